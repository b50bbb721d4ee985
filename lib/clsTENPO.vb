Namespace clsTENPO

    ''' <summary>
    ''' 店舗マスタ (TENPO: 会社 CD NM)
    ''' </summary>
    Public Class mclsTENPO
        Inherits clsMASTER.mclsCDNM

        Public Sub New()
            MyBase.New("TENPO")
        End Sub

    End Class

End Namespace
