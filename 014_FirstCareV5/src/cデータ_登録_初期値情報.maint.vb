Partial Public Class cデータ_登録_初期値情報

    ''' <summary>The excretion-record tools offered for selection, tab separated (moved into M_記録設定_選択項目 by the maintenance).</summary>
    Public 排泄記録_排泄用具_項目名 As String

End Class
