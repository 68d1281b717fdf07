''' <summary>
''' Wraps two date controls, MyDate1 and MyDate2, as a period that can be shown as text and read
''' back from text. Both events pass subscriptions straight to the matching child's _MyTextChanged,
''' and their RaiseEvent blocks are empty. 期間Str formats whichever dates are set, using the short
''' dotted style when Is略形式 is True and the full style otherwise. TrySet期間Str parses that text back
''' and sets Is略形式 from it.
''' </summary>
Public Class My期間
    Public Custom Event Date1TextChanged As MyDate._MyTextChangedEventHandler
        AddHandler(ByVal value As MyDate._MyTextChangedEventHandler)
            AddHandler MyDate1._MyTextChanged, value
        End AddHandler
        RemoveHandler(ByVal value As MyDate._MyTextChangedEventHandler)
            RemoveHandler MyDate1._MyTextChanged, value
        End RemoveHandler
        RaiseEvent(ByVal sender As Object, ByVal e As System.EventArgs)
        End RaiseEvent
    End Event

    Public Custom Event Date2TextChanged As MyDate._MyTextChangedEventHandler
        AddHandler(ByVal value As MyDate._MyTextChangedEventHandler)
            AddHandler MyDate2._MyTextChanged, value
        End AddHandler
        RemoveHandler(ByVal value As MyDate._MyTextChangedEventHandler)
            RemoveHandler MyDate2._MyTextChanged, value
        End RemoveHandler
        RaiseEvent(ByVal sender As Object, ByVal e As System.EventArgs)
        End RaiseEvent
    End Event

    Public Property Is略形式 As Boolean

    Public ReadOnly Property 期間Str() As String
        Get

            ' With both dates set, the start and end are joined by "～" followed by a line break,
            ' so the result spans two lines.
            If (Not (FCLib.mAdo.isNullDate(Me.MyDate1._My日付)) And Not (FCLib.mAdo.isNullDate(Me.MyDate2._My日付))) Then
                If Me.Is略形式 Then
                    Return FCLib.fc.d日付関係.和暦簡略Dot表示YMD(Me.MyDate1._My日付) & _
              "～" & vbCrLf & _
              FCLib.fc.d日付関係.和暦簡略Dot表示YMD(Me.MyDate2._My日付)
                Else
                    Return FCLib.fc.d日付関係.和暦YMD(Me.MyDate1._My日付, False) & _
             "～" & vbCrLf & _
             FCLib.fc.d日付関係.和暦YMD(Me.MyDate2._My日付, False)
                End If
            ElseIf (FCLib.mAdo.isNullDate(Me.MyDate1._My日付) And FCLib.mAdo.isNullDate(Me.MyDate2._My日付)) Then
                Return Nothing
            ElseIf FCLib.mAdo.isNullDate(Me.MyDate2._My日付) Then
                If Me.Is略形式 Then
                    Return FCLib.fc.d日付関係.和暦簡略Dot表示YMD(Me.MyDate1._My日付)
                Else
                    Return FCLib.fc.d日付関係.和暦YMD(Me.MyDate1._My日付, False)
                End If

            ElseIf FCLib.mAdo.isNullDate(Me.MyDate1._My日付) Then
                If Me.Is略形式 Then
                    Return FCLib.fc.d日付関係.和暦簡略Dot表示YMD(Me.MyDate2._My日付)
                Else
                    Return FCLib.fc.d日付関係.和暦YMD(Me.MyDate2._My日付, False)
                End If

            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' 「～」区切りの期間文字列から2つの日付を復元する
    ''' </summary>
    Public Function TrySet期間Str(span As String) As Boolean
        If String.IsNullOrWhiteSpace(span) Then
            Return False
        End If

        Dim s() As String
        ' Text produced by 期間Str splits into the start and "\r\nend". Any parts after the second
        ' are ignored.
        s = span.Trim().Split("～"c)

        Dim date1 As Date
        Dim date2 As Date
        If Not FCLib.DateJp.TryParse(s(0), date1) Then
            Return False
        End If
        ' Is略形式 is set here, before the end date is checked. It stays changed even when the
        ' function later returns False.
        Me.Is略形式 = System.Text.RegularExpressions.Regex.IsMatch(s(0), "^[A-Z]")
        ' A single date fills MyDate1 and clears MyDate2.
        If s.Length = 1 Then
            Me.MyDate1._My日付 = date1
            Me.MyDate2._My日付 = Nothing
            Return True
        Else
            ' TrimStart removes the line break that 期間Str puts after "～".
            If FCLib.DateJp.TryParse(s(1).TrimStart(), date2) Then
                Me.MyDate1._My日付 = date1
                Me.MyDate2._My日付 = date2
                Return True
            Else
                Return False
            End If
        End If

    End Function

End Class
