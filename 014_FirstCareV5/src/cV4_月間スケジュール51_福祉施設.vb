''' <summary>
''' Builds a billing record for one service kind from a cached office record and passes its
''' identity, address, contact details and per-service lookups to c請求_基本. It also declares a block
''' of shared code strings, one per named item. The two schedule overrides return fresh week and
''' month data objects that carry only the service kind. Construction must happen first, since both
''' overrides read the サービス種類 value the base holds.
''' </summary>
Public Class cV4_月間スケジュール51_福祉施設
    Inherits c請求_基本

    ''' <summary>
    ''' Shared fields exist once per type, so every instance and any other code reading them sees
    ''' the same value. This class only declares them and does not assign them.
    ''' </summary>
    Public Shared Code準ユニットケア加算 As String
    Public Shared Code個別機能訓練加算 As String
    Public Shared Code常勤医師配置加算 As String
    Public Shared Code精神科医療養指導加算 As String
    Public Shared Code障害者生活支援体制加算 As String
    Public Shared Code身体拘束廃止未実施減算 As String
    Public Shared Code外泊時費用 As String
    Public Shared Code初期加算 As String
    Public Shared Code退所前後訪問相談援助加算 As String
    Public Shared Code退所時相談援助加算 As String
    Public Shared Code退所前連携加算 As String
    Public Shared Code栄養マネジメント加算 As String
    Public Shared Code経口移行加算 As String
    Public Shared Code経口維持加算1 As String
    Public Shared Code経口維持加算2 As String
    Public Shared Code療養食加算 As String
    Public Shared Code看取り介護加算1 As String
    Public Shared Code看取り介護加算2 As String
    Public Shared Code看取り介護加算3 As String
    Public Shared Code在宅復帰支援機能加算 As String
    Public Shared Code在宅入所相互利用加算 As String
    Public Shared Code夜勤職員配置加算Ⅰ1 As String
    Public Shared Code夜勤職員配置加算Ⅰ2 As String
    Public Shared Code夜勤職員配置加算Ⅱ1 As String
    Public Shared Code夜勤職員配置加算Ⅱ2 As String

    Public Shared Code口腔機能維持管理加算 As String
    Public Shared Code日常生活継続支援加算 As String
    Public Shared Code認知症専門ケア加算1 As String
    Public Shared Code認知症専門ケア加算2 As String
    Public Shared Code看護体制加算Ⅰ1 As String
    Public Shared Code看護体制加算Ⅰ2 As String
    Public Shared Code看護体制加算Ⅱ1 As String
    Public Shared Code看護体制加算Ⅱ2 As String
    Public Shared Code若年性認知症受入加算 As String
    Public Shared Codeサービス提供体制強化加算1 As String
    Public Shared Codeサービス提供体制強化加算2 As String
    Public Shared Codeサービス提供体制強化加算3 As String


    ''' <summary>
    ''' Of the caller's values, these reach the base: the update key, the office record, the
    ''' service-kind number, i減算区分, iサービス提供体制強化加算 and is若年性認知症利用者受入加算.
    ''' </summary>
    Public Sub New(ByVal iプランまたは実績 As FCLib.en.プランまたは実績, ByVal iサービス種類_番号 As Integer, ByVal isErrAssertなし As Boolean, ByVal i更新キー As String, ByVal iメインKey As String, ByVal i利用者Key As String, ByVal i対象年月 As Integer,
 ByVal iCash事業所情報 As cCashJigyosyo, ByVal i公費リスト As List(Of c請求_公費情報), ByVal iサービス日List As Boolean(), ByVal i旧措置 As String, ByVal i対象日_要介護度 As String, ByVal i居住の種類 As String, ByVal i減算区分 As String, ByVal is夜間勤務条件 As Boolean, ByVal isユニットケア未体制 As Boolean,
 ByVal is外泊時費用 As Boolean, ByVal is初期加算 As Boolean, ByVal is個別機能訓練加算 As Boolean, ByVal is常勤医師配置加算 As Boolean,
 ByVal i看護体制加算 As String, ByVal i認知症専門ケア加算 As String, ByVal i夜勤職員配置加算 As String, ByVal is栄養マネジメント加算 As Boolean, ByVal is口腔機能維持管理加算 As Boolean, ByVal is経口移行加算 As Boolean, ByVal i経口維持加算 As String, ByVal is療養食加算 As Boolean, ByVal is在宅復帰支援機能加算 As Boolean, ByVal is在宅入所相互利用加算 As Boolean, ByVal is日常生活継続支援加算 As Boolean, ByVal is身体拘束廃止未実施減算 As Boolean, ByVal is退所前後訪問指導加算 As Boolean,
 ByVal is退所時相談援助加算 As Boolean, ByVal is退所前連携加算 As Boolean, ByVal is若年性認知症利用者受入加算 As Boolean, ByVal iサービス提供体制強化加算 As String, ByVal i看取り介護加算 As String, ByVal is精神科医療養指導加算 As Boolean, ByVal is障害者生活支援体制加算 As Boolean, ByVal is準ユニットケア加算 As Boolean, ByVal i摘要理由 As String)
        ' The address is the prefecture, municipality and both other parts joined with no
        ' separator. The three Kobetu lookups are keyed by the service-kind number, which is also
        ' passed as text via CStr. The trailing False flags, en.送迎減算.不明, empty strings,
        ' Date.MinValue, Nothing and Integer.MinValue are fixed, whatever the input.
        MyBase.New(i更新キー, iCash事業所情報.PK_サービス事業者, iCash事業所情報.事業所番号, iCash事業所情報.地域区分, iCash事業所情報.事業区分, iCash事業所情報.GetMeisyoByService(), iCash事業所情報.GetKobetuMeisyo(iサービス種類_番号), iCash事業所情報.名称, iCash事業所情報.住所_郵便番号,
                 iCash事業所情報.住所_都道府県 & iCash事業所情報.住所_市区町村 & iCash事業所情報.住所_その他 & iCash事業所情報.住所_その他2, iCash事業所情報.TEL, iCash事業所情報.FAX,
                   iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号), i減算区分, iCash事業所情報.GetKobetuTokutiKasan(iサービス種類_番号), False, False, iサービス提供体制強化加算, is若年性認知症利用者受入加算, "", False, en.送迎減算.不明, "", CStr(iサービス種類_番号), "", Date.MinValue, "", Date.MinValue, Nothing, Integer.MinValue)
    End Sub
    ''' <summary>
    ''' Each call creates a new c週間DB_データ, so no two callers share one instance. Only 対象_サービス種類 is
    ''' set here.
    ''' </summary>
    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
        Dim lData As New c週間DB_データ
        lData.対象_サービス種類 = サービス種類
        Return lData
    End Function

    ''' <summary>
    ''' The result is built the same way for every i日付: a new c月間DB_データ tagged with the service
    ''' kind.
    ''' </summary>
    Public Overrides Function スケジュールから月間DBデータ設定(ByVal i日付 As Integer) As c月間DB_データ
        Dim lData As New c月間DB_データ
        lData.対象_サービス種類 = サービス種類
        Return lData
    End Function



End Class
