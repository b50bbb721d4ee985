Partial Class ProductSearchForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents cbo部門T As System.Windows.Forms.ComboBox
    Friend WithEvents lbl部門から As System.Windows.Forms.Label
    Friend WithEvents cbo部門F As System.Windows.Forms.ComboBox
    Friend WithEvents txt部門T As NnsTextBox.NnsTextBox
    Friend WithEvents txt部門F As NnsTextBox.NnsTextBox
    Friend WithEvents lbl部門 As System.Windows.Forms.Label
    Friend WithEvents lbl部門F As System.Windows.Forms.Label
    Friend WithEvents lbl部門T As System.Windows.Forms.Label
    Friend WithEvents cboメーカT As System.Windows.Forms.ComboBox
    Friend WithEvents lblメーカから As System.Windows.Forms.Label
    Friend WithEvents cboメーカF As System.Windows.Forms.ComboBox
    Friend WithEvents txtメーカT As NnsTextBox.NnsTextBox
    Friend WithEvents txtメーカF As NnsTextBox.NnsTextBox
    Friend WithEvents lblメーカ As System.Windows.Forms.Label
    Friend WithEvents lblメーカF As System.Windows.Forms.Label
    Friend WithEvents lblメーカT As System.Windows.Forms.Label
    Friend WithEvents cboクラスT As System.Windows.Forms.ComboBox
    Friend WithEvents lblクラスから As System.Windows.Forms.Label
    Friend WithEvents cboクラスF As System.Windows.Forms.ComboBox
    Friend WithEvents txtクラスT As NnsTextBox.NnsTextBox
    Friend WithEvents txtクラスF As NnsTextBox.NnsTextBox
    Friend WithEvents lblクラス As System.Windows.Forms.Label
    Friend WithEvents lblクラスF As System.Windows.Forms.Label
    Friend WithEvents lblクラスT As System.Windows.Forms.Label
    Friend WithEvents lblレポートから As System.Windows.Forms.Label
    Friend WithEvents txtレポートT As NnsTextBox.NnsTextBox
    Friend WithEvents txtレポートF As NnsTextBox.NnsTextBox
    Friend WithEvents lblレポート As System.Windows.Forms.Label
    Friend WithEvents lbl商品から As System.Windows.Forms.Label
    Friend WithEvents txt商品T As NnsTextBox.NnsTextBox
    Friend WithEvents txt商品F As NnsTextBox.NnsTextBox
    Friend WithEvents lbl商品 As System.Windows.Forms.Label
    Friend WithEvents cbo登録日付T As System.Windows.Forms.ComboBox
    Friend WithEvents lbl棚番号から As System.Windows.Forms.Label
    Friend WithEvents txt棚番号T As NnsTextBox.NnsTextBox
    Friend WithEvents txt棚番号F As NnsTextBox.NnsTextBox
    Friend WithEvents lbl棚番号 As System.Windows.Forms.Label
    Friend WithEvents lbl品番から As System.Windows.Forms.Label
    Friend WithEvents cbo品番T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo品番F As System.Windows.Forms.ComboBox
    Friend WithEvents txt品番T As NnsTextBox.NnsTextBox
    Friend WithEvents txt品番F As NnsTextBox.NnsTextBox
    Friend WithEvents lbl品番 As System.Windows.Forms.Label
    Friend WithEvents lbl品番F As System.Windows.Forms.Label
    Friend WithEvents lbl品番T As System.Windows.Forms.Label

End Class
