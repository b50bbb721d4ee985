' Drives the size, maker, supplier and part-number range rows of the search form, where each row
' has From and To text boxes, name labels and combo boxes. When a text box loses focus, a blank
' value is filled from the row's configured initial value and the matching name label is filled
' from gdtbMaker, gdtbSiire or gdtbSize, or through gobjHinban for part numbers. The To handlers
' also check that From is not greater than To and show a message through CntFP. The handlers share
' flags across events: gblnChk_Cancel and gblnERR_On, plus gblnFromTo, which the From box's
' KeyDown sets and its LostFocus uses and then resets. Combo boxes widen while their list is open
' and shrink back to a small button beside the text box when it closes.
Option Strict On

Partial Public Class ProductSearchForm
    Inherits System.Windows.Forms.Form


#Region "サイズ変更時処理"

#Region " cboサイズT_DropDownClosed"
    ''' <summary>
    ''' Shrinks the size To combo back to a 20x20 button at the size row's X plus 413; for example,
    ''' mintPosX 100 gives left 513. It then moves focus past the size row.
    ''' </summary>
    Private Sub cboサイズT_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboサイズT.DropDownClosed

#If DEBUG Then
        Debug.Print(Now() & Space(1) & "cboサイズT_DropDownClosed:")
#End If

        '移動先座標の設定
        cboサイズT.SetBounds(gudt項目Data(enum項目Index.CL_JN14_DAI_06_CD).mintPosX + 413, gudt項目Data(enum項目Index.CL_JN14_DAI_06_CD).mintPosY, 20, 20)
        ' Repaints now so the wide drop-down outline does not linger after the bounds shrink.
        cboサイズT.Refresh()

        'ｺﾝﾄﾛｰﾙのフォーカスを取得
        txtサイズT.Focus()
        ' Focusing txtサイズT first makes it the active control, so SelectNextControl (forward, tab
        ' stops only, nested, wrapping) moves to whatever follows it in tab order.
        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

    End Sub
#End Region

#Region "cboサイズF_SelectionChangeCommitted"
    ''' <summary>
    ''' Picks the gdtbSize row by the combo's SelectedIndex, so the combo items must stay in the
    ''' same order as gdtbSize.Rows.
    ''' </summary>
    Private Sub cboサイズF_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboサイズF.SelectionChangeCommitted

#If DEBUG Then
        Debug.Print(Now() & Space(1) & "cboサイズF_SelectionChangeCommitted:")
#End If

        With gdtbSize.Rows(cboサイズF.SelectedIndex)

            'サイズ
            txtサイズF.Text = Format(CInt(.Item("CD")), "####0")
            ' The "####0" format drops leading zeros, so CD 7 shows as "7". The label takes the
            ' name that fncSize_Nm_Get returns for the same code.
            lblサイズF.Text = fncSize_Nm_Get(CInt(.Item("CD")))
            'コピーフラグ(ON)の場合
            If gudt項目Data(enum項目Index.CL_JN14_DAI_06_CD).mintCopyFlag = 1 Then
                'サイズ
                txtサイズT.Text = txtサイズF.Text
                ' With the copy flag on, choosing a From size also fills the To side, giving a
                ' single-value range.
                lblサイズT.Text = lblサイズF.Text

            End If

        End With
    End Sub
#End Region

#Region "cboサイズT_SelectionChangeCommitted"
    ''' <summary>
    ''' To-side selection fills only the To box and label and never writes back to From.
    ''' </summary>
    Private Sub cboサイズT_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboサイズT.SelectionChangeCommitted

#If DEBUG Then
        Debug.Print(Now() & Space(1) & "cboサイズT_SelectionChangeCommitted:")
#End If

        With gdtbSize.Rows(cboサイズT.SelectedIndex)

            'サイズ
            txtサイズT.Text = Format(CInt(.Item("CD")), "####0")
            lblサイズT.Text = fncSize_Nm_Get(CInt(.Item("CD")))

        End With
    End Sub
#End Region

#End Region

#Region "メーカー変更時処理"

    ''' <summary>
    ''' Returns the maker name for a code, or Nothing when the maker row's mintFlag is not 1 or the
    ''' code has no row. Rows.Find with a one-element key array needs gdtbMaker to have a one-column
    ''' primary key.
    ''' </summary>
    Public Function fncMaker_Nm_Get(ByVal intCd As Integer) As String
        Dim objFindKey(0) As Object
        Dim drwMaker As DataRow = Nothing
        ' Setting Nothing up front gives both early-exit paths the same result.
        fncMaker_Nm_Get = Nothing

        '取得対象のチェック
        If gudt項目Data(4).mintFlag = 1 Then

            objFindKey(0) = intCd
            drwMaker = gdtbMaker.Rows.Find(objFindKey)
            If drwMaker Is Nothing Then
                Exit Function
            End If

            fncMaker_Nm_Get = drwMaker.Item("NM").ToString

        End If

    End Function

#Region "txtメーカF_DoubleClick 開始マスター"
    ''' <summary>
    ''' Double-clicking the From box hands off to subタグ処理, as the other double-click and label-click
    ''' handlers do.
    ''' </summary>
    Private Sub txtメーカF_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtメーカF.DoubleClick

#If DEBUG Then
        Debug.Print(Now() & Space(1) & "txtメーカF_DoubleClick:")
#End If

        subタグ処理()

    End Sub
#End Region

#Region "txtメーカF_LostFocus"
    ''' <summary>
    ''' Validates the maker From box when it loses focus. Validation is skipped when the previous
    ''' handler left gblnChk_Cancel set or when this box reports NnsErrValue. Otherwise a blank is
    ''' replaced by mlngInitFrom and the name label is refreshed. If gblnFromTo was armed by Enter,
    ''' the From code and name are copied to the To side.
    ''' </summary>
    Private Sub txtメーカF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtメーカF.LostFocus

#If DEBUG Then
        Debug.Print(Now() & Space(1) & "txtメーカF_LostFocus:" & gblnChk_Cancel)
#End If

        gblnERR_On = False              'エラー発生でON
        ' Keeps whichever control is active at the moment focus leaves, for use by other code.
        gconCONTROL = Me.ActiveControl

        '印刷遷移処理又はキャンセルボタンが押された場合

        If gblnChk_Cancel = True _
         Or txtメーカF.NnsErrValue Then

            '初期表示の処理でエラーが起こった時の処理
        Else

            '範囲指定がブランクの場合
            If txtメーカF.Text = Nothing Then

                '   開始マスターの設定
                '初期表示の値を設定する
                txtメーカF.Text = CStr(gudt項目Data(4).mlngInitFrom)
                ' Marks that the value was defaulted rather than typed.
                gblnERR_On = True       'エラー発生でON

            End If

            ' The text is either typed or the defaulted initial value; for example, "12" looks up
            ' code 12.
            Dim intCd As Integer = CInt(txtメーカF.Text)
            lblメーカF.Text = fncMaker_Nm_Get(intCd)

            '開始コード非表示対策
            If gblnFromTo Then
                ' Copies to the To side only when Enter armed gblnFromTo in txtメーカF_KeyDown.
                txtメーカT.Text = txtメーカF.Text
                lblメーカT.Text = lblメーカF.Text
            End If

        End If
        ' Reset on every path, so one Enter press causes at most one copy.
        gblnFromTo = False
        ' Passes this box's error state on to the next LostFocus handler, which skips its checks
        ' when it is True.
        gblnChk_Cancel = txtメーカF.NnsErrValue

    End Sub
#End Region

#Region "txtメーカT_DoubleClick 終了マスター"
    Private Sub txtメーカT_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtメーカT.DoubleClick

#If DEBUG Then
        Debug.Print(Now() & Space(1) & "txtメーカT_DoubleClick:")
#End If

        subタグ処理()

    End Sub
#End Region

#Region "txtメーカT_LostFocus"
    ''' <summary>
    ''' Validates the maker To box. A blank is filled from mlngInitTo. Val reads a blank From as 0,
    ''' so for example From "30" and To "20" fails the check: the message is shown, focus returns to
    ''' To, and the To label is left unchanged. A valid range refreshes the To name and clears the
    ''' message.
    ''' </summary>
    Private Sub txtメーカT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtメーカT.LostFocus

#If DEBUG Then
        Debug.Print(Now() & Space(1) & "txtメーカT_LostFocus:" & gblnChk_Cancel)
#End If

        gblnERR_On = False              'エラー発生でON
        gconCONTROL = Me.ActiveControl

        '印刷遷移処理又はキャンセルボタンが押された場合
        If gblnChk_Cancel = True _
         Or txtメーカT.NnsErrValue Then

        Else

            If txtメーカT.Text = Nothing Then

                '終了マスターの設定
                '初期表示の値を設定する
                txtメーカT.Text = CStr(gudt項目Data(4).mlngInitTo)
                ' Keeps the user on the To box after a defaulted value.
                txtメーカT.Focus()
                gblnERR_On = True       'エラー発生でON

            End If

            '範囲チェック(開始コードが終了コードより大きい場合、注意メッセージを表示する）
            If CInt(Val(txtメーカF.Text)) > CInt(txtメーカT.Text) Then

                With gobjCommDB
                    ' When message 16,16 cannot be fetched, mcntFPstrMsg keeps its earlier text,
                    ' and that text is what gets redisplayed.
                    If .FncGET_MSG(16, 16) Then
                        '   メッセージ取得
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    '   メッセージを再表示させるパス
                    CntFP.cntsubFP_Disp(5)
                    ' Returns focus to To so the reversed range must be corrected before moving
                    ' on.
                    txtメーカT.Focus()
                    gblnERR_On = True   'エラー発生でON
                End With

            Else
                ' Reached only when From is less than or equal to To.
                Dim intCd As Integer = CInt(txtメーカT.Text)

                lblメーカT.Text = fncMaker_Nm_Get(intCd)

                'メッセージのクリア
                CntFP.mcntFPstrMsg = ""
                ' Redisplaying with an empty string removes any earlier range warning.
                CntFP.cntsubFP_Disp(5)
                gblnERR_On = False      'エラー発生でOFF
            End If

        End If
        ' Carries the To box's error state forward in the same way as the From handler.
        gblnChk_Cancel = txtメーカT.NnsErrValue

    End Sub
#End Region

#Region "txtメーカF_KeyDown"
    ''' <summary>
    ''' Arms gblnFromTo only when the copy flag is on, the key is Enter, and the text is non-blank
    ''' with a nonzero Val. For example, "0" or "abc" gives Val 0 and does not arm it. The copy
    ''' itself happens later in txtメーカF_LostFocus.
    ''' </summary>
    Private Sub txtメーカF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtメーカF.KeyDown

#If DEBUG Then
        Debug.Print(Now() & Space(1) & "txtメーカF_KeyDown:")
#End If

        'コピーフラグ(ON)の場合
        If gudt項目Data(4).mintCopyFlag = 1 Then
            'コピー項目が入力済み(ENTER押下時)かを判定
            If e.KeyCode = Keys.Enter Then

                If txtメーカF.Text = Nothing Then
                    Exit Sub
                End If

                If Val(txtメーカF.Text) = 0 Then
                    Exit Sub
                Else
                    gblnFromTo = True
                End If

            End If
        End If

    End Sub
#End Region

#Region "lblメーカ_MouseClick メーカラベルのクリック"
    ''' <summary>
    ''' Clicking the maker caption opens the tag processing unless the row's mintToTxtFlag is 1.
    ''' </summary>
    Private Sub lblメーカ_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblメーカ.MouseClick

#If DEBUG Then
        Debug.Print(Now() & Space(1) & "lblメーカ_MouseClick:")
#End If

        If gudt項目Data(4).mintToTxtFlag = 1 Then
            Exit Sub
        End If

        subタグ処理()

    End Sub
#End Region

#Region "cboメーカF_DropDown"
    ''' <summary>
    ''' While the list is open, the From combo is 146 wide at X plus 120. With mintPosX 100 it spans
    ''' 220 to 366, covering the From area, and shows up to 10 items.
    ''' </summary>
    Private Sub cboメーカF_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboメーカF.DropDown

#If DEBUG Then
        Debug.Print(Now() & Space(1) & "cboメーカF_DropDown:")
#End If

        Me.cboメーカF.SetBounds(gudt項目Data(4).mintPosX + 120, gudt項目Data(4).mintPosY, 146, 20)
        Me.cboメーカF.MaxDropDownItems = 10

    End Sub
#End Region

#Region "cboメーカF_DropDownClosed"
    ''' <summary>
    ''' Returns the From combo to a 20x20 button at X plus 245 (345 when mintPosX is 100) and moves
    ''' focus to the maker To box.
    ''' </summary>
    Private Sub cboメーカF_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboメーカF.DropDownClosed

#If DEBUG Then
        Debug.Print(Now() & Space(1) & "cboメーカF_DropDownClosed:")
#End If

        Me.cboメーカF.SetBounds(gudt項目Data(4).mintPosX + 245, gudt項目Data(4).mintPosY, 20, 20)
        Me.cboメーカF.Refresh()
        Me.txtメーカT.Focus()

    End Sub
#End Region

#Region "cboメーカT_DropDown"
    ''' <summary>
    ''' The open To combo is 146 wide at X plus 288, placed over the To area.
    ''' </summary>
    Private Sub cboメーカT_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboメーカT.DropDown

#If DEBUG Then
        Debug.Print(Now() & Space(1) & "cboメーカT_DropDown:")
#End If

        Me.cboメーカT.SetBounds(gudt項目Data(4).mintPosX + 288, gudt項目Data(4).mintPosY, 146, 20)
        Me.cboメーカT.MaxDropDownItems = 10

    End Sub
#End Region

#Region "cboメーカT_DropDownClosed"
    ''' <summary>
    ''' Shrinks the To combo to a button at X plus 413. It then steps from txtメーカT to the next tab
    ''' stop, as the size To combo does.
    ''' </summary>
    Private Sub cboメーカT_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboメーカT.DropDownClosed

#If DEBUG Then
        Debug.Print(Now() & Space(1) & "cboメーカT_DropDownClosed:")
#End If

        Me.cboメーカT.SetBounds(gudt項目Data(4).mintPosX + 413, gudt項目Data(4).mintPosY, 20, 20)
        Me.cboメーカT.Refresh()
        Me.txtメーカT.Focus()
        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

    End Sub
#End Region

#Region "cboメーカF_SelectionChangeCommitted"
    ''' <summary>
    ''' Fills the maker From box and label from the gdtbMaker row at SelectedIndex. With the copy
    ''' flag on, it also copies them to the To side.
    ''' </summary>
    Private Sub cboメーカF_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboメーカF.SelectionChangeCommitted

#If DEBUG Then
        Debug.Print(Now() & Space(1) & "cboメーカF_SelectionChangeCommitted:")
#End If

        With gdtbMaker.Rows(cboメーカF.SelectedIndex)

            'メーカー
            txtメーカF.Text = Format(CInt(.Item("CD")), "####0")
            lblメーカF.Text = fncMaker_Nm_Get(CInt(.Item("CD")))

            'コピーフラグ(ON)の場合
            If gudt項目Data(4).mintCopyFlag = 1 Then

                txtメーカT.Text = txtメーカF.Text
                lblメーカT.Text = lblメーカF.Text

            End If

        End With

    End Sub
#End Region

#Region "cboメーカT_SelectionChangeCommitted"
    ''' <summary>
    ''' Fills only the maker To box and label from the selected gdtbMaker row.
    ''' </summary>
    Private Sub cboメーカT_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboメーカT.SelectionChangeCommitted

#If DEBUG Then
        Debug.Print(Now() & Space(1) & "cboメーカT_SelectionChangeCommitted:")
#End If

        With gdtbMaker.Rows(cboメーカT.SelectedIndex)

            'メーカー
            txtメーカT.Text = Format(CInt(.Item("CD")), "####0")
            lblメーカT.Text = fncMaker_Nm_Get(CInt(.Item("CD")))

        End With

    End Sub
#End Region
#End Region

#Region "仕入先変更時処理"

    ''' <summary>
    ''' Looks up a supplier name in the same way as fncMaker_Nm_Get, but gated by row entry 3 and
    ''' searched in gdtbSiire. It returns Nothing when the row is off or the code is not found.
    ''' </summary>
    Public Function fncSiire_Nm_Get(ByVal intCd As Integer) As String
        Dim objFindKey(0) As Object
        Dim drwSiire As DataRow = Nothing
        fncSiire_Nm_Get = Nothing

        '取得対象のチェック
        If gudt項目Data(3).mintFlag = 1 Then

            objFindKey(0) = intCd
            drwSiire = gdtbSiire.Rows.Find(objFindKey)
            If drwSiire Is Nothing Then
                Exit Function
            End If

            fncSiire_Nm_Get = drwSiire.Item("NM").ToString

        End If

    End Function

#Region "txt仕入F_DoubleClick 開始マスター"
    ''' <summary>
    ''' Double-clicking the supplier From box hands off to subタグ処理.
    ''' </summary>
    Private Sub txt仕入F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt仕入F.DoubleClick

#If DEBUG Then
        Debug.Print(Now() & Space(1) & "txt仕入F_DoubleClick:")
#End If

        subタグ処理()

    End Sub
#End Region

#Region "txt仕入F_LostFocus"
    ''' <summary>
    ''' Mirrors txtメーカF_LostFocus for suppliers, using entry 3 of gudt項目Data for the initial value
    ''' and the names from fncSiire_Nm_Get.
    ''' </summary>
    Private Sub txt仕入F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt仕入F.LostFocus

#If DEBUG Then
        Debug.Print(Now() & Space(1) & "txt仕入F_LostFocus:" & gblnChk_Cancel)
#End If

        gblnERR_On = False              'エラー発生でON
        gconCONTROL = Me.ActiveControl

        '印刷遷移処理又はキャンセルボタンが押された場合

        If gblnChk_Cancel = True _
         Or txt仕入F.NnsErrValue Then

            '初期表示の処理でエラーが起こった時の処理
        Else

            '範囲指定がブランクの場合
            If txt仕入F.Text = Nothing Then

                '   開始マスターの設定
                '初期表示の値を設定する
                txt仕入F.Text = CStr(gudt項目Data(3).mlngInitFrom)
                gblnERR_On = True       'エラー発生でON

            End If

            Dim intCd As Integer = CInt(txt仕入F.Text)
            lbl仕入F.Text = fncSiire_Nm_Get(intCd)

            '開始コード非表示対策
            If gblnFromTo Then
                txt仕入T.Text = txt仕入F.Text
                lbl仕入T.Text = lbl仕入F.Text
            End If

        End If
        ' Cleared on every path so a stale Enter cannot cause a later copy.
        gblnFromTo = False
        gblnChk_Cancel = txt仕入F.NnsErrValue

    End Sub
#End Region

#Region "txt仕入T_DoubleClick 終了マスター"
    ''' <summary>
    ''' Double-clicking the supplier To box hands off to subタグ処理.
    ''' </summary>
    Private Sub txt仕入T_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt仕入T.DoubleClick

#If DEBUG Then
        Debug.Print(Now() & Space(1) & "txt仕入T_DoubleClick:")
#End If

        subタグ処理()

    End Sub
#End Region

#Region "txt仕入T_LostFocus"
    ''' <summary>
    ''' Mirrors the maker To handler for suppliers: fills a blank from mlngInitTo, shows message
    ''' 16,16 when From is greater than To, and otherwise refreshes the name and clears the message.
    ''' </summary>
    Private Sub txt仕入T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt仕入T.LostFocus

#If DEBUG Then
        Debug.Print(Now() & Space(1) & "txt仕入T_LostFocus:" & gblnChk_Cancel)
#End If

        gblnERR_On = False              'エラー発生でON
        gconCONTROL = Me.ActiveControl

        '印刷遷移処理又はキャンセルボタンが押された場合
        If gblnChk_Cancel = True _
         Or txt仕入T.NnsErrValue Then

        Else

            If txt仕入T.Text = Nothing Then

                '終了マスターの設定
                '初期表示の値を設定する
                txt仕入T.Text = CStr(gudt項目Data(3).mlngInitTo)
                txt仕入T.Focus()
                gblnERR_On = True       'エラー発生でON

            End If

            '範囲チェック(開始コードが終了コードより大きい場合、注意メッセージを表示する）
            If CInt(txt仕入F.Text) > CInt(txt仕入T.Text) Then

                With gobjCommDB
                    If .FncGET_MSG(16, 16) Then
                        '   メッセージ取得
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    '   メッセージを再表示させるパス
                    CntFP.cntsubFP_Disp(5)
                    txt仕入T.Focus()
                    gblnERR_On = True   'エラー発生でON
                End With

            Else
                Dim intCd As Integer = CInt(txt仕入T.Text)

                lbl仕入T.Text = fncSiire_Nm_Get(intCd)

                'メッセージのクリア
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                gblnERR_On = False      'エラー発生でOFF
            End If

        End If
        gblnChk_Cancel = txt仕入T.NnsErrValue

    End Sub
#End Region

#Region "txt仕入F_KeyDown"
    ''' <summary>
    ''' Arms gblnFromTo for suppliers under the same rules as the maker KeyDown handler: copy flag
    ''' on, Enter pressed, non-blank text and nonzero Val.
    ''' </summary>
    Private Sub txt仕入F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt仕入F.KeyDown

#If DEBUG Then
        Debug.Print(Now() & Space(1) & "txt仕入F_KeyDown:")
#End If

        'コピーフラグ(ON)の場合
        If gudt項目Data(3).mintCopyFlag = 1 Then
            'コピー項目が入力済み(ENTER押下時)かを判定
            If e.KeyCode = Keys.Enter Then

                If txt仕入F.Text = Nothing Then
                    Exit Sub
                End If

                If Val(txt仕入F.Text) = 0 Then
                    Exit Sub
                Else
                    gblnFromTo = True
                End If

            End If
        End If

    End Sub
#End Region

#Region "lbl仕入_MouseClick 仕入ラベルのクリック"
    ''' <summary>
    ''' A click on the supplier caption is ignored when entry 3's mintToTxtFlag is 1.
    ''' </summary>
    Private Sub lbl仕入_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl仕入.MouseClick

#If DEBUG Then
        Debug.Print(Now() & Space(1) & "lbl仕入_MouseClick:")
#End If

        If gudt項目Data(3).mintToTxtFlag = 1 Then
            Exit Sub
        End If

        subタグ処理()

    End Sub
#End Region

#Region "cbo仕入F_DropDown"
    ''' <summary>
    ''' Widens the supplier From combo to 146 at X plus 120 while its list is open.
    ''' </summary>
    Private Sub cbo仕入F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo仕入F.DropDown

#If DEBUG Then
        Debug.Print(Now() & Space(1) & "cbo仕入F_DropDown:")
#End If

        Me.cbo仕入F.SetBounds(gudt項目Data(3).mintPosX + 120, gudt項目Data(3).mintPosY, 146, 20)
        Me.cbo仕入F.MaxDropDownItems = 10

    End Sub
#End Region

#Region "cbo仕入F_DropDownClosed"
    ''' <summary>
    ''' Shrinks the supplier From combo to a button at X plus 245 and moves focus to the supplier To
    ''' box.
    ''' </summary>
    Private Sub cbo仕入F_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo仕入F.DropDownClosed

#If DEBUG Then
        Debug.Print(Now() & Space(1) & "cbo仕入F_DropDownClosed:")
#End If

        Me.cbo仕入F.SetBounds(gudt項目Data(3).mintPosX + 245, gudt項目Data(3).mintPosY, 20, 20)
        Me.cbo仕入F.Refresh()
        Me.txt仕入T.Focus()

    End Sub
#End Region

#Region "cbo仕入T_DropDown"
    ''' <summary>
    ''' Widens the supplier To combo to 146 at X plus 288 while its list is open.
    ''' </summary>
    Private Sub cbo仕入T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo仕入T.DropDown

#If DEBUG Then
        Debug.Print(Now() & Space(1) & "cbo仕入T_DropDown:")
#End If

        Me.cbo仕入T.SetBounds(gudt項目Data(3).mintPosX + 288, gudt項目Data(3).mintPosY, 146, 20)
        Me.cbo仕入T.MaxDropDownItems = 10

    End Sub
#End Region

#Region "cbo仕入T_DropDownClosed"
    ''' <summary>
    ''' Shrinks the supplier To combo to a button at X plus 413, then advances focus past txt仕入T.
    ''' </summary>
    Private Sub cbo仕入T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo仕入T.DropDownClosed

#If DEBUG Then
        Debug.Print(Now() & Space(1) & "cbo仕入T_DropDownClosed:")
#End If

        Me.cbo仕入T.SetBounds(gudt項目Data(3).mintPosX + 413, gudt項目Data(3).mintPosY, 20, 20)
        Me.cbo仕入T.Refresh()
        Me.txt仕入T.Focus()
        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

    End Sub
#End Region

#Region "cbo仕入F_SelectionChangeCommitted"
    ''' <summary>
    ''' The selected gdtbSiire row fills the From side, and with the copy flag on it fills the To
    ''' side too.
    ''' </summary>
    Private Sub cbo仕入F_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo仕入F.SelectionChangeCommitted

#If DEBUG Then
        Debug.Print(Now() & Space(1) & "cbo仕入F_SelectionChangeCommitted:")
#End If

        With gdtbSiire.Rows(cbo仕入F.SelectedIndex)

            '仕入先
            txt仕入F.Text = Format(CInt(.Item("CD")), "####0")
            lbl仕入F.Text = fncSiire_Nm_Get(CInt(.Item("CD")))

            'コピーフラグ(ON)の場合
            If gudt項目Data(3).mintCopyFlag = 1 Then

                '仕入先
                txt仕入T.Text = txt仕入F.Text
                lbl仕入T.Text = lbl仕入F.Text

            End If

        End With

    End Sub
#End Region

#Region "cbo仕入T_SelectionChangeCommitted"
    ''' <summary>
    ''' Fills only the supplier To side from the selected gdtbSiire row.
    ''' </summary>
    Private Sub cbo仕入T_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo仕入T.SelectionChangeCommitted

#If DEBUG Then
        Debug.Print(Now() & Space(1) & "cbo仕入T_SelectionChangeCommitted:")
#End If

        With gdtbSiire.Rows(cbo仕入T.SelectedIndex)

            '仕入先
            txt仕入T.Text = Format(CInt(.Item("CD")), "####0")
            lbl仕入T.Text = fncSiire_Nm_Get(CInt(.Item("CD")))

        End With

    End Sub
#End Region
#End Region

#Region "品番変更時処理"

    ''' <summary>
    ''' Sets company, maker and part code on the shared gobjHinban, then calls Fnc品番_Check. It
    ''' returns mstrHINBAN_NM on success and Nothing otherwise. The three inputs stay set on
    ''' gobjHinban after the call.
    ''' </summary>
    Public Function fncHinban_Nm_Get(ByVal intMaker As Integer, ByVal strCD As String) As String
        fncHinban_Nm_Get = Nothing
        With gobjHinban
            .mintKAISYA = gintIni会社
            .mintMAKER = intMaker
            .mstrHINBAN = strCD
            If .Fnc品番_Check() Then
                fncHinban_Nm_Get = .mstrHINBAN_NM
            End If
        End With
    End Function

#Region "txt品番F_DoubleClick 開始マスター"
    ''' <summary>
    ''' Double-clicking the part-number From box hands off to subタグ処理.
    ''' </summary>
    Private Sub txt品番F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt品番F.DoubleClick

#If DEBUG Then
        Debug.Print(Now() & Space(1) & "txt品番F_DoubleClick:")
#End If

        subタグ処理()

    End Sub
#End Region

#Region "txt品番F_LostFocus"
    ''' <summary>
    ''' Validates the part-number From box. Codes stay strings, so a blank is filled from
    ''' mstrInitFrom and no numeric conversion happens. A name is looked up only when the maker
    ''' range is a single maker; for example, makers 5 to 5 look up the part under maker 5, while 5
    ''' to 9 leave the label blank.
    ''' </summary>
    Private Sub txt品番F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt品番F.LostFocus
        ' Both maker codes are read before the cancel check; Val reads a blank maker box as 0.
        Dim intMakerF As Integer = CInt(Val(txtメーカF.Text))
        Dim intMakerT As Integer = CInt(Val(txtメーカT.Text))

#If DEBUG Then
        Debug.Print(Now() & Space(1) & "txt品番F_LostFocus:" & gblnChk_Cancel)
#End If

        gblnERR_On = False              'エラー発生でON
        gconCONTROL = Me.ActiveControl

        '印刷遷移処理又はキャンセルボタンが押された場合

        If gblnChk_Cancel = True _
         Or txt品番F.NnsErrValue Then
            '初期表示の処理でエラーが起こった時の処理
        Else

            '範囲指定がブランクの場合
            If txt品番F.Text = Nothing Then

                '   開始マスターの設定
                '初期表示の値を設定する
                txt品番F.Text = gudt項目Data(12).mstrInitFrom
                gblnERR_On = True       'エラー発生でON

            End If

            Dim strCD As String = txt品番F.Text
            ' Cleared first so that a multi-maker range leaves an empty label rather than a stale
            ' name.
            lbl品番F.Text = ""
            If intMakerF = intMakerT Then
                lbl品番F.Text = fncHinban_Nm_Get(intMakerF, strCD)
            End If

            '開始コード非表示対策
            If gblnFromTo Then
                ' Copies the part code and name to To when Enter armed gblnFromTo.
                txt品番T.Text = txt品番F.Text
                lbl品番T.Text = lbl品番F.Text
            End If
        End If
        ' Reset on every path, as in the maker and supplier From handlers.
        gblnFromTo = False
        gblnChk_Cancel = txt品番F.NnsErrValue

    End Sub
#End Region

#Region "txt品番T_DoubleClick 終了マスター"
    ''' <summary>
    ''' Double-clicking the part-number To box hands off to subタグ処理.
    ''' </summary>
    Private Sub txt品番T_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt品番T.DoubleClick

#If DEBUG Then
        Debug.Print(Now() & Space(1) & "txt品番T_DoubleClick:")
#End If

        subタグ処理()

    End Sub
#End Region

#End Region

End Class
