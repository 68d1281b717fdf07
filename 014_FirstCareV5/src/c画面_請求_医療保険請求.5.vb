' Drives the medical-insurance billing screen. It owns the f請求_医療保険請求 form, keeps the saved
' billing jobs in mData and m請求JOBリスト, and keeps the selectable users in m全体_利用者リスト. The
' constructor builds the form and its controls but leaves value-change and combo events switched
' off. クライアントForm_Myプログラム開始 must run next: it shows page 1 and only then switches those events
' back on. Picking a job or a target month reloads the user list and recounts the selections in
' disp_件数, which also decides whether the register button is enabled.
Imports System
Imports FCLib
Imports FCLib.cn
Imports FCLib.fc
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document

Partial Public Class c画面_請求_医療保険請求
    Inherits c画面_基本

    Private WithEvents クライアントForm As f請求_医療保険請求

    '表記上、提供票保険請求,計画保険請求と区別します
    Public Const DB_TBL_NAME As String = "T_請求管理_請求手順_定義"

    Private mFindStr As String = "[更新キー] Is Not Null"
    Private mKey1 As String = ""
    Private mKey2 As String = ""
    Private mKey3 As String = ""
    Private mKey4 As String = ""
    Private mOrderStr As String = "Order By [対象年月]"

    Private mData As cデータ_請求手順定義
    Private m請求JOBリスト() As cデータ_請求手順定義
    Private mYYYYMM As Integer

    Private WithEvents mコントロール_利用者一覧リスト As cObj医療保険請求_利用者一覧
    Private mIs包括支援_データ出力 As Boolean

    Private mページ番号 As FCLib.en.請求_画面ページ番号

    ''' <summary>
    ''' Stays True until page 1 has run its startup path once; the clear-all button sets it back to
    ''' True so that path runs again.
    ''' </summary>
    Private mIs起動_初回 As Boolean = True
    Private mIs請求データ登録_初回 As Boolean = False
    ''' <summary>
    ''' These three flags are raised around code that changes controls, so the matching event
    ''' handlers return early instead of reacting to those changes.
    ''' </summary>
    Private mIsIgnoreComboEvent As Boolean = False
    Private mIsIgnoreValueChangeEvent As Boolean = False
    Private mIsIgnoreListEvent As Boolean = False

    Private mIsInitDone As Boolean = False
    Private mIsNoUpdateStatus As Boolean = False

    ''' <summary>
    ''' Last accepted month in the combo, kept so a cancelled month change can put the previous
    ''' selection back.
    ''' </summary>
    Private mOldCmb対象年月 As cComboData

    Private mIs利用者選択中のイベント As Boolean = False
    Private mIs請求計算可能 As Boolean = False

    Private mIsデータ出力可能 As Boolean = False
    Private mIsデータ出力先_選択_国保連 As Boolean = False
    Private mIsデータ出力_伝送ソフト As Boolean = False

    Public Shared 請求計算エラーメッセージ_リスト As List(Of String)

    ''' <summary>
    ''' One list per insurance type: 社保, 国保 and 後期.
    ''' </summary>
    Private m医療保険請求データリスト_社保 As New List(Of cデータ_医療_保険請求)
    Private m医療保険請求データリスト_国保 As New List(Of cデータ_医療_保険請求)
    Private m医療保険請求データリスト_後期 As New List(Of cデータ_医療_保険請求)

    Private mIs請求_提供費権限あり As Boolean
    Private mIs請求_給付管理権限あり As Boolean
    Private mIs請求_計画費権限あり As Boolean

    Private 印刷時ステーション所在地 As String
    Private m請求先_様式二 As String
    Private m請求先_様式三 As String

    Private mIs画面切替え直前 As Boolean = False
    ''' <summary>
    ''' m全体_利用者リスト is the full set that disp_件数 counts from and reports as 表示利用者数, while m利用者リスト is
    ''' kept alongside it for display.
    ''' </summary>
    Private m全体_利用者リスト As New List(Of cデータ_請求手順_利用者別)
    Private m利用者リスト As New List(Of cデータ_請求手順_利用者別)
    Private mIsよみ_強制リフレッシュ As Boolean = True
    Private mOldYomiIndex As Integer = -1
    Private pageカウント As Integer = 0
    Private list印刷_様式第四 As New List(Of 印刷_様式第四_ページ数管理)
    Public txtRange As String
    Private m原本フォルダPath As String = ""
    Private m格納フォルダPath As String = ""
    Private mA4_たて_width As Integer = 1740
    Private mA4_たて_height As Integer = 2560
    Private mA4_上端_top As Integer = 120
    Private mA4_左端_left As Integer = 0
    Private 一行あたりの文字数_ステーション住所 As Integer = 32
    Private 公費種類数 As Integer = 0
    Private 社保_リアルな請求金額 As Integer = 0
    Public F_FSM As Integer = 7
    ''' <summary>
    ''' Derived from F_FSM once, when the field initializers run, so with 7 this is 6 and F_FSss is
    ''' 5; changing F_FSM later does not update them.
    ''' </summary>
    Public F_FSS As Integer = F_FSM - 1
    Public F_FSss As Integer = F_FSM - 2
    Public CircleSize As Integer = 13
    Public txt円 As String = "円 "

    Public Sub set請求先_様式二(value As String)
        m請求先_様式二 = value
    End Sub
    Public Sub set請求先_様式三(value As String)
        m請求先_様式三 = value
    End Sub

    ''' <summary>
    ''' When isUnitTest is True the constructor returns at once, so the form, mData and the controls
    ''' all stay Nothing.
    ''' </summary>
    Public Sub New(Optional isUnitTest As Boolean = False)
        If isUnitTest Then Return

        クライアントForm = New f請求_医療保険請求
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        ' The item list taken from the form's controls is what mData is built on, together with
        ' the job definition table.
        Dim aItemList As List(Of cItemData) = MyBase.CreateControlList

        mData = New cデータ_請求手順定義(aItemList, DB_TBL_NAME)
        ' ReDim to -1 gives a zero-length array, so loops over m請求JOBリスト run zero times until jobs
        ' are loaded.
        ReDim m請求JOBリスト(-1)
        Dim work As cデータ_請求手順_利用者別() = {}
        mData.請求JOB_利用者List = work

        ' Clearing the data would otherwise fire value-change handlers against controls that are
        ' not yet initialised.
        mIsIgnoreValueChangeEvent = True
        InvokeClearData()
        mIsIgnoreValueChangeEvent = False

        initControls()

        AddHandler_Sub()

        ' Both flags are left raised on purpose; クライアントForm_Myプログラム開始 lowers them after page 1 has
        ' been set up.
        mIsIgnoreValueChangeEvent = True
        mIsIgnoreComboEvent = True

        Return
    End Sub

    ''' <summary>
    ''' Created on first use; every control passed in is recorded here and disabled.
    ''' </summary>
    Private mDisabledList As List(Of Control)
    Private Sub setDisabledControl(ctl As Control)

        If (mDisabledList Is Nothing) Then
            mDisabledList = New List(Of Control)
        End If
        mDisabledList.Add(ctl)
        ctl.Enabled = False
        Return
    End Sub

    Private Sub initControls()
        With クライアントForm

            mコントロール_利用者一覧リスト = New cObj医療保険請求_利用者一覧(CType(.base対象者リスト.Parent, Panel), .base対象者リスト, .scrl対象者リスト,
                .ToolTip1, .lbl氏名01, .lbl保険種類01, .lbl保険者番号01,
                .lbl記号番号01, .lbl公費負担額編集有無01)

            ' Up to day 10 of a month the combo is based on the previous month. DateSerial rolls
            ' month 0 back a year, so 5 January 2024 becomes 1 December 2023.
            Dim dd As Date = FCLib.fc.d日付関係.当日(False)
            If FCLib.fc.d日付関係.日付D_Int(dd) <= 10 Then
                dd = DateSerial(FCLib.fc.d日付関係.西暦Y_Int(dd), FCLib.fc.d日付関係.西暦M_Int(dd) - 1, 1)
            End If

            c統計情報.MakeCombo基準年月(.cmb請求対象年月, FCLib.fc.d日付関係.西暦YM_Int(dd), DateTime.MinValue)

            .cmb請求対象年月.DropDownHeight += 6

            .radio一括.Checked = True
            .MySelectYomi1.Enabled = False

            .chk社保.Checked = True
            .chk国保.Checked = True
            .chk後期高齢者.Checked = True

            ' 件数情報の表示
            .lst請求JOB.Refresh()

            .lbl社保件数.Text = " "
            .lbl国保件数.Text = ""
            .lbl後期高齢者件数.Text = ""
            .lbl表示利用者数.Text = " "

            Dim dat As cデータ_登録_自社情報 = mCashManager.Get自社情報()
            dat.Get医療_請求書用_名称や住所など(.txt医療印刷用_ステーション名称.Text, .txt医療印刷用_ステーション所在地１.Text, .txt医療印刷用_ステーション所在地２.Text,
            .txt医療印刷用_法人名.Text, .txt医療印刷用_事業者氏名.Text, .tel医療印刷用_TEL._My電話番号, .zip自社._My郵便番号,
            .hist都道府県._Myデータ取得または設定, .hist市区町村._Myデータ取得または設定)

            ' When the company record gives no station name or first address line, the printing
            ' fields are read straight from M_登録情報_自社.
            If ("" = .txt医療印刷用_ステーション名称.Text OrElse "" = .txt医療印刷用_ステーション所在地１.Text) Then
                Dim adoSeq As cAdo = fc.AdoObj_Seq
                adoSeq.GetRs_SelectAll("M_登録情報_自社", "", "")
                .txt医療印刷用_ステーション名称.Text = adoSeq.GetString("医療_請求印刷時_ステーション名称")
                .txt医療印刷用_ステーション所在地１.Text = adoSeq.GetString("医療_請求印刷時_ステーション所在地")
                .txt医療印刷用_ステーション所在地２.Text = adoSeq.GetString("医療_請求印刷時_ステーション所在地2")
                .txt医療印刷用_法人名.Text = adoSeq.GetString("医療_請求印刷時_法人名")
                .txt医療印刷用_事業者氏名.Text = adoSeq.GetString("医療_請求印刷時_事業者氏名")
                .tel医療印刷用_TEL._My電話番号 = adoSeq.GetString("医療_請求印刷時_TEL")
                .zip自社._My郵便番号 = adoSeq.GetString("医療_請求印刷時_ステーション郵便番号")
                .hist都道府県._Myデータ取得または設定 = adoSeq.GetString("医療_請求印刷時_ステーション都道府県")
                .hist市区町村._Myデータ取得または設定 = adoSeq.GetString("医療_請求印刷時_ステーション市区町村")
            End If

            ' If the fields are still blank after that, the auto-fetch button handler is called to
            ' fill them.
            If ("" = .txt医療印刷用_ステーション名称.Text OrElse "" = .txt医療印刷用_ステーション所在地１.Text) Then
                クライアントForm_btn医療自社情報を取得_Click(Nothing, Nothing)
            End If

            If PropIni.PrintOption医療保険請求_様式四_Is保険種別が同じでも訪問開始年月日を区別する Then
                .chk訪問開始日_同保険種別での区別.Checked = True
            End If
            If PropIni.PrintOption医療保険請求_様式四_Is訪問開始年月日変更時は変更後の訪問初日を記載する Then
                .chk訪問開始日_変更後の訪問初日を記載.Checked = True
            End If

            ' Calling the Changed handler directly applies the dependent state of the 0-yen
            ' option, because no event fires while events are suppressed.
            .chk負担金額_公費.Checked = PropIni.PrintOption医療保険請求_様式四_Is公費の負担金額を記載
            .chk負担金額_公費_0円でも記載.Checked = PropIni.PrintOption医療保険請求_様式四_Is公費の負担金額を記載_0円でも記載
            クライアントForm_chk負担金額_公費_Changed(.chk負担金額_公費, Nothing)

            If PropIni.PrintOption医療保険請求_様式四_Is公費の実日数を強制記載() Then
                .chk実日数.Checked = True
            End If
            If PropIni.PrintOption医療保険請求_様式四_Is訪問日に特殊記号を使用() Then
                .chk訪問日.Checked = True
            End If
            If PropIni.PrintOption医療保険請求_様式四_Is公費単独で10割給付() Then
                .chk給付率.Checked = True
            End If
            If PropIni.PrintOption医療保険請求_様式四_Is自県分の給付割合を省略() Then
                .chk給付率_自県分は省略.Checked = True
            End If

        End With

        初期処理前_コントロール非表示()

        Return
    End Sub

    ''' <summary>
    ''' Shows every control first and then page 1, and only then lowers the event-ignore flags that
    ''' the constructor left raised.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        初期処理前_コントロール全表示(Nothing)

        dispページ(FCLib.en.請求_画面ページ番号._1ページ)

        mIsIgnoreComboEvent = False
        mIsIgnoreValueChangeEvent = False

    End Sub

    Private Sub dispページ(iPageNo As en.請求_画面ページ番号)
        mページ番号 = iPageNo
        With クライアントForm
            Select Case iPageNo
                Case en.請求_画面ページ番号._1ページ
                    setDisabledControl(.btn請求計算)
                    ' On first start the stored jobs are deleted without asking. Holding Shift or
                    ' running in debug mode shows a Yes/No prompt first instead.
                    If mIs起動_初回 Then
                        If My.Computer.Keyboard.ShiftKeyDown OrElse fc._IsDebug Then
                            If (MsgBox("請求リストをクリアしますか？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes) Then
                                cleanup請求データ()
                            End If
                        Else
                            cleanup請求データ()
                        End If

                        mIs起動_初回 = False

                        mIsIgnoreValueChangeEvent = True
                        defaultコントロール表示()
                        mIsIgnoreValueChangeEvent = False
                    End If

            End Select
        End With
    End Sub

    Private Function cleanup請求データ() As Boolean

        Return mData.DeleteAllJob()

    End Function

    ''' <summary>
    ''' Defaults to the previous month, or to the current month once today is past day 11, but never
    ''' earlier than 201204. For example, the 11th gives the previous month and the 12th gives the
    ''' current one.
    ''' </summary>
    Private Sub defaultコントロール表示()
        With クライアントForm
            .radio一括.Checked = True

            Dim aaList As cComboData() = makeCmb対象年月()

            '現在日付あたりのを
            Dim ym As Int32 = FCLib.fc.d日付関係.西暦YM_Int(fc.d日付関係.翌月または前月(FCLib.fc.d日付関係.当日(False), -1))

            If FCLib.fc.d日付関係.日付D_Int(FCLib.fc.d日付関係.当日(False)) > 11 Then
                ym = FCLib.fc.d日付関係.西暦YM_Int(FCLib.fc.d日付関係.月初(FCLib.fc.d日付関係.当日(False)))
            End If
            If ym < 201204 Then
                ym = 201204
            End If

            Dim selCmb請求年月 As cComboData = Nothing
            Dim aCmb請求年月 As cComboData
            .cmb請求対象年月.Items.Clear()
            For Each aCmb請求年月 In aaList
                .cmb請求対象年月.Items.Add(aCmb請求年月)
                If fc.ToInt(aCmb請求年月.内部キー, False) = ym Then
                    selCmb請求年月 = aCmb請求年月
                End If
            Next
            ' If no combo item matches ym, SelectedItem becomes Nothing and the job list and user
            ' list are left unbuilt.
            .cmb請求対象年月.SelectedItem = selCmb請求年月

            If Not (selCmb請求年月 Is Nothing) Then
                make請求JOBリスト("", "", "", "", "", "")
                disp請求JOBリスト(True, fc.ToInt(selCmb請求年月.内部キー, False))
                ' When a job is selected in the list, it is loaded as if clicked. Otherwise an
                ' empty user list is built and every user is selected.
                If .lst請求JOB.ListIndex >= 0 Then
                    クライアントForm_My請求JOBリストClick(.lst請求JOB.ListIndex, .lst請求JOB.List(.lst請求JOB.ListIndex))
                    disp_件数()
                Else
                    make初期_利用者リスト(Nothing)
                    make利用者リスト(-1)
                    selectAllList()
                End If
            End If

        End With
    End Sub

    ''' <summary>
    ''' Recounts from scratch on each call. Every selected user adds to both 選択中の利用者数 and
    ''' 医療_請求_対象者数, and to the 社保, 国保 or 後期 count when Get保険種類No returns 0, 1 or 2. Any other result
    ''' counts only in the totals.
    ''' </summary>
    Private Sub disp_件数()
        Dim nIdx As Integer = 0
        With クライアントForm

            If mコントロール_利用者一覧リスト Is Nothing Then
                Return
            End If

            With mData
                .選択中の利用者数 = 0
                .医療_請求_対象者数 = 0
                .医療_社保_対象者数 = 0
                .医療_国保_対象者数 = 0
                .医療_後期高齢者_対象者数 = 0
            End With

            '-------------------------------------------------------.選択中の利用者数
            Dim data As cデータ_請求手順_利用者別
            For Each data In m全体_利用者リスト
                With data
                    If .Is選択済み Then
                        mData.選択中の利用者数 += 1

                        mData.医療_請求_対象者数 += 1

                        Select Case c医療_請求_利用者情報.Get保険種類No(.医療_保険者番号)
                            Case 0
                                mData.医療_社保_対象者数 += 1
                            Case 1
                                mData.医療_国保_対象者数 += 1
                            Case 2
                                mData.医療_後期高齢者_対象者数 += 1
                        End Select
                    End If
                End With
            Next

            .lbl選択数.Text = " " & mData.選択中の利用者数 & "件"
            .lbl社保件数.Text = " " & mData.医療_社保_対象者数 & "件"
            .lbl国保件数.Text = " " & mData.医療_国保_対象者数 & "件"
            .lbl後期高齢者件数.Text = " " & mData.医療_後期高齢者_対象者数 & "件"
            .lbl表示利用者数.Text = " " & m全体_利用者リスト.Count & "件"

            ' The register button is enabled only while at least one user is selected.
            If 0 < mData.選択中の利用者数 Then
                .btn請求対象として登録.Enabled = True
            Else
                .btn請求対象として登録.Enabled = False
            End If

        End With
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function

    ''' <summary>
    ''' Always returns True; mData is not checked.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        With mData
        End With
        Return True
    End Function

#Region "UIイベント関係"
    Private Sub クライアントForm_最小化(sender As Object, e As EventArgs)
        If (クライアントForm Is Nothing) Then Return
        ' Shows or hides the shared category list to match whether the form is visible.
        If クライアントForm.Visible Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub

    Private Sub クライアントForm_My請求JOBリストClicking(sender As MyButton, ByRef isCancel As Boolean, ByRef obj As FCLib.cComboData, ByRef クリック直前のObj As FCLib.cComboData, ByRef クリックされようとしているObj As FCLib.cComboData)
        With クライアントForm

            カテゴリ別共通リスト_Clicking(isCancel)
        End With
    End Sub

    ''' <summary>
    ''' Finds the job whose 更新キー equals the clicked item's key and returns silently if none matches.
    ''' It reloads that job, its users (by 作成番号), the 一括/個別 mode and the month combo. Each suppress
    ''' flag is saved and put back rather than reset to False, so callers that had raised it keep it
    ''' raised.
    ''' </summary>
    Private Sub クライアントForm_My請求JOBリストClick(Index As Integer, ByRef obj As FCLib.cComboData)
        Dim aJob As cデータ_請求手順定義 = Nothing
        Dim i As Integer
        For i = 0 To m請求JOBリスト.Length - 1
            If m請求JOBリスト(i).更新キー = obj.内部キー Then
                aJob = m請求JOBリスト(i)
                Exit For
            End If
        Next
        If aJob Is Nothing Then Return

        InvokeLoadData("[更新キー] = '{0}'", aJob.更新キー, "", "", "", "")

        With クライアントForm
            Dim isChange As Boolean = mIsIgnoreValueChangeEvent
            mIsIgnoreValueChangeEvent = True

            mData.請求JOB_利用者List = cデータ_基本.MakeList(Of cデータ_請求手順_利用者別)("T_請求管理_請求手順_利用者別", String.Format("[作成番号] = '{0}'", mData.作成番号), "", "", Nothing)
            If "一括" = mData.一括または特定 Then
                .radio一括.Checked = True
            Else
                .radio個別.Checked = True
            End If
            ' Reading-name selection is usable only in individual (個別) mode.
            .MySelectYomi1.Enabled = .radio個別.Checked

            Dim bIsIgnore As Boolean = mIsIgnoreComboEvent
            mIsIgnoreComboEvent = True
            For Index = 0 To .cmb請求対象年月.Items.Count - 1
                Dim obj2 As FCLib.cComboData = .cmb請求対象年月.Items(Index)
                If fc.ToInt(obj2.内部キー, False) = mData.対象年月 Then
                    .cmb請求対象年月.SelectedItem = obj2
                    Exit For
                End If
            Next
            mIsIgnoreComboEvent = bIsIgnore


            make初期_利用者リスト(mData.請求JOB_利用者List)
            make利用者リスト(-1)
            disp_件数()

            mIsIgnoreValueChangeEvent = isChange
        End With
    End Sub

    ''' <summary>
    ''' Selects everyone both in the on-screen list and in the data list, ticks all three
    ''' insurance-type boxes, and then updates the counts.
    ''' </summary>
    Private Sub selectAllList()

        mコントロール_利用者一覧リスト.SelectAll()
        cデータ_請求手順_利用者別.SelectAll利用者_医療(m全体_利用者リスト)
        With クライアントForm

            .chk社保.Checked = True
            .chk国保.Checked = .chk社保.Checked
            .chk後期高齢者.Checked = .chk社保.Checked

        End With
        disp_件数()
    End Sub
    Private Sub selectClear()
        mコントロール_利用者一覧リスト.SelectClear()
        cデータ_請求手順_利用者別.SelectClear利用者_医療(m全体_利用者リスト)
        disp_件数()
    End Sub
    ''' <summary>
    ''' Unless mIsNoUpdateStatus is set, the category list may veto the change; a veto restores
    ''' mOldCmb対象年月 with combo events suppressed. After that the screen is reset to bulk mode and
    ''' the month is matched against the stored jobs.
    ''' </summary>
    Private Sub クライアントForm_cmb請求対象年月_Click(sender As Object, e As EventArgs)
        If mIsIgnoreComboEvent Then Return
        Using New cWaitカーソル(クライアントForm, True)

            If Not mIsNoUpdateStatus Then
                Dim isCancel As Boolean = False
                カテゴリ別共通リスト_Clicking(isCancel)
                If isCancel Then
                    If Not mOldCmb対象年月 Is Nothing Then
                        mIsIgnoreComboEvent = True
                        クライアントForm.cmb請求対象年月.SelectedItem = mOldCmb対象年月
                        mIsIgnoreComboEvent = False
                    End If
                    Return
                End If
            End If

            If CType(sender, ComboBox).SelectedItem Is Nothing Then Return

            mOldCmb対象年月 = CType(クライアントForm.cmb請求対象年月.SelectedItem, cComboData)
            クライアントForm.base1.Focus()

            ' Reset to bulk mode with reading index 1, with value-change events suppressed so the
            ' radio and reading handlers do not run.
            mIsIgnoreValueChangeEvent = True
            クライアントForm.radio一括.Checked = True
            クライアントForm.MySelectYomi1.SelectYomi(1)
            クライアントForm.MySelectYomi1.Enabled = False
            mIsIgnoreValueChangeEvent = False

            Dim i As Integer
            For i = 0 To m請求JOBリスト.Length - 1
                With m請求JOBリスト(i)
                    '[対象年月]
                    If CStr(.対象年月) = CType(CType(sender, ComboBox).SelectedItem, cComboData).内部キー Then
                        With クライアントForm
                            mIsIgnoreComboEvent = True
                            .lst請求JOB.ListIndex = i
                            mIsIgnoreComboEvent = False

                            mData.対象年月 = fc.ToInt(mOldCmb対象年月.内部キー, False)

                            make利用者リスト(-1)
                            disp_件数()
                            .lst請求JOB.Refresh()
                        End With
                        Exit Sub
                    End If
                End With
            Next

            ' No stored job exists for this month, so the user list is built fresh, everyone is
            ' selected, the job list shows no selection and the bulk-mode handler runs.
            With クライアントForm
                mData.請求JOB_利用者List = {}
                mData.更新キー = ""
                mData.対象年月 = fc.ToInt(mOldCmb対象年月.内部キー, False)

                make初期_利用者リスト(Nothing)
                make利用者リスト(1)

                selectAllList()

                .lst請求JOB.ListIndex = -1

                クライアントForm_change一括Clicked()
            End With
        End Using
    End Sub
#End Region

    ''' <summary>
    ''' After the user confirms, all jobs are deleted and the startup path is re-entered with the
    ''' first-start flag raised, so the defaults are rebuilt as on launch. クライアントForm_Myプログラム開始 then
    ''' lowers the combo-ignore flag again.
    ''' </summary>
    Private Sub クライアントForm_btn全JOBクリアClick(sender As Object, e As EventArgs)
        With クライアントForm
            If (MsgBox("登録分を消去しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No) Then Return

            mData.DeleteAllJob()

            mIsIgnoreComboEvent = True
            mIs起動_初回 = True
            クライアントForm_Myプログラム開始()

        End With
    End Sub

End Class
