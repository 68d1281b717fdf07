' Holds one assessment record's service-usage answers and lays them out as print cells for section
' 3 of the guideline sheet. Most answers are strings, where an empty value means not used, plus
' some Boolean flags. The parameterless constructor binds the instance to its table,
' Createデータインスタンス returns a fresh instance, and SetParamaterTo関連データAt新規作成時 copies the user key,
' name and sequence number from the parent 基準 record. Printガイドライン appends the in-home services
' grid to the caller's cell list and hands that list to m印刷処理.PrintDataListOfList. It then builds
' the facility, welfare-system and insurance blocks in a new list, which reaches the caller
' through the ByRef parameter. Every checkbox is a ■ or □ put in front of the label text, chosen
' by emptiness, an exact string, a Boolean or a numeric code.
Option Explicit On
Imports FCLib
Imports FCLib.mAdo
Imports FCLib.fc

Public Class cデータ_ガイドライン03_サービス利用
    Inherits Abstractデータ_アセスメント_ガイドライン

    Implements Iデータ_計画書系_新規_複写_関連データ有

    Public 訪問介護 As String

    Public 訪問入浴介護 As String

    Public 訪問看護 As String

    Public 訪問リハビリ As String

    Public 居宅療養 As String

    Public 通所介護 As String

    Public 通所リハビリ As String

    Public 福祉用具貸与 As String

    Public 短期特養 As String

    Public 短期老健 As String

    Public 認知症対応 As String

    Public 特定施設 As String

    Public 福祉用具購入 As String

    ''' <summary>
    ''' Either empty or "なし" leaves the box unchecked. The exact values "あり" and "なし" also put a
    ''' circle around the matching word printed beside the label.
    ''' </summary>
    Public 住宅改修 As String

    ''' <summary>
    ''' Printed inline in square brackets after its label instead of in a count column; an empty
    ''' value gives 20 blank spaces between the brackets.
    ''' </summary>
    Public 市町村特別給付 As String

    Public 介護予防 As String

    Public 介護予防_回数 As String

    Public 生活支援員 As String

    Public ふれあい As String

    ''' <summary>
    ''' Like 洗濯, 移送, 友愛, 老人福祉, 憩いの家 and ガイドヘルパー, a non-empty value checks the box and its first
    ''' three characters are printed as the monthly count.
    ''' </summary>
    Public 訪問食事 As String

    ''' <summary>
    ''' Printed on row 13 of the grid as "特定（介護予防）福祉用具販売" followed by its count.
    ''' </summary>
    Public 福祉用具販売 As String

    Public 夜間対応型訪問介護 As String

    Public 認知症対応型通所介護 As String

    Public 小規模多機能型居宅介護 As String

    Public 地域密着型特定施設入居者生活介護 As String

    Public 地域密着型介護老人福祉施設 As String

    ''' <summary>
    ''' Free-text names of up to four other services; each is passed to MakeSentence and entries 1
    ''' and 2 of the result are printed as two lines.
    ''' </summary>
    Public その他_0 As String

    Public その他_1 As String

    Public その他_2 As String

    Public その他_3 As String

    ''' <summary>
    ''' Count for the matching その他 row. A non-empty count checks the box, but the count itself
    ''' prints only while the matching name is non-empty, cut to three characters.
    ''' </summary>
    Public その他_回数_0 As String

    Public その他_回数_1 As String

    Public その他_回数_2 As String

    Public その他_回数_3 As String

    Public 洗濯 As String

    Public 移送 As String

    Public 友愛 As String

    Public 老人福祉 As String

    Public 憩いの家 As String

    Public ガイドヘルパー As String

    ''' <summary>
    ''' A non-empty value checks the box and its first 12 characters print in parentheses after the
    ''' label; this row has no count cell.
    ''' </summary>
    Public 身障 As String

    ''' <summary>
    ''' Pension fields: a non-empty value checks the box and up to 12 characters print inside the
    ''' parentheses; an empty value keeps blank parentheses.
    ''' </summary>
    Public 老齢 As String

    Public 障害 As String

    Public 遺族 As String

    ''' <summary>
    ''' Boolean flags from here to 地域福祉権利擁護事業 print directly as ■ when True and □ when False.
    ''' </summary>
    Public 恩給 As Boolean

    Public 特別障害者手当 As Boolean

    Public 生活保護 As Boolean

    Public 生活福祉資金貸付 As Boolean

    Public 高齢者住宅整備資金貸付 As Boolean

    Public 地域福祉権利擁護事業 As Boolean

    ''' <summary>
    ''' Compared by exact text. "後見", "保佐" or "補助" checks that type's box, and any value other than
    ''' empty or "なし" checks the 成年後見制度 box.
    ''' </summary>
    Public 成年後見人制度 As String

    ''' <summary>
    ''' Printed in the parentheses only when both this field and 成年後見人制度 are non-empty.
    ''' </summary>
    Public 後見人等 As String

    ''' <summary>
    ''' Insurance flags are indexed, not in print order: 0–3 form the left column, 4, 5, 6 and 8 the
    ''' right column, and 7 drives the 労災保険 row's box.
    ''' </summary>
    Public 健康保険_0 As Boolean

    Public 健康保険_1 As Boolean

    Public 健康保険_2 As Boolean

    Public 健康保険_3 As Boolean

    Public 健康保険_4 As Boolean

    Public 健康保険_5 As Boolean

    Public 健康保険_6 As Boolean

    Public 健康保険_7 As Boolean

    Public 健康保険_8 As Boolean

    ''' <summary>
    ''' Text placed inside the 労災保険 parentheses; the row's box follows 健康保険_7, not this field.
    ''' </summary>
    Public 労災保険 As String

    ''' <summary>
    ''' Flags for the six 老人保健事業 items, printed three per column.
    ''' </summary>
    Public 健康手帳の交付 As Boolean

    Public 健康診査 As Boolean

    Public 健康教育 As Boolean

    Public 訪問指導 As Boolean

    Public 健康相談 As Boolean

    Public 機能訓練 As Boolean

    ''' <summary>
    ''' Numeric code read with Val: 1 to 8 checks exactly one of the eight facility options, while
    ''' 0, text without leading digits or any other number leaves all unchecked. For example "6"
    ''' checks the 医療機関(医療保険 適用療養病床) option.
    ''' </summary>
    Public 直近の入所 As String

    ''' <summary>
    ''' 施設名 is printed in a 6-point font over two lines. 所在地 prints its first 12 characters after 〒,
    ''' and 住所 is split into characters 1–15 and 16–45.
    ''' </summary>
    Public 施設名 As String

    Public 所在地 As String

    Public 住所 As String

    Public tel As String

    ''' <summary>
    ''' A null date prints a blank 年月日 placeholder in the heading; otherwise the value goes through
    ''' fc.d日付関係.和暦YMD.
    ''' </summary>
    Public 時点_年月日 As Date

    ''' <summary>
    ''' Returns an instance made by the parameterless constructor, so it is bound to
    ''' T_アセスメント_ガイドライン03_サービス利用 with no item list and every answer field at its default.
    ''' </summary>
    Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        Return New cデータ_ガイドライン03_サービス利用()
    End Function

    ''' <summary>
    ''' ParentData must be a cデータ_ガイドライン00_基準 or a type derived from it; otherwise CType throws
    ''' InvalidCastException. Only the user key, name and registration sequence number are copied,
    ''' and the service fields keep what this instance already holds.
    ''' </summary>
    Public Sub SetParamaterTo関連データAt新規作成時(ByVal ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時
        With CType(ParentData, cデータ_ガイドライン00_基準)
            Me.FK_利用者 = .FK_利用者
            Me.氏名 = .氏名
            Me.登録seq番号 = .登録seq番号
        End With
    End Sub

    ''' <summary>
    ''' Reports the runtime type, so a derived class returns its own type rather than this one.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function


    ''' <summary>
    ''' Passes Nothing as the item list and fixes the table name for this record type.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, "T_アセスメント_ガイドライン03_サービス利用")
    End Sub

    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
    End Sub

    ''' <summary>
    ''' Cells in the first list are placed from the yベース offset, and cells in the second list
    ''' restart at 0. printWidth sizes only the date heading.
    ''' </summary>
    Public Overrides Sub Printガイドライン(ByRef pdList As List(Of c印刷_Cell), ByVal printWidth As Short, grayColor As Color, arg基準データ As cデータ_ガイドライン00_基準, argデータ_認定調査 As cデータ_利用者情報_認定調査票)
        Dim yベース As Integer
        Dim pCell As c印刷_Cell
        Dim cell As c印刷_Cell
        Dim prCell As c印刷_Cell
        Dim counter As Integer
        Dim time As String
        Dim Aname(), Bname() As String
        Dim sentence() As String
        Dim xLine As Integer
        Dim yLine As Integer
        Dim ptop As Integer
        Dim xLine2 As Integer
        Dim yLine2 As Integer

        ' sentence is replaced by each MakeSentence call. The ReDim Preserve sentence(2) after
        ' each call keeps indices 1 and 2 readable even when fewer entries come back, and it drops
        ' any entries past index 2.
        ReDim sentence(0)
        ' Section offset: the heading band sits at 1420 + 660 = 2080.
        yベース = 1420

        ' Black band with no text. The white "3" that follows starts at x=100 and is drawn over
        ' its right part to form the section number badge.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoFrame = False
            .BackColor = Color.Black
            .left = 0
            .top = yベース + 660
            .height = 50
            .width = 150
        End With

        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .Text1 = "3"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .FontColor = Color.White
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = 100
            .top = yベース + 660
            .height = 50
            .width = 150
        End With


        ' The title cell has height 0 and bottom-aligned text, so its top (2080 + 48 = 2128) acts
        ' as a baseline. ptop keeps that value, and the rest of the first list is placed from it,
        ' either directly or through copies.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .Text1 = "サービス利用状況"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.下
            .NoFrame = True
            .left = 150
            .top = yベース + 660 + 48
            ptop = .top
            .height = 0
        End With

        ' A copy of the title cell reuses its row for the right-aligned "as of" date, moved to x=0
        ' and widened to the full printWidth.
        pCell = pCell.CellCopy(pdList)
        With pCell
            .Fontsize = 9
            .FontBold = False
            If IsNullDate(時点_年月日) Then
                time = "　　年　月　日"
            Else
                time = fc.d日付関係.和暦YMD(時点_年月日, False)
            End If
            .Text1 = String.Format("（{0}時点）", time)

            .TextAlignH = en.印刷セル_テキスト印刷位置.右
            .left = 0
            .width = printWidth

        End With

        ' Grey header spanning both columns; its width of 1800 equals the two 900-wide frames
        ' below.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .FontBold = True
            .Text1 = "在宅利用（過去３ヶ月間の平均回数を記入（介護予防）福祉用具貸与は調査日、特定（介護予防）" + _
                     "福祉用具販売は過去６ヶ月の品目数を記載）"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .NoFrame = False
            .left = 0
            .top = ptop + 20
            .height = 60
            .width = 1800
            .BackColor = grayColor
        End With

        ' Left frame of the in-home grid, placed at ptop + 80. The copy to the right forms the
        ' frame for items 12 to 22.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .NoFrame = False
            .left = 0
            .top = ptop + 80
            .height = 400
            .width = 900
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右, 1)

        ' Aname holds the current values and Bname the printed labels at the same index. Index 0
        ' is a filler so the loop can run from 1 to 22. Reordering one array needs the same change
        ' in the other and in the Select Case indexes below.
        Aname = {"", 訪問介護, 訪問入浴介護, 訪問看護, 訪問リハビリ, 居宅療養, _
                 通所介護, 通所リハビリ, _
                 短期特養, 短期老健, 特定施設, _
                 市町村特別給付, 福祉用具貸与, 福祉用具販売, 住宅改修, _
                 夜間対応型訪問介護, 認知症対応型通所介護, 小規模多機能型居宅介護, 認知症対応, 地域密着型特定施設入居者生活介護, 地域密着型介護老人福祉施設, _
                 生活支援員, ふれあい}
        Bname = {"", "訪問介護(ホームヘルプサービス)", "訪問入浴介護", "訪問看護", "訪問リハビリテーション", "居宅療養管理指導", _
                 "通所介護(デイサービス)", "通所リハビリテーション(デイケア)", _
                 "短期入所生活介護（特養等）", "短期入所生活介護（老健・診療所等）", "特定施設入居者生活介護", _
                 "市町村特別給付", "福祉用具貸与", "福祉用具販売", "住宅改修", _
                 "夜間対応型訪問介護", "認知症対応型通所介護", "小規模多機能型居宅介護", "認知症対応型共同生活介護", "地域密着型特定施設入居者生活介護", "地域密着型介護老人福祉施設", _
                 "生活支援員の訪問（日常生活自立支援事業）", "ふれあい・いきいきサロン"}
        ' Both arrays already hold 23 entries, so these calls leave them as they are. They pin the
        ' upper bound to the loop's 22, padding with Nothing or dropping entries if the lists ever
        ' change length.
        ReDim Preserve Aname(22)
        ReDim Preserve Bname(22)


        ' prCell remembers the first row's cell so the second column can start level with it.
        prCell = New c印刷_Cell

        ' Rows 1–11 form the left column and rows 12–22 the right; each new row is copied below
        ' the previous row cell.
        For counter = 1 To 22
            ' Only the first row is built in full. Later rows are CellCopy results that change
            ' just Text1 (and left for row 12), so these font and size settings carry through the
            ' whole grid.
            If counter = 1 Then
                'かっこ、これよくない？

                cell = New c印刷_Cell
                pdList.Add(cell)
                With cell
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 8
                    .FontBold = False
                    .TextAlignH = en.印刷セル_テキスト印刷位置.左
                    .NoFrame = True '枠線を引くか否か
                    .left = 10
                    ' Row 1 sits at ptop + 90 = 2218, 10 below the top of the frames.
                    .top = ptop + 90
                    .height = 35
                    .width = 700
                End With
                prCell = cell
            ElseIf counter = 12 Then
                cell = prCell.CellCopy(pdList, en.印刷セル_コピー方向.右)
                With cell
                    .left = .left + 200
                End With
            Else
                ' cell still refers to the previous iteration's row cell, not to the count cells
                ' assigned to pCell, so the rows stack under each other.
                cell = cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
            End If

            With cell
                Select Case counter
                    Case 11
                        .Text1 = Bname(counter)
                        If Aname(counter) = "" Then
                            .Text1 = "□ " + cell.Text1 + "[" + Mid(Space(20), 1, 20) + "]"
                        Else
                            .Text1 = "■ " + cell.Text1 + "　[" + Aname(counter) + "]"
                        End If

                    ' Case 14 (住宅改修) treats "なし" like empty, so a value of "なし" prints □ while
                    ' still circling the word なし below.
                    Case 14
                        .Text1 = Bname(counter)
                        If Aname(counter) = "" Or Aname(counter) = "なし" Then
                            .Text1 = "□ " + cell.Text1
                        Else
                            .Text1 = "■ " + cell.Text1
                        End If

                    ' These rows print the plain label. Every other row, except 11 and 14, gets
                    ' the （介護予防） prefix.
                    Case 15, 19, 20, 21, 22
                        If Aname(counter) = "" Then
                            .Text1 = "□ " + Bname(counter)
                        Else
                            .Text1 = "■ " + Bname(counter)
                        End If
                    ' Prefix order matters. For row 13, " 特定" is prepended before the box mark, so
                    ' a non-empty value gives "■ 特定（介護予防）福祉用具販売".
                    Case Else
                        .Text1 = "（介護予防）" & Bname(counter)
                        If counter = 13 Then .Text1 = " 特定" & cell.Text1
                        If Aname(counter) = "" Then
                            .Text1 = "□" & cell.Text1
                        Else
                            .Text1 = "■" & cell.Text1
                        End If
                End Select
            End With

            ' Row 14 shows あり・なし choices, each copied to the right of the previous cell, instead
            ' of a count. WithCircle is set only on the word that equals the value exactly, so any
            ' other non-empty text checks the box without circling either word.
            If counter = 14 Then

                pCell = cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
                With pCell
                    .Text1 = "あり"
                    .width = 60
                    If .Text1 = Aname(counter) Then .WithCircle = 20
                End With

                pCell = pCell.CellCopy(pdList, en.印刷セル_コピー方向.右)
                With pCell
                    .Text1 = "・"
                    .width = 40
                End With

                pCell = pCell.CellCopy(pdList, en.印刷セル_コピー方向.右)
                With pCell
                    .Text1 = "なし"
                    .width = 60
                    If .Text1 = Aname(counter) Then .WithCircle = 20
                End With

            ElseIf counter <> 11 Then

                pCell = cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
                With pCell
                    .Text1 = "月　　　回"
                    .width = 200
                End With


                ' Copied without a direction from the label cell, then shifted 10 from the copy's
                ' left and narrowed to 80. The value is right-aligned inside that span.
                pCell = pCell.CellCopy(pdList)
                With pCell
                    .Text1 = Aname(counter)
                    .left = .left + 10   '左範囲外時の修正を行っていないので10
                    .width = 80
                    .TextAlignH = en.印刷セル_テキスト印刷位置.右
                End With
            End If

        Next

        ' Ends the first list by appending it to m印刷処理.PrintDataListOfList and replacing it.
        ' Because pdList is ByRef, the caller's variable now refers to the new list, which
        ' collects everything below and is not appended here.
        m印刷処理.PrintDataListOfList.Add(pdList)
        pdList = New List(Of c印刷_Cell)

        ' Coordinates restart at 0 in the second list. This 1800-by-400 frame holds other services
        ' on the left and その他 on the right, split later by a vertical line at x=900.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .NoFrame = False
            .left = 0
            .top = 0
            .height = 400
            .width = 1800
        End With


        ' Copied downward and shortened to 230 for the 直近の入所・入院 area; the grey side label added
        ' later at top 400 with height 230 matches it.
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        pCell.height = 230

        ' Other-service rows: a non-empty value checks the box. The first row is built in full and
        ' the rest are copied downward, changing only the text.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "訪問食事サービス"
            If 訪問食事 = "" Then
                .Text1 = "□" + .Text1
            Else
                .Text1 = "■" + .Text1

            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = 10
            .top = 5
            .height = 50
            .width = 900
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "洗濯サービス"
            If 洗濯 = "" Then
                .Text1 = "□" + .Text1
            Else
                .Text1 = "■" + .Text1

            End If
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "移送サービス"
            If 移送 = "" Then
                .Text1 = "□" + .Text1
            Else
                .Text1 = "■" + .Text1

            End If
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "友愛訪問"
            If 友愛 = "" Then
                .Text1 = "□" + .Text1
            Else
                .Text1 = "■" + .Text1

            End If
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "老人福祉センター"
            If 老人福祉 = "" Then
                .Text1 = "□" + .Text1
            Else
                .Text1 = "■" + .Text1

            End If
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "老人憩いの家"
            If 憩いの家 = "" Then
                .Text1 = "□" + .Text1
            Else
                .Text1 = "■" + .Text1

            End If
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "ガイドヘルパー"
            If ガイドヘルパー = "" Then
                .Text1 = "□" + .Text1
            Else
                .Text1 = "■" + .Text1

            End If
        End With

        ' 身障 differs from the rows above: its value appears in parentheses, cut to 12 characters,
        ' and the count columns below stop at seven rows, so this row has no count.
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "身障／補装具・日常生活用具"
            If 身障 = "" Then
                .Text1 = "□" + .Text1
            Else
                .Text1 = "■" + .Text1 + "(" + Left(身障, 12) + ")"
            End If
        End With

        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "月　　　回"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = 700
            .top = 5
            .height = 50
            .width = 200
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "月　　　回"
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "月　　　回"
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "月　　　回"
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "月　　　回"
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "月　　　回"
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "月　　　回"
        End With

        '２列目

        pCell = New c印刷_Cell
        ' Counts for the same seven rows, cut to three characters and centred in 100 units from
        ' x=740; for example a 洗濯 value of "12回まで" prints "12回".
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = Left(訪問食事, 3)
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .NoFrame = True
            .left = 740
            .top = 5
            .height = 50
            .width = 100

        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = Left(洗濯, 3)
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = Left(移送, 3)
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = Left(友愛, 3)
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = Left(老人福祉, 3)
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = Left(憩いの家, 3)
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = Left(ガイドヘルパー, 3)
        End With

        'その他

        pCell = New c印刷_Cell
        ' その他 rows are 100 high so each name can take two lines. The box follows the count field,
        ' not the name.
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            If その他_回数_0 = "" Then
                .Text1 = "□"
            Else
                .Text1 = "■"
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = 910
            .top = 0
            .height = 100
            .width = 50
        End With

        cell = New c印刷_Cell
        ' The name cell is placed right of the box and pushed 20 further. Entries 1 and 2 of the
        ' MakeSentence result become Text1 and Text2; index 0 is not read.
        cell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右, 1)
        With cell
            'その他/その他/その他回数
            ReDim sentence(0)
            sentence = MakeSentence(その他_0, 12, vbCrLf, False)
            ReDim Preserve sentence(2)
            .left = .left + 20
            .Text1 = sentence(1)
            .Text2 = sentence(2)

        End With

        ' Next その他 row: the box is copied down from the previous box, and the name cell is again
        ' copied to its right.
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            If その他_回数_1 = "" Then
                .Text1 = "□"
            Else
                .Text1 = "■"
            End If
        End With

        cell = New c印刷_Cell
        cell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右, 1)
        With cell
            ReDim sentence(0)
            sentence = MakeSentence(その他_1, 12, vbCrLf, False)
            ReDim Preserve sentence(2)
            .left = .left + 20
            .Text1 = sentence(1)
            .Text2 = sentence(2)
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            If その他_回数_2 = "" Then
                .Text1 = "□"
            Else
                .Text1 = "■"
            End If
        End With

        cell = New c印刷_Cell
        cell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右, 1)
        With cell
            ReDim sentence(0)
            sentence = MakeSentence(その他_2, 12, vbCrLf, False)
            ReDim Preserve sentence(2)
            .left = .left + 20
            .Text1 = sentence(1)
            .Text2 = sentence(2)
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            If その他_回数_3 = "" Then
                .Text1 = "□"
            Else
                .Text1 = "■"
            End If
        End With

        cell = New c印刷_Cell
        cell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右, 1)
        With cell
            ReDim sentence(0)
            sentence = MakeSentence(その他_3, 12, vbCrLf, False)
            ReDim Preserve sentence(2)
            .left = .left + 20
            .Text1 = sentence(1)
            .Text2 = sentence(2)
        End With

        ' Large 18-point parentheses frame each その他 name, one per row, at x=930.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 18
            .FontBold = False
            .Text1 = "(　　　　　　 )"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = 930
            .top = 0
            .height = 100
            .width = 500
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "(　　　　　　 )"
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "(　　　　　　 )"
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "(　　　　　　 )"
        End With

        ' Count labels for the four その他 rows at x=1510.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "月　　　回"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = 1510
            .top = 5
            .height = 100
            .width = 200
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "月　　　回"

        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "月　　　回"
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "月　　　回"

        End With

        ' Counts are blanked when the matching name is empty, even if a count was entered; that
        ' row still shows ■ in the box column.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = Left(その他_回数_0, 3)
            If その他_0 = "" Then .Text1 = ""
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .NoFrame = True
            .left = 1540
            .top = 5
            .height = 100
            .width = 100
        End With


        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = Left(その他_回数_1, 3)
            If その他_1 = "" Then .Text1 = ""
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = Left(その他_回数_2, 3)
            If その他_2 = "" Then .Text1 = ""
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = Left(その他_回数_3, 3)
            If その他_3 = "" Then .Text1 = ""
        End With

        ' Left column of 直近の入所 options, codes 1–5. Val reads the leading number, so "2" or "2abc"
        ' selects row 2, and text without leading digits gives 0.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "介護老人福祉施設"
            If Val(直近の入所) = 1 Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = 90
            .top = 415
            .height = 40
            .width = 900
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "介護老人保健施設"
            If Val(直近の入所) = 2 Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1
            End If
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "介護療養型医療施設"
            If Val(直近の入所) = 3 Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1
            End If
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "認知症対応型共同生活介護適用施設(グループホーム)"
            If Val(直近の入所) = 4 Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1
            End If
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "特定施設入所者生活介護適用施設（ケアハウス）"
            If Val(直近の入所) = 5 Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1
            End If
        End With

        ' Right column for codes 6–8 at x=900; the labels for codes 6 and 7 run over two lines.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "医療機関(医療保険"
            If Val(直近の入所) = 6 Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = 900
            .top = 415
            .height = 40
            .width = 400
        End With

        ' The continuation line is copied into cell, which leaves pCell on the first line so the
        ' next copy starts from it.
        cell = pCell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With cell
            .Text1 = "　適用療養病床)"
        End With

        ' Copied down from the code 6 row, this copy starts on the continuation line, so top is
        ' advanced by one more height to clear it. The same step follows for その他の施設.
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "医療機関"
            .top = .top + pCell.height
            If Val(直近の入所) = 7 Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1
            End If
        End With

        cell = pCell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With cell
            .Text1 = "　(療養病床以外)"
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "その他の施設"
            .top = .top + pCell.height
            If Val(直近の入所) = 8 Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1
            End If
        End With

        ' Facility detail labels at x=1250. The third row has no label and holds the second half
        ' of 住所.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "施設名"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = 1250
            .top = 405
            .height = 55
            .width = 500
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "所在地　〒"
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = ""
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "電話"
        End With

        ' Horizontal rules (height 0) at 455 and 570 under the facility-name and address rows.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .AttrLine = True
            .left = 1250
            .top = 455
            .height = 0
            .width = 500
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .top = 570
        End With

        ' 施設名 is passed to MakeSentence with 17 and printed in a 6-point font; only entries 1 and
        ' 2 are kept.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 6
            .FontBold = False
            sentence = MakeSentence(施設名, 17, vbCrLf, False)
            ReDim Preserve sentence(2)
            .Text1 = sentence(1)
            .Text2 = sentence(2)

            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = 1365
            .top = 410
            .height = 45
            .width = 500
        End With

        ' The later copies set font size and position explicitly, so their placement does not
        ' depend on the copy direction.
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Fontsize = 9
            .Text1 = Left(所在地, 12)
            .left = 1440
            .top = 468
        End With

        ' 住所 is split by position: characters 1–15 on the first line and 16–45 on the second. For
        ' example, a 20-character address gives 15 then 5, and characters past 45 are not printed.
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = Left(住所, 15)
            .Text2 = Mid(住所, 16, 30)
            .left = 1250
            .top = 515
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = tel
            .left = 1340
            .top = 578
        End With

        ' These six lines draw bracket marks around the facility details. Each side has a vertical
        ' stroke from y=415 to 615 with 15-wide ticks at both ends, at x=1235 on the left and
        ' x=1770 on the right.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .AttrLine = True
            .left = 1235
            .top = 415
            .height = 200
            .width = 0
        End With

        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .AttrLine = True
            .left = 1235
            .top = 415
            .height = 0
            .width = 15
        End With

        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .AttrLine = True
            .left = 1235
            .top = 615
            .height = 0
            .width = 15
        End With

        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .AttrLine = True
            .left = 1770
            .top = 415
            .height = 200
            .width = 0
        End With

        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .AttrLine = True
            .left = 1755
            .top = 415
            .height = 0
            .width = 15
        End With

        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .AttrLine = True
            .left = 1755
            .top = 615
            .height = 0
            .width = 15
        End With

        ' Vertical divider at x=900 between other services and その他 inside the top frame.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .AttrLine = True
            .left = 900
            .top = 0
            .height = 400
            .width = 0
        End With


        ' Frame for 制度利用状況 starting at y=660, 950 + 850 = 1800 wide.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .NoFrame = False
            .left = 0
            .top = 660
            .height = 500
            .width = 950

        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右, 1)
        With pCell
            .width = 850
        End With

        ' Grey side labels: the first matches the 直近の入所 frame (top 400, height 230), and the copy
        ' matches the 制度利用状況 frame (top 660, height 500).
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .NoFrame = False
            .left = 0
            .top = 400
            .height = 230
            .width = 80
            .BackColor = grayColor
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .top = 660
            .height = 500

        End With

        ' Vertical heading written one character per cell, each copied downward from the previous
        ' one.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = True
            .Text1 = "直"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .NoFrame = True
            .left = 30
            .top = 410
            .height = 25
            .width = 30

        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "近"
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "の"
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "入"
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "所"
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "・"
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "入"
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "院"
        End With

        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = True
            .Text1 = "制"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .NoFrame = True
            .left = 30
            .top = 830
            .height = 30
            .width = 30
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "度"
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "利"
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "用"
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "状"
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "況"
        End With

        ' 年金 heading and the three pension rows at x=170.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = True
            .Text1 = "年"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .NoFrame = True
            .left = 120
            .top = 700
            .height = 30
            .width = 30
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "金"
        End With

        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "老齢関係→　"
            If 老齢 = "" Then
                .Text1 = "□" + .Text1 + "(　　　　　　　　　　)"
            Else
                .Text1 = "■" + .Text1 + "(" + Left(老齢, 12) + ")"
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = 170
            .top = 665
            .height = 45
            .width = 400
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "障害関係→　"
            If 障害 = "" Then
                .Text1 = "□" + .Text1 + "(　　　　　　　　　　)"
            Else
                .Text1 = "■" + .Text1 + "(" + Left(障害, 12) + ")"

            End If

        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "遺族・寡婦→　"
            If 遺族 = "" Then
                .Text1 = "□" + .Text1 + "(　　　　　　　　　　)"
            Else
                .Text1 = "■" + .Text1 + "(" + Left(遺族, 12) + ")"
            End If

        End With

        ' Bracket beside the pension rows: a vertical stroke at x=160 from 675 to 785 with ticks
        ' at both ends.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .AttrLine = True
            .left = 160
            .top = 675
            .height = 110
            .width = 0
        End With

        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .AttrLine = True
            .left = 160
            .top = 675
            .height = 0
            .width = 15
        End With

        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .AttrLine = True
            .left = 160
            .top = 785
            .height = 0
            .width = 15
        End With

        ' Boolean rows at x=90 from y=795 print ■ or □ directly from each flag.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "恩給"
            If 恩給 Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = 90
            .top = 795
            .height = 45
            .width = 900
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "特別障害者手当"
            If 特別障害者手当 Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1

            End If
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "生活保護"
            If 生活保護 Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1

            End If
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "生活福祉資金貸付"
            If 生活福祉資金貸付 Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1

            End If
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "高齢者住宅整備資金貸付"
            If 高齢者住宅整備資金貸付 Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1

            End If
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "日常生活自立支援事業（地域福祉権利擁護事業）"
            If 地域福祉権利擁護事業 Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1

            End If
        End With

        ' Checked for any value except empty and "なし". The three type boxes below check only on
        ' exactly "後見", "保佐" or "補助", so "あり" checks this box but none of the three.
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "成年後見制度⇒"

            If 成年後見人制度 <> "" And 成年後見人制度 <> "なし" Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1
            End If
        End With
        ' The guardian's name appears only when both 後見人等 and 成年後見人制度 are non-empty. A 成年後見人制度
        ' value of "なし" still lets the name print. The row is indented to x=300.
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            If 後見人等 = "" Or 成年後見人制度 = "" Then
                .Text1 = "成年後見人等（　　　　　　　　　）"
            Else
                .Text1 = "成年後見人等（" + 後見人等 + "）"

            End If
            .left = 300
        End With

        ' Type boxes start at x=350, each copied to the right of the previous one.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "後見"
            If 成年後見人制度 = "後見" Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1

            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = 350
            .top = 1070
            .height = 40
            .width = 100
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右, 1)
        With pCell
            .Text1 = "保佐"
            If 成年後見人制度 = "保佐" Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1

            End If
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右, 1)
        With pCell
            .Text1 = "補助"
            If 成年後見人制度 = "補助" Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1

            End If
        End With


        ' 健康保険 heading at x=1000, one character per cell.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = True
            .Text1 = "健"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .NoFrame = True
            .left = 1000
            .top = 700
            .height = 30
            .width = 20
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "康"
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "保"
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "険"
        End With

        ' xLine and yLine record this bracket's position, and the insurance rows and the 老人保健事業
        ' rows below are laid out from them.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .AttrLine = True
            .left = 1040
            xLine = .left
            .top = 675
            yLine = .top
            .height = 160
            .width = 0
        End With

        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .AttrLine = True
            .left = xLine
            .top = yLine
            .height = 0
            .width = 15
        End With

        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .AttrLine = True
            .left = xLine
            .top = yLine + 160
            .height = 0
            .width = 15
        End With

        ' The left column uses flags 0–3, starting at xLine + 10 and 10 above the bracket top.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "国保"
            If 健康保険_0 Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = xLine + 10
            .top = yLine - 10
            .height = 45
            .width = 400
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "組合健保"
            If 健康保険_1 Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1
            End If
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "国公共済"
            If 健康保険_2 Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1
            End If
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "私立学校共済"
            If 健康保険_3 Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1
            End If
        End With

        ' The fifth row moves to x=960. It takes its box from 健康保険_7 and shows the 労災保険 text in
        ' the parentheses.
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .left = 960
            Dim 色 As String
            If 健康保険_7 Then
                色 = "■"
            Else
                色 = "□"
            End If
            If 労災保険 = "" Then
                .Text1 = 色 + "労災保険→（　　　　　　　　）"
            Else
                .Text1 = 色 + "労災保険→（" + 労災保険 + "）"
            End If


        End With

        ' The right column at xLine + 300 uses flags 4, 5, 6 and 8, in that order.
        pCell = New c印刷_Cell
        pdList.Add(pCell)

        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "協会けんぽ（旧・政管健保）"
            If 健康保険_4 Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = xLine + 300
            .top = yLine - 10
            .height = 45
            .width = 400
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "日雇い"
            If 健康保険_5 Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1
            End If
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "地方共済"
            If 健康保険_6 Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1
            End If
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "船員"
            If 健康保険_8 Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1
            End If
        End With

        ' 老人保健事業 heading at x=1000, top 930.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = True
            .Text1 = "老"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .NoFrame = True
            .left = 1000
            .top = 930
            .height = 30
            .width = 20
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "人"
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "保"
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "険"
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "事"
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "業"
        End With

        ' Second bracket from y=900 to 1150. xLine2 equals xLine (1040), so the rows placed from
        ' xLine below still line up with it.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .AttrLine = True
            .left = 1040
            xLine2 = .left
            .top = 900
            yLine2 = .top
            .height = 250
            .width = 0
        End With

        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .AttrLine = True
            .left = xLine2
            .top = yLine2
            .height = 0
            .width = 15
        End With

        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .AttrLine = True
            .left = xLine2
            .top = yLine2 + 250
            .height = 0
            .width = 15
        End With

        ' Rows start at yLine2 - 10 + 45 = 935, one row below the bracket top; the left column
        ' holds the first three flags.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "健康手帳の交付"
            If 健康手帳の交付 Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = xLine + 10
            .top = yLine2 - 10 + 45
            .height = 45
            .width = 400
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "健康診査"
            If 健康診査 Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1
            End If
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "健康教育"
            If 健康教育 Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1
            End If
        End With

        ' Right column at xLine + 300 = 1340 for the remaining three flags.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "訪問指導"
            If 訪問指導 Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = xLine + 300
            .top = yLine2 - 10 + 45
            .height = 45
            .width = 400
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "健康相談"
            If 健康相談 Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1
            End If
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "機能訓練"
            If 機能訓練 Then
                .Text1 = "■" + .Text1
            Else
                .Text1 = "□" + .Text1
            End If
        End With

    End Sub

End Class
