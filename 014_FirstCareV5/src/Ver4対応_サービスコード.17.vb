' Builds the service name for a short-stay care service and looks up its four-character code in
' the care insurance master for the service date. Get_2B_ServiceCode handles the preventive short
' stay at a 介護医療院 (kind 2B), and Get_22_ServiceCode handles the 老健 short stay (kind 22). Each
' routine clears its ByRef outputs, then appends name pieces in a fixed order: the base name, the
' care level, the night suffix, the reduction suffix and the unmet unit-care suffix. When a record
' value for the night condition or unit care is blank, the office detail value passed in is used
' instead. On any inconsistency it writes a Japanese message to oMsg and returns with oCode and
' oMeisyo still empty. The finished name must equal a master entry's text from the 12th character
' on.
Imports FCLib

Partial Module Ver4対応_サービスコード

#Region " 施設サービス 名称設定 "

    ''' <summary>
    ''' サービスコードと名称を取得する - 介護医療院(V2)の短期利用 (2B)
    ''' </summary>
    ''' <param name="iDate">サービス提供日</param>
    ''' <param name="iKyoju"></param>
    ''' <param name="iGenzanKubun">イチランからの文字列</param>
    ''' <param name="iYokaigodo"></param>
    ''' <param name="iYakan">前月以前の実績からの文字列</param>
    ''' <param name="iUnit">前月以前の実績からの文字列</param>
    ''' <param name="oMeisyo"></param>
    ''' <param name="oCode"></param>
    ''' <param name="oMsg"></param>
    ''' <param name="jjV2_詳細_介護予防短期介護医療院_施設区分"></param>
    ''' <param name="jjV2_詳細_介護予防短期介護医療院_人員区分"></param>
    ''' <param name="jjV2_詳細_介護予防短期介護医療院_ユニットケア体制"></param>
    ''' <param name="jjV2_詳細_介護予防短期介護医療院_職員欠員"></param>
    ''' <param name="jjV2_詳細_介護予防短期介護医療院_夜間勤務条件"></param>
    ''' <remarks>
    ''' ・減算指定は不一致は認めない
    ''' ・夜間時間帯は不一致は認めない
    ''' ・ユニットケア体制のみ変更を認める（組数と定員は管理しない）
    ''' </remarks>
    Public Sub Get_2B_ServiceCode(ByVal iDate As Date, ByVal iKyoju As String, ByVal iGenzanKubun As String, ByVal iYokaigodo As String, ByVal iYakan As String, ByVal iUnit As String, _
                                  ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String, ByVal jjV2_詳細_介護予防短期介護医療院_施設区分 As String, ByVal jjV2_詳細_介護予防短期介護医療院_人員区分 As String, ByVal jjV2_詳細_介護予防短期介護医療院_ユニットケア体制 As String, ByVal jjV2_詳細_介護予防短期介護医療院_職員欠員 As String, ByVal jjV2_詳細_介護予防短期介護医療院_夜間勤務条件 As String)

        ' Outputs are cleared first, so on every early exit the caller sees an empty code and
        ' name, with oMsg describing the failure.
        oMsg = ""
        oMeisyo = ""
        oCode = ""

        ' 事業所情報との比較用
        Dim jj_施設区分 As String
        Dim jj_人員区分 As String
        Dim jj_ユニット体制 As Boolean
        Dim jj_成立_施設区分 As Boolean
        Dim jj_成立_人員区分 As Boolean
        Dim jj_成立_居住形態 As Boolean

        Dim kasan As String = ""
        ' Normalises the reduction string. Values containing なし or 超, and any other non-empty
        ' value without 欠 (such as one containing 正看), pass through unchanged. A blank or 欠 value
        ' is replaced by the office vacancy setting when that setting is present and does not
        ' start with 1. Otherwise a non-empty value becomes 5.介護職員 and a blank one becomes 1.なし.
        ' Example: a blank input with an office setting starting with 3 takes that setting; with
        ' an office setting starting with 1 it ends as 1.なし.
        If (InStr(iGenzanKubun, "なし") > 0) OrElse (InStr(iGenzanKubun, "超") > 0) Then
        Else
            If iGenzanKubun = "" OrElse (InStr(iGenzanKubun, "欠") > 0) Then
                ' 職員欠員減算－事業所情報(I)->COMの"業種"or"前月以前の記録"の空白は、職員欠員減算なしとみなす
                ' 職員欠員減算ありが要件(I)->『6. 減算の状況』と事業所情報に記録されている場合、null不可で「欠1」とする
                ' Jan(I)["サービス提供の記録"->"業種"]@"欠1"の例はUT171(介護医療院①/全明細例/要介護2（退院））
                ' 明細接続表、伝送仕様から、職員欠員設定を行い「欠1」は、「欠1」画面での「職員欠員減算にあたり」項目のチェックなしの場合のみ記録されると思われる。
                If jjV2_詳細_介護予防短期介護医療院_職員欠員 <> "" AndAlso "1" <> Mid(jjV2_詳細_介護予防短期介護医療院_職員欠員, 1, 1) Then
                    ' 1.職員欠員減算に当たらない 2～5.して（記録）いる
                    iGenzanKubun = jjV2_詳細_介護予防短期介護医療院_職員欠員
                ElseIf iGenzanKubun <> "" AndAlso "なし" <> iGenzanKubun Then
                    ' 職員欠員減算ありの場合、null不可で「欠1」初期値
                    iGenzanKubun = "5.介護職員"
                End If
                If iGenzanKubun = "" Then
                    iGenzanKubun = "1.なし"
                End If
            End If
        End If
        ' A bare なし is widened to 1.なし so that the later first-character test treats it as no
        ' reduction.
        If iGenzanKubun = "なし" Then
            iGenzanKubun = "1.なし"
        End If

        ' Only the leading digit of each office value is compared. Facility classes 4, 5 and 6 are
        ' the unit-type rows of the table. They decide both which residence error text is shown
        ' and whether unit care is checked.
        jj_施設区分 = Mid(jjV2_詳細_介護予防短期介護医療院_施設区分, 1, 1)
        jj_人員区分 = Mid(jjV2_詳細_介護予防短期介護医療院_人員区分, 1, 1)
        jj_ユニット体制 = (Mid(jj_施設区分, 1, 1) = "4" OrElse Mid(jj_施設区分, 1, 1) = "5" OrElse Mid(jj_施設区分, 1, 1) = "6")

        '初期処理
        Dim 施設サービス(25)() As String
        施設サービス(0) = {"予防Ⅰ型医療院短期Ⅰⅰ", "1.Ⅰ型医療院", "1.Ⅰ型（Ⅰ）", "1.個室　"}
        施設サービス(1) = {"予防Ⅰ型医療院短期Ⅰⅱ", "1.Ⅰ型医療院", "1.Ⅰ型（Ⅰ）", "2.多床室"}
        施設サービス(2) = {"予防Ⅰ型医療院短期Ⅱⅰ", "1.Ⅰ型医療院", "2.Ⅰ型（Ⅱ）", "1.個室"}
        施設サービス(3) = {"予防Ⅰ型医療院短期Ⅱⅱ", "1.Ⅰ型医療院", "2.Ⅰ型（Ⅱ）", "2.多床室"}
        施設サービス(4) = {"予防Ⅰ型医療院短期Ⅲⅰ", "1.Ⅰ型医療院", "3.Ⅰ型（Ⅲ）", "1.個室"}
        施設サービス(5) = {"予防Ⅰ型医療院短期Ⅲⅱ", "1.Ⅰ型医療院", "3.Ⅰ型（Ⅲ）", "2.多床室"}

        施設サービス(6) = {"予防Ⅱ型医療院短期Ⅰⅰ", "2.Ⅱ型医療院", "1.Ⅱ型（Ⅰ）", "1.個室　"}
        施設サービス(7) = {"予防Ⅱ型医療院短期Ⅰⅱ", "2.Ⅱ型医療院", "1.Ⅱ型（Ⅰ）", "2.多床室"}
        施設サービス(8) = {"予防Ⅱ型医療院短期Ⅱⅰ", "2.Ⅱ型医療院", "2.Ⅱ型（Ⅱ）", "1.個室"}
        施設サービス(9) = {"予防Ⅱ型医療院短期Ⅱⅱ", "2.Ⅱ型医療院", "2.Ⅱ型（Ⅱ）", "2.多床室"}
        施設サービス(10) = {"予防Ⅱ型医療院短期Ⅲⅰ", "2.Ⅱ型医療院", "3.Ⅱ型（Ⅲ）", "1.個室"}
        施設サービス(11) = {"予防Ⅱ型医療院短期Ⅲⅱ", "2.Ⅱ型医療院", "3.Ⅱ型（Ⅲ）", "2.多床室"}

        施設サービス(12) = {"予防Ⅰ型特別医療院短期ⅰ", "3.特別医療院", "1.Ⅰ型　　", "1.個室　"}
        施設サービス(13) = {"予防Ⅰ型特別医療院短期ⅱ", "3.特別医療院", "1.Ⅰ型　　", "2.多床室"}
        施設サービス(14) = {"予防Ⅱ型特別医療院短期ⅰ", "3.特別医療院", "2.Ⅱ型　　", "1.個室　"}
        施設サービス(15) = {"予防Ⅱ型特別医療院短期ⅱ", "3.特別医療院", "2.Ⅱ型　　", "2.多床室"}
        施設サービス(16) = {"予防ユ型Ⅰ型医療院短期Ⅰⅰ", "4.ユ型Ⅰ型医療院", "1.Ⅰ型（Ⅰ）", "3.ユ個室"}
        施設サービス(17) = {"予防ユ型Ⅰ型医療院短期Ⅰⅱ", "4.ユ型Ⅰ型医療院", "1.Ⅰ型（Ⅰ）", "4.準個室"}
        施設サービス(18) = {"予防ユ型Ⅰ型医療院短期Ⅱⅰ", "4.ユ型Ⅰ型医療院", "2.Ⅰ型（Ⅱ）", "3.ユ個室"}
        施設サービス(19) = {"予防ユ型Ⅰ型医療院短期Ⅱⅱ", "4.ユ型Ⅰ型医療院", "2.Ⅰ型（Ⅱ）", "4.準個室"}

        施設サービス(20) = {"予防ユ型Ⅱ型医療院短期ⅰ", "5.ユ型Ⅱ型医療院", "　            ", "3.ユ個室"}
        施設サービス(21) = {"予防ユ型Ⅱ型医療院短期ⅱ", "5.ユ型Ⅱ型医療院", "  　          ", "4.準個室"}
        施設サービス(22) = {"予防ユ型Ⅰ型特別医療院短期ⅰ", "6.ユ型Ⅰ型特別医療院", "1.Ⅰ型　　　", "3.ユ個室"}
        施設サービス(23) = {"予防ユ型Ⅰ型特別医療院短期ⅱ", "6.ユ型Ⅰ型特別医療院", "1.Ⅰ型　　　", "4.準個室"}
        施設サービス(24) = {"予防ユ型Ⅱ型特別医療院短期ⅰ", "6.ユ型Ⅱ型特別医療院", "2.Ⅱ型　　　", "3.ユ個室"}
        施設サービス(25) = {"予防ユ型Ⅱ型特別医療院短期ⅱ", "6.ユ型Ⅱ型特別医療院", "2.Ⅱ型　　　", "4.準個室"}

        ' The order of tests matters. 'ユニット型個室的多床室' contains 個室的, ユ, 多床室 and 個室 all at once, so
        ' 個室的 is tested first (4), then ユ (3, e.g. ユニット型個室), then 多床室 (2), and plain 個室 (1) last.
        ' Anything else stays 0, which matches no table row.
        Dim j_個室 As String = "0"
        If (InStr(iKyoju, "個室的") > 0) Then
            j_個室 = "4"
        ElseIf (InStr(iKyoju, "ユ") > 0) Then
            j_個室 = "3"
        ElseIf (InStr(iKyoju, "多床室") > 0) Then
            j_個室 = "2"
        ElseIf (InStr(iKyoju, "個室") > 0) Then
            j_個室 = "1"
        End If

        ' The flags are set cumulatively while scanning and never reset. After the loop they show
        ' how far the closest row got: facility only, facility and staffing, or a full match.
        jj_成立_施設区分 = False
        jj_成立_人員区分 = False
        jj_成立_居住形態 = False

        ' Each row holds {base name, facility class, staffing class, residence type}, and only the
        ' first character of the last three columns is compared. The first row matching all three
        ' supplies the trimmed base name. Example: facility 1, staffing 2 and 多床室 (2) stop at row
        ' 3, giving 予防Ⅰ型医療院短期Ⅱⅱ.
        Dim i As Integer
        For i = 0 To UBound(施設サービス)
            Dim jj_施設区分_works As String
            Dim jj_人員区分_works As String
            Dim jj_個室_works As String

            jj_施設区分_works = Mid(施設サービス(i)(1), 1, 1)
            jj_人員区分_works = Mid(施設サービス(i)(2), 1, 1)
            jj_個室_works = Mid(施設サービス(i)(3), 1, 1)

            If (Mid(jj_施設区分, 1, 1) = jj_施設区分_works) Then
                jj_成立_施設区分 = True
                ' A staffing column whose first character trims to empty accepts any office
                ' staffing class.
                If (Trim(jj_人員区分_works) = "") OrElse (Mid(jj_人員区分, 1, 1) = jj_人員区分_works) Then
                    jj_成立_人員区分 = True
                    If (j_個室 = jj_個室_works) Then
                        ' 介護医療院① = 居室又は療養室の種類:「ユニット型個室」/「ユニット型個室的多床室」
                        jj_成立_居住形態 = True
                        kasan = Trim(施設サービス(i)(0))

                        Exit For
                    End If
                End If
            End If
        Next

        ' The error comes from the deepest level that matched. A wrong residence names the two
        ' types allowed for unit or conventional facilities; otherwise the office staffing or
        ' facility value is quoted as invalid.
        If Not jj_成立_居住形態 Then
            If jj_成立_施設区分 Then
                If jj_成立_人員区分 Then
                    If jj_ユニット体制 Then
                        oMsg = "居住の種類は「ユニット型個室」か「ユニット型個室的多床室」です"
                        Exit Sub
                    Else
                        oMsg = "居住の種類は「従来型個室」か「多床室」です"
                        Exit Sub
                    End If
                Else
                    oMsg = "事業所情報の人員区分が不正(" & jjV2_詳細_介護予防短期介護医療院_人員区分 & ") 施設区分=" & jjV2_詳細_介護予防短期介護医療院_施設区分
                    Exit Sub
                End If
            Else
                oMsg = "事業所情報の施設区分が不正(" & jjV2_詳細_介護予防短期介護医療院_施設区分 & ")"
                Exit Sub
            End If
        End If

        '要支援区分
        Select Case iYokaigodo
            ' Only 要支援１ and 要支援２ are accepted, and the full-width digit is appended. For example,
            ' 要支援２ turns 予防Ⅰ型医療院短期Ⅱⅱ into 予防Ⅰ型医療院短期Ⅱⅱ２.
            Case "要支援１"
                kasan = kasan & "１"
            Case "要支援２"
                kasan = kasan & "２"
            Case Else
                oMsg = "要介護度が不正(" & iYokaigodo & ")"
                Exit Sub
        End Select

        ' A blank night condition falls back to the office setting. A leading 6 then adds ・夜減.
        If "" = iYakan Then iYakan = jjV2_詳細_介護予防短期介護医療院_夜間勤務条件

        '夜間時間帯
        If Mid(iYakan, 1, 1) = "6" Then
            kasan = kasan & "・夜減"
        End If

        '減算指定
        '（１）適用のない場合
        If InStr(iGenzanKubun, "超") > 0 Then
            ' 超 is tested before every staffing reduction, so at most one reduction suffix is ever
            ' appended.
            kasan = kasan & "・定超"
        ElseIf Mid(iGenzanKubun, 1, 1) = "1" Then
        ElseIf InStr(iGenzanKubun, "正看") > 0 Then
            ' A 正看 reduction is checked against the office facility and staffing digits. Facility
            ' 2 or 5 always fails. Facility 1 fails with staffing 1 or 2, facility 3 or 6 with
            ' staffing 2, and facility 4 with staffing 1. Every other combination appends ・欠３.
            If (Mid(jjV2_詳細_介護予防短期介護医療院_施設区分, 1, 1) = "1") Then
                '(４)  人員体制が（Ⅲ型相当）の介護医療院である場合。
                '****      （Ⅰ型相当）及び（Ⅱ型相当）の場合で常勤の医師・看護師の勤務時間が
                '****      勤務延べ時間数で 20 時間以上の場合、減算は適用しない。 
                If fc.ToInt(jj_人員区分, False) = 1 OrElse fc.ToInt(jj_人員区分, False) = 2 Then
                    'エラーとする
                    oMsg = "減算指定が不正(" & iGenzanKubun & ") 事業所情報の施設<" & jjV2_詳細_介護予防短期介護医療院_施設区分 & "> 人員<" & jjV2_詳細_介護予防短期介護医療院_人員区分 & ">"
                    Exit Sub
                End If
            ElseIf Mid(jjV2_詳細_介護予防短期介護医療院_施設区分, 1, 1) = "2" OrElse Mid(jjV2_詳細_介護予防短期介護医療院_施設区分, 1, 1) = "5" Then
                '(５)  人員体制が（Ⅰ型相当／Ⅱ型相当）の介護医療院である場合。
                'エラーとする
                oMsg = "減算指定が不正(" & iGenzanKubun & ") 事業所情報の施設<" & jjV2_詳細_介護予防短期介護医療院_施設区分 & "> 人員<" & jjV2_詳細_介護予防短期介護医療院_人員区分 & ">"
                Exit Sub
            ElseIf Mid(jjV2_詳細_介護予防短期介護医療院_施設区分, 1, 1) = "3" OrElse Mid(jjV2_詳細_介護予防短期介護医療院_施設区分, 1, 1) = "6" Then
                '(４)  人員体制が（Ⅲ型相当）の介護医療院である場合。
                '****      （Ⅰ型相当）及び（Ⅱ型相当）の場合で常勤の医師・看護師の勤務時間が
                '****      勤務延べ時間数で 20 時間以上の場合、減算は適用しない。
                If fc.ToInt(jj_人員区分, False) = 2 Then
                    'エラーとする
                    oMsg = "減算指定が不正(" & iGenzanKubun & ") 事業所情報の施設<" & jjV2_詳細_介護予防短期介護医療院_施設区分 & "> 人員<" & jjV2_詳細_介護予防短期介護医療院_人員区分 & ">"
                    Exit Sub
                End If
            ElseIf Mid(jjV2_詳細_介護予防短期介護医療院_施設区分, 1, 1) = "4" Then
                '(３)  人員体制が（Ⅰ型相当・Ⅱ型相当）の介護医療院である場合
                If fc.ToInt(jj_人員区分, False) = 1 Then
                    '  エラーとする
                    oMsg = "減算指定が不正(" & iGenzanKubun & ") 事業所情報の施設<" & jjV2_詳細_介護予防短期介護医療院_施設区分 & "> 人員<" & jjV2_詳細_介護予防短期介護医療院_人員区分 & ">"
                    Exit Sub
                End If
            End If
            kasan = kasan & "・欠３"
        ElseIf (fc.ToInt(iGenzanKubun, False) = 2) OrElse (fc.ToInt(iGenzanKubun, False) = 3) OrElse (fc.ToInt(iGenzanKubun, False) = 4) OrElse (fc.ToInt(iGenzanKubun, False) = 5) Then
            ' Reached when fc.ToInt reads the reduction value as 2, 3, 4 or 5; a value with a
            ' leading 1 added nothing above.
            kasan = kasan & "・欠１"
        End If

        ' ユニットケア体制
        If jj_ユニット体制 Then
            ' Unit care is checked only for facility classes 4–6. A blank record value falls back
            ' to the office setting. Then 2 adds ・未, 1 adds nothing, and any other value is an
            ' error.
            If "" = iUnit Then iUnit = jjV2_詳細_介護予防短期介護医療院_ユニットケア体制
            If (fc.ToInt(iUnit, False) = 2) Then
                kasan = kasan & "・未"
            ElseIf (fc.ToInt(iUnit, False) <> 1) Then
                oMsg = "ユニットケア体制が不正(" & iUnit & ")"
                Exit Sub
            End If
        End If


        ' サービスコード、サービス名称の取得
        Dim Result() As String = Get介護保険マスタ(iDate, "2B")

        ' Each master entry is compared from its 12th character on, and the first exact match
        ' supplies the code from its first four characters. Example: the name 予防Ⅰ型医療院短期Ⅱⅱ２・夜減 must
        ' equal an entry's text after its first 11 characters.
        For Each tmp As String In Result
            If kasan = Mid(tmp, 12) Then
                oCode = Mid(tmp, 1, 4)
                oMeisyo = kasan
                Exit Sub
            End If
        Next tmp

        ' Reached when no entry for the date carries exactly this name; oCode and oMeisyo remain
        ' empty.
        oMsg = "サービスコード取得不可"
    End Sub

    Public Sub InitServiceCodeTable_2B()
    End Sub

#End Region

#Region " 施設サービス 名称設定 "
    ''' <summary>
    ''' サービスコードと名称を取得する - 介護老人保健施設(V2)の短期利用 (22)
    ''' </summary>
    ''' <param name="iDate">サービス提供日</param>
    ''' <param name="iKyoju"></param>
    ''' <param name="iGenzanKubun">イチランからの文字列</param>
    ''' <param name="iYokaigodo"></param>
    ''' <param name="iYakan">前月以前の実績からの文字列</param>
    ''' <param name="iUnit">前月以前の実績からの文字列</param>
    ''' <param name="oMeisyo"></param>
    ''' <param name="oCode"></param>
    ''' <param name="oMsg"></param>
    ''' <param name="jjV2_詳細_短期老健_施設区分"></param>
    ''' <param name="jjV2_詳細_短期老健_従来型または強化型"></param>
    ''' <param name="jjV2_詳細_短期老健_ユニットケア体制"></param>
    ''' <param name="jjV2_詳細_短期老健_職員欠員"></param>
    ''' <param name="jjV2_詳細_短期老健_夜間勤務条件"></param>
    ''' <remarks>
    ''' ・減算指定は不一致は認めない
    ''' ・夜間時間帯は不一致は認めない
    ''' ・ユニットケア体制のみ変更を認める（組数と定員は管理しない）
    ''' </remarks>
    Public Sub Get_22_ServiceCode(ByVal iDate As Date, ByVal iKyoju As String, ByVal iGenzanKubun As String, ByVal iYokaigodo As String, ByVal iIsHigaeri As Boolean, ByVal i日帰り_算定時間区分 As String, ByVal iYakan As String, ByVal iUnit As String, _
                                  ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String, ByVal jjV2_詳細_短期老健_施設区分 As String, ByVal jjV2_詳細_短期老健_従来型または強化型 As String, ByVal jjV2_詳細_短期老健_ユニットケア体制 As String, ByVal jjV2_詳細_短期老健_職員欠員 As String, ByVal jjV2_詳細_短期老健_夜間勤務条件 As String)

        oMeisyo = ""
        oCode = ""
        oMsg = ""

        '減算区分チェック
        If InStr(iGenzanKubun, "なし") > 0 OrElse InStr(iGenzanKubun, "超") > 0 OrElse InStr(iGenzanKubun, "欠") > 0 Then
        Else
            ' A reduction string without なし, 超 or 欠 is replaced when fc.ToInt reads the office
            ' vacancy setting above 1. The replacement contains 欠, so ・欠 is appended later.
            If fc.ToInt(jjV2_詳細_短期老健_職員欠員, False) > 1 Then iGenzanKubun = "職員欠員"
        End If

        'サービスコードの設定
        Dim wkSvcCode As String = ""

        Dim tmpIShisetsu As Boolean = False

        Dim tarray() As String
        Dim ShisetsuKind As Integer
        Dim KyojuKind As Integer
        Dim StKind As String
        Dim YknKind As Integer
        ' Day-trip use builds 特定老短 plus a digit from the time band's leading character (4→１, 6→２,
        ' 8→３). It skips the facility, staffing, residence and care-level pieces.
        If iIsHigaeri Then
            ' 日帰リ
            wkSvcCode = "特定老短"

            If Mid(i日帰り_算定時間区分, 1, 1) = "4" Then
                wkSvcCode = wkSvcCode & "１"
            ElseIf Mid(i日帰り_算定時間区分, 1, 1) = "6" Then
                wkSvcCode = wkSvcCode & "２"
            ElseIf Mid(i日帰り_算定時間区分, 1, 1) = "8" Then
                wkSvcCode = wkSvcCode & "３"
            Else
                oMsg = "3H以上4H未満・4H以上6H未満・6H以上8H未満のいずれかを選択して下さい"
                Exit Sub
            End If
        Else
            ' A facility value containing A maps to 10; otherwise its number is used. Kinds 1, 5,
            ' 7 and 9 are conventional (老短), and kinds 2, 6, 8 and 10 are unit type (ユ老短).
            ' tmpIShisetsu marks the unit case for the residence and unit-care checks.
            ShisetsuKind = If(jjV2_詳細_短期老健_施設区分.Contains("A"), 10, fc.ToInt(jjV2_詳細_短期老健_施設区分, False))

            Select Case ShisetsuKind
                Case 1, 5, 7, 9
                    '従来型
                    wkSvcCode = "老短"

                Case 2, 6, 8, 10
                    'ユニット型
                    wkSvcCode = "ユ老短"
                    tmpIShisetsu = True

                Case Else
                    oMsg = "施設区分が未定義(" & jjV2_詳細_短期老健_施設区分 & ")"
                    Exit Sub
            End Select

            ' tarray is indexed by ShisetsuKind and pairs each conventional and unit kind under
            ' one numeral: 1/2→Ⅰ, 5/6→Ⅱ, 7/8→Ⅲ, 9/10→Ⅳ. Indexes 0, 3 and 4 are never reached
            ' because the Select above rejects them.
            tarray = {"", "Ⅰ", "Ⅰ", "", "", "Ⅱ", "Ⅱ", "Ⅲ", "Ⅲ", "Ⅳ", "Ⅳ"}
            wkSvcCode &= tarray(ShisetsuKind)

            '人員区分の設定
            KyojuKind = fc.ToInt(jjV2_詳細_短期老健_従来型または強化型, False)

            ' Only 1 or 2 is accepted. The message labels 1 as 基本型 for Ⅰ facilities and 療養型 for
            ' the others.
            Select Case KyojuKind
                Case 1, 2
                Case Else
                    oMsg = "人員区分が1." & (If(tarray(ShisetsuKind) = "Ⅰ", "基本型", "療養型")) & " または、2.強化型ではありません(" & jjV2_詳細_短期老健_従来型または強化型 & ")"
                    Exit Sub

            End Select

            '居住形態の設定
            StKind = tarray(ShisetsuKind)

            ' For Ⅰ facilities, residence and staffing together pick one of ⅰ–ⅳ. Residence 1 or 3
            ' gives ⅰ/ⅱ and residence 2 or 4 gives ⅲ/ⅳ, taking the second of each pair for
            ' staffing 2. Example: unit kind 2, staffing 2 and residence 4 give ユ老短Ⅰⅳ.
            If StKind = "Ⅰ" Then
                YknKind = fc.ToInt(iKyoju, False)
                If tmpIShisetsu = False Then
                    If YknKind = 1 Then
                        If KyojuKind = 1 Then
                            wkSvcCode &= "ⅰ"
                        Else
                            wkSvcCode &= "ⅱ"
                        End If
                    ElseIf YknKind = 2 Then
                        If KyojuKind = 1 Then
                            wkSvcCode &= "ⅲ"
                        Else
                            wkSvcCode &= "ⅳ"
                        End If
                    ElseIf iIsHigaeri = False Then
                        oMsg = "居住の種類は、従来型個室か多床室です"
                        Exit Sub
                    End If
                Else
                    If YknKind = 3 Then
                        If KyojuKind = 1 Then
                            wkSvcCode &= "ⅰ"
                        Else
                            wkSvcCode &= "ⅱ"
                        End If
                    ElseIf YknKind = 4 Then
                        If KyojuKind = 1 Then
                            wkSvcCode &= "ⅲ"
                        Else
                            wkSvcCode &= "ⅳ"
                        End If
                    ElseIf iIsHigaeri = False Then
                        oMsg = "居住の種類は、ユニット型個室かユニット型個室的多床室です"
                        Exit Sub
                    End If
                End If
            Else
                ' For Ⅱ–Ⅳ facilities only the residence counts: 1 or 3 gives ⅰ, and 2 or 4 gives
                ' ⅱ. Which pair is allowed depends on conventional or unit type.
                YknKind = fc.ToInt(iKyoju, False)
                If tmpIShisetsu = False Then
                    If YknKind = 1 Then
                        wkSvcCode &= "ⅰ"
                    ElseIf YknKind = 2 Then
                        wkSvcCode &= "ⅱ"
                    ElseIf iIsHigaeri = False Then
                        oMsg = "居住の種類は、従来型個室か多床室です"
                        Exit Sub
                    End If
                Else
                    If YknKind = 3 Then
                        wkSvcCode &= "ⅰ"
                    ElseIf YknKind = 4 Then
                        wkSvcCode &= "ⅱ"
                    ElseIf iIsHigaeri = False Then
                        oMsg = "居住の種類は、ユニット型個室かユニット型個室的多床室です"
                        Exit Sub
                    End If
                End If
            End If

            '要介護区分
            Select Case iYokaigodo
                ' The fourth character of 要介護１…５ is its full-width digit. For example, 要介護３ turns
                ' ユ老短Ⅰⅳ into ユ老短Ⅰⅳ３.
                Case "要介護１", "要介護２", "要介護３", "要介護４", "要介護５"
                    wkSvcCode &= Mid(iYokaigodo, 4, 1)
                Case Else
                    oMsg = "要介護度が取得できません"
                    Exit Sub

            End Select

        End If

        '夜間勤務条件の設定
        If "" = iYakan Then iYakan = jjV2_詳細_短期老健_夜間勤務条件
        ' A blank night condition falls back to the office setting, and a leading 6 adds ・夜. This
        ' and the reduction suffix apply to day trips as well.
        If Mid(iYakan, 1, 1) = "6" Then
            wkSvcCode &= "・夜"
        End If

        '減算区分の設定
        If InStr(iGenzanKubun, "超") > 0 Then
            ' 超 is tested before 欠, so only one reduction suffix is added.
            wkSvcCode &= "・超"
        ElseIf InStr(iGenzanKubun, "欠") > 0 Then
            wkSvcCode &= "・欠"
        End If

        'ユニットケア体制の設定（日帰りの場合は実施しない）
        If Not iIsHigaeri Then
            If "" = iUnit Then iUnit = jjV2_詳細_短期老健_ユニットケア体制
            ' Only unit facilities whose unit-care value starts with 2 add ・未; that value comes
            ' from the record, or from the office setting when blank.
            If tmpIShisetsu AndAlso Mid(iUnit, 1, 1) = "2" Then
                wkSvcCode &= "・未"
            End If
        End If

        ' The kind-22 master for the service date is searched like the 2B one: the name must match
        ' from the 12th character on, and the first four characters become oCode.
        Dim Result() As String = Get介護保険マスタ(iDate, "22")

        For Each tmp As String In Result
            If wkSvcCode = Mid(tmp, 12) Then
                oCode = Mid(tmp, 1, 4)
                oMeisyo = wkSvcCode
                Exit Sub
            End If
        Next


        oMsg = "サービスコード取得不可"

    End Sub

#End Region




End Module
