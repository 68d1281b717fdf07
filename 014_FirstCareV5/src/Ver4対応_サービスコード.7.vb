' Builds the service name for day care (kind "15") and day rehabilitation (kind "16") from the
' facility class, the stay length, the care level and the reduction flags. It then scans the
' master rows from Get介護保険マスタ for a row whose text from character 12 on equals that name exactly,
' and returns the row's first four characters as the code. InitServiceCodeTable_15 and _16 walk
' the same master rows in order to fill the shared code fields of c月間スケジュール15_通所介護 and
' c月間スケジュール16_通所リハ. Get_16_ServiceCode's standalone-addition path reads those type-16 fields, so
' the table must be filled first. s_Get_16_プロパティ reads a type-16 name back into its care level,
' reduction kind and hour range.
Imports FCLib

Partial Module Ver4対応_サービスコード

    ''' <summary>
    ''' On every failure oMsg gets a message and oCode and oMeisyo stay empty. Callers test oMsg or
    ''' oCode to tell success from failure.
    ''' </summary>
    Public Sub Get_15_ServiceCode(iGenzanKubun As String, iIsNitijo As Boolean, iYokaigodo As String,
                                    iStartTime As Date, iEndTime As Date,
                                  ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String,
                                  jjV2_詳細_通所介護_施設区分 As String, jjV2_詳細_通所介護_大規模事業所 As String,
                                  対象年月 As Integer
                                  )


        ' Clear the outputs first, so an early Exit Sub never leaves values from a previous call
        ' in the ByRef variables.
        oMeisyo = ""
        oCode = ""
        oMsg = ""

        '''事業所情報
        Dim jigyosyoKubun_minute As String
        jigyosyoKubun_minute = jjV2_詳細_通所介護_施設区分

        '通所介護は５要素目でもっている（３：旧Ⅰ、４：Ⅰ、５：療養、６：旧Ⅱ、７：Ⅱ）
        If 3 <> fc.ToInt(jigyosyoKubun_minute, False) AndAlso 4 <> fc.ToInt(jigyosyoKubun_minute, False) AndAlso 5 <> fc.ToInt(jigyosyoKubun_minute, False) AndAlso 6 <> fc.ToInt(jigyosyoKubun_minute, False) AndAlso 7 <> fc.ToInt(jigyosyoKubun_minute, False) Then
            oMsg = "事業所情報の施設区分が未設定か不正(" & jigyosyoKubun_minute & ")" : Exit Sub
        End If

        ' min is the stay length in minutes. Every band test below is "lower <= min < upper", so a
        ' value exactly on a boundary goes to the higher band.
        Dim min As Integer = Get時間分数_未満か以上(15, iStartTime, iEndTime)
        If iStartTime = iEndTime Then oMsg = "開始時間と終了時間が矛盾しています" : Exit Sub
        ' When iIsNitijo is False, stays of 9 hours or more are capped at 539, so they fall into
        ' the 480–540 band and get no extension marker. For example, 600 minutes gives "６" with no
        ' "・延２".
        If 540 <= min Then
            If iIsNitijo = False Then min = 539
        End If

        Dim meisyo1 As String = "通所介護"

        Dim meisyo2 As String = ""

        ' 療養通所介護 has no care-level digit, so iYokaigodo is not checked in this branch. 360 up to
        ' but not including 480 minutes gives ２.
        If 5 = fc.ToInt(jigyosyoKubun_minute, False) Then
            meisyo1 = "療養通所介護"
            ' Stays shorter than 180 minutes or 480 minutes and longer are rejected with a message
            ' and no code.
            If 180 <= min AndAlso min < 360 Then
                meisyo1 = meisyo1 & "１"
            ElseIf 360 <= min AndAlso min < 480 Then
                meisyo1 = meisyo1 & "２"
            Else
                oMsg = "指定可能な時間数は３時間以上、８時間未満です"
                Exit Sub
            End If
        Else
            ' 対象年月 is a yyyymm integer, so 201604 means April 2016. The same class number maps to
            ' a different roman numeral before and after that month.
            If 対象年月 >= 201604 Then
                'H28.4以降、施設区分 4:Ⅰ　5:療養(上でチェック済み) 6:Ⅱ　7:Ⅲ　
                Select Case fc.ToInt(jigyosyoKubun_minute, False)
                    Case 4
                        meisyo1 = meisyo1 & "Ⅰ"
                    Case 6
                        meisyo1 = meisyo1 & "Ⅱ"
                    Case 7
                        meisyo1 = meisyo1 & "Ⅲ"
                End Select
            Else
                'H28.3以前、施設区分 3:Ⅰ　4:Ⅱ　5:療養(上でチェック済み) 6:Ⅲ　7:Ⅳ　
                If 3 = fc.ToInt(jigyosyoKubun_minute, False) Then
                    meisyo1 = meisyo1 & "Ⅰ"
                ElseIf 4 = fc.ToInt(jigyosyoKubun_minute, False) Then
                    meisyo1 = meisyo1 & "Ⅱ"
                ElseIf 6 = fc.ToInt(jigyosyoKubun_minute, False) Then
                    meisyo1 = meisyo1 & "Ⅲ"
                ElseIf 7 = fc.ToInt(jigyosyoKubun_minute, False) Then
                    meisyo1 = meisyo1 & "Ⅳ"
                End If
            End If

            ' The 120–180 band reuses the digit "２" and marks the name with "・時減" instead. meisyo2
            ' holds that marker or an extension marker, and it is appended only after the
            ' care-level digit and the 人欠/定超 suffix.
            If 120 <= min AndAlso min < 180 Then
                meisyo1 = meisyo1 & "２"
                meisyo2 = "・時減"
            ElseIf 180 <= min AndAlso min < 240 Then
                meisyo1 = meisyo1 & "１"
            ElseIf 240 <= min AndAlso min < 300 Then
                meisyo1 = meisyo1 & "２"
            ElseIf 300 <= min AndAlso min < 360 Then
                meisyo1 = meisyo1 & "３"
            ElseIf 360 <= min AndAlso min < 420 Then
                meisyo1 = meisyo1 & "４"
            ElseIf 420 <= min AndAlso min < 480 Then
                meisyo1 = meisyo1 & "５"
            ElseIf 480 <= min AndAlso min < 540 Then
                meisyo1 = meisyo1 & "６"
            ElseIf 540 <= min AndAlso min < 600 Then
                ' Every band from 480 minutes upward keeps the time digit "６" and carries the
                ' extra hour in meisyo2. Example: class 4, 201604 or later, 600 minutes, 要介護３,
                ' with iIsNitijo True gives "通所介護Ⅰ６３・延２".
                meisyo1 = meisyo1 & "６"
                meisyo2 = "・延１"
            ElseIf 600 <= min AndAlso min < 660 Then
                meisyo1 = meisyo1 & "６"
                meisyo2 = "・延２"
            ElseIf 660 <= min AndAlso min < 720 Then
                meisyo1 = meisyo1 & "６"
                meisyo2 = "・延３"
            ElseIf 720 <= min AndAlso min < 780 Then
                meisyo1 = meisyo1 & "６"
                meisyo2 = "・延４"
            ElseIf 780 <= min Then
                meisyo1 = meisyo1 & "６"
                meisyo2 = "・延５"
            Else
                oMsg = "指定可能な時間数は２時間以上、１４時間未満です"
                Exit Sub
            End If

            ' The care-level digit comes after the time digit. The labels are compared exactly,
            ' full-width digits included, so any other spelling is rejected.
            Select Case iYokaigodo
                Case "要介護１"
                    meisyo1 = meisyo1 & "１"
                Case "要介護２"
                    meisyo1 = meisyo1 & "２"
                Case "要介護３"
                    meisyo1 = meisyo1 & "３"
                Case "要介護４"
                    meisyo1 = meisyo1 & "４"
                Case "要介護５"
                    meisyo1 = meisyo1 & "５"
                Case Else
                    oMsg = "要介護度が不正(" & iYokaigodo & ")"
                    Exit Sub
            End Select
        End If


        ' "欠" is tested first, so a reduction kind that contains both characters gives 人欠.
        If 0 < InStr(iGenzanKubun, "欠") Then
            meisyo1 = meisyo1 & "・人欠"
        ElseIf 0 < InStr(iGenzanKubun, "超") Then
            meisyo1 = meisyo1 & "・定超"
        End If
        ' Final order: kind, class, time digit, care level, reduction, then the 時減 or 延 marker.
        ' Example: "通所介護Ⅰ６３・人欠・延２".
        meisyo1 = meisyo1 & meisyo2

        If #12/31/2099#.Year = iStartTime.Year Then
            'iStartTimeは前月や後月に請求チェックする場合、現在の年月を超えることがある
            'Get介護保険マスタを取得する際、iStartTimeを利用して取得する為、現在の年月をiStartTimeの年月とする
            iStartTime = FCLib.fc.d日付関係.西暦YM_Int2Date月初(対象年月)
        End If

        Dim strArray() As String
        Dim strElement As String
        ' Rows are scanned in order and the first exact match wins. The prefix test uses the name
        ' from character 12 on, which is the same split the init tables rely on.
        strArray = Get介護保険マスタ(iStartTime, "15")
        For Each strElement In strArray
            If meisyo1 = Mid(strElement, 12) Then
                oCode = Mid(strElement, 1, 4)
                oMeisyo = meisyo1
                Exit Sub
            End If
        Next
        ' No master row for this date has exactly the built name, for example a class and time
        ' combination that is not in the master.
        oMsg = "サービスコード取得不可"
        Exit Sub
    End Sub
    ''' <summary>
    ''' Fills the type-15 code fields positionally, starting at the first master row (fetched for
    ''' the fixed date 12/31/2099) whose text contains "共生型".
    ''' </summary>
    Public Sub InitServiceCodeTable_15()
        Dim strArray() As String
        Dim i As Integer = 0
        strArray = Get介護保険マスタ(#12/31/2099#, "15")
        ' If no row matches, the loop ends with i equal to the array length. The reads below need
        ' a matching row and 30 more rows after it.
        For i = 0 To strArray.Length - 1
            If InStr(strArray(i), "共生型") > 0 Then Exit For
        Next
            ' Each statement takes the code from the current row and moves i one row on, so these
            ' assignments must keep the same order as the master rows. Inserting or removing one
            ' shifts every field after it.
            c月間スケジュール15_通所介護.Code共生型サービス生活 = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール15_通所介護.Code共生型サービス自立 = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール15_通所介護.Code共生型サービス児童 = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール15_通所介護.Code共生型サービスデイ = Mid(strArray(i), 1, 4) : i += 1

            c月間スケジュール15_通所介護.Code生活相談員配置等加算 = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール15_通所介護.Code中山間地域利用者加算 = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール15_通所介護.Code入浴介助加算 = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール15_通所介護.Code中重度者ケア体制加算 = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール15_通所介護.Code生活機能向上連携加算１ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール15_通所介護.Code生活機能向上連携加算２ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール15_通所介護.Code個別機能訓練加算Ⅰ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール15_通所介護.Code個別機能訓練加算Ⅱ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール15_通所介護.CodeADL維持等加算Ⅰ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール15_通所介護.CodeADL維持等加算Ⅱ = Mid(strArray(i), 1, 4) : i += 1

            c月間スケジュール15_通所介護.Code認知症加算 = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール15_通所介護.Code若年性認知症利用者受入加算 = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール15_通所介護.Code栄養改善加算 = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール15_通所介護.Code栄養スクリーニング加算 = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール15_通所介護.Code口腔機能向上加算 = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール15_通所介護.Code同一建物減算 = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール15_通所介護.Code送迎減算 = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール15_通所介護.Codeサービス提供体制加算Ⅰイ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール15_通所介護.Codeサービス提供体制加算Ⅰロ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール15_通所介護.Codeサービス提供体制加算Ⅱ = Mid(strArray(i), 1, 4) : i += 1

            c月間スケジュール15_通所介護.Code処遇改善加算Ⅰ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール15_通所介護.Code処遇改善加算Ⅱ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール15_通所介護.Code処遇改善加算Ⅲ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール15_通所介護.Code処遇改善加算Ⅳ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール15_通所介護.Code処遇改善加算Ⅴ = Mid(strArray(i), 1, 4) : i += 1
            ' The _H2903 fields read no rows. Each copies the field one level lower: Ⅰ_H2903 gets
            ' Ⅱ's code, Ⅱ_H2903 gets Ⅲ's, and so on.
            c月間スケジュール15_通所介護.Code処遇改善加算Ⅰ_H2903 = c月間スケジュール15_通所介護.Code処遇改善加算Ⅱ
            c月間スケジュール15_通所介護.Code処遇改善加算Ⅱ_H2903 = c月間スケジュール15_通所介護.Code処遇改善加算Ⅲ
            c月間スケジュール15_通所介護.Code処遇改善加算Ⅲ_H2903 = c月間スケジュール15_通所介護.Code処遇改善加算Ⅳ
            c月間スケジュール15_通所介護.Code処遇改善加算Ⅳ_H2903 = c月間スケジュール15_通所介護.Code処遇改善加算Ⅴ

            c月間スケジュール15_通所介護.Code特定処遇改善加算Ⅰ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール15_通所介護.Code特定処遇改善加算Ⅱ = Mid(strArray(i), 1, 4) : i += 1
            ' These three codes are fixed literals and do not depend on the master rows.
            c月間スケジュール15_通所介護.Code個別送迎体制強化加算 = "5613"
            c月間スケジュール15_通所介護.Code入浴介助体制強化加算 = "5614"
            c月間スケジュール15_通所介護.Codeサービス提供体制加算Ⅲ = "6103"
    End Sub

    ''' <summary>
    ''' Reads a type-16 name, as built by Get_16_ServiceCode, back into a care-level label, a 人欠/定超
    ''' flag and an hour range. A service kind other than 16 returns the cleared outputs.
    ''' </summary>
    Public Sub s_Get_16_プロパティ(iサービス種類 As Integer, iサービス名称 As String, ByRef o要介護度 As String, ByRef o人欠_定超 As String, ByRef o以上 As Integer, ByRef o未満 As Integer)

        o要介護度 = ""
        o人欠_定超 = ""
        o以上 = 0
        o未満 = 0
        If iサービス種類 <> 16 Then Exit Sub

        ' The care-level digit sits just before the first "・" suffix, or at the end when there is
        ' no suffix. The time digit sits one character before it.
        Dim ptn As Integer = InStr(iサービス名称, "・")

        Dim str調理時間数 As String = ""
        If 0 < ptn Then
            ' Example: "通所リハⅠ１３４・人欠" gives ptn at "・", care level "要介護４" and time digit "３".
            o要介護度 = "要介護" & Mid(iサービス名称, ptn - 1, 1)
            str調理時間数 = Mid(iサービス名称, ptn - 1 - 1, 1)
        Else
            o要介護度 = "要介護" & Mid(iサービス名称, Len(iサービス名称), 1)
            str調理時間数 = Mid(iサービス名称, Len(iサービス名称) - 1, 1)
        End If
        ' "超" is tested before "欠" here, the reverse of the order in the builders.
        If 0 < InStr(iサービス名称, "超") Then
            o人欠_定超 = "定超"
        ElseIf 0 < InStr(iサービス名称, "欠") Then
            o人欠_定超 = "人欠"
        End If

        ' Time digit n means n up to n+1 hours, matching the 60-minute bands in
        ' Get_16_ServiceCode. An unknown digit leaves both bounds at 0.
        Select Case str調理時間数
            Case "１" : o以上 = 1 : o未満 = 2
            Case "２" : o以上 = 2 : o未満 = 3
            Case "３" : o以上 = 3 : o未満 = 4
            Case "４" : o以上 = 4 : o未満 = 5
            Case "５" : o以上 = 5 : o未満 = 6
            Case "６" : o以上 = 6 : o未満 = 7
            ' Digit "７" is shared by 7–8 hours and every extension, so the 延 marker picks the
            ' hour.
            Case "７"
                If 0 < InStr(iサービス名称, "・延１") Then
                    o以上 = 8 : o未満 = 9
                ElseIf 0 < InStr(iサービス名称, "・延２") Then
                    o以上 = 9 : o未満 = 10
                ElseIf 0 < InStr(iサービス名称, "・延３") Then
                    o以上 = 10 : o未満 = 11
                ElseIf 0 < InStr(iサービス名称, "・延４") Then
                    o以上 = 11 : o未満 = 12
                ElseIf 0 < InStr(iサービス名称, "・延５") Then
                    o以上 = 12 : o未満 = 13
                ElseIf 0 < InStr(iサービス名称, "・延６") Then
                    ' 延６ covers 13 hours and more, so o未満 stays 0 and there is no upper bound.
                    o以上 = 13
                Else
                    o以上 = 7 : o未満 = 8
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Either returns a standalone rehabilitation-management addition code, or builds the day-rehab
    ''' base service name and looks it up as in Get_15_ServiceCode.
    ''' </summary>
    Public Sub Get_16_ServiceCode(iGenzanKubun As String, iIsNitijo As Boolean, i継続減算 As String,
                                    iYokaigodo As String,
                                    iStartTime As Date, iEndTime As Date,
                                  ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String,
                                  jjV2_詳細_通所リハ_施設区分 As String,
                                  jjV2_詳細_通所リハ_施設区分_病院または老健 As String,
                                  rehabilitationKasan As String
                                  )

        oMeisyo = ""
        oCode = ""
        oMsg = ""

        ' Standalone path: the first character of rehabilitationKasan selects the variant. Its
        ' codes come from the fields filled by InitServiceCodeTable_16.
        If rehabilitationKasan IsNot Nothing AndAlso rehabilitationKasan.Contains("：単独") Then

            If rehabilitationKasan.Contains("：単独Ⅱ") Then
                Dim sK As String = Mid(rehabilitationKasan, 1, 1)
                Select Case sK
                    Case "3" : oCode = c月間スケジュール16_通所リハ.Codeリハビリマネジメント加算Ⅱ１
                    Case "4" : oCode = c月間スケジュール16_通所リハ.Codeリハビリマネジメント加算Ⅱ２
                    Case Else
                        oMsg = "加算の区分を選択してください"
                        Exit Sub
                End Select
            ElseIf rehabilitationKasan.Contains("：単独Ⅲ") Then
                Dim sK As String = Mid(rehabilitationKasan, 1, 1)
                Select Case sK
                    Case "5" : oCode = c月間スケジュール16_通所リハ.Codeリハビリマネジメント加算Ⅲ１
                    Case "6" : oCode = c月間スケジュール16_通所リハ.Codeリハビリマネジメント加算Ⅲ２
                    Case Else
                        oMsg = "加算の区分を選択してください"
                        Exit Sub
                End Select
            End If
            ' If rehabilitationKasan contains "：単独" but neither the Ⅱ nor the Ⅲ form, oCode is
            ' still empty at this point.
            Dim w加算コード As String = oCode
            Dim strArray() As String = Get介護保険マスタ(iStartTime, "16")
            ' First throws InvalidOperationException when no row for iStartTime has that
            ' four-character code. The name is taken from character 12 of the matching row.
            oMeisyo = Mid(strArray.Where(Function(row) Mid(row, 1, 4) = w加算コード).First, 12)
        Else
            ' Base-service path: the name is kind, class, hospital/老健 digit, time digit, care
            ' digit, then the suffixes.
            Dim jigyosyoKubun As String = jjV2_詳細_通所リハ_施設区分

            '４：Ⅰ、５：Ⅱ、６：Ⅲ
            If 4 <> fc.ToInt(jigyosyoKubun, False) AndAlso 5 <> fc.ToInt(jigyosyoKubun, False) AndAlso 6 <> fc.ToInt(jigyosyoKubun, False) Then
                oMsg = "事業所情報の施設区分が未設定か不正(" & jigyosyoKubun & ")" : Exit Sub
            End If

            ' min is computed before the null-date check. When either date is null the Sub exits
            ' with oMsg still empty, so callers see neither a code nor a message.
            Dim min As Integer = Get時間分数_未満か以上(16, iStartTime, iEndTime)
            If mAdo.isNullDate(iStartTime) Or mAdo.isNullDate(iEndTime) Then Exit Sub
            If iStartTime = iEndTime Then oMsg = "開始時間と終了時間が矛盾しています" : Exit Sub

            ' The cap is 8 hours here, lower than the 9 hours for type 15. Without iIsNitijo, any
            ' longer stay becomes 479 minutes, the plain "７" band.
            If 480 <= min Then
                If iIsNitijo = False Then min = 479
            End If

            Dim meisyo1 As String = "通所リハ"

            Dim meisyo2 As String = ""

            If 4 = fc.ToInt(jigyosyoKubun, False) Then
                meisyo1 = meisyo1 & "Ⅰ"
            ElseIf 5 = fc.ToInt(jigyosyoKubun, False) Then
                meisyo1 = meisyo1 & "Ⅱ"
            ElseIf 6 = fc.ToInt(jigyosyoKubun, False) Then
                meisyo1 = meisyo1 & "Ⅲ"
            End If

            ' A value other than 1 to 3 appends nothing. The name then has one digit fewer and
            ' will not match a master row.
            If 1 = fc.ToInt(jjV2_詳細_通所リハ_施設区分_病院または老健, False) Then
                meisyo1 = meisyo1 & "１"
            ElseIf 2 = fc.ToInt(jjV2_詳細_通所リハ_施設区分_病院または老健, False) Then
                meisyo1 = meisyo1 & "２"
            ElseIf 3 = fc.ToInt(jjV2_詳細_通所リハ_施設区分_病院または老健, False) Then
                meisyo1 = meisyo1 & "３"
            End If

            ' Example: class 5, hospital/老健 1, 200 minutes, 要介護２, with 継続 set gives "通所リハⅡ１３２・継続".
            If 60 <= min AndAlso min < 120 Then
                meisyo1 = meisyo1 & "１"
            ElseIf 120 <= min AndAlso min < 180 Then
                meisyo1 = meisyo1 & "２"
            ElseIf 180 <= min AndAlso min < 240 Then
                meisyo1 = meisyo1 & "３"
            ElseIf 240 <= min AndAlso min < 300 Then
                meisyo1 = meisyo1 & "４"
            ElseIf 300 <= min AndAlso min < 360 Then
                meisyo1 = meisyo1 & "５"
            ElseIf 360 <= min AndAlso min < 420 Then
                meisyo1 = meisyo1 & "６"
            ElseIf 420 <= min AndAlso min < 480 Then
                meisyo1 = meisyo1 & "７"
            ElseIf 480 <= min AndAlso min < 540 Then
                meisyo1 = meisyo1 & "７"
                meisyo2 = "・延１"
            ElseIf 540 <= min AndAlso min < 600 Then
                meisyo1 = meisyo1 & "７"
                meisyo2 = "・延２"
            ElseIf 600 <= min AndAlso min < 660 Then
                meisyo1 = meisyo1 & "７"
                meisyo2 = "・延３"
            ElseIf 660 <= min AndAlso min < 720 Then
                meisyo1 = meisyo1 & "７"
                meisyo2 = "・延４"
            ElseIf 720 <= min AndAlso min < 780 Then
                meisyo1 = meisyo1 & "７"
                meisyo2 = "・延５"
            ElseIf 780 <= min Then
                meisyo1 = meisyo1 & "７"
                meisyo2 = "・延６"
            Else
                oMsg = "指定可能な時間数は１時間以上、１４時間未満です"
                Exit Sub
            End If

            Select Case iYokaigodo
                Case "要介護１"
                    meisyo1 = meisyo1 & "１"
                Case "要介護２"
                    meisyo1 = meisyo1 & "２"
                Case "要介護３"
                    meisyo1 = meisyo1 & "３"
                Case "要介護４"
                    meisyo1 = meisyo1 & "４"
                Case "要介護５"
                    meisyo1 = meisyo1 & "５"
                Case Else
                    oMsg = "要介護度が不正(" & iYokaigodo & ")"
                    Exit Sub
            End Select

            If 0 < InStr(iGenzanKubun, "欠") Then
                meisyo1 = meisyo1 & "・人欠"
            ElseIf 0 < InStr(iGenzanKubun, "超") Then
                meisyo1 = meisyo1 & "・定超"
            End If
            ' The continuation marker goes after 人欠/定超 and before the extension marker, and the
            ' master names must follow the same order.
            Dim 継続 As String = ""
            If cVal.Isあり(i継続減算) Then 継続 = "・継続"
            meisyo1 = meisyo1 & 継続
            meisyo1 = meisyo1 & meisyo2

            Dim strArray() As String
            Dim strElement As String
            strArray = Get介護保険マスタ(iStartTime, "16")
            For Each strElement In strArray
                If meisyo1 = Mid(strElement, 12) Then
                    oCode = Mid(strElement, 1, 4)
                    oMeisyo = meisyo1
                    Exit Sub
                End If
            Next
            oMsg = "サービスコード取得不可"
        End If
        Exit Sub
    End Sub

    ''' <summary>
    ''' Fills the type-16 code fields positionally, starting at the first row whose text contains
    ''' "加算". It needs that row and 38 more rows after it.
    ''' </summary>
    Public Sub InitServiceCodeTable_16()

        Dim strArray() As String
        Dim i As Integer = 0

        strArray = Get介護保険マスタ(#12/31/2099#, "16")

        For i = 0 To strArray.Length - 1
            If InStr(strArray(i), "加算") > 0 Then Exit For
        Next
            ' Same one-row-per-field walk as the type-15 table. The order must match the master
            ' rows exactly, because Get_16_ServiceCode's standalone path reads the Ⅱ and Ⅲ
            ' management codes set here.
            c月間スケジュール16_通所リハ.Code理学療法士等体制強化加算 = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Codeリハ提供体制加算Ⅰ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Codeリハ提供体制加算Ⅱ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Codeリハ提供体制加算Ⅲ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Codeリハ提供体制加算Ⅳ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Codeリハ提供体制加算Ⅴ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Code中山間地域利用者加算 = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Code入浴介助加算 = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Codeリハビリマネジメント加算Ⅰ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Codeリハビリマネジメント加算Ⅱ１ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Codeリハビリマネジメント加算Ⅱ２ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Codeリハビリマネジメント加算Ⅲ１ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Codeリハビリマネジメント加算Ⅲ２ = Mid(strArray(i), 1, 4) : i += 1

            c月間スケジュール16_通所リハ.Codeリハビリマネジメント加算Ⅳ１ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Codeリハビリマネジメント加算Ⅳ２ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Code短期集中リハビリ加算 = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Code認知症短期集中リハ加算Ⅰ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Code認知症短期集中リハ加算Ⅱ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Code生活行為向上リハ加算１ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Code生活行為向上リハ加算２ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Code若年性認知症利用者受入加算 = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Code栄養改善加算 = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Code栄養スクリーニング加算 = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Code口腔機能向上加算 = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Code重度療養管理加算 = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Code中重度者ケア体制加算 = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Code同一建物減算 = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Code送迎減算 = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Code社会参加支援加算 = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Codeサービス提供体制加算Ⅰイ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Codeサービス提供体制加算Ⅰロ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Codeサービス提供体制加算Ⅱ = Mid(strArray(i), 1, 4) : i += 1

            ' Unlike the type-15 table, no _H2903 copies are made here. Every field read here
            ' comes from its own master row.
            c月間スケジュール16_通所リハ.Code処遇改善加算Ⅰ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Code処遇改善加算Ⅱ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Code処遇改善加算Ⅲ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Code処遇改善加算Ⅳ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Code処遇改善加算Ⅴ = Mid(strArray(i), 1, 4) : i += 1

            c月間スケジュール16_通所リハ.Code特定処遇改善加算Ⅰ = Mid(strArray(i), 1, 4) : i += 1
            c月間スケジュール16_通所リハ.Code特定処遇改善加算Ⅱ = Mid(strArray(i), 1, 4) : i += 1
    End Sub

    Public Sub InitServiceCodeTable_17()
    End Sub

    Public Sub InitServiceCodeTable_67()
    End Sub

End Module
