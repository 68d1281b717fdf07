' Drives the day-schedule screen. It fills the filter combos, lists the day's report and contact
' entries, and builds a per-user timeline of schedule rows. The timeline is rebuilt once a minute
' from the timer, and at once when a filter changes. loadAndSort_月間実績スケジュール is the single loader
' for screen and print: it reads monthly records and schedule rows, applies mode, edition and
' filter checks, adds medical, living, outing and placeholder rows, sorts them with a nested
' comparer and merges them into one line per user. Printing calls the same loader for each day
' without touching the view, splits overlapping schedules onto extra lines, and lays out cells
' page by page through printHeader, printDetail事業所用利用者別一覧 and printFooter. mIs初期化中 keeps the
' handlers quiet until the constructor ends, and mIsスケジュール再作成中 keeps timer ticks from starting a
' rebuild during one, while the Shared m画面_ fields must be set before each sort because the
' comparers read them.
Imports System.Collections.Generic
Imports FCLib
Imports FirstCareV5.c請求_基本


''' <summary>
''' Hooks into its base class through the overridden members. InvokeMakeList fills the report list,
''' InvokePrintData prints, クライアントForm_Myプログラム開始 starts the screen and 利用者一覧リスト付き_ダイアログ_Closed
''' reloads it. The shared category list hooks further down are left empty.
''' </summary>
Public Class c日常業務_デイスケジュール
    Inherits c画面_基本

    'Default Instance を使わない。
    Private WithEvents クライアントForm As f日常業務_デイスケジュール
    ''' <summary>
    ''' Members take the values 0 to 10 in declared order, so 時間順 is 0 and 前泊と短期利用前泊優先 is 10.
    ''' s_スケジュール再作成 and InvokePrintData turn a combo key back into a member by casting its integer,
    ''' and both comparers branch on the member. The declared order is therefore part of both the
    ''' saved setting and the sort behaviour.
    ''' </summary>
    Private Enum enデイスケジュール_表示順
        時間順
        利用者名順
        訪問介護優先
        訪問看護優先
        通い優先
        宿泊優先
        前泊優先
        短期利用の宿泊優先
        短期利用の前泊優先
        宿泊と短期利用宿泊優先
        前泊と短期利用前泊優先
    End Enum

    ''' <summary>
    ''' Initial reading index handed to MySelectYomi1 in initControls. The reading filter used by
    ''' the loader is read back from the control's _よみIndex, not from this field.
    ''' </summary>
    Private mYomi As Integer = 1
    ''' <summary>
    ''' Report and contact entries for the target date, replaced by each InvokeMakeList.
    ''' List2MySelectList draws them in array order, and the double-click handler searches them by
    ''' 更新キー, so both depend on this being filled first.
    ''' </summary>
    Private mViewList() As cデータ_日常業務_報告と連絡
    ''' <summary>
    ''' The date, sort, staff, provider, reading and floor handlers all return at once while this is
    ''' True. Selections made while the constructor builds the combos therefore do not start a
    ''' rebuild. The service-type button handler does not read it.
    ''' </summary>
    Private mIs初期化中 As Boolean = True
    ''' <summary>
    ''' Target date for which the provider combo was last built. makeCmbサービス事業者 compares it with the
    ''' current target date and skips the rebuild when they match, so filter changes on the same day
    ''' keep the old list.
    ''' </summary>
    Private mMakeComboJigyosyoByDate As DateTime
    Private mOldビュー件数 As Integer
    ''' <summary>
    ''' Monthly living schedule info. loadAndSort_月間実績スケジュール loads it on demand, and is居住モードで表示する
    ''' then reads it too. It starts as Nothing, so the loader must run before the floor check can
    ''' be used.
    ''' </summary>
    Private m利用者_スケジュール情報 As cデータ_利用者_スケジュール情報

    ''' <summary>
    ''' These are Shared because the nested comparer classes read them and cannot see instance
    ''' fields. They are set at the start of every load, so they always describe the most recent
    ''' load, screen or print.
    ''' </summary>
    Private Shared m画面_表示順_小規模多機能や複合型サービス As enデイスケジュール_表示順
    ''' <summary>
    ''' Target date of the latest load. The composite-key comparer derives the previous day from it,
    ''' which is how it tells previous-night stays from tonight's stays.
    ''' </summary>
    Private Shared m画面_対象年月日 As DateTime
    ''' <summary>
    ''' Service-type button choice at the latest load. Only the time-order key reads it, adding
    ''' 70000 to types 6 to 9 when a single type is chosen.
    ''' </summary>
    Private Shared m画面_選択済み_サービス種類 As Integer

    ''' <summary>
    ''' Order matters here. The form must exist before its controls are hidden or the print hours
    ''' set, Run must point at it before initControls touches the subforms, and the handlers are
    ''' wired only after initControls has set every initial value.
    ''' </summary>
    Public Sub New()
        'まずクライアントFormをインスタンス化。
        クライアントForm = New f日常業務_デイスケジュール
        ' Hides controls until クライアントForm_Myプログラム開始 passes its chosen set to 初期処理前_コントロール全表示.
        Me.初期処理前_コントロール非表示()
        ' Sets m印刷_開始時間 and m印刷_終了時間 at construction, so printHeader and printFooter have values
        ' from the start. The print button reruns this before each print.
        Me.s_set印刷時間帯()

        '次にクライアントFormへの参照を変数Formにセットする
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True 'ここでtrueにしておかないと、サブフォームのLoad時に参照エラーとなる

        'まずコントロールへのアイテムセットを!
        Dim list As List(Of cItemData) = MyBase.CreateControlList

        'コントロールの値セット
        initControls()

        'クライアントFormのSubクラスへのイベントAddhandler
        AddHandler_Sub()
        ' This is cleared last, so selection changes made while the form is built do not trigger
        ' rebuilds.
        mIs初期化中 = False
    End Sub
    ''' <summary>
    ''' The print window is always 12 hours from the ini start hour and wraps past midnight. For
    ''' example, a start of 20 gives "20:00"–"08:00". This runs again before each print, so ini
    ''' changes take effect without reopening the screen.
    ''' </summary>
    Private Sub s_set印刷時間帯()
        Dim work As Integer
        ' The 12-hour span must match oJikanSu in printHeader, which draws 12 hour columns from
        ' the same start hour.
        Dim outTime As Integer = 12
        Dim startTime As Integer = fc.ToInt(Trim(PropIni.PrintOption日常業務_デイスケジュール_印刷開始時間), False)
        ' Zero-padded to two digits, so a start of 8 gives "08:00". The padding is what lets
        ' loadAndSort_月間実績スケジュール compare the start and end strings by hour.
        m印刷_開始時間 = String.Format("{0,2:00}", startTime) & ":00"
        ' Reads the same ini value as startTime and adds the span. For example, 14 + 12 = 26,
        ' which wraps to 2 and gives "02:00", while 6 + 12 = 18 gives "18:00" with no wrap.
        work = fc.ToInt(Trim(PropIni.PrintOption日常業務_デイスケジュール_印刷開始時間), False) + outTime
        ' One subtraction of 24 is enough for start hours 0 to 23, whose sums run from 12 to 35.
        If 24 <= work Then work -= 24
        m印刷_終了時間 = String.Format("{0,2:00}", work) & ":00"
    End Sub
    ''' <summary>
    ''' Runs once from the constructor while mIs初期化中 is still True, so every SelectedIndex or
    ''' SelectedItem set here leaves the schedule alone. It clears the count labels and sets the
    ''' target date, the sort, staff and floor combos, the reading selector and the colour captions.
    ''' It then wires the service-type button.
    ''' </summary>
    Private Sub initControls()
        With クライアントForm
            .lbl件数_アクシデント.Text = ""
            .lbl件数_クレーム.Text = ""
            .lbl件数_ヒヤリハット.Text = ""
            .lbl件数_全イベント.Text = ""
            .lbl件数_全スケジュール.Text = ""
            .lbl件数_報告と連絡.Text = ""
            '対象年月日セット
            .My対象年月日1._My日付 = fc.d日付関係.当日(False)

            Dim htname As Integer
            ' The saved sort order is read as an integer and later compared as a string with each
            ' item's key. A match therefore needs the ini to hold the enum's integer value.
            htname = fc.ToInt(PropIni.画面_日常業務_デイスケジュール_表示順, False)
            '表示順コンボボックスセット
            .zBase表示順.Visible = True
            ' The sort panel's right edge sits 26 pixels past the view's right edge, and its
            ' bottom sits one pixel below the living-search panel's bottom. This must run before
            ' the next line, which places the living-search panel from the sort panel's new
            ' position.
            .zBase表示順.Location = New Point(.Myビュー_日常業務デイ1.Left + .Myビュー_日常業務デイ1.Width + 26 - .zBase表示順.Width,
                                        .zBase居住検索条件.Top + .zBase居住検索条件.Height + 1 - .zBase表示順.Height)

            ' Places the living-search panel 10 pixels left of the sort panel and 4 pixels higher.
            .zBase居住検索条件.Location = New Point(.zBase表示順.Left - 10 - .zBase居住検索条件.Width, .zBase表示順.Top - 4)
            With .cmb表示順.Items
                ' The time-order item has the empty key. Every other item carries its enum value,
                ' so casting its key gives the member.
                .Add(New cComboData("(現在の時間順)", ""))
                .Add(New cComboData(enデイスケジュール_表示順.利用者名順.ToString, enデイスケジュール_表示順.利用者名順))
                ' The edition decides the choices. The combined edition gets 訪介 and 訪看 as separate
                ' items. The small-scale edition gets a single 訪問 item mapped to 訪問介護優先. Any other
                ' edition offers only time order and user-name order.
                If fc_.Is複合型サービス版_認証済み Then
                    '--- 訪介優先がトップ
                    .Add(New cComboData("訪介優先", enデイスケジュール_表示順.訪問介護優先))
                    .Add(New cComboData("訪看優先", enデイスケジュール_表示順.訪問看護優先))
                    .Add(New cComboData(enデイスケジュール_表示順.通い優先.ToString, enデイスケジュール_表示順.通い優先))
                    .Add(New cComboData(enデイスケジュール_表示順.宿泊優先.ToString, enデイスケジュール_表示順.宿泊優先))
                    .Add(New cComboData(enデイスケジュール_表示順.前泊優先.ToString, enデイスケジュール_表示順.前泊優先))
                ElseIf fc.Is小規模多機能版_認証済み Then
                    '--- 訪問優先がトップ
                    .Add(New cComboData("訪問優先", enデイスケジュール_表示順.訪問介護優先))
                    .Add(New cComboData(enデイスケジュール_表示順.通い優先.ToString, enデイスケジュール_表示順.通い優先))
                    .Add(New cComboData(enデイスケジュール_表示順.宿泊優先.ToString, enデイスケジュール_表示順.宿泊優先))
                    .Add(New cComboData(enデイスケジュール_表示順.前泊優先.ToString, enデイスケジュール_表示順.前泊優先))
                End If
                If fc_.Is複合型サービス版_認証済み OrElse fc.Is小規模多機能版_認証済み Then
                    ' Short-term orders are offered only in service-provision mode of those two
                    ' editions. Adding them also moves the sort panel and sets the panel and combo
                    ' to fixed widths, so the longer item texts fit.
                    If fc.Isサービス提供モード Then
                        .Add(New cComboData(enデイスケジュール_表示順.短期利用の宿泊優先.ToString, enデイスケジュール_表示順.短期利用の宿泊優先))
                        .Add(New cComboData(enデイスケジュール_表示順.短期利用の前泊優先.ToString, enデイスケジュール_表示順.短期利用の前泊優先))
                        ' The keys 9 and 10 are the integer values of 宿泊と短期利用宿泊優先 and 前泊と短期利用前泊優先.
                        ' Every key here is cast back to the enum when the view is rebuilt, and
                        ' saved to the ini file. Inserting enum members would shift both.
                        .Add(New cComboData("宿泊＋短期宿泊", 9))
                        .Add(New cComboData("宿泊前泊＋短期前泊", 10))

                        クライアントForm.zBase表示順.Left = 600
                        クライアントForm.zBase表示順.Width = 214
                        クライアントForm.cmb表示順.Width = 154
                    End If
                End If
            End With
            ' If no item's key matches the saved value, the first item "(現在の時間順)" stays selected.
            ' That item's key is "", so it is also what a time-order setting comes back as.
            Dim selected As Object = .cmb表示順.Items.Item(0)
            Dim li As cComboData
            For Each li In .cmb表示順.Items
                If CStr(htname) = li.内部キー Then
                    selected = li
                    Exit For
                End If
            Next
            .cmb表示順.SelectedItem = selected

            '担当者コンボボックスセット
            With .cmb担当者.Items
                ' Cleared first, then "(全員)" with key "" goes in at index 0. The loader reads key
                ' "" as no staff filter.
                .Clear()
                .Add(New cComboData("(全員)", ""))
                ' Null cache entries are skipped. A listed staff member shows surname and given
                ' name and has SyokuinCode as key. When a new user line is made, the loader
                ' compares that key with the user's TantosyaId.
                For Each le As cデータ_ログイン In mCashManager.mSyokuinJoho
                    Dim FK_担当者 As String = ""
                    Dim 担当者名 As String = ""
                    If le Is Nothing Then
                        Continue For
                    End If
                    With le
                        ' Only staff with a 43 or 46 assignment are listed as persons in charge.
                        If "" = .GetTantoService(43) _
                        AndAlso "" = .GetTantoService(46) Then
                            Continue For
                        End If

                        FK_担当者 = .SyokuinCode
                        担当者名 = .Sei & " " & .Mei
                    End With
                    .Add(New cComboData(担当者名, FK_担当者))
                Next
            End With
            ' Index 0 is "(全員)", so the screen starts without a staff filter.
            .cmb担当者.SelectedIndex = 0

            '建物またはフロアコンボボックスの選択肢を作る
            Call cデータ_NewType_登録_部屋情報.Make建物区分Combo(mCashManager.mRoom, .cmbフロア情報)
            ' The floor combo's selected key is read by is居住モードで表示する and by the print header, and
            ' both treat key "" as every floor.
            .cmbフロア情報.SelectedIndex = 0 '「（全室）」と解釈する

            ' The living-search panel, which holds the floor combo, is shown only in living mode.
            ' That is also the only mode in which the loader and the print header read the floor
            ' filter.
            If fc.Is居住モード Then
                .zBase居住検索条件.Visible = True
            Else
                .zBase居住検索条件.Visible = False
            End If

            '報告/連絡セット
            .MyGradSelectList1.Refresh()
            'よみインデックスセット
            .MySelectYomi1.SelectYomi(mYomi)
            .MySelectYomi1.Refresh()

            'DB値読込み
            readDB値()
            ' This handler is guarded by mIsIgnoreEvent rather than the initialising flag.
            AddHandler クライアントForm.Myサービス種類ボタン1.btnサービス種類Click, AddressOf クライアントForm_btnサービス種類Click
        End With
    End Sub
    ''' <summary>
    ''' Reads the settings table and uses only its first row to set the four colour captions. These
    ''' captions explain the 緑, 赤 and 青 colour codes that List2MySelectList turns into text colours,
    ''' with black for anything else.
    ''' </summary>
    Private Sub readDB値()
        Dim ado As cAdo = fc.AdoObj_Seq
        Dim adoIniJoho As cAdo = ado
        ' With no rows, the EOF check leaves the labels as the form designed them.
        adoIniJoho.GetRs_SelectAll("M_初期値情報", "", "")
        ' A blank colour caption in the settings table falls back to the built-in label.
        If Not adoIniJoho.EOF Then
            クライアントForm.lbl_黒色.Text = IIf("" = adoIniJoho.GetString("日常業務_黒"), "通常", adoIniJoho.GetString("日常業務_黒"))
            クライアントForm.lbl_青色.Text = IIf("" = adoIniJoho.GetString("日常業務_青"), "調整中", adoIniJoho.GetString("日常業務_青"))
            クライアントForm.lbl_緑色.Text = IIf("" = adoIniJoho.GetString("日常業務_緑"), "連絡待ち", adoIniJoho.GetString("日常業務_緑"))
            クライアントForm.lbl_赤色.Text = IIf("" = adoIniJoho.GetString("日常業務_赤"), "担当者要確認", adoIniJoho.GetString("日常業務_赤"))
        End If
    End Sub


    ''' <summary>
    ''' Starts the screen, and runs again after the report dialog closes. It reveals the chosen
    ''' controls, starts the one-second clock, makes one tick at once and reloads the report list.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        With クライアントForm
            'コントロール使用可否の設定
            初期処理前_コントロール全表示(New System.Windows.Forms.Control() {.zBase居住検索条件, .Button1,
                                     .btnアクシデント, .lbl件数_アクシデント, .markアクシデント,
                                     .markクレーム, .btnクレーム, .lbl件数_クレーム,
                                     .markヒヤリハット, .btnヒヤリハット, .lbl件数_ヒヤリハット,
                                     .Myサービス種類ボタン1, .zBase支援用検索条件, .zBase表示順})
            ' Button1 is the print button. Its Click is wired to クライアントForm_btn印刷Click in
            ' AddHandler_Sub.
            .Button1.Visible = True

            .Button1.Enabled = True
            ' The service-type buttons and the support search panel are never shown together.
            .zBase支援用検索条件.Visible = fc.Is居宅支援モード
            .Myサービス種類ボタン1.Visible = Not .zBase支援用検索条件.Visible

            'リアルタイムを表示
            .Timer1.Interval = 1000
            ' With the timer enabled, クライアントForm_タイマー runs every second. On the first call
            ' mOldTime is empty, so the direct tick below rebuilds at once. On later calls, such
            ' as after the dialog, the schedule waits for the minute rule, while the report list
            ' reloads right away.
            .Timer1.Enabled = True
            クライアントForm_タイマー(Nothing, Nothing)

            'イベントリストの再作成・セット
            Renewイベントリスト()
        End With
    End Sub
    ''' <summary>
    ''' Loads the report entries for the target date, ordered by time and then by Seq番号. The date
    ''' fills the {0} placeholder in western YMD form, and the unused keys stay empty.
    ''' </summary>
    Sub Renewイベントリスト()
        With クライアントForm
            InvokeMakeList("[年月日] = '{0}'",
                           fc.d日付関係.西暦YMD(.My対象年月日1._My日付),
                           "", "", "",
                           "[時刻], [Seq番号]")
        End With
    End Sub
    ''' <summary>
    ''' Fills the placeholders of findStr with key1 to key4 through String.Format, so findStr must
    ''' be a valid format string whose placeholders are {0} to {3}. It then loads the matching
    ''' T_日常業務_報告連絡 rows into mViewList and redraws the side list from them.
    ''' </summary>
    Public Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")
        Dim find As String = ""
        mViewList = cデータ_基本.MakeList(Of cデータ_日常業務_報告と連絡)("T_日常業務_報告連絡",
               String.Format(findStr, key1, key2, key3, key4), orderStr, find, Nothing)

        List2MySelectList()
    End Sub
    ''' <summary>
    ''' Rebuilds the side list from mViewList. Each entry becomes one item: the time as HH:MM (blank
    ''' when the entry has none), the category or the user name, and a square marker. The item's key
    ''' is the entry's 更新キー, which the double-click handler uses to find the entry again.
    ''' </summary>
    Private Sub List2MySelectList()
        Dim 内部キー As String = ""
        With クライアントForm.MyGradSelectList1

            Dim m As cComboData
            .ListIndex = -1
            .ListClear()

            Dim addApos As Integer
            addApos = 0
            Dim addLow As Integer
            addLow = 0
            Dim addIja As Integer
            addIja = 0
            Dim addIjb As Integer
            addIjb = 0
            Dim l As Integer

            ' An empty array skips the loop, and both count labels then show 0.
            For l = 0 To mViewList.Length - 1
                Dim fontsize As Integer = 40
                Dim バックカラー幅 As Integer = 130
                Dim 表示文字 As String = ""
                Dim 表示テキスト2 As String = ""
                Dim 表示テキスト5 As String = ""
                Dim fontColor As Color = Color.Black
                Dim backColor As Color = Color.FromArgb(200, 200, 200)
                With mViewList(l)
                    表示文字 = ""
                    If Not isNullDate(.時刻) Then
                        表示文字 = fc.d日付関係.時間HM(.時刻, False)
                    End If

                    表示テキスト2 = .分類

                    ' Entries marked for user display show the client's name instead of the
                    ' category.
                    If "利用者名" = .表示区分 Then
                        表示テキスト2 = .姓名
                    End If
                    ' Colour codes map to fixed colours: 緑 to (0,128,0), 赤 to (192,0,0) and 青 to
                    ' (0,0,192). Any other value, including an empty one, keeps black.
                    If "緑" = .表示色 Then
                        fontColor = Color.FromArgb(0, 128, 0)
                    ElseIf "赤" = .表示色 Then
                        fontColor = Color.FromArgb(192, 0, 0)
                    ElseIf "青" = .表示色 Then
                        fontColor = Color.FromArgb(0, 0, 192)
                    End If
                    表示テキスト5 = "■"

                    内部キー = .更新キー
                End With
                ' The entry's colour is passed only with the second text. The time is always
                ' passed with black, and the key is the last argument.
                m = New cComboData(表示文字,
                                   Color.Black, 1,
                                   表示テキスト2, fontColor, fontsize,
                                   表示テキスト5, backColor, バックカラー幅, 内部キー)
                .ListAdd(m)
            Next
            '２段あたりの行頭設定。反復のときは ListIndex=.List.Count-1
            ._My行頭Index = .List.Count - 0
            .Refresh()

            クライアントForm.lbl件数_報告と連絡.Text = "" & .List.Count & " 件"
            クライアントForm.lbl件数_全イベント.Text = "計" & .List.Count & " 件"
        End With
    End Sub
    ''' <summary>
    ''' Lists in the provider combo only those cached offices that occur in the current view, in the
    ''' cache's order, after "(全事業所)". Its only caller is the timer, after a rebuild, so it sees the
    ''' view just built. The list is rebuilt only when the target date has changed since the last
    ''' build.
    ''' </summary>
    Private Sub makeCmbサービス事業者()
        'リストに登場する事業所集合を作る
        With クライアントForm
            Dim listSu As Integer = -1
            If .Myビュー_日常業務デイ1.Items IsNot Nothing Then
                listSu = .Myビュー_日常業務デイ1.Items.Count
            End If
            ' The provider list holds only the offices in the current view. It is rebuilt only
            ' when the target date changes.
            If Not isNullDate(mMakeComboJigyosyoByDate) AndAlso mMakeComboJigyosyoByDate = .My対象年月日1._My日付 Then
                '現在の対象年月日と同じならコンボ作成済みなんで作成の必要なし
            Else
                ' Records the date first, so later ticks on the same date skip this block.
                mMakeComboJigyosyoByDate = .My対象年月日1._My日付
                If .Myビュー_日常業務デイ1.Items IsNot Nothing Then
                    mOldビュー件数 = .Myビュー_日常業務デイ1.Items.Count
                End If
                ' Collects every provider key found in the view's schedule lists. Placeholder
                ' lines have empty lists and add nothing. Below, a Find result of "" is taken to
                ' mean the key is absent.
                Dim 事業所集合 As New cSqlString
                Dim dataView As Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data
                For Each dataView In .Myビュー_日常業務デイ1.Items
                    Dim data As c月間DB_データ
                    For Each data In dataView.スケジュール_リスト
                        事業所集合.Add(data.FK_サービス事業所, True, "", ",", "")
                    Next
                Next
                Dim selectedCombo As cComboData = Nothing
                If .cmbサービス提供事業者.SelectedItem IsNot Nothing Then
                    selectedCombo = CType(.cmbサービス提供事業者.SelectedItem, cComboData)
                End If
                With .cmbサービス提供事業者.Items
                    .Clear()
                    Dim ALL As New cComboData("(全事業所)", "")
                    .Add(ALL)
                    selectedCombo = ALL

                    Dim com As cComboData
                    Dim j As cCashJigyosyo
                    ' Offices come from the cache in its own order. Null entries and offices with
                    ' no schedule in the view are left out.
                    For Each j In mCashManager.mJigyosyoJoho_V2
                        Dim FK_事業所 As String = ""
                        Dim 事業所名 As String = ""
                        If j Is Nothing Then Continue For
                        With j
                            If "" = 事業所集合.Find(.PK_サービス事業者) Then Continue For

                            FK_事業所 = .PK_サービス事業者
                            事業所名 = .名称
                        End With
                        com = New cComboData(事業所名, FK_事業所)
                        If selectedCombo IsNot Nothing AndAlso selectedCombo.内部キー = j.PK_サービス事業者 Then
                            selectedCombo = com
                        End If
                        .Add(com)
                    Next
                End With
                ' A change of selected index here raises SelectedIndexChanged. Its handler
                ' rebuilds the schedule unless mIs初期化中 is set.
                If selectedCombo IsNot Nothing Then .cmbサービス提供事業者.SelectedItem = selectedCombo Else .cmbサービス提供事業者.SelectedIndex = 0
            End If
        End With
    End Sub

    ''' <summary>
    ''' Drops the form reference. クライアントForm_最小化 checks for Nothing, so a later VisibleChanged event
    ''' returns at once.
    ''' </summary>
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Nothing
    End Function

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function

    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Runs on every VisibleChanged of the form. The shared category list is shown while the form
    ''' is visible and hidden otherwise.
    ''' </summary>
    Private Sub クライアントForm_最小化(sender As Object, e As System.EventArgs)
        If クライアントForm Is Nothing Then Exit Sub

        If クライアントForm.Visible Then
            カテゴリ別共通リスト_通常表示()
            Exit Sub
        End If

        カテゴリ別共通リスト_非表示()
    End Sub
    ''' <summary>
    ''' Wires the form's events to this class. The target-date text change and the sort combo both
    ''' go to クライアントForm_対象日Change, which tells them apart by sender. The service-type button is
    ''' wired separately at the end of initControls.
    ''' </summary>
    Private Sub AddHandler_Sub()
        With Me.クライアントForm
            AddHandler .VisibleChanged, AddressOf クライアントForm_最小化
            AddHandler .Timer1.Tick, AddressOf クライアントForm_タイマー
            AddHandler .My対象年月日1._MyTextChanged, AddressOf クライアントForm_対象日Change
            AddHandler .cmb担当者.SelectedIndexChanged, AddressOf クライアントForm_cmb担当者Click
            AddHandler .cmbサービス提供事業者.SelectedIndexChanged, AddressOf クライアントForm_cmbサービス提供事業者Click

            AddHandler .MySelectYomi1._MySelectYomi, AddressOf クライアントForm_よみChange

            AddHandler .btn報告と連絡.Click, AddressOf クライアントForm_btn報告と連絡Click
            AddHandler .MyGradSelectList1._MyListDoubleClick, AddressOf クライアントForm_SelectList報告と連絡DoubleClick

            AddHandler .Myビュー_日常業務デイ1._My氏名DoubleClick, AddressOf クライアントForm_Myビュー_氏名DoubleClick
            AddHandler .Myビュー_日常業務デイ1._My背景DoubleClick, AddressOf クライアントForm_Myビュー_背景DoubleClick
            AddHandler .Myビュー_日常業務デイ1._MyスケジュールDoubleClick, AddressOf クライアントForm_Myビュー_スケジュールDoubleClick

            AddHandler .btn文字色説明設定.Click, AddressOf クライアントForm_btn文字色説明設定Click

            AddHandler .Button1.Click, AddressOf クライアントForm_btn印刷Click

            AddHandler .cmbフロア情報.SelectedIndexChanged, AddressOf クライアントForm_cmb建物またはフロアClick
            AddHandler .cmb表示順.SelectedIndexChanged, AddressOf クライアントForm_対象日Change
        End With
    End Sub
    ''' <summary>
    ''' Reads the sort order from the selected combo item and rebuilds the screen view. The returned
    ''' list is discarded, because with is画面ビューの作成 True the loader hands the list to the view
    ''' itself. The "日中" argument is not used for screen builds.
    ''' </summary>
    Private Sub s_スケジュール再作成()
        Dim fto As enデイスケジュール_表示順 = CType(fc.ToInt(CType(クライアントForm.cmb表示順.SelectedItem, cComboData).内部キー, False), enデイスケジュール_表示順)
        loadAndSort_月間実績スケジュール(True, クライアントForm.My対象年月日1._My日付, fto, "日中")
    End Sub
    ''' <summary>
    ''' Finds the double-clicked item's entry by 更新キー and opens the report dialog on it. The first
    ''' match wins, and an item with no match opens nothing.
    ''' </summary>
    Private Sub クライアントForm_SelectList報告と連絡DoubleClick(Index As Integer, ByRef obj As cComboData)
        Dim data As cデータ_日常業務_報告と連絡
        For Each data In mViewList
            If obj.内部キー = data.更新キー Then
                Run.日常業務吹き出し_データ = data
                'ここでダイアログ実行
                Run.Show利用者一覧リスト付き_ダイアログ(New c日常業務吹き出し_報告と連絡, True, False, False)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' The background double-click user and time are consumed once and cleared, so a later button
    ''' press does not reuse them. Priority is: double-clicked background, then clicked user, then
    ''' clicked schedule, which also fills in the report text.
    ''' </summary>
    Private Sub クライアントForm_btn報告と連絡Click(sender As Object, e As System.EventArgs)
        Dim fk_riyosya As String = m背景DoubleClick時のFK_利用者
        m背景DoubleClick時のFK_利用者 = ""
        Dim clickTime As DateTime = m背景DoubleClick時の時刻
        m背景DoubleClick時の時刻 = Nothing

        ' A new empty entry is made each time. The dialog reads Run.日常業務吹き出し_データ, so the fields
        ' set below become its starting values.
        Run.日常業務吹き出し_データ = New cデータ_日常業務_報告と連絡
        With Run.日常業務吹き出し_データ
            If "" <> fk_riyosya Then
                .FK_利用者 = fk_riyosya
                ' The time part of the click is cut to HH:MM for the report.
                .時刻 = DateJp.CDate(fc.d日付関係.時間HM(clickTime, False))
            ElseIf "" <> クライアントForm.Myビュー_日常業務デイ1.Click利用者 Then
                .FK_利用者 = クライアントForm.Myビュー_日常業務デイ1.Click利用者
            ElseIf クライアントForm.Myビュー_日常業務デイ1.Clickスケジュール IsNot Nothing Then
                Dim s As c月間DB_データ = クライアントForm.Myビュー_日常業務デイ1.Clickスケジュール
                .FK_利用者 = クライアントForm.Myビュー_日常業務デイ1.Clickスケジュール.FK_利用者
                Dim 報告内容 As String = ""
                With s
                    ' Types 6 to 9 become a tagged line. 面会, 受診 and 外出 show start and end times,
                    ' while 外泊 shows dates with weekdays and times, since a stay can run over
                    ' days. Each line ends with the code name.
                    If 6 = fc.ToInt(.対象_サービス種類, False) OrElse 7 = fc.ToInt(.対象_サービス種類, False) OrElse 8 = fc.ToInt(.対象_サービス種類, False) OrElse 9 = fc.ToInt(.対象_サービス種類, False) Then
                        If 6 = fc.ToInt(.対象_サービス種類, False) Then
                            '面会
                            報告内容 &= "【面会】" & fc.d日付関係.時間HM(.サービス開始日時, False) & " ～ " & fc.d日付関係.時間HM(.サービス終了日時, False) & " " & .対象_サービスコード名称
                        ElseIf 7 = fc.ToInt(.対象_サービス種類, False) Then
                            '受診
                            報告内容 &= "【受診】" & fc.d日付関係.時間HM(.サービス開始日時, False) & " ～ " & fc.d日付関係.時間HM(.サービス終了日時, False) & " " & .対象_サービスコード名称
                        ElseIf 8 = fc.ToInt(.対象_サービス種類, False) Then
                            '外出
                            報告内容 &= "【外出】" & fc.d日付関係.時間HM(.サービス開始日時, False) & " ～ " & fc.d日付関係.時間HM(.サービス終了日時, False) & " " & .対象_サービスコード名称
                        Else
                            '外泊
                            報告内容 &= "【外泊】" & fc.d日付関係.和暦MM月DD日_曜日空白HH_colon_MM(.サービス開始日時) & " ～ " & fc.d日付関係.和暦MM月DD日_曜日空白HH_colon_MM(.サービス終了日時) & " " & .対象_サービスコード名称
                        End If
                    Else
                        ' In the small-scale edition, types 73 and 75 and an Intサービス種類 of 77 get a
                        ' short type name plus a sub-kind tag: 1 gives 通い, 2 gives 訪介 or 訪問 by
                        ' edition, 6 gives 訪看 and 3 gives 宿泊. Any other sub-kind adds no tag, and
                        ' other types use the display name.
                        If fc.Is小規模多機能版_認証済み AndAlso
                            (73 = fc.ToInt(.対象_サービス種類, False) OrElse 75 = fc.ToInt(.対象_サービス種類, False) OrElse 77 = .Intサービス種類) Then
                            報告内容 &= "【"
                            報告内容 &= c請求_基本.Getサービス種類名称(.対象_サービス種類, en.Getサービス種類名称_オプション.短縮名, False)
                            Select Case fc.ToInt(.対象_7X_小規模多機能_サービス種別, False)
                                Case 1
                                    報告内容 &= "（通い）"
                                Case 2
                                    If fc_.Is複合型サービス版_認証済み Then
                                        報告内容 &= "（訪介）"
                                    Else
                                        報告内容 &= "（訪問）"
                                    End If
                                Case 6
                                    報告内容 &= "（訪看）"
                                Case 3
                                    報告内容 &= "（宿泊）"
                            End Select
                            報告内容 &= "】"
                        Else
                            報告内容 &= .getデイスケジュール表示_サービス名称
                        End If
                        ' Period schedules show only the start and end day numbers, each followed
                        ' by 日. Other schedules show the date with start and end times.
                        If .Is期間あり_スケジュール Then
                            報告内容 &= fc.d日付関係.日付D_Int(.サービス開始日時) & "日 ～ " & fc.d日付関係.日付D_Int(.サービス終了日時) & "日   "
                        Else
                            報告内容 &= fc.d日付関係.和暦MD(.サービス開始日時, False) & " " & fc.d日付関係.時間HM(.サービス開始日時, False) & " ～ " & fc.d日付関係.時間HM(.サービス終了日時, False) & "   "
                        End If
                        報告内容 &= vbCrLf & "事業所名：" & .表示用_事業所名(.対象_サービス種類) & " TEL：" & .表示用_事業所TEL
                    End If
                    報告内容 &= vbCrLf & "---------------------------------------------------" & vbCrLf
                End With

                ' Only the schedule branch sets report text. The background and clicked-user
                ' branches leave the new entry's text as it was created.
                .報告連絡内容 = 報告内容
            End If
            ' Preselects the user in the side list so the dialog opens on them.
            If "" <> .FK_利用者 Then
                m利用者リスト.UnSelectRiyosyaList()
                mFirstCare_共通情報.Selected利用者Key = .FK_利用者
            End If
        End With
        Run.Show利用者一覧リスト付き_ダイアログ(New c日常業務吹き出し_報告と連絡, True, False, False)
    End Sub
    ''' <summary>
    ''' Opens the caption dialog modally over the form. Only an OK result copies its four texts into
    ''' the labels, and any other result leaves them unchanged.
    ''' </summary>
    Private Sub クライアントForm_btn文字色説明設定Click(sender As Object, e As System.EventArgs)
        Dim f As New d文字色説明設定
        With Me.クライアントForm
            If f.ShowDialog(Me.クライアントForm) = DialogResult.OK Then
                .lbl_黒色.Text = f.txt_黒色.Text
                .lbl_青色.Text = f.txt_青色.Text
                .lbl_緑色.Text = f.txt_緑色.Text
                .lbl_赤色.Text = f.txt_赤色.Text
            End If
        End With
    End Sub
    Private mIsIgnoreEvent As Boolean
    Private Sub クライアントForm_btnサービス種類Click(sender As Object, e As System.EventArgs)
        If mIsIgnoreEvent Then Exit Sub
        s_スケジュール再作成()
    End Sub
    ''' <summary>
    ''' Holding Shift sets a static flag on c日常業務吹き出し_共通 before the dialog opens. The user then
    ''' comes from the view's Click利用者 inside the shared button handler, not from SelectedFK_利用者.
    ''' </summary>
    Private Sub クライアントForm_Myビュー_氏名DoubleClick(sender As Myビュー_日常業務デイ, SelectedFK_利用者 As String)
        If My.Computer.Keyboard.ShiftKeyDown Then
            c日常業務吹き出し_共通.Is初期値_時刻セットしない = True
        End If
        クライアントForm_btn報告と連絡Click(Nothing, Nothing)
    End Sub
    Private m背景DoubleClick時のFK_利用者 As String
    Private m背景DoubleClick時の時刻 As DateTime
    ''' <summary>
    ''' An empty user key is ignored. Otherwise the user and the click time are parked in fields
    ''' that the shared button handler reads once and clears.
    ''' </summary>
    Private Sub クライアントForm_Myビュー_背景DoubleClick(sender As Myビュー_日常業務デイ, SelectedFK_利用者 As String, Click時刻 As Date)
        If "" = SelectedFK_利用者 Then Exit Sub

        m背景DoubleClick時のFK_利用者 = SelectedFK_利用者
        m背景DoubleClick時の時刻 = Click時刻
        クライアントForm_btn報告と連絡Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The clicked schedule reaches the button handler through the view's Clickスケジュール, so the
    ''' parameter is not read here.
    ''' </summary>
    Private Sub クライアントForm_Myビュー_スケジュールDoubleClick(sender As Myビュー_日常業務デイ, Selectedスケジュール As c月間DB_データ)
        クライアントForm_btn報告と連絡Click(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Any close other than a delete reloads the screen, because the report list may have changed.
    ''' </summary>
    Public Overrides Sub 利用者一覧リスト付き_ダイアログ_Closed() '後始末
        If Run.利用者一覧リスト付き_ダイアログ_戻り値 <> en.吹き出し_戻り値.削除 Then
            'DBが更新されてれば子供のリストがまちがっている。クライアントのLoad
            クライアントForm_Myプログラム開始()
        End If
    End Sub
    ''' <summary>
    ''' Handles both the target-date change and the sort change. After the initialising check, it
    ''' empties mOldTime so the direct timer call rebuilds at once, points the view at the new date
    ''' first, and then reloads the report list for that date.
    ''' </summary>
    Private Sub クライアントForm_対象日Change(sender As Object, e As EventArgs)
        If mIs初期化中 Then
            Exit Sub
        End If
        ' Only a change of sort order is saved to the ini. Any other trigger, such as a date
        ' change, resets the provider filter to all before rebuilding.
        If sender.Equals(クライアントForm.cmb表示順) Then
            PropIni.画面_日常業務_デイスケジュール_表示順 = CType(CType(sender, System.Windows.Forms.ComboBox).SelectedItem, cComboData).内部キー
        Else
            ' When this changes the selected index, the provider combo's own handler also runs and
            ' rebuilds the schedule.
            If 0 < クライアントForm.cmbサービス提供事業者.Items.Count Then
                クライアントForm.cmbサービス提供事業者.SelectedIndex = 0
            End If
        End If
        ' Clearing this makes the timer call just below rebuild immediately, rather than waiting
        ' for the next minute.
        mOldTime = Nothing
        With クライアントForm
            ' The view must know the new date before the rebuild. The provider combo is refreshed
            ' by the tick, because its recorded date no longer matches.
            .Myビュー_日常業務デイ1.対象日 = .My対象年月日1._My日付
        End With
        クライアントForm_タイマー(Nothing, Nothing)
        Renewイベントリスト()
        クライアントForm.My対象年月日1.Focus()
    End Sub
    ''' <summary>
    ''' Staff, provider, reading and floor changes rebuild at once and leave mOldTime alone, so the
    ''' minute rebuild keeps its own timing. After the rebuild, focus moves to the schedule view.
    ''' </summary>
    Private Sub クライアントForm_cmb担当者Click(sender As Object, e As EventArgs)
        If mIs初期化中 Then
            Exit Sub
        End If
        s_スケジュール再作成()
        クライアントForm.baseビュー_日常業務.Focus()
    End Sub
    Private Sub クライアントForm_cmbサービス提供事業者Click(sender As Object, e As EventArgs)
        If mIs初期化中 Then
            Exit Sub
        End If
        s_スケジュール再作成()
        クライアントForm.baseビュー_日常業務.Focus()
    End Sub
    ''' <summary>
    ''' The reading selector rebuilds like the combos but leaves focus where it is.
    ''' </summary>
    Private Sub クライアントForm_よみChange(yomiIndex As Integer)
        If mIs初期化中 Then
            Exit Sub
        End If
        s_スケジュール再作成()
    End Sub

    ''' <summary>
    ''' The floor key matters only in living mode, where is居住モードで表示する reads it for each new user
    ''' line.
    ''' </summary>
    Private Sub クライアントForm_cmb建物またはフロアClick(sender As Object, e As System.EventArgs)
        If mIs初期化中 Then
            Exit Sub
        End If
        s_スケジュール再作成()
        クライアントForm.baseビュー_日常業務.Focus()
    End Sub

    ''' <summary>
    ''' Time of the last timer rebuild. Setting it to Nothing makes the next tick rebuild at once,
    ''' which クライアントForm_対象日Change relies on.
    ''' </summary>
    Private mOldTime As DateTime = Nothing
    Private mOldTime_Data As DateTime = Nothing
    ''' <summary>
    ''' Set by loadAndSort_月間実績スケジュール for the whole of any load, screen or print, and cleared in its
    ''' Finally block.
    ''' </summary>
    Private mIsスケジュール再作成中 As Boolean
    ''' <summary>
    ''' Runs every second. It updates the clock panel and rebuilds the view at most once a minute.
    ''' After a rebuild it resets the time axis and the provider combo. On every tick it recounts
    ''' the view's schedules.
    ''' </summary>
    Private Sub クライアントForm_タイマー(sender As Object, e As EventArgs)
        ' Ticks come every second. Skipping while a rebuild runs stops a second rebuild from
        ' starting on top of the first.
        If mIsスケジュール再作成中 Then Exit Sub
        Dim work As String
        Dim isOldTimeNull As Boolean
        Dim isOldTimeNull_Data As Boolean
        Dim difSec As Long
        With Me.クライアントForm
            ' The last two characters of this string are read below as the seconds.
            work = fc.d日付関係.和暦YMDHMS(fc.d日付関係.当日(False))
            .My日付表示パネル1._My日付 = fc.d日付関係.当日(False)
            isOldTimeNull = isNullDate(mOldTime)
            isOldTimeNull_Data = isNullDate(mOldTime_Data)
            ' For example, after a rebuild at 10:15:30 the next one comes at 10:16:00, when the
            ' seconds read "00", not at 10:16:30.
            If Not isOldTimeNull Then
                difSec = DateDiff(DateInterval.Second, mOldTime, fc.d日付関係.当日(False))
                ' The rebuild runs once a minute: when 60 seconds have passed or the clock's
                ' seconds read "00". On the first tick mOldTime is empty, so it rebuilds at once.
                If difSec >= 60 Or
                    "00" = Mid(work, Len(work) - 1, 2) Then
                    '分が代わるか60秒経過
                    isOldTimeNull = True
                    'データを更新した経過
                    difSec = DateDiff(DateInterval.Second, mOldTime_Data, fc.d日付関係.当日(False))
                    If difSec >= 60 * 15 Then
                        isOldTimeNull_Data = True
                    End If
                End If
            End If
            ' After a rebuild the time axis is set to now and mOldTime is recorded. The provider
            ' combo is then refreshed against the view just built.
            If isOldTimeNull Then
                s_スケジュール再作成()
                .Myビュー_日常業務デイ1.Set時間軸(fc.d日付関係.当日(False))

                mOldTime = fc.d日付関係.当日(False)
                makeCmbサービス事業者()
            End If
            ' Counts the rows in the view as it stands, excluding living rows. Placeholder users
            ' have empty lists and add nothing.
            Dim count As Integer = 0
            If クライアントForm.Myビュー_日常業務デイ1.Items IsNot Nothing Then
                Dim dataView As Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data
                For Each dataView In クライアントForm.Myビュー_日常業務デイ1.Items
                    Dim data As c月間DB_データ
                    For Each data In dataView.スケジュール_リスト
                        With data
                            If .Is居住スケジュール Then
                                Continue For
                            End If
                        End With
                        count += 1
                    Next
                Next
            End If
            ' The format "##0" prints at least one digit, so an empty view shows 0.
            .lbl件数_全スケジュール.Text =
                "スケジュール件数：" & Format(count, "##0") & " 件"
        End With
    End Sub

    ''' <summary>
    ''' Builds the per-user list for one day. With is画面ビューの作成 True, the window comes from the view's
    ''' start hour and the result is pushed into the view. With False, the print window is used and
    ''' the view is left alone. Steps run in this order: shared sort fields, month cache, window,
    ''' SQL filter, monthly records, schedule rows, medical rows, living rows, small-scale rows,
    ''' placeholders, sort, merge, reorder, and removal of users.
    ''' </summary>
    Private Function loadAndSort_月間実績スケジュール(is画面ビューの作成 As Boolean, i対象年月日 As DateTime, i表示順_小規模多機能も考慮 As enデイスケジュール_表示順, Optional i時間帯 As String = "日中") As List(Of Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data)
        ' Set before anything else, so timer ticks skip while this runs. The Finally block clears
        ' it even after an error.
        mIsスケジュール再作成中 = True
        Dim viewList As New List(Of Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data)
        Try
            m画面_対象年月日 = i対象年月日
            m画面_表示順_小規模多機能や複合型サービス = i表示順_小規模多機能も考慮
            m画面_選択済み_サービス種類 = クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類

            ' Living schedule info is loaded per month. It is rebuilt only when the target date
            ' moves into another month.
            If m利用者_スケジュール情報 Is Nothing OrElse m利用者_スケジュール情報.対象年月_開始日 <> fc.d日付関係.月初(i対象年月日) Then
                ' The cache is keyed by the month's first day. A move from the 31st to the 1st of
                ' the next month therefore forces a reload, while moves within a month reuse the
                ' cache.
                m利用者_スケジュール情報 = New cデータ_利用者_スケジュール情報(fc.d日付関係.西暦YM_Int(i対象年月日), True)
            End If
            Dim start As DateTime = Nothing
            Dim end_ As DateTime = Nothing
            ' For a print build with a band other than "日中", start and end_ keep their empty
            ' value. Every print call here passes "日中".
            If is画面ビューの作成 Then
                ' The screen window runs from the view's start hour to one second before that hour
                ' on the next day. For example, a start hour of 6 gives 06:00:00 to the next day's
                ' 05:59:59. A start hour of 0 means the calendar day only.
                start = DateJp.CDate(fc.d日付関係.西暦YMD(i対象年月日) & " " & クライアントForm.Myビュー_日常業務デイ1._Myビュー開始時間 & ":0:0")
                ' end_ first holds the target date at midnight. Both branches below replace it
                ' with the real window end.
                end_ = DateJp.CDate(fc.d日付関係.西暦YMD(i対象年月日)) '翌日の0:00過ぎのまで設定
                If クライアントForm.Myビュー_日常業務デイ1._Myビュー開始時間 = 0 Then
                    end_ = DateJp.CDate(fc.d日付関係.西暦YMD(end_) & " 23:59:59")
                Else
                    end_ = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.翌日または前日(end_, 1)) & " " & クライアントForm.Myビュー_日常業務デイ1._Myビュー開始時間 - 1 & ":59:59")
                End If
            Else
                If "日中" = i時間帯 Then
                    start = DateJp.CDate(fc.d日付関係.西暦YMD(i対象年月日) & " " & m印刷_開始時間)
                    ' Both times are zero-padded "HH:00", so comparing them as strings compares
                    ' the hours. An end earlier than the start means the window runs into the next
                    ' day.
                    If m印刷_終了時間 < m印刷_開始時間 Then '終了時間が開始時間より前なら終了は翌日
                        ' For example, "08:00" is less than "20:00", so a window starting at 20:00
                        ' ends at 08:00 on the next day.
                        end_ = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.翌日または前日(i対象年月日, 1)) & " " & m印刷_終了時間)
                    Else
                        end_ = DateJp.CDate(fc.d日付関係.西暦YMD(i対象年月日) & " " & m印刷_終了時間)
                    End If
                End If
            End If

            Dim list As New List(Of c月間DB_データ)
            Dim ado As cAdo = fc.AdoObj_Seq
            Dim sql As New cSqlString

            Dim where_他サービス種類 As String = ""

            Dim br_小規模多機能サービス種別 As en.小規模多機能サービス種別 = en.小規模多機能サービス種別.未定義

            ' The lower bound is the target day's midnight, not start. A row that begins before
            ' that midnight and ends after end_ matches neither Between.
            Dim start_Y_YYYYMMDD As String = fc.d日付関係.西暦YMD(i対象年月日)
            ' The database filter is coarse: anything whose start or end falls between the day's
            ' midnight and the window end. The exact overlap test is applied per row further down.
            Dim where時間 As String = String.Format("([サービス開始日時] Between '{0}' And '{1}' Or [サービス終了日時] Between '{0}' And '{1}')", start_Y_YYYYMMDD, end_)
            ' The service-type button narrows the SQL only in service-provision and living modes.
            ' In 居宅支援 mode every type is read at this stage.
            If fc.Isサービス提供モード OrElse fc.Is居住モード Then
                Dim br_サービス種類 As Integer = クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類
                ' A cast result of 未定義 means no sub-kind filter in the row checks below.
                br_小規模多機能サービス種別 = c共通_各サービス.小規模多機能.Cast擬似サービス種類_To_小規模多機能サービス種別(br_サービス種類)
                If 0 = br_サービス種類 Then
                    where_他サービス種類 = ""
                Else
                    Dim br_複合型 As Integer = 0
                    ' When a real service type (not 99) is chosen in a small-scale or combined
                    ' edition, the filter is replaced by that edition's own type codes (77/79 or
                    ' 73/68).
                    If 99 <> br_サービス種類 Then
                        If fc_.Is複合型サービス版_認証済み Then
                            br_サービス種類 = 77
                            br_複合型 = 79
                        ElseIf fc.Is小規模多機能版_認証済み Then
                            br_サービス種類 = 73
                            br_複合型 = 68
                        End If
                    End If
                    Dim ar_総合支援To新の形式 As String() = {}
                    Dim nowPvText As String = ""
                    ' For 78, the preventive and integrated-support codes are taken from type 15,
                    ' not from 78.
                    If 78 <> br_サービス種類 Then
                        ' Compares the stored type's first two characters with the chosen code and
                        ' with its preventive code. For example, choosing 15 matches rows whose
                        ' type starts with "15" or with Get居宅To予防_サービス種類(15).
                        where_他サービス種類 = "(" _
                                        & String.Format("SubString([対象_サービス種類], 1, 2) = '{0}' Or SubString([対象_サービス種類], 1, 2) = '{1}'", br_サービス種類, c請求_基本.Get居宅To予防_サービス種類(br_サービス種類))
                        ' Each integrated-support code found for the chosen type is added below as
                        ' one more Or term.
                        ar_総合支援To新の形式 = c請求_基本.Get居宅Or予防To総合支援_サービス種類すべて(br_サービス種類.ToString("00"))
                    Else
                        where_他サービス種類 = "(" _
                               & String.Format("SubString([対象_サービス種類], 1, 2) = '{0}' Or SubString([対象_サービス種類], 1, 2) = '{1}'", br_サービス種類, c請求_基本.Get居宅To予防_サービス種類("15"))
                        ar_総合支援To新の形式 = c請求_基本.Get居宅Or予防To総合支援_サービス種類すべて("15")
                    End If

                    If 0 < ar_総合支援To新の形式.Length Then
                        For Each nowPvText In ar_総合支援To新の形式
                            where_他サービス種類 &= String.Format(" Or SubString([対象_サービス種類], 1, 2) = '{0}'", nowPvText)
                        Next
                    End If
                    ' In small-scale and combined editions the terms also accept br_複合型 (68 or 79)
                    ' and its preventive code.
                    If fc_.Is複合型サービス版_認証済み OrElse fc.Is小規模多機能版_認証済み Then
                        where_他サービス種類 &= String.Format(" Or SubString([対象_サービス種類], 1, 2) = '{0}' Or SubString([対象_サービス種類], 1, 2) = '{1}'",
                                                               br_複合型, c請求_基本.Get居宅To予防_サービス種類(br_複合型))
                    End If
                    where_他サービス種類 &= ")"
                End If
                If "" <> where_他サービス種類 Then
                    ' The type terms are joined to the time filter with And.
                    where時間 &= " And (" & where_他サービス種類 & ")"
                End If
            End If
            '＊月中に開始or終了する開始、もしくは月中に終了する予定をすべてピックアップ
            Dim rs As cAdo = ado
            Dim list_スケジュール As New List(Of c請求_月単位情報)
            ' Monthly records are read for every user whose 実績_対象年月 lies between the months of
            ' start and end_. A window inside one month reads that single month.
            Dim where月単位 As String = "([実績_対象年月] Between '" & fc.d日付関係.西暦YM_Int(start) & "' And '" & fc.d日付関係.西暦YM_Int(end_) & "')"
            rs.GetRs_SelectAll("T_実績管理_月単位情報", where月単位, "")
            Dim add As c請求_月単位情報
            While Not rs.EOF
                add = New c請求_月単位情報(rs.GetString("FK_利用者"), fc.d日付関係.西暦YM_Int(start))
                add.LoadData_Ado(ado, en.プランまたは実績.実績)

                Dim genRiyou As cCashRiyosya = mCashManager.Get利用者情報(add.FK_利用者)
                Dim hoken As cCashHokensyo = genRiyou.GetHokensyoInf(add.XX_対象年月_Date, False, "")
                ' Monthly records are kept in service-provision mode, or when the insurer entry
                ' does not mark another office.
                If fc.Isサービス提供モード OrElse Not hoken.IsTajigyosyo Then
                    ' These records feed the service-code recalculation further down, where they
                    ' are matched by user and start month.
                    list_スケジュール.Add(add)
                End If
                rs.MoveNext()
            End While
            rs.GetRs_SelectAll("T_実績管理_居宅_月間", where時間, "")

            ' Every path through this loop body calls MoveNext exactly once, either before
            ' Continue While or at the end, and that is what advances the record set. A new
            ' Continue While must do the same.
            While Not rs.EOF
                Dim dbschedule As New c月間DB_データ
                dbschedule.LoadData_Ado(ado, en.プランまたは実績.実績)
                ' Half-open overlap. A schedule that ends exactly at the window start, or starts
                ' exactly at the window end, is left out.
                If dbschedule.サービス終了日時 <= start OrElse end_ <= dbschedule.サービス開始日時 Then
                    rs.MoveNext()
                Else
                    ' 居宅支援 mode leaves out short-term kinds at this point.
                    If fc.Is居宅支援モード Then
                        If dbschedule.Is短期系 Then
                            rs.MoveNext()
                            Continue While
                        End If
                    End If

                    ' Sub-kind 3 rows are dropped only in a print build with a band other than
                    ' "日中".
                    If is画面ビューの作成 OrElse "日中" = i時間帯 Then
                    Else
                        If 3 = fc.ToInt(dbschedule.対象_7X_小規模多機能_サービス種別, False) Then
                            rs.MoveNext()
                            Continue While
                        End If
                    End If

                    ' The kana name is what both comparers sort by.
                    Dim riyousya As cCashRiyosya = mCashManager.Get利用者情報(dbschedule.FK_利用者)
                    dbschedule.氏名_カナ = riyousya.KanaSei & " " & riyousya.KanaMei
                    ' The insurer entry is taken at the schedule's start. In 居宅支援 mode, a user
                    ' whose entry marks another office is dropped.
                    Dim hoken As cCashHokensyo = riyousya.GetHokensyoInf(dbschedule.サービス開始日時, False, "")
                    If fc.Is居宅支援モード AndAlso hoken.IsTajigyosyo Then
                        rs.MoveNext()
                        Continue While
                    End If
                    'サービス提供モードで自事業所でないのは表示しない
                    If fc.Isサービス提供モード Then
                        ' Both modes keep only rows whose office equals the own office for that
                        ' row's service type.
                        If dbschedule.FK_サービス事業所 <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(dbschedule.対象_サービス種類) Then
                            rs.MoveNext()
                            Continue While
                        End If
                    ElseIf fc.Is居住モード Then
                        If dbschedule.FK_サービス事業所 <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(dbschedule.対象_サービス種類) Then
                            rs.MoveNext()
                            Continue While
                        End If
                    End If
                    ' Non-insurance (99) schedules are shown only when their time designation kind
                    ' is 2. Printing applies the same rule.
                    If 99 = fc.ToInt(dbschedule.対象_サービス種類, False) Then
                        If 2 <> fc.ToInt(dbschedule.対象_99_時間指定区分, False) Then
                            rs.MoveNext()
                            Continue While
                        End If
                    End If
                    'サービス種類限定で
                    If fc_.Is複合型サービス版_認証済み OrElse fc.Is小規模多機能版_認証済み Then
                        ' With a sub-kind chosen, rows of other sub-kinds are dropped. With 未定義,
                        ' every sub-kind passes.
                        If en.小規模多機能サービス種別.未定義 <> br_小規模多機能サービス種別 AndAlso
                            c共通_各サービス.小規模多機能.Cast小規模多機能サービス種別(dbschedule.対象_7X_小規模多機能_サービス種別) <> br_小規模多機能サービス種別 Then
                            rs.MoveNext()
                            Continue While
                        End If
                    End If
                    ' Hospital-visit transport is always drawn as 30 minutes from its start. The
                    ' stored end time is overwritten on this in-memory copy.
                    If dbschedule.Is通院乗降 Then
                        ' For example, a start at 09:10 gets an end of 09:40, whatever end was
                        ' stored.
                        dbschedule.サービス終了日時 = DateAdd(DateInterval.Minute, 30, dbschedule.サービス開始日時)
                    End If
#Region "サービスコード再計算"
                    ' The service code is recalculated from the first monthly record for the same
                    ' user and the schedule's start month. Without a match, the code stays as
                    ' loaded.
                    For Each searchData As c請求_月単位情報 In list_スケジュール
                        If searchData.FK_利用者 = dbschedule.FK_利用者 AndAlso
                            searchData.XX_対象年月 = fc.d日付関係.西暦YM_Int(dbschedule.サービス開始日時) Then
                            ' Only the first matching monthly record is used. A user with no
                            ' record for that month keeps the loaded code.
                            dbschedule.Setサービスコード再計算(searchData, riyousya)
                            dbschedule.氏名_カナ = riyousya.KanaSei & " " & riyousya.KanaMei
                            Exit For
                        End If
                    Next
#End Region

                    ' Equipment rental, night-visit base rows, the 7X initial and reduction rows,
                    ' and schedules that can be billed alone are never listed. Schedules with a
                    ' period are listed only in 居宅支援 mode. Small-scale short-term schedules are
                    ' always kept.
                    Dim is排除 As Boolean = False
                    If dbschedule.Is福祉用具 _
                        OrElse dbschedule.Is夜間訪問_基本 _
                        OrElse dbschedule.Is地域密着型_7X_初期加算行 _
                        OrElse dbschedule.Is地域密着型_7X_減算独立行 _
                        OrElse dbschedule.Is単独算定可能スケジュール Then
                        is排除 = True
                    ElseIf dbschedule.Is小規模系短期利用スケジュール Then
                    ElseIf dbschedule.Is期間あり_スケジュール Then
                        If fc.Is居宅支援モード Then
                            '居宅では有効
                        Else
                            is排除 = True
                        End If
                    End If
                    If is排除 Then
                    Else
                        ' A provider key of "" means "(全事業所)", so no provider filter is applied.
                        Dim p As cComboData = CType(クライアントForm.cmbサービス提供事業者.SelectedItem, cComboData)
                        ' A provider key that is not empty keeps only rows of that office.
                        If p IsNot Nothing AndAlso "" <> p.内部キー Then
                            If dbschedule.FK_サービス事業所 <> p.内部キー Then
                                rs.MoveNext()
                                Continue While
                            End If
                        End If
                        list.Add(dbschedule)
                    End If

                    rs.MoveNext()
                End If
            End While
            ' Medical nursing rows come from their own table. They are added only when all types
            ' (0) or type 13 is selected.
            If 0 = Me.クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 OrElse
                13 = Me.クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 Then
                ' list is passed ByRef and appended to. The medical loader applies its own window,
                ' resident and insurer checks.
                get医療_月間実績スケジュールデータ(ado, list, start, end_)
            End If

            If fc.Is居宅支援モード Then
                If is画面ビューの作成 Then

                    ' In 居宅支援 mode, the screen view also takes rows of these type codes whose
                    ' period contains the target date (compared at midnight). This is a second
                    ' query on the same table with its own insurer and provider checks.
                    where時間 = String.Format("(SubString([対象_サービス種類], 1, 1) = '2' Or  " &
                                              "SubString([対象_サービス種類], 1, 2) = '38' Or  " &
                                              "SubString([対象_サービス種類], 1, 2) = '39' Or  " &
                                              "SubString([対象_サービス種類], 1, 2) = '68' Or  " &
                                              "SubString([対象_サービス種類], 1, 2) = '69' Or  " &
                                              "SubString([対象_サービス種類], 1, 2) = '79') And " &
                                              "('{0}' Between [サービス開始日時] And [サービス終了日時])", fc.d日付関係.西暦YMD(i対象年月日))
                    Dim rs2 As cAdo = ado
                    rs2.GetRs_SelectAll("T_実績管理_居宅_月間", where時間, "")
                    ' Only the insurer and provider checks apply to these rows. The window, type,
                    ' 99 and exclusion checks of the first query are not repeated here.
                    While Not rs2.EOF
                        Dim dbschedule As New c月間DB_データ
                        dbschedule.LoadData_Ado(ado, en.プランまたは実績.実績)
                        Dim riyousya As cCashRiyosya = mCashManager.Get利用者情報(dbschedule.FK_利用者)
                        dbschedule.氏名_カナ = riyousya.KanaSei & " " & riyousya.KanaMei
                        Dim hoken As cCashHokensyo = riyousya.GetHokensyoInf(dbschedule.サービス開始日時, False, "")
                        ' This code runs only in 居宅支援 mode, so a user whose insurer entry marks
                        ' another office is always dropped.
                        If hoken.IsTajigyosyo Then
                            rs2.MoveNext()
                            Continue While
                        End If
                        Dim p As cComboData = CType(クライアントForm.cmbサービス提供事業者.SelectedItem, cComboData)
                        If p IsNot Nothing AndAlso "" <> p.内部キー Then
                            If dbschedule.FK_サービス事業所 <> p.内部キー Then
                                rs2.MoveNext()
                                Continue While
                            End If
                        End If
                        list.Add(dbschedule)

                        rs2.MoveNext()
                    End While
                End If
            End If
            ' In the elderly-housing edition, living and outing entries come from the monthly
            ' schedule info rather than the database rows. Screen builds look at the target date
            ' only. Print windows that cross midnight look at both dates: a 20:00–08:00 window
            ' uses the target date and the next date.
            If fc.Is高齢者住宅版_認証済み Then
                '＊外出・外泊・受診・面会および居住をピックアップ
                Dim daysOfTargetMonth() As DateTime = {i対象年月日}
                If is画面ビューの作成 Then
                Else
                    If fc.d日付関係.西暦YMD(start) = fc.d日付関係.西暦YMD(end_) Then
                    Else
                        daysOfTargetMonth = {fc.d日付関係.西暦YMD_Date(start), fc.d日付関係.西暦YMD_Date(end_)}
                    End If
                End If
                For Each 対象年月日 As DateTime In daysOfTargetMonth
                    ' The info is queried at one second past midnight of each date.
                    Dim 対象日付開始時間 As DateTime = DateJp.CDate(fc.d日付関係.西暦YMD(対象年月日) & " 00:00:01")
                    For Each スケジュール情報 As cデータ_利用者_スケジュール情報.cスケジュール情報 In
                            m利用者_スケジュール情報.Getスケジュール情報リスト(対象日付開始時間, False, True)
                        ' Outings, stays, visits and clinic trips are added in living mode or on
                        ' screen. The room rows further down are added in any mode.
                        If fc.Is居住モード OrElse is画面ビューの作成 Then
                            If スケジュール情報.Is外出 OrElse スケジュール情報.Is外泊 OrElse スケジュール情報.Is面会 OrElse スケジュール情報.Is受診 Then
                                Dim データ As c月間DB_データ = Nothing
                                Dim 利用者 As cCashRiyosya = mCashManager.Get利用者情報(スケジュール情報.FK_利用者)
                                With スケジュール情報
                                    If .Is面会 Then
                                        ' Uses the same half-open test as the database rows, so an
                                        ' entry ending exactly at start is left out.
                                        If .面会_終了日時 <= start OrElse end_ <= .面会_開始日時 Then
                                        Else
                                            データ = New c月間DB_データ
                                            With データ
                                                .FK_利用者 = スケジュール情報.FK_利用者
                                                .氏名_カナ = 利用者.KanaSei & " " & 利用者.KanaMei
                                                ' The codes 05 to 09 given to these rows are the
                                                ' range that the 5–9 type checks further down treat
                                                ' as living and outing entries. Keep them in step.
                                                .対象_サービス種類 = "06.面会 " & CStr(IIf(スケジュール情報.Is未記録のため在宅中のはずが不在, "不在", CStr(IIf(スケジュール情報.Is未記録のため不在のはずが在宅中, "在宅", ""))))
                                                .対象_サービスコード名称 = "(面会)" & スケジュール情報.面会者
                                                .サービス開始日時 = スケジュール情報.面会_開始日時
                                                .サービス終了日時 = スケジュール情報.面会_終了日時
                                            End With
                                        End If
                                    End If
                                    If .Is受診 Then
                                        If .受診_終了日時 <= start OrElse end_ <= .受診_開始日時 Then
                                        Else
                                            データ = New c月間DB_データ
                                            With データ
                                                .FK_利用者 = スケジュール情報.FK_利用者
                                                .氏名_カナ = 利用者.KanaSei & " " & 利用者.KanaMei
                                                .対象_サービス種類 = "07.受診 " & CStr(IIf(スケジュール情報.Is未記録のため在宅中のはずが不在, "不在", CStr(IIf(スケジュール情報.Is未記録のため不在のはずが在宅中, "在宅", ""))))
                                                .対象_サービスコード名称 = スケジュール情報.受診先
                                                .サービス開始日時 = スケジュール情報.受診_開始日時
                                                .サービス終了日時 = スケジュール情報.受診_終了日時
                                            End With
                                        End If
                                    End If
                                    If .Is外出 Then
                                        If .外出_終了日時 <= start OrElse end_ <= .外出_開始日時 Then
                                        Else
                                            データ = New c月間DB_データ
                                            With データ
                                                .FK_利用者 = スケジュール情報.FK_利用者
                                                .氏名_カナ = 利用者.KanaSei & " " & 利用者.KanaMei
                                                .対象_サービス種類 = "08.外出 " & CStr(IIf(スケジュール情報.Is未記録のため在宅中のはずが不在, "不在", CStr(IIf(スケジュール情報.Is未記録のため不在のはずが在宅中, "在宅", ""))))
                                                .対象_サービスコード名称 = スケジュール情報.外出先
                                                .サービス開始日時 = スケジュール情報.外出_開始日時
                                                .サービス終了日時 = スケジュール情報.外出_終了日時
                                            End With
                                        End If
                                    End If
                                    If .Is外泊 Then
                                        If .外泊_終了日時 <= start OrElse end_ <= .外泊_開始日時 Then
                                        Else
                                            データ = New c月間DB_データ
                                            With データ
                                                .FK_利用者 = スケジュール情報.FK_利用者
                                                .氏名_カナ = 利用者.KanaSei & " " & 利用者.KanaMei
                                                .対象_サービス種類 = "09.外泊 " & CStr(IIf(スケジュール情報.Is未記録のため在宅中のはずが不在, "不在", CStr(IIf(スケジュール情報.Is未記録のため不在のはずが在宅中, "在宅", ""))))
                                                .対象_サービスコード名称 = スケジュール情報.外泊先
                                                .サービス開始日時 = スケジュール情報.外泊_開始日時
                                                .サービス終了日時 = スケジュール情報.外泊_終了日時
                                            End With
                                        End If
                                    End If
                                    ' Each kind block above replaces データ. When several flags are
                                    ' set on one entry, only the last kind (stay over outing over
                                    ' clinic over visit) is added. A row with the same type, user,
                                    ' start and end is not added twice.
                                    If データ IsNot Nothing Then
                                        '重複は作らない
                                        Dim fd As Boolean = False
                                        Dim 探す As c月間DB_データ
                                        For Each 探す In list
                                            ' Two rows count as the same when type, user, start
                                            ' and end all match. The scan walks the whole list
                                            ' each time.
                                            If データ.Intサービス種類 = 探す.Intサービス種類 AndAlso
                                                データ.FK_利用者 = 探す.FK_利用者 AndAlso
                                                データ.サービス開始日時 = 探す.サービス開始日時 AndAlso
                                                データ.サービス終了日時 = 探す.サービス終了日時 Then
                                                fd = True
                                            End If
                                        Next
                                        If fd Then
                                        Else
                                            list.Add(データ)
                                        End If
                                    End If
                                End With
                            End If
                        End If
                        ' A room row is added only for the window's first date, and it covers that
                        ' whole day from 00:00 to 23:59:59.
                        If fc.d日付関係.西暦YMD_Date(start) = 対象年月日 Then
                            ' Only entries with a room name produce a room row.
                            If "" <> スケジュール情報.部屋名称 Then
                                Dim 居住scheduleData As New c月間DB_データ
                                With 居住scheduleData
                                    .FK_利用者 = スケジュール情報.FK_利用者
                                    Dim 入居者 As cCashRiyosya = mCashManager.Get利用者情報(.FK_利用者)
                                    居住scheduleData.氏名_カナ = 入居者.KanaSei & " " & 入居者.KanaMei
                                    .対象_サービス種類 = "05.居住 "
                                    .対象_サービスコード名称 = スケジュール情報.部屋名称
                                    ' For example, a target date of the 5th gives a row from 00:00
                                    ' to 23:59:59 on the 5th.
                                    .サービス開始日時 = DateJp.CDate(fc.d日付関係.西暦YMD(対象年月日))
                                    .サービス終了日時 = DateJp.CDate(fc.d日付関係.西暦YMD(対象年月日) & " 23:59:59")
                                End With
                                '入居の追加
                                list.Add(居住scheduleData)
                            End If
                        End If
                    Next
                Next

            End If

#Region "小規模多機能"
            ' Reads the office's own small-scale rows that began on the previous day. In the merge
            ' below, such rows set the previous-night flags.
            If fc_.Is複合型サービス版_認証済み OrElse fc.Is小規模多機能版_認証済み Then
                If 0 = Me.クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 OrElse
                    21 = Me.クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 OrElse
                    22 = Me.クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 Then

                    ' Default codes are 73 and 75 with 68 and 69. The combined edition uses 77 and
                    ' 79, each written twice, so the four-pair filter keeps its shape.
                    Dim sv種類1 As Integer = 73
                    Dim sv種類2 As Integer = 75
                    Dim sv種類3 As Integer = 68
                    Dim sv種類4 As Integer = 69
                    Dim sql_sub As String = ""
                    If fc_.Is複合型サービス版_認証済み Then
                        sv種類1 = 77
                        sv種類2 = sv種類1
                        sv種類3 = 79
                        sv種類4 = sv種類3
                    End If
                    ' Only the office's own small-scale (or combined) rows are taken, per type
                    ' code. In the combined edition the four pairs collapse to two.
                    sql_sub &= String.Format("((SubString([対象_サービス種類], 1, 2) = '{0}' And [FK_サービス事業所] = '{1}') Or (SubString([対象_サービス種類], 1, 2) = '{2}' And [FK_サービス事業所] = '{3}') Or (SubString([対象_サービス種類], 1, 2) = '{4}' And [FK_サービス事業所] = '{5}') Or (SubString([対象_サービス種類], 1, 2) = '{6}' And [FK_サービス事業所] = '{7}'))",
                                                     sv種類1, mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(sv種類1),
                                                     sv種類2, mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(sv種類2),
                                                     sv種類3, mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(sv種類3),
                                                     sv種類4, mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(sv種類4))
                    '前日に開始したもの
                    sql_sub &= String.Format(" And ('{0}' <= [サービス開始日時] And [サービス開始日時] < '{1}')", fc.d日付関係.西暦YMD(fc.d日付関係.翌日または前日(i対象年月日, -1)), fc.d日付関係.西暦YMD(i対象年月日))

                    ' The date filter keeps rows that start on or after the previous day's
                    ' midnight and before the target day's midnight. For a target of the 5th,
                    ' these are rows starting on the 4th.
                    For Each Add_ado As cAdo In New SelectAll("T_実績管理_居宅_月間", sql_sub, "", ado)
                        Dim dbschedule As New c月間DB_データ
                        dbschedule.LoadData_Ado(Add_ado, en.プランまたは実績.実績)
                        Dim riyousya As cCashRiyosya = mCashManager.Get利用者情報(dbschedule.FK_利用者)
                        Dim hoken As cCashHokensyo = riyousya.GetHokensyoInf(dbschedule.サービス開始日時, False, "")
                        ' Only 居宅支援 mode drops users marked for another office here.
                        If fc.Is居宅支援モード AndAlso hoken.IsTajigyosyo Then
                            Continue For
                        End If
                        dbschedule.氏名_カナ = riyousya.simeiKana

                        Dim br_通所Or短期利用 As Boolean
                        ' When all types (0) are selected, both flags are true. Button 21 keeps
                        ' only stay rows, and button 22 keeps only short-term rows.
                        If 21 <> クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 AndAlso
                               0 <> クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 Then
                            br_通所Or短期利用 = False
                        Else
                            br_通所Or短期利用 = True
                        End If
                        Dim br_小規模多機能予防Or_短期利用 As Boolean
                        If 22 <> クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 AndAlso
                            0 <> クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 Then
                            br_小規模多機能予防Or_短期利用 = False
                        Else
                            br_小規模多機能予防Or_短期利用 = True
                        End If
                        ' A row is kept if it is a stay while stays are allowed, or a short-term
                        ' schedule while short-term rows are allowed. Every other row, such as a
                        ' visit that began the day before, is skipped.
                        If br_通所Or短期利用 AndAlso en.小規模多機能サービス種別.宿泊 = c共通_各サービス.小規模多機能.Cast小規模多機能サービス種別(dbschedule.対象_7X_小規模多機能_サービス種別) Then
                        ElseIf br_小規模多機能予防Or_短期利用 AndAlso dbschedule.Is小規模系短期利用スケジュール Then
                        Else
                            Continue For
                        End If
                        list.Add(dbschedule)
                    Next
                End If
                ' With all types selected, every valid user with no row gets an empty row with no
                ' start date. The user then still appears, flagged as having no schedule.
                If 0 = Me.クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 Then
                    ' This pass must come after every other row source, since it adds a
                    ' placeholder only for valid users with no row in list yet. It runs only in
                    ' the small-scale and combined editions.
                    For Each ri As cCashRiyosya In mCashManager.mRiyosya
                        If ri Is Nothing Then Continue For

                        If ri.IsYuko = False Then Continue For

                        Dim isRec As Boolean = False
                        For Each d As c月間DB_データ In list
                            If d.FK_利用者 = ri.PK_Key Then
                                isRec = True
                                Exit For
                            End If
                        Next
                        If isRec Then Continue For

                        ' The insurer entry is taken at the target date. 居宅支援 mode skips users
                        ' marked for another office.
                        Dim h As cCashHokensyo = ri.GetHokensyoInf(i対象年月日, False, "")
                        If (fc.Is居宅支援モード AndAlso h.IsTajigyosyo) Then
                            Continue For
                        End If
                        '一覧すべての場合、活動内容をまったくもたない利用者のデータも生成
                        Dim d1 As New c月間DB_データ
                        ' The placeholder carries only the user and the kana name. Its empty start
                        ' date later marks the line as having no schedule.
                        d1.FK_利用者 = ri.PK_Key
                        d1.氏名_カナ = ri.simeiKana
                        list.Add(d1)
                    Next
                End If
            End If
#End Region

            ' Time order uses the clock-based comparer, so the same data can sort differently from
            ' one minute to the next. Every other order uses the composite-key comparer, which
            ' reads the Shared fields set at the start of this load.
            If i表示順_小規模多機能も考慮 = enデイスケジュール_表示順.時間順 Then
                list.Sort(New c時間軸ソート_月間スケジュール_比較)
            Else
                list.Sort(New c汎用ソート_月間スケジュール_比較)
            End If

            'list に レコードがあるんだけど、利用者毎に１データに凝縮
            Dim sch As c月間DB_データ
            Dim data As Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data
            Dim MakeSentakuLink As String
            ' This is the previous day's date string. Stays that start on it are marked as
            ' previous-night stays rather than drawn.
            MakeSentakuLink = fc.d日付関係.西暦YMD(fc.d日付関係.翌日または前日(i対象年月日, -1))
            ' Rows are merged in sorted order, so each user's first row decides the user's place
            ' in the view.
            For Each sch In list
                Dim existRiyousya As Boolean = False
                ' Rows are merged into one line per user. The staff, reading and floor filters are
                ' applied only when a user's line is first created. A user dropped there is tried
                ' again, and dropped again, for each of their later rows.
                For Each data In viewList
                    With data
                        If .FK_Riyosya = sch.FK_利用者 Then
                            existRiyousya = True

                            ' Small-scale and short-term rows with a sub-kind are split by kind.
                            ' Stay and short-term rows that began on the previous day only set the
                            ' previous-night flags. Those starting on the target day join the list
                            ' on screen, but in print they only set the stay flags. Any others
                            ' join the list on screen only.
                            If (73 = sch.Intサービス種類 OrElse 75 = sch.Intサービス種類 OrElse 77 = sch.Intサービス種類 OrElse
                                sch.Is小規模系短期利用スケジュール) _
                                AndAlso "" <> sch.対象_7X_小規模多機能_サービス種別 Then
                                If en.小規模多機能サービス種別.宿泊 = en.StringToenum(Of en.小規模多機能サービス種別)(sch.対象_7X_小規模多機能_サービス種別, True) _
                                    OrElse en.小規模多機能サービス種別.短期利用 = en.StringToenum(Of en.小規模多機能サービス種別)(sch.対象_7X_小規模多機能_サービス種別, True) Then
                                    '泊まりは表がおかしくなるので、当日が対象の泊まりだけ行に含める
                                    If fc.d日付関係.西暦YMD(sch.サービス開始日時) = MakeSentakuLink Then
                                        If en.小規模多機能サービス種別.宿泊 = en.StringToenum(Of en.小規模多機能サービス種別)(sch.対象_7X_小規模多機能_サービス種別, True) _
                                            OrElse en.小規模多機能サービス種別.短期利用 = en.StringToenum(Of en.小規模多機能サービス種別)(sch.対象_7X_小規模多機能_サービス種別, True) Then
                                            .Is前泊スケジュールあり = True
                                            If en.小規模多機能サービス種別.短期利用 = en.StringToenum(Of en.小規模多機能サービス種別)(sch.対象_7X_小規模多機能_サービス種別, True) Then
                                                .Is短期利用の前泊スケジュールあり = True
                                            End If
                                        End If
                                    Else
                                        If fc.d日付関係.西暦YMD(sch.サービス開始日時) = fc.d日付関係.西暦YMD(i対象年月日) Then
                                            If is画面ビューの作成 Then
                                                .スケジュール_リスト.Add(sch)
                                            Else
                                                .Is宿泊スケジュールあり = True
                                                If en.小規模多機能サービス種別.短期利用 = en.StringToenum(Of en.小規模多機能サービス種別)(sch.対象_7X_小規模多機能_サービス種別, True) Then
                                                    .Is短期利用の宿泊スケジュールあり = True
                                                End If
                                            End If
                                        Else
                                            If is画面ビューの作成 Then
                                                .スケジュール_リスト.Add(sch)
                                            End If
                                        End If
                                    End If
                                ElseIf en.小規模多機能サービス種別.通所 = en.StringToenum(Of en.小規模多機能サービス種別)(sch.対象_7X_小規模多機能_サービス種別, True) _
                                    OrElse en.小規模多機能サービス種別.訪問 = en.StringToenum(Of en.小規模多機能サービス種別)(sch.対象_7X_小規模多機能_サービス種別, True) _
                                    OrElse en.小規模多機能サービス種別.複合型サービス_訪問看護 = en.StringToenum(Of en.小規模多機能サービス種別)(sch.対象_7X_小規模多機能_サービス種別, True) Then
                                    If is画面ビューの作成 Then
                                        ' On screen, a visit or day-service row is kept only when
                                        ' it starts or ends on the target date.
                                        If i対象年月日 = fc.d日付関係.西暦YMD_Date(sch.サービス終了日時) _
                                            OrElse i対象年月日 = fc.d日付関係.西暦YMD_Date(sch.サービス開始日時) Then
                                            .スケジュール_リスト.Add(sch)
                                        End If
                                    Else
                                        .スケジュール_リスト.Add(sch)
                                    End If
                                End If
                            Else
                                ' For rows outside the small-scale split, the screen keeps a row
                                ' when it starts or ends on the target date, when it is short-term
                                ' in 居宅支援 mode, or when it is a type 9 stay covering the date in
                                ' living mode. Print keeps every row.
                                If is画面ビューの作成 Then
                                    If i対象年月日 = fc.d日付関係.西暦YMD_Date(sch.サービス終了日時) _
                                        OrElse i対象年月日 = fc.d日付関係.西暦YMD_Date(sch.サービス開始日時) Then
                                        .スケジュール_リスト.Add(sch)
                                    ElseIf fc.Is居宅支援モード AndAlso sch.Is短期系 Then
                                        .スケジュール_リスト.Add(sch)
                                    ElseIf fc.Is居住モード AndAlso 9 = sch.Intサービス種類 Then
                                        ' The date is compared at midnight. A stay ending at 09:00
                                        ' on the target day covers it, while one ending at 23:00
                                        ' the day before does not.
                                        If sch.サービス開始日時 <= i対象年月日 AndAlso i対象年月日 <= sch.サービス終了日時 Then
                                            .スケジュール_リスト.Add(sch)
                                        End If
                                    End If
                                Else
                                    .スケジュール_リスト.Add(sch)
                                End If
                            End If
                            Exit For
                        End If
                    End With
                Next
                '該当利用者がまだスタックされてないなら
                If Not existRiyousya Then
                    ' A new user line is made only when this row passes the staff, reading and
                    ' living-mode checks. With a staff member chosen, a user whose TantosyaId is
                    ' another code is skipped.
                    Dim ri As cCashRiyosya = mCashManager.Get利用者情報(sch.FK_利用者)
                    ' Key "" is "(全員)". The combo always has an item selected, because it is set
                    ' to index 0 when built.
                    Dim com As cComboData = CType(クライアントForm.cmb担当者.SelectedItem, cComboData)
                    If "" <> com.内部キー AndAlso
                                com.内部キー <> ri.TantosyaId Then
                        '担当者指定中で担当外なら飛ばす
                        Continue For
                    End If
                    ' Reading index 0 means no reading filter.
                    If 0 <> Me.クライアントForm.MySelectYomi1._よみIndex AndAlso
                        ri.YomiIndex <> Me.クライアントForm.MySelectYomi1._よみIndex Then
                        'よみ指定中で該当しなければ飛ばす
                        Continue For
                    End If
                    ' In living mode only residents are listed, and the floor check uses the date
                    ' of this row's start.
                    If fc.Is居住モード Then
                        If Not ri.Is高齢者住宅版_入居の利用者 Then
                            Continue For
                        ElseIf Not is居住モードで表示する(sch.FK_利用者, sch.サービス開始日時) Then
                            Continue For
                        End If
                    End If

                    data = New Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data
                    With data
                        ' The insurer entry at the target date supplies the line's preventive,
                        ' project-target and other-office flags.
                        Dim h As cCashHokensyo = ri.GetHokensyoInf(i対象年月日, False, "")
                        .FK_Riyosya = sch.FK_利用者
                        .氏名 = ri.simei

                        .Is予防 = h.IsYobo
                        .Is事業対象者 = h.IsJigyoTaisyo
                        .Is他事業所 = h.IsTajigyosyo

                        Dim FK_事業所 As String = ""
                        Dim 事業所名 As String = ""
                        ' The office for type 43 is looked up from the insurer's
                        ' SiteiJigyosyoNo43_Jno and shown as that number followed by the office
                        ' name.
                        mCashManager.Get_サービス事業所情報_JigyosyoNo(43, h.SiteiJigyosyoNo43_Jno, FK_事業所, 事業所名, False, "", "", True)
                        .居宅介護支援事業所名 = h.SiteiJigyosyoNo43_Jno & " " & 事業所名

                        .利用者_電話 = ri.TEL
                        .利用者_携帯 = ri.TEL_keitai

                        .主治医_氏名 = ri.Syujii_Simei
                        .主治医_電話 = ri.Syujii_TEL
                        .主治医_携帯 = ""

                        .連絡先_関係 = ri.Renraku1_Kankei
                        .連絡先_電話 = ri.Renraku1_TEL
                        .連絡先_携帯 = ri.Renraku1_TEL_Keitai

                        '担当者
                        Dim s As cデータ_ログイン = mCashManager.Get職員情報(ri.TantosyaId)
                        ' The staff shown on the line comes from the user's TantosyaId.
                        .担当者_氏名 = s.Sei & " " & s.Mei
                        .担当者_電話 = s.TEL
                        .担当者_携帯 = s.KeitaiTel

                        .スケジュール_リスト = New List(Of c月間DB_データ)
                        ' The empty rows made for users with no activity have no start date, so
                        ' they become "no schedule" lines with an empty list.
                        If isNullDate(sch.サービス開始日時) Then
                            .Isスケジュールなし = True
                        Else
                            ' A user's first row goes through the same stay and previous-night
                            ' split as later rows. A first row that is not a stay, however, is
                            ' added without the target-date checks applied to later rows.
                            If (73 = sch.Intサービス種類 OrElse 75 = sch.Intサービス種類 OrElse 77 = sch.Intサービス種類 OrElse
                                sch.Is小規模系短期利用スケジュール) _
                                AndAlso "" <> sch.対象_7X_小規模多機能_サービス種別 Then
                                If en.小規模多機能サービス種別.宿泊 = en.StringToenum(Of en.小規模多機能サービス種別)(sch.対象_7X_小規模多機能_サービス種別, True) _
                                    OrElse en.小規模多機能サービス種別.短期利用 = en.StringToenum(Of en.小規模多機能サービス種別)(sch.対象_7X_小規模多機能_サービス種別, True) Then
                                    '泊まりは表がおかしくなるので、当日が対象の泊まりだけ行に含める
                                    If fc.d日付関係.西暦YMD(sch.サービス開始日時) = MakeSentakuLink Then
                                        .Is前泊スケジュールあり = True
                                        If en.小規模多機能サービス種別.短期利用 = en.StringToenum(Of en.小規模多機能サービス種別)(sch.対象_7X_小規模多機能_サービス種別, True) Then
                                            .Is短期利用の前泊スケジュールあり = True
                                        End If
                                    ElseIf fc.d日付関係.西暦YMD(sch.サービス開始日時) = fc.d日付関係.西暦YMD(i対象年月日) Then
                                        If is画面ビューの作成 Then
                                            .スケジュール_リスト.Add(sch)
                                        Else
                                            .Is宿泊スケジュールあり = True
                                            If en.小規模多機能サービス種別.短期利用 = en.StringToenum(Of en.小規模多機能サービス種別)(sch.対象_7X_小規模多機能_サービス種別, True) Then
                                                .Is短期利用の宿泊スケジュールあり = True
                                            End If
                                        End If
                                    End If
                                Else
                                    .スケジュール_リスト.Add(sch)
                                End If
                            Else
                                .スケジュール_リスト.Add(sch)
                            End If
                        End If
                    End With
                    ' Each user gets one line, in the order that user's first row appears in the
                    ' sorted list.
                    viewList.Add(data)
                End If
            Next
            '期間ありのスケジュールを先頭に並べる
            For Each ViewD As Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data In viewList
                ' Period rows that start on the target date move to the front of each user's list.
                ' Every other row follows in its existing order.
                Dim 単一行ステージのState As New List(Of c月間DB_データ)
                Dim 複数行ステージのState As New List(Of c月間DB_データ)
                For Each sData As c月間DB_データ In ViewD.スケジュール_リスト
                    With sData
                        If .Is期間あり_スケジュール _
                        AndAlso fc.d日付関係.西暦YMD(.サービス開始日時) = fc.d日付関係.西暦YMD(i対象年月日) Then
                            複数行ステージのState.Add(sData)
                        Else
                            単一行ステージのState.Add(sData)
                        End If
                    End With
                Next
                For Each ao As c月間DB_データ In 単一行ステージのState
                    複数行ステージのState.Add(ao)
                Next
                ViewD.スケジュール_リスト = 複数行ステージのState
            Next
            ' In 居住 mode, users with no living or outing entry (types 5–9) are removed. In the
            ' elderly-housing edition otherwise, users who have only such entries, or no entries
            ' at all, are removed.
            If fc.Is居住モード Then
                ' Walked from the last row, so removing the current row leaves the rows still to
                ' visit in place.
                For Each zumiData As Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data In New cFor(Of Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data)(viewList, cFor(Of Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data).en処理順.最後から)
                    Dim isStillExist As Boolean = False
                    For Each d As c月間DB_データ In zumiData.スケジュール_リスト
                        With d
                            ' Types 5 to 9 are the living and outing rows made above.
                            If 5 <= .Intサービス種類 AndAlso
                                .Intサービス種類 <= 9 Then
                                isStillExist = True
                                Exit For
                            End If
                        End With
                    Next
                    If isStillExist Then Continue For
                    viewList.Remove(zumiData)
                Next
            ElseIf fc.Is高齢者住宅版_認証済み Then
                For Each zumiData As Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data In New cFor(Of Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data)(viewList, cFor(Of Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data).en処理順.最後から)
                    Dim isStillExist As Boolean = False
                    For Each d As c月間DB_データ In zumiData.スケジュール_リスト
                        With d
                            If 5 <= .Intサービス種類 AndAlso
                                .Intサービス種類 <= 9 Then
                            Else
                                isStillExist = True
                                Exit For
                            End If
                        End With
                    Next
                    If isStillExist Then Continue For
                    viewList.Remove(zumiData)
                Next
            End If
            If is画面ビューの作成 Then
                If fc_.Is複合型サービス版_認証済み OrElse fc.Is小規模多機能版_認証済み Then
                    ' The regrouping into visit, stay, previous-night and no-schedule blocks is
                    ' applied on screen only for time order. It applies with all types selected or
                    ' in 居宅支援 mode.
                    If fc.Is居宅支援モード OrElse 0 = Me.クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 Then
                        If i表示順_小規模多機能も考慮 = enデイスケジュール_表示順.時間順 Then
                            viewList = f_remakeビュー表示用リスト_小規模多機能_時間順(viewList)
                        End If
                    End If
                End If
                ' The view receives the chosen type as two digits, such as "00" for all types or
                ' "13".
                Me.クライアントForm.Myビュー_日常業務デイ1.s_set選択_サービス種類(Format(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類, "00"))
                ' Assigning Items replaces the view's data. The timer's count label reads these
                ' same items.
                Me.クライアントForm.Myビュー_日常業務デイ1.Items = viewList
                Me.クライアントForm.Myビュー_日常業務デイ1.Refresh()
            End If
        Catch ex As Exception
            ' The message box opens before Finally runs. Timer ticks during the dialog therefore
            ' see the rebuild flag still set and do nothing. After an error the list built so far
            ' is returned.
            MsgBox("デイスケジュール画面で予期せぬエラーが発生しました。" & " - " & ex.Message, MsgBoxStyle.Critical)
        Finally
            mIsスケジュール再作成中 = False
        End Try
        Return viewList
    End Function

    ''' <summary>
    ''' With no schedule info for the user, the user is shown only when every floor is selected. An
    ''' unsigned entry hides the user. The first entry with a room decides by its floor, and entries
    ''' without rooms show the user.
    ''' </summary>
    Private Function is居住モードで表示する(FK_riyousya As String, i対象年月日 As DateTime) As Boolean
        Dim list_サービス As List(Of cデータ_利用者_スケジュール情報.cスケジュール情報)
        Dim フロア情報 As String
        ' The info is queried at one second past midnight of the row's start date.
        Dim start As DateTime = DateJp.CDate(fc.d日付関係.西暦YMD(i対象年月日) & " 00:00:01")
        list_サービス = New List(Of cデータ_利用者_スケジュール情報.cスケジュール情報)
        For Each s As cデータ_利用者_スケジュール情報.cスケジュール情報 In Me.m利用者_スケジュール情報.Getスケジュール情報リスト(start, False, True)
            If s.FK_利用者 = FK_riyousya Then
                list_サービス.Add(s)
            End If
        Next
        フロア情報 = ""
        If CType(Me.クライアントForm.cmbフロア情報.SelectedItem, cComboData) IsNot Nothing Then
            フロア情報 = CType(Me.クライアントForm.cmbフロア情報.SelectedItem, cComboData).内部キー
        End If
        If list_サービス.Count = 0 Then
            Return フロア情報 = ""
        Else
            For Each s As cデータ_利用者_スケジュール情報.cスケジュール情報 In list_サービス
                If s.Is未契約 Then Return False
                If "" <> s.部屋名称 Then
                    Return "" = フロア情報 OrElse フロア情報 = s.フロア情報
                End If
            Next
            Return True
        End If
    End Function
    ''' <summary>
    ''' Turns rows from the medical schedule table into c月間DB_データ rows of type "13" and appends them
    ''' to viewList. It applies its own window, single-bill, resident and insurer checks.
    ''' </summary>
    Private Sub get医療_月間実績スケジュールデータ(adoObj As cAdo, ByRef viewList As List(Of c月間DB_データ), i開始_YYYYMMDDHHMM As DateTime, i終了_YYYYMMDDHHMM As DateTime)
        ' In 居宅支援 mode, medical rows are skipped when a provider other than the office's own
        ' type-13 office is selected.
        If fc.Is居宅支援モード Then
            If Me.クライアントForm.cmbサービス提供事業者.SelectedItem IsNot Nothing Then
                Dim fk_事業所 As String = CType(Me.クライアントForm.cmbサービス提供事業者.SelectedItem, cComboData).内部キー
                If "" <> fk_事業所 AndAlso
                    mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(13) <> fk_事業所 Then
                    Exit Sub
                End If
            End If
        End If

        Dim ad As cAdo
        ' The SQL bounds are formatted to the minute, so an end such as 23:59:59 becomes 23:59
        ' here. The exact test on the next lines uses the full times.
        For Each ad In New SelectAll(c医療_月間DB_データ._TBL名(en.プランまたは実績.実績),
                              String.Format("([サービス開始日時] Between '{0}' And '{1}' Or [サービス終了日時] Between '{0}' And '{1}')",
                                            fc.d日付関係.西暦YMDHM(i開始_YYYYMMDDHHMM), fc.d日付関係.西暦YMDHM(i終了_YYYYMMDDHHMM)), "", adoObj)
            Dim data As New c医療_月間DB_データ
            data.LoadData_Ado(ad)
            ' Half-open overlap, as for the ordinary rows.
            If data.サービス終了日時 <= i開始_YYYYMMDDHHMM OrElse i終了_YYYYMMDDHHMM <= data.サービス開始日時 Then
            Else
                If data.is単独算定可能スケジュール Then Continue For
                Dim riyousya As cCashRiyosya = mCashManager.Get利用者情報(data.FK_利用者)
                If fc.Is居住モード And Not riyousya.Is高齢者住宅版_入居の利用者 Then
                    Continue For
                End If
                Dim hoken As cCashHokensyo = riyousya.GetHokensyoInf(data.サービス開始日時, False, "")
                ' An insurer record with no update key counts as missing and skips the row, as
                ' does one marked as another office.
                If fc.Is居宅支援モード And (hoken.更新キー Is Nothing OrElse hoken.IsTajigyosyo) Then
                    Continue For
                End If
                '月間で使う形式へ詰め込み
                Dim listData As New c月間DB_データ
                With listData
                    .FK_利用者 = data.FK_利用者
                    .氏名_カナ = riyousya.simeiKana
                    ' The original medical record stays attached to the row. The office is set to
                    ' the own type-13 office, so provider comparisons treat the row like the
                    ' others.
                    ._医療_月間DB_データ = data
                    'これは仮。月間実績とアルゴリズムを似せるために追加
                    .FK_サービス事業所 = mCashManager.Get自社情報().自己_PK_事業所_13
                    .対象_サービス種類 = CStr(13)
                    .サービス開始日時 = data.サービス開始日時
                    .サービス終了日時 = data.サービス終了日時
                End With
                viewList.Add(listData)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds the list in blocks. First come users with a visit, day-service or nursing-visit
    ''' row, or any other type of 11 or above, in the incoming order. Then come users with a stay,
    ''' then users with a previous-night stay, then users with no schedule, each of these blocks
    ''' sorted by kana. Users matching none of these are left out.
    ''' </summary>
    Private Function f_remakeビュー表示用リスト_小規模多機能_時間順(i利用者リスト As List(Of Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data)) As List(Of Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data)
        Dim add順 As New List(Of Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data)
        Dim add宿泊 As New List(Of Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data)
        Dim add前泊 As New List(Of Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data)
        Dim add未定 As New List(Of Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data)
        For Each data As Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data In i利用者リスト
            If data.Isスケジュールなし Then
                add未定.Add(data)
            Else
                Dim is泊まりを含む As Boolean = False
                Dim is前泊を含む As Boolean = False
                Dim s As c月間DB_データ
                For Each s In data.スケジュール_リスト
                    With s
                        If 73 = .Intサービス種類 OrElse
                            75 = .Intサービス種類 OrElse
                            77 = .Intサービス種類 Then
                            If "" <> .対象_7X_小規模多機能_サービス種別 Then
                                If en.小規模多機能サービス種別.訪問 = en.StringToenum(Of en.小規模多機能サービス種別)(.対象_7X_小規模多機能_サービス種別, True) _
                                    OrElse en.小規模多機能サービス種別.通所 = en.StringToenum(Of en.小規模多機能サービス種別)(.対象_7X_小規模多機能_サービス種別, True) _
                                    OrElse en.小規模多機能サービス種別.複合型サービス_訪問看護 = en.StringToenum(Of en.小規模多機能サービス種別)(.対象_7X_小規模多機能_サービス種別, True) Then
                                    is前泊を含む = True
                                End If
                            End If
                            If "" <> .対象_7X_小規模多機能_サービス種別 AndAlso
                                en.小規模多機能サービス種別.宿泊 = en.StringToenum(Of en.小規模多機能サービス種別)(.対象_7X_小規模多機能_サービス種別, True) Then
                                is泊まりを含む = True
                            End If
                        Else
                            If 11 <= .Intサービス種類 Then
                                is前泊を含む = True
                            End If
                        End If
                    End With
                Next
                If is前泊を含む Then
                    add順.Add(data)
                ElseIf is泊まりを含む OrElse data.Is宿泊スケジュールあり Then
                    add宿泊.Add(data)
                ElseIf data.Is前泊スケジュールあり Then
                    add前泊.Add(data)
                End If
            End If
        Next
        add宿泊.Sort(New cソート_小規模多機能_時間順における氏名順)
        add前泊.Sort(New cソート_小規模多機能_時間順における氏名順)
        add未定.Sort(New cソート_小規模多機能_時間順における氏名順)
        For Each l As List(Of Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data) In {add宿泊, add前泊, add未定}
            For Each data As Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data In l
                add順.Add(data)
            Next
        Next
        Return add順
    End Function
    ''' <summary>
    ''' These hooks are empty because 選択タブとカテゴリ別_共通リスト表示 returns リスト表示なし, so this screen does not
    ''' use the shared category list.
    ''' </summary>
    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
    End Sub

    '毎回のリスト更新直前に呼ばれます。
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal hokensyaNo As String)
    End Sub

    ''' <summary>
    ''' Print window as "HH:00" strings. s_set印刷時間帯 sets them, and the loader, printHeader and
    ''' printFooter read them.
    ''' </summary>
    Private m印刷_開始時間 As String
    Private m印刷_終了時間 As String

    ''' <summary>
    ''' Inclusive print date range, taken from the print dialog.
    ''' </summary>
    Private m印刷_開始日 As DateTime
    Private m印刷_終了日 As DateTime
    '-------------------------------------------印刷-
    Private Sub クライアントForm_btn印刷Click(sender As Object, e As EventArgs)
        ' Opens the date-range dialog with both dates set to the screen's target date. A result
        ' other than OK stops here. OK stores the range, rereads the print hours and builds the
        ' pages.
        Dim fd As New dディスケジュール印刷
        fd.開始日 = クライアントForm.My対象年月日1._My日付
        fd.終了日 = fd.開始日
        If fd.ShowDialog(クライアントForm) <> Windows.Forms.DialogResult.OK Then Exit Sub

        m印刷_開始日 = fd.開始日
        m印刷_終了日 = fd.終了日

        Call Me.s_set印刷時間帯()
        InvokePrintData()
    End Sub
    ''' <summary>
    ''' Builds every page for every date in the range, then stamps page numbers and shows the
    ''' preview. Each day is loaded with the screen's sort order but without touching the view. It
    ''' is then regrouped in time order for small-scale editions, split where schedules overlap,
    ''' filtered to printable users and laid out 22 rows per page.
    ''' </summary>
    Public Overrides Function InvokePrintData() As Boolean
        Dim pdList As New List(Of c印刷_Cell)
        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))

        ' Page width in print units. printHeader splits what remains after the name column into
        ' the hour columns.
        Dim printWidth As Integer = 2760
        Dim lastTop As Integer = 0

        Dim days As Integer
        Dim s_date As DateTime
        Dim cnt As Integer
        ' The wait cursor covers loading and layout only. Page numbering and the preview run after
        ' it ends.
        Using New cWaitカーソル(クライアントForm, True)
            s_date = m印刷_開始日
            ' Inclusive day count: the same start and end date prints one day. An end before the
            ' start prints nothing.
            days = CInt(DateDiff(DateInterval.Day, s_date, m印刷_終了日))
            Dim 時間帯() As String = {"日中"}
            ' cnt runs from 0 to days, so a range from the 1st to the 3rd gives three days.
            For cnt = 0 To days
                For Each time As String In 時間帯
                    Dim fto As enデイスケジュール_表示順 = enデイスケジュール_表示順.時間順
                    If Me.クライアントForm.cmb表示順.SelectedItem IsNot Nothing Then
                        fto = CType(fc.ToInt(CType(Me.クライアントForm.cmb表示順.SelectedItem, cComboData).内部キー, False), enデイスケジュール_表示順)
                    End If
                    ' Each call also rewrites the Shared sort fields and may reload the month
                    ' cache. The next screen rebuild sets them again before it sorts.
                    Dim oViewList As List(Of Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data) = loadAndSort_月間実績スケジュール(False, s_date, fto, time)
                    ' Print regroups in time order in either small-scale edition, whichever
                    ' service-type button is chosen. The screen does so only with all types
                    ' selected or in 居宅支援 mode.
                    If fc_.Is複合型サービス版_認証済み OrElse fc.Is小規模多機能版_認証済み Then
                        If fto = enデイスケジュール_表示順.時間順 Then
                            oViewList = f_remakeビュー表示用リスト_小規模多機能_時間順(oViewList)
                        End If
                    End If

                    '時間が重なるスケジュールは別の行に分ける
                    Dim work_viewList As New List(Of Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data)
                    Dim newPData As Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data
                    ' Schedules that overlap an earlier one of type 6 or above are moved onto a
                    ' cloned row of their own, placed after the original row. Type 5 rows are
                    ' never moved.
                    For Each pData As Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data In oViewList
                        ' Each user's rows are sorted by time first, so that earlier rows are the
                        ' ones compared.
                        pData.スケジュール_リスト.Sort(New Myビュー_日常業務デイ.cソート_スケジュール_時間順)
                        Dim wCarrs_追加 As New List(Of Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data)

                        Dim cF_omo As New cFor(Of c月間DB_データ)(pData.スケジュール_リスト, cFor(Of c月間DB_データ).en処理順.先頭から)
                        For Each cF_out As c月間DB_データ In cF_omo
                            If 5 = cF_out.Intサービス種類 Then
                                Continue For
                            End If
                            ' Only rows earlier in the time-sorted list are compared, so the first
                            ' of two overlapping schedules stays on the original row.
                            For index_in As Integer = 0 To cF_omo._pInt処理中Index - 1
                                ' Only earlier rows of type 6 or above can push a row out. For
                                ' example, when a 外出 row from 10:00 to 12:00 comes before a visit
                                ' at 11:00, the visit moves to its own line.
                                Dim cF_in As c月間DB_データ = pData.スケジュール_リスト(index_in)
                                If 6 <= cF_in.Intサービス種類 Then
                                    If fc.d日付関係.Isお互いの期間が重なっている(cF_in.サービス開始日時, cF_in.サービス終了日時, cF_out.サービス開始日時, cF_out.サービス終了日時, False) Then
                                        newPData = pData.Clone
                                        newPData.スケジュール_リスト.Clear()
                                        newPData.スケジュール_リスト.Add(cF_out)
                                        wCarrs_追加.Add(newPData)
                                        Exit For
                                    End If
                                End If
                            Next
                        Next
                        ' Moved rows are removed from the original only after the walk over cF_omo
                        ' ends, so the index positions read by the inner loop stay fixed during
                        ' the walk.
                        work_viewList.Add(pData)
                        If 0 < wCarrs_追加.Count Then
                            For Each c As Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data In wCarrs_追加
                                work_viewList.Add(c)
                                For Each cc As c月間DB_データ In c.スケジュール_リスト
                                    pData.スケジュール_リスト.Remove(cc)
                                Next
                            Next
                        End If
                    Next
                    oViewList = work_viewList

                    Dim addApos As Integer = 22 '１頁ごとの行数
                    Dim addLow As Integer = 70 '１行の高さ

                    Dim cntApos As Integer = 0
                    ' These counters receive printHeader's ByRef outputs, by position: header
                    ' bottom and current row top, full width, name width, hour width, start hour
                    ' and hour count. printDetail事業所用利用者別一覧 reads them and advances the first.
                    Dim uzumiCnt_hirutyu As Integer = 0
                    Dim uzumiCnt_yobou As Integer = 0
                    Dim uzumiCnt_minsyu As Integer = 0
                    Dim uzumiCnt_dokuji As Integer = 0
                    Dim uzumiCnt_dokuji2 As Integer = 0
                    Dim uzumiCnt_tijimidokuji As Integer = 0
                    Dim viewList専用２ As New List(Of Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data)
                    For Each dDat As Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data In oViewList
                        If dDat Is Nothing OrElse dDat.スケジュール_リスト Is Nothing Then
                            Continue For
                        End If
                        Dim isCont As Boolean = False
                        Dim sche As c月間DB_データ
                        For Each sche In dDat.スケジュール_リスト
                            With sche
                                ' A user is printed when they have a schedule without a period or
                                ' a stay flag. With only a previous-night flag, the user is
                                ' printed too. Small-scale stay rows alone do not count as a
                                ' reason to print.
                                If Not .Is期間あり_スケジュール Then
                                    If fc.Is小規模多機能版_認証済み AndAlso sche.Is小規模多機能_宿泊スケジュール Then
                                    Else
                                        isCont = True
                                        Exit For
                                    End If
                                End If
                            End With
                        Next
                        If isCont OrElse dDat.Is宿泊スケジュールあり Then
                        ElseIf Not dDat.Is前泊スケジュールあり Then
                            Continue For
                        End If
                        viewList専用２.Add(dDat)
                    Next

                    ' Ceiling division. For example, 23 rows at 22 per page gives (23 + 21) / 22 =
                    ' 2 pages. No rows gives no page for that day.
                    Dim totalPage As Integer = CInt(Fix((viewList専用２.Count + addApos - 1) / addApos))
                    ' Each page starts its own cell list, header and frame.
                    For cntPage As Integer = 0 To totalPage - 1
                        '頁毎処理開始
                        Dim 入居先フロア情報 As String = ""
                        If fc.Is居住モード Then
                            If クライアントForm.cmbフロア情報.SelectedItem IsNot Nothing Then
                                入居先フロア情報 = CType(クライアントForm.cmbフロア情報.SelectedItem, cComboData).内部キー
                                ' With every floor selected, three or more items mean several
                                ' floors and print "全フロア". Exactly two items mean one floor, and
                                ' that floor's name is printed.
                                If "" = 入居先フロア情報 Then
                                    If 3 <= クライアントForm.cmbフロア情報.Items.Count Then
                                        入居先フロア情報 = "全フロア"
                                    ElseIf 2 = クライアントForm.cmbフロア情報.Items.Count Then
                                        入居先フロア情報 = CType(クライアントForm.cmbフロア情報.Items(1), cComboData).内部キー
                                    End If
                                End If
                            End If
                        End If
                        ' The header resets every counter, so each page measures its rows from its
                        ' own header.
                        Me.printHeader(pdList, printWidth, s_date, uzumiCnt_hirutyu, uzumiCnt_yobou, uzumiCnt_minsyu, uzumiCnt_dokuji, uzumiCnt_dokuji2, uzumiCnt_tijimidokuji, 入居先フロア情報)

                        ' Remembers the header bottom for the page frame drawn after the rows.
                        Dim hirutyu_Top As Integer = uzumiCnt_hirutyu

                        For cntBpos As Integer = 0 To addApos - 1
                            If cntApos < viewList専用２.Count Then
                                '居住は印刷時間帯の中に収める
                                For Each data As c月間DB_データ In viewList専用２(cntApos).スケジュール_リスト
                                    If data.Is居住スケジュール Then
                                        ' Room rows are cut to the print window, ending one minute
                                        ' before its close. For example, a start of 8 with 12
                                        ' hours gives 08:00–19:59. The schedule objects themselves
                                        ' are changed.
                                        Dim 開始_YYYYMMDDHHMM As DateTime = DateJp.CDate(fc.d日付関係.西暦YMD(s_date) & " " & CStr(uzumiCnt_dokuji2) & ":0")
                                        Dim 終了_YYYYMMDDHHMM As DateTime = DateAdd(DateInterval.Minute, -1, DateAdd(DateInterval.Hour, uzumiCnt_tijimidokuji, DateJp.CDate(開始_YYYYMMDDHHMM)))
                                        If data.サービス開始日時 < 開始_YYYYMMDDHHMM Then
                                            data.サービス開始日時 = 開始_YYYYMMDDHHMM
                                        End If
                                        If 終了_YYYYMMDDHHMM < data.サービス終了日時 Then
                                            data.サービス終了日時 = 終了_YYYYMMDDHHMM
                                        End If
                                    End If
                                Next
                                ' isBackColor is True for odd row positions, so rows 1, 3, 5 and
                                ' so on are shaded.
                                Me.printDetail事業所用利用者別一覧(pdList, printWidth, viewList専用２(cntApos), s_date,
                                               uzumiCnt_hirutyu, uzumiCnt_yobou, uzumiCnt_minsyu,
                                               uzumiCnt_dokuji, uzumiCnt_dokuji2, uzumiCnt_tijimidokuji, 1 = cntBpos Mod 2, addLow)

                                cntApos += 1
                            Else
                                ' Empty rows pad every page to the full 22 lines, so frames line
                                ' up.
                                Me.printDetail事業所用利用者別一覧(pdList, printWidth, Nothing, s_date,
                                               uzumiCnt_hirutyu, uzumiCnt_yobou, uzumiCnt_minsyu,
                                               uzumiCnt_dokuji, uzumiCnt_dokuji2, uzumiCnt_tijimidokuji, 1 = cntBpos Mod 2, addLow)
                            End If
                        Next
                        '明細全体の枠
                        pdList.Add(New c印刷_Cell)
                        With pdList(pdList.Count - 1)
                            .FrameBold = 4
                            .left = 0
                            .width = uzumiCnt_yobou
                            ' The bold frame spans from the header bottom to the end of the last
                            ' row.
                            .top = hirutyu_Top
                            .height = uzumiCnt_hirutyu - hirutyu_Top
                        End With
                        lastTop = uzumiCnt_hirutyu
                        Me.printFooter(pdList, printWidth, uzumiCnt_hirutyu, cntPage + 1, totalPage, time)

                        'Cellオブジェクト追加
                        m印刷処理.PrintDataListOfList.Add(pdList)
                        ' A new list starts the next page. The finished list stays in
                        ' PrintDataListOfList.
                        pdList = New List(Of c印刷_Cell)
                    Next
                Next
                s_date = fc.d日付関係.翌日または前日(s_date, 1)
            Next
        End Using
        '頁数
        For cnt = 1 To m印刷処理.PrintDataListOfList.Count
            ' Page labels count over all days, as in (3/5). Every label uses the bottom of the
            ' last page laid out as its top.
            Dim pc As New c印刷_Cell(m印刷処理.PrintDataListOfList(cnt - 1))
            With pc
                .FontSet(8, "ＭＳ ゴシック", False, False)
                .NoFrame = True
                .top = lastTop + 50
                .width = printWidth
                .Text1 = "(" & cnt & "/" & m印刷処理.PrintDataListOfList.Count & ")"
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            End With
        Next
        ' Landscape preview titled from the ini. It shows every page from the first to the last.
        Dim prevDlg As New c印刷プレビュー(en.印刷_方向.横向き, PropIni.PrintOption日常業務_デイスケジュール_タイトル)

        prevDlg.Show(0, m印刷処理.PrintDataListOfList.Count - 1)
        Return True
    End Function

#Region "印刷領域"

    ''' <summary>
    ''' Draws the title, print date, floor, print time, the service-kind or staff label, the name
    ''' heading and the hour labels. It then returns by reference the layout numbers the detail rows
    ''' need. The hour labels start at m印刷_開始時間 and wrap past 23.
    ''' </summary>
    Private Sub printHeader(
        ByVal pdList As List(Of c印刷_Cell),
        ByVal printWidth As Integer,
        ByVal iDate As DateTime,
        ByRef oHeaderTop As Integer,
        ByRef oWidth As Integer,
        ByRef oNameWidth As Integer,
        ByRef oJikanWidth As Integer,
        ByRef oKaisiJikan As Integer,
        ByRef oJikanSu As Integer,
        ByVal iフロア情報 As String)

        Dim pDat As c印刷_Cell = Nothing
        pDat = New c印刷_Cell
        pdList.Add(pDat)

        ' Height of the title band. Cells copied from the title keep this height until changed.
        Const hirutyuHi As Integer = 80
        Dim cellAdd_日付 As c印刷_Cell
        Dim cellAdd_帳票名 As c印刷_Cell
#Region "印刷タイトル"

        With pDat 'タイトル
            .NoFrame = True
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 16
            .FontBold = True
            .top = 10
            .height = hirutyuHi
            .width = printWidth
            .Text1 = PropIni.PrintOption日常業務_デイスケジュール_タイトル & "　　　"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
        End With
        '続いて日付
        pDat = pDat.CellCopy(pDat, pdList, en.印刷セル_コピー方向.同位置, 1)
        With pDat
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 12
            .FontBold = False
            ' Date in Japanese-era form, followed by the first character of the weekday string in
            ' brackets.
            .Text1 = fc.d日付関係.和暦YMD(iDate, False) & "(" & Mid(fc.d日付関係.曜日_String(iDate), 1, 1) & ")"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左よせ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
        End With
        cellAdd_日付 = pDat
        pDat = pDat.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
        With pDat
            ' The floor text is printed 500 units from the left, and only in living mode.
            .left = 500
            If fc.Is居住モード Then
                .Text1 = iフロア情報
            End If
        End With
        '日付をコピーして印刷時刻を表示
        pDat = cellAdd_日付.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
        With pDat
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = True
            ' The print time is taken when each header is drawn, so the pages of a long run can
            ' show a later minute.
            .Text1 = fc.d日付関係.和暦YMD(fc.d日付関係.当日(False), False) & fc.d日付関係.時間HM(fc.d日付関係.当日(False), False) & " 印刷"
            .TextAlignH = en.印刷セル_テキスト印刷位置.右よせ
        End With
#End Region
        cellAdd_帳票名 = pDat
#Region "帳票名"

        Dim fto As Integer = Me.クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類
        ' The chosen service-type button is turned into a small-scale sub-kind for the title.
        Dim en事業所用 As en.小規模多機能サービス種別 = c共通_各サービス.小規模多機能.Cast擬似サービス種類_To_小規模多機能サービス種別(fto)
        If fc.Isサービス提供モード OrElse fc.Is居住モード Then
            Dim 帳票名 As String
            帳票名 = "全サービス種類"
            ' The combined titles are reached only when the small-scale flag is set as well. An
            ' unmatched kind keeps "全サービス種類".
            If fc.Is小規模多機能版_認証済み Then
                If fc_.Is複合型サービス版_認証済み Then
                    If en.小規模多機能サービス種別.通所 = en事業所用 Then
                        帳票名 = "（通い）看護小規模多機能型居宅介護"
                    ElseIf en.小規模多機能サービス種別.訪問 = en事業所用 Then
                        帳票名 = "（訪問介護）看護小規模多機能型居宅介護"
                    ElseIf en.小規模多機能サービス種別.複合型サービス_訪問看護 = en事業所用 Then
                        帳票名 = "（訪問看護）看護小規模多機能型居宅介護"
                    ElseIf en.小規模多機能サービス種別.宿泊 = en事業所用 Then
                        帳票名 = "（宿泊）看護小規模多機能型居宅介護"
                    ElseIf en.小規模多機能サービス種別.短期利用 = en事業所用 Then
                        帳票名 = "（短期利用）看護小規模多機能型居宅介護"
                    End If
                Else
                    If en.小規模多機能サービス種別.通所 = en事業所用 Then
                        帳票名 = "（通）小規模多機能型居宅介護（予防）"
                    ElseIf en.小規模多機能サービス種別.訪問 = en事業所用 Then
                        帳票名 = "（訪）小規模多機能型居宅介護（予防）"
                    ElseIf en.小規模多機能サービス種別.宿泊 = en事業所用 Then
                        帳票名 = "（宿）小規模多機能型居宅介護（予防）"
                    ElseIf en.小規模多機能サービス種別.短期利用 = en事業所用 Then
                        帳票名 = "（短期）小規模多機能型居宅介護（予防）"
                    End If
                End If
            Else
                ' Other editions name the title from the type code. Any code not listed keeps
                ' "全サービス種類".
                If 11 = fto Then
                    帳票名 = "訪問介護（予防）"
                ElseIf 12 = fto Then
                    帳票名 = "訪問入浴（予防）"
                ElseIf 13 = fto Then
                    帳票名 = "訪問看護（予防）"
                ElseIf 14 = fto Then
                    帳票名 = "訪問リハビリ（予防）"
                ElseIf 15 = fto Then
                    帳票名 = "通所介護（予防）"
                ElseIf 16 = fto Then
                    帳票名 = "通所リハビリ（予防）"
                ElseIf 31 = fto Then
                    帳票名 = "居宅療養管理指導（予防）"
                ElseIf 72 = fto Then
                    帳票名 = "認知症対応型通所介護（予防）"
                ElseIf 71 = fto Then
                    帳票名 = "夜間対応型訪問介護"
                ElseIf 76 = fto Then
                    帳票名 = "定期巡回・随時対応型訪問介護看護"
                End If
            End If
            If 99 = fto Then
                帳票名 = "保険外サービス"
            End If
            pDat = pDat.CellCopy(pDat, pdList, en.印刷セル_コピー方向.同位置, 1)
            With pDat
                .FontBold = False
                .top -= 50
                .TextAlignH = en.印刷セル_テキスト印刷位置.左よせ
                .Text1 = "サービス種類：" & 帳票名
            End With
        Else
            '居宅は担当者を表示
            Dim s_担当者名 As String = ""

            ' Index 0 is "(全員)", so the person's name is printed only when one is chosen.
            If 0 < クライアントForm.cmb担当者.SelectedIndex Then s_担当者名 = CType(クライアントForm.cmb担当者.SelectedItem, cComboData).表示テキスト情報(0).表示テキスト

            pDat = pDat.CellCopy(pDat, pdList, en.印刷セル_コピー方向.同位置, 1)
            With pDat
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .FontBold = False
                .top -= 20
                .left = 1800
                .TextAlignH = en.印刷セル_テキスト印刷位置.左よせ
                ' The name is padded and cut to 18 half-width characters, so the underline keeps a
                ' fixed length.
                .Text1 = "担当者：" & fc.s文字関係.Mid_半角文字数指定(s_担当者名 & fc.s文字関係.RepeatString(6 * 3, " "), 6 * 3, False)
                .WithUnderLine = 4
            End With
        End If
#End Region
        ' For example, 350 plus 30 gives 380 in small-scale editions, which leaves room for the
        ' stay mark that detail rows draw left of the name.
        oNameWidth = 350
        If fc_.Is複合型サービス版_認証済み OrElse fc.Is小規模多機能版_認証済み Then
            oNameWidth += 30
        End If

        '利用者名の見出し
        pDat = pDat.CellCopy(cellAdd_帳票名, pdList, en.印刷セル_コピー方向.同位置, 1)
        With pDat
            .NoFrame = False
            .FrameBold = 4
            .FontBold = False
            .top += .height
            .height = 50
            .width = oNameWidth
            .Text1 = "利用者名"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
        End With
        ' Must match the 12-hour span in s_set印刷時間帯, since the print window and the footer both
        ' assume it.
        oJikanSu = 12
        oKaisiJikan = fc.ToInt(Me.m印刷_開始時間, False)

        pDat = pDat.CellCopy(pDat, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pDat
            ' The time area is rounded down to a whole multiple of 12 columns, so every hour
            ' column has an integer width. For example, with width 2760 and name width 350: 2410 /
            ' 12 = 200.8, so the area is 2400 and each hour is 200.
            .width = CInt(Fix((printWidth - oNameWidth) / oJikanSu)) * oJikanSu
        End With

        Dim cell枠 As c印刷_Cell = pDat
        ' Column width per hour. With the example above, 2400 / 12 gives 200.
        oJikanWidth = CInt(cell枠.width / oJikanSu)

        Dim index As Integer
        ' There are 13 labels for 12 columns; the last one marks the closing hour. Hours past 23
        ' wrap, so a start of 20 prints 20 … 23, 00 … 08.
        For index = 0 To oJikanSu - 1 + 1
            ' Each label is copied one step to the right, and its left is then reset from the
            ' frame, so only the computed left matters.
            pDat = pDat.CellCopy(pDat, pdList, en.印刷セル_コピー方向.右へ, 1)
            With pDat
                .FontName = "Times New Roman"
                .Fontsize = 14
                .FontBold = True
                .NoFrame = True
                .top = cell枠.top + 10

                ' The shift of 35 moves each hour label left so it sits over the column's left
                ' line rather than inside the column.
                .left = cell枠.left + oJikanWidth * index - 35
                .width = oJikanWidth
                Dim 時 As Integer
                時 = index + oKaisiJikan
                ' For example, a start of 20 and index 5 give 25, which is printed as 01.
                If 24 <= 時 Then 時 = 時 - 24
                .Text1 = Format(時, "00")
                .TextAlignH = en.印刷セル_テキスト印刷位置.左よせ
            End With
        Next
        '最後に枠でくくる
        pDat = pDat.CellCopy(cell枠, pdList, en.印刷セル_コピー方向.下へ, 1)
        ' A thin strip of height 8 under the headings spans the name and hour columns.
        With pDat
            .NoFrame = False
            .width = oNameWidth + .width
            .left = 0
            .height = 8

            ' The header's bottom edge is where the first detail row starts, and the overall frame
            ' is drawn from here down.
            oHeaderTop = .top + .height
            ' The returned width is the name width plus the time area's width.
            oWidth = .width
        End With
    End Sub
    ''' <summary>
    ''' Draws one printed row at oTop and then moves oTop down. A row whose personData is Nothing
    ''' draws only the empty frames, which pads the page. Each schedule becomes a thick line, a grey
    ''' box for day-service kinds, or a dot when it is too short or too late. Its name, additions or
    ''' office, and staff are written around it.
    ''' </summary>
    Private Sub printDetail事業所用利用者別一覧(
        ByVal pdList As List(Of c印刷_Cell),
        ByVal printWidth As Integer,
        ByVal personData As Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data,
        ByVal iDate As DateTime,
        ByRef oTop As Integer,
        ByVal width As Integer,
        ByVal nameWidth As Integer,
        ByVal jikanWidth As Integer,
        ByVal kaisiJikan As Integer,
        ByVal jikanSu As Integer,
        ByVal isBackColor As Boolean,
        ByVal lineHeight As Integer)

        Dim ri As cCashRiyosya
        Dim s_TimeTo As DateTime
        ' The window runs from the start hour on the print date for the given number of hours. For
        ' example, 8 and 12 give 08:00 up to, but not including, 20:00.
        Dim s_TimeFrom As DateTime = DateJp.CDate(fc.d日付関係.西暦YMD(iDate) & " " & CStr(kaisiJikan) & ":0")
        s_TimeTo = DateAdd(DateInterval.Hour, jikanSu, s_TimeFrom)
        Dim kihon_区分 As cCashHokensyo

        '行全体の枠
        Dim pDat As c印刷_Cell = New c印刷_Cell
        pdList.Add(pDat)
        With pDat
            .left = 0
            .top = oTop
            .height = lineHeight
            ' The frame width is the name column plus whole hour columns, which matches the
            ' header.
            .width = nameWidth + jikanWidth * jikanSu
            If isBackColor Then
                .BackColor = Color.FromArgb(240, 240, 240)
            Else
                .BackColor = Color.White
            End If
        End With
        '利用者枠
        pDat = pDat.CellCopy(pDat, pdList, en.印刷セル_コピー方向.同位置, 1)
        ' The name cell is white over the row's shading.
        With pDat
            .NoFrame = False
            .width = nameWidth
            .BackColor = Color.White
        End With

        Dim cell解放 As c印刷_Cell = pDat
        ri = Nothing
        kihon_区分 = Nothing

        '泊まりの印
        Dim headerWork As Integer = 34
        ' In small-scale editions the name moves 34 to the right to make room for the stay mark.
        ' In other editions it moves only 4.
        Dim nameTextCell As c印刷_Cell
        If fc_.Is複合型サービス版_認証済み OrElse fc.Is小規模多機能版_認証済み Then
            pDat = pDat.CellCopy(pDat, pdList, en.印刷セル_コピー方向.同位置, 1)
            With pDat
                .NoFrame = True
                .left += -2
                If personData IsNot Nothing Then
                    ' Tonight's stay wins over a previous-night stay. Short-term use swaps the
                    ' circle for a triangle.
                    If personData.Is宿泊スケジュールあり Then
                        .Text1 = "●"
                        If personData.Is短期利用の宿泊スケジュールあり Then
                            .Text1 = "▲"
                        End If
                    ElseIf personData.Is前泊スケジュールあり Then
                        .Text1 = "○"
                        If personData.Is短期利用の前泊スケジュールあり Then
                            .Text1 = "△"
                        End If
                    End If
                End If
            End With
        Else
            headerWork = 4
        End If

        'カナ氏名
        pDat = pDat.CellCopy(pDat, pdList, en.印刷セル_コピー方向.同位置, 1)
        With pDat
            .NoFrame = True
            .top -= 18
            .left += headerWork
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 6
            If personData IsNot Nothing Then
                ri = mCashManager.Get利用者情報(personData.FK_Riyosya)
                kihon_区分 = ri.GetHokensyoInf(iDate, False, "")
                ' The kana name is cut to 20 half-width characters.
                .Text1 = fc.s文字関係.Mid_半角文字数指定(ri.KanaSei & " " & ri.KanaMei, 20, False)
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左よせ
        End With
        '氏名
        pDat = pDat.CellCopy(pDat, pdList, en.印刷セル_コピー方向.同位置, 1)
        With pDat
            .NoFrame = True
            .top += 30
            .width = nameWidth - headerWork
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .TextAlignH = en.印刷セル_テキスト印刷位置.左よせ
            If personData IsNot Nothing Then
                nameTextCell = c印刷_Cell.f_create枠内印刷_氏名など_1行固定(pdList, pDat, personData.氏名, 0, 3, 0, 0, 0)
            End If
        End With
        pDat = pDat.CellCopy(pDat, pdList, en.印刷セル_コピー方向.同位置, 1)
        With pDat
            .left += 50
            .top += 25
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 6
            If personData IsNot Nothing Then
                .Text1 &= ""
                .Text1 &= ""
            End If
        End With

        '時間ごとの枠
        pDat = cell解放
        ' Hour cells are copied rightwards from the name cell, so they start where the name column
        ' ends.
        Dim index As Integer
        For index = 0 To jikanSu - 1
            pDat = pDat.CellCopy(pDat, pdList, en.印刷セル_コピー方向.右へ, 1)
            With pDat
                .NoFrame = False
                .width = jikanWidth
                .BackColor = Color.White
            End With
        Next
        ' The last hour cell is kept as the source of the row's bottom line.
        Dim cellList解放 As c印刷_Cell = pDat

        If personData IsNot Nothing Then
            Dim サービス開始時刻 As DateTime = Nothing
            Dim サービス終了時刻 As DateTime = Nothing
            'リスト先頭から順番に
            For Each svPch As c月間DB_データ In personData.スケジュール_リスト
                Dim データ As c月間DB_データ = svPch
                ' The type's integer value drives the skip lists and the box rule below.
                Dim idx As Integer = fc.ToInt(svPch.対象_サービス種類, False)
                ' A living row while the client is in their room is not drawn.
                If svPch.Is居住スケジュール AndAlso svPch.Is居住スケジュール_在室中 Then
                    Continue For
                End If

                '短期入所・施設系は印刷しない
                If 17 = idx OrElse 67 = idx OrElse 21 = idx OrElse 24 = idx OrElse
                    22 = idx OrElse 25 = idx OrElse 23 = idx OrElse 26 = idx OrElse
                    38 = idx OrElse 39 = idx OrElse 27 = idx OrElse 28 = idx Then
                    Continue For
                End If
                If fc_.Is複合型サービス版_認証済み OrElse fc.Is小規模多機能版_認証済み Then
                    ' Only small-scale sub-kinds 1, 2 and 6 are drawn. These are the day visit,
                    ' home visit and nursing visit shown in the report text.
                    If 73 = idx OrElse 75 = idx OrElse 77 = idx Then
                        Dim 小規模多機能サービス種別 As Integer = fc.ToInt(svPch.対象_7X_小規模多機能_サービス種別, False)
                        If 1 = 小規模多機能サービス種別 OrElse 2 = 小規模多機能サービス種別 OrElse 6 = 小規模多機能サービス種別 Then
                        Else
                            Continue For
                        End If
                    End If
                End If
                ' Same rule as the loader: type 99 rows print only with time designation kind 2.
                If 99 = idx AndAlso 2 <> fc.ToInt(svPch.対象_99_時間指定区分, False) Then
                    Continue For
                End If
                Dim start時刻 As Integer
                Dim end時刻 As Integer
                start時刻 = fc.ToInt(fc.d日付関係.時間HM(データ.サービス開始日時, False), False)
                end時刻 = fc.ToInt(fc.d日付関係.時間HM(データ.サービス終了日時, False), False)
                ' A schedule is drawn when its start or end lies inside the window. One that
                ' starts before and ends after the window is not drawn.
                If s_TimeFrom <= データ.サービス開始日時 AndAlso データ.サービス開始日時 < s_TimeTo Then
                    'Okay
                ElseIf s_TimeFrom <= データ.サービス終了日時 AndAlso データ.サービス終了日時 < s_TimeTo Then
                    'Okay
                Else
                    Continue For
                End If

                Dim 担当者名 As String = ""
                Dim 職員 As cデータ_ログイン = Nothing
                ' At most two staff are printed, joined by "/". IDs with no matching staff code
                ' are ignored.
                If "" <> svPch.担当者_ID1 Then
                    職員 = mCashManager.Get職員情報(svPch.担当者_ID1)
                    ' A staff ID whose lookup returns an empty SyokuinCode adds no name.
                    If "" <> 職員.SyokuinCode Then
                        担当者名 &= 職員.Sei & " " & 職員.Mei
                    End If
                End If
                If "" <> svPch.担当者_ID2 Then
                    職員 = mCashManager.Get職員情報(svPch.担当者_ID2)
                    If "" <> 職員.SyokuinCode Then
                        If "" <> 担当者名 Then
                            担当者名 &= "/"
                        End If
                        担当者名 &= 職員.Sei & " " & 職員.Mei
                    End If
                End If
                '通所系は加算を帯の中に表示
                Dim is2行になる As Boolean
                ' Day-service kinds are drawn as a grey box with their additions inside, rather
                ' than as a line.
                is2行になる = 15 = idx OrElse 65 = idx OrElse 16 = idx OrElse 66 = idx OrElse
                    72 = idx OrElse 74 = idx OrElse 78 = idx OrElse
                    "A5" = Mid(svPch.対象_サービス種類, 1, 2) OrElse
                    "A6" = Mid(svPch.対象_サービス種類, 1, 2)

                Dim cellス時刻 As New cSqlString
                If is2行になる Then
                    ' Addition labels come from fields equal to 2, or 2 and above for graded
                    ' fields, and are joined with ",".
                    If 15 = fc.ToInt(svPch.対象_サービス種類, False) OrElse
                        16 = fc.ToInt(svPch.対象_サービス種類, False) OrElse
                        72 = fc.ToInt(svPch.対象_サービス種類, False) OrElse
                        74 = fc.ToInt(svPch.対象_サービス種類, False) OrElse
                        78 = fc.ToInt(svPch.対象_サービス種類, False) Then
                        ' For these kinds, 送迎減算 values 2, 3 and 4 all print 送減. The 6X kinds below
                        ' print it only for 2.
                        If 2 = fc.ToInt(svPch.対象_XX_通所_送迎減算, False) OrElse
                            3 = fc.ToInt(svPch.対象_XX_通所_送迎減算, False) OrElse
                            4 = fc.ToInt(svPch.対象_XX_通所_送迎減算, False) Then
                            cellス時刻.Add("送減", "", ",", "")
                        End If

                        If 2 = fc.ToInt(svPch.対象_通所_入浴, False) Then
                            cellス時刻.Add("入浴", "", ",", "")
                        End If
                        If 2 = fc.ToInt(svPch.対象_通所_栄養改善サービス, False) Then
                            cellス時刻.Add("栄養", "", ",", "")
                        End If
                        If 2 = fc.ToInt(svPch.対象_通所_口腔機能向上, False) Then
                            cellス時刻.Add("口腔", "", ",", "")
                        End If

                        If 16 <> fc.ToInt(svPch.対象_サービス種類, False) AndAlso
                                2 <= fc.ToInt(svPch.対象_15_機能訓練, False) Then
                            If 2 = fc.ToInt(svPch.対象_15_機能訓練, False) Then
                                cellス時刻.Add("機能", "", ",", "")
                            ElseIf 3 = fc.ToInt(svPch.対象_15_機能訓練, False) Then
                                cellス時刻.Add("機能Ⅰ", "", ",", "")
                            ElseIf 4 = fc.ToInt(svPch.対象_15_機能訓練, False) Then
                                cellス時刻.Add("機能Ⅱ", "", ",", "")
                            ElseIf 5 = fc.ToInt(svPch.対象_15_機能訓練, False) Then
                                cellス時刻.Add("機能ⅠとⅡ", "", ",", "")
                            End If
                        End If
                        If 78 = fc.ToInt(svPch.対象_サービス種類, False) AndAlso
                            2 <= fc.ToInt(svPch.対象_78_機能訓練, False) Then
                            If 2 = fc.ToInt(svPch.対象_78_機能訓練, False) Then
                                cellス時刻.Add("機能", "", ",", "")
                            ElseIf 3 = fc.ToInt(svPch.対象_78_機能訓練, False) Then
                                cellス時刻.Add("機能Ⅰ", "", ",", "")
                            ElseIf 4 = fc.ToInt(svPch.対象_78_機能訓練, False) Then
                                cellス時刻.Add("機能Ⅱ", "", ",", "")
                            ElseIf 5 = fc.ToInt(svPch.対象_78_機能訓練, False) Then
                                cellス時刻.Add("機能ⅠとⅡ", "", ",", "")
                            End If
                        End If
                        If 16 = fc.ToInt(svPch.対象_サービス種類, False) Then
                            If 2 <= fc.ToInt(svPch.対象_16_療法士体制強化, False) Then
                                cellス時刻.Add("理学", "", ",", "")
                            End If
                            If 2 <= fc.ToInt(svPch.対象_16_リハビリマネジメント加算, False) Then
                                cellス時刻.Add("マネ", "", ",", "")
                            End If
                            If 2 <= fc.ToInt(svPch.対象_16_短期集中リハ, False) Then
                                cellス時刻.Add("集" & Mid(svPch.対象_16_短期集中リハ, 3, 2), "", ",", "")
                            End If
                            If 2 <= fc.ToInt(svPch.対象_16_認知症短期集中, False) Then
                                cellス時刻.Add("認集", "", ",", "")
                            End If
                            If 2 <= fc.ToInt(svPch.対象_16_重度療養管理加算, False) Then
                                cellス時刻.Add("重度", "", ",", "")
                            End If
                        End If
                    End If
                    If 65 = fc.ToInt(svPch.対象_サービス種類, False) OrElse
                        66 = fc.ToInt(svPch.対象_サービス種類, False) OrElse
                        "A5" = Mid(svPch.対象_サービス種類, 1, 2) OrElse
                        "A6" = Mid(svPch.対象_サービス種類, 1, 2) Then

                        If 2 = fc.ToInt(svPch.対象_XX_通所_送迎減算, False) Then
                            cellス時刻.Add("送減", "", ",", "")
                        End If

                        If 2 = fc.ToInt(svPch.対象_6X_運動器機能, False) Then
                            cellス時刻.Add("運動", "", ",", "")
                        End If

                        If 2 = fc.ToInt(svPch.対象_6X_栄養改善, False) Then
                            cellス時刻.Add("栄養", "", ",", "")
                        End If

                        If 2 = fc.ToInt(svPch.対象_6X_口腔機能向上, False) Then
                            cellス時刻.Add("口腔", "", ",", "")
                        End If

                        ' The grade of this addition picks the suffix, such as "複Ⅰ１<運動、栄養>" for a
                        ' value of 2.
                        If 2 <= fc.ToInt(svPch.対象_6X_選択的サービス複数実施加算, False) Then
                            Dim st As String
                            st = "複"
                            If 2 = fc.ToInt(svPch.対象_6X_選択的サービス複数実施加算, False) Then
                                st &= "Ⅰ１<運動、栄養>"
                            ElseIf 3 = fc.ToInt(svPch.対象_6X_選択的サービス複数実施加算, False) Then
                                st &= "Ⅰ２<運動、口腔>"
                            ElseIf 4 = fc.ToInt(svPch.対象_6X_選択的サービス複数実施加算, False) Then
                                st &= "Ⅰ３<栄養、口腔>"
                            ElseIf 5 = fc.ToInt(svPch.対象_6X_選択的サービス複数実施加算, False) Then
                                st &= "Ⅱ<運動、栄養、口腔>"
                            End If
                            cellス時刻.Add(st, "", ",", "")
                        End If
                        If 2 = fc.ToInt(svPch.対象_65_生活機能向上グループ活動加算, False) Then
                            cellス時刻.Add("活動", "", ",", "")
                        End If
                        If 2 = fc.ToInt(svPch.対象_6X_事業所評価, False) Then
                            cellス時刻.Add("評価", "", ",", "")
                        End If
                    End If
                    If svPch.Is若年性認知症受入加算 Then
                        cellス時刻.Add("若年", "", ",", "")
                    End If
                End If

                サービス開始時刻 = データ.サービス開始日時
                サービス終了時刻 = データ.サービス終了日時
                ' The bar is clipped to the window. The start and end dots below are drawn only at
                ' edges that were not clipped.
                If データ.サービス開始日時 < s_TimeFrom Then
                    サービス開始時刻 = s_TimeFrom
                End If
                ' Clipping keeps the bar inside the window. For a 07:00–09:00 row in a window
                ' starting at 08:00, the bar starts at 08:00 and gets no start dot.
                If s_TimeTo < データ.サービス終了日時 Then
                    サービス終了時刻 = s_TimeTo
                End If
                ' Width of one minute. An hour of 200 gives about 3.33.
                Dim oneDotWidth As Double
                '１分あたりの幅
                oneDotWidth = jikanWidth / 60

                Dim offset As Long
                Dim endOffset As Long
                ' Minutes from the window start. A window at 08:00 and a start at 09:30 give 90,
                ' which places the bar 300 units right of the name column.
                offset = DateDiff(DateInterval.Minute, s_TimeFrom, サービス開始時刻)
                endOffset = DateDiff(DateInterval.Minute, s_TimeFrom, サービス終了時刻)

                '次のスケジュールの開始まで文字を書ける
                Dim nextStart As DateTime
                ' Text may run up to the user's next later start, or up to the window end when
                ' there is none.
                nextStart = s_TimeTo
                Dim i As c月間DB_データ
                For Each i In personData.スケジュール_リスト
                    If サービス開始時刻 < i.サービス開始日時 _
                        AndAlso i.サービス開始日時 < nextStart Then
                        nextStart = i.サービス開始日時
                    End If
                Next

                ' The limit is 15 minutes before the window end: 19:45 for a window ending at
                ' 20:00.
                Dim limitTime As DateTime = DateAdd(DateInterval.Minute, -15, s_TimeTo)
                If limitTime < nextStart Then
                    nextStart = limitTime
                    If nextStart < s_TimeFrom Then
                        nextStart = s_TimeFrom
                    End If
                End If
                Dim nextOffset As Long
                nextOffset = DateDiff(DateInterval.Minute, s_TimeFrom, nextStart)
                Dim isShort As Boolean = False
                Dim isOutOfRange As Boolean = False
                ' A start within the last 10 minutes of the window, or an end within the first 10
                ' minutes, is drawn as a dot with no text. For 12 hours the first limit is 710
                ' minutes.
                If 60 * jikanSu - 10 < offset Then
                    isOutOfRange = True
                End If
                If endOffset < 10 Then
                    isShort = True
                End If
                Dim textLen As Integer
                ' Characters allowed: 7 half-width per whole half-hour of room, rounded up. For
                ' example, 90 minutes gives Fix(119 / 30) = 3 and 3 × 3.5 × 2 = 21. A gap of 15
                ' minutes or less allows 4.
                textLen = CInt(Fix((nextOffset - offset + 29) / 30) * 3.5 * 2)
                ' A gap of 15 minutes or less keeps only 4 characters.
                If 15 >= nextOffset - offset Then
                    textLen = 4
                End If

                'サービスの帯
                pDat = New c印刷_Cell
                pdList.Add(pDat)
                With pDat
                    ' A dot is a frameless, zero-height cell at mid-row. The filled circle itself
                    ' is copied from this cell below.
                    If isShort OrElse isOutOfRange Then
                        .AttrLine = False
                        .height = 0
                        .NoFrame = True
                        .left = nameWidth + CInt(oneDotWidth * offset)
                        .width = CInt(oneDotWidth * (endOffset - offset))
                        .top = oTop + CInt(lineHeight / 2) + 2
                        .Text1 = ""
                    Else
                        If is2行になる Then
                            .FontName = "ＭＳ ゴシック"
                            .Fontsize = 7
                            .AttrLine = False
                            .NoFrame = False
                            .FrameBold = 1
                            .BackColor = Color.FromArgb(212, 212, 212)
                            ' With a row height of 70, the box is 38 high and centred, 16 below
                            ' the row top.
                            .height = lineHeight - 32
                            ' Left and width come from the minute offsets, as for lines.
                            .left = nameWidth + CInt(oneDotWidth * offset)
                            .width = CInt(oneDotWidth * (endOffset - offset))
                            .top = oTop + CInt((lineHeight - .height) / 2) + 0
                            ' The box text is limited to textLen, for example 21 half-width
                            ' characters for 90 minutes of room.
                            .Text1 = fc.s文字関係.Mid_半角文字数指定(svPch.サービスコード名称, textLen, False)
                            If fc.Is居宅支援モード Then
                                .Text1 &= " " & svPch.サービス事業所名
                                .Text1 = fc.s文字関係.Mid_半角文字数指定(.Text1, textLen, False)
                            Else
                                ' Outside 居宅支援 mode, the box adds the additions in brackets and
                                ' the staff names, and the whole text is cut to textLen.
                                If 0 < cellス時刻.List.Length Then
                                    .Text1 &= " (" & cellス時刻.Text("", False, True) & ")"
                                End If
                                If "" <> 担当者名 Then
                                    .Text1 &= " " & 担当者名
                                End If
                                .Text1 = fc.s文字関係.Mid_半角文字数指定(.Text1, textLen, False)
                            End If
                        Else
                            ' Ordinary services are a thick line at mid-row.
                            .AttrLine = True
                            .FrameBold = 20
                            .height = 0
                            .left = nameWidth + CInt(oneDotWidth * offset)
                            .width = CInt(oneDotWidth * (endOffset - offset))
                            .top = oTop + CInt(lineHeight / 2) + 2
                        End If
                    End If
                End With
                Dim cellBase As c印刷_Cell = pDat
                Dim litleFontSize As Integer
                litleFontSize = 14
                '開始・終了の印
                If isShort OrElse isOutOfRange Then
                    litleFontSize = 0
                    ' A single dot marks the start of a short or late schedule.
                    pDat = pDat.CellCopy(cellBase, pdList, en.印刷セル_コピー方向.同位置, 1)
                    With pDat
                        .AttrLine = False
                        .AttrCircleFill = True
                        .FontColor = Color.Black
                        .width = 8
                        .height = .width
                    End With
                Else
                    If is2行になる Then
                    Else
                        litleFontSize = 0
                        ' The clipped start is compared with the stored one. When they are equal,
                        ' the start lies inside the window and gets a dot.
                        If サービス開始時刻 = データ.サービス開始日時 Then
                            pDat = pDat.CellCopy(cellBase, pdList, en.印刷セル_コピー方向.同位置, 1)
                            With pDat
                                .AttrLine = False
                                .AttrCircleFill = True
                                .FontColor = Color.Black
                                .width = 8
                                .height = .width
                            End With
                        End If
                        If サービス終了時刻 = データ.サービス終了日時 Then
                            pDat = pDat.CellCopy(cellBase, pdList, en.印刷セル_コピー方向.同位置, 1)
                            With pDat
                                .AttrLine = False
                                .AttrCircleFill = True
                                .FontColor = Color.Black
                                ' The copy starts with the bar's width, so moving left by that
                                ' width puts the end dot at the bar's right end.
                                .left += .width
                                .width = 8
                                .height = .width
                            End With
                        End If
                    End If
                End If
                If is2行になる Then
                Else
                    ' Only isOutOfRange suppresses the texts below. A line-drawn row flagged only
                    ' isShort still gets its name text.
                    If isOutOfRange Then
                    Else
                        'サービス名
                        pDat = pDat.CellCopy(cellBase, pdList, en.印刷セル_コピー方向.同位置, 1)
                        With pDat
                            .FontName = "ＭＳ ゴシック"
                            .Fontsize = 7
                            ' Bars shorter than 45 minutes use the smaller font.
                            If endOffset - offset < 45 Then
                                .Fontsize = 5
                            End If
                            .AttrLine = False
                            .NoFrame = True
                            .left += litleFontSize
                            .top -= 2
                            ' In the small-scale edition the name is replaced by one with a
                            ' sub-kind prefix, such as "(通)" for the day-use sub-kind.
                            .Text1 = svPch.getデイスケジュール印刷時_サービスコード名称(textLen)
                            If fc.Is小規模多機能版_認証済み Then
                                Select Case c共通_各サービス.小規模多機能.Cast小規模多機能サービス種別(svPch.対象_7X_小規模多機能_サービス種別)
                                    Case en.小規模多機能サービス種別.通所
                                        .Text1 = fc.s文字関係.Mid_半角文字数指定("(通)" & svPch.サービスコード名称, textLen, False)
                                    Case en.小規模多機能サービス種別.訪問
                                        If fc_.Is複合型サービス版_認証済み Then
                                            .Text1 = fc.s文字関係.Mid_半角文字数指定("(介)" & svPch.サービスコード名称, textLen, False)
                                        Else
                                            .Text1 = fc.s文字関係.Mid_半角文字数指定("(訪)" & svPch.サービスコード名称, textLen, False)
                                        End If
                                    Case en.小規模多機能サービス種別.複合型サービス_訪問看護
                                        .Text1 = fc.s文字関係.Mid_半角文字数指定("(看)" & svPch.サービスコード名称, textLen, False)
                                    Case en.小規模多機能サービス種別.宿泊
                                        .Text1 = fc.s文字関係.Mid_半角文字数指定("(宿)" & svPch.サービスコード名称, textLen, False)
                                End Select
                            End If
                            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
                        End With
                        Dim cell1 As c印刷_Cell = pDat
                        '事業所名または加算
                        pDat = pDat.CellCopy(cellBase, pdList, en.印刷セル_コピー方向.同位置, 1)
                        With pDat
                            .AttrLine = False
                            .FontName = "ＭＳ ゴシック"
                            .Fontsize = 7
                            .NoFrame = True
                            .left += litleFontSize
                            ' Moves the additions or the office name 16 down, under the service
                            ' name.
                            .top += 16
                            .Text1 = ""
                            If fc.Is居宅支援モード Then
                                .Text1 = fc.s文字関係.Mid_半角文字数指定(svPch.サービス事業所名, textLen, False)
                            Else
                                If 0 < cellス時刻.List.Length Then
                                    .Text1 = "(" & cellス時刻.Text("", False, True) & ")"
                                End If
                            End If
                            .TextAlignV = en.印刷セル_テキスト印刷位置.上よせ
                        End With

                        '担当者名
                        pDat = cell1.CellCopy(pdList, en.印刷セル_コピー方向.下へ)
                        With pDat
                            ' The staff name goes in the lower half of the row, under the service
                            ' name.
                            .top = cell1.top + CInt(lineHeight / 2)
                            ' The staff names print only outside 居宅支援 mode, with the smaller font
                            ' for bars under 45 minutes.
                            If Not fc.Is居宅支援モード AndAlso "" <> 担当者名 Then
                                .FontName = "ＭＳ ゴシック"
                                .Fontsize = 7
                                If endOffset - offset < 45 Then
                                    .Fontsize = 5
                                End If
                                .Text1 = fc.s文字関係.Mid_半角文字数指定(担当者名, textLen, False)
                            End If
                        End With
                    End If
                End If
            Next
        End If

        '行の下線
        pDat = pDat.CellCopy(cellList解放, pdList, en.印刷セル_コピー方向.同位置, 1)
        With pDat
            .FrameBold = 1
            .left = 0
            .width = width
            ' The bottom line is copied from the last hour cell. oTop moves down by its height to
            ' give the next row's top.
            oTop += .height
        End With

    End Sub

    ''' <summary>
    ''' Adds the footer notes below the last row. oTop is read but not moved.
    ''' </summary>
    Private Sub printFooter(
         ByVal pdList As List(Of c印刷_Cell),
         ByVal printWidth As Integer,
         ByRef oTop As Integer,
         ByVal pageNo As Integer, ByVal maxPageNo As Integer, i時間帯 As String)
        Dim pDat As c印刷_Cell = New c印刷_Cell
        pdList.Add(pDat)
        Dim 開始時刻 As Integer
        Dim 終了時刻 As Integer

        With pDat
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .NoFrame = True
            ' The base cell is 50 below the last row, and the legend sits 20 above that.
            .top = oTop + 50
            .width = printWidth
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
        End With

        pDat = pDat.CellCopy(pDat, pdList, en.印刷セル_コピー方向.同位置, 1)
        With pDat
            .top -= 20
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            If fc_.Is複合型サービス版_認証済み OrElse fc.Is小規模多機能版_認証済み Then
                ' The legend explains the name marks in small-scale editions. Otherwise it states
                ' the printed hour range.
                .Text1 = "※前泊は「○・△(短期利用)」、宿泊は「●・▲(短期利用)」を氏名の左に印刷しています。"
            Else
                開始時刻 = fc.ToInt(Me.m印刷_開始時間, False)
                終了時刻 = fc.ToInt(Me.m印刷_終了時間, False)
                .Text1 = "※" & 開始時刻 & "時～" & 終了時刻 & "時までの時間帯での居宅系・通所系サービスを記載しています。"
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.右よせ
        End With
        ' Only service-provision mode adds the staff note, 30 below the legend.
        If fc.Isサービス提供モード Then
            pDat = pDat.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
            With pDat
                .top += 30
                If fc_.Is複合型サービス版_認証済み OrElse fc.Is小規模多機能版_認証済み Then
                    pDat.Text1 = "※担当者は2名まで記載しています。　　　　　　　　　　　　　　　　　　　　　 　　　　"
                Else
                    .Text1 = "※担当者は2名まで記載しています。　　　　　　　　　　　　　　　　　"
                End If
            End With
        End If
    End Sub
#End Region

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function

    Private Class c時間軸ソート_月間スケジュール_比較
        Implements System.Collections.Generic.IComparer(Of c月間DB_データ)
        ''' <summary>
        ''' Nothing sorts before any row. Two rows are compared by their built keys.
        ''' </summary>
        Public Function Compare(o1 As c月間DB_データ, o2 As c月間DB_データ) As Integer Implements System.Collections.Generic.IComparer(Of c月間DB_データ).Compare
            If o1 Is Nothing Then
                If o2 Is Nothing Then
                    Return 0
                Else
                    Return -1
                End If
            ElseIf o2 Is Nothing Then
                If o1 Is Nothing Then
                    Return 0
                Else
                    Return 1
                End If
            Else
                '両方ある
                Dim s1 As String = Me.f_makeSortKey_時間順(o1)
                Dim s2 As String = Me.f_makeSortKey_時間順(o2)
                If s1 > s2 Then
                    Return 1
                ElseIf s1 < s2 Then
                    Return -1
                Else
                    Return 0
                End If
            End If
        End Function
        ''' <summary>
        ''' Builds the time-order key as seven digits plus the kana name, and the caller compares
        ''' these keys as plain strings. The bands are measured from the current clock, not from the
        ''' chosen day. Under the base offset 5000000, a schedule in progress now scores 10000 plus
        ''' the minutes it has left. A schedule still to come scores 20000 plus the minutes until it
        ''' starts. A finished one scores 30000 plus the minutes since it ended. Schedules that
        ''' start before 04:00 today or after 03:59:59 tomorrow score 40000 plus a minute offset.
        ''' For example, at 10:00 a visit running 09:30–11:00 gives 5010060, and one starting at
        ''' 13:00 gives 5020180.
        ''' </summary>
        Private Function f_makeSortKey_時間順(md As c月間DB_データ) As String
            Dim out As String = ""
            Dim 時間帯優先度 As Integer
            Dim datWorkGozen4jiLast As DateTime
            Dim dtTomaru As DateTime = fc.d日付関係.当日(False)
            ' Today at 04:00 by the current clock, the start of the normal bands.
            datWorkGozen4jiLast = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.当日(False)) & " 4:0:0")

            ' Tomorrow at 03:59:59. DateSerial carries a day past the month end into the next
            ' month, so the last day of a month still gives the right date.
            Dim datWorkGoze4ji_1nitimae As DateTime = DateJp.CDate(DateSerial(fc.d日付関係.西暦Y_Int(datWorkGozen4jiLast), fc.d日付関係.西暦M_Int(datWorkGozen4jiLast), fc.d日付関係.日付D_Int(datWorkGozen4jiLast) + 1) & " 3:59:59")

            時間帯優先度 = 0
            With md
                時間帯優先度 = 0
                Dim work As DateTime
                Dim 連夜 As DateTime
                連夜 = DateJp.CDate(fc.d日付関係.西暦YMD(.サービス開始日時) & " 4:0:0")
                ' work holds the end time for the in-progress and finished bands.
                work = .サービス終了日時

                If 31 = .Intサービス種類 OrElse 34 = .Intサービス種類 Then
                Else

                    ' Types beginning with 2 or 3, stays, short-term use and type 5 get 980000,
                    ' which pushes them after every band of ordinary services. Types 31 and 34 are
                    ' kept out of this uplift.
                    If "2" = Mid(.対象_サービス種類, 1, 1) OrElse
                        "3" = Mid(.対象_サービス種類, 1, 1) Then
                        時間帯優先度 = 980000
                    End If

                    If 73 = .Intサービス種類 OrElse
                        75 = .Intサービス種類 OrElse
                        77 = .Intサービス種類 OrElse
                        .Is小規模系短期利用スケジュール Then
                        If "" <> .対象_7X_小規模多機能_サービス種別 Then
                            If en.小規模多機能サービス種別.宿泊 =
                                    en.StringToenum(Of en.小規模多機能サービス種別)(.対象_7X_小規模多機能_サービス種別, True) OrElse
                                en.小規模多機能サービス種別.短期利用 =
                                    en.StringToenum(Of en.小規模多機能サービス種別)(.対象_7X_小規模多機能_サービス種別, True) Then
                                時間帯優先度 = 980000
                            End If
                        End If

                    End If

                    If 5 = .Intサービス種類 Then
                        時間帯優先度 = 980000
                    End If
                End If

                ' A start before 04:00 today gives a negative minute count, so those rows come
                ' first within the 40000 band. For example, a start at 02:00 gives 39880.
                If .サービス開始日時 < datWorkGozen4jiLast Then
                    時間帯優先度 += 40000 + CInt(DateDiff(DateInterval.Minute, datWorkGozen4jiLast, .サービス開始日時))
                ElseIf datWorkGoze4ji_1nitimae < .サービス開始日時 Then
                    時間帯優先度 += 40000 + CInt(DateDiff(DateInterval.Minute, 連夜, .サービス開始日時))
                Else
                    ' For example, at 10:00 a visit from 08:00 to 09:00 has finished and scores
                    ' 30000 + 60 = 30060 before the base offset.
                    If .サービス開始日時 <= dtTomaru AndAlso dtTomaru < work Then
                        時間帯優先度 += 10000 + CInt(DateDiff(DateInterval.Minute, dtTomaru, work))
                    ElseIf dtTomaru <= .サービス開始日時 Then
                        時間帯優先度 += 20000 + CInt(DateDiff(DateInterval.Minute, dtTomaru, .サービス開始日時))
                    Else
                        時間帯優先度 += 30000 + CInt(DateDiff(DateInterval.Minute, work, dtTomaru))
                    End If

                End If
                ' When a single service type is selected, types 6 to 9 get a further 70000, which
                ' moves them behind the other rows in the same group.
                If 0 <> m画面_選択済み_サービス種類 Then
                    If 6 <= .Intサービス種類 AndAlso
                        .Intサービス種類 <= 9 Then
                        時間帯優先度 += 70000
                    End If
                End If

                時間帯優先度 += 5000000

                ' Seven digits. For example, 5000000 + 980000 + 30060 = 6010060 for a finished row
                ' that has the 980000 uplift. The kana name appended next then breaks ties.
                out = Format(時間帯優先度, "0000000")

                out &= md.氏名_カナ
            End With
            Return out
        End Function
    End Class
    ''' <summary>
    ''' Orders schedules by a composite string key: group flag, adjusted kana name, a code for the
    ''' small-scale sub-kind, then the start date and time. For example,
    ''' "0_&lt;kana&gt;_21_&lt;yyyymmddhhmm&gt;" sorts before "6_&lt;kana&gt;_99_…", so the chosen
    ''' priority kind comes first and is grouped by user.
    ''' </summary>
    Private Class c汎用ソート_月間スケジュール_比較
        Implements System.Collections.Generic.IComparer(Of c月間DB_データ)
        Public Function Compare(ByVal x As c月間DB_データ,
         ByVal y As c月間DB_データ) _
         As Integer Implements _
         System.Collections.Generic.IComparer(Of c月間DB_データ).Compare
            ' Nothing sorts before any row.
            If x Is Nothing AndAlso y Is Nothing Then
                Return 0
            ElseIf x IsNot Nothing AndAlso y Is Nothing Then
                Return 1
            ElseIf x Is Nothing AndAlso y IsNot Nothing Then
                Return -1
            End If
            Dim xKey As String
            xKey = Me.getサービス種別_先頭_ソート区分(x)
            xKey &= "_" & cCashComparer(Of String).f_Adjustソート用_姓名(x.氏名_カナ)
            xKey &= "_" & getサービス種別_ソート用_小規模多機能サービス種別(x)
            ' The start is the last part of the key, so rows of one user and kind run in time
            ' order.
            xKey &= "_" & fc.d日付関係.西暦YMDHM(x.サービス開始日時)
            Dim yKey As String
            yKey = Me.getサービス種別_先頭_ソート区分(y)
            yKey &= "_" & cCashComparer(Of String).f_Adjustソート用_姓名(y.氏名_カナ)
            yKey &= "_" & getサービス種別_ソート用_小規模多機能サービス種別(y)
            yKey &= "_" & fc.d日付関係.西暦YMDHM(y.サービス開始日時)

            If xKey < yKey Then
                Return -1
            ElseIf xKey > yKey Then
                Return 1
            Else
                Return 0
            End If
        End Function
        ''' <summary>
        ''' Returns "0" for the kind the chosen sort order favours, "9" for rows with no start date,
        ''' and "6" for everything else. Only the small-scale and combined editions ever return
        ''' anything but "6".
        ''' </summary>
        Private Function getサービス種別_先頭_ソート区分(ByVal md As c月間DB_データ) As String
            ' The previous day is derived from the Shared target date, so this result depends on
            ' the loader having set that date for the current load.
            Dim ret As String = "6" 'デフォルトソート外
            Dim MakeSentakuYLink As String
            MakeSentakuYLink = fc.d日付関係.西暦YMD(fc.d日付関係.翌日または前日(m画面_対象年月日, -1))
            If fc_.Is複合型サービス版_認証済み OrElse fc.Is小規模多機能版_認証済み Then
                ' Rows with no start date are the placeholders for users with no activity, and "9"
                ' sends them to the end.
                If isNullDate(md.サービス開始日時) Then
                    '日付未定
                    ret = "9"
                Else
                    If MakeSentakuYLink = fc.d日付関係.西暦YMD(md.サービス開始日時) Then
                    End If
                    If m画面_表示順_小規模多機能や複合型サービス = enデイスケジュール_表示順.時間順 OrElse
                        m画面_表示順_小規模多機能や複合型サービス = enデイスケジュール_表示順.利用者名順 Then
                    Else
                        Dim 事業所用サービスType As en.小規模多機能サービス種別 = en.小規模多機能サービス種別.未定義
                        ' Only these six codes read the sub-kind. Any other type stays 未定義 and so
                        ' gets "6".
                        If 73 = md.Intサービス種類 OrElse
                            75 = md.Intサービス種類 OrElse
                            77 = md.Intサービス種類 OrElse
                            68 = md.Intサービス種類 OrElse
                            69 = md.Intサービス種類 OrElse
                            79 = md.Intサービス種類 Then
                            事業所用サービスType = en.StringToenum(Of en.小規模多機能サービス種別)(md.対象_7X_小規模多機能_サービス種別, True)
                        End If

                        If m画面_表示順_小規模多機能や複合型サービス = enデイスケジュール_表示順.訪問介護優先 AndAlso
                            事業所用サービスType = en.小規模多機能サービス種別.訪問 Then
                            ret = "0"
                        ElseIf m画面_表示順_小規模多機能や複合型サービス = enデイスケジュール_表示順.訪問看護優先 AndAlso
                            事業所用サービスType = en.小規模多機能サービス種別.複合型サービス_訪問看護 Then
                            ret = "0"
                        ElseIf m画面_表示順_小規模多機能や複合型サービス = enデイスケジュール_表示順.通い優先 AndAlso
                            事業所用サービスType = en.小規模多機能サービス種別.通所 Then
                            ret = "0"
                        ElseIf 事業所用サービスType = en.小規模多機能サービス種別.宿泊 Then
                            ' A stay counts as a previous-night stay when it started on the day
                            ' before the target day. It counts as tonight's stay when it starts on
                            ' the target day.
                            If m画面_表示順_小規模多機能や複合型サービス = enデイスケジュール_表示順.前泊優先 OrElse
                                m画面_表示順_小規模多機能や複合型サービス = enデイスケジュール_表示順.前泊と短期利用前泊優先 Then
                                If MakeSentakuYLink = fc.d日付関係.西暦YMD(md.サービス開始日時) Then
                                    ret = "0"
                                End If
                            ElseIf m画面_表示順_小規模多機能や複合型サービス = enデイスケジュール_表示順.宿泊優先 OrElse
                                m画面_表示順_小規模多機能や複合型サービス = enデイスケジュール_表示順.宿泊と短期利用宿泊優先 Then
                                If fc.d日付関係.西暦YMD(m画面_対象年月日) = fc.d日付関係.西暦YMD(md.サービス開始日時) Then
                                    ret = "0"
                                End If
                            End If
                        ElseIf 事業所用サービスType = en.小規模多機能サービス種別.短期利用 Then
                            If m画面_表示順_小規模多機能や複合型サービス = enデイスケジュール_表示順.短期利用の前泊優先 OrElse
                                m画面_表示順_小規模多機能や複合型サービス = enデイスケジュール_表示順.前泊と短期利用前泊優先 Then
                                If MakeSentakuYLink = fc.d日付関係.西暦YMD(md.サービス開始日時) Then
                                    ret = "0"
                                End If
                            ElseIf m画面_表示順_小規模多機能や複合型サービス = enデイスケジュール_表示順.短期利用の宿泊優先 OrElse
                                m画面_表示順_小規模多機能や複合型サービス = enデイスケジュール_表示順.宿泊と短期利用宿泊優先 Then
                                If fc.d日付関係.西暦YMD(m画面_対象年月日) = fc.d日付関係.西暦YMD(md.サービス開始日時) Then
                                    ret = "0"
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            Return ret
        End Function
        ''' <summary>
        ''' Sub-kind code inside a user's rows. The 2x codes are for the single priority orders and
        ''' the 3x codes for the combined "stay + short-term" orders. "99" puts everything else
        ''' last.
        ''' </summary>
        Private Function getサービス種別_ソート用_小規模多機能サービス種別(ByVal md As c月間DB_データ) As String
            ' Rows that the priority orders do not pick keep "99", so they follow the picked rows
            ' within the same user and group.
            Dim ret As String = "99" '初期状態は終了
            If fc_.Is複合型サービス版_認証済み OrElse fc.Is小規模多機能版_認証済み Then
                If m画面_表示順_小規模多機能や複合型サービス = enデイスケジュール_表示順.時間順 OrElse
                    m画面_表示順_小規模多機能や複合型サービス = enデイスケジュール_表示順.利用者名順 Then
                Else
                    Dim 小規模多機能サービス種別 As en.小規模多機能サービス種別 = en.小規模多機能サービス種別.未定義
                    If "" <> md.対象_7X_小規模多機能_サービス種別 Then
                        小規模多機能サービス種別 = en.StringToenum(Of en.小規模多機能サービス種別)(md.対象_7X_小規模多機能_サービス種別, True)
                    End If
                    ' For example, 訪問介護優先 with a 訪問 row gives "11", so that row comes before the
                    ' user's rows marked "99".
                    If m画面_表示順_小規模多機能や複合型サービス = enデイスケジュール_表示順.訪問介護優先 AndAlso
                        小規模多機能サービス種別 = en.小規模多機能サービス種別.訪問 Then
                        ret = "11"
                    ElseIf m画面_表示順_小規模多機能や複合型サービス = enデイスケジュール_表示順.訪問看護優先 AndAlso
                        小規模多機能サービス種別 = en.小規模多機能サービス種別.複合型サービス_訪問看護 Then
                        ret = "13"
                    ElseIf m画面_表示順_小規模多機能や複合型サービス = enデイスケジュール_表示順.通い優先 AndAlso
                        小規模多機能サービス種別 = en.小規模多機能サービス種別.通所 Then
                        ret = "15"
                    ElseIf 小規模多機能サービス種別 = en.小規模多機能サービス種別.宿泊 Then
                        If m画面_表示順_小規模多機能や複合型サービス = enデイスケジュール_表示順.前泊優先 OrElse
                            m画面_表示順_小規模多機能や複合型サービス = enデイスケジュール_表示順.前泊と短期利用前泊優先 Then
                            Dim MakeSentakuYLink As String
                            MakeSentakuYLink = fc.d日付関係.西暦YMD(fc.d日付関係.翌日または前日(m画面_対象年月日, -1))
                            ' A stay that started the day before the target gives "27" under 前泊優先
                            ' and "37" under the combined previous-night order.
                            If MakeSentakuYLink = fc.d日付関係.西暦YMD(md.サービス開始日時) Then
                                If m画面_表示順_小規模多機能や複合型サービス = enデイスケジュール_表示順.前泊優先 Then
                                    ret = "27"
                                Else
                                    ret = "37"
                                End If
                            End If
                        Else
                            ' A stay starting on the target day gives "21" under 宿泊優先 and "31"
                            ' under any other order that is not a previous-night order.
                            If fc.d日付関係.西暦YMD(m画面_対象年月日) = fc.d日付関係.西暦YMD(md.サービス開始日時) Then
                                If m画面_表示順_小規模多機能や複合型サービス = enデイスケジュール_表示順.宿泊優先 Then
                                    ret = "21"
                                Else
                                    ret = "31"
                                End If
                            End If
                        End If
                    ElseIf 小規模多機能サービス種別 = en.小規模多機能サービス種別.短期利用 Then
                        ' Short-term rows follow the stay pattern with their own codes: "28" or
                        ' "38" for a previous-night row, "22" or "32" for tonight's.
                        If m画面_表示順_小規模多機能や複合型サービス = enデイスケジュール_表示順.短期利用の前泊優先 OrElse
                            m画面_表示順_小規模多機能や複合型サービス = enデイスケジュール_表示順.前泊と短期利用前泊優先 Then
                            Dim MakeSentakuYLink As String
                            MakeSentakuYLink = fc.d日付関係.西暦YMD(fc.d日付関係.翌日または前日(m画面_対象年月日, -1))
                            If MakeSentakuYLink = fc.d日付関係.西暦YMD(md.サービス開始日時) Then
                                If m画面_表示順_小規模多機能や複合型サービス = enデイスケジュール_表示順.短期利用の前泊優先 Then
                                    ret = "28"
                                Else
                                    ret = "38"
                                End If
                            End If
                        Else
                            If fc.d日付関係.西暦YMD(m画面_対象年月日) = fc.d日付関係.西暦YMD(md.サービス開始日時) Then
                                If m画面_表示順_小規模多機能や複合型サービス = enデイスケジュール_表示順.短期利用の宿泊優先 Then
                                    ret = "22"
                                Else
                                    ret = "32"
                                End If
                            End If
                        End If

                    End If
                End If
            End If
            Return ret
        End Function

    End Class
    ''' <summary>
    ''' Orders user lines by adjusted kana from the user cache, not by the rows' 氏名_カナ. Nothing
    ''' sorts first.
    ''' </summary>
    Private Class cソート_小規模多機能_時間順における氏名順
        Implements System.Collections.Generic.IComparer(Of Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data)
        Public Function Compare(ByVal x As Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data,
         ByVal y As Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data) _
         As Integer Implements _
         System.Collections.Generic.IComparer(Of Myビュー_日常業務デイ.Myビュー_日常業務デイ_Data).Compare
            If x Is Nothing AndAlso y Is Nothing Then
                Return 0
            ElseIf x IsNot Nothing AndAlso y Is Nothing Then
                Return 1
            ElseIf x Is Nothing AndAlso y IsNot Nothing Then
                Return -1
            End If
            Dim xKey As String
            xKey = cCashComparer(Of String).f_Adjustソート用_姓名(mCashManager.Get利用者情報(x.FK_Riyosya).simeiKana)
            Dim yKey As String
            yKey = cCashComparer(Of String).f_Adjustソート用_姓名(mCashManager.Get利用者情報(y.FK_Riyosya).simeiKana)

            If xKey < yKey Then
                Return -1
            ElseIf xKey > yKey Then
                Return 1
            Else
                Return 0
            End If
        End Function

    End Class

End Class
