Imports Oracle.DataAccess.Client

Namespace clsHINBAN
    '品番マスタ (骨組み)
    Public Class mclsHINBAN
        Public mcnnMate As OracleConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
        Public mintKAISYA As Integer
        Public mintMAKER As Integer
        Public mstrHINBAN As String
        Public mstrHINBAN_NM As String

        Public Function Fnc品番_Check() As Boolean
            Return False
        End Function
        Public Function fncSQL_DataTable_Index_Get_1(ByVal dtb As DataTable, ByVal intMaker As Integer) As Boolean
            Return False
        End Function
    End Class
End Namespace
