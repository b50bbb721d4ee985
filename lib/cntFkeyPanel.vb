Namespace cntFkeyPanel
    ''' <summary>
    ''' ファンクションキーパネル: メッセージ行と 12 個のキーボタン (Shift 中は 13～24 を表示)
    ''' </summary>
    Public Class cntFkeyPanel
        Inherits System.Windows.Forms.UserControl

#Region "<< 公開項目 >>"
        'キー 0～24 の使用可否・キー名 ("F1")・ボタン名・背景色・文字色
        Public mcntFPintF_FUNC(24) As Boolean
        ''' <summary>
        ''' All five arrays run 0–24 and are indexed by key number. Index 0 is reset by mcntFP_Init
        ''' but is never shown on a button, because the pages use 1–12 and 13–24.
        ''' </summary>
        Public mcntFPstrL_NAME(24) As String
        Public mcntFPstrB_NAME(24) As String
        Public mcntFPcolBColor(24) As Color
        Public mcntFPcolFColor(24) As Color
        'メッセージ行の文字
        Public mcntFPstrMsg As String

        '使用可のキーが押された (e = キー番号 1～24)
        Public Event cntFkey_Down(ByVal e As Integer)
#End Region

        Private mlblMsg As Label
        ''' <summary>
        ''' Index 0 is left empty. Buttons 1–12 are created once in New and reused for both pages.
        ''' </summary>
        Private mbtnFkey(12) As Button
        '表示中のページ (1 = F1～F12, 2 = Shift 中の 13～24)
        Private mintPage As Integer = 1

        '---------------------------------------------------------------------------
        ' 機能      : 生成
        '
        ' 機能説明  : 上にメッセージ行、下に 4 個ずつ 3 組のキーボタンを置く
        '---------------------------------------------------------------------------
        Public Sub New()
            ' One bold 10-point font, based on the control's own font family, is shared by the
            ' message label and all twelve buttons.
            Dim fnt As New Font(Font.FontFamily, 10, FontStyle.Bold)
            Dim i1 As Integer

            mlblMsg = New Label
            With mlblMsg
                .Font = fnt
                .Location = New Point(14, 4)
                .Size = New Size(990, 24)
                .BorderStyle = BorderStyle.Fixed3D
                .BackColor = Color.White
                .TextAlign = ContentAlignment.MiddleLeft
            End With
            Controls.Add(mlblMsg)

            For i1 = 1 To 12
                mbtnFkey(i1) = New Button
                With mbtnFkey(i1)
                    ' Tag holds the button position 1–12. subFkey_Click reads it back, and
                    ' cntFkey_Down_Chk turns it into 13–24 when page 2 is showing.
                    .Tag = i1
                    .Font = fnt
                    .TabStop = False
                    ' Buttons are 80 px apart, with an extra 16 px gap after every fourth button.
                    ' Button 5 lands at x = 14 + 4*80 + 1*16 = 350. Button 12 lands at 14 + 880 +
                    ' 32 = 926, so its right edge (1004) lines up with the message label's (14 +
                    ' 990).
                    .Location = New Point(14 + (i1 - 1) * 80 + ((i1 - 1) \ 4) * 16, 34)
                    .Size = New Size(78, 60)
                End With
                AddHandler mbtnFkey(i1).Click, AddressOf subFkey_Click
                Controls.Add(mbtnFkey(i1))
            Next i1
        End Sub

        '---------------------------------------------------------------------------
        ' 機能      : 初期化
        '
        ' 機能説明  : 全キーを未使用・名称なし・標準色にし、メッセージを消す
        '---------------------------------------------------------------------------
        Public Sub mcntFP_Init()
            Dim i1 As Integer

            ' Only the arrays and the message text are reset. Nothing on screen changes until
            ' cntsubFP_Disp is called with 1, 2 or 5.
            For i1 = 0 To 24
                mcntFPintF_FUNC(i1) = False
                mcntFPstrL_NAME(i1) = ""
                mcntFPstrB_NAME(i1) = ""
                mcntFPcolBColor(i1) = SystemColors.Control
                mcntFPcolFColor(i1) = SystemColors.ControlText
            Next i1
            mcntFPstrMsg = ""
        End Sub

        '---------------------------------------------------------------------------
        ' 機能      : 表示
        '
        ' 機能説明  : 1 = キー 1～12 を表示、2 = キー 13～24 を表示、5 = メッセージを表示
        '---------------------------------------------------------------------------
        Public Sub cntsubFP_Disp(ByVal intMode As Integer)
            Dim i1 As Integer
            Dim intKey As Integer

            Select Case intMode
                Case 1, 2
                    ' The page is remembered here so that cntFkey_Down_Chk can map a button press
                    ' to keys 13–24 while page 2 is showing.
                    mintPage = intMode
                    For i1 = 1 To 12
                        ' On page 2, button 1 maps to key (2 - 1) * 12 + 1 = 13 and button 12 maps
                        ' to key 24. On page 1, the button and key numbers are the same.
                        intKey = (intMode - 1) * 12 + i1
                        With mbtnFkey(i1)
                            .Text = mcntFPstrL_NAME(intKey) & vbCrLf & mcntFPstrB_NAME(intKey)
                            .BackColor = mcntFPcolBColor(intKey)
                            .ForeColor = mcntFPcolFColor(intKey)
                            ' A disabled button cannot be clicked. cntFkey_Down_Chk is public and
                            ' repeats the usable check, so calls that do not come from a button
                            ' are filtered too.
                            .Enabled = mcntFPintF_FUNC(intKey)
                        End With
                    Next i1
                ' Mode 5 updates only the message label. Any other mode number matches no case and
                ' changes nothing.
                Case 5
                    mlblMsg.Text = mcntFPstrMsg
            End Select
        End Sub

        '---------------------------------------------------------------------------
        ' 機能      : キー押下チェック
        '
        ' 機能説明  : 表示中のページのキー番号にし (2 ページ目は +12)、使用可なら
        '             cntFkey_Down を発生させる
        '---------------------------------------------------------------------------
        Public Sub cntFkey_Down_Chk(ByVal intKey As Integer)
            ' Numbers 1–12 are read as a button position on the current page. On page 2, key 3
            ' becomes 15, while 13–24 pass through unchanged. After this shift the number must be
            ' within 0–24, the bounds of the arrays.
            If mintPage = 2 AndAlso intKey <= 12 Then intKey += 12

            If mcntFPintF_FUNC(intKey) Then
                RaiseEvent cntFkey_Down(intKey)
            End If
        End Sub

        '---------------------------------------------------------------------------
        ' 機能      : キーボタンクリック
        '---------------------------------------------------------------------------
        Private Sub subFkey_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Tag holds 1–12, so clicks go through the same page mapping and usable check as any
            ' other caller.
            cntFkey_Down_Chk(CInt(CType(sender, Button).Tag))
        End Sub

    End Class
End Namespace
