' Describes one printable rectangle (text, frame, filled band, line or registered image) and the
' helpers that lay such rectangles out into a shared List(Of c印刷_Cell). The list-taking
' constructors and the helpers that create cells append each new cell to that list at once, so
' list order is creation order and callers keep working through the returned cell. CellCopy is the
' core: it places a new cell beside, below or on a base cell and carries over frame, font,
' alignment and color while clearing the texts. Most other helpers build on it. The V6 factories
' add multi-line text settings, and ConvertForActiveReports copies the public fields into the
' report library's cell type.
Imports FCLib

Public Class c印刷_Cell

    Public Isレポート機能からの呼び出し As Boolean
    ''' <summary>
    ''' Geometry fields share one coordinate unit, and right and bottom edges are derived as
    ''' left+width and top+height in CellCopy, CellMerge and ToString.
    ''' </summary>
    Public direction As Int32
    Public left As Int32
    Public top As Int32
    Public width As Int32
    Public height As Int32

    ''' <summary>
    ''' NoFrame False means the frame is printed. The list-taking constructors start with False, and
    ''' the overlay and band helpers set it True.
    ''' </summary>
    Public NoFrame As Boolean
    Public FrameOnly As Boolean
    Public FrameBold As Int32
    Public FrameLeftBold As Int32

    Public Text1 As String
    Public Text2 As String
    Public Text3 As String

    Public NoTextalignV As Boolean
    Public TextAlignV As FCLib.en.印刷セル_テキスト印刷位置
    Public TextAlignH As FCLib.en.印刷セル_テキスト印刷位置
    Public FontName As String
    Public Fontsize As Int32
    Public FontBold As Boolean
    Public FontItalic As Boolean
    ''' <summary>
    ''' These initializers give black text on white even for the parameterless constructor. The
    ''' list-taking constructor sets them again.
    ''' </summary>
    Public FontColor As System.Drawing.Color = Color.Black
    Public BackColor As System.Drawing.Color = Color.White
    Public WithCircle As Int32
    Public WithUnderLine As Int16
    Public AttrGraphLine As Boolean
    Public AttrLine As Boolean
    Public AttrLineDot As Boolean
    Public AttrCircle As Boolean
    Public AttrCircleFill As Boolean
    Public noShow As Boolean
    Public AttrHardCopy As Boolean
    Public Copies As Int32
    Public prefix As String
    Public Suffix As String

    ''' <summary>
    ''' A cell built by the image constructor keeps this empty and holds only the index returned by
    ''' m印刷処理.AddImagePrintingList in img_savedIndex.
    ''' </summary>
    Public img_data As System.Drawing.Image
    Public img_savedIndex As Int32
    ''' <summary>
    ''' Starts at enum value 0, and TextSet overwrites it, defaulting to clsFunc_Disclosure.
    ''' </summary>
    Public secretPrint As FCLib.en.印刷_セキュリティ考慮 = 0 'False
    Public Tag As String
    Public Name As String
    ''' <summary>
    ''' Set by the V6 factory functions from their i印字Top調整値 argument. AdjTextLeft is not assigned
    ''' anywhere in this class.
    ''' </summary>
    Public AdjTextTop As Int32
    Public AdjTextLeft As Int32
    Public ArOffset As System.Drawing.Point
#Region " Cell縦書き"
''' <summary>[Cell]行陣を、縦書きにする時
''' </summary><param name="pDataList">行列Cell
''' </param><param name="s文字列">書き出す文字列
''' </param><param name="i開始位置">先頭の１行目が書き出す位置
''' </param><param name="i間隔">1行ずつ次の１行が書き出す間隔
''' </param><param name="FontSize">文字列のサイズ
''' </param><history>
''' 190325
''' </history>
    Public Sub Cell縦書き(ByRef pDataList As List(Of c印刷_Cell), s文字列 As String, i開始位置 As Int32, i間隔 As Int32, FontSize As Int32, FontName As String)

        Dim L1 As New c印刷_Cell
        ' Creates one cell per character, stacked downward. The first is an in-place copy of Me
        ' moved down by i開始位置 and right by 2, and each later one is copied HtoD_plus from the
        ' previous, so its top is the previous top plus i間隔. Example: Me.top 100, i開始位置 10, i間隔 30
        ' and text "ABC" give tops 110, 140, 170. An empty string adds no cells.
        For NoN行目 As Int32 = 1 To s文字列.Length

            If NoN行目 = 1 Then
                L1 = Me.CellCopy(pDataList, en.印刷セル_コピー方向.同じCell)
                L1.top += i開始位置
                L1.left += 2
            Else
                L1 = L1.CellCopy(pDataList, en.印刷セル_コピー方向.HtoD_plus)
            End If
            With L1
                .NoFrame = True
                .FontName = FontName
                .Fontsize = FontSize
                ' Height must be set before the next iteration copies from L1, because HtoD_plus
                ' places the next cell at top+height.
                .height = i間隔
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ
                ' Mid is 1-based, so NoN行目 running from 1 to Length takes each character in order.
                .Text1 = Mid(s文字列, NoN行目, 1)

            End With
        Next
    End Sub
#End Region
#Region " Cell縦書き_中央寄せ"
    ''' <summary>縦書きを、まとめて一つのCellに処理する時
    ''' </summary><param name="pDataList">行列Cell
    ''' </param><param name="s文字列">書き出す文字列
    ''' </param><param name="i開始位置">先頭の１行目が書き出す位置
    ''' </param><param name="i縦幅">全体としての縦幅の大きさ
    ''' </param><param name="FontSize">文字列のサイズ
    ''' </param><history>
    ''' 190325
    ''' </history>
    Public Sub Cell縦書き_中央寄せ(ByRef pDataList As List(Of c印刷_Cell), s文字列 As String, i開始位置 As Int32, i縦幅 As Int32, FontSize As Int32, FontName As String)

        Dim L1 As New c印刷_Cell
        Dim strWork As String = ""
        ' Joins the characters with CRLF so a single cell prints each character on its own line,
        ' "ABC" becoming A, B, C on three lines. An empty string still yields one cell with empty
        ' text.
        For NoN行目 As Int32 = 1 To s文字列.Length
            If NoN行目 <> 1 Then
                strWork += vbCrLf
            End If
            strWork += Mid(s文字列, NoN行目, 1)
        Next
        ' Unlike Cell縦書き, one in-place copy of Me receives the whole i縦幅 height and centers the
        ' block both ways.
        L1 = Me.CellCopy(pDataList, en.印刷セル_コピー方向.同じCell)
        With L1
            .top += i開始位置
            .left += 2
            .NoFrame = True
            .FontName = FontName
            .Fontsize = FontSize
            .height = i縦幅
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ
            .Text1 = strWork
        End With
    End Sub
#End Region

#Region " 他のプログラムとの統合作業用"
    ''' <summary>このCellを、レポート機能のCellに変換する。
    ''' </summary>
    ''' <returns>同じ値のフィールドを持つ、レポート機能のCell。</returns>
    Public Function ConvertForActiveReports() As BelriTix.c印刷_Cell
        Dim CellForReport As New BelriTix.c印刷_Cell()

        ' Copies by reflection every public field of this type onto the report cell field of the
        ' same name. The target must declare each name with an assignable type, or GetField
        ' returns Nothing and SetValue fails. Properties such as ExTextOption, TextStrings and
        ' MinFontSize are not fields and are not carried. Reference values such as img_data are
        ' shared, not cloned.
        For Each Field In Me.GetType.GetFields()
            CellForReport.GetType.GetField(Field.Name).SetValue(CellForReport, Field.GetValue(Me))
        Next
        Return CellForReport
    End Function

    ''' <summary>レポート機能に依存しているCellのリストを、
    ''' 依存しない、V5印刷のCellリストに変更する。
    ''' </summary>
    ''' <returns>そのため、呼び出し側で、元から存在したリスト変数cellListへの代入を伴うこと。</returns>
    ''' <remarks>戻り値のリストの要素は、それぞれfcList(NO)への参照である。
    ''' </remarks>
    Public Shared Function ConvertForActiveReports(fcList As IEnumerable(Of c印刷_Cell)) As List(Of BelriTix.c印刷_Cell)
        Dim CellList As New List(Of BelriTix.c印刷_Cell)

        ' Each element is a new report cell built from one source cell, in fcList order, so the
        ' caller must assign the returned list.
        For Each fcCell In fcList
            CellList.Add(fcCell.ConvertForActiveReports())
        Next
        Return CellList
    End Function
#End Region

    Overrides Function ToString() As String
        ' Builds debug text from one marker chosen by precedence (line, circle, picture, then
        ' frame), the corner coordinates, the size, "-透-" or "背景", "●非印字●" or the font size, Name,
        ' Tag and the first text line. Example: a framed white cell at left 100, top 50, width
        ' 200, height 40, size 8, with Text1 "A" gives 【枠】(100,50)-(300,90) (w200,h40)-透- 8ポ
        ' Tag<>,A.
        Dim strTop As String = ""
        Dim strTextTop As String
        If Me.AttrLine OrElse Me.AttrLineDot Then
            strTop = "<G 線>"
        ElseIf Me.AttrCircle Then
            strTop = "<G 円>"
        ElseIf Me.AttrHardCopy Then
            strTop = "(Pic)"
        ElseIf Me.NoFrame = False Then
            strTop = "【枠】"
        End If
        strTextTop = Me.Text1
        ' With an extended option, the first TextStrings entry replaces Text1, and "…" marks
        ' further entries. The V6 factories always create two entries, so their cells show the
        ' ellipsis even when the second entry is empty.
        If ExTextOption <> enText拡張Option.何もしない Then
            ' 複数行を許す場合、Strings(0)が、最初の行を含む文字列にあたる。
            If TextStrings IsNot Nothing AndAlso 0 < TextStrings.Length Then
                strTextTop = TextStrings(0)
                If 1 < TextStrings.Length Then
                    strTextTop &= "…"
                End If
            End If
        End If
        Return "" & strTop & "(" & Me.left & "," & Me.top & ")-(" &
               (Me.left + Me.width) & "," & (Me.top + Me.height) & ") (w" &
               Me.width & ",h" & Me.height & ")" &
               CStr(IIf((Me.BackColor.R = 255 AndAlso Me.BackColor.G = 255 AndAlso Me.BackColor.B = 255) = True, "-透-", "背景")) & " " &
               CStr(IIf(Me.noShow = True, "●非印字●", CStr(Me.Fontsize) & "ポ")) & " " &
               Me.Name & " Tag<" & Me.Tag & ">," & strTextTop
    End Function

#Region "コンストラクタ"
    ''' <summary>
    ''' Leaves the cell out of any list and skips the font and alignment defaults. CellCopy uses it
    ''' and then adds the cell itself.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>Cellを、新規作成します。
    ''' </summary>
    ''' <param name="pDataList">Cellを新規作成し登録するリストを指定します。</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal pDataList As List(Of c印刷_Cell))
        ' Adding first puts the cell in the list before its fields are set. The chained
        ' constructors rely on this and only overwrite fields afterwards.
        pDataList.Add(Me)

        With Me
            .BackColor = Color.White
            .FontColor = Color.Black
            ' ローカル変数値の初期化
            .NoFrame = False
            .Copies = 0
            ' Defaults are framed, horizontal 左上寄せ, vertical 中央寄せ, ＭＳ ゴシック at size 8, neither bold
            ' nor italic.
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左上寄せ
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = False
            .FontItalic = False
        End With
    End Sub

    ''' <summary>Cellを、新規作成します。
    ''' </summary>
    ''' <param name="pDataList"></param>
    ''' <param name="is四角形_塗りつぶし"></param>
    ''' <param name="left"></param>
    ''' <param name="top"></param>
    ''' <param name="width"></param>
    ''' <param name="height"></param>
    ''' <param name="backColor"></param>
    Public Sub New(ByVal pDataList As List(Of c印刷_Cell),
                    ByVal is四角形_塗りつぶし As Boolean,
                    ByVal left As Int32, ByVal top As Int32, ByVal width As Int32, ByVal height As Int32,
                    backColor As System.Drawing.Color)
        Me.New(pDataList)  ' 最初にCTORを作りCell追加及び初期値設定
        ' Position and background replace the defaults, and the frame stays on from the base
        ' constructor.
        With Me
            .left = left
            .top = top
            .width = width
            .height = height
            .BackColor = backColor

        End With
    End Sub

    ''' <summary>Cellを、新規作成します。（文字列用）
    ''' </summary>
    ''' <param name="pDataList"></param>
    ''' <param name="left"></param>
    ''' <param name="top"></param>
    ''' <param name="width"></param>
    ''' <param name="height"></param>
    ''' <param name="backColor"></param>
    ''' <param name="text1"></param>
    ''' <param name="is枠印刷"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal pDataList As List(Of c印刷_Cell),
                    ByVal left As Int32, ByVal top As Int32, ByVal width As Int32, ByVal height As Int32,
                    backColor As System.Drawing.Color,
                    text1 As String, Optional is枠印刷 As FCLib.en.印刷_枠指定 = FCLib.en.印刷_枠指定.印刷)
        Me.New(pDataList)  ' 最初にCTORを作りCell追加及び初期値設定
        With Me
            .left = left
            .top = top
            .width = width
            .height = height
            .BackColor = backColor
            .Text1 = text1
            ' Any value other than 印刷 suppresses the frame.
            If is枠印刷 = FCLib.en.印刷_枠指定.印刷 Then
                .NoFrame = False
            Else
                .NoFrame = True
            End If
        End With
    End Sub

    Public Sub New(ByVal pDataList As List(Of c印刷_Cell),
                    ByVal left As Int32, ByVal top As Int32, ByVal width As Int32, ByVal height As Int32,
                                    backColor As System.Drawing.Color,
                                    text1 As String, fontName As String, fontSize As Int32,
                    Optional is枠印刷 As FCLib.en.印刷_枠指定 = FCLib.en.印刷_枠指定.印刷)
        ' Chains to the text constructor, then replaces only font name and size; bold and italic
        ' keep their False defaults.
        Me.New(pDataList, left, top, width, height, backColor, text1, is枠印刷)  ' 最初にCTORを作りCell追加及び初期値設定

        With Me
            .FontName = fontName
            .Fontsize = fontSize
        End With
    End Sub

    Public Sub New(ByVal pDataList As List(Of c印刷_Cell),
                                    ByVal img_data As System.Drawing.Image,
                                    ByVal left As Int32, ByVal top As Int32, ByVal width As Int32, ByVal height As Int32,
                                    Optional isDispose禁止 As Boolean = False)
        Me.New(pDataList)  ' 最初にCTORを作りCell追加及び初期値設定

        With Me
            ' The image goes to m印刷処理.AddImagePrintingList together with isDispose禁止, and only the
            ' returned index is kept; img_data stays Nothing on the cell.
            .AttrHardCopy = True
            .img_data = Nothing

            .img_savedIndex = m印刷処理.AddImagePrintingList(img_data, isDispose禁止)

            .left = left
            .top = top
            .width = width
            .height = height
        End With

    End Sub
#End Region

    ''' <summary>
    ''' Sets only horizontal alignment, so vertical alignment keeps whatever the cell had.
    ''' </summary>
    Public Sub TextSet(text As String, cellPosition As FCLib.en.印刷セル_テキスト印刷位置, Optional i印刷_Secretオプション As FCLib.en.印刷_セキュリティ考慮 = FCLib.en.印刷_セキュリティ考慮.clsFunc_Disclosure)
        Me.Text1 = text
        Me.TextAlignH = cellPosition
        Me.secretPrint = i印刷_Secretオプション
    End Sub

    ''' <summary>
    ''' Because the optional arguments have defaults, FontSet(size) alone also resets the name to ＭＳ
    ''' ゴシック and clears bold and italic.
    ''' </summary>
    Public Sub FontSet(fontSize As Int32, Optional fontName As String = "ＭＳ ゴシック", Optional fontBold As Boolean = False, Optional fontItalic As Boolean = False)
        Me.FontName = fontName
        Me.Fontsize = fontSize
        Me.FontBold = fontBold
        Me.FontItalic = fontItalic
    End Sub


#Region " CellCopy"
    ''' <summary>
    ''' Instance shortcut that uses Me as the base and makes one copy.
    ''' </summary>
    Public Function CellCopy(cellList As List(Of c印刷_Cell), CELL_DIRECT_XX As FCLib.en.印刷セル_コピー方向) As c印刷_Cell
        Return CellCopy(Me, cellList, CELL_DIRECT_XX)
    End Function


#Region " CellCreate枠の中の明細行"
    ''' <summary>新しい明細行を設定する場合、新しくしたい行を一体化した太枠Cellと、
    ''' 細かい明細行を表す内部の二つのCellを生成する。戻り値は、内側の明細行Cellを表す。
    ''' </summary>
    ''' <remarks></remarks>
    Public Function CellCreate枠の中の明細行(cellList As List(Of c印刷_Cell), CELL_DIRECT_XX As FCLib.en.印刷セル_コピー方向,
                                    Optional 内部Cell_調整Top As Int32 = 0, Optional 内部Cell_調整Height As Int32 = 40,
                                    Optional 内部Cell個数 As Int32 = 0) As c印刷_Cell
        ' 行Cellを生成した直後なので、まず、それを変更する。
        Dim CellForAddInside As c印刷_Cell
        Dim CellForMeisaiGyo As c印刷_Cell

        ' The outer cell is copied from Me in the given direction with the frame forced on,
        ' forming the bordered row.
        CellForAddInside = CellCopy(Me, cellList, CELL_DIRECT_XX)
        CellForAddInside.NoFrame = False

        ' The inner detail cell starts at the outer cell's position without a frame.
        CellForMeisaiGyo = CellForAddInside.CellCopy(cellList, FCLib.en.印刷セル_コピー方向.同じCell)
        With CellForMeisaiGyo
            .NoFrame = True
            .top += 内部Cell_調整Top
            .height = 内部Cell_調整Height
            If 0 < 内部Cell個数 Then
                ' Splits the row height minus the top offset evenly: Me.height 200, offset 20 and
                ' 3 cells give 60. CInt rounds the Double quotient to even, so 190/4 = 47.5
                ' becomes 48. A zero or negative count keeps 内部Cell_調整Height.
                .height = CInt((Me.height - 内部Cell_調整Top) / 内部Cell個数)
            End If

        End With
        ' Only the inner cell is returned; the outer one is reachable only through cellList.
        Return CellForMeisaiGyo
    End Function
#End Region
#Region " Cell_直線特殊化"
    ''' <summary>縦や途中、横の直線を、Cell_直線特殊化（AttrLine属性）のCellを生成する
    ''' </summary>
    ''' <param name="cellList"></param>
    ''' <param name="left"></param>
    ''' <param name="top"></param>
    ''' <param name="width"></param>
    ''' <param name="線の太さ_規定">個所において、一番頻繁に使用する太さを指定する。</param>
    ''' <param name="線の色">黒色、淡色、薄灰色、淡灰色のいづれかを指定できる。
    ''' FCLib.en.印刷セル_線色
    ''' </param>
    ''' <remarks></remarks>
    Public Function CellCreate直線(cellList As List(Of c印刷_Cell),
                                    left As Int32, top As Int32, width As Int32, Optional 線の太さ_規定 As Int32 = 4,
                                    Optional 線の色 As FCLib.en.印刷セル_線色 = FCLib.en.印刷セル_線色.黒色) As c印刷_Cell
        ' A line is a zero-height cell whose thickness is carried in FrameBold and whose color is
        ' carried in FontColor.
        Dim Cell_直線特殊化 As New c印刷_Cell(cellList)
        With Cell_直線特殊化
            .AttrLine = True
            .FrameBold = 線の太さ_規定
            .left = left
            .top = top
            .width = width
            .height = 0
            .FontColor = get線の色(線の色)
        End With
        Return Cell_直線特殊化
    End Function

    ''' <summary>
    ''' Maps the line-color enum to grays. Any value not listed, including 黒色, gives black.
    ''' </summary>
    Private Function get線の色(線の色 As FCLib.en.印刷セル_線色) As Color
        Dim Col As Color = Color.Black
        If 線の色 = en.印刷セル_線色.淡色 Then
            Col = Color.FromArgb(212, 212, 212)
        ElseIf 線の色 = en.印刷セル_線色.薄灰色 Then
            Col = Color.FromArgb(240, 240, 240)
        ElseIf 線の色 = en.印刷セル_線色.淡灰色 Then
            Col = Color.FromArgb(192, 192, 192)
        End If
        Return Col
    End Function
#End Region
#Region " CreateタイトルCell"
    ''' <summary>各帳票クラスで、共通して使われるタイトルを作る。
    ''' </summary>
    ''' <param name="pdList"></param>
    ''' <param name="タイトル"></param>
    ''' <param name="left"></param>
    ''' <param name="width"></param>
    ''' <param name="タイトル_フォントサイズ"></param>
    ''' <param name="タイトル_フォント名"></param>
    ''' <param name="top"></param>
    ''' <param name="タイトルの下線の太さ">タイトルの下に印刷する帯の高さ。0以下の場合、帯を作らない。</param>
    ''' <param name="タイトルの下線のTop調整">タイトルのCellの下端から帯までの調整値。</param>
    ''' <param name="タイトルの下線の帯グレー色_数値"></param>
    ''' <param name="印刷日付">印刷する日付。省略された場合、当日の日付を印刷する。</param>
    ''' <param name="日付印刷する場合の見出し">日付の後に付ける見出し。空の場合、日付を印刷しない。</param>
    ''' <returns>末尾に作成したCellを返す。</returns>
    ''' <remarks></remarks>
    Public Function CreateタイトルCell(pdList As List(Of c印刷_Cell), タイトル As String,
                                    left As Int32, width As Int32, タイトル_フォントサイズ As Int32,
                                    Optional タイトル_フォント名 As String = "ＭＳ ゴシック", Optional top As Int32 = 50,
                                    Optional タイトルの下線の太さ As Int32 = 30,
                                    Optional タイトルの下線のTop調整 As Int32 = 0,
                                    Optional タイトルの下線の帯グレー色_数値 As Int32 = 230,
                                    Optional 印刷日付 As Date = Nothing,
                                    Optional 日付印刷する場合の見出し As String = "印刷") As c印刷_Cell

        ' The title cell is placed at left 0 with height 50 whatever left is; left is used only
        ' for the band below.
        Dim Cell_Line As New c印刷_Cell(pdList, 0, top, width, 50, Color.White, タイトル, CType(1, FCLib.en.印刷_枠指定))
        With Cell_Line
            ' タイトルの拡大
            .TextAlignV = CType(4, FCLib.en.印刷セル_テキスト印刷位置)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ
            .FontSet(タイトル_フォントサイズ, タイトル_フォント名)
        End With
        ' 印刷日付を右上に表示する場合、日付の年月日を印字
        If "" <> 日付印刷する場合の見出し Then
            ' The date is a second cell on the same rectangle, right-top aligned at size 9, so it
            ' overlays the title. CellCopy clears Text1 before it is set here, and FontSet(9)
            ' resets the font name to ＭＳ ゴシック.
            Cell_Line = Cell_Line.CellCopy(pdList, en.印刷セル_コピー方向.同じCell)
            With Cell_Line
                .FontSet(9)
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右上寄せ
                Dim dCurrent印刷日付 As Date = FCLib.fc.d日付関係.当日(False)
                If FCLib.mAdo.isNullDate(印刷日付) = False Then
                    dCurrent印刷日付 = 印刷日付
                End If
                .Text1 = FCLib.fc.d日付関係.__和暦YMD_印刷用_年号の後に空白無し(dCurrent印刷日付, "", "　　  年  月  日") _
                    & 日付印刷する場合の見出し
            End With
        End If
        ' タイトルの下線の太さが正の場合、帯色Cellを作成する
        If 0 < タイトルの下線の太さ Then
            ' Title and date cells share top and height, so the band starts just under the title
            ' row. Example: top 50, height 50 and adjustment 0 give a band at top 100, 30 high, in
            ' RGB 230 gray.
            Create帯Cell(pdList, left, Cell_Line.top + Cell_Line.height + タイトルの下線のTop調整, width,
                        タイトルの下線の太さ, System.Drawing.Color.FromArgb(
                             タイトルの下線の帯グレー色_数値, タイトルの下線の帯グレー色_数値, タイトルの下線の帯グレー色_数値))
        End If

        ' Returns the date cell when one was made, otherwise the title cell; the band cell is
        ' never returned.
        Return Cell_Line
    End Function
    ''' <summary>枠線のない帯Cellを作る。
    ''' </summary>
    ''' <param name="pdList"></param>
    ''' <param name="left"></param>
    ''' <param name="top"></param>
    ''' <param name="width"></param>
    ''' <param name="height"></param>
    ''' <param name="帯Color"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Create帯Cell(pdList As List(Of c印刷_Cell),
                                    left As Int32, top As Int32, width As Int32, height As Int32,
                                    帯Color As System.Drawing.Color) As c印刷_Cell
        ' Goes through the text constructor with empty text, whose default frame is then turned
        ' off.
        Dim CellHaedBand As New c印刷_Cell(pdList, left, top, width, height, 帯Color, "")
        With CellHaedBand
            .NoFrame = True
        End With
        Return CellHaedBand
    End Function
#End Region
    Public Function CellCopy(base As c印刷_Cell, cellList As List(Of c印刷_Cell), CELL_DIRECT_XX As FCLib.en.印刷セル_コピー方向, Optional repeat As Int32 = 1) As c印刷_Cell
        ' Returns Nothing without adding a cell when the list is missing or empty, so callers that
        ' use the result need at least one cell already in the list.
        If cellList Is Nothing Then
            Return Nothing
        End If
        If cellList.Count = 0 Then
            Return Nothing
        End If

        Dim cell As c印刷_Cell = Nothing
        Dim NoN行目 As Int32
        Dim 前Cell As c印刷_Cell = Nothing
        ' With repeat above 1, LtoR_plus and HtoD_plus chain each copy to the previous one, giving
        ' a row or column of equal-size cells, and the last one is returned. Example: base left
        ' 100 and width 50 with LtoR_plus and repeat 3 gives lefts 150, 200, 250. 同じCell stacks
        ' copies at the base position, and any other direction leaves left and top at 0.
        For NoN行目 = 1 To repeat
            cell = New c印刷_Cell
            ' 場所（座標）のコピー
            If CELL_DIRECT_XX = FCLib.en.印刷セル_コピー方向.LtoR_plus Then
                If NoN行目 = 1 Then
                    cell.left = base.left + base.width - 0
                Else
                    cell.left = 前Cell.left + 前Cell.width
                End If
                cell.top = base.top
            ElseIf CELL_DIRECT_XX = FCLib.en.印刷セル_コピー方向.HtoD_plus Then
                If NoN行目 = 1 Then
                    cell.top = base.top + base.height - 0
                Else
                    cell.top = 前Cell.top + 前Cell.height
                End If
                cell.left = base.left
            ElseIf CELL_DIRECT_XX = FCLib.en.印刷セル_コピー方向.同じCell Then
                cell.top = base.top
                cell.left = base.left
            End If
            cell.width = base.width
            cell.height = base.height

            ' 属性の複写
            cell.NoFrame = base.NoFrame
            cell.FrameOnly = base.FrameOnly
            cell.FrameBold = base.FrameBold
            cell.FrameLeftBold = base.FrameLeftBold

            ' Texts are cleared, noShow is forced False, and only the listed frame, line, circle,
            ' alignment, font and color attributes are carried over. Image, tag, name and the V6
            ' settings stay at their defaults.
            cell.Text1 = ""
            cell.Text2 = ""
            cell.Text3 = ""
            cell.AttrLine = base.AttrLine
            cell.AttrLineDot = base.AttrLineDot
            cell.AttrCircle = base.AttrCircle
            cell.NoTextalignV = base.NoTextalignV
            cell.TextAlignV = base.TextAlignV
            cell.TextAlignH = base.TextAlignH
            cell.FontName = base.FontName
            cell.Fontsize = base.Fontsize
            cell.FontBold = base.FontBold
            cell.FontItalic = base.FontItalic
            cell.FontColor = base.FontColor
            cell.BackColor = base.BackColor
            cell.noShow = False

            cellList.Add(cell)
            前Cell = cell
        Next
        Return cell  '最終追加したCellを戻す。
    End Function
#End Region

#Region " Cell_Merge"
    ''' <summary>指定されたCellを、もう一つの（参照）Cellと同じ方向で連結する。
    ''' </summary>
    ''' <param name="cellList"></param>
    ''' <param name="mergedIdx"></param>
    ''' <param name="refIdx"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CellMerge(cellList As List(Of c印刷_Cell), mergedIdx As Int32, refIdx As Int32, Optional noAlignV As Boolean = False) As c印刷_Cell
        Dim Cell_Merged As c印刷_Cell = cellList(mergedIdx)
        Dim Cell_base As c印刷_Cell = cellList(refIdx)
        ' Same top is tested first, so a cell sharing both top and left with the reference is
        ' widened, not lengthened. Example: widths 100 and 50 at the same top become 150. When
        ' neither top nor left matches, nothing changes and Nothing is returned.
        If Cell_Merged.top = Cell_base.top Then
            Cell_Merged.width += Cell_base.width
            Cell_Merged.NoTextalignV = noAlignV
        ElseIf Cell_Merged.left = Cell_base.left Then
            Cell_Merged.height += Cell_base.height
            Cell_Merged.NoTextalignV = noAlignV
        Else
            Return Nothing
        End If
        ' The reference cell is removed after the merge. If refIdx is below mergedIdx, the merged
        ' cell's index drops by one.
        cellList.RemoveAt(refIdx)
        Return Cell_Merged
    End Function
#End Region

#Region "V6拡張"
    ''' <summary>
    ''' Cellの文字列を、1行または複数行に分けて印刷する際の扱いを指定する。
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum enText拡張Option
        何もしない
        ''' <summary>指定文字列が1行になるのを要求する</summary>
        指定_1行固定
        ''' <summary>指定文字列が2行になるのを要求する
        ''' 元のCellの高さを資料に１行分のフォントサイズを決め</summary>
        指定_2行固定
        ''' <summary>指定文字列が1～2行になるのを要求する
        ''' </summary>
        指定_1行優先で2行可変
        ''' <summary>指定文字列2行を要求するが、高さが小さいと1行化する。
        ''' </summary>
        指定_1行優先で2行固定
        ''' <summary>指定文字列が複数行になるのを要求する
        ''' </summary>
        指定_n行
    End Enum
    ''' <summary>
    ''' 文字列を1行または複数行に分けて印刷する際の扱い。
    ''' </summary>
    ''' <remarks></remarks>
    Public Property ExTextOption As enText拡張Option
    ''' <summary>
    ''' Lines of text for the extended options. The V6 factories always create two entries, with
    ''' index 0 as the first line.
    ''' </summary>
    Public Property TextStrings As String()
    ''' <summary>
    ''' Lower limit for the font size, taken from the factory's i最小フォントサイズ; it is 0 when that
    ''' argument is omitted.
    ''' </summary>
    Public Property MinFontSize As Int32
    ''' <summary></summary>
    ''' <param name="pdList"></param>
    ''' <param name="i元となる参照Cell">指定文字列を一行表現にする横幅のCell,
    ''' 最大2行に分割するための縦長さをもたせたCell
    ''' </param>
    ''' <param name="i文字列"></param>
    ''' <param name="iデフォルトフォントサイズ">Cell別に指定することが基本だが、最初このサイズで従来の方法で印字し、
    ''' はみ出す場合、1行様縮小率を決定する方法か2行への折り返し印刷にする方法
    ''' 2行別にする場合、図形の高さに応じ1行目と2行目に分ける
    ''' </param>
    ''' <param name="i最小フォントサイズ"></param>
    ''' <param name="i2行分割時の文字">最初に現れるこの文字で改行処理を行う。最初の部分を[0]に、残りを[1]に設定する。既定は半角の空白とする。</param>
    ''' <param name="i印字Top調整値"></param>
    ''' <param name="i指定_左位置">0の場合、元Cellの左位置とする。</param>
    ''' <param name="i指定_横幅">0の場合、元Cellの横幅とする。</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function f_create枠内印刷_氏名など_1行優先後2行分割(ByVal pdList As List(Of c印刷_Cell),
            ByVal i元となる参照Cell As c印刷_Cell,
            ByVal i文字列 As String,
            Optional ByVal iデフォルトフォントサイズ As Int32 = 0,
            Optional ByVal i最小フォントサイズ As Int32 = 0, Optional ByVal i2行分割時の文字 As String = " ",
            Optional ByVal i印字Top調整値 As Int32 = 0,
            Optional ByVal i指定_左位置 As Int32 = 0,
            Optional ByVal i指定_横幅 As Int32 = 0) As c印刷_Cell
        ' 基準にするCellを残し、read_Only（印刷処理Class)のメンバーであり
        ' read/write必要のあるメンバー( left, top, width,height)を引数とする。
        Dim pBase As c印刷_Cell = i元となる参照Cell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同じCell)
        Dim iNL位置 As Int32
        With pBase
            ' The copy becomes an overlay, frameless and transparent, so its text sits over the
            ' reference cell's own frame. Zero or negative optional values keep the copied font,
            ' left and width.
            .NoFrame = True
            .BackColor = Color.Transparent
            If 0 < iデフォルトフォントサイズ Then
                ' 通常の方法以外で印刷するためCell個別にフォント情報を考える。
                .FontSet(iデフォルトフォントサイズ, "ＭＳ ゴシック")
            End If
            .AdjTextTop = i印字Top調整値
            If 0 < i指定_左位置 Then
                .left = i指定_左位置
            End If
            If 0 < i指定_横幅 Then
                .width = i指定_横幅
            End If
            .ExTextOption = enText拡張Option.指定_1行優先で2行固定
            .MinFontSize = i最小フォントサイズ
            .TextStrings = New String() {i文字列, ""}
            ' InStr is 1-based, and Mid keeps the separator in the first line: "ABC DEF" with " "
            ' gives "ABC " and "DEF". Without a separator, the whole text stays in index 0 and
            ' index 1 is empty.
            iNL位置 = InStr(i文字列, i2行分割時の文字)
            If 0 < iNL位置 Then
                .TextStrings(0) = Mid(i文字列, 1, iNL位置) ' 区切り文字までを1行目とする
                .TextStrings(1) = Mid(i文字列, iNL位置 + 1) ' 区切り文字の後を2行目とする
            End If
        End With
        Return pBase
    End Function
    ''' <summary></summary>
    ''' <param name="pdList"></param>
    ''' <param name="i元となる参照Cell">指定文字列を一行表現にする横幅、最大1行に出す縦長さをもたせたCell
    ''' </param>
    ''' <param name="i文字列"></param>
    ''' <param name="iデフォルトフォントサイズ">Cell別に指定することが基本だが、最初このサイズで従来の方法で印字し、
    ''' はみ出す場合、1行様縮小率を決定する方法か2行への折り返し印刷にする方法
    ''' 2行別にする場合、図形の高さに応じ1行目と2行目に分ける
    ''' </param>
    ''' <param name="i最小フォントサイズ"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function f_create枠内印刷_氏名など_1行固定(ByVal pdList As List(Of c印刷_Cell),
            ByVal i元となる参照Cell As c印刷_Cell,
            ByVal i文字列 As String,
            Optional ByVal iデフォルトフォントサイズ As Int32 = 0, Optional ByVal i最小フォントサイズ As Int32 = 0,
            Optional ByVal i印字Top調整値 As Int32 = 0, Optional ByVal i指定_左位置 As Int32 = 0,
            Optional ByVal i指定_横幅 As Int32 = 0) As c印刷_Cell
        ' 基準にするCellを残し、read_Only（印刷処理Class)のメンバーであり
        ' read/write必要のあるメンバー( left, top, width,height)を引数とする。
        Dim pBase As c印刷_Cell = i元となる参照Cell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同じCell)
        With pBase
            .NoFrame = True
            .BackColor = Color.Transparent
            If 0 < iデフォルトフォントサイズ Then
                ' 通常の方法以外で印刷するためCell個別にフォント情報を考える。
                .FontSet(iデフォルトフォントサイズ, "ＭＳ ゴシック")
            End If
            .AdjTextTop = i印字Top調整値
            If 0 < i指定_左位置 Then
                .left = i指定_左位置
            End If
            If 0 < i指定_横幅 Then
                .width = i指定_横幅
            End If
            ' Same overlay as the two-line factory, but marked 指定_1行固定 and never split, so
            ' TextStrings(1) stays empty.
            .ExTextOption = enText拡張Option.指定_1行固定
            .MinFontSize = i最小フォントサイズ
            .TextStrings = New String() {i文字列, ""}
        End With
        Return pBase
    End Function
    ''' <summary></summary>
    ''' <param name="pdList"></param>
    ''' <param name="i元となる参照Cell">高さが変わることのある住所などのもの、横長方形。
    ''' </param>
    ''' <param name="i文字列"></param>
    ''' <param name="iデフォルトフォントサイズ">Cell別に指定することが基本だが、最初このサイズで従来の方法で印字し、
    ''' はみ出す場合、1行様縮小率を決定する方法か2行への折り返し印刷にする方法
    ''' 2行別にする場合、図形の高さに応じ1行目と2行目に分ける
    ''' </param>
    ''' <param name="i最小フォントサイズ"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function f_create枠内印刷_住所など_1行優先後2行可変(ByVal pdList As List(Of c印刷_Cell), ByVal i元となる参照Cell As c印刷_Cell,
            ByVal i文字列 As String,
            Optional ByVal iデフォルトフォントサイズ As Int32 = 0, Optional ByVal i最小フォントサイズ As Int32 = 0,
            Optional ByVal i印字Top調整値 As Int32 = 0, Optional ByVal i指定_左位置 As Int32 = 0,
            Optional ByVal i指定_横幅 As Int32 = 0) As c印刷_Cell
        ' 基準にするCellを残し、read_Only（印刷処理Class)のメンバーであり
        ' read/write必要のあるメンバー( left, top, width,height)を引数とする。
        Dim pBase As c印刷_Cell = i元となる参照Cell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同じCell)
        With pBase
            .NoFrame = True
            .BackColor = Color.Transparent
            If 0 < iデフォルトフォントサイズ Then
                ' 通常の方法以外で印刷するためCell個別にフォント情報を考える。
                .FontSet(iデフォルトフォントサイズ, "ＭＳ ゴシック")
            End If
            .AdjTextTop = i印字Top調整値
            If 0 < i指定_左位置 Then
                .left = i指定_左位置
            End If
            If 0 < i指定_横幅 Then
                .width = i指定_横幅
            End If
            ' Identical to the 1行固定 factory except for the 指定_1行優先で2行可変 option. No split is done
            ' here, and the text stays whole in index 0.
            .ExTextOption = enText拡張Option.指定_1行優先で2行可変
            .MinFontSize = i最小フォントサイズ
            .TextStrings = New String() {i文字列, ""}
        End With
        Return pBase
    End Function

#End Region
End Class
