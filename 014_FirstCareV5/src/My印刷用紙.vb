''' <summary>
''' A panel that is both a layout surface for print cells and the engine that turns those cells into
''' paged print data. Painting fills the panel white, draws a 50-pixel grid and then draws each
''' child My印刷_Cell according to its type, and Resize and InitLayout lock the panel to a fixed page
''' size minus margins. _My印刷_実行 collects the same cells and raises a fixed sequence of events so
''' handlers can supply header, detail-row and footer values; it then builds one list of c印刷_Cell
''' per page through f_set印刷Cell. A cell's Tag decides its role: 'h' cells take header values, 'd'
''' cells repeat once per detail row, 'f' cells form the footer, and the number after the letter
''' indexes the value list. The finished pages go to a print preview.
''' </summary>
Public Class My印刷用紙
    Inherits Panel
    ''' <summary>
    ''' All events are raised by _My印刷_実行 with a 印刷EventArgs. 初期処理 fires once before the loop. Each
    ''' pass then raises 明細行_前処理 and 明細行_データ取得, the フッタ trio when a page closes, the ヘッダ trio when a
    ''' page opens, and 明細行_後処理. 最終処理 fires once at the end. データ取得 handlers return values by adding
    ''' strings to list印刷データ_値, and an empty detail list ends the run.
    ''' </summary>
    Event _My印刷_初期処理 As EventHandler
    Event _My印刷_ヘッダ_前処理 As EventHandler
    Event _My印刷_ヘッダ_データ取得 As EventHandler
    Event _My印刷_ヘッダ_後処理 As EventHandler
    Event _My印刷_明細行_前処理 As EventHandler
    Event _My印刷_明細行_データ取得 As EventHandler
    Event _My印刷_明細行_後処理 As EventHandler
    Event _My印刷_フッタ_前処理 As EventHandler
    Event _My印刷_フッタ_データ取得 As EventHandler
    Event _My印刷_フッタ_後処理 As EventHandler
    Event _My印刷_最終処理 As EventHandler

    Sub New()
    End Sub
    Private m印刷_方向 As FCLib.en.印刷_方向 = FCLib.en.印刷_方向.縦
    Public Property _印刷_方向 As FCLib.en.印刷_方向
        Set(value As FCLib.en.印刷_方向)
            m印刷_方向 = value
            ' Setting the orientation only repaints; the width and height are swapped by
            ' myInitLayout, which runs from Resize and InitLayout.
            Refresh()
        End Set
        Get
            Return m印刷_方向
        End Get
    End Property
    ''' <summary>
    ''' Detail rows per page. A page closes once this many rows have been placed, and _My印刷_実行 turns
    ''' 0 into 1 before printing.
    ''' </summary>
    Public Property _印刷_明細行_行数 As Integer = 0

    ''' <summary>
    ''' The four margins are subtracted from the fixed page size in myInitLayout, so larger margins
    ''' shrink the design surface.
    ''' </summary>
    Public Property _印刷マージン_左 As Integer = 0
    Public Property _印刷マージン_上 As Integer = 0
    Public Property _印刷マージン_右 As Integer = 0
    Public Property _印刷マージン_下 As Integer = 0
    Private mフッタ印刷開始位置 As enumフッタ印刷開始位置 = enumフッタ印刷開始位置.固定位置
    Public Property _フッタ印刷開始位置 As enumフッタ印刷開始位置
        Set(value As enumフッタ印刷開始位置)
            mフッタ印刷開始位置 = value
        End Set
        Get
            Return mフッタ印刷開始位置
        End Get
    End Property
    ''' <summary>
    ''' 固定位置 keeps footer cells where they were designed. 明細行の直後 shifts every footer cell so that
    ''' the f0 cell starts at the bottom of the last printed d0 cell.
    ''' </summary>
    Enum enumフッタ印刷開始位置
        固定位置
        明細行の直後
    End Enum
    ''' <summary>
    ''' Draws the design view: a white page, a light grey grid every 50 pixels, then every My印刷_Cell
    ''' child painted by s_Showデザインモード時の印刷Cell.
    ''' </summary>
    Private Sub My印刷用紙_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim g As Graphics = e.Graphics

        Dim col裏枠 As Color = Color.FromArgb(240, 240, 240)
        FCLib.fc.gグラフィック関係.draw四角形_塗りつぶし(g, 0, 0, Me.Width, Me.Height, Color.White, Color.White, 1)
        Dim i, x, y As Integer
        For i = 0 To Me.Height Step 50
            FCLib.fc.gグラフィック関係.draw直線(g, 0, i, Me.Width, i, col裏枠, 1)
        Next
        For i = 0 To Me.Width Step 50
            FCLib.fc.gグラフィック関係.draw直線(g, i, 0, i, Me.Height, col裏枠, 1)
        Next
        ' The parent's background is also forced to white on every paint.
        Me.Parent.BackColor = Color.White
        '
        Dim myCell As My印刷_Cell
        Dim i1 As Integer

        ' Controls index 0 is the front of the z-order, so walking backwards paints back to front
        ' and the topmost cell is drawn last.
        For i1 = Me.Controls.Count - 1 To 0 Step -1
            myCell = TryCast(Me.Controls(i1), My印刷_Cell)
            If myCell IsNot Nothing Then
                s_Showデザインモード時の印刷Cell(g, myCell)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Paints one cell at its Left/Top. Line, circle and image types return or branch early. Every
    ''' other type gets a fill, an optional frame, optional text with decorations, and in design
    ''' mode a green Tag label.
    ''' </summary>
    Private Sub s_Showデザインモード時の印刷Cell(g As Graphics, myCell As My印刷_Cell)

        Dim weku As Boolean
        Dim col, col枠色 As Color
        Dim X, Y As Integer
        With myCell
            X = myCell.Left
            Y = myCell.Top
            '背景色
            weku = (._背景色 = Color.White)
            ' A white background counts as no background: weku stays True, the fill below is
            ' skipped, and the grid shows through.
            col = ._背景色
            If ._背景色 = Color.White Then
                col = Color.FromArgb(0, 0, 0, 0)
            End If
            col枠色 = Color.FromArgb(192, 192, 192)
            ' Vertical lines are drawn in the text colour, but a black extra-thin line is shown in
            ' the grey frame colour. The thick type is drawn as two adjacent 1-pixel lines.
            If myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.直線_たて_極細 OrElse
               myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.直線_たて_細線 OrElse
                myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.直線_たて_太線 Then
                col = ._文字色
                If col = Color.Black AndAlso myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.直線_たて_極細 Then col = col枠色

                FCLib.fc.gグラフィック関係.draw直線(g, X, Y, X, Y + .Height - 0, col, 1)
                If myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.直線_たて_太線 Then
                    FCLib.fc.gグラフィック関係.draw直線(g, X + 1, Y, X + 1, Y + .Height - 0, col, 1)
                End If
                Exit Sub
            End If
            ' Horizontal lines follow the same rules as vertical ones, with the second thick
            ' stroke one pixel lower.
            If myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.直線_よこ_極細 OrElse
               myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.直線_よこ_細線 OrElse
                myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.直線_よこ_太線 Then
                col = ._文字色
                If col = Color.Black AndAlso myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.直線_よこ_極細 Then col = col枠色

                FCLib.fc.gグラフィック関係.draw直線(g, X, Y, X + .Width + 0, Y, col, 1)
                If myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.直線_よこ_太線 Then
                    FCLib.fc.gグラフィック関係.draw直線(g, X, Y + 1, X + .Width + 0, Y + 1, col, 1)
                End If
                Exit Sub
            End If

            ' The circle type uses the cell width as its size, with 5 passed as the last argument.
            If myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.円_太線 Then
                col = ._文字色
                FCLib.fc.gグラフィック関係.draw円(g, X, Y, .Width, col, 5)
                Exit Sub
            End If
            '写真の場合
            If myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.イメージ_実寸 OrElse myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.イメージ_伸縮あり Then
                ' Image cells always show the placeholder resource stretched to the cell size, not
                ' the cell's own image. The bitmap copy is disposed right after drawing.
                Dim BMP As Bitmap = New Bitmap(My.Resources.写真未設定_利用者_男性)
                g.DrawImage(BMP, X, Y, .Width, .Height)
                BMP.Dispose()
            Else
                ' The arguments are corner coordinates (X+Width, Y+Height), not a size, matching
                ' the page fill in Paint.
                If Not weku Then FCLib.fc.gグラフィック関係.draw四角形_塗りつぶし(g, X, Y, X + .Width - 0, Y + .Height - 0, col, col, 1)

                '枠の表示
                If myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.枠あり_極細 OrElse
                    myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.枠あり_斜線付き_極細 Then
                    ' Extra-thin frames are drawn grey. The diagonal variants add a line from the
                    ' bottom-left to the top-right corner.
                    FCLib.fc.gグラフィック関係.draw四角形(g, X, Y, X + .Width - 0, Y + .Height - 0, col枠色, 1)
                    If myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.枠あり_斜線付き_極細 Then FCLib.fc.gグラフィック関係.draw直線(g, X, Y + .Height - 0, X + .Width - 0, Y, col枠色, 1)
                Else

                    If myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.枠あり_細線 OrElse
                        myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.枠あり_太線 OrElse
                        myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.枠あり_斜線付き_細線 OrElse
                        myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.枠あり_斜線付き_太線 Then
                        FCLib.fc.gグラフィック関係.draw四角形(g, X, Y, X + .Width - 0, Y + .Height - 0, Color.Black, 1)
                        If myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.枠あり_斜線付き_細線 OrElse myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.枠あり_斜線付き_太線 Then FCLib.fc.gグラフィック関係.draw直線(g, X, Y + .Height - 0, X + .Width - 0, Y, Color.Black, 1)
                        If myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.枠あり_太線 OrElse
                            myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.枠あり_斜線付き_太線 Then
                            ' Thick frames add a second black rectangle inset by one pixel, and a
                            ' second diagonal shifted one pixel right.
                            FCLib.fc.gグラフィック関係.draw四角形(g, X + 1, Y + 1, X + .Width - 1 - 0, Y + .Height - 1 - 0, Color.Black, 1)
                            If myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.枠あり_斜線付き_太線 Then FCLib.fc.gグラフィック関係.draw直線(g, X + 1, Y + .Height - 0, X + 1 + .Width - 0, Y, Color.Black, 1)
                        End If
                    End If

                End If

                If "" <> ._文字列1 Then
                    Dim A As Integer
                    If ._フォント飾り付き = My印刷_Cell.enumフォント飾り付き.円_細線_囲み OrElse ._フォント飾り付き = My印刷_Cell.enumフォント飾り付き.太字_円_細線_囲み Then
                        ' Both circle decorations end with A = 20. The circle is centred on the
                        ' cell, 2 pixels right of centre, with half the cell width passed as its
                        ' size.
                        A = 30
                        If ._フォント飾り付き = My印刷_Cell.enumフォント飾り付き.円_細線_囲み OrElse ._フォント飾り付き = My印刷_Cell.enumフォント飾り付き.太字_円_細線_囲み Then A = 20
                        FCLib.fc.gグラフィック関係_印刷専用.draw円(g, X + CInt(.Width / 2) + 2, Y + CInt(.Height / 2), CInt(.Width / 2), ._文字色, A)
                    End If

                    ' The font size is rounded by CInt before scaling. For example, 10.5 rounds to
                    ' 10 under banker's rounding, giving 26.385.
                    Dim size As Single = CInt(._フォントサイズ) * 2.6385!
                    Dim FONT As Font = New Font(._フォント名, size, CType(IIf(._フォント飾り付き = My印刷_Cell.enumフォント飾り付き.太字, FontStyle.Bold, FontStyle.Regular), FontStyle))
                    Dim s As String = ._文字列1
                    Dim SZ As SizeF = FCLib.fc.gグラフィック関係.calc文字列_高さと幅(g, s, FONT)
                    ' Vertical alignment uses the measured text height. For example, a 60-high
                    ' cell with 40-high text moves Y down by 10 for 中央, or by 20 for 下.
                    If ._文字列の上下マージン調整 = FCLib.en.印刷セル_テキスト印刷位置.中央 Then
                        Y += CInt((.Height - SZ.Height) / 2.0F)
                    ElseIf ._文字列の上下マージン調整 = FCLib.en.印刷セル_テキスト印刷位置.下 Then
                        '固定 下揃え
                        Y += (.Height - CInt(SZ.Height))
                    End If
                    ' Right alignment leaves 2 pixels of slack: width 200 and text width 150 moves
                    ' X by 48.
                    If ._文字列の左右マージン調整 = FCLib.en.印刷セル_テキスト印刷位置.中央 Then
                        X += CInt((.Width - SZ.Width) / 2.0F)
                    ElseIf ._文字列の左右マージン調整 = FCLib.en.印刷セル_テキスト印刷位置.右 Then
                        X += ((-2) + .Width - CInt(SZ.Width))
                    End If

                    ' The per-cell manual offsets are applied after alignment, so they fine-tune
                    ' rather than replace it.
                    X += ._r左マージン調整
                    Y += ._r上マージン調整
                    FCLib.fc.gグラフィック関係.draw文字列(g, X, Y, ._文字列1, ._文字色, FONT)
                    FONT.Dispose()
                    ' The underline sits 1 pixel below the measured text bottom and spans the text
                    ' width. The thick variants add a second line one pixel higher.
                    If ._フォント飾り付き = My印刷_Cell.enumフォント飾り付き.アンダーライン_細線_付き OrElse
                        ._フォント飾り付き = My印刷_Cell.enumフォント飾り付き.アンダーライン_太線_付き OrElse
                        ._フォント飾り付き = My印刷_Cell.enumフォント飾り付き.太字_アンダーライン_細線_付き OrElse
                        ._フォント飾り付き = My印刷_Cell.enumフォント飾り付き.太字_アンダーライン_太線_付き Then

                        FCLib.fc.gグラフィック関係.draw直線(g, X, CInt(Y + SZ.Height + 1), CInt(X + SZ.Width), CInt(Y + SZ.Height + 1), ._文字色, 1)
                        If ._フォント飾り付き = My印刷_Cell.enumフォント飾り付き.アンダーライン_太線_付き OrElse
                              ._フォント飾り付き = My印刷_Cell.enumフォント飾り付き.太字_アンダーライン_太線_付き Then
                            FCLib.fc.gグラフィック関係.draw直線(g, X, CInt(Y + SZ.Height + 1 - 1), CInt(X + SZ.Width), CInt(Y + SZ.Height + 1 - 1), ._文字色, 1)
                        End If
                    End If
                End If

                ' In design mode a non-empty Tag is printed in 6-point green, 10 pixels in from
                ' the cell's right edge and 2 up from its bottom, so the roles of the cells can be
                ' seen.
                If FCLib.fc._Isデザインモード AndAlso "" <> CStr(.Tag) Then
                    Dim FONT As Font = New Font(._フォント名, 6.0F, FontStyle.Regular)
                    Dim s As String = CStr(.Tag)
                    Dim SZ = FCLib.fc.gグラフィック関係.calc文字列_高さと幅(g, s, FONT)
                    X = myCell.Left + CInt(.Width - SZ.Width) - 10
                    Y = myCell.Top + CInt(.Height - SZ.Height) - 2
                    FCLib.fc.gグラフィック関係.draw文字列(g, X, Y, s, Color.Green, FONT)
                    FONT.Dispose()
                End If
            End If

        End With
    End Sub
    ''' <summary>
    ''' Any attempt to resize the panel is overridden back to the page size.
    ''' </summary>
    Private Sub My印刷用紙_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        myInitLayout()
    End Sub
    ''' <summary>
    ''' Portrait is 1820 × 2770 and landscape is 2770 × 1820, each reduced by the margins on that
    ''' axis. For example, left and right margins of 50 each give a portrait width of 1720.
    ''' </summary>
    Protected Sub myInitLayout()
        If _印刷_方向 = FCLib.en.印刷_方向.縦 Then
            Me.Width = 1820 - (_印刷マージン_左 + _印刷マージン_右)
            Me.Height = 2770 - (_印刷マージン_上 + _印刷マージン_下)
        Else
            Me.Width = 2770 - (_印刷マージン_左 + _印刷マージン_右)
            Me.Height = 1820 - (_印刷マージン_上 + _印刷マージン_下)
        End If
        Me.BorderStyle = BorderStyle.FixedSingle
    End Sub
    Protected Overrides Sub InitLayout()
        MyBase.InitLayout()
        myInitLayout()
    End Sub
    ''' <summary>
    ''' One instance is shared by every event of a single run, so handlers can read and modify the
    ''' page number, the current page's cell list and the value list between events.
    ''' </summary>
    Class 印刷EventArgs
        Inherits System.EventArgs
        Public intページ番号 As Integer
        Public list印刷順並びCell As List(Of My印刷_Cell)
        ''' <summary>
        ''' Counts only passes that returned data and is never reset on a new page, so it numbers
        ''' detail rows across the whole run.
        ''' </summary>
        Public int明細_行相対番号 As Integer
        Public list印刷データ_値 As List(Of String)
        ''' <summary>
        ''' The bottom (top + height) of the most recently placed d0 cell. It is used to pull the
        ''' footer up under the detail rows.
        ''' </summary>
        Public int明細行の次行_Top座標 As Integer
        Public list印刷Cell As List(Of c印刷_Cell)
    End Class
    ''' <summary>
    ''' Builds the pages into o印刷データListOfList, which is replaced by a new list. In sample mode it
    ''' emits a single page of the designed cells with their tagged text blanked. Otherwise it loops
    ''' one detail row per pass, opening a page with header cells, appending d cells, and closing
    ''' the page with footer cells when the row count is reached or the data runs out.
    ''' </summary>
    Public Sub _My印刷_実行(ByRef o印刷データListOfList As List(Of List(Of c印刷_Cell)), Optional int部数 As Integer = 1, Optional isサンプル印刷 As Boolean = False)
        o印刷データListOfList = New List(Of List(Of c印刷_Cell))
        Dim ea As New 印刷EventArgs
        ea.intページ番号 = 1
        If 0 = Me._印刷_明細行_行数 Then Me._印刷_明細行_行数 = 1
        ea.list印刷順並びCell = New List(Of My印刷_Cell)

        Dim i1 As Integer
        ' The same back-to-front order as Paint, so later cells in each page list overlay earlier
        ' ones.
        For i1 = Me.Controls.Count - 1 To 0 Step -1
            Dim myCell = TryCast(Me.Controls(i1), My印刷_Cell)
            If myCell IsNot Nothing Then
                ea.list印刷順並びCell.Add(myCell)
            End If
        Next

        'Tagの重複チェック
        Dim str重複 As String = ""
        ' Every pair is reported twice, once from each side. Cells whose Tag is Nothing are
        ' skipped, but empty-string tags are compared like any other value.
        For Each myCellX In ea.list印刷順並びCell
            If myCellX.Tag Is Nothing Then Continue For
            For Each myCellY In ea.list印刷順並びCell
                If myCellY.Tag Is Nothing Then Continue For
                If myCellX.Equals(myCellY) Then Continue For
                If CStr(myCellX.Tag) = CStr(myCellY.Tag) Then
                    If "" <> str重複 Then str重複 &= vbCr
                    str重複 &= myCellX.Name & " と " & myCellY.Name & " のTagが重複 - " & CStr(myCellX.Tag)
                End If
            Next
        Next
        FCLib.fc._Assert("" = str重複, " エラーが発見されました。" & vbCr & str重複)

        ' The loops below iterate this copy, so a handler that changes ea.list印刷順並びCell does not
        ' change which cells are emitted.
        Dim list印刷順並びCellLoop As New List(Of My印刷_Cell)(ea.list印刷順並びCell.ToArray())

        ' Role prefixes compared against the first character of a Tag; the rest of the Tag is the
        ' value index.
        Dim strタグ明細行 As String = "h"
        Dim strタグ繰り返しフッタ As String = "d"
        Dim strフッタ As String = "f"
        '
        ea.list印刷Cell = New List(Of c印刷_Cell)
        RaiseEvent _My印刷_初期処理(Me, ea)
        '
        Dim int明細行カウント = 1
        Do
            ' Sample mode raises no row, header or footer events. It places every cell once and
            ' clears Text1 to Text3 on tagged cells so only fixed text prints.
            If isサンプル印刷 Then
                For Each myCell In list印刷順並びCellLoop
                    Dim 印刷Cell As c印刷_Cell = f_set印刷Cell(ea.list印刷Cell, myCell)
                    If "" <> CStr(myCell.Tag) Then
                        印刷Cell.Text1 = ""
                        印刷Cell.Text2 = ""
                        印刷Cell.Text3 = ""
                    End If
                Next
                If 0 < ea.list印刷Cell.Count Then o印刷データListOfList.Add(ea.list印刷Cell)
                Exit Do
            End If

            '------------------------------------------------------------------------- サンプル印刷の場合はここまで

            ea.list印刷データ_値 = New List(Of String)
            ' Detail values are fetched first; whether any came back decides both closing the
            ' current page and opening a new one.
            RaiseEvent _My印刷_明細行_前処理(Me, ea)
            RaiseEvent _My印刷_明細行_データ取得(Me, ea)
            '
            Dim isデータなし As Boolean = (0 = ea.list印刷データ_値.Count)
            Dim list印刷データ_値 As List(Of String) = ea.list印刷データ_値
            ' A page closes when data ran out after at least one row, or when the count passes the
            ' rows per page. With 3 rows per page, the count reaches 4 after the third row, so the
            ' next pass closes the page before placing its row.
            If (isデータなし AndAlso 1 < int明細行カウント) OrElse Me._印刷_明細行_行数 < int明細行カウント Then
                If 0 < int明細行カウント Then
                    '連続するフッタを作成
                    ea.list印刷データ_値 = New List(Of String)
                    ' Footer handlers fill a fresh value list; the detail values are kept in the
                    ' local list and restored before the row's d cells are placed.
                    RaiseEvent _My印刷_フッタ_前処理(Me, ea)
                    RaiseEvent _My印刷_フッタ_データ取得(Me, ea)

                    Dim intフッタが明細行に追従して移動する場合の位置調整 = 0
                    ' The offset comes from the f0 cell and is applied to every f cell. For
                    ' example, f0 designed at top 2000 with the last d0 ending at 1200 moves all
                    ' footer cells up by 800.
                    For Each myCell In list印刷順並びCellLoop

                        If strフッタ & "0" = Mid(CStr(myCell.Tag), 1, 2) Then
                            If Me._フッタ印刷開始位置 <> enumフッタ印刷開始位置.固定位置 Then
                                intフッタが明細行に追従して移動する場合の位置調整 = ea.int明細行の次行_Top座標 - myCell.Top
                            End If
                            Exit For
                        End If
                    Next
                    For Each myCell In list印刷順並びCellLoop
                        If strフッタ = Mid(CStr(myCell.Tag), 1, 1) Then
                            Dim 印刷Cell = f_set印刷Cell(ea.list印刷Cell, myCell)
                            印刷Cell.top += intフッタが明細行に追従して移動する場合の位置調整
                            印刷Cell.Text1 = ""
                            ' The text after 'f' is the value index; fixed-text cells or an index
                            ' outside the list leave Text1 empty.
                            Dim i添字 As Integer = FCLib.fc.ToInt(Mid(CStr(myCell.Tag), 2), False)
                            If Not myCell._Is文字列_固定 _
                                AndAlso 0 <= i添字 AndAlso i添字 < ea.list印刷データ_値.Count Then
                                印刷Cell.Text1 = ea.list印刷データ_値(i添字)
                            End If
                        End If
                    Next
                    RaiseEvent _My印刷_フッタ_後処理(Me, ea)
                    ' The finished page list is stored by reference. The next header replaces
                    ' ea.list印刷Cell with a new list, so stored pages are not appended to later.
                    If 0 < ea.list印刷Cell.Count Then o印刷データListOfList.Add(ea.list印刷Cell)

                    ea.intページ番号 += 1
                    int明細行カウント = 1
                End If
            End If
            ' Rows are counted only when data came back; the final empty pass adds nothing.
            If Not isデータなし Then
                ea.int明細_行相対番号 += 1
            End If

            If 0 < list印刷データ_値.Count Then
                ' A page opens only when the row has data and the count is 1: on the first row, or
                ' right after a footer reset the count. The page gets every cell that is neither a
                ' d nor an f cell, including untagged ones, and h cells take their text from the
                ' header values.
                If 1 = int明細行カウント OrElse Me._印刷_明細行_行数 < int明細行カウント Then
                    'ここでフォームヘッダーを印刷
                    ea.list印刷Cell = New List(Of c印刷_Cell)
                    ea.list印刷データ_値 = New List(Of String)
                    RaiseEvent _My印刷_ヘッダ_前処理(Me, ea)
                    RaiseEvent _My印刷_ヘッダ_データ取得(Me, ea)

                    For Each myCell In list印刷順並びCellLoop
                        If strタグ繰り返しフッタ = Mid(CStr(myCell.Tag), 1, 1) _
                            OrElse strフッタ = Mid(CStr(myCell.Tag), 1, 1) Then
                        Else
                            Dim 印刷Cell = f_set印刷Cell(ea.list印刷Cell, myCell)
                            If strタグ明細行 = Mid(CStr(myCell.Tag), 1, 1) Then
                                '固定文字列対応
                                印刷Cell.Text1 = ""
                                Dim i添字 As Integer = FCLib.fc.ToInt(Mid(CStr(myCell.Tag), 2), False)
                                If Not myCell._Is文字列_固定 _
                                    AndAlso 0 <= i添字 AndAlso i添字 < ea.list印刷データ_値.Count Then
                                    印刷Cell.Text1 = ea.list印刷データ_値(i添字)
                                End If
                            End If
                        End If
                    Next
                    RaiseEvent _My印刷_ヘッダ_後処理(Me, ea)
                End If
            End If

            ' Restores the detail values that were set aside while footer and header handlers used
            ' the shared list.
            ea.list印刷データ_値 = list印刷データ_値

            If 0 < ea.list印刷データ_値.Count Then

                ' Each d cell is placed by f_set印刷Cell below its counterpart from the previous
                ' row, and its text comes from the detail value indexed by its Tag.
                For Each myCell In list印刷順並びCellLoop
                    If strタグ繰り返しフッタ = Mid(CStr(myCell.Tag), 1, 1) Then
                        Dim 印刷Cell = f_set印刷Cell(ea.list印刷Cell, myCell)
                        印刷Cell.Text1 = ""
                        Dim i添字 As Integer = FCLib.fc.ToInt(Mid(CStr(myCell.Tag), 2), False)
                        If Not myCell._Is文字列_固定 _
                             AndAlso 0 <= i添字 AndAlso i添字 < ea.list印刷データ_値.Count Then
                            印刷Cell.Text1 = ea.list印刷データ_値(i添字)
                        End If
                        ' The d0 cell records where the next row would start. The footer offset
                        ' reads this value when 明細行の直後 is selected.
                        If strタグ繰り返しフッタ & "0" = Mid(CStr(myCell.Tag), 1, 2) Then
                            Dim d0Cell = 印刷Cell
                            ea.int明細行の次行_Top座標 = d0Cell.top + d0Cell.height + 0
                        End If
                    End If
                Next
                int明細行カウント += 1
            End If
            ' This event is also raised on the final empty pass, just before the loop exits.
            RaiseEvent _My印刷_明細行_後処理(Me, ea)
            '
            If 0 = ea.list印刷データ_値.Count Then Exit Do

        Loop
        RaiseEvent _My印刷_最終処理(Me, ea)
        '
        If 0 = o印刷データListOfList.Count Then
            ' Reached when the very first fetch returned nothing, so no page was ever opened.
            MsgBox("印刷データはありません")
        Else
            ' The copy count is placed in the shared setting only while the preview is shown, then
            ' reset to 0.
            FCLib.PropRes.DlgPrintBusu = int部数
            Dim Dlg印刷プレビュー As New c印刷プレビュー(Me._印刷_方向, Me.Parent.Text)
            Dlg印刷プレビュー.Show(0, o印刷データListOfList.Count - 1)
            FCLib.PropRes.DlgPrintBusu = 0
        End If
    End Sub
    ''' <summary>
    ''' Creates the c印刷_Cell for one designed cell against pdList. If the page already holds a cell
    ''' with the same non-empty Tag, the new one is placed below it, which is how d cells stack row
    ''' by row. Otherwise the cell goes at its designed position.
    ''' </summary>
    Private Function f_set印刷Cell(pdList As List(Of c印刷_Cell), myCell As My印刷_Cell) As c印刷_Cell
        If myCell.Name = "My印刷_Cell37" Then
            myCell = myCell
        End If
        Dim dCell As c印刷_Cell = Nothing
        Dim コピー方向 As FCLib.en.印刷セル_コピー方向 = FCLib.en.印刷セル_コピー方向.下
        Dim d0の高さ As Integer = 0
        ' Scans newest first. d0の高さ takes the height of a d0 cell met before the match and stays 0
        ' if none is met, so a second d0 before the match triggers the assertion.
        For i As Integer = pdList.Count - 1 To 0 Step -1
            Dim cell As c印刷_Cell = pdList(i)
            If "d0" = cell.Tag Then
                If 0 <> d0の高さ Then FCLib.fc._Assert(False, "Tag「d0」のCellが重複 - " & cell.Name)
                d0の高さ = cell.height
            End If
            If "" <> cell.Tag _
                AndAlso "" <> CStr(myCell.Tag) _
                AndAlso cell.Tag = CStr(myCell.Tag) Then
                ' Clearing the matched cell's Tag makes the next row match the newly created cell
                ' instead, and leaves only one live d0 per page.
                dCell = cell
                If cell.Tag = CStr(myCell.Tag) Then
                    cell.Tag = ""
                End If
                Exit For
            End If
        Next
        Dim dCellNEW As c印刷_Cell = Nothing
        If dCell Is Nothing Then
            dCellNEW = New c印刷_Cell(pdList, False, myCell.Left, myCell.Top, myCell.Width, myCell.Height, myCell._背景色)
        Else
            ' Left comes from the previous cell, and top is the previous top plus the d0 height.
            ' For example, a d1 at top 500 with a 40-high d0 is placed at 540. Width and height
            ' always come from the design.
            dCellNEW = New c印刷_Cell(pdList, False, dCell.left, dCell.top + d0の高さ - 0, myCell.Width, myCell.Height, myCell._背景色)
        End If
        ' Stroke weights given to the print cell: 1 for extra-thin, 4 for thin, 15 for thick.
        ' Frames and lines share these values.
        Dim FR細線 As Integer = 1
        Dim FR太線 As Integer = 4
        Dim FR極太線 As Integer = 15

        Dim 縦横線長太さ As Integer = 20
        With dCellNEW
            .Isレポート機能からの呼び出し = True
            .width = myCell.Width
            .height = myCell.Height
            .noShow = myCell._Is印刷しない
            ' Image cells are flagged for hard copy and carry the cell's own image. The
            ' placeholder resource is used only when the cell has no image.
            If myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.イメージ_実寸 OrElse
               myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.イメージ_伸縮あり Then
                .AttrHardCopy = True
                If myCell._イメージ_データ IsNot Nothing Then
                    .img_data = myCell._イメージ_データ
                Else
                    .img_data = My.Resources.写真未設定_利用者_男性
                End If
            End If

            .NoFrame = myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.枠なし

            If myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.枠あり_極細 OrElse
                myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.枠あり_細線 OrElse
                myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.枠あり_太線 OrElse
                myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.枠あり_斜線付き_極細 OrElse
                myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.枠あり_斜線付き_細線 OrElse
                myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.枠あり_斜線付き_太線 _
                Then

                .FrameBold = FR太線
                If myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.枠あり_極細 OrElse
                    myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.枠あり_斜線付き_極細 _
                     Then
                    .FrameBold = FR細線
                End If
                If myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.枠あり_太線 OrElse
                    myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.枠あり_斜線付き_太線 _
                    Then
                    .FrameBold = FR極太線
                End If
            End If

            ' Bold is set for plain bold and for the bold underline and bold circle decorations.
            .FontSet(myCell._フォントサイズ, myCell._フォント名, myCell._フォント飾り付き = My印刷_Cell.enumフォント飾り付き.太字 OrElse myCell._フォント飾り付き = My印刷_Cell.enumフォント飾り付き.太字_アンダーライン_細線_付き OrElse myCell._フォント飾り付き = My印刷_Cell.enumフォント飾り付き.太字_アンダーライン_太線_付き OrElse myCell._フォント飾り付き = My印刷_Cell.enumフォント飾り付き.太字_円_細線_囲み, False)
            .Text1 = myCell._文字列1
            .Text2 = myCell._文字列2
            .Text3 = myCell._文字列3
            .TextAlignH = myCell._文字列の左右マージン調整
            .TextAlignV = myCell._文字列の上下マージン調整
            .FontColor = myCell._文字色
            ' Both circle decorations produce 20, because the inner test repeats the outer one;
            ' every other decoration gives 0.
            .WithCircle = CInt(IIf(myCell._フォント飾り付き = My印刷_Cell.enumフォント飾り付き.円_細線_囲み OrElse myCell._フォント飾り付き = My印刷_Cell.enumフォント飾り付き.太字_円_細線_囲み, CInt(IIf(myCell._フォント飾り付き = My印刷_Cell.enumフォント飾り付き.円_細線_囲み OrElse myCell._フォント飾り付き = My印刷_Cell.enumフォント飾り付き.太字_円_細線_囲み, 20, 30)), 0))
            ' Thin underlines give 4, thick ones 15, and no underline gives 0.
            .WithUnderLine = CShort(IIf(myCell._フォント飾り付き = My印刷_Cell.enumフォント飾り付き.アンダーライン_細線_付き OrElse myCell._フォント飾り付き = My印刷_Cell.enumフォント飾り付き.アンダーライン_太線_付き OrElse myCell._フォント飾り付き = My印刷_Cell.enumフォント飾り付き.太字_アンダーライン_細線_付き OrElse myCell._フォント飾り付き = My印刷_Cell.enumフォント飾り付き.太字_アンダーライン_太線_付き, CShort(IIf(myCell._フォント飾り付き = My印刷_Cell.enumフォント飾り付き.アンダーライン_細線_付き OrElse myCell._フォント飾り付き = My印刷_Cell.enumフォント飾り付き.太字_アンダーライン_細線_付き, 4, 15)), 0))

            ' A line is a zero-width cell for vertical lines and a zero-height cell for horizontal
            ' ones, with the text colour as its stroke colour.
            .AttrLine = myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.直線_たて_極細 _
                        OrElse myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.直線_たて_細線 OrElse
                myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.直線_たて_太線 _
                        OrElse myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.直線_よこ_極細 _
                        OrElse myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.直線_よこ_細線 OrElse
                myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.直線_よこ_太線
            If .AttrLine Then
                .FontColor = myCell._文字色
                If myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.直線_たて_極細 OrElse
                    myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.直線_たて_細線 OrElse
                    myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.直線_たて_太線 Then
                    .width = 0
                End If
                If myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.直線_よこ_極細 OrElse
                    myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.直線_よこ_細線 OrElse
                    myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.直線_よこ_太線 Then
                    .height = 0
                End If
                '
                .FrameBold = FR太線
                If myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.直線_たて_極細 OrElse
                   myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.直線_よこ_極細 Then
                    .FrameBold = FR細線
                End If
                If myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.直線_たて_太線 OrElse
                   myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.直線_よこ_太線 Then
                    .FrameBold = FR極太線
                End If
            End If

            .AttrCircle = myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.円_太線

            ' For the non-bold circle decoration the width is set again, from 縦横線長太さ (20).
            If myCell._フォント飾り付き = My印刷_Cell.enumフォント飾り付き.円_細線_囲み Then
                .WithCircle = 縦横線長太さ
            End If

            .secretPrint = myCell._Is墨消し印刷
            .Tag = CStr(myCell.Tag)
            .Name = myCell.Name
            .AdjTextLeft = myCell._r左マージン調整
            .AdjTextTop = myCell._r上マージン調整

            ' Diagonal frames add a second line cell over the same box with the height negated,
            ' using the frame's own weight.
            If myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.枠あり_斜線付き_極細 OrElse
                myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.枠あり_斜線付き_細線 OrElse
                myCell.__印刷Cell_タイプ = My印刷_Cell.enum印刷Cell_タイプ.枠あり_斜線付き_太線 Then
                Dim cellG = New c印刷_Cell(pdList, False, .left, .top, .width, -.height, Color.White)
                With cellG
                    .AttrLine = True
                    .FrameBold = dCellNEW.FrameBold
                End With
            End If
        End With
        Return dCellNEW
    End Function
    ''' <summary>
    ''' True when intVal2 lies within gosaDot of intVal1 on either side. For example, (100, 103, 3)
    ''' is True and (100, 104, 3) is False.
    ''' </summary>
    Private Function is誤差の範囲内(intVal1 As Integer, intVal2 As Integer, gosaDot As Integer) As Boolean
        If intVal1 - gosaDot <= intVal2 AndAlso _
            intVal2 <= intVal1 + gosaDot Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Only for a zero-width or zero-height first segment. It measures the overlap of the two
    ''' ranges on the segment's axis and requires the overlap to be at least ritu percent of each
    ''' length. For example, y ranges 0–100 and 50–150 overlap by 50, which is 50% of each and
    ''' passes ritu 50. Disjoint ranges give a negative overlap and fail any positive ritu.
    ''' </summary>
    Private Function is接している範囲内(x1 As Integer, y1 As Integer, w1 As Integer, h1 As Integer, _
                                      x2 As Integer, y2 As Integer, w2 As Integer, h2 As Integer, ritu As Integer) As Boolean
        Dim w, h, x11, x12, x21, x22 As Integer
        If 0 = w1 Then
            x11 = y1 : x12 = y1 + h1 : x21 = y2 : x22 = y2 + h2
            h = Math.Max(x11, x21)
            w = Math.Min(x11 + h1, x21 + h2)
            h = w - h
            If ritu <= CInt(h / h1 * 100) AndAlso _
                ritu <= CInt(h / h2 * 100) Then
                Return True
            End If
        ElseIf 0 = h1 Then
            x11 = x1 : x12 = x1 + w1 : x21 = x2 : x22 = x2 + w2
            w = Math.Max(x11, x21)
            h = Math.Min(x11 + w1, x21 + w2)
            w = h - w
            If ritu <= CInt(w / w1 * 100) AndAlso _
                ritu <= CInt(w / w2 * 100) Then
                Return True
            End If
        End If
        Return False
    End Function

End Class
