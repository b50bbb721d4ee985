Imports System.Threading

''' <summary>
''' テスト共通: 画面をプログラムと同じ手順 (共通オブジェクト生成 → 画面表示) で開き、UI スレッドで操作する
''' </summary>
Public Module 画面Helper

    '画面処理は STA スレッドで順に実行する
    Public Sub subUI実行(ByVal act As Action)
        Dim exErr As Exception = Nothing
        Dim th As New Thread(Sub()
                                 Try
                                     act()
                                 Catch ex As Exception
                                     exErr = ex
                                 End Try
                             End Sub)
        th.SetApartmentState(ApartmentState.STA)
        th.Start()
        th.Join()
        If exErr IsNot Nothing Then Throw New Exception("UI: " & exErr.Message, exErr)
    End Sub

    '起動処理と同じ順で画面を表示する (Load, Shown まで)
    Public Function fnc画面起動() As ProductSearchForm
        subオブジェクト生成()
        Dim frm As New ProductSearchForm
        frm.Show()
        subイベント処理()
        Return frm
    End Function

    '溜まったイベントを処理する
    Public Sub subイベント処理()
        For i As Integer = 1 To 5
            Application.DoEvents()
            Thread.Sleep(20)
        Next
    End Sub

End Module
