' Holds one provider entry for a combo box: サービス種類 is the first two characters of サービスコード, and
' ToString puts the display type and separator before 表示名称, so code "43…" shows as "43:" & name.
Imports FCLib
Imports FcBackup
Public Class ComboJigyosyo

    Public 表示名称 As String
    Public サービスコード As String
    Public FK_Jigyosyo As String
    Public 事業所番号Array As String()
    Public 表示サービス種類区切り As String = ":"

    Public ReadOnly Property サービス種類() As String
        Get
            Return Left(サービスコード, 2)
        End Get
    End Property

    Public ReadOnly Property サービス種類_予防To居宅_総合事業To介護() As String
        Get
            Dim s As String = c請求_基本.Get予防To居宅_サービス種類_総合事業To介護(サービス種類)
            ' A converted type of "00" is reported as an empty string.
            If s = "00" Then
                Return ""
            Else
                Return s
            End If


        End Get
    End Property

    Private m表示用サービス種類 As String
    Public Property 表示用サービス種類() As String
        Get
            ' Only Nothing falls back to サービス種類; setting an empty string hides the prefix in
            ' ToString.
            Return If(m表示用サービス種類, サービス種類)
        End Get
        Set(value As String)
            m表示用サービス種類 = value
        End Set
    End Property


    Public Overrides Function ToString() As String
        Return If(String.IsNullOrEmpty(表示用サービス種類), "", 表示用サービス種類 & 表示サービス種類区切り) & 表示名称
    End Function

End Class
