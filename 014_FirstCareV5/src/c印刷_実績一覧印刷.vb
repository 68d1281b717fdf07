' Builds the monthly service-record list print for the selected base month. Exec実績一覧印刷 reads the
' month's non-trial records and turns each record from one of the company's own service offices
' into an i利用者_一覧データ row. Each row goes into one list per two-character service-type prefix, and
' the shared Is… flags then choose which lists go to PrintItiran. PrintItiran sorts a list and
' splits it into blocks: per user, per support office, or a single block. For every page it
' creates a c印刷_Cell list in PrintDataListOfList, filled by printHeader, one printDetail_ row
' builder and printDetail_KakinGoukei. Page number and running totals are instance fields that
' PrintItiran resets per block and the row builders add to, so the builders rely on being called
' from PrintItiran in that order.
Imports FCLib
Imports FCLib.en
Public Class c印刷_実績一覧印刷
    Inherits cデータ_基本

    ''' <summary>
    ''' Optional single-user filter. When non-empty, Exec実績一覧印刷 adds an FK_利用者 condition to the SQL,
    ''' with single quotes doubled; an empty string reads every user's records.
    ''' </summary>
    Public Shared 選択利用者Key As String = ""
    ''' <summary>
    ''' Shared flag with a default of True. Nothing in this class reads it; the comparer below reads
    ''' the flag of the same name on c印刷_利用者台帳 instead.
    ''' </summary>
    Public Shared Isソート順_氏名 As Boolean = True
    ''' <summary>
    ''' Shared print date, left at Nothing by default. The page header takes its date from
    ''' FCLib.PropRes.DlgPrintDate, not from this field.
    ''' </summary>
    Public Shared 印刷日付 As Date = Nothing
    ''' <summary>
    ''' Service-group selection flags, read only after all records are loaded. Each True flag sends
    ''' its group of per-prefix lists to PrintItiran; a False flag leaves its lists filled but
    ''' unprinted.
    ''' </summary>
    Public Shared Is訪問介護 As Boolean = False
    Public Shared Is訪問入浴 As Boolean = False
    Public Shared Is訪問看護 As Boolean = False
    Public Shared Is訪問リハビリ As Boolean = False
    Public Shared Is通所介護 As Boolean = False
    Public Shared Is通所リハビリ As Boolean = False
    Public Shared Is福祉用具貸与 As Boolean = False
    Public Shared Is居宅療養管理指導 As Boolean = False
    Public Shared Is短期入所生活介護 As Boolean = False
    Public Shared Is複合型サービス As Boolean = False
    Public Shared Is認知症対応型通所介護 As Boolean = False
    Public Shared Is小規模多機能 As Boolean = False
    Public Shared Is保険外サービス As Boolean = False
    Public Shared Is定期巡回 As Boolean = False
    Public Shared Is地域密着型通所介護 As Boolean = False

    ''' <summary> 利用者氏名順に表示する場合:true </summary>
    Public Shared Isソート名前順 As Boolean = False

    ''' <summary>
    ''' Shared flag kept beside the selection flags. The 福祉用具 report layout in this class is
    ''' switched by FCLib.PropRes.DlgPrintJissekiItiran17, not by this field.
    ''' </summary>
    Public Shared Is用具貸与_実績報告 As Boolean = False

    ''' <summary>
    ''' Sort modes for list rows. Only 支援事業所番号 and FK_利用者and日付 are assigned in this class.
    ''' </summary>
    Public Enum ソート種類
        日付
        FK_利用者and日付
        支援事業所番号
    End Enum
    ''' <summary>
    ''' Shared sort mode, stored as the Integer value of ソート種類. PrintItiran sets it right before
    ''' sorting each list, so it always reflects the list being printed last.
    ''' </summary>
    Public Shared mソート種類 As Integer

    ''' <summary>
    ''' One list per service-type prefix, filled by the record loop. The two-character prefix of
    ''' 対象_サービス種類 picks the list. Several prefixes share one list: 71 and 79 go to the 77 list, 68
    ''' goes to the 73 list and 69 goes to the 75 list. The lists are never cleared in this class,
    ''' so calling Exec実績一覧印刷 twice on one instance adds the new rows to the old ones.
    ''' </summary>
    Public m一覧_11_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_61_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_A1_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_A2_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_A3_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_A4_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_12_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_62_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_13_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_63_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_14_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_64_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_15_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_65_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_A5_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_A6_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_A7_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_A8_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_16_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_66_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_17_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_67_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_31_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_34_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_72_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_74_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_73_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_75_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_76_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_77_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_78_データ_リスト As New List(Of i利用者_一覧データ)
    Public m一覧_99_データ_リスト As New List(Of i利用者_一覧データ)

    Private mIsPrintCancel As Boolean

    ''' <summary>
    ''' Returns the runtime type of this instance. GetType cannot be overridden, so the MyClass
    ''' qualifier does not change the result.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return MyClass.GetType()
    End Function

    ''' <summary>
    ''' Main entry point, with three phases. First it reads one month of records through AdoObj_Upd.
    ''' Then it loops over them, skipping some kinds and building rows only for the company's own
    ''' offices. Finally it prints the selected groups. formx is polled for cancel on every record,
    ''' and pBar gets the record count as its maximum.
    ''' </summary>
    Public Sub Exec実績一覧印刷(ByVal formx As d印刷中, ByVal lblMsg As Windows.Forms.Label, ByVal pBar As Windows.Forms.ProgressBar)
        Dim mAdo As cAdo = AdoObj_Upd
        Dim mUsr As New c請求_月単位情報("", 0)
        Dim 月間データリスト As New List(Of c月間DB_データ)
        Dim i As Integer  '件数表示用
        Dim sql As String
        Dim sqlwhere As String
        Dim strWhereRiyosyaKey As String = ""

        ' Doubling single quotes keeps a key that contains an apostrophe from ending the SQL
        ' string literal early.
        If 選択利用者Key <> "" Then
            strWhereRiyosyaKey = String.Format("And  P.[FK_利用者] = '{0}'", Replace(選択利用者Key, "'", "''"))
        End If

        '基準年月のデータを取得する。
        '自社の事業所のサービスデータを対象とする
        sqlwhere = String.Format("And M.[実績_対象年月] = '{0}' And M.[実績_状態] <> '試算'", Selected基準年月)
        ' Joins the monthly schedule table (alias P) with the monthly header table (alias M) on
        ' PK_実績_メイン = FK_実績_メイン. Deleted header records are excluded in the ON clause. Because
        ' this is a LEFT JOIN, the year-month and status filters sit in the WHERE part; schedule
        ' rows with no matching header therefore fail those filters too. Placeholder {6} receives
        ' an empty string, so the select list stays "Select *".
        sql = String.Format("Select * {6} From [{0}] P Left Join [{1}] M On M.[レコード削除情報] Is Null  And M.[{2}] = P.[{3}] {4} {5}",
                            "T_実績管理_居宅_月間",
                            "T_実績管理_月単位情報",
                            "PK_実績_メイン",
                            "FK_実績_メイン",
                            AdoMakeSqlWhere("P", True),
                            sqlwhere & strWhereRiyosyaKey,
                            "")
        ' Opens the recordset. The Do loop below walks it with EOF and MoveNext, and every branch
        ' that skips a record must call MoveNext itself before Continue Do, or the loop would
        ' never end.
        mAdo.GetRs(sql)

        '件数表示用
        Dim ibunbo As Integer = mAdo.RecordCount

        ' The bar's maximum is the full record count, including records that will be skipped
        ' later. RecordCount is read after GetRs, while the recordset is still at its start.
        With pBar
            .Value = 0 'プログレスバー初期化
            .Maximum = ibunbo  'プログレスバー設定
        End With

        i = 1
        ' One pass per schedule record. On every path the loop reaches MoveNext once, either
        ' inside a skip branch or at the bottom after the With block.
        Do While mAdo.EOF = False
            _DoEvents()
            ' _DoEvents lets the dialog process clicks. A cancel returns before the print phase,
            ' so nothing is printed, but rows already added stay in the instance lists.
            If formx.Isキャンセル Then
                Exit Sub
            End If


            i = i + 1
            Dim bs As New c月間DB_データ
            ' The monthly info object is rebuilt for each record and then loaded from the current
            ' recordset row. It is created before bs has loaded anything, so bs.FK_利用者 here still
            ' holds the value of a fresh c月間DB_データ. mUsr supplies XX_状態 for the row and is passed
            ' to Setサービスコード再計算.
            mUsr = New c請求_月単位情報(bs.FK_利用者, Selected基準年月)
            mUsr.LoadData_Ado(mAdo, FCLib.en.プランまたは実績.プラン)
            With bs
                .LoadData_Ado(mAdo, FCLib.en.プランまたは実績.プラン)
                ' Records flagged as 7X initial-addition rows, or as independently calculable
                ' schedules, are skipped before any service-code work, so they never appear on any
                ' list.
                If .対象_7X_初期加算 = True OrElse .Is単独算定可能スケジュール = True Then
                    mAdo.MoveNext()
                    Continue Do
                End If

                ' For service types 13, 76 and 77, records whose service-code name contains 減算 are
                ' left out of the list. InStr returns 0 when the text is absent, so "> 0" means
                ' found.
                If .Intサービス種類 = 13 OrElse .Intサービス種類 = 76 OrElse .Intサービス種類 = 77 Then
                    If InStr(.対象_サービスコード名称, "減算") > 0 Then
                        mAdo.MoveNext()
                        Continue Do
                    End If
                End If

                'サービスコード再計算
                .Setサービスコード再計算(mUsr, mCashManager.Get利用者情報(bs.FK_利用者))

                ' Only services provided by one of the company's own offices are listed. Other
                ' records just print a debug line with the counter i, which has already been
                ' incremented once per record.
                If mCashManager.Get自社情報.Is自社_サービス提供事業所(.対象_サービス種類, .FK_サービス事業所) = True Then

                    '一覧表のデータを作成
                    Dim d As New i利用者_一覧データ
                    Dim asnm As cCashRiyosya = mCashManager.Get利用者情報(.FK_利用者)
                    ' Users whose cached entry is not valid (IsYuko False) are skipped even though
                    ' they have records this month.
                    If asnm.IsYuko = False Then
                        mAdo.MoveNext()
                        Continue Do
                    End If

                    ' Insurance data is taken as of the last day of the base month. For example,
                    ' base month 202404 looks the data up for April 30, so a change later that
                    ' month still counts.
                    Dim hk As cCashHokensyo = asnm.GetHokensyoInf(fc.d日付関係.西暦YM_Int2Date月末(Selected基準年月), False, "")
                    d.FK_利用者 = asnm.PK_Key
                    d.利用者名 = asnm.simei
                    d.状態 = mUsr.XX_状態
                    d.保険者番号 = hk.HokensyaNo
                    d.被保険者番号 = hk.HihoNo

                    d.住所 = asnm.jusyo
                    d.TEL = asnm.TEL
                    d.支援事業所番号 = hk.SiteiJigyosyoNo43_Jno
                    d.開始時間 = .サービス開始日時
                    d.終了時間 = .サービス終了日時
                    d.サービス種類 = .対象_サービス種類
                    d.サービスコード = .対象_サービスコード
                    ' Service month as a "yyyyMM" string, compared below as text. Both sides are
                    ' six-digit strings, so text order matches date order: "201909" < "201910" <
                    ' "202001".
                    Dim str年月 As String = .サービス開始日時.ToString("yyyyMM")
                    '保険外の場合
                    If Val(.対象_サービス種類) = 99 Then
                        Dim ServDat99 As cデータ_登録_保険外サービスBase
                        ' Records from 201910 onward use the 201910 table of non-insurance service
                        ' settings, and older records use the original table. The same date switch
                        ' is repeated for the charge items below.
                        If str年月 >= 201910.ToString Then
                            ServDat99 = mCashManager.Get保険外サービス情報_201910(.対象_サービスコード)
                        Else
                            ServDat99 = mCashManager.Get保険外サービス情報(.対象_サービスコード)
                        End If

                        d.サービス名称 = ServDat99.課金名称
                        d.保険外_刻み単位 = ServDat99.刻み単位

                        ' Time-designation class 2 marks a time-based non-insurance service. Any
                        ' other value, including an empty one (Val gives 0), is treated as a
                        ' once-per-visit charge, and the row builders then print the fixed amount
                        ' and no time.
                        If Val(.対象_99_時間指定区分) = 2 Then
                            d.Is保険外_1回単位 = False
                        Else
                            d.Is保険外_1回単位 = True
                        End If

                        ' Calculation unit 1 or 2 takes the amount set on the service master. Unit
                        ' 3 takes the unit price stored on this record and marks the row as a
                        ' per-visit amount. Any other unit leaves 保険外_金額 at its default.
                        Select Case Val(ServDat99.料金計算単位)
                            Case 1, 2
                                d.保険外_金額 = ServDat99.金額
                            Case 3
                                d.保険外_金額 = CInt(.対象_99_単価)
                                d.Is保険外_都度金額 = True
                        End Select
                    Else
                        d.サービス名称 = .サービスコード名称
                    End If
                    ' These common day-service flags are filled for every service type. The Select
                    ' below overwrites some of them for specific prefixes, so the last assignment
                    ' for a prefix wins.
                    d.訓練 = .対象_15_機能訓練
                    d.入浴 = .対象_通所_入浴
                    d.短期14 = .対象_14_短期集中
                    d.短期16 = .対象_16_短期集中リハ
                    d.栄養加算 = .対象_通所_栄養改善サービス
                    d.口腔機能 = .対象_通所_口腔機能向上
                    d.送迎減算 = .対象_加減算_通所_送迎減算

                    '短期集中個別リハビリテーション実施加算
                    d.短期集中個別リハビリ実施加算 = .対象_16_短期集中リハ

                    ' Fills the extra columns only the matching row layouts print. For 65/66 it
                    ' fills the 6X addition fields, for 72/74/78 the day-service flags (78 takes
                    ' its own 機能訓練 field), for 73/75/77 the multi-function flags, for 68/69/79
                    ' only the service category, and for 17/67 the rental item fields.
                    Select Case Left(.対象_サービス種類, 2)
                        Case "65", "66"
                            d.運動器 = .対象_6X_運動器機能
                            d.栄養加算 = .対象_6X_栄養改善
                            d.口腔機能 = .対象_通所_口腔機能向上
                            d.アクティビティ = .対象_65_生活機能向上グループ活動加算
                            d.事業所評価 = .対象_6X_事業所評価

                        Case "72" '認知症対応型通所介護
                            d.訓練 = .対象_15_機能訓練
                            d.入浴 = .対象_通所_入浴
                            d.栄養加算 = .対象_通所_栄養改善サービス
                            d.口腔機能 = .対象_通所_口腔機能向上

                        Case "74" '介護予防 認知症対応型通所介護
                            d.訓練 = .対象_15_機能訓練
                            d.入浴 = .対象_通所_入浴
                            d.栄養加算 = .対象_通所_栄養改善サービス
                            d.口腔機能 = .対象_通所_口腔機能向上

                        Case "73", "75", "77"
                            d.S7X_小規模多機能_サービス種別 = .対象_7X_小規模多機能_サービス種別
                            d.S7X_小規模多機能_過少サービス減算あり = .対象_7X_小規模多機能_過少サービス減算あり
                            d.S7X_小規模多機能_看護職員配置加算 = .対象_7X_小規模多機能_看護職員配置加算
                            d.S7X_小規模多機能_市町村独自加算 = .対象_7X_小規模多機能_市町村独自加算
                            d.S7X_小規模多機能_事業開始時支援加算 = .対象_7X_小規模多機能_事業開始時支援加算

                            d.S7X_小規模多機能_初期加算 = .対象_7X_小規模多機能_初期加算
                            d.S7X_小規模多機能_認知症加算 = .対象_7X_小規模多機能_認知症加算

                        ' Short-stay multi-function records get only the service category. The
                        ' time column later uses it to decide whether a time is printed.
                        Case "68", "69", "79"           '短期利用
                            d.S7X_小規模多機能_サービス種別 = .対象_7X_小規模多機能_サービス種別

                        Case "17", "67"                 '福祉用具
                            d.商品種類 = .対象_17_貸与品の種類
                            d.商品価格 = .対象_17_貸与品の価格
                            d.商品コード = .対象_17_商品コード
                            d.商品名 = .対象_17_商品名

                        Case "78"                 '地域密着通所
                            d.訓練 = .対象_78_機能訓練
                            d.入浴 = .対象_通所_入浴
                            d.栄養加算 = .対象_通所_栄養改善サービス
                            d.口腔機能 = .対象_通所_口腔機能向上

                    End Select

                    '担当者名
                    d.担当者名 = New String() {Nothing, Nothing, Nothing, Nothing, Nothing}
                    ' Index 0 of the five-slot array is left unused, so staff slots 1–4 match
                    ' 担当者_ID1–ID4. Each entry is the surname, a space and the given name. An ID
                    ' with no name therefore yields the single space " ", which the row builders
                    ' test for before adding a comma.
                    d.担当者名(1) = mCashManager.Get職員情報(.担当者_ID1).Sei & " " & mCashManager.Get職員情報(.担当者_ID1).Mei
                    d.担当者名(2) = mCashManager.Get職員情報(.担当者_ID2).Sei & " " & mCashManager.Get職員情報(.担当者_ID2).Mei
                    d.担当者名(3) = mCashManager.Get職員情報(.担当者_ID3).Sei & " " & mCashManager.Get職員情報(.担当者_ID3).Mei
                    d.担当者名(4) = mCashManager.Get職員情報(.担当者_ID4).Sei & " " & mCashManager.Get職員情報(.担当者_ID4).Mei

                    '課金リスト
                    Dim vstr As String()
                    Dim vstrDat As String()
                    ' The charge list text separates items with "&r_". Those separators are turned
                    ' into CR, and one extra CR is put at the front, so element 0 is always empty
                    ' and real items start at index 1. For example "a<TAB>X1&r_b<TAB>X2" becomes
                    ' {"", "a<TAB>X1", "b<TAB>X2"}.
                    vstr = Split(String.Concat(ControlChars.Cr, Replace(.課金情報_リスト, "&r_", ControlChars.Cr)), ControlChars.Cr)
                    ' Resized to upper bound 9 by the library helper, so a short charge list can
                    ' still be walked by the For Each below the same way as a full one.
                    vstr = fc.s文字関係.RedimPreserve(vstr, 9)

                    ' Both arrays have indexes 0–9, and index 0 is never written. The row builders
                    ' read slots 1–9, and any slot with no stored item holds Nothing for the name
                    ' and 0 for the amount.
                    d.課金名称リスト = New String(9) {}
                    d.課金金額リスト = New Long(9) {}
                    Dim icnt As Integer = 1
                    Dim kval As String '保険外サービスコード 課金金額
                    ' Each item is "name<TAB>service code". After the split, index 1 is the
                    ' non-insurance service code, and an empty code means there is no item in that
                    ' slot.
                    For Each kval In vstr
                        vstrDat = Split(kval, vbTab)
                        vstrDat = fc.s文字関係.RedimPreserve(vstrDat, 1)
                        If vstrDat(1) <> "" Then
                            '付帯サービスかチェックする(付帯サービスのみ出力)
                            Dim sv As cデータ_登録_保険外サービスBase = Nothing
                            If str年月 >= 201910.ToString Then
                                sv = mCashManager.Get保険外サービス情報_201910(vstrDat(1))
                            Else
                                sv = mCashManager.Get保険外サービス情報(vstrDat(1))
                            End If

                            ' Only items whose relation-to-care-insurance value is 2 are kept.
                            ' They are packed into consecutive slots from 1 upward, in their
                            ' original order, and icnt points at the next free slot.
                            If 2 = Val(sv.介護保険サービス種類との関連) Then
                                d.課金名称リスト(icnt) = sv.課金名称
                                d.課金金額リスト(icnt) = sv.金額
                                icnt = icnt + 1
                            Else
                                Debug.Print(String.Format("月間実績一覧表：付帯サービスではない>{0}:{1}", mCashManager.Get保険外サービス情報(vstrDat(1)).課金名称, vstrDat(1)))
                            End If
                        End If
                    Next
                    ' The travel and pickup fees are kept out of the charge slots. Null2Int turns
                    ' a missing value into 0, and every row builder adds this sum to its running
                    ' total.
                    d.交通費送迎費 = FCLib.mAdo.Null2Int(.課金_訪用_地域外交通費) + FCLib.mAdo.Null2Int(.課金_通所_地域外送迎費)

                    '一覧フォームのサービス区分
                    Select Case Left(.対象_サービス種類, 2)
                        ' Routes the finished row by its two-character prefix. Each case also
                        ' looks up this row's office-specific name for that prefix. A prefix with
                        ' no case here (for example 21 or 24) gets no list, so the row is dropped.
                        Case "11" '訪問介護
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_11_データ_リスト.Add(d)
                        Case "61" '介護予防 訪問介護
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_61_データ_リスト.Add(d)

                        Case "A1" '訪問型サービス（みなし）
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_A1_データ_リスト.Add(d)
                        Case "A2" '訪問型サービス（独自）
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_A2_データ_リスト.Add(d)
                        Case "A3" '訪問型サービス（独自・定率）
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_A3_データ_リスト.Add(d)
                        Case "A4" '訪問型サービス（独自・定額)
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_A4_データ_リスト.Add(d)

                        Case "12" '訪問入浴
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_12_データ_リスト.Add(d)
                        Case "62" '介護予防 訪問入浴
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_62_データ_リスト.Add(d)

                        Case "13" '訪問看護
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_13_データ_リスト.Add(d)
                        Case "63" '介護予防 訪問看護
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_63_データ_リスト.Add(d)

                        Case "14" '訪問リハビリ
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_14_データ_リスト.Add(d)
                        Case "64" '介護予防 訪問リハビリ
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_64_データ_リスト.Add(d)

                        Case "15" '通所介護
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_15_データ_リスト.Add(d)
                        Case "65" '介護予防 通所介護
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_65_データ_リスト.Add(d)

                        Case "A5" '通所型サービス（みなし）
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_A5_データ_リスト.Add(d)
                        Case "A6" '通所型サービス（独自）
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_A6_データ_リスト.Add(d)
                        Case "A7" '通所型サービス（独自・定率）
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_A7_データ_リスト.Add(d)
                        Case "A8" '通所型サービス（独自・定額)
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_A8_データ_リスト.Add(d)

                        Case "16" '通所リハビリ
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_16_データ_リスト.Add(d)
                        Case "66" '介護予防 通所リハビリ
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_66_データ_リスト.Add(d)

                        Case "17" '福祉用具
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_17_データ_リスト.Add(d)
                        Case "67" '福祉用具
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_67_データ_リスト.Add(d)

                        Case "31" '居宅療養管理指導
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_31_データ_リスト.Add(d)
                        Case "34" '居宅療養管理指導
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_34_データ_リスト.Add(d)

                        ' Prefix 71 rows are stored in the 77 list, so they print only when
                        ' Is複合型サービス is set.
                        Case "71" '夜間対応型訪問介護
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_77_データ_リスト.Add(d)

                        Case "72" '認知症対応型通所介護
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_72_データ_リスト.Add(d)
                        Case "74" '介護予防 認知症対応型通所介護
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_74_データ_リスト.Add(d)

                        Case "73" '小規模多機能型居宅介護
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_73_データ_リスト.Add(d)

                        ' Short-stay multi-function rows (68) share the 73 list, and 69 shares the
                        ' 75 list. Both lists print under Is小規模多機能.
                        Case "68" '小規模多機能（短期利用）
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_73_データ_リスト.Add(d)

                        Case "75" '介護予防 小規模多機能型居宅介護
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_75_データ_リスト.Add(d)
                        Case "69" '予防小規模多機能（短期利用）
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_75_データ_リスト.Add(d)

                        ' For 定期巡回 the row is added as is. When its service-code name contains 初期,
                        ' one copy is also added for each following day up to the end date.
                        Case "76" '定期巡回
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_76_データ_リスト.Add(d)

                            '初期加算は対象日ごとに行を追加する
                            If 0 < InStr(.対象_サービスコード名称, "初期") Then
                                Dim iDay As Integer
                                ' Runs from the day after the start day to the end day. For
                                ' example, start on the 3rd and end on the 5th gives iDay 4 and 5,
                                ' so two extra rows; the original row keeps the span from the 3rd.
                                ' If the end day is not after the start day, no copies are made.
                                For iDay = fc.d日付関係.日付D_Int(.サービス開始日時) + 1 To fc.d日付関係.日付D_Int(.サービス終了日時)
                                    Dim df As New i利用者_一覧データ
                                    ' Copies every public field from d into the new row through
                                    ' reflection. Array fields such as 担当者名 and the charge lists
                                    ' are copied as references, so the copies and the original
                                    ' share those arrays.
                                    For Each fld As Reflection.FieldInfo In d.GetType.GetFields()
                                        fld.SetValue(df, fld.GetValue(d))
                                    Next
                                    ' The start moves to the new day, and the end is the close
                                    ' of that same day.
                                    df.開始時間 = fc.d日付関係.西暦YMD_Date日指定(.サービス開始日時, iDay)
                                    df.終了時間 = DateJp.CDate(fc.d日付関係.西暦YMD(df.開始時間) & " 23:59:59")
                                    m一覧_76_データ_リスト.Add(df)

                                Next
                            End If

                        Case "77" '看護小規模多機能型居宅介護
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_77_データ_リスト.Add(d)

                        Case "78" '地域密着通所介護
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_78_データ_リスト.Add(d)

                        Case "79" '看護小規模（短期利用）
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_77_データ_リスト.Add(d)

                        Case "99" '保険外サービス
                            d.事業所名 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所).GetKobetuMeisyo(Left(.対象_サービス種類, 2))
                            m一覧_99_データ_リスト.Add(d)
                    End Select
                Else
                    Debug.Print("自社ではない " & CStr(i))
                End If
            End With
            mAdo.MoveNext()
        Loop

        ' Print phase. Each enabled group prints its regular and preventive lists in a fixed
        ' order, and every PrintItiran call adds pages after the ones already made.
        If Is訪問介護 Then
            PrintItiran(m一覧_11_データ_リスト)
            PrintItiran(m一覧_61_データ_リスト)
            PrintItiran(m一覧_A1_データ_リスト)
            PrintItiran(m一覧_A2_データ_リスト)
            PrintItiran(m一覧_A3_データ_リスト)
            PrintItiran(m一覧_A4_データ_リスト)
        End If
        If Is訪問入浴 Then
            PrintItiran(m一覧_12_データ_リスト)
            PrintItiran(m一覧_62_データ_リスト)
        End If
        If Is訪問看護 Then
            PrintItiran(m一覧_13_データ_リスト)
            PrintItiran(m一覧_63_データ_リスト)
        End If
        If Is訪問リハビリ Then
            PrintItiran(m一覧_14_データ_リスト)
            PrintItiran(m一覧_64_データ_リスト)
        End If
        If Is通所介護 Then
            PrintItiran(m一覧_15_データ_リスト)
            PrintItiran(m一覧_65_データ_リスト)
            PrintItiran(m一覧_A5_データ_リスト)
            PrintItiran(m一覧_A6_データ_リスト)
            PrintItiran(m一覧_A7_データ_リスト)
            PrintItiran(m一覧_A8_データ_リスト)
        End If
        If Is通所リハビリ Then
            PrintItiran(m一覧_16_データ_リスト)
            PrintItiran(m一覧_66_データ_リスト)
        End If
        ' Only the 福祉用具 lists are printed with Is17 = True, which selects the rental layout, the
        ' grouping and the rental totals in PrintItiran.
        If Is福祉用具貸与 Then
            PrintItiran(m一覧_17_データ_リスト, True)
            PrintItiran(m一覧_67_データ_リスト, True)
        End If
        If Is居宅療養管理指導 Then
            PrintItiran(m一覧_31_データ_リスト)
            PrintItiran(m一覧_34_データ_リスト)
        End If

        If Is認知症対応型通所介護 Then
            PrintItiran(m一覧_72_データ_リスト)
            PrintItiran(m一覧_74_データ_リスト)
        End If
        If Is小規模多機能 Then
            PrintItiran(m一覧_73_データ_リスト)
            PrintItiran(m一覧_75_データ_リスト)
        End If
        If Is定期巡回 Then
            PrintItiran(m一覧_76_データ_リスト)
        End If

        If Is複合型サービス Then
            PrintItiran(m一覧_77_データ_リスト)
        End If
        ' When 通所介護 is not selected, 地域密着型通所介護 also prints the preventive day-service lists 65 and
        ' A5–A8. When it is selected, those lists were already printed above, and this check keeps
        ' them from being printed twice.
        If Is地域密着型通所介護 Then
            PrintItiran(m一覧_78_データ_リスト)
            If Is通所介護 = False Then
                PrintItiran(m一覧_65_データ_リスト)
                PrintItiran(m一覧_A5_データ_リスト)
                PrintItiran(m一覧_A6_データ_リスト)
                PrintItiran(m一覧_A7_データ_リスト)
                PrintItiran(m一覧_A8_データ_リスト)
            End If
        End If


        If Is保険外サービス Then
            PrintItiran(m一覧_99_データ_リスト)
        End If

    End Sub

    ''' <summary>
    ''' 利用者台帳一覧
    ''' </summary>
    Public Shared Function makeRiyosyaList(PK_Key As String) As List(Of cCashRiyosya)
        ' With a non-empty key the result is a one-element list holding the cached entry for that
        ' key, without the validity check. With an empty key it returns every valid cached user
        ' and sets each user's print sort key along the way.
        Dim r As New List(Of cCashRiyosya)

        Dim sn As cCashRiyosya = mCashManager.Get利用者情報(PK_Key)
        If "" <> PK_Key Then
            r.Add(sn)
            Return r
        End If

        Dim ut As cCashRiyosya
        ' Entries that are Nothing or have an empty PK_Key are passed over, so they never reach
        ' the result or its sort key assignment.
        For Each ut In mCashManager.mRiyosya
            If ut Is Nothing OrElse ut.PK_Key = "" Then Continue For
            With ut
                If .IsYuko Then
                    ' The insurance data is taken as of 12/31/2099, so the latest stored insurer
                    ' applies. The sort key is the insurer number followed by the insured number,
                    ' for example "131234" & "0000012345".
                    Dim hk As cCashHokensyo = ut.GetHokensyoInf(#12/31/2099#, False, "")
                    ut.印刷ソート用_保険者_被保番号 = hk.HokensyaNo & hk.HihoNo
                    r.Add(ut)
                End If
            End With
        Next
        Return r
    End Function

    ''' <summary>
    ''' Running charge total for the current block. The row builders add to it,
    ''' printDetail_KakinGoukei prints it, and PrintItiran zeroes it at the start of each block.
    ''' </summary>
    Private mGokeiKakin As Long
    ''' <summary>
    ''' Page number printed by printHeader. It is reset to 1 per block and increases when the row
    ''' counters pass the page's row limit.
    ''' </summary>
    Private mPage As Integer
    ''' <summary>
    ''' Row limit for one page and the vertical positions of the detail area and the footer band.
    ''' PrintItiran sets them for every list, and the row builders and the header read them.
    ''' </summary>
    Private mMaxGyo As Integer
    Private mDetailTop As Integer
    Private mFootTop As Integer
    Private mCommentMeisyo As String

    Private mRiyosyaTotal As Integer

    ''' <summary>
    ''' Orders cached users for printing and puts Nothing before any real entry. When
    ''' c印刷_利用者台帳.Isソート順_氏名 is set, it compares kana surname and given name adjusted by
    ''' f_Adjustソート用_姓名. Otherwise it compares the insurer-plus-insured key filled by
    ''' makeRiyosyaList. The comparison is an ordinary string comparison.
    ''' </summary>
    Private Class cソート_利用者データ
        Implements IComparer(Of cCashRiyosya)

        Public Function Compare(x As cCashRiyosya, y As cCashRiyosya) As Integer Implements IComparer(Of cCashRiyosya).Compare
            If x Is Nothing AndAlso y Is Nothing Then
                Return 0
            ElseIf x Is Nothing AndAlso y IsNot Nothing Then
                Return -1
            ElseIf x IsNot Nothing AndAlso y Is Nothing Then
                Return 1
            End If
            '--
            If c印刷_利用者台帳.Isソート順_氏名 Then
                '氏名の場合:仮名順
                Dim xxx As String = cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(x.KanaSei & " " & x.KanaMei)
                Dim yyy As String = cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(y.KanaSei & " " & y.KanaMei)
                If xxx = yyy Then Return 0
                If xxx < yyy Then Return -1
                If xxx > yyy Then Return 1
            Else
                '保険者番号、被保険者番号
                Dim xxx As String = x.印刷ソート用_保険者_被保番号
                Dim yyy As String = y.印刷ソート用_保険者_被保番号
                If xxx = yyy Then Return 0
                If xxx < yyy Then Return -1
                If xxx > yyy Then Return 1
            End If
            Return 0
        End Function
    End Class
    '印刷単位のデータ
    Private Class 印刷用データList
        Public ソートキー As String
        Public サービス種類 As String
        Public 利用者_一覧データ As New List(Of i利用者_一覧データ)
    End Class

    '一覧表を印刷する
    Private Sub PrintItiran(ByVal DataList As List(Of i利用者_一覧データ), Optional ByVal Is17 As Boolean = False)
        ' Prints one per-prefix list as one or more blocks, each starting its page numbering and
        ' totals again. With Is17 the rental layout and subtotal logic are used; otherwise rows go
        ' to the regular, continuous or preventive row builder chosen by prefix and the
        ' continuous-print option.
        Dim sa As String = ""
        Dim pdList As New List(Of c印刷_Cell) '1ページのデータリスト
        Dim printWidth As Integer = 2773 '印刷幅

        ' Both branches set the same values: 35 rows per page, details from position 185 and the
        ' footer band at 1700.
        If FCLib.PropRes.DlgJissekiRenzokuPrt = False And Is17 = False Then
            '実績一覧作成（連続印刷しない）
            mMaxGyo = 35 '行数
            mDetailTop = 185 'mMaxDetailTop
            mFootTop = 1700 'mMaxFootTop
        Else
            '実績一覧作成（連続印刷する）
            mMaxGyo = 35 '行数
            mDetailTop = 185 'mMaxDetailTop
            mFootTop = 1700 'mMaxFootTop
        End If

        ' rindex is the 1-based row on the current page. cindex is the list size, passed to the
        ' row builders, which do not use it for layout.
        Dim rindex As Integer = 1
        Dim cindex As Integer = DataList.Count


        ' The rental report mode sorts by support-office number; every other list sorts by user
        ' and date. The mode is stored before Sort, so a default comparison that reads the shared
        ' mode sees this list's setting.
        If Is17 And FCLib.PropRes.DlgPrintJissekiItiran17 Then
            mソート種類 = ソート種類.支援事業所番号
        Else
            mソート種類 = ソート種類.FK_利用者and日付
        End If

        'ソートする
        DataList.Sort()

        mGokeiKakin = 0
        m合計_用具貸与金額 = 0

        mPage = 1

        'ソートキー＋サービス種類で分離する
        Dim PrintDataList As New List(Of 印刷用データList)
        ' Chooses how rows are grouped into blocks. The rental report mode groups by support
        ' office. Rental without that mode, or continuous printing, puts everything into one
        ' block. Otherwise each user gets a block.
        If Is17 = True Or FCLib.PropRes.DlgJissekiRenzokuPrt Then
            If Is17 = True And FCLib.PropRes.DlgPrintJissekiItiran17 Then

                ' Each row joins the existing block with the same support-office number, or opens
                ' a new block. Blocks appear in the order their first row comes in the sorted
                ' list.
                Dim Flag As Boolean = False
                For Each ds As i利用者_一覧データ In DataList
                    For Each pdkey As 印刷用データList In PrintDataList
                        If pdkey.ソートキー = ds.支援事業所番号 Then
                            pdkey.利用者_一覧データ.Add(ds)
                            Flag = True
                            Exit For
                        Else
                            Flag = False
                        End If
                    Next
                    If Flag = False Then
                        Dim addItem As New 印刷用データList
                        addItem.サービス種類 = Mid(ds.サービス種類, 1, 2)
                        addItem.ソートキー = ds.支援事業所番号
                        addItem.利用者_一覧データ.Add(ds)
                        PrintDataList.Add(addItem)
                    End If
                Next



            Else
                ' A single block collects all rows, so continuous print lists every user on shared
                ' pages. Its service type is taken from the last row, and stays empty when the
                ' list is empty.
                Dim addItem As New 印刷用データList
                For Each ds As i利用者_一覧データ In DataList
                    addItem.サービス種類 = Mid(ds.サービス種類, 1, 2)
                    addItem.利用者_一覧データ.Add(ds)
                Next

                PrintDataList.Add(addItem)
            End If
        Else
            ' Reached only when Is17 is False and continuous printing is off, so blocks are keyed
            ' by FK_利用者 and each user starts on a new page. Keys are unique, so a row matches at
            ' most one block.
            For Each ds As i利用者_一覧データ In DataList
                Dim FlagEx As Boolean = False
                For Each pdkey As 印刷用データList In PrintDataList
                    If Is17 = True And FCLib.PropRes.DlgPrintJissekiItiran17 Then
                        If pdkey.ソートキー = ds.支援事業所番号 Then

                            pdkey.利用者_一覧データ.Add(ds)
                            FlagEx = True
                        End If
                    Else
                        If pdkey.ソートキー = ds.FK_利用者 Then

                            pdkey.利用者_一覧データ.Add(ds)
                            FlagEx = True
                        End If
                    End If
                Next

                If FlagEx = False Then
                    Dim addItem As New 印刷用データList
                    If Is17 = True And FCLib.PropRes.DlgPrintJissekiItiran17 Then
                        addItem.ソートキー = ds.支援事業所番号
                    Else
                        addItem.ソートキー = ds.FK_利用者
                    End If

                    addItem.サービス種類 = Mid(ds.サービス種類, 1, 2)
                    addItem.利用者_一覧データ.Add(ds)
                    PrintDataList.Add(addItem)
                End If
            Next
        End If

        Dim 過去キー As String = ""
        Dim 過去SN As Integer = 0
        Dim 過去の支出 As Long = 0
        ' Each block restarts row, page and totals, so page numbers and the footer amount cover
        ' only that block.
        For Each pdkey As 印刷用データList In PrintDataList
            rindex = 1
            mGokeiKakin = 0
            m合計_用具貸与金額 = 0
            mPage = 1
            過去SN = 0
            過去の支出 = 0
            過去キー = ""

            If pdkey.利用者_一覧データ.Count > 0 Then
                ' Val reads the block's first row's service type. For a two-character prefix such
                ' as "17" this gives 17, and for a letter prefix such as "A1" it gives 0, so only
                ' rental blocks take this path.
                Dim 先頭サービス種類 As Integer = CInt(Val(pdkey.利用者_一覧データ(0).サービス種類))
                If 先頭サービス種類 = 17 Or 先頭サービス種類 = 67 Then

                    '福祉用具貸与対応

                    Dim 現在行数 As Integer = 0
                    Dim 現在の被保険者番号 As Integer = 0
                    Dim 最大行 As Integer = 35
                    Dim 被保険者list As New List(Of List(Of i利用者_一覧データ))
                    Dim 福祉品list As New List(Of i利用者_一覧データ)
                    ' Splits the block into runs of consecutive rows with the same insured number.
                    ' The list is sorted, so for one insured person the runs hold all their items
                    ' only if those rows are adjacent in the sorted order. 現在行数 is counted here
                    ' but not read afterwards.
                    For addIndex As Integer = 0 To pdkey.利用者_一覧データ.Count - 1
                        If addIndex = 0 Then
                            福祉品list.Add(pdkey.利用者_一覧データ(addIndex))
                            現在行数 += 1
                        ElseIf 過去キー = pdkey.利用者_一覧データ(addIndex).被保険者番号 Then
                            福祉品list.Add(pdkey.利用者_一覧データ(addIndex))
                            現在行数 += 1
                        Else
                            '違う被保険者
                            被保険者list.Add(福祉品list)
                            福祉品list = New List(Of i利用者_一覧データ)
                            福祉品list.Add(pdkey.利用者_一覧データ(addIndex))
                            現在行数 += 2
                        End If
                        過去キー = pdkey.利用者_一覧データ(addIndex).被保険者番号
                    Next

                    被保険者list.Add(福祉品list)


                    現在行数 += 1
                    現在の被保険者番号 = 1

                    ' Here 現在の被保険者番号 works as the 1-based row on the current page, not as an
                    ' insured number. Each run prints as its items plus one subtotal row, and one
                    ' more row is skipped after the subtotal.
                    For 保のindex As Integer = 0 To 被保険者list.Count - 1

                        ' The first run always opens a page with a header built from the run's
                        ' first row.
                        If 現在の被保険者番号 = 1 Then
                            mMaxGyo = 最大行
                            mDetailTop = 185 'mMaxDetailTop
                            mFootTop = 1700 'mMaxFootTop
                            pdList = New List(Of c印刷_Cell) '1ページのデータリスト
                            PrintDataListOfList.Add(pdList)
                            printHeader(pdList, printWidth, 被保険者list(保のindex).Item(0))
                        Else
                            ' A run that would not fit on the page moves to a new page whole. For
                            ' example, at row 30 a run of 5 items needs 30 + 5 + 1 = 36 rows,
                            ' which is more than 35, so it starts on the next page. A run longer
                            ' than the page still overflows and is split by the check inside the
                            ' loop.
                            If 現在の被保険者番号 + 被保険者list(保のindex).Count + 1 > 最大行 Then
                                pdList = New List(Of c印刷_Cell) '1ページのデータリスト
                                PrintDataListOfList.Add(pdList)
                                現在の被保険者番号 = 1
                                mPage = mPage + 1
                                printHeader(pdList, printWidth, 被保険者list(保のindex).Item(0))
                            End If
                        End If

                        Dim printService As Integer = 0


                        printService = Val(被保険者list(保のindex).Item(0).サービス種類)

                        Dim Flag As Boolean
                        ' Flag decides whether name and insurer numbers are printed. They appear
                        ' only on a run's first item, and again on the first item after a page
                        ' break inside the run.
                        For 要素index As Integer = 0 To 被保険者list(保のindex).Count - 1


                            Flag = True
                            If 要素index = 0 Then
                                Flag = True
                            Else
                                Flag = False
                            End If

                            ' Breaks the page in the middle of a long run. The new page's header
                            ' uses the current item, and that item repeats the name.
                            If 現在の被保険者番号 > 最大行 Then
                                pdList = New List(Of c印刷_Cell) '1ページのデータリスト
                                PrintDataListOfList.Add(pdList)
                                現在の被保険者番号 = 1
                                mPage = mPage + 1
                                printHeader(pdList, printWidth, 被保険者list(保のindex).Item(要素index))

                                Flag = True
                            End If

                            ' 過去SN and 過去の支出 count the run's items and add up their monthly prices
                            ' for the subtotal row.
                            printDetail_17(pdList, 被保険者list(保のindex).Item(要素index), printWidth, printService, 現在の被保険者番号, Flag)

                            過去SN = 過去SN + 1
                            過去の支出 = 過去の支出 + 被保険者list(保のindex).Item(要素index).商品価格

                            現在の被保険者番号 += 1
                        Next

                        ' Subtotal row for the run, drawn at the next free row position. The
                        ' counters are then zeroed for the next run.
                        printDetail_17_SUM(pdList, 過去SN, 過去の支出, printWidth, 現在の被保険者番号)
                        過去SN = 0
                        過去の支出 = 0

                        現在の被保険者番号 = 現在の被保険者番号 + 1
                    Next

                    ' Rental footer with the block's total rental price and charge total, placed
                    ' on the block's last page.
                    printDetail_KakinGoukei(pdList, printWidth, pdkey.サービス種類, 0, 0, Is17)

                End If
            End If

            ' Regular row printing, only for non-rental lists. A new page list and header are made
            ' whenever the row counter is back at 1.
            If Is17 = False Then
                For Each DR As i利用者_一覧データ In pdkey.利用者_一覧データ
                    Dim printService As String = Mid(DR.サービス種類, 1, 2)
                    If rindex = 1 Then
                        pdList = New List(Of c印刷_Cell) '1ページのデータリスト
                        PrintDataListOfList.Add(pdList)
                        printHeader(pdList, printWidth, DR)
                    End If
                    ' Picks the row layout by prefix. Codes 21, 24, 32, 37, 33, 35 and 51 print no
                    ' cells but still use up a row position, like any prefix not listed.
                    Select Case printService
                        Case "11", "12", "13", "14", "15", "16", "72", "74", "31", "34", "71", "72", "73", "74", "75", "76", "77", "99", "68", "69", "79", "78"

                            If FCLib.PropRes.DlgJissekiRenzokuPrt Then
                                printDetail_11_12_13_14_15_16_31_71_72_Renzoku(pdList, DR, printWidth, Mid(DR.サービス種類, 1, 2), rindex, cindex)
                            Else
                                printDetail_11_12_13_14_15_16_31_71_72(pdList, DR, printWidth, Mid(DR.サービス種類, 1, 2), rindex, cindex)
                            End If
                        ' Empty case on purpose: these service types produce no row cells.
                        Case "21", "24", "32", "37", "33", "35", "51"
                        Case "61", "A1", "A2", "A3", "A4", "62", "63", "64", "65", "A5", "A6", "A7", "A8", "66"

                            printDetail_61_66(pdList, DR, printWidth, printService, rindex, cindex)


                    End Select
                    ' After the 35th row the counter returns to 1 and the page number goes up. The
                    ' next row then opens a new page whose header shows that number, for example
                    ' "2ページ".
                    rindex = rindex + 1
                    If rindex > mMaxGyo Then
                        rindex = 1
                        mPage = mPage + 1
                    End If


                Next


                ' Footer total on the last page of the block, drawn at a fixed position above the
                ' footer band.
                printDetail_KakinGoukei(pdList, printWidth, pdkey.サービス種類, rindex, cindex, Is17)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Running total of rental monthly prices for the current block. printDetail_17 adds to it and
    ''' the footer prints it.
    ''' </summary>
    Private m合計_用具貸与金額 As Long

#Region " ページヘッダー"
    ''' <summary>
    ''' Adds the page's header and footer cells to pageDataList. It uses id (the first row on the
    ''' page) for the service type, status, user data and support office, mPage for the page number
    ''' and mDetailTop/mFootTop for positions. Cells are chained with CellCopy, so each cell starts
    ''' from the one before, and the order of steps decides where cells land.
    ''' </summary>
    Private Sub printHeader(ByVal pageDataList As List(Of c印刷_Cell), ByVal printWidth As Integer, ByVal id As i利用者_一覧データ)
        Dim left As Integer
        Dim top As Integer
        Dim cell As c印刷_Cell
        Dim strArray(0 To 0) As String
        Dim bkColor As Color = mPrintBackColor_Gray

        Dim sikibetsuCD As String
        Dim comment As String
        Dim hh As String = ""
        Dim a事業所名 As String = ""
        Dim a電話 As String = ""
        Dim cjigyoC As New cCashJigyosyo

        sikibetsuCD = Mid(id.サービス種類, 1, 2)

        comment = "※金額は税込み価格で出力しています。利用者請求計算結果とは税処理分の誤差が生じる場合があります。"

        '1.作成日
        cell = New c印刷_Cell
        pageDataList.Add(cell)
        With cell
            .Copies = 1
            .NoFrame = True
            ' When the configured print date counts as null, a template of blank year, month and
            ' day fields is printed; otherwise the date is printed in Japanese era form.
            If isNullDate(FCLib.PropRes.DlgPrintDate) Then
                .Text1 = Format(FCLib.PropRes.DlgPrintDate, "　　　　年   月   日")
            Else
                .Text1 = d日付関係.和暦YMD(FCLib.PropRes.DlgPrintDate, False)
            End If
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右下
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.下
            .left = printWidth
            .top = 70
            top = .top
            .width = 0
            .height = 0
        End With

        '2.月
        cell = New c印刷_Cell
        pageDataList.Add(cell)
        With cell
            ' The month title comes from the shared base month, shown in Japanese era form from
            ' its first day.
            .Text1 = d日付関係.和暦YM(d日付関係.西暦YM_Int2Date月初(Selected基準年月), False)
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .NoFrame = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左下
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.下
            .left = 10
            .top = top
            .width = 0
            .height = 0
        End With

        ' Only prefix 17 skips these two cells, so 67 pages also get the service-list and status
        ' cells.
        If sikibetsuCD <> "17" Then
            '3,4.②サービス種類毎の一覧
            cell = cell.CellCopy(cell, pageDataList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.下
                .Fontsize = 9
                If FCLib.PropRes.DlgJissekiRenzokuPrt = False Then
                    .Text1 = ""
                End If
                .left = 200
                .width = 220
            End With

            '5.状態
            cell = cell.CellCopy(cell, pageDataList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Fontsize = 10
                .FontColor = Color.Red
                If FCLib.PropRes.DlgJissekiRenzokuPrt = False Then
                    ' In single-user printing, a user whose monthly status is not 確定 gets a red
                    ' 【請求対象外】 marker. Continuous printing never shows it.
                    If id.状態 <> "確定" Then
                        .Text1 = "【請求対象外】"
                    End If
                End If

            End With

        End If
        '3.②サービス種類毎の一覧
        cell = cell.CellCopy(cell, pageDataList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .NoFrame = True
            .Fontsize = 14
            .FontBold = True
            .FontColor = Color.Black
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右下
            ' Service-type title by prefix. A prefix not listed keeps whatever text the copied
            ' cell carried.
            Select Case sikibetsuCD
                Case "11"
                    .Text1 = "訪問介護"
                Case "12"
                    .Text1 = "訪問入浴介護"
                Case "13"
                    .Text1 = "訪問看護"
                Case "14"
                    .Text1 = "訪問リハビリ"
                Case "15"
                    .Text1 = "通所介護"
                Case "16"
                    .Text1 = "通所リハビリ"
                Case "17"
                    .Text1 = "福祉用具貸与"
                Case "21"
                    .Text1 = "短期入所生活"
                Case "61"
                    .Text1 = "介護予防 訪問介護"

                Case "A1"
                    .Text1 = "訪問型サービス(みなし)"
                Case "A2"
                    .Text1 = "訪問型サービス(独自)"
                Case "A3"
                    .Text1 = "訪問型サービス(独自・定率)"
                Case "A4"
                    .Text1 = "訪問型サービス(独自・定額)"

                Case "62"
                    .Text1 = "介護予防 訪問入浴介護"
                Case "63"
                    .Text1 = "介護予防 訪問看護"
                Case "64"
                    .Text1 = "介護予防 訪問リハビリ"
                Case "65"
                    .Text1 = "介護予防 通所介護"

                Case "A5"
                    .Text1 = "通所型サービス(みなし)"
                Case "A6"
                    .Text1 = "通所型サービス(独自)"
                Case "A7"
                    .Text1 = "通所型サービス(独自・定率)"
                Case "A8"
                    .Text1 = "通所型サービス(独自・定額)"

                Case "66"
                    .Text1 = "介護予防 通所リハビリ"
                Case "67"
                    .Text1 = "介護予防 福祉用具貸与"
                Case "68"
                    .Text1 = "小規模多機能（短期利用）"
                Case "69"
                    .Text1 = "予防小規模多機能（短期利用）"
                Case "24"
                    .Text1 = "介護予防 短期入所生活"

                Case "72"
                    .Text1 = "認知症対応型通所介護"
                Case "74"
                    .Text1 = "介護予防 認知症対応型通所介護"
                Case "31"
                    .Text1 = "居宅療養管理指導"
                Case "34"
                    .Text1 = "介護予防 居宅療養管理指導"

                Case "71"
                    .Text1 = "夜間対応型訪問介護"
                Case "73"
                    .Text1 = "小規模多機能型居宅介護"
                Case "75"
                    .Text1 = "介護予防 小規模多機能型居宅介護"

                Case "76"
                    .Text1 = "定期巡回"

                Case "77"
                    .Text1 = "看護小規模多機能型居宅介護"
                Case "78"
                    .Text1 = "地域密着型通所介護"
                Case "79"
                    .Text1 = "看護小規模（短期利用）"
                Case "99"   '保険外
                    .Text1 = "保険外"
            End Select
            .left = 1300
            .width = 0
        End With

        '6.月間実績一覧表
        cell = New c印刷_Cell
        pageDataList.Add(cell)
        With cell
            .NoFrame = True
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .Text1 = "月間実績一覧表"
            ' Non-rental pages are titled with the 利用者 prefix. Rental pages (17 or 67) add the
            ' report marker instead, when the report option is on.
            If sikibetsuCD <> "17" And sikibetsuCD <> "67" Then
                .Text1 = "利用者" & .Text1
            Else
                If FCLib.PropRes.DlgPrintJissekiItiran17 Then
                    .Text1 += "  (実績報告)"
                End If
            End If
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.下
            .left = 500
            .width = printWidth - .left
            .height = 0
            .top = top
        End With

        ' Gray band under the title, copied downward and stretched across the full print width.
        cell = cell.CellCopy(cell, pageDataList, FCLib.en.印刷セル_コピー方向.下, 1)
        With cell
            .BackColor = bkColor
            .NoFrame = True
            .left = left
            .height = 20
            .top = .top + 10
            .width = printWidth
        End With


        ' Rental report pages show the support office instead of a user. It is looked up by its
        ' office number, and the key returned in hh is then used to fetch the full office record.
        If sikibetsuCD = "17" Or sikibetsuCD = "67" Then
            '支援事業所確認
            If FCLib.PropRes.DlgPrintJissekiItiran17 Then


                ' The lookup is given 43 for prefix 17 and 46 for prefix 67 as its first argument.
                Dim s As Integer = 43
                If sikibetsuCD = "67" Then
                    s = 46
                End If

                Dim rec As Boolean
                Dim syozoku As Boolean
                Dim t住所 As String = ""
                Dim tTEL As String = ""
                mCashManager.Get_サービス事業所情報_JigyosyoNo(s, id.支援事業所番号, hh, a事業所名, syozoku, t住所, tTEL, True)

                cjigyoC = mCashManager.Get_サービス事業所情報_PK_Key(hh)

                '７，事業所名
                cell = cell.CellCopy(cell, pageDataList, FCLib.en.印刷セル_コピー方向.下, 1)
                With cell
                    .BackColor = Color.White
                    .FontName = "ＭＳ ゴシック"
                    If a事業所名 = vbNullString Then
                        a事業所名 = ""
                    End If
                    ' Names of 20 characters or more get a smaller font. Names of 25 or more are
                    ' split by MakeSentence at 25 characters, and the first two parts go on two
                    ' lines with " 様" after the second.
                    If a事業所名.Length >= 20 Then
                        .Fontsize = 10

                    Else
                        .Fontsize = 13
                    End If
                    .FontBold = True
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左下
                    .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央


                    If a事業所名.Length >= 25 Then
                        strArray = MakeSentence(a事業所名, 25, vbNewLine, False)
                        ' ReDim Preserve guarantees indexes 1 and 2 exist, so a split result with
                        ' fewer parts gives empty text instead of an index error.
                        ReDim Preserve strArray(2)
                        .Text1 = strArray(1)
                        .Text2 = strArray(2) & " 様"
                    Else
                        .Text1 = " " & a事業所名 & " 様"
                    End If

                    .width = 1000
                    .height = 70
                End With

                '事業所番号,TEL
                cell = cell.CellCopy(cell, pageDataList, FCLib.en.印刷セル_コピー方向.右, 1)
                With cell
                    .Fontsize = 9
                    .FontBold = False
                    .Text1 = "事業所番号：" & cjigyoC.事業所番号 & "  　　" & "ＴＥＬ：" & cjigyoC.TEL
                    ' Half height on the right of the name cell. The office number and telephone
                    ' take the upper half, and the address cell copied below takes the lower half.
                    .height = .height / 2
                    .top = .top + 10
                End With

                '事業所所在地
                cell = cell.CellCopy(cell, pageDataList, FCLib.en.印刷セル_コピー方向.下, 1)
                With cell
                    .Text1 = "住所："
                    If cjigyoC.住所_郵便番号 <> "" Then
                        .Text1 = .Text1 & "〒" & cjigyoC.住所_郵便番号 & " "
                    End If
                    ' The four address parts are joined and cut to the first 45 characters.
                    .Text1 = .Text1 & Mid((cjigyoC.住所_都道府県 + cjigyoC.住所_市区町村 + cjigyoC.住所_その他 + cjigyoC.住所_その他2), 1, 45) '50byte
                End With
            End If
        Else
            '-------------------------------------------------------------------
            '利用者情報
            cell = cell.CellCopy(cell, pageDataList, FCLib.en.印刷セル_コピー方向.下, 1)
            With cell
                .BackColor = Color.White
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 13
                .FontBold = True
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左下
                ' Single-user printing shows the user's name, numbers and address. Continuous
                ' printing leaves them blank, because each row carries its own user, and moves the
                ' name cell up by 70.
                If FCLib.PropRes.DlgJissekiRenzokuPrt = False Then
                    .Text1 = " " & id.利用者名 & " 様"
                Else
                    .top = .top - 70
                End If

                .width = 500
                .height = 70
            End With


            cell = cell.CellCopy(cell, pageDataList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Fontsize = 9
                .FontBold = False
                If FCLib.PropRes.DlgJissekiRenzokuPrt = False Then
                    .Text1 = "保険者番号：" & id.保険者番号 & "  " & "被保険者番号：" & id.被保険者番号
                End If
                .height = .height / 2
                .top = .top + 10
            End With

            cell = cell.CellCopy(cell, pageDataList, FCLib.en.印刷セル_コピー方向.下, 1)
            With cell
                If FCLib.PropRes.DlgJissekiRenzokuPrt = False Then
                    .Text1 = "住所：" & id.住所 & "  " & "ＴＥＬ：" & id.TEL
                End If
            End With
        End If


        ' Page number right-aligned just above the detail area. Rental pages without the report
        ' option place it 60 above, all others 20 above.
        cell = New c印刷_Cell
        pageDataList.Add(cell)
        With cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .NoFrame = True
            .Text1 = mPage & "ページ"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右下

            .left = printWidth
            .width = 0
            If (sikibetsuCD = "17" Or sikibetsuCD = "67") And FCLib.PropRes.DlgPrintJissekiItiran17 = False Then
                .top = mDetailTop - 60
            Else
                .top = mDetailTop - 20
            End If
        End With

        'コメント枠
        cell = New c印刷_Cell
        ' Footer band at mFootTop with gray background, across the width from 10 to the right
        ' edge.
        pageDataList.Add(cell)
        With cell
            .BackColor = bkColor
            .NoFrame = True
            .top = mFootTop
            .left = 10
            .width = printWidth - .left
            .height = 20
        End With

        cell = cell.CellCopy(cell, pageDataList, FCLib.en.印刷セル_コピー方向.下, 1)
        With cell
            'サービス名称
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .BackColor = Color.White
            .left = .left + 50
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左下
            ' The company data object is indexed by the service prefix to get the service label
            ' shown under the band.
            .Text1 = mCashManager.Get自社情報()(sikibetsuCD)
            .top = .top + 10
            .height = 30
            .width = 170
        End With

        '事業所TEL,FAX
        cjigyoC = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.Get自社情報().自己_PK_事業者リスト(sikibetsuCD))
        ' The own office for this prefix is looked up through the company's per-prefix office key
        ' list, and its telephone and fax are printed next to the office name.
        cell = cell.CellCopy(cell, pageDataList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .Fontsize = 9
            .Text1 = mCashManager.Get自社情報().自己_事業所名称リスト(sikibetsuCD) & " TEL:" & cjigyoC.TEL & " FAX:" & cjigyoC.FAX
        End With

        ' Two copies place the comment cell right and then below the office line. The comment is
        ' right-aligned at the page edge.
        cell = cell.CellCopy(cell, pageDataList, FCLib.en.印刷セル_コピー方向.右, 1)
        cell = cell.CellCopy(cell, pageDataList, FCLib.en.印刷セル_コピー方向.下, 1)

        With cell
            'コメント
            .Fontsize = 8
            .Text1 = comment
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右下
            .left = printWidth
            .width = 0
        End With


    End Sub

    ''' <summary>
    ''' Shortens text to about strLength bytes as counted by ByteLengthFromString, and adds "…" when
    ''' it is cut. Characters are appended until the count reaches strLength − 2. With one byte per
    ''' character, 19 letters and a limit of 16 give the first 14 letters plus "…".
    ''' </summary>
    Private Function getShortenString(ByVal value As String, ByVal strLength As Integer) As String
        Dim resultString As String = value
        If FCLib.fc.s文字関係.ByteLengthFromString(resultString) <= strLength Then
            Return resultString
        End If

        Dim sb As New System.Text.StringBuilder
        For index As Integer = 0 To resultString.Length - 1
            If FCLib.fc.s文字関係.ByteLengthFromString(sb.ToString) >= strLength - 2 Then
                Exit For
            End If
            sb.Append(resultString(index))
        Next
        sb.Append("…")

        Return sb.ToString
    End Function

#End Region

#Region " ページデータ"
    ''' <summary>
    ''' Adds one detail row for the regular layout, and the column header row when stIdx is 1. The
    ''' row sits at position stIdx on the page. The row's charges and travel fee are added to
    ''' mGokeiKakin, and for non-insurance rows the non-insurance amount is added as well.
    ''' </summary>
    Private Sub printDetail_11_12_13_14_15_16_31_71_72(ByVal pdList As List(Of c印刷_Cell), ByVal ItiranData As i利用者_一覧データ, ByVal printWidth As Integer, ByVal syurui As String, ByRef stIdx As Integer, ByRef edIdx As Integer)
        syurui = Mid(syurui, 1, 2)
        Dim cell As New c印刷_Cell
        Dim CellOld As c印刷_Cell
        Dim cell2 As c印刷_Cell

        Dim left As Integer
        Dim top As Integer
        Dim idxStart As Integer
        Dim strArray(0 To 0) As String

        ' Column widths: c1 date, c2 time, c7 service text, c3+c4 staff, c5 per charge-item name,
        ' c6 for the amount cell that overlaps the end of each name cell. The last column always
        ' stretches to printWidth.
        Dim c1 As Integer = 150
        Dim c2 As Integer = 210
        Dim c5 As Integer = 340 '275			不一致用
        Dim c6 As Integer = 110
        Dim c3 As Integer = 462
        Dim c4 As Integer = 160
        Dim c7 As Integer = 538


        ' One third of the staff width, CInt(462 / 3) = 154. It is used for each of the three
        ' day-service flag columns and for the multi-function category column.
        Dim x3_3special As Integer = CInt(c3 / 3)

        Dim w3workplace As Integer = x3_3special


        ' Bath visits (12) show only two charge items, so the staff column takes the width of the
        ' missing third item: 462 + 340 = 802.
        If syurui = "12" Then
            c3 += c5
        End If

        ' Every row position comes from mDetailTop, so PrintItiran must set it before the first
        ' row is built.
        Dim detailTop As Integer = mDetailTop
        Dim detailLeft As Integer = 10
        Dim detailHeight As Integer = 40


        ' Row 1 of a page first draws the column headers. cell2 keeps the first header cell, which
        ' the date cell below is copied from.
        If stIdx = 1 Then

            cell = New c印刷_Cell
            pdList.Add(cell)
            With cell
                .Text1 = "日付"
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .FontBold = False
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .left = detailLeft
                .top = detailTop
                .width = c1
                .height = detailHeight
            End With


            cell2 = cell
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Text1 = "時間"
                .width = c2
            End With


            ' Multi-function types (73/75/77) widen the service text by two of the 154-wide slots,
            ' because they show one category column in place of the staff column.
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Text1 = "サービス内容"

                Select Case syurui
                    Case "73", "75", "77"
                        .width = c7 + x3_3special * 2
                    Case Else
                        .width = c7
                End Select
            End With

            ' The day-service types 15, 72, 74 and 78 use three flag columns (training, bath,
            ' pickup reduction) instead of staff. Type 16 uses short-term intensive, bath and
            ' pickup reduction. Type 99 uses an amount column plus a calculation-unit column.
            If syurui = "15" Or syurui = "72" Or syurui = "74" Or syurui = "78" Then
                cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With cell
                    .Text1 = "機能訓練"
                    .width = w3workplace
                End With
                cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With cell
                    .Text1 = "入浴介助"
                End With
                cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With cell
                    .Text1 = "送迎減算"
                End With

            ElseIf syurui = "16" Then

                cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With cell
                    .Text1 = "短期集中"
                    .width = w3workplace
                End With
                cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With cell
                    .Text1 = "入浴介助"
                End With
                cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With cell
                    .Text1 = "送迎減算"
                End With

            ElseIf syurui = "99" Then
                cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With cell
                    .Text1 = "金額"
                    .width = 400
                End With
            Else
                Select Case syurui
                    Case "73", "75", "77"
                        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                        With cell
                            .Text1 = "ｻｰﾋﾞｽ種別"
                            .width = x3_3special
                        End With
                    Case Else
                        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                        With cell
                            .Text1 = "実施担当者"
                            .width = c3
                            If syurui <> "99" Then
                                .width = .width + c4
                            End If
                        End With

                End Select
            End If
            If syurui = "99" Then
                cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With cell
                    .Text1 = "計算単位"
                    .width = c4 '保険外
                End With
            End If

            ' Charge item headers. Type 12 omits the third item, and the row part below matches
            ' that.
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Text1 = "課金項目１"
                .width = c5
            End With
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Text1 = "課金項目２"
                .width = c5
            End With
            If syurui <> "12" Then
                cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With cell
                    .Text1 = "課金項目３"
                    .width = c5
                End With
            End If
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Text1 = "他の課金"
                .width = printWidth - .left
            End With

            ' A bold frame (FrameBold 6) is copied to the lower right of the first header cell and
            ' stretched to the right edge.
            cell = cell.CellCopy(cell2, pdList, FCLib.en.印刷セル_コピー方向.右下, 1)
            With cell
                .FrameBold = 6
                .width = printWidth - .left
            End With
        Else
            ' Rows after the first get an invisible, unframed anchor at the detail top, so the
            ' date cell can be copied down from it like from a header cell.
            cell2 = New c印刷_Cell
            pdList.Add(cell2)
            With cell2
                .NoFrame = True
                .Text1 = ""
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .FontBold = False
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .left = detailLeft
                .top = detailTop
                .width = c1
                .height = detailHeight
            End With

        End If

        ' Date cell, for example "5日" followed by the weekday. It is copied below the anchor and
        ' then moved down by 40 × (stIdx − 1). For stIdx 3 it lands 80 below the row 1 position.
        cell = cell.CellCopy(cell2, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With cell
            .NoFrame = False
            .Fontsize = 9
            .Text1 = fc.d日付関係.日付D(ItiranData.開始時間) & "日" & fc.d日付関係.曜日_カッコつき1文字(ItiranData.開始時間)
            .height = detailHeight

            If stIdx > 1 Then
                .top = .top + (detailHeight * (stIdx - 1))
            End If

        End With


        ' Tracks a run of rows for frame drawing. top and left (which here stores a height) record
        ' where the current run starts. idxStart is the cell index where merging would begin.
        If stIdx = 1 Then
            top = cell.top
            left = cell.height

            idxStart = pdList.Count
        Else


            ' When the anchor's text differs from the new date text, a hidden cell with FrameBold
            ' 4 is added over the previous run's area and a new run starts here. Otherwise the
            ' cells from idxStart are merged into one and the run's height grows.
            If cell2.Text1 <> cell.Text1 Then
                'ブレイク
                CellOld = New c印刷_Cell
                pdList.Add(CellOld)
                With CellOld
                    .noShow = True
                    .FrameBold = 4
                    .left = detailLeft
                    .top = top
                    .width = printWidth - .left
                    .height = left
                End With


                top = cell.top
                left = cell.height

                idxStart = pdList.Count - 1
            Else
                cell = cell.CellMerge(pdList, idxStart, pdList.Count, False)
                left = cell.height
            End If
        End If

        ' cell2 now refers to the date cell. The time cell below aligns its bottom with it when
        ' the copied height is larger than one row.
        cell2 = cell

        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左下

            ' Decides whether the time is printed. Short-stay multi-function types never print it.
            ' Multi-function types skip it for stay, special-instruction reduction, medical
            ' daily-rate reduction, initial-addition and end-of-life categories. 定期巡回 skips it for
            ' 初期, 通所利用, or 同一建物 together with 日割. Type 71 skips it when no category is set.
            Dim iSrv As Integer = fc.ToInt(ItiranData.サービス種類, False)
            Dim eSrv As en.小規模多機能サービス種別 = fc.ToInt(ItiranData.S7X_小規模多機能_サービス種別, False)
            Dim is時間印刷 As Boolean = True
            Select Case iSrv
                Case 68, 69, 79
                    is時間印刷 = False
                Case 73, 75, 77
                    If en.小規模多機能サービス種別.宿泊 = eSrv OrElse
                   en.小規模多機能サービス種別.訪問看護特別指示減算 = eSrv OrElse
                   en.小規模多機能サービス種別.医療訪問看護減算日割 = eSrv OrElse
                   en.小規模多機能サービス種別.初期加算 = eSrv OrElse
                   en.小規模多機能サービス種別.看取り = eSrv Then
                        is時間印刷 = False
                    End If
                Case 76
                    If InStr(ItiranData.サービス名称, "初期") > 0 OrElse InStr(ItiranData.サービス名称, "通所利用") > 0 Then
                        is時間印刷 = False
                    ElseIf InStr(ItiranData.サービス名称, "同一建物") > 0 Then
                        If InStr(ItiranData.サービス名称, "日割") > 0 Then
                            is時間印刷 = False
                        End If
                    End If
                Case 71
                    If eSrv = en.小規模多機能サービス種別.未定義 Then
                        is時間印刷 = False
                    End If
            End Select
            ' A service name containing 乗降 prints only the start time. All other rows print
            ' "start～end".
            If is時間印刷 Then

                .Text1 = fc.d日付関係.時間HM(ItiranData.開始時間, False)
                If InStr(ItiranData.サービス名称, "乗降") = 0 Then
                    .Text1 += "～" & fc.d日付関係.時間HM(ItiranData.終了時間, False)
                End If
            End If

            ' Once-per-visit non-insurance charges show no time, whatever was decided above.
            If Val(ItiranData.サービス種類) = 99 And ItiranData.Is保険外_1回単位 Then
                .Text1 = ""
            End If

            .width = c2
            ' A merged date cell can be taller than one row. The time cell is then moved so that
            ' its bottom lines up with the bottom of the date cell, and its height is set back to
            ' 40.
            If .height > detailHeight Then

                .top = cell2.top + cell2.height - detailHeight

            End If
            .height = detailHeight

        End With


        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .FontName = "ＭＳ Ｐゴシック"
            .Text1 = ItiranData.サービスコード & " " & ItiranData.サービス名称

            Select Case syurui
                Case "73", "75", "77"
                    .width = c7 + x3_3special * 2
                Case Else
                    .width = c7
            End Select

        End With
        ' Flag columns for day services. The bath column prints あり when the stored value starts
        ' with "2". The pickup reduction column maps the first digit 1–4 to text, and any other
        ' value leaves the text that the copied cell carried.
        If syurui = "15" Or syurui = "72" Or syurui = "74" Or syurui = "78" Then
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Fontsize = 8
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .Text1 = ItiranData.通所_機能訓練_印字_値

                .width = w3workplace
            End With
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                If Mid(ItiranData.入浴, 1, 1) = "2" Then
                    .Text1 = "あり"
                Else
                    .Text1 = "なし"
                End If
            End With
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                '・「1:なし」の場合　　　　　　   -> なし
                '・「2:迎えのみ」の場合　　       -> 迎えのみ
                '・「3:送りのみ」の場合　　       -> 送りのみ
                '・「4:送迎（乗降）」の場合　　   -> 送迎

                If Mid(ItiranData.送迎減算, 1, 1) = "1" Then
                    .Text1 = "なし"
                ElseIf Mid(ItiranData.送迎減算, 1, 1) = "2" Then
                    .Text1 = "迎えのみ"
                ElseIf Mid(ItiranData.送迎減算, 1, 1) = "3" Then
                    .Text1 = "送りのみ"
                ElseIf Mid(ItiranData.送迎減算, 1, 1) = "4" Then
                    .Text1 = "送迎"
                End If
            End With
        ElseIf syurui = "16" Then
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Fontsize = 8
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                '短期集中	 「1:なし」or「2:あり」を印字する
                If Mid(ItiranData.短期集中個別リハビリ実施加算, 1, 1) = "2" Then
                    .Text1 = "あり"
                Else
                    .Text1 = "なし"
                End If
                .width = w3workplace
            End With
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                If Mid(ItiranData.入浴, 1, 1) = "2" Then
                    .Text1 = "あり"
                Else
                    .Text1 = "なし"
                End If
            End With
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell

                ' 送迎減算	「1:なし」「2:迎えのみ」「3:送りのみ」「4:送迎（乗降）」を印字する
                If Mid(ItiranData.送迎減算, 1, 1) = "1" Then
                    .Text1 = "なし"
                ElseIf Mid(ItiranData.送迎減算, 1, 1) = "2" Then
                    .Text1 = "迎えのみ"
                ElseIf Mid(ItiranData.送迎減算, 1, 1) = "3" Then
                    .Text1 = "送りのみ"
                ElseIf Mid(ItiranData.送迎減算, 1, 1) = "4" Then
                    .Text1 = "送迎"
                End If

            End With

        Else

            ' Multi-function category: "1" 通所, "2" 訪問 (訪問介護 when the compound-service edition is
            ' licensed), "3" 宿泊, 6 訪問看護, 7 看取り. Type 99 shows the amount instead, and every other
            ' type lists up to three staff names.
            Select Case syurui
                Case "73", "75", "77"
                    cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                    With cell
                        .Fontsize = 8
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                        If Mid(ItiranData.S7X_小規模多機能_サービス種別, 1, 1) = "1" Then
                            .Text1 = "通所"
                        ElseIf Mid(ItiranData.S7X_小規模多機能_サービス種別, 1, 1) = "2" Then
                            If fc_.Is複合型サービス版_認証済み Then

                                .Text1 = "訪問介護"
                            Else
                                .Text1 = "訪問"
                            End If
                        ElseIf Mid(ItiranData.S7X_小規模多機能_サービス種別, 1, 1) = "3" Then
                            .Text1 = "宿泊"
                        ElseIf fc.ToInt(ItiranData.S7X_小規模多機能_サービス種別, False) = 6 Then
                            .Text1 = "訪問看護"
                        ElseIf fc.ToInt(ItiranData.S7X_小規模多機能_サービス種別, False) = 7 Then
                            .Text1 = "看取り"
                        End If
                        .width = x3_3special
                    End With

                Case "99"
                    cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                    With cell
                        .Fontsize = 8
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左下
                        ' Once-per-visit or per-visit-price charges print the stored amount.
                        ' Time-based charges are calculated from start, end and service code, and
                        ' a unit count other than 1 is shown as "(unit price 円 × units)". Either
                        ' amount is added to mGokeiKakin here, on top of the charge total added at
                        ' the end.
                        If ItiranData.Is保険外_1回単位 Or ItiranData.Is保険外_都度金額 Then
                            .Text1 = CStr(ItiranData.保険外_金額) & " 円"
                            mGokeiKakin += ItiranData.保険外_金額
                        Else
                            Dim kakin As Integer
                            Dim tani As Integer
                            c吹き出し_月間_99_保険外.Calc金額(ItiranData.開始時間, ItiranData.終了時間, ItiranData.サービスコード, kakin, tani)
                            .Text1 = (Val(kakin)) & " 円　"
                            If tani <> 1 Then
                                .Text1 += "（ " & CStr(ItiranData.保険外_金額) & "　円　× " & CStr(tani) & "）"
                            End If
                            mGokeiKakin += kakin

                        End If

                        .width = 400
                    End With

                Case Else
                    cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                    With cell
                        .Fontsize = 7
                        .Text1 = ItiranData.担当者名(1)

                        ' A slot holding " " means the staff ID had no name, so it gets no comma.
                        ' Slot 4 is never printed here.
                        If ItiranData.担当者名(2) <> " " Then
                            .Text1 += "," & ItiranData.担当者名(2)
                        End If
                        If ItiranData.担当者名(3) <> " " Then
                            .Text1 += "," & ItiranData.担当者名(3)
                        End If
                        .width = c3
                        If syurui <> "99" Then
                            .width += c4
                        End If
                    End With

            End Select

        End If

        '２－３
        If syurui = "99" Then
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                If ItiranData.保険外_刻み単位 <> "" Then
                    .Text1 = (ItiranData.保険外_刻み単位) & "分"
                End If
                .width = c4
            End With
        End If

        ' The non-insurance calculation unit is printed in minutes when a step unit is set.
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左下
            ' Charge names are cut to 16 bytes with "…" so they fit the 340-wide cell, which is
            ' shared with the amount cell that overlaps it.
            .Text1 = getShortenString(ItiranData.課金名称リスト(1), 16)
            .width = c5
        End With

        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            If ItiranData.課金金額リスト(1) <> 0 Then
                ' Right(…, 6) keeps the last six characters. 1200 gives "\1,200", while 12000
                ' gives "12,000" and the yen sign drops off. A zero amount leaves the cell blank.
                .Text1 = Right(Space(6) & "\" & Format(ItiranData.課金金額リスト(1), "#,###"), 6)
            End If
            ' The amount cell is pulled back 110 so it sits over the right end of the name cell
            ' instead of taking a new column.
            .left = .left - c6
            .width = c6
        End With

        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .Text1 = getShortenString(ItiranData.課金名称リスト(2), 16)
            .width = c5
        End With

        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            If ItiranData.課金金額リスト(2) <> 0 Then
                .Text1 = Right(Space(6) & "\" & Format(ItiranData.課金金額リスト(2), "#,###"), 6)
            End If
            .left = .left - c6
            .width = c6
        End With

        '３－３
        If syurui <> "12" Then
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 7
                .Text1 = getShortenString(ItiranData.課金名称リスト(3), 16)
                .width = c5
            End With

            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                If ItiranData.課金金額リスト(3) <> 0 Then
                    .Text1 = Right(Space(6) & "\" & Format(ItiranData.課金金額リスト(3), "#,###"), 6)
                End If
                .left = .left - c6
                .width = c6
            End With
        End If


        '4.項目
        Dim a As Long
        '２－５の他の課金の合計

        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右下
            ' The last column sums every charge slot not shown separately: slots 3–9 for type 12,
            ' which shows two items, and 4–9 for the rest. Zero leaves the cell blank.
            If syurui = "12" Then



                For i2 As Integer = 3 To 9
                    a = a + ItiranData.課金金額リスト(i2)
                Next


            Else

                For i2 As Integer = 4 To 9
                    a = a + ItiranData.課金金額リスト(i2)
                Next
            End If
            If a <> 0 Then
                .Text1 = Right(Space(7) & "\" & Format(a, "##,###"), 7) & " "
            End If

            .width = printWidth - .left
        End With

        ' The row total for the block footer is slots 1–9 plus the travel and pickup fee, whether
        ' or not each slot was shown.
        Dim total As Long = 0
        For i3 As Integer = 1 To 9
            total = total + ItiranData.課金金額リスト(i3)
        Next

        total += FCLib.mAdo.Null2Int(ItiranData.交通費送迎費)
        mGokeiKakin += total
    End Sub

#End Region

#Region " ページデータ(予防)"
    ''' <summary>
    ''' Adds one detail row for preventive and community types (61–66 and A1–A8), and the column
    ''' headers on row 1. In continuous printing the first column is the user's name and the date
    ''' moves to the second column, and only two charge items are shown. The row's charges and
    ''' travel fee are added to mGokeiKakin.
    ''' </summary>
    Private Sub printDetail_61_66(ByVal pdList As List(Of c印刷_Cell), ByVal ItiranData As i利用者_一覧データ, ByVal printWidth As Integer, ByVal syurui As String, ByRef stIdx As Integer, ByRef edIdx As Integer)
        Dim cell As New c印刷_Cell
        Dim CellOld As c印刷_Cell
        Dim cell2 As c印刷_Cell

        Dim prevHeight As Integer
        Dim top As Integer
        Dim idxStart As Integer
        Dim strArray(0 To 0) As String

        ' c01 is the width of the user-name column, used only in continuous printing. The other
        ' widths match the regular layout.
        Dim c01 As Integer = 300
        Dim c1 As Integer = 150
        Dim c2 As Integer = 210
        Dim c5 As Integer = 340
        Dim c6 As Integer = 110
        Dim c7 As Integer = 538
        Dim c3 As Integer = 462
        Dim x3_3special As Integer = CInt(c3 / 3)
        Dim c4 As Integer = 160

        Dim detailTop As Integer = mDetailTop
        Dim detailLeft As Integer = 10
        Dim detailHeight As Integer = 40

        If stIdx = 1 Then
            If FCLib.PropRes.DlgJissekiRenzokuPrt Then
                cell = New c印刷_Cell
                pdList.Add(cell)
                With cell
                    .Text1 = "利用者"
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 9
                    .FontBold = False
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                    .left = detailLeft
                    .top = detailTop
                    .width = c01
                    .height = detailHeight
                End With
                cell2 = cell
                cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With cell
                    .Text1 = "日付"
                    .width = c1
                End With
            Else
                cell = New c印刷_Cell
                pdList.Add(cell)
                With cell
                    .Text1 = "日付"
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 9
                    .FontBold = False
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                    .left = detailLeft
                    .top = detailTop
                    .width = c1
                    .height = detailHeight
                End With
                cell2 = cell
            End If

            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Text1 = "時間"
                .width = c2
            End With

            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Text1 = "サービス内容"
                .width = c7
            End With

            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Text1 = "実施担当者"
                .width = c3 + c4
            End With

            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Text1 = "課金項目１"
                .width = c5
            End With

            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Text1 = "課金項目２"
                .width = c5
            End With

            ' The third charge item is shown only for types other than 12, and only outside
            ' continuous printing. The "other charges" sum below follows the same condition.
            If syurui <> "12" And FCLib.PropRes.DlgJissekiRenzokuPrt = False Then
                cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With cell
                    .Text1 = "課金項目３"
                    .width = c5
                End With
            End If

            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Text1 = "他の課金"
                .width = printWidth - .left
            End With

            cell = cell.CellCopy(cell2, pdList, FCLib.en.印刷セル_コピー方向.右下, 1)
            With cell
                .FrameBold = 6
                .width = printWidth - .left
            End With
        Else
            cell2 = New c印刷_Cell
            pdList.Add(cell2)
            With cell2
                .NoFrame = True
                .Text1 = ""
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .FontBold = False
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .left = detailLeft
                .top = detailTop
                .width = c1
                .height = detailHeight
            End With
        End If

        ' The first data cell is copied down from the anchor. It holds the user's name in
        ' continuous printing and the day and weekday otherwise, and is placed at row stIdx the
        ' same way as in the regular layout.
        cell = cell.CellCopy(cell2, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With cell
            .NoFrame = False
            .Fontsize = 9
            If FCLib.PropRes.DlgJissekiRenzokuPrt Then
                .Text1 = mCashManager.Get利用者情報(ItiranData.FK_利用者).simei
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左下
                .width = c01
            Else
                .Text1 = fc.d日付関係.日付D(ItiranData.開始時間) & "日" & fc.d日付関係.曜日_カッコつき1文字(ItiranData.開始時間)
                .width = c1
            End If
            .height = detailHeight

            If stIdx > 1 Then
                .top = .top + (detailHeight * (stIdx - 1))
            End If
        End With

        If stIdx = 1 Then
            top = cell.top
            prevHeight = cell.height

            idxStart = pdList.Count
        Else
            If cell2.Text1 <> cell.Text1 Then
                'ブレイク
                CellOld = New c印刷_Cell
                pdList.Add(CellOld)
                With CellOld
                    .noShow = True
                    .FrameBold = 4
                    .left = detailLeft
                    .top = top
                    .width = printWidth - .left
                    .height = prevHeight
                End With

                top = cell.top
                prevHeight = cell.height

                idxStart = pdList.Count - 1
            Else
                cell = cell.CellMerge(pdList, idxStart, pdList.Count, False)
                prevHeight = cell.height
            End If
        End If

        cell2 = cell

        ' In continuous printing the date gets its own cell, bottom-aligned to a possibly merged
        ' name cell.
        If FCLib.PropRes.DlgJissekiRenzokuPrt Then
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .Text1 = fc.d日付関係.日付D(ItiranData.開始時間) & "日" & fc.d日付関係.曜日_カッコつき1文字(ItiranData.開始時間)
                .width = c1
                If .height > detailHeight Then
                    .top = cell2.top + cell2.height - detailHeight
                End If
                .height = detailHeight
            End With
        End If

        ' Time cell. Unlike the regular layout, it always prints the time, dropping the end time
        ' only for 乗降 services. Its height is adjusted only outside continuous printing.
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左下
            .Text1 = fc.d日付関係.時間HM(ItiranData.開始時間, False)
            If InStr(ItiranData.サービス名称, "乗降") = 0 Then
                .Text1 += "～" & fc.d日付関係.時間HM(ItiranData.終了時間, False)
            End If
            .width = c2
            If FCLib.PropRes.DlgJissekiRenzokuPrt = False Then
                .width = c2
                If .height > detailHeight Then
                    .top = cell2.top + cell2.height - detailHeight
                End If
                .height = detailHeight
            End If
        End With

        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .FontName = "ＭＳ Ｐゴシック"
            ' Code and service name are cut to 35 half-width characters by Mid_半角文字数指定 so they fit
            ' the 538 width.
            .Text1 = fc.s文字関係.Mid_半角文字数指定(ItiranData.サービスコード & " " & ItiranData.サービス名称, 35, True)
            .width = c7
        End With

        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .Fontsize = 7
            .Text1 = ItiranData.担当者名(1)
            If ItiranData.担当者名(2) <> " " Then
                .Text1 += "," & ItiranData.担当者名(2)
            End If
            If ItiranData.担当者名(3) <> " " Then
                .Text1 += "," & ItiranData.担当者名(3)
            End If
            .width = c3 + c4
        End With

        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左下
            .Text1 = ItiranData.課金名称リスト(1)
            .width = c5
        End With

        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            If ItiranData.課金金額リスト(1) <> 0 Then
                .Text1 = Right(Space(6) & "\" & Format(ItiranData.課金金額リスト(1), "#,###"), 6)
            End If
            .left = .left - c6
            .width = c6
        End With

        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .Text1 = ItiranData.課金名称リスト(2)
            .width = c5
        End With

        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            If ItiranData.課金金額リスト(2) <> 0 Then
                .Text1 = Right(Space(6) & "\" & Format(ItiranData.課金金額リスト(2), "#,###"), 6)
            End If
            .left = .left - c6
            .width = c6
        End With

        ' The third charge item is not shortened here, unlike in the regular layout.
        If syurui <> "12" And FCLib.PropRes.DlgJissekiRenzokuPrt = False Then
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 7
                .Text1 = ItiranData.課金名称リスト(3)
                .width = c5
            End With

            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                If ItiranData.課金金額リスト(3) <> 0 Then
                    .Text1 = Right(Space(6) & "\" & Format(ItiranData.課金金額リスト(3), "#,###"), 6)
                End If
                .left = .left - c6
                .width = c6
            End With
        End If

        '他の課金の合計
        Dim a As Long
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右下
            ' "Other charges" covers slots 4–9 when three items are shown, and slots 3–9 when only
            ' two are shown.
            If syurui <> "12" And FCLib.PropRes.DlgJissekiRenzokuPrt = False Then
                For i2 As Integer = 4 To 9
                    a = a + ItiranData.課金金額リスト(i2)
                Next
            Else
                For i2 As Integer = 3 To 9
                    a = a + ItiranData.課金金額リスト(i2)
                Next
            End If
            If a <> 0 Then
                .Text1 = Right(Space(7) & "\" & Format(a, "##,###"), 7) & " "
            End If

            .width = printWidth - .left
        End With

        ' The footer total uses all slots 1–9 plus the travel fee, independent of the shown
        ' columns.
        Dim total As Long = 0
        For i3 As Integer = 1 To 9
            total = total + ItiranData.課金金額リスト(i3)
        Next

        total += FCLib.mAdo.Null2Int(ItiranData.交通費送迎費)
        mGokeiKakin += total
    End Sub

#End Region

#Region "  小計 "
    ''' <summary>
    ''' Subtotal row for one insured person's rental items, placed at row stIdx. It shows "計 nn品目"
    ''' (count padded to two half-width characters) and the price total in currency format, which
    ''' follows the current culture.
    ''' </summary>
    Private Sub printDetail_17_SUM(ByVal pdList As List(Of c印刷_Cell), ByVal cnt福祉用具 As Integer, ByVal sum福祉用具 As Long, ByVal printWidth As Integer, ByRef stIdx As Integer)

        Dim cell As New c印刷_Cell
        Dim strArray(0 To 0) As String

        Dim c17_1 As Integer = 230
        Dim c17_2 As Integer = 320
        Dim c17_3 As Integer = 130
        Dim c17_4 As Integer = 230
        Dim c17_5 As Integer = 90
        Dim c17_6 As Integer = 270
        Dim c17_11 As Integer = 150
        Dim c17_12 As Integer = 360
        Dim c17_13 As Integer = 340 '275			不一致用
        Dim c17_14 As Integer = 110
        Dim c17_15 As Integer = 160
        Dim c17_16 As Integer = 770

        Dim detailTop As Integer = mDetailTop
        Dim detailLeft As Integer = 10
        Dim detailHeight As Integer = 40


        ' A blank, unframed spacer 230 + 320 + 230 = 780 wide, so the count begins roughly under
        ' the day-count column.
        cell = New c印刷_Cell
        pdList.Add(cell)
        With cell
            .NoFrame = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左下
            .Text1 = ""
            .width = c17_1 + c17_2 + c17_4
            .left = detailLeft
            ' The subtotal sits at detailTop + 40 × stIdx, which is the next row position after
            ' the last item drawn.
            .top = detailTop + (detailHeight * stIdx)
            .height = detailHeight
        End With

        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            ' Width 90 + 270 − 150 = 210, covering the day-count column and part of the item-type
            ' column.
            .Text1 = "計 " & fc.s文字関係.To文字列_半角文字数桁固定(cnt福祉用具.ToString, 2, False) & "品目"
            .width = c17_5 + c17_6 - 150
            .height = detailHeight
        End With

        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右下
            ' The price total is placed in a cell 150 + 134 = 284 wide, right-aligned.
            .Text1 = "計 " & fc.s文字関係.To文字列_半角文字数桁固定(sum福祉用具.ToString("C"), 8, False)
            .width = c17_11 + 134
        End With

    End Sub

#End Region

#Region " ページデータ"
    ''' <summary>
    ''' Adds one rental item row, and the column headers when stIdx is 1. Name and insurer numbers
    ''' appear only when NameVisible is True. The item's monthly price goes to m合計_用具貸与金額, and its
    ''' charges and travel fee go to mGokeiKakin.
    ''' </summary>
    Private Sub printDetail_17(ByVal pdList As List(Of c印刷_Cell), ByVal ItiranData As i利用者_一覧データ, ByVal printWidth As Integer, ByVal syurui As Integer, ByRef stIdx As Integer, ByRef NameVisible As Boolean)

        Dim cell As New c印刷_Cell
        Dim CellOld As c印刷_Cell
        Dim cell2 As c印刷_Cell
        Dim prevHeight As Integer
        Dim top As Integer
        Dim firstTop As Integer
        Dim upd As Boolean
        Dim idxStart As Integer
        Dim ipos4 As Integer
        Dim ipos5 As Integer
        Dim strArray(0 To 0) As String

        Dim c17_1 As Integer = 230
        Dim c17_2 As Integer = 320
        Dim c17_3 As Integer = 130
        Dim c17_4 As Integer = 230
        Dim c17_5 As Integer = 90
        Dim c17_6 As Integer = 270
        Dim c17_11 As Integer = 150
        Dim c17_12 As Integer = 360
        Dim c17_13 As Integer = 340 '275			不一致用
        Dim c17_14 As Integer = 110
        Dim c17_15 As Integer = 160
        Dim c17_16 As Integer = 770



        Dim detailTop As Integer = mDetailTop
        Dim detailLeft As Integer = 10
        Dim detailHeight As Integer = 40

        ' Without the report option a 課金項目１ column follows the 770-wide product name. With the
        ' option, the product name runs to the right edge.
        If stIdx = 1 Then
            cell = New c印刷_Cell
            pdList.Add(cell)
            With cell
                .Text1 = "氏名"
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .FontBold = False
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .left = detailLeft
                .top = detailTop
                .width = c17_1
                .height = detailHeight
            End With

            cell2 = cell
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Text1 = "保険者・被保険者番号"
                .width = c17_2
            End With

            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Text1 = "貸与期間"
                .width = c17_4
            End With


            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Text1 = "日数"
                .width = c17_5
            End With

            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Text1 = "貸与品種類"
                .width = c17_6
            End With

            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Text1 = "月額価格"
                .width = c17_11
            End With

            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Text1 = "商品コード"
                .width = c17_12
            End With

            If FCLib.PropRes.DlgPrintJissekiItiran17 Then
                cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With cell
                    .Text1 = "商品名"
                    .width = printWidth - .left
                End With
            Else
                cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With cell
                    .Text1 = "商品名"
                    .width = c17_16
                End With

                cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With cell
                    .Text1 = "課金項目１"
                    .width = printWidth - .left
                End With
            End If
            cell = cell.CellCopy(cell2, pdList, FCLib.en.印刷セル_コピー方向.右下, 1)
            With cell
                .FrameBold = 6
                .width = printWidth - .left
            End With
        Else
            ' Later rows get an invisible anchor, as in the other layouts, and the name cell is
            ' copied down from it.
            cell2 = New c印刷_Cell
            pdList.Add(cell2)
            With cell2
                .NoFrame = True
                .Text1 = ""
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .FontBold = False
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .left = detailLeft
                .top = detailTop
                .width = c17_1
                .height = detailHeight
            End With
        End If
        Dim 保険者番号 As String = ""
        Dim 被保険者番号 As String = ""

        '利用者名
        cell = cell.CellCopy(cell2, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        ' The name cell is placed at row stIdx. firstTop keeps its top so the insurer-number cells
        ' to the right share the same top even after a merge.
        With cell
            .NoFrame = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左下
            .Fontsize = 9
            If NameVisible Then
                .Text1 = ItiranData.利用者名
            End If

            .height = detailHeight

            If stIdx > 1 Then
                .top = .top + (detailHeight * (stIdx - 1))
            End If
            firstTop = .top
        End With

        ' Run tracking as in the other layouts. Here the anchor text is compared with the user
        ' name. When it differs, the previous run gets a hidden FrameBold 4 cell; when it matches,
        ' the cells from idxStart are merged and upd is set.
        If stIdx = 1 Then
            top = cell.top
            prevHeight = cell.height

            idxStart = pdList.Count
        Else
            upd = False
            If cell2.Text1 <> ItiranData.利用者名 Then
                保険者番号 = ""
                被保険者番号 = ""
                'ブレイク
                CellOld = New c印刷_Cell
                pdList.Add(CellOld)
                With CellOld
                    .noShow = True
                    .FrameBold = 4
                    .left = detailLeft
                    .top = top
                    .width = printWidth - .left
                    .height = prevHeight
                End With
                top = cell.top
                prevHeight = cell.height

                idxStart = pdList.Count - 1
            Else
                upd = True
                cell = cell.CellMerge(pdList, idxStart, pdList.Count, False)
                prevHeight = cell.height
            End If
        End If


        cell2 = cell
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左下
            If NameVisible Then
                .Text1 = ItiranData.保険者番号

            End If
            .width = c17_3
            .top = firstTop
            .height = detailHeight

            ' In a merged run, an insurer number equal to the previous one is merged from ipos4
            ' instead of being repeated. Otherwise the position and number are stored for the next
            ' comparison. ipos5 works the same way for the insured number.
            If upd And .Text1 = 保険者番号 Then
                cell = cell.CellMerge(pdList, ipos4, pdList.Count, False)
            Else
                ipos4 = pdList.Count
                保険者番号 = .Text1
            End If
        End With

        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            If NameVisible Then
                .Text1 = ItiranData.被保険者番号
            End If
            .width = c17_2 - c17_3
            .top = firstTop
            .height = detailHeight
            If upd And .Text1 = 被保険者番号 Then
                cell = cell.CellMerge(pdList, ipos5, pdList.Count, False)
            Else
                ipos5 = pdList.Count
                被保険者番号 = .Text1
            End If
        End With

        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            ' Rental period "MM/dd～MM/dd". An end date on the month's last day prints as "MM/末",
            ' for example 04/01～04/末.
            .Text1 = Format(ItiranData.開始時間, "MM/dd") & "～"
            If fc.d日付関係.月末(ItiranData.終了時間) = ItiranData.終了時間 Then
                .Text1 += Format(ItiranData.終了時間, "MM") & "/末"
            Else
                .Text1 += Format(ItiranData.終了時間, "MM/dd")
            End If
            .width = c17_4
            If .height > detailHeight Then

                .top = cell2.top + cell2.height - detailHeight

            End If
            .height = detailHeight

        End With


        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            ' Day count includes both ends: DateDiff("d") + 1. For example, 04/01 to 04/30 gives
            ' 29 + 1 = 30日.
            .Text1 = DateDiff("d", ItiranData.開始時間, ItiranData.終了時間) + 1 & "日"
            .width = c17_5
        End With

        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            ' The item type is printed after its first ".", so "3.車いす" prints as "車いす". Text
            ' without a dot prints unchanged.
            If InStr(ItiranData.商品種類, ".") > 0 Then
                .Text1 = Mid(ItiranData.商品種類, InStr(ItiranData.商品種類, ".") + 1)
            Else
                .Text1 = ItiranData.商品種類
            End If

            .width = c17_6
        End With

        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            ' Price right-aligned in 8 characters with "###,##0", so a zero price prints "\0". The
            ' same price is added to the block's rental total.
            .Text1 = Right(Space(8) & "\" & Format(ItiranData.商品価格, "###,##0"), 8)
            m合計_用具貸与金額 += ItiranData.商品価格
            .width = c17_11
        End With

        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .Text1 = ItiranData.商品コード

            .width = c17_12
        End With

        ' The product name is cut to 44 characters in report mode and to 30 otherwise. The
        ' narrower layout uses the freed space for the first charge item.
        If FCLib.PropRes.DlgPrintJissekiItiran17 Then
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Fontsize = 7
                .Text1 = Left(ItiranData.商品名, 44)
                .width = printWidth - .left
            End With
        Else
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Fontsize = 7
                .Text1 = Left(ItiranData.商品名, 30)
                .width = c17_16
            End With

            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左下
                .Text1 = ItiranData.課金名称リスト(1)
                .width = printWidth - .left
            End With

            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                ' The first charge amount prints only when it is positive, with the same
                ' last-six-characters rule as the other layouts, and is pulled back by 110 over
                ' its name cell.
                If ItiranData.課金金額リスト(1) > 0 Then
                    .Text1 = Right(Space(6) & "\" & Format(ItiranData.課金金額リスト(1), "#,###"), 6)
                End If
                .left = .left - c17_14
                .width = printWidth - .left
            End With
        End If

        ' All charge slots and the travel fee go into mGokeiKakin, even though only the first
        ' charge item is shown.
        Dim total As Long = 0

        '合計計算

        For i2 As Integer = 1 To 9
            total = total + ItiranData.課金金額リスト(i2)
        Next


        total += FCLib.mAdo.Null2Int(ItiranData.交通費送迎費)

        mGokeiKakin += total

    End Sub
#End Region

#Region " ページフッダ"
    ''' <summary>
    ''' Footer amount line for the block, drawn 40 high just above the footer band at 1700. Rental
    ''' report mode shows only the rental price total, type 99 only the charge total, and other
    ''' rental pages show both on two lines. All other types show the charge total.
    ''' </summary>
    Private Sub printDetail_KakinGoukei(ByVal pdList As List(Of c印刷_Cell), ByVal printWidth As Integer, ByVal syurui As String, ByRef stIdx As Integer, ByRef edIdx As Integer, ByVal Is17 As Boolean)
        Dim cell As New c印刷_Cell

        cell = New c印刷_Cell
        pdList.Add(cell)
        With cell
            .NoFrame = True
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右下
            If Is17 And FCLib.PropRes.DlgPrintJissekiItiran17 Then
                .Text1 = "金額合計　\" & Format(m合計_用具貸与金額, "###,##0")
            ElseIf syurui = "99" Then       '保険外
                .Text1 = "　　金額合計　\" & Format(mGokeiKakin, "###,##0")
            Else
                If Is17 Then
                    .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.下
                    .Text1 = "　　金額合計　\" & Format(m合計_用具貸与金額, "###,##0")
                    .Text2 = "課金金額合計　\" & Format(mGokeiKakin, "###,##0")
                Else
                    .Text1 = "課金金額合計　\" & Format(mGokeiKakin, "###,##0")
                End If
            End If
            .left = 0
            .width = 2600
            .height = 40
            .top = 1700 - .height
        End With

    End Sub

#End Region

#Region " ページデータ"
    ''' <summary>
    ''' Row builder for continuous printing of the regular types. The user's name goes in the first
    ''' column and the date in the second, and only one charge item is shown, with all other slots
    ''' summed into the last column. Totals are added to mGokeiKakin as in the single-user layout.
    ''' </summary>
    Private Sub printDetail_11_12_13_14_15_16_31_71_72_Renzoku(ByVal pdList As List(Of c印刷_Cell), ByVal ItiranData As i利用者_一覧データ, ByVal printWidth As Integer, ByVal syurui As String, ByRef stIdx As Integer, ByRef edIdx As Integer)

        syurui = Mid(syurui, 1, 2)
        Dim cell As New c印刷_Cell
        Dim CellOld As c印刷_Cell
        Dim cell2 As c印刷_Cell

        Dim prevHeight As Integer
        Dim top As Integer
        Dim idxStart As Integer
        Dim strArray(0 To 0) As String


        ' Same widths as the regular layout plus c01 = 300 for the user column. The c3 widening
        ' for type 12 is kept even though only one charge column follows.
        Dim c01 As Integer = 300
        Dim c1 As Integer = 150
        Dim c2 As Integer = 210
        Dim c5 As Integer = 340 '275			不一致用
        Dim c6 As Integer = 110
        Dim c3 As Integer = 462
        Dim c4 As Integer = 160
        Dim c7 As Integer = 538

        Dim x3_3special As Integer = CInt(c3 / 3)

        Dim w3workplace As Integer = x3_3special

        If syurui = "12" Then
            c3 += c5
        End If

        Dim detailTop As Integer = mDetailTop
        Dim detailLeft As Integer = 10
        Dim detailHeight As Integer = 40


        ' Headers for continuous printing: user, date and time first, then the same middle columns
        ' as the regular layout, then one charge item and "other charges".
        If stIdx = 1 Then

            cell = New c印刷_Cell
            pdList.Add(cell)
            With cell
                .Text1 = "利用者"
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .FontBold = False
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .left = detailLeft
                .top = detailTop
                .width = c01
                .height = detailHeight
            End With

            cell2 = cell
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Text1 = "日付"
                .width = c1
            End With

            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Text1 = "時間"
                .width = c2
            End With


            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Text1 = "サービス内容"
                Select Case syurui
                    Case "73", "75", "77"
                        .width = c7 + x3_3special * 2
                    Case Else
                        .width = c7
                End Select
            End With

            If syurui = "15" Or syurui = "72" Or syurui = "74" Or syurui = "78" Then
                cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With cell
                    .Text1 = "機能訓練"
                    .width = w3workplace
                End With
                cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With cell
                    .Text1 = "入浴介助"
                End With
                cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With cell
                    .Text1 = "送迎減算"
                End With

            ElseIf syurui = "16" Then

                cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With cell
                    .Text1 = "短期集中"
                    .width = w3workplace
                End With
                cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With cell
                    .Text1 = "入浴介助"
                End With
                cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With cell
                    .Text1 = "送迎減算"
                End With

            ElseIf syurui = "99" Then
                cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With cell
                    .Text1 = "金額"
                    .width = 400
                End With
            Else
                Select Case syurui
                    Case "73", "75", "77"
                        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                        With cell
                            .Text1 = "ｻｰﾋﾞｽ種別"
                            .width = x3_3special
                        End With
                    Case Else
                        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                        With cell
                            .Text1 = "実施担当者"
                            .width = c3
                            If syurui <> "99" Then
                                .width = .width + c4
                            End If
                        End With

                End Select
            End If

            If syurui = "99" Then
                cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With cell
                    .Text1 = "計算単位"
                    .width = c4 '保険外
                End With
            End If

            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Text1 = "課金項目１"
                .width = c5
            End With

            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Text1 = "他の課金"
                .width = printWidth - .left
            End With

            cell = cell.CellCopy(cell2, pdList, FCLib.en.印刷セル_コピー方向.右下, 1)
            With cell
                .FrameBold = 6
                .width = printWidth - .left
            End With
        Else
            cell2 = New c印刷_Cell
            pdList.Add(cell2)
            With cell2
                .NoFrame = True
                .Text1 = ""
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .FontBold = False
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .left = detailLeft
                .top = detailTop
                .width = c1
                .height = detailHeight
            End With

        End If

        ' The user's name goes into the first cell on every row, so each row names its own user.
        cell = cell.CellCopy(cell2, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With cell
            .NoFrame = False
            .Fontsize = 9
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左下
            .Text1 = ItiranData.利用者名
            .height = detailHeight

            If stIdx > 1 Then
                .top = .top + (detailHeight * (stIdx - 1))
            End If
            .width = c01
        End With

        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            ' Date as "5日(月)" style text, built from the first character of the weekday string.
            .Text1 = fc.d日付関係.日付D(ItiranData.開始時間) & "日(" & Left(fc.d日付関係.曜日_String(ItiranData.開始時間), 1) & ")"
            .width = c1
        End With

        If stIdx = 1 Then
            top = cell.top
            prevHeight = cell.height

            idxStart = pdList.Count
        Else


            ' The run break compares the anchor with the date cell. The break cell here is
            ' unframed and one row high, not hidden with the previous run's height.
            If cell2.Text1 <> cell.Text1 Then
                'ブレイク
                CellOld = New c印刷_Cell
                pdList.Add(CellOld)
                With CellOld
                    .NoFrame = True
                    .FrameBold = 4
                    .left = detailLeft
                    .top = top
                    .width = printWidth - .left
                    .height = detailHeight
                End With


                top = cell.top
                prevHeight = cell.height

                idxStart = pdList.Count - 1
            Else
                cell = cell.CellMerge(pdList, idxStart, pdList.Count, False)
                prevHeight = cell.height
            End If
        End If

        cell2 = cell

        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左下


            Dim iSrv As Integer = fc.ToInt(ItiranData.サービス種類, False)
            Dim eSrv As en.小規模多機能サービス種別 = fc.ToInt(ItiranData.S7X_小規模多機能_サービス種別, False)
            Dim is時間印刷 As Boolean = True
            ' The no-time rules here cover fewer cases than the single-user layout. Short-stay
            ' types 68/69/79 and the end-of-life category still print a time.
            Select Case iSrv
                Case 73, 75, 77
                    If en.小規模多機能サービス種別.宿泊 = eSrv OrElse
                   en.小規模多機能サービス種別.訪問看護特別指示減算 = eSrv OrElse
                   en.小規模多機能サービス種別.医療訪問看護減算日割 = eSrv OrElse
                   en.小規模多機能サービス種別.初期加算 = eSrv Then
                        is時間印刷 = False
                    End If

                Case 76
                    If InStr(ItiranData.サービス名称, "初期") > 0 OrElse InStr(ItiranData.サービス名称, "通所利用") > 0 Then
                        is時間印刷 = False
                    ElseIf InStr(ItiranData.サービス名称, "同一建物") > 0 Then
                        If InStr(ItiranData.サービス名称, "日割") > 0 Then
                            is時間印刷 = False
                        End If
                    End If
                Case 71
                    If eSrv = en.小規模多機能サービス種別.未定義 Then
                        is時間印刷 = False
                    End If
            End Select

            If is時間印刷 Then
                .Text1 = fc.d日付関係.時間HM(ItiranData.開始時間, False)
                If InStr(ItiranData.サービス名称, "乗降") = 0 Then
                    .Text1 += "～" & fc.d日付関係.時間HM(ItiranData.終了時間, False)
                End If
                ' Once-per-visit non-insurance rows blank the time only when a time was going to
                ' be printed.
                If Val(ItiranData.サービス種類) = 99 And ItiranData.Is保険外_1回単位 Then
                    .Text1 = ""
                End If
            End If

            .width = c2
            If .height > detailHeight Then
                .top = cell2.top + cell2.height - detailHeight
            End If
            .height = detailHeight

        End With


        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .FontName = "ＭＳ Ｐゴシック"
            .Text1 = ItiranData.サービスコード & " " & ItiranData.サービス名称

            Select Case syurui
                Case "73", "75", "77"
                    .width = c7 + x3_3special * 2
                Case Else
                    .width = c7
            End Select
        End With

        If syurui = "15" Or syurui = "72" Or syurui = "74" Or syurui = "78" Then
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Fontsize = 8
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .Text1 = ItiranData.通所_機能訓練_印字_値
                .width = w3workplace
            End With
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                If Mid(ItiranData.入浴, 1, 1) = "2" Then
                    .Text1 = "あり"
                Else
                    .Text1 = "なし"
                End If
            End With
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                ' 送迎減算	「1:なし」「2:迎えのみ」「3:送りのみ」「4:送迎（乗降）」を印字する


                If Mid(ItiranData.送迎減算, 1, 1) = "1" Then
                    .Text1 = "なし"
                ElseIf Mid(ItiranData.送迎減算, 1, 1) = "2" Then
                    .Text1 = "迎えのみ"
                ElseIf Mid(ItiranData.送迎減算, 1, 1) = "3" Then
                    .Text1 = "送りのみ"
                ElseIf Mid(ItiranData.送迎減算, 1, 1) = "4" Then
                    .Text1 = "送迎"
                End If

            End With
        ElseIf syurui = "16" Then
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .Fontsize = 8
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                '短期集中	 「1:なし」or「2:あり」を印字する
                If Mid(ItiranData.短期集中個別リハビリ実施加算, 1, 1) = "2" Then
                    .Text1 = "あり"
                Else
                    .Text1 = "なし"
                End If
                .width = w3workplace
            End With
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                If Mid(ItiranData.入浴, 1, 1) = "2" Then
                    .Text1 = "あり"
                Else
                    .Text1 = "なし"
                End If
            End With
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell

                ' 送迎減算	「1:なし」「2:迎えのみ」「3:送りのみ」「4:送迎（乗降）」を印字する
                If Mid(ItiranData.送迎減算, 1, 1) = "1" Then
                    .Text1 = "なし"
                ElseIf Mid(ItiranData.送迎減算, 1, 1) = "2" Then
                    .Text1 = "迎えのみ"
                ElseIf Mid(ItiranData.送迎減算, 1, 1) = "3" Then
                    .Text1 = "送りのみ"
                ElseIf Mid(ItiranData.送迎減算, 1, 1) = "4" Then
                    .Text1 = "送迎"
                End If

            End With

        Else

            Select Case syurui
                Case "73", "75", "77"
                    cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                    With cell
                        .Fontsize = 8
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                        If Mid(ItiranData.S7X_小規模多機能_サービス種別, 1, 1) = "1" Then
                            .Text1 = "通所"
                        ElseIf Mid(ItiranData.S7X_小規模多機能_サービス種別, 1, 1) = "2" Then
                            If fc_.Is複合型サービス版_認証済み Then

                                .Text1 = "訪問介護"
                            Else
                                .Text1 = "訪問"
                            End If
                        ElseIf Mid(ItiranData.S7X_小規模多機能_サービス種別, 1, 1) = "3" Then
                            .Text1 = "宿泊"
                        ElseIf fc.ToInt(ItiranData.S7X_小規模多機能_サービス種別, False) = 6 Then
                            .Text1 = "訪問看護"
                        ElseIf fc.ToInt(ItiranData.S7X_小規模多機能_サービス種別, False) = 7 Then
                            .Text1 = "看取り"
                        End If
                        .width = x3_3special
                    End With

                Case "99"
                    cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                    With cell
                        .Fontsize = 8
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左下
                        If ItiranData.Is保険外_1回単位 Or ItiranData.Is保険外_都度金額 Then
                            .Text1 = CStr(ItiranData.保険外_金額) & " 円"
                            mGokeiKakin += ItiranData.保険外_金額
                        Else
                            Dim kakin As Integer
                            Dim tani As Integer
                            c吹き出し_月間_99_保険外.Calc金額(ItiranData.開始時間, ItiranData.終了時間, ItiranData.サービスコード, kakin, tani)
                            .Text1 = CStr(kakin) & " 円　"
                            If tani <> 1 Then
                                .Text1 += "（ " & CStr(ItiranData.保険外_金額) & "　円　× " & CStr(tani) & "）"
                            End If
                            mGokeiKakin += kakin

                        End If

                        .width = 400
                    End With
                Case Else
                    cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                    With cell
                        .Fontsize = 7
                        .Text1 = ItiranData.担当者名(1)

                        If ItiranData.担当者名(2) <> " " Then
                            .Text1 += "," & ItiranData.担当者名(2)
                        End If
                        If ItiranData.担当者名(3) <> " " Then
                            .Text1 += "," & ItiranData.担当者名(3)
                        End If
                        .width = c3
                        If syurui <> "99" Then
                            .width += c4
                        End If
                    End With

            End Select

        End If


        If syurui = "99" Then
            cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                '3.計算単位
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                If ItiranData.保険外_刻み単位 <> "" Then
                    .Text1 = (ItiranData.保険外_刻み単位) & "分"
                End If
                .width = c4
            End With
        End If
        '4.課金項目１
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左下
            .Text1 = ItiranData.課金名称リスト(1)
            .width = c5

        End With
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            If ItiranData.課金金額リスト(1) <> 0 Then
                .Text1 = Right(Space(6) & "\" & Format(ItiranData.課金金額リスト(1), "#,###"), 6)
            End If
            .left = .left - c6
            .width = c6
        End With

        '他の課金
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右下
            Dim a As Long
            ' With only one charge item shown, slots 2–9 are summed into the last column. Zero
            ' leaves it blank.
            For i2 As Integer = 2 To 9
                a = a + ItiranData.課金金額リスト(i2)
            Next
            If a <> 0 Then
                .Text1 = Right(Space(7) & "\" & Format(a, "##,###"), 7) & " "
            End If

            .width = printWidth - .left
        End With

        ' The block total again takes all slots 1–9 plus the travel fee.
        Dim total As Long = 0
        For i As Integer = 1 To 9
            total = total + ItiranData.課金金額リスト(i)
        Next

        total += FCLib.mAdo.Null2Int(ItiranData.交通費送迎費)

        mGokeiKakin += total
    End Sub

#End Region

End Class
