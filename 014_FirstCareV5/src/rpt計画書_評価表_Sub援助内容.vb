' The support-content sub-report of the evaluation sheet in its plainest form (rpt簡易帳票), written from its caller rpt計画書_評価表, which sets DataSource to the row's list of cデータ_計画書2_詳細04_援助内容.
Public Class rpt計画書_評価表_Sub援助内容
    Inherits rpt簡易帳票

    Protected Overrides ReadOnly Property 帳票タイトル As String
        Get
            Return ""
        End Get
    End Property

    Protected Overrides Function Get行() As List(Of String())
        Dim r As New List(Of String())
        r.AddRange(Get一覧行(TryCast(Me.DataSource, IEnumerable)))
        Return r
    End Function

End Class
