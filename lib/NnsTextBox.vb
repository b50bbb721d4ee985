Namespace NnsTextBox
    '入力テキストボックス (骨組み)
    Public Class NnsTextBox
        Inherits System.Windows.Forms.TextBox

        Public Enum USE_MODE
            半角英数日本語全許可
            全角200変換なし
            日付入力モード
        End Enum
        Public Enum CHAR_MODE
            指定なし
        End Enum

        Public Shared NnsExitCheckSh As Boolean
        Public Property NnsMode As USE_MODE
        Public Property NnsCharMode As CHAR_MODE
        Public Property NnsMinValue As Decimal
        Public Property NnsMaxValue As Decimal
        Public Property NnsDecimal As Integer
        Public Property Nnsﾏｲﾅｽ As Boolean
        Public Property NnsMaxByte As Integer
        Public Property NnsMsg As String
        Public Property NnsExitCheck As Boolean
        Public Property NnsNextFocus As Boolean
        Public Property NnsSelAll As Boolean
        Public Property NnsDefault As String
        Public Property NnsFormat As String
        Public Property NnsOnlyChar As String
        Public Property NnsErrValue As Boolean
    End Class
End Namespace
