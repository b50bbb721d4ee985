Namespace clsSNAME

    ''' <summary>
    ''' その他名称マスタ (SNAME: 会社 MAIN SUB NM VALUE1)
    ''' MAIN 8 カラー, 6 サイズ, 3 季節 (SUB 0 はグループ名)、MAIN 999 SUB 40 VALUE1 商品店舗ロック
    ''' </summary>
    Public Class mclsSNAME
        Inherits clsMASTER.mclsMASTER

#Region "<< 構造体 >>"
        'その他名 (キー: 会社 MAIN SUB)
        Public Structure SNAME
            Public mintKAISYA As Integer
            Public mintMAIN As Integer
            Public mlngSUB As Long
            Public mdecVALUE1 As Decimal
        End Structure
#End Region

#Region "<< 公開項目 >>"
        Public mudtSNAME(0) As SNAME            'その他名 (fncその他名_get)
        Public mintMain As Integer              'MAIN (fncSname_Check, fncSNAME_DataTable_Get_NM)
        Public mlngSub As Long                  'SUB (fncSname_Check)
        Public mstrSname_Name As String         '名称 (fncSname_Check)
#End Region

        '---------------------------------------------------------------------------
        ' 機能      : その他名取得
        '
        ' 返り値    : True 登録あり / False 未登録・エラー
        '
        ' 機能説明  : mudtSNAME(0) の 会社・MAIN・SUB の VALUE1 を mudtSNAME(0) にセットする
        '
        ' 備考      : 
        '---------------------------------------------------------------------------
        Public Function fncその他名_get() As Boolean
            Dim objRow() As Object

            With mudtSNAME(0)
                objRow = fncSQL_Row_Get("SELECT VALUE1 FROM SNAME WHERE KAISYA = :KAISYA AND MAIN = :MAIN AND SUB = :SUB", _
                                        "KAISYA", .mintKAISYA, "MAIN", .mintMAIN, "SUB", .mlngSUB)
                If objRow Is Nothing Then Return False

                .mdecVALUE1 = CDec(objRow(0))
            End With
            Return True
        End Function

        '---------------------------------------------------------------------------
        ' 機能      : 名称チェック
        '
        ' 返り値    : True 登録あり / False 未登録・エラー
        '
        ' 機能説明  : 会社 (mintKAISYA)・mintMain・mlngSub の名称を mstrSname_Name にセットする
        '
        ' 備考      : 未登録の時、名称は Nothing
        '---------------------------------------------------------------------------
        Public Function fncSname_Check() As Boolean
            Dim objRow() As Object

            mstrSname_Name = Nothing
            objRow = fncSQL_Row_Get("SELECT NM FROM SNAME WHERE KAISYA = :KAISYA AND MAIN = :MAIN AND SUB = :SUB", _
                                    "KAISYA", mintKAISYA, "MAIN", mintMain, "SUB", mlngSub)
            If objRow Is Nothing Then Return False

            mstrSname_Name = objRow(0).ToString
            Return True
        End Function

        '---------------------------------------------------------------------------
        ' 機能      : 名称表の取得
        '
        ' 返り値    : True 正常 / False エラー
        '
        ' 機能説明  : 会社 (mintKAISYA)・mintMain の各名称 (SUB をコード) を SUB 順に CD/NM の表へ入れる
        '
        ' 備考      : SUB 0 (グループ名) は入れない
        '---------------------------------------------------------------------------
        Public Function fncSNAME_DataTable_Get_NM(ByVal dtb As DataTable) As Boolean
            Return fncSQL_CDNM_Get(dtb, "SELECT SUB, NM FROM SNAME WHERE KAISYA = :KAISYA AND MAIN = :MAIN AND SUB <> 0 ORDER BY SUB", _
                                   "KAISYA", mintKAISYA, "MAIN", mintMain)
        End Function

    End Class

End Namespace
