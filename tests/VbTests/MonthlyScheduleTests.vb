Imports FCLib
Imports FirstCareV5

''' <summary>
''' 予定管理 月間個人予定 reopening a saved month: the month list finds the saved plan month, and the month's
''' services are read back through the schedule load's own query, against a database made from 014's schema.
''' </summary>
Public Class MonthlyScheduleTests

    Private Shared ReadOnly Schema As String = New Global.System.Resources.ResourceManager("FirstCareV5.Resources", Reflection.Assembly.Load("FirstCareV7")).GetString("CreateTable_SQL_V6_居宅版")

    Shared Sub New()
        PropRes.SQL_DbName = "TEST_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
        fc._AdoObj_CloseAll()
        Assert.True(mAdo.MSEE_CreateDataBase(PropRes.SQL_DbName, False))
        mSchema.UpdateSqlSchema(Schema, Nothing, Nothing)
    End Sub

    <Fact>
    Public Sub A_saved_plan_month_is_listed_and_its_visits_read_back()
        ' The month as 月間個人予定 saves it: its 月単位情報 row (暫定) and two visits of 身体介護３ on the 3rd and 10th.
        For Each rec As cAdo In New SelectAppend("T_予定管理_月単位情報", fc.AdoObj_Upd)
            rec.Append()
            rec.SetString("PK_プラン_メイン", "KY9_202304_0")
            rec.SetString("FK_利用者", "KY9")
            rec.SetInt("ケアプラン_対象年月", 202304)
            rec.SetString("ケアプラン_状態", "暫定")
        Next
        For Each day As Integer In {3, 10}
            For Each rec As cAdo In New SelectAppend("T_予定管理_居宅月間", fc.AdoObj_Upd)
                rec.Append()
                rec.SetString("FK_プラン_メイン", "KY9_202304_0")
                rec.SetString("FK_利用者", "KY9")
                rec.SetString("FK_サービス事業所", "1310100011_0")
                rec.SetString("対象_サービス種類", "11.訪問介護")
                rec.SetString("対象_サービスコード", "1145")
                rec.SetDate("サービス開始日時", New Date(2023, 4, day, 10, 0, 0))
                rec.SetDate("サービス終了日時", New Date(2023, 4, day, 11, 0, 0))
            Next
        Next

        ' The month list (予定管理's 対象年月 combo) takes the saved row as the month's entry, not as (なし).
        Dim months As New List(Of c請求_月単位情報)
        For Each rec As cAdo In New SelectAll("T_予定管理_月単位情報", "[FK_利用者] = 'KY9'", "", Nothing)
            Dim m As New c請求_月単位情報("KY9", 0)
            m.LoadData_Ado(rec, en.プランまたは実績.プラン)
            months.Add(m)
        Next
        Dim month As c請求_月単位情報 = c請求_月単位情報.Find(months.ToArray(), New Date(2023, 4, 1), en.プラン_状態.プラン)
        Assert.NotNull(month)
        Assert.Equal("暫定", month.XX_状態)
        Assert.Null(c請求_月単位情報.Find(months.ToArray(), New Date(2023, 4, 1), en.プラン_状態.実績))

        ' The schedule load reads the month's visits by its own query: two visits, on the 3rd and the 10th.
        Dim visits As New List(Of c月間DB_データ)
        Dim ado As cAdo = fc.AdoObj_Seq
        ado.GetRs(c月間DB_データ.MakeSQL_月間スケジュール("T_予定管理_居宅月間", "KY9", 202304, " <> '試算'"))
        Do While Not ado.EOF
            Dim v As New c月間DB_データ
            v.LoadData_Ado(ado, en.プランまたは実績.プラン)
            visits.Add(v)
            ado.MoveNext()
        Loop
        Assert.Equal({3, 10}, visits.Select(Function(v) v.サービス開始日時.Day).OrderBy(Function(d) d).ToArray())
        Assert.All(visits, Sub(v) Assert.Equal("KY9_202304_0", v.FK_XXメイン))
    End Sub
    <Fact>
    Public Sub A_new_plan_month_has_no_per_type_benefit_limit()
        ' 月間個人予定 makes a month that has no saved row through its own createプラン_メイン; its per-type limits
        ' (種類_XX_制限給付単位数) are saved with the month and, read back, cap each service type's insured units.
        For Each rec As cAdo In New SelectAppend("M_利用者_個人", fc.AdoObj_Upd)
            rec.Append()
            rec.SetString("PK_利用者", "KY8")
            rec.SetString("姓", "新月")
            rec.SetString("名", "花子")
            rec.SetString("有効フラグ", "1")
        Next
        mCashManager.ReloadCashData(True)
        Dim screen As Object = Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(c予定管理_スケジュール画面))
        Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance
        Dim calc As New c請求_利用者情報(en.請求計算方式.利用提供票別表_方式)
        calc.FK_利用者 = "KY8"
        calc.請求年月_月初 = New Date(2023, 4, 1)
        GetType(c予定管理_スケジュール画面).GetField("mSelected利用者Key", flags).SetValue(screen, "KY8")
        GetType(c予定管理_スケジュール画面).GetField("mCmb対象年月リスト", flags).SetValue(screen, New List(Of c請求_月単位情報))
        GetType(c予定管理_スケジュール画面).GetField("m請求計算情報_医療", flags).SetValue(screen, New c医療_請求_利用者情報)
        GetType(c予定管理_スケジュール画面).GetProperty("m請求計算情報", flags).SetValue(screen, calc, Nothing)

        Dim month = CType(GetType(c予定管理_スケジュール画面).GetMethod("createプラン_メイン", flags).Invoke(screen, Nothing), c請求_月単位情報)

        Assert.NotNull(month)
        Assert.True(mAdo.isNullInt(month.サービス種類別_制限給付値("11")))
    End Sub

    <Fact>
    Public Sub The_month_check_refuses_a_daily_row_after_a_monthly_row_of_the_same_service()
        ' 定期巡回 (76): a month-unit row, then a daily row from the 16th, in one month.
        Dim monthly As New c月間DB_データ With {.対象_サービス種類 = "76", .FK_サービス事業所 = "J1", .対象_XX_日割開始日 = 0, .対象_XX_日割終了日 = 0}
        Dim daily As New c月間DB_データ With {.対象_サービス種類 = "76", .FK_サービス事業所 = "J1", .対象_XX_日割開始日 = 16, .対象_XX_日割終了日 = 30}

        Dim msgs = New c請求_月単位情報("KY9", 0).f_Check日割期間_月単位サービス("76", New List(Of c月間DB_データ) From {monthly, daily}, Nothing, 0,
                                                                        c請求_月単位情報.enチェックオプション_月単位サービス.全てをチェック)

        Assert.Equal({"『日割』と『月単位』のスケジュールを混在できません。"}, msgs)
    End Sub

    <Fact>
    Public Sub A_small_multifunction_stay_is_stored_under_the_number_the_schedule_reads_as_a_stay()
        ' The balloon stores the chosen kind as its number (enumToString); a 宿泊 row is then read by its "3".
        Dim stay As New c月間DB_データ With {.対象_サービス種類 = "73", .対象_7X_小規模多機能_サービス種別 = en.enumToString(en.小規模多機能サービス種別.宿泊, True)}
        Assert.True(stay.Is小規模多機能_宿泊スケジュール)
    End Sub

    <Fact>
    Public Sub A_care_to_support_change_mid_month_ends_the_76_day_scan_the_day_before_the_change()
        ' 定期巡回 (76) with pro-rata periods 3-5 and 20-25; the certificate turns from 要介護 to 要支援 on the 15th.
        Dim month As New c請求_月単位情報("KY9", 0) With {.XX_対象年月 = 202304}
        c請求_月単位情報.c日割フィールド対応情報.f_append日割期間(month, 76, 3, 5)
        c請求_月単位情報.c日割フィールド対応情報.f_append日割期間(month, 76, 20, 25)
        Dim cert As New c請求_保険証情報 With {.Is月途中_居宅_予防 = True, .月途中_変更日 = 15}

        Dim periods = month.f_Make日割期間(76, cert, 0, 0)

        Assert.Equal({"3-5"}, periods.Select(Function(p) p.開始日付 & "-" & p.終了日付))
    End Sub

    <Fact>
    Public Sub A_special_instruction_reduction_without_a_visit_of_its_office_is_deleted()
        ' 訪問看護 (13) for 定期巡回: a visit and a 特別指示減算 row at office J1, and a lone 特別指示減算 row at J2.
        Dim screen As Object = Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(c予定管理_スケジュール画面))
        Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance
        Dim calc As New c請求_利用者情報(en.請求計算方式.利用提供票別表_方式)
        Dim row = Function(office As String, kind As en.訪問看護_定期巡回用サービス種別) New c月間DB_データ With {.対象_サービス種類 = "13", .FK_サービス事業所 = office, .対象_13_サービス種別 = en.enumToString(kind, True)}
        Dim visit = row("J1", en.訪問看護_定期巡回用サービス種別.訪問)
        Dim kept = row("J1", en.訪問看護_定期巡回用サービス種別.訪問看護特別指示減算)
        Dim lone = row("J2", en.訪問看護_定期巡回用サービス種別.訪問看護特別指示減算)
        calc._p予定または実績_月間DBデータ_リスト.AddRange({visit, kept, lone})
        GetType(c予定管理_スケジュール画面).GetProperty("m請求計算情報", flags).SetValue(screen, calc, Nothing)

        GetType(c予定管理_スケジュール画面).GetMethod("s_delete訪問看護の定期巡回_特別指示減算行", flags).Invoke(screen, Nothing)

        Assert.Equal({visit, kept}, calc._p予定または実績_月間DBデータ_リスト)
    End Sub

    ''' <summary>A user whose care level is 要介護１ up to 2023/5/14 and 要介護３ from the 15th, on another office's card.</summary>
    Private Class UserChangingLevelInMay
        Inherits cCashRiyosya
        Public Overrides Function GetHokensyoInf(Optional siteiBi As Date = Nothing, Optional isDay As Boolean = False, Optional 対象外_データ_更新キー As String = "") As cCashHokensyo
            Return New cCashHokensyo With {.HihoNo = "1000000001", .IsTajigyosyo = True, .Yokaigodo = If(siteiBi < #5/15/2023#, "要介護１", "要介護３")}
        End Function
    End Class

    <Fact>
    Public Sub Bulk_month_expansion_keeps_the_target_months_level_change_day_of_a_user_with_no_error()
        mCashManager.ReloadCashData(True)
        Dim users = mCashManager.mRiyosya
        Try
            mCashManager.mRiyosya = {Nothing, New UserChangingLevelInMay With {.PK_Key = "KY000001", .simei = "山田 太郎", .IsYuko = True}}
            Dim dialog = Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(dスケジュールの一括月展開_居宅版専用))
            Dim list As New Dictionary(Of String, dスケジュールの一括月展開_居宅版専用.c月展開用_利用者)
            GetType(dスケジュールの一括月展開_居宅版専用).GetMethod("s_create利用者リスト", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dialog, {False, 202305, list})

            ' May's days split at the 15th (the 小規模多機能 day rates read these), not April's, which has no change.
            Dim user = list("KY000001")
            Assert.Equal("", user.コメント)
            Assert.Equal(15, user.同一要介護内の区分変更日)
            Assert.Equal(31, user.当月_月末日付)
        Finally
            mCashManager.mRiyosya = users
        End Try
    End Sub

End Class
