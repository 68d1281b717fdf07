' Fills code fields of two schedule classes from the care insurance master, and works out the
' service code for a short-term stay at a medical-care institution. InitServiceCodeTable_26 looks
' up four codes by prefix in the "26" list. InitServiceCodeTable_2A assigns codes by position in
' the "2A" list. Get_2A_ServiceCode builds a service name from the residence type, office facility
' and staffing classes, care level, night duty, reduction and unit care settings. It then finds
' the "2A" master line whose name part equals that text. On failure it only sets oMsg and leaves
' oCode and oMeisyo empty.
Imports FCLib

Partial Module Ver4対応_サービスコード

    '---------------------------------------------------------
    '   短期入所療養介護（病院等）
    '---------------------------------------------------------
    Public Sub InitServiceCodeTable_26()
        ' Assigned as a fixed literal, unlike the four fields below, which come from the master.
        c月間スケジュール23_短期医療.Code予防_病院療養_サービス提供体制加算Ⅰイ = "2705"

        Dim aList() As String
        ' Each master line holds the code in its first four characters; the list is read with the
        ' 12/31/2099 date.
        aList = Get介護保険マスタ(#12/31/2099#, "26")
        Dim s As String
        ' Like with a trailing "*" takes the first line that begins with the pattern. When nothing
        ' matches, the field keeps whatever value it already had.
        s = aList.FirstOrDefault(Function(x) x Like "R67100*")
        If s IsNot Nothing Then
            c月間スケジュール23_短期医療.Code予防_病院療養_認知症専門ケア加算Ⅰ = Mid(s, 1, 4)
        End If
        s = aList.FirstOrDefault(Function(x) x Like "R67110*")
        If s IsNot Nothing Then
            c月間スケジュール23_短期医療.Code予防_病院療養_認知症専門ケア加算Ⅱ = Mid(s, 1, 4)
        End If
        s = aList.FirstOrDefault(Function(x) x Like "R67120*")
        If s IsNot Nothing Then
            c月間スケジュール23_短期医療.Code予防_診療所_認知症専門ケア加算Ⅰ = Mid(s, 1, 4)
        End If
        s = aList.FirstOrDefault(Function(x) x Like "R67130*")
        If s IsNot Nothing Then
            c月間スケジュール23_短期医療.Code予防_診療所_認知症専門ケア加算Ⅱ = Mid(s, 1, 4)
        End If
    End Sub

    '----------------------------------------------------
    '　短期入所療養介護（介護医療院）に与えるサービスコードを決定する
    '　（夜勤職員配置加算、日帰り対応）
    '----------------------------------------------------
    Public Sub Get_2A_ServiceCode(iDate As Date, iKyoju As String, iGenzanKubun As String, iYokaigodo As String, iIsHigaeri As Boolean,
                  i日帰り_算定時間区分 As String, iYakan As String, iUnit As String, ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String,
                  jjV2_詳細_短期介護医療院_施設区分 As String,
                  jjV2_詳細_短期介護医療院_人員区分 As String,
                  jjV2_詳細_短期介護医療院_ユニットケア体制 As String,
                  jjV2_詳細_短期介護医療院_職員欠員 As String,
                  jjV2_詳細_短期介護医療院_夜間勤務条件 As String
        )
        ' Outputs are cleared first, so any early Exit Sub leaves oCode empty and callers must
        ' check oMsg.
        oMsg = ""
        oMeisyo = ""
        oCode = ""

        Dim aMeisyo As String = ""

        '減算指定の値を特定(1.なし 2.正看1-20 3.正看20未満 4.介護1-10 5.介護10未満)
        If 0 < InStr(iGenzanKubun, "なし") OrElse 0 < InStr(iGenzanKubun, "超") Then
        Else
            ' An empty value or one containing "欠" is replaced by the office vacancy setting,
            ' unless that setting is empty or starts with "1". Otherwise a non-empty value becomes
            ' "5.介護職員" and an empty one becomes "1.なし". For example, "" with vacancy "3.…" becomes
            ' "3.…", while "欠" with vacancy "1.なし" becomes "5.介護職員". Values containing neither "欠"
            ' nor "なし"/"超" pass through unchanged.
            If "" = iGenzanKubun OrElse 0 < InStr(iGenzanKubun, "欠") Then
                If "" <> jjV2_詳細_短期介護医療院_職員欠員 AndAlso
                            "1" <> Mid(jjV2_詳細_短期介護医療院_職員欠員, 1, 1) Then
                    iGenzanKubun = jjV2_詳細_短期介護医療院_職員欠員
                Else
                    If "" <> iGenzanKubun AndAlso
                            "なし" <> iGenzanKubun Then
                        iGenzanKubun = "5.介護職員"
                    End If
                End If
                If "" = iGenzanKubun Then
                    iGenzanKubun = "1.なし"
                End If
            End If
        End If
        ' A bare "なし" is normalised so the later test on the first character "1" treats it as no
        ' reduction.
        If "なし" = iGenzanKubun Then
            '　なし
            iGenzanKubun = "1.なし"
        End If

        '居住の種類と事業所情報設定の施設区分、人員区分から、加算の枝番を決定
        Dim aUCode As Boolean
        Dim aSisetu As String = ""
        Dim aJininn As String = ""

        ' Only the first character of the facility and staffing classes is used. Facilities 4, 5
        ' and 6 count as unit type; aUCode later picks the residence error message and enables the
        ' unit care branch.
        aSisetu = Mid(jjV2_詳細_短期介護医療院_施設区分, 1, 1)
        aJininn = Mid(jjV2_詳細_短期介護医療院_人員区分, 1, 1)

        If "4" = Mid(aSisetu, 1, 1) OrElse "5" = Mid(aSisetu, 1, 1) Then
            aUCode = True
        ElseIf "6" = Mid(aSisetu, 1, 1) Then
            aUCode = True
        Else
            aUCode = False
        End If

        ' Day-return names take no care-level digit. The first character of the time class maps
        ' 4→１, 6→２, 8→３, and anything else is rejected.
        If iIsHigaeri Then
            aMeisyo = "特定医療院短期"
            If "4" = Mid(i日帰り_算定時間区分, 1, 1) Then
                aMeisyo = aMeisyo & "１"
            ElseIf "6" = Mid(i日帰り_算定時間区分, 1, 1) Then
                aMeisyo = aMeisyo & "２"
            ElseIf "8" = Mid(i日帰り_算定時間区分, 1, 1) Then
                aMeisyo = aMeisyo & "３"
            Else
                oMsg = "3H以上4H未満・4H以上6H未満・6H以上8H未満のいずれかを選択して下さい"
                Exit Sub
            End If
        Else
            'ユニットケア体制、施設区分、人員区分での関連付け
            Dim aTable(25)() As String

            ' Columns are name, facility class, staffing class and residence type. Only their
            ' first characters are compared, so the differing trailing spaces do not matter. Rows
            ' 20 and 21 have a blank staffing class and so accept any staffing value.
            aTable(0) = {"Ⅰ型医療院短期Ⅰⅰ", "1.Ⅰ型医療院", "1.Ⅰ型（Ⅰ）", "1.個室　"}
            aTable(1) = {"Ⅰ型医療院短期Ⅰⅱ", "1.Ⅰ型医療院", "1.Ⅰ型（Ⅰ）", "2.多床室"}
            aTable(2) = {"Ⅰ型医療院短期Ⅱⅰ", "1.Ⅰ型医療院", "2.Ⅰ型（Ⅱ）", "1.個室"}
            aTable(3) = {"Ⅰ型医療院短期Ⅱⅱ", "1.Ⅰ型医療院", "2.Ⅰ型（Ⅱ）", "2.多床室"}
            aTable(4) = {"Ⅰ型医療院短期Ⅲⅰ", "1.Ⅰ型医療院", "3.Ⅰ型（Ⅲ）", "1.個室"}
            aTable(5) = {"Ⅰ型医療院短期Ⅲⅱ", "1.Ⅰ型医療院", "3.Ⅰ型（Ⅲ）", "2.多床室"}
            aTable(6) = {"Ⅱ型医療院短期Ⅰⅰ", "2.Ⅱ型医療院", "1.Ⅱ型（Ⅰ）", "1.個室　"}
            aTable(7) = {"Ⅱ型医療院短期Ⅰⅱ", "2.Ⅱ型医療院", "1.Ⅱ型（Ⅰ）", "2.多床室"}
            aTable(8) = {"Ⅱ型医療院短期Ⅱⅰ", "2.Ⅱ型医療院", "2.Ⅱ型（Ⅱ）", "1.個室"}
            aTable(9) = {"Ⅱ型医療院短期Ⅱⅱ", "2.Ⅱ型医療院", "2.Ⅱ型（Ⅱ）", "2.多床室"}
            aTable(10) = {"Ⅱ型医療院短期Ⅲⅰ", "2.Ⅱ型医療院", "3.Ⅱ型（Ⅲ）", "1.個室"}
            aTable(11) = {"Ⅱ型医療院短期Ⅲⅱ", "2.Ⅱ型医療院", "3.Ⅱ型（Ⅲ）", "2.多床室"}
            aTable(12) = {"Ⅰ型特別医療院短期ⅰ", "3.特別医療院", "1.Ⅰ型　　", "1.個室　"}
            aTable(13) = {"Ⅰ型特別医療院短期ⅱ", "3.特別医療院", "1.Ⅰ型　　", "2.多床室"}
            aTable(14) = {"Ⅱ型特別医療院短期ⅰ", "3.特別医療院", "2.Ⅱ型　　", "1.個室　"}
            aTable(15) = {"Ⅱ型特別医療院短期ⅱ", "3.特別医療院", "2.Ⅱ型　　", "2.多床室"}

            aTable(16) = {"ユ型Ⅰ型医療院短期Ⅰⅰ", "4.ユ型Ⅰ型医療院", "1.Ⅰ型（Ⅰ）", "3.ユ個室"}
            aTable(17) = {"ユ型Ⅰ型医療院短期Ⅰⅱ", "4.ユ型Ⅰ型医療院", "1.Ⅰ型（Ⅰ）", "4.準個室"}
            aTable(18) = {"ユ型Ⅰ型医療院短期Ⅱⅰ", "4.ユ型Ⅰ型医療院", "2.Ⅰ型（Ⅱ）", "3.ユ個室"}
            aTable(19) = {"ユ型Ⅰ型医療院短期Ⅱⅱ", "4.ユ型Ⅰ型医療院", "2.Ⅰ型（Ⅱ）", "4.準個室"}
            aTable(20) = {"ユ型Ⅱ型医療院短期ⅰ", "5.ユ型Ⅱ型医療院", "　            ", "3.ユ個室"}
            aTable(21) = {"ユ型Ⅱ型医療院短期ⅱ", "5.ユ型Ⅱ型医療院", "  　          ", "4.準個室"}
            aTable(22) = {"ユ型Ⅰ型特別医療院短期ⅰ", "6.ユ型Ⅰ型特別医療院", "1.Ⅰ型　　　", "3.ユ個室"}
            aTable(23) = {"ユ型Ⅰ型特別医療院短期ⅱ", "6.ユ型Ⅰ型特別医療院", "1.Ⅰ型　　　", "4.準個室"}
            aTable(24) = {"ユ型Ⅱ型特別医療院短期ⅰ", "6.ユ型Ⅱ型特別医療院", "2.Ⅱ型　　　", "3.ユ個室"}
            aTable(25) = {"ユ型Ⅱ型特別医療院短期ⅱ", "6.ユ型Ⅱ型特別医療院", "2.Ⅱ型　　　", "4.準個室"}


            Dim aKyoju As String
            Dim aIdx As Integer

            Dim aFlg1 As Boolean
            Dim aFlg2 As Boolean
            Dim isOK As Boolean

            ' The order matters. "個室的" is tested before "ユ" and "個室" because a unit-type
            ' semi-private name contains both. "ユ" is tested before "個室" because a unit-type
            ' private name contains "個室". An unrecognised type stays "0" and matches no row.
            aKyoju = "0"
            If 0 < InStr(iKyoju, "個室的") Then
                aKyoju = "4"
            ElseIf 0 < InStr(iKyoju, "ユ") Then
                aKyoju = "3"
            ElseIf 0 < InStr(iKyoju, "多床室") Then
                aKyoju = "2"
            ElseIf 0 < InStr(iKyoju, "個室") Then
                aKyoju = "1"
            End If

            aFlg1 = False
            aFlg2 = False
            isOK = False
            ' The first fully matching row wins. aFlg1 and aFlg2 record how far matching got, so
            ' the error below names the first field that failed: facility, then staffing, then
            ' residence.
            For aIdx = 0 To UBound(aTable, 1)
                Dim aJi1 As String
                Dim aJi2 As String
                Dim aJi3 As String
                aJi1 = Mid(aTable(aIdx)(1), 1, 1)
                aJi2 = Mid(aTable(aIdx)(2), 1, 1)
                aJi3 = Mid(aTable(aIdx)(3), 1, 1)

                If Mid(aSisetu, 1, 1) = aJi1 Then

                    aFlg1 = True

                    If ("" = Trim(aJi2) OrElse
                                Mid(aJininn, 1, 1) = aJi2) Then
                        aFlg2 = True

                        If aKyoju = aJi3 Then
                            isOK = True
                            aMeisyo = Trim(aTable(aIdx)(0))
                            Exit For
                        End If
                    End If
                End If
            Next
            ' When facility and staffing matched but the residence did not, the message lists the
            ' residence types valid for a unit or non-unit facility.
            If Not isOK Then
                If aFlg1 Then
                    If aFlg2 Then
                        If aUCode Then
                            oMsg = "居住の種類は「ユニット型個室」か「ユニット型個室的多床室」です"
                            Exit Sub
                        Else
                            oMsg = "居住の種類は「従来型個室」か「多床室」です"
                            Exit Sub
                        End If
                    Else
                        oMsg = "事業所情報の人員区分が不正(" + jjV2_詳細_短期介護医療院_人員区分 + ") 施設区分=" + jjV2_詳細_短期介護医療院_施設区分
                        Exit Sub
                    End If
                Else
                    oMsg = "事業所情報の施設区分が不正(" + jjV2_詳細_短期介護医療院_施設区分 + ")"
                    Exit Sub
                End If

            End If
        End If

        '要介護度によって加算の枝番を決定
        If Not iIsHigaeri Then
            ' Only these exact five strings are accepted; each appends a full-width digit to the
            ' name.
            Select Case iYokaigodo
                Case "要介護１"
                    aMeisyo = aMeisyo + "１"
                Case "要介護２"
                    aMeisyo = aMeisyo + "２"
                Case "要介護３"
                    aMeisyo = aMeisyo + "３"
                Case "要介護４"
                    aMeisyo = aMeisyo + "４"
                Case "要介護５"
                    aMeisyo = aMeisyo + "５"
                Case Else
                    oMsg = "要介護度が不正(" + iYokaigodo + ")"
                    Exit Sub
            End Select
        End If

        '夜間勤務条件による分岐
        If "" = iYakan Then
            iYakan = jjV2_詳細_短期介護医療院_夜間勤務条件
        End If

        If "6" = Mid(iYakan, 1, 1) Then
            aMeisyo = aMeisyo & "・夜減"
        Else
            If iIsHigaeri Then
                ' For day-return, a night value that fc.ToInt reads as 2 or more is rejected.
                If 2 <= FCLib.fc.ToInt(iYakan, False) Then
                    oMsg = "「日帰りショート」では『加算Ⅰ～加算Ⅳ』は指定できません"
                    Exit Sub
                End If
            End If

        End If

        ' "超" appends "・定超". Any other value not starting with "1" is checked next: "正看" appends
        ' "・欠３" once the facility/staffing combination passes, and values read as 2 to 5 append
        ' "・欠１". Anything else adds no suffix.
        If 0 < InStr(iGenzanKubun, "超") Then
            aMeisyo = aMeisyo & "・定超"
        ElseIf "1" <> Mid(iGenzanKubun, 1, 1) Then

            If 0 < InStr(iGenzanKubun, "正看") Then
                '介護医療院の体制では無し
                If iIsHigaeri Then
                    oMsg = "「日帰りショート」は正看比率が20%未満の場合の減算を指定できません"
                    Exit Sub
                End If
                ' "正看" is refused for facility 2 or 5, for facility 1 with staffing 1 or 2, for
                ' facility 3 or 6 with staffing 2, and for facility 4 with staffing 1.
                If "1" = Mid(aSisetu, 1, 1) Then
                    '施設区分は「介護医療院 I」である場合
                    If 1 = fc.ToInt(aJininn, False) OrElse 2 = fc.ToInt(aJininn, False) Then
                        oMsg = "減算指定が不正(" & iGenzanKubun & ") 事業所情報の施設<" & jjV2_詳細_短期介護医療院_施設区分 & "> 人員<" & jjV2_詳細_短期介護医療院_人員区分 & ">"
                        Exit Sub
                    End If
                ElseIf "2" = Mid(aSisetu, 1, 1) Then
                    oMsg = "減算指定が不正(" & iGenzanKubun & ") 事業所情報の施設<" & jjV2_詳細_短期介護医療院_施設区分 & "> 人員<" & jjV2_詳細_短期介護医療院_人員区分 & ">"
                    Exit Sub
                ElseIf "5" = Mid(aSisetu, 1, 1) Then
                    oMsg = "減算指定が不正(" & iGenzanKubun & ") 事業所情報の施設<" & jjV2_詳細_短期介護医療院_施設区分 & ">"
                    Exit Sub
                ElseIf "3" = Mid(aSisetu, 1, 1) OrElse "6" = Mid(aSisetu, 1, 1) Then
                    '施設区分は「介護医療院＆特別介護医療院 I」である場合
                    If 2 = fc.ToInt(aJininn, False) Then
                        oMsg = "減算指定が不正(" & iGenzanKubun & ") 事業所情報の施設<" & jjV2_詳細_短期介護医療院_施設区分 & "> 人員<" & jjV2_詳細_短期介護医療院_人員区分 & ">"
                        Exit Sub
                    End If
                ElseIf "4" = Mid(aSisetu, 1, 1) Then
                    '施設区分は「ユ型Ⅰ型介護医療院」である場合
                    If 1 = fc.ToInt(aJininn, False) Then
                        oMsg = "減算指定が不正(" & iGenzanKubun & ") 事業所情報の施設<" & jjV2_詳細_短期介護医療院_施設区分 & "> 人員<" & jjV2_詳細_短期介護医療院_人員区分 & ">"
                        Exit Sub
                    End If
                End If
                aMeisyo = aMeisyo & "・欠３"
            ElseIf 2 = fc.ToInt(iGenzanKubun, False) OrElse
                    3 = fc.ToInt(iGenzanKubun, False) OrElse
                            4 = fc.ToInt(iGenzanKubun, False) OrElse
                                    5 = fc.ToInt(iGenzanKubun, False) Then
                aMeisyo = aMeisyo & "・欠１"
            End If

        End If

        'ユニットケア体制による分岐
        If Not iIsHigaeri Then

            ' Only unit-type facilities use the unit care setting. A value of 2 appends "・未", a
            ' value of 1 adds nothing, and any other value is an error. An empty iUnit falls back
            ' to the office setting.
            If "" = iUnit Then iUnit = jjV2_詳細_短期介護医療院_ユニットケア体制
            If aUCode Then
                If 2 = fc.ToInt(iUnit, False) Then
                    aMeisyo = aMeisyo + "・未"
                ElseIf 1 = fc.ToInt(iUnit, False) Then

                Else
                    oMsg = "ユニットケア体制が不正(" & iUnit & ")"
                    Exit Sub
                End If
            End If

        End If

        Dim a日付 As Date
        '短期入所療養介護（介護医療院）マスタから該当するコードを取得する
        Dim aLine As String
        Dim aList() As String
        a日付 = iDate

        ' The suffix order built above must match the master text exactly. For example,
        ' "Ⅰ型医療院短期Ⅰⅱ" with 要介護３ and night value "6…" gives "Ⅰ型医療院短期Ⅰⅱ３・夜減". This is compared with
        ' each line from character 12 onward, and the first equal line supplies the code.
        aList = Get介護保険マスタ(a日付, "2A")


        For Each aLine In aList
            If aMeisyo = Mid(aLine, 12) Then
                oCode = Mid(aLine, 1, 4)
                oMeisyo = aMeisyo
                Exit Sub
            End If
        Next
        ' Reached only when no master line carries the built name.
        oMsg = "サービスコード取得不可"
    End Sub


    Public Sub InitServiceCodeTable_2A()

        Dim aList() As String
        ' Entries are assigned by position, so everything depends on the order of the "2A" master
        ' list.
        aList = Get介護保険マスタ(#12/31/2099#, "2A")

        Dim idx As Integer
        ' The scan stops at the first entry whose text contains "加算" or "減算". If there is none,
        ' idx ends at aList.Length and the first read below is out of range.
        For idx = 0 To aList.Length - 1
            If 0 < InStr(aList(idx), "加算") OrElse 0 < InStr(aList(idx), "減算") Then
                Exit For
            End If

        Next

        ' From here each field takes the next entry's first four characters. Adding or removing a
        ' master entry shifts every later field onto the wrong code.
        c月間スケジュール2A_短期介護院.Code療養環境基準減算１ = Mid(aList(idx), 1, 4)
        idx += 1
        c月間スケジュール2A_短期介護院.Code療養環境基準減算２ = Mid(aList(idx), 1, 4)
        idx += 1

        c月間スケジュール2A_短期介護院.Code夜間勤務等看護加算Ⅰ = Mid(aList(idx), 1, 4)
        idx += 1
        c月間スケジュール2A_短期介護院.Code夜間勤務等看護加算Ⅱ = Mid(aList(idx), 1, 4)
        idx += 1
        c月間スケジュール2A_短期介護院.Code夜間勤務等看護加算Ⅲ = Mid(aList(idx), 1, 4)
        idx += 1
        c月間スケジュール2A_短期介護院.Code夜間勤務等看護加算Ⅳ = Mid(aList(idx), 1, 4)
        idx += 1

        ' Continues the fixed sequence with no check that an entry's text matches the field it
        ' fills.
        c月間スケジュール2A_短期介護院.Code認知症緊急対応加算 = Mid(aList(idx), 1, 4)
        idx += 1
        c月間スケジュール2A_短期介護院.Code緊急短期入所受入加算 = Mid(aList(idx), 1, 4)
        idx += 1
        c月間スケジュール2A_短期介護院.Code若年性認知症受入加算１ = Mid(aList(idx), 1, 4)
        idx += 1
        c月間スケジュール2A_短期介護院.Code若年性認知症受入加算２ = Mid(aList(idx), 1, 4)
        idx += 1
        c月間スケジュール2A_短期介護院.Code送迎加算 = Mid(aList(idx), 1, 4)
        idx += 1

        c月間スケジュール2A_短期介護院.Code療養食加算 = Mid(aList(idx), 1, 4)
        idx += 1

        c月間スケジュール2A_短期介護院.Code緊急時治療管理 = Mid(aList(idx), 1, 4)
        idx += 1
        c月間スケジュール2A_短期介護院.Code認知症専門ケア加算Ⅰ = Mid(aList(idx), 1, 4)
        idx += 1
        c月間スケジュール2A_短期介護院.Code認知症専門ケア加算Ⅱ = Mid(aList(idx), 1, 4)
        idx += 1

        c月間スケジュール2A_短期介護院.Code重度認知症疾患療養体制加算Ⅰ１ = Mid(aList(idx), 1, 4)
        idx += 1
        c月間スケジュール2A_短期介護院.Code重度認知症疾患療養体制加算Ⅰ２ = Mid(aList(idx), 1, 4)
        idx += 1
        c月間スケジュール2A_短期介護院.Code重度認知症疾患療養体制加算Ⅱ１ = Mid(aList(idx), 1, 4)
        idx += 1
        c月間スケジュール2A_短期介護院.Code重度認知症疾患療養体制加算Ⅱ２ = Mid(aList(idx), 1, 4)
        idx += 1

        ' The service provision codes are expected to follow the four dementia care system entries
        ' directly.
        c月間スケジュール2A_短期介護院.Codeサービス提供体制加算Ⅰイ = Mid(aList(idx), 1, 4)
        idx += 1
        c月間スケジュール2A_短期介護院.Codeサービス提供体制加算Ⅰロ = Mid(aList(idx), 1, 4)
        idx += 1
        c月間スケジュール2A_短期介護院.Codeサービス提供体制加算Ⅱ = Mid(aList(idx), 1, 4)
        idx += 1
        c月間スケジュール2A_短期介護院.Codeサービス提供体制加算Ⅲ = Mid(aList(idx), 1, 4)
        idx += 1

        ' The five treatment improvement codes are taken in order Ⅰ to Ⅴ.
        c月間スケジュール2A_短期介護院.Code処遇改善加算Ⅰ = Mid(aList(idx), 1, 4)
        idx += 1
        c月間スケジュール2A_短期介護院.Code処遇改善加算Ⅱ = Mid(aList(idx), 1, 4)
        idx += 1
        c月間スケジュール2A_短期介護院.Code処遇改善加算Ⅲ = Mid(aList(idx), 1, 4)
        idx += 1
        c月間スケジュール2A_短期介護院.Code処遇改善加算Ⅳ = Mid(aList(idx), 1, 4)
        idx += 1
        c月間スケジュール2A_短期介護院.Code処遇改善加算Ⅴ = Mid(aList(idx), 1, 4)
        idx += 1

        ' The last two fields; any master entries after them are not read.
        c月間スケジュール2A_短期介護院.Code特定処遇改善加算Ⅰ = Mid(aList(idx), 1, 4)
        idx += 1
        c月間スケジュール2A_短期介護院.Code特定処遇改善加算Ⅱ = Mid(aList(idx), 1, 4)
        idx += 1


    End Sub


End Module
