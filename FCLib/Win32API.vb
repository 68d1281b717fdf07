Imports System.Runtime.InteropServices

''' <summary>
''' The Windows functions the parts call (network browsing, window focus, combo messages, the LHA
''' archiver DLL). They exist on Windows only; elsewhere a call fails with DllNotFoundException /
''' EntryPointNotFoundException, and the callers' jobs that need them need Windows.
''' </summary>
Public Class Win32API
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)>
    Public Structure NETRESOURCE
        Public dwScope As Integer
        Public dwType As Integer
        Public dwDisplayType As Integer
        Public dwUsage As Integer
        Public lpLocalName As String
        Public lpRemoteName As String
        Public lpComment As String
        Public lpProvider As String
    End Structure

    Public Declare Auto Function WNetOpenEnum Lib "mpr.dll" (ByVal dwScope As Integer, ByVal dwType As Integer, ByVal dwUsage As Integer, ByRef lpNetResource As NETRESOURCE, ByRef lphEnum As IntPtr) As Integer
    Public Declare Auto Function WNetEnumResource Lib "mpr.dll" (ByVal hEnum As IntPtr, ByRef lpcCount As Integer, ByVal lpBuffer As Byte(), ByRef lpBufferSize As Integer) As Integer
    Public Declare Function WNetCloseEnum Lib "mpr.dll" (ByVal hEnum As IntPtr) As Integer
    Public Declare Auto Sub MoveMemory_NETRESOURCE Lib "kernel32.dll" Alias "RtlMoveMemory" (ByRef dest As NETRESOURCE, ByVal src As Byte(), ByVal size As Integer)
    Public Declare Auto Function lstrcpy Lib "kernel32.dll" (ByVal dest As String, ByVal src As String) As IntPtr
    Public Declare Function SetForegroundWindow Lib "user32.dll" (ByVal hWnd As IntPtr) As Boolean
    Public Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As Integer, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Ansi Function Unlha Lib "unlha32.dll" (ByVal hwnd As Integer, ByVal szCmdLine As String, ByVal szOutput As String, ByVal dwSize As Integer) As Integer
End Class
