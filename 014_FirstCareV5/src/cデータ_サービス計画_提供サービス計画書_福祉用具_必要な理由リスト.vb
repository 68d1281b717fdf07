''' <summary>The reasons (※ numbered) why welfare equipment is needed, of one rental plan.</summary>
Public Class cデータ_サービス計画_提供サービス計画書_福祉用具_必要な理由リスト
    Inherits cデータ_サービス計画_提供サービス計画書_福祉用具_行リスト(Of cデータ_サービス計画_提供サービス計画書_福祉用具_必要な理由)

    ''' <summary>Three reasons to a row: ※n (the reason number) and 福祉用具が必要な理由n.</summary>
    Public Function Get_印刷データテーブル_H30() As DataTable
        Return Make印刷データテーブル(3, {"※", "福祉用具が必要な理由"},
                                Function(d) New String() {d.福祉用具貸与計画書_必要な理由No, d.福祉用具が必要な理由})
    End Function
End Class
