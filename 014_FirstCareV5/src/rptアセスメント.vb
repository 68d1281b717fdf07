' Builds a printable assessment sheet from one assessment record, as an unbound section report
' with one row per assessment item. The constructor fills the header and footer from the record
' and the cached client data, and it stores an item count for each category. FetchData then walks
' every (category, item) pair in enum order. For each record it sets the category, left item and
' right-partner item fields and two flags, one for hidden rows and one for problem-and-wish rows.
' The GroupHeader and Detail Format handlers read those fields and flags to show or hide the row,
' size the heading and content boxes, and fill the text. Detail_BeforePrint then evens out the box
' heights and draws a top line on the first row of later pages. All these handlers share m分類ID,
' m項目ID and the flags, so each one relies on FetchData having run for the same record first.
Imports System.Text
Imports GrapeCity.ActiveReports.Document.Section

Partial Public Class rptアセスメント

    ''' <summary>
    ''' Unbound section report: FetchData walks every category and item, and the Format handlers lay
    ''' out one row per item, with optional right-hand partner items.
    ''' </summary>
    Private Const mフォント As String = "ＭＳ ゴシック"
    ''' <summary>アセスメント項目見出し1行文字数-短</summary>
    Private Const m1行文字数_見出し短 As Integer = 42
    ''' <summary>アセスメント項目見出し1行文字数-長</summary>
    Private Const m1行文字数_見出し長 As Integer = 37
    ''' <summary>カッコ内空白</summary>
    Private Const mカッコ内空白 As String = "　　　　　　　　　　" & "　　　　　　　　　　" & "　　　　　　　　　　" & _
                                                 "　　　　　　　　　　" & "　　　　　　　　　　" & "　　　　　"
    ''' <summary>データなし印刷時の行数確保用テキスト</summary>
    Const m最小行数 As String = vbNewLine & vbNewLine
    ''' <summary>見出し幅-標準</summary>
    Private Const m見出し幅標準 As Single = 1.75!
    ''' <summary>見出し幅-小</summary>
    Private Const m見出し幅小 As Single = 0.8!
    ''' <summary>見出し幅-中</summary>
    Private Const m見出し幅中 As Single = 1.1!
    ''' <summary>見出し幅-大</summary>
    Private Const m見出し幅大 As Single = 1.5!

    ''' <summary>アセスメントデータ</summary>
    Private mデータ_簡易アセスメント As cデータ_簡易アセスメント
    ''' <summary>課題希望項目のみ出力か</summary>
    Private mIs課題希望のみ印刷 As Boolean
    ''' <summary>非表示項目か</summary>
    Private mIs非表示 As Boolean
    ''' <summary>課題希望項目か</summary>
    Private mIs課題希望項目 As Boolean = False
    ''' <summary>分類ID</summary>
    Private m分類ID As Integer
    ''' <summary>項目ID</summary>
    Private m項目ID As Integer
    ''' <summary>分類ID(For Next)</summary>
    Private m分類ID_NEXT As Integer
    ''' <summary>項目ID(For Next)</summary>
    Private m項目ID_NEXT As Integer
    ''' <summary>利用者氏名</summary>
    Private m利用者氏名 As String
    ''' <summary>利用者フリガナ</summary>
    Private m利用者フリガナ As String
    ''' <summary>利用者生年月日</summary>
    Private m利用者生年月日 As String
    ''' <summary>利用者性別</summary>
    Private m利用者性別 As String
    ''' <summary>１行文字数</summary>
    Private m1行文字数 As Integer = m1行文字数_見出し短
    ''' <summary>項目数Lisst</summary>
    Private m項目数 As New List(Of Integer)
    ''' <summary>ページ先頭Detail</summary>
    Private mIsページ先頭Detail As Boolean = False

#Region "列挙体"

    ''' <summary>
    ''' 基本情報項目
    ''' </summary>
    Private Enum 基本情報項目
        フリガナ = 0
        利用者氏名 = 1
        性別 = 2
        生年月日 = 3
        アセスメント理由 = 4
        アセスメント回数 = 5
    End Enum

    ''' <summary>
    ''' 健康状態項目
    ''' </summary>
    Private Enum 健康状態項目
        既往症 = 0
        現症病 = 1
        薬情報 = 2
        現在の症状 = 3
        現在の症状の特記事項 = 4
        健康状態 = 5
    End Enum

    ''' <summary>
    ''' ADL項目
    ''' </summary>
    Private Enum ＡＤＬ項目
        寝返り = 0
        起き上がり = 1
        座位保持 = 2
        立ち上がり = 3
        立位保持 = 4
        歩行 = 5
        移乗 = 6
        移動 = 7
        室内移動 = 8
        屋外移動 = 9
        移動手段 = 10
        入浴 = 11
        整容 = 12
        更衣 = 13
        食事摂取 = 14
        排泄動作 = 15
        口腔ケア = 16
        ''' <summary>
        ''' This last member's name is never printed: it is the problem-and-wish row, whose heading
        ''' is replaced. FetchData's pairing offsets depend on the order of the members above it.
        ''' </summary>
        ADL = 17
    End Enum

    ''' <summary>
    ''' IADL項目
    ''' </summary>
    Private Enum ＩＡＤＬ項目
        調理 = 0
        掃除 = 1
        洗濯 = 2
        買物 = 3
        読書 = 4
        金銭管理 = 5
        服薬管理 = 6
        電話の利用 = 7
        交通機関の利用 = 8
        整理物品 = 9
        ''' <summary>
        ''' As with ADL, this last member is the problem-and-wish row, and the +5 pairing in
        ''' FetchData depends on the order above it.
        ''' </summary>
        IADL = 10
    End Enum

    ''' <summary>
    ''' 認知項目
    ''' </summary>
    Private Enum 認知項目
        認知 = 0
        物忘れ = 1
        精神症状 = 2
        言語理解 = 3
        課題希望 = 4
    End Enum

    ''' <summary>
    ''' コミュニケーション項目
    ''' </summary>
    Private Enum コミュニケーション項目
        コミュニケーション能力 = 0
        意思の伝達 = 1
        他者の理解 = 2
        視力 = 3
        聴力 = 4
        補聴器 = 5
        課題希望 = 6
    End Enum

    ''' <summary>
    ''' 社会との関わり項目
    ''' </summary>
    Private Enum 社会との関わり項目
        社会との関わり = 0
        社会活動参加 = 1
        参加意欲 = 2
        喪失感 = 3
        孤立 = 4
        課題希望 = 5
    End Enum

    ''' <summary>
    ''' 排泄項目
    ''' </summary>
    Private Enum 排泄項目
        排泄 = 0
        尿意 = 1
        便意 = 2
        失禁 = 3
        便秘 = 4
        排泄器具 = 5
        課題希望 = 6
    End Enum

    ''' <summary>
    ''' 皮膚の状態項目
    ''' </summary>
    Private Enum 皮膚の状態項目
        皮膚の状態 = 0
        褥瘡 = 1
        かゆみ = 2
        湿疹 = 3
        疥癬 = 4
        感染症 = 5
        その他 = 6
        課題希望 = 7
    End Enum

    ''' <summary>
    ''' 口腔衛生項目
    ''' </summary>
    Private Enum 口腔衛生項目
        口腔衛生 = 0
        入れ歯 = 1
        課題希望 = 2
    End Enum


    ''' <summary>
    ''' 食事項目
    ''' </summary>
    Private Enum 食事項目
        食事内容 = 0
        問題点等 = 1
        課題希望 = 2
    End Enum

    ''' <summary>
    ''' 問題行動項目
    ''' </summary>
    Private Enum 問題行動項目
        問題行動 = 0
        問題行動種類 = 1
        課題希望 = 2
    End Enum

    ''' <summary>
    ''' 介護力項目
    ''' </summary>
    Private Enum 介護力項目
        介護力 = 0
        介護者の仕事の有無 = 1
        介護者の介護意志 = 2
        介護の知識 = 3
        介護費用の負担 = 4
        備考 = 5
        課題希望 = 6
    End Enum

    ''' <summary>
    ''' 居住環境項目
    ''' </summary>
    Private Enum 居住環境項目
        居住環境 = 0
        住宅改修の必要性 = 1
        危険箇所 = 2
        課題希望 = 3
    End Enum

    ''' <summary>
    ''' 特別な状況項目
    ''' </summary>
    Private Enum 特別な状況項目
        特別な状況種類 = 0
        特別な状況 = 1
        課題希望 = 2
    End Enum

    ''' <summary>
    ''' アセスメント備考項目
    ''' </summary>
    Private Enum アセスメント備考項目
        備考 = 0
    End Enum

#End Region

#Region " 初期設定 "

    ''' <summary>
    ''' アセスメント一覧表のコンストラクタ.
    ''' </summary>
    ''' <param name="argタイトル">レポートタイトル名</param>
    ''' <param name="argListIアセスメント">印刷対象のデータ_簡易アセスメント</param>
    ''' <param name="Is課題希望のみ印刷">課題希望のみ印刷か</param>
    ''' <remarks></remarks>
    Public Sub New(argタイトル As String, _
                   argListIアセスメント As cデータ_簡易アセスメント, _
                   Is課題希望のみ印刷 As Boolean)

        ' The record is kept for the whole run. FetchData reads two of its texts to decide whether
        ' the last rows print, and Detail_Format reads its fields for every row.
        mデータ_簡易アセスメント = argListIアセスメント
        mIs課題希望のみ印刷 = Is課題希望のみ印刷
        ' FetchData copies the _NEXT pair into m分類ID/m項目ID on each call, so zeroing the pair here
        ' makes the first record category value 0, item 0.
        mIs非表示 = False
        mIs課題希望項目 = False
        m分類ID = 0
        m項目ID = 0
        m分類ID_NEXT = 0
        m項目ID_NEXT = 0

        ' この呼び出しは、レポート デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Dim 作成日ヘッダラベル As String = "作成日"
        Dim 作成者ヘッダラベル As String = "作成者"

        ' ヘッダ・フッダを作成
        Dim ヘッダ作成者 As String = String.Empty
        Dim ヘッダタイトル As String = String.Empty
        Dim ヘッダー事業所 As String = String.Empty
        ' ヘッダ作成日 is a DateTime, so the comparison with Nothing below tests for the type's default
        ' value rather than for a missing object.
        Dim ヘッダ作成日 As DateTime

        ' Client data comes from the cache keyed by FK_利用者.
        Dim _cashRiyosya As cCashRiyosya = mCashManager.Get利用者情報(mデータ_簡易アセスメント.FK_利用者)

        ' 利用者氏名/フリガナ/生年月日/性別を取得
        m利用者氏名 = _cashRiyosya.simei
        ' Kana surname and given name are separated by two full-width spaces.
        m利用者フリガナ = String.Format("{0}{1}{2}", _cashRiyosya.KanaSei, "　　", _cashRiyosya.KanaMei)
        ' The birth date is formatted once here and reused for the 生年月日 row in Detail_Format.
        m利用者生年月日 = FCLib.fc.d日付関係.和暦YMD(_cashRiyosya.birth, False)
        ' These client values are cached in fields because Detail_Format runs once per row and
        ' reads them without going back to the cache.
        m利用者性別 = _cashRiyosya.seibetu

        ' ヘッダ作成日、ヘッダ作成者をセット
        ヘッダ作成者 = mデータ_簡易アセスメント.作成者
        ヘッダ作成日 = mデータ_簡易アセスメント.作成年月日

        ' タイトル行をセット
        Me.Txtヘッダ中央.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 16)
        ' The title uses its own 16pt font, not mフォント, which is used only for the band and row
        ' text.
        Me.Txtヘッダ中央.Text = argタイトル
        ' The author name is cut to 11 characters.
        Me.Txtヘッダ右下.Text = "作成者：" & Mid(ヘッダ作成者, 1, 11)
        ' 作成日タイトルラベルが空欄、または作成日が未設定の場合
        If (String.IsNullOrEmpty(作成日ヘッダラベル) OrElse (ヘッダ作成日 = Nothing)) Then
            ' The box is blanked rather than hidden, so its position, set further down, stays the
            ' same.
            Me.Txtヘッダ右上.Text = ""
        Else
            ' Example: a set date prints as the label, a full-width colon and then the formatted
            ' date, as in "作成日：" followed by the date.
            Me.Txtヘッダ右上.Text = 作成日ヘッダラベル & "：" & FCLib.fc.d日付関係.和暦YMD(ヘッダ作成日, False)
        End If

        ' フッダー 左に ”帳票：事業所名”で印刷
        ヘッダタイトル = argタイトル
        Dim 事業所行 As String()
        'フッダ左は文字数が少なければ改行なしで印刷
        If ヘッダー事業所.Length < 20 Then
            ' A short office name goes into the footer as a single line, with the box at its
            ' designer height.
            Me.Txtフッタ左.Text = ヘッダー事業所
        Else
            '改行後段は下に印刷するため、Heightを改行量（４行分）Setするので、ここで、２行分で値を渡す
            事業所行 = m印刷処理.MakeSentence(ヘッダー事業所, 20, vbNewLine, False)
            ' ReDim Preserve fixes the array at three slots, so reading slots 1 and 2 below stays
            ' within bounds even when fewer lines come back. A missing slot holds Nothing, which
            ' joins as empty text.
            ReDim Preserve 事業所行(2)
            Me.Txtフッタ左.Text = 事業所行(1) & vbNewLine & 事業所行(2)
            ' The footer box is made 1.4 times its designer height to hold the second line.
            Me.Txtフッタ左.Height = Me.Txtフッタ左.Height * 1.4!
        End If

        '利用者名付加 20160823
        ' フッダー 右に ”利用者名様：帳票名”で印刷 
        Me.Txtフッタ右.Text = $"{_cashRiyosya.Sei} {_cashRiyosya.Mei}様：{ヘッダタイトル}"

        ' 幅を設定
        Me.Txtヘッダ右上.Left = Me.PrintWidth - Me.Txtヘッダ右上.Width
        Me.Txtヘッダ右下.Left = Me.Txtヘッダ右上.Left
        ' The footer's right box is aligned the same way, so its right edge meets the print width.
        Me.Txtフッタ右.Left = Me.PrintWidth - Me.Txtフッタ右.Width

        ' 分類毎の項目数取得
        For Each 分類 As Object In System.Enum.GetValues(GetType(en.標準アセスメント項目))
            Select Case CInt(分類)
                Case en.標準アセスメント項目.基本情報
                    ' Example: 基本情報項目 has six members, so 6 is stored and FetchData moves on to
                    ' the next category after item 5.
                    m項目数.Add(System.Enum.GetValues(GetType(基本情報項目)).Length)
                Case en.標準アセスメント項目.健康状態
                    m項目数.Add(System.Enum.GetValues(GetType(健康状態項目)).Length)
                Case en.標準アセスメント項目.ADL
                    ' ADL has 18 members (0 to 17), so the category ends only after its
                    ' problem-and-wish row ADL = 17.
                    m項目数.Add(System.Enum.GetValues(GetType(ＡＤＬ項目)).Length)
                Case en.標準アセスメント項目.IADL
                    ' IADL stores 11, so item 10 (the problem-and-wish row) is the last one
                    ' emitted before moving on.
                    m項目数.Add(System.Enum.GetValues(GetType(ＩＡＤＬ項目)).Length)
                Case en.標準アセスメント項目.認知
                    m項目数.Add(System.Enum.GetValues(GetType(認知項目)).Length)
                Case en.標準アセスメント項目.コミュニケーション
                    m項目数.Add(System.Enum.GetValues(GetType(コミュニケーション項目)).Length)
                Case en.標準アセスメント項目.社会との関わり
                    m項目数.Add(System.Enum.GetValues(GetType(社会との関わり項目)).Length)
                Case en.標準アセスメント項目.排泄
                    m項目数.Add(System.Enum.GetValues(GetType(排泄項目)).Length)
                Case en.標準アセスメント項目.皮膚の状態
                    m項目数.Add(System.Enum.GetValues(GetType(皮膚の状態項目)).Length)
                Case en.標準アセスメント項目.口腔衛生
                    m項目数.Add(System.Enum.GetValues(GetType(口腔衛生項目)).Length)
                Case en.標準アセスメント項目.問題行動等
                    m項目数.Add(System.Enum.GetValues(GetType(問題行動項目)).Length)
                Case en.標準アセスメント項目.食事
                    m項目数.Add(System.Enum.GetValues(GetType(食事項目)).Length)
                Case en.標準アセスメント項目.介護力
                    m項目数.Add(System.Enum.GetValues(GetType(介護力項目)).Length)
                Case en.標準アセスメント項目.居住環境
                    m項目数.Add(System.Enum.GetValues(GetType(居住環境項目)).Length)
                Case en.標準アセスメント項目.特別な状況
                    m項目数.Add(System.Enum.GetValues(GetType(特別な状況項目)).Length)
                Case en.標準アセスメント項目.アセスメント備考項目
                    ' This enum has a single member, so the note category yields exactly one
                    ' record.
                    m項目数.Add(System.Enum.GetValues(GetType(アセスメント備考項目)).Length)
            End Select
        Next

    End Sub

#End Region

#Region "イベント関連"

    ''' <summary>
    ''' DataInitialize runs before the first FetchData, so the three unbound fields exist by the
    ''' time FetchData writes them.
    ''' </summary>
    Private Sub rptアセスメント_DataInitialize(sender As Object, e As EventArgs) Handles Me.DataInitialize

        ' The report is unbound; these fields are filled in FetchData.
        Me.Fields.Add("分類")
        ' 項目L holds the item that drives the row and its group break, and 項目R holds the partner
        ' item shown in the right column. Both hold enum values, not text.
        Me.Fields.Add("項目L")
        Me.Fields.Add("項目R")

        ' GroupHeader1 breaks on category and GroupHeader2 on the left item. Each item is
        ' therefore its own group, and GroupFooter2's line separates rows.
        Me.GroupHeader1.DataField = "分類"
        ' The band box is bound to the category number. GroupHeader1_Format then overwrites its
        ' Text with the bracketed category name.
        Me.txt分類.DataField = "分類"
        Me.GroupHeader2.DataField = "項目L"
        Me.txt項目L.DataField = "項目L"
        ' Detail_Format and the heading-font code read these bound boxes back as integers through
        ' Value, so they must stay bound to these fields.
        Me.txt項目R.DataField = "項目R"

    End Sub

    ''' <summary>
    ''' Each call emits one item. The (category, item) pairs are walked in enum order through the
    ''' _NEXT counters, and the pairing and hiding decisions made here are read later by the Format
    ''' handlers.
    ''' </summary>
    Private Sub rptアセスメント_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' 今回の処理対象項目を取得
        m分類ID = m分類ID_NEXT
        ' The _NEXT pair was advanced at the end of the previous call. Copying it here makes
        ' m分類ID/m項目ID describe the record being emitted now, which is what the Format handlers
        ' read.
        m項目ID = m項目ID_NEXT

        ' 変数が総数に達した場合、EOF = True 
        If m分類ID >= System.Enum.GetValues(GetType(en.標準アセスメント項目)).Length Then
            eArgs.EOF = True
        Else
            eArgs.EOF = False

            ' All three fields are set on every record. 項目R defaults to the left item, and
            ' Detail_Format reads an equal left and right heading with nothing on the right as "no
            ' partner".
            Me.Fields("分類").Value = m分類ID
            Me.Fields("項目L").Value = m項目ID
            Me.Fields("項目R").Value = m項目ID

            ' Flags are reset per item because the fields keep their values between calls.
            mIs課題希望項目 = False
            mIs非表示 = False


            ' An item not named in its category's Select keeps both flags False and 項目R equal to
            ' itself. It therefore prints on its own row unless Detail_Format fills a right side
            ' for it.
            Select Case m分類ID
                Case en.標準アセスメント項目.基本情報
                    Select Case m項目ID
                        Case 基本情報項目.利用者氏名, 基本情報項目.アセスメント理由
                            ' 利用者氏名 (1) shares its row with 性別 (2), and アセスメント理由 (4) shares with
                            ' アセスメント回数 (5). The partners are hidden on their own turn, so each
                            ' prints once.
                            Me.Fields("項目R").Value = m項目ID + 1
                        Case 基本情報項目.性別, 基本情報項目.アセスメント回数
                            ' Example: when 性別 (2) comes up, its value was already shown in the
                            ' right column of the 利用者氏名 row, so this record is suppressed.
                            mIs非表示 = True
                    End Select
                Case en.標準アセスメント項目.健康状態
                    Select Case m項目ID
                        Case 健康状態項目.健康状態
                            ' The last health item is the free-text problem-and-wish row. The flag
                            ' gives it the replaced two-line heading and keeps it when only
                            ' problem-and-wish items are printed.
                            mIs課題希望項目 = True
                        Case Else
                    End Select
                Case en.標準アセスメント項目.ADL
                    Select Case m項目ID
                        Case ＡＤＬ項目.寝返り, ＡＤＬ項目.起き上がり, ＡＤＬ項目.座位保持, ＡＤＬ項目.立ち上がり, ＡＤＬ項目.立位保持, ＡＤＬ項目.歩行
                            ' Right-column pairing is done by offset. 寝返り (0) gets 0 + 10 + 1 = 11
                            ' (入浴) and 歩行 (5) gets 16 (口腔ケア). The paired items are hidden on their
                            ' own turn just below, so inserting or reordering ADL members breaks
                            ' both the pairing and the right-hand headings.
                            Me.Fields("項目R").Value = m項目ID + 10 + 1
                        Case ＡＤＬ項目.入浴, ＡＤＬ項目.整容, ＡＤＬ項目.更衣, ＡＤＬ項目.食事摂取, ＡＤＬ項目.排泄動作, ＡＤＬ項目.口腔ケア
                            mIs非表示 = True
                        Case ＡＤＬ項目.ADL
                            ' Only the final ADL member is flagged, so the filter further down
                            ' hides every other ADL row in problem-and-wish-only mode.
                            mIs課題希望項目 = True
                    End Select
                Case en.標準アセスメント項目.IADL
                    Select Case m項目ID
                        Case ＩＡＤＬ項目.金銭管理, ＩＡＤＬ項目.服薬管理, ＩＡＤＬ項目.電話の利用, ＩＡＤＬ項目.交通機関の利用, ＩＡＤＬ項目.整理物品
                            mIs非表示 = True
                        Case ＩＡＤＬ項目.IADL
                            mIs課題希望項目 = True
                    End Select

                    ' Items 5 to 10 keep 項目R equal to themselves. For IADL (10) that means a
                    ' single-column row; items 5 to 9 are hidden anyway.
                    If m項目ID <= 4 Then
                        ' 調理 (0) pairs with 0 + 4 + 1 = 5 (金銭管理), up to 読書 (4) with 9 (整理物品).
                        ' Those right-hand items are hidden on their own turn above, so this
                        ' depends on the IADL enum order.
                        Me.Fields("項目R").Value = m項目ID + 4 + 1
                    End If

                Case en.標準アセスメント項目.認知
                    Select Case m項目ID
                        Case 認知項目.課題希望
                            mIs課題希望項目 = True
                        Case Else
                    End Select
                Case en.標準アセスメント項目.コミュニケーション
                    Select Case m項目ID
                        Case コミュニケーション項目.補聴器
                            mIs非表示 = True
                        Case コミュニケーション項目.課題希望
                            mIs課題希望項目 = True
                    End Select

                    ' Only 聴力 gets a partner in this category. Every other communication row keeps
                    ' 項目R equal to its own item and prints in one column.
                    If m項目ID = コミュニケーション項目.聴力 Then
                        ' 聴力 carries 補聴器 in its right column, and 補聴器 is hidden on its own turn.
                        Me.Fields("項目R").Value = コミュニケーション項目.補聴器
                    End If

                Case en.標準アセスメント項目.社会との関わり
                    Select Case m項目ID
                        Case 社会との関わり項目.喪失感, 社会との関わり項目.孤立
                            mIs非表示 = True
                        Case 社会との関わり項目.課題希望
                            mIs課題希望項目 = True
                    End Select

                    ' 社会との関わり (0) fails the first test, so the summary row stays single-column.
                    ' 課題希望 (5) fails the second test.
                    If m項目ID <> 社会との関わり項目.社会との関わり AndAlso m項目ID <= 社会との関わり項目.参加意欲 Then
                        ' Only 社会活動参加 (1) and 参加意欲 (2) are paired, with 喪失感 (3) and 孤立 (4). Those
                        ' two are hidden on their own turn.
                        Me.Fields("項目R").Value = m項目ID + 2
                    End If

                Case en.標準アセスメント項目.排泄
                    Select Case m項目ID
                        Case 排泄項目.失禁, 排泄項目.便秘
                            mIs非表示 = True
                        Case 排泄項目.課題希望
                            mIs課題希望項目 = True
                    End Select

                    ' 排泄 (0) is excluded by the first test, and 排泄器具 (5) and 課題希望 (6) by the
                    ' second, so only 尿意 and 便意 get partners.
                    If m項目ID <> 排泄項目.排泄 AndAlso m項目ID <= 排泄項目.便意 Then
                        ' 尿意 (1) pairs with 失禁 (3) and 便意 (2) with 便秘 (4). The partners are hidden
                        ' above.
                        Me.Fields("項目R").Value = m項目ID + 2
                    End If

                Case en.標準アセスメント項目.皮膚の状態
                    Select Case m項目ID
                        Case 皮膚の状態項目.課題希望
                            mIs課題希望項目 = True
                        Case Else
                    End Select

                Case en.標準アセスメント項目.口腔衛生
                    Select Case m項目ID
                        Case 口腔衛生項目.課題希望
                            mIs課題希望項目 = True
                        Case Else
                    End Select

                Case en.標準アセスメント項目.食事
                    Select Case m項目ID
                        Case 食事項目.課題希望
                            mIs課題希望項目 = True
                    End Select

                Case en.標準アセスメント項目.問題行動等
                    Select Case m項目ID
                        Case 問題行動項目.課題希望
                            mIs課題希望項目 = True
                    End Select

                Case en.標準アセスメント項目.介護力
                    Select Case m項目ID
                        Case 介護力項目.介護者の介護意志
                            mIs非表示 = True
                        Case 介護力項目.課題希望
                            mIs課題希望項目 = True
                    End Select

                    If m項目ID = 介護力項目.介護者の仕事の有無 Then
                        ' 介護者の仕事の有無 carries 介護者の介護意志 in its right column, and that item is hidden
                        ' on its own turn.
                        Me.Fields("項目R").Value = 介護力項目.介護者の介護意志
                    End If

                Case en.標準アセスメント項目.居住環境
                    Select Case m項目ID
                        Case 居住環境項目.課題希望
                            mIs課題希望項目 = True
                    End Select

                Case en.標準アセスメント項目.特別な状況
                    Select Case m項目ID
                        Case 特別な状況項目.特別な状況
                            'データが無ければ非表示
                            If String.IsNullOrEmpty(mデータ_簡易アセスメント.特別な状況) Then
                                mIs非表示 = True
                            End If
                        Case 特別な状況項目.課題希望
                            mIs課題希望項目 = True
                    End Select

                Case en.標準アセスメント項目.アセスメント備考項目
                    Select Case m項目ID
                        Case アセスメント備考項目.備考
                            'データが無ければ非表示
                            If String.IsNullOrEmpty(mデータ_簡易アセスメント.アセスメント備考) Then
                                mIs非表示 = True
                                ' Ending the data here stops the report outright. This only works
                                ' because this is the last item of the last category; any item or
                                ' category placed after it would never print. The next-item
                                ' counters are not advanced.
                                eArgs.EOF = True
                                Exit Sub
                            Else
                                ' Flagging a non-empty note as a problem-and-wish item keeps it
                                ' printed in problem-and-wish-only mode and leaves its heading
                                ' width at the standard value.
                                mIs課題希望項目 = True
                            End If
                    End Select

            End Select

            ' 課題希望項目のみ表示なら非表示になるか
            If mIs課題希望のみ印刷 AndAlso Not mIs課題希望項目 AndAlso m分類ID <> 0 Then
                mIs非表示 = True
            End If

            ' 次の処理項目を設定
            If m項目ID = m項目数(m分類ID) - 1 Then
                m分類ID_NEXT = m分類ID_NEXT + 1
                m項目ID_NEXT = 0
            Else
                m項目ID_NEXT = m項目ID_NEXT + 1
            End If

        End If

    End Sub

    Private Sub rptアセスメント_PageStart(sender As Object, e As EventArgs) Handles Me.PageStart
        ' PageStart runs before the page's first detail, so Detail_BeforePrint sees this flag on
        ' the first row of each page and clears it there.
        mIsページ先頭Detail = True
        ' Page 1 starts with the basic-information rows, so no extra top line is drawn there.
        If Me.PageNumber = 1 Then
            mIsページ先頭Detail = False
        End If
    End Sub

    Private Sub rptアセスメント_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' GroupHeader2_Format and Detail_Format size lines and boxes from PrintWidth while
        ' formatting, so these corrections at report start come before any of them.
        BelriTix.c印刷関連.CorrectPaperSize(Me)    '用紙サイズとPrintWidthのチェックと補正
        BelriTix.c印刷関連.CorrectPrintWidth(Me)
    End Sub

    ''' <summary>
    ''' m分類ID is the category FetchData set for the current record.
    ''' </summary>
    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format

        ' Font and alignment are set on each category band because the same control is reused for
        ' every group.
        With Me.txt分類
            .Font = New System.Drawing.Font(mフォント, 11)
            .Alignment = TextAlignment.Left
            .VerticalAlignment = VerticalTextAlignment.Middle

            Select Case m分類ID
                Case en.標準アセスメント項目.問題行動等
                    ' Category titles are the member names of en.標準アセスメント項目, so renaming one
                    ' changes the printed band.
                    .Text = String.Format("【{0}(BPSD等)】", System.Enum.GetName(GetType(en.標準アセスメント項目), m分類ID))
                Case Else
                    ' Example: the category member 食事 prints as 【食事】. Only 問題行動等 gets the (BPSD等)
                    ' suffix.
                    .Text = String.Format("【{0}】", System.Enum.GetName(GetType(en.標準アセスメント項目), m分類ID))
            End Select
        End With

        ' 印刷する ※デフォルトでTrue 2014.11.08
        Me.GroupHeader1.Visible = True

        'アセスメント備考は何も無ければ印刷しない
        If m分類ID = en.標準アセスメント項目.アセスメント備考項目 Then
            ' This matches FetchData, which ends the report when the note is empty; without it the
            ' band would print alone.
            If String.IsNullOrEmpty(mデータ_簡易アセスメント.アセスメント備考) Then
                ' Visible is set back to True above on every call, so hiding it here affects only
                ' the band of the note category.
                Me.GroupHeader1.Visible = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Runs once per item, because each item is its own group. Row visibility follows mIs非表示 from
    ''' FetchData.
    ''' </summary>
    Private Sub GroupHeader2_Format(sender As Object, e As EventArgs) Handles GroupHeader2.Format

        ' 伸長可
        Me.Detail.CanGrow = True
        ' 縮小不可
        Me.Detail.CanShrink = False

        ' 印刷する ※デフォルトでTrue 2014.11.08
        Me.Detail.Visible = True

        ' Hiding the group header and footer too keeps a hidden item from leaving its separator
        ' line behind.
        If mIs非表示 Then
            ' 印刷しない
            Me.GroupHeader2.Visible = False
            ' The footer holds the separator line, so hiding it along with the header removes
            ' every trace of the suppressed item.
            Me.GroupFooter2.Visible = False
            Me.Detail.Visible = False
        Else
            'Detail印刷でそこの上ラインが印刷されないため追加
            If m分類ID = en.標準アセスメント項目.基本情報 AndAlso CInt(Me.txt項目L.Value) = 基本情報項目.フリガナ Then
                ' The furigana row gets no bottom line and may shrink, so it reads as one block
                ' with the name row beneath it.
                Me.GroupFooter2.Visible = False
                ' CanShrink is set back to False at the start of each call, so only the furigana
                ' row may shrink.
                Me.Detail.CanShrink = True
            Else
                ' Header and footer visibility persist between groups, so they are turned back on
                ' here after a hidden or furigana row switched them off.
                Me.GroupHeader2.Visible = True
                Me.GroupFooter2.Visible = True
            End If
        End If

        ' The separator spans the print width as ReportStart corrected it, not the designer length
        ' of 9.84.
        Me.linBottom.X1 = 0
        ' The line is reset on every row, so it always follows the corrected width even if
        ' PrintWidth changed after design.
        Me.linBottom.X2 = PrintWidth

    End Sub

    Private Sub Detail_BeforePrint(sender As Object, e As EventArgs) Handles Detail.BeforePrint

        ' Cells are stretched to the grown row height, so every box in the row is the same height.
        Me.txt内容1.Height = Me.Detail.Height
        ' BeforePrint runs after the row has grown to fit its content. Stretching the left boxes
        ' to that height lets their middle alignment centre short text against a tall neighbour.
        Me.txt項目1.Height = Me.Detail.Height

        ' The right-hand boxes are only stretched when the row has two columns.
        If Me.txt項目2.Visible And Me.txt内容2.Visible Then
            Me.txt項目2.Height = Me.Detail.Height
            Me.txt内容2.Height = Me.Detail.Height
        End If

        ' The row is dropped when the left heading box is empty at print time. Detail_Format
        ' copies the left heading into that box, and for problem-and-wish rows it replaces it with
        ' the fixed two-line heading.
        If String.IsNullOrEmpty(Me.txt項目1.Text) Then
            Me.Detail.Visible = False
        Else
            Me.Detail.Visible = True
        End If

        ' The top line is switched off on each row first, so it appears only when the page-start
        ' test below turns it on.
        Me.linTop.Visible = False
        ' On every page but the first, the first printed detail draws its own top line, because
        ' the line above it was printed as the previous row's footer on the previous page. Item 0
        ' is skipped because it prints directly under the category band.
        If mIsページ先頭Detail Then
            If CInt(Me.txt項目L.Value) > 0 Then
                Me.linTop.Visible = True
            End If
        End If
        ' Cleared after the first detail, so only one row per page gets the top line.
        mIsページ先頭Detail = False

    End Sub

    ''' <summary>
    ''' Builds both columns of one item row. tempText/項目 fill the left side and tempText2/項目2 the
    ''' right side; an empty right side gives a single-column row.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format

        ' One builder is shared by the check-box cases. Cases that fill both columns build a new
        ' builder before each column, so the left and right texts never mix.
        Dim fo As New StringBuilder

        Dim 項目 As String = String.Empty
        Dim 項目2 As String = String.Empty

        Dim データ As String = String.Empty
        Dim tempText As String = String.Empty
        Dim tempText2 As String = String.Empty
        ' All four boxes are cleared first because the controls keep the previous row's text. A
        ' case that fills nothing leaves them empty.
        Me.txt内容1.Text = String.Empty
        Me.txt項目1.Text = String.Empty
        Me.txt内容2.Text = String.Empty
        Me.txt項目2.Text = String.Empty

        ' 2列表示の場合に見出し幅を広げる
        Me.txt項目1.Width = m見出し幅標準
        ' Both headings start at 1.75 on every row, so a width narrowed for one category does not
        ' carry into the next row.
        Me.txt項目2.Width = m見出し幅標準
        ' Problem-and-wish rows keep the standard 1.75 heading; the category-specific widths below
        ' apply only to the other rows.
        If Not mIs課題希望項目 Then
            Select Case m分類ID
                Case en.標準アセスメント項目.基本情報
                    ' アセスメント理由 keeps the standard width; the other basic-information rows use 1.1.
                    If m項目ID <> 基本情報項目.アセスメント理由 Then
                        ' Example: the furigana, name and birth-date rows use 1.1 headings, while
                        ' アセスメント理由 keeps 1.75 for its longer label.
                        Me.txt項目1.Width = m見出し幅中
                        Me.txt項目2.Width = m見出し幅中
                    End If
                Case en.標準アセスメント項目.ADL
                    ' ADL rows use 0.8 headings on both sides, leaving room for the four-choice
                    ' mark strings in each content box.
                    Me.txt項目1.Width = m見出し幅小
                    Me.txt項目2.Width = m見出し幅小
                Case en.標準アセスメント項目.IADL
                    Me.txt項目1.Width = m見出し幅小
                    ' IADL uses 0.8 on the left and 1.1 on the right, so the two headings differ
                    ' and the content split further down accounts for both.
                    Me.txt項目2.Width = m見出し幅中
                Case en.標準アセスメント項目.コミュニケーション
                    ' Only the right heading narrows here, for the hearing-aid column. The left
                    ' heading stays at 1.75.
                    Me.txt項目2.Width = m見出し幅小
                Case en.標準アセスメント項目.皮膚の状態
                    Select Case m項目ID
                        Case 皮膚の状態項目.疥癬, 皮膚の状態項目.感染症, 皮膚の状態項目.その他
                            Me.txt項目1.Width = m見出し幅中
                            Me.txt項目2.Width = m見出し幅中
                    End Select
                Case en.標準アセスメント項目.口腔衛生
                    ' Denture text over 60 bytes narrows the headings from 1.75 to 1.1 to leave
                    ' room for the content.
                    If FCLib.fc.s文字関係.ByteLengthFromString(mデータ_簡易アセスメント.入れ歯_テキスト) > 60 Then
                        Me.txt項目1.Width = m見出し幅中
                        Me.txt項目2.Width = m見出し幅中
                    End If
                Case en.標準アセスメント項目.食事
                    ' 食事 and 介護力 rows use 1.5 headings on both sides.
                    Me.txt項目1.Width = m見出し幅大
                    Me.txt項目2.Width = m見出し幅大
                Case en.標準アセスメント項目.介護力
                    Me.txt項目1.Width = m見出し幅大
                    Me.txt項目2.Width = m見出し幅大
            End Select

            ' 問題点等の1行文字数設定
            m1行文字数 = m1行文字数_見出し短
            ' The per-line count follows the heading width just chosen. Example: a 食事 row with 1.5
            ' headings keeps 42, and a 認知 row left at 1.75 gets 37. Problem-and-wish rows skip
            ' this step and keep the previous row's value.
            If Me.txt項目1.Width = m見出し幅標準 Then
                m1行文字数 = m1行文字数_見出し長
            End If
        End If

        Dim 生活歴記入 As String
        Dim 問題行動記入 As String

        ' アセスメント表示
        With mデータ_簡易アセスメント

            ' Row headings are enum member names taken through Enum.GetName, so renaming a member
            ' changes the printed text of the sheet.
            Select Case m分類ID
                Case en.標準アセスメント項目.基本情報
                    項目 = System.Enum.GetName(GetType(基本情報項目), Me.txt項目L.Value)
                    項目2 = System.Enum.GetName(GetType(基本情報項目), Me.txt項目R.Value)
                    Select Case m項目ID
                        ' The furigana row replaces its heading and clears the right heading, so
                        ' it prints in one column with the kana built in the constructor.
                        Case 基本情報項目.フリガナ
                            項目 = "（ フリガナ ）"
                            項目2 = String.Empty
                            tempText = m利用者フリガナ
                        Case 基本情報項目.利用者氏名
                            ' Pads the name with full-width spaces to 12 characters, or 15 when
                            ' longer, so 様 lands in a fixed column. Example: a 4-character name
                            ' gets 8 spaces. Names over 15 characters print whole, with one space
                            ' before 様.
                            If m利用者氏名.Length <= 12 Then
                                生活歴記入 = String.Format("{0}{1}", Mid(m利用者氏名 & "　　　　　　　　　　　　", 1, 12), "様")
                            ElseIf m利用者氏名.Length <= 15 Then
                                生活歴記入 = String.Format("{0}{1}", Mid(m利用者氏名 & "　　　　　　　　　　　　　　　", 1, 15), "様")
                            Else
                                生活歴記入 = String.Format("{0}　{1}", m利用者氏名, "様")
                            End If
                            ' 生活歴記入 holds the padded name here; the variable is reused only as a
                            ' temporary for this row.
                            tempText = 生活歴記入
                            ' The gender goes to the right column, under the 性別 heading taken from
                            ' 項目R = 2 as set in FetchData.
                            tempText2 = m利用者性別
                        Case 基本情報項目.生年月日
                            項目 = System.Enum.GetName(GetType(基本情報項目), Me.txt項目L.Value)
                            tempText = m利用者生年月日
                        Case 基本情報項目.アセスメント理由
                            ' With no stored count, tempText2 stays empty. The 項目R partner
                            ' (アセスメント回数) still differs from the left heading, so the row stays
                            ' two-column with an empty right box. Example: a count of "3" gives "3
                            ' 回目のアセスメント".
                            tempText = .アセスメント理由
                            If Not String.IsNullOrEmpty(.アセスメント回数) Then
                                tempText2 = String.Format("{0} 回目のアセスメント", .アセスメント回数)
                            End If
                        Case Else
                    End Select

                Case en.標準アセスメント項目.健康状態
                    項目 = System.Enum.GetName(GetType(健康状態項目), Me.txt項目L.Value)
                    項目2 = System.Enum.GetName(GetType(健康状態項目), Me.txt項目R.Value)
                    Select Case m項目ID
                        Case 健康状態項目.既往症
                            ' IIf evaluates both branches, so SenteceToString also runs on an
                            ' empty field and its result is discarded. ToString is needed because
                            ' IIf returns Object. An empty field prints m最小行数 (two line breaks),
                            ' which keeps the row's height.
                            tempText = IIf(String.IsNullOrEmpty(.既往症), m最小行数, _
                                                  m印刷処理.SenteceToString(.既往症, 38)).ToString
                        Case 健康状態項目.現症病
                            tempText = IIf(String.IsNullOrEmpty(.現症病), m最小行数, _
                                                  m印刷処理.SenteceToString(.現症病, 38)).ToString
                        Case 健康状態項目.薬情報
                            ' The medicine list is passed 32 where the other health texts pass 38;
                            ' each call passes the second argument as written.
                            tempText = IIf(String.IsNullOrEmpty(.服用中の薬), m最小行数, _
                                                  m印刷処理.SenteceToString(.服用中の薬, 32)).ToString
                        ' Free text inside parentheses is padded with full-width spaces and cut
                        ' with Mid (25 characters here), so the closing parenthesis always falls
                        ' in the same column. Longer text is truncated. mカッコ内空白 holds 55 spaces,
                        ' which covers every width used in this method (at most 33).
                        Case 健康状態項目.現在の症状

                            ' 麻痺
                            Dim 麻痺記入 As String = String.Format("{0}{1}({2})", IIf(.麻痺, "■", "□"), "麻痺・拘縮", Mid(String.Format("{0}{1}", .麻痺_テキスト, mカッコ内空白), 1, 25))
                            ' 痛み
                            Dim 痛み記入 As String = String.Format("{0}{1}({2})", IIf(.痛み, "■", "□"), "痛み", Mid(String.Format("{0}{1}", .痛み_テキスト, mカッコ内空白), 1, 25))

                            fo.Append(String.Format("{0}{1}", IIf(.下痢, "■", "□"), "下痢　"))
                            ' Boolean items use ■/□ and may be combined; single-choice items
                            ' elsewhere use ●/○.
                            fo.Append(String.Format("{0}{1}", IIf(.排尿困難, "■", "□"), "排尿困難　"))
                            fo.Append(String.Format("{0}{1}", IIf(.頻尿, "■", "□"), "頻尿　"))
                            fo.Append(String.Format("{0}{1}", IIf(.うつ状態, "■", "□"), "うつ状態　"))
                            fo.Append(vbNewLine)
                            fo.Append(String.Format("{0}{1}", IIf(.嘔吐, "■", "□"), "嘔吐　"))
                            fo.Append(String.Format("{0}{1}", IIf(.吐き気, "■", "□"), "吐き気　　"))
                            fo.Append(String.Format("{0}{1}", IIf(.浮腫, "■", "□"), "浮腫　"))
                            fo.Append(String.Format("{0}{1}", IIf(.めまい, "■", "□"), "めまい　"))
                            fo.Append(vbNewLine)
                            fo.Append(麻痺記入)
                            fo.Append(vbNewLine)
                            fo.Append(痛み記入)

                            ' The cell is four lines: two lines of four symptoms each, then the
                            ' paralysis parenthesis, then the pain parenthesis.
                            tempText = fo.ToString
                        Case 健康状態項目.現在の症状の特記事項
                            ' 現在症状特記事項
                            tempText = IIf(String.IsNullOrEmpty(.健康状態特記事項), m最小行数, _
                                                m印刷処理.SenteceToString(.健康状態特記事項, 38)).ToString

                        Case 健康状態項目.健康状態
                            tempText = IIf(String.IsNullOrEmpty(.健康状態), m最小行数, _
                                                  m印刷処理.SenteceToString(.健康状態, 30)).ToString
                        Case Else
                    End Select
                Case en.標準アセスメント項目.ADL
                    項目 = System.Enum.GetName(GetType(ＡＤＬ項目), Me.txt項目L.Value)
                    項目2 = System.Enum.GetName(GetType(ＡＤＬ項目), Me.txt項目R.Value)
                    Select Case m項目ID
                        Case ＡＤＬ項目.移動手段

                            tempText = .移動手段
                            fo = New StringBuilder
                            ' A mark is filled only when the stored string equals the option text
                            ' exactly. Any other value, including empty, leaves every option open.
                            fo.Append(String.Format("{0}{1}", IIf(.移動手段 = "補助具無し", "●", "○"), "補助具無し　"))
                            fo.Append(String.Format("{0}{1}", IIf(.移動手段 = "杖", "●", "○"), "杖　"))
                            fo.Append(String.Format("{0}{1}", IIf(.移動手段 = "歩行器", "●", "○"), "歩行器　"))
                            fo.Append(String.Format("{0}{1}", IIf(.移動手段 = "車椅子", "●", "○"), "車椅子"))
                            tempText = fo.ToString
                        Case ＡＤＬ項目.ADL
                            tempText = IIf(String.IsNullOrEmpty(.ADL), m最小行数, _
                                                  m印刷処理.SenteceToString(.ADL, 30)).ToString
                        ' Case Else covers every other ADL item, including the hidden partners
                        ' from 入浴 on, whose rows are built but never shown.
                        Case Else

                            ' 第一水準
                            Select Case m項目ID
                                Case ＡＤＬ項目.寝返り
                                    データ = .寝返り
                                Case ＡＤＬ項目.起き上がり
                                    データ = .起き上がり
                                Case ＡＤＬ項目.座位保持
                                    データ = .座位保持
                                Case ＡＤＬ項目.立ち上がり
                                    データ = .立ち上がり
                                Case ＡＤＬ項目.立位保持
                                    データ = .立位保持
                                Case ＡＤＬ項目.歩行
                                    データ = .歩行
                                Case ＡＤＬ項目.移乗
                                    データ = .移乗
                                Case ＡＤＬ項目.移動
                                    データ = .移動
                                Case ＡＤＬ項目.室内移動
                                    データ = .室内移動
                                Case ＡＤＬ項目.屋外移動
                                    データ = .屋外移動
                                ' The hidden partner items have no Case here and get an empty
                                ' value, so every mark on their rows is open.
                                Case Else
                                    データ = String.Empty
                            End Select

                            fo = New StringBuilder
                            fo.Append(String.Format("{0}{1}", IIf(データ = "自立", "●", "○"), "自立　"))
                            fo.Append(String.Format("{0}{1}", IIf(データ = "見守り", "●", "○"), "見守り　"))
                            fo.Append(String.Format("{0}{1}", IIf(データ = "一部介助", "●", "○"), "一部介助　"))
                            fo.Append(String.Format("{0}{1}", IIf(データ = "全介助", "●", "○"), "全介助"))

                            tempText = fo.ToString

                            ' 第二水準
                            Select Case m項目ID
                                ' Only the six left-hand rows build a right column. For 移乗 through
                                ' 屋外移動, tempText2 stays empty and 項目R equals the item, so the row
                                ' collapses to one column.
                                Case ＡＤＬ項目.寝返り, ＡＤＬ項目.起き上がり, ＡＤＬ項目.座位保持, _
                                     ＡＤＬ項目.立ち上がり, ＡＤＬ項目.立位保持, ＡＤＬ項目.歩行

                                    ' The value picked here must match the pairing in FetchData
                                    ' (the 寝返り row shows 入浴 … the 歩行 row shows 口腔ケア). The right
                                    ' heading comes from 項目R, while the value comes from this
                                    ' mapping.
                                    Select Case m項目ID
                                        Case ＡＤＬ項目.寝返り
                                            データ = .入浴
                                        Case ＡＤＬ項目.起き上がり
                                            データ = .整容
                                        Case ＡＤＬ項目.座位保持
                                            データ = .着替え
                                        Case ＡＤＬ項目.立ち上がり
                                            データ = .食事
                                        Case ＡＤＬ項目.立位保持
                                            データ = .排泄
                                        Case ＡＤＬ項目.歩行
                                            データ = .口腔ケア
                                        Case Else
                                            データ = String.Empty
                                    End Select

                                    fo = New StringBuilder
                                    fo.Append(String.Format("{0}{1}", IIf(データ = "自立", "●", "○"), "自立　"))
                                    fo.Append(String.Format("{0}{1}", IIf(データ = "見守り", "●", "○"), "見守り　"))
                                    fo.Append(String.Format("{0}{1}", IIf(データ = "一部介助", "●", "○"), "一部介助　"))
                                    fo.Append(String.Format("{0}{1}", IIf(データ = "全介助", "●", "○"), "全介助"))

                                    tempText2 = fo.ToString
                            End Select

                    End Select

                Case en.標準アセスメント項目.IADL

                    項目 = System.Enum.GetName(GetType(ＩＡＤＬ項目), Me.txt項目L.Value)
                    項目2 = System.Enum.GetName(GetType(ＩＡＤＬ項目), Me.txt項目R.Value)
                    Select Case m項目ID
                        Case ＩＡＤＬ項目.IADL
                            tempText = IIf(String.IsNullOrEmpty(.IADL), m最小行数, _
                                                  m印刷処理.SenteceToString(.IADL, 30)).ToString
                        Case Else

                            ' 第一水準
                            Select Case m項目ID
                                ' There is no Case Else here, so for items 5 to 9 データ keeps its
                                ' empty starting value and all marks are open. FetchData hides
                                ' those rows.
                                Case ＩＡＤＬ項目.調理
                                    データ = .調理
                                Case ＩＡＤＬ項目.掃除
                                    データ = .掃除
                                Case ＩＡＤＬ項目.洗濯
                                    データ = .洗濯
                                Case ＩＡＤＬ項目.買物
                                    データ = .買物
                                Case ＩＡＤＬ項目.読書
                                    データ = .読書
                            End Select

                            fo = New StringBuilder
                            fo.Append(String.Format("{0}{1}", IIf(データ = "自立", "●", "○"), "自立　"))
                            fo.Append(String.Format("{0}{1}", IIf(データ = "見守り", "●", "○"), "見守り　"))
                            fo.Append(String.Format("{0}{1}", IIf(データ = "一部介助", "●", "○"), "一部介助　"))
                            fo.Append(String.Format("{0}{1}", IIf(データ = "全介助", "●", "○"), "全介助"))

                            tempText = fo.ToString

                            ' 第二水準
                            Select Case m項目ID
                                ' Same rule as ADL: the 調理 row shows 金銭管理 … the 読書 row shows 整理物品,
                                ' matching the +5 pairing in FetchData.
                                Case ＩＡＤＬ項目.調理
                                    データ = .金銭管理
                                Case ＩＡＤＬ項目.掃除
                                    データ = .服薬管理
                                Case ＩＡＤＬ項目.洗濯
                                    データ = .電話の利用
                                Case ＩＡＤＬ項目.買物
                                    データ = .交通機関
                                Case ＩＡＤＬ項目.読書
                                    データ = .整理物品
                            End Select

                            ' The right column uses the same four-choice string as the left, built
                            ' from the partner's stored value.
                            fo = New StringBuilder
                            fo.Append(String.Format("{0}{1}", IIf(データ = "自立", "●", "○"), "自立　"))
                            fo.Append(String.Format("{0}{1}", IIf(データ = "見守り", "●", "○"), "見守り　"))
                            fo.Append(String.Format("{0}{1}", IIf(データ = "一部介助", "●", "○"), "一部介助　"))
                            fo.Append(String.Format("{0}{1}", IIf(データ = "全介助", "●", "○"), "全介助"))

                            tempText2 = fo.ToString

                    End Select
                Case en.標準アセスメント項目.認知

                    項目 = System.Enum.GetName(GetType(認知項目), Me.txt項目L.Value)
                    項目2 = System.Enum.GetName(GetType(認知項目), Me.txt項目R.Value)
                    Select Case m項目ID
                        Case 認知項目.認知
                            ' Single-choice rows in this and later categories follow one pattern:
                            ' two exact-match options on one line, in the left column only.
                            fo.Append(String.Format("{0}{1}", IIf(.認知支障 = "支障なし", "●", "○"), "支障なし　"))
                            fo.Append(String.Format("{0}{1}", IIf(.認知支障 = "支障あり", "●", "○"), "支障あり　"))
                            tempText = fo.ToString
                        Case 認知項目.物忘れ
                            fo.Append(String.Format("{0}{1}", IIf(.物忘れ = "なし", "●", "○"), "なし　"))
                            fo.Append(String.Format("{0}{1}", IIf(.物忘れ = "あり", "●", "○"), "あり"))
                            tempText = String.Format("{0}({1})", fo.ToString, Mid(String.Format("{0}{1}", .物忘れ_テキスト, mカッコ内空白), 1, 25))
                        Case 認知項目.精神症状

                            ' 精神症状
                            Dim 精神症状記入 As String = String.Format("{0}{1}{2}({3})", _
                                                          String.Format("{0}{1}", IIf(.精神状態_妄想, "●", "○"), "妄想　"), _
                                                          String.Format("{0}{1}", IIf(.物取られ, "■", "□"), "物取られ　"), _
                                                          String.Format("{0}{1}", IIf(.精神状態_その他, "■", "□"), "その他"), _
                                                          Mid(String.Format("{0}{1}", .精神状態_その他_テキスト, mカッコ内空白), 1, 20))
                            ' The cell is three lines: なし; then 妄想, 物取られ and その他 with a
                            ' 20-character parenthesis; then 幻覚, 興奮 and せん妄. 妄想 and the last three
                            ' use ●/○, while 物取られ and その他 use ■/□.
                            fo.Append(String.Format("{0}{1}", IIf(.精神状態_なし, "●", "○"), "なし　"))
                            fo.Append(vbNewLine)
                            fo.Append(精神症状記入)
                            fo.Append(vbNewLine)
                            ' Fifteen full-width spaces indent the third line so it starts under
                            ' the items on the line above.
                            fo.Append(String.Format("{0}", "　　　　　　　　　　　　　　　"))
                            fo.Append(String.Format("{0}{1}", IIf(.精神状態_幻覚, "●", "○"), "幻覚　"))
                            fo.Append(String.Format("{0}{1}", IIf(.精神状態_興奮, "●", "○"), "興奮　"))
                            fo.Append(String.Format("{0}{1}", IIf(.精神状態_せん妄, "●", "○"), "せん妄　"))

                            tempText = fo.ToString

                        Case 認知項目.言語理解
                            fo.Append(String.Format("{0}{1}", IIf(.言語理解 = "問題なし", "●", "○"), "問題なし　"))
                            fo.Append(String.Format("{0}{1}", IIf(.言語理解 = "問題あり", "●", "○"), "問題あり　"))
                            tempText = fo.ToString
                        Case 認知項目.課題希望
                            tempText = IIf(String.IsNullOrEmpty(.認知), m最小行数, _
                                                  m印刷処理.SenteceToString(.認知, 30)).ToString
                    End Select

                Case en.標準アセスメント項目.コミュニケーション

                    項目 = System.Enum.GetName(GetType(コミュニケーション項目), Me.txt項目L.Value)
                    項目2 = System.Enum.GetName(GetType(コミュニケーション項目), Me.txt項目R.Value)
                    Select Case m項目ID
                        Case コミュニケーション項目.コミュニケーション能力
                            fo.Append(String.Format("{0}{1}", IIf(.コミュニケーション支障 = "支障なし", "●", "○"), "支障なし　"))
                            fo.Append(String.Format("{0}{1}", IIf(.コミュニケーション支障 = "支障あり", "●", "○"), "支障あり　"))
                            tempText = fo.ToString
                        Case コミュニケーション項目.課題希望
                            tempText = IIf(String.IsNullOrEmpty(.コミニュケーション), m最小行数, _
                                                  m印刷処理.SenteceToString(.コミニュケーション, 30)).ToString
                        Case Else

                            Select Case m項目ID
                                Case コミュニケーション項目.意思の伝達
                                    fo = New StringBuilder
                                    fo.Append(String.Format("{0}{1}", IIf(.意思の伝達 = "問題なし", "●", "○"), "問題なし　"))
                                    fo.Append(String.Format("{0}{1}", IIf(.意思の伝達 = "問題あり", "●", "○"), "問題あり　"))
                                    tempText = fo.ToString
                                Case コミュニケーション項目.他者の理解
                                    fo = New StringBuilder
                                    fo.Append(String.Format("{0}{1}", IIf(.他者の理解 = "問題なし", "●", "○"), "問題なし　"))
                                    fo.Append(String.Format("{0}{1}", IIf(.他者の理解 = "問題あり", "●", "○"), "問題あり　"))
                                    tempText = fo.ToString
                                Case コミュニケーション項目.視力
                                    fo = New StringBuilder
                                    fo.Append(String.Format("{0}{1}", IIf(.視力 = "問題なし", "●", "○"), "問題なし　"))
                                    fo.Append(String.Format("{0}{1}", IIf(.視力 = "問題あり", "●", "○"), "問題あり　"))
                                    tempText = fo.ToString
                                Case コミュニケーション項目.聴力

                                    ' 聴力 fills both columns, with its own result on the left and
                                    ' the hearing-aid result on the right, matching 項目R = 補聴器 set
                                    ' in FetchData.
                                    fo = New StringBuilder
                                    fo.Append(String.Format("{0}{1}", IIf(.聴力 = "問題なし", "●", "○"), "問題なし　"))
                                    fo.Append(String.Format("{0}{1}", IIf(.聴力 = "問題あり", "●", "○"), "問題あり　"))
                                    tempText = fo.ToString

                                    fo = New StringBuilder
                                    fo.Append(String.Format("{0}{1}", IIf(.補聴器 = "無", "●", "○"), "無　"))
                                    fo.Append(String.Format("{0}{1}", IIf(.補聴器 = "有", "●", "○"), "有　"))
                                    tempText2 = fo.ToString
                                Case Else
                            End Select

                    End Select
                Case en.標準アセスメント項目.社会との関わり

                    項目 = System.Enum.GetName(GetType(社会との関わり項目), Me.txt項目L.Value)
                    項目2 = System.Enum.GetName(GetType(社会との関わり項目), Me.txt項目R.Value)
                    Select Case m項目ID
                        Case 社会との関わり項目.社会との関わり
                            fo.Append(String.Format("{0}{1}", IIf(.社会との関わり支障 = "支障なし", "●", "○"), "支障なし　"))
                            fo.Append(String.Format("{0}{1}", IIf(.社会との関わり支障 = "支障あり", "●", "○"), "支障あり　"))
                            tempText = fo.ToString
                        Case 社会との関わり項目.課題希望
                            tempText = IIf(String.IsNullOrEmpty(.社会との関わり), m最小行数, _
                                                  m印刷処理.SenteceToString(.社会との関わり, 30)).ToString
                        Case Else

                            Select Case m項目ID
                                Case 社会との関わり項目.社会活動参加
                                    ' 社会活動参加 carries 喪失感 on the right and 参加意欲 carries 孤立,
                                    ' matching the +2 pairing in FetchData.
                                    fo = New StringBuilder
                                    fo.Append(String.Format("{0}{1}", IIf(.社会活動参加 = "あり", "●", "○"), "あり　"))
                                    fo.Append(String.Format("{0}{1}", IIf(.社会活動参加 = "なし", "●", "○"), "なし　"))
                                    tempText = fo.ToString

                                    fo = New StringBuilder
                                    fo.Append(String.Format("{0}{1}", IIf(.喪失感 = "問題なし", "●", "○"), "問題なし　"))
                                    fo.Append(String.Format("{0}{1}", IIf(.喪失感 = "問題あり", "●", "○"), "問題あり　"))
                                    tempText2 = fo.ToString
                                Case 社会との関わり項目.参加意欲
                                    fo = New StringBuilder
                                    fo.Append(String.Format("{0}{1}", IIf(.参加意欲 = "あり", "●", "○"), "あり　"))
                                    fo.Append(String.Format("{0}{1}", IIf(.参加意欲 = "なし", "●", "○"), "なし　"))
                                    tempText = fo.ToString

                                    fo = New StringBuilder
                                    fo.Append(String.Format("{0}{1}", IIf(.孤立 = "問題なし", "●", "○"), "問題なし　"))
                                    fo.Append(String.Format("{0}{1}", IIf(.孤立 = "問題あり", "●", "○"), "問題あり　"))
                                    tempText2 = fo.ToString
                            End Select

                    End Select
                Case en.標準アセスメント項目.排泄

                    項目 = System.Enum.GetName(GetType(排泄項目), Me.txt項目L.Value)
                    項目2 = System.Enum.GetName(GetType(排泄項目), Me.txt項目R.Value)
                    Select Case m項目ID
                        Case 排泄項目.排泄
                            fo.Append(String.Format("{0}{1}", IIf(.排尿排便支障 = "支障なし", "●", "○"), "支障なし　"))
                            fo.Append(String.Format("{0}{1}", IIf(.排尿排便支障 = "支障あり", "●", "○"), "支障あり　"))
                            tempText = fo.ToString
                        Case 排泄項目.排泄器具
                            項目 = String.Empty
                            項目2 = String.Empty
                            ' Both headings were cleared just above, so this check-box line gets a
                            ' zero-width heading and its content starts at the left edge.
                            fo.Append(String.Format("{0}{1}", IIf(.おむつ使用, "■", "□"), "おむつ使用　"))
                            fo.Append(String.Format("{0}{1}", IIf(.ポータブルトイレ, "■", "□"), "ポータブルトイレ　"))
                            fo.Append(String.Format("{0}{1}", IIf(.カテーテル, "■", "□"), "カテーテル　"))
                            fo.Append(String.Format("{0}{1}", IIf(.採尿器, "■", "□"), "採尿器　"))
                            tempText = fo.ToString
                        Case 排泄項目.課題希望
                            tempText = IIf(String.IsNullOrEmpty(.排泄_AS), m最小行数, _
                                                  m印刷処理.SenteceToString(.排泄_AS, 30)).ToString
                        Case Else

                            Select Case m項目ID
                                Case 排泄項目.尿意
                                    fo = New StringBuilder
                                    fo.Append(String.Format("{0}{1}", IIf(.尿意 = "有", "●", "○"), "有　"))
                                    fo.Append(String.Format("{0}{1}", IIf(.尿意 = "無", "●", "○"), "無　"))
                                    tempText = fo.ToString

                                    fo = New StringBuilder
                                    ' 失禁 and 便秘 list 無 before 有, while 尿意 and 便意 list 有 first.
                                    fo.Append(String.Format("{0}{1}", IIf(.失禁 = "無", "●", "○"), "無　"))
                                    fo.Append(String.Format("{0}{1}", IIf(.失禁 = "有", "●", "○"), "有　"))
                                    tempText2 = fo.ToString
                                Case 排泄項目.便意
                                    fo = New StringBuilder
                                    fo.Append(String.Format("{0}{1}", IIf(.便意 = "有", "●", "○"), "有　"))
                                    fo.Append(String.Format("{0}{1}", IIf(.便意 = "無", "●", "○"), "無　"))
                                    tempText = fo.ToString

                                    fo = New StringBuilder
                                    fo.Append(String.Format("{0}{1}", IIf(.便秘 = "無", "●", "○"), "無　"))
                                    fo.Append(String.Format("{0}{1}", IIf(.便秘 = "有", "●", "○"), "有　"))
                                    tempText2 = fo.ToString
                            End Select

                    End Select
                Case en.標準アセスメント項目.皮膚の状態

                    項目 = System.Enum.GetName(GetType(皮膚の状態項目), Me.txt項目L.Value)
                    項目2 = System.Enum.GetName(GetType(皮膚の状態項目), Me.txt項目R.Value)
                    Select Case m項目ID
                        Case 皮膚の状態項目.皮膚の状態
                            fo.Append(String.Format("{0}{1}", IIf(.皮膚支障 = "支障なし", "●", "○"), "支障なし　"))
                            fo.Append(String.Format("{0}{1}", IIf(.皮膚支障 = "支障あり", "●", "○"), "支障あり　"))
                            tempText = fo.ToString
                        Case 皮膚の状態項目.褥瘡
                            fo.Append(String.Format("{0}{1}", IIf(.辱そう = "無", "●", "○"), "無　"))
                            fo.Append(String.Format("{0}{1}", IIf(.辱そう = "有", "●", "○"), "有　"))
                            ' The location-and-degree parenthesis uses the same 25-character pad,
                            ' preceded by 部位・程度.
                            tempText = $"{fo.ToString}部位・程度({Mid(String.Format("{0}{1}", .辱そう_テキスト, mカッコ内空白), 1, 25)})"
                        Case 皮膚の状態項目.かゆみ
                            fo.Append(String.Format("{0}{1}", IIf(.かゆみ = "無", "●", "○"), "無　"))
                            fo.Append(String.Format("{0}{1}", IIf(.かゆみ = "有", "●", "○"), "有　"))
                            tempText = $"{fo.ToString}部位・程度({Mid(String.Format("{0}{1}", .かゆみ_テキスト, mカッコ内空白), 1, 25)})"
                        Case 皮膚の状態項目.湿疹
                            fo.Append(String.Format("{0}{1}", IIf(.湿疹 = "無", "●", "○"), "無　"))
                            fo.Append(String.Format("{0}{1}", IIf(.湿疹 = "有", "●", "○"), "有　"))
                            tempText = $"{fo.ToString}部位・程度({Mid(String.Format("{0}{1}", .湿疹_テキスト, mカッコ内空白), 1, 25)})"
                        Case 皮膚の状態項目.疥癬
                            ' 疥癬, 感染症 and その他 print their stored text as is, with no wrapping or
                            ' padding. The width step above gives these rows 1.1 headings.
                            tempText = .疥癬
                        Case 皮膚の状態項目.感染症
                            tempText = .感染症
                        Case 皮膚の状態項目.その他
                            tempText = .皮膚_その他
                        Case 皮膚の状態項目.課題希望
                            tempText = IIf(String.IsNullOrEmpty(.皮膚の状態), m最小行数, _
                                                  m印刷処理.SenteceToString(.皮膚の状態, 30)).ToString
                    End Select

                Case en.標準アセスメント項目.口腔衛生

                    項目 = System.Enum.GetName(GetType(口腔衛生項目), Me.txt項目L.Value)
                    項目2 = System.Enum.GetName(GetType(口腔衛生項目), Me.txt項目R.Value)
                    Select Case m項目ID
                        Case 口腔衛生項目.口腔衛生
                            fo.Append(String.Format("{0}{1}", IIf(.口腔衛生支障 = "支障なし", "●", "○"), "支障なし　"))
                            fo.Append(String.Format("{0}{1}", IIf(.口腔衛生支障 = "支障あり", "●", "○"), "支障あり　"))
                            tempText = fo.ToString
                        Case 口腔衛生項目.入れ歯
                            fo.Append(String.Format("{0}{1}", IIf(.入れ歯 = "無", "●", "○"), "無　"))
                            fo.Append(String.Format("{0}{1}", IIf(.入れ歯 = "有", "●", "○"), "有　"))
                            ' The denture parenthesis pads to 33 characters, the widest in this
                            ' method. When the text exceeds 60 bytes, the width step above narrows
                            ' both headings to make room.
                            tempText = $"{fo.ToString}({Mid(String.Format("{0}{1}", .入れ歯_テキスト, mカッコ内空白), 1, 33)})"
                        Case 口腔衛生項目.課題希望
                            tempText = IIf(String.IsNullOrEmpty(.口腔衛生), m最小行数, _
                                                  m印刷処理.SenteceToString(.口腔衛生, 30)).ToString
                    End Select

                Case en.標準アセスメント項目.問題行動等

                    項目 = System.Enum.GetName(GetType(問題行動項目), Me.txt項目L.Value)
                    項目2 = System.Enum.GetName(GetType(問題行動項目), Me.txt項目R.Value)
                    Select Case m項目ID
                        ' Both headings get the same suffixed name while tempText2 stays empty, so
                        ' the row collapses to one column.
                        Case 問題行動項目.問題行動
                            項目 = String.Format("{0}{1}", System.Enum.GetName(GetType(問題行動項目), Me.txt項目L.Value), "(BPSD等)")
                            項目2 = String.Format("{0}{1}", System.Enum.GetName(GetType(問題行動項目), Me.txt項目L.Value), "(BPSD等)")
                            fo.Append(String.Format("{0}{1}", IIf(.行動心理支障 = "支障なし", "●", "○"), "支障なし　"))
                            fo.Append(String.Format("{0}{1}", IIf(.行動心理支障 = "支障あり", "●", "○"), "支障あり　"))
                            tempText = fo.ToString
                        Case 問題行動項目.問題行動種類
                            項目 = String.Empty
                            項目2 = String.Empty
                            ' Seven boxes sit on the first line, followed by a line break and the
                            ' その他 parenthesis on the second.
                            fo.Append(String.Format("{0}{1}", IIf(.暴言行動, "■", "□"), "暴言行動　"))
                            fo.Append(String.Format("{0}{1}", IIf(.徘徊, "■", "□"), "徘徊　"))
                            fo.Append(String.Format("{0}{1}", IIf(.介護の抵抗, "■", "□"), "介護の抵抗　"))
                            fo.Append(String.Format("{0}{1}", IIf(.収集癖, "■", "□"), "収集癖　"))
                            fo.Append(String.Format("{0}{1}", IIf(.火の不始末, "■", "□"), "火の不始末　"))
                            fo.Append(String.Format("{0}{1}", IIf(.不潔行為, "■", "□"), "不潔行為　"))
                            fo.Append(String.Format("{0}{1}", IIf(.異食行動, "■", "□"), "異食行動　"))
                            fo.Append(vbNewLine)
                            m1行文字数 = m1行文字数 + 10

                            問題行動記入 = String.Format("{0}{1}({2})", IIf(.問題行動_その他, "■", "□"), "その他 ", _
                                                          Mid(String.Format("{0}{1}", .問題行動_その他_テキスト, mカッコ内空白), 1, 25))
                            fo.Append(問題行動記入)
                            tempText = fo.ToString
                        Case 問題行動項目.課題希望
                            tempText = IIf(String.IsNullOrEmpty(.問題行動), m最小行数, _
                                                  m印刷処理.SenteceToString(.問題行動, 30)).ToString

                    End Select

                Case en.標準アセスメント項目.食事
                    項目 = System.Enum.GetName(GetType(食事項目), Me.txt項目L.Value)
                    項目2 = System.Enum.GetName(GetType(食事項目), Me.txt項目R.Value)
                    Select Case m項目ID
                        Case 食事項目.食事内容
                            fo.Append(String.Format("{0}{1}", IIf(.食事内容支障 = "支障なし", "●", "○"), "支障なし　"))
                            fo.Append(String.Format("{0}{1}", IIf(.食事内容支障 = "支障あり", "●", "○"), "支障あり　"))
                            tempText = fo.ToString
                        Case 食事項目.問題点等
                            項目2 = String.Empty
                            fo.Append(String.Format("{0}{1}", IIf(.食事量, "■", "□"), "食事量　"))
                            fo.Append(String.Format("{0}{1}", IIf(.食事回数, "■", "□"), "食事回数　"))
                            fo.Append(String.Format("{0}{1}", IIf(.水分量, "■", "□"), "水分量　"))
                            fo.Append(String.Format("{0}{1}", IIf(.食欲, "■", "□"), "食欲　"))
                            fo.Append(String.Format("{0}{1}", IIf(.栄養バランス, "■", "□"), "栄養バランス　"))

                            ' Without free text, the cell is only the line of five check boxes.
                            If Not String.IsNullOrEmpty(.問題点等) Then
                                ' The free text goes on its own line under the check boxes, and
                                ' only when present.
                                fo.Append(String.Format("{0}{1}", vbNewLine, m印刷処理.SenteceToString(.問題点等, 40)))
                            End If

                            tempText = fo.ToString
                        Case 食事項目.課題希望
                            tempText = IIf(String.IsNullOrEmpty(.食事摂取), m最小行数, _
                                                  m印刷処理.SenteceToString(.食事摂取, 30)).ToString
                    End Select
                Case en.標準アセスメント項目.介護力

                    項目 = System.Enum.GetName(GetType(介護力項目), Me.txt項目L.Value)
                    項目2 = System.Enum.GetName(GetType(介護力項目), Me.txt項目R.Value)
                    Select Case m項目ID
                        ' As with 問題行動, both headings are equal and the right side is empty, so
                        ' this prints as one column.
                        Case 介護力項目.介護力
                            項目 = String.Format("{0}{1}", System.Enum.GetName(GetType(介護力項目), Me.txt項目L.Value), "(家族関係含む)")
                            項目2 = String.Format("{0}{1}", System.Enum.GetName(GetType(介護力項目), Me.txt項目L.Value), "(家族関係含む)")
                            fo.Append(String.Format("{0}{1}", IIf(.介護力支障 = "支障なし", "●", "○"), "支障なし　"))
                            fo.Append(String.Format("{0}{1}", IIf(.介護力支障 = "支障あり", "●", "○"), "支障あり　"))
                            tempText = fo.ToString
                        Case 介護力項目.介護者の仕事の有無

                            fo = New StringBuilder
                            ' This row fills both columns, with the caregiver's job on the left
                            ' and the will to care on the right, matching 項目R set in FetchData.
                            fo.Append(String.Format("{0}{1}", IIf(.介護者の仕事 = "有", "●", "○"), "有　"))
                            fo.Append(String.Format("{0}{1}", IIf(.介護者の仕事 = "無", "●", "○"), "無　"))
                            tempText = fo.ToString

                            fo = New StringBuilder
                            fo.Append(String.Format("{0}{1}", IIf(.介護意志 = "積極的", "●", "○"), "積極的　"))
                            fo.Append(String.Format("{0}{1}", IIf(.介護意志 = "消極的", "●", "○"), "消極的　"))
                            tempText2 = fo.ToString

                        Case 介護力項目.介護の知識
                            ' Stored text is printed as is, with no wrapping.
                            tempText = .介護の知識
                        Case 介護力項目.介護費用の負担
                            fo.Append(String.Format("{0}{1}", IIf(.負担 = "可", "●", "○"), "可　"))
                            fo.Append(String.Format("{0}{1}", IIf(.負担 = "困難", "●", "○"), "困難　"))
                            tempText = fo.ToString
                        Case 介護力項目.備考
                            tempText = IIf(String.IsNullOrEmpty(.介護備考), m最小行数, _
                                                  m印刷処理.SenteceToString(.介護備考, 32)).ToString
                        Case 介護力項目.課題希望
                            tempText = IIf(String.IsNullOrEmpty(.介護力), m最小行数, _
                                                  m印刷処理.SenteceToString(.介護力, 30)).ToString
                    End Select

                Case en.標準アセスメント項目.居住環境

                    項目 = System.Enum.GetName(GetType(居住環境項目), Me.txt項目L.Value)
                    項目2 = System.Enum.GetName(GetType(居住環境項目), Me.txt項目R.Value)
                    Select Case m項目ID
                        Case 居住環境項目.居住環境
                            fo.Append(String.Format("{0}{1}", IIf(.居住環境支障 = "支障なし", "●", "○"), "支障なし　"))
                            fo.Append(String.Format("{0}{1}", IIf(.居住環境支障 = "支障あり", "●", "○"), "支障あり　"))
                            tempText = fo.ToString
                        Case 居住環境項目.住宅改修の必要性
                            fo.Append(String.Format("{0}{1}", IIf(.住宅改修 = "無", "●", "○"), "無　"))
                            fo.Append(String.Format("{0}{1}", IIf(.住宅改修 = "有", "●", "○"), "有　"))
                            ' The location parenthesis pads to 22 characters after the 場所 prefix.
                            tempText = $"{fo.ToString}場所({Mid(String.Format("{0}{1}", .住宅改修_テキスト, mカッコ内空白), 1, 22)})"
                        Case 居住環境項目.危険箇所
                            fo.Append(String.Format("{0}{1}", IIf(.危険個所 = "無", "●", "○"), "無　"))
                            fo.Append(String.Format("{0}{1}", IIf(.危険個所 = "有", "●", "○"), "有　"))
                            tempText = $"{fo.ToString}場所({Mid(String.Format("{0}{1}", .危険個所_テキスト, mカッコ内空白), 1, 22)})"
                        Case 居住環境項目.課題希望
                            tempText = IIf(String.IsNullOrEmpty(.住居環境), m最小行数, _
                                                  m印刷処理.SenteceToString(.住居環境, 30)).ToString
                    End Select

                Case en.標準アセスメント項目.特別な状況

                    項目 = String.Empty
                    項目2 = String.Empty
                    Select Case m項目ID
                        Case 特別な状況項目.特別な状況種類
                            fo.Append(String.Format("{0}{1}", IIf(.虐待, "■", "□"), "虐待　"))
                            fo.Append(String.Format("{0}{1}", IIf(.ターミナルケア, "■", "□"), "ターミナルケア　"))
                            fo.Append(String.Format("{0}{1}", IIf(.老々世帯, "■", "□"), "老々世帯　"))
                            fo.Append(String.Format("{0}{1}", IIf(.成年後見人, "■", "□"), "成年後見人　"))
                            fo.Append(String.Format("{0}{1}", IIf(.介護者の不在, "■", "□"), "介護者の不在　"))
                            fo.Append(String.Format("{0}{1}", IIf(.寝たきり独居, "■", "□"), "寝たきり独居　"))
                            tempText = fo.ToString
                        Case 特別な状況項目.特別な状況
                            ' An empty value is never printed here, because FetchData hides this
                            ' row when the text is empty.
                            tempText = IIf(String.IsNullOrEmpty(.特別な状況), m最小行数, _
                                                  m印刷処理.SenteceToString(.特別な状況, 35)).ToString
                        Case 特別な状況項目.課題希望
                            項目 = System.Enum.GetName(GetType(特別な状況項目), Me.txt項目L.Value)
                            tempText = IIf(String.IsNullOrEmpty(.特別な状況_AS), m最小行数, _
                                                  m印刷処理.SenteceToString(.特別な状況_AS, 30)).ToString
                    End Select

                Case en.標準アセスメント項目.アセスメント備考項目
                    項目 = String.Empty
                    項目2 = String.Empty
                    Select Case m項目ID
                        Case アセスメント備考項目.備考
                            ' Unlike the other free-text fields, an empty note prints nothing
                            ' rather than blank lines. FetchData already ends the report in that
                            ' case.
                            tempText = IIf(String.IsNullOrEmpty(.アセスメント備考), String.Empty, _
                                                  m印刷処理.SenteceToString(.アセスメント備考, 50)).ToString
                    End Select

            End Select

        End With

        ' 項目名が空ならば見出しの幅をなくす
        If 項目 = String.Empty Then
            ' A zero-width heading lets the content start at the left edge.
            Me.txt項目1.Width = 0
        Else
            ' A right heading equal to the left one, with nothing on the right, means the row has
            ' no partner (項目R left at its default). The duplicate heading is dropped and the row
            ' collapses to one column.
            If 項目 = 項目2 AndAlso String.IsNullOrEmpty(tempText2) Then
                項目2 = String.Empty
            End If
        End If

        ' 見出し1つ表示の場合
        If 項目2 = String.Empty AndAlso String.IsNullOrEmpty(tempText2) Then
            ' Single-column layout is used when there is no right heading and no right text.
            ' Example: the 疥癬 row has 項目R equal to itself, so its duplicate right heading was
            ' cleared just above.
            Me.txt内容1.Text = tempText
            Me.txt項目1.Text = 項目
            ' The content box starts where the heading ends, which is the left edge when the
            ' heading width is zero.
            Me.txt内容1.Left = Me.txt項目1.Left + Me.txt項目1.Width
            ' Example: with a 1.75 heading the content box is 7.087 − 1.75 = 5.337 wide. A
            ' zero-width heading gives the content the full print width.
            Me.txt内容1.Width = PrintWidth - Me.txt項目1.Width

            Me.txt内容2.Text = String.Empty
            Me.txt項目2.Text = String.Empty

            ' The right boxes are hidden in single-column rows. Detail_BeforePrint checks these
            ' flags before stretching them.
            Me.txt項目2.Visible = False
            Me.txt内容2.Visible = False
        Else
            ' In two-column layout, the space left after both headings is split evenly. Example:
            ' PrintWidth 7.087 with two 0.8 ADL headings gives (7.087 − 1.6) / 2 = 2.7435 per
            ' content box.
            Me.txt内容1.Width = (PrintWidth - (Me.txt項目1.Width + Me.txt項目2.Width)) / 2
            ' Both content boxes get the same width, so the right heading starts at the middle of
            ' the remaining space.
            Me.txt内容2.Width = Me.txt内容1.Width

            Me.txt内容1.Left = Me.txt項目1.Left + Me.txt項目1.Width
            ' Order matters: each Left is computed from the box to its left, so the chain runs
            ' heading 1, content 1, heading 2, content 2.
            Me.txt項目2.Left = Me.txt内容1.Left + Me.txt内容1.Width
            Me.txt内容2.Left = Me.txt項目2.Left + Me.txt項目2.Width

            Me.txt内容1.Text = tempText
            Me.txt項目1.Text = 項目
            Me.txt内容2.Text = tempText2
            Me.txt項目2.Text = 項目2

            ' All four boxes are shown again here, undoing the hiding applied by an earlier
            ' single-column row.
            Me.txt項目1.Visible = True
            Me.txt内容1.Visible = True
            Me.txt項目2.Visible = True
            Me.txt内容2.Visible = True
        End If

        ' Controls are looked up by name, so the designer names txt項目1/2 and txt内容1/2 must stay
        ' exactly as they are.
        For i As Integer = 1 To 2

            ' フォント
            Dim txt項目 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Me.Detail.Controls($"txt項目{i}")
            ' 見出し用テキストボックス用設定
            With txt項目

                ' Each heading is reset to 10pt, left and middle, with no shrinking on every row,
                ' and the cases below then override it. This stops one row's font from carrying
                ' into the next.
                .Font = New System.Drawing.Font(mフォント, 10)
                .VerticalAlignment = VerticalTextAlignment.Middle
                .Alignment = TextAlignment.Left
                .CanShrink = False

                If mIs課題希望項目 Then
                    .Font = New System.Drawing.Font(mフォント, 9)
                    ' Every problem-and-wish row prints this same two-line heading instead of the
                    ' enum name.
                    .Text = "生活全般の解決すべき課題" & vbNewLine & "　 ・利用者が望む生活"
                Else

                    Select Case m分類ID

                        Case en.標準アセスメント項目.基本情報
                            ' The furigana heading is 7pt and may shrink, matching the 7pt
                            ' furigana content set further down.
                            If m項目ID = 基本情報項目.フリガナ Then
                                .CanShrink = True
                                .Font = New System.Drawing.Font(mフォント, 7)
                            End If
                        Case en.標準アセスメント項目.IADL
                            ' Rows whose right item is 交通機関の利用 or 整理物品 use 9pt for both headings.
                            ' This relies on 項目R as set in FetchData.
                            If CInt(txt項目R.Value) = ＩＡＤＬ項目.交通機関の利用 OrElse _
                                CInt(txt項目R.Value) = ＩＡＤＬ項目.整理物品 Then
                                ' Example: 買物 (3) pairs with 3 + 5 = 8 and 読書 (4) with 4 + 5 = 9,
                                ' so only those two rows use 9pt headings.
                                .Font = New System.Drawing.Font(mフォント, 9)
                            End If

                        Case en.標準アセスメント項目.コミュニケーション
                            If m項目ID = コミュニケーション項目.コミュニケーション能力 Then
                                ' Only the first communication row, with its long heading, drops
                                ' to 9pt.
                                .Font = New System.Drawing.Font(mフォント, 9)
                            End If

                        Case en.標準アセスメント項目.問題行動等
                            If m項目ID = 問題行動項目.問題行動 Then
                                .Font = New System.Drawing.Font(mフォント, 9)
                            End If
                        Case Else

                    End Select

                End If
            End With

            ' 同様に内容テキストボックスも設定
            Dim txt内容 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Me.Detail.Controls($"txt内容{i}")
            With txt内容

                ' The content box gets the same per-row reset as the heading box, so fonts and
                ' shrinking never carry over between rows.
                .Font = New System.Drawing.Font(mフォント, 10)
                .Alignment = TextAlignment.Left
                .VerticalAlignment = VerticalTextAlignment.Middle
                .CanShrink = False

                ' Problem-and-wish rows keep the 10pt content font whatever their category.
                If Not mIs課題希望項目 Then

                    Select Case m分類ID

                        Case en.標準アセスメント項目.基本情報
                            If 基本情報項目.フリガナ = m項目ID Then
                                .CanShrink = True
                                ' With CanShrink and a 0.05 height, the furigana line stays as
                                ' thin as its 7pt text allows.
                                .Height = 0.05
                                .Font = New System.Drawing.Font(mフォント, 7)
                            End If
                        Case en.標準アセスメント項目.ADL, en.標準アセスメント項目.IADL
                            ' ADL and IADL mark rows use 9pt content. The loop covers both boxes,
                            ' so the setting applies to both columns.
                            .Font = New System.Drawing.Font(mフォント, 9)
                        Case Else
                    End Select

                End If

            End With
        Next

    End Sub

#End Region

End Class
