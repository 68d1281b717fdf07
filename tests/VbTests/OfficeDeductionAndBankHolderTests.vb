Imports FCLib
Imports FirstCareV5

''' <summary>
''' Issue 78: 事業所's staff-shortage deduction falls back to 1.なし when its staffing type greys the chosen one
''' out, and 利用者 基本's bank dialog copies each contact's own name as the account holder.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub OfficeScreen_AGreyedStaffShortageDeductionFallsBackToNone()
        Dim screen As New c登録_事業所画面()
        Dim form = DirectCast(screen.Getフォーム_クライアント(), f登録_事業所画面)
        Try
            ' 介護予防: 1.病院療養型, then staffing 2.Ⅰ型 greys 2.医師 out.
            form.radio介護予防短期医療_減算_2医師.Checked = True
            form.radio介護予防短期医療_施設区分_1.Checked = True
            form.radio介護予防短期医療_人員区分_1.Checked = True
            Assert.True(form.radio介護予防短期医療_減算_1なし.Checked)
            ' 介護: 3.認知症疾患型, then staffing 6.Ⅱ型 greys 3.看護職員 out.
            form.radio短期医療_減算_3看護.Checked = True
            form.radio短期医療_施設区分_3.Checked = True
            form.radio短期医療_人員区分_2.Checked = True
            Assert.True(form.radio短期医療_減算_1なし.Checked)
            Assert.True(screen.InvokeScreen2Data())
            Dim office = DirectCast(screen.Getデータ_基本(), cデータ_登録_事業所)
            Assert.Equal({"1.なし", "1.なし"}, {office.詳細_介護予防短期医療_職員欠員, office.詳細_H15_短期医療_職員欠員})
        Finally
            form.Close()
            screen.クライアントForm_Nothing()
            Run.クライアントForm = Nothing
            Run.クライアントClass = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub UserBasic_BankDialogTakesEachContactsOwnNameAsHolder()
        Run.MajorNo = en.タブボタン_番号.利用者情報
        Run.MinorNo = en.タブシート_番号.利用者情報_基本
        Run.PageNo = 0
        If Run.利用者リストForm Is Nothing Then Run.利用者リストForm = New f利用者リスト()
        Dim screen As New c利用者_基本画面()
        Run.クライアントClass = screen
        Dim form = DirectCast(Run.クライアントForm, f利用者_基本画面)
        Dim taken As New List(Of String)
        Try
            form.TextBox13.Text = "連絡一郎" ' 連絡先1_氏名
            form.TextBox1.Text = "連絡三郎" ' 連絡先3_氏名
            Using answer As New Timer With {.Interval = 300, .Enabled = True}
                AddHandler answer.Tick,
                    Sub()
                        For Each d In Application.OpenForms.OfType(Of dlg銀行情報設定vb)().ToList()
                            d.btn名義人_連絡先1.PerformClick() : taken.Add(d.txt口座名義人漢字.Text)
                            d.btn名義人_連絡先3.PerformClick() : taken.Add(d.txt口座名義人漢字.Text)
                            d.Cancel_Button.PerformClick()
                        Next
                    End Sub
                GetType(c利用者_基本画面).GetMethod("クライアントForm_btn銀行マスターClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(screen, {form.MyButton1, EventArgs.Empty})
            End Using
            Assert.Equal({"連絡一郎", "連絡三郎"}, taken)
        Finally
            form.Close()
            screen.クライアントForm_Nothing()
            Run.クライアントForm = Nothing
            Run.クライアントClass = Nothing
        End Try
    End Sub

End Class
