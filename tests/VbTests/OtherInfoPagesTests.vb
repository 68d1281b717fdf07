Imports FCLib
Imports FirstCareV5

''' <summary>
''' Issue 55.1-2: 各種登録情報 その他情報's page buttons open their own screens through Run.DispatchPage, 福祉用具貸与品情報
''' lists an item right after its save, and 職員グループ is left by a tab button (the frame's check), on DataLayerTests'
''' database and a frame that is never shown.
''' </summary>
Partial Public Class DataLayerTests

    ' One frame for all: its tab buttons are made once (RunNew_タブボタン_タブシート) and stay on it.
    Private Shared ReadOnly OtherInfoFrame As New _fプログラム開始 With {.IsMdiContainer = True}

    ''' <summary>The built-in admin logged in, in the mode given, on OtherInfoFrame as the screens' frame.</summary>
    Private Shared Sub UseOtherInfoFrame(mode As String)
        fc_.Setコマンドライン({mode})
        mログイン.Setログインユーザー(New cデータ_ログイン With {.SyokuinCode = "admin", .IsYuko = True, .Is権限_Admin = True, .Is権限_登録情報 = True})
        Run.メインフレームForm = OtherInfoFrame
        GetType(Run).GetField("mPic背景_目隠し用", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, New PictureBox)
        If Run.利用者リストForm Is Nothing Then Run.利用者リストForm = New f利用者リスト()
    End Sub

    Private Shared Sub OpenOtherInfo(mode As String, page As en.画面PageNo_登録情報_その他情報)
        UseOtherInfoFrame(mode)
        m職員リスト.RenewSyokuinList(, , , True)
        Run.Is職員リスト座標初期化済み = True
        Run.Is用具貸与リスト座標初期化済み = True
        Run.DispatchPage(en.タブボタン_番号.各種登録情報, en.タブシート_番号.各種登録情報_その他情報, page, True)
    End Sub

    Private Shared Sub CloseOtherInfo()
        Run.クライアントClassの多重呼出し禁止 = False
        If Run.クライアントForm IsNot Nothing Then Run.クライアントForm.Close()
        If Run.クライアントClass IsNot Nothing Then Run.クライアントClass.クライアントForm_Nothing()
        Run.クライアントForm = Nothing
        Run.クライアントClass = Nothing
        Run.メインフレームForm = Nothing
        fc.Is居宅支援モード = True
        fc.Is高齢者住宅版_認証済み = False
    End Sub

    ''' <summary>Presses a page button of the screen shown (its PictureBox, as the mouse does) and returns the screen it opened.</summary>
    Private Shared Function PressPage(pick As Func(Of My登録情報_その他情報PageButton, MyButton)) As c画面_基本
        Dim bar = DirectCast(Run.クライアントForm.Controls.Find("My登録情報_その他情報PageButton1", True)(0), My登録情報_その他情報PageButton)
        FollowUpTests.Press(pick(bar))
        Return Run.クライアントClass
    End Function

    <Fact>
    Public Sub OtherInfoPageButtons_EachOpensItsOwnScreenInBothModes()
        Try
            OpenOtherInfo("-1", en.画面PageNo_登録情報_その他情報.職員グループ)
            Assert.IsType(Of c登録_職員グループ画面)(Run.クライアントClass)
            Assert.IsType(Of c登録_用具貸与)(PressPage(Function(b) b.btn福祉用具貸与情報))
            Assert.IsType(Of c登録_祝祭日画面_)(PressPage(Function(b) b.btn祝祭日情報))
            Assert.IsType(Of c登録情報_機能訓練_訓練内容)(PressPage(Function(b) b.btn機能訓練_訓練内容))
            Assert.IsType(Of c登録_職員グループ画面)(PressPage(Function(b) b.btn職員グループ))
        Finally
            CloseOtherInfo()
        End Try
        Try
            OpenOtherInfo("-9", en.画面PageNo_登録情報_その他情報.部屋登録情報)
            Assert.IsType(Of c登録_NewType_部屋情報画面)(Run.クライアントClass)
            Assert.IsType(Of c登録_職員グループ画面)(PressPage(Function(b) b.btn職員グループ))
            Assert.IsType(Of c登録_祝祭日画面_)(PressPage(Function(b) b.btn祝祭日情報))
            Assert.IsType(Of c登録_NewType_部屋情報画面)(PressPage(Function(b) b.btn部屋登録情報))
            Assert.IsType(Of c登録_飲食品軽減税率)(PressPage(Function(b) b.btn飲食品軽減税率))
        Finally
            CloseOtherInfo()
        End Try
    End Sub

    <Fact>
    Public Sub EquipmentScreen_ListsAnItemRightAfterItsSave()
        Try
            OpenOtherInfo("-1", en.画面PageNo_登録情報_その他情報.福祉用具貸与品情報)
            Dim item As New cデータ_登録_用具貸与
            item.ClearData()
            item.FK_サービス事業者 = "J17"
            item.貸与品の種類 = "1007"
            item.商品名_カナ = "ﾃｽﾘ"
            item.商品名 = "手すり"
            Assert.True(item.SaveData(True))
            ' As the screen's InvokeSaveData does after a save.
            m用具貸与リスト.RenewCashAnd用具貸与List(False)
            Assert.Contains(item.登録コード, Run.用具貸与リストForm.MyNameList1.MySelectList1.List.Select(Function(r) r.内部キー))
        Finally
            CloseOtherInfo()
        End Try
    End Sub

    <Fact>
    Public Sub StaffGroupScreen_IsLeftByTheFramesCheckWithNoGroupChosen()
        Try
            OpenOtherInfo("-1", en.画面PageNo_登録情報_その他情報.職員グループ)
            Dim isCancel As Boolean = False
            ' A tab button's press asks the screen first (its message box, if any, is closed as a user would).
            Using closer As New Timer With {.Interval = 300, .Enabled = True}
                AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().DeclaringType Is GetType(MessageBox)).ToList().ForEach(Sub(f) f.Close())
                RunNew_タブボタン_タブシート.Myタブボタン_Clicking(New Object, isCancel)
            End Using
            Assert.False(isCancel)
            Assert.False(Run.クライアントClass.Is他の画面へ移ろうとしているとき)
        Finally
            CloseOtherInfo()
        End Try
    End Sub

End Class
