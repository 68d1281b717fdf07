''' <summary>
''' Holds one service type's two add-on codes, its two per-mille rates and the facility divisions it
''' applies to. Both getters check whether the 区分 text contains Ⅰ first and then Ⅱ, and otherwise
''' return an empty string or 0.
''' </summary>
Public Class c介護職員等特定処遇改善加算_コード
  Public サービス種類 As String
  Public 加算Ⅰコード As String 'サービスコード
  Public 加算Ⅱコード As String
  Public 施設区分 As List(Of String)

  Public 加算率Ⅰ As Int32
  Public 加算率Ⅱ As Int32

  Public Overrides Function ToString() As String
    Return MyBase.ToString() & " " & サービス種類 & ":" & 加算Ⅰコード & "," & 加算Ⅱコード
  End Function

  Public Function getコードFrom算定値(ByVal value As String) As String
    Select Case True
      Case value.Contains("Ⅰ")
        Return 加算Ⅰコード
      Case value.Contains("Ⅱ")
        Return 加算Ⅱコード
      Case Else
        Return String.Empty
    End Select
  End Function
  Public Function get加算率From区分(ByVal value As String) As Int32
    Select Case True
      Case value.Contains("Ⅰ")
        Return 加算率Ⅰ
      Case value.Contains("Ⅱ")
        Return 加算率Ⅱ
      Case Else
        Return 0
    End Select
  End Function
End Class
