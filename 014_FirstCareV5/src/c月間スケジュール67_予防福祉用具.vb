' Schedule line for 予防福祉用具 with no behaviour of its own. Its one constructor takes the same
' arguments as c月間スケジュール17_福祉用具 and passes them straight to that base class. Price, transport fee,
' mountain-area flags and registration code are therefore all handled by the base class.
Imports FCLib
Public Class c月間スケジュール67_予防福祉用具
    Inherits c月間スケジュール17_福祉用具
    '----------------------------------------------------------------
    Public Sub New(
                   ByVal iサービス種類_番号 As Integer,
                   ByVal isErrAssertなし As Boolean,
                   ByVal i更新キー As String,
                   ByVal iCash事業所情報 As cCashJigyosyo,
                   ByVal i公費リスト As List(Of c請求_公費情報),
                   ByVal iサービス開始_日時 As DateTime,
                   ByVal iサービス終了_日時 As DateTime,
                   ByVal i開始日_要介護度 As String,
                   ByVal iサービスコード As String,
                   ByVal i貸与品の種類 As String,
                   ByVal i貸与品の価格 As Integer,
                   ByVal i運搬費 As Integer,
                   ByVal i商品コード As String,
                   ByVal i連番 As Integer,
                   ByVal iIs中山間地域事業所 As Boolean,
                   ByVal iIs中山間地域利用者 As Boolean,
                   ByVal i用具貸与_登録コード As String,
                   Optional ByVal is国保連請求 As Boolean = False
                   )

        ' Arguments are forwarded in their declared order, and is国保連請求 still defaults to False, so
        ' each call behaves exactly like a call on the base class.
        MyBase.New(iサービス種類_番号,
                   isErrAssertなし,
                   i更新キー,
                   iCash事業所情報,
                   i公費リスト,
                   iサービス開始_日時,
                   iサービス終了_日時,
                   i開始日_要介護度,
                   iサービスコード,
                   i貸与品の種類,
                   i貸与品の価格,
                   i運搬費,
                   i商品コード,
                   i連番,
                   iIs中山間地域事業所,
                   iIs中山間地域利用者,
                   i用具貸与_登録コード,
                   is国保連請求
                   )


    End Sub
End Class
