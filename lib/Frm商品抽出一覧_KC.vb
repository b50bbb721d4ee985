Option Explicit On

Imports System.IO
Imports System.Linq
Imports System.Text
Imports Oracle.DataAccess.Client

Namespace Frm商品抽出一覧_KC

    '----------------------------------------------------------------------
    '   画面名  :   商品一覧データ出力
    '   機能    :   呼び出し元が抽出した (店舗, 商品) の組を一覧表示し、
    '               設定の CSV 出力フォルダへ Shift_JIS の CSV で出力する。
    '               接続は渡されないので、表示のたびにプログラムの設定で自分で開く。
    '----------------------------------------------------------------------
    Public Class mFrm商品抽出一覧_KC
        Inherits System.Windows.Forms.Form

#Region "<< 呼び出し元が渡す項目 >>"
        ''' <summary>
        ''' Copied into lblタイトル every time the form becomes visible, so the caller can change it
        ''' between showings.
        ''' </summary>
        Public HeaderTitle As String
        ''' <summary>
        ''' Shown with the format "####0", so 0 prints as "0" and 42 as "42".
        ''' </summary>
        Public lng担当者 As Long
        ''' <summary>
        ''' Any value other than 1 adds the 店舗 and 店舗名 columns. The SQL still filters on TENPO(i)
        ''' either way, so the caller should pass store 0 when this is 1.
        ''' </summary>
        Public SyohnTenpoLock As Integer        '1: 商品は会社で一つ (店舗 0)、店舗列を出さない
        Public 項目定義_File As String          'CSV ファイル名 (拡張子なし)
        ''' <summary>
        ''' TENPO and SYOHN are parallel arrays: entry i pairs store TENPO(i) with product SYOHN(i),
        ''' and both must hold at least SYOHN_Max entries.
        ''' </summary>
        Public TENPO() As Integer
        Public SYOHN() As Long
        ''' <summary>
        ''' Zero or less runs no queries, which gives a grid and CSV with headers only.
        ''' </summary>
        Public SYOHN_Max As Integer             'TENPO()/SYOHN() の件数 (0 ～ SYOHN_Max - 1)
        ''' <summary>
        ''' These name tables are searched with Rows.Find, so each needs a primary key on its code
        ''' column and a column named NM.
        ''' </summary>
        Public dtbTENPO As DataTable
        Public dtbBUMON As DataTable
        Public dtbSIIRE As DataTable
        Public dtbMAKER As DataTable
#End Region

#Region "<< 定義 >>"
        Private Shift_JIS As Encoding = Encoding.GetEncoding("Shift_JIS")       '文字コード=Shift_JIS
        ''' <summary>
        ''' Created anew on each showing and released in FormClosed, so each showing gets its own
        ''' connection.
        ''' </summary>
        Private mobjCommDB As clsCommDB.mclsCommDB
        ''' <summary>
        ''' Rebuilt on each showing; the grid displays it and the CSV button writes it, so both
        ''' always hold the same rows and column order.
        ''' </summary>
        Private mdtb一覧 As DataTable
#End Region

#Region "<< 画面部品 >>"
        Friend WithEvents lblタイトル As System.Windows.Forms.Label
        Friend WithEvents lbl担当者 As System.Windows.Forms.Label
        Friend WithEvents dgv一覧 As System.Windows.Forms.DataGridView
        Friend WithEvents lblメッセージ As System.Windows.Forms.Label
        Friend WithEvents btn出力 As System.Windows.Forms.Button
        Friend WithEvents btn終了 As System.Windows.Forms.Button

        Public Sub New()
            InitializeComponent()
        End Sub

        Private Sub InitializeComponent()
            Me.lblタイトル = New System.Windows.Forms.Label()
            Me.lbl担当者 = New System.Windows.Forms.Label()
            Me.dgv一覧 = New System.Windows.Forms.DataGridView()
            Me.lblメッセージ = New System.Windows.Forms.Label()
            Me.btn出力 = New System.Windows.Forms.Button()
            Me.btn終了 = New System.Windows.Forms.Button()
            CType(Me.dgv一覧, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'lblタイトル
            '
            Me.lblタイトル.AutoSize = True
            Me.lblタイトル.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            Me.lblタイトル.Location = New System.Drawing.Point(12, 6)
            Me.lblタイトル.Name = "lblタイトル"
            '
            'lbl担当者
            '
            Me.lbl担当者.Location = New System.Drawing.Point(720, 15)
            Me.lbl担当者.Name = "lbl担当者"
            Me.lbl担当者.Size = New System.Drawing.Size(250, 20)
            Me.lbl担当者.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            '
            'dgv一覧
            '
            Me.dgv一覧.AllowUserToAddRows = False
            Me.dgv一覧.AllowUserToDeleteRows = False
            Me.dgv一覧.Location = New System.Drawing.Point(12, 44)
            Me.dgv一覧.Name = "dgv一覧"
            Me.dgv一覧.ReadOnly = True
            Me.dgv一覧.RowHeadersVisible = False
            Me.dgv一覧.Size = New System.Drawing.Size(958, 560)
            '
            'lblメッセージ
            '
            Me.lblメッセージ.Location = New System.Drawing.Point(12, 614)
            Me.lblメッセージ.Name = "lblメッセージ"
            Me.lblメッセージ.Size = New System.Drawing.Size(720, 32)
            '
            'btn出力
            '
            Me.btn出力.Location = New System.Drawing.Point(758, 614)
            Me.btn出力.Name = "btn出力"
            Me.btn出力.Size = New System.Drawing.Size(100, 32)
            Me.btn出力.Text = "CSV出力"
            '
            'btn終了
            '
            Me.btn終了.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.btn終了.Location = New System.Drawing.Point(870, 614)
            Me.btn終了.Name = "btn終了"
            Me.btn終了.Size = New System.Drawing.Size(100, 32)
            Me.btn終了.Text = "終了"
            '
            'mFrm商品抽出一覧_KC
            '
            Me.CancelButton = Me.btn終了
            Me.ClientSize = New System.Drawing.Size(982, 658)
            Me.Controls.Add(Me.lblタイトル)
            Me.Controls.Add(Me.lbl担当者)
            Me.Controls.Add(Me.dgv一覧)
            Me.Controls.Add(Me.lblメッセージ)
            Me.Controls.Add(Me.btn出力)
            Me.Controls.Add(Me.btn終了)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "mFrm商品抽出一覧_KC"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = "商品一覧データ出力"
            CType(Me.dgv一覧, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
        End Sub
#End Region

#Region "<< イベント >>"
        '---------------------------------------------------------------------------
        ' 機能      : 表示時処理
        '
        ' 機能説明  : 同じ画面が F12 のたびに渡す項目を変えて表示されるので、
        '             表示されるたびに接続を開き、一覧を作り直す
        '
        ' 備考      : 接続できない時はメッセージを出して閉じる
        '---------------------------------------------------------------------------
        Private Sub mFrm商品抽出一覧_KC_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
            ' VisibleChanged also fires when the form is hidden; only the change to visible
            ' reloads.
            If Me.Visible = False Then Exit Sub

            lblタイトル.Text = HeaderTitle
            lbl担当者.Text = "担当者:" & Format(lng担当者, "####0")
            lblメッセージ.Text = ""

            '-- プログラムの設定で接続 --
            mobjCommDB = New clsCommDB.mclsCommDB
            mobjCommDB.mstrPATH = Application.StartupPath
            ' OrElse skips the database open when the settings file cannot be read. pfc共通開始 also
            ' resolves the CSV output folder that btn出力_Click uses later.
            If mobjCommDB.pfc共通開始(Nothing) = False OrElse mobjCommDB.pfcDBOpen() = False Then
                MsgBox("データベースに接続できませんでした。")
                ' Closing here still raises FormClosed, which closes the connection object.
                Me.Close()
                Exit Sub
            End If

            sub一覧作成()
            ' Bound after the table is built, so the grid's columns follow it, including whether
            ' the store columns exist.
            dgv一覧.DataSource = mdtb一覧
            ' AllCells sizes each column to the wider of its header and its longest value.
            dgv一覧.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)

        End Sub

        '---------------------------------------------------------------------------
        ' 機能      : 終了時処理
        '
        ' 機能説明  : 表示時に開いた接続を閉じる (設定ファイルには書き戻さない)
        '---------------------------------------------------------------------------
        Private Sub mFrm商品抽出一覧_KC_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
            mobjCommDB.mcnnMate.Close()
            mobjCommDB = Nothing
        End Sub

        '---------------------------------------------------------------------------
        ' 機能      : CSV出力ボタン
        '
        ' 機能説明  : 一覧を 項目定義_File & ".csv" として設定の CSV 出力フォルダへ出力する
        '
        ' 備考      : 1 行目は見出し。各値は "" で囲み、値の中の " は二重にする
        '---------------------------------------------------------------------------
        Private Sub btn出力_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn出力.Click
            ' The folder is already combined with the startup folder and created by pfc共通開始, so a
            ' setting of "CSV" with 項目定義_File "LIST" writes CSV\LIST.csv under the application
            ' folder.
            Dim strFile As String = Path.Combine(mobjCommDB.Xml初期設定.XmlCSV_WRITE_PATH, 項目定義_File & ".csv")
            ' False overwrites any existing file of that name instead of appending.
            Dim stmCSV As New StreamWriter(strFile, False, Shift_JIS)

            ' The header comes from the column names in table order, which is the same order
            ' ItemArray uses for each data row below.
            stmCSV.WriteLine(fncCSV行(mdtb一覧.Columns.Cast(Of DataColumn)().Select(Function(col) col.ColumnName).ToArray()))
            For Each dtr As DataRow In mdtb一覧.Rows
                stmCSV.WriteLine(fncCSV行(dtr.ItemArray))
            Next
            stmCSV.Close()

            ' Reports the number of data rows written, not counting the header, and the full path.
            lblメッセージ.Text = Format(mdtb一覧.Rows.Count, "#0") & "件 出力しました。" & strFile

        End Sub
#End Region

#Region "<< 処理 >>"
        '---------------------------------------------------------------------------
        ' 機能      : 一覧作成
        '
        ' 機能説明  : 渡された (TENPO, SYOHN) の組ごとに商品を読み、
        '             店舗・商品・部門・仕入先・メーカーのコードと名称を一覧にする
        '
        ' 備考      : 店舗ロック 1 の時は店舗の列を作らない。見つからない組は飛ばす。
        '---------------------------------------------------------------------------
        Private Sub sub一覧作成()
            ' One command is reused for every pair; only its parameters change in each pass.
            Dim cmdSYOHN As New OracleCommand
            Dim dtrSYOHN As OracleDataReader
            Dim dtr As DataRow
            Dim i As Integer

            mdtb一覧 = New DataTable
            ' The store columns are added first when present, so they lead both the grid and the
            ' CSV.
            If SyohnTenpoLock <> 1 Then
                mdtb一覧.Columns.Add("店舗", GetType(Integer))
                mdtb一覧.Columns.Add("店舗名", GetType(String))
            End If
            mdtb一覧.Columns.Add("商品コード", GetType(Long))
            mdtb一覧.Columns.Add("商品名", GetType(String))
            mdtb一覧.Columns.Add("部門", GetType(Integer))
            mdtb一覧.Columns.Add("部門名", GetType(String))
            mdtb一覧.Columns.Add("仕入先", GetType(Integer))
            mdtb一覧.Columns.Add("仕入先名", GetType(String))
            mdtb一覧.Columns.Add("メーカー", GetType(Integer))
            mdtb一覧.Columns.Add("メーカー名", GetType(String))

            cmdSYOHN.Connection = mobjCommDB.mcnnMate
            ' NVL turns a NULL code into 0 so the CInt conversions below succeed; a 0 then looks
            ' up as "" unless the name table has a row for code 0.
            cmdSYOHN.CommandText = "SELECT NM, NVL(BUMON, 0) AS BUMON, NVL(SIIRE, 0) AS SIIRE, NVL(MAKER, 0) AS MAKER" _
                                 & "  FROM SYOHN" _
                                 & " WHERE KAISYA = :KAISYA AND TENPO = :TENPO AND CD = :CD"

            ' Runs one query per pair. Pairs with no SYOHN row are skipped, so the list can have
            ' fewer rows than SYOHN_Max.
            For i = 0 To SYOHN_Max - 1
                ' Cleared each pass so the three parameters are not added again on top of the
                ' previous ones.
                cmdSYOHN.Parameters.Clear()
                ' The company comes from the terminal settings file, not from the caller.
                cmdSYOHN.Parameters.Add(New OracleParameter("KAISYA", mobjCommDB.Xml初期設定.Xml会社))
                cmdSYOHN.Parameters.Add(New OracleParameter("TENPO", TENPO(i)))
                cmdSYOHN.Parameters.Add(New OracleParameter("CD", SYOHN(i)))

                dtrSYOHN = cmdSYOHN.ExecuteReader()
                ' Only the first matching row is used.
                If dtrSYOHN.Read() Then
                    dtr = mdtb一覧.NewRow
                    If SyohnTenpoLock <> 1 Then
                        dtr("店舗") = TENPO(i)
                        dtr("店舗名") = fnc名称(dtbTENPO, TENPO(i))
                    End If
                    dtr("商品コード") = SYOHN(i)
                    dtr("商品名") = dtrSYOHN("NM").ToString
                    dtr("部門") = CInt(dtrSYOHN("BUMON"))
                    ' The code just stored is read back from the row and converted to Integer for
                    ' the name lookup.
                    dtr("部門名") = fnc名称(dtbBUMON, dtr("部門"))
                    dtr("仕入先") = CInt(dtrSYOHN("SIIRE"))
                    dtr("仕入先名") = fnc名称(dtbSIIRE, dtr("仕入先"))
                    dtr("メーカー") = CInt(dtrSYOHN("MAKER"))
                    dtr("メーカー名") = fnc名称(dtbMAKER, dtr("メーカー"))
                    mdtb一覧.Rows.Add(dtr)
                End If
                ' Closed each pass so the same command can run the next ExecuteReader.
                dtrSYOHN.Close()
            Next

        End Sub

        '---------------------------------------------------------------------------
        ' 機能      : 名称取得
        '
        ' 返り値    : 呼び出し元の名称表 (CD が主キー) のコードの名称 (無い時 "")
        '---------------------------------------------------------------------------
        Private Function fnc名称(ByVal dtb As DataTable, ByVal intCD As Integer) As String
            ' Rows.Find searches by the table's primary key, so with a key on code, code 5 finds
            ' the row whose key is 5.
            Dim dr As DataRow = dtb.Rows.Find(intCD)
            If dr Is Nothing Then Return ""
            Return dr("NM").ToString
        End Function

        '---------------------------------------------------------------------------
        ' 機能      : CSV 行編集
        '
        ' 返り値    : 各値を "" で囲み (値の中の " は二重にする)、カンマでつないだ 1 行
        '---------------------------------------------------------------------------
        Private Function fncCSV行(ByVal objValue() As Object) As String
            ' Each value is quoted and inner quotes doubled, so the values 12 and ab"c become
            ' "12","ab""c"; a DBNull value prints as "".
            Return Join(Array.ConvertAll(objValue, Function(obj) """" & Replace(obj.ToString, """", """""") & """"), ",")
        End Function
#End Region

    End Class
End Namespace
