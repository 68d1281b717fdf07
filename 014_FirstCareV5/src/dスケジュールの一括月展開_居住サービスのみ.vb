' Builds the 居住 service usage rows (cデータ_居住利用) for one target month for many users at once, from a
' checklist dialog. On load it picks candidate users by mode and marks each one checked,
' selectable or blocked with a reason, then shows them in My一覧SelectList1. Every checkbox change
' rebuilds the selected key list and m更新対象_利用者データ_リスト. On OK, f_saveData runs f_updateProc under a
' locked database update; for each selected user this deletes the month's replaceable rows and
' then writes new ones through f_Save居住サービス (居住 mode) or f_Save居住サービス_小規模多機能と複合型サービス (サービス提供
' mode). Months before 201910 use the cデータ_登録_有料サービス masters and later months the _201910 masters.
Imports FCLib

Public Class dスケジュールの一括月展開_居住サービスのみ
    ''' <summary>
    ''' Target month as a YYYYMM integer. It must be set before the form loads, because Load reads
    ''' it to choose the master cache and the candidates.
    ''' </summary>
    Public 対象年月YYYYMM_Int As Integer
    ''' <summary>
    ''' Reading filter. When it is greater than 1, only users whose fc.get__よみインデックス of the kana
    ''' name equals よみ - 1 become candidates; 0 or 1 keeps everyone.
    ''' </summary>
    Public よみ As Integer

    ''' <summary>
    ''' Keys of the checked rows. My一覧SelectList1_MyCheckBoxClick rebuilds it on every change, and
    ''' OK_Button_Click uses it for its counts and messages.
    ''' </summary>
    Public 選択済み_FK_利用者_リスト As New List(Of String)

    '初期表示チェック済み利用者リスト
    Private m初期表示チェック済み利用者リスト As New Dictionary(Of String, c月展開用_利用者)
    ''' <summary>
    ''' 利用者リスト
    ''' - Key : FK_利用者
    ''' - Val : c月展開用_利用者
    ''' </summary>
    ''' <remarks></remarks>
    Private m全利用者_月展開データ_リスト As New Dictionary(Of String, c月展開用_利用者)
    ''' <summary>
    ''' Rows actually shown, copied from the initial list built by s_addInf月展開データ_リスト.
    ''' m全利用者_月展開データ_リスト keeps every candidate and is used for counting and for the update list.
    ''' </summary>
    Private m画面表示用_利用者リスト As New Dictionary(Of String, c月展開用_利用者)

    ''' <summary>
    ''' Progress dialog that exists only while f_saveData runs. f_updateProc writes to it, so
    ''' f_updateProc must not run outside f_saveData.
    ''' </summary>
    Private dlg進行状況 As d請求計算_進行状況

    ''' <summary>
    ''' Per-user state for one expansion: the cached user, the flags that decide whether the row may
    ''' be checked and whether it starts checked, and the reason text shown in the list.
    ''' </summary>
    Public Class c月展開用_利用者
        Public cr As cCashRiyosya

        ''' <summary>
        ''' True blocks the row: the checkbox handler refuses to check it, and the row and its
        ''' comment are drawn in dark red.
        ''' </summary>
        Public Is月展開_不可 As Boolean
        Public 月展開_対象年月YYYYMM_Int As Integer
        ''' <summary>
        ''' Initial checkbox state. A row starts checked only when this is True and Is月展開_不可 is
        ''' False.
        ''' </summary>
        Public Isデフォルト_月展開可能 As Boolean
        Public Is自立の居住者 As Boolean

        ''' <summary>
        ''' Set when rows for this user and month already exist in the 居住利用 table. The row then
        ''' shows as re-creation or as already created.
        ''' </summary>
        Public Is当月分が既に存在する As Boolean
        Public Is確定ロック中のため実績作成不可 As Boolean

        ' 以下は月展開処理中に使用
        Public 当月_月初日付 As Integer
        Public 当月_月末日付 As Integer


        ''' <summary>
        ''' Reason shown in the last column and in the refusal message. ログ receives the reason
        ''' f_updateProc skipped the user.
        ''' </summary>
        Public コメント As String
        Public ログ As String

        ''' <summary>
        ''' Text form for inspection: name and key, then × when blocked, ● when checked by default
        ''' and ○ otherwise, then &lt;有&gt; or &lt;無&gt; from IsYuko.
        ''' </summary>
        Public Function ToString() As String
            Dim str As String = ""
            str &= Me.cr.simei & "(" & Me.cr.PK_Key & ") "
            str &= IIf(Me.Is月展開_不可, "×", IIf(Me.Isデフォルト_月展開可能, "●", "○"))
            If Me.cr Is Nothing Then
                str &= "?"
            Else
                str &= " " & IIf(Me.cr.IsYuko, "<有>", "<無>")
            End If

            Return str
        End Function

        ''' <summary>
        ''' Clears the block flag. It is used when a confirmed room reservation makes the user
        ''' selectable again.
        ''' </summary>
        Public Sub s_reset月展開_不可()
            Me.Is月展開_不可 = False
        End Sub

    End Class

    ''' <summary>
    ''' The order matters. The master cache for the month's side of 201910 is built first, because
    ''' the later lookups by charge code read it. Then come the candidate list, the flags and
    ''' finally the list rows.
    ''' </summary>
    Private Sub d実績の一括月展開_居宅版専用_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim is取りこぼし防止 As Boolean = False
        ' Target months before 201910 use the older service master, and 201910 and later use the
        ' _201910 master. The same split is used throughout the form.
        If 対象年月YYYYMM_Int < 201910 Then
            is取りこぼし防止 = True
        End If

        If is取りこぼし防止 Then
            cデータ_登録_有料サービス.CreateCash(False)
        Else
            cデータ_登録_有料サービス_201910.CreateCash(False)
        End If

        With Me
            .Text = "一括展開"

            ' Column 1 becomes the checkbox column, and it is created before any rows are added.
            .My一覧SelectList1._CheckBox_X = 1
            .My一覧SelectList1._CreateCheckBox()

            .lbl件数.Text = ""
            .lbl対象年月.Text = fc.d日付関係.和暦YM(fc.d日付関係.月初(対象年月YYYYMM_Int), False) & "の" & xConst.Get居住サービス_名称() & "を作成します。"

            .chk実績にも反映する.Visible = False

        End With

        ' Only one of the two modes builds candidates. If neither mode is set, the candidate list
        ' and the dialog stay empty.
        If fc.Is居住モード Then
            '居住モード
            s_create利用者リスト(対象年月YYYYMM_Int, m全利用者_月展開データ_リスト)
        ElseIf fc.Isサービス提供モード Then
            '居宅モード
            s_create利用者リスト_高齢者住宅版以外の全エディション(対象年月YYYYMM_Int, m全利用者_月展開データ_リスト)
        End If

        ' The field is passed ByRef, so the method replaces m初期表示チェック済み利用者リスト with the new sorted
        ' dictionary it fills.
        Call s_addInf月展開データ_リスト(対象年月YYYYMM_Int, m全利用者_月展開データ_リスト, m初期表示チェック済み利用者リスト)
        For Each c As KeyValuePair(Of String, c月展開用_利用者) In m初期表示チェック済み利用者リスト
            m画面表示用_利用者リスト.Add(c.Key, c.Value)
        Next

        ' Fills the list and, through the checkbox handler, builds the initial selection and the
        ' update list.
        s_make一覧表示リスト()
    End Sub

    ''' <summary>
    ''' Confirms with the new and re-created counts, then saves. The save works from
    ''' m更新対象_利用者データ_リスト, which the checkbox handler keeps in step with 選択済み_FK_利用者_リスト.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If 0 = 選択済み_FK_利用者_リスト.Count Then
            MsgBox("利用者が選択されていません。")
            Return
        End If

        ' A selected user counts as re-creation when Is当月分が既に存在する is set, and as new otherwise;
        ' keys that are not candidates count as neither. Example: 3 selected users, one of them
        ' with existing rows, gives new 2 and re-create 1.
        Dim 新規作成数 = 0
        Dim 再作成数 = 0
        For Each sFK_利用者 As String In 選択済み_FK_利用者_リスト
            Dim c As c月展開用_利用者 = Nothing
            If Me.m全利用者_月展開データ_リスト.TryGetValue(sFK_利用者, c) Then
                If c.Is当月分が既に存在する Then
                    再作成数 += 1
                Else
                    新規作成数 += 1
                End If
            End If
        Next

        Dim msg As String = String.Format("{0}名分の" & xConst.Get居住サービス_名称() & "を作成します。", 選択済み_FK_利用者_リスト.Count)

        msg &= vbCr
        msg &= vbCr & String.Format("新規作成：{0}名", 新規作成数)
        msg &= vbCr & String.Format("再作成　：{0}名", 再作成数)

        msg &= vbCr
        msg &= vbCr & "よろしいですか？"
        If MsgBoxResult.No = MsgBox(msg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question) Then
            Return
        End If

        ' Only keys present in the candidate list are passed on.
        Dim lst As New List(Of String)
        For Each sFK_利用者 As String In 選択済み_FK_利用者_リスト
            Dim c As c月展開用_利用者 = Nothing
            If Me.m全利用者_月展開データ_リスト.TryGetValue(sFK_利用者, c) Then
                lst.Add(sFK_利用者)
            End If
        Next

        ' False means the locked update failed, and the dialog stays open so the user can try
        ' again.
        Dim b As Boolean = f_saveData(lst)
        If Not b Then
            MsgBox("更新に失敗しました。")
            Return
        End If

        ' The count in the message is the number of selected keys, including any users
        ' f_updateProc skipped.
        MsgBox(String.Format("{0} 名分、{1}の" & xConst.Get居住サービス_名称() & "を作成しました。", 選択済み_FK_利用者_リスト.Count, fc.d日付関係.和暦YM(fc.d日付関係.月初(対象年月YYYYMM_Int), False)))

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the 居住 mode candidates. It rebuilds the output dictionary from the valid cached users
    ''' and keeps only users with Is高齢者住宅版_入居の利用者 who have room information for the month, then
    ''' applies the よみ filter.
    ''' </summary>
    Private Sub s_create利用者リスト(ByVal i対象年月YYYYMM_Int As Integer, ByVal o全利用者_月展開データ_リスト As Dictionary(Of String, c月展開用_利用者))
        Dim 部屋予約情報 As cデータ_予約情報.c部屋予約情報 = Nothing
        ' Room information is loaded only for an authenticated 高齢者住宅版. Without it, 部屋予約情報 stays
        ' Nothing, every user is skipped at the check below, and the list stays empty.
        If fc.Is高齢者住宅版_認証済み Then
            部屋予約情報 = New cデータ_予約情報.c部屋予約情報(i対象年月YYYYMM_Int, Nothing)
        End If
        ' Cleared first so that a reload rebuilds it from scratch.
        o全利用者_月展開データ_リスト.Clear()
        For Each c As cCashRiyosya In mCashManager.mRiyosya
            If c Is Nothing Then Continue For
            If Not c.IsYuko Then Continue For

            Dim d月展開用_利用者 As c月展開用_利用者 = Nothing
            ' A user key already in the dictionary is not added twice, so the first cached entry
            ' wins.
            If o全利用者_月展開データ_リスト.TryGetValue(c.PK_Key, d月展開用_利用者) Then
                'すでに登録されている
                Continue For
            End If

            If c.Is高齢者住宅版_入居の利用者 Then
                '表示する
                If 部屋予約情報 Is Nothing OrElse 部屋予約情報.f_Find部屋情報(c.PK_Key) Is Nothing Then
                    Continue For
                End If
            Else
                Continue For
            End If

            Dim p As New c月展開用_利用者
            With p
                .cr = c
                ' Every user kept here is already a 入居 user, so each one gets Is自立の居住者 = True when
                ' the edition is authenticated.
                If fc.Is高齢者住宅版_認証済み Then
                    If .cr.Is高齢者住宅版_入居の利用者 Then
                        .Is自立の居住者 = True
                    End If
                End If

                ' Example: よみ = 3 keeps only users whose kana index is 2. The Continue For inside
                ' the With skips the Add, so the new object is dropped.
                If 1 < よみ Then
                    If fc.get__よみインデックス(.cr.simeiKana) <> (よみ - 1) Then
                        '"A"に該当しない
                        Continue For
                    End If
                End If

                .月展開_対象年月YYYYMM_Int = i対象年月YYYYMM_Int
                o全利用者_月展開データ_リスト.Add(.cr.PK_Key, p)
            End With
        Next
    End Sub

    ''' <summary>
    ''' Builds the candidate list outside the 高齢者住宅版. It works like the 居住 mode list but has no room
    ''' check and excludes only users marked Is自立.
    ''' </summary>
    Private Sub s_create利用者リスト_高齢者住宅版以外の全エディション(ByVal i対象年月YYYYMM_Int As Integer, ByVal o全利用者_月展開データ_リスト As Dictionary(Of String, c月展開用_利用者))
        o全利用者_月展開データ_リスト.Clear()
        For Each c As cCashRiyosya In mCashManager.mRiyosya
            If c Is Nothing Then Continue For
            If Not c.IsYuko Then Continue For

            Dim d月展開用_利用者 As c月展開用_利用者 = Nothing
            If o全利用者_月展開データ_リスト.TryGetValue(c.PK_Key, d月展開用_利用者) Then
                'すでに登録されている
                Continue For
            End If

            ' 自立 users are neither shown nor created in this mode.
            If c.Is自立 Then
                '表示し/作成しない
                Continue For
            End If

            Dim p As New c月展開用_利用者
            With p
                .cr = c
                If 1 < よみ Then
                    If fc.get__よみインデックス(.cr.simeiKana) <> (よみ - 1) Then
                        '"A"に該当しない
                        Continue For
                    End If
                End If
                .月展開_対象年月YYYYMM_Int = i対象年月YYYYMM_Int
                o全利用者_月展開データ_リスト.Add(.cr.PK_Key, p)
            End With
        Next
    End Sub

    ''' <summary>
    ''' Decides for each candidate whether it is shown, checked by default or blocked, and with what
    ''' comment. dicRet collects the users to display, and the output dictionary receives them
    ''' sorted. The rules differ by mode, and a final pass marks users whose month already has 居住利用
    ''' rows.
    ''' </summary>
    Private Sub s_addInf月展開データ_リスト(ByVal i対象年月YYYYMM_Int As Integer, ByVal i全利用者_月展開データ_リスト As Dictionary(Of String, c月展開用_利用者), ByRef o初期表示_月展開データ_リスト As Dictionary(Of String, c月展開用_利用者))

        ' The ByRef output is replaced rather than cleared, so the caller's field points to the
        ' new dictionary afterwards.
        o初期表示_月展開データ_リスト = New Dictionary(Of String, c月展開用_利用者)

        '********************************************************
        '対象月内に現在有効な契約がある利用者⇒　チェックボックスオン（作成対象）
        '対象月は存在する
        '********************************************************
        Dim dicRet As New Dictionary(Of String, c月展開用_利用者)

        Dim i検索対象_月初日付 As Integer = fc.d日付関係.西暦YM_Int(fc.d日付関係.翌日または前日(fc.d日付関係.月初(i対象年月YYYYMM_Int), -1))
        Dim i検索対象_月末日付 As Date = fc.d日付関係.西暦YMD_Date(fc.d日付関係.月末(i検索対象_月初日付))

        ' In 居住 mode, when the target is exactly 201910, Patch_R01年10月_部屋予約_新マスタ切替 runs before the
        ' reservations are read.
        If fc.Is居住モード AndAlso i対象年月YYYYMM_Int = 201910 Then
            Patch_R01年10月_部屋予約_新マスタ切替()
        End If

        Dim a As cAdo = fc.AdoObj_Seq

        '新消費税対応
        Dim is取りこぼし防止 As Boolean = False

        If i対象年月YYYYMM_Int < 201910 Then
            is取りこぼし防止 = True
        End If


        ' In 居住 mode only users with a room reservation overlapping the month appear. They start
        ' checked when that reservation is confirmed.
        If fc.Is居住モード Then
            '居住モード


            ' T_入居期間管理の対象者を検索して
            Dim i検索開始日 = fc.d日付関係.西暦YM_Int2Date月初(i対象年月YYYYMM_Int)
            Dim i検索終了日 = fc.d日付関係.月末_最終時間(i検索開始日)

            ' T_入居期間管理の契約中の物を探す
            Dim sWhere As String = String.Format("('{0}' Between [{1}] And [{2}] Or '{3}' Between [{1}] And [{2}] Or [{1}] Between '{0}' And '{3}')", _
            fc.d日付関係.西暦YMD(i検索開始日), _
            "開始日", _
            "終了日", _
            fc.d日付関係.西暦YMD(i検索終了日))
            ' The where clause keeps reservations whose period overlaps the month: the month start
            ' lies inside the reservation, the month end lies inside it, or the reservation starts
            ' inside the month. Example: 開始日 in the middle of the previous month and 終了日 in the
            ' middle of this month matches by the first test.
            For Each r As cAdo In New SelectAll("T_入居管理_入居期間管理_部屋予約情報", sWhere, "", a)

                Dim objPrev As New cデータ_予約情報
                objPrev.LoadData_Ado(r)

                Dim sFK_利用者 As String = objPrev.FK_利用者

                'T_入居期間管理にいる利用者の契約中[部屋予約情報]を探す()

                Dim c As c月展開用_利用者 = Nothing
                ' Reservations of users outside the candidate list, such as invalid users or users
                ' removed by よみ, are ignored.
                If Not i全利用者_月展開データ_リスト.TryGetValue(sFK_利用者, c) Then
                    '見つからない
                    Continue For
                End If

                Dim binkyoAri_リスト As List(Of String) = objPrev.f_Make居住サービスあり_リスト(is取りこぼし防止)

                With c
                    'T_入居期間管理に利用者が存在する場合、部屋予約作成リストにデータが存在するものについては自立扱いにする
                    .Is自立の居住者 = True

                    Dim dicFind As c月展開用_利用者 = Nothing
                    ' Only the first reservation seen for a user sets the default flags. Later
                    ' reservations of the same user reach only the price check below.
                    If Not dicRet.TryGetValue(.cr.PK_Key, dicFind) Then
                        dicRet.Add(.cr.PK_Key, c)
                        ' A user who is already blocked and locked stays unchecked. Otherwise the
                        ' confirmation flag of the reservation decides.
                        If .Is月展開_不可 AndAlso .Is確定ロック中のため実績作成不可 Then
                            .Isデフォルト_月展開可能 = False
                        Else
                            ' A confirmed reservation makes the row checked and selectable. An
                            ' unconfirmed one blocks it with a comment.
                            If objPrev.予約確定フラグ Then
                                .Isデフォルト_月展開可能 = True
                                .s_reset月展開_不可()
                            Else
                                .コメント = "部屋の予約を確定していません"
                                .Isデフォルト_月展開可能 = False
                                .Is月展開_不可 = True
                            End If
                        End If
                    End If

                    '消費税新対応 2019/10/01 
                    ' 家賃金額の設定チェック  家賃の登録が0円で設定されている場合、無条件で作成不可とする
                    If i対象年月YYYYMM_Int >= 201910 Then

                        ' From 201910 on, each charge item in the reservation is checked for a
                        ' zero base price. A zero found on a 月単位 or 日単位 item whose 料金計算単位 is 2
                        ' blocks the user, whichever of the user's reservations it comes from.
                        For Each sBinkyoAri As String In binkyoAri_リスト


                            ' Each entry is a separator-joined record: charge code, count, price
                            ' and, optionally, the base price.
                            Dim sary As String() = Split(sBinkyoAri, cデータ_予約情報._項目セパレート文字)

                            ' Forces exactly four fields. Missing trailing fields become Nothing
                            ' and extra ones are dropped, so indexes 0 to 3 are always in range.
                            ReDim Preserve sary(3)


                            Dim s課金コード As String = sary(0)


                            Dim i個数 As Integer = fc.ToInt(sary(1), False)
                            Dim _部屋の家賃_本体 As Integer = fc.ToInt(sary(2), True)


                            ' Entries with an empty code or a zero count are not charges and are
                            ' skipped.
                            If "" = s課金コード Then Continue For
                            If 0 = i個数 Then Continue For

                            Dim s As cデータ_登録_有料サービス_201910 = cデータ_登録_有料サービス_201910.Find(s課金コード)
                            If s._p課金単位 = cデータ_登録_有料サービス.en課金単位.月単位 OrElse s._p課金単位 = cデータ_登録_有料サービス.en課金単位.日単位 Then
                                If fc.ToInt(s.料金計算単位, False) = 2 Then
                                    Dim 本体単価 As Integer = 0
                                    ' After the ReDim the upper bound is 3, so only the empty test
                                    ' on the fourth field decides.
                                    If UBound(sary) > 2 AndAlso Not String.IsNullOrEmpty(sary(3)) Then
                                        本体単価 = fc.ToInt(sary(3), True)
                                    End If
                                    ' When the reservation has no base price, the master's default
                                    ' base amount is used if the master has an initial value. A
                                    ' price that is still zero blocks the user.
                                    If 本体単価 = 0 Then
                                        If s.初期値あり Then
                                            本体単価 = s.デフォルト金額_本体
                                        End If
                                    End If

                                    If 本体単価 = 0 Then
                                        c.コメント = "部屋予約の本体金額が0円で指定されています"
                                        c.Isデフォルト_月展開可能 = False
                                        c.Is月展開_不可 = True
                                    End If
                                End If

                            End If

                        Next

                    End If
                End With

            Next

        ElseIf fc.Isサービス提供モード Then
            '居宅モード

            Dim 読み込み済みFK_利用者 As New cSqlString

            ' In 居宅 mode this collects the keys of users who have rows for the month in
            ' T_実績管理_月単位情報 or in the medical monthly table. Only these users start checked.
            For Each a2 As cAdo In New SelectAll("T_実績管理_月単位情報", String.Format("[実績_対象年月] = '{0}'", i対象年月YYYYMM_Int), "", a)
                読み込み済みFK_利用者.Add(a2.GetString("FK_利用者"), True, "'", ",", "")
            Next
            For Each a2 As cAdo In New SelectAll(c医療_請求_月単位情報._TBL名(en.プランまたは実績.実績), String.Format("[対象年月] = '{0}'", i対象年月YYYYMM_Int), "", a)
                読み込み済みFK_利用者.Add(a2.GetString("FK_利用者"), True, "'", ",", "")
            Next

            ' Every candidate appears in this mode. The checks below only decide whether a row is
            ' checked, whether it is selectable, and its comment.
            For Each c As KeyValuePair(Of String, c月展開用_利用者) In i全利用者_月展開データ_リスト
                '変数の割り当て
                With c.Value

                    Dim dicFind As c月展開用_利用者 = Nothing
                    If Not dicRet.TryGetValue(.cr.PK_Key, dicFind) Then
                        dicRet.Add(.cr.PK_Key, c.Value)
                        Dim b継続判定 As Boolean = False
                        Dim i年月日 As Date = fc.d日付関係.西暦YM_Int2Date月末(.月展開_対象年月YYYYMM_Int)
                        ' Coverage is looked up on the last day of the target month in order: care
                        ' insurance card, then medical insurance, then public funding. If none is
                        ' found, b継続判定 is set and the user is blocked.
                        Dim o保険証 As cCashHokensyo = .cr.GetHokensyoInf(i年月日, False, "")
                        If "" = o保険証.HihoNo Then
                            Dim lst保険証_医療国保 As List(Of cデータ_利用者_医療保険_被保) = .cr.GetHokensyoInf_IryoN(i年月日)
                            If lst保険証_医療国保 Is Nothing OrElse 0 = lst保険証_医療国保.Count Then
                                Dim lst公費 As List(Of cデータ_利用者_医療保険_公費) = .cr.GetKohiInf_IryoN(i年月日, Date.MinValue, 190001)
                                If lst公費 Is Nothing OrElse 0 = lst公費.Count Then
                                    b継続判定 = True

                                    ' A card is looked up with a far-future date to explain the
                                    ' gap. If that card ends before the target month, the comment
                                    ' shows its end date, otherwise its start date. With no card
                                    ' at all the comment is the plain message.
                                    Dim o保険証_最古 As cCashHokensyo = .cr.GetHokensyoInf(#12/31/2099#, False, "")
                                    If "" = o保険証_最古.HihoNo Then
                                        .コメント = "被保険者証が存在しません。"
                                    Else
                                        If fc.d日付関係.西暦YM_Int(o保険証_最古.syuryoBi(False)) < .月展開_対象年月YYYYMM_Int Then
                                            .コメント = "対象年月の被保険者証が存在しません。( ～ " & fc.d日付関係.和暦YMD(o保険証_最古.hyojiSyuryoBi, False) & ")"
                                        Else
                                            .コメント = "対象年月の被保険者証が存在しません。(" & fc.d日付関係.和暦YMD(o保険証_最古.hyojiKaisiBi, False) & " ～ )"
                                        End If
                                    End If
                                End If
                            End If
                        End If

                        ' Blocked, locked or uncovered users fall through and are blocked and
                        ' unchecked. Everyone else jumps to e_next.
                        If .Is月展開_不可 Then
                        ElseIf .Is確定ロック中のため実績作成不可 Then
                        ElseIf b継続判定 Then
                        Else
                            GoTo e_next
                        End If
                        .Is月展開_不可 = True
                        .Isデフォルト_月展開可能 = False
                        GoTo e_End
e_next:
                        ' Users with usage rows for the month start checked. Others are blocked
                        ' with "(実績なし)", unless an earlier comment is already set.
                        If 読み込み済みFK_利用者.IsFind(.cr.PK_Key) Then
                            .Isデフォルト_月展開可能 = True
                            .Is月展開_不可 = False
                        Else
                            If "" = .コメント Then
                                .コメント = "(実績なし)"
                            End If

                            .Isデフォルト_月展開可能 = False
                            .Is月展開_不可 = True

                        End If
                    End If
e_End:
                End With


            Next


        End If


        '*******************************************************************
        ' 既に居住サービス レコードが存在する人は作成できないようにする
        '*******************************************************************

        For Each rr As cAdo In New SelectSQL(String.Format("Select Distinct [FK_利用者],[課金コード] From [{0}] " & mAdo.AdoMakeSqlWhere("", False) & " [対象年月] = '{1}' Group By [FK_利用者],[課金コード]", cデータ_居住利用._TBL名, i対象年月YYYYMM_Int), a)
            '変数の割り当て
            Dim Fk_利用者 As String = rr.GetString("FK_利用者")
            ' Existing rows count only if their code passes the mode filter below. A user in
            ' dicRet with any passing code is marked as existing and unchecked but is not blocked,
            ' so the row can still be checked for re-creation.
            Dim s課金コード As String = rr.GetString("課金コード")

            Dim objData_有料サービス As cデータ_登録_有料サービスBase = Nothing


            Dim s家賃コード As String = ""


            ' The master lookup uses the same 201910 split as Load, which built the matching
            ' cache.
            If is取りこぼし防止 Then
                objData_有料サービス = cデータ_登録_有料サービス.Find(s課金コード)
                s家賃コード = cデータ_登録_有料サービス.家賃コード
            Else
                objData_有料サービス = cデータ_登録_有料サービス_201910.Find(s課金コード)
                s家賃コード = cデータ_登録_有料サービス.家賃コード
            End If

            ' 居住 mode counts the rent code when 部屋情報の家賃を使う is set, codes with no service type, and
            ' codes of service type 5. It ignores codes with any other type.
            If fc.Is居住モード Then
                If mCashManager.m初期値情報.各種登録情報_部屋情報の家賃を使う AndAlso s課金コード = s家賃コード Then
                ElseIf "" <> objData_有料サービス.対象_サービス種類 Then
                    If 5 <> fc.ToInt(objData_有料サービス.対象_サービス種類, False) Then
                        Continue For
                    End If
                End If
            ElseIf fc.Isサービス提供モード Then


                ' サービス提供 mode ignores the rent code and service type 5, which is the reverse of
                ' the 居住 mode filter.
                If s課金コード = s家賃コード Then Continue For


                If 5 = fc.ToInt(objData_有料サービス.対象_サービス種類, False) Then
                    Continue For
                End If
            End If

            Dim c As c月展開用_利用者 = Nothing
            If Not i全利用者_月展開データ_リスト.TryGetValue(Fk_利用者, c) Then
                Continue For
            End If

            Dim p As c月展開用_利用者 = Nothing
            If dicRet.TryGetValue(Fk_利用者, p) Then
                c.Isデフォルト_月展開可能 = False
                c.Is当月分が既に存在する = True
            End If

        Next

        '*******************************************************************

        Dim lst_ret As New List(Of c月展開用_利用者)
        Dim cc As c月展開用_利用者
        For Each c As KeyValuePair(Of String, c月展開用_利用者) In dicRet
            cc = c.Value
            lst_ret.Add(cc)
        Next

        ' Sorted by the display order comparer and then copied into the output dictionary in that
        ' order.
        lst_ret.Sort(New cCashComparer(Of c月展開用_利用者)(en.ソート順.表示順))

        For Each c As c月展開用_利用者 In lst_ret
            o初期表示_月展開データ_リスト.Add(c.cr.PK_Key, c)
        Next

    End Sub

    ''' <summary>
    ''' Shows a wait cursor and a progress dialog without a cancel button, then runs f_updateProc
    ''' through LockありのDB更新 and returns its result. The users written are taken from
    ''' m更新対象_利用者データ_リスト.
    ''' </summary>
    Private Function f_saveData(ByVal i請求計算対象_FK_利用者_リスト As List(Of String)) As Boolean
        Dim wc As New cWaitカーソル(Me, True) '-------------- WAITカーソル 開始

        Try
            dlg進行状況 = New d請求計算_進行状況
            dlg進行状況.Cancel_Button.Visible = False
            dlg進行状況.Show()
            Dim a As cAdo = fc.AdoObj_Upd
            ' f_updateProc receives the cAdo that LockありのDB更新 passes in and does all its reads and
            ' writes through it.
            Dim b As Boolean = a.LockありのDB更新(AddressOf f_updateProc)
            dlg進行状況.Close()
            dlg進行状況 = Nothing
            Return b
        Finally
            ' The Finally block restores the cursor even when the update throws.
            wc.Dispose() '------------------------------- WAITカーソル 終了
        End Try

    End Function

    ''' <summary>
    ''' Users to write. The checkbox handler rebuilds it from the checked rows, and f_updateProc
    ''' iterates it.
    ''' </summary>
    Private m更新対象_利用者データ_リスト As Dictionary(Of String, c月展開用_利用者)

    Private m医療訪問看護_人数 As Integer
    ''' <summary>
    ''' For each user to write, this updates the progress bar and skips users with an empty key or a
    ''' month below 200000, recording the reason in ログ. It then deletes the month's replaceable 居住利用
    ''' rows and writes new rows by mode. It returns True even when users were skipped.
    ''' </summary>
    Private Function f_updateProc(ByVal adoObj As cAdo) As Boolean
        With dlg進行状況.pbar進行状況
            .Value = 0
            .Maximum = m更新対象_利用者データ_リスト.Count
            .Refresh()
        End With

        Dim i利用者_人数 As Integer = 0

        For Each pair As KeyValuePair(Of String, c月展開用_利用者) In m更新対象_利用者データ_リスト
            i利用者_人数 += 1

            dlg進行状況.pbar進行状況.Value = i利用者_人数
            dlg進行状況.pbar進行状況.Refresh()

            dlg進行状況.lblMsg.Text = String.Format("利用者 {0} さんの" & xConst.Get居住サービス_名称() & "を作成しています... ({1}/{2})", pair.Value.cr.simei, i利用者_人数, dlg進行状況.pbar進行状況.Maximum)
            dlg進行状況.lblMsg.Refresh()
            fc._DoEvents()

            Dim objData利用者 As c月展開用_利用者 = pair.Value

            ' A skipped user keeps the existing rows, because the delete below is never reached.
            If "" = objData利用者.cr.PK_Key Then
                objData利用者.ログ = "FK_利用者が未設定"
                Continue For
            End If
            If 200000 > objData利用者.月展開_対象年月YYYYMM_Int Then
                objData利用者.ログ = "不正な対象年月 - " & "(" & objData利用者.月展開_対象年月YYYYMM_Int & ")"
                Continue For
            End If

            Dim sqls触る既存_削除系 As String()() = {New String() {cデータ_居住利用._TBL名, "<FK_利用者と対象年月>"}}

            '使用する可能性がある請求情報レコードを削除
            For Each ary触る既存_削除系 As String() In sqls触る既存_削除系
                Dim sDelete As String = ""
                Dim sc更新キー As New cSqlString

                ' Only rows with no ケア記録分類 are candidates for deletion. The service type stored
                ' from the master decides which of them are deleted.
                For Each r As cAdo In New SelectAll(cデータ_居住利用._TBL名, String.Format("[FK_利用者] = '{0}' And [対象年月] = '{1}' And {2}", objData利用者.cr.PK_Key, objData利用者.月展開_対象年月YYYYMM_Int, "ケア記録分類 IS NULL"), "", adoObj)
                    '基本的に、ケア記録分類が定義された請求情報は削除しない
                    'ただし、サービス種類が00の場合、システムが0で積算した値であることが殆どである
                    Dim objData請求_居住 As New cデータ_居住利用
                    objData請求_居住.LoadData_Ado(r)

                    Dim sサービス種類 As String = objData請求_居住._最新_マスター登録時のサービス種類
                    ' Pads a one-digit type so that "5" and "05" compare equal.
                    If 1 = Len(sサービス種類) Then
                        sサービス種類 = "0" & sサービス種類
                    End If

                    ' Rows with no type or type "00" are always deleted. In 居住 mode, type "05"
                    ' rows are deleted too; in サービス提供 mode, every type except "05" is. Example:
                    ' type "3" becomes "03" and is deleted only in サービス提供 mode.
                    If "" = sサービス種類 OrElse "00" = sサービス種類 Then
                        sc更新キー.Add(objData請求_居住.更新キー, "'", ",", "")
                    End If
                    If fc.Is居住モード Then
                        If Format(5, "00") = sサービス種類 Then
                            sc更新キー.Add(objData請求_居住.更新キー, "'", ",", "")
                        End If
                    ElseIf fc.Isサービス提供モード Then
                        If Format(5, "00") = sサービス種類 Then
                        Else
                            sc更新キー.Add(objData請求_居住.更新キー, "'", ",", "")
                        End If
                    End If
                Next

                ' When no key was collected there is nothing to delete, so no delete with an empty
                ' key list is issued.
                If sc更新キー.IsEmpty Then
                    Continue For
                End If

                Const waku As String = "Delete From [{0}] {1} [FK_利用者] = '{2}' And [対象年月] = '{3}' {4}"
                ' Deletes by user and month plus the condition built from the collected 更新キー
                ' values, so rows that did not pass the filter survive.
                sDelete = String.Format(waku, cデータ_居住利用._TBL名, mAdo.AdoMakeSqlWhere("", False), objData利用者.cr.PK_Key, objData利用者.月展開_対象年月YYYYMM_Int, sc更新キー.Text("更新キー", True, False))

                adoObj.ExecCmd(sDelete, False)

            Next

            '居住サービスを実績登録
            If fc.Is居住モード Then
                ' New rows use the form's target month, which is the same value stored in
                ' 月展開_対象年月YYYYMM_Int when the candidate was built.
                f_Save居住サービス(adoObj, objData利用者.cr.PK_Key, 対象年月YYYYMM_Int)
            ElseIf fc.Isサービス提供モード Then
                f_Save居住サービス_小規模多機能と複合型サービス(adoObj, objData利用者.cr.PK_Key, 対象年月YYYYMM_Int)
            End If
        Next

        Return True
    End Function
    ''' <summary>
    ''' Sets or clears the default check of every shown row according to whether the caption
    ''' contains "入れる", and keeps blocked rows unchecked. It then swaps the caption between "入れる"
    ''' and "はずす" and redraws the list.
    ''' </summary>
    Private Sub btn全員のチェックEventHandler(ByVal sender As Object, ByVal e As EventArgs) Handles btn全員のチェック.Click
        For Each s一覧ComboData As c一覧ComboData In Me.My一覧SelectList1.Items
            Dim c As c月展開用_利用者 = Nothing
            If m画面表示用_利用者リスト.TryGetValue(s一覧ComboData.内部キー, c) Then
                If c.Is月展開_不可 Then
                    c.Isデフォルト_月展開可能 = False
                Else
                    c.Isデフォルト_月展開可能 = 0 < InStr(btn全員のチェック.Text, "入れる")
                End If
            End If
        Next

        If 0 < InStr(btn全員のチェック.Text, "入れる") Then
            btn全員のチェック.Text = Replace(btn全員のチェック.Text, "入れる", "はずす")
        Else
            btn全員のチェック.Text = Replace(btn全員のチェック.Text, "はずす", "入れる")
        End If

        Call s_make一覧表示リスト()

    End Sub
    Private Function f_is検索対象の利用者() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Clears the selection and rebuilds every row from m画面表示用_利用者リスト. A row starts checked only
    ''' when it is selectable and checked by default.
    ''' </summary>
    Private Sub s_make一覧表示リスト()
        Me.選択済み_FK_利用者_リスト.Clear()

        With Me.My一覧SelectList1
            .ListClear()
            .Isチェックされたら選択行とみなす = True
            Dim color As Drawing.Color = Drawing.Color.Black
            .BeginUpdate()
            For Each kvp As KeyValuePair(Of String, c月展開用_利用者) In Me.m画面表示用_利用者リスト
                With kvp.Value
                    color = Drawing.Color.Black
                    If .Is月展開_不可 Then
                        color = Drawing.Color.FromArgb(192, 0, 0)
                    End If

                    Dim i行の高さ As Integer = 20

                    Dim isCheck As Boolean = Not .Is月展開_不可 AndAlso .Isデフォルト_月展開可能
                    Dim item As c一覧ComboData = f_make一行データ(isCheck, kvp.Value)
                    Me.My一覧SelectList1.Items.Add(item)

                End With
            Next
            .EndUpdate()

            ' Index -1 with Nothing skips the per-row part of the handler and only recounts, which
            ' fills 選択済み_FK_利用者_リスト and m更新対象_利用者データ_リスト from the new rows.
            Call Me.My一覧SelectList1_MyCheckBoxClick(-1, Nothing)
        End With
    End Sub

    ''' <summary>
    ''' Builds one row: an empty checkbox column, the kana initial with the name, a status column
    ''' and possibly a comment column. The row's internal key is the user key, which the handlers
    ''' use to find the user again.
    ''' </summary>
    Private Function f_make一行データ(ByVal isCheck As Boolean, ByVal i利用者データ As c月展開用_利用者) As c一覧ComboData
        Dim item As New c一覧ComboData(isCheck, "", "", i利用者データ.cr.PK_Key)

        Dim c As Drawing.Color
        Dim s As String
        Dim color As Drawing.Color = Drawing.Color.Black
        If i利用者データ.Is月展開_不可 Then
            color = Drawing.Color.FromArgb(192, 0, 0)
        End If
        Dim i行の高さ As Integer = 20
        c = Drawing.Color.Blue
        s = ""
        item._MyAddItem(s, True, color, i行の高さ)

        ' The initial is the first character of the kana name after conversion to wide characters
        ' and then to hiragana. Example: half-width "ｱｲｳ" becomes "あいう", which gives "あ".
        Dim s氏名 = Mid(StrConv((StrConv(i利用者データ.cr.simeiKana, VbStrConv.Wide)), VbStrConv.Hiragana), 1, 1)
        s氏名 &= " " & i利用者データ.cr.simei
        ' The initial plus the name is cut to a width of 16 half-width characters.
        item._MyAddItem(fc.s文字関係.Mid_半角文字数指定(s氏名, 16, True), False, color, i行の高さ)


        i行の高さ = 140
        s = ""
        ' Status column: blocked rows get empty text. Existing rows show 【 再作成 】 when checked and
        ' （作成済み） when not, and all others show 【新規作成】.
        If i利用者データ.Is月展開_不可 Then
            c = color
        Else
            If i利用者データ.Is当月分が既に存在する Then
                c = Drawing.Color.Blue
                If isCheck Then
                    s = "【 再作成 】"
                Else
                    s = "（作成済み）"
                End If
            Else
                c = Drawing.Color.Blue
                s = "【新規作成】"
            End If
        End If
        item._MyAddItem(s, True, c, i行の高さ)

        ' Comment colour is dark red for blocked rows and blue otherwise. With an empty comment, c
        ' keeps the status colour.
        i行の高さ = 220
        If "" <> i利用者データ.コメント Then
            If i利用者データ.Is月展開_不可 Then
                c = color
            Else
                c = Drawing.Color.Blue
            End If
        End If
        ' Rows end here when they are selectable and either checked or without existing data. The
        ' comment column is added only when a comment exists.
        If Not i利用者データ.Is月展開_不可 Then
            If isCheck OrElse Not i利用者データ.Is当月分が既に存在する Then
                If "" <> i利用者データ.コメント Then
                    s = i利用者データ.コメント
                    item._MyAddItem(s, True, c, i行の高さ)
                End If
                Return item
            End If
        End If

        ' In the remaining cases, blocked rows show their comment, and unchecked rows with
        ' existing data say that the service already exists.
        If i利用者データ.Is月展開_不可 Then
            s = i利用者データ.コメント
        Else
            If i利用者データ.Is当月分が既に存在する Then
                s = xConst.Get居住サービス_名称() & "が存在します"
            End If
        End If
        item._MyAddItem(s, True, c, i行の高さ)

        Return item
    End Function

    ''' <summary>
    ''' Runs on each checkbox click, and once with obj Nothing after the list is rebuilt. A click
    ''' that tries to check a blocked row is undone with a message giving the comment, and the
    ''' clicked row is redrawn for its new state. Then the selection, the update list and the count
    ''' label are rebuilt from all rows.
    ''' </summary>
    Private Sub My一覧SelectList1_MyCheckBoxClick(ByVal Index As Integer, ByRef obj As c一覧ComboData) Handles My一覧SelectList1._MyCheckBoxClick
        If obj IsNot Nothing Then
            Dim c As c月展開用_利用者 = Nothing
            If Not m画面表示用_利用者リスト.TryGetValue(obj.内部キー, c) Then
                Return
            End If

            If Not Me.f_is選択可能データ(c) Then
                If Me.My一覧SelectList1.Items.Item(Index).IsChecked Then
                    'チェックを入れようとしている
                    Dim msg As String = ""
                    MsgBox("下記の理由により、選択できません。" & vbCr & vbCr & "「" & c.コメント & "」")
                    Me.My一覧SelectList1.Items.Item(Index).IsChecked = False

                End If
            End If

            ' The row is redrawn so that the status text follows the check. For example, an
            ' existing user switches between （作成済み） and 【 再作成 】.
            Dim item As c一覧ComboData = Me.f_make一行データ(Me.My一覧SelectList1.Items.Item(Index).IsChecked, c)

            Me.My一覧SelectList1.ListUpd(item, Index)
        End If

        Me.選択済み_FK_利用者_リスト.Clear()

        Dim i未選択件数 As Integer = 0
        Dim i選択不可件数 As Integer = 0
        Dim i選択済み件数 As Integer = 0
        Dim i新規作成数 As Integer = 0
        Dim i再作成数 As Integer = 0

        Dim i対象たんぽぽ利用者数 As Integer = 0

        Me.m更新対象_利用者データ_リスト = New Dictionary(Of String, c月展開用_利用者)
        For Each item As c一覧ComboData In Me.My一覧SelectList1.Items

            Dim c As c月展開用_利用者 = Nothing
            ' The blocked count looks each row up in m全利用者_月展開データ_リスト, which holds every row
            ' shown.
            If Me.m全利用者_月展開データ_リスト.TryGetValue(item.内部キー, c) Then
                If c.Is月展開_不可 Then
                    i選択不可件数 += 1
                End If
            End If

            If item.IsChecked Then
                i選択済み件数 += 1
                Me.選択済み_FK_利用者_リスト.Add(item.内部キー)

                c = Nothing
                ' Only checked rows whose key is a candidate go to the update list, so it matches
                ' what OK_Button_Click counts.
                If Me.m全利用者_月展開データ_リスト.TryGetValue(item.内部キー, c) Then
                    Me.m更新対象_利用者データ_リスト.Add(item.内部キー, c)
                End If

            Else
                i未選択件数 += 1
            End If

        Next

        Me.lbl件数.Text = String.Format("{0}件選択／全{1}件 (選択不可：{2}件)", i選択済み件数, Me.My一覧SelectList1.Items.Count, i選択不可件数)

        ' When nothing is checked and some rows are unchecked, the caption goes back to "入れる" so
        ' the next press checks everyone.
        If 0 = i選択済み件数 Then
            If 0 < i未選択件数 Then
                Me.btn全員のチェック.Text = Replace(Me.btn全員のチェック.Text, "はずす", "入れる")
            End If
        End If

    End Sub

    ''' <summary>
    ''' A row may be checked only when it is not blocked.
    ''' </summary>
    Private Function f_is選択可能データ(ByVal item As c月展開用_利用者) As Boolean
        Return Not item.Is月展開_不可
    End Function


    ''' <summary>
    ''' Writes 居住利用 rows for サービス提供 mode from the service master instead of room reservations. Only
    ''' 月単位 masters marked 前月から複写の対象とする and 日単位 masters marked 日単位の翌月以降への一括複写対象とする are copied. A 月単位
    ''' master makes one row per code with no date, and a 日単位 master makes one row per day of the
    ''' month with count 1. The master class follows the 201910 split.
    ''' </summary>
    Public Shared Function f_Save居住サービス_小規模多機能と複合型サービス(ByVal adoObj As cAdo, ByVal iFK_利用者 As String, ByVal i対象年月YYYYMM_Int As Integer) As Boolean
        Dim objCash利用者 As cCashRiyosya = mCashManager.Get利用者情報(iFK_利用者)

        Dim i年月 As String = iFK_利用者


        Dim dic_居住利用_リスト As New Dictionary(Of String, cデータ_居住利用)

        Dim s取りこぼし防止 As Boolean = False
        ' 新消費税対応

        If i対象年月YYYYMM_Int < 201910 Then
            s取りこぼし防止 = True
        End If

        Dim lst有料サービス_予約情報 As New List(Of cデータ_登録_有料サービスBase)
        If s取りこぼし防止 Then
            For Each c As cデータ_登録_有料サービス In cデータ_登録_有料サービス.SortedList(cデータ_登録_有料サービスBase.enサービス種類による絞込み.無指定と介護保険サービス種類, False)
                lst有料サービス_予約情報.Add(c)
            Next
        Else
            For Each c As cデータ_登録_有料サービス_201910 In cデータ_登録_有料サービス_201910.SortedList(cデータ_登録_有料サービスBase.enサービス種類による絞込み.無指定と介護保険サービス種類, False)
                lst有料サービス_予約情報.Add(c)
            Next
        End If


        For Each objPrev As cデータ_登録_有料サービスBase In lst有料サービス_予約情報
            If objPrev._p課金単位 = cデータ_登録_有料サービス.en課金単位.月単位 AndAlso objPrev.前月から複写の対象とする Then
            ElseIf objPrev._p課金単位 = cデータ_登録_有料サービス.en課金単位.日単位 AndAlso objPrev.日単位の翌月以降への一括複写対象とする Then
            Else
                Continue For
            End If

            ' Day range of the month as 日付D_Int values. Each value becomes a key suffix.
            Dim i対象開始日付 As Integer = fc.d日付関係.日付D_Int(fc.d日付関係.西暦YM_Int2Date月初(i対象年月YYYYMM_Int))
            Dim i対象終了日付 As Integer = fc.d日付関係.日付D_Int(fc.d日付関係.西暦YM_Int2Date月末(i対象年月YYYYMM_Int))

            Dim i日付 As Integer = 0

            For i日付 = i対象開始日付 To i対象終了日付

                ' The key is the charge code plus the day value, so each code gets at most one row
                ' per day.
                Dim s As String = objPrev.課金コード & "_" & i日付

                Dim objData請求_居住 As cデータ_居住利用 = Nothing
                If dic_居住利用_リスト.TryGetValue(s, objData請求_居住) Then
                    'すでに登録されている
                    If objPrev._p課金単位 <> cデータ_登録_有料サービス.en課金単位.月単位 Then
                        objData請求_居住.個数 += 0
                    Else
                        '月単価の場合は個数を合計しない
                    End If

                Else
                    ' Each new row gets a fresh GUID as 更新キー and setting screen ID "1".
                    objData請求_居住 = New cデータ_居住利用
                    dic_居住利用_リスト.Add(s, objData請求_居住)
                    With objData請求_居住
                        .更新キー = Guid.NewGuid.ToString
                        .FK_利用者 = iFK_利用者
                        .氏名 = objCash利用者.simei
                        .対象年月 = i対象年月YYYYMM_Int
                        .課金コード = objPrev.課金コード
                        .課金単位 = objPrev.課金単位
                        .課金名称 = objPrev.課金名称
                        .料金計算単位 = objPrev.料金計算単位
                        .個数 = 1
                        .設定画面ID = "1"
                        ' Legacy path, taken before 201910 or when the master is not the _201910
                        ' type: the price is 金額, replaced by the default amount for 指定 pricing
                        ' with an initial value.
                        If s取りこぼし防止 OrElse TypeOf objPrev Is cデータ_登録_有料サービス_201910 = False Then


                            .単価 = objPrev.金額
                            If objPrev._p料金計算単位 = cデータ_登録_有料サービス.en料金計算単位.指定 AndAlso objPrev.初期値あり Then
                                .単価 = Null2Int(objPrev.デフォルト金額)
                            End If
                            ' 月単位 rows carry Integer.MinValue for date, days and daily price. Exit
                            ' For leaves the day loop after the first day, so there is one row per
                            ' month.
                            If objPrev._p課金単位 = cデータ_登録_有料サービス.en課金単位.月単位 Then
                                .日付 = Integer.MinValue
                                If objPrev.Is日割り単価_未設定 Then
                                    .居住日数 = Integer.MinValue
                                Else
                                    .居住日数 = Integer.MinValue
                                End If
                                .日割り単価 = Integer.MinValue
                                Exit For
                            Else
                                .日付 = i日付
                            End If
                        Else
                            ' _201910 path: the base price and the tax-included price come from
                            ' 金額_本体 and 金額. Both are replaced by the default amounts for 指定
                            ' pricing with an initial value.
                            Dim objPrev201910 As cデータ_登録_有料サービス_201910 = objPrev
                            .本体単価 = Null2Int(objPrev201910.金額_本体)
                            .単価 = Null2Int(objPrev201910.金額)


                            If objPrev201910._p料金計算単位 = cデータ_登録_有料サービス.en料金計算単位.指定 Then
                                If objPrev201910.初期値あり Then
                                    .本体単価 = Null2Int(objPrev201910.デフォルト金額_本体)
                                    .単価 = Null2Int(objPrev201910.デフォルト金額)
                                End If
                            End If


                            If objPrev._p課金単位 = cデータ_登録_有料サービス.en課金単位.月単位 Then

                                .日付 = Integer.MinValue
                                If objPrev201910.Is日割り単価_本体_未設定 Then
                                    .居住日数 = Integer.MinValue
                                Else
                                    .居住日数 = Integer.MinValue
                                End If

                                .日割り単価 = Integer.MinValue
                                .日割り本体単価 = Integer.MinValue

                                Exit For
                            Else
                                .日付 = i日付
                            End If

                        End If

                    End With
                End If

            Next

        Next


        If 0 < dic_居住利用_リスト.Count Then
            ' All rows are saved through the SelectAppend cursor of the 居住利用 table. Nothing is
            ' written when the dictionary is empty.
            For Each a2 As cAdo In New SelectAppend(cデータ_居住利用._TBL名, adoObj)
                For Each pair As KeyValuePair(Of String, cデータ_居住利用) In dic_居住利用_リスト
                    Dim objData請求_居住 As cデータ_居住利用 = pair.Value
                    objData請求_居住.SaveData_Ado(a2, True)
                Next
            Next
        End If

        Return True
    End Function

    ''' <summary>
    ''' Writes 居住利用 rows for 居住 mode from the user's confirmed room reservations that overlap the
    ''' month. It creates one rent row priced from the room, then rows for every charge item listed
    ''' in each reservation. From 201910 on, the collected rows pass through c軽減税率対象_実績展開Manager
    ''' before saving.
    ''' </summary>
    Public Shared Function f_Save居住サービス(ByVal adoObj As cAdo, ByVal iFK_利用者 As String, ByVal i対象年月YYYYMM_Int As Integer) As Boolean
        Dim objCash利用者 As cCashRiyosya = mCashManager.Get利用者情報(iFK_利用者)

        Dim i年月 As String = iFK_利用者


        Dim dic_居住利用_リスト As New Dictionary(Of String, cデータ_居住利用)


        Dim b取りこぼし防止 As Boolean = False


        '新消費税対応 2019/09/20

        If i対象年月YYYYMM_Int < 201910 Then
            b取りこぼし防止 = True
        End If

        ' Month bounds used for the overlap test and for clipping reservation periods.
        Dim dt初日 = fc.d日付関係.西暦YM_Int2Date月初(i対象年月YYYYMM_Int)
        Dim dt月末 = fc.d日付関係.月末_最終時間(dt初日)
        Dim objData請求_居住 As cデータ_居住利用 = Nothing

        For Each r As cAdo In New SelectAll("T_入居管理_入居期間管理_部屋予約情報", String.Format("[FK_利用者] = '{0}'", iFK_利用者), "", adoObj)

            Dim i予約 As New cデータ_予約情報
            i予約.LoadData_Ado(r)
            ' Unconfirmed reservations are skipped, matching the block that s_addInf月展開データ_リスト
            ' sets for them.
            If Not i予約.予約確定フラグ Then
                Continue For
            End If
            '部屋予約が有効な日は処理を行う

            If fc.d日付関係.Isお互いの期間が重なっている(i予約.開始日, i予約.終了日, dt初日, dt月末, True) Then
                Dim objPrev As cデータ_登録_有料サービスBase = Nothing
                ' Room master of the reservation; its 家賃 prices the rent row.
                Dim c As cデータ_NewType_登録_部屋情報 = mCashManager.Get部屋情報(i予約.FK_部屋コード)

                ' Only the first overlapping confirmed reservation creates the rent row. Later
                ' reservations do not change it.
                If objData請求_居住 Is Nothing Then
                    If b取りこぼし防止 Then
                        objPrev = cデータ_登録_有料サービス.Create家賃データ
                    Else
                        objPrev = cデータ_登録_有料サービス_201910.Create家賃データ
                    End If

                    objData請求_居住 = New cデータ_居住利用
                    With objData請求_居住
                        .課金コード = objPrev.課金コード
                        .課金単位 = objPrev.課金単位
                        .課金名称 = objPrev.課金名称
                        .料金計算単位 = objPrev.料金計算単位
                        .個数 = 1
                        .FK_利用者 = iFK_利用者
                        .氏名 = objCash利用者.simei
                        .対象年月 = i対象年月YYYYMM_Int
                        .単価 = c.家賃
                        .本体単価 = c.家賃
                        .設定画面ID = "1"

                        .日付 = Integer.MinValue
                        If objPrev.Is日割り単価_未設定 Then
                            .居住日数 = Integer.MinValue
                        Else
                            .居住日数 = Integer.MinValue
                        End If
                        ' The daily price comes from the default member of objPrev evaluated at
                        ' the first day of the month.
                        .日割り単価 = objPrev(fc.d日付関係.西暦YM_Int2Date月初(i対象年月YYYYMM_Int))

                    End With
                    ' The rent row's key is its code with "_1".
                    dic_居住利用_リスト.Add(objData請求_居住.課金コード & "_1", objData請求_居住)

                End If

                ' Each entry is parsed as in s_addInf月展開データ_リスト: code, count, price and an
                ' optional base price, padded to four fields.
                For Each sBinkyoAriの部屋予約情報 As String In i予約.f_Make居住サービスあり_リスト(b取りこぼし防止)

                    Dim aryコード As String() = Split(sBinkyoAriの部屋予約情報, cデータ_予約情報._項目セパレート文字)
                    ReDim Preserve aryコード(3)


                    Dim s課金コード As String = aryコード(0)
                    Dim i個数 As Integer = fc.ToInt(aryコード(1), False)
                    Dim i単価 As Integer = fc.ToInt(aryコード(2), True)

                    If "" = s課金コード Then Continue For
                    ' An empty code or a zero count means there is no charge.
                    If 0 = i個数 Then Continue For


                    If b取りこぼし防止 Then
                        objPrev = cデータ_登録_有料サービス.Find(s課金コード)
                    Else
                        objPrev = cデータ_登録_有料サービス_201910.Find(s課金コード)
                    End If

                    ' Clips the reservation to the month. Example: a reservation from the 20th of
                    ' the previous month to the 10th of this month gives days 1 to 10.
                    Dim i開始日 As Date = i予約.開始日
                    If i予約.開始日 <= dt初日 Then
                        i開始日 = dt初日
                    End If
                    Dim i終了日 As Date = i予約.終了日
                    If dt月末 <= i予約.終了日 Then
                        i終了日 = dt月末
                    End If

                    If objPrev._p課金単位 = cデータ_登録_有料サービス.en課金単位.月単位 OrElse objPrev._p課金単位 = cデータ_登録_有料サービス.en課金単位.日単位 Then
                        ' 月・日サービスは日付を決定
                        If objPrev._p課金単位 = cデータ_登録_有料サービス.en課金単位.月単位 Then
                            ' A 月単位 charge is pinned to the first day of the month, so the loop
                            ' below yields exactly one row for it.
                            i開始日 = dt初日
                            i終了日 = dt初日
                        End If

                        For i日付 As Integer = fc.d日付関係.日付D_Int(i開始日) To fc.d日付関係.日付D_Int(i終了日)

                            Dim s As String = s課金コード & "_" & i日付

                            Dim objData請求は居住 As cデータ_居住利用 = Nothing
                            ' When a code and day are already present, for example from a second
                            ' overlapping reservation, a 日単位 row adds the counts: 1 then 2 gives
                            ' 3. A 月単位 row keeps its first count.
                            If dic_居住利用_リスト.TryGetValue(s, objData請求は居住) Then
                                'すでに登録されている
                                If objPrev._p課金単位 <> cデータ_登録_有料サービス.en課金単位.月単位 Then
                                    objData請求は居住.個数 += i個数
                                Else
                                    '月単価の場合は個数を合計しない
                                End If

                            Else
                                objData請求は居住 = New cデータ_居住利用
                                dic_居住利用_リスト.Add(s, objData請求は居住)
                                With objData請求は居住
                                    .更新キー = Guid.NewGuid.ToString
                                    .FK_利用者 = iFK_利用者
                                    .氏名 = objCash利用者.simei
                                    .対象年月 = i対象年月YYYYMM_Int
                                    .課金コード = objPrev.課金コード
                                    .課金単位 = objPrev.課金単位
                                    .課金名称 = objPrev.課金名称
                                    .料金計算単位 = objPrev.料金計算単位
                                    .個数 = i個数

                                    ' The legacy path uses the reservation's price field as 単価.
                                    If b取りこぼし防止 OrElse TypeOf objPrev Is cデータ_登録_有料サービス_201910 = False Then


                                        .単価 = i単価
                                        If objPrev._p課金単位 = cデータ_登録_有料サービス.en課金単位.月単位 Then
                                            .日付 = Integer.MinValue
                                            If objPrev.Is日割り単価_未設定 Then
                                                .居住日数 = Integer.MinValue
                                            Else
                                                .居住日数 = Integer.MinValue
                                            End If
                                            .日割り単価 = objPrev(fc.d日付関係.西暦YM_Int2Date日指定(i対象年月YYYYMM_Int, i日付))
                                        Else
                                            .日付 = i日付
                                        End If
                                    Else
                                        Dim objPrev201910 As cデータ_登録_有料サービス_201910 = objPrev
                                        ' _201910 path with a base price in the reservation: 指定
                                        ' pricing takes it as 本体単価 and derives 単価 through
                                        ' calc税込み金額計算_税区分指定 with the master's 税区分. Other pricing
                                        ' uses the master amounts.
                                        If aryコード.Count > 3 AndAlso Not String.IsNullOrEmpty(aryコード(3)) Then
                                            ' 仕様変更により、現在は単価_サービス料を省略しないこと( 2016/08/25 )

                                            If objPrev201910._p料金計算単位 = cデータ_登録_有料サービス.en料金計算単位.指定 Then
                                                '指定の場合そのまま使う
                                                .本体単価 = fc.ToInt(aryコード(3), True)
                                                .単価 = cデータ_登録_有料サービス_201910.calc税込み金額計算_税区分指定(objPrev201910.税区分, .本体単価)
                                            Else
                                                .本体単価 = Null2Int(objPrev201910.金額_本体)
                                                .単価 = objPrev201910.金額
                                            End If

                                        Else
                                            ' Without a base price field, 指定 pricing uses the
                                            ' master defaults only when an initial value exists
                                            ' and otherwise sets no price. Other pricing uses the
                                            ' master amounts.
                                            If objPrev201910._p料金計算単位 = cデータ_登録_有料サービス.en料金計算単位.指定 Then
                                                '指定の場合そのまま使う
                                                If objPrev201910.初期値あり Then
                                                    .本体単価 = Null2Int(objPrev201910.デフォルト金額_本体)
                                                    .単価 = objPrev201910.デフォルト金額
                                                End If
                                            Else
                                                .本体単価 = Null2Int(objPrev201910.金額_本体)
                                                .単価 = objPrev201910.金額
                                            End If

                                        End If
                                        If objPrev._p課金単位 = cデータ_登録_有料サービス.en課金単位.月単位 Then
                                            .日付 = Integer.MinValue

                                            If objPrev201910.Is日割り単価_本体_未設定 Then
                                                .居住日数 = Integer.MinValue
                                            Else
                                                .居住日数 = Integer.MinValue
                                            End If


                                            ' 月単位 rows also get the daily price and the daily base
                                            ' price evaluated at that day, which is the first of
                                            ' the month.
                                            .日割り単価 = objPrev(fc.d日付関係.西暦YM_Int2Date日指定(i対象年月YYYYMM_Int, i日付))
                                            .日割り本体単価 = objPrev201910._p日割り単価のための月別本体単価(fc.d日付関係.西暦YM_Int2Date日指定(i対象年月YYYYMM_Int, i日付))
                                        Else
                                            .日付 = i日付
                                        End If
                                    End If

                                    .設定画面ID = "1"
                                End With
                            End If

                            ' A 月単位 charge ends the day loop after its single row.
                            If objPrev._p課金単位 = cデータ_登録_有料サービス.en課金単位.月単位 Then
                                Exit For
                            End If
                        Next '//for
                    End If
                Next
            End If
        Next

        If Not b取りこぼし防止 Then
            ' Receives the whole month's dictionary at once, so the adjustment sees every row of
            ' the user before anything is saved.
            c軽減税率対象_実績展開Manager.軽減税率対象の累計計算による税率の操作_月指定(dic_居住利用_リスト, i対象年月YYYYMM_Int)
        End If

        '*******************
        '居住利用登録
        '*******************
        If 0 < dic_居住利用_リスト.Count Then
            ' Saved through the same SelectAppend cursor as in the サービス提供 version.
            For Each a2 As cAdo In New SelectAppend(cデータ_居住利用._TBL名, adoObj)
                For Each kvp As KeyValuePair(Of String, cデータ_居住利用) In dic_居住利用_リスト
                    Dim objData保存 As cデータ_居住利用 = kvp.Value
                    objData保存.SaveData_Ado(a2, True)
                Next
            Next
        End If


        Return True
    End Function


End Class
