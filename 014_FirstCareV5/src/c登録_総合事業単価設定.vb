' Provides the screen for registering and editing unit-price settings per insurer, each keyed by
' an application start month. InvokeMakeList loads the insurer's rows newest first into cmb適用開始年月,
' and selecting an item loads that row into mData by its 更新キー and shows it on the form. IsDataOK,
' InvokeScreen2Data and the save/delete overrides carry edits back to the table, and the cache is
' reloaded after each successful save or delete. Run.MinorNo decides whether the screen acts as
' the insurer tab or the service tab, which changes the buttons, the validation and the visible
' panels. State shared across calls includes the selected insurer key in mFirstCare_共通情報 and the
' month to reselect after a save (mSelDate).
Imports FCLib

Public Class c登録_総合事業単価設定
    Inherits c画面_基本

    Private WithEvents クライアントForm As f登録_総合事業単価設定

    Public Const DB_TBL_NAME = "M_登録情報_総合事業単価"
    Private mData As cデータ_登録情報_総合事業単価
    ''' <summary>
    ''' Screen-switch buttons that stay enabled when the rest of the form is disabled, for example
    ''' when the insurer has no entries yet.
    ''' </summary>
    Private m無視するコントロール() As Control
    ''' <summary>
    ''' Filter template used by クライアントForm_DataListSelected to load one row; {0} receives the combo
    ''' item's 内部キー.
    ''' </summary>
    Private mFindKey As String = "[更新キー] = '{0}'"

    ''' <summary>
    ''' Rows for the selected insurer, in descending order of 適用開始年月, in the same order as the
    ''' cmb適用開始年月 items.
    ''' </summary>
    Private mViewList() As cデータ_登録情報_総合事業単価
    ''' <summary>
    ''' Month to reselect when the screen is rebuilt; the far-future default is later than every
    ''' entry, so the newest entry is picked.
    ''' </summary>
    Private mSelDate As Date = #12/31/2099#
    ''' <summary>
    ''' True only while カテゴリ別共通リスト_Clicking runs; bc保存成功 reads it to skip rebuilding the screen
    ''' during a screen switch.
    ''' </summary>
    Private mIs画面切替え直前 As Boolean = False

    Public Sub New()

        クライアントForm = New f登録_総合事業単価設定()
        ' On the insurer tab the first button is relabelled and the 市町村独自加算 button is shown; on
        ' any other tab that button is hidden.
        If Run.MinorNo = en.タブシート_番号.各種登録情報_保険者 Then
            クライアントForm.btnサービスコード画面へ._My文字列 = "保険者情報"
            クライアントForm.btn市町村独自加算設定へ.Visible = True
        Else
            クライアントForm.btn市町村独自加算設定へ.Visible = False
        End If

        ReDim m無視するコントロール(2)
        m無視するコントロール(0) = クライアントForm.btnサービスコード画面へ
        m無視するコントロール(1) = クライアントForm.btn単価設定画面へ
        m無視するコントロール(2) = クライアントForm.btn市町村独自加算設定へ

        '画面表示
        Me.初期処理前_コントロール非表示()

        'ハンドル
        AddHandler_Sub()

        ' The form is registered with Run before the data class is built from CreateControlList.
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        Dim 選択項目一覧表 As List(Of cItemData) = CreateControlList()

        'データクラス設定
        mData = New cデータ_登録情報_総合事業単価(選択項目一覧表, DB_TBL_NAME)

        With クライアントForm

            'コンボボックスの作成
            s_makeCombo()
        End With

    End Sub

    ''' <summary>
    ''' Fills the region combo and resets the radio labels to their plain text, which are later
    ''' extended with a rate by クライアントForm_Combo地域区分Selected.
    ''' </summary>
    Private Sub s_makeCombo()
        With クライアントForm
            .cmb地域区分.Items.Clear()
            Dim mCbo地域区分種別番号 As String() = New String() {
            c地域区分_単価.en地域区分_番号なし文字列(c地域区分_単価.en地域区分.地域区分_１級地),
            c地域区分_単価.en地域区分_番号なし文字列(c地域区分_単価.en地域区分.地域区分_２級地),
            c地域区分_単価.en地域区分_番号なし文字列(c地域区分_単価.en地域区分.地域区分_３級地),
            c地域区分_単価.en地域区分_番号なし文字列(c地域区分_単価.en地域区分.地域区分_４級地),
            c地域区分_単価.en地域区分_番号なし文字列(c地域区分_単価.en地域区分.地域区分_５級地),
            c地域区分_単価.en地域区分_番号なし文字列(c地域区分_単価.en地域区分.地域区分_６級地),
            c地域区分_単価.en地域区分_番号なし文字列(c地域区分_単価.en地域区分.地域区分_７級地),
            c地域区分_単価.en地域区分_番号なし文字列(c地域区分_単価.en地域区分.地域区分_その他)
        }
            Dim mCbo地域区分 As String() = New String() {
            c地域区分_単価.en地域区分_番号付き文字列(c地域区分_単価.en地域区分.地域区分_１級地),
            c地域区分_単価.en地域区分_番号付き文字列(c地域区分_単価.en地域区分.地域区分_２級地),
            c地域区分_単価.en地域区分_番号付き文字列(c地域区分_単価.en地域区分.地域区分_３級地),
            c地域区分_単価.en地域区分_番号付き文字列(c地域区分_単価.en地域区分.地域区分_４級地),
            c地域区分_単価.en地域区分_番号付き文字列(c地域区分_単価.en地域区分.地域区分_５級地),
            c地域区分_単価.en地域区分_番号付き文字列(c地域区分_単価.en地域区分.地域区分_６級地),
            c地域区分_単価.en地域区分_番号付き文字列(c地域区分_単価.en地域区分.地域区分_７級地),
            c地域区分_単価.en地域区分_番号付き文字列(c地域区分_単価.en地域区分.地域区分_その他)
        }
            Dim i As Integer
            ' Item 0 is a placeholder with an empty key; Click_新規ボタン selects it so a new record
            ' starts with no region chosen.
            .cmb地域区分.Items.Add(New cComboData(" (選択してください)", ""))
            ' The two arrays are index-aligned: each item shows the unnumbered text and stores the
            ' numbered text as its value.
            For i = 0 To UBound(mCbo地域区分種別番号)
                .cmb地域区分.Items.Add(New cComboData(" " & mCbo地域区分種別番号(i), mCbo地域区分(i)))
            Next
            .radioA2_地域区分単価.Text = "地域区分の単価"
            .radioA3_地域区分単価.Text = "地域区分の単価"
            .radioA4_地域区分単価.Text = "地域区分の単価"
            .radioA6_地域区分単価.Text = "地域区分の単価"
            .radioA7_地域区分単価.Text = "地域区分の単価"
            .radioA8_地域区分単価.Text = "地域区分の単価"
            .radioAF_地域区分単価.Text = "地域区分の単価"
        End With
        Return
    End Sub


    ''' -----------------------------------------------------------
    ''' <summary>
    '''     登録リストの作成
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------
    Public Overrides Sub InvokeMakeList( _
                            Optional ByVal findStr As String = "",
                            Optional ByVal key1 As String = "",
                            Optional ByVal key2 As String = "",
                            Optional ByVal key3 As String = "",
                            Optional ByVal key4 As String = "",
                            Optional ByVal orderStr As String = "")

        ' Rows are filtered by the 保険者番号 of the insurer selected in the shared list; single quotes
        ' are doubled so the value stays inside the SQL literal.
        Dim k保険者 As cデータ_保険者

        'キー取得
        Dim k保険者キー As String = mCashManager.Get保険者コード_From更新キー(mFirstCare_共通情報.Selected保険者Key)
        k保険者 = mCashManager.Get保険者情報(k保険者キー)

        mViewList = cデータ_基本.MakeList(Of cデータ_登録情報_総合事業単価)(DB_TBL_NAME,
                            String.Format("[保険者番号] = '{0}'", Replace(k保険者.保険者番号, "'", "''")),
                            "[適用開始年月] desc", "", Nothing
                            )

        ' The base list is built before List2MySelectList, which fills the start-month combo from
        ' mViewList.
        MyBase.InvokeMakeList()

        Call List2MySelectList()
    End Sub


    'Listbox1に表示するテキストを返す関数
    Private Function InvokeMakeListData(ByVal d As cデータ_基本) As cComboData
#If DEBUG Then
        ' Debug builds stop here if a row of another data type reaches the list.
        If TypeOf d Is cデータ_登録情報_総合事業単価 = False Then
            Stop
            Return Nothing
        End If
#End If
        Dim s適用開始年月 As String

        Dim k As cデータ_登録情報_総合事業単価 = CType(d, cデータ_登録情報_総合事業単価)
        s適用開始年月 = fc.d日付関係.和暦YM(k.適用開始年月, False)

        Return New cComboData(s適用開始年月, k.更新キー)
    End Function


    Private Sub Invoke新規作成時DataSet(
        ByVal NewDate As Date,
        ByVal NewK1Data As cデータ_計画書_計画書1,
        ByVal NewService As String,
        ByVal Newひな型 As cデータ_日常業務_日誌_基本
        )
        Dim k保険者 As cデータ_保険者

        Dim k保険者キー As String = mCashManager.Get保険者コード_From更新キー(mFirstCare_共通情報.Selected保険者Key)
        k保険者 = mCashManager.Get保険者情報(k保険者キー)

        ' Copies the selected insurer's number and name into mData.
        mData.保険者番号 = k保険者.保険者番号
        mData.保険者名 = k保険者.保険者名


    End Sub


    ''' -----------------------------------------------------------
    ''' <summary>
    '''     画面表示時の処理
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------
    Public Overrides Sub クライアントForm_Myプログラム開始()

        'データの無効化

        InvokeClearData()
        ' Data controls are enabled only when an insurer is selected, while the screen-switch
        ' buttons are re-enabled just after.
        InvokeEnabledControls(mData.ItemList, Not ("" = mFirstCare_共通情報.Selected保険者Key))

        For Each ctl As Control In m無視するコントロール
            ctl.Enabled = True
        Next


        InvokeMakeList()      'マスターリストBOXの作成

        Me.bcShow利用者パネル(mFirstCare_共通情報.Selected保険者Key)
        Me.初期処理前_コントロール全表示()
        With クライアントForm.cmb適用開始年月
            ' Reselects mSelDate from the descending list. Example: with three entries and
            ' mSelDate equal to the middle one, one entry is older, so mIdx = 3 - 1 - 1 = 1, the
            ' middle item; with the far-future default all three are older, mIdx = max(-1, 0) = 0,
            ' the newest.
            .Enabled = (.Items.Count > 0)
            If .Items.Count > 0 Then
                Dim mBeforeCnt As Integer = mViewList.Count(Function(a As cデータ_登録情報_総合事業単価) a.適用開始年月 < mSelDate)
                Dim mIdx As Integer = Math.Max(mViewList.Count() - mBeforeCnt - 1, 0)
                If mIdx < .Items.Count Then
                    .SelectedIndex = mIdx
                End If
            Else
                初期状態_コントロール全有効化(False, m無視するコントロール)
            End If
        End With
        IsUpdate = False
        Me.SetForm新規ボタン(Not ("" = mFirstCare_共通情報.Selected保険者Key))
        bcShow利用者パネル(mFirstCare_共通情報.Selected保険者Key)

        ' The start-month date field is editable only for an unsaved record (empty 更新キー) when an
        ' insurer is selected and the combo has items.
        Notifyカテゴリ別共通リスト_Refresh()

        クライアントForm.date適用開始年月.Enabled = (mData.更新キー = "" AndAlso mFirstCare_共通情報.Selected保険者Key <> "" AndAlso クライアントForm.cmb適用開始年月.Items.Count > 0)
        クライアントForm.pnl画面切替.Enabled = True


        ' On the insurer tab the per-service-type panel is hidden and disabled.
        If Run.MinorNo = en.タブシート_番号.各種登録情報_保険者 Then
            クライアントForm.pnlサービス種類別設定.Enabled = False
            クライアントForm.pnlサービス種類別設定.Visible = False
        End If


    End Sub

    Public Overrides ReadOnly Property Is新規作成時の複写あり As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function


    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function

    ''' <summary>
    ''' Returns False after showing a message at the first failed check; checks run in order:
    ''' duplicate (new only), start month, region, then tab-specific rules.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        Dim rs1 As cAdo
        ' A new record must not share insurer and 適用開始年月 with an existing row.
        If isNew Then
            With mData
                rs1 = fc.AdoObj_Seq
                rs1.GetRs(String.Format("select * From {0} {1} [保険者番号] = '{2}' And [適用開始年月] = '{3}' ",
                                        DB_TBL_NAME, AdoMakeSqlWhere(), Replace(.保険者番号, "'", "''"), .適用開始年月
                                        ))
                If Not rs1.EOF Then
                    MsgBox("保険者と適用開始年月が同じデータが既に登録されています。")
                    Return False
                End If
            End With
        End If


        If mData.適用開始年月 = Nothing Then
            MsgBox("適用開始年月が指定されていません。")
            Return False
        ElseIf mData.適用開始年月 <> fc.d日付関係.月初(mData.適用開始年月) Then
            MsgBox("適用開始年月が指定できるのは月初日のみです。")
            Return False
        End If

        If mData.地域区分 = "" Then
            MsgBox("地域区分が指定されていません。")
            Return False
        End If

        ' On the service tab all seven unit-price fields are required; Nothing and an empty string
        ' are both rejected.
        If Run.MinorNo = en.タブシート_番号.各種登録情報_総合事業サービス Then
            If mData.A2_訪問型サービス独自_単価 Is Nothing OrElse mData.A2_訪問型サービス独自_単価 = "" Then
                MsgBox("A2：訪問型サービス(独自)が指定されていません。")
                Return False
            End If
            If mData.A3_訪問型サービス独自定率_単価 Is Nothing OrElse mData.A3_訪問型サービス独自定率_単価 = "" Then
                MsgBox("A3：訪問型サービス(独自／定率)が指定されていません。")
                Return False
            End If
            If mData.A4_訪問型サービス独自定額_単価 Is Nothing OrElse mData.A4_訪問型サービス独自定額_単価 = "" Then
                MsgBox("A4：訪問型サービス(独自／定額)が指定されていません。")
                Return False
            End If
            If mData.A6_通所型サービス独自_単価 Is Nothing OrElse mData.A6_通所型サービス独自_単価 = "" Then
                MsgBox("A6：通所型サービス(独自)が指定されていません。")
                Return False
            End If
            If mData.A7_通所型サービス独自定率_単価 Is Nothing OrElse mData.A7_通所型サービス独自定率_単価 = "" Then
                MsgBox("A7：通所型サービス(独自／定率)が指定されていません。")
                Return False
            End If
            If mData.A8_通所型サービス独自定額_単価 Is Nothing OrElse mData.A8_通所型サービス独自定額_単価 = "" Then
                MsgBox("A8：通所型サービス(独自／定額)が指定されていません。")
                Return False
            End If
            If mData.AF_介護予防ケアマネジメント_単価 Is Nothing OrElse mData.AF_介護予防ケアマネジメント_単価 = "" Then
                MsgBox("AF：介護予防ケアマネジメントが指定されていません。")
                Return False
            End If
        ElseIf Run.MinorNo = en.タブシート_番号.各種登録情報_保険者 Then
            ' On the insurer tab, saving is refused if an earlier row for this insurer already has
            ' an A2, A6 or AF unit price, and the user is sent to the 総合事業サービス screen.
            With mData
                rs1 = fc.AdoObj_Seq
                rs1.GetRs(String.Format("select * From {0} {1} [保険者番号] = '{2}' And [適用開始年月] < '{3}' And ([A2_訪問型サービス独自_単価] IS NOT NULL Or [A6_通所型サービス独自_単価] IS NOT NULL Or [AF_介護予防ケアマネジメント_単価] IS NOT NULL) ",
                                        DB_TBL_NAME, AdoMakeSqlWhere(), Replace(.保険者番号, "'", "''"), .適用開始年月
                                        ))
                If Not rs1.EOF Then
                    MsgBox("過去に総合事業独自サービスの単価が設定されています。" & vbCrLf & _
                            "「総合事業サービス」画面より単価を設定してください。")
                    Return False
                End If

            End With
        End If

        Return True
    End Function

    '
    ' 最小化関連
    '
    Private Sub クライアントForm_最小化(sender As Object, e As EventArgs)
        If クライアントForm Is Nothing Then
            'なにもしない
        Else
            If クライアントForm.Visible Then
                カテゴリ別共通リスト_通常表示()
            Else
                カテゴリ別共通リスト_非表示()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both screen-switch buttons get a Clicking handler that may cancel the switch, and a Click
    ''' handler that dispatches the page.
    ''' </summary>
    Private Sub AddHandler_Sub()

        With クライアントForm
            AddHandler .VisibleChanged, AddressOf クライアントForm_最小化
            AddHandler クライアントForm.btnサービスコード画面へ._MyClicking, AddressOf btn画面切替_MyClicking
            AddHandler クライアントForm.btnサービスコード画面へ._MyClick, AddressOf クライアントForm_btnサービスコード画面へ_Click
            AddHandler クライアントForm.btn市町村独自加算設定へ._MyClicking, AddressOf btn画面切替_MyClicking
            AddHandler クライアントForm.btn市町村独自加算設定へ._MyClick, AddressOf クライアントForm_btn市町村独自加算設定へ_Click

            AddHandler クライアントForm.cmb適用開始年月.SelectedIndexChanged, AddressOf クライアントForm_DataListSelected
            AddHandler クライアントForm.cmb地域区分.SelectedIndexChanged, AddressOf クライアントForm_Combo地域区分Selected
        End With

    End Sub

    ''' <summary>
    ''' The flag on Run.クライアントClass is set only for the duration of the Clicking call, which decides
    ''' isCancel, and is reset afterwards.
    ''' </summary>
    Private Sub btn画面切替_MyClicking(sender As MyButton, ByRef isCancel As Boolean)
        Run.クライアントClass.Is他の画面へ移ろうとしているとき = True

        Run.クライアントClass.カテゴリ別共通リスト_Clicking(isCancel)

        Run.クライアントClass.Is他の画面へ移ろうとしているとき = False
    End Sub

    ''' <summary>
    ''' Dispatches to sub-page 0 of the current tab, insurer or service, depending on Run.MinorNo.
    ''' </summary>
    Private Sub クライアントForm_btnサービスコード画面へ_Click(sender As Object, e As EventArgs)
        If Run.MinorNo = en.タブシート_番号.各種登録情報_保険者 Then
            Run.DispatchPage(en.タブボタン_番号.各種登録情報, en.タブシート_番号.各種登録情報_保険者, 0)
        Else
            Run.DispatchPage(en.タブボタン_番号.各種登録情報, en.タブシート_番号.各種登録情報_総合事業サービス, 0)
        End If
    End Sub

    ''' <summary>
    ''' Only the insurer tab has a target; on other tabs the click does nothing (the button is also
    ''' hidden there).
    ''' </summary>
    Private Sub クライアントForm_btn市町村独自加算設定へ_Click(sender As Object, e As EventArgs)
        If Run.MinorNo = en.タブシート_番号.各種登録情報_保険者 Then
            Run.DispatchPage(en.タブボタン_番号.各種登録情報, en.タブシート_番号.各種登録情報_保険者, 2)
        End If
    End Sub


    Public Overrides Function InvokeClearData() As Boolean
        MyBase.InvokeClearData()

    End Function

    Public Overrides Sub InvokeData2Screen()
        MyBase.InvokeData2Screen()

    End Sub

    ''' <summary>
    ''' Shows the number and name of the insurer resolved from the given 更新キー through the cache
    ''' manager.
    ''' </summary>
    Public Overrides Sub bcShow利用者パネル(更新キー As String)

        Dim k保険者 As cデータ_保険者

        'キー取得
        Dim k保険者キー As String = mCashManager.Get保険者コード_From更新キー(更新キー)
        k保険者 = mCashManager.Get保険者情報(k保険者キー)

        With クライアントForm
            .lbl保険者番号.Text = k保険者.保険者番号
            .lbl名称.Text = k保険者.保険者名
        End With

    End Sub

    Public Overrides Sub Click_保存ボタン(sender As Object, e As EventArgs)
        MyBase.Click_保存ボタン(sender, e)
    End Sub

    ''' <summary>
    ''' After the base new-record handling, clears the start-month selection and locks the combo so
    ''' the user cannot switch rows while entering a new record.
    ''' </summary>
    Public Overrides Sub Click_新規ボタン(sender As Object, e As EventArgs)

        MyBase.Click_新規ボタン(sender, e)

        With クライアントForm
            .cmb適用開始年月.SelectedIndex = -1
            .cmb適用開始年月.Enabled = False        '適用開始年月の変更不可

            .cmb地域区分.SelectedIndex = 0
            ' On the service tab every unit-price group starts on the 地域区分単価 option.
            If Run.MinorNo = en.タブシート_番号.各種登録情報_総合事業サービス Then
                .radioA2_地域区分単価.Checked = True
                .radioA3_地域区分単価.Checked = True
                .radioA4_地域区分単価.Checked = True
                .radioA6_地域区分単価.Checked = True
                .radioA7_地域区分単価.Checked = True
                .radioA8_地域区分単価.Checked = True
                .radioAF_地域区分単価.Checked = True
            End If
        End With

    End Sub

    ''' <summary>
    ''' Records the saved month so the rebuilt screen reselects it, except during a screen switch,
    ''' when no rebuild happens.
    ''' </summary>
    Public Overrides Sub bc保存成功()
        With mData
            If Not mIs画面切替え直前 Then
                Me.mSelDate = mData.適用開始年月
                クライアントForm_Myプログラム開始()
            End If
        End With
    End Sub


    ''' <summary>
    ''' After the base copy, the insurer number and name are always overwritten from the currently
    ''' selected insurer, not taken from the screen.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        Dim k保険者 As cデータ_保険者
        If Not MyBase.InvokeScreen2Data() Then Return False

        'キー取得
        Dim k保険者キー As String = mCashManager.Get保険者コード_From更新キー(mFirstCare_共通情報.Selected保険者Key)
        k保険者 = mCashManager.Get保険者情報(k保険者キー)

        mData.保険者番号 = k保険者.保険者番号
        mData.保険者名 = k保険者.保険者名

        Return True
    End Function

    Public Overrides Function InvokeSaveData(isNew As Boolean) As Boolean
        Dim r As Boolean = MyBase.InvokeSaveData(isNew)
        If r Then
            ' Cache is reloaded only after a successful save so later lookups see the new row.
            mCashManager.ReloadCashData()
        End If
        Return r
    End Function

    ''' <summary>
    ''' Deletion proceeds only if checkスケジュール_削除前 passes; afterwards the cache is refreshed and the
    ''' screen is rebuilt.
    ''' </summary>
    Public Overrides Sub Click_削除ボタン(sender As Object, e As EventArgs)

        Dim d As Date
        Dim b As Boolean
        b = checkスケジュール_削除前()
        If Not b Then Return


        MyBase.Click_削除ボタン(sender, e)
        mCashManager.Load総合事業単価(d)

        クライアントForm_Myプログラム開始()


    End Sub

    ''' <summary>
    ''' Decides whether the selected row can be deleted. If an earlier row exists for the same
    ''' insurer, deletion is allowed at once. Otherwise the period from this row's start up to the
    ''' next later row's start (or open-ended) is checked for plans, actual records and 住所地特例
    ''' entries.
    ''' </summary>
    Private Function checkスケジュール_削除前() As Boolean

        Dim rs As cAdo
        rs = fc.AdoObj_Seq

        Dim mCurrentList = From a In cデータ_登録情報_総合事業単価.総合事業単価Listキャッシュ Where a.適用開始年月 < mData.適用開始年月 AndAlso a.保険者番号 = mData.保険者番号
        ' Sorted ascending, so element 0 is the nearest later row, whose start month ends the
        ' checked period.
        Dim mBeforeList = From a In cデータ_登録情報_総合事業単価.総合事業単価Listキャッシュ Where a.適用開始年月 > mData.適用開始年月 AndAlso a.保険者番号 = mData.保険者番号 Order By a.適用開始年月


        If Not mCurrentList Is Nothing AndAlso mCurrentList.Count > 0 Then
            Return True
        End If

        Dim r As Boolean = False

        '予定の最終日を確認
        ''実績の最終日を確認
        Dim WhereStr As String = String.Format("SubString([対象_サービス種類], 1, 1) = 'A' AND " + _
                                                "SubString([対象_サービス種類], 1, 2) <> 'A1'  AND SubString([対象_サービス種類], 1, 2) <> 'A5' AND " + _
                                                "[対象_総合事業_保険者番号] = '{0}'  AND [サービス開始日時] >= '{1}' ", Replace(mData.保険者番号, "'", "''"), mData.適用開始年月)


        If Not mBeforeList Is Nothing AndAlso mBeforeList.Count > 0 Then
            WhereStr += String.Format(" AND [サービス開始日時] < '{0}' ", mBeforeList(0).適用開始年月)
        End If
        ' The plan table is checked first; the actual-records table is queried only if no plan
        ' matched, and r becomes True only when both are empty.
        rs.GetRs_SelectAll("T_予定管理_居宅月間", WhereStr)
        If rs.EOF Then
            rs.GetRs_SelectAll("T_実績管理_居宅_月間", WhereStr)
            If rs.EOF Then
                r = True
            Else
                '実績がある
            End If
        Else
            '予定がある
        End If
        If Not r Then
            MsgBox("適用期間に予定または実績が存在するため、削除できません。")
            Return False
        End If


        '住所地特例
        WhereStr = String.Format("[施設所在保険者番号] = '{0}' AND '{1}' <= [適用期間_終了]", Replace(mData.保険者番号, "'", "''"), mData.適用開始年月)
        If Not mBeforeList Is Nothing AndAlso mBeforeList.Count > 0 Then
            WhereStr += String.Format(" AND [適用期間_開始] < '{0}' ", mBeforeList(0).適用開始年月)
        End If
        Dim mFFilterList As List(Of cデータ_利用者_住所地特例) = cデータ_基本.MakeリストOf基本データ(Of cデータ_利用者_住所地特例)("M_利用者情報_住所地特例",
                    WhereStr, "")
        If Not mFFilterList Is Nothing AndAlso mFFilterList.Count > 0 Then
            MsgBox("適用期間に住所地特例が設定されているため、削除できません。")
            Return False
        End If

        Return True
    End Function

    Public Overrides Function InvokeDeleteData() As Boolean
        Dim r As Boolean
        r = True
        ' The cache is reloaded only when the base delete succeeds, and that result is returned.
        Dim r2 As Boolean = MyBase.InvokeDeleteData()
        If r2 Then
            mCashManager.ReloadCashData()
        End If
        Return r2
    End Function

    '
    ' カテゴリ別リスト関連
    '
    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
        MyBase.bcカテゴリ別共通リスト_Refresh()
        Notifyカテゴリ別共通リスト_Refresh()
    End Sub

    ''' <summary>
    ''' Raises mIs画面切替え直前 around the base call so a save completed during it does not rebuild this
    ''' screen through bc保存成功.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)

        mIs画面切替え直前 = True

        MyBase.カテゴリ別共通リスト_Clicking(isCancel)

        mIs画面切替え直前 = False
    End Sub

    ''' -----------------------------------------------------------
    ''' <summary>
    '''     　カテゴリ別共通リスト クリック
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------
    Public Overrides Sub カテゴリ別共通リスト_Click(更新キー As String)
        ' An empty key is ignored; otherwise it becomes the selected insurer and the screen is
        ' rebuilt for it.
        If 更新キー = "" Then
            Exit Sub
        End If

        mFirstCare_共通情報.Selected保険者Key = 更新キー

        クライアントForm_Myプログラム開始()

    End Sub

    ''' <summary>
    ''' The shared category list for this screen shows the insurer list.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.保険者情報リスト
    End Function


    '
    ' データ表示順関連
    '
    ''' -----------------------------------------------------------
    ''' <summary>
    '''     マスターリストBOXをセットする
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------
    Public Overridable Sub List2MySelectList()
        Dim d As cデータ_基本
        With クライアントForm.cmb適用開始年月
            .Text = ""
            .Items.Clear()

            For Each d In mViewList
                If InvokeMakeListData(d).内部キー = "" Then
                    Continue For
                End If

                .Items.Add(InvokeMakeListData(d))
            Next

            If .Items.Count > 0 Then
                .SelectedIndex = 0      '初期選択
            End If
        End With
    End Sub

    ''' <summary>
    ''' Last accepted combo item, restored when a change of selection is cancelled.
    ''' </summary>
    Private mOldObj As cComboData
    ''' <summary>
    ''' Suppresses this handler while the selection is being restored in code, so restoring does not
    ''' run the cancel check again.
    ''' </summary>
    Private mIsIgnoreEvent As Boolean
    Private Sub クライアントForm_DataListSelected(ByVal sender As Object, ByVal e As System.EventArgs)
        With クライアントForm
            If mIsIgnoreEvent Then Exit Sub

            Dim b As Boolean = False
            カテゴリ別共通リスト_Clicking(b)
            If b Then
                If mOldObj Is Nothing = False Then
                    mIsIgnoreEvent = True
                    .cmb適用開始年月.SelectedItem = mOldObj
                    mIsIgnoreEvent = False
                    Exit Sub
                End If
            Else
                'ok
            End If
            mOldObj = CType(.cmb適用開始年月.SelectedItem, cComboData)

            Dim d As cComboData = CType(.cmb適用開始年月.SelectedItem, cComboData)

            If d Is Nothing = False Then
                ' Loads the chosen row by its 更新キー, shows it, and re-enables the controls.
                mData.LoadData("", String.Format(mFindKey, d.内部キー))

                'mDataからのセット
                InvokeData2Screen()

                初期状態_コントロール全有効化(True, m無視するコントロール)

            End If

            .date適用開始年月.Enabled = (mData.更新キー = "" AndAlso mFirstCare_共通情報.Selected保険者Key <> "" AndAlso クライアントForm.cmb適用開始年月.Items.Count > 0)

        End With
    End Sub


    ''' <summary>
    ''' Each change of region re-enables the _10 options, then updates the 地域区分単価 labels: A2, A3, A4
    ''' and AF show the first value and A6, A7, A8 the second.
    ''' </summary>
    Private Sub クライアントForm_Combo地域区分Selected(ByVal sender As Object, ByVal e As System.EventArgs)
        With クライアントForm
            Dim a地域区分単価 As Object
            Dim d地域区分 As cComboData
            Dim s課題_１級 As String
            Dim s課題_その他 As String

            .radioA2_10.Enabled = True
            .radioA3_10.Enabled = True
            .radioA4_10.Enabled = True
            .radioA6_10.Enabled = True
            .radioA7_10.Enabled = True
            .radioA8_10.Enabled = True
            .radioAF_10.Enabled = True

            a地域区分単価 = .cmb地域区分.SelectedItem

            If a地域区分単価 IsNot Nothing Then
                d地域区分 = CType(a地域区分単価, cComboData)

                s課題_１級 = ""
                s課題_その他 = ""


                'A2_地域区分_訪問事業時間
                'A3_地域区分_訪問事業／定率時間
                'A4_地域区分_訪問事業／定額単価
                'A6_地域区分_通所事業時間
                'A7_地域区分_通所事業／定率時間
                'A8_地域区分_通所事業／定額単価

                Select Case fc.ToInt(d地域区分.内部キー)
                    ' The case values are the region items' internal keys, mapped to grades as the
                    ' inline labels show, so the case order does not follow the grade order.
                    Case 1      '１級地
                        s課題_１級 = "11.40"
                        s課題_その他 = "10.90"
                    Case 6      '２級地
                        s課題_１級 = "11.12"
                        s課題_その他 = "10.72"
                    Case 7      '３級地
                        s課題_１級 = "11.05"
                        s課題_その他 = "10.68"
                    Case 2      '４級地
                        s課題_１級 = "10.84"
                        s課題_その他 = "10.54"
                    Case 3      '５級地
                        s課題_１級 = "10.70"
                        s課題_その他 = "10.45"
                    Case 4      '６級地
                        s課題_１級 = "10.42"
                        s課題_その他 = "10.27"
                    Case 9      '７級地
                        s課題_１級 = "10.21"
                        s課題_その他 = "10.14"
                    ' For その他 both values are 10.00, so any group on the _10 option is moved to
                    ' 地域区分単価 and the _10 options are disabled until another region is chosen.
                    Case 5      'その他
                        s課題_１級 = "10.00"
                        s課題_その他 = "10.00"
                        If .radioA2_10.Checked Then .radioA2_地域区分単価.Checked = True
                        If .radioA3_10.Checked Then .radioA3_地域区分単価.Checked = True
                        If .radioA4_10.Checked Then .radioA4_地域区分単価.Checked = True
                        If .radioA6_10.Checked Then .radioA6_地域区分単価.Checked = True
                        If .radioA7_10.Checked Then .radioA7_地域区分単価.Checked = True
                        If .radioA8_10.Checked Then .radioA8_地域区分単価.Checked = True
                        If .radioAF_10.Checked Then .radioAF_地域区分単価.Checked = True
                        .radioA2_10.Enabled = False
                        .radioA3_10.Enabled = False
                        .radioA4_10.Enabled = False
                        .radioA6_10.Enabled = False
                        .radioA7_10.Enabled = False
                        .radioA8_10.Enabled = False
                        .radioAF_10.Enabled = False
                End Select
                ' A key with no matching case leaves both strings empty and resets every label to
                ' its plain text.
                If s課題_１級 <> "" Then
                    .radioA2_地域区分単価.Text = "地域区分の単価 (" & s課題_１級 & ")"
                    .radioA3_地域区分単価.Text = "地域区分の単価 (" & s課題_１級 & ")"
                    .radioA4_地域区分単価.Text = "地域区分の単価 (" & s課題_１級 & ")"
                    .radioA6_地域区分単価.Text = "地域区分の単価 (" & s課題_その他 & ")"
                    .radioA7_地域区分単価.Text = "地域区分の単価 (" & s課題_その他 & ")"
                    .radioA8_地域区分単価.Text = "地域区分の単価 (" & s課題_その他 & ")"
                    .radioAF_地域区分単価.Text = "地域区分の単価 (" & s課題_１級 & ")"
                Else
                    .radioA2_地域区分単価.Text = "地域区分の単価"
                    .radioA3_地域区分単価.Text = "地域区分の単価"
                    .radioA4_地域区分単価.Text = "地域区分の単価"
                    .radioA6_地域区分単価.Text = "地域区分の単価"
                    .radioA7_地域区分単価.Text = "地域区分の単価"
                    .radioA8_地域区分単価.Text = "地域区分の単価"
                    .radioAF_地域区分単価.Text = "地域区分の単価"
                End If
            Else

            End If
        End With
    End Sub

End Class
