' Written from its caller My総合事業サービス_一覧 (the 総合事業 independent service-code grid) and the 算定単位 codes the
' code master uses there (1 回, 2 日, 3 月, 5 週; only 2 carries the 日割 flag, see SetDataList and c月間スケジュールA3A4A7A8).
''' <summary>
''' 総合事業の独自定率・定額サービスについて、サービスコードマスタの算定単位から予定の入力方法を決める。
''' </summary>
Public Class c請求予定_基本

    ''' <summary>
    ''' 月額の報酬を日ごとに割って算定できるサービス（算定単位 2：日）。吹き出しの一覧で「日割適用」を選べる。
    ''' </summary>
    Public Shared Function if総合事業_独自_月額報酬サービス(ByVal i算定単位 As String) As Boolean
        Return 2 = fc.ToInt(i算定単位, False)
    End Function

    ''' <summary>
    ''' 月の単位で算定し（月の途中の開始・終了は月単位情報の日割で扱う）、回数を入れないサービス（算定単位 3：月）。
    ''' 一覧の「算定回数」は空欄で入力できない。
    ''' </summary>
    Public Shared Function if総合事業_独自_日割り適用有_日数適用無サービス(ByVal i算定単位 As String) As Boolean
        Return 3 = fc.ToInt(i算定単位, False)
    End Function

End Class
