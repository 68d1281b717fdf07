''' <summary>
''' Holds one assessment-guideline record for family composition and informal support, and lays that
''' record out as print cells for its sheet. The record carries a family diagram, free-text family
''' composition, five fixed member rows and four informal-support texts. When a record is first
''' created from a parent guideline record, SetParamaterTo関連データAt新規作成時 copies the user key, name and
''' sequence number and seeds the diagram from cached user info. Printガイドライン then builds the page
''' top to bottom in a fresh cell list. Each block's top is derived from the block above it, and
''' every row of columns spans the same width of 1800.
''' </summary>
Public Class cデータ_ガイドライン02_家族状況
    Inherits Abstractデータ_アセスメント_ガイドライン
    Implements Iデータ_計画書系_新規_複写_関連データ有

    ''' <summary>
    ''' Filled from the cached user info when the record is created, and handed to PrintCell家族図 to
    ''' be drawn inside the 750-wide diagram frame.
    ''' </summary>
    Public 家族図 As String

    Public 家族構成 As String

    ''' <summary>
    ''' Suffixes 0 to 4 are the five member rows, printed top to bottom in that order; every
    ''' per-member field below follows the same numbering.
    ''' </summary>
    Public 氏名_0 As String

    Public 氏名_1 As String

    Public 氏名_2 As String

    Public 氏名_3 As String

    Public 氏名_4 As String

    ''' <summary>
    ''' Only the exact value "介護者" marks the matching row's name with ※; any other value, empty
    ''' included, gets a full-width space.
    ''' </summary>
    Public 介護者_0 As String

    Public 介護者_1 As String

    Public 介護者_2 As String

    Public 介護者_3 As String

    Public 介護者_4 As String

    ''' <summary>
    ''' Only the first character is printed.
    ''' </summary>
    Public 性別_0 As String

    Public 性別_1 As String

    Public 性別_2 As String

    Public 性別_3 As String

    Public 性別_4 As String

    ''' <summary>
    ''' Printed wrapped at 6 per line, with at most two lines per row.
    ''' </summary>
    Public 続柄_0 As String

    Public 続柄_1 As String

    Public 続柄_2 As String

    Public 続柄_3 As String

    Public 続柄_4 As String

    ''' <summary>
    ''' Only the first character is printed.
    ''' </summary>
    Public 同別居_0 As String

    Public 同別居_1 As String

    Public 同別居_2 As String

    Public 同別居_3 As String

    Public 同別居_4 As String

    ''' <summary>
    ''' Only the first character is printed.
    ''' </summary>
    Public 職の有無_0 As String

    Public 職の有無_1 As String

    Public 職の有無_2 As String

    Public 職の有無_3 As String

    Public 職の有無_4 As String

    ''' <summary>
    ''' Only the first 8 characters are printed.
    ''' </summary>
    Public 健康状態等_0 As String

    Public 健康状態等_1 As String

    Public 健康状態等_2 As String

    Public 健康状態等_3 As String

    Public 健康状態等_4 As String

    ''' <summary>
    ''' Printガイドライン does not read the birth-date fields.
    ''' </summary>
    Public 生年月日_0 As System.DateTime

    Public 生年月日_1 As System.DateTime

    Public 生年月日_2 As System.DateTime

    Public 生年月日_3 As System.DateTime

    Public 生年月日_4 As System.DateTime

    ''' <summary>
    ''' Only the first 15 characters are printed, in the member table's last column.
    ''' </summary>
    Public 特記事項_0 As String

    Public 特記事項_1 As String

    Public 特記事項_2 As String

    Public 特記事項_3 As String

    Public 特記事項_4 As String

    ''' <summary>
    ''' Printed wrapped at 7 per line, with up to 14 lines in the narrow first informal-support
    ''' column.
    ''' </summary>
    Public 支援提供者 As String

    ''' <summary>
    ''' Printed wrapped at 20 per line, with up to 14 lines in the second informal-support column.
    ''' </summary>
    Public 活用 As String

    ''' <summary>
    ''' Printed wrapped at 20 per line, with up to 14 lines in the third informal-support column.
    ''' </summary>
    Public 受けたい As String

    ''' <summary>
    ''' Printed wrapped at 7 per line, with up to 14 lines in the last informal-support column.
    ''' </summary>
    Public インフォーマル特記 As String

    ''' <summary>
    ''' Returns a new empty record of this same class, built through the parameterless constructor
    ''' and so tied to the same table name.
    ''' </summary>
    Public Overloads Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        Return New cデータ_ガイドライン02_家族状況
    End Function

    ''' <summary>
    ''' Runs when a new record is created under a parent guideline record, so that this page starts
    ''' out with the parent's identity and the user's current family diagram.
    ''' </summary>
    Public Sub SetParamaterTo関連データAt新規作成時(ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時
        ' The assignment narrows to cデータ_ガイドライン00_基準, so a parent of any other type fails at run
        ' time here, before any field is copied.
        Dim oParent As cデータ_ガイドライン00_基準 = ParentData

        ' The diagram lookup below uses the same parent key as this field, so the seeded diagram
        ' belongs to the parent's user.
        FK_利用者 = oParent.FK_利用者
        氏名 = oParent.氏名
        登録seq番号 = oParent.登録seq番号
        家族図 = mCashManager.Get利用者情報(oParent.FK_利用者).家族図

        ' Clears only the local reference; the caller's parent object is untouched.
        oParent = Nothing
    End Sub

    ''' <summary>
    ''' Returns the runtime type rather than a fixed type, so a subclass reports itself.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public Sub New()
        ' The default record is bound to this table name, with no item list passed to the base.
        Me.New(Nothing, "T_アセスメント_ガイドライン02_家族状況")
    End Sub

    ''' <summary>
    ''' Passes the item list and table name straight to the base class.
    ''' </summary>
    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
    End Sub

    ''' <summary>
    ''' ガイドラインページ印刷用libraryを呼び出す
    ''' </summary>
    Public Overrides Sub Printガイドライン(ByRef pdList As System.Collections.Generic.List(Of c印刷_Cell), printWidth As Short, grayColor As System.Drawing.Color, arg基準データ As cデータ_ガイドライン00_基準, argデータ_認定調査 As cデータ_利用者情報_認定調査票)
        ' The caller's list is replaced rather than appended to, so the finished page reaches the
        ' caller only through this ByRef argument.
        pdList = New List(Of c印刷_Cell)

        ' Reused by the relationship loop further down to hold each member's wrapped lines.
        Dim tate_splited_aranged As String() = New String(0) {}

        'タイトル
        Dim 印刷セル As New c印刷_Cell
        ' A bordered black block, 150 wide, that the white "2" cell below is drawn over.
        pdList.Add(印刷セル)
        With 印刷セル
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
            .NoFrame = False
            .BackColor = Color.Black
            .left = 0
            .top = 0
            .height = 50
            .width = 150
        End With

        印刷セル = New c印刷_Cell
        pdList.Add(印刷セル)
        With 印刷セル
            .Text1 = "2"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .FontColor = Color.White
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
            .NoFrame = True
            .left = 100
            .top = 0
            .height = 50
            .width = 150
        End With

        印刷セル = New c印刷_Cell
        ' Height 0 with top alignment leaves the title hanging from y 48, to the right of the
        ' black block.
        pdList.Add(印刷セル)
        With 印刷セル
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .Text1 = "家族状況とインフォーマルな支援の状況"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.Top_
            .NoFrame = True
            .left = 150
            .top = 48
            .height = 0
        End With

        印刷セル = New c印刷_Cell
        pdList.Add(印刷セル)
        With 印刷セル
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = True
            .Text1 = "■家族構成と介護状況"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
            .NoFrame = True
            .left = 0
            .top = 60
            .height = 50
        End With

        ' The header's top is saved so the diagram frame can be placed exactly one header height
        ' (60) below it.
        Dim tate_top As Integer
        印刷セル = New c印刷_Cell
        pdList.Add(印刷セル)
        With 印刷セル
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = True
            .Text1 = "家族構成図"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Center
            .NoFrame = False
            .left = 0
            .top = 120
            tate_top = .top
            .height = 60
            .width = 750
            .BackColor = grayColor
        End With

        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        印刷セル.Text1 = "家族の介護状況・問題点"
        印刷セル.width = 1050

        Dim yoko_top As Integer
        印刷セル = New c印刷_Cell
        pdList.Add(印刷セル)
        With 印刷セル
            .NoFrame = False
            .left = 0
            ' 120 + 60 gives 180, and that becomes yoko_top for the diagram frame and for the
            ' composition text beside it.
            .top = tate_top + 60
            yoko_top = .top
            .height = 800
            .width = 750
        End With

        ' Draws the stored diagram from yoko_top; the three numeric arguments are passed through
        ' unchanged.
        PrintCell家族図(pdList, 家族図, yoko_top, 10, 8, 36)

        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        印刷セル.width = 1050

        '家族構成
        Dim kazokuArray As String() = New String(0) {}
        ' The wrap width of 35 is in proportion to the 1050-wide box; MakeSentence widths
        ' elsewhere shrink with their columns (20 for 630, 7 for 260 and 280).
        kazokuArray = m印刷処理.MakeSentence(家族構成, 35, vbCrLf, False)
        ReDim Preserve kazokuArray(19)

        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.上, 1)
        ' The copy is used only to clone a cell; its top and left are overwritten below, so the
        ' copy direction does not decide where it lands.
        With 印刷セル
            .Fontsize = 8
            .FontName = "ＭＳ ゴシック"
            .FontBold = False
            .NoFrame = True
            .Text1 = kazokuArray(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
            .height = 40

            ' The first line sits at 180 + 20 = 200, 770 is 20 inside the box's left edge at 750,
            ' and 19 lines of 40 end at 960, before the frame bottom at 980.
            .top = yoko_top + 20
            .left = 770

        End With

        ' Each copy is one 40-high row below the last and takes the next wrapped line, up to 19.
        For ii As Integer = 2 To 19
            印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            印刷セル.Text1 = kazokuArray(ii)

        Next

        印刷セル = New c印刷_Cell
        ' A dotted rule of zero height; 770 + 1010 = 1780 keeps it 20 inside both sides of the 750
        ' to 1800 box.
        pdList.Add(印刷セル)
        With 印刷セル
            .AttrLineDot = True
            .FrameBold = 1
            .height = 0
            .BackColor = grayColor
            .left = 770
            .width = 1010
            ' The 240 here is fixed rather than taken from yoko_top (it equals 180 + 60), so
            ' moving the blocks above means changing it by hand.
            .top = 240

        End With

        ' The rules go from 240 to 240 + 18 × 40 = 960, one every 40, which matches the height of
        ' the composition lines.
        For i As Integer = 0 To 18
            印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            印刷セル.top = 240 + 40 * i
        Next

        Dim tate_top2 As Integer
        印刷セル = New c印刷_Cell
        pdList.Add(印刷セル)
        With 印刷セル
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = True
            .Text1 = "氏名／主たる介護者には※"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Center
            .NoFrame = False
            .left = 0
            ' 180 + 800 = 980 is the bottom of the diagram frame, so the member table header
            ' starts right under it; the header widths that follow add up to 1800.
            .top = yoko_top + 800
            tate_top2 = .top
            .height = 60
            .width = 500
            .BackColor = grayColor
        End With

        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        印刷セル.Text1 = "続柄"
        印刷セル.width = 250

        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        印刷セル.Text1 = "同別居"
        印刷セル.width = 130

        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        印刷セル.Text1 = "職の有無"
        印刷セル.width = 140

        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        印刷セル.Text1 = "健康状態等"
        印刷セル.width = 260

        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        印刷セル.Text1 = "特記事項"
        印刷セル.width = 520

        印刷セル = New c印刷_Cell
        pdList.Add(印刷セル)
        With 印刷セル
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .FontBold = False
            .Text1 = "女性＝○、男性＝□　横に分かれば年齢を記載"
            .Text2 = "本人＝◎、回"
            .Text3 = "死亡＝●、■　　同居＝〇で囲む"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
            .NoFrame = True
            .left = 10
            ' 980 - 50 = 930 puts the three legend lines inside the bottom of the diagram frame.
            .top = tate_top2 - 50
        End With

        印刷セル = New c印刷_Cell
        ' These five bordered 500 × 60 boxes are the name column; the unframed text cells below
        ' are drawn over them.
        pdList.Add(印刷セル)
        With 印刷セル
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Center
            .NoFrame = False
            .left = 0
            .top = tate_top2 + 60
            .height = 60
            .width = 500
        End With

        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

        印刷セル = New c印刷_Cell
        ' Text is 370 wide, so the name stops short of the sex mark placed at 470 in the same
        ' column.
        pdList.Add(印刷セル)
        With 印刷セル
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = 氏名_0
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
            .NoFrame = True
            .left = 0
            .top = tate_top2 + 60
            .height = 60
            .width = 370

            ' The full-width space in the other branch keeps unmarked names in line with names
            ' that carry ※.
            If 介護者_0 = "介護者" Then
                .Text1 = "※" & 氏名_0
            Else
                .Text1 = "　" & 氏名_0
            End If

        End With

        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        If 介護者_1 = "介護者" Then
            印刷セル.Text1 = "※" & 氏名_1
        Else
            印刷セル.Text1 = "　" & 氏名_1
        End If

        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        If 介護者_2 = "介護者" Then
            印刷セル.Text1 = "※" & 氏名_2
        Else
            印刷セル.Text1 = "　" & 氏名_2
        End If

        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        If 介護者_3 = "介護者" Then
            印刷セル.Text1 = "※" & 氏名_3
        Else
            印刷セル.Text1 = "　" & 氏名_3
        End If

        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        If 介護者_4 = "介護者" Then
            印刷セル.Text1 = "※" & 氏名_4
        Else
            印刷セル.Text1 = "　" & 氏名_4
        End If

        印刷セル = New c印刷_Cell
        pdList.Add(印刷セル)
        With 印刷セル
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = False
            ' Left tolerates text shorter than 1, so an empty sex value prints nothing.
            .Text1 = Left(性別_0, 1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Center
            .NoFrame = True
            .left = 470
            .top = tate_top2 + 60
            .height = 60
        End With

        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        印刷セル.Text1 = Left(性別_1, 1)
        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        印刷セル.Text1 = Left(性別_2, 1)
        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        印刷セル.Text1 = Left(性別_3, 1)
        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        印刷セル.Text1 = Left(性別_4, 1)

        '縦に書けばよいみたい
        Dim tate_aranged As String() = New String() {続柄_0, 続柄_1, 続柄_2, 続柄_3, 続柄_4}
        ' Each member's relationship is wrapped separately, and every row after the first is a
        ' downward copy of the bordered 250-wide cell.
        For i = 0 To tate_aranged.Length - 1
            tate_splited_aranged = m印刷処理.MakeSentence(tate_aranged(i), 6, vbCrLf, False)
            ' Keeps slots 1 and 2 for Text1 and Text2, so short text cannot fail on the index and
            ' a third line or more is dropped.
            ReDim Preserve tate_splited_aranged(2)
            ' Only the first pass builds a cell from scratch; this is why the loop must start at
            ' 0.
            If i = 0 Then
                印刷セル = New c印刷_Cell
                pdList.Add(印刷セル)
                With 印刷セル
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 8
                    .FontBold = False
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Center
                    .NoFrame = False
                    .left = 500
                    .top = tate_top2 + 60
                    .height = 60
                    .width = 250
                End With

            Else
                印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            End If

            印刷セル.Text1 = tate_splited_aranged(1)
            印刷セル.Text2 = tate_splited_aranged(2)

        Next

        印刷セル = New c印刷_Cell
        ' Columns from here on have their own borders, placed at the running sums of the header
        ' widths: 750, 880, 1020 and 1280.
        pdList.Add(印刷セル)
        With 印刷セル
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = False
            .Text1 = Left(同別居_0, 1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Center
            .NoFrame = False
            .left = 750
            .top = tate_top2 + 60
            .height = 60
            .width = 130
        End With
        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        印刷セル.Text1 = Left(同別居_1, 1)
        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        印刷セル.Text1 = Left(同別居_2, 1)
        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        印刷セル.Text1 = Left(同別居_3, 1)
        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        印刷セル.Text1 = Left(同別居_4, 1)

        印刷セル = New c印刷_Cell
        pdList.Add(印刷セル)
        With 印刷セル
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = False
            .Text1 = Left(職の有無_0, 1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Center
            .NoFrame = False
            .left = 880
            .top = tate_top2 + 60
            .height = 60
            .width = 140
        End With

        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        印刷セル.Text1 = Left(職の有無_1, 1)
        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        印刷セル.Text1 = Left(職の有無_2, 1)
        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        印刷セル.Text1 = Left(職の有無_3, 1)
        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        印刷セル.Text1 = Left(職の有無_4, 1)

        印刷セル = New c印刷_Cell
        pdList.Add(印刷セル)
        With 印刷セル
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = False
            ' The cut to 8 characters keeps the text within the 260-wide column on one line.
            .Text1 = Left(健康状態等_0, 8)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Center
            .NoFrame = False
            .left = 1020
            .top = tate_top2 + 60
            .height = 60
            .width = 260
        End With

        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        印刷セル.Text1 = Left(健康状態等_1, 8)
        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        印刷セル.Text1 = Left(健康状態等_2, 8)
        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        印刷セル.Text1 = Left(健康状態等_3, 8)
        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        印刷セル.Text1 = Left(健康状態等_4, 8)

        印刷セル = New c印刷_Cell
        pdList.Add(印刷セル)
        With 印刷セル
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = False
            ' The cut to 15 characters keeps the text within the 520-wide column on one line.
            .Text1 = Left(特記事項_0, 15)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Center
            .NoFrame = False
            .left = 1280
            .top = tate_top2 + 60
            .height = 60
            .width = 520
        End With

        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        印刷セル.Text1 = Left(特記事項_1, 15)
        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        印刷セル.Text1 = Left(特記事項_2, 15)
        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        印刷セル.Text1 = Left(特記事項_3, 15)
        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        印刷セル.Text1 = Left(特記事項_4, 15)

        'インフォーマル
        Dim yoko_top2 As Integer
        印刷セル = New c印刷_Cell
        pdList.Add(印刷セル)
        With 印刷セル
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = True
            .Text1 = "■インフォーマルな支援活用状況"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
            .NoFrame = True
            .left = 0
            ' Five rows of 60 end at 1040 + 300 = 1340, so 980 + 370 = 1350 starts the section
            ' just below them; the headers then sit at 1350 + 70 = 1420.
            .top = tate_top2 + 370
            .height = 60
            ' yoko_top2 anchors the whole informal-support block: headers, frames, text and rules.
            yoko_top2 = .top + 70
            .width = 600
        End With

        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        印刷セル.Fontsize = 8
        印刷セル.FontBold = False
        印刷セル.width = 650
        印刷セル.Text1 = "(親戚・近隣・友人・同僚・ボランティア・地域の団体等)"

        印刷セル = New c印刷_Cell
        ' The four column widths, 260 + 630 + 630 + 280, add up to 1800, the same as the table
        ' above.
        pdList.Add(印刷セル)
        With 印刷セル
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = True
            .Text1 = "支援提供者"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Center
            .NoFrame = False
            .left = 0
            .top = yoko_top2
            .height = 60
            .width = 260
            .BackColor = grayColor
        End With

        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        印刷セル.Text1 = "活用している支援内容"
        印刷セル.width = 630

        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        印刷セル.Text1 = "受けたい支援／必要と思われる支援"
        印刷セル.width = 630

        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        印刷セル.Text1 = "特記事項"
        印刷セル.width = 280

        印刷セル = New c印刷_Cell
        pdList.Add(印刷セル)
        With 印刷セル
            .NoFrame = False
            .left = 0
            .top = yoko_top2 + 60
            ' The frames run 580 down from yoko_top2 + 60, and all text and rules for this block
            ' have to fit inside that height.
            .height = 580
            .width = 260
        End With

        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        印刷セル.width = 630
        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        印刷セル.width = 630
        印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        印刷セル.width = 280

        '支援提供
        Dim tate_secondaryPart As String() = New String(0) {}

        tate_secondaryPart = m印刷処理.MakeSentence(支援提供者, 7, vbCrLf, False)
        ReDim Preserve tate_secondaryPart(14)

        印刷セル = New c印刷_Cell
        With 印刷セル
            .Fontsize = 8
            .FontName = "ＭＳ ゴシック"
            .FontBold = False
            .NoFrame = True
            .Text1 = tate_secondaryPart(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
            .height = 40

            ' The left offsets of 20, 280, 910 and 1540 used for this block are each 20 inside
            ' their column's left edge.
            .top = yoko_top2 + 40
            .left = 20

        End With

        For i = 1 To 14

            印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            印刷セル.Text1 = tate_secondaryPart(i)

        Next

        '活用
        Dim tate_katsuyouPart As String() = New String(0) {}
        ' Same pattern as the provider column, with a wider wrap for the 630-wide column.
        tate_katsuyouPart = m印刷処理.MakeSentence(活用, 20, vbCrLf, False)
        ReDim Preserve tate_katsuyouPart(14)

        印刷セル = New c印刷_Cell
        ' Not added to pdList either; it serves only as the source for the copies.
        With 印刷セル
            .Fontsize = 8
            .FontName = "ＭＳ ゴシック"
            .FontBold = False
            .NoFrame = True
            .Text1 = tate_katsuyouPart(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
            .height = 40

            .top = yoko_top2 + 40
            .left = 280
        End With


        For i = 1 To 14

            印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            印刷セル.Text1 = tate_katsuyouPart(i)

        Next

        '受けたい
        Dim tate_uketaiPart As String() = New String(0) {}
        ' Same pattern as the column before, for the 630-wide column that starts at 890.
        tate_uketaiPart = m印刷処理.MakeSentence(受けたい, 20, vbCrLf, False)
        ReDim Preserve tate_uketaiPart(14)

        印刷セル = New c印刷_Cell
        With 印刷セル
            .Fontsize = 8
            .FontName = "ＭＳ ゴシック"
            .FontBold = False
            .NoFrame = True
            .Text1 = tate_uketaiPart(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
            .height = 40

            .top = yoko_top2 + 40
            .left = 910
        End With


        For i = 1 To 14

            印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            印刷セル.Text1 = tate_uketaiPart(i)

        Next

        '特記
        Dim tate_tokkiPart As String() = New String(0) {}
        ' The same narrow wrap as the provider column, since this column is only 280 wide.
        tate_tokkiPart = m印刷処理.MakeSentence(インフォーマル特記, 7, vbCrLf, False)
        ReDim Preserve tate_tokkiPart(14)

        印刷セル = New c印刷_Cell
        With 印刷セル
            .Fontsize = 8
            .FontName = "ＭＳ ゴシック"
            .FontBold = False
            .NoFrame = True
            .Text1 = tate_tokkiPart(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
            .height = 40

            .top = yoko_top2 + 40
            .left = 1540
        End With

        For i = 1 To 14
            印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            印刷セル.Text1 = tate_tokkiPart(i)
        Next

        印刷セル = New c印刷_Cell
        ' Four sets of dotted rules follow, one per column; each starts 20 inside its column and
        ' ends 20 before the next edge (240, 870, 1500, 1780).
        pdList.Add(印刷セル)
        With 印刷セル
            .AttrLineDot = True
            .FrameBold = 1
            .height = 0
            .BackColor = grayColor
            .left = 20
            .width = 220
            ' The rules run from yoko_top2 + 120 to yoko_top2 + 600, one every 40, within the
            ' frame that ends at yoko_top2 + 640.
            .top = yoko_top2 + 120
        End With
        ' Thirteen copies (i from 0 to 12), with each top set outright rather than left to the
        ' copy direction.
        For i As Integer = 0 To 12
            印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            印刷セル.top = yoko_top2 + 120 + 40 * i
        Next

        印刷セル = New c印刷_Cell
        pdList.Add(印刷セル)
        With 印刷セル
            .AttrLineDot = True
            .FrameBold = 1
            .height = 0
            .BackColor = grayColor
            .left = 280
            .width = 590
            .top = yoko_top2 + 120
        End With
        For i As Integer = 0 To 12
            印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            印刷セル.top = yoko_top2 + 120 + 40 * i
        Next

        印刷セル = New c印刷_Cell
        ' 910 + 590 = 1500, 20 short of the last column's edge at 1520.
        pdList.Add(印刷セル)
        With 印刷セル
            .AttrLineDot = True
            .FrameBold = 1
            .height = 0
            .BackColor = grayColor
            .left = 910
            .width = 590
            .top = yoko_top2 + 120
        End With
        For i As Integer = 0 To 12
            印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            印刷セル.top = yoko_top2 + 120 + 40 * i
        Next

        印刷セル = New c印刷_Cell
        pdList.Add(印刷セル)
        With 印刷セル
            .AttrLineDot = True
            .FrameBold = 1
            .height = 0
            .BackColor = grayColor
            .left = 1540
            .width = 240
            .top = yoko_top2 + 120
        End With
        ' Same spacing as the other three sets, so rows line up across all four columns.
        For i As Integer = 0 To 12
            印刷セル = 印刷セル.CellCopy(印刷セル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            印刷セル.top = yoko_top2 + 120 + 40 * i
        Next

    End Sub

End Class
