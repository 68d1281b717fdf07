' Runs the visiting-nursing care-plan screen. It binds the form's controls to one plan record
' (mData), lists the selected user's plans that match a loaded instruction sheet, and builds the
' print object from that filtered list. Two child lists on the record, problem/solution entries
' and treatment entries, are added, edited and removed through dialogs. After each change the list
' boxes are rebuilt in sorted order, removed entries move to a delete list, and the printable line
' count is checked. Layout handlers restack the group boxes whenever a text box resizes; which
' sections appear depends on the instruction-sheet type label and mIsH26年度版様式で作成. Plans whose
' problem/solution text is stored in the older single-text form are split into entries when they
' are shown.
Option Strict Off
Option Explicit On

Imports FCLib

Imports FirstCareV5.GlobalVariables
Imports FirstCareV5.Gs

Public Class c提供サービス計画書_訪問看護計画書
    Inherits c提供サービス計画_訪問看護Renew_画面_基本Class

    '--------------------------------------------------------------------------------------------------------------
    '
    '   1.印刷クラスのインスタンス
    '
    '
    '
    '--------------------------------------------------------------------------------------------------------------
    Private m印刷処理クラス As Abstract提供サービス計画書_印刷_訪問看護_指示書以降
    ''' <summary>
    ''' Buffer refilled each time the print object is created; it holds the current view list typed
    ''' as plan records so it can be handed over as an array.
    ''' </summary>
    Private MyList As New List(Of cデータ_提供サービス計画書_訪問看護計画書)

    '----------------------------------------------------------------------------------------
    Protected Overrides Sub Create印刷処理クラスインスタンス()
        ' '----------------------------------------------------------------------
        ' 表示データを印刷データに変換
        MyList.Clear()
        For Each dt As cデータ_基本 In mViewList
            MyList.Add(dt)
        Next
        '----------------------------------------------------------------------
        '作成
        m印刷処理クラス = New c提供サービス計画書_印刷_訪問看護_指示書以降_計画書( _
                        クライアントForm, _
                        mFirstCare_共通情報.Selected利用者Key, _
                        mKihonList, _
                        mSelIndex, _
                        mData, _
                        mData.計画書番号Renew, _
                        "訪問看護計画書", _
                        mShizisyoList, _
                        MyList.ToArray, _
                        mTelriviaModule.m提供計画書_計画書SelectedKey _
                        )
    End Sub

    '----------------------------------------------------------------------------------------
    Protected Overrides ReadOnly Property 印刷処理クラス() As I印刷_計画書系_基本
        Get
            ' Within this class m印刷処理クラス is assigned only in Create印刷処理クラスインスタンス, so it is Nothing
            ' until that has run.
            Return m印刷処理クラス
        End Get
    End Property

    '----------------------------------------------------------------------------------------
    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    '--------------------------------------------------------------------------------------------------------------
    '
    '   2. クライアントフォーム関連
    '
    '
    '
    '--------------------------------------------------------------------------------------------------------------

    '--------------------------------------------------------------------------
    Private WithEvents クライアントForm As New f提供サービス計画書_訪問看護計画書
    ''' <summary>
    ''' After this the reference is gone, and every 画面_ property and handler below that reads
    ''' クライアントForm would hit a null reference.
    ''' </summary>
    Public Overrides Sub クライアントForm_Nothing()
        Me.クライアントForm = Nothing
    End Sub

    '--------------------------------------------------------------------------
    Public Overrides ReadOnly Property 画面_提供_Form() As System.Windows.Forms.Form
        Get
            ' The 画面_ properties give the base class the concrete controls of this form, so its
            ' shared list, selection and layout logic can work on them without knowing the form
            ' type.
            Return クライアントForm
        End Get
    End Property

    '--------------------------------------------------------------------------
    Public Overrides ReadOnly Property 画面_提供_利用者パネル() As FirstCareV5.My利用者パネル
        Get
            Return クライアントForm.My利用者パネル1
        End Get
    End Property

    '------------------------------------------------------------------------------
    ' 年月日リストコントロール
    Public Overrides ReadOnly Property 画面_提供_DataSelectList() As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmb計画書作成日
        End Get
    End Property

    '------------------------------------------------------------------------------
    ' ページ切り替えコントロール
    Public Overrides ReadOnly Property 画面_提供_Pagebuttons() As FirstCareV5.My提供サービス計画書ページ切り替え_訪問看護
        Get
            Return クライアントForm.My提供サービス計画書ページ切り替え_訪問看護1
        End Get
    End Property

    '------------------------------------------------------------------------------
    Public Overrides ReadOnly Property 画面_cmb対象年月() As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmb対象年月
        End Get
    End Property

    '------------------------------------------------------------------------------
    Public Overrides ReadOnly Property 画面_指示期間ラベル() As System.Windows.Forms.Label
        Get
            Return Me.クライアントForm.lbl指示期間_表示用
        End Get
    End Property

    '------------------------------------------------------------------------------
    Public Overrides ReadOnly Property 画面_指示書種類ラベル() As System.Windows.Forms.Label
        Get
            Return Me.クライアントForm.lbl指示書種類_表示用
        End Get
    End Property

    '------------------------------------------------------------------------------
    ' 2013年9月追加 外泊時、非表示にするため
    Public Overrides ReadOnly Property 画面_区分ラベル() As System.Windows.Forms.Label
        Get
            Return Me.クライアントForm.lbl区分
        End Get
    End Property

    '  2015年度版対応 : 作成者1,2 追加
    Public Overrides ReadOnly Property 作成者1コンボボックス() As System.Windows.Forms.ComboBox
        Get
            ' 作成者1 and 作成者2 map onto ComboBox1 and ComboBox2. InvokeLoadData and
            ' Invoke新規ボタンクリック後の処理 show the second one only when the instruction type label
            ' contains 介護.
            Return Me.クライアントForm.ComboBox1
        End Get
    End Property
    '  2015年度版対応 : 作成者1,2 追加
    Public Overrides ReadOnly Property 作成者2コンボボックス() As System.Windows.Forms.ComboBox
        Get
            Return Me.クライアントForm.ComboBox2
        End Get
    End Property

    '--------------------------------------------------------------------------------------------------------------
    '
    '   3. DBテーブル関連
    '
    '
    '
    '--------------------------------------------------------------------------------------------------------------
    Public Const DB_TBL_NAME As String = "T_サービス計画_提供_訪問看護計画書"
    ''' <summary>
    ''' The single record bound to the screen. It also owns the two child lists and their delete
    ''' lists that the list-box handlers below edit in place.
    ''' </summary>
    Private mData As cデータ_提供サービス計画書_訪問看護計画書
    ''' <summary>
    ''' Backing field of _New問題cnt, the PK_問題点解決策 value given to the next new problem/solution
    ''' entry. It is reset to 0 on clear, on user change and when a list is reloaded. It is raised
    ''' above the highest existing PK when the register button is pressed.
    ''' </summary>
    Private mNew問題cnt As Integer
    Private Property _New問題cnt As Integer
        Get
            Return mNew問題cnt
        End Get
        Set(value As Integer)
            mNew問題cnt = value
        End Set
    End Property
    ''' <summary>
    ''' Same role as _New問題cnt, but for PK_処置の内容 of treatment entries.
    ''' </summary>
    Private Property _New処置の内容cnt As Integer
    Private mStr問題点解決策リスト As List(Of String)
    Private mStr処置の内容リスト As List(Of String)

    '--------------------------------------------------------------------------------------------------------------
    Public Sub New()
        mIsH26年度版様式で作成 = True
        ' Reads back the index that クライアントForm_DataListSelected stored in mBrivariaModule, so the
        ' screen starts on the plan index last chosen there.
        mSelIndex = mBrivariaModule.m提供計画書_計画書SelectedIndex

        ' ユーザーコントロールの追加のので始末
        ReDim m無視するコントロール(0)
        ' The page-switch user control is the only entry in m無視するコントロール.
        m無視するコントロール(0) = 画面_提供_Pagebuttons

        ' Handlers are wired before the form is handed to Run and before the controls are filled,
        ' so the value-changed and size-changed handlers are already in place for every later
        ' load.
        AddHandler_Sub()

        '--------------------------------------------------------------------------------
        ' イベントでクライアントFormをとり出すようにするため
        Run.クライアントForm = Me.クライアントForm
        Run.クライアントFormLoadCompeted = True

        ' クライアントフォーム画面コントロール
        Dim Cols As List(Of cItemData) = MyBase.CreateControlList()
        bcInitCombo(Me.クライアントForm.cmb対象年月)

        ' DB関連
        ' 格納場所(テーブル名)．Key1．Key2．Key3．素のカラム名  を渡せばＯＫ
        ' 「変数名記述」はフォームの変数名です。
        ' フォームのLoad処理時に読み込まれます。
        mBrivariaModule.SetContextMenu(DB_TBL_NAME, Cols, "")
        ' mData is built from the same control list that was passed to SetContextMenu, which ties
        ' each column of DB_TBL_NAME to its form control.
        mData = New cデータ_提供サービス計画書_訪問看護計画書(Cols, _
                                                              Me.DB_TBL_NAME)

        ' The page-switch control is told which tab to show from Run.MinorNo.
        Me.クライアントForm.My提供サービス計画書ページ切り替え_訪問看護1.タブシート_番号 = Run.MinorNo

        '---------------------------------------------------------------------------------------------------
        ' 3.利用者の「問題点と解決策」の記録

        With クライアントForm
            ' These text boxes only display the entry selected in the list; changes go through the
            ' dialog. They are made read-only, and their text is forced black so it stays
            ' readable.
            .Ttxt2_1問題点.TextBox1.ReadOnly = True
            .Ttxt2_2解決策.TextBox1.ReadOnly = True
            .Ttxt2_3評価.TextBox1.ReadOnly = True
            .Ttxt2_1問題点.ForeColor = Color.Black
            .Ttxt2_2解決策.ForeColor = Color.Black
            .Ttxt2_3評価.ForeColor = Color.Black
            .List登録済_問題点解決策.Refresh()
        End With


        ' ４．区分
        Me.s_Disable区分s()
        クライアントForm.lbl区分.Visible = False

        ' IDの最大数

        _New問題cnt = 0

        With クライアントForm
            ' The date display for the selected problem/solution entry is read-only for the same
            ' reason.
            .MyD2日付_問題点解決策.TextBox1.ReadOnly = True
        End With

        '---------------------------------------------------------------------------------------------------
        '  4.処置の内容記録
        With クライアントForm
            ' The treatment display fields follow the same pattern: read-only, black text, filled
            ' only by selecting a list row.
            .Ttxt4_1処置の内容.TextBox1.ReadOnly = True
            .Ttxt4_2衛生材料等.TextBox1.ReadOnly = True
            .Ttxt4_3必要量.TextBox1.ReadOnly = True
            .Ttxt4_1処置の内容.ForeColor = Color.Black
            .Ttxt4_2衛生材料等.ForeColor = Color.Black
            .Ttxt4_3必要量.ForeColor = Color.Black
            .List登録済_処置の内容.Refresh()
            'KeyNoカウント初期化
            _New処置の内容cnt = 0
        End With

    End Sub

    '------------------------------------------------------------------------------------------
    Public Overrides ReadOnly Property PropData() As cデータ_基本
        Get
            Return mData
        End Get
    End Property

    '------------------------------------------------------------------------------------------
    Public Overrides Sub AddHandler_Sub()
        MyBase.AddHandler_Sub()

        ' A size change of any of these text boxes reruns the layout in
        ' クライアントForm_TextSizeChanged_Left, so the groups below them move down or up.
        With クライアントForm
            ' 記入欄の大きさ変更機能
            AddHandler .Ttxt1看護リハ目標.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left

            AddHandler .Ttxt2_2解決策.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
            AddHandler .Ttxt2_1問題点.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left

            AddHandler .Ttxt訪問予定の職種.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
            AddHandler .Ttxt3備考.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left

            ' 3.問題点と解決策(1)
            AddHandler .btn登録_問題点解決策.Click, AddressOf クライアントForm_問題点解決策_登録Click
            AddHandler .btn編集_問題点解決策.Click, AddressOf クライアントForm_問題点解決策_編集Click
            AddHandler .btn削除_問題点解決策.Click, AddressOf クライアントForm_問題点解決策_削除Click
            ' Selecting a row fills the read-only display fields. The edit button then passes
            ' those fields into its dialog as starting values.
            AddHandler .List登録済_問題点解決策.SelectedIndexChanged, AddressOf クライアントForm_問題点解決策_SelectChanged

            ' ４．区分
            AddHandler .chk精神_計画書.CheckedChanged, AddressOf クライアントForm_精神ChecedChanged

            ' 入力欄に変更あらモードにする
            AddHandler .cmb対象年月data.TextChanged, AddressOf Event_値変更
            ' Text changes in both year-month combos go to Event_値変更. InvokeData2Screen saves and
            ' restores IsUpdate around refilling cmb対象年月data because of this handler.
            AddHandler .cmb対象年月.TextChanged, AddressOf Event_値変更
            ' Clicking empty panel space gives focus to the panel itself.
            AddHandler .pnl計画書.Click, AddressOf クライアントForm_BaseFocus

            ' 4.処置の内容
            AddHandler .btn登録_処置の内容.Click, AddressOf クライアントForm_処置の内容_登録Click
            AddHandler .btn編集_処置の内容.Click, AddressOf クライアントForm_処置の内容_編集Click
            AddHandler .btn削除_処置の内容.Click, AddressOf クライアントForm_処置の内容_削除Click
            AddHandler .List登録済_処置の内容.SelectedIndexChanged, AddressOf クライアントForm_処置の内容_SelectChanged

            '2016年度報酬改定対応(入力欄の大きさを変える)

            AddHandler .Ttxt4_1処置の内容.SizeChanged, AddressOf クライアントForm_処置の内容_TextSizeChanged_Left
            AddHandler .Ttxt4_2衛生材料等.SizeChanged, AddressOf クライアントForm_処置の内容_TextSizeChanged_Left
            AddHandler .Ttxt4_3必要量.SizeChanged, AddressOf クライアントForm_処置の内容_TextSizeChanged_Left

        End With

    End Sub

    '--------------------------------------------------------------------------------------------------------------
    Private Sub クライアントForm_BaseFocus(ByVal sender As Object, ByVal e As EventArgs)
        クライアントForm.pnl計画書.Focus()
    End Sub

    '--------------------------------------------------------------------------------------------------------------
    Public Overrides Sub bcInitCombo(ByVal combo As System.Windows.Forms.ComboBox)
        MyBase.bcInitCombo(combo)
    End Sub
    ''' <summary>
    ''' Rebuilds the manager combo from the cached staff. A blank first item comes first. Then each
    ''' non-null staff member with IsYuko and the 管理者 duty flag is added, shown and keyed as family
    ''' name, a space, then given name. InvokeData2Screen calls it before selecting the stored name.
    ''' </summary>
    Private Sub s_Init管理者コンボ()
        Dim Cb As ComboBox = クライアントForm.cmb管理者
        Cb.Items.Clear()
        Cb.Items.Add(New cComboData("", ""))
        For Each SData As cデータ_ログイン In mCashManager.mSyokuinJoho
            If SData IsNot Nothing AndAlso SData.IsYuko AndAlso SData.担当業務13_管理者 Then
                Cb.Items.Add(New cComboData(SData.Sei & " " & SData.Mei, SData.Sei & " " & SData.Mei))
            End If
        Next
    End Sub

    '--------------------------------------------------------------------------------------------------------------
    Public Overrides Sub InvokeEnabledControls(ByRef itemList As System.Collections.Generic.List(Of cItemData), ByVal isEnabled As Boolean)

        MyBase.InvokeEnabledControls(itemList, isEnabled)

    End Sub

    '--------------------------------------------------------------------------------------------------------------
    Private Sub クライアントForm_精神ChecedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Sets the record's flag and the title of section 1 in one place so that the saved flag
        ' and the heading match. InvokeLoadData and Invoke新規ボタンクリック後の処理 call it directly after
        ' setting the check box.
        With クライアントForm
            If .chk精神_計画書.Checked Then
                mData.Is精神計画書 = True
                .grp1看護リハビリの目標.Text = "１．看護の目標"
            Else
                mData.Is精神計画書 = False
                .grp1看護リハビリの目標.Text = "１．看護・リハビリテーションの目標"
            End If
        End With
    End Sub
    '----------------------------------------------------------------------------------------------------------
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean

        Dim ret As Boolean
        ' The extra check runs only after the base validation passes, and only for mIsH26年度版様式
        ' data or a 介護 instruction sheet.
        ret = MyBase.IsDataOK(isNew)

        If ret Then
            If True = (mData.IsH26年度版様式 Or (InStr(画面_指示書種類ラベル.Text, "介護") > 0)) Then
                Dim strWork As String
                ' Label3's text without its "の有無" suffix, used as the item name in both prompts.
                strWork = Replace(クライアントForm.Label3.Text, "の有無", "")
                ' Two cases ask the user whether to continue: RadioButton1 checked with an empty
                ' treatment list, or RadioButton2 checked with entries present. Answering No makes
                ' the check fail. With neither button checked nothing is asked.
                If True = クライアントForm.RadioButton1.Checked Then
                    '①が①なのに、項目が一つもない
                    If 0 = mData._pCls処置の内容リスト.Count Then
                        If MsgBoxResult.No = MsgBox("「" & strWork & "」が《" & クライアントForm.RadioButton1.Text & "》ですが" & "「" & _
                                              クライアントForm.grp4処置の内容.Text & "」が登録されていません。" & vbCr & vbCr & _
                                              "続行しますか？", MsgBoxStyle.Information Or MsgBoxStyle.YesNo) Then
                            ret = False
                        End If
                    End If
                ElseIf True = クライアントForm.RadioButton2.Checked Then
                    '②が①なのに、項目がある
                    If 0 < mData._pCls処置の内容リスト.Count Then
                        ' This prompt says that the treatment entries will not be printed while
                        ' RadioButton2 is chosen.
                        If MsgBoxResult.No = MsgBox("「" & strWork & "」が《" & クライアントForm.RadioButton2.Text & "》のため" & "「" & _
                                              クライアントForm.grp4処置の内容.Text & "」は印刷されません。" & vbCr & vbCr & _
                                              "続行しますか？", MsgBoxStyle.Information Or MsgBoxStyle.YesNo) Then
                            ret = False
                        End If
                    End If
                Else
                    '不定状態（有無が選ばれていない）
                End If
            End If
        End If

        Return ret

    End Function
    '--------------------------------------------------------------------------------------------------------------
    Public Overrides Function InvokeScreen2Data() As Boolean


        ' ２．計画書作成日(MyD計画作成)
        Dim myData As cComboData = CType(クライアントForm.cmb対象年月data.SelectedItem, cComboData)
        ' With nothing selected (index -1 after a clear), 対象年月_計画書 keeps its value. Otherwise the
        ' item's key is converted to an integer before the base copies the remaining fields.
        If myData IsNot Nothing Then
            Me.mData.対象年月_計画書 = fc.ToInt(myData.内部キー, False)
        End If

        Return MyBase.InvokeScreen2Data()
    End Function

    '--------------------------------------------------------------------------------------------------------------
    Public Overrides Sub InvokeMakeList( _
                Optional ByVal findStr As String = "", _
                Optional ByVal key1 As String = "", _
                Optional ByVal key2 As String = "", _
                Optional ByVal key3 As String = "", _
                Optional ByVal key4 As String = "", _
                Optional ByVal orderStr As String = "")


        ' The user key is quoted by doubling single quotes before it goes into the filter text.
        Dim strWhere As String = String.Format("[FK_利用者] = '{0}'", Replace(CStr(mFirstCare_共通情報.Selected利用者Key), "'", "''"))

        ' A non-empty findStr also restricts the rows to one target year-month, converted to an
        ' integer.
        If Not (findStr Is Nothing) AndAlso "" <> findStr Then
            strWhere = strWhere & String.Format("and [対象年月_計画書] = '{0}'", fc.ToInt(findStr, False))

        End If
        ' Rows come back newest instruction sheet first and, within a sheet, highest 計画書番号Renew
        ' first.
        Me.mViewList = cデータ_基本.MakeList(Of cデータ_提供サービス計画書_訪問看護計画書)(Me.DB_TBL_NAME, _
                                                strWhere, _
                                                "[FK_指示書基準] desc, [計画書番号Renew] desc", _
                                                "", _
                                                Nothing)
        '------------------------------------

        Dim temp As cデータ_基本() = mViewList
        ' mViewList is rebuilt in the order of mShizisyoList. Only plans whose FK_指示書基準 matches a
        ' loaded sheet are kept, and within one sheet the database order stays. Example: sheets A
        ' then B, with rows b1, a1, a2, give a1, a2, b1. Plans linked to no listed sheet are
        ' dropped.
        ReDim mViewList(-1)
        ' 基本情報に基づき、リストを作成
        Dim findCount As Integer = 0
        For Each 指示書 As cデータ_提供サービス計画書_訪問看護指示書 In mShizisyoList
            For Each kk As cデータ_提供サービス計画書_訪問看護計画書 In temp
                If 指示書.PK_指示書基準 = kk.FK_指示書基準 Then
                    ReDim Preserve mViewList(findCount)
                    mViewList(findCount) = kk
                    findCount = findCount + 1
                End If
            Next
        Next

        ' With no match findCount is 0, and this leaves a zero-length array rather than Nothing,
        ' so later For Each loops simply do nothing.
        ReDim Preserve mViewList(findCount - 1)
        ' The base builds the selection combo from the filtered view list.
        MyBase.List2MySelectList()

    End Sub
    '--------------------------------------------------------------------------------------------------------------
    Public Overrides Sub InvokeLoadData( _
                Optional ByVal findStr As String = "")

        Dim selObject As cComboData = CType(クライアントForm.cmb計画書作成日.SelectedItem, cComboData)

        MyBase.InvokeLoadData(findStr)

        With クライアントForm
            ' 状態によって、リスト等の再構築
            mIsH26年度版様式で作成 = mData.IsH26年度版様式
            If mData.Is精神計画書 Then
                .chk精神_計画書.Checked = True
                クライアントForm_精神ChecedChanged(.chk精神_計画書, Nothing)
                Me.s_Disable区分s()
                .lbl区分.Text = "精神計画書"
            Else
                .chk精神_計画書.Checked = False
                クライアントForm_精神ChecedChanged(.chk精神_計画書, Nothing)
                Me.s_Disable区分s()
                .lbl区分.Text = "計画書"
            End If

            '指示区分・指示期間 
            Call s_Set指示期間Label(Me.mData.FK_指示書基準, False, True)

            ' The 区分 label shows only when the instruction type label contains 特別. The same test
            ' is repeated in クライアントForm_Myプログラム開始 and Invoke新規ボタンクリック後の処理.
            If InStr(画面_指示書種類ラベル.Text, "特別") > 0 Then
                画面_区分ラベル.Visible = True
            Else
                画面_区分ラベル.Visible = False
            End If

            ' 介護 sheets show the second author combo and grpPersonJob and hide the visit-job
            ' group. Other sheets show the visit-job group only when mIsH26年度版様式で作成 is set.
            If InStr(画面_指示書種類ラベル.Text, "介護") > 0 Then
                作成者2コンボボックス.Visible = True

                .grpPersonJob.Visible = True
                .grp訪問予定の職種.Visible = False
            Else
                作成者2コンボボックス.Visible = False

                .grpPersonJob.Visible = False
                If True = mIsH26年度版様式で作成 Then
                    .grp訪問予定の職種.Visible = True
                Else
                    .grp訪問予定の職種.Visible = False
                End If
            End If

            ' Turning AutoScroll off and on again makes the panel recompute its scroll range after
            ' groups were moved or hidden.
            .pnl計画書.AutoScroll = False
            .pnl計画書.AutoScroll = True

            .pnl計画書.Focus()

            ' The routine decides whether chkTeikiJunkai is shown from the loaded plan's
            ' instruction sheet.
            ChangeVisibleTeikiJyunkaiCheck(mData.FK_指示書基準)
        End With


    End Sub
    '------------------------------------------------------------------------------------------------------------------------------
    ' 対象年月を入力すれば、存在する計画書のPKのリストを(複数指示書 平成25年4月改定時に対応すべき)
    Public Function f_GetDataBelong対象年月(ByVal iStr対象年月 As String) As Integer()
        ' Returns PK_計画書基準 for each listed plan whose 対象年月_計画書 equals the argument converted to an
        ' integer. If the list has not been built, it first loads mKihonList when that is Nothing
        ' and then runs InvokeMakeList without a filter. The search then covers every plan of the
        ' selected user that matches a loaded sheet. No match gives an empty array.
        If mViewList Is Nothing Then
            If mKihonList Is Nothing Then
                Call m_LoadKihonList()
            End If

            Me.InvokeMakeList()
        End If
        'リスト化
        Dim ret As New List(Of Integer)
        For Each tmp As cデータ_基本 In Me.mViewList
            ' Entries of any other type are skipped instead of cast.
            If TypeOf (tmp) Is cデータ_提供サービス計画書_訪問看護計画書 Then
                Dim tmpData As cデータ_提供サービス計画書_訪問看護計画書 = CType(tmp, cデータ_提供サービス計画書_訪問看護計画書)
                If tmpData.対象年月_計画書 = fc.ToInt(iStr対象年月, False) Then
                    ret.Add(tmpData.PK_計画書基準)
                End If
            End If
        Next
        Return ret.ToArray

    End Function
    '--------------------------------------------------------------------------------------------------------------
    Public Overrides Function InvokeClearData() As Boolean

        With クライアントForm
            ' Clears the list boxes, the display fields, both child lists and both counters before
            ' the base clear. If the base returns False, the method stops with False.
            .cmb対象年月data.SelectedIndex = -1

            ' 3.問題点と解決策(1) 1.年月日

            .List登録済_問題点解決策.Items.Clear()
            .MyD2日付_問題点解決策._My日付 = Nothing
            ' 3.問題点と解決策(2) 2.問題点
            .Ttxt2_1問題点._MyText = ""

            ' 3.問題点と解決策(3) 3.解決策
            .Ttxt2_2解決策._MyText = ""

            ' 3.問題点と解決策(4) 4.評価点数
            .Ttxt2_3評価._MyText = ""

            .List登録済_問題点解決策.Refresh()
            'KeyNoカウント初期化
            mData._pCls問題点解決策リスト.Clear()

            ' The counter restarts at 0 because the child list was just emptied.
            _New問題cnt = 0
        End With

        With クライアントForm
            ' ４.処置の内容記録
            .List登録済_処置の内容.Items.Clear()

            .Ttxt4_1処置の内容._MyText = ""
            .Ttxt4_2衛生材料等._MyText = ""
            .Ttxt4_3必要量._MyText = ""
            .List登録済_処置の内容.Refresh()

            'KeyNoカウント初期化
            mData._pCls処置の内容リスト.Clear()
            _New処置の内容cnt = 0

        End With

        クライアントForm.lbl問題点と解決策_行数.Text = "-- 行"
        クライアントForm.lbl処置の内容_行数.Text = "-- 行"
        Me.IsUpdate = False
        ' The version flag is written after the base call, so the cleared record carries the
        ' form's current mIsH26年度版様式で作成 setting.
        If Not MyBase.InvokeClearData Then
            Return False
        End If
        mData.IsH26年度版様式 = mIsH26年度版様式で作成

        Return True
    End Function

    '-----------------------------------------------------------------------------------------------------------------
    Public Overrides Sub クライアントForm_Myプログラム開始()

        ' List<mcDate処置の内容リスト> 2016年度報酬改定対応
        If mData._pCls問題点解決策リスト Is Nothing Then
            ' Each delete list is created together with its main list, and only when that main
            ' list is Nothing. Both therefore exist before the base start-up and before the list
            ' handlers read them.
            mData._pCls問題点解決策リスト = New List(Of cデータ_提供サービス計画書_訪問看護計画書_問題点解決策)
            mData._pCls_DELETE_問題点解決策リスト = New List(Of cデータ_提供サービス計画書_訪問看護計画書_問題点解決策)
        End If
        If mData._pCls処置の内容リスト Is Nothing Then
            mData._pCls処置の内容リスト = New List(Of cデータ_提供サービス計画書_訪問看護計画書_処置の内容)
            mData._pCls_DELETE処置の内容リスト = New List(Of cデータ_提供サービス計画書_訪問看護計画書_処置の内容)
        End If

        MyBase.クライアントForm_Myプログラム開始()
        ' Same 特別 test as in InvokeLoadData, applied once the base start-up has set the type
        ' label.
        If InStr(画面_指示書種類ラベル.Text, "特別") > 0 Then
            画面_区分ラベル.Visible = True
        Else
            画面_区分ラベル.Visible = False
        End If

    End Sub

    '-----------------------------------------------------------------------------------------------------------------
    Public Overrides Sub InvokeDataSelectListChanged_Load前()
        MyBase.InvokeDataSelectListChanged_Load前()
        ' While a plan is being copied (Is複写), the list boxes keep their contents. Otherwise the
        ' previous plan's rows and display fields are cleared before the next plan loads.
        If Not Me.Is複写 Then
            Call s_ClearListBox()
        End If
    End Sub

    '-----------------------------------------------------------------------------------------------------------------
    Private Sub s_ClearListBox()

        '前の計画書の　ListBoxに残るので、クリア
        '   1.問題点と解決策の記録
        With クライアントForm
            ' Only the screen side is cleared here, and both counters reset to 0. The record's
            ' child lists are not touched.
            If Not .List登録済_問題点解決策 Is Nothing Then
                .List登録済_問題点解決策.Items.Clear()
                .MyD2日付_問題点解決策._My日付 = Nothing
                .List登録済_問題点解決策.Refresh()
            End If

            .Ttxt2_1問題点._MyText = ""
            .Ttxt2_2解決策._MyText = ""
            .Ttxt2_3評価._MyText = ""

        End With

        'KeyNoカウント初期化
        _New問題cnt = 0

        '   2.処置の内容の記録

        With クライアントForm
            ' List要素記述が無い場合 
            If Not .List登録済_処置の内容 Is Nothing Then
                .List登録済_処置の内容.Items.Clear()
                .List登録済_処置の内容.Refresh()
            End If

            .Ttxt4_1処置の内容._MyText = ""
            .Ttxt4_2衛生材料等._MyText = ""
            .Ttxt4_3必要量._MyText = ""

        End With
        'KeyNoカウント初期化
        _New処置の内容cnt = 0

    End Sub
    '-----------------------------------------------------------------------------------------------------------------
    Public Overrides Sub クライアントForm_DataListSelected(ByVal sender As Object, ByVal e As System.EventArgs)
        ' During new creation the list boxes are cleared before the base handles the selection.
        If mIs新規作成中 Then
            Call s_ClearListBox()
        End If

        MyBase.クライアントForm_DataListSelected(sender, e)

        ' The chosen index goes to mBrivariaModule, which the constructor reads. The selected plan
        ' key goes to mTelriviaModule, which Create印刷処理クラスインスタンス passes to the print object; the
        ' same key is also stored as the delete key.
        mBrivariaModule.m提供計画書_計画書SelectedIndex = mSelIndex

        If Me.画面_DataSelectList.SelectedItem IsNot Nothing Then

            mTelriviaModule.m提供計画書_計画書SelectedKey = (CType(Me.画面_DataSelectList.SelectedItem, cComboData)).内部キー
            mTelriviaModule.m提供計画書_削除用SelectedKey = mTelriviaModule.m提供計画書_計画書SelectedKey
        End If
    End Sub

    '-----------------------------------------------------------------------------------------------------------------
    Public Overrides Sub InvokeData2Screen()


        MyBase.InvokeData2Screen()

        With クライアントForm
            ' 管理者コンボボックスの再設定
            Call s_Init管理者コンボ()

            ' A stored manager name that is not among the current staff items is appended and
            ' selected. A plan whose manager is no longer a valid staff member therefore still
            ' shows that name. An empty stored name leaves the combo with no selection.
            If "" <> mData.管理者 Then
                For Each mcbo As cComboData In .cmb管理者.Items
                    If mcbo.ToString _
                            = mData.管理者 Then
                        .cmb管理者.SelectedItem = mcbo
                        Exit For
                    End If
                Next
                If .cmb管理者.SelectedItem Is Nothing Then
                    .cmb管理者.Items.Add(New cComboData(mData.管理者, mData.管理者))
                    .cmb管理者.SelectedIndex = .cmb管理者.Items.Count - 1
                End If
            End If
        End With


        With Me.mData

            ' 状態によって、リスト等の再構築
            Me.mIsH26年度版様式で作成 = .IsH26年度版様式

            'H26年度版様式でデータを取得
            Call .s_Load問題点解決策()
            ' If the problem/solution list is still Nothing after loading, nothing else in this
            ' block runs, including the treatment list and the year-month combo.
            If ._pCls問題点解決策リスト Is Nothing Then
            Else
                Dim s年月日() As String
                Dim s問題点_解決策() As String

                ' Older-format conversion: when either the single 年月日 text or the single 問題点解決策
                ' text is non-empty, both are wrapped at 23 columns and paired line by line. A
                ' line with a non-empty date starts a new entry and flushes the previous one. A
                ' line with a blank date appends its problem line, after a line break, to the
                ' current entry.
                If "" <> mData.年月日 OrElse _
                    "" <> .問題点解決策 Then

                    ' 1ページに収めるための調整
                    s年月日 = m印刷処理.MakeSentence(.年月日, 23, vbCrLf, False)
                    s問題点_解決策 = m印刷処理.MakeSentence(fc.s文字関係.DecodeChar(.問題点解決策, True), 23, vbCrLf, False)

                    Dim temp1 As Integer = UBound(s年月日)
                    If UBound(s年月日) < UBound(s問題点_解決策) Then temp1 = UBound(s問題点_解決策)
                    Dim targetDate As String = ""
                    Dim targetKihon As String = ""

                    Dim headDrop As Boolean = False

                    ' The loop runs from 1 to the larger upper bound, so element 0 of both arrays
                    ' is never read. Example: dates D1, blank, D2 at indexes 1 to 3 and problem
                    ' lines a, b, c. When i reaches 3, entry (D1, a + CRLF + b) is flushed; after
                    ' the loop, (D2, c) is flushed.
                    For i As Integer = 1 To temp1

                        If 1 = i Then
                            targetDate = s年月日(i)
                            targetKihon = s問題点_解決策(i)
                        Else
                            If i <= UBound(s年月日) AndAlso "" <> s年月日(i) Then
                                ' A start line that does not parse as a date opens dlg日付Select
                                ' with that text. The loop reopens the dialog until the user
                                ' confirms with OK, so the entry cannot be skipped by cancelling.
                                If IsDate(targetDate) Then
                                    Call m_Set問題点解決策_旧バージョン対応(DateJp.CDate(targetDate), targetKihon)
                                Else
                                    headDrop = False
                                    While headDrop = False
                                        Dim p As New dlg日付Select
                                        p.m_Set日付等(targetDate, targetKihon)
                                        If DialogResult.OK = p.ShowDialog() Then
                                            Call m_Set問題点解決策_旧バージョン対応(p.myDNew_日付._My日付, targetKihon)
                                            headDrop = True
                                        Else

                                        End If
                                    End While
                                End If
                                targetDate = s年月日(i)
                                If i <= UBound(s問題点_解決策) Then
                                    targetKihon = s問題点_解決策(i)
                                End If
                            Else
                                If i <= UBound(s問題点_解決策) AndAlso "" <> s問題点_解決策(i) Then
                                    targetKihon = targetKihon & vbCrLf & s問題点_解決策(i)
                                End If
                            End If
                        End If

                    Next
                    ' The last collected entry is flushed after the loop by the same rule: a
                    ' parsed date, or a date confirmed in the dialog.
                    If IsDate(targetDate) Then
                        Call m_Set問題点解決策_旧バージョン対応(DateJp.CDate(targetDate), targetKihon)
                    Else
                        headDrop = False
                        While headDrop = False
                            Dim p As New dlg日付Select
                            p.m_Set日付等(targetDate, targetKihon)
                            If DialogResult.OK = p.ShowDialog() Then
                                Call m_Set問題点解決策_旧バージョン対応(p.myDNew_日付._My日付, targetKihon)
                                headDrop = True
                            Else

                            End If
                        End While
                    End If

                    ' After conversion the old texts are logged and then emptied on the record.
                    ' IsUpdate and _Is旧バージョン読み込みあり are set so that the record is marked as
                    ' changed.
                    PropLog.SqlLogPut(Me.mData.利用者_氏名 & " さんの訪問看護計画書から、年月日(" & Me.mData.年月日 & ")と問題点解決策(" & Me.mData.問題点解決策 & ")を新バージョンに読み替え、削除します", False)
                    Me.mData.年月日 = ""
                    Me.mData.問題点解決策 = ""
                    MsgBox("旧バージョンの訪問看護計画書から問題点と解決策を読み込みました。" & vbCrLf & _
                            "必要に応じて、修正してください")

                    Me.IsUpdate = True
                    Me._Is旧バージョン読み込みあり = True
                End If

                ' With entries present, the list box is rebuilt through the Added routine, which
                ' also sorts, renumbers and warns about too many lines. With none, only the list
                ' height and layout are refreshed. The counter starts from 0 and is raised above
                ' the existing PKs at the next register click.
                If 0 < Me.mData._pCls問題点解決策リスト.Count Then
                    ' クリアされてるはずだから処理ナシ
                    Me._New問題cnt = 0
                    Call クライアントForm_問題点解決策_Added()
                Else
                    Call クライアントForm_問題点解決策_ResizeList()
                End If

                ' Treatment entries are loaded and shown the same way as the problem/solution
                ' entries above.
                Me.mData.s_Load処置の内容()
                If 0 < Me.mData._pCls処置の内容リスト.Count Then
                    ' クリアされてるはずだから処理ナシ
                    Me._New処置の内容cnt = 0
                    Call クライアントForm_処置の内容_Added()
                Else
                    Call クライアントForm_処置の内容_ResizeList()
                End If

                ' Filling cmb対象年月data fires its TextChanged handler, Event_値変更. IsUpdate is saved
                ' first and restored afterwards, so reloading the choices does not change the
                ' record's changed state. The item whose key equals the stored target year-month
                ' becomes selected; an unknown value leaves nothing selected.
                Dim bIsUpdate As Boolean = IsUpdate
                With クライアントForm.cmb対象年月data
                    .Items.Clear()
                    .Items.Add(New cComboData("", ""))
                    For Each item As cComboData In Me._nengetuList
                        .Items.Add(item)
                        If fc.ToInt(item.内部キー, False) = mData.対象年月_計画書 Then
                            .SelectedItem = item
                        End If
                    Next
                End With

                Me.IsUpdate = bIsUpdate
            End If

        End With
    End Sub
    '-----------------------------------------------------------------------------------------------------------------
    Private Sub m_Set問題点解決策_旧バージョン対応(ByVal i日付 As DateTime, ByVal i問題点解決策 As String)

        ' 現状の内部データからDBにDataSetする関数の呼び出し

        Dim temp問題点解決策 As cデータ_提供サービス計画書_訪問看護計画書_問題点解決策
        ' Adds one entry from a converted date and text: a new GUID as its update key, empty
        ' solution and evaluation, and the current counter as its PK. The entry is marked changed
        ' and the counter advances.
        With Me.mData

            temp問題点解決策 = New cデータ_提供サービス計画書_訪問看護計画書_問題点解決策( _
                                            Guid.NewGuid.ToString, _
                                            i日付, _
                                            i問題点解決策, _
                                            "", _
                                            "", _
                                            _New問題cnt _
                    )

            temp問題点解決策._IsUpdate = True
            ._pCls問題点解決策リスト.Add(temp問題点解決策)
            _New問題cnt = _New問題cnt + 1
        End With

    End Sub


    '-----------------------------------------------------------------------------------------------------------------
    Private Sub クライアントForm_TextSizeChanged_Left(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Layout is skipped while the base clear or the data-to-screen pass is running; the list
        ' routines call it explicitly afterwards.
        If mIsInvokeClearDataの処理中 OrElse mIsInvokeData2Screenの処理中 Then
            Return
        End If

        Dim MaxLineCnt As Integer
        Dim iLineCnt As Integer

        With クライアントForm

            ' Tops are in panel client coordinates, which shift with scrolling. Subtracting the
            ' scroll value keeps section 1 at 8 pixels from the top of the scrolled content. Each
            ' group below is then placed from the bottom of the group above it.
            .grp1看護リハビリの目標.Top = 8 - .pnl計画書.VerticalScroll.Value
            .grp1看護リハビリの目標.Height = .Ttxt1看護リハ目標.Top + .Ttxt1看護リハ目標.Height + 10

            .grp2問題点解決策.Top = .grp1看護リハビリの目標.Top + .grp1看護リハビリの目標.Height + 10
            ' The three buttons sit 5 pixels below the list box, and the date label and field sit
            ' 30 pixels below it, so they follow the list when ResizeList changes its height.
            .btn削除_問題点解決策.Top = .List登録済_問題点解決策.Top + .List登録済_問題点解決策.Height + 5
            .btn編集_問題点解決策.Top = .List登録済_問題点解決策.Top + .List登録済_問題点解決策.Height + 5
            .btn登録_問題点解決策.Top = .List登録済_問題点解決策.Top + .List登録済_問題点解決策.Height + 5
            .lbl年月日_問題点解決策.Top = .List登録済_問題点解決策.Top + .List登録済_問題点解決策.Height + 30
            .MyD2日付_問題点解決策.Top = .List登録済_問題点解決策.Top + .List登録済_問題点解決策.Height + 30

            .grp3備考.Height = .Ttxt3備考.Top + .Ttxt3備考.Height + 10
            .grp訪問予定の職種.Height = .Ttxt訪問予定の職種.Top + .Ttxt訪問予定の職種.Height + 10

            ' 介護 sheets put grpPersonJob 4 pixels under the remarks group and hide the visit-job
            ' group. Otherwise, with mIsH26年度版様式で作成 set, the remarks group goes 8 pixels under the
            ' visit-job group. クライアントForm_処置の内容_TextSizeChanged_Left also positions these groups.
            If (InStr(画面_指示書種類ラベル.Text, "介護") > 0) Then

                .grpPersonJob.Visible = True
                .grpPersonJob.Top = .grp3備考.Top + .grp3備考.Height + 4
                .grp訪問予定の職種.Visible = False

            Else

                If True = mIsH26年度版様式で作成 Then
                    .grp訪問予定の職種.Visible = True
                    .grp3備考.Top = .grp訪問予定の職種.Top + .grp訪問予定の職種.Height + 8
                End If

                .grpPersonJob.Visible = False

            End If

            .TableLayoutPanel1.Top = .MyD2日付_問題点解決策.Top + 35

            ' 行数表示　   2016年度報酬改定対応　問題点と解決策(1)(年月日)
            .lbl問題点と解決策_行数.Top = .btn登録_問題点解決策.Top
            .lbl問題点と解決策_最大行数.Top = .lbl問題点と解決策_行数.Top
            ' The counter shows the entries' printed lines against the maximum from mData and
            ' turns dark red once the count is larger; for example, 12 lines against a maximum of
            ' 10. A missing or empty list shows "-- 行".
            MaxLineCnt = mData._p最大_印刷可能行数 - 0
            .lbl問題点と解決策_最大行数.Text = "/ 最大 " & MaxLineCnt & " 行"
            .lbl問題点と解決策_行数.ForeColor = Color.Black
            If mData._pCls問題点解決策リスト Is Nothing OrElse 0 = mData._pCls問題点解決策リスト.Count Then
                .lbl問題点と解決策_行数.Text = "-- 行"
            Else
                iLineCnt = mData.f_Count問題点と解決策_印刷行数(mData._pCls問題点解決策リスト)
                ' {0,2} right-aligns the count in two characters, so 7 shows as " 7".
                .lbl問題点と解決策_行数.Text = String.Format("{0,2}", iLineCnt) & " 行"
                If MaxLineCnt < iLineCnt Then
                    .lbl問題点と解決策_行数.ForeColor = Color.DarkRed
                End If
            End If

        End With

    End Sub

    '*************************************************************************************************************
    ' 3.の各リストコントロールの制御
    Private Sub クライアントForm_問題点解決策_登録Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The list is created on demand so the first register click works on a record that never
        ' loaded entries.
        If mData._pCls問題点解決策リスト Is Nothing Then
            mData._pCls問題点解決策リスト = New List(Of cデータ_提供サービス計画書_訪問看護計画書_問題点解決策)
        End If

        ' 登録ボタンが押された時にIDの最大数を計算
        For Each myTmp As cデータ_提供サービス計画書_訪問看護計画書_問題点解決策 In mData._pCls問題点解決策リスト
            If _New問題cnt <= myTmp.PK_問題点解決策 Then
                _New問題cnt = myTmp.PK_問題点解決策 + 1
            End If
        Next

        Dim dlg As New dlg訪問看護計画書_問題点解決策

        Dim myTemp As cデータ_提供サービス計画書_訪問看護計画書_問題点解決策

        ' Dialog texts are stored through EncodeChar and shown again through DecodeChar. Each new
        ' entry gets a fresh GUID as 更新キー, which the list row carries so the entry can be found
        ' again on select, edit and delete.
        If DialogResult.OK = dlg.ShowDialog Then
            myTemp = New cデータ_提供サービス計画書_訪問看護計画書_問題点解決策(
                                            Guid.NewGuid.ToString, _
                                            dlg.MyD日付_問題点解決策._My日付, _
                                            fc.s文字関係.EncodeChar(dlg.Ttxt問題点.Text, True), _
                                            fc.s文字関係.EncodeChar(dlg.Ttxt解決策.Text, True), _
                                            fc.s文字関係.EncodeChar(dlg.Ttxt評価.Text, True), _
                                            _New問題cnt _
                    )

            myTemp._IsUpdate = True

            mData._pCls問題点解決策リスト.Add(myTemp)
            _New問題cnt = _New問題cnt + 1

            Me.IsUpdate = True
            Call クライアントForm_問題点解決策_Added()
        End If

    End Sub

    ''' <summary>
    ''' With more than four rows the list takes its preferred height; with four or fewer it stays at
    ''' a fixed 52 pixels. The layout pass then moves the buttons and sections below.
    ''' </summary>
    Private Sub クライアントForm_問題点解決策_ResizeList()
        With クライアントForm
            If 4 < .List登録済_問題点解決策.Items.Count Then
                .List登録済_問題点解決策.Height = .List登録済_問題点解決策.PreferredHeight
            Else
                .List登録済_問題点解決策.Height = 52
            End If
        End With

        クライアントForm_TextSizeChanged_Left(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Rebuilds the list box from the record. It sorts with cCashComparer in ascending order,
    ''' replaces the record's list with the sorted copy, and renumbers pNo from 1 in that order.
    ''' Each row is the number, padding to three columns, the date from 和暦YMD, and three fixed-width
    ''' text columns.
    ''' </summary>
    Private Sub クライアントForm_問題点解決策_Added()

        With クライアントForm

            .List登録済_問題点解決策.Items.Clear()

            Dim cls問題点リスト() As cデータ_提供サービス計画書_訪問看護計画書_問題点解決策 = _
                                mData._pCls問題点解決策リスト.ToArray
            Array.Sort(cls問題点リスト, New cCashComparer(Of cデータ_提供サービス計画書_訪問看護計画書_問題点解決策)(en.ソート順.Asc))
            mData._pCls問題点解決策リスト = New List(Of cデータ_提供サービス計画書_訪問看護計画書_問題点解決策)(cls問題点リスト)
            Dim cnt As Integer = 0
            For Each cls問題点 As cデータ_提供サービス計画書_訪問看護計画書_問題点解決策 In mData._pCls問題点解決策リスト
                cnt = cnt + 1

                ' The padding keeps the columns aligned: row 7 gives "7" plus two spaces, and row
                ' 12 gives "12" plus one space.
                Dim temp() As String = {CStr(cnt), _
                                        fc.s文字関係.RepeatString(3 - Len(CStr(cnt)), " "), _
                                        fc.d日付関係.和暦YMD(cls問題点.p日付, False), _
                                        "  ", _
                                        dispListView(cls問題点.p問題点), dispListView(cls問題点.p解決策), _
                                        dispListView(cls問題点.p評価)}
                Dim work As String = String.Concat(temp)

                If Not .List登録済_問題点解決策.Items.Contains(work) Then
                    .List登録済_問題点解決策.Items.Add(New cComboData(work, cls問題点.更新キー))
                End If
                cls問題点.pNo = cnt
            Next

            Call クライアントForm_問題点解決策_ResizeList()

            ' The rebuild drops the selection, so the date display is cleared to match.
            .MyD2日付_問題点解決策._My日付 = Nothing
            .Ttxt2_1問題点.Refresh()
            .Ttxt2_2解決策.Refresh()
            .Ttxt2_3評価.Refresh()
            ' After every rebuild the year-month filter combo is disabled, even a rebuild that
            ' leaves the list empty.
            .List登録済_問題点解決策.Refresh()

            ' List要素記述がある場合
            画面_cmb対象年月.Enabled = False

            '   H26年の様式改正対応 行数を取得する

            ' 行数チェックルーチンを追加
            Dim iLineCnt As Integer
            Dim MaxLineCnt As Integer

            ' The warning only informs; the entry is kept. It states how many lines to remove, for
            ' example 2 for 12 lines against a maximum of 10.
            iLineCnt = mData.f_Count問題点と解決策_印刷行数(mData._pCls問題点解決策リスト)
            MaxLineCnt = mData._p最大_印刷可能行数 - 0

            If iLineCnt > MaxLineCnt Then
                MsgBox("行数が多すぎるため、正しく印刷できません。" & vbCrLf & _
                       "「" & .grp2問題点解決策.Text & "」の行数を " & iLineCnt - MaxLineCnt & " 行減らしてください。", MsgBoxStyle.OkOnly)
            End If

        End With

    End Sub

    ''' <summary>
    ''' Builds one list column. The text is wrapped at 15 and only the line at index 1 is used;
    ''' ReDim Preserve makes sure that index exists. That line is cut to 15 half-width units, padded
    ''' with spaces to 16 bytes, and followed by a separator space. For example, a 6-byte piece gets
    ''' 10 spaces, then 1 more.
    ''' </summary>
    Private Function dispListView(ByVal argValue As String) As String

        Dim temp() As String = m印刷処理.MakeSentence(argValue, 15, vbCrLf, False)

        ReDim Preserve temp(1)

        Dim disp As String = fc.s文字関係.Mid_半角文字数指定(temp(1), 15, True)
        Dim len As Integer = 16 - fc.s文字関係.ByteLengthFromString(disp)
        If len > 0 Then
            disp = disp & fc.s文字関係.RepeatString(len, " ")
        End If

        Return disp & " "

    End Function

    Private Sub クライアントForm_問題点解決策_SelectChanged( _
                    ByVal sender As Object, ByVal e As EventArgs)

        With クライアントForm
            ' Finds the entry by 更新キー and fills the read-only date and texts, decoded from
            ' storage. The date is formatted by __和暦YMD_MyDate内部用 and parsed back with
            ' DateJp.CDate. A row whose key matches no entry leaves the displays unchanged.
            If TypeOf (.List登録済_問題点解決策.SelectedItem) Is cComboData Then
                Dim myTemp As cComboData = CType(.List登録済_問題点解決策.SelectedItem, cComboData)
                For Each 問題点 As cデータ_提供サービス計画書_訪問看護計画書_問題点解決策 In mData._pCls問題点解決策リスト
                    If 問題点.更新キー = myTemp.内部キー Then
                        .MyD2日付_問題点解決策._My日付 = DateJp.CDate(fc.d日付関係.__和暦YMD_MyDate内部用(問題点.p日付, ""))
                        .Ttxt2_1問題点._MyText = fc.s文字関係.DecodeChar(問題点.p問題点, True)
                        .Ttxt2_2解決策._MyText = fc.s文字関係.DecodeChar(問題点.p解決策, True)
                        .Ttxt2_3評価._MyText = fc.s文字関係.DecodeChar(問題点.p評価, True)
                        .Ttxt2_1問題点.Refresh()
                        .Ttxt2_2解決策.Refresh()
                        .Ttxt2_3評価.Refresh()
                        Exit For
                    End If
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' The dialog is prefilled from the display fields, so it relies on SelectChanged having filled
    ''' them for the selected row.
    ''' </summary>
    Private Sub クライアントForm_問題点解決策_編集Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        With クライアントForm

            If Not .List登録済_問題点解決策.SelectedItem Is Nothing Then
                Dim dlg As New dlg訪問看護計画書_問題点解決策
                Dim myTemp As cデータ_提供サービス計画書_訪問看護計画書_問題点解決策

                dlg.m_SetData(.MyD2日付_問題点解決策._My日付, .Ttxt2_1問題点._MyText, .Ttxt2_2解決策._MyText, .Ttxt2_3評価._MyText)

                If DialogResult.OK = dlg.ShowDialog Then

                    If TypeOf (.List登録済_問題点解決策.SelectedItem) Is cComboData Then
                        Dim myItem As cComboData = CType(.List登録済_問題点解決策.SelectedItem, cComboData)
                        ' On OK each entry whose key matches the selected row is overwritten and
                        ' marked changed. An entry still at Integer.MinValue first receives the
                        ' counter as its PK.
                        For Each myTemp In mData._pCls問題点解決策リスト
                            If myTemp.更新キー = myItem.内部キー Then
                                With myTemp      ' With文はハンドラでＯＫ
                                    If Integer.MinValue = .PK_問題点解決策 Then
                                        .PK_問題点解決策 = _New問題cnt
                                        _New問題cnt = _New問題cnt + 1
                                    End If
                                    .p日付 = dlg.MyD日付_問題点解決策._My日付
                                    .p問題点 = fc.s文字関係.EncodeChar(dlg.Ttxt問題点.Text, True)
                                    .p解決策 = fc.s文字関係.EncodeChar(dlg.Ttxt解決策.Text, True)
                                    .p評価 = fc.s文字関係.EncodeChar(dlg.Ttxt評価.Text, True)
                                    ._IsUpdate = True
                                End With
                            End If
                        Next

                        Me.IsUpdate = True

                        Call クライアントForm_問題点解決策_Added()
                    End If

                End If
            Else
                MsgBox("編集する問題点と解決策を選択してください")
            End If

        End With
    End Sub

    '*************************************************************************************************************
    '*
    Private Sub クライアントForm_問題点解決策_削除Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The delete list is created on demand, so removal works even when start-up did not create
        ' it.
        If mData._pCls_DELETE_問題点解決策リスト Is Nothing Then
            mData._pCls_DELETE_問題点解決策リスト = New List(Of cデータ_提供サービス計画書_訪問看護計画書_問題点解決策)
        End If

        With クライアントForm

            If Not .List登録済_問題点解決策.SelectedItem Is Nothing Then
                If MsgBoxResult.Yes = MsgBox("選択した問題点・解決策を削除してよろしいですか？", MsgBoxStyle.YesNo) Then

                    If TypeOf (.List登録済_問題点解決策.SelectedItem) Is cComboData Then
                        Dim myItem As cComboData = CType(.List登録済_問題点解決策.SelectedItem, cComboData)
                        ' The matching entry moves from the live list to the delete list kept on
                        ' the record. Exit For is needed because removing from the list being
                        ' enumerated would make the next iteration throw. Answering No leaves
                        ' everything unchanged.
                        For Each delDate As cデータ_提供サービス計画書_訪問看護計画書_問題点解決策 In _
                                mData._pCls問題点解決策リスト

                            If myItem.内部キー = delDate.更新キー Then
                                mData._pCls問題点解決策リスト.Remove(delDate)
                                mData._pCls_DELETE_問題点解決策リスト.Add(delDate)
                                Exit For
                            End If
                        Next

                        Me.IsUpdate = True
                        Call クライアントForm_問題点解決策_Added()
                    End If
                Else
                    Exit Sub
                End If
            Else
                MsgBox("削除する問題点と解決策を選択してください")
            End If

        End With
    End Sub

    '-------------------------------------------------------------------------------------
    Public Overrides Sub 新規作成のデータ複写後の処理()
        MyBase.新規作成のデータ複写後の処理()

        ' staffKey keeps the PK of the record copied from. keiKey stays 0 unless the record is
        ' saved below.
        Dim staffKey As Integer, keiKey As Integer

        ' 内部Keyを保存しておく
        staffKey = mData.PK_計画書基準

        ' kyecnt初期化   
        _New問題cnt = 0

        ' 3.問題点と解決策
        staffKey = mData.PK_計画書基準
        ' Problem entries are loaded under the source PK. If any exist, the copy is saved at once
        ' and its PK is read into keiKey. Each entry then points at that PK and gets a PK from 0
        ' upward, a new GUID and the changed flag, so it belongs to the copy instead of the
        ' source.
        Call mData.s_Load問題点解決策()

        If 0 < mData._pCls問題点解決策リスト.Count Then
            mData.SaveData_Lock直後(New cAdo(False), True)
            keiKey = mData.PK_計画書基準

            For Each tempDT As cデータ_提供サービス計画書_訪問看護計画書_問題点解決策 In _
                mData._pCls問題点解決策リスト

                tempDT.FK_計画基準 = keiKey
                tempDT.PK_問題点解決策 = _New問題cnt
                _New問題cnt = _New問題cnt + 1
                tempDT.更新キー = Guid.NewGuid.ToString
                tempDT._IsUpdate = True
            Next
        End If

        ' The list box is rebuilt even when nothing was copied, which also refreshes the layout
        ' and the line count.
        Call クライアントForm_問題点解決策_Added()

        ' 4.処置の内容
        mData.PK_計画書基準 = staffKey

        ' For mIsH26年度版様式で作成 data or a 介護 sheet, treatment entries are copied the same way. The PK
        ' is switched to the source to load them, then to keiKey for the save and re-keying. When
        ' keiKey equals staffKey, only the counter is reset. Otherwise the treatment list and its
        ' related fields are cleared, matching the layout that hides those sections.
        If mIsH26年度版様式で作成 _
            Or (InStr(画面_指示書種類ラベル.Text, "介護") > 0) Then

            If keiKey = staffKey Then
                ' KeyNoカウント開始
                _New処置の内容cnt = 0
            Else
                mData.PK_計画書基準 = staffKey
                Call mData.s_Load処置の内容()

                ' DB保存時、指定のkeyでデータがない場合 Insertを行う。
                ' Insertする場合には、IsUpdateをTrueにしなければならない。
                mData.PK_計画書基準 = keiKey
                staffKey = mData.PK_計画書基準

                ' データ複写直後の保存処理
                If 0 < mData._pCls処置の内容リスト.Count Then
                    mData.SaveData_Lock直後(New cAdo(False), True)
                    For Each tempDT As cデータ_提供サービス計画書_訪問看護計画書_処置の内容 In _
                        mData._pCls処置の内容リスト

                        tempDT.FK_計画基準 = mData.PK_計画書基準
                        tempDT.PK_処置の内容 = _New処置の内容cnt
                        _New処置の内容cnt = _New処置の内容cnt + 1
                        tempDT.更新キー = Guid.NewGuid.ToString
                        tempDT._IsUpdate = True
                    Next
                End If

            End If
        Else
            mData._pCls処置の内容リスト.Clear()
            mData.衛生材料等が必要な処置の有無 = ""
            クライアントForm.Ttxt訪問予定の職種.Text = ""
            mData.訪問予定の職種 = ""
        End If

        Call クライアントForm_処置の内容_Added()

    End Sub

    '-------------------------------------------------------------------------------------
    Public Overrides Sub Invoke新規ボタンクリック後の処理()

        MyBase.Invoke新規ボタンクリック後の処理()

        'H26年度版様式のフラグ
        mData.IsH26年度版様式 = mIsH26年度版様式で作成
        '計画書変更日
        クライアントForm.DateS計画変更日._My日付 = Today

        ' The instruction-sheet details are stored on the record so the PK lookups below can use
        ' them.
        mData._pBase指示書情報 = pBase指示書情報
        ' 計画書区分設定(精神：電子カルテ等がある場合は問題が起こる)
        Dim isSeisin As Boolean
        With クライアントForm
            isSeisin = False
            ' 精神指示書 sets isSeisin and 通常指示書 clears it. Any other kind falls back to m新規作成時の区分指定,
            ' where "1" sets it and "0" or any other value leaves it False.
            If My訪問看護指示期間.en訪問看護指示書区分.精神指示書 = pBase指示書情報._m指示書区分 Then
                isSeisin = True
            ElseIf My訪問看護指示期間.en訪問看護指示書区分.通常指示書 = pBase指示書情報._m指示書区分 Then
                isSeisin = False
            Else
                Select Case m新規作成時の区分指定
                    Case CStr(0)
                        isSeisin = False
                    Case CStr(1)
                        isSeisin = True
                End Select
            End If

            ' Same check-box, title and label handling as in InvokeLoadData, so a new plan and a
            ' loaded plan look alike.
            If isSeisin Then
                .chk精神_計画書.Checked = True
                クライアントForm_精神ChecedChanged(.chk精神_計画書, Nothing)
                Me.s_Disable区分s()
                .lbl区分.Text = "精神計画書"
            Else
                .chk精神_計画書.Checked = False
                クライアントForm_精神ChecedChanged(.chk精神_計画書, Nothing)
                Me.s_Disable区分s()
                .lbl区分.Text = "計画書"
            End If
        End With

        '指示区分・指示期間
        Call s_Set指示期間Label(Me.mData._pBase指示書情報.PK_指示書基準, False, True)

        '2013年9月追加 外泊指示書の場合(区分項目を非表示)
        If InStr(画面_指示書種類ラベル.Text, "特別") > 0 Then
            画面_区分ラベル.Visible = True
        Else
            画面_区分ラベル.Visible = False
        End If

        ' On 介護 sheets the second author combo and grpPersonJob are shown; on other sheets both
        ' are hidden.
        If InStr(画面_指示書種類ラベル.Text, "介護") > 0 Then
            作成者2コンボボックス.Visible = True

            With クライアントForm
                .grpPersonJob.Visible = True
            End With
        Else
            作成者2コンボボックス.Visible = False

            With クライアントForm
                .grpPersonJob.Visible = False
            End With
        End If

        クライアントForm.pnl計画書.Focus()

        ChangeVisibleTeikiJyunkaiCheck(Me.mData._pBase指示書情報.PK_指示書基準)

        ' A final explicit layout pass places the sections for the sheet type that was just set
        ' up.
        Call クライアントForm_処置の内容_TextSizeChanged_Left(Nothing, Nothing)
    End Sub

    '--------------------------------------------------------------------------------------------------------------
    Private Sub s_Disable区分s()
        ' The 区分 check box is always hidden and disabled; the 区分 label text that callers set shows
        ' the kind instead.
        With クライアントForm
            .chk精神_計画書.Enabled = False
            .chk精神_計画書.Visible = False
            .lbl区分.Refresh()
        End With
    End Sub
    '--------------------------------------------------------------------------------------------------------------
    Public Overrides Sub カテゴリ別共通リスト_Click後_利用者Change()

        '   起動時にMyProc.ListDataへの追加がおこります
        MyBase.カテゴリ別共通リスト_Click後_利用者Change()


        ' After a user change both list boxes and the year-month selection are cleared and both
        ' counters reset. The record's child lists are not touched here.
        With クライアントForm

            ' 3.問題点と解決策
            .List登録済_問題点解決策.Items.Clear()
            .List登録済_問題点解決策.Refresh()
            .cmb対象年月data.SelectedIndex = -1

        End With
        _New問題cnt = 0
        With クライアントForm

            ' 4.処置の内容(ListBox)
            .List登録済_処置の内容.Items.Clear()
            .List登録済_処置の内容.Refresh()
        End With

        'KeyNoカウント初期化

        _New処置の内容cnt = 0
    End Sub
    Public Overrides Sub クライアントform_対象年月MouseUp(ByVal sender As Object, ByVal e As System.EventArgs)
        With クライアントForm
            Dim strToorTipString As String = "計画対象年月" & vbCrLf & _
                        "を対象に絞り込みます"
            ' The tooltip stays next to the filter combo for 10000 ms.
            .ToolTip1.Show(strToorTipString, Me.画面_cmb対象年月, 10000)
        End With
    End Sub
    '--------------------------------------------------------------------------------------------------------------
    Public Overrides Sub クライアントform_年月SelectedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MyBase.クライアントform_年月SelectedChanged(sender, e)

        ' The plan panel can be edited only while a plan is selected; index -1 disables it.
        If -1 = mSelIndex Then
            クライアントForm.pnl計画書.Enabled = False
        Else
            クライアントForm.pnl計画書.Enabled = True
        End If
    End Sub

    '----------------------------------------------------4.------------------------------------------------------
    ' 4. 処置の内容

    Private Sub クライアントForm_処置の内容_登録Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Treatment entries follow the same register flow as problem entries. The list is created
        ' on demand, and the next PK is one above the highest PK_処置の内容 and never below the
        ' counter.
        If mData._pCls処置の内容リスト Is Nothing Then
            mData._pCls処置の内容リスト = New List(Of cデータ_提供サービス計画書_訪問看護計画書_処置の内容)
        End If

        ' 登録ボタンが押された時にIDの最大数を計算
        For Each myTmp As cデータ_提供サービス計画書_訪問看護計画書_処置の内容 In mData._pCls処置の内容リスト
            If _New処置の内容cnt <= myTmp.PK_処置の内容 Then
                _New処置の内容cnt = myTmp.PK_処置の内容 + 1
            End If
        Next

        Dim dlg As New dlg訪問看護計画書_処置の内容

        Dim myTemp As cデータ_提供サービス計画書_訪問看護計画書_処置の内容

        ' Each new entry gets a fresh GUID as 更新キー and encoded texts, and is marked changed before
        ' the list box is rebuilt.
        If DialogResult.OK = dlg.ShowDialog Then
            myTemp = New cデータ_提供サービス計画書_訪問看護計画書_処置の内容(
                                            Guid.NewGuid.ToString, _
                                            fc.s文字関係.EncodeChar(dlg.Ttxt処置の内容.Text, True), _
                                            fc.s文字関係.EncodeChar(dlg.Ttxt衛生材料等.Text, True), _
                                            fc.s文字関係.EncodeChar(dlg.Ttxt必要量.Text, True), _
                                            _New処置の内容cnt _
                    )

            myTemp._IsUpdate = True

            mData._pCls処置の内容リスト.Add(myTemp)
            _New処置の内容cnt = _New処置の内容cnt + 1

            Me.IsUpdate = True
            Call クライアントForm_処置の内容_Added()
        End If

    End Sub
    Private Sub クライアントForm_処置の内容_編集Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        With クライアントForm

            If Not .List登録済_処置の内容.SelectedItem Is Nothing Then
                Dim dlg As New dlg訪問看護計画書_処置の内容

                Dim myTemp As cデータ_提供サービス計画書_訪問看護計画書_処置の内容

                ' As with problem entries, the dialog starts from the display fields filled by
                ' SelectChanged. On OK, matching entries are overwritten, and a PK of
                ' Integer.MinValue is replaced by the counter.
                dlg.m_SetData(.Ttxt4_1処置の内容._MyText, .Ttxt4_2衛生材料等._MyText, .Ttxt4_3必要量._MyText)

                If DialogResult.OK = dlg.ShowDialog Then

                    If TypeOf (.List登録済_処置の内容.SelectedItem) Is cComboData Then
                        Dim myItem As cComboData = CType(.List登録済_処置の内容.SelectedItem, cComboData)
                        For Each myTemp In mData._pCls処置の内容リスト
                            If myTemp.更新キー = myItem.内部キー Then
                                With myTemp      ' With文はハンドラでＯＫ
                                    If Integer.MinValue = .PK_処置の内容 Then
                                        .PK_処置の内容 = _New処置の内容cnt
                                        _New処置の内容cnt = _New処置の内容cnt + 1
                                    End If
                                    .p処置の内容 = fc.s文字関係.EncodeChar(dlg.Ttxt処置の内容.Text, True)
                                    .p衛生材料等 = fc.s文字関係.EncodeChar(dlg.Ttxt衛生材料等.Text, True)
                                    .p必要量 = fc.s文字関係.EncodeChar(dlg.Ttxt必要量.Text, True)
                                    ._IsUpdate = True
                                End With
                            End If
                        Next

                        Me.IsUpdate = True

                        Call クライアントForm_処置の内容_Added()
                    End If

                End If
            Else
                MsgBox("編集する処置の内容を選択してください")
            End If

        End With
    End Sub

    '-----------------------------------------------------------------------------------------------------------------
    Private Sub クライアントForm_処置の内容_ResizeList()
        With クライアントForm
            ' Same height rule as the problem list: preferred height above four rows, otherwise a
            ' fixed 52 pixels, followed by the treatment layout pass.
            If 4 < .List登録済_処置の内容.Items.Count Then
                .List登録済_処置の内容.Height = .List登録済_処置の内容.PreferredHeight
            Else
                .List登録済_処置の内容.Height = 52
            End If
        End With

        クライアントForm_処置の内容_TextSizeChanged_Left(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Sorts the treatment entries with cCashComparer, replaces the record list with the sorted
    ''' copy, and renumbers pNo from 1. Each row has a 14-space gap before the 必要量 column.
    ''' </summary>
    Private Sub クライアントForm_処置の内容_Added()

        With クライアントForm

            .List登録済_処置の内容.Items.Clear()

            Dim cls処置リスト() As cデータ_提供サービス計画書_訪問看護計画書_処置の内容 = _
                                mData._pCls処置の内容リスト.ToArray

            Array.Sort(cls処置リスト, New cCashComparer(Of cデータ_提供サービス計画書_訪問看護計画書_処置の内容)(en.ソート順.Asc))

            mData._pCls処置の内容リスト = New List(Of cデータ_提供サービス計画書_訪問看護計画書_処置の内容)(cls処置リスト)
            Dim cnt As Integer = 0
            For Each cls処置 As cデータ_提供サービス計画書_訪問看護計画書_処置の内容 In mData._pCls処置の内容リスト
                cnt = cnt + 1

                Dim temp() As String = {CStr(cnt), _
                                        fc.s文字関係.RepeatString(3 - Len(CStr(cnt)), " "), _
                                        dispListView(cls処置.p処置の内容), dispListView(cls処置.p衛生材料等), _
                                        "              ", dispListView(cls処置.p必要量)}
                Dim work As String = String.Concat(temp)

                If Not .List登録済_処置の内容.Items.Contains(work) Then
                    .List登録済_処置の内容.Items.Add(New cComboData(work, cls処置.更新キー))
                End If
                cls処置.pNo = cnt
            Next

            Call クライアントForm_処置の内容_ResizeList()

            .Ttxt4_1処置の内容.Refresh()
            .Ttxt4_2衛生材料等.Refresh()
            .Ttxt4_3必要量.Refresh()

            .List登録済_処置の内容.Refresh()
            画面_cmb対象年月.Enabled = False
            '   H26年の様式改正対応 行数を取得する

            ' 行数チェックルーチンを追加
            Dim iLineCnt As Integer
            Dim MaxLineCnt As Integer

            ' The warning only informs and keeps the entry. It states how many lines to remove.
            iLineCnt = mData.f_Count処置の内容_印刷行数(mData._pCls処置の内容リスト)
            MaxLineCnt = mData._p最大_印刷可能行数 - 0

            If iLineCnt > MaxLineCnt Then
                MsgBox("行数が多すぎるため、正しく印刷できません。" & vbCrLf & _
                       "「" & .grp4処置の内容.Text & "」の行数を " & iLineCnt - MaxLineCnt & " 行減らしてください。", MsgBoxStyle.OkOnly)
            End If
        End With
    End Sub

    Private Sub クライアントForm_処置の内容_削除Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The delete list is created on demand before any entry moves into it.
        If mData._pCls_DELETE処置の内容リスト Is Nothing Then
            mData._pCls_DELETE処置の内容リスト = New List(Of cデータ_提供サービス計画書_訪問看護計画書_処置の内容)
        End If

        With クライアントForm

            If Not .List登録済_処置の内容.SelectedItem Is Nothing Then
                If MsgBoxResult.Yes = MsgBox("選択した処置の内容を削除してよろしいですか？", MsgBoxStyle.YesNo) Then

                    If TypeOf (.List登録済_処置の内容.SelectedItem) Is cComboData Then
                        Dim myItem As cComboData = CType(.List登録済_処置の内容.SelectedItem, cComboData)
                        ' The matching entry moves to the delete list, and Exit For stops the loop
                        ' before the modified list is enumerated again.
                        For Each delDate As cデータ_提供サービス計画書_訪問看護計画書_処置の内容 In _
                                mData._pCls処置の内容リスト

                            If myItem.内部キー = delDate.更新キー Then
                                mData._pCls処置の内容リスト.Remove(delDate)
                                mData._pCls_DELETE処置の内容リスト.Add(delDate)
                                Exit For
                            End If
                        Next

                        Me.IsUpdate = True
                        Call クライアントForm_処置の内容_Added()
                    End If
                Else
                    Exit Sub
                End If
            Else
                MsgBox("削除する処置の内容を選択してください")
            End If

        End With
    End Sub

    Private Sub クライアントForm_処置の内容_SelectChanged( _
                    ByVal sender As Object, ByVal e As EventArgs)

        With クライアントForm
            ' Finds the entry by 更新キー and shows its three decoded texts in the read-only fields
            ' that the edit button reads.
            If TypeOf (.List登録済_処置の内容.SelectedItem) Is cComboData Then
                Dim myTemp As cComboData = CType(.List登録済_処置の内容.SelectedItem, cComboData)
                For Each 処置の内容 As cデータ_提供サービス計画書_訪問看護計画書_処置の内容 In mData._pCls処置の内容リスト
                    If 処置の内容.更新キー = myTemp.内部キー Then

                        .Ttxt4_1処置の内容._MyText = fc.s文字関係.DecodeChar(処置の内容.p処置の内容, True)
                        .Ttxt4_2衛生材料等._MyText = fc.s文字関係.DecodeChar(処置の内容.p衛生材料等, True)
                        .Ttxt4_3必要量._MyText = fc.s文字関係.DecodeChar(処置の内容.p必要量, True)

                        .Ttxt4_1処置の内容.Refresh()
                        .Ttxt4_2衛生材料等.Refresh()
                        .Ttxt4_3必要量.Refresh()
                        Exit For
                    End If
                Next
            End If
        End With

    End Sub
    Private Sub クライアントForm_処置の内容_TextSizeChanged_Left(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Skipped during the base clear or data-to-screen pass, like the layout for the problem
        ' section.
        If mIsInvokeClearDataの処理中 OrElse mIsInvokeData2Screenの処理中 Then
            Return
        End If


        Dim MaxLineCnt As Integer
        Dim iLineCnt As Integer

        Dim is訪問看護計画書 As Boolean = mIsH26年度版様式で作成

        With クライアントForm
            ' Sections 3 and 4 for treatments show only for mIsH26年度版様式で作成 data or a 介護 sheet.
            ' Section 3 takes the top of section 1, and section 4 goes 10 pixels below section 3.
            If is訪問看護計画書 _
                Or (InStr(画面_指示書種類ラベル.Text, "介護") > 0) Then
                .grp3衛生材料が必要な処置の有無.Visible = True
                .grp4処置の内容.Visible = True

                .grp3衛生材料が必要な処置の有無.Top = .grp1看護リハビリの目標.Top
                .grp4処置の内容.Top = .grp3衛生材料が必要な処置の有無.Top + .grp3衛生材料が必要な処置の有無.Height + 10


                .btn削除_処置の内容.Top = .List登録済_処置の内容.Top + .List登録済_処置の内容.Height + 5
                .btn編集_処置の内容.Top = .btn削除_処置の内容.Top
                .btn登録_処置の内容.Top = .btn削除_処置の内容.Top
                .TableLayoutPanel2.Top = .btn登録_処置の内容.Top + 35

                Dim MaxHight As Integer
                ' The next group is placed below section 4 by its top, the table's top inside it,
                ' the tallest of the three text boxes, and 66 pixels more. For example, 300 + 120
                ' + 40 + 36 + 30 gives 526.
                MaxHight = System.Math.Max(.Ttxt4_1処置の内容.Height, .Ttxt4_2衛生材料等.Height)
                MaxHight = System.Math.Max(MaxHight, .Ttxt4_3必要量.Height)

                If (InStr(画面_指示書種類ラベル.Text, "介護") > 0) Then

                    .grp訪問予定の職種.Visible = False

                    ' 番号をつける
                    .grp3備考.Top = .grp4処置の内容.Top + .TableLayoutPanel2.Top + MaxHight + 36 + 30
                    ' Titles are renumbered by replacing the first character with ５, ６ or ３. Only
                    ' characters 2 to 4 of the current title are kept, so repeated layout passes
                    ' do not stack the appended suffix.
                    .grp3備考.Text = "５" & Mid(.grp3備考.Text, 2, 3) & "(特別な管理を要する内容、その他留意すべき事項等)"

                    ' 5.特別な管理を要する内容、その他留意すべき事項等
                    .grpPersonJob.Visible = True
                    .grpPersonJob.Top = .grp3備考.Top + .grp3備考.Height + 4

                Else
                    '訪問予定の職種
                    .grp訪問予定の職種.Visible = True

                    .grp訪問予定の職種.Top = .grp4処置の内容.Top + .TableLayoutPanel2.Top + MaxHight + 36 + 30

                    .grp3備考.Top = .grp訪問予定の職種.Top + .grp訪問予定の職種.Height + 8

                    .grp3備考.Text = "６" & Mid(.grp3備考.Text, 2, 3)
                    .grpPersonJob.Visible = False

                End If

            Else
                .grpPersonJob.Visible = False
                .grp3衛生材料が必要な処置の有無.Visible = False
                .grp4処置の内容.Visible = False
                .grp訪問予定の職種.Visible = False
                .grp3備考.Top = .grp1看護リハビリの目標.Top

                .grp3備考.Text = "３" & Mid(.grp3備考.Text, 2, 3)

            End If


            ' 行数表示   
            '4.処置の内容
            .lbl処置の内容_行数.Top = .btn登録_処置の内容.Top
            .lbl処置の内容_最大行数.Top = .lbl処置の内容_行数.Top
            MaxLineCnt = mData._p最大_印刷可能行数 - 0
            .lbl処置の内容_最大行数.Text = "/ 最大 " & MaxLineCnt & " 行"
            .lbl処置の内容_行数.ForeColor = Color.Black
            ' The treatment line counter uses the same rules as the problem counter: "-- 行" when
            ' the list is empty, and dark red above the maximum.
            If mData._pCls処置の内容リスト Is Nothing OrElse 0 = mData._pCls処置の内容リスト.Count Then
                .lbl処置の内容_行数.Text = "-- 行"
            Else
                iLineCnt = mData.f_Count処置の内容_印刷行数(mData._pCls処置の内容リスト)
                .lbl処置の内容_行数.Text = String.Format("{0,2}", iLineCnt) & " 行"
                If MaxLineCnt < iLineCnt Then
                    .lbl処置の内容_行数.ForeColor = Color.DarkRed
                End If
            End If
        End With
    End Sub

    Private Sub ChangeVisibleTeikiJyunkaiCheck(ByVal 指示書基準 As Integer)

        ' Finds the sheet with the given PK in mShizisyoList and shows chkTeikiJunkai only when
        ' its 保険区分 is exactly "介護". With no match, the test runs on a freshly constructed sheet
        ' instead.
        Dim seikyu_shizisho As New cデータ_提供サービス計画書_訪問看護指示書

        For Each data As cデータ_提供サービス計画書_訪問看護指示書 In mShizisyoList
            If data.PK_指示書基準 = 指示書基準 Then
                seikyu_shizisho = data
                Exit For
            End If
        Next

        クライアントForm.chkTeikiJunkai.Visible = ("介護" = seikyu_shizisho.保険区分)
    End Sub
End Class
