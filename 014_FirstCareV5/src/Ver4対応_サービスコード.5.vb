' Converts between care service names and the four-character service codes held in the insurance
' master, for visit care (11), visit bathing (12, 62) and visit nursing (13, 63). Each
' Get_..._ServiceCode routine builds a name from base text plus "・"-separated suffix markers. It
' then scans the rows from Get介護保険マスタ for one whose text from character 12 equals that name, and
' takes its first four characters as the code. The s_Get_..._プロパティ routines read those same
' markers back out of a name as "1.なし"/"2.あり"-style option strings. The InitServiceCodeTable
' routines copy codes from consecutive master rows into shared fields of the schedule classes, so
' they depend on the master's row order.
Imports FCLib

Partial Module Ver4対応_サービスコード
    ''' <summary>
    ''' Splits an existing type-11 name into screen option values by searching for suffix markers;
    ''' for example "身体１・２人・夜・Ⅱ" gives 1.身体・生活, 2.あり, 夜朝 and 3.加算Ⅱ.
    ''' </summary>
    Private Sub s_Get_11_プロパティ(ByVal iサービス種類 As Integer, ByVal iサービス名称 As String,
                                   ByRef o訪問介護費区分 As String, ByRef oサービス提供責任者２級減算 As String, ByRef o同一建物居住減算 As String,
                                   ByRef o2人訪問 As String, ByRef o夜朝_深夜 As String, ByRef o事業所加算 As String)
        ' Defaults are set before the type check, so callers passing another service type still
        ' get defined outputs; the fee class alone stays empty for them.
        o訪問介護費区分 = ""
        o2人訪問 = "1.なし"
        o夜朝_深夜 = ""
        o事業所加算 = "1.なし"
        oサービス提供責任者２級減算 = "1.なし"
        o同一建物居住減算 = "1.なし"
        If iサービス種類 <> 11 Then
            Exit Sub
        End If

        If InStr(iサービス名称, "乗降") > 0 Then
            o訪問介護費区分 = "2.通院乗降"
        Else
            o訪問介護費区分 = "1.身体・生活"
        End If

        If InStr(iサービス名称, "・２人") > 0 Then
            o2人訪問 = "2.あり"
        End If

        If InStr(iサービス名称, "・夜") > 0 Then
            o夜朝_深夜 = "夜朝"
        ElseIf InStr(iサービス名称, "・深") > 0 Then
            o夜朝_深夜 = "深夜"
        End If

        If InStr(iサービス名称, "・Ⅰ") > 0 Then
            o事業所加算 = "2.加算Ⅰ"
        ElseIf InStr(iサービス名称, "・Ⅱ") > 0 Then
            o事業所加算 = "3.加算Ⅱ"
        ElseIf InStr(iサービス名称, "・Ⅲ") > 0 Then
            o事業所加算 = "4.加算Ⅲ"
        ElseIf InStr(iサービス名称, "・Ⅳ") > 0 Then
            o事業所加算 = "5.加算Ⅳ"
        End If

        ' Either the "・２級" or the "・初任" marker sets the same deduction flag.
        If InStr(iサービス名称, "・２級") > 0 OrElse InStr(iサービス名称, "・初任") > 0 Then
            oサービス提供責任者２級減算 = "2.あり"
        End If
        If InStr(iサービス名称, "・同") > 0 Then
            o同一建物居住減算 = "2.あり"
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds a type-11 name from the base text of an existing name plus the chosen options, then
    ''' looks up its code; on any failure oMsg explains why and oCode and oMeisyo stay empty.
    ''' </summary>
    Public Sub Get_11_ServiceCode(ByVal iサービス開始日時 As DateTime,
                     ByVal i介護内容区分 As String, ByVal i既存のサービス名称 As String, ByVal i２人訪問区分 As String,
                     ByVal i夜朝_深夜 As String, ByVal i事業所加算 As String, ByVal iサービス提供責任者２級減算 As String,
                     ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String)
        oCode = ""
        oMeisyo = ""
        oMsg = ""

        If "" = i既存のサービス名称 Then
            oMsg = "既存のサービス名称が未設定"
            Exit Sub
        End If

        ' Names that carry an establishment add-on marker (Ⅰ–Ⅳ) use the short base form, such as
        ' 身体, while names without one use the long form, such as 身体介護. This flag records which
        ' form the existing name is in.
        Dim _骨格取得失敗 = False
        '骨格取得.
        If InStr(i既存のサービス名称, "・Ⅰ") > 0 OrElse
            InStr(i既存のサービス名称, "・Ⅱ") > 0 OrElse
            InStr(i既存のサービス名称, "・Ⅲ") > 0 OrElse
            InStr(i既存のサービス名称, "・Ⅳ") > 0 Then
            _骨格取得失敗 = True
        End If
        Dim rtn As String = ""
        If 2 = fc.ToInt(i介護内容区分) Then    '２：通院等乗降
            rtn = "通院等乗降介助"
        ElseIf 1 = fc.ToInt(i介護内容区分) Then
            '身体ぬきの内容から骨格を取得する
            Dim k2 As String
            k2 = fc.s文字関係.Mid_指定文字直前まで(i既存のサービス名称, "・")
            ' The base text is kept when the requested add-on matches the existing form. It is
            ' lengthened when the add-on is dropped and shortened when one is added; for example
            ' "身体介護１" with add-on 2 becomes "身体１", and then "身体１・Ⅰ".
            If 2 <= fc.ToInt(i事業所加算) AndAlso _骨格取得失敗 Then
                rtn = k2
            ElseIf 1 >= fc.ToInt(i事業所加算) AndAlso Not _骨格取得失敗 Then
                rtn = k2
            ElseIf 1 >= fc.ToInt(i事業所加算) Then
                ' For a combined name, 生 is widened before 身, so "身１生２" becomes "身１生活２" and then
                ' "身体１生活２".
                If InStr(k2, "身") > 0 AndAlso InStr(k2, "生") > 0 Then    '身生
                    rtn = Replace(Replace(k2, "生", "生活"), "身", "身体")
                Else
                    ' The two-character form is tested before the single character; replacing 身 in
                    ' "身体１" would give "身体介護体１".
                    If InStr(k2, "身体") > 0 Then
                        rtn = Replace(k2, "身体", "身体介護")
                    ElseIf InStr(k2, "身") > 0 Then
                        rtn = Replace(k2, "身", "身体介護")
                    ElseIf InStr(k2, "生活") > 0 Then
                        rtn = Replace(k2, "生活", "生活援助")
                    ElseIf InStr(k2, "生") > 0 Then
                        rtn = Replace(k2, "生", "生活援助")
                    End If
                End If
            Else
                If InStr(k2, "身体介護") > 0 Then
                    rtn = Replace(k2, "身体介護", "身体")
                ElseIf InStr(k2, "生活援助") > 0 Then
                    rtn = Replace(k2, "生活援助", "生活")
                Else
                    ' Neither long form is present, so both halves of a combined name are
                    ' shortened.
                    rtn = Replace(k2, "身体", "身")
                    rtn = Replace(rtn, "生活", "生")
                End If
            End If
        Else
            oMsg = "介護内容区分が不正(" & i介護内容区分 & ")"
            Exit Sub
        End If
        ' The 2級 deduction cannot be combined with add-on Ⅰ, so this pair is rejected before any
        ' suffix is appended.
        If 2 = fc.ToInt(iサービス提供責任者２級減算) AndAlso
            2 = fc.ToInt(i事業所加算) Then
            oMsg = "特定事業所加算Ⅰと提供責任者減算の組合せ無し"
            Exit Sub
        End If
        If 2 = fc.ToInt(iサービス提供責任者２級減算) Then
            ' The deduction suffix text comes from Get訪問介護_サービス提供責任者減算_文字列, which takes the
            ' service start date.
            rtn = rtn & "・" & Get訪問介護_サービス提供責任者減算_文字列(iサービス開始日時)
        End If
        If 2 = fc.ToInt(i２人訪問区分) Then
            rtn = rtn & "・２人"
        End If
        ' Only the first character is kept, so 夜朝 becomes "・夜" and 深夜 becomes "・深", the markers
        ' s_Get_11_プロパティ reads.
        If "" <> i夜朝_深夜 Then
            rtn = rtn & "・" & Mid(i夜朝_深夜, 1, 1)
        End If
        ' Add-on values 2–5 map to Ⅰ–Ⅳ, matching the 2.加算Ⅰ–5.加算Ⅳ options. The suffix order
        ' (deduction, ２人, time, add-on) must reproduce the master text exactly for the lookup to
        ' match.
        If 2 = fc.ToInt(i事業所加算) Then
            rtn = rtn & "・Ⅰ"
        End If
        If 3 = fc.ToInt(i事業所加算) Then
            rtn = rtn & "・Ⅱ"
        End If
        If 4 = fc.ToInt(i事業所加算) Then
            rtn = rtn & "・Ⅲ"
        End If
        If 5 = fc.ToInt(i事業所加算) Then
            rtn = rtn & "・Ⅳ"
        End If
        Dim s As String()
        ' The code is in characters 1–4 of a master row and the name starts at character 12; the
        ' first exact match wins.
        s = Get介護保険マスタ(iサービス開始日時, "11")
        For Each i As String In s
            If rtn = Mid(i, 12) Then  '一致
                oCode = Mid(i, 1, 4)
                oMeisyo = rtn
                Exit Sub
            End If
        Next
        oMsg = "サービスコード取得不可"
    End Sub

    ''' <summary>
    ''' Returns an empty string when no row matches. For type "13" names containing 療養, the medical
    ''' visit-nursing list replaces the insurance master list.
    ''' </summary>
    Public Function Getサービス名称からサービスコード(ByVal i年月日 As Date, ByVal iサービス種類 As String, ByVal iサービス名称 As String) As String
        Dim rtn As String = ""
        Dim lst As String() = Get介護保険マスタ(i年月日, iサービス種類)
        If "13" = iサービス種類 Then
            If InStr(iサービス名称, "療養") > 0 Then
                lst = 国保連サービスコード.get医療訪問看護サービスコードリスト(i年月日)
            End If
        End If
        For Each i As String In lst
            If Mid(i, 12) = iサービス名称 Then  '一致
                rtn = Mid(i, 1, 4)
                Return rtn
            End If
        Next
        Return rtn
    End Function

    ''' <summary>
    ''' Formats the numeric type as two digits, so 11 gives "11" and 2 gives "02", then uses the
    ''' string overload.
    ''' </summary>
    Public Function Getサービス名称からサービスコード(ByVal i年月日 As Date, ByVal iサービス種類 As Integer, ByVal iサービス名称 As String) As String
        Return Getサービス名称からサービスコード(i年月日, Format(iサービス種類, "00"), iサービス名称)
    End Function

    ''' <summary>
    ''' Fetches the type-11 master with a far-future date and stops the loop at the first row
    ''' containing 共生型. The nineteen codes that follow are read from that row and the next rows in a
    ''' fixed order, so they must exist in exactly this sequence.
    ''' </summary>
    Public Sub InitServiceCodeTable_11()
        Dim s As String()
        s = Get介護保険マスタ(New Date(2099, 12, 31), "11")
        Dim i As Integer = 0
        For i = 0 To s.Length - 1 Step 1
            If InStr(s(i), "共生型") > 0 Then
                Exit For
            End If
        Next
        c月間スケジュール11_訪問介護.Code共生型サービス居宅介護１ = Mid(s(i + 0), 1, 4)
        i += 1
        c月間スケジュール11_訪問介護.Code共生型サービス居宅介護２ = Mid(s(i + 0), 1, 4)
        i += 1
        c月間スケジュール11_訪問介護.Code共生型サービス重度訪問介護 = Mid(s(i + 0), 1, 4)
        i += 1
        c月間スケジュール11_訪問介護.Code同一建物減算１ = Mid(s(i + 0), 1, 4)
        i += 1
        c月間スケジュール11_訪問介護.Code同一建物減算２ = Mid(s(i + 0), 1, 4)
        i += 1
        c月間スケジュール11_訪問介護.Code特別地域加算 = Mid(s(i + 0), 1, 4)
        i += 1
        c月間スケジュール11_訪問介護.Code中山間地域事業所加算 = Mid(s(i + 0), 1, 4)
        i += 1
        c月間スケジュール11_訪問介護.Code中山間地域利用者加算 = Mid(s(i + 0), 1, 4)
        i += 1
        c月間スケジュール11_訪問介護.Code緊急時訪問介護加算 = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール11_訪問介護.Code初回加算 = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール11_訪問介護.Code生活機能向上連携加算Ⅰ = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール11_訪問介護.Code生活機能向上連携加算Ⅱ = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール11_訪問介護.Code処遇改善加算Ⅰ = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール11_訪問介護.Code処遇改善加算Ⅱ = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール11_訪問介護.Code処遇改善加算Ⅲ = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール11_訪問介護.Code処遇改善加算Ⅳ = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール11_訪問介護.Code処遇改善加算Ⅴ = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール11_訪問介護.Code特定処遇改善加算Ⅰ = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール11_訪問介護.Code特定処遇改善加算Ⅱ = Mid(s(i), 1, 4)
        i += 1

    End Sub

    ''' <summary>
    ''' Reads the "・部分浴", "・職員" and "・同一" markers of a type 12 or 62 name; the defaults stay "1.なし"
    ''' for other types.
    ''' </summary>
    Public Sub s_Get_12_62_プロパティ(ByVal iサービス種類 As Integer, ByVal iサービス名称 As String, ByRef o介護職員 As String, ByRef o清拭_部分浴 As String, ByRef o同一建物居住減算 As String)
        o清拭_部分浴 = "1.なし"
        o介護職員 = "1.なし"
        o同一建物居住減算 = "1.なし"
        If iサービス種類 <> 12 AndAlso iサービス種類 <> 62 Then
            Exit Sub
        End If

        If InStr(iサービス名称, "・部分浴") > 0 Then o清拭_部分浴 = "2.あり"
        If InStr(iサービス名称, "・職員") > 0 Then o介護職員 = "2.あり"
        If InStr(iサービス名称, "・同一") > 0 Then o同一建物居住減算 = "2.あり"
    End Sub

    ''' <summary>
    ''' Builds "訪問入浴" with optional "・職員のみ" and "・部分浴"; with both set, the name sought is
    ''' "訪問入浴・職員のみ・部分浴".
    ''' </summary>
    Public Sub Get_12_ServiceCode(ByVal iIsSeisiki As Boolean, ByVal iIs3staffs As Boolean, ByVal iStartTime As DateTime, ByVal iEndTime As DateTime,
                                 ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String)

        oMsg = ""
        oMeisyo = ""
        oCode = ""
        Dim rtn As String = "訪問入浴"

        If iIs3staffs Then '職員のみ
            rtn = rtn + "・職員のみ"
        End If
        If iIsSeisiki Then '清拭
            rtn = rtn + "・部分浴"
        End If

        Dim s As String()
        s = Get介護保険マスタ(0, "12")
        For Each i As String In s
            If rtn = Mid(i, 12) Then  '一致
                oCode = Mid(i, 1, 4)
                oMeisyo = rtn
                Exit Sub
            End If
        Next
        oMsg = "サービスコード取得不可"
    End Sub

    ''' <summary>
    ''' Starts at the first type-12 row containing 減算 and reads fourteen consecutive codes.
    ''' </summary>
    Public Sub InitServiceCodeTable_12()
        Dim s As String()
        s = Get介護保険マスタ(New Date(2099, 12, 31), "12")
        Dim i As Integer = 0
        For i = 0 To s.Length - 1 Step 1
            If InStr(s(i), "減算") > 0 Then
                Exit For
            End If
        Next
        c月間スケジュール12_訪問入浴.Code同一建物減算１ = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール12_訪問入浴.Code同一建物減算２ = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール12_訪問入浴.Code特別地域加算 = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール12_訪問入浴.Code中山間地域事業所加算 = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール12_訪問入浴.Code中山間地域利用者加算 = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール12_訪問入浴.Codeサービス提供体制強化加算Ⅰイ = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール12_訪問入浴.Codeサービス提供体制強化加算Ⅰロ = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール12_訪問入浴.Code処遇改善加算Ⅰ = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール12_訪問入浴.Code処遇改善加算Ⅱ = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール12_訪問入浴.Code処遇改善加算Ⅲ = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール12_訪問入浴.Code処遇改善加算Ⅳ = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール12_訪問入浴.Code処遇改善加算Ⅴ = Mid(s(i), 1, 4)
        i += 1
        ' These fields reuse the codes already read, shifted by one place: the Ⅰ_H2903 field gets
        ' the Ⅱ code, and so on. No row is consumed, so i does not advance.
        c月間スケジュール12_訪問入浴.Code処遇改善加算Ⅰ_H2903 = c月間スケジュール12_訪問入浴.Code処遇改善加算Ⅱ
        c月間スケジュール12_訪問入浴.Code処遇改善加算Ⅱ_H2903 = c月間スケジュール12_訪問入浴.Code処遇改善加算Ⅲ
        c月間スケジュール12_訪問入浴.Code処遇改善加算Ⅲ_H2903 = c月間スケジュール12_訪問入浴.Code処遇改善加算Ⅳ
        c月間スケジュール12_訪問入浴.Code処遇改善加算Ⅳ_H2903 = c月間スケジュール12_訪問入浴.Code処遇改善加算Ⅴ
        c月間スケジュール12_訪問入浴.Code特定処遇改善加算Ⅰ = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール12_訪問入浴.Code特定処遇改善加算Ⅱ = Mid(s(i), 1, 4)
        i += 1
    End Sub

    ''' <summary>
    ''' Differs from type 12 in its prefix and in using the marker "・職員" rather than "・職員のみ".
    ''' </summary>
    Public Sub Get_62_ServiceCode(ByVal iIsSeisiki As Boolean, ByVal iIs2staffs As Boolean, ByVal iStartTime As DateTime, ByVal iEndTime As DateTime,
                                 ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String)

        oMsg = ""
        oMeisyo = ""
        oCode = ""
        Dim rtn As String = "予防訪問入浴"
        If iIs2staffs Then
            rtn = rtn + "・職員"
        End If
        If iIsSeisiki Then
            rtn = rtn + "・部分浴"
        End If

        Dim s As String()
        s = Get介護保険マスタ(0, "62")
        For Each i As String In s
            If rtn = Mid(i, 12) Then  '一致
                oCode = Mid(i, 1, 4)
                oMeisyo = rtn
                Exit Sub
            End If
        Next
        oMsg = "サービスコード取得不可"
    End Sub

    ''' <summary>
    ''' Starts at the first type-62 row containing 加算 and reads twelve consecutive codes, with the
    ''' same H2903 shift as type 12.
    ''' </summary>
    Public Sub InitServiceCodeTable_62()
        Dim s As String()
        s = Get介護保険マスタ(New Date(2099, 12, 31), "62")
        Dim i As Integer = 0
        For i = 0 To s.Length - 1 Step 1
            If InStr(s(i), "加算") > 0 Then
                Exit For
            End If
        Next
        c月間スケジュール62_予防訪問入浴.Code特別地域加算 = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール62_予防訪問入浴.Code中山間地域事業所加算 = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール62_予防訪問入浴.Code中山間地域利用者加算 = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール62_予防訪問入浴.Codeサービス提供体制強化加算Ⅰイ = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール62_予防訪問入浴.Codeサービス提供体制強化加算Ⅰロ = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール62_予防訪問入浴.Code処遇改善加算Ⅰ = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール62_予防訪問入浴.Code処遇改善加算Ⅱ = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール62_予防訪問入浴.Code処遇改善加算Ⅲ = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール62_予防訪問入浴.Code処遇改善加算Ⅳ = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール62_予防訪問入浴.Code処遇改善加算Ⅴ = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール62_予防訪問入浴.Code処遇改善加算Ⅰ_H2903 = c月間スケジュール62_予防訪問入浴.Code処遇改善加算Ⅱ
        c月間スケジュール62_予防訪問入浴.Code処遇改善加算Ⅱ_H2903 = c月間スケジュール62_予防訪問入浴.Code処遇改善加算Ⅲ
        c月間スケジュール62_予防訪問入浴.Code処遇改善加算Ⅲ_H2903 = c月間スケジュール62_予防訪問入浴.Code処遇改善加算Ⅳ
        c月間スケジュール62_予防訪問入浴.Code処遇改善加算Ⅳ_H2903 = c月間スケジュール62_予防訪問入浴.Code処遇改善加算Ⅴ
        c月間スケジュール62_予防訪問入浴.Code特定処遇改善加算Ⅰ = Mid(s(i), 1, 4)
        i += 1
        c月間スケジュール62_予防訪問入浴.Code特定処遇改善加算Ⅱ = Mid(s(i), 1, 4)
        i += 1
    End Sub

    ''' <summary>
    ''' The special-instruction deduction replaces the whole name and skips the facility checks.
    ''' Otherwise the facility class must be 1 or 2 and the periodic-patrol flag must be set before
    ''' the suffixes are added in the order 准１, 介５, 日割.
    ''' </summary>
    Public Sub Get_13_ServiceCode_定期巡回専用(ByVal is訪問看護特別指示減算 As Boolean, ByVal iHiwariNissu As Integer, ByVal iYokaigodo As String, ByVal is准看護師 As Boolean,
        ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String, ByVal jjV2_詳細_訪問看護_施設区分 As String, ByVal is訪問看護_施設区分_定期巡回 As Boolean)
        oMeisyo = ""
        oCode = ""
        oMsg = ""
        Dim rtn As String = "定期巡回訪看"
        If is訪問看護特別指示減算 Then
            rtn = "訪問看護特別指示減算"
        Else
            '2018
            Select Case fc.ToInt(jjV2_詳細_訪問看護_施設区分)
                Case 1, 2
                Case Else
                    oMsg = "事業所情報の施設区分が未設定"
                    Exit Sub
            End Select
            If Not is訪問看護_施設区分_定期巡回 Then
                oMsg = "定期巡回・随時対応型訪問介護看護事業所の施設区分が未設定"
                Exit Sub
            End If
            If is准看護師 Then
                rtn = rtn & "・准１"
            End If
            If "要介護５" = iYokaigodo Then
                rtn = rtn & "・介５"
            End If
            ' "・日割" is appended unless mAdo.isNullInt reports the day count as null.
            If Not mAdo.isNullInt(iHiwariNissu) Then
                rtn = rtn & "・日割"
            End If
        End If

        Dim s As String()
        s = Get介護保険マスタ(0, "13")
        For Each i As String In s
            If rtn = Mid(i, 12) Then  '一致
                oCode = Mid(i, 1, 4)
                oMeisyo = rtn
                Exit Sub
            End If
        Next
        oMsg = "サービスコード取得不可"
    End Sub

    ''' <summary>
    ''' Reads the type 13 or 63 markers into option strings; for example "・２超" sets the
    ''' three-or-more flag.
    ''' </summary>
    Public Sub s_Get_13_63_プロパティ(ByVal iサービス種類 As Integer, ByVal iサービス名称 As String, ByRef o准看護士 As String, ByRef o三回以上 As String, ByRef o同一建物居住減算 As String,
                                     ByRef o夜朝_深夜 As String, ByRef o複１ As String, ByRef o複２ As String, ByRef o長時間 As String)
        o准看護士 = "1.なし"
        o三回以上 = "1.なし"
        o同一建物居住減算 = "1.なし"
        o夜朝_深夜 = ""
        o複１ = "1.なし"
        o複２ = "1.なし"
        o長時間 = "1.なし"
        If iサービス種類 <> 13 AndAlso iサービス種類 <> 63 Then
            Exit Sub
        End If
        If InStr(iサービス名称, "・准") > 0 Then o准看護士 = "2.あり"
        If InStr(iサービス名称, "・２超") > 0 Then o三回以上 = "2.あり"
        If InStr(iサービス名称, "・同") > 0 Then o同一建物居住減算 = "2.あり"
        If InStr(iサービス名称, "・夜") > 0 Then o夜朝_深夜 = "夜朝"
        ' Checked after "・夜", so a name holding both markers reports 深夜.
        If InStr(iサービス名称, "・深") > 0 Then o夜朝_深夜 = "深夜"

        If InStr(iサービス名称, "・複１") > 0 Then o複１ = "2.あり"
        If InStr(iサービス名称, "・複２") > 0 Then o複２ = "2.あり"
        If InStr(iサービス名称, "・長") > 0 Then o長時間 = "2.あり"
    End Sub

End Module
