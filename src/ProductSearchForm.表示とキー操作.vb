' Sets up a search form whose paired from/to range boxes, header panel and function-key panel are
' prepared when the form is first shown. The form then loads the screen-definition XML, builds the
' selection table and chooses the first focus. Three radio buttons set the shared mode gint処理 to
' 1, 2 or 3, and SubTab_control and the tab Selected handler keep the tab control in line with
' that mode. Extracted keys collect in gdtbSYOHN, keyed by store and code, and Sub前回抽出取消 removes
' every row whose NEW flag is 1. Function-key enable states live in gFkey and only reach the panel
' when subFkey_Function runs.
Imports System.IO
Imports System.Xml.Serialization ' XML用
Imports System.Text '.Encoding

Partial Public Class ProductSearchForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Relative path that begins with a backslash, because subXml_画面定義_Read appends it directly to
    ''' the system directory or the application path.
    ''' </summary>
    Private mstr画面定義_File As String = "\INI\H0561KC_商品抽出.xml"
    Private mstr商品抽出一覧_File As String = "H0561KC"
    ''' <summary>
    ''' Encoding used by the StreamReader that reads the screen-definition XML.
    ''' </summary>
    Private Shift_JIS As Encoding = Encoding.GetEncoding("Shift_JIS")       '文字コード=Shift_JIS
    Public mXml画面定義 As XmlData = New XmlData
    ''' <summary>
    ''' Built once per form and reused by each call to subXml_画面定義_Read to turn the XML into an
    ''' XmlData object.
    ''' </summary>
    Private serializer As XmlSerializer = New XmlSerializer(GetType(XmlData))
    Private mdecRec_Cnt As Decimal = 0
    Private mdecRec_Cnt_M As Decimal = 0
    Private mdecRec_Cnt_T As Decimal = 0

    Private Sub FrmH0561KC_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        Dim i1 As Integer

        Debug.Print(System.DateTime.Now & Space(1) & "FrmH0561KC_Shown")

        ' Slots come in pairs: item k has its from box at 2k-1 and its to box at 2k.
        ' subTextBox_GotFocus depends on this layout when it turns a box's Tag back into an item
        ' number.
        gcntTextBox(1) = txt店舗F
        gcntTextBox(2) = txt店舗T
        gcntTextBox(3) = txt部門F
        gcntTextBox(4) = txt部門T
        gcntTextBox(5) = txt仕入F
        gcntTextBox(6) = txt仕入T
        gcntTextBox(7) = txtメーカF
        gcntTextBox(8) = txtメーカT
        gcntTextBox(9) = txtクラスF
        gcntTextBox(10) = txtクラスT
        gcntTextBox(11) = txtレポートF
        gcntTextBox(12) = txtレポートT
        gcntTextBox(13) = txt商品F
        gcntTextBox(14) = txt商品T
        gcntTextBox(15) = txt担当者F
        gcntTextBox(16) = txt担当者T
        gcntTextBox(17) = txt棚番号F
        gcntTextBox(18) = txt棚番号T
        gcntTextBox(19) = txt登録日付F
        gcntTextBox(20) = txt登録日付T
        gcntTextBox(21) = txt最終売上F
        gcntTextBox(22) = txt最終売上T
        gcntTextBox(23) = txt品番F
        gcntTextBox(24) = txt品番T
        gcntTextBox(25) = txtカラーF
        gcntTextBox(26) = txtカラーT
        gcntTextBox(27) = txtサイズF
        gcntTextBox(28) = txtサイズT
        gcntTextBox(29) = txtメーカー名称
        gcntTextBox(30) = txtメーカー名称
        gcntTextBox(31) = txt速報在庫F
        gcntTextBox(32) = txt速報在庫T
        gcntTextBox(33) = txt季節F
        gcntTextBox(34) = txt季節T
        gcntTextBox(35) = txtカラー名称F
        gcntTextBox(36) = txtカラー名称T
        gcntTextBox(37) = txtサイズ名称F
        gcntTextBox(38) = txtサイズ名称T
        gcntTextBox(39) = txt免税区分F
        gcntTextBox(40) = txt免税区分T
        gcntTextBox(41) = txt発注タイプF
        gcntTextBox(42) = txt発注タイプT

        ' Each box's Tag is set to its slot number, which the GotFocus handler and the Home key
        ' handler read later.
        For i1 = 1 To gintMax項目 * 2
            gcntTextBox(i1).Tag = i1
            If gcntTextBox(i1) Is Nothing Then

            Else
                AddHandler gcntTextBox(i1).Leave, AddressOf subTextBox_Leave
                AddHandler gcntTextBox(i1).GotFocus, AddressOf subTextBox_GotFocus
                AddHandler gcntTextBox(i1).MouseClick, AddressOf subTextBox_MouseClick
            End If
        Next i1

        ' Header entries 0–8 hold the title from item 0's memo, the program ID and the version,
        ' followed by label/value pairs for store, terminal and staff, each value formatted with
        ' "####0".
        CntHP.mcntHP_Init()
        CntFP.mcntFP_Init()
        CntHP.mcntHP_NAME(0) = gudt項目Data(0).mstrMemo1.Trim
        CntHP.mcntHP_NAME(1) = gstrPGMID
        CntHP.mcntHP_NAME(2) = gstrVER
        CntHP.mcntHP_NAME(3) = "店舗番号:"
        CntHP.mcntHP_NAME(4) = Format(gintIni店舗, "####0")
        CntHP.mcntHP_NAME(5) = "端末番号:"
        CntHP.mcntHP_NAME(6) = Format(gintIni端末, "####0")
        CntHP.mcntHP_NAME(7) = "担当者:"
        CntHP.mcntHP_NAME(8) = Format(glngIni担当者, "####0")
        CntHP.mcntHP_Disp()

        '各ファンクションキーの設定
        CntFP.mcntFPintF_FUNC(0) = True

        'txo FP:Ｆ１ 終了処理
        CntFP.mcntFPintF_FUNC(1) = True
        CntFP.mcntFPstrL_NAME(1) = "F" & 1
        CntFP.mcntFPstrB_NAME(1) = "終了"
        CntFP.mcntFPcolBColor(1) = Color.LightCoral
        CntFP.mcntFPcolFColor(1) = Color.Black

        'txo FP:Ｆ3 取止
        CntFP.mcntFPintF_FUNC(3) = True
        CntFP.mcntFPstrL_NAME(3) = "F" & 3
        CntFP.mcntFPstrB_NAME(3) = "中止"
        CntFP.mcntFPcolBColor(3) = Color.LightPink
        CntFP.mcntFPcolFColor(3) = Color.Red

        'txo FP:F6
        CntFP.mcntFPintF_FUNC(6) = False
        CntFP.mcntFPstrL_NAME(6) = "F" & 6
        CntFP.mcntFPstrB_NAME(6) = "前回取消"
        CntFP.mcntFPcolBColor(6) = Color.White
        CntFP.mcntFPcolFColor(6) = Color.Orange

        'txo FP:F11
        CntFP.mcntFPintF_FUNC(11) = True
        CntFP.mcntFPstrL_NAME(11) = "F" & 11
        CntFP.mcntFPstrB_NAME(11) = "抽出"
        CntFP.mcntFPcolBColor(11) = Color.WhiteSmoke
        CntFP.mcntFPcolFColor(11) = Color.DarkGreen

        'txo FP:F12
        CntFP.mcntFPintF_FUNC(12) = False
        CntFP.mcntFPstrL_NAME(12) = "F" & 12
        CntFP.mcntFPstrB_NAME(12) = "実行"
        CntFP.mcntFPcolBColor(12) = Color.WhiteSmoke
        CntFP.mcntFPcolFColor(12) = Color.DarkGreen

        'txo FP:F13
        CntFP.mcntFPintF_FUNC(13) = True
        ' Slots 13 and 17 carry the labels F1 and F5, to match the second panel display that
        ' KeyDown shows while Shift is held.
        CntFP.mcntFPstrL_NAME(13) = "F" & 1
        CntFP.mcntFPstrB_NAME(13) = "担当者"
        CntFP.mcntFPcolBColor(13) = Color.LightGray
        CntFP.mcntFPcolFColor(13) = Color.Black

        'txo FP:F17
        CntFP.mcntFPintF_FUNC(17) = True
        CntFP.mcntFPstrL_NAME(17) = "F" & 5
        CntFP.mcntFPstrB_NAME(17) = "設定"
        CntFP.mcntFPcolBColor(17) = Color.LightGray
        CntFP.mcntFPcolFColor(17) = Color.Black

        ' Copies the initial enable flags into gFkey, which from now on is the source that
        ' subFkey_Function copies back to the panel.
        For i1 = 1 To 24
            gFkey(i1) = CntFP.mcntFPintF_FUNC(i1)
        Next i1
        '----------------------
        '  F キー表示
        '----------------------
        CntFP.cntsubFP_Disp(1)

        '-- Xml 画面定義 取得処理 --
        subXml_画面定義_Read()
        '-- データテーブルの作成 --
        SubKMF_DataTable_New()
        '-- 画面初期化 --
        sub画面初期化()
        ' Checked only raises CheckedChanged when its value changes, so gint処理 and SubTab_control
        ' are also set directly. This covers the case where this button was already checked.
        rbn商品のみ.Checked = True
        rbn商品売上.Enabled = True
        rbn売上のみ.Enabled = True
        gint処理 = 1
        SubTab_control()

        ' subTANTO_Get is called once with True, then again with False until header slot 8 holds a
        ' positive number, so the form cannot go on without a staff number.
        CntHP.mcntHP_NAME(8) = Format(glngIni担当者, "####0")
        Call subTANTO_Get(True)
        Do While CLng(CntHP.mcntHP_NAME(8)) <= 0
            Call subTANTO_Get(False)
        Loop
        CntHP.mcntHP_Disp()

        SelectNextControl(rbn商品売上, True, True, True, True)

        NnsTextBox.NnsTextBox.NnsExitCheckSh = True
        gblnChk_Cancel = False
        ' Focus goes to the store range only when the store lock is not 1 and the process store is
        ' 99999. In every other case the department range gets focus.
        If gintSyohnTenpoLock = 1 Then
            txt部門F.Focus()
        ElseIf gintIni処理店舗 = 99999 Then
            txt店舗F.Focus()
        Else
            txt部門F.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Turns command argument 1 into one of six check flags on radio item 2, and only when that
    ''' item's mintFlag is 1. If the argument is missing, not numeric, 0 or outside 1–6, option 6 is
    ''' chosen; for example "3" sets mblnchkNm3_Chk. Flags are only ever set to True, never cleared
    ''' here.
    ''' </summary>
    Private Sub subCommand_処理()
        With gudtラジオボックス項目Data(2)
            If .mintFlag = 1 Then
                If gudtCommandData(1).mstrCommand = Nothing Then
                    .mblnchkNm6_Chk = True
                ElseIf IsNumeric(gudtCommandData(1).mstrCommand) = False Then
                    .mblnchkNm6_Chk = True
                ElseIf CInt(gudtCommandData(1).mstrCommand) = 0 Then
                    .mblnchkNm6_Chk = True
                Else
                    Select Case CInt(gudtCommandData(1).mstrCommand)
                        Case 1
                            .mblnchkNm1_Chk = True
                        Case 2
                            .mblnchkNm2_Chk = True
                        Case 3
                            .mblnchkNm3_Chk = True
                        Case 4
                            .mblnchkNm4_Chk = True
                        Case 5
                            .mblnchkNm5_Chk = True
                        Case 6
                            .mblnchkNm6_Chk = True
                        Case Else
                            .mblnchkNm6_Chk = True
                    End Select
                End If
            End If
        End With
    End Sub

    Public Sub New()

        ' この呼び出しはデザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    ''' <summary>
    ''' Copies all 24 gFkey flags back to the panel and redraws the normal (unshifted) display.
    ''' </summary>
    Private Sub subFkey_Function()
        Dim i1 As Integer

        For i1 = 1 To 24
            CntFP.mcntFPintF_FUNC(i1) = gFkey(i1)
        Next i1
        CntFP.cntsubFP_Disp(1)
    End Sub

    Private Sub subTextBox_GotFocus(sender As Object, e As System.EventArgs)
        Debug.Print(System.DateTime.Now & Space(1) & "subTextBox_GotFocus：" & CType(sender, TextBox).Name)
        Dim int項目 As Integer

        ' Maps a slot Tag back to its item number. For example, Tag 7 gives (7+1)\2 = 4 and Tag 8
        ' gives 9\2 = 4, so both boxes of a pair point to item 4.
        int項目 = (CInt(CType(sender, TextBox).Tag) + 1) \ 2
        ' An item with mintTabStop 0 cannot be entered, so focus moves on to the next control.
        ' gblnChk_Cancel is set first, the same way the arrow and page keys do.
        If gudt項目Data(int項目).mintTabStop = 0 Then
            gblnChk_Cancel = True
            SelectNextControl(ActiveControl, True, True, True, True)
            Return
        Else
            lblMemo1.Text = gudt項目Data(int項目).mstrMemo1
        End If

    End Sub

    Private Sub subTextBox_Leave(sender As Object, e As System.EventArgs)
        Debug.Print(System.DateTime.Now & Space(1) & "subTextBox_Leave：" & CType(sender, TextBox).Name)
        ' While gblnERR_On is set, leaving a box does not update gconCONTROL.
        If gblnERR_On = True Then Exit Sub
        gconCONTROL = Me.ActiveControl
        CType(sender, TextBox).SelectionLength = 0

    End Sub

    Private Sub subTextBox_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        Debug.Print(System.DateTime.Now & Space(1) & "subTextBox_MouseClick：" & CType(sender, TextBox).Name)
        ' Selecting all the text on click means the next keystroke replaces the whole value.
        CType(sender, TextBox).SelectAll()
    End Sub

    Private Sub gbx対象範囲_GotFocus(sender As Object, e As System.EventArgs) Handles gbx対象範囲.GotFocus
        lblMemo1.Text = Nothing
    End Sub

    ''' <summary>
    ''' Of the three radio handlers, only the newly checked button changes the mode and tabs. The
    ''' button being unchecked only resets its text colour.
    ''' </summary>
    Private Sub rbn商品売上_CheckedChanged(sender As Object, e As System.EventArgs) Handles rbn商品売上.CheckedChanged
        If rbn商品売上.Checked = True Then
            rbn商品売上.ForeColor = Color.Red
            gint処理 = 3
            Call SubTab_control()
        Else
            rbn商品売上.ForeColor = Color.Black
        End If
    End Sub

    Private Sub rbn商品売上_GotFocus(sender As Object, e As System.EventArgs) Handles rbn商品売上.GotFocus
        lblMemo1.Text = Nothing
    End Sub

    Private Sub rbn商品のみ_CheckedChanged(sender As Object, e As System.EventArgs) Handles rbn商品のみ.CheckedChanged
        If rbn商品のみ.Checked = True Then
            rbn商品のみ.ForeColor = Color.Red
            gint処理 = 1
            Call SubTab_control()
        Else
            rbn商品のみ.ForeColor = Color.Black
        End If
    End Sub

    Private Sub rbn商品のみ_GotFocus(sender As Object, e As System.EventArgs) Handles rbn商品のみ.GotFocus
        lblMemo1.Text = Nothing
    End Sub

    Private Sub rbn売上のみ_CheckedChanged(sender As Object, e As System.EventArgs) Handles rbn売上のみ.CheckedChanged
        If rbn売上のみ.Checked = True Then
            rbn売上のみ.ForeColor = Color.Red
            gint処理 = 2
            Call SubTab_control()
        Else
            rbn売上のみ.ForeColor = Color.Black
        End If
    End Sub
    ''' <summary>
    ''' Both captions are cleared and then refilled according to the mode. Mode 1 shows only the
    ''' product tab, mode 2 only the sales tab, and mode 3 shows both, with the product tab renamed
    ''' "自由選択". Any other value leaves both captions blank and the selected tab unchanged.
    ''' </summary>
    Private Sub SubTab_control()

        Tab商品選択.Text = ""
        Tab売上選択.Text = ""

        Select Case gint処理
            Case 1
                Tab商品選択.Text = "商品選択"
                Tab選択.SelectedIndex = 0
            Case 2
                Tab売上選択.Text = "売上選択"
                Tab選択.SelectedIndex = 1
            Case 3
                Tab商品選択.Text = "自由選択"
                Tab売上選択.Text = "売上選択"
                Tab選択.SelectedIndex = 0
        End Select

    End Sub

    ''' <summary>
    ''' Moves the user back to the tab the mode allows: mode 2 forces tab 1 and mode 1 forces tab 0,
    ''' while mode 3 allows either. Setting SelectedIndex raises Selected again, but on that second
    ''' pass the condition is false, so the handler does not recurse further.
    ''' </summary>
    Private Sub Tab選択Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles Tab選択.Selected

        Select Case Tab選択.SelectedIndex
            Case 0
                If gint処理 = 2 Then
                    Tab選択.SelectedIndex = 1
                End If
            Case 1
                If gint処理 = 1 Then
                    Tab選択.SelectedIndex = 0
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Owner-draw routine with no Handles clause, so it runs only if it is attached to a DrawItem
    ''' event with AddHandler.
    ''' </summary>
    Private Sub TabCon_Draw(ByVal sender As Object, _
                       ByVal e As System.Windows.Forms.DrawItemEventArgs)

        'タブを描画するブラシを取得する
        Dim fore As Brush
        Dim back As Brush
        'タブコントロールを取得
        Dim tab As TabControl = DirectCast(sender, TabControl)
        'タブに書かれた文字列を取得
        Dim txt As String = tab.TabPages(e.Index).Text

        '文字列の描画に使用するフォーマットを決定する
        Dim sf As New StringFormat()

        '描画する範囲を決定する
        Dim rect As New Rectangle(e.Bounds.X, _
              e.Bounds.Y, e.Bounds.Width, e.Bounds.Height)

        '中央に表示されるようにする
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center

        ' The state is compared with =, so only a state that is exactly Selected gets red text on
        ' a transparent background.
        If (e.State = DrawItemState.Selected) Then
            fore = Brushes.Red
            ' 選択されているタブの背景色
            back = Brushes.Transparent
        Else
            fore = Brushes.Gray
            ' 選択されていないタブの背景色
            back = Brushes.White
        End If

        ' 背景の描画
        e.Graphics.FillRectangle(back, e.Bounds)

        '文字の描画
        e.Graphics.DrawString(txt, e.Font, fore, rect, sf)

    End Sub

    Private Sub FrmH0561KC_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Debug.Print(System.DateTime.Now & Space(1) & "FrmH0561KC_KeyDown：")
        If e.KeyCode = Keys.ShiftKey Then
            CntFP.cntsubFP_Disp(2)
        ElseIf e.KeyCode >= Keys.F1 And e.KeyCode <= Keys.F24 Then
            ' 'Fキーの場合
            Me.CntFP.Focus()
            ' Keys.F1 has the value 112, so subtracting 111 gives 1–24; for example, F5 (116)
            ' becomes 5. Focus moves to the panel before the key is processed.
            CntFP.cntFkey_Down_Chk(e.KeyCode - 111)
        ElseIf e.KeyCode = Keys.Home Then
            ' Passes the active control's Tag to the Home handler, which is the slot number set in
            ' the Shown handler.
            Call subHome_Key_Down(CInt(Me.ActiveControl.Tag))
        ElseIf e.KeyCode = Keys.Up Then
            gblnChk_Cancel = True
            SelectNextControl(ActiveControl, False, True, True, True)
        ElseIf e.KeyCode = Keys.Down Then
            gblnChk_Cancel = True
            SelectNextControl(ActiveControl, True, True, True, True)
        ElseIf e.KeyCode = Keys.PageUp Then
            gblnChk_Cancel = True
            ' PageUp and PageDown move forward or backward in tab order starting from the first
            ' radio button, not from the current control.
            SelectNextControl(Me.rbn商品売上, True, True, True, True)
        ElseIf e.KeyCode = Keys.PageDown Then
            gblnChk_Cancel = True
            SelectNextControl(Me.rbn商品売上, False, True, True, True)
        End If
    End Sub

    Private Sub FrmH0561KC_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Debug.Print(System.DateTime.Now & Space(1) & "FrmH0561KC_KeyUp：")
        If e.KeyCode = Keys.ShiftKey Then
            CntFP.cntsubFP_Disp(1)
        End If
        ' Every key-up is marked handled, not just Shift. Releasing Shift switches the panel back
        ' to its normal display.
        e.Handled = True
    End Sub
    Private Sub Tab商品選択_GotFocus(sender As Object, e As System.EventArgs) Handles Tab商品選択.GotFocus
        ' Focus that lands on the product tab page is passed straight on to the first from box.
        txt店舗F.Focus()
    End Sub
    ''' <summary>
    ''' Defines the shared selection table, with a composite primary key of store plus code and a
    ''' NEW flag. Clear removes rows but not columns, so this must run only once per table: adding a
    ''' column name that already exists throws.
    ''' </summary>
    Private Sub SubKMF_DataTable_New()

        Dim pk(1) As DataColumn
        gdtbSYOHN.Clear()

        pk(0) = gdtbSYOHN.Columns.Add("TENPO", GetType(Integer))
        gdtbSYOHN.Columns("TENPO").DefaultValue = 0
        pk(1) = gdtbSYOHN.Columns.Add("CD", GetType(Long))
        gdtbSYOHN.Columns("CD").DefaultValue = 0

        gdtbSYOHN.PrimaryKey = pk
        gdtbSYOHN.Columns.Add("NEW", GetType(Integer))
        gdtbSYOHN.Columns("NEW").DefaultValue = 0

    End Sub
    ''' <summary>
    ''' Merges the rows of dtbDT into gdtbSYOHN. Only keys not already present are added, and each
    ''' new row gets NEW = 1. Existing rows and their flags are left as they are, and duplicate keys
    ''' in the input produce a single row.
    ''' </summary>
    Private Sub Sub商品_DataTable_Set(ByVal dtbDT As DataTable)
        Dim i As Integer
        Dim drOW As DataRow

        '-- 該当ユーザーの該当項目の内容を取得。 --
        Dim objKeys(1) As Object

        For i = 0 To dtbDT.Rows.Count - 1
            With dtbDT.Rows(i)

                objKeys(0) = CInt(.Item("TENPO"))
                objKeys(1) = CLng(.Item("CD"))

                drOW = gdtbSYOHN.Rows.Find(objKeys)
                If drOW Is Nothing Then
                    drOW = gdtbSYOHN.NewRow
                    drOW.Item("TENPO") = CLng(.Item("TENPO"))
                    drOW.Item("CD") = CLng(.Item("CD"))
                    drOW.Item("NEW") = 1

                    gdtbSYOHN.Rows.Add(drOW)
                End If

            End With
        Next i
        ' F12 is first turned off and redrawn, then turned back on and redrawn only if the table
        ' has rows. This keeps the key in step with the row count shown in lbl抽出商品.
        gFkey(12) = False
        '-- Fキーの設定(次F5) --
        subFkey_Function()

        If gdtbSYOHN.Rows.Count > 0 Then
            gFkey(12) = True
            '-- Fキーの設定(次F5) --
            subFkey_Function()
        End If

        lbl抽出商品.Text = Format(gdtbSYOHN.Rows.Count, "#0")

    End Sub
    ''' <summary>
    ''' Removes every row whose NEW flag is still 1, however many merges added it, and disables F6.
    ''' The loop runs backwards so that RemoveAt does not shift rows that have not been checked yet.
    ''' </summary>
    Private Sub Sub前回抽出取消()
        Dim i As Integer
        Dim drOW As DataRow

        gFkey(6) = False
        subFkey_Function()

        i = gdtbSYOHN.Rows.Count
        For i = gdtbSYOHN.Rows.Count - 1 To 0 Step -1
            drOW = gdtbSYOHN.Rows(i)
            If CInt(drOW.Item("NEW")) = 1 Then
                gdtbSYOHN.Rows.RemoveAt(i)
            End If
        Next i

        ' Re-evaluates F12 and the count label in the same way as Sub商品_DataTable_Set.
        gFkey(12) = False
        '-- Fキーの設定(次F5) --
        subFkey_Function()

        If gdtbSYOHN.Rows.Count > 0 Then
            gFkey(12) = True
            '-- Fキーの設定(次F5) --
            subFkey_Function()
        End If


        lbl抽出商品.Text = Format(gdtbSYOHN.Rows.Count, "#0")

    End Sub
    ''' <summary>
    ''' Finds the definition file and loads it. When gintSYS_TYPE is 1, the system directory is
    ''' tried first and the application path is the fallback; otherwise only the application path is
    ''' used. Whether the file loads or is missing, the last two steps are the same.
    ''' </summary>
    Private Sub subXml_画面定義_Read()
        Dim obj As clsCommDB.mclsCommDB = gobjCommDB
        Dim stmXml画面定義 As StreamReader

        '-- Xml ファイルパスセット --
        If obj.gintSYS_TYPE = 1 Then
            mstrXml画面定義_File = obj.mstrSYSTEM_DIR & mstr画面定義_File
            If File.Exists(mstrXml画面定義_File) = False Then
                mstrXml画面定義_File = gstrAPL_PATH & mstr画面定義_File
            End If
        Else
            mstrXml画面定義_File = gstrAPL_PATH & mstr画面定義_File
        End If
        obj = Nothing
        If File.Exists(mstrXml画面定義_File) = True Then
            '-- ファイルがあり --
            stmXml画面定義 = New StreamReader(mstrXml画面定義_File, Shift_JIS)
            Try
                ' The reader is closed right after deserializing, so an exception in either of the
                ' two following steps still lands in the Catch. There, message 90/90 is shown and
                ' the form is closed.
                mXml画面定義 = serializer.Deserialize(stmXml画面定義)
                stmXml画面定義.Close()
                '-- Xml 結果を 配列へセット --
                subXml_to_項目Data()
                '-- 画面項目セット処理 --
                sub画面項目セット処理()
            Catch ex As Exception
                Dim objCommDB As clsCommDB.mclsCommDB = gobjCommDB
                If objCommDB.FncGET_MSG(90, 90) = True Then MsgBox(objCommDB.mstrMsg_1)
                objCommDB = Nothing
                stmXml画面定義.Close()
                Close()
            End Try
        Else
            ' ファイルがない場合
            Call subXML_NoFile()
            '-- Xml 結果を 配列へセット --
            subXml_to_項目Data()
            '-- 画面項目セット処理 --
            sub画面項目セット処理()
        End If
    End Sub
End Class
