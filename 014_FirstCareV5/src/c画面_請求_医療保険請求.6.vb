' Runs the medical insurance billing screen: it builds the billing-month choices, lists the saved
' billing jobs and lists the users who can be billed in the chosen month. Users are read once into
' m全体_利用者リスト, then filtered by reading index into m利用者リスト, which fills the user list control. Row
' clicks, the insurance-type checkboxes and the bulk/individual radio buttons set each user's
' Is選択済み flag. The register button copies the selected users into mData.請求JOB_利用者List, saves them,
' then reloads m請求JOBリスト and redraws the job list, reselecting the job for the chosen month.
Imports FCLib.fc

Imports FCLib
Imports FCLib.mAdo
Imports FCLib.mGetData

Partial Public Class c画面_請求_医療保険請求
    Inherits c画面_基本
#Region "クライアントFormとメニューの定義"
#End Region

#Region "社会福祉協議会Form用オブジェクト[モジュール毎に記述]"
#End Region

#Region "Property定義[モジュール毎に記述] 必要な場合のみ記述"
#End Region

#Region "変数定義[モジュール毎に記述]"

    ' データクラスの定義

    '請求JOBリスト 

    '画面で生じた変更フラグのイベント抑制用フラグ この画面のみで利用

#End Region

#Region "初期化[モジュール毎に記述]"
#End Region

#Region "メニューバー、ツールバー関連イベント[モジュール毎に記述] 必要なイベントは芋づる的に記述"

    ''' <summary>
    ''' The array is sized for every user, and selected users are packed from index 0 in list order,
    ''' so idx利用者 ends as the last filled slot. Example: with 5 users of whom 2 are selected, the
    ''' array has 5 slots and idx利用者 ends at 1.
    ''' </summary>
    Private Sub クライアントForm_btn請求対象として登録_Click(sender As Object, e As EventArgs)
        Using New cWaitカーソル(クライアントForm, True)
            Dim is全体利用者 As Boolean = False
            Dim is選択された利用者 As Boolean = False
            '作成された請求JOBを取得
            Dim ary利用者データList(m全体_利用者リスト.Count - 1) As cデータ_請求手順_利用者別
            mData.請求JOB_利用者List = ary利用者データList
            Dim idx利用者 As Integer = -1
            For Each one利用者 In m全体_利用者リスト
                is全体利用者 = True
                If one利用者.Is選択済み Then
                    is選択された利用者 = True
                    idx利用者 += 1
                    mData.請求JOB_利用者List(idx利用者) = one利用者
                End If
            Next
            ' is全体利用者 is False only when the full user list is empty. is選択された利用者 is False when
            ' users exist but none is selected. Either case stops before anything is saved.
            If is全体利用者 = False Then
                MsgBox("請求計算が可能な利用者を選択してください")
                Return
            End If
            If is選択された利用者 = False Then
                MsgBox("選択された利用者の請求区分（療養費）を選択してください")
                Return
            End If
            '20200407追加
            Const minYM As Integer = 202004
            ' The combo's internal key is the month as YYYYMM text, so it compares as a number.
            ' For example, "202005" becomes 202005, which is at least minYM, so the GAF check
            ' runs.
            Dim targetYM As Integer = fc.ToInt(CType(クライアントForm.cmb請求対象年月.SelectedItem, FCLib.cComboData).内部キー, False)
            If targetYM >= minYM Then
                Dim allBad_10GAF_Userids As New cSqlString
                Const 表示件数 As Integer = 10
                Dim count As Integer = 0
                ' The row IsNot Nothing test skips the unfilled tail slots, which are still
                ' present because the array has not yet been trimmed.
                For Each oneRiyosya In (From row In mData.請求JOB_利用者List Where row IsNot Nothing AndAlso row.Is未設定__GAFトレースID())
                    allBad_10GAF_Userids.Add(oneRiyosya.FK_利用者, True, "'", ",", "")
                Next
                If allBad_10GAF_Userids IsNot Nothing AndAlso allBad_10GAF_Userids.Count > 0 Then
                    Dim bld As New System.Text.StringBuilder
                    bld.AppendLine("精神科訪問看護基本療養費（Ⅰ）または（Ⅲ）を算定した場合は")
                    bld.AppendLine("様式第四の特記事項欄に「10 GAF」の記載が必要です。")
                    bld.AppendLine()
                    bld.AppendLine("以下の利用者は、月間個人実績画面の「明細」ボタンで療養費明細情報画面")
                    bld.AppendLine("を表示し、「10 GAF」を設定してください。")
                    bld.AppendLine()

                    ' At most 表示件数 names are listed. When the 11th entry is reached, one summary
                    ' line with the remaining count replaces the rest. Example: 13 flagged users
                    ' give 10 names, then a remaining count of 13 - 10 = 3.
                    For Each bad_userid In allBad_10GAF_Userids.List
                        count += 1
                        If 表示件数 < count Then
                            bld.AppendLine(String.Format("　　... 以下、{0}件のエラーがあります。", allBad_10GAF_Userids.List.Count() - 表示件数))
                            Exit For
                        End If
                        Dim riyosya As cCashRiyosya = mCashManager.Get利用者情報(bad_userid)
                        bld.AppendLine(riyosya.simei & " さん")
                    Next

                    MsgBox(bld.ToString)

                    ' The Shift key is read after the message box closes. If Shift is held at that
                    ' moment, registration goes on despite the missing GAF entries; otherwise
                    ' nothing is saved.
                    If My.Computer.Keyboard.ShiftKeyDown Then
                        '以降も続ける
                    Else
                        Return
                    End If

                End If
            End If

            '市区町村
            With クライアントForm
                .hist都道府県._Myデータ保存("")
                .hist市区町村._Myデータ保存("")
            End With

            IsUpdate = True

            ' This trims the array to the selected users only before the save handler reads mData.
            ' The earlier returns make sure idx利用者 is at least 0 here. Example: 5 slots with
            ' idx利用者 = 1 become 2 elements.
            ReDim Preserve mData.請求JOB_利用者List(idx利用者)
            Me.Click_保存ボタン(sender, e)

            '一括の実行の際の更新キーを作成するために再表示して更新キーを取得出来るようにする
            make請求JOBリスト()
            ' The same combo month is passed so that disp請求JOBリスト selects the job row for the
            ' month just registered.
            disp請求JOBリスト(True, fc.ToInt(CType(クライアントForm.cmb請求対象年月.SelectedItem, FCLib.cComboData).内部キー, False))

            ' btn請求計算 is enabled by disp請求JOBリスト only when the job list has rows.
            If クライアントForm.btn請求計算.Enabled Then
                クライアントForm.btn請求計算.Focus()
            End If
        End Using
        クライアントForm.lst請求JOB.Refresh()
    End Sub

    ''' <summary>
    ''' Bulk mode enables all three insurance-type checkboxes and resets the reading selector to
    ''' index 1. It rebuilds the visible list through the same handler the selector raises, then
    ''' locks the selector so bulk selection cannot be narrowed by reading.
    ''' </summary>
    Private Sub クライアントForm_change一括Clicked()
        With クライアントForm
            .chk社保.Enabled = True
            .chk国保.Enabled = True
            .chk後期高齢者.Enabled = True
            .MySelectYomi1.SelectYomi(1) 'Init
            Me.MySelectYomi1_MySelectYomi(1)

            selectAllList()
            .MySelectYomi1.Enabled = False

        End With

    End Sub
    ''' <summary>
    ''' All checkbox and radio CheckedChanged events meet here. mIsIgnoreValueChangeEvent lets code
    ''' change these controls without side effects.
    ''' </summary>
    Private Sub クライアントForm_Value_Changed(sender As Object, e As EventArgs)
        If mIsIgnoreValueChangeEvent Then
            Exit Sub
        End If
        ' A radio button raises CheckedChanged both when it is cleared and when it is set. Only
        ' the newly checked button is handled, so each mode switch runs once.
        If TypeOf (sender) Is System.Windows.Forms.RadioButton Then
            Dim radio As System.Windows.Forms.RadioButton = TryCast(sender, System.Windows.Forms.RadioButton)
            If radio.Checked = False Then
                Exit Sub
            End If
        End If
        クライアントForm.btn請求対象として登録.Enabled = True

        With クライアントForm
            ' Individual mode disables all three insurance-type checkboxes: the other two copy the
            ' now-False state of chk社保. It drops any pending user list from mData and reopens the
            ' reading selector.
            If sender.Equals(.radio個別) Then
                .chk社保.Enabled = False
                .chk国保.Enabled = .chk社保.Enabled
                .chk後期高齢者.Enabled = .chk社保.Enabled
                mData.請求JOB_利用者List = Nothing

                selectClear()

                .MySelectYomi1.Enabled = True
            ElseIf sender.Equals(.radio一括) Then
                クライアントForm_change一括Clicked()
            ElseIf sender.Equals(.chk社保) OrElse sender.Equals(.chk国保) OrElse sender.Equals(.chk後期高齢者) Then
                ' Only error-free users are touched. Each one takes the checked state of the
                ' checkbox that matches its insurer-number type. Users whose type matches none of
                ' the three cases keep their current flag.
                For Each one利用者 In m全体_利用者リスト
                    If one利用者.エラー要因 = en.請求_利用者JOB_定義.エラー_なし Then

                        Select Case c医療_請求_利用者情報.Get保険種類No(one利用者.医療_保険者番号)
                            Case en.保険_医社_国後.社保
                                one利用者.Is選択済み = .chk社保.Checked
                            Case en.保険_医社_国後.国保
                                one利用者.Is選択済み = .chk国保.Checked
                            Case en.保険_医社_国後.後期高齢者
                                one利用者.Is選択済み = .chk後期高齢者.Checked
                        End Select
                    End If
                Next
                ' The visible list and the count are rebuilt after the flags change so that the
                ' control shows the new selection.
                make利用者リスト() 'Wakuに利用者リストを設定
                mコントロール_利用者一覧リスト.Refresh()
                disp_件数()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Copies the own-company office details into the print fields. The station name uses the name
    ''' set for psychiatric home nursing when it is non-empty and otherwise falls back to the
    ''' general name.
    ''' </summary>
    Private Sub クライアントForm_btn医療自社情報を取得_Click(sender As Object, e As EventArgs)
        Dim jigyosyo As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(en.サービス種類.精神科訪問看護))

        With クライアントForm
            If "" <> jigyosyo.KobetuMeisyo(en.サービス種類.精神科訪問看護) Then
                .txt医療印刷用_ステーション名称.Text = jigyosyo.KobetuMeisyo(en.サービス種類.精神科訪問看護)
            Else
                .txt医療印刷用_ステーション名称.Text = jigyosyo.名称
            End If
            .zip自社._My郵便番号 = jigyosyo.住所_郵便番号
            .hist都道府県._Myデータ取得または設定 = jigyosyo.住所_都道府県
            .hist市区町村._Myデータ取得または設定 = jigyosyo.住所_市区町村
            .txt医療印刷用_ステーション所在地１.Text = jigyosyo.住所_その他
            .txt医療印刷用_ステーション所在地２.Text = jigyosyo.住所_その他2
            .tel医療印刷用_TEL._My電話番号 = jigyosyo.TEL

            .txt医療印刷用_法人名.Text = jigyosyo.正式名称
            .txt医療印刷用_事業者氏名.Text = jigyosyo.詳細_訪問看護_医療_事業者名

        End With

    End Sub

    ''' <summary>
    ''' Each AddHandler adds another subscription, so this must run once per form or every handler
    ''' will fire once per call. chk後期高齢者.CheckedChanged has two handlers, which are invoked in the
    ''' order they are added here.
    ''' </summary>
    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化
        AddHandler クライアントForm.lst請求JOB._MyListClicking, AddressOf クライアントForm_My請求JOBリストClicking
        AddHandler クライアントForm.lst請求JOB._MyListClick, AddressOf クライアントForm_My請求JOBリストClick
        AddHandler クライアントForm.MySelectYomi1.Load, AddressOf MySelectYomi1_Load
        AddHandler クライアントForm.MySelectYomi1._MySelectYomi, AddressOf MySelectYomi1_MySelectYomi
        AddHandler クライアントForm.cmb請求対象年月.SelectedIndexChanged, AddressOf クライアントForm_cmb請求対象年月_Click
        AddHandler クライアントForm.chk社保.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk国保.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk後期高齢者.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radio一括.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radio個別.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.btn請求対象として登録.Click, AddressOf クライアントForm_btn請求対象として登録_Click
        AddHandler クライアントForm.btn請求計算.Click, AddressOf クライアントForm_btn請求計算Click
        AddHandler クライアントForm.btn_csv読込保守.Click, AddressOf クライアントForm_btn請求計算_Csv読込み用
        AddHandler クライアントForm.btn医療_自社情報を取得.Click, AddressOf クライアントForm_btn医療自社情報を取得_Click
        AddHandler クライアントForm.chk後期高齢者.CheckedChanged, AddressOf Debug_政令指定都市
        AddHandler クライアントForm.chk訪問開始日_同保険種別での区別.MouseHover, AddressOf クライアントForm_chk訪問開始日MouseOver

        AddHandler クライアントForm.chk負担金額_公費.CheckedChanged, AddressOf クライアントForm_chk負担金額_公費_Changed


    End Sub
    ''' <summary>
    ''' The tooltip text is set only for chk訪問開始日_同保険種別での区別, the only control wired to this handler,
    ''' and it stays up for 20000 ms. DirectCast throws if the sender is not a CheckBox.
    ''' </summary>
    Private Sub クライアントForm_chk訪問開始日MouseOver(sender As Object, e As System.EventArgs)
        With クライアントForm
            Dim elm As System.Windows.Forms.CheckBox
            Dim str As String = ""
            Const 同一保険種別での保険者番号変更時も_訪問開始年月日の記載を変更します As String = "同一保険種別での保険者番号変更時も、訪問開始年月日の記載を変更します" & vbCrLf & "例）　社保→社保、国保→国保、後期高齢→後期高齢　でも記載を変更"

            sender = CType((sender), Object)
            elm = DirectCast(sender, System.Windows.Forms.CheckBox)
            If elm.Equals(.chk訪問開始日_同保険種別での区別) Then
                str = 同一保険種別での保険者番号変更時も_訪問開始年月日の記載を変更します
            End If
            .ToolTip1.Show(str, elm, 20000)
        End With
    End Sub

#End Region

#Region "対象年月リスト作成用"
    ''' <summary>
    ''' Builds up to 100 month entries, newest first. Each entry shows the month in the Japanese era
    ''' and carries the Western YYYYMM as its internal key, which the other methods parse with
    ''' fc.ToInt.
    ''' </summary>
    Private Function makeCmb対象年月() As FCLib.cComboData()

        Dim c As System.DateTime
        Dim ary(100) As FCLib.cComboData
        Dim idx As Integer = -1
        Dim MaxAppendYear As Integer = 3
        If PropIni.IsDebugVer4請求対象年月6月分 Then
            MaxAppendYear = 6
        End If
        ' Starts MaxAppendYear months ahead of the current month, and DateSerial carries month
        ' overflow into the next year. Example: current month 11 + 3 gives month 14, which becomes
        ' month 2 of the following year.
        c = DateSerial(fc.d日付関係.西暦Y_Int(fc.d日付関係.当日(False)), fc.d日付関係.西暦M_Int(fc.d日付関係.当日(False)) + MaxAppendYear, 1)
        ' When the license has expired and features are restricted, the start is instead one month
        ' offset from the license expiry date, so later months are not offered.
        If m認証.Is認証期限切れ_機能制限中 Then
            c = fc.d日付関係.翌月または前月(FCLib.PropDB.FC_認証期限日付, 1)
        ElseIf fc_.Is体験版モード AndAlso fc_.Is期間限定の体験版 Then
        End If
        Dim tgtMinimumYM As Date = #4/1/2018#
        If FCLib.PropIni.IsDebug_平成24年1月から表示 Then
            tgtMinimumYM = #1/1/2011#
        End If
        ' Each pass adds month c, then steps back one month, and stops once c drops below
        ' tgtMinimumYM, so the minimum month itself is included. Example: starting 3 months above
        ' the minimum gives 4 entries, with idx at 3 when the loop exits.
        For idx = 0 To 99
            Dim wk As New FCLib.cComboData(d日付関係.和暦YM(c, False), CStr(d日付関係.西暦YM_Int(c)))
            ary(idx) = wk

            c = DateSerial(fc.d日付関係.西暦Y_Int(c), fc.d日付関係.西暦M_Int(c) - 1, 1)
            If c < tgtMinimumYM Then
                Exit For
            End If
        Next
        ' After an early exit, idx is the last filled index; after a full run it is 100, one past
        ' the last filled index. Either way the unused tail is dropped.
        ReDim Preserve ary(Math.Min(idx, 99))
        Return ary
    End Function
#End Region

#Region "クライント業務で必要だがカバーされていないメソッドの実装 : 画面に存在する検索条件が1つである場合に限り共通メソッドの代わりに利用"
    ''' <summary>
    ''' Reloads m請求JOBリスト with every billing job definition in mData.SQL_TblName that has an update
    ''' key, ordered by mOrderStr. Non-empty key and order arguments are stored in the shared fields
    ''' for later calls.
    ''' </summary>
    Public Sub make請求JOBリスト(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")
        mFindStr = "[更新キー] Is Not Null"
        If key1 <> "" Then mKey1 = key1
        If key2 <> "" Then mKey2 = key2
        If key3 <> "" Then mKey3 = key3
        If key4 <> "" Then mKey4 = key4
        If orderStr <> "" Then mOrderStr = orderStr

        Dim ordr As String = ""
        Dim order2 As String = ""
        Dim desc As String = ""
        desc = ""
        order2 = ""
        ordr = ""
        m請求JOBリスト = cデータ_基本.MakeList(Of cデータ_請求手順定義)(mData.SQL_TblName, String.Format(mFindStr, mKey1, mKey2, mKey3, mKey4), mOrderStr, ordr, Nothing)
    End Sub
    ''' <summary>
    ''' When isリスト新規作成 is True, the list is cleared and rows are appended. Otherwise row i is
    ''' overwritten in place, which needs the list to already hold at least as many rows as
    ''' m請求JOBリスト. The selected row is the last job whose month equals the argument, or none (-1).
    ''' </summary>
    Private Sub disp請求JOBリスト(isリスト新規作成 As Boolean, i請求対象年月_YYYYMM As Integer)
        Dim last更新キー As String = ""
        Dim selectIdx As Integer = -1
        With クライアントForm.lst請求JOB
            If isリスト新規作成 Then
                .ListClear()
            End If
            For i As Integer = 0 To m請求JOBリスト.Length - 1
                Dim w1 As Integer = 82
                Dim w2 As Integer = 110
                Dim s1 As String = ""
                Dim s2 As String = ""
                Dim s3 As String = ""
                Dim 医療_社保_対象者数, 医療_国保_対象者数, 医療_後期高齢者_対象者数, 医療_請求_対象者数 As Integer
                With m請求JOBリスト(i)
                    ' 対象年月 is YYYYMM. Dividing by 100 leaves a fraction of at most .12 for months
                    ' 1–12, so CInt lands on the year. Example: 202504 gives year 2025 and month
                    ' 4.
                    Dim dateYM As Date = DateSerial(CInt(.対象年月 / 100), .対象年月 Mod 100, 1)
                    s1 = s1 & fc.d日付関係.和暦YM(dateYM, False)
                    s2 = .一括または特定
                    ' Jobs stored as "特定" are shown with the screen's own label for individual
                    ' mode.
                    If "特定" = s2 Then
                        s2 = "個別"
                    End If
                    医療_社保_対象者数 = Null2Int(.医療_社保_対象者数)
                    医療_国保_対象者数 = Null2Int(.医療_国保_対象者数)
                    医療_後期高齢者_対象者数 = Null2Int(.医療_後期高齢者_対象者数)
                    医療_請求_対象者数 = Null2Int(.医療_請求_対象者数)

                    last更新キー = .更新キー
                    If .対象年月 = i請求対象年月_YYYYMM Then selectIdx = i
                End With
                Dim one請求JOB As FCLib.cComboData = make請求JOB_行データ(s1, s2, 医療_社保_対象者数, 医療_国保_対象者数, 医療_後期高齢者_対象者数, 医療_請求_対象者数, last更新キー)

                If isリスト新規作成 Then
                    .ListAdd(one請求JOB)
                Else
                    .List(i) = one請求JOB

                End If
            Next
            .Refresh()
            .ListIndex = selectIdx

            クライアントForm.btn請求計算.Enabled = .List.Count > 0
            クライアントForm.btn削除.Enabled = .List.Count > 0

            クライアントForm.btn_csv読込保守.Enabled = True
        End With
    End Sub

#End Region

#Region "ロード、更新、前処理後処理[モジュール毎に記述]"
    ''' <summary>
    ''' Non-empty arguments are stored in the shared fields. The filter placeholders, however, are
    ''' filled from the passed key arguments, not from the stored mKey fields.
    ''' </summary>
    Public Sub InvokeLoadData(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")
        If findStr <> "" Then mFindStr = findStr
        If key1 <> "" Then mKey1 = key1
        If key2 <> "" Then mKey2 = key2
        If key3 <> "" Then mKey3 = key3
        If key4 <> "" Then mKey4 = key4
        If orderStr <> "" Then mOrderStr = orderStr
        mData.LoadData("", String.Format(mFindStr, key1, key2, key3, key4), "")
    End Sub
    ''' <summary>
    ''' Selects the combo entry whose YYYYMM key equals mData.対象年月. mIsIgnoreComboEvent is raised
    ''' around the assignment so that the combo's change handler skips this programmatic change. If
    ''' no entry matches, the selection stays as it was.
    ''' </summary>
    Public Overrides Sub InvokeData2Screen()
        With クライアントForm
            For Each one対象年月 As FCLib.cComboData In .cmb請求対象年月.Items
                If fc.ToInt(one対象年月.内部キー, False) = mData.対象年月 Then
                    mIsIgnoreComboEvent = True
                    .cmb請求対象年月.SelectedItem = one対象年月
                    mIsIgnoreComboEvent = False
                    Exit For
                End If
            Next
        End With


        MyBase.InvokeData2Screen()
        With クライアントForm

        End With
    End Sub
    ''' <summary>
    ''' While a screen switch is pending, the page is not redrawn and the update flag is left set.
    ''' </summary>
    Public Overrides Sub bc保存成功()
        With mData
            If mIs画面切替え直前 = False Then
                dispページ(mページ番号)
                IsUpdate = False
            End If
        End With

    End Sub
    ''' <summary>
    ''' Copies the combo month into mData and scans every saved job. is新規 becomes True when a job
    ''' for this month already exists, and then 作成番号 is left as it is. Otherwise the month gets the
    ''' highest existing number + 1. Example: jobs numbered 1, 2 and 5 with none for this month give
    ''' 6, and an empty job list gives 1.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        If MyBase.InvokeScreen2Data = False Then Return False

        mData.対象年月 = fc.ToInt(CType(クライアントForm.cmb請求対象年月.SelectedItem, FCLib.cComboData).内部キー, False)

        Dim is新規 As Boolean = False
        Dim maxNO As Integer = 0
        For Each one請求JOB確定済み As cデータ_請求手順定義 In m請求JOBリスト
            If maxNO < one請求JOB確定済み.作成番号 Then
                maxNO = one請求JOB確定済み.作成番号
            End If
            If one請求JOB確定済み.対象年月 = mData.対象年月 Then
                is新規 = True
            End If
        Next
        If is新規 = False Then
            maxNO += 1
            mData.作成番号 = maxNO
        End If
        Return True
    End Function
    ''' <summary>
    ''' After a successful save with no job row selected, the row whose first column text matches
    ''' the combo's display text is selected. Both are built with the same era year-month
    ''' formatting, so the month just saved is found.
    ''' </summary>
    Public Overrides Function InvokeSaveData(isNew As Boolean) As Boolean
        Dim rc As Boolean = MyBase.InvokeSaveData(isNew)

        If rc Then
            With クライアントForm
                If .lst請求JOB.ListIndex < 0 Then
                    Dim 表示テキスト As String = CType(.cmb請求対象年月.SelectedItem, FCLib.cComboData).表示テキスト情報(0).表示テキスト
                    For idx As Integer = 0 To .lst請求JOB.List.Count - 1
                        Dim one As FCLib.cComboData = .lst請求JOB.List(idx)
                        If 表示テキスト = one.表示テキスト情報(0).表示テキスト Then
                            '再描画のための再選択
                            .lst請求JOB.ListIndex = idx
                            Exit For
                        End If
                    Next
                End If
            End With
        End If
        ' mIsNoUpdateStatus is held True only while the program-start routine reruns, and this
        ' happens whether or not the save succeeded.
        mIsNoUpdateStatus = True
        クライアントForm_Myプログラム開始()
        mIsNoUpdateStatus = False

        Return rc
    End Function
    ''' <summary>
    ''' After a successful delete, the update key is cleared, the job list is reloaded and redrawn
    ''' for the combo month (0 when nothing is selected), and in individual mode every user's
    ''' selection is cleared. The user list is then rebuilt for that month.
    ''' </summary>
    Public Overrides Function InvokeDeleteData() As Boolean
        Dim rc As Boolean = MyBase.InvokeDeleteData
        If rc Then
            InvokeClearData()
            mIsNoUpdateStatus = True
            クライアントForm.lst請求JOB.ListIndex = -1
            make請求JOBリスト()
            Dim 請求対象年月 As Integer = 0
            If Not クライアントForm.cmb請求対象年月.SelectedItem Is Nothing Then
                請求対象年月 = fc.ToInt(CType(クライアントForm.cmb請求対象年月.SelectedItem, FCLib.cComboData).内部キー, False)
            End If
            disp請求JOBリスト(True, 請求対象年月)

            If クライアントForm.radio個別.Checked Then
                For Each 全体 As cデータ_請求手順_利用者別 In m全体_利用者リスト
                    全体.Is選択済み = False
                Next
            End If
            mData.対象年月 = 請求対象年月
            make利用者リスト()
            disp_件数()

            mIsNoUpdateStatus = False
        End If
        Return rc
    End Function
    ''' <summary>
    ''' Only the update key is reset, so the next save is not tied to the deleted or previous
    ''' record.
    ''' </summary>
    Public Overrides Function InvokeClearData() As Boolean
        mData.更新キー = ""
        Return True
    End Function
    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()

    End Sub
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        mIs画面切替え直前 = True
        mIs画面切替え直前 = False
    End Sub
    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Riyosya As String)
    End Sub
#End Region

#Region "請求計算　計算処理実施フラグ、クエリ設定、各種ボタン制御、 エラーメッセージ表示"

#End Region


#Region "各テーブル(区分)別データリスト作成"


#End Region

#Region "帳票・印刷系"
#End Region

#Region "個別メソッド"


    ''' <summary>
    ''' The selector's index becomes the remembered reading filter, and the visible list is rebuilt
    ''' from the full list.
    ''' </summary>
    Private Sub MySelectYomi1_MySelectYomi(ByVal Index As Integer)
        '全ての利用者リストに対して再設定
        make利用者リスト(Index)
    End Sub

    Private Sub MySelectYomi1_Load(sender As Object, e As EventArgs)
        クライアントForm.MySelectYomi1.SelectYomi(0)
    End Sub
    ''' <summary>
    ''' Rebuilds the full user list for the billing month, taken from mData or, when that is 0, from
    ''' the combo. Only valid users with an insured symbol/number or a public-expense recipient
    ''' number are considered. Only error-free entries returned by get対象保険証 are kept.
    ''' </summary>
    Private Sub make初期_利用者リスト(Optional ByVal i請求JOB登録済みリスト() As cデータ_請求手順_利用者別 = Nothing)
        m全体_利用者リスト = New List(Of cデータ_請求手順_利用者別)
        m利用者リスト = New List(Of cデータ_請求手順_利用者別)

        Dim 対象年月 As Date = FCLib.fc.d日付関係.西暦YM_Int2Date月初(mData.対象年月)
        If 0 = mData.対象年月 AndAlso Not クライアントForm.cmb請求対象年月.SelectedItem Is Nothing Then
            対象年月 = FCLib.fc.d日付関係.西暦YM_Int2Date月初(fc.ToInt(CType(クライアントForm.cmb請求対象年月.SelectedItem, FCLib.cComboData).内部キー, False))
        End If
        For Each 利用者 As cCashRiyosya In mCashManager.mRiyosya
            If 利用者 Is Nothing Then Continue For
            If Not 利用者.IsYuko Then Continue For
            Dim id_保険者_iryo, id_保険者_kaigo As String
            '医療と介護は片方しかない可能性があるためこの初期値
            id_保険者_iryo = ""
            id_保険者_kaigo = ""

            Dim 医療_被保険者情報 As cデータ_利用者_医療保険_被保 = 利用者.GetHokensyoInf_Iryo(#12/31/2099#, False, "")
            Dim 医療_公費情報 As cデータ_利用者_医療保険_公費 = 利用者.GetKohiInf_Iryo(#12/31/2099#, False, "")
            Dim 社保名称 As String = ""
            Dim 国保名称 As String = ""
            Dim 介護_被保険者情報 As cデータ_利用者_被保 = Nothing

            If 医療_被保険者情報.記号_番号 <> "" OrElse 医療_公費情報.公費受給者番号 <> "" Then
                Dim wkList = c医療_請求_利用者情報.get対象保険証(利用者, 対象年月, 医療_被保険者情報)
                For Each one利用者 In wkList
                    If one利用者.エラー要因 = en.請求_利用者JOB_定義.エラー_なし Then
                        ' The null-conditional gives Nothing when no registered list is passed,
                        ' and the comparison then counts as False. So a missing list and an empty
                        ' list both take the Else branch.
                        If 0 < i請求JOB登録済みリスト?.Length Then
                            Dim isデータあり As Boolean = False
                            ' An entry counts as already registered only when the user, insurance
                            ' type, in-month insurance start/end days and public-expense start/end
                            ' all match. A match is preselected and keeps its saved update key. An
                            ' unmatched entry gets a new GUID and stays unselected.
                            For Each l As cデータ_請求手順_利用者別 In i請求JOB登録済みリスト
                                With l
                                    '保険情報に変更があるか確認         
                                    If .FK_利用者 = one利用者.FK_利用者 AndAlso
                                       .医療_保険種類 = one利用者.医療_保険種類 AndAlso
                                       .医療_月内_保険開始日DD = one利用者.医療_月内_保険開始日DD AndAlso
                                       .医療_月内_保険終了日DD = one利用者.医療_月内_保険終了日DD AndAlso
                                       .医療_公費_当月開始日 = one利用者.医療_公費_当月開始日 AndAlso
                                       .医療_公費_当月終了日 = one利用者.医療_公費_当月終了日 Then
                                        isデータあり = True
                                        '更新キーは再登録する初期に生成されたものを採用
                                        one利用者.Is選択済み = True
                                        one利用者.更新キー = .更新キー
                                        Exit For
                                    End If
                                End With
                            Next
                            If isデータあり = False Then
                                one利用者.更新キー = System.Guid.NewGuid.ToString
                            End If
                        Else
                            ' With no registered list, bulk mode preselects every entry with a
                            ' fresh GUID. Individual mode leaves entries unselected with whatever
                            ' update key get対象保険証 gave them.
                            If クライアントForm.radio一括.Checked Then
                                one利用者.Is選択済み = True
                                one利用者.更新キー = System.Guid.NewGuid.ToString
                            End If
                        End If
                        m全体_利用者リスト.Add(one利用者)
                    End If
                Next
            End If

        Next
        ' Error information is applied to the whole list before it is sorted by reading order.
        cデータ_請求手順_利用者別.Set請求エラー情報_医療(対象年月, m全体_利用者リスト)
        m全体_利用者リスト = m全体_利用者リスト

        m全体_利用者リスト.Sort(New cCashComparer(Of cデータ_請求手順_利用者別)(en.ソート順.よみがな順))
    End Sub

    ''' <summary>
    ''' Passing -1 keeps the previous reading filter. The list control rows are added in the same
    ''' order as m利用者リスト, and the row-selection handler relies on that order to map a row index to a
    ''' user.
    ''' </summary>
    Private Sub make利用者リスト(Optional ByVal iYomiIndex As Integer = -1)
        m利用者リスト = New List(Of cデータ_請求手順_利用者別)
        If -1 <> iYomiIndex Then
            mOldYomiIndex = iYomiIndex
        End If
        For Each one利用者 As cデータ_請求手順_利用者別 In m全体_利用者リスト
            If one利用者 Is Nothing Then Continue For
            ' Above the あ index, only users whose reading index from their furigana, plus one,
            ' equals the selector index are kept. Otherwise every user is shown.
            If mOldYomiIndex > en.よみインデックス.あ Then
                If mOldYomiIndex <> fc.get__よみインデックス(one利用者.氏名_フリガナ) + 1 Then
                    Continue For
                End If
            End If
            m利用者リスト.Add(one利用者)


        Next

        Dim 対象年月 As Date = FCLib.fc.d日付関係.西暦YM_Int2Date月初(mData.対象年月)
        If 0 = mData.対象年月 AndAlso Not クライアントForm.cmb請求対象年月.SelectedItem Is Nothing Then
            対象年月 = FCLib.fc.d日付関係.西暦YM_Int2Date月初(fc.ToInt(CType(クライアントForm.cmb請求対象年月.SelectedItem, FCLib.cComboData).内部キー, False))
        End If
        Dim 自社 As cデータ_登録_自社情報 = mCashManager.Get自社情報()
        With mコントロール_利用者一覧リスト
            .BeginUpdate()
            For Each 全体 In m利用者リスト
                Dim one As New cObj医療保険請求_利用者一覧.ObjListData
                With one
                    .FK_利用者 = 全体.FK_利用者
                    .列1氏名 = 全体.氏名
                    .列2保険種類 = 全体.医療_保険種類 '一覧で表示するのは保険者番号から取得
                    .列3保険者番号 = 全体.医療_保険者番号
                    '被保険者証
                    .列4記号番号 = fc.s文字関係.Mid_半角文字数指定(全体.医療_記号番号, 42, True)
                    .列5公費負担額編集有無 &= If(全体.医療_公費負担額調整_有り, "有", String.Empty)

                    .エラー要因 = 全体.エラー要因
                    .ErrMsg = 全体.ErrMsg
                    ' Rows with an error never carry a selection mark, even if the underlying flag
                    ' is set.
                    If .エラー要因 = en.請求_利用者JOB_定義.エラー_なし Then
                        .Is選択行 = 全体.Is選択済み
                    End If
                End With
                .Items.Add(one)
            Next
            .EndUpdate()
        End With


    End Sub
    ''' <summary>
    ''' idx indexes m利用者リスト, the filtered list, not the full list. Toggling a row stamps the current
    ''' 作成番号, gives the user an update key if it has none, copies the new checked state and
    ''' recounts.
    ''' </summary>
    Private Sub mコントロール_利用者一覧リスト_MySelectedChanged(sender As cObj医療保険請求_利用者一覧, changedData As cObj医療保険請求_利用者一覧.ObjListData, idx As Integer) Handles mコントロール_利用者一覧リスト._MySelectedChanged
        Dim target As cデータ_請求手順_利用者別 = m利用者リスト(idx)
        IsUpdate = True

        With target
            .作成番号 = mData.作成番号
            If "" = .更新キー Then
                .更新キー = System.Guid.NewGuid.ToString
            End If
            .Is選択済み = changedData.Is選択行
        End With

        disp_件数()

    End Sub
    ''' <summary>
    ''' Builds one job row: the era month in an 82-wide column, the bulk/individual label, and a
    ''' 110-wide column of four counts. Each count is padded to a fixed 3-character width so the
    ''' columns line up. The update key is stored as the row's key.
    ''' </summary>
    Private Function make請求JOB_行データ(col1NenStr As String, col2Kubun As String, col3SyahoKensu As Integer, col3KokuhoKensu As Integer, col3KoukiKensu As Integer, col3Kensu As Integer, key As String) As FCLib.cComboData
        Dim col1 As Integer = 82
        Dim col3 As Integer = 110
        Dim col3Str As String = ""

        col3Str &= " 社保(" & fc.s文字関係.To文字列_半角文字数桁固定(Format(col3SyahoKensu, "##0"), 3, False) & "件)"
        col3Str &= " 国保(" & fc.s文字関係.To文字列_半角文字数桁固定(Format(col3KokuhoKensu, "##0"), 3, False) & "件)"
        col3Str &= " 後期(" & fc.s文字関係.To文字列_半角文字数桁固定(Format(col3KoukiKensu, "##0"), 3, False) & "件)"
        col3Str &= " 対象(" & fc.s文字関係.To文字列_半角文字数桁固定(Format(col3Kensu, "##0"), 3, False) & "件)"

        Dim one請求JOB As New FCLib.cComboData(col1NenStr, col2Kubun, col1, col3Str, col3, key)

        Return one請求JOB
    End Function

#End Region

    ''' <summary>
    ''' In bulk mode every row toggle is cancelled, so selection there changes only through the
    ''' insurance-type checkboxes.
    ''' </summary>
    Private Sub mコントロール_利用者一覧リスト_MySelectedChanging(sender As cObj医療保険請求_利用者一覧, changedData As cObj医療保険請求_利用者一覧.ObjListData, ByRef isCancel As Boolean) Handles mコントロール_利用者一覧リスト._MySelectedChanging
        If クライアントForm.radio一括.Checked Then
            isCancel = True
        End If
    End Sub

End Class
