Option Explicit On

Imports System.IO
Imports System.Text
Imports System.Xml.Serialization

'----------------------------------------------------------------------
'   画面名  :   画面設定 (F17)
'   機能    :   画面定義ファイル INI\H0561KC_商品抽出.xml の項目 1～21 について
'               名称・使用(Flag)・初期値From/To を一覧表示し、変更した列だけを
'               同じ形 (固定幅・Shift_JIS) で書き戻す。次回起動時に反映される。
'----------------------------------------------------------------------
Public Class FrmH0561KC_設定
    Inherits System.Windows.Forms.Form

#Region "<< 定義 >>"
    ''' <summary>
    ''' This path is appended to gstrAPL_PATH both for reading in Load and for writing in
    ''' btn保存_Click, so both work on one file.
    ''' </summary>
    Private mstr画面定義_File As String = "\INI\H0561KC_商品抽出.xml"
    Private Shift_JIS As Encoding = Encoding.GetEncoding("Shift_JIS")       '文字コード=Shift_JIS
    ''' <summary>
    ''' The same serializer reads and writes, so the saved file keeps the XmlData shape that was
    ''' read.
    ''' </summary>
    Private serializer As XmlSerializer = New XmlSerializer(GetType(ProductSearchForm.XmlData))
    '読み込んだ画面定義。構造体 XmlData をボックス化したまま保持し、フィールドを名前で読み書きする
    '(Object の変数だと VB が受け渡しのたびに複写し、SetValue が複写を書き換えてしまうので ValueType で持つ)
    Private mobjXml画面定義 As ValueType

    '項目 1～21 の XmlData フィールド (subXml_to_項目Data が項目へ読み込む順)
    Private ReadOnly mstr項目Field() As String = {Nothing, _
        "Xml店舗", "Xml部門", "Xml仕入", "Xmlメーカー", "Xmlクラス", "Xmlレポート", "Xml商品", _
        "Xml担当者", "Xml棚番号", "Xml登録日付", "Xml最終売上", "Xml品番", "Xmlカラー", "Xmlサイズ", _
        "Xmlメーカー名称", "Xml速報在庫", "Xml季節", "Xmlカラー名称", "Xmlサイズ名称", "Xml免税区分", _
        "Xml発注タイプ"}

    '項目行の列 (sub各項目定義変換処理 と同じ位置)
    Private Const mintCOL_名称 As Integer = 1
    ''' <summary>
    ''' These are indexes into an item line split on commas. Only columns 1, 2, 13 and 14 are shown
    ''' or edited here; all the other columns are written back as they were read.
    ''' </summary>
    Private Const mintCOL_Flag As Integer = 2
    Private Const mintCOL_InitFrom As Integer = 13
    Private Const mintCOL_InitTo As Integer = 14
#End Region

#Region "<< 画面部品 >>"
    Friend WithEvents lblタイトル As System.Windows.Forms.Label
    Friend WithEvents lbl説明 As System.Windows.Forms.Label
    Friend WithEvents dgv項目 As System.Windows.Forms.DataGridView
    Friend WithEvents colNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col項目名 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col使用 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents col初期値From As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col初期値To As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblメッセージ As System.Windows.Forms.Label
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn取消 As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lblタイトル = New System.Windows.Forms.Label()
        Me.lbl説明 = New System.Windows.Forms.Label()
        Me.dgv項目 = New System.Windows.Forms.DataGridView()
        Me.colNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col項目名 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col使用 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.col初期値From = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col初期値To = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblメッセージ = New System.Windows.Forms.Label()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn取消 = New System.Windows.Forms.Button()
        CType(Me.dgv項目, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblタイトル
        '
        Me.lblタイトル.AutoSize = True
        Me.lblタイトル.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblタイトル.Location = New System.Drawing.Point(12, 6)
        Me.lblタイトル.Name = "lblタイトル"
        Me.lblタイトル.Text = "画面設定"
        '
        'lbl説明
        '
        Me.lbl説明.Location = New System.Drawing.Point(12, 40)
        Me.lbl説明.Name = "lbl説明"
        Me.lbl説明.Size = New System.Drawing.Size(600, 18)
        Me.lbl説明.Text = "使用する項目と初期値を設定します。保存した設定は次回起動時に反映されます。"
        '
        'colNo
        '
        Me.colNo.HeaderText = "No"
        Me.colNo.Name = "colNo"
        Me.colNo.ReadOnly = True
        Me.colNo.Width = 40
        '
        'col項目名
        '
        Me.col項目名.HeaderText = "項目名"
        Me.col項目名.Name = "col項目名"
        Me.col項目名.ReadOnly = True
        Me.col項目名.Width = 160
        '
        'col使用
        '
        Me.col使用.HeaderText = "使用"
        Me.col使用.Name = "col使用"
        Me.col使用.Width = 50
        '
        'col初期値From
        '
        Me.col初期値From.HeaderText = "初期値From"
        Me.col初期値From.Name = "col初期値From"
        Me.col初期値From.Width = 150
        '
        'col初期値To
        '
        Me.col初期値To.HeaderText = "初期値To"
        Me.col初期値To.Name = "col初期値To"
        Me.col初期値To.Width = 150
        '
        'dgv項目
        '
        Me.dgv項目.AllowUserToAddRows = False
        Me.dgv項目.AllowUserToDeleteRows = False
        Me.dgv項目.AllowUserToResizeRows = False
        Me.dgv項目.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colNo, Me.col項目名, Me.col使用, Me.col初期値From, Me.col初期値To})
        Me.dgv項目.Location = New System.Drawing.Point(12, 62)
        Me.dgv項目.Name = "dgv項目"
        Me.dgv項目.RowHeadersVisible = False
        Me.dgv項目.Size = New System.Drawing.Size(600, 520)
        '
        'lblメッセージ
        '
        Me.lblメッセージ.ForeColor = System.Drawing.Color.Red
        Me.lblメッセージ.Location = New System.Drawing.Point(12, 590)
        Me.lblメッセージ.Name = "lblメッセージ"
        Me.lblメッセージ.Size = New System.Drawing.Size(600, 18)
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(400, 614)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(100, 32)
        Me.btn保存.Text = "保存"
        '
        'btn取消
        '
        Me.btn取消.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn取消.Location = New System.Drawing.Point(512, 614)
        Me.btn取消.Name = "btn取消"
        Me.btn取消.Size = New System.Drawing.Size(100, 32)
        Me.btn取消.Text = "取消"
        '
        'FrmH0561KC_設定
        '
        Me.CancelButton = Me.btn取消
        Me.ClientSize = New System.Drawing.Size(624, 658)
        Me.Controls.Add(Me.lblタイトル)
        Me.Controls.Add(Me.lbl説明)
        Me.Controls.Add(Me.dgv項目)
        Me.Controls.Add(Me.lblメッセージ)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn取消)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmH0561KC_設定"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設定"
        CType(Me.dgv項目, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub
#End Region

#Region "<< イベント >>"
    '---------------------------------------------------------------------------
    ' 機能      : 起動時処理
    '
    ' 機能説明  : 画面定義ファイルを読み、項目 1～21 を一覧に並べる
    '
    ' 備考      : ファイルは起動時 (subXml_画面定義_Read) に作られているのでそのまま読む
    '---------------------------------------------------------------------------
    Private Sub FrmH0561KC_設定_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The file is read as Shift_JIS, the same encoding btn保存_Click uses when it writes.
        Dim stmXml画面定義 As New StreamReader(gstrAPL_PATH & mstr画面定義_File, Shift_JIS)
        Dim strData() As String
        Dim intI As Integer

        ' Deserialize returns the XmlData boxed as Object. Keeping that single box in the
        ' ValueType field means later GetValue/SetValue calls act on this one copy.
        mobjXml画面定義 = serializer.Deserialize(stmXml画面定義)
        stmXml画面定義.Close()

        dgv項目.Rows.Clear()
        ' Each row holds No = intI, the trimmed name, 使用 checked when the Flag column is 1, and
        ' From/To formatted by fnc初期値表示. For example, a From column of 000120 on a numeric item
        ' shows as 120.
        For intI = 1 To gintMax項目
            '古いファイルで省略された項目 (起動時も読み飛ばす) は並べない
            If fnc項目行(intI) = Nothing Then Continue For
            strData = Split(fnc項目行(intI), ",")
            dgv項目.Rows.Add(intI, strData(mintCOL_名称).Trim, CInt(strData(mintCOL_Flag)) = 1, _
                             fnc初期値表示(intI, strData(mintCOL_InitFrom)), _
                             fnc初期値表示(intI, strData(mintCOL_InitTo)))
        Next

    End Sub

    '---------------------------------------------------------------------------
    ' 機能      : 保存ボタン
    '
    ' 機能説明  : 入力を確認し、変えた列だけを書き換えて画面定義ファイルへ保存して閉じる
    '
    ' 備考      : 数値項目に数値以外、またはどの項目にもカンマがあれば保存しない
    '---------------------------------------------------------------------------
    Private Sub btn保存_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn保存.Click
        Dim dgvRow As DataGridViewRow
        Dim strData() As String
        Dim intI As Integer

        ' EndEdit commits any cell still being edited, so the checks below see its value.
        dgv項目.EndEdit()

        '-- 入力チェック --
        For Each dgvRow In dgv項目.Rows
            ' Both initial-value cells of every row are checked before anything is changed. The
            ' first bad cell stops the save, shows the message and moves the cursor to that cell.
            For Each dgvCell As DataGridViewCell In New DataGridViewCell() {dgvRow.Cells(col初期値From.Index), dgvRow.Cells(col初期値To.Index)}
                If fnc初期値チェック(CInt(dgvRow.Cells(colNo.Index).Value), fncセル文字(dgvCell)) = False Then
                    lblメッセージ.Text = dgvRow.Cells(col項目名.Index).Value & " の初期値が正しくありません。"
                    dgv項目.CurrentCell = dgvCell
                    Exit Sub
                End If
            Next
        Next

        '-- 変更した列の書き換え --
        For Each dgvRow In dgv項目.Rows
            ' Column No holds the item number 1–21. It selects the XmlData field and also decides
            ' whether the item is text.
            intI = CInt(dgvRow.Cells(colNo.Index).Value)
            strData = Split(fnc項目行(intI), ",")

            ' A column is rewritten only when the shown value differs. Untouched columns keep
            ' their exact original text, padding and zeros.
            If (CInt(strData(mintCOL_Flag)) = 1) <> CBool(dgvRow.Cells(col使用.Index).Value) Then
                strData(mintCOL_Flag) = fnc列編集(strData(mintCOL_Flag), IIf(CBool(dgvRow.Cells(col使用.Index).Value), "1", "0"), False)
            End If
            If fnc初期値表示(intI, strData(mintCOL_InitFrom)) <> fncセル文字(dgvRow.Cells(col初期値From.Index)) Then
                ' For example, an old column of 000120 with a cell value of 95 on a numeric item
                ' becomes 000095, keeping the width of 6.
                strData(mintCOL_InitFrom) = fnc列編集(strData(mintCOL_InitFrom), fncセル文字(dgvRow.Cells(col初期値From.Index)), fnc文字項目(intI))
            End If
            If fnc初期値表示(intI, strData(mintCOL_InitTo)) <> fncセル文字(dgvRow.Cells(col初期値To.Index)) Then
                strData(mintCOL_InitTo) = fnc列編集(strData(mintCOL_InitTo), fncセル文字(dgvRow.Cells(col初期値To.Index)), fnc文字項目(intI))
            End If

            ' Join rebuilds the line, and SetValue updates the held boxed struct in place.
            ' Unchanged rows are written back identical.
            GetType(ProductSearchForm.XmlData).GetField(mstr項目Field(intI)).SetValue(mobjXml画面定義, Join(strData, ","))
        Next

        '-- 書き込み (subXML_NoFile と同じ形) --
        Dim objStreamWriter As New StreamWriter(gstrAPL_PATH & mstr画面定義_File, False, Shift_JIS)
        ' All of the XmlData read in Load is written back, including any fields outside items
        ' 1–21.
        serializer.Serialize(objStreamWriter, mobjXml画面定義)
        objStreamWriter.Close()

        ' The dialog closes with OK only after the file has been written.
        Me.DialogResult = DialogResult.OK

    End Sub
#End Region

#Region "<< 処理 >>"
    '---------------------------------------------------------------------------
    ' 機能      : 項目行取得
    '
    ' 返り値    : 項目 intI の 19 列のカンマ区切り行 (ファイルに無い時 Nothing)
    '---------------------------------------------------------------------------
    Private Function fnc項目行(ByVal intI As Integer) As String
        ' GetValue reads the named string field from the boxed XmlData. For an item missing from
        ' an older file it returns Nothing, which Load uses to skip that item.
        Return GetType(ProductSearchForm.XmlData).GetField(mstr項目Field(intI)).GetValue(mobjXml画面定義)
    End Function

    '---------------------------------------------------------------------------
    ' 機能      : 文字項目判定
    '
    ' 返り値    : True = 初期値が文字 (品番・メーカー名称・カラー名称・サイズ名称)
    '
    ' 備考      : sub各項目定義変換処理 の文字入力の項目と同じ
    '---------------------------------------------------------------------------
    Private Function fnc文字項目(ByVal intI As Integer) As Boolean
        Select Case intI
            ' By the order of mstr項目Field, these are 12 品番, 15 メーカー名称, 18 カラー名称 and 19 サイズ名称.
            Case 12, 15, 18, 19
                Return True
            Case Else
                Return False
        End Select
    End Function

    '---------------------------------------------------------------------------
    ' 機能      : 初期値表示
    '
    ' 返り値    : 列の値を画面に出す形 (文字は前後空白なし、数値は先頭の 0 なし)
    '---------------------------------------------------------------------------
    Private Function fnc初期値表示(ByVal intI As Integer, ByVal strCol As String) As String
        If fnc文字項目(intI) Then
            Return strCol.Trim
        Else
            ' Numeric columns are zero-padded in the file, and CLng drops the padding; for
            ' example, 00099999 shows as 99999. The column must therefore hold a number.
            Return CLng(strCol).ToString
        End If
    End Function

    '---------------------------------------------------------------------------
    ' 機能      : 初期値チェック
    '
    ' 返り値    : True = 保存できる (カンマなし、数値項目は数値)
    '---------------------------------------------------------------------------
    Private Function fnc初期値チェック(ByVal intI As Integer, ByVal strValue As String) As Boolean
        ' A comma would split the line into extra columns on the next read, so it is refused for
        ' every item.
        If InStr(strValue, ",") > 0 Then Return False
        If fnc文字項目(intI) Then Return True
        ' Numeric items must pass IsNumeric. Text items accept anything without a comma, including
        ' an empty value.
        Return IsNumeric(strValue)
    End Function

    '---------------------------------------------------------------------------
    ' 機能      : 列編集
    '
    ' 返り値    : 新しい値を元の列と同じ幅にした文字列
    '             (数値は先頭を 0 で、文字は後ろを空白で埋める)
    '---------------------------------------------------------------------------
    Private Function fnc列編集(ByVal strOld As String, ByVal strValue As String, ByVal bln文字 As Boolean) As String
        If bln文字 Then
            ' Text is padded with spaces to the old width. PadRight never shortens, so a longer
            ' value is kept whole and the column grows.
            Return strValue.PadRight(strOld.Length)
        Else
            ' The format string has one 0 per old character; for example, a width of 4 and the
            ' value 7 give 0007. A number with more digits than the width is written in full.
            Return Format(CLng(strValue), New String("0"c, strOld.Length))
        End If
    End Function

    '---------------------------------------------------------------------------
    ' 機能      : セル文字取得
    '
    ' 返り値    : セルの値 (空の時 "")
    '---------------------------------------------------------------------------
    Private Function fncセル文字(ByVal dgvCell As DataGridViewCell) As String
        ' Convert.ToString turns a Nothing cell value into "", so empty cells are compared and
        ' checked as empty text.
        Return Convert.ToString(dgvCell.Value)
    End Function
#End Region

End Class
