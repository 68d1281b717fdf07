' Drives the results-list screen, which comes in three layouts: per client, client then office,
' and office then client. The constructor picks a layout from Run.PageNo and stores it in
' 実績一覧画面ID. The lazy クライアントForm getter then builds that form, copies its controls into the
' overridden base-class properties, adjusts the layout and button visibility for the active mode,
' and attaches the click handlers. Print, FAX and certificate buttons record a type in m印刷タイプ and
' open a dialog with a client list. When that dialog closes with 0, PrintReport fills
' m印刷処理.PrintDataListOfList and either previews the pages or hands the results report to c提供票印刷送信.
Imports System.Collections.Generic
Imports FCLib
Imports FirstCare.DB
Imports FirstCare.FC確定

Partial Public Class c実績管理_一覧
    Inherits c一覧表示_基本クラス

    ''' <summary>
    ''' Set once in the constructor and read by the lazy form getter and the 画面_Myサービス種類Button and
    ''' 画面_支援事業者combo getters, so it must be assigned before クライアントForm is first read.
    ''' </summary>
    Public 実績一覧画面ID As en.実績一覧画面

    ''' <summary>
    ''' Built on the first read of クライアントForm and cleared by クライアントForm_Nothing, so the next read
    ''' builds a fresh form with fresh control mappings and handlers.
    ''' </summary>
    Private mクライアントForm As System.Windows.Forms.Form = Nothing

    ''' <summary>
    ''' Every layout branch assigns all three view-switch buttons and the list, and the constructor
    ''' attaches handlers to them right after building the form.
    ''' </summary>
    Private m利用者別一覧 As MyButton = Nothing
    Private m利用者_事業者別一覧 As MyButton = Nothing
    Private m事業者_利用者別一覧 As MyButton = Nothing
    Private mBtn利用提供票確定_印刷 As Button = Nothing
    Private mLst利用者一覧 As My一覧SelectList = Nothing

    Private mSave内部キー As String = ""

    Private mTotal利用単位数 As Integer
    Private mTotal給付単位数 As Integer
    Private mTotal自費単位数 As Integer
    Private mTotal保険負担額 As Integer
    Private mTotal公費負担額 As Integer
    Private mTotal利用者負担額 As Integer

    ''' <summary>
    ''' Assigned and made visible only in the per-client layout under サービス提供モード; in every other
    ''' layout or mode they stay Nothing.
    ''' </summary>
    Private mLblTotal利用単位数 As Label
    Private mLblTotal給付単位数 As Label
    Private mLblTotal自費単位数 As Label
    Private mLblTotal保険負担額 As Label
    Private mLblTotal公費負担額 As Label
    Private mLblTotal利用者負担額 As Label

    Private mPre状態_有効無効 As Boolean


    ''' <summary>
    ''' Assigned only in the per-client layout, so it is Nothing in the other two.
    ''' </summary>
    Private mlbl注意コメント As Label = Nothing
    Private Const str注意コメント As String = "※実績一覧（別表計算）と国保連への請求は単位数・金額の表記が異なるため数円の誤差が生じる場合があります。"
    Private Const str注意コメント保険外 As String = "※保険外サービスの金額は税込み価格で表示しています。利用者請求額とは税処理で数円の誤差が生じる場合があります。"

    Private RiyosyaList() As cCashRiyosya   '実績集計票_印刷の個別設定にて使用

    ''' <summary>
    ''' Each click handler sets this before opening a dialog, and PrintReport branches on it by
    ''' exact string comparison, so any new value must match the literals there character for
    ''' character.
    ''' </summary>
    Private m印刷タイプ As String = ""
    Private mOld_Option基準年月 As Date = Nothing
    Private m一覧表示_データリスト As List(Of c一覧表示_データクラス)
    Private m一覧_補助情報リスト As Dictionary(Of String, c一覧_補助情報)
    Private m介護_医療_絞り込みトグル_ボタン As MyComboButton
    Private m集計タイプ_介護と医療 As Integer
    Private mPre集計タイプ選択状態_介護と医療 As en.介護と医療 = en.介護と医療.未定義

    Public ReadOnly Property クライアントForm() As System.Windows.Forms.Form
        Get
            ' On first access, 画面_基準年月 is set by passing the shared Selected基準年月 through the date
            ' helper, and the form class matching 実績一覧画面ID is created; an ID matching none of the
            ' three cases leaves the field Nothing and the getter returns Nothing.
            If mクライアントForm Is Nothing Then
                画面_基準年月 = fc.d日付関係.西暦YM_Int2Date月初(mFirstCare_共通情報.Selected基準年月)


                Select Case 実績一覧画面ID
                    ' In the per-client layout, 画面_事業所情報combo is set to Nothing, unlike the
                    ' office-first layout, which maps .cmb事業者 to it.
                    Case en.実績一覧画面.利用者別一覧
                        mクライアントForm = New f実績管理_利用者別_一覧
                        With CType(mクライアントForm, f実績管理_利用者別_一覧)
                            .btn印刷.Visible = False
                            .btn印刷.Visible = True
                            AddHandler .btn印刷.Click, AddressOf クライアントForm_btn印刷Click

                            m画面_SelectList = .My一覧SelectList1
                            m画面_基準年月combo = .cmb対象年月
                            m画面_事業所情報combo = Nothing
                            m画面_よみSelect = .MySelectYomi1
                            m画面_無効Check = .chk無効
                            m画面_居宅ボタン = .MyBtn居宅
                            m画面_予防ボタン = .MyBtn予防
                            m画面_lbl表示件数 = .lbl表示件数

                            m利用者別一覧 = .btn利用者別一覧
                            m利用者_事業者別一覧 = .btn利用者_事業所別一覧
                            m事業者_利用者別一覧 = .btn事業所_利用者別一覧
                            mLst利用者一覧 = .My一覧SelectList1

                            mlbl注意コメント = .lbl注意コメント

                            'サービス提供モード-----------------------------------------------
                            If fc.Isサービス提供モード = True Then
                                m画面_支援事業者combo = .cmb担当者

                                ' 「担当者選択」グレイの枠がかぶってしまうので　下に移動
                                Dim grp = .grp絞込み条件
                                grp.Top += 10

                                .zBaseサービス種類.Left = 745
                                .zBaseサービス種類.Top = 68

                                .btn事業所_利用者別一覧.Left = .btn利用者_事業所別一覧.Left

                                .btn利用者別一覧.Left -= 40
                                .btn利用者別一覧.Width -= 10
                                .btn事業所_利用者別一覧.Left -= 50

                                .lbl担当者指定.Text = "支援事業所"
                                .lbl担当者指定.Left = 165
                                .cmb担当者.Left = 234
                                .cmb担当者.DropDownWidth = 530
                                .MySelectYomi1.Left = 353
                                .MyBtn居宅.Left = 585
                                .MyBtn予防.Left = 646

                                .lbl見出し_担当者.Text = "支援事業所"
                                .lbl見出し_更新日時.Text = "　　　　　　更新日時　 予定分"
                                .lbl見出し_加算_減算.Text = ""

                                .btn利用者_事業所別一覧.SendToBack()
                                .btn事業所_利用者別一覧._My文字列 = "支援事業所／利用者別一覧"

                                .btnサービス計画証明書印刷.Text = "サービス提供証明書印刷"
                                .btn特定事業所集中一覧表印刷.Text = "月間実績一覧表"
                                .btn利用票確定印刷.Text = "提供票（実績報告）印刷"

                                .grpNetFax.Visible = True
                                .btn実績集計表印刷.Visible = PropIni.IsDebug実績集計票印刷ボタン

                                ' Only this branch caches and shows the six total labels.
                                .lbl合計.Visible = True
                                mLblTotal利用単位数 = .lblTotal利用単位数
                                mLblTotal利用単位数.Visible = True
                                mLblTotal給付単位数 = .lblTotal給付単位数
                                mLblTotal給付単位数.Visible = True
                                mLblTotal自費単位数 = .lblTotal自費単位数
                                mLblTotal自費単位数.Visible = True
                                mLblTotal保険負担額 = .lblTotal保険負担額
                                mLblTotal保険負担額.Visible = True
                                mLblTotal保険負担額.Left -= 0
                                mLblTotal公費負担額 = .lblTotal公費負担額
                                mLblTotal公費負担額.Visible = True
                                mLblTotal利用者負担額 = .lblTotal利用者負担額
                                mLblTotal利用者負担額.Visible = True

                                If fc.Is小規模多機能版_認証済み = True Then
                                    .zBaseサービス種類.SendToBack()
                                End If

                            Else    '---------------------------------------------------------------
                                ' Outside サービス提供モード, the same combo is mapped as the staff filter
                                ' and the service-type panel is pushed behind the other controls.
                                .lbl見出し_加算_減算.Text = "　 予定分"
                                m画面_担当者combo = .cmb担当者
                                .zBaseサービス種類.SendToBack()

                                ' The same 80-pixel left shift of the two buttons appears in the
                                ' non-service-provision branch of all three layouts.
                                If m認証.Is医療訪問看護 = True Then
                                    .MyBtn居宅.Left -= 80
                                    .MyBtn予防.Left -= 80
                                End If
                            End If

                            ' Handlers are attached to the newly created form instance, so a form
                            ' rebuilt after クライアントForm_Nothing gets its own set.
                            AddHandler .btn利用票確定印刷.Click, AddressOf クライアントForm_提供票確定_別表など_印刷Click
                            AddHandler .btn提供票FAX送信._MyClick, AddressOf クライアントForm_提供票FAX送信_Click
                            AddHandler .btnFAX送信履歴._MyClick, AddressOf クライアントForm_FAX送信履歴Click
                            AddHandler .btnサービス計画証明書印刷.Click, AddressOf クライアントForm_サービス計画証明書_印刷Click
                            AddHandler .btn特定事業所集中一覧表印刷.Click, AddressOf クライアントForm_特定集中減算一覧表_印刷Click
                            AddHandler .btn実績データCSV出力.Click, AddressOf クライアントForm_実績データCSV出力_Click
                            AddHandler .btn訪問介護実績CSV出力.Click, AddressOf クライアントForm_訪問介護実績CSV出力_Click

                            ' The visibility rules run in order and later ones win. For example,
                            ' 実績集計表印刷 is first shown from the ini debug flag in サービス提供モード, then
                            ' hidden again if 居宅支援モード or 居住モード is on.
                            If fc.Is居宅支援モード = True Then
                                .btn実績集計表印刷.Visible = False
                                .btn訪問介護実績CSV出力.Visible = False

                                If fc.Is小規模多機能版_認証済み Then
                                    .btn特定事業所集中一覧表印刷.Visible = False
                                    .btnサービス計画証明書印刷.Visible = False
                                End If
                            End If
                            ' Attached whether or not the button ended up visible.
                            AddHandler .btn実績集計表印刷.Click, AddressOf クライアントForm_実績集計表_印刷Click

                            ' 居住モード hides both other view-switch buttons and every output button
                            ' except 印刷.
                            If fc.Is居住モード = True Then
                                m利用者_事業者別一覧.Visible = False
                                m事業者_利用者別一覧.Visible = False
                                .btn利用票確定印刷.Visible = False
                                .btnサービス計画証明書印刷.Visible = False
                                .btn特定事業所集中一覧表印刷.Visible = False
                                .btn実績データCSV出力.Visible = False
                                .btn実績集計表印刷.Visible = False
                                .btn訪問介護実績CSV出力.Visible = False
                            End If

                            If fc.Is小規模多機能版_認証済み Then .btn訪問介護実績CSV出力.Visible = False
                        End With

                    ' Here the print button is shown only when both the ini debug flag and 居宅支援モード
                    ' are on. This layout attaches no FAX or 実績集計表 handlers, and 画面_Myサービス種類Button
                    ' and 画面_支援事業者combo return Nothing for it.
                    Case en.実績一覧画面.利用者_事業者別
                        mクライアントForm = New f実績管理_利用者_事業者別_一覧
                        With CType(mクライアントForm, f実績管理_利用者_事業者別_一覧)
                            .btn印刷.Visible = False
                            If PropIni.IsDebug_実績一覧完全印刷対応 Then
                                If fc.Is居宅支援モード = True Then
                                    .btn印刷.Visible = True
                                    AddHandler .btn印刷.Click, AddressOf クライアントForm_btn印刷Click
                                End If
                            End If

                            m画面_SelectList = .My一覧SelectList1

                            m画面_担当者combo = .cmb担当者
                            m画面_基準年月combo = .cmb対象年月
                            m画面_事業所情報combo = Nothing
                            m画面_よみSelect = .MySelectYomi1
                            m画面_無効Check = .chk無効
                            m画面_居宅ボタン = .MyBtn居宅
                            m画面_予防ボタン = .MyBtn予防
                            m画面_lbl表示件数 = .lbl表示件数

                            m利用者別一覧 = .btn利用者別一覧
                            m利用者_事業者別一覧 = .btn利用者_事業所別一覧
                            m事業者_利用者別一覧 = .btn事業所_利用者別一覧
                            mLst利用者一覧 = .My一覧SelectList1

                            ' The list's _CheckBox_X is fixed per layout: 647 here and 636 in the
                            ' office-first layout.
                            mLst利用者一覧._CheckBox_X = 647

                            If fc.Isサービス提供モード = True Then
                                .btnサービス計画証明書印刷.Text = "サービス提供証明書印刷"
                                .btn特定事業所集中一覧表印刷.Text = "月間実績一覧表"
                                .btn利用票確定印刷.Text = "提供票（実績報告）印刷"
                            Else
                                If fc.Is小規模多機能版_認証済み Then
                                    .btn特定事業所集中一覧表印刷.Visible = False
                                    .btnサービス計画証明書印刷.Visible = False
                                End If
                                If m認証.Is医療訪問看護 = True Then
                                    .MyBtn居宅.Left -= 80
                                    .MyBtn予防.Left -= 80
                                End If

                                ' Outside サービス提供モード, this layout always hides the visiting-care
                                ' CSV button.
                                .btn訪問介護実績CSV出力.Visible = False
                            End If
                            If fc.Is小規模多機能版_認証済み Then .btn訪問介護実績CSV出力.Visible = False

                            AddHandler .btn利用票確定印刷.Click, AddressOf クライアントForm_提供票確定_別表など_印刷Click
                            AddHandler .btnサービス計画証明書印刷.Click, AddressOf クライアントForm_サービス計画証明書_印刷Click
                            AddHandler .btn特定事業所集中一覧表印刷.Click, AddressOf クライアントForm_特定集中減算一覧表_印刷Click
                            AddHandler .btn実績データCSV出力.Click, AddressOf クライアントForm_実績データCSV出力_Click
                            AddHandler .btn訪問介護実績CSV出力.Click, AddressOf クライアントForm_訪問介護実績CSV出力_Click
                        End With

                    ' The office combo is mapped to 画面_事業所情報combo here. In サービス提供モード it is also
                    ' stored in m画面_支援事業者combo, but that getter returns it only for the per-client
                    ' layout, so callers get Nothing in this one.
                    Case en.実績一覧画面.事業者_利用者別
                        mクライアントForm = New f実績管理_事業者_利用者別_一覧
                        With CType(mクライアントForm, f実績管理_事業者_利用者別_一覧)
                            .btn印刷.Visible = False
                            If PropIni.IsDebug_実績一覧完全印刷対応 Then
                                .btn印刷.Visible = True
                                AddHandler .btn印刷.Click, AddressOf クライアントForm_btn印刷Click
                            End If
                            m画面_SelectList = .My一覧SelectList1

                            m画面_担当者combo = .cmb担当者
                            m画面_基準年月combo = .cmb対象年月
                            m画面_事業所情報combo = .cmb事業者
                            m画面_よみSelect = .MySelectYomi1
                            m画面_無効Check = .chk無効
                            m画面_居宅ボタン = .MyBtn居宅
                            m画面_予防ボタン = .MyBtn予防
                            m画面_lbl表示件数 = .lbl表示件数

                            m利用者別一覧 = .btn利用者別一覧
                            m利用者_事業者別一覧 = .btn利用者_事業所別一覧
                            m事業者_利用者別一覧 = .btn事業所_利用者別一覧
                            mLst利用者一覧 = .My一覧SelectList1

                            mLst利用者一覧._CheckBox_X = 636

                            If fc.Isサービス提供モード = True Then
                                ' Narrows the office combo and moves the filter group to a fixed
                                ' top and height, because the staff combo is hidden in this mode.
                                m画面_支援事業者combo = .cmb事業者
                                .cmb事業者.Width -= 30
                                .grp絞込み条件.Top = 124
                                .grp絞込み条件.Height = 40

                                .cmb担当者.Visible = False
                                .zBaseサービス種類.Left = 745
                                .zBaseサービス種類.Top = 68
                                .btn事業所_利用者別一覧.Left = .btn利用者_事業所別一覧.Left

                                .btn利用者別一覧.Left -= 40
                                .btn利用者別一覧.Width -= 10
                                .btn事業所_利用者別一覧.Left -= 50
                                ' The service-type panel is hidden for the composite-service and
                                ' small-scale multi-function editions.
                                If fc_.Is複合型サービス版_認証済み = True OrElse fc.Is小規模多機能版_認証済み = True Then
                                    .zBaseサービス種類.Visible = False
                                End If

                                .lbl担当者指定.Left = 165
                                .cmb事業者.Left = 234
                                .MySelectYomi1.Left = 353
                                .MyBtn居宅.Left = 585
                                .MyBtn予防.Left = 646
                                .lbl自費単位_優先.Text = "　超過分"

                                .btn利用者_事業所別一覧.SendToBack()
                                .btn事業所_利用者別一覧._My文字列 = "支援事業所／利用者別一覧"
                                .btnサービス計画証明書印刷.Text = "サービス提供証明書印刷"
                                .btn特定事業所集中一覧表印刷.Text = "月間実績一覧表"
                                .btn利用票確定印刷.Text = "提供票（実績報告）印刷"

                                .grpNetFax.Visible = True

                                .btn実績集計表印刷.Visible = PropIni.IsDebug実績集計票印刷ボタン

                            Else
                                If fc.Is小規模多機能版_認証済み Then
                                    .btn特定事業所集中一覧表印刷.Visible = False
                                    .btnサービス計画証明書印刷.Visible = False
                                End If
                                .zBaseサービス種類.SendToBack()
                                If m認証.Is医療訪問看護 = True Then
                                    .MyBtn居宅.Left -= 80
                                    .MyBtn予防.Left -= 80
                                End If

                            End If

                            AddHandler .btn利用票確定印刷.Click, AddressOf クライアントForm_提供票確定_別表など_印刷Click
                            AddHandler .btn提供票FAX送信._MyClick, AddressOf クライアントForm_提供票FAX送信_Click
                            AddHandler .btnFAX送信履歴._MyClick, AddressOf クライアントForm_FAX送信履歴Click
                            AddHandler .btnサービス計画証明書印刷.Click, AddressOf クライアントForm_サービス計画証明書_印刷Click
                            AddHandler .btn特定事業所集中一覧表印刷.Click, AddressOf クライアントForm_特定集中減算一覧表_印刷Click
                            AddHandler .btn実績データCSV出力.Click, AddressOf クライアントForm_実績データCSV出力_Click
                            AddHandler .btn訪問介護実績CSV出力.Click, AddressOf クライアントForm_訪問介護実績CSV出力_Click

                            ' Applied after the service-mode branch, so it overrides the
                            ' debug-flag visibility of 実績集計表印刷 set above.
                            If fc.Is居宅支援モード = True Then
                                .btn実績集計表印刷.Visible = False
                                .btn訪問介護実績CSV出力.Visible = False
                            End If
                            If fc.Is小規模多機能版_認証済み Then .btn訪問介護実績CSV出力.Visible = False

                            '実績集計箇所　追加
                            AddHandler .btn実績集計表印刷.Click, AddressOf クライアントForm_実績集計表_印刷Click
                        End With
                End Select
            End If
            Return mクライアントForm
        End Get
    End Property

    Public Overrides ReadOnly Property Is新規作成時の複写あり() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' The caller's i無視するコントロールリスト is discarded; the three view-switch buttons are always passed to
    ''' the base method as the controls to ignore.
    ''' </summary>
    Public Overrides Sub 初期状態_コントロール全有効化(isEnable As Boolean, Optional i無視するコントロールリスト() As Control = Nothing)
        MyBase.初期状態_コントロール全有効化(isEnable, New Control() {m利用者別一覧, m利用者_事業者別一覧, m事業者_利用者別一覧})
    End Sub

    ''' <summary>
    ''' Only drops the cached reference, so the next read of クライアントForm rebuilds the form.
    ''' </summary>
    Public Overrides Sub クライアントForm_Nothing()
        mクライアントForm = Nothing
    End Sub

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm()
    End Function

    ''' <summary>
    ''' These backing fields are filled only inside the lazy form getter, so every one of these
    ''' properties returns Nothing until the form has been built.
    ''' </summary>
    Private m画面_SelectList As My一覧SelectList
    Public Overrides ReadOnly Property 画面_SelectList() As My一覧SelectList
        Get
            Return m画面_SelectList
        End Get
    End Property


    Private m画面_担当者combo As ComboBox
    Public Overrides ReadOnly Property 画面_担当者combo() As System.Windows.Forms.ComboBox
        Get
            Return m画面_担当者combo
        End Get
    End Property

    Private m画面_基準年月combo As ComboBox
    Public Overrides ReadOnly Property 画面_基準年月combo() As System.Windows.Forms.ComboBox
        Get
            Return m画面_基準年月combo
        End Get
    End Property

    Private m画面_事業所情報combo As ComboBox
    Public Overrides ReadOnly Property 画面_事業所情報combo() As System.Windows.Forms.ComboBox
        Get
            Return m画面_事業所情報combo
        End Get
    End Property

    Private m画面_よみSelect As MySelectYomi
    Public Overrides ReadOnly Property 画面_よみSelect() As MySelectYomi
        Get
            Return m画面_よみSelect
        End Get
    End Property

    Private m画面_無効Check As CheckBox
    Public Overrides ReadOnly Property 画面_無効Check() As System.Windows.Forms.CheckBox
        Get
            Return m画面_無効Check
        End Get
    End Property

    Private m画面_居宅ボタン As MyButton
    Public Overrides ReadOnly Property 画面_居宅ボタン() As MyButton
        Get
            Return m画面_居宅ボタン
        End Get
    End Property

    Private m画面_予防ボタン As MyButton
    Public Overrides ReadOnly Property 画面_予防ボタン() As MyButton
        Get
            Return m画面_予防ボタン
        End Get
    End Property

    Private m画面_lbl表示件数 As Label
    Public Overrides ReadOnly Property 画面_lbl表示件数() As System.Windows.Forms.Label
        Get
            Return m画面_lbl表示件数
        End Get
    End Property

    ''' <summary>
    ''' Returns a button only in サービス提供モード and only for the per-client and office-first layouts. It
    ''' casts the field rather than the lazy property, so it must be read after the form exists.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_Myサービス種類Button() As Myサービス種類ボタン
        Get
            If fc.Isサービス提供モード = True Then
                If 実績一覧画面ID = en.実績一覧画面.利用者別一覧 Then
                    Return CType(mクライアントForm, f実績管理_利用者別_一覧).Myサービス種類ボタン1
                ElseIf 実績一覧画面ID = en.実績一覧画面.事業者_利用者別 Then
                    Return CType(mクライアントForm, f実績管理_事業者_利用者別_一覧).Myサービス種類ボタン1
                End If
            End If
            Return Nothing
        End Get
    End Property

    Private m画面_支援事業者combo As ComboBox
    Public Overrides ReadOnly Property 画面_支援事業者combo() As System.Windows.Forms.ComboBox
        Get
            ' Returns the combo only for the per-client layout in サービス提供モード, even though the
            ' office-first layout also stores a combo in this field.
            If fc.Isサービス提供モード = True AndAlso 実績一覧画面ID = en.実績一覧画面.利用者別一覧 Then
                Return m画面_支援事業者combo
            End If
            Return Nothing
        End Get
    End Property

    Public Sub New()
        ' サービス提供モード never opens page 1 (client then office): PageNo is rewritten to 0 in Run
        ' itself, so the per-client layout is used. A PageNo outside 0 to 2 leaves 実績一覧画面ID
        ' unchanged.
        If fc.Isサービス提供モード = True AndAlso Run.PageNo = 1 Then
            Run.PageNo = 0
        End If

        If Run.PageNo = 0 Then
            実績一覧画面ID = en.実績一覧画面.利用者別一覧
        ElseIf Run.PageNo = 1 Then
            実績一覧画面ID = en.実績一覧画面.利用者_事業者別
        ElseIf Run.PageNo = 2 Then
            実績一覧画面ID = en.実績一覧画面.事業者_利用者別
        End If

        ' This first read builds the form, which is why 実績一覧画面ID has to be chosen above.
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        クライアントForm.Cursor = Cursors.WaitCursor

        ' The care/medical toggle is set up only for the medical visiting-nursing case.
        If m認証.Is医療訪問看護 = True Then
            init介護_医療_絞り込みトグルボタン(クライアントForm)
        End If

        ' All three view-switch buttons share one handler. Any exception from wiring the handlers
        ' or building the initial list is shown with its stack trace, and the constructor still
        ' finishes and resets the cursor.
        Try
            AddHandler m利用者別一覧._MyClick, AddressOf クライアントForm_btn一覧Click
            AddHandler m利用者_事業者別一覧._MyClick, AddressOf クライアントForm_btn一覧Click
            AddHandler m事業者_利用者別一覧._MyClick, AddressOf クライアントForm_btn一覧Click
            AddHandler mLst利用者一覧._MyListClick, AddressOf クライアントForm_lst一覧Click
            AddHandler mLst利用者一覧._MyCheckBoxClick, AddressOf クライアントForm_一覧リストCheckBoxClick

            ' The initial list is built from the cached client data held by mCashManager.
            Make初期データリスト(mCashManager.mRiyosya)
        Catch ex As Exception
            MsgBox("ケア実績 一覧 でエラー - " & ex.Message & vbCr & ex.StackTrace)
            If fc._IsDebug() Then Debugger.Break()
        End Try

        クライアントForm.Cursor = Cursors.Default
    End Sub

    Public Overrides Sub 利用者一覧リスト付き_ダイアログ_Closed()
        ' Only a return value of 0 starts printing; any other value closes the dialog without
        ' output.
        If Run.利用者一覧リスト付き_ダイアログ_戻り値 = 0 Then     '印刷ボタン　OKボタン
            PrintReport()
        End If
    End Sub

    Private Sub PrintReport()
        ' Both certificate types go to the same routine, and the page buffer and preview below are
        ' skipped.
        If "サービス計画証明書" = m印刷タイプ OrElse "サービス提供証明書" = m印刷タイプ Then
            印刷_サービス計画証明書()
        Else
            ' In the non-居宅支援 path this variable is passed to the results-report builder and then
            ' to Print実績報告; in the 居宅支援 and 実績一覧 paths it stays Nothing.
            Dim 実績報告リスト As PairList(Of c請求_利用者情報, Integer()) = Nothing
            m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
            ' The preview is always opened in landscape.
            Dim 印刷方向 As FCLib.en.印刷_方向 = FCLib.en.印刷_方向.横

            Using waitカーソル As New cWaitカーソル(クライアントForm, True)
                Dim dlg印刷中 As New d印刷中
                dlg印刷中.InitContols("印刷中です...", "印刷準備をしています...")
                dlg印刷中.Show()

                Select Case m印刷タイプ
                    ' Confirmed printing and FAX sending build the same pages. In 居宅支援モード the
                    ' appendix is built from plan data; otherwise a results report is built.
                    Case "提供票(確定)や別表など", "提供票FAX送信"
                        If fc.Is居宅支援モード Then
                            Dim 別表印刷 As New c印刷_利用提供票_別表
                            別表印刷.Exec利用提供票_別表印刷(FCLib.en.プランまたは実績.プラン, dlg印刷中, dlg印刷中.lblMsg, dlg印刷中.pbar進行状況, Nothing)
                        Else
                            Try
                                ' This shared flag is raised only around the report build and
                                ' cleared in Finally, so an exception cannot leave it set. On
                                ' error the progress dialog is closed and nothing is printed or
                                ' sent.
                                c請求_基本._p実績一覧画面からの実績報告印刷中 = True
                                Dim 実績報告印刷 As New c印刷_提供票_実績報告
                                実績報告印刷.Exec提供票_実績報告印刷(dlg印刷中, dlg印刷中.lblMsg, dlg印刷中.pbar進行状況, 実績報告リスト)
                            Catch ex As Exception
                                MsgBox("一覧表示画面での「実績報告印刷中」にエラー発生 - " & ex.Message)
                                dlg印刷中.Close()
                                Return
                            Finally
                                c請求_基本._p実績一覧画面からの実績報告印刷中 = False
                            End Try
                        End If

                    Case "実績一覧"
                        Dim 実績一覧印刷 As New c印刷_実績一覧印刷
                        実績一覧印刷.Exec実績一覧印刷(dlg印刷中, dlg印刷中.lblMsg, dlg印刷中.pbar進行状況)
                End Select

                ' The dialog is closed before the cancel check. Returning inside Using still
                ' disposes the wait cursor.
                dlg印刷中.Close()
                If dlg印刷中.Isキャンセル Then
                    Return
                End If
            End Using

            ' Pages are sent through c提供票印刷送信 only in サービス提供モード, for FAX sending, or for confirmed
            ' printing when the old-style ini option is off. For example, confirmed printing with
            ' PrintOption利用提供票別表_旧式印刷 on falls through to the preview.
            If ((m印刷タイプ = "提供票(確定)や別表など" AndAlso Not PropIni_.PrintOption利用提供票別表_旧式印刷) OrElse m印刷タイプ = "提供票FAX送信") AndAlso fc.Isサービス提供モード Then
                Dim isFax送信 As Boolean = (m印刷タイプ = "提供票FAX送信")
                Dim 提供票印刷送信 As New c提供票印刷送信
                提供票印刷送信.Print実績報告(実績報告リスト, isFax送信)
            Else
                ' The preview receives the full page range from 0 to Count - 1 of the pages just
                ' built.
                Dim プレビュー As New c印刷プレビュー(印刷方向, m印刷タイプ)
                プレビュー.Show(0, m印刷処理.PrintDataListOfList.Count - 1)
            End If
        End If
    End Sub

    Private Sub クライアントForm_FAX送信履歴Click(sender As Object, e As EventArgs)

        ' Stops at the FAX licence check, and again below if internet access is not available,
        ' before the history dialog opens.
        If Not m認証.ValidateFaxLicense() Then Return

        Dim btn = CType(sender, MyPictureボタン)
        btn._MyIs選択状態 = True

        ' ネット接続チェック
        If Not FcFaxProvider.FaximoProvider.TestInternetAccesible(True) Then
            Return
        End If

        ' Opens the history filtered to the results-report FAX type; Using disposes it after the
        ' modal dialog closes.
        Using fax送信履歴 = dlgFAX送信履歴.Create(Of dlgFAX送信履歴.FAX種別実績報告)()

            fax送信履歴.ShowDialog()
        End Using

    End Sub

    Private Sub クライアントForm_提供票確定_別表など_印刷Click(sender As Object, e As EventArgs)

        ' Only resets the page buffer and records the type. Printing starts later, from
        ' 利用者一覧リスト付き_ダイアログ_Closed, when the dialog returns 0.
        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
        m印刷タイプ = "提供票(確定)や別表など"
        Run.Show利用者一覧リスト付き_ダイアログ(New c印刷ダイアログ_一括_提供票や別表など, True, False, False)
    End Sub

    Private Sub クライアントForm_提供票FAX送信_Click(sender As Object, e As EventArgs)

        If Not m認証.ValidateFaxLicense() Then Return

        Dim btn = CType(sender, MyPictureボタン)
        btn._MyIs選択状態 = True

        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
        m印刷タイプ = "提供票FAX送信"

        ' A throwaway ComboBox is filled only to read the default year-month from the 内部キー of its
        ' selected item, so MakeCombo基準年月 must leave an item selected.
        Dim cmb基準年月 As New ComboBox
        c統計情報.MakeCombo基準年月(cmb基準年月, 0, Nothing)

        Dim 基準年月xx As Date = DateJp.CDate(DirectCast(cmb基準年月.SelectedItem, cComboData).内部キー)

        Using dlg As New dlg利用提供票_送信票(基準年月xx)

            dlg.ShowDialog(クライアントForm)
        End Using

        ' Unlike the other handlers, this reads the shared return value right after its own modal
        ' dialog closes instead of waiting for the Closed callback.
        If Run.利用者一覧リスト付き_ダイアログ_戻り値 = 0 Then     '印刷ボタン　OKボタン
            PrintReport()
        End If
    End Sub

    ''' <summary>
    ''' Both modes open the same dialog class; only m印刷タイプ differs, and PrintReport sends both
    ''' values to 印刷_サービス計画証明書.
    ''' </summary>
    Private Sub クライアントForm_サービス計画証明書_印刷Click(sender As Object, e As EventArgs)
        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))

        If fc.Isサービス提供モード = True Then
            m印刷タイプ = "サービス提供証明書"
            Run.Show利用者一覧リスト付き_ダイアログ(New c印刷ダイアログ_サービス計画証明書, True, False, False)
        Else
            m印刷タイプ = "サービス計画証明書"
            Run.Show利用者一覧リスト付き_ダイアログ(New c印刷ダイアログ_サービス計画証明書, True, False, False)
        End If
    End Sub

End Class
