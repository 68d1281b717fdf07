' Builds the service-name text for visiting nursing (kinds 13 and 63) and visiting rehabilitation
' (kinds 14 and 64) from the visit conditions, then finds that name in the rows returned by
' Get介護保険マスタ. Matching compares the text from the twelfth character on, and the code is the row's
' first four characters. Each lookup starts by clearing its outputs; when it fails it leaves
' oMeisyo and oCode empty and puts the reason in oMsg. The Init routines fill the fixed add-on and
' deduction code fields on c月間スケジュール13_訪問看護 and c月間スケジュール14_訪問リハ, either from the order of the
' master rows or from literals. The remaining helpers parse a service name back into a time band,
' a same-building flag, or the kind-15 care level and hour range.
Partial Module Ver4対応_サービスコード
    ''' <summary>
    ''' Composes the name from facility class, qualifier, duration, time band and multi-staff
    ''' options, in the order the master names use. For example, class 1, qualifier "00", a duration
    ''' value of 45, night band, no emergency flag and one staff give "訪看Ⅰ３・夜".
    ''' </summary>
    Public Sub Get_13_ServiceCode(ByVal iSikakusya As String,
                    ByVal iStartTime As DateTime, ByVal iEndTime As DateTime,
                    ByVal iIsKinkyuKasan As Boolean, ByVal i時間帯区分 As en.訪問看護_時間帯区分,
                    ByVal iIs2staffs As Boolean, ByVal iIs2staff_30min As Boolean, ByVal i複数名訪問 As String,
                    ByVal iIs90分以上のサービス As Boolean, ByVal iIs一日で２回超 As Boolean,
                    ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String,
                    ByVal jjV2_詳細_訪問看護_施設区分 As String)
        oMeisyo = ""
        oCode = ""
        oMsg = ""
        ' Only facility classes 1 and 2 pass; anything else, including an empty value, stops with
        ' a message.
        Select Case fc.ToInt(jjV2_詳細_訪問看護_施設区分, False)
            Case 1, 2
            Case Else
                oMsg = "事業所情報の施設区分が未設定です"
                Exit Sub
        End Select
        ' Only the first two characters of the qualifier are validated here.
        Select Case Mid(iSikakusya, 1, 2)
            Case "00", "01", "02"
            Case Else
                oMsg = "資格者区分を選択してください"
                Exit Sub
        End Select
        ' Qualifier "02" is accepted only for facility class 1.
        If fc.ToInt(jjV2_詳細_訪問看護_施設区分, False) <> 1 AndAlso Mid(iSikakusya, 1, 2) = "02" Then
            oMsg = "指定訪問看護ステーションのみ、資格者区分の「02.理学／作業療法士」を選択できます"
            Exit Sub
        End If

        Dim n時間区分数 As Integer
        Dim s訪看名 As String
        Dim s時間区分 As String
        Dim s長 As String = ""

        s訪看名 = "訪看"
        Select Case fc.ToInt(jjV2_詳細_訪問看護_施設区分, False)
            Case 1
                s訪看名 = s訪看名 & "Ⅰ"
            Case 2
                s訪看名 = s訪看名 & "Ⅱ"
        End Select

        s時間区分 = ""
        ' When the emergency add-on flag is set, no night or late-night suffix is added.
        If iIsKinkyuKasan = False Then
            Select Case i時間帯区分
                Case en.訪問看護_時間帯区分.夜間早朝
                    s時間区分 = "・夜"
                Case en.訪問看護_時間帯区分.深夜
                    s時間区分 = "・深"
            End Select
        End If

        s長 = ""
        ' The value is compared against minute thresholds below (20, 30, 60, 90).
        n時間区分数 = Get時間分数_未満か以上(13, iStartTime, iEndTime)
        ' Here the whole qualifier string is converted, not just its first two characters. For
        ' class 1 with value 2, the name gets "５" and skips the duration digits, the "・准" mark and
        ' "・長".
        If fc.ToInt(jjV2_詳細_訪問看護_施設区分, False) = 1 AndAlso fc.ToInt(iSikakusya, False) = 2 Then
            s訪看名 = s訪看名 & "５"
            If iIs一日で２回超 Then
                s訪看名 = s訪看名 & "・２超"
            End If

        Else
            ' The duration digit is chosen by threshold. Below 20 gives "１", below 30 "２", below
            ' 60 "３", and below 90 "４". A value of 90 or more also gives "４" when the 90-minute
            ' flag is set; without the flag it is rejected.
            Dim Arrs時間数 As String() = {"１", "２", "３", "４"}
            If n時間区分数 < 20 Then
                s訪看名 = s訪看名 & Arrs時間数(0)
            ElseIf n時間区分数 < 30 Then
                s訪看名 = s訪看名 & Arrs時間数(1)
            ElseIf n時間区分数 < 60 Then
                s訪看名 = s訪看名 & Arrs時間数(2)
            ElseIf n時間区分数 < 90 OrElse iIs90分以上のサービス = True Then
                s訪看名 = s訪看名 & Arrs時間数(3)
            Else
                oMsg = "指定可能な時間数は９０分未満です"
                Exit Sub
            End If
            If fc.ToInt(iSikakusya, False) = 1 Then
                s訪看名 = s訪看名 & "・准"
            End If
            ' "・長" is held back and appended last, after the time-band and multi-staff suffixes.
            If iIs90分以上のサービス = True AndAlso n時間区分数 >= 90 Then
                s長 = "・長"
            End If
        End If
        s訪看名 = s訪看名 & s時間区分
        ' When i複数名訪問 is 3 or less, "・複１" is added; otherwise "・複２". The last digit is "１" for 30
        ' or less. Above 30 it is "２", unless iIs2staff_30min is set (first branch) or i複数名訪問 is 4
        ' (second branch), which give "１".
        If iIs2staffs = True Then
            If fc.ToInt(i複数名訪問, False) <= 3 Then
                s訪看名 = s訪看名 & "・複１"
                If n時間区分数 <= 30 Then
                    s訪看名 = s訪看名 & "１"
                Else
                    If iIs2staff_30min Then
                        s訪看名 = s訪看名 & "１"
                    Else
                        s訪看名 = s訪看名 & "２"
                    End If
                End If
            Else
                s訪看名 = s訪看名 & "・複２" ' ２人目のステーション
                If n時間区分数 <= 30 Then
                    s訪看名 = s訪看名 & "１"
                Else
                    If fc.ToInt(i複数名訪問, False) = 4 Then
                        s訪看名 = s訪看名 & "１"
                    Else
                        s訪看名 = s訪看名 & "２"
                    End If
                End If
            End If
        End If
        s訪看名 = s訪看名 & s長

        Dim AllCode() As String
        ' Rows are fetched for the visit's start date.
        AllCode = Get介護保険マスタ(iStartTime, "13")

        Dim s行 As String
        For Each s行 In AllCode
            ' The match must be exact, and the first matching row wins.
            If s訪看名 = Mid(s行, 12) Then
                oCode = Mid(s行, 1, 4)
                oMeisyo = s訪看名
                Exit Sub
            End If
        Next
        ' Reached only when no row's name equals the composed name.
        oMsg = "サービスコード取得不可"

    End Sub
    ''' <summary>
    ''' The name decides first: "夜" is checked before "深", and a non-empty name with neither gives
    ''' なし. Only an empty name falls back to the start time.
    ''' </summary>
    Public Function get訪問看護時間帯区分(ByVal iサービス名 As String, ByVal iサービス開始時刻 As Date) As en.訪問看護_時間帯区分
        If InStr(iサービス名, "夜") > 0 Then
            Return en.訪問看護_時間帯区分.夜間早朝
        ElseIf InStr(iサービス名, "深") > 0 Then
            Return en.訪問看護_時間帯区分.深夜
        ElseIf iサービス名 <> "" Then
            Return en.訪問看護_時間帯区分.なし
        Else
            Return get訪問看護時間帯区分(fc.d日付関係.時間HM(iサービス開始時刻, False))
        End If



    End Function
    ''' <summary>
    ''' Uses plain string comparison on "HH:MM", so it needs zero-padded two-digit hours. "07:30"
    ''' gives 夜間早朝, "23:10" gives 深夜, and "08:00" gives なし.
    ''' </summary>
    Public Function get訪問看護時間帯区分(ByVal iサービス開始時刻 As String) As en.訪問看護_時間帯区分
        Dim s時刻 As String = iサービス開始時刻
        If (s時刻 >= "18:00" AndAlso s時刻 < "22:00") OrElse (s時刻 >= "06:00" AndAlso s時刻 < "08:00") Then
            Return en.訪問看護_時間帯区分.夜間早朝
        End If
        If (s時刻 >= "22:00" AndAlso s時刻 < "24:00") OrElse (s時刻 >= "00:00" AndAlso s時刻 < "06:00") Then
            Return en.訪問看護_時間帯区分.深夜
        End If
        Return en.訪問看護_時間帯区分.なし
    End Function

    ''' <summary>
    ''' Fills the nursing add-on codes by position. It finds the first row containing "減算", then
    ''' assigns each following row in a fixed order. It requires that such a row exists and that
    ''' enough rows follow it.
    ''' </summary>
    Public Sub InitServiceCodeTable_13()
        Dim Code() As String
        Code = Get介護保険マスタ(Date.MinValue, "13")
        Dim j As Integer
        For j = 0 To Code.Length - 1
            If InStr(Code(j), "減算") > 0 Then
                Exit For
            End If
        Next

        ' Each field takes the first four characters of its row, the same code layout the lookups
        ' use.
        c月間スケジュール13_訪問看護.Code同一建物減算１ = Mid(Code(j + 0), 1, 4)
        j = j + 1
        c月間スケジュール13_訪問看護.Code同一建物減算２ = Mid(Code(j + 0), 1, 4)
        j = j + 1
        c月間スケジュール13_訪問看護.Code特別地域加算１ = Mid(Code(j), 1, 4)
        j = j + 1
        c月間スケジュール13_訪問看護.Code特別地域加算２ = Mid(Code(j), 1, 4)
        j = j + 1
        c月間スケジュール13_訪問看護.Code中山間地域事業所加算１ = Mid(Code(j), 1, 4)
        j = j + 1
        c月間スケジュール13_訪問看護.Code中山間地域事業所加算２ = Mid(Code(j), 1, 4)
        j = j + 1
        c月間スケジュール13_訪問看護.Code中山間地域利用者加算１ = Mid(Code(j), 1, 4)
        j = j + 1
        c月間スケジュール13_訪問看護.Code中山間地域利用者加算２ = Mid(Code(j), 1, 4)
        j = j + 1
        c月間スケジュール13_訪問看護.Code緊急時訪問看護加算１ = Mid(Code(j), 1, 4)
        j = j + 1
        c月間スケジュール13_訪問看護.Code緊急時訪問看護加算２ = Mid(Code(j), 1, 4)
        j = j + 1
        c月間スケジュール13_訪問看護.Code特別管理加算Ⅰ = Mid(Code(j), 1, 4)
        j = j + 1
        c月間スケジュール13_訪問看護.Code特別管理加算Ⅱ = Mid(Code(j), 1, 4)
        j = j + 1
        c月間スケジュール13_訪問看護.Codeターミナルケア加算 = Mid(Code(j), 1, 4)
        j = j + 1
        c月間スケジュール13_訪問看護.Code特別指示減算 = Mid(Code(j), 1, 4)
        j = j + 1
        c月間スケジュール13_訪問看護.Code初回加算 = Mid(Code(j), 1, 4)
        j = j + 1
        c月間スケジュール13_訪問看護.Code退院時共同指導加算 = Mid(Code(j), 1, 4)
        j = j + 1

        c月間スケジュール13_訪問看護.Code介護連携強化加算 = Mid(Code(j), 1, 4)
        j = j + 1
        c月間スケジュール13_訪問看護.Code看護体制強化加算Ⅰ = Mid(Code(j), 1, 4)
        j = j + 1
        c月間スケジュール13_訪問看護.Code看護体制強化加算Ⅱ = Mid(Code(j), 1, 4)
        j = j + 1

        c月間スケジュール13_訪問看護.Codeサービス提供体制強化加算１ = Mid(Code(j), 1, 4)
        j = j + 1
        c月間スケジュール13_訪問看護.Codeサービス提供体制強化加算２ = Mid(Code(j), 1, 4)
        j = j + 1

        ' The scan resumes at the current position and stops at the next row containing "加算". The
        ' three daily-rate fields take that row and the two after it.
        For j = j To Code.Length - 1
            If InStr(Code(j), "加算") > 0 Then
                Exit For
            End If
        Next

        c月間スケジュール13_訪問看護.Code特別地域加算２日割 = Mid(Code(j), 1, 4)
        j = j + 1
        c月間スケジュール13_訪問看護.Code中山間地域事業所加算２日割 = Mid(Code(j), 1, 4)
        j = j + 1
        c月間スケジュール13_訪問看護.Code中山間地域利用者加算２日割 = Mid(Code(j), 1, 4)
        j = j + 1

    End Sub
    ''' <summary>
    ''' Same rules as Get_13_ServiceCode, but the name starts with "予訪看" and is matched against kind
    ''' 63 master rows.
    ''' </summary>
    Public Sub Get_63_ServiceCode(ByVal iSikakusya As String,
                    ByVal iStartTime As DateTime, ByVal iEndTime As DateTime,
                    ByVal iIsKinkyuKasan As Boolean, ByVal i時間帯区分 As en.訪問看護_時間帯区分,
                    ByVal iIs2staffs As Boolean, ByVal iIs2staff_30min As Boolean, ByVal i複数名訪問 As String,
                    ByVal iIs90分以上のサービス As Boolean, ByVal iIs一日で２回超 As Boolean,
                    ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String,
                    ByVal jjV2_詳細_訪問看護_施設区分 As String)
        oMeisyo = ""
        oCode = ""
        oMsg = ""
        Select Case fc.ToInt(jjV2_詳細_訪問看護_施設区分, False)
            Case 1, 2
            Case Else
                oMsg = "事業所情報の施設区分が未設定です"
                Exit Sub
        End Select
        Select Case Mid(iSikakusya, 1, 2)
            Case "00", "01", "02"
            Case Else
                oMsg = "資格者区分を選択してください"
                Exit Sub
        End Select
        If fc.ToInt(jjV2_詳細_訪問看護_施設区分, False) <> 1 AndAlso Mid(iSikakusya, 1, 2) = "02" Then
            oMsg = "指定訪問看護ステーションのみ、資格者区分の「02.理学／作業療法士」を選択できます"
            Exit Sub
        End If

        Dim n時間区分数 As Integer
        Dim s訪看名 As String
        Dim s時間区分 As String
        Dim s長 As String = ""

        s訪看名 = "予訪看"
        Select Case fc.ToInt(jjV2_詳細_訪問看護_施設区分, False)
            Case 1
                s訪看名 = s訪看名 & "Ⅰ"
            Case 2
                s訪看名 = s訪看名 & "Ⅱ"
        End Select

        s時間区分 = ""
        If iIsKinkyuKasan = False Then
            Select Case i時間帯区分
                Case en.訪問看護_時間帯区分.夜間早朝
                    s時間区分 = "・夜"
                Case en.訪問看護_時間帯区分.深夜
                    s時間区分 = "・深"
            End Select
        End If

        s長 = ""
        ' Kind 63 is passed here, so the duration value comes from the kind-63 rules.
        n時間区分数 = Get時間分数_未満か以上(63, iStartTime, iEndTime)
        If fc.ToInt(jjV2_詳細_訪問看護_施設区分, False) = 1 AndAlso fc.ToInt(iSikakusya, False) = 2 Then
            s訪看名 = s訪看名 & "５"
            If iIs一日で２回超 Then
                s訪看名 = s訪看名 & "・２超"
            End If

        Else
            Dim Arrs時間数 As String() = {"１", "２", "３", "４"}
            If n時間区分数 < 20 Then
                s訪看名 = s訪看名 & Arrs時間数(0)
            ElseIf n時間区分数 < 30 Then
                s訪看名 = s訪看名 & Arrs時間数(1)
            ElseIf n時間区分数 < 60 Then
                s訪看名 = s訪看名 & Arrs時間数(2)
            ElseIf n時間区分数 < 90 OrElse iIs90分以上のサービス = True Then
                s訪看名 = s訪看名 & Arrs時間数(3)
            Else
                oMsg = "指定可能な時間数は９０分未満です"
                Exit Sub
            End If
            If fc.ToInt(iSikakusya, False) = 1 Then
                s訪看名 = s訪看名 & "・准"
            End If
            If iIs90分以上のサービス = True AndAlso n時間区分数 >= 90 Then
                s長 = "・長"
            End If
        End If
        s訪看名 = s訪看名 & s時間区分
        If iIs2staffs = True Then
            If fc.ToInt(i複数名訪問, False) <= 3 Then
                s訪看名 = s訪看名 & "・複１"
                If n時間区分数 <= 30 Then
                    s訪看名 = s訪看名 & "１"
                Else
                    If iIs2staff_30min Then
                        s訪看名 = s訪看名 & "１"
                    Else
                        s訪看名 = s訪看名 & "２"
                    End If
                End If
            Else
                s訪看名 = s訪看名 & "・複２" ' ２人目のステーション
                If n時間区分数 <= 30 Then
                    s訪看名 = s訪看名 & "１"
                Else
                    If fc.ToInt(i複数名訪問, False) = 4 Then
                        s訪看名 = s訪看名 & "１"
                    Else
                        s訪看名 = s訪看名 & "２"
                    End If
                End If
            End If
        End If
        s訪看名 = s訪看名 & s長

        Dim AllCode() As String
        ' The kind-63 master for the start date supplies the candidate rows.
        AllCode = Get介護保険マスタ(iStartTime, "63")

        Dim s行 As String
        For Each s行 In AllCode
            If s訪看名 = Mid(s行, 12) Then
                oCode = Mid(s行, 1, 4)
                oMeisyo = s訪看名
                Exit Sub
            End If
        Next
        oMsg = "サービスコード取得不可"

    End Sub
    ''' <summary>
    ''' Sets a literal code; no master rows are read.
    ''' </summary>
    Public Sub InitServiceCodeTable_63()
        c月間スケジュール13_訪問看護.Code看護体制強化加算 = "4005"
    End Sub
    ''' <summary>
    ''' The default is "1.なし". It becomes "2.あり" only for kinds 14 or 64 whose name contains "・同".
    ''' </summary>
    Private Sub s_Get_14_64_プロパティ(ByVal iサービス種類 As Integer, ByVal iサービス名称 As String, ByRef o同一建物居住減算 As String)
        o同一建物居住減算 = "1.なし"
        If iサービス種類 <> 14 AndAlso iサービス種類 <> 64 Then Exit Sub
        If InStr(iサービス名称, "・同") > 0 Then
            o同一建物居住減算 = "2.あり"
        End If

    End Sub
    ''' <summary>
    ''' A standalone rehabilitation-management add-on short-circuits the normal lookup. Otherwise
    ''' the name is "訪問リハビリ" plus the facility-class digit, with no time factor.
    ''' </summary>
    Public Sub Get_14_ServiceCode(ByVal iStartTime As DateTime, ByVal iEndTime As DateTime, ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String, ByVal jjV2_詳細_訪問リハ_施設区分 As String, ByVal rehabilitationKasan As String)
        oMeisyo = ""
        oCode = ""
        oMsg = ""
        Dim sサービス名 As String
        Dim jjV2_詳細_訪問リハ_施設区分_値 As String

        If IsNothing(rehabilitationKasan) = False Then
            ' A first character of "3" selects the Ⅲ field and "4" the Ⅱ field. Both fields must
            ' already be filled by InitServiceCodeTable_14.
            If rehabilitationKasan.Contains("：単独") Then
                Dim s加算コード As String
                If Mid(rehabilitationKasan, 1, 1) = "3" Then
                    oCode = c月間スケジュール14_訪問リハ.Codeリハビリマネジメント加算Ⅲ
                ElseIf Mid(rehabilitationKasan, 1, 1) = "4" Then
                    oCode = c月間スケジュール14_訪問リハ.Codeリハビリマネジメント加算Ⅱ
                Else
                    oMsg = "加算の区分を選択してください"
                    Exit Sub
                End If

                ' The code is copied to a local because Visual Basic lambdas cannot use ByRef
                ' parameters.
                s加算コード = oCode

                ' First throws if no kind-14 row starts with the add-on code; the display name is
                ' the matched row's text from position 12.
                oMeisyo = Mid(Get介護保険マスタ(iStartTime, "14").Where(Function(s行) Mid(s行, 1, 4) = s加算コード).First(), 12)
                Exit Sub
            End If
        End If

        jjV2_詳細_訪問リハ_施設区分_値 = jjV2_詳細_訪問リハ_施設区分
        ' Facility classes 1 to 3 are accepted, and the message quotes the raw value.
        Select Case fc.ToInt(jjV2_詳細_訪問リハ_施設区分_値, False)
            Case 1, 2, 3
            Case Else
                oMsg = "事業所情報の施設区分が未設定か不正(" & jjV2_詳細_訪問リハ_施設区分_値 & ")"
                Exit Sub
        End Select

        sサービス名 = "訪問リハビリ"
        If fc.ToInt(jjV2_詳細_訪問リハ_施設区分_値, False) = 1 Then
            sサービス名 &= "１"
        ElseIf fc.ToInt(jjV2_詳細_訪問リハ_施設区分_値, False) = 2 Then
            sサービス名 &= "２"
        ElseIf fc.ToInt(jjV2_詳細_訪問リハ_施設区分_値, False) = 3 Then
            sサービス名 &= "３"
        End If

        Dim sRow As String
        Dim i As Integer
        Dim Code() As String
        ' Matching uses the same layout as the nursing lookups: code in characters 1–4, name from
        ' character 12.
        Code = Get介護保険マスタ(iStartTime, "14")
        For i = 0 To Code.Length - 1
            sRow = Code(i)
            If sサービス名 = Mid(sRow, 12) Then
                oCode = Mid(sRow, 1, 4)
                oMeisyo = sサービス名
                Exit Sub
            End If
        Next
        oMsg = "サービスコード取得不可"
    End Sub

    ''' <summary>
    ''' Same positional scheme as InitServiceCodeTable_13. It starts at the first row containing
    ''' "減算" and assigns consecutive rows, so the field order must follow the master row order.
    ''' </summary>
    Public Sub InitServiceCodeTable_14()
        Dim Code() As String
        Code = Get介護保険マスタ(Date.MinValue, "14")
        Dim i As Integer
        For i = 0 To Code.Length - 1
            If InStr(Code(i), "減算") > 0 Then
                Exit For
            End If
        Next

        c月間スケジュール14_訪問リハ.Code同一建物減算１ = Mid(Code(i), 1, 4)
        i = i + 1
        c月間スケジュール14_訪問リハ.Code同一建物減算２ = Mid(Code(i), 1, 4)
        i = i + 1
        c月間スケジュール14_訪問リハ.Code特別地域加算 = Mid(Code(i), 1, 4)
        i = i + 1
        c月間スケジュール14_訪問リハ.Code中山間地域小規模事業所加算 = Mid(Code(i), 1, 4)
        i = i + 1
        c月間スケジュール14_訪問リハ.Code中山間地域利用者加算 = Mid(Code(i), 1, 4)
        i = i + 1
        c月間スケジュール14_訪問リハ.Code短期集中リハ加算 = Mid(Code(i), 1, 4)
        i = i + 1
        c月間スケジュール14_訪問リハ.Codeリハビリマネジメント加算Ⅰ = Mid(Code(i), 1, 4)
        i = i + 1
        c月間スケジュール14_訪問リハ.Codeリハビリマネジメント加算Ⅱ = Mid(Code(i), 1, 4)
        i = i + 1
        c月間スケジュール14_訪問リハ.Codeリハビリマネジメント加算Ⅲ = Mid(Code(i), 1, 4)
        i = i + 1
        c月間スケジュール14_訪問リハ.Codeリハビリマネジメント加算Ⅳ = Mid(Code(i), 1, 4)
        i = i + 1
        c月間スケジュール14_訪問リハ.Code医師が計画作成に関わっていない減算 = Mid(Code(i), 1, 4)
        i = i + 1

        c月間スケジュール14_訪問リハ.Code社会参加支援加算 = Mid(Code(i), 1, 4)
        i = i + 1

        c月間スケジュール14_訪問リハ.Codeサービス提供体制強化加算 = Mid(Code(i), 1, 4)
        i = i + 1

    End Sub
    ''' <summary>
    ''' Mirrors the non-add-on path of Get_14_ServiceCode, using "予防訪問リハ" and kind 64 rows.
    ''' </summary>
    Public Sub Get_64_ServiceCode(ByVal iStartTime As DateTime, ByVal iEndTime As DateTime, ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String, ByVal jjV2_詳細_介護予防訪問リハ_施設区分 As String)
        oMeisyo = ""
        oCode = ""
        oMsg = ""

        Select Case fc.ToInt(jjV2_詳細_介護予防訪問リハ_施設区分, False)
            Case 1, 2, 3
            Case Else
                oMsg = "事業所情報の施設区分が未設定か不正(" & jjV2_詳細_介護予防訪問リハ_施設区分 & ")"
                Exit Sub
        End Select
        Dim sサービス名 As String
        sサービス名 = "予防訪問リハ"
        If fc.ToInt(jjV2_詳細_介護予防訪問リハ_施設区分, False) = 1 Then
            sサービス名 &= "１"
        ElseIf fc.ToInt(jjV2_詳細_介護予防訪問リハ_施設区分, False) = 2 Then
            sサービス名 &= "２"
        ElseIf fc.ToInt(jjV2_詳細_介護予防訪問リハ_施設区分, False) = 3 Then
            sサービス名 &= "３"
        End If

        Dim sRow As String
        Dim i As Integer
        Dim Code() As String
        Code = Get介護保険マスタ(iStartTime, "64")
        For i = 0 To Code.Length - 1
            sRow = Code(i)

            If sサービス名 = Mid(sRow, 12) Then
                oCode = Mid(sRow, 1, 4)
                oMeisyo = sサービス名
                Exit Sub
            End If
        Next
        oMsg = "サービスコード取得不可"
    End Sub
    ''' <summary>
    ''' Literal codes only; these fields do not depend on master data.
    ''' </summary>
    Public Sub InitServiceCodeTable_64()
        c月間スケジュール14_訪問リハ.Code予防_短期集中リハ加算 = "5001"
        c月間スケジュール14_訪問リハ.Codeリハビリマネジメント加算 = "5615"
        c月間スケジュール14_訪問リハ.Code事業所評価加算 = "5005"
    End Sub

    ''' <summary>
    ''' Decodes a kind-15 service name into a care level, a staffing or capacity flag, and an hour
    ''' range. Other kinds return empty strings and zeros.
    ''' </summary>
    Public Sub s_Get_15_プロパティ(ByVal iサービス種類 As Integer, ByVal iサービス名称 As String,
                                   ByRef o要介護度 As String, ByRef o人欠_定超 As String,
                                   ByRef o以上 As Integer, ByRef o未満 As Integer)
        o要介護度 = ""
        o人欠_定超 = ""
        o以上 = 0 : o未満 = 0
        If iサービス種類 <> 15 Then Exit Sub

        Dim n介護度位置 As Integer
        ' Position of the first "・". Zero means the name has none, and the end of the string is
        ' used instead.
        n介護度位置 = InStr(iサービス名称, "・")
        Dim s数字 As String = ""
        ' For names with "療養", the digit is the character before "・" or the last character. "１"
        ' sets o以上 to 93 (3*30+3) and "２" to 96 (3*31+3); o未満 stays 0.
        If InStr(iサービス名称, "療養") > 0 Then
            If n介護度位置 > 0 Then
                s数字 = Mid(iサービス名称, n介護度位置 - 1, 1)
            Else
                s数字 = Mid(iサービス名称, Len(iサービス名称), 1)

            End If
            If s数字 = "１" Then
                o以上 = (3 * 30) + 3
            ElseIf s数字 = "２" Then
                o以上 = (3 * 31) + 3
            End If
            Exit Sub

        End If
        ' The care level is the character just before "・" and the duration digit the one before
        ' it. For text before "・" ending in "３２", this gives "要介護２" with digit "３".
        If n介護度位置 > 0 Then
            o要介護度 = "要介護" & Mid(iサービス名称, n介護度位置 - 1, 1)
            s数字 = Mid(iサービス名称, n介護度位置 - 2, 1)
        Else
            o要介護度 = "要介護" & Mid(iサービス名称, Len(iサービス名称), 1)
            s数字 = Mid(iサービス名称, Len(iサービス名称) - 1, 1)
        End If
        ' "超" is tested before "欠", so a name containing both is marked "定超".
        If InStr(iサービス名称, "超") > 0 Then
            o人欠_定超 = "定超"
        ElseIf InStr(iサービス名称, "欠") > 0 Then
            o人欠_定超 = "人欠"
        End If

        ' "２" with "・時減" must be tested before plain "２"; it gives 2 to 3 instead of 4 to 5.
        If s数字 = "２" AndAlso InStr(iサービス名称, "・時減") > 0 Then
            o以上 = 2
            o未満 = 3
        ElseIf s数字 = "１" Then
            o以上 = 3
            o未満 = 4

        ElseIf s数字 = "２" Then
            o以上 = 4
            o未満 = 5

        ElseIf s数字 = "３" Then
            o以上 = 5
            o未満 = 6

        ElseIf s数字 = "４" Then
            o以上 = 6
            o未満 = 7

        ElseIf s数字 = "５" Then
            o以上 = 7
            o未満 = 8

        ElseIf s数字 = "６" AndAlso InStr(iサービス名称, "・延１") > 0 Then
            o以上 = 9
            o未満 = 10

        ElseIf s数字 = "６" AndAlso InStr(iサービス名称, "・延２") > 0 Then
            o以上 = 10
            o未満 = 11
        ElseIf s数字 = "６" AndAlso InStr(iサービス名称, "・延３") > 0 Then
            o以上 = 11
            o未満 = 12
        ElseIf s数字 = "６" AndAlso InStr(iサービス名称, "・延４") > 0 Then
            o以上 = 12
            o未満 = 13
        ElseIf s数字 = "６" AndAlso InStr(iサービス名称, "・延５") > 0 Then
            o以上 = 13
            o未満 = 14
        ElseIf s数字 = "６" Then
            o以上 = 8
            o未満 = 9

        End If

    End Sub

End Module
