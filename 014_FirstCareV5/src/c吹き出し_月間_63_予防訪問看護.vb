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
End Class
