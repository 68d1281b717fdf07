''' <summary>
''' Holds the printable fields of the user-situation record. These are free-text entries plus one
''' cデータ_生活状態 row per living-activity item, each row pairing a heading with its state, necessity and
''' assistance text.
''' </summary>
Public Class cデータ_利用者状況記録_印刷

    Public Class cデータ_生活状態
        Public 見出し As String
        Public 生活状態 As String
        Public 必要性 As String
        Public 介助 As String

        Public Sub New(ByVal i見出し As String, ByVal i生活状態 As String, ByVal i必要性 As String, ByVal i介助 As String)
            見出し = i見出し
            生活状態 = i生活状態
            必要性 = i必要性
            介助 = i介助
        End Sub

    End Class

    Public 健康状態 As String
    Public 通院状況 As String
    Public ws As String
    Public 生活状態List As New List(Of cデータ_生活状態)
    Public ケアプランの概要 As String
    Public 希望するサービス内容_曜日時間 As String
    Public 希望するサービス内容_内容 As String
    Public サービス提供上の留意点 As String

End Class
