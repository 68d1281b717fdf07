' Draws the caption of a tab button and, for non-active buttons, a coloured underline band. Any
' text up to and including the first full-width colon is dropped, and the rest is centred. When
' the mail-icon flag is set, a Wingdings mark is drawn at the top-left. The line colour is kept in
' a one-element list that stays Nothing until it is first set, so Black doubles as "no underline".
Imports FirstCareV5
Imports FCLib
Public Class MyPictureタブボタン
    Inherits MyPictureボタン

    ''' <summary>
    ''' Stays Nothing until the line colour is first assigned, and only element 0 is ever read or
    ''' written.
    ''' </summary>
    Dim mタブボタン_ライン色_リスト As List(Of Color) 'クラス内でのみ使用される変数は、Dim（private）
    Property _Myタブボタン_ライン色 As Color
        Get
            ' Reading the colour before any assignment gives Black, which the paint method treats
            ' as "draw no band".
            If mタブボタン_ライン色_リスト Is Nothing Then Return Color.Black
            Return mタブボタン_ライン色_リスト(0)
        End Get
        Set(ByVal value As Color)
            If mタブボタン_ライン色_リスト Is Nothing Then
                mタブボタン_ライン色_リスト = New List(Of Color)
                mタブボタン_ライン色_リスト.Add(value)
            End If
            mタブボタン_ライン色_リスト(0) = value
        End Set
    End Property

    Dim mタブボタン_ライン色_透明度 As Integer
    Property _Myタブボタン_ライン色_透明度 As Integer
        Get
            Return mタブボタン_ライン色_透明度
        End Get
        Set(value As Integer)
            mタブボタン_ライン色_透明度 = value
        End Set
    End Property


    Dim mIsメールアイコン付き As Boolean
    Property _MyIsメールアイコン付き As Boolean
        Get
            Return mIsメールアイコン付き
        End Get
        Set(ByVal value As Boolean)
            mIsメールアイコン付き = value
        End Set

    End Property

    Public Overrides Sub _MyPaintキャプション(ByVal g As System.Drawing.Graphics, ByVal caption As String, ByVal btnStatus As FCLib.en.ボタン_表示状態, ByVal mojiColor As System.Drawing.Color, ByVal adjLeft As Integer, ByVal adjTop As Integer, ByVal width As Integer, ByVal height As Integer, ByVal fontName As String, ByVal fontSize As Integer, ByVal fontStyle As System.Drawing.FontStyle)

        Dim font As System.Drawing.Font
        font = New Drawing.Font(fontName, fontSize, fontStyle)

        Dim cap = caption
        ' InStr is 1-based, so for "タブ：請求" the colon is at 3 and Mid from 4 keeps "請求".
        If 0 < InStr(cap, "：") Then  'タブ名している場合タブ名はカット。
            cap = Mid(cap, InStr(cap, "：") + 1)
        End If

        fc.gグラフィック関係.draw文字列_センタリング(g, adjLeft, adjTop, width, height, cap, mojiColor, font)

        If _MyIsメールアイコン付き Then
            Using font2 As New Drawing.Font("Wingdings", 9)

                fc.gグラフィック関係.draw文字列(g, 2, 2, "*", mojiColor, font2)
            End Using
        End If

        If btnStatus <> FCLib.en.ボタン_表示状態.アクティブ Then

            ' Black means no underline: nothing is drawn here, including when the colour was never
            ' set.
            If _Myタブボタン_ライン色 = Color.Black Then
            Else
                Dim sty As Integer = 6
                Dim i As Integer = 0
                i = height - 13
                Dim ww As Integer = width - sty - sty + 3

                ' Draws four one-pixel rows from height-14 to height-11, for example rows 26 to 29
                ' when height is 40. The alpha comes from the opacity property and RGB from the
                ' line colour.
                For i = height - 11 - 4 + 1 To height - 11
                    fc.gグラフィック関係.draw直線(g, sty, i, ww, i, Color.FromArgb(_Myタブボタン_ライン色_透明度, _Myタブボタン_ライン色.R, _Myタブボタン_ライン色.G, _Myタブボタン_ライン色.B), 1)
                Next

            End If

        End If

        ' Disposed by hand because it was created without Using, unlike font2.
        font.Dispose()

    End Sub
End Class
