' Handles the from/to range inputs of four search items on the product search form: the
' tax-exemption category (item 20), the season (item 17), the last sale (item 11) and the
' registration date (item 10, From side only). Each LostFocus handler fills an empty box from the
' item's initial value in gudt項目Data and looks up the display name where there is one. On the To
' side it rejects a From value larger than To by showing message 16 through CntFP. Three shared
' flags link the handlers. KeyDown+Enter on a From box sets gblnFromTo so that the next From
' LostFocus copies the value into To; each LostFocus ends by storing its box's NnsErrValue in
' gblnChk_Cancel, which makes the next LostFocus skip its checks; gblnERR_On reports whether the
' last handler defaulted or rejected a value.
Partial Public Class ProductSearchForm
    Inherits System.Windows.Forms.Form

    '******************************************************************************
    '　処理概要：免税区分（変換）
    '　戻 引 数：なし
    '　機能説明：
    '　備    考：
    '******************************************************************************
    Private Sub txt免税区分F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt免税区分F.LostFocus
        Debug.Print(Now() & Space(1) & "txt免税区分F_LostFocus:" & gblnChk_Cancel)

        ' Cleared first so that gblnERR_On reflects only what this handler does; it is raised
        ' again below when a default is filled in.
        gblnERR_On = False
        ' Stores Me.ActiveControl as it stands while focus is leaving this box.
        gconCONTROL = Me.ActiveControl

        ' The Then branch is empty. When the previous handler left gblnChk_Cancel set, or this box
        ' reports an error value, no default, lookup or copy happens, and only the flag updates at
        ' the end run.
        If gblnChk_Cancel Or txt免税区分F.NnsErrValue Then
        Else
            ' An empty box gets item 20's mlngInitFrom, and gblnERR_On marks that the value was
            ' supplied rather than typed.
            If txt免税区分F.Text = Nothing Then
                txt免税区分F.Text = gudt項目Data(20).mlngInitFrom
                gblnERR_On = True
            End If

            ' CInt needs numeric text here. An unknown code gives Nothing from the lookup, which
            ' leaves the label empty.
            lbl免税区分F.Text = fncMenzei_Nm_Get(CInt(txt免税区分F.Text))

            ' gblnFromTo is only True when Enter was pressed in this box with a non-zero value and
            ' the copy flag on, so To then mirrors both the code and its name.
            If gblnFromTo Then
                txt免税区分T.Text = txt免税区分F.Text
                lbl免税区分T.Text = lbl免税区分F.Text
            End If
        End If

        ' Reset on every exit, including the skipped path, so that one Enter press copies at most
        ' once.
        gblnFromTo = False

        ' Passes this box's error state to the next LostFocus handler, which skips its checks if
        ' it is True.
        gblnChk_Cancel = txt免税区分F.NnsErrValue
    End Sub
    Private Sub txt免税区分T_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt免税区分T.DoubleClick
        Debug.Print(Now() & Space(1) & "txt免税区分T_DoubleClick:")
        subタグ処理()
    End Sub
    Private Sub txt免税区分T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt免税区分T.LostFocus
        Debug.Print(Now() & Space(1) & "txt免税区分T_LostFocus:" & gblnChk_Cancel)

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If gblnChk_Cancel Or txt免税区分T.NnsErrValue Then
        Else
            If txt免税区分T.Text = Nothing Then
                ' The To default comes from mlngInitTo, and focus is pulled back to the To box so
                ' the user sees the filled value.
                txt免税区分T.Text = gudt項目Data(20).mlngInitTo
                txt免税区分T.Focus()
                gblnERR_On = True
            End If

            ' Compares as integers, not text. For example, From 3 and To 1 fail; the text of
            ' message (16, 16) is loaded only if FncGET_MSG returns True, so otherwise the
            ' previous message text is shown again by cntsubFP_Disp(5).
            If CInt(txt免税区分F.Text) > CInt(txt免税区分T.Text) Then
                With gobjCommDB
                    If .FncGET_MSG(16, 16) Then : CntFP.mcntFPstrMsg = .mstrMsg_1 : End If
                End With
                CntFP.cntsubFP_Disp(5)
                txt免税区分T.Focus()
                gblnERR_On = True
            Else
                ' On a valid range, the To name is refreshed and the message area is cleared by
                ' displaying an empty string.
                lbl免税区分T.Text = fncMenzei_Nm_Get(CInt(txt免税区分T.Text))

                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)

                gblnERR_On = False
            End If
        End If

        gblnChk_Cancel = txt免税区分T.NnsErrValue
    End Sub
    Private Sub txt免税区分F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt免税区分F.KeyDown
        Debug.Print(Now() & Space(1) & "txt免税区分F_KeyDown:")

        ' Runs only when item 20 allows copying, and only for Enter. An empty box or a Val of 0
        ' (for "0" or text with no leading digits) leaves gblnFromTo unchanged.
        If gudt項目Data(20).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Return Then
                If txt免税区分F.Text = Nothing Then Exit Sub

                If Val(txt免税区分F.Text) <> 0 Then
                    gblnFromTo = True
                End If
            End If
        End If
    End Sub
    Private Sub lbl免税区分_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl免税区分.MouseClick
        Debug.Print(Now() & Space(1) & "lbl免税区分_MouseClick:")
        ' When mintToTxtFlag is 1, clicking the label does nothing.
        If gudt項目Data(20).mintToTxtFlag = 1 Then Exit Sub
        subタグ処理()
    End Sub
    '******************************************************************************
    '　処理概要：免税区分（コンボボックス）
    '　戻 引 数：なし
    '　機能説明：
    '　備    考：
    '******************************************************************************
    Private Sub cbo免税区分F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo免税区分F.DropDown
        Debug.Print(Now() & Space(1) & "cbo免税区分F_DropDown:")
        ' Widens the combo to 146 while the list is open. Closed, it sits at PosX+245 with width
        ' 20, so both states end near PosX+265 and the open list extends leftward over the field.
        cbo免税区分F.SetBounds(gudt項目Data(20).mintPosX + 120, gudt項目Data(20).mintPosY, 146, 20)
        cbo免税区分F.MaxDropDownItems = 10
    End Sub

    Private Sub cbo免税区分F_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo免税区分F.DropDownClosed
        Debug.Print(Now() & Space(1) & "cbo免税区分F_DropDownClosed:")
        ' Shrinks the combo back to its 20-pixel button form and sends focus on to the To box.
        cbo免税区分F.SetBounds(gudt項目Data(20).mintPosX + 245, gudt項目Data(20).mintPosY, 20, 20)
        cbo免税区分F.Refresh()
        txt免税区分T.Focus()
    End Sub

    Private Sub cbo免税区分T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo免税区分T.DropDown
        Debug.Print(Now() & Space(1) & "cbo免税区分T_DropDown:")
        ' Same scheme as the From combo but offset: 288+146=434 open and 413+20=433 closed.
        cbo免税区分T.SetBounds(gudt項目Data(20).mintPosX + 288, gudt項目Data(20).mintPosY, 146, 20)
        cbo免税区分T.MaxDropDownItems = 10
    End Sub

    Private Sub cbo免税区分T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo免税区分T.DropDownClosed
        Debug.Print(Now() & Space(1) & "cbo免税区分T_DropDownClosed:")
        cbo免税区分T.SetBounds(gudt項目Data(20).mintPosX + 413, gudt項目Data(20).mintPosY, 20, 20)
        cbo免税区分T.Refresh()
        txt免税区分T.Focus()
        ' After focusing the To box, moves on to the next control in tab order, so closing the To
        ' list advances past this range.
        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
    End Sub

    Private Sub cbo免税区分F_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo免税区分F.SelectionChangeCommitted
        Debug.Print(Now() & Space(1) & "cbo免税区分F_SelectionChangeCommitted:")
        ' The combo index is used directly as a row index of gdtbMenzei, so the combo items must
        ' stay in the same order as the table rows.
        With gdtbMenzei.Rows(cbo免税区分F.SelectedIndex)
            ' "####0" formats the code with no padding, so 7 becomes "7", matching what a user
            ' would type.
            txt免税区分F.Text = Format(CInt(.Item("CD")), "####0")
            lbl免税区分F.Text = fncMenzei_Nm_Get(CInt(.Item("CD")))
            ' With the copy flag on, picking a From entry copies into To at once, without the
            ' Enter/LostFocus path.
            If gudt項目Data(20).mintCopyFlag = 1 Then
                txt免税区分T.Text = txt免税区分F.Text
                lbl免税区分T.Text = lbl免税区分F.Text
            End If
        End With
    End Sub

    Private Sub cbo免税区分T_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo免税区分T.SelectionChangeCommitted
        Debug.Print(Now() & Space(1) & "cbo免税区分T_SelectionChangeCommitted:")
        ' Only the To side is set; no From>To check runs here. That check happens when the To box
        ' loses focus.
        With gdtbMenzei.Rows(cbo免税区分T.SelectedIndex)
            txt免税区分T.Text = Format(CInt(.Item("CD")), "####0")
            lbl免税区分T.Text = fncMenzei_Nm_Get(CInt(.Item("CD")))
        End With
    End Sub
    '******************************************************************************
    '　処理概要：季節区分（変換）
    '　戻 引 数：データ
    '　機能説明：　
    '　備    考：なし
    '******************************************************************************
    Public Function fncKisetu_Nm_Get(ByVal intCd As Integer) As String

        ' Rows.Find takes an array of key values, so gdtbKisetu must have a one-column primary key
        ' on the season code.
        Dim objValues(0) As Object
        Dim wdtrResult As DataRow

        fncKisetu_Nm_Get = Nothing

        ' Returns Nothing when item 17 is switched off (mintFlag not 1) or when the code has no
        ' row; callers assign this straight to a label.
        If gudt項目Data(17).mintFlag = 1 Then

            objValues(0) = intCd
            wdtrResult = gdtbKisetu.Rows.Find(objValues)

            If wdtrResult Is Nothing Then
            Else
                ' The name is read from column "NM" of the row whose key equals intCd.
                fncKisetu_Nm_Get = wdtrResult.Item("NM").ToString
            End If
        End If

    End Function

    Private Sub txt季節F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt季節F.DoubleClick
        Debug.Print(Now() & Space(1) & "txt季節F_DoubleClick:")
        subタグ処理()
    End Sub
    Private Sub txt季節F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt季節F.LostFocus
        Debug.Print(Now() & Space(1) & "txt季節F_LostFocus:" & gblnChk_Cancel)

        ' Same sequence as the tax-exemption From handler, using item 17 and the season lookup.
        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If gblnChk_Cancel Or txt季節F.NnsErrValue Then
        Else
            ' An empty season From box gets mlngInitFrom and raises gblnERR_On.
            If txt季節F.Text = Nothing Then
                txt季節F.Text = gudt項目Data(17).mlngInitFrom
                gblnERR_On = True
            End If

            lbl季節F.Text = fncKisetu_Nm_Get(CInt(txt季節F.Text))

            ' Copies the code and name into the season To box only after Enter with a non-zero
            ' value set gblnFromTo.
            If gblnFromTo Then
                txt季節T.Text = txt季節F.Text
                lbl季節T.Text = lbl季節F.Text
            End If
        End If

        ' Cleared whether or not checks ran, so a stale Enter cannot copy later.
        gblnFromTo = False

        gblnChk_Cancel = txt季節F.NnsErrValue
    End Sub
    Private Sub txt季節T_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt季節T.DoubleClick
        Debug.Print(Now() & Space(1) & "txt季節T_DoubleClick:")
        subタグ処理()
    End Sub
    Private Sub txt季節T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt季節T.LostFocus
        Debug.Print(Now() & Space(1) & "txt季節T_LostFocus:" & gblnChk_Cancel)

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If gblnChk_Cancel Or txt季節T.NnsErrValue Then
        Else
            If txt季節T.Text = Nothing Then
                ' An empty To box gets mlngInitTo, and focus returns to it.
                txt季節T.Text = gudt項目Data(17).mlngInitTo
                txt季節T.Focus()
                gblnERR_On = True
            End If

            ' For example, From 5 and To 2 show message (16, 16) and keep focus in the To box;
            ' From 2 and To 5 update the name and clear the message.
            If CInt(txt季節F.Text) > CInt(txt季節T.Text) Then
                With gobjCommDB
                    If .FncGET_MSG(16, 16) Then : CntFP.mcntFPstrMsg = .mstrMsg_1 : End If
                End With
                CntFP.cntsubFP_Disp(5)
                txt季節T.Focus()
                gblnERR_On = True
            Else
                lbl季節T.Text = fncKisetu_Nm_Get(CInt(txt季節T.Text))

                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)

                gblnERR_On = False
            End If
        End If

        gblnChk_Cancel = txt季節T.NnsErrValue
    End Sub
    Private Sub txt季節F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt季節F.KeyDown
        Debug.Print(Now() & Space(1) & "txt季節F_KeyDown:")

        ' Enter sets the copy flag only when item 17 allows copying and the box holds a non-zero
        ' value.
        If gudt項目Data(17).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Return Then
                If txt季節F.Text = Nothing Then Exit Sub

                If Val(txt季節F.Text) <> 0 Then
                    gblnFromTo = True
                End If
            End If
        End If
    End Sub
    Private Sub lbl季節_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl季節.MouseClick
        Debug.Print(Now() & Space(1) & "lbl季節_MouseClick:")
        ' mintToTxtFlag = 1 disables the label click for seasons.
        If gudt項目Data(17).mintToTxtFlag = 1 Then Exit Sub
        subタグ処理()
    End Sub
    '******************************************************************************
    '　処理概要：季節区分（コンボボックス）
    '　戻 引 数：なし
    '　機能説明：
    '　備    考：
    '******************************************************************************
    Private Sub cbo季節F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo季節F.DropDown
        Debug.Print(Now() & Space(1) & "cbo季節F_DropDown:")
        ' Same open/closed geometry as the tax-exemption combos, based on item 17's position.
        cbo季節F.SetBounds(gudt項目Data(17).mintPosX + 120, gudt項目Data(17).mintPosY, 146, 20)
        cbo季節F.MaxDropDownItems = 10
    End Sub

    Private Sub cbo季節F_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo季節F.DropDownClosed
        Debug.Print(Now() & Space(1) & "cbo季節F_DropDownClosed:")
        cbo季節F.SetBounds(gudt項目Data(17).mintPosX + 245, gudt項目Data(17).mintPosY, 20, 20)
        cbo季節F.Refresh()
        txt季節T.Focus()
    End Sub

    Private Sub cbo季節T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo季節T.DropDown
        Debug.Print(Now() & Space(1) & "cbo季節T_DropDown:")
        cbo季節T.SetBounds(gudt項目Data(17).mintPosX + 288, gudt項目Data(17).mintPosY, 146, 20)
        cbo季節T.MaxDropDownItems = 10
    End Sub

    Private Sub cbo季節T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo季節T.DropDownClosed
        Debug.Print(Now() & Space(1) & "cbo季節T_DropDownClosed:")
        cbo季節T.SetBounds(gudt項目Data(17).mintPosX + 413, gudt項目Data(17).mintPosY, 20, 20)
        cbo季節T.Refresh()
        txt季節T.Focus()
        ' Closing the To list moves focus to the control after the season To box.
        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
    End Sub

    Private Sub cbo季節F_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo季節F.SelectionChangeCommitted
        Debug.Print(Now() & Space(1) & "cbo季節F_SelectionChangeCommitted:")
        ' SelectedIndex is used as a row index into gdtbKisetu, so list order and row order must
        ' match.
        With gdtbKisetu.Rows(cbo季節F.SelectedIndex)
            txt季節F.Text = Format(CInt(.Item("CD")), "####0")
            lbl季節F.Text = fncKisetu_Nm_Get(CInt(.Item("CD")))
            ' Item 17's copy flag mirrors the selection into To immediately.
            If gudt項目Data(17).mintCopyFlag = 1 Then
                txt季節T.Text = txt季節F.Text
                lbl季節T.Text = lbl季節F.Text
            End If
        End With
    End Sub

    Private Sub cbo季節T_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo季節T.SelectionChangeCommitted
        Debug.Print(Now() & Space(1) & "cbo季節T_SelectionChangeCommitted:")
        With gdtbKisetu.Rows(cbo季節T.SelectedIndex)
            txt季節T.Text = Format(CInt(.Item("CD")), "####0")
            ' Only the To side changes; ordering is checked later in txt季節T_LostFocus.
            lbl季節T.Text = fncKisetu_Nm_Get(CInt(.Item("CD")))
        End With
    End Sub
    '******************************************************************************
    '　処理概要：最終売上（変換）
    '　戻 引 数：なし
    '　機能説明：
    '　備    考：
    '******************************************************************************
    Private Sub txt最終売上F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt最終売上F.DoubleClick
        Debug.Print(Now() & Space(1) & "txt最終売上F_DoubleClick:")
        subタグ処理()
    End Sub
    Private Sub txt最終売上F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt最終売上F.LostFocus
        Debug.Print(Now() & Space(1) & "txt最終売上F_LostFocus:" & gblnChk_Cancel)

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        ' Last sale has no name label, so after the checks only the default and the From-to-To
        ' copy apply.
        If gblnChk_Cancel Or txt最終売上F.NnsErrValue Then
        Else
            If txt最終売上F.Text = Nothing Then
                ' An empty box gets item 11's mlngInitFrom and raises gblnERR_On.
                txt最終売上F.Text = gudt項目Data(11).mlngInitFrom
                gblnERR_On = True
            End If

            ' Copies only the text, since this item has no label.
            If gblnFromTo Then
                txt最終売上T.Text = txt最終売上F.Text
            End If
        End If

        gblnFromTo = False

        gblnChk_Cancel = txt最終売上F.NnsErrValue
    End Sub
    Private Sub txt最終売上T_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt最終売上T.DoubleClick
        Debug.Print(Now() & Space(1) & "txt最終売上T_DoubleClick:")
        subタグ処理()
    End Sub
    Private Sub txt最終売上T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt最終売上T.LostFocus
        Debug.Print(Now() & Space(1) & "txt最終売上T_LostFocus:" & gblnChk_Cancel)

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If gblnChk_Cancel Or txt最終売上T.NnsErrValue Then
        Else
            If txt最終売上T.Text = Nothing Then
                ' An empty To box gets mlngInitTo and regains focus.
                txt最終売上T.Text = gudt項目Data(11).mlngInitTo
                txt最終売上T.Focus()
                gblnERR_On = True
            End If

            ' Slashes are removed before CInt, so "03/10" becomes 310 and "03/09" becomes 309;
            ' From 310 > To 309 is rejected.
            If CInt(Replace(txt最終売上F.Text, "/", "")) > CInt(Replace(txt最終売上T.Text, "/", "")) Then
                With gobjCommDB
                    If .FncGET_MSG(16, 16) Then : CntFP.mcntFPstrMsg = .mstrMsg_1 : End If
                End With
                CntFP.cntsubFP_Disp(5)
                txt最終売上T.Focus()
                gblnERR_On = True
            Else
                ' A valid range clears the message area; there is no name to refresh.
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)

                gblnERR_On = False
            End If
        End If

        gblnChk_Cancel = txt最終売上T.NnsErrValue
    End Sub
    Private Sub txt最終売上F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt最終売上F.KeyDown
        Debug.Print(Now() & Space(1) & "txt最終売上F_KeyDown:")

        ' Enter sets gblnFromTo only with item 11's copy flag on and a non-zero Val of the text.
        If gudt項目Data(11).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Return Then
                If txt最終売上F.Text = Nothing Then Exit Sub

                If Val(txt最終売上F.Text) <> 0 Then
                    gblnFromTo = True
                End If
            End If
        End If
    End Sub
    Private Sub lbl最終売上_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl最終売上.MouseClick
        Debug.Print(Now() & Space(1) & "lbl最終売上_MouseClick:")
        ' mintToTxtFlag = 1 disables the label click for this item.
        If gudt項目Data(11).mintToTxtFlag = 1 Then Exit Sub
        subタグ処理()
    End Sub
    '******************************************************************************
    '　処理概要：最終売上（コンボボックス）
    '　戻 引 数：なし
    '　機能説明：コンボボックスを表示するだけ的な･･･
    '　備    考：
    '******************************************************************************
    Private Sub cbo最終売上F_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo最終売上F.Click
        Debug.Print(Now() & Space(1) & "cbo最終売上F_Click:")

        ' Makes the From text box active before calling subタグ処理, so the call runs with the text
        ' box, not the combo, as the active control.
        Me.ActiveControl = txt最終売上F

        subタグ処理()
    End Sub

    Private Sub cbo最終売上T_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo最終売上T.Click
        Debug.Print(Now() & Space(1) & "cbo最終売上T_Click:")

        ' Same as the From combo, but the To text box is made active first.
        Me.ActiveControl = txt最終売上T

        subタグ処理()
    End Sub
    '******************************************************************************
    '　処理概要：登録日付（変換）
    '　戻 引 数：なし
    '　機能説明：
    '　備    考：
    '******************************************************************************
    '--2016/02/02  追加-------------
    Private Sub txt登録日付F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt登録日付F.DoubleClick
        Debug.Print(Now() & Space(1) & "txt登録日付F_DoubleClick:")
        subタグ処理()
    End Sub
    Private Sub txt登録日付F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt登録日付F.LostFocus
        Debug.Print(Now() & Space(1) & "txt登録日付F_LostFocus:" & gblnChk_Cancel)

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        ' Registration date follows the last-sale pattern on item 10: no name lookup, only a
        ' default and an optional copy into To.
        If gblnChk_Cancel Or txt登録日付F.NnsErrValue Then
        Else
            If txt登録日付F.Text = Nothing Then
                ' An empty box gets item 10's mlngInitFrom and raises gblnERR_On.
                txt登録日付F.Text = gudt項目Data(10).mlngInitFrom
                gblnERR_On = True
            End If

            ' Copies into the To box only when gblnFromTo was set beforehand; no handler shown
            ' here sets it for this item.
            If gblnFromTo Then
                txt登録日付T.Text = txt登録日付F.Text
            End If
        End If

        ' Reset unconditionally, as in the other From handlers.
        gblnFromTo = False

        gblnChk_Cancel = txt登録日付F.NnsErrValue
    End Sub
    '--2016/02/02  追加-------------  End

End Class
