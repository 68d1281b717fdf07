''' <summary>The proposed equipment (提案福祉用具) of one welfare equipment rental plan.</summary>
Public Class cデータ_サービス計画_提供サービス計画書_福祉用具_提案福祉用具リスト
    Inherits cデータ_サービス計画_提供サービス計画書_福祉用具_行リスト(Of cデータ_サービス計画_提供サービス計画書_福祉用具_提案福祉用具)

    ''' <summary>Ten proposals to a row; 採否 "v" prints as "✔".</summary>
    Public Function Get_印刷データテーブル_H30() As DataTable
        Return Make印刷データテーブル(10, {"※との対応", "種目", "補記", "提案品目_商品名", "機種_型式_TAISコード", "貸与価格_円", "全国平均貸与価格_円", "提案する理由", "説明方法", "採否"},
                                Function(d) New String() {d.福祉用具貸与計画書_必要な理由No, d.種目, d.補記, d.提案品目_商品名, d.機種_型式_TAISコード,
                                                          d.貸与価格_円, d.全国平均貸与価格_円, d.提案する理由, d.説明方法, If(d.採否 = "v", "✔", d.採否)})
    End Function
End Class
