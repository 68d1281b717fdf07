' Builds, filters, draws and prints a monthly schedule list for service-provision mode, with rows
' per user, or per user, service type and provider, on top of the shared list base class. The
' constructor builds the form through the クライアントForm property, which also captures its controls,
' then hooks the list checkbox and the "提供票未受取のみ" checkbox and calls Make初期データリスト. That method
' reads the month's plan rows joined to the unit table, adds a placeholder row for every cached
' 他事業所 user still missing, then groups, sorts and publishes the list as 一覧データリスト. Is条件_一致 adds
' service-type and receipt filters to the base filter, and Display1行分 draws each row.
' Renew表示用リストBy条件一致 renumbers rows and refreshes the unit totals. Ticking a row writes プラン受取 back
' under a DB lock, and the print button pages 表示データリスト into print cells for a landscape preview.
Option Strict Off
Option Explicit On

Imports FCLib

''' <summary>
''' Fields below hold controls taken from the form the first time クライアントForm is read, plus running
''' totals shared by the screen labels and the printed footer.
''' </summary>
Public Class c予定管理_提供モード_利用者_事業者別_一覧
    Inherits c一覧表示_基本クラス

    ''' <summary>
    ''' Set from Run.PageNo in the constructor; when it equals 利用者別一覧 rows carry only the kana
    ''' reading, otherwise they also carry a service type and provider key that create一覧表示_データリスト
    ''' matches on.
    ''' </summary>
    Public 予定一覧画面ID As My予定管理_提供モード_一覧PageButton.enum予定管理_一覧画面
    ''' <summary>
    ''' Built on the first read of クライアントForm and cleared by クライアントForm_Nothing, after which the
    ''' next read builds a fresh form and re-captures every control field.
    ''' </summary>
    Private mクライアントForm As f予定管理_提供モード_利用者_事業者別_一覧 = Nothing
    ''' <summary>
    ''' These three buttons are passed as the exclusion list to the base 初期状態_コントロール全有効化.
    ''' </summary>
    Private m利用者別一覧 As MyButton = Nothing
    Private m利用者_事業者別一覧 As MyButton = Nothing
    Private m事業者_利用者別一覧 As MyButton = Nothing
    Private mBtn利用提供票確定_印刷 As System.Windows.Forms.Button = Nothing
    ''' <summary>
    ''' Points at the same control as m画面_SelectList; its _CheckBox_X is set to 618 when the form is
    ''' built and reused as the x position of the drawn check mark.
    ''' </summary>
    Private mLst利用者一覧 As My一覧SelectList = Nothing
    Private mSave内部キー As String = ""
    ''' <summary>
    ''' The unit totals are reset by clearTotal and re-summed from 表示データリスト both on each renew and
    ''' before printing; the last printed page shows them in the footer.
    ''' </summary>
    Private mTotal利用単位数 As Integer
    Private mTotal給付単位数 As Integer
    Private mTotal自費単位数 As Integer
    Private mTotal保険負担額 As Integer
    Private mTotal公費負担額 As Integer
    Private mTotal利用者負担額 As Integer
    ''' <summary>
    ''' Assigned only while building the form; Renew表示用リストBy条件一致 checks only the first label for
    ''' Nothing before writing all three.
    ''' </summary>
    Private mLblTotal利用単位数 As System.Windows.Forms.Label
    Private mLblTotal給付単位数 As System.Windows.Forms.Label
    Private mLblTotal自費単位数 As System.Windows.Forms.Label
    Private mLblTotal保険負担額 As System.Windows.Forms.Label
    Private mLblTotal公費負担額 As System.Windows.Forms.Label
    Private mLblTotal利用者負担額 As System.Windows.Forms.Label
    ''' <summary>
    ''' Mirrors the "提供票未受取のみ" checkbox; while True, Is条件_一致 rejects rows whose receipt flag is
    ''' already set.
    ''' </summary>
    Private mIsオプション_提供票未受取 As Boolean
    Private RiyosyaList() As cCashRiyosya

    ''' <summary>
    ''' The m画面_ fields back the base class's required control properties and are filled in one pass
    ''' when the form is created.
    ''' </summary>
    Private m画面_SelectList As My一覧SelectList
    Private m画面_担当者combo As System.Windows.Forms.ComboBox
    Private m画面_基準年月combo As System.Windows.Forms.ComboBox
    Private m画面_事業所情報combo As System.Windows.Forms.ComboBox
    Private m画面_よみSelect As MySelectYomi
    Private m画面_無効Check As System.Windows.Forms.CheckBox
    Private m画面_居宅ボタン As MyButton
    Private m画面_予防ボタン As MyButton
    Private m画面_lbl表示件数 As System.Windows.Forms.Label
    ''' <summary>
    ''' Bound to the form's cmb担当者 control, which therefore holds the support-provider entries built
    ''' by makeCombo支援事業所.
    ''' </summary>
    Private m画面_支援事業者combo As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Base month for which SetData1行分 last rebuilt the auxiliary dictionary; a change in
    ''' Option基準年月 triggers the rebuild and a month reselect.
    ''' </summary>
    Private mOld_Option基準年月 As DateTime = Nothing

    'フォーム及び利用者一覧にセットされる項目
    Public ReadOnly Property クライアントForm() As f予定管理_提供モード_利用者_事業者別_一覧
        Get
            '　予定一覧新規作成時に使用
            If (mクライアントForm Is Nothing) Then
                画面_基準年月 = fc.d日付関係.西暦YM_Int2Date月初(mFirstCare_共通情報.Selected基準年月)
                ' The base month is set from the shared selected year-month, converted to the
                ' first of that month, before the form exists, so the new form starts on that
                ' month.
                mクライアントForm = New f予定管理_提供モード_利用者_事業者別_一覧
                With mクライアントForm
                    .btn印刷.Visible = True
                    ' Handlers are attached only here, once per form instance, so rereading the
                    ' property never adds duplicate print handlers.
                    AddHandler .btn印刷.Click, AddressOf クライアントForm_btn印刷Click
                    m画面_SelectList = .My一覧SelectList1
                    m画面_支援事業者combo = .cmb担当者
                    m画面_基準年月combo = .cmb対象年月
                    ' This screen has no business-office combo; 画面_事業所情報combo returns Nothing for
                    ' every caller.
                    m画面_事業所情報combo = Nothing
                    m画面_よみSelect = .MySelectYomi1
                    m画面_居宅ボタン = .MyBtn居宅
                    m画面_予防ボタン = .MyBtn予防
                    m画面_lbl表示件数 = .lbl表示件数
                    m画面_無効Check = .chk無効
                    mLst利用者一覧 = .My一覧SelectList1
                    ' The same x value is read back when a row is drawn, so the check mark text
                    ' lines up with the list's checkbox column.
                    mLst利用者一覧._CheckBox_X = 618
                    .lbl合計.Visible = True
                    mLblTotal利用単位数 = .lblTotal利用単位数
                    mLblTotal利用単位数.Visible = True
                    mLblTotal給付単位数 = .lblTotal給付単位数
                    mLblTotal給付単位数.Visible = True
                    mLblTotal自費単位数 = .lblTotal自費単位数
                    mLblTotal自費単位数.Visible = True
                    ' In the authenticated small multi-function edition the service-type area is
                    ' hidden; the printed header likewise drops the service-type label for that
                    ' edition.
                    If (fc.Is小規模多機能版_認証済み) Then
                        .zBaseサービス種類.Visible = False
                    End If
                End With
            End If
            Return mクライアントForm
        End Get
    End Property
    ''' <summary>
    ''' New entries created from this list never copy an existing entry.
    ''' </summary>
    Public Overrides ReadOnly Property Is新規作成時の複写あり As Boolean
        Get
            Return False
        End Get
    End Property

    '===========================================================
    '===========================================================
    Public Overrides Sub 初期状態_コントロール全有効化(ByVal isEnable As Boolean, Optional ByVal i無視するコントロールリスト() As Windows.Forms.Control = Nothing)
        ' The three page-switch buttons are always excluded from enabling or disabling; the
        ' caller's own exclusion list is replaced by this one, not merged.
        MyBase.初期状態_コントロール全有効化(isEnable, New Control() {m利用者別一覧, m利用者_事業者別一覧, m事業者_利用者別一覧})
    End Sub

    ''' <summary>
    ''' Dropping the reference makes the next クライアントForm read build and wire a new form.
    ''' </summary>
    Public Overrides Sub クライアントForm_Nothing()
        mクライアントForm = Nothing
    End Sub

    ''' <summary>
    ''' Goes through the property, so asking for the form also creates it on first use.
    ''' </summary>
    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm

    End Function

    '一覧画面上にある必須コントロール
    Public Overrides ReadOnly Property 画面_SelectList() As My一覧SelectList
        Get
            Return m画面_SelectList
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_担当者combo() As System.Windows.Forms.ComboBox
        Get
            Return m画面_担当者combo
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_基準年月combo() As System.Windows.Forms.ComboBox
        Get
            Return m画面_基準年月combo
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_事業所情報combo() As System.Windows.Forms.ComboBox
        Get
            Return m画面_事業所情報combo
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_よみSelect() As MySelectYomi
        Get
            Return m画面_よみSelect
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_無効Check() As System.Windows.Forms.CheckBox
        Get
            Return m画面_無効Check
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_居宅ボタン() As MyButton
        Get
            Return m画面_居宅ボタン
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_予防ボタン() As MyButton
        Get
            Return m画面_予防ボタン
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl表示件数() As System.Windows.Forms.Label
        Get
            Return m画面_lbl表示件数
        End Get
    End Property
    ''' <summary>
    ''' Read straight from the form each time instead of from a cached field, which also forces the
    ''' form to be built.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_Myサービス種類Button() As Myサービス種類ボタン
        Get
            Return クライアントForm.Myサービス種類ボタン1
        End Get
    End Property
    ''' <summary>
    ''' Returns the form's cmb担当者 control, the one filled with support providers.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_支援事業者combo() As System.Windows.Forms.ComboBox
        Get
            Return m画面_支援事業者combo
        End Get
    End Property


    '予定一覧で使用する追加コントロール
    Public Overrides ReadOnly Property 画面_作成状態combo() As System.Windows.Forms.ComboBox
        Get
            ' Read through クライアントForm, so the form is created if it does not exist yet.
            Return (クライアントForm.cmb作成状態)
        End Get
    End Property
    '当月分なし表示

    Public Overrides ReadOnly Property 画面_当月分なし表示Check() As System.Windows.Forms.CheckBox
        Get
            ' Same lazy creation as above; the checkbox state is what the printed header reports
            ' as "（当月分なし）".
            Return (クライアントForm.chk当月分なし)
        End Get
    End Property
    '===========================================================

    '===========================================================
    '===========================================================


    Public Sub New()

        ' In service-provision mode only page 0 or 1 is allowed; for example a stored PageNo of 2
        ' is reset to 0 before it becomes 予定一覧画面ID.
        If (fc.Isサービス提供モード AndAlso 1 < Run.PageNo) Then
            Run.PageNo = 0
        End If
        Me.予定一覧画面ID = Run.PageNo
        ' This read builds the form and fills mLst利用者一覧, which must happen before the handler
        ' below is attached to it.
        Run.クライアントForm = Me.クライアントForm
        Run.クライアントFormLoadCompeted = True
        クライアントForm.Cursor = Cursors.WaitCursor

        ' Any failure while wiring or loading shows the message and stack trace and breaks into
        ' the debugger in debug builds; the cursor is reset afterwards either way.
        Try
            AddHandler mLst利用者一覧._MyCheckBoxClick, AddressOf クライアントForm_一覧リストCheckBoxClick

            AddHandler クライアントForm.chk提供票未受取のみ.CheckedChanged, AddressOf クライアントForm_chk提供票未受取Click

            'データリストの取得
            Make初期データリスト(mCashManager.mRiyosya)
            画面_支援事業者combo.DropDownWidth = 530


        Catch ex As Exception
            MsgBox("予定管理 一覧 でエラー - " & ex.Message & vbCr & ex.StackTrace)
            If (FCLib.fc._IsDebug()) Then
                System.Diagnostics.Debugger.Break()
            End If

        End Try
        Me.クライアントForm.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Reloads everything from the database and the cache; the argument is passed as Nothing.
    ''' </summary>
    Public Overrides Sub 一覧表示データ_読み直し()
        'データリストの取得
        Me.Make初期データリスト(Nothing)
    End Sub

    '===========================================================
    '===========================================================
    '1行追加分のデータを作る
    'データリスト作成時に呼び出される下請けプロシージャ

    Private m一覧表示_データリスト As List(Of c一覧表示_データクラス)
    ''' <summary>
    ''' Keyed by string and replaced by an empty dictionary whenever make一覧_補助情報リスト runs.
    ''' </summary>
    Private m一覧_補助情報リスト As Dictionary(Of String, c一覧_補助情報)

    '-------------------------------
    Private Class c一覧_補助情報
        ''' <summary>
        ''' Per-row unit and amount figures; addTotal adds one instance's six figures into the class
        ''' totals.
        ''' </summary>
        Public Is前月分の実績データあり As Boolean

        Public 利用単位数 As Integer
        Public 給付単位数 As Integer
        Public 自費単位数 As Integer
        Public 保険分負担額 As Integer
        Public 公費分負担額 As Integer
        Public 利用者負担額 As Integer
        Public XXメイン_担当者ID As String
        Public Is医療データあり As Boolean
    End Class


    '-------------------------------
    Private Function create一覧表示_データリスト(ByVal iFK_利用者 As String,
                                                ByVal iFK_事業者 As String,
                                                ByVal iサービス種類 As String _
                                                ) As c一覧表示_データクラス

        ' Returns the first row whose user key matches and whose provider key and first two
        ' characters of service type also match, an empty argument counting as a match for that
        ' part. For example ("U1", "", "") returns any row of U1, and a service code "1301"
        ' matches a row showing "13". If nothing matches, a new empty row is returned that is not
        ' yet in the list; callers detect it by its empty keys.
        Dim dData As c一覧表示_データクラス
        For Each dData In m一覧表示_データリスト
            If (dData.内部キー_FK_利用者 = iFK_利用者) Then
                'いずれのキーが空文字列なら、Matchとする。
                If ("" = iFK_事業者 OrElse iFK_事業者 = dData.内部キー_FK_事業者) Then
                    If ("" = iサービス種類 OrElse Mid(dData.表示用_サービス種類, 1, 2) = (Mid(iサービス種類, 1, 2))) Then
                        Return dData
                    End If
                End If
            End If
        Next

        Return New c一覧表示_データクラス()
    End Function


    '-------------------------------------------------------------------------------

    '---------------------------------------------
    Private Sub makeCombo支援事業所()
        ' Rebuilds the support-provider combo from the non-empty 表示用_FK_支援事業所 keys of 一覧データリスト,
        ' keeping the previous choice when its key is still present.
        With Me.画面_支援事業者combo
            Dim iSelectedComboData As New cComboData("", "")
            Dim oCombo As cComboData
            Dim a支援事業者key As New cSqlString
            For Each d As c一覧表示_データクラス In 一覧データリスト
                If d Is Nothing OrElse d.表示用_FK_支援事業所 = "" Then
                Else
                    a支援事業者key.Add(d.表示用_FK_支援事業所, True, "", ",", "")
                End If
            Next


            With .Items
                Dim oldKey As String = ""
                ' The old key must be read before Clear, because clearing the items also drops the
                ' current selection.
                If Not Me.画面_支援事業者combo.SelectedItem Is Nothing Then
                    oldKey = DirectCast(Me.画面_支援事業者combo.SelectedItem, cComboData).内部キー
                End If
                .Clear()
                ' The first entry has an empty key and means "all"; s_Make一覧データリスト skips provider
                ' filtering when this entry is selected.
                .Add(New cComboData("(全支援事業者)", ""))

                For Each keisosyoKey As String In a支援事業者key.List
                    ' The display name is tried in the order 43, 46, then AF, falling through
                    ' whenever the previous lookup gives an empty name.
                    Dim sJyo As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(keisosyoKey)
                    Dim mei As String = sJyo.GetKobetuMeisyo(43)
                    If ("" = mei) Then
                        mei = sJyo.GetKobetuMeisyo(46)
                    End If
                    If ("" = mei) Then
                        mei = sJyo.GetKobetuMeisyo("AF")
                    End If
                    oCombo = New cComboData(mei, keisosyoKey)
                    .Add(oCombo)

                    If (oCombo.内部キー = oldKey) Then
                        iSelectedComboData = oCombo
                    End If
                Next

            End With
            ' An empty key means either the old choice vanished or it was the "all" entry; both
            ' select index 0.
            If ("" = iSelectedComboData.内部キー) Then
                Me.画面_支援事業者combo.SelectedIndex = 0
            Else
                .SelectedItem = iSelectedComboData
            End If
        End With
    End Sub
    '-------------------------------------------------------------------------------

    '初期データリスト処理追加
    Public Overrides Sub Make初期データリスト(ByVal LoadList() As Object)

        ' The argument is handed on unchanged; the rows themselves come from the database and
        ' mCashManager.mRiyosya.
        s_Make一覧データリスト(LoadList)
    End Sub

    Private Sub s_Make一覧データリスト(ByVal LoadList() As Object)


        ' A new list is built on every call, so rows never carry over from a previous month or
        ' reload.
        Me.m一覧表示_データリスト = New List(Of c一覧表示_データクラス)

        Dim iチェック時_保険情報 As cCashHokensyo

        Dim a As FCLib.cAdo
        Dim dsql As String

        '-------------------------------------
        '利用者情報は、データが欠けていてはいけない

        Dim i行Index As Integer = -1


        a = fc.AdoObj_Seq
        ' Columns of both tables are selected, and K's 更新キー is aliased so the checkbox handler can
        ' later locate the exact unit-table row to update.
        Dim fSql As String = "Select M.*, K.*, K.[更新キー] As [計画単位数TBL_更新キー], M.[FK_利用者] As [利用者], M.[レコード更新情報] As [最新更新日時] "
        Dim fromSql As String = ""
        ' {0} is the monthly table M, {3} the unit table K joined on month, user and main key
        ' while skipping deleted K rows, {1} the result of AdoMakeSqlWhere for alias M placed
        ' directly before the status test, and {2} the base month; '試算' plans are excluded and
        ' rows come ordered by user.
        dsql = fSql & fromSql & " From {0} M" &
                         " Left Outer Join {3} K" &
                         " On K.[レコード削除情報] Is Null And K.[年月] = [ケアプラン_対象年月]" &
                         " And K.[FK_利用者] = M.[FK_利用者]" &
                         " And M.[PK_プラン_メイン] = K.[FK_メイン]" &
                         " {1} M.[ケアプラン_状態] <> '試算' And [ケアプラン_対象年月] = '{2}' Order By M.[FK_利用者]"
        dsql = String.Format(dsql, _
                             "T_予定管理_月単位情報", mAdo.AdoMakeSqlWhere("M", False),
                             fc.d日付関係.西暦YM_Int(Option基準年月), "T_予定管理_単位数管理")
        With a

            .GetRs(dsql)
            Do While .EOF = False
                ' Each row's user is resolved from the cache, and that user's insurance data for
                ' the base month decides whether the row is kept.
                Dim iRiyosya As cCashRiyosya = mCashManager.Get利用者情報(.GetString("利用者"))
                iチェック時_保険情報 = iRiyosya.GetHokensyoInf(Option基準年月, False, "")
                ' Rows are kept only when the user has an insured number and the insurance data
                ' marks them as 他事業所.
                If ("" = iチェック時_保険情報.HihoNo OrElse False = iチェック時_保険情報.IsTajigyosyo) Then
                    .MoveNext()
                    Continue Do
                End If
                '**サービスコードがある場合、サービス連携入力抑止
                If (.GetString("サービス種類コード") <> "") Then
                    ' With a service code present, rows whose provider is not one of the own
                    ' company's providers for that service are skipped.
                    If (False = mCashManager.Get自社情報().Is自社_サービス提供事業所(.GetString("サービス種類コード"), .GetString("FK_サービス提供事業所番号"))) Then
                        '自社サービスでない場合
                        .MoveNext()
                        Continue Do
                    Else
                        ' Own-provider rows are also skipped when their type is not 99 and their
                        ' current-month units come back as 0 from Null2Int; a type-99 row is kept
                        ' even with 0 units.
                        If (99 <> fc.ToInt(.GetString("サービス種類コード"), False) AndAlso mAdo.Null2Int(.GetInt("訪通_当月単位数")) = 0) Then
                            Debug.Print("当月単位数=0：" & iRiyosya.simei & " " & iRiyosya.PK_Key)
                            .MoveNext()
                            Continue Do
                        End If
                    End If
                End If

                ' Looks for a row already matching this user, provider and service type, or gets a
                ' new empty one.
                Dim personData As c一覧表示_データクラス = Me.create一覧表示_データリスト(.GetString("利用者"), .GetString("FK_サービス提供事業所番号"), .GetString("サービス種類コード"))
                ' Both keys empty means a new instance, so only new rows receive the next 行Index.
                If ("" = personData.内部キー_FK_事業者 AndAlso "" = personData.内部キー_FK_利用者) Then
                    i行Index += 1
                    personData.行Index = i行Index
                End If
                personData.Is他事業所 = iチェック時_保険情報.IsTajigyosyo

                personData.内部キー_FK_利用者 = iRiyosya.PK_Key
                personData.表示用_プラン状態 = .GetString("ケアプラン_状態")
                personData.表示用_更新日時 = .GetDate("最新更新日時")

                personData.表示用_利用単位数 = mAdo.Null2Int(.GetInt("訪通_当月単位数"))
                personData.表示用_給付単位数 = mAdo.Null2Int(.GetInt("訪通_保険対象_当月単位数"))
                ' The limited benefit units start equal to the benefit units; the screen shows
                ' this copy in its benefit column.
                personData.表示用_制限給付単位数 = personData.表示用_給付単位数
                personData.表示用_自費単位数 = mAdo.Null2Int(.GetInt("自費分振分け単位数"))
                personData.表示用_保険負担額 = mAdo.Null2Int(.GetInt("訪通_保険負担分_金額"))
                personData.表示用_公費負担額 = mAdo.Null2Int(.GetInt("訪通_公費負担分_金額"))
                ' A negative user burden is shown as 0; for example -120 becomes 0.
                personData.表示用_利用者負担額 = Math.Max(0, mAdo.Null2Int(.GetInt("訪通_利用者負担分_金額")))

                personData.一覧表示用_担当者ID = .GetString("ケアプラン_担当者コード")
                Me.データセット_キャッシュ利用者(iRiyosya, personData)

                Dim jigyosyo As cCashJigyosyo = Nothing


                ' On the per-user page the reading is the kana name alone; the other pages build a
                ' composite sort key and fill the provider fields.
                If (Me.予定一覧画面ID = My予定管理_提供モード_一覧PageButton.enum予定管理_一覧画面.利用者別一覧) Then
                    personData.よみ = iRiyosya.KanaSei & " " & iRiyosya.KanaMei
                Else
                    personData.表示用_サービス種類 = Mid(.GetString("サービス種類コード"), 1, 2)
                    ' The name category is 43 by default, AF for comprehensive-program types and
                    ' 46 for preventive types, and it is used both to find the provider and to
                    ' pick its display name.
                    Dim keisyoSvc As String = "43"
                    Dim keiSyoKey As String = ""
                    Dim keiSyoNo As String = ""
                    If (c請求_基本.Is総合事業サービス種類(personData.表示用_サービス種類)) Then
                        keisyoSvc = "AF"
                    ElseIf (c請求_基本.Is予防サービス種類(personData.表示用_サービス種類)) Then
                        keisyoSvc = "46"
                    End If

                    Dim b1 As String = ""
                    Dim b2 As String = ""
                    ' The provider is looked up by the insurance data's designated 43 office
                    ' number, not by the row's FK_サービス提供事業所番号; keiSyoKey goes in empty and is then
                    ' used as the primary key for the next lookup.
                    mCashManager.Get_サービス事業所情報_JigyosyoNo(keisyoSvc, iチェック時_保険情報.SiteiJigyosyoNo43_Jno, keiSyoKey, keiSyoNo, False, b1, b2, True)
                    jigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(keiSyoKey)

                    ' Each name part is padded with eight spaces and cut to ten characters; a
                    ' three-character surname becomes those three plus seven spaces, then the
                    ' given name, "_", the service type, "_" and the provider's furigana.
                    personData.よみ = Mid(iRiyosya.KanaSei & "        ", 1, 10) & " " & Mid(iRiyosya.KanaMei & "        ", 1, 10) & "_" & personData.表示用_サービス種類 & "_" & jigyosyo.名称_フリガナ

                    ' This key pairs the user with the provider on the row, which
                    ' create一覧表示_データリスト matches on and the row key in 一覧リスト_1行編集 carries.
                    personData.内部キー_FK_事業者 = jigyosyo.PK_サービス事業者


                    personData.表示用_事業所番号 = jigyosyo.事業所番号
                    personData.表示用_事業所名 = jigyosyo.GetKobetuMeisyo(keisyoSvc)

                    ' The stored receipt flag becomes the row's checkbox state; ticking the box
                    ' writes it back.
                    personData.表示用_実施チェック = .GetBoolean("プラン受取")

                    ' Saved so the checkbox handler can update this exact unit-table row.
                    personData.内部キー_実績単位数TBL_更新キー = .GetString("計画単位数TBL_更新キー")
                End If

                m一覧表示_データリスト.Add(personData)
                .MoveNext()
            Loop

            ' Second pass: adds a placeholder row for each cached user who is 他事業所 this month but
            ' has no row from the query.
            For Each iRiyosya As cCashRiyosya In mCashManager.mRiyosya
                Dim personData As c一覧表示_データクラス
                Dim iHokensyo As cCashHokensyo


                Dim bi = iRiyosya
                If (bi Is Nothing) Then
                    Continue For
                End If
                iHokensyo = bi.GetHokensyoInf(Option基準年月, False, "")
                If (False = iHokensyo.IsTajigyosyo) Then
                    Continue For
                End If
                ' Users with no insured number and with medical data for the month are skipped;
                ' users with no insured number and no medical data still get a row.
                If ("" = iHokensyo.HihoNo AndAlso bi.is医療あり(Option基準年月)) Then
                    '被保険者番号が無い場合（keyは保険優先で作ってある事への考慮）　かつ　医療がある場合
                    Continue For
                End If

                ' A specific support provider in the combo limits placeholders to users whose
                ' designated 43 office number equals the selected key; no selection or the "all"
                ' entry lets everyone through.
                If (Me.画面_支援事業者combo.SelectedItem Is Nothing) Then
                ElseIf ("" = DirectCast(Me.画面_支援事業者combo.SelectedItem, FCLib.cComboData).内部キー) Then
                ElseIf (DirectCast(Me.画面_支援事業者combo.SelectedItem, FCLib.cComboData).内部キー _
                    <> iHokensyo.SiteiJigyosyoNo43_Jno) Then
                    Continue For
                End If

                ' Empty provider and type act as wildcards, so any row of this user from the query
                ' prevents a placeholder.
                personData = Me.create一覧表示_データリスト(bi.PK_Key, "", "")
                If ("" = personData.内部キー_FK_利用者) Then
                    personData.利用者キャッシュデータ = bi

                    personData.内部キー_FK_利用者 = bi.PK_Key
                    personData.よみ = bi.simeiKana
                    personData.被保険者証データ = iHokensyo
                    personData.Is他事業所 = personData.被保険者証データ.IsTajigyosyo
                    personData.要介護度 = personData.被保険者証データ.Yokaigodo

                    personData.申請区分 = personData.被保険者証データ.SinseiKubun
                    personData.表示用_事業所番号 = iHokensyo.SiteiJigyosyoNo43_Jno

                    Dim b1 As String = ""
                    Dim b2 As String = ""
                    ' Preventive insurance selects 46, otherwise 事業対象 selects AF, otherwise 43;
                    ' the fourth output of the lookup is shown as the provider name.
                    Dim kbn As String = IIf(iHokensyo.IsYobo, "46", IIf(iHokensyo.IsJigyoTaisyo, "AF", "43")).ToString
                    Dim b3 As String = ""
                    mCashManager.Get_サービス事業所情報_JigyosyoNo(kbn, iHokensyo.SiteiJigyosyoNo43_Jno, b1, b2, False, b3, b3, True)
                    personData.表示用_事業所名 = b2

                    ' Placeholder rows carry no service type or plan state, so Is条件_一致 later marks
                    ' them as having no current-month data.
                    personData.Chk有効 = bi.IsYuko

                    Me.m一覧表示_データリスト.Add(personData)

                End If
            Next

            '重複サービスコードあり、該当があったばあいの統合処理
            m一覧表示_データリスト = groupingListByServiceNo(m一覧表示_データリスト)

            ' Sorted with the code-order comparer after grouping, so the screen and the printout
            ' both follow this order.
            m一覧表示_データリスト.Sort(New cCashComparer(Of c一覧表示_データクラス)(en.ソート順.code))


            '2016/03/07　利用者別と同じにする
            '再表示時にイベントで対応する。
            Me.一覧データリスト = Me.m一覧表示_データリスト


            データセット_現在情報更新()

            ' The combo is rebuilt only after 一覧データリスト is published, because makeCombo支援事業所 reads
            ' that list.
            If (fc.Isサービス提供モード) Then
                '支援事業者
                makeCombo支援事業所()
            End If


        End With
    End Sub
    '-------------------------------------------------------------------------------

    Public Overrides Sub SetData1行分(ByVal id As c一覧表示_データクラス)


        If (True = fc.Is居宅支援モード) Then

        End If

        If (Me.予定一覧画面ID <> My予定管理_提供モード_一覧PageButton.enum予定管理_一覧画面.利用者別一覧) Then
        End If

        ' Runs only when the base month changed since the last call; for example switching from
        ' April to May resets the auxiliary dictionary once and tells m利用者リスト the new month.
        If (mOld_Option基準年月 <> Me.Option基準年月) Then
            make一覧_補助情報リスト()
            mOld_Option基準年月 = Me.Option基準年月
            m利用者リスト.Select基準年月(Option基準年月)
        End If


    End Sub

    ''' <summary>
    ''' Returns the first row of the user from m一覧表示_データリスト, or Nothing when absent, unlike
    ''' create一覧表示_データリスト, which returns a new row.
    ''' </summary>
    Private Function find一覧_補助情報リスト(ByVal iFK_利用者 As String) As c一覧表示_データクラス

        Dim dData As c一覧表示_データクラス
        For Each dData In m一覧表示_データリスト
            If (dData.内部キー_FK_利用者 = iFK_利用者) Then
                Return dData
            End If
        Next
        Return Nothing
    End Function


    Public Overrides Function Is条件_一致(ByVal id As c一覧表示_データクラス) As Boolean


        ' A row with neither service type nor plan state, such as a placeholder, counts as having
        ' no current-month data; the flag is set before the base filter runs.
        If (id.表示用_サービス種類 = "" AndAlso id.表示用_プラン状態 = "") Then
            id.Is当月分あり = False
        Else
            '当月分あり
            id.Is当月分あり = True
        End If

        Dim ret___ As Boolean

        ret___ = MyBase.Is条件_一致(id)
        If ret___ = True Then
            ' The extra filters apply only to rows that carry cached user data.
            If (Not id.利用者キャッシュデータ Is Nothing) Then

                ' An empty service-type option passes every row; in the composite or small
                ' multi-function editions only "22" passes all rows and any other choice rejects
                ' them all.
                If ("" = Me.Optionサービス種類) Then
                ElseIf (fc_.Is複合型サービス版_認証済み OrElse fc.Is小規模多機能版_認証済み) Then
                    'サービス別複合サービス版の場合。
                    If ("22" = Me.Optionサービス種類) Then
                    Else
                        Return False
                    End If
                ElseIf (Me.Optionサービス種類 = "78") Then
                    ' Type "78" maps through the For78 helper: a row passes when its first two
                    ' characters equal the option or the mapped preventive type, or appear in the
                    ' comprehensive list for the mapped type.
                    Dim a子 = c請求_基本.Get居宅Or予防To総合支援_サービス種類すべて(c請求_基本.Get居宅To予防_サービス種類_For78(Me.Optionサービス種類))
                    If (Mid(id.表示用_サービス種類, 1, 2) <> Me.Optionサービス種類 AndAlso Mid(id.表示用_サービス種類, 1, 2) <> c請求_基本.Get居宅To予防_サービス種類_For78(Me.Optionサービス種類)) Then
                        If (0 < a子.Length AndAlso a子.Contains(Mid(id.表示用_サービス種類, 1, 2))) Then
                        Else
                            Return False
                        End If
                    End If
                Else
                    ' Any other type passes rows whose first two characters equal it or its
                    ' preventive counterpart, or appear in the comprehensive list derived from the
                    ' option itself.
                    Dim a子 = c請求_基本.Get居宅Or予防To総合支援_サービス種類すべて(Me.Optionサービス種類)
                    If (Mid(id.表示用_サービス種類, 1, 2) <> Me.Optionサービス種類 AndAlso Mid(id.表示用_サービス種類, 1, 2) <> c請求_基本.Get居宅To予防_サービス種類(Me.Optionサービス種類)) Then
                        If (0 < a子.Length AndAlso a子.Contains(Mid(id.表示用_サービス種類, 1, 2))) Then
                        Else
                            Return False
                        End If
                    End If
                End If

                ' With the unreceived-only option on, rows already marked received are rejected.
                If (Me.mIsオプション_提供票未受取 AndAlso id.表示用_実施チェック) Then
                    'Is提供票受取済み あり かつ チェック有り
                    Return False
                End If
            End If

        End If
        Return ret___
    End Function


    ''' <summary>
    ''' Zeroes all six totals before a recount.
    ''' </summary>
    Private Sub clearTotal()
        Me.mTotal利用単位数 = 0
        Me.mTotal給付単位数 = 0
        Me.mTotal自費単位数 = 0
        Me.mTotal保険負担額 = 0
        Me.mTotal公費負担額 = 0
        Me.mTotal利用者負担額 = 0
    End Sub
    ''' <summary>
    ''' Adds the six per-row figures of one auxiliary record and prints the usage units to the debug
    ''' output.
    ''' </summary>
    Private Sub addTotal(ByVal ld As c一覧_補助情報)
        With ld
            Me.mTotal利用単位数 += .利用単位数
            Me.mTotal給付単位数 += .給付単位数
            Me.mTotal自費単位数 += .自費単位数
            Me.mTotal保険負担額 += .保険分負担額
            Me.mTotal公費負担額 += .公費分負担額
            Me.mTotal利用者負担額 += .利用者負担額
            Debug.Print("itiran," & .利用単位数)
        End With
    End Sub

    ''' <summary>
    ''' Totals are cleared and the auxiliary dictionary reset before the base renew; afterwards rows
    ''' are renumbered and unit totals re-summed.
    ''' </summary>
    Public Overrides Sub Renew表示用リストBy条件一致()
        Me.clearTotal()
        make一覧_補助情報リスト()
        MyBase.Renew表示用リストBy条件一致()
        '合計行が先頭の場合の対処
        'Sort処理をする時点で合計追加を行ってはいけないのかと思う



        For i As Integer = 0 To Me.表示データリスト.Count - 1
            ' 行Index is renumbered 0..n-1 over 表示データリスト because row drawing compares each row with
            ' the one at 行Index-1; for rows U1/P1, U1/P2, U2/P1 the second row is drawn grey.
            Dim dx As c一覧表示_データクラス = Me.表示データリスト.Item(i)
            dx.行Index = i
            dx = Nothing
        Next


        ' Only the three unit totals are summed here; the three amount totals stay at zero after
        ' clearTotal.
        For Each d As c一覧表示_データクラス In Me.表示データリスト
            Me.mTotal利用単位数 += d.表示用_利用単位数
            Me.mTotal給付単位数 += d.表示用_給付単位数
            Me.mTotal自費単位数 += d.表示用_自費単位数
        Next
        '項目あり
        If (Not Me.mLblTotal利用単位数 Is Nothing) Then
            ' Formatted with thousands separators and at least one digit, so 12345 shows "12,345"
            ' and 0 shows "0".
            Me.mLblTotal利用単位数.Text = Format(Me.mTotal利用単位数, "#,###,##0")
            Me.mLblTotal給付単位数.Text = Format(Me.mTotal給付単位数, "#,###,##0")
            Me.mLblTotal自費単位数.Text = Format(Me.mTotal自費単位数, "#,###,##0")

        End If

    End Sub


    Private Sub 一覧リスト_1行編集_利用者_事業所別(ByRef cd As c一覧ComboData,
                                             ByVal id As c一覧表示_データクラス)
        ' The row key is the user key, a tab and the provider key, the same shape Get選択済みキー情報
        ' returns for the shared selection.
        cd.内部キー = id.利用者キャッシュデータ.PK_Key & vbTab & id.内部キー_FK_事業者
        Dim pos横表示位置 As Integer
        Dim 表示文字色 As Color
        表示文字色 = Color.Black
        Dim work表示文字色 As Color = 表示文字色


        ' A row whose user equals the previous displayed row's user repaints the texts already
        ' added by the base drawing in light grey, rebuilding each item with its text and position
        ' and writing it back.
        If (0 < id.行Index) Then
            If (表示データリスト(id.行Index - 1).内部キー_FK_利用者 = 表示データリスト(id.行Index).内部キー_FK_利用者) Then
                work表示文字色 = Color.LightGray
                For ii As Integer = 0 To cd.表示テキスト情報.Count - 1
                    Dim p As cComboData.ComboTextItem = cd.表示テキスト情報(ii)
                    Dim v_ As New cComboData.ComboTextItem
                    v_.表示テキスト = p.表示テキスト
                    v_.表示位置 = p.表示位置
                    v_.表示色 = work表示文字色
                    cd.表示テキスト情報(ii) = v_
                Next
            End If
        End If

        ' Columns from here: state at 290, 担当者 at 325, office number at 395, office name at 460,
        ' then service type at 642 and units at 672, 732 and 787.
        pos横表示位置 = 300
        ' An empty state shows four spaces, "確定" shows as is, and every other state shows "----".
        Dim dis状態 As String = "確定"
        If ("" = id.表示用_プラン状態) Then
            dis状態 = "    "
        ElseIf (dis状態 = id.表示用_プラン状態) Then
        Else
            dis状態 = "----"
        End If
        Create表示項目(cd, dis状態, pos横表示位置 - 10, work表示文字色, False, False, 9)

        ' 担当者 falls back in order: the row's Dis担当者名, replaced by the staff surname when an ID is
        ' set and the surname is not empty, then the support provider's 担当者 name; the screen shows
        ' five characters.
        Dim dis担当者名 = id.Dis担当者名
        If ("" <> id.一覧表示用_担当者ID) Then
            Dim t As cデータ_ログイン = mCashManager.Get職員情報(id.一覧表示用_担当者ID)
            If ("" <> t.Sei) Then
                dis担当者名 = t.Sei
            End If
        End If
        If ("" = dis担当者名) Then
            dis担当者名 = id.表示用_FK_支援事業所_担当者名
        End If

        pos横表示位置 += 25
        Create表示項目(cd, Mid(dis担当者名, 1, 5), pos横表示位置, work表示文字色, False, False, 9)

        pos横表示位置 += 70
        Create表示項目(cd, id.表示用_事業所番号, pos横表示位置, work表示文字色, False, False, 9)

        pos横表示位置 += 65
        Create表示項目(cd, Mid(id.表示用_事業所名, 1, 12), pos横表示位置, work表示文字色, False, False, 9)

        cd.IsChecked = id.表示用_実施チェック

        ' The check mark uses PropIni_.IsCheckedStr or a full-width space and is always black,
        ' even on grey repeat rows.
        Create表示項目(cd, IIf(cd.IsChecked, PropIni_.IsCheckedStr, "　"), Me.mLst利用者一覧._CheckBox_X, 表示文字色, False, False, 9)

        ' Rows without current-month data show a dark red "(当月分なし)" at x 820 instead of service
        ' type and unit columns.
        If (Not id.Is当月分あり) Then
            pos横表示位置 = 820
            Create表示項目(cd, "   (当月分なし)", pos横表示位置, Color.FromArgb(&HC0, 0, 0), False, False, 9)
        Else
            pos横表示位置 += 182
            Create表示項目(cd, id.表示用_サービス種類, pos横表示位置, 表示文字色, False, False, 9)

            pos横表示位置 += 30
            ' Each unit count is formatted "##,##0" and passed with width 6 to the fixed
            ' half-width helper to keep the columns aligned.
            Create表示項目(cd, fc.s文字関係.To文字列_半角文字数桁固定(Format(id.表示用_利用単位数, "##,##0"), 6, False), pos横表示位置, 表示文字色, False, False, 9)

            pos横表示位置 += 60
            Create表示項目(cd, fc.s文字関係.To文字列_半角文字数桁固定(Format(id.表示用_制限給付単位数, "##,##0"), 6, False), pos横表示位置, 表示文字色, False, False, 9)

            pos横表示位置 += 55
            Create表示項目(cd, fc.s文字関係.To文字列_半角文字数桁固定(Format(id.表示用_自費単位数, "##,##0"), 6, False), pos横表示位置, 表示文字色, False, False, 9)
        End If
    End Sub


    Public Overrides Sub Display1行分(ByRef cd As c一覧ComboData,
                                      ByVal id As c一覧表示_データクラス)
        '利用者が空の場合
        Call MyBase.Display1行分(cd, id)
        ' The base drawing runs first, so the grey repaint above acts on the items it added; rows
        ' without cached user data get only the base drawing.
        If Not id.利用者キャッシュデータ Is Nothing Then
            一覧リスト_1行編集_利用者_事業所別(cd, id)
        End If

    End Sub


    Private Sub クライアントForm_chk提供票未受取Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The checkbox sender supplies the new state, and the list is then reloaded so Is条件_一致
        ' applies it.
        Me.mIsオプション_提供票未受取 = DirectCast(sender, CheckBox).Checked
        Me.Reload画面上のリスト(True)
        Return
    End Sub

    Private Sub クライアントForm_一覧リストCheckBoxClick(Index As Integer, ByRef obj As c一覧ComboData)

        ' The index is checked against 一覧データリスト, and the update key is taken from that list.
        If (0 <= Index AndAlso Index < Me.一覧データリスト.Count) Then
            Dim key_ As String = Me.一覧データリスト(Index).内部キー_実績単位数TBL_更新キー
            Debug.Print("key=" & key_)
            ' The lock is taken before the update; only a run that reaches the end of the Try
            ' releases it with UnLockDB, while any exception cancels it and logs the key.
            Dim aa As cAdo = mLock.LockDB(en.LOCK_TYPE.通常)
            Dim t = False
            Try
                With aa
                    ' Single quotes in the key are doubled before it is embedded in the where
                    ' clause.
                    .GetRs_Update("T_予定管理_単位数管理", String.Format("[更新キー] = '{0}'", Replace(Me.一覧データリスト(Index).内部キー_実績単位数TBL_更新キー, "'", "''")))
                    ' A key with no matching row updates nothing but still counts as success and
                    ' releases the lock.
                    If (False = aa.EOF) Then
                        .SetBoolean("プラン受取", obj.IsChecked)
                        .Update()
                    End If

                End With
                t = True
            Catch ex As Exception
                PropLog.ErrCatchMsg = "単位数TBL の更新に失敗しました - " & ex.Message & vbCr & ex.StackTrace
            Finally
                If (t) Then
                    mLock.UnLockDB(aa, "", DateTime.MinValue)
                Else
                    mLock.CancelLockDB(aa)
                    PropLog.ExceptionLog("予定一覧のCheckBoxClick()：更新キー=" & key_)
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Replaces the auxiliary dictionary with an empty one; both SetData1行分 on a month change and
    ''' each renew call this.
    ''' </summary>
    Private Sub make一覧_補助情報リスト()

        m一覧_補助情報リスト = New Dictionary(Of String, c一覧_補助情報)

    End Sub

    '-------------------------------------------------------------------
    Public Overrides Function Get選択済みキー情報() As String
        ' Same tab-separated user key and office key shape as the row keys built in 一覧リスト_1行編集.
        Return mFirstCare_共通情報.Selected利用者Key & vbTab & mFirstCare_共通情報.Selected事業所Key
    End Function
    '-------------------------------------------------------------------

    Private Sub クライアントForm_btn印刷Click(sender As System.Object, e As System.EventArgs)
        ' The Boolean result is ignored by the button.
        InvokePrintData()
    End Sub

    Public Overrides Function InvokePrintData() As Boolean

        ' Unit totals are recounted from 表示データリスト right before printing, so the footer totals
        ' match the printed rows; the method always returns True.
        Me.clearTotal()

        For Each d As c一覧表示_データクラス In Me.表示データリスト
            Me.mTotal利用単位数 += d.表示用_利用単位数
            Me.mTotal給付単位数 += d.表示用_給付単位数
            Me.mTotal自費単位数 += d.表示用_自費単位数
        Next

        print利用者_事業者別一覧()

        Return True

    End Function


    '******************************************************************
    '******************************************************************
    Private Sub print利用者_事業者別一覧()
        '----------------------------------------------------
        '----------------------------------------------------
        '受取状態

        Dim i印刷データ As Integer
        ' The preview is built after all pages exist in m印刷処理.PrintDataListOfList, with one cell
        ' list per page.
        Dim prevData As c印刷プレビュー

        ' i is the index into 表示データリスト and keeps counting across pages; it starts at 0 by default.
        Dim i, maxPage As Integer

        Dim pdList As New List(Of c印刷_Cell)
        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))


        ' Thirty rows per page; every page is padded to this count with blank rows.
        Const PrintMax As Integer = 30
        Dim PrintWidth As Integer = 2760

        '---------------------------
        Dim printDataStartIndex As Integer = 0

        '表示行ループ
        Dim oTop As Integer = 0
        Dim work表示行 As Integer = 0

        Dim oCellName As c印刷_Cell = Nothing
        Dim oCellHiho As c印刷_Cell = Nothing
        Dim oCellSinsei As c印刷_Cell = Nothing
        Dim oCellYokaigodo As c印刷_Cell = Nothing
        Dim oCellJotai As c印刷_Cell = Nothing
        Dim oCellTanto As c印刷_Cell = Nothing
        Dim oCellJigyosyo As c印刷_Cell = Nothing
        Dim oCellJissi As c印刷_Cell = Nothing
        Dim oCellSyurui As c印刷_Cell = Nothing
        Dim oCellRiyoTanniSu As c印刷_Cell = Nothing
        Dim oCellKyufuTanniSu As c印刷_Cell = Nothing
        Dim oCellSeigenTanniSu As c印刷_Cell = Nothing
        Dim oCellJihiTanniSu As c印刷_Cell = Nothing
        Dim oCellJihiYusen As c印刷_Cell = Nothing
        Dim oCellFutanWariai As c印刷_Cell = Nothing

        ' Ceiling division: 61 rows give (61+29)/30 = 3 pages, 60 rows give 2, and an empty list
        ' gives 0 pages.
        maxPage = Fix((Me.表示データリスト.Count + PrintMax - 1) / PrintMax)

        For iipp As Integer = 0 To maxPage - 1
            '------------------------------------------------------------
            'Page開始の枠線出力、ページヘッダー出力
            '-----------------------------------------------------
            Call print利用者_事業者別一覧Header(pdList, PrintWidth, oTop _
                                     , oCellName, oCellHiho, oCellSinsei, oCellYokaigodo, oCellJotai _
                                     , oCellTanto, oCellJigyosyo, oCellJissi, oCellSyurui _
                                     , oCellRiyoTanniSu, oCellKyufuTanniSu, oCellSeigenTanniSu, oCellJihiTanniSu, oCellJihiYusen, oCellFutanWariai)

            Dim 表示行 = oTop
            For 行Index As Integer = 0 To PrintMax - 1

                Dim iisDataCrLf As Boolean = True

                ' User columns are printed on the first row of each page and whenever the user
                ' differs from the previous data row; otherwise they are left blank, so rows U1,
                ' U1, U2 print the name on the first and third only.
                If (表示行 = oTop OrElse (0 < i AndAlso i < 表示データリスト.Count AndAlso 表示データリスト(i - 1).内部キー_FK_利用者 <> 表示データリスト(i).内部キー_FK_利用者)) Then
                    iisDataCrLf = False
                End If
                ' Past the last data row, Nothing is passed so blank framed rows fill the page to
                ' thirty.
                If (i < Me.表示データリスト.Count) Then
                    print利用者_事業者別一覧Detail(pdList, PrintWidth _
                                                , Me.表示データリスト.Item(i), oTop, iisDataCrLf, 1 = 行Index Mod 2 _
                                             , oCellName, oCellHiho, oCellSinsei, oCellYokaigodo, oCellJotai _
                                             , oCellTanto, oCellJigyosyo, oCellJissi, oCellSyurui _
                                             , oCellRiyoTanniSu, oCellKyufuTanniSu, oCellSeigenTanniSu, oCellJihiTanniSu, oCellJihiYusen, oCellFutanWariai)

                    i += 1
                Else
                    print利用者_事業者別一覧Detail(pdList, PrintWidth _
                                                , Nothing, oTop, iisDataCrLf, 1 = 行Index Mod 2 _
                                             , oCellName, oCellHiho, oCellSinsei, oCellYokaigodo, oCellJotai _
                                             , oCellTanto, oCellJigyosyo, oCellJissi, oCellSyurui _
                                             , oCellRiyoTanniSu, oCellKyufuTanniSu, oCellSeigenTanniSu, oCellJihiTanniSu, oCellJihiYusen, oCellFutanWariai)
                End If

            Next
            '行出力停止

            'Page終了の枠線出力

            pdList.Add(New c印刷_Cell)
            ' Bold frame around the page body from the name column's left edge to the right edge
            ' of the 超過分 column, spanning every printed row.
            With pdList(pdList.Count - 1)
                .FrameBold = 4
                .left = oCellName.left
                .width = oCellJihiTanniSu.left + oCellJihiTanniSu.width - oCellName.left
                .top = 表示行
                .height = oTop - 表示行
            End With
            ' The footer is passed the page number and page count; totals appear only when they
            ' are equal.
            Call print利用者_事業者別一覧Footer(pdList, PrintWidth, oTop, iipp + 1, maxPage,
                                    oCellRiyoTanniSu, oCellKyufuTanniSu, oCellJihiTanniSu, oCellSeigenTanniSu, oCellJihiTanniSu, oCellJihiTanniSu)


            'Pageの終了
            m印刷処理.PrintDataListOfList.Add(pdList)

            '新規クリア
            pdList = New List(Of c印刷_Cell)

        Next


        ' Landscape preview covering pages 0 to count-1.
        prevData = New c印刷プレビュー(en.印刷_方向.横, "予定作成状況一覧表(利用者・事業者別)")
        prevData.Show(0, m印刷処理.PrintDataListOfList.Count - 1)
    End Sub

    'oCell  :移動後の「一覧」行
    '-------------------------------------------------------------------------------

    Private Sub print利用者_事業者別一覧Header(ByVal pdList As List(Of c印刷_Cell), ByVal printWidth As Integer, ByRef oTop As Integer _
                , ByRef oCellName As c印刷_Cell, ByRef oCellHiho As c印刷_Cell, ByRef oCellSinsei As c印刷_Cell, ByRef oCellYokaigodo As c印刷_Cell, ByRef oCellJotai As c印刷_Cell _
                , ByRef oCellTanto As c印刷_Cell, ByRef oCellJigyosyo As c印刷_Cell, ByRef oCellJissi As c印刷_Cell, ByRef oCellSyurui As c印刷_Cell _
                , ByRef oCellRiyoTanniSu As c印刷_Cell, ByRef oCellKyufuTanniSu As c印刷_Cell, ByRef oCellSeigenTanniSu As c印刷_Cell, ByRef oCellJihiTanniSu As c印刷_Cell, ByRef oCellJihiYusen As c印刷_Cell, ByRef oCellFutanWariai As c印刷_Cell)

        ' Builds the title, month, filter labels, print date and column headers, and returns the
        ' header cells through ByRef so detail rows can be copied below them.
        Dim oHeader As c印刷_Cell = Nothing

        '------------------------------------------
        '------------------------------------------
        oHeader = New c印刷_Cell()
        pdList.Add(oHeader)
        ' Title row: no frame, 16pt bold, centred across the whole print width, starting at top 10
        ' with height 80.
        With oHeader
            .NoFrame = True
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 16
            .FontBold = True
            .top = 10
            .height = 80
            .width = printWidth
            .Text1 = "予定作成状況一覧表"

            .TextAlignH = en.印刷セル_テキスト印刷位置.中央

            .TextAlignV = en.印刷セル_テキスト印刷位置.下
        End With
        '------------------------------------------
        '表タイトル部
        '------------------------------------------

        oHeader = oHeader.CellCopy(oHeader, pdList, en.印刷セル_コピー方向.なし, 1)
        With oHeader
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 12
            .FontBold = True

            ' Japanese-era year and month of the base month followed by "分", left aligned.
            .Text1 = fc.d日付関係.和暦YM(Me.Option基準年月, False) & "分"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.下
        End With
        ' Keeps the month cell so the date cell and the column headers can be copied from it
        ' later.
        Dim cell_Saiyoki As c印刷_Cell = oHeader


        oHeader = oHeader.CellCopy(oHeader, pdList, en.印刷セル_コピー方向.なし, 1)
        With oHeader
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            ' Moved 450 right of the month cell; 居宅支援 mode shows 担当 with the chosen staff name or
            ' "(全員)", other modes move it back 100 and show the support provider's 43 name cut to
            ' 30 half-width characters or "(全支援事業所)".
            .left += 450
            Dim tantoNm As String = "(全員) "
            If (fc.Is居宅支援モード) Then
                If ("" <> Me.Option担当者) Then
                    tantoNm = mCashManager.Get職員情報(Me.Option担当者).氏名 & " "
                End If
                .Text1 = "担当：" & tantoNm
            Else
                .left -= 100
                tantoNm = "(全支援事業所)"
                If ("" <> Option支援事業者) Then
                    tantoNm = fc.s文字関係.Mid_半角文字数指定(mCashManager.Get_サービス事業所情報_PK_Key(Option支援事業者).GetKobetuMeisyo(43), 30, True)
                End If

                .Text1 = "支援事業所：" & tantoNm
            End If

            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.下
        End With


        ' Service-type label only outside 居宅支援 mode and the small multi-function edition; a
        ' selection above 0 is shown by its short name.
        If (Not fc.Is居宅支援モード AndAlso Not fc.Is小規模多機能版_認証済み) Then
            oHeader = oHeader.CellCopy(oHeader, pdList, en.印刷セル_コピー方向.なし, 1)
            With oHeader
                .left = 1700
                .TextAlignH = en.印刷セル_テキスト印刷位置.左
                Dim syuruiNm As String = "(全サービス種類)"
                If (0 < 画面_Myサービス種類Button._選択済み_サービス種類) Then
                    syuruiNm = c請求_基本.Getサービス種類名称(画面_Myサービス種類Button._選択済み_サービス種類, en.Getサービス種類名称_オプション.短縮名, False)
                End If

                .Text1 = "サービス種類：" & syuruiNm

            End With
        End If


        ' Print date is copied from the month cell, shifted 10 and right aligned.
        oHeader = oHeader.CellCopy(cell_Saiyoki, pdList, en.印刷セル_コピー方向.なし, 1)
        With oHeader
            .left += 10
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = True

            .Text1 = fc.d日付関係.和暦YMD(fc.d日付関係.当日(False), False) & " 印刷"
            .TextAlignH = en.印刷セル_テキスト印刷位置.右
        End With
        cell_Saiyoki = oHeader

        ' Filter note placed 15 higher, top aligned; 作成状態 takes precedence over the 当月分なし flag.
        If ("" <> Me.Option作成状態 OrElse Me.Option当月分なし表示) Then
            oHeader = oHeader.CellCopy(oHeader, pdList, en.印刷セル_コピー方向.なし, 1)
            With oHeader
                .top -= 15
                .FontBold = False
                .TextAlignV = en.印刷セル_テキスト印刷位置.上
                If ("" <> Me.Option作成状態) Then
                    .Text1 = String.Format("作成状態：{0}", Me.Option作成状態)
                ElseIf (Me.Option当月分なし表示) Then
                    .Text1 = "（当月分なし）"
                End If
            End With
        End If

        '--------------------------------------------
        'ヘッダー部
        '------------------------------------------
        oHeader = oHeader.CellCopy(cell_Saiyoki, pdList, en.印刷セル_コピー方向.なし, 1)
        ' Column headers start at left 0 just below the date cell, 50 high; the widths set below
        ' add up to 2770.
        With oHeader
            .NoFrame = False
            .FontBold = False
            .left = 0
            .top += .height
            .height = 50
            .width = 300
            .Text1 = "利用者名"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
        End With
        ' Each header cell is kept in a ByRef field so print利用者_事業者別一覧Detail can copy it downward
        ' for the data rows.
        oCellName = oHeader


        oHeader = oHeader.CellCopy(oHeader, pdList, en.印刷セル_コピー方向.横, 1)
        With oHeader
            .width = 360
            .Text1 = "保・被保険者番号"
        End With
        oCellHiho = oHeader


        oHeader = oHeader.CellCopy(oHeader, pdList, en.印刷セル_コピー方向.横, 1)
        With oHeader
            .width = 155
            .Text1 = "申請区分"
        End With
        oCellSinsei = oHeader


        oHeader = oHeader.CellCopy(oHeader, pdList, en.印刷セル_コピー方向.横, 1)
        With oHeader
            .width = 155
            .Text1 = "要介護度"
        End With
        oCellYokaigodo = oHeader

        oHeader = oHeader.CellCopy(oHeader, pdList, en.印刷セル_コピー方向.横, 1)
        With oHeader
            .width = 50
            .Text1 = "割"
        End With
        oCellFutanWariai = oHeader


        oHeader = oHeader.CellCopy(oHeader, pdList, en.印刷セル_コピー方向.横, 1)
        With oHeader
            .width = 90
            .Text1 = "状態"
        End With
        oCellJotai = oHeader


        oHeader = oHeader.CellCopy(oHeader, pdList, en.印刷セル_コピー方向.横, 1)
        With oHeader
            .width = 200
            .Text1 = "担当者"
        End With
        oCellTanto = oHeader


        oHeader = oHeader.CellCopy(oHeader, pdList, en.印刷セル_コピー方向.横, 1)
        With oHeader
            .width = 870
            .Text1 = "事業所番号・事業所名"

        End With
        oCellJigyosyo = oHeader


        oHeader = oHeader.CellCopy(oHeader, pdList, en.印刷セル_コピー方向.横, 1)
        With oHeader
            .width = 55
            ' Narrow two-line headers use 6pt so the two stacked characters fit in width 55.
            .Fontsize = 6
            .Text1 = "受"
            .Text2 = "取"
        End With
        oCellJissi = oHeader


        oHeader = oHeader.CellCopy(oHeader, pdList, en.印刷セル_コピー方向.横, 1)
        With oHeader
            .width = 55
            .Fontsize = 6
            .Text1 = "種"
            .Text2 = "類"
        End With
        oCellSyurui = oHeader

        oHeader = oHeader.CellCopy(oHeader, pdList, en.印刷セル_コピー方向.横, 1)
        With oHeader
            .Fontsize = 9
            .width = 160
            .Text1 = "予定分"
        End With
        oCellRiyoTanniSu = oHeader

        oHeader = oHeader.CellCopy(oHeader, pdList, en.印刷セル_コピー方向.横, 1)
        With oHeader
            .width = 160
            .Text1 = "国保請求"

        End With
        oCellKyufuTanniSu = oHeader

        oHeader = oHeader.CellCopy(oHeader, pdList, en.印刷セル_コピー方向.横, 1)
        With oHeader
            .width = 160
            .Text1 = "超過分"
        End With
        oCellJihiTanniSu = oHeader




        ' Bold outline around the whole header row, using the same left and right edges as the
        ' page frame.
        oHeader = oHeader.CellCopy(oHeader, pdList, en.印刷セル_コピー方向.なし, 1)
        With oHeader
            .left = oCellName.left
            .width = oCellJihiTanniSu.left + oCellJihiTanniSu.width - .left

            .FrameBold = 4
        End With

        ' oTop now points just below the header row, where the first data row is placed.
        oTop = oHeader.top + oHeader.height
    End Sub

    'oCell  :移動後の「一覧」行
    Private Sub print利用者_事業者別一覧Detail(ByVal pdList As List(Of c印刷_Cell), ByVal printWidth As Integer, ByVal personData As c一覧表示_データクラス, ByRef oTop As Integer, ByVal is利用者名から担当者まで省略可能 As Boolean, ByVal isBackColor As Boolean _
                , ByRef oCellName As c印刷_Cell, ByRef oCellHiho As c印刷_Cell, ByRef oCellSinsei As c印刷_Cell, ByRef oCellYokaigodo As c印刷_Cell, ByRef oCellJotai As c印刷_Cell _
                , ByRef oCellTanto As c印刷_Cell, ByRef oCellJigyosyo As c印刷_Cell, ByRef oCellJissi As c印刷_Cell, ByRef oCellSyurui As c印刷_Cell _
                , ByRef oCellRiyoTanniSu As c印刷_Cell, ByRef oCellKyufuTanniSu As c印刷_Cell, ByRef oCellSeigienTanniSu As c印刷_Cell, ByRef oCellJihiTanniSu As c印刷_Cell _
                , ByRef oCellJihiYusen As c印刷_Cell, ByRef oCellFutanWariai As c印刷_Cell)

        ' Grey fill used for 申請区分 without 認定, provisional state and 請求対象外 rows.
        Dim backColor As Color = Color.FromArgb(&HD4, &HD4, &HD4)
        Dim wk印刷セル As c印刷_Cell = Nothing

        '-------------------
        wk印刷セル = oCellName.CellCopy(oCellName _
                                           , pdList, en.印刷セル_コピー方向.縦, 1)

        With wk印刷セル
            .top = oTop
            .TextAlignH = en.印刷セル_テキスト印刷位置.左

            ' Name cut to 15 half-width characters, and only when the row starts a new user.
            If (Not personData Is Nothing AndAlso is利用者名から担当者まで省略可能 = False) Then
                .Text1 = fc.s文字関係.Mid_半角文字数指定(personData.利用者キャッシュデータ.simei, 15, False)
            End If
        End With
        Dim nameCell As c印刷_Cell = wk印刷セル

        ' When a new user starts, a zero-height bold line across the row draws the user boundary
        ' at its top.
        If (is利用者名から担当者まで省略可能 = False) Then
            wk印刷セル = New c印刷_Cell(pdList)
            With wk印刷セル
                .left = nameCell.left
                .top = nameCell.top
                .width = oCellJihiTanniSu.left + oCellJihiTanniSu.width - nameCell.left
                .height = 0
                .AttrLine = True
                .FrameBold = 4
            End With
        End If
        '番号
        wk印刷セル = wk印刷セル.CellCopy(oCellHiho _
                                           , pdList, en.印刷セル_コピー方向.縦, 1)

        With wk印刷セル
            .top = oTop

            If (Not personData Is Nothing AndAlso is利用者名から担当者まで省略可能 = False) Then
                ' Insurer number and insured number joined with "・".
                .Text1 = personData.被保険者証データ.HokensyaNo & "・" & personData.被保険者証データ.HihoNo
            End If
        End With
        '----------------------------


        wk印刷セル = wk印刷セル.CellCopy(oCellSinsei _
                                           , pdList, en.印刷セル_コピー方向.縦, 1)
        With wk印刷セル
            .top = oTop

            If (Not personData Is Nothing AndAlso is利用者名から担当者まで省略可能 = False) Then
                Dim pStr As String = ""
                Dim rColor As Color = Color.White
                ' The shared editor fills the display text; the returned colour is not applied,
                ' and a grey fill is used only when the text lacks "認定".
                c一覧表示_基本クラス.Edit申請区分(personData.表示用_申請区分, pStr, rColor)
                .Text1 = pStr
                If (0 = InStr(pStr, "認定")) Then
                    .BackColor = backColor
                End If
            End If

        End With


        wk印刷セル = wk印刷セル.CellCopy(oCellYokaigodo _
                                           , pdList, en.印刷セル_コピー方向.縦, 1)
        With wk印刷セル
            .top = oTop

            If (Not personData Is Nothing AndAlso is利用者名から担当者まで省略可能 = False) Then
                ' "事業対象者" is shortened to "事業対象" to fit the column.
                If (personData.要介護度 = "事業対象者") Then
                    .Text1 = "事業対象"
                Else
                    .Text1 = personData.要介護度
                End If
            End If
        End With

        '--------------------------
        wk印刷セル = wk印刷セル.CellCopy(oCellFutanWariai _
                                           , pdList, en.印刷セル_コピー方向.縦, 1)
        With wk印刷セル
            .top = oTop

            If (Not personData Is Nothing AndAlso is利用者名から担当者まで省略可能 = False) Then
                ' The burden ratio text is padded on the left to width 2.
                .Text1 = personData.Dis負担割合.PadLeft(2)
            End If
        End With

        wk印刷セル = wk印刷セル.CellCopy(oCellJotai _
                                           , pdList, en.印刷セル_コピー方向.縦, 1)
        With wk印刷セル
            .top = oTop
            If (Not personData Is Nothing AndAlso is利用者名から担当者まで省略可能 = False) Then
                .TextAlignH = en.印刷セル_テキスト印刷位置.左
                .Text1 = personData.表示用_プラン状態
                ' "暫定" prints as "----" on grey, other states get a leading full-width space, and
                ' 請求対象外 rows add " 外" with a grey fill.
                If ("暫定" = .Text1) Then
                    .Text1 = "----"
                    .BackColor = backColor
                Else
                    .Text1 = "　" & .Text1
                End If
                If (personData.表示用_請求対象外) Then
                    .Text1 &= " 外"
                    .BackColor = backColor
                End If
            End If
        End With

        wk印刷セル = wk印刷セル.CellCopy(oCellTanto _
                                           , pdList, en.印刷セル_コピー方向.縦, 1)

        With wk印刷セル
            .top = oTop
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            If (Not personData Is Nothing AndAlso is利用者名から担当者まで省略可能 = False) Then
                ' Same 担当者 fallback order as the screen rows, cut to 10 half-width characters.
                Dim dis担当者名 = personData.Dis担当者名
                If ("" <> personData.一覧表示用_担当者ID) Then
                    Dim t As cデータ_ログイン = mCashManager.Get職員情報(personData.一覧表示用_担当者ID)
                    If ("" <> t.Sei) Then
                        dis担当者名 = t.Sei
                    End If
                End If
                If ("" = dis担当者名) Then
                    dis担当者名 = personData.表示用_FK_支援事業所_担当者名
                End If

                .Text1 = fc.s文字関係.Mid_半角文字数指定(dis担当者名, 10, False)
            End If

        End With


        wk印刷セル = wk印刷セル.CellCopy(oCellJigyosyo _
                                           , pdList, en.印刷セル_コピー方向.縦, 1)
        With wk印刷セル
            .top = oTop
            .TextAlignH = en.印刷セル_テキスト印刷位置.左

            If (Not personData Is Nothing AndAlso is利用者名から担当者まで省略可能 = False) Then

                ' Office number then office name cut to 36 half-width characters.
                .Text1 = personData.表示用_事業所番号 & " " & fc.s文字関係.Mid_半角文字数指定(personData.表示用_事業所名, 36, True)

            End If
        End With

        wk印刷セル = wk印刷セル.CellCopy(oCellJissi _
                                           , pdList, en.印刷セル_コピー方向.縦, 1)
        With wk印刷セル
            .top = oTop
            .Fontsize = 9

            ' Receipt mark and service type print on every data row, including repeated-user rows
            ' whose user columns are blank.
            If (Not personData Is Nothing) Then
                .Text1 = IIf(personData.表示用_実施チェック, "●", "")
            End If
        End With

        wk印刷セル = wk印刷セル.CellCopy(oCellSyurui _
                                           , pdList, en.印刷セル_コピー方向.縦, 1)
        With wk印刷セル
            .top = oTop
            .Fontsize = 9

            If (Not personData Is Nothing) Then
                .Text1 = personData.表示用_サービス種類
            End If
        End With


        '--------------------------------------
        wk印刷セル = wk印刷セル.CellCopy(oCellRiyoTanniSu _
                                           , pdList, en.印刷セル_コピー方向.縦, 1)
        With wk印刷セル
            .top = oTop

            If (Not personData Is Nothing) Then
                .TextAlignH = en.印刷セル_テキスト印刷位置.右
                ' "###,###" prints nothing for 0, so a zero count shows only the trailing space;
                ' 1234 prints "1,234 ".
                .Text1 = Format(personData.表示用_利用単位数, "###,###") & " "
            End If
        End With


        wk印刷セル = wk印刷セル.CellCopy(oCellKyufuTanniSu _
                                           , pdList, en.印刷セル_コピー方向.縦, 1)
        With wk印刷セル
            .top = oTop
            If (Not personData Is Nothing) Then
                .TextAlignH = en.印刷セル_テキスト印刷位置.右
                .Text1 = Format(personData.表示用_給付単位数, "###,###") & " "
            End If
        End With

        wk印刷セル = wk印刷セル.CellCopy(oCellJihiTanniSu _
                             , pdList, en.印刷セル_コピー方向.縦, 1)
        With wk印刷セル
            .top = oTop
            If (Not personData Is Nothing) Then
                .TextAlignH = en.印刷セル_テキスト印刷位置.右
                .Text1 = Format(personData.表示用_自費単位数, "###,###") & " "
            End If
        End With

        ' oTop advances by the row height, which the caller uses for the next row and the page
        ' frame.
        oTop = wk印刷セル.top + wk印刷セル.height

    End Sub

    'oCell  :移動後の「一覧」行
    '-------------------------------------------------------------------------------
    Private Sub print利用者_事業者別一覧Footer(ByVal pdList As List(Of c印刷_Cell), ByVal printWidth As Integer, ByRef oTop As Integer, ByVal pageNo As Integer, ByVal maxPageSu As Integer _
                , ByRef oCellRiyoTanniSu As c印刷_Cell, ByRef oCellKyufuTanniSu As c印刷_Cell, ByRef oCellJihiTanniSu As c印刷_Cell, ByRef oCellHokenFutan As c印刷_Cell, ByRef oCellKohiFutan As c印刷_Cell, ByRef oCellRiyosyaFutan As c印刷_Cell)

        ' Prints the page number on every page and, on the last page only, the row count and the
        ' three unit totals.
        Dim totalBaseY As Integer

        Dim oHeader = New c印刷_Cell()


        pdList.Add(oHeader)
        With oHeader
            .NoFrame = True

            .left = 0
            ' Page number "- n -" centred 80 below the last row.
            .top = oTop + 80
            .width = printWidth
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Text1 = "- " & pageNo & " -"

        End With

        If (maxPageSu = pageNo) Then

            '小計
            totalBaseY = 0

            oHeader = oHeader.CellCopy(oHeader, pdList, en.印刷セル_コピー方向.なし, 1)
            With oHeader
                .top -= 30
                .TextAlignH = en.印刷セル_テキスト印刷位置.左
                .Text1 = "印刷件数：" & Me.表示データリスト.Count & " 件"
                totalBaseY = .top - 30
            End With
            oHeader = oHeader.CellCopy(oCellRiyoTanniSu, pdList, en.印刷セル_コピー方向.縦, 1)

            Dim oh2 = oHeader

            With oh2
                .NoFrame = True
                ' The "合計：" label sits 130 left of the 予定分 column.
                .left -= 130
                .top = totalBaseY

                .Text1 = "合計： "
            End With

            oHeader = oHeader.CellCopy(oCellRiyoTanniSu _
                                            , pdList, en.印刷セル_コピー方向.縦, 1)
            With oHeader
                .NoFrame = True
                .FontName = "ＭＳ Ｐゴシック"

                .left -= 0

                .top = totalBaseY
                ' Totals use the same "###,###" format as the rows, so a zero total prints blank.
                .Text1 = Format(Me.mTotal利用単位数, "###,###") & " "
                .TextAlignH = en.印刷セル_テキスト印刷位置.右
            End With
            oHeader = oHeader.CellCopy(oCellKyufuTanniSu _
                                                   , pdList, en.印刷セル_コピー方向.縦, 1)
            With oHeader
                .NoFrame = True
                .FontName = "ＭＳ Ｐゴシック"
                .top = totalBaseY

                .Text1 = Format(Me.mTotal給付単位数, "###,###") & " "
                .TextAlignH = en.印刷セル_テキスト印刷位置.右

            End With

            oHeader = oHeader.CellCopy(oCellJihiTanniSu _
                                                    , pdList, en.印刷セル_コピー方向.縦, 1)
            With oHeader
                .NoFrame = True
                .FontName = "ＭＳ Ｐゴシック"
                .top = totalBaseY

                .Text1 = Format(Me.mTotal自費単位数, "###,###") & " "
                .TextAlignH = en.印刷セル_テキスト印刷位置.右
            End With

        End If
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        ' This screen shows no shared list for any tab or category.
        Return (en.XXリスト表示.リスト表示なし)
    End Function

    '-------------------------------------
    Public Class c一覧表示データ_ソート
        Implements IComparer(Of c一覧表示_データクラス)
        ''' <summary>
        ''' Nothing sorts before any row; otherwise rows are ordered by よみ using VB's string
        ''' comparison operators.
        ''' </summary>
        Public Function Compare(ByVal x As c一覧表示_データクラス, ByVal y As c一覧表示_データクラス) As Integer Implements System.Collections.Generic.IComparer(Of c一覧表示_データクラス).Compare
            If x Is Nothing AndAlso y Is Nothing Then
                Return 0
            ElseIf x Is Nothing AndAlso Not y Is Nothing Then
                Return -1
            ElseIf Not x Is Nothing AndAlso y Is Nothing Then
                Return 1
            ElseIf (x.よみ > y.よみ) Then
                Return 1
            ElseIf (x.よみ < y.よみ) Then
                Return -1
            End If
            Return 0
        End Function

    End Class


End Class
