Namespace Oracle.DataAccess.Client
    Public Class OracleConnection
        Public Property ConnectionString As String
        Public ReadOnly Property State As ConnectionState
            Get
                Return ConnectionState.Closed
            End Get
        End Property
        Public Sub Open()
        End Sub
        Public Sub Close()
        End Sub
    End Class
    Public Class OracleCommand
        Public Property CommandText As String
        Public Property Connection As OracleConnection
        Public Function ExecuteReader() As OracleDataReader
            Return Nothing
        End Function
    End Class
    Public MustInherit Class OracleDataReader
        Inherits System.Data.Common.DbDataReader
    End Class
End Namespace
