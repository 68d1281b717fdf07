Imports FCLib
Imports FirstCareV5

''' <summary>
''' 福祉用具 plan, 選定福祉用具 rows (on DataLayerTests' database): a row is entered once, the field clicked keeps
''' the focus and the 品目選択 button keeps it when clicked (the row's Enter selected the button, which under Mono
''' raised the row's Enter again without end: a stack overflow).
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub EquipmentRow_IsEnteredOnceAndKeepsTheFieldOrButtonClicked()
        mCashManager.ReloadCashData(True)
        Run.MajorNo = en.タブボタン_番号.居宅サービス計画
        If Run.利用者リストForm Is Nothing Then Run.利用者リストForm = New f利用者リスト()
        m利用者リスト.RenewRiyosyaList(, , , True)
        Dim placed As Boolean = Run.Is利用者リスト座標初期化済み
        Run.Is利用者リスト座標初期化済み = True ' no main frame to place the side list by
        Dim screen As cサービス計画_提供サービス計画書_福祉用具
        Using closer As New Timer With {.Interval = 200, .Enabled = True} ' the debug build's notices of tags without a field
            AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList().ForEach(Sub(f) f.Close())
            screen = New cサービス計画_提供サービス計画書_福祉用具()
        End Using
        Run.クライアントClass = screen
        Dim form = DirectCast(screen.画面_クライアントForm, fサービス計画_提供サービス計画書_福祉用具)
        Try
            screen.InvokeClearData() ' a new plan: two empty rows
            form.Show()
            Dim page As Control = form.Tbl選定福祉用具一覧
            Do Until TypeOf page Is TabPage : page = page.Parent : Loop
            DirectCast(page.Parent, TabControl).SelectedTab = DirectCast(page, TabPage)
            Application.DoEvents()
            Dim rows = form.Tbl選定福祉用具一覧.Controls.OfType(Of Myサービス計画_提供サービス計画書_福祉用具_選定福祉用具_行)().OrderBy(Function(r) r.行).ToList()
            ' The rows' table is entered just before a row entered from outside it: each time the row's Enter went round.
            Dim entered As Integer = 0
            AddHandler form.Tbl選定福祉用具一覧.Enter, Sub()
                                                       entered += 1
                                                       If entered > 3 Then Throw New InvalidOperationException("the rows' table entered again and again")
                                                   End Sub

            ' the 品目 box clicked keeps the focus, so does the 品目選択 button; the row itself entered hands it to the button
            For Each entry As Control() In {New Control() {rows(0).Hist品目, rows(0).Hist品目}, New Control() {rows(1).btn品目選択, rows(1).btn品目選択}, New Control() {rows(0), rows(0).btn品目選択}}
                form.cmb福祉用具基準年月.Focus()
                Application.DoEvents()
                entered = 0
                entry(0).Focus()
                Application.DoEvents()
                Assert.Equal(1, entered)
                Assert.True(entry(1).Focused)
            Next
            Assert.True(rows(0)._Selected)
            Assert.False(rows(1)._Selected)
        Finally
            form.Close()
            screen.クライアントForm_Nothing()
            Run.クライアントForm = Nothing
            Run.クライアントClass = Nothing
            Run.Is利用者リスト座標初期化済み = placed
        End Try
    End Sub

End Class
