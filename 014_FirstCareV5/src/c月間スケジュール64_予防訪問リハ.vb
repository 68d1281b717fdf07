' Builds a monthly schedule entry for the preventive visiting-rehabilitation service on top of the
' visiting-rehabilitation schedule class. It adds no members beyond a constructor that forwards
' its arguments.
Option Strict On
Option Explicit On

Public Class c月間スケジュール64_予防訪問リハ
    Inherits c月間スケジュール14_訪問リハ
    Public Sub New(iサービス種類_番号 As Integer, isErrAssertなし As Boolean,
                   i更新キー As String, iCash事業所情報 As cCashJigyosyo, i公費リスト As List(Of c請求_公費情報),
                   iサービス開始_日時 As Date, iサービス終了_日時 As Date,
                   i短期集中リハビリ As String, i退院日 As Date,
                   iサービス提供体制強化加算 As String, iIs中山間地域事業所加算 As Boolean, iIs中山間地域利用者加算 As Boolean,
                   iリハビリマネジメント加算 As String,
                   i同一建物居住減算 As String, i医師が計画作成に関わっていない減算 As String, i有無_事業所評価 As String)
        ' Arguments pass through in order. False is inserted after the rehabilitation-management
        ' value, and an empty string is appended after the office-evaluation flag.
        MyBase.New(iサービス種類_番号, isErrAssertなし,
                   i更新キー, iCash事業所情報, i公費リスト,
                   iサービス開始_日時, iサービス終了_日時,
                   i短期集中リハビリ, i退院日,
                   iサービス提供体制強化加算, iIs中山間地域事業所加算, iIs中山間地域利用者加算,
                   iリハビリマネジメント加算,
                   False,
                   i同一建物居住減算, i医師が計画作成に関わっていない減算, i有無_事業所評価, "")

    End Sub
End Class
