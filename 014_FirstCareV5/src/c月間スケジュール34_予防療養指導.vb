' A variant of the guidance schedule entry that adds no fields or overrides and passes every
' constructor argument unchanged, in the same order, to c月間スケジュール31_療養指導. There the type number
' picks the code table, and any number other than 31 uses the Get_34 lookup.
Option Explicit On
Option Strict Off

Public Class c月間スケジュール34_予防療養指導
    Inherits c月間スケジュール31_療養指導

    Sub New(ByVal iサービス種類_番号 As Integer, ByVal isErrAssertなし As Boolean, ByVal i更新キー As String, ByVal iCash事業所情報 As cCashJigyosyo, ByVal i公費リスト As List(Of c請求_公費情報), ByVal iサービス開始_日時 As Date _
                , ByVal iサービス終了_日時 As Date, ByVal i資格者区分 As String, ByVal i指導費区分 As String, ByVal i薬学的管理指導 As String, ByVal iがん患者 As String _
                , ByVal i医療機関または薬局の薬剤師 As String, ByVal i准看護師 As String, ByVal i同一建物居住減算 As String, ByVal iサポート薬局 As String _
                , ByVal iIs中山間地域事業所 As Boolean, ByVal iIs中山間地域利用者 As Boolean)
        MyBase.New(iサービス種類_番号, isErrAssertなし, i更新キー, iCash事業所情報, i公費リスト, iサービス開始_日時, iサービス終了_日時 _
                  , i資格者区分, i指導費区分, i薬学的管理指導, iがん患者, i医療機関または薬局の薬剤師, i准看護師, i同一建物居住減算, iサポート薬局, iIs中山間地域事業所, iIs中山間地域利用者)
    End Sub

End Class
