''' <summary>The 様式第七 (居宅介護支援) add-on codes, filled from the 介護保険 master by Ver4対応_サービスコード.</summary>
Partial Public Class cデータ_様式第七
    Public Shared Code初回加算 As String
    Public Shared Code特定事業所加算Ⅰ As String
    Public Shared Code特定事業所加算Ⅱ As String
    Public Shared Code特定事業所加算Ⅲ As String
    Public Shared Code特定事業所加算Ⅳ As String
    Public Shared Code入院時連携加算Ⅰ As String
    Public Shared Code入院時連携加算Ⅱ As String
    Public Shared Code退院退所加算Ⅰ１ As String
    Public Shared Code退院退所加算Ⅰ２ As String
    Public Shared Code退院退所加算Ⅱ１ As String
    Public Shared Code退院退所加算Ⅱ２ As String
    Public Shared Code退院退所加算Ⅲ As String
    Public Shared Code小規模多機能連携加算 As String
    Public Shared Code看護小規模連携加算 As String
    Public Shared Code緊急時カンファレンス加算 As String
    Public Shared Codeターミナルケア加算 As String
End Class
