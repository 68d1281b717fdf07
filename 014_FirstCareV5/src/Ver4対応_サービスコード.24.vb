' Builds the name of a preventive short-stay medical service and looks it up in the care-insurance
' master for kind "26" to get its four-character code. The name comes from the office's facility,
' staffing, shortage, night-shift and unit-care settings, plus the caller's room type and care
' level. Get_26_ServiceCode does this in one pass. It picks a base name from a 54-row table, then
' appends suffixes in a fixed order: care level, night reduction, over-capacity or shortage, then
' unit-care shortfall. Any rule violation sets oMsg and returns early, leaving oCode and oMeisyo
' empty.
Imports FCLib

Partial Module Ver4対応_サービスコード

    ''' <summary>
    ''' Results come back only through the ByRef outputs. On success oCode and oMeisyo are set and
    ''' oMsg stays empty; on failure oMsg holds the reason. The jjV2_ parameters carry the office's
    ''' registered settings and stand in for iGenzanKubun, iYakan and iUnit when the caller leaves
    ''' those blank. Those three are ByVal, so reassigning them here never changes the caller's
    ''' values.
    ''' </summary>
    Public Sub Get_26_ServiceCode(ByVal iDate As DateTime, _
                                  ByVal iKyoju As String, _
                                  ByVal iGenzanKubun As String, _
                                  ByVal iYokaigodo As String, _
                                  ByVal iYakan As String, _
                                  ByVal iUnit As String, _
                                  ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String, _
                                  ByVal jjV2_詳細_介護予防短期医療_施設区分 As String, ByVal jjV2_詳細_介護予防短期医療_人員区分 As String, ByVal jjV2_詳細_介護予防短期医療_ユニットケア体制 As String, ByVal jjV2_詳細_介護予防短期医療_職員欠員 As String, ByVal jjV2_詳細_介護予防短期医療_夜間勤務条件 As String)

        ' Cleared first so every early Return below leaves an empty name and code next to the
        ' message.
        oMsg = ""
        oMeisyo = ""
        oCode = ""

        ' True when the facility category is a unit type. It decides the wording of the room-type
        ' error and whether the unit-care status is checked at all.
        Dim jjユニット As Boolean
        ' The three flags record how far the table search got (facility, then staffing, then room
        ' type), so a failed search can report the first column that did not match.
        Dim kブロック一致 As Boolean
        Dim sブロック一致 As Boolean
        Dim i人員区分一致 As Boolean

        ' Accumulates the service name, which must equal the master text exactly for the lookup to
        ' succeed.
        Dim sStr As String = ""

        ' Values containing なし or 超 are kept as given. A blank or 欠 value takes the office's
        ' registered shortage when that is set and does not start with 1. Failing that, a 欠 value
        ' becomes 4.介護職員 and a blank one ends as 1.なし. Any other non-blank value passes through
        ' unchanged. Example: blank input with office value 3.看護職員 gives 3.看護職員; 欠員 with office
        ' value 1.なし gives 4.介護職員.
        If (InStr(iGenzanKubun, "なし") > 0 OrElse InStr(iGenzanKubun, "超") > 0) Then

        ElseIf (iGenzanKubun = "" OrElse InStr(iGenzanKubun, "欠") > 0) Then
            ' iGenzanKubun=""ならjjV2_詳細_施設等.短期.職員欠員を見るが「加算なし」があり得る
            If (jjV2_詳細_介護予防短期医療_職員欠員 <> "" AndAlso Mid(jjV2_詳細_介護予防短期医療_職員欠員, 1, 1) <> "1") Then
                iGenzanKubun = jjV2_詳細_介護予防短期医療_職員欠員

            ElseIf (iGenzanKubun <> "" AndAlso iGenzanKubun <> "なし") Then
                iGenzanKubun = "4.介護職員"
            End If

            ' 加算なしの場合はデフォで"1.なし"にしておく
            If iGenzanKubun = "" Then iGenzanKubun = "1.なし"
        End If
        ' A bare なし is rewritten so the later first-character test against 1 treats it as no
        ' reduction.
        If iGenzanKubun = "なし" Then iGenzanKubun = "1.なし"

        ' 事業所情報の施設区分
        Dim s区分 As String = Mid(jjV2_詳細_介護予防短期医療_施設区分, 1, 1)
        ' Only the first character of each setting is kept, because the table columns are compared
        ' on their first character alone.
        Dim s人員 As String = Mid(jjV2_詳細_介護予防短期医療_人員区分, 1, 1)

        ' Facility codes 6, 7, 8 and C are exactly the unit types in the table below (ユ型療養型,
        ' ユ型診療所, ユ型認知症, ユ病院経過).
        If Mid(s区分, 1, 1) <> "6" AndAlso Mid(s区分, 1, 1) <> "7" AndAlso Mid(s区分, 1, 1) <> "8" AndAlso Mid(s区分, 1, 1) <> "C" Then
            jjユニット = False
        Else
            jjユニット = True
        End If

        Dim s施設区分()() As String
        Dim i個室区分 As String
        Dim strブロック1 As String
        Dim strブロック2 As String
        Dim strブロック3 As String
        Dim i As Integer

        ' Each row holds name, facility category, staffing grade and room type. Only the first
        ' character of the last three is compared. The trimmed name becomes the start of sStr, so
        ' the padding inside these strings never reaches the result.
        Dim i予病院療養短期Ⅰⅰ(3) As String : i予病院療養短期Ⅰⅰ(0) = "予病院療養短期Ⅰⅰ  " : i予病院療養短期Ⅰⅰ(1) = "1.病院療養型" : i予病院療養短期Ⅰⅰ(2) = "2.Ⅰ型強化型以外" : i予病院療養短期Ⅰⅰ(3) = "1.個室　"
        Dim i予病院療養短期Ⅰⅱ(3) As String : i予病院療養短期Ⅰⅱ(0) = "予病院療養短期Ⅰⅱ  " : i予病院療養短期Ⅰⅱ(1) = "1.病院療養型" : i予病院療養短期Ⅰⅱ(2) = "5.Ⅰ型強化型Ａ　" : i予病院療養短期Ⅰⅱ(3) = "1.個室　"
        Dim i予病院療養短期Ⅰⅲ(3) As String : i予病院療養短期Ⅰⅲ(0) = "予病院療養短期Ⅰⅲ  " : i予病院療養短期Ⅰⅲ(1) = "1.病院療養型" : i予病院療養短期Ⅰⅲ(2) = "6.Ⅰ型強化型Ｂ　" : i予病院療養短期Ⅰⅲ(3) = "1.個室　"
        Dim i予病院療養短期Ⅰⅳ(3) As String : i予病院療養短期Ⅰⅳ(0) = "予病院療養短期Ⅰⅳ  " : i予病院療養短期Ⅰⅳ(1) = "1.病院療養型" : i予病院療養短期Ⅰⅳ(2) = "2.Ⅰ型強化型以外" : i予病院療養短期Ⅰⅳ(3) = "2.多床室"
        Dim i予病院療養短期Ⅰⅴ(3) As String : i予病院療養短期Ⅰⅴ(0) = "予病院療養短期Ⅰⅴ  " : i予病院療養短期Ⅰⅴ(1) = "1.病院療養型" : i予病院療養短期Ⅰⅴ(2) = "5.Ⅰ型強化型Ａ　" : i予病院療養短期Ⅰⅴ(3) = "2.多床室"
        Dim i予病院療養短期Ⅰⅵ(3) As String : i予病院療養短期Ⅰⅵ(0) = "予病院療養短期Ⅰⅵ  " : i予病院療養短期Ⅰⅵ(1) = "1.病院療養型" : i予病院療養短期Ⅰⅵ(2) = "6.Ⅰ型強化型Ｂ　" : i予病院療養短期Ⅰⅵ(3) = "2.多床室"
        Dim i予病院療養短期Ⅱⅰ(3) As String : i予病院療養短期Ⅱⅰ(0) = "予病院療養短期Ⅱⅰ  " : i予病院療養短期Ⅱⅰ(1) = "1.病院療養型" : i予病院療養短期Ⅱⅰ(2) = "3.Ⅱ型強化型以外" : i予病院療養短期Ⅱⅰ(3) = "1.個室　"
        Dim i予病院療養短期Ⅱⅱ(3) As String : i予病院療養短期Ⅱⅱ(0) = "予病院療養短期Ⅱⅱ  " : i予病院療養短期Ⅱⅱ(1) = "1.病院療養型" : i予病院療養短期Ⅱⅱ(2) = "7.Ⅱ型強化型Ａ　" : i予病院療養短期Ⅱⅱ(3) = "1.個室　"
        Dim i予病院療養短期Ⅱⅲ(3) As String : i予病院療養短期Ⅱⅲ(0) = "予病院療養短期Ⅱⅲ  " : i予病院療養短期Ⅱⅲ(1) = "1.病院療養型" : i予病院療養短期Ⅱⅲ(2) = "3.Ⅱ型強化型以外" : i予病院療養短期Ⅱⅲ(3) = "2.多床室"
        Dim i予病院療養短期Ⅱⅳ(3) As String : i予病院療養短期Ⅱⅳ(0) = "予病院療養短期Ⅱⅳ  " : i予病院療養短期Ⅱⅳ(1) = "1.病院療養型" : i予病院療養短期Ⅱⅳ(2) = "7.Ⅱ型強化型Ａ　" : i予病院療養短期Ⅱⅳ(3) = "2.多床室"
        Dim i予病院療養短期Ⅲⅰ(3) As String : i予病院療養短期Ⅲⅰ(0) = "予病院療養短期Ⅲⅰ  " : i予病院療養短期Ⅲⅰ(1) = "1.病院療養型" : i予病院療養短期Ⅲⅰ(2) = "4.Ⅲ型　　　　　" : i予病院療養短期Ⅲⅰ(3) = "1.個室　"
        Dim i予病院療養短期Ⅲⅱ(3) As String : i予病院療養短期Ⅲⅱ(0) = "予病院療養短期Ⅲⅱ  " : i予病院療養短期Ⅲⅱ(1) = "1.病院療養型" : i予病院療養短期Ⅲⅱ(2) = "4.Ⅲ型　　　　　" : i予病院療養短期Ⅲⅱ(3) = "2.多床室"
        Dim i予病院経過短期Ⅰⅰ(3) As String : i予病院経過短期Ⅰⅰ(0) = "予病院経過短期Ⅰⅰ  " : i予病院経過短期Ⅰⅰ(1) = "A.病院経過型" : i予病院経過短期Ⅰⅰ(2) = "2.Ⅰ型　　　　　" : i予病院経過短期Ⅰⅰ(3) = "1.個室　"
        Dim i予病院経過短期Ⅰⅱ(3) As String : i予病院経過短期Ⅰⅱ(0) = "予病院経過短期Ⅰⅱ  " : i予病院経過短期Ⅰⅱ(1) = "A.病院経過型" : i予病院経過短期Ⅰⅱ(2) = "2.Ⅰ型　　　　　" : i予病院経過短期Ⅰⅱ(3) = "2.多床室"
        Dim i予病院経過短期Ⅱⅰ(3) As String : i予病院経過短期Ⅱⅰ(0) = "予病院経過短期Ⅱⅰ  " : i予病院経過短期Ⅱⅰ(1) = "A.病院経過型" : i予病院経過短期Ⅱⅰ(2) = "3.Ⅱ型　　　　　" : i予病院経過短期Ⅱⅰ(3) = "1.個室　"
        Dim i予病院経過短期Ⅱⅱ(3) As String : i予病院経過短期Ⅱⅱ(0) = "予病院経過短期Ⅱⅱ  " : i予病院経過短期Ⅱⅱ(1) = "A.病院経過型" : i予病院経過短期Ⅱⅱ(2) = "3.Ⅱ型　　　　　" : i予病院経過短期Ⅱⅱ(3) = "2.多床室"

        Dim i予ユ病院療養短期Ⅰ(3) As String : i予ユ病院療養短期Ⅰ(0) = "予ユ病院療養短期Ⅰ  " : i予ユ病院療養短期Ⅰ(1) = "6.ユ型療養型" : i予ユ病院療養短期Ⅰ(2) = "1.強化型以外　　" : i予ユ病院療養短期Ⅰ(3) = "3.ユ個室"
        Dim i予ユ病院療養短期Ⅱ(3) As String : i予ユ病院療養短期Ⅱ(0) = "予ユ病院療養短期Ⅱ  " : i予ユ病院療養短期Ⅱ(1) = "6.ユ型療養型" : i予ユ病院療養短期Ⅱ(2) = "2.強化型Ａ　　　" : i予ユ病院療養短期Ⅱ(3) = "3.ユ個室"
        Dim i予ユ病院療養短期Ⅲ(3) As String : i予ユ病院療養短期Ⅲ(0) = "予ユ病院療養短期Ⅲ  " : i予ユ病院療養短期Ⅲ(1) = "6.ユ型療養型" : i予ユ病院療養短期Ⅲ(2) = "3.強化型Ｂ　　　" : i予ユ病院療養短期Ⅲ(3) = "3.ユ個室"
        Dim i予ユ病院療養短期Ⅳ(3) As String : i予ユ病院療養短期Ⅳ(0) = "予ユ病院療養短期Ⅳ  " : i予ユ病院療養短期Ⅳ(1) = "6.ユ型療養型" : i予ユ病院療養短期Ⅳ(2) = "1.強化型以外　　" : i予ユ病院療養短期Ⅳ(3) = "4.準個室"
        Dim i予ユ病院療養短期Ⅴ(3) As String : i予ユ病院療養短期Ⅴ(0) = "予ユ病院療養短期Ⅴ  " : i予ユ病院療養短期Ⅴ(1) = "6.ユ型療養型" : i予ユ病院療養短期Ⅴ(2) = "2.強化型Ａ　　　" : i予ユ病院療養短期Ⅴ(3) = "4.準個室"
        Dim i予ユ病院療養短期Ⅵ(3) As String : i予ユ病院療養短期Ⅵ(0) = "予ユ病院療養短期Ⅵ  " : i予ユ病院療養短期Ⅵ(1) = "6.ユ型療養型" : i予ユ病院療養短期Ⅵ(2) = "3.強化型Ｂ　　　" : i予ユ病院療養短期Ⅵ(3) = "4.準個室"

        Dim i予ユ病院経過短期Ⅰ(3) As String : i予ユ病院経過短期Ⅰ(0) = "予ユ病院経過短期Ⅰ  " : i予ユ病院経過短期Ⅰ(1) = "C.ユ病院経過" : i予ユ病院経過短期Ⅰ(2) = "　　　　　　　　" : i予ユ病院経過短期Ⅰ(3) = "3.ユ個室"
        Dim i予ユ病院経過短期Ⅱ(3) As String : i予ユ病院経過短期Ⅱ(0) = "予ユ病院経過短期Ⅱ  " : i予ユ病院経過短期Ⅱ(1) = "C.ユ病院経過" : i予ユ病院経過短期Ⅱ(2) = "　　　　　　　　" : i予ユ病院経過短期Ⅱ(3) = "4.準個室"

        Dim i予診療所短期Ⅰⅰ(3) As String : i予診療所短期Ⅰⅰ(0) = "予診療所短期Ⅰⅰ    " : i予診療所短期Ⅰⅰ(1) = "2.診療所型  " : i予診療所短期Ⅰⅰ(2) = "1.Ⅰ型強化型以外" : i予診療所短期Ⅰⅰ(3) = "1.個室　"
        Dim i予診療所短期Ⅰⅱ(3) As String : i予診療所短期Ⅰⅱ(0) = "予診療所短期Ⅰⅱ    " : i予診療所短期Ⅰⅱ(1) = "2.診療所型  " : i予診療所短期Ⅰⅱ(2) = "3.Ⅰ型強化型Ａ　" : i予診療所短期Ⅰⅱ(3) = "1.個室　"
        Dim i予診療所短期Ⅰⅲ(3) As String : i予診療所短期Ⅰⅲ(0) = "予診療所短期Ⅰⅲ    " : i予診療所短期Ⅰⅲ(1) = "2.診療所型  " : i予診療所短期Ⅰⅲ(2) = "4.Ⅰ型強化型Ｂ　" : i予診療所短期Ⅰⅲ(3) = "1.個室　"
        Dim i予診療所短期Ⅰⅳ(3) As String : i予診療所短期Ⅰⅳ(0) = "予診療所短期Ⅰⅳ    " : i予診療所短期Ⅰⅳ(1) = "2.診療所型  " : i予診療所短期Ⅰⅳ(2) = "1.Ⅰ型強化型以外" : i予診療所短期Ⅰⅳ(3) = "2.多床室"
        Dim i予診療所短期Ⅰⅴ(3) As String : i予診療所短期Ⅰⅴ(0) = "予診療所短期Ⅰⅴ    " : i予診療所短期Ⅰⅴ(1) = "2.診療所型  " : i予診療所短期Ⅰⅴ(2) = "3.Ⅰ型強化型Ａ　" : i予診療所短期Ⅰⅴ(3) = "2.多床室"
        Dim i予診療所短期Ⅰⅵ(3) As String : i予診療所短期Ⅰⅵ(0) = "予診療所短期Ⅰⅵ    " : i予診療所短期Ⅰⅵ(1) = "2.診療所型  " : i予診療所短期Ⅰⅵ(2) = "4.Ⅰ型強化型Ｂ　" : i予診療所短期Ⅰⅵ(3) = "2.多床室"
        ' These two clinic rows have a blank staffing column. For facility 2 with staffing grades
        ' 1, 3 or 4 the Ⅰ rows above match first; any other grade lands on these rows.
        Dim i予診療所短期Ⅱⅰ(3) As String : i予診療所短期Ⅱⅰ(0) = "予診療所短期Ⅱⅰ    " : i予診療所短期Ⅱⅰ(1) = "2.診療所型  " : i予診療所短期Ⅱⅰ(2) = "　　　　　　　　" : i予診療所短期Ⅱⅰ(3) = "1.個室　"
        Dim i予診療所短期Ⅱⅱ(3) As String : i予診療所短期Ⅱⅱ(0) = "予診療所短期Ⅱⅱ    " : i予診療所短期Ⅱⅱ(1) = "2.診療所型  " : i予診療所短期Ⅱⅱ(2) = "　　　　　　　　" : i予診療所短期Ⅱⅱ(3) = "2.多床室"

        Dim i予ユ診療所短期Ⅰ(3) As String : i予ユ診療所短期Ⅰ(0) = "予ユ診療所短期Ⅰ    " : i予ユ診療所短期Ⅰ(1) = "7.ユ型診療所" : i予ユ診療所短期Ⅰ(2) = "1.強化型以外　　" : i予ユ診療所短期Ⅰ(3) = "3.ユ個室"
        Dim i予ユ診療所短期Ⅱ(3) As String : i予ユ診療所短期Ⅱ(0) = "予ユ診療所短期Ⅱ    " : i予ユ診療所短期Ⅱ(1) = "7.ユ型診療所" : i予ユ診療所短期Ⅱ(2) = "2.強化型Ａ　　　" : i予ユ診療所短期Ⅱ(3) = "3.ユ個室"
        Dim i予ユ診療所短期Ⅲ(3) As String : i予ユ診療所短期Ⅲ(0) = "予ユ診療所短期Ⅲ    " : i予ユ診療所短期Ⅲ(1) = "7.ユ型診療所" : i予ユ診療所短期Ⅲ(2) = "3.強化型Ｂ　　　" : i予ユ診療所短期Ⅲ(3) = "3.ユ個室"
        Dim i予ユ診療所短期Ⅳ(3) As String : i予ユ診療所短期Ⅳ(0) = "予ユ診療所短期Ⅳ    " : i予ユ診療所短期Ⅳ(1) = "7.ユ型診療所" : i予ユ診療所短期Ⅳ(2) = "1.強化型以外　　" : i予ユ診療所短期Ⅳ(3) = "4.準個室"
        Dim i予ユ診療所短期Ⅴ(3) As String : i予ユ診療所短期Ⅴ(0) = "予ユ診療所短期Ⅴ    " : i予ユ診療所短期Ⅴ(1) = "7.ユ型診療所" : i予ユ診療所短期Ⅴ(2) = "2.強化型Ａ　　　" : i予ユ診療所短期Ⅴ(3) = "4.準個室"
        Dim i予ユ診療所短期Ⅵ(3) As String : i予ユ診療所短期Ⅵ(0) = "予ユ診療所短期Ⅵ    " : i予ユ診療所短期Ⅵ(1) = "7.ユ型診療所" : i予ユ診療所短期Ⅵ(2) = "3.強化型Ｂ　　　" : i予ユ診療所短期Ⅵ(3) = "4.準個室"

        Dim i予認知症型短期Ⅰⅰ(3) As String : i予認知症型短期Ⅰⅰ(0) = "予認知症型短期Ⅰⅰ  " : i予認知症型短期Ⅰⅰ(1) = "3.認知症型　" : i予認知症型短期Ⅰⅰ(2) = "5.Ⅰ型　　      " : i予認知症型短期Ⅰⅰ(3) = "1.個室　"
        Dim i予認知症型短期Ⅰⅱ(3) As String : i予認知症型短期Ⅰⅱ(0) = "予認知症型短期Ⅰⅱ  " : i予認知症型短期Ⅰⅱ(1) = "3.認知症型　" : i予認知症型短期Ⅰⅱ(2) = "5.Ⅰ型　　      " : i予認知症型短期Ⅰⅱ(3) = "2.多床室"
        Dim i予認知症型短期Ⅱⅰ(3) As String : i予認知症型短期Ⅱⅰ(0) = "予認知症型短期Ⅱⅰ  " : i予認知症型短期Ⅱⅰ(1) = "3.認知症型　" : i予認知症型短期Ⅱⅰ(2) = "6.Ⅱ型　　      " : i予認知症型短期Ⅱⅰ(3) = "1.個室　"
        Dim i予認知症型短期Ⅱⅱ(3) As String : i予認知症型短期Ⅱⅱ(0) = "予認知症型短期Ⅱⅱ  " : i予認知症型短期Ⅱⅱ(1) = "3.認知症型　" : i予認知症型短期Ⅱⅱ(2) = "6.Ⅱ型　　      " : i予認知症型短期Ⅱⅱ(3) = "2.多床室"
        Dim i予認知症型短期Ⅲⅰ(3) As String : i予認知症型短期Ⅲⅰ(0) = "予認知症型短期Ⅲⅰ  " : i予認知症型短期Ⅲⅰ(1) = "3.認知症型　" : i予認知症型短期Ⅲⅰ(2) = "7.Ⅲ型　　      " : i予認知症型短期Ⅲⅰ(3) = "1.個室　"
        Dim i予認知症型短期Ⅲⅱ(3) As String : i予認知症型短期Ⅲⅱ(0) = "予認知症型短期Ⅲⅱ  " : i予認知症型短期Ⅲⅱ(1) = "3.認知症型　" : i予認知症型短期Ⅲⅱ(2) = "7.Ⅲ型　　      " : i予認知症型短期Ⅲⅱ(3) = "2.多床室"
        Dim i予認知症型短期Ⅳⅰ(3) As String : i予認知症型短期Ⅳⅰ(0) = "予認知症型短期Ⅳⅰ  " : i予認知症型短期Ⅳⅰ(1) = "3.認知症型　" : i予認知症型短期Ⅳⅰ(2) = "8.Ⅵ型　　      " : i予認知症型短期Ⅳⅰ(3) = "1.個室　"
        Dim i予認知症型短期Ⅳⅱ(3) As String : i予認知症型短期Ⅳⅱ(0) = "予認知症型短期Ⅳⅱ  " : i予認知症型短期Ⅳⅱ(1) = "3.認知症型　" : i予認知症型短期Ⅳⅱ(2) = "8.Ⅵ型　　      " : i予認知症型短期Ⅳⅱ(3) = "2.多床室"
        Dim i予認知症型短期Ⅴⅰ(3) As String : i予認知症型短期Ⅴⅰ(0) = "予認知症型短期Ⅴⅰ  " : i予認知症型短期Ⅴⅰ(1) = "3.認知症型　" : i予認知症型短期Ⅴⅰ(2) = "9.Ⅴ型　　      " : i予認知症型短期Ⅴⅰ(3) = "1.個室　"
        Dim i予認知症型短期Ⅴⅱ(3) As String : i予認知症型短期Ⅴⅱ(0) = "予認知症型短期Ⅴⅱ  " : i予認知症型短期Ⅴⅱ(1) = "3.認知症型　" : i予認知症型短期Ⅴⅱ(2) = "9.Ⅴ型　　      " : i予認知症型短期Ⅴⅱ(3) = "2.多床室"

        Dim i予認知症経過型短期Ⅰ(3) As String : i予認知症経過型短期Ⅰ(0) = "予認知症経過型短期Ⅰ" : i予認知症経過型短期Ⅰ(1) = "B.認知症経過" : i予認知症経過型短期Ⅰ(2) = "　　　　　      " : i予認知症経過型短期Ⅰ(3) = "1.個室　"
        Dim i予認知症経過型短期Ⅱ(3) As String : i予認知症経過型短期Ⅱ(0) = "予認知症経過型短期Ⅱ" : i予認知症経過型短期Ⅱ(1) = "B.認知症経過" : i予認知症経過型短期Ⅱ(2) = "　　　　　      " : i予認知症経過型短期Ⅱ(3) = "2.多床室"

        Dim i予ユ認知症型短期Ⅰⅰ(3) As String : i予ユ認知症型短期Ⅰⅰ(0) = "予ユ認知症型短期Ⅰⅰ" : i予ユ認知症型短期Ⅰⅰ(1) = "8.ユ型認知症" : i予ユ認知症型短期Ⅰⅰ(2) = "1.Ⅰ型　　      " : i予ユ認知症型短期Ⅰⅰ(3) = "3.ユ個室"
        Dim i予ユ認知症型短期Ⅰⅱ(3) As String : i予ユ認知症型短期Ⅰⅱ(0) = "予ユ認知症型短期Ⅰⅱ" : i予ユ認知症型短期Ⅰⅱ(1) = "8.ユ型認知症" : i予ユ認知症型短期Ⅰⅱ(2) = "1.Ⅰ型　　      " : i予ユ認知症型短期Ⅰⅱ(3) = "4.準個室"
        Dim i予ユ認知症型短期Ⅱⅰ(3) As String : i予ユ認知症型短期Ⅱⅰ(0) = "予ユ認知症型短期Ⅱⅰ" : i予ユ認知症型短期Ⅱⅰ(1) = "8.ユ型認知症" : i予ユ認知症型短期Ⅱⅰ(2) = "2.Ⅱ型　　      " : i予ユ認知症型短期Ⅱⅰ(3) = "3.ユ個室"
        Dim i予ユ認知症型短期Ⅱⅱ(3) As String : i予ユ認知症型短期Ⅱⅱ(0) = "予ユ認知症型短期Ⅱⅱ" : i予ユ認知症型短期Ⅱⅱ(1) = "8.ユ型認知症" : i予ユ認知症型短期Ⅱⅱ(2) = "2.Ⅱ型　　      " : i予ユ認知症型短期Ⅱⅱ(3) = "4.準個室"

        ' Rows are tested in index order and the first full match wins. Rows with a blank staffing
        ' column must therefore stay after the specific rows of the same facility.
        Dim s施設区分表(53)() As String
        s施設区分表(0) = i予病院療養短期Ⅰⅰ
        s施設区分表(1) = i予病院療養短期Ⅰⅱ
        s施設区分表(2) = i予病院療養短期Ⅰⅲ
        s施設区分表(3) = i予病院療養短期Ⅰⅳ
        s施設区分表(4) = i予病院療養短期Ⅰⅴ
        s施設区分表(5) = i予病院療養短期Ⅰⅵ
        s施設区分表(6) = i予病院療養短期Ⅱⅰ
        s施設区分表(7) = i予病院療養短期Ⅱⅱ
        s施設区分表(8) = i予病院療養短期Ⅱⅲ
        s施設区分表(9) = i予病院療養短期Ⅱⅳ
        s施設区分表(10) = i予病院療養短期Ⅲⅰ
        s施設区分表(11) = i予病院療養短期Ⅲⅱ
        s施設区分表(12) = i予病院経過短期Ⅰⅰ
        s施設区分表(13) = i予病院経過短期Ⅰⅱ
        s施設区分表(14) = i予病院経過短期Ⅱⅰ
        s施設区分表(15) = i予病院経過短期Ⅱⅱ
        s施設区分表(16) = i予ユ病院療養短期Ⅰ
        s施設区分表(17) = i予ユ病院療養短期Ⅱ
        s施設区分表(18) = i予ユ病院療養短期Ⅲ
        s施設区分表(19) = i予ユ病院療養短期Ⅳ
        s施設区分表(20) = i予ユ病院療養短期Ⅴ
        s施設区分表(21) = i予ユ病院療養短期Ⅵ
        s施設区分表(22) = i予ユ病院経過短期Ⅰ
        s施設区分表(23) = i予ユ病院経過短期Ⅱ
        s施設区分表(24) = i予診療所短期Ⅰⅰ
        s施設区分表(25) = i予診療所短期Ⅰⅱ
        s施設区分表(26) = i予診療所短期Ⅰⅲ
        s施設区分表(27) = i予診療所短期Ⅰⅳ
        s施設区分表(28) = i予診療所短期Ⅰⅴ
        s施設区分表(29) = i予診療所短期Ⅰⅵ
        s施設区分表(30) = i予診療所短期Ⅱⅰ
        s施設区分表(31) = i予診療所短期Ⅱⅱ
        s施設区分表(32) = i予ユ診療所短期Ⅰ
        s施設区分表(33) = i予ユ診療所短期Ⅱ
        s施設区分表(34) = i予ユ診療所短期Ⅲ
        s施設区分表(35) = i予ユ診療所短期Ⅳ
        s施設区分表(36) = i予ユ診療所短期Ⅴ
        s施設区分表(37) = i予ユ診療所短期Ⅵ
        s施設区分表(38) = i予認知症型短期Ⅰⅰ
        s施設区分表(39) = i予認知症型短期Ⅰⅱ
        s施設区分表(40) = i予認知症型短期Ⅱⅰ
        s施設区分表(41) = i予認知症型短期Ⅱⅱ
        s施設区分表(42) = i予認知症型短期Ⅲⅰ
        s施設区分表(43) = i予認知症型短期Ⅲⅱ
        s施設区分表(44) = i予認知症型短期Ⅳⅰ
        s施設区分表(45) = i予認知症型短期Ⅳⅱ
        s施設区分表(46) = i予認知症型短期Ⅴⅰ
        s施設区分表(47) = i予認知症型短期Ⅴⅱ
        s施設区分表(48) = i予認知症経過型短期Ⅰ
        s施設区分表(49) = i予認知症経過型短期Ⅱ
        s施設区分表(50) = i予ユ認知症型短期Ⅰⅰ
        s施設区分表(51) = i予ユ認知症型短期Ⅰⅱ
        s施設区分表(52) = i予ユ認知症型短期Ⅱⅰ
        s施設区分表(53) = i予ユ認知症型短期Ⅱⅱ

        s施設区分 = s施設区分表

        ' "0" is the fallback room type. No table row has it, so an unrecognised iKyoju makes the
        ' search fail with the room-type message.
        i個室区分 = "0"

        ' The order of tests matters. 個室的 is checked before 多床室 and 個室 because ユニット型個室的多床室
        ' contains both. ユ is checked before 個室 so that ユニット型個室 maps to 3. Example: 従来型個室 gives 1,
        ' 多床室 gives 2.
        If InStr(iKyoju, "個室的") > 0 Then
            i個室区分 = "4"
        ElseIf InStr(iKyoju, "ユ") > 0 Then
            i個室区分 = "3"
        ElseIf InStr(iKyoju, "多床室") > 0 Then
            i個室区分 = "2"
        ElseIf InStr(iKyoju, "個室") > 0 Then
            i個室区分 = "1"
        End If

        kブロック一致 = False
        sブロック一致 = False
        i人員区分一致 = False

        For i = 0 To UBound(s施設区分)
            strブロック3 = Mid(s施設区分(i)(3), 1, 1)
            strブロック1 = Mid(s施設区分(i)(1), 1, 1)
            strブロック2 = Mid(s施設区分(i)(2), 1, 1)

            If Mid(s区分, 1, 1) = strブロック1 Then
                kブロック一致 = True
                ' A row with a blank staffing column accepts any staffing grade for its facility.
                If Trim(strブロック2) = "" OrElse Mid(s人員, 1, 1) = strブロック2 Then
                    sブロック一致 = True
                    ' Example: facility 1.病院療養型, staffing 5.Ⅰ型強化型Ａ and room 多床室 (code 2) first
                    ' match row 4, giving sStr 予病院療養短期Ⅰⅴ.
                    If i個室区分 = strブロック3 Then
                        i人員区分一致 = True
                        ' 施設区分の完全一致
                        sStr = Trim(s施設区分(i)(0))
                        Exit For
                    End If
                End If
            End If
        Next i

        ' The message reflects the deepest column that matched. It reports an unknown facility, a
        ' staffing grade not offered for that facility, or a room type not offered. The room-type
        ' wording depends on whether the facility is a unit type.
        If Not i人員区分一致 Then
            If kブロック一致 = True Then
                If sブロック一致 = True Then
                    If jjユニット = True Then
                        oMsg = "居住の種類は「ユニット型個室」か「ユニット型個室的多床室」です"
                    Else
                        oMsg = "居住の種類は「従来型個室」か「多床室」です"
                    End If
                Else
                    oMsg = "事業所情報の人員区分が不正(" & jjV2_詳細_介護予防短期医療_人員区分 & ") 施設区分=" & jjV2_詳細_介護予防短期医療_施設区分
                End If
            Else
                oMsg = "事業所情報の施設区分が不正(" & jjV2_詳細_介護予防短期医療_施設区分 & ")"
            End If
            Return
        End If

        ' When a reduction value without なし is set, hospital names are shortened, and the
        ' shortened form is what gets compared with the master. Example: 予病院療養短期Ⅰⅴ becomes
        ' 予病院療短Ⅰⅴ. 予ユ病院療養短期Ⅰ becomes 予ユ病院療短Ⅰ via the second Replace, and 予病院経過短期Ⅰⅰ becomes
        ' 予病院経短Ⅰⅰ. A value such as 届出なし also contains なし, so it keeps the long names. Clinic and
        ' dementia names are never changed.
        If Trim(iGenzanKubun) <> "" AndAlso InStr(iGenzanKubun, "なし") <= 0 Then
            sStr = Replace(sStr, "予病院療養短期", "予病院療短")
            sStr = Replace(sStr, "ユ病院療養短期", "ユ病院療短")
            sStr = Replace(sStr, "病院経過短期", "病院経短")
        End If

        '' 要介護度の名称
        Select Case (iYokaigodo)
            ' Only the two support levels, written with full-width digits, are accepted. The digit
            ' is appended directly, e.g. 予病院療短Ⅰⅴ２.
            Case "要支援１" : sStr &= "１"
            Case "要支援２" : sStr &= "２"
            Case Else
                ' Any other care level stops here, before the night and shortage rules run.
                oMsg = "要介護度が不正(" & iYokaigodo & ")"
                Return
        End Select

        ' 夜間職員配置の指定がなかった場合に事業所情報から取得する
        If iYakan = "" Then
            ' Only a registered night condition mentioning 加算 or 減算 supplies a value, and its
            ' first character becomes the night code. Otherwise iYakan stays blank.
            If InStr(jjV2_詳細_介護予防短期医療_夜間勤務条件, "加算") > 0 OrElse InStr(jjV2_詳細_介護予防短期医療_夜間勤務条件, "減算") > 0 Then
                ' 先頭１文字を取得
                iYakan = Mid(jjV2_詳細_介護予防短期医療_夜間勤務条件, 1, 1)
            End If
        End If

        ' Only names containing 病院 (hospital and hospital-transitional types) take a night code,
        ' and code 6 adds ・夜減. Clinic and dementia names reject any code of 2 or more here.
        If InStr(sStr, "病院") > 0 Then
            If fc.ToInt(iYakan, False) = 6 Then sStr &= "・夜減"
        Else
            If fc.ToInt(iYakan, False) >= 2 Then
                oMsg = "施設区分が「病院～」以外は『夜間勤務条件』を指定できません"
                Return
            End If
        End If

        '' 定員超過または人員基準欠如
        If InStr(iGenzanKubun, "超") > 0 Then
            ' Over-capacity takes precedence. When 超 appears, no shortage checks run and only ・定超
            ' is appended.
            sStr &= "・定超"

        ElseIf Mid(iGenzanKubun, 1, 1) <> "1" Then '' なし

            ' A first character other than 1 means a staff shortage. For non-unit hospital types,
            ' codes 2 to 4, 正看 or 届出なし require a matching staffing grade: 療 names need grade 4 and
            ' 経 names grade 3. 届出あり on a 経 name needs grade 2 or 3. Both the long and the
            ' shortened names still contain 療 or 経, so the test works either way.
            If InStr(sStr, "病院") > 0 AndAlso jjユニット = False Then

                ' 他のチェック項目として、
                ' １．看護Ⅰ（10対1）
                ' ２．看護Ⅱ（13対1）
                ' ３．看護Ⅲ（15対1）
                ' ４．届出ありの場合⇒減算必須
                '
                If fc.ToInt(iGenzanKubun, False) = 2 OrElse fc.ToInt(iGenzanKubun, False) = 3 OrElse fc.ToInt(iGenzanKubun, False) = 4 _
                OrElse InStr(iGenzanKubun, "正看") > 0 OrElse InStr(iGenzanKubun, "届出なし") > 0 Then

                    If InStr(sStr, "療") > 0 Then ' 病(療養型)
                        ' サービスコード:療養型
                        If fc.ToInt(s人員, False) = 4 Then
                            ' 届
                            '
                        Else
                            ' 指定が不正
                            oMsg = "減算指定が不正(" & iGenzanKubun & ") 事業所情報の施設<" & jjV2_詳細_介護予防短期医療_施設区分 & "> 人員<" & jjV2_詳細_介護予防短期医療_人員区分 & ">"
                            Return
                        End If

                    ElseIf InStr(sStr, "経") > 0 Then ' 病(経過型)
                        ' サービスコード:経過型
                        If fc.ToInt(s人員, False) = 3 Then
                            ' 届
                        Else
                            ' 指定が不正
                            oMsg = "減算指定が不正(" & iGenzanKubun & ") 事業所情報の施設<" & jjV2_詳細_介護予防短期医療_施設区分 & "> 人員<" & jjV2_詳細_介護予防短期医療_人員区分 & ">"
                            Return
                        End If
                    End If
                End If
                If InStr(iGenzanKubun, "届出あり") > 0 Then
                    If InStr(sStr, "経") > 0 Then ' 病(経過型)
                        ' サービスコード:経過型
                        If (fc.ToInt(s人員, False) = 2 OrElse fc.ToInt(s人員, False) = 3) Then
                            ' 届
                        Else
                            ' 指定が不正
                            oMsg = "減算指定が不正(" & iGenzanKubun & ") 事業所情報の施設<" & jjV2_詳細_介護予防短期医療_施設区分 & "> 人員<" & jjV2_詳細_介護予防短期医療_人員区分 & ">"
                            Return
                        End If
                    End If
                End If

            ElseIf InStr(sStr, "認知症") > 0 AndAlso jjユニット = False Then

                ' For non-unit dementia types, codes 2 to 4, 正看 and 届出なし each require staffing
                ' grade 5, 8 or 9 on names without 経. Transitional (経) names pass without a
                ' staffing check, and 届出あり adds no check for dementia types.
                If fc.ToInt(iGenzanKubun, False) = 2 OrElse fc.ToInt(iGenzanKubun, False) = 3 OrElse fc.ToInt(iGenzanKubun, False) = 4 Then
                    ' 他のチェック項目として、
                    ' １．看護Ⅰ（10対1）
                    ' ２．看護Ⅱ（13対1）
                    ' ３．看護Ⅲ（15対1）
                    ' ４．届出ありの場合⇒減算必須
                    '
                    If InStr(sStr, "経") = 0 Then ' 認(認知症型)
                        If fc.ToInt(s人員, False) = 5 _
                        OrElse fc.ToInt(s人員, False) = 8 _
                        OrElse fc.ToInt(s人員, False) = 9 Then
                            ' 届
                        Else
                            ' 減算指定が不正
                            oMsg = "減算指定が不正(" & iGenzanKubun & ") 事業所情報の施設<" & jjV2_詳細_介護予防短期医療_施設区分 & "> 人員<" & jjV2_詳細_介護予防短期医療_人員区分 & ">"
                            Return
                        End If
                    ElseIf InStr(sStr, "経") > 0 Then ' 認(経過型)
                        ' 届
                    End If
                End If
                ' 他のチェック項目として、
                ' １．看護Ⅰ（13対1）
                ' ２．看護Ⅱ（15対1）
                ' ３．届出ありの場合⇒減算必須
                '
                If InStr(iGenzanKubun, "正看") > 0 Then
                    If InStr(sStr, "経") = 0 Then ' 認(認知症型)
                        If fc.ToInt(s人員, False) = 5 _
                        OrElse fc.ToInt(s人員, False) = 8 _
                        OrElse fc.ToInt(s人員, False) = 9 Then
                            ' 届
                        Else
                            ' 減算指定が不正
                            oMsg = "減算指定が不正(" & iGenzanKubun & ") 事業所情報の施設<" & jjV2_詳細_介護予防短期医療_施設区分 & "> 人員<" & jjV2_詳細_介護予防短期医療_人員区分 & ">"
                            Return
                        End If
                    ElseIf InStr(sStr, "経") > 0 Then ' 認(経過型)
                        ' 届
                    End If
                End If

                If InStr(iGenzanKubun, "届出あり") > 0 Then
                    If InStr(sStr, "経") > 0 Then ' 認(経過型)
                        ' 届
                    End If
                End If

                ' 届出なし
                If InStr(iGenzanKubun, "届出なし") > 0 Then
                    If InStr(sStr, "経") = 0 Then ' 認(認知症)
                        If fc.ToInt(s人員, False) = 5 _
                        OrElse fc.ToInt(s人員, False) = 8 _
                        OrElse fc.ToInt(s人員, False) = 9 Then
                            ' 届
                        Else
                            ' 減算指定が不正
                            oMsg = "減算指定が不正(" & iGenzanKubun & ") 事業所情報の施設<" & jjV2_詳細_介護予防短期医療_施設区分 & "> 人員<" & jjV2_詳細_介護予防短期医療_人員区分 & ">"
                            Return
                        End If
                    ElseIf InStr(sStr, "経") > 0 Then ' 認(経過型)
                        ' 届
                    End If
                End If
            End If

            ' Codes 2 to 4 append ・欠１, except that facility codes 2, 7 and 4 reject them; 2 and 7
            ' are the clinic types in the table. A value set to 4.介護職員 by the normalisation at the
            ' top lands here. Example: 予認知症型短期Ⅰⅰ１ with code 3 and staffing grade 5 becomes
            ' 予認知症型短期Ⅰⅰ１・欠１.
            If fc.ToInt(iGenzanKubun, False) = 2 OrElse fc.ToInt(iGenzanKubun, False) = 3 OrElse fc.ToInt(iGenzanKubun, False) = 4 Then

                If Mid(s区分, 1, 1) = "2" OrElse Mid(s区分, 1, 1) = "7" OrElse Mid(s区分, 1, 1) = "4" Then
                    oMsg = "減算指定が不正(" & iGenzanKubun & ") 事業所情報の施設<" & jjV2_詳細_介護予防短期医療_施設区分 & "> 人員<" & jjV2_詳細_介護予防短期医療_人員区分 & ">"
                    Return
                End If

                ' 通常の減算処理
                sStr &= "・欠１"
            Else

                ' 減算指定側の指定がある
                If InStr(iGenzanKubun, "正看") > 0 Then
                    ' 病院・認知症・経過すべて正看は修正なし
                    sStr &= "・欠３"


                ElseIf InStr(iGenzanKubun, "届出あり") > 0 Then
                    ' Reached only when the value lacks 正看, which is tested first and gives ・欠３.
                    ' 届出あり appends ・欠４ for every name, 届出なし appends ・欠５, and a shortage value with
                    ' none of these labels appends no suffix.
                    If InStr(sStr, "病院") > 0 Then
                        sStr &= "・欠４"
                    Else
                        If InStr(sStr, "認知") > 0 AndAlso (InStr(sStr, "Ⅰ") > 0 OrElse InStr(sStr, "Ⅱ") > 0) Then
                            sStr &= "・欠４"
                        Else
                            sStr &= "・欠４"
                        End If
                    End If

                ElseIf InStr(iGenzanKubun, "届出なし") > 0 Then
                    ' 全ての区分は修正なし
                    sStr &= "・欠５"

                End If
            End If
        End If

        '' ユニットケア体制
        If "" = iUnit Then iUnit = jjV2_詳細_介護予防短期医療_ユニットケア体制
        ' Unit-care status is checked only for unit facilities: 2 adds ・未, 1 adds nothing, and
        ' anything else is an error. A blank iUnit has already fallen back to the office setting
        ' on the line above.
        If jjユニット = True Then
            If fc.ToInt(iUnit, False) = 2 Then
                sStr &= "・未"
            ElseIf fc.ToInt(iUnit, False) = 1 Then

            Else
                oMsg = "ユニットケア体制が不正(" & iUnit & ")"
                Return
            End If
        End If

        ' Hospital names must end with a night code of 1, 2, 3, 5, 6 or 7, from the caller or the
        ' office setting; 4 or any other value stops here. This runs after all suffixes are built,
        ' so the night error appears only when every earlier check has passed.
        If InStr(sStr, "病院") > 0 Then
            If fc.ToInt(iYakan, False) <> 1 AndAlso fc.ToInt(iYakan, False) <> 2 AndAlso fc.ToInt(iYakan, False) <> 3 AndAlso fc.ToInt(iYakan, False) <> 7 AndAlso fc.ToInt(iYakan, False) <> 5 AndAlso fc.ToInt(iYakan, False) <> 6 Then
                ' 何かおかしい
                oMsg = "事業所情報の夜間勤務条件基準が不正(" & iYakan & ")"
                Return
            End If
        End If

        ' Master entries for kind 26 that apply on iDate. Each entry's text from character 12
        ' onward is compared with the whole built name, and the first exact match supplies its
        ' first four characters as the code. Example: an entry whose text from position 12 is
        ' 予ユ病院療養短期Ⅰ１・未 matches that name built for a unit facility with unit-care status 2.
        Dim strCode() As String = Get介護保険マスタ(iDate, "26")
        For i = 0 To strCode.Length - 1
            Dim sMaster As String = strCode(i)
            If sStr = Mid(sMaster, 12) Then
                oCode = Mid(sMaster, 1, 4)
                oMeisyo = sStr
                Return
            End If
        Next

        ' Reached when every rule passed but no master entry for that date carries the built name.
        oMsg = "サービスコード取得不可"

    End Sub

End Module
