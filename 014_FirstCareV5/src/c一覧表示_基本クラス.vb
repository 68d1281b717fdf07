' Base for list screens that filter, sort and show rows built from cached records. Each row is
' turned into a c一覧表示_データクラス held in 一覧データリスト. Is条件_一致 tests each row against the Option fields
' and the checked state of the screen's controls. Renew表示用リストBy条件一致 copies the rows that pass into
' 表示データリスト, and Reload画面上のリスト draws that list through Display1行分. Control handlers wired once in
' InitContorols each store one filter value and rebuild the list. Month and reception-month
' changes first re-read the data through the 一覧表示データ_読み直し hook and recompute the insurance-derived
' fields.
Imports System.Collections.Generic
Imports System.Linq
Imports FCLib

''' <summary>
''' Derived screens must supply the list control and the count label; every other control property
''' defaults to Nothing, and a derived screen shows a control only by overriding its property.
''' </summary>
Public MustInherit Class c一覧表示_基本クラス
    Inherits c画面_基本_XXリストなし

    ''' <summary>
    ''' Set on the first start so that InitContorols runs only once per instance.
    ''' </summary>
    Public Is初回のみ実行 As Boolean = False

    '-------------------------------------------------------
    '前回表示時の状態を記録
    '-------------------------------------------------------
    Public Optionよみ As Int32 = 1 '未定=0,ALL一致=1,あ=2,か=3,さ=4,た=5,な=6,は=7,,ま,や,ら,わ=11
    ''' <summary>
    ''' An empty value means no filter. At every start it is copied again from the shared user list.
    ''' </summary>
    Public Option担当者 As String = ""
    ''' <summary>
    ''' Nothing is the Date default. The constructor sets it through 画面_基準年月, whose setter skips
    ''' null dates. データセット_現在情報更新 uses it to choose the insurance card shown for each row.
    ''' </summary>
    Public Option基準年月 As Date = Nothing
    ''' <summary>
    ''' Set only by the 居宅 and 予防 buttons. 両方 applies no split.
    ''' </summary>
    Public Option居宅予防 As Int32 = Type一覧絞込み_居宅予防絞込み.両方
    ''' <summary>
    ''' Holds the inverse of the 無効 check box. With that box present, rows whose Chk有効 differs from
    ''' this value are hidden.
    ''' </summary>
    Public Option有効 As Boolean = True

    '-------------------------------------------------------
    'Cash条件_一覧項目対応
    '-------------------------------------------------------
    '事業所
    Public Option事業所 As String = ""

    '利用者
    Public Option要支援1 As Boolean = False '--要支援等
    ''' <summary>
    ''' The handlers store the care-level check boxes here, but Is条件_一致 reads the boxes' Checked
    ''' state directly, so these fields only record the last click.
    ''' </summary>
    Public Option要支援2 As Boolean = False '--要支援等
    Public Option要介護1 As Boolean = False '--要支援等
    Public Option要介護2 As Boolean = False '--要支援等
    Public Option要介護3 As Boolean = False '--要支援等
    Public Option要介護4 As Boolean = False '--要支援等
    Public Option要介護5 As Boolean = False '--要支援等
    Public Option経過介護 As Boolean = False
    Public Option未定 As Boolean = False '---未定
    Public Option事業対象者 As Boolean = False '---事業対象者

    '-------------------------------------------------------
    'c請求_対象利用者一覧_条件変換
    '-------------------------------------------------------
    Public Option国保連 As Boolean = False '---国保連
    ''' <summary>
    ''' As with the care levels, the billing-destination filter in Is条件_一致 reads the check boxes
    ''' rather than these fields.
    ''' </summary>
    Public Option包括 As Boolean = False '---包括
    Public Option利用者請求 As Boolean = False '---利用者請求
    ''' <summary>
    ''' Compared with the era-style year-month text of each row's 表示用_請求対象年月. An empty string shows
    ''' every month.
    ''' </summary>
    Public Option請求対象年月 As String = "" 'c請求_対象利用者一覧_条件変換
    '外部代前用
    Public Option支援事業者 As String

    '-------------------------------------------------------
    'c一覧_提供サービス計画書表示条件
    '-------------------------------------------------------
    Public Optionサービス種類 As String

    '-------------------------------------------------------
    'c一覧_提供サービス計画書表示条件
    'c一覧_居宅介護支援計画_短期利用者一覧
    '-------------------------------------------------------
    Public Option通所系サービス As Boolean = False
    ''' <summary>
    ''' The three service-group flags are stored by their handlers, while Is条件_一致 reads the check
    ''' boxes themselves.
    ''' </summary>
    Public Option短期系サービス As Boolean = False
    Public Option施設系サービス As Boolean = False
    ''' <summary>
    ''' A change to this value re-reads the list data, the same way a 基準年月 change does. A null date
    ''' applies no filter.
    ''' </summary>
    Public Option受付年月 As Date = Nothing
    ''' <summary>
    ''' Left as Nothing until a selection is made. VB string comparison treats Nothing as "", so it
    ''' acts as "no filter".
    ''' </summary>
    Public Option申込み状態 As String

    '一覧_日常業務_月別表示用
    Public Option作成状態 As String = ""

    '保険外一覧用
    Public Option介護と医療 As Integer = 0

    'YYY 当月分なし表示
    Public Option当月分なし表示 As Boolean = False


    '-------------------------------------------------------
    '共通ルーチン
    '-------------------------------------------------------

    Public m選択済_基準年月データ As FCLib.cComboData 'ComboBoxでセットされる基準年月の値

    ''' <summary>
    ''' Required. Reload画面上のリスト builds every row into this control.
    ''' </summary>
    Public MustOverride ReadOnly Property 画面_SelectList As My一覧SelectList
    ''' <summary>
    ''' The start method writes to this label only when it is not Nothing. Show表示件数 writes the
    ''' filtered row count into it.
    ''' </summary>
    Public MustOverride ReadOnly Property 画面_lbl表示件数 As System.Windows.Forms.Label

    '-------------------------------------------------------
    '画面表示（各Class または Member側 で作成する仮想関数）
    '-------------------------------------------------------

    Public Overrides Sub クライアントForm_Myプログラム開始()


        ' The filter values survive between starts. Only the person in charge is re-synchronised
        ' here from the shared user list, so every list screen follows the same choice.
        Option担当者 = m利用者リスト.RiyosyaListOptionTanto
        If Me.画面_lbl表示件数 IsNot Nothing Then
            Me.画面_lbl表示件数.Text = "表示件数："
            画面_lbl表示件数.Refresh()
        End If
        If Me.Is初回のみ実行 = False Then
            Me.Is初回のみ実行 = True
            ' Controls must be filled and wired before the first reload, which rebuilds every row. A
            ' second start keeps them, so no handler is attached twice.
            Me.InitContorols()
        End If
        ' The month combo, just made, shows the oldest month where it has no item for 画面_基準年月 (a
        ' month past the list's end, such as today's): the data read at construction are then for a month
        ' not shown, so they are read for the shown month as a month change does.
        If Me.画面_基準年月combo IsNot Nothing Then クライアントForm_基準年月リスト_Click(Me.画面_基準年月combo, EventArgs.Empty)
        ' True forces the list control to be cleared and refilled, not just re-filtered.
        Me.Reload画面上のリスト(True)

        ' Only screens with a billing-month combo set the list's _My行頭Index, and they set it to
        ' the number of rows just displayed.
        If 画面_請求対象年月combo IsNot Nothing Then
            Me.画面_SelectList._My行頭Index = Me.表示データリスト.Count
        End If
        ' Focus is given only to a visible, enabled list, because WinForms refuses focus to a
        ' hidden or disabled control.
        If Me.画面_SelectList IsNot Nothing AndAlso Me.画面_SelectList.Visible = True AndAlso Me.画面_SelectList.Enabled = True Then
            Me.画面_SelectList.Focus()
        End If

    End Sub

    ''' <summary>
    ''' A list screen edits no single record, so it has no data key and no validation; both members
    ''' return fixed values.
    ''' </summary>
    Public Overrides Function Getデータ_基本() As cデータ_基本
        'データキー　要素はオーバーライドする
        Return Nothing
    End Function

    Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        '      画面上のデータをGetデータ_基本() へセット
        Return True
    End Function

    ''' <summary>
    ''' Each overridable control property returns Nothing by default. InitContorols and Is条件_一致 test
    ''' every control for Nothing before using it, so a missing control means the feature is absent,
    ''' not an error.
    ''' </summary>
    Public Overridable ReadOnly Property 画面_担当者combo As System.Windows.Forms.ComboBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_基準年月combo As System.Windows.Forms.ComboBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_事業所情報combo As System.Windows.Forms.ComboBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_よみSelect As MySelectYomi
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_無効Check As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_居宅ボタン As MyButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_予防ボタン As MyButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_要支援1Check As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_要支援2Check As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_要介護1Check As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_要介護2Check As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_要介護3Check As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_要介護4Check As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_要介護5Check As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_事業対象者Check As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_経過介護Check As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_未定Check As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_国保連Check As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_包括Check As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_利用者請求Check As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_請求対象年月combo As System.Windows.Forms.ComboBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_受付年月combo As System.Windows.Forms.ComboBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_申込み状態combo As System.Windows.Forms.ComboBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_通所系サービスCheck As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_短期系サービスCheck As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_施設系サービスCheck As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' The getter and setter share Option基準年月. A null date passed to the setter leaves the previous
    ''' month in place.
    ''' </summary>
    Public Overridable Property 画面_基準年月 As Date
        Get
            Return Option基準年月
        End Get
        Set(ByVal value As Date)
            ' Without this test the constructor could overwrite a valid month with an empty one.
            If mAdo.isNullDate(value) = False Then Option基準年月 = value
        End Set
    End Property

    Public Overridable ReadOnly Property 画面_支援事業者combo As System.Windows.Forms.ComboBox
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Twelve service-type buttons share one click handler. Both InitContorols and
    ''' 利用者リストForm_サービス種類ボタン_Clicking pair them with a code array by position, so the two arrays
    ''' must keep the same order.
    ''' </summary>
    Public Overridable ReadOnly Property 画面_Btnサービス種類11 As MyButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_Btnサービス種類12 As MyButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_Btnサービス種類13 As MyButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_Btnサービス種類14 As MyButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_Btnサービス種類15 As MyButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_Btnサービス種類16 As MyButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_Btnサービス種類17 As MyButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_Btnサービス種類31 As MyButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_Btnサービス種類72 As MyButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_Btnサービス種類78 As MyButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_Btnサービス種類71 As MyButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_Btnサービス種類99 As MyButton
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' A composite service-type selector. It is used instead of the separate buttons and reports
    ''' its choice through evMyサービス種類Button_Click.
    ''' </summary>
    Public Overridable ReadOnly Property 画面_Myサービス種類Button As Myサービス種類ボタン
        Get
            Return Nothing
        End Get
    End Property

    Public Overridable ReadOnly Property 画面_作成状態combo As System.Windows.Forms.ComboBox
        Get
            Return Nothing
        End Get
    End Property

    '保険外一覧用
    Public Overridable ReadOnly Property 画面_介護と医療ボタン As MyComboButton
        Get
            Return Nothing
        End Get
    End Property

    'YYY 当月分なし表示
    Public Overridable ReadOnly Property 画面_当月分なし表示Check As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Picks the starting 基準年月. A fixed earliest month acts as the lower bound, and anything
    ''' earlier than it is replaced by that month.
    ''' </summary>
    Sub New()
        'YYY2 初期値を基準年月に設定する
        Dim 初期基準年月 As Date = #4/1/2018#
        ' On the 実績管理 tab, the shared Selected基準年月 (a year-month integer) is used when it is not
        ' earlier than the fixed month. It is compared in integer form, and a first-of-month Date
        ' is then built from it.
        If Run.MajorNo = en.タブボタン_番号.実績管理 Then
            If (FCLib.fc.d日付関係.西暦YM_Int(初期基準年月) <= mFirstCare_共通情報.Selected基準年月) Then
                画面_基準年月 = FCLib.fc.d日付関係.西暦YM_Int2Date月初(mFirstCare_共通情報.Selected基準年月)
            Else
                画面_基準年月 = 初期基準年月
            End If

        Else
            ' On other tabs the default is the first day of the current month, again never earlier
            ' than the fixed month.
            If (初期基準年月 <= FCLib.fc.d日付関係.当日(False)) Then
                画面_基準年月 = FCLib.fc.d日付関係.月初(FCLib.fc.d日付関係.当日(False))
            Else
                画面_基準年月 = 初期基準年月
            End If
        End If
        一覧データリスト = New List(Of c一覧表示_データクラス)

    End Sub

    ''' <summary>
    ''' Each block fills and wires a control only when the derived screen supplies it. Filling
    ''' always comes before AddHandler, so the SelectedIndex set while filling cannot fire a reload.
    ''' </summary>
    Public Overridable Sub InitContorols()

        Me.カテゴリ別共通リスト_通常表示()
        '------------------------------------
        If Me.画面_SelectList IsNot Nothing Then
            AddHandler Me.画面_SelectList._MyListClicking, AddressOf Me.クライアントForm_一覧リストClicking
            AddHandler Me.画面_SelectList._MyListClick, AddressOf Me.クライアントForm_一覧リストClick
        End If

        '-------------------------------------
        '一般検索用のコントローラー
        '-------------------------------------
        '＃注意　すべては一番上に来る。
        If Me.画面_担当者combo IsNot Nothing Then
            ' The combo is filled from the shared user list before its handler is attached.
            m利用者リスト.利用者リスト_make担当者コンボ(Me.画面_担当者combo)

            AddHandler Me.画面_担当者combo.SelectedIndexChanged, AddressOf Me.クライアントForm_担当者リスト_Click
        End If

        If Me.画面_基準年月combo IsNot Nothing Then

            ' The month combo is built around the current 画面_基準年月. The start method then syncs the
            ' data to whatever item the combo ends up showing.
            m利用者リスト.利用者リスト_make基準年月コンボ(Me.画面_基準年月combo, Me.画面_基準年月)
            AddHandler Me.画面_基準年月combo.SelectedIndexChanged, AddressOf Me.クライアントForm_基準年月リスト_Click
        End If

        ' In service-provision mode on the 実績管理 tab the combo is left unfilled, because offices
        ' are chosen elsewhere. The handler is still attached.
        If Me.画面_事業所情報combo IsNot Nothing Then
            'YYY3 サービス提供なら　事業所情報は　事業所リストボタンで対応するので　事業所コンボは使わない
            If fc.Isサービス提供モード AndAlso Run.MajorNo = en.タブボタン_番号.実績管理 Then

            Else
                ' The first entry has an empty key, which Is条件_一致 treats as "all offices".
                With Me.画面_事業所情報combo
                    .Items.Clear()
                    .Items.Add(New FCLib.cComboData("(全事業所)", ""))
                    For Each fc事業所情報 As cCashJigyosyo In mCashManager.mJigyosyoJoho_V2
                        ' Offices with an empty primary key or an empty validity flag are left out
                        ' of the combo.
                        If fc事業所情報 IsNot Nothing AndAlso fc事業所情報.PK_サービス事業者 <> "" AndAlso fc事業所情報.有効フラグ <> "" Then
                            .Items.Add(New FCLib.cComboData(fc事業所情報.事業所番号 & " " & fc事業所情報.GetMeisyoByService, fc事業所情報.PK_サービス事業者))
                        End If
                    Next
                    ' Selecting the first item before the handler is attached keeps this from
                    ' triggering a reload.
                    .SelectedIndex = 0
                End With

            End If
            AddHandler Me.画面_事業所情報combo.SelectedIndexChanged, AddressOf Me.クライアントForm_事業所リスト_Click
        End If

        ' The reading selector passes the chosen row index, which is stored as Optionよみ.
        If Me.画面_よみSelect IsNot Nothing Then
            AddHandler Me.画面_よみSelect._MySelectYomi, AddressOf Me.クライアントForm_MySelectYomi_Click
        End If

        If Me.画面_無効Check IsNot Nothing Then
            AddHandler Me.画面_無効Check.Click, AddressOf Me.クライアントForm_無効_Click
        End If

        ' Both buttons share one handler, which tells them apart by their caption text.
        If Me.画面_居宅ボタン IsNot Nothing Then
            AddHandler Me.画面_居宅ボタン._MyClicking, AddressOf Me.利用者リストForm_居宅予防ボタン_Clicking
        End If
        If Me.画面_予防ボタン IsNot Nothing Then
            AddHandler Me.画面_予防ボタン._MyClicking, AddressOf Me.利用者リストForm_居宅予防ボタン_Clicking
        End If

        If Me.画面_国保連Check IsNot Nothing Then
            AddHandler Me.画面_国保連Check.Click, AddressOf Me.クライアントForm_国保連_Click
        End If
        If Me.画面_包括Check IsNot Nothing Then
            AddHandler Me.画面_包括Check.Click, AddressOf Me.クライアントForm_包括_Click
        End If
        If Me.画面_利用者請求Check IsNot Nothing Then
            AddHandler Me.画面_利用者請求Check.Click, AddressOf Me.クライアントForm_利用者請求_Click
        End If


        If Me.画面_請求対象年月combo IsNot Nothing Then
            AddHandler Me.画面_請求対象年月combo.SelectedIndexChanged, AddressOf Me.クライアントForm_請求対象年月リスト_Click
        End If

        If Me.画面_要支援1Check IsNot Nothing Then
            AddHandler Me.画面_要支援1Check.Click, AddressOf Me.クライアントForm_要支援1Chk_Click
        End If
        If Me.画面_要支援2Check IsNot Nothing Then
            AddHandler Me.画面_要支援2Check.Click, AddressOf Me.クライアントForm_要支援2Chk_Click
        End If
        If Me.画面_要介護1Check IsNot Nothing Then
            AddHandler Me.画面_要介護1Check.Click, AddressOf Me.クライアントForm_要介護1Chk_Click
        End If
        If Me.画面_要介護2Check IsNot Nothing Then
            AddHandler Me.画面_要介護2Check.Click, AddressOf Me.クライアントForm_要介護2Chk_Click
        End If

        If Me.画面_要介護3Check IsNot Nothing Then
            AddHandler Me.画面_要介護3Check.Click, AddressOf Me.クライアントForm_要介護3Chk_Click
        End If
        If Me.画面_要介護4Check IsNot Nothing Then
            AddHandler Me.画面_要介護4Check.Click, AddressOf Me.クライアントForm_要介護4Chk_Click
        End If
        If Me.画面_要介護5Check IsNot Nothing Then
            AddHandler Me.画面_要介護5Check.Click, AddressOf Me.クライアントForm_要介護5Chk_Click
        End If
        If Me.画面_経過介護Check IsNot Nothing Then
            AddHandler Me.画面_経過介護Check.Click, AddressOf Me.クライアントForm_経過介護Chk_Click
        End If

        If Me.画面_未定Check IsNot Nothing Then
            AddHandler Me.画面_未定Check.Click, AddressOf Me.クライアントForm_未定Chk_Click
        End If
        If Me.画面_事業対象者Check IsNot Nothing Then
            AddHandler Me.画面_事業対象者Check.Click, AddressOf Me.クライアントForm_事業対象者Chk_Click
        End If

        ' Every service-type button goes to the same handler. That handler finds which code was
        ' clicked by matching the sender against the button array.
        If Me.画面_Btnサービス種類11 IsNot Nothing Then
            AddHandler Me.画面_Btnサービス種類11._MyClicking, AddressOf Me.利用者リストForm_サービス種類ボタン_Clicking
        End If
        If Me.画面_Btnサービス種類12 IsNot Nothing Then
            AddHandler Me.画面_Btnサービス種類12._MyClicking, AddressOf Me.利用者リストForm_サービス種類ボタン_Clicking
        End If
        If Me.画面_Btnサービス種類13 IsNot Nothing Then
            AddHandler Me.画面_Btnサービス種類13._MyClicking, AddressOf Me.利用者リストForm_サービス種類ボタン_Clicking
        End If

        If Me.画面_Btnサービス種類14 IsNot Nothing Then
            AddHandler Me.画面_Btnサービス種類14._MyClicking, AddressOf Me.利用者リストForm_サービス種類ボタン_Clicking
        End If
        If Me.画面_Btnサービス種類15 IsNot Nothing Then
            AddHandler Me.画面_Btnサービス種類15._MyClicking, AddressOf Me.利用者リストForm_サービス種類ボタン_Clicking
        End If
        If Me.画面_Btnサービス種類16 IsNot Nothing Then
            AddHandler Me.画面_Btnサービス種類16._MyClicking, AddressOf Me.利用者リストForm_サービス種類ボタン_Clicking
        End If
        If Me.画面_Btnサービス種類17 IsNot Nothing Then
            AddHandler Me.画面_Btnサービス種類17._MyClicking, AddressOf Me.利用者リストForm_サービス種類ボタン_Clicking
        End If
        If Me.画面_Btnサービス種類31 IsNot Nothing Then
            AddHandler Me.画面_Btnサービス種類31._MyClicking, AddressOf Me.利用者リストForm_サービス種類ボタン_Clicking
        End If

        If Me.画面_Btnサービス種類72 IsNot Nothing Then
            AddHandler Me.画面_Btnサービス種類72._MyClicking, AddressOf Me.利用者リストForm_サービス種類ボタン_Clicking
        End If

        If Me.画面_Btnサービス種類71 IsNot Nothing Then
            AddHandler Me.画面_Btnサービス種類71._MyClicking, AddressOf Me.利用者リストForm_サービス種類ボタン_Clicking
        End If
        If Me.画面_Btnサービス種類78 IsNot Nothing Then
            AddHandler Me.画面_Btnサービス種類78._MyClicking, AddressOf Me.利用者リストForm_サービス種類ボタン_Clicking
        End If
        If Me.画面_Btnサービス種類99 IsNot Nothing Then
            AddHandler Me.画面_Btnサービス種類99._MyClicking, AddressOf Me.利用者リストForm_サービス種類ボタン_Clicking
        End If

        ' Only the first button is tested for Nothing here. The loop below then skips any other
        ' button that is missing.
        If Me.画面_Btnサービス種類11 IsNot Nothing Then
            Dim List_Button() As MyButton = {
                Me.画面_Btnサービス種類11,
                Me.画面_Btnサービス種類12,
                Me.画面_Btnサービス種類13,
                Me.画面_Btnサービス種類14,
                Me.画面_Btnサービス種類15,
                Me.画面_Btnサービス種類16,
                Me.画面_Btnサービス種類17,
                Me.画面_Btnサービス種類31,
                Me.画面_Btnサービス種類72,
                Me.画面_Btnサービス種類71,
                Me.画面_Btnサービス種類78,
                Me.画面_Btnサービス種類99
            }
            Dim List_id() As String = {
                "11",
                "12",
                "13",
                "14",
                "15",
                "16",
                "17",
                "31",
                "72",
                "71",
                "78",
                "99"
            }

            ' The loop disables a button when the company provides neither the code itself nor its
            ' 予防 counterpart from Get居宅To予防_サービス種類. It also gives each button a focus colour
            ' derived from its code.
            For ix As Integer = 0 To List_Button.Length - 1
                If List_Button(ix) Is Nothing Then Continue For

                ' Both lookups must fail before the button is disabled. Either kind of provision
                ' keeps the button usable.
                If mCashManager.Get自社情報().Is自社_サービス提供事業所(List_id(ix)) = False Then
                    If mCashManager.Get自社情報().Is自社_サービス提供事業所(c請求_基本.Get居宅To予防_サービス種類(List_id(ix))) = False Then
                        List_Button(ix).Enabled = False
                    End If
                End If
                List_Button(ix)._Myフォーカス_表面色 = PropIni_.SS_FaceColorの薄くした色(List_id(ix), False)


            Next
        End If

        '------------------------------------
        If Me.画面_Myサービス種類Button IsNot Nothing Then
            ' The composite selector raises a cancellable Clicking event and then a Click event.
            ' The base Clicking handler does nothing, and the Click handler applies the filter.
            AddHandler Me.画面_Myサービス種類Button.btnサービス種類Clicking, AddressOf Me.evMyサービス種類Button_Clicking
            AddHandler Me.画面_Myサービス種類Button.btnサービス種類Click, AddressOf Me.evMyサービス種類Button_Click
        End If

        If Me.画面_支援事業者combo IsNot Nothing Then
            'c一覧_提供サービス計画書表示条件
            AddHandler Me.画面_支援事業者combo.SelectedIndexChanged, AddressOf Me.クライアントForm_cmb支援事業者_Click
        End If
        If Me.画面_通所系サービスCheck IsNot Nothing Then
            AddHandler Me.画面_通所系サービスCheck.Click, AddressOf Me.クライアントForm_通所系サービスChk_Click
        End If
        If Me.画面_短期系サービスCheck IsNot Nothing Then
            AddHandler Me.画面_短期系サービスCheck.Click, AddressOf Me.クライアントForm_短期系サービスChk_Click

        End If
        If Me.画面_施設系サービスCheck IsNot Nothing Then
            AddHandler Me.画面_施設系サービスCheck.Click, AddressOf Me.クライアントForm_施設系サービスChk_Click
        End If

        If Me.画面_申込み状態combo IsNot Nothing Then
            AddHandler Me.画面_申込み状態combo.SelectedIndexChanged, AddressOf Me.クライアントForm_cmb申込み状態_Click
        End If

        If Me.画面_受付年月combo IsNot Nothing Then
            AddHandler Me.画面_受付年月combo.SelectedIndexChanged, AddressOf Me.クライアントForm_cmb受付年月_Click

        End If

        ' The first item, (すべて), has an empty key meaning no filter. Each enum value follows,
        ' keyed by its name.
        If Me.画面_作成状態combo IsNot Nothing Then
            With Me.画面_作成状態combo
                '(すべて)
                .Items.Clear()
                .Items.Add(New FCLib.cComboData("(すべて)", ""))
                ' The key is always the enum name, which Is条件_一致 compares with
                ' en.作成状態.確定/暫定.ToString(). Only the displayed text is replaced for those two
                ' values.
                For Each obj As Object In [Enum].GetValues(GetType(en.作成状態))
                    Dim s As String = obj.ToString()
                    If CInt(obj) = en.作成状態.確定 Then
                        s = "確定"
                    ElseIf CInt(obj) = en.作成状態.暫定 Then
                        s = "暫定 (----)"
                    End If

                    .Items.Add(New FCLib.cComboData(s, obj.ToString()))
                Next obj

                .SelectedIndex = 0
            End With
            AddHandler Me.画面_作成状態combo.SelectedIndexChanged, AddressOf Me.クライアントForm_cmb作成状態_Click
        End If

        'YYY 当月分なし表示
        If Me.画面_当月分なし表示Check IsNot Nothing Then
            AddHandler Me.画面_当月分なし表示Check.Click, AddressOf Me.クライアントForm_当月分なし表示_Click
        End If

    End Sub

    ''' <summary>
    ''' Hook for derived screens to cancel a selection on the composite selector.
    ''' </summary>
    Public Overridable Sub evMyサービス種類Button_Clicking(ByVal sender As Object, ByRef isCancel As Boolean)
    End Sub
    ''' <summary>
    ''' The selected code is stored as two digits; for example, 5 becomes "05". A selection of 0 is
    ''' stored as "", meaning all service types.
    ''' </summary>
    Public Overridable Sub evMyサービス種類Button_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        '***************************************************************************************
        '一覧_日常業務_月別表示用
        Optionサービス種類 = Format(画面_Myサービス種類Button._選択済み_サービス種類, "00")
        ' This test runs after the Format call, so a 0 selection ends as "" rather than "00".
        If 0 = 画面_Myサービス種類Button._選択済み_サービス種類 Then
            Optionサービス種類 = ""
        End If

        '----------------------------------------------
        '保険外一覧用
        If Me.画面_介護と医療ボタン IsNot Nothing AndAlso m認証.Is医療訪問看護 Then
            ' The 介護と医療 button appears only when all types or type "13" are selected, and only
            ' under the 医療訪問看護 authentication. Its selection is reset on every change.
            If Optionサービス種類 = "" OrElse Optionサービス種類 = "13" Then
                Me.画面_介護と医療ボタン.Visible = True
            Else
                Me.画面_介護と医療ボタン.Visible = False
            End If
            Me.画面_介護と医療ボタン.SelectedIndex = -1
        End If

        Me.Reload画面上のリスト(True)

    End Sub

    ''' <summary>
    ''' Clicking a row makes it the shared current user for the other screens, except on the three
    ''' tabs listed, where the click changes nothing.
    ''' </summary>
    Public Overridable Sub クライアントForm_一覧リストClick(ByVal Index As Integer, ByRef obj As c一覧ComboData)

        If Run.MinorNo = en.タブシート_番号.実績管理_付帯サービス OrElse
            Run.MinorNo = en.タブシート_番号.実績管理_加算と表示 OrElse
            Run.MinorNo = en.タブシート_番号.日常業務_提供_担当者設定 Then
            Exit Sub
        End If

        m利用者リスト.UnSelectRiyosyaList()
        ' The row key holds tab-separated parts. The first is the user key, and a second part,
        ' when present, is the office key; for "A<tab>B", A becomes the user and B the office.
        Dim keys() As String = Split(obj.内部キー, vbTab)
        If keys.Length >= 1 Then
            mFirstCare_共通情報.Selected利用者Key = keys(0)
            ' The selected month is copied only when the combo item's key parses as a date.
            If Me.画面_基準年月combo IsNot Nothing AndAlso 画面_基準年月combo.SelectedItem IsNot Nothing AndAlso DateJpModule.IsDate((DirectCast(画面_基準年月combo.SelectedItem, FCLib.cComboData).内部キー)) Then
                mFirstCare_共通情報.Selected対象年月日 = DateJp.CDate(DirectCast(画面_基準年月combo.SelectedItem, FCLib.cComboData).内部キー)
            End If
            ' Only a key with exactly two parts updates the office key.
            If 2 = keys.Length Then

                mFirstCare_共通情報.Selected事業所Key = keys(1)

            End If
        End If


        ' On the plan-list tab, the sixth display item of the row (index 5) is stored as the
        ' latest plan date. A row needs more than five items for this.
        If Run.MinorNo = en.タブシート_番号.提供サービス計画書_一覧 Then
            If obj IsNot Nothing AndAlso obj.表示テキスト情報.Count > 5 Then
                mFirstCare_共通情報.Selected最新計画書作成日 = obj.表示テキスト情報(5).表示テキスト
            End If
        End If
        ' The shared list is unselected before the keys change and refreshed afterwards, so it
        ' redraws around the new current user.
        m利用者リスト.RefreshRiyosyaList()


    End Sub
    ''' <summary>
    ''' Hook for derived screens to cancel a row click before it is handled.
    ''' </summary>
    Public Overridable Sub クライアントForm_一覧リストClicking(ByVal sender As MyButton, ByRef isCancel As Boolean, ByRef obj As c一覧ComboData)
    End Sub

    ''' <summary>
    ''' Every combo handler follows the same pattern: ignore the event when the combo is hidden or
    ''' has no selection, and skip the rebuild when the value has not changed.
    ''' </summary>
    Private Sub クライアントForm_担当者リスト_Click(sender As Object, e As EventArgs)

        Dim cmb As System.Windows.Forms.ComboBox = DirectCast(sender, System.Windows.Forms.ComboBox)
        ' The Or operator evaluates both sides, which is harmless here because both are plain
        ' property reads.
        If cmb.Visible = False Or cmb.SelectedIndex < 0 Then
            Exit Sub
        End If
        Dim str値 As String = DirectCast(cmb.SelectedItem, FCLib.cComboData).内部キー
        ' Repeated SelectedIndexChanged events with the same value do not rebuild the list.
        If str値 = Me.Option担当者 Then Exit Sub

        Me.Option担当者 = str値
        Me.Reload画面上のリスト(True)

    End Sub
    ''' <summary>
    ''' A month change must reload the data, not just re-filter it. The start method also calls this
    ''' handler directly with the month combo as sender.
    ''' </summary>
    Private Sub クライアントForm_基準年月リスト_Click(sender As Object, e As EventArgs)

        Dim cmb As System.Windows.Forms.ComboBox = DirectCast(sender, System.Windows.Forms.ComboBox)
        If cmb.Visible = False Or cmb.SelectedIndex < 0 Then
            Exit Sub
        End If

        ' The chosen item is stored even when the month turns out to be unchanged.
        m選択済_基準年月データ = DirectCast(cmb.SelectedItem, FCLib.cComboData)

        ' The item key must parse as a date, otherwise DateJp.CDate fails before the comparison.
        Dim dateKijyun As Date = DateJp.CDate(m選択済_基準年月データ.内部キー)
        If dateKijyun = Me.Option基準年月 Then Exit Sub
        Me.Option基準年月 = dateKijyun
        ' The month is shared as a year-month integer so that other screens, including the
        ' constructor of the next list, start on it.
        mFirstCare_共通情報.Selected基準年月 = FCLib.fc.d日付関係.西暦YM_Int(dateKijyun)
        m利用者リスト.Select基準年月(dateKijyun)

        '年月が変更された時は、ただちに必要となるdateKijyunに対応するリストを読み込み
        Run.クライアントForm.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' The order matters. The data for the new month is read first, then データセット_現在情報更新
        ' recomputes card fields against the new Option基準年月, then the rows are drawn.
        Me.一覧表示データ_読み直し()

        Me.データセット_現在情報更新()

        Me.Reload画面上のリスト(True)

        Run.クライアントForm.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub クライアントForm_請求対象年月リスト_Click(sender As Object, e As EventArgs)

        Dim cmb As System.Windows.Forms.ComboBox = DirectCast(sender, System.Windows.Forms.ComboBox)
        If cmb.Visible = False Or cmb.SelectedIndex < 0 Then
            Exit Sub
        End If
        Dim str値 As String = DirectCast(cmb.SelectedItem, FCLib.cComboData).内部キー
        If str値 = Me.Option請求対象年月 Then Exit Sub

        Me.Option請求対象年月 = str値

        Me.Reload画面上のリスト(True)

    End Sub
    ''' <summary>
    ''' Hook for derived screens that load rows per month. It runs after Option基準年月 or Option受付年月
    ''' has changed.
    ''' </summary>
    Public Overridable Sub 一覧表示データ_読み直し()
    End Sub

    Private Sub クライアントForm_事業所リスト_Click(sender As Object, e As EventArgs)

        Dim cmb As System.Windows.Forms.ComboBox = DirectCast(sender, System.Windows.Forms.ComboBox)
        If cmb.Visible = False Or cmb.SelectedIndex < 0 Then
            Exit Sub
        End If
        Dim str値 As String = DirectCast(cmb.SelectedItem, FCLib.cComboData).内部キー
        If str値 = Me.Option事業所 Then Exit Sub

        Me.Option事業所 = str値
        Me.Reload画面上のリスト(True)
    End Sub

    ''' <summary>
    ''' The reading selector needs no unchanged-value check; every call rebuilds the list.
    ''' </summary>
    Private Sub クライアントForm_MySelectYomi_Click(ByVal Index As Int32)
        Me.Optionよみ = Index

        Me.Reload画面上のリスト(True)
    End Sub

    ''' <summary>
    ''' The box is labelled for invalid records. Ticking it sets Option有効 to False, so that only
    ''' invalid rows pass the validity filter.
    ''' </summary>
    Private Sub クライアントForm_無効_Click(sender As Object, e As EventArgs)

        Dim c1 As System.Windows.Forms.CheckBox = DirectCast(sender, System.Windows.Forms.CheckBox)
        If c1.Visible = False Then
            Exit Sub
        End If
        ' The check reflects the new state by the time Click fires, so it is inverted to get the
        ' desired validity.
        Dim f値 As Boolean = Not (c1.Checked)
        If f値 = Me.Option有効 Then
            Exit Sub
        End If

        Me.Option有効 = f値

        Me.Reload画面上のリスト(True)

    End Sub
    '請求対象年月 包括条件表示
    Private Sub クライアントForm_国保連_Click(sender As Object, e As EventArgs)
        ' The destination and care-level handlers ignore clicks on hidden boxes, store the state,
        ' and always rebuild.
        Dim c1 As System.Windows.Forms.CheckBox = DirectCast(sender, System.Windows.Forms.CheckBox)
        If c1.Visible = False Then Exit Sub

        Me.Option国保連 = c1.Checked
        Me.Reload画面上のリスト(True)
    End Sub
    Private Sub クライアントForm_包括_Click(sender As Object, e As EventArgs)
        Dim c1 As System.Windows.Forms.CheckBox = DirectCast(sender, System.Windows.Forms.CheckBox)
        If c1.Visible = False Then Exit Sub

        Me.Option包括 = c1.Checked
        Me.Reload画面上のリスト(True)
    End Sub
    Private Sub クライアントForm_利用者請求_Click(sender As Object, e As EventArgs)
        Dim c1 As System.Windows.Forms.CheckBox = DirectCast(sender, System.Windows.Forms.CheckBox)
        If c1.Visible = False Then Exit Sub

        Me.Option利用者請求 = c1.Checked
        Me.Reload画面上のリスト(True)
    End Sub
    ''' <summary>
    ''' The values 両方, 居宅のみ and 予防のみ are stored in Option居宅予防.
    ''' </summary>
    Public Enum Type一覧絞込み_居宅予防絞込み
        両方 = 0
        居宅のみ = 1
        予防のみ = 2
    End Enum

    ''' <summary>
    ''' When True, clicking the selected 居宅/予防 button is cancelled, so one of the two always stays
    ''' selected.
    ''' </summary>
    Public Overridable Function Is居宅予防ボタン_完全トグル仕様() As Boolean
        Return False
    End Function
    '居宅の予防フラグを切り替える
    Public Overridable Sub 利用者リストForm_居宅予防ボタン_Clicking(ByVal sender As MyButton, ByRef isCancel As Boolean)

        ' A click on the selected button either is cancelled (full-toggle mode) or clears the
        ' split to 両方. In the second case, after the reload the button is switched off and
        ' isCancel is set.
        If sender._MyIs選択状態 = True Then
            If Is居宅予防ボタン_完全トグル仕様() = True Then
                isCancel = True
                '完全トグル仕様
                Exit Sub
            Else
                Me.Option居宅予防 = Type一覧絞込み_居宅予防絞込み.両方
            End If

        Else
            ' A click on an unselected button sets its side's filter and switches the other button
            ' off, so at most one of the two is selected.
            If sender._My文字列 = "居宅" Then
                Me.Option居宅予防 = Type一覧絞込み_居宅予防絞込み.居宅のみ
                Me.画面_予防ボタン._MyIs選択状態 = False
                Me.画面_予防ボタン.Refresh()

            ElseIf sender._My文字列 = "予防" Then
                Me.Option居宅予防 = Type一覧絞込み_居宅予防絞込み.予防のみ
                Me.画面_居宅ボタン._MyIs選択状態 = False
                Me.画面_居宅ボタン.Refresh()

            End If
        End If
        ' The list is rebuilt before the button state below is adjusted.
        Me.Reload画面上のリスト(True)

        ' Only the clear-to-両方 path reaches this with the sender still selected. A newly chosen
        ' button leaves isCancel False.
        If sender._MyIs選択状態 = True Then
            sender._MyIs選択状態 = False
            sender.Refresh()
            isCancel = True

        End If
    End Sub

    '要支援等
    Private Sub クライアントForm_要支援1Chk_Click(sender As Object, e As EventArgs)
        ' Each care-level box stores its state and rebuilds. Is条件_一致 then reads all the boxes
        ' together, because a row passes when it meets any ticked level.
        Dim c1 As System.Windows.Forms.CheckBox = DirectCast(sender, System.Windows.Forms.CheckBox)
        If c1.Visible = False Then Exit Sub

        Me.Option要支援1 = c1.Checked
        Me.Reload画面上のリスト(True)
    End Sub
    Private Sub クライアントForm_要支援2Chk_Click(sender As Object, e As EventArgs)
        Dim c1 As System.Windows.Forms.CheckBox = DirectCast(sender, System.Windows.Forms.CheckBox)
        If c1.Visible = False Then Exit Sub

        Me.Option要支援2 = c1.Checked
        Me.Reload画面上のリスト(True)
    End Sub
    Private Sub クライアントForm_要介護1Chk_Click(sender As Object, e As EventArgs)
        Dim c1 As System.Windows.Forms.CheckBox = DirectCast(sender, System.Windows.Forms.CheckBox)
        If c1.Visible = False Then Exit Sub

        Me.Option要介護1 = c1.Checked
        Me.Reload画面上のリスト(True)
    End Sub
    Private Sub クライアントForm_要介護2Chk_Click(sender As Object, e As EventArgs)
        Dim c1 As System.Windows.Forms.CheckBox = DirectCast(sender, System.Windows.Forms.CheckBox)
        If c1.Visible = False Then Exit Sub

        Me.Option要介護2 = c1.Checked
        Me.Reload画面上のリスト(True)
    End Sub

    Private Sub クライアントForm_要介護3Chk_Click(sender As Object, e As EventArgs)
        Dim c1 As System.Windows.Forms.CheckBox = DirectCast(sender, System.Windows.Forms.CheckBox)
        If c1.Visible = False Then Exit Sub

        Me.Option要介護3 = c1.Checked
        Me.Reload画面上のリスト(True)
    End Sub
    Private Sub クライアントForm_要介護4Chk_Click(sender As Object, e As EventArgs)
        Dim c1 As System.Windows.Forms.CheckBox = DirectCast(sender, System.Windows.Forms.CheckBox)
        If c1.Visible = False Then Exit Sub

        Me.Option要介護4 = c1.Checked
        Me.Reload画面上のリスト(True)
    End Sub
    Private Sub クライアントForm_要介護5Chk_Click(sender As Object, e As EventArgs)
        Dim c1 As System.Windows.Forms.CheckBox = DirectCast(sender, System.Windows.Forms.CheckBox)
        If c1.Visible = False Then Exit Sub

        Me.Option要介護5 = c1.Checked
        Me.Reload画面上のリスト(True)
    End Sub

    Private Sub クライアントForm_事業対象者Chk_Click(sender As Object, e As EventArgs)
        Dim c1 As System.Windows.Forms.CheckBox = DirectCast(sender, System.Windows.Forms.CheckBox)
        If c1.Visible = False Then Exit Sub

        Me.Option事業対象者 = c1.Checked
        Me.Reload画面上のリスト(True)
    End Sub


    Private Sub クライアントForm_経過介護Chk_Click(sender As Object, e As EventArgs)
        Dim c1 As System.Windows.Forms.CheckBox = DirectCast(sender, System.Windows.Forms.CheckBox)
        If c1.Visible = False Then Exit Sub

        Me.Option経過介護 = c1.Checked
        Me.Reload画面上のリスト(True)
    End Sub

    Private Sub クライアントForm_未定Chk_Click(sender As Object, e As EventArgs)
        Dim c1 As System.Windows.Forms.CheckBox = DirectCast(sender, System.Windows.Forms.CheckBox)
        If c1.Visible = False Then Exit Sub

        Me.Option未定 = c1.Checked
        Me.Reload画面上のリスト(True)
    End Sub

    '提供中のサービス種類だけ抽出
    Private Sub クライアントForm_通所系サービスChk_Click(sender As Object, e As EventArgs)
        Dim c1 As System.Windows.Forms.CheckBox = DirectCast(sender, System.Windows.Forms.CheckBox)
        If c1.Visible = False Then Exit Sub

        Me.Option通所系サービス = c1.Checked
        Me.Reload画面上のリスト(True)
    End Sub

    Private Sub クライアントForm_短期系サービスChk_Click(sender As Object, e As EventArgs)
        Dim c1 As System.Windows.Forms.CheckBox = DirectCast(sender, System.Windows.Forms.CheckBox)
        If c1.Visible = False Then Exit Sub

        Me.Option短期系サービス = c1.Checked
        Me.Reload画面上のリスト(True)
    End Sub

    Private Sub クライアントForm_施設系サービスChk_Click(sender As Object, e As EventArgs)
        Dim c1 As System.Windows.Forms.CheckBox = DirectCast(sender, System.Windows.Forms.CheckBox)
        If c1.Visible = False Then Exit Sub

        Me.Option施設系サービス = c1.Checked
        Me.Reload画面上のリスト(True)
    End Sub

    ''' <summary>
    ''' The combo key is parsed as a date. A change re-reads the data just as the 基準年月 handler does,
    ''' under a wait cursor.
    ''' </summary>
    Private Sub クライアントForm_cmb受付年月_Click(sender As Object, e As EventArgs)

        Dim cmb As System.Windows.Forms.ComboBox = DirectCast(sender, System.Windows.Forms.ComboBox)
        If cmb.Visible = False Or cmb.SelectedIndex < 0 Then
            Exit Sub
        End If
        ' Comparing Date values means that two keys naming the same day do not trigger a reload.
        Dim str値 As System.DateTime = DateJp.CDate(DirectCast(cmb.SelectedItem, FCLib.cComboData).内部キー)
        If str値 = Me.Option受付年月 Then Exit Sub

        Me.Option受付年月 = str値
        Run.クライアントForm.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Me.一覧表示データ_読み直し()

        Me.データセット_現在情報更新()

        Me.Reload画面上のリスト(True)

        Run.クライアントForm.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' The key is stored as text and matched exactly against each row's 施設利用_申込み状態.
    ''' </summary>
    Private Sub クライアントForm_cmb申込み状態_Click(sender As Object, e As EventArgs)
        Dim cmb As System.Windows.Forms.ComboBox = DirectCast(sender, System.Windows.Forms.ComboBox)
        If cmb.Visible = False Or cmb.SelectedIndex < 0 Then
            Exit Sub
        End If
        Dim str値 As String = DirectCast(cmb.SelectedItem, FCLib.cComboData).内部キー
        If str値 = Me.Option申込み状態 Then Exit Sub

        Me.Option申込み状態 = str値
        Me.Reload画面上のリスト(True)

    End Sub

    ''' <summary>
    ''' The key is matched against each row's 表示用_FK_支援事業所, which データセット_現在情報更新 fills from the
    ''' card's office number.
    ''' </summary>
    Private Sub クライアントForm_cmb支援事業者_Click(sender As Object, e As EventArgs)
        Dim cmb As System.Windows.Forms.ComboBox = DirectCast(sender, System.Windows.Forms.ComboBox)
        If cmb.Visible = False Or cmb.SelectedIndex < 0 Then
            Exit Sub
        End If
        Dim str値 As String = DirectCast(cmb.SelectedItem, FCLib.cComboData).内部キー
        If str値 = Me.Option支援事業者 Then Exit Sub

        Me.Option支援事業者 = str値
        Me.Reload画面上のリスト(True)

    End Sub

    ''' <summary>
    ''' This handler makes the service-type buttons act as a single radio group that can also be
    ''' switched off.
    ''' </summary>
    Protected Overridable Sub 利用者リストForm_サービス種類ボタン_Clicking(ByVal sender As MyButton, ByRef isCancel As Boolean)

        ' The order must match the code array below and the array in InitContorols.
        Dim List_Button() As MyButton = {
                Me.画面_Btnサービス種類11,
                Me.画面_Btnサービス種類12,
                Me.画面_Btnサービス種類13,
                Me.画面_Btnサービス種類14,
                Me.画面_Btnサービス種類15,
                Me.画面_Btnサービス種類16,
                Me.画面_Btnサービス種類17,
                Me.画面_Btnサービス種類31,
                Me.画面_Btnサービス種類72,
                Me.画面_Btnサービス種類71,
                Me.画面_Btnサービス種類78,
                Me.画面_Btnサービス種類99
            }
        Dim List_id() As String = {
                "11",
                "12",
                "13",
                "14",
                "15",
                "16",
                "17",
                "31",
                "72",
                "71",
                "78",
                "99"
            }

        ' Clicking the already selected button clears the filter. Otherwise the code at the
        ' clicked button's position becomes the filter.
        If sender._MyIs選択状態 = True Then
            '選択された状態を解除
            Me.Optionサービス種類 = ""

        Else
            For ix As Integer = 0 To List_Button.Length - 1
                If List_Button(ix) Is Nothing Then Continue For

                If sender.Equals(List_Button(ix)) Then
                    Me.Optionサービス種類 = List_id(ix)
                    Exit For
                End If
            Next

        End If

        ' Every button whose code differs from the new filter is switched off. With an empty
        ' filter all are switched off, except that the sender's own state is settled below.
        For ix As Integer = 0 To List_Button.Length - 1
            If List_Button(ix) Is Nothing Then Continue For

            If List_id(ix) = Me.Optionサービス種類 Then
            Else
                List_Button(ix)._MyIs選択状態 = False
                List_Button(ix).Refresh()
            End If
        Next

        '**********************************************
        If sender._MyIs選択状態 = True Then

            ' Clear path: the list is rebuilt, then the sender is switched off, and isCancel stops
            ' the button from re-applying its own toggle.
            Me.Reload画面上のリスト(True)
            sender._MyIs選択状態 = False
            sender.Refresh()
            isCancel = True
        Else

            ' Select path: the sender is switched on when a code was found. For example, a click
            ' on 13 gives "13" and selected, and a later click on 13 takes the clear path.
            sender._MyIs選択状態 = Not ("" = Me.Optionサービス種類)
            sender.Refresh()
            Me.Reload画面上のリスト(True)
        End If

    End Sub

    ''' <summary>
    ''' The key is an enum name or "" for (すべて).
    ''' </summary>
    Private Sub クライアントForm_cmb作成状態_Click(sender As Object, e As EventArgs)
        Dim cmb As System.Windows.Forms.ComboBox = DirectCast(sender, System.Windows.Forms.ComboBox)
        If cmb.Visible = False Or cmb.SelectedIndex < 0 Then
            Exit Sub
        End If
        Dim str値 As String = DirectCast(cmb.SelectedItem, FCLib.cComboData).内部キー
        If str値 = Me.Option作成状態 Then Exit Sub

        Me.Option作成状態 = str値
        Me.Reload画面上のリスト(True)

    End Sub

    ''' <summary>
    ''' A click stores the box state and rebuilds; Is条件_一致 compares it with each row's Is当月分あり.
    ''' </summary>
    Private Sub クライアントForm_当月分なし表示_Click(sender As Object, e As EventArgs)
        Dim c1 As System.Windows.Forms.CheckBox = DirectCast(sender, System.Windows.Forms.CheckBox)
        If c1.Visible = False Then Exit Sub

        Me.Option当月分なし表示 = c1.Checked
        Me.Reload画面上のリスト(True)
    End Sub


    '---------------------------------------------------
    ' 一覧表示用コントローラーとプロパティー
    '---------------------------------------------------
    Private mClick利用者_内部キー As String

    ''' <summary>
    ''' The unfiltered rows. Sorting reorders this list, and filtering reads from it.
    ''' </summary>
    Private m一覧データリスト As List(Of c一覧表示_データクラス)
    ''' <summary>
    ''' The getter creates an empty list when none exists, so callers never see Nothing.
    ''' </summary>
    Public Property 一覧データリスト() As List(Of c一覧表示_データクラス)
        Get
            If Me.m一覧データリスト Is Nothing Then
                Me.m一覧データリスト = New List(Of c一覧表示_データクラス)
            End If
            Return Me.m一覧データリスト
        End Get
        Set(ByVal Value As List(Of c一覧表示_データクラス))
            Me.m一覧データリスト = Value
        End Set
    End Property
    ''' <summary>
    ''' The key of the row to reselect after a rebuild. It survives rebuilds, so the list does not
    ''' fall back to the top row.
    ''' </summary>
    Private m選択済み_内部キー As String = ""
    ''' <summary>
    ''' After a reset, Reload画面上のリスト finds no list index and an empty key, so it falls back to
    ''' Get選択済みキー情報.
    ''' </summary>
    Public Sub UnSelect()
        Me.m選択済み_内部キー = ""
        If Me.画面_SelectList IsNot Nothing Then
            Me.画面_SelectList.MyGradSelectList1.ListIndex = -1
        End If
    End Sub
    ''' <summary>
    ''' The filtered rows last built by Renew表示用リストBy条件一致. They are replaced on each rebuild and
    ''' counted by Show表示件数.
    ''' </summary>
    Private m表示データリスト As List(Of c一覧表示_データクラス)
    Public Property 表示データリスト() As List(Of c一覧表示_データクラス)
        Get
            If Me.m表示データリスト Is Nothing Then
                Me.m表示データリスト = New List(Of c一覧表示_データクラス)
            End If
            Return Me.m表示データリスト
        End Get
        Set(ByVal Value As List(Of c一覧表示_データクラス))
            Me.m表示データリスト = Value
        End Set
    End Property
    ''' <summary>
    ''' Replaces 一覧データリスト with rows converted from the loaded objects. A Nothing array keeps the
    ''' current rows, and Nothing entries are skipped.
    ''' </summary>
    Public Overridable Sub Make初期データリスト(ByVal LoadList() As Object)
        If LoadList Is Nothing Then Exit Sub

        'キャッシュ区分に応じて、 一覧表示用データに変換
        Me.一覧データリスト = New List(Of c一覧表示_データクラス)

        For Each data As Object In LoadList
            If data Is Nothing Then Continue For

            ' User records must pass Is利用者_一覧リスト_登録可能. All other objects are converted without
            ' such a check.
            If TypeOf (data) Is cCashRiyosya Then
                Dim cr As cCashRiyosya = DirectCast(data, cCashRiyosya)
                If "被保険者証" = cr.Sei Then
                    cr = cr
                End If
                If Me.Is利用者_一覧リスト_登録可能(cr) Then
                    Me.一覧データリスト.Add(Me.データセット_キャッシュ利用者(cr))
                End If
            Else
                Me.一覧データリスト.Add(Me.データセット_キャッシュその他(data))
            End If
        Next
        ' Card-derived fields are filled after all rows exist, because データセット_現在情報更新 walks the
        ' whole list.
        Me.データセット_現在情報更新()

    End Sub
    ''' <summary>
    ''' Hook to exclude users from the list, for example by billing category on derived screens.
    ''' </summary>
    Public Overridable Function Is利用者_一覧リスト_登録可能(ByVal cr As cCashRiyosya) As Boolean
        '実績管理　請求区分などで除外
        Return True
    End Function
    ''' <summary>
    ''' Creates the row and lets the overridable overload fill it, so derived screens can add
    ''' fields.
    ''' </summary>
    Private Overloads Function データセット_キャッシュ利用者(ByVal rd As cCashRiyosya) As c一覧表示_データクラス


        Dim id As New c一覧表示_データクラス()
        Me.データセット_キャッシュ利用者(rd, id)

        Return id
    End Function
    ''' <summary>
    ''' Header labels that can sort the list. Their Name must match a case in クライアントForm_項目ソート.
    ''' </summary>
    Private mソート項目リスト As New List(Of System.Windows.Forms.Label)
    ''' <summary>
    ''' Each label must be registered only once, otherwise each click would run the sort twice.
    ''' </summary>
    Public Sub ソート項目登録(ByVal iソート項目 As System.Windows.Forms.Label)
        Me.mソート項目リスト.Add(iソート項目)
        AddHandler iソート項目.Click, AddressOf クライアントForm_項目ソート
    End Sub
    ''' <summary>
    ''' Each click on the same header cycles through ascending (▲), descending (▼) and the original
    ''' load order. Other headers are reset to their plain names.
    ''' </summary>
    Public Overridable Sub クライアントForm_項目ソート(
            ByVal sender As System.Object,
            ByVal e As System.EventArgs)


        Dim clb As System.Windows.Forms.Label = TryCast(sender, System.Windows.Forms.Label)

        '------------------------------
        'ソートの種類　決定
        '------------------------------
        With clb
            ' The sort mode is set on the class, not on an instance, so it applies to every row
            ' comparison made by List.Sort.
            Select Case .Name
                Case "被保険者番号"
                    c一覧表示_データクラス.一覧_ソート_mode = en.一覧_ソート_Mode.利用者_被保険者番号
                Case "申請区分"
                    c一覧表示_データクラス.一覧_ソート_mode = en.一覧_ソート_Mode.利用者_申請区分
                Case "被保険者証有効期限"
                    c一覧表示_データクラス.一覧_ソート_mode = en.一覧_ソート_Mode.利用者_被保険者証_有効期限
                Case "住所"
                    c一覧表示_データクラス.一覧_ソート_mode = en.一覧_ソート_Mode.利用者_住所
                Case "居宅サービス計画"
                    c一覧表示_データクラス.一覧_ソート_mode = en.一覧_ソート_Mode.居宅サービス計画_日付_居宅計画書
                Case "予防サービス計画"
                    c一覧表示_データクラス.一覧_ソート_mode = en.一覧_ソート_Mode.居宅サービス計画_日付_予防計画書
                Case "経過記録"
                    c一覧表示_データクラス.一覧_ソート_mode = en.一覧_ソート_Mode.居宅サービス計画_日付_経過記録
                Case "ﾓﾆﾀﾘﾝｸﾞOr評価表"
                    c一覧表示_データクラス.一覧_ソート_mode = en.一覧_ソート_Mode.居宅サービス計画_日付_モニタリングOr評価表
                Case "標準アセスメント"
                    c一覧表示_データクラス.一覧_ソート_mode = en.一覧_ソート_Mode.アセスメント_日付_簡易
                Case "ガイドライン"
                    c一覧表示_データクラス.一覧_ソート_mode = en.一覧_ソート_Mode.アセスメント_日付_ガイドライン
                Case "包括的自立支援"
                    c一覧表示_データクラス.一覧_ソート_mode = en.一覧_ソート_Mode.アセスメント_日付_包括的自立支援
                Case "担当者会議"
                    c一覧表示_データクラス.一覧_ソート_mode = en.一覧_ソート_Mode.アセスメント_日付_基本調査票
                Case "提供サービス計画"
                    c一覧表示_データクラス.一覧_ソート_mode = en.一覧_ソート_Mode.提供サービス計画_日付
                Case "提供サービス報告"
                    c一覧表示_データクラス.一覧_ソート_mode = en.一覧_ソート_Mode.提供サービス報告_日付
                Case "訪問看護_指示書"
                    c一覧表示_データクラス.一覧_ソート_mode = en.一覧_ソート_Mode.提供サービス計画_訪問看護指示書_開始日付
                Case "訪問看護_指示書_終了"
                    c一覧表示_データクラス.一覧_ソート_mode = en.一覧_ソート_Mode.提供サービス計画_訪問看護指示書_終了日付
                Case "訪問看護_情報提供書"
                    c一覧表示_データクラス.一覧_ソート_mode = en.一覧_ソート_Mode.提供サービス計画_訪問看護情報提供書_日付
                Case "提供経過記録"
                    c一覧表示_データクラス.一覧_ソート_mode = en.一覧_ソート_Mode.提供_経過記録_日付
                Case "機能訓練計画書加算Ⅰ" '（33）表示用
                    c一覧表示_データクラス.一覧_ソート_mode = en.一覧_ソート_Mode.機能訓練加算1_達成日
                Case "機能訓練計画書加算Ⅱ" '（33）表示用
                    c一覧表示_データクラス.一覧_ソート_mode = en.一覧_ソート_Mode.機能訓練加算2_達成日

                ' An unknown label name changes no order and only redraws.
                Case Else
                    Me.Reload画面上のリスト(True)
                    Exit Sub
            End Select

            ' The wait cursor is disposed at the end of the Using block, including when an
            ' exception occurs inside it.
            Using New cWaitカーソル(Me.Getフォーム_クライアント, True) '中でlist.sortを実行

                '------------------------------
                '項目の書き方を変える。
                '------------------------------
                For Each ItemName As System.Windows.Forms.Label In mソート項目リスト
                    If sender.Equals(ItemName) Then
                    Else
                        ' "Or" is removed from the label name to give its plain text; for example,
                        ' ﾓﾆﾀﾘﾝｸﾞOr評価表 is shown as ﾓﾆﾀﾘﾝｸﾞ評価表.
                        ItemName.Text = ItemName.Name.Replace("Or", "")
                    End If
                Next
                Dim str項目名 As String = .Name.Replace("Or", "")
                '------------------------------
                If InStr(.Text, "▲") > 0 Then
                    '大→小へ
                    Me.一覧データリスト.Sort()
                    ' Descending is produced by sorting ascending and then reversing.
                    Me.一覧データリスト.Reverse()
                    .Text = str項目名 & "▼"
                ElseIf InStr(.Text, "▼") > 0 Then
                    ' The third click rebuilds the rows from the cached user records, which
                    ' restores their load order and recomputes all fields.
                    Me.Make初期データリスト(mCashManager.mRiyosya)

                    .Text = str項目名

                Else
                    '小→大へ
                    Me.一覧データリスト.Sort()
                    .Text = str項目名 & "▲"
                End If

                ' The filter copies 一覧データリスト in order, so the redrawn list follows the new sort.
                Me.Reload画面上のリスト(True)

            End Using ' Wait-Cursor
        End With

    End Sub
    ''' <summary>
    ''' Copies the user cache fields shown in the date columns into the row. Fields from the
    ''' insurance card are left to データセット_現在情報更新.
    ''' </summary>
    Public Overridable Overloads Sub データセット_キャッシュ利用者(
            ByVal rd As cCashRiyosya, ByRef id As c一覧表示_データクラス)

        If "被保険者" = rd.Sei Then
            rd = rd
        End If
        id.利用者キャッシュデータ = rd

        ' Only the first character of this kana text is used, by the reading filter in Is条件_一致.
        id.よみ = rd.KanaSei & " " & rd.KanaMei
        id.担当者 = rd.TantosyaId

        id.Chk有効 = rd.IsYuko

        id.Dis基本調査票Date = rd.K_基本調査票_最新作成日
        id.Dis担当者会議Date = rd.K_会議要点_最新作成日

        id.Dis居宅サービス計画Date = rd.K_サービス計画書_最新作成日
        id.Dis予防サービス計画Date = rd.K_予防S計画書_最新作成日
        id.DisモニタリングOr評価表Date = rd.K_モニタリングOr評価表_最新作成日

        id.Dis経過記録Date = rd.K_経過記録_最新作成日
        id.Dis簡易アセスメントDate = rd.A_簡易アセスメント_最新作成日
        id.DisガイドラインDate = rd.A_ガイドライン_最新作成日

        id.Dis提供_経過記録Date = rd.K_提供_経過記録_最新作成日

    End Sub
    ''' <summary>
    ''' Recomputes the card-dependent fields of every user row for the current month, then lets
    ''' derived screens fill their own columns through SetData1行分.
    ''' </summary>
    Public Sub データセット_現在情報更新()
        For Each id As c一覧表示_データクラス In Me.一覧データリスト
            If id.利用者キャッシュデータ IsNot Nothing Then

                ' 必要な被保険者証 に対応 する他表
                Dim i証_他表 As List(Of cデータ_利用者_医療保険_被保)
                ' Cards are chosen for Option基準年月 when it is set. On the user-info, assessment and
                ' care-plan tabs the current date is always used instead.
                If mAdo.isNullDate(Me.Option基準年月) = False AndAlso
                    Run.MajorNo <> en.タブボタン_番号.利用者情報 AndAlso
                    Run.MajorNo <> en.タブボタン_番号.アセスメント AndAlso
                    Run.MajorNo <> en.タブボタン_番号.居宅サービス計画 Then

                    id.被保険者証データ = id.利用者キャッシュデータ.GetHokensyoInf(Me.Option基準年月, False, "")
                    i証_他表 = id.利用者キャッシュデータ.GetHokensyoInf_IryoN(Me.Option基準年月)
                Else
                    ' 必要な被保険者証
                    id.被保険者証データ = id.利用者キャッシュデータ.GetHokensyoInf(Microsoft.VisualBasic.Now, False, "")
                    i証_他表 = id.利用者キャッシュデータ.GetHokensyoInf_IryoN(Microsoft.VisualBasic.Now)
                End If
                ' Only the first entry of the other-table list is used, or Nothing when the list
                ' is empty.
                Dim i証_他表0 As cデータ_利用者_医療保険_被保 = Nothing
                If i証_他表.Count > 0 Then i証_他表0 = i証_他表(0)

                ' 必要な被保険者証　が無い場合は存在しない被保険者証取得
                If "" = id.被保険者証データ.HihoNo Then
                    ' When no card covers the date, a card for a far-future date is fetched, so
                    ' that users without a current card still show a number. The 居宅支援 加算 tab is
                    ' the one case that keeps the empty card.
                    If FCLib.fc.Is居宅支援モード AndAlso Run.MajorNo = en.タブボタン_番号.実績管理 AndAlso
                        Run.MinorNo = en.タブシート_番号.実績管理_加算と表示 Then

                    Else
                        id.被保険者証データ = id.利用者キャッシュデータ.GetHokensyoInf(#12/31/2099#, False, "")
                    End If

                End If
                ' An empty card object keeps the field reads below from failing when no card is
                ' found.
                If id.被保険者証データ Is Nothing Then id.被保険者証データ = New cCashHokensyo

                id.要介護度 = id.被保険者証データ.Yokaigodo
                id.申請区分 = id.被保険者証データ.SinseiKubun
                id.Chk予防 = id.被保険者証データ.IsYobo
                id.Chk事業対象 = id.被保険者証データ.IsJigyoTaisyo
                id.Dis利用者名 = id.利用者キャッシュデータ.simei
                id.Dis被保険者番号 = id.被保険者証データ.HihoNo

                ' The long 事業対象者 label is shortened so that it matches the "事業対象" value tested by
                ' the care-level filter.
                If id.被保険者証データ.Yokaigodo = "事業対象者" Then
                    id.Dis要介護度 = "事業対象"
                Else
                    id.Dis要介護度 = id.被保険者証データ.Yokaigodo
                End If

                '負担割合
                id.Dis負担割合 = c利用者_一覧.getSiteikyufuSeigen_Futanritu(id.利用者キャッシュデータ, id.被保険者証データ, i証_他表0, Me.Option基準年月)

                ' A card with no end date shows 12 spaces.
                If mAdo.isNullDate(id.被保険者証データ.syuryoBi(False)) = False Then
                    id.Dis被保険者証有効期限 = FCLib.fc.d日付関係.和暦YMD_無期限対応(id.被保険者証データ.syuryoBi(False), False)
                Else
                    id.Dis被保険者証有効期限 = Microsoft.VisualBasic.Space(12)
                End If
                id.Dis担当者名 = id.利用者キャッシュデータ.TantosyaMei
                id.表示用_申請区分 = id.被保険者証データ.SinseiKubun
                Dim sid As String = ""
                Dim sName As String = ""

                ' The office number kind is chosen by the card flags: 予防 first, then 事業対象,
                ' otherwise the remaining code. The IIf functions evaluate both branches, which is
                ' harmless here because both are constant strings.
                Dim サービス事業所NO_cutEnd As String = IIf(id.被保険者証データ.IsYobo, "46", IIf(id.被保険者証データ.IsJigyoTaisyo, "AF", "43")).ToString
                Call mCashManager.Get_サービス事業所情報_JigyosyoNo(サービス事業所NO_cutEnd, id.被保険者証データ.SiteiJigyosyoNo43_Jno, sid, sName, False, "", "", True)

                id.表示用_FK_支援事業所 = sid
                id.表示用_FK_支援事業所_担当者名 = id.被保険者証データ.SiteiJigyosyoNo43_Tanto

                If id.利用者キャッシュデータ.Is中山間地域に居住 Then
                    id.利用者_中山間地域居住 = "中山間"
                End If

                If id.利用者キャッシュデータ.Is独居高齢者 Then
                    id.利用者_独居高齢者 = "独居"
                End If

                ' 認知症度
                id.利用者_認知症度 = id.被保険者証データ.認知症

            End If
            ' Runs for every row, including rows without user data.
            Call Me.SetData1行分(id)
        Next
    End Sub

    '起動時　及び　新規にデータ入力時の現在　選択キー情報のみ取得
    Public Overridable Sub SetData1行分(ByVal id As c一覧表示_データクラス)

    End Sub


    ''' <summary>
    ''' Default key to reselect after a rebuild: the shared current user. Derived screens can return
    ''' a different key.
    ''' </summary>
    Public Overridable Function Get選択済みキー情報() As String
        Return mFirstCare_共通情報.Selected利用者Key
    End Function
    ''' <summary>
    ''' Rebuilds the visible list from the current filters and keeps the selection by key rather
    ''' than by position.
    ''' </summary>
    Public Overridable Sub Reload画面上のリスト(Optional isRenew As Boolean = False)

        ' Nothing is drawn before the client form exists.
        If Run.クライアントForm Is Nothing Then
            Exit Sub
        End If

        Dim SelectList = Me.画面_SelectList
        If SelectList Is Nothing Then
            MsgBox("MyNameListのインスタンスがNothing")
            If FCLib.fc._IsDebug Then
                Stop
            End If
        End If

        With SelectList

            ' Filtering runs first, so that both the rows and the count reflect the current Option
            ' values.
            Call Me.Renew表示用リストBy条件一致()

            ' The list is hidden while it is rebuilt, which avoids showing the partial fill.
            .Visible = False
            '############################################################
            'SelectList内部キーで選択後戻るとControlのSelectIndex=0（TOP）を選択してしまうため
            If 0 <= .ListIndex AndAlso .ListIndex < .List.Count Then
                ' The key of the row selected now is remembered. With no valid selection, an empty
                ' remembered key falls back to Get選択済みキー情報.
                m選択済み_内部キー = .List(.ListIndex).内部キー
            ElseIf "" = m選択済み_内部キー Then
                m選択済み_内部キー = Get選択済みキー情報()
            End If

            ' An empty control always forces a full refill. Without isRenew, existing rows are
            ' kept and nothing is added.
            If .List.Count = 0 Or isRenew = True Then
                isRenew = True
                .ListClear()
            End If
            .BeginUpdate()
            Dim listIndex As Integer = 0 'サービス提供なら2行一単位
            Dim foundIndex As Integer = -1
            Dim OldCount As Integer = .List.Count
            ' Each filtered row becomes one line. A row with neither user data nor a
            ' billing-history flag is added as an empty line whose key is "".
            For Each id As c一覧表示_データクラス In Me.表示データリスト

                If id IsNot Nothing Then
                    ' Rows with an office cache but no user data are not drawn here; derived
                    ' screens handle those.
                    Dim cd1 As New c一覧ComboData(False, "", "", "")
                    If id.利用者キャッシュデータ IsNot Nothing Then
                        Me.Display1行分(cd1, id)
                    ElseIf id.事業所キャッシュデータ IsNot Nothing Then
                        MsgBox("事業所用のRenewListOver()を作成！")
                        Stop
                    ElseIf id.Is請求履歴 Then
                        Me.Display1行分(cd1, id)
                    End If

                    ' A match records the position just added. For example, if the remembered key
                    ' is on the third line added, foundIndex is 2.
                    If isRenew Then
                        .ListAdd(cd1)

                        ' Empty keys never match, so blank lines cannot become the selection.
                        If "" <> cd1.内部キー AndAlso
                                cd1.内部キー = m選択済み_内部キー Then
                            foundIndex = .List.Count - 1
                        End If
                    End If

                End If

            Next
            .EndUpdate()
            '############################################################
            'SelectList内部キーで選択後戻るとControlのSelectIndex=0（TOP）を選択してしまうため
            If 0 <= foundIndex Then
                ' When the remembered key is not among the new rows, nothing is selected rather
                ' than the top row.
                .ListIndex = foundIndex
            Else
                .ListIndex = -1
            End If
            .Visible = True
        End With

        ' The count comes from 表示データリスト, not from the control's lines.
        Call Me.Show表示件数()

    End Sub

    Public Overridable Sub Show表示件数()

        ' For 37 filtered rows the label shows "表示件数：37件".
        Me.画面_lbl表示件数.Text = "表示件数：" & mAdo.Null2Int(Me.表示データリスト.Count) & "件"
    End Sub


    ''' <summary>
    ''' Appends one coloured text item at a horizontal position to a list line. The colour flag is
    ''' always set, and フォントサイズ is not applied here.
    ''' </summary>
    Public Shared Sub Create表示項目(ByRef cd As FCLib.c一覧ComboData,
                                ByVal 文字列 As String,
                                ByVal 文字表示位置 As Int32,
                                ByVal 文字色 As System.Drawing.Color,
                                Optional ByVal is太字 As Boolean = False,
                                Optional ByVal isプロポーショナルフォント As Boolean = False,
                                Optional ByVal フォントサイズ As Int32 = 9)

        ' Each field is set before the item is added, so the default value of Nothing is fully
        ' overwritten.
        Dim s1 As FCLib.cComboData.ComboTextItem = Nothing
        s1.表示テキスト = 文字列
        s1.表示位置 = 文字表示位置
        s1.表示色 = 文字色
        s1.Is色指定 = True
        s1.Is表示テキスト太字 = is太字
        s1.Isプロポーショナルフォント = isプロポーショナルフォント
        cd.表示テキスト情報.Add(s1)
    End Sub

    ''' <summary>
    ''' Default row layout: name, insured number, application kind and care level, placed at running
    ''' offsets. Derived screens override it to draw more columns.
    ''' </summary>
    Public Overridable Sub Display1行分(ByRef cd As FCLib.c一覧ComboData,
                                  ByVal id As c一覧表示_データクラス)

        cd.表示テキスト情報 = New List(Of FCLib.cComboData.ComboTextItem)

        Dim 文字列 As String

        Dim c黒 As System.Drawing.Color = System.Drawing.Color.Black
        Dim c赤 As System.Drawing.Color = FCLib.PropIni.Get介護予防_文字色()
        Dim c文字色_利用者名 As System.Drawing.Color = System.Drawing.Color.Black
        Dim Line_文字開始位置 As Integer = 2
        ' The name is red when there is no card number. It uses the 介護予防 colour for 予防 or 事業対象
        ' cards, and black otherwise. The care level uses the same colour.
        If id.被保険者証データ Is Nothing OrElse
           id.被保険者証データ.HihoNo = "" Then
            c文字色_利用者名 = System.Drawing.Color.Red
        ElseIf id.被保険者証データ.IsYobo OrElse
               id.被保険者証データ.IsJigyoTaisyo Then
            c文字色_利用者名 = c赤
        Else
            c文字色_利用者名 = c黒
        End If

        文字列 = String.Format("{0} {1}", "", Microsoft.VisualBasic.Mid(id.Dis利用者名, 1, 8))
        ' The name is cut to its first 8 characters and preceded by a space.
        Create表示項目(cd, 文字列, Line_文字開始位置, c文字色_利用者名)
        ' The offsets accumulate from 2 to 108, 185 and then 240 for the four columns.
        Line_文字開始位置 += 106

        Create表示項目(cd, id.Dis被保険者番号, Line_文字開始位置, c黒)

        Dim c文字色_申請区分 As System.Drawing.Color = System.Drawing.Color.Black
        Edit申請区分(id.申請区分, id.Dis申請区分, c文字色_申請区分)

        Line_文字開始位置 += 77
        Create表示項目(cd, id.Dis申請区分, Line_文字開始位置, c文字色_申請区分)


        Line_文字開始位置 += 55
        ' A row that bypassed データセット_現在情報更新 may still hold the long label, so it is shortened here
        ' too.
        If id.Dis要介護度 = "事業対象者" Then
            id.Dis要介護度 = "事業対象"
        End If
        Create表示項目(cd, id.Dis要介護度, Line_文字開始位置, c文字色_利用者名)

    End Sub

    ''' <summary>
    ''' Application kinds (新規, 変更, 更新) show in blue, the 認定 results in black, and その他 in red.
    ''' </summary>
    Public Shared Sub Edit申請区分(ByVal i申請区分 As String, ByRef o申請区分 As String, ByRef o色 As System.Drawing.Color)
        o色 = System.Drawing.Color.Black
        ' For an enum value with no case, the text keeps the caller's value and the colour stays
        ' black.
        Select Case cCashHokensyo.GetSinseiKubunEnum(i申請区分)
            Case cCashHokensyo.SinseiKubunEnum.新規申請
                o申請区分 = "新規申請"
                o色 = System.Drawing.Color.Blue
            Case cCashHokensyo.SinseiKubunEnum.変更申請
                o申請区分 = "変更申請"
                o色 = System.Drawing.Color.Blue
            Case cCashHokensyo.SinseiKubunEnum.更新申請
                o申請区分 = "更新申請"
                o色 = System.Drawing.Color.Blue
            Case cCashHokensyo.SinseiKubunEnum.認定新規
                o申請区分 = "認定新規"
            Case cCashHokensyo.SinseiKubunEnum.認定継続
                o申請区分 = "認定継続"
            Case cCashHokensyo.SinseiKubunEnum.その他
                o申請区分 = "その他"
                o色 = System.Drawing.Color.Red
        End Select
    End Sub

    ''' <summary>
    ''' Hook that lets derived screens turn off the 居宅/予防 split even when the buttons exist.
    ''' </summary>
    Public Overridable Function Is居宅と予防の判定あり() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Tests one row against every active filter. Early filters return False at once. Later ones
    ''' clear isOk and continue, and any later step that sets True first checks isOk, so a rejected
    ''' row is never restored.
    ''' </summary>
    Public Overridable Function Is条件_一致(ByVal id As c一覧表示_データクラス) As Boolean

        Dim isOk = True
        Dim bl_ = {False, False, False, False, False, False, False, False, False, False, False, False}
        ' Index 0 is unused. Indices 1 to 10 are the kana rows searched by the reading filter.
        Dim yomi文字列() As String = {"",
                                       "あいうえお",
                                       "かきくけこがぎぐげご",
                                       "さしすせそざじずぜぞ",
                                       "たちつてとだぢづでど",
                                       "なにぬねの",
                                       "はひふへほばびぶべぼぱぴぷぺぽ",
                                       "まみむめも",
                                       "やゆよ",
                                       "らりるれろ",
                                       "わをん"}

        Dim ix As Integer = 0

        ' A Nothing row is never shown.
        If id Is Nothing Then Return False


        ' The first character, converted to full-width hiragana, is searched in each row from わ
        ' down to あ. A katakana "カ" becomes "か" and is found at index 2. VB's InStr returns 1 for
        ' an empty search string, so an empty reading lands on index 10.
        For ix = 10 To 1 Step -1
            If InStr(yomi文字列(ix), fc.s文字関係.To全角ひらがな(Microsoft.VisualBasic.Mid(id.よみ, 1, 1))) > 0 Then
                Exit For
            End If
        Next
        ' A For loop that finishes leaves ix at 0, so a character in no row becomes 11. That value
        ' matches no row's Optionよみ - 1 up to 11, so such rows show only when the kana filter is
        ' off.
        If ix = 0 Then ix = 11 'わ行にも該当しない場合

        ' The user-info list applies only the kana, validity and person filters, then returns.
        Select Case Run.MinorNo
            Case en.タブシート_番号.利用者情報_一覧
                ' The test Optionよみ = 1 is never True here, because this block runs only for
                ' values above 1.
                If 1 < Me.Optionよみ Then
                    If ix <= 0 OrElse
                        Not (Me.Optionよみ = 1 Or ix = Me.Optionよみ - 1) Then
                        Return False
                    End If
                End If
                If Me.画面_無効Check IsNot Nothing AndAlso id.Chk有効 <> Me.Option有効 Then
                    Return False
                End If
                If Me.画面_担当者combo IsNot Nothing Then
                    If Me.Option担当者 <> "" AndAlso id.担当者 <> Me.Option担当者 Then
                        Return False
                    End If
                End If
                ' The remaining filters are meant for the other list screens.
                Return True

            Case Else
        End Select

        If id.利用者キャッシュデータ IsNot Nothing Then
            If "被保険者証" = id.利用者キャッシュデータ.Sei Then
                id = id
            End If
        End If

        '####################################################
        If Me.画面_無効Check IsNot Nothing AndAlso
            id.Chk有効 <> Me.Option有効 Then
            ' Exit Function returns the function's own Boolean result, which is still False. isOk
            ' is not what gets returned here.
            isOk = False
            Exit Function
        End If

        ' In 訪問介護12 mode on the schedule and record tabs, the person-in-charge filter is skipped.
        If fc.Is訪問介護12モード AndAlso
                (Run.MajorNo = en.タブボタン_番号.予定管理 OrElse
                Run.MajorNo = en.タブボタン_番号.実績管理) Then

        Else
            ' An empty Option担当者 keeps every row.
            If Me.画面_担当者combo IsNot Nothing Then
                If Me.Option担当者 <> "" AndAlso id.担当者 <> Me.Option担当者 Then
                    isOk = False
                    Exit Function
                End If
            End If
        End If

        ' The office filter matches the row's 内部キー_FK_事業者 against the selected combo key.
        If Me.画面_事業所情報combo IsNot Nothing Then
            If Me.Option事業所 <> "" AndAlso
                id.内部キー_FK_事業者 <> Me.Option事業所 Then
                isOk = False
                Exit Function
            End If
        End If

        '最新計画期間中で Okの場合 x
        If Me.Is居宅と予防の判定あり AndAlso
            Me.画面_予防ボタン IsNot Nothing AndAlso
            Me.Option居宅予防 = Type一覧絞込み_居宅予防絞込み.居宅のみ Then
            ' 居宅のみ hides 予防 and 事業対象 rows. 予防のみ, below, keeps only those rows.
            If id.Chk予防 OrElse id.Chk事業対象 Then
                isOk = False
                Exit Function
            End If
        End If

        If Me.Is居宅と予防の判定あり AndAlso
            Me.画面_予防ボタン IsNot Nothing AndAlso
            Me.Option居宅予防 = Type一覧絞込み_居宅予防絞込み.予防のみ Then
            ' Rows with neither flag are treated as 居宅 and hidden here.
            If id.Chk予防 = False AndAlso
                        id.Chk事業対象 = False Then
                isOk = False
                Exit Function
            End If
        End If

        If Me.Is居宅と予防の判定あり AndAlso
            Me.画面_予防ボタン IsNot Nothing AndAlso
            Me.Option居宅予防 <> Type一覧絞込み_居宅予防絞込み.両方 Then
            ' Medical rows are hidden by either one-sided choice and appear only under 両方.
            If id.Is医療 Then
                isOk = False
                Exit Function
            End If
        End If

        ' The care-level filter runs only when its boxes exist. It reads the 無効 and 未定 boxes too,
        ' so those must exist alongside it.
        If isOk AndAlso Me.画面_要支援1Check IsNot Nothing Then
            If 0 < InStr(id.Dis利用者名, "山田") Then
                id = id
            End If
            ' When any box is ticked, the row passes if it meets at least one ticked criterion;
            ' the ElseIf chain stops at the first match.
            If (Me.画面_無効Check.Checked OrElse Me.画面_未定Check.Checked) OrElse
                    Me.画面_要支援1Check.Checked OrElse
                    Me.画面_要支援2Check.Checked OrElse
                    Me.画面_要介護1Check.Checked OrElse
                    Me.画面_要介護2Check.Checked OrElse
                    Me.画面_要介護3Check.Checked OrElse
                    Me.画面_要介護4Check.Checked OrElse
                    Me.画面_要介護5Check.Checked OrElse
                    Me.画面_事業対象者Check.Checked Then

                ' The row starts rejected, and only a matching ticked criterion below accepts it.
                isOk = False
                If Me.画面_無効Check.Checked AndAlso id.Chk有効 = False Then
                    isOk = True
                ElseIf Me.画面_未定Check.Checked AndAlso
                    ("" = id.被保険者証データ.HihoNo OrElse
                    id.被保険者証データ(False) > DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.当日(False))) OrElse
                    DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.当日(False))) > id.被保険者証データ.syuryoBi(False)) Then
                    ' 未定 accepts a row whose card has no number, or whose period, tested with the
                    ' False index and syuryoBi, does not include today.
                    isOk = True

                ElseIf Me.画面_未定Check.Checked AndAlso
                    "" = id.被保険者証データ.Yokaigodo Then
                    isOk = True
                    ' 要支援１～５　と 無効　未定　使用区分（申請区分Col3）=0
                ElseIf Me.画面_未定Check.Checked AndAlso
                        "" <> id.被保険者証データ.HihoNo AndAlso
                        "4" <> Mid(id.被保険者証データ.SinseiKubun, 1, 1) AndAlso
                        "5" <> Mid(id.被保険者証データ.SinseiKubun, 1, 1) Then
                    ' 未定 also accepts a numbered card whose application kind does not start with
                    ' "4" or "5".
                    isOk = True

                ElseIf Me.画面_要支援1Check.Checked AndAlso
                            "要支援１" = id.Dis要介護度 Then
                    isOk = True
                ElseIf Me.画面_要支援2Check.Checked AndAlso
                            "要支援２" = id.Dis要介護度 Then
                    isOk = True
                ElseIf Me.画面_要介護1Check.Checked AndAlso
                            "要介護１" = id.Dis要介護度 Then
                    isOk = True
                ElseIf Me.画面_要介護2Check.Checked AndAlso
                            "要介護２" = id.Dis要介護度 Then
                    isOk = True
                ElseIf Me.画面_要介護3Check.Checked AndAlso
                            "要介護３" = id.Dis要介護度 Then
                    isOk = True
                ElseIf Me.画面_要介護4Check.Checked AndAlso
                            "要介護４" = id.Dis要介護度 Then
                    isOk = True
                ElseIf Me.画面_要介護5Check.Checked AndAlso
                            "要介護５" = id.Dis要介護度 Then
                    isOk = True
                ElseIf Me.画面_事業対象者Check.Checked AndAlso
                            "事業対象" = id.Dis要介護度 Then
                    isOk = True
                End If
                '何もチェックしないと”被保険者”は表示されない
                ' 要支援１～５　と 無効　未定　使用区分（申請区分Col3）=0
            ElseIf Me.画面_無効Check.Checked = False AndAlso
                        Me.画面_要支援1Check.Checked = False AndAlso
                        Me.画面_要支援2Check.Checked = False AndAlso
                        Me.画面_要介護1Check.Checked = False AndAlso
                        Me.画面_要介護2Check.Checked = False AndAlso
                        Me.画面_要介護3Check.Checked = False AndAlso
                        Me.画面_要介護4Check.Checked = False AndAlso
                    Me.画面_要介護5Check.Checked = False AndAlso
                    Me.画面_事業対象者Check.Checked = False Then
                ' With nothing ticked, only rows with a care level and an application kind
                ' starting with "4" or "5" pass, plus every row in 居住 mode.
                If "" <> id.被保険者証データ.Yokaigodo AndAlso
                    ("4" = Mid(id.被保険者証データ.SinseiKubun, 1, 1) OrElse
                    "5" = Mid(id.被保険者証データ.SinseiKubun, 1, 1)) Then
                    isOk = True
                ElseIf fc.Is居住モード Then
                    isOk = True
                Else
                    isOk = False
                End If

            End If
        End If

        '請求対象年月　処理
        '------------------------
        If Me.画面_請求対象年月combo IsNot Nothing Then
            ' The row's billing month is formatted as era year-month text before it is compared
            ' with the combo key.
            If "" <> Me.Option請求対象年月 AndAlso
                        Me.Option請求対象年月 <> fc.d日付関係.和暦YM(id.表示用_請求対象年月, False) Then
                isOk = False
            End If
        End If
        '請求先　処理
        '------------------------
        If Me.画面_国保連Check IsNot Nothing Then
            ' A row passes when its 表示用_請求先 text contains the word of any ticked destination, or
            ' when no destination is ticked.
            Dim is国保連含む As Boolean = False
            If Me.画面_国保連Check.Checked AndAlso
                        InStr(id.表示用_請求先, "国保連") > 0 Then
                is国保連含む = True
            End If
            If Me.画面_包括Check.Checked AndAlso
                        InStr(id.表示用_請求先, "包括") > 0 Then
                is国保連含む = True
            End If
            If Me.画面_利用者請求Check.Checked AndAlso
                        InStr(id.表示用_請求先, "利用者") > 0 Then
                is国保連含む = True
            End If
            If Me.画面_国保連Check.Checked = False AndAlso
                        Me.画面_包括Check.Checked = False AndAlso
                        Me.画面_利用者請求Check.Checked = False Then
                is国保連含む = True
            End If

            ' The 包括 and 利用者請求 boxes are read here without their own Nothing check, so they must
            ' be present whenever the 国保連 box is.
            If False = is国保連含む Then
                isOk = False
            End If
        End If
        '支援事業者　処理
        '------------------------
        'c一覧_提供サービス計画書表示条件
        If Me.画面_支援事業者combo IsNot Nothing Then
            ' An empty or Nothing value for Option支援事業者 compares as "" and keeps every row.
            If "" <> Me.Option支援事業者 AndAlso
                        id.表示用_FK_支援事業所 <> Me.Option支援事業者 Then
                isOk = False
            End If

        End If
        '---------------------------------------------------
        ' よみ文字　条件追加のため 一番下の行へ
        '---------------------------------------------------
        If 1 < Me.Optionよみ Then
            ' The kana filter is applied again for the general screens, using the index computed
            ' at the top.
            If ix <= 0 OrElse
                        Not (Me.Optionよみ = 1 Or ix = Me.Optionよみ - 1) Then
                isOk = False
            End If
        End If

        '受付年月　処理
        '------------------------
        'c一覧_提供サービス計画書表示条件
        If Me.画面_受付年月combo IsNot Nothing Then
            ' Both dates are compared as era year-month text, so any day within the chosen month
            ' matches.
            If mAdo.isNullDate(Me.Option受付年月) = False AndAlso
                    fc.d日付関係.和暦YM(id.施設利用_受付日付, False) <> fc.d日付関係.和暦YM(Me.Option受付年月, False) Then
                isOk = False
            End If
        End If

        '申込み状態　処理
        If Me.画面_申込み状態combo IsNot Nothing Then
            ' Nothing or "" means all application states.
            If "" <> Me.Option申込み状態 AndAlso
                        id.施設利用_申込み状態 <> Me.Option申込み状態 Then
                isOk = False
            End If
        End If

        '提供中のサービス種類だけチェック
        If isOk AndAlso Me.画面_通所系サービスCheck IsNot Nothing Then
            ' With no service group ticked every row passes. Otherwise a row needs at least one
            ' ticked group that it provides.
            If (Me.画面_通所系サービスCheck.Checked = False AndAlso
                        Me.画面_短期系サービスCheck.Checked = False AndAlso
                Me.画面_施設系サービスCheck.Checked = False) Then
            ElseIf (id.施設利用_通所系サービス AndAlso Me.画面_通所系サービスCheck.Checked) OrElse
                    (id.施設利用_短期系サービス AndAlso Me.画面_短期系サービスCheck.Checked) OrElse
                    (id.施設利用_施設系サービス AndAlso Me.画面_施設系サービスCheck.Checked) Then
                isOk = True
            Else
                isOk = False
            End If
        End If
        '作成状態

        If isOk AndAlso Me.画面_作成状態combo IsNot Nothing Then
            If "" <> Me.Option作成状態 Then
                ' Only 確定 and 暫定 filter rows; any other stored key keeps the row.
                Select Case Me.Option作成状態
                    Case en.作成状態.確定.ToString()
                        If id.表示用_プラン状態 <> en.作成状態.確定.ToString() Then
                            isOk = False
                        End If
                    Case en.作成状態.暫定.ToString()
                        If id.表示用_プラン状態 <> en.作成状態.暫定.ToString() Then
                            isOk = False
                        End If
                    Case Else
                End Select
            End If
        End If

        'YYY 当月分なし表示
        If isOk AndAlso Me.画面_当月分なし表示Check IsNot Nothing Then
            ' Ticked keeps rows without current-month data, and unticked keeps rows with it. For
            ' example, a ticked box and a row with data hides the row.
            If Me.Option当月分なし表示 = id.Is当月分あり Then
                isOk = False
            End If
        End If

        ' Reached only by rows that the Exit Function filters above did not reject.
        Return isOk

    End Function

    ''' <summary>
    ''' A new list is built on every call, so earlier results are never reused. The rows keep the
    ''' order of 一覧データリスト.
    ''' </summary>
    Public Overridable Sub Renew表示用リストBy条件一致()
        ' Replacing the list object, rather than clearing it, leaves any list a caller obtained
        ' earlier unchanged.
        Me.表示データリスト = New List(Of c一覧表示_データクラス)
        For Each id As c一覧表示_データクラス In Me.一覧データリスト
            If Me.Is条件_一致(id) Then
                Me.表示データリスト.Add(id)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds a query fragment matching the first two characters of [対象_サービス種類] against each code.
    ''' The fragment ends with " And ", so the caller must append a further condition.
    ''' </summary>
    Public Function createQuerySearchJigyoService(services() As String) As String
        Dim builder As New System.Text.StringBuilder()
        builder.Append("(")
        For i = 0 To services.Length - 1
            ' Single quotes in a code are doubled, so a code cannot end the SQL literal early.
            builder.Append($"SubString([対象_サービス種類], 1, 2) = '{Replace(services(i), "'", "''")}'")
            If i < services.Length - 1 Then
                builder.Append(" Or ")
            End If
        Next
        ' For {"11","13"} the result is "(SubString([対象_サービス種類], 1, 2) = '11' Or
        ' SubString([対象_サービス種類], 1, 2) = '13') And ". An empty array gives "() And ".
        builder.Append(") And ")
        Return builder.ToString()
    End Function


    ''' <summary>
    ''' Merges rows that share user, office and service type into one row per group. Groups keep the
    ''' order in which they first appear.
    ''' </summary>
    Protected Function groupingListByServiceNo(original As List(Of c一覧表示_データクラス)) As List(Of c一覧表示_データクラス)
        ' Anonymous-type Key fields compare by value, so rows with equal keys fall into one group.
        Return original.GroupBy(Function(row) New With {Key row.内部キー_FK_利用者, Key row.内部キー_FK_事業者, Key row.表示用_サービス種類}). _
            Select(Function(g)
                       ' The row with the largest total of insurance, public and user burden
                       ' represents the group. OrderByDescending is stable, so on a tie the
                       ' earliest row is kept.
                       Dim item = g.OrderByDescending(Function(d) d.表示用_保険負担額 + d.表示用_公費負担額 + d.表示用_利用者負担額).First
                       ' The unit totals overwrite fields on that row object itself. For two rows
                       ' of 100 and 50 units, the kept row ends with 150.
                       item.表示用_給付単位数 = g.Sum(Function(t) t.表示用_給付単位数)
                       item.表示用_制限給付単位数 = g.Sum(Function(t) t.表示用_制限給付単位数)
                       item.表示用_自費単位数 = g.Sum(Function(t) t.表示用_自費単位数)
                       item.表示用_計画単位数 = g.Sum(Function(t) t.表示用_計画単位数)
                       item.表示用_利用単位数 = g.Sum(Function(t) t.表示用_利用単位数)
                       Return item
                   End Function).ToList()
    End Function


    ''' <summary>
    ''' Converts a non-user cached object into a row. An object that is already a row is returned as
    ''' it is, and an unknown type gives an empty row.
    ''' </summary>
    Private Function データセット_キャッシュその他(ByVal data As Object) As c一覧表示_データクラス


        If TypeOf data Is c一覧表示_データクラス Then
            Return DirectCast(data, c一覧表示_データクラス)
        Else

            Dim id As New c一覧表示_データクラス()

            With id
                If TypeOf data Is cCashJigyosyo Then
                    Dim js As cCashJigyosyo = DirectCast(data, cCashJigyosyo)
                    .事業所キャッシュデータ = js
                    .よみ = js.名称_フリガナ
                    ' An office is valid when its validity flag is not empty.
                    .Chk有効 = Not ("" = js.有効フラグ)
                ElseIf TypeOf data Is c付帯サービス設定と表示.c一覧_日常業務_日付別 Then
                    Dim o一覧行 As c付帯サービス設定と表示.c一覧_日常業務_日付別 = TryCast(data, c付帯サービス設定と表示.c一覧_日常業務_日付別)
                    .内部キー_更新キー = o一覧行.更新キー
                    .内部キー_FK_利用者 = o一覧行.FK_利用者
                    .利用者キャッシュデータ = o一覧行.cr
                    .よみ = o一覧行.cr.KanaSei & " " & o一覧行.cr.KanaMei

                    .Dis利用者名 = o一覧行.cr.simei

                    .表示用_サービス日 = o一覧行.サービス日

                    'カウント数を表示する場合 追記する
                    If o一覧行.Is福祉用具 Then
                        ' Equipment rows show the start and end as two-digit day numbers with 日.
                        ' Other rows show start and end times joined by "-", and only the start
                        ' when the end is null or equal to it.
                        .表示用_サービス開始_終了時間 = Format(FCLib.fc.d日付関係.日付D_Int(o一覧行.開始時間), "00") & "日 ～ " & Format(FCLib.fc.d日付関係.日付D_Int(o一覧行.終了時間), "00") & "日"
                    Else
                        .表示用_サービス開始_終了時間 = FCLib.fc.d日付関係.時間HM(o一覧行.開始時間, False)
                        If mAdo.isNullDate(o一覧行.終了時間) = False AndAlso
                            o一覧行.終了時間 <> o一覧行.開始時間 Then
                            .表示用_サービス開始_終了時間 &= "-" & FCLib.fc.d日付関係.時間HM(o一覧行.終了時間, False)
                        End If
                    End If
                    .表示用_サービス名称 = o一覧行.サービス名称
                    .表示用_サービス種類数 = o一覧行.サービス種類数

                ElseIf TypeOf data Is c付帯サービス設定と表示.c一覧_日常業務_月別表示_日付毎用 Then


                    Dim o一覧行 As c付帯サービス設定と表示.c一覧_日常業務_月別表示_日付毎用 = TryCast(data, c付帯サービス設定と表示.c一覧_日常業務_月別表示_日付毎用)

                    .表示用_サービス日 = o一覧行.サービス年月日
                    .表示用_利用者件数 = o一覧行.利用者リスト.Count
                    ' Totals for the day are written into the row's count and amount fields by the
                    ' line object.
                    o一覧行.Calc日付単位の合計(.表示用_付帯サービス_行ごとの合計件数,
                              .表示用_付帯サービス_行ごとの合計金額)

                    ' The arrays are sized to the service list. A count of 0 gives an upper bound
                    ' of -1, which creates empty arrays.
                    .付帯_サービス_保険外コード = New String(o一覧行.付帯サービスリスト.Count - 1) {}
                    .付帯_サービス_保険外件数 = New Integer(o一覧行.付帯サービスリスト.Count - 1) {}
                    For ix As Int32 = 0 To o一覧行.付帯サービスリスト.Count - 1
                        .付帯_サービス_保険外コード(ix) = o一覧行.付帯サービスリスト(ix)
                        .付帯_サービス_保険外件数(ix) = o一覧行.付帯サービス件数(ix)
                    Next
                    ' Giving the row an empty user record makes Reload draw it with Display1行分 and
                    ' lets データセット_現在情報更新 process it as a user row.
                    .利用者キャッシュデータ = mCashManager.EmptyCashRiyosya

                ElseIf TypeOf data Is c付帯サービス設定と表示.c一覧_日常業務_月別表示_利用者毎用 Then
                    Dim o一覧行 As c付帯サービス設定と表示.c一覧_日常業務_月別表示_利用者毎用 = TryCast(data, c付帯サービス設定と表示.c一覧_日常業務_月別表示_利用者毎用)
                    .内部キー_更新キー = o一覧行.更新キー
                    .内部キー_FK_利用者 = o一覧行.FK_利用者
                    .利用者キャッシュデータ = o一覧行.cr

                    .表示用_サービス日 = o一覧行.サービス年月_1日
                    If o一覧行.cr.Sei = "川田" Then
                        o一覧行 = o一覧行
                    End If
                    .表示用_付帯サービス限定_被保険者番号 = o一覧行.被保番号
                    .表示用_利用回数 = o一覧行.利用回数

                    ' The per-user line fills the count and amount totals the same way, with one
                    ' pair of array slots for each service.
                    o一覧行.Calc利用者単位の合計(.表示用_付帯サービス_行ごとの合計件数,
                              .表示用_付帯サービス_行ごとの合計金額)

                    .付帯_サービス_保険外コード = New String(o一覧行.付帯サービスリスト.Count - 1) {}
                    .付帯_サービス_保険外件数 = New Integer(o一覧行.付帯サービスリスト.Count - 1) {}
                    For ix As Int32 = 0 To o一覧行.付帯サービスリスト.Count - 1
                        .付帯_サービス_保険外コード(ix) = o一覧行.付帯サービスリスト(ix)
                        .付帯_サービス_保険外件数(ix) = o一覧行.付帯サービス件数(ix)
                    Next

                ElseIf TypeOf data Is c担当職員管理.c一覧_日常業務_担当者管理 Then
                    ' Staff-management rows are filled the same way as the per-date service rows,
                    ' except that no service count is set.
                    Dim o一覧行 As c担当職員管理.c一覧_日常業務_担当者管理 = TryCast(data, c担当職員管理.c一覧_日常業務_担当者管理)
                    .内部キー_更新キー = o一覧行.更新キー
                    .内部キー_FK_利用者 = o一覧行.FK_利用者
                    .利用者キャッシュデータ = o一覧行.cr
                    .よみ = o一覧行.cr.KanaSei & " " & o一覧行.cr.KanaMei

                    .Dis利用者名 = o一覧行.cr.simei

                    .表示用_サービス日 = o一覧行.サービス日

                    'カウント数を表示する場合 追記する
                    If o一覧行.Is福祉用具 Then
                        .表示用_サービス開始_終了時間 = Format(FCLib.fc.d日付関係.日付D_Int(o一覧行.開始時間), "00") & "日 ～ " & Format(FCLib.fc.d日付関係.日付D_Int(o一覧行.終了時間), "00") & "日"
                    Else
                        .表示用_サービス開始_終了時間 = FCLib.fc.d日付関係.時間HM(o一覧行.開始時間, False)
                        If mAdo.isNullDate(o一覧行.終了時間) = False AndAlso
                            o一覧行.終了時間 <> o一覧行.開始時間 Then
                            .表示用_サービス開始_終了時間 &= "-" & FCLib.fc.d日付関係.時間HM(o一覧行.終了時間, False)
                        End If
                    End If
                    .表示用_サービス名称 = o一覧行.サービス名称

                End If

            End With

            Return id
        End If


    End Function


End Class
