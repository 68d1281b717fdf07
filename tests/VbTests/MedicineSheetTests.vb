Imports FCLib
Imports FirstCareV5

''' <summary>
''' 利用者情報 お薬情報 (issue 39): a click on the sheet's grid reaches its one dispatcher, on DataLayerTests' database.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub MedicineSheet_GridButtonClickAsksToRegisterTheUser()
        Dim users = mCashManager.mRiyosya, login As String = PropRes.LoginUserId
        Dim form As f利用者_お薬手帳 = Nothing
        Try
            PropRes.LoginUserId = "admin"
            Dim screen As New c利用者_お薬手帳()
            form = DirectCast(Run.クライアントForm, f利用者_お薬手帳)
            form.Show()
            mCashManager.mRiyosya = {Nothing, New cCashRiyosya With {.PK_Key = "KY000001", .simei = "山田 太郎", .IsYuko = True}}
            screen.Reload画面上のリスト()
            Dim grid = form.dgv利用者一覧
            Dim asked As String = Nothing
            Using closer As New Timer With {.Interval = 200, .Enabled = True}
                AddHandler closer.Tick,
                    Sub()
                        For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                            asked = CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                            box.Close()
                        Next
                    End Sub
                ' As a click on the row's ユーザー登録 button raises it.
                GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                    Invoke(grid, {New DataGridViewCellEventArgs(grid.Columns("ユーザー登録").Index, 0)})
            End Using
            Assert.EndsWith("様をユーザーとして登録します。よろしいですか？", asked)
        Finally
            If form IsNot Nothing Then form.Close()
            Run.クライアントForm = Nothing
            mCashManager.mRiyosya = users
            PropRes.LoginUserId = login
        End Try
    End Sub

End Class
