Namespace Frm商品抽出一覧_KC
    '商品一覧データ出力画面 (骨組み)
    Public Class mFrm商品抽出一覧_KC
        Inherits System.Windows.Forms.Form
        Public HeaderTitle As String
        Public lng担当者 As Long
        Public SyohnTenpoLock As Integer
        Public 項目定義_File As String
        Public TENPO() As Integer
        Public SYOHN() As Long
        Public SYOHN_Max As Integer
        Public dtbTENPO As DataTable
        Public dtbBUMON As DataTable
        Public dtbSIIRE As DataTable
        Public dtbMAKER As DataTable
    End Class
End Namespace
