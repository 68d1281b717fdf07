' Shows, for the office chosen in the shared list, a twelve-month trend of unit counts (単位数) per
' user and two-character service type: a line graph per type, a user list with monthly values and
' a per-month count of entries. クライアントForm_Myプログラム開始 is the hub. When the selected office key
' differs from mOld_FK_Jigyosyo, it calls InvokeLoadData, which queries T_実績管理_単位数管理 and rebuilds
' 利用者別集計_リスト, and then InvokeData2Screen, which draws from that list. On a flagged refresh it also
' calls checkBoxサービス種類_有効無効化, which resets the service-type check boxes to match the loaded data.
' The month combo and the check boxes clear mOld_FK_Jigyosyo before calling the hub, and the
' check-box handlers are detached while code changes the boxes. Service-type codes key the colour
' panels, check boxes and icon buttons, and paired codes share one control.
Imports FCLib
Imports FirstCareV5.c推移グラフUtility
Imports FirstCareV5.c統計情報

Public Class c実績管理_事業者_推移グラフ
    Inherits c画面_基本


#Region " 変数定義 "
    '== 共通メンバー ==
    Public Const DB_TBL_NAME As String = "T_実績管理_単位数管理"
    Private mFindStr As String = "[FK_利用者] = '{0}'"
    Private mKey1 As String = ""
    Private mKey2 As String = ""
    Private mKey3 As String = ""
    Private mKey4 As String = ""
    Private mOrderStr As String = ""
    ''' <summary>
    ''' The graph form this screen drives. It is created in the constructor, handed to Run, and set
    ''' to Nothing by クライアントForm_Nothing, which is why the VisibleChanged handler tests for Nothing
    ''' first.
    ''' </summary>
    Private WithEvents クライアントForm As f実績管理_事業者_折れ線グラフ
    ''' <summary>
    ''' Office key of the last load. クライアントForm_Myプログラム開始 reloads only when the current key differs
    ''' from it, so handlers that need a reload for the same office set it to "" first.
    ''' </summary>
    Private mOld_FK_Jigyosyo As String

    ''' <summary>
    ''' Twelve month heading labels in slot order. Slot 0 is the oldest month and slot 11 the
    ''' selected month, so the order in which initControls adds them decides which label shows which
    ''' month.
    ''' </summary>
    Private m月別_見出し年月_リスト As New List(Of Label)
    ''' <summary>
    ''' Maps a service-type code to a colour panel. The panel's BackColor becomes that type's line
    ''' colour in the graph, and in service-provision mode the panel is made visible for the
    ''' office's own types. Several codes point at one panel, so paired and 総合事業 codes draw in the
    ''' colour of their base type.
    ''' </summary>
    Private mサービス種類色_リスト As _SS(Of Panel) = New _SS(Of Panel)(True)
    ''' <summary>
    ''' Largest monthly total across all entries, recomputed by InvokeData2Screen and passed as the
    ''' graph's maximum value.
    ''' </summary>
    Private m最高単位数 As Integer
    ''' <summary>
    ''' Set when the check boxes must be rebuilt from the next load's data: at start-up, and when
    ''' the shared list selects a different office. It is cleared after checkBoxサービス種類_有効無効化 runs.
    ''' </summary>
    Private mIsリフレッシュ_chkサービス種類 As Boolean
    ''' <summary>
    ''' Guards the one-time renewal of the office list on the first run of クライアントForm_Myプログラム開始.
    ''' </summary>
    Private mIs初回のみ As Boolean = True
    ''' <summary>
    ''' One row of the per-user aggregate: a user and a two-character service-type prefix, with
    ''' units for each of the twelve months in the displayed range.
    ''' </summary>
    Private Class c集計リスト_Data
        Public サービス種類 As String
        Public FK_利用者 As String
        Public 利用者名 As String
        Public 利用者かな As String
        ''' <summary>
        ''' Index 0 is eleven months before the selected month and index 11 is the selected month
        ''' itself, as computed in InvokeLoadData.
        ''' </summary>
        Public 月別_単位数(11) As Integer '単位数
        ''' <summary>
        ''' Adds units to the entry for this user and service-type prefix, creating the entry if
        ''' none exists. Rows with different full codes but the same first two characters therefore
        ''' merge into one entry. On a match the units are added, not assigned; a new entry is
        ''' filled with name and kana from the user cache and appended to io集計リスト.
        ''' </summary>
        Public Shared Function Create(ByVal iサービス種類 As String, ByVal iFK_利用者 As String, ByVal i月別Idx As Integer, ByVal i単位数 As Integer, ByVal io集計リスト As List(Of c集計リスト_Data)) As c集計リスト_Data
            ' Only the first two characters are kept, so every entry's サービス種類 holds a prefix such
            ' as "11" or "2A". The check-box rebuild and the graph grouping rely on this.
            iサービス種類 = Mid(iサービス種類, 1, 2)
            For Each wData As c集計リスト_Data In io集計リスト
                With wData
                    If iFK_利用者 = .FK_利用者 AndAlso _
                        Mid(iサービス種類, 1, 2) = Mid(.サービス種類, 1, 2) Then
                        .月別_単位数(i月別Idx) += i単位数
                        Return wData
                    End If
                End With
            Next
            Dim wRet As New c集計リスト_Data
            With wRet
                .サービス種類 = iサービス種類
                .FK_利用者 = iFK_利用者
                .月別_単位数(i月別Idx) = i単位数
                ' Name and kana are read once, when the entry is created. Kana is the family and
                ' given kana joined by a space, which is the sort key of cソート_利用者別集計_リスト.
                Dim u As cCashRiyosya = mCashManager.Get利用者情報(iFK_利用者)
                .利用者名 = u.simei
                .利用者かな = u.KanaSei & " " & u.KanaMei
            End With
            io集計リスト.Add(wRet)
            Return wRet
        End Function
    End Class
    ''' <summary>
    ''' Orders aggregate entries by kana for the user list in InvokeData2Screen.
    ''' </summary>
    Private Class cソート_利用者別集計_リスト
        Implements IComparer(Of c集計リスト_Data)
        ''' <summary>
        ''' Compares kana with the VB string operators. Entries with equal kana, such as one user
        ''' under two service types, return 0, and List.Sort does not keep their original order.
        ''' </summary>
        Public Function Compare1(ByVal x As c集計リスト_Data, ByVal y As c集計リスト_Data) As Integer Implements IComparer(Of c集計リスト_Data).Compare
            If x.利用者かな < y.利用者かな Then
                Return -1
            ElseIf x.利用者かな > y.利用者かな Then
                Return 1
            Else
                Return 0
            End If
        End Function
    End Class
    ''' <summary>
    ''' Rebuilt by each InvokeLoadData call and Nothing until the first load. InvokeData2Screen
    ''' sorts it in place after drawing the graph, and the painting handler walks it for each row.
    ''' </summary>
    Private 利用者別集計_リスト As List(Of c集計リスト_Data)

#Region "状態変数"
    ''' <summary>
    ''' True only while the base class handles a click in the shared list; reset right after.
    ''' </summary>
    Private mIs画面切替え直前 As Boolean = False
#End Region

#End Region

#Region " constructor "
    ''' <summary>
    ''' Creates the form, hides its controls until the first run, wires controls and handlers, then
    ''' registers the form with Run. No data is loaded here; the first load happens in
    ''' クライアントForm_Myプログラム開始.
    ''' </summary>
    Public Sub New()
        クライアントForm = New f実績管理_事業者_折れ線グラフ

        ' Controls stay hidden until クライアントForm_Myプログラム開始 shows them after its load.
        Me.初期処理前_コントロール非表示()

        '== コントロール初期化 ==
        Me.initControls()
        Me.AddHandler_Sub()

        ' Run receives the form and the load-complete flag only after initControls and
        ' AddHandler_Sub, so the form is fully wired when it is handed over.
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        Clear数値項目_デザイン値(クライアントForm)
        Dim wCtrlList As List(Of cItemData) = MyBase.CreateControlList()

    End Sub
#End Region

#Region " コントロール初期化 "
    ''' <summary>
    ''' Fills the month combo and builds the month label list and the code-to-colour map. In
    ''' service-provision mode it makes the check boxes and colour panels of the office's own
    ''' service types visible. It then creates the icon buttons, moves layout items by mode, and
    ''' flags the check boxes for a rebuild on the first load.
    ''' </summary>
    Private Sub initControls()

        Me.initCombo()
        With クライアントForm
            ' The short-term small-scale panel copies this colour on the next line, so both types
            ' share one line colour.
            .pnl小規模多.BackColor = Color.FromArgb(219, 183, 183)
            .pnl小規模_短期利用.BackColor = .pnl小規模多.BackColor

#Region "月別_見出し年月_リスト の生成"
            ' The label order here is the slot order: Label5 is slot 0, Label2 slot 1, and so on
            ' through Label15 at slot 11.
            For Each wLabel As Label In {.Label5, .Label2, .Label6, .Label7, .Label8, .Label9, .Label10, _
                                   .Label11, .Label12, .Label13, .Label14, .Label15}
                m月別_見出し年月_リスト.Add(wLabel)
            Next
#End Region

#Region "mサービス種類色_リスト の設定: 組み合わせ"

            ' The paired code 61 and the 総合事業 codes A1 to A4 reuse the visiting-care panel, so
            ' they are drawn in its colour; A5 to A8 do the same with the day-care panel below.
            mサービス種類色_リスト(11) = .pnl訪問介護
            mサービス種類色_リスト(61) = mサービス種類色_リスト(11)
            mサービス種類色_リスト("A1") = mサービス種類色_リスト(11)
            mサービス種類色_リスト("A2") = mサービス種類色_リスト(11)
            mサービス種類色_リスト("A3") = mサービス種類色_リスト(11)
            mサービス種類色_リスト("A4") = mサービス種類色_リスト(11)

            mサービス種類色_リスト(12) = .pnl訪問入浴
            mサービス種類色_リスト(62) = mサービス種類色_リスト(12)

            mサービス種類色_リスト(13) = .pnl訪問看護
            mサービス種類色_リスト(63) = mサービス種類色_リスト(13)

            mサービス種類色_リスト(14) = .pnl訪問リハ
            mサービス種類色_リスト(64) = mサービス種類色_リスト(14)

            mサービス種類色_リスト(15) = .pnl通所介護
            mサービス種類色_リスト(65) = mサービス種類色_リスト(15)
            mサービス種類色_リスト("A5") = mサービス種類色_リスト(15)
            mサービス種類色_リスト("A6") = mサービス種類色_リスト(15)
            mサービス種類色_リスト("A7") = mサービス種類色_リスト(15)
            mサービス種類色_リスト("A8") = mサービス種類色_リスト(15)

            mサービス種類色_リスト(16) = .pnl通所リハ
            mサービス種類色_リスト(66) = mサービス種類色_リスト(16)
            mサービス種類色_リスト(17) = .pnl用具貸与
            mサービス種類色_リスト(67) = mサービス種類色_リスト(17)

            '== サービス種類: 居宅介護支援による実績管理モードの場合、色つきコントロールが必要 ==
            mサービス種類色_リスト(21) = .pnl短期生活
            mサービス種類色_リスト(24) = mサービス種類色_リスト(21)
            mサービス種類色_リスト(22) = .pnl短期老健
            mサービス種類色_リスト(25) = mサービス種類色_リスト(22)
            mサービス種類色_リスト(23) = .pnl短期医療
            mサービス種類色_リスト(26) = mサービス種類色_リスト(23)
            mサービス種類色_リスト("2A") = .pnl短期医療院
            mサービス種類色_リスト("2B") = mサービス種類色_リスト("2A")


            mサービス種類色_リスト(31) = .pnl療養管理
            mサービス種類色_リスト(34) = mサービス種類色_リスト(31)
            mサービス種類色_リスト(38) = .pnlGH短期
            mサービス種類色_リスト(39) = mサービス種類色_リスト(38)

            mサービス種類色_リスト(27) = .pnl特定短期
            mサービス種類色_リスト(28) = .pnl地域特定短期


            'サービス種類: 夜間訪問, 認知通所, 小規模多, 定期巡回随時訪問介護看護, 複合型サービス
            mサービス種類色_リスト(71) = .pnl夜間訪問
            mサービス種類色_リスト(72) = .pnl認知通所
            mサービス種類色_リスト(74) = mサービス種類色_リスト(72)
            mサービス種類色_リスト(73) = .pnl小規模多
            mサービス種類色_リスト(75) = mサービス種類色_リスト(73)
            mサービス種類色_リスト(76) = .pnl定期巡回随時訪問介護看護
            mサービス種類色_リスト(77) = .pnl複合型サービス
            'サービス種類: 総合事業
            mサービス種類色_リスト(78) = .pnl地域通所
            '== 複合型サービス版_認証済み
            If fc_.Is複合型サービス版_認証済み Then
            End If

            'サービス種類: 小規模多機能(短期利用)
            mサービス種類色_リスト(68) = .pnl小規模_短期利用
            mサービス種類色_リスト(69) = mサービス種類色_リスト(68)
            'サービス種類: 看護小規模(短期利用)
            mサービス種類色_リスト(79) = .pnl看護小規模_短期利用
#End Region

            ' The map below keys each check box by code, with A1 to A4 pointing at the
            ' visiting-care box and A5 to A8 at the day-care box, so 総合事業 types reveal their base
            ' type's box.
            If FCLib.fc.Isサービス提供モード Then

                Dim wチェック_リスト As New _SS(Of CheckBox)(True)
                wチェック_リスト(11) = .chk訪問介護
                wチェック_リスト(12) = .chk訪問入浴
                wチェック_リスト(13) = .chk訪問看護
                wチェック_リスト(14) = .chk訪問リハ
                wチェック_リスト(15) = .chk通所介護
                wチェック_リスト(16) = .chk通所リハ
                wチェック_リスト(17) = .chk用具貸与

                wチェック_リスト(21) = .chk短期生活
                wチェック_リスト(22) = .chk短期老健
                wチェック_リスト(23) = .chk短期医療
                wチェック_リスト("2A") = .chk短期医療院

                wチェック_リスト(27) = .chk特定短期
                wチェック_リスト(28) = .chk地域特定短期

                wチェック_リスト(31) = .chk療養管理
                wチェック_リスト(38) = .chkGH短期

                wチェック_リスト(71) = .chk夜間訪問
                wチェック_リスト(72) = .chk認知通所
                wチェック_リスト(73) = .chk小規模多
                wチェック_リスト(76) = .chk定期巡回随時訪問介護看護
                wチェック_リスト(77) = .chk複合型サービス
                wチェック_リスト(78) = .chk地域通所
                wチェック_リスト(68) = .chk小規模_短期利用
                wチェック_リスト(79) = .chk看護小規模_短期利用

                '== 総合事業(訪問) ==
                wチェック_リスト("A1") = .chk訪問介護
                wチェック_リスト("A2") = .chk訪問介護
                wチェック_リスト("A3") = .chk訪問介護
                wチェック_リスト("A4") = .chk訪問介護
                '== 総合事業(通所) ==
                wチェック_リスト("A5") = .chk通所介護
                wチェック_リスト("A6") = .chk通所介護
                wチェック_リスト("A7") = .chk通所介護
                wチェック_リスト("A8") = .chk通所介護

                With mCashManager.mJisyaJoho
                    ' Codes with no check box in the map are skipped; a matching box and its
                    ' colour panel are made visible.
                    For Each kvp件 As KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報) In .GetList_サービス提供分のみ自社事業所_保険外サービスを含まない()
                        Dim wSvcKey As String = kvp件.Key
                        If wチェック_リスト(wSvcKey) IsNot Nothing Then
                            wチェック_リスト(wSvcKey).Visible = True
                            mサービス種類色_リスト(wSvcKey).Visible = True
                            ' A code with no own office after authentication keeps its box visible
                            ' but disabled. InvokeLoadData likewise skips such codes in
                            ' service-provision mode.
                            If "" = mCashManager.認証適用後のサービス種類別自社FK_事業所List(wSvcKey) Then
                                wチェック_リスト(wSvcKey).Enabled = False
                            End If
                        End If
                    Next
                End With


            End If


        End With
        Me.initIconサービス種類()


        With クライアントForm
            If FCLib.fc.Isサービス提供モード Then
                ' In service-provision mode the total-colour swatch and its label move to a fixed
                ' position and the office-trend button is relabelled. In the other mode the
                ' own-trend button is hidden when the small-scale multifunction edition is
                ' authenticated.
                .panel合計色.Left = 62
                .panel合計色.Top = 357
                .lbl合計色.Left = 76
                .lbl合計色.Top = .panel合計色.Top
                'サービス提供モードの場合、事業者別の推移を表示
                .btn事業者別推移._My文字列 = "支援事業者別推移"
                .btn自社実績推移.Visible = True
            Else
                .btn自社実績推移.Visible = True
                If FCLib.fc.Is小規模多機能版_認証済み Then
                    .btn自社実績推移.Visible = False
                End If
            End If

            If FCLib.fc.Isサービス提供モード AndAlso FCLib.fc.Is小規模多機能版_認証済み Then
            End If
        End With
        ' Makes the first load rebuild the check boxes from the data.
        Me.mIsリフレッシュ_chkサービス種類 = True
    End Sub

    ''' <summary>
    ''' Attaches the form-level handlers once. The check-box handlers go through
    ''' addHandler_chkサービス種類 so they can be detached and reattached during rebuilds.
    ''' </summary>
    Private Sub AddHandler_Sub()
        With クライアントForm
            AddHandler .VisibleChanged, AddressOf クライアントForm_最小化
            AddHandler .cmb対象年月.SelectedIndexChanged, AddressOf クライアントForm_cmb対象年月Click
            Me.addHandler_chkサービス種類()
            AddHandler .My一覧SelectList1._MyPainting, AddressOf クライアントForm_My一覧リスト_MyPainting
            AddHandler .btn利用者別推移._MyClick, AddressOf クライアントForm_btn利用者別一覧_Click
            AddHandler .btn自社実績推移._MyClick, AddressOf クライアントForm_btn自社支援一覧_Click
        End With
    End Sub

#End Region

#Region " クライアントプログラム "
    ''' <summary>
    ''' Runs on entry to the screen and after any change of month, check box or office. The load,
    ''' draw and check-box rebuild run under a wait cursor, and only when the office key has changed
    ''' since the last load. Showing and enabling controls, permission checks, the office panel and
    ''' icon layout run on every call.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        With クライアントForm
#Region "'== 事業所名ラベルの更新 == "
            '事業所名: mCashManager Indexer (PK_Jigyosyo) によって、キャッシュデータを取得
            If Me.mIs初回のみ Then
                m事業所リスト.事業者_実績推移グラフ専用_Renew事業所リスト()
                Me.mIs初回のみ = False
            End If

            Dim signJigyosyo_FK_Jigyosyo As String = mFirstCare_共通情報.Selected事業所Key
            Dim pk直前_支援事業所 As String = m事業所リスト.GetClick直前の事業所Key値

            ' When the shared list has no previously clicked office, the key is cleared so this
            ' run starts with no office, at the head of the list.
            If "" = pk直前_支援事業所 Then
                '一覧リストの先頭にて初期化
                signJigyosyo_FK_Jigyosyo = ""
            End If
#End Region

            ' This comparison with the last loaded key is what skips reloading on repeated calls
            ' for the same office.
            If Me.mOld_FK_Jigyosyo <> signJigyosyo_FK_Jigyosyo Then
                Me.mOld_FK_Jigyosyo = signJigyosyo_FK_Jigyosyo
                Using New cWaitカーソル(クライアントForm, True)
                    ' InvokeLoadData builds its filters from mFirstCare_共通情報.Selected事業所Key and
                    ' the check boxes. InvokeData2Screen must follow it because it reads the list
                    ' the load just rebuilt.
                    Me.InvokeLoadData(, signJigyosyo_FK_Jigyosyo)
                    Me.InvokeData2Screen()

                    ' Rebuilding the boxes after the load lets them reflect which service types
                    ' the loaded data contains.
                    If Me.mIsリフレッシュ_chkサービス種類 Then
                        Me.checkBoxサービス種類_有効無効化()
                        Me.mIsリフレッシュ_chkサービス種類 = False
                    End If
                End Using
            End If

            '== 初期処理後: コントロール全表示 ==
            Me.初期処理前_コントロール全表示(New Control() {
                .baseサービス種類別プロパティ,
                .panel色情報_グラフ線色,
                .panel色情報リスト背景色,
                .btn自社実績推移})

            '== コントロール初期化(有効化) ==

            Dim is事業所選択あり As Boolean = ("" <> mFirstCare_共通情報.Selected事業所Key)
            ' These controls are enabled only when an office is selected. The two trend buttons
            ' are then limited further by the user's permissions.
            MyBase.初期状態_コントロール全有効化(is事業所選択あり, New Control() { _
                .chk訪問介護, .chk訪問入浴, .chk訪問看護, .chk訪問リハ, .chk通所介護, .chk通所リハ, .chk用具貸与, _
                .chk短期生活, .chk短期老健, .chk短期医療, .chk短期医療院, _
                .chk療養管理, .chkGH短期, .chk特定短期, .chk地域特定短期, .chk夜間訪問, .chk認知通所, .chk小規模多, _
                .btn利用者別推移, .btn事業者別推移, .btn自社実績推移, _
                .chk定期巡回随時訪問介護看護, _
                .chk複合型サービス, _
                .chk小規模_短期利用, _
                .chk看護小規模_短期利用, _
                .chk地域通所})
            .btn利用者別推移.Enabled = PropRes.IsUser推移グラフ_利用者別
            .btn自社実績推移.Enabled = PropRes.IsUser推移グラフ_自社実績推移

            'クライアント固有のActiveなボタンを設定(要最前面)
            Me.Notifyカテゴリ別共通リスト_Refresh()

            ' Updates the office name and kana labels for the key used in this run, which may be
            ' "" at the head of the list.
            Call Me.bcShow利用者パネル(signJigyosyo_FK_Jigyosyo)

            .Focus()

            ' Icons are laid out last, for the office currently selected in the shared
            ' information.
            Me.ShowIconサービス種類()

        End With
    End Sub
#End Region

#Region " サービス種類 関連 "

    ''' <summary>
    ''' Fills the month combo. Its items' internal keys are the dates that InvokeLoadData and
    ''' InvokeData2Screen parse.
    ''' </summary>
    Private Sub initCombo()
        Call c統計情報.MakeCombo基準年月(クライアントForm.cmb対象年月, 0, Date.MinValue)
    End Sub
    ''' <summary>
    ''' Unchecks and disables every service-type box, then enables those whose type occurs in
    ''' 利用者別集計_リスト. Handlers are detached first so these changes do not each trigger a reload
    ''' through クライアントForm_chkサービス種類Click.
    ''' </summary>
    Private Sub checkBoxサービス種類_有効無効化()
        With クライアントForm
            Call Me.removeHandler_chkサービス種類()

            ' Each box is entered under its main code and its paired code, so a lookup by either
            ' code in the loop below reaches the same box.
            Dim chkｻｰﾋﾞｽ種類_ByサービスKey As New _SS(Of CheckBox)(True)

            chkｻｰﾋﾞｽ種類_ByサービスKey(11) = .chk訪問介護
            chkｻｰﾋﾞｽ種類_ByサービスKey(61) = chkｻｰﾋﾞｽ種類_ByサービスKey(11)
            chkｻｰﾋﾞｽ種類_ByサービスKey(11).Enabled = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(11).Checked = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(12) = .chk訪問入浴
            chkｻｰﾋﾞｽ種類_ByサービスKey(62) = chkｻｰﾋﾞｽ種類_ByサービスKey(12)
            chkｻｰﾋﾞｽ種類_ByサービスKey(12).Enabled = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(12).Checked = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(13) = .chk訪問看護
            chkｻｰﾋﾞｽ種類_ByサービスKey(63) = chkｻｰﾋﾞｽ種類_ByサービスKey(13)
            chkｻｰﾋﾞｽ種類_ByサービスKey(13).Enabled = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(13).Checked = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(14) = .chk訪問リハ
            chkｻｰﾋﾞｽ種類_ByサービスKey(64) = chkｻｰﾋﾞｽ種類_ByサービスKey(14)
            chkｻｰﾋﾞｽ種類_ByサービスKey(14).Enabled = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(14).Checked = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(15) = .chk通所介護
            chkｻｰﾋﾞｽ種類_ByサービスKey(65) = chkｻｰﾋﾞｽ種類_ByサービスKey(15)
            chkｻｰﾋﾞｽ種類_ByサービスKey(15).Enabled = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(15).Checked = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(16) = .chk通所リハ
            chkｻｰﾋﾞｽ種類_ByサービスKey(66) = chkｻｰﾋﾞｽ種類_ByサービスKey(16)
            chkｻｰﾋﾞｽ種類_ByサービスKey(16).Enabled = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(16).Checked = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(17) = .chk用具貸与
            chkｻｰﾋﾞｽ種類_ByサービスKey(67) = chkｻｰﾋﾞｽ種類_ByサービスKey(17)
            chkｻｰﾋﾞｽ種類_ByサービスKey(17).Enabled = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(17).Checked = False

            chkｻｰﾋﾞｽ種類_ByサービスKey(21) = .chk短期生活
            chkｻｰﾋﾞｽ種類_ByサービスKey(24) = chkｻｰﾋﾞｽ種類_ByサービスKey(21)
            chkｻｰﾋﾞｽ種類_ByサービスKey(21).Enabled = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(21).Checked = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(22) = .chk短期老健
            chkｻｰﾋﾞｽ種類_ByサービスKey(25) = chkｻｰﾋﾞｽ種類_ByサービスKey(22)
            chkｻｰﾋﾞｽ種類_ByサービスKey(22).Enabled = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(22).Checked = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(23) = .chk短期医療
            chkｻｰﾋﾞｽ種類_ByサービスKey(26) = chkｻｰﾋﾞｽ種類_ByサービスKey(23)
            chkｻｰﾋﾞｽ種類_ByサービスKey(23).Enabled = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(23).Checked = False
            chkｻｰﾋﾞｽ種類_ByサービスKey("2A") = .chk短期医療院
            chkｻｰﾋﾞｽ種類_ByサービスKey("2B") = chkｻｰﾋﾞｽ種類_ByサービスKey("2A")
            chkｻｰﾋﾞｽ種類_ByサービスKey("2A").Enabled = False
            chkｻｰﾋﾞｽ種類_ByサービスKey("2A").Checked = False

            chkｻｰﾋﾞｽ種類_ByサービスKey(31) = .chk療養管理
            chkｻｰﾋﾞｽ種類_ByサービスKey(34) = chkｻｰﾋﾞｽ種類_ByサービスKey(31)
            chkｻｰﾋﾞｽ種類_ByサービスKey(31).Enabled = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(31).Checked = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(38) = .chkGH短期
            chkｻｰﾋﾞｽ種類_ByサービスKey(39) = chkｻｰﾋﾞｽ種類_ByサービスKey(38)
            chkｻｰﾋﾞｽ種類_ByサービスKey(38).Enabled = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(38).Checked = False

            chkｻｰﾋﾞｽ種類_ByサービスKey(27) = .chk特定短期
            chkｻｰﾋﾞｽ種類_ByサービスKey(27).Enabled = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(27).Checked = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(28) = .chk地域特定短期
            chkｻｰﾋﾞｽ種類_ByサービスKey(28).Enabled = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(28).Checked = False

            chkｻｰﾋﾞｽ種類_ByサービスKey(71) = .chk夜間訪問
            chkｻｰﾋﾞｽ種類_ByサービスKey(71).Enabled = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(71).Checked = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(72) = .chk認知通所
            chkｻｰﾋﾞｽ種類_ByサービスKey(74) = chkｻｰﾋﾞｽ種類_ByサービスKey(72)
            chkｻｰﾋﾞｽ種類_ByサービスKey(72).Enabled = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(72).Checked = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(73) = .chk小規模多
            chkｻｰﾋﾞｽ種類_ByサービスKey(75) = chkｻｰﾋﾞｽ種類_ByサービスKey(73)
            chkｻｰﾋﾞｽ種類_ByサービスKey(73).Enabled = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(73).Checked = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(76) = .chk定期巡回随時訪問介護看護
            chkｻｰﾋﾞｽ種類_ByサービスKey(76).Enabled = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(76).Checked = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(77) = .chk複合型サービス
            chkｻｰﾋﾞｽ種類_ByサービスKey(77).Enabled = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(77).Checked = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(78) = .chk地域通所
            chkｻｰﾋﾞｽ種類_ByサービスKey(78).Enabled = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(78).Checked = False

            chkｻｰﾋﾞｽ種類_ByサービスKey(68) = .chk小規模_短期利用
            chkｻｰﾋﾞｽ種類_ByサービスKey(69) = chkｻｰﾋﾞｽ種類_ByサービスKey(68)
            chkｻｰﾋﾞｽ種類_ByサービスKey(68).Enabled = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(68).Checked = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(79) = .chk看護小規模_短期利用
            chkｻｰﾋﾞｽ種類_ByサービスKey(79).Enabled = False
            chkｻｰﾋﾞｽ種類_ByサービスKey(79).Checked = False

            ' With no data loaded yet, every box is left disabled and unchecked.
            If Me.利用者別集計_リスト Is Nothing Then
                Exit Sub
            End If

            ' Entries hold two-character codes (see c集計リスト_Data.Create).
            For Each wItem In Me.利用者別集計_リスト
                Dim wSvc As String = Mid(wItem.サービス種類, 1, 2)
                Dim i介護度 As Integer = 0

                ' A 総合事業 code is mapped to its 居宅 service type and converted to an integer key, so
                ' it enables the box of that base type.
                If c請求_基本.Is総合事業サービス種類(wSvc) Then
                    chkｻｰﾋﾞｽ種類_ByサービスKey(fc.ToInt(c請求_基本.Get総合支援To居宅_サービス種類(wSvc), False)).Enabled = True
                ElseIf Integer.TryParse(wItem.サービス種類, i介護度) Then
                    chkｻｰﾋﾞｽ種類_ByサービスKey(i介護度).Enabled = True
                Else
                    chkｻｰﾋﾞｽ種類_ByサービスKey(wSvc).Enabled = True
                End If

            Next

            ' Handlers are reattached only after all boxes are set, so later user clicks reload
            ' again.
            Me.addHandler_chkサービス種類()

        End With
    End Sub
    ''' <summary>
    ''' Must list the same boxes, under the same mode conditions, as addHandler_chkサービス種類. A box
    ''' attached there but not detached here would gain another subscription on every rebuild and
    ''' reload more than once per click.
    ''' </summary>
    Private Sub removeHandler_chkサービス種類()
        With クライアントForm
            RemoveHandler .chk訪問介護.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
            RemoveHandler .chk訪問入浴.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
            RemoveHandler .chk訪問看護.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
            RemoveHandler .chk訪問リハ.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
            RemoveHandler .chk通所介護.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
            RemoveHandler .chk通所リハ.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
            RemoveHandler .chk用具貸与.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click

            RemoveHandler .chk療養管理.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
            RemoveHandler .chk夜間訪問.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
            RemoveHandler .chk認知通所.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
            RemoveHandler .chk地域通所.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
            ' The short-stay, group-home, specific-facility, small-scale, periodic and combined
            ' boxes are detached here only in 居宅支援 mode. Otherwise at most one of the combined or
            ' small-scale boxes is handled, depending on the authenticated edition.
            If FCLib.fc.Is居宅支援モード Then

                RemoveHandler .chk短期生活.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                RemoveHandler .chk短期老健.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                RemoveHandler .chk短期医療.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                RemoveHandler .chk短期医療院.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click

                RemoveHandler .chkGH短期.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                RemoveHandler .chk特定短期.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                RemoveHandler .chk地域特定短期.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click

                '7サービス追加分はここより下
                RemoveHandler .chk小規模多.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                RemoveHandler .chk定期巡回随時訪問介護看護.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                RemoveHandler .chk複合型サービス.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click

            Else
                If fc_.Is複合型サービス版_認証済み Then
                    RemoveHandler .chk複合型サービス.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click

                ElseIf FCLib.fc.Is小規模多機能版_認証済み Then
                    '複合型では無い
                    RemoveHandler .chk小規模多.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                End If
            End If


            RemoveHandler .chk小規模_短期利用.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
            RemoveHandler .chk看護小規模_短期利用.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click


        End With
    End Sub

    ''' <summary>
    ''' Both trend buttons dispatch to the same trend-graph sheet through Run.DispatchPage. They
    ''' differ only in the third argument: 0 here and 2 in the handler below.
    ''' </summary>
    Private Sub クライアントForm_btn利用者別一覧_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Run.DispatchPage(en.タブボタン_番号.実績管理, en.タブシート_番号.実績管理_推移グラフ, 0, False)
    End Sub
    Private Sub クライアントForm_btn自社支援一覧_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Run.DispatchPage(en.タブボタン_番号.実績管理, en.タブシート_番号.実績管理_推移グラフ, 2, False)
    End Sub
    ''' <summary>
    ''' Detaches itself during the reload so that changes the run makes to the combo do not reenter
    ''' this handler. It also clears mOld_FK_Jigyosyo so the hub's key comparison sees a change for
    ''' the selected office and reloads it for the new month.
    ''' </summary>
    Private Sub クライアントForm_cmb対象年月Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With クライアントForm
            RemoveHandler .cmb対象年月.SelectedIndexChanged, AddressOf クライアントForm_cmb対象年月Click

            Me.mOld_FK_Jigyosyo = ""
            Call Me.クライアントForm_Myプログラム開始()

            AddHandler .cmb対象年月.SelectedIndexChanged, AddressOf クライアントForm_cmb対象年月Click
        End With
    End Sub
    ''' <summary>
    ''' Counterpart of removeHandler_chkサービス種類. Every box wired here reloads the data through
    ''' クライアントForm_chkサービス種類Click when its checked state changes.
    ''' </summary>
    Private Sub addHandler_chkサービス種類()
        With クライアントForm
            AddHandler .chk訪問介護.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
            AddHandler .chk訪問入浴.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
            AddHandler .chk訪問看護.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
            AddHandler .chk訪問リハ.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
            AddHandler .chk通所介護.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
            AddHandler .chk通所リハ.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
            AddHandler .chk用具貸与.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click

            AddHandler .chk療養管理.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
            AddHandler .chk夜間訪問.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
            AddHandler .chk認知通所.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
            AddHandler .chk地域通所.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
            ' Only in 居宅支援 mode do the short-stay, group-home and specific-facility boxes get a
            ' handler; in the other mode, toggling them does not reload.
            If FCLib.fc.Is居宅支援モード Then
                AddHandler .chk短期生活.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                AddHandler .chk短期老健.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                AddHandler .chk短期医療.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                AddHandler .chk短期医療院.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click

                AddHandler .chkGH短期.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                AddHandler .chk特定短期.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                AddHandler .chk地域特定短期.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click

                '7サービス追加分
                AddHandler .chk小規模多.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                AddHandler .chk定期巡回随時訪問介護看護.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                AddHandler .chk複合型サービス.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
            Else
                If fc_.Is複合型サービス版_認証済み Then
                    AddHandler .chk複合型サービス.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                ElseIf FCLib.fc.Is小規模多機能版_認証済み Then
                    '複合型では無い
                    AddHandler .chk小規模多.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                End If
            End If


            AddHandler .chk小規模_短期利用.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
            AddHandler .chk看護小規模_短期利用.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click

        End With
    End Sub
    ''' <summary>
    ''' Clearing the remembered key makes クライアントForm_Myプログラム開始 reload with the new box selection.
    ''' The boxes are not rebuilt because mIsリフレッシュ_chkサービス種類 is not set.
    ''' </summary>
    Private Sub クライアントForm_chkサービス種類Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.mOld_FK_Jigyosyo = ""
        Call Me.クライアントForm_Myプログラム開始()
    End Sub
    ''' <summary>
    ''' Builds and runs the query for the twelve months ending at the selected month, then refills
    ''' 利用者別集計_リスト. In 居宅支援 mode it filters on the selected office as provider and on the ticked
    ''' service types. In service-provision mode it filters each service type on the office's own
    ''' provider key for that type. Rows are then screened against the user's insurance card and
    ''' bucketed by month.
    ''' </summary>
    Public Sub InvokeLoadData( _
        Optional ByVal findStr As String = "", _
        Optional ByVal key1 As String = "", _
        Optional ByVal key2 As String = "", _
        Optional ByVal key3 As String = "", _
        Optional ByVal key4 As String = "", _
        Optional ByVal orderStr As String = "")
        'データの取得
        Dim adoObj_利用者 As cAdo = FCLib.fc.AdoObj_Upd()

        Dim sql件数 As String = ""
        Dim sql利用者 As String = ""
        Dim sqlSvc As String = ""
        Dim wSql As New cSqlString
        '== サービス種類 ==
        Dim 事業所番号 As String = ""
        With クライアントForm
            ' The box array and wSvcKeyList are parallel: box i owns codes wSvcKeyList(2*i) and
            ' wSvcKeyList(2*i+1), so adding a box means adding a pair of codes at the matching
            ' position. Types without a paired code repeat their own code, as in "27", "27".
            Dim wChkサービス種類() As CheckBox = {.chk訪問介護, .chk訪問入浴, .chk訪問看護, .chk訪問リハ, .chk通所介護, .chk通所リハ, .chk用具貸与, _
                .chk短期生活, .chk短期老健, .chk短期医療, .chk短期医療院, .chk療養管理, .chkGH短期, .chk特定短期, .chk地域特定短期, .chk夜間訪問, .chk認知通所, .chk小規模多, _
                .chk定期巡回随時訪問介護看護, .chk複合型サービス, .chk小規模_短期利用, .chk看護小規模_短期利用, .chk地域通所}
            Dim wSvcKeyList As String() = {"11", "61", "12", "62", "13", "63", "14", "64", "15", "65", "16", "66", "17", "67", _
                "21", "24", "22", "25", "23", "26", "2A", "2B", "31", "34", "38", "39", _
                "27", "27", "28", "28", "71", "71", "72", "74", "73", "75", "76", "76", _
                "77", "77", "68", "69", "79", "79", "78", "78"}

            ' Keyed by a base service code; each value lists the 総合事業 codes added to the query
            ' alongside that base type.
            Dim ds総合事業 As Dictionary(Of String, String()) = c推移グラフUtility.create総合事業種類List()

            ' 居宅支援 mode: the selected office is the provider filter, and the ticked boxes supply
            ' the two-character codes collected in wSql.
            If FCLib.fc.Is居宅支援モード Then

                '== サービス種類指定 ==
                'サービス提供事業所番号
                '無効にならず、チェックON の JIgyosyoKey
                sql件数 = String.Format(" And [FK_サービス提供事業所番号] = '{0}' ", Replace(mFirstCare_共通情報.Selected事業所Key, "'", "''"))

                For i介護度 = 0 To wChkサービス種類.Length - 1
                    If wChkサービス種類(i介護度).Checked Then '有効であり、チェックON の指定分だけ検索対象とする
                        wSql.Add(wSvcKeyList(i介護度 * 2), "'", ",", "")
                        ' For "78", the second code comes from Get居宅To予防_サービス種類_For78 instead of
                        ' the list pair, and the 総合事業 codes listed under "15" are added with it.
                        If wSvcKeyList(i介護度 * 2) = "78" Then
                            wSql.Add(c請求_基本.Get居宅To予防_サービス種類_For78(wSvcKeyList(i介護度 * 2)), "'", ",", "")
                            '総合事業 を 78の予防サービス集約させる
                            If ds総合事業.ContainsKey("15") Then
                                For Each u As String In ds総合事業("15")
                                    wSql.Add(u, "'", ",", "")
                                Next
                            End If

                        Else
                            ' Other boxes add their paired code and any 総合事業 codes listed under
                            ' their main code.
                            wSql.Add(wSvcKeyList(i介護度 * 2 + 1), "'", ",", "")
                            '総合事業 を 7サービス集約させる
                            If ds総合事業.ContainsKey(wSvcKeyList(i介護度 * 2)) Then
                                For Each u As String In ds総合事業(wSvcKeyList(i介護度 * 2))
                                    wSql.Add(u, "'", ",", "")
                                Next
                            End If
                        End If
                    End If
                Next

                ' The collected codes are matched against the first two characters of サービス種類コード.
                sqlSvc = wSql.Text("SubString([サービス種類コード], 1, 2)", True, True)
            Else
                '== サービス提供モード指定 ==
                'サービス種類: 
                ' 事業所番号 FROM 自社事業所    <-- mFirstCare_共通情報.Selected事業所Key
                Dim wサービス事業所情報 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mFirstCare_共通情報.Selected事業所Key)
                事業所番号 = wサービス事業所情報.事業所番号
                '== チェックが１つもない場合、全てを表示する == 
                Dim chkａｌｌ対象 As Boolean = True
                ' Service-provision mode: when no box is ticked, every eligible type is queried,
                ' so an untouched screen shows all of the office's own types.
                For i介護度 As Integer = 0 To wChkサービス種類.Length - 1
                    If wChkサービス種類(i介護度).Checked Then '有効であり、チェックON の指定分だけ検索対象とする
                        chkａｌｌ対象 = False
                        Exit For
                    End If
                Next
                ' A box is skipped when neither of its codes has an own office after
                ' authentication. Otherwise each selected code adds an OR clause pairing the code
                ' prefix with the own provider key for that code, so a type is counted only from
                ' the office registered for it.
                For i介護度 As Integer = 0 To wChkサービス種類.Length - 1
                    '個別包括支援の場合は表示しない
                    If "" = mCashManager.認証適用後のサービス種類別自社FK_事業所List(wSvcKeyList(i介護度 * 2)) AndAlso _
                            "" = mCashManager.認証適用後のサービス種類別自社FK_事業所List(wSvcKeyList(i介護度 * 2 + 1)) Then
                        Continue For
                    End If

                    If chkａｌｌ対象 OrElse _
                            wChkサービス種類(i介護度).Checked Then '有効であり、チェックON の指定分だけ検索対象とする

                        If "" <> sqlSvc Then sqlSvc &= " Or "
                        ' "78" is joined by its code from Get居宅To予防_サービス種類_For78 and by the 総合事業
                        ' codes under "15", each with its own provider key.
                        If wSvcKeyList(i介護度 * 2) = "78" Then
                            '78,116,117'(サービス提供 )
                            sqlSvc &= String.Format( _
                                "(SubString([サービス種類コード], 1, 2) = '{0}' And [FK_サービス提供事業所番号] = '{1}')", _
                                wSvcKeyList(i介護度 * 2), Replace(mCashManager.認証適用後のサービス種類別自社FK_事業所List(wSvcKeyList(i介護度 * 2)), "'", "''"))
                            sqlSvc &= String.Format( _
                                " Or (SubString([サービス種類コード], 1, 2) = '{0}' And [FK_サービス提供事業所番号] = '{1}')", _
                                c請求_基本.Get居宅To予防_サービス種類_For78(wSvcKeyList(i介護度 * 2)), Replace(mCashManager.認証適用後のサービス種類別自社FK_事業所List(c請求_基本.Get居宅To予防_サービス種類_For78(wSvcKeyList(i介護度 * 2))), "'", "''"))
                            '== 追加(総合事業: 通所リハ => (通所介護、運動器機能向上、栄養改善、口腔機能向上) ==
                            If ds総合事業.ContainsKey("15") Then
                                '通所リハ
                                For Each u In ds総合事業("15")
                                    sqlSvc &= String.Format( _
                                        " Or (SubString([サービス種類コード], 1, 2) = '{0}' And [FK_サービス提供事業所番号] = '{1}')", _
                                        u, Replace(mCashManager.認証適用後のサービス種類別自社FK_事業所List(u), "'", "''"))
                                Next
                            End If
                        Else
                            '== (総合支援) と (居宅介護支援) 双方 ==
                            sqlSvc &= String.Format( _
                                "(SubString([サービス種類コード], 1, 2) = '{0}' And [FK_サービス提供事業所番号] = '{1}')", _
                                wSvcKeyList(i介護度 * 2), Replace(mCashManager.認証適用後のサービス種類別自社FK_事業所List(wSvcKeyList(i介護度 * 2)), "'", "''"))
                            sqlSvc &= String.Format( _
                                " Or (SubString([サービス種類コード], 1, 2) = '{0}' And [FK_サービス提供事業所番号] = '{1}')", _
                                wSvcKeyList(i介護度 * 2 + 1), Replace(mCashManager.認証適用後のサービス種類別自社FK_事業所List(wSvcKeyList(i介護度 * 2 + 1)), "'", "''"))
                            '== 追加(総合事業: 7サービス) ==
                            If ds総合事業.ContainsKey(wSvcKeyList(i介護度 * 2)) Then
                                For Each u In ds総合事業(wSvcKeyList(i介護度 * 2))
                                    sqlSvc &= String.Format( _
                                        " Or (SubString([サービス種類コード], 1, 2) = '{0}' And [FK_サービス提供事業所番号] = '{1}')", _
                                        u, Replace(mCashManager.認証適用後のサービス種類別自社FK_事業所List(u), "'", "''"))
                                Next
                            End If
                        End If
                    End If
                Next
                ' The OR chain is wrapped in parentheses so it binds as one AND condition after
                ' the date range. With nothing selected, no service filter is added.
                If "" <> sqlSvc Then
                    sqlSvc = " And (" & sqlSvc & ")"
                End If

            End If
        End With


        ' The selected combo item's internal key is the end month, and the range starts eleven
        ' months earlier. For selected month 3, DateSerial receives month 3 - 11 = -8 and rolls
        ' back to month 4 of the previous year, so the range spans twelve months inclusive.
        Dim 開始月 As Date = DateJp.CDate(DirectCast(クライアントForm.cmb対象年月.SelectedItem, FCLib.cComboData).内部キー)
        '★月が変わってもデータが取れるように 11 ということにする。
        Dim 年月 As Date = DateSerial(FCLib.fc.d日付関係.西暦Y_Int(開始月), FCLib.fc.d日付関係.西暦M_Int(開始月) - 11, 1)

        ' Sums 訪通_当月単位数 per month, full service code and user between the start and end year-month
        ' integers. The output of mAdo.AdoMakeSqlWhere precedes the date range, followed by the
        ' provider filter (set only in 居宅支援 mode) and the service filter.
        sql利用者 = String.Format( _
            "Select [年月],[FK_利用者],[サービス種類コード],Sum([訪通_当月単位数]) As [当月単位数] From [{0}] {1} [年月] between '{3}' And '{4}' {2} {5} Group By [年月], [サービス種類コード], [FK_利用者] Order By [年月], [サービス種類コード]", _
            DB_TBL_NAME, mAdo.AdoMakeSqlWhere("", False), sql件数, fc.d日付関係.西暦YM_Int(年月), fc.d日付関係.西暦YM_Int(開始月), sqlSvc)

        利用者別集計_リスト = New List(Of c集計リスト_Data)
        ' Each run starts from a new list, so entries from a previous office or month do not carry
        ' over.
        With adoObj_利用者
            .GetRs(sql利用者)
            While Not .EOF
                ' Rows with zero or negative units are dropped, so no entry is created for them.
                If 0 < mAdo.Null2Int(.GetInt("当月単位数")) Then
                    Dim u As cCashRiyosya = mCashManager.Get利用者情報(.GetString("FK_利用者"))
                    ' The insurance card in force at the end of the row's month decides whether
                    ' the row counts.
                    Dim w保険証 As cCashHokensyo = u.GetHokensyoInf(fc.d日付関係.西暦YM_Int2Date月末(.GetInt("年月")), False, "")
                    ' In 居宅支援 mode, rows are skipped when the card has an empty insured number or
                    ' is marked IsTajigyosyo.
                    If FCLib.fc.Is居宅支援モード Then
                        If "" = w保険証.HihoNo OrElse _
                                w保険証.IsTajigyosyo Then
                            GoTo label_Skip
                        End If
                    End If
                    ' In service-provision mode, the card's SiteiJigyosyoNo43_Jno must equal the
                    ' selected office's number, and no row counts when that number is "".
                    If FCLib.fc.Isサービス提供モード Then
                        If "" = 事業所番号 OrElse _
                                w保険証.SiteiJigyosyoNo43_Jno <> 事業所番号 Then
                            GoTo label_Skip
                        End If
                    End If
                    Dim i年月 As Integer = .GetInt("年月")
                    ' Year-months below 200001 are ignored.
                    If 200001 <= i年月 Then
                        Dim dt年月 As Date = DateSerial(CInt(i年月 / 100), i年月 Mod 100, 1)
                        ' Year-months are turned into month counts (year*12+month) so the slot is
                        ' a plain difference. With the range starting at month 4 of year Y, a row
                        ' for month 3 of year Y+1 gives (Y+1)*12+3 - (Y*12+4) = 11, the last slot.
                        ' CInt(i年月 / 100) yields the year because the fraction is at most .12 and
                        ' rounds down.
                        i年月 = CInt(i年月 / 100) * 12 + (i年月 Mod 100)
                        Dim iw年月_0開始 As Integer = fc.d日付関係.西暦YM_Int(年月)
                        iw年月_0開始 = CInt(iw年月_0開始 / 100) * 12 + (iw年月_0開始 Mod 100)

                        Dim iIdx As Integer = i年月 - iw年月_0開始
                        ' The between filter in the query keeps iIdx within 0 to 11.
                        c集計リスト_Data.Create(.GetString("サービス種類コード"), .GetString("FK_利用者"), iIdx, mAdo.Null2Int(.GetInt("当月単位数")), Me.利用者別集計_リスト)
                    End If
                End If

label_Skip:
                .MoveNext()
            End While
        End With

    End Sub
    ''' <summary>
    ''' Draws the loaded list: monthly totals and entry counts, month headings, one graph line per
    ''' two-character service type, the kana-sorted user list and the per-month count labels. It
    ''' expects 利用者別集計_リスト to have been filled by InvokeLoadData.
    ''' </summary>
    Public Overrides Sub InvokeData2Screen()

        With クライアントForm


            Dim 合計単位数_List(11) As Integer, 利用者数_List(11) As Integer
            Dim idx0 As Integer

#Region " list の集計 "
            ' Counts are per entry, not per distinct user: a user with units under two service
            ' types in one month adds 2 to that month's count.
            For Each wData In Me.利用者別集計_リスト
                For idx0 = 0 To 11
                    合計単位数_List(idx0) += wData.月別_単位数(idx0)
                    If 0 < wData.月別_単位数(idx0) Then
                        利用者数_List(idx0) += 1
                    End If
                Next
            Next

            ' The maximum of the twelve monthly totals across all types, so the graph scale fits
            ' the combined total.
            Me.m最高単位数 = 0
            For idx As Integer = 0 To 11
                If Me.m最高単位数 < 合計単位数_List(idx) Then
                    Me.m最高単位数 = 合計単位数_List(idx)
                End If
            Next
#End Region

#Region " 月別_見出し年月_リスト の Fill "
            For idx As Integer = 0 To 11
                ' Slot idx takes the combo item 11 - idx places after the selected one. Slot 11
                ' therefore shows the selected item and slot 0 the item eleven places further on,
                ' matching the data slots that start at 開始月 - 11.
                Dim ind As Integer = .cmb対象年月.SelectedIndex + 11 - idx

                ' Past the end of the combo's items, the heading shows dashes.
                If .cmb対象年月.Items.Count - 1 < ind Then

                    Me.m月別_見出し年月_リスト(idx).Text = "---   "

                Else
                    Dim MyDate As Date = DateJp.CDate(DirectCast(クライアントForm.cmb対象年月.Items(ind), FCLib.cComboData).内部キー)
                    Dim iYM As String = fc.d日付関係.和暦YM(MyDate, False)
                    ' Mid from position 3 drops the first two characters of the 和暦 year-month
                    ' text.
                    Me.m月別_見出し年月_リスト(idx).Text = Mid(iYM, 3)

                End If
            Next
#End Region

#Region " pointList の生成 "
            '-----
            'サービス種類別_色付きポイントのリストを作成する。
            'wサービス種類Idx != m色付き_サービス種類_行数の場合は、新規のサービス種類のポイントリストである。
            Dim wサービス種類Idx As Integer = -1
            ' Collects the distinct two-character types in first-seen order. wサービス種類Idx ends at
            ' their count minus one, or -1 for an empty list.
            Dim wサービス種類List As New _SS(Of String)(True)
            For Each 利用者別集計 As c集計リスト_Data In 利用者別集計_リスト
                Dim wFind As Boolean = False
                ' Deduplication compares the entry's prefix with the stored keys. Entries already
                ' hold two characters, so key and value are the same text.
                For Each item In wサービス種類List.GetList_ALL(True)
                    If Mid(利用者別集計.サービス種類, 1, 2) = item.Key Then
                        wFind = True
                        Exit For
                    End If
                Next
                If wFind Then
                    '存在している
                    Continue For
                End If
                wサービス種類Idx += 1
                wサービス種類List(利用者別集計.サービス種類) = Mid(利用者別集計.サービス種類, 1, 2)
            Next

            ' One row of twelve monthly sums per type, plus one colour per type. With no data both
            ' arrays have no rows and the graph gets no lines.
            Dim wPointList(wサービス種類Idx, 11) As Integer
            Dim 色付き_サービス種類_色(wサービス種類Idx) As Color
            For Each wData In Me.利用者別集計_リスト
                wサービス種類Idx = 0
                For Each item In wサービス種類List.GetList_ALL(True)
                    ' The row index is the type's position in GetList_ALL(True), the same
                    ' enumeration that sized the arrays. Codes 11 and 61 take their line colour
                    ' from panel色_訪問介護_線色; other codes take the BackColor of their panel in
                    ' mサービス種類色_リスト.
                    If Mid(wData.サービス種類, 1, 2) = item.Key Then
                        '存在しているので値UPDATEする!!!
                        If "11" = item.Value OrElse "61" = item.Value Then
                            色付き_サービス種類_色(wサービス種類Idx) = クライアントForm.panel色_訪問介護_線色.BackColor
                        Else
                            色付き_サービス種類_色(wサービス種類Idx) = Me.mサービス種類色_リスト(item.Value).BackColor
                        End If
                        For idx0 = 0 To 11
                            wPointList(wサービス種類Idx, idx0) += wData.月別_単位数(idx0)
                        Next
                        Exit For
                    End If
                    wサービス種類Idx += 1
                Next

            Next
#End Region

#Region " 折れ線グラフ描画(pnl折れ線グラフ) "
            ' The twelve graph heading labels are cleared and then passed to the draw call.
            Dim m折れ線グラフ見出しラベル As Label() = New Label() {.Label99, .Label100, .Label101, .Label102, .Label103, .Label104, .Label105, .Label106, .Label107, .Label108, .Label109, .Label110}
            For Each wLabel In m折れ線グラフ見出しラベル
                wLabel.Text = ""
            Next

            .My折れ線グラフ1._My最大数値 = Me.m最高単位数

            ' Passes one row of wPointList per type with its matching colour, plus the total
            ' colour from panel合計色.
            c統計情報.Draw折れ線グラフと統計情報(.My折れ線グラフ1, wPointList, 色付き_サービス種類_色, m折れ線グラフ見出しラベル, .panel合計色.BackColor)
#End Region

#Region " 利用者別集計_リスト の Sort & Fill "

            '== sort(かな) ==
            '※ルートの最終ソートとする(従って上記処理に影響しないように新リストでなく既存リストをSortする)
            利用者別集計_リスト.Sort(New cソート_利用者別集計_リスト())

            '== リストFill == 
            With クライアントForm.My一覧SelectList1
                ' Rows are added in kana order; each row gets a name cell and twelve month cells
                ' at fixed positions.
                .ListClear()
                For Each item In 利用者別集計_リスト
                    'サービス種類短縮名 = "予防"、"事業"、"総合"
                    Dim サービス種類短縮名 As String = c請求_基本.Getサービス種類名称(item.サービス種類, en.Getサービス種類名称_オプション.短縮名, False)
                    ' The prefix marks the row: "(予)" when the short type name contains 予防, "(事)"
                    ' for a 総合事業 code, otherwise blank padding so names line up.
                    Dim サービス種類名 As String = " 　 "
                    If 0 < InStr(サービス種類短縮名, "予防") Then
                        サービス種類名 = "(予)"
                    ElseIf c請求_基本.Is総合事業サービス種類(item.サービス種類) Then
                        サービス種類名 = "(事)"
                    End If

                    ' The row key is the user key plus the two-character type. The painting
                    ' handler matches rows on exactly this concatenation.
                    Dim wList = New c一覧ComboData(False, "", "", item.FK_利用者 & item.サービス種類)
                    ' Names are cut to 12 characters and start at position 20.
                    wList._MyAddItem(サービス種類名 & Mid(item.利用者名, 1, 12), True, Color.Black, 20)

                    ' Month cells start at 220 and step 60, so the twelfth cell sits at 220 +
                    ' 11*60 = 880.
                    Dim i表示位置 As Integer = 220      '通算のため、以下数字は全て通算数値
                    Dim id表示間隔 As Integer = 60
                    For Each i月間単位数 In item.月別_単位数
                        ' Format with "###,###" turns 0 into an empty string, so months without
                        ' units show a blank cell, which the painting handler leaves unpainted. A
                        ' value of 12345 becomes "12,345" before padding to width 7.
                        wList._MyAddItem(fc.s文字関係.To文字列_半角文字数桁固定(Format(i月間単位数, "###,###"), 7, False), True, Color.Black, i表示位置)
                        i表示位置 += id表示間隔
                    Next

                    .ListAdd(wList)
                Next
                ' Closes the list update after all rows have been added.
                .EndUpdate()

            End With
#End Region

#Region " 実施延人数_見出しラベル の Fill "

            ' The label order is the slot order for the per-month counts; Label111 sits at slot 4,
            ' between Label89 and Label90.
            Dim m実施延人数_見出しラベル As Label() = New Label() {.Label86, .Label87, .Label88, .Label89, .Label111, .Label90, .Label91, .Label92, .Label93, .Label94, .Label95, .Label96}
            For idx As Integer = 0 To m実施延人数_見出しラベル.Length - 1
                Dim i利用者ラベル As Label = m実施延人数_見出しラベル(idx)
                ' Counts are formatted with "##0" so zero shows as "0", then padded to width 3 and
                ' followed by " 名".
                i利用者ラベル.Text = fc.s文字関係.To文字列_半角文字数桁固定(Format(利用者数_List(idx), "##0"), 3, False) & " 名"
            Next
#End Region

        End With
    End Sub
    ''' <summary>
    ''' Custom-paints one row of the user list. The row background is the odd-row colour unless the
    ''' row's key matches an entry at an even index in 利用者別集計_リスト, in which case it gets the
    ''' even-row colour. The first two text items and every non-blank month cell are then filled and
    ''' drawn.
    ''' </summary>
    Private Sub クライアントForm_My一覧リスト_MyPainting(ByVal sender As MyButton, ByVal g As System.Drawing.Graphics, ByVal Status As FCLib.en.ボタン_表示状態, ByRef cd As FCLib.cComboData, ByRef IsNoDisp As Boolean, ByRef g3dList As Microsoft.VisualBasic.Collection)
        IsNoDisp = True    'CheckBoxは使用せず、描画処理すべてを行うため

        With クライアントForm

            Dim col As Color = Color.FromArgb(205, 205, 205)
            Dim c2 As Color = Color.FromArgb(200, 200, 200)
            ' A gradient in the list's normal surface colours covers the whole row first, so cells
            ' left unpainted below still show it.
            fc.gグラフィック関係.draw四角形_グラデーション(g, 0, 0, sender.Width, sender.Height - 0, Me.クライアントForm.My一覧SelectList1.MyGradSelectList1._My通常_表面暗色, Me.クライアントForm.My一覧SelectList1.MyGradSelectList1._My通常_表面明色)
            Dim c背景色 As Color = .panel色_奇数行.BackColor
            Dim i高さ As Integer
            ' Scans every entry for each painted row, comparing only entries at even indexes, so
            ' painting cost grows with the list length.
            For idx = 0 To 利用者別集計_リスト.Count - 1
                i高さ = sender.Height * idx
                If 0 = idx Mod 2 Then
                    If cd.内部キー = 利用者別集計_リスト(idx).FK_利用者 & 利用者別集計_リスト(idx).サービス種類 Then
                        c背景色 = .panel色_偶数行.BackColor
                    End If
                End If

            Next
            Dim ctitem As cComboData.ComboTextItem

            ' Entry 0 is filled up to 53. Entry 1, the name, is filled up to entry 2's position,
            ' where the month cells begin.
            ctitem = cd.表示テキスト情報(0)
            fc.gグラフィック関係.draw四角形_塗りつぶし(g, ctitem.表示位置, 0, 53, sender.Height - 1, c背景色, c背景色, 1)
            fc.gグラフィック関係.draw文字列(g, ctitem.表示位置, 2, ctitem.表示テキスト)

            ctitem = cd.表示テキスト情報(1)
            fc.gグラフィック関係.draw四角形_塗りつぶし(g, ctitem.表示位置, 0, cd.表示テキスト情報(2).表示位置, sender.Height - 1, c背景色, c背景色, 1)
            fc.gグラフィック関係.draw文字列(g, ctitem.表示位置, 2, ctitem.表示テキスト)

            ' Cell width is the gap between the first two month cells: 280 - 220 = 60 for the
            ' positions set in InvokeData2Screen. Entries 2 to 13 are the twelve months.
            Dim w間隔 As Integer = cd.表示テキスト情報(3).表示位置 - cd.表示テキスト情報(2).表示位置
            For idx = 2 To 13
                Dim ci As cComboData.ComboTextItem = cd.表示テキスト情報(idx)
                ' Blank cells, which come from zero months, are skipped so the gradient stays
                ' visible.
                If "" <> Trim(ci.表示テキスト) Then
                    fc.gグラフィック関係.draw四角形_塗りつぶし(g, ci.表示位置, 0, ci.表示位置 + w間隔, sender.Height - 1, c背景色, c背景色, 1)
                    fc.gグラフィック関係.draw文字列(g, ci.表示位置, 2, ci.表示テキスト)
                End If
            Next
        End With
    End Sub

#End Region

#Region " 利用者選択パネル "

    ''' <summary>
    ''' Shows the name and kana of the office with this key in the panel labels; the other label
    ''' slots are passed as Nothing.
    ''' </summary>
    Public Overrides Sub bcShow利用者パネル(ByVal PK_Key As String)
        Dim wJigyosyo As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(PK_Key)

        With クライアントForm
            m利用者パネル情報.Set利用者パネル情報_事業所情報(wJigyosyo, _
                     .lbl名称ふりがな, .lbl名称, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

        End With

    End Sub
#End Region

#Region " 共通リスト関係 "
    ''' <summary>
    ''' After the base refresh, the screen re-applies its own active button in the shared list.
    ''' </summary>
    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
        MyBase.bcカテゴリ別共通リスト_Refresh()

        'クライアント固有のActiveなボタンを設定(要最前面)
        Call Me.Notifyカテゴリ別共通リスト_Refresh()

    End Sub
    ''' <summary>
    ''' mIs画面切替え直前 is True only while the base class processes this click.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        'サブメニュー選択

        Me.mIs画面切替え直前 = True
        Call MyBase.カテゴリ別共通リスト_Clicking(isCancel)
        Me.mIs画面切替え直前 = False

    End Sub

    ''' <summary>
    ''' Handles an office selection in the shared list; empty keys are ignored.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Jigyosyo As String)
        If PK_Jigyosyo = "" Then
            Exit Sub
        End If

        ' A key different from the last load also asks for the check boxes to be rebuilt from the
        ' new office's data.
        If PK_Jigyosyo <> Me.mOld_FK_Jigyosyo Then
            Me.mIsリフレッシュ_chkサービス種類 = True
        End If

        mFirstCare_共通情報.Selected事業所Key = PK_Jigyosyo

        ' The hub reloads only when the stored key differs from mOld_FK_Jigyosyo.
        Call Me.クライアントForm_Myプログラム開始()

    End Sub

#Region " 色付き Iconボタン 関連 "
    ''' <summary>
    ''' Icon buttons indexed by numeric service code, 0 to 99. One button can sit in two slots, its
    ''' main code and its paired code.
    ''' </summary>
    Private mIconサービス種類コントロールリスト(99) As MyImageボタン
    ''' <summary>
    ''' Creates twenty hidden buttons in baseサービス種類別プロパティ, one per entry of the parallel image and
    ''' name arrays. Each button is filed under the code in the last two characters of its name and
    ''' also under the paired code: 11–17 at +50, 21–23 at +3, 31 at 34, 38 at 39, 72 at 74 and 73
    ''' at 75.
    ''' </summary>
    Private Sub initIconサービス種類()
        'btnIcons
        Dim ImageNomal As Image() = New Image() _
        {My.Resources.アイコン_サービス事業所_43_通常, My.Resources.アイコン_サービス事業所_46_通常, _
            My.Resources.アイコン_サービス事業所_11_通常, My.Resources.アイコン_サービス事業所_12_通常, My.Resources.アイコン_サービス事業所_13_通常, My.Resources.アイコン_サービス事業所_14_通常, My.Resources.アイコン_サービス事業所_15_通常, My.Resources.アイコン_サービス事業所_16_通常, My.Resources.アイコン_サービス事業所_17_通常, _
            My.Resources.アイコン_サービス事業所_21_通常, My.Resources.アイコン_サービス事業所_22_通常, My.Resources.アイコン_サービス事業所_23_通常, My.Resources.アイコン_サービス事業所_38_通常, My.Resources.特定施設_短期利用, _
        My.Resources.地域密着型特定施設, My.Resources.アイコン_サービス事業所_31_通常, My.Resources.アイコン_サービス事業所_71_通常, My.Resources.アイコン_サービス事業所_72_通常, My.Resources.アイコン_サービス事業所_73_通常, My.Resources.アイコン_サービス事業所_15_通常}
        Dim ImageMO As Image() = New Image() _
        {My.Resources.アイコン_サービス事業所_43_MO, My.Resources.アイコン_サービス事業所_46_MO, _
            My.Resources.アイコン_サービス事業所_11_MO, My.Resources.アイコン_サービス事業所_12_MO, My.Resources.アイコン_サービス事業所_13_MO, My.Resources.アイコン_サービス事業所_14_MO, My.Resources.アイコン_サービス事業所_15_MO, My.Resources.アイコン_サービス事業所_16_MO, My.Resources.アイコン_サービス事業所_17_MO, _
            My.Resources.アイコン_サービス事業所_21_MO, My.Resources.アイコン_サービス事業所_22_MO, My.Resources.アイコン_サービス事業所_23_MO, My.Resources.アイコン_サービス事業所_38_MO, My.Resources.特定施設_短期利用_MO, My.Resources.地域密着型特定施設_MO, My.Resources.アイコン_サービス事業所_31_MO, My.Resources.アイコン_サービス事業所_71_MO, My.Resources.アイコン_サービス事業所_72_MO, My.Resources.アイコン_サービス事業所_73_MO, My.Resources.アイコン_サービス事業所_15_MO}

        Dim ImageSelect As Image() = New Image() _
        {My.Resources.アイコン_サービス事業所_43_選択, My.Resources.アイコン_サービス事業所_46_選択, _
            My.Resources.アイコン_サービス事業所_11_選択, My.Resources.アイコン_サービス事業所_12_選択, My.Resources.アイコン_サービス事業所_13_選択, My.Resources.アイコン_サービス事業所_14_選択, My.Resources.アイコン_サービス事業所_15_選択, My.Resources.アイコン_サービス事業所_16_選択, My.Resources.アイコン_サービス事業所_17_選択, _
            My.Resources.アイコン_サービス事業所_21_選択, My.Resources.アイコン_サービス事業所_22_選択, My.Resources.アイコン_サービス事業所_23_選択, My.Resources.アイコン_サービス事業所_38_選択, My.Resources.特定施設_短期利用_選択, My.Resources.地域密着型特定施設_選択, My.Resources.アイコン_サービス事業所_31_選択, _
            My.Resources.アイコン_サービス事業所_71_選択, My.Resources.アイコン_サービス事業所_72_選択, My.Resources.アイコン_サービス事業所_73_選択, My.Resources.アイコン_サービス事業所_15_選択}
        ' NameList must stay aligned with the image arrays, and its last two characters are the
        ' code. The final entry uses the 15 images under the name for code 78.
        Dim NameList As String() = New String() {"Iconサービス種類43", "Iconサービス種類46", _
            "Iconサービス種類11", "Iconサービス種類12", "Iconサービス種類13", "Iconサービス種類14", "Iconサービス種類15", "Iconサービス種類16", "Iconサービス種類17", _
            "Iconサービス種類21", "Iconサービス種類22", "Iconサービス種類23", "Iconサービス種類38", "Iconサービス種類27", "Iconサービス種類28", _
            "Iconサービス種類31", "Iconサービス種類71", "Iconサービス種類72", "Iconサービス種類73", "Iconサービス種類78"}

        Dim iLeft As Integer = 385
        Dim iTop As Integer = 47

        For idx = 0 To ImageNomal.Length - 1
            Dim btn As New MyImageボタン
            With btn
                クライアントForm.baseサービス種類別プロパティ.Controls.Add(btn)
                ' For "Iconサービス種類27", Mid from Len-1 returns "27", so the button lands in slot 27.
                Dim iIcon As Integer = fc.ToInt(Mid(NameList(idx), Len(NameList(idx)) - 1), False)
                Me.mIconサービス種類コントロールリスト(iIcon) = btn

                If 11 <= iIcon And iIcon <= 17 Then
                    Me.mIconサービス種類コントロールリスト(50 + iIcon) = btn

                ElseIf 21 <= iIcon And iIcon <= 23 Then
                    mIconサービス種類コントロールリスト(3 + iIcon) = btn
                ElseIf 31 = iIcon Then
                    mIconサービス種類コントロールリスト(34) = btn
                ElseIf 38 = iIcon Then
                    mIconサービス種類コントロールリスト(39) = btn
                ElseIf 72 = iIcon Then
                    mIconサービス種類コントロールリスト(74) = btn
                ElseIf 73 = iIcon Then
                    mIconサービス種類コントロールリスト(75) = btn
                ElseIf 78 = iIcon Then
                    mIconサービス種類コントロールリスト(iIcon) = btn
                End If
                ' Buttons start hidden, and ShowIconサービス種類 shows those the office provides. The
                ' same normal image is used for every button state.
                .Visible = False
                .Name = NameList(idx)
                ._Myボタンタイプ = FCLib.en.ButtonType.lnkbtn
                ._Myイメージ_通常 = ImageNomal(idx)
                ._Myイメージ_フォーカス = ImageNomal(idx)
                ._Myイメージ_クリック = ImageNomal(idx)
                ._Myイメージ_選択 = ImageNomal(idx)
                .Width = 60
                .Height = 20

                .Refresh()
                .BringToFront()
                AddHandler btn._MyClick, AddressOf クライアントForm_Clickサービス種類ボタン

            End With
        Next
    End Sub

    ''' <summary>
    ''' Hides every icon and sizes the host panel to two rows. Then, for each code pair the selected
    ''' office provides, it shows the button of the first code: 43 and 46 on the top row, all others
    ''' left to right on the second row.
    ''' </summary>
    Private Sub ShowIconサービス種類()

        Dim iフォームにおける創成予定位置_Top As Integer = 0
        'ACサービス種類: u
        For Each u As MyImageボタン In Me.mIconサービス種類コントロールリスト
            ' Unfilled slots are skipped. Shared buttons are visited once per slot, which only
            ' repeats the same settings.
            If u Is Nothing Then
                Continue For
            End If
            u.Visible = False

            u.Parent.Top = 43
            iフォームにおける創成予定位置_Top = u.Height

            ' Two rows of buttons plus a 2-pixel gap: with 20-pixel buttons the panel becomes 42
            ' high.
            u.Parent.Height = iフォームにおける創成予定位置_Top * 2 + 2

        Next

        '-----
        'サービス事業所情報: u
        '事業所サービス提供ボタン種類毎にCount加算
        'ACサービス種類
        '初期状態およびCount=0の時に常に１つとする
        '-----
        'IconをForm上の該当位置に移動する
        '-----
        'サービス種類_予防, サービス種類_居宅,
        Dim wJigyosyo As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mFirstCare_共通情報.Selected事業所Key)
        Dim p予防X As Integer = 0
        Dim p予防Ｙ As Integer = p予防X
        Dim p通常X As Integer = 0
        Dim p通常Ｙ As Integer = p通常X

        Dim idxCtrl As MyImageボタン

        ' Each row is a main code and its pair, with 0 meaning none. The first codes are the ones
        ' shown, so each needs a button in mIconサービス種類コントロールリスト.
        Dim サービス種類Keyリスト(,) As Integer = {{43, 0}, {46, 0}, {11, 61}, {12, 62}, {13, 63}, {14, 64}, {15, 65}, {16, 66}, {17, 67}, _
            {21, 24}, {22, 25}, {23, 26}, {31, 34}, {38, 39}, {27, 0}, {28, 0}, {71, 0}, {72, 74}, {73, 75}, {78, 0}}
        ' Length of a 2-D array counts all 40 cells, so stepping by 2 and halving visits each of
        ' the 20 rows once.
        For p予防 = 0 To サービス種類Keyリスト.Length - 1 Step 2
            Dim serviceKey予防 As Integer = サービス種類Keyリスト(CInt(p予防 / 2), 0)
            Dim serviceKey居宅 As Integer = サービス種類Keyリスト(CInt(p予防 / 2), 1)

            ' A row is skipped unless the office provides the main or the paired code; for single
            ' codes the pair is 0.
            If Not wJigyosyo.GetTantoService(serviceKey予防) AndAlso _
                    Not wJigyosyo.GetTantoService(serviceKey居宅) Then
                Continue For
            End If
            If Me.mIconサービス種類コントロールリスト(serviceKey予防) Is Nothing AndAlso _
                    Me.mIconサービス種類コントロールリスト(serviceKey居宅) Is Nothing Then
                Continue For
            End If

            idxCtrl = Me.mIconサービス種類コントロールリスト(serviceKey予防)

            With idxCtrl
                If 43 = serviceKey予防 Then
                    .Left = p予防X
                    .Top = p予防Ｙ
                ElseIf 46 = serviceKey予防 Then
                    .Left = p予防X + 67
                    .Top = p予防Ｙ
                Else
                    ' Second-row icons advance 67 pixels each (a 60-pixel button plus 7). The
                    ' third one shown sits at left 134, at top 0 + 20 + 2 = 22.
                    .Left = p通常X
                    p通常X = p通常X + 67
                    .Top = p予防Ｙ + iフォームにおける創成予定位置_Top + 2
                End If

                .Visible = True

                .Refresh()
            End With


        Next

    End Sub

    Private Sub クライアントForm_Clickサービス種類ボタン(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub


#End Region
#End Region

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Nothing
    End Function

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function

    Public Overrides ReadOnly Property Is新規作成時の複写あり() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Reports the data as acceptable for any input.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Drops the form reference; クライアントForm_最小化 tests for Nothing and does nothing afterwards.
    ''' </summary>
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    ''' <summary>
    ''' Follows the form's visibility: the shared list is shown normally while the form is visible
    ''' and hidden when it is not.
    ''' </summary>
    Private Sub クライアントForm_最小化(sender As Object, e As EventArgs)
        If クライアントForm Is Nothing Then Exit Sub

        If クライアントForm.Visible Then
            Call Me.カテゴリ別共通リスト_通常表示()
        Else
            Call Me.カテゴリ別共通リスト_非表示()
        End If
    End Sub

#Region " 選択タブとカテゴリ別_共通リスト表示 "

    ''' <summary>
    ''' This screen pairs with the office list in the shared list area.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示

        Return en.XXリスト表示.事業所情報リスト

    End Function

#End Region


End Class
