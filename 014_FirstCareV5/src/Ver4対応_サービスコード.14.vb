' Builds short-stay care service names from facility class, residence type, care level, night
' staffing, staff-shortage or over-capacity status and unit-care setup. It then looks each name up
' in the insurance master list for the given date and returns that entry's four-character code.
' Get_21_ServiceCode handles kind "21". Get_24_ServiceCode handles the preventive kind "24", with
' a "予" prefix and support levels instead of care levels. Both return results only through their
' ByRef outputs. InitServiceCodeTable_21 reads the master list once and stores add-on codes in
' shared fields of c月間スケジュール21_短期生活, relying on the order of the master entries.
Imports FCLib

Partial Module Ver4対応_サービスコード


    '短期生活
    Public Sub Get_21_ServiceCode(ByVal iDate As Date, ByVal iKyoju As String, ByVal iGenzanKubun As String, ByVal iYokaigodo As String, ByVal iYakan As String, ByVal iUnit As String, ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String, ByVal jjV2_詳細_短期生活_施設区分 As String, ByVal jjV2_詳細_短期生活_ユニットケア体制 As String, ByVal jjV2_詳細_短期生活_職員欠員 As String, ByVal jjV2_詳細_短期生活_夜間勤務条件 As String)
        '減算100
        oMsg = ""
        ' All three outputs are cleared first, so after any early exit oCode and oMeisyo stay
        ' empty and the caller can detect failure by a non-empty oMsg.
        oMeisyo = ""
        oCode = ""
        ' An explicit "なし" or an over-capacity "超" status is kept as given. Otherwise, unless a
        ' shortage "欠" is already named, a staff-vacancy detail value above 1 turns the status
        ' into "職員欠員", which every later "欠" check then picks up.
        If InStr(iGenzanKubun, "なし") > 0 OrElse InStr(iGenzanKubun, "超") > 0 Then
        ElseIf InStr(iGenzanKubun, "欠") <= 0 Then
            If 1 < fc.ToInt(jjV2_詳細_短期生活_職員欠員, False) Then iGenzanKubun = "職員欠員"
        End If

        Dim meisyo As String = ""
        Dim Unit As Boolean = False
        Dim Hei As Boolean = False
        Dim ju2 As Integer
        '施設区分
        Select Case fc.ToInt(jjV2_詳細_短期生活_施設区分, False)
            Case 1
                '単独短期生活
                meisyo = "単独短期生活"
                If InStr(iGenzanKubun, "超") > 0 OrElse InStr(iGenzanKubun, "欠") > 0 Then meisyo = "単独短期"
            Case 2
                '併設短期生活
                meisyo = "併設短期生活"
                If InStr(iGenzanKubun, "超") > 0 OrElse InStr(iGenzanKubun, "欠") > 0 Then meisyo = "併設短期"
                Hei = True
            Case 3
                meisyo = "単ユ短期生活"
                '単独短期 -ユニット型
                If InStr(iGenzanKubun, "超") > 0 OrElse InStr(iGenzanKubun, "欠") > 0 Then meisyo = "単ユ短期"
                Unit = True
            Case 4
                '併設短期 -ユニット型
                meisyo = "併ユ短期生活"
                If InStr(iGenzanKubun, "超") > 0 OrElse InStr(iGenzanKubun, "欠") > 0 Then meisyo = "併ユ短期"
                Unit = True
                Hei = True
            Case Else
                oMsg = "施設区分が未定義(" & jjV2_詳細_短期生活_施設区分 & ")"
                Exit Sub
        End Select

        ' For stand-alone facilities the residence type must agree with the class: class 1 needs
        ' type 1 or 2, and class 3 needs type 3 or 4. Any other combination ends with an error
        ' message.
        ju2 = fc.ToInt(iKyoju, False)
        If Not Hei Then
            If Not Unit Then
                If 1 <> ju2 AndAlso 2 <> ju2 Then
                    oMsg = "居住の種類は、従来型個室か多床室です"
                    Exit Sub
                End If
            Else
                If 3 <> ju2 AndAlso 4 <> ju2 Then
                    oMsg = "居住の種類は、ユニット型個室かユニット型個室的多床室です"
                    Exit Sub
                End If
            End If
        Else
            ' For attached facilities the residence type overrides the unit flag set by the class.
            ' Class 2 with type 3 is therefore named as unit type, and class 4 with type 1 as
            ' conventional. A type outside 1 to 4 keeps the flag from the class. The name is then
            ' rebuilt from the flags with the same shortening rule.
            If 1 = ju2 OrElse 2 = ju2 Then
                Unit = False
            ElseIf 3 = ju2 OrElse 4 = ju2 Then
                Unit = True
            End If
            If Not Hei AndAlso Not Unit Then
                meisyo = "単独短期生活"
                If InStr(iGenzanKubun, "超") > 0 OrElse InStr(iGenzanKubun, "欠") > 0 Then meisyo = "単独短期"
            ElseIf Hei AndAlso Not Unit Then
                meisyo = "併設短期生活"
                If InStr(iGenzanKubun, "超") > 0 OrElse InStr(iGenzanKubun, "欠") > 0 Then meisyo = "併設短期"
            ElseIf Not Hei AndAlso Unit Then
                meisyo = "単ユ短期生活"
                If InStr(iGenzanKubun, "超") > 0 OrElse InStr(iGenzanKubun, "欠") > 0 Then meisyo = "単ユ短期"
            ElseIf Hei AndAlso Unit Then
                meisyo = "併ユ短期生活"
                If InStr(iGenzanKubun, "超") > 0 OrElse InStr(iGenzanKubun, "欠") > 0 Then meisyo = "併ユ短期"
            End If
        End If

        ' Types 1 and 3 append "Ⅰ", and types 2 and 4 append "Ⅱ". Any other type, which can reach
        ' this point only for attached facilities, appends no numeral.
        If 1 = ju2 OrElse 3 = ju2 Then
            meisyo &= "Ⅰ"
        ElseIf 2 = ju2 OrElse 4 = ju2 Then
            meisyo &= "Ⅱ"
        End If

        Dim code As String
        '要介護度
        Select Case iYokaigodo
            ' Only the five full-width care levels are accepted, and each appends its full-width
            ' digit. Anything else, including an empty value, stops with an error.
            Case "要介護１"
                meisyo &= "１"
            Case "要介護２"
                meisyo &= "２"
            Case "要介護３"
                meisyo &= "３"
            Case "要介護４"
                meisyo &= "４"
            Case "要介護５"
                meisyo &= "５"
            Case Else
                oMsg = "要介護度が未設定"
                Exit Sub
        End Select

        ' An empty night-condition argument falls back to the detail value. Only the first
        ' character is tested, so any value starting with "6" adds "・夜減".
        If "" = iYakan Then iYakan = jjV2_詳細_短期生活_夜間勤務条件
        If "6" = Mid(iYakan, 1, 1) Then meisyo &= "・夜減"

        ' "超" is checked before "欠", so a status containing both gets only "・超".
        If InStr(iGenzanKubun, "超") > 0 Then
            meisyo &= "・超"
        ElseIf InStr(iGenzanKubun, "欠") > 0 Then
            meisyo &= "・欠"
        End If

        If "" = iUnit Then iUnit = jjV2_詳細_短期生活_ユニットケア体制
        ' An empty unit-care argument likewise falls back to the detail value. "・未" is added only
        ' for unit-type names whose value starts with "2", using the Unit flag as it stands after
        ' any reset from the residence type.
        If Unit AndAlso "2" = Mid(iUnit, 1, 1) Then meisyo &= "・未"

        ' Each master line is compared against the built name from its 12th character onward, and
        ' the first exact match supplies the code from its first four characters. Example: class
        ' 2, residence 3, "要介護２", night "1", status "なし" and unit "1" give Hei and Unit both true
        ' and the name "併ユ短期生活Ⅰ２".
        For Each code In Get介護保険マスタ(iDate, "21")
            If meisyo = Mid(code, 12) Then
                oCode = Mid(code, 1, 4)
                oMeisyo = meisyo
                Exit Sub
            End If
        Next
        ' Reached only when no master line matched; oCode and oMeisyo remain empty.
        oMsg = "サービスコード取得不可"
    End Sub

    ''' <summary>
    ''' Takes the master list for a far-future date and finds the first line containing "共生型". From
    ''' there it assigns the first four characters of each following line to the next shared field.
    ''' The 40 fields are filled strictly by position, so the add-ons must follow contiguously in
    ''' exactly this order. An inserted or missing entry shifts every later code.
    ''' </summary>
    Public Sub InitServiceCodeTable_21()
        Dim i As Integer
        Dim s() As String

        '共生型ｻｰﾋﾞｽ
        s = Get介護保険マスタ(New Date(2099, 12, 31), "21")
        ' When the loop exits, i points at the "共生型" line, and each i += 1 below advances one line
        ' per field.
        For i = 0 To s.Length - 1
            If 0 < InStr(s(i), "共生型") Then
                Exit For
            End If
        Next
        c月間スケジュール21_短期生活.Code短期生活共生型サービス = Mid(s(i), 1, 4)
        i += 1
        '生活相談員配置等加算
        c月間スケジュール21_短期生活.Code生活相談員配置等加算 = Mid(s(i), 1, 4)
        i += 1
        '生活機能向上連携加算１
        c月間スケジュール21_短期生活.Code生活機能向上連携加算１ = Mid(s(i), 1, 4)
        i += 1
        '生活機能向上連携加算２
        c月間スケジュール21_短期生活.Code生活機能向上連携加算２ = Mid(s(i), 1, 4)
        i += 1
        '機能訓練体制加算
        c月間スケジュール21_短期生活.Code機能訓練体制加算 = Mid(s(i), 1, 4)
        i += 1
        '個別機能訓練加算
        c月間スケジュール21_短期生活.Code個別機能訓練加算 = Mid(s(i), 1, 4)
        i += 1
        '看護体制加算Ⅰ
        c月間スケジュール21_短期生活.Code看護体制加算Ⅰ = Mid(s(i), 1, 4)
        i += 1
        '看護体制加算Ⅱ
        c月間スケジュール21_短期生活.Code看護体制加算Ⅱ = Mid(s(i), 1, 4)
        i += 1
        '看護体制加算Ⅲ１
        c月間スケジュール21_短期生活.Code看護体制加算Ⅲ１ = Mid(s(i), 1, 4)
        i += 1
        '看護体制加算Ⅲ２
        c月間スケジュール21_短期生活.Code看護体制加算Ⅲ２ = Mid(s(i), 1, 4)
        i += 1
        '看護体制加算Ⅳ１
        c月間スケジュール21_短期生活.Code看護体制加算Ⅳ１ = Mid(s(i), 1, 4)
        i += 1
        '看護体制加算Ⅳ２
        c月間スケジュール21_短期生活.Code看護体制加算Ⅳ２ = Mid(s(i), 1, 4)
        i += 1
        '医療連携強化加算
        c月間スケジュール21_短期生活.Code医療連携強化加算 = Mid(s(i), 1, 4)
        i += 1
        '夜勤職員配置加算Ⅰ
        c月間スケジュール21_短期生活.Code夜勤職員配置加算Ⅰ = Mid(s(i), 1, 4)
        i += 1
        '夜勤職員配置加算Ⅱ
        c月間スケジュール21_短期生活.Code夜勤職員配置加算Ⅱ = Mid(s(i), 1, 4)
        i += 1
        '夜勤職員配置加算Ⅲ
        c月間スケジュール21_短期生活.Code夜勤職員配置加算Ⅲ = Mid(s(i), 1, 4)
        i += 1
        '夜勤職員配置加算Ⅳ
        c月間スケジュール21_短期生活.Code夜勤職員配置加算Ⅳ = Mid(s(i), 1, 4)
        i += 1
        '認知症緊急対応加算
        c月間スケジュール21_短期生活.Code認知症緊急対応加算 = Mid(s(i), 1, 4)
        i += 1
        '若年性認知症利用者受入加算 
        c月間スケジュール21_短期生活.Code若年性認知症利用者受入加算 = Mid(s(i), 1, 4)
        i += 1
        '送迎加算
        c月間スケジュール21_短期生活.Code送迎加算 = Mid(s(i), 1, 4)
        i += 1
        '緊急短期入所受入加算
        c月間スケジュール21_短期生活.Code緊急短期入所受入加算 = Mid(s(i), 1, 4)
        i += 1
        '長期利用減算 
        c月間スケジュール21_短期生活.Code長期利用減算 = Mid(s(i), 1, 4)
        i += 1
        '療養食加算
        c月間スケジュール21_短期生活.Code療養食加算 = Mid(s(i), 1, 4)
        i += 1
        '在宅中重度受入加算１
        c月間スケジュール21_短期生活.Code在宅中重度受入加算１ = Mid(s(i), 1, 4)
        i += 1
        '在宅中重度受入加算２
        c月間スケジュール21_短期生活.Code在宅中重度受入加算２ = Mid(s(i), 1, 4)
        i += 1
        '在宅中重度受入加算３
        c月間スケジュール21_短期生活.Code在宅中重度受入加算３ = Mid(s(i), 1, 4)
        i += 1
        '在宅中重度受入加算４
        c月間スケジュール21_短期生活.Code在宅中重度受入加算４ = Mid(s(i), 1, 4)
        i += 1
        '認知症加算Ⅰ
        c月間スケジュール21_短期生活.Code認知症専門ケア加算Ⅰ = Mid(s(i), 1, 4)
        i += 1
        '認知症加算Ⅱ
        c月間スケジュール21_短期生活.Code認知症専門ケア加算Ⅱ = Mid(s(i), 1, 4)
        i += 1
        'サービス提供体制加算Ⅰイ
        c月間スケジュール21_短期生活.Codeサービス提供体制加算Ⅰイ = Mid(s(i), 1, 4)
        i += 1
        'サービス提供体制加算Ⅰロ
        c月間スケジュール21_短期生活.Codeサービス提供体制加算Ⅰロ = Mid(s(i), 1, 4)
        i += 1
        'サービス提供体制加算Ⅱ
        c月間スケジュール21_短期生活.Codeサービス提供体制加算Ⅱ = Mid(s(i), 1, 4)
        i += 1
        'サービス提供体制加算Ⅲ
        c月間スケジュール21_短期生活.Codeサービス提供体制加算Ⅲ = Mid(s(i), 1, 4)
        i += 1
        '処遇改善加算Ⅰ
        c月間スケジュール21_短期生活.Code処遇改善加算Ⅰ = Mid(s(i), 1, 4)
        i += 1
        '処遇改善加算Ⅱ
        c月間スケジュール21_短期生活.Code処遇改善加算Ⅱ = Mid(s(i), 1, 4)
        i += 1
        '処遇改善加算Ⅲ
        c月間スケジュール21_短期生活.Code処遇改善加算Ⅲ = Mid(s(i), 1, 4)
        i += 1
        '処遇改善加算Ⅳ
        c月間スケジュール21_短期生活.Code処遇改善加算Ⅳ = Mid(s(i), 1, 4)
        i += 1
        '処遇改善加算Ⅴ
        c月間スケジュール21_短期生活.Code処遇改善加算Ⅴ = Mid(s(i), 1, 4)
        i += 1
        '特定処遇改善加算Ⅰ
        c月間スケジュール21_短期生活.Code特定処遇改善加算Ⅰ = Mid(s(i), 1, 4)
        i += 1
        '特定処遇改善加算Ⅱ
        c月間スケジュール21_短期生活.Code特定処遇改善加算Ⅱ = Mid(s(i), 1, 4)
        i += 1

    End Sub
    ''' <summary>
    ''' Preventive counterpart of Get_21_ServiceCode with the same flow and checks. It uses the
    ''' preventive detail values, names prefixed with "予", master kind "24", support levels instead
    ''' of care levels, and "・夜" instead of "・夜減" for night condition 6.
    ''' </summary>
    Public Sub Get_24_ServiceCode(ByVal iDate As Date, ByVal iKyoju As String, ByVal iGenzanKubun As String, ByVal iYokaigodo As String, ByVal iYakan As String, ByVal iUnit As String, ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String, ByVal jjV2_詳細_介護予防短期生活_施設区分 As String, ByVal jjV2_詳細_介護予防短期生活_ユニットケア体制 As String, ByVal jjV2_詳細_介護予防短期生活_職員欠員 As String, ByVal jjV2_詳細_介護予防短期生活_夜間勤務条件 As String)
        '減算100
        oMsg = ""
        oMeisyo = ""
        oCode = ""
        ' Same status rule as the care version: a vacancy detail above 1 forces "職員欠員" unless the
        ' status already contains "なし", "超" or "欠".
        If InStr(iGenzanKubun, "なし") > 0 OrElse InStr(iGenzanKubun, "超") > 0 Then
        ElseIf InStr(iGenzanKubun, "欠") <= 0 Then
            If 1 < fc.ToInt(jjV2_詳細_介護予防短期生活_職員欠員, False) Then iGenzanKubun = "職員欠員"
        End If

        Dim meisyo As String = ""
        Dim Unit As Boolean = False
        Dim Hei As Boolean = False
        Dim ju2 As Integer

        '施設区分
        Select Case fc.ToInt(jjV2_詳細_介護予防短期生活_施設区分, False)
            Case 1
                '単独短期生活
                meisyo = "予単独短期生活"
                If InStr(iGenzanKubun, "超") > 0 OrElse InStr(iGenzanKubun, "欠") > 0 Then meisyo = "予単独短期"
            Case 2
                '併設短期生活
                meisyo = "予併設短期生活"
                If InStr(iGenzanKubun, "超") > 0 OrElse InStr(iGenzanKubun, "欠") > 0 Then meisyo = "予併設短期"
                Hei = True
            Case 3
                meisyo = "予単ユ短期生活"
                '単独短期 -ユニット型
                If InStr(iGenzanKubun, "超") > 0 OrElse InStr(iGenzanKubun, "欠") > 0 Then meisyo = "予単ユ短期"
                Unit = True
            Case 4
                '併設短期 -ユニット型
                meisyo = "予併ユ短期生活"
                If InStr(iGenzanKubun, "超") > 0 OrElse InStr(iGenzanKubun, "欠") > 0 Then meisyo = "予併ユ短期"
                Unit = True
                Hei = True
            Case Else
                oMsg = "施設区分が未定義(" & jjV2_詳細_介護予防短期生活_施設区分 & ")"
                Exit Sub
        End Select

        ju2 = fc.ToInt(iKyoju, False)
        If Not Hei Then
            If Not Unit Then
                If 1 <> ju2 AndAlso 2 <> ju2 Then
                    oMsg = "居住の種類は、従来型個室か多床室です"
                    Exit Sub
                End If
            Else
                If 3 <> ju2 AndAlso 4 <> ju2 Then
                    oMsg = "居住の種類は、ユニット型個室かユニット型個室的多床室です"
                    Exit Sub
                End If
            End If
        Else
            ' As in the care version, attached classes take the unit flag from the residence type,
            ' and the "予" name is rebuilt from the flags.
            If 1 = ju2 OrElse 2 = ju2 Then
                Unit = False
            ElseIf 3 = ju2 OrElse 4 = ju2 Then
                Unit = True
            End If
            If Not Hei AndAlso Not Unit Then
                meisyo = "予単独短期生活"
                If InStr(iGenzanKubun, "超") > 0 OrElse InStr(iGenzanKubun, "欠") > 0 Then meisyo = "予単独短期"
            ElseIf Hei AndAlso Not Unit Then
                meisyo = "予併設短期生活"
                If InStr(iGenzanKubun, "超") > 0 OrElse InStr(iGenzanKubun, "欠") > 0 Then meisyo = "予併設短期"
            ElseIf Not Hei AndAlso Unit Then
                meisyo = "予単ユ短期生活"
                If InStr(iGenzanKubun, "超") > 0 OrElse InStr(iGenzanKubun, "欠") > 0 Then meisyo = "予単ユ短期"
            ElseIf Hei AndAlso Unit Then
                meisyo = "予併ユ短期生活"
                If InStr(iGenzanKubun, "超") > 0 OrElse InStr(iGenzanKubun, "欠") > 0 Then meisyo = "予併ユ短期"
            End If
        End If

        If 1 = ju2 OrElse 3 = ju2 Then
            meisyo &= "Ⅰ"
        ElseIf 2 = ju2 OrElse 4 = ju2 Then
            meisyo &= "Ⅱ"
        End If

        '要介護度
        Select Case iYokaigodo
            ' Only "要支援１" and "要支援２" are accepted. Mid takes the fourth character, so "要支援２"
            ' appends "２". Care levels such as "要介護１" are rejected with an error.
            Case "要支援１", "要支援２"
                meisyo &= Mid(iYokaigodo, 4, 1)
            Case Else
                oMsg = "要介護度が取得できません"
                Exit Sub
        End Select

        If "" = iYakan Then iYakan = jjV2_詳細_介護予防短期生活_夜間勤務条件
        ' Here the night suffix is the short "・夜", and it is added only when the first character
        ' is "6".
        If "6" = Mid(iYakan, 1, 1) Then meisyo &= "・夜"

        If InStr(iGenzanKubun, "超") > 0 Then
            meisyo &= "・超"
        ElseIf InStr(iGenzanKubun, "欠") > 0 Then
            meisyo &= "・欠"
        End If

        If "" = iUnit Then iUnit = jjV2_詳細_介護予防短期生活_ユニットケア体制
        If Unit AndAlso "2" = Mid(iUnit, 1, 1) Then meisyo &= "・未"

        Dim code As String
        ' Example: class 1, residence 2, "要支援１", night "6" and status "欠員" keep the "欠" status and
        ' shorten the base name. This builds "予単独短期Ⅱ１・夜・欠", which is then matched against the kind
        ' "24" master lines from their 12th character.
        For Each code In Get介護保険マスタ(iDate, "24")
            If meisyo = Mid(code, 12) Then
                oCode = Mid(code, 1, 4)
                oMeisyo = meisyo
                Exit Sub
            End If
        Next
        oMsg = "サービスコード取得不可"
    End Sub
    Public Sub InitServiceCodeTable_24()
    End Sub

End Module
