Imports Oracle.DataAccess.Client

Namespace clsMASTER

    ''' <summary>
    ''' マスタ共通: 接続・共通DB・会社と、パラメータ付き SELECT の実行
    ''' </summary>
    Public MustInherit Class mclsMASTER

#Region "<< 公開項目 >>"
        Public mcnnMate As OracleConnection             '接続 (画面の Load で設定)
        Public mobjcommDB As clsCommDB.mclsCommDB       '共通DB (エラーログ出力)
        Public mintKAISYA As Integer                    '会社
#End Region

#Region "<< SQL実行 >>"
        '---------------------------------------------------------------------------
        ' 機能      : 1行読込
        '
        ' 返り値    : 1行目の項目値 (該当なし・エラーの時は Nothing)
        '
        ' 機能説明  : SELECT を実行し、最初の行の項目値を返す
        '
        ' 備考      : objParam は パラメータ名, 値, パラメータ名, 値 … の順
        '---------------------------------------------------------------------------
        Protected Function fncSQL_Row_Get(ByVal strSQL As String, ByVal ParamArray objParam() As Object) As Object()
            Dim objRow() As Object = Nothing

            fncSQL_実行(strSQL, objParam, Sub(rdr As OracleDataReader)
                                                 If objRow Is Nothing Then
                                                     ReDim objRow(rdr.FieldCount - 1)
                                                     rdr.GetValues(objRow)
                                                 End If
                                             End Sub)
            Return objRow
        End Function

        '---------------------------------------------------------------------------
        ' 機能      : コード・名称表の作成
        '
        ' 返り値    : True 正常 / False エラー
        '
        ' 機能説明  : SELECT (1列目 コード, 2列目 名称) の全行を CD/NM の表に追加する
        '
        ' 備考      : objParam は パラメータ名, 値, パラメータ名, 値 … の順
        '---------------------------------------------------------------------------
        Protected Function fncSQL_CDNM_Get(ByVal dtb As DataTable, ByVal strSQL As String, ByVal ParamArray objParam() As Object) As Boolean
            Return fncSQL_実行(strSQL, objParam, Sub(rdr As OracleDataReader)
                                                        dtb.Rows.Add(rdr.Item(0), rdr.Item(1).ToString)
                                                    End Sub)
        End Function

        '---------------------------------------------------------------------------
        ' 機能      : SELECT 実行
        '
        ' 返り値    : True 正常 / False エラー
        '
        ' 機能説明  : パラメータを付けて SELECT を実行し、1行ごとに subRow を呼ぶ
        '
        ' 備考      : エラーは共通DBのエラーログに出力する
        '---------------------------------------------------------------------------
        Private Function fncSQL_実行(ByVal strSQL As String, ByVal objParam() As Object, ByVal subRow As Action(Of OracleDataReader)) As Boolean
            Dim cmd As New OracleCommand
            Dim i As Integer

            Try
                cmd.Connection = mcnnMate
                cmd.CommandText = strSQL
                For i = 0 To objParam.Length - 2 Step 2
                    cmd.Parameters.Add(CStr(objParam(i)), objParam(i + 1))
                Next

                Using rdr As OracleDataReader = cmd.ExecuteReader()
                    While rdr.Read()
                        subRow(rdr)
                    End While
                End Using
                Return True

            Catch ex As Exception
                mobjcommDB.psbログ出力ERR(Me.GetType.Name, strSQL, ex.Message)
                Return False
            End Try
        End Function
#End Region

    End Class

    ''' <summary>
    ''' コード・名称マスタ (会社 CD NM) 共通: 会社のコード・名称表を作る
    ''' </summary>
    Public MustInherit Class mclsCDNM
        Inherits mclsMASTER

        Private ReadOnly mstrTABLE As String             'マスタ表名

        Protected Sub New(ByVal strTABLE As String)
            mstrTABLE = strTABLE
        End Sub

        '---------------------------------------------------------------------------
        ' 機能      : コード・名称表の取得
        '
        ' 返り値    : True 正常 / False エラー
        '
        ' 機能説明  : 会社 (mintKAISYA) のマスタをコード順に CD/NM の表へ入れる
        '
        ' 備考      : 
        '---------------------------------------------------------------------------
        Public Function fncSQL_DataTable_Index_Get(ByVal dtb As DataTable) As Boolean
            Return fncSQL_CDNM_Get(dtb, "SELECT CD, NM FROM " & mstrTABLE & " WHERE KAISYA = :KAISYA ORDER BY CD", _
                                   "KAISYA", mintKAISYA)
        End Function

    End Class

End Namespace
