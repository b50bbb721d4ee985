Imports Oracle.DataAccess.Client

Namespace clsSNAME
    'その他名称マスタ (骨組み)
    Public Class mclsSNAME
        Public Structure SNAME
            Public mintKAISYA As Integer
            Public mintMAIN As Integer
            Public mlngSUB As Long
            Public mdecVALUE1 As Decimal
        End Structure
        Public mcnnMate As OracleConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
        Public mudtSNAME(0) As SNAME
        Public mintKAISYA As Integer
        Public mintMain As Integer
        Public mlngSub As Long
        Public mstrSname_Name As String

        Public Function fncその他名_get() As Boolean
            Return False
        End Function
        Public Function fncSname_Check() As Boolean
            Return False
        End Function
        Public Function fncSNAME_DataTable_Get_NM(ByVal dtb As DataTable) As Boolean
            Return False
        End Function
    End Class
End Namespace
