''' <summary>
''' アサインPro(ケアTNKI)で保持しているデータ[M_利用者_個人] →Json[利用者基本情報]
''' </summary>
''' <remarks></remarks>
Public Class cデータ_アサインPro_利用者基本情報
    Inherits cデータ_アサインPro_基本


    '放デイ.jsonと一致する項目.
    Public PK_利用者 As String
    ''' <summary>
    ''' Each public field becomes a JSON property of the same name. GetDBtoJson fills it from the
    ''' same-named column of M_利用者_個人, except for the decoded names, the formatted dates and the
    ''' five fixed service fields.
    ''' </summary>
    Public 姓 As String
    Public 名 As String
    Public 姓_ﾌﾘｶﾞﾅ As String
    Public 名_ﾌﾘｶﾞﾅ As String
    Public 担当者コード_利用者 As String
    Public 有効フラグ As String
    Public 性別 As String
    ''' <summary>
    ''' Held as a String: GetDBtoJson stores formatted text, not a Date, so the JSON value is either
    ''' text or null.
    ''' </summary>
    Public 生年月日 As String
    Public 電話番号 As String
    Public 携帯番号 As String
    Public FAX番号 As String
    Public 世帯類型 As String
    Public 独居高齢者 As String
    Public 認知症 As String
    Public 自立 As String

    Public 高齢者住宅版_入居の利用者 As String
    Public 定期巡回の利用者 As String

    '受け取る項目
    Public 住所_郵便番号 As String
    Public 住所_都道府県 As String
    Public 住所_市区町村 As String
    Public 住所_その他 As String
    Public 住所_その他2 As String
    Public EMail As String
    '====================

    Public 写真データKey As String        '写真データのキー


#Region " 施設入所中の利用者を記録する項目.  利用者は複数の施設サービスを持つ "

    Public 種類00_自社提供なし As String      '施設に居る人の記録.  GHには入れない．地域密着型は含むよ.

#End Region

#Region " 放デイ.jsonに共通してある項目. "
    Public 種類11_訪問介護 As String
    Public 種類12_訪問入浴 As String
    Public 種類13_訪問看護 As String
    Public 種類14_訪問リハ As String
    Public 種類15_通所介護 As String
    Public 種類16_通所リハ As String
    Public 種類17_用具貸与 As String

    Public 種類21_短期生活 As String
    Public 種類22_短期老健 As String
    Public 種類23_短期医療 As String
    Public 種類27_短期特定施設 As String
    Public 種類28_短期地域特定 As String

    Public 種類31_療養指導 As String
    Public 種類32_痴呆共同 As String
    Public 種類36_地域密着型特定施設 As String
    Public 種類33_特定施設 As String
    Public 種類38_GH短期 As String
    Public 種類43_サービス計画 As String

    Public 種類51_老人福祉施設 As String
    Public 種類52_老人保健施設 As String
    Public 種類53_療養医療施設 As String
    Public 種類54_小規模特養 As String


    Public 種類71_地域密着夜間対応訪問介護 As String
    Public 種類72_地域密着通所介護 As String
    Public 種類73_小規模多機能 As String
    Public 種類76_定期巡回 As String
    Public 種類77_複合型サービス As String
    Public 種類78_地域密着型通所介護 As String
#End Region
    '放デイ.jsonに共通してある項目##################################


    '以下、新規. アサインProから変換するモノ
    Public 連絡先1_関係 As String
    Public 連絡先2_関係 As String

    Public 連絡先1_氏名 As String
    Public 連絡先2_氏名 As String
    Public 連絡先1_郵便番号 As String
    Public 連絡先2_郵便番号 As String
    Public 連絡先1_都道府県 As String
    Public 連絡先2_都道府県 As String
    Public 連絡先1_市区町村 As String
    Public 連絡先2_市区町村 As String
    Public 連絡先1_住所 As String
    Public 連絡先1_住所2 As String
    Public 連絡先2_住所 As String
    Public 連絡先2_住所2 As String
    Public 連絡先1_TEL As String
    Public 連絡先2_TEL As String
    Public 連絡先1_FAX As String
    Public 連絡先2_FAX As String
    Public 連絡先1_携帯 As String
    Public 連絡先2_携帯 As String
    Public 連絡先1_EMail As String
    Public 連絡先2_EMail As String


    Public 連絡先3_関係 As String

    Public 連絡先3_氏名 As String
    Public 連絡先3_郵便番号 As String
    Public 連絡先3_都道府県 As String
    Public 連絡先3_市区町村 As String
    Public 連絡先3_住所 As String
    Public 連絡先3_住所2 As String
    Public 連絡先3_TEL As String
    Public 連絡先3_FAX As String
    Public 連絡先3_携帯 As String
    Public 連絡先3_EMail As String

    Public 主治医_病院名 As String
    Public 主治医_科名 As String
    Public 主治医_郵便番号 As String
    Public 主治医_都道府県 As String
    Public 主治医_市区町村 As String
    Public 主治医_住所 As String
    Public 主治医_住所2 As String
    Public 主治医_TEL As String
    Public 主治医_FAX As String
    Public 主治医_携帯 As String
    Public 主治医_EMail As String
    Public 主治医_HP As String

    Public 主治医_氏名 As String
    Public 歯科医_病院名 As String
    Public 歯科医_科名 As String
    Public 歯科医_郵便番号 As String
    Public 歯科医_都道府県 As String
    Public 歯科医_市区町村 As String
    Public 歯科医_住所 As String
    Public 歯科医_TEL As String
    Public 歯科医_FAX As String
    Public 歯科医_氏名 As String

    Public 薬局_担当者名 As String
    Public 薬局_薬局名 As String
    Public 薬局_郵便番号 As String
    Public 薬局_都道府県 As String
    Public 薬局_市区町村 As String
    Public 薬局_住所 As String
    Public 薬局_TEL As String
    Public 薬局_FAX As String

    Public 医療情報3_病院名 As String
    Public 医療情報3_科名 As String
    Public 医療情報3_郵便番号 As String
    Public 医療情報3_都道府県 As String
    Public 医療情報3_市区町村 As String
    Public 医療情報3_住所 As String
    Public 医療情報3_住所2 As String
    Public 医療情報3_TEL As String
    Public 医療情報3_FAX As String
    Public 医療情報3_氏名 As String

    Public 住居の状況 As String
    Public 住居周辺の状況 As String
    Public 生活保護者 As String
    Public 備考 As String


    ''' <summary>
    ''' Copied as text. Among these, only the period bounds and 認定年月日 are reformatted in
    ''' GetDBtoJson; the rest pass through GetString unchanged.
    ''' </summary>
    Public 保険者番号 As String
    Public 被保険者番号 As String
    Public 要介護状態区分等 As String
    Public 認定の有効期間_開始 As String
    Public 認定の有効期間_終了 As String
    Public 申請区分 As String
    Public 認定年月日 As String

    ''' <summary>
    ''' 写真データKey そのものを書き出す為の変数  ※写真データが無い場合は空白
    ''' </summary>
    Public Shared 写真データキーList As List(Of String)


    ''' <summary>
    ''' Exports the listed users updated after the timestamp. As a side effect it rebuilds the
    ''' Shared 写真データキーList with their photo keys. Because that list is Shared, it reflects only the
    ''' latest call on any instance, so a caller needing the matching photos must read it after this
    ''' call and before the next one.
    ''' </summary>
    Protected Overrides Function GetDBtoJson(ByVal メインキー As List(Of String), ByVal アサインPro_アップロード日時 As String) As String
        '共通項目．
        Dim inString As String = "'" & String.Join(",", メインキー.ToArray()).Replace("'", "''").Replace(",", "','") & "'"    'メインキー=対象reocid. 1件Jsonならカンマ込みの1つの数字でよい.


        ' The key list is quoted as in the photo export, so keys 10 and 12 give '10','12' and
        ' PK_利用者 is compared with string literals. Both conditions must hold, so a listed user not
        ' updated after the timestamp is left out.
        Dim 実行SQL As String = String.Format("select * from {0} where {1} in ({2}) AND {3} > '{4}'", "M_利用者_個人", "[PK_利用者]", "" & inString & "", "[レコード更新情報]", Replace(アサインPro_アップロード日時, "'", "''"))
        Dim ado As New FCLib.cAdo(True)
        ado.GetRs(実行SQL)

        Dim list As New List(Of cデータ_アサインPro_利用者基本情報)
        Dim i_count As Integer

        写真データキーList = New List(Of String)

        ' 写真データキーList has already been replaced at this point, so a query with no rows leaves it
        ' empty rather than holding keys from the previous call.
        Do While ado.EOF = False
            Dim data As New cデータ_アサインPro_利用者基本情報

            data.PK_利用者 = ado.GetString("PK_利用者")
            ' Decoded names are used only when both hex columns are non-empty. If either is empty,
            ' both 姓 and 名 come from the plain columns, so a row with only 姓_16進文字列 set still
            ' exports the plain 姓. Or evaluates both sides, reading both columns each time.
            If ado.GetString("姓_16進文字列") = "" Or ado.GetString("名_16進文字列") = "" Then
                data.姓 = ado.GetString("姓")
                data.名 = ado.GetString("名")
            Else
                ' DecodeChar runs on the stored text before it is parsed as hexadecimal, and the
                ' bytes are read as UTF-8. Byte sequences that are not valid UTF-8 become
                ' replacement characters, not an exception.
                Dim s文字 As String = FCLib.fc.s文字関係.DecodeChar(ado.GetString("姓_16進文字列"), True)
                data.姓 = System.Text.Encoding.UTF8.GetString(FCLib.fc.ToByteArrayFrom16進数文字列(s文字))

                s文字 = FCLib.fc.s文字関係.DecodeChar(ado.GetString("名_16進文字列"), True)
                data.名 = System.Text.Encoding.UTF8.GetString(FCLib.fc.ToByteArrayFrom16進数文字列(s文字))
            End If
            data.姓_ﾌﾘｶﾞﾅ = ado.GetString("姓_ﾌﾘｶﾞﾅ")
            data.名_ﾌﾘｶﾞﾅ = ado.GetString("名_ﾌﾘｶﾞﾅ")
            data.担当者コード_利用者 = ado.GetString("担当者コード_利用者")
            data.有効フラグ = ado.GetString("有効フラグ")
            data.性別 = ado.GetString("性別")
            ' Follows the same rule as the record timestamps: a default Date becomes null, and any
            ' other value is written with a HH:mm:ss time part.
            data.生年月日 = If(ado.GetDate("生年月日") <> Nothing, ado.GetDate("生年月日").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
            data.電話番号 = ado.GetString("電話番号")
            data.携帯番号 = ado.GetString("携帯番号")
            data.FAX番号 = ado.GetString("FAX番号")
            data.世帯類型 = ado.GetString("世帯類型")
            data.独居高齢者 = ado.GetString("独居高齢者")
            data.認知症 = ado.GetString("認知症")
            data.自立 = ado.GetString("自立")
            data.高齢者住宅版_入居の利用者 = ado.GetString("高齢者住宅版_入居の利用者")
            data.定期巡回の利用者 = ado.GetString("定期巡回の利用者")

            data.住所_郵便番号 = ado.GetString("住所_郵便番号")
            data.住所_都道府県 = ado.GetString("住所_都道府県")   'ファーストケアより短い文字数.
            data.住所_市区町村 = ado.GetString("住所_市区町村")
            data.住所_その他 = ado.GetString("住所_その他")
            data.住所_その他2 = ado.GetString("住所_その他2")
            data.EMail = ado.GetString("EMail")
            ' Exported as it is, empty or not; only non-empty values are also collected into
            ' 写真データキーList further down.
            data.写真データKey = ado.GetString("写真データKey")

            data.種類00_自社提供なし = ado.GetString("種類00_自社提供なし")       '新規!
            data.種類11_訪問介護 = ado.GetString("種類11_訪問介護")
            data.種類12_訪問入浴 = ado.GetString("種類12_訪問入浴")
            data.種類13_訪問看護 = ado.GetString("種類13_訪問看護")
            data.種類14_訪問リハ = ado.GetString("種類14_訪問リハ")
            data.種類15_通所介護 = ado.GetString("種類15_通所介護")
            data.種類16_通所リハ = ado.GetString("種類16_通所リハ")
            data.種類17_用具貸与 = ado.GetString("種類17_用具貸与")
            data.種類21_短期生活 = ado.GetString("種類21_短期生活")
            data.種類22_短期老健 = ado.GetString("種類22_短期老健")
            data.種類23_短期医療 = ado.GetString("種類23_短期医療")
            ' Five service fields (27, 28, 36, 38 and 54) are set to empty text instead of being
            ' read. They appear in the JSON as "" rather than null, and no column is read for
            ' them.
            data.種類27_短期特定施設 = ""   'データが無いのでASPから取得できない
            data.種類28_短期地域特定 = ""

            data.種類31_療養指導 = ado.GetString("種類31_療養指導")
            data.種類32_痴呆共同 = ado.GetString("種類32_痴呆共同")
            data.種類36_地域密着型特定施設 = ""     'データが無いのでASPから取得できない
            data.種類33_特定施設 = ado.GetString("種類33_特定施設")
            data.種類38_GH短期 = ""
            data.種類43_サービス計画 = ado.GetString("種類43_サービス計画")

            data.種類51_老人福祉施設 = ado.GetString("種類51_老人福祉施設")
            data.種類52_老人保健施設 = ado.GetString("種類52_老人保健施設")
            data.種類53_療養医療施設 = ado.GetString("種類53_療養医療施設")
            data.種類54_小規模特養 = ""


            data.種類71_地域密着夜間対応訪問介護 = ado.GetString("種類71_地域密着夜間対応訪問介護")
            data.種類72_地域密着通所介護 = ado.GetString("種類72_地域密着通所介護")
            data.種類73_小規模多機能 = ado.GetString("種類73_小規模多機能")
            data.種類76_定期巡回 = ado.GetString("種類76_定期巡回")
            data.種類77_複合型サービス = ado.GetString("種類77_複合型サービス")
            data.種類78_地域密着型通所介護 = ado.GetString("種類78_地域密着型通所介護")
            '放デイ.jsonと共通項目まで##################################

            data.連絡先1_関係 = ado.GetString("連絡先1_関係")
            data.連絡先2_関係 = ado.GetString("連絡先2_関係")
            data.連絡先1_氏名 = ado.GetString("連絡先1_氏名")
            data.連絡先2_氏名 = ado.GetString("連絡先2_氏名")
            data.連絡先1_郵便番号 = ado.GetString("連絡先1_郵便番号")
            data.連絡先2_郵便番号 = ado.GetString("連絡先2_郵便番号")
            data.連絡先1_都道府県 = ado.GetString("連絡先1_都道府県")
            data.連絡先2_都道府県 = ado.GetString("連絡先2_都道府県")
            data.連絡先1_市区町村 = ado.GetString("連絡先1_市区町村")
            data.連絡先2_市区町村 = ado.GetString("連絡先2_市区町村")
            data.連絡先1_住所 = ado.GetString("連絡先1_住所")
            data.連絡先1_住所2 = ado.GetString("連絡先1_住所2")
            data.連絡先2_住所 = ado.GetString("連絡先2_住所")
            data.連絡先2_住所2 = ado.GetString("連絡先2_住所2")
            data.連絡先1_TEL = ado.GetString("連絡先1_TEL")
            data.連絡先2_TEL = ado.GetString("連絡先2_TEL")
            data.連絡先1_FAX = ado.GetString("連絡先1_FAX")
            data.連絡先2_FAX = ado.GetString("連絡先2_FAX")
            data.連絡先1_携帯 = ado.GetString("連絡先1_携帯")
            data.連絡先2_携帯 = ado.GetString("連絡先2_携帯")
            data.連絡先1_EMail = ado.GetString("連絡先1_EMail")
            data.連絡先2_EMail = ado.GetString("連絡先2_EMail")


            data.連絡先3_関係 = ado.GetString("連絡先3_関係")
            data.連絡先3_氏名 = ado.GetString("連絡先3_氏名")
            data.連絡先3_郵便番号 = ado.GetString("連絡先3_郵便番号")
            data.連絡先3_都道府県 = ado.GetString("連絡先3_都道府県")
            data.連絡先3_市区町村 = ado.GetString("連絡先3_市区町村")
            data.連絡先3_住所 = ado.GetString("連絡先3_住所")
            data.連絡先3_住所2 = ado.GetString("連絡先3_住所2")
            data.連絡先3_TEL = ado.GetString("連絡先3_TEL")
            data.連絡先3_FAX = ado.GetString("連絡先3_FAX")
            data.連絡先3_携帯 = ado.GetString("連絡先3_携帯")
            data.連絡先3_EMail = ado.GetString("連絡先3_EMail")

            data.主治医_病院名 = ado.GetString("主治医_病院名")
            data.主治医_科名 = ado.GetString("主治医_科名")
            data.主治医_郵便番号 = ado.GetString("主治医_郵便番号")
            data.主治医_都道府県 = ado.GetString("主治医_都道府県")
            data.主治医_市区町村 = ado.GetString("主治医_市区町村")
            data.主治医_住所 = ado.GetString("主治医_住所")
            data.主治医_住所2 = ado.GetString("主治医_住所2")
            data.主治医_TEL = ado.GetString("主治医_TEL")
            data.主治医_FAX = ado.GetString("主治医_FAX")
            data.主治医_携帯 = ado.GetString("主治医_携帯")
            data.主治医_EMail = ado.GetString("主治医_EMail")
            data.主治医_HP = ado.GetString("主治医_HP")
            data.主治医_氏名 = ado.GetString("主治医_氏名")    'アサインはフルネーム

            data.歯科医_病院名 = ado.GetString("歯科医_病院名")
            data.歯科医_科名 = ado.GetString("歯科医_科名")
            data.歯科医_郵便番号 = ado.GetString("歯科医_郵便番号")
            data.歯科医_都道府県 = ado.GetString("歯科医_都道府県")
            data.歯科医_市区町村 = ado.GetString("歯科医_市区町村")
            data.歯科医_住所 = ado.GetString("歯科医_住所")
            data.歯科医_TEL = ado.GetString("歯科医_TEL")
            data.歯科医_FAX = ado.GetString("歯科医_FAX")
            data.歯科医_氏名 = ado.GetString("歯科医_氏名")

            data.薬局_担当者名 = ado.GetString("薬局_担当者名")
            data.薬局_薬局名 = ado.GetString("薬局_薬局名")
            data.薬局_郵便番号 = ado.GetString("薬局_郵便番号")
            data.薬局_都道府県 = ado.GetString("薬局_都道府県")
            data.薬局_市区町村 = ado.GetString("薬局_市区町村")
            data.薬局_住所 = ado.GetString("薬局_住所")
            data.薬局_TEL = ado.GetString("薬局_TEL")
            data.薬局_FAX = ado.GetString("薬局_FAX")

            data.医療情報3_病院名 = ado.GetString("医療情報3_病院名")
            data.医療情報3_科名 = ado.GetString("医療情報3_科名")
            data.医療情報3_郵便番号 = ado.GetString("医療情報3_郵便番号")
            data.医療情報3_都道府県 = ado.GetString("医療情報3_都道府県")
            data.医療情報3_市区町村 = ado.GetString("医療情報3_市区町村")
            data.医療情報3_住所 = ado.GetString("医療情報3_住所")
            data.医療情報3_住所2 = ado.GetString("医療情報3_住所2")
            data.医療情報3_TEL = ado.GetString("医療情報3_TEL")
            data.医療情報3_FAX = ado.GetString("医療情報3_FAX")
            data.医療情報3_氏名 = ado.GetString("医療情報3_氏名")

            data.住居の状況 = ado.GetString("住居の状況")
            data.住居周辺の状況 = ado.GetString("住居周辺の状況")
            data.生活保護者 = ado.GetString("生活保護者")
            data.備考 = ado.GetString("備考")


            data.保険者番号 = ado.GetString("保険者番号")
            data.被保険者番号 = ado.GetString("被保険者番号")
            data.要介護状態区分等 = ado.GetString("要介護状態区分等")
            ' The certification period bounds and 認定年月日 use the same rule: a default Date becomes
            ' null, and any other value becomes yyyy-MM-dd HH:mm:ss text.
            data.認定の有効期間_開始 = If(ado.GetDate("認定の有効期間_開始") <> Nothing, ado.GetDate("認定の有効期間_開始").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
            data.認定の有効期間_終了 = If(ado.GetDate("認定の有効期間_終了") <> Nothing, ado.GetDate("認定の有効期間_終了").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
            data.申請区分 = ado.GetString("申請区分")
            data.認定年月日 = If(ado.GetDate("認定年月日") <> Nothing, ado.GetDate("認定年月日").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)


            ' Copied from the instance running the export, not from the row, so アップロード日時 and
            ' クラウドコード are set on it before Get利用者基本情報 is called.
            data.アップロード日時 = アップロード日時
            data.クラウドコード = クラウドコード
            data.レコード削除情報 = If(ado.GetDate("レコード削除情報") <> Nothing, ado.GetDate("レコード削除情報").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
            data.レコード更新情報 = If(ado.GetDate("レコード更新情報") <> Nothing, ado.GetDate("レコード更新情報").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
            data.レコード作成情報 = If(ado.GetDate("レコード作成情報") <> Nothing, ado.GetDate("レコード作成情報").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
            'デバッグ用#################################################################################################################################
            i_count += 1
            '###########################################################################################################################################
            list.Add(data)

            ' Duplicate keys are kept, so two users sharing a photo key list it twice. In the
            ' photo query's IN list this does not duplicate the photo rows.
            If ado.GetString("写真データKey") <> "" Then 写真データキーList.Add(ado.GetString("写真データKey"))  'write写真データ.jsonを実行する時のキー用.

            ado.MoveNext()
        Loop

        ' An empty result still yields JSON, built from an empty list through SetJsonTop and
        ' DecodeCharForJson, as in the other exports.
        Dim jsonString As String = Newtonsoft.Json.JsonConvert.SerializeObject(SetJsonTop(list))
        Return DecodeCharForJson(jsonString)

    End Function

    ''' <summary>
    ''' アサインProデータとから利用者のJson生成.
    ''' </summary>
    Public Function Get利用者基本情報(ByVal 利用者キーlist As List(Of String), ByVal アサインPro_アップロード日時 As String) As String
        ' Call this before reading 写真データキーList for the photo export, since the next call of this
        ' method replaces that list.
        Return GetDBtoJson(利用者キーlist, アサインPro_アップロード日時)
    End Function

End Class
