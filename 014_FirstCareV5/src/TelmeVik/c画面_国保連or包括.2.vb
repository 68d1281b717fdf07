' Drives the billing screen that registers users for billing jobs and sets up data output, for
' either the national federation tab or the comprehensive-support tab. The constructor builds the
' client form, works out billing permissions from the edition and tab, and initializes controls;
' program start then shows page one, where the first display clears stored jobs and applies
' defaults. The default month, a JOB list click or a month combo click each load or reset mData,
' rebuild the user lists and recount the per-form totals. The mIsIgnore flags are raised around
' programmatic control changes so event handlers return early instead of re-entering.
Imports FirstCareV5
Imports FCLib
Imports FCLib.fc
Imports FCLib.fc.d日付関係
Imports FCLib.入力補助

Partial Public Class c画面_国保連or包括
    Inherits c画面_基本


#Region "初期化"

#Region "データクラスの定義"
    ''' <summary>
    ''' The constructor passes this name to cデータ_請求手順定義, so mData reads and writes billing-procedure
    ''' definition rows in this table.
    ''' </summary>
    Public Const DB_TBL_NAME As String = "T_請求管理_請求手順_定義"
    ''' <summary>
    ''' Default filter, four key parts and sort order: the filter keeps rows whose 更新キー is present,
    ''' and the order sorts by 対象年月.
    ''' </summary>
    Private mFindStr As String = "[更新キー] Is Not Null"
    Private mKey1 As String = ""
    Private mKey2 As String = ""
    Private mKey3 As String = ""
    Private mKey4 As String = ""
    Private mOrderStr As String = "Order By [対象年月]"
    ''' <summary>
    ''' The currently loaded job definition. A JOB list click reloads it by 更新キー, and a month with
    ''' no matching job resets its 更新キー and 対象年月.
    ''' </summary>
    Private mData As cデータ_請求手順定義

#End Region

#Region "請求JOBリスト"
    ''' <summary>
    ''' Existing jobs, kept in the same order as lst請求JOB: the month handler sets lst請求JOB.ListIndex
    ''' to the index where it finds a match here. The constructor starts it as an empty array.
    ''' </summary>
    Private m請求JOBリスト() As cデータ_請求手順定義
    Private mYYYYMM As Integer

#End Region

#Region "利用者一覧コントロール"
    ''' <summary>
    ''' Wraps the user-list panel, rows, scroll bar and per-user radio and check controls. It is
    ''' created in initControls, and selectAllList and selectClear call into it.
    ''' </summary>
    Private WithEvents mコントロール_利用者一覧リスト As cObj国保連請求_利用者一覧
    Private mページ番号 As FCLib.en.請求_画面ページ番号

#End Region


#Region "初期化フラグ"
    ''' <summary>
    ''' Stays True until page one is first shown; that first display clears stored jobs and applies
    ''' the default controls, then sets this to False.
    ''' </summary>
    Private mIs起動_初回 As Boolean = True

    Private mIs請求データ登録_初回 As Boolean = False
    ''' <summary>
    ''' While True, the month combo handler returns at once. Callers save the old value and restore
    ''' it afterwards, so nested calls keep the caller's state.
    ''' </summary>
    Private mIsIgnoreComboEvent As Boolean = False
    Private mIsIgnoreValueChangeEvent As Boolean = False
    Private mIsIgnoreListEvent As Boolean = False
    Private mIsInitDone As Boolean = False
    Private mIsNoUpdateStatus As Boolean = False ' 更新時のコントロール内容を不一致を調べる※ロック処理
    ''' <summary>
    ''' The last accepted month item. It is restored when a month change is cancelled, and it is the
    ''' source of mData.対象年月 after a change.
    ''' </summary>
    Private mOldCmb対象年月 As cComboData ' 更新時のコントロール内容を不一致を調べる※ロック処理

    Private mIs利用者選択中のイベント As Boolean = False
    Private mIs請求計算可能 As Boolean = False
    Private mIsデータ出力可能 As Boolean = False
    Private mIsデータ出力先_選択_国保連 As Boolean = False
    Private mIsデータ出力_伝送ソフト As Boolean = False
#End Region


#Region "請求計算"
    Private m請求計算結果_利用者リスト As New List(Of c請求_利用者情報)
    Private m請求計算エラー_利用者リスト As List(Of cデータ_請求手順_利用者別)

    ''' <summary>
    ''' Shared, so every instance of this screen reads and writes the same error-message lists.
    ''' </summary>
    Public Shared 請求計算エラーメッセージ_リスト As List(Of String)
    Public Shared 請求計算エラー_小規模系サービス開始日_リスト As List(Of String)
    Public Shared 給付費明細書専用の請求計算エラーメッセージ_リスト As List(Of String)
    Public Shared 給付管理票専用の請求計算エラーメッセージ_リスト As List(Of String)

#End Region

#Region "国保連ファイル"
    Private m国保連データ_リスト As New List(Of cデータ_請求_国保連)
#End Region

#Region "データ出力"
    Private m伝送データ_リスト As New List(Of c伝送データ_フォーマット)

    ''' <summary>
    ''' These three permission flags are set in the constructor and then narrowed by edition. They
    ''' decide which form checkboxes start checked and enabled.
    ''' </summary>
    Private mIs請求_提供費権限あり As Boolean
    Private mIs請求_給付管理権限あり As Boolean
    Private mIs請求_計画費権限あり As Boolean
    Private mCD_R用の年月Folder As String
    Private mIs請求データ出力可能 As Boolean
    Private Const msg様式第7の3は出力しない As String = "《各種登録情報》〈初期値情報〉［居宅介護支援］" & vbCr &
        "「様式第7の3（介護予防ケアマネジメント）は出力しない」" & vbCr &
        "が設定されています。" & vbCr &
        "様式第7の3は出力しませんでした。"
    Private List包括委託手数料計算用_様式七データ As New List(Of cデータ_様式第七)
    ''' <summary>
    ''' Holds the controls disabled through setDisabledControl. It is created on first use.
    ''' </summary>
    Private mDisabledList As List(Of Control)
    Private mIs画面切替え直前 As Boolean = False
    ''' <summary>
    ''' The full user list for the selected month. Counting, select-all and clear all work on it
    ''' rather than on m利用者リスト.
    ''' </summary>
    Private m全体_利用者リスト As New List(Of cデータ_請求手順_利用者別)
    Private m利用者リスト As New List(Of cデータ_請求手順_利用者別)
    Private mIsよみ_強制リフレッシュ As Boolean = True
    Private mOldYomiIndex As Integer = -1
#End Region

    ''' <summary>
    ''' Order matters here. The form is created and registered with Run, then mData is built from
    ''' the base control list, then permissions are computed before initControls reads them, and
    ''' handlers are attached last.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        クライアントForm = New f請求_国保連or包括
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        Dim iList As List(Of cItemData) = MyBase.CreateControlList()
        mData = New cデータ_請求手順定義(iList, DB_TBL_NAME)

        ' True only on the comprehensive-support data-output tab. It drives the button layout
        ' below and removes the provision-fee permission.
        mIs包括支援_データ出力 = (Run.MinorNo = en.タブシート_番号.請求_包括支援_データ出力)

        With クライアントForm
            ' On the comprehensive tab without the comprehensive-support edition, the calculation
            ' button takes the print button's slot and the progress button is disabled. Otherwise
            ' the commission button is hidden and both print buttons move to the calculation
            ' button's row.
            If mIs包括支援_データ出力 = True AndAlso m認証.Is包括支援版 = False Then
                .btn請求計算.Top = .btn請求データ印刷_様式.Top
                .btnValderiaProgress.Enabled = False
            Else
                .btn委託手数料.Visible = False
                .btn請求データ印刷_様式.Top = .btn請求計算.Top
                .btn請求データ印刷_一覧.Top = .btn請求計算.Top
            End If
        End With

        '-------------
        ' 請求管理　権限の設定
        mIs請求_提供費権限あり = PropRes.請求権限.Can請求管理_国保連請求_提供費()
        mIs請求_給付管理権限あり = PropRes.請求権限.Can請求管理_国保連請求_給付管理Or計画費()
        ' The plan-fee permission needs the care-management permission and also requires that the
        ' small-scale multifunction edition is not certified.
        Me.mIs請求_計画費権限あり = (fc.Is小規模多機能版_認証済み = False) AndAlso (mIs請求_給付管理権限あり)
        '-------------
        If fc_.Is居宅介護支援のみ OrElse mIs包括支援_データ出力 Then
            mIs請求_提供費権限あり = False
        End If
        If fc_.Isサービス提供のみ Then
            mIs請求_給付管理権限あり = False
            mIs請求_計画費権限あり = False
        End If

        ' A bound of -1 makes zero-length arrays, so the Length-based loops run zero times instead
        ' of meeting Nothing.
        ReDim m請求JOBリスト(-1)

        ReDim mData.請求JOB_利用者List(-1)

        ' Value-change events are suppressed while data is cleared so that clearing does not set
        ' off the handlers.
        mIsIgnoreValueChangeEvent = True

        InvokeClearData()
        mIsIgnoreValueChangeEvent = False

        initControls()
        AddHandler_Sub()

        ' Both guards are left True at the end of construction. クライアントForm_Myプログラム開始 clears them
        ' only after page one is shown, so events raised during setup are ignored.
        mIsIgnoreValueChangeEvent = True
        mIsIgnoreComboEvent = True

    End Sub


    ''' <summary>
    ''' Disables the control and records it in mDisabledList. There is no duplicate check, so a
    ''' control disabled twice is listed twice.
    ''' </summary>
    Private Sub setDisabledControl(ctl As Control)
        If mDisabledList Is Nothing Then
            mDisabledList = New List(Of Control)
        End If
        mDisabledList.Add(ctl)
        ctl.Enabled = False
    End Sub


    ''' <summary>
    ''' Builds the user-list wrapper, fills the target-month combo, sets the form-type checkboxes
    ''' from certification and permissions, restores the output-destination radios from ini options,
    ''' and adjusts the layout for the current tab.
    ''' </summary>
    Private Sub initControls()
        With クライアントForm
            .btn給付管理票の結合.Visible = False
            mコントロール_利用者一覧リスト = New cObj国保連請求_利用者一覧(
            CType(.base対象者リスト.Parent, Panel),
            .base対象者リスト,
            .scrl対象者リスト,
            .ToolTip1,
            .lbl氏名01,
            .lbl被保番号01,
             CType(.radio新規01.Parent, Panel),
            .radio新規01,
            .radio修正01,
            .radio取消01,
            .radioなし01,
            .chk計画費01,
            .chk提供費01)

            ' 10日までは前月を基準年月とする
            Dim iサービス年月日 As Date = 当日(False)
            ' DateSerial carries month zero back a year: a date on the 5th of January becomes
            ' December 1 of the previous year.
            If 日付D_Int(iサービス年月日) <= 10 Then
                iサービス年月日 = DateSerial(西暦Y_Int(iサービス年月日), 西暦M_Int(iサービス年月日) - 1, 1)
            End If

            c統計情報.MakeCombo基準年月(.cmb請求対象年月, 西暦YM_Int(iサービス年月日), Nothing)
            With .cmb請求対象年月
                .DropDownHeight += 6
            End With

            ' The service type is home care support unless this is the comprehensive tab. It
            ' selects which certified office list is checked below.
            Dim iサービス種類 As en.介護保険_サービス種類
            iサービス種類 = en.介護保険_サービス種類.居宅支援
            If mIs包括支援_データ出力 Then
                iサービス種類 = CType(en.介保_サービス種類_一般と包括.包括支援, en.介護保険_サービス種類)
            End If
            Dim auth現サービス年月情報 As cデータ_登録_自社情報
            auth現サービス年月情報 = mCashManager.Get自社情報()
            With auth現サービス年月情報
                ' A non-empty office key list for the service type means it is certified, so forms
                ' 11 and 7 are flagged on.
                If "" <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(iサービス種類) Then ' 認証ありの場合
                    mData.請求区分_様式１１ = True
                    mData.請求区分_様式７ = True
                End If
            End With
            ' For home care support, the permission flags then overwrite all three form flags, so
            ' the final values come from the permissions.
            If en.介護保険_サービス種類.居宅支援 = iサービス種類 Then
                If is提供サービスあり() Then mData.請求区分_様式２_３ = True
                mData.請求区分_様式２_３ = mIs請求_提供費権限あり
                mData.請求区分_様式７ = mIs請求_計画費権限あり
                mData.請求区分_様式１１ = mIs請求_給付管理権限あり
            End If

            ' The form 11 flag drives both the form 11 and form 7 checkboxes. When it is off, both
            ' are unchecked and disabled along with the consultant-number omission checkbox.
            If mData.請求区分_様式１１ = True Then
                .chk様式11.Checked = True
                .chk様式7.Checked = True
            Else

                .chk様式11.Checked = False
                .chk様式7.Checked = False
                setDisabledControl(.chk様式11)
                setDisabledControl(.chk様式7)
                setDisabledControl(.chk委託先専門員番号の省略)

            End If
            If mData.請求区分_様式２_３ = True Then
                .chk様式2_3_6_8.Checked = True
            Else

                .chk様式2_3_6_8.Checked = False
                setDisabledControl(.chk様式2_3_6_8)
            End If
            If "" = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(en.介護保険_サービス種類.居宅支援) AndAlso
               "" = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(CType(en.介保_サービス種類_一般と包括.包括支援, en.介護保険_サービス種類)) Then
                .btn給付管理票の結合.Visible = False
            End If

            .radio一括.Checked = True
            .MySelectYomi1.Enabled = False

            .lst請求JOB.Refresh()
            .lst国保連ファイル.Refresh()
            .lstフォルダ内容.Refresh()
            .lbl選択利用者数.Text = " "
            .lbl給付数.Text = " "
            .lbl計画数.Text = " "
            .lbl提供数.Text = " "
            .lbl表示利用者数.Text = " "

            ' On the comprehensive tab without the comprehensive edition, output is forced to
            ' MO/floppy and every handover radio is disabled. Otherwise MO/floppy is checked only
            ' when none of the four ini handover options is set.
            If m認証.Is包括支援版 = False AndAlso Run.MinorNo = en.タブシート_番号.請求_包括支援_データ出力 Then
                .radioMOフロッピィ.Checked = True
                .radio国保連伝送ソフトへ引継ぎ.Enabled = False
                .radio国保連伝送ソフトへ引継ぎ_インターネット請求.Enabled = False
                .radioファーストケア伝送へ引き継ぎ.Enabled = False
                .radioTMSへ引き継ぎ.Enabled = False
            Else
                .radio国保連伝送ソフトへ引継ぎ.Checked = PropIni.請求オプション_伝送による請求
                .radio国保連伝送ソフトへ引継ぎ_インターネット請求.Checked = PropIni.請求オプション_インターネット請求
                .radioファーストケア伝送へ引き継ぎ.Checked = PropIni.請求オプション_ファーストケア伝送へ引継ぎ
                .radioTMSへ引き継ぎ.Checked = PropIni.請求オプション_TMSへ引継ぎ
                .radioMOフロッピィ.Checked = Not (
                .radio国保連伝送ソフトへ引継ぎ.Checked OrElse
                .radio国保連伝送ソフトへ引継ぎ_インターネット請求.Checked OrElse
                .radioファーストケア伝送へ引き継ぎ.Checked OrElse
                .radioTMSへ引き継ぎ.Checked)
            End If
            .radioCD_R用データ作成.Checked = PropIni.請求オプション_CD_Rに出力

            ' On the comprehensive tab the omission checkbox is the inverse of the ini
            ' empty-string option. Elsewhere it is hidden and the form checkboxes are nudged to
            ' close the gap.
            If Run.MinorNo = en.タブシート_番号.請求_包括支援_データ出力 Then
                .chk委託先専門員番号の省略.Checked = Not PropIni.請求オプション_委託先専門員番号の省略方法は空文字列
            Else
                .chk委託先専門員番号の省略.Visible = False
                .chk様式11.Top += 2
                .chk様式7.Top -= 13
                .chk様式2_3_6_8.Top -= 8
            End If

            ' Visible only on the national federation output tab, though its checked state is
            ' loaded from ini on every tab.
            .chkMOに出力.Visible = (Run.MinorNo = en.タブシート_番号.請求_国保連_データ出力)
            .chkMOに出力.Checked = PropIni.請求オプション_MOに出力

        End With

        初期処理前_コントロール非表示()
    End Sub


    ''' <summary>
    ''' If the restriction flag is set, the calculation and output groups are disabled and the
    ''' method returns before page one is shown, leaving both event guards True.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        Dim [iS] As List(Of Control) = Nothing
        初期処理前_コントロール全表示([iS])

        If PropIni.IsDebugVer4請求画面制限中 Then
            MsgBox("現在、請求計算はできません。" + vbCr +
                   "平成21年4月下旬頃にバージョンアップすると" + vbCr +
                   "使用可能になります。")

            With クライアントForm
                .grp請求計算対象の登録と計算.Enabled = False
                .grpデータ出力先の選択.Enabled = False

                .btn請求計算対象の登録と計算.Enabled = False
                .btn請求データ保存先の指定と出力.Enabled = False
            End With

            Exit Sub
        End If

        '１ページ目
        dispページ(en.請求_画面ページ番号._1ページ目_請求対象者の選択)

        mIsIgnoreComboEvent = False
        mIsIgnoreValueChangeEvent = False

    End Sub

    ''' <summary>
    ''' Records the page. On page one it disables calculation, printing, commission, the federation
    ''' file list and both output groups, then draws the two step buttons: the register button
    ''' disabled in its selected colours and the output button in grey on white.
    ''' </summary>
    Private Sub dispページ(ByVal iPageNo As en.請求_画面ページ番号)
        mページ番号 = iPageNo

        With クライアントForm

            Select Case iPageNo
                Case en.請求_画面ページ番号._1ページ目_請求対象者の選択

                    setDisabledControl(.btn請求計算)
                    setDisabledControl(.btn請求データ印刷_様式)
                    setDisabledControl(.btn請求データ印刷_一覧)

                    setDisabledControl(.btn委託手数料)
                    setDisabledControl(.lst国保連ファイル)

                    setDisabledControl(.grpデータ出力先の選択)
                    setDisabledControl(.grp請求データ出力先の状態)

                    ' On first display, Shift held or a debug build asks before clearing, and unit
                    ' tests clear without asking. In every other case stored jobs are cleared
                    ' unconditionally.
                    If mIs起動_初回 Then
                        If My.Computer.Keyboard.ShiftKeyDown = True OrElse
                           fc._IsDebug = True Then
                            If fc.IsUnitTesting OrElse
                               MsgBox("請求リストをクリアしますか？", vbYesNo) = vbYes Then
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

                    With .btn請求計算対象の登録と計算
                        .Enabled = False
                        ._My無効_文字色 = ._My選択中_文字色
                        ._My無効_表面色 = ._My選択中_表面色
                        ._My無効_左上枠色 = ._My選択中_左上枠色
                        ._My無効_右下枠色 = ._My選択中_右下枠色
                        .Refresh()
                    End With
                    With .btn請求データ保存先の指定と出力
                        .Enabled = False
                        ._My無効_文字色 = Color.FromArgb(200, 200, 200)
                        ._My無効_表面色 = Color.White
                        ._My無効_左上枠色 = ._My通常_左上枠色
                        ._My無効_右下枠色 = ._My通常_右下枠色
                        .Refresh()
                    End With
            End Select
        End With


    End Sub

    ''' <summary>
    ''' Deletes every stored job through mData and passes back its Boolean result.
    ''' </summary>
    Private Function cleanup請求データ() As Boolean
        Return mData.DeleteAllJob()
    End Function
    ''' <summary>
    ''' True when at least one own office provides services, not counting non-insurance services.
    ''' </summary>
    Private Function is提供サービスあり() As Boolean
        Return 0 < mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含まない().Count
    End Function

    ''' <summary>
    ''' Applies the startup defaults: checkboxes from permissions, then the default month, then
    ''' either the job stored for that month or a fresh user list with everyone selected.
    ''' </summary>
    Private Sub defaultコントロール表示()

        With クライアントForm
            .radio一括.Checked = True
            .chk様式11.Checked = mIs請求_給付管理権限あり
            .chk様式11.Enabled = mIs請求_給付管理権限あり
            .chk様式7.Checked = mIs請求_計画費権限あり
            .chk様式7.Enabled = mIs請求_計画費権限あり

            ' Trace: on the comprehensive tab the value starts False and stays False. Otherwise it
            ' is is提供サービスあり() and then the permission, and Enabled copies Checked, so a box that
            ' cannot be checked is also disabled.
            Dim isサービス提供AND提供権限あり As Boolean = Not mIs包括支援_データ出力
            If mIs包括支援_データ出力 = False Then
                isサービス提供AND提供権限あり = is提供サービスあり()
            End If
            If isサービス提供AND提供権限あり Then
                isサービス提供AND提供権限あり = mIs請求_提供費権限あり
            End If
            .chk様式2_3_6_8.Checked = isサービス提供AND提供権限あり
            .chk様式2_3_6_8.Enabled = .chk様式2_3_6_8.Checked

            Dim iList As cComboData() = makeCmb対象年月()
            ' Default month: up to the 11th it is the previous month, and from the 12th it is the
            ' current month. It is then raised to a fixed earliest month if it falls before it.
            Dim mate As Integer = 西暦YM_Int(翌月または前月(当日(False), -1))
            If 日付D_Int(当日(False)) > 11 Then
                mate = 西暦YM_Int(月初(当日(False))) ' 12日以降は当月
            End If
            If mate < 西暦YM_Int(New Date(2018, 4, 1)) Then
                mate = 西暦YM_Int(New Date(2018, 4, 1))
            End If

            Dim cmbData As cComboData = Nothing
            With .cmb請求対象年月.Items
                .Clear()
                ' While the combo is refilled, the item whose internal key equals mate is
                ' remembered. If none matches, SelectedItem becomes Nothing and the job loading
                ' below is skipped.
                For Each iItem As cComboData In iList
                    .Add(iItem)
                    If fc.ToInt(iItem.内部キー, False) = mate Then
                        cmbData = iItem
                    End If
                Next
            End With
            .cmb請求対象年月.SelectedItem = cmbData

            If cmbData IsNot Nothing Then
                ' Builds and shows the job list for the month. If a job ends up selected it is
                ' loaded as though clicked; otherwise a fresh list is built and every user
                ' selected.
                make請求JOBリスト("", "", "", "", "", "")
                disp請求JOBリスト(True, fc.ToInt(cmbData.内部キー, False))

                If .lst請求JOB.ListIndex >= 0 Then
                    クライアントForm_My請求JOBリストClick(.lst請求JOB.ListIndex, .lst請求JOB.List(.lst請求JOB.ListIndex))
                    disp給付_計画_提供_件数()
                Else
                    make初期_利用者リスト(Nothing)

                    make利用者リスト(-1)
                    selectAllList()
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Counts only selected users in m全体_利用者リスト. A user counts for care management when not at
    ''' another office, 様式11_タイプ is non-zero and neither terminal-care-only flag is set, and for
    ''' plan fees when not at another office, 様式７ is flagged and not terminal-care-only. Outside the
    ''' small-scale edition, preventive users count for these two only on the comprehensive tab. For
    ''' example, a selected preventive user on the federation tab raises only the selected count.
    ''' </summary>
    Private Sub disp給付_計画_提供_件数()
        Dim iRow As Integer
        Dim iData As cデータ_請求手順_利用者別

        With クライアントForm
            ' Returns before any label is updated if the wrapper has not been created yet.
            If mコントロール_利用者一覧リスト Is Nothing Then
                Exit Sub
            End If

            ' 利用者数　概算
            ' 給付管理　レコード数　概算
            ' 計画費　　レコード数　概算
            ' 提供費　　レコード数　概算
            ' 請求対象として登録　するボタンの有効化


            iRow = 0
            With mData
                .選択中の利用者数 = 0
                .管理_対象者数 = 0
                .計画_対象者数 = 0
                .提供_対象者数 = 0
                For Each iData In m全体_利用者リスト
                    With iData
                        If .Is選択済み Then
                            If 0 < InStr(iData.氏名, "利用者１ａ") Then
                                iData = iData
                            End If
                            If .Is他事業所 Then
                                iData = iData
                            End If

                            mData.選択中の利用者数 += 1
                            If fc.Is小規模多機能版_認証済み Then
                                If .Is他事業所 = False AndAlso .様式11_タイプ <> 0 AndAlso
                                    (._ターミナルケアのみ算定 = False AndAlso ._ターミナルケアマネジメント加算のみ算定 = False) Then
                                    mData.管理_対象者数 += 1
                                End If
                            Else
                                If mIs包括支援_データ出力 OrElse .Is予防 = False Then
                                    If .Is他事業所 = False AndAlso .様式11_タイプ <> 0 AndAlso
                                        (._ターミナルケアのみ算定 = False AndAlso ._ターミナルケアマネジメント加算のみ算定 = False) Then
                                        mData.管理_対象者数 += 1
                                    End If
                                End If
                            End If

                            If mIs包括支援_データ出力 OrElse .Is予防 = False Then
                                If .Is他事業所 = False AndAlso .請求区分_様式７_区分 AndAlso ._ターミナルケアのみ算定 = False Then
                                    mData.計画_対象者数 += 1
                                End If
                            End If

                            ' Provision fees count only off the comprehensive tab, when a
                            ' provision service exists, the form 2 flag is set and the schedule is
                            ' not only at other offices.
                            If mIs包括支援_データ出力 = False AndAlso
                                is提供サービスあり() AndAlso
                                .請求区分_様式２_区分 AndAlso Not ._他事業所のみのスケジュールのため提供費なし Then
                                mData.提供_対象者数 += 1
                            End If
                        End If
                    End With
                Next

            End With


            .lbl選択利用者数.Text = " " & mData.選択中の利用者数 & "名"
            .lbl給付数.Text = " " & mData.管理_対象者数 & "名"
            .lbl計画数.Text = " " & mData.計画_対象者数 & "名"
            .lbl提供数.Text = " " & mData.提供_対象者数 & "名"
            .lbl表示利用者数.Text = " " & m全体_利用者リスト.Count & "名"
            ' Registration is possible only with at least one selected user.
            .btn請求対象として登録.Enabled = mData.選択中の利用者数 > 0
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
    ''' Returns True for every input.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean

        With mData
        End With

        Return True
    End Function
    ''' <summary>
    ''' Shows the shared category list while the form is visible and hides it otherwise. It does
    ''' nothing once the form reference has been released.
    ''' </summary>
    Private Sub クライアントForm_最小化(ByVal sender As Object, ByVal e As System.EventArgs)

        If クライアントForm Is Nothing Then Exit Sub

        If クライアントForm.Visible Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub

    ''' <summary>
    ''' Delegates to カテゴリ別共通リスト_Clicking, which may set isCancel to stop the click.
    ''' </summary>
    Private Sub クライアントForm_My請求JOBリストClicking(ByVal sender As MyButton, ByRef isCancel As Boolean, ByRef obj As cComboData, ByRef クリック直前のObj As cComboData, ByRef クリックされようとしているObj As cComboData)
        With クライアントForm
            カテゴリ別共通リスト_Clicking(isCancel)
        End With
    End Sub

    ''' <summary>
    ''' Finds the job whose 更新キー equals the clicked item's key and does nothing if none matches. It
    ''' loads that job and its per-user rows, restores the batch/individual mode and month, rebuilds
    ''' the lists and recounts, saving and restoring both guards around the work.
    ''' </summary>
    Private Sub クライアントForm_My請求JOBリストClick(ByVal Index As Integer, ByRef obj As cComboData)
        Dim i As Integer
        Dim isMate As cデータ_請求手順定義
        Dim iIsIgnoreValueChangeEvent As Boolean
        Dim iCmbData As cComboData
        Dim iIsIgnoreComboEvent As Boolean

        isMate = Nothing
        For i = 0 To m請求JOBリスト.Length - 1
            If m請求JOBリスト(i).更新キー = obj.内部キー Then
                isMate = m請求JOBリスト(i)
                Exit For
            End If
        Next
        If isMate Is Nothing Then
            Exit Sub
        End If

        ' Fills mData from the chosen row, so the 作成番号, 一括または特定 and 対象年月 read below belong to this
        ' job.
        InvokeLoadData("[更新キー] = '{0}'", isMate.更新キー, "", "", "", "")
        With クライアントForm

            iIsIgnoreValueChangeEvent = mIsIgnoreValueChangeEvent
            mIsIgnoreValueChangeEvent = True

            ' Per-user rows are fetched by the job's 作成番号 rather than by 更新キー.
            mData.請求JOB_利用者List = cデータ_基本.MakeList(Of cデータ_請求手順_利用者別)(
                "T_請求管理_請求手順_利用者別", String.Format("[作成番号] = '{0}'", mData.作成番号), "", "", Nothing)

            If mData.一括または特定 = "一括" Then
                .radio一括.Checked = True
            Else
                .radio個別.Checked = True
            End If
            ' The reading picker is usable only in individual mode.
            .MySelectYomi1.Enabled = .radio個別.Checked

            iIsIgnoreComboEvent = mIsIgnoreComboEvent
            ' The month is selected with combo events suppressed, so the month handler cannot
            ' reset the job being loaded.
            mIsIgnoreComboEvent = True
            For i = 0 To .cmb請求対象年月.Items.Count - 1
                iCmbData = CType(.cmb請求対象年月.Items(i), cComboData)
                If ToInt(iCmbData.内部キー, False) = mData.対象年月 Then
                    .cmb請求対象年月.SelectedItem = iCmbData
                    Exit For
                End If
            Next
            mIsIgnoreComboEvent = iIsIgnoreComboEvent

            make初期_利用者リスト(mData.請求JOB_利用者List)
            make利用者リスト(-1)
            disp給付_計画_提供_件数()
            mIsIgnoreValueChangeEvent = iIsIgnoreValueChangeEvent
        End With
    End Sub

    ''' <summary>
    ''' Selects all users both in the visible control and in the data list, passing the three
    ''' permissions so only permitted forms are flagged, then recounts.
    ''' </summary>
    Private Sub selectAllList()
        mコントロール_利用者一覧リスト.SelectAll()
        cデータ_請求手順_利用者別.SelectAll利用者(m全体_利用者リスト, mIs請求_給付管理権限あり, mIs請求_計画費権限あり, mIs請求_提供費権限あり)
        disp給付_計画_提供_件数()
    End Sub

    ''' <summary>
    ''' Clears the selection in the control and the data list, then recounts.
    ''' </summary>
    Private Sub selectClear()
        mコントロール_利用者一覧リスト.SelectClear()
        cデータ_請求手順_利用者別.SelectClear利用者(m全体_利用者リスト)
        disp給付_計画_提供_件数()
    End Sub

    ''' <summary>
    ''' Month change. Unless mIsNoUpdateStatus is set, the shared list may cancel it: the previous
    ''' month is then put back silently, but with no previous month the change goes ahead. Otherwise
    ''' it resets to batch mode, then loads the month's existing job or starts a fresh one.
    ''' </summary>
    Private Sub クライアントForm_cmb請求対象年月_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer
        Dim iIsCancel As Boolean

        If mIsIgnoreComboEvent = True Then Exit Sub

        If mIsNoUpdateStatus = False Then
            iIsCancel = False
            カテゴリ別共通リスト_Clicking(iIsCancel)
            If iIsCancel Then
                If mOldCmb対象年月 IsNot Nothing Then
                    mIsIgnoreComboEvent = True
                    クライアントForm.cmb請求対象年月.SelectedItem = mOldCmb対象年月
                    mIsIgnoreComboEvent = False
                    Exit Sub
                End If
            End If
        End If

        If CType(sender, ComboBox).SelectedItem Is Nothing Then
            Exit Sub
        End If
        mOldCmb対象年月 = CType(クライアントForm.cmb請求対象年月.SelectedItem, cComboData)

        クライアントForm.base1.Focus()
        mIsIgnoreValueChangeEvent = True

        With クライアントForm
            .radio一括.Checked = True
            .MySelectYomi1.SelectYomi(1)
            .MySelectYomi1.Enabled = False
        End With
        mIsIgnoreValueChangeEvent = False

        For i = 0 To m請求JOBリスト.Length - 1
            Dim currData As cデータ_請求手順定義 = m請求JOBリスト(i)
            ' The comparison is between strings, so 対象年月 and the combo's internal key must have
            ' the same digits with no padding for a job to match.
            If CStr(currData.対象年月) = CType(CType(sender, ComboBox).SelectedItem, cComboData).内部キー Then
                With クライアントForm
                    mIsIgnoreComboEvent = True
                    ' The same index i is used for the JOB list because the list is ordered like
                    ' m請求JOBリスト.
                    .lst請求JOB.ListIndex = i
                    mIsIgnoreComboEvent = False
                    mData.対象年月 = ToInt(mOldCmb対象年月.内部キー, False)
                    make利用者リスト(-1)
                    disp給付_計画_提供_件数()
                    .lst請求JOB.Refresh()
                End With

                Exit Sub
            End If
        Next

        With クライアントForm
            ' No job exists for this month, so mData becomes a new, unsaved job: no per-user rows
            ' and a blank 更新キー.
            ReDim mData.請求JOB_利用者List(-1)
            mData.更新キー = ""
            mData.対象年月 = ToInt(mOldCmb対象年月.内部キー, False)

            make初期_利用者リスト(Nothing)
            ' A fresh list is built with 1 rather than -1, and then every user is selected.
            make利用者リスト(1)
            selectAllList()

            .lst請求JOB.ListIndex = -1

            .chk様式11.Enabled = mIs請求_給付管理権限あり
            .chk様式11.Checked = mIs請求_給付管理権限あり

            .chk様式7.Enabled = mIs請求_計画費権限あり
            .chk様式7.Checked = mIs請求_計画費権限あり

            ' The provision-fee checkbox also needs a tab other than comprehensive support,
            ' matching the counting rule.
            .chk様式2_3_6_8.Enabled = mIs請求_提供費権限あり AndAlso Not mIs包括支援_データ出力
            .chk様式2_3_6_8.Checked = mIs請求_提供費権限あり AndAlso Not mIs包括支援_データ出力

            If Not mIsNoUpdateStatus Then
            End If

        End With

    End Sub


#End Region

End Class
