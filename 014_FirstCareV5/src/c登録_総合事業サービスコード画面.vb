' Shows, in a grid, the 総合事業 service codes held for the insurer currently selected in the shared
' insurer list, and lets the user import more codes. Each restart of the screen in
' クライアントForm_Myプログラム開始 re-reads the cached code list for that insurer into サービスコードlist in
' InvokeData2Screen. set表示項目 then filters that list by the three search controls. Changing the
' service kind, the target month or the no-expiry checkbox only re-runs set表示項目 on the held list,
' without reloading it. Both import buttons run the import dialog, then refresh the insurer list
' form and restart the screen so the new rows appear.
Imports FCLib
Imports FirstCareV5.c統計情報
Imports FirstCareV5.en
Imports FCLib.fc.d日付関係

Public Class c登録_総合事業サービスコード画面
	Inherits c画面_基本

	Public Const DB_TBL_NAME As String = "M_登録情報_総合事業サービスコード"
       Private m無視するコントロール() As System.Windows.Forms.Control

	Private WithEvents クライアントForm As f登録_総合事業サービスコード画面

	Private サービスコードlist As List(Of cデータ_登録情報_総合事業サービスコード)

       Public Sub New()
           MyBase.New()

           サービスコードlist = New List(Of cデータ_登録情報_総合事業サービスコード)

           クライアントForm = New f登録_総合事業サービスコード画面() '実体インスタンス(作成)
           Call 初期処理前_コントロール非表示()

           ' These two panels are passed to 初期状態_コントロール全有効化 as controls to leave out of the bulk
           ' enable step.
           ReDim m無視するコントロール(1)
           m無視するコントロール(0) = クライアントForm.pnl画面切替
           m無視するコントロール(1) = クライアントForm.pnl検索


           Call Me.AddHandler_Sub()

           ' Registers this form with Run as the current client form and marks its load as
           ' complete.
           FirstCareV5.Run.クライアントForm = Me.クライアントForm

           Run.クライアントFormLoadCompeted = True

       End Sub

       Private Sub makeConbo()

           ' The "(すべて)" item has an empty key, which set表示項目 reads as "no month filter".
           FirstCareV5.c統計情報.MakeCombo基準年月(クライアントForm.cmb対象年月, 0, Date.MinValue)
           クライアントForm.cmb対象年月.Items.Insert(0, New cComboData("(すべて)", ""))
           クライアントForm.cmb対象年月.SelectedIndex = 0

           ' Each item's key is the two-character service kind code, compared as is with
           ' サービス種類コード; the leading empty key means every kind.
           With クライアントForm.cmbサービス種類
               .Items.Clear()
               .Items.Add(New cComboData("(すべて)", ""))
               .Items.Add(New cComboData("A2:訪問型サービス(独自)", "A2"))
               .Items.Add(New cComboData("A3:訪問型サービス(独自／定率)", "A3"))
               .Items.Add(New cComboData("A4:訪問型サービス(独自／定額)", "A4"))
               .Items.Add(New cComboData("A6:通所型サービス(独自)", "A6"))
               .Items.Add(New cComboData("A7:通所型サービス(独自／定率)", "A7"))
               .Items.Add(New cComboData("A8:通所型サービス(独自／定額)", "A8"))
               .Items.Add(New cComboData("AF:介護予防ケアマネジメント", "AF"))
               .SelectedIndex = 0
           End With

       End Sub

       Public Overrides Sub クライアントForm_Myプログラム開始()

           ' InvokeLoadData has an empty body, so the rows come only from the cache read in
           ' InvokeData2Screen.
           Call InvokeLoadData(, mFirstCare_共通情報.Selected保険者Key)
           Call InvokeData2Screen()

           Call Me.bcShow利用者パネル(mFirstCare_共通情報.Selected保険者Key)

           Call MyBase.初期処理前_コントロール全表示(Nothing)
           ' Controls are enabled only when an insurer key is selected; with an empty key they
           ' stay disabled.
           Call MyBase.初期状態_コントロール全有効化(mFirstCare_共通情報.Selected保険者Key <> "", Me.m無視するコントロール)

           Call Me.Notifyカテゴリ別共通リスト_Refresh()
           ' The combos are rebuilt after the grid is filled; setting SelectedIndex to 0 raises
           ' SelectedIndexChanged when the index actually changes, which re-runs set表示項目.
           Call makeConbo()

       End Sub

       Public Overrides ReadOnly Property Is新規作成時の複写あり() As Boolean
           Get
               Return False
           End Get
       End Property


       Public Overrides Sub クライアントForm_Nothing()

           Me.クライアントForm = Nothing

       End Sub

       Public Overrides Function Getデータ_基本() As cデータ_基本

           Return New cデータ_登録情報_総合事業サービスコード()

       End Function

       Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form

           Return Me.クライアントForm

       End Function

       Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean

           Return True

       End Function

       Private Sub クライアントForm_最小化(ByVal sender As Object, ByVal e As System.EventArgs)

           ' When the form's visibility changes, the category list is shown or hidden with it;
           ' nothing happens once the form reference has been cleared.
           If Me.クライアントForm Is Nothing Then
           ElseIf Me.クライアントForm.Visible = True Then
               Call Me.カテゴリ別共通リスト_通常表示()
           Else
               Call Me.カテゴリ別共通リスト_非表示()
           End If

       End Sub

       Private Sub AddHandler_Sub()

           AddHandler Me.クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化

           ' The CSV button is wired to the handler named 新規, which imports from a chosen file.
           AddHandler Me.クライアントForm.btnCSV取り込み.Click, AddressOf クライアントForm_btn新規_Click
           AddHandler Me.クライアントForm.btn標準マスタから取り込み.Click, AddressOf クライアントForm_btn標準マスタから取り込み_Click
           AddHandler Me.クライアントForm.btn単価設定画面へ._MyClick, AddressOf クライアントForm_btn単価設定画面へ_Click

           AddHandler Me.クライアントForm.cmbサービス種類.SelectedIndexChanged, AddressOf クライアントForm_検索条件変更
           AddHandler Me.クライアントForm.cmb対象年月.SelectedIndexChanged, AddressOf クライアントForm_検索条件変更
           AddHandler Me.クライアントForm.chk期限なし.CheckedChanged, AddressOf クライアントForm_検索条件変更

       End Sub

       Private Sub クライアントForm_btn新規_Click(ByVal sender As Object, ByVal e As System.EventArgs)

           Dim openFileDialog1 As New System.Windows.Forms.OpenFileDialog()
           With openFileDialog1
               .Title = "CSVファイルを選択してください。"
               .CheckFileExists = True 'ファイルが存在しない場合警告メッセージを表示する
               .FileName = "" 'デフォルト表示のファイル名
               .InitialDirectory = "" 'デフォルト表示のフォルダー名
               '「ファイルの種類」に表示するフィルタ
               .Filter = "CSVファイル|*.csv|TXTファイル|*.txt|DATファイル|*.dat"
           End With

           Dim dRet = openFileDialog1.ShowDialog()
           If System.Windows.Forms.DialogResult.OK = dRet Then

               ' The import dialog receives the chosen path; the standard-master button below
               ' builds the same dialog without a path.
               Dim frmInstance As New d事業サービスコードマスタ取込(openFileDialog1.FileName)
               Dim result = frmInstance.ShowDialog()
               frmInstance.Dispose()
               ' Only Cancel skips the refresh; any other result is treated as data having been
               ' read.
               If result <> System.Windows.Forms.DialogResult.Cancel Then
                   'データが読込まれている
                   Call Run.保険者リストForm.Refresh()
                   Me.クライアントForm_Myプログラム開始()
               End If

           End If
           ' The file dialog is disposed on both the OK and the cancel path.
           openFileDialog1.Dispose()

       End Sub

       Private Sub クライアントForm_btn標準マスタから取り込み_Click(ByVal sender As Object, ByVal e As System.EventArgs)

           Dim frmInstance As New d事業サービスコードマスタ取込()
           Dim result = frmInstance.ShowDialog()
           frmInstance.Dispose()
           If result <> System.Windows.Forms.DialogResult.Cancel Then
               'データが読込まれている
               Call Run.保険者リストForm.Refresh()
               Me.クライアントForm_Myプログラム開始()
           End If


       End Sub

       Private Sub クライアントForm_btn単価設定画面へ_Click(ByVal sender As Object, ByVal e As System.EventArgs)

           Call Run.DispatchPage(タブボタン_番号.各種登録情報, タブシート_番号.各種登録情報_総合事業サービス, 1, False)

       End Sub

       Private Sub クライアントForm_検索条件変更(ByVal sender As Object, ByVal e As System.EventArgs)


           Call set表示項目()

       End Sub

       Public Overrides Function InvokeClearData() As Boolean

           Dim ret As Boolean = MyBase.InvokeClearData()
           Call Me.Notifyカテゴリ別共通リスト_非選択状態()
           Return ret

       End Function

       Public Sub InvokeLoadData(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", _
                   Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")

       End Sub

       Public Overrides Sub InvokeData2Screen()

           Call MyBase.InvokeData2Screen()

           ' The selected update key is resolved to the 証記載保険者番号, and then to the insurer record
           ' whose 保険者番号 filters the shared cache.
           Dim 証記載保険者番号 = mCashManager.Get保険者コード_From更新キー(mFirstCare_共通情報.Selected保険者Key)
           Dim data保険者 = mCashManager.Get保険者情報(証記載保険者番号)

           サービスコードlist = (From x In cデータ_登録情報_総合事業サービスコード.事業サービスコードListキャッシュ
                   Where x.証記載保険者番号 = data保険者.保険者番号
                   Order By x.サービス項目コード
                   Order By x.サービス種類コード
                   Order By x.適用開始年月 Descending).ToList

           Call set表示項目()

       End Sub

       Private Sub set表示項目()

           ' With no item selected, the kind code stays empty and every kind passes the filter.
           Dim sel_サービス種類 = Me.クライアントForm.cmbサービス種類.SelectedItem
           Dim sel_サービス種類コード As String = "" : If sel_サービス種類 IsNot Nothing Then sel_サービス種類コード = CType(sel_サービス種類, cComboData).内部キー

           Dim sel_対象年月 = Me.クライアントForm.cmb対象年月.SelectedItem
           ' The month key is parsed by DateJp.CDate and packed as year*100+month, e.g. April 2024
           ' gives 202404. Integer.MinValue stays as the "no month filter" sentinel.
           Dim sel_対象年月int As Integer = Integer.MinValue : If sel_対象年月 IsNot Nothing Then If DirectCast(sel_対象年月, cComboData).内部キー <> "" Then Dim w = DateJp.CDate(DirectCast(sel_対象年月, cComboData).内部キー) : sel_対象年月int = CInt(w.Year * 100 + w.Month)

           ' When checked, only rows whose end month is exactly "999999" pass the filter.
           Dim sel_期限str As String = "" : If Me.クライアントForm.chk期限なし.Checked Then sel_期限str = "999999"

           ' A month passes when start <= month <= end, with both ends inclusive. For example, a
           ' row running from 202404 to 999999 matches a selected 202410. The sort repeats the
           ' three-key order used when the list was loaded.
           Dim listSub = (From x In サービスコードlist
                   Where (x.サービス種類コード = sel_サービス種類コード OrElse sel_サービス種類コード = "") _
                       AndAlso ((fc.ToInt(x.適用開始年月, False) <= sel_対象年月int AndAlso sel_対象年月int <= fc.ToInt(x.適用終了年月, False)) OrElse sel_対象年月int = Integer.MinValue) _
                       AndAlso (sel_期限str = "" OrElse x.適用終了年月 = sel_期限str) _
                        Order By x.サービス項目コード
                        Order By x.サービス種類コード
                        Order By x.適用開始年月 Descending).ToList

           ' Columns are added by name only, so each one holds strings; most cells take the _表示
           ' display form rather than the raw value.
           Dim dt As New DataTable
           dt.Columns.Add("サービス種類")
           dt.Columns.Add("サービス項目コード")
           dt.Columns.Add("サービス名称")
           dt.Columns.Add("単位数")
           dt.Columns.Add("給付率")
           dt.Columns.Add("利用者負担額")
           dt.Columns.Add("適用開始年月")
           dt.Columns.Add("適用終了年月")
           dt.Columns.Add("算定単位")
           dt.Columns.Add("制限日数_回数")
           dt.Columns.Add("算定回数制限期間")
           dt.Columns.Add("支給限度額対象区分")
           dt.Columns.Add("事業対象者実施区分")
           dt.Columns.Add("要支援１受給者実施区分")
           dt.Columns.Add("要支援２受給者実施区分")
           dt.Columns.Add("国保連合会委託区分")
           dt.Columns.Add("作成年月日")
           dt.Columns.Add("ファイル名")

           For Each sn In listSub
               Dim 行 As DataRow = dt.NewRow
               行("サービス種類") = sn.サービス種類コード
               行("サービス項目コード") = sn.サービス項目コード
               行("サービス名称") = sn.サービス名称
               行("単位数") = sn.単位数
               行("給付率") = sn.給付率_表示
               行("利用者負担額") = sn.利用者負担額_表示
               行("適用開始年月") = sn.適用開始年月_表示
               行("適用終了年月") = sn.適用終了年月_表示
               行("算定単位") = sn.算定単位_表示
               行("制限日数_回数") = sn.制限日数_回数_表示
               行("算定回数制限期間") = sn.算定回数制限期間_表示
               行("支給限度額対象区分") = sn.支給限度額対象区分_表示
               行("事業対象者実施区分") = sn.事業対象者実施区分_表示
               行("要支援１受給者実施区分") = sn.要支援１受給者実施区分_表示
               行("要支援２受給者実施区分") = sn.要支援２受給者実施区分_表示
               行("国保連合会委託区分") = sn.国保連合会委託区分_表示
               行("作成年月日") = sn.作成年月日_表示
               行("ファイル名") = sn.ファイル名
               dt.Rows.Add(行)
           Next

           ' The DataSource is replaced on every filter change; clearing CurrentCell leaves no row
           ' selected after the rebind.
           Me.クライアントForm.dgvサービスコード.DataSource = dt
           Me.クライアントForm.dgvサービスコード.CurrentCell = Nothing
           Me.クライアントForm.lbl件数.Text = listSub.Count.ToString & "件"

           If listSub IsNot Nothing AndAlso listSub.Count > 0 Then
               ' The date shown comes from the first row in sort order, i.e. a row with the latest
               ' start month, not the largest 最終更新日 in the list.
               Me.クライアントForm.lbl最終更新日.Text = 和暦YMD(listSub(0).最終更新日, False)
           Else
               ' An empty filter result blanks the last-update label while the count label reads
               ' 0件.
               Me.クライアントForm.lbl最終更新日.Text = ""
           End If

       End Sub

       Public Overrides Sub bcShow利用者パネル(ByVal 更新キー As String)

           ' The header labels show the insurer number and name resolved from the same key chain
           ' that InvokeData2Screen uses.
           Dim 証記載保険者番号 = mCashManager.Get保険者コード_From更新キー(更新キー)
           Dim data保険者 = mCashManager.Get保険者情報(証記載保険者番号)

           With Me.クライアントForm
               .lbl保険者番号.Text = data保険者.保険者番号
               .lbl名称.Text = data保険者.保険者名
           End With

       End Sub

       Public Overrides Sub bcカテゴリ別共通リスト_Refresh()

           Call MyBase.bcカテゴリ別共通リスト_Refresh()

           Call Me.Notifyカテゴリ別共通リスト_Refresh()

       End Sub

       Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)

           Call MyBase.カテゴリ別共通リスト_Clicking(isCancel)

       End Sub

       Public Overrides Sub カテゴリ別共通リスト_Click(更新キー As String)

           ' An empty key from the category list is ignored, and the current insurer stays
           ' selected.
           If 更新キー = "" Then
               Exit Sub
           End If

           ' The shared selected insurer key is set before the restart, because every load step
           ' reads it.
           mFirstCare_共通情報.Selected保険者Key = 更新キー
           Call Me.クライアントForm_Myプログラム開始()

       End Sub

       Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示

           ' This screen asks the shared category list to show insurers.
           Return XXリスト表示.保険者情報リスト

       End Function

   End Class
