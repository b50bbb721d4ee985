Imports Oracle.DataAccess.Client

Namespace frmMASTER_GET

    '---------------------------------------------------------------------------
    ' 機能      : マスタ検索画面
    '
    ' 機能説明  : mintInMaster のマスタ (3 店舗, 5 部門, 8 仕入先, 9 メーカー, 23 クラス,
    '             14 担当者, 30 品番, 13 その他名称 (mintInMasterSub = MAIN)) の会社分を
    '             コードと名称で一覧し、選んだ行を mlngOutCD mstrOutCD mstrOutNM に返す
    '
    ' 備考      : 抽出条件 (mblnInCond1_Flag / mblnInCond2_Flag) は一覧の上に表示する
    '             品番は条件1のメーカー範囲 (フラグなしの時は From = To の1メーカー) に絞る
    '---------------------------------------------------------------------------
    Public Class mfrmMASTER_GET
        Inherits System.Windows.Forms.Form

#Region "<< 入出力項目 >>"
        Public mobjCmn As clsCommDB.mclsCommDB
        ''' <summary>
        ''' The query in subマスタ一覧 runs on this connection without opening or closing it, so the
        ''' caller must pass an already open connection.
        ''' </summary>
        Public mcnnMate As OracleConnection
        Public mintInMaster As Integer
        ''' <summary>
        ''' This is read only when mintInMaster is 13, where it becomes the MAIN value of SNAME.
        ''' </summary>
        Public mintInMasterSub As Integer
        Public mintInKaisya As Integer
        ''' <summary>
        ''' The flags only control whether lblCond1 and lblCond2 are visible. Condition 1's From/To
        ''' filter the query for 品番 (30) whether or not the flag is set. Condition 2 is only
        ''' displayed and never filters.
        ''' </summary>
        Public mblnInCond1_Flag As Boolean
        Public mstrInCond1_Name As String
        Public mlngInCond1_From As Long
        Public mlngInCond1_To As Long
        Public mblnInCond2_Flag As Boolean
        Public mstrInCond2_Name As String
        Public mlngInCond2_From As Long
        Public mlngInCond2_To As Long
        ''' <summary>
        ''' Load resets this, and only btnOK_Click sets it to True. A caller can therefore tell a
        ''' selection apart from a cancel or a close.
        ''' </summary>
        Public mblnOutFlag As Boolean
        ''' <summary>
        ''' For 品番, mlngOutCD stays 0 and only mstrOutCD and mstrOutNM carry the result.
        ''' </summary>
        Public mlngOutCD As Long
        Public mstrOutCD As String
        Public mstrOutNM As String
#End Region

#Region "<< 画面部品 >>"
        Private lblCond1 As New Label
        Private lblCond2 As New Label
        ''' <summary>
        ''' The list is declared WithEvents so that btnOK_Click can also handle its DoubleClick.
        ''' </summary>
        Private WithEvents lvwList As New ListView
        Private pnlButton As New Panel
        Private WithEvents btnOK As New Button
        Private btnCancel As New Button
#End Region

        '---------------------------------------------------------------------------
        ' 機能      : 画面部品の配置
        '---------------------------------------------------------------------------
        Public Sub New()
            Me.Text = "マスタ検索"
            Me.ClientSize = New Size(420, 450)
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.ShowInTaskbar = False
            Me.Font = New Font("MS UI Gothic", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))

            For Each lbl As Label In New Label() {lblCond1, lblCond2}
                lbl.Dock = DockStyle.Top
                lbl.Height = 25
                lbl.TextAlign = ContentAlignment.MiddleLeft
                lbl.Padding = New Padding(6, 0, 0, 0)
                lbl.ForeColor = Color.Blue
                lbl.Visible = False
            Next

            lvwList.View = View.Details
            lvwList.FullRowSelect = True
            lvwList.MultiSelect = False
            lvwList.HideSelection = False
            lvwList.GridLines = True
            lvwList.Dock = DockStyle.Fill
            lvwList.Columns.Add("コード", 140)
            lvwList.Columns.Add("名称", 250)

            btnOK.Text = "OK"
            btnOK.SetBounds(200, 6, 100, 36)
            btnCancel.Text = "キャンセル"
            btnCancel.SetBounds(308, 6, 100, 36)
            ' Cancel closes the dialog through DialogResult and leaves the out fields as Load
            ' reset them.
            btnCancel.DialogResult = DialogResult.Cancel
            pnlButton.Dock = DockStyle.Bottom
            pnlButton.Height = 48
            pnlButton.Controls.Add(btnOK)
            pnlButton.Controls.Add(btnCancel)

            '後から追加したものから外側にドッキングする (一覧が残りを埋める)
            Me.Controls.Add(lvwList)
            Me.Controls.Add(lblCond2)
            Me.Controls.Add(lblCond1)
            Me.Controls.Add(pnlButton)
            ' AcceptButton makes Enter run btnOK_Click, so Enter, double-click and OK all take the
            ' same path.
            Me.AcceptButton = btnOK
            Me.CancelButton = btnCancel
        End Sub

        '---------------------------------------------------------------------------
        ' 機能      : 表示時処理
        '
        ' 機能説明  : 戻り値を初期化し、抽出条件を表示してマスタを一覧する
        '---------------------------------------------------------------------------
        Private Sub mfrmMASTER_GET_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
            ' The out fields are cleared before the list is built, so a dialog that is cancelled
            ' or closed returns empty values.
            mblnOutFlag = False
            mlngOutCD = 0
            mstrOutCD = Nothing
            mstrOutNM = Nothing

            Call sub条件表示(lblCond1, mblnInCond1_Flag, mstrInCond1_Name, mlngInCond1_From, mlngInCond1_To)
            Call sub条件表示(lblCond2, mblnInCond2_Flag, mstrInCond2_Name, mlngInCond2_From, mlngInCond2_To)
            Call subマスタ一覧()

            Me.ActiveControl = lvwList
            ' The first row is preselected so that Enter alone picks it. If the list is empty,
            ' nothing is selected and OK does nothing.
            If lvwList.Items.Count > 0 Then
                lvwList.Items(0).Selected = True
                lvwList.Items(0).Focused = True
            End If
        End Sub

        '---------------------------------------------------------------------------
        ' 機能      : 抽出条件の表示 (フラグが立っている時だけ)
        '---------------------------------------------------------------------------
        Private Sub sub条件表示(ByVal lbl As Label, ByVal blnFlag As Boolean, ByVal strName As String,
                                ByVal lngFrom As Long, ByVal lngTo As Long)
            lbl.Visible = blnFlag
            ' The text is built even when the label stays hidden. For example, name " 部門 " with 10
            ' and 20 gives "部門 10 ～ 20".
            lbl.Text = Trim(strName) & Space(1) & lngFrom & " ～ " & lngTo
        End Sub

        '---------------------------------------------------------------------------
        ' 機能      : マスタ一覧
        '
        ' 機能説明  : 会社のマスタをコード順に読み、一覧に入れる
        '             その他名称の SUB 0 はグループ自身の名称なので画面の題名にする
        '---------------------------------------------------------------------------
        Private Sub subマスタ一覧()
            Dim strTable As String = Nothing
            Dim cmd As New OracleCommand
            Dim dr As OracleDataReader
            Dim itm As ListViewItem

            cmd.Connection = mcnnMate
            ' OracleCommand binds parameters by position unless BindByName is set. Parameters are
            ' therefore added in the order their placeholders appear in the SQL: KAISYA first,
            ' then MAKER_F and MAKER_T, or MAIN.
            cmd.Parameters.Add(New OracleParameter("KAISYA", mintInKaisya))

            ' Six masters share one CD/NM query built from strTable. Cases 30 and 13 write their
            ' own SQL and leave strTable as Nothing, so the shared query is skipped for them.
            Select Case mintInMaster
                Case 3 : strTable = "TENPO" : Me.Text = "店舗検索"
                Case 5 : strTable = "BUMON" : Me.Text = "部門検索"
                Case 8 : strTable = "SIIRE" : Me.Text = "仕入先検索"
                Case 9 : strTable = "MAKER" : Me.Text = "メーカー検索"
                Case 23 : strTable = "CLASS" : Me.Text = "クラス検索"
                Case 14 : strTable = "TANTO" : Me.Text = "担当者検索"
                Case 30
                    Me.Text = "品番検索"
                    ' HINBAN is aliased to CD so the read loop can use dr("CD") for every master.
                    ' Codes are put into the list as text.
                    cmd.CommandText = "SELECT HINBAN AS CD, NM FROM HINBAN" &
                                      " WHERE KAISYA = :KAISYA AND MAKER BETWEEN :MAKER_F AND :MAKER_T" &
                                      " ORDER BY HINBAN, MAKER"
                    cmd.Parameters.Add(New OracleParameter("MAKER_F", mlngInCond1_From))
                    cmd.Parameters.Add(New OracleParameter("MAKER_T", mlngInCond1_To))
                Case 13
                    ' SUB 0 is deliberately left in this result. The read loop turns that row into
                    ' the window title instead of a list row.
                    cmd.CommandText = "SELECT SUB AS CD, NM FROM SNAME" &
                                      " WHERE KAISYA = :KAISYA AND MAIN = :MAIN ORDER BY SUB"
                    cmd.Parameters.Add(New OracleParameter("MAIN", mintInMasterSub))
            End Select
            If strTable IsNot Nothing Then
                cmd.CommandText = "SELECT CD, NM FROM " & strTable & " WHERE KAISYA = :KAISYA ORDER BY CD"
            End If

            ' BeginUpdate/EndUpdate stop the list from repainting as each row is added.
            lvwList.BeginUpdate()
            lvwList.Items.Clear()
            dr = cmd.ExecuteReader()
            Do While dr.Read()
                ' For example, MAIN 8 with SUB 0 named カラー gives the title カラー検索, and SUB 1 onward
                ' become rows.
                If mintInMaster = 13 AndAlso CLng(dr("CD")) = 0 Then
                    Me.Text = Trim(dr("NM")) & "検索"
                Else
                    itm = lvwList.Items.Add(CStr(dr("CD")))
                    itm.SubItems.Add(CStr(dr("NM")))
                End If
            Loop
            dr.Close()
            lvwList.EndUpdate()
        End Sub

        '---------------------------------------------------------------------------
        ' 機能      : 選択 (ダブルクリック, Enter, OK)
        '
        ' 機能説明  : 選んだ行のコードと名称を返して閉じる (行がなければ何もしない)
        '---------------------------------------------------------------------------
        Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click, lvwList.DoubleClick
            ' If nothing is selected, the click is ignored and the dialog stays open.
            If lvwList.SelectedItems.Count = 0 Then Exit Sub

            ' Item text is the code and SubItems(1) is the name, matching how subマスタ一覧 added them.
            With lvwList.SelectedItems(0)
                mstrOutCD = .Text
                mstrOutNM = .SubItems(1).Text
                '品番は文字のコード (mstrOutCD だけ)
                If mintInMaster <> 30 Then mlngOutCD = CLng(.Text)
            End With
            mblnOutFlag = True
            ' Setting DialogResult closes the modal dialog, and ShowDialog returns OK to the
            ' caller.
            Me.DialogResult = DialogResult.OK
        End Sub

    End Class
End Namespace
