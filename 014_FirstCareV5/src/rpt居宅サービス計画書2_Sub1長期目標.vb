' The long-term goal sub-report of care plan sheet 2 in its plainest form (rpt簡易帳票), written from its caller rpt居宅サービス計画書2 (New(plan sheet 1, the row's goal list)).
Public Class rpt居宅サービス計画書2_Sub1長期目標
    Inherits rpt簡易帳票

    Private ReadOnly m計画書1 As cデータ_計画書_計画書1
    Private ReadOnly m長期目標 As List(Of cデータ_計画書2_詳細02_長期目標)

    Public Sub New(ByVal arg計画書1 As cデータ_計画書_計画書1, ByVal arg長期目標 As List(Of cデータ_計画書2_詳細02_長期目標))
        MyBase.New()
        m計画書1 = arg計画書1
        m長期目標 = arg長期目標
    End Sub

    Protected Overrides ReadOnly Property 帳票タイトル As String
        Get
            Return ""
        End Get
    End Property

    Protected Overrides Function Get行() As List(Of String())
        Dim r As New List(Of String())
        r.AddRange(Get一覧行(m長期目標))
        Return r
    End Function

End Class
