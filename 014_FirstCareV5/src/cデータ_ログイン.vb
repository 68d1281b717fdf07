' Holds one staff member's record from the staff master table: identity, address, job kinds,
' per-service assignments and a large set of permission flags. LoadData looks the record up by
' staff code and passes the open recordset to LoadData_Ado. LoadData_Ado copies each column into a
' field, derives a few flags from others and snapshots selected values into private Old fields.
' LoadData then refreshes AdminCode. The read-only properties and query methods work on those
' loaded fields, so they reflect only what the last load set. The shared methods build per-office
' billing permission lists from cached own-office data overlaid with the staff member's rows in
' the billing-function table.
Imports FCLib

Public Class cデータ_ログイン
    Private Const SERVICE_KENGEN As String = "/11/12/13/14/15/16/17/21/31/32/33/71/72/73"
    ''' <summary>
    ''' Set to the staff code by LoadData_Ado, and set again by LoadData after a successful lookup;
    ''' it stays unchanged when the lookup finds no row.
    ''' </summary>
    Private mKey As String

    Public IsYuko As Boolean
    Public MukoRiyu As String

    Public SyokuinCode As String
    Public 更新キー As String
    Public SeiFurigana As String
    Public MeiFurigana As String
    Public Sei As String
    Public Mei As String
    Public Sex As String
    Public YomiIndex As Integer
    Public birth As Date

    Public yubinNo As String
    Public ken As String
    Public siku As String
    Public JusyoSonota As String
    Public JusyoSonota2 As String

    Public TEL As String
    Public FAX As String
    Public KeitaiTel As String
    Public KeitaiEmail As String
    Public Email As String
    Public 写真データKey As String

    Public 日誌の閲覧 As String
    Public 請求処理権限 As String

    Public 職種_施設長 As Boolean
    Public 職種_医師 As Boolean
    Public 職種_介護支援専門員 As Boolean
    Public 職種_看護師 As Boolean
    Public 職種_療法士 As Boolean
    Public 職種_介護員 As Boolean
    Public 職種_支援相談員 As Boolean
    Public 職種_管理栄養士 As Boolean
    Public 職種_その他 As Boolean


    Public 職員区分43 As String
    Public 職員区分11 As String
    Public 職員区分12 As String
    Public 職員区分13 As String
    Public 職員区分14 As String
    Public 職員区分15 As String
    Public 職員区分16 As String
    Public 職員区分17 As String
    Public 職員区分72 As String
    Public 職員区分71 As String
    Public 職員区分73 As String
    Public 職員区分31 As String
    Public 職員区分76 As String
    Public 職員区分77 As String
    Public 職員区分78 As String
    Public 職員区分21 As String
    Public 職員区分22 As String
    Public 職員区分51 As String
    Public 職員区分52 As String

    Public SyokuinKubunSonota As String
    Public 常勤換算時間str As String
    Public 常勤換算時間 As Double
    Public 常勤換算_対象年月 As Date
    Public 担当業務43_介護支援専門員 As Boolean
    Public 担当業務43_主任介護支援専門員 As Boolean

    Public 委託先_介護支援専門員 As Boolean
    Public 担当業務13_管理者 As Boolean
    Public SaiyoNengetu As Date
    Public SenmonCode As String

    ''' <summary>
    ''' Indexed directly by the two-digit service type code, slots 0 to 99. LoadData_Ado fills only
    ''' the codes it names, and every other slot stays Nothing.
    ''' </summary>
    Private TantoService(99) As String

    'サービス種類別 訪問系
    Public 担当業務_介護職員 As Boolean
    Public 担当業務_看護職員 As Boolean
    Public 担当業務_理学療法士 As Boolean
    Public 担当業務_作業療法士 As Boolean
    Public 担当業務_言語聴覚士 As Boolean
    Public 担当業務_医師 As Boolean


    Public Is権限_居宅介護支援 As Boolean              '旧IsKengen43
    ''' <summary>
    ''' Each Old field holds the value as read in LoadData_Ado, taken right after the matching
    ''' public field is set; later edits to the public field leave it unchanged.
    ''' </summary>
    Private OldIsKengen43 As Boolean         '旧居宅介護支援
    Public Is権限_サービス提供 As Boolean              '旧IsKengenNot43
    ''' <summary>
    ''' This snapshot is taken after the derived rule in LoadData_Ado, so it can be True even when
    ''' the database column is False.
    ''' </summary>
    Private OldIsKengenNot43 As Boolean      '旧サービス提供

    ''' <summary>
    ''' Both this flag and Is権限_高齢者専用住宅版 are loaded from the same column, so they start equal after
    ''' each load.
    ''' </summary>
    Public Is権限_居住 As Boolean                      '高齢者専用住宅用　項目追加
    Public OldIs権限_居住 As Boolean        '高齢者専用住宅用　項目追加



    Public Is権限_登録情報 As Boolean    '旧IsKengenToroku
    Private OldIsKengenToroku As Boolean   '旧登録情報

    '20150413 請求機能権限追加
    Public Unused_Is権限_請求 As Boolean
    Public Unused_Is権限_請求機能_支援のみ As Boolean '旧IsKengen請求機能
    Public Unused_Is権限_請求機能_提供のみ As Boolean '旧IsKengen請求機能
    Public Is権限_請求機能_医療保険 As Boolean
    Public Is権限_請求機能_利用者 As Boolean
    Public Is権限_請求機能_売掛入金管理 As Boolean
    Public Is権限_請求機能_売上データ出力 As Boolean

    Public Password As String
    Private OldPassword As String
    Public Is権限_Admin As Boolean
    Private OldIs権限_Admin As Boolean
    Public Is権限_ヘルパーアサイン_Admin As Boolean
    Private OldIs権限_AdminHelper As Boolean
    Public Is権限_アサインPro As Boolean
    Public Is権限_FCP連携 As Boolean
    Public Is権限_利用者情報 As Boolean
    Private OldIsKengenRiyosya As Boolean    '旧利用者情報
    Public Is権限_口座振替 As Boolean
    Private OldIsKengenKoza As Boolean       '旧口座振替
    Public Is権限_職員情報 As Boolean
    Public Is権限_統計情報_利用者情報 As Boolean
    Public Is権限_統計情報_アセスメント As Boolean
    Public Is権限_統計情報_スケジュール実績 As Boolean
    '2015/10/22 統計情報に各種登録情報を追加
    Public Is権限_統計情報_登録情報 As Boolean
    '2015/08/28 設定現況部分追加
    Public Is権限_設定現況_サービス計画 As Boolean
    Public Is権限_設定現況_月間スケジュール As Boolean
    Public Is権限_設定現況_スケジュール実績 As Boolean
    '2015/09/28 推移グラフ権限追加
    Public Is権限_推移グラフ_利用者別 As Boolean
    Public Is権限_推移グラフ_事業者別 As Boolean
    Public Is権限_推移グラフ_自社実績推移 As Boolean
    '2015/09/07 加減算権限追加
    Public Is権限_加減算設定 As Boolean

    Public PassHenkoBi As Date
    ''' <summary>
    ''' One flag per slot from 1 to 99, built from the comma-separated service list column;
    ''' LoadData_Ado never sets slot 0, so it stays False.
    ''' </summary>
    Private IsKengenService(99) As Boolean
    Private OldIsKengenService(99) As Boolean

    Public 業務日誌_最新作成日 As Date

    Public Isログイン権限_訪問介護 As Boolean
    Public Isログイン権限_訪問入浴 As Boolean
    Public Isログイン権限_訪問看護 As Boolean
    Public Isログイン権限_訪問リハ As Boolean
    Public Isログイン権限_通所介護 As Boolean
    Public Isログイン権限_通所リハ As Boolean
    Public Isログイン権限_福祉用具 As Boolean
    Public Isログイン権限_療養指導 As Boolean
    Public Isログイン権限_夜間訪問 As Boolean
    Public Isログイン権限_認知通所 As Boolean
    Public Isログイン権限_小規模多 As Boolean
    '20150319 高齢者専用住宅用　項目追加
    Public Isログイン権限_定期巡回随時訪問介護看護 As Boolean
    Public Isログイン権限_複合型サービス As Boolean
    Public Isログイン権限_地域通所 As Boolean
    '20150319 高齢者専用住宅用　項目追加
    Public Is権限_高齢者専用住宅版 As Boolean
    Public Is権限_居住者情報 As Boolean
    Public Is権限_入居状況管理 As Boolean
    Public Is権限_健康管理 As Boolean
    Public Is権限_利用管理 As Boolean
    Public Is権限_事業所予定表更新機能 As Boolean
    Public Is権限_マスタ管理 As Boolean
    Public Is権限_MCS利用 As Boolean

    ''' <summary>
    ''' Filled by GetAdminInf; it is empty when no staff row has the admin flag.
    ''' </summary>
    Public AdminCode As String
    Public 居宅_担当人数 As Integer
    Public 予防_担当人数 As Integer

    Public Overrides Function ToString() As String
        ' Staff code, a colon, then the two kana name parts. For example, code 0001 with kana
        ' parts A and B gives 0001:A B.
        Return String.Format("{0}:{1} {2}", SyokuinCode, SeiFurigana, MeiFurigana)
    End Function

    Public ReadOnly Property aDebug As String
        Get
            Dim msg As String = ""
            ' Booleans concatenate as True or False. The care-manager label reports Is権限_居宅介護支援,
            ' and the residence label reports Is権限_居住.
            msg = SyokuinCode & " " & Sei & " " & Mei & " IsAdmin=" & Is権限_Admin & " Isケアマネ=" & Is権限_居宅介護支援 & " Isサービス提供=" & Is権限_サービス提供 & " Is高齢者専用住宅=" & Is権限_居住
            Return msg
        End Get
    End Property

    '2012/08/29
    ReadOnly Property 氏名 As String
        Get
            Return Me.Sei & " " & Me.Mei
        End Get
    End Property

    ReadOnly Property 氏名_フリガナ As String
        Get
            Return Me.SeiFurigana & " " & Me.MeiFurigana
        End Get
    End Property

    '2015/3/5
    Public Function 職種(Optional is職種は一個のみ返却 As Boolean = False) As String
        Dim msg As String = ""
        If 職種_施設長 Then
            If is職種は一個のみ返却 Then Return "施設長"
            ' A comma is added only once msg already holds a name, so the result never starts with
            ' a comma.
            If "" <> msg Then msg = msg & ","
            msg = msg & "施設長"
        End If

        If 職種_医師 Then
            If is職種は一個のみ返却 Then Return "医師"
            If "" <> msg Then msg = msg & ","
            msg = msg & "医師"
        End If

        If 職種_介護支援専門員 Then
            If is職種は一個のみ返却 Then Return "介護支援専門員"
            If "" <> msg Then msg = msg & ","
            msg = msg & "介護支援専門員"
        End If

        If 職種_看護師 Then
            If is職種は一個のみ返却 Then Return "看護師"
            If "" <> msg Then msg = msg & ","
            msg = msg & "看護師"
        End If

        If 職種_療法士 Then
            If is職種は一個のみ返却 Then Return "療法士"
            If "" <> msg Then msg = msg & ","
            msg = msg & "療法士"
        End If

        If 職種_介護員 Then
            If is職種は一個のみ返却 Then Return "介護員"
            If "" <> msg Then msg = msg & ","
            msg = msg & "介護員"
        End If

        If 職種_支援相談員 Then
            If is職種は一個のみ返却 Then Return "支援相談員"
            If "" <> msg Then msg = msg & ","
            msg = msg & "支援相談員"
        End If

        If 職種_管理栄養士 Then
            If is職種は一個のみ返却 Then Return "管理栄養士"
            If "" <> msg Then msg = msg & ","
            msg = msg & "管理栄養士"
        End If

        If 職種_その他 Then
            If is職種は一個のみ返却 Then Return "その他"
            If "" <> msg Then msg = msg & ","
            msg = msg & "その他"
        End If

        Return msg
    End Function

    ''' <summary>
    ''' Lists the same nine names at indices 0 to 8, in the order 職種 scans them. A new array is
    ''' built on each call, so a caller may change it without affecting others.
    ''' </summary>
    Public Shared Function Get職種リスト() As String()
        Dim ary(8) As String
        ary(0) = "施設長"
        ary(1) = "医師"
        ary(2) = "介護支援専門員"
        ary(3) = "看護師"
        ary(4) = "療法士"
        ary(5) = "介護員"
        ary(6) = "支援相談員"
        ary(7) = "管理栄養士"
        ary(8) = "その他"

        Return ary
    End Function

    Public Sub Initialize()
    End Sub

    ''' <summary>
    ''' Index is the two-digit service code. Values outside 0 to 99 throw IndexOutOfRangeException,
    ''' and a code LoadData_Ado does not fill returns Nothing.
    ''' </summary>
    Public Function GetTantoService(Index As Integer) As String
        Return Me.TantoService(Index)
    End Function

    Public Function Getサービス種類別権限(Index As Integer) As Boolean
        ' In Visual Basic string comparison Nothing equals an empty string, so an unfilled slot
        ' gives False, the same as an empty column.
        Return Me.TantoService(Index) <> ""
    End Function

    Public Function GetKengenService(Index As Integer) As Boolean
        ' Reads the slot built from the service list column in LoadData_Ado; it has the same 0 to
        ' 99 index range.
        Return Me.IsKengenService(Index)
    End Function

    ''' <summary>
    ''' Adminは常時１人なのだが、その社員コードを抜き出す
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub GetAdminInf()
        Dim cAdo As cAdo = fc.AdoObj_Seq
        ' Selects every staff row whose admin column holds the text 1; only the first row returned
        ' is used.
        cAdo.GetRs_SelectAll("M_登録情報_職員", "[権限_Admin] = '1'", "")
        ' Cleared before the check, so when no admin row exists AdminCode ends empty rather than
        ' keeping an earlier value.
        Me.AdminCode = ""
        If cAdo.EOF = False Then
            Me.AdminCode = cAdo.GetString("職員コード")
        End If
    End Sub

    Public Sub LoadData(key As String)
        Dim cAdo As cAdo = fc.AdoObj_Seq
        ' Single quotes in the key are doubled before it goes inside the quoted filter, so a code
        ' containing an apostrophe still forms one string literal.
        cAdo.GetRs_SelectAll("M_登録情報_職員", String.Format("[職員コード] = '{0}'", Replace(key, "'", "''")), "")
        ' When no row matches, every field keeps its previous value, mKey is not changed and no
        ' error is raised.
        If cAdo.EOF = False Then
            LoadData_Ado(cAdo)
            mKey = key
        End If
        ' Runs whether or not the lookup found a row, so AdminCode is refreshed on every call.
        Me.GetAdminInf()
    End Sub

    ''' <summary>
    ''' Copies the current row of adoObj into the fields without moving the cursor, so the caller
    ''' positions the recordset first. Order matters in places: some flags read from columns are
    ''' overwritten by derived rules further down, and the matching Old snapshots are taken after
    ''' those rules.
    ''' </summary>
    Public Sub LoadData_Ado(adoObj As cAdo)
        With adoObj
            ' The one-slot size is only a placeholder; Split replaces the array when the service
            ' list is parsed below.
            Dim strs(0) As String

            Me.SyokuinCode = .GetString("職員コード")
            Me.更新キー = .GetString("更新キー")
            Me.mKey = Me.SyokuinCode
            Me.IsYuko = .GetBoolean("有効フラグ")
            Me.MukoRiyu = .GetString("無効理由")
            Me.SeiFurigana = .GetString("職員名称_姓F")
            Me.MeiFurigana = .GetString("職員名称_名F")
            Me.Sei = .GetString("職員名称_姓")
            Me.Mei = .GetString("職員名称_名")
            Me.Sex = .GetString("性別")
            Me.birth = .GetDate("生年月日")
            Me.yubinNo = GetYubinNo(.GetString("郵便番号"))
            Me.ken = .GetString("都道府県")
            Me.siku = .GetString("市区町村")
            Me.JusyoSonota = .GetString("住所")
            Me.JusyoSonota2 = .GetString("住所その他2")
            Me.TEL = .GetString("自宅電話番号")
            Me.FAX = .GetString("ＦＡＸ番号")
            Me.KeitaiTel = .GetString("携帯電話番号")
            Me.KeitaiEmail = .GetString("携帯メール")
            Me.Email = .GetString("eメール")
            Me.日誌の閲覧 = .GetString("日誌の閲覧")
            Me.職員区分43 = .GetString("職員区分43")
            Me.職員区分11 = .GetString("職員区分11")
            Me.職員区分12 = .GetString("職員区分12")
            Me.職員区分13 = .GetString("職員区分13")
            Me.職員区分14 = .GetString("職員区分14")
            Me.職員区分15 = .GetString("職員区分15")
            Me.職員区分16 = .GetString("職員区分16")
            Me.職員区分17 = .GetString("職員区分17")
            Me.職員区分72 = .GetString("職員区分72")
            Me.職員区分71 = .GetString("職員区分71")
            Me.職員区分73 = .GetString("職員区分73")
            Me.職員区分31 = .GetString("職員区分31")
            Me.職員区分76 = .GetString("職員区分76")
            Me.職員区分77 = .GetString("職員区分77")
            Me.職員区分78 = .GetString("職員区分78")
            Me.SyokuinKubunSonota = .GetString("その他職員区分")
            '職員区分21 福祉用具販売
            '職員区分22 居宅療養管理指導
            Me.常勤換算時間str = .GetString("常勤換算時間")
            ' Val parses only leading numeric text and does not raise an error. So 7.5 gives 7.5,
            ' 7.5h gives 7.5, and an empty string gives 0.
            Me.常勤換算時間 = Val(Me.常勤換算時間str)
            Me.常勤換算_対象年月 = .GetDate("対象年月")

            Me.担当業務43_主任介護支援専門員 = .GetBoolean("担当業務43_主任介護支援専門員")
            Me.担当業務43_介護支援専門員 = .GetBoolean("担当業務43_介護支援専門員")
            Me.担当業務13_管理者 = .GetBoolean("担当業務13_管理者")
            Me.SaiyoNengetu = .GetDate("採用年月日")
            Me.写真データKey = .GetString("写真データKey")
            Me.SenmonCode = .GetString("介護支援専門員番号")

            '2012/03/22
            If "" <> Me.SenmonCode AndAlso "なし" <> Me.職員区分43 Then
                Me.担当業務43_介護支援専門員 = True
            End If

            Me.委託先_介護支援専門員 = .GetBoolean("委託先_介護支援専門員")

            ' Each slot takes the column whose name carries the same code. Codes 46, 24 to 26 and
            ' 34 are assigned after 67, which does not matter because each goes to its own index.
            Me.TantoService(11) = .GetString("種類11_訪問介護")
            Me.TantoService(12) = .GetString("種類12_訪問入浴")
            Me.TantoService(13) = .GetString("種類13_訪問看護")
            Me.TantoService(14) = .GetString("種類14_訪問リハ")
            Me.TantoService(15) = .GetString("種類15_通所介護")
            Me.TantoService(16) = .GetString("種類16_通所リハ")
            Me.TantoService(17) = .GetString("種類17_用具貸与")
            Me.TantoService(21) = .GetString("種類21_短期生活")
            Me.TantoService(22) = .GetString("種類22_短期老健")
            Me.TantoService(23) = .GetString("種類23_短期医療")
            Me.TantoService(31) = .GetString("種類31_療養指導")
            Me.TantoService(32) = .GetString("種類32_痴呆共同")
            Me.TantoService(33) = .GetString("種類33_特定施設")
            Me.TantoService(43) = .GetString("種類43_サービス計画")
            Me.TantoService(51) = .GetString("種類51_老人福祉施設")
            Me.TantoService(52) = .GetString("種類52_老人保健施設")
            Me.TantoService(53) = .GetString("種類53_療養医療施設")
            Me.TantoService(61) = .GetString("種類61_介護予防訪問介護")
            Me.TantoService(62) = .GetString("種類62_介護予防訪問入浴")
            Me.TantoService(63) = .GetString("種類63_介護予防訪問看護")
            Me.TantoService(64) = .GetString("種類64_介護予防訪問リハ")
            Me.TantoService(65) = .GetString("種類65_介護予防通所介護")
            Me.TantoService(66) = .GetString("種類66_介護予防通所リハ")
            Me.TantoService(67) = .GetString("種類67_介護予防用具貸与")
            Me.TantoService(46) = .GetString("種類46_介護予防支援")
            Me.TantoService(24) = .GetString("種類24_介護予防短期生活")
            Me.TantoService(25) = .GetString("種類25_介護予防短期老健")
            Me.TantoService(26) = .GetString("種類26_介護予防短期医療")
            Me.TantoService(34) = .GetString("種類34_介護予防療養指導")
            Me.TantoService(71) = .GetString("種類71_夜間対応型訪問介護")
            Me.TantoService(72) = .GetString("種類72_地域密着通所介護")
            Me.TantoService(73) = .GetString("種類73_小規模多機能")
            Me.TantoService(76) = .GetString("種類76_定期巡回随時訪問介護看護")
            Me.TantoService(77) = .GetString("種類77_複合型サービス")
            Me.TantoService(78) = .GetString("種類78_地域密着型通所介護")

            Me.Is権限_Admin = .GetBoolean("権限_Admin")
            ' Snapshot taken straight from the column value, before anything else could change the
            ' public field.
            Me.OldIs権限_Admin = Me.Is権限_Admin
            Me.Is権限_ヘルパーアサイン_Admin = .GetBoolean("権限_Helper_Admin")
            Me.OldIs権限_AdminHelper = Me.Is権限_ヘルパーアサイン_Admin
            Me.Is権限_アサインPro = .GetBoolean("権限_アサインPro")
            Me.Is権限_FCP連携 = .GetBoolean("権限_FCP連携")
            Me.Is権限_居宅介護支援 = .GetBoolean("権限_居宅介護支援版")
            Me.OldIsKengen43 = Me.Is権限_居宅介護支援
            ' Read from its column first, then raised to True below when any per-service login
            ' flag is set.
            Me.Is権限_サービス提供 = .GetBoolean("権限_居宅サービス提供版")

            Me.Isログイン権限_訪問介護 = .GetBoolean("権限_訪問介護")
            Me.Isログイン権限_訪問入浴 = .GetBoolean("権限_訪問入浴")
            Me.Isログイン権限_訪問看護 = .GetBoolean("権限_訪問看護")
            Me.Isログイン権限_訪問リハ = .GetBoolean("権限_訪問リハ")
            Me.Isログイン権限_通所介護 = .GetBoolean("権限_通所介護")
            Me.Isログイン権限_通所リハ = .GetBoolean("権限_通所リハ")
            Me.Isログイン権限_福祉用具 = .GetBoolean("権限_福祉用具")
            Me.Isログイン権限_療養指導 = .GetBoolean("権限_療養指導")
            Me.Isログイン権限_夜間訪問 = .GetBoolean("権限_夜間訪問")
            Me.Isログイン権限_認知通所 = .GetBoolean("権限_認知通所")
            Me.Isログイン権限_小規模多 = .GetBoolean("権限_小規模多")
            '20150319 高齢者専用住宅用　項目追加
            Me.Isログイン権限_定期巡回随時訪問介護看護 = .GetBoolean("権限_定期巡回随時訪問介護看護")
            Me.Isログイン権限_複合型サービス = .GetBoolean("権限_複合型サービス")
            Me.Isログイン権限_地域通所 = .GetBoolean("権限_地域通所")
            '20150319 高齢者専用住宅用　項目追加
            If Me.Isログイン権限_訪問介護 OrElse
            Me.Isログイン権限_訪問入浴 OrElse
            Me.Isログイン権限_訪問看護 OrElse
            Me.Isログイン権限_訪問リハ OrElse
            Me.Isログイン権限_通所介護 OrElse
            Me.Isログイン権限_通所リハ OrElse
            Me.Isログイン権限_福祉用具 OrElse
            Me.Isログイン権限_療養指導 OrElse
            Me.Isログイン権限_夜間訪問 OrElse
            Me.Isログイン権限_認知通所 OrElse
            Me.Isログイン権限_小規模多 OrElse
            Me.Isログイン権限_定期巡回随時訪問介護看護 OrElse
            Me.Isログイン権限_地域通所 OrElse
            Me.Isログイン権限_複合型サービス Then

                Me.Is権限_サービス提供 = True

            End If

            ' Taken after the rule above, so it records the derived value rather than the raw
            ' column.
            Me.OldIsKengenNot43 = Me.Is権限_サービス提供

            ' Reads the same column that Is権限_高齢者専用住宅版 reads further down.
            Me.Is権限_居住 = .GetBoolean("権限_高齢者専用住宅版")        '高齢者専用住宅用　項目追加
            Me.OldIs権限_居住 = Me.Is権限_居住                              '高齢者専用住宅用　項目追加

            Me.Is権限_利用者情報 = .GetBoolean("権限_利用者情報機能")
            Me.OldIsKengenRiyosya = Me.Is権限_利用者情報
            Me.Is権限_口座振替 = .GetBoolean("権限_口座引落")
            Me.OldIsKengenKoza = Me.Is権限_口座振替
            Me.Is権限_登録情報 = .GetBoolean("権限_各種登録機能")

            Me.OldIsKengenToroku = Me.Is権限_登録情報

            '20150413 請求機能権限追加

            Me.Unused_Is権限_請求 = .GetBoolean("権限_請求機能")
            Me.Unused_Is権限_請求機能_支援のみ = .GetBoolean("権限_請求機能_支援のみ")
            Me.Unused_Is権限_請求機能_提供のみ = .GetBoolean("権限_請求機能_提供のみ")

            Me.Is権限_請求機能_医療保険 = .GetBoolean("権限_請求機能_医療保険")
            Me.Is権限_請求機能_利用者 = .GetBoolean("権限_請求機能_利用者")

            Me.Is権限_請求機能_売掛入金管理 = .GetBoolean("権限_請求機能_売掛入金管理")
            Me.Is権限_請求機能_売上データ出力 = .GetBoolean("権限_請求機能_売上データ出力")

            Me.Is権限_職員情報 = .GetBoolean("権限_職員情報機能")
            Me.Is権限_統計情報_利用者情報 = .GetBoolean("権限_統計情報_利用者情報")
            Me.Is権限_統計情報_アセスメント = .GetBoolean("権限_統計情報_アセスメント")
            Me.Is権限_統計情報_スケジュール実績 = .GetBoolean("権限_統計情報_スケジュール実績")
            '2015/10/22 統計情報に各種登録情報を追加
            Me.Is権限_統計情報_登録情報 = .GetBoolean("権限_統計情報_各種登録情報")
            '2015/08/28 設定現況部分追加
            Me.Is権限_設定現況_サービス計画 = .GetBoolean("権限_設定現況_サービス計画")
            Me.Is権限_設定現況_月間スケジュール = .GetBoolean("権限_設定現況_月間スケジュール")
            Me.Is権限_設定現況_スケジュール実績 = .GetBoolean("権限_設定現況_スケジュール実績")
            '2015/09/28 推移グラフ権限追加
            Me.Is権限_推移グラフ_利用者別 = .GetBoolean("権限_推移グラフ_利用者別")
            Me.Is権限_推移グラフ_事業者別 = .GetBoolean("権限_推移グラフ_事業者別")
            Me.Is権限_推移グラフ_自社実績推移 = .GetBoolean("権限_推移グラフ_自社実績推移")
            '2015/09/28 加減算権限追加
            Me.Is権限_加減算設定 = .GetBoolean("権限_加減算設定")
            Me.Password = .GetString("パスワード")
            Me.OldPassword = Me.Password
            Me.PassHenkoBi = .GetDate("パスワード変更日")

            'サービス利用権限　11~078の登録位置の間に00を挟む
            strs = Split(fc.s文字関係.RepeatString(11, ",") & .GetString("権限_サービス種類リスト"), ",")
            ' Fits the split array to the flag array's upper bound of 99. Extra items are dropped,
            ' and missing slots are padded with Nothing.
            ReDim Preserve strs(UBound(Me.IsKengenService))
            Dim ix As Integer
            ' Starts at 1, so slot 0 is never written. An empty or Nothing entry gives False, and
            ' any other text gives True. For example, entries x, empty, y at slots 11 to 13 give
            ' True, False, True.
            For ix = 1 To UBound(strs)
                If strs(ix) <> "" Then
                    Me.IsKengenService(ix) = True
                Else
                    Me.IsKengenService(ix) = False
                End If
                Me.OldIsKengenService(ix) = Me.IsKengenService(ix)
            Next

            Me.業務日誌_最新作成日 = .GetDate("業務日誌_最新作成日")

            ' Loaded from the same column as Is権限_居住 above.
            Me.Is権限_高齢者専用住宅版 = .GetBoolean("権限_高齢者専用住宅版")        '高齢者専用住宅用　項目追加
            Me.Is権限_居住者情報 = .GetBoolean("権限_居住者情報")
            Me.Is権限_入居状況管理 = .GetBoolean("権限_入居状況管理")
            Me.Is権限_健康管理 = .GetBoolean("権限_健康管理")
            Me.Is権限_利用管理 = .GetBoolean("権限_利用管理")
            Me.Is権限_MCS利用 = .GetBoolean("権限_MCS利用")
            Me.Is権限_事業所予定表更新機能 = .GetBoolean("権限_事業所予定表更新機能")
            Me.Is権限_マスタ管理 = .GetBoolean("権限_マスタ管理")

            Me.担当業務_医師 = .GetBoolean("担当業務_医師")
            Me.担当業務_介護職員 = .GetBoolean("担当業務_介護職員")
            Me.担当業務_看護職員 = .GetBoolean("担当業務_看護職員")
            Me.担当業務_理学療法士 = .GetBoolean("担当業務_理学療法士")
            Me.担当業務_作業療法士 = .GetBoolean("担当業務_作業療法士")
            Me.担当業務_言語聴覚士 = .GetBoolean("担当業務_言語聴覚士")
        End With
    End Sub

    ''' <summary>
    ''' mPublicFields starts as an empty array whose UBound is -1, so the first read fills it from
    ''' the type of a fresh instance. GetFields with no flags returns public fields only, so the
    ''' private Old fields and arrays are left out. The cache is held per instance, so each object
    ''' fills it once.
    ''' </summary>
    Public ReadOnly Property MyPublicFields As System.Reflection.FieldInfo()
        Get
            If 0 > UBound(mPublicFields) Then
                mPublicFields = New cデータ_ログイン().GetType.GetFields
            End If
            Return mPublicFields
        End Get
    End Property
    Private mPublicFields() As System.Reflection.FieldInfo = {}

    Public ReadOnly Property Isユーザログイン設定済み As Boolean
        Get
            ' Returns True as soon as any public field whose name starts with the five characters
            ' Is権限_ holds True. Fields named Isログイン権限_, Unused_ or OldIs権限_居住 do not match that
            ' prefix, so they are not counted. When no matching field is True, the result is
            ' False.
            For Each f In MyPublicFields
                If "Is権限_" <> Mid(f.Name, 1, 5) Then Continue For
                ' Every field matching the prefix is declared Boolean, so CBool only unboxes the
                ' value GetValue returns.
                If CBool(f.GetValue(Me)) Then Return True
            Next

            Return False
        End Get
    End Property

    ''' <summary>
    ''' そのサービス種別への認証権限があり、かつ、地域密着系サービス、通所リハビリサービス、その他のサービスいずれかへの認証権限があること
    ''' </summary>
    ''' <param name="is通所系サービスとその他のサービスも含む"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Is通所系サービスを含むログインユーザー(Optional is通所系サービスとその他のサービスも含む As Boolean = True) As Boolean
        Get
            ' Returns False at once when Is認証_通所系サービスあり is False. This happens before the admin
            ' check, so admin status alone cannot pass this gate.
            If False = Is認証_通所系サービスあり Then Return False

            Dim isその他のサービスあり As Boolean = False
            Dim isログインユーザ通所系サービスあり As Boolean = False

            '管理者権限があるなら、判定不要
            If PropRes.IsUserAdmin Then
                isログインユーザ通所系サービスあり = True
            End If

            ' Four login flags count as day services here. The two locals are not exclusive: an
            ' admin with none of the four ends with both True. Trace for that admin: with the
            ' parameter False the result is False, and with the default True it is True. Anyone
            ' holding a day-service flag gets True either way.
            If Isログイン権限_通所介護 OrElse Isログイン権限_通所リハ OrElse Isログイン権限_地域通所 OrElse Isログイン権限_認知通所 Then
                isログインユーザ通所系サービスあり = True
            Else
                isその他のサービスあり = True
            End If

            If is通所系サービスとその他のサービスも含む Then
                Return isログインユーザ通所系サービスあり
            Else
                Return (isログインユーザ通所系サービスあり = True AndAlso isその他のサービスあり = False)
            End If
        End Get
    End Property

    ''' <summary>
    ''' そのサービス種別への認証権限があり、かつ、通所介護又は地域密着通所介護のサービスへの認証権限があること
    ''' </summary>
    ''' <param name="is通所系サービスとその他のサービスも含む"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Is通所系サービスを含むログインユーザ_15と78のみ(Optional is通所系サービスとその他のサービスも含む As Boolean = True) As Boolean
        Get
            ' Same pattern as the property above, but it is gated on Is認証_通所系サービスあり_15と78のみ
            ' instead.
            If False = Is認証_通所系サービスあり_15と78のみ Then Return False

            Dim isその他のサービスあり As Boolean = False
            Dim isログインユーザ通所系サービスあり As Boolean = False

            '管理者権限があるなら、判定不要
            If PropRes.IsUserAdmin Then
                isログインユーザ通所系サービスあり = True
            End If

            ' Only these two flags count. A user whose only day-service flag is 通所リハ or 認知通所 is
            ' treated as having other services, so with the parameter False the result is False.
            If Isログイン権限_通所介護 OrElse Isログイン権限_地域通所 Then
                isログインユーザ通所系サービスあり = True
            Else
                isその他のサービスあり = True

            End If

            If is通所系サービスとその他のサービスも含む Then
                Return isログインユーザ通所系サービスあり
            Else
                Return (isログインユーザ通所系サービスあり = True AndAlso isその他のサービスあり = False)
            End If
        End Get
    End Property

    ''' <summary>
    ''' 通所介護サービスか、地域密着通所介護サービスの認証があるか、
    ''' </summary>
    ''' <param name="iサービス種類"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Is通所系サービスの権限あり(iサービス種類 As String) As Boolean
        Get
            ' Code 99 is accepted before any other check, including the cached office list.
            If "99" = iサービス種類 Then Return True

            ' An empty cached office list for this type rules it out, whatever login flags are
            ' set.
            If "" = mCashManager.認証適用後のサービス種類別自社FK_事業所List(iサービス種類) Then Return False

            ' Each login flag accepts its own codes. Codes for which c請求_基本.is総合事業_通所型 is True are
            ' accepted under 通所介護, 認知通所 and 地域通所, but not under 通所リハ. For example, 16 passes only
            ' when 通所リハ is set.
            If Isログイン権限_通所介護 Then
                If "15" = iサービス種類 OrElse "65" = iサービス種類 OrElse
                    c請求_基本.is総合事業_通所型(iサービス種類) Then Return True
            End If

            If Isログイン権限_認知通所 Then
                If "72" = iサービス種類 OrElse "74" = iサービス種類 OrElse
                    c請求_基本.is総合事業_通所型(iサービス種類) Then Return True
            End If

            If Isログイン権限_通所リハ Then
                If "16" = iサービス種類 OrElse "66" = iサービス種類 Then Return True
            End If

            If Isログイン権限_地域通所 Then
                If "78" = iサービス種類 OrElse c請求_基本.is総合事業_通所型(iサービス種類) Then Return True
            End If

            Return False
        End Get
    End Property

    Public Shared Function Get国保連請求事業所番号Array(職員Key As String) As String()
        Dim 国保連請求権限List As List(Of c国保連請求権限)

        ' When PropRes.IsUserAdmin is True, every own office is returned. Otherwise only offices
        ' whose 請求 flag this staff member's billing rows set are returned. The result has one
        ' number per office, in ascending text order.
        If PropRes.IsUserAdmin Then
            国保連請求権限List = Get国保連請求権限ListAll()
        Else
            国保連請求権限List = Get国保連請求権限List(職員Key, Function(i) i.請求)
        End If

        Return 国保連請求権限List.Select(Function(i) i.事業所番号).ToArray
    End Function

    Public Shared Function GetFC伝送事業所番号Array(職員Key As String) As String()
        Dim 国保連請求権限List As List(Of c国保連請求権限)

        ' Unlike the method above, the all-offices case depends on the login id being the text
        ' admin, not on PropRes.IsUserAdmin. Otherwise only offices with the FC伝送 flag set are
        ' returned.
        If PropRes.LoginUserId = "admin" Then
            国保連請求権限List = Get国保連請求権限ListAll()
        Else
            国保連請求権限List = Get国保連請求権限List(職員Key, Function(i) i.FC伝送)
        End If

        Return 国保連請求権限List.Select(Function(i) i.事業所番号).ToArray
    End Function

    Public Shared Function GetFC伝送事業所番号名称Dictionary(職員Key As String) As SortedDictionary(Of String, String)
        ' Office numbers arrive unique from the list, so Add never meets a duplicate key. The
        ' SortedDictionary keeps the entries in key order, and each value is the name
        ' mCashManager.GetFirst事業所名 gives for that number.
        Dim dic As New SortedDictionary(Of String, String)
        For Each 事業所番号 As String In GetFC伝送事業所番号Array(職員Key)
            dic.Add(事業所番号, mCashManager.GetFirst事業所名(事業所番号))
        Next

        Return dic
    End Function

    Public Function Get国保連請求権限List(filter As Func(Of c国保連請求権限, Boolean)) As List(Of c国保連請求権限)
        ' Uses the SyokuinCode from this instance's last load.
        Return Get国保連請求権限List(SyokuinCode, filter)
    End Function

    Public Shared Function Get国保連請求権限List(職員Code As String) As List(Of c国保連請求権限)
        ' Passing Nothing skips filtering, so every own office comes back with this staff member's
        ' flags applied.
        Return Get国保連請求権限List(職員Code, Nothing)
    End Function

    Private Shared Function Get国保連請求権限List(職員Code As String, filter As Func(Of c国保連請求権限, Boolean)) As List(Of c国保連請求権限)

        ' Starts from the full own-office list and overlays this staff member's rows. An office
        ' without a row keeps whatever flag values a new c国保連請求権限 holds.
        Dim 国保連請求権限List As List(Of c国保連請求権限) = Get国保連請求権限ListAll()

        Dim cAdo As cAdo = fc.AdoObj_Seq
        ' Quotes in the staff code are doubled in the same way as in LoadData.
        cAdo.GetRs_SelectAll("M_登録情報_職員_請求処理機能", String.Format("[職員コード] = '{0}'", Replace(職員Code, "'", "''")), "")
        Do Until cAdo.EOF
            ' ListAll holds one entry per office number, so SingleOrDefault finds at most one
            ' match. A row naming an office that is not in that list is skipped.
            Dim 国保連請求権限 = 国保連請求権限List.SingleOrDefault(Function(i) i.事業所番号 = cAdo.GetString("事業所番号"))
            If 国保連請求権限 IsNot Nothing Then
                国保連請求権限.請求 = (cAdo.GetString("請求") = "1")
                国保連請求権限.FC伝送 = (cAdo.GetString("FC伝送") = "1")
            End If

            cAdo.MoveNext()
        Loop

        ' Where keeps the order the list already has, so the result stays sorted by office number.
        If filter IsNot Nothing Then
            国保連請求権限List = 国保連請求権限List.Where(filter).ToList
        End If

        Return 国保連請求権限List
    End Function

    ''' <summary>
    ''' Groups the cached own-office map by office number. Several service types served by one
    ''' office end up in a single entry, whose サービス種類CodeNames holds one numbered name per type.
    ''' Service type 99 is skipped.
    ''' </summary>
    Private Shared Function Get国保連請求権限ListAll() As List(Of c国保連請求権限)

        Dim 国保連請求権限List As New List(Of c国保連請求権限)

        Dim 自社情報 = mCashManager.Get自社情報()

        For Each kvp In mCashManager.mJisyaJoho.GetList_全サービス種類の自社事業所
            Dim サービス種類 As String = kvp.Key

            Dim 事業所番号 = kvp.Value.事業所番号

            If サービス種類 = "99" Then Continue For

            ' A linear search per map entry. When one office appears under two types, the second
            ' pass finds the entry the first pass made and adds its own type to it.
            Dim 国保連請求権限 As c国保連請求権限 = 国保連請求権限List.SingleOrDefault(Function(i) i.事業所番号 = 事業所番号)
            If 国保連請求権限 Is Nothing Then
                国保連請求権限 = New c国保連請求権限 With {
                    .事業所番号 = 事業所番号
                }

                国保連請求権限List.Add(国保連請求権限)
            End If

            国保連請求権限.サービス種類CodeNames(サービス種類) = c請求_基本.Getサービス種類名称(サービス種類, en.Getサービス種類名称_オプション.番号つき, False)

        Next

        ' Sorting compares office numbers as text, so 10 comes before 2 and 0100 before 100.
        Return 国保連請求権限List.OrderBy(Function(i) i.事業所番号).ToList()
    End Function

    ''' <summary>
    ''' Walks every value of the service-type enumeration except 非選択 and 居宅介護支援. It returns True at
    ''' the first value whose TantoService slot is non-empty, and False when none is.
    ''' </summary>
    Public Function Is提供サービス担当() As Boolean
        For Each サービス種類 As en.サービス種類 In GetType(en.サービス種類).GetEnumValues()
            If サービス種類 = en.サービス種類.非選択 OrElse
            サービス種類 = en.サービス種類.居宅介護支援 Then

            Else
                ' The enum value serves as the TantoService index, so its numeric value has to lie
                ' within 0 to 99. A slot that was never filled holds Nothing, which compares equal
                ' to an empty string, so it does not count.
                If "" <> GetTantoService(サービス種類) Then Return True
            End If
        Next
        Return False
    End Function

End Class
