' Lets the user pick a target month, mark which users and which forms (様式11, 様式7, 様式2_3_6_8) to
' include, and register them as a 請求 job, keeping the job list, month combo and form checkboxes
' consistent. AddHandler_Sub binds the screen's controls to the handlers in this class.
' Registration copies the chosen rows of m全体_利用者リスト into mData.請求JOB_利用者List and saves. It then
' rebuilds m請求JOBリスト through make請求JOBリスト and redraws it with disp請求JOBリスト, which the save and
' delete overrides also do. The flags mIsIgnoreValueChangeEvent, mIsIgnoreComboEvent and
' mIsNoUpdateStatus let code change controls without their handlers running as if the user had
' acted.
Imports FirstCareV5
#Region "Imports"

Imports FCLib
Imports FCLib.fc

#End Region

Partial Public Class c画面_国保連or包括
    Inherits c画面_基本

#Region "Property"

#Region "Keys"
#End Region

    '' 請求　利用者リスト

#End Region

    ''' <summary>
    ''' Every handler of this screen is attached here, so a handler added elsewhere in the class
    ''' stays inert until it is bound in this method.
    ''' </summary>
    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化
        AddHandler クライアントForm.lst請求JOB._MyListClicking, AddressOf クライアントForm_My請求JOBリストClicking
        AddHandler クライアントForm.lst請求JOB._MyListClick, AddressOf クライアントForm_My請求JOBリストClick

        AddHandler クライアントForm.MySelectYomi1.Load, AddressOf MySelectYomi1_Load
        AddHandler クライアントForm.MySelectYomi1._MySelectYomi, AddressOf MySelectYomi1_MySelectYomi

        '' Add     _MyClick ボタンクリック
        Dim k As EventHandler
        ' The handler goes through an EventHandler-typed variable, so _MyClick must be declared
        ' with a delegate type compatible with EventHandler for this AddHandler to compile.
        k = AddressOf クライアントForm_btn請求計算対象の登録と計算Click
        AddHandler クライアントForm.btn請求計算対象の登録と計算._MyClick, k

        AddHandler クライアントForm.cmb請求対象年月.SelectedIndexChanged, AddressOf クライアントForm_cmb請求対象年月_Click


        '' Add   _Change イベント
        AddHandler クライアントForm.chk様式11.CheckedChanged, AddressOf クライアントForm_Value_Changed
        ' All three form checkboxes and both 一括/個別 radios share one handler, which tells them
        ' apart by comparing sender.
        AddHandler クライアントForm.chk様式7.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk様式2_3_6_8.CheckedChanged, AddressOf クライアントForm_Value_Changed

        AddHandler クライアントForm.radio一括.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radio個別.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.btn請求対象として登録.Click, AddressOf クライアントForm_btn請求対象として登録_Click

        AddHandler クライアントForm.btn請求計算.Click, AddressOf クライアントForm_btn請求計算Click

        AddHandler クライアントForm.btn請求データ印刷_様式.Click, AddressOf クライアントForm_btn請求データ印刷_様式Click
        AddHandler クライアントForm.btn請求データ印刷_一覧.Click, AddressOf クライアントForm_btn請求データ印刷_一覧Click
        AddHandler クライアントForm.btn委託手数料.Click, AddressOf クライアントForm_btn委託手数料計算Click

#Region " 請求データ出力（ディスク作成）"
        AddHandler クライアントForm.cmb事業所番号.SelectedIndexChanged, AddressOf クライアントForm_cmb事業所番号_Click

        ' Every output-target radio and the drive combo route to the same handler, so any change
        ' of output target or drive goes through a single code path.
        AddHandler クライアントForm.radio国保連伝送ソフトへ引継ぎ.Click, AddressOf クライアントForm_radio請求オプション_Click
        AddHandler クライアントForm.radio国保連伝送ソフトへ引継ぎ_インターネット請求.Click, AddressOf クライアントForm_radio請求オプション_Click
        AddHandler クライアントForm.radioMOフロッピィ.Click, AddressOf クライアントForm_radio請求オプション_Click
        AddHandler クライアントForm.radioCD_R用データ作成.Click, AddressOf クライアントForm_radio請求オプション_Click
        AddHandler クライアントForm.radioファーストケア伝送へ引き継ぎ.Click, AddressOf クライアントForm_radio請求オプション_Click
        AddHandler クライアントForm.radioTMSへ引き継ぎ.Click, AddressOf クライアントForm_radio請求オプション_Click
        AddHandler クライアントForm.cmbドライブ_国保連.SelectedIndexChanged, AddressOf クライアントForm_radio請求オプション_Click

        AddHandler クライアントForm.btn選択先へ出力.Click, AddressOf クライアントForm_btn選択先へ出力_Click

        AddHandler クライアントForm.btnドライブ再表示.Click, AddressOf クライアントForm_btn再表示_Click
        AddHandler クライアントForm.btnMO_フロッピィ再表示.Click, AddressOf クライアントForm_btnドライブ再表示_Click
        AddHandler クライアントForm.lstフォルダ内容._MyListClick, AddressOf クライアントForm_MyフォルダリストClick
        AddHandler クライアントForm.btnファイル削除.Click, AddressOf クライアントForm_btnファイル削除_Click

        AddHandler クライアントForm.btnValderiaProgress.Click, AddressOf クライアントForm_btnValderiaProgress_Click

#End Region

#Region "単位数・金額修正"
        AddHandler クライアントForm.btn給付管理票の結合.Click, AddressOf クライアントForm_btn給付管理票の結合_Click
#End Region


    End Sub

    Private Sub クライアントForm_btn全JOBクリアClick(ByVal sender As Object, ByVal e As System.EventArgs)

        With クライアントForm
            ' Only a Yes answer continues; any other answer leaves all registered jobs untouched.
            If MsgBox("登録分を消去しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                '' Yesの時のみ
            Else
                Exit Sub
            End If

            Me.mData.DeleteAllJob()
            ' mIs起動_初回 is set before the restart so the program-start routine runs its first-start
            ' path, with combo events suppressed while it repopulates.
            mIsIgnoreComboEvent = True
            mIs起動_初回 = True
            クライアントForm_Myプログラム開始()

        End With
    End Sub

#Region "請求計算"

    ''' <summary>
    ''' Builds mData.請求JOB_利用者List from the selected users that have at least one form set. For
    ''' example, with 5 users of whom 3 are selected and 2 have a form, i ends at 1 and the array is
    ''' trimmed to 2 entries.
    ''' </summary>
    Private Sub クライアントForm_btn請求対象として登録_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer
        Dim is利用者あり As Boolean = False
        Dim is選択あり As Boolean = False

        Dim rireki As cデータ_請求手順_利用者別

        ' The array is sized for the worst case (every user kept) and trimmed by ReDim Preserve
        ' once the count is known.
        ReDim Me.mData.請求JOB_利用者List(m全体_利用者リスト.Count - 1)
        i = -1

        For Each rireki In m全体_利用者リスト
            If Not rireki.Is選択済み Then Continue For

            ' These users lose their 様式11 choice before the check below, so they stay in the job
            ' only if 様式7 or 様式2 is set.
            If rireki.Is少規模多機能で月途中で居宅支援事業者 Then
                rireki.様式11_タイプ = FCLib.en.請求_利用者JOB_様式11.指定していない
            End If

            is利用者あり = True
            ' A user is kept when 様式11 is specified or 様式7 is on, or otherwise when 様式2 is on; all
            ' others are skipped.
            If rireki.様式11_タイプ <> FCLib.en.請求_利用者JOB_様式11.指定していない OrElse rireki.請求区分_様式７_区分 Then
            ElseIf rireki.請求区分_様式２_区分 Then
            Else
                Continue For
            End If

            is選択あり = True

            i += 1

            mData.請求JOB_利用者List(i) = rireki
        Next

        ' Two different messages separate "nobody selected" from "selected but no form chosen"; in
        ' both cases nothing is saved.
        If Not is利用者あり Then
            MsgBox("請求計算が可能な利用者を選択してください")
            Exit Sub

        ElseIf Not is選択あり Then
            MsgBox("選択された利用者の給付管理区分(新規・修正・取消)まはた請求区分(計画費・提供費)を選択してください")
            Exit Sub
        End If

        IsUpdate = True
        With Me.mData
            ' i is at least 0 here because is選択あり guarantees one kept user.
            ReDim Preserve Me.mData.請求JOB_利用者List(i)
        End With


        '' 請求データ一覧の更新
        Click_保存ボタン(sender, e)
        ' After saving, the job list is reloaded from the table and fully redrawn, and the row of
        ' the month in the combo is reselected.
        make請求JOBリスト()
        disp請求JOBリスト(True, ToInt(CType(クライアントForm.cmb請求対象年月.SelectedItem, cComboData).内部キー))

        If クライアントForm.btn請求計算.Enabled Then
            クライアントForm.btn請求計算.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Pushes the checkbox and radio state onto the user data, the list items and the control
    ''' enablement.
    ''' </summary>
    Private Sub クライアントForm_Value_Changed(ByVal sender As Object, ByVal e As EventArgs)
        '' ユーザー操作以外は行わないようにする
        If mIsIgnoreValueChangeEvent Then Exit Sub

        '' ラジオボタンの時は、Check 状態のものだけが処理対象
        If TypeOf (sender) Is Windows.Forms.RadioButton Then
            ' Both the radio being unchecked and the one being checked raise CheckedChanged, so
            ' only the newly checked radio is processed.
            If Not (CType(sender, Windows.Forms.RadioButton).Checked) Then Exit Sub
        ElseIf TypeOf (sender) Is Windows.Forms.CheckBox Then
        End If

        '' JOBの登録は可能とする。（利用者未選択エラーはメッセージにて応答）
        クライアントForm.btn請求対象として登録.Enabled = True

        With クライアントForm
            If sender.Equals(.radio個別) Then
                .chk様式11.Enabled = False
                .chk様式7.Enabled = False
                .chk様式2_3_6_8.Enabled = False
                ' Switching to 個別 discards any previously collected job users and clears the
                ' selection, so the user must pick individuals again.
                Me.mData.請求JOB_利用者List = Nothing
                selectClear()

                .MySelectYomi1.Enabled = True

            ElseIf sender.Equals(.radio一括) Then
                .chk様式11.Enabled = mIs請求_給付管理権限あり
                .chk様式7.Enabled = mIs請求_給付管理権限あり
                ' 様式2_3_6_8 stays disabled on the 包括 data-output screen even when the user has the
                ' 提供費 permission.
                .chk様式2_3_6_8.Enabled = mIs請求_提供費権限あり AndAlso (Not mIs包括支援_データ出力)

                .MySelectYomi1.SelectYomi(1)
                ' The 読み selection is moved to index 1 and the user list is rebuilt for it
                ' directly before every row is selected.
                Me.MySelectYomi1_MySelectYomi(1)
                Me.selectAllList()

                .MySelectYomi1.Enabled = False

            ElseIf sender.Equals(.chk様式11) _
                OrElse sender.Equals(.chk様式7) _
                OrElse sender.Equals(.chk様式2_3_6_8) Then

                Dim typ様式11 As FCLib.en.請求_利用者JOB_様式11
                Dim selectedRec As cデータ_請求手順_利用者別
                Dim D別_rec As cデータ_請求手順_利用者別

                typ様式11 = 0
                ' typ様式11 is 0 unless the 様式11 checkbox is on, in which case it becomes 追加.
                If クライアントForm.chk様式11.Checked Then typ様式11 = FCLib.en.請求_利用者JOB_様式11.追加

                For Each selectedRec In Me.m利用者リスト
                    With selectedRec
                        .様式11_タイプ = typ様式11
                        .請求区分_様式７_区分 = クライアントForm.chk様式7.Checked
                        .請求区分_様式２_区分 = クライアントForm.chk様式2_3_6_8.Checked
                    End With
                Next

                ' In 個別 mode the already collected job users get the same form flags, so they
                ' match the list rows.
                If .radio個別.Checked Then
                    For Each D別_rec In Me.mData.請求JOB_利用者List
                        With D別_rec
                            .様式11_タイプ = typ様式11
                            .請求区分_様式７_区分 = クライアントForm.chk様式7.Checked
                            .請求区分_様式２_区分 = クライアントForm.chk様式2_3_6_8.Checked
                        End With
                    Next
                End If

                For Each コントロール_利用者一覧リスト_Item In mコントロール_利用者一覧リスト.Items
                    With コントロール_利用者一覧リスト_Item
                        .列3様式11_区分 = typ様式11
                        .列7様式7 = クライアントForm.chk様式7.Checked
                        .列8様式2_3 = クライアントForm.chk様式2_3_6_8.Checked

                        '' 他支援の場合の例外処理(整合性がとれない場合は、他支援処理を優先（整合性をとる)）

                        If .Is他事業所 _
                            AndAlso .エラー要因 = en.請求_利用者JOB_定義.エラー_なし Then
                            '' 様式１１、請求区分_様式７_区分を強制的に無効
                            .列3様式11_区分 = 0
                            .列7様式7 = False

                            '' m利用者リスト と Itemの整合性を図る
                            .Is選択行 = (.列8様式2_3)

                            '' 念のため
                            For Each selectedRec In m全体_利用者リスト
                                If .FK_利用者 = selectedRec.FK_利用者 Then
                                    selectedRec.Is選択済み = .列8様式2_3
                                    Exit For
                                End If
                            Next

                        ' 予防 rows are handled only on the 国保連 data-output tab; when 小規模多機能版 is
                        ' authenticated their selection is left unchanged.
                        ElseIf .Is予防 _
                            AndAlso Run.MinorNo = en.タブシート_番号.請求_国保連_データ出力 _
                            AndAlso .エラー要因 = en.請求_利用者JOB_定義.エラー_なし Then
                            If FCLib.fc.Is小規模多機能版_認証済み() Then
                                '' 予防支援 の場合
                                '' 国保連処理で選択を外させない
                            Else
                                '' 予防支援 の場合
                                '' 国保連処理で選択を外させる
                                '' 包括処理では、（利用者一覧には載せないので）気にしなくてよい

                                '' m利用者リスト と Itemの整合性を図る
                                .Is選択行 = (.列8様式2_3)

                                '' 念のため
                                For Each selectedRec In m全体_利用者リスト
                                    If .FK_利用者 = selectedRec.FK_利用者 Then
                                        selectedRec.Is選択済み = .列8様式2_3
                                        Exit For
                                    End If
                                Next
                            End If
                        End If

                    End With
                Next
                ' The list control is redrawn once after all items change, then the counts are
                ' refreshed.
                mコントロール_利用者一覧リスト.Refresh()

                '' 利用者件数の再表示
                disp給付_計画_提供_件数()

            End If
        End With

    End Sub

#End Region


#Region " mData を 画面(クライアントForm)に転送 及び 画面に対する更新処理"

    '' 請求月の選択コンボに、JOB登録済みの情報を識別する 装飾を行っているので、
    '' 今選択しようとしている月のデータの登録状態に応じてコントロールの
    '' 使用可・不可を決定する必要がある
    Private Function makeCmb対象年月() As cComboData()
        ' Builds the month combo entries from newest to oldest.
        Dim list() As cComboData
        Dim ix As Integer
        Dim kidoku As Date
        ReDim list(100)
        ix = -1

        Dim addMonth As Integer = 3
        If PropIni.IsDebugVer4請求対象年月6月分 Then addMonth = 6
        ' The newest month is 3 months ahead of today, or 6 in that debug setting. DateSerial
        ' rolls an overflowing month forward, so month 11 plus 3 gives month 2 of the next year.
        kidoku = DateSerial(d日付関係.西暦Y_Int(d日付関係.当日()), d日付関係.西暦M_Int(d日付関係.当日()) + addMonth, 1)

        '' 介護予防支援通知票にて通知があった場合なのケース
        '' 1ヶ月の試用期間とする。
        If m認証.Is認証期限切れ_機能制限中 Then
            kidoku = d日付関係.翌月または前月(FCLib.PropDB.FC_認証期限日付, 1)

        ElseIf Is体験版モード AndAlso Is期間限定の体験版 Then
            '' 2ヶ月の体験期間とする。
        Else
        End If

        ' The newest month is capped at a fixed limit month, and the debug extension below is
        ' applied after the cap.
        If kidoku > #3/31/2021# Then kidoku = d日付関係.月初(#3/31/2021#)

        If PropIni.IsDebug_各種年月コンボ延長月数() <> 0 Then kidoku = d日付関係.翌月または前月(kidoku, PropIni.IsDebug_各種年月コンボ延長月数)

        Dim minDay As Date
        minDay = #4/1/2018#
        If PropIni.IsDebug_平成24年1月から表示 Then minDay = #1/1/2011#

        Dim boj As cComboData
        Dim i As Integer = 0
        Do
            boj = New cComboData(d日付関係.和暦YM(kidoku), d日付関係.西暦YM_Int(kidoku))

            list(i) = boj
            kidoku = DateSerial(d日付関係.西暦Y_Int(kidoku), d日付関係.西暦M_Int(kidoku) - 1, 1)
            ' The check comes after adding the entry, so the month equal to minDay is included and
            ' the one before it ends the loop.
            If minDay > kidoku Then Exit Do

            i += 1
        Loop Until i > 99

        ' When the loop stops on minDay, i is the last filled index. When it runs out, i is 100
        ' and Min trims to 99, so at most 100 months are listed.
        ReDim Preserve list(Math.Min(i, 99))

        Return list

    End Function


    Public Sub make請求JOBリスト(Optional ByVal findStr As String = "",
                    Optional ByVal key1 As String = "",
                    Optional ByVal key2 As String = "",
                    Optional ByVal key3 As String = "",
                    Optional ByVal key4 As String = "",
                    Optional ByVal orderStr As String = "")


        ' This filter has no {0}–{3} placeholders, so String.Format below returns it unchanged and
        ' every job row with a non-null 更新キー is loaded; the stored keys still only update the
        ' fields.
        mFindStr = "[更新キー] Is Not Null"

        '' 引数で渡されたキー情報の保持
        If key1 <> "" Then mKey1 = key1
        If key2 <> "" Then mKey2 = key2
        If key3 <> "" Then mKey3 = key3
        If key4 <> "" Then mKey4 = key4
        If orderStr <> "" Then mOrderStr = orderStr

        '' 一時変数の初期化
        Dim userID As String = ""
        Dim workDate As String = ""
        Dim workCategory As String = ""
        workCategory = ""
        userID = ""

        '' SQL文用の条件式に保持してある一時キー情報を組込み
        '' キーにあてはまるデータレコードのリストを作成
        Me.m請求JOBリスト = cデータ_基本.MakeList(Of cデータ_請求手順定義)(mData.SQL_TblName, String.Format(mFindStr, mKey1, mKey2, mKey3, mKey4), mOrderStr, "")

    End Sub

    ''' <summary>
    ''' With isリスト新規作成 False, rows are overwritten by index, so the list must already hold at least
    ''' as many rows as m請求JOBリスト.
    ''' </summary>
    Private Sub disp請求JOBリスト(ByVal isリスト新規作成 As Boolean, ByVal i請求対象年月_YYYYMM As Integer)
        Dim boj As cComboData
        Dim currentIndex As String = ""
        Dim setIndex As Integer = -1
        Dim cd As cComboData
        Dim i As Integer

        Dim w対象年月_YYYYMM As String
        Dim w一括または特定 As String
        Dim w状態 As Integer
        Dim w状態_修正要 As String

        Dim w対象者数合計 As Integer
        Dim w計画_対象者数 As Integer
        Dim w提供_対象者数 As Integer

        Dim w対象年月_Date As Date

        With クライアントForm.lst請求JOB
            If isリスト新規作成 Then
                .ListClear()
            End If

            For i = 0 To m請求JOBリスト.Length - 1
                w対象者数合計 = 82
                w計画_対象者数 = 110

                w対象年月_YYYYMM = ""
                w一括または特定 = ""
                w状態_修正要 = ""

                With m請求JOBリスト(i)
                    ' 対象年月 is YYYYMM. With month 12, dividing by 100 leaves a fraction of .12,
                    ' which CType to Integer rounds down to the year, and Mod 100 gives 12.
                    w対象年月_Date = DateSerial(CType(.対象年月 / 100, Integer), .対象年月 Mod 100, 1)
                    w対象年月_YYYYMM &= FCLib.fc.d日付関係.和暦YM(w対象年月_Date)

                    w一括または特定 = .一括または特定
                    ' The stored value "特定" is shown as "個別" to match the radio caption.
                    If w一括または特定 = "特定" Then
                        w一括または特定 = "個別"
                    End If

                    w対象者数合計 = FCLib.mAdo.Null2Int(.管理_対象者数)

                    w計画_対象者数 = FCLib.mAdo.Null2Int(.計画_対象者数)

                    w提供_対象者数 = FCLib.mAdo.Null2Int(.提供_対象者数)

                    currentIndex = .更新キー
                    If .対象年月 = i請求対象年月_YYYYMM Then
                        ' The last job whose month equals the requested month becomes the selected
                        ' row. If none matches, setIndex stays -1 and nothing is selected.
                        setIndex = i
                    End If

                End With

                cd = make請求JOB_行データ(w対象年月_YYYYMM, w一括または特定, w対象者数合計, w計画_対象者数, w提供_対象者数, currentIndex)

                If isリスト新規作成 Then
                    .ListAdd(cd)
                Else
                    .List(i) = cd
                End If

            Next i

            .Refresh()
            .ListIndex = setIndex

            クライアントForm.btn請求計算.Enabled = (.List.Count > 0)
            クライアントForm.btn削除.Enabled = (.List.Count > 0)

        End With
    End Sub

    Public Sub InvokeLoadData(Optional ByVal findStr As String = "",
                    Optional ByVal key1 As String = "",
                    Optional ByVal key2 As String = "",
                    Optional ByVal key3 As String = "",
                    Optional ByVal key4 As String = "",
                    Optional ByVal orderStr As String = "")

        '' 引数で渡されたキー情報の保持
        If findStr <> "" Then mFindStr = findStr
        If key1 <> "" Then mKey1 = key1
        If key2 <> "" Then mKey2 = key2
        If key3 <> "" Then mKey3 = key3
        If key4 <> "" Then mKey4 = key4
        If orderStr <> "" Then mOrderStr = orderStr

        ' The format arguments are the parameters just passed in, not the stored mKey values.
        Me.mData.LoadData("", String.Format(mFindStr, key1, key2, key3, key4), "")
    End Sub

    Public Overrides Sub InvokeData2Screen()
        Dim cd As cComboData

        With クライアントForm
            '' 対象年月のコンボを選択
            For Each cd In .cmb請求対象年月.Items
                If ToInt(cd.内部キー) = Me.mData.対象年月 Then
                    ' The combo handler is suppressed only while the month is set from code, so
                    ' loading data does not run the user's month-change logic.
                    mIsIgnoreComboEvent = True
                    .cmb請求対象年月.SelectedItem = cd
                    mIsIgnoreComboEvent = False
                    Exit For
                End If
            Next
        End With

        MyBase.InvokeData2Screen()
    End Sub

#End Region

#Region "次処理への引き継ぎ処理"


    Public Overrides Sub bc保存成功()
        With Me.mData

            ' The page is not redrawn when a screen switch is about to happen.
            If Not mIs画面切替え直前 Then
                dispページ(Me.mページ番号)
                IsUpdate = False
            End If

        End With    '' mData
    End Sub


#End Region


#Region " 画面 から mData へ転送"

    ''' <summary>
    ''' The base transfer runs first. If it fails, the month and 作成番号 are not touched.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        If Not MyBase.InvokeScreen2Data() Then Return False

        Me.mData.対象年月 = ToInt(CType(クライアントForm.cmb請求対象年月.SelectedItem, cComboData).内部キー)

        '----- 作成番号(Ver.4.305追加) ------------------------------
        ' 同じ対象の年月があるか調べる
        Dim isExist As Boolean = False
        Dim max作成番号 As Integer = 0
        For Each c As cデータ_請求手順定義 In Me.m請求JOBリスト
            If max作成番号 < c.作成番号 Then
                max作成番号 = c.作成番号
            End If

            ' 作成番号 is assigned only for a month with no existing job. With existing numbers 1, 2
            ' and 4 and no job for this month, the new job gets 5. Otherwise the current value is
            ' kept.
            If c.対象年月 = Me.mData.対象年月 Then
                ' 同じ年月があった
                isExist = True
            End If
        Next
        If isExist = False Then
            max作成番号 += 1
            Me.mData.作成番号 = max作成番号
        End If
        '-------------------------------------------------------------

        Return True

    End Function

#End Region

    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        Dim ret As Boolean

        ret = MyBase.InvokeSaveData(isNew)

        If ret Then
            With クライアントForm
                ' 請求データ一覧のindex設定
                If .lst請求JOB.ListIndex < 0 Then
                    Dim widx As Integer
                    Dim wStr As String
                    Dim wCd As cComboData

                    wStr = CType(.cmb請求対象年月.SelectedItem, cComboData).表示テキスト情報(0).表示テキスト
                    For widx = 0 To .lst請求JOB.List.Count - 1
                        wCd = .lst請求JOB.List(widx)
                        If wStr = wCd.表示テキスト情報(0).表示テキスト Then
                            .lst請求JOB.ListIndex = widx
                            Exit For
                        End If
                    Next
                End If
            End With

        End If

        ' The program-start routine runs after every save, successful or not, with the update
        ' status suppressed only during that call.
        mIsNoUpdateStatus = True
        クライアントForm_Myプログラム開始()

        mIsNoUpdateStatus = False
        Return ret
    End Function
#Region "削除処理"
    Public Overrides Function InvokeDeleteData() As Boolean
        '' 下位（子供）からチェックしていく
        Dim ret As Boolean = MyBase.InvokeDeleteData()
        Dim w請求対象年月 As Integer
        Dim rireki As cデータ_請求手順_利用者別

        If ret Then
            ' After a successful delete the 更新キー is cleared, the list is reloaded with no
            ' selection, and the row for the combo month is reselected, with 0 as the month when
            ' nothing is selected in the combo.
            InvokeClearData()

            mIsNoUpdateStatus = True
            クライアントForm.lst請求JOB.ListIndex = -1
            make請求JOBリスト()
            w請求対象年月 = 0
            If クライアントForm.cmb請求対象年月.SelectedItem IsNot Nothing Then
                w請求対象年月 = ToInt(CType(クライアントForm.cmb請求対象年月.SelectedItem, cComboData).内部キー)
            End If

            disp請求JOBリスト(True, w請求対象年月)

            '' 利用者選択をクリアする
            If クライアントForm.radio個別.Checked Then
                ' Only in 個別 mode are user selections reset; in 一括 mode the selection made for all
                ' users remains.
                For Each rireki In m全体_利用者リスト
                    rireki.Is選択済み = False
                Next
            End If
            mData.対象年月 = w請求対象年月


            ' The user list is rebuilt with index -1 and the counts shown again, with the month in
            ' mData set to the combo month.
            make利用者リスト(-1)

            disp給付_計画_提供_件数()

            mIsNoUpdateStatus = False
        End If

        Return ret
    End Function

    Public Overrides Function InvokeClearData() As Boolean
        ' Only the key is cleared; the month and the job user list stay in mData.
        mData.更新キー = ""

        Return True
    End Function
#End Region   'mData に 対する直接処理


    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()

    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        ' The flag is raised and lowered in the same call, so it is never seen as True after this
        ' method returns.
        mIs画面切替え直前 = True
        mIs画面切替え直前 = False
    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Riyosya As String)


    End Sub

    Private Sub MySelectYomi1_MySelectYomi(ByVal Index As Integer)
        ' The 読み index chosen in the selector directly drives the rebuild of the user list.
        make利用者リスト(Index)
    End Sub

    Private Sub MySelectYomi1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        クライアントForm.MySelectYomi1.SelectYomi(0)
    End Sub

End Class
