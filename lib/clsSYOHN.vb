Namespace clsSYOHN

    ''' <summary>
    ''' 商品マスタ (SYOHN: 会社 店舗 CD NM …)
    ''' </summary>
    Public Class mclsSYOHN
        Inherits clsMASTER.mclsMASTER

#Region "<< 構造体 >>"
        '商品 (キー: 会社 店舗 CD)
        Public Structure SYOHN
            ''' <summary>
            ''' Callers fill mintKAISYA, mintTENPO and mlngCD before fnc商品_get. On success that
            ''' method overwrites mintTENPO and mstrNM with what it found.
            ''' </summary>
            Public mintKAISYA As Integer
            Public mintTENPO As Integer
            Public mlngCD As Long
            Public mstrNM As String
        End Structure
#End Region

#Region "<< 公開項目 >>"
        ''' <summary>
        ''' Only element 0 is used. Callers set its key fields there, and fnc商品_get writes the found
        ''' store and name back into the same element.
        ''' </summary>
        Public mudtSYOHN(0) As SYOHN            '商品
        Public mintSyohnTenpoLock As Integer    '商品店舗ロック (1: 商品は会社で1件、店舗0 に持つ)
#End Region

        '---------------------------------------------------------------------------
        ' 機能      : 商品クリア
        '
        ' 返り値    : なし
        '
        ' 機能説明  : 商品のキーと読込結果をすべて消す
        '
        ' 備考      : 
        '---------------------------------------------------------------------------
        Public Sub sub商品_Clear_All()
            ' ReDim replaces the one-element array with default values. The keys become 0 and
            ' mstrNM becomes Nothing, so callers must set new keys before the next lookup.
            ReDim mudtSYOHN(0)
        End Sub

        '---------------------------------------------------------------------------
        ' 機能      : 商品取得
        '
        ' 返り値    : True 登録あり / False 未登録・エラー
        '
        ' 機能説明  : mudtSYOHN(0) の 会社・店舗・CD の商品を読み、店舗と商品名をセットする
        '
        ' 備考      : 商品店舗ロック 1 の時は店舗0 の商品。ロックなしで店舗0 の時は
        '             その商品を持つ最初の店舗の商品
        '---------------------------------------------------------------------------
        Public Function fnc商品_get() As Boolean
            Dim objRow() As Object
            Dim intTENPO_F As Integer
            Dim intTENPO_T As Integer

            With mudtSYOHN(0)
                ' This chooses the store range. Lock 1 gives 0–0. A requested store of 0 without
                ' the lock gives 0–99999, meaning any store. Any other store gives just that
                ' store; for example, store 12 gives 12–12.
                If mintSyohnTenpoLock = 1 Then
                    intTENPO_F = 0
                    intTENPO_T = 0
                ElseIf .mintTENPO = 0 Then
                    intTENPO_F = 0
                    intTENPO_T = 99999
                Else
                    intTENPO_F = .mintTENPO
                    intTENPO_T = .mintTENPO
                End If

                ' ORDER BY TENPO puts the lowest matching store first. This matters on the wide
                ' 0–99999 range, where several stores may hold the same code.
                objRow = fncSQL_Row_Get("SELECT TENPO, NM FROM SYOHN" _
                                      & " WHERE KAISYA = :KAISYA AND CD = :CD AND TENPO BETWEEN :TENPO_F AND :TENPO_T" _
                                      & " ORDER BY TENPO", _
                                        "KAISYA", .mintKAISYA, "CD", .mlngCD, "TENPO_F", intTENPO_F, "TENPO_T", intTENPO_T)
                ' No row means the code is not registered in the chosen range. In that case the
                ' structure keeps the values it had.
                If objRow Is Nothing Then Return False

                ' The store actually found is written back. After a lock search mintTENPO is 0,
                ' and after a store-0 search it is the real store.
                .mintTENPO = CInt(objRow(0))
                .mstrNM = objRow(1).ToString
            End With
            Return True
        End Function

    End Class

End Namespace
