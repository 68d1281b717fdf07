' Written from cデータ_請求_利用者請求書Converter.Create印刷オプション (the options it sets) and c画面_利用者請求 (Is印刷_利用日カレンダー).
Option Strict Off
Option Explicit On

Namespace Global.FcStandardReports

    ''' <summary>The settings shared by every page of one invoice/receipt print run.</summary>
    <Serializable()>
    Public Class c利用者請求書PrintOption
        ''' <summary>Offset of the printout (in 1/100 mm steps as set on the print-position screen).</summary>
        Public LeftTopMargin As System.Drawing.Point

        Public Is居宅版 As Boolean
        Public Is施設版 As Boolean
        Public Is複合型サービス版_認証済み As Boolean
        Public Is小規模多機能版_認証済み As Boolean
        Public Is体験版 As Boolean

        Public 請求日 As Date
        Public 請求日テキスト As String = ""

        Public Is封筒の窓付き印刷 As Boolean
        Public Is封筒の窓付き印刷_窓内に利用者名を印字 As Boolean

        Public Is印刷_請求書 As Boolean
        Public Is印刷_請求書控 As Boolean
        Public Is印刷_領収書 As Boolean
        Public Is印刷_領収書控 As Boolean

        Public Is印刷_引き落とし日 As Boolean
        Public 引き落とし日文言_前 As String = ""
        Public 引き落とし日 As Date
        Public 引き落とし日テキスト As String = ""
        Public 引き落とし日文言_後 As String = ""

        Public Is印刷_医療費控除_金額 As Boolean
        Public Is印刷_医療費控除_文言印刷 As Boolean
        Public Is印刷_医療保険請求額 As Boolean
        Public Is印刷_小規模多機能_医療系サービスと併用の時に医療費控除対象額を印刷 As Boolean

        Public 領収日 As Date
        Public 領収日空欄元号印字 As Boolean
        Public 領収日テキスト As String = ""

        ''' <summary>-1 when not entered.</summary>
        Public 入力_医療費控除額 As Integer = -1

        Public Is印刷_利用日カレンダー As Boolean
        Public Is印刷_保険外利用日 As Boolean
        Public Is印刷_利用日カレンダーAlso領収書 As Boolean
    End Class

End Namespace
