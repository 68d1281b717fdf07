''' <summary>The issues and goals (課題と目標) of one welfare equipment rental plan.</summary>
Public Class cデータ_サービス計画_提供サービス計画書_福祉用具_課題と目標リスト
    Inherits cデータ_サービス計画_提供サービス計画書_福祉用具_行リスト(Of cデータ_サービス計画_提供サービス計画書_福祉用具_課題と目標)

    ''' <summary>Four goals to a row; the three 達成度 boxes are "■"/"□", all "" when not yet evaluated.</summary>
    Public Function Get_印刷データテーブル_H30() As DataTable
        Return Make印刷データテーブル(4, {"生活全般の解決すべき課題", "福祉用具利用目標", "達成度_達成", "達成度_一部達成", "達成度_未達成", "達成状況詳細"},
                                Function(d) New String() {d.生活全般の課題_ニーズ_福祉用具が必要な理由, d.福祉用具利用目標,
                                                          Checkbox(d.達成度, "達成"), Checkbox(d.達成度, "一部達成"), Checkbox(d.達成度, "未達成"), d.達成状況詳細})
    End Function

    ''' <summary>The H26 form lays the goals out as the H30 form does.</summary>
    Public Function Get_印刷データテーブル_H26() As DataTable
        Return Get_印刷データテーブル_H30()
    End Function
End Class
