''' <summary>The day-care rehabilitation plan (通所リハビリ計画書).</summary>
Public Class cデータ_提供サービス計画書_通所リハビリ計画書 : Inherits cデータ_基本

    Public Const TableName As String = "T_サービス計画_提供_通所リハビリ計画書"

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function

End Class
