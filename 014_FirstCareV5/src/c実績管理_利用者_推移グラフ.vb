' Shows a selected user's monthly service units for the twelve months ending at the month picked
' in cmb対象年月, as a line graph and as a list by office. InvokeLoadData reads summed 単位数 from
' T_実績管理_単位数管理, filtered by the service-type checkboxes, and folds the rows into one c集計リスト_Data
' per office and two-character service code. InvokeData2Screen then fills the month and 要介護度 label
' rows, merges the entries into one graph line per type, and fills the list, whose rows are
' painted with colours from mサービス種類色_リスト. クライアントForm_Myプログラム開始 drives this cycle and reloads only
' when mOld_FK_利用者 differs from the selected user, so the combo and checkbox handlers clear that
' field to force a reload. The checkbox handlers are detached while the checkboxes are reset, so
' the reset itself does not start another reload.
Imports FCLib

Public Class c実績管理_利用者_推移グラフ
    Inherits c画面_基本
    Public Const DB_TBL_NAME = "T_実績管理_単位数管理"
    ''' <summary>
    ''' Form that owns every control this class reads and writes; クライアントForm_Nothing sets it to
    ''' Nothing, after which the VisibleChanged handler returns at once.
    ''' </summary>
    Private WithEvents クライアントForm As f実績管理_利用者_折れ線グラフ
    Private mFindStr As String = "[FK_利用者] = '{0}'"
    Private mKey1 As String = ""
    Private mKey2 As String = ""
    Private mKey3 As String = ""
    Private mKey4 As String = ""
    Private mOrderStr As String = ""
    ''' <summary>
    ''' Key of the user whose data was last loaded; クライアントForm_Myプログラム開始 compares it with the
    ''' selected user to skip a reload, and the handlers set it to "" to force one.
    ''' </summary>
    Private mOld_FK_利用者 As String
    ''' <summary>
    ''' Twelve heading labels; index n is graph column n and month slot n of c集計リスト_Data.月別_単位数,
    ''' with 0 as the oldest month and 11 as the selected month.
    ''' </summary>
    Private m月別_見出し年月_リスト As New List(Of Label)
    ''' <summary>
    ''' Twelve labels that show each month's 要介護度 text and colour, indexed the same way as
    ''' m月別_見出し年月_リスト.
    ''' </summary>
    Private m月別_要介護度_リスト As New List(Of Label)
    ''' <summary>
    ''' Maps a two-character service code to the legend panel whose BackColor colours that type's
    ''' graph line and list row; several codes share one panel.
    ''' </summary>
    Private mサービス種類色_リスト As New _SS(Of Panel)(True)
    Private m最高要介護度 As String
    ''' <summary>
    ''' Largest 支給限度額 found across the shown months; it is the starting Y-axis maximum of the graph.
    ''' </summary>
    Private m最高基準限度額 As Integer
    ''' <summary>
    ''' When True, the next reload also re-derives which service-type checkboxes are enabled;
    ''' initControls and カテゴリ別共通リスト_Click set it, and the reload clears it after use.
    ''' </summary>
    Private mIsリフレッシュ_chkサービス種類 As Boolean
    ''' <summary>
    ''' Rebuilt by each InvokeLoadData call and read by InvokeData2Screen and checkBoxサービス種類_有効無効化.
    ''' </summary>
    Private 事業所別集計_リスト As List(Of c集計リスト_Data)
    Private 月別_単位数(11) As Integer
    ''' <summary>
    ''' True only while the base カテゴリ別共通リスト_Clicking is running.
    ''' </summary>
    Private mIs画面切替え直前 As Boolean = False


    ''' <summary>
    ''' Builds the form and fills the combo, the label lists and the colour map before any handler
    ''' is attached, then registers the form with Run as the active client form.
    ''' </summary>
    Public Sub New()
        クライアントForm = New f実績管理_利用者_折れ線グラフ
        初期処理前_コントロール非表示()
        ' initControls runs before AddHandler_Sub, so filling the combo in initCombo does not yet
        ' reach クライアントForm_cmb対象年月Click.
        initControls()

        AddHandler_Sub()

        'メインフォームにクライアントフォームを関連付ける
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        c統計情報.Clear数値項目_デザイン値(クライアントForm)

        Dim dmy = Me.CreateControlList()
    End Sub
    Private Sub initControls()
        initCombo()
        With クライアントForm
            ' The 小規模多機能 legend and its short-stay panel take the 要介護5 colour, so list rows and
            ' graph lines for 73/75 and 68/69 share that colour.
            .pnl小規模多.BackColor = .panel色要介護5.BackColor
            .pnl小規模_短期利用.BackColor = .pnl小規模多.BackColor
            'ラベル退避
            Dim arLabel1() As Label = {.Label5, .Label2, .Label6, .Label7, .Label8, .Label9,
                                       .Label10, .Label11, .Label12, .Label13, .Label14, .Label15}
            ' Order matters: label k heads column k, with Label5 as the oldest month and Label15
            ' as the selected month.
            For Each l In arLabel1
                m月別_見出し年月_リスト.Add(l)
            Next
            Dim arLabel2() As Label = {.Label86, .Label87, .Label88, .Label89, .Label111, .Label90,
                                       .Label91, .Label92, .Label93, .Label94, .Label95, .Label96}
            For Each l In arLabel2
                m月別_要介護度_リスト.Add(l)
            Next
            'サービス種類色
            Dim sbt As String = Nothing
            ' Any code that can reach 事業所別集計_リスト needs an entry here, because InvokeData2Screen
            ' and the list painter read .BackColor directly from the panel they look up. Paired
            ' codes reuse the panel of their first code, for example 61 and A1–A4 with 11, and
            ' A5–A8 with 15.
            mサービス種類色_リスト.AddItem("11") = .pnl訪問介護
            mサービス種類色_リスト.AddItem("61") = mサービス種類色_リスト.Item("11")
            mサービス種類色_リスト.AddItem("A1") = mサービス種類色_リスト.Item("11")
            mサービス種類色_リスト.AddItem("A2") = mサービス種類色_リスト.Item("11")
            mサービス種類色_リスト.AddItem("A3") = mサービス種類色_リスト.Item("11")
            mサービス種類色_リスト.AddItem("A4") = mサービス種類色_リスト.Item("11")
            mサービス種類色_リスト.AddItem("12") = .pnl訪問入浴
            mサービス種類色_リスト.AddItem("62") = mサービス種類色_リスト.Item("12")
            mサービス種類色_リスト.AddItem("13") = .pnl訪問看護
            mサービス種類色_リスト.AddItem("63") = mサービス種類色_リスト.Item("13")
            mサービス種類色_リスト.AddItem("14") = .pnl訪問リハ
            mサービス種類色_リスト.AddItem("64") = mサービス種類色_リスト.Item("14")
            mサービス種類色_リスト.AddItem("15") = .pnl通所介護
            mサービス種類色_リスト.AddItem("65") = mサービス種類色_リスト.Item("15")
            mサービス種類色_リスト.AddItem("A5") = mサービス種類色_リスト.Item("15")
            mサービス種類色_リスト.AddItem("A6") = mサービス種類色_リスト.Item("15")
            mサービス種類色_リスト.AddItem("A7") = mサービス種類色_リスト.Item("15")
            mサービス種類色_リスト.AddItem("A8") = mサービス種類色_リスト.Item("15")
            mサービス種類色_リスト.AddItem("16") = .pnl通所リハ
            mサービス種類色_リスト.AddItem("66") = mサービス種類色_リスト.Item("16")
            mサービス種類色_リスト.AddItem("17") = .pnl用具貸与
            mサービス種類色_リスト.AddItem("67") = mサービス種類色_リスト.Item("17")
            mサービス種類色_リスト.AddItem("21") = .pnl短期生活
            mサービス種類色_リスト.AddItem("24") = mサービス種類色_リスト.Item("21")
            mサービス種類色_リスト.AddItem("22") = .pnl短期老健
            mサービス種類色_リスト.AddItem("25") = mサービス種類色_リスト.Item("22")
            mサービス種類色_リスト.AddItem("23") = .pnl短期医療
            mサービス種類色_リスト.AddItem("26") = mサービス種類色_リスト.Item("23")
            mサービス種類色_リスト.AddItem("2A") = .pnl短期医療院
            mサービス種類色_リスト.AddItem("2B") = mサービス種類色_リスト.Item("2A")
            mサービス種類色_リスト.AddItem("31") = .pnl療養管理
            mサービス種類色_リスト.AddItem("34") = mサービス種類色_リスト.Item("31")
            mサービス種類色_リスト.AddItem("38") = .pnlGH短期
            mサービス種類色_リスト.AddItem("39") = mサービス種類色_リスト.Item("38")
            mサービス種類色_リスト.AddItem("27") = .pnl特定短期
            mサービス種類色_リスト.AddItem("28") = .pnl地域特定短期

            mサービス種類色_リスト.AddItem("71") = .pnl夜間訪問
            mサービス種類色_リスト.AddItem("72") = .pnl認知通所
            mサービス種類色_リスト.AddItem("74") = mサービス種類色_リスト.Item("72")
            mサービス種類色_リスト.AddItem("73") = .pnl小規模多
            mサービス種類色_リスト.AddItem("75") = mサービス種類色_リスト.Item("73")
            mサービス種類色_リスト.AddItem("76") = .pnl定期巡回随時訪問介護看護
            mサービス種類色_リスト.AddItem("78") = .pnl地域通所

            mサービス種類色_リスト.AddItem("77") = .pnl複合型サービス
            If fc_.Is複合型サービス版_認証済み Then
            End If
            mサービス種類色_リスト.AddItem("68") = .pnl小規模_短期利用
            mサービス種類色_リスト.AddItem("69") = mサービス種類色_リスト.Item("68")
            mサービス種類色_リスト.AddItem("79") = .pnl看護小規模_短期利用
            ' In service-provision mode, each entry from GetList_サービス提供分のみ自社事業所_保険外サービスを含まない that
            ' has a checkbox is checked. Its box is disabled when get_認証適用後のサービス種類別自社FK_事業所List
            ' returns an empty string for that code.
            If Isサービス提供モード Then
                Dim chks As New _SS(Of CheckBox)(True)
                chks.AddItem("11") = .chk訪問介護
                chks.AddItem("12") = .chk訪問入浴
                chks.AddItem("13") = .chk訪問看護
                chks.AddItem("14") = .chk訪問リハ
                chks.AddItem("15") = .chk通所介護
                chks.AddItem("16") = .chk通所リハ
                chks.AddItem("17") = .chk用具貸与
                chks.AddItem("21") = .chk短期生活
                chks.AddItem("22") = .chk短期老健
                chks.AddItem("23") = .chk短期医療
                chks.AddItem("27") = .chk特定短期
                chks.AddItem("2A") = .chk短期医療院
                chks.AddItem("28") = .chk地域特定短期
                chks.AddItem("31") = .chk療養管理
                chks.AddItem("38") = .chkGH短期
                chks.AddItem("71") = .chk夜間訪問
                chks.AddItem("72") = .chk認知通所
                chks.AddItem("73") = .chk小規模多
                chks.AddItem("76") = .chk定期巡回随時訪問介護看護
                chks.AddItem("77") = .chk複合型サービス
                chks.AddItem("78") = .chk地域通所
                chks.AddItem("68") = .chk小規模_短期利用
                chks.AddItem("79") = .chk看護小規模_短期利用
                chks.AddItem("A1") = .chk訪問介護
                chks.AddItem("A2") = .chk訪問介護
                chks.AddItem("A3") = .chk訪問介護
                chks.AddItem("A4") = .chk訪問介護
                chks.AddItem("A5") = .chk通所介護
                chks.AddItem("A6") = .chk通所介護
                chks.AddItem("A7") = .chk通所介護
                chks.AddItem("A8") = .chk通所介護
                For Each kvp In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含まない
                    sbt = kvp.Key
                    ' Codes that have no checkbox in chks are skipped.
                    If chks.Item(sbt) IsNot Nothing Then
                        If "" = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(sbt) Then
                            chks.Item(sbt).Enabled = False
                        End If
                    End If
                Next
                ' In this mode the total-colour legend is moved to a fixed position.
                .panel合計色.Left = 62
                .panel合計色.Top = 357
                .lbl合計色.Left = 76
                .lbl合計色.Top = .panel合計色.Top
                .btn事業者別推移._My文字列 = "支援事業者別推移"
                .lbl見出し_事業者名.Text = "自社サービス提供事業所名"
                If Isサービス提供モード AndAlso Is小規模多機能版_認証済み Then
                End If
                ' btn自社実績推移 is shown in every case except outside service-provision mode with
                ' 小規模多機能版 authorised.
                .btn自社実績推移.Visible = True
            Else
                .btn自社実績推移.Visible = True
                If Is小規模多機能版_認証済み Then
                    .btn自社実績推移.Visible = False
                End If
            End If
        End With
        ' Makes the first load also set the checkbox enablement.
        mIsリフレッシュ_chkサービス種類 = True
    End Sub
    ''' <summary>
    ''' The reload runs only when the selected user differs from mOld_FK_利用者; the showing and
    ''' enabling of controls below run on every call.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        With クライアントForm
            If mOld_FK_利用者 <> mFirstCare_共通情報.Selected利用者Key Then
                mOld_FK_利用者 = mFirstCare_共通情報.Selected利用者Key
                ' Inside the wait cursor the order is data, then screen, then checkbox enablement,
                ' because the last step reads the freshly loaded 事業所別集計_リスト.
                Using New cWaitカーソル(クライアントForm, True)
                    InvokeLoadData(, mFirstCare_共通情報.Selected利用者Key)
                    InvokeData2Screen()

                    ' Within this method the flag is cleared only when a reload happens.
                    If mIsリフレッシュ_chkサービス種類 Then
                        checkBoxサービス種類_有効無効化()
                        mIsリフレッシュ_chkサービス種類 = False
                    End If
                End Using
            End If
            bcShow利用者パネル(mFirstCare_共通情報.Selected利用者Key)
            Dim arControls() As Control = {.panel色情報_要介護度, .panel色情報_グラフ線色, .btn自社実績推移}
            初期処理前_コントロール全表示(arControls)
            ' Checkboxes and buttons are enabled only when a user is selected, that is, when the
            ' key is not empty.
            Dim isselected As Boolean = Not "" = mFirstCare_共通情報.Selected利用者Key
            arControls = New Control() {.chk訪問介護, .chk訪問入浴, .chk訪問看護, .chk訪問リハ, .chk通所介護, .chk通所リハ, .chk用具貸与, .chk短期生活, .chk短期老健, .chk短期医療, .chk短期医療院, .chk療養管理, .chkGH短期, .chk特定短期, .chk地域特定短期, .chk夜間訪問, .chk認知通所, .chk小規模多, .btn事業者別推移, .btn利用者別推移, .btn自社実績推移, .chk定期巡回随時訪問介護看護, .chk複合型サービス, .chk小規模_短期利用, .chk看護小規模_短期利用, .chk地域通所}
            初期状態_コントロール全有効化(isselected, arControls)

            ' Permissions then override the general enablement of these two buttons, so they can
            ' stay disabled even when a user is selected.
            .btn事業者別推移.Enabled = PropRes.IsUser推移グラフ_事業者別
            .btn自社実績推移.Enabled = PropRes.IsUser推移グラフ_自社実績推移
            Notifyカテゴリ別共通リスト_Refresh()
            .Focus()
        End With
    End Sub
    Private Sub initCombo()
        ' Fills cmb対象年月 with the base months; InvokeLoadData and InvokeData2Screen both need a
        ' selected item in it.
        c統計情報.MakeCombo基準年月(クライアントForm.cmb対象年月, 0, Date.MinValue)
    End Sub
    Private Sub checkBoxサービス種類_有効無効化()
        With クライアントForm
            ' Every service-type checkbox is reset to disabled and unchecked, then only the types
            ' in the last load are enabled. The click handlers are detached first so that the
            ' Checked changes here do not each start a reload through クライアントForm_chkサービス種類Click.
            removeHandler_chkサービス種類()
            Dim chks As New _SS(Of CheckBox)(True)
            ' Each secondary code (61, 62, …, 2B, 39, 74, 75, 69) points at the same checkbox as
            ' its primary code, so data under either code enables that box.
            chks.Item(11) = .chk訪問介護
            chks.Item(61) = chks.Item(11)
            chks.Item(11).Enabled = False
            chks.Item(11).Checked = False
            chks.Item(12) = .chk訪問入浴
            chks.Item(62) = chks.Item(12)
            chks.Item(12).Enabled = False
            chks.Item(12).Checked = False
            chks.Item(13) = .chk訪問看護
            chks.Item(63) = chks.Item(13)
            chks.Item(13).Enabled = False
            chks.Item(13).Checked = False
            chks.Item(14) = .chk訪問リハ
            chks.Item(64) = chks.Item(14)
            chks.Item(14).Enabled = False
            chks.Item(14).Checked = False
            chks.Item(15) = .chk通所介護
            chks.Item(65) = chks.Item(15)
            chks.Item(15).Enabled = False
            chks.Item(15).Checked = False
            chks.Item(16) = .chk通所リハ
            chks.Item(66) = chks.Item(16)
            chks.Item(16).Enabled = False
            chks.Item(16).Checked = False
            chks.Item(17) = .chk用具貸与
            chks.Item(67) = chks.Item(17)
            chks.Item(17).Enabled = False
            chks.Item(17).Checked = False
            chks.Item(21) = .chk短期生活
            chks.Item(24) = chks.Item(21)
            chks.Item(21).Enabled = False
            chks.Item(21).Checked = False
            chks.Item(22) = .chk短期老健
            chks.Item(25) = chks.Item(22)
            chks.Item(22).Enabled = False
            chks.Item(22).Checked = False
            chks.Item(23) = .chk短期医療
            chks.Item(26) = chks.Item(23)
            chks.Item(23).Enabled = False
            chks.Item(23).Checked = False
            chks.Item("2A") = .chk短期医療院
            chks.Item("2B") = chks.Item("2A")
            chks.Item("2A").Enabled = False
            chks.Item("2A").Checked = False
            chks.Item(31) = .chk療養管理
            chks.Item(34) = chks.Item(31)
            chks.Item(31).Enabled = False
            chks.Item(31).Checked = False
            chks.Item(38) = .chkGH短期
            chks.Item(39) = chks.Item(38)
            chks.Item(38).Enabled = False
            chks.Item(38).Checked = False

            chks.Item(27) = .chk特定短期
            chks.Item(27).Enabled = False
            chks.Item(27).Checked = False
            chks.Item(28) = .chk地域特定短期
            chks.Item(28).Enabled = False
            chks.Item(28).Checked = False

            chks.Item(71) = .chk夜間訪問
            chks.Item(71).Enabled = False
            chks.Item(71).Checked = False
            chks.Item(72) = .chk認知通所
            chks.Item(74) = chks.Item(72)
            chks.Item(72).Enabled = False
            chks.Item(72).Checked = False
            chks.Item(73) = .chk小規模多
            chks.Item(75) = chks.Item(73)
            chks.Item(73).Enabled = False
            chks.Item(73).Checked = False
            chks.Item(76) = .chk定期巡回随時訪問介護看護
            chks.Item(76).Enabled = False
            chks.Item(76).Checked = False
            chks.Item(77) = .chk複合型サービス
            chks.Item(77).Enabled = False
            chks.Item(77).Checked = False
            chks.Item(78) = .chk地域通所
            chks.Item(78).Enabled = False
            chks.Item(78).Checked = False

            chks.Item(68) = .chk小規模_短期利用
            chks.Item(69) = chks.Item(68)
            chks.Item(68).Enabled = False
            chks.Item(68).Checked = False
            chks.Item(79) = .chk看護小規模_短期利用
            chks.Item(79).Enabled = False
            chks.Item(79).Checked = False

            ' With no loaded list, every box stays disabled.
            If 事業所別集計_リスト Is Nothing Then Return
            Dim サービス種類 As String
            Dim n種類 As Integer
            For Each v In 事業所別集計_リスト
                サービス種類 = Mid(v.サービス種類, 1, 2)
                ' 総合事業 codes are mapped to their 居宅 counterpart, and they enable that
                ' counterpart's checkbox.
                If c請求_基本.Is総合事業サービス種類(サービス種類) Then
                    chks.Item(fc.ToInt(c請求_基本.Get総合支援To居宅_サービス種類(サービス種類), False)).Enabled = True
                    Continue For
                End If
                ' Codes made only of digits use the integer key used when chks was filled above;
                ' codes with letters, such as 2A, use the string key.
                If Integer.TryParse(v.サービス種類, n種類) Then
                    chks.Item(n種類).Enabled = True
                    Continue For
                Else
                    chks.Item(サービス種類).Enabled = True
                    Continue For
                End If
            Next
            addHandler_chkサービス種類()
        End With
    End Sub
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Nothing
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function
    Public Overrides ReadOnly Property Is新規作成時の複写あり As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Follows the form's visibility: the category list is shown while the form is visible and
    ''' hidden otherwise.
    ''' </summary>
    Private Sub クライアントForm_最小化(ByVal sender As Object, ByVal e As System.EventArgs)
        If クライアントForm Is Nothing Then Return
        If クライアントForm.Visible Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub
#Region "FC7"
    ''' <summary>
    ''' Called once, from the constructor; the checkbox handlers added here are later removed and
    ''' re-added around each checkbox reset.
    ''' </summary>
    Private Sub AddHandler_Sub()
        With クライアントForm
            AddHandler .VisibleChanged, AddressOf クライアントForm_最小化
            AddHandler .cmb対象年月.SelectedIndexChanged, AddressOf クライアントForm_cmb対象年月Click
            addHandler_chkサービス種類()
            AddHandler .My一覧SelectList1._MyPainting, AddressOf クライアントForm_My一覧リスト_MyPainting

            AddHandler .btn事業者別推移._MyClick, AddressOf クライアントForm_btn事業者別一覧_Click

            AddHandler .btn自社実績推移._MyClick, AddressOf クライアントForm_btn自社支援一覧_Click
        End With

    End Sub

    ''' <summary>
    ''' Switches to page 1 of the 実績管理 推移グラフ tab sheet.
    ''' </summary>
    Private Sub クライアントForm_btn事業者別一覧_Click(sender As Object, e As EventArgs)
        Run.DispatchPage(en.タブボタン_番号.実績管理, en.タブシート_番号.実績管理_推移グラフ, 1, False)
    End Sub
    ''' <summary>
    ''' Switches to page 2 of the same tab sheet.
    ''' </summary>
    Private Sub クライアントForm_btn自社支援一覧_Click(sender As Object, e As EventArgs)
        Run.DispatchPage(en.タブボタン_番号.実績管理, en.タブシート_番号.実績管理_推移グラフ, 2, False)
    End Sub

    ''' <summary>
    ''' The handler detaches itself while reloading, so a SelectedIndexChanged raised during the
    ''' reload does not re-enter. It clears mOld_FK_utilizer so that the same user is reloaded for
    ''' the new month.
    ''' </summary>
    Private Sub クライアントForm_cmb対象年月Click(sender As Object, e As System.EventArgs)
        With クライアントForm
            RemoveHandler .cmb対象年月.SelectedIndexChanged, AddressOf クライアントForm_cmb対象年月Click
            mOld_FK_利用者 = ""
            Me.クライアントForm_Myプログラム開始()
            AddHandler .cmb対象年月.SelectedIndexChanged, AddressOf クライアントForm_cmb対象年月Click
        End With

    End Sub
    ''' <summary>
    ''' Which checkboxes get a handler depends on the mode. The short-stay boxes and several others
    ''' are wired only in 居宅支援モード, or one at a time when a 複合型 or 小規模多機能 authorisation applies.
    ''' Boxes without a handler can be toggled without a reload. This list must match
    ''' removeHandler_chkサービス種類 box for box, because adding the handler twice to one box would
    ''' reload twice per click.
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
            If Is居宅支援モード Then
                AddHandler .chk短期生活.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                AddHandler .chk短期老健.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                AddHandler .chk短期医療.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                AddHandler .chk短期医療院.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                AddHandler .chkGH短期.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                AddHandler .chk特定短期.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                AddHandler .chk地域特定短期.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                AddHandler .chk小規模多.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                AddHandler .chk定期巡回随時訪問介護看護.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                AddHandler .chk複合型サービス.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
            Else
                ' When both are authorised, the 複合型 check wins over 小規模多機能.
                If fc_.Is複合型サービス版_認証済み Then
                    AddHandler .chk複合型サービス.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                ElseIf Is小規模多機能版_認証済み Then
                    AddHandler .chk小規模多.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                End If
            End If
            AddHandler .chk小規模_短期利用.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
            AddHandler .chk看護小規模_短期利用.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
        End With
    End Sub
    ''' <summary>
    ''' Mirrors addHandler_chkサービス種類 box for box; in .NET, removing a handler that was never added
    ''' does nothing.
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
            If Is居宅支援モード Then
                RemoveHandler .chk短期生活.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                RemoveHandler .chk短期老健.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                RemoveHandler .chk短期医療.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                RemoveHandler .chk短期医療院.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                RemoveHandler .chkGH短期.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                RemoveHandler .chk特定短期.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                RemoveHandler .chk地域特定短期.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                RemoveHandler .chk小規模多.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                RemoveHandler .chk定期巡回随時訪問介護看護.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                RemoveHandler .chk複合型サービス.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
            Else
                If fc_.Is複合型サービス版_認証済み Then
                    RemoveHandler .chk複合型サービス.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                ElseIf Is小規模多機能版_認証済み Then
                    RemoveHandler .chk小規模多.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
                End If
            End If
            RemoveHandler .chk小規模_短期利用.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
            RemoveHandler .chk看護小規模_短期利用.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
        End With
    End Sub

    ''' <summary>
    ''' Any checkbox change forces a full reload with the new filter by clearing mOld_FK_利用者.
    ''' </summary>
    Private Sub クライアントForm_chkサービス種類Click(sender As Object, e As System.EventArgs)
        mOld_FK_利用者 = ""
        Me.クライアントForm_Myプログラム開始()

    End Sub

    ''' <summary>
    ''' Builds and runs the twelve-month query and rebuilds 事業所別集計_リスト. The filter comes from the
    ''' checkboxes, the month from cmb対象年月 and the user from mFirstCare_共通情報.Selected利用者Key.
    ''' </summary>
    Public Sub InvokeLoadData(Optional findStr As String = "", Optional key1 As String = "", _
                                         Optional key2 As String = "", Optional key3 As String = "", Optional key4 As String = "", Optional orderStr As String = "")
        Dim ado As cAdo = fc.AdoObj_Upd
        Dim sqlstr As String = ""
        Dim sbt_whr As String = ""

        Dim sql As New cSqlString

        With クライアントForm
            'サービス種類指定用SQL条件文
            Dim chks() As CheckBox = {.chk訪問介護, .chk訪問入浴, .chk訪問看護, .chk訪問リハ, .chk通所介護, .chk通所リハ, .chk用具貸与, .chk短期生活, .chk短期老健, .chk短期医療, .chk短期医療院, .chk療養管理, .chkGH短期, .chk特定短期, .chk地域特定短期,
                           .chk夜間訪問, .chk認知通所, .chk小規模多, .chk定期巡回随時訪問介護看護, .chk複合型サービス, .chk小規模_短期利用, .chk看護小規模_短期利用, .chk地域通所}
#Region " サービス種類の指定 "
            ' sbt holds one pair per checkbox in chks order: pair n is at sbt(n*2) and sbt(n*2+1).
            ' For example, chks(10) is chk短期医療院 and maps to "2A" and "2B". A type with a single
            ' code repeats it ("27","27"). Inserting or reordering a checkbox therefore needs the
            ' same change here.
            Dim sbt() As String = {
                            "11", "61",
                            "12", "62",
                            "13", "63",
                            "14", "64",
                            "15", "65",
                            "16", "66",
                            "17", "67",
                            "21", "24",
                            "22", "25",
                            "23", "26",
                            "2A", "2B",
                            "31", "34",
                            "38", "39",
                            "27", "27", "28", "28",
                            "71", "71",
                            "72", "74",
                            "73", "75",
                            "76", "76",
                            "77", "77",
                            "68", "69",
                            "79", "79",
                            "78", "78"
                            }
            ' Keyed by a primary code such as "15"; each value lists the 総合事業 codes that are
            ' filtered together with that code.
            Dim sbt_総合事業 As Dictionary(Of String, String()) = c推移グラフUtility.create総合事業種類List
#End Region

            ' 居宅支援 mode: each checked box adds its primary code, its paired code and its 総合事業
            ' codes to a list that becomes a condition on the first two characters of サービス種類コード.
            ' For 78, the paired code is replaced by the 予防 code from Get居宅To予防_サービス種類_For78
            ' together with the 総合事業 codes listed under "15".
            If Is居宅支援モード Then
                For n As Integer = 0 To chks.Length - 1
                    If chks(n).Checked Then
                        sql.Add(sbt(n * 2), "'", ",", "")
                        If sbt(n * 2) = "78" Then
                            sql.Add(c請求_基本.Get居宅To予防_サービス種類_For78(sbt(n * 2)), "'", ",", "")
                            If sbt_総合事業.ContainsKey("15") Then
                                For Each s As String In sbt_総合事業("15")
                                    sql.Add(s, "'", ",", "")
                                Next
                            End If
                        Else
                            sql.Add(sbt(n * 2 + 1), "'", ",", "")
                            If sbt_総合事業.ContainsKey((sbt(n * 2))) Then
                                For Each s As String In sbt_総合事業.Item(sbt(n * 2))
                                    sql.Add(s, "'", ",", "")
                                Next
                            End If
                        End If
                    End If
                Next
                sbt_whr = sql.Text("SubString([サービス種類コード], 1, 2)", True, True)
            Else
                ' Other modes: isChked ends True when no box is checked, which means every type is
                ' included.
                Dim isChked As Boolean = True
                For n As Integer = 0 To chks.Length - 1
                    '任意のcheckがONであること
                    If chks(n).Checked Then
                        isChked = False
                        Exit For
                    End If
                Next
                For i As Integer = 0 To chks.Length - 1
                    ' A pair is skipped when neither of its codes has an own-office key, so such
                    ' types never enter the filter, even when every box is unchecked.
                    If "" = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(sbt(i * 2)) AndAlso "" = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(sbt((i * 2) + 1)) Then Continue For
                    If isChked OrElse chks(i).Checked Then

                        ' Each term binds a code to that code's own office number, and the terms
                        ' are joined with Or. For example, checking only chk訪問介護 gives terms for
                        ' 11 and 61, plus any 総合事業 codes listed under 11.
                        If sbt_whr <> "" Then sbt_whr &= " Or " '共通部分
                        sbt_whr &= String.Format("(SubString([サービス種類コード], 1, 2) = '{0}' And [FK_サービス提供事業所番号] = '{1}')", sbt(i * 2), mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(sbt(i * 2)))
                        If sbt(i * 2) = "78" Then
                            sbt_whr &= String.Format(" Or (SubString([サービス種類コード], 1, 2) = '{0}' And [FK_サービス提供事業所番号] = '{1}')", c請求_基本.Get居宅To予防_サービス種類_For78(sbt(i * 2)), mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(c請求_基本.Get居宅To予防_サービス種類_For78(sbt(i * 2))))
                            If sbt_総合事業.ContainsKey("15") Then
                                For Each s As String In sbt_総合事業("15")
                                    sbt_whr &= String.Format(" Or (SubString([サービス種類コード], 1, 2) = '{0}' And [FK_サービス提供事業所番号] = '{1}')", s, mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(s))
                                Next
                            End If
                        Else
                            sbt_whr &= String.Format(" Or (SubString([サービス種類コード], 1, 2) = '{0}' And [FK_サービス提供事業所番号] = '{1}')", sbt(i * 2 + 1), mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(sbt((i * 2) + 1)))
                            If sbt_総合事業.ContainsKey((sbt(i * 2))) Then
                                For Each s As String In sbt_総合事業.Item(sbt(i * 2))
                                    sbt_whr &= String.Format(" Or (SubString([サービス種類コード], 1, 2) = '{0}' And [FK_サービス提供事業所番号] = '{1}')", s, mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(s))
                                Next
                            End If
                        End If
                    End If
                Next
                ' When no term was produced, the whole service condition is dropped and the query
                ' covers every service type.
                If "" <> sbt_whr Then
                    sbt_whr = " And (" & sbt_whr & ")"
                End If
            End If
        End With

        ' Requires a selected month in cmb対象年月 whose 内部キー parses as a date.
        Dim kijyun_ymd As Date = CDate(DirectCast(クライアントForm.cmb対象年月.SelectedItem, cComboData).内部キー)
        ' DateSerial rolls a month of zero or less back into the previous year, so start_month is
        ' the first day of the month eleven months before the chosen month, giving a twelve-month
        ' window that includes both ends. For example, chosen month 3 gives month −8, which is
        ' month 4 of the year before.
        Dim start_month As Date = DateSerial(d日付関係.西暦Y_Int(kijyun_ymd), d日付関係.西暦M_Int(kijyun_ymd) - 11, 1)

        ' Sums 訪通_当月単位数 per month, service code and office for the user within the window; 年月 is
        ' compared as a YYYYMM value, and single quotes in the user key are doubled.
        sqlstr = String.Format("Select [年月],[FK_サービス提供事業所番号],[サービス種類コード],Sum([訪通_当月単位数]) As [当月単位数] From [{0}] {1} [FK_利用者] = '{2}' And [年月] between '{3}' And '{4}' {5} Group By [年月], [サービス種類コード], [FK_サービス提供事業所番号] Order By [年月], [サービス種類コード]",
                               DB_TBL_NAME, mAdo.AdoMakeSqlWhere(, False), Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"), d日付関係.西暦YM_Int(start_month), d日付関係.西暦YM_Int(kijyun_ymd), sbt_whr)


        月別_単位数 = New Integer(11) {}
        事業所別集計_リスト = New List(Of c集計リスト_Data)

        Dim iYM As Integer
        Dim base_YM As Integer
        Dim idx As Integer
        Dim iym_d As Date
        With ado
            .GetRs(sqlstr)
            Do Until .EOF
                ' Rows whose sum is zero, negative or null are dropped, so no entry is created for
                ' them.
                If mAdo.Null2Int(.GetInt("当月単位数")) > 0 Then
                    iYM = .GetInt("年月")
                    ' Rows with a 年月 below 200001 are skipped.
                    If iYM >= 200001 Then
                        iym_d = DateSerial(iYM \ 100, iYM Mod 100, 1)
                        ' Both months are turned into month counts (year*12+month), so their
                        ' difference is the column index 0–11, even across a year end. For
                        ' example, month 5 of year Y+1 against a start of month 7 of year Y gives
                        ' (Y+1)*12+5 − (Y*12+7) = 10.
                        iYM = (CInt(iYM \ 100) * 12) + (iYM Mod 100)
                        base_YM = d日付関係.西暦YM_Int(start_month)
                        base_YM = (CInt(base_YM \ 100) * 12) + (base_YM Mod 100)
                        idx = iYM - base_YM
                        c集計リスト_Data.Create(.GetString("サービス種類コード"), .GetString("FK_サービス提供事業所番号"), idx, mAdo.Null2Int(.GetInt("当月単位数")), 事業所別集計_リスト)
                    End If
                End If
                .MoveNext()
            Loop
        End With


    End Sub
    ''' <summary>
    ''' Totals for one office and one two-character service code over the twelve months, with index
    ''' 0 being start_month.
    ''' </summary>
    Private Class c集計リスト_Data
        Public サービス種類 As String
        Public FK_事業所 As String
        Public 事業所名称 As String
        Public 月別_単位数(11) As Integer
        ''' <summary>
        ''' Adds i単位数 to the month slot of the matching entry, or appends a new entry. The code is
        ''' first cut to two characters, so codes that differ only after that are merged. For
        ''' example, rows 1511 and 1512 for the same office in the same month add into the same slot
        ''' of one entry.
        ''' </summary>
        Public Shared Function Create(iサービス種類 As String, iFK_事業所 As String, i月別Idx As Integer, i単位数 As Integer, io集計リスト As List(Of c集計リスト_Data)) As c集計リスト_Data
            Dim kai As c集計リスト_Data
            Dim chk As c集計リスト_Data
            Dim jigyo As cCashJigyosyo
            iサービス種類 = Mid(iサービス種類, 1, 2)

            For Each chk In io集計リスト
                With chk
                    If iFK_事業所 = .FK_事業所 AndAlso Mid(iサービス種類, 1, 2) = Mid(.サービス種類, 1, 2) Then
                        .月別_単位数(i月別Idx) += i単位数
                        Create = chk
                        Exit Function
                    End If
                End With
            Next
            kai = New c集計リスト_Data
            With kai
                .サービス種類 = iサービス種類
                .FK_事業所 = iFK_事業所
                .月別_単位数(i月別Idx) = i単位数
                ' The office name shown in the list comes from the cached office through
                ' GetKobetuMeisyo for this service code, and it is set only when the entry is
                ' created.
                jigyo = mCashManager.Get_サービス事業所情報_PK_Key(iFK_事業所)
                .事業所名称 = jigyo.GetKobetuMeisyo(.サービス種類)
            End With
            io集計リスト.Add(kai)
            Create = kai
        End Function
    End Class
    ''' <summary>
    ''' Orders entries by their two-character service code only. Equal codes compare as 0, and
    ''' because List.Sort is not stable, entries of the same type can appear in any order.
    ''' </summary>
    Private Class cソート_事業所別集計_リスト
        Implements System.Collections.Generic.IComparer(Of c集計リスト_Data)

        Public Function Compare(x As c集計リスト_Data, y As c集計リスト_Data) As Integer Implements IComparer(Of c集計リスト_Data).Compare
            If Mid(x.サービス種類, 1, 2) < Mid(y.サービス種類, 1, 2) Then Return -1
            If Mid(x.サービス種類, 1, 2) > Mid(y.サービス種類, 1, 2) Then Return 1
            Return 0
        End Function
    End Class
    ''' <summary>
    ''' Fills the month headings and the 要介護度 row, works out the Y-axis maximum, merges entries by
    ''' service type into graph lines and rebuilds the list. Must run after InvokeLoadData.
    ''' </summary>
    Public Overrides Sub InvokeData2Screen()
        With クライアントForm
            Dim kaisu As Integer
            m最高基準限度額 = 0
            For n As Integer = 0 To 11
                ' Column 11 shows the selected combo item and column 0 the item eleven places
                ' further on, so later items in the combo stand for earlier months. For example,
                ' with SelectedIndex 0 and 5 items, columns 0–6 ask for items 11 down to 5, which
                ' lie past the last item, so they show placeholders.
                kaisu = クライアントForm.cmb対象年月.SelectedIndex + 11 - n
                If .cmb対象年月.Items.Count - 1 < kaisu Then
                    m月別_見出し年月_リスト(n).Text = "---   "
                    m月別_要介護度_リスト(n).Text = "---   "
                    m月別_要介護度_リスト(n).BackColor = Color.FromArgb(235, 235, 235)
                    Continue For
                End If
                Dim ymd As Date = DateJp.CDate(DirectCast(クライアントForm.cmb対象年月.Items(kaisu), cComboData).内部キー)
                Dim ymw As String = d日付関係.和暦YM(ymd, False)
                ' The 要介護度 comes from the user's insurer information valid for that month.
                Dim rsk As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
                Dim hkns As cCashHokensyo = rsk.GetHokensyoInf(ymd, False, "")
                m月別_要介護度_リスト(n).Text = hkns.Yokaigodo

                rem ★★★ レコードの存在しない月は、要介護度分類が存在しないため、要介護度状態の最終背景色に表示する。
                Select Case hkns.Yokaigodo
                    Case "要支援１"
                        m月別_要介護度_リスト(n).BackColor = .panel色要支援1.BackColor
                    Case "要支援２"
                        m月別_要介護度_リスト(n).BackColor = .panel色要支援2.BackColor
                    Case "事業対象者"
                        m月別_要介護度_リスト(n).BackColor = .panel色事業対象者.BackColor
                    Case "要介護１"
                        m月別_要介護度_リスト(n).BackColor = .panel色要介護1.BackColor
                    Case "要介護２"
                        m月別_要介護度_リスト(n).BackColor = .panel色要介護2.BackColor
                    Case "要介護３"
                        m月別_要介護度_リスト(n).BackColor = .panel色要介護3.BackColor
                    Case "要介護４"
                        m月別_要介護度_リスト(n).BackColor = .panel色要介護4.BackColor
                    Case "要介護５"
                        m月別_要介護度_リスト(n).BackColor = .panel色要介護5.BackColor
                    Case Else
                        m月別_要介護度_リスト(n).BackColor = Color.FromArgb(235, 235, 235)
                End Select

                '最高基準限度額要介護度を特定
                If hkns.Yokaigodo <> "" Then
                    ' Keeps the largest 支給限度額 among the shown months. Months with an empty 要介護度
                    ' are ignored, so when every month is empty m最高基準限度額 stays 0.
                    If 請求Utility.Get支給限度額(d日付関係.西暦YM_Int(ymd), hkns.Yokaigodo) > m最高基準限度額 Then
                        m最高基準限度額 = 請求Utility.Get支給限度額(d日付関係.西暦YM_Int(ymd), hkns.Yokaigodo)
                    End If
                End If

                ' The heading drops the first two characters of the 和暦 year-month text.
                m月別_見出し年月_リスト(n).Text = Mid(ymw, 3)
            Next
            ' First pass: ColIdx counts the distinct two-character codes and ends at count − 1.
            ' When the list is empty it ends at −1, which makes the arrays below zero-length.
            ' Create has already cut the codes to two characters, so each key here equals its
            ' value.
            Dim ColIdx As Integer = -1
            Dim dicSbt As New _SS(Of String)(True)
            For Each d As c集計リスト_Data In 事業所別集計_リスト
                Dim isOK As Boolean = False
                For Each kvp In dicSbt.GetList_ALL(True)
                    If Mid(d.サービス種類, 1, 2) = kvp.Key Then
                        isOK = True
                        Exit For
                    End If
                Next
                If isOK Then Continue For
                ColIdx += 1
                dicSbt.Item(d.サービス種類) = Mid(d.サービス種類, 1, 2)
            Next
            Dim 単位数(ColIdx, 11) As Integer
            Dim 色(ColIdx) As Color
            ' Second pass: an entry's column is the position of its code in the dicSbt
            ' enumeration, so both passes rely on GetList_ALL(True) returning entries in the same
            ' order. Offices of the same type add into one line.
            For Each d As c集計リスト_Data In 事業所別集計_リスト
                ColIdx = 0
                For Each kvp In dicSbt.GetList_ALL(True)
                    If Mid(d.サービス種類, 1, 2) = kvp.Key Then
                        ' Codes 11 and 61 use the dedicated 訪問介護 line-colour panel instead of the
                        ' legend panel; every other code takes its legend colour.
                        If "11" = kvp.Value OrElse "61" = kvp.Value Then
                            'サービス事業所_枝番違い
                            色(ColIdx) = .panel色_訪問介護_線色.BackColor
                        Else
                            色(ColIdx) = mサービス種類色_リスト.Item(kvp.Value).BackColor
                        End If
                        For n As Integer = 0 To 11
                            単位数(ColIdx, n) += d.月別_単位数(n)
                        Next

                        Exit For
                    Else
                        ColIdx += 1
                    End If
                Next
            Next
            ' The Y-axis maximum starts at the largest limit amount and is raised to the largest
            ' monthly total over all entries. For example, a limit of 30,000 with monthly totals
            ' of 12,000 and 35,000 gives 35,000.
            .My折れ線グラフ1._My最大数値 = m最高基準限度額
            Dim max As Integer
            For n As Integer = 0 To 11
                max = 0
                For Each d As c集計リスト_Data In 事業所別集計_リスト
                    max += d.月別_単位数(n)
                Next
                If .My折れ線グラフ1._My最大数値 < max Then
                    .My折れ線グラフ1._My最大数値 = max
                End If
            Next


            ' Hands the per-type month matrix, one colour per type, twelve labels in column order
            ' and the total colour to the shared drawing routine.
            c統計情報.Draw折れ線グラフと統計情報(.My折れ線グラフ1, 単位数, 色, _
                                        New Label() {.Label99, .Label100, .Label101, .Label102, .Label103, .Label104, .Label105, .Label106, .Label107, .Label108, .Label109, .Label110},
                                        .panel合計色.BackColor)

            事業所別集計_リスト.Sort(New cソート_事業所別集計_リスト())

            ' The list is rebuilt after the sort, with one row per office and service type.
            With .My一覧SelectList1
                .ListClear()

                For Each d As c集計リスト_Data In 事業所別集計_リスト
                    ' The name is normally the short name; 総合事業 codes use the calendar name, and
                    ' codes 76, 68 and 79 get fixed labels. The name is then cut to four
                    ' characters and the office name to twelve.
                    Dim e As Integer = fc.ToInt(d.サービス種類, False)
                    Dim str As String = c請求_基本.Getサービス種類名称(d.サービス種類, en.Getサービス種類名称_オプション.短縮名, False)
                    If c請求_基本.Is総合事業サービス種類(d.サービス種類) Then
                        str = c請求_基本.Getサービス種類名称(d.サービス種類, en.Getサービス種類名称_オプション.カレンダー表示名称, False)
                    End If
                    If 76 = e Then
                        str = "定期巡回"
                    End If
                    If 68 = e Then
                        str = "小(短期)"
                    End If
                    If 79 = e Then
                        str = "看小(短期)"
                    End If
                    Dim cd As New c一覧ComboData(False, "",
                               Mid(str, 1, 4),
                               Mid(d.サービス種類, 1, 2))

                    cd._MyAddItem(Mid(d.事業所名称, 1, 12), True, Color.Black, 60)

                    ' Month cells start at x=220 and step by 60, twelve cells in month order; the
                    ' painter takes the cell width from the gap between the first two.
                    Dim l As Integer = 220
                    Dim siz As Integer = 60
                    For Each n As Integer In d.月別_単位数
                        ' Formatting with ##,### turns 0 into an empty string, so months with no
                        ' units can show as blank cells, which the painter leaves unfilled.
                        cd._MyAddItem(fc.s文字関係.To文字列_半角文字数桁固定(Format(n, "##,###"), 7, False), True, Color.Black, l)
                        l += siz
                    Next
                    .ListAdd(cd)
                Next
                .EndUpdate()
            End With
        End With

    End Sub
    ''' <summary>
    ''' Draws a list row by hand: a gradient background, then boxes behind the service name, the
    ''' office name and each non-blank month cell. The box colour is the BackColor of the panel that
    ''' mサービス種類色_リスト holds for cd.内部キー.
    ''' </summary>
    Private Sub クライアントForm_My一覧リスト_MyPainting(sender As MyButton, g As Graphics, Status As en.ボタン_表示状態, ByRef cd As cComboData, ByRef IsNoDisp As Boolean, ByRef g3dList As Microsoft.VisualBasic.Collection)
        Dim c As Color
        Dim siz As Integer
        IsNoDisp = True

        fc.gグラフィック関係.draw四角形_グラデーション(g, 0, 0, sender.Width, sender.Height, クライアントForm.My一覧SelectList1.MyGradSelectList1._My通常_表面暗色, クライアントForm.My一覧SelectList1.MyGradSelectList1._My通常_表面明色)

        'サービス種類名で色の一覧
        'パネル色を取得する
        c = mサービス種類色_リスト.Item(cd.内部キー).BackColor
        ' Entry 0, the service name, gets a box filled from its x position up to x=60.
        With cd.表示テキスト情報(0)
            fc.gグラフィック関係.draw四角形_塗りつぶし(g, .表示位置, 0, 60, sender.Height - 1, c, c, 1)
            fc.gグラフィック関係.draw文字列(g, .表示位置, 2, .表示テキスト)
        End With
        'サービス事業所名
        With cd.表示テキスト情報(1)
            ' The office-name box runs from its own x position to where the first month cell
            ' starts.
            fc.gグラフィック関係.draw四角形_塗りつぶし(g, .表示位置, 0, cd.表示テキスト情報(2).表示位置, sender.Height - 1, c, c, 1)
            fc.gグラフィック関係.draw文字列(g, .表示位置, 2, .表示テキスト)
        End With
        ' Entries 2 to 13 are the twelve months; the cell width is the gap between the first two
        ' (60 with the layout built in InvokeData2Screen).
        siz = cd.表示テキスト情報(3).表示位置 - cd.表示テキスト情報(2).表示位置
        For n As Integer = 2 To 2 + 11
            With cd.表示テキスト情報(n)
                ' Blank cells are left on the gradient background.
                If "" <> Trim(.表示テキスト) Then
                    fc.gグラフィック関係.draw四角形_塗りつぶし(g, .表示位置, 0, .表示位置 + siz, sender.Height - 1, c, c, 1)
                    fc.gグラフィック関係.draw文字列(g, .表示位置, 2, .表示テキスト)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Shows the given user's details on the form's user panel through m利用者パネル情報.
    ''' </summary>
    Public Overrides Sub bcShow利用者パネル(PK_Key As String)
        Dim rsk As cCashRiyosya = mCashManager.Get利用者情報(PK_Key)
        Dim c As c実績管理_利用者_推移グラフ = Me
        With c.クライアントForm
            m利用者パネル情報.Set利用者パネル情報(.My利用者パネル1, rsk, Nothing)
        End With
    End Sub

    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
        MyBase.bcカテゴリ別共通リスト_Refresh()
        Notifyカテゴリ別共通リスト_Refresh()
    End Sub
    ''' <summary>
    ''' mIs画面切替え直前 is True only while the base call runs, so code reached from inside it can tell
    ''' that a screen switch is under way.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        Me.mIs画面切替え直前 = True
        MyBase.カテゴリ別共通リスト_Clicking(isCancel)
        Me.mIs画面切替え直前 = False
    End Sub
    ''' <summary>
    ''' A user chosen in the common list: empty keys are ignored. The flag makes the reload, if the
    ''' user changed, also reset the checkbox enablement, and it is cleared afterwards in either
    ''' case.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click(PK_Riyosya As String)
        If PK_Riyosya = "" Then Return
        mIsリフレッシュ_chkサービス種類 = True
        Me.クライアントForm_Myプログラム開始()
        mIsリフレッシュ_chkサービス種類 = False
    End Sub
    ''' <summary>
    ''' This screen uses the user information list as its common list.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function

#End Region

End Class
