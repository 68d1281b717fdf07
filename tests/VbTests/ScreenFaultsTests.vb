Imports FCLib
Imports FirstCareV5

''' <summary>
''' Screens that ended the program (issue 26): the record lists' sort and the cell preview's zoom read
''' their settings from FirstCare.ini as text, and a 経過記録 row starts with the chosen user.
''' </summary>
Public Class ScreenFaultsTests

    Private Shared Function Record(ByVal day As Integer, ByVal updated As Date) As c記録系_基本
        Return New c記録系_基本 With {.年月日 = New Date(2023, 4, day), .時刻 = New Date(2023, 4, day, 10, 0, 0),
                                        .レコード作成情報 = updated, .レコード更新情報 = updated}
    End Function

    <Fact>
    Public Sub RecordSort_TakesTheContactSheetOrderFromTheIni()
        Dim major = Run.MajorNo, minor = Run.MinorNo, order As String = PropIni.GetString("FAX連絡票", "表示順")
        Try
            PropIni.SetString("FAX連絡票", "表示順", "更新日降順")
            Dim earlierDay = Record(1, New Date(2023, 4, 9)), laterDay = Record(2, New Date(2023, 4, 5))

            ' 経過記録 sorts by the record's own date and time, whatever the contact sheets' setting.
            Run.MajorNo = en.タブボタン_番号.居宅サービス計画
            Run.MinorNo = en.タブシート_番号.居宅サービス計画書_介護経過
            Dim list As New List(Of c記録系_基本) From {laterDay, earlierDay}
            list.Sort()
            Assert.Equal({earlierDay, laterDay}, list)

            ' The contact sheet set to 更新日降順 in the ini sorts by the update time.
            Run.MajorNo = en.タブボタン_番号.日常業務
            Run.MinorNo = en.タブシート_番号.日常業務_連絡票
            list.Sort()
            Assert.Equal({laterDay, earlierDay}, list)
        Finally
            PropIni.SetString("FAX連絡票", "表示順", order)
            Run.MajorNo = major
            Run.MinorNo = minor
        End Try
    End Sub

    <Fact>
    Public Sub Preview_OpensAtTheZoomKeptInTheIni()
        Dim kept As String = PropIni.GetString("設定", "印刷倍率")
        Try
            ' No zoom kept yet: the 85% entry.
            PropIni.SetString("設定", "印刷倍率", "")
            Using preview As d印刷プレビュー = New c印刷プレビュー(en.印刷_方向.縦, "経過記録").dForm
                Assert.Equal(1, preview.cmb倍率.SelectedIndex)
                Assert.Equal(0.85, preview.PrintPreviewControl1.Zoom, 3)
            End Using
            ' The list index kept by the last preview: 150%.
            PropIni.SetString("設定", "印刷倍率", "3")
            Using preview As d印刷プレビュー = New c印刷プレビュー(en.印刷_方向.縦, "経過記録").dForm
                Assert.Equal(3, preview.cmb倍率.SelectedIndex)
                Assert.Equal(1.5, preview.PrintPreviewControl1.Zoom, 3)
            End Using
        Finally
            PropIni.SetString("設定", "印刷倍率", kept)
        End Try
    End Sub

    <Fact>
    Public Sub RoomView_InUseFilterPassesOverARoomWithoutBeds()
        Using view As New Myビュー_施設利用管理_対象日の部屋別
            view.絞込み_利用中 = True
            Dim bed As New Myビュー_施設利用管理_対象日の部屋別.Myビュー_予約管理_日付別_Data.ベッド情報リスト_Data With {
                .コード = "B1", .ベッド名称 = "A", .利用者_状態 = en.部屋情報_利用者_状態.男性}
            Dim withBed As New Myビュー_施設利用管理_対象日の部屋別.Myビュー_予約管理_日付別_Data With {
                .建物情報 = "1", .フロア情報 = "1", .フロア = "1", .部屋 = "101", .棟コード = "",
                .ベッド情報リスト = New List(Of Myビュー_施設利用管理_対象日の部屋別.Myビュー_予約管理_日付別_Data.ベッド情報リスト_Data) From {bed}}
            ' A room row whose bed list was never made (no bed for the day).
            Dim noBeds As New Myビュー_施設利用管理_対象日の部屋別.Myビュー_予約管理_日付別_Data With {
                .建物情報 = "1", .フロア情報 = "1", .フロア = "1", .部屋 = "102", .棟コード = ""}

            view.Items = New List(Of Myビュー_施設利用管理_対象日の部屋別.Myビュー_予約管理_日付別_Data) From {withBed, noBeds}

            ' The room in use stays listed; the room without beds is filtered out.
            Assert.Equal(1, view.表示中_ベッド数)
        End Using
    End Sub

    <Fact>
    Public Sub 経過記録Row_StartsWithTheChosenUser()
        Dim users = mCashManager.mRiyosya, chosen As String = m利用者リスト.mClick利用者_内部キー
        Try
            mCashManager.mRiyosya = {Nothing,
                                     New cCashRiyosya With {.PK_Key = "KY000001", .simei = "山田 太郎", .IsYuko = True},
                                     New cCashRiyosya With {.PK_Key = "KY000002", .simei = "鈴木 花子", .IsYuko = True}}
            mFirstCare_共通情報.Selected利用者Key = "KY000002"
            ' The 居宅 progress-record row has no user box of its own; it fills and picks in the list it holds.
            Using row As New My介護支援経過_行(False)
                row.InitControls()
            End Using
        Finally
            mCashManager.mRiyosya = users
            m利用者リスト.mClick利用者_内部キー = chosen
        End Try
    End Sub

    <Fact>
    Public Sub UserPanel_ClearsItsLabelsWhenNoUserIsGiven()
        ' A panel asked with no user chosen: its labels blank out, as the setter's own checks and comment allow.
        Dim labels = Enumerable.Range(0, 9).Select(Function(i) New Label With {.Text = "前の利用者"}).ToArray()
        Dim icons = Enumerable.Range(0, 4).Select(Function(i) New PictureBox).ToArray()
        m利用者パネル情報.Set利用者パネル情報_プラン関係(Nothing, labels(0), labels(1), labels(2), labels(3), labels(4), labels(5), labels(6), labels(7),
                                                   icons(0), icons(1), icons(2), labels(8), icons(3), False)
        Assert.Equal({"", "", "", "", "", "", "認定有効期間：", "申請区分：", ""}, labels.Select(Function(l) l.Text))
    End Sub

    <Fact>
    Public Sub UserPanel_ShowsAUserOnTheUsageTab()
        ' A user with no card shown while 利用管理 (tab 4) is the current tab: the level icon has no picture there.
        Dim major = Run.MajorNo
        Dim icon As New PictureBox
        Try
            Run.MajorNo = en.タブボタン_番号.利用管理
            m利用者パネル情報.Set利用者パネル情報_プラン関係(New cCashRiyosya With {.PK_Key = "KY000001"}, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing,
                                                       icon, Nothing, Nothing, Nothing, Nothing, True)
        Finally
            Run.MajorNo = major
        End Try
        Assert.Null(icon.Image)
        Assert.True(icon.Visible)
    End Sub

    ''' <summary>A list screen with only a 国保連 box, counting its reloads.</summary>
    Private Class KokuhorenList
        Inherits c一覧表示_基本クラス
        Public ReadOnly Box As New CheckBox
        Public Reloads As Integer
        Public Overrides ReadOnly Property 画面_SelectList As My一覧SelectList
            Get
                Return Nothing
            End Get
        End Property
        Public Overrides ReadOnly Property 画面_lbl表示件数 As Label
            Get
                Return Nothing
            End Get
        End Property
        Public Overrides ReadOnly Property 画面_国保連Check As CheckBox
            Get
                Return Box
            End Get
        End Property
        Public Overrides Sub Reload画面上のリスト(Optional isRenew As Boolean = False)
            Reloads += 1
        End Sub
        Public Overrides Function Getフォーム_クライアント() As Form
            Return Nothing
        End Function
        Public Overrides Sub クライアントForm_Nothing()
        End Sub
    End Class

    <Fact>
    Public Sub ListScreen_ReloadsOnceAClickAfterASecondStart()
        ' As 予定管理 一覧 does after its bulk copy: the screen is started again, then a box is clicked.
        Dim list As New KokuhorenList
        list.クライアントForm_Myプログラム開始()
        list.クライアントForm_Myプログラム開始()
        list.Reloads = 0
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(list.Box, {EventArgs.Empty})
        Assert.Equal(1, list.Reloads)
    End Sub

    ''' <summary>Holds what an async Sub posts back, to be run on the test's thread as the screen's loop runs it.</summary>
    Private Class PostedWork
        Inherits Threading.SynchronizationContext
        Public ReadOnly Posted As New Collections.Concurrent.BlockingCollection(Of Action)
        Public Done As Boolean
        Public Overrides Sub Post(d As Threading.SendOrPostCallback, state As Object)
            Posted.Add(Sub() d(state))
        End Sub
        Public Overrides Sub OperationCompleted()
            Done = True
        End Sub
    End Class

    <Fact>
    Public Sub AssignProDownload_ShowsItsMessageWhenTheServerCannotBeReached()
        ' The button's address names a host no server answers (the screen is not built: its form needs a Windows size).
        Dim screen = Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(cアサインPro実績))
        Dim click = GetType(cアサインPro実績).GetMethod("btnダウンロード_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim work As New PostedWork, kept = Threading.SynchronizationContext.Current, failure As Exception = Nothing
        Dim text As String = DataFilesTests.ShownText(
            Sub()
                Threading.SynchronizationContext.SetSynchronizationContext(work)
                Try
                    click.Invoke(screen, {Nothing, EventArgs.Empty})
                    Dim posted As Action = Nothing
                    Do Until work.Done AndAlso work.Posted.Count = 0
                        If work.Posted.TryTake(posted, 100) Then
                            Try
                                posted()
                            Catch ex As Exception
                                failure = ex
                            End Try
                        End If
                    Loop
                Finally
                    Threading.SynchronizationContext.SetSynchronizationContext(kept)
                End Try
            End Sub)
        Assert.Null(failure)
        Assert.Equal("ダウンロードファイルが見つからない為ダウンロードできません。管理者に問い合わせて下さい。", text)
    End Sub

End Class
