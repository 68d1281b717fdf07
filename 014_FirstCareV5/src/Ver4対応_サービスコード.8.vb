' Maps care-insurance selections onto service codes for the kinds "31", "34", "38", "39", "43",
' "46", "61", "A1" and "AF". It builds a service name from the inputs and looks that name up in
' the rows Get介護保険マスタ returns for the kind and a date. Each Get_XX_ServiceCode method clears its
' ByRef outputs and appends suffixes to a base name in a fixed order. It then compares the name
' with each row's text from character 12 onward and, on a match, returns the row's first four
' characters as the code. The InitServiceCodeTable methods instead find the first row containing
' "加算" and copy the codes of that row and the following rows, by position, into fields of
' c月間スケジュール31_療養指導, c月間スケジュール38_GH短期 and cデータ_様式第七. Those rows must therefore stay in the order
' the assignments expect.
Imports FCLib

Partial Module Ver4対応_サービスコード


    Public Sub Get_31_ServiceCode(iShikaku As String, iSidoHi As String, iIsYakugakutekiSido As Boolean, iIsCancer As Boolean,
       i医療機関または薬局の薬剤師 As String,
       iIs准看護師 As Boolean, i同一建物居住減算 As String,
       iStartDateTime As Date, iEndDateTime As Date, ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String)

        ' Outputs are cleared first, so every early Exit Sub leaves the name and code empty, and
        ' oMsg tells the caller which selection is missing.
        oMeisyo = ""
        oCode = ""
        oMsg = ""

        Dim サービス名称 = ""
        ' iShikaku selects the profession, 1 to 6. Any other non-empty value leaves サービス名称 empty
        ' and still reaches the master scan below.
        If 1 = fc.ToInt(iShikaku) Then
            サービス名称 = "医師居宅療養管理指導"
            ' Only the doctor branch consults iSidoHi. A value other than 1 or 2 stops here with a
            ' message.
            If 1 = fc.ToInt(iSidoHi) Then
                サービス名称 = サービス名称 & "Ⅰ"
            ElseIf 2 = fc.ToInt(iSidoHi) Then
                サービス名称 = サービス名称 & "Ⅱ"
            Else
                oMsg = "指導費の（Ⅰ）か（Ⅱ）を選択してください"
                Exit Sub
            End If
            ' Doctor names and pharmacist-Ⅰ names end in the full-width digits ３/２/１ for i同一建物居住減算
            ' values 3/2/other. Dentist, dietitian and hygienist names use Ⅲ/Ⅱ/Ⅰ for the same
            ' values.
            Select Case fc.ToInt(i同一建物居住減算)
                Case 3
                    サービス名称 = サービス名称 & "３"
                Case 2
                    サービス名称 = サービス名称 & "２"
                Case Else
                    サービス名称 = サービス名称 & "１"
            End Select
        ElseIf 2 = fc.ToInt(iShikaku) Then
            サービス名称 = "歯科医師居宅療養管理指導"
            Select Case fc.ToInt(i同一建物居住減算)
                Case 3
                    サービス名称 = サービス名称 & "Ⅲ"
                Case 2
                    サービス名称 = サービス名称 & "Ⅱ"
                Case Else
                    サービス名称 = サービス名称 & "Ⅰ"
            End Select

        ElseIf 3 = fc.ToInt(iShikaku) Then
            サービス名称 = "薬剤師居宅療養"

            ' The values 1 and 2 select a medical institution or a pharmacy. Pharmacy names carry
            ' a second number that combines the building value with iIsCancer.
            If 1 = fc.ToInt(i医療機関または薬局の薬剤師) Then
                サービス名称 = サービス名称 & "Ⅰ"
                Select Case fc.ToInt(i同一建物居住減算)
                    Case 3
                        サービス名称 = サービス名称 & "３"
                    Case 2
                        サービス名称 = サービス名称 & "２"
                    Case Else
                        サービス名称 = サービス名称 & "１"
                End Select
            ElseIf 2 = fc.ToInt(i医療機関または薬局の薬剤師) Then
                サービス名称 = サービス名称 & "Ⅱ"
                ' For a pharmacy, building values other/2/3 give 1/3/5, and iIsCancer adds one.
                ' Example: building value 2 with cancer gives 薬剤師居宅療養Ⅱ４, or 薬剤師居宅療養Ⅱ４・特薬 when
                ' iIsYakugakutekiSido is set.
                Select Case fc.ToInt(i同一建物居住減算)
                    Case 3
                        If iIsCancer Then
                            サービス名称 = サービス名称 & "６"
                        Else
                            サービス名称 = サービス名称 & "５"
                        End If
                    Case 2
                        If iIsCancer Then
                            サービス名称 = サービス名称 & "４"
                        Else
                            サービス名称 = サービス名称 & "３"
                        End If

                    Case Else
                        If iIsCancer Then
                            サービス名称 = サービス名称 & "２"
                        Else
                            サービス名称 = サービス名称 & "１"
                        End If
                End Select
            Else
                oMsg = "医療機関か薬局を選択してください"
                Exit Sub
            End If
            ' "・特薬" is appended after the number, so it applies to both pharmacist kinds.
            If iIsYakugakutekiSido Then
                サービス名称 = サービス名称 & "・特薬"
            End If

        ElseIf 4 = fc.ToInt(iShikaku) Then
            サービス名称 = "管理栄養士居宅療養"
            Select Case fc.ToInt(i同一建物居住減算)
                Case 3
                    サービス名称 = サービス名称 & "Ⅲ"
                Case 2
                    サービス名称 = サービス名称 & "Ⅱ"
                Case Else
                    サービス名称 = サービス名称 & "Ⅰ"
            End Select

        ElseIf 5 = fc.ToInt(iShikaku) Then
            サービス名称 = "歯科衛生士等居宅療養"
            Select Case fc.ToInt(i同一建物居住減算)
                Case 3
                    サービス名称 = サービス名称 & "Ⅲ"
                Case 2
                    サービス名称 = サービス名称 & "Ⅱ"
                Case Else
                    サービス名称 = サービス名称 & "Ⅰ"
            End Select

        ElseIf 6 = fc.ToInt(iShikaku) Then
            サービス名称 = "看護職員居宅療養"
            ' Nurses only distinguish the value 2 from everything else, so building value 3 falls
            ' back to Ⅰ. "・准看" is always the last suffix.
            If 2 = fc.ToInt(i同一建物居住減算) Then
                サービス名称 = サービス名称 & "Ⅱ"
            Else
                サービス名称 = サービス名称 & "Ⅰ"
            End If
            If (iIs准看護師) Then
                サービス名称 = サービス名称 & "・准看"
            End If

        ElseIf "" = iShikaku Then
            ' This check comes after the numeric checks, so it only fires when none of 1 to 6
            ' matched.
            oMsg = "資格者区分を選択してください"
            Exit Sub
        End If

        ' Rows are fetched for iStartDateTime. A row's code is its first four characters and its
        ' name runs from character 12 to the end, so the whole built name must equal that tail
        ' exactly.
        Dim s As String() = Get介護保険マスタ(iStartDateTime, "31")
        ' Rows are scanned in order and the first exact match wins, so a duplicated name in the
        ' master returns the earlier row's code.
        For Else_If = 0 To s.Length - 1
            Dim 行 As String = s(Else_If)
            If サービス名称 = Mid(行, 12) Then
                oCode = Mid(行, 1, 4)
                oMeisyo = サービス名称
                Exit Sub
            End If
        Next

        ' Reached only when no row's name matched. oCode and oMeisyo stay empty.
        oMsg = "サービスコード取得不可"
    End Sub


    ''' <summary>
    ''' Reads the kind "31" rows for a fixed far-future date and stores three codes into
    ''' c月間スケジュール31_療養指導. These are the first row containing "加算" and the two rows after it, in that
    ''' order, so the master needs at least three rows from that point.
    ''' </summary>
    Public Sub InitServiceCodeTable_31()

        Dim s As String() = Get介護保険マスタ(#12/31/2099#, "31")
        Dim i As Integer
        For i = 0 To s.Length - 1
            Dim s2 = s(i)

            If 0 < InStr(s2, "加算") Then

                Exit For
            End If
        Next
        ' i still points at the first "加算" row, because Exit For leaves the loop variable where it
        ' stopped.
        c月間スケジュール31_療養指導.Code特別地域加算 = Mid(s(i + 0), 1, 4)
        i = i + 1

        c月間スケジュール31_療養指導.Code中山間地域事業所加算 = Mid(s(i + 0), 1, 4)
        i = i + 1
        c月間スケジュール31_療養指導.Code中山間地域利用者加算 = Mid(s(i + 0), 1, 4)
        i = i + 1

    End Sub


    ''' <summary>
    ''' Same construction as Get_31_ServiceCode, for kind "34" with "予防" base names. The doctor base
    ''' here is 予防医師居宅療養, worded differently from kind 31, so each branch has to match its own
    ''' master.
    ''' </summary>
    Public Sub Get_34_ServiceCode(iShikaku As String, iSidoHi As String, iIsYakugakutekiSido As Boolean, iIsCancer As Boolean,
       i医療機関または薬局の薬剤師 As String,
       iIs准看護師 As Boolean, i同一建物居住減算 As String,
       iStartDateTime As Date, iEndDateTime As Date, ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String)

        oMeisyo = ""
        oCode = ""
        oMsg = ""

        Dim サービス名称 = ""
        If 1 = fc.ToInt(iShikaku) Then
            サービス名称 = "予防医師居宅療養"
            If 1 = fc.ToInt(iSidoHi) Then
                サービス名称 = サービス名称 & "Ⅰ"
            ElseIf 2 = fc.ToInt(iSidoHi) Then
                サービス名称 = サービス名称 & "Ⅱ"
            Else
                oMsg = "指導費の（Ⅰ）か（Ⅱ）を選択してください"
                Exit Sub
            End If
            Select Case fc.ToInt(i同一建物居住減算)
                Case 3
                    サービス名称 = サービス名称 & "３"
                Case 2
                    サービス名称 = サービス名称 & "２"
                Case Else
                    サービス名称 = サービス名称 & "１"
            End Select
        ElseIf 2 = fc.ToInt(iShikaku) Then
            サービス名称 = "予防歯科医師居宅療養"
            Select Case fc.ToInt(i同一建物居住減算)
                Case 3
                    サービス名称 = サービス名称 & "Ⅲ"
                Case 2
                    サービス名称 = サービス名称 & "Ⅱ"
                Case Else
                    サービス名称 = サービス名称 & "Ⅰ"
            End Select

        ElseIf 3 = fc.ToInt(iShikaku) Then
            サービス名称 = "予防薬剤師居宅療養"

            If 1 = fc.ToInt(i医療機関または薬局の薬剤師) Then
                サービス名称 = サービス名称 & "Ⅰ"
                Select Case fc.ToInt(i同一建物居住減算)
                    Case 3
                        サービス名称 = サービス名称 & "３"
                    Case 2
                        サービス名称 = サービス名称 & "２"
                    Case Else
                        サービス名称 = サービス名称 & "１"
                End Select
            ElseIf 2 = fc.ToInt(i医療機関または薬局の薬剤師) Then
                サービス名称 = サービス名称 & "Ⅱ"
                Select Case fc.ToInt(i同一建物居住減算)
                    Case 3
                        If iIsCancer Then
                            サービス名称 = サービス名称 & "６"
                        Else
                            サービス名称 = サービス名称 & "５"
                        End If
                    Case 2
                        If iIsCancer Then
                            サービス名称 = サービス名称 & "４"
                        Else
                            サービス名称 = サービス名称 & "３"
                        End If

                    Case Else
                        If iIsCancer Then
                            サービス名称 = サービス名称 & "２"
                        Else
                            サービス名称 = サービス名称 & "１"
                        End If
                End Select
            Else
                oMsg = "医療機関か薬局を選択してください"
                Exit Sub
            End If
            If iIsYakugakutekiSido Then
                サービス名称 = サービス名称 & "・特薬"
            End If

        ElseIf 4 = fc.ToInt(iShikaku) Then
            サービス名称 = "予防管理栄養士居宅療養"
            Select Case fc.ToInt(i同一建物居住減算)
                Case 3
                    サービス名称 = サービス名称 & "Ⅲ"
                Case 2
                    サービス名称 = サービス名称 & "Ⅱ"
                Case Else
                    サービス名称 = サービス名称 & "Ⅰ"
            End Select

        ElseIf 5 = fc.ToInt(iShikaku) Then
            サービス名称 = "予防歯科衛生士等居宅療養"
            Select Case fc.ToInt(i同一建物居住減算)
                Case 3
                    サービス名称 = サービス名称 & "Ⅲ"
                Case 2
                    サービス名称 = サービス名称 & "Ⅱ"
                Case Else
                    サービス名称 = サービス名称 & "Ⅰ"
            End Select

        ElseIf 6 = fc.ToInt(iShikaku) Then
            サービス名称 = "予防看護職員居宅療養"
            If 2 = fc.ToInt(i同一建物居住減算) Then
                サービス名称 = サービス名称 & "Ⅱ"
            Else
                サービス名称 = サービス名称 & "Ⅰ"
            End If
            If (iIs准看護師) Then
                サービス名称 = サービス名称 & "・准看"
            End If

        ElseIf "" = iShikaku Then
            oMsg = "資格者区分を選択してください"
            Exit Sub
        End If

        Dim s As String() = Get介護保険マスタ(iStartDateTime, "34")
        For Else_If = 0 To s.Length - 1
            Dim 行 As String = s(Else_If)
            If サービス名称 = Mid(行, 12) Then
                oCode = Mid(行, 1, 4)
                oMeisyo = サービス名称
                Exit Sub
            End If
        Next

        oMsg = "サービスコード取得不可"
    End Sub

    ''' <summary>
    ''' Kind "34" loads no 加算 codes here.
    ''' </summary>
    Public Sub InitServiceCodeTable_34()

    End Sub

    Public Sub Get_38_ServiceCode(iDate As Date, iGenzanKubun As String, iYokaigodo As String, iYakanKubun As String,
         ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String, jjV2_短期認知共同_施設区分 As String)

        oMeisyo = ""
        oCode = ""
        oMsg = ""

        ' Names start with 短期共同生活介護 and gain, in order: Ⅰ/Ⅱ from the facility class, a care-level
        ' digit, an optional "・夜減", and an optional "・超" or "・欠".
        Dim サービス名称 = "短期共同生活介護"
        ' The facility class must convert to 1 or 2. The message echoes the raw value so the
        ' caller can show what was passed.
        If 1 = fc.ToInt(jjV2_短期認知共同_施設区分) Then
            サービス名称 = サービス名称 & "Ⅰ"
        ElseIf 2 = fc.ToInt(jjV2_短期認知共同_施設区分) Then
            サービス名称 = サービス名称 & "Ⅱ"
        Else
            oMsg = "施設区分が不正(" & jjV2_短期認知共同_施設区分 & ")"
            Exit Sub
        End If

        ' iYokaigodo must be one of the exact strings 要介護１ to 要介護５, with full-width digits.
        ' Anything else stops with a message.
        Select Case iYokaigodo
            Case "要介護１"
                サービス名称 = サービス名称 & "１"
            Case "要介護２"
                サービス名称 = サービス名称 & "２"
            Case "要介護３"
                サービス名称 = サービス名称 & "３"
            Case "要介護４"
                サービス名称 = サービス名称 & "４"
            Case "要介護５"
                サービス名称 = サービス名称 & "５"
            Case Else
                oMsg = "要介護度が不正(" & iYokaigodo & ")"
                Exit Sub
        End Select

        ' Only the first character of iYakanKubun matters. "6" adds the night reduction suffix.
        If "6" = Mid(iYakanKubun, 1, 1) Then
            サービス名称 = サービス名称 & "・夜減"
        Else

        End If
        ' 超 takes priority over 欠 when iGenzanKubun contains both. Example: facility 1, 要介護３, a
        ' night class starting with 6 and a reduction text containing 超 give 短期共同生活介護Ⅰ３・夜減・超.
        If 0 < InStr(iGenzanKubun, "超") Then
            サービス名称 = サービス名称 & "・超"
        ElseIf 0 < InStr(iGenzanKubun, "欠") Then
            サービス名称 = サービス名称 & "・欠"
        Else
        End If


        Dim s As String() = Get介護保険マスタ(iDate, "38")
        For Else_If = 0 To s.Length - 1
            Dim 行 As String = s(Else_If)

            If サービス名称 = Mid(行, 12) Then
                oCode = Mid(行, 1, 4)
                oMeisyo = サービス名称
                Exit Sub
            End If
        Next

        oMsg = "サービスコード取得不可"
    End Sub

    ''' <summary>
    ''' Copies 19 codes by position, starting at the first "加算" row of kind "38". Inserting or
    ''' reordering a master row shifts every later code into the wrong field.
    ''' </summary>
    Public Sub InitServiceCodeTable_38()  '2016/12/23

        Dim s As String() = Get介護保険マスタ(#12/31/2099#, "38")
        Dim i As Integer
        For i = 0 To s.Length - 1
            Dim s2 = s(i)

            If 0 < InStr(s2, "加算") Then
                Exit For
            End If
        Next


        c月間スケジュール38_GH短期.Code夜間支援体制加算Ⅰ = Mid(s(i), 1, 4)
        i = i + 1
        c月間スケジュール38_GH短期.Code夜間支援体制加算Ⅱ = Mid(s(i), 1, 4)
        i = i + 1
        c月間スケジュール38_GH短期.Code認知症緊急対応加算 = Mid(s(i), 1, 4)
        i = i + 1
        c月間スケジュール38_GH短期.Code若年性認知症利用者受入加算 = Mid(s(i), 1, 4)
        i = i + 1
        c月間スケジュール38_GH短期.Code医療連携体制加算Ⅰ = Mid(s(i), 1, 4)
        i = i + 1
        c月間スケジュール38_GH短期.Code医療連携体制加算Ⅱ = Mid(s(i), 1, 4)
        i = i + 1
        c月間スケジュール38_GH短期.Code医療連携体制加算Ⅲ = Mid(s(i), 1, 4)
        i = i + 1
        c月間スケジュール38_GH短期.Code生活機能向上連携加算 = Mid(s(i), 1, 4)
        i = i + 1
        c月間スケジュール38_GH短期.Codeサービス提供体制加算Ⅰイ = Mid(s(i), 1, 4)
        i = i + 1
        c月間スケジュール38_GH短期.Codeサービス提供体制加算Ⅰロ = Mid(s(i), 1, 4)
        i = i + 1
        c月間スケジュール38_GH短期.Codeサービス提供体制加算Ⅱ = Mid(s(i), 1, 4)
        i = i + 1
        c月間スケジュール38_GH短期.Codeサービス提供体制加算Ⅲ = Mid(s(i), 1, 4)
        i = i + 1
        c月間スケジュール38_GH短期.Code処遇改善加算Ⅰ = Mid(s(i), 1, 4)
        i = i + 1
        c月間スケジュール38_GH短期.Code処遇改善加算Ⅱ = Mid(s(i), 1, 4)
        i = i + 1
        c月間スケジュール38_GH短期.Code処遇改善加算Ⅲ = Mid(s(i), 1, 4)
        i = i + 1
        c月間スケジュール38_GH短期.Code処遇改善加算Ⅳ = Mid(s(i), 1, 4)
        i = i + 1
        c月間スケジュール38_GH短期.Code処遇改善加算Ⅴ = Mid(s(i), 1, 4)
        i = i + 1
        c月間スケジュール38_GH短期.Code特定処遇改善加算Ⅰ = Mid(s(i), 1, 4)
        i = i + 1
        c月間スケジュール38_GH短期.Code特定処遇改善加算Ⅱ = Mid(s(i), 1, 4)
        i = i + 1

    End Sub

    ''' <summary>
    ''' Kind "39" counterpart of Get_38_ServiceCode. The base is 予短期共同生活介護, and the night suffix is
    ''' "・夜" without 減.
    ''' </summary>
    Public Sub Get_39_ServiceCode(iDate As Date, iGenzanKubun As String, iYokaigodo As String, iYakanKubun As String,
         ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String, jjV2_介護予防短期認知共同_施設区分 As String)

        oMeisyo = ""
        oCode = ""
        oMsg = ""

        Dim サービス名称 = "予短期共同生活介護"
        If 1 = fc.ToInt(jjV2_介護予防短期認知共同_施設区分) Then
            サービス名称 = サービス名称 & "Ⅰ"
        ElseIf 2 = fc.ToInt(jjV2_介護予防短期認知共同_施設区分) Then
            サービス名称 = サービス名称 & "Ⅱ"
        Else
            oMsg = "施設区分が不正(" & jjV2_介護予防短期認知共同_施設区分 & ")"
            Exit Sub
        End If


        ' Only 要支援２ is accepted, and it yields the digit ２. The error message still says 要介護度.
        Select Case iYokaigodo
            Case "要支援２"
                サービス名称 = サービス名称 & "２"
            Case Else
                oMsg = "要介護度が不正(" & iYokaigodo & ")"
                Exit Sub
        End Select


        If "6" = Mid(iYakanKubun, 1, 1) Then
            サービス名称 = サービス名称 & "・夜"
        Else

        End If
        If 0 < InStr(iGenzanKubun, "超") Then
            サービス名称 = サービス名称 & "・超"
        ElseIf 0 < InStr(iGenzanKubun, "欠") Then
            サービス名称 = サービス名称 & "・欠"
        Else
        End If


        Dim s As String() = Get介護保険マスタ(iDate, "39")
        For Else_If = 0 To s.Length - 1
            Dim 行 As String = s(Else_If)

            If サービス名称 = Mid(行, 12) Then
                oCode = Mid(行, 1, 4)
                oMeisyo = サービス名称
                Exit Sub
            End If
        Next

        oMsg = "サービスコード取得不可"
    End Sub

    Public Sub InitServiceCodeTable_39()

        '2016/04/01～現在

    End Sub


    ''' <summary>
    ''' This method has no oMsg output, so on a missing match the caller sees only an empty oMeisyo
    ''' and oCode.
    ''' </summary>
    Public Sub Get_43_ServiceCode(iDate As Date, iSienHiKubun As String,
     iYokaigodo As String, iGenzanKubun As String,
     iTyusankanJigyosyo As String, iTyusankanRiyosya As String, iSyutyuGenzan As String,
     ByRef oMeisyo As String, ByRef oCode As String, jjV2_詳細_サービス計画_特別地域 As String)

        oMeisyo = ""
        oCode = ""

        Dim サービス名称 = "居宅支援"
        ' Values of 1 or less give Ⅰ, 2 and 3 give Ⅱ and Ⅲ, and larger values add no numeral.
        If fc.ToInt(iSienHiKubun) <= 1 Then
            サービス名称 = サービス名称 & "Ⅰ"
        ElseIf 2 = fc.ToInt(iSienHiKubun) Then
            サービス名称 = サービス名称 & "Ⅱ"
        ElseIf 3 = fc.ToInt(iSienHiKubun) Then
            サービス名称 = サービス名称 & "Ⅲ"
        End If

        ' 要介護１–２ map to １ and 要介護３–５ map to ２. Any other level adds no digit.
        Select Case iYokaigodo
            Case "要介護１", "要介護２"
                サービス名称 = サービス名称 & "１"
            Case "要介護３", "要介護４", "要介護５"
                サービス名称 = サービス名称 & "２"
            Case Else

        End Select
        ' Suffixes are appended in the fixed order ・運, ・地, ・小, ・山, ・集, each only for the value 2,
        ' and the master name must list them in the same order. Example: support class 2, 要介護４,
        ' reduction 2 and special area 2 give 居宅支援Ⅱ２・運・地.
        If 2 = fc.ToInt(iGenzanKubun) Then
            サービス名称 = サービス名称 & "・運"
        End If
        Select Case fc.ToInt(jjV2_詳細_サービス計画_特別地域)
            Case 2
                サービス名称 = サービス名称 & "・地"
            Case Else

        End Select
        If 2 = fc.ToInt(iTyusankanJigyosyo) Then
            サービス名称 = サービス名称 & "・小"
        End If
        If 2 = fc.ToInt(iTyusankanRiyosya) Then
            サービス名称 = サービス名称 & "・山"
        End If
        If 2 = fc.ToInt(iSyutyuGenzan) Then
            サービス名称 = サービス名称 & "・集"
        End If


        Dim s As String() = Get介護保険マスタ(iDate, "43")
        For Else_If = 0 To s.Length - 1
            Dim 行 As String = s(Else_If)

            If サービス名称 = Mid(行, 12) Then
                oCode = Mid(行, 1, 4)
                oMeisyo = サービス名称
                Exit For
            End If
        Next

    End Sub


    '2018/03/20
    Public Sub InitServiceCodeTable_43()
        ' Uses Date.MinValue instead of the far-future date the other tables use. Sixteen codes
        ' are then copied by position from the first "加算" row into cデータ_様式第七.
        Dim s As String() = Get介護保険マスタ(Date.MinValue, "43")
        Dim i As Integer
        For i = 0 To s.Length - 1
            Dim s2 = s(i)

            If 0 < InStr(s2, "加算") Then
                Exit For
            End If
        Next

        cデータ_様式第七.Code初回加算 = Mid(s(i), 1, 4)
        i = i + 1
        cデータ_様式第七.Code特定事業所加算Ⅰ = Mid(s(i), 1, 4)
        i = i + 1
        cデータ_様式第七.Code特定事業所加算Ⅱ = Mid(s(i), 1, 4)
        i = i + 1
        cデータ_様式第七.Code特定事業所加算Ⅲ = Mid(s(i), 1, 4)
        i = i + 1
        cデータ_様式第七.Code特定事業所加算Ⅳ = Mid(s(i), 1, 4)
        i = i + 1
        cデータ_様式第七.Code入院時連携加算Ⅰ = Mid(s(i), 1, 4)
        i = i + 1
        cデータ_様式第七.Code入院時連携加算Ⅱ = Mid(s(i), 1, 4)
        i = i + 1


        cデータ_様式第七.Code退院退所加算Ⅰ１ = Mid(s(i), 1, 4)
        i = i + 1
        cデータ_様式第七.Code退院退所加算Ⅰ２ = Mid(s(i), 1, 4)
        i = i + 1
        cデータ_様式第七.Code退院退所加算Ⅱ１ = Mid(s(i), 1, 4)
        i = i + 1
        cデータ_様式第七.Code退院退所加算Ⅱ２ = Mid(s(i), 1, 4)
        i = i + 1
        cデータ_様式第七.Code退院退所加算Ⅲ = Mid(s(i), 1, 4)
        i = i + 1

        cデータ_様式第七.Code小規模多機能連携加算 = Mid(s(i), 1, 4)
        i = i + 1
        cデータ_様式第七.Code看護小規模連携加算 = Mid(s(i), 1, 4)
        i = i + 1
        cデータ_様式第七.Code緊急時カンファレンス加算 = Mid(s(i), 1, 4)
        i = i + 1
        cデータ_様式第七.Codeターミナルケア加算 = Mid(s(i), 1, 4)
        i = i + 1

    End Sub

    ''' <summary>
    ''' The name is fixed, so the only thing that varies is which master rows iDate selects. No
    ''' message is produced on a miss.
    ''' </summary>
    Public Sub Get_46_ServiceCode(iDate As Date, ByRef oMeisyo As String, ByRef oCode As String)
        oMeisyo = ""
        oCode = ""
        Dim サービス名称 = "介護予防支援"
        Dim s As String() = Get介護保険マスタ(iDate, "46")
        For Else_If = 0 To s.Length - 1
            Dim 行 As String = s(Else_If)

            If サービス名称 = Mid(行, 12) Then
                oCode = Mid(行, 1, 4)
                oMeisyo = サービス名称
                Exit For
            End If
        Next

    End Sub


    Public Sub InitServiceCodeTable_46()

        '2016/04/01～現在

    End Sub

    ''' <summary>
    ''' Kind "AF" rows are comma-separated rather than fixed-position. The first field of the first
    ''' row is the code and the third field is the name.
    ''' </summary>
    Public Sub Get_AF_ServiceCode(iDate As Date, ByRef oMeisyo As String, ByRef oCode As String)

        Dim s As String()
        s = Get介護保険マスタ(iDate, "AF")
        ' Only the first row is used, so the master must return at least one row for iDate.
        Dim au As String = s(0)
        Dim cols = Split(au, ",")
        ' ReDim Preserve to upper bound 2 leaves exactly three elements. It pads with Nothing when
        ' the row has fewer fields and drops any beyond the third, so cols(2) can always be
        ' indexed.
        ReDim Preserve cols(2)


        oCode = cols(0)
        oMeisyo = cols(2)

    End Sub
    ''' <summary>
    ''' Reads suffixes back out of a kind-61 service name and reports each found one as "2.あり",
    ''' leaving "1.なし" otherwise. For any other service kind, all three outputs keep their defaults.
    ''' </summary>
    Private Sub s_Get_61_プロパティ(iサービス種類 As Integer, iサービス名称 As String,
     ByRef oサービス提供責任者２級減算 As String, ByRef o同一建物居住減算 As String, ByRef o日割 As String)
        oサービス提供責任者２級減算 = "1.なし"
        o同一建物居住減算 = "1.なし"
        o日割 = "1.なし"

        Select Case iサービス種類
            Case 61
                If 0 < InStr(iサービス名称, "・２級") Then oサービス提供責任者２級減算 = "2.あり"
                If 0 < InStr(iサービス名称, "・同") Then o同一建物居住減算 = "2.あり"
                If 0 < InStr(iサービス名称, "・日割") Then o日割 = "2.あり"
            Case Else

        End Select
    End Sub

    Public Sub Get_61_ServiceCode(iHomonKaigoHi As String, iHiwariNissu As Integer, iサービス提供責任者減算 As String,
                                  iStartTime As Date,
                                    iEndTime As Date, ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String)
        oMsg = ""
        oMeisyo = ""
        oCode = ""

        ' The numeral is the second character of iHomonKaigoHi, so that argument's first character
        ' is ignored. Example: a value whose second character is Ⅱ gives 予防訪問介護Ⅱ.
        Dim サービス名称 = "予防訪問介護"
        サービス名称 &= Mid(iHomonKaigoHi, 2, 1)
        ' The reduction text comes from Get訪問介護_サービス提供責任者減算_文字列 for iStartTime, so its wording can
        ' depend on the date. It is placed before "・日割".
        If 2 = fc.ToInt(iサービス提供責任者減算) Then
            サービス名称 &= "・" & Get訪問介護_サービス提供責任者減算_文字列(iStartTime)
        End If
        ' Any day count that mAdo.isNullInt does not treat as null adds the suffix. The count
        ' itself never appears in the name.
        If Not mAdo.isNullInt(iHiwariNissu) Then
            サービス名称 = サービス名称 & "・日割"
        End If

        Dim s As String() = Get介護保険マスタ(iStartTime, "61")
        For Else_If = 0 To s.Length - 1
            Dim 行 As String = s(Else_If)
            If サービス名称 = Mid(行, 12) Then
                oCode = Mid(行, 1, 4)
                oMeisyo = サービス名称
                Exit Sub
            End If
        Next

        oMsg = "サービスコード取得不可"
    End Sub

    ''' <param name="iHiwariNissu">日割り日数</param>
    Public Sub Get_A1_ServiceCode(iHomonKaigoHi As String, iHiwariNissu As Integer, iサービス提供責任者減算 As String, is同一建物居住減算 As Boolean,
      iStartTime As Date, iEndTime As Date, ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String)

        oMsg = ""
        oMeisyo = ""
        oCode = ""

        Dim サービス名称 = "訪問型サービス"


        ' A second character of 短 replaces the whole base with 訪問型短時間サービス rather than appending a
        ' numeral.
        If "短" <> Mid(iHomonKaigoHi, 2, 1) Then
            サービス名称 &= Mid(iHomonKaigoHi, 2, 1)
        Else
            サービス名称 = "訪問型短時間サービス"
        End If


        ' "日割" is added, with no separator, only when the second character is Ⅰ, Ⅱ or Ⅲ. For any
        ' other character, including 短, the GoTo jumps to EXIT_JIKKO and the day count is ignored.
        If Not mAdo.isNullInt(iHiwariNissu) Then

            If "Ⅰ" = Mid(iHomonKaigoHi, 2, 1) OrElse "Ⅱ" = Mid(iHomonKaigoHi, 2, 1) Then
            ElseIf "Ⅲ" = Mid(iHomonKaigoHi, 2, 1) Then
            Else
                GoTo EXIT_JIKKO
            End If
            サービス名称 &= "日割"
        End If
EXIT_JIKKO:

        ' Suffix order is 日割, then ・初任, then ・同一. Example: Ⅲ with a day count, reduction 2 and
        ' same-building set give 訪問型サービスⅢ日割・初任・同一.
        If 2 = fc.ToInt(iサービス提供責任者減算) Then
            サービス名称 &= "・初任"
        End If
        If (is同一建物居住減算) Then
            サービス名称 &= "・同一"
        End If

        Dim s As String() = Get介護保険マスタ(iStartTime, "A1")
        For Else_If = 0 To s.Length - 1
            Dim 行 As String = s(Else_If)
            If サービス名称 = Mid(行, 12) Then
                oCode = Mid(行, 1, 4)
                oMeisyo = サービス名称
                Exit Sub
            End If
        Next
        ' Reached only when no "A1" row for iStartTime carries the built name.
        oMsg = "サービスコード取得不可"
    End Sub


End Module
