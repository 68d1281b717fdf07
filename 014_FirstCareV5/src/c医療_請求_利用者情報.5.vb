' Holds one user's medical-billing data for one billing month: identity fields, the month's first
' and last day, insurance and public-expense slots, scheduled and actual monthly records, billing
' records split by insurer category, and instruction-period dates for the schedule view. The
' constructor fills two shared lookup tables whenever they are still Nothing. One maps
' designated-city wards to a parent code and name with a flag. The other maps prefecture numbers 1
' to 47 to a name and an organization code, which the nested c医療_広域連合 searches by number. Each
' instance then creates a c医療_請求_公費調整額Collector bound to itself, after both tables exist.
Partial Public Class c医療_請求_利用者情報
    ''' <summary>
    ''' Key of the user this data belongs to; starts as an empty string until the caller assigns it.
    ''' </summary>
    Public FK_利用者 As String = ""

    ''' <summary>
    ''' Reading (kana) form of the name, kept beside 氏名 below; both start empty and are filled by
    ''' callers.
    ''' </summary>
    Public 氏名_フリガナ As String = ""
    Public 氏名 As String = ""
    ''' <summary>
    ''' New Date is DateTime.MinValue (0001-01-01), so an unassigned birth date is that value rather
    ''' than Nothing; callers that compute ages should treat it as unset.
    ''' </summary>
    Public 生年月日 As Date = New Date
    Public 性別 As String = ""
    ''' <summary>
    ''' First day of the billing month; like 請求年月_月末 it defaults to DateTime.MinValue until set, so
    ''' the pair only forms a real range after both are assigned.
    ''' </summary>
    Public 請求年月_月初 As Date = New Date
    ''' <summary>
    ''' Last day of the billing month, paired with 請求年月_月初 to bound the month being billed.
    ''' </summary>
    Public 請求年月_月末 As Date = New Date

    ''' <summary>
    ''' VB array bounds are inclusive, so this holds 32 slots, indexes 0 to 31; every slot starts as
    ''' Nothing and must be checked before use.
    ''' </summary>
    Public 保険証情報(31) As cデータ_利用者_医療保険_被保
    ''' <summary>
    ''' Two-dimensional array of 3 by 32 slots (first index 0 to 2, second 0 to 31), all starting as
    ''' Nothing, so readers must test each slot before dereferencing it.
    ''' </summary>
    Public 公費情報(2, 31) As cデータ_利用者_医療保険_公費
    ''' <summary>
    ''' Monthly aggregate for planned services, created with an empty key and 0 so the field is
    ''' never Nothing even before real data is loaded.
    ''' </summary>
    Public DB月単位情報_予定 As New c医療_請求_月単位情報("", 0)
    ''' <summary>
    ''' Monthly aggregate for actual services, built the same way as the planned one so callers can
    ''' compare the two without null checks.
    ''' </summary>
    Public DB月単位情報_実績 As New c医療_請求_月単位情報("", 0)
    ''' <summary>
    ''' Weekly schedule records for the user; the list exists from construction and is empty until
    ''' filled.
    ''' </summary>
    Public DB週間予定_リスト As New List(Of c医療_週間DB_データ)
    ''' <summary>
    ''' Monthly planned records; kept apart from the actual records below so plan and result can be
    ''' processed separately.
    ''' </summary>
    Public DB月間予定_リスト As New List(Of c医療_月間DB_データ)
    ''' <summary>
    ''' Monthly actual records, the counterpart of DB月間予定_リスト.
    ''' </summary>
    Public DB月間実績_リスト As New List(Of c医療_月間DB_データ)
    ''' <summary>
    ''' Billing records are split into three lists by insurer category, each created empty per
    ''' instance so code can add to any of them without a null check.
    ''' </summary>
    Public m医療保険請求データリスト_社保 As New List(Of cデータ_医療_保険請求)
    ''' <summary>
    ''' Second of the three insurer-category billing lists.
    ''' </summary>
    Public m医療保険請求データリスト_国保 As New List(Of cデータ_医療_保険請求)
    ''' <summary>
    ''' Third of the three insurer-category billing lists.
    ''' </summary>
    Public m医療保険請求データリスト_後期 As New List(Of cデータ_医療_保険請求)
    ''' <summary>
    ''' Public-expense entries typed as c請求_公費情報; a separate list below holds the c医療_請求_公費情報 type,
    ''' so the two types are never mixed in one list.
    ''' </summary>
    Public 公費リスト As New List(Of c請求_公費情報)
    ''' <summary>
    ''' Public-expense entries of the medical-specific type, kept apart from 公費リスト.
    ''' </summary>
    Public 公費リスト_医療 As New List(Of c医療_請求_公費情報)

    ''' <summary>
    ''' Array of instruction-period dates with no initializer, so it stays Nothing until assigned;
    ''' readers must check it before indexing.
    ''' </summary>
    Public スケジュール_指示期間 As Date()

    ''' <summary>
    ''' Integer start of the instruction period used for the schedule display, separate from the
    ''' Date array above; defaults to 0 until set.
    ''' </summary>
    Public Property スケジュール表示用_指示期間開始日 As Integer = 0
    ''' <summary>
    ''' Integer end of the same display period; 0 while unset, like the start.
    ''' </summary>
    Public Property スケジュール表示用_指示期間終了日 As Integer = 0
#Region "請求書作成に必要な情報"

    Partial Public Class c医療_政令指定都市
        ''' <summary>
        ''' Per-entry flag; in the table filled by the outer constructor, the Sapporo, Kyoto and
        ''' Hiroshima rows pass False and the other cities' rows pass True.
        ''' </summary>
        Public pBln作成時に切り捨てない As Boolean
        ''' <summary>
        ''' Code and name of the municipality or ward itself, the first code/name pair in each table
        ''' row.
        ''' </summary>
        Public p市区町村コード As String
        Public p市区町村名 As String


        ''' <summary>
        ''' Code and name of the parent body. For True rows a ward points to its city's row; for
        ''' example 横浜市鶴見区 "144014" points to "144006". Kyoto and Hiroshima rows repeat their own
        ''' code and name here instead.
        ''' </summary>
        Public p広域連合コード As String
        ''' <summary>
        ''' Name paired with p広域連合コード; a few rows carry leading or trailing spaces, so exact-string
        ''' comparison on names may not match.
        ''' </summary>
        Public p広域連合名 As String

    End Class

    Partial Public Class c医療_広域連合
        ''' <summary>
        ''' Prefecture number that f_Find compares against; the shared table uses 1 to 47.
        ''' </summary>
        Public p番号 As Integer
        Public p都道府県名 As String
        Public p医療保険組織コード As String
        ''' <summary>
        ''' Shared across all instances and filled by the outer class's constructor; until an outer
        ''' instance is created it is Nothing, and both lookups then return "".
        ''' </summary>
        Public Shared pArr広域連合_都道府県リスト As c医療_広域連合()
        ''' <summary>
        ''' Stores the three values as given; no validation, so duplicates or out-of-range numbers
        ''' are accepted.
        ''' </summary>
        Public Sub New(ByVal arg番号 As Integer, ByVal arg都道府県名 As String, ByVal arg医療保険組織コード As String)
            MyClass.p番号 = arg番号
            MyClass.p都道府県名 = arg都道府県名
            MyClass.p医療保険組織コード = arg医療保険組織コード

        End Sub
        ''' <summary>The 広域連合 (医療保険組織) code of prefecture number n (1-47); "" when unknown.</summary>
        Public Shared Function f_Find広域連合番号(ByVal i番号 As Integer) As String
            ' Delegates to f_Find; for example 13 finds the 東京都 row and returns "39130000", while
            ' 99 finds nothing and yields "".
            Dim r As c医療_広域連合 = f_Find(i番号)
            ' Returning "" instead of Nothing lets callers concatenate or compare the result
            ' without a null check.
            Return If(r Is Nothing, "", r.p医療保険組織コード)
        End Function
        ''' <summary>The prefecture name of number n (1-47); "" when unknown.</summary>
        Public Shared Function f_Find都道府県(ByVal i番号 As Integer) As String
            ' Same search as f_Find広域連合番号, returning the name field instead; 27 gives "大阪府".
            Dim r As c医療_広域連合 = f_Find(i番号)
            ' Same empty-string fallback as the code lookup.
            Return If(r Is Nothing, "", r.p都道府県名)
        End Function
        ''' <summary>
        ''' Linear scan of the shared array; the first entry whose number matches wins, so if two
        ''' entries shared a number the later one would never be returned.
        ''' </summary>
        Private Shared Function f_Find(ByVal i番号 As Integer) As c医療_広域連合
            ' Guards the case where no outer instance has filled the table yet.
            If pArr広域連合_都道府県リスト Is Nothing Then Return Nothing
            For Each r As c医療_広域連合 In pArr広域連合_都道府県リスト
                ' Skips Nothing elements so a partly filled array cannot raise an exception here.
                If r IsNot Nothing AndAlso r.p番号 = i番号 Then Return r
            Next
            ' Reached when no entry matches, including for 0 or negative numbers.
            Return Nothing
        End Function
    End Class


#End Region


    ''' <summary>
    ''' One-element array (index 0 only) whose element starts as Nothing, so code must create the
    ''' list before adding to it.
    ''' </summary>
    Public m一利用者の中の開始日別_医療データ_リスト(0) As List(Of cデータ_医療_保険請求)

    ''' <summary>
    ''' Fills the shared lookup tables on demand and then creates the adjustment-amount collector;
    ''' the tables are shared, so the filled arrays persist after this instance is gone.
    ''' </summary>
    Public Sub New()
        ' Only fills the designated-city table when it is still Nothing; later constructions reuse
        ' whatever array is already there, including one a caller assigned.
        If c医療_政令指定都市.pArr政令指定都市リスト Is Nothing Then
            ' Each row passes a flag, the entry's own code and name, then a parent code and name.
            ' Wards usually share their city's parent code, while Kyoto and Hiroshima rows point
            ' to themselves.
            c医療_政令指定都市.pArr政令指定都市リスト = New c医療_政令指定都市() {
                New c医療_政令指定都市(False, "010017", "北海道札幌市", "010017", "北海道札幌市"),
                New c医療_政令指定都市(False, "014019", "札幌市中央区", "010017", "北海道札幌市"),
                New c医療_政令指定都市(False, "014027", "札幌市北区", "010017", "北海道札幌市"),
                New c医療_政令指定都市(False, "014035", "札幌市東区", "010017", "北海道札幌市"),
                New c医療_政令指定都市(False, "014043", "札幌市白石区", "010017", "北海道札幌市"),
                New c医療_政令指定都市(False, "014050", "札幌市豊平区", "010017", "北海道札幌市"),
                New c医療_政令指定都市(False, "014068", "札幌市南区", "010017", "北海道札幌市"),
                New c医療_政令指定都市(False, "014076", "札幌市西区", "010017", "北海道札幌市"),
                New c医療_政令指定都市(False, "014084", "札幌市厚別区", "010017", "北海道札幌市"),
                New c医療_政令指定都市(False, "014092", "札幌市手稲区", "010017", "北海道札幌市"),
                New c医療_政令指定都市(False, "014100", "札幌市清田区", "010017", "北海道札幌市"),
                New c医療_政令指定都市(True, "040014", "宮城県仙台市", "044008", " 宮城県仙台市"),
                New c医療_政令指定都市(True, "044016", "仙台市青葉区", "044008", " 宮城県仙台市"),
                New c医療_政令指定都市(True, "044024", "仙台市宮城野区", "044008", "宮城県仙台市"),
                New c医療_政令指定都市(True, "044032", "仙台市若林区", "044008", "宮城県仙台市"),
                New c医療_政令指定都市(True, "044040", "仙台市太白区", "044008", "宮城県仙台市"),
                New c医療_政令指定都市(True, "044057", "仙台市泉区", "044008", "宮城県仙台市"),
                New c医療_政令指定都市(True, "114009", "埼玉県さいたま市", "114009", "埼玉県さいたま市"),
                New c医療_政令指定都市(True, "114017", "さいたま市西区", "114009", "埼玉県さいたま市"),
                New c医療_政令指定都市(True, "114025", "さいたま市北区", "114009", "埼玉県さいたま市"),
                New c医療_政令指定都市(True, "114033", "さいたま市大宮区", "114009", "埼玉県さいたま市"),
                New c医療_政令指定都市(True, "114041", "さいたま市見沼区", "114009", "埼玉県さいたま市"),
                New c医療_政令指定都市(True, "114058", "さいたま市中央区", "114009", "埼玉県さいたま市"),
                New c医療_政令指定都市(True, "114066", "さいたま市桜区", "114009", "埼玉県さいたま市"),
                New c医療_政令指定都市(True, "114074", "さいたま市浦和区", "114009", "埼玉県さいたま市"),
                New c医療_政令指定都市(True, "114082", "さいたま市南区", "114009", "埼玉県さいたま市"),
                New c医療_政令指定都市(True, "114090", "さいたま市緑区", "114009", "埼玉県さいたま市"),
                New c医療_政令指定都市(True, "124008", "千葉県千葉市", "124008", "千葉県千葉市"),
                New c医療_政令指定都市(True, "124016", "千葉市中央区", "124008", "千葉県千葉市"),
                New c医療_政令指定都市(True, "124024", "千葉市花見川区", "124008", "千葉県千葉市"),
                New c医療_政令指定都市(True, "124032", "千葉市稲毛区", "124008", "千葉県千葉市"),
                New c医療_政令指定都市(True, "124040", "千葉市若葉区", "124008", "千葉県千葉市"),
                New c医療_政令指定都市(True, "124057", "千葉市緑区", "124008", "千葉県千葉市"),
                New c医療_政令指定都市(True, "124065", "千葉市美浜区", "124008", "千葉県千葉市"),
                New c医療_政令指定都市(True, "144006", "神奈川県横浜市", "144006", "神奈川県横浜市"),
                New c医療_政令指定都市(True, "144014", "横浜市鶴見区", "144006", "神奈川県横浜市"),
                New c医療_政令指定都市(True, "144022", "横浜市神奈川区", "144006", "神奈川県横浜市"),
                New c医療_政令指定都市(True, "144030", "横浜市西区", "144006", "神奈川県横浜市"),
                New c医療_政令指定都市(True, "144048", "横浜市中区", "144006", "神奈川県横浜市"),
                New c医療_政令指定都市(True, "144055", "横浜市南区", "144006", "神奈川県横浜市"),
                New c医療_政令指定都市(True, "144063", "横浜市港南区", "144006", "神奈川県横浜市"),
                New c医療_政令指定都市(True, "144071", "横浜市保土ケ谷区", "144006", "神奈川県横浜市"),
                New c医療_政令指定都市(True, "144089", "横浜市旭区", "144006", "神奈川県横浜市"),
                New c医療_政令指定都市(True, "144097", "横浜市磯子区", "144006", "神奈川県横浜市"),
                New c医療_政令指定都市(True, "144105", "横浜市金沢区", "144006", "神奈川県横浜市"),
                New c医療_政令指定都市(True, "144113", "横浜市港北区", "144006", "神奈川県横浜市"),
                New c医療_政令指定都市(True, "144121", "横浜市緑区", "144006", "神奈川県横浜市"),
                New c医療_政令指定都市(True, "144139", "横浜市戸塚区", "144006", "神奈川県横浜市"),
                New c医療_政令指定都市(True, "144147", "横浜市瀬谷区", "144006", "神奈川県横浜市"),
                New c医療_政令指定都市(True, "144154", "横浜市栄区", "144006", "神奈川県横浜市"),
                New c医療_政令指定都市(True, "144162", "横浜市泉区", "144006", "神奈川県横浜市"),
                New c医療_政令指定都市(True, "144170", "横浜市青葉区", "144006", "神奈川県横浜市"),
                New c医療_政令指定都市(True, "144188", "横浜市都筑区", "144006", "神奈川県横浜市"),
                New c医療_政令指定都市(True, "145003", "神奈川県川崎市", "145003", "神奈川県川崎市"),
                New c医療_政令指定都市(True, "145011", "川崎市川崎区", "145003", "神奈川県川崎市"),
                New c医療_政令指定都市(True, "145029", "川崎市幸区", "145003", "神奈川県川崎市"),
                New c医療_政令指定都市(True, "145037", "川崎市中原区", "145003", "神奈川県川崎市"),
                New c医療_政令指定都市(True, "145045", "川崎市高津区", "145003", "神奈川県川崎市"),
                New c医療_政令指定都市(True, "145052", "川崎市多摩区", "145003", "神奈川県川崎市"),
                New c医療_政令指定都市(True, "145060", "川崎市宮前区", "145003", "神奈川県川崎市"),
                New c医療_政令指定都市(True, "145078", "川崎市麻生区", "145003", "神奈川県川崎市"),
                New c医療_政令指定都市(True, "146001", "神奈川県相模原市", "146001", "神奈川県相模原市"),
                New c医療_政令指定都市(True, "146019", "相模原市緑区", "146001", "神奈川県相模原市"),
                New c医療_政令指定都市(True, "146027", "相模原市中央区", "146001", "神奈川県相模原市"),
                New c医療_政令指定都市(True, "146035", "相模原市南区", "146001", "神奈川県相模原市"),
                New c医療_政令指定都市(True, "154005", "新潟県新潟市", "154005", "新潟県新潟市"),
                New c医療_政令指定都市(True, "154013", "新潟市北区", "154005", "新潟県新潟市"),
                New c医療_政令指定都市(True, "154021", "新潟市東区", "154005", "新潟県新潟市"),
                New c医療_政令指定都市(True, "154039", "新潟市中央区", "154005", "新潟県新潟市"),
                New c医療_政令指定都市(True, "154047", "新潟市江南区", "154005", "新潟県新潟市"),
                New c医療_政令指定都市(True, "154054", "新潟市秋葉区", "154005", "新潟県新潟市"),
                New c医療_政令指定都市(True, "154062", "新潟市南区", "154005", "新潟県新潟市"),
                New c医療_政令指定都市(True, "154070", "新潟市西区", "154005", "新潟県新潟市"),
                New c医療_政令指定都市(True, "154088", "新潟市西蒲区", "154005", "新潟県新潟市"),
                New c医療_政令指定都市(True, "225003", "静岡県浜松市", "225003", "静岡県浜松市"),
                New c医療_政令指定都市(True, "224006", "静岡県静岡市", "224006", "静岡県静岡市"),
                New c医療_政令指定都市(True, "224014", "静岡市葵区", "224006", "静岡県静岡市"),
                New c医療_政令指定都市(True, "224022", "静岡市駿河区", "224006", "静岡県静岡市"),
                New c医療_政令指定都市(True, "224030", "静岡市清水区", "224006", "静岡県静岡市"),
                New c医療_政令指定都市(True, "225011", "浜松市中区", "225003", "静岡県浜松市"),
                New c医療_政令指定都市(True, "225029", "浜松市東区", "225003", "静岡県浜松市"),
                New c医療_政令指定都市(True, "225037", "浜松市西区", "225003", "静岡県浜松市"),
                New c医療_政令指定都市(True, "225045", "浜松市南区", "225003", "静岡県浜松市"),
                New c医療_政令指定都市(True, "225052", "浜松市北区", "225003", "静岡県浜松市"),
                New c医療_政令指定都市(True, "225060", "浜松市浜北区", "225003", "静岡県浜松市"),
                New c医療_政令指定都市(True, "225078", "浜松市天竜区", "225003", "静岡県浜松市"),
                New c医療_政令指定都市(True, "234005", "愛知県名古屋市", "230011", "愛知県名古屋市"),
                New c医療_政令指定都市(True, "234013", "名古屋市千種区", "230011", "愛知県名古屋市"),
                New c医療_政令指定都市(True, "234021", "名古屋市東区", "230011", "愛知県名古屋市"),
                New c医療_政令指定都市(True, "234039", "名古屋市北区", "230011", "愛知県名古屋市"),
                New c医療_政令指定都市(True, "234047", "名古屋市西区", "230011", "愛知県名古屋市"),
                New c医療_政令指定都市(True, "234054", "名古屋市中村区", "230011", "愛知県名古屋市"),
                New c医療_政令指定都市(True, "234062", "名古屋市中区", "230011", "愛知県名古屋市"),
                New c医療_政令指定都市(True, "234070", "名古屋市昭和区", "230011", "愛知県名古屋市"),
                New c医療_政令指定都市(True, "234088", "名古屋市瑞穂区", "230011", "愛知県名古屋市"),
                New c医療_政令指定都市(True, "234096", "名古屋市熱田区", "230011", "愛知県名古屋市"),
                New c医療_政令指定都市(True, "234104", "名古屋市中川区", "230011", "愛知県名古屋市"),
                New c医療_政令指定都市(True, "234112", "名古屋市港区", "230011", "愛知県名古屋市"),
                New c医療_政令指定都市(True, "234120", "名古屋市南区", "230011", "愛知県名古屋市"),
                New c医療_政令指定都市(True, "234138", "名古屋市守山区", "230011", "愛知県名古屋市"),
                New c医療_政令指定都市(True, "234146", "名古屋市緑区", "230011", "愛知県名古屋市"),
                New c医療_政令指定都市(True, "234153", "名古屋市名東区", "230011", "愛知県名古屋市"),
                New c医療_政令指定都市(True, "234161", "名古屋市天白区", "230011", "愛知県名古屋市"),
                New c医療_政令指定都市(False, "264002", "京都府京都市", "264002", "京都府京都市"),
                New c医療_政令指定都市(False, "264010", "京都府京都市北区", "264010", "京都府京都市北区"),
                New c医療_政令指定都市(False, "264028", "京都府京都市上京区", "264028", "京都府京都市上京区"),
                New c医療_政令指定都市(False, "264036", "京都府京都市左京区", "264036", "京都府京都市左京区"),
                New c医療_政令指定都市(False, "264044", "京都府京都市中京区", "264044", "京都府京都市中京区"),
                New c医療_政令指定都市(False, "264069", "京都府京都市東山区", "264069", "京都府京都市東山区"),
                New c医療_政令指定都市(False, "264077", "京都府京都市山科区", "264077", "京都府京都市山科区"),
                New c医療_政令指定都市(False, "264085", "京都府京都市下京区", "264085", "京都府京都市下京区"),
                New c医療_政令指定都市(False, "264093", "京都府京都市南区", "264093", "京都府京都市南区"),
                New c医療_政令指定都市(False, "264101", "京都府京都市右京区", "264101", "京都府京都市右京区"),
                New c医療_政令指定都市(False, "264119", "京都府京都市西京区", "264119", "京都府京都市西京区"),
                New c医療_政令指定都市(False, "264127", "京都府京都市伏見区", "264127", "京都府京都市伏見区"),
                New c医療_政令指定都市(False, "264135", "京都府京都市深草支所", "264135", "京都府京都市深草支所"),
                New c医療_政令指定都市(False, "264143", "京都府京都市醍醐支所", "264143", "京都府京都市醍醐支所"),
                New c医療_政令指定都市(False, "264150", "京都府京都市洛西支所", "264150", "京都府京都市洛西支所"),
                New c医療_政令指定都市(False, "264168", "京都府京都市京北出張所", "264168", "京都府京都市京北出張所"),
                New c医療_政令指定都市(True, "274001", "大阪府大阪市", "274001", "大阪府大阪市"),
                New c医療_政令指定都市(True, "274019", "大阪市北区", "274001", "大阪府大阪市"),
                New c医療_政令指定都市(True, "274027", "大阪市都島区", "274001", "大阪府大阪市"),
                New c医療_政令指定都市(True, "274035", "大阪市福島区", "274001", "大阪府大阪市"),
                New c医療_政令指定都市(True, "274043", "大阪市此花区", "274001", "大阪府大阪市"),
                New c医療_政令指定都市(True, "274050", "大阪市中央区", "274001", "大阪府大阪市"),
                New c医療_政令指定都市(True, "274068", "大阪市西区", "274001", "大阪府大阪市"),
                New c医療_政令指定都市(True, "274076", "大阪市港区", "274001", "大阪府大阪市"),
                New c医療_政令指定都市(True, "274084", "大阪市大正区", "274001", "大阪府大阪市"),
                New c医療_政令指定都市(True, "274092", "大阪市天王寺区", "274001", "大阪府大阪市"),
                New c医療_政令指定都市(True, "274118", "大阪市浪速区", "274001", "大阪府大阪市"),
                New c医療_政令指定都市(True, "274134", "大阪市西淀川区", "274001", "大阪府大阪市"),
                New c医療_政令指定都市(True, "274142", "大阪市淀川区", "274001", "大阪府大阪市"),
                New c医療_政令指定都市(True, "274159", "大阪市東淀川区", "274001", "大阪府大阪市"),
                New c医療_政令指定都市(True, "274167", "大阪市東成区", "274001", "大阪府大阪市"),
                New c医療_政令指定都市(True, "274175", "大阪市生野区", "274001", "大阪府大阪市"),
                New c医療_政令指定都市(True, "274183", "大阪市旭区", "274001", "大阪府大阪市"),
                New c医療_政令指定都市(True, "274191", "大阪市城東区", "274001", "大阪府大阪市"),
                New c医療_政令指定都市(True, "274209", "大阪市鶴見区", "274001", "大阪府大阪市"),
                New c医療_政令指定都市(True, "274217", "大阪市阿倍野区", "274001", "大阪府大阪市"),
                New c医療_政令指定都市(True, "274225", "大阪市住之江区", "274001", "大阪府大阪市"),
                New c医療_政令指定都市(True, "274233", "大阪市住吉区", "274001", "大阪府大阪市"),
                New c医療_政令指定都市(True, "274241", "大阪市東住吉区", "274001", "大阪府大阪市"),
                New c医療_政令指定都市(True, "274258", "大阪市平野区", "274001", "大阪府大阪市"),
                New c医療_政令指定都市(True, "274266", "大阪市西成区", "274001", "大阪府大阪市"),
                New c医療_政令指定都市(True, "275008", "大阪府堺市", "275008", "大阪府堺市"),
                New c医療_政令指定都市(True, "275016", "堺市堺区", "275008", "大阪府堺市"),
                New c医療_政令指定都市(True, "275024", "堺市中区", "275008", "大阪府堺市"),
                New c医療_政令指定都市(True, "275032", "堺市東区", "275008", "大阪府堺市"),
                New c医療_政令指定都市(True, "275040", "堺市西区", "275008", "大阪府堺市"),
                New c医療_政令指定都市(True, "275057", "堺市南区", "275008", "大阪府堺市"),
                New c医療_政令指定都市(True, "275065", "堺市北区", "275008", "大阪府堺市"),
                New c医療_政令指定都市(True, "275073", "堺市美原区", "275008", "大阪府堺市"),
                New c医療_政令指定都市(True, "284000", "兵庫県神戸市", "284000", "兵庫県神戸市"),
                New c医療_政令指定都市(True, "284018", "神戸市東灘区", "284000", "兵庫県神戸市"),
                New c医療_政令指定都市(True, "284026", "神戸市灘区  ", "284000", "兵庫県神戸市"),
                New c医療_政令指定都市(True, "284034", "神戸市中央区", "284000", "兵庫県神戸市"),
                New c医療_政令指定都市(True, "284059", "神戸市兵庫区", "284000", "兵庫県神戸市"),
                New c医療_政令指定都市(True, "284067", "神戸市長田区", "284000", "兵庫県神戸市"),
                New c医療_政令指定都市(True, "284075", "神戸市須磨区", "284000", "兵庫県神戸市"),
                New c医療_政令指定都市(True, "284083", "神戸市垂水区", "284000", "兵庫県神戸市"),
                New c医療_政令指定都市(True, "284091", "神戸市北区  ", "284000", "兵庫県神戸市"),
                New c医療_政令指定都市(True, "284109", "神戸市北須磨支所", "284000", "兵庫県神戸市"),
                New c医療_政令指定都市(True, "284117", "神戸市西区  ", "284000", "兵庫県神戸市"),
                New c医療_政令指定都市(False, "344002", "広島県広島市", "344002", "広島県広島市"),
                New c医療_政令指定都市(False, "344010", "広島県広島市中区", "344010", "広島県広島市中区"),
                New c医療_政令指定都市(False, "344028", "広島県広島市東区", "344028", "広島県広島市東区"),
                New c医療_政令指定都市(False, "344036", "広島県広島市南区", "344036", "広島県広島市南区"),
                New c医療_政令指定都市(False, "344044", "広島県広島市西区", "344044", "広島県広島市西区"),
                New c医療_政令指定都市(False, "344051", "広島県広島市安佐南区", "344051", "広島県広島市安佐南区"),
                New c医療_政令指定都市(False, "344069", "広島県広島市安佐北区", "344069", "広島県広島市安佐北区"),
                New c医療_政令指定都市(False, "344077", "広島県広島市安芸区", "344077", "広島県広島市安芸区"),
                New c医療_政令指定都市(False, "344085", "広島県広島市佐伯区", "344085", "広島県広島市佐伯区"),
                New c医療_政令指定都市(True, "330019", "岡山県岡山市", "330019", "岡山県岡山市"),
                New c医療_政令指定都市(True, "405001", "福岡県福岡市", "405019", "福岡県福岡市"),
                New c医療_政令指定都市(True, "405019", "福岡市東区", "405019", "福岡県福岡市"),
                New c医療_政令指定都市(True, "405027", "福岡市博多区", "405019", "福岡県福岡市"),
                New c医療_政令指定都市(True, "405035", "福岡市中央区", "405019", "福岡県福岡市"),
                New c医療_政令指定都市(True, "405043", "福岡市南区", "405019", "福岡県福岡市"),
                New c医療_政令指定都市(True, "405050", "福岡市城南区", "405019", "福岡県福岡市"),
                New c医療_政令指定都市(True, "405068", "福岡市早良区", "405019", "福岡県福岡市"),
                New c医療_政令指定都市(True, "405076", "福岡市早良区入部出張所", "405019", "福岡県福岡市"),
                New c医療_政令指定都市(True, "405084", "福岡市西区", "405019", "福岡県福岡市"),
                New c医療_政令指定都市(True, "405092", "福岡市西区今宿出張所", "405019", "福岡県福岡市"),
                New c医療_政令指定都市(True, "404004", "福岡県北九州市", "404012", "福岡県北九州市"),
                New c医療_政令指定都市(True, "404012", "北九州市門司区", "404012", "福岡県北九州市"),
                New c医療_政令指定都市(True, "404020", "北九州市小倉北区北地区", "404012", "福岡県北九州市"),
                New c医療_政令指定都市(True, "404046", "北九州市小倉南区", "404012", "福岡県北九州市"),
                New c医療_政令指定都市(True, "404053", "北九州市若松区", "404012", "福岡県北九州市"),
                New c医療_政令指定都市(True, "404061", "北九州市八幡東区", "404012", "福岡県北九州市"),
                New c医療_政令指定都市(True, "404079", "北九州市八幡西区西地区", "404012", "福岡県北九州市"),
                New c医療_政令指定都市(True, "404095", "北九州市戸畑区", "404012", "福岡県北九州市")
            }
        End If
        ' Same on-demand fill for the prefecture table that c医療_広域連合's shared lookups search.
        If c医療_広域連合.pArr広域連合_都道府県リスト Is Nothing Then
            ' Numbers run 1 to 47 with no gaps or duplicates, so f_Find returns a row for any
            ' number in that range.
            c医療_広域連合.pArr広域連合_都道府県リスト = New c医療_広域連合() {
                New c医療_広域連合(1, "北海道", "39010004"),
                New c医療_広域連合(2, "青森県", "39020003"),
                New c医療_広域連合(3, "岩手県", "39030002"),
                New c医療_広域連合(4, "宮城県", "39040001"),
                New c医療_広域連合(5, "秋田県", "39050000"),
                New c医療_広域連合(6, "山形県", "39060009"),
                New c医療_広域連合(7, "福島県", "39070008"),
                New c医療_広域連合(8, "茨城県", "39080007"),
                New c医療_広域連合(9, "栃木県", "39090006"),
                New c医療_広域連合(10, "群馬県", "39100003"),
                New c医療_広域連合(11, "埼玉県", "39110002"),
                New c医療_広域連合(12, "千葉県", "39120001"),
                New c医療_広域連合(13, "東京都", "39130000"),
                New c医療_広域連合(14, "神奈川県", "39140009"),
                New c医療_広域連合(15, "新潟県", "39150008"),
                New c医療_広域連合(16, "富山県", "39160007"),
                New c医療_広域連合(17, "石川県", "39170006"),
                New c医療_広域連合(18, "福井県", "39180005"),
                New c医療_広域連合(19, "山梨県", "39190004"),
                New c医療_広域連合(20, "長野県", "39200001"),
                New c医療_広域連合(21, "岐阜県", "39210000"),
                New c医療_広域連合(22, "静岡県", "39220009"),
                New c医療_広域連合(23, "愛知県", "39230008"),
                New c医療_広域連合(24, "三重県", "39240007"),
                New c医療_広域連合(25, "滋賀県", "39250006"),
                New c医療_広域連合(26, "京都府", "39260005"),
                New c医療_広域連合(27, "大阪府", "39270004"),
                New c医療_広域連合(28, "兵庫県", "39280003"),
                New c医療_広域連合(29, "奈良県", "39290002"),
                New c医療_広域連合(30, "和歌山県", "39300009"),
                New c医療_広域連合(31, "鳥取県", "39310008"),
                New c医療_広域連合(32, "島根県", "39320007"),
                New c医療_広域連合(33, "岡山県", "39330006"),
                New c医療_広域連合(34, "広島県", "39340005"),
                New c医療_広域連合(35, "山口県", "39350004"),
                New c医療_広域連合(36, "徳島県", "39360003"),
                New c医療_広域連合(37, "香川県", "39370002"),
                New c医療_広域連合(38, "愛媛県", "39380001"),
                New c医療_広域連合(39, "高知県", "39390000"),
                New c医療_広域連合(40, "福岡県", "39400007"),
                New c医療_広域連合(41, "佐賀県", "39410006"),
                New c医療_広域連合(42, "長崎県", "39420005"),
                New c医療_広域連合(43, "熊本県", "39430004"),
                New c医療_広域連合(44, "大分県", "39440003"),
                New c医療_広域連合(45, "宮崎県", "39450002"),
                New c医療_広域連合(46, "鹿児島県", "39460001"),
                New c医療_広域連合(47, "沖縄県", "39470000")
            }
        End If
        ' Runs last so the collector, which receives this instance, is created after both shared
        ' tables are in place; every construction makes a new collector, unlike the shared tables.
        kouhiTyouseigakuCollector = New c医療_請求_公費調整額Collector(Me)
    End Sub


End Class
