' Draws a vital-signs chart onto PictureBox1 each time it paints: a shaded plot area with six
' value scales labelled at every tick, filled bands for 血圧_面グラフ items, polylines for every other
' item, and a strip of word-wrapped comments, one per column, under the plot. Callers fill the
' data through Add or by assigning Items, then call Refresh. Refresh repaints the picture box, and
' its Paint handler runs drawGraph, which works out the plot and comment rectangles and calls the
' draw helpers in a fixed back-to-front order. Each item turns its values into pixels with the
' min/max scale pair of its own type, so every series shares one set of horizontal grid lines
' while keeping its own value range. The properties only store settings and nothing is drawn until
' the next paint.
Option Strict Off
Imports FCLib

Public Class Myバイタル_折れ線_面グラフ

#Region "プロパティ"
    '現状 列数は、最大6
    Dim m列数 As Integer = 6
    ''' <summary>
    ''' Number of equal columns used by the grid, the point x positions and the comment strip.
    ''' drawコメント reads one comment per column from the first item, so that item's comment array
    ''' needs at least this many entries. A value of zero makes _My列幅 fail, because the division
    ''' gives Infinity, which cannot be converted to Integer.
    ''' </summary>
    Public Property _My列数() As Integer
        Get
            Return m列数
        End Get
        Set(value As Integer)
            m列数 = value
        End Set
    End Property
    ''' <summary>
    ''' Pixel width of one column, taken from the control's own Width minus both label margins.
    ''' Example: Width 695 gives (695 − 55 − 40) / 6 = 100. The Double quotient is narrowed to
    ''' Integer on return, which Option Strict Off allows, so halves round to even.
    ''' </summary>
    Public ReadOnly Property _My列幅() As Integer
        Get
            Return (Me.Width - _My右側_メモリ幅 - _My左側_メモリ幅) / _My列数
        End Get
    End Property

    '現状、目盛の数(数値の最高値～最低値間のきざみ数)は
    '脈拍・呼吸・血圧・体温・酸素・体重とも共通で、上記で設定されている数の数だけ水平線を引く。
    Dim m目盛_きざみ数 As Integer = 8
    ''' <summary>
    ''' Divisor for both the tick labels and the horizontal grid lines. With 8, pulse 30–110 steps
    ''' by 10, 血圧 0–200 by 25 and 体温 33–41 by 1.
    ''' </summary>
    Public Property _My目盛_きざみ数() As Integer
        Get
            Return m目盛_きざみ数
        End Get
        Set(value As Integer)
            m目盛_きざみ数 = value
        End Set
    End Property
#Region "脈拍"
    Dim m脈拍_グラフ_線色 As Color = Color.FromArgb(200, 191, 109)
    ''' <summary>
    ''' Stroke colour that draw折れ線グラフ uses for pulse. It is also the fallback for any line item
    ''' whose type matches none of the other branches there.
    ''' </summary>
    Public Property _My脈拍_グラフ_線色 As Color
        Get
            Return m脈拍_グラフ_線色
        End Get
        Set(value As Color)
            m脈拍_グラフ_線色 = value
        End Set
    End Property
    Dim m脈拍_目盛_表示色 As Color = Color.FromArgb(210, 201, 119)
    Public Property _My脈拍_目盛_表示色 As Color
        Get
            Return m脈拍_目盛_表示色
        End Get
        Set(value As Color)
            m脈拍_目盛_表示色 = value
        End Set
    End Property

    '脈拍数値を表示する位置
    Dim m脈拍_目盛_表示位置 As Integer = 1
    ''' <summary>
    ''' X position of this scale's labels. A value of zero or more is an absolute x from the
    ''' picture's left edge. A negative value is an offset back from x2 plus the right margin; for
    ''' example, −60 with x2 = 643 and margin 55 puts the label at 638.
    ''' </summary>
    Public Property _My脈拍_目盛_表示位置 As Integer
        Get
            Return m脈拍_目盛_表示位置
        End Get
        Set(value As Integer)
            m脈拍_目盛_表示位置 = value
        End Set
    End Property

    Dim m脈拍_目盛_最高数値 As Double = 110
    ''' <summary>
    ''' Scale maximum, drawn on the plot's top line, with the minimum on its bottom line. Values
    ''' above the maximum are clamped to the top, and values below the minimum land below the plot
    ''' and are clamped to the bottom. A maximum equal to the minimum makes the pixels-per-unit
    ''' factor infinite.
    ''' </summary>
    Public Property _My脈拍_目盛_最高数値 As Double
        Get
            Return m脈拍_目盛_最高数値
        End Get
        Set(value As Double)
            m脈拍_目盛_最高数値 = value
        End Set
    End Property
    Dim m脈拍_目盛_最低数値 As Double = 30
    Public Property _My脈拍_目盛_最低数値 As Double
        Get
            Return m脈拍_目盛_最低数値
        End Get
        Set(value As Double)
            m脈拍_目盛_最低数値 = value
        End Set
    End Property

    Dim m脈拍_基準_上限数値 As Double = 68
    ''' <summary>
    ''' Upper edge of the reference band. The band is painted only when Items holds exactly one item
    ''' of this type, and it is clamped to the scale range first.
    ''' </summary>
    Public Property _My脈拍_基準_上限数値 As Double
        Get
            Return m脈拍_基準_上限数値
        End Get
        Set(value As Double)
            m脈拍_基準_上限数値 = value
        End Set
    End Property
    Dim m脈拍_基準_下限数値 As Double = 60
    Public Property _My脈拍_基準_下限数値 As Double
        Get
            Return m脈拍_基準_下限数値
        End Get
        Set(value As Double)
            m脈拍_基準_下限数値 = value
        End Set
    End Property
#End Region

#Region "呼吸"
    Dim m呼吸_グラフ_線色 As Color = Color.FromArgb(170, 202, 102)
    Public Property _My呼吸_グラフ_線色 As Color
        Get
            Return m呼吸_グラフ_線色
        End Get
        Set(value As Color)
            m呼吸_グラフ_線色 = value
        End Set
    End Property
    Dim m呼吸_目盛_表示色 As Color = Color.FromArgb(170, 202, 102)
    Public Property _My呼吸_目盛_表示色 As Color
        Get
            Return m呼吸_目盛_表示色
        End Get
        Set(value As Color)
            m呼吸_目盛_表示色 = value
        End Set
    End Property

    '呼吸数値を表示する位置
    Dim m呼吸_目盛_表示位置 As Integer = -60
    Public Property _My呼吸_目盛_表示位置 As Integer
        Get
            Return m呼吸_目盛_表示位置
        End Get
        Set(value As Integer)
            m呼吸_目盛_表示位置 = value
        End Set
    End Property

    Dim m呼吸_目盛_最高数値 As Double = 30
    Public Property _My呼吸_目盛_最高数値 As Double
        Get
            Return m呼吸_目盛_最高数値
        End Get
        Set(value As Double)
            m呼吸_目盛_最高数値 = value
        End Set
    End Property
    Dim m呼吸_目盛_最低数値 As Double = 6
    Public Property _My呼吸_目盛_最低数値 As Double
        Get
            Return m呼吸_目盛_最低数値
        End Get
        Set(value As Double)
            m呼吸_目盛_最低数値 = value
        End Set
    End Property

    Dim m呼吸_基準_上限数値 As Double = 20
    Public Property _My呼吸_基準_上限数値 As Double
        Get
            Return m呼吸_基準_上限数値
        End Get
        Set(value As Double)
            m呼吸_基準_上限数値 = value
        End Set
    End Property
    Dim m呼吸_基準_下限数値 As Double = 16
    Public Property _My呼吸_基準_下限数値 As Double
        Get
            Return m呼吸_基準_下限数値
        End Get
        Set(value As Double)
            m呼吸_基準_下限数値 = value
        End Set
    End Property
#End Region

#Region "血圧"
    Dim m血圧_グラフ_枠色 As Color = Color.FromArgb(146, 176, 214)
    ''' <summary>
    ''' 枠色 is the outline colour of the blood-pressure band and 面色 below is its polygon fill.
    ''' </summary>
    Public Property _My血圧_グラフ_枠色 As Color
        Get
            Return m血圧_グラフ_枠色
        End Get
        Set(value As Color)
            m血圧_グラフ_枠色 = value
        End Set
    End Property

    Dim m血圧_グラフ_面色 As Color = Color.FromArgb(204, 219, 236)
    Public Property _My血圧_グラフ_面色 As Color
        Get
            Return m血圧_グラフ_面色
        End Get
        Set(value As Color)
            m血圧_グラフ_面色 = value
        End Set
    End Property

    Dim m血圧_目盛_表示色 As Color = Color.FromArgb(184, 204, 228)
    Public Property _My血圧_目盛_表示色 As Color
        Get
            Return m血圧_目盛_表示色
        End Get
        Set(value As Color)
            m血圧_目盛_表示色 = value
        End Set
    End Property

    '血圧数値を表示する位置
    Dim m血圧_目盛_表示位置 As Integer = -38
    Public Property _My血圧_目盛_表示位置 As Integer
        Get
            Return m血圧_目盛_表示位置
        End Get
        Set(value As Integer)
            m血圧_目盛_表示位置 = value
        End Set
    End Property

    Dim m血圧_目盛_最高数値 As Double = 200
    Public Property _My血圧_目盛_最高数値 As Double
        Get
            Return m血圧_目盛_最高数値
        End Get
        Set(value As Double)
            m血圧_目盛_最高数値 = value
        End Set
    End Property
    Dim m血圧_目盛_最低数値 As Double = 0
    ''' <summary>
    ''' Because this scale starts at 0, a missing low value (left at 0) is drawn on the plot's
    ''' bottom line.
    ''' </summary>
    Public Property _My血圧_目盛_最低数値 As Double
        Get
            Return m血圧_目盛_最低数値
        End Get
        Set(value As Double)
            m血圧_目盛_最低数値 = value
        End Set
    End Property

    Dim m血圧_基準_上限数値 As Double = 140
    Public Property _My血圧_基準_上限数値 As Double
        Get
            Return m血圧_基準_上限数値
        End Get
        Set(value As Double)
            m血圧_基準_上限数値 = value
        End Set
    End Property
    Dim m血圧_基準_下限数値 As Double = 90
    Public Property _My血圧_基準_下限数値 As Double
        Get
            Return m血圧_基準_下限数値
        End Get
        Set(value As Double)
            m血圧_基準_下限数値 = value
        End Set
    End Property
#End Region

#Region "体温"
    Dim m体温_グラフ_線色 As Color = Color.FromArgb(181, 166, 200)
    Public Property _My体温_グラフ_線色 As Color
        Get
            Return m体温_グラフ_線色
        End Get
        Set(value As Color)
            m体温_グラフ_線色 = value
        End Set
    End Property
    Dim m体温_目盛_表示色 As Color = Color.FromArgb(204, 193, 217)
    Public Property _My体温_目盛_表示色 As Color
        Get
            Return m体温_目盛_表示色
        End Get
        Set(value As Color)
            m体温_目盛_表示色 = value
        End Set
    End Property

    '体温数値を表示する位置
    Dim m体温_目盛_表示位置 As Integer = 20
    Public Property _My体温_目盛_表示位置 As Integer
        Get
            Return m体温_目盛_表示位置
        End Get
        Set(value As Integer)
            m体温_目盛_表示位置 = value
        End Set
    End Property

    Dim m体温_目盛_最高数値 As Double = 41
    Public Property _My体温_目盛_最高数値 As Double
        Get
            Return m体温_目盛_最高数値
        End Get
        Set(value As Double)
            m体温_目盛_最高数値 = value
        End Set
    End Property
    Dim m体温_目盛_最低数値 As Double = 33
    Public Property _My体温_目盛_最低数値 As Double
        Get
            Return m体温_目盛_最低数値
        End Get
        Set(value As Double)
            m体温_目盛_最低数値 = value
        End Set
    End Property

    Dim m体温_基準_上限数値 As Double = 37
    Public Property _My体温_基準_上限数値 As Double
        Get
            Return m体温_基準_上限数値
        End Get
        Set(value As Double)
            m体温_基準_上限数値 = value
        End Set
    End Property
    Dim m体温_基準_下限数値 As Double = 36
    Public Property _My体温_基準_下限数値 As Double
        Get
            Return m体温_基準_下限数値
        End Get
        Set(value As Double)
            m体温_基準_下限数値 = value
        End Set
    End Property
#End Region

#Region "酸素"
    Dim m酸素_グラフ_線色 As Color = Color.FromArgb(229, 185, 183)
    Public Property _My酸素_グラフ_線色 As Color
        Get
            Return m酸素_グラフ_線色
        End Get
        Set(value As Color)
            m酸素_グラフ_線色 = value
        End Set
    End Property
    Dim m酸素_目盛_表示色 As Color = Color.FromArgb(229, 185, 183)
    Public Property _My酸素_目盛_表示色 As Color
        Get
            Return m酸素_目盛_表示色
        End Get
        Set(value As Color)
            m酸素_目盛_表示色 = value
        End Set
    End Property

    '酸素数値を表示する位置
    Dim m酸素_目盛_表示位置 As Integer = -18
    Public Property _My酸素_目盛_表示位置 As Integer
        Get
            Return m酸素_目盛_表示位置
        End Get
        Set(value As Integer)
            m酸素_目盛_表示位置 = value
        End Set
    End Property

    Dim m酸素_目盛_最高数値 As Double = 100
    Public Property _My酸素_目盛_最高数値 As Double
        Get
            Return m酸素_目盛_最高数値
        End Get
        Set(value As Double)
            m酸素_目盛_最高数値 = value
        End Set
    End Property
    Dim m酸素_目盛_最低数値 As Double = 84
    Public Property _My酸素_目盛_最低数値 As Double
        Get
            Return m酸素_目盛_最低数値
        End Get
        Set(value As Double)
            m酸素_目盛_最低数値 = value
        End Set
    End Property

    Dim m酸素_基準_上限数値 As Double = 99
    Public Property _My酸素_基準_上限数値 As Double
        Get
            Return m酸素_基準_上限数値
        End Get
        Set(value As Double)
            m酸素_基準_上限数値 = value
        End Set
    End Property
    Dim m酸素_基準_下限数値 As Double = 96
    Public Property _My酸素_基準_下限数値 As Double
        Get
            Return m酸素_基準_下限数値
        End Get
        Set(value As Double)
            m酸素_基準_下限数値 = value
        End Set
    End Property
#End Region

#Region "体重"
    Dim m体重_グラフ_線色 As Color = Color.FromArgb(181, 166, 200)
    Public Property _My体重_グラフ_線色 As Color
        Get
            Return m体重_グラフ_線色
        End Get
        Set(value As Color)
            m体重_グラフ_線色 = value
        End Set
    End Property
    Dim m体重_目盛_表示色 As Color = Color.FromArgb(204, 193, 217)
    Public Property _My体重_目盛_表示色 As Color
        Get
            Return m体重_目盛_表示色
        End Get
        Set(value As Color)
            m体重_目盛_表示色 = value
        End Set
    End Property

    '体重数値を表示する位置
    Dim m体重_目盛_表示位置 As Integer = 40
    Public Property _My体重_目盛_表示位置 As Integer
        Get
            Return m体重_目盛_表示位置
        End Get
        Set(value As Integer)
            m体重_目盛_表示位置 = value
        End Set
    End Property

    Dim m体重_目盛_最高数値 As Double = 110
    Public Property _My体重_目盛_最高数値 As Double
        Get
            Return m体重_目盛_最高数値
        End Get
        Set(value As Double)
            m体重_目盛_最高数値 = value
        End Set
    End Property
    Dim m体重_目盛_最低数値 As Double = 30
    Public Property _My体重_目盛_最低数値 As Double
        Get
            Return m体重_目盛_最低数値
        End Get
        Set(value As Double)
            m体重_目盛_最低数値 = value
        End Set
    End Property

    Dim m体重_基準_上限数値 As Double = 110
    ''' <summary>
    ''' These limits equal the weight scale 30–110, so when weight is the only item its reference
    ''' band covers the whole plot height.
    ''' </summary>
    Public Property _My体重_基準_上限数値 As Double
        Get
            Return m体重_基準_上限数値
        End Get
        Set(value As Double)
            m体重_基準_上限数値 = value
        End Set
    End Property
    Dim m体重_基準_下限数値 As Double = 30
    Public Property _My体重_基準_下限数値 As Double
        Get
            Return m体重_基準_下限数値
        End Get
        Set(value As Double)
            m体重_基準_下限数値 = value
        End Set
    End Property
#End Region

    Dim mコメント_高さ As Integer = 84
    ''' <summary>
    ''' Pixel height of the comment strip, taken off the bottom of the picture box; the plot uses
    ''' everything above it.
    ''' </summary>
    Public Property _Myコメント_高さ As Integer
        Get
            Return mコメント_高さ
        End Get
        Set(value As Integer)
            mコメント_高さ = value
        End Set
    End Property

    Dim m左側_メモリ幅 As Integer = 40
    ''' <summary>
    ''' Left margin in pixels. It holds the labels with non-negative positions, while the right
    ''' margin holds the labels with negative positions.
    ''' </summary>
    Public Property _My左側_メモリ幅 As Integer
        Get
            Return m左側_メモリ幅
        End Get
        Set(value As Integer)
            m左側_メモリ幅 = value
        End Set
    End Property

    Dim m右側_メモリ幅 As Integer = 55
    Public Property _My右側_メモリ幅 As Integer
        Get
            Return m右側_メモリ幅
        End Get
        Set(value As Integer)
            m右側_メモリ幅 = value
        End Set
    End Property

    ''' <summary>
    ''' The numbering 0–5 matches the fixed order of the six label arrays built in draw背景と目盛. Only
    ''' 血圧_面グラフ goes through draw面グラフ; every other type is drawn by draw折れ線グラフ.
    ''' </summary>
    Public Enum enグラフ_タイプ
        脈拍_折れ線グラフ = 0
        呼吸_折れ線グラフ = 1
        血圧_面グラフ = 2
        体温_折れ線グラフ = 3
        酸素_折れ線グラフ = 4
        体重_折れ線グラフ = 5
    End Enum

    ''' <summary>
    ''' One series: one value per column. 数値_血圧_低 is read only for the blood-pressure band, where it
    ''' forms the lower edge. コメント is displayed only for the first item in the list.
    ''' </summary>
    Public Class グラフ_パラメータ
        Public グラフ種類 As enグラフ_タイプ
        Public 数値() As Double
        Public 数値_血圧_低() As Double
        Public コメント() As String
        Public 色 As Color

        ''' <summary>
        ''' ReDim takes an upper bound, so each array gets i数値Index + 1 elements. Add passes Length
        ''' − 1, so the arrays end up exactly as long as the input.
        ''' </summary>
        Public Sub New(i数値Index As Integer)
            ReDim 数値(i数値Index)
            ReDim 数値_血圧_低(i数値Index)
            ReDim コメント(i数値Index)
        End Sub
        ''' <summary>
        ''' Being private, this constructor cannot be used from outside the class, so other code
        ''' always gets allocated arrays.
        ''' </summary>
        Private Sub New()
        End Sub
    End Class
    Private mグラフ_パラメータ As List(Of グラフ_パラメータ)
    ''' <summary>
    ''' In design mode the getter returns Nothing; otherwise it creates an empty list on first read.
    ''' The setter ignores Nothing, and an assigned list is stored by reference, so the caller's
    ''' later edits to it appear on the next paint.
    ''' </summary>
    Public Property Items() As List(Of グラフ_パラメータ)
        Get
            If True = _Isデザインモード() Then
                Return Nothing
            End If
            If mグラフ_パラメータ Is Nothing Then Clear()
            Return mグラフ_パラメータ
        End Get
        Set(value As List(Of グラフ_パラメータ))
            If value Is Nothing Then Exit Property
            If mグラフ_パラメータ Is Nothing Then Clear()
            mグラフ_パラメータ = value
        End Set
    End Property

    ''' <summary>
    ''' Turns the text arrays into one series and appends it. Each entry is parsed with CDbl, which
    ''' uses the current culture and throws on non-numeric text. iコメント, and i数値_血圧_低 when given,
    ''' must be at least as long as i数値. Example: {"72","80"} becomes 数値 {72, 80}.
    ''' </summary>
    Public Sub Add(iグラフ種類() As enグラフ_タイプ, i数値() As String, iコメント() As String, i色 As Color, Optional i数値_血圧_低() As String = Nothing)
        Dim ar As New グラフ_パラメータ((CType(i数値, Array).Length - 1))
        For ii = 0 To CType(i数値, Array).Length - 1
            ar.数値(ii) = CDbl(i数値(ii))
            ar.コメント(ii) = iコメント(ii)
            ar.色 = i色
            ' Without low values the array stays all zeros. On the default 0–200 scale, draw面グラフ
            ' then closes the band along the bottom line.
            If i数値_血圧_低 IsNot Nothing Then
                ar.数値_血圧_低(ii) = CDbl(i数値_血圧_低(ii))
            End If
        Next ii

        If Items Is Nothing Then Items = New List(Of グラフ_パラメータ)
        Items.Add(ar)
    End Sub
    ''' <summary>
    ''' Swaps in a fresh empty list; a list object a caller still holds is left unchanged.
    ''' </summary>
    Sub Clear()
        mグラフ_パラメータ = New List(Of グラフ_パラメータ)
    End Sub

    ''' <summary>
    ''' Forwards to the picture box and returns White if the picture box has not been created yet.
    ''' </summary>
    Public Property _MyBackColor() As System.Drawing.Color
        Get
            If Me.PictureBox1 Is Nothing Then Return Color.White
            Return Me.PictureBox1.BackColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            If Me.PictureBox1 Is Nothing Then Exit Property
            Me.PictureBox1.BackColor = Value
        End Set
    End Property

#End Region
    ''' <summary>
    ''' Repaints only the picture box, which raises its Paint event and so runs drawGraph; the base
    ''' Refresh is not called.
    ''' </summary>
    Public Overrides Sub Refresh()
        Me.PictureBox1.Refresh()
    End Sub
    Private Sub PictureBox1_Paint(sender As Object, e As PaintEventArgs) Handles PictureBox1.Paint
        drawGraph(e.Graphics)
    End Sub

#Region "グラフ描画"
    ''' <summary>
    ''' Lays out the two areas and draws them. Example: a 700×400 picture box gives x1 = 41, x2 =
    ''' 643, comment strip y 315–399, and plot area y 0–315.
    ''' </summary>
    Private Sub drawGraph(g As Graphics)
        Dim グラフ描画エリア_左上_x As Integer = 0 + 1
        Dim グラフ描画エリア_左上_y As Integer = 0
        Dim グラフ描画エリア_右下_x As Integer = Me.PictureBox1.Width - 1 - 1
        Dim グラフ描画エリア_右下_y As Integer = Me.PictureBox1.Height - 0 - 1

        Dim x1 As Integer = グラフ描画エリア_左上_x + _My左側_メモリ幅
        Dim x2 As Integer = グラフ描画エリア_右下_x - _My右側_メモリ幅
        Dim y1 As Integer = グラフ描画エリア_右下_y - _Myコメント_高さ
        Dim y2 As Integer = グラフ描画エリア_右下_y

        '背景と目盛値
        draw背景のコメント境界線(g, x1, y1, x2, y2)
        ' The order sets the stacking. The comment strip comes first, then the plot background,
        ' labels and reference band, then the blood-pressure fill. Grid lines are drawn next, so
        ' their white lines show over the fill, and the polylines and comments go on top.
        draw背景と目盛(g, x1, グラフ描画エリア_左上_y, x2, y1)
        draw面グラフ(g, x1, グラフ描画エリア_左上_y, x2, y1)
        draw背景の目盛線(g, x1, グラフ描画エリア_左上_y, x2, y1)

        draw折れ線グラフ(g, x1, グラフ描画エリア_左上_y, x2, y1)
        drawコメント(g, x1, y1, x2, y2)
    End Sub
    ''' <summary>
    ''' Clears the plot background, draws the framed plot face, writes the six value scales at every
    ''' tick, and, with exactly one item, lightens that item's reference band.
    ''' </summary>
    Private Sub draw背景と目盛(g As Graphics, x1 As Integer, y1 As Integer, x2 As Integer, y2 As Integer)
        If x1 >= x2 AndAlso y1 >= y2 Then Exit Sub
        ' Nothing is drawn when the plot is under 100 px in either direction. The first check is
        ' already covered by this one.
        If x2 - x1 < 100 OrElse y2 - y1 < 100 Then Exit Sub
        Dim ar目盛_表示色() As Color
        Dim oD目盛_最高数値() As Double
        Dim oD目盛_最低数値() As Double

        ' Base grey level 235. The same value is used by draw背景のコメント境界線, so the plot and the
        ' comment strip match.
        Dim i背景_明暗 As Integer = 235
        Dim iメーター盤幅 As Integer = 15
        Dim c背景_白 As Color = Color.FromArgb(i背景_明暗, i背景_明暗, i背景_明暗)
        '背景全面を塗りつぶし
        fc.gグラフィック関係.draw四角形_塗りつぶし(g, 0, y1, Me.Width, y2, c背景_白, c背景_白, 1)

        'グラフが1つの場合は、背景を濃くする
        If Items IsNot Nothing Then
            ' With exactly one item the face is darkened by 15 to 220. The band painted later goes
            ' back to 235, so it stands out.
            If Items.Count = 1 Then
                i背景_明暗 = i背景_明暗 - iメーター盤幅
            End If
        End If

        ' The border colour is 35 levels darker than the face, for example 200 on a 235 face or
        ' 185 on a 220 face.
        Dim c背景_面 As Color = Color.FromArgb(i背景_明暗, i背景_明暗, i背景_明暗)
        Dim c枠_濃 As Color = Color.FromArgb(i背景_明暗 - 35, i背景_明暗 - 35, i背景_明暗 - 35)
        Dim c平行斜線_淡 As Color = Color.FromArgb(i背景_明暗 - 13, i背景_明暗 - 13, i背景_明暗 - 13)

        ' iメーター盤幅 (15) is passed as the last argument, the same amount the single-item face is
        ' darkened by.
        fc.gグラフィック関係.draw四角形_塗りつぶし(g, x1, y1, x2, y2, c枠_濃, c背景_面, iメーター盤幅)

        ' The indexes follow enグラフ_タイプ: 0 pulse, 1 呼吸, 2 血圧, 3 体温, 4 酸素, 5 体重. All six scales are
        ' labelled whether or not an item of that type is present.
        Dim ar目盛_表示位置(5) As Integer
        ar目盛_表示位置(0) = _My脈拍_目盛_表示位置
        ar目盛_表示位置(1) = _My呼吸_目盛_表示位置
        ar目盛_表示位置(2) = _My血圧_目盛_表示位置
        ar目盛_表示位置(3) = _My体温_目盛_表示位置
        ar目盛_表示位置(4) = _My酸素_目盛_表示位置
        ar目盛_表示位置(5) = _My体重_目盛_表示位置
        ar目盛_表示色 = {_My脈拍_目盛_表示色, _My呼吸_目盛_表示色, _My血圧_目盛_表示色, _My体温_目盛_表示色, _My酸素_目盛_表示色, _My体重_目盛_表示色}
        oD目盛_最低数値 = {_My脈拍_目盛_最低数値, _My呼吸_目盛_最低数値, _My血圧_目盛_最低数値, _My体温_目盛_最低数値, _My酸素_目盛_最低数値, _My体重_目盛_最低数値}
        oD目盛_最高数値 = {_My脈拍_目盛_最高数値, _My呼吸_目盛_最高数値, _My血圧_目盛_最高数値, _My体温_目盛_最高数値, _My酸素_目盛_最高数値, _My体重_目盛_最高数値}

        For ii目盛数 As Integer = 0 To _My目盛_きざみ数
            ' Tick y, raised 4 px above the grid line and clamped at 0. With y1 = 0 and y2 = 315:
            ' tick 1 gives CInt(275.625) = 276, minus 4 is 272; tick 8 gives −4, which is clamped
            ' to 0.
            Dim y As Integer = Math.Max(0, CInt(y2 - (y2 - y1) / _My目盛_きざみ数 * ii目盛数) - 4)

            For ii = 0 To CType(ar目盛_表示位置, Array).Length - 1
                ' The label value steps linearly from min to max. Example: 血圧 tick 3 is 0 + 200/8
                ' × 3 = 75.
                Dim s As String = CStr(oD目盛_最低数値(ii) + (oD目盛_最高数値(ii) - oD目盛_最低数値(ii)) / _My目盛_きざみ数 * ii目盛数)
                Dim x目盛_表示位置 As Integer = ar目盛_表示位置(ii)
                If 0 > x目盛_表示位置 Then x目盛_表示位置 = x目盛_表示位置 + (x2 + _My右側_メモリ幅)
                ' Only the rightmost three characters are kept: 5 becomes "  5" and 200 stays
                ' "200", but longer text such as 33.5 loses its leading character.
                fc.gグラフィック関係.draw文字列(g, x目盛_表示位置, y, Microsoft.VisualBasic.Right(Space(2) + s, 3), ar目盛_表示色(ii))
            Next ii
        Next ii目盛数
        ' The reference band is drawn only for a single item; with none or several, the labels are
        ' the last thing drawn here.
        If Items Is Nothing Then Exit Sub
        If Items.Count <> 1 Then Exit Sub

        Dim oグラフ_パラメータ As グラフ_パラメータ = Items(0)
        ' Undoes the darkening, back to 235, so the band is lighter than the 220 face around it.
        i背景_明暗 = i背景_明暗 + iメーター盤幅
        Dim c基準範囲 As Color = Color.FromArgb(i背景_明暗, i背景_明暗, i背景_明暗)
        Dim d目盛_最低数値 = _My脈拍_目盛_最低数値
        Dim d目盛_最高数値 = _My脈拍_目盛_最高数値
        ' Starts from the pulse settings, the fallback for unmatched types, and clamps the band
        ' into the scale. For example, 体重 30–110 on 30–110 fills the full height.
        Dim d基準_下限数値 = Math.Max(_My脈拍_基準_下限数値, d目盛_最低数値)
        Dim d基準_上限数値 = Math.Min(_My脈拍_基準_上限数値, d目盛_最高数値)
        If oグラフ_パラメータ.グラフ種類 = enグラフ_タイプ.呼吸_折れ線グラフ Then
            d目盛_最低数値 = _My呼吸_目盛_最低数値
            d目盛_最高数値 = _My呼吸_目盛_最高数値
            d基準_下限数値 = Math.Max(_My呼吸_基準_下限数値, d目盛_最低数値)
            d基準_上限数値 = Math.Min(_My呼吸_基準_上限数値, d目盛_最高数値)
        ElseIf oグラフ_パラメータ.グラフ種類 = enグラフ_タイプ.体温_折れ線グラフ Then
            d目盛_最低数値 = _My体温_目盛_最低数値
            d目盛_最高数値 = _My体温_目盛_最高数値
            d基準_下限数値 = Math.Max(_My体温_基準_下限数値, d目盛_最低数値)
            d基準_上限数値 = Math.Min(_My体温_基準_上限数値, d目盛_最高数値)
        ElseIf oグラフ_パラメータ.グラフ種類 = enグラフ_タイプ.酸素_折れ線グラフ Then
            d目盛_最低数値 = _My酸素_目盛_最低数値
            d目盛_最高数値 = _My酸素_目盛_最高数値
            d基準_下限数値 = Math.Max(_My酸素_基準_下限数値, d目盛_最低数値)
            d基準_上限数値 = Math.Min(_My酸素_基準_上限数値, d目盛_最高数値)
        ElseIf oグラフ_パラメータ.グラフ種類 = enグラフ_タイプ.血圧_面グラフ Then
            d目盛_最低数値 = _My血圧_目盛_最低数値
            d目盛_最高数値 = _My血圧_目盛_最高数値
            d基準_下限数値 = Math.Max(_My血圧_基準_下限数値, d目盛_最低数値)
            d基準_上限数値 = Math.Min(_My血圧_基準_上限数値, d目盛_最高数値)
        ElseIf oグラフ_パラメータ.グラフ種類 = enグラフ_タイプ.体重_折れ線グラフ Then
            d目盛_最低数値 = _My体重_目盛_最低数値
            d目盛_最高数値 = _My体重_目盛_最高数値
            d基準_下限数値 = Math.Max(_My体重_基準_下限数値, d目盛_最低数値)
            d基準_上限数値 = Math.Min(_My体重_基準_上限数値, d目盛_最高数値)
        End If


        ' Pixels per scale unit. Pulse on a 315 px plot: 315/80 = 3.9375. The upper limit 68 gives
        ' 315 − CInt(149.625) = 165 and the lower limit 60 gives 315 − CInt(118.125) = 197, so the
        ' band spans y 165–197 inside the 1 px frame.
        Dim pppp = ((y2 - y1 - 0) / (d目盛_最高数値 - d目盛_最低数値))
        '最低数値は、グラフ最下線の線上にあるものとする
        '最高数値は、グラフ最上線の線上にあるものとする

        '基準範囲を塗りつぶす
        fc.gグラフィック関係.draw四角形_塗りつぶし(g, x1 + 1, y2 - CInt(pppp * (d基準_上限数値 - d目盛_最低数値)), _
                                    x2 - 1, y2 - CInt(pppp * (d基準_下限数値 - d目盛_最低数値)), c基準範囲, c基準範囲, 1)

    End Sub
    ''' <summary>
    ''' Draws white grid lines inside the plot: column separators and one line per inner tick. It
    ''' uses the same size guards as draw背景と目盛.
    ''' </summary>
    Private Sub draw背景の目盛線(g As Graphics, x1 As Integer, y1 As Integer, x2 As Integer, y2 As Integer)
        If x1 >= x2 AndAlso y1 >= y2 Then Exit Sub
        If x2 - x1 < 100 OrElse y2 - y1 < 100 Then Exit Sub
        Dim x As Integer
        Dim y As Integer

        '列数-1本の垂直線を引く
        For i = 1 To _My列数 - 1
            ' The column step is rounded once and then multiplied. For example, a span of 602 / 6
            ' = 100.33 gives a step of 100, with lines at x1 + 100, x1 + 200 and so on.
            x = x1 + CInt((x2 - x1) / (_My列数)) * i
            fc.gグラフィック関係.draw直線(g, x, y1 + 1, x, y2 - 1, Color.White, 1)
        Next i

        '目盛のきざみ数-1本の水平線を引く
        For i = 1 To _My目盛_きざみ数 - 1
            ' These lines use the tick y without the −4 label offset, so each label sits 4 px
            ' above its line's formula position.
            y = Math.Max(0, CInt(y2 - (y2 - y1) / _My目盛_きざみ数 * i))
            fc.gグラフィック関係.draw直線(g, x1 + 1, y, x2 - 1, y, Color.White, 1)
        Next i
    End Sub
    ''' <summary>
    ''' Paints the comment strip: a background out to the control's right edge, a 1 px framed box
    ''' across the plot width, white column separators, and a thicker top edge. The separators share
    ''' x positions with the plot grid.
    ''' </summary>
    Private Sub draw背景のコメント境界線(g As Graphics, x1 As Integer, y1 As Integer, x2 As Integer, y2 As Integer)
        Dim i背景_明暗 As Integer = 235
        Dim c背景_白 As Color = Color.FromArgb(i背景_明暗, i背景_明暗, i背景_明暗)
        'コメント欄の背景を塗りつぶし
        fc.gグラフィック関係.draw四角形_塗りつぶし(g, x1, y1, Me.Width, y2, c背景_白, c背景_白, 1)

        ' Frame colour 200, the same darkness that draw背景と目盛 gives its border.
        Dim c背景_面 As Color = Color.FromArgb(i背景_明暗 - 35, i背景_明暗 - 35, i背景_明暗 - 35)
        'コメント境界縦線と横線
        fc.gグラフィック関係.draw四角形_塗りつぶし(g, x1, y1, x2, y2, c背景_面, c背景_白, 1)

        Dim x As Integer

        '列数-1本の垂直線を引く
        For i = 1 To _My列数 - 1
            x = x1 + CInt((x2 - x1) / (_My列数)) * i
            fc.gグラフィック関係.draw直線(g, x, y1 + 1, x, y2 - 1, Color.White, 1)
        Next i

        '行境界は、１ピクセル太く表示
        fc.gグラフィック関係.draw四角形_塗りつぶし(g, x1, y1 + 1, x2, y1 + 2, c背景_白, c背景_白, 1)
    End Sub

    ''' <summary>
    ''' Writes the first item's comments, one per column, wrapping each by measured pixel width into
    ''' lines stacked from the top of the strip.
    ''' </summary>
    Private Sub drawコメント(g As Graphics, x1 As Integer, y1 As Integer, x2 As Integer, y2 As Integer)
        If True = _Isデザインモード() Then Exit Sub
        ' Reads the backing field directly, so nothing is created here when no data has been
        ' added.
        If mグラフ_パラメータ Is Nothing OrElse 0 = mグラフ_パラメータ.Count Then Exit Sub
        Dim d列幅_pixel = _My列幅
        Dim ot As New Font("ＭＳ ゴシック", 9, FontStyle.Regular)
        ' Indexes コメント by column number, so the first item needs at least _My列数 comments.
        For ii As Integer = 0 To _My列数 - 1
            Dim ar折り返し表示 As New List(Of String)
            Dim d文字高さ As Double = 0
            Dim s文字 As String
            Dim s行 As String = ""
            ' Len of a Nothing string is 0, so a missing comment just leaves its column empty.
            For ii文字 As Integer = 1 To Len(mグラフ_パラメータ(0).コメント(ii))
                s文字 = Mid(mグラフ_パラメータ(0).コメント(ii), ii文字, 1)
                Dim oサイズ As SizeF = fc.gグラフィック関係.calc文字列_高さと幅(g, s行 & s文字, ot)
                ' Wrapping is per character. The candidate line is measured with the next
                ' character added; if it still fits within the column width it is kept, otherwise
                ' the current line is closed and the character starts the next one.
                If oサイズ.Width <= d列幅_pixel Then
                    '１つの文字を文字列として追加してみる
                    '幅がドット数内であれば、追加する
                    s行 = s行 & s文字
                    d文字高さ = oサイズ.Height
                Else
                    '幅がドット数をオーバーしてしまう場合は、
                    'それまでの文字列を行として追加し、その文字から次の行を始める

                    ar折り返し表示.Add(s行)
                    ' If one character is wider than the column, the first pass closes an empty
                    ' line before that character starts a new one.
                    s行 = s文字
                End If
            Next ii文字
            ' Flushes the last partial line; an empty comment adds no lines.
            If "" <> s行 Then
                ar折り返し表示.Add(s行)
            End If

            '改行するたびに、ｙ座標を文字列高さ分ずらす
            Dim d行位置 As Double = 0
            For Each s折り返し行 In ar折り返し表示
                ' Each line starts at its column's left edge plus 2 px down, and lines are spaced
                ' by the height from the last character that fitted, or 0 if none did.
                fc.gグラフィック関係.draw文字列(g, x1 + d列幅_pixel * ii, y1 + d行位置 + 2, s折り返し行, Color.Black, "ＭＳ ゴシック", 9, False)
                d行位置 = d行位置 + d文字高さ
            Next
        Next
        ' The font object is used only for measuring; the draw call names the same face and size
        ' itself.
        ot.Dispose()
    End Sub
    ''' <summary>
    ''' Draws every non-blood-pressure item as a thick polyline, one point per column centre, with
    ''' an 8×8 square marking each segment end.
    ''' </summary>
    Private Sub draw折れ線グラフ(g As Graphics, x1 As Integer, y1 As Integer, x2 As Integer, y2 As Integer)
        If True = _Isデザインモード() Then Exit Sub
        If mグラフ_パラメータ Is Nothing Then Exit Sub
        g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        g.PixelOffsetMode = System.Drawing.Drawing2D.PixelOffsetMode.HighQuality
        If mグラフ_パラメータ Is Nothing OrElse 0 = mグラフ_パラメータ.Count Then Exit Sub

        Dim draw最初の描画 As Boolean
        ' Half a column. Point i sits at x1 + CInt(half × (2i + 1)), the column centre; with a 100
        ' px column, index 0 is at x1 + 50 and index 2 at x1 + 250.
        Dim d列幅_pixel As Double = _My列幅 / 2

        ' Items are walked from last to first, so the first item added is painted last and ends up
        ' on top.
        For ii As Integer = mグラフ_パラメータ.Count - 1 To 0 Step -1
            Dim グラフ_パラメータ As グラフ_パラメータ = mグラフ_パラメータ(ii)
            If グラフ_パラメータ.グラフ種類 = enグラフ_タイプ.血圧_面グラフ Then
                Continue For
            End If
            draw最初の描画 = True
            ' Pulse settings are the default; any unmatched type keeps them.
            Dim c折れ線グラフの色 As Color = _My脈拍_グラフ_線色
            Dim d目盛_最低数値 = _My脈拍_目盛_最低数値
            Dim d目盛_最高数値 = _My脈拍_目盛_最高数値
            If グラフ_パラメータ.グラフ種類 = enグラフ_タイプ.呼吸_折れ線グラフ Then
                d目盛_最低数値 = _My呼吸_目盛_最低数値
                d目盛_最高数値 = _My呼吸_目盛_最高数値
                c折れ線グラフの色 = _My呼吸_グラフ_線色
            ElseIf グラフ_パラメータ.グラフ種類 = enグラフ_タイプ.体温_折れ線グラフ Then
                d目盛_最低数値 = _My体温_目盛_最低数値
                d目盛_最高数値 = _My体温_目盛_最高数値
                c折れ線グラフの色 = _My体温_グラフ_線色
            ElseIf グラフ_パラメータ.グラフ種類 = enグラフ_タイプ.酸素_折れ線グラフ Then
                d目盛_最低数値 = _My酸素_目盛_最低数値
                d目盛_最高数値 = _My酸素_目盛_最高数値
                c折れ線グラフの色 = _My酸素_グラフ_線色
            ElseIf グラフ_パラメータ.グラフ種類 = enグラフ_タイプ.体重_折れ線グラフ Then
                d目盛_最低数値 = _My体重_目盛_最低数値
                d目盛_最高数値 = _My体重_目盛_最高数値
                c折れ線グラフの色 = _My体重_グラフ_線色
            End If

            ' Pixels per unit, as in the reference band. Example: pulse 72 on a 315 px plot gives
            ' y = 315 − 3.9375 × 42 = 149.625, drawn at 150.
            Dim pppp = ((y2 - y1 - 0) / (d目盛_最高数値 - d目盛_最低数値))
            '最低数値は、グラフ最下線の線上にあるものとする
            '最高数値は、グラフ最上線の線上にあるものとする

            Dim count有効数値 As Integer = 0
            For ii数値_0初期値 As Integer = 0 To CType(グラフ_パラメータ.数値, Array).Length - 1
                ' Only positive values count as present. Zero is not counted here, but it is still
                ' plotted below, clamped to the bottom line.
                If 0 < グラフ_パラメータ.数値(ii数値_0初期値) Then
                    count有効数値 = count有効数値 + 1
                End If
            Next
            Dim xxy1 As SizeF = New SizeF(0, 0)

            '有効数値が１個の場合は、左端の最低数値から線を引く
            If 1 = count有効数値 Then
                ' With one present value, a start point at the left edge on the scale minimum is
                ' seeded, so the lone value is drawn as a segment rising from the plot's
                ' bottom-left corner.
                xxy1 = New SizeF(x1, d目盛_最低数値)
            End If

            For ii数値_X_0初期値 As Integer = 0 To CType(グラフ_パラメータ.数値, Array).Length - 1
                ' Values are clamped to the scale maximum. Negative values are skipped and never
                ' move the previous point, so the line joins the neighbours on either side of a
                ' gap.
                Dim コメントパラメータ数_X As Double = Math.Min(グラフ_パラメータ.数値(ii数値_X_0初期値), d目盛_最高数値)

                Dim y2_XX2 As Double = 0

                If 0 > コメントパラメータ数_X Then
                    Continue For
                End If
                Dim x3_xx2 As Integer = x1 + CInt(d列幅_pixel * (((ii数値_X_0初期値 - 0) * 2) + 1))

                ' Width 0 means no previous point yet, so the first usable value is only
                ' remembered and no segment is drawn.
                If 0 = xxy1.Width Then
                    xxy1 = New SizeF(x3_xx2, コメントパラメータ数_X)
                Else
                    ' The previous point keeps its pixel x in Width but its data value, not a
                    ' pixel y, in Height; its y is recomputed from that value here.
                    Dim コメントパラメータ数_Y = Math.Min(xxy1.Height, d目盛_最高数値)

                    Dim x2_xx2 As Integer = xxy1.Width
                    ' Values below the scale minimum would fall under the plot, so y is clamped to
                    ' the bottom line y2.
                    y2_XX2 = y2 - pppp * (コメントパラメータ数_Y - d目盛_最低数値)
                    If y2_XX2 > y2 Then y2_XX2 = y2

                    コメントパラメータ数_X = Math.Min(グラフ_パラメータ.数値(ii数値_X_0初期値), d目盛_最高数値)

                    If 0 > コメントパラメータ数_X Then
                        '値がない
                        Continue For
                    End If
                    Dim y1_XX1 As Double = y2 - pppp * (コメントパラメータ数_X - d目盛_最低数値)
                    If y1_XX1 > y2 Then y1_XX1 = y2

                    If ii数値_X_0初期値 = CType(グラフ_パラメータ.数値, Array).Length - 1 Then
                        draw最初の描画 = False
                    End If
                    draw最初の描画 = False

                    Dim x1_xx1 As Integer = x1 + CInt(d列幅_pixel * (((ii数値_X_0初期値 - 0) * 2) + 1))

                    ' The width is in tenths of a pixel (012's SetBold): 30 strokes a 3-pixel line.
                    fc.gグラフィック関係.draw直線(g, x2_xx2, CInt(y2_XX2), x1_xx1, CInt(y1_XX1), c折れ線グラフの色, 30)
                    '直線の両端に四角を描画
                    fc.gグラフィック関係.draw四角形_塗りつぶし(g, x2_xx2 - 4, CInt(y2_XX2) - 4, x2_xx2 + 4, CInt(y2_XX2) + 4, c折れ線グラフの色, c折れ線グラフの色, 1)
                    ' Both ends get a filled 8×8 square centred on the point, so shared points are
                    ' painted twice in the same colour.
                    fc.gグラフィック関係.draw四角形_塗りつぶし(g, x1_xx1 - 4, CInt(y1_XX1) - 4, x1_xx1 + 4, CInt(y1_XX1) + 4, c折れ線グラフの色, c折れ線グラフの色, 1)

                    ' The current point becomes the start of the next segment.
                    xxy1 = New SizeF(x1_xx1, コメントパラメータ数_X)
                End If

            Next ii数値_X_0初期値
        Next ii
    End Sub
    ''' <summary>
    ''' Draws each blood-pressure item as a filled band: upper edge from 数値, lower edge from
    ''' 数値_血圧_低, then outlines the two edges.
    ''' </summary>
    Private Sub draw面グラフ(g As Graphics, x1 As Integer, y1 As Integer, x2 As Integer, y2 As Integer)
        If True = _Isデザインモード() Then Exit Sub
        If mグラフ_パラメータ Is Nothing Then Exit Sub
        g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        g.PixelOffsetMode = System.Drawing.Drawing2D.PixelOffsetMode.HighQuality

        Dim point_高い上部を構成する点リスト As List(Of Point) = New List(Of Point)()
        Dim point_低い下部を構成する点リスト As List(Of Point) = New List(Of Point)()
        If mグラフ_パラメータ Is Nothing OrElse 0 = mグラフ_パラメータ.Count Then Exit Sub

        Dim draw最初の描画 As Boolean
        Dim d列幅_pixel As Double = _My列幅 / 2

        ' Same last-to-first order as the polylines, so the first band added ends up on top.
        For ii As Integer = mグラフ_パラメータ.Count - 1 To 0 Step -1
            Dim グラフ_パラメータ As グラフ_パラメータ = mグラフ_パラメータ(ii)
            If グラフ_パラメータ.グラフ種類 <> enグラフ_タイプ.血圧_面グラフ Then
                Continue For
            End If
            draw最初の描画 = True
            ' The outline lists are shared across items and emptied per item, so one band's edges
            ' never join the next.
            point_高い上部を構成する点リスト.Clear()
            point_低い下部を構成する点リスト.Clear()
            Dim c面グラフの色 As Color = _My血圧_グラフ_面色
            Dim d目盛_最低数値 = _My血圧_目盛_最低数値
            Dim d目盛_最高数値 = _My血圧_目盛_最高数値

            ' Pixels per unit on the blood-pressure scale. On a 315 px plot with 0–200 it is
            ' 1.575, so 140 maps to CInt(94.5) = 94 and 90 to 173.
            Dim pppp = ((y2 - y1 - 0) / (d目盛_最高数値 - d目盛_最低数値))
            Dim リスト_血圧 As List(Of Point) = New List(Of Point)()
            '最低数値は、グラフ最下線の線上にあるものとする
            '最高数値は、グラフ最上線の線上にあるものとする

            '上の点のリスト
            For ii数値_X_0初期値 As Integer = 0 To CType(グラフ_パラメータ.数値, Array).Length - 1
                Dim コメントパラメータ数_高_Y As Double = Math.Min(グラフ_パラメータ.数値(ii数値_X_0初期値), d目盛_最高数値)
                Dim y2_高 As Double = y2 - pppp * (コメントパラメータ数_高_Y - d目盛_最低数値)
                If y2_高 > y2 Then y2_高 = y2

                ' Negative highs are left out of both the fill and the outline, so the edge jumps
                ' straight to the next present column.
                If 0 > コメントパラメータ数_高_Y Then
                    Continue For
                End If
                Dim x2_高 As Integer = x1 + CInt(d列幅_pixel * (((ii数値_X_0初期値 - 0) * 2) + 1))
                Dim point_上 As Point = New Point(x2_高, CInt(y2_高))
                リスト_血圧.Add(point_上)
                point_高い上部を構成する点リスト.Add(point_上)
            Next ii数値_X_0初期値
            '下の点のリスト
            For ii数値_X_0初期値 As Integer = CType(グラフ_パラメータ.数値, Array).Length - 1 To 0 Step -1
                ' Low values are walked right to left, so together with the left-to-right highs
                ' the point list runs once around the band as a closed polygon.
                Dim コメントパラメータ数_低_Y As Double = Math.Min(グラフ_パラメータ.数値_血圧_低(ii数値_X_0初期値), d目盛_最高数値)
                If 0 > コメントパラメータ数_低_Y Then
                    Continue For
                End If
                Dim y2_低 As Double = y2 - pppp * (コメントパラメータ数_低_Y - d目盛_最低数値)
                If y2_低 > y2 Then y2_低 = y2
                Dim x2_低 As Integer = x1 + CInt(d列幅_pixel * (((ii数値_X_0初期値 - 0) * 2) + 1))
                Dim point_下 As Point = New Point(x2_低, CInt(y2_低))
                リスト_血圧.Add(point_下)
                point_低い下部を構成する点リスト.Add(point_下)
            Next ii数値_X_0初期値

            ' Exactly two points means a single column. The bottom-left corner (x1, y2) is added
            ' to make a triangle, and it is put first in both edge lists so each outline starts
            ' from that corner.
            If 2 = リスト_血圧.Count Then
                Dim point_左 As Point = New Point(x1, y2)
                リスト_血圧.Add(point_左)
                point_高い上部を構成する点リスト.Insert(0, point_左)
                point_低い下部を構成する点リスト.Insert(0, point_左)
            End If

            ' At least two points are needed to fill; with fewer, only the outlines below can draw
            ' anything.
            If 2 <= リスト_血圧.Count Then
                Dim points_血圧() As Point = New Point(リスト_血圧.Count - 1) {}
                リスト_血圧.CopyTo(points_血圧)
                fc.gグラフィック関係.draw多角形_塗りつぶし(g, points_血圧, c面グラフの色)
            End If

            '枠線描画
            Dim c枠の色 = _My血圧_グラフ_枠色
            Dim d枠の線の幅 = 1

            ' Joins consecutive upper points with 1 px lines. The vertical sides at the first and
            ' last columns are never drawn.
            For ii描画枠 As Integer = 0 To point_高い上部を構成する点リスト.Count - 1 Step 1
                If ii描画枠 < point_高い上部を構成する点リスト.Count - 1 Then
                    fc.gグラフィック関係.draw直線(g, point_高い上部を構成する点リスト(ii描画枠).X, point_高い上部を構成する点リスト(ii描画枠).Y, point_高い上部を構成する点リスト(ii描画枠 + 1).X, point_高い上部を構成する点リスト(ii描画枠 + 1).Y, c枠の色, d枠の線の幅)
                End If
            Next

            ' Joins the lower points in their right-to-left order, the same way as the upper edge.
            For ii描画枠 As Integer = 0 To point_低い下部を構成する点リスト.Count - 1 Step 1
                If ii描画枠 < point_低い下部を構成する点リスト.Count - 1 Then
                    fc.gグラフィック関係.draw直線(g, point_低い下部を構成する点リスト(ii描画枠).X, point_低い下部を構成する点リスト(ii描画枠).Y, point_低い下部を構成する点リスト(ii描画枠 + 1).X, point_低い下部を構成する点リスト(ii描画枠 + 1).Y, c枠の色, d枠の線の幅)
                End If
            Next
        Next
    End Sub
#End Region


End Class
