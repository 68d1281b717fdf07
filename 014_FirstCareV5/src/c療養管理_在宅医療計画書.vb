' Drives the hospital and clinic home medical care plan screen. The constructor binds the form,
' wires events, builds the data object and refreshes the cached user list. Records are listed per
' month in a combo covering a fixed range of months. Selecting a month loads that record and
' switches between New and Delete. New either clears the form or copies the previous month's
' record. Delete removes the plan together with its linked 支援向け診療情報提供書. Month state is shared
' through the Shared mSelected対象年月 and mBrivariaModule.m居宅療養管理指導SelIndex, which survive across
' screen instances.
Imports FCLib
Public Class c療養管理_在宅医療計画書
    Inherits Abstract画面_基本_計画書関連

    ''' <summary>
    ''' This table name is used for the context menu, the data object and the MakeList query alike.
    ''' </summary>
    Public Shadows Const DB_TBL_NAME As String = "T_サービス計画_療養管理_病院_在宅医療計画書"
    Private WithEvents クライアントForm As f居宅療養管理指導計画書_在宅医療計画書
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides ReadOnly Property 画面_クライアントForm As Form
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

    Dim mKijunSelIndex As Integer
    Public Sub New()
        MyBase.New

        Dim wClientForm As f居宅療養管理指導計画書_在宅医療計画書 = My.Forms.f居宅療養管理指導計画書_在宅医療計画書
        Me.クライアントForm = wClientForm
        ' These controls go into m無視するコントロール, which is passed to 初期状態_コントロール全有効化 wherever the
        ' form's controls are switched.
        Dim wControls As Control() = {wClientForm.My療養管理_医師向け_計画書PageButton1,
                                      wClientForm.btn切り替え
                                      }
        ' ReDim Preserve grows the array by one slot per control, keeping the earlier entries.
        For i As Integer = 0 To wControls.Length - 1
            ReDim Preserve Me.m無視するコントロール(i)
            Me.m無視するコントロール(i) = wControls(i)
        Next

        ' Runs only after クライアントForm is assigned, because AddHandler_Sub dereferences it.
        Me.AddHandler_Sub()

        Run.クライアントForm = wClientForm
        Run.クライアントFormLoadCompeted = True


        ' A single control list is shared by the context menu and the data object.
        Dim wListItems As List(Of cItemData) = Me.CreateControlList()
        SetContextMenu(DB_TBL_NAME, wListItems, "")
        Me.mData = New cデータ_療養管理_在宅医療計画書(wListItems, DB_TBL_NAME)
        療養管理_利用者リスト更新()
        ' The Integer year-month is stored in a String. The combo builder compares it with CStr of
        ' the same conversion to preselect the current month.
        mSelected対象年月 = FCLib.fc.d日付関係.西暦YM_Int(Now)
    End Sub

    Public Overrides Sub AddHandler_Sub()
        MyBase.AddHandler_Sub()

        AddHandler クライアントForm.My療養管理_医師向け_計画書PageButton1._MyButtonsClicking, AddressOf クライアントForm_計画書PageButtonsCliking
        AddHandler クライアントForm.btn切り替え._MyClicking, AddressOf クライアントForm_btn切り替えClicking
        AddHandler クライアントForm.btn切り替え._MyClick, AddressOf クライアントForm_btn切り替えClick

        With クライアントForm
            ' Text boxes in the left column trigger the left relayout, and those in the right
            ' column trigger the right relayout.
            AddHandler .tb1.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
            AddHandler .tb2.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
            AddHandler .tb7.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
            AddHandler .tb8.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left

            AddHandler .tb10_1.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
            AddHandler .tb10_2.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
            AddHandler .tb10_3.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
            AddHandler .tb10_4.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
            AddHandler .tb10_5.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
            AddHandler .tb14.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right

        End With

    End Sub

    Private Sub クライアントForm_計画書PageButtonsCliking(sender As MyButton, ByRef isCancel As Boolean)
        Dim t変更フラグ As Boolean
        カテゴリ別共通リスト_Clicking(t変更フラグ)
        Me.クライアントForm.My療養管理_医師向け_計画書PageButton1.変更フラグ = t変更フラグ
    End Sub

    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(sender As Object, e As EventArgs)
        Dim dlg印刷 As Dlg印刷_居宅療養管理指導計画書_病院診療所 = sender
        dlg印刷.cmb対象帳票作成日.Enabled = True

        ' All three documents are ticked, so by default the print dialog prints all of them.
        dlg印刷.chk在宅医療計画書.Checked = True
        dlg印刷.chk診療情報提供書.Checked = True
        dlg印刷.chk日常生活自立度説明書.Checked = True

    End Sub

    Private m印刷処理クラス As c印刷_居宅療養管理指導計画書_病院診療所
    Protected Overrides Sub Create印刷処理クラスインスタンス()
        ' The current record's PK_計画基準 becomes the related-data key that doPrint uses to load a
        ' document that is not the print target.
        m印刷処理クラス = New c印刷_居宅療養管理指導計画書_病院診療所(Me.クライアントForm, mFirstCare_共通情報.Selected利用者Key, CType(Me.mViewList, cデータ_療養管理_在宅医療計画書()), Me.mSelIndex, Me.PropData, mData.PK_計画基準)
    End Sub
    Protected Overrides ReadOnly Property 印刷処理クラス As I印刷_計画書系_基本
        Get
            Return m印刷処理クラス
        End Get
    End Property

    Public Overrides Sub InvokeMakeList(Optional findStr As String = "", Optional key1 As String = "", Optional key2 As String = "", Optional key3 As String = "", Optional key4 As String = "", Optional orderStr As String = "")
        ' Every parameter is ignored. The method lists the selected user's plans newest first and
        ' restores the index that クライアントForm_DataListSelected stored.
        Me.mViewList = cデータ_基本.MakeList(Of cデータ_療養管理_在宅医療計画書)(DB_TBL_NAME, String.Format("[FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key), "[対象年月] desc", "", Nothing)
        利用者リスト_make基準年月コンボ(Me.mViewList, Me.クライアントForm.cmb計画作成日)
        Me.クライアントForm.cmb計画作成日.SelectedIndex = m居宅療養管理指導SelIndex
    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Click後_利用者Change()
        For Each combo As FCLib.cComboData In クライアントForm.cmb計画作成日.Items
            ' Selects the item whose key equals Selected基準年月. If no item matches, the selection
            ' and mSelIndex stay unchanged.
            If combo.内部キー = mFirstCare_共通情報.Selected基準年月 Then
                クライアントForm.cmb計画作成日.SelectedItem = combo
                mSelIndex = クライアントForm.cmb計画作成日.SelectedIndex
                Exit For
            End If
        Next

    End Sub
    ''' <summary>
    ''' Lists months newest first, from the first of the month three months ahead back to 平成18年4月1日
    ''' inclusive. For example, when today is in November, Month+3 gives 14, which DateSerial rolls
    ''' over to February of next year. Each item's key is 西暦YM_Int of the month, and a month with a
    ''' record also shows its creation date.
    ''' </summary>
    Public Shared Sub 利用者リスト_make基準年月コンボ(arg作成状況リスト As Iデータ_居宅療養管理指導計画書(), cmb基準年月 As ComboBox, Optional i指定年月日 As Date = Nothing)

        If mAdo.isNullDate(i指定年月日) Then
            i指定年月日 = fc.d日付関係.月初(fc.d日付関係.当日(False))
        End If
        With cmb基準年月
            Dim i年月 As Date
            Dim i終了年月 As Date
            Dim i履歴開始年月 As Date
            Dim findFlg As Boolean
            Dim c作成状況 As Iデータ_居宅療養管理指導計画書
            Dim tmpStr作成済み As String

            ' Clearing the items also clears the selection, so nothing is selected unless a month
            ' matches mSelected対象年月.
            .Items.Clear()

            i履歴開始年月 = DateJp.CDate("平成18年4月1日")
            i終了年月 = i履歴開始年月

            i年月 = DateSerial(Year(Today), Month(Today) + 3, 1)
            i年月 = i年月

            Do While (i年月 >= i終了年月)
                findFlg = False
                For Each c作成状況 In arg作成状況リスト
                    ' Records with an empty 対象年月 are skipped. The first match wins, so later
                    ' duplicates for the same month never reach the label.
                    If c作成状況.Get対象年月 = "" Then
                        Continue For
                    End If
                    If fc.d日付関係.西暦YM_Int(i年月) = c作成状況.Get対象年月 Then
                        tmpStr作成済み = ""
                        ' When the creation date is null, the suffix is blank and the label ends
                        ' with the joining space.
                        If mAdo.isNullDate(c作成状況.Get作成年月日) Then
                            tmpStr作成済み = ""
                        Else
                            tmpStr作成済み = fc.d日付関係.和暦簡略Dot表示YMD(c作成状況.Get作成年月日)
                        End If

                        .Items.Add(New cComboData(fc.d日付関係.和暦YM(i年月, False) & " " & tmpStr作成済み, fc.d日付関係.西暦YM_Int(i年月)))
                        findFlg = True
                        Exit For
                    End If
                Next
                If findFlg = False Then
                    .Items.Add(New cComboData(fc.d日付関係.和暦YM(i年月, False), fc.d日付関係.西暦YM_Int(i年月)))
                End If
                If CStr(fc.d日付関係.西暦YM_Int(i年月)) = mSelected対象年月 Then
                    .SelectedIndex = .Items.Count - 1
                End If

                ' Steps back one month. The loop stops once the month falls below the start date.
                i年月 = fc.d日付関係.翌月または前月(i年月, -1)
            Loop
        End With
    End Sub

    ''' <summary>
    ''' Because this field is Shared, the remembered month outlives each screen instance and is read
    ''' by the Shared combo builder.
    ''' </summary>
    Public Shared mSelected対象年月 As String
    Public Overrides Sub クライアントForm_DataListSelected(sender As Object, e As EventArgs)

        ' Only the user key is substituted here, so the literal {0} for 対象年月 stays in mFindKey.
        mFindKey = String.Format("[FK_利用者] = '{0}' And", mFirstCare_共通情報.Selected利用者Key) & "[対象年月] = '{0}'"

        MyBase.クライアントForm_DataListSelected(sender, e)

        ' Stored so that InvokeMakeList can restore the same combo position after the list is
        ' rebuilt.
        mBrivariaModule.m居宅療養管理指導SelIndex = mSelIndex

        Init新規と削除ボタン()
        mSelected対象年月 = CType(Me.画面_DataSelectList.SelectedItem, cComboData).内部キー

    End Sub

    Public Sub Init新規と削除ボタン()
        ' An empty 更新キー means no saved record exists for the month. The form is then switched with
        ' False, but the month combo is re-enabled so another month can still be picked.
        If PropData.更新キー = "" Then
            Me.初期状態_コントロール全有効化(False, Me.m無視するコントロール)
            クライアントForm.cmb計画作成日.Enabled = True
            SetForm新規ボタン(True)
            SetForm削除ボタン(False)
        Else
            SetForm新規ボタン(False)
            SetForm削除ボタン(True)
        End If
    End Sub
    Public Overrides Sub bcInitCombo(combo As ComboBox)
        Dim tag As String
        Dim cmbName As String
        Dim Items() As String
        MyBase.bcInitCombo(combo)

        ' A Nothing or untagged combo gets only the base handling. A tag containing several
        ' keywords is filled by each matching block in turn, and the last one wins.
        If combo Is Nothing OrElse combo.Tag Is Nothing Then
            Exit Sub

        End If

        tag = combo.Tag

        cmbName = combo.Name

        Items = Nothing

        With combo
            If InStr(tag, "要介護度") > 0 Then
                .Items.Clear()
                .Items.Add(New cComboData("", ""))
                .Items.Add(New cComboData("申請無し", "申請無し"))
                .Items.Add(New cComboData("該当無し", "該当無し"))
                .Items.Add(New cComboData("事業対象者", "事業対象者"))
                .Items.Add(New cComboData("要支援１", "要支援１"))
                .Items.Add(New cComboData("要支援２", "要支援２"))
                .Items.Add(New cComboData("要介護１", "要介護１"))
                .Items.Add(New cComboData("要介護２", "要介護２"))
                .Items.Add(New cComboData("要介護３", "要介護３"))
                .Items.Add(New cComboData("要介護４", "要介護４"))
                .Items.Add(New cComboData("要介護５", "要介護５"))

            End If

            If InStr(tag, "支援事業者") > 0 Then
                Dim is自社事業所を含む As Boolean = False
                ' A non-empty own-office list means every enabled provider offering service 43 or
                ' 46 is added. Otherwise a provider offering only 46 is skipped, while one
                ' offering 43 falls through to Add.
                If 0 < mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含まない.Count Then
                    is自社事業所を含む = True
                End If
                .Items.Clear()
                .Items.Add(New cComboData("", ""))
                For Each t事業所 As cCashJigyosyo In mCashManager.mJigyosyoJoho_V2
                    If t事業所 IsNot Nothing AndAlso
                       t事業所.PK_サービス事業者 <> "" AndAlso
                       t事業所.有効フラグ <> "" Then
                        If t事業所.GetTantoService(43) OrElse
                           t事業所.GetTantoService(46) Then
                            If Not is自社事業所を含む AndAlso t事業所.GetTantoService(43) Then
                                'continue
                            ElseIf Not is自社事業所を含む Then
                                Continue For

                            End If
                            ' The label is the office number plus the service-43 individual name,
                            ' and the key is the office number.
                            .Items.Add(New cComboData(t事業所.事業所番号 + " " + t事業所.GetKobetuMeisyo(43), t事業所.事業所番号))
                        End If
                    End If

                Next

            End If

            ' Lists every valid staff member as "Sei Mei" keyed by SyokuinCode, with no blank
            ' first entry.
            If InStr(tag, "医師名") > 0 Then

                .Items.Clear()

                For Each t職員情報 As cデータ_ログイン In mCashManager.mSyokuinJoho


                    If t職員情報 IsNot Nothing AndAlso
                        t職員情報.IsYuko Then
                        .Items.Add(New cComboData(t職員情報.Sei + " " + t職員情報.Mei, t職員情報.SyokuinCode))

                    End If


                Next

            End If

        End With


    End Sub
    Public Overrides Sub InvokeEnabledControls(ByRef itemList As List(Of cItemData), isEnabled As Boolean)
        MyBase.InvokeEnabledControls(itemList, isEnabled)
    End Sub

    Private mData As cデータ_療養管理_在宅医療計画書
    Public Overrides ReadOnly Property PropData As cデータ_基本
        Get
            Return mData
        End Get
    End Property
    Public Overrides Sub Click_新規ボタン(sender As Object, e As EventArgs)
        If 新規ボタンClick時_判定() = True Then
            Exit Sub
        End If

        Me.Is複写 = False

        ' Preset to キャンセル選択 so that, with no pending changes, the flow continues. Click_保存ボタン
        ' overwrites the status, and any result other than 保存完了 or キャンセル選択 stops here.
        Me.mClick保存ボタン_ステータス = FCLib.en.保存ボタン_ステータス.キャンセル選択

        If Me.IsUpdate = True Then
            Me.Click_保存ボタン(Nothing, Nothing)

        End If

        If Me.mClick保存ボタン_ステータス = FCLib.en.保存ボタン_ステータス.保存完了 OrElse
            Me.mClick保存ボタン_ステータス = FCLib.en.保存ボタン_ステータス.キャンセル選択 Then
            Dim 新規作成 As Boolean = True
            ' The dialog is given the month count. Cancel returns at once, and rdo複写 selects copy
            ' mode.
            Dim dlg As d島村_新規作成_基本Dlg = New d島村_新規作成_基本Dlg(Me.画面_DataSelectList.Items.Count)
            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                If dlg.rdo複写.Checked = True Then
                    新規作成 = False
                End If
            Else
                Return
            End If

            If (新規作成 = True) Then
                InvokeClearData()
                Me.InvokeData2Screen()
                Me.初期状態_コントロール全有効化(True, Me.m無視するコントロール)

                SetForm新規ボタン(False)
                SetForm保存ボタン(False)
                SetForm削除ボタン(False)

            Else
                Me.Is複写 = True

                '基準年月コンボから前月を計算
                Dim curComboItem As cComboData = クライアントForm.cmb計画作成日.SelectedItem
                ' The previous month is derived from the selected key. For example, "202501"
                ' becomes 2025/01/01, which one month back gives December 2024. That month is then
                ' matched against each record's 対象年月 through 西暦YM_Int.
                Dim t前月 As Date = fc.d日付関係.翌月または前月(DateJp.CDate(Left(curComboItem.内部キー, 4) & "/" & Mid(curComboItem.内部キー, 5, 2) & "/01 00:00:00"), -1)

                Dim データあり As Boolean = False
                '前月のデータをコピー
                For Each 前月データ As cデータ_療養管理_在宅医療計画書 In Me.mViewList
                    If fc.d日付関係.西暦YM_Int(t前月) = 前月データ.対象年月 Then
                        cデータ_基本.CopyTo(前月データ, Me.mData)
                        データあり = True
                        Exit For
                    End If
                Next
                ' The copy is assigned the selected month, so it does not keep the source record's
                ' month.
                Me.mData.対象年月 = curComboItem.内部キー
                If データあり = False Then
                    MsgBox("前月のデータは存在しません。")
                    ' Leaves without refreshing the screen or the buttons.
                    Exit Sub
                End If

                Me.InvokeData2Screen()
                Me.初期状態_コントロール全有効化(True, Me.m無視するコントロール)

                SetForm新規ボタン(False)
                SetForm削除ボタン(False)
                ' Cleared so the copy no longer carries the source record's update key.
                Me.PropData.更新キー = ""

            End If


            SetForm印刷ボタン(False)

            ' The month list stays locked while a new or copied record is being edited.
            Me.画面_DataSelectList.Enabled = False

            If Me.Is複写 Then
                ' Marks the copy as changed. The source plan's 支援向け診療情報提供書 is loaded by its
                ' PK_計画基準, which the copy still holds.
                Me.IsUpdate = True
                Dim wk複写条件 As String = String.Format("[PK_計画基準] = '{0}'", Me.mData.PK_計画基準)
                Me.mData.pCopyTeikyosyoData = New cデータ_療養管理_支援向け診療情報提供書
                Me.mData.pCopyTeikyosyoData.LoadData("", wk複写条件, "")
            Else
                新規作成時の処理()
            End If
            Invoke新規ボタンクリック後の処理()

            Dim t対象年月 As cComboData = Me.クライアントForm.cmb計画作成日.SelectedItem
            ' Set last, after Invoke新規ボタンクリック後の処理, so the record always ends up with the selected
            ' month.
            mData.対象年月 = t対象年月.内部キー


        End If

    End Sub

    Public Overrides Function InvokeDeleteData() As Boolean
        Dim rtn削除 As Boolean = False
        ' Only the first record whose 更新キー matches is deleted. Its 提供書 is then loaded by PK_計画基準
        ' and deleted as well. The return value reflects only the plan's deletion, and with no
        ' match nothing is deleted.
        For Each c As cデータ_療養管理_在宅医療計画書 In Me.mViewList
            If c.更新キー = Me.mData.更新キー Then
                rtn削除 = c.DeleteData("", "")
                Dim wStrPK_計画基準 As String = String.Format("[PK_計画基準] ={0}", c.PK_計画基準)
                Dim t削除対象情報提供書 As New cデータ_療養管理_支援向け診療情報提供書
                t削除対象情報提供書.LoadData("T_サービス計画_療養管理_病院_支援向け診療情報提供書", wStrPK_計画基準, "")
                t削除対象情報提供書.DeleteData("", "")



                Exit For
            End If
        Next

        If rtn削除 = True Then
            Call 療養管理_利用者リスト更新()
        End If

        Return rtn削除
    End Function
    Public Overrides Sub Click_削除ボタン(sender As Object, e As EventArgs)
        Dim isCancel As Boolean = False
        Me.データ保存確認(isCancel, "削除", False)

        ' If IsUpdate is still set after the confirmation, the screen is not restarted.
        If Me.IsUpdate Then
            '削除中止
            Return
        End If

        クライアントForm_Myプログラム開始()
    End Sub
    Public Overrides Sub クライアントForm_Myプログラム開始()
        MyBase.クライアントForm_Myプログラム開始()

        ' Buttons are reset after the base start-up, once a record is shown.
        Init新規と削除ボタン()

    End Sub
    ''' <summary>
    ''' Stacks the left group boxes top to bottom with 10-pixel gaps. Each box's height is the
    ''' bottom of its text box plus 10, so tb1.Top 20 with Height 100 gives gb1.Height 130. The
    ''' order matters because each Top reads the previous box's already updated bounds.
    ''' </summary>
    Private Sub クライアントForm_TextSizeChanged_Left(sender As Object, e As EventArgs)

        With クライアントForm

            .gb1.Height = (.tb1.Top + .tb1.Height + 10)
            .gb3.Top = (.gb1.Top + .gb1.Height + 10)

            .gb5.Top = (.gb3.Top + .gb3.Height + 10)
            .gb4.Top = (.gb5.Top + .gb5.Height + 10)
            .gb7.Top = (.gb4.Top + .gb4.Height + 10)
            .gb7.Height = (.tb7.Top + .tb7.Height + 10)

            .gb2.Top = (.gb7.Top + .gb7.Height + 10)
            .gb2.Height = (.tb2.Top + .tb2.Height + 10)

            .gb8.Top = (.gb2.Top + .gb2.Height + 10)
            .gb8.Height = (.tb8.Top + .tb8.Height + 10)
        End With
    End Sub
    Private Sub クライアントForm_TextSizeChanged_Right(sender As Object, e As EventArgs)

        With クライアントForm

            .gb10_1.Height = (.tb10_1.Top + .tb10_1.Height + 10)
            .gb10_2.Top = (.gb10_1.Top + .gb10_1.Height + 10)
            .gb10_2.Height = (.tb10_2.Top + .tb10_2.Height + 10)
            .gb10_3.Top = (.gb10_2.Top + .gb10_2.Height + 10)
            .gb10_3.Height = (.tb10_3.Top + .tb10_3.Height + 10)
            .gb10_4.Top = (.gb10_3.Top + .gb10_3.Height + 10)
            .gb10_4.Height = (.tb10_4.Top + .tb10_4.Height + 10)
            .gb10_5.Top = (.gb10_4.Top + .gb10_4.Height + 10)
            .gb10_5.Height = (.tb10_5.Top + .tb10_5.Height + 10)
            ' The outer height is the five section heights plus 80. For example, five sections of
            ' 50 give 330, and gb11 to gb14 are then stacked below it.
            .gb10.Height = (.gb10_1.Height + .gb10_2.Height + .gb10_3.Height + .gb10_4.Height + .gb10_5.Height + 80)
            .gb11.Top = (.gb10.Top + .gb10.Height + 10)
            .gb12.Top = (.gb11.Top + .gb11.Height + 10)
            .gb13.Top = (.gb12.Top + .gb12.Height + 10)

            .gb14.Top = (.gb13.Top + .gb13.Height + 10)
            .gb14.Height = (.tb14.Top + .tb14.Height + 10)


        End With
    End Sub

    Public Overrides Sub bc保存成功()
        MyBase.bc保存成功()
        クライアントForm.btn印刷.Enabled = True

        ' Reloads the cached plan and 提供書 data so the user list reflects the save.
        Call 療養管理_利用者リスト更新()
    End Sub
    Public Shared Sub 療養管理_利用者リスト更新()
        Dim wSysText_Upd(0) As Integer
        ' Both caches are reloaded into mCashManager.mRiyosya through fc.AdoObj_Upd before the
        ' list is redrawn.
        cCashRiyosya.LoadData_療養管理_在宅医療計画書(fc.AdoObj_Upd, wSysText_Upd, mCashManager.mRiyosya)
        cCashRiyosya.LoadData_療養管理_支援向け診療情報提供書(fc.AdoObj_Upd, wSysText_Upd, mCashManager.mRiyosya)

        m利用者リスト.RenewRiyosyaList(en.タブボタン_番号.非初期化, en.タブシート_番号.非初期化, -1, True)
    End Sub

    Private Sub クライアントForm_btn切り替えClicking(sender As Object, ByRef isCancel As Boolean)
        カテゴリ別共通リスト_Clicking(isCancel)
    End Sub

    Private Sub クライアントForm_btn切り替えClick(sender As Object, e As EventArgs)
        ' Saves the other screen as the initial view, then dispatches to the 療養指導 plan sheet.
        PropIni.画面_居宅療養管理計画書_初期表示 = "薬剤師"
        Run.DispatchPage(en.タブボタン_番号.居宅サービス計画, en.タブシート_番号.提供サービス計画書_療養指導, 0, False)
    End Sub

    Public Overrides Sub 新規作成時の処理()
        Dim t利用者情報 As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
        ' Insurance information is taken as of #12/31/2099#. The care level is selected only when
        ' a combo key matches it exactly.
        Dim t保険情報 As cCashHokensyo = t利用者情報.GetHokensyoInf(#12/31/2099#, False, "")

        With クライアントForm
            Dim combo要介護度 As cComboData
            For Each combo要介護度 In .Cmb要介護度.Items
                If t保険情報.Yokaigodo = combo要介護度.内部キー Then
                    .Cmb要介護度.SelectedItem = combo要介護度
                    Exit For
                End If
            Next

            .Date有効FROM._My日付 = t保険情報(False)
            ' An end date equal to #12/31/2099# leaves the TO date empty. Any other end date is
            ' copied as is.
            If #12/31/2099# = t保険情報.syuryoBi(False) Then
                .Date有効TO._My日付 = Nothing
            Else
                .Date有効TO._My日付 = t保険情報.syuryoBi(False)
            End If


        End With
    End Sub
End Class
