Imports System.Configuration

Namespace ConfigurationUtils
    ''' <summary>
    ''' 設定クラス T の各プロパティを、同名の設定値から読み込む
    ''' </summary>
    Public MustInherit Class SettingsReaderBase(Of T As New)
        Public ReadOnly Property Settings As New T

        Protected Sub Fill(getValue As Func(Of String, String))
            For Each p In GetType(T).GetProperties().Where(Function(x) x.CanWrite AndAlso x.PropertyType Is GetType(String))
                p.SetValue(Settings, getValue(p.Name))
            Next
        End Sub
    End Class

    ''' <summary>ユーザースコープの設定セクション (userSettings/sectionName) を読む</summary>
    Public Class SectionSettingsReader(Of T As New)
        Inherits SettingsReaderBase(Of T)
        Public Sub New(sectionName As String)
            Dim section = TryCast(ConfigurationManager.GetSection("userSettings/" & sectionName), ClientSettingsSection)
            Fill(Function(name) section?.Settings.Get(name)?.Value.ValueXml.InnerText)
        End Sub
    End Class

    ''' <summary>appSettings を読む</summary>
    Public Class AppSettingsReader(Of T As New)
        Inherits SettingsReaderBase(Of T)
        Public Sub New()
            Fill(Function(name) ConfigurationManager.AppSettings(name))
        End Sub
    End Class
End Namespace

''' <summary>接続先サーバー (ユーザーごとの設定)</summary>
Public Class AppInfoUserScopeSettings
    Public Property ServerName As String
End Class

''' <summary>SQL Server インスタンス (アプリケーションの設定)</summary>
Public Class AppInfoSettings
    Public Property InstanceName As String
End Class

Namespace ApplicationDb
    ''' <summary>サーバー側でバックアップするクライアントのデータベース</summary>
    Public Class ClientDatabase_Basis
        Public Property DatabaseName As String
        Public Property BackupFilePath As String
    End Class
End Namespace

Partial Public Class BackupClient
    ''' <summary>
    ''' 接続先を設定ファイルから読むクライアント
    ''' </summary>
    Public Sub New(fcExeAssembly As Reflection.Assembly, userConfig As ConfigurationUtils.SectionSettingsReader(Of AppInfoUserScopeSettings), appSettings As ConfigurationUtils.AppSettingsReader(Of AppInfoSettings))
        Me.New(fcExeAssembly, userConfig.Settings.ServerName, appSettings.Settings.InstanceName)
    End Sub
End Class
