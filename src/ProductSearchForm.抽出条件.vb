' Turns the product search criteria on the form into a SQL filter fragment. Fnc商品_Where walks the
' item table gudt項目Data from index 1 to gintMax項目. For each item whose mintFlag is 1, it reads
' that item's From and To text boxes and appends an AND condition on one column of alias A. A pair
' left at its full range adds nothing. Equal bounds, or an item with mintToTxtFlag 0, give an
' equality test, and any other pair gives BETWEEN. A non-empty result starts with " AND", so the
' caller must place it after an existing condition.
Partial Public Class ProductSearchForm
    Inherits System.Windows.Forms.Form

#Region "メソッド"

    ''' <summary>
    ''' Returns "" when no flagged item yields a condition. Otherwise it returns the fragments
    ''' joined in item-index order, each beginning with " AND  ". Numeric boxes go through CInt or
    ''' CLng, so text that cannot be converted, including an empty box, raises InvalidCastException
    ''' instead of being skipped. The boxes therefore need to hold valid numbers before this is
    ''' called.
    ''' </summary>
    Private Function Fnc商品_Where() As String

        Dim intLoop As Integer
        Dim STR_WHERE As String

        ' Starting empty means a search with no effective criteria returns an empty string, which
        ' the caller can append without changing its query.
        STR_WHERE = ""

        ' The loop index doubles as the Select Case key below, so each position in gudt項目Data is
        ' tied to one fixed column.
        For intLoop = 1 To gintMax項目

            With gudt項目Data(intLoop)

                ' Only items with mintFlag 1 contribute; any other value skips the item whatever
                ' its boxes contain.
                If .mintFlag = 1 Then

                    Select Case intLoop

                        Case 1 '店舗
                            ' Every numeric case follows this pattern, with its own ceiling. From
                            ' 0 with To at the ceiling (99999 here) means the whole range and adds
                            ' nothing. For example 0–99999 adds nothing, 100–100 adds " AND
                            ' A.TENPO = 100", and 100–200 adds " AND  A.TENPO BETWEEN 100 AND
                            ' 200". The full-range test runs first, so it applies even when
                            ' mintToTxtFlag is 0.
                            If CInt(Me.txt店舗F.Text) = 0 And CInt(Me.txt店舗T.Text) = 99999 Then
                            ElseIf CInt(Me.txt店舗F.Text) = CInt(Me.txt店舗T.Text) Or .mintToTxtFlag = 0 Then
                                ' With mintToTxtFlag 0 only From is matched, even if To differs.
                                ' The tests above still convert To, so it must hold a number too.
                                STR_WHERE = STR_WHERE & " AND  A.TENPO = " & CInt(Me.txt店舗F.Text)
                            Else
                                ' BETWEEN includes both ends, and the bounds are not reordered, so
                                ' a From greater than To selects no rows.
                                STR_WHERE = STR_WHERE & " AND  A.TENPO" _
                                                      & " BETWEEN " & CInt(Me.txt店舗F.Text) _
                                                      & " AND " & CInt(Me.txt店舗T.Text)
                            End If

                        Case 2 '部門
                            If CInt(Me.txt部門F.Text) = 0 And CInt(Me.txt部門T.Text) = 9999 Then
                            ElseIf CInt(Me.txt部門F.Text) = CInt(Me.txt部門T.Text) Or .mintToTxtFlag = 0 Then
                                STR_WHERE = STR_WHERE & " AND  A.BUMON = " & CInt(Me.txt部門F.Text)
                            Else
                                STR_WHERE = STR_WHERE & " AND  A.BUMON" _
                                                      & " BETWEEN " & CInt(Me.txt部門F.Text) _
                                                      & " AND " & CInt(Me.txt部門T.Text)
                            End If

                        Case 3 '仕入先
                            If CInt(Me.txt仕入F.Text) = 0 And CInt(Me.txt仕入T.Text) = 999999 Then
                            ElseIf CInt(Me.txt仕入F.Text) = CInt(Me.txt仕入T.Text) Or .mintToTxtFlag = 0 Then
                                STR_WHERE = STR_WHERE & " AND  A.SIIRE = " & CInt(Me.txt仕入F.Text)
                            Else
                                STR_WHERE = STR_WHERE & " AND  A.SIIRE" _
                                                      & " BETWEEN " & CInt(Me.txt仕入F.Text) _
                                                      & " AND " & CInt(Me.txt仕入T.Text)
                            End If

                        Case 4 'メーカー
                            If CInt(Me.txtメーカF.Text) = 0 And CInt(Me.txtメーカT.Text) = 999999999 Then
                            ElseIf CInt(Me.txtメーカF.Text) = CInt(Me.txtメーカT.Text) Or .mintToTxtFlag = 0 Then
                                STR_WHERE = STR_WHERE & " AND  A.MAKER = " & CInt(Me.txtメーカF.Text)
                            Else
                                STR_WHERE = STR_WHERE & " AND  A.MAKER" _
                                                      & " BETWEEN " & CInt(Me.txtメーカF.Text) _
                                                      & " AND " & CInt(Me.txtメーカT.Text)
                            End If

                        ' Keyed by a member of enum項目Index rather than a literal. Select Case runs
                        ' the first case whose value matches intLoop.
                        Case enum項目Index.CL_JN10_DAI_01_CD 'クラス
                            If CInt(Me.txtクラスF.Text) = 0 And CInt(Me.txtクラスT.Text) = 9999 Then
                            ElseIf CInt(Me.txtクラスF.Text) = CInt(Me.txtクラスT.Text) Or .mintToTxtFlag = 0 Then
                                STR_WHERE = STR_WHERE & " AND  A.CLASS = " & CInt(Me.txtクラスF.Text)
                            Else
                                STR_WHERE = STR_WHERE & " AND  A.CLASS" _
                                                      & " BETWEEN " & CInt(Me.txtクラスF.Text) _
                                                      & " AND " & CInt(Me.txtクラスT.Text)
                            End If

                        Case 6 'レポート
                            If CInt(Me.txtレポートF.Text) = 0 And CInt(Me.txtレポートT.Text) = 9999 Then
                            ElseIf CInt(Me.txtレポートF.Text) = CInt(Me.txtレポートT.Text) Or .mintToTxtFlag = 0 Then
                                STR_WHERE = STR_WHERE & " AND  A.REPOT = " & CInt(Me.txtレポートF.Text)
                            Else
                                STR_WHERE = STR_WHERE & " AND  A.REPOT" _
                                                      & " BETWEEN " & CInt(Me.txtレポートF.Text) _
                                                      & " AND " & CInt(Me.txtレポートT.Text)
                            End If

                        ' Product codes use CLng because the ceiling 9999999999999 is beyond the
                        ' Integer range, where CInt would overflow.
                        Case 7 '商品
                            If CLng(Me.txt商品F.Text) = 0 And CLng(Me.txt商品T.Text) = 9999999999999 Then
                            ElseIf CLng(Me.txt商品F.Text) = CLng(Me.txt商品T.Text) Or .mintToTxtFlag = 0 Then
                                STR_WHERE = STR_WHERE & " AND  A.CD    = " & CLng(Me.txt商品F.Text)
                            Else
                                STR_WHERE = STR_WHERE & " AND  A.CD   " _
                                                      & " BETWEEN " & CLng(Me.txt商品F.Text) _
                                                      & " AND " & CLng(Me.txt商品T.Text)
                            End If

                        Case 8 '担当者
                            If CLng(Me.txt担当者F.Text) = 0 And CLng(Me.txt担当者T.Text) = 99999 Then
                            ElseIf CLng(Me.txt担当者F.Text) = CLng(Me.txt担当者T.Text) Or .mintToTxtFlag = 0 Then
                                STR_WHERE = STR_WHERE & " AND  A.TANTO = " & CLng(Me.txt担当者F.Text)
                            Else
                                STR_WHERE = STR_WHERE & " AND  A.TANTO" _
                                                      & " BETWEEN " & CLng(Me.txt担当者F.Text) _
                                                      & " AND " & CLng(Me.txt担当者T.Text)
                            End If

                        Case 9 '棚番
                            ' The eight-digit ceiling 99999999 is below the Integer maximum of
                            ' 2147483647, so CInt is enough here.
                            If CInt(Me.txt棚番号F.Text) = 0 And CInt(Me.txt棚番号T.Text) = 99999999 Then
                            ElseIf CInt(Me.txt棚番号F.Text) = CInt(Me.txt棚番号T.Text) Or .mintToTxtFlag = 0 Then
                                STR_WHERE = STR_WHERE & " AND  A.TANABAN = " & CInt(Me.txt棚番号F.Text)
                            Else
                                STR_WHERE = STR_WHERE & " AND  A.TANABAN" _
                                                      & " BETWEEN " & CInt(Me.txt棚番号F.Text) _
                                                      & " AND " & CInt(Me.txt棚番号T.Text)
                            End If

                        Case 10 '登録日付
                            ' Slashes are stripped before conversion, so an entry such as
                            ' "12/34/56" becomes 123456 and is compared as a plain number with
                            ' SETDATE. The full-range ceiling is 99999999.
                            If CInt(Replace(Me.txt登録日付F.Text, "/", "")) = 0 And CInt(Replace(Me.txt登録日付T.Text, "/", "")) = 99999999 Then
                            ElseIf CInt(Replace(Me.txt登録日付F.Text, "/", "")) = CInt(Replace(Me.txt登録日付T.Text, "/", "")) Or .mintToTxtFlag = 0 Then
                                STR_WHERE = STR_WHERE & " AND  A.SETDATE = " & CInt(Replace(Me.txt登録日付F.Text, "/", ""))
                            Else
                                STR_WHERE = STR_WHERE & " AND  A.SETDATE" _
                                                      & " BETWEEN " & CInt(Replace(Me.txt登録日付F.Text, "/", "")) _
                                                      & " AND " & CInt(Replace(Me.txt登録日付T.Text, "/", ""))
                            End If

                        ' The same slash stripping as the previous case, applied to UDATE.
                        Case 11 '最終売上
                            If CInt(Replace(Me.txt最終売上F.Text, "/", "")) = 0 And CInt(Replace(Me.txt最終売上T.Text, "/", "")) = 99999999 Then
                            ElseIf CInt(Replace(Me.txt最終売上F.Text, "/", "")) = CInt(Replace(Me.txt最終売上T.Text, "/", "")) Or .mintToTxtFlag = 0 Then
                                STR_WHERE = STR_WHERE & " AND  A.UDATE = " & CInt(Replace(Me.txt最終売上F.Text, "/", ""))
                            Else
                                STR_WHERE = STR_WHERE & " AND  A.UDATE" _
                                                      & " BETWEEN " & CInt(Replace(Me.txt最終売上F.Text, "/", "")) _
                                                      & " AND " & CInt(Replace(Me.txt最終売上T.Text, "/", ""))
                            End If

                        Case 12 '品番
                            ' A blank From is replaced by one space in the text box itself, so the
                            ' change stays on the form after the call. The space matches
                            ' NVL(A.HINBAN,' '), which maps NULL column values to a space, so a
                            ' blank From selects rows that have no value.
                            If Me.txt品番F.Text.Trim = "" Then Me.txt品番F.Text = " "

                            ' Unlike the numeric items there is no full-range case here, so a
                            ' flagged item always adds a condition. The comparison uses the exact
                            ' untrimmed text of both boxes.
                            If Me.txt品番F.Text = Me.txt品番T.Text Or .mintToTxtFlag = 0 Then
                                ' Single quotes are doubled so the value forms one SQL string
                                ' literal; for example AB'C is sent as 'AB''C'.
                                STR_WHERE = STR_WHERE & " AND  NVL(A.HINBAN,' ') = '" & Replace(Me.txt品番F.Text, "'", "''") & "'"
                            Else
                                STR_WHERE = STR_WHERE & " AND  NVL(A.HINBAN,' ')" _
                                                      & " BETWEEN '" & Replace(Me.txt品番F.Text, "'", "''") & "'" _
                                                      & " AND '" & Replace(Me.txt品番T.Text, "'", "''") & "'"
                            End If

                        Case enum項目Index.CL_JN14_DAI_03_CD 'カラー
                            If CInt(Me.txtカラーF.Text) = 0 And CInt(Me.txtカラーT.Text) = 9999 Then
                            ElseIf CInt(Me.txtカラーF.Text) = CInt(Me.txtカラーT.Text) Or .mintToTxtFlag = 0 Then
                                STR_WHERE = STR_WHERE & " AND  A.COLONO = " & CInt(Me.txtカラーF.Text)
                            Else
                                STR_WHERE = STR_WHERE & " AND  A.COLONO" _
                                                      & " BETWEEN " & CInt(Me.txtカラーF.Text) _
                                                      & " AND " & CInt(Me.txtカラーT.Text)
                            End If

                        Case enum項目Index.CL_JN14_DAI_06_CD 'サイズ
                            If CInt(Me.txtサイズF.Text) = 0 And CInt(Me.txtサイズT.Text) = 9999 Then
                            ElseIf CInt(Me.txtサイズF.Text) = CInt(Me.txtサイズT.Text) Or .mintToTxtFlag = 0 Then
                                STR_WHERE = STR_WHERE & " AND  A.SIZENO = " & CInt(Me.txtサイズF.Text)
                            Else
                                STR_WHERE = STR_WHERE & " AND  A.SIZENO" _
                                                      & " BETWEEN " & CInt(Me.txtサイズF.Text) _
                                                      & " AND " & CInt(Me.txtサイズT.Text)
                            End If

                        ' With the full range 0 to 9999 no condition is added, so quantities
                        ' outside it, including negatives, are still returned. Any other pair
                        ' filters strictly by equality or BETWEEN.
                        Case 16 '速報在庫
                            If CInt(Me.txt速報在庫F.Text) = 0 And CInt(Me.txt速報在庫T.Text) = 9999 Then
                            ElseIf CInt(Me.txt速報在庫F.Text) = CInt(Me.txt速報在庫T.Text) Or .mintToTxtFlag = 0 Then
                                STR_WHERE = STR_WHERE & " AND  A.ZKOSU = " & CInt(Me.txt速報在庫F.Text)
                            Else
                                STR_WHERE = STR_WHERE & " AND  A.ZKOSU" _
                                                      & " BETWEEN " & CInt(Me.txt速報在庫F.Text) _
                                                      & " AND " & CInt(Me.txt速報在庫T.Text)
                            End If

                        Case 17 '季節
                            If CInt(Me.txt季節F.Text) = 0 And CInt(Me.txt季節T.Text) = 9999 Then
                            ElseIf CInt(Me.txt季節F.Text) = CInt(Me.txt季節T.Text) Or .mintToTxtFlag = 0 Then
                                STR_WHERE = STR_WHERE & " AND  A.KISETU = " & CInt(Me.txt季節F.Text)
                            Else
                                STR_WHERE = STR_WHERE & " AND  A.KISETU" _
                                                      & " BETWEEN " & CInt(Me.txt季節F.Text) _
                                                      & " AND " & CInt(Me.txt季節T.Text)
                            End If

                        Case 18 'カラー名称
                            ' Name items compare trimmed text. The full range is a blank From with
                            ' To exactly "zzzzzzzzzz". BETWEEN here follows the database's string
                            ' ordering, not numeric order.
                            If Trim(Me.txtカラー名称F.Text) = "" And Trim(Me.txtカラー名称T.Text) = "zzzzzzzzzz" Then
                            ElseIf Trim(Me.txtカラー名称F.Text) = Trim(Me.txtカラー名称T.Text) Or .mintToTxtFlag = 0 Then
                                STR_WHERE = STR_WHERE & " AND  NVL(A.COLOR,' ') = '" & Replace(Trim(Me.txtカラー名称F.Text), "'", "''") & "'"
                            Else
                                STR_WHERE = STR_WHERE & " AND  NVL(A.COLOR,' ')" _
                                                      & " BETWEEN '" & Replace(Trim(Me.txtカラー名称F.Text), "'", "''") & "'" _
                                                      & " AND '" & Replace(Trim(Me.txtカラー名称T.Text), "'", "''") & "'"
                            End If

                        Case 19 'サイズ名称
                            If Trim(Me.txtサイズ名称F.Text) = "" And Trim(Me.txtサイズ名称T.Text) = "zzzzzzzzzz" Then
                            ElseIf Trim(Me.txtサイズ名称F.Text) = Trim(Me.txtサイズ名称T.Text) Or .mintToTxtFlag = 0 Then
                                STR_WHERE = STR_WHERE & " AND  NVL(A.SSIZE,' ') = '" & Replace(Trim(Me.txtサイズ名称F.Text), "'", "''") & "'"
                            Else
                                STR_WHERE = STR_WHERE & " AND  NVL(A.SSIZE,' ')" _
                                                      & " BETWEEN '" & Replace(Trim(Me.txtサイズ名称F.Text), "'", "''") & "'" _
                                                      & " AND '" & Replace(Trim(Me.txtサイズ名称T.Text), "'", "''") & "'"
                            End If

                        ' Single-digit codes, so the full range is 0 to 9.
                        Case 20 '免税区分
                            If CInt(Me.txt免税区分F.Text) = 0 And CInt(Me.txt免税区分T.Text) = 9 Then
                            ElseIf CInt(Me.txt免税区分F.Text) = CInt(Me.txt免税区分T.Text) Or .mintToTxtFlag = 0 Then
                                STR_WHERE = STR_WHERE & " AND  A.MENKUBN = " & CInt(Me.txt免税区分F.Text)
                            Else
                                STR_WHERE = STR_WHERE & " AND  A.MENKUBN" _
                                                      & " BETWEEN " & CInt(Me.txt免税区分F.Text) _
                                                      & " AND " & CInt(Me.txt免税区分T.Text)
                            End If

                        Case 21 '発注タイプ
                            If CInt(Me.txt発注タイプF.Text) = 0 And CInt(Me.txt発注タイプT.Text) = 9 Then
                            ElseIf CInt(Me.txt発注タイプF.Text) = CInt(Me.txt発注タイプT.Text) Or .mintToTxtFlag = 0 Then
                                STR_WHERE = STR_WHERE & " AND  A.KC_HATYU_TYPE = " & CInt(Me.txt発注タイプF.Text)
                            Else
                                STR_WHERE = STR_WHERE & " AND  A.KC_HATYU_TYPE" _
                                                      & " BETWEEN " & CInt(Me.txt発注タイプF.Text) _
                                                      & " AND " & CInt(Me.txt発注タイプT.Text)
                            End If


                        ' Indices matching no case add nothing even when flagged, so a new item
                        ' needs its own case here before its criteria take effect.
                        Case Else

                    End Select


                End If

            End With


        Next

        ' The result is never Nothing: it is either empty or a run of conditions each starting
        ' with " AND".
        Return STR_WHERE

    End Function


#End Region


End Class
