Imports System.Runtime.InteropServices

''' <summary>
''' The Windows functions the parts call (network browsing, window focus, combo messages, the LHA
''' archiver DLL). Window focus and the combo drop-down are done with WinForms, so they work wherever
''' the forms run; the others exist on Windows only (elsewhere a call fails with DllNotFoundException;
''' cLZH reports that as a missing install, and nothing calls the network browsing).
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

    ''' <summary>Brings the form whose window this is to the front and activates it.</summary>
    Public Shared Function SetForegroundWindow(ByVal hWnd As IntPtr) As Boolean
        Dim f = TryCast(Control.FromHandle(hWnd), Form)
        If f Is Nothing Then Return False
        f.Activate()
        Return True
    End Function

    Private Const CB_SHOWDROPDOWN As Integer = &H14F
    ''' <summary>The one message the callers send: CB_SHOWDROPDOWN opens (wParam nonzero) or closes a combo's list.</summary>
    Public Shared Function SendMessage(ByVal hWnd As Integer, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
        Dim combo = TryCast(Control.FromHandle(New IntPtr(hWnd)), ComboBox)
        If msg <> CB_SHOWDROPDOWN OrElse combo Is Nothing Then Return 0
        combo.DroppedDown = (wParam <> 0)
        Return 1
    End Function
    Public Declare Ansi Function Unlha Lib "unlha32.dll" (ByVal hwnd As Integer, ByVal szCmdLine As String, ByVal szOutput As String, ByVal dwSize As Integer) As Integer
End Class
