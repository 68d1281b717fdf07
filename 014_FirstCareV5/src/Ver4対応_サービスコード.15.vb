' Builds the service name for a short-stay medical care service of kind "23", then looks that name
' up to return its code. The name is assembled step by step in w_meisyo from the facility settings
' passed in (facility type, staffing class, unit care, staff shortage, night-shift condition) and
' from the caller's choices (residence type, care level or day-stay time band, reduction, night
' code). Each step adds a suffix or checks that the combination is allowed. Any rejected
' combination puts a message in oMsg and returns at once. Only a complete name that matches a row
' of Get介護保険マスタ for iDate produces oCode and oMeisyo.
Partial Module Ver4対応_サービスコード
    ''' <summary>
    ''' The jjV2 parameters are facility-level settings: their first character is used as a code,
    ''' and they fill in for empty caller values. iGenzanKubun, iYakan and iUnit are ByVal, so when
    ''' they are normalised or filled in below, only the local copies change. On failure, oCode and
    ''' oMeisyo stay empty and oMsg is non-empty.
    ''' </summary>
    Public Sub Get_23_ServiceCode( _
            ByVal iDate As Date, _
            ByVal iKyoju As String, _
            ByVal iGenzanKubun As String, _
            ByVal iYokaigodo As String, _
            ByVal iIsHigaeri As Boolean, _
            ByVal i日帰り_算定時間区分 As String, _
            ByVal iYakan As String, _
            ByVal iUnit As String, _
            ByRef oMeisyo As String, _
            ByRef oCode As String, _
            ByRef oMsg As String, _
            ByVal jjV2_詳細_短期医療_施設区分 As String, _
            ByVal jjV2_詳細_短期医療_人員区分 As String, _
            ByVal jjV2_詳細_短期医療_ユニットケア体制 As String, _
            ByVal jjV2_詳細_短期医療_職員欠員 As String, _
            ByVal jjV2_詳細_短期医療_夜間勤務条件 As String _
            )

        ' Every Exit Sub below either sets oMsg or fills both outputs, so clearing all three first
        ' keeps the outputs consistent on every path.
        oMsg = ""
        oMeisyo = ""
        oCode = ""

        Dim bIsユニット As Boolean

        Dim w_meisyo As String = "" ' サービス名称
        ''' 欠員による配置
        If (0 < InStr(iGenzanKubun, "なし")) OrElse (0 < InStr(iGenzanKubun, "超")) Then
            ' do nothing
        Else
            ' This branch only runs for a reduction that is empty or mentions "欠", and that has
            ' neither "なし" nor "超". A facility shortage setting whose first character isn't "1"
            ' replaces it. Otherwise a non-empty value becomes "4.介護職員" and an empty one becomes
            ' "1.なし". For example, "" with a facility setting of "3.xxx" gives "3.xxx", and ""
            ' with a setting of "" gives "1.なし".
            If ("" = iGenzanKubun) OrElse (0 < InStr(iGenzanKubun, "欠")) Then
                If ("" <> jjV2_詳細_短期医療_職員欠員) AndAlso ("1" <> Mid(jjV2_詳細_短期医療_職員欠員, 1, 1)) Then
                    iGenzanKubun = jjV2_詳細_短期医療_職員欠員
                Else
                    If ("" <> iGenzanKubun) AndAlso ("なし" <> iGenzanKubun) Then
                        iGenzanKubun = "4.介護職員"
                    End If
                End If

                If "" = iGenzanKubun Then
                    iGenzanKubun = "1.なし"
                End If
            End If
        End If
        ' A bare "なし" skipped the block above. Giving it the "1." prefix makes the later
        ' first-character "1" tests treat it as "no reduction".
        If ("なし" = iGenzanKubun) Then
            iGenzanKubun = "1.なし"
        End If

        '''' 算定条件チェック

        Dim w_施設区分 As String = Mid(jjV2_詳細_短期医療_施設区分, 1, 1)
        Dim w_人員区分 As String = Mid(jjV2_詳細_短期医療_人員区分, 1, 1)
        ' Facility codes 6, 7, 8 and C mark unit-type facilities; any other code leaves bIsユニット
        ' False. This flag decides the residence-type error text, skips the 病院/認知症 reduction
        ' checks, and enables the unit-care suffix.
        Select Case Mid(w_施設区分, 1, 1)
            Case "6", "7", "8" '* 事業所情報の施設区分が、「6.ユニット型病院」「7.ユニット型診療所」「8.ユニット型認知症」の場合
                bIsユニット = True
            Case Else
                Select Case Mid(w_施設区分, 1, 1)
                    Case "C" '* 事業所情報の施設区分が、「C.ユニット型病院経過型」の場合
                        bIsユニット = True
                End Select
        End Select

        ' （日帰り）施設基本情報・ 減算適用欄
        If iIsHigaeri Then '(日帰りショートの場合)
            ' For day stays, no table is used: the facility code alone picks the base name. For
            ' hospital codes 1, 6, A and C, any reduction whose first character isn't "1" switches
            ' to the shorter "特定病院療短". Any other code leaves the name empty.
            Dim tm_施設区分 As String = w_施設区分
            Select Case tm_施設区分
                Case "1", "6", "A", "C"
                    w_meisyo = "特定病院療養短期"
                    If "1" <> Mid(iGenzanKubun, 1, 1) Then w_meisyo = "特定病院療短"

                Case "2", "7" '* 事業所情報の施設区分が、「2.診療所｣「7.ユニット型診療所」の場合
                    w_meisyo = "特定診療所短期"

                Case "3", "B", "8"
                    w_meisyo = "特定認知症型短期"

                Case Else
                    ' nodo
            End Select

            ' 2016.03.18
            Select Case Mid(i日帰り_算定時間区分, 1, 1)
                ' For a day stay, the time band takes the place of the care level: a first
                ' character of 4, 6 or 8 appends a full-width １, ２ or ３. Any other value is
                ' rejected.
                Case "4"
                    w_meisyo = w_meisyo & "１"
                Case "6"
                    w_meisyo = w_meisyo & "２"
                Case "8"
                    w_meisyo = w_meisyo & "３"
                Case Else
                    oMsg = "3H以上4H未満・4H以上6H未満・6H以上8H未満のいずれかを選択して下さい"
                    Exit Sub
            End Select
        Else
            '（通常）施設基本情報・ 減算適用欄
            Dim w_マスタ(,) = {{"病院療養短期Ⅰⅰ    ", "1.病院療養型", "2.Ⅰ型強化型以外", "1.個室　"}, _
                               {"病院療養短期Ⅰⅱ    ", "1.病院療養型", "5.Ⅰ型強化型Ａ　", "1.個室　"}, _
                               {"病院療養短期Ⅰⅲ    ", "1.病院療養型", "6.Ⅰ型強化型Ｂ　", "1.個室　"}, _
                               {"病院療養短期Ⅰⅳ    ", "1.病院療養型", "2.Ⅰ型強化型以外", "2.多床室"}, _
                               {"病院療養短期Ⅰⅴ    ", "1.病院療養型", "5.Ⅰ型強化型Ａ　", "2.多床室"}, _
                               {"病院療養短期Ⅰⅵ    ", "1.病院療養型", "6.Ⅰ型強化型Ｂ　", "2.多床室"}, _
                               {"病院療養短期Ⅱⅰ    ", "1.病院療養型", "3.Ⅱ型強化型以外", "1.個室　"}, _
                               {"病院療養短期Ⅱⅱ    ", "1.病院療養型", "7.Ⅱ型強化型Ａ　", "1.個室　"}, _
                               {"病院療養短期Ⅱⅲ    ", "1.病院療養型", "3.Ⅱ型強化型以外", "2.多床室"}, _
                               {"病院療養短期Ⅱⅳ    ", "1.病院療養型", "7.Ⅱ型強化型Ａ　", "2.多床室"}, _
                               {"病院療養短期Ⅲⅰ    ", "1.病院療養型", "4.Ⅲ型　　　　　", "1.個室　"}, _
                               {"病院療養短期Ⅲⅱ    ", "1.病院療養型", "4.Ⅲ型　　　　　", "2.多床室"}, _
                               {"病院経過短期Ⅰⅰ    ", "A.病院経過型", "2.Ⅰ型　　　　　", "1.個室　"}, _
                               {"病院経過短期Ⅰⅱ    ", "A.病院経過型", "2.Ⅰ型　　　　　", "2.多床室"}, _
                               {"病院経過短期Ⅱⅰ    ", "A.病院経過型", "3.Ⅱ型　　　　　", "1.個室　"}, _
                               {"病院経過短期Ⅱⅱ    ", "A.病院経過型", "3.Ⅱ型　　　　　", "2.多床室"}, _
                               {"ユ型病院療養短期Ⅰ  ", "6.ユ型療養型", "1.強化型以外　　", "3.ユ個室"}, _
                               {"ユ型病院療養短期Ⅱ  ", "6.ユ型療養型", "2.強化型Ａ　　　", "3.ユ個室"}, _
                               {"ユ型病院療養短期Ⅲ  ", "6.ユ型療養型", "3.強化型Ｂ　　　", "3.ユ個室"}, _
                               {"ユ型病院療養短期Ⅳ  ", "6.ユ型療養型", "1.強化型以外　　", "4.準個室"}, _
                               {"ユ型病院療養短期Ⅴ  ", "6.ユ型療養型", "2.強化型Ａ　　　", "4.準個室"}, _
                               {"ユ型病院療養短期Ⅵ  ", "6.ユ型療養型", "3.強化型Ｂ　　　", "4.準個室"}, _
                               {"ユ型病院経過短期Ⅰ  ", "C.ユ病院経過", "　　　　　　　　", "3.ユ個室"}, _
                               {"ユ型病院経過短期Ⅱ  ", "C.ユ病院経過", "　　　　　　　　", "4.準個室"}, _
                               {"診療所短期Ⅰⅰ      ", "2.診療所型  ", "1.Ⅰ型強化型以外", "1.個室　"}, _
                               {"診療所短期Ⅰⅱ      ", "2.診療所型  ", "3.Ⅰ型強化型Ａ　", "1.個室　"}, _
                               {"診療所短期Ⅰⅲ      ", "2.診療所型  ", "4.Ⅰ型強化型Ｂ　", "1.個室　"}, _
                               {"診療所短期Ⅰⅳ      ", "2.診療所型  ", "1.Ⅰ型強化型以外", "2.多床室"}, _
                               {"診療所短期Ⅰⅴ      ", "2.診療所型  ", "3.Ⅰ型強化型Ａ　", "2.多床室"}, _
                               {"診療所短期Ⅰⅵ      ", "2.診療所型  ", "4.Ⅰ型強化型Ｂ　", "2.多床室"}, _
                               {"診療所短期Ⅱⅰ      ", "2.診療所型  ", "　　　　　　　　", "1.個室　"}, _
                               {"診療所短期Ⅱⅱ      ", "2.診療所型  ", "　　　　　　　　", "2.多床室"}, _
                               {"ユ型診療所短期Ⅰ    ", "7.ユ型診療所", "1.強化型以外　　", "3.ユ個室"}, _
                               {"ユ型診療所短期Ⅱ    ", "7.ユ型診療所", "2.強化型Ａ　　　", "3.ユ個室"}, _
                               {"ユ型診療所短期Ⅲ    ", "7.ユ型診療所", "3.強化型Ｂ　　　", "3.ユ個室"}, _
                               {"ユ型診療所短期Ⅳ    ", "7.ユ型診療所", "1.強化型以外　　", "4.準個室"}, _
                               {"ユ型診療所短期Ⅴ    ", "7.ユ型診療所", "2.強化型Ａ　　　", "4.準個室"}, _
                               {"ユ型診療所短期Ⅵ    ", "7.ユ型診療所", "3.強化型Ｂ　　　", "4.準個室"}, _
                               {"認知症型短期Ⅰⅰ    ", "3.認知症型　", "5.Ⅰ型　　      ", "1.個室　"}, _
                               {"認知症型短期Ⅰⅱ    ", "3.認知症型　", "5.Ⅰ型　　      ", "2.多床室"}, _
                               {"認知症型短期Ⅱⅰ    ", "3.認知症型　", "6.Ⅱ型　　      ", "1.個室　"}, _
                               {"認知症型短期Ⅱⅱ    ", "3.認知症型　", "6.Ⅱ型　　      ", "2.多床室"}, _
                               {"認知症型短期Ⅲⅰ    ", "3.認知症型　", "7.Ⅲ型　　      ", "1.個室　"}, _
                               {"認知症型短期Ⅲⅱ    ", "3.認知症型　", "7.Ⅲ型　　      ", "2.多床室"}, _
                               {"認知症型短期Ⅳⅰ    ", "3.認知症型　", "8.Ⅵ型　　      ", "1.個室　"}, _
                               {"認知症型短期Ⅳⅱ    ", "3.認知症型　", "8.Ⅵ型　　      ", "2.多床室"}, _
                               {"認知症型短期Ⅴⅰ    ", "3.認知症型　", "9.Ⅴ型　　      ", "1.個室　"}, _
                               {"認知症型短期Ⅴⅱ    ", "3.認知症型　", "9.Ⅴ型　　      ", "2.多床室"}, _
                               {"認知症経過型短期Ⅰ  ", "B.認知症経過", "　　　　　      ", "1.個室　"}, _
                               {"認知症経過型短期Ⅱ  ", "B.認知症経過", "　　　　　      ", "2.多床室"}, _
                               {"ユ型認知症型短期Ⅰⅰ", "8.ユ型認知症", "1.Ⅰ型　　      ", "3.ユ個室"}, _
                               {"ユ型認知症型短期Ⅰⅱ", "8.ユ型認知症", "1.Ⅰ型　　      ", "4.準個室"}, _
                               {"ユ型認知症型短期Ⅱⅰ", "8.ユ型認知症", "2.Ⅱ型　　      ", "3.ユ個室"}, _
                               {"ユ型認知症型短期Ⅱⅱ", "8.ユ型認知症", "2.Ⅱ型　　      ", "4.準個室"}}
            ' Each table row holds the name, the facility code, the staffing class (blank means
            ' any) and the residence code; only the first character of columns 1 to 3 is compared.
            ' The checks run in this order on purpose: "個室的" and "ユ" come before the plain "個室"
            ' test, because unit-type values also contain "個室". So "ユニット型個室" gives "3" rather than
            ' "1", and text with none of the keys stays "0", which matches no row.
            Dim w_居住の種類 As String = "0"
            If 0 < InStr(iKyoju, "個室的") Then
                w_居住の種類 = "4"
            ElseIf 0 < InStr(iKyoju, "ユ") Then
                w_居住の種類 = "3"
            ElseIf 0 < InStr(iKyoju, "多床室") Then
                w_居住の種類 = "2"
            ElseIf 0 < InStr(iKyoju, "個室") Then
                w_居住の種類 = "1"
            End If

            Dim bbIsExistS As Boolean = False
            Dim bbIsMatchS As Boolean = False
            Dim bbIsMatchNinzu As Boolean = False
            ' The first row matching facility, staffing class and residence wins. For example,
            ' facility "1…", staffing "5…" and "多床室" select 病院療養短期Ⅰⅴ. The three flags record how
            ' far matching got, so the error below names the first mismatch.
            For i = 0 To UBound(w_マスタ, 1)
                Dim tm_施設区分 As String = Mid(w_マスタ(i, 1), 1, 1)
                Dim tm_ユニット型 As String = Mid(w_マスタ(i, 2), 1, 1)
                Dim tm_居住の種類 As String = Mid(w_マスタ(i, 3), 1, 1)
                If Mid(w_施設区分, 1, 1) = tm_施設区分 Then
                    bbIsExistS = True
                    If "" = Trim(tm_ユニット型) OrElse Mid(w_人員区分, 1, 1) = tm_ユニット型 Then
                        bbIsMatchS = True
                        If w_居住の種類 = tm_居住の種類 Then

                            bbIsMatchNinzu = True

                            w_meisyo = Trim(w_マスタ(i, 0))

                            Exit For
                        End If
                    End If
                End If
            Next

            '''' 算定条件チェック
            If bbIsMatchNinzu Then
                ' すべて一致
            Else

                ' The messages follow the matching order. If the facility code has no rows, that
                ' is reported. If the code exists but the staffing class doesn't fit it, that is
                ' reported. If both fit, only the residence type failed, and the accepted types
                ' depend on the unit flag.
                If bbIsExistS Then

                    If bbIsMatchS Then

                        If (bIsユニット) Then
                            oMsg = "居住の種類は「ユニット型個室」か「ユニット型個室的多床室」です"
                        Else
                            oMsg = "居住の種類は「従来型個室」か「多床室」です"
                        End If
                    Else
                        oMsg = "事業所情報の人員区分が不正(" & jjV2_詳細_短期医療_人員区分 & ") 施設区分=" & jjV2_詳細_短期医療_施設区分
                    End If
                Else
                    oMsg = "事業所情報の施設区分が不正(" & jjV2_詳細_短期医療_施設区分 & ")"
                End If
                Exit Sub
            End If

            ' （通常）施設基本情報・ 減算適用欄
            If ("" <> Trim(iGenzanKubun)) AndAlso (0 = InStr(iGenzanKubun, "なし")) Then
                w_meisyo = Replace(w_meisyo, "病院療養短期", "病院療短")
                w_meisyo = Replace(w_meisyo, "ユ型病院療養短期", "ユ型病院療短")
                w_meisyo = Replace(w_meisyo, "病院経過短期", "病院経短")
            End If
        End If

        ' （日帰り）施設基本情報・ サービス種類欄
        ' （通常）施設基本情報・ サービス種類欄
        If iIsHigaeri = False Then
            ' Only exact 要介護１ to ５ are accepted here, each appending the matching full-width
            ' digit; day stays already received their digit from the time band.
            Select Case iYokaigodo
                Case "要介護１"
                    w_meisyo = w_meisyo & "１"
                Case "要介護２"
                    w_meisyo = w_meisyo & "２"
                Case "要介護３"
                    w_meisyo = w_meisyo & "３"
                Case "要介護４"
                    w_meisyo = w_meisyo & "４"
                Case "要介護５"
                    w_meisyo = w_meisyo & "５"
                Case Else
                    oMsg = "要介護度が不正(" & iYokaigodo & ")"
                    Exit Sub
            End Select
        End If

        ' An empty night code is filled from the facility setting's first character, but only when
        ' that setting mentions "加算" or "減算". Otherwise iYakan stays empty.
        If ("" = iYakan) Then
            If (0 < InStr(jjV2_詳細_短期医療_夜間勤務条件, "加算")) OrElse (0 < InStr(jjV2_詳細_短期医療_夜間勤務条件, "減算")) Then

                iYakan = Mid(jjV2_詳細_短期医療_夜間勤務条件, 1, 1)
            End If
        End If

        '（通常）施設基本情報・ 看護職員夜勤減算ケア種類欄
        If (0 < InStr(w_meisyo, "病院")) Then
            If (6 = FCLib.fc.ToInt(iYakan, False)) Then
                If "1" = Mid(iGenzanKubun, 1, 1) Then
                    w_meisyo = w_meisyo & "・夜勤減"
                Else
                    w_meisyo = w_meisyo & "・夜減"
                End If
            Else
                '（日帰り）施設基本情報・ 夜勤減算ケア種類欄
                If (iIsHigaeri = True) Then
                    If (2 <= FCLib.fc.ToInt(iYakan, False)) Then
                        oMsg = "「日帰りショート」では『加算Ⅰ～加算Ⅳ』は指定できません"
                        Exit Sub
                    End If
                End If
            End If
        Else
            ' Clinic and dementia names accept no night code of 2 or above, and that includes 6.
            If (2 <= FCLib.fc.ToInt(iYakan, False)) Then
                oMsg = "施設区分が「病院～」以外は『夜間勤務条件』を指定できません"
                Exit Sub
            End If
        End If

        '（通常・日帰り）施設基本情報・職種１欄
        If (0 < InStr(iGenzanKubun, "超")) Then
            w_meisyo = w_meisyo & "・定超"
        ElseIf ("1" <> Mid(iGenzanKubun, 1, 1)) Then
            If (0 < InStr(w_meisyo, "病院")) AndAlso (Not bIsユニット) Then
                ' For non-unit hospital names, the allowed staffing class depends on the name.
                ' Reductions 2 to 4, 正看 or 届出なし need staffing class 4 (or a 特定 day-stay name) when
                ' the name contains "療", and class 3 when it contains 経過 or 経短. For example,
                ' 病院療短Ⅰⅰ with staffing class 2 is rejected.
                If (2 = FCLib.fc.ToInt(iGenzanKubun, False)) OrElse (3 = FCLib.fc.ToInt(iGenzanKubun, False)) OrElse (4 = FCLib.fc.ToInt(iGenzanKubun, False)) OrElse (0 < InStr(iGenzanKubun, "正看")) OrElse (0 < InStr(iGenzanKubun, "届出なし")) Then
                    If (0 < InStr(w_meisyo, "療")) Then
                        If ((4 = FCLib.fc.ToInt(w_人員区分, False)) OrElse (0 < InStr(w_meisyo, "特定"))) Then
                            '何もしない
                        Else
                            oMsg = "減算指定が不正(" & iGenzanKubun & ") 事業所情報の施設<" & jjV2_詳細_短期医療_施設区分 & "> 人員<" & jjV2_詳細_短期医療_人員区分 & ">"
                            Exit Sub
                        End If
                    ElseIf (0 < InStr(w_meisyo, "経過")) OrElse (0 < InStr(w_meisyo, "経短")) Then
                        If (3 = FCLib.fc.ToInt(w_人員区分, False)) Then
                            '何もしない
                        Else
                            oMsg = "減算指定が不正(" & iGenzanKubun & ") 事業所情報の施設<" & jjV2_詳細_短期医療_施設区分 & "> 人員<" & jjV2_詳細_短期医療_人員区分 & ">"
                            Exit Sub
                        End If
                    End If
                End If
                ' 届出あり on a name containing 経過 is only allowed with staffing class 2 or 3.
                If (0 < InStr(iGenzanKubun, "届出あり")) Then
                    If (0 < InStr(w_meisyo, "経過")) Then
                        If (2 = FCLib.fc.ToInt(w_人員区分, False)) OrElse _
                            (3 = FCLib.fc.ToInt(w_人員区分, False)) Then
                            '何もしない
                        Else
                            oMsg = "減算指定が不正(" & iGenzanKubun & ") 事業所情報の施設<" & jjV2_詳細_短期医療_施設区分 & "> 人員<" & jjV2_詳細_短期医療_人員区分 & ">"
                            Exit Sub
                        End If
                    End If
                End If
            ElseIf (0 < InStr(w_meisyo, "認知症")) AndAlso (Not bIsユニット) Then
                ' For non-unit, non-経過 dementia names, reductions 2 to 4, 正看 and 届出なし each need
                ' staffing class 5, 8 or 9, or a 特定 day-stay name.
                If (2 = FCLib.fc.ToInt(iGenzanKubun, False)) OrElse (3 = FCLib.fc.ToInt(iGenzanKubun, False)) OrElse (4 = FCLib.fc.ToInt(iGenzanKubun, False)) Then
                    If (0 = InStr(w_meisyo, "経過")) Then
                        If ((5 = FCLib.fc.ToInt(w_人員区分, False)) OrElse (8 = FCLib.fc.ToInt(w_人員区分, False)) OrElse (9 = FCLib.fc.ToInt(w_人員区分, False))) OrElse (0 < InStr(w_meisyo, "特定")) Then
                            '何もしない
                        Else
                            oMsg = "減算指定が不正(" & iGenzanKubun & ") 事業所情報の施設<" & jjV2_詳細_短期医療_施設区分 & "> 人員<" & jjV2_詳細_短期医療_人員区分 & ">"
                            Exit Sub
                        End If
                    Else
                        If (0 < InStr(w_meisyo, "経過")) Then
                            '何もしない
                        End If
                    End If
                End If
                If (0 < InStr(iGenzanKubun, "正看")) Then
                    If (0 = InStr(w_meisyo, "経過")) Then
                        If ((5 = FCLib.fc.ToInt(w_人員区分, False)) OrElse (8 = FCLib.fc.ToInt(w_人員区分, False)) OrElse (9 = FCLib.fc.ToInt(w_人員区分, False))) OrElse (0 < InStr(w_meisyo, "特定")) Then
                            '何もしない
                        Else
                            oMsg = "減算指定が不正(" & iGenzanKubun & ") 事業所情報の施設<" & jjV2_詳細_短期医療_施設区分 & "> 人員<" & jjV2_詳細_短期医療_人員区分 & ">"
                            Exit Sub
                        End If
                    Else
                        If (0 < InStr(w_meisyo, "経過")) Then
                            '何もしない
                        End If
                    End If
                End If
                If (0 < InStr(iGenzanKubun, "届出あり")) Then
                    If (0 < InStr(w_meisyo, "経過")) Then
                    End If
                End If
                If (0 < InStr(iGenzanKubun, "届出なし")) Then
                    If (0 = InStr(w_meisyo, "経過")) Then
                        If ((5 = FCLib.fc.ToInt(w_人員区分, False)) OrElse (8 = FCLib.fc.ToInt(w_人員区分, False)) OrElse (9 = FCLib.fc.ToInt(w_人員区分, False))) OrElse (0 < InStr(w_meisyo, "特定")) Then
                            '何もしない
                        Else
                            oMsg = "減算指定が不正(" & iGenzanKubun & ") 事業所情報の施設<" & jjV2_詳細_短期医療_施設区分 & "> 人員<" & jjV2_詳細_短期医療_人員区分 & ">"
                            Exit Sub
                        End If
                    Else
                        If (0 < InStr(w_meisyo, "経過")) Then
                            '何もしない
                        End If
                    End If
                End If
            End If

            ' Reductions 2 to 4 are refused for facility codes 2, 7 and 4. Otherwise they append
            ' "・欠１". 正看, 届出あり and 届出なし append "・欠３", "・欠４" and "・欠５"; 届出あり gives "・欠４" for every
            ' facility.
            If (2 = FCLib.fc.ToInt(iGenzanKubun, False)) OrElse (3 = FCLib.fc.ToInt(iGenzanKubun, False)) OrElse (4 = FCLib.fc.ToInt(iGenzanKubun, False)) Then
                If ("2" = Mid(w_施設区分, 1, 1)) OrElse ("7" = Mid(w_施設区分, 1, 1)) OrElse ("4" = Mid(w_施設区分, 1, 1)) Then
                    oMsg = "減算指定が不正(" & iGenzanKubun & ") 事業所情報の施設<" & jjV2_詳細_短期医療_施設区分 & "> 人員<" & jjV2_詳細_短期医療_人員区分 & ">"
                    Exit Sub
                End If
                w_meisyo = w_meisyo & "・欠１"
            ElseIf (InStr(iGenzanKubun, "正看") > 0) Then
                w_meisyo = w_meisyo & "・欠３"
            ElseIf (InStr(iGenzanKubun, "届出あり") > 0) Then
                If (0 < InStr(w_meisyo, "病院")) Then
                    w_meisyo = w_meisyo & "・欠４"
                ElseIf (0 < InStr(w_meisyo, "認知")) Then
                    If (0 < InStr(w_meisyo, "Ⅰ")) OrElse (0 < InStr(w_meisyo, "Ⅱ")) Then
                        w_meisyo = w_meisyo & "・欠４"
                    Else
                        w_meisyo = w_meisyo & "・欠４"
                    End If
                Else
                    w_meisyo = w_meisyo & "・欠４"
                End If
            ElseIf (InStr(iGenzanKubun, "届出なし") > 0) Then
                w_meisyo = w_meisyo & "・欠５"
            End If
        End If

        ' （通常）施設基本情報・ ユニットケア体制欄
        If (False = iIsHigaeri) Then
            If "" = iUnit Then iUnit = jjV2_詳細_短期医療_ユニットケア体制
            If (True = bIsユニット) Then
                Select Case (FCLib.fc.ToInt(iUnit, False))
                    Case 2
                        '「未」を追加
                        w_meisyo = w_meisyo & "・未"
                    Case 1
                        '何もしない
                    Case Else
                        oMsg = "ユニットケア体制が不正(" & iUnit & ")"
                        Exit Sub
                End Select
            End If
        End If
        ' （日帰り）施設基本情報・ 職種２.夜勤あり２欄
        If 0 < InStr(w_meisyo, "病院") Then
            If (0 = InStr(iGenzanKubun, "超過")) AndAlso (FCLib.fc.ToInt(iGenzanKubun, False) <= 1) AndAlso _
                    ("a" <> LCase(Mid(iGenzanKubun, 1, 1))) AndAlso _
                    ("b" <> LCase(Mid(iGenzanKubun, 1, 1))) AndAlso _
                    ("c" <> LCase(Mid(iGenzanKubun, 1, 1))) Then
                Select Case (FCLib.fc.ToInt(iYakan, False))
                    Case 1
                        '何もしない
                    Case 2, 3, 7, 5, 6
                        '何もしない
                    Case Else
                        oMsg = "事業所情報の夜間勤務条件基準が不正(" & iYakan & ")"
                        Exit Sub
                End Select
            Else
                Select Case (FCLib.fc.ToInt(iYakan, False))
                    Case 1
                        '何もしない
                    Case 2, 3, 7, 5, 6
                        '何もしない
                    Case Else
                        oMsg = "事業所情報の夜間勤務条件基準が不正(" & iYakan & ")"
                        Exit Sub
                End Select
            End If


        End If

        'サービスコードを取得する
        For Each w_row As String In Get介護保険マスタ(iDate, "23")
            If w_meisyo = Mid(w_row, 12) Then
                oCode = Mid(w_row, 1, 4)
                oMeisyo = w_meisyo
                Exit Sub
            End If
        Next
        ' Reached only when no master row carries the built name, for example when a day stay had
        ' an unhandled facility code and the name is just a digit.
        oMsg = "サービスコード取得不可"

    End Sub


End Module
