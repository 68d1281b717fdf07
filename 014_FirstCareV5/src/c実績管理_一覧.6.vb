' Builds landscape print pages of cells for a list of service-record status rows. print事業者_利用者別一覧
' splits 表示データリスト into pages of 30 rows. For each page it calls a Header method, which lays out
' the title lines and the column-heading cells. Those heading cells come back by reference and
' serve as templates. The Detail methods then clone each template once per row at a running
' vertical position oTop, which every call advances. Footer adds the page number, plus the record
' count on the last page. Each page's cell list goes into m印刷処理.PrintDataListOfList, and the whole
' set is opened in a preview window.
Option Explicit On
Imports System.Data.SqlClient
Imports FCLib
Imports FCLib.fc
Imports FCLib.fc.d日付関係
Imports FCLib.mAdo

Partial Public Class c実績管理_一覧
    Inherits c一覧表示_基本クラス


    ''' <summary>
    ''' Prints one detail row of the user-then-provider layout by cloning each heading cell passed
    ''' in and placing the clone at oTop. When personData is Nothing, the cells are still created
    ''' with the template geometry, so a blank grid row is drawn. When is利用者名から担当者まで省略可能 is True,
    ''' the columns from user name to staff are left empty and no separator line is drawn. Only the
    ''' provider, 実施, type and unit columns are filled in that case. On return, oTop points just
    ''' below the row.
    ''' </summary>
    Private Sub print利用者_事業者別一覧Detail(
            ByVal pdList As List(Of c印刷_Cell),
            ByVal printWidth As Integer,
            ByVal personData As c一覧表示_データクラス,
            ByRef oTop As Integer,
            ByVal is利用者名から担当者まで省略可能 As Boolean,
            ByVal isBackColor As Boolean,
            ByRef oCellName As c印刷_Cell,
            ByRef oCellHiho As c印刷_Cell,
            ByRef oCellSinsei As c印刷_Cell,
            ByRef oCellYokaigodo As c印刷_Cell,
            ByRef oCellJotai As c印刷_Cell,
            ByRef oCellTanto As c印刷_Cell,
            ByRef oCellJigyosyo As c印刷_Cell,
            ByRef oCellJissi As c印刷_Cell,
            ByRef oCellSyurui As c印刷_Cell,
            ByRef oCellRiyoTanniSu As c印刷_Cell,
            ByRef oCellKyufuTanniSu As c印刷_Cell,
            ByRef oCellSeigienTanniSu As c印刷_Cell,
            ByRef oCellJihiTanniSu As c印刷_Cell,
            ByRef oCellJihiYusen As c印刷_Cell,
            ByRef oCellFutanWariai As c印刷_Cell)

        ' Light gray (212,212,212) marks cells whose status needs attention, such as a non-認定
        ' application type, a 暫定 plan or a record excluded from billing.
        Dim backColor12 As Color = Drawing.Color.FromArgb(&HD4, &HD4, &HD4)
        Dim frontcell As c印刷_Cell = Nothing
        Dim cell As c印刷_Cell

        ' The name column is cloned from its heading cell, so it inherits that heading's left and
        ' width. The name is cut to 15 half-width characters so it fits the column.
        frontcell = oCellName.CellCopy(oCellName, pdList, en.印刷セル_コピー方向.左へ, 1)
        With frontcell
            .top = oTop
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            If personData IsNot Nothing Then
                If is利用者名から担当者まで省略可能 = False Then
                    .Text1 = fc.s文字関係.Mid_半角文字数指定(personData.利用者キャッシュデータ.simei, 15)
                End If
            End If
        End With

        cell = frontcell
        ' A new user starts here, so a zero-height bold line is added along the top of the row. It
        ' spans from the name column's left edge to the right edge of the 自費優先 column and
        ' separates user groups visually.
        If is利用者名から担当者まで省略可能 = False Then
            frontcell = New c印刷_Cell(pdList)
            With frontcell
                .left = cell.left
                .top = cell.top
                .width = oCellJihiYusen.left + oCellJihiYusen.width - cell.left
                .height = 0
                .AttrLine = True
                .FrameBold = 4
            End With
        End If

        frontcell = frontcell.CellCopy(oCellHiho, pdList, en.印刷セル_コピー方向.左へ, 1)
        With frontcell
            .top = oTop
            If personData IsNot Nothing Then
                If is利用者名から担当者まで省略可能 = False Then
                    .Text1 = personData.被保険者証データ.HokensyaNo & "・" & personData.被保険者証データ.HihoNo
                End If
            End If
        End With

        ' Edit申請区分 returns the display text and a color by reference. Only the text is used here,
        ' and any application type whose text lacks "認定" is shaded gray.
        frontcell = frontcell.CellCopy(oCellSinsei, pdList, en.印刷セル_コピー方向.左へ, 1)
        With frontcell
            .top = oTop
            If personData IsNot Nothing Then
                If is利用者名から担当者まで省略可能 = False Then
                    Dim str申請区分 As String = ""
                    Dim color申請区分 As Color = Drawing.Color.White
                    Edit申請区分(personData.表示用_申請区分, str申請区分, color申請区分)
                    .Text1 = str申請区分
                    If InStr(str申請区分, "認定") = 0 Then
                        .BackColor = backColor12
                    End If
                End If
            End If
        End With

        frontcell = frontcell.CellCopy(oCellYokaigodo, pdList, en.印刷セル_コピー方向.左へ, 1)
        With frontcell
            .top = oTop
            If personData IsNot Nothing Then
                If is利用者名から担当者まで省略可能 = False Then
                    ' "事業対象者" is shortened to "事業対象" so it fits the narrow care-level column;
                    ' every other level prints as stored.
                    If personData.要介護度 = "事業対象者" Then
                        .Text1 = "事業対象"
                    Else
                        .Text1 = personData.要介護度
                    End If
                End If
            End If
        End With

        frontcell = frontcell.CellCopy(oCellFutanWariai, pdList, en.印刷セル_コピー方向.左へ, 1)
        With frontcell
            .top = oTop
            If personData IsNot Nothing Then
                If is利用者名から担当者まで省略可能 = False Then
                    ' PadLeft(2) right-aligns one-digit ratios within two characters; for example
                    ' "1" prints as " 1", keeping the column aligned.
                    .Text1 = personData.Dis負担割合.PadLeft(2)
                End If
            End If
        End With

        frontcell = frontcell.CellCopy(oCellJotai, pdList, en.印刷セル_コピー方向.左へ, 1)
        With frontcell
            .top = oTop
            If personData IsNot Nothing Then
                If is利用者名から担当者まで省略可能 = False Then
                    .TextAlignH = en.印刷セル_テキスト印刷位置.左
                    .Text1 = personData.表示用_プラン状態
                    ' Plan-state substitutions apply only in 居宅支援モード. In that mode "暫定" becomes
                    ' "----" on gray, and records excluded from billing get " 外" appended and gray
                    ' shading, even after the 暫定 substitution.
                    If Is居宅支援モード Then
                        If .Text1 = "暫定" Then
                            .Text1 = "----"
                            .BackColor = backColor12
                        Else
                            .Text1 = "" & .Text1
                        End If
                        If personData.表示用_請求対象外 = True Then
                            .Text1 += " 外"
                            .BackColor = backColor12
                        End If
                    End If
                End If
            End If
        End With

        frontcell = frontcell.CellCopy(oCellTanto, pdList, en.印刷セル_コピー方向.左へ, 1)
        With frontcell
            .top = oTop
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            If personData IsNot Nothing Then
                If is利用者名から担当者まで省略可能 = False Then
                    ' In 居宅支援モード this column shows the assigned staff member's surname. Otherwise
                    ' it shows the supporting office's individual name (kind 43), truncated to 20
                    ' half-width characters.
                    If Is居宅支援モード Then
                        .Text1 = mCashManager.Get職員情報(personData.一覧表示用_担当者ID).Sei
                    Else
                        .Text1 = fc.s文字関係.Mid_半角文字数指定(mCashManager.Get_サービス事業所情報_PK_Key(personData.表示用_FK_支援事業所).GetKobetuMeisyo(43), 20)
                    End If
                End If
            End If
        End With

        frontcell = frontcell.CellCopy(oCellJigyosyo, pdList, en.印刷セル_コピー方向.左へ, 1)
        With frontcell
            .top = oTop
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            If personData IsNot Nothing Then
                ' The provider column is filled even when the user columns are omitted, because
                ' each row is a different provider for the same user. The name is cut to 24
                ' half-width characters after the provider number.
                .Text1 = personData.表示用_事業所番号 & " " & fc.s文字関係.Mid_半角文字数指定(personData.表示用_事業所名, 24, True)
            End If
        End With

        frontcell = frontcell.CellCopy(oCellJissi, pdList, en.印刷セル_コピー方向.左へ, 1)
        With frontcell
            .top = oTop
            .Fontsize = 9
            If personData IsNot Nothing Then
                ' A filled circle marks rows whose 実施 check is set; otherwise the cell stays
                ' empty.
                .Text1 = IIf(personData.表示用_実施チェック, "●", "")
            End If
        End With

        frontcell = frontcell.CellCopy(oCellSyurui, pdList, en.印刷セル_コピー方向.左へ, 1)
        With frontcell
            .top = oTop
            .Fontsize = 9
            If personData IsNot Nothing Then
                .Text1 = personData.表示用_サービス種類
            End If
        End With

        frontcell = frontcell.CellCopy(oCellRiyoTanniSu, pdList, en.印刷セル_コピー方向.左へ, 1)
        With frontcell
            .top = oTop
            If personData IsNot Nothing Then
                .TextAlignH = en.印刷セル_テキスト印刷位置.右
                ' With the "###,###" pattern, 12345 prints as "12,345" and zero prints as an empty
                ' string. The trailing space keeps right-aligned digits off the frame line. The
                ' same pattern is used in the next two unit columns.
                .Text1 = Format(personData.表示用_利用単位数, "###,###") & " "
            End If
        End With

        frontcell = frontcell.CellCopy(oCellKyufuTanniSu, pdList, en.印刷セル_コピー方向.左へ, 1)
        With frontcell
            .top = oTop
            If personData IsNot Nothing Then
                .TextAlignH = en.印刷セル_テキスト印刷位置.右
                .Text1 = Format(personData.表示用_給付単位数, "###,###") & " "
            End If
        End With

        frontcell = frontcell.CellCopy(oCellJihiTanniSu, pdList, en.印刷セル_コピー方向.左へ, 1)
        With frontcell
            .top = oTop
            If personData IsNot Nothing Then
                .TextAlignH = en.印刷セル_テキスト印刷位置.右
                .Text1 = Format(personData.表示用_自費単位数, "###,###") & " "
            End If
        End With

        frontcell = frontcell.CellCopy(oCellJihiYusen, pdList, en.印刷セル_コピー方向.左へ, 1)
        With frontcell
            .top = oTop
            If personData IsNot Nothing Then
                .TextAlignH = en.印刷セル_テキスト印刷位置.右
                ' A null priority value is shown as blank rather than as a number.
                .Text1 = IIf(isNullInt(personData.表示用_自費優先), "", personData.表示用_自費優先) & " "
            End If
        End With

        ' The next row starts directly under the last cell created, which is the 自費優先 column; all
        ' cells in the row share the same top.
        oTop = frontcell.top + frontcell.height

    End Sub
    ''' <summary>
    ''' Adds the page footer below the rows. A frameless, full-width, centered page number such as
    ''' "- 3 -" is placed 80 units under oTop. The unit-column parameters are not read here.
    ''' </summary>
    Private Sub print利用者_事業者別一覧Footer(ByVal pdList As List(Of c印刷_Cell), ByVal printWidth As Integer, ByRef oTop As Integer, ByVal pageNo As Integer, ByVal maxPageSu As Integer, ByRef oCellRiyoTanniSu As c印刷_Cell, ByRef oCellKyufuTanniSu As c印刷_Cell, ByRef oCellJihiTanniSu As c印刷_Cell, ByRef oCellHokenFutan As c印刷_Cell, ByRef oCellKohiFutan As c印刷_Cell, ByRef oCellRiyosyaFutan As c印刷_Cell)
        Dim tmpCell As c印刷_Cell = Nothing

        tmpCell = New c印刷_Cell
        pdList.Add(tmpCell)

        With tmpCell
            .NoFrame = True
            .left = 0
            .top = oTop + 80
            .width = printWidth
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Text1 = "- " & pageNo & " -"
        End With

        ' Only the final page gets the total-records line. It is cloned downward from the
        ' page-number cell, then raised 30 units and left-aligned, so it sits beside the page
        ' number rather than below it.
        If maxPageSu = pageNo Then
            Dim interval As Integer = 0

            tmpCell = tmpCell.CellCopy(tmpCell, pdList, en.印刷セル_コピー方向.下へ, 1)
            With tmpCell
                .top -= 30
                .TextAlignH = en.印刷セル_テキスト印刷位置.左
                .Text1 = "印刷件数：" & 表示データリスト.Count & " 件"
                interval = .top - 30
            End With
        End If

    End Sub

    ''' <summary>
    ''' Builds every page of the provider-then-user list and opens the preview. The record index i
    ''' runs across pages, so each page continues where the previous page stopped. Each page gets a
    ''' fresh pdList, which is added to m印刷処理.PrintDataListOfList once the page is complete.
    ''' </summary>
    Private Sub print事業者_利用者別一覧()
        Dim pdList As New List(Of c印刷_Cell)
        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
        ' Each page always holds exactly 30 rows; the last page is padded with blank rows. 2760 is
        ' the print width passed to the header and footer.
        Dim ページ行数 = 30
        Dim ページ幅 As Integer = 2760
        Dim 印字開始行 As Integer
        印字開始行 = 0
        Dim preview As c印刷プレビュー
        Dim pagesu As Integer
        '------------------------------------------------------------
        'ヘッダー項目
        Dim months As Integer
        Dim printLine As Integer
        Dim header_printToop As Integer = 0
        Dim header_Cell事業所項目 As c印刷_Cell = Nothing
        Dim header_Cell被保険者項目 As c印刷_Cell = Nothing
        Dim header_Cell利用者名 As c印刷_Cell = Nothing
        Dim header_Cell要介護度項目 As c印刷_Cell = Nothing
        Dim header_Cell状態 As c印刷_Cell = Nothing
        Dim header_Cell担当項目 As c印刷_Cell = Nothing
        Dim Header_Cell実施 As c印刷_Cell = Nothing
        Dim Header_Cell種類 As c印刷_Cell = Nothing
        Dim header_Cell実績項目 As c印刷_Cell = Nothing
        Dim header_Cell国保項目 As c印刷_Cell = Nothing
        Dim header_Cell給付項目 As c印刷_Cell = Nothing
        Dim header_Cell自費項目 As c印刷_Cell = Nothing
        Dim header_Cell自費優先項目 As c印刷_Cell = Nothing
        Dim header_Cell負担割合項目 As c印刷_Cell = Nothing
        '-----------------------------------------------------------
        '現在利用者
        Dim i As Integer
        i = 0
        Dim personData As c一覧表示_データクラス

        Dim dataList As List(Of c一覧表示_データクラス)
        Dim lastJigyousyoId As Integer = 0
        Dim jigyousyoLineCount As Integer = 0
        '----------------------------------------------------------

        dataList = 表示データリスト
        header_Cell事業所項目 = Nothing
        header_Cell被保険者項目 = Nothing
        header_Cell利用者名 = Nothing
        header_Cell要介護度項目 = Nothing
        header_Cell状態 = Nothing
        header_Cell担当項目 = Nothing
        Header_Cell実施 = Nothing
        Header_Cell種類 = Nothing
        header_Cell実績項目 = Nothing
        header_Cell国保項目 = Nothing
        header_Cell給付項目 = Nothing
        header_Cell自費項目 = Nothing
        header_Cell自費優先項目 = Nothing
        header_Cell負担割合項目 = Nothing

        ' This is a ceiling division. For example, 61 records give Fix(90/30) = 3 pages and 60
        ' records give Fix(89/30) = 2. With no records the result is 0, so no page is built.
        pagesu = Fix((dataList.Count + ページ行数 - 1) / ページ行数)
        ' months is the zero-based page index; months+1 becomes the printed page number.
        For months = 0 To pagesu - 1
            ' Header is called first on each page because it recreates the column templates for
            ' this page's cell list and sets 印字開始行 to the top of the first detail row.
            Call print事業者_利用者別一覧Header(pdList, ページ幅, 印字開始行, header_Cell事業所項目, header_Cell被保険者項目,
                header_Cell利用者名, header_Cell要介護度項目, header_Cell状態,
                header_Cell担当項目, Header_Cell実施, Header_Cell種類,
                header_Cell実績項目, header_Cell国保項目, header_Cell給付項目, header_Cell自費項目, header_Cell自費優先項目, header_Cell負担割合項目)
            ' printLine keeps the top of the detail area so the outer frame can be sized after the
            ' rows are drawn.
            printLine = 印字開始行

            For cell As Integer = 0 To ページ行数 - 1
                Dim 同一事業所Flg As Boolean = True

                ' The provider name is printed, and a separator drawn, on the first row of each
                ' page and whenever the provider key differs from the previous record's. For keys
                ' A, A, B the flags are False, True, False. Padding rows past the data keep True,
                ' unless they start a page.
                If printLine = 印字開始行 Then
                    同一事業所Flg = False
                ElseIf 0 < i AndAlso i < dataList.Count _
                       AndAlso dataList(i - 1).内部キー_FK_事業者 <> dataList(i).内部キー_FK_事業者 Then
                    同一事業所Flg = False
                End If

                ' Rows beyond the data are still drawn with Nothing, so every page shows the full
                ' 30-row grid.
                If i < dataList.Count Then
                    Call print事業者_利用者別一覧Detail(pdList, ページ幅, dataList(i), 印字開始行,
                                             同一事業所Flg, (1 = cell Mod 2),
                                             header_Cell事業所項目, header_Cell被保険者項目,
                                             header_Cell利用者名, header_Cell要介護度項目, header_Cell状態,
                                             header_Cell担当項目, Header_Cell実施, Header_Cell種類,
                                             header_Cell実績項目, header_Cell国保項目, header_Cell給付項目, header_Cell自費項目, header_Cell自費優先項目, header_Cell負担割合項目)
                    i += 1
                Else
                    Call print事業者_利用者別一覧Detail(pdList, ページ幅, Nothing, 印字開始行,
                                             同一事業所Flg, (1 = cell Mod 2),
                                             header_Cell事業所項目, header_Cell被保険者項目,
                                             header_Cell利用者名, header_Cell要介護度項目, header_Cell状態,
                                             header_Cell担当項目, Header_Cell実施, Header_Cell種類,
                                             header_Cell実績項目, header_Cell国保項目, header_Cell給付項目, header_Cell自費項目, header_Cell自費優先項目, header_Cell負担割合項目)
                End If
            Next


            ' A bold frame encloses all 30 detail rows. It spans from the provider column to the
            ' 自費優先 column, and its height is the distance oTop moved while the rows were printed.
            pdList.Add(New c印刷_Cell)

            With pdList(pdList.Count - 1)
                .FrameBold = 4
                .left = header_Cell事業所項目.left
                .width = header_Cell自費優先項目.left + header_Cell自費優先項目.width - header_Cell事業所項目.left
                .top = printLine
                .height = 印字開始行 - printLine
            End With
            ' The footer is drawn below the last row, using the updated 印字開始行 as its top.
            Call print事業者_利用者別一覧Footer(pdList, ページ幅, 印字開始行, months + 1,
                                     pagesu, header_Cell実績項目, header_Cell国保項目, header_Cell自費項目,
                                     header_Cell給付項目, header_Cell自費項目, header_Cell自費項目)
            Call m印刷処理.PrintDataListOfList.Add(pdList)
            pdList = New List(Of c印刷_Cell)
        Next

        ' The preview is landscape and covers every page built above, from index 0 to the last.
        preview = New c印刷プレビュー(en.印刷_方向.横, "実績作成状況一覧表(事業者・利用者別)")
        preview.Show(0, m印刷処理.PrintDataListOfList.Count - 1)

    End Sub
    ''' <summary>
    ''' Lays out the page heading and the column-heading row. Each heading cell is returned through
    ''' its ByRef parameter so Detail can clone the same left and width per row. On exit oTop points
    ''' below the heading. Cells are chained with CellCopy, which places each copy relative to a
    ''' source cell.
    ''' </summary>
    Private Sub print事業者_利用者別一覧Header(ByVal pdList As List(Of c印刷_Cell), ByVal printWidth As Integer, ByRef oTop As Integer, ByRef oCellJigyosyo As c印刷_Cell, ByRef oCellHiho As c印刷_Cell, ByRef oCellName As c印刷_Cell, ByRef oCellYokaigodo As c印刷_Cell, ByRef oCellJotai As c印刷_Cell, ByRef oCellTanto As c印刷_Cell, ByRef oCellJissi As c印刷_Cell, ByRef oCellSyurui As c印刷_Cell, ByRef oCellRiyoTanniSu As c印刷_Cell, ByRef oCellKyufuTanniSu As c印刷_Cell, ByRef oCellSeigenTanniSu As c印刷_Cell, ByRef oCellJihiTanniSu As c印刷_Cell, ByRef oCellJihiYusen As c印刷_Cell, ByRef oCellFutanWariai As c印刷_Cell)

        Dim frontCell As c印刷_Cell = Nothing
        frontCell = New c印刷_Cell()
        pdList.Add(frontCell)
        Dim nextCell As c印刷_Cell
        Dim i As Integer

        ' The title cell is frameless, bold 16pt and spans the full print width at the top of the
        ' page; the lines below are cloned from it.
        With frontCell
            .NoFrame = True
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 16
            .FontBold = True
            .top = 10
            .height = 80
            .width = printWidth
            .Text1 = "実績作成状況一覧表"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.下
        End With

        ' The staff line is shifted 1700 right of the title's left. It receives text only in
        ' 居宅支援モード: the selected staff member's name, or "(全員) " when no staff filter is set.
        nextCell = frontCell.CellCopy(frontCell, pdList, en.印刷セル_コピー方向.下へ, 1)
        With nextCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .left += 1700
            Dim text As String = "(全員) "
            If Is居宅支援モード = True Then
                If Option担当者 <> "" Then
                    text = mCashManager.Get職員情報(Option担当者).氏名 + " "
                End If
                .Text1 = "担当：" & text
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.下
        End With

        ' The target month line is cloned below the title, not below the staff line, and it is
        ' kept in nextCell as the anchor for the print-date line.
        frontCell = frontCell.CellCopy(frontCell, pdList, en.印刷セル_コピー方向.下へ, 1)
        With frontCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 12
            .FontBold = True
            .Text1 = 和暦YM(Option基準年月) & "分"

            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.下
        End With

        nextCell = frontCell
        frontCell = frontCell.CellCopy(frontCell, pdList, en.印刷セル_コピー方向.下へ, 1)
        With frontCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            ' The provider filter line is indented 350 further. In 居宅支援モード it shows the provider
            ' name. Otherwise it shows the supporting office's individual name (kind 43). Either
            ' text is cut to 32 half-width characters, with an "all" text when no filter is set.
            .left += 350
            Dim text As String = "(全事業者) "
            If Is居宅支援モード = True Then
                If Option事業所 <> "" Then
                    text = mCashManager.Get_サービス事業所情報_PK_Key(Option事業所).名称 + " "
                End If
                .Text1 = "事業者：" & fc.s文字関係.Mid_半角文字数指定(text, 32, True)
            Else
                text = "(全支援事業所)"
                If Option事業所 <> "" Then
                    text = fc.s文字関係.Mid_半角文字数指定(mCashManager.Get_サービス事業所情報_PK_Key(Option事業所).GetKobetuMeisyo(43), 32, True)
                End If
                .Text1 = "支援事業所：" & text
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.下
        End With

        ' Outside 居宅支援モード an extra line shows the service-type filter. It takes the text of the
        ' first selected button among the eleven, or "(全サービス種類)" if none is selected or present.
        If Is居宅支援モード = False Then
            frontCell = frontCell.CellCopy(frontCell, pdList, en.印刷セル_コピー方向.下へ, 1)
            With frontCell
                .left = 1700
                .TextAlignH = en.印刷セル_テキスト印刷位置.左
                Dim str As String = "(全サービス種類)"
                Dim srbts() As MyButton = New MyButton() {画面_Btnサービス種類11, 画面_Btnサービス種類12, 画面_Btnサービス種類13, 画面_Btnサービス種類14,
                        画面_Btnサービス種類15, 画面_Btnサービス種類16, 画面_Btnサービス種類17, 画面_Btnサービス種類31,
                        画面_Btnサービス種類71, 画面_Btnサービス種類72, 画面_Btnサービス種類99}
                For i = 0 To srbts.Length - 1
                    If srbts(i) Is Nothing = False AndAlso srbts(i)._MyIs選択状態 = True Then
                        str = CStr(srbts(i)._My文字列)
                        Exit For
                    End If
                Next
                .Text1 = "サービス種類：" & str
            End With
        End If

        ' The print date is placed under the month line, right-aligned. It is shifted 45 left
        ' outside 居宅支援モード.
        frontCell = frontCell.CellCopy(nextCell, pdList, en.印刷セル_コピー方向.下へ, 1)
        With frontCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = True
            .Text1 = 和暦YMD(当日()) & " 印刷"
            .TextAlignH = en.印刷セル_テキスト印刷位置.右
            If Is居宅支援モード = False Then
                .left += -45
            End If
        End With

        nextCell = frontCell
        ' The column-heading row starts one cell height below the date line's copy, at left 0,
        ' with frames on and a height of 50. Each following heading is copied to the right with
        ' its own width, so column order here fixes the order on the page.
        frontCell = frontCell.CellCopy(nextCell, pdList, en.印刷セル_コピー方向.下へ, 1)
        With frontCell
            .NoFrame = False
            .FontBold = False
            .left = 0
            .top += .height
            .height = 50
            .width = 800
            .width += 100
            .Text1 = "事業所番号・事業所名"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            oCellJigyosyo = frontCell
        End With

        frontCell = frontCell.CellCopy(frontCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With frontCell
            .width = 360
            .Text1 = "保・被保険者番号"

            oCellHiho = frontCell
        End With

        frontCell = frontCell.CellCopy(frontCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With frontCell
            .width = 300
            .Text1 = "利用者名"

            oCellName = frontCell

        End With

        frontCell = frontCell.CellCopy(frontCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With frontCell
            .width = 155
            .Text1 = "要介護度"

            oCellYokaigodo = frontCell
        End With

        frontCell = frontCell.CellCopy(frontCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With frontCell
            .width = 50
            .Text1 = "割"

            oCellFutanWariai = frontCell
        End With


        frontCell = frontCell.CellCopy(frontCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With frontCell
            .width = 140
            .Text1 = "状態"

            oCellJotai = frontCell
        End With

        ' Both branches give the staff column a width of 170, which then grows to 230.
        frontCell = frontCell.CellCopy(frontCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With frontCell
            If Is居宅支援モード Then
                .width = 150 + 20
                .Text1 = "担当者"
            Else
                .width = 150 + 20
                .Text1 = "担当者"
            End If
            .width += 60
            oCellTanto = frontCell
        End With

        ' The 実施 and 種類 headings are only 55 wide, so their two characters are split across Text1
        ' and Text2 in 6pt type.
        frontCell = frontCell.CellCopy(frontCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With frontCell
            .width = 55
            .Fontsize = 6
            .Text1 = "実"
            .Text2 = "施"
            oCellJissi = frontCell
        End With

        frontCell = frontCell.CellCopy(frontCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With frontCell
            .width = 55
            .Fontsize = 6
            .Text1 = "種"
            .Text2 = "類"
            oCellSyurui = frontCell
        End With

        frontCell = frontCell.CellCopy(frontCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With frontCell
            .Fontsize = 9
            .width = 160
            .Text1 = "実績分"
            oCellRiyoTanniSu = frontCell
        End With

        frontCell = frontCell.CellCopy(frontCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With frontCell
            .width = 160
            .Text1 = "国保請求"
            oCellKyufuTanniSu = frontCell
        End With

        frontCell = frontCell.CellCopy(frontCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With frontCell
            .width = 160
            .Text1 = "超過分"
            oCellJihiTanniSu = frontCell
        End With

        ' The 自費優先 column exists only in 居宅支援モード. Otherwise oCellJihiYusen aliases the 超過分 cell,
        ' so every right-edge calculation built on oCellJihiYusen ends at the 超過分 column.
        If Is居宅支援モード = True Then
            frontCell = frontCell.CellCopy(frontCell, pdList, en.印刷セル_コピー方向.右へ, 1)
            With frontCell
                .width = 45
                .Text1 = ""
                oCellJihiYusen = frontCell
            End With
        Else
            oCellJihiYusen = oCellJihiTanniSu
        End If


        ' A bold frame under the heading row spans from the provider column to the last column,
        ' and detail rows begin directly below it.
        frontCell = frontCell.CellCopy(frontCell, pdList, en.印刷セル_コピー方向.下へ, 1)
        With frontCell
            .left = oCellJigyosyo.left
            .width = oCellJihiYusen.left + oCellJihiYusen.width - .left
            .FrameBold = 4
        End With

        oTop = frontCell.top + frontCell.height
    End Sub

    ''' <summary>
    ''' Prints one detail row of the provider-then-user layout at oTop; a Nothing personData yields
    ''' an empty grid row. When is事業所名を省略可能 is True, only the provider text and the separator line
    ''' are skipped; every user column is still filled. On return, oTop is advanced past the row.
    ''' </summary>
    Private Sub print事業者_利用者別一覧Detail(ByVal pdList As List(Of c印刷_Cell), ByVal printWidth As Integer, ByVal personData As c一覧表示_データクラス, ByRef oTop As Integer, ByVal is事業所名を省略可能 As Boolean, ByVal isBackColor As Boolean, ByRef oCellJigyosyo As c印刷_Cell, ByRef oCellHiho As c印刷_Cell, ByRef oCellName As c印刷_Cell, ByRef oCellYokaigodo As c印刷_Cell, ByRef oCellJotai As c印刷_Cell, ByRef oCellTanto As c印刷_Cell, ByRef oCellJissi As c印刷_Cell, ByRef oCellSyurui As c印刷_Cell, ByRef oCellRiyoTanniSu As c印刷_Cell, ByRef oCellKyufuTanniSu As c印刷_Cell, ByRef oCellSeigienTanniSu As c印刷_Cell, ByRef oCellJihiTanniSu As c印刷_Cell, ByRef oCellJihiYusen As c印刷_Cell, ByRef oCellFutanWariai As c印刷_Cell)

        Dim backColor12 As Color = Drawing.Color.FromArgb(&HD4, &HD4, &HD4)
        Dim oCell As c印刷_Cell = Nothing
        Dim cell As c印刷_Cell

        ' The provider number and a name cut to 32 half-width characters appear only on the first
        ' row of a provider group or page.
        oCell = oCellJigyosyo.CellCopy(pdList, en.印刷セル_コピー方向.左へ)
        With oCell
            .top = oTop
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            If personData IsNot Nothing Then
                If is事業所名を省略可能 = False Then
                    .Text1 = personData.表示用_事業所番号 & " " & fc.s文字関係.Mid_半角文字数指定(personData.表示用_事業所名, 32, True)
                End If
            End If
        End With

        cell = oCell
        ' A new provider group is marked by a zero-height bold line across the row top. It spans
        ' from the provider column to the right edge of oCellJihiYusen, which is the 超過分 column
        ' outside 居宅支援モード.
        If is事業所名を省略可能 = False Then
            oCell = New c印刷_Cell(pdList)
            With oCell
                .left = cell.left
                .top = cell.top
                .width = oCellJihiYusen.left + oCellJihiYusen.width - cell.left
                .height = 0
                .AttrLine = True
                .FrameBold = 4
            End With
        End If

        oCell = oCell.CellCopy(oCellHiho, pdList, en.印刷セル_コピー方向.左へ, 1)
        With oCell
            .top = oTop
            If personData IsNot Nothing Then
                .Text1 = personData.被保険者証データ.HokensyaNo & "・" & personData.被保険者証データ.HihoNo
            End If
        End With

        oCell = oCellName.CellCopy(oCellName, pdList, en.印刷セル_コピー方向.左へ, 1)
        With oCell
            .top = oTop
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            If personData IsNot Nothing Then
                .Text1 = fc.s文字関係.Mid_半角文字数指定(personData.利用者キャッシュデータ.simei, 15)
            End If
        End With

        oCell = oCell.CellCopy(oCellYokaigodo, pdList, en.印刷セル_コピー方向.左へ, 1)
        With oCell
            .top = oTop
            If personData IsNot Nothing Then
                If personData.要介護度 = "事業対象者" Then
                    .Text1 = "事業対象"
                Else
                    .Text1 = personData.要介護度
                End If
            End If
        End With


        oCell = oCell.CellCopy(oCellFutanWariai, pdList, en.印刷セル_コピー方向.左へ, 1)
        With oCell
            .top = oTop
            If personData IsNot Nothing Then
                .Text1 = personData.Dis負担割合.PadLeft(2)
            End If
        End With


        oCell = oCell.CellCopy(oCellJotai, pdList, en.印刷セル_コピー方向.左へ, 1)
        With oCell
            .top = oTop
            If personData IsNot Nothing Then
                .TextAlignH = en.印刷セル_テキスト印刷位置.左
                .Text1 = personData.表示用_プラン状態
                ' An empty plan state, or a record belonging to another office, prints four spaces
                ' instead of the stored state. Any " 外" suffix below is still appended to those
                ' spaces.
                If "" = personData.表示用_プラン状態 OrElse personData.Is他事業所 Then
                    .Text1 = "    "
                End If
                ' Only 居宅支援モード turns "暫定" into gray "----". In both modes a record excluded from
                ' billing gets " 外" and gray shading.
                If Is居宅支援モード = True Then
                    If .Text1 = "暫定" Then
                        .Text1 = "----"
                        .BackColor = backColor12
                    Else
                        .Text1 = "" & .Text1
                    End If
                    If personData.表示用_請求対象外 = True Then
                        .Text1 += " 外"
                        .BackColor = backColor12
                    End If
                Else
                    If personData.表示用_請求対象外 = True Then
                        .Text1 += " 外"
                        .BackColor = backColor12
                    End If
                End If
            End If
        End With

        oCell = oCell.CellCopy(oCellTanto, pdList, en.印刷セル_コピー方向.左へ, 1)
        With oCell
            .top = oTop
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            If personData IsNot Nothing Then
                ' Both modes show the assigned staff member's surname in this layout.
                If Is居宅支援モード = True Then
                    .Text1 = mCashManager.Get職員情報(personData.一覧表示用_担当者ID).Sei
                Else
                    .Text1 = mCashManager.Get職員情報(personData.一覧表示用_担当者ID).Sei
                End If
            End If
        End With

        oCell = oCell.CellCopy(oCellJissi, pdList, en.印刷セル_コピー方向.左へ, 1)
        With oCell
            .top = oTop
            .Fontsize = 9
            If personData IsNot Nothing Then
                .Text1 = IIf(personData.表示用_実施チェック, "●", "")
            End If
        End With

        oCell = oCell.CellCopy(oCellSyurui, pdList, en.印刷セル_コピー方向.左へ, 1)
        With oCell
            .top = oTop
            .Fontsize = 9
            If personData IsNot Nothing Then
                .Text1 = personData.表示用_サービス種類
            End If
        End With

        oCell = oCell.CellCopy(oCellRiyoTanniSu, pdList, en.印刷セル_コピー方向.左へ, 1)
        With oCell
            .top = oTop
            If personData IsNot Nothing Then
                .TextAlignH = en.印刷セル_テキスト印刷位置.右
                ' Zero units print as an empty string under the "###,###" pattern, and the
                ' trailing space keeps digits off the right frame.
                .Text1 = Format(personData.表示用_利用単位数, "###,###") & " "

            End If
        End With

        oCell = oCell.CellCopy(oCellKyufuTanniSu, pdList, en.印刷セル_コピー方向.左へ, 1)
        With oCell
            .top = oTop
            If personData IsNot Nothing Then
                .TextAlignH = en.印刷セル_テキスト印刷位置.右
                .Text1 = Format(personData.表示用_給付単位数, "###,###") & " "

            End If
        End With

        oCell = oCell.CellCopy(oCellJihiTanniSu, pdList, en.印刷セル_コピー方向.左へ, 1)
        With oCell
            .top = oTop
            If personData IsNot Nothing Then
                .TextAlignH = en.印刷セル_テキスト印刷位置.右
                .Text1 = Format(personData.表示用_自費単位数, "###,###") & " "
            End If
        End With

        ' The 自費優先 cell is created only in 居宅支援モード, matching the heading layout, so the row ends
        ' at the 超過分 column otherwise.
        If Is居宅支援モード = True Then
            oCell = oCell.CellCopy(oCellJihiYusen, pdList, en.印刷セル_コピー方向.左へ, 1)
            With oCell
                .top = oTop
                If personData IsNot Nothing Then
                    .TextAlignH = en.印刷セル_テキスト印刷位置.右
                    .Text1 = IIf(isNullInt(personData.表示用_自費優先), "", personData.表示用_自費優先) & " "
                End If
            End With
        End If

        ' The last cell created is 自費優先 or 超過分, and all cells share one top, so this gives the
        ' next row's top.
        oTop = oCell.top + oCell.height
    End Sub
End Class
