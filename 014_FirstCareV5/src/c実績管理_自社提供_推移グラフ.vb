' Plots, for the twelve months ending at the month chosen in cmb対象年月, the summed monthly units
' from T_実績管理_単位数管理 for the own offices' service types picked by the service checkboxes, drawn as
' one line with a table of one row per office. クライアントForm_Myプログラム開始 is the entry point: when the
' selected office key differs from mOld_FK_Jigyosyo it runs InvokeLoadData, then
' InvokeData2Screen, then, if a refresh was requested, checkBoxサービス種類_有効無効化. InvokeLoadData
' queries the table and finds each row's office through the user's insurer record for that month.
' It adds each row into 利用者別集計_リスト through c集計リスト_Data.Create, and InvokeData2Screen reads that
' list for the graph, month headers, office counts and sorted rows. The combo and checkbox
' handlers clear mOld_FK_Jigyosyo before calling the entry point, which is how they force a
' reload. The checkbox refresh reads m自社提供サービス種類List, which only InvokeLoadData fills, so it must
' run after the load.
Option Strict Off
Option Explicit On

Imports FCLib
Imports FcStandardReports
Imports log4net
Imports System.Linq


Public Class c実績管理_自社提供_推移グラフ
	Inherits c画面_基本
       'クライアントForm に対するデータオブジェクト
       Public Const DB_TBL_NAME As String = "T_実績管理_単位数管理"

       Private mFindStr As String = "[FK_利用者] = '{0}'"

       Private mKey1 As String = ""
       Private mKey2 As String = ""
       Private mKey3 As String = ""
       Private mKey4 As String = ""
       Private mOrderStr As String = ""

       ''' <summary>
       ''' Office key the screen was last loaded for; クライアントForm_Myプログラム開始 reloads only when this is
       ''' empty or differs from Selected事業所Key, so handlers clear it to force a reload.
       ''' </summary>
       Private mOld_FK_Jigyosyo As String = ""

       ''' <summary>
       ''' Twelve month header labels in graph order: element 0 is the start (oldest) month and
       ''' element 11 the month selected in the combo, the same indexing as 月別_単位数.
       ''' </summary>
       Private m月別_見出し年月_リスト As New List(Of Label)

       ''' <summary>
       ''' Legend colour panel per two-digit service code, filled in initControls; paired codes such
       ''' as 11 and 61 share one panel.
       ''' </summary>
       Private mサービス種類色_リスト As New _SS(Of Panel)(True)

       ''' <summary>
       ''' Largest of the twelve monthly totals, recomputed by InvokeData2Screen and handed to the
       ''' graph as its maximum value.
       ''' </summary>
       Private m最高単位数 As Integer

       ''' <summary>
       ''' Set True by InvokeLoadData under the first code of each pair that has an own office;
       ''' checkBoxサービス種類_有効無効化 enables a checkbox only for codes marked here.
       ''' </summary>
       Private m自社提供サービス種類List As New _SS(Of Boolean)(True)

       ''' <summary>
       ''' When True, the next reload also runs checkBoxサービス種類_有効無効化, which unchecks and re-enables
       ''' the service boxes; set at start-up and when a different office is clicked, cleared after
       ''' use.
       ''' </summary>
       Private mIsリフレッシュ_chkサービス種類 As Boolean

       ''' <summary>
       ''' Colour of the single graph line, chosen in クライアントForm_Myプログラム開始 from which checkboxes are
       ''' checked.
       ''' </summary>
       Private m線種Color As Color

       ''' <summary>
       ''' Order matters: the form must exist before initControls and AddHandler_Sub touch its
       ''' controls, and the own support office key is read last into the shared field that
       ''' c集計リスト_Data.Create compares against.
       ''' </summary>
       Sub New()
           MyBase.New()


           クライアントForm = New f実績管理_自社提供_折れ線グラフ

           初期処理前_コントロール非表示()

           initControls()

           AddHandler_Sub()


           Run.クライアントForm = Me.クライアントForm
           Run.クライアントFormLoadCompeted = True

           '■履歴情報を初期化
           c統計情報.Clear数値項目_デザイン値(クライアントForm)
           'エクセル出力コントロールの登録
           Dim list As List(Of cItemData) = MyBase.CreateControlList()


           '############ 自社事業所を求める

           Dim s郵便番号 As String = ""
           Dim s住所 As String = ""

           ' Fills the shared m自社_FK_支援事業所; Create compares each new office key with it to prefix
           ' that office's kana.
           mCashManager.Get自社情報_JigyosyoNo("43", m自社_FK_支援事業所, s郵便番号, s住所, False, False, "", "")
       End Sub


       ''' <summary>
       ''' Fills the month combo, the header label list and the colour panel map, creates the
       ''' service icons, and requests a checkbox refresh for the first load.
       ''' </summary>
       Private Sub initControls()
           initCombo()

           With クライアントForm

               ' The order of this array defines the header index: Label5 is month index 0 (the
               ' oldest) and Label15 is index 11.
               For Each l As System.Windows.Forms.Label In {
                   .Label5, .Label2, .Label6, .Label7, .Label8, .Label9, .Label10, .Label11, .Label12, .Label13, .Label14, .Label15}
                   m月別_見出し年月_リスト.Add(l)
               Next

               ' Each panel is stored under both codes of its pair, so a lookup by either code
               ' reaches the same colour.
               mサービス種類色_リスト(11) = .Panel10
               mサービス種類色_リスト(61) = mサービス種類色_リスト(11)
               mサービス種類色_リスト(12) = .Panel73
               mサービス種類色_リスト(62) = mサービス種類色_リスト(12)
               mサービス種類色_リスト(13) = .Panel74
               mサービス種類色_リスト(63) = mサービス種類色_リスト(13)
               mサービス種類色_リスト(14) = .Panel76
               mサービス種類色_リスト(64) = mサービス種類色_リスト(14)
               mサービス種類色_リスト(15) = .Panel75
               mサービス種類色_リスト(65) = mサービス種類色_リスト(15)
               mサービス種類色_リスト(16) = .Panel77
               mサービス種類色_リスト(66) = mサービス種類色_リスト(16)
               mサービス種類色_リスト(17) = .Panel78
               mサービス種類色_リスト(67) = mサービス種類色_リスト(17)

               mサービス種類色_リスト(31) = .Panel96
               mサービス種類色_リスト(34) = mサービス種類色_リスト(31)
               mサービス種類色_リスト(71) = .Panel98

               mサービス種類色_リスト(72) = .Panel97
               mサービス種類色_リスト(74) = mサービス種類色_リスト(72)

               mサービス種類色_リスト(76) = .pnl定期巡回随時訪問介護看護
               mサービス種類色_リスト(78) = .pnl地域通所

               initIconサービス種類()

               mIsリフレッシュ_chkサービス種類 = True
           End With


       End Sub


       ''' <summary>
       ''' Called for every (re)display: resolves the office shown in the panel and sets control
       ''' visibility and enablement. It reloads and redraws only when the selected office changed
       ''' since the last load.
       ''' </summary>
       Public Overrides Sub クライアントForm_Myプログラム開始()

           Dim is事業所変更 As Boolean

           With クライアントForm

               ' mOld_FK_Jigyosyo is updated before the load runs, so calling this again with the
               ' same office skips the reload until a handler clears the key.
               If mOld_FK_Jigyosyo = "" OrElse mOld_FK_Jigyosyo <> mFirstCare_共通情報.Selected事業所Key Then
                   is事業所変更 = True
                   mOld_FK_Jigyosyo = mFirstCare_共通情報.Selected事業所Key
               End If


               ' Office for the user panel: the one found for the authenticated office number with
               ' code 43, else the first own office with a non-empty key from the insurance-only
               ' list; if neither exists the key stays empty.
               Dim f As String = FCLib.PropDB.FC_認証時の事業所番号(False)
               Dim PK_Jigyosyo As String = ""
               Dim s郵便番号 As String = ""

               mCashManager.Get_サービス事業所情報_JigyosyoNo(43, f, PK_Jigyosyo, s郵便番号, False, "", "", True)
               If PK_Jigyosyo = "" Then
                   For Each v As KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報) In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含まない()
                       PK_Jigyosyo = v.Value.PK_事業所
                       If PK_Jigyosyo <> "" Then Exit For
                   Next
               End If
               bcShow利用者パネル(PK_Jigyosyo)

               ' chks and pnls are index-aligned: pnls(i) holds the line colour for chks(i) when
               ' m線種Color is chosen below.
               Dim chks() As CheckBox = {
                   .chk訪問介護, .chk訪問入浴, .chk訪問看護, .chk訪問リハ,
                   .chk通所介護, .chk通所リハ, .chk用具貸与,
                   .chk療養管理, .chk夜間訪問, .chk認知通所,
                   .chk定期巡回随時訪問介護看護, .chk地域通所
               }

               Dim pnls() As Control = {
                   .panel色_訪問介護_線色, .Panel73, .Panel74, .Panel76, .Panel75, .Panel77, .Panel78, .Panel96, .Panel98, .Panel97,
                   .pnl定期巡回随時訪問介護看護, .pnl地域通所}

               Dim controls定期巡回() As Control = {.btn利用者別推移, .btn事業者別推移, .btn自社実績推移}

               Dim controls() As Control = {.panel色情報_グラフ線色, .panel色情報リスト背景色, .baseサービス種類別プロパティ}

               ' In the small-scale edition every service checkbox, colour panel and the
               ' total-colour items are hidden and added to the list handed to 初期処理前_コントロール全表示.
               Dim list有効化コントロール As New List(Of Control)(controls)
               If fc.Is小規模多機能版_認証済み Then
                   For Each chk As CheckBox In chks
                       list有効化コントロール.Add(chk)
                       chk.Visible = False
                   Next
                   For Each p As Control In pnls
                       list有効化コントロール.Add(p)
                       p.Visible = False
                   Next
                   list有効化コントロール.Add(.Panel10)
                   .Panel10.Visible = False
                   list有効化コントロール.Add(.panel合計色)
                   .panel合計色.Visible = False
                   list有効化コントロール.Add(.Label16)
                   .Label16.Visible = False
               End If
               初期処理前_コントロール全表示(list有効化コントロール)

               Dim list操作コントロール As New List(Of Control)(chks)
               list操作コントロール.Add(.btn利用者別推移)
               list操作コントロール.Add(.btn事業者別推移)
               list操作コントロール.Add(.btn自社実績推移)

               ' The checkboxes and the three buttons go to 初期状態_コントロール全有効化; the two Enabled
               ' assignments below must follow it so the permission flags are what remains.
               MyBase.初期状態_コントロール全有効化(True, list操作コントロール.ToArray)


               .btn利用者別推移.Enabled = PropRes.IsUser推移グラフ_利用者別
               .btn事業者別推移.Enabled = PropRes.IsUser推移グラフ_事業者別


               Notifyカテゴリ別共通リスト_Refresh()
               If is事業所変更 Then
                   Using Wait As New cWaitカーソル(クライアントForm, True)

                       ' Line colour rule: no box checked keeps the total colour, exactly one
                       ' checked takes its panel colour, two or more revert to the total colour.
                       ' With chk訪問介護 and chk通所介護 checked, i = 0 sets pnls(0)'s colour, then i = 4
                       ' sees it differs from the total colour, resets it and exits.
                       Dim 線Color As Color = .panel合計色.BackColor
                       For i As Integer = 0 To chks.Length - 1
                           If chks(i).Checked Then
                               If 線Color <> .panel合計色.BackColor Then
                                   線Color = .panel合計色.BackColor
                                   Exit For
                               Else
                                   線Color = pnls(i).BackColor
                               End If
                           End If
                       Next
                       m線種Color = 線Color

                       ' Rebuilds 利用者別集計_リスト and marks m自社提供サービス種類List; the month and service
                       ' filter are read from the form, not from these arguments.
                       InvokeLoadData("", mFirstCare_共通情報.Selected事業所Key)

                       InvokeData2Screen()

                       ' Must follow the load because the enablement test reads m自社提供サービス種類List,
                       ' which the load fills.
                       If mIsリフレッシュ_chkサービス種類 Then
                           checkBoxサービス種類_有効無効化()
                           mIsリフレッシュ_chkサービス種類 = False
                       End If

                   End Using

               End If

               .Focus()

               ShowIconサービス種類()
           End With

       End Sub

       ''' <summary>
       ''' Fills the month combo that InvokeLoadData reads through SelectedItem and
       ''' InvokeData2Screen through SelectedIndex and Items.
       ''' </summary>
       Private Sub initCombo()
           c統計情報.MakeCombo基準年月(クライアントForm.cmb対象年月, 0, Date.MinValue)
       End Sub
       ''' <summary>
       ''' Handlers are detached first so that clearing Checked on each box does not fire
       ''' クライアントForm_chkサービス種類Click and start one reload per box; they are reattached at the end.
       ''' </summary>
       Private Sub checkBoxサービス種類_有効無効化()
           With クライアントForm

               removeHandler_chkサービス種類()

               ' Lookup from service code to checkbox; alias codes (61 to 67, 34, 74 and A1 to A8)
               ' point at the same box as their base code, so any code read from the own office
               ' list finds its box.
               Dim chks As New _SS(Of CheckBox)(True)
               chks(11) = .chk訪問介護
               chks(61) = chks(11)
               chks("A1") = chks(11)
               chks("A2") = chks(11)
               chks("A3") = chks(11)
               chks("A4") = chks(11)
               ' Every box starts disabled and unchecked; with none checked, InvokeLoadData
               ' includes every own service type.
               chks(11).Enabled = False
               chks(11).Checked = False

               chks(12) = .chk訪問入浴
               chks(62) = chks(12)
               chks(12).Enabled = False
               chks(12).Checked = False

               chks(13) = .chk訪問看護
               chks(63) = chks(13)
               chks(13).Enabled = False
               chks(13).Checked = False

               chks(14) = .chk訪問リハ
               chks(64) = chks(14)
               chks(14).Enabled = False
               chks(14).Checked = False

               chks(15) = .chk通所介護
               chks(65) = chks(15)
               chks("A5") = chks(15)
               chks("A6") = chks(15)
               chks("A7") = chks(15)
               chks("A8") = chks(15)
               chks(15).Enabled = False
               chks(15).Checked = False

               chks(16) = .chk通所リハ
               chks(66) = chks(16)
               chks(16).Enabled = False
               chks(16).Checked = False

               chks(17) = .chk用具貸与
               chks(67) = chks(17)
               chks(17).Enabled = False
               chks(17).Checked = False


               chks(31) = .chk療養管理
               chks(34) = chks(31)
               chks(31).Enabled = False
               chks(31).Checked = False


               chks(71) = .chk夜間訪問
               chks(71).Enabled = False
               chks(71).Checked = False


               chks(72) = .chk認知通所
               chks(74) = chks(72)
               chks(72).Enabled = False
               chks(72).Checked = False


               chks(76) = .chk定期巡回随時訪問介護看護
               chks(76).Enabled = False
               chks(76).Checked = False


               chks(78) = .chk地域通所
               chks(78).Enabled = False
               chks(78).Checked = False

               Dim サービス種類 As String
               For Each v As KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報) In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含む()
                   サービス種類 = v.Key
                   ' A box is enabled only when its code is both in the cached own office list and
                   ' marked by InvokeLoadData; the IsNot Nothing test skips codes that have no
                   ' box.
                   If m自社提供サービス種類List(サービス種類) AndAlso chks(サービス種類) IsNot Nothing Then
                       chks(サービス種類).Enabled = True
                   End If
               Next



               addHandler_chkサービス種類()

           End With
       End Sub


       Public Overrides Sub クライアントForm_Nothing()
           クライアントForm = Nothing
       End Sub

       ''' <summary>
       ''' This screen has no editable data object, so callers get Nothing.
       ''' </summary>
       Public Overrides Function Getデータ_基本() As cデータ_基本
           Return Nothing
       End Function
       Public Overrides Function Getフォーム_クライアント() As Form
           Return クライアントForm
       End Function
       Public Overrides ReadOnly Property Is新規作成時の複写あり() As Boolean
           Get
               Return False
           End Get
       End Property
       ''' <summary>
       ''' Always reports the input as valid.
       ''' </summary>
       Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
           Return True
       End Function
       ''' <summary>
       ''' The form's handlers are attached with AddHandler in AddHandler_Sub, addHandler_chkサービス種類
       ''' and initIconサービス種類.
       ''' </summary>
       Private WithEvents クライアントForm As f実績管理_自社提供_折れ線グラフ

       ''' <summary>
       ''' Shows the common category list while the form is visible and hides it otherwise; returns
       ''' early once クライアントForm_Nothing has cleared the form reference.
       ''' </summary>
       Private Sub クライアントForm_最小化(ByVal sender As Object, ByVal e As System.EventArgs)
           If クライアントForm Is Nothing Then Exit Sub
           If クライアントForm.Visible Then
               カテゴリ別共通リスト_通常表示()
           Else
               カテゴリ別共通リスト_非表示()
           End If
           Exit Sub
       End Sub

       Private Sub AddHandler_Sub()
           'クライアント用のデリゲートはここで登録
           With クライアントForm
               AddHandler .VisibleChanged, AddressOf クライアントForm_最小化
               AddHandler .cmb対象年月.SelectedIndexChanged, AddressOf クライアントForm_cmb対象年月Click
               addHandler_chkサービス種類()

               AddHandler .My一覧SelectList1._MyPainting, AddressOf クライアントForm_My一覧リスト_MyPainting

               AddHandler .btn利用者別推移._MyClick, AddressOf クライアントForm_btn利用者別一覧_Click

               AddHandler .btn事業者別推移._MyClick, AddressOf クライアントForm_btn事業者別一覧_Click
           End With
       End Sub
       ''' <summary>
       ''' Switches to the 推移グラフ tab sheet with sub-index 0; the 事業者別 handler below passes 1.
       ''' </summary>
       Private Sub クライアントForm_btn利用者別一覧_Click(sender As Object, e As EventArgs)
           Run.DispatchPage(en.タブボタン_番号.実績管理, en.タブシート_番号.実績管理_推移グラフ, 0, False)
       End Sub

       Private Sub クライアントForm_btn事業者別一覧_Click(sender As Object, e As EventArgs)
           Run.DispatchPage(en.タブボタン_番号.実績管理, en.タブシート_番号.実績管理_推移グラフ, 1, False)
       End Sub


       ''' <summary>
       ''' The handler is detached during the reload so that a selection change raised by the reload
       ''' cannot call it again recursively; clearing mOld_FK_Jigyosyo forces the reload even though
       ''' the office is unchanged.
       ''' </summary>
       Private Sub クライアントForm_cmb対象年月Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
           With Me.クライアントForm
               RemoveHandler .cmb対象年月.SelectedIndexChanged, AddressOf クライアントForm_cmb対象年月Click
               mOld_FK_Jigyosyo = ""
               クライアントForm_Myプログラム開始()
               AddHandler .cmb対象年月.SelectedIndexChanged, AddressOf クライアントForm_cmb対象年月Click
           End With

       End Sub

       ''' <summary>
       ''' Must attach the same twelve boxes that removeHandler_chkサービス種類 detaches, or a box would
       ''' end with a duplicate or missing handler.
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
               AddHandler .chk定期巡回随時訪問介護看護.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
               AddHandler .chk地域通所.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
           End With
       End Sub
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
               RemoveHandler .chk定期巡回随時訪問介護看護.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click
               RemoveHandler .chk地域通所.CheckedChanged, AddressOf クライアントForm_chkサービス種類Click

           End With
       End Sub

       ''' <summary>
       ''' Any checkbox change reloads with the new filter by clearing the last-loaded office key.
       ''' </summary>
       Private Sub クライアントForm_chkサービス種類Click(sender As Object, e As EventArgs)
           mOld_FK_Jigyosyo = ""
           クライアントForm_Myプログラム開始()
       End Sub

       '#########################################################################
       '## クライアントFormにデータを表示(ロード)
       '#########################################################################
       Private Class c集計リスト_Data
           ''' <summary>
           ''' Two-digit code of the first row merged into this entry; later rows for the same
           ''' office leave it unchanged.
           ''' </summary>
           Public サービス種類 As String
           Public FK_事業所 As String
           Public 事業所名 As String
           ''' <summary>
           ''' Sort key for the office rows; the own support office gets a "ｱ " prefix in Create.
           ''' </summary>
           Public 事業所かな As String

           ''' <summary>
           ''' Units per month in 12 elements, index 0 for the start month through 11 for the
           ''' selected month.
           ''' </summary>
           Public 月別_単位数(11) As Integer

           ''' <summary>
           ''' Merges one row into io集計リスト. Entries are matched by office key alone, so rows of
           ''' different service types for one office add into one entry. The month index must be 0
           ''' to 11 or the array access throws.
           ''' </summary>
           Public Shared Function Create(ByVal iサービス種類 As String, ByVal iFK_事業所 As String, ByVal i月別Idx As Integer, ByVal i単位数 As Integer,
                    ByVal io集計リスト As List(Of c集計リスト_Data)
                   ) As c集計リスト_Data
               ' Keeps the first two characters, so longer codes are grouped under their two-digit
               ' prefix.
               iサービス種類 = Mid(iサービス種類, 1, 2)

               Dim io As c集計リスト_Data
               For Each c As c集計リスト_Data In io集計リスト
                   With c
                       ' If an entry for office K holds 100 in month 3, a row for K, month 3, 50
                       ' units leaves 150 there and returns that entry.
                       If iFK_事業所 = .FK_事業所 Then
                           .月別_単位数(i月別Idx) += i単位数
                           Return c
                       End If
                   End With
               Next

               io = New c集計リスト_Data
               With io
                   .サービス種類 = iサービス種類
                   .FK_事業所 = iFK_事業所
                   .月別_単位数(i月別Idx) = i単位数

                   ' Name and kana are read from the office cache only when an entry is first
                   ' created.
                   Dim j As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(iFK_事業所)
                   .事業所名 = j.名称
                   .事業所かな = j.名称_フリガナ

                   ' The prefix changes where the own office lands in the kana ordering used by
                   ' the list sort.
                   If m自社_FK_支援事業所 = .FK_事業所 Then
                       .事業所かな = "ｱ " & .事業所かな
                   End If
               End With

               io集計リスト.Add(io)

               Return io
           End Function
       End Class

       ''' <summary>
       ''' Shared because the shared Create reads it; set in the constructor.
       ''' </summary>
       Private Shared m自社_FK_支援事業所 As String = ""

       ''' <summary>
       ''' Per-office totals rebuilt by each InvokeLoadData and read by InvokeData2Screen and by the
       ''' row painter to pick stripe colours.
       ''' </summary>
       Private 利用者別集計_リスト As New List(Of c集計リスト_Data)

       '#############################################
       '利用者別訪問介護集計リスト
       Private Class cソート_利用者別集計_リスト
           Implements IComparer(Of c集計リスト_Data)

           ''' <summary>
           ''' Orders entries by 事業所かな with the string comparison operators; equal kana compare as
           ''' 0, and List.Sort does not keep their relative order.
           ''' </summary>
           Public Function Compare(x As c集計リスト_Data, y As c集計リスト_Data) As Integer Implements IComparer(Of c集計リスト_Data).Compare
               If x.事業所かな < y.事業所かな Then
                   Return -1
               ElseIf x.事業所かな > y.事業所かな Then
                   Return 1
               End If
               Return 0
           End Function

       End Class


       ''' <summary>
       ''' True only while the base カテゴリ別共通リスト_Clicking call is running.
       ''' </summary>
       Private mIs画面切替え直前 As Boolean = False


       Public Sub InvokeLoadData(Optional ByVal findStr As String = "",
                                 Optional ByVal key1 As String = "",
                                 Optional ByVal key2 As String = "",
                                 Optional ByVal key3 As String = "",
                                 Optional ByVal key4 As String = "",
                                 Optional ByVal orderStr As String = "")
           Dim ado As cAdo = FCLib.fc.AdoObj_Seq

           Dim mSql As String = ""


           With クライアントForm

               ' chks(i) pairs with the codes at サービス種類コード(2i) and (2i+1); chk定期巡回随時訪問介護看護 appears
               ' three times so it covers the 73/75, 76 and 77 pairs, and a single-code type
               ' repeats its code in both slots.
               Dim chks() As CheckBox = {
                   .chk訪問介護, .chk訪問入浴, .chk訪問看護, .chk訪問リハ,
                   .chk通所介護, .chk通所リハ, .chk用具貸与,
                   .chk療養管理,
                   .chk夜間訪問, .chk認知通所,
                   .chk定期巡回随時訪問介護看護,
                   .chk定期巡回随時訪問介護看護,
                   .chk定期巡回随時訪問介護看護, .chk地域通所}

               Dim サービス種類コード() As String = {
                   "11", "61", "12", "62", "13", "63", "14", "64", "15", "65", "16", "66", "17", "67",
                   "31", "34",
                   "71", "71",
                   "72", "74",
                   "73", "75",
                   "76", "76",
                   "77", "77",
                   "78", "78"}

               Dim 自社総合事業サービスList As Dictionary(Of String, String()) = c推移グラフUtility.create総合事業種類List()


               Dim filter As String = ""

               ' When no box is checked every own service type is included; otherwise only the
               ' checked ones.
               Dim f全体Checked As Boolean = True
               For i As Integer = 0 To chks.Length - 1
                   If chks(i).Checked Then
                       f全体Checked = False
                       Exit For
                   End If
               Next
               For i As Integer = 0 To chks.Length - 1
                   ' A pair is skipped when neither code has an own office; otherwise its first
                   ' code is marked as self-provided for the checkbox refresh.
                   Dim s自社事業所 As String = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(サービス種類コード(i * 2))
                   If s自社事業所 = "" Then
                       s自社事業所 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(サービス種類コード(i * 2 + 1))
                       If s自社事業所 = "" Then
                           Continue For
                       End If
                   End If
                   m自社提供サービス種類List(サービス種類コード(i * 2)) = True

                   If f全体Checked OrElse chks(i).Checked Then
                       If filter <> "" Then filter = filter & " Or "
                       ' Each clause matches the first two characters of the service code and that
                       ' code's own office number, joined to the others by Or.
                       filter = filter & String.Format("(SubString([サービス種類コード], 1, 2) = '{0}' And [FK_サービス提供事業所番号] = '{1}')", サービス種類コード(i * 2), mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(サービス種類コード(i * 2)))

                       ' For 78 the extra clauses are the code from Get居宅To予防_サービス種類_For78 and the
                       ' 総合事業 codes under key 15; for other types they are the pair's second code
                       ' and the 総合事業 codes under the first code.
                       If サービス種類コード(i * 2) = "78" Then
                           filter = filter &
                               String.Format(" Or (SubString([サービス種類コード], 1, 2) = '{0}' And [FK_サービス提供事業所番号] = '{1}')", c請求_基本.Get居宅To予防_サービス種類_For78(サービス種類コード(i * 2)), mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(c請求_基本.Get居宅To予防_サービス種類_For78(サービス種類コード(i * 2))))

                           If 自社総合事業サービスList.ContainsKey("15") Then

                               For Each v As String In 自社総合事業サービスList("15")
                                   filter = filter &
                                       String.Format(" Or (SubString([サービス種類コード], 1, 2) = '{0}' And [FK_サービス提供事業所番号] = '{1}')", v, mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(v))
                               Next

                           End If

                       Else
                           filter = filter &
                               String.Format(" Or (SubString([サービス種類コード], 1, 2) = '{0}' And [FK_サービス提供事業所番号] = '{1}')", サービス種類コード(i * 2 + 1), mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(サービス種類コード(i * 2 + 1)))

                           If 自社総合事業サービスList.ContainsKey(サービス種類コード(i * 2).ToString) Then

                               For Each v As String In 自社総合事業サービスList(サービス種類コード(i * 2).ToString)
                                   filter = filter &
                                       String.Format(" Or (SubString([サービス種類コード], 1, 2) = '{0}' And [FK_サービス提供事業所番号] = '{1}')", v, mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(v))
                               Next

                           End If
                       End If

                   End If
               Next
               ' The Or group is wrapped in parentheses behind And so it narrows the month
               ' condition; with no clauses nothing is added.
               If filter <> "" Then
                   filter = " And (" & filter & ")"
               End If

               'クライアントFormワーク用変数

               Dim 基準月 As Date = FCLib.DateJp.CDate(CType(.cmb対象年月.SelectedItem, cComboData).内部キー)
               ' DateSerial rolls a zero or negative month back into the previous year, so a base
               ' month of 3 gives month 4 of the year before: twelve months including the base
               ' month.
               Dim 起算月 As Date = DateSerial(fc.d日付関係.西暦Y_Int(基準月), fc.d日付関係.西暦M_Int(基準月) - 11, 1)

               ' Sums units per user, month and service code for months between the start and base
               ' month as integer year-month values, ordered by user so the user cache below is
               ' fetched once per user.
               mSql = String.Format("Select [年月],[FK_利用者],[サービス種類コード],Sum([訪通_当月単位数]) As [当月単位数] " &
                   "From [{0}] {1}" &
                   " [年月] between '{3}' And '{4}' {5}" &
                   " Group By [FK_利用者], [年月], [サービス種類コード] Order By [FK_利用者], [年月], [サービス種類コード]",
                                    DB_TBL_NAME, FCLib.mAdo.AdoMakeSqlWhere("", False), mFirstCare_共通情報.Selected事業所Key,
                                    fc.d日付関係.西暦YM_Int(起算月), fc.d日付関係.西暦YM_Int(基準月), filter)

               利用者別集計_リスト.Clear()
               Dim cash利用者 As cCashRiyosya = Nothing
               Dim cash保険者 As cCashHokensyo = Nothing
               Dim 前FK_利用者 As String = ""

               ado.GetRs(mSql)
               While Not ado.EOF

                   ' Rows with a zero or negative total are skipped, and so are month values below
                   ' 200001.
                   If 0 < FCLib.mAdo.Null2Int(ado.GetInt("当月単位数")) Then

                       Dim 年月_int As Integer = ado.GetInt("年月")
                       If 200001 <= 年月_int Then
                           ' CInt(x / 100) divides as floating point and rounds; the month part is
                           ' at most 12, so the fraction stays below .5 and the result is the
                           ' year.
                           Dim 年月 As Date = DateSerial(CInt(年月_int / 100), 年月_int Mod 100, 1)
                           年月_int = CInt(年月_int / 100) * 12 + 年月_int Mod 100


                           Dim 起算月_int As Integer = fc.d日付関係.西暦YM_Int(起算月)
                           起算月_int = CInt(起算月_int / 100) * 12 + 起算月_int Mod 100
                           ' Both months become year*12+month, so the difference is the column:
                           ' start month 4 and a row in month 3 of the next year give (12+3)-4 =
                           ' 11, the last column.
                           Dim 月index As Integer = 年月_int - 起算月_int

                           ' Relies on the query's Order By [FK_利用者]; 前FK_利用者 holds the cached
                           ' user's PK_Key.
                           If 前FK_利用者 <> ado.GetString("FK_利用者") Then
                               cash利用者 = mCashManager.Get利用者情報(ado.GetString("FK_利用者"))
                               前FK_利用者 = cash利用者.PK_Key
                           End If
                           ' The insurer record valid in the row's month decides the office; rows
                           ' whose record has an empty HihoNo are not counted.
                           cash保険者 = cash利用者.GetHokensyoInf(年月, False, "")
                           If cash保険者.HihoNo <> "" Then
                               Dim 事業所PK As String = ""
                               Dim 事業所No As String = ""
                               ' Looks up the designated office number with 43 first (46 when
                               ' IsYobo), then with the other value; if both fail the key is that
                               ' number with "_0" appended, so the row still gets an entry of its
                               ' own.
                               Dim num As Integer = 43
                               If cash保険者.IsYobo Then
                                   num = 46
                               End If
                               mCashManager.Get_サービス事業所情報_JigyosyoNo(num, cash保険者.SiteiJigyosyoNo43_Jno, 事業所PK, 事業所No, False, "", "", True)
                               If 事業所PK = "" Then
                                   num = 46
                                   If cash保険者.IsYobo Then
                                       num = 43
                                   End If
                                   mCashManager.Get_サービス事業所情報_JigyosyoNo(num, cash保険者.SiteiJigyosyoNo43_Jno, 事業所PK, 事業所No, False, "", "", True)
                                   If 事業所PK = "" Then
                                       事業所PK = cash保険者.SiteiJigyosyoNo43_Jno & "_0"
                                   End If
                               End If
                               c集計リスト_Data.Create(ado.GetString("サービス種類コード"), 事業所PK, 月index, FCLib.mAdo.Null2Int(ado.GetInt("当月単位数")), 利用者別集計_リスト)
                           End If

                       End If


                   End If

                   ado.MoveNext()
                   fc._DoEvents()
               End While


           End With
       End Sub

       ''' <summary>
       ''' Draws from 利用者別集計_リスト as InvokeLoadData left it: per-month totals and office counts, the
       ''' graph, header labels, the sorted office rows and the count labels.
       ''' </summary>
       Public Overrides Sub InvokeData2Screen()
           With クライアントForm

               ' 月別合計(i) sums all offices in month i; 月別件数(i) counts offices with a positive value
               ' in that month.
               Dim 月別合計(11) As Integer
               Dim 月別件数(11) As Integer

               For Each o集計リスト As c集計リスト_Data In 利用者別集計_リスト
                   Dim i As Integer
                   With o集計リスト
                       For i = 0 To 11
                           月別合計(i) += .月別_単位数(i)
                           If .月別_単位数(i) > 0 Then
                               月別件数(i) += 1
                           End If
                       Next
                   End With

               Next

               ' Starts at 0, so with no data the graph maximum stays 0.
               m最高単位数 = 0
               'グラフデータ配列に格納
               Dim i月々 As Integer
               For i月々 = 0 To 11    '利用者
                   If m最高単位数 < 月別合計(i月々) Then
                       m最高単位数 = 月別合計(i月々)
                   End If
               Next

               Dim iNext As Integer
               For i月々 = 0 To 11
                   ' Assumes each step down the combo list is one month earlier: header 0 reads
                   ' item SelectedIndex+11 and header 11 the selected item; headers past the end
                   ' of the list show "---   ".
                   iNext = クライアントForm.cmb対象年月.SelectedIndex + 11 - i月々
                   If iNext > (.cmb対象年月.Items.Count - 1) Then
                       m月別_見出し年月_リスト(i月々).Text = "---   "
                   Else
                       Dim 基準月 As Date = FCLib.DateJp.CDate(CType(クライアントForm.cmb対象年月.Items(iNext), cComboData).内部キー)
                       Dim w基準月 As String = fc.d日付関係.和暦YM(基準月, False)
                       ' Mid from position 3 drops the first two characters of the era year-month
                       ' text.
                       m月別_見出し年月_リスト(i月々).Text = Mid(w基準月, 3)
                   End If
               Next

               Dim 種類 As Integer = -1
               Dim ss集計リスト_サービス種類 As New _SS(Of String)(True)
               For Each o集計リスト As c集計リスト_Data In 利用者別集計_リスト
                   Dim f集計済み As Boolean = False
                   For Each v As KeyValuePair(Of String, String) In ss集計リスト_サービス種類.GetList_ALL(True)
                       If Mid(o集計リスト.サービス種類, 1, 2) = v.Key Then
                           f集計済み = True
                           Exit For
                       End If
                   Next
                   If f集計済み Then
                       Continue For
                   End If

                   種類 += 1
                   ss集計リスト_サービス種類(o集計リスト.サービス種類) = Mid(o集計リスト.サービス種類, 1, 2)
               Next

               Dim 数量(種類, 11) As Integer
               Dim 色(種類) As Color

               ' Redimensioned to one series, so the graph gets a single line: the all-office
               ' total per month drawn in m線種Color.
               ReDim 数量(0, 11)
               ReDim 色(0)
               色(0) = m線種Color
               For Each o集計リスト As c集計リスト_Data In 利用者別集計_リスト
                   Dim i As Integer
                   With o集計リスト
                       For i = 0 To 11
                           数量(0, i) += .月別_単位数(i)
                       Next
                   End With

               Next

               Dim lbl月別延総件数() As Label = {
                   .Label99, .Label100, .Label101, .Label102, .Label103, .Label104, .Label105,
                   .Label106, .Label107, .Label108, .Label109, .Label110}
               ' The total labels are blanked before Draw折れ線グラフと統計情報 receives them with the data.
               For Each lbl As Label In lbl月別延総件数
                   lbl.Text = ""
               Next

               'グラフ表示
               .My折れ線グラフ1._My最大数値 = m最高単位数

               c統計情報.Draw折れ線グラフと統計情報(.My折れ線グラフ1, 数量, 色, lbl月別延総件数, .panel合計色.BackColor)

               利用者別集計_リスト.Sort(New cソート_利用者別集計_リスト)
               With .My一覧SelectList1

                   .ListClear()

                   For Each o集計リスト As c集計リスト_Data In 利用者別集計_リスト
                       'サブデータをデータにセット

                       Dim d As New c一覧ComboData(False, "", "", o集計リスト.FK_事業所)
                       ' Office name cut to 17 characters at x = 2; the twelve month cells follow
                       ' at x = 220, 280, ... 880, 60 apart.
                       d._MyAddItem(Mid(o集計リスト.事業所名, 1, 17), True, Color.Black, 2)
                       Dim x As Integer = 220
                       Dim c As Integer = 60
                       For Each i As Integer In o集計リスト.月別_単位数
                           ' Format with "###,###" turns 0 into an empty string, so months without
                           ' units come out blank and the painter skips them.
                           d._MyAddItem(fc.s文字関係.To文字列_半角文字数桁固定(Format(i, "###,###"), 7, False), True, Color.Black, x)
                           x += c
                       Next
                       .ListAdd(d)

                   Next

                   .EndUpdate()

               End With


               Dim lbl利用者別数() As Label = {
                                           .Label86, .Label87, .Label88, .Label89, .Label111, .Label90, .Label91, .Label92, .Label93, .Label94, .Label95, .Label96
                                                  }
               For i As Integer = 0 To lbl利用者別数.Length - 1
                   ' Each month's office count, padded to 3 half-width characters and followed by
                   ' 社.
                   lbl利用者別数(i).Text = fc.s文字関係.To文字列_半角文字数桁固定(Format(月別件数(i), "##0"), 3, False) & " 社"
               Next

           End With
       End Sub


       ''' <summary>
       ''' Paints one row: a gradient background, then cells filled in a stripe colour chosen by the
       ''' row's position in 利用者別集計_リスト.
       ''' </summary>
       Private Sub クライアントForm_My一覧リスト_MyPainting(sender As MyButton, g As Graphics, Status As FCLib.en.ボタン_表示状態, ByRef cd As cComboData, ByRef IsNoDisp As Boolean, ByRef g3dList As Collection)
           IsNoDisp = True

           fc.gグラフィック関係.draw四角形_グラデーション(g, 0, 0, sender.Width, sender.Height,
                                                   クライアントForm.My一覧SelectList1.MyGradSelectList1._My通常_表面暗色, クライアントForm.My一覧SelectList1.MyGradSelectList1._My通常_表面明色)

           Dim c As Color = クライアントForm.panel色_奇数行.BackColor
           ' An entry at an even index (the first, third, ... row) takes the even-row colour,
           ' others keep the odd-row colour; Create merges by office, so each key matches only one
           ' entry.
           For i As Integer = 0 To 利用者別集計_リスト.Count - 1
               If cd.内部キー = 利用者別集計_リスト(i).FK_事業所 AndAlso 0 = (i Mod 2) Then
                   c = クライアントForm.panel色_偶数行.BackColor
               End If
           Next
           With cd.表示テキスト情報(0)
               fc.gグラフィック関係.draw四角形_塗りつぶし(g, .表示位置, 0, 53, sender.Height - 1, c, c, 1)
               fc.gグラフィック関係.draw文字列(g, .表示位置, 2, .表示テキスト)
           End With
           With cd.表示テキスト情報(1)
               fc.gグラフィック関係.draw四角形_塗りつぶし(g, .表示位置, 0, cd.表示テキスト情報(2).表示位置, sender.Height - 1, c, c, 1)
               fc.gグラフィック関係.draw文字列(g, .表示位置, 2, .表示テキスト)
           End With

           ' w is the spacing of the month cells, taken from the positions of cells 2 and 3 (60 as
           ' laid out in InvokeData2Screen); cells with blank text are not painted.
           Dim w As Integer = cd.表示テキスト情報(3).表示位置 - cd.表示テキスト情報(2).表示位置
           For i As Integer = 2 To 14 - 1
               With cd.表示テキスト情報(i)
                   If Trim(.表示テキスト) <> "" Then
                       fc.gグラフィック関係.draw四角形_塗りつぶし(g, .表示位置, 0, .表示位置 + w, sender.Height - 1, c, c, 1)
                       fc.gグラフィック関係.draw文字列(g, .表示位置, 2, .表示テキスト)
                   End If
               End With
           Next
       End Sub
       '#########################################################################
       '利用者関連パネルに表示
       '#########################################################################
       Public Overrides Sub bcShow利用者パネル(ByVal PK_Key As String)

           ' Shows the office's name and kana in the user panel; the other panel fields are passed
           ' as Nothing.
           Dim cash As cCashJigyosyo
           cash = mCashManager.Get_サービス事業所情報_PK_Key(PK_Key)
           With クライアントForm
               m利用者パネル情報.Set利用者パネル情報_事業所情報(cash, .lbl名称ふりがな, .lbl名称, _
                                               Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

           End With
       End Sub

       Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
           MyBase.bcカテゴリ別共通リスト_Refresh()
           Notifyカテゴリ別共通リスト_Refresh()
       End Sub

       ''' <summary>
       ''' mIs画面切替え直前 is True only for the duration of the base Clicking call.
       ''' </summary>
       Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
           mIs画面切替え直前 = True
           MyBase.カテゴリ別共通リスト_Clicking(isCancel)
           mIs画面切替え直前 = False
           Exit Sub


       End Sub

       ''' <summary>
       ''' An empty key is ignored. A different office sets the checkbox refresh flag; the new key
       ''' then differs from mOld_FK_Jigyosyo, so the entry point reloads, while clicking the same
       ''' office redisplays without reloading.
       ''' </summary>
       Public Overrides Sub カテゴリ別共通リスト_Click(PK_Jigyosyo As String)


           If PK_Jigyosyo = "" Then
           Else
               If PK_Jigyosyo <> mOld_FK_Jigyosyo Then
                   mIsリフレッシュ_chkサービス種類 = True
               End If
               mFirstCare_共通情報.Selected事業所Key = PK_Jigyosyo

               クライアントForm_Myプログラム開始()

           End If
           Exit Sub
       End Sub

       ''' <summary>
       ''' Indexed by service code (0 to 99); each icon is stored under its own code and under its
       ''' alias codes.
       ''' </summary>
       Private mIconサービス種類コントロールリスト(99) As MyImageボタン


       ''' <summary>
       ''' Creates 18 hidden radio-type buttons of 60×20 inside baseサービス種類別プロパティ, one per entry of
       ''' 名前s, each taking its images from the same index of the image arrays.
       ''' </summary>
       Private Sub initIconサービス種類()


           Dim 通常グラフィック(17) As Image
           Dim MO時グラフィック(17) As Image
           Dim 選択時グラフィック(17) As Image


           通常グラフィック(0) = My.Resources.アイコン_サービス事業所_43_通常
           MO時グラフィック(0) = My.Resources.アイコン_サービス事業所_43_MO
           選択時グラフィック(0) = My.Resources.アイコン_サービス事業所_43_選択

           通常グラフィック(1) = My.Resources.アイコン_サービス事業所_46_通常
           MO時グラフィック(1) = My.Resources.アイコン_サービス事業所_46_MO
           選択時グラフィック(1) = My.Resources.アイコン_サービス事業所_46_選択

           通常グラフィック(2) = My.Resources.アイコン_サービス事業所_11_通常
           MO時グラフィック(2) = My.Resources.アイコン_サービス事業所_11_MO
           選択時グラフィック(2) = My.Resources.アイコン_サービス事業所_11_選択

           通常グラフィック(3) = My.Resources.アイコン_サービス事業所_12_通常
           MO時グラフィック(3) = My.Resources.アイコン_サービス事業所_12_MO
           選択時グラフィック(3) = My.Resources.アイコン_サービス事業所_12_選択

           通常グラフィック(4) = My.Resources.アイコン_サービス事業所_13_通常
           MO時グラフィック(4) = My.Resources.アイコン_サービス事業所_13_MO
           選択時グラフィック(4) = My.Resources.アイコン_サービス事業所_13_選択

           通常グラフィック(5) = My.Resources.アイコン_サービス事業所_14_通常
           MO時グラフィック(5) = My.Resources.アイコン_サービス事業所_14_MO
           選択時グラフィック(5) = My.Resources.アイコン_サービス事業所_14_選択

           通常グラフィック(6) = My.Resources.アイコン_サービス事業所_15_通常
           MO時グラフィック(6) = My.Resources.アイコン_サービス事業所_15_MO
           選択時グラフィック(6) = My.Resources.アイコン_サービス事業所_15_選択

           通常グラフィック(7) = My.Resources.アイコン_サービス事業所_16_通常
           MO時グラフィック(7) = My.Resources.アイコン_サービス事業所_16_MO
           選択時グラフィック(7) = My.Resources.アイコン_サービス事業所_16_選択

           通常グラフィック(8) = My.Resources.アイコン_サービス事業所_17_通常
           MO時グラフィック(8) = My.Resources.アイコン_サービス事業所_17_MO
           選択時グラフィック(8) = My.Resources.アイコン_サービス事業所_17_選択

           通常グラフィック(9) = My.Resources.アイコン_サービス事業所_21_通常
           MO時グラフィック(9) = My.Resources.アイコン_サービス事業所_21_MO
           選択時グラフィック(9) = My.Resources.アイコン_サービス事業所_21_選択

           通常グラフィック(10) = My.Resources.アイコン_サービス事業所_22_通常
           MO時グラフィック(10) = My.Resources.アイコン_サービス事業所_22_MO
           選択時グラフィック(10) = My.Resources.アイコン_サービス事業所_22_選択

           通常グラフィック(11) = My.Resources.アイコン_サービス事業所_23_通常
           MO時グラフィック(11) = My.Resources.アイコン_サービス事業所_23_MO
           選択時グラフィック(11) = My.Resources.アイコン_サービス事業所_23_選択

           通常グラフィック(12) = My.Resources.アイコン_サービス事業所_38_通常
           MO時グラフィック(12) = My.Resources.アイコン_サービス事業所_38_MO
           選択時グラフィック(12) = My.Resources.アイコン_サービス事業所_38_選択

           通常グラフィック(13) = My.Resources.アイコン_サービス事業所_31_通常
           MO時グラフィック(13) = My.Resources.アイコン_サービス事業所_31_MO
           選択時グラフィック(13) = My.Resources.アイコン_サービス事業所_31_選択

           通常グラフィック(14) = My.Resources.アイコン_サービス事業所_71_通常
           MO時グラフィック(14) = My.Resources.アイコン_サービス事業所_71_MO
           選択時グラフィック(14) = My.Resources.アイコン_サービス事業所_71_選択

           通常グラフィック(15) = My.Resources.アイコン_サービス事業所_72_通常
           MO時グラフィック(15) = My.Resources.アイコン_サービス事業所_72_MO
           選択時グラフィック(15) = My.Resources.アイコン_サービス事業所_72_選択

           通常グラフィック(16) = My.Resources.アイコン_サービス事業所_73_通常
           MO時グラフィック(16) = My.Resources.アイコン_サービス事業所_73_MO
           選択時グラフィック(16) = My.Resources.アイコン_サービス事業所_73_選択

           通常グラフィック(17) = My.Resources.アイコン_サービス事業所_15_通常
           MO時グラフィック(17) = My.Resources.アイコン_サービス事業所_15_MO
           選択時グラフィック(17) = My.Resources.アイコン_サービス事業所_15_選択

		' The last two characters of each name are the code that indexes mIconサービス種類コントロールリスト;
		' entry 17 is named 78 but uses the 15 images.
		Dim 名前s(17) As String
		名前s(0) = "Iconサービス種類43"
		名前s(1) = "Iconサービス種類46"
		名前s(2) = "Iconサービス種類11"
		名前s(3) = "Iconサービス種類12"
		名前s(4) = "Iconサービス種類13"
		名前s(5) = "Iconサービス種類14"
		名前s(6) = "Iconサービス種類15"
		名前s(7) = "Iconサービス種類16"
		名前s(8) = "Iconサービス種類17"
		名前s(9) = "Iconサービス種類21"
		名前s(10) = "Iconサービス種類22"
		名前s(11) = "Iconサービス種類23"
		名前s(12) = "Iconサービス種類38"
		名前s(13) = "Iconサービス種類31"
		名前s(14) = "Iconサービス種類71"
		名前s(15) = "Iconサービス種類72"
		名前s(16) = "Iconサービス種類73"
		名前s(17) = "Iconサービス種類78"

		Dim w As Integer = 60
		Dim h As Integer = 20
		For i As Integer = 0 To 通常グラフィック.Length - 1
			Dim c As New MyImageボタン
			With c
				With Me.クライアントForm
					.baseサービス種類別プロパティ.Controls.Add(c)
				End With

				' Mid from Len-1 takes the last two characters, so "Iconサービス種類43" gives 43.
				Dim j As Integer = fc.ToInt(Mid(名前s(i), Len(名前s(i)) - 1), False)
				mIconサービス種類コントロールリスト(j) = c
				' Alias indexes: 11 to 17 also at 61 to 67, 21 to 23 at 24 to 26, 31 at 34, 38 at
				' 39, 72 at 74, 73 at 75; 78 is written again at its own index.
				If 11 <= j And j <= 17 Then
					mIconサービス種類コントロールリスト(50 + j) = c
				ElseIf 21 <= j And j <= 23 Then
					mIconサービス種類コントロールリスト(3 + j) = c
				ElseIf j = 31 Then
					mIconサービス種類コントロールリスト(34) = c
				ElseIf j = 38 Then
					mIconサービス種類コントロールリスト(39) = c
				ElseIf j = 72 Then
					mIconサービス種類コントロールリスト(74) = c
				ElseIf j = 73 Then
					mIconサービス種類コントロールリスト(75) = c
				ElseIf j = 78 Then
					mIconサービス種類コントロールリスト(78) = c
				End If

				.Visible = False
				.Name = 名前s(i)
				._Myボタンタイプ = FCLib.en.ButtonType.ラジオタイプ

				' All four state images are set to the normal image.
				._Myイメージ_通常 = 通常グラフィック(i)
				._Myイメージ_フォーカス = 通常グラフィック(i)
				._Myイメージ_クリック = 通常グラフィック(i)
				._Myイメージ_選択 = 通常グラフィック(i)

				.Width = w
				.Height = h
				.Refresh()
				.BringToFront()
				AddHandler ._MyClick, AddressOf クライアントForm_Clickサービス種類ボタン
			End With


		Next
	End Sub
	Private Sub ShowIconサービス種類()


	End Sub

	Private Sub クライアントForm_Clickサービス種類ボタン(sender As Object, e As EventArgs)


	End Sub

	''' <summary>
	''' This screen requests no category list display.
	''' </summary>
	Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
		Return en.XXリスト表示.リスト表示なし
	End Function

End Class
