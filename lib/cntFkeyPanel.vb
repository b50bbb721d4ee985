Namespace cntFkeyPanel
    'ファンクションキーパネル (骨組み)
    Public Class cntFkeyPanel
        Inherits System.Windows.Forms.UserControl

        Public mcntFPintF_FUNC(24) As Boolean
        Public mcntFPstrL_NAME(24) As String
        Public mcntFPstrB_NAME(24) As String
        Public mcntFPcolBColor(24) As Color
        Public mcntFPcolFColor(24) As Color
        Public mcntFPstrMsg As String
        Public Event cntFkey_Down(ByVal e As Integer)

        Public Sub mcntFP_Init()
        End Sub
        Public Sub cntsubFP_Disp(ByVal intMode As Integer)
        End Sub
        Public Sub cntFkey_Down_Chk(ByVal intKey As Integer)
            RaiseEvent cntFkey_Down(intKey)
        End Sub
    End Class
End Namespace
