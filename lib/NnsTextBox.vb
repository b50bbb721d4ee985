Imports System.Text
Imports System.Text.RegularExpressions

Namespace NnsTextBox
    ''' <summary>
    ''' 入力テキストボックス: 入力バイト数の制限、Enterで次項目、フォーカス喪失時の入力チェック
    ''' </summary>
    Public Class NnsTextBox
        Inherits System.Windows.Forms.TextBox

#Region "<< 列挙 >>"
        '入力モード
        Public Enum USE_MODE
            半角英数日本語全許可
            全角200変換なし
            日付入力モード
        End Enum
        '文字モード
        Public Enum CHAR_MODE
            指定なし
        End Enum
#End Region

#Region "<< プロパティ >>"
        '全入力ボックス共通の入力チェック実行可否 (画面の表示が終わってから True にする)
        Public Shared NnsExitCheckSh As Boolean

        Public Property NnsMode As USE_MODE
        Public Property NnsCharMode As CHAR_MODE
        ''' <summary>
        ''' In 半角英数日本語全許可 mode the range check runs only when NnsMaxValue &gt; NnsMinValue; in
        ''' 日付入力モード the range is compared with the entry's digits read as a number.
        ''' </summary>
        Public Property NnsMinValue As Decimal
        Public Property NnsMaxValue As Decimal
        ''' <summary>
        ''' Maximum digits after the decimal point; 0 allows whole numbers only.
        ''' </summary>
        Public Property NnsDecimal As Integer
        Public Property Nnsﾏｲﾅｽ As Boolean
        ''' <summary>
        ''' Counted in Shift_JIS bytes, so a full-width character counts 2 and a half-width one 1; 0
        ''' or less means no limit.
        ''' </summary>
        Public Property NnsMaxByte As Integer
        Public Property NnsMsg As String
        ''' <summary>
        ''' The leave-time check runs only when both this box's NnsExitCheck and the shared
        ''' NnsExitCheckSh are True.
        ''' </summary>
        Public Property NnsExitCheck As Boolean
        Public Property NnsNextFocus As Boolean
        Public Property NnsSelAll As Boolean
        ''' <summary>
        ''' Put into the box when it is left empty and the check runs.
        ''' </summary>
        Public Property NnsDefault As String
        Public Property NnsFormat As String
        ''' <summary>
        ''' Empty allows any character; otherwise only characters in this string can be typed.
        ''' </summary>
        Public Property NnsOnlyChar As String
        'フォーカス喪失時の入力チェック結果 (True = エラー)
        Public Property NnsErrValue As Boolean
#End Region

        Private Shared ReadOnly mobjSJIS As Encoding = Encoding.GetEncoding("Shift_JIS")
        '数値: 符号、整数部、小数部
        Private Shared ReadOnly mobj数値 As New Regex("^(-?)[0-9]+(\.([0-9]+))?$")
        'エラーメッセージ表示中 (メッセージへ移るフォーカスではチェックしない)
        Private mblnエラー表示中 As Boolean

        '---------------------------------------------------------------------------
        ' 機能      : フォーカス取得時
        '
        ' 機能説明  : NnsSelAll の時は全選択する
        '---------------------------------------------------------------------------
        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            ' NnsSelAll makes typing replace the whole previous value.
            If NnsSelAll Then SelectAll()
            MyBase.OnGotFocus(e)
        End Sub

        '---------------------------------------------------------------------------
        ' 機能      : キー押下時
        '
        ' 機能説明  : KeyDown イベントを先に発生させ (画面側が Enter を見る)、
        '             NnsNextFocus の時は Enter で次のコントロールへ移る
        '---------------------------------------------------------------------------
        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            ' The base call comes first, so the form's KeyDown handlers see Enter before focus
            ' moves on.
            MyBase.OnKeyDown(e)
            If NnsNextFocus AndAlso e.KeyCode = Keys.Enter Then
                ' SuppressKeyPress stops the Enter from reaching KeyPress.
                e.SuppressKeyPress = True
                ' The arguments move forward, only to tab stops, into nested controls, and wrap
                ' from the last control back to the first.
                FindForm.SelectNextControl(Me, True, True, True, True)
            End If
        End Sub

        '---------------------------------------------------------------------------
        ' 機能      : 文字入力時
        '
        ' 機能説明  : NnsOnlyChar にない文字、NnsMaxByte (Shift_JIS バイト数) を超える文字は受け付けない
        '---------------------------------------------------------------------------
        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            ' Control characters such as Backspace always pass, so deleting is never blocked.
            If Not Char.IsControl(e.KeyChar) Then
                If NnsOnlyChar <> "" AndAlso NnsOnlyChar.IndexOf(e.KeyChar) < 0 Then
                    e.Handled = True
                ElseIf NnsMaxByte > 0 AndAlso
                    mobjSJIS.GetByteCount(Text.Remove(SelectionStart, SelectionLength) & e.KeyChar) > NnsMaxByte Then
                    ' The count is taken on the text as it would be after the typed character
                    ' replaces the selection; with NnsMaxByte 4 and "ab", one full-width character
                    ' makes 4 and is accepted, and a second would make 6 and is refused.
                    e.Handled = True
                End If
            End If
            ' The base is still called when Handled is True, so the KeyPress event fires either
            ' way.
            MyBase.OnKeyPress(e)
        End Sub

        '---------------------------------------------------------------------------
        ' 機能      : フォーカス喪失時
        '
        ' 機能説明  : LostFocus イベントの前に入力チェックし、結果を NnsErrValue に置く
        '             (画面の LostFocus 処理はこれを見る)。エラーの時はイベントの後で
        '             フォーカスを戻してから NnsMsg を表示する
        '---------------------------------------------------------------------------
        Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
            'エラーメッセージへフォーカスが移った時は何もしない
            If mblnエラー表示中 Then Exit Sub

            ' Computed before the base call so the form's LostFocus handlers read the current
            ' result; when the check is off, NnsErrValue keeps its previous value.
            If NnsExitCheck AndAlso NnsExitCheckSh Then
                NnsErrValue = Not fnc入力チェック()
            End If
            MyBase.OnLostFocus(e)

            ' BeginInvoke defers the error display until the control receiving focus has finished
            ' its own focus handling.
            If NnsExitCheck AndAlso NnsExitCheckSh AndAlso NnsErrValue Then
                '移動先のフォーカス処理が終わってから戻す
                BeginInvoke(New MethodInvoker(AddressOf subエラー表示))
            End If
        End Sub

        '---------------------------------------------------------------------------
        ' 機能      : エラー表示
        '
        ' 機能説明  : フォーカスをこのボックスへ戻し (移動先の LostFocus は画面の
        '             gblnChk_Cancel で処理されない)、NnsMsg を表示する。
        '             メッセージを閉じた後もこのボックスにフォーカスを置く
        '---------------------------------------------------------------------------
        Private Sub subエラー表示()
            ' Set before focusing so the LostFocus caused by the message box is ignored by
            ' OnLostFocus.
            mblnエラー表示中 = True
            Focus()
            MsgBox(NnsMsg, MsgBoxStyle.Exclamation)
            ' Focuses again after the message box closes, because showing it took focus away.
            Focus()
            mblnエラー表示中 = False
        End Sub

        '---------------------------------------------------------------------------
        ' 機能      : 入力チェック
        '
        ' 返り値    : True = OK
        '
        ' 機能説明  : 空は OK (NnsDefault があれば入れる)。
        '             半角英数日本語全許可で範囲あり: 数値で範囲内 (マイナス、小数桁の制限あり)
        '             日付入力モード: 数字 ("/" 区切り可) で範囲内、0000/00/00 で表示し直す
        '             全角200変換なし: チェックなし
        '---------------------------------------------------------------------------
        Private Function fnc入力チェック() As Boolean
            Dim objMatch As Match
            Dim strDate As String

            ' An empty box always passes, even when a range is set.
            If Text = "" Then
                If NnsDefault <> "" Then Text = NnsDefault
                Return True
            End If

            Select Case NnsMode
                Case USE_MODE.半角英数日本語全許可
                    ' With NnsMaxValue at or below NnsMinValue, including both 0, any text passes
                    ' unchanged.
                    If NnsMaxValue <= NnsMinValue Then Return True

                    ' The pattern requires digits before any point: "-12.50" gives sign "-" and
                    ' fraction "50", which is 2 digits, while ".5", "1," and "+3" fail.
                    objMatch = mobj数値.Match(Text)
                    If Not objMatch.Success Then Return False
                    'マイナス
                    If objMatch.Groups(1).Value = "-" AndAlso Not Nnsﾏｲﾅｽ Then Return False
                    '小数桁数
                    If objMatch.Groups(3).Length > NnsDecimal Then Return False
                    '範囲
                    If CDec(Text) < NnsMinValue OrElse CDec(Text) > NnsMaxValue Then Return False

                    ' Reformatted only after every check passes; with NnsFormat "#,##0", "1234"
                    ' becomes "1,234".
                    If NnsFormat <> "" Then Text = Format(CDec(Text), NnsFormat)
                    Return True

                Case USE_MODE.日付入力モード
                    ' Slashes are removed wherever they appear, so "12/34/56" and "123456" are
                    ' treated the same.
                    strDate = Text.Replace("/", "")
                    If Not Regex.IsMatch(strDate, "^[0-9]+$") Then Return False
                    ' NnsMinValue and NnsMaxValue must be given in the same yyyymmdd digit form.
                    If CDec(strDate) < NnsMinValue OrElse CDec(strDate) > NnsMaxValue Then Return False

                    ' The digits are zero-padded on the left, so "123456" is shown as "0012/34/56"
                    ' and "12345678" as "1234/56/78".
                    Text = Format(CLng(strDate), "0000/00/00")
                    Return True

                Case Else
                    ' 全角200変換なし, and any other mode, accepts any text.
                    Return True
            End Select
        End Function

    End Class
End Namespace
