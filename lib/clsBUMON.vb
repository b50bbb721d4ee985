Imports Oracle.DataAccess.Client

Namespace clsBUMON
    'マスタ (骨組み)
    Public Class mclsBUMON
        Public mcnnMate As OracleConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
        Public mintKAISYA As Integer

        Public Function fncSQL_DataTable_Index_Get(ByVal dtb As DataTable) As Boolean
            Return False
        End Function
    End Class
End Namespace
