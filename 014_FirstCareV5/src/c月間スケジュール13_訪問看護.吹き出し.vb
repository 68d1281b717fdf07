' c月間スケジュール13_訪問看護's plan/actual judgement for a new schedule, written from the 医療訪問看護 balloon that passes it to clsサービス種類.
Partial Public Class c月間スケジュール13_訪問看護
    ''' <summary>"予定" when a schedule made now is a plan (the 予定管理 tab is open), otherwise "実績".</summary>
    Public ReadOnly Property New判定_予実 As String
        Get
            Return If(Run.MajorNo = en.タブボタン_番号.予定管理, "予定", "実績")
        End Get
    End Property
End Class
