' Holds one support-progress row and orders rows by the moment formed from the date in 年月日 and the
' time in 時刻, so sorting a list of them gives chronological order, earliest first.
Imports FCLib

Public Class cShienKeikaGyoData
    Implements IComparable
    Public 行番号 As Integer
    Public サービス名称 As String
    Public Seq番号 As Integer
    Public FK_利用者 As String
    Public 姓名 As String
    Public 更新キー As String
    Public 年月日 As Date
    Public 時刻 As Date
    Public 強調印字オプション As String
    Public 印刷オプション As String
    Public ソート用作成時刻 As Date
    Public 分類 As String
    Public 報告者 As String
    Public 支援経過内容 As String

    Function CompareTo(ByVal o As Object) As Integer _
                               Implements IComparable.CompareTo
        ' A Nothing argument also fails this type test and throws.
        If TypeOf o IsNot cShienKeikaGyoData Then
            Throw New ArgumentException("o must be of type 'MyType'")
        End If

        Dim Data1 As Date
        Dim Data2 As cShienKeikaGyoData = o
        ' Date and time are joined by formatting each to text and parsing the combined string, so
        ' only what those two formatters emit takes part in the ordering.
        Data1 = DateJp.CDate(fc.d日付関係.西暦YMD(Me.年月日) & " " & fc.d日付関係.時間HM(Me.時刻, False))

        Dim Data3 As Date = DateJp.CDate(fc.d日付関係.西暦YMD(Data2.年月日) & " " & fc.d日付関係.時間HM(Data2.時刻, False))

        If Data1 < Data3 Then
            Return -1
        ElseIf Data1 > Data3 Then
            Return 1
        End If
        ' Rows at the same moment compare equal, and List.Sort may then leave them in any order.
        Return 0

    End Function
End Class
