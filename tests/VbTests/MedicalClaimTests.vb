Imports FCLib
Imports FirstCareV5

''' <summary>
''' 医療保険請求's claim calculation (calc請求計算, behind the 医療訪問看護 licence) on a database of its own: a user
''' with a 医療 card, a 実績 month record with no plan beside it, and 実績 visits as the 医療 schedule screen keeps them.
''' </summary>
Partial Public Class DataLayerTests

    ''' <summary>Logged in, a user with a 医療 card (and a 公費 when kohi is given) and three 療養費Ⅰ visits in month with their 実績 month record.</summary>
    Private Shared Sub AddMedicalUserWithVisits(key As String, kana As String, insurer As String, kind As String, month As Integer, Optional kohi As String = "")
        mログイン.Setログインユーザー(New cデータ_ログイン With {.SyokuinCode = "admin", .IsYuko = True, .Is権限_Admin = True})
        AddUserWithCard(key, kana, "1000000001")
        For Each rec As cAdo In New SelectUpdate("M_利用者_個人", "[PK_利用者] = '" & key & "'", fc.AdoObj_Upd)
            rec.SetDate("生年月日", #5/1/1940#)
            rec.SetString("性別", "男")
        Next
        Dim first = fc.d日付関係.西暦YM_Int2Date月初(month)
        mFirstCare_共通情報.Selected利用者Key = key
        Dim card As New cデータ_利用者_医療保険_被保 With {.PK_被保険者証_医療 = key & "_IRYO", .FK_利用者 = key, .保険種類 = kind, .本人_家族 = "本人",
            .保険者番号 = insurer, .記号_番号 = "12・345", .有効期間_開始 = first.AddYears(-1), .有効期間_終了 = #12/31/2099#, .給付割合 = 7}
        Assert.True(card.SaveData(True))
        If kohi <> "" Then
            Dim k As New cデータ_利用者_医療保険_公費 With {.PK_資格証明等 = key & "_KOHI", .FK_利用者 = key, .公費負担者番号 = kohi, .公費受給者番号 = "1234567",
                .制度 = "54", .有効期間_開始 = first.AddYears(-1), .有効期間_終了 = #12/31/2099#, .給付率 = 100}
            Assert.True(k.SaveData(True))
        End If
        mCashManager.ReloadCashData(True)

        Dim main = key & "_" & month & "_1"
        Dim visits As New List(Of c医療_月間DB_データ)
        For Each d In {3, 10, 17}
            Dim v As New c医療_月間DB_データ(key, main) With {.更新キー = Guid.NewGuid().ToString(), .サービス開始日時 = first.AddDays(d - 1).AddHours(10),
                .サービス終了日時 = first.AddDays(d - 1).AddHours(11), .資格者区分 = "正"}
            v._療養費区分 = c医療_月間DB_データ.en療養費区分.療養費Ⅰ
            visits.Add(v)
        Next
        c医療_月間DB_データ.WriteDB_介護スケジュールリストから保存(fc.AdoObj_Upd, en.プランまたは実績.実績, main, visits)
        Dim m As New c医療_請求_月単位情報(key, month) With {.FK_メイン = main, .更新キー = Guid.NewGuid().ToString(), .状態 = "確定",
            .指示期間_開始 = first, .指示期間_終了 = first.AddMonths(6).AddDays(-1), .主たる傷病名１ = "脳梗塞後遺症"}
        For Each rec As cAdo In New SelectAppend(c医療_請求_月単位情報._TBL名(en.プランまたは実績.実績), fc.AdoObj_Upd)
            rec.Append()
            m.SaveData_Ado(rec, False)
        Next
    End Sub

    ''' <summary>A job for month with every user of the cache that has a 医療 card, as 請求対象として登録 saves it.</summary>
    Private Shared Function MedicalClaimJob(month As Integer) As cデータ_請求手順定義
        Dim users As New List(Of cデータ_請求手順_利用者別)
        For Each u In mCashManager.mRiyosya.Where(Function(r) r IsNot Nothing)
            users.AddRange(c医療_請求_利用者情報.get対象保険証(u, fc.d日付関係.西暦YM_Int2Date月初(month), u.GetHokensyoInf_Iryo(#12/31/2099#, False, "")))
        Next
        For Each u In users
            u.更新キー = Guid.NewGuid().ToString()
        Next
        Dim job As New cデータ_請求手順定義 With {.作成番号 = 1, .対象年月 = month, .一括または特定 = "一括", .請求JOB_利用者List = users.ToArray()}
        Assert.True(job.SaveData(True))
        Return job
    End Function

    <Fact>
    Public Sub MedicalClaim_MonthWithNoPlanIsCalculatedFromItsVisits()
        ' The claim loads no plan: the plan half of the calculation runs on a month record of month 0.
        OnOwnDatabase(
            Sub()
                AddMedicalUserWithVisits("KY000001", "あ", "06130012", "社保", 202404)
                Dim sha As New List(Of cデータ_医療_保険請求), koku As New List(Of cデータ_医療_保険請求), kouki As New List(Of cデータ_医療_保険請求)
                c画面_請求_医療保険請求.calc請求計算(MedicalClaimJob(202404), sha, koku, kouki, Nothing, False)
                ' 基本療養費Ⅰ 5,550 x 3, 管理療養費 7,440 + 3,000 x 2; 3割 of it, to 10 yen.
                Assert.Equal({"KY000001 30090 9030 3"}, sha.Select(Function(c) c.FK_利用者 & " " & c.請求金額_保険 & " " & c.一部負担金 & " " & c.実日数_保険))
            End Sub)
    End Sub

    <Fact>
    Public Sub MedicalClaim_FeeLineComesFromTheStoredVisits()
        ' Visits stored with 療養費区分 "1.療養費Ⅰ", as the 医療 schedule screen writes it.
        OnOwnDatabase(
            Sub()
                AddMedicalUserWithVisits("KY000002", "い", "138016", "国保", 202404, "54136015")
                Dim data As New c医療_請求_利用者情報
                For Each rec As cAdo In New SelectAll(c医療_請求_月単位情報._TBL名(en.プランまたは実績.実績), "", "", fc.AdoObj_Seq)
                    data.DB月単位情報_実績.LoadData_Ado(rec)
                Next
                data.InitLoad("KY000002", #4/1/2024#, en.請求_初期DB読込み_オプション.月単位dataと利用者基本DB情報, "", data.DB月単位情報_実績.FK_メイン)
                Dim claim = data.Make療養費明細書データ_R02(MedicalClaimJob(202404).請求JOB_利用者List(0), #4/1/2024#, en.プランまたは実績.実績)
                Assert.Equal({5550, 3, 16650, 16650}, {claim.基本療養費Ⅰ_看護師等３日まで_単価, claim.基本療養費Ⅰ_看護師等３日まで_日数, claim.基本療養費Ⅰ_看護師等３日まで_合計, claim.基本療養費Ⅰ_看護師等３日まで_公費金額１})
                Assert.Equal("○", claim.訪問日_実施日(10))
            End Sub)
    End Sub

    <Fact>
    Public Sub MedicalClaimCsv_KokuhoKohiIsNotCountedAgainInTheKoukiForm()
        ' A month with one 国保 record with a 公費 (法別 54) and one 後期 record without: the 公費 goes to 様式二 only.
        Dim koku As New cデータ_医療_保険請求 With {.出力対象年月 = 202404, .保険種類 = "国保・公", .本人_家族 = "本人", .保険者番号 = "138016",
            .実日数_公費１ = 3, .請求金額_公費１ = 16650, .負担金額_公費１ = 0}
        koku.公費負担者番号(0) = "54136015"
        Dim kouki As New cデータ_医療_保険請求 With {.出力対象年月 = 202404, .保険種類 = "後期", .本人_家族 = "高齢", .保険者番号 = "39131015",
            .実日数_保険 = 3, .請求金額_保険 = 16650}
        Dim cityTables As New c医療_請求_利用者情報 ' builds the designated-city table the insurer sort reads, as the claim run does first
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "medcsv_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Try
            Assert.True(New CsvCreatorOf医療請求()._do医療請求CSVデータ作成(New List(Of cデータ_医療_保険請求) From {koku, kouki}, folder))
            Dim form2 = IO.File.ReadAllLines(IO.Directory.GetFiles(folder, "*_様式二.csv").Single(), Text.Encoding.Default)
            Dim form3 = IO.File.ReadAllLines(IO.Directory.GetFiles(folder, "*_様式三.csv").Single(), Text.Encoding.Default)
            Assert.Single(form2.Where(Function(l) l.Contains("公費負担医療")))
            Assert.DoesNotContain(form3, Function(l) l.Contains("公費負担医療"))
        Finally
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub MedicalClaimCsv_KokuhoKohiRecordCountsItsInsurancePartInForm2()
        ' One 国保 record with a 公費 (法別 54): its insurance part is an 一般被保険者 row of 様式二, beside its 公費 row.
        Dim koku As New cデータ_医療_保険請求 With {.出力対象年月 = 202404, .保険種類 = "国保・公", .本人_家族 = "本人", .保険者番号 = "138016",
            .実日数_保険 = 3, .請求金額_保険 = 16650, .実日数_公費１ = 3, .請求金額_公費１ = 16650}
        koku.公費負担者番号(0) = "54136015"
        Dim cityTables As New c医療_請求_利用者情報 ' builds the designated-city table the insurer sort reads, as the claim run does first
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "medcsv_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Try
            Assert.True(New CsvCreatorOf医療請求()._do医療請求CSVデータ作成(New List(Of cデータ_医療_保険請求) From {koku}, folder))
            Dim form2 = IO.File.ReadAllLines(IO.Directory.GetFiles(folder, "*_様式二.csv").Single(), Text.Encoding.Default)
            Dim row = form2.Single(Function(l) l.Split(","c)(3) = "一般被保険者").Split(","c)
            Assert.Equal({"1", "3", "16650"}, row.Skip(8).Take(3).ToArray())
        Finally
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub MedicalKohi_TheUsersOwnOrderLeavesOutAKohiItDoesNotName()
        AddUserWithCard("KO000001", "ｺｳﾋ", "1000000091")
        ' Two 公費 of the month outside the default table; the user's order (優先度設定) names only 98.
        For Each k In {("97", #5/1/2021#), ("98", #4/1/2021#)}
            For Each rec As cAdo In New SelectAppend("M_利用者情報_公費_医療", fc.AdoObj_Upd)
                rec.Append()
                rec.SetString("PK_資格証明等", "KO000001_" & k.Item1)
                rec.SetString("FK_利用者", "KO000001")
                rec.SetString("制度", k.Item1)
                rec.SetString("公費負担者番号", k.Item1 & "136014")
                rec.SetDate("有効期間_開始", k.Item2)
                rec.SetDate("有効期間_終了", #12/31/2099#)
            Next
        Next
        For Each rec As cAdo In New SelectUpdate("M_利用者_個人", "[PK_利用者] = 'KO000001'", fc.AdoObj_Upd)
            rec.SetString("医療保険_公費優先度", fc.s文字関係.EncodeChar(",98", True))
        Next
        mCashManager.ReloadCashData(True)

        Dim list = mCashManager.Get利用者情報("KO000001").GetKohiInf_IryoN(#6/1/2021#)

        Assert.Equal({"98"}, list.Select(Function(k) k.制度).ToArray())
    End Sub

    <Fact>
    Public Sub MedicalClaimSort_RowWithoutInsuranceTypeKeepsItsInsurerNumber()
        ' Only a 退職者 row has its "67" taken off for the sort and put back; a row with no 保険種類 is left as it is.
        Dim cityTables As New c医療_請求_利用者情報 ' builds the designated-city table the insurer sort reads
        Dim noType As New cデータ_医療_保険請求 With {.出力対象年月 = 202404, .保険種類 = "", .本人_家族 = "本人", .保険者番号 = "06130012"}
        Dim retiree As New cデータ_医療_保険請求 With {.出力対象年月 = 202404, .保険種類 = "退職者", .本人_家族 = "本人", .保険者番号 = "67138016"}
        医療請求_集計.保険者番号でソート(New List(Of cデータ_医療_保険請求) From {noType, retiree})
        Assert.Equal({"06130012", "67138016"}, {noType.保険者番号, retiree.保険者番号})
    End Sub

    <Fact>
    Public Sub MedicalMonthCheck_InstructionPeriodOutsideTheMonthIsReportedOnce()
        ' 指示期間 row 1 in January, the month checked is February: one error, its message once.
        Dim check = Function(row2 As Date) New c医療_月単位情報_入力値Checker().check月単位情報("安定", "脳梗塞後遺症",
            #1/1/2024#, #1/31/2024#, row2, If(row2 = Nothing, Nothing, #1/31/2024#), Nothing, Nothing, Nothing, Nothing, Nothing, Nothing,
            Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing,
            "病院", "医師", #4/1/2023#, False, "", "", 202402, False, "", Nothing)
        Dim msg = check(Nothing)
        Assert.StartsWith("1件のエラーが見つかりました。", msg)
        Assert.Equal(1, msg.Split({"が含まれていません。"}, StringSplitOptions.None).Length - 1)
        ' Row 2 missing the month too: its follow-up line names 指示期間's row 2.
        msg = check(#1/15/2024#)
        Assert.StartsWith("2件のエラーが見つかりました。", msg)
        Assert.Contains(cDefine.FULL_SPACE & "指示期間(２行目)を確認してください。", msg)
    End Sub

    <Fact>
    Public Sub StatementDiseaseCodes_ReplaceKeepsAChosenCodeTheStatementHeld()
        ' The statement holds 01; 01 and 02 are chosen in 別表7 and 上書き is answered Yes.
        Using dlg As New dlg療養費明細書_疾病コード選択 With {.疾病コード内容 = "01"}
            dlg.Show()
            dlg.lst別表7.SetSelected(0, True)
            dlg.lst別表7.SetSelected(1, True)
            Using answer As New Timer With {.Interval = 300, .Enabled = True}
                AddHandler answer.Tick,
                    Sub()
                        For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                            box.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "").StartsWith("Yes") OrElse b.Text.StartsWith("はい")).PerformClick()
                        Next
                    End Sub
                dlg.OK_Update_Button.PerformClick()
            End Using
            Assert.Equal(DialogResult.OK, dlg.DialogResult)
            Assert.Equal("01,02", dlg.疾病コード内容)
            Assert.True(dlg.Is別表7)
        End Using
    End Sub

    <Fact>
    Public Sub MedicalUserBill_KohiCopayUpToItsLimitWithNoEarlierStatement()
        ' One 公費 at 100% beside 7割 insurance, limit 5,000 and no earlier statement of the month: the user pays the 3割, 3,000.
        Dim claim As New cデータ_医療_保険請求 With {.請求金額 = 10000, .請求金額_公費１ = 10000, .給付割合 = 7, .単独併用 = "2",
            .給付率_公費１ = 100, .Is保険優先_公費１ = True, .支払い額_公費１ = 5000}
        Assert.Equal(3000, claim._利用者請求書用_利用者負担額)
    End Sub

    <Fact>
    Public Sub MedicalUserBill_TwoKohiOfOnePeriodCapTheFirstsCopayByItsOwnLimit()
        ' Both 公費 cover the whole month; the first pays 100% with a limit of 5,000, the second has no limit: the user pays the 3割, 3,000.
        Dim claim As New cデータ_医療_保険請求 With {.請求金額 = 10000, .請求金額_公費１ = 10000, .請求金額_公費２ = 10000, .請求金額_重複時期有の公費 = 10000,
            .給付割合 = 7, .単独併用 = "3", .給付率_公費１ = 100, .給付率_公費２ = 100, .Is保険優先_公費１ = True, .Is保険優先_公費２ = True,
            .支払い額_公費１ = 5000, .支払い額_公費２ = 0}
        Assert.Equal(3000, claim._利用者請求書用_利用者負担額)
    End Sub

End Class
