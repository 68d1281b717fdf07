''' <summary>
''' Holds the upload screen's rows alongside the weekly and monthly schedule lists; each list starts
''' empty.
''' </summary>
Public Class cデータ_アップロード_画面表示用

    Public Property 利用者キー As String
    Public Property サービス種類 As String
    Public Property 姓 As String
    Public Property 名 As String
    Public Property 担当者key As String
    ''' <summary>
    ''' Both flags default to ×, so a row built with the empty constructor shows neither; only the
    ''' full constructor switches them to ○.
    ''' </summary>
    Public Property 週間 As String = "×"
    Public Property 月間 As String = "×"

    ''' <summary>
    ''' Joins 姓 and 名 with one space, e.g. 山田 and 太郎 give "山田 太郎"; a Nothing part leaves its slot
    ''' empty.
    ''' </summary>
    Public ReadOnly Property 氏名 As String
        Get
            Return String.Format("{0} {1}", 姓, 名)
        End Get
    End Property


    Public Sub New()

    End Sub

    Public Sub New(ByVal 利用者キー As String,
                   ByVal サービス種類 As String,
                   ByVal 姓 As String,
                   ByVal 名 As String,
                   ByVal 担当者key As String,
                   ByVal Is週間 As Boolean,
                   ByVal Is月間 As Boolean)

        Me.利用者キー = 利用者キー
        Me.サービス種類 = サービス種類
        Me.姓 = 姓
        Me.名 = 名
        Me.担当者key = 担当者key

        If Is週間 Then
            Me.週間 = "○"
        End If

        If Is月間 Then
            Me.月間 = "○"
        End If

    End Sub

End Class
