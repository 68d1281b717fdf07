' The journal screen's shared list of the selected staff member's logs, which the date pickers' calendar
' (MyDateForCalendar) also reads to mark the days that have a log; the screen itself is c日常業務_業務日誌.vb.
Partial Public Class c日常業務_業務日誌

    ''' <summary>
    ''' Filled in by InvokeMakeList with every log of the selected staff member.
    ''' </summary>
    Public Shared 共有_日誌LoadData As cデータ_基本()
End Class
