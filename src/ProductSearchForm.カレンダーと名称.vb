' Drives a pop-up month calendar for four date range boxes, fills code-and-name lookup tables, and
' resets the search screen to its set defaults. subCalender_Syori picks the target box from the
' active control's Tag (19 to 22), seeds the calendar from that box's text, shows it modally and
' passes a chosen date to mclMCalender_Get, which reads the Tag again to write the box. Each
' subGet method adds a CD primary key and an NM column to a shared table before filling it, so it
' must run once per table and before any read. sub画面初期化 writes item defaults into paired From/To
' boxes, clears labels, sets function-key flags and applies store limits.
Option Explicit On
Option Strict On

Imports FrmMCalendar

Partial Public Class ProductSearchForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Plain container of string settings, one per screen item plus checkbox, radio, report header
    ''' and printer values; every field is Nothing until assigned.
    ''' </summary>
    Public Structure XmlData
        Public Xml名称 As String
        Public Xmlタイトル As String
        Public Xml店舗 As String
        Public Xml部門 As String
        Public Xml仕入 As String
        Public Xmlメーカー As String
        Public Xmlクラス As String
        Public Xmlレポート As String
        Public Xml商品 As String
        Public Xml担当者 As String
        Public Xml棚番号 As String
        Public Xml登録日付 As String
        Public Xml最終売上 As String
        Public Xml品番 As String
        Public Xmlカラー As String
        Public Xmlサイズ As String
        Public Xmlメーカー名称 As String
        Public Xml速報在庫 As String
        Public Xml季節 As String
        Public Xmlカラー名称 As String
        Public Xmlサイズ名称 As String
        Public Xml免税区分 As String
        Public Xml発注タイプ As String
        Public Xmlチェック1 As String
        Public Xmlチェック2 As String
        Public Xmlラジオ1 As String
        Public Xmlラジオ2 As String
        Public Xmlラジオ3 As String
        Public Xml帳票ヘッダーA As String
        Public Xml帳票ヘッダーB As String
        Public Xml帳票ヘッダーC As String
        Public Xml帳票ヘッダーD As String
        Public Xmlプリンター As String

    End Structure

    ''' <summary>
    ''' Search criteria as one Boolean plus a FromTo range per condition; a new value has every
    ''' bound at zero and the flag False.
    ''' </summary>
    Public Structure 抽出条件
        Public 対象区分 As Boolean ''対象区分
        Public 郵便番号 As FromTo
        Public 加入店舗 As FromTo
        Public 担当者 As FromTo
        Public 地区 As FromTo
        Public ランク As FromTo
        Public 商圏 As FromTo
        Public 抽出リスト As FromTo
        Public 誕生月 As FromTo
        Public 性別 As FromTo
        Public 結婚 As FromTo
        Public 職業 As FromTo
        Public DM発行 As FromTo
        Public 入会日付 As FromTo
        Public 集計期間 As FromTo
        Public 最終来店日 As FromTo
        Public 期間買上額 As FromTo
        Public 自由区分1 As FromTo
        Public 自由区分2 As FromTo
        Public 自由区分3 As FromTo
        Public 自由区分4 As FromTo
        Public 自由区分5 As FromTo
        Public 自由区分6 As FromTo
        Public ポイント As FromTo
        Public 有効日付 As FromTo
    End Structure

    ''' <summary>
    ''' A Long lower and upper bound pair; Dim inside a Structure makes both fields Public.
    ''' </summary>
    Public Structure FromTo
        Dim FromData As Long
        Dim ToData As Long
    End Structure


    ''' <summary>
    ''' カレンダー処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub subCalender_Syori()

        Dim intFrmTag As Integer
        Dim txtDate As TextBox = Nothing
        Dim pos As System.Drawing.Point
        Dim frmMCalendar1 As New FrmMCalendar.mFrmMCalendar

        '週の計算
        With frmMCalendar1
            ' Values 1 to 7 map Sunday to Saturday, so 3 gives Tuesday; any other value leaves the
            ' calendar's own first day of week unchanged.
            Select Case gintIni週開始曜日
                Case 1
                    .mclMCalender1.FirstDayOfWeek = System.Windows.Forms.Day.Sunday
                Case 2
                    .mclMCalender1.FirstDayOfWeek = System.Windows.Forms.Day.Monday
                Case 3
                    .mclMCalender1.FirstDayOfWeek = System.Windows.Forms.Day.Tuesday
                Case 4
                    .mclMCalender1.FirstDayOfWeek = System.Windows.Forms.Day.Wednesday
                Case 5
                    .mclMCalender1.FirstDayOfWeek = System.Windows.Forms.Day.Thursday
                Case 6
                    .mclMCalender1.FirstDayOfWeek = System.Windows.Forms.Day.Friday
                Case 7
                    .mclMCalender1.FirstDayOfWeek = System.Windows.Forms.Day.Saturday
            End Select
        End With

        ' CInt throws on a non-numeric Tag, and a Tag of Nothing gives 0, which matches no case
        ' below, so the calendar opens with no target box and mclMCalender_Get drops its result.
        intFrmTag = CInt(Me.ActiveControl.Tag)

        Select Case intFrmTag
            Case 19
                With frmMCalendar1
                    ' Tags 19 and 20 take their position from item 10 and tags 21 and 22 from item
                    ' 11, each pair differing only by its horizontal offset.
                    .Top = gudt項目Data(10).mintPosY + 21
                    .Left = gudt項目Data(10).mintPosX + 245

                    ' AndAlso stops the chain as soon as a test fails, so CLng and CDate only run
                    ' on text that is numeric and forms a real date. Slashes are stripped and the
                    ' eight digits reformatted, so yyyymmdd and yyyy/mm/dd are both accepted.
                    If IsNumeric(Replace(txt登録日付F.Text, "/", "")) AndAlso IsDate(Format(CLng(Replace((txt登録日付F.Text), "/", "")), "0000/00/00")) = True AndAlso CDate(Format(CLng(Replace((txt登録日付F.Text), "/", "")), "0000/00/00")) >= CDate("1900/01/01") AndAlso CDate(Format(CLng(Replace((txt登録日付F.Text), "/", "")), "0000/00/00")) <= CDate("9998/12/31") Then
                        ' The whole Replace, CLng and Format chain is computed again here; the
                        ' "0000/00/00" mask puts slashes after the fourth and sixth digits and
                        ' pads short numbers with leading zeros, so seven digits gain one leading
                        ' zero.
                        .mclMCalender1.SelectionEnd = CDate(Format(CLng(Replace(txt登録日付F.Text, "/", "")), "0000/00/00"))
                    Else
                        ' The fallback gintSTART_Date goes through the same mask, so it must hold
                        ' a yyyymmdd number or CDate throws here.
                        .mclMCalender1.SelectionEnd = CDate(Format(gintSTART_Date, "0000/00/00"))
                    End If
                    .Text = "年月日の選択"
                    ' Keeping the box lets the dialog be placed right under it below.
                    txtDate = txt登録日付F
                End With
            Case 20
                With frmMCalendar1
                    .Top = gudt項目Data(10).mintPosY + 21
                    .Left = gudt項目Data(10).mintPosX + 413

                    If IsNumeric(Replace(txt登録日付T.Text, "/", "")) AndAlso IsDate(Format(CLng(Replace((txt登録日付T.Text), "/", "")), "0000/00/00")) = True AndAlso CDate(Format(CLng(Replace((txt登録日付T.Text), "/", "")), "0000/00/00")) >= CDate("1900/01/01") AndAlso CDate(Format(CLng(Replace((txt登録日付T.Text), "/", "")), "0000/00/00")) <= CDate("9998/12/31") Then
                        .mclMCalender1.SelectionEnd = CDate(Format(CLng(Replace(txt登録日付T.Text, "/", "")), "0000/00/00"))
                    Else
                        .mclMCalender1.SelectionEnd = CDate(Format(gintSTART_Date, "0000/00/00"))
                    End If
                    .Text = "年月日の選択"
                    txtDate = txt登録日付T
                End With
            Case 21
                With frmMCalendar1
                    .Top = gudt項目Data(11).mintPosY + 21
                    .Left = gudt項目Data(11).mintPosX + 245

                    If IsNumeric(Replace(txt最終売上F.Text, "/", "")) AndAlso IsDate(Format(CLng(Replace((txt最終売上F.Text), "/", "")), "0000/00/00")) = True AndAlso CDate(Format(CLng(Replace((txt最終売上F.Text), "/", "")), "0000/00/00")) >= CDate("1900/01/01") AndAlso CDate(Format(CLng(Replace((txt最終売上F.Text), "/", "")), "0000/00/00")) <= CDate("9998/12/31") Then
                        .mclMCalender1.SelectionEnd = CDate(Format(CLng(Replace(txt最終売上F.Text, "/", "")), "0000/00/00"))
                    Else
                        .mclMCalender1.SelectionEnd = CDate(Format(gintSTART_Date, "0000/00/00"))
                    End If
                    .Text = "年月日の選択"
                    txtDate = txt最終売上F
                End With
            Case 22
                With frmMCalendar1
                    .Top = gudt項目Data(11).mintPosY + 21
                    .Left = gudt項目Data(11).mintPosX + 413

                    If IsNumeric(Replace(txt最終売上T.Text, "/", "")) AndAlso IsDate(Format(CLng(Replace((txt最終売上T.Text), "/", "")), "0000/00/00")) = True AndAlso CDate(Format(CLng(Replace((txt最終売上T.Text), "/", "")), "0000/00/00")) >= CDate("1900/01/01") AndAlso CDate(Format(CLng(Replace((txt最終売上T.Text), "/", "")), "0000/00/00")) <= CDate("9998/12/31") Then
                        .mclMCalender1.SelectionEnd = CDate(Format(CLng(Replace(txt最終売上T.Text, "/", "")), "0000/00/00"))
                    Else
                        .mclMCalender1.SelectionEnd = CDate(Format(gintSTART_Date, "0000/00/00"))
                    End If
                    .Text = "年月日の選択"
                    txtDate = txt最終売上T
                End With
        End Select

        ' txtDate is set for tags 19 to 22, so the Top and Left set above are then overridden.
        ' The calendar opens just under the field's bottom-left corner in screen coordinates.
        If txtDate IsNot Nothing Then
            pos = New System.Drawing.Point(0, txtDate.Height)
            pos = txtDate.PointToScreen(pos)
            frmMCalendar1.Location = pos
        End If
        ' ShowDialog blocks until the calendar closes, so mblnOutFlag and mdtmOutDate are read
        ' only after the user has finished.
        frmMCalendar1.ShowDialog()

        '戻り値が有る場合
        If frmMCalendar1.mblnOutFlag = True Then
            ' mclMCalender_Get reads ActiveControl.Tag again instead of taking intFrmTag, so the
            ' same date box must still be active when the dialog returns.
            Call mclMCalender_Get(frmMCalendar1.mdtmOutDate)
        Else
            ' On cancel the box keeps its text and focus moves on just as after a pick, going
            ' forward over tab stops, into nested controls and wrapping at the end.
            Select Case intFrmTag
                Case 19
                    Me.SelectNextControl(Me.txt登録日付F, True, True, True, True)
                Case 20
                    Me.SelectNextControl(Me.txt登録日付T, True, True, True, True)
                Case 21
                    Me.SelectNextControl(Me.txt最終売上F, True, True, True, True)
                Case 22
                    Me.SelectNextControl(Me.txt最終売上T, True, True, True, True)
            End Select
        End If

        ' Refresh repaints the form after the modal calendar closes.
        frmMCalendar1.Dispose()
        ' A form shown with ShowDialog is not disposed when it closes, so Dispose is called
        ' explicitly before the reference is dropped.
        frmMCalendar1 = Nothing
        Call Me.Refresh()

    End Sub

    ''' <summary>
    ''' カレンダーテキスト
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub mclMCalender_Get(ByVal dtmOutdate As Date)

        Dim intFrmTag As Integer

        ' Tags 19 to 22 map to the same four boxes as in subCalender_Syori; any other Tag leaves
        ' every box untouched and the date unused.
        intFrmTag = CInt(Me.ActiveControl.Tag)

        Select Case intFrmTag
            Case 19
                ' The yyyy/MM/dd text is the slashed form that subCalender_Syori's checks accept
                ' when the calendar is opened again.
                txt登録日付F.Text = Format(dtmOutdate, "yyyy/MM/dd")
                Me.SelectNextControl(Me.txt登録日付F, True, True, True, True)
            Case 20
                txt登録日付T.Text = Format(dtmOutdate, "yyyy/MM/dd")
                Me.SelectNextControl(Me.txt登録日付T, True, True, True, True)
            Case 21
                txt最終売上F.Text = Format(dtmOutdate, "yyyy/MM/dd")
                Me.SelectNextControl(Me.txt最終売上F, True, True, True, True)
            Case 22
                txt最終売上T.Text = Format(dtmOutdate, "yyyy/MM/dd")
                Me.SelectNextControl(Me.txt最終売上T, True, True, True, True)
        End Select
    End Sub

    ''' <summary>
    ''' タグ処理
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub subタグ処理()

        ' CInt of the Tag throws on non-numeric text, and a Tag of Nothing passes 0.
        Call subHome_Key_Down(CInt(Me.ActiveControl.Tag))

    End Sub

    Private Sub subGetTenpoNM()

        Dim DataColumnList As DataColumn()
        ReDim DataColumnList(0)
        ' Columns.Add returns the new column, which becomes the sole primary key so rows are found
        ' by integer code; a second call on the same table throws because CD already exists.
        DataColumnList(0) = gdtbTenpo.Columns.Add("CD", GetType(System.Int32))
        gdtbTenpo.PrimaryKey = DataColumnList
        gdtbTenpo.Columns.Add("NM", GetType(System.String))
        ' The company code is set before fncSQL_DataTable_Index_Get is called, so that order must
        ' be kept.
        With gobjTenpo
            .mintKAISYA = gintIni会社
            Call .fncSQL_DataTable_Index_Get(gdtbTenpo)
        End With

    End Sub

    Private Sub subGetBumonNM()

        Dim DataColumnList As DataColumn()
        ReDim DataColumnList(0)
        ' Same CD and NM layout as the store table, filled through gobjBumon.
        DataColumnList(0) = gdtbBumon.Columns.Add("CD", GetType(System.Int32))
        gdtbBumon.PrimaryKey = DataColumnList
        gdtbBumon.Columns.Add("NM", GetType(System.String))
        With gobjBumon
            .mintKaisya = gintIni会社
            Call .fncSQL_DataTable_Index_Get(gdtbBumon)
        End With
    End Sub

    Private Sub subGetSiireNM()

        Dim DataColumnList As DataColumn()
        ReDim DataColumnList(0)
        ' Same layout again, filled through gobjSiire.
        DataColumnList(0) = gdtbSiire.Columns.Add("CD", GetType(System.Int32))
        gdtbSiire.PrimaryKey = DataColumnList
        gdtbSiire.Columns.Add("NM", GetType(System.String))
        With gobjSiire
            .mintKAISYA = gintIni会社
            Call .fncSQL_DataTable_Index_Get(gdtbSiire)
        End With
    End Sub

    Private Sub subGetMakerNM()

        Dim DataColumnList As DataColumn()
        ReDim DataColumnList(0)
        ' Same layout, filled through gobjMaker.
        DataColumnList(0) = gdtbMaker.Columns.Add("CD", GetType(System.Int32))
        gdtbMaker.PrimaryKey = DataColumnList
        gdtbMaker.Columns.Add("NM", GetType(System.String))
        With gobjMaker
            .mintKaisya = gintIni会社
            Call .fncSQL_DataTable_Index_Get(gdtbMaker)
        End With
    End Sub

    Private Sub subGetClassNM()

        Dim DataColumnList As DataColumn()
        ReDim DataColumnList(0)
        ' Same layout, filled through gobjClass.
        DataColumnList(0) = gdtbClass.Columns.Add("CD", GetType(System.Int32))
        gdtbClass.PrimaryKey = DataColumnList
        gdtbClass.Columns.Add("NM", GetType(System.String))
        With gobjClass
            .mintKaisya = gintIni会社
            Call .fncSQL_DataTable_Index_Get(gdtbClass)
        End With
    End Sub

    Private Sub subGetHinbanNM()

        Dim DataColumnList As DataColumn()
        ReDim DataColumnList(0)
        ' Unlike the other tables, CD here is a String and nothing is loaded; subGetHinbanNM_GET
        ' fills it later, so this must run first.
        DataColumnList(0) = gdtbHinban.Columns.Add("CD", GetType(System.String))
        gdtbHinban.PrimaryKey = DataColumnList
        gdtbHinban.Columns.Add("NM", GetType(System.String))
    End Sub

    Private Sub subGetHinbanNM_GET(ByVal intmaker As Integer)
        With gobjHinban
            .mintKAISYA = gintIni会社
            ' The maker code is handed to the fill together with the table.
            Call .fncSQL_DataTable_Index_Get_1(gdtbHinban, intmaker)
        End With

        ' Both combos use the same DataTable with NM shown; bound to one source under the form's
        ' BindingContext, they also share its current position.
        cbo品番F.DataSource = gdtbHinban
        cbo品番F.DisplayMember = "NM"

        cbo品番T.DataSource = gdtbHinban
        cbo品番T.DisplayMember = "NM"
    End Sub

    ''' <summary>
    ''' 担当者名取得
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub subGetTantoNM()

        Dim DataColumnList As DataColumn()
        ReDim DataColumnList(0)
        ' Staff codes are stored as Int64 rather than Int32.
        DataColumnList(0) = gdtbTanto.Columns.Add("CD", GetType(System.Int64))
        gdtbTanto.PrimaryKey = DataColumnList
        gdtbTanto.Columns.Add("NM", GetType(System.String))
        With gobjTanto
            .mintKAISYA = gintIni会社
            Call .fncSQL_DataTable_Index_Get(gdtbTanto)
        End With
    End Sub

    ''' <summary>
    ''' DataTable is ByRef, but only its contents change: the caller's table gains the columns and
    ''' the rows.
    ''' </summary>
    Private Sub subGetSname(ByVal intMain As Integer, ByRef DataTable As DataTable)

        Dim DataColumnList As DataColumn()
        ReDim DataColumnList(0)
        ' Name codes are Int64, and intMain is stored on gobjSName before the fill.
        DataColumnList(0) = DataTable.Columns.Add("CD", GetType(System.Int64))
        DataTable.PrimaryKey = DataColumnList
        DataTable.Columns.Add("NM", GetType(System.String))

        With gobjSName
            .mintKaisya = gintIni会社
            .mintMain = intMain
            Call .fncSNAME_DataTable_Get_NM(DataTable)
        End With
    End Sub

    Private Sub subGetMenkbn(ByRef DataTable As DataTable)

        Dim DataColumnList As DataColumn() = New DataColumn(0) {}

        DataColumnList(0) = DataTable.Columns.Add("CD", GetType(System.Int32))
        DataTable.PrimaryKey = DataColumnList
        DataTable.Columns.Add("NM", GetType(System.String))

        ' A 4 by 2 array: column 0 holds the code text and column 1 its label, so GetLength(0)
        ' gives 4 rows.
        Dim MenzeiKbn As String(,) = New String(3, 1) {}

        MenzeiKbn(0, 0) = "0"
        MenzeiKbn(0, 1) = "通常"
        MenzeiKbn(1, 0) = "1"
        MenzeiKbn(1, 1) = "一般物品"
        MenzeiKbn(2, 0) = "2"
        MenzeiKbn(2, 1) = "消耗品"
        MenzeiKbn(3, 0) = "9"
        MenzeiKbn(3, 1) = "部門に準ずる"

        Dim intLoop As Integer
        For intLoop = 0 To MenzeiKbn.GetLength(0) - 1
            Dim drNew As DataRow = DataTable.NewRow()

            ' The code strings are turned into Int32 when stored in CD, giving keys 0, 1, 2 and 9;
            ' a repeated code would break the primary key on Rows.Add.
            drNew("CD") = MenzeiKbn(intLoop, 0)
            drNew("NM") = MenzeiKbn(intLoop, 1)

            DataTable.Rows.Add(drNew)
        Next
    End Sub

    Private Sub sub画面初期化()

        Dim intLoop As Integer
        Dim intNum As Integer

        'コントロールの初期化
        For intLoop = 1 To gintMax項目
            ' Item n owns text boxes 2n-1 (From) and 2n (To); item 10 uses 19 and 20 and item 11
            ' uses 21 and 22, the same numbers as the calendar tags for the two date ranges.
            intNum = (intLoop * 2) - 1
            Select Case intLoop
                Case 15
                    ' Item 15 sets only its From box, and only when mXml画面定義.Xmlメーカー名称 holds text;
                    ' otherwise the box keeps what it had.
                    If mXml画面定義.Xmlメーカー名称 = vbNullString Then
                    Else
                        gcntTextBox(intNum).Text = gudt項目Data(intLoop).mstrInitFrom.Trim
                    End If
                Case 10, 11
                    ' These items hold yyyymmdd Longs, so the mask adds slashes to match the text
                    ' the calendar writes.
                    gcntTextBox(intNum).Text = Format(gudt項目Data(intLoop).mlngInitFrom, "0000/00/00")
                    gcntTextBox(intNum + 1).Text = Format(gudt項目Data(intLoop).mlngInitTo, "0000/00/00")
                Case 12, 18, 19
                    ' These items keep string defaults, with padding trimmed.
                    gcntTextBox(intNum).Text = gudt項目Data(intLoop).mstrInitFrom.Trim
                    gcntTextBox(intNum + 1).Text = gudt項目Data(intLoop).mstrInitTo.Trim
                Case Else
                    ' "#0" prints at least one digit, so a zero default shows as 0, not blank.
                    gcntTextBox(intNum).Text = Format(gudt項目Data(intLoop).mlngInitFrom, "#0")
                    gcntTextBox(intNum + 1).Text = Format(gudt項目Data(intLoop).mlngInitTo, "#0")
            End Select

        Next

        lbl店舗F.Text = ""
        lbl店舗T.Text = ""
        lbl部門F.Text = ""
        lbl部門T.Text = ""
        lbl仕入F.Text = ""
        lbl仕入T.Text = ""
        lblメーカF.Text = ""
        lblメーカT.Text = ""
        lblクラスF.Text = ""
        lblクラスT.Text = ""
        lbl商品F.Text = ""
        lbl商品T.Text = ""
        lbl担当者F.Text = ""
        lbl担当者T.Text = ""
        lbl品番F.Text = ""
        lbl品番T.Text = ""
        lblカラーF.Text = ""
        lblカラーT.Text = ""
        lblサイズF.Text = ""
        lblサイズT.Text = ""
        lbl免税区分F.Text = ""
        lbl免税区分T.Text = ""
        lbl発注タイプF.Text = ""
        lbl発注タイプT.Text = ""

        ' The flags are set before subFkey_Function runs; only these six entries are touched.
        gFkey(1) = True
        gFkey(3) = True
        gFkey(11) = True
        gFkey(12) = False
        gFkey(13) = True
        gFkey(17) = True

        '下ボタン処理
        Call subFkey_Function()

        gblnChk_Cancel = False

        ' The count label and gdtbSYOHN are reset together so no earlier result outlives a reset.
        lbl抽出商品.Text = "0"
        '抽出データクリアー
        gdtbSYOHN.Clear()

        ' With the lock at 1, both store bounds become 0, every store control is hidden, and Exit
        ' Sub skips the 処理店舗 handling below.
        If gintSyohnTenpoLock = 1 Then
            txt店舗F.Text = "0"
            txt店舗T.Text = "0"

            lbl店舗.Visible = False
            txt店舗F.Visible = False
            cbo店舗F.Visible = False
            lbl店舗F.Visible = False
            lbl店舗から.Visible = False
            txt店舗T.Visible = False
            cbo店舗T.Visible = False
            lbl店舗T.Visible = False
            txt店舗F.Focus()
            txt部門F.Focus()
            Exit Sub
        End If
        '3.画面ロードされる時
        '   「処理店舗」が「全店」の時
        If gintIni処理店舗 = 99999 Then
            '項目初期化
            txt店舗F.Focus()

            '   「処理店舗」が「全店」以外の時
        Else
            '   項目初期化
            '       「店舗」
            '           を[処理店舗]／店舗を使用禁止にする
            '           「店舗ボタン」を使用禁止にする
            '           「名称」　[処理店舗の名称]　Set
            txt店舗F.Enabled = False
            ' Here only txt店舗F and cbo店舗F stay visible, both disabled; the To controls are hidden.
            cbo店舗F.Enabled = False
            lbl店舗から.Visible = False
            txt店舗T.Visible = False
            cbo店舗T.Visible = False
            lbl店舗T.Visible = False
            ' From and To both hold the processing store, so the range covers that one store; CInt
            ' of the "#0" text gives back the same number for the name lookup.
            txt店舗F.Text = Format(gintIni処理店舗, "#0")
            txt店舗T.Text = Format(gintIni処理店舗, "#0")
            lbl店舗F.Text = fncTenpo_Nm_Get(CInt(txt店舗F.Text))

            txt店舗F.Focus()
            txt部門F.Focus()
        End If


    End Sub

End Class
