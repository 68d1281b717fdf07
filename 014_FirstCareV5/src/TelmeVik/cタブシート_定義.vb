' Holds the definition of one tab sheet: its number, page, caption text and colour, list-tab flag
' and optional description image. The constructor leaves the sheet button Nothing and both display
' flags False, so they must be set elsewhere.
Option Explicit On

Imports FirstCareV5
Public Class cタブシート_定義
    Public MinorNo As en.タブシート_番号
    Public PageNo As Integer
    Public Text As String

    Public TextForeColor As Color

    Public タブシート As MyPictureボタン

#Region "詳細タブ位置に関するプロパティ"
    Public Is一覧タブ As Boolean
#End Region

#Region "格納ファイル設定"
    Public Isタブ表示 As Boolean
    Public Isタブ有効 As Boolean
    Public TOP画面_Image_機能説明 As Image
#End Region

#Region "コンストラクタ"
    Public Sub New(minorNo As en.タブシート_番号, text As String,
            Optional ByVal is一覧タブ As Boolean = False, Optional pageNo As Integer = 0,
            Optional ByVal iTOP画面_Image_機能説明 As System.Drawing.Image = Nothing,
            Optional ByVal iTextForeColor As System.Drawing.Color? = Nothing)
        Me.MinorNo = minorNo
        Me.PageNo = pageNo
        Me.Text = text

        ' A Nothing colour argument falls back to Black.
        If iTextForeColor Is Nothing Then Me.TextForeColor = Color.Black Else Me.TextForeColor = iTextForeColor.Value

        Me.Is一覧タブ = is一覧タブ
        Me.TOP画面_Image_機能説明 = iTOP画面_Image_機能説明
    End Sub

#End Region
End Class
