Imports FCLib
Imports FirstCareV5

''' <summary>
''' Follow-ups of issues 24, 28 and 29 (h35): every copy direction places its cell, and the cell preview gives its
''' cells the printable area of its paper and draws a text inside its cell.
''' </summary>
Public Class PrintAndRightsTests

    <Fact>
    Public Sub CellCopy_PlacesEveryDirectionNameRightOfBelowOrOnItsCell()
        Dim list As New List(Of c印刷_Cell)
        Dim base As New c印刷_Cell With {.left = 100, .top = 200, .width = 50, .height = 30}
        list.Add(base)
        Dim right As New Point(150, 200), below As New Point(100, 230), same As New Point(100, 200)
        Dim placed As New Dictionary(Of String, Point)
        For Each name As String In [Enum].GetNames(GetType(en.印刷セル_コピー方向))
            Dim copy = base.CellCopy(base, list, CType([Enum].Parse(GetType(en.印刷セル_コピー方向), name), en.印刷セル_コピー方向))
            placed(name) = New Point(copy.left, copy.top)
            Assert.True({right, below, same}.Contains(placed(name)), name & " placed its copy at " & placed(name).ToString())
        Next
        ' As the callers lay them: a rule under a row copied with 左 or 上 then moved down by the row's height, the
        ' next line of a column (同セル_下), the body beside its heading (左_LEFT), the next column heading (右から左).
        Assert.Equal(same, placed("左"))
        Assert.Equal(same, placed("上"))
        Assert.Equal(below, placed("同セル_下"))
        Assert.Equal(right, placed("左_LEFT"))
        Assert.Equal(right, placed("右から左"))
    End Sub

    <Fact>
    Public Sub Preview_GivesItsCellsThePrintableAreaOfItsPaper()
        ' As the callers do: the preview first, then the cells sized by PrintableSize.Width.
        Using preview As d印刷プレビュー = New c印刷プレビュー(en.印刷_方向.縦, "利用者台帳").dForm
            Assert.Equal(New Rectangle(0, 0, 2000, 2870), m印刷処理.PrintableSize)
        End Using
        Using preview As d印刷プレビュー = New c印刷プレビュー(en.印刷_方向.横, "利用者一覧").dForm
            Assert.Equal(New Rectangle(0, 0, 2870, 2000), m印刷処理.PrintableSize)
        End Using
    End Sub

    <Fact>
    Public Sub PrintCell_DrawsItsTextInsideItsCell()
        ' 利用者台帳's row: 6 mm high, its text centred up and down; drawn on a page of 100 dots an inch.
        Dim cell As New c印刷_Cell With {.left = 100, .top = 300, .width = 1000, .height = 60, .Text1 = "HHHH",
                                          .FontName = "ＭＳ ゴシック", .Fontsize = 10, .TextAlignV = en.印刷セル_テキスト印刷位置.上下中央}
        Dim area As Rectangle = m印刷処理.PrintableSize
        Using page As New Bitmap(850, 1200)
            page.SetResolution(100, 100)
            Using g As Graphics = Graphics.FromImage(page)
                g.Clear(Color.White)
                g.PageUnit = GraphicsUnit.Display
                m印刷処理.PrintableSize = New Rectangle(0, 0, 2000, 2870)
                fc.gグラフィック関係_印刷専用.Is単位_ミリ = True   ' as PrintMain draws a page
                Try
                    m印刷処理.printCell(New Printing.PrintPageEventArgs(g, New Rectangle(0, 0, 850, 1200), New Rectangle(0, 0, 850, 1200), New Printing.PageSettings()), cell)
                Finally
                    fc.gグラフィック関係_印刷専用.Is単位_ミリ = False
                    m印刷処理.PrintableSize = area
                End Try
            End Using
            Dim inked As New List(Of Integer)
            For y As Integer = 0 To page.Height - 1
                For x As Integer = 0 To page.Width - 1
                    If page.GetPixel(x, y).GetBrightness() < 0.5 Then inked.Add(y) : Exit For
                Next
            Next
            Assert.NotEmpty(inked)
            ' 300 and 360 tenths of a millimetre are dots 118 and 141 (c印刷関連.M2I).
            Assert.InRange(inked.Min(), 118, 141)
            Assert.InRange(inked.Max(), 118, 141)
        End Using
    End Sub

End Class

''' <summary>
''' On DataLayerTests' database: ログインユーザー設定 opened beside the staff list saves a staff member's 設定現況 rights;
''' the guideline's 新規 goes on to its new-record dialog once the pending edit is saved; the office cache takes the
''' columns whose names hold a "・".
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub LoginUserScreen_OpensBesideTheStaffListAndSavesTheRights()
        AddStaff("LU01", "", True, False)
        mCashManager.ReloadCashData(True)
        ' As Run.DispatchPage(維持管理, 維持管理_ユーザログイン) after the frame set up the staff list.
        Run.MajorNo = en.タブボタン_番号.維持管理
        Run.MinorNo = en.タブシート_番号.維持管理_ユーザログイン
        Run.PageNo = 0
        m職員リスト.RenewSyokuinList(, , , True)
        Run.Is職員リスト座標初期化済み = True ' placed once beside the main frame, which no test makes
        mFirstCare_共通情報.Selected職員Key = "LU01"
        Dim screen As New c登録_ユーザログイン()
        Run.クライアントClass = screen
        Dim form = DirectCast(Run.クライアントForm, f維持管理_ログインユーザー設定画面)
        form.Show()
        Try
            screen.クライアントForm_Myプログラム開始()
            form.txtパスワード.Text = "lu01"
            form.chk設定現況_サービス計画.Checked = True
            form.chk設定現況_月間スケジュール.Checked = True
            form.btn保存.PerformClick()

            fc.AdoObj_Seq.GetRs_SelectAll("M_登録情報_職員", "[職員コード] = 'LU01'", "")
            Assert.Equal("lu01", fc.AdoObj_Seq.GetString("パスワード"))
            Assert.True(fc.AdoObj_Seq.GetBoolean("権限_設定現況_サービス計画"))
            Assert.True(fc.AdoObj_Seq.GetBoolean("権限_設定現況_月間スケジュール"))
        Finally
            form.Close()
            screen.クライアントForm_Nothing()
            Run.クライアントForm = Nothing
            Run.クライアントClass = Nothing
            mFirstCare_共通情報.Selected職員Key = ""
        End Try
    End Sub

    <Fact>
    Public Sub GuidelineNew_GoesOnToItsDialogOnceThePendingEditIsSaved()
        For Each rec As cAdo In New SelectAppend("M_利用者_個人", fc.AdoObj_Upd)
            rec.Append()
            rec.SetString("PK_利用者", "KYGL0001")
            rec.SetString("姓", "指針")
            rec.SetString("名", "一")
            rec.SetBoolean("有効フラグ", True)
        Next
        mCashManager.ReloadCashData(True)
        ' As Run.DispatchPage(アセスメント, 全社協ガイドライン, 0) with the user chosen in the user list.
        Run.MajorNo = en.タブボタン_番号.アセスメント
        Run.MinorNo = en.タブシート_番号.アセスメント_ガイドライン
        Run.PageNo = 0
        If Run.利用者リストForm Is Nothing Then Run.利用者リストForm = New f利用者リスト()
        m利用者リスト.RenewRiyosyaList(, , , True)
        Run.Is利用者リスト座標初期化済み = True
        mFirstCare_共通情報.Selected利用者Key = "KYGL0001"
        Dim screen As New cガイドライン01_フェースシート()
        Run.クライアントClass = screen
        Dim form = DirectCast(Run.クライアントForm, fガイドライン01_フェースシート)
        form.Show()
        Dim dialogs As Integer = 0
        Try
            screen.クライアントForm_Myプログラム開始()
            ' The first record: 新規 (its dialog answered OK), an address, 保存.
            Using ok As New Timer With {.Interval = 300, .Enabled = True}
                AddHandler ok.Tick, Sub() Application.OpenForms.OfType(Of d島村_新規作成_基本Dlg)().ToList().ForEach(Sub(d) d.OK_Button.PerformClick())
                form.btn新規.PerformClick()
            End Using
            form.txt住所１_本人.Text = "一番町1"
            form.btn保存.PerformClick()

            ' An edit left pending, then 新規: 「保存しますか？」 answered Yes, and the new-record dialog follows at once.
            form.txt住所2_本人.Text = "二番地"
            Using answer As New Timer With {.Interval = 300, .Enabled = True}
                AddHandler answer.Tick,
                    Sub()
                        For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                            box.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "").StartsWith("Yes") OrElse b.Text.StartsWith("はい")).PerformClick()
                        Next
                        For Each d In Application.OpenForms.OfType(Of d島村_新規作成_基本Dlg)().ToList()
                            dialogs += 1
                            d.Cancel_Button.PerformClick()
                        Next
                    End Sub
                form.btn新規.PerformClick()
            End Using
            Assert.Equal(1, dialogs)
            Dim saved = cデータ_基本.MakeList(Of cデータ_ガイドライン01_フェースシート)(cガイドライン01_フェースシート.DB_TBL_NAME, "[FK_利用者] = 'KYGL0001'", "", "", Nothing)
            Assert.Equal("二番地", Assert.Single(saved).本人_住所2)
        Finally
            form.Close()
            screen.クライアントForm_Nothing()
            Run.クライアントForm = Nothing
            Run.クライアントClass = Nothing
            mFirstCare_共通情報.Selected利用者Key = ""
        End Try
    End Sub

    <Fact>
    Public Sub OfficeCache_TakesTheColumnsWhoseNamesHoldAMiddleDot()
        Dim saved As New cデータ_登録_事業所
        saved.ClearData()
        saved.事業所番号 = "1399999998"
        saved.名称 = "短期老健テスト"
        saved.詳細_短期老健_在宅復帰_中黒_在宅療養支援機能加算 = "2.加算Ⅰ"
        saved.詳細_介護予防短期老健_在宅復帰_中黒_在宅療養支援機能加算 = "3.加算Ⅱ"
        saved.SaveData(True)

        mCashManager.ReloadCashData(True)
        ' What the short-stay balloons read as the office's default.
        Dim office = mCashManager.mJigyosyoJoho_V2.Single(Function(j) j.事業所番号 = "1399999998")
        Assert.Equal("2.加算Ⅰ", office.詳細_短期老健_在宅復帰_中黒_在宅療養支援機能加算)
        Assert.Equal("3.加算Ⅱ", office.詳細_介護予防短期老健_在宅復帰_中黒_在宅療養支援機能加算)
    End Sub

End Class
