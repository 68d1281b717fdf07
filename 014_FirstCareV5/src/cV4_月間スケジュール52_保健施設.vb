''' <summary>
''' Builds a billing record for another service kind from a cached office record. Like the class
''' before it, it passes the office's identity, address, contact data and per-service lookups to
''' c請求_基本 and declares shared code strings. Its two overrides return new week and month data
''' objects holding only the base's サービス種類.
''' </summary>
Public Class cV4_月間スケジュール52_保健施設
    Inherits c請求_基本
    ''' <summary>
    ''' Each of these shared strings has one value for the whole type and is visible to all
    ''' instances. Nothing in this class assigns them.
    ''' </summary>
    Public Shared Code外泊時費用 As String
    Public Shared Code初期加算 As String
    Public Shared Code短期集中リハ加算 As String
    Public Shared Code認知症短期集中リハ加算 As String
    Public Shared Code認知症ケア加算 As String
    Public Shared Code若年性認知症受入加算 As String
    Public Shared Code認知症専門ケア加算Ⅰ As String
    Public Shared Code認知症専門ケア加算Ⅱ As String
    Public Shared Code認知症情報提供加算 As String
    Public Shared Code夜勤職員配置加算 As String
    Public Shared Code栄養マネジメント加算 As String
    Public Shared Code口腔機能維持管理加算 As String
    Public Shared Code経口移行加算 As String
    Public Shared Code経口維持加算Ⅰ As String
    Public Shared Code経口維持加算Ⅱ As String
    Public Shared Code療養食加算 As String
    Public Shared Code在宅復帰支援機能加算Ⅰ As String
    Public Shared Code在宅復帰支援機能加算Ⅱ As String
    Public Shared Code身体拘束廃止未実施減算 As String
    Public Shared Code退所前後訪問指導加算 As String
    Public Shared Code退所時指導加算 As String
    Public Shared Code老人訪問看護指示加算 As String
    Public Shared Code退所時情報提供加算 As String

    Public Shared Code退所前連携加算 As String
    Public Shared Codeターミナルケア加算１ As String
    Public Shared Codeターミナルケア加算２ As String
    Public Shared Code療養体制維持特別加算 As String

    Public Shared Codeサービス提供体制加算Ⅰ As String
    Public Shared Codeサービス提供体制加算Ⅱ As String
    Public Shared Codeサービス提供体制加算Ⅲ As String
    Public Shared Code緊急時治療管理 As String

    ''' <summary>
    ''' Unlike the previous class, this signature has no i旧措置. It takes i在宅復帰支援機能加算 and iターミナルケア加算
    ''' as strings.
    ''' </summary>
    Public Sub New(ByVal iプランまたは実績 As FCLib.en.プランまたは実績, ByVal iサービス種類_番号 As Integer, ByVal isErrAssertなし As Boolean, ByVal i更新キー As String, ByVal iメインKey As String, ByVal i利用者Key As String, ByVal i対象年月 As Integer,
                   ByVal iCash事業所情報 As cCashJigyosyo, ByVal i公費リスト As List(Of c請求_公費情報), ByVal iサービス日List As Boolean(), ByVal i対象日_要介護度 As String, ByVal i居住の種類 As String, ByVal i減算区分 As String, ByVal is夜間勤務条件 As Boolean, ByVal isユニットケア未体制 As Boolean,
                   ByVal is外泊時費用 As Boolean, ByVal is初期加算 As Boolean, ByVal is短期集中リハ加算 As Boolean, ByVal is認知症短期集中リハ加算 As Boolean, ByVal is認知症ケア加算 As Boolean, ByVal i認知症専門ケア加算 As String, ByVal is認知症情報提供加算 As Boolean, ByVal is夜勤職員配置加算 As Boolean, ByVal is栄養マネジメント加算 As Boolean, ByVal is口腔機能維持管理加算 As Boolean, ByVal is経口移行加算 As Boolean, ByVal i経口維持加算 As String, ByVal is療養食加算 As Boolean, ByVal i在宅復帰支援機能加算 As String, ByVal is身体拘束廃止未実施減算 As Boolean, ByVal is退所前後訪問指導加算 As Boolean,
                   ByVal is退所時指導加算 As Boolean, ByVal is老人訪問看護指示加算 As Boolean, ByVal is退所時情報提供加算 As Boolean, ByVal is退所前連携加算 As Boolean, ByVal iターミナルケア加算 As String, ByVal is療養体制維持特別加算 As Boolean,
                   ByVal is若年性認知症利用者受入加算 As Boolean, ByVal iサービス提供体制強化加算 As String, ByVal is緊急時治療管理 As Boolean, ByVal i摘要理由 As String)
        ' The base call matches the previous class argument for argument. Only the update key,
        ' office record, service-kind number, i減算区分, iサービス提供体制強化加算 and is若年性認知症利用者受入加算 come from
        ' the caller, and the address parts are joined without a separator.
        MyBase.New(i更新キー, iCash事業所情報.PK_サービス事業者, iCash事業所情報.事業所番号, iCash事業所情報.地域区分, iCash事業所情報.事業区分, iCash事業所情報.GetMeisyoByService(), iCash事業所情報.GetKobetuMeisyo(iサービス種類_番号), iCash事業所情報.名称, iCash事業所情報.住所_郵便番号,
                 iCash事業所情報.住所_都道府県 & iCash事業所情報.住所_市区町村 & iCash事業所情報.住所_その他 & iCash事業所情報.住所_その他2, iCash事業所情報.TEL, iCash事業所情報.FAX,
                   iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号), i減算区分, iCash事業所情報.GetKobetuTokutiKasan(iサービス種類_番号), False, False, iサービス提供体制強化加算, is若年性認知症利用者受入加算, "", False, en.送迎減算.不明, "", CStr(iサービス種類_番号), "", Date.MinValue, "", Date.MinValue, Nothing, Integer.MinValue)
    End Sub
    ''' <summary>
    ''' Returns a new c週間DB_データ on every call, with only its service kind copied from the base.
    ''' </summary>
    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
        Dim lData As New c週間DB_データ
        lData.対象_サービス種類 = サービス種類
        Return lData
    End Function

    ''' <summary>
    ''' Same result for any i日付: a new c月間DB_データ with 対象_サービス種類 set.
    ''' </summary>
    Public Overrides Function スケジュールから月間DBデータ設定(ByVal i日付 As Integer) As c月間DB_データ
        Dim lData As New c月間DB_データ
        lData.対象_サービス種類 = サービス種類
        Return lData
    End Function

End Class
