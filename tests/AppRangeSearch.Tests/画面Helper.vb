Imports System.Threading

'画面は1つずつ開く (Mono の画面処理は並行実行に耐えない)
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' テスト共通: 画面をプログラムと同じ手順 (共通オブジェクト生成 → 画面表示) で開き、UI スレッドで操作する
''' </summary>
Public Module 画面Helper

    '画面処理は STA スレッドで順に実行する
    Public Sub subUI実行(ByVal act As Action)
        ' Exceptions cannot cross threads, so the action's error is stored and rethrown on the
        ' test thread with the original as the inner exception.
        Dim exErr As Exception = Nothing
        Dim th As New Thread(Sub()
                                 Try
                                     act()
                                 Catch ex As Exception
                                     exErr = ex
                                 End Try
                             End Sub)
        ' WinForms forms and dialogs need a single-threaded apartment, and the apartment must be
        ' set before the thread starts.
        th.SetApartmentState(ApartmentState.STA)
        th.Start()
        ' The test thread waits here until the whole UI action, including every dialog, has
        ' finished.
        th.Join()
        If exErr IsNot Nothing Then Throw New Exception("UI: " & exErr.Message, exErr)
    End Sub

    '起動処理と同じ順で画面を表示する (Load, Shown まで)
    Public Function fnc画面起動() As ProductSearchForm
        ' The settings are placed and the common objects are created before the form, in the same
        ' order as program startup.
        subINI配置()
        subオブジェクト生成()
        Dim frm As New ProductSearchForm
        ' Show returns at once, unlike ShowDialog; the message pump afterwards lets Load and Shown
        ' run before the form is returned.
        frm.Show()
        subイベント処理()
        Return frm
    End Function

    ''' <summary>
    ''' Stays False only until the first call in the test run, so the screen definition is deleted
    ''' once.
    ''' </summary>
    Private mblnINI配置 As Boolean

    '画面は Application.StartupPath\INI を読む。Mono ではテストホストの起動フォルダーになるので、
    '起動のたびに出力フォルダーの設定ファイルをそこへ置く (前のテストの F1 が書いた担当者等を残さない)。
    '画面定義はテスト実行の最初に消す (起動時に既定値で作られ、F17 の変更は次の起動まで残る)
    Private Sub subINI配置()
        Dim strTo As String = IO.Path.Combine(Application.StartupPath, "INI")
        IO.Directory.CreateDirectory(strTo)
        For Each strFile As String In IO.Directory.GetFiles(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "INI"))
            IO.File.Copy(strFile, IO.Path.Combine(strTo, IO.Path.GetFileName(strFile)), True)
        Next
        If Not mblnINI配置 Then IO.File.Delete(IO.Path.Combine(strTo, "H0561KC_商品抽出.xml"))
        mblnINI配置 = True
    End Sub

    '溜まったイベントを処理する
    Public Sub subイベント処理()
        ' Five rounds of DoEvents with 20 ms pauses, about 100 ms, also handle messages that
        ' earlier handlers posted late.
        For i As Integer = 1 To 5
            Application.DoEvents()
            Thread.Sleep(20)
        Next
    End Sub

End Module
