Namespace clsTANTO

    ''' <summary>
    ''' 担当者マスタ (TANTO: 会社 CD NM PASSWORD LVL)
    ''' </summary>
    Public Class mclsTANTO
        Inherits clsMASTER.mclsCDNM

#Region "<< 公開項目 >>"
        Public mlngCD As Long                   '担当者コード (チェックのキー)
        Public mstrTANTO_Name As String         '担当者名
        Public mintPassWord As Integer          'パスワード (0 = なし)
        Public mintLevel As Integer             '担当レベル
#End Region

        Public Sub New()
            MyBase.New("TANTO")
        End Sub

        '---------------------------------------------------------------------------
        ' 機能      : 担当者コードチェック
        '
        ' 返り値    : True 登録あり / False 未登録・エラー
        '
        ' 機能説明  : 会社 (mintKAISYA)・担当者 (mlngCD) の担当者を読み、
        '             担当者名・パスワード・担当レベルをセットする
        '
        ' 備考      : 
        '---------------------------------------------------------------------------
        Public Function fncTANTO_Check() As Boolean
            Dim objRow() As Object

            objRow = fncSQL_Row_Get("SELECT NM, PASSWORD, LVL FROM TANTO WHERE KAISYA = :KAISYA AND CD = :CD", _
                                    "KAISYA", mintKAISYA, "CD", mlngCD)
            If objRow Is Nothing Then Return False

            mstrTANTO_Name = objRow(0).ToString
            mintPassWord = CInt(objRow(1))
            mintLevel = CInt(objRow(2))
            Return True
        End Function

    End Class

End Namespace
