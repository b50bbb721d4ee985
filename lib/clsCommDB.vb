Imports System.IO
Imports System.Xml.Serialization
Imports Oracle.DataAccess.Client

Namespace clsCommDB
    ''' <summary>
    ''' 共通DB処理: 端末の初期設定、データベース接続、日付、メッセージ、エラーログ
    ''' </summary>
    Public Class mclsCommDB

#Region "<< 初期設定 >>"
        '端末の初期設定 (mstrPATH\INI\初期設定.xml)
        Public Class 初期設定
            ''' <summary>
            ''' XmlSerializer fills these public fields from elements of the same names; an element
            ''' missing from the file leaves its field at the type's default.
            ''' </summary>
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

        ''' <summary>
        ''' Appended to mstrPATH by plain concatenation, so mstrPATH is expected to have no trailing
        ''' separator, as Application.StartupPath has.
        ''' </summary>
        Private Const mstr初期設定_File As String = "\INI\初期設定.xml"
        ''' <summary>
        ''' Built once and shared, and used both to read the settings in pfc共通開始 and to write them
        ''' back in psb共通終了.
        ''' </summary>
        Private Shared ReadOnly mserializer As New XmlSerializer(GetType(初期設定))
#End Region

#Region "<< メンバー >>"
        ''' <summary>
        ''' Holds defaults until pfc共通開始 replaces it with the deserialized object.
        ''' </summary>
        Public Xml初期設定 As New 初期設定
        ''' <summary>
        ''' Opened by pfcDBOpen and used by pfcGetSysdate, FncGET_MSG and by callers that borrow it.
        ''' </summary>
        Public mcnnMate As New OracleConnection
        ''' <summary>
        ''' Must be set before pfc共通開始 or psb共通終了, since both build the settings file path from it.
        ''' </summary>
        Public mstrPATH As String               'アプリケーションのフォルダ
        Public mstrSYSTEM_DIR As String         'システム共通フォルダ (gintSYS_TYPE = 1 のとき)
        Public gintSYS_TYPE As Integer
        ''' <summary>
        ''' An eight-digit yyyymmdd value fits in an Integer.
        ''' </summary>
        Public mintSYSDATE As Integer           'yyyymmdd
        ''' <summary>
        ''' Leading zeros are lost as a number: a time read as "093005" is stored as 93005.
        ''' </summary>
        Public mintSYSDATE_Time As Integer      'hhmmss
        Public mstrMsg_1 As String
#End Region

#Region "<< 開始・終了 >>"
        '---------------------------------------------------------------------------
        ' 機能      : 共通開始処理
        '
        ' 引数      : objArg - 呼出し元 (使わない)
        '
        ' 返り値    : True = 初期設定を読めた
        '
        ' 機能説明  : mstrPATH\INI\初期設定.xml を Xml初期設定 に読み込む。
        '             フォルダの指定がフォルダ名だけのときは mstrPATH の下とし、
        '             CSV出力・ログのフォルダがなければ作る
        '---------------------------------------------------------------------------
        Public Function pfc共通開始(ByVal objArg As Object) As Boolean
            Try
                ' FileMode.Open throws when the file is missing, which the Catch below turns into
                ' False.
                Using stm As New FileStream(mstrPATH & mstr初期設定_File, FileMode.Open, FileAccess.Read)
                    Xml初期設定 = mserializer.Deserialize(stm)
                End Using

                With Xml初期設定
                    ' Path.Combine returns the second path unchanged when it is absolute, so
                    ' absolute settings stay as they are and relative ones such as "CSV" go under
                    ' mstrPATH; a missing element leaves Nothing, Combine throws, and the function
                    ' returns False.
                    .XmlCSV_READ_PATH = Path.Combine(mstrPATH, .XmlCSV_READ_PATH)
                    .XmlCSV_READ_PATHLast = Path.Combine(mstrPATH, .XmlCSV_READ_PATHLast)
                    .XmlCSV_WRITE_PATH = Path.Combine(mstrPATH, .XmlCSV_WRITE_PATH)
                    .XmlCSV_WRITE_PATHLast = Path.Combine(mstrPATH, .XmlCSV_WRITE_PATHLast)
                    .XmlEXCEL_PATH = Path.Combine(mstrPATH, .XmlEXCEL_PATH)
                    .XmlPDF_PATH = Path.Combine(mstrPATH, .XmlPDF_PATH)
                    .XmlLOG_PATH = Path.Combine(mstrPATH, .XmlLOG_PATH)
                    ' CreateDirectory does nothing if the folder exists; only the CSV output and
                    ' log folders are created here.
                    Directory.CreateDirectory(.XmlCSV_WRITE_PATH)
                    Directory.CreateDirectory(.XmlLOG_PATH)
                End With
                Return True

            Catch ex As Exception
                ' Any failure, including bad XML or a folder that cannot be created, returns
                ' False, and Xml初期設定 may already hold the new values.
                Return False
            End Try
        End Function

        '---------------------------------------------------------------------------
        ' 機能      : 共通終了処理
        '
        ' 機能説明  : Xml初期設定 を mstrPATH\INI\初期設定.xml へ書き戻す
        '---------------------------------------------------------------------------
        Public Sub psb共通終了()
            ' FileMode.Create overwrites the file. The paths written back are the combined ones,
            ' which Path.Combine keeps unchanged on the next read.
            Using stm As New FileStream(mstrPATH & mstr初期設定_File, FileMode.Create, FileAccess.Write)
                mserializer.Serialize(stm, Xml初期設定)
            End Using
        End Sub
#End Region

#Region "<< データベース >>"
        '---------------------------------------------------------------------------
        ' 機能      : データベース接続
        '
        ' 返り値    : True = 接続できた
        '
        ' 機能説明  : Xmlオラクル の接続文字列で mcnnMate を開く
        '---------------------------------------------------------------------------
        Public Function pfcDBOpen() As Boolean
            Try
                ' The connection string comes from the settings, so pfc共通開始 must run first; Open
                ' on a connection that is already open throws, which returns False.
                mcnnMate.ConnectionString = Xml初期設定.Xmlオラクル
                mcnnMate.Open()
                Return True

            Catch ex As Exception
                Return False
            End Try
        End Function

        '---------------------------------------------------------------------------
        ' 機能      : システム日付取得
        '
        ' 機能説明  : データベースの日付・時刻を mintSYSDATE (yyyymmdd)、
        '             mintSYSDATE_Time (hhmmss) に入れる
        '---------------------------------------------------------------------------
        Public Sub pfcGetSysdate()
            Dim strSQL As String

            ' Date and time come from one SYSDATE in one query, so they describe the same instant
            ' on the database server.
            strSQL = "SELECT TO_CHAR(SYSDATE,'YYYYMMDD') AS SYS_DATE "
            strSQL = strSQL & "     ,TO_CHAR(SYSDATE,'HH24MISS') AS SYS_TIME "
            strSQL = strSQL & "  FROM DUAL "

            Using cmd As New OracleCommand(strSQL, mcnnMate)
                Using dtr As OracleDataReader = cmd.ExecuteReader()
                    ' DUAL returns exactly one row, so the single Read lands on it.
                    dtr.Read()
                    mintSYSDATE = CInt(dtr("SYS_DATE"))
                    mintSYSDATE_Time = CInt(dtr("SYS_TIME"))
                End Using
            End Using
        End Sub

        '---------------------------------------------------------------------------
        ' 機能      : メッセージ取得
        '
        ' 引数      : intNo1, intNo2 - メッセージ番号
        '
        ' 返り値    : True = メッセージあり (mstrMsg_1 に文言)
        '---------------------------------------------------------------------------
        Public Function FncGET_MSG(ByVal intNo1 As Integer, ByVal intNo2 As Integer) As Boolean
            Dim strSQL As String
            Dim objMsg As Object

            strSQL = "SELECT NM FROM MSG WHERE NO1 = :NO1 AND NO2 = :NO2 "

            Try
                Using cmd As New OracleCommand(strSQL, mcnnMate)
                    ' Added in the same order as the placeholders in the SQL, which matters
                    ' because OracleCommand binds by position unless BindByName is set.
                    cmd.Parameters.Add("NO1", intNo1)
                    cmd.Parameters.Add("NO2", intNo2)
                    objMsg = cmd.ExecuteScalar()
                End Using

                ' ExecuteScalar gives Nothing when no row matches and DBNull when NM is NULL; both
                ' return False and leave mstrMsg_1 unchanged.
                If objMsg Is Nothing OrElse IsDBNull(objMsg) Then Return False
                mstrMsg_1 = CStr(objMsg)
                Return True

            Catch ex As Exception
                Return False
            End Try
        End Function
#End Region

#Region "<< ログ >>"
        '---------------------------------------------------------------------------
        ' 機能      : エラーログ出力
        '
        ' 引数      : strPROGID - プログラムID、strSQL - 実行した SQL、strText - 内容
        '
        ' 機能説明  : XmlLOG_PATH\ERR_yyyymmdd.log に日時付きの 1 行を追記する
        '---------------------------------------------------------------------------
        Public Sub psbログ出力ERR(ByVal strPROGID As String, ByVal strSQL As String, ByVal strText As String)
            ' The file name uses the local clock, so a new log file starts each day.
            Dim strFile As String = Path.Combine(Xml初期設定.XmlLOG_PATH, "ERR_" & Format(Now, "yyyyMMdd") & ".log")

            ' AppendAllText creates the file on first use. The time, program ID, SQL and text are
            ' tab-separated on one line.
            File.AppendAllText(strFile, Format(Now, "yyyy/MM/dd HH:mm:ss") & vbTab & strPROGID & vbTab & strSQL & vbTab & strText & vbCrLf)
        End Sub
#End Region

    End Class
End Namespace
