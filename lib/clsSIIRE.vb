Namespace clsSIIRE

    ''' <summary>
    ''' 仕入先マスタ (SIIRE: 会社 CD NM)
    ''' </summary>
    Public Class mclsSIIRE
        Inherits clsMASTER.mclsCDNM

        Public Sub New()
            MyBase.New("SIIRE")
        End Sub

    End Class

End Namespace
