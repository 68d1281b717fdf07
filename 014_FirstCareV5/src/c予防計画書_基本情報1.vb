''' <summary>
''' Runs the preventive care plan "basic info 1" screen: it creates its form, wires the form's
''' buttons, fills combo boxes by tag, lists the selected user's saved plans and copies the user's
''' current insurance and contact details into the form. The copy handlers first call CreateInfo,
''' which fills the shared cr, ch, jjV2 and Houkatsu fields they then read. When a plan is created
''' from a copy, 新規作成のデータ複写後の処理 loads the linked records (basic info 2, checklist, support plan,
''' evaluation, weekly plan) into mData2 to mData6. Saving a new plan then writes them again through
''' SaveCopyYobouData, keyed to the new plan.
''' </summary>
Public Class c予防計画書_基本情報1
    Inherits Abstract画面_基本_計画書関連

    ''' <summary>
    ''' Created in the constructor and cleared through クライアントForm_Nothing; every property and
    ''' handler below reaches the form's controls through this field.
    ''' </summary>
    Private WithEvents クライアントForm As f予防計画書_基本情報1
    ''' <summary>データが保存されるテーブル名</summary>
    Public Const DB_TBL_NAME As String = "T_サービス計画_予防_基本情報1"
    ''' <summary>メインテーブルデータクラス</summary>
    Private mData As cデータ_予防計画書_基本情報1

    ''' <summary>印刷処理クラス</summary>
    Private m印刷処理クラス As c印刷_サービス計画_予防サービス計画

    ''' <summary>
    ''' mData2 to mData5 hold linked records; LoadCopyYobouData reads them by the plan key and
    ''' SaveCopyYobouData rewrites them under mData's keys.
    ''' </summary>
    Private mData2 As New cデータ_予防計画書_基本情報2
    Private mData3 As New cデータ_予防_基本チェックリスト
    Private mData4 As New cデータ_予防計画書_支援計画表
    Private mData5 As New cデータ_予防計画書_サービス評価表
    ''' <summary>
    ''' Built with the header and schedule table names of the weekly plan; LoadCopyYobouData
    ''' replaces it with a fresh instance on every load.
    ''' </summary>
    Private mData6 As New cデータ_計画書_計画書3("T_サービス計画_予防_週間計画表01_基本", "T_サービス計画_予防_週間計画表02_スケジュール")

    ''' <summary>
    ''' cr, ch, jjV2 and Houkatsu stay empty until CreateInfo runs, so each copy handler calls
    ''' CreateInfo before it reads them.
    ''' </summary>
    Private cr As cCashRiyosya
    Private ch As cCashHokensyo
    Private jjV2 As cCashJigyosyo
    Private Houkatsu As cCashJigyosyo

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides ReadOnly Property 画面_クライアントForm As Form
        Get
            Return Me.クライアントForm
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_利用者パネル As My利用者パネル
        Get
            Return Me.クライアントForm.My利用者パネル1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_DataSelectList As ComboBox
        Get
            Return Me.クライアントForm.cmb計画作成日
        End Get
    End Property

    ''' <summary>
    ''' The form must exist first, because the ignore list, the handlers and CreateControlList all
    ''' reach its controls.
    ''' </summary>
    Sub New()
        Me.クライアントForm = New f予防計画書_基本情報1
        ' A one-element array whose only entry is the plan page button.
        Me.m無視するコントロール = New Control(0) {}
        Me.m無視するコントロール(0) = Me.クライアントForm.My予防_計画書PageButton1

        Me.AddHandler_Sub()
        Run.クライアントForm = Me.クライアントForm
        Run.クライアントFormLoadCompeted = True

        ' The same item list is given to the context menu setup and to the data object, so both
        ' work from the same set of controls.
        Dim ItemList As List(Of cItemData) = Me.CreateControlList
        mBrivariaModule.SetContextMenu(DB_TBL_NAME, ItemList)
        Me.mData = New cデータ_予防計画書_基本情報1(ItemList, DB_TBL_NAME)
        ' Restores the list position that クライアントForm_DataListSelected stores in the module, so a
        ' reopened screen starts on the same entry.
        Me.mSelIndex = mBrivariaModule.m予防計画書SelectedIndex
    End Sub

    Public Overrides ReadOnly Property PropData() As cデータ_基本
        Get
            Return Me.mData
        End Get
    End Property

    ''' <summary>
    ''' The base handlers are attached first and the handlers for this form's own buttons after
    ''' them.
    ''' </summary>
    Public Overrides Sub AddHandler_Sub()
        MyBase.AddHandler_Sub()
        AddHandler Me.クライアントForm.My予防_計画書PageButton1._MyButtonsClicking, AddressOf クライアントForm_計画書PageButtonsCliking
        AddHandler Me.クライアントForm.btn現在情報複写.Click, AddressOf クライアントForm_現在情報複写Click
        AddHandler Me.クライアントForm.btn連絡先1から複写_1.Click, AddressOf クライアントForm_連絡先1から複写_1Click
        AddHandler Me.クライアントForm.btn連絡先1から複写_2.Click, AddressOf クライアントForm_連絡先1から複写_2Click
        AddHandler Me.クライアントForm.btn連絡先2から複写.Click, AddressOf クライアントForm_連絡先2から複写Click
        AddHandler Me.クライアントForm.Date生年月日._MyTextChanged, AddressOf クライアントForm_Date生年月日Changed
    End Sub

    ''' <summary>
    ''' The lists are chosen by substring of the Tag. Each matching block clears the items first, so
    ''' a tag that matched two keys would keep only the later list.
    ''' </summary>
    Public Overrides Sub bcInitCombo(Combo As ComboBox)

        MyBase.bcInitCombo(Combo)
        ' Returns when there is no combo or no tag, leaving only what the base call set up.
        If (Combo Is Nothing) OrElse (Combo.Tag Is Nothing) Then Return '## コンボボックスが見つからない場合は、初期化を終了

        Dim strTag As String = Combo.Tag '### Tag情報を一旦退避
        Dim myname As String = Combo.Name
        Dim k1() As String = Nothing

        'DBからのデータの取得と設定
        With Combo '## コンボボックスが存在した場合
            ' Unlike the 前回介護度 list below, this list offers 非該当 as well as a blank first entry.
            If InStr(strTag, "要介護度") > 0 Then
                .Items.Clear()
                .Items.Add(New FCLib.cComboData("", ""))
                .Items.Add(New FCLib.cComboData("非該当", "非該当"))
                .Items.Add(New FCLib.cComboData("事業対象者", "事業対象者"))
                .Items.Add(New FCLib.cComboData("要支援１", "要支援１"))
                .Items.Add(New FCLib.cComboData("要支援２", "要支援２"))
                .Items.Add(New FCLib.cComboData("要介護１", "要介護１"))
                .Items.Add(New FCLib.cComboData("要介護２", "要介護２"))
                .Items.Add(New FCLib.cComboData("要介護３", "要介護３"))
                .Items.Add(New FCLib.cComboData("要介護４", "要介護４"))
                .Items.Add(New FCLib.cComboData("要介護５", "要介護５"))

            End If

            ' Each office is added once at most. The inner loop stops at the first support service
            ' kind the office is in charge of, provided it has a non-blank key and a non-blank
            ' valid flag, and that kind decides the display name; the stored value is the office
            ' number.
            If InStr(strTag, "支援事業所_番号") > 0 Then
                '### すべての事業所の中で、自分が「主」担当である事業所をリストアップする
                .Items.Clear()
                .Items.Add(New FCLib.cComboData("", ""))
                For Each ji As cCashJigyosyo In mCashManager.mJigyosyoJoho_V2
                    For Each sv As String In mCashManager.支援事業サービス種類群
                        If ji IsNot Nothing AndAlso ji.PK_サービス事業者 <> "" AndAlso ji.GetTantoService(sv) AndAlso ji.有効フラグ <> "" Then
                            .Items.Add(New FCLib.cComboData(ji.GetKobetuMeisyo(sv), ji.事業所番号))
                            Exit For
                        End If
                    Next
                Next
            End If

            ' No blank entry is added. Only staff with IsYuko set appear, shown as "surname
            ' given-name" with the staff code as the value.
            If InStr(strTag, "計画作成者コード") > 0 Then
                .Items.Clear()
                '### サービス提供が可能な場合は、.Add を呼び出す
                For Each staff As cデータ_ログイン In mCashManager.mSyokuinJoho
                    If staff IsNot Nothing Then
                        If staff.IsYuko Then
                            .Items.Add(New FCLib.cComboData(staff.Sei & " " & staff.Mei, staff.SyokuinCode))
                        End If
                    End If
                Next
            End If

            ' Same rule as the support office list, but only over service kinds "46" and "AF", and
            ' the value is PK_サービス事業者. The copy handler compares that key with Houkatsu.
            If InStr(strTag, "包括_名称") > 0 Then
                '### すべての事業所の中で、自分が「主」担当である事業所をリストアップする
                .Items.Clear()
                .Items.Add(New FCLib.cComboData("", ""))
                For Each ji As cCashJigyosyo In mCashManager.mJigyosyoJoho_V2
                    For Each sv As String In New String(1) {"46", "AF"}
                        If ji IsNot Nothing AndAlso ji.PK_サービス事業者 <> "" AndAlso ji.GetTantoService(sv) AndAlso ji.有効フラグ <> "" Then
                            .Items.Add(New FCLib.cComboData(ji.GetKobetuMeisyo(sv), ji.PK_サービス事業者))
                            Exit For
                        End If
                    Next
                Next
            End If

            If InStr(strTag, "申請区分") > 0 Then
                .Items.Clear()
                .Items.Add(New FCLib.cComboData("", ""))
                .Items.Add(New FCLib.cComboData("認定済み", "認定済み"))
                .Items.Add(New FCLib.cComboData("申請中", "申請中"))
            End If
            If InStr(strTag, "前回介護度") > 0 Then
                .Items.Clear()
                .Items.Add(New FCLib.cComboData("", ""))
                .Items.Add(New FCLib.cComboData("事業対象者", "事業対象者"))
                .Items.Add(New FCLib.cComboData("要支援１", "要支援１"))
                .Items.Add(New FCLib.cComboData("要支援２", "要支援２"))
                .Items.Add(New FCLib.cComboData("要介護１", "要介護１"))
                .Items.Add(New FCLib.cComboData("要介護２", "要介護２"))
                .Items.Add(New FCLib.cComboData("要介護３", "要介護３"))
                .Items.Add(New FCLib.cComboData("要介護４", "要介護４"))
                .Items.Add(New FCLib.cComboData("要介護５", "要介護５"))
            End If
            ' These two lists have no blank first entry.
            If InStr(strTag, "身障_種") > 0 Then
                .Items.Clear()
                .Items.Add(New FCLib.cComboData("第1種", "第1種"))
                .Items.Add(New FCLib.cComboData("第2種", "第2種"))
            End If
            ' The grade lists hold plain strings rather than cComboData, so items here have no
            ' separate internal key.
            If InStr(strTag, "身障_等級") > 0 Then
                .Items.Clear()
                .Items.Add("1級")
                .Items.Add("2級")
                .Items.Add("3級")
                .Items.Add("4級")
                .Items.Add("5級")
                .Items.Add("6級")
                .Items.Add("7級")
            End If
            If InStr(strTag, "療育") > 0 Then
                .Items.Clear()
                .Items.Add("A")
                .Items.Add("A1")
                .Items.Add("A2")
                .Items.Add("B")
                .Items.Add("B1")
                .Items.Add("B2")
                .Items.Add("C")
            End If
            If InStr(strTag, "精神") > 0 Then
                .Items.Clear()
                .Items.Add("1級")
                .Items.Add("2級")
                .Items.Add("3級")
            End If

        End With

    End Sub

    ''' <summary>
    ''' The print object takes the row chosen in the plan date combo and the plan key of the current
    ''' data.
    ''' </summary>
    Protected Overrides Sub Create印刷処理クラスインスタンス()
        Me.m印刷処理クラス = New c印刷_サービス計画_予防サービス計画(Me.クライアントForm, mFirstCare_共通情報.Selected利用者Key, Me.mViewList, 画面_DataSelectList.SelectedIndex, Me.mData, Me.mData.PK_計画_基準)
    End Sub

    Protected Overrides ReadOnly Property 印刷処理クラス() As I印刷_計画書系_基本
        Get
            Return Me.m印刷処理クラス
        End Get
    End Property

    ''' <summary>
    ''' The sender is the print dialog; the basic info 1 section is ticked and kept available when
    ''' it opens.
    ''' </summary>
    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(sender As Object, e As System.EventArgs)
        Dim p印刷 As Dlg印刷_サービス計画_予防サービス計画 = sender
        p印刷.chk基本情報1.Checked = True
        p印刷.chk基本情報1.Enabled = True

    End Sub

    ''' <summary>
    ''' Besides the base enable or disable, the print button follows the same state.
    ''' </summary>
    Public Overrides Sub InvokeEnabledControls(ByRef itemList As List(Of cItemData), isEnabled As Boolean)
        MyBase.InvokeEnabledControls(itemList, isEnabled)
        With Me.クライアントForm
            Me.クライアントForm.btn印刷.Enabled = isEnabled
        End With
    End Sub

    Public Overrides Sub InvokeMakeList(Optional findStr As String = "", Optional key1 As String = "", Optional key2 As String = "", Optional key3 As String = "", Optional key4 As String = "", Optional orderStr As String = "")
        ' The parameters are ignored. The list always holds the selected user's plans in this
        ' table, newest plan number first.
        Me.mViewList = cデータ_基本.MakeList(Of cデータ_予防計画書_基本情報1)(DB_TBL_NAME, String.Format("[FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key), "[計画書番号] desc")

        MyBase.InvokeMakeList("", "", "", "", "", "")
    End Sub

    Public Overrides Function InvokeMakeListData(d As cデータ_基本) As FCLib.cComboData

        Dim d2 As cデータ_予防計画書_基本情報1 = d
        Dim r As New FCLib.cComboData(Format(d2.計画書番号, "0#") & "　" & FCLib.fc.d日付関係.和暦YMD(d2.計画基準日), d2.更新キー)
        Return r

    End Function

    ''' <summary>
    ''' The base date comes from the caller, while name and gender are read again from the user
    ''' cache.
    ''' </summary>
    Public Overrides Sub Invoke新規作成時DataSet(NewDate As Date, NewK1Data As cデータ_計画書_計画書1, NewService As String, Newひな型 As cデータ_日常業務_日誌_基本)
        mData.計画基準日 = NewDate
        mData.利用者氏名 = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key).simei
        mData.利用者性別 = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key).seibetu

        ' An empty plan list means no earlier plan exists for this user, so the first-creation
        ' date is set only then.
        If クライアントForm.cmb計画作成日.Items.Count = 0 Then
            mData.初回作成日 = NewDate
        End If

    End Sub

    ''' <summary>
    ''' Copies the plan number and base date of this table into the user list columns given after
    ''' each one.
    ''' </summary>
    Public Overrides Sub 利用者リスト更新()
        利用者個人_計画書作成日_update(DB_TBL_NAME,
                                          "計画書番号", "サービス計画書_予防_作成番号",
                                          "計画基準日", "サービス計画書_予防_作成日")

        MyBase.利用者リスト更新()
    End Sub

    ''' <summary>
    ''' A new plan runs the same copy as the current-info button, including its family diagram
    ''' Yes/No prompt.
    ''' </summary>
    Public Overrides Sub 新規作成時の処理()
        クライアントForm_現在情報複写Click(Nothing, Nothing)

    End Sub


    ''' <summary>
    ''' The list selection is cleared and the new date written to both the data and the date control
    ''' before the linked records are loaded; 複写フラグ is set last.
    ''' </summary>
    Public Overrides Sub 新規作成のデータ複写後の処理()

        ''新規作成
        With Me.クライアントForm
            .cmb計画作成日.SelectedIndex = -1
            mData.計画基準日 = NewDate
            .Date計画基準日._My日付 = NewDate
            LoadCopyYobouData()
            mData.複写フラグ = True
        End With
    End Sub

    ''' <summary>
    ''' The linked records are written only when a new plan is saved, and the save is never refused
    ''' here.
    ''' </summary>
    Public Overrides Function InovkeSave利用者リスト更新前(isNew As Boolean) As Boolean

        If isNew Then
            SaveCopyYobouData()
        End If

        Return True
    End Function

    Public Overrides Sub クライアントForm_DataListSelected(sender As Object, e As EventArgs)
        MyBase.クライアントForm_DataListSelected(sender, e)
        ' Stores the position so the next instance's constructor can restore it.
        mBrivariaModule.m予防計画書SelectedIndex = mSelIndex
        Return

    End Sub

    ''' <summary>
    ''' The button's change flag takes whatever value カテゴリ別共通リスト_Clicking leaves in henkouflg, or
    ''' False if it leaves it unchanged.
    ''' </summary>
    Private Sub クライアントForm_計画書PageButtonsCliking(sender As MyButton, ByRef isCancel As Boolean)
        Dim henkouflg As Boolean

        カテゴリ別共通リスト_Clicking(henkouflg)
        Me.クライアントForm.My予防_計画書PageButton1.変更フラグ = henkouflg

    End Sub


    ''' <summary>
    ''' Every load filters on mData.PK_計画_基準 as it stands at call time.
    ''' </summary>
    Private Sub LoadCopyYobouData()

        'データロード--------------------------------
        mData2.LoadData("T_サービス計画_予防_基本情報2", String.Format("[FK_計画_基準]='{0}'", mData.PK_計画_基準))
        mData3.LoadData("T_サービス計画_予防_基本チェックリスト", String.Format("[FK_計画_基準]='{0}'", mData.PK_計画_基準))
        mData4.LoadData("T_サービス計画_予防_支援計画表01_基本", String.Format("[FK_計画_基準]='{0}'", mData.PK_計画_基準))
        mData5.LoadData("T_サービス計画_予防_サービス評価表01_基本", String.Format("[FK_計画_基準]='{0}'", mData.PK_計画_基準))

        '2023/3/6 一括登録ツールから複写の場合、サービス評価表を複写しない
        If mBrivariaModule.Is予防サービス評価表を複写しない Then
            ' wk(2) gives a three-element array of Nothing, so the evaluation table keeps three
            ' empty detail rows.
            Dim wk(2) As cデータ_予防サービス評価表_行
            mData5.詳細行データ = wk
        End If

        ' A fresh instance keeps nothing from an earlier load.
        mData6 = New cデータ_計画書_計画書3("T_サービス計画_予防_週間計画表01_基本", "T_サービス計画_予防_週間計画表02_スケジュール")
        mData6.LoadData("T_サービス計画_予防_週間計画表01_基本", String.Format("[FK_計画_基準] = '{0}'", mData.PK_計画_基準))


        '-----------------------------------------

    End Sub

    ''' <summary>
    ''' Each linked record gets mData's plan key, user, base date as change date and plan number,
    ''' plus a new GUID 更新キー, before SaveData(True) is called.
    ''' </summary>
    Private Sub SaveCopyYobouData()

        ' 2.基本情報2---------------------------
        mData2.FK_計画_基準 = mData.PK_計画_基準
        mData2.FK_利用者 = mData.FK_利用者
        mData2.計画変更日 = mData.計画基準日
        mData2.計画書番号 = mData.計画書番号
        mData2.更新キー = Guid.NewGuid.ToString

        mData2.SaveData(True)
        mData3.FK_計画_基準 = mData.PK_計画_基準
        mData3.FK_利用者 = mData.FK_利用者
        mData3.計画変更日 = mData.計画基準日
        mData3.計画書番号 = mData.計画書番号
        mData3.更新キー = Guid.NewGuid.ToString

        mData3.SaveData(True)
        mData4.FK_計画_基準 = mData.PK_計画_基準
        mData4.FK_利用者 = mData.FK_利用者
        mData4.計画変更日 = mData.計画基準日
        mData4.計画書番号 = mData.計画書番号
        mData4.更新キー = Guid.NewGuid.ToString

        mData4.SaveData(True)
        mData5.FK_計画_基準 = mData.PK_計画_基準
        mData5.FK_利用者 = mData.FK_利用者
        mData5.計画変更日 = mData.計画基準日
        mData5.計画書番号 = mData.計画書番号
        mData5.更新キー = Guid.NewGuid.ToString

        mData5.SaveData(True)
        ' The weekly plan is saved only when Is複写 is set.
        If Me.Is複写 Then
            Dim wk As New List(Of c週間DB_計画書)
            Dim newR As c週間DB_計画書
            mData6.FK_利用者 = mData.FK_利用者
            mData6.FK_計画_基準 = mData.PK_計画_基準
            mData6.計画書番号 = mData.計画書番号
            mData6.更新キー = Guid.NewGuid.ToString

            ' The clones are collected in wk and appended only after this loop ends, so the
            ' collection being looped over is not changed mid-loop. The original rows stay in the
            ' list, so two rows there become four.
            For Each d As c週間DB_計画書 In cデータ_計画書_計画書3.計画書_週間リスト
                newR = New c週間DB_計画書
                newR.Clone(d)
                newR.FK_計画_基準 = mData.PK_計画_基準
                wk.Add(newR)
            Next

            For Each d In wk
                cデータ_計画書_計画書3.計画書_週間リスト.Add(d)
            Next

            mData6.SaveData(True)
        End If
    End Sub

    Private Sub CreateInfo()
        ' All four shared fields are refilled on every call, so a handler always reads the current
        ' user's cache.
        cr = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
        ' The same date is compared in クライアントForm_現在情報複写Click. An insurance end date equal to it leaves 有効TO as
        ' it was.
        ch = cr.GetHokensyoInf(#12/31/2099#)
        ' The office key is the insurance record's office number with "_0" appended; the result
        ' goes into jjV2 through the second argument.
        mCashManager.Get_サービス事業所情報_PK_Key(ch.JigyosyoNo43_Jno_1 + "_0", jjV2)
        mCashManager.Get_サービス事業所情報_PK_Key(ch.HokatuJigyosyoNo, Houkatsu)
    End Sub

    ''' <summary>
    ''' CreateInfo must run first because every field written below comes from cr, ch or Houkatsu.
    ''' </summary>
    Private Sub クライアントForm_現在情報複写Click(sender As System.Object, e As System.EventArgs)
        CreateInfo()

#Region "基本データの複写"

        With Me.クライアントForm
            .Date生年月日._My日付 = cr.birth
            .txt年齢.Text = FCLib.fc.d日付関係.年齢(.Date生年月日._My日付)
            .hist本人_都道府県._Myデータ取得または設定 = cr.JusyoKen
            .hist本人_市区町村._Myデータ取得または設定 = cr.JusyoSiku
            ' The two address parts are joined and cut to the text box's MaxLength so the text
            ' always fits.
            .txt利用者住所.Text = Left(cr.JusyoSonota1 & cr.JusyoSonota2, .txt利用者住所.MaxLength)
            .txt利用者TEL.Text = cr.TEL
            .txt利用者FAX.Text = cr.FAX
            .zip本人._My郵便番号 = cr.yubinNo
            ' Gender is matched by substring; if neither character is present, the radio buttons
            ' keep their state.
            If InStr(cr.seibetu, "男") > 0 Then
                .rb男性.Checked = True
            ElseIf InStr(cr.seibetu, "女") > 0 Then
                .rb女性.Checked = True
            End If

            ' The insurance application type is reduced to the two combo values, and anything else
            ' clears the combo.
            If InStr(ch.SinseiKubun, "認定済") > 0 Then
                .cmb申請区分.Text = "認定済み"
            ElseIf InStr(ch.SinseiKubun, "申請中") > 0 Then
                .cmb申請区分.Text = "申請中"
            Else
                .cmb申請区分.Text = ""
            End If
            .cmb要介護度.Text = ch.Yokaigodo
            .date認定年月日._My日付 = ch.NinteiBi
            .Date有効FROM._My日付 = ch.kaisiBi
            If ch.syuryoBi <> #12/31/2099# Then
                .Date有効TO._My日付 = ch.syuryoBi
            End If

            Dim jd As FCLib.cComboData
            ' Selects the item whose internal key equals the designated office number; with no
            ' match the selection is left as it was.
            For Each jd In .cmb計画作成事業所.Items
                If ch.SiteiJigyosyoNo43_Jno = jd.内部キー Then
                    .cmb計画作成事業所.SelectedItem = jd
                    Exit For
                End If
            Next

            Dim tj As FCLib.cComboData
            For Each tj In .cmb地域包括.Items
                ' Matches on Houkatsu.PK_サービス事業者.
                If Houkatsu.PK_サービス事業者 = tj.内部キー Then
                    .cmb地域包括.SelectedItem = tj
                    Exit For
                End If
            Next

            ' The staff combo is matched against the user's assigned staff id.
            Dim st As FCLib.cComboData
            For Each st In .cmb作成担当者.Items
                If cr.TantosyaId = st.内部キー Then
                    .cmb作成担当者.SelectedItem = st
                    Exit For
                End If
            Next

            ' The family diagram is replaced only when the user answers Yes; otherwise the diagram
            ' already on screen stays.
            If MessageBox.Show("「基本情報」から家族図を取得しますか？", "FirstCare", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                .My家族図_画面用1.Data2Screen(Get家族構成図From基本情報(mFirstCare_共通情報.Selected利用者Key()), False)

            End If

        End With

#End Region

#Region "来所者　緊急連絡先の複写"

    End Sub

    ''' <summary>
    ''' Contact 1 fills the visitor fields; address parts are joined and cut to MaxLength as for the
    ''' user's address.
    ''' </summary>
    Private Sub クライアントForm_連絡先1から複写_1Click(sender As System.Object, e As System.EventArgs)
        CreateInfo()
        With Me.クライアントForm
            .txt来所者氏名.Text = cr.Renraku1_Simei
            .txt来所者続柄.Text = cr.Renraku1_Kankei
            .hist来所者_都道府県._Myデータ取得または設定 = cr.Renraku1_JusyoKen
            .hist来所者_市区町村._Myデータ取得または設定 = cr.Renraku1_JusyoSiku
            .txt来所者住所.Text = Left(cr.Renraku1_JusyoSonota1 & cr.Renraku1_JusyoSonota2, .txt来所者住所.MaxLength)
            .txt来所者TEL.Text = cr.Renraku1_TEL
            .zip来所者._My郵便番号 = cr.Renraku1_YubinNo
        End With


    End Sub
    ''' <summary>
    ''' The same contact 1 data goes to the emergency contact 1 fields here.
    ''' </summary>
    Private Sub クライアントForm_連絡先1から複写_2Click(sender As System.Object, e As System.EventArgs)
        CreateInfo()

        With Me.クライアントForm
            .txt連絡先1_氏名.Text = cr.Renraku1_Simei
            .txt連絡先1_続柄.Text = cr.Renraku1_Kankei
            .hist緊急連絡先1_都道府県._Myデータ取得または設定 = cr.Renraku1_JusyoKen
            .hist緊急連絡先1_市区町村._Myデータ取得または設定 = cr.Renraku1_JusyoSiku
            .txt連絡先1_住所.Text = Left(cr.Renraku1_JusyoSonota1 & cr.Renraku1_JusyoSonota2, .txt連絡先1_住所.MaxLength)
            .txt連絡先1_TEL.Text = cr.Renraku1_TEL
            .zip緊急連絡先1._My郵便番号 = cr.Renraku1_YubinNo
        End With

#End Region

    End Sub

    ''' <summary>
    ''' Contact 2 fills the emergency contact 2 fields, with the address cut to the box length.
    ''' </summary>
    Private Sub クライアントForm_連絡先2から複写Click(sender As System.Object, e As System.EventArgs)
        CreateInfo()

        With Me.クライアントForm
            .txt連絡先2_氏名.Text = cr.Renraku2_Simei
            .txt連絡先2_続柄.Text = cr.Renraku2_Kankei
            .hist緊急連絡先2_都道府県._Myデータ取得または設定 = cr.Renraku2_JusyoKen
            .hist緊急連絡先2_市区町村._Myデータ取得または設定 = cr.Renraku2_JusyoSiku
            .txt連絡先2_住所.Text = Left(cr.Renraku2_JusyoSonota1 & cr.Renraku2_JusyoSonota2, .txt連絡先2_住所.MaxLength)
            .txt連絡先2_TEL.Text = cr.Renraku2_TEL
            .zip緊急連絡先2._My郵便番号 = cr.Renraku2_YubinNo
        End With


    End Sub

    ''' <summary>
    ''' Keeps the age box in step with the birth date whenever that control raises its change event.
    ''' </summary>
    Private Sub クライアントForm_Date生年月日Changed(sender As System.Object, e As System.EventArgs)
        With Me.クライアントForm
            .txt年齢.Text = FCLib.fc.d日付関係.年齢(.Date生年月日._My日付)
        End With
    End Sub

    ''' <summary>
    ''' Tells the base class to show the user information list for this screen.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function
End Class
