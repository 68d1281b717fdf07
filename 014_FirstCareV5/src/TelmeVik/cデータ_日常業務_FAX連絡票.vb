' Stores FAX contact-sheet records in the database and lays out the printed FAX sheet as a list of
' positioned print cells. The first class reads and writes one row through cAdo, and it keeps the
' record's 報告者 in the 作成者 column. The second class holds one sheet's values and the print options
' that the caller sets. Its PrintFAX連絡票 method builds the page from top to bottom: title band,
' recipient, logo, sender block, staff line, phone, FAX, page-count and date rows, subject and
' ruled body lines. Each new cell is copied from an earlier cell and then adjusted, so the order
' of the steps sets every position.
Imports FirstCareV5
Imports FCLib
Public Class cデータ_日常業務_FAX連絡票
    Inherits cデータ_記録系クラス_基本
    Public 作成者 As String
    Public 作成年月日 As Date


    ''' <summary>
    ''' Builds a new record from the current row of adoobj. The 作成者 column fills 報告者. The five
    ''' free-text columns (表題, 内容, 送信先 and both 担当者) pass through DecodeChar with True, and the
    ''' other columns are used as read.
    ''' </summary>
    Public Overrides Function InvokeLoadInf(ByRef adoobj As cAdo, n As Integer) As c記録系_基本
        Dim myData As New c記録系_基本

        myData.Seq番号 = adoobj.GetInt("Seq番号")
        myData.更新キー = adoobj.GetString("更新キー")
        myData.年月日 = adoobj.GetDate("年月日")
        myData.報告者 = adoobj.GetString("作成者")
        myData.区分 = adoobj.GetString("区分")
        myData.宛先_種類 = adoobj.GetString("宛先_種類")
        myData.表題 = FCLib.fc.s文字関係.DecodeChar(adoobj.GetString("表題"), True)
        myData.内容 = FCLib.fc.s文字関係.DecodeChar(adoobj.GetString("内容"), True)
        myData.送信先 = FCLib.fc.s文字関係.DecodeChar(adoobj.GetString("送信先"), True)
        myData.担当者1 = FCLib.fc.s文字関係.DecodeChar(adoobj.GetString("担当者1"), True)
        myData.担当者2 = FCLib.fc.s文字関係.DecodeChar(adoobj.GetString("担当者2"), True)
        myData.TEL = adoobj.GetString("TEL")
        myData.FAX = adoobj.GetString("FAX")
        myData.送信枚数 = adoobj.GetString("送信枚数")
        myData.レコード更新情報 = adoobj.GetDate("レコード更新情報")
        Return myData

    End Function

    ''' <summary>
    ''' Writes the record under the same column names that InvokeLoadInf reads, so 報告者 goes to 作成者.
    ''' Text fields are written as held, with no call that matches the DecodeChar used on load.
    ''' </summary>
    Public Overrides Sub InvokeSaveInf(ByRef adoobj As cAdo, DataS As c記録系_基本)
        adoobj.SetDate("年月日", DataS.年月日)

        adoobj.SetInt("Seq番号", DataS.Seq番号)
        adoobj.SetString("区分", DataS.区分)
        adoobj.SetString("宛先_種類", DataS.宛先_種類)
        adoobj.SetString("作成者", DataS.報告者)
        adoobj.SetString("表題", DataS.表題)
        adoobj.SetString("内容", DataS.内容)
        adoobj.SetString("送信先", DataS.送信先)
        adoobj.SetString("担当者1", DataS.担当者1)
        adoobj.SetString("担当者2", DataS.担当者2)
        adoobj.SetString("TEL", DataS.TEL)
        adoobj.SetString("FAX", DataS.FAX)
        adoobj.SetString("送信枚数", DataS.送信枚数)
        adoobj.SetString("更新キー", DataS.更新キー)
    End Sub

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function
End Class

''' <summary>
''' Flat copy of one FAX sheet for search and printing. The caller fills the fields and the 印刷用
''' properties before it calls PrintFAX連絡票, which reads them directly.
''' </summary>
Public Class cデータ_日常業務_FAX連絡票_検索印刷用
    Inherits cデータ_基本

    Public Seq番号 As Integer
    Public 年月日 As Date
    Public 時刻 As Date
    Public 区分 As String
    Public 宛先_種類 As String
    Public 宛先_内容 As String
    Public 作成者 As String
    Public 表題 As String
    Public 内容 As String
    Public 送信先 As String
    Public 担当者1 As String
    Public 担当者2 As String
    Public TEL As String
    Public FAX As String
    Public 送信枚数 As String

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function

#Region "印刷用に追加したプロパティ"

    Private _印刷用_PK_事業所番号 As String
    Public Property 印刷用_PK_事業所番号 As String
        Get
            Return _印刷用_PK_事業所番号
        End Get
        Set(value As String)
            _印刷用_PK_事業所番号 = value
        End Set
    End Property
    Private _印刷用_事業所名称 As String
    Public Property 印刷用_事業所名称 As String
        Get
            Return _印刷用_事業所名称
        End Get
        Set(value As String)
            _印刷用_事業所名称 = value
        End Set
    End Property
    ''' <summary>
    ''' When True, or when no office key is set, PrintFAX連絡票 takes the sender details from the
    ''' company's own facility data and leaves out the office-number line.
    ''' </summary>
    Private _印刷用_Selected住宅 As Boolean
    Public Property 印刷用_Selected住宅 As Boolean
        Get
            Return _印刷用_Selected住宅
        End Get
        Set(value As Boolean)
            _印刷用_Selected住宅 = value
        End Set
    End Property
    ''' <summary>
    ''' When True, the sender address includes the prefecture. When False, the address runs from the
    ''' postal code straight to the city.
    ''' </summary>
    Private _印刷用_送付元都道府県名出力フラグ As Boolean = False
    Public Property 印刷用_送付元都道府県名出力フラグ As Boolean
        Get
            Return _印刷用_送付元都道府県名出力フラグ
        End Get
        Set(value As Boolean)
            _印刷用_送付元都道府県名出力フラグ = value
        End Set
    End Property
    ''' <summary>
    ''' When False, both the date label and the date value print as empty text.
    ''' </summary>
    Private _印刷用_日付有無フラグ As Boolean = False

    Public Property 印刷用_日付有無フラグ As Boolean
        Get
            Return _印刷用_日付有無フラグ
        End Get
        Set(value As Boolean)
            _印刷用_日付有無フラグ = value
        End Set
    End Property


    ''' <summary>
    ''' If this stays at Date.MinValue, which is the default for Date, the sheet prints a blank
    ''' year/month/day template instead of a date.
    ''' </summary>
    Private _印刷用_日付 As Date

    Public Property 印刷用_日付 As Date
        Get
            Return _印刷用_日付
        End Get
        Set(value As Date)
            _印刷用_日付 = value
        End Set
    End Property
#End Region


    Public Sub New()
        ' Uses no item list and binds to the T_日常業務_FAX連絡票 table.
        Me.New(Nothing, "T_日常業務_FAX連絡票")
    End Sub
    Public Sub New(ByVal itemList As System.Collections.Generic.List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
    End Sub
    ''' <summary>
    ''' Appends one page of cells to arg印刷データ. The first cell is added to CellData by hand, and each
    ''' later cell comes from CellCopy, which gets the same list. Copies made with 下 go below the
    ''' source cell, with 右 to its right and with 同位置 at the same place, so any change to an early
    ''' cell's top or height moves everything built after it.
    ''' </summary>
    Public Sub PrintFAX連絡票(arg印刷データ As List(Of List(Of c印刷_Cell)))

        Dim rintMaxColNum As Integer
        Dim intPageNum As Integer
        Dim strWork As String
        Dim einfo As cCashJigyosyo
        Dim strTemp As String()
        Dim strTemp2 As String()
        Dim Cell As c印刷_Cell
        Dim CellData As New List(Of c印刷_Cell)
        Dim CellData2 As c印刷_Cell
        Dim row As c印刷_Cell
        Dim row2 As c印刷_Cell

        Dim _w As Integer

        ' The full printable width, used for the title band and, minus 200, for the ruled lines.
        _w = m印刷処理.PrintableSize.Width
        Cell = New c印刷_Cell
        CellData.Add(Cell)
        With Cell
            'タイトルセル
            .NoFrame = True
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 20
            .FontBold = True
            If 区分 <> "なし" And 区分 <> "" Then
                .Text1 = "【" & 区分 & "】　　"
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.右詰
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央
            .left = 0
            .top = 100
            .height = 100
            .width = _w
        End With
        CellData2 = Cell
        Cell = Cell.CellCopy(CellData, en.印刷セル_コピー方向.下)
        With Cell
            'タイトルセル
            .FontName = "ＭＳ ゴシック"
            .FontColor = System.Drawing.Color.Gray
            .Fontsize = 25
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            .NoFrame = True
            .left += 50
            .Text1 = "FAX 連絡票"
        End With
        ' A gray-filled cell 10 high and 800 wide, drawn as a thick rule under the heading.
        Cell = Cell.CellCopy(CellData, en.印刷セル_コピー方向.下)
        With Cell
            '罫線引くセル
            .BackColor = Color.Gray
            .height = 10
            .width = 800
        End With
        Cell = Cell.CellCopy(CellData, en.印刷セル_コピー方向.下)
        With Cell
            .FontColor = Color.Black
            .BackColor = Color.White
            .top += 50
            .height = 100
            .FontBold = False
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 18
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            ' With no contact person, the honorific goes on the recipient itself. This also
            ' changes the 送信先 field of this object.
            If 担当者1 = "" And 担当者2 = "" Then
                送信先 = 送信先 & " 様"
            End If
            ' MakeSentence splits the recipient at width 25, and only elements 1 and 2 are read.
            ' ReDim Preserve to an upper bound of 2 makes both exist even when fewer lines come
            ' back, and it drops any lines after the second.
            strTemp = m印刷処理.MakeSentence(送信先, 25, vbCrLf, False)
            ReDim Preserve strTemp(2)
            .Text1 = strTemp(1)
            .Text2 = strTemp(2)

        End With
        Cell = Cell.CellCopy(CellData, en.印刷セル_コピー方向.下)
        With Cell
            .Fontsize = 12
            ' The contact names start one sixth of the page width in, under the recipient.
            .left = CInt(_w / 6)
            .height = 50

            If 担当者1 <> "" Then
                .Text1 += 担当者1 & "様"
            End If
            ' For example, 担当者1 "A" and 担当者2 "B" give "A様、B様".
            If 担当者2 <> "" Then
                .Text1 += "、" & 担当者2 & "様"
            End If
        End With
        row = Cell.CellCopy(CellData, en.印刷セル_コピー方向.下)
        With row
            .AttrHardCopy = True

            Dim m As MyImage = New MyImage()

            ' The logo from the logo settings is scaled to a 120 by 120 thumbnail. Its position
            ' and size are converted with Inch2Mili, and the printable area's Left and Top are
            ' subtracted so the logo sits at a fixed spot on the paper.
            .img_data = m.createThumbnail(dlg日常業務_FAX連絡票_ロゴ設定.Get連絡票ロゴ(Nothing), 120, 120, True)
            .left = fc.gグラフィック関係_印刷専用.Inch2Mili(280) - m印刷処理.PrintableSize.Left
            .top = fc.gグラフィック関係_印刷専用.Inch2Mili(225) - m印刷処理.PrintableSize.Top
            .height = fc.gグラフィック関係_印刷専用.Inch2Mili(.img_data.Height)
            .width = fc.gグラフィック関係_印刷専用.Inch2Mili(.img_data.Width)
        End With

        einfo = New cCashJigyosyo
        strWork = ""
        ' Picks the sender: the company's own facility data, or the service office found by its
        ' key. Both branches build the address as postal code, a full-width space, the optional
        ' prefecture, then city and the two remaining address parts.
        If Me._印刷用_Selected住宅 OrElse String.IsNullOrWhiteSpace(Me._印刷用_PK_事業所番号) Then
            einfo.TEL = mCashManager.Get自社情報().施設_TEL
            einfo.FAX = mCashManager.Get自社情報().施設_FAX
            strWork = mCashManager.Get自社情報().施設住所_郵便番号 &
                "　" &
                IIf(Me._印刷用_送付元都道府県名出力フラグ, mCashManager.Get自社情報().施設住所_都道府県, String.Empty) &
                mCashManager.Get自社情報().施設住所_市区町村 &
                mCashManager.Get自社情報().施設住所_その他 &
                mCashManager.Get自社情報().施設住所_その他2
        Else
            einfo = mCashManager.Get_サービス事業所情報_PK_Key(Me._印刷用_PK_事業所番号)
            strWork = einfo.住所_郵便番号 &
                "　" &
                IIf(Me._印刷用_送付元都道府県名出力フラグ, einfo.住所_都道府県, String.Empty) &
                einfo.住所_市区町村 &
                einfo.住所_その他 &
                einfo.住所_その他2
        End If

        ' The sender address is wrapped at width 25 and cut to two lines, as with the recipient.
        strTemp2 = m印刷処理.MakeSentence(strWork, 25, vbCrLf, False)
        ReDim Preserve strTemp2(2)
        ReDim strTemp(6)
        strTemp(0) = Me._印刷用_事業所名称
        strTemp(1) = ""
        strTemp(2) = strTemp2(1)
        strTemp(3) = strTemp2(2)
        strTemp(4) = "TEL　" & einfo.TEL & "　FAX　" & einfo.FAX
        If Me._印刷用_Selected住宅 = False Then
            strTemp(5) = "事業所番号　" & einfo.事業所番号
        End If

        For intPageNum = 0 To strTemp.Length - 1
            If intPageNum = 0 Then
                Cell = Cell.CellCopy(CellData, en.印刷セル_コピー方向.同位置)
                Cell.top += 50
                Cell.Fontsize = 12
                Cell.left = 900
            Else
                Cell = Cell.CellCopy(CellData, en.印刷セル_コピー方向.下)
                Cell.Fontsize = 9
                Cell.left = 950
            End If
            With Cell
                If intPageNum = 0 Then

                    strTemp2 = m印刷処理.MakeSentence(strTemp(intPageNum), 20, vbCrLf, False)
                    ReDim Preserve strTemp2(2)
                    .Text1 = strTemp2(1)
                    .Text2 = strTemp2(2)
                Else

                    .Text1 = strTemp(intPageNum)
                End If

                .height = 40
            End With

            ' Each sender line also gets a companion cell at the same place, moved 240 to the
            ' left.
            row = Cell.CellCopy(CellData, en.印刷セル_コピー方向.同位置)
            With row
                .left -= 240
            End With
        Next

        Cell = Cell.CellCopy(CellData, en.印刷セル_コピー方向.下)
        With Cell
            .Text1 = "担当："
            .left += 100
        End With
        ' Keeps the 担当 label cell so the full-width rule below can be placed from that row and not
        ' from the name's underline.
        CellData2 = Cell
        Cell = Cell.CellCopy(CellData, en.印刷セル_コピー方向.同位置)
        With Cell
            .Fontsize = 12
            ' 作成者 is set by the caller and used as the key to look up the staff member's name.
            .Text1 = mCashManager.Get職員情報(Me.作成者).氏名
            .left += 100
        End With
        Cell = Cell.CellCopy(CellData, en.印刷セル_コピー方向.下)
        With Cell
            .left -= 100
            .AttrLine = True
            .height = 0
            .width = 500
        End With
        ' A zero-height line cell, 40 below the 担当 row, starts a rule from left 50 across the page
        ' width minus 200.
        Cell = CellData2.CellCopy(CellData, en.印刷セル_コピー方向.下)
        With Cell

            .AttrLine = True
            .height = 0
            .left = 50
            .top += 40
            .width = _w - 200
        End With

        ' Each of the two information rows is 100 high. The rule cells below move down by this
        ' same amount, so each rule falls under its row.
        rintMaxColNum = 100
        row = Cell.CellCopy(CellData, en.印刷セル_コピー方向.下)
        With row
            .AttrLine = False
            .Text1 = "電話番号："
            .width = 200
            .height = rintMaxColNum
        End With
        CellData2 = row.CellCopy(CellData, en.印刷セル_コピー方向.右)
        With CellData2

            .Text1 = TEL
            .Fontsize = 14
        End With
        row2 = CellData2.CellCopy(CellData, en.印刷セル_コピー方向.右)
        With row2
            .left = 850
            ' The label keeps a gap of 20 spaces. The page count is then placed in a separate cell
            ' at left 1100 so it prints inside that gap.
            .Text1 = "送付枚数" & Space(20) & "枚（送付状を含む）"
            .Fontsize = 9
        End With
        row2 = row2.CellCopy(CellData, en.印刷セル_コピー方向.右)
        With row2
            .left = 1100
            .Text1 = 送信枚数
            .Fontsize = 14
        End With
        ' Rule under the phone row, moved down by the row height of 100.
        Cell = Cell.CellCopy(CellData, en.印刷セル_コピー方向.下)
        With Cell
            .AttrLine = True
            .height = 0
            .top += rintMaxColNum
        End With

        row = row.CellCopy(CellData, en.印刷セル_コピー方向.下)
        With row
            .AttrLine = False
            .Text1 = "FAX番号 ："
        End With
        CellData2 = row.CellCopy(CellData, en.印刷セル_コピー方向.右)
        With CellData2

            .Text1 = FAX
            .Fontsize = 14
        End With
        row2 = CellData2.CellCopy(CellData, en.印刷セル_コピー方向.右)
        With row2
            .left = 850
            .Text1 = IIf(Me._印刷用_日付有無フラグ, "日付：", String.Empty).ToString
            .Fontsize = 9
        End With
        row2 = row2.CellCopy(CellData, en.印刷セル_コピー方向.右)
        With row2
            .left = 1000
            ' Date cases: when the flag is off, the cell is empty. When it is on and the date is
            ' MinValue, the cell holds a blank template to fill in by hand. Otherwise it holds the
            ' date in Japanese-era format.
            If Me._印刷用_日付有無フラグ Then
                If Not Me._印刷用_日付.Equals(DateTime.MinValue) Then
                    .Text1 = fc.d日付関係.和暦YMD(Me._印刷用_日付, False)
                Else
                    .Text1 = "　　  年  月  日"
                End If
            Else
                .Text1 = String.Empty
            End If
            .Fontsize = 14
        End With
        Cell = Cell.CellCopy(CellData, en.印刷セル_コピー方向.下)
        With Cell
            .AttrLine = True
            .height = 0
            .top += rintMaxColNum
        End With
        Cell = Cell.CellCopy(CellData, en.印刷セル_コピー方向.下)
        With Cell
            .AttrLine = False
            .top += 100
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            .Text1 = "件名："
            .left = 100
        End With
        CellData2 = Cell.CellCopy(CellData, en.印刷セル_コピー方向.右)
        With CellData2
            .left = 200

            ' The subject is wrapped at width 25 and cut to two lines, printed right of the 件名
            ' label.
            strTemp = m印刷処理.MakeSentence(表題, 25, vbCrLf, False)
            ReDim Preserve strTemp(2)
            .Text1 = strTemp(1)
            .Text2 = strTemp(2)
            .Fontsize = 14
        End With
        '内容
        strTemp = m印刷処理.MakeSentence(内容, 40, vbCrLf, False)
        ReDim Preserve strTemp(20)
        For intPageNum = 1 To 18
            Cell = Cell.CellCopy(CellData, en.印刷セル_コピー方向.下)
            With Cell
                .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
                ' Only the first body line moves: it goes back to left 50 and 90 further down. The
                ' rest stack below it, each 70 high.
                If intPageNum = 1 Then
                    .left = 50
                    .top += 90
                End If
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 11
                .height = 70
                .Text1 = strTemp(intPageNum)
            End With
            ' Each body line has a zero-height rule cell beneath it, as wide as the other
            ' full-width rules.
            row = Cell.CellCopy(CellData, en.印刷セル_コピー方向.下)
            With row
                .height = 0
                .AttrLine = True
                .width = _w - 200
            End With
        Next
        ' The finished cell list is added as one page.
        arg印刷データ.Add(CellData)
    End Sub
End Class
