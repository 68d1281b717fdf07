''' <summary>
''' Builds file names by appending a formatted date to a base name, then an optional extension. A
''' stored integer setting is first mapped to the date-format enum by IntTo_en_日付形式, and that enum
''' is passed to either builder. The two builders follow the same steps and differ only in whether
''' hours and minutes are added. The Japanese-era formats are produced by FCLib date helpers.
''' </summary>
Public Class cファイル名_共通
    Public Enum en_日付形式
        西暦
        和暦
        和暦短縮
    End Enum

    Public Shared Function IntTo_en_日付形式(ByVal int_日付形式 As Integer) As en_日付形式
        Select Case int_日付形式
            Case 0
                Return en_日付形式.西暦
            Case 1
                Return en_日付形式.和暦
            Case 2
                Return en_日付形式.和暦短縮
            ' Any unmatched integer, such as -1 or 5, falls back to 西暦 instead of failing.
            Case Else
                Return en_日付形式.西暦
        End Select
    End Function

    Public Shared Function Createファイル名_日付形式(ByVal ファイル名 As String, ByVal 対象年月日 As DateTime, ByVal ファイル名_日付形式 As en_日付形式, Optional ByVal 拡張子 As String = "") As String
        Dim s As String = ファイル名

        Select Case ファイル名_日付形式
            Case en_日付形式.西暦
                s = s & 対象年月日.ToString("yyyy.MM.dd")
            Case en_日付形式.和暦
                s = s & FCLib.fc.d日付関係.和暦YMD(対象年月日, False)
            Case en_日付形式.和暦短縮
                s = s & FCLib.fc.d日付関係.和暦簡略Dot表示YMD(対象年月日)
        End Select

        ' An empty extension adds no dot, so the result ends with the date text.
        If 拡張子 <> "" Then
            s = s & "." & 拡張子
        End If

        Return s
    End Function

    Public Shared Function Createファイル名_日付形式_時間付(ByVal ファイル名 As String, ByVal 対象年月日 As DateTime, ByVal ファイル名_日付形式 As en_日付形式, Optional ByVal 拡張子 As String = "") As String
        Dim s As String = ファイル名

        Select Case ファイル名_日付形式
            Case en_日付形式.西暦
                s = s & 対象年月日.ToString("yyyy.MM.dd HH.mm")
            Case en_日付形式.和暦
                s = s & FCLib.fc.d日付関係.和暦YMDHM(対象年月日)
            Case en_日付形式.和暦短縮
                ' The short era form is built without a time, so " HH.mm" is appended after it,
                ' leading space included.
                s = s & FCLib.fc.d日付関係.和暦簡略Dot表示YMD(対象年月日) & 対象年月日.ToString(" HH.mm")
        End Select

        If 拡張子 <> "" Then
            s = s & "." & 拡張子
        End If

        Return s
    End Function

End Class
