' Builds the fixed-width text lines and the special-notes block printed on an ActiveReports
' section report for a visiting-nursing statement, and shows or hides circle shapes to mark
' choices on the form. Each charge-line builder pads its name and quantity, then hands the amounts
' to create療養費_行_金額のみ, which formats the total and two public-expense amounts. create特記事項 gathers
' the numbered notes and the wrapped free text into a list, warns when it exceeds 14 lines, and
' passes it to ConvertSentenceeStringBuilder, which cuts it to 14 lines and joins them with CRLF.
' ReportStart adds 0.4 cm to the top margin.
Imports FirstCareV5
Imports FCLib
Imports FC = FCLib.fc

Partial Public Class rpt訪問看護療養費明細書H30
    Inherits GrapeCity.ActiveReports.SectionReport



    '' <summary>
    '' 明細書の行に出力する文字列を作成する
    '' </summary>
    Private Function create療養費_行(名称 As String, 単価 As Integer, 日数 As Integer,
                              合計 As Integer, 公費金額1 As Integer, 公費金額2 As Integer, Optional 療養費_項目名Length As Integer = 33, Optional str単位 As String = "日") As String
        Dim line_sb As New System.Text.StringBuilder

        ' The name takes 療養費_項目名Length half-width columns (33 by default), so every line's price
        ' column starts at the same position.
        line_sb.Append(FC.s文字関係.To文字列_半角文字数桁固定(名称, 療養費_項目名Length, True))
        line_sb.Append(" ")
        line_sb.Append(format円(単価))
        line_sb.Append("×")

        ' The "###,###" format turns 0 into an empty string, so a zero count prints as three
        ' blanks rather than "0".
        line_sb.Append(FC.s文字関係.To文字列_半角文字数桁固定(Format(日数, "###,###"), 3, False))
        line_sb.Append(String.Format("{0} ", str単位))

        line_sb.Append(create療養費_行_金額のみ(合計, 公費金額1, 公費金額2))

        Return line_sb.ToString
    End Function

    ''' <summary>
    ''' Differs from create療養費_行 in two ways: the count is formatted without a thousands separator,
    ''' and the fixed unit "時間" is not followed by a space before the amounts.
    ''' </summary>
    Private Function create療養費_行_延長時間(名称 As String, 単価 As Integer, 日数 As Integer,
                              合計 As Integer, 公費金額1 As Integer, 公費金額2 As Integer, Optional 療養費_項目名Length As Integer = 33) As String
        Dim line_sb As New System.Text.StringBuilder

        line_sb.Append(FC.s文字関係.To文字列_半角文字数桁固定(名称, 療養費_項目名Length, True))
        line_sb.Append(" ")
        line_sb.Append(format円(単価))
        line_sb.Append("×")

        line_sb.Append(FC.s文字関係.To文字列_半角文字数桁固定(Format(日数, "###"), 3, False))
        line_sb.Append("時間")

        line_sb.Append(create療養費_行_金額のみ(合計, 公費金額1, 公費金額2))

        Return line_sb.ToString
    End Function

    '' <summary>
    '' 明細書の行に出力する文字列を作成する
    '' </summary>
    Private Function create療養費_行_日数無(名称 As String, 金額 As Integer, 公費金額1 As Integer, 公費金額2 As Integer) As String
        Dim line_sb As New System.Text.StringBuilder

        ' A 51-column name field stands in for the name, price and count part of the other line
        ' kinds, so only the amount columns follow.
        line_sb.Append(FC.s文字関係.To文字列_半角文字数桁固定(名称, 51, True))
        line_sb.Append(create療養費_行_金額のみ(金額, 公費金額1, 公費金額2))

        Return line_sb.ToString
    End Function


    Private Function create療養費_行_金額のみ(金額 As Integer, 公費金額1 As Integer, 公費金額2 As Integer) As String
        Dim line_sb As New System.Text.StringBuilder

        '療養費 合計
        line_sb.Append(format円(金額))
        ' Two spaces separate the total from the public-expense amounts; one space separates the
        ' two public-expense amounts.
        line_sb.Append("  ")

        ' When the report's canPrint公費1 flag is off, the amount is forced to 0, which format円
        ' renders as blanks, so the column keeps its width but shows nothing.
        If Not canPrint公費1 Then 公費金額1 = 0
        line_sb.Append(format円(公費金額1))
        line_sb.Append(" ")

        If Not canPrint公費2 Then 公費金額2 = 0
        line_sb.Append(format円(公費金額2))
        Return line_sb.ToString
    End Function

    Private Function format円(value As Integer) As String
        ' Right-aligns the number in 7 half-width columns before "円". For example, 1234 becomes
        ' "1,234" padded to 7 columns, and 0 becomes 7 blanks.
        Return FC.s文字関係.To文字列_半角文字数桁固定(Format(value, "###,###"), 7, False) + "円"
    End Function

    Private Function create指示期間(targetDate As Date) As String
        ' A null date returns 16 spaces, so the field keeps its width on the form.
        If mAdo.isNullDate(targetDate) Then Return Space(16)
        Return FC.d日付関係.和暦YMD(targetDate, False)
    End Function

    ''' <summary>
    ''' Fills every note flag and text with sample values and writes the result of create特記事項 to
    ''' debug output.
    ''' </summary>
    Private Sub testCreate特記事項()
        Dim d As New cデータ_医療_保険請求
        With d
            .特記事項１_他１ = True
            .特記事項１_他１_所在地及び名称 = "あいうえお"
            .特記事項２_他２ = True
            .特記事項２_他２_所在地及び名称 = "かきくけこ"
            .特記事項３_従 = True
            .特記事項４_特地 = True
            .特記事項４_特地_利用者の住所及び片道等 = "ハヒフヘホ" & vbCrLf & "マミムメモ"
            .特記事項４_特地_片道時間 = "120"
            .特記事項５_介 = True
            .特記事項６_支援 = True
            .特記事項７_同一日 = True
            .特記事項 = "たちつてと" & vbCrLf & "なにぬねの" & vbCrLf & "はまやらわ"

        End With

        Dim m As String = create特記事項(d)

        Debug.Print(m)
    End Sub

    Private Function create特記事項(arg請求データ As cデータ_医療_保険請求) As String
        ' This is the line limit of the notes box; the same value drives both the overflow warning
        ' and the truncation.
        Dim max_col As Integer = 14
        Me.txt特記事項.ShrinkToFit = True

        Dim sb As New System.Text.StringBuilder
        Dim stringList As New List(Of String)

        With arg請求データ

#Region "特別指示書期間、精神特別指示書期間"
            ' The period is listed when either date is set; it is skipped only when both dates are
            ' null.
            If Not (mAdo.isNullDate(.特別指示３_開始) And mAdo.isNullDate(.特別指示３_終了)) Then
                stringList.Add(String.Format("特別指示書期間：{0}　～　{1}",
                                              FC.d日付関係.和暦YMD(.特別指示３_開始, False),
                                              FC.d日付関係.和暦YMD(.特別指示３_終了, False)))
            End If
            If Not (mAdo.isNullDate(.精神特別指示３_開始) And mAdo.isNullDate(.精神特別指示３_終了)) Then
                stringList.Add(String.Format("精神特別指示書期間：{0}　～　{1}",
                                              FC.d日付関係.和暦YMD(.精神特別指示３_開始, False),
                                              FC.d日付関係.和暦YMD(.精神特別指示３_終了, False)))
            End If
#End Region
            Dim 他1, 他2, 同一緊急, _退支, _連 As String
            Dim 特地 As String



            他1 = add特記事項カッコ付き(.特記事項１_他１, 1) & "他①"
            If .特記事項１_他１ Then
                他1 += Space(1) & Mid(.特記事項１_他１_所在地及び名称, 1, 40)
            End If
            stringList.Add(他1)

            他2 = add特記事項カッコ付き(.特記事項２_他２, 2) & "他②"
            If .特記事項２_他２ Then
                他2 += Space(1) & Mid(.特記事項２_他２_所在地及び名称, 1, 40)
            End If
            stringList.Add(他2)


            stringList.Add(add特記事項カッコ付き(.特記事項３_従, 3) & "従")

            特地 = add特記事項カッコ付き(.特記事項４_特地, 4) & "特地"
            If .特記事項４_特地 Then
                特地 &= Space(1) &
                    .特記事項４_特地_利用者の住所及び片道等 &
                    "(片道" & .特記事項４_特地_片道時間 & "分)"
            End If


            ' The address text is wrapped at 40 units, and only the elements from index 1 upward
            ' are added.
            Dim 特地sentences = m印刷処理.MakeSentence(特地, 40, vbCrLf, False)
            For index = 1 To UBound(特地sentences)
                stringList.Add(特地sentences(index))
            Next

            stringList.Add(add特記事項カッコ付き(.特記事項５_介, 5) & "介")
            stringList.Add(add特記事項カッコ付き(.特記事項６_支援, 6) & "支援")
            Dim _同一日 As String = add特記事項カッコ付き(.特記事項７_同一日, 7) & "同一日"
            If .特記事項７_同一日 Then
                _同一日 &= Space(1) & String.Join(Space(1), .特記事項７_同一日_算定日List.ToArray)
            End If
            stringList.Add(_同一日)

            同一緊急 = add特記事項カッコ付き(.特記事項８_同一緊急, 8) & "同一緊急"
            If .特記事項８_同一緊急 Then
                同一緊急 &= Space(1) & Mid(.特記事項８_同一緊急_所在地及び名称, 1, 40)
            End If
            stringList.Add(同一緊急)

            ' A set 同一緊急 adds two more lines, indented three spaces: the latest visit date and the
            ' list of addition dates.
            If .特記事項８_同一緊急 Then
                stringList.Add(Space(3) & FC.d日付関係.和暦YMD(.特記事項８_同一緊急_直近の訪問日, False))
                stringList.Add(Space(3) & String.Join(Space(1), .特記事項８_同一緊急_加算算定日List.ToArray))
            End If

            ' Notes 9 and 10 have no boolean flag; they count as set when their date is not null.
            _退支 = add特記事項カッコ付き(Not mAdo.isNullDate(.特記事項９_退支_死亡日または再入院日), 9) & "退支"
            If Not mAdo.isNullDate(.特記事項９_退支_死亡日または再入院日) Then
                _退支 &= Space(1) & FC.d日付関係.和暦YMD(.特記事項９_退支_死亡日または再入院日, False)
            End If
            stringList.Add(_退支)

            _連 = add特記事項カッコ付き(Not mAdo.isNullDate(.特記事項１０_連_同行訪問日), 10) & "連"
            If Not mAdo.isNullDate(.特記事項１０_連_同行訪問日) Then
                _連 &= Space(1) & String.Join(Space(1), FC.d日付関係.和暦YMD(.特記事項１０_連_同行訪問日, False))
            End If
            stringList.Add(_連)

            ' The free text is decoded and wrapped at 40 units before it is counted.
            Dim sentences = m印刷処理.MakeSentence(FC.s文字関係.DecodeChar(.特記事項, True), 40, vbCrLf, False)

            ' Example: 12 listed lines plus 3 wrapped lines is 15, which is more than 14, so a
            ' message names the month and the user. The extra lines are then dropped later, in
            ' ConvertSentenceeStringBuilder.
            If stringList.Count + UBound(sentences) > max_col Then
                MsgBox(FC.d日付関係.和暦YM(FC.d日付関係.西暦YM_Int2Date月初(.出力対象年月), False) & "の" &
                   mCashManager.Get利用者情報(.FK_利用者).simei & "さんの" &
                   " 訪問看護療養費明細書(様式第四)の「特記事項」欄について、記載しきれない部分を割愛します。")

            End If

            ' Wrapped free-text lines are appended only when the note text is not empty.
            If "" <> .特記事項 Then

                For index = 1 To UBound(sentences)
                    stringList.Add(sentences(index))
                Next

            End If

        End With

        ' 13 is passed as the upper array index, so at most 14 lines (indices 0 to 13) are kept.
        Return ConvertSentenceeStringBuilder(stringList.ToArray, max_col - 1)
    End Function

    Private Function add特記事項カッコ付き(value As Boolean, number As Integer) As String
        ' An unset number is shown between spaces, as " 3 ", which is the same width as the "(3)"
        ' shown when set, so the labels stay aligned.
        If Not value Then Return String.Format(" {0} ", number)
        Return "(" & CStr(number) & ")"
    End Function

    Private Sub draw給付割合(arg給付割合 As Integer)
        ' Each circle's Tag holds its ratio; only the circle whose Tag equals the argument is
        ' shown, and all the others are hidden.
        For Each circle給付割合 In {circle給付_10割, circle給付_9割, circle給付_8割, circle給付_7割}
            circle給付割合.Visible = CInt(circle給付割合.Tag) = arg給付割合
        Next
    End Sub
    Private Sub draw性別(arg性別 As String)
        ' Each circle is tested on its own, so text with both characters shows both circles and
        ' text with neither shows none.
        circle性別_男.Visible = InStr(arg性別, "男") > 0
        circle性別_女.Visible = InStr(arg性別, "女") > 0
    End Sub
    Private Sub draw生年月日_年号(arg年号 As String)
        For Each commandButtonControl In {
            circle生年月日_明治, circle生年月日_大正, circle生年月日_昭和, circle生年月日_平成, circle生年月日_令和
        }
            ' The Tag is compared as a string with the era name, so a circle shows only on an
            ' exact match.
            commandButtonControl.Visible = CStr(commandButtonControl.Tag) = arg年号
        Next
    End Sub

    Private Sub drawCircleByIntValue(value As Integer, targetCirles As GrapeCity.ActiveReports.SectionReportModel.Shape())
        For Each c As GrapeCity.ActiveReports.SectionReportModel.Shape In targetCirles
            c.Visible = CInt(c.Tag) = value
        Next
    End Sub

    Private Function ConvertSentenceeStringBuilder(sentences As String(), maxLines As Integer) As String
        Dim sb As New System.Text.StringBuilder
        ' ReDim Preserve cuts longer arrays to maxLines+1 entries and pads shorter ones with
        ' Nothing, and those Nothing entries are skipped below.
        ReDim Preserve sentences(maxLines)

        For i = 0 To UBound(sentences)
            If sentences(i) Is Nothing Then Continue For

            sb.Append(sentences(i))

            If i < UBound(sentences) Then
                sb.Append(vbCrLf)
            End If

        Next

        Return sb.ToString
    End Function


    Private Sub rpt訪問看護療養費明細書H30_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Margins are held in inches, so the 0.4 cm is converted with CmToInch before it is added.
        Me.PageSettings.Margins.Top += GrapeCity.ActiveReports.SectionReport.CmToInch(0.4F)
    End Sub
End Class
