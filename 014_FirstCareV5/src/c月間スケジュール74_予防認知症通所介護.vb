''' <summary>
''' Monthly schedule class for preventive dementia day care that declares nothing but a constructor,
''' so all of its behaviour is inherited from c月間スケジュール72_認知症通所介護, which receives every constructor
''' argument unchanged.
''' </summary>
Public Class c月間スケジュール74_予防認知症通所介護
    Inherits c月間スケジュール72_認知症通所介護

    ''' <summary>
    ''' iList月間DB_データ may be omitted, in which case Nothing is passed on to the base constructor.
    ''' </summary>
    Public Sub New(iサービス種類_番号 As Integer, isErrAssertなし As Boolean, i更新キー As String, iCash事業所情報 As cCashJigyosyo,
                   i公費リスト As List(Of c請求_公費情報),
                   i要介護度 As String,
                   i有無_日常生活上の世話 As String,
                   iサービス開始_日時 As Date, iサービス終了_日時 As Date,
                   i減算指定 As String,
                   i入浴介助 As String,
                   i個別機能訓練 As String,
                   i栄養改善サービス As String,
                   i口腔機能向上 As String,
                   iサービス提供体制強化加算 As String,
                   iIs若年性認知症受入加算 As Boolean,
                   i送迎減算 As en.送迎減算,
                   i処遇改善加算 As String,
                   i生活機能向上連携加算 As String,
                   i栄養スクリーニング加算 As String,
                   iIs同一建物居住減算 As Boolean,
                   iFK_利用者 As String,
                   i特定処遇改善加算 As String,
                   Optional iList月間DB_データ As List(Of c月間DB_データ) = Nothing)
        ' Arguments are matched by position, and many are String, so reordering them here would
        ' still compile but would hand values to the wrong base parameters.
        MyBase.New(iサービス種類_番号, isErrAssertなし, i更新キー, iCash事業所情報, i公費リスト, i要介護度, i有無_日常生活上の世話, iサービス開始_日時, iサービス終了_日時, i減算指定, i入浴介助, i個別機能訓練, i栄養改善サービス, i口腔機能向上, iサービス提供体制強化加算, iIs若年性認知症受入加算, i送迎減算, i処遇改善加算, i生活機能向上連携加算, i栄養スクリーニング加算, iIs同一建物居住減算, iFK_利用者, i特定処遇改善加算, iList月間DB_データ)

    End Sub

End Class
