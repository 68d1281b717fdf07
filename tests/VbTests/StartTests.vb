Imports FCLib
Imports FirstCareV5

''' <summary>014's start: the command-line switches fc_._Init reads (through fc_.Setコマンドライン).</summary>
Public Class StartCommandLineTests

    Private Shared Sub Reset()
        fc.Is居宅支援モード = True
        fc.Is高齢者住宅版_認証済み = False
        fc.User_Updaterからの自動起動 = ""
    End Sub

    <Fact>
    Public Sub CommandLine_SetsTheModeTheEditionAndTheUpdaterId()
        Try
            fc_.Setコマンドライン({"-u42", "-1"})
            Assert.True(fc.Isサービス提供モード)
            Assert.Equal("42", fc.User_Updaterからの自動起動)
            Assert.Equal({"-u42", "-1"}, fc.コマンドライン)

            ' -9: the 高齢者住宅版 in 居住 mode; a bare -u keeps the updater id.
            fc_.Setコマンドライン({"-u", "-9"})
            Assert.True(fc.Is居住モード)
            Assert.True(fc.Is高齢者住宅版_認証済み)
            Assert.Equal("42", fc.User_Updaterからの自動起動)

            ' Switches are exact: "-1x" or "/1" change nothing.
            fc_.Setコマンドライン({"-1x", "/1"})
            Assert.True(fc.Is居宅支援モード)
        Finally
            Reset()
        End Try
    End Sub

    <Fact>
    Public Sub Dispatch_OpensTheUserInfoTopPage()
        Dim major As en.タブボタン_番号
        Dim minor As en.タブシート_番号
        Try
            fc_.Setコマンドライン({"-0"})
            Assert.False(fc_._Is直接ページ指定(major, minor))

            fc_.Setコマンドライン({"-0", "-dispatch"})
            Assert.True(fc_._Is直接ページ指定(major, minor))
            Assert.Equal(en.タブボタン_番号.利用者情報, major)
            Assert.Equal(en.タブシート_番号.利用者情報_TOP, minor)
        Finally
            Reset()
        End Try
    End Sub

End Class

''' <summary>
''' 014's login checks (mログイン) against M_登録情報_職員 in DataLayerTests' database: the password, a resting
''' user, the built-in admin while no staff is an admin, the rights set for the screens, and the count of
''' other computers logged in.
''' </summary>
Partial Public Class DataLayerTests

    Private Shared Sub AddStaff(code As String, password As String, isActive As Boolean, isAdmin As Boolean)
        For Each rec As cAdo In New SelectAppend("M_登録情報_職員", fc.AdoObj_Upd)
            rec.Append()
            rec.SetString("職員コード", code)
            rec.SetString("職員名称_姓", "姓" & code)
            rec.SetString("パスワード", password)
            rec.SetBoolean("有効フラグ", isActive)
            rec.SetBoolean("権限_Admin", isAdmin)
            rec.SetBoolean("権限_居宅介護支援版", True)
        Next
    End Sub

    <Fact>
    Public Sub Login_ChecksThePasswordAndSetsTheUsersRights()
        AddStaff("LG1", "pw1", True, False)
        AddStaff("LG2", "pw2", False, False)
        Dim user As cデータ_ログイン = Nothing

        Assert.Equal("パスワードが違います。", mログイン.Checkログイン("LG1", "PW1", user))
        Assert.Null(user)
        Assert.Contains("休止中", mログイン.Checkログイン("LG2", "pw2", user))
        Assert.Contains("登録されていません", mログイン.Checkログイン("LG9", "", user))

        Assert.Equal("", mログイン.Checkログイン("LG1", "pw1", user))
        mログイン.Setログインユーザー(user)
        Assert.Equal("LG1", PropRes.LoginUserId)
        Assert.False(PropRes.IsUserAdmin)
        Assert.True(PropRes.IsUserRun43)
    End Sub

    <Fact>
    Public Sub Login_BuiltInAdminOnlyWhileNoStaffIsAnAdmin()
        Dim user As cデータ_ログイン = Nothing
        Assert.Equal("パスワードが違います。", mログイン.Checkログイン("admin", "", user))
        Assert.Equal("", mログイン.Checkログイン("admin", "admin", user))
        Assert.True(user.Is権限_Admin)

        AddStaff("AD1", "", True, True)
        Assert.NotEqual("", mログイン.Checkログイン("admin", "admin", user))
        Assert.Equal("", mログイン.Checkログイン("AD1", "", user))
    End Sub

    <Fact>
    Public Sub LoginCount_CountsOtherComputersNotLoggedOut()
        Dim d1 As New Date(2020, 1, 2, 9, 0, 0), d2 As New Date(2020, 1, 2, 10, 0, 0), d3 As New Date(2020, 1, 3, 9, 0, 0)
        For Each rec As cAdo In New SelectAppend("M_ログインユーザー情報", fc.AdoObj_Upd)
            For Each r In {Tuple.Create("PC-A", d1, Date.MinValue), Tuple.Create("PC-B", d1, d2),
                           Tuple.Create("PC-C", d3, d2), Tuple.Create("ME", d3, Date.MinValue)}
                rec.Append()
                rec.SetString("ログイン名", r.Item1)
                rec.SetDate("ログイン情報", r.Item2)
                rec.SetDate("ログアウト情報", r.Item3)
            Next
        Next
        ' PC-A never logged out, PC-C logged in again after its logout; PC-B is out and ME is this one.
        Assert.Equal(2, mログイン.ログイン中の他のクライアント数("me"))
    End Sub

End Class
