' Builds the fixed-width text lines and shape visibility for a visiting-nurse care-cost statement
' report. The row builders share create療養費_行_金額のみ and format円, so every row ends with the same
' three amount columns. create特記事項 gathers the remarks section into a list of lines and hands it
' to ConvertSentenceeStringBuilder, which cuts or pads it to the form's row limit. The draw
' helpers show only the circle whose Tag matches the value given.
Imports System.Text
Imports FCLib
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class rpt訪問看護療養費明細書H26
    Inherits GrapeCity.ActiveReports.SectionReport





    ''' <summary>
    ''' Builds a row as name, unit price, count and unit, then the amount columns. For example, a
    ''' price of 5550 is formatted as "5,550" plus 円. The unit defaults to 日 and is followed by a
    ''' space.
    ''' </summary>
    Private Function create療養費_行(名称 As String, 単価 As Integer, 日数 As Integer, 合計 As Integer, 公費金額1 As Integer, 公費金額2 As Integer, Optional 療養費_項目名Length As Integer = 33, Optional str単位 As String = "日") As String
        Dim sb As New StringBuilder
        sb.Append(fc.s文字関係.To文字列_半角文字数桁固定(名称, 療養費_項目名Length, True))
        sb.Append(" ")
        sb.Append(format円(単価))
        sb.Append("×")
        sb.Append(fc.s文字関係.To文字列_半角文字数桁固定(Format(日数, "###,###"), 3, False))
        sb.Append(String.Format("{0} ", str単位))
        sb.Append(create療養費_行_金額のみ(合計, 公費金額1, 公費金額2))

        Return sb.ToString
    End Function

    ''' <summary>
    ''' Same layout as create療養費_行, but the count uses "###" and is followed by 時間 with no trailing
    ''' space.
    ''' </summary>
    Private Function create療養費_行_延長時間(名称 As String, 単価 As Integer, 日数 As Integer, 合計 As Integer, 公費金額1 As Integer, 公費金額2 As Integer, Optional 療養費_項目名Length As Integer = 33) As String
        Dim sb As New StringBuilder
        sb.Append(fc.s文字関係.To文字列_半角文字数桁固定(名称, 療養費_項目名Length, True))
        sb.Append(" ")
        sb.Append(format円(単価))
        sb.Append("×")
        sb.Append(fc.s文字関係.To文字列_半角文字数桁固定(Format(日数, "###"), 3, False))
        sb.Append("時間")
        sb.Append(create療養費_行_金額のみ(合計, 公費金額1, 公費金額2))

        Return sb.ToString
    End Function


    ''' <summary>
    ''' Rows without a price or count pad the name to width 51 in place of those columns, then add
    ''' the same amount columns.
    ''' </summary>
    Private Function create療養費_行_日数無(名称 As String, 金額 As Integer, 公費金額1 As Integer, 公費金額2 As Integer) As String
        Dim sb As New StringBuilder
        sb.Append(fc.s文字関係.To文字列_半角文字数桁固定(名称, 51, True))
        sb.Append(create療養費_行_金額のみ(金額, 公費金額1, 公費金額2))

        Return sb.ToString
    End Function

    ''' <summary>
    ''' When canPrint公費1 or canPrint公費2 is False, that public-fund amount is printed as zero rather
    ''' than as the value passed in.
    ''' </summary>
    Private Function create療養費_行_金額のみ(金額 As Integer, 公費金額1 As Integer, 公費金額2 As Integer) As String
        Dim sb As New StringBuilder

        sb.Append(format円(金額))
        sb.Append("  ")
        If Not canPrint公費1 Then 公費金額1 = 0
        sb.Append(format円(公費金額1))
        sb.Append(" ")
        If Not canPrint公費2 Then 公費金額2 = 0
        sb.Append(format円(公費金額2))

        Return sb.ToString
    End Function

    ''' <summary>
    ''' Format with "###,###" shows no digits for 0, so a zero amount leaves a blank 7-wide field
    ''' before 円. For example, 1234 becomes "1,234".
    ''' </summary>
    Private Function format円(value As Integer) As String
        Return fc.s文字関係.To文字列_半角文字数桁固定(Format(value, "###,###"), 7, False) & "円"
    End Function


    ''' <summary>
    ''' A null date yields 16 spaces, so the text that follows stays in the same column.
    ''' </summary>
    Private Function create指示期間(targetDate As Date) As String
        If mAdo.isNullDate(targetDate) Then
            Return Space(16)
        Else
            Return fc.d日付関係.和暦YMD(targetDate, False)
        End If
    End Function

    ''' <summary>
    ''' Fills one sample request with every remark flag set and prints the result of create特記事項 to
    ''' the debug output.
    ''' </summary>
    Private Sub testCreate特記事項()
        Dim txt As String
        Dim request As New cデータ_医療_保険請求


        ' サンプル１
        With request
            .特記事項１_他１ = True : .特記事項１_他１_所在地及び名称 = "あいうえお"
            .特記事項２_他２ = True : .特記事項２_他２_所在地及び名称 = "かきくけこ"
            .特記事項３_従 = True
            .特記事項４_特地 = True : .特記事項４_特地_利用者の住所及び片道等 = "ハヒフヘホ" & vbNewLine & "マミムメモ" : .特記事項４_特地_片道時間 = "120"
            .特記事項５_介 = True
            .特記事項６_支援 = True
            .特記事項７_同一日 = True
            .特記事項 = "たちつてと" & vbNewLine & "なにぬねの" & vbNewLine & "はまやらわ"
        End With

        txt = create特記事項(request)
        Debug.Print(txt)

    End Sub

    ''' <summary>
    ''' 療養費用請求書の下部にある特記事項を出力
    ''' </summary>
    ''' <param name="arg請求データ"></param>
    ''' <returns>印刷する文字列</returns>
    Private Function create特記事項(arg請求データ As cデータ_医療_保険請求) As String
        ' 最大行数
        Dim MAX_ROW_COUNT_TOKKIJIKOU As Integer = If(isH28年度様式, 14, 10)  '28年度様式は14行、26年度様式は10行

        ' 文字の縮小を設定
        Me.txt特記事項.ShrinkToFit = Me.isH28年度様式


        Dim sb As New StringBuilder
        Dim sentenceList As New List(Of String)
        With arg請求データ
            ' [1]特別指示の期間がある場合記載する。
            If (Not (mAdo.isNullDate(.特別指示３_開始) And mAdo.isNullDate(.特別指示３_終了))) Then
                sentenceList.Add(String.Format("特別指示書期間：{0}　～　{1}", fc.d日付関係.和暦YMD(.特別指示３_開始, False), fc.d日付関係.和暦YMD(.特別指示３_終了, False)))
            End If

            If (Not (mAdo.isNullDate(.精神特別指示３_開始) And mAdo.isNullDate(.精神特別指示３_終了))) Then
                sentenceList.Add(String.Format("精神特別指示書期間：{0}　～　{1}", fc.d日付関係.和暦YMD(.精神特別指示３_開始, False), fc.d日付関係.和暦YMD(.精神特別指示３_終了, False)))
            End If

            '①他①  訪問看護ステーション 指示元の医療機関
            Dim str他１ As String = add特記事項カッコ付き(.特記事項１_他１, 1) & "他①"
            If .特記事項１_他１ Then
                ' Mid keeps at most the first 40 characters; a shorter name is kept whole.
                str他１ &= Space(1) & Mid(.特記事項１_他１_所在地及び名称, 1, 40)
            End If
            sentenceList.Add(str他１)

            '②他②  訪問看護ステーション 指示元の医療機関
            Dim str他２ As String = add特記事項カッコ付き(.特記事項２_他２, 2) & "他②"
            If .特記事項２_他２ Then
                str他２ &= Space(1) & Mid(.特記事項２_他２_所在地及び名称, 1, 40)
            End If
            sentenceList.Add(str他２)

            ' ③
            sentenceList.Add(add特記事項カッコ付き(.特記事項３_従, 3) & "従")

            ' [4]特地  医療保険訪問看護・退院日訪問の場合に記載, 利用者の住所及び片道等を記載
            Dim str特地 As String = add特記事項カッコ付き(.特記事項４_特地, 4) & "特地"
            If .特記事項４_特地 Then
                str特地 &= Space(1) & .特記事項４_特地_利用者の住所及び片道等 & "(片道" & .特記事項４_特地_片道時間 & "分)"
            End If
            ' The text is split with a width of 40 and a newline separator. Lines are read from
            ' index 1 upward.
            Dim arr特地() = MakeSentence(str特地, 40, vbNewLine, False)
            For i = 1 To UBound(arr特地)
                sentenceList.Add(arr特地(i))
            Next

            ' [5]介  し尿の介助のみの者 介 と記載する。
            sentenceList.Add(add特記事項カッコ付き(.特記事項５_介, 5) & "介")

            ' [6]支援  明細書発行体制等の割合 支援 と記載する。
            sentenceList.Add(add特記事項カッコ付き(.特記事項６_支援, 6) & "支援")

            ' [7]同一日  同一日に複数の訪問により看護した場合、算定日を記載する。
            Dim str同一日 As String = add特記事項カッコ付き(.特記事項７_同一日, 7) & "同一日"
            ' The calculation dates are joined with single spaces on the same line.
            If .特記事項７_同一日 Then str同一日 &= Space(1) & String.Join(Space(1), .特記事項７_同一日_算定日List.ToArray)
            sentenceList.Add(str同一日)

            ' Item 8 exists only on the H28 form. When it is checked, it adds two indented lines:
            ' the most recent visit date and the dates of the addition.
            If isH28年度様式 Then
                ' [8]同一緊急
                Dim str同一緊急 As String = add特記事項カッコ付き(.特記事項８_同一緊急, 8) & "同一緊急"
                If .特記事項８_同一緊急 Then str同一緊急 &= Space(1) & Mid(.特記事項８_同一緊急_所在地及び名称, 1, 40)
                sentenceList.Add(str同一緊急)
                If .特記事項８_同一緊急 Then
                    sentenceList.Add(Space(3) & fc.d日付関係.和暦YMD(.特記事項８_同一緊急_直近の訪問日, False))
                    sentenceList.Add(Space(3) & String.Join(Space(1), .特記事項８_同一緊急_加算算定日List.ToArray))
                End If
            End If

            ' 特記事項
            Dim arr特記事項() = MakeSentence(fc.s文字関係.DecodeChar(.特記事項, True), 40, vbNewLine, False)

            ' Counts lines before any cutting. Excess lines are dropped later by
            ' ConvertSentenceeStringBuilder; this step only warns the user.
            If sentenceList.Count + UBound(arr特記事項) > MAX_ROW_COUNT_TOKKIJIKOU Then
                MsgBox(fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(.出力対象年月), False) & "の" & mCashManager.Get利用者情報(.FK_利用者).simei & "さんの 訪問看護療養費明細書(様式第四)の「特記事項」欄について、記載しきれない部分を割愛します。")
            End If
            ' Free-text remarks are appended only when the field is non-empty.
            If "" <> .特記事項 Then
                For i = 1 To UBound(arr特記事項)
                    sentenceList.Add(arr特記事項(i))
                Next
            End If
        End With

        ' Passing the row limit minus 1 as the last index keeps exactly that many rows: 14 on the
        ' H28 form and 10 otherwise.
        Return ConvertSentenceeStringBuilder(sentenceList.ToArray(), MAX_ROW_COUNT_TOKKIJIKOU - 1)
    End Function

    ''' <summary>
    ''' Both forms are three characters wide, " 4 " and "(4)", so checked and unchecked items stay
    ''' aligned.
    ''' </summary>
    Private Function add特記事項カッコ付き(value As Boolean, number As Integer) As String
        If Not value Then
            Return String.Format(" {0} ", number)
        Else
            Return "(" & number & ")"
        End If
    End Function

    ''' <summary>
    ''' Each circle's Tag holds its ratio. Only the circle whose Tag equals the argument stays
    ''' visible, and a value matching none hides them all.
    ''' </summary>
    Private Sub draw給付割合(arg給付割合 As Integer)
        For Each s As Shape In {circle給付_10割, circle給付_9割, circle給付_8割, circle給付_7割}
            s.Visible = (CInt(s.Tag) = arg給付割合)
        Next
    End Sub

    Private Sub draw性別(arg性別 As String)
        ' InStr returns 0 when the character is absent. An empty string therefore hides both
        ' circles, and a string containing both characters shows both.
        circle性別_男.Visible = InStr(arg性別, "男") > 0
        circle性別_女.Visible = InStr(arg性別, "女") > 0
    End Sub

    Private Sub draw生年月日_年号(arg年号 As String)
        For Each s As Shape In {circle生年月日_明治, circle生年月日_大正, circle生年月日_昭和, circle生年月日_平成}
            ' The Tag is compared as a string, so the era text must equal the Tag exactly.
            s.Visible = (CStr(s.Tag) = arg年号)
        Next
    End Sub

    Private Sub drawCircleByIntValue(value As Integer, ParamArray targetCirles As Shape())
        For Each s As Shape In targetCirles
            s.Visible = (CInt(s.Tag) = value)
        Next
    End Sub

    Private Function ConvertSentenceeStringBuilder(sentences As String(), maxLines As Integer) As String
        Dim sb As New StringBuilder
        ' ReDim Preserve drops entries beyond maxLines, or pads the array with Nothing entries,
        ' which the loop skips.
        ReDim Preserve sentences(maxLines)
        For i As Integer = 0 To UBound(sentences)
            If sentences(i) Is Nothing Then Continue For
            sb.Append(sentences(i))
            ' Adds no newline after the last index, but it does add one after a real line that is
            ' followed only by padding.
            If i < UBound(sentences) Then sb.Append(vbNewLine)
        Next
        Return sb.ToString
    End Function

    Private Sub rpt訪問看護療養費明細書H26_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' 0.4cm上に移動する
        ' デフォルトが1.75cm
        PageSettings.Margins.Top += SectionReport.CmToInch(0.4!)
    End Sub

End Class
