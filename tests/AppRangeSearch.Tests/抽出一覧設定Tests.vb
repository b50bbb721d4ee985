Imports System.IO
Imports System.Linq
Imports System.Text
Imports Oracle.DataAccess.Client

''' <summary>
''' F11 抽出、F6 前回抽出取消、F12 商品一覧 (一覧と CSV)、F17 画面設定
''' </summary>
Public Class 抽出一覧設定Tests

    '会社 1 の削除されていない商品の件数 (条件は追加の WHERE)
    Private Function fnc商品件数(ByVal strWhere As String) As Integer
        ' Expected counts are queried directly over the shared connection, apart from the screen's
        ' own SQL.
        Dim cmd As New OracleCommand With {.Connection = gcnnMate,
            .CommandText = "SELECT COUNT(*) AS CNT FROM SYOHN WHERE KAISYA = 1 AND DELDATE = 0" & strWhere}
        Dim dtr As OracleDataReader = cmd.ExecuteReader()
        ' COUNT(*) always yields one row, so one Read is enough.
        dtr.Read()
        fnc商品件数 = CInt(dtr("CNT"))
        dtr.Close()
    End Function

    '部門 From/To を入れて F11
    Private Sub sub部門抽出(ByVal frm As ProductSearchForm, ByVal strF As String, ByVal strT As String)
        frm.txt部門F.Text = strF
        frm.txt部門T.Text = strT
        ' The panel's key check with 11 runs the same path as pressing F11.
        frm.CntFP.cntFkey_Down_Chk(11)
    End Sub

    'モーダル画面を開く操作をし、fncDialog の画面が出たらタイマーから actDialog を実行して閉じる
    '(Mono は一度閉じた画面を再表示しても OpenForms に戻さないので、使い回す画面はその変数で探す)
    Private Sub subモーダル操作(Of T As Form)(ByVal actOpen As Action, ByVal fncDialog As Func(Of T), ByVal actDialog As Action(Of T))
        ' Exceptions raised in the tick are kept here rather than escaping a timer handler. They
        ' are thrown again once actOpen has returned.
        Dim exErr As Exception = Nothing
        Dim blnDone As Boolean = False
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 Dim dlg As T = fncDialog()
                                 ' The timer keeps polling every 100 ms until the dialog exists
                                 ' and is visible.
                                 If dlg Is Nothing OrElse dlg.Visible = False Then Exit Sub
                                 ' The timer stops before actDialog runs, so a later tick cannot
                                 ' re-enter while the dialog is being handled.
                                 tmr.Stop()
                                 Try
                                     actDialog(dlg)
                                 Catch ex As Exception
                                     exErr = ex
                                 End Try
                                 ' The dialog is closed even after a failure, so the modal call in
                                 ' actOpen returns and the test does not hang.
                                 dlg.Close()
                                 blnDone = True
                             End Sub
        tmr.Start()
        ' This call blocks while the modal screen is shown, and ends after the tick closes it.
        actOpen()
        tmr.Dispose()
        If exErr IsNot Nothing Then Throw New Exception("画面: " & exErr.Message, exErr)
        ' blnDone stays False when the dialog never became visible during actOpen.
        Assert.True(blnDone, GetType(T).Name & " が開かなかった")
    End Sub

    Private Function fnc設定画面() As FrmH0561KC_設定
        ' Returns Nothing when no settings screen is open, which makes the poll wait.
        Return Application.OpenForms.OfType(Of FrmH0561KC_設定)().FirstOrDefault()
    End Function

    <Fact>
    Public Sub F11は条件の商品を作業一覧へ足し二度目は新しい組だけ足す()
        subUI実行(Sub()
                    Dim frm = fnc画面起動()
                    sub部門抽出(frm, "10", "20")
                    Assert.Equal(fnc商品件数(" AND BUMON BETWEEN 10 AND 20").ToString, frm.lbl抽出商品.Text)
                    '二度目は部門 20 の重なりを足さず、部門 30 の分だけ増える
                    sub部門抽出(frm, "20", "30")
                    ' Department 20 was in both ranges but is counted once, so the total equals
                    ' departments 10 to 30.
                    Assert.Equal(fnc商品件数(" AND BUMON BETWEEN 10 AND 30").ToString, frm.lbl抽出商品.Text)
                    frm.Close()
                End Sub)
    End Sub

    <Fact>
    Public Sub F6は前回のF11で足した分だけを一度だけ取り消す()
        subUI実行(Sub()
                    Dim frm = fnc画面起動()
                    sub部門抽出(frm, "10", "10")
                    sub部門抽出(frm, "0", "9999")
                    ' The first F6 removes only what the second F11 added, leaving department 10.
                    frm.CntFP.cntFkey_Down_Chk(6)
                    Assert.Equal(fnc商品件数(" AND BUMON = 10").ToString, frm.lbl抽出商品.Text)
                    frm.CntFP.cntFkey_Down_Chk(6)
                    ' A second F6 changes nothing, so only one step of history is undone.
                    Assert.Equal(fnc商品件数(" AND BUMON = 10").ToString, frm.lbl抽出商品.Text)
                    frm.Close()
                End Sub)
    End Sub

    <Fact>
    Public Sub F12は抽出商品を名称付きで一覧しShiftJISのCSVに出す()
        subUI実行(Sub()
                    Dim frm = fnc画面起動()
                    Dim strFile = Path.Combine(gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATH, "H0561KC.csv")
                    Dim dtb As DataTable = Nothing
                    ' The old CSV is deleted first, so the file read later must be the one written
                    ' by btn出力.
                    File.Delete(strFile)
                    sub部門抽出(frm, "0", "9999")
                    subモーダル操作(Of Frm商品抽出一覧_KC.mFrm商品抽出一覧_KC)(
                        Sub() frm.CntFP.cntFkey_Down_Chk(12), Function() gFrm商品抽出一覧,
                        Sub(dlg)
                            Dim dgv = CType(dlg.Controls("dgv一覧"), DataGridView)
                            ' The table is kept so it can be checked after the dialog has closed.
                            dtb = CType(dgv.DataSource, DataTable)
                            Assert.Equal(frm.lbl抽出商品.Text, dgv.Rows.Count.ToString)
                            CType(dlg.Controls("btn出力"), Button).PerformClick()
                        End Sub)

                    'メーカー名は呼び出し元のメーカー表の名称
                    Dim dtr = dtb.Rows(0)
                    ' The maker code is looked up by key in gdtbMaker, and the list must show that
                    ' table's NM.
                    Assert.Equal(gdtbMaker.Rows.Find(dtr("メーカー"))("NM"), dtr("メーカー名"))
                    Dim strLines = File.ReadAllLines(strFile, Encoding.GetEncoding("Shift_JIS"))
                    ' Expects one header line plus one line per listed row.
                    Assert.Equal(dtb.Rows.Count + 1, strLines.Length)
                    Assert.StartsWith("""店舗"",""店舗名"",""商品コード"",""商品名""", strLines(0))
                    Assert.Contains("""" & dtr("メーカー名") & """", strLines(1))
                    frm.Close()
                End Sub)
    End Sub

    <Fact>
    Public Sub F12の一覧画面は使い回しても開くたびに今の抽出で作り直す()
        subUI実行(Sub()
                    Dim frm = fnc画面起動()
                    Dim fnc一覧行数 = Function() As Integer
                                      Dim intRows As Integer
                                      ' Each call opens the same reused form held in gFrm商品抽出一覧
                                      ' and reads its row count.
                                      subモーダル操作(Of Frm商品抽出一覧_KC.mFrm商品抽出一覧_KC)(
                                          Sub() frm.CntFP.cntFkey_Down_Chk(12), Function() gFrm商品抽出一覧,
                                          Sub(dlg) intRows = CType(dlg.Controls("dgv一覧"), DataGridView).Rows.Count)
                                      Return intRows
                                  End Function
                    sub部門抽出(frm, "10", "10")
                    Assert.Equal(fnc商品件数(" AND BUMON = 10"), fnc一覧行数())
                    sub部門抽出(frm, "30", "30")
                    ' The second opening shows both extractions, so the list is rebuilt and not
                    ' left from the first opening.
                    Assert.Equal(fnc商品件数(" AND BUMON IN (10, 30)"), fnc一覧行数())
                    frm.Close()
                End Sub)
    End Sub

    <Fact>
    Public Sub F17で使う項目と初期値を変えると次の起動でその値が出る()
        subUI実行(Sub()
                    Dim frm = fnc画面起動()
                    Dim strFile = gstrAPL_PATH & "\INI\H0561KC_商品抽出.xml"
                    ' The bytes are kept both to restore the file in Finally and as the baseline
                    ' for the line comparison.
                    Dim bytOld = File.ReadAllBytes(strFile)
                    Try
                        subモーダル操作(Of FrmH0561KC_設定)(
                            Sub() frm.CntFP.cntFkey_Down_Chk(17), AddressOf fnc設定画面,
                            Sub(dlg)
                                ' Row index 12 is item 13 because rows count from zero.
                                Dim row = dlg.dgv項目.Rows(12)       '項目 13 カラー
                                Assert.Contains("カラー", row.Cells(1).Value.ToString)
                                row.Cells(2).Value = True
                                row.Cells(3).Value = "5"
                                dlg.btn保存.PerformClick()
                            End Sub)
                        frm.Close()

                        '書き換わるのはカラーの行の Flag と InitFrom の列だけ (幅はそのまま)
                        Dim sjis = Encoding.GetEncoding("Shift_JIS")
                        ' Splitting on LF keeps any CR at line ends in both arrays, so line
                        ' endings are compared too.
                        Dim strOld = sjis.GetString(bytOld).Split(vbLf), strNew = File.ReadAllText(strFile, sjis).Split(vbLf)
                        Dim intカラー = Array.FindIndex(strOld, Function(l) l.Contains("<Xmlカラー>"))
                        ' The expected line changes only the flag field (0000 to 0001) and the
                        ' InitFrom field (0 to 5), each kept at the same zero-padded width. Every
                        ' other line must match byte for byte.
                        strOld(intカラー) = strOld(intカラー).Replace(",0000,013,", ",0001,013,").Replace(",0000000000000,000000000009999,", ",0000000000005,000000000009999,")
                        Assert.Equal(strOld, strNew)

                        ' A fresh start reads the saved settings file.
                        frm = fnc画面起動()
                        Assert.True(frm.txtカラーF.Visible)
                        Assert.Equal("5", frm.txtカラーF.Text)
                        Assert.Equal("9999", frm.txtカラーT.Text)
                        ' Items that were not edited keep their previous initial values.
                        Assert.Equal("99999", frm.txt店舗T.Text)
                        ' The size item, whose flag was not set, stays hidden.
                        Assert.False(frm.txtサイズF.Visible)
                        frm.Close()
                    Finally
                        File.WriteAllBytes(strFile, bytOld)
                    End Try
                End Sub)
    End Sub

    <Fact>
    Public Sub 設定で数値項目に数字以外を入れると保存しない()
        subUI実行(Sub()
                    Dim frm = fnc画面起動()
                    Dim strFile = gstrAPL_PATH & "\INI\H0561KC_商品抽出.xml"
                    Dim bytOld = File.ReadAllBytes(strFile)
                    subモーダル操作(Of FrmH0561KC_設定)(
                        Sub() frm.CntFP.cntFkey_Down_Chk(17), AddressOf fnc設定画面,
                        Sub(dlg)
                            ' "1A" in the numeric initial-value cell of row 1 must fail
                            ' validation.
                            dlg.dgv項目.Rows(1).Cells(3).Value = "1A"     '項目 2 部門
                            dlg.btn保存.PerformClick()
                            ' DialogResult stays None, so the save did not close the dialog.
                            Assert.Equal(DialogResult.None, dlg.DialogResult)
                            Assert.NotEqual("", dlg.lblメッセージ.Text)
                        End Sub)
                    ' The settings file is unchanged byte for byte.
                    Assert.Equal(bytOld, File.ReadAllBytes(strFile))
                    frm.Close()
                End Sub)
    End Sub

End Class
