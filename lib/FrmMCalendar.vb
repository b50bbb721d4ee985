Namespace FrmMCalendar

    '---------------------------------------------------------------------------
    ' 機能      : カレンダー画面
    '
    ' 機能説明  : 呼び出し側が置いた位置 (Location) に開き、選んだ日付を mdtmOutDate に返す
    '             日付のクリック / Enter で mblnOutFlag = True で閉じる、Esc は何も返さず閉じる
    '---------------------------------------------------------------------------
    Public Class mFrmMCalendar
        Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' The calendar is placed at the top-left of the client area and the form is sized to it in
        ''' the constructor; MaxSelectionCount = 1 keeps SelectionStart and SelectionEnd on the same
        ''' single day.
        ''' </summary>
        Public WithEvents mclMCalender1 As New MonthCalendar
        ''' <summary>
        ''' Set to True only in sub日付決定, so it stays False when the form is closed with Esc or the
        ''' window's close box; the caller should check it before reading mdtmOutDate.
        ''' </summary>
        Public mblnOutFlag As Boolean
        ''' <summary>
        ''' Holds only the date part of the chosen day, with time 00:00, and is meaningful only when
        ''' mblnOutFlag is True.
        ''' </summary>
        Public mdtmOutDate As Date

        '---------------------------------------------------------------------------
        ' 機能      : 画面部品の配置
        '---------------------------------------------------------------------------
        Public Sub New()
            ' Manual placement makes the form open at the Location the caller set before showing
            ' it, not at a default position.
            Me.StartPosition = FormStartPosition.Manual
            Me.FormBorderStyle = FormBorderStyle.FixedToolWindow
            Me.ShowInTaskbar = False
            Me.Font = New Font("MS UI Gothic", 11.25!, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
            mclMCalender1.MaxSelectionCount = 1
            mclMCalender1.Location = New Point(0, 0)
            Me.Controls.Add(mclMCalender1)
            ' Read after the calendar is added, so the client area matches the calendar's own size
            ' exactly.
            Me.ClientSize = mclMCalender1.Size
            ' With the calendar active, arrow keys move the selected day as soon as the form
            ' opens, and Enter then takes that day.
            Me.ActiveControl = mclMCalender1
        End Sub

        '---------------------------------------------------------------------------
        ' 機能      : 日付クリック
        '---------------------------------------------------------------------------
        Private Sub mclMCalender1_DateSelected(ByVal sender As Object, ByVal e As DateRangeEventArgs) Handles mclMCalender1.DateSelected
            ' With one-day selection, e.Start is the clicked day.
            Call sub日付決定(e.Start)
        End Sub

        '---------------------------------------------------------------------------
        ' 機能      : Enter (決定) と Esc (取消)
        '---------------------------------------------------------------------------
        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            ' ProcessCmdKey sees the key before the focused calendar does, so Enter and Esc are
            ' caught here; keyData includes modifier keys, so Shift+Enter does not match
            ' Keys.Enter and goes to the base handler.
            Select Case keyData
                Case Keys.Enter
                    Call sub日付決定(mclMCalender1.SelectionStart)
                    ' Returning True marks the key as handled, so the calendar never receives it.
                    Return True
                Case Keys.Escape
                    ' Closes without touching mblnOutFlag or mdtmOutDate.
                    Me.Close()
                    Return True
            End Select
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function

        '---------------------------------------------------------------------------
        ' 機能      : 選んだ日付を返して閉じる
        '---------------------------------------------------------------------------
        Private Sub sub日付決定(ByVal dtmDate As Date)
            ' .Date drops any time of day, so the caller always gets midnight of the chosen day.
            mdtmOutDate = dtmDate.Date
            ' Set before Close so the flag is already True when the caller regains control.
            mblnOutFlag = True
            Me.Close()
        End Sub

    End Class
End Namespace
