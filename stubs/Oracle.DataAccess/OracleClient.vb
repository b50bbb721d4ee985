'==============================================================================
' Oracle の代替 (stand-in for Oracle)
'
' ODP.NET (Oracle.DataAccess.Client) のうち、このプログラムが呼ぶものだけを
' Npgsql と PostgreSQL で置き換える。結果はすべてデータベースから返る。
'  ・接続文字列は ODP.NET の形 (User Id / Password / Data Source=host:port/name)
'  ・列名は Oracle と同じく大文字で返す
'  ・:name のバインド変数は ODP.NET の既定 (BindByName = False) と同じく出現順に
'    Parameters の順で結び付ける。値は型を決めずに送り、Oracle の暗黙変換と同じく
'    比較相手の列の型で解釈させる。空文字は Oracle と同じく NULL
'  ・Oracle の SQL を PostgreSQL に直す: NVL → COALESCE、SYSDATE、FROM DUAL、
'    WHERE 句の (+) 外部結合 → LEFT JOIN
'==============================================================================
Imports System.Data.Common
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Npgsql
Imports NpgsqlTypes

Namespace Oracle.DataAccess.Client

#Region "<< 接続 >>"
    Public Class OracleConnection
        Implements IDisposable

        Friend mcnnNpg As NpgsqlConnection

        Public Property ConnectionString As String

        Public ReadOnly Property State As ConnectionState
            Get
                If mcnnNpg Is Nothing Then Return ConnectionState.Closed
                Return mcnnNpg.State
            End Get
        End Property

        '---------------------------------------------------------------------------
        ' 機能      : 接続
        '
        ' 機能説明  : ODP.NET の接続文字列を PostgreSQL の接続に直して開く
        '---------------------------------------------------------------------------
        Public Sub Open()
            Dim bld As New DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
            'Data Source = ホスト[:ポート]/データベース名
            Dim mat As Match = Regex.Match(CStr(bld("Data Source")), "^\s*([^:/]+)(?::(\d+))?/(.+?)\s*$")
            ' Only the host[:port]/name form of Data Source is accepted here, and failure throws
            ' ArgumentException. ODP.NET also resolves TNS aliases and full connect descriptors,
            ' and reports connection failures as OracleException.
            If Not mat.Success Then Throw New ArgumentException("ORA-12154: TNS:could not resolve the connect identifier specified")

            ' Only User Id, Password and the parts of Data Source are carried over. Other ODP.NET
            ' keys, such as pooling settings, have no effect in this stub.
            Dim npg As New NpgsqlConnectionStringBuilder
            npg.Host = mat.Groups(1).Value
            If mat.Groups(2).Success Then npg.Port = CInt(mat.Groups(2).Value)
            npg.Database = mat.Groups(3).Value
            npg.Username = CStr(bld("User Id"))
            npg.Password = CStr(bld("Password"))

            mcnnNpg = New NpgsqlConnection(npg.ConnectionString)
            mcnnNpg.Open()
        End Sub

        Public Sub Close()
            If mcnnNpg IsNot Nothing Then mcnnNpg.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If mcnnNpg IsNot Nothing Then mcnnNpg.Dispose()
        End Sub
    End Class
#End Region

#Region "<< パラメータ >>"
    Public Class OracleParameter
        Public Property ParameterName As String
        Public Property Value As Object

        Public Sub New(ByVal strName As String, ByVal objValue As Object)
            ParameterName = strName
            Value = objValue
        End Sub
    End Class

    Public Class OracleParameterCollection
        Inherits List(Of OracleParameter)

        Public Overloads Function Add(ByVal prm As OracleParameter) As OracleParameter
            MyBase.Add(prm)
            Return prm
        End Function

        Public Overloads Function Add(ByVal strName As String, ByVal objValue As Object) As OracleParameter
            Return Add(New OracleParameter(strName, objValue))
        End Function
    End Class
#End Region

#Region "<< コマンド >>"
    Public Class OracleCommand
        Implements IDisposable

        Public Property CommandText As String
        Public Property Connection As OracleConnection
        Public ReadOnly Property Parameters As New OracleParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal strSQL As String, ByVal cnn As OracleConnection)
            CommandText = strSQL
            Connection = cnn
        End Sub

        Public Function ExecuteReader() As OracleDataReader
            Using cmd As NpgsqlCommand = fncNpgsqlCommand()
                Using dtr As NpgsqlDataReader = cmd.ExecuteReader()
                    Return New OracleDataReader(dtr)
                End Using
            End Using
        End Function

        Public Function ExecuteScalar() As Object
            Using cmd As NpgsqlCommand = fncNpgsqlCommand()
                Return cmd.ExecuteScalar()
            End Using
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using cmd As NpgsqlCommand = fncNpgsqlCommand()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Parameters.Clear()
        End Sub

        '---------------------------------------------------------------------------
        ' 機能      : PostgreSQL コマンド作成
        '
        ' 機能説明  : SQL を PostgreSQL に直し、:name を出現順に Parameters と結び付ける
        '---------------------------------------------------------------------------
        Private Function fncNpgsqlCommand() As NpgsqlCommand
            Dim intBind As Integer
            Dim cmd As New NpgsqlCommand(fncSQL変換(CommandText, intBind), Connection.mcnnNpg)
            Dim i As Integer

            ' A count mismatch throws InvalidOperationException carrying ORA-01008 text, whereas
            ' ODP.NET raises OracleException.
            If intBind <> Parameters.Count Then Throw New InvalidOperationException("ORA-01008: not all variables bound")

            For i = 0 To Parameters.Count - 1
                Dim objValue As Object = Parameters(i).Value
                Dim prm As New NpgsqlParameter("p" & i, NpgsqlDbType.Unknown)
                ' CStr throws for values that have no string conversion, such as a Byte array,
                ' which ODP.NET would bind as binary data. Dates and numbers are sent as
                ' invariant-culture text, not as typed values.
                If objValue Is Nothing OrElse IsDBNull(objValue) OrElse CStr(objValue) = "" Then
                    prm.Value = DBNull.Value
                Else
                    prm.Value = Convert.ToString(objValue, CultureInfo.InvariantCulture)
                End If
                cmd.Parameters.Add(prm)
            Next
            Return cmd
        End Function

        '---------------------------------------------------------------------------
        ' 機能      : Oracle SQL → PostgreSQL SQL
        '
        ' 機能説明  : 文字列リテラルを除いた部分だけを直す
        '---------------------------------------------------------------------------
        Friend Shared Function fncSQL変換(ByVal strSQL As String, ByRef intBind As Integer) As String
            Dim lstLiteral As New List(Of String)
            Dim intCount As Integer = 0

            'リテラルを退避 (ChrW(1) 番号 ChrW(2))
            strSQL = Regex.Replace(strSQL, "'(?:[^']|'')*'", Function(m)
                                                                  lstLiteral.Add(m.Value)
                                                                  Return ChrW(1) & (lstLiteral.Count - 1) & ChrW(2)
                                                              End Function)
            'バインド変数
            strSQL = Regex.Replace(strSQL, "(?<![\w:]):\w+", Function(m)
                                                                 intCount += 1
                                                                 Return "@p" & (intCount - 1)
                                                             End Function)
            intBind = intCount
            strSQL = Regex.Replace(strSQL, "\bNVL\s*\(", "COALESCE(", RegexOptions.IgnoreCase)
            strSQL = Regex.Replace(strSQL, "\bSYSDATE\b", "DATE_TRUNC('second', LOCALTIMESTAMP)", RegexOptions.IgnoreCase)
            strSQL = Regex.Replace(strSQL, "\s+FROM\s+DUAL\b", " ", RegexOptions.IgnoreCase)
            If strSQL.Contains("(+)") Then strSQL = fnc外部結合変換(strSQL)

            'リテラルを戻す
            Return Regex.Replace(strSQL, ChrW(1) & "(\d+)" & ChrW(2), Function(m) lstLiteral(CInt(m.Groups(1).Value)))
        End Function

        '---------------------------------------------------------------------------
        ' 機能      : (+) 外部結合 → LEFT JOIN
        '
        ' 機能説明  : WHERE 句の AND 条件のうち (+) の付いたものを、(+) 側の表の
        '             LEFT JOIN … ON へ移す。ほかの条件は WHERE に残るので、結合後に
        '             絞り込む Oracle と同じ行になる。
        '---------------------------------------------------------------------------
        Private Shared Function fnc外部結合変換(ByVal strSQL As String) As String
            ' Only a single comma-separated FROM list and a WHERE clause split on the word AND are
            ' handled. An AND inside BETWEEN or inside a subquery is split as well, and a nested
            ' SELECT confuses the pattern, whereas Oracle parses the whole statement.
            Dim mat As Match = Regex.Match(strSQL, "^(?<sel>.*?\bFROM\b)(?<from>.*?)\bWHERE\b(?<where>.*?)(?<rest>\b(?:GROUP\s+BY|ORDER\s+BY|HAVING)\b.*)?$",
                                           RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If Not mat.Success Then Return strSQL

            '(+) 側の別名ごとの結合条件
            Dim dicOn As New Dictionary(Of String, List(Of String))
            Dim lstWhere As New List(Of String)
            For Each strCond As String In Regex.Split(mat.Groups("where").Value, "\bAND\b", RegexOptions.IgnoreCase)
                Dim matAlias As Match = Regex.Match(strCond, "(\w+)\.\w+\s*\(\+\)")
                If matAlias.Success Then
                    Dim strAlias As String = matAlias.Groups(1).Value.ToUpper
                    If Not dicOn.ContainsKey(strAlias) Then dicOn.Add(strAlias, New List(Of String))
                    dicOn(strAlias).Add(strCond.Replace("(+)", "").Trim)
                Else
                    lstWhere.Add(strCond)
                End If
            Next

            '表の並び: 内側の表は CROSS JOIN、(+) 側の表は LEFT JOIN
            Dim lstInner As New List(Of String)
            Dim strOuter As String = ""
            For Each strTable As String In mat.Groups("from").Value.Split(","c)
                Dim strAlias As String = Regex.Match(strTable, "(\w+)\s*$").Groups(1).Value.ToUpper
                If dicOn.ContainsKey(strAlias) Then
                    strOuter &= " LEFT JOIN " & strTable.Trim & " ON " & String.Join(" AND ", dicOn(strAlias))
                Else
                    lstInner.Add(strTable.Trim)
                End If
            Next

            ' Inner tables are placed first and outer-joined tables after them. So the column
            ' order of SELECT * can differ from Oracle whenever an outer-joined table stood
            ' earlier in the FROM list.
            strSQL = mat.Groups("sel").Value & " " & String.Join(" CROSS JOIN ", lstInner) & strOuter & " "
            If String.Join("", lstWhere).Trim <> "" Then strSQL &= "WHERE" & String.Join("AND", lstWhere)
            Return strSQL & mat.Groups("rest").Value
        End Function
    End Class
#End Region

#Region "<< データリーダー >>"
    '---------------------------------------------------------------------------
    ' 結果は読み込み時に全行を受け取って持つ (Oracle と同じく同じ接続で
    ' 複数のリーダーを開いたままにできる)。列名は大文字。
    '---------------------------------------------------------------------------
    Public Class OracleDataReader
        Inherits DbDataReader

        Private mdtr As DataTableReader

        Friend Sub New(ByVal dtrNpg As NpgsqlDataReader)
            Dim dtb As New DataTable
            Dim i As Integer
            For i = 0 To dtrNpg.FieldCount - 1
                Dim strName As String = dtrNpg.GetName(i).ToUpper
                '同じ列名が重なるときは DataTable の自動名にする
                If dtb.Columns.Contains(strName) Then strName = ""
                dtb.Columns.Add(strName, dtrNpg.GetFieldType(i))
            Next
            Dim objValues(dtrNpg.FieldCount - 1) As Object
            While dtrNpg.Read()
                dtrNpg.GetValues(objValues)
                dtb.Rows.Add(objValues)
            End While
            mdtr = dtb.CreateDataReader()
        End Sub

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return mdtr.Depth
            End Get
        End Property
        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return mdtr.FieldCount
            End Get
        End Property
        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return mdtr.HasRows
            End Get
        End Property
        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return mdtr.IsClosed
            End Get
        End Property
        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return mdtr.RecordsAffected
            End Get
        End Property
        Default Public Overloads Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return mdtr(ordinal)
            End Get
        End Property
        Default Public Overloads Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return mdtr(name)
            End Get
        End Property

        Public Overrides Function Read() As Boolean
            Return mdtr.Read()
        End Function
        Public Overrides Function NextResult() As Boolean
            Return mdtr.NextResult()
        End Function
        Public Overrides Sub Close()
            mdtr.Close()
        End Sub
        Public Overrides Function GetSchemaTable() As DataTable
            Return mdtr.GetSchemaTable()
        End Function
        Public Overrides Function GetEnumerator() As IEnumerator
            Return mdtr.GetEnumerator()
        End Function

        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return mdtr.GetName(ordinal)
        End Function
        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            Return mdtr.GetOrdinal(name)
        End Function
        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Return mdtr.GetFieldType(ordinal)
        End Function
        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return mdtr.GetDataTypeName(ordinal)
        End Function
        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            Return mdtr.GetValue(ordinal)
        End Function
        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            Return mdtr.GetValues(values)
        End Function
        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return mdtr.IsDBNull(ordinal)
        End Function

        'NUMBER 列は ODP.NET と同じくどの数値型でも読める
        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return Convert.ToBoolean(GetValue(ordinal))
        End Function
        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return Convert.ToByte(GetValue(ordinal))
        End Function
        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return Convert.ToInt16(GetValue(ordinal))
        End Function
        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return Convert.ToInt32(GetValue(ordinal))
        End Function
        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return Convert.ToInt64(GetValue(ordinal))
        End Function
        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return Convert.ToDecimal(GetValue(ordinal))
        End Function
        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return Convert.ToDouble(GetValue(ordinal))
        End Function
        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return Convert.ToSingle(GetValue(ordinal))
        End Function
        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return Convert.ToString(GetValue(ordinal))
        End Function
        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return mdtr.GetChar(ordinal)
        End Function
        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As Date
            Return mdtr.GetDateTime(ordinal)
        End Function
        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return mdtr.GetGuid(ordinal)
        End Function
        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return mdtr.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function
        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return mdtr.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function
    End Class
#End Region

End Namespace
