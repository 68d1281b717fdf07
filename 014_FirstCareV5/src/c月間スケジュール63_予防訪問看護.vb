' Builds a monthly schedule entry for the preventive visiting-nursing service on top of the
' visiting-nursing schedule class. It adds no members beyond a constructor, which takes a shorter
' argument list and forwards it to the base constructor in the same order. Base-constructor slots
' that this service does not take are filled with fixed values, so all computation is done by the
' base class.
Option Strict On
Option Explicit On

Public Class c月間スケジュール63_予防訪問看護
    Inherits c月間スケジュール13_訪問看護
    ''' <summary>
    ''' The parameter order mirrors the base constructor. The optional medical schedule defaults to
    ''' Nothing and is forwarded as given.
    ''' </summary>
    Public Sub New(iサービス種類_番号 As Integer, isErrAssertなし As Boolean,
                   i更新キー As String, iCash事業所情報 As cCashJigyosyo, i公費リスト As List(Of c請求_公費情報),
                   iサービス開始_日時 As Date, iサービス終了_日時 As Date, i時間帯 As en.訪問看護_時間帯区分,
                   i資格者区分 As String, i有無_二人訪問 As String, i有無_二人訪問_30分未満 As String, i複数訪問 As String,
                   i有無_時間延長 As String,
                   i有無_緊急時加算 As String, i有無_特別管理加算 As String, i有無_緊急時夜朝加算 As String,
                   i指定済み_緊急時訪問加算_FK_事業所 As String, i指定済み_特別管理加算_FK_事業所 As String, i指定済み_特別管理加算_区分 As String,
                   i指定済み_退院時共同指導加算_FK_事業所_1回目 As String, i指定済み_退院時共同指導加算_サービス種類_1回目 As Integer, i摘要_指導加算_指導日_1回目 As Date,
                   i指定済み_退院時共同指導加算_FK_事業所_2回目 As String, i指定済み_退院時共同指導加算_サービス種類_2回目 As Integer, i摘要_指導加算_指導日_2回目 As Date,
                   iサービス提供体制強化加算 As String, iIs中山間地域事業所加算 As Boolean, iIs中山間地域利用者加算 As Boolean,
                   i有無_初回加算 As String,
                   i有無_看護体制強化加算 As String, i有無_一日で２回超 As String, i有無_強制でリハビリ2超 As String,
                   i同一建物居住減算 As String, iFK_サテライト As Integer, Optional i医療_訪問看護スケジュール As c医療_月間DB_データ = Nothing)
        ' Two "1.非該当" strings and Nothing are inserted after the qualification class. Empty
        ' strings follow the second discharge-guidance date and the initial-visit flag, and
        ' Nothing comes before the satellite key. Moving any forwarded argument would shift it
        ' into the wrong base slot.
        MyBase.New(iサービス種類_番号, isErrAssertなし,
                   i更新キー, iCash事業所情報, i公費リスト,
                   iサービス開始_日時, iサービス終了_日時, i時間帯,
                   i資格者区分,
                   "1.非該当", "1.非該当", Nothing,
                   i有無_二人訪問, i有無_二人訪問_30分未満, i複数訪問,
                   i有無_時間延長,
                   i有無_緊急時加算, i有無_特別管理加算, i有無_緊急時夜朝加算,
                   i指定済み_緊急時訪問加算_FK_事業所, i指定済み_特別管理加算_FK_事業所, i指定済み_特別管理加算_区分,
                   i指定済み_退院時共同指導加算_FK_事業所_1回目, i指定済み_退院時共同指導加算_サービス種類_1回目, i摘要_指導加算_指導日_1回目,
                   i指定済み_退院時共同指導加算_FK_事業所_2回目, i指定済み_退院時共同指導加算_サービス種類_2回目, i摘要_指導加算_指導日_2回目,
                   "",
                   iサービス提供体制強化加算, iIs中山間地域事業所加算, iIs中山間地域利用者加算,
                   i有無_初回加算,
                   "",
                   i有無_看護体制強化加算, i有無_一日で２回超, i有無_強制でリハビリ2超,
                   i同一建物居住減算, Nothing, iFK_サテライト, i医療_訪問看護スケジュール)
    End Sub
End Class
