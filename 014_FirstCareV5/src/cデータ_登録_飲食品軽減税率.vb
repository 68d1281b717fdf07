''' <summary>A charge code's food and drink entry for the reduced tax rate: which food group (FK_食事グループ) it belongs to.</summary>
Public Class cデータ_登録_飲食品軽減税率 : Inherits cデータ_基本

    Public Const TBL_NAME As String = "M_登録情報_飲食品軽減税率"

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function

End Class
