Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Xml

''' <summary>
''' テスト: 共通DB処理 (設定・接続・エラーログ) と Oracle の代替 (外部結合) を画面から確かめる
''' </summary>
Public Class 共通DBTests

    'メーカー名称の (+) 外部結合: 同じ会社のメーカーと結合し、名称に合う商品だけ (Oracle と同じ行)
    <Fact>
    Public Sub メーカー名称で抽出すると同じ会社の名称に合うメーカーの商品だけが出る()
        subUI実行(Sub()
                    Dim frm = fnc画面起動()
                    ' The flag on item 15 is set before Fnc商品_MakeSQL builds the statement, so the
                    ' text typed into the maker-name box takes part in the SQL.
                    gudt項目Data(15).mintFlag = 1           '画面設定でメーカー名称を使う
                    frm.txtメーカー名称.Text = "青葉"

                    Assert.True(frm.fncSQL_EXEC(gstrPGMID, frm.Fnc商品_MakeSQL()))
                    Dim lst As New List(Of String)
                    For Each r As DataRow In gDBTable.Rows
                        ' Each entry joins store and product code, so one product found in two
                        ' stores gives two entries.
                        lst.Add(r("TENPO") & "-" & r("CD"))
                    Next
                    ' Sorting makes the check independent of the row order the query returns.
                    lst.Sort()
                    ' Product ...011 matches in stores 1 and 2 and ...028 only in store 1, so
                    ' three rows are expected.
                    Assert.Equal({"1-4900000000011", "1-4900000000028", "2-4900000000011"}, lst)
                    frm.Close()
                End Sub)
    End Sub

    'F1 で閉じると担当者・担当レベル・CSV 出力先を設定ファイルへ書き戻す
    <Fact>
    Public Sub F1で閉じると担当者とレベルとCSVパスが設定ファイルに残る()
        ' These are declared outside the UI action so that Finally can put the settings file back
        ' even when an assertion fails. strSave stays Nothing if the read never happened, and then
        ' nothing is written.
        Dim strFile As String = Nothing
        Dim strSave As String = Nothing
        Try
            subUI実行(Sub()
                        Dim frm = fnc画面起動()
                        strFile = Path.Combine(gstrAPL_PATH, "INI", "初期設定.xml")
                        ' The original text is read before F1 rewrites the file.
                        strSave = File.ReadAllText(strFile)
                        gstrIniCSV_WRITE_PATHLast = Path.Combine(Path.GetTempPath, "h0561kc_csv")
                        frm.CntFP.cntFkey_Down_Chk(1)
                        ' Pumping events here lets the close and the save finish before the file
                        ' is read outside the UI action.
                        subイベント処理()
                    End Sub)

            Dim xml As New XmlDocument
            xml.Load(strFile)
            Assert.Equal("1", xml.SelectSingleNode("/初期設定/Xml担当者").InnerText)
            ' The expected level comes from the LVL of user 1 in the test data, not from the
            ' screen.
            Assert.Equal("9", xml.SelectSingleNode("/初期設定/Xml担当Level").InnerText)  '担当者 1 の LVL
            Assert.Equal(Path.Combine(Path.GetTempPath, "h0561kc_csv"), xml.SelectSingleNode("/初期設定/XmlCSV_WRITE_PATHLast").InnerText)
        Finally
            If strSave IsNot Nothing Then File.WriteAllText(strFile, strSave)
        End Try
    End Sub

    'SQL が失敗すると False を返し、前の結果を残したままエラーログに日時・プログラムID・SQL の行を書く
    <Fact>
    Public Sub SQLが失敗するとFalseを返しエラーログに書く()
        subUI実行(Sub()
                    Dim frm = fnc画面起動()
                    Dim strSQL As String = "SELECT CD FROM SYOHN_NASHI WHERE KAISYA = " & gintIni会社
                    Dim strLog As String = Path.Combine(gstrIniLOG_PATH, "ERR_" & Format(Now, "yyyyMMdd") & ".log")
                    ' A query that succeeds first fills gDBTable with known rows, so the test can
                    ' show that the failed query leaves them in place.
                    Assert.True(frm.fncSQL_EXEC(gstrPGMID, "SELECT CD FROM TENPO WHERE KAISYA = " & gintIni会社))
                    Dim intRows As Integer = gDBTable.Rows.Count

                    ' Today's log may not exist yet. Counting 0 then means the failure must create
                    ' it with exactly one line.
                    Dim intLines As Integer = If(File.Exists(strLog), File.ReadAllLines(strLog).Length, 0)

                    Assert.False(frm.fncSQL_EXEC(gstrPGMID, strSQL))
                    Assert.Equal(intRows, gDBTable.Rows.Count)
                    Dim strLines() As String = File.ReadAllLines(strLog)
                    Assert.Equal(intLines + 1, strLines.Length)
                    ' The line must hold a yyyy/MM/dd HH:mm:ss stamp, a tab, the program ID, a
                    ' tab, and the failed SQL taken literally (regex-escaped), followed by another
                    ' tab and further text.
                    Assert.Matches("^\d{4}/\d\d/\d\d \d\d:\d\d:\d\d\tH0561KC\t" & Regex.Escape(strSQL) & "\t", strLines.Last)
                    frm.Close()
                End Sub)
    End Sub

End Class
