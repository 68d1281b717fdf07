''' <summary>
''' Lists computer names on the Windows network via WNet enumeration: top-level containers are
''' enumerated with an empty name, then each container by name, and all results are flattened into
''' one array.
''' </summary>
Module mNet
    Friend HttpClient As New System.Net.Http.HttpClient

    Public Function GetComputerNameList() As String()
        Dim i, j As Integer
        Dim names() As String = New String() {}
        Dim domains() As String = getRemoteName("")
        Dim computers() As String

        For j = 0 To domains.Length - 1
            computers = getRemoteName(domains(j))
            For i = 0 To computers.Length - 1
                ' Each name grows the array by one; an empty array has UBound -1, so the first
                ' name lands at index 0.
                ReDim Preserve names(UBound(names) + 1)
                names(UBound(names)) = computers(i)
            Next
        Next
        Return names
    End Function

    ''' <summary>
    ''' Each WNetEnumResource call fills the buffer with one entry, which is copied into a
    ''' NETRESOURCE; its remote name goes into a 512-space string and is cut before the null
    ''' character. The loop stops at the first nonzero return.
    ''' </summary>
    Private Function getRemoteName(domainName As String) As String()
        Dim buffer() As Byte
        Dim bufferSize As Integer
        Dim hEnum As Integer = 0
        Dim nr As FCLib.Win32API.NETRESOURCE
        Dim ret As Integer
        Dim names() As String = New String() {}

        nr = New FCLib.Win32API.NETRESOURCE
        buffer = New Byte(1000) {}
        Dim remoteName As String = FCLib.fc.s文字関係.RepeatString(512, " ")

        nr.dwScope = 2
        nr.dwType = 0
        nr.dwDisplayType = 1
        nr.dwUsage = 2
        nr.lpRemoteName = domainName
        nr.lpProvider = "Microsoft Windows Network"

        ret = FCLib.Win32API.WNetOpenEnum(2, 0, 0, nr, hEnum)
        bufferSize = 1000
        Do While FCLib.Win32API.WNetEnumResource(hEnum, 1, buffer, bufferSize) = 0
            FCLib.Win32API.MoveMemory_NETRESOURCE(nr, buffer, Len(nr))
            FCLib.Win32API.lstrcpy(remoteName, nr.lpRemoteName)
            ReDim Preserve names(UBound(names) + 1)
            names(UBound(names)) = Left(remoteName, InStr(remoteName, vbNullChar) - 1)
        Loop
        FCLib.Win32API.WNetCloseEnum(hEnum)
        Return names
    End Function
End Module
