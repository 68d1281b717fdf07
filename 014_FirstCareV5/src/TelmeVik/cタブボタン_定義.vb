' Describes one top-level tab button and the sheet definitions under it. The constructor fixes the
' caption colours for the normal, focus, click, selected and disabled states. It takes the
' underline colour from RunNew_タブボタン_タブシート for this button number and copies the images and sheet
' array as given. The button control itself is not set here.
Option Explicit On

Imports FirstCareV5
Imports FCLib.en
Public Class cタブボタン_定義
#Region "定義"
#Region "格納ファイル設定"
    'タブボタン定義（画面に用意されている即オブジェクト）
    Public MajorNo As en.タブボタン_番号

    '背景色・枠の色
    Public 背景_枠色 As Color
    Public 背景_Image As System.Drawing.Image

    ''' <summary>
    ''' Both flags default to True through the optional constructor arguments.
    ''' </summary>
    Public Is有効 As Boolean
    Public Is表示 As Boolean
    Public タブボタン As MyPictureタブボタン


    Public キャプション As String

    Public キャプション_通常色 As Color
    Public キャプション_フォーカス色 As Color
    Public キャプション_クリック色 As Color
    Public キャプション_選択色 As Color
    Public キャプション_無効色 As Color

    Public アンダーライン色 As Color

    Public アンダーライン透明度 As Integer

    'fcooltabシート定義
    Public タブシート_ブランク_Image_通常 As System.Drawing.Image
    Public タブシート_ブランク_Image_フォーカス As System.Drawing.Image
    Public タブシート_ブランク_Image_クリック As System.Drawing.Image

    ''' <summary>
    ''' Stored as the caller's array reference, not a copy.
    ''' </summary>
    Public タブシート_定義() As cタブシート_定義
    Public TOP画面_Image_背景 As Image

#End Region

#Region "コンストラクタ"
    Public Sub New(ByVal MajorNo As en.タブボタン_番号,
            背景_Image As System.Drawing.Image,
            TOP画面_Image_機能説明_背景 As Image,
            ByVal キャプション As String,
            ByVal タブシート_ブランク_Image_通常 As System.Drawing.Image,
            ByVal タブシート_ブランク_Image_フォーカス As System.Drawing.Image,
            ByVal タブシート_ブランク_Image_クリック As System.Drawing.Image,
            タブシート_定義() As cタブシート_定義,
            Optional ByVal isボタン_有効 As Boolean = True,
            Optional ByVal isボタン_表示 As Boolean = True,
            Optional ByVal アンダーライン透明度 As Integer = 180)

        Me.MajorNo = MajorNo
        Me.背景_Image = 背景_Image

        Me.TOP画面_Image_背景 = TOP画面_Image_機能説明_背景

        Me.キャプション = キャプション

        With Me

            '【通常色】
            .キャプション_通常色 = Color.Black

            '【フォーカス色】
            .キャプション_フォーカス色 = Color.Black

            '【クリック色】
            .キャプション_クリック色 = Color.White

            '【選択時色】
            .キャプション_選択色 = Color.White

            '【無効時色】
            .キャプション_無効色 = Color.Gray

            '【フォーカス時下線色】
            .アンダーライン色 = RunNew_タブボタン_タブシート.Get背景色と枠色(MajorNo)

            ' Defaults to 180 unless the caller passes another value.
            .アンダーライン透明度 = アンダーライン透明度
        End With

        ' The "請求管理" caption always gets 80, overriding any value passed in.
        If キャプション = "請求管理" Then
            Me.アンダーライン透明度 = 80
        End If


        Me.タブシート_ブランク_Image_通常 = タブシート_ブランク_Image_通常
        Me.タブシート_ブランク_Image_フォーカス = タブシート_ブランク_Image_フォーカス
        Me.タブシート_ブランク_Image_クリック = タブシート_ブランク_Image_クリック

        Me.タブシート_定義 = タブシート_定義


        Me.Is有効 = isボタン_有効
        Me.Is表示 = isボタン_表示


    End Sub
#End Region
#End Region
End Class
