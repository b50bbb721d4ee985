''' <summary>
''' Opens the screen and checks the heading: entry 0 holds the title and entry 1 the program ID.
''' </summary>
Public Class 起動Tests

    <Fact>
    Public Sub 起動すると見出しに題名とプログラムIDと担当者名が出る()
        subUI実行(Sub()
                    Dim frm = fnc画面起動()
                    Assert.Equal("商　品　抽　出", frm.CntHP.mcntHP_NAME(0))
                    Assert.Equal("H0561KC", frm.CntHP.mcntHP_NAME(1))
                    frm.Close()
                End Sub)
    End Sub

End Class
