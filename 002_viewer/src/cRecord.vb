''' <summary>
''' Holds one parsed row of a claim CSV. SetRecord takes the split fields and picks a reader by the
''' exchange id in column 2. For the statement forms it then also branches on the record type in
''' column 3, and each reader copies fixed columns into the public fields, converting counts with
''' Val. Several readers also fill names from the user lookup, the service-code masters and the
''' office data, so the insurer number, insured number and service month must be assigned first.
''' ToString then renders a one-line summary per record type, and CompareTo supplies the key that
''' orders records when they are sorted.
''' </summary>
Public Class cRecord
    Implements IComparable
    '01_基本情報
    Public _交換情報識別番号 As String
    ''' <summary>
    ''' Record type from column 3, set only by the readers reached through selectRecordType. The
    ''' 7111, 7113, 8122–8125 and 8222 readers leave it Nothing, so ToString appends no section for
    ''' those rows and CompareTo sorts them with an empty type prefix.
    ''' </summary>
    Public _レコード種別コード As String
    Public _サービス提供年月 As String
    Public 提出年月 As String
    Public _事業所番号 As String
    Public _事業所名称 As String
    Public 事業所郵便番号 As String
    Public 事業所住所 As String
    Public 事業所連絡先 As String
    Public _証記載保険者番号 As String
    Public _保険者名称 As String
    Public _被保険者番号 As String
    Public _被保険者氏名 As String
    Public _フリガナ As String
    Public カナ_姓 As String
    Public カナ_名 As String
    Public 主傷病 As String
    ''' <summary>
    ''' Copied from the user lookup in Get利用者情報, so it is filled only for forms whose reader calls
    ''' that method (type 01, both form-7 layouts and 8222).
    ''' </summary>
    Public PK_Key As String
    Public Is2ページ目以降 As Boolean
    Public 保険_公費等区分コード As String
    Public 法別番号 As String
    Public 請求情報区分コード As String
    Public サービス費用件数 As String
    Public サービス費用単位数 As String
    Public サービス費用費用合計 As String
    Public サービス費用保険請求額 As String
    Public サービス費用公費請求額 As String
    Public サービス費用利用者負担 As String
    Public 特定入所者介護サービス費等件数 As String
    Public 特定入所者介護サービス費等延べ日数 As String
    Public 特定入所者介護サービス費等費用合計 As String
    Public 特定入所者介護サービス費等利用者負担 As String
    Public 特定入所者介護サービス費等公費請求額 As String
    Public 特定入所者介護サービス費等保険請求額 As String
    Public 公費識別フラグ As Integer
    Public 公費1_負担者番号 As String
    Public 公費1_受給者番号 As String
    Public 公費2_負担者番号 As String
    Public 公費2_受給者番号 As String
    Public 公費3_負担者番号 As String
    Public 公費3_受給者番号 As String
    Public 被保_生年月日 As String
    Public 被保_性別コード As String
    Public 被保_要介護状態区分コード As String
    Public 被保_旧措置入所者特例レコード As String
    Public 被保_認定有効期間開始年月日 As String
    Public 被保_認定有効期間終了年月日 As String
    Public 居宅S計画作成区分コード As String
    Public 居宅S計画事業所番号 As String
    Public 居宅S計画事業所名称 As String
    Public 開始年月日 As String
    Public 中止年月日 As String
    Public 中止理由コード As String
    Public 入所_院_年月日 As String
    Public 退所_院_年月日 As String
    Public 入所_院_実日数 As String
    Public 外泊日数 As String
    Public 退所_院_後の状態コード As String
    ''' <summary>
    ''' The four rates are parsed with Val in Get基本情報レコード, so a blank or non-numeric column becomes
    ''' 0 instead of raising.
    ''' </summary>
    Public 保険給付率 As Integer
    Public 公費1給付率 As Integer
    Public 公費2給付率 As Integer
    Public 公費3給付率 As Integer
    Public 合計情報_保険サービス単位数 As String
    Public 合計情報_保険請求額 As String
    Public 合計情報_保険利用者負担額 As String
    Public 合計情報_保険緊急時施設療養費請求額 As String
    Public 合計情報_保険特定診療費請求額 As String
    Public 合計情報_保険特定入所者介護サービス費等請求額 As String
    Public 合計情報_公費1サービス単位数 As String
    Public 合計情報_公費1請求額 As String
    Public 合計情報_公費1本人負担額 As String
    Public 合計情報_公費1緊急時施設療養費請求額 As String
    Public 合計情報_公費1特定診療費請求額 As String
    Public 合計情報_公費1特定入所者介護サービス費請求額 As String
    Public 合計情報_公費2サービス単位数 As String
    Public 合計情報_公費2請求額 As String
    Public 合計情報_公費2本人負担額 As String
    Public 合計情報_公費2緊急時施設療養費請求額 As String
    Public 合計情報_公費2特定診療費請求額 As String
    Public 合計情報_公費2特定入所者介護サービス費請求額 As String
    Public 合計情報_公費3サービス単位数 As String
    Public 合計情報_公費3請求額 As String
    Public 合計情報_公費3本人負担額 As String
    Public 合計情報_公費3緊急時施設療養費請求額 As String
    Public 合計情報_公費3特定診療費請求額 As String
    Public 合計情報_公費3特定入所者介護サービス費請求額 As String

    '基本摘要情報
    Public 基本摘要情報_摘要種類コード As String
    Public 基本摘要情報_内容 As String

    '02_明細情報
    Public サービス種類コード As String
    Public サービス項目コード As String
    Public サービス名称 As String
    Public 単位数 As Integer
    Public 日数_回数 As Integer
    Public 公費1対象日数_回数 As Integer
    Public 公費2対象日数_回数 As Integer
    Public 公費3対象日数_回数 As Integer
    Public サービス単位数 As Integer
    Public 公費1対象サービス単位数 As Integer
    Public 公費2対象サービス単位数 As Integer
    Public 公費3対象サービス単位数 As Integer
    Public 摘要 As String


    '例)
    '　10		レコード種別コード			(1)				≪共通≫
    'サービス事業所番号 - サービス種類コード 2桁 - サービス名称
    '　【10:集計情報】
    '　保険 単位数合計	0787
    '　保険 単位数単価	10.75
    '　保険 請求額		0008454
    '　保険 利用者負担額	0008454
    '　1公費 単位数合計	0000000
    '　1公費 請求額		0000000
    '　1公費 本人負担額	0000000
    '　2公費 単位数合計	0000000
    '　2公費 請求額		0000000
    '　2公費 本人負担額	0000000
    '　3公費 単位数合計	0000000
    '　3公費 請求額		0000000
    '　3公費 本人負担額	0000000
    Public サービス実日数 As Integer '0101
    Public 計画単位数_OR_外部利用型給付上限単位数 As Integer '0000'079A
    Public 限度額管理対象単位数_OR_外部利用型上限管理対象単位数 As Integer '0000'07E2
    Public 限度額管理対象外単位数_OR_外部利用型外単位数 As Integer '0000'07E2
    Public 給付単位 As Integer '02428
    Public 短期入所計画日数 As Integer
    Public 短期入所実日数 As Integer
    Public 保険_単位数合計 As Integer
    Public 保険_単位数単価 As Integer
    Public 保険_請求額 As Integer
    Public 保険_利用者負担額 As Integer
    Public 公費1_単位数合計 As Integer
    Public 公費1_請求額 As Integer
    Public 公費1_本人負担額 As Integer
    Public 公費2_単位数合計 As Integer
    Public 公費2_請求額 As Integer
    Public 公費2_本人負担額 As Integer
    Public 公費3_単位数合計 As Integer
    Public 公費3_請求額 As Integer
    Public 公費3_本人負担額 As Integer
    Public 保険分出来高医療費単位数合計 As Integer
    Public 保険分出来高医療費請求額 As Integer
    Public 保険分出来高医療費利用者負担額 As Integer
    Public 公費1_保険分出来高医療費単位数合計 As Integer
    Public 公費1_保険分出来高医療費請求額 As Integer
    Public 公費1_保険分出来高医療費利用者負担額 As Integer
    Public 公費2_保険分出来高医療費単位数合計 As Integer
    Public 公費2_保険分出来高医療費請求額 As Integer
    Public 公費2_保険分出来高医療費利用者負担額 As Integer
    Public 公費3_保険分出来高医療費単位数合計 As Integer
    Public 公費3_保険分出来高医療費請求額 As Integer
    Public 公費3_保険分出来高医療費利用者負担額 As Integer

    ' 緊急時施設療養費 or 所定疾患施設療養費
    Public 緊急時施設療養情報レコード順次番号 As String
    Public 緊急時傷病名1 As String
    Public 緊急時傷病名2 As String
    Public 緊急時傷病名3 As String
    Public 緊急時治療開始年月日1 As String
    Public 緊急時治療開始年月日2 As String
    Public 緊急時治療開始年月日3 As String
    Public 往診日数 As String
    Public 往診医療機関名 As String
    Public 通院日数 As String
    Public 通院医療機関名 As String
    Public 緊急時治療管理単位数 As String
    Public 緊急時治療管理日数 As String
    Public 緊急時治療管理小計 As String
    Public リハビリテーション点数 As String
    Public 処置点数 As String
    Public 手術点数 As String
    Public 麻酔点数 As String
    Public 放射線治療点数 As String
    Public 特定治療_合計 As String
    Public 摘用1 As String
    Public 摘用2 As String
    Public 摘用3 As String
    Public 摘用4 As String
    Public 摘用5 As String
    Public 摘用6 As String
    Public 摘用7 As String
    Public 摘用8 As String
    Public 摘用9 As String
    Public 摘用10 As String
    Public 摘用11 As String
    Public 摘用12 As String
    Public 摘用13 As String
    Public 摘用14 As String
    Public 摘用15 As String
    Public 摘用16 As String
    Public 摘用17 As String
    Public 摘用18 As String
    Public 摘用19 As String
    Public 摘用20 As String
    Public 緊急時施設療養費合計点数 As String

    Public 所定疾患施設療養費傷病名1 As String
    Public 所定疾患施設療養費傷病名2 As String
    Public 所定疾患施設療養費傷病名3 As String
    Public 所定疾患施設療養費開始年月日1 As String
    Public 所定疾患施設療養費開始年月日2 As String
    Public 所定疾患施設療養費開始年月日3 As String
    Public 所定疾患施設療養費単位数 As String
    Public 所定疾患施設療養費日数 As String
    Public 所定疾患施設療養費小計 As String
    '04_特別療養費及び保険外費用
    Public 特別療養費レコード順次番号 As String
    Public 特別療養費_傷病名 As String
    Public 特別療養費_識別番号 As String

    '11_特定入所者費用
    Public 特定入所レコード順次番号 As String
    Public サービス内容 As String
    Public 費用単価 As String
    Public 負担限度額 As String
    Public 日数 As String
    Public 公費1日数 As String
    Public 公費2日数 As String
    Public 公費3日数 As String
    Public 費用額 As String
    Public 保険分請求額 As String
    Public 公費1負担額_明細 As String
    Public 公費2負担額_明細 As String
    Public 公費3負担額_明細 As String
    Public 利用者負担額 As String
    Public 費用額合計 As String
    Public 保険分請求額合計 As String
    Public 利用者負担額合計 As String
    Public 公費1_負担額合計 As String
    Public 公費1_本人負担月額 As String
    Public 公費2_負担額合計 As String
    Public 公費2_本人負担月額 As String
    Public 公費3_負担額合計 As String
    Public 公費3_本人負担月額 As String

    '12_社会福祉法人軽減額
    Public 軽減率 As String
    Public 受領すべき利用者負担額の総額 As String
    Public 軽減額 As String
    Public 軽減後利用者負担額 As String
    Public 備考 As String

    '系居一覧_用
    Public 指定_基準該当等事業所区分コード As String
    Public 単位数単価 As String
    Public 公費負担者番号 As String
    Public 公費受給者番号 As String
    Public 被保険者生年月日 As String
    Public 性別コード As String
    Public 要介護状態区分コード As String
    Public 認定有効期間_開始 As String
    Public 認定有効期間_終了 As String
    Public 居宅S計画作成依頼届出年月日 As String
    ''' <summary>
    ''' Filled only by Get様式七_レコード (8124/8125); the older layout read by Get様式七_旧_レコード has no such
    ''' column.
    ''' </summary>
    Public _サービス計画費明細行番号 As String
    Public サービスコード As String
    Public 単位数合計 As String
    Public 請求金額 As String
    Public 担当介護支援専門員番号 As String

    '系サ一覧_用
    Public _対象年月 As String
    Public 給付管理票情報作成区分コード As String
    Public 給付管理票作成年月日 As String
    Public 給付管理票種別区分コード As String
    ''' <summary>
    ''' Column 9 of an 8222 row; CompareTo puts it ahead of the person key, so 8222 records sort by
    ''' detail line first.
    ''' </summary>
    Public _給付管理票明細行番号 As String
    Public 限度額適用期間_開始 As String
    Public 限度額適用期間_終了 As String
    Public 居宅_介護予防支給限度額 As String
    Public 保険者名 As String
    Public サービス事業所番号 As String
    Public サービス事業所名 As String
    Public 指定_基準該当_地域密着型サービス識別コード As String
    Public サービス種類名 As String
    Public 給付計画単位数_日数 As String
    Public 限度額管理期間における前月までの給付計画日数 As String
    Public 指定サービス分小計 As String
    Public 基準該当サービス分小計 As String
    Public 給付計画合計単位_日数 As String
    Public 委託先の居宅介護支援事業所番号 As String
    Public 委託先の担当介護支援専門員番号 As String
    ''' <summary>
    ''' Set only by record type 14 (column 19). When it has more than five characters, Getサービス名称
    ''' takes its last six characters as the insurer number for the master lookup instead of
    ''' _証記載保険者番号.
    ''' </summary>
    Public 施設所在保険者番号 As String


    '******** プロパティ ************
    Public Property IsOnlyA3A4A7A8 As Boolean = False
    ''' <summary>
    ''' True only for kind codes A3, A4, A7 and A8. A Nothing or empty サービス種類コード matches no case and
    ''' returns False.
    ''' </summary>
    Public ReadOnly Property isA3A4A7A8 As Boolean
        Get
            Select Case サービス種類コード
                Case "A3", "A4", "A7", "A8"
                    Return True
                Case Else
            End Select
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Starts every summary with the exchange id and office number, then appends one section chosen
    ''' by _レコード種別コード. Any other type, including the Nothing left by the form 1, 7 and 11 readers,
    ''' gets no section.
    ''' </summary>
    Function ToString() As String
        Dim buf As String = _交換情報識別番号 & " " & _事業所番号
        If "01" = _レコード種別コード Then
            buf &= "【01:基本情報】"
            buf &= 提出年月 + " " + _被保険者氏名
            ' An empty start date is replaced by the era of the service month followed by blank
            ' year/month/day placeholders. Otherwise the YYYYMMDD string is split by Mid into year
            ' (chars 1–4), month (5–6) and day (7–8) and shown in the Japanese calendar.
            If "" = 開始年月日 Then
                buf &= " " & fc.d日付関係.Get元号(fc.d日付関係.ParseYYYYMM(_サービス提供年月)) & "   年  月  日"
            Else
                buf &= " " & fc.d日付関係.和暦YMD(DateSerial(Val(Mid(開始年月日, 1, 4)), Val(Mid(開始年月日, 5, 2)), Val(Mid(開始年月日, 7, 2))))
            End If
            If "" = 中止年月日 Then
                buf &= " " & fc.d日付関係.Get元号(fc.d日付関係.ParseYYYYMM(_サービス提供年月)) & "   年  月  日"
            Else
                buf &= " " & fc.d日付関係.和暦YMD(DateSerial(Val(Mid(中止年月日, 1, 4)), Val(Mid(中止年月日, 5, 2)), Val(Mid(中止年月日, 7, 2))))
            End If

            ' Only the insurance and public-fund-1 totals are shown; the fund 2 and 3 totals read
            ' in Get基本情報レコード never appear in this summary.
            buf &= "《保険 合計》 緊急:" & Format(合計情報_保険緊急時施設療養費請求額, "00000") & " 診療:" & Format(合計情報_保険特定診療費請求額, "0000") & " 食居:" & Format(合計情報_保険特定入所者介護サービス費等請求額, "0000")
            buf &= " 《公費1 合計》緊急:" & Format(合計情報_公費1緊急時施設療養費請求額, "00000") & " 診療:" & Format(合計情報_公費1特定診療費請求額, "0000") & " 食居:" & Format(合計情報_公費1特定入所者介護サービス費請求額, "0000")
        ElseIf "02" = _レコード種別コード Then
            buf &= "【02:明細情報】"
            ' Kind and item codes are printed back to back, so kind "A3" with item "1111" shows as
            ' "A31111".
            buf &= " " & サービス種類コード & サービス項目コード & " " & サービス名称 & " 回数:" & Format(日数_回数, "00") & " 単位数:" & Format(サービス単位数, "00000") & " 摘要:" & 摘要
        ElseIf "10" = _レコード種別コード Then
            buf &= "【10:集計情報】"
            ' Only the insurance and fund-1 itemised medical totals appear; the fund 2 and 3
            ' values parsed from columns 34–39 are not shown.
            buf &= " 保医単:" & Format(保険分出来高医療費単位数合計, "0000") & " 保医請:" & Format(保険分出来高医療費請求額, "0000") & " 保医利:" & Format(保険分出来高医療費利用者負担額, "0000")
            buf &= " 公医単:" & Format(公費1_保険分出来高医療費単位数合計, "0000") & " 公医請:" & Format(公費1_保険分出来高医療費請求額, "0000") & " 公医利:" & Format(公費1_保険分出来高医療費利用者負担額, "0000")
        ElseIf "03" = _レコード種別コード OrElse "13" = _レコード種別コード Then
            ' Types 03 and 13 share one reader and one layout; only the label differs. The point
            ' strings are passed through Val, so a blank column prints as 0000.
            buf &= IIf("03" = _レコード種別コード, "【03:緊急時治療管理】", "【13:所定疾患療養費】")
            buf &= " リハ:" & Format(CInt(Val(リハビリテーション点数)), "0000") & " 処置:" & Format(CInt(Val(処置点数)), "0000") & " 手術:" & Format(CInt(Val(手術点数)), "0000") & " 麻酔:" & Format(CInt(Val(麻酔点数)), "0000")
            buf &= " 放射線:" & Format(CInt(Val(放射線治療点数)), "0000")

        ElseIf "04" = _レコード種別コード Then
            buf &= "【04:特別療養費】" & IIf("99" = 特別療養費レコード順次番号, "《最終》", "(明細)")
            ' The name is looked up from the id together with the service month, so the same id
            ' can give different text for different months.
            buf &= 特別療養費_識別番号 & " " & c特別療養費_識別番号マスタ.f_Find病名(特別療養費_識別番号, _サービス提供年月)
            buf &= " 単:" & Format(単位数, "000") & " 回:" & Format(日数_回数, "00") & " 単×回:" & Format(サービス単位数, "0000")
            ' The fund-1 part is shown only when its unit total is positive. It is printed as the
            ' fund-1 day string times the per-unit count, for example "3" and 100 give "
            ' 公1:3×100＝0300".
            If 0 < 公費1対象サービス単位数 Then
                buf &= " 公1:" & 公費1日数 & "×" & 単位数 & "＝" & Format(公費1対象サービス単位数, "0000")
            Else
                buf &= " 公1:なし"
            End If

        ElseIf "11" = _レコード種別コード Then
            buf &= "【11:特定入所者費】" & IIf("99" = 特定入所レコード順次番号, "《最終》", "(明細)")
            buf &= サービスコード & サービス項目コード
            ' Mid with no length takes everything from the third character, so a four-character
            ' item code "AB11" yields "11". Each If appends at most one label, and codes ending in
            ' other digits add none.
            If "11" = Mid(サービス項目コード, 3) Then : buf &= " 食費●" : End If
            If "21" = Mid(サービス項目コード, 3) Then : buf &= " ユ個●" : End If
            If "22" = Mid(サービス項目コード, 3) Then : buf &= " 準個●" : End If
            If "23" = Mid(サービス項目コード, 3) Then : buf &= " 従個●" : End If
            If "24" = Mid(サービス項目コード, 3) Then : buf &= " 多床●" : End If
            ' The cost fields are stored as strings, so each goes through Val and CInt before
            ' Format. Blanks therefore print as zeros.
            buf &= " 単:" & Format(CInt(Val(費用単価)), "0000")
            buf &= " " & Format(CInt(Val(日数)), "00") & "日 単×日:" & Format(CInt(Val(費用額)), "00000")
            buf &= " 限:" & Format(CInt(Val(負担限度額)), "0000") & " 利負:" & Format(CInt(Val(利用者負担額)), "00000")
        End If

        Return buf
    End Function

    ''' <summary>
    ''' Only cRecord instances are accepted. The key is ordered by StrComp with vbBinaryCompare, so
    ''' it compares raw character codes and ignores culture, case rules and kana collation.
    ''' </summary>
    Function CompareTo(ByVal o As Object) As Integer Implements IComparable.CompareTo
        If Not (TypeOf o Is cRecord) Then
            Throw New ArgumentException("o must be of type 'MyType'")
        Else
            Dim rhs As cRecord = CType(o, cRecord)
            ' MVP 10.10 コメント１０の対応
            Const SAME = 0
            Const BEFORE = -1
            Const LATER = 1
            ' The person key is the furigana when the five-sound setting is on, otherwise insurer
            ' number followed by insured number. For example "123456" and "0000000001" give
            ' "1234560000000001".
            Dim str比較元, str比較先 As String

            ' 1_S_28 並び順設定について、設定内容を反映してほしい　A
            If PropIni.Print請求_五十音ソート = True Then  '五十音順なら
                str比較元 = _フリガナ
                str比較先 = rhs._フリガナ
            Else
                str比較元 = _証記載保険者番号 + _被保険者番号
                str比較先 = rhs._証記載保険者番号 + rhs._被保険者番号
            End If

            ' Prefixes make the person key secondary. 8124 sorts by service code, 8222 by detail
            ' line number, and all others by record type + kind + item code. So for a 01 row and a
            ' 02 row the record type decides first, whoever the person is.
            Select Case _交換情報識別番号
                Case "8124"
                    str比較元 = サービスコード & str比較元
                    str比較先 = rhs.サービスコード & str比較先
                Case "8222"
                    str比較元 = _給付管理票明細行番号 & str比較元
                    str比較先 = rhs._給付管理票明細行番号 & str比較先
                Case Else
                    ' Because concatenation does not pad, fields of differing lengths shift the
                    ' key. Nothing fields concatenate as empty strings, so records missing a field
                    ' sort before those that have it when the rest matches.
                    str比較元 = _レコード種別コード & サービス種類コード & サービス項目コード & str比較元
                    str比較先 = rhs._レコード種別コード & rhs.サービス種類コード & rhs.サービス項目コード & str比較先
                    ' For these exchange ids the type 03/13 sequence number is prepended again,
                    ' making it the most significant part of the key.
                    If "7155" = _交換情報識別番号 Or "7156" = _交換情報識別番号 Or "7157" = _交換情報識別番号 Or "7158" = _交換情報識別番号 Or _
                    "7194" = _交換情報識別番号 Or "7195" = _交換情報識別番号 Or "7196" = _交換情報識別番号 Then
                        str比較元 = 緊急時施設療養情報レコード順次番号 & str比較元
                        str比較先 = rhs.緊急時施設療養情報レコード順次番号 & str比較先
                    End If
            End Select

            ' StrComp returns negative, zero or positive, and each sign maps to one of the three
            ' constants.
            If 0 = StrComp(str比較元, str比較先, vbBinaryCompare) Then
                Return SAME
            ElseIf 0 > StrComp(str比較元, str比較先, vbBinaryCompare) Then
                Return BEFORE
            ElseIf 0 < StrComp(str比較元, str比較先, vbBinaryCompare) Then
                Return LATER
            Else
            End If

        End If
    End Function


    ''' <summary>
    ''' Column 2 must hold the exchange id. Forms 1, 1-2, both form-7 layouts and 11 have their own
    ''' readers, and every other id goes through selectRecordType, which also checks column 3. An
    ''' array shorter than a reader expects raises IndexOutOfRangeException from the first missing
    ''' column.
    ''' </summary>
    Public Sub SetRecord(ByVal aStrcsvrecord() As String)

        ' 8124/8125 and 8122/8123 share readers in pairs; the column layouts of the two form-7
        ' readers differ from column 17 on.
        Select Case aStrcsvrecord(2)
            Case "7111" '様式一
                Get様式一レコード(aStrcsvrecord)
            Case "7113" '様式一の二
                Get様式一の二レコード(aStrcsvrecord)
            Case "8124", "8125" '様式七_新_レコード型
                Get様式七_レコード(aStrcsvrecord)
            Case "8122", "8123" '様式七_旧_レコード型
                Get様式七_旧_レコード(aStrcsvrecord)
            Case "8222" '様式11
                Get様式十一レコード(aStrcsvrecord)
            Case Else
                selectRecordType(aStrcsvrecord)
        End Select

        ' The office lookup runs only after the reader has set _事業所番号. When no reader matched, the
        ' field is still Nothing, which VB treats as equal to "", so the lookup is skipped.
        If "" <> _事業所番号 Then
            Select Case _交換情報識別番号
                Case "8124", "8222"
                    ' For 8124 and 8222 the office name comes from category "43" via Get個別名称,
                    ' other ids use category "0" and its 名称. The postcode, address and phone below
                    ' always come from category "0", with a separate lookup call each.
                    _事業所名称 = FC事業所情報データ.Get事業所情報FromNo(_事業所番号, "43").Get個別名称("43")
                Case Else
                    _事業所名称 = FC事業所情報データ.Get事業所情報FromNo(_事業所番号, "0").名称
            End Select
            事業所郵便番号 = FC事業所情報データ.Get事業所情報FromNo(_事業所番号, "0").住所_郵便番号
            事業所住所 = FC事業所情報データ.Get事業所情報FromNo(_事業所番号, "0").住所
            事業所連絡先 = FC事業所情報データ.Get事業所情報FromNo(_事業所番号, "0").電話番号
        End If
    End Sub

    ''' <summary>
    ''' Reached only for exchange ids that SetRecord does not handle itself. If the id is not in the
    ''' accepted list, or the column-3 type is not one of the listed codes, no field is assigned at
    ''' all.
    ''' </summary>
    Private Sub selectRecordType(ByVal csvdata() As String)

        ' The list in Is様式2_3_4_5_6_7no3_8_9 is the only gate, so an exchange id added elsewhere
        ' must also be added there before its rows are parsed.
        If Is様式2_3_4_5_6_7no3_8_9(csvdata(2)) = True Then

            ' Types 03 and 13 share one reader, which reads the extra type-13 columns only when
            ' the row is longer than 48 fields.
            Select Case csvdata(3)

                Case "01"
                    Get基本情報レコード(csvdata)
                Case "02"
                    Get明細情報レコード(csvdata)
                Case "03", "13"
                    Get緊急時施設療養費_OR_所定疾患施設療養費レコード(csvdata)
                Case "04"
                    Get特別療養費レコード(csvdata)
                Case "10"
                    Get集計情報レコード(csvdata)
                Case "11"
                    Get特定入所者情報レコード(csvdata)
                Case "12"
                    Get社会福祉法人軽減額レコード(csvdata)
                Case "14"
                    Get明細情報_住所地特例_レコード(csvdata)
                Case "16"
                    Get基本摘要情報レコード(csvdata)
            End Select

        End If

    End Sub


    ''' <summary>
    ''' Plain membership test over a fixed list of exchange ids; any id not listed, including
    ''' Nothing or "", returns False.
    ''' </summary>
    Private Function Is様式2_3_4_5_6_7no3_8_9(ByVal p1 As String) As Boolean
        Select Case p1
            Case "7131", "7132", "71R1", _
                "7143", "7144", "7155", "7156", "7157", "7158", _
                "7171", "7172", "7173", "7174", "7175", "7176", "7177", _
                "8171", "7183", _
                "7194", "7195", "7196"
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Overwrites the name, furigana, insurer name, kana parts, PK_Key and main illness with what
    ''' the user lookup returns for the insured number, insurer number and the given period. Readers
    ''' call it after these columns are assigned, so the lookup sees this row's values.
    ''' </summary>
    Private Sub Get利用者情報(pHihoNo As String, pHokenNo As String, pStartDate As String, pEndDate As String)
        Dim ru = New cFC利用者情報データ.c利用者情報
        ' The object created on the line above is replaced immediately by the lookup result.
        ru = FC利用者情報データ.Get利用者情報(pHihoNo, pHokenNo, pStartDate, pEndDate)
        _被保険者氏名 = ru.利用者氏名
        _フリガナ = ru.利用者氏名_フリガナ
        _保険者名称 = ru.保険者名
        カナ_姓 = ru.利用者_姓_フリガナ
        カナ_名 = ru.利用者_名_フリガナ
        PK_Key = ru.PK_Key
        主傷病 = ru.主傷病
    End Sub
    ''' <summary>
    ''' Chooses the master by the service month parsed with Val. From 200904 on it uses the
    ''' month-aware master with a date built as the first day of that month, from 200604 it uses the
    ''' V2 master, and earlier months return "". The unit count returned by either master is
    ''' discarded.
    ''' </summary>
    Public Function Getサービス名称(ByVal pStrサービスコード As String) As String
        Dim RetName As String = ""
        Dim w_Tanisu As Integer
        Dim pRetShironame As String = ""
        ' A line without a service code (a 99 total line) names nothing: the master has no kind "".
        If pStrサービスコード = "" Then Return RetName
        '200904以降か？
        If Val(_サービス提供年月) >= 200904 Then
            '//指定された年月に有効な コード内容チェクを行う
            Dim w_iSVR_Nendo As Integer
            Dim w_iSVR_Month As Integer
            Dim pSnHokenNo As String

            ' _サービス提供年月 must be YYYYMM; "200904" gives year 2009 and month 4, which become the
            ' date used for the master lookup.
            w_iSVR_Nendo = Val(Mid(_サービス提供年月, 1, 4))
            w_iSVR_Month = Val(Mid(_サービス提供年月, 5, 2))
            pSnHokenNo = ""
            '施設用のときは在所の保険番号の末尾6位
            If 施設所在保険者番号 IsNot Nothing AndAlso
                施設所在保険者番号.Length > 5 Then
                ' Mid is 1-based, so a start of Length-5 with length 6 takes the last six
                ' characters: "12345678" gives "345678".
                pSnHokenNo = Mid(施設所在保険者番号, 施設所在保険者番号.Length - 5, 6)
            Else
                ' An insurer number of five characters or fewer leaves pSnHokenNo as "".
                If _証記載保険者番号.Length > 5 Then
                    pSnHokenNo = Mid(_証記載保険者番号, _証記載保険者番号.Length - 5, 6)
                End If
            End If
            ' A month outside 1–12 makes the DateTime constructor throw
            ' ArgumentOutOfRangeException.
            Dim w_men As New DateTime(w_iSVR_Nendo, w_iSVR_Month, 1)
            '200904以降か？
            Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(w_men, pStrサービスコード, RetName, w_Tanisu, 証記載保険者番号:=pSnHokenNo)
        ElseIf Val(_サービス提供年月) >= 200604 Then
            ' pRetShironame receives an extra output from the V2 master that this method does not
            ' return.
            m_V2ServiceCode.GetKaigoMasterNameAndTanniSu_V2(pStrサービスコード, RetName, w_Tanisu, pRetShironame)
        End If
        ' RetName stays "" when neither master branch runs or the master finds nothing.
        Return RetName
    End Function

    ''' <summary>
    ''' Form 1 carries office-level totals without a record type or person, so only exchange id,
    ''' month, office and the cost summary columns 5–19 are kept, all as strings.
    ''' </summary>
    Private Sub Get様式一レコード(ByVal csvdata() As String)
        _交換情報識別番号 = csvdata(2)
        _サービス提供年月 = csvdata(3)
        _事業所番号 = csvdata(4)
        保険_公費等区分コード = csvdata(5)
        法別番号 = csvdata(6)
        請求情報区分コード = csvdata(7)
        サービス費用件数 = csvdata(8)
        サービス費用単位数 = csvdata(9)
        サービス費用費用合計 = csvdata(10)
        サービス費用保険請求額 = csvdata(11)
        サービス費用公費請求額 = csvdata(12)
        サービス費用利用者負担 = csvdata(13)
        特定入所者介護サービス費等件数 = csvdata(14)
        特定入所者介護サービス費等延べ日数 = csvdata(15)
        特定入所者介護サービス費等費用合計 = csvdata(16)
        特定入所者介護サービス費等利用者負担 = csvdata(17)
        特定入所者介護サービス費等公費請求額 = csvdata(18)
        特定入所者介護サービス費等保険請求額 = csvdata(19)
    End Sub

    ''' <summary>
    ''' Same columns 2–13 as form 1, without the specific-resident columns 14–19.
    ''' </summary>
    Private Sub Get様式一の二レコード(ByVal csvdata() As String)
        _交換情報識別番号 = csvdata(2)
        _サービス提供年月 = csvdata(3)
        _事業所番号 = csvdata(4)
        保険_公費等区分コード = csvdata(5)
        法別番号 = csvdata(6)
        請求情報区分コード = csvdata(7)
        サービス費用件数 = csvdata(8)
        サービス費用単位数 = csvdata(9)
        サービス費用費用合計 = csvdata(10)
        サービス費用保険請求額 = csvdata(11)
        サービス費用公費請求額 = csvdata(12)
        サービス費用利用者負担 = csvdata(13)
    End Sub

    ''' <summary>
    ''' Column order matters: the insured number, insurer number and certification period must be
    ''' set before Get利用者情報 runs, and column 21 must be read before the planning office lookup.
    ''' </summary>
    Private Sub Get基本情報レコード(ByVal csvdata() As String)
        _交換情報識別番号 = csvdata(2)
        _レコード種別コード = csvdata(3)
        _サービス提供年月 = csvdata(4)
        _事業所番号 = csvdata(5)
        _証記載保険者番号 = csvdata(6)
        _被保険者番号 = csvdata(7)
        公費1_負担者番号 = csvdata(8)
        公費1_受給者番号 = csvdata(9)
        公費2_負担者番号 = csvdata(10)
        公費2_受給者番号 = csvdata(11)
        公費3_負担者番号 = csvdata(12)
        公費3_受給者番号 = csvdata(13)
        被保_生年月日 = csvdata(14)
        被保_性別コード = csvdata(15)
        被保_要介護状態区分コード = csvdata(16)

        被保_旧措置入所者特例レコード = csvdata(17)
        被保_認定有効期間開始年月日 = csvdata(18)
        被保_認定有効期間終了年月日 = csvdata(19)
        居宅S計画作成区分コード = csvdata(20)
        居宅S計画事業所番号 = csvdata(21)
        ' The user lookup runs here, before the remaining columns are read, and fills the name
        ' fields ToString and CompareTo use.
        Get利用者情報(_被保険者番号, _証記載保険者番号, 被保_認定有効期間開始年月日, 被保_認定有効期間終了年月日)
        Dim w_カテ As Integer
        ' Planning code 1 maps to category 43 and code 3 to category 46. Any other value leaves
        ' w_カテ at 0, so the office lookup is made with category "00".
        Select Case Val(居宅S計画作成区分コード)
            Case 1
                w_カテ = 43
            Case 3
                w_カテ = 46
            Case Else
        End Select
        居宅S計画事業所名称 = FC事業所情報データ.Get事業所情報FromNo(居宅S計画事業所番号, w_カテ.ToString("00")).Get個別名称(w_カテ.ToString("00"))
        開始年月日 = csvdata(22)
        中止年月日 = csvdata(23)
        中止理由コード = csvdata(24)
        入所_院_年月日 = csvdata(25)
        退所_院_年月日 = csvdata(26)
        入所_院_実日数 = csvdata(27)
        外泊日数 = csvdata(28)
        退所_院_後の状態コード = csvdata(29)
        保険給付率 = Val(csvdata(30))
        公費1給付率 = Val(csvdata(31))
        公費2給付率 = Val(csvdata(32))
        公費3給付率 = Val(csvdata(33))
        合計情報_保険サービス単位数 = csvdata(34)
        合計情報_保険請求額 = csvdata(35)
        合計情報_保険利用者負担額 = csvdata(36)
        合計情報_保険緊急時施設療養費請求額 = csvdata(37)
        合計情報_保険特定診療費請求額 = csvdata(38)
        合計情報_保険特定入所者介護サービス費等請求額 = csvdata(39)
        合計情報_公費1サービス単位数 = csvdata(40)
        合計情報_公費1請求額 = csvdata(41)
        合計情報_公費1本人負担額 = csvdata(42)
        合計情報_公費1緊急時施設療養費請求額 = csvdata(43)
        合計情報_公費1特定診療費請求額 = csvdata(44)
        合計情報_公費1特定入所者介護サービス費請求額 = csvdata(45)
        合計情報_公費2サービス単位数 = csvdata(46)
        合計情報_公費2請求額 = csvdata(47)
        合計情報_公費2本人負担額 = csvdata(48)
        合計情報_公費2緊急時施設療養費請求額 = csvdata(49)
        合計情報_公費2特定診療費請求額 = csvdata(50)
        合計情報_公費2特定入所者介護サービス費請求額 = csvdata(51)
        合計情報_公費3サービス単位数 = csvdata(52)
        合計情報_公費3請求額 = csvdata(53)
        合計情報_公費3本人負担額 = csvdata(54)
        合計情報_公費3緊急時施設療養費請求額 = csvdata(55)
        合計情報_公費3特定診療費請求額 = csvdata(56)
        合計情報_公費3特定入所者介護サービス費請求額 = csvdata(57)
    End Sub

    ''' <summary>
    ''' The summary-remark record carries only the common key columns plus a remark kind code and
    ''' its text.
    ''' </summary>
    Private Sub Get基本摘要情報レコード(ByVal csvdata() As String)
        _交換情報識別番号 = csvdata(2)
        _レコード種別コード = csvdata(3)
        _サービス提供年月 = csvdata(4)
        _事業所番号 = csvdata(5)
        _証記載保険者番号 = csvdata(6)
        _被保険者番号 = csvdata(7)
        基本摘要情報_摘要種類コード = csvdata(8)
        基本摘要情報_内容 = csvdata(9)
    End Sub


    ''' <summary>
    ''' The service name is looked up from kind + item code, using the service month and insurer
    ''' number that must already be set above.
    ''' </summary>
    Private Sub Get明細情報レコード(ByVal csvdata() As String)
        _交換情報識別番号 = csvdata(2)
        _レコード種別コード = csvdata(3)
        _サービス提供年月 = csvdata(4)
        _事業所番号 = csvdata(5)
        _証記載保険者番号 = csvdata(6)
        _被保険者番号 = csvdata(7)
        サービス種類コード = csvdata(8)
        サービス項目コード = csvdata(9)

        サービス名称 = Getサービス名称(サービス種類コード + サービス項目コード)

        単位数 = Val(csvdata(10))
        日数_回数 = Val(csvdata(11))
        公費1対象日数_回数 = Val(csvdata(12))
        公費2対象日数_回数 = Val(csvdata(13))
        公費3対象日数_回数 = Val(csvdata(14))
        サービス単位数 = Val(csvdata(15))
        公費1対象サービス単位数 = Val(csvdata(16))
        公費2対象サービス単位数 = Val(csvdata(17))
        公費3対象サービス単位数 = Val(csvdata(18))
        摘要 = csvdata(19)
        ' Columns past 19 are appended back with commas. A remark that contained commas was split
        ' by the CSV parsing, and this restores it as one string.
        If csvdata.Length > 20 Then
            For i = 20 To csvdata.Length - 1
                摘要 &= "," & csvdata(i)
            Next
        Else

        End If
    End Sub

    ''' <summary>
    ''' Serves both record types 03 and 13. Columns 8–47 are common, and column 47 fills both
    ''' 特定治療_合計 and 緊急時施設療養費合計点数.
    ''' </summary>
    Private Sub Get緊急時施設療養費_OR_所定疾患施設療養費レコード(ByVal csvdata() As String)
        _交換情報識別番号 = csvdata(2)
        _レコード種別コード = csvdata(3)
        _サービス提供年月 = csvdata(4)
        _事業所番号 = csvdata(5)
        _証記載保険者番号 = csvdata(6)
        _被保険者番号 = csvdata(7)

        緊急時施設療養情報レコード順次番号 = csvdata(8)
        緊急時傷病名1 = csvdata(9)
        緊急時傷病名2 = csvdata(10)
        緊急時傷病名3 = csvdata(11)
        緊急時治療開始年月日1 = csvdata(12)
        緊急時治療開始年月日2 = csvdata(13)
        緊急時治療開始年月日3 = csvdata(14)
        往診日数 = csvdata(15)
        往診医療機関名 = csvdata(16)
        通院日数 = csvdata(17)
        通院医療機関名 = csvdata(18)
        緊急時治療管理単位数 = csvdata(19)
        緊急時治療管理日数 = csvdata(20)
        緊急時治療管理小計 = csvdata(21)
        リハビリテーション点数 = csvdata(22)
        処置点数 = csvdata(23)
        手術点数 = csvdata(24)
        麻酔点数 = csvdata(25)
        放射線治療点数 = csvdata(26)
        特定治療_合計 = csvdata(47)
        摘用1 = csvdata(27)
        摘用2 = csvdata(28)
        摘用3 = csvdata(29)
        摘用4 = csvdata(30)
        摘用5 = csvdata(31)
        摘用6 = csvdata(32)
        摘用7 = csvdata(33)
        摘用8 = csvdata(34)
        摘用9 = csvdata(35)
        摘用10 = csvdata(36)
        摘用11 = csvdata(37)
        摘用12 = csvdata(38)
        摘用13 = csvdata(39)
        摘用14 = csvdata(40)
        摘用15 = csvdata(41)
        摘用16 = csvdata(42)
        摘用17 = csvdata(43)
        摘用18 = csvdata(44)
        摘用19 = csvdata(45)
        摘用20 = csvdata(46)
        緊急時施設療養費合計点数 = csvdata(47)
        ' The type-13 disease columns 48–56 are read only when the row is longer than 48 fields;
        ' shorter rows leave them Nothing.
        If csvdata.Length > 48 Then
            所定疾患施設療養費傷病名1 = csvdata(48)
            所定疾患施設療養費傷病名2 = csvdata(49)
            所定疾患施設療養費傷病名3 = csvdata(50)
            所定疾患施設療養費開始年月日1 = csvdata(51)
            所定疾患施設療養費開始年月日2 = csvdata(52)
            所定疾患施設療養費開始年月日3 = csvdata(53)
            所定疾患施設療養費単位数 = csvdata(54)
            所定疾患施設療養費日数 = csvdata(55)
            所定疾患施設療養費小計 = csvdata(56)
        End If
    End Sub

    ''' <summary>
    ''' Numeric columns go through Val, so blanks become 0. The three public-fund day columns stay
    ''' as strings and are printed as-is by ToString.
    ''' </summary>
    Private Sub Get特別療養費レコード(ByVal csvdata() As String)
        _交換情報識別番号 = csvdata(2)
        _レコード種別コード = csvdata(3)
        _サービス提供年月 = csvdata(4)
        _事業所番号 = csvdata(5)
        _証記載保険者番号 = csvdata(6)
        _被保険者番号 = csvdata(7)
        特別療養費レコード順次番号 = csvdata(8)
        特別療養費_傷病名 = csvdata(9)
        特別療養費_識別番号 = csvdata(10)
        単位数 = Val(csvdata(11))
        日数_回数 = Val(csvdata(12))
        サービス単位数 = Val(csvdata(13))
        保険_単位数合計 = Val(csvdata(14))
        公費1日数 = csvdata(15)
        公費1対象サービス単位数 = Val(csvdata(16))
        公費1_単位数合計 = Val(csvdata(17))
        公費2日数 = csvdata(18)
        公費2対象サービス単位数 = Val(csvdata(19))
        公費2_単位数合計 = Val(csvdata(20))
        公費3日数 = csvdata(21)
        公費3対象サービス単位数 = Val(csvdata(22))
        公費3_単位数合計 = Val(csvdata(23))
        摘要 = csvdata(24)
    End Sub

    ''' <summary>
    ''' Kind codes are looked up by their first two characters to get a display name without a
    ''' number prefix.
    ''' </summary>
    Private Sub Get集計情報レコード(ByVal csvdata() As String)

        _交換情報識別番号 = csvdata(2)
        _レコード種別コード = csvdata(3)
        _サービス提供年月 = csvdata(4)
        _事業所番号 = csvdata(5)
        _証記載保険者番号 = csvdata(6)
        _被保険者番号 = csvdata(7)
        サービス種類コード = csvdata(8)
        サービス名称 = c請求_基本.Getサービス種類名称(Mid(csvdata(8), 1, 2), en.Getサービス種類名称_オプション.番号なし)
        サービス実日数 = Val(csvdata(9))
        計画単位数_OR_外部利用型給付上限単位数 = Val(csvdata(10))
        限度額管理対象単位数_OR_外部利用型上限管理対象単位数 = Val(csvdata(11))
        限度額管理対象外単位数_OR_外部利用型外単位数 = Val(csvdata(12))
        給付単位 = Val(csvdata(15))
        短期入所計画日数 = Val(csvdata(13))
        短期入所実日数 = Val(csvdata(14))
        保険_単位数合計 = Val(csvdata(15))
        保険_単位数単価 = Val(csvdata(16))
        保険_請求額 = Val(csvdata(17))
        保険_利用者負担額 = Val(csvdata(18))
        公費1_単位数合計 = Val(csvdata(19))
        公費1_請求額 = Val(csvdata(20))
        公費1_本人負担額 = Val(csvdata(21))
        公費2_単位数合計 = Val(csvdata(22))
        公費2_請求額 = Val(csvdata(23))
        公費2_本人負担額 = Val(csvdata(24))
        公費3_単位数合計 = Val(csvdata(25))
        公費3_請求額 = Val(csvdata(26))
        公費3_本人負担額 = Val(csvdata(27))
        保険分出来高医療費単位数合計 = Val(csvdata(28))
        保険分出来高医療費請求額 = Val(csvdata(29))
        保険分出来高医療費利用者負担額 = Val(csvdata(30))

        公費1_保険分出来高医療費単位数合計 = Val(csvdata(31))
        公費1_保険分出来高医療費請求額 = Val(csvdata(32))
        公費1_保険分出来高医療費利用者負担額 = Val(csvdata(33))

        公費2_保険分出来高医療費単位数合計 = Val(csvdata(34))
        公費2_保険分出来高医療費請求額 = Val(csvdata(35))
        公費2_保険分出来高医療費利用者負担額 = Val(csvdata(36))
        公費3_保険分出来高医療費単位数合計 = Val(csvdata(37))
        公費3_保険分出来高医療費請求額 = Val(csvdata(38))
        公費3_保険分出来高医療費利用者負担額 = Val(csvdata(39))

    End Sub

    ''' <summary>
    ''' Amounts stay as strings except the three public-fund claim amounts in columns 27, 30 and 33,
    ''' which are parsed with Val into the same integer fields that record type 10 uses.
    ''' </summary>
    Private Sub Get特定入所者情報レコード(ByVal csvdata() As String)
        _交換情報識別番号 = csvdata(2)
        _レコード種別コード = csvdata(3)
        _サービス提供年月 = csvdata(4)
        _事業所番号 = csvdata(5)
        _証記載保険者番号 = csvdata(6)
        _被保険者番号 = csvdata(7)
        特定入所レコード順次番号 = csvdata(8)
        サービス種類コード = csvdata(9)
        サービス項目コード = csvdata(10)

        サービス名称 = Getサービス名称(サービス種類コード + サービス項目コード)

        費用単価 = csvdata(11)
        負担限度額 = csvdata(12)
        日数 = csvdata(13)
        公費1日数 = csvdata(14)
        公費2日数 = csvdata(15)
        公費3日数 = csvdata(16)
        費用額 = csvdata(17)
        保険分請求額 = csvdata(18)
        公費1負担額_明細 = csvdata(19)
        公費2負担額_明細 = csvdata(20)
        公費3負担額_明細 = csvdata(21)
        利用者負担額 = csvdata(22)
        費用額合計 = csvdata(23)
        保険分請求額合計 = csvdata(24)
        利用者負担額合計 = csvdata(25)
        公費1_負担額合計 = csvdata(26)
        公費1_請求額 = Val(csvdata(27))
        公費1_本人負担月額 = csvdata(28)
        公費2_負担額合計 = csvdata(29)
        公費2_請求額 = Val(csvdata(30))
        公費2_本人負担月額 = csvdata(31)
        公費3_負担額合計 = csvdata(32)
        公費3_請求額 = Val(csvdata(33))
        公費3_本人負担月額 = csvdata(34)
    End Sub

    ''' <summary>
    ''' All columns are stored as strings unconverted; ToString has no section for record type 12.
    ''' </summary>
    Private Sub Get社会福祉法人軽減額レコード(ByVal csvdata() As String)
        _交換情報識別番号 = csvdata(2)
        _レコード種別コード = csvdata(3)
        _サービス提供年月 = csvdata(4)
        _事業所番号 = csvdata(5)
        _証記載保険者番号 = csvdata(6)
        _被保険者番号 = csvdata(7)
        軽減率 = csvdata(8)
        サービス種類コード = csvdata(9)
        受領すべき利用者負担額の総額 = csvdata(10)
        軽減額 = csvdata(11)
        軽減後利用者負担額 = csvdata(12)
        備考 = csvdata(13)
    End Sub

    ''' <summary>
    ''' Same as Get明細情報レコード except that column 19 holds the facility-location insurer number. It is
    ''' assigned before the name lookup so Getサービス名称 uses its last six characters, and the remark
    ''' starts at column 20.
    ''' </summary>
    Private Sub Get明細情報_住所地特例_レコード(ByVal csvdata() As String)
        _交換情報識別番号 = csvdata(2)
        _レコード種別コード = csvdata(3)
        _サービス提供年月 = csvdata(4)
        _事業所番号 = csvdata(5)
        _証記載保険者番号 = csvdata(6)
        _被保険者番号 = csvdata(7)
        サービス種類コード = csvdata(8)
        サービス項目コード = csvdata(9)
        施設所在保険者番号 = csvdata(19)
        サービス名称 = Getサービス名称(サービス種類コード + サービス項目コード)

        単位数 = Val(csvdata(10))
        日数_回数 = Val(csvdata(11))
        公費1対象日数_回数 = Val(csvdata(12))
        公費2対象日数_回数 = Val(csvdata(13))
        公費3対象日数_回数 = Val(csvdata(14))
        サービス単位数 = Val(csvdata(15))
        公費1対象サービス単位数 = Val(csvdata(16))
        公費2対象サービス単位数 = Val(csvdata(17))
        公費3対象サービス単位数 = Val(csvdata(18))
        摘要 = csvdata(20)
        ' Remark columns from 21 onward are rejoined with commas, as in the ordinary detail
        ' reader.
        If csvdata.Length > 21 Then
            For i = 21 To csvdata.Length - 1
                摘要 &= "," & csvdata(i)
            Next
        Else

        End If
    End Sub

    ''' <summary>
    ''' New form-7 layout for 8124/8125; the office number precedes the service month here, unlike
    ''' the statement forms.
    ''' </summary>
    Private Sub Get様式七_レコード(ByVal csvdata() As String)
        _交換情報識別番号 = csvdata(2)
        _事業所番号 = csvdata(3)
        指定_基準該当等事業所区分コード = csvdata(4)
        _サービス提供年月 = csvdata(5)
        _証記載保険者番号 = csvdata(6)
        単位数単価 = csvdata(7)
        _被保険者番号 = csvdata(8)
        公費負担者番号 = csvdata(9)
        公費受給者番号 = csvdata(10)
        被保険者生年月日 = csvdata(11)
        性別コード = csvdata(12)
        要介護状態区分コード = csvdata(13)
        認定有効期間_開始 = csvdata(14)
        認定有効期間_終了 = csvdata(15)
        ' The certification period read just above limits which user entry the lookup returns.
        Get利用者情報(_被保険者番号, _証記載保険者番号, 認定有効期間_開始, 認定有効期間_終了)
        居宅S計画作成依頼届出年月日 = csvdata(16)
        ' Detail line number and service code occupy columns 17–18, one column later than in the
        ' old layout.
        _サービス計画費明細行番号 = csvdata(17)
        サービスコード = csvdata(18)

        サービス名称 = Getサービス名称(サービスコード)

        単位数 = Val(csvdata(19))
        日数_回数 = Val(csvdata(20))
        サービス単位数 = Val(csvdata(21))
        単位数合計 = csvdata(22)
        請求金額 = csvdata(23)
        担当介護支援専門員番号 = csvdata(24)
        摘要 = csvdata(25)
    End Sub

    ''' <summary>
    ''' Old form-7 layout for 8122/8123 has no detail line number, no count or unit columns after
    ''' the unit value, and no service name lookup, so サービス名称 stays Nothing.
    ''' </summary>
    Private Sub Get様式七_旧_レコード(ByVal csvdata() As String)
        _交換情報識別番号 = csvdata(2)
        _事業所番号 = csvdata(3)
        指定_基準該当等事業所区分コード = csvdata(4)
        _サービス提供年月 = csvdata(5)
        _証記載保険者番号 = csvdata(6)
        単位数単価 = csvdata(7)
        _被保険者番号 = csvdata(8)
        公費負担者番号 = csvdata(9)
        公費受給者番号 = csvdata(10)
        被保険者生年月日 = csvdata(11)
        性別コード = csvdata(12)
        要介護状態区分コード = csvdata(13)
        認定有効期間_開始 = csvdata(14)
        認定有効期間_終了 = csvdata(15)
        ' Same user lookup as the new layout, keyed on the certification period.
        Get利用者情報(_被保険者番号, _証記載保険者番号, 認定有効期間_開始, 認定有効期間_終了)
        居宅S計画作成依頼届出年月日 = csvdata(16)
        サービスコード = csvdata(17)

        単位数 = Val(csvdata(18))
        請求金額 = csvdata(19)
        担当介護支援専門員番号 = csvdata(20)
        摘要 = csvdata(21)
    End Sub

    ''' <summary>
    ''' Form 11 puts the target month in _対象年月 and never sets _サービス提供年月, so any logic here that
    ''' reads the service month sees Nothing.
    ''' </summary>
    Private Sub Get様式十一レコード(ByVal csvdata() As String)
        _交換情報識別番号 = csvdata(2)
        _対象年月 = csvdata(3)
        _証記載保険者番号 = csvdata(4)
        _事業所番号 = csvdata(5)
        給付管理票情報作成区分コード = csvdata(6)
        給付管理票作成年月日 = csvdata(7)
        給付管理票種別区分コード = csvdata(8)
        _給付管理票明細行番号 = csvdata(9)
        _被保険者番号 = csvdata(10)
        被保険者生年月日 = csvdata(11)
        性別コード = csvdata(12)
        要介護状態区分コード = csvdata(13)
        限度額適用期間_開始 = csvdata(14)
        限度額適用期間_終了 = csvdata(15)
        居宅_介護予防支給限度額 = csvdata(16)
        居宅S計画作成区分コード = csvdata(17)
        ' The user lookup uses the limit period instead of a certification period.
        Get利用者情報(_被保険者番号, _証記載保険者番号, 限度額適用期間_開始, 限度額適用期間_終了)
        サービス事業所番号 = csvdata(18)
        指定_基準該当_地域密着型サービス識別コード = csvdata(19)
        サービス種類コード = csvdata(20)
        ' An empty kind code skips the name lookup and leaves サービス種類名 Nothing. The office lookup
        ' below still runs, taking the full kind code as category and its first two characters for
        ' the name.
        If "" <> csvdata(20) Then
            サービス種類名 = c請求_基本.Getサービス種類名称(Mid(csvdata(20), 1, 2), en.Getサービス種類名称_オプション.番号なし)
        End If
        サービス事業所名 = FC事業所情報データ.Get事業所情報FromNo(サービス事業所番号, サービス種類コード).Get個別名称(Mid(サービス種類コード, 1, 2))
        給付計画単位数_日数 = csvdata(21)
        限度額管理期間における前月までの給付計画日数 = csvdata(22)
        指定サービス分小計 = csvdata(23)
        基準該当サービス分小計 = csvdata(24)
        給付計画合計単位_日数 = csvdata(25)
        担当介護支援専門員番号 = csvdata(26)
        委託先の居宅介護支援事業所番号 = csvdata(27)
        委託先の担当介護支援専門員番号 = csvdata(28)
    End Sub

    ''' <summary>
    ''' Shows the fund-1 unit total when it is positive, otherwise the insurance total: 0 and 787
    ''' give 787, while 500 and 787 give 500.
    ''' </summary>
    Public ReadOnly Property 様式七_一覧_表示用_単位数合計 As Double
        Get
            If 公費1_単位数合計 > 0 Then
                Return 公費1_単位数合計
            Else
                Return 保険_単位数合計
            End If
        End Get
    End Property

    ''' <summary>
    ''' Same choice for the billed amount: a positive fund-1 claim wins, otherwise the insurance
    ''' claim is returned.
    ''' </summary>
    Public ReadOnly Property 様式七_一覧_表示用_保険請求額 As Double
        Get
            If 公費1_請求額 > 0 Then
                Return 公費1_請求額
            Else
                Return 保険_請求額
            End If
        End Get
    End Property

End Class
