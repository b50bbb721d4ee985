Imports Oracle.DataAccess.Client

Namespace frmMASTER_GET
    'マスタ検索画面 (骨組み)
    Public Class mfrmMASTER_GET
        Inherits System.Windows.Forms.Form
        Public mobjCmn As clsCommDB.mclsCommDB
        Public mcnnMate As OracleConnection
        Public mintInMaster As Integer
        Public mintInMasterSub As Integer
        Public mintInKaisya As Integer
        Public mblnInCond1_Flag As Boolean
        Public mstrInCond1_Name As String
        Public mlngInCond1_From As Long
        Public mlngInCond1_To As Long
        Public mblnInCond2_Flag As Boolean
        Public mstrInCond2_Name As String
        Public mlngInCond2_From As Long
        Public mlngInCond2_To As Long
        Public mblnOutFlag As Boolean
        Public mlngOutCD As Long
        Public mstrOutCD As String
        Public mstrOutNM As String
    End Class
End Namespace
