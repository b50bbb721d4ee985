''' <summary>
''' パスワード入力画面 (担当者チェック)
''' ShowDialog の後、mintPassWord に入力されたパスワードが入る (表示ごとに 0 へ戻すため、取消は一致しない)
''' </summary>
Public Class FrmPassWord
    Inherits System.Windows.Forms.Form

#Region "<< 公開項目 >>"
    ''' <summary>
    ''' Holds the parsed entry only after OK. MaxLength 8 keeps the text within Integer range, so a
    ''' non-numeric entry such as "12ab" is the only OK case that still leaves 0.
    ''' </summary>
    Public mintPassWord As Integer                  '入力パスワード
#End Region

#Region "<< コントロール >>"
    ''' <summary>
    ''' These controls are created and placed in InitializeComponent. btnOK has no DialogResult of
    ''' its own, so only btnOK_Click closes the dialog with OK.
    ''' </summary>
    Friend WithEvents lblPassWord As System.Windows.Forms.Label
    Friend WithEvents txtPassWord As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
#End Region

    ''' <summary>
    ''' The constructor builds the controls only. The entry is reset each time the form is shown,
    ''' not here.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    '---------------------------------------------------------------------------
    ' 機能      : 画面部品の作成
    '
    ' 返り値    : なし
    '
    ' 機能説明  : ラベル・パスワード入力 (伏字)・OK/取消 を置く。Enter = OK、Esc = 取消
    '
    ' 備考      : 
    '---------------------------------------------------------------------------
    Private Sub InitializeComponent()
        Me.lblPassWord = New System.Windows.Forms.Label
        Me.txtPassWord = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblPassWord
        '
        Me.lblPassWord.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPassWord.Location = New System.Drawing.Point(20, 24)
        Me.lblPassWord.Size = New System.Drawing.Size(90, 20)
        Me.lblPassWord.Text = "パスワード"
        Me.lblPassWord.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPassWord
        '
        Me.txtPassWord.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPassWord.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPassWord.Location = New System.Drawing.Point(115, 22)
        Me.txtPassWord.MaxLength = 8
        Me.txtPassWord.PasswordChar = "*"c
        Me.txtPassWord.Size = New System.Drawing.Size(120, 20)
        Me.txtPassWord.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.LightGray
        Me.btnOK.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOK.Location = New System.Drawing.Point(60, 64)
        Me.btnOK.Size = New System.Drawing.Size(80, 28)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.LightGray
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(150, 64)
        Me.btnCancel.Size = New System.Drawing.Size(80, 28)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "取消"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'FrmPassWord
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(290, 110)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblPassWord)
        Me.Controls.Add(Me.txtPassWord)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "パスワード入力"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    '---------------------------------------------------------------------------
    ' 機能      : パスワード入力画面 表示
    '
    ' 返り値    : OK / Cancel
    '
    ' 機能説明  : 前回の入力を消してから表示する
    '
    ' 備考      : 
    '---------------------------------------------------------------------------
    Public Shadows Function ShowDialog() As DialogResult
        ' The same form object can be shown again and again. Without this reset, an earlier entry
        ' would still be there after a later cancel.
        mintPassWord = 0
        txtPassWord.Text = ""
        ' Focus starts in the box, so the user can type at once and Enter reaches btnOK through
        ' AcceptButton.
        Me.ActiveControl = txtPassWord
        Return MyBase.ShowDialog()
    End Function

    '---------------------------------------------------------------------------
    ' 機能      : OK
    '
    ' 返り値    : なし
    '
    ' 機能説明  : 入力された数字をパスワードにして閉じる (数字でない時は 0 のまま)
    '
    ' 備考      : 
    '---------------------------------------------------------------------------
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' TryParse writes 0 when parsing fails, so a bad entry never keeps an older number.
        Integer.TryParse(txtPassWord.Text, mintPassWord)
        ' Setting DialogResult closes the modal form and becomes the value that MyBase.ShowDialog
        ' returns.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
