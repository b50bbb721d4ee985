Imports Oracle.DataAccess.Client

Namespace clsCommDB
    '共通DB処理 (骨組み)
    Public Class mclsCommDB
        Public Class 初期設定
            Public Xml会社 As Integer
            Public Xml店舗 As Integer
            Public Xml名称 As String
            Public Xml端末 As Integer
            Public Xml端末名称 As String
            Public Xml担当者 As String
            Public Xml複数起動 As Integer
            Public Xmlオラクル As String
            Public XmlCSV_READ_PATH As String
            Public XmlCSV_READ_PATHLast As String
            Public XmlCSV_READ_Last As Integer
            Public XmlCSV_WRITE_PATH As String
            Public XmlCSV_WRITE_PATHLast As String
            Public XmlCSV_WRITE_Last As Integer
            Public XmlEXCEL_PATH As String
            Public XmlPDF_PATH As String
            Public XmlLOG_PATH As String
            Public XmlLOG As String
            Public Xml端末Level As Integer
            Public Xml担当Level As String
            Public XmlメンテMode As Integer
            Public Xml実行チェック As Boolean
            Public XmlSuperPassWord As Integer
            Public XmlPrintNo As Integer
            Public Xml検索 As Integer
            Public Xml処理店舗 As Integer
            Public Xmlプリンター As String
            Public Xml週開始曜日 As Integer
            Public XmlTotalPage As Integer
            Public XmlDMType As Integer
        End Class

        Public Xml初期設定 As New 初期設定
        Public mcnnMate As New OracleConnection
        Public mstrPATH As String
        Public mstrSYSTEM_DIR As String
        Public gintSYS_TYPE As Integer
        Public mintSYSDATE As Integer
        Public mintSYSDATE_Time As Integer
        Public mstrMsg_1 As String

        Public Function pfc共通開始(ByVal objArg As Object) As Boolean
            Return True
        End Function
        Public Sub psb共通終了()
        End Sub
        Public Function pfcDBOpen() As Boolean
            Return True
        End Function
        Public Sub pfcGetSysdate()
        End Sub
        Public Function FncGET_MSG(ByVal intNo1 As Integer, ByVal intNo2 As Integer) As Boolean
            Return False
        End Function
        Public Sub psbログ出力ERR(ByVal strPROGID As String, ByVal strSQL As String, ByVal strText As String)
        End Sub
    End Class
End Namespace
