Namespace cntHaedPanel
    'ヘッダーパネル (骨組み)
    Public Class cntHeadPanel
        Inherits System.Windows.Forms.UserControl

        Public mcntHP_NAME(9) As String

        Public Sub mcntHP_Init()
        End Sub
        Public Sub mcntHP_Disp()
        End Sub
    End Class
End Namespace
