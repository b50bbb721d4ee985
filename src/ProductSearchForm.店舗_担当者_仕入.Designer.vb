Partial Class ProductSearchForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents gbx対象範囲 As System.Windows.Forms.GroupBox
    Friend WithEvents rbn商品のみ As System.Windows.Forms.RadioButton
    Friend WithEvents rbn商品売上 As System.Windows.Forms.RadioButton
    Friend WithEvents CntHP As cntHaedPanel.cntHeadPanel
    Friend WithEvents CntFP As cntFkeyPanel.cntFkeyPanel
    Friend WithEvents lblMemo1 As System.Windows.Forms.Label
    Friend WithEvents lbl抽出商品数 As System.Windows.Forms.Label
    Friend WithEvents lbl抽出商品 As System.Windows.Forms.Label
    Friend WithEvents rbn売上のみ As System.Windows.Forms.RadioButton
    Friend WithEvents Tab選択 As System.Windows.Forms.TabControl
    Friend WithEvents Tab商品選択 As System.Windows.Forms.TabPage
    Friend WithEvents Tab売上選択 As System.Windows.Forms.TabPage
    Friend WithEvents lbl担当者から As System.Windows.Forms.Label
    Friend WithEvents lbl店舗から As System.Windows.Forms.Label
    Friend WithEvents cbo担当者T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo担当者F As System.Windows.Forms.ComboBox
    Friend WithEvents cbo店舗T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo店舗F As System.Windows.Forms.ComboBox
    Friend WithEvents txt担当者T As NnsTextBox.NnsTextBox
    Friend WithEvents txt担当者F As NnsTextBox.NnsTextBox
    Friend WithEvents txt店舗T As NnsTextBox.NnsTextBox
    Friend WithEvents txt店舗F As NnsTextBox.NnsTextBox
    Friend WithEvents lbl担当者 As System.Windows.Forms.Label
    Friend WithEvents lbl店舗 As System.Windows.Forms.Label
    Friend WithEvents lbl店舗F As System.Windows.Forms.Label
    Friend WithEvents lbl店舗T As System.Windows.Forms.Label
    Friend WithEvents lbl担当者F As System.Windows.Forms.Label
    Friend WithEvents lbl担当者T As System.Windows.Forms.Label
    Friend WithEvents lbl登録日付から As System.Windows.Forms.Label
    Friend WithEvents cbo登録日付F As System.Windows.Forms.ComboBox
    Friend WithEvents txt登録日付T As NnsTextBox.NnsTextBox
    Friend WithEvents txt登録日付F As NnsTextBox.NnsTextBox
    Friend WithEvents lbl登録日付 As System.Windows.Forms.Label
    Friend WithEvents cbo仕入T As System.Windows.Forms.ComboBox
    Friend WithEvents lbl仕入から As System.Windows.Forms.Label
    Friend WithEvents cbo仕入F As System.Windows.Forms.ComboBox
    Friend WithEvents txt仕入T As NnsTextBox.NnsTextBox
    Friend WithEvents txt仕入F As NnsTextBox.NnsTextBox
    Friend WithEvents lbl仕入 As System.Windows.Forms.Label
    Friend WithEvents lbl仕入F As System.Windows.Forms.Label
    Friend WithEvents lbl仕入T As System.Windows.Forms.Label

End Class
