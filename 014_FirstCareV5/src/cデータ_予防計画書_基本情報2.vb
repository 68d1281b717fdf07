''' <summary>
''' Holds one record of the second basic-information sheet for a prevention care plan (life history,
''' daily routine, wishes, up to four medical-history rows and current services) and lays it out as
''' print cells. Saving and deleting defer to the base class. Only when that succeeds do they
''' refresh cached management information for the user in FK_利用者. Printing enters at
''' PrintKeikakusyo, which builds one list of c印刷_Cell objects through PrintKeikakusyo1 and appends
''' it as a single entry to the caller's list of lists. The layout is built by copying the current
''' cell with CellCopy into neighbouring positions, so each block's position depends on the cells
''' built before it, and the order of steps matters.
''' </summary>
Public Class cデータ_予防計画書_基本情報2
    Inherits cデータ_基本
    Public FK_計画_基準 As Integer
    Public FK_利用者 As String
    Public 計画書番号 As Integer
    Public 計画変更日 As Date
    ''' <summary>
    ''' Free-text fields printed in the upper block; each is split by MakeSentence and cut to a
    ''' fixed number of lines, so text past that count does not print.
    ''' </summary>
    Public 今までの生活 As String
    Public 一日の生活 As String
    Public 趣味 As String
    Public 友人地域との関係 As String
    Public 時間 As String
    Public 本人 As String
    Public 介護者家族 As String

    ''' <summary>
    ''' The _1 to _4 suffixes form four parallel medical-history rows; PrintKeikakusyo1 prints entry
    ''' n of each group (date, disease, institution, ☆ flag, TEL, course, treatment) on row n of the
    ''' history table.
    ''' </summary>
    Public 新_年月日_1 As String
    Public 新_年月日_2 As String
    Public 新_年月日_3 As String
    Public 新_年月日_4 As String
    Public 病名_1 As String
    Public 病名_2 As String
    Public 病名_3 As String
    Public 病名_4 As String
    Public 医療機関_1 As String
    Public 医療機関_2 As String
    Public 医療機関_3 As String
    Public 医療機関_4 As String
    ''' <summary>
    ''' True prints ☆ in the narrow 60-wide column beside institution n; False leaves that cell
    ''' empty.
    ''' </summary>
    Public 主治医_1 As Boolean
    Public 主治医_2 As Boolean
    Public 主治医_3 As Boolean
    Public 主治医_4 As Boolean
    Public tel_1 As String
    Public tel_2 As String
    Public tel_3 As String
    Public tel_4 As String
    ''' <summary>
    ''' Compared by exact string with 治療中, 経観中 and その他 when printing; any other value, including
    ''' Nothing, circles none of the three choices.
    ''' </summary>
    Public 経過_1 As String
    Public 経過_2 As String
    Public 経過_3 As String
    Public 経過_4 As String
    Public 治療内容_1 As String
    Public 治療内容_2 As String
    Public 治療内容_3 As String
    Public 治療内容_4 As String
    Public 公的サービス As String
    Public 非公的サービス As String


    ''' <summary>
    ''' Returns the runtime type, so a derived class reports its own type rather than this one.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function
    ''' <summary>
    ''' Default construction passes no item list and fixes the table name to T_サービス計画_予防_基本情報2.
    ''' </summary>
    Public Sub New()
        MyClass.New(Nothing, "T_サービス計画_予防_基本情報2")

    End Sub
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        ' ModifyList runs once per column name only after MyBase.New has taken itemList and
        ' tblName, so the base state exists before these names are applied.
        MyClass.ModifyList("FK_計画_基準")
        MyClass.ModifyList("FK_利用者")
        MyClass.ModifyList("計画基準日")
        MyClass.ModifyList("計画書番号")
        MyClass.ModifyList("計画変更日")

    End Sub
    ''' <summary>
    ''' The base save runs first; if it returns False the method returns False at once and the user
    ''' management cache is left untouched.
    ''' </summary>
    Public Overrides Function SaveData_Ado(ByVal adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean
        If isNew Then
        End If

        Dim r As Boolean = MyBase.SaveData_Ado(adoObj, isNew)
        If r = False Then Return r

        ' Reached only after a successful save; refreshes management information for FK_利用者
        ' through the same adoObj used for the save, passing False as the last argument.
        mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)
        Return r
    End Function

    Public Overrides Function DeleteData_Ado(ByVal adoObj As FCLib.cAdo) As Boolean
        Dim r As Boolean = MyBase.DeleteData_Ado(adoObj)
        If r = False Then Return r
        ' As in SaveData_Ado, the refresh for FK_利用者 happens only after the base delete reports
        ' success, and the base result is returned unchanged.
        mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)
        Return r
    End Function
    ''' <summary>
    ''' Builds one page's cells in a new list and appends that list to PrintDataListOfList;
    ''' printType is passed through, but PrintKeikakusyo1 does not branch on it. kd1 supplies the
    ''' user key and plan number for the footer, so passing Nothing raises a NullReferenceException
    ''' there.
    ''' </summary>
    Public Sub PrintKeikakusyo(ByVal printType As Integer, ByRef PrintDataListOfList As List(Of List(Of c印刷_Cell)), ByVal kd1 As cデータ_予防計画書_基本情報1)
        ' The printable width fixes the full row width used for the title, the right-hand columns,
        ' and the service and consent blocks.
        Dim printWidth As Int16 = m印刷処理.PrintableSize.Width
        Dim PrintDataList As New List(Of c印刷_Cell)
        PrintKeikakusyo1(printType, PrintDataList, printWidth, kd1)
        PrintDataListOfList.Add(PrintDataList)
    End Sub

    ''' <summary>
    ''' Lays the form out top to bottom: title, life-history row, daily-life grid, four-row
    ''' medical-history table, two service boxes, consent paragraph with signature line, and footer.
    ''' body and head act as cursors over framed header and content cells, while c1 and head draw
    ''' unframed text lines laid over those frames.
    ''' </summary>
    Private Sub PrintKeikakusyo1(ByVal printType As Integer, ByRef pdList As List(Of c印刷_Cell), ByVal printWidth As Integer, ByVal kd1 As cデータ_予防計画書_基本情報1)
        Dim head As c印刷_Cell '左見出し
        Dim body As c印刷_Cell, maru As New c印刷_Cell
        Dim tmpText(0) As String
        Dim GS As Long = RGB(212, 212, 212)
        Dim 左Left As Integer = 0
        Dim 見出し幅 As Integer = 50
        Dim j As Integer
        Dim t As String
        Dim 項目幅2, 一項目行, 見出し行 As Integer
        Dim c1 As c印刷_Cell
        ' The title cell is created directly and added to pdList. Every later cell except the
        ' footer derives from it through CellCopy, inheriting font, frame and alignment until they
        ' are overwritten.
        body = New c印刷_Cell
        pdList.Add(body)
        With body
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 14
            .FontBold = True
            .NoFrame = True
            .Text1 = "利用者基本情報"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .left = 左Left
            .top = 見出し幅
            .height = 60
            .width = printWidth
        End With
        ' A YPlus copy starts the next line down; only the properties that differ are reset, and
        ' the font name, bold, no-frame and width carry over from the title cell.
        body = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With body
            .Fontsize = 11
            .height = 50
            .Text1 = ""
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
        End With
        body = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With body
            .Text1 = "<<介護予防に関する事項>>"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
        End With

        項目幅2 = 300
        見出し行 = 50
        一項目行 = 40
        ' Framed row label; its height of 240 equals six text lines of 一項目行 (6 × 40), the space
        ' reserved for 今までの生活.
        body = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With body
            .Fontsize = 11
            .height = 240
            .width = 項目幅2
            .Text1 = "今までの生活"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .NoFrame = False
        End With
        ' head takes the XPlus copy as the content frame right of the label, and body moves down
        ' with a YPlus copy. head must be copied before body is reassigned, or it would be placed
        ' relative to the moved cell.
        head = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.XPlus, 1)
        body = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With head
            ' The content frame fills the rest of the row: printWidth − 300.
            .width = printWidth - 項目幅2
            .Text1 = ""
        End With
        tmpText = m印刷処理.MakeSentence(Me.今までの生活, 50, vbCrLf, False) '全角50文字で切って配列へ
        ' Resizes to indices 0–6. Shorter results are padded with Nothing and lines past index 6
        ' are dropped, so at most tmpText(1) to tmpText(6) print and index 0 is never read.
        ReDim Preserve tmpText(6)

        ' The X copy overlays the frame and becomes an unframed 8pt text line nudged 5 right and 5
        ' down. Each YPlus copy in the loop adds the next 40-high line, six lines filling the 240
        ' frame.
        head = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        With head
            .Fontsize = 8
            .NoFrame = True
            .height = 一項目行
            .left = .left + 5
            .top = .top + 5
            .FontBold = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .Text1 = tmpText(1)

        End With
        For i As Integer = 2 To 6
            head = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
            With head
                .Text1 = tmpText(i)
            End With
        Next i
        With body
            ' Left label column for the daily-life grid: 50 × 2 + 40 × 6 + 40 × 9 = 100 + 240 +
            ' 360 = 700. This equals the 1日の生活 header and box (50 + 240) plus the 時間 header and
            ' box (50 + 360) stacked beneath it.
            .height = 見出し行 * 2 + 一項目行 * 6 + 一項目行 * 9 '見出し部分の行＋記入項目の行
            .width = 項目幅2
        End With
        ' head becomes the 1日の生活 header to the right and c1 an overlay for the label text. body
        ' takes the same XPlus position as head and is later moved down to start the 時間 column.
        head = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.XPlus, 1)
        c1 = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        body = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.XPlus, 1)
        With c1
            .NoFrame = True
            ' The label text is split into four 50-high unframed lines starting 100 below the top
            ' of the 700-high column.
            .top = .top + 100
            .height = 見出し行
            .Text1 = "現在の生活状"
        End With
        c1 = c1.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With c1
            .Text1 = "況（どんな暮"
        End With
        c1 = c1.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With c1
            .Text1 = "らしを送って"
        End With
        c1 = c1.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With c1
            .Text1 = "いるか）"
        End With
        With head
            .height = 見出し行
            .Text1 = "１日の生活・すごし方"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            ' 830 equals the widths of the three columns placed under it, 250 (時間) + 320 (本人) +
            ' 260 (介護者家族), so this header spans exactly those columns.
            .width = 830
        End With
        ' The box under the header holds six 40-high lines; its text is split at width 25 in font
        ' 9 and cut to six lines by ReDim Preserve.
        c1 = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With c1
            .height = 一項目行 * 6
        End With
        c1 = c1.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        tmpText = m印刷処理.MakeSentence(Me.一日の生活, 25, vbCrLf, False)
        ReDim Preserve tmpText(6)
        With c1
            .Fontsize = 9
            .NoFrame = True
            .height = 一項目行
            .left = .left
            .top = .top
            .FontBold = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .Text1 = tmpText(1)
        End With
        For i As Integer = 2 To 6
            c1 = c1.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
            With c1
                .Text1 = tmpText(i)
            End With
        Next i
        head = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.XPlus, 1)
        With head
            .Text1 = "趣味・楽しみ・特技"
            ' Remaining width: printWidth − (300 + 260 + 250 + 320) = printWidth − 1130, also used
            ' by the 友人・地域との関係 block placed below.
            .width = printWidth - (項目幅2 + 260 + 250 + 320)
        End With
        c1 = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With c1
            ' Nine 40-high lines make a 360 box, so this column's header plus box reaches 410
            ' below the grid top.
            .height = 一項目行 * 9
        End With
        c1 = c1.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        tmpText = m印刷処理.MakeSentence(Me.趣味, 21, vbCrLf, False)
        ReDim Preserve tmpText(9)
        With c1
            .Fontsize = 9
            .NoFrame = True
            .height = 一項目行
            .left = .left - 5
            .top = .top
            .FontBold = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .Text1 = tmpText(1)
        End With
        For i As Integer = 2 To 9
            c1 = c1.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
            With c1
                .Text1 = tmpText(i)
            End With
        Next
        With body
            .height = 見出し行
            ' Moves body down by 50 + 40 × 6 = 290, below the 1日の生活 header and box, so the 時間, 本人
            ' and 介護者家族 headers share one row beneath it.
            .top = .top + (見出し行 + 一項目行 * 6)
            .Text1 = "時間"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = 250
        End With
        ' Each of the three columns gets a nine-line (360) box under its header, with text lines
        ' nudged 20 right.
        head = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With head
            .height = 一項目行 * 9
        End With
        head = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        ' The split width differs per column (6 here and for 介護者家族, 8 for 本人) to match the
        ' narrower boxes; nine lines are kept in each.
        tmpText = m印刷処理.MakeSentence(Me.時間, 6, vbCrLf, False)
        ReDim Preserve tmpText(9)
        With head
            .Fontsize = 9
            .NoFrame = True
            .height = 一項目行
            .left = .left + 20
            .top = .top
            .FontBold = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .Text1 = tmpText(1)
        End With
        For i As Integer = 2 To 9
            head = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
            With head
                .Text1 = tmpText(i)
            End With
        Next


        ' An XPlus copy from the 時間 header places 本人 to its right at the same height; 介護者家族
        ' follows the same way.
        body = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.XPlus, 1)
        With body
            .Text1 = "本人"
            .width = 320
        End With
        head = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With head
            .height = 一項目行 * 9
        End With
        head = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        tmpText = m印刷処理.MakeSentence(Me.本人, 8, vbCrLf, False)
        ReDim Preserve tmpText(9)
        With head
            .Fontsize = 9
            .NoFrame = True
            .height = 一項目行
            .left = .left + 20
            .top = .top
            .FontBold = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .Text1 = tmpText(1)
        End With
        For i As Integer = 2 To 9
            head = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
            With head
                .Text1 = tmpText(i)
            End With
        Next i

        body = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.XPlus, 1)
        With body
            .Text1 = "介護者・家族"
            .width = 260
        End With
        head = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With head
            .height = 一項目行 * 9
        End With
        head = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        tmpText = m印刷処理.MakeSentence(Me.介護者家族, 6, vbCrLf, False)
        ReDim Preserve tmpText(9)
        With head
            .Fontsize = 9
            .NoFrame = True
            .height = 一項目行
            .left = .left + 20
            .top = .top
            .FontBold = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .Text1 = tmpText(1)
        End With
        For i As Integer = 2 To 9
            head = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
            With head
                .Text1 = tmpText(i)
            End With
        Next
        body = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.XPlus, 1)
        With body
            .Text1 = "友人・地域との関係"
            ' The header row above starts 290 below the grid top; adding 40 × 3 = 120 puts this
            ' block at 410, directly under the 趣味 header (50) and its box (360). Its header plus
            ' six-line box (50 + 240) then ends at 700, level with the left label column.
            .top = .top + 一項目行 * 3
            .width = printWidth - (項目幅2 + 260 + 250 + 320)
        End With
        head = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With head
            .height = 一項目行 * 6
        End With
        head = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        tmpText = m印刷処理.MakeSentence(Me.友人地域との関係, 21, vbCrLf, False)
        ReDim Preserve tmpText(6)
        With head
            .Fontsize = 9
            .NoFrame = True
            .height = 一項目行
            .left = .left - 5
            .top = .top
            .FontBold = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .Text1 = tmpText(1)
        End With
        For i As Integer = 2 To 6
            head = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
            With head
                .Text1 = tmpText(i)
            End With
        Next i
        'ここまでで基本情報2の上段できた。
        body = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With body
            .Fontsize = 11
            .FontBold = True
            .top = .top + 40
            .left = 0
            .height = 50
            .Text1 = "<<現病歴・既往歴と経過>>（新しいものから書く・現在の状況に関連するものは必ず書く）"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
        End With
        ' Header row of the history table is 100 high; the four data rows below are 200 high each.
        body = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With body
            .Fontsize = 11
            .height = 100
            .width = 320
            .Text1 = "年月日"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .NoFrame = False
        End With

        ' Pattern repeated for each header: head drops below the header for the data rows, and
        ' body jumps right to the next header.
        head = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        body = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.XPlus, 1)
        With head
            .height = 200
            .FontBold = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .Text1 = Me.新_年月日_1
            ' LenB from FCLib measures the date text. Above 16 the font drops from 9 to 8 so a
            ' longer date fits the 320-wide column; for example, a LenB of 18 prints at 8 and 16
            ' prints at 9.
            If FCLib.fc.s文字関係.LenB(Me.新_年月日_1) > 16 Then
                .Fontsize = 8
            Else
                .Fontsize = 9
            End If
        End With
        head = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With head
            .Text1 = Me.新_年月日_2
            If FCLib.fc.s文字関係.LenB(Me.新_年月日_2) > 16 Then
                .Fontsize = 8
            Else
                .Fontsize = 9
            End If
        End With
        head = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With head
            .Text1 = Me.新_年月日_3
            If FCLib.fc.s文字関係.LenB(Me.新_年月日_3) > 16 Then
                .Fontsize = 8
            Else
                .Fontsize = 9
            End If
        End With
        head = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With head
            .Text1 = Me.新_年月日_4
            If FCLib.fc.s文字関係.LenB(Me.新_年月日_4) > 16 Then
                .Fontsize = 8
            Else
                .Fontsize = 9
            End If
        End With
        ' The 病名 column is 230 wide; each disease name is split at width 6 into at most three
        ' lines, printed 10 below and 5 right of its row frame.
        With body
            .width = 230
            .Text1 = "病名"
        End With
        head = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        body = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.XPlus, 1)

        With head
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .height = 200
        End With

        ' For rows 1–3, c1 overlays the current row frame before head moves down; row 4 does not
        ' advance head, so head ends on the last row.
        c1 = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        head = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        tmpText = m印刷処理.MakeSentence(病名_1, 6, vbCrLf, False)
        ' Keeps indices up to 3, so only the first three split lines of a disease name print (10 +
        ' 3 × 40 = 130 of the 200 row).
        ReDim Preserve tmpText(3)
        With c1
            .NoFrame = True
            .top = .top + 10
            .left = .left + 5
            .height = 一項目行
            .Text1 = tmpText(1)
        End With
        c1 = c1.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        c1.Text1 = tmpText(2)
        c1 = c1.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        c1.Text1 = tmpText(3)
        c1 = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.X, 1) '病名2
        head = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        tmpText = m印刷処理.MakeSentence(病名_2, 6, vbCrLf, False)
        ReDim Preserve tmpText(3)
        With c1
            .NoFrame = True
            .top = .top + 10
            .left = .left + 5
            .height = 一項目行
            .Text1 = tmpText(1)
        End With
        c1 = c1.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        c1.Text1 = tmpText(2)
        c1 = c1.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        c1.Text1 = tmpText(3)
        c1 = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.X, 1) '病名3
        head = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        tmpText = m印刷処理.MakeSentence(病名_3, 6, vbCrLf, False)
        ReDim Preserve tmpText(3)
        With c1
            .NoFrame = True
            .top = .top + 10
            .left = .left + 5
            .height = 一項目行
            .Text1 = tmpText(1)
        End With
        c1 = c1.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        c1.Text1 = tmpText(2)
        c1 = c1.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        c1.Text1 = tmpText(3)
        c1 = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.X, 1) '病名4
        tmpText = m印刷処理.MakeSentence(病名_4, 6, vbCrLf, False)
        ReDim Preserve tmpText(3)
        With c1
            .NoFrame = True
            .top = .top + 10
            .left = .left + 5
            .height = 一項目行
            .Text1 = tmpText(1)
        End With
        c1 = c1.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        c1.Text1 = tmpText(2)
        c1 = c1.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        c1.Text1 = tmpText(3)
        ' 600 is the sum of the three sub-columns under this header: 300 for the institution, 60
        ' for the ☆ mark and 240 for TEL.
        With body
            .width = 600
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
        End With
        ' The header's two-line caption is drawn as two unframed 50-high overlays that fill its
        ' 100 height.
        c1 = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        With c1
            .NoFrame = True
            .height = 50
            .Text1 = "医療機関・医師名"
        End With
        c1 = c1.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With c1
            .Text1 = "（主治医・意見作成者に☆）"
        End With
        Dim 医療機関一覧 As String() = {医療機関_1, 医療機関_2, 医療機関_3, 医療機関_4}
        For j = 0 To 3
            ' On the first pass only, the 300-wide institution frame is created under the header
            ' and body advances to the 経過 header. maru is also placed right of that frame for the
            ' ☆ column.
            If j = 0 Then
                head = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
                body = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.XPlus, 1)
                With head
                    .height = 200
                    .width = 300
                    .FontBold = False
                    .Fontsize = 9
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                End With
                maru = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.XPlus, 1)

            End If
            c1 = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
            ' head moves down for rows 1–3 only, so after the loop it sits on the fourth
            ' institution row.
            If j < 3 Then head = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
            ' The institution name goes through ConvertSecretString with the PropIni print option,
            ' then is split at width 8 into at most four 40-high lines (160 of the 200 row).
            tmpText = m印刷処理.MakeSentence(ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 医療機関一覧(j), 0), 8, vbCrLf, False)
            ReDim Preserve tmpText(4)
            With c1
                .NoFrame = True
                .top = .top
                .left = .left
                .height = 一項目行
                .Text1 = tmpText(1)
            End With
            For i As Integer = 2 To 4
                c1 = c1.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
                With c1
                    .Text1 = tmpText(i)
                End With
            Next i
        Next
        ' maru still sits on row 1 here. It is widened to 60 and set to ☆ or empty from 主治医_1,
        ' then copied down for rows 2–4.
        With maru
            .width = 60
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央

            If 主治医_1 Then
                .Text1 = "☆"
            Else
                .Text1 = ""
            End If
        End With

        ' Taken from maru before maru moves down, so the TEL column starts on row 1, directly
        ' right of the ☆ cell.
        head = maru.CellCopy(maru, pdList, FCLib.en.印刷セル_コピー方向.XPlus, 1)
        maru = maru.CellCopy(maru, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With maru
            If 主治医_2 Then
                .Text1 = "☆"
            Else
                .Text1 = ""
            End If
        End With
        maru = maru.CellCopy(maru, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With maru
            If 主治医_3 Then
                .Text1 = "☆"
            Else
                .Text1 = ""
            End If
        End With

        maru = maru.CellCopy(maru, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With maru
            If 主治医_4 Then
                .Text1 = "☆"
            Else
                .Text1 = ""
            End If
        End With

        Dim tel一覧 As String() = {tel_1, tel_2, tel_3, tel_4}
        For i As Integer = 0 To 3
            ' Row 1 reuses the head cell copied from maru, and later rows copy downward. Text1
            ' holds the fixed TEL label and Text2 the number after ConvertSecretString.
            If i > 0 Then head = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
            With head
                .width = 240
                .Text1 = "TEL"
                .Text2 = ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, tel一覧(i), 0)
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            End With
        Next
        ' The 経過 column is 190 wide; each 200-high row is split into three unframed 67-high choice
        ' lines (3 × 67 = 201).
        With body
            .width = 190
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .Text1 = "経過"
        End With
        head = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        body = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.XPlus, 1)
        With head
            .Fontsize = 9
            .FontBold = False
            .height = 200
        End With
        c1 = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        head = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With c1
            .NoFrame = True
            ' WithCircle is 40 only when 経過_1 equals the choice text exactly, and otherwise 0, so
            ' at most one of the three choices in a row is circled.
            If 経過_1 = "治療中" Then
                .WithCircle = 40
            Else
                .WithCircle = 0
            End If
            .Text1 = "治療中"
            .height = 67
        End With
        c1 = c1.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With c1
            If 経過_1 = "経観中" Then
                .WithCircle = 40
            Else
                .WithCircle = 0
            End If
            .Text1 = "経観中"
        End With
        c1 = c1.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With c1
            If 経過_1 = "その他" Then
                .WithCircle = 40
            Else
                .WithCircle = 0
            End If
            .Text1 = "その他"
        End With
        ' Rows 2 and 3 repeat the pattern for 経過_2 and 経過_3; row 4 below does not advance head.
        c1 = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        head = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With c1
            .NoFrame = True
            If 経過_2 = "治療中" Then
                .WithCircle = 40
            Else
                .WithCircle = 0
            End If
            .Text1 = "治療中"
            .height = 67
        End With
        c1 = c1.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With c1
            If 経過_2 = "経観中" Then
                .WithCircle = 40
            Else
                .WithCircle = 0
            End If
            .Text1 = "経観中"
        End With
        c1 = c1.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With c1
            If 経過_2 = "その他" Then
                .WithCircle = 40
            Else
                .WithCircle = 0
            End If
            .Text1 = "その他"
        End With
        c1 = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        head = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With c1
            .NoFrame = True
            If 経過_3 = "治療中" Then
                .WithCircle = 40
            Else
                .WithCircle = 0
            End If
            .Text1 = "治療中"
            .height = 67
        End With
        c1 = c1.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With c1
            If 経過_3 = "経観中" Then
                .WithCircle = 40
            Else
                .WithCircle = 0
            End If
            .Text1 = "経観中"
        End With
        c1 = c1.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With c1
            If 経過_3 = "その他" Then
                .WithCircle = 40
            Else
                .WithCircle = 0
            End If
            .Text1 = "その他"
        End With
        c1 = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        With c1
            .NoFrame = True
            If 経過_4 = "治療中" Then
                .WithCircle = 40
            Else
                .WithCircle = 0
            End If
            .Text1 = "治療中"
            .height = 67
        End With
        c1 = c1.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With c1
            If 経過_4 = "経観中" Then
                .WithCircle = 40
            Else
                .WithCircle = 0
            End If
            .Text1 = "経観中"
        End With
        c1 = c1.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With c1
            If 経過_4 = "その他" Then
                .WithCircle = 40
            Else
                .WithCircle = 0
            End If
            .Text1 = "その他"
        End With

        ' Treatment column, 470 wide; each 治療内容_n is split at width 11 and cut to two lines by
        ' ReDim Preserve.
        With body
            .width = 470
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .Text1 = "治療中の場合は内容"
        End With
        head = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With head
            .Fontsize = 9
            .FontBold = False
            .height = 200
        End With
        c1 = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        head = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        '治療内容
        tmpText = m印刷処理.MakeSentence(Me.治療内容_1, 11, vbCrLf, False)
        ReDim Preserve tmpText(2)
        With c1
            .NoFrame = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .top = .top + 10
            .left = .left + 5
            .height = 一項目行
            .Text1 = tmpText(1)
        End With
        c1 = c1.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        c1.Text1 = tmpText(2)
        ' Same overlay-then-advance order as the disease column, so c1 always takes the row head
        ' is on before head moves.
        c1 = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        head = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        tmpText = m印刷処理.MakeSentence(Me.治療内容_2, 11, vbCrLf, False)
        ReDim Preserve tmpText(2)
        With c1
            .NoFrame = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .top = .top + 10
            .left = .left + 5
            .height = 一項目行
            .Text1 = tmpText(1)
        End With
        c1 = c1.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        c1.Text1 = tmpText(2)
        c1 = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        head = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        tmpText = m印刷処理.MakeSentence(Me.治療内容_3, 11, vbCrLf, False)
        ReDim Preserve tmpText(2)
        With c1
            .NoFrame = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .top = .top + 10
            .left = .left + 5
            .height = 一項目行
            .Text1 = tmpText(1)
        End With
        c1 = c1.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        c1.Text1 = tmpText(2)
        c1 = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        tmpText = m印刷処理.MakeSentence(Me.治療内容_4, 11, vbCrLf, False)
        ReDim Preserve tmpText(2)
        With c1
            .NoFrame = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .top = .top + 10
            .left = .left + 5
            .height = 一項目行
            .Text1 = tmpText(1)
        End With
        c1 = c1.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        c1.Text1 = tmpText(2)
        ' The services heading derives from the last treatment line, is pushed 150 down, and is
        ' reset to left 0 at full width, so its height depends on the history table above.
        body = c1.CellCopy(c1, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With body
            .Fontsize = 11
            .FontBold = True
            .top = .top + 150
            .left = 0
            .height = 見出し行
            .width = printWidth
            .Text1 = "<<現在利用しているサービス>>"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
        End With
        body = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        ' Two framed halves of printWidth side by side; 公的 on the left, and 非公的 placed to its
        ' right later by XPlus.
        With body
            .NoFrame = False
            .width = printWidth / 2
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .Text1 = "公的サービス"
        End With
        head = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With head
            ' 1600 / 10 = 160, room for four 40-high lines; the service text is split at width 30
            ' and kept to four lines.
            .height = 1600 / 10
        End With

        head = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        tmpText = m印刷処理.MakeSentence(Me.公的サービス, 30, vbCrLf, False)
        ReDim Preserve tmpText(4)
        With head
            .Fontsize = 8
            .FontBold = False
            .NoFrame = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .top = .top + 5
            .left = .left + 5
            .height = 一項目行
            .Text1 = tmpText(1)
        End With
        For i As Integer = 2 To 4
            head = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
            With head
                .Text1 = tmpText(i)
            End With
        Next i
        ' XPlus from the 公的 header; head is then copied from this new body, so the 非公的 box aligns
        ' under the right half.
        body = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.XPlus, 1)
        With body
            .width = printWidth / 2
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .Text1 = "非公的サービス"
        End With
        head = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With head
            .height = 1600 / 10
        End With
        head = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        tmpText = m印刷処理.MakeSentence(Me.非公的サービス, 30, vbCrLf, False)
        ReDim Preserve tmpText(4)
        With head
            .Fontsize = 8
            .FontBold = False
            .NoFrame = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .top = .top + 5
            .left = .left + 5
            .height = 一項目行
            .Text1 = tmpText(1)
        End With
        For i As Integer = 2 To 4
            head = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
            With head
                .Text1 = tmpText(i)

            End With
        Next i

        ' The consent frame starts 50 below the last 非公的 line, spans the full width, and is 225
        ' high; four 40-high lines (160) are drawn inside it, indented 35.
        body = head.CellCopy(head, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With body
            .NoFrame = False
            .width = printWidth
            .top = .top + 50
            .left = 0
            .height = 225
        End With
        t = "　地域包括支援センターが行う事業の実施に当たり、利用者の状況を把握する必要があるときは、基本チェックリスト記入内容、要介護認定・要支援認定に係る調査内容、介護認定審査会による判定結果・意見、及び主治医意見書と同様に、利用者基本情報、アセスメントシートを、居宅介護支援事業者、居宅サービス事業者、総合事業におけるサービス事業等実施者、介護保険施設、主治医その他本事業の実施に必要な範囲で関係する者に提示することに同意します。"
        tmpText = m印刷処理.MakeSentence(t, 53, vbCrLf, False)
        body = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.X, 1)
        ReDim Preserve tmpText(4)
        With body
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .top = .top + 5
            .left = .left + 35
            .height = 一項目行
            .Text1 = tmpText(1)
        End With
        For i As Integer = 2 To 4
            body = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
            With body
                .Text1 = tmpText(i)
            End With
        Next
        ' Signature line under the consent text, 10 lower and 750 further right, drawn with
        ' WithUnderLine.
        body = body.CellCopy(body, pdList, FCLib.en.印刷セル_コピー方向.YPlus, 1)
        With body
            .top = .top + 10
            .left = .left + 750
            .Text1 = "　　　　年　　月　　日　　　氏名　　　　　　　　　　　　印"
            .WithUnderLine = 1
        End With

        ' The footer is created fresh rather than copied, so its absolute position (left 1770, top
        ' 2730) is independent of the layout above; it has width 0 and right alignment.
        body = New c印刷_Cell
        pdList.Add(body)
        With body
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = True
            .NoFrame = True
            ' Uses kd1 rather than this record for the user name and plan number; the name comes
            ' from Get個人情報保護用_利用者名 with kd1.FK_利用者.
            .Text1 = "基本情報Ⅱ" & Space(2) &
            Get個人情報保護用_利用者名(kd1.FK_利用者) & " 様" & Space(2) &
            "No:" & kd1.計画書番号

            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .left = 1770
            .width = 0
            .top = 2730
            .height = 50
        End With

    End Sub
End Class
