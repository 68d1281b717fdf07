''' <summary>
''' Drives the care plan sheet 1 screen: it binds the form to a cデータ_計画書_計画書1 record, fills its
''' combo boxes from cached office and staff data, and prefills user and insurance details when a
''' plan is created. The constructor wires handlers, builds the control list and creates mData, and
''' InvokeMakeList then builds the user's plan list from which the base class loads records. When a
''' plan is copied, 新規作成のデータ複写後の処理 first loads the source plan's 計画書3 and 課題整理総括表 into fields.
''' InovkeSave利用者リスト更新前 then re-saves them, together with the sheet 2 rows, as new rows under
''' mData's keys, so the copy hook must run before that save. The selected list index is kept across
''' instances through m計画書1SelectedIndex.
''' </summary>
Public Class c計画書_計画書1
    Inherits Abstract画面_基本_計画書関連


    ''' <summary>
    ''' Assigned the form's default instance in the constructor; every screen update and handler in
    ''' this class goes through this field.
    ''' </summary>
    Private WithEvents クライアントForm As f計画書_計画書1

    Private mData As cデータ_計画書_計画書1
    ''' <summary>
    ''' Holds the copied-from plan's 計画書3; set only after a copy and saved under the new plan key
    ''' when the copied plan is first saved.
    ''' </summary>
    Private mData3 As cデータ_計画書_計画書3
    ''' <summary>
    ''' Left as Nothing when the source plan has no 課題整理総括表, so the copy-save step skips it.
    ''' </summary>
    Private mData課題整理総括表 As cデータ_計画書_課題整理総括表01_基本

    Private m印刷処理クラス As c印刷_サービス計画_居宅サービス計画_1_2_3

    ''' <summary>
    ''' Shared table name used for the context menu, the data object, the list query and the
    ''' user-list summary update.
    ''' </summary>
    Public Shared ReadOnly DB_TBL_NAME As String = FCLib.mAdo.TBL_KEIKAKUSYO_1

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides ReadOnly Property 画面_クライアントForm As System.Windows.Forms.Form
        Get
            Return クライアントForm
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_利用者パネル As My利用者パネル
        Get
            Return クライアントForm.My利用者パネル1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_DataSelectList As ComboBox
        Get
            Return クライアントForm.cmb計画作成日
        End Get
    End Property

    Public Sub New()
        クライアントForm = f計画書_計画書1

        '無視するコントロールリストに追加
        ReDim m無視するコントロール(0)

        ' The page button is the only entry in the base class's list of controls to ignore.
        m無視するコントロール(0) = クライアントForm.My居宅_計画書PageButton1

        AddHandler_Sub()
        ' The form is registered with Run before the control list and data object are built from
        ' it.
        Run.クライアントForm = Me.クライアントForm ' Myフォーム

        Run.クライアントFormLoadCompeted = True
        Dim cItems As List(Of cItemData) = CreateControlList()
        SetContextMenu(DB_TBL_NAME, cItems, "")

        mData = New cデータ_計画書_計画書1(cItems, DB_TBL_NAME)
        ' Restores the list position last stored by クライアントForm_DataListSelected, so a reopened
        ' screen returns to the same plan.
        mSelIndex = m計画書1SelectedIndex

        クライアントForm.gb小規模多機能.Visible = FCLib.fc.Is小規模多機能版_認証済み

        ' For the combined-service edition the check box label is rewritten by substring
        ' replacement, turning "小規模多機能" into "看護小規模多機能".
        If fc_.Is複合型サービス版_認証済み Then
            クライアントForm.CheckBox1.Text = Replace(クライアントForm.CheckBox1.Text, "小規模多機能", "看護小規模多機能")
        End If
    End Sub


    ''' <summary>
    ''' The office combo handler is detached while the base class loads the selected record. Filling
    ''' the combo from stored data therefore does not run Apply支援事業所選択, which would replace the
    ''' loaded address fields with the cached office address.
    ''' </summary>
    Public Overrides Sub クライアントForm_DataListSelected(sender As Object, e As EventArgs)
        ' コンボボックス処理

        RemoveHandler クライアントForm.cmb支援事業所名.SelectedValueChanged, AddressOf クライアントForm_cmb支援事業所名_ValueChanged

        MyBase.クライアントForm_DataListSelected(sender, e)

        AddHandler クライアントForm.cmb支援事業所名.SelectedValueChanged, AddressOf クライアントForm_cmb支援事業所名_ValueChanged

        ' Saves the current index into m計画書1SelectedIndex, which the constructor reads back.
        m計画書1SelectedIndex = mSelIndex
    End Sub

    Public Overrides ReadOnly Property PropData As cデータ_基本
        Get
            Return mData
        End Get
    End Property

    Public Overrides Sub AddHandler_Sub()
        MyBase.AddHandler_Sub()
        AddHandler クライアントForm.btn複写.Click, AddressOf クライアントForm_btn複写Click
        ' The four free-text boxes share one resize handler that restacks their group boxes.
        AddHandler クライアントForm.txt居宅S計画1_方針.SizeChanged, AddressOf クライアントForm_TextBoxSizeChanged
        AddHandler クライアントForm.txt居宅S計画1_意見.SizeChanged, AddressOf クライアントForm_TextBoxSizeChanged
        AddHandler クライアントForm.txt居宅S計画1_意向.SizeChanged, AddressOf クライアントForm_TextBoxSizeChanged
        AddHandler クライアントForm.txt居宅S計画1_ケアマネ特記.SizeChanged, AddressOf クライアントForm_TextBoxSizeChanged
        AddHandler クライアントForm.cmb支援事業所名.SelectedValueChanged, AddressOf クライアントForm_cmb支援事業所名_ValueChanged
    End Sub

    ''' <summary>
    ''' Combos are recognised by substrings of their Tag. A tag matching more than one block ends
    ''' with the last block's items, because each block clears the list first.
    ''' </summary>
    Public Overrides Sub bcInitCombo(combo As ComboBox)
        MyBase.bcInitCombo(combo)
        If combo Is Nothing OrElse combo.Tag Is Nothing Then Return

        Dim itemList() As String = Nothing
        Dim TagString = CType(combo.Tag, String)
        Dim SrcName = combo.Name
        With combo
            If InStr(TagString, "介護区分") > 0 Then
                .Items.Clear()
                ' The empty first entry lets the care level be left unselected.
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

            ' Each office is added at most once. It is skipped if null, if it has no PK_サービス事業者,
            ' or if its 有効フラグ is empty. Otherwise it is listed under its name for the first
            ' support service type it handles, keyed by 事業所番号.
            If InStr(TagString, "支援事業所_番号") > 0 Then
                '選択肢クリア
                .Items.Clear()
                '支援事業所データ
                For Each j In mCashManager.mJigyosyoJoho_V2
                    If j Is Nothing OrElse String.IsNullOrEmpty(j.PK_サービス事業者) Then
                        Continue For
                    End If
                    For Each serviceStr In mCashManager.支援事業サービス種類群
                        If j.GetTantoService(serviceStr) = True AndAlso j.有効フラグ <> "" Then
                            .Items.Add(New FCLib.cComboData(j.GetKobetuMeisyo(serviceStr), j.事業所番号))
                            Exit For
                        End If
                    Next
                Next
            End If

            If InStr(TagString, "計画作成者コード") > 0 Then
                '選択肢クリア
                .Items.Clear()

                '職員データ
                For Each en In mCashManager.mSyokuinJoho
                    If Not en Is Nothing Then
                        If en.IsYuko Then
                            ' Only staff for whom IsYuko is true are offered, shown as "Sei Mei"
                            ' and keyed by SyokuinCode, which the prefill matches against
                            ' TantosyaId.
                            .Items.Add(New FCLib.cComboData(en.Sei + " " + en.Mei, en.SyokuinCode))
                        End If
                    End If
                Next
            End If

        End With
    End Sub

    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(sender As Object, e As EventArgs)

        ' Preselects sheet 1 and enables the sheet 1 options, while disabling the options that
        ' belong to sheet 2, the meeting and monitoring outputs.
        With CType(sender, Dlg印刷_サービス計画_居宅サービス計画_1_2_3)
            'サービス計画書１印刷選択した状態にする
            .Select印刷対象({.chkサービス計画書1})
            .chk計画書1事業者用.Enabled = True
            .chk交付者署名.Enabled = True
            .chk利用者同意署名.Enabled = True

            '印刷選択肢をカスタマイズする
            .chk計画書2改ページしない.Enabled = False
            .chk担当者会議_出席者捺印欄.Enabled = False
            .chkモニタリング記録者.Enabled = False

        End With
    End Sub

    Protected Overrides Sub Create印刷処理クラスインスタンス()
        ' The print object receives the current user key, the plan list, the selected index,
        ' portrait orientation and the plan's FK_計画_基準.
        m印刷処理クラス = New c印刷_サービス計画_居宅サービス計画_1_2_3(クライアントForm, mFirstCare_共通情報.Selected利用者Key, mViewList, mSelIndex, FCLib.en.印刷_方向.Portrait, mData, mData.FK_計画_基準)
    End Sub

    Protected Overrides ReadOnly Property 印刷処理クラス As I印刷_計画書系_基本
        Get
            Return m印刷処理クラス
        End Get
    End Property

    ''' <summary>
    ''' Also blanks the user name label, which InvokeData2Screen fills separately from the user
    ''' cache.
    ''' </summary>
    Public Overrides Function InvokeClearData() As Boolean
        MyBase.InvokeClearData()
        クライアントForm.lbl_Name.Text = ""
    End Function


    Public Overrides Sub InvokeEnabledControls(ByRef itemList As List(Of cItemData), isEnabled As Boolean)
        MyBase.InvokeEnabledControls(itemList, isEnabled)
        With クライアントForm
            .btn印刷.Enabled = isEnabled
        End With
    End Sub

    Public Overrides Sub InvokeMakeList(Optional findStr As String = "", Optional key1 As String = "", Optional key2 As String = "", Optional key3 As String = "", Optional key4 As String = "", Optional orderStr As String = "")
        ' Lists every plan of the selected user, highest 計画書番号 first. Single quotes in the key are
        ' doubled for the SQL literal, and the method's own parameters are not used.
        mViewList = cデータ_基本.MakeList(Of cデータ_計画書_計画書1)(DB_TBL_NAME,
                                                   String.Format("[FK_利用者] = '{0}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")),
                                                   "[計画書番号] desc", "", Nothing)

        MyBase.InvokeMakeList("", "", "", "", "", "")
    End Sub

    ''' <summary>
    ''' Builds the list label. For example, plan 3 flagged 小規模多機能 becomes "小:03 " plus the
    ''' Japanese-era date, or "看:03 …" in the combined edition. Unflagged plans get three spaces so
    ''' numbers line up, and "0#" pads 3 to "03" while leaving 12 as "12". The item key is 更新キー.
    ''' </summary>
    Public Overrides Function InvokeMakeListData(d As cデータ_基本) As FCLib.cComboData
        Dim tmp = CType(d, cデータ_計画書_計画書1)
        Dim 小多機 As String = Space(3)
        If (tmp.Is小規模多機能計画) Then
            小多機 = "小:"
            If fc_.Is複合型サービス版_認証済み Then
                小多機 = Replace(小多機, "小", "看")
            End If
        End If
        Return (New FCLib.cComboData(小多機 & Format(tmp.計画書番号, "0#") & " " & FCLib.fc.d日付関係.和暦YMD(tmp.S計画変更日, False), CType(tmp, cデータ_計画書_計画書1).更新キー))
    End Function

    Public Overrides Sub Invoke新規作成時DataSet(NewDate As Date, NewK1Data As cデータ_計画書_計画書1, NewService As String, Newひな型 As cデータ_日常業務_日誌_基本)
        mData.計画基準日 = NewDate
        mData.S計画変更日 = NewDate
        mData.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        mData.姓名 = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key).simei
        ' An empty plan list means this is the user's first plan, so the new date is also the
        ' initial creation date. Otherwise plan number 1 is loaded and its S計画変更日 becomes 初回計画作成日,
        ' and the plan is marked as continuing.
        If クライアントForm.cmb計画作成日.Items.Count = 0 Then
            mData.初回計画作成日 = NewDate
            mData.介護利用状況_初回 = True
        Else
            Dim w1 As New cデータ_計画書_計画書1
            w1.LoadData("", String.Format("[FK_利用者] = '{0}' And [計画書番号] = 1", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")), "")
            mData.初回計画作成日 = w1.S計画変更日

            mData.介護利用状況_継続 = True
        End If

    End Sub

    Public Overrides Sub 利用者リスト更新()
        ' Refreshes the user list's latest plan number and date, then the summaries of the
        ' dependent screens, and only then the base list.
        mBrivariaModule.利用者個人_計画書作成日_update(DB_TBL_NAME, "計画書番号", "サービス計画書_最新作成番号", "S計画変更日", "サービス計画書_最新作成日", False, "", Nothing)
        c計画書_サービス担当者会議.利用者リスト更新_担当者会議()
        c計画書_照会内容.利用者リスト更新_照会内容("")
        c計画書_モニタリング評価.利用者リスト更新_モニタリング評価("")
        c計画書_評価表.利用者リスト更新_評価表("")
        MyBase.利用者リスト更新()
    End Sub

    Public Overrides Sub 新規作成時の処理()

        クライアントForm_New時利用者情報取得()

    End Sub

    Public Overrides Sub 新規作成のデータ複写後の処理()
        With クライアントForm
            ' Clears the list selection so the copied data is not tied to the source plan's entry.
            .cmb計画作成日.SelectedIndex = -1

            .DateS計画変更日._My日付 = NewDate
            .Date初回計画作成日._My日付 = mData.初回計画作成日
            mData.計画基準日 = NewDate

            'もともとのデータの計画書３を作る
            mData3 = New cデータ_計画書_計画書3(FCLib.mAdo.TBL_KEIKAKUSYO_3, FCLib.mAdo.TBL_KEIKAKUSYO_WEEK)
            ' Uses mData.FK_計画_基準, which per the existing comment still refers to the copied-from
            ' plan. The save hook later writes these records under mData's key at save time.
            mData3.LoadData(FCLib.mAdo.TBL_KEIKAKUSYO_3, String.Format("[FK_計画_基準] = '{0}'", mData.FK_計画_基準), "")

            mData課題整理総括表 = New cデータ_計画書_課題整理総括表01_基本
            mData課題整理総括表.LoadData("", String.Format("[FK_計画_基準] = {0}", mData.FK_計画_基準), "")
            ' An empty result is dropped so the save hook does not create an empty 課題整理総括表.
            If mData課題整理総括表.LoadedDataIsEmpty Then
                mData課題整理総括表 = Nothing
            End If

        End With

    End Sub

    ''' <summary>
    ''' Runs before the user list refresh. For a new copied plan, every dependent record is re-keyed
    ''' to mData and has its 更新キー blanked, and an empty key means the row is inserted rather than
    ''' updated, as the non-copy branch shows.
    ''' </summary>
    Public Overrides Function InovkeSave利用者リスト更新前(isNew As Boolean) As Boolean
        If isNew Then
            If Me.Is複写 Then

                If mData課題整理総括表 IsNot Nothing Then
                    mData課題整理総括表.FK_計画_基準 = mData.FK_計画_基準
                    mData課題整理総括表.FK_利用者 = mData.FK_利用者
                    mData課題整理総括表.姓名 = mData.姓名

                    mData課題整理総括表.更新キー = ""
                    For Each d In mData課題整理総括表.EnumerateChildren
                        d.更新キー = ""
                    Next
                    mData課題整理総括表.SaveData(True, "", "")
                End If

                ' A copied plan whose sheet 2 is old-format is converted when the setting no
                ' longer asks for old-format sheet 2.
                If Me.mData.計画書2Is旧形式 AndAlso Not mBrivariaModule.Is計画書2を旧形式で作成 Then
                    Upgrade計画書2To新形式()
                End If

                If Me.mData.計画書2Is旧形式 Then
                    For Each d In Me.mData.計画書2_詳細行データ
                        d.FK_計画_基準 = Me.mData.FK_計画_基準
                        d.FK_利用者 = Me.mData.FK_利用者
                        d.姓名 = Me.mData.姓名

                        d.更新キー = ""
                        d.SaveData(True, "", "")
                    Next
                Else
                    For Each d In Me.mData.計画書2_課題List
                        d.FK_計画_基準 = Me.mData.FK_計画_基準
                        d.FK_利用者 = Me.mData.FK_利用者
                        d.姓名 = Me.mData.姓名

                        d.更新キー = ""
                        For Each d2 In d.EnumerateDescendants
                            d2.更新キー = ""
                        Next

                        ' The flag is always true here because 更新キー was just blanked, so the whole
                        ' hierarchy is inserted.
                        d.SaveDataHierarchyWithNewFk(String.IsNullOrEmpty(d.更新キー), "", "")
                    Next
                End If

                mData3.FK_計画_基準 = mData.FK_計画_基準
                mData3.計画書番号 = mData.計画書番号

                ' A fresh GUID makes the copied 計画書3 a new row rather than an update of the
                ' source.
                mData3.更新キー = System.Guid.NewGuid.ToString

                ' Clones of the shared week list are collected first and appended after the loop,
                ' because adding to a List while enumerating it with For Each raises
                ' InvalidOperationException.
                Dim WeekData As New List(Of c週間DB_計画書)
                For Each s In cデータ_計画書_計画書3.計画書_週間リスト
                    Dim w As New c週間DB_計画書()
                    w.Clone(s)
                    w.FK_計画_基準 = mData.FK_計画_基準

                    WeekData.Add(w)
                Next

                For Each w In WeekData
                    cデータ_計画書_計画書3.計画書_週間リスト.Add(w)
                Next


                ' Only the 計画書3 save result decides the return value on the copy path; the earlier
                ' saves do not affect it.
                If mData3.SaveData(True, "", "") Then
                    Return True
                Else
                    Return False
                End If
            Else
                ' A new plan that is not a copy saves sheet 2 in whichever format the setting
                ' selects; in old-format mode the new-format list is reset to empty.
                If mBrivariaModule.Is計画書2を旧形式で作成 Then
                    mData.計画書2_課題List = New List(Of cデータ_計画書2_詳細01_課題)
                    For Each d As cデータ_計画書2_詳細 In mData.計画書2_詳細行データ
                        d.姓名 = Me.mData.姓名
                        d.FK_計画_基準 = Me.mData.FK_計画_基準
                        d.FK_利用者 = Me.mData.FK_利用者
                        If isNew Then
                            d.更新キー = ""
                        End If

                        If d.更新キー <> "" Then
                            d.SaveData(False, "", "")
                        Else
                            d.SaveData(True, "", "")
                        End If
                    Next
                    ' Debug.Assert checks that the format flag agrees with the branch taken; it
                    ' has effect only in debug builds.
                    Debug.Assert(Me.mData.計画書2Is旧形式)
                Else
                    For Each d As cデータ_計画書2_詳細01_課題 In Me.mData.計画書2_課題List
                        d.FK_計画_基準 = Me.mData.FK_計画_基準
                        d.FK_利用者 = Me.mData.FK_利用者
                        d.姓名 = Me.mData.姓名
                        d.SaveDataHierarchyWithNewFk(True, "", "")
                    Next
                    Debug.Assert(Not Me.mData.計画書2Is旧形式)
                End If
            End If


        End If
        Return True
    End Function

    Public Overrides Sub Click_削除ボタン(sender As Object, e As EventArgs)
        Dim result = False
        ' These names only build the confirmation text; what is actually deleted is decided inside
        ' データ保存確認.
        Dim relationalData As String() = {"課題整理総括表", "計画書(2)", "週間計画表", "担当者会議", "照会内容", "モニタリング&評価", "評価表"}
        Dim _isConfirmed As Boolean = True
        Dim stringBuilder As New Text.StringBuilder()
        stringBuilder.AppendLine("削除しますか？")
        stringBuilder.AppendLine("削除すると、指定の計画書に対して作成した以下の記録が全て同時に削除されます。")
        stringBuilder.AppendLine()
        For Each record As String In relationalData
            stringBuilder.AppendFormat("・{0}", record).AppendLine()
        Next
        stringBuilder.AppendLine()
        stringBuilder.AppendLine("削除後は元の状態に戻すことはできません。よろしいですか？")
        ' Any answer other than Yes leaves the data untouched.
        If MsgBox(stringBuilder.ToString(), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Return
        データ保存確認(result, "削除", _isConfirmed)
        ' When IsUpdate is False after the delete call, the list returns to index 0 and the screen
        ' restarts, which clears IsUpdate again.
        If (Not Me.IsUpdate) Then

            mSelIndex = 0
            クライアントForm_Myプログラム開始()


        End If

    End Sub


    ''' <summary>
    ''' Turns each old-format sheet 2 row into one 課題 with a single long-term goal, short-term goal,
    ''' support content and service type, using the first element of each list made by
    ''' CreateWithDescendants.
    ''' </summary>
    Private Sub Upgrade計画書2To新形式()
        mData.計画書2_課題List = New List(Of cデータ_計画書2_詳細01_課題)

        If mData.計画書2_詳細行データ.Any Then
            For Each d In mData.計画書2_詳細行データ
                Dim data課題 As cデータ_計画書2_詳細01_課題 = cデータ_計画書2_詳細01_課題.CreateWithDescendants(mData.FK_計画_基準, mData.FK_利用者)
                With data課題
                    .姓名 = mData.姓名
                    .課題_詳細番号 = d.計画書2番号
                    .表示順 = d.計画書2番号
                    ' The heading and body are joined with CRLF only when a heading exists, so a
                    ' missing heading adds no blank line.
                    .課題 = d.課題_見出し & If(String.IsNullOrEmpty(d.課題_見出し), "", vbCrLf) & d.課題

                    With .長期目標List(0)
                        .表示順 = .長期目標_詳細番号
                        .長期目標 = d.長期目標
                        .長期目標_期間 = d.長期目標_期間

                        With .短期目標List(0)
                            .表示順 = .短期目標_詳細番号
                            .短期目標 = d.短期目標
                            .短期目標_期間 = d.短期目標_期間

                            With .援助内容List(0)
                                .表示順 = .援助内容_詳細番号
                                .サービス内容 = d.サービス内容

                                With .サービス種別List(0)
                                    .表示順 = .サービス種別_詳細番号
                                    .保険対象 = Nothing
                                    .サービス種別 = d.サービス種別
                                    .提供事業所 = d.提供事業所
                                    .頻度 = d.頻度
                                    .期間 = d.期間
                                End With
                            End With
                        End With
                    End With
                End With
                mData.計画書2_課題List.Add(data課題)
            Next
            ' Max is re-evaluated on each pass, so display orders 1, 2 and 3 become 4, 5 and 6.
            ' The relative order is kept while every value is raised above the old maximum.
            For Each d2 In mData.計画書2_課題List
                d2.表示順 = mData.計画書2_課題List.Max(Function(d) d.表示順) + 1
            Next
        Else
            ' With no old rows, the new-format list is reset through the data class instead.
            mData.Clear計画書2List_新形式()
        End If
        ' The old rows are dropped so only the new-format list remains on mData.
        mData.計画書2_詳細行データ = Nothing
    End Sub


    Private Sub クライアントForm_btn複写Click(sender As Object, e As EventArgs)
        クライアントForm_New時利用者情報取得()
    End Sub

    Public Overrides Sub InvokeData2Screen()
        MyBase.InvokeData2Screen()
        クライアントForm.lbl_Name.Text = mCashManager.Get利用者情報(mData.FK_利用者).simei
    End Sub

    ''' <summary>
    ''' Prefills the form from the cached user and the insurance information returned for a
    ''' far-future reference date.
    ''' </summary>
    Private Sub クライアントForm_New時利用者情報取得()
        Dim Rs As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
        Dim h As cCashHokensyo
        h = Rs.GetHokensyoInf(#12/31/2099#, False, "")

        With クライアントForm
            .txt被保険者番号.Text = h.HihoNo

            .txt利用者氏名.Text = Rs.Sei & " " & Rs.Mei
            ' A gender value other than these two leaves both radio buttons as they were.
            If Rs.seibetu = "男性" Then
                .rb男性.Checked = True
            ElseIf Rs.seibetu = "女性" Then
                .rb女性.Checked = True
            End If
            .date生年月日._My日付 = Rs.birth
            .zip利用者住所._My郵便番号 = Rs.yubinNo
            .hist都道府県_利用者住所._Myデータ取得または設定 = Rs.JusyoKen
            .hist市区町村_利用者住所._Myデータ取得または設定 = Rs.JusyoSiku
            .txt利用者_住所.Text = Left(Rs.JusyoSonota1 & Rs.JusyoSonota2, .txt利用者_住所.MaxLength)
            Dim i As Integer = 0
            Dim ss As Boolean = False
            ' Selects the staff entry whose key equals the user's TantosyaId, or no entry when
            ' none matches.
            For Each data As FCLib.cComboData In .cmb計画作成者.Items
                With data
                    If .内部キー = Rs.TantosyaId Then
                        クライアントForm.cmb計画作成者.SelectedIndex = i
                        ss = True
                        Exit For
                    End If
                End With
                i += 1
            Next
            If ss = False Then
                .cmb計画作成者.SelectedIndex = -1
            End If

            For Each data As FCLib.cComboData In .cmb支援事業所名.Items
                If h.SiteiJigyosyoNo43_Jno = data.内部キー Then
                    ' Reselecting the item that is already selected would not raise
                    ' SelectedValueChanged, so the address is applied directly. Any other match is
                    ' applied through the handler.
                    If .cmb支援事業所名.SelectedItem Is data Then
                        Apply支援事業所選択()
                    Else
                        .cmb支援事業所名.SelectedItem = data
                    End If

                    Exit For
                End If
            Next

            ' "認定" is tested before "申請", so a value containing both marks the plan as certified.
            If InStr(h.SinseiKubun, "認定") > 0 Then
                .op認定済.Checked = True
            ElseIf InStr(h.SinseiKubun, "申請") > 0 Then
                .Op申請中.Checked = True
            End If

            If .cmb計画作成日.Items.Count = 0 Then
                .Chk初回.Checked = True
            End If

            .Date認定日._My日付 = h.NinteiBi
            .Date有効FROM._My日付 = h.kaisiBi(False)
            ' The end date is copied only when it differs from the far-future value, which leaves
            ' the field unchanged for open-ended coverage.
            If Date.Compare(#12/31/2099#, h.syuryoBi(False)) <> 0 Then
                .Date有効TO._My日付 = h.syuryoBi(False)
            End If
            .Cmb要介護度.Text = h.Yokaigodo
            ' An empty review board opinion does not erase text already in the opinion box.
            If "" <> h.Sinsakai Then
                .txt居宅S計画1_意見._MyText = h.Sinsakai
            End If
        End With
    End Sub

    ''' <summary>
    ''' Each group box is set 15 pixels taller than its text box and stacked 5 pixels below the one
    ''' above. For example, 意向 at top 10 with height 60 puts 意見 at top 75.
    ''' </summary>
    Private Sub クライアントForm_TextBoxSizeChanged(sender As Object, e As EventArgs)
        With クライアントForm
            .gb意向.Height = .txt居宅S計画1_意向.Height + 15
            .gb意見.Height = .txt居宅S計画1_意見.Height + 15
            .gb方針.Height = .txt居宅S計画1_方針.Height + 15
            .gb特記事項.Height = .txt居宅S計画1_ケアマネ特記.Height + 15

            .gb意見.Top = .gb意向.Top + .gb意向.Height + 5
            .gb方針.Top = .gb意見.Top + .gb意見.Height + 5
            .gb特記事項.Top = .gb方針.Top + .gb方針.Height + 5
        End With
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        MyBase.クライアントForm_Myプログラム開始()

        IsUpdate = False
    End Sub

    Private Sub クライアントForm_cmb支援事業所名_ValueChanged(sender As Object, e As EventArgs)
        Apply支援事業所選択()
    End Sub

    ''' <summary>
    ''' Tries each support service type in turn until a lookup returns an office with a PK, then
    ''' copies its postcode, prefecture, city and address. The address is truncated to the text
    ''' box's MaxLength.
    ''' </summary>
    Private Sub Apply支援事業所選択()
        If Not クライアントForm.cmb支援事業所名.SelectedItem Is Nothing Then
            Dim Sel As FCLib.cComboData = CType(クライアントForm.cmb支援事業所名.SelectedItem, FCLib.cComboData)

            Dim JgyJoho As cCashJigyosyo = Nothing
            For Each ss1 In mCashManager.支援事業サービス種類群
                JgyJoho = cShima共通メソッド.Get事業所情報From番号(ss1, Sel.内部キー)
                If Not String.IsNullOrEmpty(JgyJoho.PK_サービス事業者) Then

                    Exit For
                End If
            Next

            With クライアントForm
                .zip支援事業所._My郵便番号 = JgyJoho.住所_郵便番号
                .hist支援事業所_都道府県._Myデータ取得または設定 = JgyJoho.住所_都道府県
                .hist支援事業所_市区町村._Myデータ取得または設定 = JgyJoho.住所_市区町村
                .txt住所.Text = Left(JgyJoho.住所_その他 & JgyJoho.住所_その他2, .txt住所.MaxLength)
            End With

        End If
    End Sub

End Class
