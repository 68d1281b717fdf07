' Reads, writes and removes appSettings entries in the executing assembly's own configuration
' file. It does this through one Configuration object that is opened when the class is first used
' and shared by every instance. Changes stay in memory until Save writes the modified entries and
' refreshes the appSettings section, so later ConfigurationManager reads see them.
Option Strict On

Imports System.Configuration
''' <summary>
''' アセンブリの設定を読み書きする機能を提供します
''' </summary>
Friend Class AssemblyConfig
    ''' <summary>
    ''' Opened from the assembly's file location, so it targets the .config file beside that
    ''' assembly. Because it is Shared, edits made through any instance land in the same object.
    ''' </summary>
    Private Shared ReadOnly config_ As Configuration =
        ConfigurationManager.OpenExeConfiguration(System.Reflection.Assembly.GetExecutingAssembly().Location)
    Private Shared ReadOnly defaultInstance_ As AssemblyConfig = New AssemblyConfig()

    Public Shared ReadOnly Property [Default]() As AssemblyConfig
        Get
            Return defaultInstance_
        End Get
    End Property

    Public Sub New()
    End Sub

    ''' <summary>
    ''' アプリケーションセッティングの値を取得します
    ''' </summary>
    Public Overridable Function GetAppSettingValue(key As String) As String
        Dim settings = config_.AppSettings.Settings
        ' A missing key gives Nothing instead of an exception, so callers can treat Nothing as
        ' "not set".
        If settings.AllKeys.Contains(key) Then
            Return settings(key).Value
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' アプリケーションセッティングに値を設定します。キーがなければ項目を追加します
    ''' </summary>
    Public Overridable Sub SetAppSettingValue(key As String, value As String)
        Dim settings = config_.AppSettings.Settings
        If settings.AllKeys.Contains(key) Then
            settings(key).Value = value
        Else
            settings.Add(key, value)
        End If
    End Sub

    ''' <summary>
    ''' アプリケーションセッティングの値を削除します
    ''' </summary>
    Public Overridable Sub RemoveSetting(key As String)
        Dim settings = config_.AppSettings.Settings
        If settings.AllKeys.Contains(key) Then
            settings.Remove(key)
        End If
    End Sub

    ''' <summary>
    ''' 設定を保存します
    ''' </summary>
    Public Overridable Sub Save()
        config_.Save(ConfigurationSaveMode.Modified)
        ConfigurationManager.RefreshSection("appSettings")
    End Sub

End Class
