' Generates home-visit care (service type 11) users for one month, each with a different
' combination of billing attributes, along with their monthly plan header and weekly schedule
' rows. create11_訪問介護スケジュール loops over the attribute combinations and derives a name, kana and key
' suffix for each. It writes the user, insured-card and month records, then expands a fixed table
' of body/life labels into weekly rows. For each row, find訪問介護サービスコード turns the label plus suffix
' into a master code and name, and set訪問介護_週間スケジュールの開始時間_終了時間 derives start and end times from the
' same label. test11コード runs the same table expansion for a fixed month and only prints the
' lookups.
Option Explicit On
Option Strict On
Imports FCLib

Partial Public Class dlg利用者追加
    Inherits Form



    ''' <summary>
    ''' Looks up the key against the abbreviated service name of each master line and returns the
    ''' first match. Both outputs are cleared first, so on a miss the caller gets empty strings
    ''' after the assertion.
    ''' </summary>
    Private Sub find訪問介護サービスコード(ByVal i年月 As Integer, ByVal i検索キー As String, ByRef oコード As String, ByRef o名称 As String)
        oコード = ""
        o名称 = ""
        ' Each line's service name is taken as the text after its last comma. The code is taken as
        ' the line's first four characters.
        For Each iLine As String In Ver4対応_サービスコード.Get介護保険マスタ(i年月, "11")
            Dim s As String = Mid(iLine, InStrRev(iLine, ",") + 1)
            Dim tt As String

            ' The longer words are replaced first, so "身体介護" becomes "身" rather than "身介護". "生活援助"
            ' is handled the same way before "生活".
            tt = Replace(s, "身体介護", "身")
            tt = Replace(tt, "身体", "身")

            tt = Replace(tt, "生活援助", "生")
            tt = Replace(tt, "生活", "生")

            If i検索キー = tt Then
                oコード = Mid(iLine, 1, 4)
                ' The name returned is the unabbreviated master text, not the short form that
                ' matched.
                o名称 = s
                Exit Sub
            End If

        Next
        ' Reached only when no master line matched. oコード and o名称 stay empty.
        fc._Assert(False, "コードが見つからない " & i検索キー)
    End Sub

    ''' <summary>
    ''' Derives a schedule start and end time from a service key such as "身１生２・夜". The first table
    ''' entry whose label is a prefix of the key decides the result.
    ''' </summary>
    Private Sub set訪問介護_週間スケジュールの開始時間_終了時間(ByVal iKey As String, ByRef o開始時間 As DateTime, ByRef o終了時間 As DateTime)

        ' Each entry holds a label prefix, a base start time and a duration in minutes. A duration
        ' of 0 makes the end equal the start.
        Dim sList() As String = _
        {"身０,08:00,15", _
         "身１,08:30,25", _
         "身２,09:00,55", _
         "身３,09:30,85", _
         "身４,10:00,115", _
         "身５,10:30,145", _
         "身６,11:00,175", _
         "身７,11:30,205", _
         "身８,12:00,235", _
         "身９,12:30,265", _
         "生２,09:00,40", _
         "生３,09:30,65", _
         "通院等乗降介助,08:00,0"}


        Dim time As Integer = 0

        For Each iLine As String In sList
            Dim s() As String = Split(iLine, ",")
            ' This compares only the first Len(s(0)) characters of the key, so any suffix after
            ' the label is ignored here.
            If s(0) = Mid(iKey, 1, Len(s(0))) Then

                ' A fixed dummy date is used, so only the time of day carries meaning.
                o開始時間 = DateJp.CDate("2099-01-01 " & s(1))

                ' A "・深" suffix moves the start 6 hours earlier and "・夜" moves it 10 hours later.
                ' For example, 身２ at 09:00 becomes 03:00 or 19:00.
                If (0 < InStr(iKey, "・深")) Then
                    o開始時間 = DateAdd(DateInterval.Hour, -6, o開始時間)
                ElseIf 0 < InStr(iKey, "・夜") Then
                    Dim x As Integer
                    x = fc.ToInt(Mid(iLine, 4, 2), False)
                    o開始時間 = DateAdd(DateInterval.Hour, 10, o開始時間)
                End If

                If 0 = fc.ToInt(s(2), False) Then
                    o終了時間 = o開始時間
                Else

                    time = fc.ToInt(s(2), False)

                    ' For combined body-and-life keys, the life part adds minutes to the body
                    ' duration. For example, "身１生２" starts at 08:30 and lasts 25+65=90 minutes,
                    ' ending at 10:00.
                    If iKey Like "身*生*" Then


                        If (0 < InStr(iKey, "生１")) Then
                            time += 40
                        ElseIf (0 < InStr(iKey, "生２")) Then
                            time += 65
                        ElseIf (0 < InStr(iKey, "生３")) Then
                            time += 90
                        End If

                    End If

                    o終了時間 = DateAdd(DateInterval.Minute, time, o開始時間)

                End If


                Exit Sub
            End If

        Next
        ' Reached when no label prefix matched. In that case both ByRef outputs keep whatever
        ' values the caller passed in.
        fc._Assert(False, "時間が算出できない " & iKey)

    End Sub

    ''' <summary>
    ''' Creates one user per attribute combination and fills in each user's month and weekly plan
    ''' data. io利用者連続登録時の基数 is advanced by c基数 for every user created and is passed on to the
    ''' insured-card creation.
    ''' </summary>
    Private Sub create11_訪問介護スケジュール(ByVal adoObj As cAdo, _
                                   ByVal i作成年月 As Integer, _
                                    ByVal i事業所情報List() As cデータ_登録_事業所, _
                                    ByRef io利用者連続登録時の基数 As Integer, _
                                      ByVal i居宅介護支援事業所キャッシュ As cCashJigyosyo, _
                                    ByVal i姓 As String, _
                                    ByVal i姓_カナ As String, _
                                    ByVal dlg As d請求計算_進行状況)

        Const c基数 As Integer = 13 'ふりあてる番号の基数

        ' There are five attribute dimensions, and the empty first element of each array means the
        ' attribute is absent. The 責 arrays below run parallel by index and supply the short text
        ' used in the given name.
        Dim s順序() As String = {"", "２級"}
        Dim s同一敷地内事業所() As String = {"", "同"}
        Dim s利用人数() As String = {"", "２人"}
        Dim s時間() As String = {"", "夜", "深"}
        Dim sI_II_III() As String = {"", "Ⅰ", "Ⅱ", "Ⅲ"}


        Dim s責順序() As String = {"", "責"}
        Dim s責同一敷地内事業所() As String = {"", "同"}
        Dim s責利用人数() As String = {"", "２"}
        Dim s責時間() As String = {"", "夜", "深"}
        Dim s責I_II_III() As String = {"", "Ⅰ", "Ⅱ", "Ⅲ"}

        If dlg IsNot Nothing Then
            dlg.pbar進行状況.Value = 0
            ' The progress maximum is the full product 2*2*2*3*4=96. The skip rule below leaves 84
            ' combinations, so the bar never reaches its maximum.
            dlg.Total利用者数 = s順序.Length * s同一敷地内事業所.Length * s利用人数.Length * s時間.Length * sI_II_III.Length
            dlg.pbar進行状況.Maximum = dlg.Total利用者数
        End If

        Const i介護サービス種類 As Integer = 11
        Dim sサービス種類 As String = c請求_基本.Getサービス種類名称(i介護サービス種類, en.Getサービス種類名称_オプション.番号つき, False)
        Dim i利用者連番 As Integer = 0 'ふりあてる番号は、それぞれの運用データで、明細や対象の利用者を特定するための同一キーです
        Dim c_順序 As New cFor(Of String)(s順序, cFor(Of String).en処理順.先頭から)
        For Each f_順序 As String In c_順序
            Dim c_同一敷地内事業所 As New cFor(Of String)(s同一敷地内事業所, cFor(Of String).en処理順.先頭から)
            For Each f_同一敷地内事業所 As String In c_同一敷地内事業所
                Dim c_利用人数 As New cFor(Of String)(s利用人数, cFor(Of String).en処理順.先頭から)
                For Each f_利用人数 As String In c_利用人数
                    Dim c_時間 As New cFor(Of String)(s時間, cFor(Of String).en処理順.先頭から)
                    For Each f_時間 As String In c_時間
                        Dim c_I_II_III As New cFor(Of String)(sI_II_III, cFor(Of String).en処理順.先頭から)
                        For Each f_I_II_III As String In c_I_II_III
                            ' Grade Ⅰ is skipped together with "２級", which removes 2*2*3=12
                            ' combinations.
                            If f_I_II_III = "Ⅰ" AndAlso f_順序 <> "" Then
                                Continue For '理屈に合わない組み合わせをパスする
                            End If

                            Dim s名_ID As String = ""
                            Dim s名 As String = ""
                            Dim s名_フリガナ As String = ""
                            ' The kana name records the loop index of each dimension, so every
                            ' combination gets a distinct reading even when its display name is
                            ' short.
                            s名_フリガナ &= "ﾄ" & c_I_II_III._pInt処理中Index
                            s名_フリガナ &= "ｼﾞ" & c_時間._pInt処理中Index
                            s名_フリガナ &= "ﾄﾞｳ" & c_同一敷地内事業所._pInt処理中Index
                            s名_フリガナ &= "2" & c_順序._pInt処理中Index
                            s名_フリガナ &= "ﾆ" & c_利用人数._pInt処理中Index


                            ' s名 gets the short label for display, while s名_ID gets "・" plus the
                            ' full value. s名_ID is later appended to service keys to pick the
                            ' matching master entry.
                            If "" <> f_順序 Then
                                s名 &= s責順序(c_順序._pInt処理中Index)
                                s名_ID &= "・" & f_順序
                            End If
                            If "" <> f_同一敷地内事業所 Then
                                s名 &= s責同一敷地内事業所(c_同一敷地内事業所._pInt処理中Index)
                                s名_ID &= "・" & f_同一敷地内事業所
                            End If
                            If "" <> f_利用人数 Then
                                s名 &= s責利用人数(c_利用人数._pInt処理中Index)
                                s名_ID &= "・" & f_利用人数
                            End If
                            If "" <> f_時間 Then
                                s名 &= s責時間(c_時間._pInt処理中Index)
                                s名_ID &= "・" & f_時間
                            End If
                            If "" <> f_I_II_III Then
                                s名 &= s責I_II_III(c_I_II_III._pInt処理中Index)
                                s名_ID &= "・" & f_I_II_III
                            End If

                            ' This gives the combination with every attribute absent a non-empty
                            ' given name.
                            If s名 = "" Then s名 = "無"

                            Dim new利用者 As cデータ_利用者_基本 = Nothing
                            ' Users are keyed by surname plus derived given name. If one already
                            ' exists, the assertion fires and Continue For moves straight to the
                            ' next Ⅰ/Ⅱ/Ⅲ value, so that combination gets no month or weekly data.
                            If Me.find利用者By氏名(i姓, s名) Is Nothing Then
                                new利用者 = New cデータ_利用者_基本
                                With new利用者
                                    .姓 = i姓
                                    .名 = s名

                                    .姓_ﾌﾘｶﾞﾅ = i姓_カナ
                                    .名_ﾌﾘｶﾞﾅ = s名_フリガナ

                                    .性別 = "女性"
                                    .生年月日 = DateJp.CDate("昭和5年5月1日")
                                    .担当者コード_利用者 = Me.mデータ_職員.SyokuinCode
                                    ' The service start date is the first day of the creation
                                    ' month shifted by -1 through 翌月または前月.
                                    .サービス開始日 = fc.d日付関係.翌月または前月(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), -1)  '利用者基本情報：サービス開始日
                                End With

                                '共通データ 利用者基本情報
                                Me.s_create利用者基本情報(adoObj, new利用者)

                                'FC_利用者_新規追加後に、FK_利用者を問い合わせできるようにここに保存
                                io利用者連続登録時の基数 += c基数
                                s_create被保険者証情報(adoObj, new利用者.PK_利用者, False, "要介護１", i居宅介護支援事業所キャッシュ, False, False, io利用者連続登録時の基数, False, False)
                                ' Records the last created user's key, so it always ends up
                                ' holding the final user of the run.
                                Me.mFK_利用者_新規追加後 = new利用者.PK_利用者

                                If dlg IsNot Nothing Then
                                    With dlg
                                        ' The progress value is kept from going past Maximum, and
                                        ' _DoEvents lets the dialog repaint during the long loop.
                                        If .pbar進行状況.Value + 1 > .pbar進行状況.Maximum Then
                                            fc._Assert(False, "利用者カウンタ オーバー？")
                                        Else
                                            .pbar進行状況.Value += 1
                                        End If

                                        .Refresh()
                                        .lblMsg.Text = sサービス種類 & "　" & new利用者.姓 & " " & new利用者.名 & " を作成中..."
                                        .lblMsg.Refresh()
                                        Call fc._DoEvents()
                                    End With

                                End If

                            Else
                                fc._Assert(False, "同一利用者が存在 - " & i姓 & " " & s名)
                                Continue For
                            End If


                            Dim cMoonth As New c請求_月単位情報(new利用者.PK_利用者, i作成年月)
                            With cMoonth
                                ' The month key is user key, month and "0" joined by underscores,
                                ' for example "<PK>_201403_0". Weekly rows reference it through
                                ' FK_プラン_メイン.
                                .PK_XXメイン = new利用者.PK_利用者 & "_" & i作成年月 & "_" & "0"
                                .XX_状態 = "暫定"
                                .ケアプラン_担当者コード = Me.mデータ_職員.SyokuinCode
                                .ケアプラン_担当者名 = Me.mデータ_職員.氏名
                                .ケアプラン_専門員番号 = Me.mデータ_職員.SenmonCode

                                ' For each row yielded by SelectAppend on the month table, the
                                ' code appends a row and then saves the plan data.
                                For Each adoObj_月単位 As cAdo In New SelectAppend("T_予定管理_月単位情報", adoObj)
                                    adoObj_月単位.Append()
                                    .SaveData_Ado(adoObj, FCLib.en.プランまたは実績.プラン)
                                Next

                            End With

                            'サービス提供票
                            Dim Table() As String = {"身０,身１,身２,身３,身４,身５,身６,身７,身８,身９", "身１生１", "身１生２", "身１生３", "生２,生３", "通院等乗降介助"}


                            Dim cRec As New c週間DB_データ
                            With cRec
                                cRec._対象年月 = i作成年月
                                ' 更新キー and PK_プラン_居宅週間 are set once per user before the loops, so
                                ' every cloned weekly row of that user carries the same values.
                                cRec.更新キー = System.Guid.NewGuid.ToString
                                i利用者連番 += 1
                                cRec.FK_利用者 = new利用者.PK_利用者
                                cRec.FK_プラン_メイン = cMoonth.PK_XXメイン
                                ' i利用者連番 counts created users across all combinations, formatted
                                ' as four digits, for example "_0007".
                                cRec.PK_プラン_居宅週間 = cRec.FK_プラン_メイン & "_" & Format(i利用者連番, "0000")  '利用者連番
                                cRec.FK_サービス事業所 = i事業所情報List(0).PK_サービス事業者
                                cRec.対象_XX_介護職員処遇改善加算 = i事業所情報List(0).詳細_訪問介護_介護職員処遇改善加算
                                cRec.対象_サービス種類 = sサービス種類

                                For Each adoObj_週間 As cAdo In New SelectAppend("T_予定管理_居宅週間", adoObj)

                                    ' The index of a Table group picks the weekday, so groups 0 to
                                    ' 5 fall on Monday through Saturday. Sunday is never used.
                                    Dim sWk As String = "月火水木金土日"

                                    Dim i As Integer

                                    '週間データをつくる
                                    For i = 0 To Table.Length - 1
                                        ' The 通院 group is left out whenever 利用人数 is set. This
                                        ' gives 40 rows per user normally and 39 with "２人".
                                        If "通院" = Mid(Table(i), 1, 2) _
                                            AndAlso f_利用人数 <> "" Then
                                            Continue For 'Ⅱ回数は、利用人数２と組み合わせて組めない
                                        End If

                                        Dim sList() As String
                                        sList = Split(Table(i), ",")
                                        ' Body groups expand across the body levels. The plain
                                        ' group uses 身０ to 身９, while the 身１生N groups start at j=1,
                                        ' giving 身１生N through 身９生N (9 rows each).
                                        If "身" = Mid(Table(i), 1, 1) Then
                                            Dim sList身() As String
                                            sList身 = Split(Table(0), ",")
                                            Dim j As Integer
                                            j = 0
                                            If sList(0) <> sList身(0) Then
                                                j = 1
                                            End If

                                            For j = j To sList身.Length - 1


                                                '同一提供票の処理
                                                Dim s身生 As String
                                                ' The life suffix is cut from the group label and
                                                ' put after each body level. For example, "身１生２"
                                                ' with j=3 gives "身３生２".
                                                s身生 = sList(0)
                                                If 0 < InStr(s身生, "生") Then
                                                    s身生 = sList身(j) & Mid(s身生, InStr(s身生, "生"))
                                                Else
                                                    s身生 = sList身(j)
                                                End If

                                                Dim sコード As String = ""
                                                Dim s名称 As String = ""

                                                ' The attribute suffix is appended before both the
                                                ' code lookup and the time lookup. The time lookup
                                                ' reads only its "・夜" or "・深" parts.
                                                s身生 &= s名_ID
                                                find訪問介護サービスコード(i作成年月, s身生, sコード, s名称)

                                                cRec.対象_サービスコード = sコード
                                                cRec.対象_サービスコード名称 = s名称
                                                cRec.対象_11_介護内容区分 = "1.身体・生活"
                                                cRec.対象_曜日 = Mid(sWk, i + 1, 1) & "曜日"
                                                Call set訪問介護_週間スケジュールの開始時間_終了時間(s身生, cRec.サービス開始日時, cRec.サービス終了日時)


                                                ' A clone is saved for each row because cRec is
                                                ' reused and changed on every iteration.
                                                Dim cRec_clone As New c週間DB_データ
                                                Call cRec_clone.Clone(cRec)

                                                adoObj_週間.Append()
                                                cRec_clone.SaveData_Ado(adoObj_週間)
                                                adoObj_週間.Update()

                                            Next

                                        Else

                                            ' The "生２,生３" and 通院 groups produce one row per listed
                                            ' label, with no body level combined.
                                            For Each [iS] As String In sList
                                                Dim sコード As String = ""
                                                Dim s名称 As String = ""

                                                Dim sキー As String = [iS]
                                                sキー &= s名_ID
                                                find訪問介護サービスコード(i作成年月, sキー, sコード, s名称)

                                                cRec.対象_サービスコード = sコード
                                                cRec.対象_サービスコード名称 = s名称
                                                ' Only 通院 overrides the content category. The 生 rows
                                                ' keep "1.身体・生活", left from the preceding 身 group,
                                                ' so the order of Table matters here.
                                                If "通院" = Mid(Table(i), 1, 2) Then
                                                    cRec.対象_11_介護内容区分 = "2.通院乗降"
                                                End If
                                                cRec.対象_曜日 = Mid(sWk, i + 1, 1) & "曜日"
                                                Call set訪問介護_週間スケジュールの開始時間_終了時間(sキー, cRec.サービス開始日時, cRec.サービス終了日時)

                                                Dim cRec_clone As New c週間DB_データ
                                                Call cRec_clone.Clone(cRec)

                                                adoObj_週間.Append()
                                                cRec_clone.SaveData_Ado(adoObj_週間)
                                                adoObj_週間.Update()

                                            Next


                                        End If


                                    Next
                                Next
                            End With

                        Next
                    Next
                Next
            Next
        Next



    End Sub


    ''' <summary>
    ''' Runs the same table expansion as the schedule builder, with no attribute suffix, and prints
    ''' each label with its resolved code and name. Labels that are not found trigger the lookup's
    ''' assertion.
    ''' </summary>
    Private Function test11コード( _
                                   ByVal adoObj As cAdo, _
                                   ByVal week As c週間DB_データ) As Boolean

        ' The month is fixed, so the master lookup always uses the same month.
        Dim i年月 As Integer = 201403


        Dim Table() As String = {"身０,身１,身２,身３,身４,身５,身６,身７,身８,身９", "身１生１", "身１生２", "身１生３", "生２,生３", "通院等乗降介助"}

        For Each s As String In Table
            Dim sList() As String
            sList = Split(s, ",")
            If "身" = Mid(s, 1, 1) Then
                Dim sList身() As String
                sList身 = Split(Table(0), ",")
                Dim j As Integer
                j = 0
                If sList(0) <> sList身(0) Then
                    j = 1
                End If

                For j = j To sList身.Length - 1


                    '同一提供票の処理
                    Dim s身生 As String
                    s身生 = sList(0)
                    If 0 < InStr(s身生, "生") Then
                        s身生 = sList身(j) & Mid(s身生, InStr(s身生, "生"))
                    Else
                        s身生 = sList身(j)
                    End If

                    Dim sコード As String = ""
                    Dim s名称 As String = ""

                    find訪問介護サービスコード(i年月, s身生, sコード, s名称)

                    Debug.Print(">>> " & s身生 & " >>>> " & sコード & ":" & s名称)


                Next
            Else

                For Each [iS] As String In Split(s, ",")
                    Dim sコード As String = ""
                    Dim s名称 As String = ""

                    find訪問介護サービスコード(i年月, [iS], sコード, s名称)

                    Debug.Print(">>> " & [iS] & " >>>> " & sコード & ":" & s名称)
                Next


            End If

        Next

        ' Always returns True, whatever the lookups found.
        Return True


    End Function

End Class
