' Handles three parallel from/to code-range inputs (colour, class and size) on the product search
' form, each built from From and To text boxes, name labels and combo boxes, configured through
' its entry in gudt項目Data. The fncXxx_Nm_Get functions look up a code's NM name in a shared
' DataTable, and the LostFocus handlers use them to fill the labels. When a box is left empty, its
' LostFocus handler fills it with the configured default. The To handlers also reject ranges where
' From exceeds To, showing a message through CntFP. Enter in a From box sets the shared gblnFromTo
' flag, and the From LostFocus that follows copies From into To and then clears the flag.
' gblnChk_Cancel passes one box's error state to the next handler, which then skips its checks.
Partial Public Class ProductSearchForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the NM column of the gdtbColor row whose primary key equals intCd, or Nothing when
    ''' the colour item's mintFlag is not 1 or no row matches; Rows.Find needs a primary key set on
    ''' gdtbColor, and the one-element key array fits a single-column key.
    ''' </summary>
    Public Function fncColor_Nm_Get(ByVal intCd As Integer) As String

        Dim objKey(0) As Object
        Dim drwData As DataRow
        ' Starting at Nothing makes every path that skips or misses the lookup return Nothing, so
        ' the label it is assigned to ends up blank.
        fncColor_Nm_Get = Nothing

        'マスター取得処理
        If gudt項目Data(enum項目Index.CL_JN14_DAI_03_CD).mintFlag = 1 Then
            objKey(0) = intCd
            drwData = gdtbColor.Rows.Find(objKey)
            If drwData Is Nothing Then
            Else
                fncColor_Nm_Get = drwData("NM").ToString
            End If
        End If

    End Function

#Region "カラー"

    ''' <summary>
    ''' Double-clicking the box runs the same subタグ処理 as clicking the colour label.
    ''' </summary>
    Private Sub txtカラーF_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
                                       Handles txtカラーF.DoubleClick
        Debug.Print(Now & Space(1) & "txtカラーF_DoubleClick:")
        Call subタグ処理()
    End Sub

    Private Sub txtカラーF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
                                       Handles txtカラーF.LostFocus
        Dim intNum As Integer

        Debug.Print(Now & Space(1) & "txtカラーF_LostFocus:" & gblnChk_Cancel)

        ' gblnERR_On is reset before any check, and gconCONTROL records Me.ActiveControl at the
        ' moment focus leaves this box.
        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        ' The checks are skipped when an earlier handler left gblnChk_Cancel set or the box
        ' reports NnsErrValue; the jump still reaches End_Sub, so the copy flag is cleared and the
        ' cancel flag refreshed.
        If gblnChk_Cancel Or txtカラーF.NnsErrValue Then GoTo End_Sub

        ' An empty box is filled with the configured mlngInitFrom default and flagged through
        ' gblnERR_On, and the name lookup below then runs on that default code.
        If txtカラーF.Text = Nothing Then
            txtカラーF.Text = gudt項目Data(enum項目Index.CL_JN14_DAI_03_CD).mlngInitFrom
            gblnERR_On = True
        End If

        ' CInt relies on the text holding a whole number at this point; the resulting code drives
        ' the label lookup.
        intNum = CInt(Me.txtカラーF.Text)
        lblカラーF.Text = fncColor_Nm_Get(intNum)

        ' gblnFromTo is set only by the From KeyDown handler, so pressing Enter on a nonzero From
        ' copies both code and name into To; typing 12 then Enter leaves To at 12 with the same
        ' name.
        If gblnFromTo = True Then
            txtカラーT.Text = txtカラーF.Text
            lblカラーT.Text = lblカラーF.Text
        End If

' Clearing gblnFromTo on every path limits the copy to the first LostFocus after Enter.
End_Sub:
        gblnFromTo = False
        ' The box's current error state becomes gblnChk_Cancel, which tells the next LostFocus
        ' handler to skip its checks.
        gblnChk_Cancel = txtカラーF.NnsErrValue
    End Sub

    Private Sub txtカラーT_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
                                      Handles txtカラーT.DoubleClick
        Debug.Print(Now & Space(1) & "txtカラーT_DoubleClick:")
        Call subタグ処理()
    End Sub

    Private Sub txtカラーT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
                                       Handles txtカラーT.LostFocus
        Dim intNum As Integer
        Dim objDB As clsCommDB.mclsCommDB


        Debug.Print(Now & Space(1) & "txtカラーT_LostFocus:" & gblnChk_Cancel)

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If gblnChk_Cancel Or txtカラーT.NnsErrValue Then GoTo End_Sub

        ' An empty To takes the mlngInitTo default and focus is sent back to the box.
        If txtカラーT.Text = Nothing Then
            txtカラーT.Text = gudt項目Data(enum項目Index.CL_JN14_DAI_03_CD).mlngInitTo
            txtカラーT.Focus()
            gblnERR_On = True
        End If

        ' With From 30 and To 10 the range is rejected: the message is loaded from gobjCommDB only
        ' if FncGET_MSG returns True (otherwise CntFP shows whatever mcntFPstrMsg already held),
        ' focus stays in To and the name lookup is skipped, so lblカラーT keeps its previous text.
        If CInt(txtカラーF.Text) > CInt(txtカラーT.Text) Then
            objDB = gobjCommDB
            If objDB.FncGET_MSG(16, 16) Then
                CntFP.mcntFPstrMsg = objDB.mstrMsg_1
            End If
            CntFP.cntsubFP_Disp(5)


            txtカラーT.Focus()
            gblnERR_On = True
            objDB = Nothing
            GoTo End_Sub
        End If

        intNum = CInt(txtカラーT.Text)

        lblカラーT.Text = fncColor_Nm_Get(intNum)

        ' On a valid range the message is emptied and redisplayed, which removes an earlier range
        ' error.
        CntFP.mcntFPstrMsg = ""
        CntFP.cntsubFP_Disp(5)

        gblnERR_On = False

End_Sub:
        gblnChk_Cancel = txtカラーT.NnsErrValue
    End Sub

    ''' <summary>
    ''' gblnFromTo is set only when the copy flag is 1, the key is Enter and Val of the text is
    ''' nonzero; "0" or "abc" give Val 0 and leave the flag unchanged, "7" sets it.
    ''' </summary>
    Private Sub txtカラーF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtカラーF.KeyDown
        Debug.Print(Now & Space(1) & "txtカラーF_KeyDown:")

        If gudt項目Data(enum項目Index.CL_JN14_DAI_03_CD).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                If Me.txtカラーF.Text = Nothing Then
                Else
                    If Val(Me.txtカラーF.Text) = 0 Then
                        'なにもしない
                    Else
                        gblnFromTo = True
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub lblカラー_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblカラー.MouseClick
        Debug.Print(Now & Space(1) & "lblカラー_MouseClick:")

        ' When mintToTxtFlag is 1 a label click does nothing, while double-clicking the text box
        ' still calls subタグ処理.
        If gudt項目Data(enum項目Index.CL_JN14_DAI_03_CD).mintToTxtFlag = 1 Then Exit Sub

        Call subタグ処理()

    End Sub

    Private Sub cboカラーF_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboカラーF.DropDown
        Debug.Print(Now & Space(1) & "cboカラーF_DropDown:")
        ' Opening widens the combo to 146 at mintPosX + 120, and closing shrinks it to 20 at
        ' mintPosX + 245, so the right edge stays near 266 versus 265; with mintPosX 100 the combo
        ' spans 220 to 366 while open and 345 to 365 when closed.
        Call cboカラーF.SetBounds(gudt項目Data(enum項目Index.CL_JN14_DAI_03_CD).mintPosX + 120, gudt項目Data(enum項目Index.CL_JN14_DAI_03_CD).mintPosY, 146, 20)

        cboカラーF.MaxDropDownItems = 10

    End Sub

    Private Sub cboカラーF_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboカラーF.DropDownClosed
        Debug.Print(Now & Space(1) & "cboカラーF_DropDownClosed:")
        Call cboカラーF.SetBounds(gudt項目Data(enum項目Index.CL_JN14_DAI_03_CD).mintPosX + 245, gudt項目Data(enum項目Index.CL_JN14_DAI_03_CD).mintPosY, 20, 20)
        cboカラーF.Refresh()
        ' After a choice in the From list, focus moves on to the To text box.
        txtカラーT.Focus()

    End Sub

    Private Sub cboカラーT_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboカラーT.DropDown
        Debug.Print(Now & Space(1) & "cboカラーT_DropDown:")
        ' The To combo uses the same scheme, opening at mintPosX + 288 (right edge 434) and
        ' closing at mintPosX + 413 (right edge 433).
        Call cboカラーT.SetBounds(gudt項目Data(enum項目Index.CL_JN14_DAI_03_CD).mintPosX + 288, gudt項目Data(enum項目Index.CL_JN14_DAI_03_CD).mintPosY, 146, 20)

        cboカラーT.MaxDropDownItems = 10

    End Sub

    Private Sub cboカラーT_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboカラーT.DropDownClosed
        Debug.Print(Now & Space(1) & "cboカラーT_DropDownClosed:")
        Call cboカラーT.SetBounds(gudt項目Data(enum項目Index.CL_JN14_DAI_03_CD).mintPosX + 413, gudt項目Data(enum項目Index.CL_JN14_DAI_03_CD).mintPosY, 20, 20)
        cboカラーT.Refresh()
        txtカラーT.Focus()

        ' After focusing txtカラーT, SelectNextControl moves forward in tab order from the active
        ' control, counting only tab stops, including nested controls and wrapping at the end.
        SelectNextControl(Me.ActiveControl, True, True, True, True)
    End Sub

    Private Sub cboカラーF_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboカラーF.SelectionChangeCommitted
        Dim drwData As DataRow

        Debug.Print(Now & Space(1) & "cboカラーF_SelectionChangeCommitted:")

        ' SelectedIndex is used directly as a row index into gdtbColor, so the combo items must be
        ' in the same order as the table rows.
        drwData = gdtbColor.Rows(cboカラーF.SelectedIndex)
        ' The "####0" format writes the code without leading zeros, so 7 becomes "7" and 0 stays
        ' "0".
        txtカラーF.Text = Format(CInt(drwData("CD")), "####0")
        lblカラーF.Text = fncColor_Nm_Get(CInt(drwData("CD")))

        ' With the copy flag set, a list choice copies into To at once, without the Enter step
        ' that the text path needs.
        If gudt項目Data(enum項目Index.CL_JN14_DAI_03_CD).mintCopyFlag = 1 Then
            txtカラーT.Text = txtカラーF.Text
            lblカラーT.Text = lblカラーF.Text
        End If

    End Sub

    Private Sub cboカラーT_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboカラーT.SelectionChangeCommitted
        Dim drwData As DataRow

        Debug.Print(Now & Space(1) & "cboカラーT_SelectionChangeCommitted:")

        ' The To list updates only the To box and its label and never copies back to From.
        drwData = gdtbColor.Rows(cboカラーT.SelectedIndex)
        txtカラーT.Text = Format(CInt(drwData("CD")), "####0")
        lblカラーT.Text = fncColor_Nm_Get(CInt(drwData("CD")))

    End Sub

#End Region

#Region "クラス"

    ''' <summary>
    ''' Works like the colour lookup, but reads gdtbClass and is switched by the mintFlag of the
    ''' class item.
    ''' </summary>
    Public Function fncClass_Nm_Get(ByVal intCd As Integer) As String

        Dim objKey(0) As Object
        Dim drwData As DataRow
        fncClass_Nm_Get = Nothing

        'マスター取得処理
        If gudt項目Data(enum項目Index.CL_JN10_DAI_01_CD).mintFlag = 1 Then
            objKey(0) = intCd
            drwData = gdtbClass.Rows.Find(objKey)
            If drwData Is Nothing Then
            Else
                fncClass_Nm_Get = drwData("NM").ToString
            End If
        End If

    End Function

    Private Sub txtクラスF_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
                                       Handles txtクラスF.DoubleClick
        Debug.Print(Now & Space(1) & "txtクラスF_DoubleClick:")
        Call subタグ処理()
    End Sub

    Private Sub txtクラスF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
                                       Handles txtクラスF.LostFocus
        Dim intNum As Integer

        Debug.Print(Now & Space(1) & "txtクラスF_LostFocus:" & gblnChk_Cancel)

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        ' The class From handler follows the same cancel, default and copy sequence as the colour
        ' one, using the class item's defaults.
        If gblnChk_Cancel Or txtクラスF.NnsErrValue Then GoTo End_Sub

        If txtクラスF.Text = Nothing Then
            txtクラスF.Text = gudt項目Data(enum項目Index.CL_JN10_DAI_01_CD).mlngInitFrom
            gblnERR_On = True
        End If

        intNum = CInt(Me.txtクラスF.Text)
        lblクラスF.Text = fncClass_Nm_Get(intNum)

        If gblnFromTo = True Then
            txtクラスT.Text = txtクラスF.Text
            lblクラスT.Text = lblクラスF.Text
        End If

End_Sub:
        gblnFromTo = False
        gblnChk_Cancel = txtクラスF.NnsErrValue
    End Sub

    Private Sub txtクラスT_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
                                      Handles txtクラスT.DoubleClick
        Debug.Print(Now & Space(1) & "txtクラスT_DoubleClick:")
        Call subタグ処理()
    End Sub

    Private Sub txtクラスT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
                                       Handles txtクラスT.LostFocus
        Dim intNum As Integer
        Dim objDB As clsCommDB.mclsCommDB


        Debug.Print(Now & Space(1) & "txtクラスT_LostFocus:" & gblnChk_Cancel)

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If gblnChk_Cancel Or txtクラスT.NnsErrValue Then GoTo End_Sub

        If txtクラスT.Text = Nothing Then
            txtクラスT.Text = gudt項目Data(enum項目Index.CL_JN10_DAI_01_CD).mlngInitTo
            txtクラスT.Focus()
            gblnERR_On = True
        End If

        ' The class range uses the same message call and focus return as the colour range, so From
        ' must not exceed To here either.
        If CInt(txtクラスF.Text) > CInt(txtクラスT.Text) Then
            objDB = gobjCommDB
            If objDB.FncGET_MSG(16, 16) Then
                CntFP.mcntFPstrMsg = objDB.mstrMsg_1
            End If
            CntFP.cntsubFP_Disp(5)


            txtクラスT.Focus()
            gblnERR_On = True
            objDB = Nothing
            GoTo End_Sub
        End If

        intNum = CInt(txtクラスT.Text)

        lblクラスT.Text = fncClass_Nm_Get(intNum)

        CntFP.mcntFPstrMsg = ""
        CntFP.cntsubFP_Disp(5)

        gblnERR_On = False

End_Sub:
        gblnChk_Cancel = txtクラスT.NnsErrValue
    End Sub

    Private Sub txtクラスF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtクラスF.KeyDown
        Debug.Print(Now & Space(1) & "txtクラスF_KeyDown:")

        ' Enter with a nonzero class code sets the shared gblnFromTo that txtクラスF_LostFocus
        ' consumes.
        If gudt項目Data(enum項目Index.CL_JN10_DAI_01_CD).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                If Me.txtクラスF.Text = Nothing Then
                Else
                    If Val(Me.txtクラスF.Text) = 0 Then
                        'なにもしない
                    Else
                        gblnFromTo = True
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub lblクラス_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblクラス.MouseClick
        Debug.Print(Now & Space(1) & "lblクラス_MouseClick:")

        If gudt項目Data(enum項目Index.CL_JN10_DAI_01_CD).mintToTxtFlag = 1 Then Exit Sub

        Call subタグ処理()

    End Sub

    Private Sub cboクラスF_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboクラスF.DropDown
        Debug.Print(Now & Space(1) & "cboクラスF_DropDown:")
        Call cboクラスF.SetBounds(gudt項目Data(enum項目Index.CL_JN10_DAI_01_CD).mintPosX + 120, gudt項目Data(enum項目Index.CL_JN10_DAI_01_CD).mintPosY, 146, 20)

        cboクラスF.MaxDropDownItems = 10

    End Sub

    Private Sub cboクラスF_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboクラスF.DropDownClosed
        Debug.Print(Now & Space(1) & "cboクラスF_DropDownClosed:")
        ' The class combo collapses to the same offsets as the colour combo, but relative to the
        ' class item's mintPosX and mintPosY.
        Call cboクラスF.SetBounds(gudt項目Data(enum項目Index.CL_JN10_DAI_01_CD).mintPosX + 245, gudt項目Data(enum項目Index.CL_JN10_DAI_01_CD).mintPosY, 20, 20)
        cboクラスF.Refresh()
        txtクラスT.Focus()

    End Sub

    Private Sub cboクラスT_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboクラスT.DropDown
        Debug.Print(Now & Space(1) & "cboクラスT_DropDown:")
        Call cboクラスT.SetBounds(gudt項目Data(enum項目Index.CL_JN10_DAI_01_CD).mintPosX + 288, gudt項目Data(enum項目Index.CL_JN10_DAI_01_CD).mintPosY, 146, 20)

        cboクラスT.MaxDropDownItems = 10

    End Sub

    Private Sub cboクラスT_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboクラスT.DropDownClosed
        Debug.Print(Now & Space(1) & "cboクラスT_DropDownClosed:")
        Call cboクラスT.SetBounds(gudt項目Data(enum項目Index.CL_JN10_DAI_01_CD).mintPosX + 413, gudt項目Data(enum項目Index.CL_JN10_DAI_01_CD).mintPosY, 20, 20)
        cboクラスT.Refresh()
        txtクラスT.Focus()

        SelectNextControl(Me.ActiveControl, True, True, True, True)
    End Sub

    Private Sub cboクラスF_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboクラスF.SelectionChangeCommitted
        Dim drwData As DataRow

        Debug.Print(Now & Space(1) & "cboクラスF_SelectionChangeCommitted:")

        ' As with colour, the combo position indexes gdtbClass.Rows, so list order and table order
        ' must match.
        drwData = gdtbClass.Rows(cboクラスF.SelectedIndex)
        txtクラスF.Text = Format(CInt(drwData("CD")), "####0")
        lblクラスF.Text = fncClass_Nm_Get(CInt(drwData("CD")))

        If gudt項目Data(enum項目Index.CL_JN10_DAI_01_CD).mintCopyFlag = 1 Then
            txtクラスT.Text = txtクラスF.Text
            lblクラスT.Text = lblクラスF.Text
        End If

    End Sub

    Private Sub cboクラスT_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboクラスT.SelectionChangeCommitted
        Dim drwData As DataRow

        Debug.Print(Now & Space(1) & "cboクラスT_SelectionChangeCommitted:")

        drwData = gdtbClass.Rows(cboクラスT.SelectedIndex)
        txtクラスT.Text = Format(CInt(drwData("CD")), "####0")
        lblクラスT.Text = fncClass_Nm_Get(CInt(drwData("CD")))

    End Sub
#End Region

#Region "サイズ"

    ''' <summary>
    ''' Same lookup as the other two, keyed into gdtbSize and switched by the size item's mintFlag.
    ''' </summary>
    Public Function fncSize_Nm_Get(ByVal intCd As Integer) As String

        Dim objKey(0) As Object
        Dim drwData As DataRow
        fncSize_Nm_Get = Nothing

        'マスター取得処理
        If gudt項目Data(enum項目Index.CL_JN14_DAI_06_CD).mintFlag = 1 Then
            objKey(0) = intCd
            drwData = gdtbSize.Rows.Find(objKey)
            If drwData Is Nothing Then
            Else
                fncSize_Nm_Get = drwData("NM").ToString
            End If
        End If

    End Function

    Private Sub txtサイズF_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
                                       Handles txtサイズF.DoubleClick
        Debug.Print(Now & Space(1) & "txtサイズF_DoubleClick:")
        Call subタグ処理()
    End Sub

    Private Sub txtサイズF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
                                       Handles txtサイズF.LostFocus
        Dim intNum As Integer

        Debug.Print(Now & Space(1) & "txtサイズF_LostFocus:" & gblnChk_Cancel)

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        ' The size From handler skips its checks on a pending cancel or error state, but the
        ' End_Sub path still clears gblnFromTo.
        If gblnChk_Cancel Or txtサイズF.NnsErrValue Then GoTo End_Sub

        If txtサイズF.Text = Nothing Then
            txtサイズF.Text = gudt項目Data(enum項目Index.CL_JN14_DAI_06_CD).mlngInitFrom
            gblnERR_On = True
        End If

        intNum = CInt(Me.txtサイズF.Text)
        lblサイズF.Text = fncSize_Nm_Get(intNum)

        ' The copy into the size To fields happens only after Enter was pressed in txtサイズF with a
        ' nonzero value.
        If gblnFromTo = True Then
            txtサイズT.Text = txtサイズF.Text
            lblサイズT.Text = lblサイズF.Text
        End If

End_Sub:
        gblnFromTo = False
        gblnChk_Cancel = txtサイズF.NnsErrValue
    End Sub

    Private Sub txtサイズT_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
                                      Handles txtサイズT.DoubleClick
        Debug.Print(Now & Space(1) & "txtサイズT_DoubleClick:")
        Call subタグ処理()
    End Sub

    Private Sub txtサイズT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
                                       Handles txtサイズT.LostFocus
        Dim intNum As Integer
        Dim objDB As clsCommDB.mclsCommDB


        Debug.Print(Now & Space(1) & "txtサイズT_LostFocus:" & gblnChk_Cancel)

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If gblnChk_Cancel Or txtサイズT.NnsErrValue Then GoTo End_Sub

        If txtサイズT.Text = Nothing Then
            txtサイズT.Text = gudt項目Data(enum項目Index.CL_JN14_DAI_06_CD).mlngInitTo
            txtサイズT.Focus()
            gblnERR_On = True
        End If

        ' The size range check compares CInt values, so "5" against "10" is treated as 5 and 10
        ' and the range is accepted.
        If CInt(txtサイズF.Text) > CInt(txtサイズT.Text) Then
            objDB = gobjCommDB
            If objDB.FncGET_MSG(16, 16) Then
                CntFP.mcntFPstrMsg = objDB.mstrMsg_1
            End If
            CntFP.cntsubFP_Disp(5)


            txtサイズT.Focus()
            gblnERR_On = True
            objDB = Nothing
            GoTo End_Sub
        End If

        intNum = CInt(txtサイズT.Text)

        lblサイズT.Text = fncSize_Nm_Get(intNum)

        CntFP.mcntFPstrMsg = ""
        CntFP.cntsubFP_Disp(5)

        gblnERR_On = False

End_Sub:
        gblnChk_Cancel = txtサイズT.NnsErrValue
    End Sub

    Private Sub txtサイズF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtサイズF.KeyDown
        Debug.Print(Now & Space(1) & "txtサイズF_KeyDown:")

        If gudt項目Data(enum項目Index.CL_JN14_DAI_06_CD).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                If Me.txtサイズF.Text = Nothing Then
                Else
                    ' Val reads the leading number, so "3x" counts as 3 and still sets the copy
                    ' flag.
                    If Val(Me.txtサイズF.Text) = 0 Then
                        'なにもしない
                    Else
                        gblnFromTo = True
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub lblサイズ_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblサイズ.MouseClick
        Debug.Print(Now & Space(1) & "lblサイズ_MouseClick:")

        If gudt項目Data(enum項目Index.CL_JN14_DAI_06_CD).mintToTxtFlag = 1 Then Exit Sub

        Call subタグ処理()

    End Sub

    Private Sub cboサイズF_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboサイズF.DropDown
        Debug.Print(Now & Space(1) & "cboサイズF_DropDown:")
        ' The size From combo widens to 146 at mintPosX + 120 while its list is open.
        Call cboサイズF.SetBounds(gudt項目Data(enum項目Index.CL_JN14_DAI_06_CD).mintPosX + 120, gudt項目Data(enum項目Index.CL_JN14_DAI_06_CD).mintPosY, 146, 20)

        cboサイズF.MaxDropDownItems = 10

    End Sub

    Private Sub cboサイズF_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboサイズF.DropDownClosed
        Debug.Print(Now & Space(1) & "cboサイズF_DropDownClosed:")
        Call cboサイズF.SetBounds(gudt項目Data(enum項目Index.CL_JN14_DAI_06_CD).mintPosX + 245, gudt項目Data(enum項目Index.CL_JN14_DAI_06_CD).mintPosY, 20, 20)
        cboサイズF.Refresh()
        txtサイズT.Focus()

    End Sub

    Private Sub cboサイズT_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboサイズT.DropDown
        Debug.Print(Now & Space(1) & "cboサイズT_DropDown:")
        ' The size To combo widens to 146 at mintPosX + 288 while its list is open.
        Call cboサイズT.SetBounds(gudt項目Data(enum項目Index.CL_JN14_DAI_06_CD).mintPosX + 288, gudt項目Data(enum項目Index.CL_JN14_DAI_06_CD).mintPosY, 146, 20)

        cboサイズT.MaxDropDownItems = 10

    End Sub

#End Region

End Class
