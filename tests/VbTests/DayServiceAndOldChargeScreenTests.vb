Imports FCLib
Imports FirstCareV5

''' <summary>
''' Screens that ended the program on opening (issue 54): 通所日付別 with two day-service users today, and 旧:料金情報
''' in 居住 mode, on DataLayerTests' database; and 通所日付別 with the mouse over a header cell (issue 76).
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub DayServiceByDate_OpensWithTwoUsersOfTheDay()
        OnDayServiceByDate("DS_J1", {({"DS_U1", "山田", "一郎", "ﾔﾏﾀﾞ"}), ({"DS_U2", "鈴木", "二郎", "ｽｽﾞｷ"})},
            Sub(screen) Assert.Equal({"DS_U1", "DS_U2"}, screen._p表示用_利用者データ_リスト.Select(Function(d) d.利用者キャッシュ.PK_Key).OrderBy(Function(k) k)))
    End Sub

    <Fact>
    Public Sub DayServiceByDate_TakesTheMouseOverAHeaderCell()
        OnDayServiceByDate("DH_J1", {({"DH_U1", "田中", "三郎", "ﾀﾅｶ"})},
            Sub(screen)
                Dim grid As DataGridView = DirectCast(Run.クライアントForm, f日常業務_サービス提供_通所日付別設定).view日付別利用者一覧
                Assert.Equal(1, grid.Rows.Count)
                ' The mouse moves in and out of a column's header (row -1) and of the row's header (column -1): the grid's
                ' CellMouseEnter and CellMouseLeave, as Windows raises them, reach the screen's handlers.
                For Each cell As DataGridViewCellEventArgs In {New DataGridViewCellEventArgs(0, -1), New DataGridViewCellEventArgs(-1, 0)}
                    For Each handler As String In {"クライアントForm_DataGridView1_CellMouseEnter", "クライアントForm_DataGridView1_CellMouseLeave"}
                        screen.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(screen, {grid, cell})
                    Next
                Next
            End Sub)
    End Sub

    ''' <summary>
    ''' The own 通所介護 office, and users (key, 姓, 名, kana) with a day-service visit of it today; then the 通所日付別
    ''' screen as Run.DispatchPage(日常業務, 日常業務_提供_通所介護日付別設定) makes it (its constructor reads the day), for check.
    ''' </summary>
    Private Sub OnDayServiceByDate(office As String, users As String()(), check As Action(Of c日常業務_サービス提供_通所系日付別設定))
        With fc.AdoObj_Upd
            .GetRs_Update("M_登録情報_自社", "")
            If .EOF Then .Append()
            .SetString("自己_PK_事業所_15", office)
            .Update()
        End With
        For Each user As String() In users
            AddLabelUser(user(0), user(1), user(2), user(3), "", "")
            For Each rec As cAdo In New SelectAppend("T_予定管理_居宅月間", fc.AdoObj_Upd)
                rec.Append()
                rec.SetString("PK_プラン_メイン", user(0) & "_P")
                rec.SetString("FK_利用者", user(0))
                rec.SetString("FK_サービス事業所", office)
                rec.SetString("対象_サービス種類", "15")
                rec.SetDate("サービス開始日時", fc.d日付関係.当日(False).AddHours(10))
                rec.SetDate("サービス終了日時", fc.d日付関係.当日(False).AddHours(16))
            Next
        Next
        mCashManager.ReloadCashData(True)

        Run.MajorNo = en.タブボタン_番号.日常業務
        Run.MinorNo = en.タブシート_番号.日常業務_提供_通所介護日付別設定
        Dim screen As c日常業務_サービス提供_通所系日付別設定 = Nothing
        Try
            screen = New c日常業務_サービス提供_通所系日付別設定()
            check(screen)
        Finally
            If screen IsNot Nothing Then Run.クライアントForm.Close() : screen.クライアントForm_Nothing()
            Run.クライアントForm = Nothing
            Run.クライアントClass = Nothing
            With fc.AdoObj_Upd
                .GetRs_Update("M_登録情報_自社", "")
                .SetString("自己_PK_事業所_15", "")
                .Update()
            End With
            mCashManager.ReloadCashData(True)
        End Try
    End Sub

    <Fact>
    Public Sub OldChargeSheet_OpensInResidenceModeWithItsList()
        For Each charge As String() In {New String() {"01", "家賃"}, New String() {"02", "食費"}}
            For Each rec As cAdo In New SelectAppend("M_登録情報_居住サービス", fc.AdoObj_Upd)
                rec.Append()
                rec.SetString("課金コード", charge(0))
                rec.SetString("課金名称", charge(1))
                rec.SetString("有効フラグ", "1")
                rec.SetString("課金単位", "1.月単位")
            Next
        Next
        ' The frame as the built-in admin's login leaves it (its start-up already run), in 居住 mode; the first sheet
        ' chosen builds it.
        mログイン.Setログインユーザー(New cデータ_ログイン With {.SyokuinCode = "admin", .IsYuko = True, .Is権限_Admin = True})
        Dim frame As New _fプログラム開始()
        RemoveHandler frame.Load, DirectCast([Delegate].CreateDelegate(GetType(EventHandler), frame, "_fプログラム開始_Load"), EventHandler)
        Run.メインフレームForm = frame
        ' The frame makes its own user list; one that other tests made would be left over a list it no longer shows.
        If Run.利用者リストForm IsNot Nothing Then Run.利用者リストForm.Close()
        RunTOP画面.IsVisible_TOP画面 = True
        fc.Is居住モード = True
        Try
            ' The notice on 旧保険外 and the message on the unset 保険外 office are closed as a user would.
            Using closer As New Timer With {.Interval = 300, .Enabled = True}
                AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList().ForEach(Sub(f) f.Close())
                Run.DispatchPage(en.タブボタン_番号.各種登録情報, en.タブシート_番号.各種登録情報_旧保険外サービス, 0)
            End Using
            Assert.IsType(Of c登録_旧保険外サービス画面_居住)(Run.クライアントClass)
            Assert.NotNull(m旧保険外サービスリスト.HokengaiList)
            Assert.Equal(2, DirectCast(Run.クライアントForm, f登録_旧保険外サービス画面_居住).lst有料サービス.List.Count)
        Finally
            fc.Is居住モード = False
            frame.Close()
            Run.メインフレームForm = Nothing
            Run.クライアントForm = Nothing
            Run.クライアントClass = Nothing
        End Try
    End Sub

End Class
