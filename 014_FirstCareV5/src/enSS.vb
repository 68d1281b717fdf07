''' <summary>
''' _SS のキーにするサービス種類（2 桁の文字列）。負担額減額の対象サービス種類リストを読み替えるときに使う。
''' </summary>
Public NotInheritable Class enSS
    Public Const 訪問看護 As String = "13"
    Public Const 訪問リハ As String = "14"
    Public Const 通所リハ As String = "16"
    Public Const 短期老健 As String = "22"
    Public Const 訪問型 As String = "A2"
    Public Const 通所型 As String = "A6"
    ''' <summary>保険外サービス（利用者請求書で社福軽減の対象回数を数える行）。</summary>
    Public Const 調整サービス As String = "99"
End Class
