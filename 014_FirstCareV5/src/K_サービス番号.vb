''' <summary>Service type numbers (the first 2 characters of a service type) that the first-visit checks name.</summary>
Public NotInheritable Class K_サービス番号
    Public Const g訪問リハビリテーション As String = "14"
    Public Const g介護予防通所リハビリテーション As String = "66"
End Class
