Imports System.Drawing.Drawing2D

''' <summary>How a 3D box or button is drawn: face, light and dark edge colours, and its caption (a value: Dim d As g3D_Data is ready to fill).</summary>
Public Structure g3D_Data
    Public 表面色 As Color
    Public 明影色 As Color
    Public 暗影色 As Color
    Public Isグラデーション As Boolean
    ' The gradient's start and end colours; when not given, the gradient runs from 明影色 to 表面色.
    Public 開始_暗影色 As Color
    Public 終了_明影色 As Color
    ''' <summary>Pressed look: the dark edge on the top and left.</summary>
    Public Is凹み As Boolean
    Public 文字列 As String
    Public 文字色 As Color
    Public 文字フォント As Font
    Public 文字表示位置 As en.表示位置
    Public 文字表示X座標 As Integer
    Public 文字表示Y座標 As Integer
    ''' <summary>Pixels the caption is moved down from where 文字表示位置 or the coordinates put it.</summary>
    Public 文字表示Topマージン As Integer
End Structure

''' <summary>The settings the print helpers share (印刷グレー, Is単位_ミリ: 012's c印刷関連).</summary>
Public Class gグラフィック関係_Data
    Inherits Global.BelriTix.c印刷関連
End Class

Namespace fc
    Partial Public Module fc

        ''' <summary>Drawing on screen: 012's c印刷関連 (lines, boxes, text, fonts) plus gradients and 3D boxes and buttons.</summary>
        Public Class gグラフィック関係
            Inherits Global.BelriTix.c印刷関連

            ''' <summary>Screen drawing is in pixels: the millimetre unit the print helpers share stays off except while a page prints.</summary>
            Public Shared Shadows Sub Init()
                Is単位_ミリ = False
            End Sub

            ''' <summary>A rectangle from (x1,y1) to (x2,y2) shaded from the first colour at the top to the second at the bottom.</summary>
            Public Shared Sub draw四角形_グラデーション(ByVal g As Graphics, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal color1 As Color, ByVal color2 As Color)
                Dim r As New Rectangle(Math.Min(x1, x2), Math.Min(y1, y2), Math.Abs(x2 - x1) + 1, Math.Abs(y2 - y1) + 1)
                Using b As New LinearGradientBrush(r, color1, color2, LinearGradientMode.Vertical)
                    g.FillRectangle(b, r)
                End Using
            End Sub

            ''' <summary>A 3D frame: light edges top and left, dark edges bottom and right (swapped when pressed), face filled.</summary>
            Public Shared Sub draw3D矩形(ByVal g As Graphics, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal d3 As g3D_Data)
                Dim r As New Rectangle(x1, y1, Math.Max(0, x2 - x1), Math.Max(0, y2 - y1))
                If d3.Isグラデーション Then
                    draw四角形_グラデーション(g, x1, y1, x2, y2, If(d3.開始_暗影色.IsEmpty, d3.明影色, d3.開始_暗影色), If(d3.終了_明影色.IsEmpty, d3.表面色, d3.終了_明影色))
                Else
                    Using b As New SolidBrush(d3.表面色)
                        g.FillRectangle(b, r)
                    End Using
                End If
                Dim lt As Color = If(d3.Is凹み, d3.暗影色, d3.明影色)
                Dim rb As Color = If(d3.Is凹み, d3.明影色, d3.暗影色)
                Using pl As New Pen(lt), pd As New Pen(rb)
                    g.DrawLine(pl, x1, y1, x2, y1)
                    g.DrawLine(pl, x1, y1, x1, y2)
                    g.DrawLine(pd, x1, y2, x2, y2)
                    g.DrawLine(pd, x2, y1, x2, y2)
                End Using
            End Sub

            ''' <summary>A 3D button: the frame of draw3D矩形 with its caption placed as 文字表示位置 says (or at 文字表示X/Y座標).</summary>
            Public Shared Sub draw3Dボタン(ByVal g As Graphics, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal d3 As g3D_Data)
                draw3D矩形(g, x1, y1, x2, y2, d3)
                DrawCaption(g, x1, y1, x2, y2, d3)
            End Sub

            Private Shared Sub DrawCaption(ByVal g As Graphics, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal d3 As g3D_Data)
                If String.IsNullOrEmpty(d3.文字列) Then Exit Sub
                Dim f As Font = If(d3.文字フォント, SystemFonts.DefaultFont)
                Dim top As Integer = d3.文字表示Topマージン
                Dim r As New RectangleF(x1 + 1, y1 + 1 + top, Math.Max(0, x2 - x1 - 1), Math.Max(0, y2 - y1 - 1 - top))
                Using b As New SolidBrush(If(d3.文字色.IsEmpty, Color.Black, d3.文字色))
                    If d3.文字表示X座標 <> 0 OrElse d3.文字表示Y座標 <> 0 OrElse d3.文字表示位置 = en.表示位置.座標指定 Then
                        g.DrawString(d3.文字列, f, b, x1 + d3.文字表示X座標, y1 + d3.文字表示Y座標 + top)
                    Else
                        Using sf As StringFormat = FormatOf(d3.文字表示位置)
                            g.DrawString(d3.文字列, f, b, r, sf)
                        End Using
                    End If
                End Using
            End Sub

            ''' <summary>
            ''' A button drawn in layers: the first g3D_Data of the list gives the frame (its light edges only
            ''' with isLight), every item its caption.
            ''' </summary>
            Public Shared Sub draw3Dボタン(ByVal g As Graphics, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal list As Collection, ByVal isLight As Boolean)
                Dim first As Boolean = True
                For Each o As Object In list
                    Dim d3 As g3D_Data = CType(o, g3D_Data)
                    If first Then
                        If Not isLight Then d3.明影色 = d3.表面色
                        draw3Dボタン(g, x1, y1, x2, y2, d3)
                        first = False
                    Else
                        DrawCaption(g, x1, y1, x2, y2, d3)
                    End If
                Next
            End Sub

            ''' <summary>A polygon button: face filled, its top-left edges light and the others dark.</summary>
            Public Shared Sub draw3D多角形_ボタン(ByVal g As Graphics, ByVal ParamArray points As Point())
                draw3D多角形_ボタン(g, points, New g3D_Data With {.表面色 = SystemColors.Control, .明影色 = SystemColors.ControlLightLight, .暗影色 = SystemColors.ControlDark})
            End Sub
            Public Shared Sub draw3D多角形_ボタン(ByVal g As Graphics, ByVal points As Point(), ByVal d3 As g3D_Data)
                If points Is Nothing OrElse points.Length < 2 Then Exit Sub
                Using b As New SolidBrush(d3.表面色)
                    g.FillPolygon(b, points)
                End Using
                Using pl As New Pen(d3.明影色), pd As New Pen(d3.暗影色)
                    For i As Integer = 0 To points.Length - 1
                        Dim p1 As Point = points(i), p2 As Point = points((i + 1) Mod points.Length)
                        ' edges going up or left are lit, the others shaded
                        g.DrawLine(If(p2.Y < p1.Y OrElse (p2.Y = p1.Y AndAlso p2.X > p1.X), pl, pd), p1, p2)
                    Next
                End Using
            End Sub

            ''' <summary>A four-point button with its caption (is文字列表示) and its lit/shaded edges (is枠線);
            ''' font, when given, replaces the caption's font. The two flags' meaning is chosen: no file says more.</summary>
            Public Shared Sub draw3D多角形_ボタン(ByVal g As Graphics, ByVal p1 As Point, ByVal p2 As Point, ByVal p3 As Point, ByVal p4 As Point, ByVal d3 As g3D_Data, ByVal is文字列表示 As Boolean, ByVal is枠線 As Boolean, ByVal font As Font)
                Dim points As Point() = {p1, p2, p3, p4}
                If is枠線 Then
                    draw3D多角形_ボタン(g, points, d3)
                Else
                    Using b As New SolidBrush(d3.表面色)
                        g.FillPolygon(b, points)
                    End Using
                End If
                If Not is文字列表示 Then Exit Sub
                If font IsNot Nothing Then d3.文字フォント = font
                Dim x1 As Integer = points.Min(Function(p) p.X), y1 As Integer = points.Min(Function(p) p.Y)
                DrawCaption(g, x1, y1, points.Max(Function(p) p.X), points.Max(Function(p) p.Y), d3)
            End Sub

            ''' <summary>The caption position for a ContentAlignment number (0 is centred).</summary>
            Public Shared Function eVal_g3d表示位置(ByVal n As Integer) As en.表示位置
                Select Case CType(n, ContentAlignment)
                    Case ContentAlignment.TopLeft : Return en.表示位置.左上
                    Case ContentAlignment.MiddleLeft : Return en.表示位置.左中
                    Case ContentAlignment.BottomLeft : Return en.表示位置.左寄せ
                    Case ContentAlignment.TopRight : Return en.表示位置.右上表示
                    Case ContentAlignment.MiddleRight, ContentAlignment.BottomRight : Return en.表示位置.右寄せ
                    Case Else : Return en.表示位置.中央
                End Select
            End Function

            Private Shared Function FormatOf(ByVal a As en.表示位置) As StringFormat
                Dim sf As New StringFormat()
                Dim name As String = a.ToString()
                sf.Alignment = If(name.Contains("左"), StringAlignment.Near, If(name.Contains("右"), StringAlignment.Far, StringAlignment.Center))
                sf.LineAlignment = If(name.Contains("上"), StringAlignment.Near, StringAlignment.Center)
                Return sf
            End Function
        End Class

        ''' <summary>Drawing on the printed page: 012's c印刷関連 (millimetre units, vertical text, Inch2Mili, M2I).</summary>
        Public Class gグラフィック関係_印刷専用
            Inherits Global.BelriTix.c印刷関連

            ''' <summary>Nothing to prepare: the helpers keep no state.</summary>
            Public Shared Shadows Sub Init()
            End Sub
        End Class
    End Module
End Namespace
