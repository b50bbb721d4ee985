Namespace clsHINBAN

    ''' <summary>
    ''' 品番マスタ (HINBAN: 会社 MAKER HINBAN NM)
    ''' </summary>
    Public Class mclsHINBAN
        Inherits clsMASTER.mclsMASTER

#Region "<< 公開項目 >>"
        Public mintMAKER As Integer             'メーカー
        Public mstrHINBAN As String             '品番
        Public mstrHINBAN_NM As String          '品番名称
#End Region

        '---------------------------------------------------------------------------
        ' 機能      : 品番チェック
        '
        ' 返り値    : True 登録あり / False 未登録・エラー
        '
        ' 機能説明  : 会社 (mintKAISYA)・メーカー・品番の名称を mstrHINBAN_NM にセットする
        '
        ' 備考      : 未登録の時、名称は Nothing
        '---------------------------------------------------------------------------
        Public Function Fnc品番_Check() As Boolean
            Dim objRow() As Object

            mstrHINBAN_NM = Nothing
            objRow = fncSQL_Row_Get("SELECT NM FROM HINBAN WHERE KAISYA = :KAISYA AND MAKER = :MAKER AND HINBAN = :HINBAN", _
                                    "KAISYA", mintKAISYA, "MAKER", mintMAKER, "HINBAN", mstrHINBAN)
            If objRow Is Nothing Then Return False

            mstrHINBAN_NM = objRow(0).ToString
            Return True
        End Function

        '---------------------------------------------------------------------------
        ' 機能      : メーカー別 品番表の取得
        '
        ' 返り値    : True 正常 / False エラー
        '
        ' 機能説明  : 表を空にして、会社 (mintKAISYA)・メーカーの品番 (CD) と名称を品番順に入れる
        '
        ' 備考      : メーカー0 の時は空のまま
        '---------------------------------------------------------------------------
        Public Function fncSQL_DataTable_Index_Get_1(ByVal dtb As DataTable, ByVal intMaker As Integer) As Boolean
            dtb.Clear()
            If intMaker = 0 Then Return True

            Return fncSQL_CDNM_Get(dtb, "SELECT HINBAN, NM FROM HINBAN WHERE KAISYA = :KAISYA AND MAKER = :MAKER ORDER BY HINBAN", _
                                   "KAISYA", mintKAISYA, "MAKER", intMaker)
        End Function

    End Class

End Namespace
