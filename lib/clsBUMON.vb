Namespace clsBUMON

    ''' <summary>
    ''' 部門マスタ (BUMON: 会社 CD NM)
    ''' </summary>
    Public Class mclsBUMON
        Inherits clsMASTER.mclsCDNM

        Public Sub New()
            MyBase.New("BUMON")
        End Sub

    End Class

End Namespace
