Partial Class ProductSearchForm
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gbx対象範囲 = New System.Windows.Forms.GroupBox()
        Me.rbn売上のみ = New System.Windows.Forms.RadioButton()
        Me.lbl抽出商品 = New System.Windows.Forms.Label()
        Me.rbn商品のみ = New System.Windows.Forms.RadioButton()
        Me.lbl抽出商品数 = New System.Windows.Forms.Label()
        Me.rbn商品売上 = New System.Windows.Forms.RadioButton()
        Me.CntHP = New cntHaedPanel.cntHeadPanel()
        Me.CntFP = New cntFkeyPanel.cntFkeyPanel()
        Me.lblMemo1 = New System.Windows.Forms.Label()
        Me.Tab選択 = New System.Windows.Forms.TabControl()
        Me.Tab商品選択 = New System.Windows.Forms.TabPage()
        Me.cbo発注タイプT = New System.Windows.Forms.ComboBox()
        Me.cbo発注タイプF = New System.Windows.Forms.ComboBox()
        Me.lbl発注タイプF = New System.Windows.Forms.Label()
        Me.lbl発注タイプT = New System.Windows.Forms.Label()
        Me.lbl発注タイプから = New System.Windows.Forms.Label()
        Me.txt発注タイプT = New NnsTextBox.NnsTextBox()
        Me.txt発注タイプF = New NnsTextBox.NnsTextBox()
        Me.lbl発注タイプ = New System.Windows.Forms.Label()
        Me.cbo免税区分T = New System.Windows.Forms.ComboBox()
        Me.cbo免税区分F = New System.Windows.Forms.ComboBox()
        Me.lbl免税区分F = New System.Windows.Forms.Label()
        Me.lbl免税区分T = New System.Windows.Forms.Label()
        Me.lbl免税区分から = New System.Windows.Forms.Label()
        Me.txt免税区分T = New NnsTextBox.NnsTextBox()
        Me.txt免税区分F = New NnsTextBox.NnsTextBox()
        Me.lbl免税区分 = New System.Windows.Forms.Label()
        Me.lblサイズ名称から = New System.Windows.Forms.Label()
        Me.txtサイズ名称T = New NnsTextBox.NnsTextBox()
        Me.txtサイズ名称F = New NnsTextBox.NnsTextBox()
        Me.lblサイズ名称 = New System.Windows.Forms.Label()
        Me.lblカラー名称から = New System.Windows.Forms.Label()
        Me.txtカラー名称T = New NnsTextBox.NnsTextBox()
        Me.txtカラー名称F = New NnsTextBox.NnsTextBox()
        Me.lblカラー名称 = New System.Windows.Forms.Label()
        Me.lbl季節から = New System.Windows.Forms.Label()
        Me.cbo季節T = New System.Windows.Forms.ComboBox()
        Me.cbo季節F = New System.Windows.Forms.ComboBox()
        Me.txt季節T = New NnsTextBox.NnsTextBox()
        Me.txt季節F = New NnsTextBox.NnsTextBox()
        Me.lbl季節 = New System.Windows.Forms.Label()
        Me.lbl季節F = New System.Windows.Forms.Label()
        Me.lbl季節T = New System.Windows.Forms.Label()
        Me.lbl速報在庫から = New System.Windows.Forms.Label()
        Me.txt速報在庫T = New NnsTextBox.NnsTextBox()
        Me.txt速報在庫F = New NnsTextBox.NnsTextBox()
        Me.lbl速報在庫 = New System.Windows.Forms.Label()
        Me.txtメーカー名称 = New NnsTextBox.NnsTextBox()
        Me.lblメーカー名称 = New System.Windows.Forms.Label()
        Me.lbl商品F = New System.Windows.Forms.Label()
        Me.lbl商品T = New System.Windows.Forms.Label()
        Me.lblサイズから = New System.Windows.Forms.Label()
        Me.cboサイズT = New System.Windows.Forms.ComboBox()
        Me.cboサイズF = New System.Windows.Forms.ComboBox()
        Me.txtサイズT = New NnsTextBox.NnsTextBox()
        Me.txtサイズF = New NnsTextBox.NnsTextBox()
        Me.lblサイズ = New System.Windows.Forms.Label()
        Me.lblサイズF = New System.Windows.Forms.Label()
        Me.lblサイズT = New System.Windows.Forms.Label()
        Me.lblカラーから = New System.Windows.Forms.Label()
        Me.cboカラーT = New System.Windows.Forms.ComboBox()
        Me.cboカラーF = New System.Windows.Forms.ComboBox()
        Me.txtカラーT = New NnsTextBox.NnsTextBox()
        Me.txtカラーF = New NnsTextBox.NnsTextBox()
        Me.lblカラー = New System.Windows.Forms.Label()
        Me.lblカラーF = New System.Windows.Forms.Label()
        Me.lblカラーT = New System.Windows.Forms.Label()
        Me.lbl品番から = New System.Windows.Forms.Label()
        Me.cbo品番T = New System.Windows.Forms.ComboBox()
        Me.cbo品番F = New System.Windows.Forms.ComboBox()
        Me.txt品番T = New NnsTextBox.NnsTextBox()
        Me.txt品番F = New NnsTextBox.NnsTextBox()
        Me.lbl品番 = New System.Windows.Forms.Label()
        Me.lbl品番F = New System.Windows.Forms.Label()
        Me.lbl品番T = New System.Windows.Forms.Label()
        Me.cbo最終売上T = New System.Windows.Forms.ComboBox()
        Me.lbl最終売上から = New System.Windows.Forms.Label()
        Me.cbo最終売上F = New System.Windows.Forms.ComboBox()
        Me.txt最終売上T = New NnsTextBox.NnsTextBox()
        Me.txt最終売上F = New NnsTextBox.NnsTextBox()
        Me.lbl最終売上 = New System.Windows.Forms.Label()
        Me.lbl棚番号から = New System.Windows.Forms.Label()
        Me.txt棚番号T = New NnsTextBox.NnsTextBox()
        Me.txt棚番号F = New NnsTextBox.NnsTextBox()
        Me.lbl棚番号 = New System.Windows.Forms.Label()
        Me.cbo登録日付T = New System.Windows.Forms.ComboBox()
        Me.lbl商品から = New System.Windows.Forms.Label()
        Me.txt商品T = New NnsTextBox.NnsTextBox()
        Me.txt商品F = New NnsTextBox.NnsTextBox()
        Me.lbl商品 = New System.Windows.Forms.Label()
        Me.lblレポートから = New System.Windows.Forms.Label()
        Me.txtレポートT = New NnsTextBox.NnsTextBox()
        Me.txtレポートF = New NnsTextBox.NnsTextBox()
        Me.lblレポート = New System.Windows.Forms.Label()
        Me.cboクラスT = New System.Windows.Forms.ComboBox()
        Me.lblクラスから = New System.Windows.Forms.Label()
        Me.cboクラスF = New System.Windows.Forms.ComboBox()
        Me.txtクラスT = New NnsTextBox.NnsTextBox()
        Me.txtクラスF = New NnsTextBox.NnsTextBox()
        Me.lblクラス = New System.Windows.Forms.Label()
        Me.lblクラスF = New System.Windows.Forms.Label()
        Me.lblクラスT = New System.Windows.Forms.Label()
        Me.cboメーカT = New System.Windows.Forms.ComboBox()
        Me.lblメーカから = New System.Windows.Forms.Label()
        Me.cboメーカF = New System.Windows.Forms.ComboBox()
        Me.txtメーカT = New NnsTextBox.NnsTextBox()
        Me.txtメーカF = New NnsTextBox.NnsTextBox()
        Me.lblメーカ = New System.Windows.Forms.Label()
        Me.lblメーカF = New System.Windows.Forms.Label()
        Me.lblメーカT = New System.Windows.Forms.Label()
        Me.cbo仕入T = New System.Windows.Forms.ComboBox()
        Me.lbl仕入から = New System.Windows.Forms.Label()
        Me.cbo仕入F = New System.Windows.Forms.ComboBox()
        Me.txt仕入T = New NnsTextBox.NnsTextBox()
        Me.txt仕入F = New NnsTextBox.NnsTextBox()
        Me.lbl仕入 = New System.Windows.Forms.Label()
        Me.lbl仕入F = New System.Windows.Forms.Label()
        Me.lbl仕入T = New System.Windows.Forms.Label()
        Me.cbo部門T = New System.Windows.Forms.ComboBox()
        Me.lbl部門から = New System.Windows.Forms.Label()
        Me.cbo部門F = New System.Windows.Forms.ComboBox()
        Me.txt部門T = New NnsTextBox.NnsTextBox()
        Me.txt部門F = New NnsTextBox.NnsTextBox()
        Me.lbl部門 = New System.Windows.Forms.Label()
        Me.lbl部門F = New System.Windows.Forms.Label()
        Me.lbl部門T = New System.Windows.Forms.Label()
        Me.lbl登録日付から = New System.Windows.Forms.Label()
        Me.cbo登録日付F = New System.Windows.Forms.ComboBox()
        Me.txt登録日付T = New NnsTextBox.NnsTextBox()
        Me.txt登録日付F = New NnsTextBox.NnsTextBox()
        Me.lbl登録日付 = New System.Windows.Forms.Label()
        Me.lbl担当者から = New System.Windows.Forms.Label()
        Me.lbl店舗から = New System.Windows.Forms.Label()
        Me.cbo担当者T = New System.Windows.Forms.ComboBox()
        Me.cbo担当者F = New System.Windows.Forms.ComboBox()
        Me.cbo店舗T = New System.Windows.Forms.ComboBox()
        Me.cbo店舗F = New System.Windows.Forms.ComboBox()
        Me.txt担当者T = New NnsTextBox.NnsTextBox()
        Me.txt担当者F = New NnsTextBox.NnsTextBox()
        Me.txt店舗T = New NnsTextBox.NnsTextBox()
        Me.txt店舗F = New NnsTextBox.NnsTextBox()
        Me.lbl担当者 = New System.Windows.Forms.Label()
        Me.lbl店舗 = New System.Windows.Forms.Label()
        Me.lbl店舗F = New System.Windows.Forms.Label()
        Me.lbl店舗T = New System.Windows.Forms.Label()
        Me.lbl担当者F = New System.Windows.Forms.Label()
        Me.lbl担当者T = New System.Windows.Forms.Label()
        Me.Tab売上選択 = New System.Windows.Forms.TabPage()
        Me.gbx対象範囲.SuspendLayout()
        Me.Tab選択.SuspendLayout()
        Me.Tab商品選択.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbx対象範囲
        '
        Me.gbx対象範囲.BackColor = System.Drawing.Color.Transparent
        Me.gbx対象範囲.Controls.Add(Me.rbn売上のみ)
        Me.gbx対象範囲.Controls.Add(Me.lbl抽出商品)
        Me.gbx対象範囲.Controls.Add(Me.rbn商品のみ)
        Me.gbx対象範囲.Controls.Add(Me.lbl抽出商品数)
        Me.gbx対象範囲.Controls.Add(Me.rbn商品売上)
        Me.gbx対象範囲.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gbx対象範囲.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbx対象範囲.Location = New System.Drawing.Point(20, 104)
        Me.gbx対象範囲.Name = "gbx対象範囲"
        Me.gbx対象範囲.Size = New System.Drawing.Size(963, 48)
        Me.gbx対象範囲.TabIndex = 2
        Me.gbx対象範囲.TabStop = False
        Me.gbx対象範囲.Text = "対象範囲"
        Me.gbx対象範囲.Visible = False
        '
        'rbn売上のみ
        '
        Me.rbn売上のみ.AutoSize = True
        Me.rbn売上のみ.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbn売上のみ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbn売上のみ.Location = New System.Drawing.Point(504, 20)
        Me.rbn売上のみ.Name = "rbn売上のみ"
        Me.rbn売上のみ.Size = New System.Drawing.Size(136, 19)
        Me.rbn売上のみ.TabIndex = 161
        Me.rbn売上のみ.Text = "売上のみ 対象"
        Me.rbn売上のみ.UseVisualStyleBackColor = True
        Me.rbn売上のみ.Visible = False
        '
        'lbl抽出商品
        '
        Me.lbl抽出商品.BackColor = System.Drawing.Color.Transparent
        Me.lbl抽出商品.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl抽出商品.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl抽出商品.ForeColor = System.Drawing.Color.Red
        Me.lbl抽出商品.Location = New System.Drawing.Point(888, 16)
        Me.lbl抽出商品.Name = "lbl抽出商品"
        Me.lbl抽出商品.Size = New System.Drawing.Size(68, 28)
        Me.lbl抽出商品.TabIndex = 160
        Me.lbl抽出商品.Text = "0"
        Me.lbl抽出商品.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rbn商品のみ
        '
        Me.rbn商品のみ.AutoSize = True
        Me.rbn商品のみ.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbn商品のみ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbn商品のみ.Location = New System.Drawing.Point(176, 20)
        Me.rbn商品のみ.Name = "rbn商品のみ"
        Me.rbn商品のみ.Size = New System.Drawing.Size(136, 19)
        Me.rbn商品のみ.TabIndex = 2
        Me.rbn商品のみ.Text = "商品のみ 対象"
        Me.rbn商品のみ.UseVisualStyleBackColor = True
        '
        'lbl抽出商品数
        '
        Me.lbl抽出商品数.BackColor = System.Drawing.Color.Transparent
        Me.lbl抽出商品数.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl抽出商品数.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl抽出商品数.ForeColor = System.Drawing.Color.Red
        Me.lbl抽出商品数.Location = New System.Drawing.Point(775, 16)
        Me.lbl抽出商品数.Name = "lbl抽出商品数"
        Me.lbl抽出商品数.Size = New System.Drawing.Size(114, 28)
        Me.lbl抽出商品数.TabIndex = 159
        Me.lbl抽出商品数.Text = "抽出商品数："
        Me.lbl抽出商品数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rbn商品売上
        '
        Me.rbn商品売上.AutoSize = True
        Me.rbn商品売上.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbn商品売上.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbn商品売上.Location = New System.Drawing.Point(314, 21)
        Me.rbn商品売上.Name = "rbn商品売上"
        Me.rbn商品売上.Size = New System.Drawing.Size(170, 19)
        Me.rbn商品売上.TabIndex = 2
        Me.rbn商品売上.Text = "商品・売上 全対象"
        Me.rbn商品売上.UseVisualStyleBackColor = True
        Me.rbn商品売上.Visible = False
        '
        'CntHP
        '
        Me.CntHP.Location = New System.Drawing.Point(0, 0)
        Me.CntHP.Name = "CntHP"
        Me.CntHP.Size = New System.Drawing.Size(1015, 100)
        Me.CntHP.TabIndex = 0
        Me.CntHP.TabStop = False
        '
        'CntFP
        '
        Me.CntFP.Location = New System.Drawing.Point(0, 613)
        Me.CntFP.Name = "CntFP"
        Me.CntFP.Size = New System.Drawing.Size(1015, 100)
        Me.CntFP.TabIndex = 0
        '
        'lblMemo1
        '
        Me.lblMemo1.BackColor = System.Drawing.Color.Transparent
        Me.lblMemo1.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMemo1.ForeColor = System.Drawing.Color.Blue
        Me.lblMemo1.Location = New System.Drawing.Point(0, 590)
        Me.lblMemo1.Name = "lblMemo1"
        Me.lblMemo1.Size = New System.Drawing.Size(1012, 21)
        Me.lblMemo1.TabIndex = 158
        Me.lblMemo1.Text = "店舗コードを入力してください　１－９９９"
        Me.lblMemo1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Tab選択
        '
        Me.Tab選択.Controls.Add(Me.Tab商品選択)
        Me.Tab選択.Controls.Add(Me.Tab売上選択)
        Me.Tab選択.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Tab選択.ItemSize = New System.Drawing.Size(490, 30)
        Me.Tab選択.Location = New System.Drawing.Point(20, 156)
        Me.Tab選択.Name = "Tab選択"
        Me.Tab選択.SelectedIndex = 0
        Me.Tab選択.Size = New System.Drawing.Size(984, 432)
        Me.Tab選択.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Tab選択.TabIndex = 100
        Me.Tab選択.Tag = "100"
        '
        'Tab商品選択
        '
        Me.Tab商品選択.BackColor = System.Drawing.Color.LightGray
        Me.Tab商品選択.Controls.Add(Me.cbo発注タイプT)
        Me.Tab商品選択.Controls.Add(Me.cbo発注タイプF)
        Me.Tab商品選択.Controls.Add(Me.lbl発注タイプF)
        Me.Tab商品選択.Controls.Add(Me.lbl発注タイプT)
        Me.Tab商品選択.Controls.Add(Me.lbl発注タイプから)
        Me.Tab商品選択.Controls.Add(Me.txt発注タイプT)
        Me.Tab商品選択.Controls.Add(Me.txt発注タイプF)
        Me.Tab商品選択.Controls.Add(Me.lbl発注タイプ)
        Me.Tab商品選択.Controls.Add(Me.cbo免税区分T)
        Me.Tab商品選択.Controls.Add(Me.cbo免税区分F)
        Me.Tab商品選択.Controls.Add(Me.lbl免税区分F)
        Me.Tab商品選択.Controls.Add(Me.lbl免税区分T)
        Me.Tab商品選択.Controls.Add(Me.lbl免税区分から)
        Me.Tab商品選択.Controls.Add(Me.txt免税区分T)
        Me.Tab商品選択.Controls.Add(Me.txt免税区分F)
        Me.Tab商品選択.Controls.Add(Me.lbl免税区分)
        Me.Tab商品選択.Controls.Add(Me.lblサイズ名称から)
        Me.Tab商品選択.Controls.Add(Me.txtサイズ名称T)
        Me.Tab商品選択.Controls.Add(Me.txtサイズ名称F)
        Me.Tab商品選択.Controls.Add(Me.lblサイズ名称)
        Me.Tab商品選択.Controls.Add(Me.lblカラー名称から)
        Me.Tab商品選択.Controls.Add(Me.txtカラー名称T)
        Me.Tab商品選択.Controls.Add(Me.txtカラー名称F)
        Me.Tab商品選択.Controls.Add(Me.lblカラー名称)
        Me.Tab商品選択.Controls.Add(Me.lbl季節から)
        Me.Tab商品選択.Controls.Add(Me.cbo季節T)
        Me.Tab商品選択.Controls.Add(Me.cbo季節F)
        Me.Tab商品選択.Controls.Add(Me.txt季節T)
        Me.Tab商品選択.Controls.Add(Me.txt季節F)
        Me.Tab商品選択.Controls.Add(Me.lbl季節)
        Me.Tab商品選択.Controls.Add(Me.lbl季節F)
        Me.Tab商品選択.Controls.Add(Me.lbl季節T)
        Me.Tab商品選択.Controls.Add(Me.lbl速報在庫から)
        Me.Tab商品選択.Controls.Add(Me.txt速報在庫T)
        Me.Tab商品選択.Controls.Add(Me.txt速報在庫F)
        Me.Tab商品選択.Controls.Add(Me.lbl速報在庫)
        Me.Tab商品選択.Controls.Add(Me.txtメーカー名称)
        Me.Tab商品選択.Controls.Add(Me.lblメーカー名称)
        Me.Tab商品選択.Controls.Add(Me.lbl商品F)
        Me.Tab商品選択.Controls.Add(Me.lbl商品T)
        Me.Tab商品選択.Controls.Add(Me.lblサイズから)
        Me.Tab商品選択.Controls.Add(Me.cboサイズT)
        Me.Tab商品選択.Controls.Add(Me.cboサイズF)
        Me.Tab商品選択.Controls.Add(Me.txtサイズT)
        Me.Tab商品選択.Controls.Add(Me.txtサイズF)
        Me.Tab商品選択.Controls.Add(Me.lblサイズ)
        Me.Tab商品選択.Controls.Add(Me.lblサイズF)
        Me.Tab商品選択.Controls.Add(Me.lblサイズT)
        Me.Tab商品選択.Controls.Add(Me.lblカラーから)
        Me.Tab商品選択.Controls.Add(Me.cboカラーT)
        Me.Tab商品選択.Controls.Add(Me.cboカラーF)
        Me.Tab商品選択.Controls.Add(Me.txtカラーT)
        Me.Tab商品選択.Controls.Add(Me.txtカラーF)
        Me.Tab商品選択.Controls.Add(Me.lblカラー)
        Me.Tab商品選択.Controls.Add(Me.lblカラーF)
        Me.Tab商品選択.Controls.Add(Me.lblカラーT)
        Me.Tab商品選択.Controls.Add(Me.lbl品番から)
        Me.Tab商品選択.Controls.Add(Me.cbo品番T)
        Me.Tab商品選択.Controls.Add(Me.cbo品番F)
        Me.Tab商品選択.Controls.Add(Me.txt品番T)
        Me.Tab商品選択.Controls.Add(Me.txt品番F)
        Me.Tab商品選択.Controls.Add(Me.lbl品番)
        Me.Tab商品選択.Controls.Add(Me.lbl品番F)
        Me.Tab商品選択.Controls.Add(Me.lbl品番T)
        Me.Tab商品選択.Controls.Add(Me.cbo最終売上T)
        Me.Tab商品選択.Controls.Add(Me.lbl最終売上から)
        Me.Tab商品選択.Controls.Add(Me.cbo最終売上F)
        Me.Tab商品選択.Controls.Add(Me.txt最終売上T)
        Me.Tab商品選択.Controls.Add(Me.txt最終売上F)
        Me.Tab商品選択.Controls.Add(Me.lbl最終売上)
        Me.Tab商品選択.Controls.Add(Me.lbl棚番号から)
        Me.Tab商品選択.Controls.Add(Me.txt棚番号T)
        Me.Tab商品選択.Controls.Add(Me.txt棚番号F)
        Me.Tab商品選択.Controls.Add(Me.lbl棚番号)
        Me.Tab商品選択.Controls.Add(Me.cbo登録日付T)
        Me.Tab商品選択.Controls.Add(Me.lbl商品から)
        Me.Tab商品選択.Controls.Add(Me.txt商品T)
        Me.Tab商品選択.Controls.Add(Me.txt商品F)
        Me.Tab商品選択.Controls.Add(Me.lbl商品)
        Me.Tab商品選択.Controls.Add(Me.lblレポートから)
        Me.Tab商品選択.Controls.Add(Me.txtレポートT)
        Me.Tab商品選択.Controls.Add(Me.txtレポートF)
        Me.Tab商品選択.Controls.Add(Me.lblレポート)
        Me.Tab商品選択.Controls.Add(Me.cboクラスT)
        Me.Tab商品選択.Controls.Add(Me.lblクラスから)
        Me.Tab商品選択.Controls.Add(Me.cboクラスF)
        Me.Tab商品選択.Controls.Add(Me.txtクラスT)
        Me.Tab商品選択.Controls.Add(Me.txtクラスF)
        Me.Tab商品選択.Controls.Add(Me.lblクラス)
        Me.Tab商品選択.Controls.Add(Me.lblクラスF)
        Me.Tab商品選択.Controls.Add(Me.lblクラスT)
        Me.Tab商品選択.Controls.Add(Me.cboメーカT)
        Me.Tab商品選択.Controls.Add(Me.lblメーカから)
        Me.Tab商品選択.Controls.Add(Me.cboメーカF)
        Me.Tab商品選択.Controls.Add(Me.txtメーカT)
        Me.Tab商品選択.Controls.Add(Me.txtメーカF)
        Me.Tab商品選択.Controls.Add(Me.lblメーカ)
        Me.Tab商品選択.Controls.Add(Me.lblメーカF)
        Me.Tab商品選択.Controls.Add(Me.lblメーカT)
        Me.Tab商品選択.Controls.Add(Me.cbo仕入T)
        Me.Tab商品選択.Controls.Add(Me.lbl仕入から)
        Me.Tab商品選択.Controls.Add(Me.cbo仕入F)
        Me.Tab商品選択.Controls.Add(Me.txt仕入T)
        Me.Tab商品選択.Controls.Add(Me.txt仕入F)
        Me.Tab商品選択.Controls.Add(Me.lbl仕入)
        Me.Tab商品選択.Controls.Add(Me.lbl仕入F)
        Me.Tab商品選択.Controls.Add(Me.lbl仕入T)
        Me.Tab商品選択.Controls.Add(Me.cbo部門T)
        Me.Tab商品選択.Controls.Add(Me.lbl部門から)
        Me.Tab商品選択.Controls.Add(Me.cbo部門F)
        Me.Tab商品選択.Controls.Add(Me.txt部門T)
        Me.Tab商品選択.Controls.Add(Me.txt部門F)
        Me.Tab商品選択.Controls.Add(Me.lbl部門)
        Me.Tab商品選択.Controls.Add(Me.lbl部門F)
        Me.Tab商品選択.Controls.Add(Me.lbl部門T)
        Me.Tab商品選択.Controls.Add(Me.lbl登録日付から)
        Me.Tab商品選択.Controls.Add(Me.cbo登録日付F)
        Me.Tab商品選択.Controls.Add(Me.txt登録日付T)
        Me.Tab商品選択.Controls.Add(Me.txt登録日付F)
        Me.Tab商品選択.Controls.Add(Me.lbl登録日付)
        Me.Tab商品選択.Controls.Add(Me.lbl担当者から)
        Me.Tab商品選択.Controls.Add(Me.lbl店舗から)
        Me.Tab商品選択.Controls.Add(Me.cbo担当者T)
        Me.Tab商品選択.Controls.Add(Me.cbo担当者F)
        Me.Tab商品選択.Controls.Add(Me.cbo店舗T)
        Me.Tab商品選択.Controls.Add(Me.cbo店舗F)
        Me.Tab商品選択.Controls.Add(Me.txt担当者T)
        Me.Tab商品選択.Controls.Add(Me.txt担当者F)
        Me.Tab商品選択.Controls.Add(Me.txt店舗T)
        Me.Tab商品選択.Controls.Add(Me.txt店舗F)
        Me.Tab商品選択.Controls.Add(Me.lbl担当者)
        Me.Tab商品選択.Controls.Add(Me.lbl店舗)
        Me.Tab商品選択.Controls.Add(Me.lbl店舗F)
        Me.Tab商品選択.Controls.Add(Me.lbl店舗T)
        Me.Tab商品選択.Controls.Add(Me.lbl担当者F)
        Me.Tab商品選択.Controls.Add(Me.lbl担当者T)
        Me.Tab商品選択.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Tab商品選択.Location = New System.Drawing.Point(4, 34)
        Me.Tab商品選択.Name = "Tab商品選択"
        Me.Tab商品選択.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab商品選択.Size = New System.Drawing.Size(976, 394)
        Me.Tab商品選択.TabIndex = 0
        Me.Tab商品選択.Text = "商品選択"
        Me.Tab商品選択.UseVisualStyleBackColor = True
        '
        'cbo発注タイプT
        '
        Me.cbo発注タイプT.FormattingEnabled = True
        Me.cbo発注タイプT.Location = New System.Drawing.Point(449, 315)
        Me.cbo発注タイプT.Name = "cbo発注タイプT"
        Me.cbo発注タイプT.Size = New System.Drawing.Size(20, 20)
        Me.cbo発注タイプT.TabIndex = 421
        Me.cbo発注タイプT.TabStop = False
        Me.cbo発注タイプT.Tag = "6"
        Me.cbo発注タイプT.Visible = False
        '
        'cbo発注タイプF
        '
        Me.cbo発注タイプF.FormattingEnabled = True
        Me.cbo発注タイプF.Location = New System.Drawing.Point(281, 315)
        Me.cbo発注タイプF.Name = "cbo発注タイプF"
        Me.cbo発注タイプF.Size = New System.Drawing.Size(20, 20)
        Me.cbo発注タイプF.TabIndex = 420
        Me.cbo発注タイプF.TabStop = False
        Me.cbo発注タイプF.Tag = "5"
        Me.cbo発注タイプF.Visible = False
        '
        'lbl発注タイプF
        '
        Me.lbl発注タイプF.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl発注タイプF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl発注タイプF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl発注タイプF.ForeColor = System.Drawing.Color.Blue
        Me.lbl発注タイプF.Location = New System.Drawing.Point(156, 335)
        Me.lbl発注タイプF.Name = "lbl発注タイプF"
        Me.lbl発注タイプF.Size = New System.Drawing.Size(145, 16)
        Me.lbl発注タイプF.TabIndex = 418
        Me.lbl発注タイプF.Text = "クラス名"
        Me.lbl発注タイプF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl発注タイプF.Visible = False
        '
        'lbl発注タイプT
        '
        Me.lbl発注タイプT.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl発注タイプT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl発注タイプT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl発注タイプT.ForeColor = System.Drawing.Color.Blue
        Me.lbl発注タイプT.Location = New System.Drawing.Point(324, 335)
        Me.lbl発注タイプT.Name = "lbl発注タイプT"
        Me.lbl発注タイプT.Size = New System.Drawing.Size(145, 16)
        Me.lbl発注タイプT.TabIndex = 419
        Me.lbl発注タイプT.Text = "クラス名"
        Me.lbl発注タイプT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl発注タイプT.Visible = False
        '
        'lbl発注タイプから
        '
        Me.lbl発注タイプから.BackColor = System.Drawing.Color.Transparent
        Me.lbl発注タイプから.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl発注タイプから.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl発注タイプから.ForeColor = System.Drawing.Color.Black
        Me.lbl発注タイプから.Location = New System.Drawing.Point(301, 315)
        Me.lbl発注タイプから.Name = "lbl発注タイプから"
        Me.lbl発注タイプから.Size = New System.Drawing.Size(22, 20)
        Me.lbl発注タイプから.TabIndex = 417
        Me.lbl発注タイプから.Text = "～"
        Me.lbl発注タイプから.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl発注タイプから.Visible = False
        '
        'txt発注タイプT
        '
        Me.txt発注タイプT.BackColor = System.Drawing.SystemColors.Window
        Me.txt発注タイプT.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt発注タイプT.Location = New System.Drawing.Point(324, 315)
        Me.txt発注タイプT.MaxLength = 5
        Me.txt発注タイプT.Name = "txt発注タイプT"
        Me.txt発注タイプT.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txt発注タイプT.NnsDecimal = 0
        Me.txt発注タイプT.NnsDefault = ""
        Me.txt発注タイプT.NnsErrValue = False
        Me.txt発注タイプT.NnsExitCheck = True
        Me.txt発注タイプT.NnsFormat = ""
        Me.txt発注タイプT.NnsMaxByte = 5
        Me.txt発注タイプT.NnsMaxValue = New Decimal(New Integer() {1316134911, 2328, 0, 0})
        Me.txt発注タイプT.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt発注タイプT.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.半角英数日本語全許可
        Me.txt発注タイプT.NnsMsg = "設定数値エラー"
        Me.txt発注タイプT.NnsNextFocus = True
        Me.txt発注タイプT.NnsOnlyChar = ""
        Me.txt発注タイプT.NnsSelAll = True
        Me.txt発注タイプT.Nnsﾏｲﾅｽ = False
        Me.txt発注タイプT.Size = New System.Drawing.Size(125, 20)
        Me.txt発注タイプT.TabIndex = 416
        Me.txt発注タイプT.Tag = "14"
        Me.txt発注タイプT.Text = "99999"
        Me.txt発注タイプT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt発注タイプT.Visible = False
        '
        'txt発注タイプF
        '
        Me.txt発注タイプF.BackColor = System.Drawing.SystemColors.Window
        Me.txt発注タイプF.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt発注タイプF.Location = New System.Drawing.Point(156, 315)
        Me.txt発注タイプF.MaxLength = 5
        Me.txt発注タイプF.Name = "txt発注タイプF"
        Me.txt発注タイプF.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txt発注タイプF.NnsDecimal = 0
        Me.txt発注タイプF.NnsDefault = ""
        Me.txt発注タイプF.NnsErrValue = False
        Me.txt発注タイプF.NnsExitCheck = True
        Me.txt発注タイプF.NnsFormat = ""
        Me.txt発注タイプF.NnsMaxByte = 5
        Me.txt発注タイプF.NnsMaxValue = New Decimal(New Integer() {1316134911, 2328, 0, 0})
        Me.txt発注タイプF.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt発注タイプF.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.半角英数日本語全許可
        Me.txt発注タイプF.NnsMsg = "設定数値エラー"
        Me.txt発注タイプF.NnsNextFocus = True
        Me.txt発注タイプF.NnsOnlyChar = ""
        Me.txt発注タイプF.NnsSelAll = True
        Me.txt発注タイプF.Nnsﾏｲﾅｽ = False
        Me.txt発注タイプF.Size = New System.Drawing.Size(125, 20)
        Me.txt発注タイプF.TabIndex = 415
        Me.txt発注タイプF.Tag = "13"
        Me.txt発注タイプF.Text = "99999"
        Me.txt発注タイプF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt発注タイプF.Visible = False
        '
        'lbl発注タイプ
        '
        Me.lbl発注タイプ.BackColor = System.Drawing.Color.Transparent
        Me.lbl発注タイプ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl発注タイプ.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl発注タイプ.ForeColor = System.Drawing.Color.Black
        Me.lbl発注タイプ.Location = New System.Drawing.Point(36, 315)
        Me.lbl発注タイプ.Name = "lbl発注タイプ"
        Me.lbl発注タイプ.Size = New System.Drawing.Size(118, 20)
        Me.lbl発注タイプ.TabIndex = 414
        Me.lbl発注タイプ.Text = "発注タイプ："
        Me.lbl発注タイプ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl発注タイプ.Visible = False
        '
        'cbo免税区分T
        '
        Me.cbo免税区分T.FormattingEnabled = True
        Me.cbo免税区分T.Location = New System.Drawing.Point(920, 354)
        Me.cbo免税区分T.Name = "cbo免税区分T"
        Me.cbo免税区分T.Size = New System.Drawing.Size(20, 20)
        Me.cbo免税区分T.TabIndex = 413
        Me.cbo免税区分T.TabStop = False
        Me.cbo免税区分T.Tag = "6"
        Me.cbo免税区分T.Visible = False
        '
        'cbo免税区分F
        '
        Me.cbo免税区分F.FormattingEnabled = True
        Me.cbo免税区分F.Location = New System.Drawing.Point(752, 354)
        Me.cbo免税区分F.Name = "cbo免税区分F"
        Me.cbo免税区分F.Size = New System.Drawing.Size(20, 20)
        Me.cbo免税区分F.TabIndex = 412
        Me.cbo免税区分F.TabStop = False
        Me.cbo免税区分F.Tag = "5"
        Me.cbo免税区分F.Visible = False
        '
        'lbl免税区分F
        '
        Me.lbl免税区分F.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl免税区分F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl免税区分F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl免税区分F.ForeColor = System.Drawing.Color.Blue
        Me.lbl免税区分F.Location = New System.Drawing.Point(627, 374)
        Me.lbl免税区分F.Name = "lbl免税区分F"
        Me.lbl免税区分F.Size = New System.Drawing.Size(145, 16)
        Me.lbl免税区分F.TabIndex = 410
        Me.lbl免税区分F.Text = "クラス名"
        Me.lbl免税区分F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl免税区分F.Visible = False
        '
        'lbl免税区分T
        '
        Me.lbl免税区分T.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl免税区分T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl免税区分T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl免税区分T.ForeColor = System.Drawing.Color.Blue
        Me.lbl免税区分T.Location = New System.Drawing.Point(795, 374)
        Me.lbl免税区分T.Name = "lbl免税区分T"
        Me.lbl免税区分T.Size = New System.Drawing.Size(145, 16)
        Me.lbl免税区分T.TabIndex = 411
        Me.lbl免税区分T.Text = "クラス名"
        Me.lbl免税区分T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl免税区分T.Visible = False
        '
        'lbl免税区分から
        '
        Me.lbl免税区分から.BackColor = System.Drawing.Color.Transparent
        Me.lbl免税区分から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl免税区分から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl免税区分から.ForeColor = System.Drawing.Color.Black
        Me.lbl免税区分から.Location = New System.Drawing.Point(772, 354)
        Me.lbl免税区分から.Name = "lbl免税区分から"
        Me.lbl免税区分から.Size = New System.Drawing.Size(22, 20)
        Me.lbl免税区分から.TabIndex = 409
        Me.lbl免税区分から.Text = "～"
        Me.lbl免税区分から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl免税区分から.Visible = False
        '
        'txt免税区分T
        '
        Me.txt免税区分T.BackColor = System.Drawing.SystemColors.Window
        Me.txt免税区分T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt免税区分T.Location = New System.Drawing.Point(795, 354)
        Me.txt免税区分T.MaxLength = 5
        Me.txt免税区分T.Name = "txt免税区分T"
        Me.txt免税区分T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txt免税区分T.NnsDecimal = 0
        Me.txt免税区分T.NnsDefault = ""
        Me.txt免税区分T.NnsErrValue = False
        Me.txt免税区分T.NnsExitCheck = True
        Me.txt免税区分T.NnsFormat = ""
        Me.txt免税区分T.NnsMaxByte = 5
        Me.txt免税区分T.NnsMaxValue = New Decimal(New Integer() {1316134911, 2328, 0, 0})
        Me.txt免税区分T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt免税区分T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.半角英数日本語全許可
        Me.txt免税区分T.NnsMsg = "設定数値エラー"
        Me.txt免税区分T.NnsNextFocus = True
        Me.txt免税区分T.NnsOnlyChar = ""
        Me.txt免税区分T.NnsSelAll = True
        Me.txt免税区分T.Nnsﾏｲﾅｽ = False
        Me.txt免税区分T.Size = New System.Drawing.Size(125, 20)
        Me.txt免税区分T.TabIndex = 408
        Me.txt免税区分T.Tag = "14"
        Me.txt免税区分T.Text = "99999"
        Me.txt免税区分T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt免税区分T.Visible = False
        '
        'txt免税区分F
        '
        Me.txt免税区分F.BackColor = System.Drawing.SystemColors.Window
        Me.txt免税区分F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt免税区分F.Location = New System.Drawing.Point(627, 354)
        Me.txt免税区分F.MaxLength = 5
        Me.txt免税区分F.Name = "txt免税区分F"
        Me.txt免税区分F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txt免税区分F.NnsDecimal = 0
        Me.txt免税区分F.NnsDefault = ""
        Me.txt免税区分F.NnsErrValue = False
        Me.txt免税区分F.NnsExitCheck = True
        Me.txt免税区分F.NnsFormat = ""
        Me.txt免税区分F.NnsMaxByte = 5
        Me.txt免税区分F.NnsMaxValue = New Decimal(New Integer() {1316134911, 2328, 0, 0})
        Me.txt免税区分F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt免税区分F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.半角英数日本語全許可
        Me.txt免税区分F.NnsMsg = "設定数値エラー"
        Me.txt免税区分F.NnsNextFocus = True
        Me.txt免税区分F.NnsOnlyChar = ""
        Me.txt免税区分F.NnsSelAll = True
        Me.txt免税区分F.Nnsﾏｲﾅｽ = False
        Me.txt免税区分F.Size = New System.Drawing.Size(125, 20)
        Me.txt免税区分F.TabIndex = 407
        Me.txt免税区分F.Tag = "13"
        Me.txt免税区分F.Text = "99999"
        Me.txt免税区分F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt免税区分F.Visible = False
        '
        'lbl免税区分
        '
        Me.lbl免税区分.BackColor = System.Drawing.Color.Transparent
        Me.lbl免税区分.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl免税区分.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl免税区分.ForeColor = System.Drawing.Color.Black
        Me.lbl免税区分.Location = New System.Drawing.Point(507, 354)
        Me.lbl免税区分.Name = "lbl免税区分"
        Me.lbl免税区分.Size = New System.Drawing.Size(118, 20)
        Me.lbl免税区分.TabIndex = 406
        Me.lbl免税区分.Text = "免税区分："
        Me.lbl免税区分.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl免税区分.Visible = False
        '
        'lblサイズ名称から
        '
        Me.lblサイズ名称から.BackColor = System.Drawing.Color.Transparent
        Me.lblサイズ名称から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblサイズ名称から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblサイズ名称から.ForeColor = System.Drawing.Color.Black
        Me.lblサイズ名称から.Location = New System.Drawing.Point(772, 333)
        Me.lblサイズ名称から.Name = "lblサイズ名称から"
        Me.lblサイズ名称から.Size = New System.Drawing.Size(22, 20)
        Me.lblサイズ名称から.TabIndex = 405
        Me.lblサイズ名称から.Text = "～"
        Me.lblサイズ名称から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblサイズ名称から.Visible = False
        '
        'txtサイズ名称T
        '
        Me.txtサイズ名称T.BackColor = System.Drawing.SystemColors.Window
        Me.txtサイズ名称T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtサイズ名称T.Location = New System.Drawing.Point(795, 333)
        Me.txtサイズ名称T.MaxLength = 10
        Me.txtサイズ名称T.Name = "txtサイズ名称T"
        Me.txtサイズ名称T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txtサイズ名称T.NnsDecimal = 0
        Me.txtサイズ名称T.NnsDefault = ""
        Me.txtサイズ名称T.NnsErrValue = False
        Me.txtサイズ名称T.NnsExitCheck = True
        Me.txtサイズ名称T.NnsFormat = ""
        Me.txtサイズ名称T.NnsMaxByte = 10
        Me.txtサイズ名称T.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtサイズ名称T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtサイズ名称T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.全角200変換なし
        Me.txtサイズ名称T.NnsMsg = "設定文字エラー"
        Me.txtサイズ名称T.NnsNextFocus = True
        Me.txtサイズ名称T.NnsOnlyChar = ""
        Me.txtサイズ名称T.NnsSelAll = True
        Me.txtサイズ名称T.Nnsﾏｲﾅｽ = False
        Me.txtサイズ名称T.Size = New System.Drawing.Size(125, 20)
        Me.txtサイズ名称T.TabIndex = 404
        Me.txtサイズ名称T.Tag = "38"
        Me.txtサイズ名称T.Text = "zzzzzzzzzz"
        Me.txtサイズ名称T.Visible = False
        '
        'txtサイズ名称F
        '
        Me.txtサイズ名称F.BackColor = System.Drawing.SystemColors.Window
        Me.txtサイズ名称F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtサイズ名称F.Location = New System.Drawing.Point(627, 333)
        Me.txtサイズ名称F.MaxLength = 10
        Me.txtサイズ名称F.Name = "txtサイズ名称F"
        Me.txtサイズ名称F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txtサイズ名称F.NnsDecimal = 0
        Me.txtサイズ名称F.NnsDefault = ""
        Me.txtサイズ名称F.NnsErrValue = False
        Me.txtサイズ名称F.NnsExitCheck = True
        Me.txtサイズ名称F.NnsFormat = ""
        Me.txtサイズ名称F.NnsMaxByte = 10
        Me.txtサイズ名称F.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtサイズ名称F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtサイズ名称F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.全角200変換なし
        Me.txtサイズ名称F.NnsMsg = "設定文字エラー"
        Me.txtサイズ名称F.NnsNextFocus = True
        Me.txtサイズ名称F.NnsOnlyChar = ""
        Me.txtサイズ名称F.NnsSelAll = True
        Me.txtサイズ名称F.Nnsﾏｲﾅｽ = False
        Me.txtサイズ名称F.Size = New System.Drawing.Size(125, 20)
        Me.txtサイズ名称F.TabIndex = 403
        Me.txtサイズ名称F.Tag = "37"
        Me.txtサイズ名称F.Text = " "
        Me.txtサイズ名称F.Visible = False
        '
        'lblサイズ名称
        '
        Me.lblサイズ名称.BackColor = System.Drawing.Color.Transparent
        Me.lblサイズ名称.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblサイズ名称.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblサイズ名称.ForeColor = System.Drawing.Color.Black
        Me.lblサイズ名称.Location = New System.Drawing.Point(507, 333)
        Me.lblサイズ名称.Name = "lblサイズ名称"
        Me.lblサイズ名称.Size = New System.Drawing.Size(118, 20)
        Me.lblサイズ名称.TabIndex = 402
        Me.lblサイズ名称.Text = "サイズ名称："
        Me.lblサイズ名称.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblサイズ名称.Visible = False
        '
        'lblカラー名称から
        '
        Me.lblカラー名称から.BackColor = System.Drawing.Color.Transparent
        Me.lblカラー名称から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblカラー名称から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblカラー名称から.ForeColor = System.Drawing.Color.Black
        Me.lblカラー名称から.Location = New System.Drawing.Point(772, 310)
        Me.lblカラー名称から.Name = "lblカラー名称から"
        Me.lblカラー名称から.Size = New System.Drawing.Size(22, 20)
        Me.lblカラー名称から.TabIndex = 401
        Me.lblカラー名称から.Text = "～"
        Me.lblカラー名称から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblカラー名称から.Visible = False
        '
        'txtカラー名称T
        '
        Me.txtカラー名称T.BackColor = System.Drawing.SystemColors.Window
        Me.txtカラー名称T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtカラー名称T.Location = New System.Drawing.Point(795, 310)
        Me.txtカラー名称T.MaxLength = 10
        Me.txtカラー名称T.Name = "txtカラー名称T"
        Me.txtカラー名称T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txtカラー名称T.NnsDecimal = 0
        Me.txtカラー名称T.NnsDefault = ""
        Me.txtカラー名称T.NnsErrValue = False
        Me.txtカラー名称T.NnsExitCheck = True
        Me.txtカラー名称T.NnsFormat = ""
        Me.txtカラー名称T.NnsMaxByte = 10
        Me.txtカラー名称T.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtカラー名称T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtカラー名称T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.全角200変換なし
        Me.txtカラー名称T.NnsMsg = "設定文字エラー"
        Me.txtカラー名称T.NnsNextFocus = True
        Me.txtカラー名称T.NnsOnlyChar = ""
        Me.txtカラー名称T.NnsSelAll = True
        Me.txtカラー名称T.Nnsﾏｲﾅｽ = False
        Me.txtカラー名称T.Size = New System.Drawing.Size(125, 20)
        Me.txtカラー名称T.TabIndex = 400
        Me.txtカラー名称T.Tag = "36"
        Me.txtカラー名称T.Text = "zzzzzzzzzz"
        Me.txtカラー名称T.Visible = False
        '
        'txtカラー名称F
        '
        Me.txtカラー名称F.BackColor = System.Drawing.SystemColors.Window
        Me.txtカラー名称F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtカラー名称F.Location = New System.Drawing.Point(627, 310)
        Me.txtカラー名称F.MaxLength = 10
        Me.txtカラー名称F.Name = "txtカラー名称F"
        Me.txtカラー名称F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txtカラー名称F.NnsDecimal = 0
        Me.txtカラー名称F.NnsDefault = ""
        Me.txtカラー名称F.NnsErrValue = False
        Me.txtカラー名称F.NnsExitCheck = True
        Me.txtカラー名称F.NnsFormat = ""
        Me.txtカラー名称F.NnsMaxByte = 10
        Me.txtカラー名称F.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtカラー名称F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtカラー名称F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.全角200変換なし
        Me.txtカラー名称F.NnsMsg = "設定文字エラー"
        Me.txtカラー名称F.NnsNextFocus = True
        Me.txtカラー名称F.NnsOnlyChar = ""
        Me.txtカラー名称F.NnsSelAll = True
        Me.txtカラー名称F.Nnsﾏｲﾅｽ = False
        Me.txtカラー名称F.Size = New System.Drawing.Size(125, 20)
        Me.txtカラー名称F.TabIndex = 399
        Me.txtカラー名称F.Tag = "35"
        Me.txtカラー名称F.Text = " "
        Me.txtカラー名称F.Visible = False
        '
        'lblカラー名称
        '
        Me.lblカラー名称.BackColor = System.Drawing.Color.Transparent
        Me.lblカラー名称.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblカラー名称.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblカラー名称.ForeColor = System.Drawing.Color.Black
        Me.lblカラー名称.Location = New System.Drawing.Point(507, 310)
        Me.lblカラー名称.Name = "lblカラー名称"
        Me.lblカラー名称.Size = New System.Drawing.Size(118, 20)
        Me.lblカラー名称.TabIndex = 398
        Me.lblカラー名称.Text = "カラー名称："
        Me.lblカラー名称.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblカラー名称.Visible = False
        '
        'lbl季節から
        '
        Me.lbl季節から.BackColor = System.Drawing.Color.Transparent
        Me.lbl季節から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl季節から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl季節から.ForeColor = System.Drawing.Color.Black
        Me.lbl季節から.Location = New System.Drawing.Point(772, 271)
        Me.lbl季節から.Name = "lbl季節から"
        Me.lbl季節から.Size = New System.Drawing.Size(22, 20)
        Me.lbl季節から.TabIndex = 395
        Me.lbl季節から.Text = "～"
        Me.lbl季節から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl季節から.Visible = False
        '
        'cbo季節T
        '
        Me.cbo季節T.FormattingEnabled = True
        Me.cbo季節T.Location = New System.Drawing.Point(920, 284)
        Me.cbo季節T.Name = "cbo季節T"
        Me.cbo季節T.Size = New System.Drawing.Size(20, 20)
        Me.cbo季節T.TabIndex = 390
        Me.cbo季節T.TabStop = False
        Me.cbo季節T.Tag = "6"
        Me.cbo季節T.Visible = False
        '
        'cbo季節F
        '
        Me.cbo季節F.FormattingEnabled = True
        Me.cbo季節F.Location = New System.Drawing.Point(752, 271)
        Me.cbo季節F.Name = "cbo季節F"
        Me.cbo季節F.Size = New System.Drawing.Size(20, 20)
        Me.cbo季節F.TabIndex = 391
        Me.cbo季節F.TabStop = False
        Me.cbo季節F.Tag = "5"
        Me.cbo季節F.Visible = False
        '
        'txt季節T
        '
        Me.txt季節T.BackColor = System.Drawing.SystemColors.Window
        Me.txt季節T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt季節T.Location = New System.Drawing.Point(795, 271)
        Me.txt季節T.MaxLength = 5
        Me.txt季節T.Name = "txt季節T"
        Me.txt季節T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txt季節T.NnsDecimal = 0
        Me.txt季節T.NnsDefault = ""
        Me.txt季節T.NnsErrValue = False
        Me.txt季節T.NnsExitCheck = True
        Me.txt季節T.NnsFormat = ""
        Me.txt季節T.NnsMaxByte = 5
        Me.txt季節T.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txt季節T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt季節T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.半角英数日本語全許可
        Me.txt季節T.NnsMsg = "設定数値エラー"
        Me.txt季節T.NnsNextFocus = True
        Me.txt季節T.NnsOnlyChar = ""
        Me.txt季節T.NnsSelAll = True
        Me.txt季節T.Nnsﾏｲﾅｽ = False
        Me.txt季節T.Size = New System.Drawing.Size(125, 20)
        Me.txt季節T.TabIndex = 394
        Me.txt季節T.Tag = "34"
        Me.txt季節T.Text = "99999"
        Me.txt季節T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt季節T.Visible = False
        '
        'txt季節F
        '
        Me.txt季節F.BackColor = System.Drawing.SystemColors.Window
        Me.txt季節F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt季節F.Location = New System.Drawing.Point(627, 271)
        Me.txt季節F.MaxLength = 5
        Me.txt季節F.Name = "txt季節F"
        Me.txt季節F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txt季節F.NnsDecimal = 0
        Me.txt季節F.NnsDefault = ""
        Me.txt季節F.NnsErrValue = False
        Me.txt季節F.NnsExitCheck = True
        Me.txt季節F.NnsFormat = ""
        Me.txt季節F.NnsMaxByte = 5
        Me.txt季節F.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txt季節F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt季節F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.半角英数日本語全許可
        Me.txt季節F.NnsMsg = "設定数値エラー"
        Me.txt季節F.NnsNextFocus = True
        Me.txt季節F.NnsOnlyChar = ""
        Me.txt季節F.NnsSelAll = True
        Me.txt季節F.Nnsﾏｲﾅｽ = False
        Me.txt季節F.Size = New System.Drawing.Size(125, 20)
        Me.txt季節F.TabIndex = 393
        Me.txt季節F.Tag = "33"
        Me.txt季節F.Text = "99999"
        Me.txt季節F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt季節F.Visible = False
        '
        'lbl季節
        '
        Me.lbl季節.BackColor = System.Drawing.Color.Transparent
        Me.lbl季節.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl季節.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl季節.ForeColor = System.Drawing.Color.Black
        Me.lbl季節.Location = New System.Drawing.Point(507, 271)
        Me.lbl季節.Name = "lbl季節"
        Me.lbl季節.Size = New System.Drawing.Size(118, 20)
        Me.lbl季節.TabIndex = 392
        Me.lbl季節.Text = "季節："
        Me.lbl季節.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl季節.Visible = False
        '
        'lbl季節F
        '
        Me.lbl季節F.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl季節F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl季節F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl季節F.ForeColor = System.Drawing.Color.Blue
        Me.lbl季節F.Location = New System.Drawing.Point(627, 292)
        Me.lbl季節F.Name = "lbl季節F"
        Me.lbl季節F.Size = New System.Drawing.Size(145, 16)
        Me.lbl季節F.TabIndex = 396
        Me.lbl季節F.Text = "サイズ名"
        Me.lbl季節F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl季節F.Visible = False
        '
        'lbl季節T
        '
        Me.lbl季節T.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl季節T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl季節T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl季節T.ForeColor = System.Drawing.Color.Blue
        Me.lbl季節T.Location = New System.Drawing.Point(795, 292)
        Me.lbl季節T.Name = "lbl季節T"
        Me.lbl季節T.Size = New System.Drawing.Size(145, 16)
        Me.lbl季節T.TabIndex = 397
        Me.lbl季節T.Text = "サイズ名"
        Me.lbl季節T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl季節T.Visible = False
        '
        'lbl速報在庫から
        '
        Me.lbl速報在庫から.BackColor = System.Drawing.Color.Transparent
        Me.lbl速報在庫から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl速報在庫から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl速報在庫から.ForeColor = System.Drawing.Color.Black
        Me.lbl速報在庫から.Location = New System.Drawing.Point(301, 293)
        Me.lbl速報在庫から.Name = "lbl速報在庫から"
        Me.lbl速報在庫から.Size = New System.Drawing.Size(22, 20)
        Me.lbl速報在庫から.TabIndex = 389
        Me.lbl速報在庫から.Text = "～"
        Me.lbl速報在庫から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl速報在庫から.Visible = False
        '
        'txt速報在庫T
        '
        Me.txt速報在庫T.BackColor = System.Drawing.SystemColors.Window
        Me.txt速報在庫T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt速報在庫T.Location = New System.Drawing.Point(324, 293)
        Me.txt速報在庫T.MaxLength = 4
        Me.txt速報在庫T.Name = "txt速報在庫T"
        Me.txt速報在庫T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txt速報在庫T.NnsDecimal = 0
        Me.txt速報在庫T.NnsDefault = ""
        Me.txt速報在庫T.NnsErrValue = False
        Me.txt速報在庫T.NnsExitCheck = True
        Me.txt速報在庫T.NnsFormat = ""
        Me.txt速報在庫T.NnsMaxByte = 4
        Me.txt速報在庫T.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txt速報在庫T.NnsMinValue = New Decimal(New Integer() {9999, 0, 0, -2147483648})
        Me.txt速報在庫T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.半角英数日本語全許可
        Me.txt速報在庫T.NnsMsg = "設定数値エラー"
        Me.txt速報在庫T.NnsNextFocus = True
        Me.txt速報在庫T.NnsOnlyChar = ""
        Me.txt速報在庫T.NnsSelAll = True
        Me.txt速報在庫T.Nnsﾏｲﾅｽ = True
        Me.txt速報在庫T.Size = New System.Drawing.Size(125, 20)
        Me.txt速報在庫T.TabIndex = 388
        Me.txt速報在庫T.Tag = "32"
        Me.txt速報在庫T.Text = "99999"
        Me.txt速報在庫T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt速報在庫T.Visible = False
        '
        'txt速報在庫F
        '
        Me.txt速報在庫F.BackColor = System.Drawing.SystemColors.Window
        Me.txt速報在庫F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt速報在庫F.Location = New System.Drawing.Point(156, 293)
        Me.txt速報在庫F.MaxLength = 4
        Me.txt速報在庫F.Name = "txt速報在庫F"
        Me.txt速報在庫F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txt速報在庫F.NnsDecimal = 0
        Me.txt速報在庫F.NnsDefault = ""
        Me.txt速報在庫F.NnsErrValue = False
        Me.txt速報在庫F.NnsExitCheck = True
        Me.txt速報在庫F.NnsFormat = ""
        Me.txt速報在庫F.NnsMaxByte = 4
        Me.txt速報在庫F.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txt速報在庫F.NnsMinValue = New Decimal(New Integer() {9999, 0, 0, -2147483648})
        Me.txt速報在庫F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.半角英数日本語全許可
        Me.txt速報在庫F.NnsMsg = "設定数値エラー"
        Me.txt速報在庫F.NnsNextFocus = True
        Me.txt速報在庫F.NnsOnlyChar = ""
        Me.txt速報在庫F.NnsSelAll = True
        Me.txt速報在庫F.Nnsﾏｲﾅｽ = True
        Me.txt速報在庫F.Size = New System.Drawing.Size(125, 20)
        Me.txt速報在庫F.TabIndex = 387
        Me.txt速報在庫F.Tag = "31"
        Me.txt速報在庫F.Text = "99999"
        Me.txt速報在庫F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt速報在庫F.Visible = False
        '
        'lbl速報在庫
        '
        Me.lbl速報在庫.BackColor = System.Drawing.Color.Transparent
        Me.lbl速報在庫.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl速報在庫.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl速報在庫.ForeColor = System.Drawing.Color.Black
        Me.lbl速報在庫.Location = New System.Drawing.Point(36, 293)
        Me.lbl速報在庫.Name = "lbl速報在庫"
        Me.lbl速報在庫.Size = New System.Drawing.Size(118, 20)
        Me.lbl速報在庫.TabIndex = 386
        Me.lbl速報在庫.Text = "速報在庫："
        Me.lbl速報在庫.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl速報在庫.Visible = False
        '
        'txtメーカー名称
        '
        Me.txtメーカー名称.BackColor = System.Drawing.SystemColors.Window
        Me.txtメーカー名称.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtメーカー名称.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtメーカー名称.Location = New System.Drawing.Point(156, 271)
        Me.txtメーカー名称.MaxLength = 20
        Me.txtメーカー名称.Name = "txtメーカー名称"
        Me.txtメーカー名称.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txtメーカー名称.NnsDecimal = 0
        Me.txtメーカー名称.NnsDefault = ""
        Me.txtメーカー名称.NnsErrValue = False
        Me.txtメーカー名称.NnsExitCheck = False
        Me.txtメーカー名称.NnsFormat = ""
        Me.txtメーカー名称.NnsMaxByte = 20
        Me.txtメーカー名称.NnsMaxValue = New Decimal(New Integer() {1874919423, 2328306, 0, 0})
        Me.txtメーカー名称.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtメーカー名称.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.全角200変換なし
        Me.txtメーカー名称.NnsMsg = ""
        Me.txtメーカー名称.NnsNextFocus = True
        Me.txtメーカー名称.NnsOnlyChar = ""
        Me.txtメーカー名称.NnsSelAll = True
        Me.txtメーカー名称.Nnsﾏｲﾅｽ = False
        Me.txtメーカー名称.Size = New System.Drawing.Size(144, 20)
        Me.txtメーカー名称.TabIndex = 385
        Me.txtメーカー名称.Tag = "29"
        Me.txtメーカー名称.Text = "12345678901234567890"
        Me.txtメーカー名称.Visible = False
        '
        'lblメーカー名称
        '
        Me.lblメーカー名称.BackColor = System.Drawing.Color.Transparent
        Me.lblメーカー名称.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblメーカー名称.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblメーカー名称.ForeColor = System.Drawing.Color.Black
        Me.lblメーカー名称.Location = New System.Drawing.Point(36, 271)
        Me.lblメーカー名称.Name = "lblメーカー名称"
        Me.lblメーカー名称.Size = New System.Drawing.Size(118, 20)
        Me.lblメーカー名称.TabIndex = 384
        Me.lblメーカー名称.Text = "メーカー名称："
        Me.lblメーカー名称.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblメーカー名称.Visible = False
        '
        'lbl商品F
        '
        Me.lbl商品F.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl商品F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl商品F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl商品F.ForeColor = System.Drawing.Color.Blue
        Me.lbl商品F.Location = New System.Drawing.Point(156, 254)
        Me.lbl商品F.Name = "lbl商品F"
        Me.lbl商品F.Size = New System.Drawing.Size(145, 16)
        Me.lbl商品F.TabIndex = 382
        Me.lbl商品F.Text = "クラス名"
        Me.lbl商品F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl商品F.Visible = False
        '
        'lbl商品T
        '
        Me.lbl商品T.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl商品T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl商品T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl商品T.ForeColor = System.Drawing.Color.Blue
        Me.lbl商品T.Location = New System.Drawing.Point(324, 254)
        Me.lbl商品T.Name = "lbl商品T"
        Me.lbl商品T.Size = New System.Drawing.Size(145, 16)
        Me.lbl商品T.TabIndex = 383
        Me.lbl商品T.Text = "クラス名"
        Me.lbl商品T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl商品T.Visible = False
        '
        'lblサイズから
        '
        Me.lblサイズから.BackColor = System.Drawing.Color.Transparent
        Me.lblサイズから.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblサイズから.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblサイズから.ForeColor = System.Drawing.Color.Black
        Me.lblサイズから.Location = New System.Drawing.Point(772, 231)
        Me.lblサイズから.Name = "lblサイズから"
        Me.lblサイズから.Size = New System.Drawing.Size(22, 20)
        Me.lblサイズから.TabIndex = 379
        Me.lblサイズから.Text = "～"
        Me.lblサイズから.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblサイズから.Visible = False
        '
        'cboサイズT
        '
        Me.cboサイズT.FormattingEnabled = True
        Me.cboサイズT.Location = New System.Drawing.Point(920, 244)
        Me.cboサイズT.Name = "cboサイズT"
        Me.cboサイズT.Size = New System.Drawing.Size(20, 20)
        Me.cboサイズT.TabIndex = 374
        Me.cboサイズT.TabStop = False
        Me.cboサイズT.Tag = "6"
        Me.cboサイズT.Visible = False
        '
        'cboサイズF
        '
        Me.cboサイズF.FormattingEnabled = True
        Me.cboサイズF.Location = New System.Drawing.Point(752, 231)
        Me.cboサイズF.Name = "cboサイズF"
        Me.cboサイズF.Size = New System.Drawing.Size(20, 20)
        Me.cboサイズF.TabIndex = 375
        Me.cboサイズF.TabStop = False
        Me.cboサイズF.Tag = "5"
        Me.cboサイズF.Visible = False
        '
        'txtサイズT
        '
        Me.txtサイズT.BackColor = System.Drawing.SystemColors.Window
        Me.txtサイズT.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtサイズT.Location = New System.Drawing.Point(795, 231)
        Me.txtサイズT.MaxLength = 5
        Me.txtサイズT.Name = "txtサイズT"
        Me.txtサイズT.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txtサイズT.NnsDecimal = 0
        Me.txtサイズT.NnsDefault = ""
        Me.txtサイズT.NnsErrValue = False
        Me.txtサイズT.NnsExitCheck = True
        Me.txtサイズT.NnsFormat = ""
        Me.txtサイズT.NnsMaxByte = 5
        Me.txtサイズT.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtサイズT.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtサイズT.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.半角英数日本語全許可
        Me.txtサイズT.NnsMsg = "設定数値エラー"
        Me.txtサイズT.NnsNextFocus = True
        Me.txtサイズT.NnsOnlyChar = ""
        Me.txtサイズT.NnsSelAll = True
        Me.txtサイズT.Nnsﾏｲﾅｽ = False
        Me.txtサイズT.Size = New System.Drawing.Size(125, 20)
        Me.txtサイズT.TabIndex = 378
        Me.txtサイズT.Tag = "28"
        Me.txtサイズT.Text = "99999"
        Me.txtサイズT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtサイズT.Visible = False
        '
        'txtサイズF
        '
        Me.txtサイズF.BackColor = System.Drawing.SystemColors.Window
        Me.txtサイズF.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtサイズF.Location = New System.Drawing.Point(627, 231)
        Me.txtサイズF.MaxLength = 5
        Me.txtサイズF.Name = "txtサイズF"
        Me.txtサイズF.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txtサイズF.NnsDecimal = 0
        Me.txtサイズF.NnsDefault = ""
        Me.txtサイズF.NnsErrValue = False
        Me.txtサイズF.NnsExitCheck = True
        Me.txtサイズF.NnsFormat = ""
        Me.txtサイズF.NnsMaxByte = 5
        Me.txtサイズF.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtサイズF.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtサイズF.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.半角英数日本語全許可
        Me.txtサイズF.NnsMsg = "設定数値エラー"
        Me.txtサイズF.NnsNextFocus = True
        Me.txtサイズF.NnsOnlyChar = ""
        Me.txtサイズF.NnsSelAll = True
        Me.txtサイズF.Nnsﾏｲﾅｽ = False
        Me.txtサイズF.Size = New System.Drawing.Size(125, 20)
        Me.txtサイズF.TabIndex = 377
        Me.txtサイズF.Tag = "27"
        Me.txtサイズF.Text = "99999"
        Me.txtサイズF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtサイズF.Visible = False
        '
        'lblサイズ
        '
        Me.lblサイズ.BackColor = System.Drawing.Color.Transparent
        Me.lblサイズ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblサイズ.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblサイズ.ForeColor = System.Drawing.Color.Black
        Me.lblサイズ.Location = New System.Drawing.Point(507, 231)
        Me.lblサイズ.Name = "lblサイズ"
        Me.lblサイズ.Size = New System.Drawing.Size(118, 20)
        Me.lblサイズ.TabIndex = 376
        Me.lblサイズ.Text = "サイズ："
        Me.lblサイズ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblサイズ.Visible = False
        '
        'lblサイズF
        '
        Me.lblサイズF.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lblサイズF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblサイズF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblサイズF.ForeColor = System.Drawing.Color.Blue
        Me.lblサイズF.Location = New System.Drawing.Point(627, 252)
        Me.lblサイズF.Name = "lblサイズF"
        Me.lblサイズF.Size = New System.Drawing.Size(145, 16)
        Me.lblサイズF.TabIndex = 380
        Me.lblサイズF.Text = "サイズ名"
        Me.lblサイズF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblサイズF.Visible = False
        '
        'lblサイズT
        '
        Me.lblサイズT.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lblサイズT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblサイズT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblサイズT.ForeColor = System.Drawing.Color.Blue
        Me.lblサイズT.Location = New System.Drawing.Point(795, 252)
        Me.lblサイズT.Name = "lblサイズT"
        Me.lblサイズT.Size = New System.Drawing.Size(145, 16)
        Me.lblサイズT.TabIndex = 381
        Me.lblサイズT.Text = "サイズ名"
        Me.lblサイズT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblサイズT.Visible = False
        '
        'lblカラーから
        '
        Me.lblカラーから.BackColor = System.Drawing.Color.Transparent
        Me.lblカラーから.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblカラーから.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblカラーから.ForeColor = System.Drawing.Color.Black
        Me.lblカラーから.Location = New System.Drawing.Point(772, 187)
        Me.lblカラーから.Name = "lblカラーから"
        Me.lblカラーから.Size = New System.Drawing.Size(22, 20)
        Me.lblカラーから.TabIndex = 371
        Me.lblカラーから.Text = "～"
        Me.lblカラーから.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblカラーから.Visible = False
        '
        'cboカラーT
        '
        Me.cboカラーT.FormattingEnabled = True
        Me.cboカラーT.Location = New System.Drawing.Point(920, 200)
        Me.cboカラーT.Name = "cboカラーT"
        Me.cboカラーT.Size = New System.Drawing.Size(20, 20)
        Me.cboカラーT.TabIndex = 366
        Me.cboカラーT.TabStop = False
        Me.cboカラーT.Tag = "6"
        Me.cboカラーT.Visible = False
        '
        'cboカラーF
        '
        Me.cboカラーF.FormattingEnabled = True
        Me.cboカラーF.Location = New System.Drawing.Point(752, 187)
        Me.cboカラーF.Name = "cboカラーF"
        Me.cboカラーF.Size = New System.Drawing.Size(20, 20)
        Me.cboカラーF.TabIndex = 367
        Me.cboカラーF.TabStop = False
        Me.cboカラーF.Tag = "5"
        Me.cboカラーF.Visible = False
        '
        'txtカラーT
        '
        Me.txtカラーT.BackColor = System.Drawing.SystemColors.Window
        Me.txtカラーT.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtカラーT.Location = New System.Drawing.Point(795, 187)
        Me.txtカラーT.MaxLength = 5
        Me.txtカラーT.Name = "txtカラーT"
        Me.txtカラーT.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txtカラーT.NnsDecimal = 0
        Me.txtカラーT.NnsDefault = ""
        Me.txtカラーT.NnsErrValue = False
        Me.txtカラーT.NnsExitCheck = True
        Me.txtカラーT.NnsFormat = ""
        Me.txtカラーT.NnsMaxByte = 5
        Me.txtカラーT.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtカラーT.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtカラーT.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.半角英数日本語全許可
        Me.txtカラーT.NnsMsg = "設定数値エラー"
        Me.txtカラーT.NnsNextFocus = True
        Me.txtカラーT.NnsOnlyChar = ""
        Me.txtカラーT.NnsSelAll = True
        Me.txtカラーT.Nnsﾏｲﾅｽ = False
        Me.txtカラーT.Size = New System.Drawing.Size(125, 20)
        Me.txtカラーT.TabIndex = 370
        Me.txtカラーT.Tag = "26"
        Me.txtカラーT.Text = "99999"
        Me.txtカラーT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtカラーT.Visible = False
        '
        'txtカラーF
        '
        Me.txtカラーF.BackColor = System.Drawing.SystemColors.Window
        Me.txtカラーF.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtカラーF.Location = New System.Drawing.Point(627, 187)
        Me.txtカラーF.MaxLength = 5
        Me.txtカラーF.Name = "txtカラーF"
        Me.txtカラーF.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txtカラーF.NnsDecimal = 0
        Me.txtカラーF.NnsDefault = ""
        Me.txtカラーF.NnsErrValue = False
        Me.txtカラーF.NnsExitCheck = True
        Me.txtカラーF.NnsFormat = ""
        Me.txtカラーF.NnsMaxByte = 5
        Me.txtカラーF.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtカラーF.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtカラーF.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.半角英数日本語全許可
        Me.txtカラーF.NnsMsg = "設定数値エラー"
        Me.txtカラーF.NnsNextFocus = True
        Me.txtカラーF.NnsOnlyChar = ""
        Me.txtカラーF.NnsSelAll = True
        Me.txtカラーF.Nnsﾏｲﾅｽ = False
        Me.txtカラーF.Size = New System.Drawing.Size(125, 20)
        Me.txtカラーF.TabIndex = 369
        Me.txtカラーF.Tag = "25"
        Me.txtカラーF.Text = "99999"
        Me.txtカラーF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtカラーF.Visible = False
        '
        'lblカラー
        '
        Me.lblカラー.BackColor = System.Drawing.Color.Transparent
        Me.lblカラー.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblカラー.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblカラー.ForeColor = System.Drawing.Color.Black
        Me.lblカラー.Location = New System.Drawing.Point(507, 187)
        Me.lblカラー.Name = "lblカラー"
        Me.lblカラー.Size = New System.Drawing.Size(118, 20)
        Me.lblカラー.TabIndex = 368
        Me.lblカラー.Text = "カラー："
        Me.lblカラー.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblカラー.Visible = False
        '
        'lblカラーF
        '
        Me.lblカラーF.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lblカラーF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblカラーF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblカラーF.ForeColor = System.Drawing.Color.Blue
        Me.lblカラーF.Location = New System.Drawing.Point(627, 208)
        Me.lblカラーF.Name = "lblカラーF"
        Me.lblカラーF.Size = New System.Drawing.Size(145, 16)
        Me.lblカラーF.TabIndex = 372
        Me.lblカラーF.Text = "カラー名"
        Me.lblカラーF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblカラーF.Visible = False
        '
        'lblカラーT
        '
        Me.lblカラーT.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lblカラーT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblカラーT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblカラーT.ForeColor = System.Drawing.Color.Blue
        Me.lblカラーT.Location = New System.Drawing.Point(795, 208)
        Me.lblカラーT.Name = "lblカラーT"
        Me.lblカラーT.Size = New System.Drawing.Size(145, 16)
        Me.lblカラーT.TabIndex = 373
        Me.lblカラーT.Text = "カラー名"
        Me.lblカラーT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblカラーT.Visible = False
        '
        'lbl品番から
        '
        Me.lbl品番から.BackColor = System.Drawing.Color.Transparent
        Me.lbl品番から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl品番から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl品番から.ForeColor = System.Drawing.Color.Black
        Me.lbl品番から.Location = New System.Drawing.Point(772, 143)
        Me.lbl品番から.Name = "lbl品番から"
        Me.lbl品番から.Size = New System.Drawing.Size(22, 20)
        Me.lbl品番から.TabIndex = 363
        Me.lbl品番から.Text = "～"
        Me.lbl品番から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl品番から.Visible = False
        '
        'cbo品番T
        '
        Me.cbo品番T.FormattingEnabled = True
        Me.cbo品番T.Location = New System.Drawing.Point(920, 156)
        Me.cbo品番T.Name = "cbo品番T"
        Me.cbo品番T.Size = New System.Drawing.Size(20, 20)
        Me.cbo品番T.TabIndex = 358
        Me.cbo品番T.TabStop = False
        Me.cbo品番T.Tag = "6"
        Me.cbo品番T.Visible = False
        '
        'cbo品番F
        '
        Me.cbo品番F.FormattingEnabled = True
        Me.cbo品番F.Location = New System.Drawing.Point(752, 143)
        Me.cbo品番F.Name = "cbo品番F"
        Me.cbo品番F.Size = New System.Drawing.Size(20, 20)
        Me.cbo品番F.TabIndex = 359
        Me.cbo品番F.TabStop = False
        Me.cbo品番F.Tag = "5"
        Me.cbo品番F.Visible = False
        '
        'txt品番T
        '
        Me.txt品番T.BackColor = System.Drawing.SystemColors.Window
        Me.txt品番T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt品番T.Location = New System.Drawing.Point(795, 143)
        Me.txt品番T.MaxLength = 5
        Me.txt品番T.Name = "txt品番T"
        Me.txt品番T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txt品番T.NnsDecimal = 0
        Me.txt品番T.NnsDefault = ""
        Me.txt品番T.NnsErrValue = False
        Me.txt品番T.NnsExitCheck = True
        Me.txt品番T.NnsFormat = ""
        Me.txt品番T.NnsMaxByte = 5
        Me.txt品番T.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txt品番T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt品番T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.全角200変換なし
        Me.txt品番T.NnsMsg = "設定数値エラー"
        Me.txt品番T.NnsNextFocus = True
        Me.txt品番T.NnsOnlyChar = ""
        Me.txt品番T.NnsSelAll = True
        Me.txt品番T.Nnsﾏｲﾅｽ = False
        Me.txt品番T.Size = New System.Drawing.Size(125, 20)
        Me.txt品番T.TabIndex = 362
        Me.txt品番T.Tag = "24"
        Me.txt品番T.Text = "99999"
        Me.txt品番T.Visible = False
        '
        'txt品番F
        '
        Me.txt品番F.BackColor = System.Drawing.SystemColors.Window
        Me.txt品番F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt品番F.Location = New System.Drawing.Point(627, 143)
        Me.txt品番F.MaxLength = 5
        Me.txt品番F.Name = "txt品番F"
        Me.txt品番F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txt品番F.NnsDecimal = 0
        Me.txt品番F.NnsDefault = ""
        Me.txt品番F.NnsErrValue = False
        Me.txt品番F.NnsExitCheck = True
        Me.txt品番F.NnsFormat = ""
        Me.txt品番F.NnsMaxByte = 5
        Me.txt品番F.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txt品番F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt品番F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.全角200変換なし
        Me.txt品番F.NnsMsg = "設定数値エラー"
        Me.txt品番F.NnsNextFocus = True
        Me.txt品番F.NnsOnlyChar = ""
        Me.txt品番F.NnsSelAll = True
        Me.txt品番F.Nnsﾏｲﾅｽ = False
        Me.txt品番F.Size = New System.Drawing.Size(125, 20)
        Me.txt品番F.TabIndex = 361
        Me.txt品番F.Tag = "23"
        Me.txt品番F.Text = "99999"
        Me.txt品番F.Visible = False
        '
        'lbl品番
        '
        Me.lbl品番.BackColor = System.Drawing.Color.Transparent
        Me.lbl品番.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl品番.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl品番.ForeColor = System.Drawing.Color.Black
        Me.lbl品番.Location = New System.Drawing.Point(507, 143)
        Me.lbl品番.Name = "lbl品番"
        Me.lbl品番.Size = New System.Drawing.Size(118, 20)
        Me.lbl品番.TabIndex = 360
        Me.lbl品番.Text = "品番："
        Me.lbl品番.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl品番.Visible = False
        '
        'lbl品番F
        '
        Me.lbl品番F.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl品番F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl品番F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl品番F.ForeColor = System.Drawing.Color.Blue
        Me.lbl品番F.Location = New System.Drawing.Point(627, 164)
        Me.lbl品番F.Name = "lbl品番F"
        Me.lbl品番F.Size = New System.Drawing.Size(145, 16)
        Me.lbl品番F.TabIndex = 364
        Me.lbl品番F.Text = "品番名"
        Me.lbl品番F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl品番F.Visible = False
        '
        'lbl品番T
        '
        Me.lbl品番T.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl品番T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl品番T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl品番T.ForeColor = System.Drawing.Color.Blue
        Me.lbl品番T.Location = New System.Drawing.Point(795, 164)
        Me.lbl品番T.Name = "lbl品番T"
        Me.lbl品番T.Size = New System.Drawing.Size(145, 16)
        Me.lbl品番T.TabIndex = 365
        Me.lbl品番T.Text = "品番名"
        Me.lbl品番T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl品番T.Visible = False
        '
        'cbo最終売上T
        '
        Me.cbo最終売上T.FormattingEnabled = True
        Me.cbo最終売上T.Location = New System.Drawing.Point(920, 135)
        Me.cbo最終売上T.Name = "cbo最終売上T"
        Me.cbo最終売上T.Size = New System.Drawing.Size(20, 20)
        Me.cbo最終売上T.TabIndex = 357
        Me.cbo最終売上T.TabStop = False
        Me.cbo最終売上T.Tag = "57"
        Me.cbo最終売上T.Visible = False
        '
        'lbl最終売上から
        '
        Me.lbl最終売上から.BackColor = System.Drawing.Color.Transparent
        Me.lbl最終売上から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl最終売上から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl最終売上から.ForeColor = System.Drawing.Color.Black
        Me.lbl最終売上から.Location = New System.Drawing.Point(772, 123)
        Me.lbl最終売上から.Name = "lbl最終売上から"
        Me.lbl最終売上から.Size = New System.Drawing.Size(22, 20)
        Me.lbl最終売上から.TabIndex = 356
        Me.lbl最終売上から.Text = "～"
        Me.lbl最終売上から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl最終売上から.Visible = False
        '
        'cbo最終売上F
        '
        Me.cbo最終売上F.FormattingEnabled = True
        Me.cbo最終売上F.Location = New System.Drawing.Point(752, 123)
        Me.cbo最終売上F.Name = "cbo最終売上F"
        Me.cbo最終売上F.Size = New System.Drawing.Size(20, 20)
        Me.cbo最終売上F.TabIndex = 352
        Me.cbo最終売上F.TabStop = False
        Me.cbo最終売上F.Tag = "57"
        Me.cbo最終売上F.Visible = False
        '
        'txt最終売上T
        '
        Me.txt最終売上T.BackColor = System.Drawing.SystemColors.Window
        Me.txt最終売上T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt最終売上T.Location = New System.Drawing.Point(795, 123)
        Me.txt最終売上T.MaxLength = 8
        Me.txt最終売上T.Name = "txt最終売上T"
        Me.txt最終売上T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txt最終売上T.NnsDecimal = 0
        Me.txt最終売上T.NnsDefault = ""
        Me.txt最終売上T.NnsErrValue = False
        Me.txt最終売上T.NnsExitCheck = True
        Me.txt最終売上T.NnsFormat = ""
        Me.txt最終売上T.NnsMaxByte = 8
        Me.txt最終売上T.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt最終売上T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt最終売上T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.日付入力モード
        Me.txt最終売上T.NnsMsg = "設定数値エラー"
        Me.txt最終売上T.NnsNextFocus = True
        Me.txt最終売上T.NnsOnlyChar = ""
        Me.txt最終売上T.NnsSelAll = True
        Me.txt最終売上T.Nnsﾏｲﾅｽ = False
        Me.txt最終売上T.Size = New System.Drawing.Size(125, 20)
        Me.txt最終売上T.TabIndex = 355
        Me.txt最終売上T.Tag = "22"
        Me.txt最終売上T.Text = "9999/99/99"
        Me.txt最終売上T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt最終売上T.Visible = False
        '
        'txt最終売上F
        '
        Me.txt最終売上F.BackColor = System.Drawing.SystemColors.Window
        Me.txt最終売上F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt最終売上F.Location = New System.Drawing.Point(627, 123)
        Me.txt最終売上F.MaxLength = 8
        Me.txt最終売上F.Name = "txt最終売上F"
        Me.txt最終売上F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txt最終売上F.NnsDecimal = 0
        Me.txt最終売上F.NnsDefault = ""
        Me.txt最終売上F.NnsErrValue = False
        Me.txt最終売上F.NnsExitCheck = True
        Me.txt最終売上F.NnsFormat = ""
        Me.txt最終売上F.NnsMaxByte = 8
        Me.txt最終売上F.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt最終売上F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt最終売上F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.日付入力モード
        Me.txt最終売上F.NnsMsg = "設定数値エラー"
        Me.txt最終売上F.NnsNextFocus = True
        Me.txt最終売上F.NnsOnlyChar = ""
        Me.txt最終売上F.NnsSelAll = True
        Me.txt最終売上F.Nnsﾏｲﾅｽ = False
        Me.txt最終売上F.Size = New System.Drawing.Size(125, 20)
        Me.txt最終売上F.TabIndex = 354
        Me.txt最終売上F.Tag = "21"
        Me.txt最終売上F.Text = "9999/99/99"
        Me.txt最終売上F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt最終売上F.Visible = False
        '
        'lbl最終売上
        '
        Me.lbl最終売上.BackColor = System.Drawing.Color.Transparent
        Me.lbl最終売上.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl最終売上.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl最終売上.ForeColor = System.Drawing.Color.Black
        Me.lbl最終売上.Location = New System.Drawing.Point(507, 123)
        Me.lbl最終売上.Name = "lbl最終売上"
        Me.lbl最終売上.Size = New System.Drawing.Size(118, 20)
        Me.lbl最終売上.TabIndex = 353
        Me.lbl最終売上.Text = "登録日付："
        Me.lbl最終売上.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl最終売上.Visible = False
        '
        'lbl棚番号から
        '
        Me.lbl棚番号から.BackColor = System.Drawing.Color.Transparent
        Me.lbl棚番号から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl棚番号から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl棚番号から.ForeColor = System.Drawing.Color.Black
        Me.lbl棚番号から.Location = New System.Drawing.Point(772, 55)
        Me.lbl棚番号から.Name = "lbl棚番号から"
        Me.lbl棚番号から.Size = New System.Drawing.Size(22, 20)
        Me.lbl棚番号から.TabIndex = 351
        Me.lbl棚番号から.Text = "～"
        Me.lbl棚番号から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl棚番号から.Visible = False
        '
        'txt棚番号T
        '
        Me.txt棚番号T.BackColor = System.Drawing.SystemColors.Window
        Me.txt棚番号T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt棚番号T.Location = New System.Drawing.Point(795, 55)
        Me.txt棚番号T.MaxLength = 5
        Me.txt棚番号T.Name = "txt棚番号T"
        Me.txt棚番号T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txt棚番号T.NnsDecimal = 0
        Me.txt棚番号T.NnsDefault = ""
        Me.txt棚番号T.NnsErrValue = False
        Me.txt棚番号T.NnsExitCheck = True
        Me.txt棚番号T.NnsFormat = ""
        Me.txt棚番号T.NnsMaxByte = 5
        Me.txt棚番号T.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt棚番号T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt棚番号T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.半角英数日本語全許可
        Me.txt棚番号T.NnsMsg = "設定数値エラー"
        Me.txt棚番号T.NnsNextFocus = True
        Me.txt棚番号T.NnsOnlyChar = ""
        Me.txt棚番号T.NnsSelAll = True
        Me.txt棚番号T.Nnsﾏｲﾅｽ = False
        Me.txt棚番号T.Size = New System.Drawing.Size(125, 20)
        Me.txt棚番号T.TabIndex = 350
        Me.txt棚番号T.Tag = "18"
        Me.txt棚番号T.Text = "99999"
        Me.txt棚番号T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt棚番号T.Visible = False
        '
        'txt棚番号F
        '
        Me.txt棚番号F.BackColor = System.Drawing.SystemColors.Window
        Me.txt棚番号F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt棚番号F.Location = New System.Drawing.Point(627, 55)
        Me.txt棚番号F.MaxLength = 5
        Me.txt棚番号F.Name = "txt棚番号F"
        Me.txt棚番号F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txt棚番号F.NnsDecimal = 0
        Me.txt棚番号F.NnsDefault = ""
        Me.txt棚番号F.NnsErrValue = False
        Me.txt棚番号F.NnsExitCheck = True
        Me.txt棚番号F.NnsFormat = ""
        Me.txt棚番号F.NnsMaxByte = 5
        Me.txt棚番号F.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt棚番号F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt棚番号F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.半角英数日本語全許可
        Me.txt棚番号F.NnsMsg = "設定数値エラー"
        Me.txt棚番号F.NnsNextFocus = True
        Me.txt棚番号F.NnsOnlyChar = ""
        Me.txt棚番号F.NnsSelAll = True
        Me.txt棚番号F.Nnsﾏｲﾅｽ = False
        Me.txt棚番号F.Size = New System.Drawing.Size(125, 20)
        Me.txt棚番号F.TabIndex = 349
        Me.txt棚番号F.Tag = "17"
        Me.txt棚番号F.Text = "99999"
        Me.txt棚番号F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt棚番号F.Visible = False
        '
        'lbl棚番号
        '
        Me.lbl棚番号.BackColor = System.Drawing.Color.Transparent
        Me.lbl棚番号.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl棚番号.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl棚番号.ForeColor = System.Drawing.Color.Black
        Me.lbl棚番号.Location = New System.Drawing.Point(507, 55)
        Me.lbl棚番号.Name = "lbl棚番号"
        Me.lbl棚番号.Size = New System.Drawing.Size(118, 20)
        Me.lbl棚番号.TabIndex = 348
        Me.lbl棚番号.Text = "棚番号："
        Me.lbl棚番号.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl棚番号.Visible = False
        '
        'cbo登録日付T
        '
        Me.cbo登録日付T.FormattingEnabled = True
        Me.cbo登録日付T.Location = New System.Drawing.Point(920, 103)
        Me.cbo登録日付T.Name = "cbo登録日付T"
        Me.cbo登録日付T.Size = New System.Drawing.Size(20, 20)
        Me.cbo登録日付T.TabIndex = 345
        Me.cbo登録日付T.TabStop = False
        Me.cbo登録日付T.Tag = "57"
        Me.cbo登録日付T.Visible = False
        '
        'lbl商品から
        '
        Me.lbl商品から.BackColor = System.Drawing.Color.Transparent
        Me.lbl商品から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl商品から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl商品から.ForeColor = System.Drawing.Color.Black
        Me.lbl商品から.Location = New System.Drawing.Point(301, 234)
        Me.lbl商品から.Name = "lbl商品から"
        Me.lbl商品から.Size = New System.Drawing.Size(22, 20)
        Me.lbl商品から.TabIndex = 344
        Me.lbl商品から.Text = "～"
        Me.lbl商品から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl商品から.Visible = False
        '
        'txt商品T
        '
        Me.txt商品T.BackColor = System.Drawing.SystemColors.Window
        Me.txt商品T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt商品T.Location = New System.Drawing.Point(324, 234)
        Me.txt商品T.MaxLength = 5
        Me.txt商品T.Name = "txt商品T"
        Me.txt商品T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txt商品T.NnsDecimal = 0
        Me.txt商品T.NnsDefault = ""
        Me.txt商品T.NnsErrValue = False
        Me.txt商品T.NnsExitCheck = True
        Me.txt商品T.NnsFormat = ""
        Me.txt商品T.NnsMaxByte = 5
        Me.txt商品T.NnsMaxValue = New Decimal(New Integer() {1316134911, 2328, 0, 0})
        Me.txt商品T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt商品T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.半角英数日本語全許可
        Me.txt商品T.NnsMsg = "設定数値エラー"
        Me.txt商品T.NnsNextFocus = True
        Me.txt商品T.NnsOnlyChar = ""
        Me.txt商品T.NnsSelAll = True
        Me.txt商品T.Nnsﾏｲﾅｽ = False
        Me.txt商品T.Size = New System.Drawing.Size(125, 20)
        Me.txt商品T.TabIndex = 343
        Me.txt商品T.Tag = "14"
        Me.txt商品T.Text = "99999"
        Me.txt商品T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt商品T.Visible = False
        '
        'txt商品F
        '
        Me.txt商品F.BackColor = System.Drawing.SystemColors.Window
        Me.txt商品F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt商品F.Location = New System.Drawing.Point(156, 234)
        Me.txt商品F.MaxLength = 5
        Me.txt商品F.Name = "txt商品F"
        Me.txt商品F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txt商品F.NnsDecimal = 0
        Me.txt商品F.NnsDefault = ""
        Me.txt商品F.NnsErrValue = False
        Me.txt商品F.NnsExitCheck = True
        Me.txt商品F.NnsFormat = ""
        Me.txt商品F.NnsMaxByte = 5
        Me.txt商品F.NnsMaxValue = New Decimal(New Integer() {1316134911, 2328, 0, 0})
        Me.txt商品F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt商品F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.半角英数日本語全許可
        Me.txt商品F.NnsMsg = "設定数値エラー"
        Me.txt商品F.NnsNextFocus = True
        Me.txt商品F.NnsOnlyChar = ""
        Me.txt商品F.NnsSelAll = True
        Me.txt商品F.Nnsﾏｲﾅｽ = False
        Me.txt商品F.Size = New System.Drawing.Size(125, 20)
        Me.txt商品F.TabIndex = 342
        Me.txt商品F.Tag = "13"
        Me.txt商品F.Text = "99999"
        Me.txt商品F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt商品F.Visible = False
        '
        'lbl商品
        '
        Me.lbl商品.BackColor = System.Drawing.Color.Transparent
        Me.lbl商品.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl商品.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl商品.ForeColor = System.Drawing.Color.Black
        Me.lbl商品.Location = New System.Drawing.Point(36, 234)
        Me.lbl商品.Name = "lbl商品"
        Me.lbl商品.Size = New System.Drawing.Size(118, 20)
        Me.lbl商品.TabIndex = 341
        Me.lbl商品.Text = "商品："
        Me.lbl商品.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl商品.Visible = False
        '
        'lblレポートから
        '
        Me.lblレポートから.BackColor = System.Drawing.Color.Transparent
        Me.lblレポートから.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblレポートから.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblレポートから.ForeColor = System.Drawing.Color.Black
        Me.lblレポートから.Location = New System.Drawing.Point(301, 210)
        Me.lblレポートから.Name = "lblレポートから"
        Me.lblレポートから.Size = New System.Drawing.Size(22, 20)
        Me.lblレポートから.TabIndex = 340
        Me.lblレポートから.Text = "～"
        Me.lblレポートから.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblレポートから.Visible = False
        '
        'txtレポートT
        '
        Me.txtレポートT.BackColor = System.Drawing.SystemColors.Window
        Me.txtレポートT.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtレポートT.Location = New System.Drawing.Point(324, 210)
        Me.txtレポートT.MaxLength = 5
        Me.txtレポートT.Name = "txtレポートT"
        Me.txtレポートT.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txtレポートT.NnsDecimal = 0
        Me.txtレポートT.NnsDefault = ""
        Me.txtレポートT.NnsErrValue = False
        Me.txtレポートT.NnsExitCheck = True
        Me.txtレポートT.NnsFormat = ""
        Me.txtレポートT.NnsMaxByte = 5
        Me.txtレポートT.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtレポートT.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtレポートT.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.半角英数日本語全許可
        Me.txtレポートT.NnsMsg = "設定数値エラー"
        Me.txtレポートT.NnsNextFocus = True
        Me.txtレポートT.NnsOnlyChar = ""
        Me.txtレポートT.NnsSelAll = True
        Me.txtレポートT.Nnsﾏｲﾅｽ = False
        Me.txtレポートT.Size = New System.Drawing.Size(125, 20)
        Me.txtレポートT.TabIndex = 339
        Me.txtレポートT.Tag = "12"
        Me.txtレポートT.Text = "99999"
        Me.txtレポートT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtレポートT.Visible = False
        '
        'txtレポートF
        '
        Me.txtレポートF.BackColor = System.Drawing.SystemColors.Window
        Me.txtレポートF.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtレポートF.Location = New System.Drawing.Point(156, 210)
        Me.txtレポートF.MaxLength = 5
        Me.txtレポートF.Name = "txtレポートF"
        Me.txtレポートF.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txtレポートF.NnsDecimal = 0
        Me.txtレポートF.NnsDefault = ""
        Me.txtレポートF.NnsErrValue = False
        Me.txtレポートF.NnsExitCheck = True
        Me.txtレポートF.NnsFormat = ""
        Me.txtレポートF.NnsMaxByte = 5
        Me.txtレポートF.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtレポートF.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtレポートF.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.半角英数日本語全許可
        Me.txtレポートF.NnsMsg = "設定数値エラー"
        Me.txtレポートF.NnsNextFocus = True
        Me.txtレポートF.NnsOnlyChar = ""
        Me.txtレポートF.NnsSelAll = True
        Me.txtレポートF.Nnsﾏｲﾅｽ = False
        Me.txtレポートF.Size = New System.Drawing.Size(125, 20)
        Me.txtレポートF.TabIndex = 338
        Me.txtレポートF.Tag = "11"
        Me.txtレポートF.Text = "99999"
        Me.txtレポートF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtレポートF.Visible = False
        '
        'lblレポート
        '
        Me.lblレポート.BackColor = System.Drawing.Color.Transparent
        Me.lblレポート.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblレポート.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblレポート.ForeColor = System.Drawing.Color.Black
        Me.lblレポート.Location = New System.Drawing.Point(36, 210)
        Me.lblレポート.Name = "lblレポート"
        Me.lblレポート.Size = New System.Drawing.Size(118, 20)
        Me.lblレポート.TabIndex = 337
        Me.lblレポート.Text = "レポート："
        Me.lblレポート.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblレポート.Visible = False
        '
        'cboクラスT
        '
        Me.cboクラスT.FormattingEnabled = True
        Me.cboクラスT.Location = New System.Drawing.Point(448, 170)
        Me.cboクラスT.Name = "cboクラスT"
        Me.cboクラスT.Size = New System.Drawing.Size(20, 20)
        Me.cboクラスT.TabIndex = 335
        Me.cboクラスT.TabStop = False
        Me.cboクラスT.Tag = "4"
        Me.cboクラスT.Visible = False
        '
        'lblクラスから
        '
        Me.lblクラスから.BackColor = System.Drawing.Color.Transparent
        Me.lblクラスから.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblクラスから.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblクラスから.ForeColor = System.Drawing.Color.Black
        Me.lblクラスから.Location = New System.Drawing.Point(301, 170)
        Me.lblクラスから.Name = "lblクラスから"
        Me.lblクラスから.Size = New System.Drawing.Size(22, 20)
        Me.lblクラスから.TabIndex = 332
        Me.lblクラスから.Text = "～"
        Me.lblクラスから.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblクラスから.Visible = False
        '
        'cboクラスF
        '
        Me.cboクラスF.FormattingEnabled = True
        Me.cboクラスF.Location = New System.Drawing.Point(281, 170)
        Me.cboクラスF.Name = "cboクラスF"
        Me.cboクラスF.Size = New System.Drawing.Size(20, 20)
        Me.cboクラスF.TabIndex = 328
        Me.cboクラスF.TabStop = False
        Me.cboクラスF.Tag = "3"
        Me.cboクラスF.Visible = False
        '
        'txtクラスT
        '
        Me.txtクラスT.BackColor = System.Drawing.SystemColors.Window
        Me.txtクラスT.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtクラスT.Location = New System.Drawing.Point(324, 170)
        Me.txtクラスT.MaxLength = 5
        Me.txtクラスT.Name = "txtクラスT"
        Me.txtクラスT.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txtクラスT.NnsDecimal = 0
        Me.txtクラスT.NnsDefault = ""
        Me.txtクラスT.NnsErrValue = False
        Me.txtクラスT.NnsExitCheck = True
        Me.txtクラスT.NnsFormat = ""
        Me.txtクラスT.NnsMaxByte = 5
        Me.txtクラスT.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtクラスT.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtクラスT.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.半角英数日本語全許可
        Me.txtクラスT.NnsMsg = "設定数値エラー"
        Me.txtクラスT.NnsNextFocus = True
        Me.txtクラスT.NnsOnlyChar = ""
        Me.txtクラスT.NnsSelAll = True
        Me.txtクラスT.Nnsﾏｲﾅｽ = False
        Me.txtクラスT.Size = New System.Drawing.Size(125, 20)
        Me.txtクラスT.TabIndex = 331
        Me.txtクラスT.Tag = "10"
        Me.txtクラスT.Text = "99999"
        Me.txtクラスT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtクラスT.Visible = False
        '
        'txtクラスF
        '
        Me.txtクラスF.BackColor = System.Drawing.SystemColors.Window
        Me.txtクラスF.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtクラスF.Location = New System.Drawing.Point(156, 170)
        Me.txtクラスF.MaxLength = 5
        Me.txtクラスF.Name = "txtクラスF"
        Me.txtクラスF.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txtクラスF.NnsDecimal = 0
        Me.txtクラスF.NnsDefault = ""
        Me.txtクラスF.NnsErrValue = False
        Me.txtクラスF.NnsExitCheck = True
        Me.txtクラスF.NnsFormat = ""
        Me.txtクラスF.NnsMaxByte = 5
        Me.txtクラスF.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtクラスF.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtクラスF.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.半角英数日本語全許可
        Me.txtクラスF.NnsMsg = "設定数値エラー"
        Me.txtクラスF.NnsNextFocus = True
        Me.txtクラスF.NnsOnlyChar = ""
        Me.txtクラスF.NnsSelAll = True
        Me.txtクラスF.Nnsﾏｲﾅｽ = False
        Me.txtクラスF.Size = New System.Drawing.Size(125, 20)
        Me.txtクラスF.TabIndex = 330
        Me.txtクラスF.Tag = "9"
        Me.txtクラスF.Text = "99999"
        Me.txtクラスF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtクラスF.Visible = False
        '
        'lblクラス
        '
        Me.lblクラス.BackColor = System.Drawing.Color.Transparent
        Me.lblクラス.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblクラス.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblクラス.ForeColor = System.Drawing.Color.Black
        Me.lblクラス.Location = New System.Drawing.Point(36, 170)
        Me.lblクラス.Name = "lblクラス"
        Me.lblクラス.Size = New System.Drawing.Size(118, 20)
        Me.lblクラス.TabIndex = 329
        Me.lblクラス.Text = "クラス："
        Me.lblクラス.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblクラス.Visible = False
        '
        'lblクラスF
        '
        Me.lblクラスF.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lblクラスF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblクラスF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblクラスF.ForeColor = System.Drawing.Color.Blue
        Me.lblクラスF.Location = New System.Drawing.Point(156, 191)
        Me.lblクラスF.Name = "lblクラスF"
        Me.lblクラスF.Size = New System.Drawing.Size(145, 16)
        Me.lblクラスF.TabIndex = 333
        Me.lblクラスF.Text = "クラス名"
        Me.lblクラスF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblクラスF.Visible = False
        '
        'lblクラスT
        '
        Me.lblクラスT.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lblクラスT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblクラスT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblクラスT.ForeColor = System.Drawing.Color.Blue
        Me.lblクラスT.Location = New System.Drawing.Point(324, 191)
        Me.lblクラスT.Name = "lblクラスT"
        Me.lblクラスT.Size = New System.Drawing.Size(145, 16)
        Me.lblクラスT.TabIndex = 334
        Me.lblクラスT.Text = "クラス名"
        Me.lblクラスT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblクラスT.Visible = False
        '
        'cboメーカT
        '
        Me.cboメーカT.FormattingEnabled = True
        Me.cboメーカT.Location = New System.Drawing.Point(448, 130)
        Me.cboメーカT.Name = "cboメーカT"
        Me.cboメーカT.Size = New System.Drawing.Size(20, 20)
        Me.cboメーカT.TabIndex = 327
        Me.cboメーカT.TabStop = False
        Me.cboメーカT.Tag = "4"
        Me.cboメーカT.Visible = False
        '
        'lblメーカから
        '
        Me.lblメーカから.BackColor = System.Drawing.Color.Transparent
        Me.lblメーカから.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblメーカから.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblメーカから.ForeColor = System.Drawing.Color.Black
        Me.lblメーカから.Location = New System.Drawing.Point(301, 130)
        Me.lblメーカから.Name = "lblメーカから"
        Me.lblメーカから.Size = New System.Drawing.Size(22, 20)
        Me.lblメーカから.TabIndex = 324
        Me.lblメーカから.Text = "～"
        Me.lblメーカから.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblメーカから.Visible = False
        '
        'cboメーカF
        '
        Me.cboメーカF.FormattingEnabled = True
        Me.cboメーカF.Location = New System.Drawing.Point(281, 130)
        Me.cboメーカF.Name = "cboメーカF"
        Me.cboメーカF.Size = New System.Drawing.Size(20, 20)
        Me.cboメーカF.TabIndex = 320
        Me.cboメーカF.TabStop = False
        Me.cboメーカF.Tag = "3"
        Me.cboメーカF.Visible = False
        '
        'txtメーカT
        '
        Me.txtメーカT.BackColor = System.Drawing.SystemColors.Window
        Me.txtメーカT.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtメーカT.Location = New System.Drawing.Point(324, 130)
        Me.txtメーカT.MaxLength = 9
        Me.txtメーカT.Name = "txtメーカT"
        Me.txtメーカT.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txtメーカT.NnsDecimal = 0
        Me.txtメーカT.NnsDefault = ""
        Me.txtメーカT.NnsErrValue = False
        Me.txtメーカT.NnsExitCheck = True
        Me.txtメーカT.NnsFormat = ""
        Me.txtメーカT.NnsMaxByte = 9
        Me.txtメーカT.NnsMaxValue = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.txtメーカT.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtメーカT.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.半角英数日本語全許可
        Me.txtメーカT.NnsMsg = "設定数値エラー"
        Me.txtメーカT.NnsNextFocus = True
        Me.txtメーカT.NnsOnlyChar = ""
        Me.txtメーカT.NnsSelAll = True
        Me.txtメーカT.Nnsﾏｲﾅｽ = False
        Me.txtメーカT.Size = New System.Drawing.Size(125, 20)
        Me.txtメーカT.TabIndex = 323
        Me.txtメーカT.Tag = "8"
        Me.txtメーカT.Text = "99999"
        Me.txtメーカT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtメーカT.Visible = False
        '
        'txtメーカF
        '
        Me.txtメーカF.BackColor = System.Drawing.SystemColors.Window
        Me.txtメーカF.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtメーカF.Location = New System.Drawing.Point(156, 130)
        Me.txtメーカF.MaxLength = 9
        Me.txtメーカF.Name = "txtメーカF"
        Me.txtメーカF.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txtメーカF.NnsDecimal = 0
        Me.txtメーカF.NnsDefault = ""
        Me.txtメーカF.NnsErrValue = False
        Me.txtメーカF.NnsExitCheck = True
        Me.txtメーカF.NnsFormat = ""
        Me.txtメーカF.NnsMaxByte = 9
        Me.txtメーカF.NnsMaxValue = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.txtメーカF.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtメーカF.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.半角英数日本語全許可
        Me.txtメーカF.NnsMsg = "設定数値エラー"
        Me.txtメーカF.NnsNextFocus = True
        Me.txtメーカF.NnsOnlyChar = ""
        Me.txtメーカF.NnsSelAll = True
        Me.txtメーカF.Nnsﾏｲﾅｽ = False
        Me.txtメーカF.Size = New System.Drawing.Size(125, 20)
        Me.txtメーカF.TabIndex = 322
        Me.txtメーカF.Tag = "7"
        Me.txtメーカF.Text = "99999"
        Me.txtメーカF.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtメーカF.Visible = False
        '
        'lblメーカ
        '
        Me.lblメーカ.BackColor = System.Drawing.Color.Transparent
        Me.lblメーカ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblメーカ.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblメーカ.ForeColor = System.Drawing.Color.Black
        Me.lblメーカ.Location = New System.Drawing.Point(36, 130)
        Me.lblメーカ.Name = "lblメーカ"
        Me.lblメーカ.Size = New System.Drawing.Size(118, 20)
        Me.lblメーカ.TabIndex = 321
        Me.lblメーカ.Text = "メーカー："
        Me.lblメーカ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblメーカ.Visible = False
        '
        'lblメーカF
        '
        Me.lblメーカF.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lblメーカF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblメーカF.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblメーカF.ForeColor = System.Drawing.Color.Blue
        Me.lblメーカF.Location = New System.Drawing.Point(156, 151)
        Me.lblメーカF.Name = "lblメーカF"
        Me.lblメーカF.Size = New System.Drawing.Size(145, 16)
        Me.lblメーカF.TabIndex = 325
        Me.lblメーカF.Text = "メーカー名"
        Me.lblメーカF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblメーカF.Visible = False
        '
        'lblメーカT
        '
        Me.lblメーカT.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lblメーカT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblメーカT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblメーカT.ForeColor = System.Drawing.Color.Blue
        Me.lblメーカT.Location = New System.Drawing.Point(324, 151)
        Me.lblメーカT.Name = "lblメーカT"
        Me.lblメーカT.Size = New System.Drawing.Size(145, 16)
        Me.lblメーカT.TabIndex = 326
        Me.lblメーカT.Text = "メーカー名"
        Me.lblメーカT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblメーカT.Visible = False
        '
        'cbo仕入T
        '
        Me.cbo仕入T.FormattingEnabled = True
        Me.cbo仕入T.Location = New System.Drawing.Point(448, 90)
        Me.cbo仕入T.Name = "cbo仕入T"
        Me.cbo仕入T.Size = New System.Drawing.Size(20, 20)
        Me.cbo仕入T.TabIndex = 319
        Me.cbo仕入T.TabStop = False
        Me.cbo仕入T.Tag = "4"
        Me.cbo仕入T.Visible = False
        '
        'lbl仕入から
        '
        Me.lbl仕入から.BackColor = System.Drawing.Color.Transparent
        Me.lbl仕入から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl仕入から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl仕入から.ForeColor = System.Drawing.Color.Black
        Me.lbl仕入から.Location = New System.Drawing.Point(301, 90)
        Me.lbl仕入から.Name = "lbl仕入から"
        Me.lbl仕入から.Size = New System.Drawing.Size(22, 20)
        Me.lbl仕入から.TabIndex = 316
        Me.lbl仕入から.Text = "～"
        Me.lbl仕入から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl仕入から.Visible = False
        '
        'cbo仕入F
        '
        Me.cbo仕入F.FormattingEnabled = True
        Me.cbo仕入F.Location = New System.Drawing.Point(281, 90)
        Me.cbo仕入F.Name = "cbo仕入F"
        Me.cbo仕入F.Size = New System.Drawing.Size(20, 20)
        Me.cbo仕入F.TabIndex = 312
        Me.cbo仕入F.TabStop = False
        Me.cbo仕入F.Tag = "3"
        Me.cbo仕入F.Visible = False
        '
        'txt仕入T
        '
        Me.txt仕入T.BackColor = System.Drawing.SystemColors.Window
        Me.txt仕入T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt仕入T.Location = New System.Drawing.Point(324, 90)
        Me.txt仕入T.MaxLength = 5
        Me.txt仕入T.Name = "txt仕入T"
        Me.txt仕入T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txt仕入T.NnsDecimal = 0
        Me.txt仕入T.NnsDefault = ""
        Me.txt仕入T.NnsErrValue = False
        Me.txt仕入T.NnsExitCheck = True
        Me.txt仕入T.NnsFormat = ""
        Me.txt仕入T.NnsMaxByte = 5
        Me.txt仕入T.NnsMaxValue = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.txt仕入T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt仕入T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.半角英数日本語全許可
        Me.txt仕入T.NnsMsg = "設定数値エラー"
        Me.txt仕入T.NnsNextFocus = True
        Me.txt仕入T.NnsOnlyChar = ""
        Me.txt仕入T.NnsSelAll = True
        Me.txt仕入T.Nnsﾏｲﾅｽ = False
        Me.txt仕入T.Size = New System.Drawing.Size(125, 20)
        Me.txt仕入T.TabIndex = 315
        Me.txt仕入T.Tag = "6"
        Me.txt仕入T.Text = "99999"
        Me.txt仕入T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt仕入T.Visible = False
        '
        'txt仕入F
        '
        Me.txt仕入F.BackColor = System.Drawing.SystemColors.Window
        Me.txt仕入F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt仕入F.Location = New System.Drawing.Point(156, 90)
        Me.txt仕入F.MaxLength = 5
        Me.txt仕入F.Name = "txt仕入F"
        Me.txt仕入F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txt仕入F.NnsDecimal = 0
        Me.txt仕入F.NnsDefault = ""
        Me.txt仕入F.NnsErrValue = False
        Me.txt仕入F.NnsExitCheck = True
        Me.txt仕入F.NnsFormat = ""
        Me.txt仕入F.NnsMaxByte = 5
        Me.txt仕入F.NnsMaxValue = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.txt仕入F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt仕入F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.半角英数日本語全許可
        Me.txt仕入F.NnsMsg = "設定数値エラー"
        Me.txt仕入F.NnsNextFocus = True
        Me.txt仕入F.NnsOnlyChar = ""
        Me.txt仕入F.NnsSelAll = True
        Me.txt仕入F.Nnsﾏｲﾅｽ = False
        Me.txt仕入F.Size = New System.Drawing.Size(125, 20)
        Me.txt仕入F.TabIndex = 314
        Me.txt仕入F.Tag = "5"
        Me.txt仕入F.Text = "99999"
        Me.txt仕入F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt仕入F.Visible = False
        '
        'lbl仕入
        '
        Me.lbl仕入.BackColor = System.Drawing.Color.Transparent
        Me.lbl仕入.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl仕入.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl仕入.ForeColor = System.Drawing.Color.Black
        Me.lbl仕入.Location = New System.Drawing.Point(36, 90)
        Me.lbl仕入.Name = "lbl仕入"
        Me.lbl仕入.Size = New System.Drawing.Size(118, 20)
        Me.lbl仕入.TabIndex = 313
        Me.lbl仕入.Text = "仕入先："
        Me.lbl仕入.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl仕入.Visible = False
        '
        'lbl仕入F
        '
        Me.lbl仕入F.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl仕入F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl仕入F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl仕入F.ForeColor = System.Drawing.Color.Blue
        Me.lbl仕入F.Location = New System.Drawing.Point(156, 111)
        Me.lbl仕入F.Name = "lbl仕入F"
        Me.lbl仕入F.Size = New System.Drawing.Size(145, 16)
        Me.lbl仕入F.TabIndex = 317
        Me.lbl仕入F.Text = "仕入先名"
        Me.lbl仕入F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl仕入F.Visible = False
        '
        'lbl仕入T
        '
        Me.lbl仕入T.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl仕入T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl仕入T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl仕入T.ForeColor = System.Drawing.Color.Blue
        Me.lbl仕入T.Location = New System.Drawing.Point(324, 111)
        Me.lbl仕入T.Name = "lbl仕入T"
        Me.lbl仕入T.Size = New System.Drawing.Size(145, 16)
        Me.lbl仕入T.TabIndex = 318
        Me.lbl仕入T.Text = "仕入先名"
        Me.lbl仕入T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl仕入T.Visible = False
        '
        'cbo部門T
        '
        Me.cbo部門T.FormattingEnabled = True
        Me.cbo部門T.Location = New System.Drawing.Point(448, 48)
        Me.cbo部門T.Name = "cbo部門T"
        Me.cbo部門T.Size = New System.Drawing.Size(20, 20)
        Me.cbo部門T.TabIndex = 311
        Me.cbo部門T.TabStop = False
        Me.cbo部門T.Tag = "4"
        Me.cbo部門T.Visible = False
        '
        'lbl部門から
        '
        Me.lbl部門から.BackColor = System.Drawing.Color.Transparent
        Me.lbl部門から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl部門から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl部門から.ForeColor = System.Drawing.Color.Black
        Me.lbl部門から.Location = New System.Drawing.Point(301, 48)
        Me.lbl部門から.Name = "lbl部門から"
        Me.lbl部門から.Size = New System.Drawing.Size(22, 20)
        Me.lbl部門から.TabIndex = 308
        Me.lbl部門から.Text = "～"
        Me.lbl部門から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl部門から.Visible = False
        '
        'cbo部門F
        '
        Me.cbo部門F.FormattingEnabled = True
        Me.cbo部門F.Location = New System.Drawing.Point(281, 48)
        Me.cbo部門F.Name = "cbo部門F"
        Me.cbo部門F.Size = New System.Drawing.Size(20, 20)
        Me.cbo部門F.TabIndex = 304
        Me.cbo部門F.TabStop = False
        Me.cbo部門F.Tag = "3"
        Me.cbo部門F.Visible = False
        '
        'txt部門T
        '
        Me.txt部門T.BackColor = System.Drawing.SystemColors.Window
        Me.txt部門T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt部門T.Location = New System.Drawing.Point(324, 48)
        Me.txt部門T.MaxLength = 5
        Me.txt部門T.Name = "txt部門T"
        Me.txt部門T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txt部門T.NnsDecimal = 0
        Me.txt部門T.NnsDefault = ""
        Me.txt部門T.NnsErrValue = False
        Me.txt部門T.NnsExitCheck = True
        Me.txt部門T.NnsFormat = ""
        Me.txt部門T.NnsMaxByte = 5
        Me.txt部門T.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txt部門T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt部門T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.半角英数日本語全許可
        Me.txt部門T.NnsMsg = ""
        Me.txt部門T.NnsNextFocus = True
        Me.txt部門T.NnsOnlyChar = ""
        Me.txt部門T.NnsSelAll = True
        Me.txt部門T.Nnsﾏｲﾅｽ = False
        Me.txt部門T.Size = New System.Drawing.Size(125, 20)
        Me.txt部門T.TabIndex = 307
        Me.txt部門T.Tag = "4"
        Me.txt部門T.Text = "99999"
        Me.txt部門T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt部門T.Visible = False
        '
        'txt部門F
        '
        Me.txt部門F.BackColor = System.Drawing.SystemColors.Window
        Me.txt部門F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt部門F.Location = New System.Drawing.Point(156, 48)
        Me.txt部門F.MaxLength = 5
        Me.txt部門F.Name = "txt部門F"
        Me.txt部門F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txt部門F.NnsDecimal = 0
        Me.txt部門F.NnsDefault = ""
        Me.txt部門F.NnsErrValue = False
        Me.txt部門F.NnsExitCheck = True
        Me.txt部門F.NnsFormat = ""
        Me.txt部門F.NnsMaxByte = 5
        Me.txt部門F.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txt部門F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt部門F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.半角英数日本語全許可
        Me.txt部門F.NnsMsg = "範囲エラー"
        Me.txt部門F.NnsNextFocus = True
        Me.txt部門F.NnsOnlyChar = ""
        Me.txt部門F.NnsSelAll = True
        Me.txt部門F.Nnsﾏｲﾅｽ = False
        Me.txt部門F.Size = New System.Drawing.Size(125, 20)
        Me.txt部門F.TabIndex = 306
        Me.txt部門F.Tag = "3"
        Me.txt部門F.Text = "99999"
        Me.txt部門F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt部門F.Visible = False
        '
        'lbl部門
        '
        Me.lbl部門.BackColor = System.Drawing.Color.Transparent
        Me.lbl部門.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl部門.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl部門.ForeColor = System.Drawing.Color.Black
        Me.lbl部門.Location = New System.Drawing.Point(36, 50)
        Me.lbl部門.Name = "lbl部門"
        Me.lbl部門.Size = New System.Drawing.Size(118, 20)
        Me.lbl部門.TabIndex = 305
        Me.lbl部門.Text = "部門："
        Me.lbl部門.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl部門.Visible = False
        '
        'lbl部門F
        '
        Me.lbl部門F.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl部門F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl部門F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl部門F.ForeColor = System.Drawing.Color.Blue
        Me.lbl部門F.Location = New System.Drawing.Point(156, 69)
        Me.lbl部門F.Name = "lbl部門F"
        Me.lbl部門F.Size = New System.Drawing.Size(145, 16)
        Me.lbl部門F.TabIndex = 309
        Me.lbl部門F.Text = "部門名"
        Me.lbl部門F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl部門F.Visible = False
        '
        'lbl部門T
        '
        Me.lbl部門T.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl部門T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl部門T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl部門T.ForeColor = System.Drawing.Color.Blue
        Me.lbl部門T.Location = New System.Drawing.Point(324, 69)
        Me.lbl部門T.Name = "lbl部門T"
        Me.lbl部門T.Size = New System.Drawing.Size(145, 16)
        Me.lbl部門T.TabIndex = 310
        Me.lbl部門T.Text = "部門名"
        Me.lbl部門T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl部門T.Visible = False
        '
        'lbl登録日付から
        '
        Me.lbl登録日付から.BackColor = System.Drawing.Color.Transparent
        Me.lbl登録日付から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl登録日付から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl登録日付から.ForeColor = System.Drawing.Color.Black
        Me.lbl登録日付から.Location = New System.Drawing.Point(772, 91)
        Me.lbl登録日付から.Name = "lbl登録日付から"
        Me.lbl登録日付から.Size = New System.Drawing.Size(22, 20)
        Me.lbl登録日付から.TabIndex = 303
        Me.lbl登録日付から.Text = "～"
        Me.lbl登録日付から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl登録日付から.Visible = False
        '
        'cbo登録日付F
        '
        Me.cbo登録日付F.FormattingEnabled = True
        Me.cbo登録日付F.Location = New System.Drawing.Point(752, 91)
        Me.cbo登録日付F.Name = "cbo登録日付F"
        Me.cbo登録日付F.Size = New System.Drawing.Size(20, 20)
        Me.cbo登録日付F.TabIndex = 299
        Me.cbo登録日付F.TabStop = False
        Me.cbo登録日付F.Tag = "57"
        Me.cbo登録日付F.Visible = False
        '
        'txt登録日付T
        '
        Me.txt登録日付T.BackColor = System.Drawing.SystemColors.Window
        Me.txt登録日付T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt登録日付T.Location = New System.Drawing.Point(795, 91)
        Me.txt登録日付T.MaxLength = 8
        Me.txt登録日付T.Name = "txt登録日付T"
        Me.txt登録日付T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txt登録日付T.NnsDecimal = 0
        Me.txt登録日付T.NnsDefault = ""
        Me.txt登録日付T.NnsErrValue = False
        Me.txt登録日付T.NnsExitCheck = True
        Me.txt登録日付T.NnsFormat = ""
        Me.txt登録日付T.NnsMaxByte = 8
        Me.txt登録日付T.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt登録日付T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt登録日付T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.日付入力モード
        Me.txt登録日付T.NnsMsg = "設定数値エラー"
        Me.txt登録日付T.NnsNextFocus = True
        Me.txt登録日付T.NnsOnlyChar = ""
        Me.txt登録日付T.NnsSelAll = True
        Me.txt登録日付T.Nnsﾏｲﾅｽ = False
        Me.txt登録日付T.Size = New System.Drawing.Size(125, 20)
        Me.txt登録日付T.TabIndex = 302
        Me.txt登録日付T.Tag = "20"
        Me.txt登録日付T.Text = "9999/99/99"
        Me.txt登録日付T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt登録日付T.Visible = False
        '
        'txt登録日付F
        '
        Me.txt登録日付F.BackColor = System.Drawing.SystemColors.Window
        Me.txt登録日付F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt登録日付F.Location = New System.Drawing.Point(627, 91)
        Me.txt登録日付F.MaxLength = 8
        Me.txt登録日付F.Name = "txt登録日付F"
        Me.txt登録日付F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txt登録日付F.NnsDecimal = 0
        Me.txt登録日付F.NnsDefault = ""
        Me.txt登録日付F.NnsErrValue = False
        Me.txt登録日付F.NnsExitCheck = True
        Me.txt登録日付F.NnsFormat = ""
        Me.txt登録日付F.NnsMaxByte = 8
        Me.txt登録日付F.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txt登録日付F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt登録日付F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.日付入力モード
        Me.txt登録日付F.NnsMsg = "設定数値エラー"
        Me.txt登録日付F.NnsNextFocus = True
        Me.txt登録日付F.NnsOnlyChar = ""
        Me.txt登録日付F.NnsSelAll = True
        Me.txt登録日付F.Nnsﾏｲﾅｽ = False
        Me.txt登録日付F.Size = New System.Drawing.Size(125, 20)
        Me.txt登録日付F.TabIndex = 301
        Me.txt登録日付F.Tag = "19"
        Me.txt登録日付F.Text = "9999/99/99"
        Me.txt登録日付F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt登録日付F.Visible = False
        '
        'lbl登録日付
        '
        Me.lbl登録日付.BackColor = System.Drawing.Color.Transparent
        Me.lbl登録日付.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl登録日付.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl登録日付.ForeColor = System.Drawing.Color.Black
        Me.lbl登録日付.Location = New System.Drawing.Point(507, 91)
        Me.lbl登録日付.Name = "lbl登録日付"
        Me.lbl登録日付.Size = New System.Drawing.Size(118, 20)
        Me.lbl登録日付.TabIndex = 300
        Me.lbl登録日付.Text = "登録日付："
        Me.lbl登録日付.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl登録日付.Visible = False
        '
        'lbl担当者から
        '
        Me.lbl担当者から.BackColor = System.Drawing.Color.Transparent
        Me.lbl担当者から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl担当者から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl担当者から.ForeColor = System.Drawing.Color.Black
        Me.lbl担当者から.Location = New System.Drawing.Point(772, 15)
        Me.lbl担当者から.Name = "lbl担当者から"
        Me.lbl担当者から.Size = New System.Drawing.Size(22, 20)
        Me.lbl担当者から.TabIndex = 247
        Me.lbl担当者から.Text = "～"
        Me.lbl担当者から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl担当者から.Visible = False
        '
        'lbl店舗から
        '
        Me.lbl店舗から.BackColor = System.Drawing.Color.Transparent
        Me.lbl店舗から.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl店舗から.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl店舗から.ForeColor = System.Drawing.Color.Black
        Me.lbl店舗から.Location = New System.Drawing.Point(301, 7)
        Me.lbl店舗から.Name = "lbl店舗から"
        Me.lbl店舗から.Size = New System.Drawing.Size(22, 20)
        Me.lbl店舗から.TabIndex = 246
        Me.lbl店舗から.Text = "～"
        Me.lbl店舗から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl店舗から.Visible = False
        '
        'cbo担当者T
        '
        Me.cbo担当者T.FormattingEnabled = True
        Me.cbo担当者T.Location = New System.Drawing.Point(920, 28)
        Me.cbo担当者T.Name = "cbo担当者T"
        Me.cbo担当者T.Size = New System.Drawing.Size(20, 20)
        Me.cbo担当者T.TabIndex = 171
        Me.cbo担当者T.TabStop = False
        Me.cbo担当者T.Tag = "6"
        Me.cbo担当者T.Visible = False
        '
        'cbo担当者F
        '
        Me.cbo担当者F.FormattingEnabled = True
        Me.cbo担当者F.Location = New System.Drawing.Point(752, 15)
        Me.cbo担当者F.Name = "cbo担当者F"
        Me.cbo担当者F.Size = New System.Drawing.Size(20, 20)
        Me.cbo担当者F.TabIndex = 174
        Me.cbo担当者F.TabStop = False
        Me.cbo担当者F.Tag = "5"
        Me.cbo担当者F.Visible = False
        '
        'cbo店舗T
        '
        Me.cbo店舗T.FormattingEnabled = True
        Me.cbo店舗T.Location = New System.Drawing.Point(448, 7)
        Me.cbo店舗T.Name = "cbo店舗T"
        Me.cbo店舗T.Size = New System.Drawing.Size(20, 20)
        Me.cbo店舗T.TabIndex = 177
        Me.cbo店舗T.TabStop = False
        Me.cbo店舗T.Tag = "4"
        Me.cbo店舗T.Visible = False
        '
        'cbo店舗F
        '
        Me.cbo店舗F.FormattingEnabled = True
        Me.cbo店舗F.Location = New System.Drawing.Point(281, 7)
        Me.cbo店舗F.Name = "cbo店舗F"
        Me.cbo店舗F.Size = New System.Drawing.Size(20, 20)
        Me.cbo店舗F.TabIndex = 176
        Me.cbo店舗F.TabStop = False
        Me.cbo店舗F.Tag = "3"
        Me.cbo店舗F.Visible = False
        '
        'txt担当者T
        '
        Me.txt担当者T.BackColor = System.Drawing.SystemColors.Window
        Me.txt担当者T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt担当者T.Location = New System.Drawing.Point(795, 15)
        Me.txt担当者T.MaxLength = 5
        Me.txt担当者T.Name = "txt担当者T"
        Me.txt担当者T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txt担当者T.NnsDecimal = 0
        Me.txt担当者T.NnsDefault = ""
        Me.txt担当者T.NnsErrValue = False
        Me.txt担当者T.NnsExitCheck = True
        Me.txt担当者T.NnsFormat = ""
        Me.txt担当者T.NnsMaxByte = 5
        Me.txt担当者T.NnsMaxValue = New Decimal(New Integer() {1316134911, 2328, 0, 0})
        Me.txt担当者T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt担当者T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.半角英数日本語全許可
        Me.txt担当者T.NnsMsg = "設定数値エラー"
        Me.txt担当者T.NnsNextFocus = True
        Me.txt担当者T.NnsOnlyChar = ""
        Me.txt担当者T.NnsSelAll = True
        Me.txt担当者T.Nnsﾏｲﾅｽ = False
        Me.txt担当者T.Size = New System.Drawing.Size(125, 20)
        Me.txt担当者T.TabIndex = 194
        Me.txt担当者T.Tag = "16"
        Me.txt担当者T.Text = "99999"
        Me.txt担当者T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt担当者T.Visible = False
        '
        'txt担当者F
        '
        Me.txt担当者F.BackColor = System.Drawing.SystemColors.Window
        Me.txt担当者F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt担当者F.Location = New System.Drawing.Point(627, 15)
        Me.txt担当者F.MaxLength = 5
        Me.txt担当者F.Name = "txt担当者F"
        Me.txt担当者F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txt担当者F.NnsDecimal = 0
        Me.txt担当者F.NnsDefault = ""
        Me.txt担当者F.NnsErrValue = False
        Me.txt担当者F.NnsExitCheck = True
        Me.txt担当者F.NnsFormat = ""
        Me.txt担当者F.NnsMaxByte = 5
        Me.txt担当者F.NnsMaxValue = New Decimal(New Integer() {1316134911, 2328, 0, 0})
        Me.txt担当者F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt担当者F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.半角英数日本語全許可
        Me.txt担当者F.NnsMsg = "設定数値エラー"
        Me.txt担当者F.NnsNextFocus = True
        Me.txt担当者F.NnsOnlyChar = ""
        Me.txt担当者F.NnsSelAll = True
        Me.txt担当者F.Nnsﾏｲﾅｽ = False
        Me.txt担当者F.Size = New System.Drawing.Size(125, 20)
        Me.txt担当者F.TabIndex = 191
        Me.txt担当者F.Tag = "15"
        Me.txt担当者F.Text = "99999"
        Me.txt担当者F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt担当者F.Visible = False
        '
        'txt店舗T
        '
        Me.txt店舗T.BackColor = System.Drawing.SystemColors.Window
        Me.txt店舗T.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt店舗T.Location = New System.Drawing.Point(324, 7)
        Me.txt店舗T.MaxLength = 5
        Me.txt店舗T.Name = "txt店舗T"
        Me.txt店舗T.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txt店舗T.NnsDecimal = 0
        Me.txt店舗T.NnsDefault = ""
        Me.txt店舗T.NnsErrValue = False
        Me.txt店舗T.NnsExitCheck = True
        Me.txt店舗T.NnsFormat = ""
        Me.txt店舗T.NnsMaxByte = 5
        Me.txt店舗T.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txt店舗T.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt店舗T.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.半角英数日本語全許可
        Me.txt店舗T.NnsMsg = "設定数値エラー"
        Me.txt店舗T.NnsNextFocus = True
        Me.txt店舗T.NnsOnlyChar = ""
        Me.txt店舗T.NnsSelAll = True
        Me.txt店舗T.Nnsﾏｲﾅｽ = False
        Me.txt店舗T.Size = New System.Drawing.Size(125, 20)
        Me.txt店舗T.TabIndex = 189
        Me.txt店舗T.Tag = "0"
        Me.txt店舗T.Text = "99999"
        Me.txt店舗T.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt店舗T.Visible = False
        '
        'txt店舗F
        '
        Me.txt店舗F.BackColor = System.Drawing.SystemColors.Window
        Me.txt店舗F.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt店舗F.Location = New System.Drawing.Point(156, 7)
        Me.txt店舗F.MaxLength = 5
        Me.txt店舗F.Name = "txt店舗F"
        Me.txt店舗F.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.指定なし
        Me.txt店舗F.NnsDecimal = 0
        Me.txt店舗F.NnsDefault = ""
        Me.txt店舗F.NnsErrValue = False
        Me.txt店舗F.NnsExitCheck = True
        Me.txt店舗F.NnsFormat = ""
        Me.txt店舗F.NnsMaxByte = 5
        Me.txt店舗F.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txt店舗F.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txt店舗F.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.半角英数日本語全許可
        Me.txt店舗F.NnsMsg = "設定数値エラー"
        Me.txt店舗F.NnsNextFocus = True
        Me.txt店舗F.NnsOnlyChar = ""
        Me.txt店舗F.NnsSelAll = True
        Me.txt店舗F.Nnsﾏｲﾅｽ = False
        Me.txt店舗F.Size = New System.Drawing.Size(125, 20)
        Me.txt店舗F.TabIndex = 187
        Me.txt店舗F.Tag = "0"
        Me.txt店舗F.Text = "99999"
        Me.txt店舗F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt店舗F.Visible = False
        '
        'lbl担当者
        '
        Me.lbl担当者.BackColor = System.Drawing.Color.Transparent
        Me.lbl担当者.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl担当者.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl担当者.ForeColor = System.Drawing.Color.Black
        Me.lbl担当者.Location = New System.Drawing.Point(507, 15)
        Me.lbl担当者.Name = "lbl担当者"
        Me.lbl担当者.Size = New System.Drawing.Size(118, 20)
        Me.lbl担当者.TabIndex = 188
        Me.lbl担当者.Text = "担当者："
        Me.lbl担当者.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl担当者.Visible = False
        '
        'lbl店舗
        '
        Me.lbl店舗.BackColor = System.Drawing.Color.Transparent
        Me.lbl店舗.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl店舗.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl店舗.ForeColor = System.Drawing.Color.Black
        Me.lbl店舗.Location = New System.Drawing.Point(36, 7)
        Me.lbl店舗.Name = "lbl店舗"
        Me.lbl店舗.Size = New System.Drawing.Size(118, 20)
        Me.lbl店舗.TabIndex = 186
        Me.lbl店舗.Text = "店舗："
        Me.lbl店舗.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl店舗.Visible = False
        '
        'lbl店舗F
        '
        Me.lbl店舗F.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl店舗F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl店舗F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl店舗F.ForeColor = System.Drawing.Color.Blue
        Me.lbl店舗F.Location = New System.Drawing.Point(156, 28)
        Me.lbl店舗F.Name = "lbl店舗F"
        Me.lbl店舗F.Size = New System.Drawing.Size(145, 16)
        Me.lbl店舗F.TabIndex = 268
        Me.lbl店舗F.Text = "店舗名"
        Me.lbl店舗F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl店舗F.Visible = False
        '
        'lbl店舗T
        '
        Me.lbl店舗T.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl店舗T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl店舗T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl店舗T.ForeColor = System.Drawing.Color.Blue
        Me.lbl店舗T.Location = New System.Drawing.Point(324, 28)
        Me.lbl店舗T.Name = "lbl店舗T"
        Me.lbl店舗T.Size = New System.Drawing.Size(145, 16)
        Me.lbl店舗T.TabIndex = 269
        Me.lbl店舗T.Text = "店舗名"
        Me.lbl店舗T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl店舗T.Visible = False
        '
        'lbl担当者F
        '
        Me.lbl担当者F.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl担当者F.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl担当者F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl担当者F.ForeColor = System.Drawing.Color.Blue
        Me.lbl担当者F.Location = New System.Drawing.Point(627, 36)
        Me.lbl担当者F.Name = "lbl担当者F"
        Me.lbl担当者F.Size = New System.Drawing.Size(145, 16)
        Me.lbl担当者F.TabIndex = 270
        Me.lbl担当者F.Text = "担当者名"
        Me.lbl担当者F.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl担当者F.Visible = False
        '
        'lbl担当者T
        '
        Me.lbl担当者T.BackColor = System.Drawing.Color.PaleTurquoise
        Me.lbl担当者T.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl担当者T.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl担当者T.ForeColor = System.Drawing.Color.Blue
        Me.lbl担当者T.Location = New System.Drawing.Point(795, 36)
        Me.lbl担当者T.Name = "lbl担当者T"
        Me.lbl担当者T.Size = New System.Drawing.Size(145, 16)
        Me.lbl担当者T.TabIndex = 271
        Me.lbl担当者T.Text = "担当者名"
        Me.lbl担当者T.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl担当者T.Visible = False
        '
        'Tab売上選択
        '
        Me.Tab売上選択.BackColor = System.Drawing.Color.LightGray
        Me.Tab売上選択.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Tab売上選択.Location = New System.Drawing.Point(4, 34)
        Me.Tab売上選択.Name = "Tab売上選択"
        Me.Tab売上選択.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab売上選択.Size = New System.Drawing.Size(976, 394)
        Me.Tab売上選択.TabIndex = 1
        Me.Tab売上選択.Text = "売上選択"
        Me.Tab売上選択.UseVisualStyleBackColor = True
        '
        'ProductSearchForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1013, 713)
        Me.ControlBox = False
        Me.Controls.Add(Me.Tab選択)
        Me.Controls.Add(Me.lblMemo1)
        Me.Controls.Add(Me.CntFP)
        Me.Controls.Add(Me.CntHP)
        Me.Controls.Add(Me.gbx対象範囲)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ProductSearchForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = ""
        Me.gbx対象範囲.ResumeLayout(False)
        Me.gbx対象範囲.PerformLayout()
        Me.Tab選択.ResumeLayout(False)
        Me.Tab商品選択.ResumeLayout(False)
        Me.Tab商品選択.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
