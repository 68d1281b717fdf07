' Builds JSON of staff master rows for upload, and writes check-in/check-out record items into
' local tables. The staff class queries rows for the given staff codes changed after a given
' timestamp and copies each column into one object per row. While doing so it collects photo keys
' into a shared list, then serializes the list through the base class helpers SetJsonTop and
' DecodeCharForJson. The record class keeps a list of items and upserts each into the check table,
' then into the instruction or order table depending on its kind. One update recordset object is
' reused for these tables in turn. Callers fill the list before saving, and read the photo key
' list only after the JSON call has run.
Imports Newtonsoft.Json
Imports FCLib

'職員基本情報（SharePro→AssignPro）
Public Class cデータ_アサインPro_職員基本情報
    Inherits cデータ_アサインPro_基本

    ''' <summary>
    ''' Shared by every instance. GetDBtoJson replaces it with a new list on each call and fills it
    ''' with the non-empty 写真データKey values of the rows it returns, in row order. Readers therefore
    ''' see only the keys from the most recent call, and Nothing before any call. Duplicate keys are
    ''' kept as they come.
    ''' </summary>
    Public Shared 写真データキーList As List(Of String)

#Region " プロパティ"

    '職員コード
    Public 職員コード As String
    '職員名称_姓
    Public 職員名称_姓 As String
    '職員名称_名
    Public 職員名称_名 As String
    '職員名称_姓F
    Public 職員名称_姓F As String
    '職員名称_名F
    Public 職員名称_名F As String
    '有効フラグ
    Public 有効フラグ As String
    '性別
    Public 性別 As String
    '生年月日
    Public 生年月日 As String
    '郵便番号
    Public 郵便番号 As String
    '都道府県
    Public 都道府県 As String
    '市区町村
    Public 市区町村 As String
    '住所
    Public 住所 As String
    '住所その他2
    Public 住所その他2 As String
    '自宅電話番号
    Public 自宅電話番号 As String
    '携帯電話番号
    Public 携帯電話番号 As String
    'ＦＡＸ番号
    Public ＦＡＸ番号 As String
    'eメール
    Public eメール As String
    '携帯メール
    Public 携帯メール As String
    '採用年月日
    Public 採用年月日 As String
    '写真データKey
    Public 写真データKey As String
    ''' <summary>
    ''' 職種 and the 職種_ flags below are filled from the columns of the same names. Like most fields
    ''' here they carry the column text as is, with no conversion.
    ''' </summary>
    Public 職種 As String
    Public 職種_施設長 As String
    Public 職種_医師 As String
    Public 職種_介護支援専門員 As String
    Public 職種_看護師 As String
    Public 職種_療法士 As String
    Public 職種_介護員 As String
    Public 職種_支援相談員 As String
    Public 職種_管理栄養士 As String
    Public 職種_その他 As String
    '職員区分_居宅介護支援事業所
    Public 職員区分43 As String
    '職員区分_訪問介護事業所
    Public 職員区分11 As String
    '職員区分_訪問入浴介護事業所
    Public 職員区分12 As String
    '職員区分_訪問看護事業所
    Public 職員区分13 As String
    '職員区分_訪問リハビリテーション事業所
    Public 職員区分14 As String
    '職員区分_通所介護事業所
    Public 職員区分15 As String
    '職員区分_通所リハビリテーション事業所
    Public 職員区分16 As String
    '職員区分_福祉用具貸与事業所
    Public 職員区分17 As String
    '職員区分_短期入所生活（介護予防）介護事業所
    Public 職員区分31 As String
    '職員区分_夜間対応型訪問介護事業所
    Public 職員区分71 As String
    '職員区分_地域密着型通所介護事業所
    Public 職員区分72 As String
    '職員区分_小規模多機能型居宅介護事業所
    Public 職員区分73 As String
    '職員区分_認知症対応型通所介護事業所
    Public 職員区分76 As String
    '職員区分_定期巡回随時訪問介護看護事業所
    Public 職員区分77 As String
    '職員区分_複合型サービス事業所
    Public 職員区分78 As String
    '職員区分_介護予防通所介護事業所
    Public 職員区分32 As String
    '職員区分_痴呆対応型共同生活（介護予防）介護事業所
    Public 職員区分36 As String
    '職員区分_特定施設入居者生活介護事業所
    Public 職員区分33 As String
    '職員区分_介護老人福祉施設
    Public 職員区分22 As String
    '職員区分_指定介護療養型医療施設
    Public 職員区分52 As String
    '職員区分_介護老人保健施設
    Public 職員区分21 As String
    '職員区分_その他医療施設
    Public 職員区分51 As String
    '職員区分_介護療養型老人保健施設
    Public 職員区分54 As String
    '職員区分_短期入所療養介護事業所（老健）
    Public 職員区分38 As String
    '職員区分_短期入所療養介護事業所（特別療養）
    Public 職員区分27 As String
    '職員区分_短期入所療養介護事業所（医療院）
    Public 職員区分28 As String
    'その他職員区分
    Public その他職員区分 As String
    '常勤換算時間
    Public 常勤換算時間 As String
    '介護支援専門員番号
    Public 介護支援専門員番号 As String
    '介護支援専門員番号_有効期限
    Public 介護支援専門員番号_有効期限 As String
    '担当業務43_介護支援専門員
    Public 担当業務43_介護支援専門員 As String
    '担当業務43_主任介護支援専門員
    Public 担当業務43_主任介護支援専門員 As String
    '担当業務43_事務員
    Public 担当業務43_事務員 As String
    '担当業務43_その他
    Public 担当業務43_その他 As String
    '担当業務43_その他名称
    Public 担当業務43_その他名称 As String
    '担当業務43_管理者
    Public 担当業務43_管理者 As String
    '担当業務11_管理者
    Public 担当業務11_管理者 As String
    '担当業務12_管理者
    Public 担当業務12_管理者 As String
    '担当業務13_管理者
    Public 担当業務13_管理者 As String
    '担当業務14_管理者
    Public 担当業務14_管理者 As String
    '担当業務15_管理者
    Public 担当業務15_管理者 As String
    '担当業務16_管理者
    Public 担当業務16_管理者 As String
    '担当業務17_管理者
    Public 担当業務17_管理者 As String
    '担当業務71_管理者
    Public 担当業務71_管理者 As String
    '担当業務72_管理者
    Public 担当業務72_管理者 As String
    '担当業務31_管理者
    Public 担当業務31_管理者 As String
    '担当業務11_その他
    Public 担当業務11_その他 As String
    '担当業務11_その他名称
    Public 担当業務11_その他名称 As String
    '担当業務12_その他
    Public 担当業務12_その他 As String
    '担当業務12_その他名称
    Public 担当業務12_その他名称 As String
    '担当業務13_その他
    Public 担当業務13_その他 As String
    '担当業務13_その他名称
    Public 担当業務13_その他名称 As String
    '担当業務14_その他
    Public 担当業務14_その他 As String
    '担当業務14_その他名称
    Public 担当業務14_その他名称 As String
    '担当業務15_その他
    Public 担当業務15_その他 As String
    '担当業務15_その他名称
    Public 担当業務15_その他名称 As String
    '担当業務16_その他
    Public 担当業務16_その他 As String
    '担当業務16_その他名称
    Public 担当業務16_その他名称 As String
    '担当業務17_その他
    Public 担当業務17_その他 As String
    '担当業務17_その他名称
    Public 担当業務17_その他名称 As String
    '担当業務71_その他
    Public 担当業務71_その他 As String
    '担当業務71_その他名称
    Public 担当業務71_その他名称 As String
    '担当業務72_その他
    Public 担当業務72_その他 As String
    '担当業務72_その他名称
    Public 担当業務72_その他名称 As String
    '担当業務31_その他
    Public 担当業務31_その他 As String
    '担当業務31_その他名称
    Public 担当業務31_その他名称 As String
    '担当業務11_訪問介護員
    Public 担当業務11_訪問介護員 As String
    '担当業務11_サービス提供責任者
    Public 担当業務11_サービス提供責任者 As String
    '担当業務11_事務員
    Public 担当業務11_事務員 As String
    '担当業務_サービス提供責任者
    Public 担当業務_サービス提供責任者 As String
    '担当業務_訪問介護員
    Public 担当業務_訪問介護員 As String
    '担当業務_訪問介護員_資格
    Public 担当業務_訪問介護員_資格 As String
    '担当業務_事務員
    Public 担当業務_事務員 As String
    '担当業務_管理者
    Public 担当業務_管理者 As String
    '担当業務_その他
    Public 担当業務_その他 As String
    '担当業務_その他名称
    Public 担当業務_その他名称 As String
    '担当業務_看護師
    Public 担当業務_看護師 As String
    '担当業務_准看護師
    Public 担当業務_准看護師 As String
    '担当業務_介護職員
    Public 担当業務_介護職員 As String
    '担当業務_保健師
    Public 担当業務_保健師 As String
    '担当業務_助産師
    Public 担当業務_助産師 As String
    '担当業務_理学療法士
    Public 担当業務_理学療法士 As String
    '担当業務_作業療法士
    Public 担当業務_作業療法士 As String
    '担当業務_言語聴覚士
    Public 担当業務_言語聴覚士 As String
    '担当業務_生活相談員
    Public 担当業務_生活相談員 As String
    '担当業務_看護職員
    Public 担当業務_看護職員 As String
    '担当業務_機能訓練指導員
    Public 担当業務_機能訓練指導員 As String
    '担当業務_医師
    Public 担当業務_医師 As String
    '担当業務_相談援助員
    Public 担当業務_相談援助員 As String
    '担当業務_訪福祉用具専門相談員
    Public 担当業務_訪福祉用具専門相談員 As String
    '資格_医師
    Public 資格_医師 As String
    '資格_歯科医師
    Public 資格_歯科医師 As String
    '資格_薬剤師
    Public 資格_薬剤師 As String
    '資格_保健師
    Public 資格_保健師 As String
    '資格_助産師
    Public 資格_助産師 As String
    '資格_看護師
    Public 資格_看護師 As String
    '資格_准看護師
    Public 資格_准看護師 As String
    '資格_看護師及び准看護師
    Public 資格_看護師及び准看護師 As String
    '資格_理学療法士
    Public 資格_理学療法士 As String
    '資格_作業療法士
    Public 資格_作業療法士 As String
    '資格_言語聴覚士
    Public 資格_言語聴覚士 As String
    '資格_社会福祉士
    Public 資格_社会福祉士 As String
    '資格_介護福祉士
    Public 資格_介護福祉士 As String
    '資格_介護職員基礎研修
    Public 資格_介護職員基礎研修 As String
    '資格_視能訓練士
    Public 資格_視能訓練士 As String
    '資格_義肢装具士
    Public 資格_義肢装具士 As String
    '資格_歯科衛生士
    Public 資格_歯科衛生士 As String
    '資格_あん摩マッサージ指圧師
    Public 資格_あん摩マッサージ指圧師 As String
    '資格_はり師
    Public 資格_はり師 As String
    '資格_きゅう師
    Public 資格_きゅう師 As String
    '資格_柔道整復師
    Public 資格_柔道整復師 As String
    '資格_栄養士
    Public 資格_栄養士 As String
    '資格_管理栄養士
    Public 資格_管理栄養士 As String
    '資格_精神保健福祉士
    Public 資格_精神保健福祉士 As String
    '資格_その他
    Public 資格_その他 As String
    '資格_その他名称
    Public 資格_その他名称 As String
    '資格_訪問介護員１級
    Public 資格_訪問介護員１級 As String
    '資格_訪問介護員２級
    Public 資格_訪問介護員２級 As String
    '資格_訪問介護員３級
    Public 資格_訪問介護員３級 As String
    '資格_訪問介護員研修修了者
    Public 資格_訪問介護員研修修了者 As String
    '資格_厚生労働大臣講習会修了者
    Public 資格_厚生労働大臣講習会修了者 As String
    '資格_都道府県知事講習会修了者
    Public 資格_都道府県知事講習会修了者 As String
    '資格_介護支援専門員
    Public 資格_介護支援専門員 As String
    '種類11_訪問介護
    Public 種類11_訪問介護 As String
    '種類12_訪問入浴
    Public 種類12_訪問入浴 As String
    '種類13_訪問看護
    Public 種類13_訪問看護 As String
    '種類14_訪問リハ
    Public 種類14_訪問リハ As String
    '種類15_通所介護
    Public 種類15_通所介護 As String
    '種類16_通所リハ
    Public 種類16_通所リハ As String
    '種類17_用具貸与
    Public 種類17_用具貸与 As String
    '種類21_短期生活
    Public 種類21_短期生活 As String
    '種類22_短期老健
    Public 種類22_短期老健 As String
    '種類23_短期医療
    Public 種類23_短期医療 As String
    '種類31_療養指導
    Public 種類31_療養指導 As String
    '種類32_痴呆共同
    Public 種類32_痴呆共同 As String
    '種類36_地域密着型特定施設
    Public 種類36_地域密着型特定施設 As String
    '種類33_特定施設
    Public 種類33_特定施設 As String
    '種類43_サービス計画
    Public 種類43_サービス計画 As String
    '種類51_老人福祉施設
    Public 種類51_老人福祉施設 As String
    '種類54_小規模特養
    Public 種類54_小規模特養 As String
    '種類52_老人保健施設
    Public 種類52_老人保健施設 As String
    '種類53_療養医療施設
    Public 種類53_療養医療施設 As String
    '種類46_介護予防支援
    Public 種類46_介護予防支援 As String
    '種類61_介護予防訪問介護
    Public 種類61_介護予防訪問介護 As String
    '種類62_介護予防訪問入浴
    Public 種類62_介護予防訪問入浴 As String
    '種類63_介護予防訪問看護
    Public 種類63_介護予防訪問看護 As String
    '種類64_介護予防訪問リハ
    Public 種類64_介護予防訪問リハ As String
    '種類65_介護予防通所介護
    Public 種類65_介護予防通所介護 As String
    '種類66_介護予防通所リハ
    Public 種類66_介護予防通所リハ As String
    '種類67_介護予防用具貸与
    Public 種類67_介護予防用具貸与 As String
    '種類24_介護予防短期生活
    Public 種類24_介護予防短期生活 As String
    '種類25_介護予防短期老健
    Public 種類25_介護予防短期老健 As String
    '種類26_介護予防短期医療
    Public 種類26_介護予防短期医療 As String
    '種類34_介護予防療養指導
    Public 種類34_介護予防療養指導 As String
    '種類71_夜間対応型訪問介護
    Public 種類71_夜間対応型訪問介護 As String
    '種類72_地域密着型通所介護
    Public 種類72_地域密着型通所介護 As String
    '種類73_小規模多機能
    Public 種類73_小規模多機能 As String
    '種類74_介護予防地域密着通所介護
    Public 種類74_介護予防地域密着通所介護 As String
    '種類75_介護予防小規模多機能
    Public 種類75_介護予防小規模多機能 As String
    '種類38_短期痴呆共同
    Public 種類38_短期痴呆共同 As String
    '種類27_短期特定施設
    Public 種類27_短期特定施設 As String
    '種類28_短期地域密着型特定施設
    Public 種類28_短期地域密着型特定施設 As String
    '種類76_定期巡回
    Public 種類76_定期巡回随時訪問介護看護 As String
    '種類77_複合型サービス
    Public 種類77_複合型サービス As String
    '種類78_地域密着型通所介護
    Public 種類78_地域密着型通所介護 As String

#End Region

    ''' <summary>
    ''' データのJSON文字列を取得
    ''' </summary>
    ''' <returns>データのJSON文字列</returns>
    Protected Overrides Function GetDBtoJson(メインキー As List(Of String), アサインPro_アップロード日時 As String) As String
        ' Builds the IN list. The keys are joined with commas and single quotes are doubled. Every
        ' comma is then turned into "','" and the whole is wrapped in quotes, so the keys A and B
        ' become 'A','B'. An empty key list gives '', which only matches rows whose 職員コード is an
        ' empty string.
        Dim strSqlWhere As String = "'" & String.Join(",", メインキー.ToArray()).Replace("'", "''").Replace(",", "','") & "'"
        ' {0} is the table and {1} the key column, filled with the IN list from above. {3} and {4}
        ' restrict the result to rows whose レコード更新情報 is later than the given timestamp, so only
        ' rows changed since that time are sent.
        Dim strSql As String = "select * from {0} where {1} in ({2}) AND {3} > '{4}'"
        ' The timestamp is inserted as a quoted literal with its single quotes doubled, the same
        ' way the keys are.
        strSql = String.Format(strSql, "M_登録情報_職員", "[職員コード]", strSqlWhere, "[レコード更新情報]", Replace(アサインPro_アップロード日時, "'", "''"))

        ' A new cAdo is created for each call, and GetRs runs the query. Rows are then read one at
        ' a time with EOF and MoveNext.
        Dim oAdo As New cAdo(True)
        Call oAdo.GetRs(strSql)

        ' One object per result row. Only the mapped fields and the upload metadata set below are
        ' filled on it.
        Dim List_Data As New List(Of cデータ_アサインPro_職員基本情報)
        Dim DataObj As cデータ_アサインPro_職員基本情報
        Dim DataCount As Integer

        写真データキーList = New List(Of String)

        ' An empty result leaves the list empty. It is still serialized, and 写真データキーList stays as
        ' the new empty list.
        While Not oAdo.EOF

            DataObj = New cデータ_アサインPro_職員基本情報

            DataObj.職員コード = oAdo.GetString("職員コード")
            DataObj.職員名称_姓 = oAdo.GetString("職員名称_姓")
            DataObj.職員名称_名 = oAdo.GetString("職員名称_名")
            DataObj.職員名称_姓F = oAdo.GetString("職員名称_姓F")
            DataObj.職員名称_名F = oAdo.GetString("職員名称_名F")
            DataObj.有効フラグ = oAdo.GetString("有効フラグ")
            DataObj.性別 = oAdo.GetString("性別")
            ' A GetDate result of Date.MinValue means no usable date and becomes Nothing.
            ' Newtonsoft writes Nothing as null by default. Any other value is formatted as text,
            ' so 1 April 1980 becomes "1980-04-01 00:00:00". The same rule is used for every date
            ' field below.
            DataObj.生年月日 = If(oAdo.GetDate("生年月日") <> Date.MinValue, oAdo.GetDate("生年月日").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
            DataObj.郵便番号 = oAdo.GetString("郵便番号")
            DataObj.都道府県 = oAdo.GetString("都道府県")
            DataObj.市区町村 = oAdo.GetString("市区町村")
            DataObj.住所 = oAdo.GetString("住所")
            DataObj.住所その他2 = oAdo.GetString("住所その他2")
            DataObj.自宅電話番号 = oAdo.GetString("自宅電話番号")
            DataObj.携帯電話番号 = oAdo.GetString("携帯電話番号")
            DataObj.ＦＡＸ番号 = oAdo.GetString("ＦＡＸ番号")
            DataObj.eメール = oAdo.GetString("eメール")
            DataObj.携帯メール = oAdo.GetString("携帯メール")
            DataObj.採用年月日 = If(oAdo.GetDate("採用年月日") <> Date.MinValue, oAdo.GetDate("採用年月日").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
            DataObj.写真データKey = oAdo.GetString("写真データKey")
            DataObj.職種 = oAdo.GetString("職種")
            DataObj.職種_施設長 = oAdo.GetString("職種_施設長")
            DataObj.職種_医師 = oAdo.GetString("職種_医師")
            DataObj.職種_介護支援専門員 = oAdo.GetString("職種_介護支援専門員")
            DataObj.職種_看護師 = oAdo.GetString("職種_看護師")
            DataObj.職種_療法士 = oAdo.GetString("職種_療法士")
            DataObj.職種_介護員 = oAdo.GetString("職種_介護員")
            DataObj.職種_支援相談員 = oAdo.GetString("職種_支援相談員")
            DataObj.職種_管理栄養士 = oAdo.GetString("職種_管理栄養士")
            DataObj.職種_その他 = oAdo.GetString("職種_その他")
            DataObj.職員区分43 = oAdo.GetString("職員区分43")
            DataObj.職員区分11 = oAdo.GetString("職員区分11")
            DataObj.職員区分12 = oAdo.GetString("職員区分12")
            DataObj.職員区分13 = oAdo.GetString("職員区分13")
            DataObj.職員区分14 = oAdo.GetString("職員区分14")
            DataObj.職員区分15 = oAdo.GetString("職員区分15")
            DataObj.職員区分16 = oAdo.GetString("職員区分16")
            DataObj.職員区分17 = oAdo.GetString("職員区分17")
            DataObj.職員区分31 = oAdo.GetString("職員区分31")
            DataObj.職員区分71 = oAdo.GetString("職員区分71")
            DataObj.職員区分72 = oAdo.GetString("職員区分72")
            DataObj.職員区分73 = oAdo.GetString("職員区分73")
            DataObj.職員区分76 = oAdo.GetString("職員区分76")
            DataObj.職員区分77 = oAdo.GetString("職員区分77")
            DataObj.職員区分78 = oAdo.GetString("職員区分78")
            DataObj.職員区分32 = oAdo.GetString("職員区分32")
            ' 職員区分36 is not read from the row and is always sent as an empty string. 職員区分54, 38,
            ' 27 and 28 below are handled the same way.
            DataObj.職員区分36 = ""
            DataObj.職員区分33 = oAdo.GetString("職員区分33")
            DataObj.職員区分22 = oAdo.GetString("職員区分22")
            DataObj.職員区分52 = oAdo.GetString("職員区分52")
            DataObj.職員区分21 = oAdo.GetString("職員区分21")
            DataObj.職員区分51 = oAdo.GetString("職員区分51")
            DataObj.職員区分54 = ""
            DataObj.職員区分38 = ""
            DataObj.職員区分27 = ""
            DataObj.職員区分28 = ""
            DataObj.その他職員区分 = oAdo.GetString("その他職員区分")
            DataObj.常勤換算時間 = oAdo.GetString("常勤換算時間")
            DataObj.介護支援専門員番号 = oAdo.GetString("介護支援専門員番号")
            DataObj.介護支援専門員番号_有効期限 = If(oAdo.GetDate("介護支援専門員番号_有効期限") <> Date.MinValue, oAdo.GetDate("介護支援専門員番号_有効期限").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
            DataObj.担当業務43_介護支援専門員 = oAdo.GetString("担当業務43_介護支援専門員")
            DataObj.担当業務43_主任介護支援専門員 = oAdo.GetString("担当業務43_主任介護支援専門員")
            DataObj.担当業務43_事務員 = oAdo.GetString("担当業務43_事務員")
            DataObj.担当業務43_その他 = oAdo.GetString("担当業務43_その他")
            DataObj.担当業務43_その他名称 = oAdo.GetString("担当業務43_その他名称")
            DataObj.担当業務43_管理者 = oAdo.GetString("担当業務43_管理者")
            DataObj.担当業務11_管理者 = oAdo.GetString("担当業務11_管理者")
            DataObj.担当業務12_管理者 = oAdo.GetString("担当業務12_管理者")
            DataObj.担当業務13_管理者 = oAdo.GetString("担当業務13_管理者")
            DataObj.担当業務14_管理者 = oAdo.GetString("担当業務14_管理者")
            DataObj.担当業務15_管理者 = oAdo.GetString("担当業務15_管理者")
            DataObj.担当業務16_管理者 = oAdo.GetString("担当業務16_管理者")
            DataObj.担当業務17_管理者 = oAdo.GetString("担当業務17_管理者")
            DataObj.担当業務71_管理者 = oAdo.GetString("担当業務71_管理者")
            DataObj.担当業務72_管理者 = oAdo.GetString("担当業務72_管理者")
            DataObj.担当業務31_管理者 = oAdo.GetString("担当業務31_管理者")
            DataObj.担当業務11_その他 = oAdo.GetString("担当業務11_その他")
            DataObj.担当業務11_その他名称 = oAdo.GetString("担当業務11_その他名称")
            DataObj.担当業務12_その他 = oAdo.GetString("担当業務12_その他")
            DataObj.担当業務12_その他名称 = oAdo.GetString("担当業務12_その他名称")
            DataObj.担当業務13_その他 = oAdo.GetString("担当業務13_その他")
            DataObj.担当業務13_その他名称 = oAdo.GetString("担当業務13_その他名称")
            DataObj.担当業務14_その他 = oAdo.GetString("担当業務14_その他")
            DataObj.担当業務14_その他名称 = oAdo.GetString("担当業務14_その他名称")
            DataObj.担当業務15_その他 = oAdo.GetString("担当業務15_その他")
            DataObj.担当業務15_その他名称 = oAdo.GetString("担当業務15_その他名称")
            DataObj.担当業務16_その他 = oAdo.GetString("担当業務16_その他")
            DataObj.担当業務16_その他名称 = oAdo.GetString("担当業務16_その他名称")
            DataObj.担当業務17_その他 = oAdo.GetString("担当業務17_その他")
            DataObj.担当業務17_その他名称 = oAdo.GetString("担当業務17_その他名称")
            DataObj.担当業務71_その他 = oAdo.GetString("担当業務71_その他")
            DataObj.担当業務71_その他名称 = oAdo.GetString("担当業務71_その他名称")
            DataObj.担当業務72_その他 = oAdo.GetString("担当業務72_その他")
            DataObj.担当業務72_その他名称 = oAdo.GetString("担当業務72_その他名称")
            DataObj.担当業務31_その他 = oAdo.GetString("担当業務31_その他")
            DataObj.担当業務31_その他名称 = oAdo.GetString("担当業務31_その他名称")
            DataObj.担当業務11_訪問介護員 = oAdo.GetString("担当業務11_訪問介護員")
            DataObj.担当業務11_サービス提供責任者 = oAdo.GetString("担当業務11_サービス提供責任者")
            DataObj.担当業務11_事務員 = oAdo.GetString("担当業務11_事務員")
            DataObj.担当業務_サービス提供責任者 = oAdo.GetString("担当業務_サービス提供責任者")
            DataObj.担当業務_訪問介護員 = oAdo.GetString("担当業務_訪問介護員")
            DataObj.担当業務_訪問介護員_資格 = oAdo.GetString("担当業務_訪問介護員_資格")
            DataObj.担当業務_事務員 = oAdo.GetString("担当業務_事務員")
            DataObj.担当業務_管理者 = oAdo.GetString("担当業務_管理者")
            DataObj.担当業務_その他 = oAdo.GetString("担当業務_その他")
            DataObj.担当業務_その他名称 = oAdo.GetString("担当業務_その他名称")
            DataObj.担当業務_看護師 = oAdo.GetString("担当業務_看護師")
            DataObj.担当業務_准看護師 = oAdo.GetString("担当業務_准看護師")
            DataObj.担当業務_介護職員 = oAdo.GetString("担当業務_介護職員")
            DataObj.担当業務_保健師 = oAdo.GetString("担当業務_保健師")
            DataObj.担当業務_助産師 = oAdo.GetString("担当業務_助産師")
            DataObj.担当業務_理学療法士 = oAdo.GetString("担当業務_理学療法士")
            DataObj.担当業務_作業療法士 = oAdo.GetString("担当業務_作業療法士")
            DataObj.担当業務_言語聴覚士 = oAdo.GetString("担当業務_言語聴覚士")
            DataObj.担当業務_生活相談員 = oAdo.GetString("担当業務_生活相談員")
            DataObj.担当業務_看護職員 = oAdo.GetString("担当業務_看護職員")
            DataObj.担当業務_機能訓練指導員 = oAdo.GetString("担当業務_機能訓練指導員")
            DataObj.担当業務_医師 = oAdo.GetString("担当業務_医師")
            DataObj.担当業務_相談援助員 = oAdo.GetString("担当業務_相談援助員")
            DataObj.担当業務_訪福祉用具専門相談員 = oAdo.GetString("担当業務_訪福祉用具専門相談員")
            DataObj.資格_医師 = oAdo.GetString("資格_医師")
            DataObj.資格_歯科医師 = oAdo.GetString("資格_歯科医師")
            DataObj.資格_薬剤師 = oAdo.GetString("資格_薬剤師")
            DataObj.資格_保健師 = oAdo.GetString("資格_保健師")
            DataObj.資格_助産師 = oAdo.GetString("資格_助産師")
            DataObj.資格_看護師 = oAdo.GetString("資格_看護師")
            DataObj.資格_准看護師 = oAdo.GetString("資格_准看護師")
            DataObj.資格_看護師及び准看護師 = oAdo.GetString("資格_看護師及び准看護師")
            DataObj.資格_理学療法士 = oAdo.GetString("資格_理学療法士")
            DataObj.資格_作業療法士 = oAdo.GetString("資格_作業療法士")
            DataObj.資格_言語聴覚士 = oAdo.GetString("資格_言語聴覚士")
            DataObj.資格_社会福祉士 = oAdo.GetString("資格_社会福祉士")
            DataObj.資格_介護福祉士 = oAdo.GetString("資格_介護福祉士")
            DataObj.資格_介護職員基礎研修 = oAdo.GetString("資格_介護職員基礎研修")
            DataObj.資格_視能訓練士 = oAdo.GetString("資格_視能訓練士")
            DataObj.資格_義肢装具士 = oAdo.GetString("資格_義肢装具士")
            DataObj.資格_歯科衛生士 = oAdo.GetString("資格_歯科衛生士")
            DataObj.資格_あん摩マッサージ指圧師 = oAdo.GetString("資格_あん摩マッサージ指圧師")
            DataObj.資格_はり師 = oAdo.GetString("資格_はり師")
            DataObj.資格_きゅう師 = oAdo.GetString("資格_きゅう師")
            DataObj.資格_柔道整復師 = oAdo.GetString("資格_柔道整復師")
            DataObj.資格_栄養士 = oAdo.GetString("資格_栄養士")
            DataObj.資格_管理栄養士 = oAdo.GetString("資格_管理栄養士")
            DataObj.資格_精神保健福祉士 = oAdo.GetString("資格_精神保健福祉士")
            DataObj.資格_その他 = oAdo.GetString("資格_その他")
            DataObj.資格_その他名称 = oAdo.GetString("資格_その他名称")
            DataObj.資格_訪問介護員１級 = oAdo.GetString("資格_訪問介護員１級")
            DataObj.資格_訪問介護員２級 = oAdo.GetString("資格_訪問介護員２級")
            DataObj.資格_訪問介護員３級 = oAdo.GetString("資格_訪問介護員３級")
            DataObj.資格_訪問介護員研修修了者 = oAdo.GetString("資格_訪問介護員研修修了者")
            DataObj.資格_厚生労働大臣講習会修了者 = oAdo.GetString("資格_厚生労働大臣講習会修了者")
            DataObj.資格_都道府県知事講習会修了者 = oAdo.GetString("資格_都道府県知事講習会修了者")
            DataObj.資格_介護支援専門員 = oAdo.GetString("資格_介護支援専門員")
            DataObj.種類11_訪問介護 = oAdo.GetString("種類11_訪問介護")
            DataObj.種類12_訪問入浴 = oAdo.GetString("種類12_訪問入浴")
            DataObj.種類13_訪問看護 = oAdo.GetString("種類13_訪問看護")
            DataObj.種類14_訪問リハ = oAdo.GetString("種類14_訪問リハ")
            DataObj.種類15_通所介護 = oAdo.GetString("種類15_通所介護")
            DataObj.種類16_通所リハ = oAdo.GetString("種類16_通所リハ")
            DataObj.種類17_用具貸与 = oAdo.GetString("種類17_用具貸与")
            DataObj.種類21_短期生活 = oAdo.GetString("種類21_短期生活")
            DataObj.種類22_短期老健 = oAdo.GetString("種類22_短期老健")
            DataObj.種類23_短期医療 = oAdo.GetString("種類23_短期医療")
            DataObj.種類31_療養指導 = oAdo.GetString("種類31_療養指導")
            DataObj.種類32_痴呆共同 = oAdo.GetString("種類32_痴呆共同")
            ' 種類36, 54, 38, 27 and 28 are also sent as fixed empty strings rather than read from
            ' the row.
            DataObj.種類36_地域密着型特定施設 = ""
            DataObj.種類33_特定施設 = oAdo.GetString("種類33_特定施設")
            DataObj.種類43_サービス計画 = oAdo.GetString("種類43_サービス計画")
            DataObj.種類51_老人福祉施設 = oAdo.GetString("種類51_老人福祉施設")
            DataObj.種類54_小規模特養 = ""
            DataObj.種類52_老人保健施設 = oAdo.GetString("種類52_老人保健施設")
            DataObj.種類53_療養医療施設 = oAdo.GetString("種類53_療養医療施設")
            DataObj.種類46_介護予防支援 = oAdo.GetString("種類46_介護予防支援")
            DataObj.種類61_介護予防訪問介護 = oAdo.GetString("種類61_介護予防訪問介護")
            DataObj.種類62_介護予防訪問入浴 = oAdo.GetString("種類62_介護予防訪問入浴")
            DataObj.種類63_介護予防訪問看護 = oAdo.GetString("種類63_介護予防訪問看護")
            DataObj.種類64_介護予防訪問リハ = oAdo.GetString("種類64_介護予防訪問リハ")
            DataObj.種類65_介護予防通所介護 = oAdo.GetString("種類65_介護予防通所介護")
            DataObj.種類66_介護予防通所リハ = oAdo.GetString("種類66_介護予防通所リハ")
            DataObj.種類67_介護予防用具貸与 = oAdo.GetString("種類67_介護予防用具貸与")
            DataObj.種類24_介護予防短期生活 = oAdo.GetString("種類24_介護予防短期生活")
            DataObj.種類25_介護予防短期老健 = oAdo.GetString("種類25_介護予防短期老健")
            DataObj.種類26_介護予防短期医療 = oAdo.GetString("種類26_介護予防短期医療")
            DataObj.種類34_介護予防療養指導 = oAdo.GetString("種類34_介護予防療養指導")
            DataObj.種類71_夜間対応型訪問介護 = oAdo.GetString("種類71_夜間対応型訪問介護")
            ' The column name read here, 種類72_地域密着通所介護, differs from the field name. Renaming
            ' either side must keep this mapping as it is.
            DataObj.種類72_地域密着型通所介護 = oAdo.GetString("種類72_地域密着通所介護")
            DataObj.種類73_小規模多機能 = oAdo.GetString("種類73_小規模多機能")
            DataObj.種類74_介護予防地域密着通所介護 = oAdo.GetString("種類74_介護予防地域密着通所介護")
            DataObj.種類75_介護予防小規模多機能 = oAdo.GetString("種類75_介護予防小規模多機能")
            DataObj.種類38_短期痴呆共同 = ""
            DataObj.種類27_短期特定施設 = ""
            DataObj.種類28_短期地域密着型特定施設 = ""
            DataObj.種類76_定期巡回随時訪問介護看護 = oAdo.GetString("種類76_定期巡回随時訪問介護看護")
            DataObj.種類77_複合型サービス = oAdo.GetString("種類77_複合型サービス")
            DataObj.種類78_地域密着型通所介護 = oAdo.GetString("種類78_地域密着型通所介護")

            ' アップロード日時 and クラウドコード come from the current instance's inherited members, not from
            ' the アサインPro_アップロード日時 parameter. Every row object gets the same values.
            DataObj.アップロード日時 = アップロード日時
            DataObj.クラウドコード = クラウドコード

            ' The three record metadata dates follow the same MinValue-to-Nothing rule as the
            ' other dates. A row with no deletion date therefore serializes レコード削除情報 as null.
            DataObj.レコード削除情報 = If(oAdo.GetDate("レコード削除情報") <> Date.MinValue, oAdo.GetDate("レコード削除情報").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
            DataObj.レコード更新情報 = If(oAdo.GetDate("レコード更新情報") <> Date.MinValue, oAdo.GetDate("レコード更新情報").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
            DataObj.レコード作成情報 = If(oAdo.GetDate("レコード作成情報") <> Date.MinValue, oAdo.GetDate("レコード作成情報").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)

            DataCount = DataCount + 1
            List_Data.Add(DataObj)

            ''写真データKeyを元に写真データ作成
            If oAdo.GetString("写真データKey") <> "" Then
                写真データキーList.Add(oAdo.GetString("写真データKey"))
            End If

            ' Without this the loop would keep reading the same row and never reach EOF.
            oAdo.MoveNext()

        End While

        ' The whole list goes to the base class helper SetJsonTop, and its result is serialized in
        ' a single call. The JSON holds every row read above, in query order.
        Dim JsonText = JsonConvert.SerializeObject(SetJsonTop(List_Data))

        ' The serialized text passes through DecodeCharForJson before it is returned to the
        ' caller.
        Return DecodeCharForJson(JsonText)

    End Function

    ''' <summary>
    ''' Public entry for the staff JSON. It simply runs GetDBtoJson, which also rebuilds 写真データキーList
    ''' as a side effect.
    ''' </summary>
    Public Function Get職員基本情報(メインキー As List(Of String), アサインPro_アップロード日時 As String) As String
        Return GetDBtoJson(メインキー, アサインPro_アップロード日時)
    End Function

End Class

''' <summary>
''' One check-in/check-out record item. The 【table】 notes on its fields name the local table each
''' value is written to by SaveListToDB. The nullable fields are turned into sentinel values before
''' being written.
''' </summary>
Public Class cデータ_アサインPro_記録データ_チェックイン_チェックアウト
    Inherits cデータ_アサインPro_基本

#Region "プロパティ"
    '【T_AP_チェックインチェックアウト記録】 AP_更新キー
    Public UNIQ_KEY As String
    '【T_AP_チェックインチェックアウト記録】サービス種類
    Public SERVICE_CODE As String
    '【T_AP_オーダー記録】オーダー記録更新キー
    Public ORDER_UNIQ_KEY As String
    '【T_AP_チェックインチェックアウト記録】FK_利用者
    Public USER_CODE As String
    '【T_AP_チェックインチェックアウト記録】氏名
    Public USER_NAME As String
    '【T_AP_チェックインチェックアウト記録】記録日時
    Public RECORD_DATETIME As DateTime?
    '【T_AP_チェックインチェックアウト記録】チェック種別
    Public RECORD_KIND As Integer?
    '【T_AP_チェックインチェックアウト記録】FK_署名画像キー
    Public USER_SIGNATURE_DATA_KEY As String
    'T_AP_署名画像.BLOB(base64)
    Public BASE_64 As String
    '【T_AP_責任者指示】指示内容
    Public INSTRUCTION_RESPONSIBLE_STAFF As String
    '【T_AP_責任者指示】指示ユーザー
    Public USER_INSTRUCTION_RESPONSIBLE_STAFF As String
    '【T_AP_責任者指示】指示日時
    Public DATE_INSTRUCTION_RESPONSIBLE_STAFF As DateTime?
    '職員コード
    Public STAFF_CODE As String
    '職員名
    Public STAFF_NAME As String
    '申し送り内容
    Public NOTES As String
    '【T_AP_オーダー記録】オーダーグループ名
    Public ORDER_GROUP_NAME As String
    '【T_AP_オーダー記録】実施有無
    Public CARRY_OUT_FLG As String
    'T_AP_オーダー記録オーダー名
    Public ORDER_NAME As String
    'T_AP_オーダー記録備考
    Public ORDER_NOTES As String
    '【T_AP_オーダー記録】表示順
    Public DISPLAY_SORT_NO As Integer?
    ''' <summary>
    ''' Written as text into レコード削除情報 for every item, so a Nothing or empty value here overwrites
    ''' whatever the stored row held.
    ''' </summary>
    Public DELETED_DATE As String
#End Region

    ''' <summary>
    ''' The items to save. Each entry is a separate instance of this class. The instance that owns
    ''' the list only supplies it, and its own fields are not written.
    ''' </summary>
    Public チェックインチェックアウトリスト As New List(Of cデータ_アサインPro_記録データ_チェックイン_チェックアウト)

    ''' <summary>
    ''' リスト内のデータをDBに保存
    ''' </summary>
    Protected Overrides Sub SaveListToDB()

        ' The same update object is reused in turn for the check table and then the instruction or
        ' order table. Each table is opened and updated before the next is opened.
        Dim oAdo = fc.AdoObj_Upd

        ' Holds the number of rows already matching the current key. It is recounted before each
        ' table is opened, so an insert happens only when the count is zero.
        Dim ItemCount As Integer = 0

        ' Items are processed in list order, and each item first upserts its row in the check
        ' table by UNIQ_KEY. Several items sharing one UNIQ_KEY, for example one per order, each
        ' rewrite that same row. The last one's values remain.
        For Each Data As cデータ_アサインPro_記録データ_チェックイン_チェックアウト In チェックインチェックアウトリスト

            'レコード件数
            ItemCount = oAdo.GetRs_SelectCount("T_AP_チェックインチェックアウト記録", $"[AP_更新キー] = '{Replace(Data.UNIQ_KEY, "'", "''")}'", "", False)

            'DB取得
            oAdo.GetRs_Update("T_AP_チェックインチェックアウト記録", $"[AP_更新キー] = '{Replace(Data.UNIQ_KEY, "'", "''")}'")

            ' With no existing row, Append adds a new one. Otherwise the field writes edit the row
            ' the filtered recordset is on. A Nothing RECORD_DATETIME reaches SetDate as
            ' Date.MinValue, because Convert.ToDateTime on a null object returns MinValue. A
            ' Nothing RECORD_KIND is written as Integer.MinValue.
            If (ItemCount = 0) Then
                '新レコード
                Call oAdo.Append()
            End If

            'AP_更新キー
            Call oAdo.SetString("AP_更新キー", Data.UNIQ_KEY)
            'サービス種類
            Call oAdo.SetString("サービス種類", Data.SERVICE_CODE)
            'FK_利用者
            Call oAdo.SetString("FK_利用者", Data.USER_CODE)
            '氏名
            Call oAdo.SetString("氏名", Data.USER_NAME)
            '記録日時
            Call oAdo.SetDate("記録日時", Convert.ToDateTime(CObj(Data.RECORD_DATETIME)))
            'チェック種別
            Call oAdo.SetInt("チェック種別", If(Data.RECORD_KIND, Integer.MinValue))
            'FK_署名画像キー
            Call oAdo.SetString("FK_署名画像キー", Data.USER_SIGNATURE_DATA_KEY)
            '職員コード
            Call oAdo.SetString("職員コード", Data.STAFF_CODE)
            '職員名
            Call oAdo.SetString("職員名", Data.STAFF_NAME)

            ' The notes column is written only for kind 10. For other kinds an existing row keeps
            ' its previous 申し送り内容, and a new row leaves it unset.
            If Data.RECORD_KIND.HasValue Then
                If Data.RECORD_KIND = 10 Then
                    Call oAdo.SetString("申し送り内容", Data.NOTES)
                End If
            End If

            Call oAdo.SetString("レコード削除情報", Data.DELETED_DATE)
            ' The check row is committed here, before the object is reopened on a child table.
            ' Moving this call below the Select would lose the check row changes.
            Call oAdo.Update()

            ' RECORD_KIND is nullable. A Nothing value, or any kind other than 3 and 11, matches
            ' no case, so only the check row is saved.
            Select Case Data.RECORD_KIND
                ' Kind 9 has no child table, so the check row written above is the whole record.
                Case 9 '朝の申し送り
                ' Kind 11 upserts one instruction row whose FK_AP_更新キー equals the item's UNIQ_KEY,
                ' using the same count, open and Append pattern as the check row.
                Case 11 '責任者指示
                    ItemCount = oAdo.GetRs_SelectCount("T_AP_責任者指示", $"[FK_AP_更新キー] = '{Replace(Data.UNIQ_KEY, "'", "''")}'", "", False)

                    'DB取得
                    oAdo.GetRs_Update("T_AP_責任者指示", $"[FK_AP_更新キー] = '{Replace(Data.UNIQ_KEY, "'", "''")}'")

                    ' Saving again replaces the instruction text, user and time. A Nothing
                    ' DATE_INSTRUCTION_RESPONSIBLE_STAFF is written as Date.MinValue through
                    ' Convert.ToDateTime.
                    If (ItemCount = 0) Then
                        '新レコード
                        Call oAdo.Append()
                    End If
                    'FK_チェックインチェックアウト更新キー
                    Call oAdo.SetString("FK_AP_更新キー", Data.UNIQ_KEY)
                    '指示内容
                    Call oAdo.SetString("指示内容", Data.INSTRUCTION_RESPONSIBLE_STAFF)
                    '指示ユーザー
                    Call oAdo.SetString("指示ユーザー", Data.USER_INSTRUCTION_RESPONSIBLE_STAFF)
                    '指示日時
                    Call oAdo.SetDate("指示日時", Convert.ToDateTime(CObj(Data.DATE_INSTRUCTION_RESPONSIBLE_STAFF)))

                    ' Commits the instruction row. The object is reopened on the check table for
                    ' the next item.
                    Call oAdo.Update()

                ' Kind 3 writes one order row matched by ORDER_UNIQ_KEY rather than UNIQ_KEY.
                ' Several orders under one check record therefore need distinct order keys, and
                ' each order arrives as its own list item.
                Case 3
                    '▼サービス提供時 オーダー記録テーブル
                    ItemCount = oAdo.GetRs_SelectCount("T_AP_オーダー記録", $"[オーダー記録更新キー] = '{Replace(Data.ORDER_UNIQ_KEY, "'", "''")}'", "", False)
                    'DB取得
                    oAdo.GetRs_Update("T_AP_オーダー記録", $"[オーダー記録更新キー] = '{Replace(Data.ORDER_UNIQ_KEY, "'", "''")}'")

                    ' A new order row is added only when no row has this order key. Otherwise the
                    ' matching row is overwritten with the values below.
                    If (ItemCount = 0) Then
                        '新レコード
                        Call oAdo.Append()
                    End If
                    'オーダー記録更新キー
                    Call oAdo.SetString("FK_AP_更新キー", Data.UNIQ_KEY)
                    ' Both keys are stored. FK_AP_更新キー ties the order back to the check row, and
                    ' オーダー記録更新キー is the key looked up on later saves.
                    Call oAdo.SetString("オーダー記録更新キー", Data.ORDER_UNIQ_KEY)

                    ' Group name, done flag and name are copied as text with no conversion.
                    Call oAdo.SetString("オーダーグループ名", Data.ORDER_GROUP_NAME)

                    Call oAdo.SetString("実施有無", Data.CARRY_OUT_FLG)

                    Call oAdo.SetString("オーダー名", Data.ORDER_NAME)

                    ' A Nothing DISPLAY_SORT_NO is written as Integer.MinValue, the same sentinel
                    ' used for チェック種別.
                    Call oAdo.SetInt("表示順", If(Data.DISPLAY_SORT_NO, Integer.MinValue))

                    Call oAdo.SetString("備考", Data.ORDER_NOTES)
                    ' Commits the order row before the loop moves to the next item.
                    Call oAdo.Update()

            End Select

        Next

    End Sub

    ''' <summary>
    ''' Public entry for saving. The caller must fill チェックインチェックアウトリスト first. An empty list writes
    ''' nothing.
    ''' </summary>
    Public Sub SaveチェックインチェックアウトリストToDB()

        'リスト内のデータをDBに保存
        Call SaveListToDB()

    End Sub

End Class
