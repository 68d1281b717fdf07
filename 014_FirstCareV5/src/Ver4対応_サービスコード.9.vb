' Builds service codes and display names for home-visit and day-service kinds (A2, 65, A5, A6) and
' loads fixed add-on code tables (61, A1, A2) into the schedule classes. Each Get_ method composes
' a service name from its inputs, then scans the rows that Get介護保険マスタ returns, reading the code
' from characters 1–4 and matching the name from character 12 on. A2, A6 and
' Get_A3A4A7A8_ServiceCode also look up the registered name in 事業サービスコードListキャッシュ by insurer
' number, kind plus item code, and the start year-month. Results come back through ByRef outputs,
' which every Get_ method clears first.
Imports FCLib

Partial Module Ver4対応_サービスコード
    ''' <summary>
    ''' Verion4 制度改正によるコードの変更でナイ
    ''' </summary>
    ''' <param name="iHomonKaigoHi">「訪問型サービス費Ⅰ」</param>
    ''' <param name="iパターン">3パターン</param>
    ''' <param name="iサービス提供責任者減算">「Ⅰ」「Ⅱ」「ナシ」</param>
    ''' <param name="oMeisyo"></param>
    ''' <param name="oCode"></param>
    ''' <param name="oMsg"></param>
    ''' <param name="i保険者番号"></param>
    ''' <remarks></remarks>
    Public Sub Get_A2_ServiceCode(ByVal iHomonKaigoHi As String, ByVal iHiwariNissu As Integer, ByVal iパターン As Integer, ByVal iサービス提供責任者減算 As String, ByVal is同一建物居住減算 As Boolean, _
                                  ByVal iStartTime As Date, ByVal iEndTime As Date, ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String, ByVal i保険者番号 As String)
        ' All three outputs are cleared first, so a caller can test oCode = "" for failure
        ' whichever branch exits.
        oMsg = ""
        oMeisyo = ""
        oCode = ""

        Dim s As String = "訪問型独自サービス"
        ' The second character of iHomonKaigoHi picks the name stem. For "短" the stem is replaced
        ' wholesale, and because the 日割 step below accepts only Ⅰ, Ⅱ and Ⅲ, a short-time name
        ' never gets "日割".
        If "短" <> Mid(iHomonKaigoHi, 2, 1) Then
            s += Mid(iHomonKaigoHi, 2, 1)
        Else
            s = "訪問型独自短時間サービス"

        End If

        ' Pattern 1 adds nothing. Any value outside 1–5 sets oMsg but processing continues, so
        ' that message stays only if a code is later found; otherwise "サービスコード取得不可" replaces it.
        If iパターン = 1 Then
            'パターン１は、ナシ
        ElseIf iパターン = 2 Then
            s += "／２"
        ElseIf iパターン = 3 Then
            s += "／３"
        ElseIf iパターン = 4 Then
            s += "／４"
        ElseIf iパターン = 5 Then
            s += "／５"
        Else
            oMsg = "パターンに誤りがあります"
        End If

        ' Suffixes are appended in a fixed order because the result must equal the master's name
        ' text exactly. Example: second character "Ⅰ", pattern 2, a day count that is not null, 減算
        ' "2" and 同一 True give "訪問型独自サービスⅠ／２日割・初任・同一".
        If Not mAdo.isNullInt(iHiwariNissu) Then
            If (Mid(iHomonKaigoHi, 2, 1) = "Ⅰ" OrElse
                Mid(iHomonKaigoHi, 2, 1) = "Ⅱ" OrElse
                Mid(iHomonKaigoHi, 2, 1) = "Ⅲ") Then

                s += "日割"

            End If
        End If

        ' fc.ToInt converts the reduction text, and only the value 2 adds "・初任".
        If 2 = fc.ToInt(iサービス提供責任者減算, False) Then
            s += "・初任"
        End If

        If is同一建物居住減算 Then
            s += "・同一"
        End If


        ' Each master row carries the code in characters 1–4 and the service name from character
        ' 12 onward. Only the first row whose name equals s is used.
        For Each s2 As String In Get介護保険マスタ(iStartTime, "A2")
            If s = Mid(s2, 12) Then
                oCode = Mid(s2, 1, 4)
                ' The cache entry must carry the year-month of iStartTime as its application
                ' start, so a code found in the master can still lack a registered name for that
                ' month.
                Dim 年月 As String = fc.d日付関係.西暦YM_Int(iStartTime).ToString


                Dim xCs = From a As cデータ_登録情報_総合事業サービスコード In cデータ_登録情報_総合事業サービスコード.事業サービスコードListキャッシュ
                          Where a.証記載保険者番号 = i保険者番号 AndAlso a.サービス種類コード & a.サービス項目コード = "A2" & Mid(s2, 1, 4) AndAlso a.適用開始年月 = 年月

                ' In this case oCode stays set while oMeisyo stays empty. The message names the
                ' code and the composed name so the missing registration can be found.
                If xCs Is Nothing OrElse xCs.Count = 0 Then
                    oMsg = "A2" & oCode & " " & s & " のマスタが登録されていません"
                Else
                    oMeisyo = xCs(0).サービス名称
                End If
                Exit For
            End If
        Next
        If oCode = "" Then
            oMsg = "サービスコード取得不可"
        End If


    End Sub


    ''' <summary>
    ''' Reads the add-on codes for kind 61 from the master as of 2099-12-31. The codes are assigned
    ''' purely by row position.
    ''' </summary>
    Public Sub InitServiceCodeTable_61()
        Dim ret As String() = Get介護保険マスタ(New Date(2099, 12, 31), "61")
        Dim i As Integer = 0
        ' The first row containing "加算" starts the block. If no row contains it, the loop leaves i
        ' at ret.Length and the next ret(i) throws an index error.
        For i = 0 To ret.Length - 1
            If 0 < InStr(ret(i), "加算") Then
                Exit For
            End If
        Next
        ' The fields are filled from consecutive rows, so the master's row order decides which
        ' code lands in which field. Inserting or removing a row shifts every later assignment.
        c月間スケジュール61_予防訪問介護.Code特別地域加算 = Mid(ret(i), 1, 4)
        i += 1
        c月間スケジュール61_予防訪問介護.Code中山間地域事業所加算 = Mid(ret(i), 1, 4)
        i += 1
        c月間スケジュール61_予防訪問介護.Code中山間地域利用者加算 = Mid(ret(i), 1, 4)
        i += 1
        c月間スケジュール61_予防訪問介護.Code初回加算 = Mid(ret(i), 1, 4)
        i += 1
        c月間スケジュール61_予防訪問介護.Code生活機能向上加算 = Mid(ret(i), 1, 4)
        i += 1
        c月間スケジュール61_予防訪問介護.Code処遇改善加算Ⅰ = Mid(ret(i), 1, 4)
        i += 1
        
        c月間スケジュール61_予防訪問介護.Code処遇改善加算Ⅱ = Mid(ret(i), 1, 4)
        i += 1
        
        c月間スケジュール61_予防訪問介護.Code処遇改善加算Ⅲ = Mid(ret(i), 1, 4)
        i += 1
        
        c月間スケジュール61_予防訪問介護.Code処遇改善加算Ⅳ = Mid(ret(i), 1, 4)
        i += 1

        c月間スケジュール61_予防訪問介護.Code処遇改善加算Ⅴ = Mid(ret(i), 1, 4)
        i += 1

        ' The _H2903 fields are not read from the master. They copy the Ⅱ–Ⅴ codes, shifted down
        ' one level, so _H2903 Ⅰ equals Ⅱ and so on.
        c月間スケジュール61_予防訪問介護.Code処遇改善加算Ⅰ_H2903 = c月間スケジュール61_予防訪問介護.Code処遇改善加算Ⅱ
        c月間スケジュール61_予防訪問介護.Code処遇改善加算Ⅱ_H2903 = c月間スケジュール61_予防訪問介護.Code処遇改善加算Ⅲ
        c月間スケジュール61_予防訪問介護.Code処遇改善加算Ⅲ_H2903 = c月間スケジュール61_予防訪問介護.Code処遇改善加算Ⅳ
        c月間スケジュール61_予防訪問介護.Code処遇改善加算Ⅳ_H2903 = c月間スケジュール61_予防訪問介護.Code処遇改善加算Ⅴ

        ' A second scan starts at the row after the last 処遇改善 code and finds the next "加算" row,
        ' which begins the 日割 block for the three area add-ons.
        For i = i To ret.Length - 1
            If 0 < InStr(ret(i), "加算") Then
                Exit For
            End If
        Next

        c月間スケジュール61_予防訪問介護.Code特別地域加算_日割 = Mid(ret(i), 1, 4)
        i += 1
        c月間スケジュール61_予防訪問介護.Code中山間地域事業所加算_日割 = Mid(ret(i), 1, 4)
        i += 1
        c月間スケジュール61_予防訪問介護.Code中山間地域利用者加算_日割 = Mid(ret(i), 1, 4)
        i += 1

    End Sub


    ''' <summary>
    ''' Reads the same kind of table for A1 with a single scan. Every field after the first "加算" row
    ''' is taken in strict row order, including the special-treatment and area codes with their 日割
    ''' and 回数 variants.
    ''' </summary>
    Public Sub InitServiceCodeTable_A1()
        Dim ret As String() = Get介護保険マスタ(New Date(2099, 12, 31), "A1")
        Dim i As Integer = 0
        For i = 0 To ret.Length - 1
            If 0 < InStr(ret(i), "加算") Then
                Exit For
            End If
        Next
        c月間スケジュールA1_訪問型サービス.Code初回加算 = Mid(ret(i), 1, 4) : i += 1

        c月間スケジュールA1_訪問型サービス.Code生活機能向上連携加算Ⅰ = Mid(ret(i), 1, 4) : i += 1
        c月間スケジュールA1_訪問型サービス.Code生活機能向上連携加算Ⅱ = Mid(ret(i), 1, 4) : i += 1

        c月間スケジュールA1_訪問型サービス.Code処遇改善加算Ⅰ = Mid(ret(i), 1, 4) : i += 1
        
        c月間スケジュールA1_訪問型サービス.Code処遇改善加算Ⅱ = Mid(ret(i), 1, 4) : i += 1
        
        c月間スケジュールA1_訪問型サービス.Code処遇改善加算Ⅲ = Mid(ret(i), 1, 4) : i += 1
        
        c月間スケジュールA1_訪問型サービス.Code処遇改善加算Ⅳ = Mid(ret(i), 1, 4) : i += 1
        
        c月間スケジュールA1_訪問型サービス.Code処遇改善加算Ⅴ = Mid(ret(i), 1, 4) : i += 1

        ' These copies read no rows, so i is not advanced here. The 特定処遇改善 codes come from the
        ' rows right after 処遇改善加算Ⅴ.
        c月間スケジュールA1_訪問型サービス.Code処遇改善加算Ⅰ_H2903 = c月間スケジュールA1_訪問型サービス.Code処遇改善加算Ⅱ
        c月間スケジュールA1_訪問型サービス.Code処遇改善加算Ⅱ_H2903 = c月間スケジュールA1_訪問型サービス.Code処遇改善加算Ⅲ
        c月間スケジュールA1_訪問型サービス.Code処遇改善加算Ⅲ_H2903 = c月間スケジュールA1_訪問型サービス.Code処遇改善加算Ⅳ
        c月間スケジュールA1_訪問型サービス.Code処遇改善加算Ⅳ_H2903 = c月間スケジュールA1_訪問型サービス.Code処遇改善加算Ⅴ

        c月間スケジュールA1_訪問型サービス.Code特定処遇改善加算Ⅰ = Mid(ret(i), 1, 4) : i += 1
        c月間スケジュールA1_訪問型サービス.Code特定処遇改善加算Ⅱ = Mid(ret(i), 1, 4) : i += 1
        
        c月間スケジュールA1_訪問型サービス.Code特別地域加算 = Mid(ret(i), 1, 4) : i += 1
        c月間スケジュールA1_訪問型サービス.Code特別地域加算_日割 = Mid(ret(i), 1, 4) : i += 1
        c月間スケジュールA1_訪問型サービス.Code特別地域加算_回数 = Mid(ret(i), 1, 4) : i += 1
        
        c月間スケジュールA1_訪問型サービス.Code中山間地域事業所加算 = Mid(ret(i), 1, 4) : i += 1
        c月間スケジュールA1_訪問型サービス.Code中山間地域事業所加算_日割 = Mid(ret(i), 1, 4) : i += 1
        c月間スケジュールA1_訪問型サービス.Code中山間地域事業所加算_回数 = Mid(ret(i), 1, 4) : i += 1


        c月間スケジュールA1_訪問型サービス.Code中山間地域利用者加算 = Mid(ret(i), 1, 4) : i += 1
        c月間スケジュールA1_訪問型サービス.Code中山間地域利用者加算_日割 = Mid(ret(i), 1, 4) : i += 1
        c月間スケジュールA1_訪問型サービス.Code中山間地域利用者加算_回数 = Mid(ret(i), 1, 4) : i += 1

    End Sub


    ''' <summary>
    ''' The A2 table repeats the 初回 and two 生活機能向上連携 codes five times, unsuffixed and then with
    ''' suffixes 2 to 5. The remaining codes follow in the same order as A1.
    ''' </summary>
    Public Sub InitServiceCodeTable_A2()
        Dim ret As String() = Get介護保険マスタ(New Date(2099, 12, 31), "A2")
        Dim i As Integer = 0
        For i = 0 To ret.Length - 1
            If 0 < InStr(ret(i), "加算") Then
                Exit For
            End If
        Next
        c月間スケジュールA2_訪問型サービス独自.Code初回加算 = Mid(ret(i), 1, 4) : i += 1

        c月間スケジュールA2_訪問型サービス独自.Code生活機能向上連携加算Ⅰ = Mid(ret(i), 1, 4) : i += 1
        c月間スケジュールA2_訪問型サービス独自.Code生活機能向上連携加算Ⅱ = Mid(ret(i), 1, 4) : i += 1

        c月間スケジュールA2_訪問型サービス独自.Code初回加算2 = Mid(ret(i), 1, 4) : i += 1

        c月間スケジュールA2_訪問型サービス独自.Code生活機能向上連携加算Ⅰ2 = Mid(ret(i), 1, 4) : i += 1
        c月間スケジュールA2_訪問型サービス独自.Code生活機能向上連携加算Ⅱ2 = Mid(ret(i), 1, 4) : i += 1

        c月間スケジュールA2_訪問型サービス独自.Code初回加算3 = Mid(ret(i), 1, 4) : i += 1

        c月間スケジュールA2_訪問型サービス独自.Code生活機能向上連携加算Ⅰ3 = Mid(ret(i), 1, 4) : i += 1
        c月間スケジュールA2_訪問型サービス独自.Code生活機能向上連携加算Ⅱ3 = Mid(ret(i), 1, 4) : i += 1

        c月間スケジュールA2_訪問型サービス独自.Code初回加算4 = Mid(ret(i), 1, 4) : i += 1

        c月間スケジュールA2_訪問型サービス独自.Code生活機能向上連携加算Ⅰ4 = Mid(ret(i), 1, 4) : i += 1
        c月間スケジュールA2_訪問型サービス独自.Code生活機能向上連携加算Ⅱ4 = Mid(ret(i), 1, 4) : i += 1


        c月間スケジュールA2_訪問型サービス独自.Code初回加算5 = Mid(ret(i), 1, 4) : i += 1

        c月間スケジュールA2_訪問型サービス独自.Code生活機能向上連携加算Ⅰ5 = Mid(ret(i), 1, 4) : i += 1
        c月間スケジュールA2_訪問型サービス独自.Code生活機能向上連携加算Ⅱ5 = Mid(ret(i), 1, 4) : i += 1




        ' The 処遇改善 block begins 15 rows after the first "加算" row, since the five groups of three
        ' come first.
        c月間スケジュールA2_訪問型サービス独自.Code処遇改善加算Ⅰ = Mid(ret(i), 1, 4) : i += 1
        
        c月間スケジュールA2_訪問型サービス独自.Code処遇改善加算Ⅱ = Mid(ret(i), 1, 4) : i += 1
        
        c月間スケジュールA2_訪問型サービス独自.Code処遇改善加算Ⅲ = Mid(ret(i), 1, 4) : i += 1
        
        c月間スケジュールA2_訪問型サービス独自.Code処遇改善加算Ⅳ = Mid(ret(i), 1, 4) : i += 1
        
        c月間スケジュールA2_訪問型サービス独自.Code処遇改善加算Ⅴ = Mid(ret(i), 1, 4) : i += 1

        c月間スケジュールA2_訪問型サービス独自.Code処遇改善加算Ⅰ_H2903 = c月間スケジュールA2_訪問型サービス独自.Code処遇改善加算Ⅱ
        c月間スケジュールA2_訪問型サービス独自.Code処遇改善加算Ⅱ_H2903 = c月間スケジュールA2_訪問型サービス独自.Code処遇改善加算Ⅲ
        c月間スケジュールA2_訪問型サービス独自.Code処遇改善加算Ⅲ_H2903 = c月間スケジュールA2_訪問型サービス独自.Code処遇改善加算Ⅳ
        c月間スケジュールA2_訪問型サービス独自.Code処遇改善加算Ⅳ_H2903 = c月間スケジュールA2_訪問型サービス独自.Code処遇改善加算Ⅴ


        c月間スケジュールA2_訪問型サービス独自.Code特定処遇改善加算Ⅰ = Mid(ret(i), 1, 4) : i += 1
        c月間スケジュールA2_訪問型サービス独自.Code特定処遇改善加算Ⅱ = Mid(ret(i), 1, 4) : i += 1
        
        c月間スケジュールA2_訪問型サービス独自.Code特別地域加算 = Mid(ret(i), 1, 4) : i += 1
        c月間スケジュールA2_訪問型サービス独自.Code特別地域加算_日割 = Mid(ret(i), 1, 4) : i += 1
        c月間スケジュールA2_訪問型サービス独自.Code特別地域加算_回数 = Mid(ret(i), 1, 4) : i += 1

        c月間スケジュールA2_訪問型サービス独自.Code中山間地域事業所加算 = Mid(ret(i), 1, 4) : i += 1
        c月間スケジュールA2_訪問型サービス独自.Code中山間地域事業所加算_日割 = Mid(ret(i), 1, 4) : i += 1
        c月間スケジュールA2_訪問型サービス独自.Code中山間地域事業所加算_回数 = Mid(ret(i), 1, 4) : i += 1


        c月間スケジュールA2_訪問型サービス独自.Code中山間地域利用者加算 = Mid(ret(i), 1, 4) : i += 1
        c月間スケジュールA2_訪問型サービス独自.Code中山間地域利用者加算_日割 = Mid(ret(i), 1, 4) : i += 1
        c月間スケジュールA2_訪問型サービス独自.Code中山間地域利用者加算_回数 = Mid(ret(i), 1, 4) : i += 1


    End Sub


    ''' <summary>
    ''' Splits a kind 65 or 66 service name back into care level, 定超/人欠 and 日割 flags. Every other
    ''' kind returns the three empty strings.
    ''' </summary>
    Private Sub s_Get_65_66_プロパティ(ByVal iサービス種類 As Integer, ByVal iサービス名称 As String, ByRef o要介護度 As String, ByRef o人欠_定超 As String, ByRef o日割 As String)
        Dim p As Integer
        '初期化
        o要介護度 = ""
        o人欠_定超 = ""
        o日割 = ""
        '簡単な場合は処理を抜ける
        If 65 <> iサービス種類 AndAlso
            66 <> iサービス種類 Then

            Exit Sub
        End If


        ' The level digit sits just before the first "・", or at the end when there is none. For
        ' "予防通所介護１・日割", p is 8 and character 7, "１", gives "要支援１"; for "予防通所介護２" the last
        ' character gives "要支援２".
        p = InStr(iサービス名称, "・")


        If 0 < p Then
            o要介護度 = "要支援" & Mid(iサービス名称, p - 1, 1)
        Else
            o要介護度 = "要支援" & Mid(iサービス名称, Len(iサービス名称), 1)
        End If

        ' "超" is tested before "欠", so a name containing both yields "定超".
        If 0 < InStr(iサービス名称, "超") Then
            o人欠_定超 = "定超"
        ElseIf 0 < InStr(iサービス名称, "欠") Then
            o人欠_定超 = "人欠"
        End If


        ' The flag is the text "2.あり", and it stays empty when "日割" is absent.
        If 0 < InStr(iサービス名称, "日割") Then
            o日割 = "2.あり"
        End If


    End Sub


    ''' <summary>
    ''' Composes a kind 65 name such as "予防通所介護２・人欠・日割". Unlike A2, the returned name is the
    ''' composed text itself, not a cache entry.
    ''' </summary>
    Public Sub Get_65_ServiceCode(ByVal iYokaigodo As String, ByVal iGenzanKubun As String, ByVal iHiwariNissu As Integer, ByVal iStartTime As Date, ByVal iEndTime As Date, ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String)
        Dim s As String
        Dim purasukon As String

        oMeisyo = ""
        oCode = ""
        oMsg = ""
        s = "予防通所介護"

        ' Only the exact strings "要支援１" and "要支援２" are accepted. Anything else ends the call with
        ' a message and no code.
        Select Case iYokaigodo
            Case "要支援１"
                s += "１"

            Case "要支援２"
                s += "２"

            Case Else
                oMsg = "要介護度が未設定"
                Exit Sub
        End Select


        ' Only one of 定超 or 人欠 is added, and "超" wins when iGenzanKubun contains both.
        If InStr(iGenzanKubun, "超") > 0 Then
            s += "・定超"
        ElseIf InStr(iGenzanKubun, "欠") > 0 Then
            s += "・人欠"
        End If

        If Not mAdo.isNullInt(iHiwariNissu) Then
            s += "・日割"
        End If

        ' Equal start and end times are rejected after the name is built but before any master
        ' lookup, so the outputs stay empty apart from the message.
        If iStartTime = iEndTime Then
            oMsg = "開始時間と終了時間が矛盾しています"
            Exit Sub
        End If


        For Each purasukon In Get介護保険マスタ(iStartTime, "65")
            If s = Mid(purasukon, 12) Then
                oCode = Mid(purasukon, 1, 4)
                oMeisyo = s
                Exit For
            End If
        Next

        If oCode = "" Then
            oMsg = "サービスコード取得不可"
        End If
    End Sub

    ''' <summary>
    ''' iKubun is ByRef and is corrected against the care level, so the caller sees the adjusted
    ''' value. Example: iKubun 1 with "要支援２", not per-visit, a day count that is not null and a
    ''' reduction containing "欠" turns iKubun into 2 and gives "通所型サービス２日割・人欠".
    ''' </summary>
    Public Sub Get_A5_ServiceCode(ByVal iYokaigodo As String, ByVal iGenzanKubun As String, ByVal iHiwariNissu As Integer, ByVal iStartTime As Date, ByVal iEndTime As Date, ByRef iKubun As Integer, ByVal iIsKaisu As Boolean, ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String)
        Dim s As String
        Dim purasukon As String
        Dim bKaisu = iIsKaisu

        oMeisyo = ""
        oCode = ""
        oMsg = ""

        ' The correction only swaps between 1 and 2. Any other value passes through unchanged and
        ' then fails the Select below.
        If 1 = iKubun Then
            If "要支援２" = iYokaigodo Then
                iKubun = 2
            End If
        ElseIf 2 = iKubun Then
            If "要支援１" = iYokaigodo Then
                iKubun = 1
            End If
        End If
        s = "通所型サービス"

        Select Case iKubun
            Case 1
                s += "１"
            Case 2
                s += "２"
            Case Else
                oMsg = "区分が設定されていません"
                Exit Sub
        End Select

        ' The order 回数, then 日割, then the ・定超/・人欠 suffix has to match the master names character
        ' for character.
        If bKaisu Then
            s += "回数"
        End If

        If Not mAdo.isNullInt(iHiwariNissu) Then
            s += "日割"
        End If

        If InStr(iGenzanKubun, "超") > 0 Then
            s += "・定超"
        ElseIf InStr(iGenzanKubun, "欠") > 0 Then
            s += "・人欠"
        End If


        If iStartTime = iEndTime Then
            oMsg = "開始時間と終了時間が矛盾しています"
            Exit Sub
        End If

        For Each purasukon In Get介護保険マスタ(iStartTime, "A5")

            If s = Mid(purasukon, 12) Then
                oCode = Mid(purasukon, 1, 4)
                oMeisyo = s
                Exit For
            End If
        Next
        If oCode = "" Then
            oMsg = "サービスコード取得不可"
        End If

    End Sub


    ''' <summary>
    ''' Like Get_A5_ServiceCode, but the name starts with the pattern suffix, for example
    ''' "通所型独自サービス／３１回数". The registered name then comes from the cache, as in A2.
    ''' </summary>
    Public Sub Get_A6_ServiceCode(ByVal iYokaigodo As String, ByVal iGenzanKubun As String, ByVal iパターン As Integer, ByVal iHiwariNissu As Integer, ByVal iStartTime As Date, ByVal iEndTime As Date, ByRef iKubun As Integer, ByVal iIsKaisu As Boolean, ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String, ByVal i保険者番号 As String)
        Dim s As String
        Dim strs As String()
        Dim bKaisu = iIsKaisu

        oMeisyo = ""
        oCode = ""
        oMsg = ""

        s = "通所型独自サービス"
        ' An out-of-range pattern only sets oMsg and continues. A later invalid iKubun, or a
        ' failed lookup, replaces that message.
        If iパターン = 1 Then
            'パターン１は、ナシ
        ElseIf iパターン = 2 Then
            s += "／２"
        ElseIf iパターン = 3 Then
            s += "／３"
        ElseIf iパターン = 4 Then
            s += "／４"
        ElseIf iパターン = 5 Then
            s += "／５"
        Else
            oMsg = "パターンに誤りがあります"
        End If

        If 1 = iKubun Then
            If "要支援２" = iYokaigodo Then
                iKubun = 2
            End If
        ElseIf 2 = iKubun Then
            If "要支援１" = iYokaigodo Then
                iKubun = 1
            End If
        End If

        Select Case iKubun
            Case 1
                s += "１"
            Case 2
                s += "２"
            Case Else
                oMsg = "区分が設定されていません"
                Exit Sub
        End Select


        If bKaisu Then
            s += "回数"
        End If

        If Not mAdo.isNullInt(iHiwariNissu) Then
            s += "日割"
        End If

        If InStr(iGenzanKubun, "超") > 0 Then
            s += "・定超"
        ElseIf InStr(iGenzanKubun, "欠") > 0 Then
            s += "・人欠"
        End If

        If iStartTime = iEndTime Then
            oMsg = "開始時間と終了時間が矛盾しています"
            Exit Sub
        End If


        ' A code match depends on the full composed name, so a valid pattern and kubun that the
        ' master does not list still end with "サービスコード取得不可".
        strs = Get介護保険マスタ(iStartTime, "A6")

        For Each s2 As String In strs

            If s = Mid(s2, 12) Then
                oCode = Mid(s2, 1, 4)
                Dim 年月 As String = fc.d日付関係.西暦YM_Int(iStartTime).ToString


                ' The cache key is "A6" followed by the four-character code. It must match the
                ' insurer number and the start year-month, and only the first matching entry's
                ' name is used.
                Dim xCs = From a As cデータ_登録情報_総合事業サービスコード In cデータ_登録情報_総合事業サービスコード.事業サービスコードListキャッシュ
                          Where a.証記載保険者番号 = i保険者番号 AndAlso a.サービス種類コード & a.サービス項目コード = "A6" & Mid(s2, 1, 4) AndAlso a.適用開始年月 = 年月

                If xCs Is Nothing OrElse xCs.Count = 0 Then
                    oMsg = "A6" & oCode & " " & s & " のマスタが登録されていません"
                Else
                    oMeisyo = xCs(0).サービス名称
                End If

                Exit For
            End If
        Next
        If oCode = "" Then
            oMsg = "サービスコード取得不可"
        End If


    End Sub

    ''' <summary>
    ''' General加算のみ
    ''' </summary>
    ''' <param name="iサービス種類"></param>
    ''' <param name="i日付"></param>
    ''' <param name="iCode"></param>
    ''' <param name="i保険者番号"></param>
    ''' <param name="oMeisyo"></param>
    ''' <param name="oMsg"></param>
    ''' <remarks></remarks>
    Public Sub Get_A3A4A7A8_ServiceCode(ByVal iサービス種類 As String, ByVal i日付 As Date, ByVal iCode As String, ByVal i保険者番号 As String, ByRef oMeisyo As String, ByRef oMsg As String)
        ' Only the first two characters of the kind are used, so a longer kind string still forms
        ' a key such as the two-character kind plus iCode. No master scan happens here; the name
        ' comes from the cache alone.
        iサービス種類 = Mid(iサービス種類, 1, 2)

        oMeisyo = ""
        oMsg = ""
        Dim gen年月 As String = fc.d日付関係.西暦YM_Int(i日付).ToString

        ' The lookup uses the year-month of i日付 as the application start. When nothing matches,
        ' oMeisyo stays empty and the message shows the combined key.
        Dim xCs = From a As cデータ_登録情報_総合事業サービスコード In cデータ_登録情報_総合事業サービスコード.事業サービスコードListキャッシュ
                  Where a.証記載保険者番号 = i保険者番号 AndAlso a.サービス種類コード & a.サービス項目コード = iサービス種類 & iCode AndAlso a.適用開始年月 = gen年月

        If xCs Is Nothing OrElse xCs.Count = 0 Then
            oMsg = iサービス種類 & iCode & " のマスタが登録されていません"
        Else
            oMeisyo = xCs(0).サービス名称
        End If

    End Sub

End Module
