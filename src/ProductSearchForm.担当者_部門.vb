' Manages the 担当者 and 部門 From/To range inputs on the search form, using the item settings in
' gudt項目Data (index 8 for 担当者, index 2 for 部門) for defaults, combo positions and flags. Each range
' has text boxes, combo boxes that widen while their list is open and shrink back to a small
' button when closed, and labels that show the name looked up for each code. The LostFocus
' handlers fill an empty box with its default, reject a From greater than To through the CntFP
' message area, and keep the shared flags gblnERR_On, gblnChk_Cancel and gconCONTROL up to date.
' The KeyDown handlers set gblnFromTo so that a later From LostFocus copies From into To, and
' txt部門F_LostFocus reads and clears it. subTANTO_Get checks the staff code held in CntHP,
' optionally asks for a password through gobjPassWord, and calls subTANTO_OK, which records the
' staff globally and moves focus to the 店舗 input.
Partial Public Class ProductSearchForm
    Inherits System.Windows.Forms.Form

    '<summary>
    '担当者ﾃｷｽﾄボックス,Leaveイベント
    '</summary>
    '<remarks></remarks>
    Private Sub txt担当者T_LostFocus(ByVal sender As Object, ByVal e As EventArgs) _
                                          Handles txt担当者T.LostFocus

        Debug.Print(Now & Space(1) & "txt担当者T_LostFocus:" & gblnChk_Cancel)

        ' The error flag is reset on every exit, and gconCONTROL keeps whatever Me.ActiveControl
        ' is at the moment this box loses focus.
        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        ' All checks are skipped while a cancel is pending or the box reports its own input error.
        ' gblnChk_Cancel is then reloaded from NnsErrValue at the end, so a cancel covers one
        ' LostFocus unless the box is still in error.
        If gblnChk_Cancel = True Or txt担当者T.NnsErrValue = True Then

        Else
            ' An empty To takes the default mlngInitTo and keeps focus. The range check below
            ' still runs against that default.
            If txt担当者T.Text = Nothing Then
                Me.txt担当者T.Text = gudt項目Data(8).mlngInitTo
                Me.txt担当者T.Focus()
                gblnERR_On = True
            End If

            ' The codes are compared as integers, not as text. For example, From "12" and To "5"
            ' gives 12 > 5, so the range error is shown, whereas a text comparison would accept
            ' it.
            If CInt(txt担当者F.Text) > CInt(txt担当者T.Text) Then

                With gobjCommDB
                    ' The message text is copied only when FncGET_MSG returns True.
                    ' cntsubFP_Disp(5) runs either way, so a failed lookup redisplays whatever
                    ' mcntFPstrMsg already held.
                    If .FncGET_MSG(16, 16) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If

                    CntFP.cntsubFP_Disp(5)
                    Me.txt担当者T.Focus()
                    gblnERR_On = True
                End With
            Else
                ' A valid range clears the message area and sets gblnERR_On back to False,
                ' overriding the True set when an empty To was defaulted.
                Me.lbl担当者T.Text = fncTanto_Nm_Get(CInt(txt担当者T.Text))

                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                gblnERR_On = False
            End If
        End If

        gblnChk_Cancel = txt担当者T.NnsErrValue
    End Sub

    '<summary>
    '担当者ﾃｷｽﾄボックス,KeyDownイベント
    '</summary>
    '<remarks></remarks>
    Private Sub txt担当者F_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
                                          Handles txt担当者F.KeyDown

        Debug.Print(Now & Space(1) & "txt担当者F_KeyDown:")

        ' Enter with a nonzero From sets gblnFromTo. Empty text, "0" or text that Val reads as 0
        ' leaves it unset. The flag is read and cleared in txt担当者F_LostFocus.
        If gudt項目Data(8).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                If Me.txt担当者F.Text = Nothing Then

                ElseIf Val(Me.txt担当者F.Text) <> 0 Then
                    gblnFromTo = True
                End If
            End If
        End If

    End Sub

    '<summary>
    '担当者フィールド,Clickイベント
    '</summary>
    '<remarks></remarks>
    Private Sub lbl担当者_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) _
                                          Handles lbl担当者.MouseClick

        Debug.Print(Now & Space(1) & "lbl担当者_MouseClick:")

        ' While mintToTxtFlag is 1 a click on the label does nothing; otherwise it runs subタグ処理.
        If gudt項目Data(8).mintToTxtFlag = 1 Then
        Else
            Call subタグ処理()
        End If
    End Sub

    '<summary>
    '担当者Fｺﾝﾎﾞﾎﾞｯｸｽ,DropDownイベント
    '</summary>
    '<remarks></remarks>
    Private Sub cbo担当者F_DropDown(ByVal sender As Object, ByVal e As EventArgs) _
                                          Handles cbo担当者F.DropDown

        Debug.Print(Now & Space(1) & "cbo担当者F_DropDown:")

        ' While the list is open, the combo is widened to 146 pixels and placed 120 pixels right
        ' of the item's mintPosX, so the entries can be read.
        Me.cbo担当者F.SetBounds(gudt項目Data(8).mintPosX + 120, gudt項目Data(8).mintPosY, 146, 20)
        Me.cbo担当者F.MaxDropDownItems = 10

    End Sub

    '<summary>
    '担当者Fｺﾝﾎﾞﾎﾞｯｸｽ,DropDownClosedイベント
    '</summary>
    '<remarks></remarks>
    Private Sub cbo担当者F_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) _
                                          Handles cbo担当者F.DropDownClosed

        Debug.Print(Now & Space(1) & "cbo担当者F_DropDownClosed:")

        ' When the list closes, the combo shrinks back to a 20×20 button at mintPosX + 245, beside
        ' the From box.
        Me.cbo担当者F.SetBounds(gudt項目Data(8).mintPosX + 245, gudt項目Data(8).mintPosY, 20, 20)
        Me.cbo担当者F.Refresh()

        ' After a From pick, focus goes to the To text box.
        Me.txt担当者T.Focus()
    End Sub

    '<summary>
    '担当者Tｺﾝﾎﾞﾎﾞｯｸｽ,DropDownイベント
    '</summary>
    '<remarks></remarks>
    Private Sub cbo担当者T_DropDown(ByVal sender As Object, ByVal e As EventArgs) _
                                          Handles cbo担当者T.DropDown

        Debug.Print(Now & Space(1) & "cbo担当者T_DropDown:")

        Me.cbo担当者T.SetBounds(gudt項目Data(8).mintPosX + 288, gudt項目Data(8).mintPosY, 146, 20)
        Me.cbo担当者T.MaxDropDownItems = 10

    End Sub

    '<summary>
    '担当者Tｺﾝﾎﾞﾎﾞｯｸｽ,DropDownClosedイベント
    '</summary>
    '<remarks></remarks>
    Private Sub cbo担当者T_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) _
                                          Handles cbo担当者T.DropDownClosed

        Debug.Print(Now & Space(1) & "cbo担当者T_DropDownClosed:")

        ' The To combo shrinks back to a 20×20 button at mintPosX + 413.
        Me.cbo担当者T.SetBounds(gudt項目Data(8).mintPosX + 413, gudt項目Data(8).mintPosY, 20, 20)
        Me.cbo担当者T.Refresh()

        Me.txt担当者T.Focus()

        ' Focus is first placed on the To box, then moved forward to the next tab stop, so a To
        ' pick leaves the 担当者 range.
        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

    End Sub

    '<summary>
    '担当者Fｺﾝﾎﾞﾎﾞｯｸｽ,SelectedIndexChangedイベント
    '</summary>
    '<remarks></remarks>
    Private Sub cbo担当者F_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) _
                                          Handles cbo担当者F.SelectionChangeCommitted

        Debug.Print(Now & Space(1) & "cbo担当者F_SelectionChangeCommitted:")

        Dim drMATCH As DataRow
        ' SelectedIndex is used directly as a row index into gdtbTanto, so the combo items must be
        ' in the same order as the table rows.
        drMATCH = gdtbTanto.Rows(cbo担当者F.SelectedIndex)
        ' The "####0" format gives no padding. For example, CD 7 becomes "7".
        Me.txt担当者F.Text = Format(CInt(drMATCH("CD")), "####0")
        Me.lbl担当者F.Text = fncTanto_Nm_Get(CInt(drMATCH("CD")))

        ' With mintCopyFlag = 1, a From pick also fills To with the same code and name.
        If gudt項目Data(8).mintCopyFlag = 1 Then
            Me.txt担当者T.Text = Me.txt担当者F.Text
            Me.lbl担当者T.Text = Me.lbl担当者F.Text
        End If

    End Sub

    '<summary>
    '担当者Tｺﾝﾎﾞﾎﾞｯｸｽ,SelectedIndexChangedイベント
    '</summary>
    '<remarks></remarks>
    Private Sub cbo担当者T_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) _
                                          Handles cbo担当者T.SelectionChangeCommitted

        Debug.Print(Now & Space(1) & "cbo担当者T_SelectionChangeCommitted:")

        Dim drMATCH As DataRow
        drMATCH = gdtbTanto.Rows(cbo担当者T.SelectedIndex)
        Me.txt担当者T.Text = Format(CInt(drMATCH("CD")), "####0")
        Me.lbl担当者T.Text = fncTanto_Nm_Get(CInt(drMATCH("CD")))

    End Sub

    '<summary>
    '担当者入力を完了する(FromにEnter)
    '</summary>
    '<remarks></remarks>
    Private Sub subTANTO_Get(ByVal blnCheck As Boolean)

        ' The error flag starts True and stays True on every path except one that reaches
        ' subTANTO_OK.
        gblnERR_On = True

        ' When a cancel is pending the code check is skipped, but the CntHP display is still
        ' refreshed and the cancel flag is still cleared below.
        If gblnChk_Cancel = False Then
            Dim lngTanto As Long
            ' The staff code is read from CntHP slot 8, and CntHP slot 9 holds the name shown
            ' beside it.
            lngTanto = CntHP.mcntHP_NAME(8)
            gobjTanto.mintKAISYA = gintIni会社
            gobjTanto.mlngCD = lngTanto
            If gobjTanto.fncTANTO_Check = True Then    '担当者ｺｰﾄﾞﾁｪｯｸがＯＫの場合
                ' blnCheck = False is the startup path, which accepts any registered code without
                ' asking for a password.
                If blnCheck = False Then  '起動時の場合(パスワードチェックしない)
                    Call subTANTO_OK(lngTanto)
                Else
                    '担当者がパスワードレス（0の場合はパスワードの入力は省略）の場合
                    If gobjTanto.mintPassWord = 0 Then
                        Call subTANTO_OK(lngTanto)
                    Else
                        ' The password dialog is modal. Its mintPassWord is then compared
                        ' numerically with the registered one.
                        gobjPassWord.ShowDialog()
                        If gobjTanto.mintPassWord = gobjPassWord.mintPassWord Then
                            Call subTANTO_OK(lngTanto)
                        Else
                            ' On a mismatch, message 32 is shown in a MsgBox whether or not
                            ' FncGET_MSG succeeded, and subHome_Key_Down(0) is called.
                            Call gobjCommDB.FncGET_MSG(32, 0)
                            MsgBox(gobjCommDB.mstrMsg_1)
                            gblnERR_On = True
                            Call subHome_Key_Down(0)

                        End If

                    End If
                End If

            Else
                '担当者がマスタに登録されていない場合、パスワードの入力は省略
                CntHP.mcntHP_NAME(9) = "担当者未登録"
                gblnERR_On = True
                Call subHome_Key_Down(0)
            End If

        End If
        ' The CntHP display is refreshed on every path, so the name written into slot 9 by either
        ' branch appears.
        CntHP.mcntHP_Disp()
        gblnChk_Cancel = False

    End Sub

    '<summary>
    '担当者入力完了処理
    '</summary>
    '<remarks></remarks>
    Private Sub subTANTO_OK(ByVal lngTANTO As Long)

        ' The "#0" format turns 5 into "5" and 0 into "0".
        CntHP.mcntHP_NAME(8) = Format(lngTANTO, "#0")
        CntHP.mcntHP_NAME(9) = gobjTanto.mstrTANTO_Name

        ' The accepted staff code and its level are kept in globals for use outside this handler.
        glngIni担当者 = lngTANTO
        gintIni担当Level = gobjTanto.mintLevel

        gblnERR_On = False
        ' When the 店舗 From box is disabled, focus moves to the next tab stop after it instead.
        If Me.txt店舗F.Enabled = True Then
            Me.txt店舗F.Focus() '店舗ﾃｷｽﾄボックスへ移動
        Else
            Me.SelectNextControl(txt店舗F, True, True, True, True)
        End If
    End Sub

    '<sub>
    '部門Fﾗﾍﾞﾙに値をセット
    '<PARAM name="intCd"></PARAM>
    '</sub>
    '<remarks></remarks>
    Public Function fncBumon_Nm_Get(ByVal intCd As Integer) As String

        Dim objKey(0) As Object
        Dim drMATCH As DataRow
        Dim strName As String = Nothing

        ' The name is looked up only when the 部門 item's mintFlag is 1; otherwise Nothing is
        ' returned. A code that has no row also returns Nothing.
        If gudt項目Data(2).mintFlag = 1 Then   '選択なしを考慮
            objKey(0) = intCd
            ' Rows.Find matches on gdtbBumon's primary key, so that table needs a primary key set.
            drMATCH = gdtbBumon.Rows.Find(objKey)
            If drMATCH Is Nothing Then
                '該当なし
            Else
                strName = drMATCH("NM").ToString
            End If
        End If

        Return strName

    End Function

    '<summary>
    '部門ﾃｷｽﾄボックス,DoubleClickイベント
    '</summary>
    '<remarks></remarks>
    Private Sub txt部門F_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) _
                              Handles txt部門F.DoubleClick

        Debug.Print(Now & Space(1) & "txt部門F_DoubleClick:")

        Call subタグ処理()

    End Sub

    '<summary>
    '部門ﾃｷｽﾄボックス,Leaveイベント
    '</summary>
    '<remarks></remarks>
    Private Sub txt部門F_LostFocus(ByVal sender As Object, ByVal e As EventArgs) _
                        Handles txt部門F.LostFocus

        Debug.Print(Now & Space(1) & "txt部門F_LostFocus:" & gblnChk_Cancel)

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If gblnChk_Cancel = True Or txt部門F.NnsErrValue = True Then

        Else
            ' An empty From takes the default mlngInitFrom. Unlike the To handler, this does not
            ' call Focus.
            If txt部門F.Text = Nothing Then
                Me.txt部門F.Text = gudt項目Data(2).mlngInitFrom
                gblnERR_On = True
            End If

            Me.lbl部門F.Text = fncBumon_Nm_Get(CInt(txt部門F.Text))

            ' gblnFromTo is set by the From KeyDown handlers when Enter is pressed on a nonzero
            ' code. In that case To receives the same code and name.
            If gblnFromTo = True Then
                Me.txt部門T.Text = Me.txt部門F.Text
                Me.lbl部門T.Text = Me.lbl部門F.Text
            End If
        End If

        ' The flag is cleared on every exit, including the skipped path, so one Enter causes at
        ' most one copy.
        gblnFromTo = False
        gblnChk_Cancel = txt部門F.NnsErrValue
    End Sub

    '<summary>
    '部門ﾃｷｽﾄボックス,DoubleClickイベント
    '</summary>
    '<remarks></remarks>
    Private Sub txt部門T_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) _
                              Handles txt部門T.DoubleClick

        Debug.Print(Now & Space(1) & "txt部門T_DoubleClick:")

        Call subタグ処理()

    End Sub

    '<summary>
    '部門ﾃｷｽﾄボックス,Leaveイベント
    '</summary>
    '<remarks></remarks>
    Private Sub txt部門T_LostFocus(ByVal sender As Object, ByVal e As EventArgs) _
                        Handles txt部門T.LostFocus

        Debug.Print(Now & Space(1) & "txt部門T_LostFocus:" & gblnChk_Cancel)

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        If gblnChk_Cancel = True Or txt部門T.NnsErrValue = True Then

        Else
            If txt部門T.Text = Nothing Then
                Me.txt部門T.Text = gudt項目Data(2).mlngInitTo
                Me.txt部門T.Focus()
                gblnERR_On = True
            End If

            ' As in the 担当者 To handler, the codes are compared numerically, and From greater than
            ' To keeps focus on To and shows message 16.
            If CInt(txt部門F.Text) > CInt(txt部門T.Text) Then

                With gobjCommDB
                    If .FncGET_MSG(16, 16) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If

                    CntFP.cntsubFP_Disp(5)
                    Me.txt部門T.Focus()
                    gblnERR_On = True
                End With
            Else
                Me.lbl部門T.Text = fncBumon_Nm_Get(CInt(txt部門T.Text))

                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                gblnERR_On = False
            End If
        End If

        gblnChk_Cancel = txt部門T.NnsErrValue
    End Sub

    '<summary>
    '部門ﾃｷｽﾄボックス,KeyDownイベント
    '</summary>
    '<remarks></remarks>
    Private Sub txt部門F_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
                              Handles txt部門F.KeyDown

        Debug.Print(Now & Space(1) & "txt部門F_KeyDown:")

        ' Uses the same rule as txt担当者F_KeyDown, but for item 2. The flag is consumed by
        ' txt部門F_LostFocus.
        If gudt項目Data(2).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                If Me.txt部門F.Text = Nothing Then

                ElseIf Val(Me.txt部門F.Text) <> 0 Then
                    gblnFromTo = True
                End If
            End If
        End If

    End Sub
    '<summary>
    '部門フィールド,Clickイベント
    '</summary>
    '<remarks></remarks>
    Private Sub lbl部門_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) _
                                          Handles lbl部門.MouseClick

        Debug.Print(Now & Space(1) & "lbl部門_MouseClick:")

        If gudt項目Data(2).mintToTxtFlag = 1 Then
        Else
            Call subタグ処理()
        End If

    End Sub

    '<summary>
    '部門Fｺﾝﾎﾞﾎﾞｯｸｽ,DropDownイベント
    '</summary>
    '<remarks></remarks>
    Private Sub cbo部門F_DropDown(ByVal sender As Object, ByVal e As EventArgs) _
                                          Handles cbo部門F.DropDown

        Debug.Print(Now & Space(1) & "cbo部門F_DropDown:")

        ' Widens the 部門 From combo while its list is open, using the same offsets as the 担当者
        ' combos but item 2's position.
        Me.cbo部門F.SetBounds(gudt項目Data(2).mintPosX + 120, gudt項目Data(2).mintPosY, 146, 20)
        Me.cbo部門F.MaxDropDownItems = 10

    End Sub

    '<summary>
    '部門Fｺﾝﾎﾞﾎﾞｯｸｽ,DropDownClosedイベント
    '</summary>
    '<remarks></remarks>
    Private Sub cbo部門F_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) _
                                          Handles cbo部門F.DropDownClosed

        Debug.Print(Now & Space(1) & "cbo部門F_DropDownClosed:")

        Me.cbo部門F.SetBounds(gudt項目Data(2).mintPosX + 245, gudt項目Data(2).mintPosY, 20, 20)
        Me.cbo部門F.Refresh()

        ' After a From pick, focus goes to the 部門 To text box.
        Me.txt部門T.Focus()
    End Sub

    '<summary>
    '部門Tｺﾝﾎﾞﾎﾞｯｸｽ,DropDownイベント
    '</summary>
    '<remarks></remarks>
    Private Sub cbo部門T_DropDown(ByVal sender As Object, ByVal e As EventArgs) _
                                          Handles cbo部門T.DropDown

        Debug.Print(Now & Space(1) & "cbo部門T_DropDown:")

        Me.cbo部門T.SetBounds(gudt項目Data(2).mintPosX + 288, gudt項目Data(2).mintPosY, 146, 20)
        Me.cbo部門T.MaxDropDownItems = 10

    End Sub

    '<summary>
    '部門Tｺﾝﾎﾞﾎﾞｯｸｽ,DropDownClosedイベント
    '</summary>
    '<remarks></remarks>
    Private Sub cbo部門T_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) _
                                          Handles cbo部門T.DropDownClosed

        Debug.Print(Now & Space(1) & "cbo部門T_DropDownClosed:")

        Me.cbo部門T.SetBounds(gudt項目Data(2).mintPosX + 413, gudt項目Data(2).mintPosY, 20, 20)
        Me.cbo部門T.Refresh()

        ' Focus is placed on the To box, then moved forward to the next tab stop, leaving the 部門
        ' range.
        Me.txt部門T.Focus()

        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

    End Sub

    '<summary>
    '部門Fｺﾝﾎﾞﾎﾞｯｸｽ,SelectedIndexChangedイベント
    '</summary>
    '<remarks></remarks>
    Private Sub cbo部門F_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) _
                                          Handles cbo部門F.SelectionChangeCommitted

        Debug.Print(Now & Space(1) & "cbo部門F_SelectionChangeCommitted:")

        Dim drMATCH As DataRow
        ' The row is chosen by SelectedIndex, so the combo items must match the row order of
        ' gdtbBumon.
        drMATCH = gdtbBumon.Rows(cbo部門F.SelectedIndex)
        Me.txt部門F.Text = Format(CInt(drMATCH("CD")), "####0")
        ' The label name goes through fncBumon_Nm_Get, so it stays Nothing unless item 2's
        ' mintFlag is 1.
        Me.lbl部門F.Text = fncBumon_Nm_Get(CInt(drMATCH("CD")))

        ' With mintCopyFlag = 1, To receives the same code and name as From.
        If gudt項目Data(2).mintCopyFlag = 1 Then
            Me.txt部門T.Text = Me.txt部門F.Text
            Me.lbl部門T.Text = Me.lbl部門F.Text
        End If

    End Sub

    '<summary>
    '部門Tｺﾝﾎﾞﾎﾞｯｸｽ,SelectedIndexChangedイベント
    '</summary>
    '<remarks></remarks>
    Private Sub cbo部門T_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) _
                                          Handles cbo部門T.SelectionChangeCommitted

        Debug.Print(Now & Space(1) & "cbo部門T_SelectionChangeCommitted:")

        Dim drMATCH As DataRow
        drMATCH = gdtbBumon.Rows(cbo部門T.SelectedIndex)
        Me.txt部門T.Text = Format(CInt(drMATCH("CD")), "####0")
        ' Only To is updated here; From is left unchanged.
        Me.lbl部門T.Text = fncBumon_Nm_Get(CInt(drMATCH("CD")))

    End Sub

End Class
