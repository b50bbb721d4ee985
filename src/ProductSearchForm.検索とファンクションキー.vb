' Runs the product search screen's extraction and its function-key and lookup handling. The F11
' path goes through Sub検索実行処理, which clears the previous "NEW" marks and builds the product SQL.
' fncSQL_EXEC then runs that SQL on the shared gcmdMate/gcnnMate and reloads gDBTable, and
' Sub商品_DataTable_Set gets that table. subCboデータ設定 fills the master DataTables and binds each
' enabled item's From/To combo pair to them. CntFP_cntFkey_Down dispatches each function key.
' subHome_Key_Down maps a field tag to a master number, opens the master lookup dialog and writes
' the chosen code and name back into the matching box and label. Several calls share globals such
' as gDBTable, gdtbSYOHN, gFkey and gblnChk_Cancel, so the order of calls matters.
Option Strict Off
Option Explicit On

Imports System.Math
Imports System.Runtime.InteropServices.Marshal
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.Strings
Imports Oracle.DataAccess.Client
Imports Oracle.DataAccess.Types

Partial Public Class ProductSearchForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a fragment that begins with " AND", so it can only be appended after an existing
    ''' WHERE condition. It outer-joins A to B on KAISYA and MAKER using Oracle's (+) syntax and
    ''' then requires B.NM to contain the trimmed maker-name text. Because the LIKE test is on B.NM,
    ''' a row with no matching maker has a null name and does not match, even with the '%%' pattern
    ''' an empty box produces.
    ''' </summary>
    Private Function Fncメーカー名称_Where() As String
        Dim strWHERE As String

        strWHERE = ""
        strWHERE = strWHERE & " AND  A.KAISYA = B.KAISYA(+) "
        strWHERE = strWHERE & " AND  A.MAKER  = B.CD(+) "
        ' Doubling single quotes keeps a typed quote inside the SQL literal: AB'C becomes LIKE
        ' '%AB''C%'. Any % or _ the user types still acts as a LIKE wildcard.
        strWHERE = strWHERE & " AND  B.NM LIKE " & "'%" & txtメーカー名称.Text.Trim.Replace("'", "''") & "%' " & " "
        Fncメーカー名称_Where = strWHERE

    End Function
    ''Oracle用SQL Exec
    Public Function fncSQL_EXEC(strPROGID As String _
                              , strSQL As String) As Boolean

        ' The result stays False unless both the reader execution and the table load finish. Any
        ' exception in either step is caught, and the program id and SQL text are passed to the
        ' error logger. The caller sees only False and never gets the exception itself.
        fncSQL_EXEC = False

        Try
            'SQL文再設定
            With gcmdMate
                ' gcmdMate is shared, and its text and connection are replaced on every call. The
                ' rows a caller needs must be read from gDBTable before fncSQL_EXEC is called
                ' again.
                .CommandText = strSQL
                .Connection = gcnnMate
            End With

            'SQL文発行
            Dim dtrMate As OracleDataReader
            dtrMate = gcmdMate.ExecuteReader()
            ' DataTable.Load merges into existing rows: with OverwriteChanges, rows with a
            ' matching primary key are overwritten and the rest are appended. Without this Clear,
            ' the previous query's rows would stay mixed into the new result.
            gDBTable.Clear() '2015/01/28 Ins
            gDBTable.Load(dtrMate, LoadOption.OverwriteChanges)

            fncSQL_EXEC = True

        Catch ex As Exception
            gobjCommDB.psbログ出力ERR(strPROGID, strSQL, Nothing)

        End Try

    End Function

    ''' <summary>
    ''' Runs one extraction in a fixed order. It turns the F6 entry off, clears the previous "NEW"
    ''' marks, builds and runs the SQL for the current processing mode, hands the result to
    ''' Sub商品_DataTable_Set, and then turns F6 back on.
    ''' </summary>
    Private Sub Sub検索実行処理()
        Dim strSQL As String

        '===================================================================
        'FUNCTIONキー:IS NUKI
        '===================================================================
        gFkey(6) = False
        ' gFkey(6) is set False just above, and subFkey_Function is called after the change. This
        ' keeps "undo previous extraction" switched off for the whole query, and it is switched
        ' back on at the end of this method.
        subFkey_Function()


        '前回抽出品番取消 ADD
        Sub前回抽出_Reset()


        ' Only gint処理 = 1 builds and runs a query. For any other value, the "NEW" marks are still
        ' cleared and F6 is still toggled, but no SQL is sent.
        Select Case gint処理

            Case 1 '商品基本


                strSQL = Fnc商品_MakeSQL()
                ' When fncSQL_EXEC returns False, Sub商品_DataTable_Set is not called. Nothing in
                ' this method reports the failure beyond the log written inside fncSQL_EXEC.
                If fncSQL_EXEC(gstrPGMID, strSQL) Then
                    Sub商品_DataTable_Set(gDBTable)
                End If


        End Select

        '===================================================================
        'FUNCTIONキー:IS NUKI
        '===================================================================
        gFkey(6) = True
        subFkey_Function()

    End Sub

    '前回抽出取消
    Private Sub Sub前回抽出_Reset()
        ' Sets the NEW column to 0 on every row of gdtbSYOHN, so rows from earlier extractions
        ' stay but lose their mark. An empty table skips the loop. The table must have a NEW
        ' column or the assignment throws.
        Dim r As DataRow
        Dim i As Integer

        For i = 0 To gdtbSYOHN.Rows.Count - 1
            r = gdtbSYOHN.Rows(i)
            r("NEW") = 0
        Next
    End Sub


    Private Sub subCboデータ設定()        '2014/11/21 追加

        'マスター名称取得
        subGetTenpoNM()
        subGetBumonNM()
        subGetSiireNM()
        subGetMakerNM()

        '店舗
        If gudt項目Data(1).mintFlag = 1 Then
            ' For each enabled item, the From and To combos both take the same master table and
            ' show its NM column.
            cbo店舗F.DataSource = gdtbTenpo
            cbo店舗F.DisplayMember = "NM"

            cbo店舗T.DataSource = gdtbTenpo
            cbo店舗T.DisplayMember = "NM"
        End If

        '部門
        If gudt項目Data(2).mintFlag = 1 Then
            cbo部門F.DataSource = gdtbBumon
            cbo部門F.DisplayMember = "NM"

            cbo部門T.DataSource = gdtbBumon
            cbo部門T.DisplayMember = "NM"
        End If

        '仕入
        If gudt項目Data(3).mintFlag = 1 Then
            cbo仕入F.DataSource = gdtbSiire
            cbo仕入F.DisplayMember = "NM"

            cbo仕入T.DataSource = gdtbSiire
            cbo仕入T.DisplayMember = "NM"
        End If

        'メーカー
        If gudt項目Data(4).mintFlag = 1 Then
            cboメーカF.DataSource = gdtbMaker
            cboメーカF.DisplayMember = "NM"

            cboメーカT.DataSource = gdtbMaker
            cboメーカT.DisplayMember = "NM"
        End If

        'クラス
        If gudt項目Data(enum項目Index.CL_JN10_DAI_01_CD).mintFlag = 1 Then
            ' Class names are fetched only here, so gdtbClass is filled only when the class item
            ' is enabled.
            Call subGetClassNM()
            cboクラスF.DataSource = gdtbClass
            cboクラスF.DisplayMember = "NM"

            cboクラスT.DataSource = gdtbClass
            cboクラスT.DisplayMember = "NM"
        End If

        '担当者変更(0)追加 2014/01/17
        '担当者
        If gudt項目Data(8).mintFlag = 1 Then
            Call subGetTantoNM()

            cbo担当者F.DataSource = gdtbTanto
            cbo担当者F.DisplayMember = "NM"

            cbo担当者T.DataSource = gdtbTanto
            cbo担当者T.DisplayMember = "NM"
        End If

        '品番
        If gudt項目Data(12).mintFlag = 1 Then
            ' Product-code names are fetched, but no combo is bound in this method.
            Call subGetHinbanNM()
        End If

        'カラー
        If gudt項目Data(enum項目Index.CL_JN14_DAI_03_CD).mintFlag = 1 Then
            ' Colors use main code 8, and the same 8 is set on gobjSName below. subHome_Key_Down
            ' maps lookup number 1308 to master 13, sub 8, which matches this code.
            Call subGetSname(8, gdtbColor)
            cboカラーF.DataSource = gdtbColor
            cboカラーF.DisplayMember = "NM"

            cboカラーT.DataSource = gdtbColor
            cboカラーT.DisplayMember = "NM"

            ' gobjSName gets the company, main code and sub 0 before fncSname_Check.
            ' gstrFreeCodeName(2) is written by the color, size and season branches alike, so when
            ' more than one is enabled, the value left is from the last one that runs. When the
            ' check fails, the slot becomes Nothing.
            gobjSName.mintKaisya = gintIni会社
            gobjSName.mintMain = 8
            gobjSName.mlngSub = 0
            If gobjSName.fncSname_Check() Then
                gstrFreeCodeName(2) = gobjSName.mstrSname_Name
            Else
                gstrFreeCodeName(2) = Nothing
            End If

        End If

        'サイズ
        If gudt項目Data(enum項目Index.CL_JN14_DAI_06_CD).mintFlag = 1 Then
            Call subGetSname(6, gdtbSize)
            cboサイズF.DataSource = gdtbSize
            cboサイズF.DisplayMember = "NM"

            cboサイズT.DataSource = gdtbSize
            cboサイズT.DisplayMember = "NM"

            gobjSName.mintKaisya = gintIni会社
            gobjSName.mintMain = 6
            gobjSName.mlngSub = 0
            If gobjSName.fncSname_Check() Then
                gstrFreeCodeName(2) = gobjSName.mstrSname_Name
            Else
                gstrFreeCodeName(2) = Nothing
            End If

        End If

        '季節
        If gudt項目Data(17).mintFlag = 1 Then

            ' Seasons use main code 3 and sizes use 6, matching the 1303 and 1306 cases in
            ' subHome_Key_Down.
            Call subGetSname(3, gdtbKisetu)
            cbo季節F.DataSource = gdtbKisetu
            cbo季節F.DisplayMember = "NM"

            cbo季節T.DataSource = gdtbKisetu
            cbo季節T.DisplayMember = "NM"

            gobjSName.mintKaisya = gintIni会社
            gobjSName.mintMain = 3
            gobjSName.mlngSub = 0
            If gobjSName.fncSname_Check() Then
                gstrFreeCodeName(2) = gobjSName.mstrSname_Name
            Else
                gstrFreeCodeName(2) = Nothing
            End If

        End If

        '免税区分
        If gudt項目Data(20).mintFlag = 1 Then
            ' Duty-free categories come from subGetMenkbn rather than subGetSname, and no heading
            ' name is stored for them.
            Call subGetMenkbn(gdtbMenzei)
            cbo免税区分F.DataSource = gdtbMenzei
            cbo免税区分F.DisplayMember = "NM"

            cbo免税区分T.DataSource = gdtbMenzei
            cbo免税区分T.DisplayMember = "NM"
        End If

    End Sub

    ''' <summary>
    ''' Handles a function-key event from CntFP, where e is the key number. The message area (panel
    ''' 5) is cleared and redrawn before dispatch, so a message left by an earlier key does not
    ''' survive a new press.
    ''' </summary>
    Private Sub CntFP_cntFkey_Down(ByVal e As Integer) Handles CntFP.cntFkey_Down
        Dim dtr As DataRow
        Dim i As Integer

        Dim lngCD() As Long
        Dim intCD() As Integer

        ' Debug.Print is conditional on the DEBUG constant, so this trace appears only in debug
        ' builds.
        Debug.Print(Now & Space(1) & "CntFP_cntFkey_Down：" & gblnERR_On)

        CntFP.mcntFPstrMsg = ""
        CntFP.cntsubFP_Disp(5)

        Select Case e
            Case 1
                Me.Close()
                Exit Select
            Case 3 '初期

                ' After the screen is reset, SelectNextControl moves focus forward from rbn商品売上 to
                ' the next tab stop, wrapping if needed.
                sub画面初期化()
                SelectNextControl(rbn商品売上, True, True, True, True)

            Case 6             '前回抽出取消
                Sub前回抽出取消()

            Case 11
                ' The query runs on the UI thread, and the form cannot repaint while Sub検索実行処理
                ' blocks. Refresh forces "抽出中です。" to be drawn before the query starts.
                CntFP.mcntFPstrMsg = "抽出中です。"
                CntFP.cntsubFP_Disp(5)
                CntFP.Refresh()


                Call Sub検索実行処理()

                ' This message is shown even if the SQL failed, because Sub検索実行処理 returns no
                ' status.
                CntFP.mcntFPstrMsg = "抽出終了しました。"
                CntFP.cntsubFP_Disp(5)


            Case 12   '商品一覧

            ''****************************************************************************************
            ''***  商品一覧データ出力 START 2014.10.30
            ''****************************************************************************************
                Dim intCount As Integer

                ' The shared gFrm商品抽出一覧 instance is reused on each press, so every property is set
                ' again here before the form is shown.
                Dim objFrm商品抽出一覧 As Frm商品抽出一覧_KC.mFrm商品抽出一覧_KC = gFrm商品抽出一覧

                intCount = gdtbSYOHN.Rows.Count

                objFrm商品抽出一覧.SyohnTenpoLock = gintSyohnTenpoLock
                objFrm商品抽出一覧.項目定義_File = mstr商品抽出一覧_File
                objFrm商品抽出一覧.lng担当者 = CntHP.mcntHP_NAME(8)
                ' Both full-width and half-width spaces are removed from the title. For example,
                ' "商品 一覧" becomes "商品一覧".
                objFrm商品抽出一覧.HeaderTitle = Replace(Replace(gudt項目Data(0).mstrMemo1, "　", ""), " ", "")

                ' ReDim takes an upper bound, so each array gets intCount + 1 slots. Only 0 to
                ' intCount - 1 are filled, and SYOHN_Max carries the real count. With 3 rows, SYOHN
                ' has 4 slots and SYOHN_Max is 3.
                ReDim lngCD(intCount)
                objFrm商品抽出一覧.SYOHN = lngCD
                ReDim intCD(intCount)
                objFrm商品抽出一覧.TENPO = intCD

                objFrm商品抽出一覧.SYOHN_Max = intCount

                ' Each row's TENPO and CD are copied to the same index in the two arrays. With
                ' Option Strict Off these are implicit conversions, so a DBNull in either column
                ' throws an InvalidCastException.
                For i = 0 To intCount - 1
                    dtr = gdtbSYOHN.Rows(i)
                    objFrm商品抽出一覧.TENPO(i) = dtr("TENPO")
                    objFrm商品抽出一覧.SYOHN(i) = dtr("CD")
                Next

                objFrm商品抽出一覧.dtbTENPO = gdtbTenpo
                objFrm商品抽出一覧.dtbBUMON = gdtbBumon
                objFrm商品抽出一覧.dtbSIIRE = gdtbSiire
                objFrm商品抽出一覧.dtbMAKER = gdtbMaker

                '商品一覧画面起動 2014.11.5
                objFrm商品抽出一覧.ShowDialog()
                ' The ShowDialog call above blocks until the list form closes. Clearing this local
                ' afterwards does not clear gFrm商品抽出一覧, which still holds the form.
                objFrm商品抽出一覧 = Nothing

            ''****************************************************************************************
            ''***  商品一覧データ出力 END
            ''****************************************************************************************

            Case 13
                ' F13 sets the cancel flag and takes the tag-0 path of subHome_Key_Down, which is
                ' the person-in-charge lookup.
                gblnChk_Cancel = True
                Call subHome_Key_Down(0)

            Case 17
                '2016-05-13 Upd
                Dim frmSETTEI As FrmH0561KC_設定

                ' A new settings form is created for each press and disposed as soon as its modal
                ' dialog closes. Panel 1 of CntFP is then redrawn.
                frmSETTEI = New FrmH0561KC_設定
                frmSETTEI.ShowDialog()
                frmSETTEI.Dispose()
                frmSETTEI = Nothing

                CntFP.cntsubFP_Disp(1)

            Case Else
                ' For any other key, a pending error flag is consumed here. This press is then
                ' ignored by returning before e is reset.
                If gblnERR_On Then
                    gblnERR_On = False
                    Exit Sub
                End If

        End Select

        e = 0

    End Sub

    Private Sub subHome_Key_Down(ByVal intTag As Integer)

        Dim intMaster As Integer
        Dim intMasterSub As Integer
        Dim OBJ As frmMASTER_GET.mfrmMASTER_GET

        ' Odd and even tags share one item index because the division rounds down. Tag 7 gives
        ' Int(8/2) = 4 and tag 8 gives Int(9/2) = 4, both the maker item. Tag 0 gives Int(0.5) =
        ' 0. That item's mintHome then selects the master: 0 does nothing, 900 opens the calendar,
        ' and any other value opens the lookup dialog.
        intMaster = Int((intTag + 1) / 2)
        intMaster = gudt項目Data(intMaster).mintHome
        intMasterSub = 0

        ' The dialog object is created before the master check, so it is also created and disposed
        ' when mintHome is 0 or 900.
        OBJ = New frmMASTER_GET.mfrmMASTER_GET

        Debug.Print(Now & Space(1) & "subHome_Key_Down：" & intTag)

        Select Case intMaster
            Case 0     '無し
            Case 900
                Call subCalender_Syori()
            Case Else

                With OBJ

                    .mobjCmn = gobjCommDB
                    .mcnnMate = gobjCommDB.mcnnMate

                    ' These combined numbers split into master 13 with sub 8, 6 or 3, which are
                    ' the same main codes used for color, size and season in subCboデータ設定.
                    Select Case intMaster
                        Case 1308
                            intMaster = 13
                            intMasterSub = 8
                        Case 1306
                            intMaster = 13
                            intMasterSub = 6
                        Case 1303
                            intMaster = 13
                            intMasterSub = 3
                    End Select

                    '===========================================================
                    '抽出条件文字列初期化
                    '===========================================================

                    .mblnInCond1_Flag = False
                    ' Both condition slots are cleared to their no-filter state here, before the
                    ' tag-0 and maker cases fill in condition 1.
                    .mstrInCond1_Name = Nothing
                    .mlngInCond1_From = 0
                    .mlngInCond1_To = 0

                    .mblnInCond2_Flag = False
                    .mstrInCond2_Name = Nothing
                    .mlngInCond2_From = 0
                    .mlngInCond2_To = 0

                    '2012.02.08
                    .mintInMaster = intMaster
                    ' The dialog gets the split master and sub numbers, and the local intMaster
                    ' keeps the split value for the maker test below.
                    .mintInMasterSub = intMasterSub

                    .mintInKaisya = gintIni会社

                    gblnChk_Cancel = True
                    ' Tag 0 overrides the dialog's master to 14 and shows a person-in-charge range
                    ' of 0 to 99999, but leaves the condition flag False. The local intMaster
                    ' still holds item 0's mapped value.
                    If intTag = 0 Then

                        '変更(0)追加 2014/01/17
                        .mintInMaster = 14
                        .mstrInCond1_Name = "担当者コード:"
                        .mlngInCond1_From = 0
                        .mlngInCond1_To = 99999

                    End If

                    'メーカー保守
                    If intMaster = 30 Then

                        ' Maker lookup (master 30): when the maker item is not in use (mintFlag
                        ' 0), the range is the full 0 to 999999999 with the flag on.
                        If gudt項目Data(4).mintFlag = 0 Then
                            .mblnInCond1_Flag = True
                            .mstrInCond1_Name = Replace(gudt項目Data(4).mstrName, "*", "")
                            .mlngInCond1_From = 0
                            .mlngInCond1_To = 999999999

                        Else
                            ' Val reads a blank maker box as 0. Equal From and To, or no To box in
                            ' use, passes a single code with the flag off.
                            If gudt項目Data(4).mintToTxtFlag = 0 Or CInt(Val(txtメーカF.Text)) = CInt(Val(txtメーカT.Text)) Then
                                .mblnInCond1_Flag = False
                                .mstrInCond1_Name = Replace(gudt項目Data(4).mstrName, "*", "")
                                .mlngInCond1_From = CInt(Val(txtメーカF.Text))
                                .mlngInCond1_To = CInt(Val(txtメーカF.Text))
                            Else
                                ' Different From and To boxes pass a range with the flag on. For
                                ' example, F = 12 and T = 40 gives From 12 and To 40. Non-numeric
                                ' text reads as 0 through Val.
                                .mblnInCond1_Flag = True
                                .mstrInCond1_Name = Replace(gudt項目Data(4).mstrName, "*", "")
                                .mlngInCond1_From = CInt(Val(txtメーカF.Text))
                                .mlngInCond1_To = CInt(Val(txtメーカT.Text))
                            End If

                        End If

                    End If

                    ' The dialog is made taller only when condition 1 is active: 500 for one
                    ' condition and 525 for two. Otherwise it keeps its own height.
                    If .mblnInCond1_Flag Then
                        .Height = 500
                        If .mblnInCond2_Flag Then
                            .Height = 525
                        End If
                    End If

                    ' The cancel flag is set again right before the modal dialog, and only the
                    ' tag-0 result path clears it.
                    gblnChk_Cancel = True
                    .ShowDialog()

                    ' mblnOutFlag means a row was chosen. For tag 0, the code goes into header
                    ' field 8 with format "####0" (no leading zeros, at least one digit). The flag
                    ' is then cleared, subTANTO_Get(True) looks up the name, focus moves on, and
                    ' the keys are refreshed.
                    If .mblnOutFlag Then
                        If intTag = 0 Then                 '2012.02.08
                            Me.CntHP.mcntHP_NAME(8) = Format(.mlngOutCD, "####0")
                            gblnChk_Cancel = False
                            Call subTANTO_Get(True)        '2012.02.08
                            SelectNextControl(Me.ActiveControl, True, True, True, True)
                            Call subFkey_Function()

                        Else
                            ' Odd tags fill the From box and even tags fill the To box of the item
                            ' found above. For example, tags 15 and 16 map to item 8 (person in
                            ' charge) and tags 33 and 34 to item 17 (season). Product codes take
                            ' the string code mstrOutCD, while the others format the numeric code.
                            ' Tags not listed leave every box unchanged.
                            Select Case intTag
                                Case 1  '店舗
                                    txt店舗F.Text = Format(.mlngOutCD, "#0")
                                    lbl店舗F.Text = .mstrOutNM.Trim                              '2014/07/01 Ins
                                    '2014/07/01 Ins Start ------------------------------------------------------------------------
                                    SelectNextControl(Me.ActiveControl, True, True, True, True)
                                    '2014/07/01 Ins End ---------------------------------------------------------------------------
                                Case 2  '店舗
                                    txt店舗T.Text = Format(.mlngOutCD, "#0")
                                    lbl店舗T.Text = .mstrOutNM.Trim                              '2014/07/01 Ins
                                    '2014/07/01 Ins Start ------------------------------------------------------------------------
                                    SelectNextControl(Me.ActiveControl, True, True, True, True)
                                    '2014/07/01 Ins End ---------------------------------------------------------------------------
                                Case 3  '部門
                                    txt部門F.Text = Format(.mlngOutCD, "#0")
                                    lbl部門F.Text = .mstrOutNM.Trim                              '2014/07/01 Ins
                                    '2014/07/01 Ins Start ------------------------------------------------------------------------
                                    SelectNextControl(Me.ActiveControl, True, True, True, True)
                                    '2014/07/01 Ins End ---------------------------------------------------------------------------
                                Case 4  '部門
                                    txt部門T.Text = Format(.mlngOutCD, "#0")
                                    lbl部門T.Text = .mstrOutNM.Trim                              '2014/07/01 Ins
                                    '2014/07/01 Ins Start ------------------------------------------------------------------------
                                    SelectNextControl(Me.ActiveControl, True, True, True, True)
                                    '2014/07/01 Ins End ---------------------------------------------------------------------------
                                Case 5  '仕入
                                    txt仕入F.Text = Format(.mlngOutCD, "#0")
                                    lbl仕入F.Text = .mstrOutNM.Trim                              '2014/07/01 Ins
                                    '2014/07/01 Ins Start ------------------------------------------------------------------------
                                    SelectNextControl(Me.ActiveControl, True, True, True, True)
                                    '2014/07/01 Ins End ---------------------------------------------------------------------------
                                Case 6  '仕入
                                    txt仕入T.Text = Format(.mlngOutCD, "#0")
                                    lbl仕入T.Text = .mstrOutNM.Trim                              '2014/07/01 Ins
                                    '2014/07/01 Ins Start ------------------------------------------------------------------------
                                    SelectNextControl(Me.ActiveControl, True, True, True, True)
                                    '2014/07/01 Ins End ---------------------------------------------------------------------------
                                Case 7  'メーカー
                                    txtメーカF.Text = Format(.mlngOutCD, "#0")
                                    lblメーカF.Text = .mstrOutNM.Trim                            '2014/07/01 Ins
                                    '2014/07/01 Ins Start ------------------------------------------------------------------------
                                    SelectNextControl(Me.ActiveControl, True, True, True, True)
                                    '2014/07/01 Ins End ---------------------------------------------------------------------------
                                Case 8  'メーカー
                                    txtメーカT.Text = Format(.mlngOutCD, "#0")
                                    lblメーカT.Text = .mstrOutNM.Trim                            '2014/07/01 Ins
                                    '2014/07/01 Ins Start ------------------------------------------------------------------------
                                    SelectNextControl(Me.ActiveControl, True, True, True, True)
                                    '2014/07/01 Ins End ---------------------------------------------------------------------------
                                Case 9  'クラス
                                    txtクラスF.Text = Format(.mlngOutCD, "#0")
                                    lblクラスF.Text = .mstrOutNM.Trim                            '2014/07/01 Ins
                                    '2014/07/01 Ins Start ------------------------------------------------------------------------
                                    SelectNextControl(Me.ActiveControl, True, True, True, True)
                                    '2014/07/01 Ins End ---------------------------------------------------------------------------
                                Case 10 'クラス
                                    txtクラスT.Text = Format(.mlngOutCD, "#0")
                                    lblクラスT.Text = .mstrOutNM.Trim                            '2014/07/01 Ins
                                    '2014/07/01 Ins Start ------------------------------------------------------------------------
                                    SelectNextControl(Me.ActiveControl, True, True, True, True)
                                    '2014/07/01 Ins End ---------------------------------------------------------------------------

                                    '変更(0)追加 2014/01/17
                                Case 15 '担当者コード
                                    txt担当者F.Text = Format(.mlngOutCD, "#0")
                                    lbl担当者F.Text = .mstrOutNM.Trim                             '2014/07/01 Upd .mstrOutCD.Trim→.mstrOutNM.Trim
                                    '2014/07/01 Ins Start ------------------------------------------------------------------------
                                    SelectNextControl(Me.ActiveControl, True, True, True, True)
                                    '2014/07/01 Ins End ---------------------------------------------------------------------------

                                Case 16 '担当者コード
                                    txt担当者T.Text = Format(.mlngOutCD, "#0")
                                    lbl担当者T.Text = .mstrOutNM.Trim                            '2014/07/01 Upd .mstrOutCD.Trim→.mstrOutNM.Trim
                                    '2014/07/01 Ins Start ------------------------------------------------------------------------
                                    SelectNextControl(Me.ActiveControl, True, True, True, True)
                                    '2014/07/01 Ins End ---------------------------------------------------------------------------

                                Case 23 ' 品番
                                    txt品番F.Text = .mstrOutCD.Trim                        '2014/07/01 Upd (OBJ.mlngOutCD,int品番FORM) → (.mstrOutCD.Trim)
                                    lbl品番F.Text = .mstrOutNM.Trim                        '2014/07/01 Upd (OBJ.mlngOutCD,int品番FORM) → (.mstrOutNM.Trim)
                                    '2014/07/01 Ins Start ------------------------------------------------------------------------
                                    SelectNextControl(Me.ActiveControl, True, True, True, True)
                                    '2014/07/01 Ins End ---------------------------------------------------------------------------
                                Case 24 ' 品番
                                    txt品番T.Text = .mstrOutCD.Trim                        '2014/07/01 Upd (OBJ.mlngOutCD,int品番FORM) → (.mstrOutCD.Trim)
                                    lbl品番T.Text = .mstrOutNM.Trim                        '2014/07/01 Upd (OBJ.mlngOutCD,int品番FORM) → (.mstrOutNM.Trim)
                                    '2014/07/01 Ins Start ------------------------------------------------------------------------
                                    SelectNextControl(Me.ActiveControl, True, True, True, True)
                                    '2014/07/01 Ins End ---------------------------------------------------------------------------
                                Case 25 ' カラー
                                    txtカラーF.Text = Format(.mlngOutCD, "#0")
                                    lblカラーF.Text = .mstrOutNM.Trim                                '2014/07/01 Ins
                                    '2014/07/01 Ins Start ------------------------------------------------------------------------
                                    SelectNextControl(Me.ActiveControl, True, True, True, True)
                                    '2014/07/01 Ins End ---------------------------------------------------------------------------
                                Case 26 ' カラー
                                    txtカラーT.Text = Format(.mlngOutCD, "#0")
                                    lblカラーT.Text = .mstrOutNM.Trim                                '2014/07/01 Ins
                                    '2014/07/01 Ins Start ------------------------------------------------------------------------
                                    SelectNextControl(Me.ActiveControl, True, True, True, True)
                                    '2014/07/01 Ins End ---------------------------------------------------------------------------
                                Case 27 ' サイズ
                                    txtサイズF.Text = Format(.mlngOutCD, "#0")
                                    lblサイズF.Text = .mstrOutNM.Trim                                '2014/07/01 Ins
                                    '2014/07/01 Ins Start ------------------------------------------------------------------------
                                    SelectNextControl(Me.ActiveControl, True, True, True, True)
                                    '2014/07/01 Ins End ---------------------------------------------------------------------------
                                Case 28 ' サイズ
                                    txtサイズT.Text = Format(.mlngOutCD, "#0")
                                    lblサイズT.Text = .mstrOutNM.Trim                                '2014/07/01 Ins
                                    '2014/07/01 Ins Start ------------------------------------------------------------------------
                                    SelectNextControl(Me.ActiveControl, True, True, True, True)
                                    '2014/07/01 Ins End ---------------------------------------------------------------------------
                                Case 33 ' 季節
                                    txt季節F.Text = Format(.mlngOutCD, "#0")
                                    lbl季節F.Text = .mstrOutNM.Trim                        '2014/07/01 Upd (OBJ.mlngOutCD,int品番FORM) → (.mstrOutNM.Trim)
                                    '2014/07/01 Upd Start ------------------------------------------------------------------------
                                    SelectNextControl(Me.ActiveControl, True, True, True, True)
                                    '2014/07/01 Upd End --------------------------------------------------------------------------
                                Case 34 ' 季節
                                    txt季節T.Text = Format(.mlngOutCD, "#0")
                                    lbl季節T.Text = .mstrOutNM.Trim                        '2014/07/01 Upd (OBJ.mlngOutCD,int品番FORM) → (.mstrOutNM.Trim)
                                    '2014/07/01 Upd Start ------------------------------------------------------------------------
                                    SelectNextControl(Me.ActiveControl, True, True, True, True)
                                    '2014/07/01 Upd End --------------------------------------------------------------------------

                            End Select
                        End If

                    Else
                        ' When the dialog is cancelled on the tag-0 path, the function keys are
                        ' still refreshed. Other tags leave their boxes as they were.
                        If intTag = 0 Then Call subFkey_Function()            '2012.02.08
                    End If

                End With

        End Select

        ' Disposed on every path through the method, including the 0 and 900 cases where the
        ' dialog was never shown.
        OBJ.Dispose()
        OBJ = Nothing
    End Sub

End Class
