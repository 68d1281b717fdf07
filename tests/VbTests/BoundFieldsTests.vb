Imports FCLib
Imports FirstCareV5

''' <summary>
''' Issue 60.1, 60.4, 60.6: values the screens read from their bound controls: 計画書(1)'s two radio pairs, a column
''' several 事業所 panels bind, a time of day typed alone; on DataLayerTests' database.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub PlanSheet1_KeepsBothRadioPairsChosen()
        Run.MajorNo = en.タブボタン_番号.居宅サービス計画
        If Run.利用者リストForm Is Nothing Then Run.利用者リストForm = New f利用者リスト()
        Dim screen As New c計画書_計画書1()
        Run.クライアントClass = screen
        Dim form = DirectCast(Run.クライアントForm, f計画書_計画書1)
        Try
            form.Op申請中.Checked = True
            form.rb女性.Checked = True
            Assert.True(screen.InvokeScreen2Data())
            Dim plan = DirectCast(screen.PropData, cデータ_計画書_計画書1)
            Assert.Equal({"申請中", "女性"}, {plan.区分認定状況, plan.利用者_性別})
        Finally
            form.Close()
            screen.クライアントForm_Nothing()
            Run.クライアントForm = Nothing
            Run.クライアントClass = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub OfficeScreen_Keeps77CommentBesideItsHiddenCopies()
        Dim screen As New c登録_事業所画面()
        Dim form = DirectCast(screen.Getフォーム_クライアント(), f登録_事業所画面)
        Try
            ' Typed on the 77 panel; the 68, 69 and 79 panels hold copies of the same column.
            form.ComboBox20.Text = "夜間のみ適用"
            Assert.True(screen.InvokeScreen2Data())
            Assert.Equal("夜間のみ適用", DirectCast(screen.Getデータ_基本(), cデータ_登録_事業所).種類77_コメント_複合型サービス)
        Finally
            form.Close()
            screen.クライアントForm_Nothing()
            Run.クライアントForm = Nothing
            Run.クライアントClass = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub MeetingTimes_AreWrittenWithinSqlServersDatetimeAndReadBack()
        Run.MajorNo = en.タブボタン_番号.居宅サービス計画
        If Run.利用者リストForm Is Nothing Then Run.利用者リストForm = New f利用者リスト()
        Dim screen As New c計画書_サービス担当者会議()
        Run.クライアントClass = screen
        Dim form = DirectCast(Run.クライアントForm, f計画書_サービス担当者会議)
        Dim key As String
        Try
            screen.InvokeClearData()
            screen.Invoke新規作成時DataSet(New Date(2023, 5, 10), New cデータ_計画書_計画書1 With {.FK_計画_基準 = 60}, "", Nothing)
            form.time開始時間.Text = "10:30"
            form.time終了時間.Text = "00:00"
            Assert.True(screen.InvokeScreen2Data())
            Assert.True(screen.PropData.SaveData(True))
            key = screen.PropData.更新キー
        Finally
            form.Close()
            screen.クライアントForm_Nothing()
            Run.クライアントForm = Nothing
            Run.クライアントClass = Nothing
        End Try
        Dim saved As New cデータ_サービス担当者会議
        Assert.True(saved.LoadDataBy更新キー(key))
        ' On SQL's 1899/12/30, as the week times: SQL Server's datetime starts in 1753; 00:00 is a time, not NULL.
        Assert.Equal({New Date(1899, 12, 30, 10, 30, 0), New Date(1899, 12, 30)}, {saved.開始時間, saved.終了時間})
    End Sub

End Class
