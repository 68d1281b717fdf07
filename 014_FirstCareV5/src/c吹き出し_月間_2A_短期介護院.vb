' Written from its caller (the monthly schedule list) and its schedule class: the 23 balloon (c吹き出し_月間_23_短期医療) with this type's schedule.

''' <summary>短期入所療養介護（介護医療院：2A）の月間の吹き出し。重度認知症疾患療養体制加算を選べる。</summary>
Public Class c吹き出し_月間_2A_短期介護院
    Inherits c吹き出し_月間_23_短期医療

    Public Sub New(ByRef iスケジュールデータ As c月間スケジュール2A_短期介護院, ByRef riyosyaInf As c請求_利用者情報, ByRef i提供票_日付リスト() As Boolean)
        MyBase.New(CType(iスケジュールデータ, c請求_基本), riyosyaInf, i提供票_日付リスト)
    End Sub

    Protected Overrides ReadOnly Property Is重度認知症疾患療養体制加算あり As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function Createサービス種類別スケジュール(ByVal サービス開始日時 As Date, ByVal サービス終了日時 As Date, ByVal jjV2 As cCashJigyosyo) As c請求_基本
        Dim data As c月間スケジュール2A_短期介護院 = CType(mData.スケジュールデータ, c月間スケジュール2A_短期介護院)
        Dim s要介護度 As String = m要介護度リスト(fc.d日付関係.日付D_Int(サービス開始日時))
        Return New c月間スケジュール2A_短期介護院(Mid(data.サービス種類, 1, 2), True, data.更新キー, jjV2, mData.請求_利用者情報.公費リスト,
                jjV2.詳細_短期介護医療院_施設区分, サービス開始日時, サービス終了日時, s要介護度, data._s居住の種類, data._s認知症行動心理症状緊急対応,
                data._s有無_日帰りショート, data._s療養食, data._s送迎, data._s有無_30日超過, data.対象_XX_減算指定,
                data._s夜勤勤務条件基準外, data._sユニットケア体制未整備, data.対象_XX_サービス提供体制強化, data.Is若年性認知症利用者受入加算,
                data._s緊急短期入所受入加算, 加算_介護職員処遇改善加算, data._s認知症専門ケア加算, data._s重度認知症疾患療養体制加算,
                data._s療養食_日付リスト, 加算_介護職員等特定処遇改善加算)
    End Function
End Class
