''' <summary>
''' Lists start empty, so rows can be added without a Nothing check.
''' </summary>
Public Class cデータ_アップロード

    Public Property list画面表示用データ As New List(Of cデータ_アップロード_画面表示用)

    Public Property list週間予定データ As New List(Of cデータ_アサインPro_週間予定データ)

    Public Property list月間予定データ As New List(Of cデータ_アサインPro_月間予定データ)

End Class
