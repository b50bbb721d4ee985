Namespace FrmMCalendar
    'カレンダー画面 (骨組み)
    Public Class mFrmMCalendar
        Inherits System.Windows.Forms.Form
        Public mclMCalender1 As New MonthCalendar
        Public mblnOutFlag As Boolean
        Public mdtmOutDate As Date
    End Class
End Namespace
