' clsサービス種類: the service type, plan/actual and schedule a generic contract record is made for, written from the 医療訪問看護 balloon that sets them when it opens.
''' <summary>
''' Holds, for the screen that makes a generic contract record (汎用契約情報) next, the service type, whether the
''' schedule is a plan or an actual, and the schedule itself, as the balloon that opened last set them.
''' </summary>
Public Class clsサービス種類
    Private Shared m汎用契約情報作成時のサービス種類 As String = ""
    Private Shared m汎用契約情報作成時の予定実績判定 As String = ""
    Private Shared m汎用契約情報作成時のSchedule As c請求_基本

    Public Shared ReadOnly Property 汎用契約情報作成時のサービス種類 As String
        Get
            Return m汎用契約情報作成時のサービス種類
        End Get
    End Property
    Public Shared ReadOnly Property 汎用契約情報作成時の予定実績判定 As String
        Get
            Return m汎用契約情報作成時の予定実績判定
        End Get
    End Property
    Public Shared ReadOnly Property 汎用契約情報作成時のSchedule As c請求_基本
        Get
            Return m汎用契約情報作成時のSchedule
        End Get
    End Property

    Public Shared Sub Set汎用契約情報作成時のサービス種類(ByVal iサービス種類 As String)
        m汎用契約情報作成時のサービス種類 = If(iサービス種類, "")
    End Sub
    Public Shared Sub Set汎用契約情報作成時の予定実績判定(ByVal i予実 As String)
        m汎用契約情報作成時の予定実績判定 = If(i予実, "")
    End Sub
    Public Shared Sub _Set汎用契約情報作成時のSchedule(ByVal iSchedule As c請求_基本)
        m汎用契約情報作成時のSchedule = iSchedule
    End Sub
End Class
