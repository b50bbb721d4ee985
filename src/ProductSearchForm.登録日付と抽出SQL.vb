' Handles the From and To registration-date fields of the product search form and builds that
' form's product search SQL. The From/To combos, the label and a double-click on the To box all
' hand off to subタグ処理. Leaving the To box checks and refills its value and shows or clears a
' message in panel slot 5. The shared flags gblnChk_Cancel, gblnERR_On and gblnFromTo carry state
' between these handlers.
Option Strict Off
Option Explicit On

Imports System.Diagnostics
Imports cntFkeyPanel
Imports NnsTextBox
Imports Oracle.DataAccess.Client
Imports clsCommDB.mclsCommDB
Imports System.Linq

Imports clsTENPO.mclsTENPO
Imports clsTANTO.mclsTANTO
Imports clsSNAME.mclsSNAME
Imports clsBUMON.mclsBUMON
Imports clsSYOHN.mclsSYOHN
Imports clsSIIRE.mclsSIIRE
Imports clsMAKER.mclsMAKER
Imports clsCLASS.mclsCLASS
Imports clsHINBAN.mclsHINBAN

Imports cls共通処理.mcls共通処理

Partial Public Class ProductSearchForm
    Inherits System.Windows.Forms.Form

    '**********************************************************************
    Private Sub txt登録日付T_DoubleClick(sender As Object, e As System.EventArgs) Handles txt登録日付T.DoubleClick
        Debug.Print(Now & Space(1) & "txt登録日付T_DoubleClick:")

        subタグ処理()

    End Sub

    Private Sub txt登録日付T_LostFocus(sender As Object, e As System.EventArgs) Handles txt登録日付T.LostFocus
        Debug.Print(Now & Space(1) & "txt登録日付T_LostFocus:" & gblnChk_Cancel)

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        ' Validation is skipped while a cancel is pending or the control already reports an input
        ' error.
        If gblnChk_Cancel = True Or txt登録日付T.NnsErrValue = True Then
        Else
            If txt登録日付T.Text = vbNullString Then
                ' An empty To is refilled with item 10's initial To value, and that value still
                ' goes through the range check below.
                txt登録日付T.Text = gudt項目Data(10).mlngInitTo
                txt登録日付T.Focus()
                gblnERR_On = True
            End If
            ' Removing the slashes turns each date into a plain digit string, so a From later than
            ' To gives the larger integer.
            If CInt(Replace(txt登録日付F.Text, "/", "")) > CInt(Replace(txt登録日付T.Text, "/", "")) Then
                With gobjCommDB
                    ' The panel message is set only when message 16/16 is found; slot 5 is
                    ' redisplayed either way.
                    If .FncGET_MSG(16, 16) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                End With
                CntFP.cntsubFP_Disp(5)
                txt登録日付T.Focus()
                gblnERR_On = True
            Else
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                gblnERR_On = False
            End If
        End If

        ' Saves the control's error state so the next LostFocus can tell whether to skip
        ' validation.
        gblnChk_Cancel = txt登録日付T.NnsErrValue

    End Sub
    '**********************************************************************
    Private Sub txt登録日付F_KeyDown(sender As Object, e As KeyEventArgs) Handles txt登録日付F.KeyDown
        Debug.Print(Now & Space(1) & "txt登録日付F_KeyDown:")

        If gudt項目Data(10).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                If Me.txt登録日付F.Text = vbNullString Then
                ElseIf Val(Me.txt登録日付F.Text) <> 0 Then
                    gblnFromTo = True
                End If
            End If
        End If

    End Sub

    Private Sub lbl登録日付_MouseClick(sender As Object, e As MouseEventArgs) Handles lbl登録日付.MouseClick
        Debug.Print(Now & Space(1) & "lbl登録日付_MouseClick:")

        ' The label does nothing while item 10's To-text flag is 1.
        If gudt項目Data(10).mintToTxtFlag = 1 Then Exit Sub

        subタグ処理()
    End Sub

    '**********************************************************************
    Private Sub cbo登録日付F_Click(sender As Object, e As EventArgs) Handles cbo登録日付F.Click
        Debug.Print(Now & Space(1) & "cbo登録日付F_Click:")

        ' Sets the From box as the active control before subタグ処理 runs, so that call sees the text
        ' box rather than the combo.
        Me.ActiveControl = Me.txt登録日付F

        subタグ処理()
    End Sub

    Private Sub cbo登録日付T_Click(sender As Object, e As EventArgs) Handles cbo登録日付T.Click
        Debug.Print(Now & Space(1) & "cbo登録日付T_Click:")

        Me.ActiveControl = Me.txt登録日付T

        subタグ処理()
    End Sub

    '******************************************************************************
    ' 機能      : 商品検索SQL生成関数
    '
    ' 返り値    : SQL文
    '
    ' 機能説明  : 商品検索SQL文を作成する
    '******************************************************************************
    Function Fnc商品_MakeSQL() As String
        Dim strSQL As String = vbNullString
        Dim blnFlgMAKER As Boolean

        blnFlgMAKER = False

        'メーカー
        If gudt項目Data(15).mintFlag = 1 Then
            If txtメーカー名称.Text.Trim = vbNullString Then
            Else
                blnFlgMAKER = True
            End If
        End If

        '共通部分
        strSQL = ""
        strSQL = strSQL & "SELECT "
        strSQL = strSQL & "    NVL(A.TENPO ,0 ) AS TENPO "
        strSQL = strSQL & "   ,NVL(A.CD    ,0 ) AS CD "

        ' The MAKER table is added only when the maker-name condition below is also appended,
        ' since both depend on blnFlgMAKER.
        If blnFlgMAKER = True Then
            strSQL = strSQL & "  FROM SYOHN A , MAKER B "
        Else
            strSQL = strSQL & "  FROM SYOHN A "
        End If

        strSQL = strSQL & " WHERE A.KAISYA= " & gintIni会社
        strSQL = strSQL & "   AND A.DELDATE =  0 "

        '共通SQLの設定
        strSQL = strSQL & Fnc商品_Where()

        If blnFlgMAKER = True Then
            strSQL = strSQL & Fncメーカー名称_Where()
        End If

        ' Orders by the first column, TENPO, where NVL has already turned a null into 0.
        strSQL = strSQL & " ORDER BY 1 "

        Fnc商品_MakeSQL = strSQL
    End Function

End Class
