''' <summary>A food group of the reduced tax rate (PK_食事グループ), applied in 軽減税率適用順 unless 無効.</summary>
Public Class cデータ_登録_食事グループ : Inherits cデータ_基本

    Public Const TBL_NAME As String = "M_登録情報_食事グループ"

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function

End Class
