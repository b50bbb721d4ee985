Namespace clsCLASS

    ''' <summary>
    ''' クラスマスタ (CLASS: 会社 CD NM)
    ''' </summary>
    Public Class mclsCLASS
        Inherits clsMASTER.mclsCDNM

        Public Sub New()
            MyBase.New("CLASS")
        End Sub

    End Class

End Namespace
