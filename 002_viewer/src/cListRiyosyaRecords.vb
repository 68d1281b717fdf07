' Groups the cRecord rows that belong to one recipient. The constructor copies the key fields from
' the first row, and ComparClass tells whether another row matches those keys. The properties
' expose the rows as a fixed-size array and pick out the row with detail line number 99. CompareTo
' lets a list of groups be sorted by reading or by insurer and insured numbers.
Imports System.Collections

Public Class cListRiyosyaRecords
    Implements IComparable

    Public ListOfRecord As New System.Collections.Generic.List(Of cRecord)
    '== 利用者Key ===============
    Public 交換情報識別番号 As String
    Public 保険者番号 As String
    Public 被保険者番号 As String
    Public フリガナ As String
    Public 年月 As String
    Public PK_KEY As String
    '===========================
    Public Sub New(ByVal rd As cRecord)
        If rd Is Nothing Then
            Return
        End If
        交換情報識別番号 = rd._交換情報識別番号
        保険者番号 = rd._証記載保険者番号
        被保険者番号 = rd._被保険者番号
        フリガナ = rd._フリガナ
        年月 = rd._対象年月
        PK_KEY = rd.PK_Key
        Me.ListOfRecord.Add(rd)
    End Sub
    Public ReadOnly Property _My様式七_明細List() As cRecord()
        Get
            ' A local array: _My様式七_明細List(No) here would call this property again, not index its result.
            Dim list As cRecord() = New cRecord(-1) {}
            Dim No As Integer = 0
            For Each rd In Me.ListOfRecord
                ReDim Preserve list(No)
                list(No) = rd
                No += 1
            Next
            ' Fixes the length at nine slots: with three rows, indexes 3 to 8 hold Nothing, and
            ' rows beyond the ninth are dropped.
            ReDim Preserve list(8)
            Return list
        End Get
    End Property
    Public ReadOnly Property _My様式七_明細番号99レコード() As cRecord
        Get
            Dim d As New cRecord
            ' Every row is scanned, so the last row numbered "99" wins; if there is none, the new
            ' empty cRecord is returned.
            For Each rd In Me.ListOfRecord
                If rd._サービス計画費明細行番号 = "99" Then
                    d = rd
                End If
            Next
            Return d
        End Get
    End Property


    Public Shared Function ComparClass(ByVal ld As cListRiyosyaRecords, ByVal rd As cRecord) As Boolean
        ' Rows of 様式十一 must also match the target month; all other kinds match on insurer and
        ' insured numbers alone.
        If ld.交換情報識別番号 = num識別番号.様式十一 Then
            If (ld.保険者番号 = rd._証記載保険者番号) And (ld.被保険者番号 = rd._被保険者番号) And (ld.年月 = rd._対象年月) Then
                Return True
            Else
                Return False
            End If
        Else
            If (ld.保険者番号 = rd._証記載保険者番号) And (ld.被保険者番号 = rd._被保険者番号) Then
                Return True
            Else
                Return False
            End If
        End If
    End Function
    Public Function CompareTo(ByVal o As Object) As Integer Implements IComparable.CompareTo
        Dim result As Integer
        If (TypeOf (o) Is cListRiyosyaRecords) = False Then
            Throw New ArgumentException("o must be of type 'MyType'")
        End If
        Dim ComparData As cListRiyosyaRecords = CType(o, cListRiyosyaRecords)
        Dim a, b As String
        ' The setting picks the sort key; otherwise insurer number 131 and insured number 0001
        ' compare as "1310001".
        If PropIni.Print請求_五十音ソート = True Then
            a = Me.フリガナ
            b = ComparData.フリガナ
        Else
            a = Me.保険者番号 & Me.被保険者番号
            b = ComparData.保険者番号 & ComparData.被保険者番号
        End If

        Select Case 交換情報識別番号
            Case "8125"
        End Select
        ' StrComp's sign is normalised to -1, 0 or 1.
        If StrComp(a, b) = 0 Then
            result = 0
        ElseIf StrComp(a, b) < 0 Then
            result = -1
        ElseIf StrComp(a, b) > 0 Then
            result = 1
        End If
        Return result
    End Function


End Class
