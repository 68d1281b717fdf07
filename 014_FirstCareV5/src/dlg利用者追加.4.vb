' Confirms and saves a new user from this dialog. After a yes/no prompt it looks up the provider
' office for service code 43 and copies a staff record and an insurer into the dialog's fields. It
' also sets flags for missing uninsured-service and day-care meal records. Each lookup that finds
' nothing asks whether to go on, and a "no" stops before any write. It then runs f_Add利用者 inside a
' locked database update, and only on success selects and refreshes the new user in m利用者リスト and
' closes with OK.
Partial Public Class dlg利用者追加
    Inherits System.Windows.Forms.Form

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click
        If vbNo = MsgBox("登録しますか？", vbYesNo) Then
            Exit Sub
        End If

        Dim d As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.認証適用後のサービス種類別自社FK_事業所List(43))
        If "" = d.PK_サービス事業者 Then
        Else
            Me.mデータ_事業者 = d '160518
        End If


        '職員登録チェック
        Dim IsKeikaku担当者存在 As Boolean = False
        ' Keeps the last staff record with a service-43 assignment, but stops as soon as that
        ' record belongs to the logged-in user, so the login user is preferred when eligible.
        For Each Row As FCLib.cAdo In New FCLib.SelectAll("M_登録情報_職員", "", "", FCLib.fc.AdoObj_Seq)
            Dim データ_ログイン As New cデータ_ログイン
            データ_ログイン.LoadData_Ado(Row)
            If "" <> データ_ログイン.GetTantoService(43) Then
                IsKeikaku担当者存在 = True
                Me.mデータ_職員 = データ_ログイン '160518
                If FCLib.PropRes.LoginUserId = mデータ_職員.SyokuinCode Then
                    Exit For
                End If
            End If
        Next
        If Not IsKeikaku担当者存在 Then
            If vbNo = MsgBox("ケアマネジャーが未登録です。登録しますか？", vbYesNo) Then
                MsgBox("登録を中止します。")
                Exit Sub
            End If
        End If

        '保険者登録チェック
        Dim Is保険者存在 As Boolean = False
        ' Takes the first non-null insurer whose number differs from the provisional prefix in
        ' d被保険者証新規作成.
        For Each hokensya As cデータ_保険者 In mCashManager.mHokensyaJoho
            If hokensya Is Nothing Then Continue For
            If d被保険者証新規作成.Prefix仮保険者番号 <> hokensya.保険者番号 Then
                Me.mデータ_保険者 = hokensya  '160518
                Is保険者存在 = True
                Exit For
            End If
        Next
        If Not Is保険者存在 Then
            If vbNo = MsgBox("保険者が未登録です。川崎市麻生区(141374)と横浜市都筑区(141184)を登録しますか？？", vbYesNo) Then
                MsgBox("登録を中止します。")
                Exit Sub
            End If
        End If

        If "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(99) Then
            Me.mIs保険外単独サービス未登録 = True
            For Each Row As FCLib.cAdo In New FCLib.SelectAll("M_登録情報_保険外サービス", String.Format("SubString([介護保険サービス種類との関連], 1, 1) = '1'"), "", FCLib.fc.AdoObj_Seq)
                Me.mIs保険外単独サービス未登録 = False
                Exit For
            Next
            If fc_.Is複合型サービス版_認証済み Then
                Me.mIs保険外単独サービス未登録 = False
            End If

            Me.mIs保険外単独サービス未登録 = False
        End If

        Me.mIsデイの食費未登録 = True
        ' Only the first checkbox whose text parses to 15, 16 or 72 runs the query, and the loop
        ' ends after it.
        For Each obj As Control In GroupBox5.Controls
            If TypeOf obj Is CheckBox Then
                Dim Tmp As CheckBox = obj
                If 15 = FCLib.fc.ToInt(Tmp.Text, False) OrElse 16 = FCLib.fc.ToInt(Tmp.Text, False) Then
                ElseIf 72 = FCLib.fc.ToInt(Tmp.Text, False) Then

                Else
                    Continue For
                End If
                ' A single row with relation flag '2' and any of the three day-care columns set to
                ' '1' clears the flag.
                For Each Row As FCLib.cAdo In New FCLib.SelectAll("M_登録情報_保険外サービス", String.Format("SubString([介護保険サービス種類との関連], 1, 1) = '2' And ([種類15_通所介護] = '1' Or [種類16_通所リハ] = '1' Or [種類72_地域密着通所介護] = '1')"), "", FCLib.fc.AdoObj_Seq)
                    Me.mIsデイの食費未登録 = False
                    Exit For
                Next
                Exit For
            End If
        Next
        If FCLib.fc.Is小規模多機能版_認証済み Then
            Me.mIsデイの食費未登録 = False
        End If
        If Me.mIsデイの食費未登録 Then Me.mIsデイの食費未登録 = False

        Dim ado As FCLib.cAdo = FCLib.fc.AdoObj_Upd
        ' When the locked update fails, the dialog stays open and the user list is not touched.
        If ado.LockありのDB更新(AddressOf f_Add利用者) Then
            s_doデータ登録後の処理(ado)
        Else
            Exit Sub
        End If

        ' An empty key skips selecting and refreshing the list.
        If "" <> mFK_利用者_新規追加後 Then
            m利用者リスト.s_利用者リスト_行を選択(mFK_利用者_新規追加後)
            m利用者リスト.RefreshRiyosyaList()
            クライアントClass.カテゴリ別共通リスト_Click(Me.mFK_利用者_新規追加後)
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

End Class
