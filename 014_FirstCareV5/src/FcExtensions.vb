Imports System.Runtime.CompilerServices

Namespace FcExtensions
    ''' <summary>
    ''' The instance-call forms (text.ToInt, date.西暦YM_Int, ...) some schedule classes write for fc's
    ''' conversions. In a namespace of their own, imported only where they are written, so the
    ''' unqualified fc.ToInt calls elsewhere keep binding to fc.
    ''' </summary>
    Public Module FcExtensionMethods
        <Extension()>
        Public Function ToInt(ByVal s As String, Optional ByVal is警告 As Boolean = False) As Integer
            Return FCLib.fc.ToInt(s, is警告)
        End Function

        <Extension()>
        Public Function 西暦YM_Int(ByVal d As Date) As Integer
            Return FCLib.fc.d日付関係.西暦YM_Int(d)
        End Function

        <Extension()>
        Public Function 和暦YMDHM(ByVal d As Date) As String
            Return FCLib.fc.d日付関係.和暦YMDHM(d)
        End Function

        <Extension()>
        Public Function 時間HM(ByVal d As Date) As String
            Return FCLib.fc.d日付関係.時間HM(d)
        End Function
    End Module
End Namespace
