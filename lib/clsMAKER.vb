Namespace clsMAKER

    ''' <summary>
    ''' メーカーマスタ (MAKER: 会社 CD NM)
    ''' </summary>
    Public Class mclsMAKER
        Inherits clsMASTER.mclsCDNM

        Public Sub New()
            MyBase.New("MAKER")
        End Sub

    End Class

End Namespace
