Imports Oracle.DataAccess.Client

Namespace clsTANTO
    '担当者マスタ (骨組み)
    Public Class mclsTANTO
        Public mcnnMate As OracleConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
        Public mintKAISYA As Integer
        Public mlngCD As Long
        Public mstrTANTO_Name As String
        Public mintPassWord As Integer
        Public mintLevel As Integer

        Public Function fncSQL_DataTable_Index_Get(ByVal dtb As DataTable) As Boolean
            Return False
        End Function
        Public Function fncTANTO_Check() As Boolean
            Return False
        End Function
    End Class
End Namespace
