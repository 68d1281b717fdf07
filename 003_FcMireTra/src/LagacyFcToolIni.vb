''' <summary>
''' The backup time that older versions kept in FCTool.ini beside the program ([あずけてねっと] バックアップ時刻=HH:mm).
''' </summary>
Friend Class LagacyFcToolIni
    Public Shared ReadOnly Property Instance As New LagacyFcToolIni

    Private Const IniFile As String = "FCTool.ini"
    Private Const Section As String = "あずけてねっと"
    Private Const Key As String = "バックアップ時刻"

    ''' <summary>The stored time, or Nothing when none is stored (or it is not a time).</summary>
    Public Function GetBackupTime() As TimeSpan?
        Dim value As TimeSpan
        If TimeSpan.TryParse(PropIni.GetString(Section, Key, IniFile), value) Then Return value
        Return Nothing
    End Function

    ''' <summary>Stores the time; Nothing clears it.</summary>
    Public Sub SetBackupTime(time As TimeSpan?)
        PropIni.SetString(Section, Key, If(time.HasValue, time.Value.ToString("hh\:mm"), ""), IniFile)
    End Sub
End Class
