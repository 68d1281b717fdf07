Imports FCLib
Imports FirstCareV5

''' <summary>
''' c画面_基本's save flow (Click_保存ボタン) through the holiday master screen, opened as Run.DispatchPage opens
''' 各種登録情報 その他情報 page 3, on DataLayerTests' database.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub HolidayScreen_SaveButtonStoresTheGridAndARefusedCheckStoresNothing()
        ' As Run.DispatchPage(各種登録情報, その他情報, 3): the controller makes its form (Run.クライアントForm), which is
        ' shown, then the screen starts and reads the registered holidays.
        Run.MajorNo = en.タブボタン_番号.各種登録情報
        Run.MinorNo = en.タブシート_番号.各種登録情報_その他情報
        Run.PageNo = 3
        Dim screen As New c登録_祝祭日画面_()
        Run.クライアントClass = screen
        Dim form = DirectCast(Run.クライアントForm, f登録_祝祭日画面)
        form.Show()
        screen.クライアントForm_Myプログラム開始()
        Dim before As Integer = cデータ_登録_祝祭日.GetList().Length
        Try
            form.dgv祝祭日.Rows.Add("2031/05/05", "こどもの日")
            form.dgv祝祭日.Rows.Add("2031/05/05", "二重")
            Assert.True(screen.IsUpdate)

            ' The same date twice: IsDataOK refuses (its message box is closed as a user would).
            Using closer As New Timer With {.Interval = 300, .Enabled = True}
                AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot form).ToList().ForEach(Sub(f) f.Close())
                form.btn保存.PerformClick()
            End Using
            ' The outcome Click_保存ボタン leaves for its callers (カテゴリ別共通リスト_Clicking, Click_印刷ボタン).
            Dim status = GetType(c画面_基本).GetField("mClick保存ボタン_ステータス", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Assert.Equal(en.保存ボタン_ステータス.処理を中断, status.GetValue(screen))
            Assert.Equal(before, cデータ_登録_祝祭日.GetList().Length)
            Assert.True(screen.IsUpdate)

            form.dgv祝祭日.Rows(1).Cells("年月日").Value = "2031/05/06"
            form.btn保存.PerformClick()
            Assert.Equal(en.保存ボタン_ステータス.保存成功, status.GetValue(screen))
            Assert.False(screen.IsUpdate)
            Dim saved = cデータ_登録_祝祭日.GetList().Where(Function(h) h.年月日.Year = 2031).ToArray()
            Assert.Equal({New Date(2031, 5, 5), New Date(2031, 5, 6)}, saved.Select(Function(h) h.年月日))
            Assert.Equal("こどもの日", saved(0).コメント)
            Assert.True(cデータ_登録_祝祭日.IsHoliday(New Date(2031, 5, 6, 12, 0, 0)))
        Finally
            form.Close()
            screen.クライアントForm_Nothing()
            Run.クライアントForm = Nothing
            Run.クライアントClass = Nothing
        End Try
    End Sub

End Class
