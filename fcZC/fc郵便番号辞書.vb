Imports System.IO
Imports System.Text

''' <summary>
''' 郵便番号辞書: finds the address (都道府県, 市区町村, 町域) of a 7-digit postal code.
''' The dictionary is the postal-code list in the national postal service's CSV layout
''' (KEN_ALL.CSV, Shift_JIS: column 3 the code, columns 7-9 prefecture, city and area),
''' read from the program's folder on first use.
''' </summary>
Public Class fc郵便番号辞書

    Public Const 辞書ファイル名 As String = "KEN_ALL.CSV"

    Private ReadOnly mファイル As String
    Private m辞書 As Dictionary(Of String, String)

    Public Sub New()
        Me.New(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, 辞書ファイル名))
    End Sub

    Public Sub New(辞書ファイル As String)
        mファイル = 辞書ファイル
    End Sub

    ''' <summary>
    ''' The address of the code as "都道府県 vbTab 市区町村 vbTab 町域"; the code may hold "-" and
    ''' full-width digits. An unknown code (or no dictionary file) gives 該当なし時の値.
    ''' </summary>
    Public Function GetJusyo(郵便番号 As String, 該当なし時の値 As String) As String
        Dim code As String = StrConv(If(郵便番号, ""), VbStrConv.Narrow).Replace("-", "").Trim()
        Dim 住所 As String = Nothing
        If code.Length = 7 AndAlso Get辞書().TryGetValue(code, 住所) Then Return 住所
        Return 該当なし時の値
    End Function

    Private Function Get辞書() As Dictionary(Of String, String)
        If m辞書 IsNot Nothing Then Return m辞書
        m辞書 = New Dictionary(Of String, String)
        If Not File.Exists(mファイル) Then Return m辞書
        For Each line As String In File.ReadLines(mファイル, Encoding.GetEncoding(932))
            Dim cols() As String = line.Split(","c)
            If cols.Length < 9 Then Continue For
            Dim code As String = cols(2).Trim(""""c)
            Dim area As String = cols(8).Trim(""""c)
            ' The list's note for a code that covers the whole city: no area.
            If area = "以下に掲載がない場合" Then area = ""
            ' A code listed on several rows keeps its first area.
            If Not m辞書.ContainsKey(code) Then
                m辞書.Add(code, cols(6).Trim(""""c) & vbTab & cols(7).Trim(""""c) & vbTab & area)
            End If
        Next
        Return m辞書
    End Function
End Class
