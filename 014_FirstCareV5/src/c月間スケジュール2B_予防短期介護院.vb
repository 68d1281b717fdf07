' Builds a short-stay schedule entry as a subclass of c月間スケジュール2A_短期介護院. It adds no members of its
' own, and its two constructors only reshape arguments. The public constructor fills the
' i緊急短期入所ネットワーク slot with an empty string and chains to the private one. The private constructor
' then calls the base constructor with empty strings at three positions, so all code lookup and
' validation happen in the base class.
Option Explicit On
Option Strict Off

Public Class c月間スケジュール2B_予防短期介護院
    Inherits c月間スケジュール2A_短期介護院

    ''' <summary>
    ''' i公費リスト is ByRef here and in the private overload, so a base constructor that also takes it
    ''' ByRef can replace the caller's list variable.
    ''' </summary>
    Sub New(ByVal iサービス種類_番号 As String, ByVal isErrAssertなし As Boolean, ByVal i更新キー As String, ByVal iCash事業所情報 As FirstCareV5.cCashJigyosyo, ByRef i公費リスト As List(Of c請求_公費情報) _
                , ByVal i施設区分 As String _
                , ByVal iサービス開始_日時 As Date _
                , ByVal iサービス終了_日時 As Date _
                , ByVal i対象日_要介護度 As String _
                , ByVal i居住の種類 As String _
                , ByVal i認知症緊急対応 As String _
                , ByVal i療養食 As String _
                , ByVal i送迎 As String _
                , ByVal i30日超過 As String _
                , ByVal i減算指定 As String _
                , ByVal i夜勤勤務条件基準外 As String _
                , ByVal iユニットケア体制未整備 As String _
                , ByVal iサービス提供体制強化加算 As String _
                , ByVal iIs若年性認知症受入加算 As Boolean _
                , ByVal i処遇改善加算 As String _
                , ByVal i認知症専門ケア加算 As String _
                , ByVal i療養食加算日付 As String, ByVal i特定処遇改善加算 As String _
                )
        ' The "" in the eleventh position lines up with the private constructor's i緊急短期入所ネットワーク;
        ' every other argument keeps its order.
        Me.New(iサービス種類_番号, isErrAssertなし, i更新キー, iCash事業所情報, i公費リスト, i施設区分, iサービス開始_日時, iサービス終了_日時, i対象日_要介護度, i居住の種類, "", i認知症緊急対応, i療養食, i送迎, i30日超過, i減算指定, i夜勤勤務条件基準外, iユニットケア体制未整備, iサービス提供体制強化加算, iIs若年性認知症受入加算, i処遇改善加算, i認知症専門ケア加算, i療養食加算日付, i特定処遇改善加算)
    End Sub

    Private Sub New(ByVal iサービス種類_番号 As String, ByVal isErrAssertなし As Boolean, ByVal i更新キー As String, ByVal iCash事業所情報 As FirstCareV5.cCashJigyosyo, ByRef i公費リスト As List(Of c請求_公費情報) _
                , ByVal i施設区分 As String _
                , ByVal iサービス開始_日時 As Date _
                , ByVal iサービス終了_日時 As Date _
                , ByVal i対象日_要介護度 As String _
                , ByVal i居住の種類 As String _
                , ByVal i緊急短期入所ネットワーク As String _
                , ByVal i認知症緊急対応 As String _
                , ByVal i療養食 As String _
                , ByVal i送迎 As String _
                , ByVal i30日超過 As String _
                , ByVal i減算指定 As String _
                , ByVal i夜勤勤務条件基準外 As String _
                , ByVal iユニットケア体制未整備 As String _
                , ByVal iサービス提供体制強化加算 As String _
                , ByVal iIs若年性認知症受入加算 As Boolean _
                , ByVal i処遇改善加算 As String _
                , ByVal i認知症専門ケア加算 As String _
                , ByVal i療養食加算日付 As String, ByVal i特定処遇改善加算 As String _
                )
        ' The base order differs from this class's parameter list: i認知症緊急対応 follows i居住の種類
        ' directly and is followed by "". Empty strings also come before i処遇改善加算 and before
        ' i療養食加算日付. Shifting any of these would move every later argument into the wrong base
        ' parameter.
        MyBase.New(iサービス種類_番号, isErrAssertなし, i更新キー, iCash事業所情報, i公費リスト, i施設区分, iサービス開始_日時, iサービス終了_日時, i対象日_要介護度, i居住の種類, i認知症緊急対応, "", i療養食, i送迎, i30日超過, i減算指定, i夜勤勤務条件基準外, iユニットケア体制未整備, iサービス提供体制強化加算, iIs若年性認知症受入加算, "", i処遇改善加算, i認知症専門ケア加算, "", i療養食加算日付, i特定処遇改善加算)
    End Sub

End Class
