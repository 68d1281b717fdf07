' Drives the editing screen for home-visit nursing instructions. It wires the form's controls to
' one cデータ_提供サービス計画書_訪問看護指示書 record and switches that form between three layouts: normal, special
' and psychiatric. Several group boxes are shared between the layouts, so they are moved from
' panel to panel. Records flow from the table through InvokeMakeList and InvokeLoadData into
' InvokeData2Screen, and back out through IsDataOK and InvokeScreen2Data when saved. Drug rows are
' edited only in memory, in mData._pCls薬剤リスト and its delete list, and each change rebuilds the
' list box through クライアントForm_薬剤_Added. SizeChanged handlers restack the group boxes whenever a
' text box grows.
Imports FCLib

Public Class c提供サービス計画書_訪問看護指示書
    Inherits c提供サービス計画_訪問看護Renew_画面_基本Class

    ''' <summary>
    ''' Print helper built by Create印刷処理クラスインスタンス and returned by the 印刷処理クラス property; it stays
    ''' Nothing until that method has run at least once.
    ''' </summary>
    Private m印刷処理クラス As Abstract提供サービス計画書_印刷_訪問看護_指示書以降
#Region " 帳票出力処理 "
    ''' <summary>
    ''' 訪問看護指示書データリスト
    ''' </summary>
    ''' <remarks></remarks>
    Private MyList As New List(Of cデータ_提供サービス計画書_訪問看護指示書)
    ''' <summary>
    ''' 帳票印刷処理用の印刷クラスをCreate
    ''' </summary>
    ''' <remarks>印刷処理クラス派生クラスにてOverrideして処理</remarks>
    Protected Overrides Sub Create印刷処理クラスインスタンス()

        ' MyList is emptied first so that repeated print requests do not pile up copies of the
        ' same records from mViewList.
        MyList.Clear()
        For Each a As cデータ_提供サービス計画書_訪問看護指示書 In mViewList
            MyList.Add(a)
        Next

        ' The print object receives the form, the selected user key, the basic-information list,
        ' the current selection index, the current record with its instruction number, the fixed
        ' title text and mShizisyoList; it is rebuilt on every call, so it always reflects the
        ' record shown at that moment.
        m印刷処理クラス = New c提供サービス計画書_印刷_訪問看護_指示書以降_指示書 _
            (クライアントForm, mFirstCare_共通情報.Selected利用者Key, mKihonList _
             , mSelIndex, mData, mData.指示書番号, "訪問看護指示書", mShizisyoList)
    End Sub

    Protected Overrides ReadOnly Property 印刷処理クラス As I印刷_計画書系_基本
        Get
            ' Returns whatever the last Create印刷処理クラスインスタンス call built, or Nothing if none has run
            ' yet.
            Return m印刷処理クラス
        End Get
    End Property
#End Region '印刷処理

    ''' <summary>
    ''' Table name shared by the list query, the context menu, the data object constructor and the
    ''' Shared s_Set最新指示書期間 routine.
    ''' </summary>
    Public Const DB_TBL_NAME As String = "T_サービス計画_提供_訪問看護指示書"
    ''' <summary>
    ''' この画面をロードするクラスを参照
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents クライアントForm As f提供サービス計画書_訪問看護指示書
    ''' <summary>
    ''' クラスのデータへの参照
    ''' </summary>
    ''' <remarks></remarks>
    Private mData As cデータ_提供サービス計画書_訪問看護指示書
#Region "薬剤情報処理"


    ''' <summary>
    ''' 初期登録の薬剤情報へのキー
    ''' </summary>
    ''' <remarks></remarks>
    Private mNew薬剤cnt As Integer

    ''' <summary>
    ''' 薬剤名称リスト(重複検索回避のための検索)
    ''' </summary>
    ''' <remarks></remarks>
    Private mStr薬剤リスト As List(Of String)

#End Region

    ''' <summary>
    ''' Left empty on purpose: this screen has no extra work when the print dialog loads.
    ''' </summary>
    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Drops the form reference; any property or handler below that dereferences クライアントForm
    ''' afterwards would raise a NullReferenceException.
    ''' </summary>
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

#Region " プロパティ "
    ''' <summary>
    ''' Abstract画面_基本_計画書関連のプロパティの実装。
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides ReadOnly Property 画面_提供_Form As Form
        Get
            ' Exposes the owned form to the base class, which works against the abstract
            ' properties rather than the concrete form type.
            Return クライアントForm
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_提供_利用者パネル As My利用者パネル
        Get
            ' User panel that the base class uses for user selection on this form.
            Return クライアントForm.My利用者パネル1
        End Get
    End Property

    ''' <summary>
    ''' Abstract画面_基本_計画書関連のプロパティの実装。
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides ReadOnly Property 画面_提供_DataSelectList As ComboBox
        Get
            ' The record picker is cmb指示書リスト; its items are cComboData, whose 内部キー is read back in
            ' クライアントForm_DataListSelected.
            Return クライアントForm.cmb指示書リスト
        End Get
    End Property
    ''' <summary>
    ''' Abstract画面_基本_計画書関連のプロパティの実装。
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides ReadOnly Property 画面_提供_Pagebuttons As My提供サービス計画書ページ切り替え_訪問看護
        Get
            ' Page-switch control; the constructor also puts it in m無視するコントロール so that bulk
            ' enabling in Click_新規ボタン leaves it alone.
            Return クライアントForm.My提供サービス計画書ページ切り替え_訪問看護1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_cmb対象年月 As ComboBox
        Get
            ' Year-month filter combo; several handlers disable it once the user starts entering
            ' data, so that no other month with data can be picked mid-edit.
            Return クライアントForm.cmb対象年月
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_指示期間ラベル As Label
        Get
            ' This form has no instruction-period label, so the base class receives Nothing here.
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_指示書種類ラベル As Label
        Get
            ' No instruction-kind label exists on this form either; lbl区分 plays that role through
            ' 画面_区分ラベル.
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_区分ラベル As Label
        Get
            ' Label that shows the fixed kind text such as 特別指示書 once a record's kind is known.
            Return クライアントForm.lbl区分
        End Get
    End Property

    Public Overrides ReadOnly Property 作成者1コンボボックス As ComboBox
        Get
            ' No author combo on this screen, so callers get Nothing for both author properties.
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 作成者2コンボボックス As ComboBox
        Get
            ' Same as 作成者1コンボボックス: this screen supplies no second author combo.
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Next PK_薬剤 value to hand out for drug rows created on this screen; it is reset to 0 whenever
    ''' the list is cleared, and raised above the highest existing PK before each new row is added.
    ''' </summary>
    Private Property _New薬剤cnt() As Integer
        Get
            Return mNew薬剤cnt
        End Get
        Set(ByVal value As Integer)
            mNew薬剤cnt = value
        End Set
    End Property
#End Region

#Region " コンストラクタ "
    ''' <summary>
    ''' Builds the form, the data record and all event wiring; the order matters because the data
    ''' object needs the control list and the handlers need both the form and mData.
    ''' </summary>
    Public Sub New()

        ' Restores the row index last stored in the module by クライアントForm_DataListSelected, so a
        ' reopened screen returns to the same instruction.
        mSelIndex = mBrivariaModule.m提供計画書_指示書SelectedIndex

        クライアントForm = New f提供サービス計画書_訪問看護指示書
        ' The page buttons are the only control that must keep its own enabled state when
        ' 初期状態_コントロール全有効化 is called with this array.
        ReDim m無視するコントロール(0)
        m無視するコントロール(0) = Me.画面_提供_Pagebuttons
        ' Registers the new form with Run and marks it loaded before any other setup runs.
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        '-------------------------------
        Dim a As List(Of cItemData) = CreateControlList()

        クライアントForm.cmb対象年月.Tag = ""
        ' The Tag is cleared just before the base initialises the month combo.
        bcInitCombo(クライアントForm.cmb対象年月)

        ' The context menu and the data object below are both built from the same control list, so
        ' that screen controls and table columns line up.
        mBrivariaModule.SetContextMenu(DB_TBL_NAME, a, "")

        ' The record object is created from the control list and table name; mData must exist
        ' before AddHandler_Sub and the debug log lines below read its fields.
        mData = New cデータ_提供サービス計画書_訪問看護指示書(a, DB_TBL_NAME)

        With クライアントForm
            ' The page-switch control receives its tab number from Run.MinorNo.
            .My提供サービス計画書ページ切り替え_訪問看護1.タブシート_番号 = Run.MinorNo

            ' Section title for the main-illness block; the psychiatric layout reuses the same
            ' control without changing this text.
            .My医療主たる傷病_指示書.grp主たる傷病名.Text = "２．主たる傷病名"

            ' The drug group starts out inside the normal layout's current-condition box;
            ' クライアントForm_精神指示書Click later moves it to the psychiatric box when needed.
            .grp通常_現在の状況.Controls.Add(.grp4薬剤情報)
            .grp4薬剤情報.Parent = .grp通常_現在の状況
            .List登録済_薬剤情報.Items.Clear()
            ' The list-clear log line is written only in debug builds, while the clear itself
            ' always runs.
            If fc._IsDebug Then
                PropLog.Debugログ出力("訪問看護指示書＞画面クラス薬剤リストクリア(new)：" & mData.FK_利用者 & "(" & mData.利用者_氏名 & ") PK_指示書：" & mData.PK_指示書基準)
            End If
            .List登録済_薬剤情報.Refresh()


            ' Both oxygen inputs accept at most 5 characters.
            .MyNum酸素療法_値.TextBox1.MaxLength = 5
            .MyNum酸素療法_値_範囲終了.TextBox1.MaxLength = 5
            .RadioButton32.TabStop = True
        End With

        ' Handlers are attached only after the form and mData exist, because several handlers read
        ' both.
        AddHandler_Sub()

        ' s_Disable区分s sets lbl区分 visible, so the constructor hides it again on the next line
        ' until a record of known kind is loaded.
        s_Disable区分s()

        クライアントForm.lbl区分.Visible = False

        ' No drug rows exist yet, so numbering starts from zero.
        _New薬剤cnt = 0

    End Sub
#End Region
    ''' <summary>
    ''' Hands the record to the base class through its base type cデータ_基本.
    ''' </summary>
    Public Overrides ReadOnly Property PropData As cデータ_基本
        Get
            Return mData
        End Get
    End Property

    Public Overrides Sub AddHandler_Sub()
        ' The base handlers are attached first, then the ones specific to this form.
        MyBase.AddHandler_Sub()
        'クライアント

        AddHandler クライアントForm.btn通常指示書._MyClick, AddressOf クライアントForm_通常指示書Click
        ' Each kind button switches the form to its own layout and also sets mData._m指示書区分.
        AddHandler クライアントForm.btn特別指示書._MyClick, AddressOf クライアントForm_特別指示書Click
        AddHandler クライアントForm.btn精神指示書._MyClick, AddressOf クライアントForm_精神指示書Click

        ' Left-column text boxes of the normal layout; a size change restacks every group below
        ' them. The handler forwards to the psychiatric version when that kind is active, because
        ' the drug text boxes are shared.
        AddHandler クライアントForm.Ttxt3病状治療状態.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
        AddHandler クライアントForm.Ttxt4_1用量.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
        AddHandler クライアントForm.Ttxt4_2用法.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
        AddHandler クライアントForm.Ttxt4_3期間.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
        AddHandler クライアントForm.Ttxt4_4備考.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
        ' Right-column text boxes of the normal layout restack sections 8 to 16, ending with the
        ' doctor group.
        AddHandler クライアントForm.Ttxt8留意事項_療養生活指導上.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
        AddHandler クライアントForm.Ttxt8留意事項_リハビリテーション.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
        AddHandler クライアントForm.Ttxt8留意事項_褥瘡の処置.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
        AddHandler クライアントForm.Ttxt8留意事項_医療機器等の操作援助など.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
        AddHandler クライアントForm.Ttxt8留意事項_その他.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
        AddHandler クライアントForm.Ttxt9在宅患者点滴注射に関する指示.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
        AddHandler クライアントForm.Ttxt10緊急時の連絡法.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
        AddHandler クライアントForm.Ttxt11不在時の対処法.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
        AddHandler クライアントForm.Ttxt12特記すべき留意事項_指示書.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
        AddHandler クライアントForm.Ttxt13他のステーション名.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
        AddHandler クライアントForm.Ttxt訪問介護事業所名.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right

        ' Special-instruction text boxes use their own, shorter restacking routines.
        AddHandler クライアントForm.Ttxt特別2_病状主訴.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left_特別
        AddHandler クライアントForm.Ttxt特別3_留意事項及び指示事項.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left_特別
        AddHandler クライアントForm.Ttxt特別4_点滴注射指示内容.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right_特別
        AddHandler クライアントForm.Ttxt特別5_緊急時の連絡先等.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right_特別

        ' Psychiatric text boxes; the left routine also repositions the shared drug group, and the
        ' right routine places the doctor group at the bottom.
        AddHandler クライアントForm.Ttxt精神3_病状治療状態.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left_精神
        AddHandler クライアントForm.Ttxt精神_複数名訪問理由_その他内容.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left_精神
        AddHandler クライアントForm.Ttxt精神5_病識.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left_精神
        AddHandler クライアントForm.Ttxt精神7_治療の目標.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right_精神
        AddHandler クライアントForm.Ttxt精神8_1_生活習慣リズム.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right_精神
        AddHandler クライアントForm.Ttxt精神8_2_生活技術等.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right_精神
        AddHandler クライアントForm.Ttxt精神8_3_対人関係.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right_精神
        AddHandler クライアントForm.Ttxt精神8_4_社会資源活用.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right_精神
        AddHandler クライアントForm.TTxt精神8_5_薬物療法継続への援助.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right_精神
        AddHandler クライアントForm.TTxt精神8_6_身体合併症の発症悪化の防止.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right_精神
        AddHandler クライアントForm.Ttxt精神8_7_その他.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right_精神
        AddHandler クライアントForm.Ttxt精神9_緊急時の連絡先.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right_精神
        AddHandler クライアントForm.Ttxt精神10_不在時の対応法.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right_精神
        AddHandler クライアントForm.Ttxt精神_主治医との情報交換の手段.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right_精神
        AddHandler クライアントForm.Ttxt精神11_特記すべき留意事項.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right_精神

        ' Any change in the period control or the main-illness control goes through Event_値変更,
        ' which marks the screen changed and locks the month combo.
        AddHandler クライアントForm.My訪問看護指示期間._MyValueChanded, AddressOf クライアントForm_My指示書期間Changed

        AddHandler クライアントForm.My医療主たる傷病_指示書._MyValueChanged, AddressOf クライアントForm_My主たる傷病Changed

        ' Drug buttons and the list selection work only on the in-memory list in mData; nothing is
        ' written to the database until the record is saved.
        AddHandler クライアントForm.btn登録_薬剤情報.Click, AddressOf クライアントForm_薬剤_登録Click
        AddHandler クライアントForm.btn編集_薬剤情報.Click, AddressOf クライアントForm_薬剤_編集Click
        AddHandler クライアントForm.btn削除_薬剤情報.Click, AddressOf クライアントForm_薬剤_削除Click
        AddHandler クライアントForm.List登録済_薬剤情報.SelectedIndexChanged, AddressOf クライアントForm_薬剤_SelectChanged

        ' Copies the attending doctor from the linked basic-information record into the issuer
        ' fields.
        AddHandler クライアントForm.btn主治医情報取得.Click, AddressOf クライアントForm_主治医情報取得Click

        ' The oxygen boxes are wired twice: this pair marks the record changed, and the pair below
        ' keeps chk酸素療法 in step with their contents.
        AddHandler クライアントForm.MyNum酸素療法_値.TextBox1.TextChanged, AddressOf Event_値変更
        AddHandler クライアントForm.MyNum酸素療法_値_範囲終了.TextBox1.TextChanged, AddressOf Event_値変更

        ' Every control in this block feeds s_changed医療機器, which derives a checkbox or radio state
        ' from the filled-in detail fields.
        AddHandler クライアントForm.MyNum酸素療法_値.TextBox1.TextChanged, AddressOf s_changed医療機器
        AddHandler クライアントForm.MyNum酸素療法_値_範囲終了.TextBox1.TextChanged, AddressOf s_changed医療機器
        AddHandler クライアントForm.rdo胃瘻_経管栄養.CheckedChanged, AddressOf s_changed医療機器
        AddHandler クライアントForm.txt経管栄養_サイズ.TextChanged, AddressOf s_changed医療機器
        AddHandler クライアントForm.MyNum経管栄養_値.TextBox1.TextChanged, AddressOf s_changed医療機器
        AddHandler クライアントForm.txt留置カテーテル_サイズ.TextChanged, AddressOf s_changed医療機器
        AddHandler クライアントForm.MyNum留置カテーテル_交換頻度.TextBox1.TextChanged, AddressOf s_changed医療機器
        AddHandler クライアントForm.rdo陰圧式_人工呼吸器.CheckedChanged, AddressOf s_changed医療機器
        AddHandler クライアントForm.txt人工呼吸器_設定.TextChanged, AddressOf s_changed医療機器
        AddHandler クライアントForm.txt器官カニューレ_サイズ.TextChanged, AddressOf s_changed医療機器
        AddHandler クライアントForm.txtドレーン_部位.TextChanged, AddressOf s_changed医療機器
        AddHandler クライアントForm.txtその他_医療機器.TextChanged, AddressOf s_changed医療機器
        ' The station and care-office names are routed here too, so that typing a name selects the
        ' matching 有り radio button.
        AddHandler クライアントForm.Ttxt13他のステーション名.TextChanged, AddressOf s_changed医療機器
        AddHandler クライアントForm.Ttxt訪問介護事業所名.TextChanged, AddressOf s_changed医療機器

    End Sub


    ''' <summary>
    ''' Derives the device checkboxes from the detail fields. It finds the section by substring
    ''' search in the sender's name, and the first matching branch wins.
    ''' </summary>
    Private Sub s_changed医療機器(sender As Object, e As System.EventArgs)
        ' Changes raised while the program is still starting are ignored, so that loading a record
        ' does not rewrite its checkboxes.
        If Me._IsMyプログラム開始中 Then Exit Sub
        ' Placeholder instances keep obj and objrdo non-null; an unnamed placeholder yields an
        ' empty Name, and InStr on it returns 0, so no branch matches by accident.
        Dim obj As New TextBox
        Dim objName As String = ""
        Dim objrdo As New RadioButton
        With クライアントForm
            If TypeOf sender Is TextBox Then
                obj = DirectCast(sender, TextBox)
                objName = obj.Name

                ' MyNum controls raise events from their inner TextBox1, so the parent's name is
                ' used instead; for example, MyNum酸素療法_値 makes objName contain 酸素療法.
                If objName = "TextBox1" Then
                    objName = obj.Parent.Name
                End If

            ElseIf TypeOf sender Is RadioButton Then
                objrdo = DirectCast(sender, RadioButton)
            End If

            ' InStr returns a 1-based position or 0, so "> 0" means the name contains the word.
            ' The order of the branches decides ties; for example, txtその他_医療機器 reaches the その他
            ' branch only because it matches none before it.
            If InStr(objName, "酸素療法") > 0 Then
                ' The integer 0 or 1 converts to False or True; the box is ticked when either
                ' oxygen value is non-empty and cleared only when both are blank.
                .chk酸素療法.Checked = If(.MyNum酸素療法_値.TextBox1.Text = "" AndAlso .MyNum酸素療法_値_範囲終了.TextBox1.Text = "", 0, 1)
            ElseIf InStr(objName, "カテーテル") > 0 OrElse InStr(objName, "ドレーン") > 0 Then
                ' Catheter and drain share one checkbox, so it is ticked if the size, the drain
                ' site or the change frequency holds any text.
                .chk留置カテーテル.Checked = If(.txt留置カテーテル_サイズ.Text <> "" OrElse .txtドレーン_部位.Text <> "" OrElse .MyNum留置カテーテル_交換頻度.TextBox1.Text <> "", 1, 0)

            ElseIf InStr(objName, "経管栄養") > 0 OrElse InStr(objrdo.Name, "経管栄養") > 0 Then
                ' A radio sender leaves objName empty, so the radio's own name is tested here;
                ' ticking either feeding route or filling size or amount ticks the box.
                .chk経管栄養.Checked = If(.rdo経鼻_経管栄養.Checked OrElse .rdo胃瘻_経管栄養.Checked OrElse .txt経管栄養_サイズ.Text <> "" OrElse .MyNum経管栄養_値.TextBox1.Text <> "", 1, 0)
            ElseIf InStr(objName, "人工呼吸器") > 0 OrElse InStr(objrdo.Name, "人工呼吸器") > 0 Then
                ' Ventilator: either pressure radio or any setting text ticks chk人工呼吸器.
                .chk人工呼吸器.Checked = If(.rdo陽圧式_人工呼吸器.Checked OrElse .rdo陰圧式_人工呼吸器.Checked OrElse .txt人工呼吸器_設定.Text <> "", 1, 0)
            ElseIf InStr(objName, "器官カニューレ") > 0 Then
                .chk器官カニューレ.Checked = If(.txt器官カニューレ_サイズ.Text <> "", 1, 0)
            ElseIf InStr(objName, "その他") > 0 Then
                .chkその他_医療機器.Checked = If(.txtその他_医療機器.Text <> "", 1, 0)
            ElseIf InStr(objName, "他のステーション") > 0 Then
                ' Non-empty station name selects 有り; an empty name only clears 有り and does not
                ' select the other radio.
                .rdo有り_他のステーション.Checked = If(.Ttxt13他のステーション名._MyText <> "", 1, 0)
            ElseIf InStr(objName, "介護事業所") > 0 Then
                .rdo有り_介護事業所.Checked = If(.Ttxt訪問介護事業所名._MyText <> "", 1, 0)
            End If
        End With

    End Sub

    Private Sub クライアントForm_主治医情報取得Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Int32.MinValue marks a record not yet linked to basic information; in that case the link
        ' chosen in the new-record dialog is adopted before searching.
        If mData.FK_計画基準 = System.Int32.MinValue AndAlso Me.pBase基本情報 IsNot Nothing Then
            mData.FK_計画基準 = Me.pBase基本情報.PK_計画基準
        End If
        ' The first basic-information record whose PK matches the link supplies every doctor
        ' field; if none matches, the screen is left unchanged.
        For Each bData As cデータ_提供サービス計画書_基本情報_訪問看護 In mKihonList
            If bData.PK_計画基準 = mData.FK_計画基準 Then
                With クライアントForm
                    .hist指示医師_病院名._Myデータ取得または設定 = bData.主治医_病院名1
                    .txt指示医師_病院名２.Text = bData.主治医_病院名2
                    .hist指示医師名._Myデータ取得または設定 = bData.主治医_医師名
                    .tel指示医師._My電話番号 = bData.主治医_TEL
                    .fax指示医師._My電話番号 = bData.主治医_FAX
                    .zip主治医._My郵便番号 = bData.主治医住所_郵便番号
                    .hist都道府県_主治医._Myデータ取得または設定 = bData.主治医住所_都道府県
                    .hist市区町村_主治医._Myデータ取得または設定 = bData.主治医住所_市区町村
                    .txt指示医師_住所その他.Text = bData.主治医住所_その他
                End With
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' 画面クラスでのロード処理。
    ''' </summary>
    ''' <remarks>ここで、リストへの内容追加や初期処理を行う</remarks>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        ' Both drug lists are created before the base start-up runs, because later code such as
        ' InvokeClearData calls Clear on them without a null check.
        If mData._pCls薬剤リスト Is Nothing Then
            mData._pCls薬剤リスト = New List(Of cデータ_提供サービス計画書_訪問看護指示書_薬剤)
            mData._pClsDELETE_薬剤リスト = New List(Of cデータ_提供サービス計画書_訪問看護指示書_薬剤)

        End If

        ' Base start-up runs next, and only after it has run are the period buttons reset for the
        ' newly selected user.
        MyBase.クライアントForm_Myプログラム開始()
        クライアントForm.My訪問看護指示期間.m_Set期間ボタン状態_利用者選択変更後()

    End Sub


    ''' <summary>
    ''' Loads this user's instructions into mViewList; findStr, when given, is a year-month number
    ''' used to keep only records active in that month.
    ''' </summary>
    Public Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "" _
                    , Optional ByVal key1 As String = "" _
                    , Optional ByVal key2 As String = "" _
                    , Optional ByVal key3 As String = "" _
                    , Optional ByVal key4 As String = "" _
                    , Optional ByVal orderStr As String = "")
        '「利用者選択」を条件に追加


        Dim findWhere As String = String.Format("[FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key)

        ' The filter keeps a record when either its instruction period or its drip period overlaps
        ' the month: start on or before month end, and end on or after month start. For example, a
        ' period from the 15th of March to the 10th of April is kept for April.
        If findStr IsNot Nothing AndAlso findStr <> "" Then
            findWhere += String.Format("and (([指示書期間_開始] <= '{0}' and  [指示書期間_終了] >= '{1}') or ([点滴期間_開始] <= '{2}' and [点滴期間_終了] >= '{3}'))", _
              fc.d日付関係.西暦YM_Int2Date月末(fc.ToInt(findStr, False)), fc.d日付関係.西暦YM_Int2Date月初(fc.ToInt(findStr, False)), _
              fc.d日付関係.西暦YM_Int2Date月末(fc.ToInt(findStr, False)), fc.d日付関係.西暦YM_Int2Date月初(fc.ToInt(findStr, False)))
        End If

        PropLog.Debugログ出力(" 画面クラス＞InvokeMakeList ： MakeList")
        ' Newest records come first, ordered by plan number and then instruction number, both
        ' descending.
        mViewList = cデータ_基本.MakeList(Of cデータ_提供サービス計画書_訪問看護指示書)(DB_TBL_NAME, findWhere, "[計画書番号] desc, [指示書番号] desc", "", Nothing)

        ' Pushes the fresh mViewList into the record picker.
        List2MySelectList()

    End Sub
    Public Overrides Sub Event_値変更(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' After the base change handling, the month combo is locked so the user cannot move to
        ' another month in the middle of an edit.
        MyBase.Event_値変更(sender, e)
        '新規データの入力以降、データが存在する年月を選択できないようにする。
        画面_cmb対象年月.Enabled = False
    End Sub

    ''' <summary>
    ''' Returns the PK_指示書基準 of every listed instruction whose instruction period or drip period
    ''' contains the given year-month; the lists are loaded first if no list exists yet.
    ''' </summary>
    Public Function f_GetDataBelong対象年月(ByVal iStr対象年月 As String) As Integer()
        If mViewList Is Nothing Then
            If mKihonList Is Nothing Then
                m_LoadKihonList()
            End If
            ' Called with no arguments, so no month filter is applied and every record of the
            ' selected user is listed.
            InvokeMakeList() '引数は初期値の為、特に条件なし。
        End If

        Dim mList As New List(Of Integer)

        For Each b As cデータ_基本 In mViewList
            If TypeOf (b) Is cデータ_提供サービス計画書_訪問看護指示書 Then
                Dim Sho As cデータ_提供サービス計画書_訪問看護指示書 = DirectCast(b, cデータ_提供サービス計画書_訪問看護指示書)

                ' The year-month values are compared as strings, which orders them correctly only
                ' when both sides have the same number of digits. The two empty Then branches fall
                ' through to the Add; only the Else skips a record.
                If CStr(fc.d日付関係.西暦YM_Int(Sho.指示書期間_開始)) <= iStr対象年月 AndAlso _
                    iStr対象年月 <= CStr(fc.d日付関係.西暦YM_Int(Sho.指示書期間_終了)) Then
                ElseIf CStr(fc.d日付関係.西暦YM_Int(Sho.点滴期間_開始)) <= iStr対象年月 AndAlso _
                    iStr対象年月 <= CStr(fc.d日付関係.西暦YM_Int(Sho.点滴期間_終了)) Then
                Else
                    Continue For
                End If

                ' Records of any other type in mViewList are skipped silently by the TypeOf test
                ' above.
                mList.Add(Sho.PK_指示書基準)
            End If

        Next
        Return mList.ToArray
    End Function

    ''' <summary>
    ''' コンボのロード前にコントロールへの代入処理を行う
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub InvokeDataSelectListChanged_Load前()
        ' The base prepares the controls before the combo loads; for a copy the drug list is kept,
        ' so the copied rows stay visible.
        MyBase.InvokeDataSelectListChanged_Load前()

        If Me.Is複写 = True Then Return

        s_ClearListBox()
    End Sub

    ''' <summary>
    ''' Clears the drug list box, the name box and the four preview labels, and resets drug
    ''' numbering; mData's lists are left as they are.
    ''' </summary>
    Private Sub s_ClearListBox()
        With クライアントForm
            If .List登録済_薬剤情報 IsNot Nothing Then
                .List登録済_薬剤情報.Items.Clear()
                If fc._IsDebug Then
                    PropLog.Debugログ出力("訪問看護指示書＞画面クラス薬剤リストクリア(DataListSelected)：" & mData.FK_利用者 & "(" & mData.利用者_氏名 & ") PK_指示書：" & mData.PK_指示書基準)
                End If
                .txt4_0薬剤名.Text = ""
                .lbl4_1容量.Text = ""
                .lbl4_2用法.Text = ""
                .lbl4_3期間.Text = ""
                .lbl4_4備考.Text = ""
                .List登録済_薬剤情報.Refresh()
            End If
        End With
        _New薬剤cnt = 0
    End Sub

    Public Overrides Sub クライアントForm_DataListSelected(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' mIs新規作成中 is True only while Click_新規ボタン resets the picker, so the screen-side drug list
        ' is wiped just for that case.
        If Me.mIs新規作成中 = True Then Me.s_ClearListBox()

        MyBase.クライアントForm_DataListSelected(sender, e)

        ' The index is written back to the module, which the constructor reads the next time this
        ' screen opens.
        mBrivariaModule.m提供計画書_指示書SelectedIndex = mSelIndex
        If 画面_DataSelectList.SelectedItem IsNot Nothing Then
            ' The selected record's key is stored twice: once as the current instruction key and
            ' once as the key the delete path reads.
            mTelriviaModule.m提供計画書_指示書SelectedKey = DirectCast(画面_DataSelectList.SelectedItem, FCLib.cComboData).内部キー

            '削除処理で使用
            mTelriviaModule.m提供計画書_削除用SelectedKey = mTelriviaModule.m提供計画書_指示書SelectedKey


        End If

    End Sub
    ''' <summary>
    ''' Clears the form, then both in-memory drug lists, drug numbering and the changed flag, and
    ''' only then calls the base. The screen is therefore already cleared even when the base returns
    ''' False.
    ''' </summary>
    Public Overrides Function InvokeClearData() As Boolean
        With Me.クライアントForm
            .My訪問看護指示期間.ClearData()
            .My医療主たる傷病_指示書.ClearData()
            .hist精神_施設名._Myデータ取得または設定 = ""
            .MyNum酸素療法_値.TextBox1.Text = ""
            .List登録済_薬剤情報.Items.Clear()
            If fc._IsDebug Then
                PropLog.Debugログ出力("訪問看護指示書＞画面クラス薬剤リストクリア(InvokeClearData)：" & mData.FK_利用者 & "(" & mData.利用者_氏名 & ") PK_指示書：" & mData.PK_指示書基準)
            End If
            s_Reset薬剤プレビューエリア()
            .List登録済_薬剤情報.Refresh()

        End With
        ' The delete list is emptied too, so rows removed from a discarded record are never
        ' deleted later.
        mData._pCls薬剤リスト.Clear()
        mData._pClsDELETE_薬剤リスト.Clear()
        PropLog.Debugログ出力("データクラス薬剤リストクリア(InvokeClearData)：" & mData.FK_利用者 & "(" & mData.利用者_氏名 & ") PK_指示書：" & mData.PK_指示書基準)
        _New薬剤cnt = 0
        ' Clearing is not an edit, so the changed flag is reset to False.
        Me.IsUpdate = False
        クライアントForm.RadioButton32.TabStop = True

        If MyBase.InvokeClearData = False Then Return False

        Return True
    End Function

    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        ' The controls' own data is saved only after the base save succeeds; a failed base save
        ' returns False and skips it.
        If MyBase.InvokeSaveData(isNew) = False Then Return False
        With Me.クライアントForm
            .My医療主たる傷病_指示書.SaveData()
            .hist精神_施設名._Myデータ保存("")
        End With

        Return True
    End Function

    Public Overrides Sub InvokeLoadData(Optional ByVal findStr As String = "")
        FCLib.PropLog.Debugログ出力(" 画面クラス＞InvokeLoadData")

        Dim pCash As FCLib.cComboData = DirectCast(クライアントForm.cmb指示書リスト.SelectedItem, FCLib.cComboData)

        ' The base loads the record first; the branch below then picks the layout from the stored
        ' kind.
        MyBase.InvokeLoadData(findStr)

        With クライアントForm
            ' Normal instructions pick the layout through the button handler, then fix the
            ' insurance radios from 保険区分. Any value other than 医療 is treated as care insurance,
            ' and 定期巡回 is shown only for care insurance.
            If My訪問看護指示期間.en訪問看護指示書区分.通常指示書 = mData._m指示書区分 Then

                クライアントForm_通常指示書Click(.btn通常指示書, Nothing)

                If "医療" = mData.保険区分 Then
                    .rdo介護_訪問看護指示書.Checked = False
                    .rdo医療_訪問看護指示書.Checked = True
                    s_Disable区分s()
                    .lbl区分.Text = "指示書（医療保険）"
                    .lbl区分.Refresh()
                    .chk定期巡回.Visible = False
                Else
                    .rdo介護_訪問看護指示書.Checked = True
                    .rdo医療_訪問看護指示書.Checked = False
                    s_Disable区分s()
                    .lbl区分.Text = "指示書（介護保険）"
                    .lbl区分.Refresh()
                    .chk定期巡回.Visible = True
                End If

                .pnl訪問看護指示書.Focus()
            ElseIf My訪問看護指示期間.en訪問看護指示書区分.特別指示書 = mData._m指示書区分 Then
                クライアントForm_特別指示書Click(.btn特別指示書, Nothing)
                .rdo介護_訪問看護指示書.Checked = False
                .rdo医療_訪問看護指示書.Checked = True
                s_Disable区分s()
                .lbl区分.Text = "特別指示書"
                .lbl区分.Refresh()
                .pnl特別訪問看護指示書.Focus()
                .chk定期巡回.Visible = False
            ElseIf My訪問看護指示期間.en訪問看護指示書区分.精神指示書 = mData._m指示書区分 Then
                クライアントForm_精神指示書Click(.btn精神指示書, Nothing)
                .rdo介護_訪問看護指示書.Checked = False
                .rdo医療_訪問看護指示書.Checked = True
                s_Disable区分s()
                .lbl区分.Text = "精神指示書"
                .lbl区分.Refresh()
                .pnl精神訪問看護指示書.Focus()
                .chk定期巡回.Visible = False
            Else
                クライアントForm.pnl訪問看護指示書.Enabled = False
                クライアントForm.pnl特別訪問看護指示書.Enabled = False
                クライアントForm.pnl精神訪問看護指示書.Enabled = False
            End If
            ' The history-backed controls reload their data every time, whatever the kind.
            .hist精神_施設名._Myデータ読込み("")
            .hist指示医師_病院名._Myデータ読込み("")
            .hist指示医師名._Myデータ読込み("")
            .hist都道府県_主治医._Myデータ読込み("")
            .hist市区町村_主治医._Myデータ読込み("")
            .My医療主たる傷病_指示書.s_LoadData()

        End With
    End Sub

    Private Sub クライアントForm_My主たる傷病Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Main-illness edits count as a change to the record.
        Event_値変更(sender, e)

    End Sub
    Private Sub クライアントForm_My指示書期間Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Period edits count as a change to the record.
        Event_値変更(sender, e)
    End Sub
    Public Overrides Sub InvokeData2Screen()
        ' The base pushes the common fields, and this method then fills the fields that need
        ' special handling.
        MyBase.InvokeData2Screen()
        With Me.クライアントForm
            .MyNum酸素療法_値.TextBox1.Text = mData.酸素療法_値
            ' An empty end-of-range value is written as an explicit empty string.
            If "" = mData.酸素療法_値_範囲終了 Then
                .MyNum酸素療法_値_範囲終了.TextBox1.Text = ""
            Else
                .MyNum酸素療法_値_範囲終了.TextBox1.Text = mData.酸素療法_値_範囲終了
            End If

            .My訪問看護指示期間.MyD指示期間_開始._My日付 = mData.指示書期間_開始
            .My訪問看護指示期間.MyD指示期間_終了._My日付 = mData.指示書期間_終了
            .My訪問看護指示期間.MyD点滴期間_開始._My日付 = mData.点滴期間_開始
            .My訪問看護指示期間.MyD点滴期間_終了._My日付 = mData.点滴期間_終了
            ' The flag is raised around the programmatic checkbox changes so the period control
            ' can tell them from user clicks; it is lowered again once the state has been
            ' recomputed.
            .My訪問看護指示期間._IsInvokeData2Screen処理中 = True
            ' The flags are stored as text, and a value containing 2 means yes; this matches the
            ' 2.あり written by InvokeScreen2Data.
            .My訪問看護指示期間.chk訪問看護期間.Checked = InStr(mData.指示期間_看護, "2") > 0
            .My訪問看護指示期間.chk点滴注射期間.Checked = InStr(mData.指示期間_点滴, "2") > 0
            .My訪問看護指示期間.クライアントForm_区分CheckedChanged(Nothing, Nothing)
            .My訪問看護指示期間._IsInvokeData2Screen処理中 = False


            .My医療主たる傷病_指示書.hist主たる傷病名１._Myデータ取得または設定 = mData.主たる傷病名１
            .My医療主たる傷病_指示書.hist主たる傷病名２._Myデータ取得または設定 = mData.主たる傷病名２
            .My医療主たる傷病_指示書.hist主たる傷病名３._Myデータ取得または設定 = mData.主たる傷病名３
            .My医療主たる傷病_指示書.txt主たる傷病名_別途.Text = mData.主たる傷病名他

            '薬剤情報設定
            mData.s_Load薬剤(Nothing)
            ' If the record has drug rows, numbering restarts and the list is rebuilt, which also
            ' resizes it; with no rows, only the resize and the relayout run.
            If 0 < mData._pCls薬剤リスト.Count Then
                _New薬剤cnt = 0
                クライアントForm_薬剤_Added()
            Else
                クライアントForm_薬剤_ResizeList()
            End If


            ' A feeding amount or catheter frequency that converts to 0 is shown as blank rather
            ' than 0.
            If 0 = fc.ToInt(.MyNum経管栄養_値.TextBox1.Text, False) Then .MyNum経管栄養_値.TextBox1.Text = ""
            If 0 = fc.ToInt(.MyNum留置カテーテル_交換頻度.TextBox1.Text, False) Then .MyNum留置カテーテル_交換頻度.TextBox1.Text = ""

            ' Each kind restacks its own panel; the special layout has no drug section, so only
            ' the other two reset the drug preview.
            If (My訪問看護指示期間.en訪問看護指示書区分.通常指示書 = mData._m指示書区分) Then
                s_Reset薬剤プレビューエリア()
                クライアントForm_TextSizeChanged_Left(Nothing, Nothing)
                クライアントForm_TextSizeChanged_Right(Nothing, Nothing)
            ElseIf (My訪問看護指示期間.en訪問看護指示書区分.特別指示書 = mData._m指示書区分) Then
                クライアントForm_TextSizeChanged_Left_特別(Nothing, Nothing)
                クライアントForm_TextSizeChanged_Right_特別(Nothing, Nothing)
            ElseIf (My訪問看護指示期間.en訪問看護指示書区分.精神指示書 = mData._m指示書区分) Then
                s_Reset薬剤プレビューエリア()
                クライアントForm_TextSizeChanged_Left_精神(Nothing, Nothing)
                クライアントForm_TextSizeChanged_Right_精神(Nothing, Nothing)
            End If
        End With
        ' New is allowed only while a user is selected.
        SetForm新規ボタン(mFirstCare_共通情報.Selected利用者Key <> "")
    End Sub

    ''' <summary>
    ''' Blanks the drug preview and lays each label exactly over its text box with a 1-pixel inset;
    ''' for example, a 100×40 box at (10,20) gets a 98×38 label at (11,21).
    ''' </summary>
    Private Sub s_Reset薬剤プレビューエリア()
        With Me.クライアントForm
            .lbl4_1容量.Text = ""
            .lbl4_2用法.Text = ""
            .lbl4_3期間.Text = ""
            .lbl4_4備考.Text = ""
            .txt4_0薬剤名.Text = ""
            .Ttxt4_1用量._MyText = ""
            .Ttxt4_2用法._MyText = ""
            .Ttxt4_3期間._MyText = ""
            .Ttxt4_4備考._MyText = ""
            .lbl4_1容量.Top = .Ttxt4_1用量.Top + 1
            .lbl4_1容量.Left = .Ttxt4_1用量.Left + 1
            .lbl4_1容量.Size = New System.Drawing.Size(.Ttxt4_1用量.Width - 2, .Ttxt4_1用量.Height - 2)
            .lbl4_2用法.Top = .Ttxt4_2用法.Top + 1
            .lbl4_2用法.Left = .Ttxt4_2用法.Left + 1
            .lbl4_2用法.Size = New System.Drawing.Size(.Ttxt4_2用法.Width - 2, .Ttxt4_2用法.Height - 2)
            .lbl4_3期間.Top = .Ttxt4_2用法.Top + 1
            .lbl4_3期間.Left = .Ttxt4_3期間.Left + 1
            .lbl4_3期間.Size = New System.Drawing.Size(.Ttxt4_3期間.Width - 2, .Ttxt4_3期間.Height - 2)
            .lbl4_4備考.Top = .Ttxt4_4備考.Top + 1
            .lbl4_4備考.Left = .Ttxt4_4備考.Left + 1
            .lbl4_4備考.Size = New System.Drawing.Size(.Ttxt4_4備考.Width - 2, .Ttxt4_4備考.Height - 2)
            .Ttxt4_1用量.Refresh()
            .Ttxt4_2用法.Refresh()
            .Ttxt4_3期間.Refresh()
            .Ttxt4_4備考.Refresh()
        End With
    End Sub

    ''' <summary>
    ''' Copies the fields that need special handling into mData, then lets the base copy the rest
    ''' and report success.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean

        With クライアントForm
            mData.酸素療法_値 = .MyNum酸素療法_値.TextBox1.Text
            mData.酸素療法_値_範囲終了 = .MyNum酸素療法_値_範囲終了.TextBox1.Text
            mData.指示書期間_開始 = .My訪問看護指示期間.MyD指示期間_開始._My日付
            mData.指示書期間_終了 = .My訪問看護指示期間.MyD指示期間_終了._My日付
            mData.点滴期間_開始 = .My訪問看護指示期間.MyD点滴期間_開始._My日付
            mData.点滴期間_終了 = .My訪問看護指示期間.MyD点滴期間_終了._My日付

            mData.主たる傷病名１ = .My医療主たる傷病_指示書.hist主たる傷病名１._Myデータ取得または設定
            mData.主たる傷病名２ = .My医療主たる傷病_指示書.hist主たる傷病名２._Myデータ取得または設定
            mData.主たる傷病名３ = .My医療主たる傷病_指示書.hist主たる傷病名３._Myデータ取得または設定
            mData.主たる傷病名他 = .My医療主たる傷病_指示書.txt主たる傷病名_別途.Text
            ' The period flags are written as 2.あり or 1.なし, the same values that InvokeData2Screen
            ' tests for 2.
            If .My訪問看護指示期間.chk訪問看護期間.Checked Then
                mData.指示期間_看護 = "2.あり"
            Else
                mData.指示期間_看護 = "1.なし"
            End If
            If .My訪問看護指示期間.chk点滴注射期間.Checked Then
                mData.指示期間_点滴 = "2.あり"
            Else
                mData.指示期間_点滴 = "1.なし"
            End If

        End With

        ' The link to basic information and the creation date come from the last new-record
        ' dialog.
        mData._pBase基本情報 = pBase基本情報
        mData.作成日 = NewDate

        Return MyBase.InvokeScreen2Data()

    End Function

    Public Overrides Sub bcInitCombo(ByVal combo As System.Windows.Forms.ComboBox)

        ' No extra setup beyond the base initialisation.
        MyBase.bcInitCombo(combo)

    End Sub

    Private Sub m_初期表示処理_通常指示書()

        With クライアントForm
            ' Refreshes the period buttons for the normal kind and unlocks the care-insurance
            ' radio.
            .My訪問看護指示期間.m_Set期間ボタン状態()
            .rdo介護_訪問看護指示書.Enabled = True
            .pnl訪問看護指示書.Focus()

        End With

    End Sub
    Private Sub m_初期表示処理_精神指示書()

        With クライアントForm
            ' The psychiatric kind unlocks the care-insurance radio just as the normal kind does.
            .My訪問看護指示期間.m_Set期間ボタン状態()
            .rdo介護_訪問看護指示書.Enabled = True
            .pnl精神訪問看護指示書.Focus()

        End With

    End Sub

    Private Sub m_初期表示処理_特別指示書()

        With クライアントForm
            .My訪問看護指示期間.m_Set期間ボタン状態()
            ' A special instruction may span at most 14 days; for example, the 1st to the 20th is
            ' 19 days and clears the period, while the 1st to the 15th is 14 days and keeps it.
            If 14 < (.My訪問看護指示期間.MyD指示期間_終了._My日付 - .My訪問看護指示期間.MyD指示期間_開始._My日付).Days Then
                .My訪問看護指示期間.ClearData()
            End If
            ' Special instructions are medical-insurance only, so the care radio is locked and the
            ' medical radio selected.
            .rdo介護_訪問看護指示書.Enabled = False
            .rdo医療_訪問看護指示書.Checked = True

            .pnl特別訪問看護指示書.Focus()
        End With

    End Sub

    ''' <summary>
    ''' Shows the normal panel and hides the other two. A control can have only one parent, so the
    ''' period control, the main-illness block, the drug group and the doctor group are moved here
    ''' from whichever panel holds them.
    ''' </summary>
    Private Sub クライアントForm_通常指示書Click(ByVal sender As Object, ByVal e As System.EventArgs)
        With クライアントForm
            .btn通常指示書._MyIs選択状態 = True
            .pnl訪問看護指示書.Visible = True
            .pnl訪問看護指示書.Enabled = True

            .pnl特別訪問看護指示書.Visible = False
            .pnl特別訪問看護指示書.Enabled = False
            .btn特別指示書._MyIs選択状態 = False
            .pnl精神訪問看護指示書.Visible = False
            .pnl精神訪問看護指示書.Enabled = False
            .btn精神指示書._MyIs選択状態 = False

            ' The period control is moved only when it sits in another panel; if it is already
            ' here, its position is left as it is.
            If .pnl特別訪問看護指示書.Controls.Contains(.My訪問看護指示期間) Then
                .pnl特別訪問看護指示書.Controls.Remove(.My訪問看護指示期間)
                .pnl訪問看護指示書.Controls.Add(.My訪問看護指示期間)
                .My訪問看護指示期間.BringToFront()
                .My訪問看護指示期間.Location = New System.Drawing.Point(7, 8)
            ElseIf .pnl精神訪問看護指示書.Controls.Contains(.My訪問看護指示期間) Then
                .pnl精神訪問看護指示書.Controls.Remove(.My訪問看護指示期間)
                .pnl訪問看護指示書.Controls.Add(.My訪問看護指示期間)
                .My訪問看護指示期間.BringToFront()
                .My訪問看護指示期間.Location = New System.Drawing.Point(7, 8)
            End If
            ' The normal layout shows the drip-period controls that the psychiatric layout hides.
            .My訪問看護指示期間.chk点滴注射期間.Visible = True
            .My訪問看護指示期間.MyD点滴期間_開始.Visible = True
            .My訪問看護指示期間.MyD点滴期間_終了.Visible = True
            .My訪問看護指示期間.Label2.Visible = True
            .My訪問看護指示期間.chk訪問看護期間.Text = "訪問看護指示期間"

            ' The main-illness block is shared only with the psychiatric panel, so that is the
            ' only place it is taken back from.
            If .pnl訪問看護指示書.Controls.Contains(.My医療主たる傷病_指示書) Then

            Else
                .pnl精神訪問看護指示書.Controls.Remove(.My医療主たる傷病_指示書)
                .pnl訪問看護指示書.Controls.Add(.My医療主たる傷病_指示書)
                .My医療主たる傷病_指示書.BringToFront()
                .My医療主たる傷病_指示書.Location = New System.Drawing.Point(7, 148)
            End If

            If .grp通常_現在の状況.Controls.Contains(.grp4薬剤情報) Then

            Else
                .grp精神_現在の状況.Controls.Remove(.grp4薬剤情報)
                .grp通常_現在の状況.Controls.Add(.grp4薬剤情報)
                .grp4薬剤情報.BringToFront()

            End If
            If .pnl特別訪問看護指示書.Controls.Contains(.grp14指示医師) Then
                .pnl特別訪問看護指示書.Controls.Remove(.grp14指示医師)
                .pnl訪問看護指示書.Controls.Add(.grp14指示医師)
            ElseIf .pnl精神訪問看護指示書.Controls.Contains(.grp14指示医師) Then
                .pnl精神訪問看護指示書.Controls.Remove(.grp14指示医師)
                .pnl訪問看護指示書.Controls.Add(.grp14指示医師)
            End If
            .grp14指示医師.Text = "１６．指示書発行元"
            ' The doctor group is placed 10 pixels below section 13 and numbered as section 16 in
            ' this layout.
            .grp14指示医師.Location = New System.Drawing.Point(.grp13他の訪問看護ステーションへの指示.Left, .grp13他の訪問看護ステーションへの指示.Top + .grp13他の訪問看護ステーションへの指示.Height + 10)
            .grp14指示医師.BringToFront()

            ' The period control learns the kind first, so its checks use the right rules.
            .My訪問看護指示期間.m指示書区分 = My訪問看護指示期間.en訪問看護指示書区分.通常指示書
            クライアントForm.btn通常指示書.Refresh()
            クライアントForm.btn特別指示書.Refresh()
            クライアントForm.btn精神指示書.Refresh()

        End With

        ' The kind is stored in mData before m_初期表示処理_通常指示書 runs, so the layout handlers that read
        ' mData._m指示書区分 see the new value.
        mData._m指示書区分 = My訪問看護指示期間.en訪問看護指示書区分.通常指示書

        m_初期表示処理_通常指示書()

    End Sub

    ''' <summary>
    ''' Shows the special panel over the normal panel's position and moves in the period control and
    ''' the doctor group; the special layout has no main-illness or drug section.
    ''' </summary>
    Private Sub クライアントForm_特別指示書Click(ByVal sender As Object, ByVal e As System.EventArgs)
        With クライアントForm

            .btn特別指示書._MyIs選択状態 = True
            .pnl特別訪問看護指示書.Visible = True
            .pnl特別訪問看護指示書.Enabled = True
            .pnl訪問看護指示書.Visible = False
            .pnl訪問看護指示書.Enabled = False
            .btn通常指示書._MyIs選択状態 = False
            .pnl精神訪問看護指示書.Visible = False
            .pnl精神訪問看護指示書.Enabled = False
            .btn精神指示書._MyIs選択状態 = False

            ' All three panels occupy the same spot, and only the visible one is seen.
            .pnl特別訪問看護指示書.Location = .pnl訪問看護指示書.Location

            If .pnl訪問看護指示書.Controls.Contains(.My訪問看護指示期間) Then
                .pnl訪問看護指示書.Controls.Remove(.My訪問看護指示期間)
                .pnl特別訪問看護指示書.Controls.Add(.My訪問看護指示期間)
                .My訪問看護指示期間.BringToFront()
                .My訪問看護指示期間.Location = New System.Drawing.Point(8, 8)
            ElseIf .pnl精神訪問看護指示書.Controls.Contains(.My訪問看護指示期間) Then
                .pnl精神訪問看護指示書.Controls.Remove(.My訪問看護指示期間)
                .pnl特別訪問看護指示書.Controls.Add(.My訪問看護指示期間)
                .My訪問看護指示期間.BringToFront()
                .My訪問看護指示期間.Location = New System.Drawing.Point(8, 8)
            End If
            .My訪問看護指示期間.chk点滴注射期間.Visible = True
            .My訪問看護指示期間.MyD点滴期間_開始.Visible = True
            .My訪問看護指示期間.MyD点滴期間_終了.Visible = True
            .My訪問看護指示期間.Label2.Visible = True
            ' The checkbox caption changes to the special period label.
            .My訪問看護指示期間.chk訪問看護期間.Text = "特別看護指示期間"

            If .pnl訪問看護指示書.Controls.Contains(.grp14指示医師) Then
                .pnl訪問看護指示書.Controls.Remove(.grp14指示医師)
                .pnl特別訪問看護指示書.Controls.Add(.grp14指示医師)
            ElseIf .pnl精神訪問看護指示書.Controls.Contains(.grp14指示医師) Then
                .pnl精神訪問看護指示書.Controls.Remove(.grp14指示医師)
                .pnl特別訪問看護指示書.Controls.Add(.grp14指示医師)
            End If
            ' In this layout the doctor group sits 10 pixels below section 5 and is numbered 6.
            .grp14指示医師.Location = New System.Drawing.Point(.grp特別5_緊急時の連絡先等.Left, .grp特別5_緊急時の連絡先等.Top + .grp特別5_緊急時の連絡先等.Height + 10)
            .grp14指示医師.Text = "６．指示書発行元"
            .grp14指示医師.BringToFront()

            .My訪問看護指示期間.m指示書区分 = My訪問看護指示期間.en訪問看護指示書区分.特別指示書
            クライアントForm.btn通常指示書.Refresh()
            クライアントForm.btn特別指示書.Refresh()
            クライアントForm.btn精神指示書.Refresh()

        End With

        ' The 14-day rule runs here, before the stored kind is switched to special.
        Call m_初期表示処理_特別指示書()
        mData._m指示書区分 = My訪問看護指示期間.en訪問看護指示書区分.特別指示書

    End Sub


    ''' <summary>
    ''' Shows the psychiatric panel and moves in the period control, the main-illness block, the
    ''' drug group and the doctor group; the drip period does not apply to this kind and is hidden.
    ''' </summary>
    Private Sub クライアントForm_精神指示書Click(ByVal sender As Object, ByVal e As System.EventArgs)
        With クライアントForm

            .btn精神指示書._MyIs選択状態 = True
            .pnl精神訪問看護指示書.Visible = True
            .pnl精神訪問看護指示書.Enabled = True
            .pnl訪問看護指示書.Visible = False
            .pnl訪問看護指示書.Enabled = False
            .btn通常指示書._MyIs選択状態 = False
            .pnl特別訪問看護指示書.Visible = False
            .pnl特別訪問看護指示書.Enabled = False
            .btn特別指示書._MyIs選択状態 = False

            .pnl精神訪問看護指示書.Location = .pnl訪問看護指示書.Location
            If .pnl訪問看護指示書.Controls.Contains(.My訪問看護指示期間) Then
                .pnl訪問看護指示書.Controls.Remove(.My訪問看護指示期間)
                .pnl精神訪問看護指示書.Controls.Add(.My訪問看護指示期間)
                .My訪問看護指示期間.BringToFront()
                .My訪問看護指示期間.Location = New System.Drawing.Point(7, 8)
            ElseIf .pnl特別訪問看護指示書.Controls.Contains(.My訪問看護指示期間) Then
                .pnl特別訪問看護指示書.Controls.Remove(.My訪問看護指示期間)
                .pnl精神訪問看護指示書.Controls.Add(.My訪問看護指示期間)
                .My訪問看護指示期間.BringToFront()
                .My訪問看護指示期間.Location = New System.Drawing.Point(7, 8)
            End If
            .My訪問看護指示期間.chk点滴注射期間.Visible = False
            .My訪問看護指示期間.MyD点滴期間_開始.Visible = False
            .My訪問看護指示期間.MyD点滴期間_終了.Visible = False
            .My訪問看護指示期間.Label2.Visible = False
            ' The same checkbox is relabelled with a plain period caption for this kind.
            .My訪問看護指示期間.chk訪問看護期間.Text = "　指示期間　"

            If .pnl精神訪問看護指示書.Controls.Contains(.My医療主たる傷病_指示書) Then

            Else
                .pnl訪問看護指示書.Controls.Remove(.My医療主たる傷病_指示書)
                .pnl精神訪問看護指示書.Controls.Add(.My医療主たる傷病_指示書)
                .My医療主たる傷病_指示書.BringToFront()
                .My医療主たる傷病_指示書.Location = New System.Drawing.Point(7, 148)
            End If

            ' Contains looks only at direct children of the panel, but the drug group lives inside
            ' a current-condition box, so this Else branch runs each time and places the group in
            ' grp精神_現在の状況.
            If .pnl精神訪問看護指示書.Controls.Contains(.grp4薬剤情報) Then

            Else
                .grp通常_現在の状況.Controls.Remove(.grp4薬剤情報)
                .grp精神_現在の状況.Controls.Add(.grp4薬剤情報)
                .grp4薬剤情報.BringToFront()

            End If
            If .pnl訪問看護指示書.Controls.Contains(.grp14指示医師) Then
                .pnl訪問看護指示書.Controls.Remove(.grp14指示医師)
                .pnl精神訪問看護指示書.Controls.Add(.grp14指示医師)
            ElseIf .pnl特別訪問看護指示書.Controls.Contains(.grp14指示医師) Then
                .pnl特別訪問看護指示書.Controls.Remove(.grp14指示医師)
                .pnl精神訪問看護指示書.Controls.Add(.grp14指示医師)
            End If
            .grp14指示医師.Text = "１４．指示書発行元"
            ' In this layout the doctor group sits 10 pixels below section 11 and is numbered 14.
            .grp14指示医師.Location = New System.Drawing.Point(.grp精神11_特記すべき留意事項.Left, .grp精神11_特記すべき留意事項.Top + .grp精神11_特記すべき留意事項.Height + 10)
            .grp14指示医師.BringToFront()

            .My訪問看護指示期間.m指示書区分 = My訪問看護指示期間.en訪問看護指示書区分.精神指示書
            クライアントForm.btn通常指示書.Refresh()
            クライアントForm.btn特別指示書.Refresh()
            クライアントForm.btn精神指示書.Refresh()

        End With

        ' The kind is stored before m_初期表示処理_精神指示書 runs, as in the normal-kind handler.
        mData._m指示書区分 = My訪問看護指示期間.en訪問看護指示書区分.精神指示書


        m_初期表示処理_精神指示書()

    End Sub

    ''' <summary>
    ''' 薬剤情報リストへ薬剤情報を追加する 前に、追加に関するObjectを初期化、DBからの読込みを行う
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub クライアントForm_薬剤_登録Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The list is created on first use in case the record was never loaded.
        If mData._pCls薬剤リスト Is Nothing Then
            mData._pCls薬剤リスト = New List(Of cデータ_提供サービス計画書_訪問看護指示書_薬剤)
        End If

        ' Numbering is lifted above the highest PK already in the list; for example, PKs 0, 3 and
        ' 1 leave the counter at 4.
        For Each a As cデータ_提供サービス計画書_訪問看護指示書_薬剤 In mData._pCls薬剤リスト

            If _New薬剤cnt <= a.PK_薬剤 Then
                _New薬剤cnt = a.PK_薬剤 + 1
            End If
        Next

        Dim dlg As New dlg訪問看護指示書_薬剤情報

        dlg.AddHandler_sub()

        If dlg.ShowDialog() = DialogResult.OK Then
            ' A new row gets a fresh GUID as its update key, the dialog's values with their text
            ' passed through EncodeChar, and the current counter as its PK.
            Dim rc As New cデータ_提供サービス計画書_訪問看護指示書_薬剤(System.Guid.NewGuid.ToString, _
                                dlg.hist薬剤名_訪問看護指示書._Myデータ取得または設定 _
                                , fc.s文字関係.EncodeChar(dlg.Ttxt用量._MyText, True) _
                                , fc.s文字関係.EncodeChar(dlg.Ttxt用法._MyText, True), fc.s文字関係.EncodeChar(dlg.Ttxt期間._MyText, True) _
                                , fc.s文字関係.EncodeChar(dlg.Ttxt備考._MyText, True), Me._New薬剤cnt)
            ' The row is flagged for saving, and the screen is marked changed so that New or a
            ' user change prompts a save.
            rc._IsUpdate = True
            mData._pCls薬剤リスト.Add(rc)
            PropLog.Debugログ出力(vbCrLf & "訪問看護指示書＞画面クラス薬剤リスト　データ追加　：" & mData.FK_利用者 & "(" & mData.利用者_氏名 & ") PK_指示書：" & mData.PK_指示書基準 & "　" & rc.p薬剤名)
            ' The counter advances so the next new row gets a different PK.
            Me._New薬剤cnt += 1
            Me.IsUpdate = True

            クライアントForm_薬剤_Added()

        End If


    End Sub
    ''' <summary>
    ''' With more than 4 items the list box grows to its PreferredHeight; otherwise it stays at 52
    ''' pixels. The left column is then restacked to follow the new height.
    ''' </summary>
    Private Sub クライアントForm_薬剤_ResizeList()

        With クライアントForm
            If 4 < .List登録済_薬剤情報.Items.Count Then
                .List登録済_薬剤情報.Height = .List登録済_薬剤情報.PreferredHeight
            Else
                .List登録済_薬剤情報.Height = 52
            End If
        End With
        クライアントForm_TextSizeChanged_Left(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' DBへの追加処理が完了後、薬剤情報リストの更新を行う。
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub クライアントForm_薬剤_Added()

        ' Rebuilds the list box from mData's drug rows, numbers them, clears the preview, locks
        ' the month combo and warns when the rows would not fit on the printout.
        With Me.クライアントForm
            .List登録済_薬剤情報.Items.Clear()


            Dim clsArray As cデータ_提供サービス計画書_訪問看護指示書_薬剤() = mData._pCls薬剤リスト.ToArray
            ' The rows are sorted with cCashComparer in descending order, and mData's list is
            ' replaced by a new list in that order, so later loops and numbering follow the
            ' displayed order.
            Array.Sort(Of cデータ_提供サービス計画書_訪問看護指示書_薬剤)(clsArray, _
                New cCashComparer(Of cデータ_提供サービス計画書_訪問看護指示書_薬剤)(en.ソート順.降順))

            mData._pCls薬剤リスト = New List(Of cデータ_提供サービス計画書_訪問看護指示書_薬剤)(clsArray)
            ' Display numbers start at 1 and are stored back into each row as pNo.
            Dim No As Integer = 0
            For Each rc As cデータ_提供サービス計画書_訪問看護指示書_薬剤 In mData._pCls薬剤リスト
                No += 1
                ' Builds one fixed-width line per row: the number padded to 3 characters, then
                ' name, dose, usage, period and notes cut or padded to 20, 8, 8, 8 and 10
                ' half-width characters, with two spaces between columns. For example, row 7
                ' begins with 7 followed by two spaces.
                Dim s As String = No & fc.s文字関係.RepeatString(3 - Len(CStr(No)), " ") & fc.s文字関係.Mid_半角文字数指定(fc.s文字関係.Mid_半角文字数指定(rc.p薬剤名, 20, True) & _
                                                       fc.s文字関係.RepeatString(20, " "), 20, False) & "  " & _
                    fc.s文字関係.Mid_半角文字数指定(fc.s文字関係.Mid_半角文字数指定(rc.p用量, 8, True) & _
                                    fc.s文字関係.RepeatString(8, " "), 8, False) & "  " & _
                    fc.s文字関係.Mid_半角文字数指定(fc.s文字関係.Mid_半角文字数指定(rc.p用法, 8, True) & _
                                    fc.s文字関係.RepeatString(8, " "), 8, False) & "  " & _
                    fc.s文字関係.Mid_半角文字数指定(fc.s文字関係.Mid_半角文字数指定(rc.p期間, 8, True) & _
                                    fc.s文字関係.RepeatString(8, " "), 8, False) & "  " & _
                    fc.s文字関係.Mid_半角文字数指定(fc.s文字関係.Mid_半角文字数指定(rc.p備考, 10, True) & _
                                    fc.s文字関係.RepeatString(10, " "), 10, False)
                If .List登録済_薬剤情報.Items.Contains(s) = False Then
                    ' Each item keeps the row's 更新キー as its internal key, which selection, edit
                    ' and delete use to find the row again.
                    .List登録済_薬剤情報.Items.Add(New FCLib.cComboData(s, rc.更新キー))
                End If
                rc.pNo = No
            Next

            クライアントForm_薬剤_ResizeList()

            .lbl4_1容量.Text = ""
            .lbl4_2用法.Text = ""
            .lbl4_3期間.Text = ""
            .lbl4_4備考.Text = ""
            .txt4_0薬剤名.Text = ""

            .List登録済_薬剤情報.Refresh()

            '新規データの入力以降、データが存在する年月を選択できないようにする。
            画面_cmb対象年月.Enabled = False


            ' Max is the printable line limit minus one; for example, a limit of 12 and 14 counted
            ' lines asks the user to remove 3 lines.
            Dim nowCount As Integer = mData.f_Count薬剤_印刷行数(mData._pCls薬剤リスト)
            Dim Max As Integer = mData._p最大_印刷可能行数 - 1
            If Max < nowCount Then
                MsgBox("行数が多すぎるため、正しく印刷できません。" & vbCrLf & _
                       "「" & クライアントForm.grp4薬剤情報.Text & "」の行数を " & (nowCount - Max).ToString & " 行減らしてください。")
            End If

        End With
    End Sub

    ''' <summary>
    ''' Finds the selected row by its update key and fills the name box, the hidden text boxes and
    ''' the overlay labels; it stops at the first match.
    ''' </summary>
    Private Sub クライアントForm_薬剤_SelectChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        With クライアントForm

            If .List登録済_薬剤情報.SelectedItem Is Nothing = False AndAlso _
                 (TypeOf (.List登録済_薬剤情報.SelectedItem) Is FCLib.cComboData) = True Then
                Dim pCash As FCLib.cComboData = DirectCast(.List登録済_薬剤情報.SelectedItem, FCLib.cComboData)
                For Each rc As cデータ_提供サービス計画書_訪問看護指示書_薬剤 In mData._pCls薬剤リスト
                    If rc.更新キー = pCash.内部キー Then
                        .txt4_0薬剤名.Text = rc.p薬剤名
                        .Ttxt4_1用量._MyText = rc.p用量
                        .Ttxt4_2用法._MyText = rc.p用法
                        .Ttxt4_3期間._MyText = rc.p期間
                        .Ttxt4_4備考._MyText = rc.p備考
                        .lbl4_1容量.Visible = True
                        .lbl4_2用法.Visible = True
                        .lbl4_3期間.Visible = True
                        .lbl4_4備考.Visible = True
                        ' The overlay labels are positioned with the same 1-pixel inset used by
                        ' s_Reset薬剤プレビューエリア.
                        .lbl4_1容量.Top = .Ttxt4_1用量.Top + 1
                        .lbl4_1容量.Left = .Ttxt4_1用量.Left + 1
                        .lbl4_1容量.Size = New System.Drawing.Size(.Ttxt4_1用量.Width - 2, .Ttxt4_1用量.Height - 2)
                        .lbl4_2用法.Top = .Ttxt4_2用法.Top + 1
                        .lbl4_2用法.Left = .Ttxt4_2用法.Left + 1
                        .lbl4_2用法.Size = New System.Drawing.Size(.Ttxt4_2用法.Width - 2, .Ttxt4_2用法.Height - 2)
                        .lbl4_3期間.Top = .Ttxt4_2用法.Top + 1
                        .lbl4_3期間.Left = .Ttxt4_3期間.Left + 1
                        .lbl4_3期間.Size = New System.Drawing.Size(.Ttxt4_3期間.Width - 2, .Ttxt4_3期間.Height - 2)
                        .lbl4_4備考.Top = .Ttxt4_4備考.Top + 1
                        .lbl4_4備考.Left = .Ttxt4_4備考.Left + 1
                        .lbl4_4備考.Size = New System.Drawing.Size(.Ttxt4_4備考.Width - 2, .Ttxt4_4備考.Height - 2)
                        .lbl4_1容量.Text = rc.p用量
                        .lbl4_2用法.Text = rc.p用法
                        .lbl4_3期間.Text = rc.p期間
                        .lbl4_4備考.Text = rc.p備考
                        .Ttxt4_1用量.Refresh()
                        .Ttxt4_2用法.Refresh()
                        .Ttxt4_3期間.Refresh()
                        .Ttxt4_4備考.Refresh()

                        Return
                    End If
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' リストクリア後データセットを実行後、DBの更新を行う。
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub クライアントForm_薬剤_編集Click(ByVal sender As Object, ByVal e As System.EventArgs)

        With Me.クライアントForm
            If .List登録済_薬剤情報.SelectedItem Is Nothing = False Then
                Dim dlg As New dlg訪問看護指示書_薬剤情報
                dlg.AddHandler_sub()

                ' The dialog is filled from the preview fields, so it shows whatever the last list
                ' selection displayed.
                dlg.m_SetData(.txt4_0薬剤名.Text, .Ttxt4_1用量._MyText, .Ttxt4_2用法._MyText, .Ttxt4_3期間._MyText, .Ttxt4_4備考._MyText)
                If dlg.ShowDialog() = DialogResult.OK Then
                    ' The selection is checked again after the dialog, since the list may have
                    ' changed while it was open.
                    If .List登録済_薬剤情報.SelectedItem Is Nothing = False AndAlso _
                         (TypeOf (.List登録済_薬剤情報.SelectedItem) Is FCLib.cComboData) = True Then
                        Dim pCash As FCLib.cComboData = DirectCast(.List登録済_薬剤情報.SelectedItem, FCLib.cComboData)
                        For Each rc As cデータ_提供サービス計画書_訪問看護指示書_薬剤 In mData._pCls薬剤リスト
                            If rc.更新キー = pCash.内部キー Then
                                With rc
                                    ' A row without a PK (Int32.MinValue) gets the next counter
                                    ' value, so that it can be saved.
                                    If System.Int32.MinValue = .PK_薬剤 Then
                                        .PK_薬剤 = _New薬剤cnt
                                        _New薬剤cnt += 1
                                    End If
                                    .p薬剤名 = dlg.hist薬剤名_訪問看護指示書._Myデータ取得または設定
                                    .p用量 = dlg.Ttxt用量._MyText
                                    .p用法 = dlg.Ttxt用法._MyText
                                    .p期間 = dlg.Ttxt期間._MyText
                                    .p備考 = dlg.Ttxt備考._MyText
                                    ' The row is flagged for saving and the screen is marked
                                    ' changed before the list is rebuilt.
                                    ._IsUpdate = True
                                End With
                                Me.IsUpdate = True
                                クライアントForm_薬剤_Added()
                                Exit For
                            End If
                        Next
                    End If

                End If
            Else
                MsgBox("編集する薬剤情報を選択してください")
            End If
        End With

    End Sub

    ''' <summary>
    ''' After a Yes, the selected row moves from the active list to the delete list; mData's list
    ''' handling can then remove it on save.
    ''' </summary>
    Private Sub クライアントForm_薬剤_削除Click(ByVal sender As Object, ByVal e As System.EventArgs)

        With Me.クライアントForm
            If .List登録済_薬剤情報.SelectedItem Is Nothing = False Then
                If vbYes = MsgBox("選択した薬剤情報を削除してよろしいですか？", MsgBoxStyle.YesNo) Then
                    ' The delete list is created on first use.
                    If mData._pClsDELETE_薬剤リスト Is Nothing Then mData._pClsDELETE_薬剤リスト = New List(Of cデータ_提供サービス計画書_訪問看護指示書_薬剤)
                    If .List登録済_薬剤情報.SelectedItem Is Nothing = False AndAlso _
                         (TypeOf (.List登録済_薬剤情報.SelectedItem) Is FCLib.cComboData) = True Then
                        Dim pCash As FCLib.cComboData = DirectCast(.List登録済_薬剤情報.SelectedItem, FCLib.cComboData)
                        For Each rc As cデータ_提供サービス計画書_訪問看護指示書_薬剤 In mData._pCls薬剤リスト
                            If rc.更新キー = pCash.内部キー Then
                                mData._pCls薬剤リスト.Remove(rc)
                                mData._pClsDELETE_薬剤リスト.Add(rc)
                                ' The loop exits right after Remove, because continuing to
                                ' enumerate a List that has just been changed throws an
                                ' InvalidOperationException.
                                Exit For
                            End If
                        Next
                        Me.IsUpdate = True
                        クライアントForm_薬剤_Added()
                    End If

                Else
                    Return

                End If
            Else
                MsgBox("削除する薬剤情報を選択してください")
            End If
        End With
    End Sub

    ''' <summary>
    ''' 薬剤の行数情報を表示。必要な場合表示色を変更
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub s_show薬剤_行数情報()
        With Me.クライアントForm
            .lbl薬剤_行数.Top = .btn登録_薬剤情報.Top
            .lbl薬剤_最大行数.Top = .lbl薬剤_行数.Top
            Dim Max As Integer
            Max = mData._p最大_印刷可能行数 - 1
            .lbl薬剤_最大行数.Text = "/ 最大 " & Max & " 行"
            .lbl薬剤_行数.ForeColor = Color.Black
            If mData._pCls薬剤リスト Is Nothing OrElse 0 = mData._pCls薬剤リスト.Count Then
                .lbl薬剤_行数.Text = "-- 行"
            Else
                Dim nowCount As Integer = mData.f_Count薬剤_印刷行数(mData._pCls薬剤リスト)
                ' The count is right-aligned to 2 characters; for example, 5 is shown as " 5 行".
                .lbl薬剤_行数.Text = String.Format("{0,2}", nowCount) & " 行"
                If Max < nowCount Then
                    .lbl薬剤_行数.ForeColor = Color.DarkRed
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' サイズ変更がある場合、以降のグループボックスを移動する。
    ''' </summary>
    ''' <remarks>基本設定</remarks>
    Private Sub クライアントForm_TextSizeChanged_Left(ByVal sender As Object, ByVal e As EventArgs)
        ' The drug text boxes are wired to this left handler in every layout, so the psychiatric
        ' layout is sent to its own routine.
        If mData._m指示書区分 = My訪問看護指示期間.en訪問看護指示書区分.精神指示書 Then
            クライアントForm_TextSizeChanged_Left_精神(sender, e)
            Return
        End If
        Dim i最大 As Integer
        'サイズ変更された時の処理

        With Me.クライアントForm

            ' Positions inside a scrolled panel are relative to what is visible, so the scroll
            ' offset is subtracted; scrolled by 120, the top becomes -112.
            .My訪問看護指示期間.Top = 8 - .pnl訪問看護指示書.VerticalScroll.Value
            ' Each block is stacked 10 pixels below the bottom of the one above it.
            .My医療主たる傷病_指示書.Top = .My訪問看護指示期間.Top + .My訪問看護指示期間.Height + 10
            .grp通常_現在の状況.Top = .My医療主たる傷病_指示書.Top + .My医療主たる傷病_指示書.Height + 10

            ' A group's height follows its text box: the box's bottom plus 10 pixels of margin.
            .grp3病状治療状態.Height = .Ttxt3病状治療状態.Top + .Ttxt3病状治療状態.Height + 10

            .grp4薬剤情報.Top = .grp3病状治療状態.Bottom + 10


            ' The buttons sit 5 pixels under the list, whose height クライアントForm_薬剤_ResizeList may
            ' have just changed.
            .btn削除_薬剤情報.Top = .List登録済_薬剤情報.Top + .List登録済_薬剤情報.Height + 5
            .btn登録_薬剤情報.Top = .btn削除_薬剤情報.Top
            .btn編集_薬剤情報.Top = .btn削除_薬剤情報.Top
            s_show薬剤_行数情報()

            ' The name row sits 30 pixels below the list, and the four detail groups sit side by
            ' side 60 pixels below it.
            .txt4_0薬剤名.Top = .List登録済_薬剤情報.Top + .List登録済_薬剤情報.Height + 30
            .lbl4_0薬剤名.Top = .List登録済_薬剤情報.Top + .List登録済_薬剤情報.Height + 30
            .grp4_1用量.Top = .List登録済_薬剤情報.Top + .List登録済_薬剤情報.Height + 60
            .grp4_2用法.Top = .grp4_1用量.Top


            .grp4_3期間.Top = .grp4_1用量.Top
            .grp4_4備考.Top = .grp4_1用量.Top

            .grp4_1用量.Height = .Ttxt4_1用量.Top + .Ttxt4_1用量.Height + 10
            .grp4_2用法.Height = .Ttxt4_2用法.Top + .Ttxt4_2用法.Height + 10
            .grp4_3期間.Height = .Ttxt4_3期間.Top + .Ttxt4_3期間.Height + 10
            .grp4_4備考.Height = .Ttxt4_4備考.Top + .Ttxt4_4備考.Height + 10

            ' The drug group has to be as tall as the tallest of its four side-by-side detail
            ' groups; for example, bottoms of 180, 210, 195 and 200 give a height of 220.
            i最大 = .grp4_1用量.Top + .grp4_1用量.Height
            i最大 = Math.Max(i最大, .grp4_2用法.Top + .grp4_2用法.Height)
            i最大 = Math.Max(i最大, .grp4_3期間.Top + .grp4_3期間.Height)
            i最大 = Math.Max(i最大, .grp4_4備考.Top + .grp4_4備考.Height)

            .grp4薬剤情報.Height = i最大 + 10
            .grp5寝たきり度_指示書.Top = .grp4薬剤情報.Top + .grp4薬剤情報.Height + 10
            .grp6認知障害の状況_指示書.Top = .grp5寝たきり度_指示書.Top + .grp5寝たきり度_指示書.Height + 10
            .grp6to7褥瘡の深さ.Top = .grp6認知障害の状況_指示書.Top + .grp6認知障害の状況_指示書.Height + 10
            .grp7装着使用医療機器等.Top = .grp6to7褥瘡の深さ.Top + .grp6to7褥瘡の深さ.Height + 10

            ' The outer box's height is the bottom of grp7 plus grp3's top offset, which gives the
            ' same padding at the bottom as at the top; for example, offset 20 and bottom 900 give
            ' 920.
            .grp通常_現在の状況.Height = .grp3病状治療状態.Top + .grp7装着使用医療機器等.Top + .grp7装着使用医療機器等.Height
        End With
    End Sub

    ''' <summary>
    ''' サイズ変更がある場合、以降のグループボックスを移動する。
    ''' </summary>
    ''' <remarks>基本サービスの種類</remarks>
    Private Sub クライアントForm_TextSizeChanged_Right(ByVal sender As Object, ByVal e As EventArgs)
        'サイズ変更された時の処理
        With Me.クライアントForm
            ' Restacks the right column of the normal layout from section 8 down to the doctor
            ' group, starting just below the scroll offset.
            .grp8留意事項及び指示事項.Top = 8 - .pnl訪問看護指示書.VerticalScroll.Value
            ' Section 8's two sub-boxes start 15 pixels inside their parent.
            .grp8I療養生活指導上の留意事項.Top = 15
            .grp8I療養生活指導上の留意事項.Height = .Ttxt8留意事項_療養生活指導上.Top + .Ttxt8留意事項_療養生活指導上.Height + 10
            .grp8Ⅱ全体.Top = .grp8I療養生活指導上の留意事項.Top + .grp8I療養生活指導上の留意事項.Height + 5
            .grp8II_1リハビリテーション.Top = 15
            .grp8II_1リハビリテーション.Height = .Ttxt8留意事項_リハビリテーション.Top + .Ttxt8留意事項_リハビリテーション.Height + 10
            .grp8II_2褥瘡の処置等.Top = .grp8II_1リハビリテーション.Top + .grp8II_1リハビリテーション.Height + 10
            .grp8II_2褥瘡の処置等.Height = .Ttxt8留意事項_褥瘡の処置.Top + .Ttxt8留意事項_褥瘡の処置.Height + 10
            .grp8II_3装着使用医療機器等の操作援助管理.Top = .grp8II_2褥瘡の処置等.Top + .grp8II_2褥瘡の処置等.Height + 10
            .grp8II_3装着使用医療機器等の操作援助管理.Height = .Ttxt8留意事項_医療機器等の操作援助など.Top + .Ttxt8留意事項_医療機器等の操作援助など.Height + 10
            .grp8II_4その他.Top = .grp8II_3装着使用医療機器等の操作援助管理.Top + .grp8II_3装着使用医療機器等の操作援助管理.Height + 10
            .grp8II_4その他.Height = .Ttxt8留意事項_その他.Top + .Ttxt8留意事項_その他.Height + 10

            ' The outer box is the sum of the four sub-box heights plus 50 pixels, which covers
            ' the three 10-pixel gaps and the top and bottom margins.
            .grp8Ⅱ全体.Height = .grp8II_1リハビリテーション.Height + .grp8II_2褥瘡の処置等.Height + .grp8II_3装着使用医療機器等の操作援助管理.Height + .grp8II_4その他.Height + 50
            .grp8留意事項及び指示事項.Height = .grp8I療養生活指導上の留意事項.Height + .grp8Ⅱ全体.Height + 30

            .grp9在宅患者点滴注射に関する指示.Top = .grp8留意事項及び指示事項.Top + .grp8留意事項及び指示事項.Height + 10
            .grp9在宅患者点滴注射に関する指示.Height = .Ttxt9在宅患者点滴注射に関する指示.Top + .Ttxt9在宅患者点滴注射に関する指示.Height + 10
            .grp10緊急時の連絡法.Top = .grp9在宅患者点滴注射に関する指示.Top + .grp9在宅患者点滴注射に関する指示.Height + 10
            .grp10緊急時の連絡法.Height = .Ttxt10緊急時の連絡法.Top + .Ttxt10緊急時の連絡法.Height + 10
            .grp11不在時の対応法.Top = .grp10緊急時の連絡法.Top + .grp10緊急時の連絡法.Height + 10
            .grp11不在時の対応法.Height = .Ttxt11不在時の対処法.Top + .Ttxt11不在時の対処法.Height + 10
            .grp12特記すべき留意事項.Top = .grp11不在時の対応法.Top + .grp11不在時の対応法.Height + 10
            .grp12特記すべき留意事項.Height = .Ttxt12特記すべき留意事項_指示書.Top + .Ttxt12特記すべき留意事項_指示書.Height + 10
            .grp13他の訪問看護ステーションへの指示.Top = .grp12特記すべき留意事項.Top + .grp12特記すべき留意事項.Height + 10
            .grp13他のステーション名称.Height = .Ttxt13他のステーション名.Top + .Ttxt13他のステーション名.Height + 10
            ' Each section box wraps its inner name group plus 10 pixels.
            .grp13他の訪問看護ステーションへの指示.Height = .grp13他のステーション名称.Top + .grp13他のステーション名称.Height + 10

            .grp訪問介護事業所への指示.Top = .grp13他の訪問看護ステーションへの指示.Top + .grp13他の訪問看護ステーションへの指示.Height + 10
            .grp訪問介護事業所名.Height = .Ttxt訪問介護事業所名.Top + .Ttxt訪問介護事業所名.Height + 10
            .grp訪問介護事業所への指示.Height = .grp訪問介護事業所名.Top + .grp訪問介護事業所名.Height + 10

            ' The doctor group always ends the normal right column.
            .grp14指示医師.Top = .grp訪問介護事業所への指示.Top + .grp訪問介護事業所への指示.Height + 10

        End With

    End Sub
    Private Sub クライアントForm_TextSizeChanged_Left_特別(ByVal sender As Object, ByVal e As EventArgs)

        With Me.クライアントForm
            ' The special layout's left column holds the period control followed by sections 2 and
            ' 3, each 10 pixels apart.
            .My訪問看護指示期間.Top = 8 - .pnl特別訪問看護指示書.VerticalScroll.Value
            .grp特別2_病状主訴.Top = .My訪問看護指示期間.Top + .My訪問看護指示期間.Height + 10
            .grp特別2_病状主訴.Height = .Ttxt特別2_病状主訴.Top + .Ttxt特別2_病状主訴.Height + 10
            .grp特別3_留意事項及び指示事項.Top = .grp特別2_病状主訴.Top + .grp特別2_病状主訴.Height + 10
            .grp特別3_留意事項及び指示事項.Height = .Ttxt特別3_留意事項及び指示事項.Top + .Ttxt特別3_留意事項及び指示事項.Height + 10


        End With
    End Sub
    Private Sub クライアントForm_TextSizeChanged_Right_特別(ByVal sender As Object, ByVal e As EventArgs)

        With Me.クライアントForm

            ' The special layout's right column holds sections 4 and 5, with the doctor group
            ' below them.
            .grp特別4_点滴注射指示内容.Top = 8 - .pnl特別訪問看護指示書.VerticalScroll.Value
            .grp特別4_点滴注射指示内容.Height = .Ttxt特別4_点滴注射指示内容.Top + .Ttxt特別4_点滴注射指示内容.Height + 10
            .grp特別5_緊急時の連絡先等.Top = .grp特別4_点滴注射指示内容.Top + .grp特別4_点滴注射指示内容.Height + 10
            .grp特別5_緊急時の連絡先等.Height = .Ttxt特別5_緊急時の連絡先等.Top + .Ttxt特別5_緊急時の連絡先等.Height + 10

            .grp14指示医師.Top = .grp特別5_緊急時の連絡先等.Top + .grp特別5_緊急時の連絡先等.Height + 10

        End With
    End Sub
    ''' <summary>
    ''' Same stacking as the normal left column, but it ends with the psychiatric sections 5 and 6
    ''' instead of sections 5 to 7.
    ''' </summary>
    Private Sub クライアントForm_TextSizeChanged_Left_精神(ByVal sender As Object, ByVal e As EventArgs)
        Dim i最大 As Integer
        With Me.クライアントForm
            .My訪問看護指示期間.Top = 8 - .pnl精神訪問看護指示書.VerticalScroll.Value
            .My医療主たる傷病_指示書.Top = .My訪問看護指示期間.Top + .My訪問看護指示期間.Height + 10
            .grp精神_現在の状況.Top = .My医療主たる傷病_指示書.Top + .My医療主たる傷病_指示書.Height + 10

            .grp精神3_病状治療状態.Height = .Ttxt精神3_病状治療状態.Top + .Ttxt精神3_病状治療状態.Height + 10
            .grp4薬剤情報.Top = .grp精神3_病状治療状態.Top + .grp精神3_病状治療状態.Height + 10
            .btn削除_薬剤情報.Top = .List登録済_薬剤情報.Top + .List登録済_薬剤情報.Height + 5
            .btn登録_薬剤情報.Top = .btn削除_薬剤情報.Top
            .btn編集_薬剤情報.Top = .btn削除_薬剤情報.Top
            s_show薬剤_行数情報()
            .txt4_0薬剤名.Top = .List登録済_薬剤情報.Top + .List登録済_薬剤情報.Height + 30
            .lbl4_0薬剤名.Top = .List登録済_薬剤情報.Top + .List登録済_薬剤情報.Height + 30
            .grp4_1用量.Top = .List登録済_薬剤情報.Top + .List登録済_薬剤情報.Height + 60
            .grp4_2用法.Top = .grp4_1用量.Top
            .grp4_3期間.Top = .grp4_1用量.Top
            .grp4_4備考.Top = .grp4_1用量.Top
            .grp4_1用量.Height = .Ttxt4_1用量.Top + .Ttxt4_1用量.Height + 10
            .grp4_2用法.Height = .Ttxt4_2用法.Top + .Ttxt4_2用法.Height + 10
            .grp4_3期間.Height = .Ttxt4_3期間.Top + .Ttxt4_3期間.Height + 10
            .grp4_4備考.Height = .Ttxt4_4備考.Top + .Ttxt4_4備考.Height + 10
            i最大 = .grp4_1用量.Top + .grp4_1用量.Height
            i最大 = Math.Max(i最大, .grp4_2用法.Top + .grp4_2用法.Height)
            i最大 = Math.Max(i最大, .grp4_3期間.Top + .grp4_3期間.Height)
            i最大 = Math.Max(i最大, .grp4_4備考.Top + .grp4_4備考.Height)

            .grp4薬剤情報.Height = i最大 + 10
            .grp精神5_病識.Top = .grp4薬剤情報.Top + .grp4薬剤情報.Height + 10
            .grp精神_治療の受入.Height = .Ttxt精神5_病識.Top + .Ttxt精神5_病識.Height + 10
            ' The awareness box is as tall as the diagnosis-notice group's bottom plus the
            ' treatment-acceptance group's height plus 10.
            .grp精神5_病識.Height = .grp精神_病名告知.Top + .grp精神_病名告知.Height + .grp精神_治療の受入.Height + 10
            .grp精神_訪問に関する条件.Top = .grp精神5_病識.Top + .grp精神5_病識.Height + 10
            .grp精神_複数名訪問の必要な理由.Height = .Ttxt精神_複数名訪問理由_その他内容.Top + .Ttxt精神_複数名訪問理由_その他内容.Height + 10
            ' The visit-condition sub-boxes stack with 5-pixel gaps.
            .grp精神_短時間訪問の必要性.Top = .grp精神_複数名訪問の必要な理由.Top + .grp精神_複数名訪問の必要な理由.Height + 5
            .grp精神_複数回訪問の必要性.Top = .grp精神_短時間訪問の必要性.Top + .grp精神_短時間訪問の必要性.Height + 5
            .grp精神_訪問に関する条件.Height = .grp精神_複数回訪問の必要性.Top + .grp精神_複数回訪問の必要性.Height + 10
            .grp精神6_日常生活自立度.Top = .grp精神_訪問に関する条件.Top + .grp精神_訪問に関する条件.Height + 10
            ' The outer box is padded with grp精神3's top offset, as in the normal layout.
            .grp精神_現在の状況.Height = .grp精神3_病状治療状態.Top + .grp精神6_日常生活自立度.Top + .grp精神6_日常生活自立度.Height

        End With
    End Sub
    Private Sub クライアントForm_TextSizeChanged_Right_精神(ByVal sender As Object, ByVal e As EventArgs)

        With Me.クライアントForm
            ' The facility box starts the psychiatric right column.
            .grp施設名.Top = 8 - .pnl精神訪問看護指示書.VerticalScroll.Value
            .grp精神7_治療の目標.Top = .grp施設名.Top + .grp施設名.Height + 10
            .grp精神7_治療の目標.Height = .Ttxt精神7_治療の目標.Top + .Ttxt精神7_治療の目標.Height + 10
            .grp精神8_留意事項及び指示事項.Top = .grp精神7_治療の目標.Top + .grp精神7_治療の目標.Height + 5
            .grp精神8_1_生活習慣リズム.Height = .Ttxt精神8_1_生活習慣リズム.Top + .Ttxt精神8_1_生活習慣リズム.Height + 10
            .grp精神8_2_生活技術等.Top = .grp精神8_1_生活習慣リズム.Top + .grp精神8_1_生活習慣リズム.Height + 10
            .grp精神8_2_生活技術等.Height = .Ttxt精神8_2_生活技術等.Top + .Ttxt精神8_2_生活技術等.Height + 10
            .grp精神8_3_対人関係.Top = .grp精神8_2_生活技術等.Top + .grp精神8_2_生活技術等.Height + 10
            .grp精神8_3_対人関係.Height = .Ttxt精神8_3_対人関係.Top + .Ttxt精神8_3_対人関係.Height + 10
            .grp精神8_4_社会資源活用.Top = .grp精神8_3_対人関係.Top + .grp精神8_3_対人関係.Height + 10
            .grp精神8_4_社会資源活用.Height = .Ttxt精神8_4_社会資源活用.Top + .Ttxt精神8_4_社会資源活用.Height + 10
            .grp精神8_5_薬物療法継続への援助.Top = .grp精神8_4_社会資源活用.Top + .grp精神8_4_社会資源活用.Height + 10
            .grp精神8_5_薬物療法継続への援助.Height = .TTxt精神8_5_薬物療法継続への援助.Top + .TTxt精神8_5_薬物療法継続への援助.Height + 10
            .grp精神8_6_身体合併症の発症悪化の防止.Top = .grp精神8_5_薬物療法継続への援助.Top + .grp精神8_5_薬物療法継続への援助.Height + 10
            .grp精神8_6_身体合併症の発症悪化の防止.Height = .TTxt精神8_6_身体合併症の発症悪化の防止.Top + .TTxt精神8_6_身体合併症の発症悪化の防止.Height + 10
            .grp精神8_7_その他.Top = .grp精神8_6_身体合併症の発症悪化の防止.Top + .grp精神8_6_身体合併症の発症悪化の防止.Height + 10
            .grp精神8_7_その他.Height = .Ttxt精神8_7_その他.Top + .Ttxt精神8_7_その他.Height + 10

            ' The section 8 box is the sum of its seven sub-box heights plus 90 pixels of gaps and
            ' margins.
            .grp精神8_留意事項及び指示事項.Height = .grp精神8_1_生活習慣リズム.Height + .grp精神8_2_生活技術等.Height + .grp精神8_3_対人関係.Height + .grp精神8_4_社会資源活用.Height + .grp精神8_5_薬物療法継続への援助.Height + .grp精神8_6_身体合併症の発症悪化の防止.Height + _
                                                    .grp精神8_7_その他.Height + 60 + 30

            .grp精神9_緊急時の連絡先.Top = .grp精神8_留意事項及び指示事項.Top + .grp精神8_留意事項及び指示事項.Height + 10
            .grp精神9_緊急時の連絡先.Height = .Ttxt精神9_緊急時の連絡先.Top + .Ttxt精神9_緊急時の連絡先.Height + 10
            .grp精神10_不在時の対応法.Top = .grp精神9_緊急時の連絡先.Top + .grp精神9_緊急時の連絡先.Height + 10
            .grp精神10_不在時の対応法.Height = .Ttxt精神10_不在時の対応法.Top + .Ttxt精神10_不在時の対応法.Height + 10
            .grp精神_主治医との情報交換の手段.Top = .grp精神10_不在時の対応法.Top + .grp精神10_不在時の対応法.Height + 10
            .grp精神_主治医との情報交換の手段.Height = .Ttxt精神_主治医との情報交換の手段.Top + .Ttxt精神_主治医との情報交換の手段.Height + 10


            .grp精神11_特記すべき留意事項.Top = .grp精神_主治医との情報交換の手段.Top + .grp精神_主治医との情報交換の手段.Height + 10
            .grp精神11_特記すべき留意事項.Height = .Ttxt精神11_特記すべき留意事項.Top + .Ttxt精神11_特記すべき留意事項.Height + 10


            ' The doctor group always ends the psychiatric right column.
            .grp14指示医師.Top = .grp精神11_特記すべき留意事項.Top + .grp精神11_特記すべき留意事項.Height + 10

        End With
    End Sub

    ''' <summary>
    ''' Checks the preconditions, saves unsaved edits, asks through a dialog for the date, the link,
    ''' the kind and whether to copy, then prepares either an empty record or a copy of the current
    ''' one.
    ''' </summary>
    Public Overrides Sub Click_新規ボタン(ByVal sender As Object, ByVal e As EventArgs)
        PropLog.Debugログ出力(vbCrLf & "訪問看護指示書＞画面クラス　新規ボタン押下　：" & _
                              mData.FK_利用者 & "(" & mData.利用者_氏名 & ") PK_指示書：" & mData.PK_指示書基準)

        ' 新規ボタンClick時_判定 returns True when creation must stop, either because no user is selected
        ' or because no basic information exists.
        If 新規ボタンClick時_判定() Then Return
        Is複写 = False

        ' The status is set to not saved before the save attempt, so that having nothing to save
        ' still lets creation continue.
        mClick保存ボタン_ステータス = en.保存ボタン_ステータス.保存されていない
        If IsUpdate = True Then
            Click_保存ボタン(Nothing, Nothing)
        End If
        ' Creation goes on only if the save succeeded or no save was needed; any other status
        ' means the save was cancelled or failed.
        If mClick保存ボタン_ステータス = en.保存ボタン_ステータス.保存済み OrElse _
            mClick保存ボタン_ステータス = en.保存ボタン_ステータス.保存されていない Then '保存処理が行われない場合は、上で保存ボタンの処理キャンセル。
            Dim IsNew = True
            ' The dialog is told how many instructions already exist.
            Dim f新規ボタンClick時のダイヤログ As New dlg提供サービス計画_訪問看護_新規作成(画面_DataSelectList.Items.Count, False)
            ' Cancel stops creation with the current record untouched.
            If f新規ボタンClick時のダイヤログ.ShowDialog = Windows.Forms.DialogResult.Cancel Then Return
            Me.NewDate = f新規ボタンClick時のダイヤログ.p新規作成日
            Me.pBase基本情報 = f新規ボタンClick時のダイヤログ.p紐付け元_基本情報データ
            Me.m新規作成時の区分指定 = f新規ボタンClick時のダイヤログ.mSelected区分
            ' A ticked copy option keeps the current record's data instead of clearing it.
            If f新規ボタンClick時のダイヤログ.btn複写.Checked = True Then
                IsNew = False
            End If

            If IsNew = True Then
                ' For a new record the screen is cleared, the empty data pushed to it, every
                ' control except the page buttons enabled and New, Save and Delete disabled.
                Call InvokeClearData()
                Call InvokeData2Screen()
                初期状態_コントロール全有効化(True, m無視するコントロール)
                SetForm新規ボタン(False)
                SetForm保存ボタン(False)
                SetForm削除ボタン(False)
            Else
                ' For a copy, the update key the base data carried over from its source is
                ' cleared, and the copy-specific steps then run.
                Is複写 = True
                Getデータ_基本().更新キー = ""
                新規作成のデータ複写後の処理()
                SetForm新規ボタン(False)
                SetForm削除ボタン(False)
            End If
            SetForm印刷ボタン(False)
            画面_DataSelectList.Enabled = False
            ' The flag is raised only while the picker is reset to no selection, so that
            ' クライアントForm_DataListSelected clears the drug list for this case.
            mIs新規作成中 = True
            画面_DataSelectList.SelectedIndex = -1
            mIs新規作成中 = False
            If Is複写 Then
                ' A copy already holds data, so it is marked changed straight away and the month
                ' combo is locked.
                Me.IsUpdate = True
                画面_cmb対象年月.Enabled = False
            Else
                新規作成時の処理()
            End If

            ' The index is reset before the after-click work picks the kind layout.
            mSelIndex = 0
            Invoke新規ボタンクリック後の処理()

        End If
    End Sub
    ''' <summary>
    ''' 画面クラスでのデータ複写実行後処理
    ''' </summary>
    ''' <remarks>個別要素のデータコピー</remarks>
    Public Overrides Sub 新規作成のデータ複写後の処理()
        ' The copied record still carries its source's drug key, so the source's drug rows are
        ' loaded into it here.
        MyBase.新規作成のデータ複写後の処理()

        'mViewList()でコピーされた内容は更新キーが複写元と同じ
        mData.s_Load薬剤(Nothing)
        If 0 < mData._pCls薬剤リスト.Count Then
            ' When rows exist, SaveData_Lock直後 runs first with a new cAdo; the loop then copies
            ' the resulting PK_指示書基準 into every row.
            mData.SaveData_Lock直後(New FCLib.cAdo(False), True)
            For Each cls薬剤 As cデータ_提供サービス計画書_訪問看護指示書_薬剤 In mData._pCls薬剤リスト
                ' Each row gets the copy's foreign key, a fresh PK from the counter and a new GUID
                ' update key, and is flagged for saving, so the source's rows are never reused as
                ' they are.
                cls薬剤.FK_指示書基準 = mData.PK_指示書基準
                cls薬剤.PK_薬剤 = _New薬剤cnt
                _New薬剤cnt += 1
                cls薬剤.更新キー = System.Guid.NewGuid.ToString
                cls薬剤._IsUpdate = True
            Next
        End If

        クライアントForm_薬剤_Added()

    End Sub


    ''' <summary>
    ''' データ複写後、画面項目への反映を行う
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub Invoke新規ボタンクリック後の処理()
        MyBase.Invoke新規ボタンクリック後の処理()
        With クライアントForm
            ' A new record's change date starts as today.
            .DateS計画変更日._My日付 = Today
            ' The kind chosen in the dialog selects the layout, the insurance radios and the
            ' label. Plain 通常指示書 means care insurance, where 定期巡回 is shown; 通常指示書_医療保険 means
            ' medical insurance.
            Select Case m新規作成時の区分指定
                Case My訪問看護指示期間.en訪問看護指示書区分.通常指示書
                    クライアントForm_通常指示書Click(.btn通常指示書, Nothing)
                    .rdo介護_訪問看護指示書.Checked = True
                    .rdo医療_訪問看護指示書.Checked = False
                    s_Disable区分s()
                    .lbl区分.Text = "指示書（介護保険）"
                    .chk定期巡回.Visible = True
                    クライアントForm_TextSizeChanged_Left(Nothing, Nothing)
                    クライアントForm_TextSizeChanged_Right(Nothing, Nothing)
                Case My訪問看護指示期間.en訪問看護指示書区分.通常指示書_医療保険

                    クライアントForm_通常指示書Click(.btn通常指示書, Nothing)
                    .rdo介護_訪問看護指示書.Checked = False
                    .rdo医療_訪問看護指示書.Checked = True
                    s_Disable区分s()
                    .lbl区分.Text = "指示書（医療保険）"
                    .chk定期巡回.Visible = False
                    クライアントForm_TextSizeChanged_Left(Nothing, Nothing)
                    クライアントForm_TextSizeChanged_Right(Nothing, Nothing)

                Case My訪問看護指示期間.en訪問看護指示書区分.特別指示書
                    クライアントForm_特別指示書Click(.btn特別指示書, Nothing)
                    .rdo介護_訪問看護指示書.Checked = False
                    .rdo医療_訪問看護指示書.Checked = True
                    s_Disable区分s()
                    .lbl区分.Text = "特別指示書"
                    .chk定期巡回.Visible = False
                    クライアントForm_TextSizeChanged_Left_特別(Nothing, Nothing)
                    クライアントForm_TextSizeChanged_Right_特別(Nothing, Nothing)
                Case My訪問看護指示期間.en訪問看護指示書区分.精神指示書
                    クライアントForm_精神指示書Click(.btn精神指示書, Nothing)
                    .rdo介護_訪問看護指示書.Checked = False
                    .rdo医療_訪問看護指示書.Checked = True
                    s_Disable区分s()
                    .lbl区分.Text = "精神指示書"
                    .chk定期巡回.Visible = False
                    クライアントForm_TextSizeChanged_Left_精神(Nothing, Nothing)
                    クライアントForm_TextSizeChanged_Right_精神(Nothing, Nothing)
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Once a kind is set it cannot be changed on screen: the kind buttons and insurance radios are
    ''' disabled and hidden, and only the fixed label remains visible.
    ''' </summary>
    Private Sub s_Disable区分s()
        With クライアントForm
            .rdo介護_訪問看護指示書.Enabled = False
            .rdo医療_訪問看護指示書.Enabled = False
            .btn通常指示書.Enabled = False
            .btn特別指示書.Enabled = False
            .btn精神指示書.Enabled = False

            .rdo介護_訪問看護指示書.Visible = False
            .rdo医療_訪問看護指示書.Visible = False
            .btn通常指示書.Visible = False
            .btn特別指示書.Visible = False
            .btn精神指示書.Visible = False
            .grp保険区分.Visible = False
            .lbl区分.Visible = True


            .lbl区分.Refresh()
        End With
    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Click後_利用者Change()
        ' After a user change the base reloads, and the drug list box and numbering are cleared so
        ' no rows from the previous user remain.
        MyBase.カテゴリ別共通リスト_Click後_利用者Change()
        With クライアントForm
            .List登録済_薬剤情報.Items.Clear()
            If fc._IsDebug Then
                PropLog.Debugログ出力("訪問看護指示書＞画面クラス薬剤リストクリア(利用者change)：" & mData.FK_利用者 & "(" & mData.利用者_氏名 & ") PK_指示書：" & mData.PK_指示書基準)
            End If
            .List登録済_薬剤情報.Refresh()

        End With
        _New薬剤cnt = 0

    End Sub

    Public Overrides Sub クライアントform_対象年月MouseUp(ByVal sender As Object, ByVal e As EventArgs)
        With クライアントForm
            Dim tipMsg As String = "指示期間・点滴指示期間" & vbCrLf & _
                    "を対象に絞り込みます"
            ' The tooltip stays up for 10000 ms, that is, 10 seconds.
            .ToolTip1.Show(tipMsg, Me.画面_cmb対象年月, 10000)
        End With

    End Sub

    ''' <summary>
    ''' Writes the start and end of the user's latest instruction into the user master row; with
    ''' Is特別 only special instructions are considered, and the dedicated 特別 columns are written. It
    ''' uses the caller's open connection and does nothing when that is Nothing.
    ''' </summary>
    Public Shared Sub s_Set最新指示書期間(ByVal iLockedAdo As FCLib.cAdo, ByVal iFK_利用者 As String, Optional ByVal Is特別 As Boolean = False)
        Dim pAdo As FCLib.cAdo
        Dim sDate, eDate As Date
        ' Assigning Nothing to a Date gives Date.MinValue, which marks "no instruction found".
        eDate = Nothing
        sDate = Nothing
        pAdo = iLockedAdo
        If pAdo Is Nothing Then Return
        ' Only the single newest instruction is read: ORDER BY start descending, then end
        ' descending.
        Dim sql As String = String.Format("Select Top(1) * From [{0}] {1} [FK_利用者] = '{2}'", DB_TBL_NAME, FCLib.mAdo.AdoMakeSqlWhere("", False), iFK_利用者)
        If Is特別 Then
            ' The kind is stored under the enum member's name, so the filter compares against that
            ' text.
            sql &= String.Format(" and [指示書区分] = '{0}'", [Enum].GetName(GetType(My訪問看護指示期間.en訪問看護指示書区分), My訪問看護指示期間.en訪問看護指示書区分.特別指示書))
        End If
        sql &= "Order by  指示書期間_開始 desc, 指示書期間_終了 desc"
        pAdo.GetRs(sql)
        If pAdo.EOF = False Then
            eDate = pAdo.GetDate("指示書期間_終了")
        End If
        ' The start date is read only when an end date was found; with no instruction, both dates
        ' stay at Date.MinValue and are still passed to SetDate.
        If DateTime.MinValue <> eDate Then
            sDate = pAdo.GetDate("指示書期間_開始")
        End If
        ' The user's master row is then opened for update on the same connection; if it is
        ' missing, nothing is written.
        pAdo.GetRs_Update("M_利用者_個人", String.Format("[PK_利用者] = '{0}'", iFK_利用者))
        If pAdo.EOF = False Then
            If Is特別 Then
                pAdo.SetDate("訪問看護指示書_最新期間_開始日_特別", sDate)
                pAdo.SetDate("訪問看護指示書_最新期間_終了日_特別", eDate)
                pAdo.Update()
            Else
                pAdo.SetDate("訪問看護指示書_最新期間_開始日", sDate)
                pAdo.SetDate("訪問看護指示書_最新期間_終了日", eDate)
                pAdo.Update()
            End If
        End If

    End Sub
    Public Overrides Sub クライアントform_年月SelectedChanged(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.クライアントform_年月SelectedChanged(sender, e)
        ' mSelIndex of -1 means no record is selected, and then every kind panel and its related
        ' controls are disabled.
        Dim IsTrue As Boolean = -1 <> mSelIndex
        With クライアントForm
            .pnl訪問看護指示書.Enabled = IsTrue
            .pnl特別訪問看護指示書.Enabled = IsTrue
            .pnl精神訪問看護指示書.Enabled = IsTrue

            .GroupBox3.Enabled = IsTrue
            .GroupBox1.Enabled = IsTrue
            .lbl区分.Enabled = IsTrue
            .chk定期巡回.Enabled = IsTrue
        End With
    End Sub

    ''' <summary>
    ''' 〈例〉新規作成ボタンクリック時の入力の判定
    ''' </summary>
    ''' <returns>入力判定結果False=期待通り True=期待通りでない</returns>
    ''' <remarks>abstract派生クラス</remarks>
    Public Overrides Function 新規ボタンClick時_判定() As Boolean

        ' True tells the caller to stop; each failing check shows its own message first.
        If mFirstCare_共通情報.Selected利用者Key = "" Then
            MsgBox("利用者が選択されていません。")
            Return True
        End If
        If mKihonList.Length = 0 Then
            MsgBox("基本情報が１件も登録されていません。")
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Checks the period control first and moves focus to the offending date when it fails, then
    ''' checks the oxygen range, and finally defers to the base check.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean

        Dim flag As My訪問看護指示期間.en看護指示期間状態
        flag = クライアントForm.My訪問看護指示期間.f_Is指示期間OK()

        ' On success the end dates are copied from the control into mData before the remaining
        ' checks run.
        If flag = My訪問看護指示期間.en看護指示期間状態.OK Then
            mData.指示書期間_終了 = クライアントForm.My訪問看護指示期間.MyD指示期間_終了._My日付
            mData.点滴期間_終了 = クライアントForm.My訪問看護指示期間.MyD点滴期間_終了._My日付
        Else
            With クライアントForm.My訪問看護指示期間
                ' Each failure state focuses a different date box; the method returns False
                ' without a message of its own.
                Select Case flag
                    Case My訪問看護指示期間.en看護指示期間状態.開始日未入力_看護
                        .MyD指示期間_開始.Focus()
                    Case My訪問看護指示期間.en看護指示期間状態.開始日未入力_点滴
                        .MyD点滴期間_開始.Focus()
                    Case My訪問看護指示期間.en看護指示期間状態.時間逆転_看護
                        .MyD指示期間_終了.Focus()
                    Case My訪問看護指示期間.en看護指示期間状態.時間逆転_点滴
                        .MyD点滴期間_終了.Focus()
                End Select
            End With

            Return False
        End If

        With クライアントForm
            ' An oxygen range with an end but no start is rejected while the oxygen box is ticked;
            ' the message is built from the group and checkbox captions.
            If .chk酸素療法.Checked AndAlso _
                      .MyNum酸素療法_値.Text = "" AndAlso _
                      .MyNum酸素療法_値_範囲終了.Text <> "" Then
                MsgBox("「" & .grp7装着使用医療機器等.Text & _
                        "の" & Replace(.chk酸素療法.Text, "(", "") & "」の開始が未入力です。")
                .MyNum酸素療法_値.Focus()
                Return False
            End If
        End With


        Return MyBase.IsDataOK(isNew)

    End Function

    Public Overrides Sub Click_削除ボタン(ByVal sender As Object, ByVal e As EventArgs)
        PropLog.Debugログ出力(vbCrLf & "訪問看護指示書＞画面クラス　削除ボタン押下　：" & _
                              mData.FK_利用者 & "(" & mData.利用者_氏名 & ") PK_指示書：" & mData.PK_指示書基準)
        ' Deleting an instruction also deletes every dependent record listed in the message, so a
        ' Yes answer is required.
        Dim mbox = MsgBox("削除しますか？" & vbCrLf & _
                          "削除すると、指定の訪問看護指示書に対して作成した以下の記録が全て同時に削除されます。" & vbCrLf & vbCrLf & _
                          "・訪問看護計画書" & vbCrLf & "・訪問看護記録書Ⅰ" & vbCrLf & "・訪問看護記録書Ⅱ" & vbCrLf & "・訪問看護報告書" & vbCrLf & "・訪問看護情報提供書" & vbCrLf & vbCrLf & _
                          "削除後は元の状態に戻すことはできません。よろしいですか？", MsgBoxStyle.YesNo)

        If mbox = MsgBoxResult.No Then
            Exit Sub
        ElseIf mbox = MsgBoxResult.Yes Then
            Dim fc更新情報 As String = ""
            Dim fc更新時間 As Date
            ' If another user updated the record after it was loaded, their PC and update time are
            ' shown and nothing is deleted.
            If Is他のユーザにすでに更新されているかのチェック(fc更新情報, fc更新時間) Then
                PropMsg.Show("1812", MsgBoxStyle.OkOnly, String.Format("更新したPC[ {0} ], 更新時間：{1}", fc更新情報, fc.d日付関係.和暦YMDHM(fc更新時間)))

                Return
            End If
            ' The screen is cleared only after a successful delete.
            If InvokeDeleteData() Then
                InvokeClearData()
            End If
        End If


        ' After a delete the changed flag is False, so the lists are reloaded, the month filter
        ' cleared and the first remaining record, if any, selected.
        If IsUpdate = False Then

            mSelIndex = 0
            Me.クライアントForm_Myプログラム開始()
            画面_cmb対象年月.SelectedIndex = -1
            画面_DataSelectList.SelectedIndex = fc.ToInt(IIf(画面_DataSelectList.Items.Count > 0, 0, -1).ToString, True)
        End If

    End Sub

End Class
