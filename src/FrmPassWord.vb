'パスワード入力画面 (骨組み)
Public Class FrmPassWord
    Inherits System.Windows.Forms.Form
    Public mintPassWord As Integer
End Class
