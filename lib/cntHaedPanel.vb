Namespace cntHaedPanel
    ''' <summary>
    ''' ヘッダーパネル: 題名、プログラムID、バージョン、店舗・端末・担当者
    ''' </summary>
    Public Class cntHeadPanel
        Inherits System.Windows.Forms.UserControl

        '表示項目 0 題名, 1 プログラムID, 2 バージョン, 3/4 店舗見出し・番号,
        '         5/6 端末見出し・番号, 7/8 担当者見出し・コード, 9 担当者名
        Public mcntHP_NAME(9) As String

        ''' <summary>
        ''' Label i shows mcntHP_NAME(i). The meaning of each index follows the list above
        ''' mcntHP_NAME.
        ''' </summary>
        Private mlblHP(9) As Label

        '---------------------------------------------------------------------------
        ' 機能      : 生成
        '
        ' 機能説明  : 左にプログラムID・バージョン、中央に題名、右に店舗・端末・担当者を置く
        '---------------------------------------------------------------------------
        Public Sub New()
            '項目ごとの位置 (X, Y, 幅)
            Dim intPos(,) As Integer = {{255, 20, 505}, {12, 20, 150}, {12, 50, 150},
                                        {760, 14, 75}, {835, 14, 60}, {760, 40, 75}, {835, 40, 60},
                                        {760, 66, 75}, {835, 66, 60}, {895, 66, 115}}
            Dim i1 As Integer

            BorderStyle = BorderStyle.Fixed3D
            For i1 = 0 To 9
                mlblHP(i1) = New Label
                With mlblHP(i1)
                    ' Row i of intPos gives X, Y and width for label i. For example, label 4
                    ' (store number) sits at (835, 14), 60 wide, right of its heading at 760.
                    .Location = New Point(intPos(i1, 0), intPos(i1, 1))
                    .Size = New Size(intPos(i1, 2), 22)
                    .Font = New Font(Font.FontFamily, 10)
                    .TextAlign = ContentAlignment.MiddleLeft
                End With
                Controls.Add(mlblHP(i1))
            Next i1

            '題名
            With mlblHP(0)
                ' The loop gave label 0 a height of 22. It is enlarged to 50 and given a 20-point
                ' centred font here, so this block must stay after the loop.
                .Size = New Size(505, 50)
                .Font = New Font(Font.FontFamily, 20, FontStyle.Bold)
                .TextAlign = ContentAlignment.MiddleCenter
            End With
        End Sub

        '---------------------------------------------------------------------------
        ' 機能      : 初期化
        '---------------------------------------------------------------------------
        Public Sub mcntHP_Init()
            Dim i1 As Integer

            ' Only the strings are cleared. The labels keep their old text until mcntHP_Disp
            ' copies the empty values across.
            For i1 = 0 To 9
                mcntHP_NAME(i1) = ""
            Next i1
        End Sub

        '---------------------------------------------------------------------------
        ' 機能      : 表示
        '---------------------------------------------------------------------------
        Public Sub mcntHP_Disp()
            Dim i1 As Integer

            ' This copies all ten strings to the labels in one pass. Call it after changing
            ' mcntHP_NAME, because changing the array alone does not update the screen.
            For i1 = 0 To 9
                mlblHP(i1).Text = mcntHP_NAME(i1)
            Next i1
        End Sub

    End Class
End Namespace
