Imports System.Reflection

''' <summary>
''' 入力ボックス (NnsTextBox)、ファンクションキーパネル、ヘッダーパネルを画面から使うテスト
''' </summary>
Public Class 共通部品Tests

#Region "<< 操作 >>"
    'キーを利用者の押下と同じ経路で送る (PreProcessMessage → WndProc: 画面の KeyPreview も通る)
    Private Shared Sub subキー(ByVal ctl As Control, ByVal key As Keys, Optional ByVal intMsg As Integer = &H100)
        ' &H100 is WM_KEYDOWN. Callers pass &H101 (WM_KEYUP) or &H102 (WM_CHAR) for a release or a
        ' typed character.
        Dim msg As Message = Message.Create(ctl.Handle, intMsg, New IntPtr(key), IntPtr.Zero)
        ' PreProcessMessage returns True when the key is consumed before normal delivery, for
        ' example by form key preview or dialog-key handling. Only otherwise is the message handed
        ' to the protected WndProc through reflection, as a message loop would do.
        If Not ctl.PreProcessMessage(msg) Then
            GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, New Object() {msg})
        End If
        ' Pending events are pumped so that handlers raised by the key have run before the caller
        ' asserts.
        subイベント処理()
    End Sub

    '操作中に開いたダイアログを閉じ、その文字 (メッセージボックスは本文) を返す。開かなければ Nothing
    Private Shared Function fncダイアログ(ByVal frm As Form, ByVal act As Action) As String
        Dim strText As String = Nothing
        ' The timer ticks on the UI thread. While act is blocked in a modal dialog, the ticks
        ' arrive through that dialog's own message loop, which is what lets the handler close it.
        Dim tm As New Timer With {.Interval = 200}
        AddHandler tm.Tick, Sub()
                                For Each o As Form In Application.OpenForms
                                    ' Only a visible modal form other than the test screen counts.
                                    ' The first one found is closed and the loop stops.
                                    If o IsNot frm AndAlso o.Visible AndAlso o.Modal Then
                                        'Mono のメッセージボックスは本文を msgbox_text に持つ
                                        Dim fi As FieldInfo = o.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                        ' When the form has no such field, its caption is used as
                                        ' the text.
                                        strText = If(fi Is Nothing, o.Text, CStr(fi.GetValue(o)))
                                        o.Close()
                                        Exit For
                                    End If
                                Next
                            End Sub
        tm.Start()
        ' If act opens a modal dialog, this call returns only after the tick has closed it.
        act()
        subイベント処理()
        ' The timer is disposed before returning, so dialogs opened by later steps are not closed
        ' by this call.
        tm.Dispose()
        ' Nothing means no modal form appeared while act ran, which callers treat as the input
        ' being accepted.
        Return strText
    End Function

    'ボックスに入れて Enter。表示されたメッセージを返す
    Private Shared Function fnc入力(ByVal frm As Form, ByVal txt As NnsTextBox.NnsTextBox, ByVal strText As String) As String
        ' Focus is given and events pumped before the text is set, so the box's focus handling has
        ' already run when Enter is pressed.
        txt.Focus()
        subイベント処理()
        txt.Text = strText
        Return fncダイアログ(frm, Sub() subキー(txt, Keys.Enter))
    End Function

    'キーパネルのボタン (左から 1～12)
    Private Shared Function fncキーボタン(ByVal frm As ProductSearchForm) As Button()
        ' A Nothing placeholder fills index 0, so index n is the nth button from the left. For
        ' example, btn(11) is the eleventh button, labelled F11.
        Return (New Button() {Nothing}).Concat(frm.CntFP.Controls.OfType(Of Button).OrderBy(Function(b) b.Left)).ToArray
    End Function
#End Region

    <Fact>
    Public Sub 入力ボックスは断った入力でフォーカスを戻し良い入力でToへ写して次へ進む()
        subUI実行(Sub()
                    Dim frm = fnc画面起動()
                    ' 断る: LostFocus 処理が CInt("abc") をしないよう、その前に NnsErrValue が立つ
                    Assert.Equal("設定数値エラー", fnc入力(frm, frm.txt店舗F, "abc"))
                    Assert.True(frm.txt店舗F.NnsErrValue)
                    Assert.True(frm.txt店舗F.Focused)
                    ' The name label stays empty because no lookup was made for the rejected
                    ' value.
                    Assert.Equal("", frm.lbl店舗F.Text)
                    ' 良い入力: 名称、コピーフラグで To へ、次のボックスへ
                    Assert.Null(fnc入力(frm, frm.txt店舗F, "2"))
                    Assert.False(frm.txt店舗F.NnsErrValue)
                    Assert.Equal("駅前店", frm.lbl店舗F.Text)
                    ' 名称が画面に描かれる (行の高いフォントではラベルに入らず、Mono は何も描かない)
                    Using bmp As New Drawing.Bitmap(frm.lbl店舗F.Width, frm.lbl店舗F.Height)
                        frm.lbl店舗F.DrawToBitmap(bmp, New Drawing.Rectangle(0, 0, bmp.Width, bmp.Height))
                        Dim int青 As Integer = 0
                        ' Every pixel of the label image is scanned.
                        For x As Integer = 0 To bmp.Width - 1
                            For y As Integer = 0 To bmp.Height - 1
                                Dim c As Drawing.Color = bmp.GetPixel(x, y)
                                ' A pixel counts as blue when blue is above 128 and red and green
                                ' are both below 100. Background pixels fail this test, so the
                                ' count measures drawn name text.
                                If c.B > 128 AndAlso c.R < 100 AndAlso c.G < 100 Then int青 += 1
                            Next
                        Next
                        ' More than 20 blue pixels is taken as proof that the name was actually
                        ' drawn.
                        Assert.True(int青 > 20, "名称の青い点: " & int青)
                    End Using
                    ' An accepted From value is copied to the To box along with its name, and
                    ' focus moves there.
                    Assert.Equal("2", frm.txt店舗T.Text)
                    Assert.Equal("駅前店", frm.lbl店舗T.Text)
                    Assert.True(frm.txt店舗T.Focused)
                    frm.Close()
                End Sub)
    End Sub

    <Fact>
    Public Sub 数値のボックスは範囲外とマイナスと小数を設定どおりに断る()
        subUI実行(Sub()
                    Dim frm = fnc画面起動()
                    ' 100000 is over the range, while 99999 below is the highest value accepted.
                    Assert.NotNull(fnc入力(frm, frm.txt店舗F, "100000"))
                    ' "-0" is zero in value yet rejected, so the sign itself is checked when
                    ' negatives are not allowed.
                    Assert.NotNull(fnc入力(frm, frm.txt店舗F, "-0"))      '範囲内でもマイナスは不可
                    Assert.Null(fnc入力(frm, frm.txt店舗F, "99999"))
                    ' 速報在庫 (-9999～9999、マイナス可、小数なし) を画面定義で使う時と同じく表示する
                    frm.txt速報在庫F.Visible = True
                    Assert.Null(fnc入力(frm, frm.txt速報在庫F, "-9999"))
                    ' -10000 falls one step below the -9999 lower bound.
                    Assert.NotNull(fnc入力(frm, frm.txt速報在庫F, "-10000"))
                    ' A decimal is rejected even inside the range, and the error flag stays set
                    ' afterwards.
                    Assert.NotNull(fnc入力(frm, frm.txt速報在庫F, "1.5"))
                    Assert.True(frm.txt速報在庫F.NnsErrValue)
                    frm.Close()
                End Sub)
    End Sub

    <Fact>
    Public Sub 日付のボックスは数字を範囲で調べ年月日の形で表示し直す()
        subUI実行(Sub()
                    Dim frm = fnc画面起動()
                    ' Eight digits are read as year, month and day and shown again with slashes.
                    Assert.Null(fnc入力(frm, frm.txt登録日付F, "20240115"))
                    Assert.Equal("2024/01/15", frm.txt登録日付F.Text)
                    ' A value with only some of the slashes is also accepted and normalized to
                    ' yyyy/MM/dd.
                    Assert.Null(fnc入力(frm, frm.txt登録日付F, "2024/0201"))
                    Assert.Equal("2024/02/01", frm.txt登録日付F.Text)
                    Assert.Equal("設定数値エラー", fnc入力(frm, frm.txt登録日付F, "2024/01/1a"))
                    ' Nine digits is too many for a date and is rejected with the same message as
                    ' a non-digit.
                    Assert.Equal("設定数値エラー", fnc入力(frm, frm.txt登録日付F, "123456789"))
                    Assert.True(frm.txt登録日付F.NnsErrValue)
                    frm.Close()
                End Sub)
    End Sub

    <Fact>
    Public Sub 入力バイト数はShiftJISで数える()
        subUI実行(Sub()
                    Dim frm = fnc画面起動()
                    frm.txt店舗F.Focus()
                    frm.txt店舗F.Text = ""
                    ' Each full-width digit is 2 bytes in Shift_JIS. The box takes two (4 bytes)
                    ' and refuses the third (6 bytes), although it is only three characters long.
                    For Each c As Char In "１２３"
                        ' Characters are sent as WM_CHAR, the message through which typed
                        ' characters reach the box.
                        subキー(frm.txt店舗F, CType(AscW(c), Keys), &H102)   'WM_CHAR
                    Next
                    Assert.Equal("１２", frm.txt店舗F.Text)
                    frm.Close()
                End Sub)
    End Sub

    <Fact>
    Public Sub キーパネルは開始時のキーと抽出後のF6F12とメッセージを表示する()
        subUI実行(Sub()
                    Dim frm = fnc画面起動()
                    Dim btn = fncキーボタン(frm)
                    ' The panel holds exactly one label, which serves as its message area. Single
                    ' fails the test if there are more or none.
                    Dim lblMsg = frm.CntFP.Controls.OfType(Of Label).Single
                    Assert.Equal({"F1" & vbCrLf & "終了", "F3" & vbCrLf & "中止", "F11" & vbCrLf & "抽出", "F6" & vbCrLf & "前回取消", "F12" & vbCrLf & "実行"},
                                 {btn(1).Text, btn(3).Text, btn(11).Text, btn(6).Text, btn(12).Text})
                    ' At start only F1, F3 and F11 are enabled. F6 and F12 wait for an extraction.
                    Assert.Equal({True, True, True, False, False}, {btn(1).Enabled, btn(3).Enabled, btn(11).Enabled, btn(6).Enabled, btn(12).Enabled})
                    ' 該当なしの抽出: F6 のみ使用可
                    frm.txt部門F.Focus()
                    frm.txt部門F.Text = "99"
                    frm.txt部門T.Text = "99"
                    ' F11 is sent as a key to the focused box, so it travels the form's key
                    ' handling rather than a direct call.
                    subキー(frm.txt部門F, Keys.F11)
                    Assert.Equal("抽出終了しました。", lblMsg.Text)
                    Assert.True(btn(6).Enabled)
                    ' An extraction that finds nothing still enables undo (F6) but leaves F12
                    ' disabled.
                    Assert.False(btn(12).Enabled)
                    ' 該当ありの抽出: F12 も使用可
                    frm.txt部門F.Text = "0"
                    frm.txt部門T.Text = "99999"
                    subキー(frm.txt部門F, Keys.F11)
                    Assert.True(btn(12).Enabled)
                    frm.Close()
                End Sub)
    End Sub

    <Fact>
    Public Sub Shiftを押す間は2ページ目を表示しキーは13から24を実行する()
        subUI実行(Sub()
                    Dim frm = fnc画面起動()
                    Dim btn = fncキーボタン(frm)
                    Dim intKey As Integer = 0
                    ' The event carries the key number, so recording it shows that Shift+F1 is
                    ' reported as 13.
                    AddHandler frm.CntFP.cntFkey_Down, Sub(k) intKey = k
                    frm.txt部門F.Focus()
                    ' Key-down of Shift switches the panel to its second page of captions.
                    subキー(frm.txt部門F, Keys.ShiftKey)
                    Assert.Equal({"F1" & vbCrLf & "担当者", "F5" & vbCrLf & "設定"}, {btn(1).Text, btn(5).Text})
                    ' F13 担当者: 担当者の検索画面が開く
                    Assert.NotNull(fncダイアログ(frm, Sub() subキー(frm.txt部門F, Keys.F1)))
                    Assert.Equal(13, intKey)
                    ' Key-up (&H101) of Shift brings back the first page.
                    subキー(frm.txt部門F, Keys.ShiftKey, &H101)
                    Assert.Equal("F1" & vbCrLf & "終了", btn(1).Text)
                    frm.Close()
                End Sub)
    End Sub

    <Fact>
    Public Sub 見出しは題名とプログラムIDと版と店舗と端末と担当者を表示する()
        subUI実行(Sub()
                    Dim frm = fnc画面起動()
                    Dim lstText = frm.CntHP.Controls.OfType(Of Label).Select(Function(l) l.Text).ToList
                    For Each strText In {"商　品　抽　出", "H0561KC", gstrVER, "店舗番号:", "端末番号:", "担当者:", "山田　太郎"}
                        Assert.Contains(strText, lstText)
                    Next
                    ' The code "1" must appear three times, once each for store, terminal and
                    ' user.
                    Assert.Equal(3, lstText.Where(Function(s) s = "1").Count)   '店舗・端末・担当者コード
                    frm.Close()
                End Sub)
    End Sub

    <Fact>
    Public Sub F3ボタンで条件を初期値に戻しモードボタンでタブを切り替える()
        subUI実行(Sub()
                    Dim frm = fnc画面起動()
                    frm.txt部門F.Text = "20"
                    frm.txt部門T.Text = "30"
                    ' PerformClick goes through the button's click path instead of the key path.
                    fncキーボタン(frm)(3).PerformClick()
                    subイベント処理()
                    ' "#0" prints the initial value as a plain integer with at least one digit,
                    ' matching how the box shows it.
                    Assert.Equal(Format(gudt項目Data(2).mlngInitFrom, "#0"), frm.txt部門F.Text)
                    Assert.Equal(Format(gudt項目Data(2).mlngInitTo, "#0"), frm.txt部門T.Text)

                    frm.rbn売上のみ.Checked = True
                    ' Choosing sales only blanks the product tab's caption and selects tab index
                    ' 1.
                    Assert.Equal({"", "売上選択"}, {frm.Tab商品選択.Text, frm.Tab売上選択.Text})
                    Assert.Equal(1, frm.Tab選択.SelectedIndex)
                    frm.rbn商品売上.Checked = True
                    ' The combined mode shows both tabs with the product tab selected.
                    Assert.Equal({"自由選択", "売上選択"}, {frm.Tab商品選択.Text, frm.Tab売上選択.Text})
                    Assert.Equal(0, frm.Tab選択.SelectedIndex)
                    frm.rbn商品のみ.Checked = True
                    Assert.Equal({"商品選択", ""}, {frm.Tab商品選択.Text, frm.Tab売上選択.Text})
                    Assert.Equal(0, frm.Tab選択.SelectedIndex)
                    frm.Close()
                End Sub)
    End Sub

End Class
