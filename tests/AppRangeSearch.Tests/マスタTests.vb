Imports System.IO
Imports System.Reflection
Imports System.Text
Imports System.Text.RegularExpressions
Imports Oracle.DataAccess.Client

''' <summary>
''' マスタ (店舗 … 品番、その他名称) とパスワード入力: 画面を起動して確かめる (見本データ: 会社 1)
''' </summary>
Public Class マスタTests

#Region "<< 共通 >>"
    ''' <summary>
    ''' Path to the INI folder under the application start-up folder, where the screen definition
    ''' file that sub全項目使用 patches and restores is kept.
    ''' </summary>
    Private Shared ReadOnly mstrINI As String = Path.Combine(Application.StartupPath, "INI")
    ''' <summary>
    ''' Becomes True after the first sub全項目使用 call in this run. Later calls then skip starting the
    ''' form, unless the definition file has gone missing in the meantime.
    ''' </summary>
    Private Shared mbln画面定義作成 As Boolean

    '品番・カラー・サイズ・季節 も使用にした画面定義で act を実行し、画面定義を元に戻す
    Private Shared Sub sub全項目使用(ByVal act As Action)
        Dim strFile As String = Path.Combine(mstrINI, "H0561KC_商品抽出.xml")
        Dim sjis As Encoding = Encoding.GetEncoding("Shift_JIS")
        ' The definition file has to exist before it can be patched. Starting the form and closing
        ' it straight away gives the file its default content on the first call.
        If Not mbln画面定義作成 OrElse Not File.Exists(strFile) Then subUI実行(Sub() fnc画面起動().Close())     '画面定義 (既定) を作らせる
        mbln画面定義作成 = True
        ' The untouched bytes are kept so that the restore in Finally is byte-for-byte exact.
        ' Nothing depends on a Shift_JIS round trip giving the same bytes back.
        Dim bytOrg() As Byte = File.ReadAllBytes(strFile)
        Try
            ' In each of the 品番, カラー, サイズ and 季節 elements, the third comma-separated field is
            ' changed from 0000 to 0001. For example, "<Xml季節>a,b,0000,c" becomes
            ' "<Xml季節>a,b,0001,c". Elements whose third field is anything other than 0000 are left
            ' as they are.
            File.WriteAllText(strFile, Regex.Replace(sjis.GetString(bytOrg),
                              "(<Xml(品番|カラー|サイズ|季節)>[^,]*,[^,]*,)0000,", "${1}0001,"), sjis)
            act()
        Finally
            ' Runs even when act fails an assertion, so every later test sees the default
            ' definition again.
            File.WriteAllBytes(strFile, bytOrg)
        End Try
    End Sub

    'モーダル画面 (ShowDialog, MsgBox) が開くたびに act(画面) を呼ぶ Timer
    Private Shared Function fncダイアログ操作(ByVal act As Action(Of Form)) As Timer
        ' Forms that have already been passed to act. Tick fires every 100 ms while a dialog stays
        ' open, and this list makes sure each dialog is handled only once.
        Dim lst操作済 As New List(Of Form)
        ' Because Tick of a Windows Forms timer is dispatched by whichever message loop is
        ' running, it still fires inside the modal loop of ShowDialog or MsgBox. That is what lets
        ' the test answer dialogs that block the code which opened them.
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 ' Hidden or closed forms are removed from the list, so a dialog
                                 ' instance that is shown again is handled again.
                                 lst操作済.RemoveAll(Function(f) Not f.Visible)
                                 ' ToList takes a snapshot of OpenForms, because act may close
                                 ' forms and so change the collection during the loop.
                                 For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                     ' Only visible forms other than the main search form count as
                                     ' dialogs.
                                     If Not TypeOf f Is ProductSearchForm AndAlso f.Visible AndAlso Not lst操作済.Contains(f) Then
                                         lst操作済.Add(f)
                                         act(f)
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        Return tmr
    End Function

    '担当者検索で code の行を選んで OK、code 0 は取消
    Private Shared Sub sub検索選択(ByVal f As Form, ByVal strCD As String)
        ' The first ListView on the dialog is taken to be the result list.
        Dim lvw As ListView = f.Controls.OfType(Of ListView).First
        If strCD = "0" Then
            f.CancelButton.PerformClick()
        Else
            ' First throws when no row has the given code as its text, which fails the test
            ' instead of silently choosing nothing.
            lvw.Items.Cast(Of ListViewItem).First(Function(i) i.Text = strCD).Selected = True
            f.AcceptButton.PerformClick()
        End If
    End Sub

    'パスワード入力画面に入力して OK
    Private Shared Sub subパスワード入力(ByVal f As FrmPassWord, ByVal strPass As String)
        f.txtPassWord.Text = strPass
        f.AcceptButton.PerformClick()
    End Sub

    'F13 (Shift 面の F1) 担当者変更
    Private Shared Sub subF13(ByVal frm As ProductSearchForm)
        ' The comment above names this pair of calls as F13 on the Shift side of F1. subイベント処理
        ' then lets the events it queued run before the test checks anything.
        frm.CntFP.cntsubFP_Disp(2)
        frm.CntFP.cntFkey_Down_Chk(1)
        subイベント処理()
    End Sub

    'From と To にコードを入れ、離れる (LostFocus で名称・範囲チェック)
    Private Shared Sub sub範囲入力(ByVal txtF As TextBox, ByVal strF As String, ByVal txtT As TextBox, ByVal strT As String)
        ' Order matters. Focusing To makes From raise LostFocus with the value just typed, and
        ' focusing From again makes To raise LostFocus. So both name lookups and the range check
        ' run by the end, and each focus change is followed by event processing.
        txtF.Focus() : subイベント処理()
        txtF.Text = strF
        txtT.Focus() : subイベント処理()
        txtT.Text = strT
        txtF.Focus() : subイベント処理()
    End Sub

    'コンボで i 番目を選ぶ (選択確定イベントまで)
    Private Shared Sub subコンボ選択(ByVal cbo As ComboBox, ByVal i As Integer)
        ' Setting SelectedIndex in code raises SelectedIndexChanged but not
        ' SelectionChangeCommitted, which Windows Forms raises only for user selections. So the
        ' protected OnSelectionChangeCommitted is invoked through reflection to reach the form's
        ' commit handler.
        cbo.SelectedIndex = i
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", BindingFlags.NonPublic Or BindingFlags.Instance) _
                         .Invoke(cbo, New Object() {EventArgs.Empty})
        subイベント処理()
    End Sub

    'データベースへ直接 SQL を実行する (接続は初期設定のもの)
    Private Shared Sub subSQL実行(ByVal ParamArray strSQL() As String)
        ' The connection string is the inner text of the Xmlオラクル element in 初期設定.xml, read from
        ' the folder of the test assembly. It is the same setting the form reads at start-up, so
        ' both work on the same database.
        Dim strINI As String = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "INI", "初期設定.xml"))
        Using cnn As New OracleConnection With {.ConnectionString = Regex.Match(strINI, "<Xmlオラクル>(.*)</Xmlオラクル>").Groups(1).Value}
            cnn.Open()
            ' Each statement runs in its own command with no surrounding transaction, so every
            ' statement takes effect on its own.
            For Each s As String In strSQL
                Using cmd As New OracleCommand(s, cnn)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub
#End Region

    <Fact>
    Public Sub 起動すると各マスタがコンボに入る()
        sub全項目使用(Sub()
                     subUI実行(Sub()
                                 Dim frm = fnc画面起動()
                                 Try
                                     ' Each tuple holds a combo box, the item count expected from
                                     ' the sample data for company 1, and the text expected for
                                     ' its first item.
                                     For Each t In {Tuple.Create(frm.cbo店舗F, 3, "本店"), Tuple.Create(frm.cbo部門T, 3, "婦人衣料"),
                                                    Tuple.Create(frm.cbo仕入F, 3, "中央繊維"), Tuple.Create(frm.cboメーカT, 3, "青葉製作所"),
                                                    Tuple.Create(frm.cboクラスF, 3, "トップス"), Tuple.Create(frm.cbo担当者F, 2, "山田　太郎"),
                                                    Tuple.Create(frm.cboカラーF, 3, "ホワイト"), Tuple.Create(frm.cboサイズT, 3, "Ｓ"),
                                                    Tuple.Create(frm.cbo季節F, 3, "春夏"), Tuple.Create(frm.cbo免税区分F, 4, "通常")}
                                         Assert.Equal(t.Item2, t.Item1.Items.Count)
                                         Assert.Equal(t.Item3, t.Item1.GetItemText(t.Item1.Items(0)))
                                     Next
                                 Finally
                                     frm.Close()
                                 End Try
                             End Sub)
                 End Sub)
    End Sub

    <Fact>
    Public Sub 開始と終了にコードを入れて離れると名称が出る()
        sub全項目使用(Sub()
                     subUI実行(Sub()
                                 Dim frm = fnc画面起動()
                                 Try
                                     With frm
                                         'メーカーを先に (品番はメーカーが 1 つの時だけ名称が出る)
                                         For Each t In {(New Control() {.txtメーカF, .txtメーカT, .lblメーカF, .lblメーカT}, "1001", "1001", "青葉製作所", "青葉製作所"),
                                                        (New Control() {.txt店舗F, .txt店舗T, .lbl店舗F, .lbl店舗T}, "1", "2", "本店", "駅前店"),
                                                        (New Control() {.txt部門F, .txt部門T, .lbl部門F, .lbl部門T}, "10", "20", "婦人衣料", "紳士衣料"),
                                                        (New Control() {.txt仕入F, .txt仕入T, .lbl仕入F, .lbl仕入T}, "100001", "100002", "中央繊維", "東西商事"),
                                                        (New Control() {.txtクラスF, .txtクラスT, .lblクラスF, .lblクラスT}, "1", "2", "トップス", "ボトムス"),
                                                        (New Control() {.txt担当者F, .txt担当者T, .lbl担当者F, .lbl担当者T}, "1", "2", "山田　太郎", "佐藤　花子"),
                                                        (New Control() {.txt商品F, .txt商品T, .lbl商品F, .lbl商品T}, "4900000000011", "4900000000028", "ブラウス　白", "カーディガン　黒"),
                                                        (New Control() {.txt品番F, .txt品番T, .lbl品番F, .lbl品番T}, "A-100", "A-200", "ブラウス", "カーディガン"),
                                                        (New Control() {.txtカラーF, .txtカラーT, .lblカラーF, .lblカラーT}, "1", "2", "ホワイト", "ブラック"),
                                                        (New Control() {.txtサイズF, .txtサイズT, .lblサイズF, .lblサイズT}, "1", "2", "Ｓ", "Ｍ"),
                                                        (New Control() {.txt季節F, .txt季節T, .lbl季節F, .lbl季節T}, "1", "2", "春夏", "秋冬"),
                                                        (New Control() {.txt免税区分F, .txt免税区分T, .lbl免税区分F, .lbl免税区分T}, "0", "1", "通常", "一般物品")}
                                             ' Enters the From and To codes of one field pair,
                                             ' then checks the names shown in that pair's From and
                                             ' To labels.
                                             sub範囲入力(CType(t.Item1(0), TextBox), t.Item2, CType(t.Item1(1), TextBox), t.Item3)
                                             Assert.Equal(t.Item4, t.Item1(2).Text)
                                             Assert.Equal(t.Item5, t.Item1(3).Text)
                                         Next
                                     End With
                                 Finally
                                     frm.Close()
                                 End Try
                             End Sub)
                 End Sub)
    End Sub

    <Fact>
    Public Sub 未登録のコードと別メーカーの品番は名称が出ない()
        sub全項目使用(Sub()
                     subUI実行(Sub()
                                 Dim frm = fnc画面起動()
                                 Dim exErr As Exception = Nothing
                                 ' Exceptions raised while the form handles events reach
                                 ' Application.ThreadException instead of the test body. Recording
                                 ' the exception here lets Assert.Null at the end prove that
                                 ' nothing went wrong.
                                 Dim hdl As New Threading.ThreadExceptionEventHandler(Sub(o, ev) exErr = ev.Exception)
                                 AddHandler Application.ThreadException, hdl
                                 Try
                                     With frm
                                         ' Each of these ranges is expected to leave its name
                                         ' labels blank: an unknown store code, a product that
                                         ' belongs to company 2, and a 品番 that belongs to maker
                                         ' 1001 while the maker range is 1002.
                                         sub範囲入力(.txt店舗F, "9", .txt店舗T, "9")
                                         sub範囲入力(.txt商品F, "4900000000080", .txt商品T, "4900000000080")  '会社 2 の商品
                                         sub範囲入力(.txtメーカF, "1002", .txtメーカT, "1002")
                                         sub範囲入力(.txt品番F, "A-100", .txt品番T, "A-100")                  'メーカー 1001 の品番
                                         For Each lbl In {.lbl店舗F, .lbl店舗T, .lbl商品F, .lbl商品T, .lbl品番F, .lbl品番T}
                                             Assert.Equal("", lbl.Text)
                                         Next
                                         ' メーカー終了が空 (取消で既定値が入らなかった時): 0 と読み、名称は出さず落ちない
                                         sub範囲入力(.txtメーカF, "1001", .txtメーカT, "1001")
                                         ' Trace: the maker range starts as 1001 to 1001, then To
                                         ' is cleared. 品番 A-100 is entered, then From is cleared
                                         ' too. Moving focus through maker To and on to 品番F runs
                                         ' their LostFocus handlers with both maker codes empty.
                                         .txtメーカT.Text = ""
                                         sub範囲入力(.txt品番F, "A-100", .txt品番T, "A-100")
                                         .txtメーカF.Text = ""
                                         .txtメーカT.Focus() : subイベント処理()
                                         .txt品番F.Focus() : subイベント処理()
                                         Assert.Null(exErr)
                                         Assert.Equal({"", ""}, {.lbl品番F.Text, .lbl品番T.Text})
                                     End With
                                 Finally
                                     ' Application.ThreadException is shared by the whole
                                     ' application, so the handler is removed to keep it from
                                     ' seeing later tests.
                                     RemoveHandler Application.ThreadException, hdl
                                     frm.Close()
                                 End Try
                             End Sub)
                 End Sub)
    End Sub

    <Fact>
    Public Sub 開始が終了より大きいとキー欄にメッセージ16_16が出る()
        subUI実行(Sub()
                    Dim frm = fnc画面起動()
                    Try
                        sub範囲入力(frm.txt部門F, "30", frm.txt部門T, "10")
                        ' The expected text is fetched through the same message lookup into
                        ' mstrMsg_1 instead of being written out. The assertion that follows
                        ' proves the key area shows exactly that message and that it is not empty.
                        Assert.True(gobjCommDB.FncGET_MSG(16, 16))
                        Assert.Equal(gobjCommDB.mstrMsg_1, frm.CntFP.mcntFPstrMsg)
                        Assert.NotEqual("", frm.CntFP.mcntFPstrMsg)
                    Finally
                        frm.txt部門F.Text = "10"                     '閉じる時の To のチェックを通す
                        frm.Close()
                    End Try
                End Sub)
    End Sub

    <Fact>
    Public Sub コンボで選ぶとコードと名称が入る()
        sub全項目使用(Sub()
                     subUI実行(Sub()
                                 Dim frm = fnc画面起動()
                                 Try
                                     With frm
                                         ' Index 1 of the 部門 combo is code 20 in the sample data,
                                         ' so both the code box and the name label are filled from
                                         ' that row.
                                         subコンボ選択(.cbo部門F, 1)
                                         Assert.Equal({"20", "紳士衣料"}, {.txt部門F.Text, .lbl部門F.Text})
                                         subコンボ選択(.cbo季節T, 2)
                                         Assert.Equal({"3", "通年"}, {.txt季節T.Text, .lbl季節T.Text})
                                     End With
                                 Finally
                                     frm.Close()
                                 End Try
                             End Sub)
                 End Sub)
    End Sub

    <Fact>
    Public Sub 品番のコンボはメーカーが同じ時だけ品番が並ぶ()
        sub全項目使用(Sub()
                     subUI実行(Sub()
                                 Dim frm = fnc画面起動()
                                 Try
                                     With frm
                                         ' A maker range of 1001 to 1003 spans several makers, so
                                         ' opening the 品番 list gives no rows. With the range 1002
                                         ' to 1002, the list holds that maker's 品番, and index 1 is
                                         ' B-200.
                                         sub範囲入力(.txtメーカF, "1001", .txtメーカT, "1003")
                                         .cbo品番F.DroppedDown = True : subイベント処理()
                                         Assert.Equal(0, .cbo品番F.Items.Count)
                                         .cbo品番F.DroppedDown = False : subイベント処理()

                                         sub範囲入力(.txtメーカF, "1002", .txtメーカT, "1002")
                                         .cbo品番F.DroppedDown = True : subイベント処理()
                                         subコンボ選択(.cbo品番F, 1)
                                         .cbo品番F.DroppedDown = False : subイベント処理()
                                         Assert.Equal({"B-200", "シャツ"}, {.txt品番F.Text, .lbl品番F.Text})
                                     End With
                                 Finally
                                     frm.Close()
                                 End Try
                             End Sub)
                 End Sub)
    End Sub

    <Fact>
    Public Sub 担当者はパスワードなしならすぐ替わりありなら聞かれる()
        subUI実行(Sub()
                    Dim lst画面 As New List(Of String)
                    ' The password dialog is answered with 1234. The first search dialog of the
                    ' test selects code 2, and any later one selects code 1.
                    Dim tmr = fncダイアログ操作(Sub(f)
                                                 lst画面.Add(f.GetType.Name)
                                                 If TypeOf f Is FrmPassWord Then
                                                     subパスワード入力(f, "1234")
                                                 Else
                                                     sub検索選択(f, If(lst画面.Count = 1, "2", "1"))
                                                 End If
                                             End Sub)
                    Dim frm = fnc画面起動()
                    Try
                        '起動時: 担当者 1 はパスワードなし
                        Assert.Equal("山田　太郎", frm.CntHP.mcntHP_NAME(9))
                        Assert.Empty(lst画面)
                        'F13: 担当者 2 はパスワード 1234
                        subF13(frm)
                        ' Choosing code 2 opens the password dialog after the search dialog. The
                        ' assertions that follow show that the new name and glngIni担当者 are only
                        ' set once the password has been accepted.
                        Assert.Equal({"mfrmMASTER_GET", "FrmPassWord"}, lst画面)
                        Assert.Equal("佐藤　花子", frm.CntHP.mcntHP_NAME(9))
                        Assert.Equal(2L, glngIni担当者)
                        'F13: 担当者 1 はパスワードを聞かない
                        subF13(frm)
                        ' Only one more dialog is added here, so switching back to code 1 asks for
                        ' no password.
                        Assert.Equal({"mfrmMASTER_GET", "FrmPassWord", "mfrmMASTER_GET"}, lst画面)
                        Assert.Equal(1L, glngIni担当者)
                    Finally
                        tmr.Stop()
                        frm.Close()
                    End Try
                End Sub)
    End Sub

    <Fact>
    Public Sub パスワードが違うとメッセージ32_0を出して担当者検索を開く()
        subUI実行(Sub()
                    Dim lst画面 As New List(Of String)
                    Dim strMsg As String = Nothing
                    Dim tmr = fncダイアログ操作(Sub(f)
                                                 lst画面.Add(f.GetType.Name)
                                                 If TypeOf f Is FrmPassWord Then
                                                     subパスワード入力(f, "4321")
                                                 ElseIf TypeOf f Is frmMASTER_GET.mfrmMASTER_GET Then
                                                     ' The first search selects code 2. The search dialog
                                                     ' that reopens after the wrong password is cancelled
                                                     ' with code 0.
                                                     sub検索選択(f, If(lst画面.Count = 1, "2", "0"))
                                                 Else
                                                     ' Any dialog that is neither the search nor the
                                                     ' password dialog is taken to be the message box.
                                                     ' Its text is read from a non-public field named
                                                     ' msgbox_text, then the box is closed so the form
                                                     ' can go on.
                                                     strMsg = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)   'MsgBox の文
                                                     f.Close()
                                                 End If
                                             End Sub)
                    Dim frm = fnc画面起動()
                    Try
                        subF13(frm)
                        ' Four dialogs are expected: search, password, message, search. Positions
                        ' 0, 1 and 3 are checked by type name. The message at position 2 is
                        ' checked by its text against message 32, 0.
                        Assert.Equal(4, lst画面.Count)
                        Assert.Equal({"mfrmMASTER_GET", "FrmPassWord"}, lst画面.Take(2))
                        Assert.Equal("mfrmMASTER_GET", lst画面(3))
                        Assert.True(gobjCommDB.FncGET_MSG(32, 0))
                        Assert.Equal(gobjCommDB.mstrMsg_1, strMsg)
                        ' After the reopened search is cancelled, the staff member stays as code 1
                        ' and the header still shows that person's name.
                        Assert.Equal(1L, glngIni担当者)
                        Assert.Equal("山田　太郎", frm.CntHP.mcntHP_NAME(9))
                    Finally
                        tmr.Stop()
                        frm.Close()
                    End Try
                End Sub)
    End Sub

    <Fact>
    Public Sub 商品店舗ロックがあると店舗を隠し店舗ごとの商品は名称を出さない()
        ' Load reads this SNAME row (main 999, sub 40) only once, into gintSyohnTenpoLock. So the
        ' lock value has to be in the database before the form starts.
        subSQL実行("UPDATE SNAME SET VALUE1 = 1 WHERE KAISYA = 1 AND MAIN = 999 AND SUB = 40")
        Try
            subUI実行(Sub()
                        Dim frm = fnc画面起動()
                        ' The value has already been read during Load, so it is put back to 0
                        ' straight away. The database is then clean even if an assertion below
                        ' fails.
                        subSQL実行("UPDATE SNAME SET VALUE1 = 0 WHERE KAISYA = 1 AND MAIN = 999 AND SUB = 40")
                        Try
                            Assert.Equal(1, gintSyohnTenpoLock)
                            Assert.False(frm.txt店舗F.Visible)
                            sub範囲入力(frm.txt商品F, "4900000000011", frm.txt商品T, "4900000000011")   '店舗 1, 2 にだけある商品
                            Assert.Equal("", frm.lbl商品F.Text)
                        Finally
                            frm.Close()
                        End Try
                    End Sub)
        Finally
            ' Restores 0 again in case the form failed to start before the reset above could run.
            subSQL実行("UPDATE SNAME SET VALUE1 = 0 WHERE KAISYA = 1 AND MAIN = 999 AND SUB = 40")
        End Try
    End Sub

End Class
