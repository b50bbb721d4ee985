Imports Oracle.DataAccess.Client

Namespace clsSYOHN
    '商品マスタ (骨組み)
    Public Class mclsSYOHN
        Public Structure SYOHN
            Public mintKAISYA As Integer
            Public mintTENPO As Integer
            Public mlngCD As Long
            Public mstrNM As String
        End Structure
        Public mcnnMate As OracleConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
        Public mudtSYOHN(0) As SYOHN
        Public mintSyohnTenpoLock As Integer

        Public Sub sub商品_Clear_All()
        End Sub
        Public Function fnc商品_get() As Boolean
            Return False
        End Function
    End Class
End Namespace
