'画面設定 (骨組み)
Public Class FrmH0561KC_設定
    Inherits System.Windows.Forms.Form
End Class
