Option Explicit On
Option Strict Off
Imports System.Text
Imports FCLib.mAdo
Imports FCLib

''' <summary>
''' Every field is public and written directly by the shared loaders of this class, so a field holds
''' whatever the most recent loader touching it left there; the card and item arrays use index 0 as
''' an unused slot.
''' </summary>
Public Class cCashRiyosya

#Region "利用者情報"
    ''' <summary>
    ''' Bit flags ORed in by LoadData_Hiho: 1 when a card with the same display period and care
    ''' level already exists, 2 when the filing dates of a card's support offices fail validation;
    ''' both bits can be set for one user.
    ''' </summary>
    Public errStatus As Integer
    ''' <summary>
    ''' Holds only the latest message written by LoadData_Hiho; each failing check replaces the
    ''' previous text instead of appending to it.
    ''' </summary>
    Public errMsg As String
    ''' <summary>
    ''' Display start and end of the most recent card that raised an error in LoadData_Hiho; a later
    ''' failing card overwrites them.
    ''' </summary>
    Public errHokensyoKaisiBi As Date
    Public errHokensyoSyuryoBi As Date
    Public 更新キー As String
    Public PK_Key As String
    Public IsYuko As Boolean   'このレコード、有効か
    Public IsKeikakusyo As Boolean
    Public simei As String          '姓 +" "+ 名
    Public Sei As String
    Public Mei As String
    Public Sei_16HexStr As String
    Public Mei_16HexStr As String

    ''' <summary>
    ''' Builds a one-line summary from the key, both name forms and the システム当月_* card fields, so its
    ''' content only means something after LoadData_Hiho has filled those fields for this user.
    ''' </summary>
    Public ReadOnly Property _aDebug() As String
        Get
            Dim appendStr As String = ""
            Dim kind As String
            Dim kaisiStr, syuryoStr As String
            kaisiStr = fc.d日付関係.__和暦YMD_MyDate内部用(Me.システム当月_HihoKaisiBi, "")
            syuryoStr = fc.d日付関係.__和暦YMD_MyDate内部用(Me.システム当月_HihoSyuryoBi, "")
            ' The marker switches to the other-office label only when the current card was copied
            ' with IsTajigyosyo set; otherwise the own-office label stays.
            kind = "【自社】"
            If Me.システム当月_HihoIsTajigyosyo Then
                kind = "<<他社>>"
            End If
            appendStr = PK_Key & " " & simei & " " & simeiKana & " 被保：" & Me.システム当月_HihoHihoNo & " 期間：" & kaisiStr & "～" & syuryoStr & " " & システム当月_HihoYokaigodo
            appendStr = appendStr & " 支援事：" & システム当月_HihoJigyosyo43 & " " & kind
            ' IIf evaluates both branches, which is harmless here because both are plain strings;
            ' an empty payment method is shown as the placeholder text.
            appendStr = appendStr & " 支払方法：" & CStr(IIf("" = Me.支払方法, "<無指定>", 支払方法))

            Return appendStr
        End Get
    End Property

    ''' <summary>
    ''' Trimming removes the joining space when one or both kana parts are empty, so an empty kana
    ''' name yields "" rather than a single space.
    ''' </summary>
    Public ReadOnly Property simeiKana() As String
        Get
            Return Trim(KanaSei & " " & KanaMei)
        End Get
    End Property

    ''' <summary>
    ''' Keeps the joining space even when a part is empty, so the result is at least one character
    ''' long; use it where a fixed surname-space-given layout matters.
    ''' </summary>
    Public ReadOnly Property simeiKana_Trimなし() As String
        Get
            Return (KanaSei & " " & KanaMei)
        End Get
    End Property

    Public KanaSei As String
    Public KanaMei As String
    ''' <summary>
    ''' LoadData_Ado sets this to 1 through 10 for the kana rows of its lookup table and to 11 when
    ''' the first kana character matches none of them.
    ''' </summary>
    Public YomiIndex As Integer    '姓の頭文字のインデックス

    ''' <summary>
    ''' LoadData_Ado appends 性 to the exact values 男 and 女; any other stored text is kept as it is.
    ''' </summary>
    Public seibetu As String
    Public birth As Date
    Public Setai As String   '世帯類型
    Public Is中山間地域に居住 As Boolean
    Public Is独居高齢者 As Boolean
    Public Is自立 As Boolean
    Public Is高齢者住宅版_入居の利用者 As Boolean
    Public Is定期巡回の利用者 As Boolean
    ''' <summary>
    ''' Keyed by the two-digit service kind code taken from the 種類NN_ column names; the constructor
    ''' creates it with False passed as its default.
    ''' </summary>
    Public 対象_サービス種類 As _SS(Of Boolean)            '自社で記録する予定のサービス種類
    Public yubinNo As String
    Public jusyo As String  'jusyoKen & jusyoSiku & jusyoSonota1 & jusyoSonota2
    Public JusyoKen As String
    Public JusyoSiku As String
    Public JusyoSonota1 As String
    Public JusyoSonota2 As String
    Public TEL As String
    Public TEL_keitai As String
    Public FAX As String
    Public EMail As String   'E-Mailアドレス
    Public 備考 As String
    Public 家族図 As String

    Public Renraku1_Simei As String
    Public Renraku1_Kankei As String
    Public Renraku1_YubinNo As String
    Public Renraku1_Jusyo As String
    Public Renraku1_JusyoKen As String
    Public Renraku1_JusyoSiku As String
    Public Renraku1_JusyoSonota1 As String
    Public Renraku1_JusyoSonota2 As String
    Public Renraku1_TEL As String
    Public Renraku1_TEL_Keitai As String
    Public Renraku1_FAX As String
    Public Renraku1_EMail As String

    Public Renraku2_Simei As String
    Public Renraku2_Kankei As String
    Public Renraku2_YubinNo As String
    Public Renraku2_Jusyo As String
    Public Renraku2_JusyoKen As String
    Public Renraku2_JusyoSiku As String
    Public Renraku2_JusyoSonota1 As String
    Public Renraku2_JusyoSonota2 As String
    Public Renraku2_TEL As String
    Public Renraku2_TEL_Keitai As String
    Public Renraku2_FAX As String
    Public Renraku2_EMail As String

    Public Renraku3_Simei As String
    Public Renraku3_Kankei As String
    Public Renraku3_YubinNo As String
    Public Renraku3_Jusyo As String
    Public Renraku3_JusyoKen As String
    Public Renraku3_JusyoSiku As String
    Public Renraku3_JusyoSonota1 As String
    Public Renraku3_JusyoSonota2 As String
    Public Renraku3_TEL As String
    Public Renraku3_TEL_Keitai As String
    Public Renraku3_FAX As String
    Public Renraku3_EMail As String

    Public Syujii_Simei As String
    Public Syujii_ByoinMei As String
    Public Syujii_ByoinKaMei As String
    Public Syujii_YubinNo As String
    Public Syujii_Jusyo As String   'Syujii_JusyoKen & Syujii_JusyoSiku & Syujii_JusyoSonota1 & Syujii_JusyoSonota2
    Public Syujii_JusyoKen As String
    Public Syujii_JusyoSiku As String
    Public Syujii_JusyoSonota1 As String
    Public Syujii_JusyoSonota2 As String
    Public Syujii_TEL As String

    Public Syujii_FAX As String

    Public 歯科医_氏名 As String
    Public 歯科医_病院名 As String
    Public 歯科医_病院科名 As String
    Public 歯科医_郵便番号 As String
    Public 歯科医_住所 As String
    Public 歯科医_住所_都道府県 As String
    Public 歯科医_住所_市区町村 As String
    Public 歯科医_住所_その他1 As String
    Public 歯科医_TEL As String
    Public 歯科医_FAX As String

    Public 医療情報3_氏名 As String
    Public 医療情報3_病院名 As String
    Public 医療情報3_病院科名 As String
    Public 医療情報3_郵便番号 As String
    Public 医療情報3_住所 As String
    Public 医療情報3_住所_都道府県 As String
    Public 医療情報3_住所_市区町村 As String
    Public 医療情報3_住所_その他1 As String
    Public 医療情報3_住所_その他2 As String
    Public 医療情報3_TEL As String
    Public 医療情報3_FAX As String

    Public 薬局_担当者名 As String
    Public 薬局_薬局名 As String
    Public 薬局_郵便番号 As String
    Public 薬局_住所 As String
    Public 薬局_住所_都道府県 As String
    Public 薬局_住所_市区町村 As String
    Public 薬局_住所_その他1 As String
    Public 薬局_TEL As String
    Public 薬局_FAX As String

    ''' <summary>請求書の住所区分をフィールドとして追加 0：登録住所、1：事業所</summary>
    Public 請求書_送付先 As String

    ''' <summary>
    ''' Raw payment method text as stored; callers needing the value that applies to a given month
    ''' should go through _p支払い方法.
    ''' </summary>
    Public 支払方法 As String
    Public 支払方法_その他 As String


    ''' <summary>
    ''' Returns the payment method as it applies to one target month, an integer produced by
    ''' 西暦YM_Int. The stored value comes back unchanged when receivables management is off, when the
    ''' method does not contain 引落, or when 引落し必須項目チェックなし is set. For a direct-debit method
    ''' otherwise, it is returned only if a transfer start date exists, the target month is not
    ''' before the start month, and either no end date exists or the target is not after the end
    ''' month; every other case gives "". Example: start in month M with no end gives "" for the
    ''' month before M and the method from M onward.
    ''' </summary>
    Public ReadOnly Property _p支払い方法(ByVal 対象年月_YYYYMMint As Integer) As String
        Get
            ' The global switch on m認証 comes first, so with receivables management off no date
            ' check runs at all.
            If m認証.Is売掛金入金管理 = False Then Return 支払方法

            ' Binary comparison makes the 引落 test exact; any method text containing it counts as
            ' direct debit.
            If InStr(支払方法, "引落", CompareMethod.Binary) > 0 Then
                '旧口座振替コードの時は、ON/OFF共にそのまま
                If 引落し必須項目チェックなし Then

                Else
                    ' Without a recorded start date the debit is treated as not set up, so the
                    ' method is withheld.
                    If mAdo.isNullDate(口座振替_開始日) = False Then
                        If fc.d日付関係.西暦YM_Int(口座振替_開始日) <= 対象年月_YYYYMMint Then
                            ' A null end date leaves the period open; otherwise the end month
                            ' itself still counts.
                            If isNullDate(口座振替_終了日) OrElse 対象年月_YYYYMMint <= fc.d日付関係.西暦YM_Int(口座振替_終了日) Then
                                Return 支払方法
                            End If
                        End If
                    End If
                    ' Reached for debit methods whose transfer period does not cover the target
                    ' month.
                    Return ""
                End If
            End If

            Return 支払方法

        End Get
    End Property

    Public 引落とし銀行番号 As String
    Public 引落とし銀行名 As String
    Public 引落とし銀行名_カナ As String
    Public 引落とし銀行支店番号 As String
    Public 引落とし銀行支店名 As String
    Public 引落とし銀行支店名_カナ As String
    Public 預金科目 As String
    Public 口座番号 As String
    Public 預金者名 As String
    Public 預金者名_カナ As String
    Public 顧客番号 As String
    Public 新規コード As String
    ''' <summary>
    ''' Start and end of the bank transfer period, compared month by month in _p支払い方法; LoadData_Ado
    ''' reads the same columns again into KozaFurikaeKaisiBi and KozaFurikaeSyuryoBi.
    ''' </summary>
    Public 口座振替_開始日 As Date
    Public 口座振替_終了日 As Date
    ''' <summary>
    ''' When True, _p支払い方法 returns a debit method without looking at the transfer period.
    ''' </summary>
    Public 引落し必須項目チェックなし As Boolean

    Public 写真データKey As String


    Public serviceKaisiBi As Date
    Public ServiceSyuryoBi As Date
    Public serviceSyuryoRiyu As String
    Public TantosyaId As String           '台帳上の担当者idはここである
    ''' <summary>
    ''' Set by LoadData_Ado to the part of TantosyaSimei before its first space, or to the whole
    ''' name when no space follows the first character.
    ''' </summary>
    Public TantosyaMei As String   '担当者名前
    Public TantosyaSimei As String   '担当者名前(姓+名前)
    Public TantosyaSenmoninNo As String
    Public SisetuNyusyoBi As DateTime
    Public SisetuTaisyoBi As DateTime
    Public TokuyoKyusoti As String  '旧措置入所者(Enum_YesNo)
    Public TokuyoTaisyoGoJokyo As String   '退所後の状況(en_退所後の状況)
    Public TokuyoKyojuSyurui As String

    Public S14_TaiinBi As DateTime  'V5-帳票改修対応で追加
    Public S16_TaiinBi As DateTime  'V5-帳票改修対応で追加


    '保険証（現在有効なもの）
    Public システム当月_HihoHokensyaNo As String
    Public システム当月_HihoHihoNo As String
    Public システム当月_HihoYokaigodo As String
    Public システム当月_HihoKaisiBi As Date
    Public システム当月_HihoSyuryoBi As Date
    ''' <summary>
    ''' Chosen by LoadData_Hiho from the card's three support-office slots: slot 3 when it has a
    ''' number and its filing date is on or before the current month end, otherwise slot 2 under the
    ''' same test, otherwise slot 1 without a date test.
    ''' </summary>
    Public システム当月_HihoJigyosyo43 As String

    Public システム当月_HihoIsTajigyosyo As Boolean

    Public システム当月_HihoIsYobo As Boolean

    Public システム当月_KohiSeido As String
    Public システム当月_KohiFutansyaNo As String
    Public システム当月_KohiJukyusyaNo As String
    Public システム当月_KohiKaisiBi As Date
    Public システム当月_KohiSyuryoBi As Date

    'プラン対象年月の公費情報
    Public プラン対象年月_KohiSeido As String
    ''' <summary>
    ''' The プラン対象年月_Kohi* fields are written by LoadData_Kohi when it gets a base date, and copied
    ''' from the システム当月_Kohi* values when today's month equals Selected基準年月; otherwise they keep
    ''' their previous values.
    ''' </summary>
    Public プラン対象年月_KohiFutansyaNo As String
    Public プラン対象年月_KohiJukyusyaNo As String
    Public プラン対象年月_KohiKaisiBi As Date
    Public プラン対象年月_KohiSyuryoBi As Date

    ''' <summary>
    ''' Written by LoadData_Futan only from rows whose 制度 starts with 1, 2 or 3; codes starting with
    ''' 4 feed SaisinFutan4_Tokutei_* through MakeSqlText instead.
    ''' </summary>
    Public システム当月_FutanSeido As String
    Public システム当月_FutanKaisiBi As Date
    Public システム当月_FutanSyuryoBi As Date


    'プラン対象年月の負担段階情報
    Public プラン対象年月_FutanSeido As String
    ''' <summary>
    ''' Same rule as the current-month burden fields, filled only when LoadData_Futan gets a base
    ''' date or today's month equals Selected基準年月.
    ''' </summary>
    Public プラン対象年月_FutanKaisiBi As Date
    Public プラン対象年月_FutanSyuryoBi As Date

    '印刷用_申請区分,印刷用_認知症度,印刷用_要介護度,印刷用_有効期間_終了,終了期限_マーク,印刷用_負担割
    Public 印刷用_申請区分 As String
    Public 印刷用_認知症度 As String
    Public 印刷用_要介護度 As String
    Public 印刷用_有効期間_開始 As Date
    Public 印刷用_有効期間_終了 As Date
    Public 印刷用_終了期限_マーク As String
    Public 印刷用_負担割 As String
    Public 直前の要介護度 As String

    Public 印刷ソート用_保険者_被保番号 As String

    ''' <summary>
    ''' Long-term-care insurance cards, 1-based: LoadData_Ado resets the array to a single Nothing
    ''' slot 0 and AddHokensyoInf appends. LoadData_Hiho reads rows newest start first, and
    ''' GetHokensyoInf, Get指定期間内のHokensyoInf and Get初回認定日 depend on that order.
    ''' </summary>
    Public hokensyoData() As cCashHokensyo
    Public TajigyosyoColor As System.Drawing.Color   'V4互換で現在は保持
    ''' <summary>
    ''' LoadData_Hiho and LoadData_Hiho_Iryo reset it to white whenever TajigyosyoColor is white;
    ''' other colours leave it untouched.
    ''' </summary>
    Public GyoColor As System.Drawing.Color          '画面の一覧データの分類行用

    Public SaisinKohiKaisiBi As Date
    Public SaisinKohiSyuryoBi As Date
    ''' <summary>
    ''' Filled from the 特定入所者 computed columns of MakeSqlText, which look only at burden rows whose
    ''' 制度 begins with 4.
    ''' </summary>
    Public SaisinFutan4_Tokutei_KaisiBi As Date
    Public SaisinFutan4_Tokutei_SyuryoBi As Date

    '各台帳について、最終作成日や回数を保持===========================================
    '計画書
    Public Keikakusyo_SakuseiBi As Date            'サービス計画書（１）作成日
    Public Keikakusyo_KijunNo As Long
    Public Keikakusyo_No As Long                       '作成された資料番号
    Public YoboKeikakusyo_KijunBi As Date
    Public YoboKeikakusyo_KijunNo As Long
    Public YoboKeikakusyo_MaxNo As Long

    Public KosinBi_Week As Date         'プランの週間サービス計画書の最終更新
    Public KosinBi_Month As Date        'プランの月間サービス計画書の最終更新
    Public KosinBi_PlanNengetu As Long       'プランの月間サービス計画書の年月

    'V4互換
    Public planJotai As String         'V4と互換
    Public KosinBi_JissekiNengetu As Long
    Public JissekiJotai As String      'V4と互換

    ''' <summary>
    ''' Set by LoadData_プランと実績状態 from the record-month row joined for Selected基準年月, taking the value
    ''' of the user's last row.
    ''' </summary>
    Public Is請求対象外 As Boolean

    ''' <summary>
    ''' Both staff IDs come from the last joined row for the user in LoadData_プランと実績状態 and are
    ''' cleared on every row before being written.
    ''' </summary>
    Public プランメインの担当者ID As String
    Public 実績メインの担当者ID As String
    Public KosinBi_Sisetu_JissekiNengetu As Long

    Public 制度改正直前の短期入所利用_日数 As Integer      '日数
    ''' <summary>
    ''' Counts for Selected基準年月 computed by LoadData_付帯サービスと担当者情報: billing-list lines that carry a
    ''' value, and filled staff slots 1 to 3, summed over the user's monthly records.
    ''' </summary>
    Public 付帯サービス_件数 As Integer              '件数
    Public 実施担当者_件数 As Integer              '件数

    Public KosinBi_Accessment As Date     'アセスメント
    Public KosinBi_Keikakusyo1_2 As Date      '計画書
    Public KosinBi_Keikakusyo4 As Date
    Public KosinBi_Keikakusyo5 As Date
    Public KosinBi_KeikakusyoSienKeika As Date
    Public KosinBi_KeikakusyoMonitering As Date
    Public KosinBi_KeikakusyoHyoka As Date
    Public KosinBi_Keikakusyo_Yobo1 As Date    '予防計画書
    Public KosinBi_Keikakusyo_Yobo6 As Date
    Public KosinBi_Keikakusyo_Yobo7 As Date    '予防計画書
    Public A_認定調査_最新作成日 As Date
    Public A_認定調査_最新作成番号 As Integer
    Public A_簡易アセスメント_最新作成日 As Date
    Public A_簡易アセスメント_最新作成番号 As Integer
    ''' <summary>
    ''' Indexes 0 to 2, addressed by en.アセスメント_業務モード values; every value of that enum must stay
    ''' inside this range or LoadData_標準アセスメント throws while clearing them. Each slot ends with the
    ''' date of the highest-numbered document of its mode.
    ''' </summary>
    Public A_簡易アセスメント_最新作成日_モード別(2) As Date
    ''' <summary>
    ''' A running count of documents per mode rather than the largest 作成番号, because
    ''' LoadData_標準アセスメント_最新作成情報 adds one for each row.
    ''' </summary>
    Public A_簡易アセスメント_最新作成番号_モード別(2) As Integer
    Public A_ガイドライン_最新作成日 As Date
    Public A_ガイドライン_最新作成番号 As Integer
    Public A_ガイドライン_認定調査実施日 As Date
    Public A_ガイドライン_認定調査作成番号 As Integer
    Public A_包括的自立支援プログラム_最新作成番号 As Integer
    Public A_包括的自立支援プログラム_最終更新日 As Date
    Public K_基本調査票_最新作成日 As Date
    Public K_基本調査票_最新作成番号 As Integer
    Public K_サービス計画書_最新作成日 As Date
    Public K_サービス計画書_最新作成番号 As Integer
    Public K_会議要点_最新作成日 As Date
    Public K_会議要点_回数 As Integer
    Public K_照会内容_最新作成日 As Date
    Public K_照会内容_回数 As Integer
    Public K_モニタリング_最新作成日 As Date
    Public K_モニタリング_回数 As Integer
    Public K_評価表_最新作成日 As Date
    Public K_評価表_回数 As Integer
    Public K_予防S計画書_最新作成日 As Date
    Public K_予防S計画書_最新作成番号 As Integer
    Public K_予防評価表_最新作成日 As Date
    Public K_利用申し込み_最新作成日 As Date
    Public K_利用申し込み_回数 As Integer
    Public K_経過記録_最新作成日 As Date
    Public K_経過記録_回数 As Integer
    Public K_提供_経過記録_最新作成日 As Date
    Public K_提供_経過記録_回数 As Integer
    Public K_居住_経過記録_最新作成日 As Date
    Public K_居住_経過記録_回数 As Integer
    Public K_注意事項_最新作成日 As Date
    Public K_注意事項_回数 As Integer
    Public K_報告連絡_最新作成日 As Date
    Public K_報告連絡_回数 As Integer
    Public K_訪問介護計画書_最新作成日 As Date
    Public K_訪問介護計画書_最新作成番号 As Integer
    Public K_訪問介護指示書_最新作成日 As Date
    Public K_訪問介護指示書_最新作成番号 As Integer
    Public K_訪問介護評価書_最新作成日 As Date
    Public K_訪問介護評価書_最新作成番号 As Integer
    Public K_訪問介護計画書_最新作成日_個別 As Date '利用者詳細用
    Public K_訪問介護計画書_最新作成番号_個別 As Integer
    Public K_訪問看護計画書_最新作成番号 As Integer
    Public K_訪問看護計画書_最新作成日 As Date
    Public K_訪問看護計画書Renew_登録数 As Integer
    Public K_訪問看護報告書_登録数 As Integer
    Public K_訪問看護指示書_登録数 As Integer
    Public K_訪問看護記録書Ⅰ_登録数 As Integer
    Public K_訪問看護記録書Ⅱ_登録数 As Integer
    Public K_訪問看護情報提供書_登録数 As Integer
    Public K_訪問看護報告書_最新作成日 As Date
    Public K_訪問看護計画書Renew_最新作成日 As Date
    Public K_訪問看護指示書_最新作成日 As Date
    Public K_訪問看護記録書Ⅰ_最新作成日 As Date
    Public K_訪問看護記録書Ⅱ_最新作成日 As Date
    Public K_訪問看護情報提供書_最新作成日 As Date
    Public K_訪問看護指示書_最新期間_開始日 As Date
    Public K_訪問看護指示書_最新期間_終了日 As Date
    Public K_訪問看護指示書_最新期間_開始日_特別 As Date
    Public K_訪問看護指示書_最新期間_終了日_特別 As Date
    Public 提供サービス計画_訪問看護_指示書紐付け可能 As Boolean
    Public K_通所介護計画書_最新作成番号 As Integer
    Public K_通所介護計画書_最新作成日 As Date
    Public K_H27通所介護計画書_最新作成日 As Date
    Public K_H27通所介護計画書_最新評価日 As Date
    Public K_H27通所介護計画書_最新評価番号 As Integer
    Public K_H27通所介護計画書_計画書番号 As Integer
    Public K_H27通所介護計画書_設定日 As Date 'V4-V5コンバート用
    Public K_H27通所介護計画書_達成日 As Date 'V5-帳票改修対応で追加
    Public K_H27機能訓練計画書_加算1_計画書番号 As Integer 'V4-V5コンバート用
    Public K_H27機能訓練計画書_加算1_設定日 As Date 'V4-V5コンバート用
    Public K_H27機能訓練計画書_加算1_達成日 As Date 'V5-帳票改修対応で追加
    Public K_H27機能訓練計画書_加算2_計画書番号 As Integer 'V4-V5コンバート用
    Public K_H27機能訓練計画書_加算2_設定日 As Date 'V4-V5コンバート用
    Public K_H27機能訓練計画書_加算2_達成日 As Date 'V5-帳票改修対応で追加
    Public K_H27機能訓練計画書_最新作成日 As Date
    Public K_H27機能訓練計画書_最新評価日 As Date
    Public K_H27機能訓練計画書_最新評価番号 As Integer
    Public K_通所リハビリ計画書_最新作成日 As Date
    Public K_通所リハビリ計画書_最新作成番号 As Integer
    Public K_福祉用具貸与計画書_最新作成番号 As Integer
    Public K_福祉用具貸与計画書_最新作成日 As Date
    Public リハビリ計画_最終更新日 As Date
    Public リハビリ計画_最新作成番号 As Integer
    Public 居宅療養計画書_最終更新日 As Date
    ''' <summary>
    ''' "有" or "無" after LoadData_居宅療養管理指導計画書 finds a plan row for Selected基準年月, depending on
    ''' whether 提供書到着 is filled; "" when no plan row exists.
    ''' </summary>
    Public 居宅療養計画書_提供書到着 As String
    Public 療養管理_在宅医療計画書_最終更新日 As Date
    Public 療養管理_支援向け診療情報提供書_最終更新日 As Date
    Public 主治医意見書_最新作成番号 As Integer
    Public 主治医意見書_最新作成日 As Date

    Public TukiBetuIsYobo As Boolean
    Public TukiBetuHokensyaNo As String
    Public TukiBetuHihoNo As String
    Public TukiBetuKaisiBi As Date
    Public TukiBetuSyuryoBi As Date
    Public TukiBetuHokensyoKigen As Date
    Public TukiBetuYokaigodo As String      '認定時の要介護度(Mode.表示月の保険証より)
    Public TukiBetuSienJigyosyoNo As String
    Public TukiBetuSienJigyosyoTanto As String
    Public TukiBetuTajigyosyoColor As Long  'Color(Mode.表示月の保険証より)
    Public saisinTaisyoNengetu As Long
    Public SaisinTaisyoJotai As String 'V4と互換
    Public TukiBetuDspLine As String   '次行を表示するまたは表示しない


    ''' <summary>
    ''' A second copy of the bank-transfer data under other names; LoadData_Ado reads the same
    ''' columns as the 口座振替_* and 引落とし* fields, so both sets agree right after loading.
    ''' </summary>
    Public KozaFurikaeKubun As String
    Public KozaFurikaeKaisiBi As Date
    Public KozaFurikaeSyuryoBi As Date
    Public BankNo As String
    Public BankMei As String
    Public BankSitenNo As String
    Public BankSitenMei As String
    Public Kamoku As String
    Public KozaNo As String
    Public YokinsyaMei As String
    Public BankSinkiCode As String
    Public KokyakuNo As String
    Public TogetuJotai As String

    '医療保険
    Public hokensyoData_Iryo() As cデータ_利用者_医療保険_被保
    Public システム当月_KohiSeido_Iryo As String
    Public システム当月_KohiFutansyaNo_Iryo As String
    Public システム当月_KohiJukyusyaNo_Iryo As String
    Public システム当月_KohiKaisiBi_Iryo As Date
    Public システム当月_KohiSyuryoBi_Iryo As Date
    Public プラン対象年月_KohiSeido_Iryo As String
    Public プラン対象年月_KohiFutansyaNo_Iryo As String
    Public プラン対象年月_KohiJukyusyaNo_Iryo As String
    Public プラン対象年月_KohiKaisiBi_Iryo As Date
    Public プラン対象年月_KohiSyuryoBi_Iryo As Date
    ''' <summary>
    ''' Medical public-expense items, 1-based like hokensyoData; LoadData_Kohi_Iryo appends them
    ''' newest start first, and GetKohiInf_IryoN may rewrite their 優先度 and _優先順位 in place.
    ''' </summary>
    Public KohiData_Iryo() As cデータ_利用者_医療保険_公費
    Public PreMonthLastWeek As List(Of c医療_月間DB_データ)

    ''' <summary>
    ''' Shared by all instances: while True, ToString returns PK_Key instead of the display name for
    ''' every cached user.
    ''' </summary>
    Public Shared IsMakeSortList As Boolean = False

#End Region


    ''' <summary>
    ''' Orders public-expense items by _優先順位 from highest to lowest, placing Nothing entries before
    ''' any item.
    ''' </summary>
    Public Class cソート_公費優先順位順
        Implements System.Collections.Generic.IComparer(Of cデータ_利用者_医療保険_公費)

        Public Function Compare(ByVal o1 As cデータ_利用者_医療保険_公費, ByVal o2 As cデータ_利用者_医療保険_公費) As Integer Implements System.Collections.Generic.IComparer(Of cデータ_利用者_医療保険_公費).Compare
            ' Two Nothing values compare equal; Nothing against an item gives -1 and an item
            ' against Nothing gives 1, so Nothing sorts first.
            If o1 Is Nothing Then
                If o2 Is Nothing Then
                    Return 0
                Else
                    Return -1
                End If
            Else
                If o2 Is Nothing Then
                    If o1 Is Nothing Then
                        Return 0
                    Else
                        Return 1
                    End If
                Else
                    Dim ju1 As Integer = o1._優先順位
                    If isNullInt(ju1) Then
                        ju1 = o1._優先順位
                    End If

                    Dim ju2 As Integer = o2._優先順位
                    If isNullInt(ju2) Then
                        ju2 = o2._優先順位
                    End If

                    ' A larger priority number returns -1, which gives descending order; equal
                    ' numbers return 0 and leave their relative order to the sort algorithm.
                    If ju1 > ju2 Then
                        Return -1
                    ElseIf ju1 < ju2 Then
                        Return 1
                    Else
                        Return 0
                    End If
                End If
            End If
        End Function
    End Class


    Public ReadOnly Property _pキャッシュ_利用者情報(Optional ByVal i対象年月YYYYMM_Int As Integer = 0) As List(Of String)
        Get
            Dim li As New List(Of String)
            Return li
        End Get
    End Property


    ''' <summary>
    ''' Returns the later of the old day-care plan date and the H27 plan date. Compare returns 1
    ''' only when the first is strictly later, so on a tie, or when only the H27 date is set, the
    ''' H27 value is returned; with both unset the unset H27 value comes back.
    ''' </summary>
    Public ReadOnly Property K_通所介護計画書_最新作成日_新旧内() As Date
        Get
            If DateTime.Compare(Me.K_通所介護計画書_最新作成日, Me.K_H27通所介護計画書_最新作成日) = 1 Then
                Return Me.K_通所介護計画書_最新作成日
            Else
                Return Me.K_H27通所介護計画書_最新作成日
            End If
        End Get
    End Property

    ''' <summary>
    ''' Picks the latest simple-assessment date for the current view. With mode control off it
    ''' returns the single value read from the user row; with control on and the change flag set it
    ''' uses the 提供 slot; otherwise the 支援 slot in care-support mode and the 提供 slot elsewhere. The
    ''' slots are filled by LoadData_標準アセスメント.
    ''' </summary>
    Public ReadOnly Property A_簡易アセスメント_最新作成日_表示モード別() As Date
        Get
            If mCashManager.m初期値情報.標準アセスメント_表示モード制御 Then
                If mCashManager.m初期値情報.Is標準アセスメント_表示モード変更 Then
                    Return (Me.A_簡易アセスメント_最新作成日_モード別(CInt(en.アセスメント_業務モード.提供)))
                Else
                    'モード別
                    Return (Me.A_簡易アセスメント_最新作成日_モード別(DirectCast(IIf(fc.Is居宅支援モード, en.アセスメント_業務モード.支援, en.アセスメント_業務モード.提供), en.アセスメント_業務モード)))
                End If
            Else
                Return Me.A_簡易アセスメント_最新作成日
            End If
        End Get
    End Property

    ''' <summary>
    ''' Makes the same three-way choice as the date property, so the number and the date shown come
    ''' from the same slot.
    ''' </summary>
    Public ReadOnly Property A_簡易アセスメント_最新作成番号_表示モード別() As Integer
        Get
            If mCashManager.m初期値情報.標準アセスメント_表示モード制御 Then
                If mCashManager.m初期値情報.Is標準アセスメント_表示モード変更 Then
                    Return (Me.A_簡易アセスメント_最新作成番号_モード別(CInt(en.アセスメント_業務モード.提供)))
                Else
                    'モード別
                    Return (Me.A_簡易アセスメント_最新作成番号_モード別(DirectCast(IIf(fc.Is居宅支援モード, en.アセスメント_業務モード.支援, en.アセスメント_業務モード.提供), en.アセスメント_業務モード)))
                End If
            Else
                Return Me.A_簡易アセスメント_最新作成番号
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns the evaluation-sheet date only when it is set and the monitoring date is unset or
    ''' strictly earlier; every other case returns the monitoring date, which may itself be unset.
    ''' Example: both dates on the same day returns the monitoring date.
    ''' </summary>
    Public ReadOnly Property K_モニタリングOr評価表_最新作成日() As Date
        Get
            If isNullDate(K_評価表_最新作成日) = False Then
                If isNullDate(K_モニタリング_最新作成日) Then
                    Return K_評価表_最新作成日
                Else
                    If K_評価表_最新作成日 > K_モニタリング_最新作成日 Then
                        Return K_評価表_最新作成日
                    End If
                End If
            End If
            Return K_モニタリング_最新作成日
        End Get
    End Property


    ''' <summary>
    ''' Uses the same test as K_モニタリングOr評価表_最新作成日, so this count belongs to the same document kind
    ''' as that date.
    ''' </summary>
    Public ReadOnly Property K_モニタリングOr評価表_回数() As Integer
        Get
            If isNullDate(K_評価表_最新作成日) = False Then
                If isNullDate(K_モニタリング_最新作成日) Then
                    Return K_評価表_回数
                Else
                    If K_評価表_最新作成日 > K_モニタリング_最新作成日 Then
                        Return K_評価表_回数
                    End If
                End If
            End If
            Return K_モニタリング_回数
        End Get
    End Property

    ''' <summary>
    ''' Switched by the shared IsMakeSortList flag: the key while sort lists are built, otherwise
    ''' the kanji name followed by the trimmed kana name.
    ''' </summary>
    Public Overrides Function ToString() As String

        If IsMakeSortList Then
            Return Me.PK_Key
        Else
            Return simei & " " & simeiKana
        End If

    End Function


    ''' <summary>
    ''' Fills sl with indexes into cr of the users whose kana surname falls in kana row yomi,
    ''' ordered by kana. cr and sl are 1-based and sl(0) stays 0. Users with IsYuko False are
    ''' dropped unless isIncludeMuko is True. sortType 2 gives descending order and every other
    ''' value ascending. Nothing is read from Me.
    ''' </summary>
    Public Sub ExecSelect(ByVal cr() As cCashRiyosya, ByRef sl() As Integer, Optional ByVal yomi As Integer = 1, Optional ByVal sortType As Integer = 0, Optional ByVal isIncludeMuko As Boolean = False)

        Dim p As Integer, tsort() As mCashManager.SORT_DATA
        Dim oen As Boolean, r As Integer
        Dim isDesc As Boolean

        ' tsort is sized for every user and trimmed after filtering, so r ends as the number of
        ' kept users in tsort(1) to tsort(r).
        ReDim tsort(UBound(cr))
        For p = 1 To UBound(cr)
            oen = False
            ' Single-line nested If: with isIncludeMuko every user passes, otherwise only users
            ' with IsYuko set.
            If isIncludeMuko Then oen = True Else If cr(p).IsYuko Then oen = True

            If oen Then
                ' Row membership is decided by mComSub.IsKanaYomi on the kana surname.
                oen = mComSub.IsKanaYomi(yomi, cr(p).KanaSei)
                If oen Then
                    r = r + 1
                    With tsort(r)
                        ' Key layout: kana surname padded or cut to 10 characters, a comma, kana
                        ' given name padded or cut to 10, a comma, then PK_Key. The padding aligns
                        ' the given names so the surname decides first; names longer than 10
                        ' characters compare only on their first 10, and PK_Key orders users whose
                        ' kana names are identical.
                        .sortKey = Mid(cr(p).KanaSei & Space(10), 1, 10) & "," & Mid(cr(p).KanaMei & Space(10), 1, 10) & "," & cr(p).PK_Key
                        .recNo = p
                    End With
                End If
            End If
        Next
        ' Cuts the array to r+1 slots; with no user kept only slot 0 remains and sl gets only slot
        ' 0.
        ReDim Preserve tsort(r)

        Select Case sortType
            Case 0
            Case 2
                isDesc = True
        End Select

        ' A parallel key array lets Array.Sort reorder tsort by the string keys; starting at index
        ' 1 with length r leaves slot 0 of both arrays out.
        Dim sortKeys(r) As String
        For p = 1 To r
            sortKeys(p) = tsort(p).sortKey
        Next
        Array.Sort(sortKeys, tsort, 1, r)
        ' Descending order is made by reversing the ascending result, so ties on PK_Key are
        ' reversed as well.
        If isDesc Then Array.Reverse(tsort, 1, r)

        ' sl gets the same upper bound as tsort, and each slot receives the original index into
        ' cr.
        ReDim sl((UBound(tsort)))
        For p = 1 To UBound(tsort)
            sl(p) = tsort(p).recNo
        Next

    End Sub

    ''' <summary>
    ''' Builds the SELECT whose rows LoadData_Ado reads. Both branches add the same four extra
    ''' columns: start and end of the special resident burden period from burden rows whose 制度
    ''' starts with 4, and the staff name and specialist number for 担当者コード_利用者. With isAllData every
    ''' row passing AdoMakeSqlWhere with a non-null PK_利用者 is read; otherwise only rows updated on
    ''' or after the day of riyosyaKosinBi, or deleted after it, so deletions since that day are
    ''' picked up. riyosyaKosinBi is ignored when isAllData is True.
    ''' </summary>
    Public Function MakeSqlText(ByVal isAllData As Boolean, ByVal riyosyaKosinBi As Date) As String
        Dim kosinBi As Date
        Dim sb As New StringBuilder

        ' The cAdo.IsCe branch selects the user table plus named joined columns and gets them from
        ' grouped derived tables further down; the other branch uses correlated TOP 1 subqueries.
        If cAdo.IsCe Then
            sb.Append("Select [M_利用者_個人].*, ")
            sb.Append(" [T_利用者情報_負担額].[特定入所者_開始日付], ")
            sb.Append(" [T_利用者情報_負担額].[特定入所者_終了日付], ")
            sb.Append(" [M_登録情報_職員].[担当者名], ")
            sb.Append(" [M_登録情報_職員].[担当者専門員番号_利用者] ")
        Else
            sb.Append("Select * ")
            ' Start and end are taken from the single burden row with the latest start; the staff
            ' name joins surname and given name with one space, COALESCE keeping the surname when
            ' the given name is null.
            sb.Append(String.Format(", (SELECT TOP 1 [有効期間_開始] From [{0}] {1} [PK_利用者] = [FK_利用者] And Substring([制度], 1, 1) = '4' Order by [有効期間_開始] Desc) AS [特定入所者_開始日付] ", "T_利用者情報_負担額", AdoMakeSqlWhere("", False)))
            sb.Append(String.Format(", (SELECT TOP 1 [有効期間_終了] From [{0}] {1} [PK_利用者] = [FK_利用者] And Substring([制度], 1, 1) = '4' Order by [有効期間_開始] Desc) AS [特定入所者_終了日付] ", "T_利用者情報_負担額", AdoMakeSqlWhere("", False)))
            sb.Append(String.Format(" ,(Select TOP 1 [職員名称_姓] + ' ' + COALESCE([職員名称_名], '') From [{0}] {1} [職員コード] = [担当者コード_利用者]) As [担当者名] ", "M_登録情報_職員", AdoMakeSqlWhere("", False)))
            sb.Append(String.Format(" ,(Select TOP 1 [介護支援専門員番号] From [{0}] {1} [職員コード] = [担当者コード_利用者]) As [担当者専門員番号_利用者] ", "M_登録情報_職員", AdoMakeSqlWhere("", False)))
        End If

        If isAllData Then
            kosinBi = DateJp.CDate("1901/1/1")
        Else
            ' Passing the date through 西暦YMD drops its time of day, so rows changed earlier on
            ' that same day are read again.
            kosinBi = DateJp.CDate(fc.d日付関係.西暦YMD(riyosyaKosinBi))
        End If

        sb.AppendFormat(" From [{0}] ", "M_利用者_個人")

        If cAdo.IsCe Then
            sb.AppendFormat(" Left Outer Join ")
            sb.AppendFormat(" ( ")
            sb.AppendFormat("   Select ")
            sb.AppendFormat("     [FK_利用者], ")
            ' Here start and end are separate MAX values over all matching rows of a user, so they
            ' can come from different burden rows, whereas the other branch takes both from one
            ' row.
            sb.AppendFormat("     MAX([有効期間_開始]) AS [特定入所者_開始日付], ")
            sb.AppendFormat("     MAX([有効期間_終了]) AS [特定入所者_終了日付] ")
            sb.AppendFormat("   From ")
            sb.AppendFormat("     [T_利用者情報_負担額] ")
            sb.AppendFormat("   Where ")
            sb.AppendFormat("     [レコード削除情報] Is Null And ")
            sb.AppendFormat("     Substring([制度], 1, 1) = '4' ")
            sb.AppendFormat("   Group By ")
            sb.AppendFormat("     [FK_利用者] ")
            sb.AppendFormat(" ) [T_利用者情報_負担額] ")
            sb.AppendFormat(" On ")
            sb.AppendFormat("   [M_利用者_個人].[PK_利用者] = [T_利用者情報_負担額].[FK_利用者] ")
            sb.AppendFormat(" Left Outer Join ")
            sb.AppendFormat(" ( ")
            sb.AppendFormat("   Select ")
            sb.AppendFormat("     [職員コード], ")
            sb.AppendFormat("     [職員名称_姓] + ' ' + COALESCE([職員名称_名], '') AS  [担当者名], ")
            sb.AppendFormat("     [介護支援専門員番号] AS [担当者専門員番号_利用者] ")
            sb.AppendFormat("   From ")
            sb.AppendFormat("     [M_登録情報_職員] ")
            sb.AppendFormat("   Where ")
            sb.AppendFormat("     [レコード削除情報] Is Null ")
            sb.AppendFormat(" ) [M_登録情報_職員] ")
            sb.AppendFormat(" On ")
            sb.AppendFormat("   [M_利用者_個人].[担当者コード_利用者] = [M_登録情報_職員].[職員コード] ")
        End If

        ' The full read takes its WHERE from AdoMakeSqlWhere; the incremental read builds its own
        ' WHERE from the truncated date formatted by 西暦YMDHMS.
        If isAllData Then
            sb.Append(String.Format(" {0} {1}", AdoMakeSqlWhere("", False), "[PK_利用者] Is Not Null"))
        Else
            sb.Append(String.Format(" Where ([レコード更新情報] >= '{0}') Or ([レコード削除情報] > '{1}')", fc.d日付関係.西暦YMDHMS(kosinBi), fc.d日付関係.西暦YMDHMS(kosinBi)))
        End If

        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Creates 対象_サービス種類 with default False before anything else, because LoadData_Ado writes into
    ''' it by key.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        対象_サービス種類 = New _SS(Of Boolean)(False)
    End Sub

    ''' <summary>
    ''' Appends long-term-care insurance cards to the users named by updateRiyosyaIndexList and sets
    ''' their システム当月_* fields. Rows come sorted by user, start descending and end descending; the
    ''' matching user in riyosyaList is found by linear search whenever the key changes, and rows
    ''' for users not in the list are skipped. A card with the same display period and care level as
    ''' an existing one is not added and sets errStatus bit 1; a card failing the filing-date checks
    ''' is still added but sets bit 2. riyosyaList is 1-based and its cards must have been reset by
    ''' LoadData_Ado beforehand.
    ''' </summary>
    Public Shared Function LoadData_Hiho(ByVal adoObj As cAdo, ByVal updateRiyosyaIndexList() As Integer, ByVal riyosyaList() As cCashRiyosya) As Integer

        Dim errFlg As Integer
        Dim i As Integer, k As String, h As cCashHokensyo
        Dim isOnCash As Boolean
        Dim keikakusyoSegiKijunBi As Date

        Dim sb As New StringBuilder
        Dim sqns As New cSqlString

        ' Builds the key list for the IN filter from index 1 upward, leaving out Nothing entries.
        For i = 1 To UBound(updateRiyosyaIndexList)
            If riyosyaList(updateRiyosyaIndexList(i)) Is Nothing Then
            Else
                sqns.Add(riyosyaList(updateRiyosyaIndexList(i)).PK_Key, "'", ",", "")
            End If
        Next

        '保険証の期間判定を行う基準年月末日をget
        keikakusyoSegiKijunBi = fc.d日付関係.月末(fc.d日付関係.当日(False))

        '期間判定の基準日付
        Dim kijunBi As Date = DateJp.CDate("平成18年4月1日")

        ' Keeps cards whose certified or display end is on or after the fixed cutoff held in
        ' kijunBi, plus the user-key filter; keikakusyoSegiKijunBi, the last day of the current
        ' month, is the point later used to decide which card is current.
        sb.Append(String.Format("Select * From [{0}] {1} (([認定の有効期間_終了] Is Not Null And [認定の有効期間_終了] >= '{2}') Or ([表示_有効期間_終了] Is Not Null And [表示_有効期間_終了] >= '{3}')) {4} Order By [FK_利用者], [認定の有効期間_開始] desc, [認定の有効期間_終了] desc", "M_利用者情報_被保険者証", AdoMakeSqlWhere("", False), fc.d日付関係.西暦YMD(kijunBi), fc.d日付関係.西暦YMD(kijunBi), sqns.Text("FK_利用者", True, False)))

        adoObj.GetRs(sb)


        Dim utiwakeSakujyoYn As Boolean
        Dim kaisib As Date, syuryob As Date, kaisiBi1 As Date, syuryoBi1 As Date
        Dim strYokaigodo As String        '要介護度
        Dim k_pk_key As String
        Dim curH As cCashHokensyo

        ' Loop state: i indexes the current user in riyosyaList and utiwakeSakujyoYn records that
        ' the current key was found there; both carry over from row to row.
        While adoObj.EOF = False
            '==
            k_pk_key = adoObj.GetString("FK_利用者")
            If k_pk_key = "" Then
            Else
                If "KY000042" = k_pk_key Then
                    k_pk_key = k_pk_key
                End If

                isOnCash = False
                ' On the first row i still holds the value left by the For loop above; only an
                ' equal PK_Key counts as a hit, so a leftover index can only match the right user.
                If 0 < i And i <= UBound(riyosyaList) Then
                    If Not riyosyaList(i) Is Nothing Then
                        If k_pk_key = riyosyaList(i).PK_Key Then
                            isOnCash = True
                        End If
                    End If
                End If

                ' A new key first finishes the row-colour step for the previous user, then
                ' searches the whole list for the new one.
                If isOnCash = False Then '初回ループと前ループのカレントと異なる場合

                    ' The previous user's card for today is looked up and its TajigyosyoColor
                    ' copied, so the colour reflects all cards appended for that user.
                    If 0 < i And utiwakeSakujyoYn Then
                        If Not riyosyaList(i) Is Nothing Then
                            curH = riyosyaList(i).GetHokensyoInf(DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.当日(False))), False, "")
                            If Not curH Is Nothing Then
                                riyosyaList(i).TajigyosyoColor = curH.TajigyosyoColor
                            End If
                            ' GyoColor is only ever reset to white here, never set to any other
                            ' colour.
                            If riyosyaList(i).TajigyosyoColor = Color.White Then
                                riyosyaList(i).GyoColor = Color.White
                            End If
                        End If
                    End If

                    utiwakeSakujyoYn = False

                    ' Linear search from index 1; if the key is absent, i ends one past the last
                    ' index and isOnCash stays False, so every row of that user is skipped.
                    For i = 1 To UBound(riyosyaList)
                        If Not riyosyaList(i) Is Nothing Then
                            If k_pk_key = riyosyaList(i).PK_Key Then
                                isOnCash = True
                                utiwakeSakujyoYn = True
                                Exit For
                            End If
                        End If
                    Next
                End If
                '==

                If isOnCash = False Then
                Else
                    k = adoObj.GetString("更新キー")

                    ' Certified and display periods fall back to each other: a missing display
                    ' date takes the certified one and a missing certified date takes the display
                    ' one, so both pairs are filled when either is present.
                    kaisiBi1 = adoObj.GetDate("認定の有効期間_開始")
                    syuryoBi1 = adoObj.GetDate("認定の有効期間_終了")
                    kaisib = adoObj.GetDate("表示_有効期間_開始")
                    If isNullDate(kaisib) Then
                        kaisib = kaisiBi1
                    ElseIf isNullDate(kaisiBi1) Then
                        kaisiBi1 = kaisib
                    End If

                    syuryob = adoObj.GetDate("表示_有効期間_終了")
                    If isNullDate(syuryob) Then
                        syuryob = syuryoBi1
                    ElseIf isNullDate(syuryoBi1) Then
                        syuryoBi1 = syuryob
                    End If

                    ' The duplicate test compares the display dates, after fallback, and the care
                    ' level with cards already appended for this user, so a second identical row
                    ' is reported instead of added.
                    strYokaigodo = adoObj.GetString("要介護状態区分等")
                    '登録済み保険証が同一であれば追加しない
                    If riyosyaList(i).Is同一期間の保険証有り(kaisib, syuryob, strYokaigodo) Then
                        '重複エラー
                        errFlg = 1
                        ' errStatus accumulates with Or, while errMsg and the error dates keep
                        ' only the latest failing card.
                        riyosyaList(i).errStatus = riyosyaList(i).errStatus Or errFlg
                        riyosyaList(i).errHokensyoKaisiBi = kaisib
                        riyosyaList(i).errHokensyoSyuryoBi = syuryob
                        riyosyaList(i).errMsg = "同一期間の保険証が存在しています"
                    Else
                        '保険証の追加
                        h = riyosyaList(i).AddHokensyoInf()
                        h.更新キー = k
                        ' The certified pair is stored through kaisiBi and syuryoBi and the
                        ' display pair through hyojiKaisiBi and hyojiSyuryoBi.
                        h.kaisiBi(False) = kaisiBi1
                        h.syuryoBi(False) = syuryoBi1
                        h.hyojiKaisiBi = kaisib
                        h.hyojiSyuryoBi = syuryob

                        h.保険者番号が異なるときの_認定の有効期間_開始日 = adoObj.GetDate("保険者番号が異なるときの_認定の有効期間_開始日")
                        h.保険者番号が異なるときの_認定の有効期間_終了日 = adoObj.GetDate("保険者番号が異なるときの_認定の有効期間_終了日")

                        h.HokensyaNo = adoObj.GetString("保険者番号")
                        h.HihoNo = adoObj.GetString("被保険者番号")

                        h.Yokaigodo = strYokaigodo '要介護度
                        h.SinseiKubun = adoObj.GetString("認定申請_状態")
                        h.NinteiBi = adoObj.GetDate("認定年月日")
                        h.JigyosyoNo43_Jno_1 = adoObj.GetString("支援事業者_番号1")
                        h.JigyosyoNo43_Tanto_1 = adoObj.GetString("支援事業者_担当者1")
                        h.JigyosyoNo43_KaisiBi_1 = adoObj.GetDate("支援事業者_名称1_届出年月日")
                        h.JigyosyoNo43_Jno_2 = adoObj.GetString("支援事業者_番号2")
                        h.JigyosyoNo43_Tanto_2 = adoObj.GetString("支援事業者_担当者2")
                        h.JigyosyoNo43_KaisiBi_2 = adoObj.GetDate("支援事業者_名称2_届出年月日")
                        h.JigyosyoNo43_Jno_3 = adoObj.GetString("支援事業者_番号3")
                        h.JigyosyoNo43_Tanto_3 = adoObj.GetString("支援事業者_担当者3")
                        h.JigyosyoNo43_KaisiBi_3 = adoObj.GetDate("支援事業者_名称3_届出年月日")

                        ' Self-managed benefit months: the first day of the month of slot 2's
                        ' filing date when 自社給付管理_1_2 is set, and of slot 3's when 自社給付管理_2_3 is
                        ' set. GetHokensyoInf uses this set to override the office choice in those
                        ' months.
                        h.小規模多機能系_自社給付管理Months.Clear()
                        If adoObj.GetBoolean("自社給付管理_1_2") Then
                            h.小規模多機能系_自社給付管理Months.Add(fc.d日付関係.月初(h.JigyosyoNo43_KaisiBi_2))
                        End If
                        If adoObj.GetBoolean("自社給付管理_2_3") Then
                            h.小規模多機能系_自社給付管理Months.Add(fc.d日付関係.月初(h.JigyosyoNo43_KaisiBi_3))
                        End If

                        'V5-2782 [認知症老人の日常生活自立度]をフィールドを追加
                        h.認知症 = adoObj.GetString("認知症")

                        ' Filing-date checks for the three support-office slots, skipped entirely
                        ' when PropRes.IsTankiNyusyo is True. With a slot 3 date, slots 2 and 1
                        ' need dates and the dates must not decrease from slot 1 to slot 3; with
                        ' only a slot 2 date, slot 1 needs a date that is not later.
                        ' Independently, a slot 3 or slot 2 number without its date fails.
                        Dim ok1 As Boolean = True

                        If PropRes.IsTankiNyusyo Then

                        Else
                            If Not isNullDate(h.JigyosyoNo43_KaisiBi_3) Then
                                If isNullDate(h.JigyosyoNo43_KaisiBi_2) Then
                                    ok1 = False
                                    riyosyaList(i).errMsg = "居宅介護支援事業所の中段の届出年月日が未入力です"
                                Else
                                    If isNullDate(h.JigyosyoNo43_KaisiBi_1) Then
                                        ok1 = False
                                        riyosyaList(i).errMsg = "居宅介護支援事業所の上段の届出年月日が未入力です"
                                    ElseIf h.JigyosyoNo43_KaisiBi_3 < h.JigyosyoNo43_KaisiBi_2 Then
                                        ok1 = False
                                        riyosyaList(i).errMsg = "居宅介護支援事業所の下段の届出年月日よりも中段の届出年月日が未来の日付です"
                                    ElseIf h.JigyosyoNo43_KaisiBi_2 < h.JigyosyoNo43_KaisiBi_1 Then
                                        ok1 = False
                                        riyosyaList(i).errMsg = "居宅介護支援事業所の中段の届出年月日よりも上段の届出年月日が未来の日付です"
                                    End If
                                End If
                            ElseIf isNullDate(h.JigyosyoNo43_KaisiBi_2) = False Then
                                If isNullDate(h.JigyosyoNo43_KaisiBi_1) Then
                                    ok1 = False
                                    riyosyaList(i).errMsg = "上段の居宅介護支援事業所(" & h.JigyosyoNo43_Jno_2 & ")の届出年月日が未入力です"
                                ElseIf h.JigyosyoNo43_KaisiBi_2 < h.JigyosyoNo43_KaisiBi_1 Then
                                    ok1 = False
                                    riyosyaList(i).errMsg = "居宅介護支援事業所の中段の届出年月日よりも上段の届出年月日が未来の日付です"
                                End If
                            End If

                            ' Runs after the date-order checks, so its message replaces theirs
                            ' when both fail; slot 3 is tested before slot 2 and only one of the
                            ' two messages is written.
                            If h.JigyosyoNo43_Jno_3 <> "" And isNullDate(h.JigyosyoNo43_KaisiBi_3) Then
                                ok1 = False
                                riyosyaList(i).errMsg = "下段の居宅介護支援事業所(" & h.JigyosyoNo43_Jno_3 & ")が設定済みですが、届出年月日が未設定です"
                            ElseIf h.JigyosyoNo43_Jno_2 <> "" And isNullDate(h.JigyosyoNo43_KaisiBi_2) Then
                                ok1 = False
                                riyosyaList(i).errMsg = "中段の居宅介護支援事業所(" & h.JigyosyoNo43_Jno_2 & ")が設定済みですが、届出年月日が未設定です"
                            End If
                        End If

                        ' A failing card stays in hokensyoData; only the error fields and bit 2
                        ' record the problem.
                        If ok1 = False Then
                            riyosyaList(i).errHokensyoKaisiBi = kaisib
                            riyosyaList(i).errHokensyoSyuryoBi = syuryob
                            errFlg = 2
                            riyosyaList(i).errStatus = riyosyaList(i).errStatus Or errFlg
                        End If

                        '支援事業所（43）=========================================================================================

                        h.PK_Hokensyo = adoObj.GetString("PK_被保険者証")
                        h.HokatuJigyosyoNo = adoObj.GetString("地域包括支援センター事業者番号")
                        h.HokatuSemonninNo = adoObj.GetString("地域包括支援センター担当者専門員番号")

                        h.Syuruibetu_ServiceSyurui_1 = adoObj.GetString("区分_訪問通所_サービス種類1")
                        h.Syuruibetu_GendoGaku_1 = mAdo.Null2Int(adoObj.GetLong("区分_訪問通所_サービス種類1限度額"))
                        h.Syuruibetu_ServiceSyurui_2 = adoObj.GetString("区分_訪問通所_サービス種類2")
                        h.Syuruibetu_GendoGaku_2 = mAdo.Null2Int(adoObj.GetLong("区分_訪問通所_サービス種類2限度額"))
                        h.Syuruibetu_ServiceSyurui_3 = adoObj.GetString("区分_訪問通所_サービス種類3")
                        h.Syuruibetu_GendoGaku_3 = mAdo.Null2Int(adoObj.GetLong("区分_訪問通所_サービス種類3限度額"))

                        '給付制限情報
                        h.KyufuSeigen_Kubun_1 = adoObj.GetString("給付制限_区分1")
                        h.KyufuSeigen_KaisiBi_1 = adoObj.GetDate("給付制限_内容1開始日付")
                        h.KyufuSeigen_SyuryoBi_1 = adoObj.GetDate("給付制限_内容1終了日付")
                        h.kyufuSeigen_KyufuRitu_1 = mAdo.Null2Int(adoObj.GetLong("給付制限_給付率1"))

                        h.KyufuSeigen_Kubun_2 = adoObj.GetString("給付制限_区分2")
                        h.KyufuSeigen_KaisiBi_2 = adoObj.GetDate("給付制限_内容2開始日付")
                        h.KyufuSeigen_SyuryoBi_2 = adoObj.GetDate("給付制限_内容2終了日付")
                        h.kyufuSeigen_KyufuRitu_2 = mAdo.Null2Int(adoObj.GetLong("給付制限_給付率2"))

                        h.KyufuSeigen_Kubun_3 = adoObj.GetString("給付制限_区分3")
                        h.KyufuSeigen_KaisiBi_3 = adoObj.GetDate("給付制限_内容3開始日付")
                        h.KyufuSeigen_SyuryoBi_3 = adoObj.GetDate("給付制限_内容3終了日付")
                        h.kyufuSeigen_KyufuRitu_3 = mAdo.Null2Int(adoObj.GetLong("給付制限_給付率3"))

                        '認定審査会の意見
                        h.Sinsakai = Replace(adoObj.GetString("認定審査会の意見"), "&r_", vbNewLine)
                        ' Both "&r_" markers and vertical tabs in the review text become line
                        ' breaks.
                        h.Sinsakai = Replace(h.Sinsakai, vbVerticalTab, vbNewLine)

                        ' The card counts as current when its certified period contains the last
                        ' day of this month. Because rows arrive newest start first and a later
                        ' qualifying row overwrites these fields, the oldest-starting card that
                        ' still covers month end is what remains.
                        If DateTime.Compare(kaisiBi1, keikakusyoSegiKijunBi) <= 0 AndAlso DateTime.Compare(keikakusyoSegiKijunBi, syuryoBi1) <= 0 Then

                            With h
                                ' A card with an empty update key leaves the current-month fields
                                ' untouched.
                                If "" <> .更新キー Then
                                    If "KY000042" = riyosyaList(i).PK_Key Then
                                        h = h
                                    End If
                                    riyosyaList(i).システム当月_HihoHokensyaNo = .HokensyaNo
                                    riyosyaList(i).システム当月_HihoHihoNo = .HihoNo
                                    riyosyaList(i).システム当月_HihoYokaigodo = .Yokaigodo

                                    riyosyaList(i).システム当月_HihoKaisiBi = .kaisiBi(False)
                                    riyosyaList(i).システム当月_HihoSyuryoBi = .syuryoBi(False)


                                    '2013.03.15 優先順位 サービス事業所1 2 3
                                    If .JigyosyoNo43_Jno_3 <> "" AndAlso .JigyosyoNo43_KaisiBi_3 <= keikakusyoSegiKijunBi Then
                                        ' Slot 3 wins when numbered and filed by month end, then
                                        ' slot 2 under the same test; slot 1 is taken without a
                                        ' date test, so the result is "" when slot 1 is empty too.
                                        riyosyaList(i).システム当月_HihoJigyosyo43 = .JigyosyoNo43_Jno_3
                                    ElseIf .JigyosyoNo43_Jno_2 <> "" AndAlso .JigyosyoNo43_KaisiBi_2 <= keikakusyoSegiKijunBi Then
                                        riyosyaList(i).システム当月_HihoJigyosyo43 = .JigyosyoNo43_Jno_2
                                    Else
                                        riyosyaList(i).システム当月_HihoJigyosyo43 = .JigyosyoNo43_Jno_1
                                    End If

                                    If riyosyaList(i).システム当月_HihoJigyosyo43 = "8888888801" Then
                                        h = h
                                    End If

                                    riyosyaList(i).システム当月_HihoIsTajigyosyo = .IsTajigyosyo
                                    riyosyaList(i).システム当月_HihoIsYobo = .IsYobo
                                End If
                            End With
                        End If

                    End If

                End If

            End If

            adoObj.MoveNext()
        End While

        ' The loop finishes a user only when the next key appears, so the last user in the rows
        ' gets its row-colour step here.
        If 0 < i And utiwakeSakujyoYn Then
            curH = riyosyaList(i).GetHokensyoInf(DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.当日(False))), False, "")
            If "" = curH.更新キー Then
                riyosyaList(i).TajigyosyoColor = curH.TajigyosyoColor
            Else

            End If
            If riyosyaList(i).TajigyosyoColor = Color.White Then
                riyosyaList(i).GyoColor = Color.White
            End If
        End If

        ' Holds the flag of the most recent failing card, 1 or 2, or 0 when none failed; per-user
        ' detail is in errStatus.
        Return errFlg

    End Function


    ''' <summary>
    ''' Refreshes public-expense fields, either for the current month into システム当月_Kohi* when no
    ''' 基準年月日 is given, or for the month starting at 基準年月日 into プラン対象年月_Kohi*. The fields of each
    ''' targeted user are cleared before the query, so a user without a matching row ends empty.
    ''' </summary>
    Public Shared Function LoadData_Kohi(ByVal adoObj As cAdo, ByVal updateRiyosyaIndexList() As Integer, ByVal riyosyaList() As cCashRiyosya, Optional ByVal 基準年月日 As Date = Nothing) As Integer

        Dim k_pk_key As String
        Dim i As Integer
        Dim cash As cCashRiyosya
        Dim kijunKaisiBi As Date
        Dim kijunSyuryoBi As Date


        Dim sb As New StringBuilder
        Dim sqns As New cSqlString

        '対象の指定が1件のみの時は全利用者
        If Not riyosyaList Is Nothing AndAlso Not updateRiyosyaIndexList Is Nothing AndAlso 1 = updateRiyosyaIndexList.Length Then
            ' An index array of length 1 holds only the unused slot 0, so no user was named; it is
            ' rebuilt as 1 to n and every cached user is refreshed.
            ReDim updateRiyosyaIndexList(riyosyaList.Length - 1)
            For i = 1 To updateRiyosyaIndexList.Length - 1
                updateRiyosyaIndexList(i) = i
            Next
        End If

        ' Clears only the set of fields this call fills and collects the keys; the other set is
        ' left alone.
        For i = 1 To UBound(updateRiyosyaIndexList)
            cash = riyosyaList(updateRiyosyaIndexList(i))
            If cash Is Nothing Then
            Else

                'キャッシュに対するSelect

                If mAdo.isNullDate(基準年月日) Then
                    ' Without a base date the current-month set is cleared; the plan-month set is
                    ' cleared in the other branch.
                    cash.システム当月_KohiSeido = ""
                    cash.システム当月_KohiFutansyaNo = ""
                    cash.システム当月_KohiJukyusyaNo = ""
                    cash.システム当月_KohiKaisiBi = New Date
                    cash.システム当月_KohiSyuryoBi = New Date

                Else
                    cash.プラン対象年月_KohiSeido = ""
                    cash.プラン対象年月_KohiFutansyaNo = ""
                    cash.プラン対象年月_KohiJukyusyaNo = ""
                    cash.プラン対象年月_KohiKaisiBi = New Date
                    cash.プラン対象年月_KohiSyuryoBi = New Date
                End If

                sqns.Add(cash.PK_Key, "'", ",", "")

            End If

        Next

        ' The range defaults to the current month; with 基準年月日 it starts on that exact day rather
        ' than the first of its month and ends on the last day of its month.
        kijunKaisiBi = fc.d日付関係.月初(fc.d日付関係.当日(False))
        kijunSyuryoBi = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.月末(fc.d日付関係.当日(False))))
        If mAdo.isNullDate(基準年月日) = False Then
            kijunKaisiBi = 基準年月日
            kijunSyuryoBi = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.月末(基準年月日)))
        End If

        ' A row matches when the range's first or last day lies inside its validity period; rows
        ' are sorted by user and newest start first.
        sb.Append(String.Format("Select * From [{0}] {1} (('{2}' Between [有効期間_開始] And [有効期間_終了]) Or ('{3}' Between [有効期間_開始] And [有効期間_終了])) {4} Order By [FK_利用者], [有効期間_開始] desc, [有効期間_終了] desc", "M_利用者情報_公費", AdoMakeSqlWhere("", False), kijunKaisiBi, kijunSyuryoBi, sqns.Text("FK_利用者", True, False)))

        adoObj.GetRs(sb)

        While adoObj.EOF = False
            '==
            k_pk_key = adoObj.GetString("FK_利用者")
            If k_pk_key = "" Then
            Else
                ' The cached object is fetched by key; when the fetched object has an empty PK_Key
                ' only blanks are written.
                cash = mCashManager.Get利用者情報(k_pk_key)

                ' With a base date each row overwrites the plan-month fields, so the last row of a
                ' user, the one with the oldest start, is what remains.
                If mAdo.isNullDate(基準年月日) = False Then
                    If "" <> cash.PK_Key Then
                        cash.プラン対象年月_KohiSeido = adoObj.GetString("制度")
                        cash.プラン対象年月_KohiFutansyaNo = adoObj.GetString("公費負担者番号")
                        cash.プラン対象年月_KohiJukyusyaNo = adoObj.GetString("公費受給者番号")
                        cash.プラン対象年月_KohiKaisiBi = adoObj.GetDate("有効期間_開始")
                        cash.プラン対象年月_KohiSyuryoBi = adoObj.GetDate("有効期間_終了")
                    Else
                        cash.プラン対象年月_KohiSeido = ""
                        cash.プラン対象年月_KohiFutansyaNo = ""
                        cash.プラン対象年月_KohiJukyusyaNo = ""
                        cash.プラン対象年月_KohiKaisiBi = New Date
                        cash.プラン対象年月_KohiSyuryoBi = New Date
                    End If
                Else

                    ' Without a base date the current-month fields are cleared on every row and
                    ' refilled, again leaving the last row's values.
                    cash.システム当月_KohiSeido = ""
                    cash.システム当月_KohiFutansyaNo = ""
                    cash.システム当月_KohiJukyusyaNo = ""
                    cash.システム当月_KohiKaisiBi = New Date
                    cash.システム当月_KohiSyuryoBi = New Date

                    If "" <> cash.PK_Key Then

                        cash.システム当月_KohiSeido = adoObj.GetString("制度")
                        cash.システム当月_KohiFutansyaNo = adoObj.GetString("公費負担者番号")
                        cash.システム当月_KohiJukyusyaNo = adoObj.GetString("公費受給者番号")
                        cash.システム当月_KohiKaisiBi = adoObj.GetDate("有効期間_開始")
                        cash.システム当月_KohiSyuryoBi = adoObj.GetDate("有効期間_終了")

                        ' When today's month is the selected base month, the plan-month fields are
                        ' mirrored from the current-month ones so both views agree.
                        If fc.d日付関係.西暦YM_Int(fc.d日付関係.当日(False)) = mFirstCare_共通情報.Selected基準年月 Then
                            '計画書
                            cash.プラン対象年月_KohiSeido = cash.システム当月_KohiSeido
                            cash.プラン対象年月_KohiFutansyaNo = cash.システム当月_KohiFutansyaNo
                            cash.プラン対象年月_KohiJukyusyaNo = cash.システム当月_KohiJukyusyaNo
                            cash.プラン対象年月_KohiKaisiBi = cash.システム当月_KohiKaisiBi
                            cash.プラン対象年月_KohiSyuryoBi = cash.システム当月_KohiSyuryoBi
                        End If
                    End If

                End If

            End If

            adoObj.MoveNext()
        End While

    End Function

    ''' <summary>
    ''' Same shape as LoadData_Kohi for the burden-tier table, taking only 制度 codes whose first
    ''' character is 1, 2 or 3.
    ''' </summary>
    Public Shared Function LoadData_Futan(ByVal adoObj As cAdo, ByVal updateRiyosyaIndexList() As Integer, ByVal riyosyaList() As cCashRiyosya, Optional ByVal 基準年月日 As Date = Nothing) As Integer

        Dim i As Integer
        Dim k_pk_key As String
        Dim cash As cCashRiyosya
        Dim syuruibetu As String

        Dim sb As New StringBuilder
        Dim sqns As New cSqlString

        For i = 1 To UBound(updateRiyosyaIndexList)
            cash = riyosyaList(updateRiyosyaIndexList(i))
            If cash Is Nothing Then
            Else

                ' Clears only the set this call fills: current month without 基準年月日, plan month
                ' with it.
                If mAdo.isNullDate(基準年月日) Then
                    cash.システム当月_FutanSeido = ""
                    cash.システム当月_FutanKaisiBi = New Date
                    cash.システム当月_FutanSyuryoBi = New Date

                Else
                    cash.プラン対象年月_FutanSeido = ""
                    cash.プラン対象年月_FutanKaisiBi = New Date
                    cash.プラン対象年月_FutanSyuryoBi = New Date
                End If

                sqns.Add(cash.PK_Key, "'", ",", "")

            End If

        Next


        Dim kijunKaisiBi As Date
        Dim kijunSyuryoBi As Date

        ' Same range rule as LoadData_Kohi: the current month, or from 基準年月日 to the end of its
        ' month.
        kijunKaisiBi = fc.d日付関係.月初(fc.d日付関係.当日(False))
        kijunSyuryoBi = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.月末(fc.d日付関係.当日(False))))
        If mAdo.isNullDate(基準年月日) = False Then
            kijunKaisiBi = 基準年月日
            kijunSyuryoBi = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.月末(基準年月日)))
        End If

        sb.Append(String.Format("Select * From [{0}] {1} (('{2}' Between [有効期間_開始] And [有効期間_終了]) Or ('{3}' Between [有効期間_開始] And [有効期間_終了])) {4} Order By [FK_利用者], [有効期間_開始] desc, [有効期間_終了] desc", "T_利用者情報_負担額", AdoMakeSqlWhere("", False), kijunKaisiBi, kijunSyuryoBi, sqns.Text("FK_利用者", True, False)))

        adoObj.GetRs(sb)

        While adoObj.EOF = False
            '==
            k_pk_key = adoObj.GetString("FK_利用者")
            If k_pk_key = "" Then
            Else
                cash = mCashManager.Get利用者情報(k_pk_key)

                If mAdo.isNullDate(基準年月日) = False Then
                    ' The plan-month fields are cleared on every row before the code test, so the
                    ' last row read for a user decides: when that row's code starts with another
                    ' character the fields end empty even if an earlier row matched.
                    cash.プラン対象年月_FutanSeido = ""
                    cash.プラン対象年月_FutanKaisiBi = New Date
                    cash.プラン対象年月_FutanSyuryoBi = New Date
                    If "" <> cash.PK_Key Then
                        syuruibetu = adoObj.GetString("制度")
                        ' Only the first character of 制度 is tested; an empty code gives "" from
                        ' Mid and fails all three comparisons.
                        If "1" = Mid(syuruibetu, 1, 1) OrElse "2" = Mid(syuruibetu, 1, 1) OrElse "3" = Mid(syuruibetu, 1, 1) Then
                            cash.プラン対象年月_FutanSeido = syuruibetu
                            cash.プラン対象年月_FutanKaisiBi = adoObj.GetDate("有効期間_開始")
                            cash.プラン対象年月_FutanSyuryoBi = adoObj.GetDate("有効期間_終了")
                        End If
                    End If
                Else

                    ' Same clear-then-fill on every row for the current-month fields, with the
                    ' same last-row rule.
                    cash.システム当月_FutanSeido = ""
                    cash.システム当月_FutanKaisiBi = New Date
                    cash.システム当月_FutanSyuryoBi = New Date
                    If "" <> cash.PK_Key Then
                        syuruibetu = adoObj.GetString("制度")
                        If "1" = Mid(syuruibetu, 1, 1) OrElse "2" = Mid(syuruibetu, 1, 1) OrElse "3" = Mid(syuruibetu, 1, 1) Then
                            cash.システム当月_FutanSeido = syuruibetu
                            cash.システム当月_FutanKaisiBi = adoObj.GetDate("有効期間_開始")
                            cash.システム当月_FutanSyuryoBi = adoObj.GetDate("有効期間_終了")

                            ' Mirrors the current-month values into the plan-month fields when
                            ' today's month is the selected base month.
                            If fc.d日付関係.西暦YM_Int(fc.d日付関係.当日(False)) = mFirstCare_共通情報.Selected基準年月 Then
                                '計画書
                                cash.プラン対象年月_FutanSeido = syuruibetu
                                cash.プラン対象年月_FutanKaisiBi = cash.システム当月_FutanKaisiBi
                                cash.プラン対象年月_FutanSyuryoBi = cash.システム当月_FutanSyuryoBi
                            End If
                        End If
                    End If
                End If

            End If

            adoObj.MoveNext()
        End While

    End Function


    ''' <summary>
    ''' Loads plan and record status for Selected基準年月. The query left-joins both monthly tables to
    ''' each targeted user, so a user with several plan or record rows appears several times and a
    ''' user with none appears once with null columns.
    ''' </summary>
    Public Shared Function LoadData_プランと実績状態(ByVal adoObj As cAdo, ByVal updateRiyosyaIndexList() As Integer, ByVal riyosyaList() As cCashRiyosya) As Integer

        Dim i As Integer
        Dim k_pk_key As String
        Dim sqns As New cSqlString
        Dim sqlt As String
        Dim cash As cCashRiyosya
        Dim pk As String, keys As List(Of String), findFlg As Boolean
        Dim p_state As String

        ' Targeted users start with empty plan and record status before any row is read.
        For i = 1 To UBound(updateRiyosyaIndexList)
            cash = riyosyaList(updateRiyosyaIndexList(i))
            If cash Is Nothing Then
            Else
                'キャッシュに対するSelect

                cash.planJotai = ""
                cash.JissekiJotai = ""
                sqns.Add(cash.PK_Key, "'", ",", "")

            End If

        Next

        ' Placeholders: user table, plan table, record table, base month, the WHERE from
        ' AdoMakeSqlWhere and the key filter; deleted plan and record rows are excluded inside the
        ' join conditions, so the user row still appears.
        sqlt = "SELECT " & _
            "R.PK_利用者, " & _
            "P.[ケアプラン_対象年月], " & _
            "P.[ケアプラン_状態] AS プラン状態, " & _
            "P.[ケアプラン_担当者コード] As [プラン_担当者ID], " & _
            "J.[ケアプラン_担当者コード] As [実績_担当者ID], " & _
            "J.実績_対象年月, " & _
            "J.実績_状態 AS 実績状態, " & _
            "J.請求外フラグ As [請求対象外フラグ] " & _
            "FROM [{0}] AS R" & _
            " LEFT OUTER JOIN [{1}] AS P" & _
            " ON P.[レコード削除情報] IS NULL AND R.PK_利用者 = P.FK_利用者 And P.[ケアプラン_対象年月] = '{3}' " & _
            " LEFT OUTER JOIN [{2}] AS J" & _
            " ON J.レコード削除情報 IS NULL AND R.PK_利用者 = J.FK_利用者 And J.[実績_対象年月] = '{3}' {4} {5}"
        '[{0}]   M_利用者_個人
        '[{1}]   T_予定管理_月単位情報
        '[{2}]   T_実績管理_月単位情報
        '[{3}]   基準年月
        '[{4}]   WHERE
        '[{5}]   利用者の絞り込み

        sqlt = String.Format(sqlt, "M_利用者_個人", "T_予定管理_月単位情報", "T_実績管理_月単位情報", mFirstCare_共通情報.Selected基準年月, mAdo.AdoMakeSqlWhere("R", True), sqns.Text("PK_利用者", True, False))

        adoObj.GetRs(sqlt)

        ' keys remembers which users were already seen in this run, so planJotai is cleared only
        ' on a user's first row.
        keys = New List(Of String)

        While adoObj.EOF = False
            '==
            k_pk_key = adoObj.GetString("PK_利用者")
            If k_pk_key = "" Then
            Else
                cash = mCashManager.Get利用者情報(k_pk_key)

                ' Record status and both staff IDs are reset on every row, so they end with the
                ' values of the user's last row.
                cash.JissekiJotai = ""
                cash.プランメインの担当者ID = ""
                cash.実績メインの担当者ID = ""

                If "" <> cash.PK_Key Then

                    findFlg = False
                    ' Linear search over keys; its cost grows with the square of the number of
                    ' rows.
                    For Each pk In keys
                        If pk = k_pk_key Then
                            findFlg = True
                            Exit For
                        End If
                    Next
                    If findFlg = False Then
                        keys.Add(k_pk_key)

                        cash.planJotai = ""

                    End If

                    p_state = adoObj.GetString("プラン状態")
                    ' A plan status is kept once set to something not starting with 試; an empty or
                    ' 試-prefixed status is replaced by the next row's value. Example: a 試 status
                    ' followed by a non-試 status ends with the latter, and the reverse order also
                    ' keeps the non-試 status.
                    If "" = cash.planJotai OrElse "試" = Mid(cash.planJotai, 1, 1) Then
                        cash.planJotai = p_state
                    End If

                    cash.JissekiJotai = adoObj.GetString("実績状態")

                    cash.Is請求対象外 = adoObj.GetBoolean("請求対象外フラグ")

                    cash.プランメインの担当者ID = adoObj.GetString("プラン_担当者ID")
                    cash.実績メインの担当者ID = adoObj.GetString("実績_担当者ID")

                Else
                    ' A fetched object with an empty PK_Key only has its plan status cleared.
                    cash.planJotai = ""
                End If

            End If

            adoObj.MoveNext()
        End While

    End Function

    ''' <summary>
    ''' 実績_月単位情報 for付帯サービス・実施担当者 統計読み込み
    ''' </summary>
    ''' <param name="adoObj"></param>
    ''' <param name="updateRiyosyaIndexList"></param>
    ''' <param name="riyosyaList"></param>
    Public Shared Sub LoadData_付帯サービスと担当者情報(ByVal adoObj As cAdo, ByVal updateRiyosyaIndexList() As Integer, ByVal riyosyaList() As cCashRiyosya)

        ' Counts, per user for Selected基準年月, the billing-list lines that carry a value and the
        ' filled staff slots 1 to 3 in monthly records from own service offices. Counts are reset
        ' for each targeted user first, so users without records, or a run without own offices,
        ' end at 0. The query runs on fc.AdoObj_Seq rather than on the adoObj argument.
        Dim befkp As String = ""
        Dim k As String
        Dim sqns As New cSqlString
        Dim cash As cCashRiyosya = Nothing
        Dim i As Integer
        Dim smonth As Date

        Dim AdoObj_sub As cAdo = fc.AdoObj_Seq

        For i = 1 To UBound(updateRiyosyaIndexList)
            cash = riyosyaList(updateRiyosyaIndexList(i))
            If Not cash Is Nothing Then
                cash.付帯サービス_件数 = 0
                cash.実施担当者_件数 = 0

                sqns.Add(cash.PK_Key, "'", ",", "")
            End If

        Next


        ' The range runs from the first day of the selected month to 23:59:59 on its last day, so
        ' records starting at any time on the last day are included.
        smonth = fc.d日付関係.月初(mFirstCare_共通情報.Selected基準年月)
        Dim emonth As Date = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.月末(smonth)) & " 23:59:59")


        Dim sqns2 As New cSqlString

        ' Only own offices that provide services, excluding non-insurance services, form the
        ' office filter.
        For Each k2 As KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報) In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含まない()
            sqns2.Add(k2.Value.PK_事業所, "'", ",", "")
        Next
        ' Without such offices no query runs and every count stays 0.
        If sqns2.List.Length = 0 Then
            '自社事業所なし
        Else

            AdoObj_sub.GetRs(String.Format("Select [FK_利用者], [課金情報_リスト], [担当者_ID1], [担当者_ID2], [担当者_ID3], [担当者_ID4] From [{0}] {1} [サービス開始日時] Between '{2}' And '{3}' {4} {5} Order By [FK_利用者]", "T_実績管理_居宅_月間", AdoMakeSqlWhere("", False), smonth, emonth, sqns.Text("FK_利用者", True, False), sqns2.Text("FK_サービス事業所", True, False)))


            befkp = ""
            While AdoObj_sub.EOF = False

                ' Rows are ordered by user, so the cached object is fetched only when the key
                ' changes.
                If befkp <> AdoObj_sub.GetString("FK_利用者") Then
                    befkp = AdoObj_sub.GetString("FK_利用者")
                    cash = mCashManager.Get利用者情報(befkp)
                End If

                If "" <> cash.PK_Key Then

                    ' 課金情報_リスト holds lines separated by "&r_"; each line is split on a tab and
                    ' counts once when it has exactly two parts and the second is non-empty.
                    ' Example: a line "A", tab, "1" followed by a line "B", tab, nothing adds 1.
                    Dim c As String() = Split(Replace(AdoObj_sub.GetString("課金情報_リスト"), "&r_", vbCr), vbCr)
                    Dim v As String()
                    Dim jyoho As String
                    For Each jyoho In c
                        v = Split(jyoho, vbTab)
                        If Not v Is Nothing Then
                            If v.Length = 2 Then
                                If "" <> v(1) Then
                                    cash.付帯サービス_件数 += 1
                                End If
                            End If
                        End If
                    Next

                    k = AdoObj_sub.GetString("担当者_ID1")
                    ' Each non-empty staff slot 1 to 3 adds one, so a record adds 0 to 3.
                    If "" <> AdoObj_sub.GetString("担当者_ID1") Then
                        cash.実施担当者_件数 += 1
                    End If
                    If "" <> AdoObj_sub.GetString("担当者_ID2") Then
                        cash.実施担当者_件数 += 1
                    End If
                    If "" <> AdoObj_sub.GetString("担当者_ID3") Then
                        cash.実施担当者_件数 += 1
                    End If


                End If
                AdoObj_sub.MoveNext()
            End While

            AdoObj_sub = Nothing
        End If

    End Sub


    ''' <summary>
    ''' Sets each targeted user's pharmacist plan status for Selected基準年月: 居宅療養計画書_最終更新日 from the
    ''' plan row's update info and 居宅療養計画書_提供書到着 as "有" or "無". The left join returns every user
    ''' row, so users without a plan end with an unset date and "".
    ''' </summary>
    Public Shared Function LoadData_居宅療養管理指導計画書(ByVal adoObj As cAdo, ByVal updateRiyosyaIndexList() As Integer, ByVal riyosyaList() As cCashRiyosya) As Integer

        Dim i As Integer
        Dim k_pk_key As String
        Dim sqns As New cSqlString
        Dim sqlt As String
        Dim cash As cCashRiyosya
        Dim cash2 As cCashRiyosya


        For i = 1 To UBound(updateRiyosyaIndexList)
            cash = riyosyaList(updateRiyosyaIndexList(i))
            If cash Is Nothing Then
            Else
                ' Cleared up front so a targeted user absent from the result keeps nothing from an
                ' earlier run.
                cash.居宅療養計画書_最終更新日 = Nothing
                cash.居宅療養計画書_提供書到着 = ""

                'キャッシュに対するSelect

                sqns.Add(cash.PK_Key, "'", ",", "")

            End If

        Next


        sqlt = "Select R.PK_利用者,P.[レコード更新情報],P.[提供書到着] From {0} AS R" & _
            " LEFT OUTER JOIN [{1}] AS P" & _
            " ON P.[レコード削除情報] IS NULL And P.[対象年月] = '{2}'" & _
            " AND R.PK_利用者 = P.FK_利用者 {3} {4}"
        '[{0}]   M_利用者_個人
        '[{1}]   T_サービス計画_療養管理_薬剤師_計画書_基本情報
        '[{2}]   基準年月
        '[{3}]   WHERE
        '[{4}]   利用者の絞り込み

        sqlt = String.Format(sqlt, "M_利用者_個人", "T_サービス計画_療養管理_薬剤師_計画書_基本情報", mFirstCare_共通情報.Selected基準年月, mAdo.AdoMakeSqlWhere("R", True), sqns.Text("PK_利用者", True, False))

        adoObj.GetRs(sqlt)

        While adoObj.EOF = False
            '==
            k_pk_key = adoObj.GetString("PK_利用者")
            If k_pk_key = "" Then
            Else
                ' The fields are also cleared per row, so with several plan rows the last one read
                ' wins.
                cash2 = mCashManager.Get利用者情報(k_pk_key)

                cash2.居宅療養計画書_最終更新日 = Nothing
                cash2.居宅療養計画書_提供書到着 = ""

                cash = cash2


                If "" <> cash.PK_Key Then

                    cash.居宅療養計画書_最終更新日 = adoObj.GetDate("レコード更新情報")
                    ' An unset update info means no plan row was joined; the arrival flag then
                    ' stays "".
                    If isNullDate(cash.居宅療養計画書_最終更新日) Then
                    Else
                        ' Any non-empty 提供書到着 value counts as arrived.
                        If "" <> adoObj.GetString("提供書到着") Then
                            cash.居宅療養計画書_提供書到着 = "有"
                        Else
                            cash.居宅療養計画書_提供書到着 = "無"
                        End If
                    End If

                End If

            End If

            adoObj.MoveNext()
        End While

    End Function

    ''' <summary>
    ''' Same left-join pattern for the hospital home-care plan: the user's 作成年月日 for Selected基準年月,
    ''' unset when there is no row; with several rows the last read wins.
    ''' </summary>
    Public Shared Function LoadData_療養管理_在宅医療計画書(ByVal adoObj As cAdo, ByVal updateRiyosyaIndexList() As Integer, ByVal riyosyaList() As cCashRiyosya) As Integer

        Dim i As Integer
        Dim k_pk_key As String
        Dim sqns As New cSqlString
        Dim sqlt As String
        Dim cash As cCashRiyosya
        Dim cash2 As cCashRiyosya

        For i = 1 To UBound(updateRiyosyaIndexList)
            cash = riyosyaList(updateRiyosyaIndexList(i))
            If cash Is Nothing Then
            Else
                ' Cleared up front so a targeted user missing from the result keeps no old date.
                cash.療養管理_在宅医療計画書_最終更新日 = Nothing

                'キャッシュに対するSelect

                sqns.Add(cash.PK_Key, "'", ",", "")

            End If

        Next


        sqlt = "Select R.PK_利用者,P.[作成年月日] From {0} AS R" & _
            " LEFT OUTER JOIN [{1}] AS P" & _
            " ON P.[レコード削除情報] IS NULL And P.[対象年月] = '{2}'" & _
            " AND R.PK_利用者 = P.FK_利用者 {3} {4}"
        '[{0}]   M_利用者_個人
        '[{1}]   T_サービス計画_療養管理_病院_在宅医療計画書
        '[{2}]   基準年月
        '[{3}]   WHERE
        '[{4}]   利用者の絞り込み

        sqlt = String.Format(sqlt, "M_利用者_個人", "T_サービス計画_療養管理_病院_在宅医療計画書", mFirstCare_共通情報.Selected基準年月, mAdo.AdoMakeSqlWhere("R", True), sqns.Text("PK_利用者", True, False))

        adoObj.GetRs(sqlt)

        While adoObj.EOF = False
            '==
            k_pk_key = adoObj.GetString("PK_利用者")
            If k_pk_key = "" Then
            Else
                cash2 = mCashManager.Get利用者情報(k_pk_key)

                cash2.療養管理_在宅医療計画書_最終更新日 = Nothing
                cash = cash2

                If "" <> cash.PK_Key Then

                    cash.療養管理_在宅医療計画書_最終更新日 = adoObj.GetDate("作成年月日")

                End If

            End If

            adoObj.MoveNext()
        End While

    End Function

    ''' <summary>
    ''' Same pattern for the support-oriented medical information letter; the date is unset when the
    ''' user has no row for Selected基準年月 and the last row read wins otherwise.
    ''' </summary>
    Public Shared Function LoadData_療養管理_支援向け診療情報提供書(ByVal adoObj As cAdo, ByVal updateRiyosyaIndexList() As Integer, ByVal riyosyaList() As cCashRiyosya) As Integer

        Dim i As Integer
        Dim k_pk_key As String
        Dim sqns As New cSqlString
        Dim sqlt As String
        Dim cash As cCashRiyosya
        Dim cash2 As cCashRiyosya

        For i = 1 To UBound(updateRiyosyaIndexList)
            cash = riyosyaList(updateRiyosyaIndexList(i))
            If cash Is Nothing Then
            Else
                cash.療養管理_支援向け診療情報提供書_最終更新日 = Nothing

                'キャッシュに対するSelect

                sqns.Add(cash.PK_Key, "'", ",", "")

            End If

        Next


        sqlt = "Select R.PK_利用者,P.[作成年月日] From {0} AS R" & _
            " LEFT OUTER JOIN [{1}] AS P" & _
            " ON P.[レコード削除情報] IS NULL And P.[対象年月] = '{2}'" & _
            " AND R.PK_利用者 = P.FK_利用者 {3} {4}"
        '[{0}]   M_利用者_個人
        '[{1}]   T_サービス計画_療養管理_病院_支援向け診療情報提供書
        '[{2}]   基準年月
        '[{3}]   WHERE
        '[{4}]   利用者の絞り込み

        sqlt = String.Format(sqlt, "M_利用者_個人", "T_サービス計画_療養管理_病院_支援向け診療情報提供書", mFirstCare_共通情報.Selected基準年月, mAdo.AdoMakeSqlWhere("R", True), sqns.Text("PK_利用者", True, False))

        adoObj.GetRs(sqlt)

        While adoObj.EOF = False
            '==
            k_pk_key = adoObj.GetString("PK_利用者")
            If k_pk_key = "" Then
            Else
                cash2 = mCashManager.Get利用者情報(k_pk_key)

                cash2.療養管理_支援向け診療情報提供書_最終更新日 = Nothing
                cash = cash2

                If "" <> cash.PK_Key Then

                    cash.療養管理_支援向け診療情報提供書_最終更新日 = adoObj.GetDate("作成年月日")

                End If

            End If

            adoObj.MoveNext()
        End While

    End Function

    ''' <summary>
    ''' 標準アセスメント個別情報
    ''' </summary>
    ''' <param name="adoObj"></param>
    ''' <param name="updateRiyosyaIndexList"></param>
    ''' <param name="riyosyaList"></param>
    ''' <returns></returns>
    Public Shared Function LoadData_標準アセスメント(ByVal adoObj As cAdo, ByVal updateRiyosyaIndexList() As Integer, ByVal riyosyaList() As cCashRiyosya) As Integer

        ' Clears every mode slot of A_簡易アセスメント_最新作成日_モード別 and A_簡易アセスメント_最新作成番号_モード別 for the
        ' targeted users, then hands the key list to LoadData_標準アセスメント_最新作成情報, which only adds to
        ' those slots and so needs them zeroed first.
        Dim i As Integer
        Dim sqns As New cSqlString
        Dim cash As cCashRiyosya

        For i = 1 To UBound(updateRiyosyaIndexList)
            cash = riyosyaList(updateRiyosyaIndexList(i))
            If cash Is Nothing Then
            Else

                'キャッシュに対するSelect

                Dim v As Object
                ' Every value of en.アセスメント_業務モード is cleared, including 全て, so no enum value may
                ' exceed the arrays' upper bound of 2.
                For Each v In System.Enum.GetValues(GetType(en.アセスメント_業務モード))
                    cash.A_簡易アセスメント_最新作成日_モード別(CInt(v)) = Nothing
                    cash.A_簡易アセスメント_最新作成番号_モード別(CInt(v)) = 0
                Next

                sqns.Add(cash.PK_Key, "'", ",", "")

            End If

        Next


        LoadData_標準アセスメント_最新作成情報(adoObj, sqns)

    End Function

    ''' <summary>一括複数依拠した場合</summary>
    ''' <param name="adoObj"></param>
    ''' <param name="riyosyaSql"></param>
    ''' <returns></returns>
    Public Shared Function LoadData_標準アセスメント_最新作成情報(ByVal adoObj As cAdo, ByVal riyosyaSql As cSqlString) As Integer
        ' Walks every assessment row of the given users in ascending 作成番号 order. For each row with
        ' a date, the 全て slot takes that date and one more count; the 支援 slot does the same unless
        ' 表示モード equals the 提供 text, and the 提供 slot unless it equals the 支援 text. Dates therefore
        ' end as that of the highest-numbered document and numbers as document counts. Example:
        ' rows with modes 提供, 支援 and "" give 全て 3, 支援 2 and 提供 2. The slots are not cleared here.
        Dim sqlt As String
        Dim k_pk_key As String
        Dim kyuDate As Date
        Dim cash As cCashRiyosya
        Dim kindEnum As en.アセスメント_業務モード


        '表示モードごとに作成日の最新と作成番号を取得================

        sqlt = "Select R.[PK_利用者], P.[レコード更新情報], P.[作成番号]," & _
               " P.[作成年月日], P.[表示モード]" & _
               " From {0} AS R" & _
               " LEFT OUTER JOIN [{1}] AS P" & _
               " ON P.[レコード削除情報] IS NULL AND R.PK_利用者 = P.FK_利用者" & _
               " {2} {3} Order by R.[PK_利用者], P.[作成番号] Asc"

        ' A left join, so a user without assessments still returns one row with null columns;
        ' deleted assessments are excluded inside the join.
        sqlt = String.Format(sqlt, "M_利用者_個人", FCLib.mAdo.TBL_ASESUMENTO, mAdo.AdoMakeSqlWhere("R", True), riyosyaSql.Text("PK_利用者", True, False))

        kyuDate = Nothing
        adoObj.GetRs(sqlt)

        While adoObj.EOF = False
            '==
            k_pk_key = adoObj.GetString("PK_利用者")
            If k_pk_key = "" Then
            Else
                kyuDate = adoObj.GetDate("作成年月日")

                cash = mCashManager.Get利用者情報(k_pk_key)

                If "" <> cash.PK_Key Then

                    ' A row without a creation date, including the null row of a user without
                    ' assessments, changes nothing.
                    If kyuDate <> Date.MinValue Then
                        kindEnum = en.アセスメント_業務モード.全て
                        cash.A_簡易アセスメント_最新作成日_モード別(kindEnum) = kyuDate
                        cash.A_簡易アセスメント_最新作成番号_モード別(kindEnum) += 1

                        ' A row whose mode is neither text counts in both 支援 and 提供.
                        If adoObj.GetString("表示モード") <> en.enumToString(en.アセスメント_業務モード.提供, False) Then
                            kindEnum = en.アセスメント_業務モード.支援
                            cash.A_簡易アセスメント_最新作成日_モード別(kindEnum) = kyuDate
                            cash.A_簡易アセスメント_最新作成番号_モード別(kindEnum) += 1
                        End If
                        If adoObj.GetString("表示モード") <> en.enumToString(en.アセスメント_業務モード.支援, False) Then
                            kindEnum = en.アセスメント_業務モード.提供
                            cash.A_簡易アセスメント_最新作成日_モード別(kindEnum) = kyuDate
                            cash.A_簡易アセスメント_最新作成番号_モード別(kindEnum) += 1
                        End If
                    End If

                End If

            End If

            adoObj.MoveNext()
        End While

    End Function '標準アセスメント


    ''' <summary>
    ''' Copies the current recordset row into this object. The addresses of the user, three
    ''' contacts, physician, dentist, pharmacy and a third medical contact are also joined into
    ''' single strings without separators. It resets hokensyoData, hokensyoData_Iryo and
    ''' KohiData_Iryo to a single empty slot, dropping any cards loaded earlier, so the card loaders
    ''' must run after it. The columns it reads are those produced by MakeSqlText.
    ''' </summary>
    Public Sub LoadData_Ado(ByVal adoObj As cAdo)
        Dim vd As String()
        Dim h1 As String, h2 As String, v As String

        With Me
            .更新キー = adoObj.GetString("更新キー")
            .PK_Key = adoObj.GetString("PK_利用者")
            .IsYuko = adoObj.GetBoolean("有効フラグ")
            .IsKeikakusyo = adoObj.GetBoolean("計画書作成フラグ")
            .Sei = adoObj.GetString("姓")
            ' When a hex column is filled it overrides the plain name: DecodeChar unescapes it,
            ' the hex text becomes bytes, and the bytes are decoded as UTF-8.
            If "" <> adoObj.GetString("姓_16進文字列") Then
                h1 = fc.s文字関係.DecodeChar(adoObj.GetString("姓_16進文字列"), True)
                .Sei = System.Text.Encoding.UTF8.GetString(fc.ToByteArrayFrom16進数文字列(h1))
            End If
            .Mei = adoObj.GetString("名")
            If "" <> adoObj.GetString("名_16進文字列") Then
                h2 = fc.s文字関係.DecodeChar(adoObj.GetString("名_16進文字列"), True)
                .Mei = System.Text.Encoding.UTF8.GetString(fc.ToByteArrayFrom16進数文字列(h2))
            End If
            ' Always joined with one space, so a user with no given name ends with a trailing
            ' space.
            .simei = .Sei & " " & .Mei

            .KanaSei = adoObj.GetString("姓_ﾌﾘｶﾞﾅ")
            .KanaMei = adoObj.GetString("名_ﾌﾘｶﾞﾅ")

            '姓の頭文字のインデックス
            vd = New String() {"地域支援", "あいうえお", "かきくけこがぎぐげご", "さしすせそざじずぜぞ", "たちつてとだぢづでど", "なにぬねの", "はひふへほばびぶべぼぱぴぷぺぽ", "まみむめも", "やゆよ", "らりるれろ", "わ"}
            ' The scan starts at the last entry of vd and moves down, stopping at the first entry
            ' containing the first kana character converted to full-width hiragana; no match
            ' leaves 0, which becomes 11, and entry 0 is never tested. An empty KanaSei gives an
            ' empty search string, for which InStr returns 1, so it stops at 10. Example: a
            ' reading starting with ヤ converts to や and stops at 8.
            .YomiIndex = 10
            Do
                If InStr(vd(.YomiIndex), fc.s文字関係.To全角ひらがな(Mid(.KanaSei, 1, 1))) > 0 Then
                    Exit Do
                End If
                .YomiIndex = .YomiIndex - 1
            Loop While .YomiIndex >= 1
            If .YomiIndex = 0 Then .YomiIndex = 11

            .seibetu = adoObj.GetString("性別")
            ' Only the exact values 男 and 女 get 性 appended, so values already ending in 性 are not
            ' doubled.
            If "男" = .seibetu OrElse "女" = .seibetu Then .seibetu &= "性"
            .birth = adoObj.GetDate("生年月日")
            .Setai = adoObj.GetString("世帯類型")
            .Is中山間地域に居住 = adoObj.GetBoolean("中山間地域に居住")
            .Is独居高齢者 = adoObj.GetBoolean("独居高齢者")
            .Is自立 = adoObj.GetBoolean("自立")
            .Is高齢者住宅版_入居の利用者 = adoObj.GetBoolean("高齢者住宅版_入居の利用者")
            .Is定期巡回の利用者 = adoObj.GetBoolean("定期巡回の利用者")

            .対象_サービス種類("00") = adoObj.GetBoolean("種類00_自社提供なし")
            For Each v In New String() {"種類11_訪問介護", _
                                        "種類12_訪問入浴", _
                                        "種類13_訪問看護", _
                                        "種類14_訪問リハ", _
                                        "種類15_通所介護", _
                                        "種類16_通所リハ", _
                                        "種類17_用具貸与", _
                                        "種類21_短期生活", _
                                        "種類22_短期老健", _
                                        "種類31_療養指導", _
                                        "種類51_老人福祉施設", _
                                        "種類52_老人保健施設", _
                                        "種類71_地域密着夜間対応訪問介護", _
                                        "種類72_地域密着通所介護", _
                                        "種類73_小規模多機能", _
                                        "種類76_定期巡回", _
                                        "種類77_複合型サービス", _
                                        "種類78_地域密着型通所介護"}
                ' Mid(v, 3, 2) takes the two digits after 種類, so "種類11_訪問介護" is stored under key
                ' "11" with that column's Boolean.
                .対象_サービス種類(Mid(v, 3, 2)) = adoObj.GetBoolean(v)
            Next

            .yubinNo = adoObj.GetString("住所_郵便番号")
            .JusyoKen = adoObj.GetString("住所_都道府県")
            .JusyoSiku = adoObj.GetString("住所_市区町村")
            .JusyoSonota1 = adoObj.GetString("住所_その他")
            .JusyoSonota2 = adoObj.GetString("住所_その他2")
            .TEL = adoObj.GetString("電話番号")
            .TEL_keitai = adoObj.GetString("携帯番号")
            .FAX = adoObj.GetString("FAX番号")

            ' Parts are joined with no separator, so empty parts simply vanish from the result.
            .jusyo = .JusyoKen & .JusyoSiku & .JusyoSonota1 & .JusyoSonota2

            .EMail = adoObj.GetString("Email")
            ' 備考 is passed through DecodeChar, unlike most other text columns read here.
            .備考 = fc.s文字関係.DecodeChar(adoObj.GetString("備考"), True)
            .家族図 = adoObj.GetString("家族図")
            .Renraku1_Simei = adoObj.GetString("連絡先1_氏名")
            .Renraku1_Kankei = adoObj.GetString("連絡先1_関係")
            .Renraku1_YubinNo = adoObj.GetString("連絡先1_郵便番号")
            .Renraku1_JusyoKen = adoObj.GetString("連絡先1_都道府県")
            .Renraku1_JusyoSiku = adoObj.GetString("連絡先1_市区町村")
            .Renraku1_JusyoSonota1 = adoObj.GetString("連絡先1_住所")
            .Renraku1_JusyoSonota2 = adoObj.GetString("連絡先1_住所2")
            .Renraku1_Jusyo = .Renraku1_JusyoKen & .Renraku1_JusyoSiku & .Renraku1_JusyoSonota1 & .Renraku1_JusyoSonota2
            .Renraku1_TEL = adoObj.GetString("連絡先1_TEL")
            .Renraku1_TEL_Keitai = adoObj.GetString("連絡先1_携帯")
            .Renraku1_FAX = adoObj.GetString("連絡先1_FAX")
            .Renraku1_EMail = adoObj.GetString("連絡先1_EMail")

            .Renraku2_Simei = adoObj.GetString("連絡先2_氏名")
            .Renraku2_Kankei = adoObj.GetString("連絡先2_関係")
            .Renraku2_YubinNo = adoObj.GetString("連絡先2_郵便番号")
            .Renraku2_JusyoKen = adoObj.GetString("連絡先2_都道府県")
            .Renraku2_JusyoSiku = adoObj.GetString("連絡先2_市区町村")
            .Renraku2_JusyoSonota1 = adoObj.GetString("連絡先2_住所")
            .Renraku2_JusyoSonota2 = adoObj.GetString("連絡先2_住所2")
            .Renraku2_Jusyo = .Renraku2_JusyoKen & .Renraku2_JusyoSiku & .Renraku2_JusyoSonota1 & .Renraku2_JusyoSonota2
            .Renraku2_TEL = adoObj.GetString("連絡先2_TEL")
            .Renraku2_TEL_Keitai = adoObj.GetString("連絡先2_携帯")
            .Renraku2_FAX = adoObj.GetString("連絡先2_FAX")
            .Renraku2_EMail = adoObj.GetString("連絡先2_EMail")

            .Renraku3_Simei = adoObj.GetString("連絡先3_氏名")
            .Renraku3_Kankei = adoObj.GetString("連絡先3_関係")
            .Renraku3_YubinNo = adoObj.GetString("連絡先3_郵便番号")
            .Renraku3_JusyoKen = adoObj.GetString("連絡先3_都道府県")
            .Renraku3_JusyoSiku = adoObj.GetString("連絡先3_市区町村")
            .Renraku3_JusyoSonota1 = adoObj.GetString("連絡先3_住所")
            .Renraku3_JusyoSonota2 = adoObj.GetString("連絡先3_住所2")
            .Renraku3_Jusyo = .Renraku3_JusyoKen & .Renraku3_JusyoSiku & .Renraku3_JusyoSonota1 & .Renraku3_JusyoSonota2
            .Renraku3_TEL = adoObj.GetString("連絡先3_TEL")
            .Renraku3_TEL_Keitai = adoObj.GetString("連絡先3_携帯")
            .Renraku3_FAX = adoObj.GetString("連絡先3_FAX")
            .Renraku3_EMail = adoObj.GetString("連絡先3_EMail")

            .Syujii_Simei = adoObj.GetString("主治医_氏名")
            .Syujii_ByoinMei = adoObj.GetString("主治医_病院名")
            .Syujii_ByoinKaMei = adoObj.GetString("主治医_科名")
            .Syujii_YubinNo = adoObj.GetString("主治医_郵便番号")
            .Syujii_JusyoKen = adoObj.GetString("主治医_都道府県")
            .Syujii_JusyoSiku = adoObj.GetString("主治医_市区町村")
            .Syujii_JusyoSonota1 = adoObj.GetString("主治医_住所")
            .Syujii_JusyoSonota2 = adoObj.GetString("主治医_住所2")
            .Syujii_Jusyo = .Syujii_JusyoKen & .Syujii_JusyoSiku & .Syujii_JusyoSonota1 & .Syujii_JusyoSonota2
            .Syujii_TEL = adoObj.GetString("主治医_TEL")
            .Syujii_FAX = adoObj.GetString("主治医_FAX")

            .歯科医_氏名 = adoObj.GetString("歯科医_氏名")
            .歯科医_病院名 = adoObj.GetString("歯科医_病院名")
            .歯科医_病院科名 = adoObj.GetString("歯科医_科名")
            .歯科医_郵便番号 = adoObj.GetString("歯科医_郵便番号")
            .歯科医_住所_都道府県 = adoObj.GetString("歯科医_都道府県")
            .歯科医_住所_市区町村 = adoObj.GetString("歯科医_市区町村")
            .歯科医_住所_その他1 = adoObj.GetString("歯科医_住所")
            .歯科医_住所 = .歯科医_住所_都道府県 & .歯科医_住所_市区町村 & .歯科医_住所_その他1
            .歯科医_TEL = adoObj.GetString("歯科医_TEL")
            .歯科医_FAX = adoObj.GetString("歯科医_FAX")

            .薬局_担当者名 = adoObj.GetString("薬局_担当者名")
            .薬局_薬局名 = adoObj.GetString("薬局_薬局名")
            .薬局_郵便番号 = adoObj.GetString("薬局_郵便番号")
            .薬局_住所_都道府県 = adoObj.GetString("薬局_都道府県")
            .薬局_住所_市区町村 = adoObj.GetString("薬局_市区町村")
            .薬局_住所_その他1 = adoObj.GetString("薬局_住所")
            .薬局_住所 = .薬局_住所_都道府県 & .薬局_住所_市区町村 & .薬局_住所_その他1
            .薬局_TEL = adoObj.GetString("薬局_TEL")
            .薬局_FAX = adoObj.GetString("薬局_FAX")

            .医療情報3_氏名 = adoObj.GetString("医療情報3_氏名")
            .医療情報3_病院名 = adoObj.GetString("医療情報3_病院名")
            .医療情報3_病院科名 = adoObj.GetString("医療情報3_科名")
            .医療情報3_郵便番号 = adoObj.GetString("医療情報3_郵便番号")
            .医療情報3_住所_都道府県 = adoObj.GetString("医療情報3_都道府県")
            .医療情報3_住所_市区町村 = adoObj.GetString("医療情報3_市区町村")
            .医療情報3_住所_その他1 = adoObj.GetString("医療情報3_住所")
            .医療情報3_住所_その他2 = adoObj.GetString("医療情報3_住所2")
            .医療情報3_住所 = .医療情報3_住所_都道府県 & .医療情報3_住所_市区町村 & .医療情報3_住所_その他1 & .医療情報3_住所_その他2
            .医療情報3_TEL = adoObj.GetString("医療情報3_TEL")
            .医療情報3_FAX = adoObj.GetString("医療情報3_FAX")

            .請求書_送付先 = adoObj.GetString("請求書住所区分")

            .支払方法 = adoObj.GetString("支払方法")
            .支払方法_その他 = adoObj.GetString("支払方法_その他")

            .引落とし銀行番号 = adoObj.GetString("引落とし銀行番号")
            .引落とし銀行名 = adoObj.GetString("引落とし銀行名")
            .引落とし銀行支店番号 = adoObj.GetString("引落とし銀行支店番号")
            .引落とし銀行支店名 = adoObj.GetString("引落とし銀行支店名")
            .預金科目 = adoObj.GetString("預金科目")
            .口座番号 = adoObj.GetString("口座番号")
            .預金者名 = adoObj.GetString("預金者名")
            .顧客番号 = adoObj.GetString("顧客番号")
            .新規コード = adoObj.GetString("新規コード")
            .口座振替_開始日 = adoObj.GetDate("口座振替_開始日")
            .口座振替_終了日 = adoObj.GetDate("口座振替_終了日")
            .引落し必須項目チェックなし = adoObj.GetBoolean("引落し必須項目チェックなし")

            .引落とし銀行名_カナ = adoObj.GetString("引落とし銀行名_カナ")
            .引落とし銀行支店名_カナ = adoObj.GetString("引落とし銀行支店名_カナ")
            .預金者名_カナ = adoObj.GetString("預金者名_カナ")

            .写真データKey = adoObj.GetString("写真データKey")

            .TantosyaId = adoObj.GetString("担当者コード_利用者")
            .TantosyaSimei = adoObj.GetString("担当者名")
            ' The staff name from MakeSqlText is surname, space, given name; a space at position 1
            ' or no space at all keeps the whole string as TantosyaMei.
            If InStr(.TantosyaSimei, " ") > 1 Then
                .TantosyaMei = Mid(.TantosyaSimei, 1, InStr(.TantosyaSimei, " ") - 1)
            Else
                .TantosyaMei = .TantosyaSimei
            End If
            .TantosyaSenmoninNo = adoObj.GetString("担当者専門員番号_利用者")

            .serviceKaisiBi = adoObj.GetDate("サービス開始日")
            .ServiceSyuryoBi = adoObj.GetDate("サービス終了日")
            .serviceSyuryoRiyu = adoObj.GetString("サービス終了理由")

            .S14_TaiinBi = adoObj.GetDate("実績14_退院日")
            .S16_TaiinBi = adoObj.GetDate("実績16_退院日")


            .SisetuNyusyoBi = adoObj.GetDate("施設入所_年月日")
            .SisetuTaisyoBi = adoObj.GetDate("施設退所_年月日")

            .TokuyoKyojuSyurui = adoObj.GetString("詳細_老人福祉施設_居住の種類")

            .TokuyoKyusoti = adoObj.GetString("旧措置入所者")
            .TokuyoTaisyoGoJokyo = adoObj.GetString("退所後の状況")

            .制度改正直前の短期入所利用_日数 = mAdo.Null2Int(adoObj.GetInt("制度改正直前の短期入所利用_日数"))

            .A_認定調査_最新作成番号 = mAdo.Null2Int(adoObj.GetInt("認定調査_最新作成番号"))
            .A_認定調査_最新作成日 = adoObj.GetDate("認定調査_最新作成日")
            .A_簡易アセスメント_最新作成番号 = mAdo.Null2Int(adoObj.GetInt("簡易アセスメント_最新作成番号"))
            .A_簡易アセスメント_最新作成日 = adoObj.GetDate("簡易アセスメント_最新作成日")
            .A_ガイドライン_最新作成番号 = mAdo.Null2Int(adoObj.GetInt("ガイドライン_最新作成番号"))
            .A_ガイドライン_最新作成日 = adoObj.GetDate("ガイドライン_最新作成日")
            .A_ガイドライン_認定調査作成番号 = mAdo.Null2Int(adoObj.GetInt("ガイドライン_認定調査作成番号"))
            .A_ガイドライン_認定調査実施日 = adoObj.GetDate("ガイドライン_認定調査実施日")
            .A_包括的自立支援プログラム_最新作成番号 = mAdo.Null2Int(adoObj.GetInt("包括的自立支援プログラム_最新作成番号"))
            .A_包括的自立支援プログラム_最終更新日 = adoObj.GetDate("包括的自立支援プログラム_最終更新日")

            .K_基本調査票_最新作成日 = adoObj.GetDate("基本調査票_最終更新日")
            .K_基本調査票_最新作成番号 = mAdo.Null2Int(adoObj.GetInt("基本調査票_最新作成番号"))
            .K_サービス計画書_最新作成日 = adoObj.GetDate("サービス計画書_最新作成日")
            .K_サービス計画書_最新作成番号 = mAdo.Null2Int(adoObj.GetInt("サービス計画書_最新作成番号"))
            .K_会議要点_最新作成日 = adoObj.GetDate("会議要点_最新作成日")
            .K_会議要点_回数 = mAdo.Null2Int(adoObj.GetInt("会議要点_回数"))
            .K_照会内容_最新作成日 = adoObj.GetDate("照会内容_最新作成日")
            .K_照会内容_回数 = mAdo.Null2Int(adoObj.GetInt("照会内容_回数"))
            .K_モニタリング_最新作成日 = adoObj.GetDate("サービス計画書_モニタリング_最終更新日")
            .K_モニタリング_回数 = mAdo.Null2Int(adoObj.GetInt("サービス計画書_モニタリング_回数"))
            .K_評価表_最新作成日 = adoObj.GetDate("評価表_最新作成日")
            .K_評価表_回数 = mAdo.Null2Int(adoObj.GetInt("評価表_回数"))
            .K_予防S計画書_最新作成日 = adoObj.GetDate("サービス計画書_予防_作成日")
            .K_予防S計画書_最新作成番号 = mAdo.Null2Int(adoObj.GetInt("サービス計画書_予防_作成番号"))
            .K_予防評価表_最新作成日 = adoObj.GetDate("サービス計画書_予防_7_最終更新日")
            .K_利用申し込み_最新作成日 = adoObj.GetDate("利用申し込み_最新作成日")
            .K_利用申し込み_回数 = mAdo.Null2Int(adoObj.GetInt("利用申し込み_回数"))
            .K_経過記録_最新作成日 = adoObj.GetDate("サービス計画書_支援経過_最終更新日")
            .K_経過記録_回数 = mAdo.Null2Int(adoObj.GetInt("サービス計画書_支援経過_回数"))
            .K_注意事項_最新作成日 = adoObj.GetDate("注意事項_最新作成日")
            .K_注意事項_回数 = mAdo.Null2Int(adoObj.GetInt("注意事項_回数"))
            .K_報告連絡_最新作成日 = adoObj.GetDate("報告連絡_最新作成日")
            .K_報告連絡_回数 = mAdo.Null2Int(adoObj.GetInt("報告連絡_回数"))
            .K_訪問介護計画書_最新作成日 = adoObj.GetDate("訪問介護計画書_最終更新日")
            .K_訪問介護計画書_最新作成番号 = mAdo.Null2Int(adoObj.GetInt("訪問介護計画書_最新作成番号"))

            .K_訪問看護計画書_最新作成番号 = mAdo.Null2Int(adoObj.GetInt("訪問看護計画書_最新作成番号"))
            .K_訪問看護計画書_最新作成日 = adoObj.GetDate("訪問看護計画書_最終更新日")
            .K_訪問看護計画書Renew_登録数 = mAdo.Null2Int(adoObj.GetInt("訪問看護計画書Renew_登録数"))
            .K_訪問看護報告書_登録数 = mAdo.Null2Int(adoObj.GetInt("訪問看護報告書_登録数"))
            .K_訪問看護指示書_登録数 = mAdo.Null2Int(adoObj.GetInt("訪問看護指示書_登録数"))
            .K_訪問看護記録書Ⅰ_登録数 = mAdo.Null2Int(adoObj.GetInt("訪問看護記録書Ⅰ_登録数"))
            .K_訪問看護記録書Ⅱ_登録数 = mAdo.Null2Int(adoObj.GetInt("訪問看護記録書Ⅱ_登録数"))
            .K_訪問看護情報提供書_登録数 = mAdo.Null2Int(adoObj.GetInt("訪問看護情報提供書_登録数"))
            .K_訪問看護計画書Renew_最新作成日 = adoObj.GetDate("訪問看護計画書Renew_最終更新日")
            .K_訪問看護報告書_最新作成日 = adoObj.GetDate("訪問看護報告書_最終更新日")
            .K_訪問看護指示書_最新作成日 = adoObj.GetDate("訪問看護指示書_最終更新日")
            .K_訪問看護記録書Ⅰ_最新作成日 = adoObj.GetDate("訪問看護記録書Ⅰ_最終更新日")
            .K_訪問看護記録書Ⅱ_最新作成日 = adoObj.GetDate("訪問看護記録書Ⅱ_最終更新日")
            .K_訪問看護情報提供書_最新作成日 = adoObj.GetDate("訪問看護情報提供書_最終更新日")

            .K_訪問看護指示書_最新期間_開始日 = adoObj.GetDate("訪問看護指示書_最新期間_開始日")
            .K_訪問看護指示書_最新期間_終了日 = adoObj.GetDate("訪問看護指示書_最新期間_終了日")
            .K_訪問看護指示書_最新期間_開始日_特別 = adoObj.GetDate("訪問看護指示書_最新期間_開始日_特別")
            .K_訪問看護指示書_最新期間_終了日_特別 = adoObj.GetDate("訪問看護指示書_最新期間_終了日_特別")

            .提供サービス計画_訪問看護_指示書紐付け可能 = adoObj.GetBoolean("提供サービス計画_訪問看護_指示書紐付け可能")

            .K_通所介護計画書_最新作成日 = adoObj.GetDate("通所介護計画書_最終更新日")
            .K_通所介護計画書_最新作成番号 = mAdo.Null2Int(adoObj.GetInt("通所介護計画書_最新作成番号"))
            .K_H27通所介護計画書_最新作成日 = adoObj.GetDate("H27_通所介護計画書_最新作成日")
            .K_H27通所介護計画書_最新評価日 = adoObj.GetDate("H27_通所介護計画書_最新評価日")
            .K_H27通所介護計画書_最新評価番号 = mAdo.Null2Int(adoObj.GetInt("H27_通所介護計画書_最新評価番号"))
            .K_H27機能訓練計画書_最新作成日 = adoObj.GetDate("H27_機能訓練計画書_最新作成日")
            .K_H27機能訓練計画書_最新評価日 = adoObj.GetDate("H27_機能訓練計画書_最新評価日")
            .K_H27機能訓練計画書_最新評価番号 = adoObj.GetInt("H27_機能訓練計画書_最新評価番号")

            .K_H27通所介護計画書_計画書番号 = mAdo.Null2Int(adoObj.GetInt("H27_通所介護計画書_最新作成番号"))
            .K_H27通所介護計画書_設定日 = adoObj.GetDate("H27_通所介護計画書_短期目標設定日")
            .K_H27通所介護計画書_達成日 = adoObj.GetDate("H27_通所介護計画書_短期目標達成予定日")
            .K_H27機能訓練計画書_加算1_計画書番号 = mAdo.Null2Int(adoObj.GetInt("H27_機能訓練計画書加算1_最新作成番号"))
            .K_H27機能訓練計画書_加算1_設定日 = adoObj.GetDate("H27_機能訓練計画書加算1_短期目標設定日")
            .K_H27機能訓練計画書_加算1_達成日 = adoObj.GetDate("H27_機能訓練計画書加算1_短期目標達成予定日")
            .K_H27機能訓練計画書_加算2_計画書番号 = mAdo.Null2Int(adoObj.GetInt("H27_機能訓練計画書加算2_最新作成番号"))
            .K_H27機能訓練計画書_加算2_設定日 = adoObj.GetDate("H27_機能訓練計画書加算2_短期目標設定日")
            .K_H27機能訓練計画書_加算2_達成日 = adoObj.GetDate("H27_機能訓練計画書加算2_短期目標達成予定日")

            .K_通所リハビリ計画書_最新作成日 = adoObj.GetDate("通所リハビリ計画書_最終更新日")
            .K_通所リハビリ計画書_最新作成番号 = mAdo.Null2Int(adoObj.GetInt("通所リハビリ計画書_最新作成番号"))

            .K_提供_経過記録_最新作成日 = adoObj.GetDate("提供_支援経過_最終更新日")
            .K_提供_経過記録_回数 = mAdo.Null2Int(adoObj.GetInt("提供_支援経過_回数"))
            .リハビリ計画_最終更新日 = adoObj.GetDate("リハビリ計画_最終更新日")
            .リハビリ計画_最新作成番号 = mAdo.Null2Int(adoObj.GetInt("リハビリ計画_最新作成番号"))
            .主治医意見書_最新作成番号 = mAdo.Null2Int(adoObj.GetInt("主治医意見書_最新作成番号"))
            .主治医意見書_最新作成日 = adoObj.GetDate("主治医意見書_最新作成日")
            .K_居住_経過記録_最新作成日 = adoObj.GetDate("居住_経過記録_最新作成日")
            .K_居住_経過記録_回数 = mAdo.Null2Int(adoObj.GetInt("居住_経過記録_回数"))

            .K_福祉用具貸与計画書_最新作成番号 = mAdo.Null2Int(adoObj.GetInt("福祉用具貸与計画書_最新作成番号"))
            .K_福祉用具貸与計画書_最新作成日 = adoObj.GetDate("福祉用具貸与計画書_最新作成日")


            ' Each array starts with one Nothing element at index 0, so UBound is 0 and the Add*
            ' helpers append from index 1; cards cached earlier are discarded.
            hokensyoData = New cCashHokensyo(0) {}
            hokensyoData_Iryo = New cデータ_利用者_医療保険_被保(0) {}
            KohiData_Iryo = New cデータ_利用者_医療保険_公費(0) {}
            ' Special resident burden period from the computed columns of MakeSqlText.
            .SaisinFutan4_Tokutei_KaisiBi = adoObj.GetDate("特定入所者_開始日付")
            .SaisinFutan4_Tokutei_SyuryoBi = adoObj.GetDate("特定入所者_終了日付")

            ' The transfer and bank columns are read a second time into the older-named fields.
            .KozaFurikaeKubun = adoObj.GetString("口座振替区分")
            .KozaFurikaeKaisiBi = adoObj.GetDate("口座振替_開始日")
            .KozaFurikaeSyuryoBi = adoObj.GetDate("口座振替_終了日")
            .BankNo = adoObj.GetString("引落とし銀行番号")
            .BankMei = adoObj.GetString("引落とし銀行名")
            .BankSitenNo = adoObj.GetString("引落とし銀行支店番号")
            .BankSitenMei = adoObj.GetString("引落とし銀行支店名")
            .Kamoku = adoObj.GetString("預金科目")
            .KozaNo = adoObj.GetString("口座番号")
            .YokinsyaMei = adoObj.GetString("預金者名")
            .BankSinkiCode = adoObj.GetString("新規コード")
            .KokyakuNo = adoObj.GetString("顧客番号")
        End With

    End Sub

    ''' <summary>
    ''' Returns the first card in array order whose period overlaps kaisiBi to syuryoBi, both ends
    ''' inclusive, or a new empty cCashHokensyo when none does, so it does not return Nothing. The
    ''' period is the display period, each end falling back to the certified date when unset. Cards
    ''' whose start and end both equal the far-future date are ignored. With cards loaded newest
    ''' start first, the newest overlapping card wins.
    ''' </summary>
    Public Function Get指定期間内のHokensyoInf(ByVal kaisiBi As Date, ByVal syuryoBi As Date) As cCashHokensyo
        Dim kaisi As Date, syuryo As Date
        Dim i As Integer

        For i = 1 To UBound(hokensyoData)
            kaisi = hokensyoData(i).hyojiKaisiBi
            If isNullDate(kaisi.ToString()) Then kaisi = hokensyoData(i).kaisiBi(False)
            syuryo = hokensyoData(i).hyojiSyuryoBi
            If isNullDate(syuryo.ToString()) Then syuryo = hokensyoData(i).syuryoBi(False)

            If kaisi <> DateJp.CDate(#12/31/2099#) OrElse syuryo <> DateJp.CDate(#12/31/2099#) Then
                ' Overlap test: the card starts no later than the range ends and ends no earlier
                ' than the range starts.
                If kaisi <= syuryoBi AndAlso kaisiBi <= syuryo Then
                    Return hokensyoData(i)
                End If
                If kaisiBi <= kaisi AndAlso kaisi <= syuryoBi AndAlso kaisiBi <= syuryo AndAlso syuryo <= syuryoBi Then
                    Return hokensyoData(i)
                End If
            End If
        Next

        Return New cCashHokensyo
    End Function

    ''' <summary>
    ''' True when a card has exactly this start, end and care level, using display dates with
    ''' certified ones as fallback, the same way LoadData_Hiho derives its arguments. Cards with
    ''' both ends at the far-future date never match.
    ''' </summary>
    Public Function Is同一期間の保険証有り(ByVal kaisiBi As Date, ByVal syuryoBi As Date, ByVal Yokaigodo As String) As Boolean
        Dim ret As Boolean
        Dim i As Integer
        Dim kaisi As Date, syuryo As Date

        For i = 1 To UBound(hokensyoData)
            kaisi = hokensyoData(i).hyojiKaisiBi
            If isNullDate(kaisi.ToString()) Then kaisi = hokensyoData(i).kaisiBi(False)
            syuryo = hokensyoData(i).hyojiSyuryoBi
            If isNullDate(syuryo.ToString()) Then syuryo = hokensyoData(i).syuryoBi(False)

            If Not (kaisi = DateJp.CDate(#12/31/2099#) And syuryo = DateJp.CDate(#12/31/2099#)) And kaisi = kaisiBi And syuryo = syuryoBi And hokensyoData(i).Yokaigodo = Yokaigodo Then
                ret = True
                Exit For
            End If
        Next

        Return ret
    End Function

    ''' <summary>
    ''' Grows hokensyoData by one with ReDim Preserve and returns the new card. The array must
    ''' already exist, which LoadData_Ado ensures; each append copies the whole array.
    ''' </summary>
    Public Function AddHokensyoInf() As cCashHokensyo
        Dim n As Integer = UBound(hokensyoData) + 1
        ReDim Preserve hokensyoData(n)
        hokensyoData(n) = New cCashHokensyo
        Return hokensyoData(n)
    End Function

    ''' <summary>
    ''' Returns a detached copy of the card valid at siteiBi with derived fields filled: current
    ''' restriction, chosen support office, office of the day, care-level flags, other-office flag
    ''' and colour; a new empty card when none is valid. siteiBi defaults to today and the test
    ''' point kijunBi is the month end unless isDay is True. Cards are taken in array order, newest
    ''' start first, and each card's effective end is cut so it does not run past the next newer
    ''' card. Passing the far-future date as siteiBi returns the first card not skipped.
    ''' </summary>
    Public Overridable Function GetHokensyoInf(Optional ByVal siteiBi As Date = Nothing, Optional ByVal isDay As Boolean = False, Optional ByVal 対象外_データ_更新キー As String = "") As cCashHokensyo
        Dim yukoSyuryoBi As Date
        If isNullDate(siteiBi) Then siteiBi = CDate(fc.d日付関係.西暦YMD(fc.d日付関係.当日(False)))

        Dim kijunBi As Date
        If Not isDay Then
            kijunBi = fc.d日付関係.月末(siteiBi)
        Else
            kijunBi = siteiBi
        End If

        Dim hoken As cCashHokensyo
        Dim isMaxDate As Boolean = False
        ' Comparing formatted dates ignores the time of day.
        If fc.d日付関係.西暦YMD(siteiBi) = fc.d日付関係.西暦YMD(#12/31/2099#) Then isMaxDate = True

        If hokensyoData Is Nothing Then
            Return New cCashHokensyo
        End If

        ' yukoSyuryoBi carries the newer card's start into the next iteration; it starts at the
        ' far-future date so the newest card is not cut.
        If UBound(hokensyoData) > 0 Then yukoSyuryoBi = DateJp.CDate(#12/31/2099#)

        Dim i As Integer
        Dim kaisi As Date, syuryo As Date
        Dim isItaku As Boolean
        Dim jisyaNo43, jisyaNoShien, jisyaMei, jigyosyoMei, jisyaKey, jigyosyoKey, kyufuJisyaMei, kyufuJisyaNo, kyufuJisyaKey As String

        For i = 1 To UBound(hokensyoData)
            kaisi = hokensyoData(i).kaisiBi(True)
            syuryo = hokensyoData(i).syuryoBi(True)

            If "予防 太郎" = simei Then
                i = i
            End If

            ' Excluding one update key returns the card that applies when that record is left out.
            If "" <> 対象外_データ_更新キー AndAlso hokensyoData(i).更新キー = 対象外_データ_更新キー Then
                Continue For
            End If

            ' Such cards neither match nor move yukoSyuryoBi, because Continue For skips the
            ' assignment at the end of the loop body.
            If kaisi = DateJp.CDate(#12/31/2099#) AndAlso syuryo = DateJp.CDate(#12/31/2099#) Then
                Continue For
            End If

            ' Effective end: a card ending after yukoSyuryoBi is cut to the day before it;
            ' otherwise its own end is used, so a card ending exactly on the newer card's start
            ' day keeps that day. Example: a newer card starting on the 1st gives DateSerial a day
            ' of 0, which rolls back to the last day of the previous month.
            If yukoSyuryoBi < syuryo Then
                yukoSyuryoBi = DateSerial(fc.d日付関係.西暦Y_Int(yukoSyuryoBi), fc.d日付関係.西暦M_Int(yukoSyuryoBi), fc.d日付関係.日付D_Int(yukoSyuryoBi) - 1)
            Else
                yukoSyuryoBi = syuryo
            End If

            ' A match needs the card start on or before kijunBi and kijunBi on or before 23:59:59
            ' of the effective end; isMaxDate bypasses the test.
            If isMaxDate Or (kaisi <= kijunBi AndAlso kijunBi <= DateJp.CDate(Format(fc.d日付関係.西暦YMD(yukoSyuryoBi) & " 23:59:59", ""))) Then
                hoken = New cCashHokensyo
                ' 指定年月 records the first day of the requested month.
                hoken.指定年月 = fc.d日付関係.月初(siteiBi)
                hoken.更新キー = hokensyoData(i).更新キー
                hoken.PK_Hokensyo = hokensyoData(i).PK_Hokensyo
                hoken.kaisiBi(False) = kaisi
                hoken.syuryoBi(False) = syuryo
                hoken.hyojiKaisiBi = hokensyoData(i).hyojiKaisiBi
                hoken.hyojiSyuryoBi = hokensyoData(i).hyojiSyuryoBi
                hoken.保険者番号が異なるときの_認定の有効期間_開始日 = hokensyoData(i).保険者番号が異なるときの_認定の有効期間_開始日
                hoken.保険者番号が異なるときの_認定の有効期間_終了日 = hokensyoData(i).保険者番号が異なるときの_認定の有効期間_終了日
                hoken.HokatuJigyosyoNo = hokensyoData(i).HokatuJigyosyoNo
                hoken.HokatuSemonninNo = hokensyoData(i).HokatuSemonninNo
                hoken.HokensyaNo = hokensyoData(i).HokensyaNo
                hoken.HihoNo = hokensyoData(i).HihoNo
                hoken.Yokaigodo = hokensyoData(i).Yokaigodo
                hoken.SinseiKubun = hokensyoData(i).SinseiKubun
                hoken.NinteiBi = hokensyoData(i).NinteiBi
                hoken.Sinsakai = hokensyoData(i).Sinsakai
                hoken.認知症 = hokensyoData(i).認知症
                hoken.Syuruibetu_ServiceSyurui_1 = hokensyoData(i).Syuruibetu_ServiceSyurui_1
                hoken.Syuruibetu_GendoGaku_1 = hokensyoData(i).Syuruibetu_GendoGaku_1
                hoken.Syuruibetu_ServiceSyurui_2 = hokensyoData(i).Syuruibetu_ServiceSyurui_2
                hoken.Syuruibetu_GendoGaku_2 = hokensyoData(i).Syuruibetu_GendoGaku_2
                hoken.Syuruibetu_ServiceSyurui_3 = hokensyoData(i).Syuruibetu_ServiceSyurui_3
                hoken.Syuruibetu_GendoGaku_3 = hokensyoData(i).Syuruibetu_GendoGaku_3
                hoken.KyufuSeigen_Kubun_1 = hokensyoData(i).KyufuSeigen_Kubun_1
                hoken.KyufuSeigen_KaisiBi_1 = hokensyoData(i).KyufuSeigen_KaisiBi_1
                hoken.KyufuSeigen_SyuryoBi_1 = hokensyoData(i).KyufuSeigen_SyuryoBi_1
                hoken.kyufuSeigen_KyufuRitu_1 = hokensyoData(i).kyufuSeigen_KyufuRitu_1
                hoken.KyufuSeigen_Kubun_2 = hokensyoData(i).KyufuSeigen_Kubun_2
                hoken.KyufuSeigen_KaisiBi_2 = hokensyoData(i).KyufuSeigen_KaisiBi_2
                hoken.KyufuSeigen_SyuryoBi_2 = hokensyoData(i).KyufuSeigen_SyuryoBi_2
                hoken.kyufuSeigen_KyufuRitu_2 = hokensyoData(i).kyufuSeigen_KyufuRitu_2
                hoken.KyufuSeigen_Kubun_3 = hokensyoData(i).KyufuSeigen_Kubun_3
                hoken.KyufuSeigen_KaisiBi_3 = hokensyoData(i).KyufuSeigen_KaisiBi_3
                hoken.KyufuSeigen_SyuryoBi_3 = hokensyoData(i).KyufuSeigen_SyuryoBi_3
                hoken.kyufuSeigen_KyufuRitu_3 = hokensyoData(i).kyufuSeigen_KyufuRitu_3

                '指定日の給付制限
                If Not isNullDate(hoken.KyufuSeigen_KaisiBi_1) AndAlso hoken.KyufuSeigen_KaisiBi_1 <= kijunBi Then
                    ' Each of the three restriction slots applies when it has started by kijunBi
                    ' and has no end or ends on or after kijunBi; later slots override earlier
                    ' ones. Dates and rate are copied only when the kind contains 減額, so other
                    ' kinds set just the kind.
                    If isNullDate(hoken.KyufuSeigen_SyuryoBi_1) OrElse kijunBi <= DateJp.CDate(Format(fc.d日付関係.西暦YMD(hoken.KyufuSeigen_SyuryoBi_1) & " 23:59:59", "")) Then
                        hoken.SiteiKyufuSeigen_Kubun = hokensyoData(i).KyufuSeigen_Kubun_1
                        If InStr(hoken.SiteiKyufuSeigen_Kubun, "減額") > 0 Then
                            hoken.SiteiKyufuSeigen_KaisiBi = hokensyoData(i).KyufuSeigen_KaisiBi_1
                            hoken.SiteiKyufuSeigen_SyuryoBi = hokensyoData(i).KyufuSeigen_SyuryoBi_1
                            hoken.SiteikyufuSeigen_KyufuRitu = hokensyoData(i).kyufuSeigen_KyufuRitu_1
                        End If
                    End If
                End If
                If Not isNullDate(hoken.KyufuSeigen_KaisiBi_2) AndAlso hoken.KyufuSeigen_KaisiBi_2 <= kijunBi Then
                    If isNullDate(hoken.KyufuSeigen_SyuryoBi_2) OrElse kijunBi <= DateJp.CDate(Format(fc.d日付関係.西暦YMD(hoken.KyufuSeigen_SyuryoBi_2) & " 23:59:59", "")) Then
                        hoken.SiteiKyufuSeigen_Kubun = hokensyoData(i).KyufuSeigen_Kubun_2
                        If InStr(hoken.SiteiKyufuSeigen_Kubun, "減額") > 0 Then
                            hoken.SiteiKyufuSeigen_KaisiBi = hokensyoData(i).KyufuSeigen_KaisiBi_2
                            hoken.SiteiKyufuSeigen_SyuryoBi = hokensyoData(i).KyufuSeigen_SyuryoBi_2
                            hoken.SiteikyufuSeigen_KyufuRitu = hokensyoData(i).kyufuSeigen_KyufuRitu_2
                        End If
                    End If
                End If
                If Not isNullDate(hoken.KyufuSeigen_KaisiBi_3) AndAlso hoken.KyufuSeigen_KaisiBi_3 <= kijunBi Then
                    If isNullDate(hoken.KyufuSeigen_SyuryoBi_3) OrElse kijunBi <= DateJp.CDate(Format(fc.d日付関係.西暦YMD(hoken.KyufuSeigen_SyuryoBi_3) & " 23:59:59", "")) Then
                        hoken.SiteiKyufuSeigen_Kubun = hokensyoData(i).KyufuSeigen_Kubun_3
                        If InStr(hoken.SiteiKyufuSeigen_Kubun, "減額") > 0 Then
                            hoken.SiteiKyufuSeigen_KaisiBi = hokensyoData(i).KyufuSeigen_KaisiBi_3
                            hoken.SiteiKyufuSeigen_SyuryoBi = hokensyoData(i).KyufuSeigen_SyuryoBi_3
                            hoken.SiteikyufuSeigen_KyufuRitu = hokensyoData(i).kyufuSeigen_KyufuRitu_3
                        End If
                    End If
                End If

                ' After these copies the office for the test point is chosen in the order 3, 2, 1:
                ' a numbered slot filed on or before kijunBi, or any numbered slot when
                ' PropRes.IsTankiNyusyo is True. With no qualifying slot the Sitei fields stay
                ' empty.
                hoken.JigyosyoNo43_Jno_1 = hokensyoData(i).JigyosyoNo43_Jno_1
                hoken.JigyosyoNo43_Tanto_1 = hokensyoData(i).JigyosyoNo43_Tanto_1
                hoken.JigyosyoNo43_KaisiBi_1 = hokensyoData(i).JigyosyoNo43_KaisiBi_1
                hoken.JigyosyoNo43_Jno_2 = hokensyoData(i).JigyosyoNo43_Jno_2
                hoken.JigyosyoNo43_Tanto_2 = hokensyoData(i).JigyosyoNo43_Tanto_2
                hoken.JigyosyoNo43_KaisiBi_2 = hokensyoData(i).JigyosyoNo43_KaisiBi_2
                hoken.JigyosyoNo43_Jno_3 = hokensyoData(i).JigyosyoNo43_Jno_3
                hoken.JigyosyoNo43_Tanto_3 = hokensyoData(i).JigyosyoNo43_Tanto_3
                hoken.JigyosyoNo43_KaisiBi_3 = hokensyoData(i).JigyosyoNo43_KaisiBi_3

                '優先順位 支援事業所 3 2 1
                If hoken.JigyosyoNo43_Jno_3 <> "" AndAlso (PropRes.IsTankiNyusyo OrElse hoken.JigyosyoNo43_KaisiBi_3 <= kijunBi) Then
                    hoken.SiteiJigyosyoNo43_Jno = hoken.JigyosyoNo43_Jno_3
                    hoken.SiteiJigyosyoNo43_Tanto = hoken.JigyosyoNo43_Tanto_3
                    hoken.SiteiJigyosyoNo43_KaisiBi = hoken.JigyosyoNo43_KaisiBi_3
                ElseIf hoken.JigyosyoNo43_Jno_2 <> "" AndAlso (PropRes.IsTankiNyusyo OrElse hoken.JigyosyoNo43_KaisiBi_2 <= kijunBi) Then
                    hoken.SiteiJigyosyoNo43_Jno = hoken.JigyosyoNo43_Jno_2
                    hoken.SiteiJigyosyoNo43_Tanto = hoken.JigyosyoNo43_Tanto_2
                    hoken.SiteiJigyosyoNo43_KaisiBi = hoken.JigyosyoNo43_KaisiBi_2
                ElseIf hoken.JigyosyoNo43_Jno_1 <> "" AndAlso (PropRes.IsTankiNyusyo OrElse hoken.JigyosyoNo43_KaisiBi_1 <= kijunBi) Then
                    hoken.SiteiJigyosyoNo43_Jno = hoken.JigyosyoNo43_Jno_1
                    hoken.SiteiJigyosyoNo43_Tanto = hoken.JigyosyoNo43_Tanto_1
                    hoken.SiteiJigyosyoNo43_KaisiBi = hoken.JigyosyoNo43_KaisiBi_1
                End If

                ' A new HashSet copies the months, so changes on the returned card do not reach
                ' the cached card.
                hoken.小規模多機能系_自社給付管理Months = New HashSet(Of Date)(hokensyoData(i).小規模多機能系_自社給付管理Months)

                '自社給付管理の月は自社の支援事業所
                If Not isDay AndAlso hoken.小規模多機能系_自社給付管理Months.Contains(fc.d日付関係.月初(kijunBi)) Then
                    ' In a self-managed month, meaning isDay is False and kijunBi's month is in
                    ' the set, the slot whose number equals the own office number for the card's
                    ' support kind replaces the date-based choice; with no such slot the earlier
                    ' choice stays.
                    kyufuJisyaKey = ""
                    kyufuJisyaNo = ""
                    kyufuJisyaMei = ""
                    mCashManager.Get自社情報_JigyosyoNo(hoken.getShienJigyosyoServiceNumByKubun(), kyufuJisyaKey, kyufuJisyaNo, kyufuJisyaMei, False, False, "", "")
                    If kyufuJisyaNo = hoken.JigyosyoNo43_Jno_3 Then
                        hoken.SiteiJigyosyoNo43_Jno = hoken.JigyosyoNo43_Jno_3
                        hoken.SiteiJigyosyoNo43_Tanto = hoken.JigyosyoNo43_Tanto_3
                        hoken.SiteiJigyosyoNo43_KaisiBi = hoken.JigyosyoNo43_KaisiBi_3
                    ElseIf kyufuJisyaNo = hoken.JigyosyoNo43_Jno_2 Then
                        hoken.SiteiJigyosyoNo43_Jno = hoken.JigyosyoNo43_Jno_2
                        hoken.SiteiJigyosyoNo43_Tanto = hoken.JigyosyoNo43_Tanto_2
                        hoken.SiteiJigyosyoNo43_KaisiBi = hoken.JigyosyoNo43_KaisiBi_2
                    ElseIf kyufuJisyaNo = hoken.JigyosyoNo43_Jno_1 Then
                        hoken.SiteiJigyosyoNo43_Jno = hoken.JigyosyoNo43_Jno_1
                        hoken.SiteiJigyosyoNo43_Tanto = hoken.JigyosyoNo43_Tanto_1
                        hoken.SiteiJigyosyoNo43_KaisiBi = hoken.JigyosyoNo43_KaisiBi_1
                    End If
                End If

                '指定日の居宅支援事業所
                If hoken.JigyosyoNo43_Jno_3 <> "" AndAlso (PropRes.IsTankiNyusyo OrElse hoken.JigyosyoNo43_KaisiBi_3 <= siteiBi) Then
                    ' The office of the day follows the same 3-2-1 rule but compares filing dates
                    ' with siteiBi itself, so with isDay False it can differ from the office
                    ' chosen at month end.
                    hoken.指定日の居宅支援事業所番号 = hoken.JigyosyoNo43_Jno_3
                ElseIf hoken.JigyosyoNo43_Jno_2 <> "" AndAlso (PropRes.IsTankiNyusyo OrElse hoken.JigyosyoNo43_KaisiBi_2 <= siteiBi) Then
                    hoken.指定日の居宅支援事業所番号 = hoken.JigyosyoNo43_Jno_2
                ElseIf hoken.JigyosyoNo43_Jno_1 <> "" AndAlso (PropRes.IsTankiNyusyo OrElse hoken.JigyosyoNo43_KaisiBi_1 <= siteiBi) Then
                    hoken.指定日の居宅支援事業所番号 = hoken.JigyosyoNo43_Jno_1
                End If

                ' IsYobo is set for 要支援１ and 要支援２, and IsJigyoTaisyo for 事業対象者.
                If hoken.Yokaigodo = "要支援１" Or hoken.Yokaigodo = "要支援２" Then hoken.IsYobo = True
                If hoken.Yokaigodo = "事業対象者" Then hoken.IsJigyoTaisyo = True

                ' The other-office flag starts cleared with a white colour. If the own 43 office
                ' number is missing or differs from the chosen office, the own number for the
                ' card's support kind is fetched; a delegated office on a 予防 or 事業 card leaves the
                ' card unflagged, otherwise a non-empty chosen office differing from that number
                ' is flagged and coloured by mComSub.Get_居宅介護支援_Color.
                hoken.TajigyosyoColor = Color.White
                jisyaKey = ""
                jisyaNo43 = ""
                jisyaNoShien = ""
                jisyaMei = ""
                mCashManager.Get自社情報_JigyosyoNo("43", jisyaKey, jisyaNo43, jisyaMei, False, False, "", "")
                jigyosyoKey = ""
                jigyosyoMei = ""
                mCashManager.Get_サービス事業所情報_JigyosyoNo(hoken.getShienJigyosyoServiceNumByKubun(), hoken.SiteiJigyosyoNo43_Jno, jigyosyoKey, jigyosyoMei, False, "", "", True)
                ' 委託先 is read from the detail of the chosen office, fetched by the key found just
                ' above.
                isItaku = mCashManager.Get_サービス事業所情報_PK_Key(jigyosyoKey).詳細_介護予防居宅介護支援_委託先
                If jisyaNo43 = "" Or jisyaNo43 <> hoken.SiteiJigyosyoNo43_Jno Then
                    mCashManager.Get自社情報_JigyosyoNo(hoken.getShienJigyosyoServiceNumByKubun(), jisyaKey, jisyaNoShien, jisyaMei, False, False, "", "")
                    If isItaku AndAlso hoken.IsYoboOrJigyo Then
                        isItaku = isItaku
                    Else
                        If jisyaNoShien = "" Or jisyaNoShien <> hoken.SiteiJigyosyoNo43_Jno Then
                            If hoken.SiteiJigyosyoNo43_Jno <> "" Then
                                hoken.IsTajigyosyo = True
                                hoken.TajigyosyoColor = mComSub.Get_居宅介護支援_Color(hoken.SiteiJigyosyoNo43_Jno, jisyaNo43, jisyaNoShien)
                            End If
                        End If
                    End If
                End If
                Return hoken
            End If

            ' Becomes the cut point for the next, older card; skipped cards never reach this line.
            yukoSyuryoBi = kaisi
        Next

        Return New cCashHokensyo
    End Function

    ''' <summary>
    ''' Returns the medical public-expense items for a month or range, turning the Nothing that
    ''' GetKohiInf_IryoN returns for no items into an empty list. An unset 終了日 selects the whole
    ''' month of 開始日.
    ''' </summary>
    Public Function Get医療公費_n件分リスト(ByVal 開始日 As Date, Optional ByVal 終了日 As Date = Nothing) As List(Of cデータ_利用者_医療保険_公費)
        Dim list As List(Of cデータ_利用者_医療保険_公費) = GetKohiInf_IryoN(開始日, 終了日, 190001)
        If list Is Nothing Then list = New List(Of cデータ_利用者_医療保険_公費)
        Return list
    End Function

    ''' <summary>
    ''' Reads the user's public-expense rows straight from the database, oldest start first, loads
    ''' each row's per-service burden amounts, and keeps the rows whose start month is not after the
    ''' target month and whose end month is not before it. i対象年月 defaults to the current month, and
    ''' the user key is quoted with doubled apostrophes.
    ''' </summary>
    Public Shared Function Get公費_ツールチップ用(ByVal iFK_利用者 As String, Optional ByVal i対象年月 As Integer = 0) As List(Of cデータ_利用者_公費)
        Dim list As New List(Of cデータ_利用者_公費)

        If 0 = i対象年月 Then i対象年月 = fc.d日付関係.西暦YM_Int(fc.d日付関係.当日(False))

        For Each ado As cAdo In New SelectAll("M_利用者情報_公費", String.Format(" [FK_利用者] = '{0}'", Replace(iFK_利用者, "'", "''")), "[有効期間_開始] Asc", fc.AdoObj_Seq)
            Dim data As New cデータ_利用者_公費
            ado.Load_1レコード(data, Nothing)
            With data
                .load_利用者負担額_サービス毎()
                ' Compares month integers from 西暦YM_Int, so the day of the month plays no part.
                If fc.d日付関係.西暦YM_Int(.有効期間_開始) <= i対象年月 AndAlso i対象年月 <= fc.d日付関係.西暦YM_Int(.有効期間_終了) Then
                    list.Add(data)
                End If
            End With
        Next

        Return list
    End Function

    ''' <summary>
    ''' True when a medical card overlaps the month of targetDate, otherwise when the first
    ''' public-expense item for that month, in priority order, has a payer number.
    ''' </summary>
    Public Function has医療保険On対象年月(ByVal targetDate As Date) As Boolean
        Dim list As List(Of cデータ_利用者_医療保険_被保)
        Dim ret As Boolean = False

        list = GetHokensyoInf_IryoN(targetDate)
        If 0 < list.Count Then
            ret = True
        Else
            ' Date.MinValue as the end selects the whole month of targetDate.
            Dim kohiList As List(Of cデータ_利用者_医療保険_公費) = Get医療公費_n件分リスト(targetDate, Date.MinValue)
            If 0 < kohiList.Count AndAlso "" <> kohiList(0).公費負担者番号 Then
                ret = True
            End If
        End If

        Return ret
    End Function

    ''' <summary>
    ''' Returns the certification date of the oldest card that started on or before SiteiBi, is not
    ''' 事業対象者, and whose application status from the third character on contains both 認定済 and 新規; an
    ''' unset date when none qualifies. SiteiBi defaults to today.
    ''' </summary>
    Public Function Get初回認定日(ByVal SiteiBi As Date) As Date
        Dim i As Integer
        Dim ninteiBi As Date

        ninteiBi = Nothing
        If isNullDate(SiteiBi) Then SiteiBi = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.当日(False)))

        If hokensyoData Is Nothing Then
            Return ninteiBi
        End If

        ' Walking backwards from the last index visits the oldest-starting cards first, given the
        ' newest-first load order.
        For i = UBound(hokensyoData) To 1 Step -1
            If hokensyoData(i).Yokaigodo = "事業対象者" Then
                Continue For
            End If
            If hokensyoData(i).kaisiBi(False) > SiteiBi Then
                Continue For
            End If
            ' Mid from position 3 ignores the first two characters of the status text.
            If InStr(Mid(hokensyoData(i).SinseiKubun, 3), "認定済") > 0 AndAlso InStr(Mid(hokensyoData(i).SinseiKubun, 3), "新規") > 0 Then
                ninteiBi = hokensyoData(i).NinteiBi
                Exit For
            End If
        Next

        Return ninteiBi
    End Function

    ''' <summary>
    ''' Reads the latest home-care instruction directly from the database, highest plan number first
    ''' and then highest instruction number; with no row the number becomes 0 and the date unset.
    ''' </summary>
    Public Sub LoadData_訪問介護指示書()
        Dim ado As cAdo
        Dim sel As New SelectAll("T_サービス計画_提供_訪問介護指示書", String.Format("[FK_利用者] = '{0}'", Replace(PK_Key, "'", "''")), "[計画書番号] Desc, [指示書番号] Desc", Nothing)

        ado = sel.ElementAtOrDefault(0)
        If ado IsNot Nothing Then
            K_訪問介護指示書_最新作成番号 = ado.GetInt("指示書番号")
            K_訪問介護指示書_最新作成日 = ado.GetDate("作成日")
        Else
            K_訪問介護指示書_最新作成番号 = 0
            K_訪問介護指示書_最新作成日 = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Same lookup for the evaluation sheet, ordered by plan number and then evaluation number.
    ''' </summary>
    Public Sub LoadData_訪問介護評価書()
        Dim ado As cAdo
        Dim sel As New SelectAll("T_サービス計画_提供_訪問介護評価書", String.Format("[FK_利用者] = '{0}'", Replace(PK_Key, "'", "''")), "[計画書番号] Desc, [評価書番号] Desc", Nothing)

        ado = sel.ElementAtOrDefault(0)
        If ado IsNot Nothing Then
            K_訪問介護評価書_最新作成番号 = ado.GetInt("評価書番号")
            K_訪問介護評価書_最新作成日 = ado.GetDate("作成日")
        Else
            K_訪問介護評価書_最新作成番号 = 0
            K_訪問介護評価書_最新作成日 = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Same lookup for the home-care plan, writing the _個別 fields so the values loaded by
    ''' LoadData_Ado stay unchanged.
    ''' </summary>
    Public Sub LoadData_訪問介護計画書()
        Dim ado As cAdo
        Dim sel As New SelectAll("T_サービス計画_提供_訪問介護計画書", String.Format("[FK_利用者] = '{0}'", Replace(PK_Key, "'", "''")), "[計画書番号] Desc", Nothing)

        ado = sel.ElementAtOrDefault(0)
        If ado IsNot Nothing Then
            K_訪問介護計画書_最新作成番号_個別 = ado.GetInt("計画書番号")
            K_訪問介護計画書_最新作成日_個別 = ado.GetDate("作成日")
        Else
            K_訪問介護計画書_最新作成番号_個別 = 0
            K_訪問介護計画書_最新作成日_個別 = Nothing
        End If
    End Sub

    ''' <summary>
    ''' True when a medical card overlaps the month of i指定年月, which defaults to today, or failing
    ''' that when any medical public-expense item does.
    ''' </summary>
    Public Function is医療あり(Optional ByVal i指定年月 As Date = Nothing) As Boolean
        If Date.MinValue = i指定年月 Then i指定年月 = fc.d日付関係.当日(False)

        Dim ret As Boolean
        Dim list As List(Of cデータ_利用者_医療保険_被保) = GetHokensyoInf_IryoN(i指定年月)
        If list Is Nothing OrElse 0 = mAdo.Null2Int(list.Count) Then
            Dim kohiList As List(Of cデータ_利用者_医療保険_公費) = GetKohiInf_IryoN(fc.d日付関係.月初(i指定年月), Date.MinValue, 190001)
            If kohiList Is Nothing OrElse 0 = mAdo.Null2Int(kohiList.Count) Then
                ret = False
            Else
                ret = True
            End If
        Else
            ret = True
        End If

        Return ret
    End Function

    ''' <summary>
    ''' Appends medical insurance cards to the targeted users with the same row walk and user search
    ''' as LoadData_Hiho; rows are sorted by user and newest start first, and rows for users outside
    ''' riyosyaList are skipped. Cards with no end or ending on or after the fixed cutoff in kijunBi
    ''' are read. A card without an end is closed on the day before the start of the previously read
    ''' card of the same user, which is the next newer one. No duplicate check is made.
    ''' </summary>
    Public Shared Function LoadData_Hiho_Iryo(ByVal adoObj As cAdo, ByVal updateRiyosyaIndexList() As Integer, ByVal riyosyaList() As cCashRiyosya) As Integer
        Dim k_pk_key As String
        Dim maeH As cデータ_利用者_医療保険_被保, curH As cデータ_利用者_医療保険_被保
        Dim utiwakeSakujyoYn As Boolean
        Dim kijunBi As Date
        Dim i As Integer
        Dim sb As New StringBuilder
        Dim sqns As New cSqlString
        Dim isOnCash As Boolean
        Dim h As cデータ_利用者_医療保険_被保
        Dim k As String

        For i = 1 To UBound(updateRiyosyaIndexList)
            If Not riyosyaList(updateRiyosyaIndexList(i)) Is Nothing Then
                sqns.Add(riyosyaList(updateRiyosyaIndexList(i)).PK_Key, "'", ",", "")
            End If
        Next

        '期間判定の基準日付
        kijunBi = DateJp.CDate("平成18年4月1日")

        sb.Append(String.Format("Select * From [{0}] {1} (([有効期間_終了] Is Null Or [有効期間_終了] >= '{2}')) {3} Order By [FK_利用者], [有効期間_開始] desc, [有効期間_終了] desc", "M_利用者情報_被保険者証_医療", AdoMakeSqlWhere("", False), fc.d日付関係.西暦YMD(kijunBi), sqns.Text("FK_利用者", True, False)))

        adoObj.GetRs(sb)

        ' maeH is the card appended on the previous matched row; it is not reset per user, but the
        ' FK_利用者 comparison keeps it from linking two users.
        maeH = Nothing
        While adoObj.EOF = False
            k_pk_key = adoObj.GetString("FK_利用者")
            If k_pk_key = "" Then
            Else
                isOnCash = False
                If 0 < i And i <= UBound(riyosyaList) Then
                    If Not riyosyaList(i) Is Nothing Then
                        If k_pk_key = riyosyaList(i).PK_Key Then
                            isOnCash = True
                        End If
                    End If
                End If

                If isOnCash = False Then
                    If 0 < i And utiwakeSakujyoYn Then
                        If Not riyosyaList(i) Is Nothing Then
                            curH = riyosyaList(i).GetHokensyoInf_Iryo(DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.当日(False))), False, "")
                            If Not curH Is Nothing Then
                                riyosyaList(i).TajigyosyoColor = curH.TajigyosyoColor
                            End If
                            If riyosyaList(i).TajigyosyoColor = Color.White Then
                                riyosyaList(i).GyoColor = Color.White
                            End If
                        End If
                    End If

                    utiwakeSakujyoYn = False

                    For i = 1 To UBound(riyosyaList)
                        If Not riyosyaList(i) Is Nothing Then
                            If k_pk_key = riyosyaList(i).PK_Key Then
                                isOnCash = True
                                utiwakeSakujyoYn = True
                                Exit For
                            End If
                        End If
                    Next
                End If

                If isOnCash Then
                    riyosyaList(i).simei = riyosyaList(i).simei
                    k = adoObj.GetString("更新キー")

                    '保険証の追加
                    h = riyosyaList(i).AddHokensyoInf_Iryo()
                    ' The card fills itself from the current row.
                    h.LoadData_Ado(adoObj)

                    '終了日なしの時は、次の保険証の開始日の前日まで
                    If Not maeH Is Nothing Then
                        If h.FK_利用者 = maeH.FK_利用者 Then
                            ' Only a missing end is filled; an explicit end that overlaps the
                            ' newer card is kept.
                            If h.syuryoBi(False) = Date.MinValue Then
                                h.syuryoBi(False) = fc.d日付関係.翌日または前日(maeH.kaisiBi(False), -1)
                            End If
                        End If
                    End If
                    maeH = h
                End If
            End If

            adoObj.MoveNext()
        End While

        ' Finishes the row-colour step for the last user in the rows, which the loop only does on
        ' a key change.
        If 0 < i And utiwakeSakujyoYn Then
            curH = riyosyaList(i).GetHokensyoInf_Iryo(DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.当日(False))), False, "")
            If "" = curH.更新キー Then
                riyosyaList(i).TajigyosyoColor = curH.TajigyosyoColor
            Else

            End If
            If riyosyaList(i).TajigyosyoColor = Color.White Then
                riyosyaList(i).GyoColor = Color.White
            End If
        End If

    End Function

    ''' <summary>
    ''' Same append pattern as AddHokensyoInf, for medical cards.
    ''' </summary>
    Public Function AddHokensyoInf_Iryo() As cデータ_利用者_医療保険_被保
        Dim n As Integer = UBound(hokensyoData_Iryo) + 1
        ReDim Preserve hokensyoData_Iryo(n)
        hokensyoData_Iryo(n) = New cデータ_利用者_医療保険_被保
        Return hokensyoData_Iryo(n)
    End Function

    ''' <summary>
    ''' Returns a copy of the medical card whose period contains siteiBi, which defaults to today,
    ''' or a new empty card; isDay is not used. The first card's cap is the far-future date when it
    ''' has a number and no end, otherwise its own end; each later card is capped at the start of
    ''' the next newer card. A card can be skipped by update key, and passing the far-future date
    ''' returns the first card not skipped.
    ''' </summary>
    Public Function GetHokensyoInf_Iryo(Optional ByVal siteiBi As Date = Nothing, Optional ByVal isDay As Boolean = False, Optional ByVal 対象外_データ_更新キー As String = "") As cデータ_利用者_医療保険_被保
        If isNullDate(siteiBi) Then siteiBi = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.当日(False)))

        Dim hoken As cデータ_利用者_医療保険_被保
        Dim isMaxDate As Boolean = False
        If fc.d日付関係.西暦YMD(siteiBi) = fc.d日付関係.西暦YMD(#12/31/2099#) Then isMaxDate = True

        Dim i As Integer
        Dim yukoSyuryoBi As Date

        If hokensyoData_Iryo Is Nothing Then
            Return New cデータ_利用者_医療保険_被保
        End If

        If UBound(hokensyoData_Iryo) > 0 Then
            If "" <> hokensyoData_Iryo(1).記号_番号 AndAlso isNullDate(hokensyoData_Iryo(1).有効期間_終了) Then
                yukoSyuryoBi = DateJp.CDate(#12/31/2099#)
            Else
                yukoSyuryoBi = hokensyoData_Iryo(1).有効期間_終了
            End If
        End If

        Dim kaisi As Date, syuryo As Date
        Dim jisyaNo43, jisyaNo46, jisyaMei, jisyaKey As String

        For i = 1 To UBound(hokensyoData_Iryo)
            kaisi = hokensyoData_Iryo(i).kaisiBi(True)
            syuryo = hokensyoData_Iryo(i).syuryoBi(True)
            ' A missing end, or one past the cap, is replaced by the cap.
            If isNullDate(syuryo) OrElse syuryo > yukoSyuryoBi Then syuryo = yukoSyuryoBi

            If "" <> 対象外_データ_更新キー AndAlso hokensyoData_Iryo(i).更新キー = 対象外_データ_更新キー Then
                Continue For
            End If

            ' The end is taken to 23:59:59 so a siteiBi with a time on the last day still matches.
            If isMaxDate Or (kaisi <= siteiBi AndAlso siteiBi <= DateJp.CDate(Format(fc.d日付関係.西暦YMD(syuryo) & " 23:59:59", ""))) Then
                hoken = New cデータ_利用者_医療保険_被保
                hoken.更新キー = hokensyoData_Iryo(i).更新キー
                hoken.FK_利用者 = hokensyoData_Iryo(i).FK_利用者
                hoken.PK_被保険者証_医療 = hokensyoData_Iryo(i).PK_被保険者証_医療
                hoken.記号_番号 = hokensyoData_Iryo(i).記号_番号
                hoken.枝番 = hokensyoData_Iryo(i).枝番
                hoken.給付割合 = hokensyoData_Iryo(i).給付割合
                hoken.交付年月日 = hokensyoData_Iryo(i).交付年月日
                hoken.資格取得年月日 = hokensyoData_Iryo(i).資格取得年月日
                hoken.住所_その他 = hokensyoData_Iryo(i).住所_その他
                hoken.住所_その他2 = hokensyoData_Iryo(i).住所_その他2
                hoken.住所_市区町村 = hokensyoData_Iryo(i).住所_市区町村
                hoken.住所_都道府県 = hokensyoData_Iryo(i).住所_都道府県
                hoken.住所_郵便番号 = hokensyoData_Iryo(i).住所_郵便番号
                hoken.保険者番号 = hokensyoData_Iryo(i).保険者番号
                hoken.保険者名 = hokensyoData_Iryo(i).保険者名
                hoken.保険種類 = hokensyoData_Iryo(i).保険種類
                hoken.本人_家族 = hokensyoData_Iryo(i).本人_家族
                hoken.有効期間_開始 = hokensyoData_Iryo(i).有効期間_開始
                hoken.有効期間_終了 = hokensyoData_Iryo(i).有効期間_終了
                hoken.有効期限 = hokensyoData_Iryo(i).有効期限
                hoken.減免_有無 = hokensyoData_Iryo(i).減免_有無
                hoken.減免_金額or割合 = hokensyoData_Iryo(i).減免_金額or割合
                hoken.減免_割or円 = hokensyoData_Iryo(i).減免_割or円
                hoken.減免_免除or猶予 = hokensyoData_Iryo(i).減免_免除or猶予

                hoken.TajigyosyoColor = Color.White
                jisyaKey = ""
                jisyaNo43 = ""
                jisyaNo46 = ""
                jisyaMei = ""
                ' Own office numbers for kinds 43 and 46 are compared with the card's
                ' SiteiJigyosyoNo43_Jno; the card is flagged only when both differ and its number
                ' is non-empty.
                mCashManager.Get自社情報_JigyosyoNo("43", jisyaKey, jisyaNo43, jisyaMei, False, False, "", "")
                If jisyaNo43 = "" Or jisyaNo43 <> hoken.SiteiJigyosyoNo43_Jno Then
                    mCashManager.Get自社情報_JigyosyoNo("46", jisyaKey, jisyaNo46, jisyaMei, False, False, "", "")
                    If jisyaNo46 = "" Or jisyaNo46 <> hoken.SiteiJigyosyoNo43_Jno Then
                        If hoken.SiteiJigyosyoNo43_Jno <> "" Then
                            hoken.IsTajigyosyo = True
                            hoken.TajigyosyoColor = mComSub.Get_居宅介護支援_Color(hoken.SiteiJigyosyoNo43_Jno, jisyaNo43, jisyaNo46)
                        End If
                    End If
                End If
                Return hoken
            End If

            ' Cards skipped by key do not move the cap, because Continue For bypasses this line.
            yukoSyuryoBi = kaisi
        Next

        Return New cデータ_利用者_医療保険_被保
    End Function

    ''' <summary>
    ''' Returns copies of the medical cards overlapping the month of siteiYMD, each copy's period
    ''' clipped to the month and to the days not covered by a newer card. Cards are visited newest
    ''' start first and an unset end counts as the far-future date. Example: a card from day 10 plus
    ''' an older card from before the month give two entries, day 10 to month end and day 1 to day
    ''' 9, and the walk then stops. With no cards an empty list is returned.
    ''' </summary>
    Public Function GetHokensyoInf_IryoN(ByVal siteiYMD As Date) As List(Of cデータ_利用者_医療保険_被保)
        Dim hoken As cデータ_利用者_医療保険_被保
        Dim i As Integer
        Dim list As List(Of cデータ_利用者_医療保険_被保)
        Dim maeKaisiBi As Date, getumatu As Date
        Dim getusyo As Date = fc.d日付関係.月初(siteiYMD)

        getumatu = fc.d日付関係.月末(siteiYMD)
        maeKaisiBi = Nothing
        hoken = New cデータ_利用者_医療保険_被保
        list = New List(Of cデータ_利用者_医療保険_被保)

        If hokensyoData_Iryo Is Nothing Then
            Return list
        End If

        Dim kaisi As Date, syuryo As Date
        For i = 1 To UBound(hokensyoData_Iryo)
            kaisi = hokensyoData_Iryo(i).kaisiBi(True)
            syuryo = hokensyoData_Iryo(i).syuryoBi(True)
            If isNullDate(syuryo) Then syuryo = #12/31/2099#

            If kaisi <= getumatu AndAlso syuryo >= getusyo Then
                hoken = New cデータ_利用者_医療保険_被保
                hoken.更新キー = hokensyoData_Iryo(i).更新キー
                hoken.FK_利用者 = hokensyoData_Iryo(i).FK_利用者
                hoken.PK_被保険者証_医療 = hokensyoData_Iryo(i).PK_被保険者証_医療
                hoken.記号_番号 = hokensyoData_Iryo(i).記号_番号
                hoken.枝番 = hokensyoData_Iryo(i).枝番
                hoken.給付割合 = hokensyoData_Iryo(i).給付割合
                hoken.交付年月日 = hokensyoData_Iryo(i).交付年月日
                hoken.資格取得年月日 = hokensyoData_Iryo(i).資格取得年月日
                hoken.住所_その他 = hokensyoData_Iryo(i).住所_その他
                hoken.住所_その他2 = hokensyoData_Iryo(i).住所_その他2
                hoken.住所_市区町村 = hokensyoData_Iryo(i).住所_市区町村
                hoken.住所_都道府県 = hokensyoData_Iryo(i).住所_都道府県
                hoken.住所_郵便番号 = hokensyoData_Iryo(i).住所_郵便番号
                hoken.保険者番号 = hokensyoData_Iryo(i).保険者番号
                hoken.保険者名 = hokensyoData_Iryo(i).保険者名
                hoken.保険種類 = hokensyoData_Iryo(i).保険種類
                hoken.本人_家族 = hokensyoData_Iryo(i).本人_家族

                ' Once a newer card has been taken, the end is cut to the day before that card's
                ' clipped start; for the first card taken, an end at or after month end becomes
                ' month end.
                hoken.有効期間_終了 = syuryo
                If syuryo <> Date.MinValue And maeKaisiBi <> Date.MinValue Then
                    If syuryo > fc.d日付関係.翌日または前日(maeKaisiBi, -1) Then
                        hoken.有効期間_終了 = fc.d日付関係.翌日または前日(maeKaisiBi, -1)
                    End If
                ElseIf syuryo = Date.MinValue And maeKaisiBi <> Date.MinValue Then
                    hoken.有効期間_終了 = fc.d日付関係.翌日または前日(maeKaisiBi, -1)
                ElseIf syuryo >= getumatu Then
                    hoken.有効期間_終了 = getumatu
                End If

                ' A start before the month becomes the first day of the month.
                If kaisi <= getusyo Then
                    hoken.有効期間_開始 = getusyo
                Else
                    hoken.有効期間_開始 = kaisi
                End If
                ' The clipped start becomes the cut point for the next, older card.
                maeKaisiBi = hoken.有効期間_開始

                hoken.有効期限 = hokensyoData_Iryo(i).有効期限
                hoken.減免_有無 = hokensyoData_Iryo(i).減免_有無
                hoken.減免_金額or割合 = hokensyoData_Iryo(i).減免_金額or割合
                hoken.減免_割or円 = hokensyoData_Iryo(i).減免_割or円
                hoken.減免_免除or猶予 = hokensyoData_Iryo(i).減免_免除or猶予
                list.Add(hoken)
            End If

            ' When a card already covers the first day of the month, older cards cannot add days,
            ' so the loop stops.
            If getusyo = maeKaisiBi Then
                Exit For
            End If
        Next

        Return list
    End Function

    ''' <summary>
    ''' Appends medical public-expense items to the targeted users with the same row walk as
    ''' LoadData_Hiho_Iryo; rows with no end or ending on or after the fixed cutoff are read, sorted
    ''' by user and newest start first. Each item fills itself from the row, with no overlap or
    ''' duplicate handling. 基準年月日 is not used.
    ''' </summary>
    Public Shared Function LoadData_Kohi_Iryo(ByVal adoObj As cAdo, ByVal updateRiyosyaIndexList() As Integer, ByVal riyosyaList() As cCashRiyosya, Optional ByVal 基準年月日 As Date = Nothing) As Integer
        Dim k_pk_key As String
        Dim utiwakeSakujyoYn As Boolean
        Dim kijunBi As Date
        Dim curKohi As cデータ_利用者_医療保険_公費
        Dim i As Integer
        Dim sb As New StringBuilder
        Dim sqns As New cSqlString
        Dim isOnCash As Boolean
        Dim kohi As cデータ_利用者_医療保険_公費
        Dim k As String

        For i = 1 To UBound(updateRiyosyaIndexList)
            If Not riyosyaList(updateRiyosyaIndexList(i)) Is Nothing Then
                sqns.Add(riyosyaList(updateRiyosyaIndexList(i)).PK_Key, "'", ",", "")
            End If
        Next

        '期間判定の基準日付
        kijunBi = DateJp.CDate("平成18年4月1日")

        sb.Append(String.Format("Select * From [{0}] {1} (([有効期間_終了] Is Null Or [有効期間_終了] >= '{2}')) {3} Order By [FK_利用者], [有効期間_開始] desc, [有効期間_終了] desc", "M_利用者情報_公費_医療", AdoMakeSqlWhere("", False), fc.d日付関係.西暦YMD(kijunBi), sqns.Text("FK_利用者", True, False)))

        adoObj.GetRs(sb)

        While adoObj.EOF = False
            k_pk_key = adoObj.GetString("FK_利用者")
            If k_pk_key Is Nothing Then
            Else
                isOnCash = False
                If 0 < i And i <= UBound(riyosyaList) Then
                    If Not riyosyaList(i) Is Nothing Then
                        If k_pk_key = riyosyaList(i).PK_Key Then
                            isOnCash = True
                        End If
                    End If
                End If

                ' The finishing step for the previous user only resets GyoColor to white when its
                ' TajigyosyoColor is white.
                If isOnCash = False Then
                    If 0 < i And utiwakeSakujyoYn Then
                        If Not riyosyaList(i) Is Nothing Then
                            curKohi = riyosyaList(i).GetKohiInf_Iryo(DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.当日(False))), False, "")
                            If riyosyaList(i).TajigyosyoColor = Color.White Then
                                riyosyaList(i).GyoColor = Color.White
                            End If
                        End If
                    End If

                    utiwakeSakujyoYn = False

                    For i = 1 To UBound(riyosyaList)
                        If Not riyosyaList(i) Is Nothing Then
                            If k_pk_key = riyosyaList(i).PK_Key Then
                                isOnCash = True
                                utiwakeSakujyoYn = True
                                Exit For
                            End If
                        End If
                    Next
                End If

                If isOnCash Then
                    k = adoObj.GetString("更新キー")

                    '公費の追加
                    kohi = riyosyaList(i).AddKohiInf_Iryo()
                    kohi.LoadData_Ado(adoObj)
                End If
            End If

            adoObj.MoveNext()
        End While

    End Function

    ''' <summary>
    ''' Same append pattern as AddHokensyoInf, for medical public-expense items.
    ''' </summary>
    Public Function AddKohiInf_Iryo() As cデータ_利用者_医療保険_公費
        Dim n As Integer = UBound(KohiData_Iryo) + 1
        ReDim Preserve KohiData_Iryo(n)
        KohiData_Iryo(n) = New cデータ_利用者_医療保険_公費
        Return KohiData_Iryo(n)
    End Function

    ''' <summary>
    ''' Returns a copy of the first item whose start is on or before siteiBi and for which siteiBi
    ''' is on or before 23:59:59 of the bound in yukoSyuryoBi, or a new empty item; isDay is not
    ''' used. The bound is not the item's own end: for the first item it is the far-future date when
    ''' the item has a recipient number and no end, else its end; for each later item it is the
    ''' start of the item before it.
    ''' </summary>
    Public Function GetKohiInf_Iryo(Optional ByVal siteiBi As Date = Nothing, Optional ByVal isDay As Boolean = False, Optional ByVal 対象外_データ_更新キー As String = "") As cデータ_利用者_医療保険_公費
        If isNullDate(siteiBi) Then siteiBi = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.当日(False)))

        Dim isMaxDate As Boolean = False
        If fc.d日付関係.西暦YMD(siteiBi) = fc.d日付関係.西暦YMD(#12/31/2099#) Then isMaxDate = True

        Dim kohi As cデータ_利用者_医療保険_公費
        Dim i As Integer
        Dim yukoSyuryoBi As Date

        If KohiData_Iryo Is Nothing Then
            Return New cデータ_利用者_医療保険_公費
        End If

        If UBound(KohiData_Iryo) > 0 Then
            If "" <> KohiData_Iryo(1).公費受給者番号 AndAlso isNullDate(KohiData_Iryo(1).有効期間_終了) Then
                yukoSyuryoBi = DateJp.CDate(#12/31/2099#)
            Else
                yukoSyuryoBi = KohiData_Iryo(1).有効期間_終了
            End If
        End If

        Dim kaisi As Date, syuryo As Date
        For i = 1 To UBound(KohiData_Iryo)
            kaisi = KohiData_Iryo(i).有効期間_開始
            syuryo = KohiData_Iryo(i).有効期間_終了

            If "" <> 対象外_データ_更新キー AndAlso KohiData_Iryo(i).更新キー = 対象外_データ_更新キー Then
                Continue For
            End If

            If isMaxDate Or (kaisi <= siteiBi AndAlso siteiBi <= DateJp.CDate(Format(fc.d日付関係.西暦YMD(yukoSyuryoBi) & " 23:59:59", ""))) Then
                kohi = New cデータ_利用者_医療保険_公費
                kohi.更新キー = KohiData_Iryo(i).更新キー
                kohi.FK_利用者 = KohiData_Iryo(i).FK_利用者
                kohi.PK_資格証明等 = KohiData_Iryo(i).PK_資格証明等
                kohi.公費負担者番号 = KohiData_Iryo(i).公費負担者番号
                kohi.公費受給者番号 = KohiData_Iryo(i).公費受給者番号
                kohi.制度 = KohiData_Iryo(i).制度
                kohi.制度名称 = KohiData_Iryo(i).制度名称
                kohi.給付率 = KohiData_Iryo(i).給付率
                kohi.利用者負担額 = KohiData_Iryo(i).利用者負担額
                kohi.交付年月日 = KohiData_Iryo(i).交付年月日
                kohi.認定年月日 = KohiData_Iryo(i).認定年月日
                kohi.有効期間_開始 = KohiData_Iryo(i).有効期間_開始
                kohi.有効期間_終了 = KohiData_Iryo(i).有効期間_終了
                kohi.優先_公費or医療保険 = KohiData_Iryo(i).優先_公費or医療保険
                kohi.優先度 = KohiData_Iryo(i).優先度
                Return kohi
            End If

            yukoSyuryoBi = kaisi
        Next

        Return New cデータ_利用者_医療保険_公費
    End Function

    ''' <summary>
    ''' Returns the medical public-expense items overlapping the month of siteiYMD, or the explicit
    ''' range when syuryoYMD is set, sorted by ascending priority number; Nothing when none overlaps
    ''' and an empty list when the cache holds no items. Priorities come from the shared table on
    ''' c医療_請求_公費情報, or from a user-specific order in M_利用者_個人.医療保険_公費優先度. The database is read on
    ''' every call.
    ''' </summary>
    Public Function GetKohiInf_IryoN(ByVal siteiYMD As Date, Optional ByVal syuryoYMD As Date = Nothing, Optional ByVal targetMonth As Integer = 190001) As List(Of cデータ_利用者_医療保険_公費)
        ' For target months strictly between the two bounds tested here the shared table is
        ' swapped to the older one; any other reader of KohiIryoData sees that table until one of
        ' the restoring assignments runs.
        If targetMonth > 190001 And targetMonth < 201501 Then
            c医療_請求_公費情報.KohiIryoData = c医療_請求_公費情報.KohiIryoDataBefore201501
        End If

        Dim ado As cAdo
        Dim kohi As cデータ_利用者_医療保険_公費
        Dim i As Integer
        Dim cnt As Integer = 0
        Dim list As List(Of cデータ_利用者_医療保険_公費)
        Dim juniList() As Integer
        Dim kohiList() As cデータ_利用者_医療保険_公費
        Dim where As String
        Dim kaisiBi As Date, syuryoBi As Date

        If Date.MinValue = syuryoYMD Then
            kaisiBi = fc.d日付関係.月初(siteiYMD)
            syuryoBi = fc.d日付関係.月末(siteiYMD)
        Else
            kaisiBi = siteiYMD
            syuryoBi = syuryoYMD
        End If

        kohi = New cデータ_利用者_医療保険_公費
        list = New List(Of cデータ_利用者_医療保険_公費)

        ' An array holding only an empty slot 0 counts as no items; the shared table is restored
        ' on this path too.
        If KohiData_Iryo Is Nothing OrElse (KohiData_Iryo.Length = 1 AndAlso KohiData_Iryo(0) Is Nothing) Then
            c医療_請求_公費情報.KohiIryoData = c医療_請求_公費情報.KohiIryoDataAfter201501
            Return list
        End If

        ' Items whose code is not in the table and whose 優先度 is neither 50 nor 55 get 61, 62 and
        ' so on in the order they are met.
        Dim juni As Integer = 60
        ReDim juniList(0)
        ReDim kohiList(0)

        Dim syuryoTime As Date
        Dim n As Integer, cnt2 As Integer
        Dim yusenList() As String
        Dim item As cデータ_利用者_医療保険_公費
        Dim itemSyuryo As Date
        Dim t As Integer

        For i = 1 To UBound(KohiData_Iryo)
            ' An item overlaps when it starts by the range end and its end day, taken to 23:59:59,
            ' is not before the range start.
            syuryoTime = DateJp.CDate(fc.d日付関係.西暦YMD(KohiData_Iryo(i).有効期間_終了) & " 23:59:59")
            If KohiData_Iryo(i).有効期間_開始 <= syuryoBi AndAlso syuryoTime >= kaisiBi Then
                cnt += 1
                kohi = New cデータ_利用者_医療保険_公費
                kohi.更新キー = KohiData_Iryo(i).更新キー
                kohi.FK_利用者 = KohiData_Iryo(i).FK_利用者
                kohi.PK_資格証明等 = KohiData_Iryo(i).PK_資格証明等
                kohi.公費負担者番号 = KohiData_Iryo(i).公費負担者番号
                kohi.公費受給者番号 = KohiData_Iryo(i).公費受給者番号
                kohi.制度 = KohiData_Iryo(i).制度
                kohi.制度名称 = KohiData_Iryo(i).制度名称
                kohi.給付率 = KohiData_Iryo(i).給付率
                kohi.利用者負担額 = KohiData_Iryo(i).利用者負担額
                kohi.交付年月日 = KohiData_Iryo(i).交付年月日
                kohi.認定年月日 = KohiData_Iryo(i).認定年月日
                kohi.有効期間_開始 = KohiData_Iryo(i).有効期間_開始
                kohi.有効期間_終了 = KohiData_Iryo(i).有効期間_終了
                kohi.優先_公費or医療保険 = KohiData_Iryo(i).優先_公費or医療保険
                kohi.優先度 = KohiData_Iryo(i).優先度
                kohi.Is第二公費時0円でも明細書出力 = KohiData_Iryo(i).Is第二公費時0円でも明細書出力

                '優先順位
                kohi._優先順位 = 0
                For n = 0 To UBound(c医療_請求_公費情報.KohiIryoData)
                    If KohiData_Iryo(i).制度 = c医療_請求_公費情報.KohiIryoData(n).法別番号 Then
                        ' Code "12" is forced to priority 99 even though it is in the table.
                        If KohiData_Iryo(i).制度 = "12" Then
                            kohi._優先順位 = 99
                        Else
                            kohi._優先順位 = c医療_請求_公費情報.KohiIryoData(n).優先度
                        End If
                        Exit For
                    End If
                Next
                ' 0 means no table entry matched the code.
                If 0 = kohi._優先順位 Then
                    If 50 = kohi.優先度 OrElse 55 = kohi.優先度 Then
                        kohi._優先順位 = kohi.優先度
                    Else
                        juni += 1
                        kohi._優先順位 = juni
                    End If
                End If

                ' Both arrays grow together so Array.Sort can reorder the items by their priority
                ' numbers.
                ReDim Preserve juniList(cnt - 1)
                juniList(cnt - 1) = kohi._優先順位
                ReDim Preserve kohiList(cnt - 1)
                kohiList(cnt - 1) = kohi
            End If
        Next

        '利用者ごとの公費優先度
        ado = fc.AdoObj_Upd
        ' The user key comes from the last copied item; when none overlapped, kohi is still the
        ' blank item created before the loop.
        where = String.Format(" [PK_利用者] = '{0}' ", Replace(kohi.FK_利用者, "'", "''"))
        ado.GetRs_SelectAll("M_利用者_個人", where, "")
        ' A missing row or an empty per-user order leaves the table-based priorities in place.
        If ado.EOF OrElse ado.GetString("医療保険_公費優先度") Is Nothing Then
        ElseIf "" <> ado.GetString("医療保険_公費優先度") Then
            ' With a per-user order the arrays are rebuilt from the cached items themselves rather
            ' than copies, so their 優先度 and _優先順位 are changed in the cache.
            ReDim juniList(0)
            ReDim kohiList(0)
            ' The order is stored as DecodeChar-escaped text holding comma-separated codes.
            yusenList = Split(fc.s文字関係.DecodeChar(ado.GetString("医療保険_公費優先度"), True), ",")
            cnt2 = 0
            For Each item In KohiData_Iryo
                If item Is Nothing Then
                    Continue For
                End If
                itemSyuryo = DateJp.CDate(fc.d日付関係.西暦YMD(item.有効期間_終了) & " 23:59:59")
                If item.有効期間_開始 <= syuryoBi AndAlso itemSyuryo >= kaisiBi Then
                    ' Codes found in the default table keep their default priority, 99 for "12",
                    ' regardless of the user order.
                    If c医療_請求_公費情報.Isデフォルト公費と同じ法別番号(item.制度) Then
                        If item.制度 = "12" Then
                            item._優先順位 = 99
                        Else
                            item._優先順位 = c医療_請求_公費情報.f_Getデフォルト公費の優先順位(item.制度)
                        End If
                        juniList(cnt2) = item._優先順位
                        kohiList(cnt2) = item
                    Else
                        ' The search starts at position 1, so position 0 of the split list never
                        ' matches; the code at position t gets 20 + t. Example: text "x,A,B" gives
                        ' A 21 and B 22. A code not in the list leaves its slot Nothing.
                        For t = 1 To UBound(yusenList)
                            If yusenList(t) = item.制度 Then
                                item.優先度 = t + 20
                                item._優先順位 = item.優先度
                                juniList(cnt2) = item._優先順位
                                kohiList(cnt2) = item
                                Exit For
                            End If
                        Next
                    End If
                    ' cnt2 advances for every overlapping item, leaving Nothing slots for
                    ' unmatched codes plus one spare slot at the end; those carry key 0, sort
                    ' first, and are skipped below.
                    cnt2 += 1
                    ReDim Preserve juniList(cnt2)
                    ReDim Preserve kohiList(cnt2)
                Else
                    Continue For
                End If
            Next
        End If

        ' Restores the shared table on the normal path.
        c医療_請求_公費情報.KohiIryoData = c医療_請求_公費情報.KohiIryoDataAfter201501

        ' cnt comes from the first pass and uses the same overlap test as the override pass.
        If 0 < cnt Then
            ' Array.Sort orders by the integer keys ascending, so smaller priority numbers come
            ' first; equal keys have no guaranteed order.
            Array.Sort(juniList, kohiList)
            For i = 0 To UBound(kohiList)
                If kohiList(i) Is Nothing Then
                    Continue For
                End If
                list.Add(kohiList(i))
            Next
            Return list
        Else
            ' Callers such as Get医療公費_n件分リスト and is医療あり turn this Nothing into an empty result.
            Return Nothing
        End If
    End Function

End Class
