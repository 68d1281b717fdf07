' The user-list print dialog, written from its users cNew印刷_利用者一覧 (shared filter and sort settings _cl一覧_絞り込み条件やソート順, Cls一覧_絞り込み条件やソート順, enum印刷順序) and cNew印刷ダイアログ_利用者一覧, in the manner of d利用者一覧印刷.
Public Class dNew利用者一覧印刷

    ''' <summary> The print orders; the title prints the name with "_" shown as "・". </summary>
    Public Enum enum印刷順序
        氏名順
        保険者番号_被保険者番号順
        担当者_要介護度順
    End Enum

    ''' <summary> The filters and sort order of one user-list print. </summary>
    Public Class Cls一覧_絞り込み条件やソート順
        Public date対象年月_初日 As Date
        Public date印刷日付 As Date
        ''' <summary> "" for every staff member. </summary>
        Public 担当者コード As String = ""
        ''' <summary> "" for every care level. </summary>
        Public 要介護度 As String = ""
        Public is無効も含む As Boolean = False
        Public is誕生月の利用者のみ As Boolean = False
        Public is対象月入所中 As Boolean = False
        ''' <summary> 0: no filter; 1 to 3: that stage of the cost-limit certificate; 4: any other. </summary>
        Public int認定証_第n段階 As Integer = 0
        ''' <summary> Floor names separated by vbTab; "" for every floor. </summary>
        Public strフロア情報 As String = ""
        Public enソート_印刷順 As enum印刷順序 = enum印刷順序.氏名順
        Public int部数 As Integer = 1
    End Class

    ''' <summary> Kept for the session, so the next print starts from the last settings. </summary>
    Public Shared _cl一覧_絞り込み条件やソート順 As Cls一覧_絞り込み条件やソート順

    Private Sub dNew利用者一覧印刷_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = iアイコン関係.Getアイコン()
        If _cl一覧_絞り込み条件やソート順 Is Nothing Then
            _cl一覧_絞り込み条件やソート順 = New Cls一覧_絞り込み条件やソート順
            _cl一覧_絞り込み条件やソート順.date対象年月_初日 = FCLib.fc.d日付関係.月初(FCLib.fc.d日付関係.当日(False))
            _cl一覧_絞り込み条件やソート順.date印刷日付 = FCLib.fc.d日付関係.当日(False)
        End If
        Dim cl As Cls一覧_絞り込み条件やソート順 = _cl一覧_絞り込み条件やソート順

        Select Case cl.enソート_印刷順
            Case enum印刷順序.保険者番号_被保険者番号順 : RadioButton2.Checked = True
            Case enum印刷順序.担当者_要介護度順 : RadioButton5.Checked = True
            Case Else : RadioButton1.Checked = True
        End Select

        ' 対象年月: five months ahead back to three years before, the saved month selected.
        cmb対象年月.Items.Clear()
        For m As Integer = 5 To -36 Step -1
            Dim d As Date = FCLib.fc.d日付関係.月初(FCLib.fc.d日付関係.翌月または前月(FCLib.fc.d日付関係.当日(False), m))
            Dim cd As New cComboData(FCLib.fc.d日付関係.和暦YM(d, False), d)
            cmb対象年月.Items.Add(cd)
            If d = FCLib.fc.d日付関係.月初(cl.date対象年月_初日) Then cmb対象年月.SelectedItem = cd
        Next
        If cmb対象年月.SelectedIndex < 0 AndAlso cmb対象年月.Items.Count > 5 Then cmb対象年月.SelectedIndex = 5

        ' 担当者: the staff of the valid users.
        cmb担当者.Items.Clear()
        cmb担当者.Items.Add(New cComboData("(全担当者)", ""))
        Dim 追加済み As New List(Of String)
        For Each r As cCashRiyosya In mCashManager.mRiyosya
            If r Is Nothing OrElse r.IsYuko = False OrElse r.TantosyaId = "" OrElse 追加済み.Contains(r.TantosyaId) Then Continue For
            追加済み.Add(r.TantosyaId)
            Dim emp As cデータ_ログイン = mCashManager.Get職員情報(r.TantosyaId)
            Dim cd As New cComboData(If(emp Is Nothing OrElse emp.氏名 = "", r.TantosyaId, emp.氏名), r.TantosyaId)
            cmb担当者.Items.Add(cd)
            If r.TantosyaId = cl.担当者コード Then cmb担当者.SelectedItem = cd
        Next
        If cmb担当者.SelectedIndex < 0 Then cmb担当者.SelectedIndex = 0

        cmb要介護度.Items.Clear()
        For Each s As String In {"", "事業対象者", "要支援１", "要支援２", "要介護１", "要介護２", "要介護３", "要介護４", "要介護５"}
            Dim cd As New cComboData(If(s = "", "(全要介護度)", s), s)
            cmb要介護度.Items.Add(cd)
            If s = cl.要介護度 Then cmb要介護度.SelectedItem = cd
        Next
        If cmb要介護度.SelectedIndex < 0 Then cmb要介護度.SelectedIndex = 0

        cmb認定証段階.Items.Clear()
        cmb認定証段階.Items.AddRange(New Object() {"(指定しない)", "第一段階", "第二段階", "第三段階", "第四段階（認定証なし等）"})
        cmb認定証段階.SelectedIndex = Math.Max(0, Math.Min(4, cl.int認定証_第n段階))

        txtフロア.Text = cl.strフロア情報.Replace(vbTab, ",")
        chk無効も含む.Checked = cl.is無効も含む
        chk誕生月の利用者のみ.Checked = cl.is誕生月の利用者のみ
        chk対象月入所中.Checked = cl.is対象月入所中

        MyDate1._My日付 = If(cl.date印刷日付 = Nothing, FCLib.fc.d日付関係.当日(False), cl.date印刷日付)

        ComboBox1.Items.Clear()
        For i As Integer = 1 To 10
            ComboBox1.Items.Add(i.ToString & " 部")
        Next
        ComboBox1.SelectedIndex = Math.Max(0, Math.Min(9, cl.int部数 - 1))
    End Sub

    ''' <summary> Stores the dialog's choices into the shared settings. </summary>
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        If _cl一覧_絞り込み条件やソート順 Is Nothing Then _cl一覧_絞り込み条件やソート順 = New Cls一覧_絞り込み条件やソート順
        With _cl一覧_絞り込み条件やソート順
            If RadioButton2.Checked Then
                .enソート_印刷順 = enum印刷順序.保険者番号_被保険者番号順
            ElseIf RadioButton5.Checked Then
                .enソート_印刷順 = enum印刷順序.担当者_要介護度順
            Else
                .enソート_印刷順 = enum印刷順序.氏名順
            End If
            If TypeOf cmb対象年月.SelectedItem Is cComboData Then
                .date対象年月_初日 = CDate(CType(cmb対象年月.SelectedItem, cComboData).内部キー)
            End If
            .担当者コード = If(TypeOf cmb担当者.SelectedItem Is cComboData, CType(cmb担当者.SelectedItem, cComboData).内部キー, "")
            .要介護度 = If(TypeOf cmb要介護度.SelectedItem Is cComboData, CType(cmb要介護度.SelectedItem, cComboData).内部キー, "")
            .int認定証_第n段階 = Math.Max(0, cmb認定証段階.SelectedIndex)
            .strフロア情報 = String.Join(vbTab, txtフロア.Text.Split(New Char() {","c, "、"c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(s) s.Trim))
            .is無効も含む = chk無効も含む.Checked
            .is誕生月の利用者のみ = chk誕生月の利用者のみ.Checked
            .is対象月入所中 = chk対象月入所中.Checked
            .date印刷日付 = MyDate1._My日付
            .int部数 = ComboBox1.SelectedIndex + 1
        End With
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

End Class
