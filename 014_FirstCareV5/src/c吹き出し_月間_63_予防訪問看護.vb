' Written from its callers (the monthly schedule list and the 63 pop-up data class) and c吹き出し_月間_13_訪問看護, which already
' handles type 63 (介護予防訪問看護) on the same form f吹き出し_13_訪問看護.

''' <summary>
''' 介護予防訪問看護（63）の月間の吹き出し。画面と処理は訪問看護（13）の吹き出しと同じで、13 の処理がサービス種類 63 を
''' 見分ける。呼び出し元が渡す月単位情報は、この吹き出しを開いた月のもの（月単位情報）として持つ。
''' </summary>
Public Class c吹き出し_月間_63_予防訪問看護
    Inherits c吹き出し_月間_13_訪問看護

    Private m月単位情報 As c請求_月単位情報

    Public Sub New(ByRef iスケジュールデータ As c月間スケジュール63_予防訪問看護,
                   ByRef riyosyaInf As c請求_利用者情報,
                   ByRef i提供票_日付リスト() As Boolean,
                   ByVal i中山間地域事業所リスト As List(Of String),
                   ByVal i中山間地域利用者リスト As List(Of String),
                   ByVal i初回加算事業所リスト As List(Of String),
                   ByVal iスケジュール内全事業所リスト As List(Of String),
                   Optional ByVal i医療_請求_利用者情報 As c医療_請求_利用者情報 = Nothing,
                   Optional ByVal i月単位情報 As c請求_月単位情報 = Nothing,
                   Optional ByVal i月間スケジュール_リスト As List(Of c月間DB_データ) = Nothing)
        MyBase.New(iスケジュールデータ, riyosyaInf, i提供票_日付リスト, i中山間地域事業所リスト, i中山間地域利用者リスト, i初回加算事業所リスト, iスケジュール内全事業所リスト, i医療_請求_利用者情報, i月間スケジュール_リスト, Nothing)
        m月単位情報 = i月単位情報
    End Sub

    ''' <summary>この吹き出しを開いた月の月単位情報（呼び出し元が渡したもの。渡されなければ Nothing）。</summary>
    Public ReadOnly Property 月単位情報 As c請求_月単位情報
        Get
            Return m月単位情報
        End Get
    End Property

    ' The 13 balloon builds a c月間スケジュール13_訪問看護; the close of a 63 balloon (c請求_月単位情報) reads a
    ' c月間スケジュール63_予防訪問看護, so the 63 balloon makes that from the same values.
    Overrides Function Createサービス種類別スケジュール(ByVal サービス開始日時 As Date, ByVal サービス終了日時 As Date, jjV2 As cCashJigyosyo) As c請求_基本
        Dim s As c月間スケジュール13_訪問看護 = mData.スケジュールデータ
        Return New c月間スケジュール63_予防訪問看護(fc.ToInt(s.サービス種類), True, s.更新キー, jjV2, mData.請求_利用者情報.公費リスト,
            サービス開始日時, サービス終了日時, クライアントForm.cmb訪問看護_夜間深夜.selected区分, s._s資格者区分,
            s._s有無_二人訪問, s._s有無_二人訪問_30分未満, s._s複数訪問, s._s有無_時間延長,
            s._s有無_緊急時訪問看護, s._s特別管理加算区分, s._s有無_緊急時夜朝加算,
            s._s指定済み_緊急時訪問加算_FK_事業所, s._s指定済み_特別管理加算_FK_事業所, s._s指定済み_特別管理加算_区分,
            s._s指定済み_退院時共同指導加算_FK_事業所_1回目, s._s指定済み_退院時共同指導加算_サービス種類_1回目, s._s摘要_指導加算_指導日_1回目,
            s._s指定済み_退院時共同指導加算_FK_事業所_2回目, s._s指定済み_退院時共同指導加算_サービス種類_2回目, s._s摘要_指導加算_指導日_2回目,
            s.対象_XX_サービス提供体制強化, s.Is中山間地域_事業所加算, s.Is中山間地域_利用者加算, s._s有無_初回加算,
            s._s有無_看護体制強化加算, s._s有無_一日で２回超, s._s有無_強制でリハビリ2超,
            加算_同一建物居住減算_20人以上Or50人以上, s.FK_サテライト, s._医療_訪問看護スケジュール)
    End Function
End Class
