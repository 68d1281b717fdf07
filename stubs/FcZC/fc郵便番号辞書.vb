' Stand-in for fcZC.fc郵便番号辞書, the postcode dictionary library 014 loads at start (fc_._Init) and asks
' for the address of a 7-digit postcode (MyYubin, dlgTMS). It reads the postal service's KEN_ALL-format
' CSV (Shift_JIS; columns 3 postcode, 7 prefecture, 8 city, 9 area) from the program's folder, or from the
' file the appSetting "fcZC.KenAllPath" names, once, on the first look-up.
Imports System.IO
Imports System.Text

Namespace fcZC
    Public Class fc郵便番号辞書
        Private Shared mDic As Dictionary(Of String, String)
        Private Shared ReadOnly mLock As New Object

        ''' <summary>
        ''' The address of the postcode (digits only; "123-4567" works too) as prefecture, city and area
        ''' separated by tabs, or notFound when the dictionary has no such postcode.
        ''' </summary>
        Public Function GetJusyo(ByVal code As String, ByVal notFound As String) As String
            Dim key As String = New String((If(code, "")).Where(Function(c) Char.IsDigit(c)).ToArray())
            Dim value As String = Nothing
            If Load().TryGetValue(key, value) Then Return value
            Return notFound
        End Function

        Private Shared Function Load() As Dictionary(Of String, String)
            SyncLock mLock
                If mDic IsNot Nothing Then Return mDic
                mDic = New Dictionary(Of String, String)
                Dim path As String = System.Configuration.ConfigurationManager.AppSettings("fcZC.KenAllPath")
                If String.IsNullOrEmpty(path) Then
                    path = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "KEN_ALL.CSV")
                End If
                If Not File.Exists(path) Then Return mDic
                For Each line As String In File.ReadLines(path, Encoding.GetEncoding(932))
                    Dim cols() As String = line.Split(","c)
                    If cols.Length < 9 Then Continue For
                    Dim zip As String = cols(2).Trim(""""c)
                    If mDic.ContainsKey(zip) Then Continue For
                    Dim area As String = cols(8).Trim(""""c)
                    ' The postal service's wording for "no area name" is not part of an address.
                    If area = "以下に掲載がない場合" Then area = ""
                    mDic(zip) = cols(6).Trim(""""c) & vbTab & cols(7).Trim(""""c) & vbTab & area
                Next
                Return mDic
            End SyncLock
        End Function
    End Class
End Namespace
