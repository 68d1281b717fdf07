' Runs the outing and overnight-stay screen: it shows residents' outings, overnight stays,
' hospital visits and visits received against room reservations, in a list and in a schedule view.
' The constructor loads all room reservations, builds one view row per bed slot from the room
' master, attaches the confirmed reservations of the shown month and loads that month's outings.
' After that, changes to the month, floor, reading or type filter go through Renew外出外泊_ビュー, which
' rebuilds the list and hands the filtered outings to the view. Double-clicks open edit dialogs
' that change the shared outing and deleted lists in place. Saving writes both lists in one locked
' database update and sends related support records or mail.
Imports FirstCareV5
Imports System.Text
Imports FCLib
Imports VeltaTixV4

''' <summary>
''' Screen controller bound to fV4_日常業務_外出外泊; it keeps the loaded data in the lists below and wires
''' the form's events to its own handlers.
''' </summary>
Public Class cV4_日常業務_外出外泊 : Inherits c画面_基本
    ''' <summary>クライアントとなるform</summary>
    Private WithEvents クライアントForm As fV4_日常業務_外出外泊
    Private mViewList As cデータ_外出外泊()
#Region "子クラスオーバーライド"
#Region "form作成"
#End Region
#Region "自クラスでイベントを実行する場合"
#Region "インスタンス変数(メンバ変数)"
#Region "データ関係"
    ''' <summary>
    ''' 全予約状況
    ''' </summary>
    ''' <remarks></remarks>

    Private m全予約データリスト As New List(Of cデータ_予約情報)

    ''' <summary>
    ''' 外出外泊用データリスト
    ''' </summary>
    Private m全外出外泊データリスト As New List(Of cデータ_外出外泊)
    ''' <summary>
    ''' 外出外泊用データリスト
    ''' </summary>
    Private m対象年月分のみ外出外泊データリスト As New List(Of cデータ_外出外泊)
    ''' <summary>
    ''' スケジュールビュー表示用 外泊データリスト
    ''' </summary>
    Private mビュー表示用_外泊データリスト As New List(Of cデータ_外出外泊)

    ''' <summary>
    ''' Dialogs get this list along with the full outing list; dbUpdateProc deletes these entries
    ''' from the database and then empties it.
    ''' </summary>
    Private m削除済み_外出外泊データリスト As New List(Of cデータ_外出外泊)

#End Region
#Region "表示制御関係"
#Region "イベント制御"
    ''' <summary>
    ''' True only while the constructor runs, so the radio and month handlers ignore events raised
    ''' by setup.
    ''' </summary>
    Private mIs初期化中 As Boolean
#End Region
#Region "対象年月日関連"
    ''' <summary>
    ''' 表示対象年月日
    ''' </summary>
    Dim m対象年月日 As DateTime
#End Region
#Region "検索条件"
    ''' <summary>
    ''' 検索 種別
    ''' </summary>
    ''' <remarks></remarks>
    Dim m検索_外出外泊 As String
#End Region
#Region "サブFormを使用する様な場合"
#End Region
#End Region
#Region "ドラッグドロップ関係"
#End Region
#End Region
    ''' <summary>
    ''' Returned by Getデータ_基本; the constructor gives it a fresh GUID as 更新キー.
    ''' </summary>
    Private mData As cデータ_外出外泊 = New cデータ_外出外泊
#Region "コントロールのイベント"

    ''' <summary>
    ''' Set while code changes controls itself, so the change handlers return at once; Renew外出外泊_ビュー
    ''' saves and restores it so nested calls keep the caller's state.
    ''' </summary>
    Dim mIsIgnoreEvent As Boolean
#Region "カレンダー関係"
    ''' <summary>
    ''' Month start of the last accepted month selection; クライアントForm_対象日Change uses it to spot a
    ''' real change and to restore the combo when the change is cancelled.
    ''' </summary>
    Dim mOld_Date As DateTime = Nothing
#End Region
#Region "タイマー関係"
    ''' <summary>
    ''' Time of the last full timer refresh; a null date means the next tick does a full refresh.
    ''' </summary>
    Private mOldTime As DateTime = Nothing
    Private mOldTime_Data As DateTime = Nothing
#End Region
#Region "Ｇｒｉｄ関係"
#End Region
#Region "オブジェクト配置変更関係"
#End Region
#Region "表示文字制御用"
    ''' <summary>
    ''' Key of the outing last chosen in the list or view, used to select the same row again after a
    ''' rebuild; "" means nothing is chosen.
    ''' </summary>
    Dim mSelObj As String = ""
    ''' <summary>
    ''' Re-entry guard, so a second double-click cannot open another edit dialog while one is open.
    ''' </summary>
    Private mIs再入不可 As Boolean
    Private mIs予約確定済み As Boolean
    Private mSelected予約スケジュール As cデータ_予約情報
    ''' <summary>
    ''' form開始処理
    ''' </summary>
    ''' <remarks></remarks>
    Sub New()
        ' Raised before any handler is wired and cleared only after the controls are set up, so
        ' events raised during setup are ignored.
        mIs初期化中 = True
        クライアントForm = New fV4_日常業務_外出外泊
        mData.更新キー = System.Guid.NewGuid.ToString

        '初期処理前にコントロールを隠す
        初期処理前_コントロール非表示()

        'イベント追加処理
        AddHandler_Sub()
        ' Registers this form with the shared Run object as the current client form, already
        ' marked as loaded.
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        Dim listControls As List(Of cItemData) = MyBase.CreateControlList()

        Dim i As Integer
        'コントロールを初期化する
        initControls()

        '初期化中ではない フラグをリセットする
        mIs初期化中 = False
        '予定を作成する
        With クライアントForm
            'ビューに表示する予約情報を取得する
            For Each dr As cAdo In New SelectAll("T_入居管理_入居期間管理_部屋予約情報", "", "[開始日], [終了日]", Nothing)
                ' Every reservation record is kept here, ordered by start and end date and whether
                ' confirmed or not; overlap checks and the dialogs read this list.
                Dim i予約情報 As New cデータ_予約情報
                dr.Load_1レコード(i予約情報, cデータ_予約情報.MyPublicFieldList)
                m全予約データリスト.Add(i予約情報)
            Next

            ' One view row per occupied bed slot of each room, filled from the room master below.
            Dim arList As New List(Of Myビュー_日常業務_外出外泊管理.Myビュー_部屋情報_Data)
            Dim dt As DateTime
            Dim Selected As Myビュー_日常業務_外出外泊管理.Myビュー_部屋情報_Data
            dt = .Myビュー_日常業務_外出外泊.対象日
            Selected = New Myビュー_日常業務_外出外泊管理.Myビュー_部屋情報_Data

            For Each dr As cAdo In New SelectAll("M_登録情報_部屋", "", "", Nothing)
                Dim key As String = FCLib.fc.s文字関係.DecodeChar(dr.GetString("コード"), True)
                Dim 部屋名 As String = FCLib.fc.s文字関係.DecodeChar(dr.GetString("部屋名称"), True)

                ' A room has up to four bed slots; an empty slot gets no row. With room code
                ' "R205", bed 3 gets key "R205.3" and floor "2" (the second character of the
                ' code).
                Dim 空ベ区 As String() = New String() {
                fc.s文字関係.DecodeChar(dr.GetString("ベッド区分1"), True),
                fc.s文字関係.DecodeChar(dr.GetString("ベッド区分2"), True),
                fc.s文字関係.DecodeChar(dr.GetString("ベッド区分3"), True),
                fc.s文字関係.DecodeChar(dr.GetString("ベッド区分4"), True)
            }
                For i = 0 To 空ベ区.Length - 1
                    If 空ベ区(i) = "" Then Continue For
                    Selected.Add部屋情報(
                        arList,
                        key & "." & (i + 1),
                        Mid(key, 2, 1),
                        部屋名,
                        空ベ区(i))
                Next
            Next
            ' Items must be set before create部屋_予約情報データ, which attaches reservations to these
            ' rows.
            .Myビュー_日常業務_外出外泊.Items = arList

            ' Uses the view's 対象日, which initControls has already set to the current month.
            create部屋_予約情報データ()

            'フロア名読込
            With .cmbフロア.Items
                .Clear()
                ' The first entry has an empty internal key and stands for all floors.
                .Add(New cComboData("(全フロア)", ""))
                For Each dr As cComboData In Myビュー_日常業務_外出外泊管理.Myビュー_部屋情報_Data.Makeフロア情報リスト(クライアントForm.Myビュー_日常業務_外出外泊.Items)
                    .Add(dr)
                Next
            End With
            ' mIsIgnoreEvent is already False, so this change runs クライアントForm_ChangeHistコンボ以外 and
            ' redraws before outings are loaded; クライアントForm_Myプログラム開始 redraws again later.
            .cmbフロア.SelectedIndex = 0

            ' Loads the outings of the whole current month and marks those with no matching
            ' reservation.
            create外出外泊情報(
                fc.d日付関係.月初(m対象年月日),
                fc.d日付関係.月末(m対象年月日))
        End With
    End Sub
    ''' <summary>
    ''' コントロールの初期化
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub initControls()
        'コントロールを初期化する
        With クライアントForm
            ' The bed count label stays empty until the first timer tick fills it.
            .lbl件数_全スケジュール.Text = ""
            .radioなし.Checked = True
            .baseビュー_日常業務.Width -= 4
            .baseビュー_日常業務.Height -= 4

            '画面表示単位入力
            m対象年月日 = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.当日(False)))
            ' The shown date is held at a fixed earliest date, so the month combo and view never
            ' start before it.
            If m対象年月日 < #4/1/2018# Then
                m対象年月日 = #4/1/2018#
            End If
            ' Stored as month start so later month selections can be compared with it.
            mOld_Date = fc.d日付関係.月初(m対象年月日)

            'm対象年月を入れる
            fc.d日付関係.MakeCmb対象年月(.cmb対象年月, m対象年月日, Nothing)
            .cmb対象年月.DropDownWidth = .cmb対象年月.Width
            .Myビュー_日常業務_外出外泊.対象日 = m対象年月日
            ' The flag brackets the wiring of the floor and reading handlers, which are attached
            ' here, not in AddHandler_Sub.
            mIsIgnoreEvent = True
            AddHandler .cmbフロア.SelectedIndexChanged, AddressOf クライアントForm_ChangeHistコンボ以外
            AddHandler .MySelectYomi1._MySelectYomi, AddressOf クライアントForm_よみClick
            mIsIgnoreEvent = False
        End With

    End Sub
    ''' <summary>
    ''' form表示後の処理
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        ' Runs after the form is shown and again when the user list dialog closes without cancel:
        ' it shows the hidden controls, starts the clock and redraws.
        With クライアントForm
            '初期処理後にコントロールを表示する
            初期処理前_コントロール全表示(Nothing)

            '日付処理
            .Timer1.Interval = 1000
            .Timer1.Enabled = True

            Renew外出外泊_ビュー()
        End With
    End Sub
#End Region

    ''' <summary>
    ''' よみボタン_Select
    ''' </summary>
    ''' <param name="yomi"></param>
    ''' <remarks></remarks>
    Private Sub クライアントForm_よみClick(yomi As Integer)
        If mIsIgnoreEvent Then Exit Sub
        クライアントForm_Change条件()
    End Sub
#Region "基本パターン これ以外のイベントは作らないというスタンスのもと作成する。"
    ''' <summary>
    ''' Floor combo handler; like the reading handler it only passes on to クライアントForm_Change条件.
    ''' </summary>
    Private Sub クライアントForm_ChangeHistコンボ以外(sender As Object, e As EventArgs)
        If mIsIgnoreEvent Then Exit Sub
        クライアントForm_Change条件(sender, e)
    End Sub

    ''' <summary>
    ''' Shared entry for filter changes: it redraws unless events are suppressed.
    ''' </summary>
    Private Sub クライアントForm_Change条件(Optional sender As Object = Nothing, Optional e As EventArgs = Nothing)
        If mIsIgnoreEvent Then Exit Sub
        Renew外出外泊_ビュー()
    End Sub
#End Region
    ''' <summary>
    ''' 入居データ作成
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub create部屋_予約情報データ()
        ' Fetches reservations that overlap the view's month, keeps only confirmed ones, fills in
        ' the user name and gender, and attaches each to its bed row in the view's Items.
        Dim itm部屋情報 As New Myビュー_日常業務_外出外泊管理.Myビュー_部屋情報_Data
        Dim dt As DateTime
        Dim i部屋予約src As List(Of Myビュー_日常業務_外出外泊管理.Myビュー_部屋情報_Data)
        i部屋予約src = クライアントForm.Myビュー_日常業務_外出外泊.Items

        ' The range runs from the month start to its end. The query matches a reservation whose
        ' start or end falls in the month, or one that spans the month start; a stay from the 20th
        ' of the previous month to the 5th of the next month is matched only by the third test.
        dt = fc.d日付関係.月初(クライアントForm.Myビュー_日常業務_外出外泊.対象日)
        Dim dtEnd = fc.d日付関係.月末(dt)

        '指定月と一部でも重なっている予約データを持ってくる
        For Each dr As cAdo In New SelectAll("T_入居管理_入居期間管理_部屋予約情報",
                                             String.Format("(([開始日] Between '{0}' And '{1}') OR ([終了日] Between '{0}' And '{1}') OR ('{0}' Between [開始日] And [終了日]))", dt, dtEnd),
                                             "", Nothing)
            Dim i予約情報 As New cデータ_予約情報
            With i予約情報
                .LoadData_Ado(dr)
                ' Unconfirmed reservations are not shown in the view.
                If .予約確定フラグ = False Then
                    Continue For
                End If
                Dim i利用者名 As String
                i利用者名 = .利用者名
                ' A reservation naming a user who is not in the cache is dropped; one with no user
                ' keeps its own name and gender fields.
                Dim 部屋情報_利用者 As cCashRiyosya = mCashManager.Get利用者情報(.FK_利用者)
                If .FK_利用者 <> "" AndAlso
                    部屋情報_利用者.PK_Key = "" Then Continue For

                Dim p部屋情報_性別 As FCLib.en.部屋情報_性別 = en.部屋情報_性別.不明
                If 部屋情報_利用者.PK_Key <> "" Then
                    '入居者1件もしくは空室予約の場合 入居者マスタの情報を優先する。
                    If InStr(部屋情報_利用者.seibetu, "男") > 0 Then
                        p部屋情報_性別 = en.部屋情報_性別.男
                    Else
                        p部屋情報_性別 = en.部屋情報_性別.女
                    End If
                    i利用者名 = 部屋情報_利用者.simei

                Else
                    ' The reservation's own gender text is used only if it contains "男" or "女";
                    ' otherwise 性別 is left as loaded.
                    If InStr(.性別, "男") > 0 Then
                        p部屋情報_性別 = en.部屋情報_性別.男
                    ElseIf InStr(.性別, "女") > 0 Then
                        p部屋情報_性別 = en.部屋情報_性別.女
                    End If
                End If

                .利用者名 = i利用者名
                If p部屋情報_性別 <> en.部屋情報_性別.不明 Then
                    .性別 = p部屋情報_性別.ToString()
                End If
                itm部屋情報.Add予約情報(i部屋予約src, i予約情報)
            End With
        Next
    End Sub
    ''' <summary>
    ''' 外出外泊情報取得
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub create外出外泊情報(i開始日時 As DateTime, i終了日時 As DateTime)
        ' Loads the outings of the range into the full list, then marks each as contradicting
        ' unless a reservation of the same user overlaps it. All reservations count here,
        ' confirmed or not.
        cデータ_外出外泊.Loadデータ(Me.m全外出外泊データリスト, i開始日時, i終了日時)
        Me.mビュー表示用_外泊データリスト.Clear()
        For Each dt As cデータ_外出外泊 In Me.m全外出外泊データリスト
            dt.Is部屋予約情報と矛盾 = True
            For Each c As cデータ_予約情報 In m全予約データリスト
                With c
                    If .FK_利用者 <> dt.FK_利用者 Then
                    Else
                        If fc.d日付関係.Isお互いの期間が重なっている(dt.開始日時, dt.終了日時, .開始日, .終了日, True) Then
                            dt.Is部屋予約情報と矛盾 = False
                            Exit For
                        End If

                    End If
                End With
            Next
            ' make外出外泊一覧リストかつビュー表示用スケジュール clears and rebuilds this list on the next redraw.
            Me.mビュー表示用_外泊データリスト.Add(dt)
        Next
    End Sub
    ''' <summary>
    ''' 外出外泊画面に変更があった場合の再表示処理
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Renew外出外泊_ビュー()
        '同月の表示を行う
        With クライアントForm
            ' The flag is raised for the whole rebuild, because changing list and view selection
            ' could otherwise re-enter the handlers.
            Dim bk_IsIgnoreEvent As Boolean = mIsIgnoreEvent
            mIsIgnoreEvent = True
            make外出外泊一覧リストかつビュー表示用スケジュール()
            ' The count is read after the rebuild, so it matches the rows currently shown in the
            ' list.
            .lbl件数_外出外泊.Text = "計 " & mビュー表示用_外泊データリスト.Count & " 件"

            With クライアントForm.Myビュー_日常業務_外出外泊
                .対象日 = m対象年月日
                ' The floor filter is updated only while a combo item is selected; the "(全フロア)"
                ' entry passes an empty key.
                If クライアントForm.cmbフロア.SelectedItem IsNot Nothing Then
                    .絞込み_フロア情報 = DirectCast(クライアントForm.cmbフロア.SelectedItem, cComboData).内部キー
                End If
                .絞込み_よみ = クライアントForm.MySelectYomi1._よみIndex
                .Items_外出外泊 = mビュー表示用_外泊データリスト
            End With
            クライアントForm.Myビュー_日常業務_外出外泊.Refresh()
            クライアントForm_dateカレンダー_Refresh()
            mIsIgnoreEvent = bk_IsIgnoreEvent
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds the list rows from the full outing list: first it cuts to the shown month, then
    ''' applies the type filter, then restores the selection.
    ''' </summary>
    Private Sub make外出外泊一覧リストかつビュー表示用スケジュール()
        With クライアントForm
            Dim n As Integer = 0
            Dim c3dObj As cComboData = Nothing
            mビュー表示用_外泊データリスト.Clear()


            .MyGradSelectList1.ListClear()

            ' The window runs from the month start to the last moment of the month end.
            Dim p対象月初 As DateTime = fc.d日付関係.月初(m対象年月日) 'm対象年月表示中
            Dim p対象月末 As DateTime = fc.d日付関係.月末_最終時間(p対象月初)
            m対象年月分のみ外出外泊データリスト.Clear()

            For Each i外出外泊データ In m全外出外泊データリスト
                ' An outing is kept if it starts or ends inside the month or spans the month
                ' start; one from the 28th of the previous month to the 3rd goes through the
                ' second test.
                If (p対象月初 <= i外出外泊データ.開始日時) AndAlso
                    (i外出外泊データ.開始日時 <= p対象月末) Then
                ElseIf (p対象月初 <= i外出外泊データ.終了日時) AndAlso
                    (i外出外泊データ.終了日時 <= p対象月末) Then
                Else
                    If i外出外泊データ.開始日時 <= p対象月初 AndAlso
                        p対象月初 <= i外出外泊データ.終了日時 Then
                    Else
                        Continue For
                    End If
                End If
                m対象年月分のみ外出外泊データリスト.Add(i外出外泊データ)
            Next

            For Each i外出外泊データ In m対象年月分のみ外出外泊データリスト
                'DBに保存されているもの-------------
                If m検索_外出外泊 = "外出" Then
                    If i外出外泊データ.Is外出 = False Then Continue For
                End If
                If m検索_外出外泊 = "外泊" Then
                    If i外出外泊データ.Is外泊 = False Then Continue For
                End If
                If m検索_外出外泊 = "受診" Then
                    If i外出外泊データ.Is受診 = False Then Continue For
                End If
                If m検索_外出外泊 = "面会" Then
                    If i外出外泊データ.Is面会 = False Then Continue For
                End If

                Dim kaisei_Data As String = i外出外泊データ.Key
                Dim c3d As New cComboData("", kaisei_Data)
                Dim MsgColor As Color = Color.Black
                Dim sw外出外泊 As String
                ' Rows of outings that are running right now are drawn in dark red.
                If (i外出外泊データ.開始日時 <= fc.d日付関係.当日(False)) AndAlso
                    (fc.d日付関係.当日(False) <= i外出外泊データ.終了日時) Then
                    MsgColor = Color.FromArgb(192, 0, 0)
                End If
                sw外出外泊 = ""
                ' When several type flags are set, the later checks win: 面会 over 受診 over 外泊 over
                ' 外出.
                If i外出外泊データ.Is外出 Then
                    sw外出外泊 = "外出"
                End If
                If i外出外泊データ.Is外泊 Then
                    sw外出外泊 = "外泊"
                End If
                If i外出外泊データ.Is受診 Then
                    sw外出外泊 = "受診"
                End If
                If i外出外泊データ.Is面会 Then
                    sw外出外泊 = "面会"
                End If
                ' Each _MyAddItem call adds one column to the row.
                c3d._MyAddItem(sw外出外泊, True, MsgColor, 1) '種別
                sw外出外泊 = ""
                ' Month and day are zero-padded, so the 7th of March gives "03/07 ", followed by
                ' 時間HM's time text.
                sw外出外泊 &=
                            Format(fc.d日付関係.西暦M_Int(i外出外泊データ.開始日時), "00") & "/" &
                            Format(fc.d日付関係.日付D_Int(i外出外泊データ.開始日時), "00") & " " &
                            fc.d日付関係.時間HM(i外出外泊データ.開始日時, False)
                sw外出外泊 &= " ～ "
                sw外出外泊 &=
                            Format(fc.d日付関係.西暦M_Int(i外出外泊データ.終了日時), "00") & "/" &
                            Format(fc.d日付関係.日付D_Int(i外出外泊データ.終了日時), "00") & " " &
                            fc.d日付関係.時間HM(i外出外泊データ.終了日時, False)

                c3d._MyAddItem(sw外出外泊, True, MsgColor, 32) '外出外泊日時
                ' Texts are cut by half-width character count: 15 for the name, 20 for the
                ' destination, 52 for the comment.
                sw外出外泊 = FCLib.fc.s文字関係.Mid_半角文字数指定(i外出外泊データ.本人_氏名, 15, False)
                c3d._MyAddItem(sw外出外泊, True, MsgColor, 200) '氏名
                sw外出外泊 = FCLib.fc.s文字関係.Mid_半角文字数指定(i外出外泊データ.外出外泊先, 20, False)
                c3d._MyAddItem(sw外出外泊, True, MsgColor, 307)
                Dim rec As Integer = 444
                ' Outings without a matching reservation have no bed row in the view, so the list
                ' shows the error text in place of the comment.
                If i外出外泊データ.Is部屋予約情報と矛盾 Then
                    'Viewに表示されていないのでリスト上にエラーを記載する。
                    sw外出外泊 = "【--------- 部屋情報が存在しません ---------】"
                    c3d._MyAddItem(sw外出外泊, True, Color.FromArgb(192, 0, 0), rec) 'コメント
                Else
                    ' Only the first line of a multi-line comment is shown.
                    Dim it = Split(i外出外泊データ.コメント, vbNewLine)
                    sw外出外泊 = FCLib.fc.s文字関係.Mid_半角文字数指定(it(0), 52, False)
                    c3d._MyAddItem(sw外出外泊, True, MsgColor, rec) 'コメント
                End If
                sw外出外泊 = ""
                sw外出外泊 &=
                            Format(fc.d日付関係.西暦M_Int(i外出外泊データ.報告日時), "00") & "/" &
                            Format(fc.d日付関係.日付D_Int(i外出外泊データ.報告日時), "00") & " " &
                            fc.d日付関係.時間HM(i外出外泊データ.報告日時, False)

                c3d._MyAddItem(sw外出外泊, True, MsgColor, 785) '報告日時

                .MyGradSelectList1.ListAdd(c3d)
                ' The row whose key equals the remembered key is selected again after the rebuild.
                If kaisei_Data = mSelObj Then
                    c3dObj = c3d
                End If
                mビュー表示用_外泊データリスト.Add(i外出外泊データ)
            Next
            If c3dObj IsNot Nothing Then
                .MyGradSelectList1.ListSelect(c3dObj)
            Else
                For Each wi In .MyGradSelectList1.List
                    ' The key is split on "_" and its second part read as a date, which is
                    ' compared with today at day level.
                    Dim sp() As String = Split(wi.内部キー, "_")
                    If fc.d日付関係.西暦YMD(DateJp.CDate(sp(1))) = fc.d日付関係.西暦YMD(fc.d日付関係.当日(False)) Then
                        .MyGradSelectList1.ListSelect(wi)
                        Exit For
                    End If


                Next
                ' Without a remembered selection, the list index and every outing's highlight are
                ' cleared, so nothing stays marked in the list or the view.
                .MyGradSelectList1.ListIndex = -1
                For Each dt In m全外出外泊データリスト

                    dt.Is選択枠表示 = False
                Next
            End If
            .MyGradSelectList1.Refresh()

        End With
    End Sub
    Private Sub List2MySelectList()
        Dim s As String
        s = ""
    End Sub
    ''' <summary>
    ''' フォームが閉じたときのイベント処理
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub
    ''' <summary>
    ''' 基本データを取得する。
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function

    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        'クライアント側でフォーム表示中にSQL,DB切り替えが行われた場合の処理。
        Return True
    End Function

    ''' <summary>
    ''' 最小化するとviewごと消す
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub クライアントForm_最小化(sender As Object, e As EventArgs)
        ' Handles VisibleChanged: the shared category list is shown or hidden along with this
        ' form.
        If (クライアントForm Is Nothing) Then Return
        If (クライアントForm.Visible) Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub
#Region "イベント追加処理"
    ''' <summary>
    ''' Called from the constructor before initControls. All five type radios share one handler,
    ''' which uses the checked button's text as the filter.
    ''' </summary>
    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化

        AddHandler クライアントForm.Timer1.Tick, AddressOf クライアントForm_タイマー
        AddHandler クライアントForm.radio外出.CheckedChanged, AddressOf クライアントForm_radio外出外泊Click
        AddHandler クライアントForm.radio外泊.CheckedChanged, AddressOf クライアントForm_radio外出外泊Click
        AddHandler クライアントForm.radioなし.CheckedChanged, AddressOf クライアントForm_radio外出外泊Click
        AddHandler クライアントForm.radio受診.CheckedChanged, AddressOf クライアントForm_radio外出外泊Click
        AddHandler クライアントForm.radio面会.CheckedChanged, AddressOf クライアントForm_radio外出外泊Click

        AddHandler クライアントForm.cmb対象年月.SelectedIndexChanged, AddressOf クライアントForm_対象日Change
        AddHandler クライアントForm.Myビュー_日常業務_外出外泊._Myビュー背景DoubleClick, AddressOf クライアントForm_ビュー背景DoubleClick
        AddHandler クライアントForm.Myビュー_日常業務_外出外泊._My予約情報DoubleClick, AddressOf クライアントForm_My部屋情報DoubleClick
        AddHandler クライアントForm.Myビュー_日常業務_外出外泊._My外出外泊Click, AddressOf クライアントForm_Myビュー外出外泊スケジュールClick
        AddHandler クライアントForm.Myビュー_日常業務_外出外泊._My外出外泊DoubleClick, AddressOf クライアントForm_Myビュー外出外泊スケジュールDoubleClick
        AddHandler クライアントForm.MyGradSelectList1._MyListDoubleClick, AddressOf クライアントForm_lst外出外泊一覧Double_Click
        AddHandler クライアントForm.MyGradSelectList1._MyListClick, AddressOf クライアントForm_lst外出外泊一覧Click
    End Sub
#End Region


    ''' <summary>
    ''' Restarts the screen unless the user list dialog returned cancel.
    ''' </summary>
    Public Overrides Sub 利用者一覧リスト付き_ダイアログ_Closed()
        If Run.利用者一覧リスト付き_ダイアログ_戻り値 <> en.吹き出し_戻り値.キャンセル Then
            クライアントForm_Myプログラム開始()
        End If
    End Sub

    Private Sub クライアントForm_カレンダー年月Changing(sender As MyCalendar, ByRef isCancel As Boolean)
        クライアントForm_Change条件(Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' 対象年月日がクリックされた
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub クライアントForm_対象日Change(sender As Object, e As EventArgs)
        ' Ignored during construction and while code changes the combo itself.
        If mIs初期化中 OrElse mIsIgnoreEvent Then Exit Sub

        ' The combo item's internal key holds the month date as text.
        m対象年月日 = DateJp.CDate(DirectCast(DirectCast(sender, ComboBox).SelectedItem, cComboData).内部キー)

        ' Picking the same month again does nothing.
        If (mOld_Date <> m対象年月日) Then

            Dim isCancel As Boolean = False
            カテゴリ別共通リスト_Clicking(isCancel)
            If isCancel Then
                mIsIgnoreEvent = True
                'キャンセル指定された
                m対象年月日 = mOld_Date
                For Each dr As cComboData In DirectCast(sender, ComboBox).Items
                    If DateJp.CDate(dr.内部キー) = m対象年月日 Then
                        DirectCast(sender, ComboBox).SelectedItem = dr
                        Exit For
                    End If
                Next
                mIsIgnoreEvent = False
            Else
                ' Clearing mOldTime makes the timer do a full refresh at once.
                mOldTime = Nothing
                mOld_Date = m対象年月日
                With クライアントForm
                    ' The view date must be set before create部屋_予約情報データ, which reads it.
                    .Myビュー_日常業務_外出外泊.対象日 = m対象年月日
                End With
                クライアントForm_タイマー()
                '外出外泊情報取得
                create外出外泊情報(
                    fc.d日付関係.月初(m対象年月日),
                    fc.d日付関係.月末(m対象年月日))

                create部屋_予約情報データ()

                Renew外出外泊_ビュー()
                ' The screen holds the freshly loaded month, so it is marked unchanged.
                IsUpdate = False
            End If
        End If
    End Sub

    Private Sub クライアントForm_dateカレンダー_Refresh()
    End Sub

    ''' <summary>
    ''' 種別がクリックされた
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub クライアントForm_radio外出外泊Click(sender As Object, e As EventArgs)
        If mIs初期化中 Then Exit Sub
        Dim radButton As RadioButton = DirectCast(sender, RadioButton)
        ' CheckedChanged fires for the button being cleared too; only the newly checked one acts,
        ' so there is one redraw per change.
        If radButton.Checked = False Then Exit Sub
        m検索_外出外泊 = radButton.Text
        Renew外出外泊_ビュー()
    End Sub
    Private Sub count空きベッド数(ByVal i対象日 As Date,
                       ByVal i介護施設_日数 As Integer,
                       ByVal iショート_日数 As Integer,
                       ByRef o介護施設_ベッド数 As Integer,
                       oショート_空きベッド数 As Integer)
        o介護施設_ベッド数 = 0
        oショート_空きベッド数 = 0

        i対象日 = DateJp.CDate(fc.d日付関係.西暦YMD(i対象日))
        ' The horizon dates are the given date plus the day counts; DateSerial carries over month
        ' ends. A count of -1, or a date past a fixed cutoff, sets the horizon to that cutoff.
        Dim dt_介護施設 As DateTime = DateSerial(Year(i対象日), Month(i対象日), fc.d日付関係.日付D_Int(i対象日) + i介護施設_日数)
        If i介護施設_日数 = -1 OrElse #4/30/2023# < dt_介護施設 Then dt_介護施設 = #4/30/2023#
        Dim dt_ショート As DateTime = DateSerial(Year(i対象日), Month(i対象日), fc.d日付関係.日付D_Int(i対象日) + iショート_日数)
        If iショート_日数 = -1 OrElse #4/30/2023# < dt_ショート Then dt_ショート = #4/30/2023#
        Dim ary_介護施設ベッド数 As New List(Of String)
        Dim ary_ショート = New List(Of String)
        Dim data_部屋 As cデータ_NewType_登録_部屋情報
        Dim beds_部屋 As String

        ' Gathers keys "code.index" for every filled bed slot of the cached rooms.
        For Each data_部屋 In mCashManager.mRoom
            If data_部屋 Is Nothing Then Continue For
            beds_部屋 = ""
            For idx As Integer = 1 To 4
                Select Case data_部屋(CStr(idx))
                    Case ""
                    Case Else
                        'ベッド利用中

                        ary_介護施設ベッド数.Add(data_部屋.コード & "." & idx)
                        ary_ショート.Add(data_部屋.コード & "." & idx)
                End Select
            Next
        Next
        For Each dr As cデータ_予約情報 In m全予約データリスト
            ' A reservation overlapping the window from the given date to the horizon removes one
            ' matching bed key; the keys left are the result.
            If (dr.開始日 <= i対象日 AndAlso i対象日 <= dr.終了日) OrElse (dr.開始日 <= dt_介護施設 AndAlso dt_介護施設 <= dr.終了日) OrElse (i対象日 <= dr.開始日 AndAlso dr.開始日 <= dt_介護施設) Then
                For Each str As String In ary_介護施設ベッド数
                    If str = dr.FK_部屋コード Then
                        ary_介護施設ベッド数.Remove(str)
                        Exit For
                    End If

                Next

            End If
            If (dr.開始日 <= i対象日 AndAlso i対象日 <= dr.終了日) OrElse (dr.開始日 <= dt_ショート AndAlso dt_ショート <= dr.終了日) OrElse (i対象日 <= dr.開始日 AndAlso dr.開始日 <= dt_ショート) Then
                For Each str As String In ary_ショート
                    If str = dr.FK_部屋コード Then
                        ary_ショート.Remove(str)
                        Exit For
                    End If
                Next
            End If
        Next
        o介護施設_ベッド数 = ary_介護施設ベッド数.Count
        oショート_空きベッド数 = ary_ショート.Count
    End Sub
    Private Sub クライアントForm_カレンダーpaint直前のリスト(sender As MyButton, status As en.ボタン_表示状態, ByRef g3dList As Collection)
    End Sub
    Private Sub クライアントForm_カレンダーPainted(sender As MyButton, g As Graphics, status As en.ボタン_表示状態, dayValue As DateTime)
    End Sub
    Private Sub クライアントForm_カレンダーClick(sender As MyCalendar, clickDate As DateTime, dayList() As Boolean)
    End Sub
    Private Sub クライアントForm_タイマー(Optional sender As Object = Nothing, Optional e As EventArgs = Nothing)
        With クライアントForm
            ' The current time as era-format text; its last two characters are tested below.
            Dim s_現在時刻 As String = FCLib.fc.d日付関係.和暦YMDHMS(fc.d日付関係.当日(False))
            .My日付表示パネル1._My日付 = FCLib.fc.d日付関係.当日(False)

            Dim Flg_All As Boolean = FCLib.mAdo.isNullDate(mOldTime) '初めての処理
            Dim Flg_Data As Boolean = FCLib.mAdo.isNullDate(mOldTime_Data) '初めての処理
            Dim d3秒 As Long
            If Flg_All = False Then
                d3秒 = DateDiff(DateInterval.Second, mOldTime, fc.d日付関係.当日(False))
                ' A full refresh happens when 60 seconds have passed since the last one or when
                ' the last two characters of the time text are "00".
                If d3秒 >= 60 Or Microsoft.VisualBasic.Mid(s_現在時刻, Len(s_現在時刻) - 1, 2) = "00" Then
                    Flg_All = True
                    d3秒 = DateDiff(DateInterval.Second, mOldTime_Data, fc.d日付関係.当日(False))
                    If d3秒 >= 15 * 60 Then Flg_Data = True 'データが小さい項目を処理
                End If
            End If
            If Flg_All Then
                ' Moves the view's time axis to now and shows the number of bed rows as the bed
                ' count.
                .Myビュー_日常業務_外出外泊.Set時間軸(fc.d日付関係.当日(False))
                mOldTime = fc.d日付関係.当日(False)
                Dim i件数 As Integer = クライアントForm.Myビュー_日常業務_外出外泊.Items.Count
                .lbl件数_全スケジュール.Text = "ベッド数：" & Format(i件数, "##0") & " 床"
            End If
        End With
    End Sub
    ''' <summary>
    ''' 外泊リストがクリックされた
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub クライアントForm_lst外出外泊一覧Click(Index As Integer, ByRef obj As cComboData)
        ' Remembers the chosen key and highlights only the matching outing among the month's
        ' outings, then redraws the view.
        mSelObj = obj.内部キー
        For Each pm In m対象年月分のみ外出外泊データリスト

            Dim kainai As String = pm.Key
            If obj.内部キー = kainai Then
                pm.Is選択枠表示 = True
            Else
                pm.Is選択枠表示 = False

            End If
        Next
        クライアントForm.Myビュー_日常業務_外出外泊.Refresh()

    End Sub
    ''' <summary>
    ''' 外泊リストがダブルクリックされた
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub クライアントForm_lst外出外泊一覧Double_Click(Index As Integer, ByRef obj As cComboData)
        If mIs再入不可 Then Exit Sub
        mIs再入不可 = True

        mSelObj = obj.内部キー
        Dim 外出外泊Key As String
        Dim selectedItm As cデータ_外出外泊 = Nothing
        ' The edit dialog gets the full and deleted lists and the reservations and edits them in
        ' place; on cancel nothing is marked.
        For Each selectedItm In m全外出外泊データリスト
            外出外泊Key = selectedItm.Key
            If obj.内部キー = 外出外泊Key Then
                If (New d外出外泊(DirectCast(selectedItm, cデータ_外出外泊).外出外泊_種別,
                                selectedItm, m全外出外泊データリスト, m削除済み_外出外泊データリスト, m全予約データリスト, True, Nothing)).ShowDialog(クライアントForm) = DialogResult.Cancel Then
                    mIs再入不可 = False
                    Exit Sub
                End If
                ' Marks the outing so saving writes it and sends its support record or mail.
                selectedItm.Is更新あり = True
                IsUpdate = True
                Renew外出外泊_ビュー()
                Exit For
            End If
        Next
        mIs再入不可 = False

    End Sub
    ''' <summary>
    ''' 外泊ひな形addblock_Click
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub クライアントForm_Myビュー外出外泊スケジュールClick(sender As Myビュー_日常業務_外出外泊管理, Selected外出外泊スケジュール As cデータ_外出外泊)
        ' Selects the list row whose key matches the clicked outing; when none matches, the loop
        ' ends with i equal to the count and the selection is cleared.
        Dim i As Integer = 0
        For i = 0 To クライアントForm.MyGradSelectList1.List.Count - 1
            If クライアントForm.MyGradSelectList1.List(i).内部キー = Selected外出外泊スケジュール.Key Then
                クライアントForm.MyGradSelectList1.ListIndex = i
                クライアントForm.MyGradSelectList1.Refresh()
                Exit For
            End If
        Next
        If i >= クライアントForm.MyGradSelectList1.List.Count Then
            クライアントForm.MyGradSelectList1.ListIndex = -1
            クライアントForm.MyGradSelectList1.Refresh()
        End If

    End Sub
    ''' <summary>
    ''' 外泊ひな形addblock_doubleClick
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="Selected外出外泊スケジュール"></param>
    ''' <remarks></remarks>
    Private Sub クライアントForm_Myビュー外出外泊スケジュールDoubleClick(sender As Myビュー_日常業務_外出外泊管理, Selected外出外泊スケジュール As cデータ_外出外泊)
        クライアントForm_lst外出外泊一覧Double_Click(-1, New cComboData("", Selected外出外泊スケジュール.Key))
    End Sub
    Private Sub クライアントForm_My部屋情報DoubleClick(sender As Myビュー_日常業務_外出外泊管理, Selected部屋スケジュール As cデータ_予約情報)
        ' Day number under the pointer, as reported by the view.
        Dim iPointerDate As Integer = クライアントForm.Myビュー_日常業務_外出外泊._MyEvent日付

        Dim arg対象日 As DateTime
' Cancelling the edit dialog jumps back here, so the user chooses the type again; cancelling the
' type dialog leaves.
Toroku:
        クライアントForm.MyGradSelectList1.ListIndex = -1
        クライアントForm.MyGradSelectList1.Refresh()

        mSelObj = ""
        For Each i外出外泊スケジュールdata In クライアントForm.Myビュー_日常業務_外出外泊.表示用Items_外出外泊
            i外出外泊スケジュールdata.Is選択枠表示 = False
        Next
        クライアントForm.Myビュー_日常業務_外出外泊.Refresh()
        ' Builds the default date from the view's year and month and the clicked day number.
        arg対象日 = fc.d日付関係.西暦YM_Int2Date日指定(fc.d日付関係.西暦YM_Int(クライアントForm.Myビュー_日常業務_外出外泊.対象日), iPointerDate)

        ' A new outing for the reservation's user; it is added to the shared list only through the
        ' dialog.
        Dim selectedItm As New cデータ_外出外泊(Selected部屋スケジュール.FK_利用者)
        Dim sw外出外泊 As String = ""

        With New d外出外泊種類_選択
            If .ShowDialog(クライアントForm) = DialogResult.Cancel Then
                mIs再入不可 = False
                Exit Sub
            End If
            sw外出外泊 = .選択内容
        End With

        With New d外出外泊(sw外出外泊,
                          selectedItm,
                          m全外出外泊データリスト,
                          m削除済み_外出外泊データリスト,
                          m全予約データリスト, False, arg対象日)
            If .ShowDialog(クライアントForm) = DialogResult.Cancel Then
                GoTo Toroku
            Else
                IsUpdate = True
                Renew外出外泊_ビュー()
            End If
        End With
    End Sub
    Private Sub クライアントForm_ビュー背景DoubleClick(行Idx As Integer, 日付 As Integer)
    End Sub
    ''' <summary>
    ''' 保存
    ''' </summary>
    ''' <param name="isNew"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function InvokeSaveData(isNew As Boolean) As Boolean
        ' Loads the mail groups before saving, because the support and mail step of each item
        ' reads them.
        d外出外泊.連絡メール_グループ_リスト = cデータ_連絡メール_グループ.Get連絡メール_グループ_リスト(Nothing, "")

        'データベース更新
        Dim Ado As cAdo = fc.AdoObj_Upd
        ' dbUpdateProc runs under the database lock; IsUpdate is cleared only if the update
        ' reports success.
        If Ado.LockありのDB更新(AddressOf dbUpdateProc) Then
            IsUpdate = False
        End If
        Return True
    End Function
    ''' <summary>
    ''' 保存に成功した後の処理
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub bc保存成功()
        'カレンダーは常に最新のデータと比較して表示している。
        Renew外出外泊_ビュー()

    End Sub
    ''' <summary>
    ''' Runs only for changed items that ask for a support record or mail notice; it copies the item
    ''' into d外出外泊's shared fields and then calls its save procedure with the same connection.
    ''' </summary>
    Private Sub 支援経過や連絡メールの設定(adoObj As cAdo, item As cデータ_外出外泊, i更新または削除 As String)
        With item
            If .Is更新あり Then
                If .Is支援経過にも登録 OrElse
                   .Is連絡メールで通知 Then
                    d外出外泊.Is支援経過にも登録 = .Is支援経過にも登録
                    d外出外泊.Is連絡メールで通知 = .Is連絡メールで通知
                    d外出外泊.選択済み_連絡メール_グループ名 = .連絡メール_グループ名
                    d外出外泊.支援経過など_FK_利用者 = .FK_利用者
                    d外出外泊.支援経過など_Date登録日 = DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(.報告日時))
                    d外出外泊.支援経過など_Time登録日 = .報告日時
                    d外出外泊.支援経過など_分類 = "外出外泊記録"
                    d外出外泊.支援経過など_報告者 = .職員コード

                    Dim wi_報告内容 As String = ""
                    ' A non-empty marker such as "【削除】" becomes the first line of the report text.
                    If i更新または削除 <> "" Then
                        wi_報告内容 = i更新または削除 & vbNewLine
                    End If
                    ' Dedicated report text wins over the outing's comment; the result is encoded
                    ' before it is stored and reused as the mail comment.
                    If .支援経過など_報告連絡内容 <> "" Then
                        d外出外泊.支援経過など_報告内容 = fc.s文字関係.EncodeChar(wi_報告内容 & .支援経過など_報告連絡内容, True)
                    Else
                        d外出外泊.支援経過など_報告内容 = fc.s文字関係.EncodeChar(wi_報告内容 & .コメント, True)
                    End If

                    d外出外泊.連絡メール用_コメント = d外出外泊.支援経過など_報告内容

                    d外出外泊.DB外出外泊から経過記録や連絡メールへの保存Proc(adoObj)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Order matters: side records for every item come first, then all outings are saved; then
    ''' deleted items are forced to "changed", so their records are written with the deletion
    ''' marker, before they are deleted and the list is emptied so the next save does not repeat
    ''' them.
    ''' </summary>
    Private Function dbUpdateProc(adoObj As cAdo) As Boolean
        For Each itm In m全外出外泊データリスト
            支援経過や連絡メールの設定(adoObj, itm, "")

        Next
        cデータ_外出外泊.Saveデータ(adoObj, m全外出外泊データリスト)
        For Each itmD In m削除済み_外出外泊データリスト
            itmD.Is更新あり = True 'トリガーを発生させる 削除の場合前回の更新時刻は不必要。
            支援経過や連絡メールの設定(adoObj, itmD, "【削除】")
        Next
        cデータ_外出外泊.Deleteデータ(adoObj, m削除済み_外出外泊データリスト)
        m削除済み_外出外泊データリスト.Clear()
        Return True
    End Function
#Region "非表示子クラスオーバーライド"
    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
    End Sub
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        MyBase.カテゴリ別共通リスト_Clicking(isCancel)
    End Sub
    ''' <summary>
    ''' リスト選択項目が変わった時の処理(半強制的)
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub カテゴリ別共通リスト_Click(hokensyaNo As String)
    End Sub
    ''' <summary>
    ''' 選択タブとカテゴリ別_共通リスト表示
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        ' This screen shows no shared category list.
        Return en.XXリスト表示.リスト表示なし
    End Function
#End Region

#End Region

#End Region
#End Region

End Class
