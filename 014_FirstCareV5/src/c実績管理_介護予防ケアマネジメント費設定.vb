' Builds and shows, for the selected month, the list of clients whose care management fee is set
' on this screen, and the service codes stored for each. Make初期データリスト reads the monthly records
' and the cached client and insurer data, and keeps clients that fall under IsJigyo or the
' prevention check. Reload画面上のリスト then attaches the stored codes to those rows through
' select介護予防ケアマネジメント費_DBデータ. It filters the rows and binds them to the grid. A cell click or the
' bulk copy button opens a dialog, and the list is reloaded when the dialog returns OK.
Option Strict Off
Option Explicit On

Imports FCLib

''' <summary>
''' 実績管理_介護予防ケアマネジメント費_DBデータ
''' </summary>
''' <remarks></remarks>
Public Class c介護予防ケアマネジメント費_DBデータ
    Inherits cデータ_基本

    '    定数
    Public Shared ReadOnly Property TBL As String
        Get
            ' The table that select介護予防ケアマネジメント費_DBデータ reads the stored codes from.
            Return "T_実績管理_介護予防ケアマネジメント費"
        End Get
    End Property

    '    メンバー
    Public FK_利用者 As String
    ''' <summary>
    ''' These public fields are passed to Load_1レコード through GetFields, so each field added here is
    ''' included in that load.
    ''' </summary>
    Public FK_実績_メイン As String
    Public サービスコード As String
    Public 保険者番号 As String
    Public サービスコード適用開始年月 As Integer

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public Overrides Function ToString() As String
        Return String.Format("{0} {1} {2} {3}", FK_実績_メイン, サービスコード, 保険者番号, サービスコード適用開始年月)
    End Function
End Class

''' <summary>
''' A service code paired with whether it is charged; each read-only property reads through
''' データ_サービスコード, so reading one while that field is Nothing raises NullReferenceException.
''' </summary>
Public Class c介護予防ケアマネジメント費_コード設定データ
    Public データ_サービスコード As cデータ_登録情報_総合事業サービスコード
    Public Property 算定 As Boolean

    Public ReadOnly Property サービスコード As String
        Get
            Return データ_サービスコード.サービス項目コード
        End Get
    End Property
    Public ReadOnly Property サービス名称 As String
        Get
            Return データ_サービスコード.サービス名称
        End Get
    End Property
    Public ReadOnly Property 単位数 As Integer
        Get
            Return データ_サービスコード.単位数
        End Get
    End Property
    Public Overrides Function ToString() As String
        Return String.Format("算定：{0} コード：{1}", 算定, サービスコード)
    End Function
End Class

Public Class c介護予防ケアマネジメント費_一括複写データ
    Public Property selected As Boolean
    Public Property 氏名 As String
    Public Property 選択状況 As String
    Public Property メッセージ As String
    Public 選択不可 As Boolean = False
    Public list前月設定コード As New List(Of c介護予防ケアマネジメント費_DBデータ)

    Public 介護予防ケアマネジメント費_一覧データ As New c介護予防ケアマネジメント費_一覧データ

    Public Sub New()
    End Sub

    ''' <summary>
    ''' A row for the client of the list row d with the client's codes of the previous month; a client
    ''' with none has nothing to copy and cannot be chosen.
    ''' </summary>
    Public Sub New(ByVal d As c介護予防ケアマネジメント費_一覧データ, ByVal i前月設定コード As List(Of c介護予防ケアマネジメント費_DBデータ))
        介護予防ケアマネジメント費_一覧データ = d
        氏名 = d.利用者名
        ' A Nothing list is replaced with an empty one, so a client without previous-month data
        ' gets the same cannot-choose message as one with an empty list.
        list前月設定コード = If(i前月設定コード, New List(Of c介護予防ケアマネジメント費_DBデータ))
        If list前月設定コード.Count = 0 Then
            選択不可 = True
            メッセージ = "前月の設定がありません。"
        End If
    End Sub
    Public Overrides Function ToString() As String
        Return String.Format("選択:{0} {1} {2} {3} 選択不可:{4}", selected, 氏名, 選択状況, メッセージ, 選択不可)
    End Function
End Class

''' <summary>
''' 介護予防ケアマネジメント費設定_一覧データ
''' </summary>
''' <remarks></remarks>
Public Class c介護予防ケアマネジメント費_一覧データ
    Inherits c一覧表示_データクラス
    Public ReadOnly Property 利用者名 As String
        Get
            Return 利用者キャッシュデータ.simei
        End Get
    End Property
    Public Property 申請区分 As String
    Public Property 要介護度 As String
    Public Property 状態 As String
    Public _証記載保険者 As String
    Public Property 証記載保険者 As String
        Set(value As String)
            _証記載保険者 = value
        End Set
        Get
            ' With a facility insurer set, the value is shown on two lines, for example "123456 A"
            ' then "（654321 B）" on the next line; otherwise it is the stored value alone.
            If String.IsNullOrEmpty(施設所在保険者) = True Then
                Return _証記載保険者
            Else : Return _証記載保険者 & vbCrLf & "（" & 施設所在保険者 & "）"
            End If
        End Get
    End Property
    Public list算定サービス As New List(Of String)
    Public ReadOnly Property 算定サービスコード As String
        Get
            ' An empty code list shows "未設定"; otherwise each code text goes on its own line.
            If list算定サービス.Count = 0 Then Return "未設定"
            Return String.Join(vbCrLf, list算定サービス.ToArray)
        End Get
    End Property
    Public FK_実績_メイン As String
    Public 請求対象年月 As Date     '実績_対象年月
    Public 保険者番号 As String
    Public 施設所在保険者 As String
    Public 住所地特例情報 As New cデータ_利用者_住所地特例

End Class

''' <summary>
''' 実績管理_介護予防ケアマネジメント費設定
''' </summary>
''' <remarks></remarks>
Public Class c実績管理_介護予防ケアマネジメント費設定
    Inherits c一覧表示_基本クラス

    '   クライアントフォーム
    Private クライアントForm As f実績管理_介護予防ケアマネジメント費設定 = New f実績管理_介護予防ケアマネジメント費設定

    '  Public メソッド
    Public Sub New()
        ' Registers this screen's form with Run and marks its load as complete; the notice label
        ' is hidden in the 包括支援版 edition.
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        クライアントForm.lbl注意書き.Visible = Not m認証.Is包括支援版
    End Sub

#Region "クラス機能 オーバーライド"

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Nothing
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Return Me.クライアントForm
    End Function

    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        Return True
    End Function

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function


#End Region

#Region "クラスプロパティ オーバーライド"
    Public Overrides ReadOnly Property 画面_lbl表示件数 As Label
        Get
            Return クライアントForm.lbl表示件数
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_SelectList As My一覧SelectList
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_担当者combo As ComboBox
        Get
            Return クライアントForm.cmb担当者
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_基準年月combo As ComboBox
        Get
            Return クライアントForm.cmb基準年月
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_よみSelect As MySelectYomi
        Get
            Return クライアントForm.MySelectYomi1
        End Get
    End Property

#End Region

    Public Overrides Sub クライアントForm_Myプログラム開始()
        ' The list is built only when Is初回のみ実行 is False; an error is shown in a message box, and
        ' the base start still runs afterwards.
        If Me.Is初回のみ実行 = False Then
            Try
                Make初期データリスト(Nothing)
            Catch ex As Exception
                MsgBox("介護予防ケアマネジメント費設定：New で、エラーが発生しました。- " & ex.Message)
            End Try
        End If
        MyBase.クライアントForm_Myプログラム開始()
    End Sub

    Public Overrides Sub InitContorols()
        MyBase.InitContorols()

        MakeCombo基準年月()

        AddHandler クライアントForm.btn居宅介護支援費設定._MyClick, AddressOf クライアントForm_btn居宅介護支援費設定_Click
        AddHandler クライアントForm.view介護予防ケアマネジメント費_一覧.CellClick, AddressOf view介護予防ケアマネジメント費_一覧_CellClick
        AddHandler クライアントForm.view介護予防ケアマネジメント費_一覧.RowPostPaint, AddressOf view介護予防ケアマネジメント費_一覧_RowPostPaint
        AddHandler クライアントForm.btn前月からの一括複写.Click, AddressOf クライアントForm_btn前月からの一括複写_Click
    End Sub

    'コンボボックス初期化
    Private Sub MakeCombo基準年月()
        ' #4/1/2018# is 1 April 2018, so the date passed to the combo builder is 1 March 2018.
        Dim d基準年月指定可能データ = #4/1/2018#.AddMonths(-1)
        With Me.クライアントForm
            c統計情報.MakeCombo基準年月(.cmb基準年月, Selected基準年月, d基準年月指定可能データ)
        End With
    End Sub

    Public Overrides Sub 一覧表示データ_読み直し()
        ' The list is rebuilt before ReloadCashData, so the rebuild reads the client cache as it
        ' was before the reload.
        Make初期データリスト(Nothing)
        mCashManager.ReloadCashData(False)
    End Sub

    Public Overrides Sub Make初期データリスト(ByVal LoadList() As Object)
        一覧データリスト = New List(Of c一覧表示_データクラス)
        ' Selected基準年月 is a yyyymm integer, so 201703 stops here and 201704 goes on; the list was
        ' already reset above, so an early month shows no rows and disables bulk copy.
        If Selected基準年月 < 201704 Then
            MsgBox("平成29年4月以降で設定可能です。")
            クライアントForm.btn前月からの一括複写.Enabled = False
            Exit Sub
        Else
            クライアントForm.btn前月からの一括複写.Enabled = True
        End If

        Dim list単位数管理 = create単位数管理データList()

        ' 　SELECT ～～～  FROM T_実績管理_月単位情報　M
        Dim sb_SQL As New Text.StringBuilder
        sb_SQL.Append("Select * ")
        ' A correlated subquery sums 訪通_当月単位数 for the same client and month; 状態 is later derived
        ' from this sum.
        sb_SQL.Append(String.Format(",(Select Sum([訪通_当月単位数]) From [{0}] {1} [年月] = '{2}' And M.[FK_利用者] = [FK_利用者]", "T_実績管理_単位数管理", mAdo.AdoMakeSqlWhere("", False), Selected基準年月))
        sb_SQL.Append(") As [単位数管理_合計_利用単位数] ")
        sb_SQL.Append(String.Format(" From [{0}] M {1} [実績_対象年月] = '{2}'", "T_実績管理_月単位情報", mAdo.AdoMakeSqlWhere("", False), Selected基準年月))

        Dim wAdo As FCLib.cAdo = FCLib.fc.AdoObj_Seq
        With wAdo
            .GetRs(sb_SQL.ToString)
            While .EOF = False
                Dim wy = mCashManager.Get利用者情報(.GetString("FK_利用者"))
                ' Insurer data is taken as of the first day of the month, and stays Nothing when
                ' the client is not in the cache.
                Dim w保険者情報 = If(wy Is Nothing, Nothing, wy.GetHokensyoInf(fc.d日付関係.西暦YM_Int2Date月初(Selected基準年月), False, ""))
                Dim is予防ケア適用 As Boolean
                '予防ケア適用判断 20180226
                Dim 状態 As String = .GetString("実績_状態")
                Dim 単位数 As Integer = .GetInt("単位数管理_合計_利用単位数")
                ' AndAlso short-circuits, so w保険者情報 is read only when the client exists; the unit
                ' check gets only this client's rows from list単位数管理.
                is予防ケア適用 = wy IsNot Nothing AndAlso w保険者情報.IsYobo AndAlso c請求_利用者情報.countServiceInTanisuKanri(list単位数管理.Where(Function(td) td.FK_利用者 = wy.PK_Key).ToList)
                If wy IsNot Nothing Then
                    ' A client for whom IsTajigyosyo is true gets no row, even when IsJigyo or the
                    ' prevention check would otherwise hold.
                    If w保険者情報.IsTajigyosyo Then
                    ElseIf w保険者情報.IsJigyo OrElse is予防ケア適用 Then
                        Dim w一覧データ As New c介護予防ケアマネジメント費_一覧データ
                        With w一覧データ
                            .利用者キャッシュデータ = wy
                            .よみ = wy.KanaSei & " " & wy.KanaMei
                            .担当者 = wy.TantosyaId
                            .FK_実績_メイン = wAdo.GetString("PK_実績_メイン")
                            ' The checks run in order, so a value that contains both words becomes
                            ' 申請中.
                            If w保険者情報.SinseiKubun.Contains("申請中") Then
                                .申請区分 = "申請中"
                            ElseIf w保険者情報.SinseiKubun.Contains("認定済") Then
                                .申請区分 = "認定済"
                            Else
                                .申請区分 = "その他"
                            End If
                            .要介護度 = w保険者情報.Yokaigodo
                            ' The first true case wins. Confirmed with units gives 確定, confirmed
                            ' with 0 gives 実績なし, and unconfirmed with units gives 暫定状態.
                            ' Unconfirmed with 0 matches no case and leaves 状態 empty.
                            Select Case True
                                Case 状態 = "確定" AndAlso 単位数 > 0
                                    .状態 = "確定"
                                Case 状態 = "確定" AndAlso 単位数 = 0
                                    .状態 = "実績なし"
                                Case 状態 <> "確定" AndAlso 単位数 > 0
                                    .状態 = "暫定状態"
                            End Select
                            .請求対象年月 = fc.d日付関係.西暦YM_Int2Date月末(Selected基準年月)
                            .証記載保険者 = w保険者情報.HokensyaNo & Space(1) & mCashManager.Get保険者情報(w保険者情報.HokensyaNo).保険者名
                            ' The billing month end is used to pick the first address-exception
                            ' entry. When one exists, 保険者番号 becomes the facility insurer. That
                            ' number is then what stored codes are matched on and what service
                            ' codes are looked up under.
                            .住所地特例情報 = CType(Listデータ_利用者_住所地特例.キャッシュList.getList_利用者請求用(wy.PK_Key, .請求対象年月), IEnumerable(Of cデータ_利用者_住所地特例)).FirstOrDefault
                            If .住所地特例情報 IsNot Nothing Then
                                .施設所在保険者 = .住所地特例情報.施設所在保険者番号 & Space(1) & mCashManager.Get保険者情報(.住所地特例情報.施設所在保険者番号).保険者名
                                .保険者番号 = .住所地特例情報.施設所在保険者番号
                            Else
                                .保険者番号 = w保険者情報.HokensyaNo
                            End If
                        End With
                        Me.一覧データリスト.Add(w一覧データ)
                    End If
                End If
                .MoveNext()
            End While
        End With

        'よみでソート
        一覧データリスト = 一覧データリスト.OrderBy(Function(d) cCashComparer(Of Object).f_Adjustソート用_姓名(d.利用者キャッシュデータ.simeiKana)).ToList
    End Sub

    Public Overrides Sub Reload画面上のリスト(Optional isRenew As Boolean = False)
        '  条件にあった、介護予防ケアマネジメント費DBデータを取得
        select介護予防ケアマネジメント費_DBデータ(一覧データリスト)

        Dim oBindingList = New ComponentModel.BindingList(Of c介護予防ケアマネジメント費_一覧データ)
        For Each one一覧データ As c一覧表示_データクラス In 一覧データリスト

            Dim is表示条件一致 = Me.Is条件_一致(one一覧データ)
            If Option担当者 <> "" AndAlso one一覧データ.担当者 <> Option担当者 Then
                is表示条件一致 = False
            End If

            If is表示条件一致 Then
                oBindingList.Add(CType(one一覧データ, c介護予防ケアマネジメント費_一覧データ))
            End If
        Next

        画面_lbl表示件数.Text = String.Format("表示件数：{0}件", oBindingList.Count)
        クライアントForm.c介護予防ケアマネジメント費_一覧データBindingSource.DataSource = oBindingList
        クライアントForm.view介護予防ケアマネジメント費_一覧.CurrentCell = Nothing

    End Sub

    Private Sub select介護予防ケアマネジメント費_DBデータ(i一覧データリスト As List(Of c一覧表示_データクラス))
        ' Each row's code list is reset first, so repeated reloads do not add the same codes
        ' again.
        i一覧データリスト.ForEach(Sub(row)
                                      '  一覧データのリストを作成
                                      Dim w一覧データ = CType(row, c介護予防ケアマネジメント費_一覧データ)
                                      w一覧データ.list算定サービス = New List(Of String)
                                  End Sub)
        ' The keys are quoted for the IN clause; this query is only a definition and is evaluated
        ' again at Count and at ToArray.
        Dim list_FK_実績_メイン = From row In i一覧データリスト Select "'" & CType(row, c介護予防ケアマネジメント費_一覧データ).FK_実績_メイン & "'"

        ' With no rows there are no keys, and the query is skipped rather than built with an empty
        ' IN list.
        If list_FK_実績_メイン.Count = 0 Then Exit Sub

        ' Every stored record is compared with every list row, and both the record and the row
        ' must have the same main key and insurer number.
        For Each row As FCLib.cAdo In New FCLib.SelectAll(c介護予防ケアマネジメント費_DBデータ.TBL, String.Format("FK_実績_メイン IN ({0})", String.Join(",", list_FK_実績_メイン.ToArray)), "", Nothing)
            Dim wDb = New c介護予防ケアマネジメント費_DBデータ
            row.Load_1レコード(wDb, wDb.GetType.GetFields)
            For Each w_一覧データ_row In i一覧データリスト
                Dim w一覧データ As c介護予防ケアマネジメント費_一覧データ = CType(w_一覧データ_row, c介護予防ケアマネジメント費_一覧データ)
                If w一覧データ.FK_実績_メイン = wDb.FK_実績_メイン AndAlso
                   w一覧データ.保険者番号 = wDb.保険者番号 Then
                    ' The code is resolved for the row's insurer, the month end and kind "AF"; a
                    ' stored code that does not resolve is dropped, so such a row can still show
                    ' 未設定.
                    Dim w_サービスコード As cデータ_登録情報_総合事業サービスコード = Ver4対応_サービスコード.get総合事業サービス_独自サービスコード(w一覧データ.保険者番号, fc.d日付関係.西暦YM_Int2Date月末(Selected基準年月), "AF", wDb.サービスコード)
                    If w_サービスコード IsNot Nothing Then
                        w一覧データ.list算定サービス.Add(String.Format("{0} {1} {2}単位", w_サービスコード.サービス項目コード, w_サービスコード.サービス名称.TrimEnd, w_サービスコード.単位数))
                    End If
                End If

            Next
        Next
        i一覧データリスト.ForEach(Sub(row)
                                      Dim w一覧データ = CType(row, c介護予防ケアマネジメント費_一覧データ)
                                      ' Sorting the formatted texts puts each row's codes in order
                                      ' of their code text.
                                      w一覧データ.list算定サービス.Sort()
                                  End Sub)
    End Sub

    ''' <summary>
    ''' Only FK_利用者 and サービス種類コード are filled; the prevention check in Make初期データリスト works from these
    ''' per-client entries.
    ''' </summary>
    Private Function create単位数管理データList() As List(Of c単位数管理DB_データ)
        Dim list単位数管理 As New List(Of c単位数管理DB_データ)
        For Each row As FCLib.cAdo In New FCLib.SelectAll("T_実績管理_単位数管理", String.Format("[年月] = '{0}'", Selected基準年月), "", Nothing)
            Dim w単位数管理 As New c単位数管理DB_データ
            w単位数管理.FK_利用者 = row.GetString("FK_利用者")
            w単位数管理.サービス種類コード = row.GetString("サービス種類コード")
            list単位数管理.Add(w単位数管理)
        Next
        Return list単位数管理
    End Function

    Private Sub view介護予防ケアマネジメント費_一覧_CellClick(sender As Object, e As DataGridViewCellEventArgs)
        ' A header click has row index -1 and opens nothing.
        If e.RowIndex < 0 Then Exit Sub
        Dim 画面位置 = e.RowIndex
        ' The dialog gets the row from BindingSource.Current rather than from e.RowIndex; the cast
        ' gives Nothing if Current is not a list row.
        Dim w As New dlg介護予防ケアマネジメント費設定(TryCast(Me.クライアントForm.c介護予防ケアマネジメント費_一覧データBindingSource.Current, c介護予防ケアマネジメント費_一覧データ))
        If w.ShowDialog(Me.クライアントForm) = DialogResult.OK Then
            Me.Reload画面上のリスト()
            '行選択を戻す
            If 画面位置 <= CType(sender, DataGridView).RowCount - 1 Then
                CType(sender, DataGridView).FirstDisplayedScrollingRowIndex = 画面位置
                CType(sender, DataGridView).Item(e.ColumnIndex, e.RowIndex).Selected = True
            End If

        End If
    End Sub

    ''' <summary>
    '''行に色を付ける
    ''' </summary>
    Private Sub view介護予防ケアマネジメント費_一覧_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs)
        If e.RowIndex < 0 Then Exit Sub
        Dim row = CType(sender, DataGridView).Rows.Item(e.RowIndex)
        Dim w一覧データ = TryCast(row.DataBoundItem, c介護予防ケアマネジメント費_一覧データ)
        If w一覧データ Is Nothing Then Exit Sub
        Dim cdsr = row.DefaultCellStyle
        ' A row with no resolved codes is painted pink, with red text in the cell at index 5;
        ' otherwise it is painted white with black text.
        If w一覧データ.list算定サービス.Count = 0 Then
            row.Cells(5).Style.ForeColor = Color.Red
            cdsr.BackColor = Color.LightPink
        Else
            row.Cells(5).Style.ForeColor = Color.Black
            cdsr.BackColor = Color.White
        End If
    End Sub

    Private Sub クライアントForm_btn居宅介護支援費設定_Click(sender As Object, e As EventArgs)
        ' Switches to the 実績管理_加算と表示 sheet under the 実績管理 tab.
        Run.DispatchPage(en.タブボタン_番号.実績管理, en.タブシート_番号.実績管理_加算と表示, 0, False)
    End Sub

    Private Sub クライアントForm_btn前月からの一括複写_Click(sender As Object, e As EventArgs)
        ' The cast relies on Reload画面上のリスト having set a BindingList, so only the rows shown after
        ' filtering are passed to the copy dialog.
        Dim dataSource = CType(クライアントForm.c介護予防ケアマネジメント費_一覧データBindingSource.DataSource, ComponentModel.BindingList(Of c介護予防ケアマネジメント費_一覧データ))
        If dataSource.Count = 0 Then MsgBox("利用者が存在しません。") : Exit Sub
        Dim w一括複写 = New dlg介護予防ケアマネジメント費_前月からの一括複写(dataSource, Selected基準年月)
        w一括複写.ShowDialog(クライアントForm)
        If w一括複写.DialogResult = DialogResult.OK Then
            Reload画面上のリスト()
        End If
    End Sub

End Class
