''' <summary>
''' Print settings the caller hands to a preview: paper offsets per size and orientation (the 余白 settings,
''' tenths of the unit AdjustMargins turns into inches), copies, trial mode and the owner form of the dialog.
''' </summary>
Public Class c印刷関連_定義
    Public 印刷_A3たて_左位置 As Integer
    Public 印刷_A3たて_上位置 As Integer
    Public 印刷_A3よこ_左位置 As Integer
    Public 印刷_A3よこ_上位置 As Integer
    Public 印刷_A4たて_左位置 As Integer
    Public 印刷_A4たて_上位置 As Integer
    Public 印刷_A4よこ_左位置 As Integer
    Public 印刷_A4よこ_上位置 As Integer
    Public 印刷_部数 As Integer = 1
    Public 印刷_Is体験版 As Boolean
    Public 印刷_親Form As Form
End Class

''' <summary>
''' The settings of the preview being shown, shared by the report classes (trial stamp, copies, owner form).
''' Read before any preview set it, it is a default c印刷関連_定義.
''' </summary>
Public Class c印刷_共通設定
    Private Shared m印刷関連_定義 As c印刷関連_定義
    Public Shared Property 印刷関連_定義 As c印刷関連_定義
        Get
            If m印刷関連_定義 Is Nothing Then m印刷関連_定義 = New c印刷関連_定義
            Return m印刷関連_定義
        End Get
        Set(value As c印刷関連_定義)
            m印刷関連_定義 = value
        End Set
    End Property
End Class

''' <summary>
''' The user's own preview settings (zoom, view, last PDF folder), kept in the user-scope My.Settings.
''' </summary>
Public Class c印刷_個人設定

    ''' <summary>Takes over the settings of an earlier version when this version has no user settings file yet.</summary>
    Public Shared Sub 設定ファイルの存在確認()
        Try
            Dim path = System.Configuration.ConfigurationManager.OpenExeConfiguration(System.Configuration.ConfigurationUserLevel.PerUserRoamingAndLocal).FilePath
            If Not IO.File.Exists(path) Then
                My.Settings.Upgrade()
                My.Settings.Save()
            End If
        Catch ex As System.Configuration.ConfigurationException
            My.Application.Log.WriteException(ex)
        End Try
    End Sub

    Public Shared Property 印刷_プレビュー倍率 As Single
        Get
            Return My.Settings.印刷_プレビュー倍率
        End Get
        Set(value As Single)
            My.Settings.印刷_プレビュー倍率 = value
            My.Settings.Save()
        End Set
    End Property

    Public Shared Property 印刷_前回PDF格納フォルダ As String
        Get
            Return My.Settings.印刷_前回PDF格納フォルダ
        End Get
        Set(value As String)
            My.Settings.印刷_前回PDF格納フォルダ = value
            My.Settings.Save()
        End Set
    End Property

    Public Shared Property 印刷_プレビュー_複数_列 As Integer
        Get
            Return My.Settings.印刷_プレビュー_複数_列
        End Get
        Set(value As Integer)
            My.Settings.印刷_プレビュー_複数_列 = value
            My.Settings.Save()
        End Set
    End Property

    Public Shared Property 印刷_プレビュー_複数_行 As Integer
        Get
            Return My.Settings.印刷_プレビュー_複数_行
        End Get
        Set(value As Integer)
            My.Settings.印刷_プレビュー_複数_行 = value
            My.Settings.Save()
        End Set
    End Property

    Public Shared Property 印刷_プレビュー_連続ページ As Boolean
        Get
            Return My.Settings.印刷_プレビュー_連続ページ
        End Get
        Set(value As Boolean)
            My.Settings.印刷_プレビュー_連続ページ = value
            My.Settings.Save()
        End Set
    End Property
End Class
