''' <summary>
''' One function a configurable side button can take (Runサイドボタン.makeListサイドボタン定義): the names
''' shown in the settings dialog, on the button and in its tool tip, the tag saved in the ini
''' (SideBar1-6), and the page it dispatches to by default and in サービス提供 / 居住 mode
''' (a mode Major of TOP画面 means "same as the default").
''' </summary>
Public Class cサイドボタン_定義
    Public ReadOnly 設定ダイアログ表示_文字列 As String
    Public ReadOnly 設定ダイアログTag_文字列 As String
    Public ReadOnly キャプション_文字列 As String
    Public ReadOnly ツールチップ_文字列 As String
    Public ReadOnly Major As en.タブボタン_番号
    Public ReadOnly Minor As en.タブシート_番号
    Public ReadOnly Page As Integer
    Public ReadOnly 透明度 As Integer
    Public ReadOnly 提供モード_Major As en.タブボタン_番号
    Public ReadOnly 提供モード_Minor As en.タブシート_番号
    Public ReadOnly 提供モード_Page As Integer
    Public ReadOnly 居住モード_Major As en.タブボタン_番号
    Public ReadOnly 居住モード_Minor As en.タブシート_番号
    Public ReadOnly 居住モード_Page As Integer

    Public Sub New(ByVal i設定ダイアログ表示 As String, ByVal i設定ダイアログTag As String, ByVal iキャプション As String, ByVal iツールチップ As String,
                   ByVal iMajor As en.タブボタン_番号, ByVal iMinor As en.タブシート_番号, ByVal iPage As Integer, ByVal i透明度 As Integer,
                   ByVal i提供Major As en.タブボタン_番号, ByVal i提供Minor As en.タブシート_番号, ByVal i提供Page As Integer,
                   ByVal i居住Major As en.タブボタン_番号, ByVal i居住Minor As en.タブシート_番号, ByVal i居住Page As Integer)
        設定ダイアログ表示_文字列 = i設定ダイアログ表示
        設定ダイアログTag_文字列 = i設定ダイアログTag
        キャプション_文字列 = iキャプション
        ツールチップ_文字列 = iツールチップ
        Major = iMajor
        Minor = iMinor
        Page = iPage
        透明度 = i透明度
        提供モード_Major = i提供Major
        提供モード_Minor = i提供Minor
        提供モード_Page = i提供Page
        居住モード_Major = i居住Major
        居住モード_Minor = i居住Minor
        居住モード_Page = i居住Page
    End Sub
End Class
