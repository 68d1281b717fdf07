' Holds one record as public String fields with no logic, so callers read and write each field
' directly.
Partial Public Class cデータ_ガイドラインN0603_認知精神
#Region " ガイドライン_総合 デザイナ定義 "
    ''' <summary>
    ''' None of these fields has an initializer, so each stays Nothing until a caller assigns it.
    ''' </summary>
    Public 家族からの情報と観察 As String
    Public 援助の現状_家族 As String
    Public 援助の現状_サービス As String
    Public 援助の希望_本人 As String
    Public 援助の希望_家族 As String
    Public 援助の計画 As String
    Public 特記_認知精神行動 As String

    Public N3_10_発言対応 As String
    Public N4_16_幻視幻聴 As String
    Public N4_17_暴言暴行 As String
    Public N4_18_徘徊 As String
    Public N4_19_火の始末 As String
    Public N4_20_不潔行為 As String
    Public N4_21_異食行動 As String

#End Region
End Class
