' Generates test users for two service types, each with an insurance card, a monthly plan header
' and schedule rows. Each routine creates a user through s_create利用者基本情報 and s_create被保険者証情報. It
' then saves a monthly header keyed on the user PK, the year-month and "_0", and appends weekly or
' monthly schedule rows under that key, each with a service code looked up from a composed service
' name. Both routines raise the by-reference counter io利用者連続登録時の基数 by 13 per new user and set
' mFK_利用者_新規追加後 to the newest user. An optional progress dialog is reset, advanced for each user
' and repainted between users.
Option Strict Off
Option Explicit On

Imports FCLib

Partial Public Class dlg利用者追加
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates one preventive home-visit user per combination of care level (3 values), the "同一"
    ''' option, the "２級" option and the "日割" option: 24 users in all, each with one schedule row.
    ''' Prorated users get a month row dated on the first of the month; the others get a weekly row.
    ''' A user whose name already exists gets no new rows, only an assertion.
    ''' </summary>
    Private Sub create61_予防訪問介護スケジュール(
     ByVal adoObj As FCLib.cAdo, ByVal i作成年月 As Integer, ByVal i事業所情報List() As cデータ_登録_事業所,
                           ByRef io利用者連続登録時の基数 As Integer,
                           ByVal i居宅介護支援事業所キャッシュ As cCashJigyosyo,
                           ByVal i姓 As String,
                           ByVal i姓_カナ As String, ByVal dlg As d請求計算_進行状況)
        ' These four lists drive the nested loops. An empty string marks the "without" option, and
        ' every later branch tests for "" to decide whether a modifier applies.
        Dim i介護度List() As String = New String() {"Ⅰ", "Ⅱ", "Ⅲ"}
        Dim i人数List() As String = New String() {"", "２級"}
        Dim i介助者List() As String = New String() {"", "同一"}
        Dim i日割List() As String = New String() {"", "日割"}

        '---------------------------------------------------------
        Dim i介護度名List() As String = New String() {"Ⅰ", "Ⅱ", "Ⅲ"}
        ' These lists are read by the loop index of the matching option list, so they must keep
        ' the same length and order as those lists. They feed the generated kana and given names.
        Dim i人間ドック利用時間List() As String = New String() {"21", "22", "23"}
        Dim i人数名List() As String = New String() {"", "責"}
        Dim i介助者名List() As String = New String() {"", "同"}

        '---------------------------------------------------------
        Dim i利用時数 As Integer = 13
        If dlg IsNot Nothing Then
            dlg.pbar進行状況.Value = 0
            ' The total is the product of the list lengths, 2×2×3×2 = 24, which matches the number
            ' of users the loops try to create.
            dlg.Total利用者数 = i人数List.Length * i介助者List.Length * i介護度List.Length * i日割List.Length
            dlg.pbar進行状況.Maximum = dlg.Total利用者数
        End If
        Dim i種類 As Integer = 61
        Dim サービス種類名称 As String = c請求_基本.Getサービス種類名称(i種類, en.Getサービス種類名称_オプション.番号つき, False)
        '作成中の表示
        Dim sv具体名 As String = ""

        Dim c週間 As c週間DB_データ
        Dim s週間番号 As Integer = 0
        Dim 日割開始日 As Integer = 1
        Dim 日割終了日 As Integer = 1

        ' The loops run care level, then "同一", then "２級", then "日割", so the proration option
        ' changes fastest. _pInt処理中Index supplies each loop's current position for the name
        ' building below.
        Dim cFor介護度 As New cFor(Of String)(i介護度List, cFor(Of String).en処理順.先頭から)
        For Each sv介護 In cFor介護度
            Dim cFor介助者 As New cFor(Of String)(i介助者List, cFor(Of String).en処理順.先頭から)
            For Each sv介助人数 In cFor介助者
                Dim cFor人数 As New cFor(Of String)(i人数List, cFor(Of String).en処理順.先頭から)
                For Each sv人数 In cFor人数
                    Dim cFor日割 As New cFor(Of String)(i日割List, cFor(Of String).en処理順.先頭から)
                    For Each sv日割 In cFor日割
                        Dim sv具体名_介護 As String = ""
                        Dim sv具体名_求職 As String = ""
                        '-------------------------
                        sv具体名_求職 &= "ﾋ" & cFor日割._pInt処理中Index
                        sv具体名_求職 &= i人間ドック利用時間List(cFor介護度._pInt処理中Index)
                        sv具体名_求職 &= "2" & cFor人数._pInt処理中Index
                        sv具体名_求職 &= "ﾄﾞｳ" & cFor介助者._pInt処理中Index
                        '-------------------------
                        sv具体名_介護 &= i介護度名List(cFor介護度._pInt処理中Index)
                        If "" <> sv日割 Then
                            sv具体名_介護 &= New String() {"", "日"}(cFor日割._pInt処理中Index)
                        End If
                        If "" <> sv介助人数 Then
                            sv具体名_介護 &= i介助者名List(cFor介助者._pInt処理中Index)
                        End If
                        If "" <> sv人数 Then
                            sv具体名_介護 &= i人数名List(cFor人数._pInt処理中Index)
                        End If
                        If "" = sv具体名_介護 Then
                            sv具体名_介護 = "無"
                        End If

                        Dim item利用者 As cデータ_利用者_基本 = Nothing
                        ' The surname and given name pair serves as the duplicate check. For an
                        ' existing user, Continue For moves on to the next proration option, which
                        ' also skips that user's header and schedule rows.
                        If Me.find利用者By氏名(i姓, sv具体名_介護) Is Nothing Then
                            item利用者 = New cデータ_利用者_基本
                            With item利用者
                                .姓 = i姓
                                .名 = sv具体名_介護
                                .姓_ﾌﾘｶﾞﾅ = i姓_カナ
                                .名_ﾌﾘｶﾞﾅ = sv具体名_求職
                                .性別 = "男性"
                                .生年月日 = FCLib.DateJp.CDate("昭和5年11月1日")
                                .担当者コード_利用者 = mデータ_職員.SyokuinCode
                                ' The service start date is the first day of the month before the
                                ' target month.
                                .サービス開始日 = fc.d日付関係.翌月または前月(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), -1)
                            End With
                            '利用者データ作成
                            Me.s_create利用者基本情報(adoObj, item利用者)
                            '被保険者証データ作成
                            io利用者連続登録時の基数 += i利用時数
                            ' The shared counter is raised by 13 before each card is created and
                            ' is then passed in, so successive users, including those made by
                            ' other routines sharing the variable, receive increasing values.
                            Me.s_create被保険者証情報(adoObj, item利用者.PK_利用者, False, "要支援２", i居宅介護支援事業所キャッシュ, False, False, io利用者連続登録時の基数, False, False)
                            '---------------------------------------------------------------------

                            'サービス提供表のFK提供表_主を更新したｽｹｼﾞｭｰﾙ作成時にわかる
                            mFK_利用者_新規追加後 = item利用者.PK_利用者

                            If dlg IsNot Nothing Then
                                With dlg
                                    ' A ProgressBar throws if Value exceeds Maximum, so the bar
                                    ' only advances up to the precomputed total; any extra user
                                    ' triggers an assertion instead.
                                    If .pbar進行状況.Value + 1 <= .pbar進行状況.Maximum Then
                                        .pbar進行状況.Value += 1
                                    Else
                                        fc._Assert(False, "利用者カウンタ オーバー？")
                                    End If

                                    .Refresh()

                                    .lblMsg.Text = サービス種類名称 & "　" & _
                                                   item利用者.姓 & " " & item利用者.名 & " を作成中..."
                                    .lblMsg.Refresh()

                                    ' Pumps pending window messages so the bar and label repaint
                                    ' during the long loop.
                                    Call fc._DoEvents()
                                End With
                            End If
                        Else
                            fc._Assert(False, "同一利用者が存在 - " & i姓 & " " & sv具体名_介護)
                            Continue For
                        End If

                        ' This is the monthly header for the target month. Its PK, formed as user
                        ' PK & "_" & year-month & "_0" (user P and month M give "P_M_0"), is the
                        ' parent key the schedule rows below refer to.
                        Dim item利用者_月単位 As New c請求_月単位情報(item利用者.PK_利用者, i作成年月)
                        With item利用者_月単位
                            .PK_XXメイン = item利用者.PK_利用者 & "_" & i作成年月 & "_0"
                            .XX_状態 = "暫定"
                            .ケアプラン_担当者コード = mデータ_職員.SyokuinCode
                            .ケアプラン_担当者名 = mデータ_職員.氏名
                            .ケアプラン_専門員番号 = mデータ_職員.SenmonCode
                            ' Prorated users get the proration flag with a start day and end day
                            ' of 1. Their month schedule row below is written with the same two
                            ' days.
                            If sv日割 <> "" Then
                                .対象_61_給付単位_日割有無 = True
                                .対象_61_給付単位_日割1_開始日 = 日割開始日
                                .対象_61_給付単位_日割1_終了日 = 日割終了日
                            End If
                            ' Appends one row to the monthly header table and saves the header
                            ' into it as a plan record.
                            For Each adoObj_月単位 In New FCLib.SelectAppend("T_予定管理_月単位情報", adoObj)
                                adoObj_月単位.Append()
                                .SaveData_Ado(adoObj, FCLib.en.プランまたは実績.プラン)
                            Next
                        End With

                        ' Prorated combinations get a row in the month table with a real date. All
                        ' other combinations get a weekly pattern row instead.
                        If sv日割 <> "" Then
                            Dim c月間 As New c月間DB_データ
                            With c月間
                                .更新キー = System.Guid.NewGuid.ToString
                                .FK_XXメイン = item利用者_月単位.PK_XXメイン
                                .FK_利用者 = item利用者.PK_利用者
                                .FK_サービス事業所 = i事業所情報List(0).PK_サービス事業者
                                .対象_サービス種類 = サービス種類名称
                                .対象_XX_日割開始日 = 日割開始日
                                .対象_XX_日割終了日 = 日割終了日
                                ' Combinations with "２級" use the second entry of i事業所情報List and
                                ' all others use the first, so the list needs at least two
                                ' entries. The care-staff improvement addition comes from the same
                                ' office, and this block replaces the office assigned a few lines
                                ' earlier.
                                If "" <> sv人数 Then
                                    .FK_サービス事業所 = i事業所情報List(1).PK_サービス事業者
                                    .対象_XX_介護職員処遇改善加算 = i事業所情報List(1).詳細_介護予防訪問介護_介護職員処遇改善加算
                                Else
                                    .FK_サービス事業所 = i事業所情報List(0).PK_サービス事業者
                                    .対象_XX_介護職員処遇改善加算 = i事業所情報List(0).詳細_介護予防訪問介護_介護職員処遇改善加算
                                End If
                                ' The service runs from 9:00 to 11:00 on the first day of the
                                ' target month.
                                .サービス開始日時 = FCLib.DateJp.CDate(
                                    fc.d日付関係.西暦YMD(fc.d日付関係.西暦YM_Int2Date月初(i作成年月)) &
                                    " 9:00"
                                    )
                                .サービス終了日時 = DateAdd(DateInterval.Hour, 2, .サービス開始日時)
                                ' The name is "予防訪問介護" plus the level, then "・２級" and "・同一" when
                                ' present, and always ends with "・日割", for example
                                ' "予防訪問介護Ⅱ・２級・同一・日割". It must match a name the code lookup knows.
                                .対象_サービスコード名称 = "予防訪問介護" & sv介護
                                If "" <> sv人数 Then
                                    .対象_サービスコード名称 &= "・" & sv人数
                                End If
                                If "" <> sv介助人数 Then
                                    .対象_サービスコード名称 &= "・" & sv介助人数
                                End If
                                .対象_サービスコード名称 &= "・日割"
                                ' Looks up the code valid on the first of the target month, with
                                ' the service type parsed from the numbered type name. An empty
                                ' result only raises an assertion, and the row is still saved.
                                .対象_サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード(
                                    fc.d日付関係.西暦YM_Int2Date月初(i作成年月),
                                    fc.ToInt(.対象_サービス種類, False), .対象_サービスコード名称)
                                If .対象_サービスコード = "" Then
                                    fc._Assert(False, .対象_サービス種類 & "　サービスコード取得不可 - " & .対象_サービスコード名称)
                                End If
                                ' The care-cost class is the level in parentheses, for example
                                ' "(Ⅱ)".
                                .対象_61_予防訪問介護_介護費区分 = "(" & sv介護 & ")"

                                '非常に大きな３重ループでの作成なので
                                '速度を稼ぐためUpdateでなく、Appendで保存する
                                For Each adoObj_月間データ In New FCLib.SelectAppend("T_予定管理_居宅月間", adoObj)
                                    adoObj_月間データ.Append()
                                    .SaveData_Ado(adoObj_月間データ, FCLib.en.プランまたは実績.プラン)
                                    adoObj_月間データ.Update()
                                Next
                            End With
                        Else
                            c週間 = New c週間DB_データ
                            With c週間
                                ._対象年月 = i作成年月
                                .更新キー = System.Guid.NewGuid.ToString
                                ' s週間番号 is declared outside the loops and is never reset, so
                                ' suffixes keep counting across users. The first weekly row ends
                                ' in "_0001", the next user's weekly row in "_0002", and so on,
                                ' each appended to that user's own header PK.
                                s週間番号 += 1
                                'PK_プラン_居宅週間　は作成時にわかる
                                .FK_利用者 = item利用者.PK_利用者
                                .FK_プラン_メイン = item利用者_月単位.PK_XXメイン
                                .PK_プラン_居宅週間 = .FK_プラン_メイン & "_" & Format(s週間番号, "0000")
                                ' This uses the same office rule as the month row: the second
                                ' office for "２級", otherwise the first.
                                If "" <> sv人数 Then
                                    .FK_サービス事業所 = i事業所情報List(1).PK_サービス事業者
                                    .対象_XX_介護職員処遇改善加算 = i事業所情報List(1).詳細_介護予防訪問介護_介護職員処遇改善加算
                                Else
                                    .FK_サービス事業所 = i事業所情報List(0).PK_サービス事業者
                                    .対象_XX_介護職員処遇改善加算 = i事業所情報List(0).詳細_介護予防訪問介護_介護職員処遇改善加算
                                End If
                                .対象_サービス種類 = サービス種類名称

                                Dim sv_サービス種類名称 As String = "予防訪問介護" & sv介護
                                Dim sv具体名_処遇改善加算 As String = ""
                                If "" <> sv人数 Then
                                    sv具体名_処遇改善加算 &= "・" & sv人数
                                End If
                                If "" <> sv介助人数 Then
                                    sv具体名_処遇改善加算 &= "・" & sv介助人数
                                End If
                                ' The weekday follows the care level: Ⅰ gives Monday, Ⅱ Tuesday
                                ' and Ⅲ Wednesday.
                                Select Case sv介護
                                    Case "Ⅰ"
                                        .対象_曜日 = "月曜日"
                                    Case "Ⅱ"
                                        .対象_曜日 = "火曜日"
                                    Case "Ⅲ"
                                        .対象_曜日 = "水曜日"
                                End Select
                                ' Weekly rows carry a fixed 2099-01-01 date. The weekday comes
                                ' from 対象_曜日, and the time span is 9:00 to 11:00.
                                .サービス開始日時 = FCLib.DateJp.CDate("2099-01-01 9:00")
                                .サービス終了日時 = DateAdd(DateInterval.Hour, 2, .サービス開始日時)
                                ' Unlike the month row, the weekly name has no "・日割" suffix, for
                                ' example "予防訪問介護Ⅰ・同一".
                                .対象_サービスコード名称 = sv_サービス種類名称 & sv具体名_処遇改善加算

                                .対象_サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード(
                                    fc.d日付関係.西暦YM_Int2Date月初(i作成年月),
                                    fc.ToInt(.対象_サービス種類, False), .対象_サービスコード名称)
                                If .対象_サービスコード = "" Then
                                    fc._Assert(False, .対象_サービス種類 & "　サービスコード取得不可 - " & .対象_サービスコード名称)
                                End If
                                .対象_61_予防訪問介護_介護費区分 = "(" & sv介護 & ")"

                                '非常に大きな３重ループでの作成なので
                                '速度を稼ぐためUpdateでなく、Appendで保存する
                                For Each adoObj_週間データ In New FCLib.SelectAppend("T_予定管理_居宅週間", adoObj)
                                    ' Appends a new weekly row, fills it from c週間 and commits it,
                                    ' once per combination.
                                    adoObj_週間データ.Append()
                                    .SaveData_Ado(adoObj_週間データ)
                                    adoObj_週間データ.Update()
                                Next
                            End With
                        End If
                    Next
                Next
            Next
        Next
    End Sub
    ''' <summary>
    ''' Creates a single bathing-service user, "一郎", with a 要介護１ card and one monthly header. It
    ''' then adds eight weekly rows for that user, one per combination of three two-valued options.
    ''' If the user already exists, the routine stops after an assertion.
    ''' </summary>
    Private Sub create12_訪問入浴スケジュール(
  ByVal adoObj As FCLib.cAdo, ByVal i作成年月 As Integer, ByVal i事業所情報List() As cデータ_登録_事業所,
                           ByRef io利用者連続登録時の基数 As Integer,
                           ByVal i居宅介護支援事業所キャッシュ As cCashJigyosyo,
                           ByVal i姓 As String,
                           ByVal i姓_カナ As String, ByVal dlg As d請求計算_進行状況)

        '---------------------------------------------------------
        Dim i介助者List() As String = New String() {"", "職員のみ"}
        Dim i人数List() As String = New String() {"", "部分浴"}
        Dim i指導List() As String = New String() {"", "同一"}

        '---------------------------------------------------------
        Dim i利用時数 As Integer = 13
        If dlg IsNot Nothing Then
            dlg.pbar進行状況.Value = 0
            ' Only one user is created here, so the bar's maximum is 1.
            dlg.Total利用者数 = 1
            dlg.pbar進行状況.Maximum = dlg.Total利用者数
        End If
        Dim i種類 As Integer = 12
        Dim サービス種類名称 As String = c請求_基本.Getサービス種類名称(i種類, en.Getサービス種類名称_オプション.番号つき, False)

        '___________________________________________________________________________________________________________________
        '単に項目を選択した時のサービス
        '(1)Weeks利用者
        Dim ita利用者 As cデータ_利用者_基本 = Nothing
        Dim s一郎_A As String = "一郎"
        If Me.find利用者By氏名(i姓, s一郎_A) Is Nothing Then
            ita利用者 = New cデータ_利用者_基本
            With ita利用者
                .姓 = i姓
                .名 = s一郎_A
                .姓_ﾌﾘｶﾞﾅ = i姓_カナ
                .名_ﾌﾘｶﾞﾅ = "ｲﾁﾛｳ"""
                .性別 = "男性"
                .生年月日 = FCLib.DateJp.CDate("昭和5年5月12日")
                .担当者コード_利用者 = mデータ_職員.SyokuinCode
                .サービス開始日 = fc.d日付関係.翌月または前月(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), -1)
            End With
            '利用者データ作成
            Call Me.s_create利用者基本情報(adoObj, ita利用者)
            '被保険者証データ作成
            io利用者連続登録時の基数 += i利用時数
            ' As in the other routine, the shared counter is raised by 13 before it is passed to
            ' the card creation.
            Call Me.s_create被保険者証情報(adoObj, ita利用者.PK_利用者, False, "要介護１", i居宅介護支援事業所キャッシュ, False, False, io利用者連続登録時の基数, False, False)
            '---------------------------------------------------------------------

            'サービス提供表のFK提供表_主を更新したｽｹｼﾞｭｰﾙ作成時にわかる
            mFK_利用者_新規追加後 = ita利用者.PK_利用者

            If dlg IsNot Nothing Then
                With dlg
                    ' This increment has no guard; with a maximum of 1 and a single user, it
                    ' reaches exactly 1.
                    .pbar進行状況.Value += 1

                    .Refresh()

                    .lblMsg.Text = サービス種類名称 & "　" & _
                                   ita利用者.姓 & " " & ita利用者.名 & " を作成中..."
                    .lblMsg.Refresh()

                    Call fc._DoEvents()
                End With
            End If
        Else
            fc._Assert(False, "同一利用者が存在 - " & i姓 & " " & s一郎_A)
            ' Exit Sub ends the whole routine because every weekly row below belongs to this one
            ' user.
            Exit Sub
        End If

        Dim item利用者_月単位_A As New c請求_月単位情報(ita利用者.PK_利用者, i作成年月)
        With item利用者_月単位_A
            ' The header PK follows the same rule, user PK & "_" & year-month & "_0", and becomes
            ' FK_プラン_メイン of all eight weekly rows.
            .PK_XXメイン = ita利用者.PK_利用者 & "_" & i作成年月 & "_0"
            .XX_状態 = "暫定"
            .ケアプラン_担当者コード = mデータ_職員.SyokuinCode
            .ケアプラン_担当者名 = mデータ_職員.氏名
            .ケアプラン_専門員番号 = mデータ_職員.SenmonCode
            For Each adoObj_月単位 In New FCLib.SelectAppend("T_予定管理_月単位情報", adoObj)
                adoObj_月単位.Append()
                .SaveData_Ado(adoObj, FCLib.en.プランまたは実績.プラン)
            Next
        End With
        '___________________________________________________________________________________________________________________
        Dim s週間番号 As Integer = 0
        ' The loops vary "職員のみ" slowest and "同一" fastest, producing 2×2×2 = 8 weekly rows.
        For Each si3 In New cFor(Of String)(i介助者List, cFor(Of String).en処理順.先頭から)
            For Each si2 In New cFor(Of String)(i人数List, cFor(Of String).en処理順.先頭から)
                For Each si4 In New cFor(Of String)(i指導List, cFor(Of String).en処理順.先頭から)
                    Dim sv具体名 As String = ""

                    ' The suffix collects "・" plus each non-empty option in a fixed order, for
                    ' example "・職員のみ・同一".
                    If "" <> si3 Then sv具体名 &= "・" & si3
                    If "" <> si2 Then sv具体名 &= "・" & si2
                    If "" <> si4 Then sv具体名 &= "・" & si4

                    Dim c週間 As New c週間DB_データ
                    With c週間
                        ._対象年月 = i作成年月
                        .更新キー = System.Guid.NewGuid.ToString
                        ' The counter runs from 1 to 8 here, so the PKs are the header PK plus
                        ' "_0001" through "_0008".
                        s週間番号 += 1
                        'PK_プラン_居宅週間　は作成時にわかる
                        .FK_利用者 = ita利用者.PK_利用者
                        .FK_プラン_メイン = item利用者_月単位_A.PK_XXメイン
                        .PK_プラン_居宅週間 = .FK_プラン_メイン & "_" & Format(s週間番号, "0000")
                        .FK_サービス事業所 = i事業所情報List(0).PK_サービス事業者
                        .対象_XX_介護職員処遇改善加算 = i事業所情報List(0).詳細_訪問入浴_介護職員処遇改善加算
                        .対象_サービス種類 = サービス種類名称
                        ' The weekday is chosen by priority: Tuesday if "職員のみ" is set, else
                        ' Wednesday for "部分浴", else Thursday for "同一", else Monday.
                        .対象_曜日 = "月曜日"
                        If "" <> si3 Then
                            .対象_曜日 = "火曜日"
                            '.サービス開始日を足す
                            .サービス開始日時 = DateAdd(DateInterval.Hour, 2, .サービス開始日時)
                        ElseIf "" <> si2 Then
                            .対象_曜日 = "水曜日"
                        ElseIf "" <> si4 Then
                            .対象_曜日 = "木曜日"
                        End If
                        ' The start is 9:00 plus two hours per non-empty option, and the end is
                        ' one hour after the start. With all three options set the slot is
                        ' 15:00–16:00; with none it is 9:00–10:00.
                        .サービス開始日時 = FCLib.DateJp.CDate("2099-01-01 9:00")
                        '.サービス開始日に足す
                        If "" <> si3 Then
                            .サービス開始日時 = DateAdd(DateInterval.Hour, 2, .サービス開始日時)
                        End If
                        If "" <> si2 Then
                            .サービス開始日時 = DateAdd(DateInterval.Hour, 2, .サービス開始日時)
                        End If
                        If "" <> si4 Then
                            .サービス開始日時 = DateAdd(DateInterval.Hour, 2, .サービス開始日時)
                        End If
                        .サービス終了日時 = DateAdd(DateInterval.Hour, 1, .サービス開始日時)
                        Dim sv_サービス種類名称 As String = "訪問入浴"

                        sv_サービス種類名称 &= sv具体名
                        ' The name is "訪問入浴" plus the suffix, for example "訪問入浴・職員のみ・部分浴" when the
                        ' first two options are set.
                        .対象_サービスコード名称 = sv_サービス種類名称
                        ' The lookup uses the first of the target month and service type 12. An
                        ' empty code only raises an assertion, and the row is still written.
                        .対象_サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード(
                            fc.d日付関係.西暦YM_Int2Date月初(i作成年月),
                            fc.ToInt(.対象_サービス種類, False), .対象_サービスコード名称)
                        If .対象_サービスコード = "" Then
                            fc._Assert(False, .対象_サービス種類 & "　サービスコード取得不可 - " & .対象_サービスコード名称)
                        End If

                        '非常に大きな３重ループでの作成なので
                        '速度を稼ぐためUpdateでなく、Appendで保存する
                        'SaveData_Adoを使用
                        For Each adoObj_週間データ In New FCLib.SelectAppend("T_予定管理_居宅週間", adoObj)
                            ' Saves a fresh copy made by Clone rather than c週間 itself, appended
                            ' and committed as one row.
                            Dim item As New c週間DB_データ
                            Call item.Clone(c週間)
                            adoObj_週間データ.Append()
                            item.SaveData_Ado(adoObj_週間データ)
                            adoObj_週間データ.Update()
                        Next
                    End With
                Next
            Next
        Next
    End Sub
End Class
