Imports System.Linq
Imports System.Reflection
Imports System.Drawing

''' <summary>
''' テスト共通: マスタ検索・カレンダーを画面から開き、開いた画面を Timer で操作する
''' </summary>
Public Module 検索画面操作

    '起動 (ShowDialog で止まる操作) の間、開いた順に画面へ 操作 を行う。閉じない画面は 3 秒で閉じて失敗にする
    Public Sub sub画面操作(ByVal 起動 As Action, ParamArray 操作() As Action(Of Form))
        ' Forms that have already been given an action, in the order they opened; the count picks
        ' the next action, and the last entry is the form the 3-second limit watches.
        Dim lst済 As New List(Of Form)
        ' A timeout keeps any earlier error (If(exErr, ...)), but an exception thrown by an action
        ' replaces whatever is stored; the stored error is rethrown only after 起動 returns.
        Dim exErr As Exception = Nothing
        ' Reset each time a new form is taken, just before its action runs, so the 3 seconds are
        ' counted per form and not from the start of 起動.
        Dim dtm開始 As Date
        ' A WinForms Timer ticks through the message loop of the thread that owns it, so it keeps
        ' firing inside the modal loop of ShowDialog while 起動 is blocked; 50 ms is the polling
        ' step.
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 ' Only a visible modal form that has not been handled yet is
                                 ' taken; the main screen is opened with Show, is not modal, and
                                 ' so is never picked.
                                 Dim frm As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso f.Modal AndAlso Not lst済.Contains(f))
                                 Dim frm前 As Form = lst済.LastOrDefault
                                 ' Only the most recently handled form is checked; e.g. an action
                                 ' that leaves its dialog open past 3 seconds has it closed here,
                                 ' so ShowDialog returns and the test fails with a message instead
                                 ' of hanging.
                                 If frm前 IsNot Nothing AndAlso frm前.Visible AndAlso Now > dtm開始.AddSeconds(3) Then
                                     exErr = If(exErr, New Exception(frm前.Text & " が閉じない"))
                                     frm前.Close()
                                 End If
                                 ' Once every action has been used, later modal forms are not
                                 ' taken.
                                 If frm Is Nothing OrElse lst済.Count = 操作.Length Then Return
                                 ' The form is recorded before its action runs. The action may
                                 ' open another modal form, such as the password box after
                                 ' choosing a staff member, and the timer keeps ticking in that
                                 ' nested loop; the re-entrant tick then skips this form and moves
                                 ' on to the next one.
                                 lst済.Add(frm)
                                 dtm開始 = Now
                                 ' The index is the position of this form in the opening order, so
                                 ' the Nth modal form gets the Nth action.
                                 Try
                                     操作(lst済.Count - 1)(frm)
                                 Catch ex As Exception
                                     ' A failing action closes its own form, so the ShowDialog
                                     ' that opened it returns and 起動 can finish.
                                     exErr = ex
                                     frm.Close()
                                 End Try
                             End Sub
        ' Started before 起動 because 起動 does not return until the dialogs it opens are closed.
        tmr.Start()
        起動()
        ' Stops further ticks once 起動 has returned, so no later modal form is touched.
        tmr.Dispose()
        ' Pumps the messages that are still queued from the closed dialogs, so the screen has
        ' taken the chosen values before the caller asserts.
        subイベント処理()
        ' Checked before the count so the real cause is reported; the original exception is kept
        ' as the inner exception.
        If exErr IsNot Nothing Then Throw New Exception(exErr.Message, exErr)
        ' Every action must have received a form; if a dialog never opened, the count is short and
        ' the test fails here.
        Assert.Equal(操作.Length, lst済.Count)
    End Sub

    'キー入力 (PreProcessMessage → WndProc: 実際のキーと同じ順で KeyPreview・AcceptButton を通る)
    Public Sub subキー(ByVal ctl As Control, ByVal key As Keys)
        ' &H100 is WM_KEYDOWN, with the key code as wParam and lParam left as zero.
        Dim m As Message = Message.Create(ctl.Handle, &H100, New IntPtr(key), IntPtr.Zero)
        ' PreProcessMessage returns True when form-level processing consumes the key (e.g. Enter
        ' or Escape going to a dialog's AcceptButton or CancelButton); only otherwise does the key
        ' reach the control itself.
        If ctl.PreProcessMessage(m) Then Return
        ' WndProc is protected, so it is invoked through reflection; the method is looked up on
        ' Control, but invoking a virtual method still runs the control's own override.
        GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, New Object() {m})
    End Sub

    'マウス操作などのイベントを起こす (OnDoubleClick, OnMouseClick, OnClick, OnDateSelected)
    Public Sub subイベント(ByVal ctl As Control, ByVal strOn As String, ByVal e As EventArgs)
        ' GetMethod searches the runtime type, so a protected handler inherited from a base
        ' control is found by name; strOn must name an instance method that takes exactly one
        ' argument, which receives e.
        ctl.GetType().GetMethod(strOn, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, New Object() {e})
    End Sub

    'マスタ検索の一覧 ("コード 名称" の並び)
    Public Function fnc一覧(ByVal frm As Form) As String()
        ' The item text is the code and subitem 1 is the name; e.g. code 2 and name 駅前店 give "2
        ' 駅前店".
        Return fnc一覧表(frm).Items.Cast(Of ListViewItem).Select(Function(i) i.Text & " " & i.SubItems(1).Text).ToArray()
    End Function

    Public Function fnc一覧表(ByVal frm As Form) As ListView
        ' Single throws unless exactly one ListView sits directly on the form.
        Return frm.Controls.OfType(Of ListView).Single()
    End Function

    'コードの行を選ぶ
    Public Function fnc行選択(ByVal frm As Form, ByVal strCD As String) As ListView
        Dim lvw As ListView = fnc一覧表(frm)
        ' The code must match exactly one row's text exactly; the ListView is returned so the
        ' caller can send a key or an event to it.
        lvw.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = strCD).Selected = True
        Return lvw
    End Function

    Public Function fncボタン(ByVal frm As Form, ByVal strText As String) As Button
        ' The button is looked for only inside the form's single Panel and must match the text
        ' exactly.
        Return frm.Controls.OfType(Of Panel).Single().Controls.OfType(Of Button).Single(Function(b) b.Text = strText)
    End Function

End Module

Public Class マスタ検索Tests

    <Fact>
    Public Sub Homeキーで店舗の検索が開き会社の店舗から選んだ行が入る()
        ' Each test runs on its own STA thread and opens a fresh screen with freshly placed
        ' settings.
        subUI実行(Sub()
                    Dim frm = fnc画面起動()
                    Dim str一覧() As String = Nothing
                    frm.ActiveControl = frm.txt店舗F
                    ' Home on the focused store box opens the store search; the second lambda
                    ' works on that dialog.
                    sub画面操作(Sub() subキー(frm.txt店舗F, Keys.Home),
                             Sub(dlg)
                                 str一覧 = fnc一覧(dlg)
                                 fnc行選択(dlg, "2")
                                 fncボタン(dlg, "OK").PerformClick()
                             End Sub)
                    Assert.Equal({"1 本店", "2 駅前店", "3 郊外店"}, str一覧)
                    Assert.Equal("2", frm.txt店舗F.Text)
                    Assert.Equal("駅前店", frm.lbl店舗F.Text)
                    ' After a choice, focus must have moved off the box.
                    Assert.NotSame(frm.txt店舗F, frm.ActiveControl)
                    frm.Close()
                End Sub)
    End Sub

    <Fact>
    Public Sub ダブルクリックで部門の検索が開き行のダブルクリックで選べる()
        subUI実行(Sub()
                    Dim frm = fnc画面起動()
                    frm.ActiveControl = frm.txt部門T
                    ' The double-click is raised through the box's protected OnDoubleClick, not
                    ' through a key.
                    sub画面操作(Sub() subイベント(frm.txt部門T, "OnDoubleClick", EventArgs.Empty),
                             Sub(dlg) subイベント(fnc行選択(dlg, "30"), "OnDoubleClick", EventArgs.Empty))
                    Assert.Equal("30", frm.txt部門T.Text)
                    Assert.Equal("服飾雑貨", frm.lbl部門T.Text)
                    frm.Close()
                End Sub)
    End Sub

    <Fact>
    Public Sub 一つ入力の仕入先はラベルのクリックで検索が開きEnterで選べる()
        subUI実行(Sub()
                    Dim frm = fnc画面起動()
                    ' This test relies on the flag of item data entry 3 being 0.
                    gudt項目Data(3).mintToTxtFlag = 0
                    frm.ActiveControl = frm.txt仕入F
                    ' A left click at (5, 5) on the label opens the search, without any key on the
                    ' box.
                    sub画面操作(Sub() subイベント(frm.lbl仕入, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)),
                             Sub(dlg) subキー(fnc行選択(dlg, "200001"), Keys.Enter))
                    Assert.Equal("200001", frm.txt仕入F.Text)
                    Assert.Equal("北浜物産", frm.lbl仕入F.Text)
                    frm.Close()
                End Sub)
    End Sub

    <Fact>
    Public Sub F13で担当者の検索が開き選んだ担当者に替わる()
        subUI実行(Sub()
                    Dim frm = fnc画面起動()
                    Dim str一覧() As String = Nothing
                    sub画面操作(Sub()
                                 ' These two CntFP calls are how this test raises F13; three modal
                                 ' forms follow in order: the staff search, then a box with a
                                 ' single TextBox.
                                 frm.CntFP.cntsubFP_Disp(2)
                                 frm.CntFP.cntFkey_Down_Chk(1)
                             End Sub,
                             Sub(dlg)
                                 str一覧 = fnc一覧(dlg)
                                 fnc行選択(dlg, "2")
                                 fncボタン(dlg, "OK").PerformClick()
                             End Sub,
                             Sub(pwd)
                                 ' The third form is treated as a password box: 1234 is typed into
                                 ' its only TextBox and accepted with Enter.
                                 pwd.Controls.OfType(Of TextBox).Single().Text = "1234"
                                 subキー(pwd.Controls.OfType(Of TextBox).Single(), Keys.Enter)
                             End Sub)
                    Assert.Equal({"1 山田　太郎", "2 佐藤　花子"}, str一覧)
                    ' Entries 8 and 9 of the heading must show the code and name of the new staff
                    ' member.
                    Assert.Equal("2", frm.CntHP.mcntHP_NAME(8))
                    Assert.Equal("佐藤　花子", frm.CntHP.mcntHP_NAME(9))
                    '終了時に保存される担当者を戻す (次のテストの起動でパスワードを聞かない)
                    glngIni担当者 = 1
                    frm.Close()
                End Sub)
    End Sub

    <Fact>
    Public Sub カラーの検索はその他名称のカラーだけでグループ名は行にならない()
        subUI実行(Sub()
                    Dim frm = fnc画面起動()
                    Dim str一覧() As String = Nothing
                    Dim str題名 As String = Nothing
                    frm.ActiveControl = frm.txtカラーF
                    sub画面操作(Sub() subキー(frm.txtカラーF, Keys.Home),
                             Sub(dlg)
                                 str一覧 = fnc一覧(dlg)
                                 ' The title is read while the dialog is still open, before OK
                                 ' closes it.
                                 str題名 = dlg.Text
                                 fnc行選択(dlg, "3")
                                 fncボタン(dlg, "OK").PerformClick()
                             End Sub)
                    ' Only the colour rows appear; a group name never shows up as a row.
                    Assert.Equal({"1 ホワイト", "2 ブラック", "3 レッド"}, str一覧)
                    Assert.Equal("カラー検索", str題名)
                    Assert.Equal("3", frm.txtカラーF.Text)
                    Assert.Equal("レッド", frm.lblカラーF.Text)
                    frm.Close()
                End Sub)
    End Sub

    <Fact>
    Public Sub 品番の検索はメーカー範囲の品番だけで条件を一覧の上に出す()
        subUI実行(Sub()
                    Dim frm = fnc画面起動()
                    Dim str一覧() As String = Nothing
                    Dim str条件 As String = Nothing
                    ' The maker range 1002 to 1003 limits which item codes the search shows.
                    frm.txtメーカF.Text = "1002"
                    frm.txtメーカT.Text = "1003"
                    frm.ActiveControl = frm.txt品番F
                    sub画面操作(Sub() subキー(frm.txt品番F, Keys.Home),
                             Sub(dlg)
                                 str一覧 = fnc一覧(dlg)
                                 ' Exactly one label on the dialog is visible, and it carries the
                                 ' condition line.
                                 str条件 = dlg.Controls.OfType(Of Label).Single(Function(l) l.Visible).Text
                                 fnc行選択(dlg, "C-100")
                                 fncボタン(dlg, "OK").PerformClick()
                             End Sub)
                    Assert.Equal({"B-100 スラックス", "B-200 シャツ", "C-100 ストール", "C-200 ニット帽"}, str一覧)
                    Assert.Equal("メーカー: 1002 ～ 1003", str条件)
                    Assert.Equal("C-100", frm.txt品番F.Text)
                    Assert.Equal("ストール", frm.lbl品番F.Text)
                    ' 空のメーカー開始は 0 として読む (CInt("") で落ちない)
                    frm.txtメーカF.Text = ""
                    ' With an empty start, the range becomes 0 to 1001, so only maker 1001's items
                    ' appear.
                    frm.txtメーカT.Text = "1001"
                    frm.ActiveControl = frm.txt品番F
                    sub画面操作(Sub() subキー(frm.txt品番F, Keys.Home),
                             Sub(dlg)
                                 str一覧 = fnc一覧(dlg)
                                 str条件 = dlg.Controls.OfType(Of Label).Single(Function(l) l.Visible).Text
                                 ' Escape on the list closes the dialog without choosing anything.
                                 subキー(fnc一覧表(dlg), Keys.Escape)
                             End Sub)
                    Assert.Equal({"A-100 ブラウス", "A-200 カーディガン"}, str一覧)
                    Assert.Equal("メーカー: 0 ～ 1001", str条件)
                    frm.Close()
                End Sub)
    End Sub

    <Fact>
    Public Sub 品番の検索はメーカーが一つの時そのメーカーの品番だけ()
        subUI実行(Sub()
                    Dim frm = fnc画面起動()
                    Dim str一覧() As String = Nothing
                    frm.txtメーカF.Text = "1001"
                    frm.txtメーカT.Text = "1001"
                    ' The end box is used here; the same maker limit applies to both item boxes.
                    frm.ActiveControl = frm.txt品番T
                    sub画面操作(Sub() subキー(frm.txt品番T, Keys.Home),
                             Sub(dlg)
                                 str一覧 = fnc一覧(dlg)
                                 subキー(fnc一覧表(dlg), Keys.Escape)
                             End Sub)
                    Assert.Equal({"A-100 ブラウス", "A-200 カーディガン"}, str一覧)
                    frm.Close()
                End Sub)
    End Sub

    <Fact>
    Public Sub 検索をEscで閉じるとボックスはそのまま()
        subUI実行(Sub()
                    Dim frm = fnc画面起動()
                    frm.txtメーカF.Text = "1001"
                    frm.lblメーカF.Text = "青葉製作所"
                    frm.ActiveControl = frm.txtメーカF
                    sub画面操作(Sub() subキー(frm.txtメーカF, Keys.Home),
                             Sub(dlg) subキー(fnc行選択(dlg, "1003"), Keys.Escape))
                    Assert.Equal("1001", frm.txtメーカF.Text)
                    Assert.Equal("青葉製作所", frm.lblメーカF.Text)
                    frm.Close()
                End Sub)
    End Sub

End Class

Public Class カレンダーTests

    <Fact>
    Public Sub Homeキーでボックスの日付のカレンダーがボックスの下に開き選んだ日付が入る()
        subUI実行(Sub()
                    Dim frm = fnc画面起動()
                    Dim dtm表示 As Date
                    Dim pos As Point
                    frm.txt登録日付F.Text = "2024/03/15"
                    frm.ActiveControl = frm.txt登録日付F
                    sub画面操作(Sub() subキー(frm.txt登録日付F, Keys.Home),
                             Sub(dlg)
                                 Dim cal As FrmMCalendar.mFrmMCalendar = dlg
                                 dtm表示 = cal.mclMCalender1.SelectionStart
                                 pos = cal.Location
                                 ' Raising OnDateSelected with 2024/03/20 acts as clicking that
                                 ' day, which closes the calendar and writes the date.
                                 subイベント(cal.mclMCalender1, "OnDateSelected", New DateRangeEventArgs(#2024/03/20#, #2024/03/20#))
                             End Sub)
                    Assert.Equal(#2024/03/15#, dtm表示)
                    ' The calendar's top-left corner must be at the screen point of the box's
                    ' bottom-left corner.
                    Assert.Equal(frm.txt登録日付F.PointToScreen(New Point(0, frm.txt登録日付F.Height)), pos)
                    Assert.Equal("2024/03/20", frm.txt登録日付F.Text)
                    frm.Close()
                End Sub)
    End Sub

    <Fact>
    Public Sub ボタンのクリックで空のボックスは開始日のカレンダーが開きEnterで入る()
        subUI実行(Sub()
                    Dim frm = fnc画面起動()
                    Dim dtm表示 As Date
                    ' The box is empty, so the calendar has no date in the box to start from.
                    frm.txt最終売上T.Text = ""
                    ' The calendar opens from a click on the combo box next to the date box, not
                    ' from a key.
                    sub画面操作(Sub() subイベント(frm.cbo最終売上T, "OnClick", EventArgs.Empty),
                             Sub(dlg)
                                 Dim cal As FrmMCalendar.mFrmMCalendar = dlg
                                 dtm表示 = cal.mclMCalender1.SelectionStart
                                 subキー(cal.mclMCalender1, Keys.Enter)
                             End Sub)
                    ' gintSTART_Date is formatted as a number, e.g. 20240401 becomes "2024/04/01"
                    ' before CDate; the calendar must start on that date.
                    Assert.Equal(CDate(Format(gintSTART_Date, "0000/00/00")), dtm表示)
                    ' Enter accepts the date the calendar is showing, written as yyyy/MM/dd.
                    Assert.Equal(dtm表示.ToString("yyyy/MM/dd"), frm.txt最終売上T.Text)
                    frm.Close()
                End Sub)
    End Sub

    <Fact>
    Public Sub カレンダーをEscで閉じるとボックスはそのまま()
        subUI実行(Sub()
                    Dim frm = fnc画面起動()
                    frm.txt最終売上F.Text = "2024/06/01"
                    frm.ActiveControl = frm.txt最終売上F
                    sub画面操作(Sub() subキー(frm.txt最終売上F, Keys.Home),
                             Sub(dlg) subキー(CType(dlg, FrmMCalendar.mFrmMCalendar).mclMCalender1, Keys.Escape))
                    ' Escape closes the calendar and leaves the box unchanged.
                    Assert.Equal("2024/06/01", frm.txt最終売上F.Text)
                    frm.Close()
                End Sub)
    End Sub

End Class
