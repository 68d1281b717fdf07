Imports System.IO
Imports System.Text
Imports log4net
Imports log4net.Config

''' <summary>
''' One log4net logger shared by the backup library and the programs that use it (003 too).
''' It is configured once from an embedded log4net XML text.
''' </summary>
Public Class LoggerHelper
    Public Shared ReadOnly Property Instance As New LoggerHelper

    Private ReadOnly log_ As ILog = LogManager.GetLogger(GetType(LoggerHelper).Assembly, "FcBackup")

    ''' <summary>log4net に設定済みなら True</summary>
    Public ReadOnly Property Configured As Boolean
        Get
            Return LogManager.GetRepository(GetType(LoggerHelper).Assembly).Configured
        End Get
    End Property

    Public Sub ConfigureByText(configXml As String)
        If String.IsNullOrEmpty(configXml) Then Return
        Using stream As New MemoryStream(Encoding.UTF8.GetBytes(configXml))
            XmlConfigurator.Configure(LogManager.GetRepository(GetType(LoggerHelper).Assembly), stream)
        End Using
    End Sub

    Public Overridable Sub WriteInfo(message As String)
        log_.Info(message)
    End Sub

    Public Overridable Sub WriteWarn(message As String, ex As Exception)
        log_.Warn(message, ex)
    End Sub

    Public Overridable Sub WriteError(message As String, ex As Exception)
        log_.Error(message, ex)
    End Sub

    Public Overridable Sub WriteFatal(message As String, ex As Exception)
        log_.Fatal(message, ex)
    End Sub

    Public Overridable Function WriteAsync(message As String) As Task
        Return Task.Run(Sub() WriteInfo(message))
    End Function
End Class
