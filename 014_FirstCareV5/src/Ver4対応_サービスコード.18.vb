' Looks up care-insurance service codes for four short-stay service categories (22, 25, 27 and 28)
' from master lists returned by Get介護保険マスタ. The InitServiceCodeTable routines find the first
' master entry containing "加算". They then copy the first four characters of it and each following
' entry into add-on code fields on schedule objects, strictly by position. The Get routines build
' an expected service name from the caller's inputs and search the matching master list for an
' entry whose text from character 12 equals that name. On a match they return its first four
' characters as oCode; otherwise they explain the failure in oMsg.
Option Strict Off
Option Explicit On

Imports FCLib

Partial Module Ver4対応_サービスコード

    Public Sub InitServiceCodeTable_22()
        Dim i As Integer
        Dim ss() As String

        '名称      コード     単位数       単位   項目                      
        '短期老健 130610     101 三 24月06日～    短期入所療養介護費(II)           
        '21-0003 はコードなし

        ss = Get介護保険マスタ(#12/31/2099#, "22")

        '夜勤職員配置加算

        '条件指定は省略 2021/4/8

        i = 0
        ' Stops at the first entry containing "加算", so every add-on code below is read relative to
        ' that index. If no entry contains it, or the list is empty, i points past the data and
        ' the first read below raises an index error.
        For i = 0 To UBound(ss)
            If 0 < InStr(ss(i), "加算") Then
                Exit For
            End If
        Next

        ' Each line reads entry i and then advances i, so these fields must follow the master's
        ' add-on order exactly. Adding, removing or reordering a line shifts every later code, and
        ' running past the end of the list raises an index error.
        cNew月間スケジュール22_短期老健.Code夜勤職員配置加算 = Mid$(ss(i), 1, 4) : i += 1
        cNew月間スケジュール22_短期老健.Code個別リハビリ加算 = Mid$(ss(i), 1, 4) : i += 1
        cNew月間スケジュール22_短期老健.Code認知症ケア加算 = Mid$(ss(i), 1, 4) : i += 1
        cNew月間スケジュール22_短期老健.Code認知症緊急対応加算 = Mid$(ss(i), 1, 4) : i += 1
        cNew月間スケジュール22_短期老健.Code緊急短期入所受入加算 = Mid$(ss(i), 1, 4) : i += 1
        cNew月間スケジュール22_短期老健.Code若年性認知症利用者受入加算 = Mid$(ss(i), 1, 4) : i += 1
        cNew月間スケジュール22_短期老健.Code日帰り若年性認知症利用者受入加算 = Mid$(ss(i), 1, 4) : i += 1
        cNew月間スケジュール22_短期老健.Code重度療養管理加算 = Mid$(ss(i), 1, 4) : i += 1
        cNew月間スケジュール22_短期老健.Code日帰り重度療養管理加算 = Mid$(ss(i), 1, 4) : i += 1
        cNew月間スケジュール22_短期老健.Code在宅復帰在宅療養支援機能加算Ⅰ = Mid$(ss(i), 1, 4) : i += 1
        cNew月間スケジュール22_短期老健.Code在宅復帰在宅療養支援機能加算Ⅱ = Mid$(ss(i), 1, 4) : i += 1


        cNew月間スケジュール22_短期老健.Code送迎加算 = Mid$(ss(i), 1, 4) : i += 1
        cNew月間スケジュール22_短期老健.Code療養体制維持特別加算Ⅰ = Mid$(ss(i), 1, 4) : i += 1
        cNew月間スケジュール22_短期老健.Code療養体制維持特別加算Ⅱ = Mid$(ss(i), 1, 4) : i += 1
        cNew月間スケジュール22_短期老健.Code療養食加算 = Mid$(ss(i), 1, 4) : i += 1
        cNew月間スケジュール22_短期老健.Code認知症専門ケア加算Ⅰ = Mid$(ss(i), 1, 4) : i += 1
        cNew月間スケジュール22_短期老健.Code認知症専門ケア加算Ⅱ = Mid$(ss(i), 1, 4) : i += 1
        cNew月間スケジュール22_短期老健.Code緊急時治療管理１ = Mid$(ss(i), 1, 4) : i += 1
        cNew月間スケジュール22_短期老健.Code緊急時治療管理２ = Mid$(ss(i), 1, 4) : i += 1

        '2021/3/18 サ提体と加算追加
        cNew月間スケジュール22_短期老健.Codeサービス提供体制加算Ⅰイ = Mid$(ss(i), 1, 4) : i += 1
        cNew月間スケジュール22_短期老健.Codeサービス提供体制加算Ⅰロ = Mid$(ss(i), 1, 4) : i += 1
        cNew月間スケジュール22_短期老健.Codeサービス提供体制加算Ⅱ = Mid$(ss(i), 1, 4) : i += 1
        cNew月間スケジュール22_短期老健.Codeサービス提供体制加算Ⅲ = Mid$(ss(i), 1, 4) : i += 1
        cNew月間スケジュール22_短期老健.Code処遇改善加算Ⅰ = Mid$(ss(i), 1, 4) : i += 1
        cNew月間スケジュール22_短期老健.Code処遇改善加算Ⅱ = Mid$(ss(i), 1, 4) : i += 1
        cNew月間スケジュール22_短期老健.Code処遇改善加算Ⅲ = Mid$(ss(i), 1, 4) : i += 1
        cNew月間スケジュール22_短期老健.Code処遇改善加算Ⅳ = Mid$(ss(i), 1, 4) : i += 1
        cNew月間スケジュール22_短期老健.Code処遇改善加算Ⅴ = Mid$(ss(i), 1, 4) : i += 1
        cNew月間スケジュール22_短期老健.Code特定処遇改善加算Ⅰ = Mid$(ss(i), 1, 4) : i += 1
        cNew月間スケジュール22_短期老健.Code特定処遇改善加算Ⅱ = Mid$(ss(i), 1, 4) : i += 1

    End Sub


    ''' <summary>
    ''' Returns the preventive short-stay code for category 25. The name is assembled in a fixed
    ''' order: prefix and facility class, room variant, support level digit, optional ・夜, optional
    ''' ・超 or ・欠, and optional ・未. For example, class 1, staffing 1, room 2 and 要支援１ with no other
    ''' conditions gives "予老短Ⅰⅲ１".
    ''' </summary>
    Public Sub Get_25_ServiceCode(iDate As Date, iKyoju As String, iGenzanKubun As String, iYokaigodo As String, iYakan As String, iUnit As String, ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String, jjV2_詳細_介護予防短期老健_施設区分 As String, jjV2_詳細_介護予防短期老健_従来型または強化型 As String, jjV2_詳細_介護予防短期老健_ユニットケア体制 As String, jjV2_詳細_介護予防短期老健_職員欠員 As String, jjV2_詳細_介護予防短期老健_夜間勤務条件 As String)
        Dim s As String
        Dim ss() As String
        Dim namae As String
        Dim i As Integer
        Dim flg_基本型 As Boolean
        Dim gentaku_string As String

        oMeisyo = ""
        oCode = ""
        oMsg = ""
        gentaku_string = ""

        ' Only when iGenzanKubun mentions neither なし, 超 nor 欠 is the staff-vacancy detail checked.
        ' A value above 1 rewrites the local copy to "職員欠員", whose 欠 later appends "・欠". The
        ' caller's string is unaffected because the parameter is passed by value.
        If InStr(iGenzanKubun, "なし") > 0 OrElse
           InStr(iGenzanKubun, "超") > 0 Then
        ElseIf InStr(iGenzanKubun, "欠") <= 0 Then
            '人員基準欠員による減算を確認する
            If fc.ToInt(jjV2_詳細_介護予防短期老健_職員欠員, False) > 1 Then
                iGenzanKubun = "職員欠員"
            End If
        End If

        '施設区分 ---------------------------------------------------------------------------------------------------------------
        flg_基本型 = False

        ' Any class text containing "A" is treated as class 10; all other text goes through
        ' fc.ToInt.
        Dim shisetsu_kubun As Integer = If(jjV2_詳細_介護予防短期老健_施設区分.Contains("A"), 10, fc.ToInt(jjV2_詳細_介護予防短期老健_施設区分, False))

        ' Odd classes 1, 5, 7 and 9 use the 予老短 prefix, and even classes 2, 6, 8 and 10 use 予ユ老短.
        ' flg_基本型 marks the even group, which accepts only unit room types 3 and 4 and may take
        ' the ・未 suffix. Classes 0, 3, 4 and anything above 10 stop here with a message.
        Select Case shisetsu_kubun
            Case 1, 5, 7, 9
                gentaku_string = "予老短"
            Case 2, 6, 8, 10
                gentaku_string = "予ユ老短"
                flg_基本型 = True
            Case Else
                oMsg = "施設区分が未定義(" & jjV2_詳細_介護予防短期老健_施設区分 & ")"
                Exit Sub
        End Select

        ' Indexed directly by the class number 0 to 10. For example, class 6 yields "予ユ老短Ⅱ". The
        ' blank slots at 3 and 4 are never reached, because those classes are rejected above.
        Dim s施設区分() As String = {"", "Ⅰ", "Ⅰ", "", "", "Ⅱ", "Ⅱ", "Ⅲ", "Ⅲ", "Ⅳ", "Ⅳ"}
        gentaku_string += s施設区分(shisetsu_kubun)

        '従来型(01)か　強化型(02)か ---------------------------------------------------------------------------------------------------------------
        Dim juraikata_or_kyokatan As Integer = fc.ToInt(jjV2_詳細_介護予防短期老健_従来型または強化型, False)
        ' Only staffing types 1 and 2 pass. For class Ⅲ the message calls type 1 基本型; otherwise it
        ' calls it 従来型.
        Select Case juraikata_or_kyokatan
            Case 1, 2
            Case Else
                oMsg = "人員区分が1." & CStr(IIf("Ⅲ" = s施設区分(shisetsu_kubun), "基本型", "従来型")) & " または、2.強化型ではありません" & "(" & jjV2_詳細_介護予防短期老健_従来型または強化型 & ")"
                Exit Sub
        End Select

        '居住室の種類
        Dim i居住室の種類 As Integer
        ' For class Ⅰ, room and staffing type together pick one of four variants. For example, a
        ' non-unit room 2 with staffing 2 gives ⅳ. For the other classes only the room type
        ' chooses ⅰ or ⅱ, and the staffing type is merely validated.
        Select Case s施設区分(shisetsu_kubun) '施設区分に掛かる表のため
            Case "Ⅰ"
                i居住室の種類 = fc.ToInt(iKyoju, False)
                If Not flg_基本型 Then

                    If i居住室の種類 = 1 Then
                        If juraikata_or_kyokatan = 1 Then
                            gentaku_string += "ⅰ"
                        Else
                            gentaku_string += "ⅱ"
                        End If
                    ElseIf i居住室の種類 = 2 Then
                        If juraikata_or_kyokatan = 1 Then
                            gentaku_string += "ⅲ"
                        Else
                            gentaku_string += "ⅳ"
                        End If
                    Else
                        oMsg = "居住の種類は、従来型個室か多床室です"
                        Exit Sub
                    End If
                Else
                    If i居住室の種類 = 3 Then
                        If juraikata_or_kyokatan = 1 Then gentaku_string += "ⅰ" Else gentaku_string += "ⅱ"
                    ElseIf i居住室の種類 = 4 Then
                        If juraikata_or_kyokatan = 1 Then gentaku_string += "ⅲ" Else gentaku_string += "ⅳ"
                    Else
                        oMsg = "居住の種類は、ユニット型個室かユニット型個室的多床室です"
                        Exit Sub
                    End If

                End If

                '2021/3/23 要介護度の要素ⅰⅱの要素を抜け 2021/3/12 flg_基本型 のⅱⅳのⅰⅲ化を取り消し

            Case Else
                i居住室の種類 = fc.ToInt(iKyoju, False)
                If Not flg_基本型 Then
                    If i居住室の種類 = 1 Then
                        gentaku_string += "ⅰ"
                    ElseIf i居住室の種類 = 2 Then
                        gentaku_string += "ⅱ"
                    Else
                        oMsg = "居住の種類は、従来型個室か多床室です"
                        Exit Sub
                    End If
                Else
                    If i居住室の種類 = 3 Then
                        gentaku_string += "ⅰ"
                    ElseIf i居住室の種類 = 4 Then
                        gentaku_string += "ⅱ"
                    Else
                        oMsg = "居住の種類は、ユニット型個室かユニット型個室的多床室です"
                        Exit Sub
                    End If
                End If

        End Select

        ' Only the two support levels are accepted. Mid(…, 4, 1) takes the full-width digit, so
        ' "要支援２" appends "２". All 要介護 levels are rejected.
        If "要支援１" = iYokaigodo OrElse
           "要支援２" = iYokaigodo Then
            gentaku_string += Mid(iYokaigodo, 4, 1)
        Else
            oMsg = "要介護度が取得できません"
            Exit Sub
        End If

        '夜間勤務条件、「6」なら    の後に追加
        If "" = iYakan Then iYakan = jjV2_詳細_介護予防短期老健_夜間勤務条件
        If "6" = Mid(iYakan, 1, 1) Then gentaku_string += "・夜"

        ' 超 takes precedence over 欠, so at most one of the two suffixes is appended.
        If InStr(iGenzanKubun, "超") > 0 Then
            gentaku_string += "・超"
        ElseIf InStr(iGenzanKubun, "欠") > 0 Then
            gentaku_string += "・欠"
        End If

        'ユニットケア体制、「2」なら「・未」を追加
        If "" = iUnit Then iUnit = jjV2_詳細_介護予防短期老健_ユニットケア体制
        If flg_基本型 Then
            If "2" = Mid(iUnit, 1, 1) Then gentaku_string += "・未"
        End If


        ' Master entries hold the code in characters 1–4 and the name from character 12. The
        ' comparison is an exact whole-string match, and the first matching entry wins.
        ss = Get介護保険マスタ(iDate, "25")

        For i = 0 To UBound(ss)
            s = ss(i)
            namae = Mid(s, 12)
            If gentaku_string = namae Then
                oCode = Mid(s, 1, 4)
                oMeisyo = gentaku_string
                Exit Sub
            End If
        Next
        ' This is reached only when no entry matched, so oCode and oMeisyo remain empty.
        oMsg = "サービスコード取得不可"


        '不要レコードとするが、要件定義書に残しておく
        '旧名称          旧コード　          旧単位数 旧項目　　　　　　 新コード     新名称          新単位数   
        '予防短期老健①	1016301	 622	    機能訓練体制加算	126501     予防短期老健Ⅰi	  834	
        '予防短期老健②	1016302	 590	    機能訓練体制加算	133101     予防短期老健Ⅰii	  789	
        '予防短期老健③	1016303	 622	    機能訓練体制加算	126701     予防短期老健Ⅰiii	  834	
        '予防短期老健④	1016304	 590	    機能訓練体制加算	133201     予防短期老健Ⅰiv	  789	
        '予防介護老健①	1016305  463	    機能訓練体制加算	149601     予防ユニ老健Ⅰi	  625	
        '予防介護老健②	1016306	 430	    機能訓練体制加算	149701     予防ユニ老健Ⅰii	  581	
        '予防介護老健③	1016307	 695	    機能訓練体制加算	150401     予防短期老健Ⅱi	  933	
        '予防介護老健④	1016308	 695	    機能訓練体制加算	150501     予防短期老健Ⅱii	  933	
        '予防介護老健⑤	1016309  656	    機能訓練体制加算	150601     予防短期老健Ⅲ	  880	
        '予防介護老健⑥	1016310	 567	    機能訓練体制加算	151101     予防短期老健Ⅳ	  762	
        '予防介護老健⑦	1016311	 695	    機能訓練体制加算	149901     予防医療院Ⅰ	  933	
        '予防介護老健⑧	1016312	 588	    機能訓練体制加算	150001     予防医療院Ⅱ	  789	
        '予防介護老健⑨	1016313	 829	    機能訓練体制加算	150101     予防医療院Ⅲ	  1112	
        '予防介護老健⑩	1016314	 512	    機能訓練体制加算	150201     予防医療院Ⅳ	  687	
        '予老短⑯夜勤職員配置加算Ⅲ	1016397	105	24	月/日	130100     予防老健短期入所療養介護費(Ⅰ)イ(1)	791	単位/日
        '予老短⑰夜勤職員配置加算Ⅲ	1016397	105	24	月/日	130800     予防老健短期入所療養介護費(Ⅰ)イ(2)	711	単位/日
        '予老短⑱夜勤職員配置加算Ⅳ	1016398	91	24	月/日	130700     予防老健短期入所療養介護費(Ⅰ)ロ(1)	697	単位/日
        '予老短⑲夜勤職員配置加算Ⅳ	1016398	91	24	月/日	131300     予防老健短期入所療養介護費(Ⅰ)ロ(2)	626	単位/日
        '予老短⑳夜勤職員配置加算Ⅲ	1016399	47	24	月/日	147400     予ユ老短入所療養介護費(Ⅰ)イ(1)	456	単位/日
        '予老短(21)	夜勤職員配置加算Ⅳ	1016400	27	24	月/日	147500     予ユ老短入所療養介護費(Ⅰ)ロ(1)	427	単位/日

        '不要レコードとするが、要件定義書に残しておく
        '内容	新項目	コード	単位	単位数	根拠
        'サービス提供体制強化加算(Ⅰ)	A	5001001	1月	420	220601 
        'サービス提供体制強化加算(Ⅰ)	L	5001003	1月	120	212901 
        'サービス提供体制強化加算(Ⅱ)		5001006	1月	408	212701 
        'サービス提供体制強化加算(Ⅲ)	I	5001008	1月	6	212801 

    End Sub
    Public Sub InitServiceCodeTable_25()

    End Sub
    ''' <summary>
    ''' Builds "短期特定施設生活介護" plus the care level digit, such as "短期特定施設生活介護３". If the reduction text
    ''' contains 欠, it adds "・人欠". Support levels are rejected, and unlike category 25 there is no 超
    ''' suffix and no staff-detail fallback.
    ''' </summary>
    Public Sub Get_27_ServiceCode(iDate As Date, iGenzanKubun As String, iYokaigodo As String, ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String)
        Dim s As String
        Dim ss() As String
        Dim gentaku_string As String
        Dim namae As String
        Dim i As Integer

        oMeisyo = ""
        oCode = ""
        oMsg = ""
        gentaku_string = "短期特定施設生活介護"

        Select Case iYokaigodo
            Case "要介護１" : gentaku_string += "１"
            Case "要介護２" : gentaku_string += "２"
            Case "要介護３" : gentaku_string += "３"
            Case "要介護４" : gentaku_string += "４"
            Case "要介護５" : gentaku_string += "５"
            Case Else
                oMsg = "要介護度が不正(" & iYokaigodo & ")"
                Exit Sub
        End Select

        If InStr(iGenzanKubun, "欠") > 0 Then gentaku_string += "・人欠"

        ss = Get介護保険マスタ(iDate, "27")

        ' Uses the same lookup as category 25: the code comes from characters 1–4 of the first
        ' entry whose text from character 12 equals the built name.
        For i = 0 To UBound(ss)
            s = ss(i)
            namae = Mid(s, 12)
            If gentaku_string = namae Then
                oCode = Mid(s, 1, 4)
                oMeisyo = gentaku_string
                Exit Sub
            End If
        Next
        oMsg = "サービスコード取得不可"
    End Sub
    ''' <summary>
    ''' Reads the category 27 add-on codes into the 特定施設短期 schedule object by the same positional
    ''' scan used for category 22.
    ''' </summary>
    Public Sub InitServiceCodeTable_27()
        Dim i As Integer
        Dim ss() As String

        ' Passes the same fixed far-future date as the category 22 initializer rather than a
        ' billing date.
        ss = Get介護保険マスタ(#12/31/2099#, "27")      '短期特定施設生活介護			夜間看護体制加算			

        '夜間看護体制加算

        '条件指定は省略 2021/4/8

        i = 0
        For i = 0 To UBound(ss)
            If 0 < InStr(ss(i), "加算") Then
                Exit For
            End If
        Next

        ' These thirteen fields depend on master order just like the category 22 list. Each one
        ' consumes the next entry after the first "加算" entry.
        c月間スケジュール27_特定施設短期.Code夜間看護体制加算 = Mid$(ss(i), 1, 4) : i += 1
        c月間スケジュール27_特定施設短期.Code若年性認知症入居者受入加算 = Mid$(ss(i), 1, 4) : i += 1

        c月間スケジュール27_特定施設短期.Codeサービス提供体制加算Ⅰイ = Mid$(ss(i), 1, 4) : i += 1
        c月間スケジュール27_特定施設短期.Codeサービス提供体制加算Ⅰロ = Mid$(ss(i), 1, 4) : i += 1
        c月間スケジュール27_特定施設短期.Codeサービス提供体制加算Ⅱ = Mid$(ss(i), 1, 4) : i += 1
        c月間スケジュール27_特定施設短期.Codeサービス提供体制加算Ⅲ = Mid$(ss(i), 1, 4) : i += 1
        c月間スケジュール27_特定施設短期.Code処遇改善加算Ⅰ = Mid$(ss(i), 1, 4) : i += 1
        c月間スケジュール27_特定施設短期.Code処遇改善加算Ⅱ = Mid$(ss(i), 1, 4) : i += 1
        c月間スケジュール27_特定施設短期.Code処遇改善加算Ⅲ = Mid$(ss(i), 1, 4) : i += 1
        c月間スケジュール27_特定施設短期.Code処遇改善加算Ⅳ = Mid$(ss(i), 1, 4) : i += 1
        c月間スケジュール27_特定施設短期.Code処遇改善加算Ⅴ = Mid$(ss(i), 1, 4) : i += 1
        c月間スケジュール27_特定施設短期.Code特定処遇改善加算Ⅰ = Mid$(ss(i), 1, 4) : i += 1
        c月間スケジュール27_特定施設短期.Code特定処遇改善加算Ⅱ = Mid$(ss(i), 1, 4) : i += 1

    End Sub


    ''' <summary>
    ''' Mirrors Get_27_ServiceCode with the 短期地域特定施設生活介護 prefix and the "28" master, so "要介護５" with
    ''' a 欠 reduction becomes "短期地域特定施設生活介護５・人欠".
    ''' </summary>
    Public Sub Get_28_ServiceCode(iDate As Date, iGenzanKubun As String, iYokaigodo As String, ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String)
        Dim s As String
        Dim ss() As String
        Dim gentaku_string As String
        Dim namae As String
        Dim i As Integer

        oMeisyo = ""
        oCode = ""
        oMsg = ""
        gentaku_string = "短期地域特定施設生活介護"

        Select Case iYokaigodo
            Case "要介護１" : gentaku_string += "１"
            Case "要介護２" : gentaku_string += "２"
            Case "要介護３" : gentaku_string += "３"
            Case "要介護４" : gentaku_string += "４"
            Case "要介護５" : gentaku_string += "５"
            Case Else
                oMsg = "要介護度が不正(" & iYokaigodo & ")"
                Exit Sub
        End Select

        If InStr(iGenzanKubun, "欠") > 0 Then gentaku_string += "・人欠"

        ss = Get介護保険マスタ(iDate, "28")

        For i = 0 To UBound(ss)
            s = ss(i)
            namae = Mid(s, 12)
            If gentaku_string = namae Then
                oCode = Mid(s, 1, 4)
                oMeisyo = gentaku_string
                Exit Sub
            End If
        Next
        oMsg = "サービスコード取得不可"

    End Sub
    Public Sub InitServiceCodeTable_28()
        Dim i As Integer
        Dim ss() As String

        ' Passes Date.MinValue instead of the far-future date used by the other two initializers,
        ' so which entries come back depends on how Get介護保険マスタ filters by date.
        ss = Get介護保険マスタ(Date.MinValue, "28")      '短期地域特定施設生活介護	   	夜間看護体制加算			

        '夜間看護体制加算

        '条件指定は省略 2021/4/9

        i = 0
        For i = 0 To UBound(ss)
            If 0 < InStr(ss(i), "加算") Then
                Exit For
            End If
        Next

        ' Only one add-on is read for category 28. It is stored on the category 27 schedule
        ' object, so both categories share that object.
        c月間スケジュール27_特定施設短期.Code地域特定施設_夜間看護体制加算 = Mid$(ss(i), 1, 4) : i += 1

    End Sub

End Module
