' Builds one visiting-bath (訪問入浴) visit as a billing entry. It checks the office and times, gets
' the service code from the partial-bath and three-staff flags plus the times, and looks up the
' unit count in the care master. It then creates the main detail rows and at most one option row
' for the service-provision-system add-on. When errors are asserted and code selection fails, only
' ErrMsg is set and no rows are built. The weekly and monthly DB functions copy only the service
' type and the same-building reduction.
Option Strict On
Option Explicit On

Imports FCLib

Public Class c月間スケジュール12_訪問入浴
    Inherits c請求_基本

    Public Shared Codeサービス提供体制強化加算Ⅰロ As String
    Public Shared Codeサービス提供体制強化加算Ⅰイ As String
    Public Shared Code特別地域加算 As String
    Public Shared Code中山間地域事業所加算 As String
    Public Shared Code中山間地域利用者加算 As String
    Public Shared Code処遇改善加算Ⅰ As String
    Public Shared Code処遇改善加算Ⅱ As String
    Public Shared Code処遇改善加算Ⅲ As String
    Public Shared Code処遇改善加算Ⅳ As String
    Public Shared Code処遇改善加算Ⅴ As String
    Public Shared Code処遇改善加算Ⅰ_H2903 As String
    Public Shared Code処遇改善加算Ⅱ_H2903 As String
    Public Shared Code処遇改善加算Ⅲ_H2903 As String
    Public Shared Code処遇改善加算Ⅳ_H2903 As String
    Public Shared Code同一建物減算１ As String
    Public Shared Code同一建物減算２ As String
    Public Shared Code特定処遇改善加算Ⅰ As String
    Public Shared Code特定処遇改善加算Ⅱ As String

    ''' <summary>
    ''' Both flags are tested by their first character, where "2" means the option is chosen when
    ''' picking the service code.
    ''' </summary>
    Public _s有無_清拭_部分浴 As String = ""
    Public _s有無_3人職員 As String = ""
    Public _週間データ用_曜日 As String = ""
    ''' <summary>
    ''' Holds at most one row, because only one of the two add-on branches can match a given first
    ''' character.
    ''' </summary>
    Public _オプション行リスト As New List(Of c請求_基本)

    Public Sub New(iサービス種類_番号 As Integer, isErrAssertなし As Boolean, i更新キー As String, iCash事業所情報 As cCashJigyosyo, i公費リスト As List(Of c請求_公費情報),
    iサービス開始_日時 As Date, iサービス終了_日時 As Date, i清拭_部分浴 As String,
    i3人職員 As String, iサービス提供体制強化加算 As String, iIs中山間地域事業所 As Boolean, iIs中山間地域利用者 As Boolean, i処遇改善加算 As String, i同一建物居住減算 As String, i特定処遇改善加算 As String)

        MyBase.New(i更新キー, iCash事業所情報.PK_サービス事業者, iCash事業所情報.事業所番号, iCash事業所情報.地域区分, iCash事業所情報.事業区分,
                     iCash事業所情報.GetMeisyoByService,
                     iCash事業所情報.GetKobetuMeisyo(iサービス種類_番号),
                     iCash事業所情報.名称,
                     iCash事業所情報.住所_郵便番号,
                     iCash事業所情報.住所_都道府県 &
                     iCash事業所情報.住所_市区町村 &
                     iCash事業所情報.住所_その他 &
                     iCash事業所情報.住所_その他2,
                     iCash事業所情報.TEL,
                     iCash事業所情報.FAX,
                     iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号),
                     "",
                     iCash事業所情報.GetKobetuTokutiKasan(iサービス種類_番号),
                     iIs中山間地域事業所, iIs中山間地域利用者, iサービス提供体制強化加算, False, i処遇改善加算, i特定処遇改善加算, i同一建物居住減算, en.送迎減算.不明, "", CStr(iサービス種類_番号),
                     "", Date.MinValue, "", Date.MinValue, Nothing, Integer.MinValue)

        Dim サービス種類名称 As String = c請求_基本.Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号つき, False)

        サービス開始_日時 = iサービス開始_日時
        サービス終了_日時 = iサービス終了_日時


        Dim sNameかんじゃ家族 As String = ""
        Dim sサービスコード As String = ""
        Dim sErr As String = ""
        Dim 単位数 As Integer = 0
        Dim Suident_Changeコード用_Root As String = ""

        _s有無_清拭_部分浴 = i清拭_部分浴
        _s有無_3人職員 = i3人職員
        ErrMsg = ""

        Dim isErr_事業所未設定 As Boolean = ("" = iCash事業所情報.PK_サービス事業者)
        Dim isErr_開始時間未設定 As Boolean = mAdo.isNullDate(iサービス開始_日時)
        ' An error unless the end is set and strictly later than the start, so equal times fail.
        Dim isErr_終了時間未設定 As Boolean = Not ((Not mAdo.isNullDate(iサービス終了_日時)) AndAlso (iサービス開始_日時 < iサービス終了_日時))
        ' With isErrAssertなし set, the first failure returns with a message. Otherwise each failure
        ' is recorded as an error code and construction continues.
        If isErrAssertなし Then
            If isErr_事業所未設定 Then
                ErrMsg = "事業所を指定してください"
                Exit Sub
            End If
            If isErr_開始時間未設定 Then
                ErrMsg = "開始時間を指定してください"
                Exit Sub
            End If
            If isErr_終了時間未設定 Then
                ErrMsg = "終了時間を指定してください"
                Exit Sub
            End If
        Else
            If isErr_事業所未設定 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_事業所未指定)
            If isErr_開始時間未設定 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)
            If isErr_終了時間未設定 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)
        End If

        ' The service name and code are chosen from the two flags and the times; any failure comes
        ' back in sErr.
        Ver4対応_サービスコード.Get_12_ServiceCode("2" = Mid(_s有無_清拭_部分浴, 1, 1), "2" = Mid(_s有無_3人職員, 1, 1), サービス開始_日時, サービス終了_日時, sNameかんじゃ家族, sサービスコード, sErr)
        ' In assert mode, a non-empty sErr skips everything below, so no code, detail rows or
        ' option rows are set. In the other mode sErr is not looked at.
        If isErrAssertなし And (sErr <> "") Then
            ErrMsg = sErr
        Else
            If ("" = sサービスコード) Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービスコード)
            サービス名称 = sNameかんじゃ家族
            サービスコード = sサービスコード

            ' The master lookup overwrites sNameかんじゃ家族, but サービス名称 has already been taken from the
            ' code selection; the new name is used only for the missing-name check.
            Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(
               サービス開始_日時,
               サービス種類 & sサービスコード,
                 sNameかんじゃ家族,
                 単位数, Nothing, "")
            If "" = sNameかんじゃ家族 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可)
            If 0 = 単位数 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス単位数取得不可)

            サービス単位数 = 単位数

            ' The discount text is also copied into the option rows' 摘要.
            If 0 <> iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号) Then
                摘要 = CStr(iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号)) & "%"
            End If

            ' The main detail rows are split by the public-funding list that Adj公費リスト adjusts for
            ' this service type.
            Dim 公費リスト = Adj公費リスト(iサービス種類_番号, i公費リスト)

            '２）明細行を作る （公費が無い場合　１つで済む）
            Add明細行_日付リスト(Me, Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue,
                                     公費リスト, True, 1, False, Nothing, "", "")

            利用提供票用集計キー = 事業所番号 & ".1.1." & サービス種類 & "." & サービスコード & "." &
            fc.d日付関係.時間HM(Me.サービス開始_日時, False) & "." & fc.d日付関係.時間HM(Me.サービス終了_日時, False)

            画面表示用ソートキー = "1." & fc.d日付関係.時間HM(Me.サービス開始_日時, False) & "." & fc.d日付関係.時間HM(Me.サービス終了_日時, False) & "." & iサービス種類_番号 & "." & Me.FK_事業所 & "." & Me.サービスコード
            ' Option-row keys carry no times, so each visit with the same add-on produces the same
            ' key.
            Const 周期コード = ".1.2." '＊単に重複チェックだけに使う

            Dim option行_名称 As String = ""

            ' A first character of "3" selects Ⅰイ and "2" selects Ⅰロ; the same raw value also goes
            ' to the base constructor.
            If "3" = Mid(iサービス提供体制強化加算, 1, 1) Then
                option行_名称 = Codeサービス提供体制強化加算Ⅰイ
                _オプション行リスト.Add(New c請求_基本(Me, option行_名称, 事業所番号 & 周期コード & サービス種類 & "." & option行_名称, en.スケジュール_算定単位.一回につき))
                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, 公費リスト, True, 1, False, Nothing, "", "")
                _オプション行リスト(_オプション行リスト.Count - 1).摘要 = 摘要
            End If
            If "2" = Mid(iサービス提供体制強化加算, 1, 1) Then
                option行_名称 = Codeサービス提供体制強化加算Ⅰロ
                _オプション行リスト.Add(New c請求_基本(Me, option行_名称, 事業所番号 & 周期コード & サービス種類 & "." & option行_名称, en.スケジュール_算定単位.一回につき))
                Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, 公費リスト, True, 1, False, Nothing, "", "")
                _オプション行リスト(_オプション行リスト.Count - 1).摘要 = 摘要
            End If
        End If


    End Sub

    ''' <summary>
    ''' Any index outside the list, including a negative one, returns Nothing instead of throwing.
    ''' </summary>
    Public Overrides Function Getオプション行リスト(ByVal i行番号 As Integer) As c請求_基本
        If 0 <= i行番号 AndAlso i行番号 < _オプション行リスト.Count Then
            Return _オプション行リスト(i行番号)
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Only the service type and the same-building reduction go to the weekly record; the bath
    ''' flags are not stored there.
    ''' </summary>
    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
        Dim mx As New c週間DB_データ
        With mx
            .対象_サービス種類 = サービス種類

            .対象_XX_同一建物居住減算_20人以上or50人以上 = 対象_XX_同一建物居住減算_20人以上or50人以上

        End With
        Return mx
    End Function


    ''' <summary>
    ''' i日付 is not used, so no start or end time is set on the monthly record; the inner With
    ''' targets the same object.
    ''' </summary>
    Public Overrides Function スケジュールから月間DBデータ設定(ByVal i日付 As Integer) As c月間DB_データ
        Dim mx As New c月間DB_データ
        With mx
            .対象_サービス種類 = サービス種類

            With mx
                .対象_XX_同一建物居住減算_20人以上or50人以上 = 対象_XX_同一建物居住減算_20人以上or50人以上
            End With
        End With
        Return mx
    End Function
End Class
