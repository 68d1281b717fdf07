' Written from its one user (cアサインPro_アサイン情報ダウンロード.Downloadアサイン情報: the JSON body sent, 入居者コード and アサイン).

''' <summary>The body of an assignment request: the resident (入居者コード) and the assignment (アサイン), serialised to JSON.</summary>
Public Class cデータ_アサインPro_アサイン情報_セット
    Public 入居者コード As String = ""
    Public アサイン As cデータ_アサインPro_アサイン情報
End Class
