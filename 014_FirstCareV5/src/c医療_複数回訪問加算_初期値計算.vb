' Written from its callers (the schedule screen's weekly and monthly medical balloons), the medical balloon that shows
' 難病複数回訪問加算 / 精神科複数回訪問加算 and their 同一建物 choice (from 2020/04), and the billing count of same-day visits.
Option Strict Off
Option Explicit On

''' <summary>
''' Initial values of the multiple-visit additions for a medical visiting-nursing schedule not saved yet: when another
''' visit of the same person on the same day (the same weekday for a weekly plan) already carries the addition, the new
''' visit takes it too, with the same 同一建物 choice from 2020/04 on. A saved schedule keeps its own values.
''' </summary>
Public Class c医療_複数回訪問加算_初期値計算

    Private Const c同一建物区分_開始年月 As Integer = 202004

    Private m対象年月 As Integer

    Public Sub New(ByVal i対象年月 As Integer)
        m対象年月 = i対象年月
    End Sub

    Public Sub calculate週間(ByVal iWeekPlan As c週間DB_データ, ByVal i医療_週間リスト As List(Of c医療_週間DB_データ), ByVal io医療スケジュール As c医療_月間DB_データ)
        If iWeekPlan Is Nothing OrElse io医療スケジュール Is Nothing OrElse i医療_週間リスト Is Nothing Then Return
        If iWeekPlan._医療_週間DB_データ IsNot Nothing Then Return ' 保存済みの週間スケジュール

        Dim 難病 As c医療_週間DB_データ = Nothing
        For Each w As c医療_週間DB_データ In i医療_週間リスト
            If w Is Nothing Then Continue For
            If w.FK_利用者 <> io医療スケジュール.FK_利用者 Then Continue For
            If w.曜日 <> iWeekPlan.対象_曜日 Then Continue For
            If w.難病複数回訪問加算 Then 難病 = w : Exit For
        Next
        If 難病 IsNot Nothing Then
            Set難病複数回訪問加算(io医療スケジュール, 難病.複数回訪問_同一建物区分)
        End If
    End Sub

    Public Sub calculate月間(ByVal iMonthPlan As c月間DB_データ, ByVal i医療_月間リスト As List(Of c医療_月間DB_データ), ByVal io医療スケジュール As c医療_月間DB_データ)
        If iMonthPlan Is Nothing OrElse io医療スケジュール Is Nothing OrElse i医療_月間リスト Is Nothing Then Return
        If io医療スケジュール.Is既存スケジュール Then Return ' 保存済みのスケジュール

        Dim 対象日 As Date = iMonthPlan.サービス開始日時.Date
        If 0 < m対象年月 AndAlso fc.d日付関係.西暦YM_Int(対象日) <> m対象年月 Then Return

        For Each w As c医療_月間DB_データ In i医療_月間リスト
            If w Is Nothing OrElse w Is io医療スケジュール Then Continue For
            If w.FK_利用者 <> io医療スケジュール.FK_利用者 Then Continue For
            If w.サービス開始日時.Date <> 対象日 Then Continue For
            If w.難病複数回訪問加算 AndAlso Not io医療スケジュール.難病複数回訪問加算 Then
                Set難病複数回訪問加算(io医療スケジュール, w.複数回訪問_同一建物区分)
            End If
            If w.精神科複数回訪問加算 AndAlso Not io医療スケジュール.精神科複数回訪問加算 Then
                io医療スケジュール.精神科複数回訪問加算 = True
                Set同一建物区分(io医療スケジュール, w.複数回訪問_同一建物区分)
            End If
        Next
    End Sub

    Private Sub Set難病複数回訪問加算(ByVal io As c医療_月間DB_データ, ByVal i同一建物区分 As String)
        io.難病複数回訪問加算 = True
        Set同一建物区分(io, i同一建物区分)
    End Sub

    Private Sub Set同一建物区分(ByVal io As c医療_月間DB_データ, ByVal i同一建物区分 As String)
        If c同一建物区分_開始年月 <= m対象年月 Then
            If "" = io.複数回訪問_同一建物区分 OrElse io.複数回訪問_同一建物区分 Is Nothing Then io.複数回訪問_同一建物区分 = i同一建物区分
        Else
            io.複数回訪問_同一建物区分 = ""
        End If
    End Sub

End Class
