' Handles the 品番, 商品, 店舗 and 担当者 From/To range boxes on the search form. It fills blank boxes with
' configured defaults, rejects a From greater than its To, and shows the matching name in the
' label beside each box. Each group reads its settings from one gudt項目Data slot: 12 for 品番, 7 for
' 商品, 1 for 店舗 and 8 for 担当者. Order matters through shared flags. Enter in a From box sets
' gblnFromTo, and that box's LostFocus then copies From into To and clears the flag. Every
' LostFocus stores its box's NnsErrValue in gblnChk_Cancel, and the next LostFocus handler skips
' its checks while that flag is True.
Partial Public Class ProductSearchForm
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------------------------------
    '   品番Toコードエリア Fromの値を参照  (名称付与)
    '----------------------------------------------------------------------------
    Private Sub txt品番T_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt品番T.LostFocus
        ' Val reads leading digits and stops at the first non-digit, so "12ab" gives 12 and a
        ' blank box gives 0; CInt then turns the Double into an Integer.
        Dim intMakerF As Integer
        Dim intMakerT As Integer

        '-- From-To時の入力チェックの負荷軽減用 20150312
        intMakerF = CInt(Val(txtメーカF.Text))
        intMakerT = CInt(Val(txtメーカT.Text))

        ' Debug.Print is compiled only into DEBUG builds, so these trace lines do nothing in a
        ' release build.
        Debug.Print(Now & Space(1) & "txt品番T_LostFocus:" & gblnChk_Cancel)
        '-- エラーフラグ初期化
        gblnERR_On = False

        '-- アクティブになっているコントロールを渡す
        gconCONTROL = Me.ActiveControl

        Dim strHinban As String

        ' Nothing is checked while the previous handler left gblnChk_Cancel set or while this box
        ' reports NnsErrValue; only the final flag update at the end of the Sub still runs.
        If gblnChk_Cancel Or txt品番T.NnsErrValue Then
            '--　キャンセルボタン or 戻る で来ると即ぬける
        Else
            '-- 品番To
            If txt品番T.Text = Nothing Then
                '-- 品番Toの初期値を入れる
                txt品番T.Text = gudt項目Data(12).mlngInitTo
                txt品番T.Focus()
                gblnERR_On = True
            End If

            ' This compares the two boxes as strings, not as numbers, so the order depends on
            ' character comparison. The 商品 and 店舗 To handlers convert both values to numbers
            ' before comparing.
            If txt品番F.Text > txt品番T.Text Then
                '-- Objectの宣言 ****************************************************************
                Dim objCmDB As clsCommDB.mclsCommDB

                '-- Objectの生成 ****************************************************************
                objCmDB = gobjCommDB
                '大小関係エラー
                If objCmDB.FncGET_MSG(16, 16) Then
                    ' If FncGET_MSG returns False, mcntFPstrMsg keeps whatever text it already
                    ' held, and the display call below shows that text.
                    CntFP.mcntFPstrMsg = objCmDB.mstrMsg_1
                End If

                'メッセージの表示
                CntFP.cntsubFP_Disp(5)
                ' Focus goes back to the To box, so the user must correct it before leaving;
                ' gblnERR_On stays True for callers to see.
                txt品番T.Focus()
                gblnERR_On = True

                '-- Objectの開放 ****************************************************************
                objCmDB = Nothing
            Else
                '-- 品番名を取得する
                strHinban = txt品番T.Text
                ' The label is cleared first, so it stays blank when the maker From and To differ
                ' and no lookup is made.
                lbl品番T.Text = ""

                ' A name is looked up only when both maker boxes hold the same number. Two blank
                ' maker boxes both read as 0, so the lookup then uses maker 0.
                If intMakerF = intMakerT Then
                    lbl品番T.Text = fncHinban_Nm_Get(intMakerF, strHinban)
                End If

                ' An empty message followed by a redisplay removes any range error shown earlier.
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)

                gblnERR_On = False
            End If
        End If

        ' Carries this box's error state into the next LostFocus handler, which skips its own
        ' checks while the flag is True.
        gblnChk_Cancel = txt品番T.NnsErrValue
    End Sub

    '----------------------------------------------------------------------------
    '   品番Fromエリアで[Return]キー押下
    '----------------------------------------------------------------------------
    Private Sub txt品番F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
     Handles txt品番F.KeyDown
        Debug.Print(Now & Space(1) & "txt品番F_KeyDown:")

        ' gblnFromTo is set only when slot 12 allows copying, the key is Enter and the text reads
        ' as non-zero. For example, "00" gives Val 0 and leaves the flag unchanged.
        If gudt項目Data(12).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then

                '-- 品番From
                If txt品番F.Text = Nothing Then
                Else
                    If Val(txt品番F.Text) <> 0 Then
                        gblnFromTo = True
                    End If
                End If
            End If
        End If
    End Sub


    '----------------------------------------------------------------------------
    '   品番 コースコントロール　クリック
    '----------------------------------------------------------------------------
    Private Sub lbl品番_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
     Handles lbl品番.MouseClick
        Debug.Print(Now & Space(1) & "lbl品番_MouseClick:")
        'To表示非表示なし
        If gudt項目Data(12).mintToTxtFlag = 1 Then
            ' When slot 12's mintToTxtFlag is 1, clicks on the label are ignored and subタグ処理 is
            ' not called.
            Exit Sub
        End If

        ''基本の動き
        Call subタグ処理()
    End Sub

    '----------------------------------------------------------------------------
    '   品番　コンボボックスドロップダウンイベント
    '----------------------------------------------------------------------------
    Private Sub cbo品番F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles cbo品番F.DropDown
        Dim intMakerF As Integer
        Dim intMakerT As Integer

        '-- 負荷軽減用 20150312
        intMakerF = CInt(Val(txtメーカF.Text))
        ' As in 品番To's LostFocus, Val reads a blank maker box as 0.
        intMakerT = CInt(Val(txtメーカT.Text))

        Debug.Print(Now & Space(1) & "cbo品番F_DropDown:")
        ' The combo is filled only when both maker codes match; otherwise subGetHinbanNM_GET(0) is
        ' called.
        If intMakerF = intMakerT Then
            '-- コンボ表示の必要があればセット
            Call subGetHinbanNM_GET(intMakerF)

            ' While the list is open, the combo widens to 146 pixels, from PosX+120 to PosX+266.
            ' DropDownClosed shrinks it back to 20 pixels, from PosX+245 to PosX+265, so the right
            ' edge barely moves.
            cbo品番F.SetBounds(gudt項目Data(12).mintPosX + 120, gudt項目Data(12).mintPosY, 146, 20)
            cbo品番F.MaxDropDownItems = 10
        Else
            '-- コンボに一件も入れないようにする
            subGetHinbanNM_GET(0)
        End If

    End Sub

    '----------------------------------------------------------------------------
    '   品番　コンボボックスドロップダウンクローズイベント
    '----------------------------------------------------------------------------
    Private Sub cbo品番F_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles cbo品番F.DropDownClosed
        Debug.Print(Now & Space(1) & "cbo品番F_DropDownClosed:")

        ' Restores the narrow button-sized combo that DropDown widened; Refresh redraws it at the
        ' new size.
        cbo品番F.SetBounds(gudt項目Data(12).mintPosX + 245, gudt項目Data(12).mintPosY, 20, 20)
        cbo品番F.Refresh()

        ' After a From selection, focus moves on to the 品番 To box; that box's LostFocus check runs
        ' only when focus later leaves it.
        Call txt品番T.Focus()

    End Sub

    '----------------------------------------------------------------------------
    '    品番                   コンボボックスドロップダウンイベント
    '----------------------------------------------------------------------------
    Private Sub cbo品番T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles cbo品番T.DropDown
        Dim intMakerF As Integer
        Dim intMakerT As Integer

        '-- 負荷軽減用
        intMakerF = CInt(Val(txtメーカF.Text))
        intMakerT = CInt(Val(txtメーカT.Text))

        Debug.Print(Now & Space(1) & "cbo品番T_DropDown:")

        '-- メーカーコードが同じならば
        If intMakerF = intMakerT Then
            '-- コンボ表示の必要があればセット
            Call subGetHinbanNM_GET(intMakerF)

            '-- コンボ幅調整
            cbo品番T.SetBounds(gudt項目Data(12).mintPosX + 288, gudt項目Data(12).mintPosY, 146, 20)
            ' Open, the To combo spans PosX+288 to PosX+434; closed, it spans PosX+413 to
            ' PosX+433.
            cbo品番T.MaxDropDownItems = 10
        Else
            '-- コンボに一件も入れないようにする
            subGetHinbanNM_GET(0)
        End If

    End Sub

    '----------------------------------------------------------------------------
    '    品番                   コンボボックスドロップダウンクローズイベント
    '----------------------------------------------------------------------------
    Private Sub cbo品番T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles cbo品番T.DropDownClosed
        Debug.Print(Now & Space(1) & "cbo品番T_DropDownClosed:")
        cbo品番T.SetBounds(gudt項目Data(12).mintPosX + 413, gudt項目Data(12).mintPosY, 20, 20)
        cbo品番T.Refresh()

        ' Focus is placed on the To box and then moved to the next tab stop, wrapping at the end
        ' of the form. That makes txt品番T's LostFocus run its range check and name lookup straight
        ' after a selection.
        txt品番T.Focus()
        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
    End Sub

    '----------------------------------------------------------------------------
    '   品番　コンボボックス値選択変更後
    '----------------------------------------------------------------------------
    Private Sub cbo品番F_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles cbo品番F.SelectionChangeCommitted
        Dim dr As System.Data.DataRow

        Debug.Print(Now & Space(1) & "cbo品番F_SelectionChangeCommitted:")

        'データセットから対象行を抜き出す
        dr = gdtbHinban.Rows(cbo品番F.SelectedIndex)

        ' The CD and NM cells are assigned to the Text properties through implicit conversion.
        txt品番F.Text = dr.Item("CD")
        lbl品番F.Text = dr.Item("NM")

        'コピーフラグ=1の時は品番Fromの値を品番Toへコピーする
        If gudt項目Data(12).mintCopyFlag = 1 Then
            ' With copying on, one selection fills both ends of the range, so the range becomes a
            ' single 品番.
            txt品番T.Text = txt品番F.Text
            lbl品番T.Text = lbl品番F.Text
        End If

    End Sub

    '----------------------------------------------------------------------------
    '   品番　コンボボックス値選択変更後
    '----------------------------------------------------------------------------
    Private Sub cbo品番T_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles cbo品番T.SelectionChangeCommitted
        Dim dr As System.Data.DataRow
        Debug.Print(Now & Space(1) & "cbo品番T_SelectionChangeCommitted:")

        'データセットから対象行を抜き出す
        dr = gdtbHinban.Rows(cbo品番T.SelectedIndex)

        txt品番T.Text = dr.Item("CD")
        lbl品番T.Text = dr.Item("NM")
    End Sub

    '----------------------------------------------------------------------------
    '   商品名の取得
    '----------------------------------------------------------------------------
    Function fncSyohn_Nm_Get(ByVal lngCD As Long) As String
        ' Returns Nothing unless fnc商品_get succeeds, so the label is blank for an unknown code.
        fncSyohn_Nm_Get = Nothing
        With gobjSyohn
            ' gobjSyohn is a shared object. Clearing it discards any earlier contents, and the key
            ' is then written into slot 0 only: company gintIni会社, 店舗 0 and the given code.
            .sub商品_Clear_All()

            .mudtSYOHN(0).mintKAISYA = gintIni会社
            .mudtSYOHN(0).mintTENPO = 0
            .mudtSYOHN(0).mlngCD = lngCD
            If .fnc商品_get Then
                ' The name is read from the same slot 0 that fnc商品_get filled.
                fncSyohn_Nm_Get = .mudtSYOHN(0).mstrNM
            End If
        End With
    End Function

    '----------------------------------------------------------------------------
    '   商品From                     フォーカス喪失時
    '----------------------------------------------------------------------------
    Private Sub txt商品F_LostFocus(ByVal sender As Object, ByVal e As EventArgs) _
     Handles txt商品F.LostFocus
        Dim lngCD As Long

        Debug.Print(Now & Space(1) & "txt商品F_LostFocus:" & gblnChk_Cancel)
        gblnERR_On = False

        '-- アクティブになっているコントロールを渡す
        gconCONTROL = Me.ActiveControl

        ' As in the other LostFocus handlers, a pending cancel or this box's own NnsErrValue skips
        ' the work below.
        If gblnChk_Cancel Or txt商品F.NnsErrValue Then
        Else
            'データ未入力
            If txt商品F.Text = Nothing Then
                'デフォルト表示(FROMのものを表示)
                txt商品F.Text = gudt項目Data(7).mlngInitFrom
                ' Unlike the To handlers, nothing later resets gblnERR_On here, so it stays True
                ' after a default is filled in.
                gblnERR_On = True
            End If

            ' CLng needs text that converts to a Long; for example, "00123" becomes 123.
            lngCD = CLng(txt商品F.Text)
            lbl商品F.Text = fncSyohn_Nm_Get(lngCD)

            'From-To時にToへコピー
            If gblnFromTo = True Then
                ' Copies only when the preceding Enter KeyDown set gblnFromTo for a non-zero
                ' value.
                txt商品T.Text = txt商品F.Text
                lbl商品T.Text = lbl商品F.Text
            End If
        End If

        ' The flag is cleared whether or not a copy happened, so each copy needs a fresh Enter on
        ' the From box.
        gblnFromTo = False
        gblnChk_Cancel = txt商品F.NnsErrValue
    End Sub

    '----------------------------------------------------------------------------
    '   商品To                       フォーカス喪失時
    '----------------------------------------------------------------------------
    Private Sub txt商品T_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt商品T.LostFocus
        Dim lngCd As Long

        Debug.Print(Now & Space(1) & "txt商品T_LostFocus:" & gblnChk_Cancel)
        '-- エラーフラグ初期化
        gblnERR_On = False

        '-- アクティブになっているコントロールを渡す
        gconCONTROL = Me.ActiveControl

        '処理しちゃいけない時
        If gblnChk_Cancel Or txt商品T.NnsErrValue Then
            '--　キャンセルボタン or 戻る で来ると即ぬける
        Else
            If txt商品T.Text = Nothing Then
                '-- 画面初期値の取得
                txt商品T.Text = gudt項目Data(7).mlngInitTo
                txt商品T.Focus()
                gblnERR_On = True
            End If

            '========================================================================================
            '単体 小<大==Error
            '-----------------------------------------------------------------------------------
            If CLng(txt商品F.Text) > CLng(txt商品T.Text) Then
                With gobjCommDB
                    ' FncGET_MSG(16, 16) loads the message into mstrMsg_1; if it returns False,
                    ' the previous message text is shown.
                    If .FncGET_MSG(16, 16) Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                End With
                CntFP.cntsubFP_Disp(5)
                txt商品T.Focus()

                gblnERR_On = True
            Else
                lngCd = CLng(txt商品T.Text)

                ' The name lookup runs only when the range is in order, so after an error the To
                ' label keeps its old text.
                lbl商品T.Text = fncSyohn_Nm_Get(lngCd)

                ' Clearing and redisplaying the message removes an error left by an earlier failed
                ' check.
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                gblnERR_On = False
            End If
        End If

        gblnChk_Cancel = txt商品T.NnsErrValue
    End Sub

    '----------------------------------------------------------------------------
    '   商品From     キーダウンイベント
    '----------------------------------------------------------------------------
    Private Sub txt商品F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
     Handles txt商品F.KeyDown
        Debug.Print(Now & Space(1) & "txt商品F_KeyDown:")

        If gudt項目Data(7).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then

                '-- 商品From
                If txt商品F.Text = Nothing Then
                Else
                    ' A value that reads as zero never arms the copy.
                    If Val(txt商品F.Text) <> 0 Then
                        gblnFromTo = True
                    End If
                End If
            End If
        End If
    End Sub

    '----------------------------------------------------------------------------
    '   店舗名の取得
    '----------------------------------------------------------------------------
    Function fncTenpo_Nm_Get(ByVal intCd As Integer) As String
        Dim key(0) As Object
        Dim dr As System.Data.DataRow

        'デフォルト表示
        fncTenpo_Nm_Get = Nothing

        ' Names are looked up only when slot 1's mintFlag is 1; otherwise every call returns
        ' Nothing and the labels stay blank.
        If gudt項目Data(1).mintFlag <> 1 Then
            Exit Function
        End If

        key(0) = intCd

        ' Rows.Find with a one-element key needs gdtbTenpo to have a single-column primary key;
        ' without any primary key, DataRowCollection.Find throws MissingPrimaryKeyException.
        dr = gdtbTenpo.Rows.Find(key)

        '該当コード無し
        If dr Is Nothing Then
            Exit Function
        End If

        '該当コード有り
        fncTenpo_Nm_Get = dr.Item("NM").ToString()

    End Function

    '----------------------------------------------------------------------------
    '店舗From                       ダブルクリック
    '----------------------------------------------------------------------------
    Private Sub txt店舗F_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txt店舗F.DoubleClick
        Debug.Print(Now & Space(1) & "txt店舗F_DoubleClick:")
        '基本の動き
        Call subタグ処理()
    End Sub

    '----------------------------------------------------------------------------
    '   店舗From                     フォーカス喪失時
    '----------------------------------------------------------------------------
    Private Sub txt店舗F_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt店舗F.LostFocus
        Dim intCd As Integer

        Debug.Print(Now & Space(1) & "txt店舗F_LostFocus:" & gblnChk_Cancel)
        gblnERR_On = False

        '-- アクティブになっているコントロールを渡す
        gconCONTROL = Me.ActiveControl

        ' Same sequence as the 商品 From handler, using slot 1 and integer codes.
        If gblnChk_Cancel Or txt店舗F.NnsErrValue Then
        Else
            'データ未入力
            If txt店舗F.Text = Nothing Then
                'デフォルト表示(FROMのものを表示)
                txt店舗F.Text = gudt項目Data(1).mlngInitFrom
                gblnERR_On = True
            End If

            ' CInt needs numeric text in the Integer range.
            intCd = CInt(txt店舗F.Text)
            lbl店舗F.Text = fncTenpo_Nm_Get(intCd)

            'From-To時にToへコピー
            If gblnFromTo = True Then
                ' Copies both the code and the name already looked up, so To needs no second
                ' lookup.
                txt店舗T.Text = txt店舗F.Text
                lbl店舗T.Text = lbl店舗F.Text
            End If
        End If

        gblnFromTo = False
        gblnChk_Cancel = txt店舗F.NnsErrValue
    End Sub

    '----------------------------------------------------------------------------
    '店舗To                         ダブルクリック
    '----------------------------------------------------------------------------
    Private Sub txt店舗T_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txt店舗T.DoubleClick
        Debug.Print(Now & Space(1) & "txt店舗T_DoubleClick:")
        '基本の動き
        Call subタグ処理()
    End Sub

    '----------------------------------------------------------------------------
    '   店舗To                       フォーカス喪失時
    '----------------------------------------------------------------------------
    Private Sub txt店舗T_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt店舗T.LostFocus
        Dim intCd As Integer

        Debug.Print(Now & Space(1) & "txt店舗T_LostFocus:" & gblnChk_Cancel)
        '-- エラーフラグ初期化
        gblnERR_On = False

        '-- アクティブになっているコントロールを渡す
        gconCONTROL = Me.ActiveControl

        '処理しちゃいけない時
        If gblnChk_Cancel Or txt店舗T.NnsErrValue Then
            '--　キャンセルボタン or 戻る で来ると即ぬける
        Else
            If txt店舗T.Text = Nothing Then
                '-- 画面初期値の取得
                txt店舗T.Text = gudt項目Data(1).mlngInitTo
                txt店舗T.Focus()
                gblnERR_On = True
            End If

            '========================================================================================
            '単体 小<大==Error
            '-----------------------------------------------------------------------------------
            If CInt(txt店舗F.Text) > CInt(txt店舗T.Text) Then
                With gobjCommDB
                    If .FncGET_MSG(16, 16) Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                End With
                CntFP.cntsubFP_Disp(5)
                txt店舗T.Focus()

                gblnERR_On = True
            Else
                intCd = CInt(txt店舗T.Text)
                ' Looks the name up only after the range check passes.
                lbl店舗T.Text = fncTenpo_Nm_Get(intCd)

                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                gblnERR_On = False
            End If
        End If

        gblnChk_Cancel = txt店舗T.NnsErrValue
    End Sub

    '----------------------------------------------------------------------------
    '   店舗From     キーダウンイベント
    '----------------------------------------------------------------------------
    Private Sub txt店舗F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
     Handles txt店舗F.KeyDown
        Debug.Print(Now & Space(1) & "txt店舗F_KeyDown:")

        If gudt項目Data(1).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then

                '-- コピーフラグ対応
                If txt店舗F.Text = Nothing Then
                Else
                    ' Val returns a Double, and Nothing compared as a Double is 0, so this test
                    ' behaves like the <> 0 test in the 品番 and 商品 KeyDown handlers.
                    If Val(txt店舗F.Text) = Nothing Then
                    Else
                        gblnFromTo = True
                    End If
                End If
            End If
        End If
    End Sub

    '----------------------------------------------------------------------------
    '  店舗                         コースコントロール　クリック
    '----------------------------------------------------------------------------
    Private Sub lbl店舗_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
     Handles lbl店舗.MouseClick
        Debug.Print(Now & Space(1) & "lbl店舗_MouseClick:")
        'To表示非表示なし
        If gudt項目Data(1).mintToTxtFlag = 1 Then
            Exit Sub
        End If

        '基本の動き
        Call subタグ処理()
    End Sub

    '----------------------------------------------------------------------------
    '店舗　                       コンボボックスドロップダウンイベント
    '----------------------------------------------------------------------------
    Private Sub cbo店舗F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles cbo店舗F.DropDown
        Debug.Print(Now & Space(1) & "cbo店舗F_DropDown:")
        ' Unlike the 品番 combo, nothing is reloaded here; the items already in the combo are shown
        ' and only the width changes.
        cbo店舗F.SetBounds(gudt項目Data(1).mintPosX + 120, gudt項目Data(1).mintPosY, 146, 20)
        cbo店舗F.MaxDropDownItems = 10

    End Sub

    '----------------------------------------------------------------------------
    '店舗　                       コンボボックスドロップダウンクローズイベント
    '----------------------------------------------------------------------------
    Private Sub cbo店舗F_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles cbo店舗F.DropDownClosed
        Debug.Print(Now & Space(1) & "cbo店舗F_DropDownClosed:")

        cbo店舗F.SetBounds(gudt項目Data(1).mintPosX + 245, gudt項目Data(1).mintPosY, 20, 20)
        cbo店舗F.Refresh()

        ' Moves on to the 店舗 To box once the From list closes.
        Call txt店舗T.Focus()

    End Sub

    '----------------------------------------------------------------------------
    '  店舗                          コンボボックスドロップダウンイベント
    '----------------------------------------------------------------------------
    Private Sub cbo店舗T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles cbo店舗T.DropDown
        Debug.Print(Now & Space(1) & "cbo店舗T_DropDown:")
        '-- コンボ幅調整
        cbo店舗T.SetBounds(gudt項目Data(1).mintPosX + 288, gudt項目Data(1).mintPosY, 146, 20)
        cbo店舗T.MaxDropDownItems = 10

    End Sub

    '----------------------------------------------------------------------------
    '  店舗                          コンボボックスドロップダウンクローズイベント
    '----------------------------------------------------------------------------
    Private Sub cbo店舗T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles cbo店舗T.DropDownClosed
        Debug.Print(Now & Space(1) & "cbo店舗T_DropDownClosed:")
        cbo店舗T.SetBounds(gudt項目Data(1).mintPosX + 413, gudt項目Data(1).mintPosY, 20, 20)
        cbo店舗T.Refresh()

        txt店舗T.Focus()
        ' Moving to the next tab stop triggers txt店舗T's LostFocus, which runs the range check for
        ' the chosen value.
        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
    End Sub

    '----------------------------------------------------------------------------
    '店舗　                       コンボボックス値選択変更後
    '----------------------------------------------------------------------------
    Private Sub cbo店舗F_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles cbo店舗F.SelectionChangeCommitted
        Dim dr As System.Data.DataRow

        Debug.Print(Now & Space(1) & "cbo店舗F_SelectionChangeCommitted:")

        'データセットから対象行を抜き出す
        dr = gdtbTenpo.Rows(cbo店舗F.SelectedIndex)

        ' The CD value goes through CInt and "####0", so the code appears without leading zeros,
        ' and 0 still shows as "0".
        txt店舗F.Text = Format(CInt(dr.Item("CD")), "####0")
        ' The name comes from fncTenpo_Nm_Get rather than from the row's NM cell, so it is blank
        ' whenever slot 1's mintFlag is not 1.
        lbl店舗F.Text = fncTenpo_Nm_Get(CInt(dr.Item("CD")))

        'コピーフラグ=1の時は店舗Fromの値を店舗Toへコピーする
        If gudt項目Data(1).mintCopyFlag = 1 Then
            ' With copying on, the From selection also becomes the To value, giving a single-store
            ' range.
            txt店舗T.Text = txt店舗F.Text
            lbl店舗T.Text = lbl店舗F.Text
        End If

    End Sub

    '----------------------------------------------------------------------------
    '  店舗                          コンボボックス値選択変更後
    '----------------------------------------------------------------------------
    Private Sub cbo店舗T_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles cbo店舗T.SelectionChangeCommitted
        Dim dr As System.Data.DataRow
        Debug.Print(Now & Space(1) & "cbo店舗T_SelectionChangeCommitted:")

        'データセットから対象行を抜き出す
        dr = gdtbTenpo.Rows(cbo店舗T.SelectedIndex)

        txt店舗T.Text = Format(CInt(dr.Item("CD")), "####0")
        ' Fills only the To side; there is no copy back to From.
        lbl店舗T.Text = fncTenpo_Nm_Get(CInt(dr.Item("CD")))
    End Sub
    '----------------------------------------------------------------------------
    '   担当者名の取得
    '----------------------------------------------------------------------------
    Function fncTanto_Nm_Get(ByVal intCd As Integer) As String
        Dim key(0) As Object
        Dim dr As System.Data.DataRow

        'デフォルト表示
        fncTanto_Nm_Get = Nothing

        ' The same pattern as fncTenpo_Nm_Get, but gated by slot 8 and searching gdtbTanto by its
        ' single-column primary key.
        If gudt項目Data(8).mintFlag <> 1 Then
            Exit Function
        End If

        key(0) = intCd

        ' When no row has this key, Find returns Nothing and the function keeps its default
        ' Nothing.
        dr = gdtbTanto.Rows.Find(key)

        '該当コード無し
        If dr Is Nothing Then
            Exit Function
        End If

        '該当コード有り
        fncTanto_Nm_Get = dr.Item("NM").ToString()

    End Function
    '----------------------------------------------------------------------------
    '担当者From                       ダブルクリック
    '----------------------------------------------------------------------------
    Private Sub txt担当者F_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txt担当者F.DoubleClick
        Debug.Print(Now & Space(1) & "txt担当者F_DoubleClick:")
        '基本の動き
        Call subタグ処理()
    End Sub

    '----------------------------------------------------------------------------
    '   担当者From                     フォーカス喪失時
    '----------------------------------------------------------------------------
    Private Sub txt担当者F_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt担当者F.LostFocus
        Dim intCd As Integer

        Debug.Print(Now & Space(1) & "txt担当者F_LostFocus:" & gblnChk_Cancel)
        gblnERR_On = False

        '-- アクティブになっているコントロールを渡す
        gconCONTROL = Me.ActiveControl

        ' Mirrors the 店舗 From handler, using slot 8 and gdtbTanto for the name.
        If gblnChk_Cancel Or txt担当者F.NnsErrValue Then
        Else
            'データ未入力
            If txt担当者F.Text = Nothing Then
                'デフォルト表示(FROMのものを表示)
                txt担当者F.Text = gudt項目Data(8).mlngInitFrom
                gblnERR_On = True
            End If

            ' CInt needs numeric text, which includes the default from slot 8 when the box was
            ' blank.
            intCd = CInt(txt担当者F.Text)
            lbl担当者F.Text = fncTanto_Nm_Get(intCd)

            'From-To時にToへコピー
            If gblnFromTo = True Then
                ' Copies the code and name to 担当者 To only after an Enter that armed gblnFromTo.
                txt担当者T.Text = txt担当者F.Text
                lbl担当者T.Text = lbl担当者F.Text
            End If
        End If

        gblnFromTo = False
        ' Passes this box's error state to the next handler and ends the copy cycle by clearing
        ' gblnFromTo above.
        gblnChk_Cancel = txt担当者F.NnsErrValue
    End Sub

    '----------------------------------------------------------------------------
    '担当者To                         ダブルクリック
    '----------------------------------------------------------------------------
    Private Sub txt担当者T_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles txt担当者T.DoubleClick
        ' Double-clicking the 担当者 To box only logs and calls subタグ処理, as the 担当者 From box does.
        Debug.Print(Now & Space(1) & "txt担当者T_DoubleClick:")
        '基本の動き
        Call subタグ処理()
    End Sub

End Class
