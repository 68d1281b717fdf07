' Holds the company's own registration record from table M_登録情報_自社 and answers per-service-type
' questions about the company's own offices. LoadData_Ado lets the base class load the row, then
' reads the billing columns and calls set事業所番号. set事業所番号 turns each 自己_PK_事業所_xx field into a
' cached office entry in mDic自社_事業所リスト and copies that office's number back into 自己_事業所番号_xx. The
' lookup properties and Is/GetList functions all read that dictionary or mCashManager, so they are
' only meaningful after a load or save has rebuilt it. The Set methods write straight into the
' first row of M_登録情報_自社 through fc.AdoObj_Upd, bypassing SaveData_Ado.
Imports FCLib

Public Class cデータ_登録_自社情報 : Inherits cデータ_基本
    Public ログ更新情報 As String

    Public 請求_請求書備考 As String
    Public 請求_領収書備考 As String

    ''' <summary>
    ''' Each 自己_PK_事業所_xx pairs with a 自己_事業所番号_xx and a block in set事業所番号 keyed by the same two
    ''' characters; a new service type needs all three, and a ModifyList call in the constructor, to
    ''' behave like the others.
    ''' </summary>
    Public 自己_PK_事業所_43 As String

    '這新しいサービスを追加するところ．
    Public 自己_PK_事業所_46 As String
    Public 自己_PK_事業所_11 As String
    Public 自己_PK_事業所_12 As String
    Public 自己_PK_事業所_13 As String
    Public 自己_PK_事業所_14 As String
    Public 自己_PK_事業所_15 As String
    Public 自己_PK_事業所_16 As String
    Public 自己_PK_事業所_17 As String
    Public 自己_PK_事業所_31 As String
    Public 自己_PK_事業所_71 As String
    Public 自己_PK_事業所_72 As String
    Public 自己_PK_事業所_61 As String
    Public 自己_PK_事業所_62 As String
    Public 自己_PK_事業所_63 As String
    Public 自己_PK_事業所_64 As String
    Public 自己_PK_事業所_65 As String
    Public 自己_PK_事業所_66 As String
    Public 自己_PK_事業所_67 As String
    Public 自己_PK_事業所_68 As String
    Public 自己_PK_事業所_69 As String
    Public 自己_PK_事業所_34 As String
    Public 自己_PK_事業所_73 As String
    Public 自己_PK_事業所_74 As String
    Public 自己_PK_事業所_75 As String
    Public 自己_PK_事業所_76 As String
    Public 自己_PK_事業所_77 As String
    Public 自己_PK_事業所_78 As String
    Public 自己_PK_事業所_79 As String
    Public 自己_PK_事業所_99 As String
    Public 自己_PK_事業所_A1 As String
    Public 自己_PK_事業所_A2 As String
    Public 自己_PK_事業所_A3 As String
    Public 自己_PK_事業所_A4 As String
    Public 自己_PK_事業所_A5 As String
    Public 自己_PK_事業所_A6 As String
    Public 自己_PK_事業所_A7 As String
    Public 自己_PK_事業所_A8 As String
    Public 自己_PK_事業所_AF As String

    ''' <summary>
    ''' Every field here is overwritten by set事業所番号 from the cached office of the matching PK field,
    ''' so a value assigned directly lasts only until the next load or save.
    ''' </summary>
    Public 自己_事業所番号_43 As String
    Public 自己_事業所番号_46 As String
    Public 自己_事業所番号_11 As String
    Public 自己_事業所番号_12 As String
    Public 自己_事業所番号_13 As String
    Public 自己_事業所番号_14 As String
    Public 自己_事業所番号_15 As String
    Public 自己_事業所番号_16 As String
    Public 自己_事業所番号_17 As String
    Public 自己_事業所番号_31 As String
    Public 自己_事業所番号_71 As String
    Public 自己_事業所番号_72 As String
    Public 自己_事業所番号_61 As String
    Public 自己_事業所番号_62 As String
    Public 自己_事業所番号_63 As String
    Public 自己_事業所番号_64 As String
    Public 自己_事業所番号_65 As String
    Public 自己_事業所番号_66 As String
    Public 自己_事業所番号_67 As String
    Public 自己_事業所番号_68 As String
    Public 自己_事業所番号_69 As String
    Public 自己_事業所番号_34 As String
    Public 自己_事業所番号_73 As String
    Public 自己_事業所番号_74 As String


    Public 自己_事業所番号_75 As String
    Public 自己_事業所番号_76 As String
    Public 自己_事業所番号_77 As String
    Public 自己_事業所番号_78 As String
    Public 自己_事業所番号_79 As String
    Public 自己_事業所番号_99 As String
    Public 自己_事業所番号_A1 As String
    Public 自己_事業所番号_A2 As String
    Public 自己_事業所番号_A3 As String
    Public 自己_事業所番号_A4 As String
    Public 自己_事業所番号_A5 As String
    Public 自己_事業所番号_A6 As String
    Public 自己_事業所番号_A7 As String
    Public 自己_事業所番号_A8 As String
    Public 自己_事業所番号_AF As String


    ''' <summary>
    ''' set事業所番号 adds no dictionary key for 21, 24, 22 or 25, so lookups by these types through
    ''' _サービス種類別_自社情報 get its initial-data fallback rather than these fields.
    ''' </summary>
    Public 自己_事業所番号_21 As String
    Public 自己_事業所番号_24 As String
    Public 自己_事業所番号_22 As String
    Public 自己_事業所番号_25 As String

    Public 自己_PK_事業所_21 As String
    Public 自己_PK_事業所_24 As String
    Public 自己_PK_事業所_22 As String
    Public 自己_PK_事業所_25 As String


    ''' <summary>
    ''' set事業所番号 fills this with the main office's name only when it is empty, so a stored name is
    ''' kept.
    ''' </summary>
    Public サービス提供票用名称 As String '空の場合_FC名称を用いる

    '2.30.
    Public 施設_名称 As String
    Public 施設_TEL As String
    Public 施設_FAX As String
    Public 施設住所_郵便番号 As String
    Public 施設住所_都道府県 As String
    Public 施設住所_市区町村 As String
    Public 施設住所_その他 As String
    Public 施設住所_その他2 As String



    '銀行口座自動DLのファイル設定
    Public 自動引落しを行う As Boolean
    Public 委託者コード As String
    Public 委託者名上 As String
    Public 委託者名下 As String
    Public 取引銀行番号 As String
    Public 取引銀行名 As String
    Public 取引支店番号 As String
    Public 取引支店名 As String
    Public 預金科目 As String
    Public 口座番号 As String
    Public 振替日 As Integer

    ''' <summary>
    ''' LoadData_Ado replaces an empty value with "0.翌月" after every load.
    ''' </summary>
    Public 振替月_区分 As String

    '【１．２８追加】 銀行・口座DL　集金代行用 
    Public 引落しファイル名 As String
    Public 集金代行会社 As String

    '集金代行で汎用データの場合
    Public 集金代行会社_汎用_コード区分 As String
    Public 集金代行会社_汎用_新規コード As String
    Public 集金代行会社_汎用_顧客番号上14桁 As String


    ''医療用_印刷情報
    Private 医療_請求印刷時_ステーション名称 As String  'ステーション名称
    Private 医療_請求印刷時_ステーション所在地 As String   '所在地
    Private 医療_請求印刷時_ステーション所在地2 As String
    Private 医療_請求印刷時_法人名 As String
    Private 医療_請求印刷時_事業者氏名 As String
    Private 医療_請求印刷時_TEL As String

    '医療_請求印刷_設定時のFC住所
    Private 医療_請求印刷時_ステーション都道府県 As String
    Private 医療_請求印刷時_ステーション市区町村 As String
    Private 医療_請求印刷時_ステーション郵便番号 As String

    '利用者請求_口座引き落とし日_文言関連
    Private 利用者請求_口座引き落とし日文言_前 As String
    Private 利用者請求_口座引き落とし日文言_後 As String
    Private 利用者請求_口座引き落とし日印字有無 As String

    '----------------基本情報----------------


    'データベース_管理項目

    '認証設定時のセキュリティを用いた事業所No.
    Private m認証時_事業所番号 As String             'All Esd  ログイン時にこの項目にInputする．

    '事業所登録情報

    'キー項目
    Private mDic自社_事業所リスト As _SS(Of cCashJigyosyo.cサービス種類別_事業所情報) = New _SS(Of cCashJigyosyo.cサービス種類別_事業所情報)(True)

    Private m正式名称 As String

    Private m事業所名称 As String
    ''' <summary>
    ''' Comes from the office that FK_事業所番号 resolves to, not from m認証時_事業所番号 directly, so it is ""
    ''' when no dictionary entry matches the logged-in number.
    ''' </summary>
    Private m事業所番号 As String                'All Esd  Mask
    Private m名称 As String
    Private m郵便番号 As String
    Private m電話番号 As String
    Private mFAX番号 As String
    Private m住所 As String

    ''' <summary>
    ''' Billing print fields, read in LoadData_Ado and changed only by Set請求書用_名称や住所など.
    ''' </summary>
    Private m請求_名称 As String
    Private m請求_郵便番号 As String
    Private m請求_都道府県 As String
    Private m請求_市区町村 As String
    Private m請求_住所1 As String
    Private m請求_住所2 As String
    Private m請求_TEL As String


#Region "取得項目"
    ''' <summary>
    ''' Returns the runtime type, so a subclass reports itself rather than this class.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function

    Public ReadOnly Property 事業所番号() As String
        Get
            Return m認証時_事業所番号
        End Get
    End Property
    Public Sub Set認証時_事業所番号(ByVal i認証時_事業所番号 As String)
        m認証時_事業所番号 = i認証時_事業所番号
    End Sub

    ''' <summary>
    ''' Scans every dictionary entry and returns the PK of the first whose office number equals the
    ''' logged-in 事業所番号, or "" when none does; if several service types share that office number,
    ''' the one enumerated first by GetList_ALL wins.
    ''' </summary>
    Public ReadOnly Property FK_事業所番号() As String
        Get
            Dim w事業所番号 As String = 事業所番号
            For Each iKV In mDic自社_事業所リスト.GetList_ALL(True)
                If iKV.Value.事業所番号 = w事業所番号 Then
                    Return iKV.Value.PK_事業所
                End If
            Next
            Return ""
        End Get
    End Property


    ''' <summary>
    ''' Formats the type as two digits and calls the String overload through the default indexer,
    ''' e.g. 1 gives "01" and 11 gives "11"; type 1 is not remapped to "11" here as it is in
    ''' Get_New_JikoJigyosyoNo.
    ''' </summary>
    Default Public ReadOnly Property 自己_事業所番号リスト(ByVal iサービス種類 As Integer) As String
        Get
            Return (Me(Format(iサービス種類, "00")))
        End Get
    End Property
    ''' <summary>
    ''' Goes through _サービス種類別_自社情報, so an unknown type returns the initial-data entry's number
    ''' instead of failing.
    ''' </summary>
    Default Public ReadOnly Property 自己_事業所番号リスト(ByVal iサービス種類 As String) As String
        Get
            Dim w情報 As cCashJigyosyo.cサービス種類別_事業所情報 = _サービス種類別_自社情報(iサービス種類)
            Return w情報.事業所番号
        End Get
    End Property

    ''' <summary>
    ''' Same two-digit formatting as the indexer, then the String overload below.
    ''' </summary>
    Public ReadOnly Property 自己_PK_事業者リスト(ByVal iサービス種類 As Integer) As String
        Get
            Return 自己_PK_事業者リスト((Format(iサービス種類, "00")))
        End Get
    End Property
    ''' <summary>
    ''' Returns the PK of the entry for the type, or the initial-data entry's PK when the type has
    ''' no entry.
    ''' </summary>
    Public ReadOnly Property 自己_PK_事業者リスト(ByVal iサービス種類 As String) As String
        Get
            Dim w情報 As cCashJigyosyo.cサービス種類別_事業所情報 = _サービス種類別_自社情報(iサービス種類)
            Return w情報.PK_事業所
        End Get
    End Property

    '請求時利用の個別名称
    Public ReadOnly Property 自己_事業所名称リスト(ByVal iサービス種類 As Integer) As String
        Get
            ' Formats to two digits and delegates, so 5 is looked up as "05".
            Return 自己_事業所名称リスト(Format(iサービス種類, "00"))
        End Get
    End Property
    ''' <summary>
    ''' Returns the per-type individual name that set事業所番号 took from the cached office for this key.
    ''' </summary>
    Public ReadOnly Property 自己_事業所名称リスト(ByVal iサービス種類 As String) As String
        Get
            Dim w情報 As cCashJigyosyo.cサービス種類別_事業所情報 = _サービス種類別_自社情報(iサービス種類)
            Return w情報.個別名称
        End Get
    End Property

    ''' <summary>
    ''' Central lookup for the other per-type properties: a missing key gives
    ''' cCashJigyosyo.cサービス種類別_事業所情報.Get初期データ(), so callers never get Nothing from here.
    ''' </summary>
    Public ReadOnly Property _サービス種類別_自社情報(ByVal iサービス種類 As String) As cCashJigyosyo.cサービス種類別_事業所情報
        Get
            Dim w情報 As cCashJigyosyo.cサービス種類別_事業所情報 = mDic自社_事業所リスト(iサービス種類)
            If w情報 Is Nothing Then
                w情報 = cCashJigyosyo.cサービス種類別_事業所情報.Get初期データ()
            End If
            Return w情報
        End Get
    End Property

    ''' <summary>
    ''' True when the given PK belongs to any own office among the service-providing entries,
    ''' counting non-insurance services.
    ''' </summary>
    Public Function Contains事業所AsAny提供サービス種類(ByVal i事業所PK As String) As Boolean


        Dim w自社サービスリスト As List(Of KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報)) _
            = GetList_サービス提供分のみ自社事業所_保険外サービスを含む()
        Return Contains事業所AsAnyサービス種類(w自社サービスリスト, i事業所PK)
    End Function

    ''' <summary>
    ''' Shared so callers holding a list can reuse it; an empty list gives False, and the comparison
    ''' is plain equality, so "" matches any listed entry whose PK is empty.
    ''' </summary>
    Public Shared Function Contains事業所AsAnyサービス種類(ByVal w自社サービスリスト As List(Of KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報)), ByVal i事業所PK As String) As Boolean
        Return w自社サービスリスト.Any(Function(ss) ss.Value.PK_事業所 = i事業所PK)
    End Function

#End Region

#Region "書込項目"


    'サービス種類別自社情報にて，再度情報を取得しに行くためにクリア．
    Public Sub _Removeサービス種類別_自社情報(ByVal iサービス種類 As String)
        ' After removal, lookups for that type return initial data until the next set事業所番号
        ' rebuilds the dictionary.
        mDic自社_事業所リスト.Remove(iサービス種類)
    End Sub

    Public ReadOnly Property 事業所名称() As String
        Get
            Return m事業所名称
        End Get
    End Property

    '請求時or健康保険関連
    Public ReadOnly Property 電話番号() As String
        Get
            Return m電話番号
        End Get
    End Property

    '請求時or健康保険関連
    Public ReadOnly Property FAX番号() As String
        Get
            Return mFAX番号
        End Get
    End Property

    ''' <summary>
    ''' Returns m事業所番号 from the main office together with the billing fields as of the last load or
    ''' Set call; nothing is read from the database here.
    ''' </summary>
    Public Sub Get請求書用_名称や住所など(ByRef o事業所番号 As String, ByRef o請求書_事業所名称 As String, ByRef o郵便番号 As String, ByRef o都道府県 As String, ByRef o市区町村 As String, ByRef o住所1 As String, ByRef o住所2 As String, ByRef o電話番号 As String)
        o事業所番号 = m事業所番号
        o請求書_事業所名称 = m請求_名称
        o郵便番号 = m請求_郵便番号
        o都道府県 = m請求_都道府県
        o市区町村 = m請求_市区町村
        o住所1 = m請求_住所1
        o住所2 = m請求_住所2
        o電話番号 = m請求_TEL
    End Sub
    ''' <summary>
    ''' Opens the table with an empty condition and acts only when a row exists; with no row,
    ''' neither memory nor database changes. Name and both address lines are cut to 100 and remarks
    ''' to 350 by Mid_半角文字数指定, while postal code, prefecture, city and TEL are stored as given.
    ''' Memory is updated before Update, so a failing Update leaves the object holding values the
    ''' database lacks.
    ''' </summary>
    Public Sub Set請求書用_名称や住所など(ByVal i事業所名称 As String, ByVal i郵便番号 As String, ByVal i都道府県 As String, ByVal i市区町村 As String, ByVal i住所1 As String, ByVal i住所2 As String, ByVal iTel As String, ByVal i請求書備考 As String, ByVal i領収書備考 As String)
        With fc.AdoObj_Upd
            .GetRs_Update("M_登録情報_自社", "")
            If .EOF = False Then

                m請求_名称 = fc.s文字関係.Mid_半角文字数指定(i事業所名称, 100, False)
                m請求_郵便番号 = i郵便番号
                m請求_都道府県 = i都道府県
                m請求_市区町村 = i市区町村
                m請求_住所1 = fc.s文字関係.Mid_半角文字数指定(i住所1, 100, False)
                m請求_住所2 = fc.s文字関係.Mid_半角文字数指定(i住所2, 100, False)
                m請求_TEL = iTel

                請求_請求書備考 = fc.s文字関係.Mid_半角文字数指定(i請求書備考, 350, False)
                請求_領収書備考 = fc.s文字関係.Mid_半角文字数指定(i領収書備考, 350, False)

                .SetString("請求時_名称", Me.m請求_名称)
                .SetString("請求時_住所_郵便番号", Me.m請求_郵便番号)
                .SetString("請求時_住所_都道府県", Me.m請求_都道府県)
                .SetString("請求時_住所_市区町村", Me.m請求_市区町村)
                .SetString("請求時_住所_その他", Me.m請求_住所1)
                .SetString("請求時_住所_その他2", Me.m請求_住所2)
                .SetString("請求時_TEL", Me.m請求_TEL)

                .SetString("請求_請求書備考", 請求_請求書備考)
                .SetString("請求_領収書備考", 請求_領収書備考)

                .Update()
            End If
        End With
    End Sub


    '医療_請求書用情報
    Public Sub Get医療_請求書用_名称や住所など(ByRef oステーション名称 As String, ByRef oステーション住所 As String, ByRef oステーション住所2 As String, ByRef o法人名 As String, ByRef o事業者氏名 As String, ByRef oTEL As String, Optional ByRef oステーション郵便番号 As String = "", Optional ByRef oステーション都道府県 As String = "", Optional ByRef oステーション市区町村 As String = "")
        ' The three optional ByRef outputs may be omitted; the values are those last loaded or
        ' set, and are empty if neither has run.
        oステーション名称 = 医療_請求印刷時_ステーション名称
        oステーション住所 = 医療_請求印刷時_ステーション所在地
        oステーション住所2 = 医療_請求印刷時_ステーション所在地2
        o法人名 = 医療_請求印刷時_法人名
        o事業者氏名 = 医療_請求印刷時_事業者氏名
        oTEL = 医療_請求印刷時_TEL

        oステーション郵便番号 = 医療_請求印刷時_ステーション郵便番号
        oステーション都道府県 = 医療_請求印刷時_ステーション都道府県
        oステーション市区町村 = 医療_請求印刷時_ステーション市区町村

    End Sub
    ''' <summary>
    ''' Reads nine columns from the current row of adoObj; LoadData_Ado in this class does not call
    ''' it, so the caller must.
    ''' </summary>
    Public Sub load医療_請求印刷用フィールド(ByVal adoObj As cAdo)
        医療_請求印刷時_ステーション名称 = adoObj.GetString("医療_請求印刷時_ステーション名称")
        医療_請求印刷時_ステーション所在地 = adoObj.GetString("医療_請求印刷時_ステーション所在地")
        医療_請求印刷時_ステーション所在地2 = adoObj.GetString("医療_請求印刷時_ステーション所在地2")
        医療_請求印刷時_法人名 = adoObj.GetString("医療_請求印刷時_法人名")
        医療_請求印刷時_事業者氏名 = adoObj.GetString("医療_請求印刷時_事業者氏名")
        医療_請求印刷時_TEL = adoObj.GetString("医療_請求印刷時_TEL")

        医療_請求印刷時_ステーション郵便番号 = adoObj.GetString("医療_請求印刷時_ステーション郵便番号")
        医療_請求印刷時_ステーション都道府県 = adoObj.GetString("医療_請求印刷時_ステーション都道府県")
        医療_請求印刷時_ステーション市区町村 = adoObj.GetString("医療_請求印刷時_ステーション市区町村")

    End Sub
    ''' <summary>
    ''' Writes only when the table has a row. Omitted optional arguments default to "", so leaving
    ''' out postal code, prefecture or city clears those stored columns. Name, corporate name and
    ''' owner name are cut to 100, each address line to 400, and TEL, postal code, prefecture and
    ''' city are not cut.
    ''' </summary>
    Public Sub Set医療_請求書用_名称や住所など(ByVal iステーション名称 As String, ByVal iステーション住所 As String, ByVal iステーション住所2 As String, ByVal i法人名 As String, ByVal i事業者氏名 As String, ByVal iTEL As String, Optional iステーション郵便番号 As String = "", Optional ByVal iステーション都道府県 As String = "", Optional iステーション市区町村 As String = "")
        With fc.AdoObj_Upd
            .GetRs_Update("M_登録情報_自社", "")
            If .EOF = False Then
                医療_請求印刷時_ステーション郵便番号 = iステーション郵便番号
                医療_請求印刷時_ステーション都道府県 = iステーション都道府県
                医療_請求印刷時_ステーション市区町村 = iステーション市区町村

                医療_請求印刷時_ステーション名称 = fc.s文字関係.Mid_半角文字数指定(iステーション名称, 100, False)
                医療_請求印刷時_ステーション所在地 = fc.s文字関係.Mid_半角文字数指定(iステーション住所, 400, False)
                医療_請求印刷時_ステーション所在地2 = fc.s文字関係.Mid_半角文字数指定(iステーション住所2, 400, False)
                医療_請求印刷時_TEL = iTEL
                医療_請求印刷時_法人名 = fc.s文字関係.Mid_半角文字数指定(i法人名, 100, False)
                医療_請求印刷時_事業者氏名 = fc.s文字関係.Mid_半角文字数指定(i事業者氏名, 100, False)


                .SetString("医療_請求印刷時_ステーション郵便番号", 医療_請求印刷時_ステーション郵便番号)
                .SetString("医療_請求印刷時_ステーション都道府県", 医療_請求印刷時_ステーション都道府県)
                .SetString("医療_請求印刷時_ステーション市区町村", 医療_請求印刷時_ステーション市区町村)

                .SetString("医療_請求印刷時_ステーション名称", 医療_請求印刷時_ステーション名称)
                .SetString("医療_請求印刷時_ステーション所在地", 医療_請求印刷時_ステーション所在地)
                .SetString("医療_請求印刷時_ステーション所在地2", 医療_請求印刷時_ステーション所在地2)
                .SetString("医療_請求印刷時_法人名", 医療_請求印刷時_法人名)
                .SetString("医療_請求印刷時_事業者氏名", 医療_請求印刷時_事業者氏名)
                .SetString("医療_請求印刷時_TEL", 医療_請求印刷時_TEL)
                .Update()
            End If
        End With


    End Sub


    'Set・Get利用者請求_口座引き落とし日_文言関連
    Public Sub Get利用者請求_口座引き落とし日関連(ByRef o前 As String, ByRef o後 As String, Optional ByRef oIs印字 As Boolean = True)
        ' oIs印字 becomes True only for an exact "有"; "無", empty or anything else gives False.
        o前 = 利用者請求_口座引き落とし日文言_前
        o後 = 利用者請求_口座引き落とし日文言_後
        If "有" = 利用者請求_口座引き落とし日印字有無 Then
            oIs印字 = True
        Else
            oIs印字 = False
        End If

    End Sub
    ''' <summary>
    ''' Both wording parts are cut to 50 by Mid_半角文字数指定, and the flag is stored as "有" or "無" so the
    ''' Get side can read it back; nothing changes when the table has no row.
    ''' </summary>
    Public Sub Set利用者請求_口座引き落とし日関連(ByVal i前 As String, ByVal i後 As String, ByVal iIs印字 As Boolean)
        With fc.AdoObj_Upd
            .GetRs_Update("M_登録情報_自社", "")
            If .EOF = False Then
                利用者請求_口座引き落とし日文言_前 = fc.s文字関係.Mid_半角文字数指定(i前, 50, False)
                利用者請求_口座引き落とし日文言_後 = fc.s文字関係.Mid_半角文字数指定(i後, 50, False)
                If iIs印字 Then
                    利用者請求_口座引き落とし日印字有無 = "有"
                Else
                    利用者請求_口座引き落とし日印字有無 = "無"
                End If
                .SetString("利用者請求_口座引き落とし日文言_前", 利用者請求_口座引き落とし日文言_前)
                .SetString("利用者請求_口座引き落とし日文言_後", 利用者請求_口座引き落とし日文言_後)
                .SetString("利用者請求_口座引き落とし日印字有無", 利用者請求_口座引き落とし日印字有無)

                .Update()
            End If
        End With
    End Sub
#End Region

#Region "Constructor"
    ''' <summary>
    ''' Chains to the list constructor with no item list and the fixed table name, then reads the
    ''' logged-in office number again.
    ''' </summary>
    Public Sub New()
        MyClass.New(Nothing, "M_登録情報_自社")
        Set認証時_事業所番号(FCLib.PropDB.get_FC_認証時の事業所番号(False))

    End Sub
    ''' <summary>
    ''' SQL_Find limits the rows found to those with a non-null 更新キー. ModifyList is called for the
    ''' derived office-number fields, for サービス提供票用名称 and for FK_事業所番号 and 事業所番号; 自己_事業所番号_99 and
    ''' 21/22/24/25 are not among them.
    ''' </summary>
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        Set認証時_事業所番号(FCLib.PropDB.get_FC_認証時の事業所番号(False))
        Me.SQL_Find = "[更新キー] Is Not Null"

        Me.ModifyList("自己_事業所番号_43")
        Me.ModifyList("自己_事業所番号_46")
        Me.ModifyList("自己_事業所番号_11")
        Me.ModifyList("自己_事業所番号_12")
        Me.ModifyList("自己_事業所番号_13")
        Me.ModifyList("自己_事業所番号_14")
        Me.ModifyList("自己_事業所番号_15")
        Me.ModifyList("自己_事業所番号_16")
        Me.ModifyList("自己_事業所番号_17")
        Me.ModifyList("自己_事業所番号_31")
        Me.ModifyList("自己_事業所番号_34")
        Me.ModifyList("自己_事業所番号_61")
        Me.ModifyList("自己_事業所番号_62")
        Me.ModifyList("自己_事業所番号_63")
        Me.ModifyList("自己_事業所番号_64")
        Me.ModifyList("自己_事業所番号_65")
        Me.ModifyList("自己_事業所番号_66")
        Me.ModifyList("自己_事業所番号_67")
        Me.ModifyList("自己_事業所番号_71")
        Me.ModifyList("自己_事業所番号_72")
        Me.ModifyList("自己_事業所番号_74")
        Me.ModifyList("自己_事業所番号_76")
        Me.ModifyList("自己_事業所番号_73")
        Me.ModifyList("自己_事業所番号_75")
        Me.ModifyList("自己_事業所番号_77")
        Me.ModifyList("自己_事業所番号_68")
        Me.ModifyList("自己_事業所番号_69")
        Me.ModifyList("自己_事業所番号_79")
        Me.ModifyList("自己_事業所番号_A1")
        Me.ModifyList("自己_事業所番号_A2")
        Me.ModifyList("自己_事業所番号_A3")
        Me.ModifyList("自己_事業所番号_A4")
        Me.ModifyList("自己_事業所番号_A5")
        Me.ModifyList("自己_事業所番号_A6")
        Me.ModifyList("自己_事業所番号_A7")
        Me.ModifyList("自己_事業所番号_A8")
        Me.ModifyList("自己_事業所番号_AF")


        Me.ModifyList("自己_事業所番号_78")


        Me.ModifyList("サービス提供票用名称")
        Me.ModifyList("FK_事業所番号")
        Me.ModifyList("事業所番号")
    End Sub
#End Region
    ''' <summary>
    ''' Returns early with the base result when the base load fails, leaving billing fields and the
    ''' dictionary untouched. Otherwise it reads the billing columns and rebuilds the dictionary
    ''' from the PK fields as they stand after the base load. It then defaults 振替月_区分 and pushes the
    ''' applied own-office list into the cache.
    ''' </summary>
    Public Overrides Function LoadData_Ado(ByVal adoObj As cAdo) As Boolean
        Dim ret = MyBase.LoadData_Ado(adoObj)
        If (ret = False) Then
            Return (ret)
        End If
        m請求_名称 = adoObj.GetString("請求時_名称")
        m請求_郵便番号 = adoObj.GetString("請求時_住所_郵便番号")
        m請求_都道府県 = adoObj.GetString("請求時_住所_都道府県")
        m請求_市区町村 = adoObj.GetString("請求時_住所_市区町村")
        m請求_住所1 = adoObj.GetString("請求時_住所_その他")
        m請求_住所2 = adoObj.GetString("請求時_住所_その他2")
        m請求_TEL = adoObj.GetString("請求時_TEL")
        Call Me.set事業所番号()

        If 振替月_区分 = "" Then
            振替月_区分 = "0.翌月"
        End If
        ' Runs last, after the dictionary rebuild, and passes the same adoObj on to the cache
        ' manager.
        mCashManager.Set認証適用後の自社のFK_サービス提供事業所List(adoObj)   'キャッシュに設定
        Return (ret)
    End Function

    ''' <summary>
    ''' Rebuilds the dictionary from scratch on every call, so removed or changed PK fields leave no
    ''' stale entries. Each block looks up the cached office by PK, copies its office number into
    ''' the matching field and stores an entry built from the office's business PK, number, and its
    ''' individual name and discount for that key. The main office is resolved only at the end,
    ''' because FK_事業所番号 scans this new dictionary.
    ''' </summary>
    Private Sub set事業所番号()
        Dim w情報 As cCashJigyosyo
        Dim w擬似KEY As String = ""

        mDic自社_事業所リスト = New _SS(Of cCashJigyosyo.cサービス種類別_事業所情報)(True)

        ' Key "43" is a pseudo service type, so service-type lookups can treat the home care
        ' support office the same way as the other service types.
        w擬似KEY = "43" '居宅介護支援サービス種類分の包括処理を行うための擬似サービス種類を作成．
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_43)
        自己_事業所番号_43 = w情報.事業所番号
        ' The entry's individual name and discount are chosen per key, so one office shared by
        ' several service types can still carry a different name or rate under each key.
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        '這新しいサービスを追加するところ．
        w擬似KEY = "46"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_46)
        自己_事業所番号_46 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)


        ' The blocks run in this fixed order, which is also the order keys are added to the new
        ' dictionary.
        w擬似KEY = "11"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_11)
        自己_事業所番号_11 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        w擬似KEY = "61"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_61)
        自己_事業所番号_61 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        w擬似KEY = "12"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_12)
        自己_事業所番号_12 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        w擬似KEY = "62"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_62)
        自己_事業所番号_62 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        w擬似KEY = "13"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_13)
        自己_事業所番号_13 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        w擬似KEY = "63"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_63)
        自己_事業所番号_63 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        w擬似KEY = "14"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_14)
        自己_事業所番号_14 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        w擬似KEY = "64"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_64)
        自己_事業所番号_64 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        w擬似KEY = "15"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_15)
        自己_事業所番号_15 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        w擬似KEY = "65"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_65)
        自己_事業所番号_65 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        w擬似KEY = "16"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_16)
        自己_事業所番号_16 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        w擬似KEY = "66"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_66)
        自己_事業所番号_66 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        w擬似KEY = "17"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_17)
        自己_事業所番号_17 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        w擬似KEY = "67"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_67)
        自己_事業所番号_67 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        w擬似KEY = "31"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_31)
        自己_事業所番号_31 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        w擬似KEY = "34"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_34)
        自己_事業所番号_34 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        w擬似KEY = "71"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_71)
        自己_事業所番号_71 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        w擬似KEY = "72"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_72)
        自己_事業所番号_72 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        w擬似KEY = "74"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_74)
        自己_事業所番号_74 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)
        w擬似KEY = "73"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_73)
        自己_事業所番号_73 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)
        w擬似KEY = "75"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_75)
        自己_事業所番号_75 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)
        w擬似KEY = "68"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_68)
        自己_事業所番号_68 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)
        w擬似KEY = "69"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_69)
        自己_事業所番号_69 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        w擬似KEY = "76"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_76)
        自己_事業所番号_76 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        w擬似KEY = "77"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_77)
        自己_事業所番号_77 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)


        w擬似KEY = "78"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_78)
        自己_事業所番号_78 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        w擬似KEY = "79"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_79)
        自己_事業所番号_79 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        ' Key "99" is built like the others, so it appears in the dictionary and the lists drawn
        ' from it.
        w擬似KEY = "99"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_99)
        自己_事業所番号_99 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        ' The A1 to A8 and AF keys are two-character strings with letters, reachable only through
        ' the String overloads, since the Integer overloads format only digits.
        w擬似KEY = "A1"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_A1)
        自己_事業所番号_A1 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        w擬似KEY = "A2"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_A2)
        自己_事業所番号_A2 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        w擬似KEY = "A3"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_A3)
        自己_事業所番号_A3 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        w擬似KEY = "A4"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_A4)
        自己_事業所番号_A4 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        w擬似KEY = "A5"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_A5)
        自己_事業所番号_A5 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        w擬似KEY = "A6"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_A6)
        自己_事業所番号_A6 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        w擬似KEY = "A7"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_A7)
        自己_事業所番号_A7 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        w擬似KEY = "A8"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_A8)
        自己_事業所番号_A8 = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)

        w擬似KEY = "AF"
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.自己_PK_事業所_AF)
        自己_事業所番号_AF = w情報.事業所番号
        mDic自社_事業所リスト(w擬似KEY) = New cCashJigyosyo.cサービス種類別_事業所情報(w情報.PK_サービス事業者, w情報.事業所番号, w情報._事業所_個別名称(w擬似KEY), w情報._事業所_個別割引率(w擬似KEY), w擬似KEY)


        ' FK_事業所番号 must run after all the blocks above; if no entry matches the logged-in office
        ' number, "" is passed to the cache lookup.
        w情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.FK_事業所番号)
        m事業所名称 = w情報.名称
        ' An empty service-slip name is replaced with the main office's short name, so after a
        ' load or save it is empty only if that name is also empty.
        If "" = Me.サービス提供票用名称 Then
            Me.サービス提供票用名称 = w情報.名称
        End If
        m事業所番号 = w情報.事業所番号
        m正式名称 = w情報.正式名称
        m郵便番号 = w情報.住所_郵便番号
        ' The four address parts are joined with no separator, e.g. prefecture "A県", city "B市",
        ' others "1-2" and "" give "A県B市1-2".
        m住所 = w情報.住所_都道府県 & w情報.住所_市区町村 & w情報.住所_その他 & w情報.住所_その他2


        m電話番号 = w情報.TEL
        mFAX番号 = w情報.FAX

    End Sub

    ''' <summary>
    ''' Both outputs are cleared first, so type 0 returns two empty strings; other values are
    ''' formatted to two digits, e.g. 7 becomes "07".
    ''' </summary>
    Public Sub Get_New_JikoJigyosyoNo(ByVal iサービス種類 As Integer, ByRef oJigyosyoNo As String, ByRef oPK_Jigyosyo As String)
        oJigyosyoNo = ""
        oPK_Jigyosyo = ""
        If (0 = iサービス種類) Then
        Else
            Get_New_JikoJigyosyoNo(Format(iサービス種類, "00"), oJigyosyoNo, oPK_Jigyosyo)
        End If
    End Sub
    ''' <summary>
    ''' Only the first two characters are used, e.g. "1101" becomes "11". When those parse to 1, as
    ''' "01" does, the type is treated as "11", so 1 and 11 give the same office. An unknown type
    ''' yields the initial-data entry's number and PK.
    ''' </summary>
    Public Sub Get_New_JikoJigyosyoNo(ByVal iサービス種類 As String, ByRef oJigyosyoNo As String, ByRef oPK_Jigyosyo As String)
        iサービス種類 = Mid(iサービス種類, 1, 2)
        If (1 = FCLib.fc.ToInt(iサービス種類, False)) Then
            iサービス種類 = "11"
        End If
        Dim w情報 As cCashJigyosyo.cサービス種類別_事業所情報 = _サービス種類別_自社情報(iサービス種類)
        oJigyosyoNo = w情報.事業所番号
        oPK_Jigyosyo = w情報.PK_事業所
    End Sub

    ''' <summary>
    ''' Type 0 is rejected before formatting; others become two digits.
    ''' </summary>
    Public Function Is自社_サービス提供事業所(ByVal iサービス種類 As Integer, ByVal iFK_サービス事業所 As String) As Boolean
        If (0 = iサービス種類) Then
            Return False
        End If
        Return (Is自社_サービス提供事業所(Format(iサービス種類, "00"), iFK_サービス事業所))
    End Function
    ''' <summary>
    ''' Asks the cache, not the dictionary, for the per-type own office FK after authentication; an
    ''' empty answer means no own office for that type, and otherwise it must equal the given FK
    ''' exactly.
    ''' </summary>
    Public Function Is自社_サービス提供事業所(ByVal iサービス種類 As String, ByVal iFK_サービス事業所 As String) As Boolean
        If ("" = iサービス種類) Then
            Return False
        End If

        If ("" = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(iサービス種類)) Then
            Return (False)
        End If

        Dim wIS As Integer = If(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(iサービス種類) = iFK_サービス事業所, 1, 0)
        Return (wIS <> 0)
    End Function

    ''' <summary>
    ''' Type 0 gives False; otherwise the two-digit String overload decides.
    ''' </summary>
    Public Function Is自社_サービス提供事業所(ByVal iサービス種類 As Integer) As Boolean
        If (0 = iサービス種類) Then
            Return False
        End If
        Return (Is自社_サービス提供事業所(Format(iサービス種類, "00")))
    End Function
    ''' <summary>
    ''' True when the cache holds any non-empty own office FK for the type, whatever office it is.
    ''' </summary>
    Public Function Is自社_サービス提供事業所(ByVal iサービス種類 As String) As Boolean
        If ("" = iサービス種類) Then
            Return False
        End If
        Dim wIS_ONになっている事業所はあるか As Boolean = If("" = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(iサービス種類), False, True)
        Return (wIS_ONになっている事業所はあるか)
    End Function

    'サービス提供票を印刷可能か.
    Public Function Isサービス提供を行っている事業所か() As Boolean
        ' Uses the same list parameters as GetList_サービス提供分のみ自社事業所_保険外サービスを含まない and returns True at
        ' the first entry with a non-empty PK; an empty dictionary gives False.
        For Each w種類別 In mDic自社_事業所リスト.GetList_サービス提供分のみ(False, True)
            If "" <> w種類別.Value.PK_事業所 Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' An empty argument always gives False, even when some entries have an empty PK, because of
    ''' the inner guard; otherwise any matching PK across all entries gives True.
    ''' </summary>
    Public Function Is指定FK_事業所は自社か(ByVal iFK_事業所 As String) As Boolean
        For Each w種類別 In mDic自社_事業所リスト.GetList_ALL(True)
            If "" <> iFK_事業所 Then
                If iFK_事業所 = w種類別.Value.PK_事業所 Then
                    Return True
                End If
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Same pattern as the FK check, matching the office number instead; "" always gives False.
    ''' </summary>
    Public Function Is指定10桁の事業所番号は自社か(ByVal i事業所番号 As String) As Boolean
        For Each w種類別 In mDic自社_事業所リスト.GetList_ALL(True)
            If "" <> i事業所番号 Then
                If i事業所番号 = w種類別.Value.事業所番号 Then
                    Return True
                End If
            End If
        Next
        Return False
    End Function


    'サービス縛り　1.
    Public Function GetList_全サービス種類の自社事業所() As List(Of KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報))
        ' Broadest list: every service type's own office, including the home care support office.
        Return (mDic自社_事業所リスト.GetList_全サービス種類分_居宅支援事業所を含む(True))
    End Function
    'サービス縛り　2.
    Public Function GetList_サービス提供分のみ自社事業所_保険外サービスを含む() As List(Of KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報))
        ' Service-providing entries only, with non-insurance services included;
        ' Contains事業所AsAny提供サービス種類 searches this list.
        Return (mDic自社_事業所リスト.GetList_サービス提供分のみ(True, True))
    End Function
    'サービス縛り　3.
    Public Function GetList_サービス提供分のみ自社事業所_保険外サービスを含まない() As List(Of KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報))
        ' Service-providing entries only, without non-insurance services.
        Return (mDic自社_事業所リスト.GetList_サービス提供分のみ(False, True))
    End Function

    ''' <summary>
    ''' Returns "" for every iSyurui.
    ''' </summary>
    Public Function Get施設系_事業所名称(Optional ByVal iSyurui As Integer = 0) As String
        Return ""
    End Function

    ''' <summary>
    ''' Rebuilds the dictionary first, so the derived office numbers and サービス提供票用名称 match the
    ''' current PK fields before the base class saves them. The isNew branch does nothing. When the
    ''' base save fails it returns False without touching the cache; otherwise it refreshes the
    ''' cache's own-company data from the same adoObj.
    ''' </summary>
    Public Overrides Function SaveData_Ado(ByVal adoObj As cAdo, ByVal isNew As Boolean) As Boolean
        If (isNew) Then
        End If
        Me.set事業所番号()

        If (False = MyBase.SaveData_Ado(adoObj, isNew)) Then
            Return (False)
        End If
        mCashManager.Update管理情報_自社情報(adoObj)
        Return (True)
    End Function


End Class
