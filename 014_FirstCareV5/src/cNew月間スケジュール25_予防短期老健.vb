''' <summary>
''' Adapts cNew月間スケジュール22_短期老健's constructor to a shorter argument list and adds no members of its
''' own. The public constructor forwards to a private one, which hands everything to the base and
''' fills four base string slots with empty strings.
''' </summary>
Public Class cNew月間スケジュール25_予防短期老健
    Inherits cNew月間スケジュール22_短期老健

    ''' <summary>
    ''' Callers pass i体制維持Ⅰ, which lands in the private constructor's i体制維持 parameter. The four
    ''' strings the base takes beyond these are not asked for.
    ''' </summary>
    Sub New(ByVal iサービス種類_番号 As Integer, ByVal isErrAssertなし As Boolean, ByVal i更新キー As String, ByVal iCash事業所情報 As cCashJigyosyo, ByRef i公費リスト As List(Of c請求_公費情報), ByVal iサービス開始_日時 As Date, ByVal iサービス終了_日時 As Date, ByVal i対象日_要介護度 As String, ByVal i居住の種類 As String, ByVal i個別リハ As String, ByVal i個別リハ_日付リスト As String, ByVal i療養食 As String, ByVal i送迎 As String, ByVal i夜勤職員配置加算 As String, ByVal i認知症行動心理症状緊急対応 As String, ByVal i30日超過 As String, ByVal i減算指定 As String, ByVal i夜勤勤務条件基準外 As String, ByVal iユニットケア体制未整備 As String, ByVal i体制維持Ⅰ As String, ByVal iサービス提供体制強化加算 As String, ByVal iIs若年性認知症受入加算 As Boolean, ByVal i処遇改善加算 As String, ByVal i認知症専門ケア加算 As String, ByVal i体制維持Ⅱ As String, ByVal i在宅復帰在宅療養支援機能加算 As String, ByVal i療養食加算日付 As String, ByVal i特定処遇改善加算 As String)
        ' The literal 0 only fills ダミーInt. Without that extra Integer, both constructors would
        ' have identical parameter types, and Visual Basic rejects such duplicate overloads.
        Me.New(iサービス種類_番号, isErrAssertなし, i更新キー, iCash事業所情報, i公費リスト, iサービス開始_日時, iサービス終了_日時, i対象日_要介護度, i居住の種類, i個別リハ, i個別リハ_日付リスト, i療養食, i送迎, i夜勤職員配置加算, i認知症行動心理症状緊急対応, i30日超過, i減算指定, i夜勤勤務条件基準外, iユニットケア体制未整備, i体制維持Ⅰ, 0, iサービス提供体制強化加算, iIs若年性認知症受入加算, i処遇改善加算, i認知症専門ケア加算, i体制維持Ⅱ, i在宅復帰在宅療養支援機能加算, i療養食加算日付, i特定処遇改善加算)
    End Sub
    Private Sub New(ByVal iサービス種類_番号 As Integer, ByVal isErrAssertなし As Boolean, ByVal i更新キー As String, ByVal iCash事業所情報 As cCashJigyosyo, ByRef i公費リスト As List(Of c請求_公費情報), ByVal iサービス開始_日時 As Date, ByVal iサービス終了_日時 As Date, ByVal i対象日_要介護度 As String, ByVal i居住の種類 As String, ByVal i個別リハ As String, ByVal i個別リハ_日付リスト As String, ByVal i療養食 As String, ByVal i送迎 As String, ByVal i夜勤職員配置加算 As String, ByVal i認知症行動心理症状緊急対応 As String, ByVal i30日超過 As String, ByVal i減算指定 As String, ByVal i夜勤勤務条件基準外 As String, ByVal iユニットケア体制未整備 As String, ByVal i体制維持 As String, ByVal ダミーInt As Integer, ByVal iサービス提供体制強化加算 As String, ByVal iIs若年性認知症受入加算 As Boolean, ByVal i処遇改善加算 As String, ByVal i認知症専門ケア加算 As String, ByVal i体制維持Ⅱ As String, ByVal i在宅復帰在宅療養支援機能加算 As String, ByVal i療養食加算日付 As String, ByVal i特定処遇改善加算 As String)
        ' Arguments bind by position, so the empty strings must stay directly after i個別リハ_日付リスト
        ' and after iIs若年性認知症受入加算. ダミーInt is not passed on.
        MyBase.New(iサービス種類_番号, isErrAssertなし, i更新キー, iCash事業所情報, i公費リスト, iサービス開始_日時, iサービス終了_日時, i対象日_要介護度, i居住の種類, i個別リハ, i個別リハ_日付リスト, "", "", i療養食, i送迎, i夜勤職員配置加算, i認知症行動心理症状緊急対応, i30日超過, i減算指定, i夜勤勤務条件基準外, iユニットケア体制未整備, i体制維持, iサービス提供体制強化加算, iIs若年性認知症受入加算, "", "", i処遇改善加算, i認知症専門ケア加算, i体制維持Ⅱ, i在宅復帰在宅療養支援機能加算, i療養食加算日付, i特定処遇改善加算)
    End Sub
End Class
