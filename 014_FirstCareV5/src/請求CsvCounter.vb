' Written from c画面_国保連or包括.Output請求ファイル, which counts the claim CSVs already in an office folder to number the next one.
Option Strict Off
Option Explicit On

''' <summary>
''' Counts existing claim CSV files by their first five characters (kind and 和暦 year-month), so a
''' new file of the same kind gets the next serial.
''' </summary>
Public Class 請求CsvCounter
    Private ReadOnly mCount As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)

    Private Shared Function KeyOf(ByVal iファイル名 As String) As String
        Return Mid(System.IO.Path.GetFileName("" & iファイル名), 1, 5)
    End Function

    ''' <summary>Counts one existing file.</summary>
    Public Sub count請求CSVファイル(ByVal iファイル名 As String)
        Dim k As String = KeyOf(iファイル名)
        Dim n As Integer = 0
        mCount.TryGetValue(k, n)
        mCount(k) = n + 1
    End Sub

    ''' <summary>The serial for a new file of this kind: the existing count plus one.</summary>
    Public Function getCount(ByVal iファイル名 As String) As Integer
        Dim n As Integer = 0
        mCount.TryGetValue(KeyOf(iファイル名), n)
        Return n + 1
    End Function
End Class
