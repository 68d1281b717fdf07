' Holds the fields of a guideline face-sheet assessment record and lays that record out as one
' printed page. Createデータインスタンス and SetParamaterTo関連データAt新規作成時 serve the new-record path: a fresh
' instance tied to the T_アセスメント_ガイドライン01_フェイスシート table is created, then the user key, name and
' registration sequence are copied onto it from the parent 基準 record. Printガイドライン reads the public
' fields and turns each label, value, check box, circle and rule into a c印刷_Cell in pdList, then
' queues pdList as one page on m印刷処理.PrintDataListOfList. Many cells are made with CellCopy from
' whichever cell a cursor variable last pointed to, and only a few properties are changed
' afterwards, so the order of statements in that method matters.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports FCLib
Public Class cデータ_ガイドライン01_フェースシート
	Inherits Abstractデータ_アセスメント_ガイドライン
    Implements Iデータ_計画書系_新規_複写_関連データ有


    '連絡先住所_郵便番号
    Public 連絡先住所_郵便番号 As String

    '連絡先住所_都道府県
    Public 連絡先住所_都道府県 As String

    '連絡先住所_市区町村
    Public 連絡先住所_市区町村 As String


    '相談者住所_郵便番号
    Public 相談者住所_郵便番号 As String

    '相談者住所_都道府県
    Public 相談者住所_都道府県 As String

    '相談者住所_市区町村
    Public 相談者住所_市区町村 As String


    '本人住所_都道府県
    Public 本人住所_都道府県 As String

    '本人住所_市区町村
    Public 本人住所_市区町村 As String


    '受付日
    Public 受付日 As Date


    '契機
    Public 契機 As String

    '契機_その他
    Public 契機_その他 As String

    '実施日
    Public アセスメント実施日 As Date


    '本人_姓カナ
    Public 本人_姓_カナ As String

    '本人_姓
    Public 本人_姓 As String

    '本人_名_カナ
    Public 本人_名_カナ As String

    '本人_名
    Public 本人_名 As String

    '本人_性別
    Public 本人_性別 As String

    '本人_生年月日
    Public 本人_生年月日 As Date

    '本人_郵便番号
    Public 本人_郵便番号 As String

    '本人_住所1
    Public 本人_住所1 As String

    '本人_住所2
    Public 本人_住所2 As String

    '本人_TEL
    Public 本人_TEL As String

    '連絡先_本人との続柄
    Public 連絡先_本人との続柄 As String

    '連絡先_氏名
    Public 連絡先_氏名 As String

    '連絡先_性別
    Public 連絡先_性別 As String

    '連絡先_生年月日
    Public 連絡先_生年月日 As Date

    '連絡先_住所
    Public 連絡先_住所 As String

    '連絡先_TEL
    Public 連絡先_TEL As String

    '相談者_本人との続柄
    Public 相談者_本人との続柄 As String

    '相談者_氏名
    Public 相談者_氏名 As String

    '相談者_性別
    Public 相談者_性別 As String

    '相談者_生年月日
    Public 相談者_生年月日 As Date

    '相談者_住所
    Public 相談者_住所 As String

    '相談者_TEL
    Public 相談者_TEL As String

    '相談経路
    Public 相談経路 As String


    '居宅サービス計画受付日
    Public 居宅サービス計画受付日 As Date

    '支援費制度_有無
    Public 支援費制度_有無 As String

    '障害程度区分
    Public 障害程度区分 As String

    '相談内容
    Public 相談内容 As String

    'これまでの生活の経緯
    Public これまでの生活の経緯 As String

    '相談受付者_担当者ID
    Public 相談受付者_担当者ID As String


    '高額介護サービス費_段階
    Public 高額介護 As String

    '要介護認定_済
    Public 要介護認定_済 As String

    '要介護認定_未
    Public 要介護認定_未 As String

    '要介護認定_見込み
    Public 要介護認定_見込み As String

    ''' <summary>
    ''' Printing acts on only two values here. "済" sends 要介護認定_区分 to the 済 row of care-level circles
    ''' and "未" sends it to the 未（見込み） row. Any other value, including an empty one, leaves both
    ''' rows uncircled.
    ''' </summary>
    Public 要介護認定 As String


    '要介護認定_区分
    Public 要介護認定_区分 As String

    '要介護認定_認定日
    Public 要介護認定_認定日 As Date

    '身障手帳_有無
    Public 身障手帳_有無 As String

    '身障手帳_年月日 20130801
    Public 身障手帳_年月日 As Date

    '身障手帳_種
    Public 身障手帳_種 As String

    '身障手帳_等級
    Public 身障手帳_等級 As String

    '身障手帳_障害名等
    Public 身障手帳_障害名等 As String

    '療育手帳_有無
    Public 療育手帳_有無 As String

    '療育手帳_交付年月日
    Public 療育手帳_交付年月日 As Date

    '療育手帳_等級
    Public 療育手帳_等級 As String

    ''' <summary>
    ''' Printed as free text in the 療育手帳 row. The first 15 characters go on line one and characters
    ''' 16 to 45 on line two, so a 50-character value loses its last 5 characters.
    ''' </summary>
    Public 療育手帳 As String

    '保健福祉手帳_有無
    Public 保健福祉手帳_有無 As String

    '保健福祉手帳_交付年月日
    Public 保健福祉手帳_交付年月日 As Date

    '保健福祉手帳_等級
    Public 保健福祉手帳_等級 As String

    ''' <summary>
    ''' Printed in the 精神障害者保健福祉手帳 row with the same 15 + 30 character split as 療育手帳.
    ''' </summary>
    Public 保健福祉手帳 As String

    '日常生活_寝たきり
    Public 日常生活_寝たきり As String

    '日常生活_寝たきり_年月日 20130801
    Public 日常生活_寝たきり_年月日 As Date

    '日常生活_痴呆
    Public 日常生活_痴呆 As String

    '日常生活_痴呆_年月日 20130801
    Public 日常生活_痴呆_年月日 As Date

    '障害福祉受給者証_有無
    Public 障害福祉受給者証_有無 As String

    '自立支援受給者証_有無
    Public 自立支援受給者証_有無 As String


    '寝たきり_判定者_氏名
    Public 寝たきり_判定者_氏名 As String

    '寝たきり_判定者_機関名
    Public 寝たきり_判定者_機関名 As String

    '認知症_判定者_氏名
    Public 認知症_判定者_氏名 As String

    '認知症_判定者_機関名
    Public 認知症_判定者_機関名 As String

    ''' <summary>
    ''' Read with Val when printing, so "1" to "4" fill one of the 第1–第4段階 boxes. Val reads leading
    ''' digits, so "3段階" counts as 3. An empty string or text without a leading number gives 0 and
    ''' leaves all four boxes empty.
    ''' </summary>
    Public 高額介護サービス費_段階 As String

    Public 複写フラグ As Boolean

    ''' <summary>
    ''' Builds the new instance through the parameterless constructor, so the object starts with no
    ''' item list and is tied to the T_アセスメント_ガイドライン01_フェイスシート table.
    ''' </summary>
    Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        Return New cデータ_ガイドライン01_フェースシート
    End Function
    ''' <summary>
    ''' Runs when a new face sheet is created under a parent record and copies the user key, name
    ''' and registration sequence so the new row links to the same person and registration.
    ''' DirectCast throws InvalidCastException unless ParentData is a cデータ_ガイドライン00_基準. A Nothing
    ''' parent passes the cast, then fails with NullReferenceException at the first member access.
    ''' </summary>
    Sub SetParamaterTo関連データAt新規作成時(ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時
        With DirectCast(ParentData, cデータ_ガイドライン00_基準)
            Me.FK_利用者 = .FK_利用者
            Me.氏名 = .氏名
            Me.登録seq番号 = .登録seq番号
        End With
    End Sub

    ''' <summary>
    ''' Returns the runtime type of the instance rather than a fixed type, so a derived class
    ''' reports itself.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType

    End Function

    ''' <summary>
    ''' Delegates to the two-argument constructor with no item list and the fixed table name.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, "T_アセスメント_ガイドライン01_フェイスシート")
    End Sub

    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)

        ' Passes the item list and table name unchanged to the base class; no other construction
        ' work is done here.
        MyBase.New(itemList, tblName)


    End Sub

    ''' <summary>
    ''' Builds the whole face-sheet page from absolute left/top/width/height values, with the
    ''' frame's right edge at 1770 throughout. The header uses tops 0–200, the person, contact and
    ''' consultant block 220–860, and the two free-text boxes 870–1790. The certification, handbook
    ''' and independence section starts at 1830. Nothing is returned: the cells go into pdList, and
    ''' pdList itself is queued for printing at the end.
    ''' </summary>
    Public Overrides Sub Printガイドライン(ByRef pdList As List(Of c印刷_Cell),
                                       ByVal printWidth As Short,
                                        ByVal grayColor As Color,
                                        ByVal arg基準データ As cデータ_ガイドライン00_基準,
                                        ByVal argデータ_認定調査 As cデータ_利用者情報_認定調査票)


        ' tmp_Cell is the main cursor that each CellCopy chain starts from. work_Cell is a second
        ' cursor for the places where two chains run side by side: the independence ratings and
        ' the judge and date columns. That way tmp_Cell can stay on a row caption while work_Cell
        ' moves across.
        Dim tmp_Cell As c印刷_Cell
        Dim work_Cell As c印刷_Cell
        Dim i As Integer
        Dim j As Integer


        ' field is a scratch array reused for every text wrapped by m印刷処理.MakeSentence. 相談内容arr
        ' and 生活経緯arr keep the two 20-line free-text bodies apart.
        Dim field() As String
        Dim 相談内容arr() As String
        Dim 生活経緯arr() As String


        'パラメータにない同じコントロール内では初めての設定には必ずプロパティはすべて設定

        'ページの先頭(=top=0の場所に No. 利用者名 を表示)
        ReDim field(0)

        'ボックス
        tmp_Cell = New c印刷_Cell
        ' Black filled box, 150 by 50, at the top-left corner; it is added first. The next cell
        ' writes a bold white "1" starting at left 100, over the box.
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 13 : .FontBold = True
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上
            '枠なし
            .NoFrame = False
            .BackColor = Color.Black
            .left = 0
            .top = 0
            .height = 50
            .width = 150
        End With
        '-------------------------------------------------------------
        '利用者名

        '利用者名
        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .Text1 = "1"
            .FontName = "ＭＳ ゴシック" : .Fontsize = 13 : .FontBold = True : .FontColor = Color.White
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上
            '枠なし
            .NoFrame = True
            .left = 100
            .top = 0
            .height = 50
            .width = 150
        End With
        '----------------------------------------
        'ヘッダー
        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 13 : .FontBold = True


            ' Page title at top 48 with height 0. Its width is printWidth, the only size in the
            ' method that comes from the caller.
            .Text1 = "フェースシート"

            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上
            .TextAlignV = fcLib.en.印刷セル_テキスト印刷位置.中央
            '枠なし
            .NoFrame = True
            .left = 150
            .top = 48
            .height = 0
            .width = printWidth


        End With

        '左上の受付
        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 10 : .FontBold = True

            If FCLib.mAdo.isNullDate(Me.受付日) Then
                .Text1 = "　　年　月　日"
            Else
                .Text1 = FCLib.fc.d日付関係.和暦YMD(Me.受付日, False)
            End If


            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上
            '枠なし
            .NoFrame = True
            .left = 60
            .top = 150
            .height = 50
            .width = 110


        End With
        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 10 : .FontBold = True
            .Text1 = "受付"
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.中央左
            '枠なし
            .NoFrame = True
            .left = 385
            .top = 150
            .height = 50
            .width = 110
        End With

        '訪問
        '枠右縦
        tmp_Cell = New c印刷_Cell
        ' Thin vertical rule at left 500, running from top 120 to 200, between the 受付 caption and
        ' the contact-method choices.
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .AttrLine = True
            .FrameBold = 1
            .left = 500
            .width = 0
            .top = 120
            .height = 80
        End With

        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 10 : .FontBold = True
            .Text1 = "訪問"
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.中央左
            '枠なし
            .NoFrame = True
            .left = 510
            .top = 150
            .height = 50
            .width = 120
        End With

        ' 訪問, 来所, 電話 and その他 form a chain of X-direction copies, and the choice whose text equals
        ' 契機 gets a circle of size 25. WithCircle is assigned in both branches every time, so no
        ' circle setting is left from the cell the copy came from.
        If Me.契機 = "訪問" Then
            tmp_Cell.WithCircle = 25
        Else
            tmp_Cell.WithCircle = 0
        End If

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "来所"
        If Me.契機 = "来所" Then
            tmp_Cell.WithCircle = 25
        Else
            tmp_Cell.WithCircle = 0
        End If

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "電話"
        If Me.契機 = "電話" Then
            tmp_Cell.WithCircle = 25
        Else
            tmp_Cell.WithCircle = 0
        End If

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = " その他"
        ' その他 is circled for any non-empty 契機 that is not one of the three named choices; for
        ' example "紹介" circles その他. In VB string comparison Nothing equals "", so an unset 契機
        ' leaves every choice uncircled.
        If Me.契機 = "来所" Or Me.契機 = "電話" Or Me.契機 = "訪問" Or Me.契機 = "" Then
            tmp_Cell.WithCircle = 0
        Else
            tmp_Cell.WithCircle = 25
        End If

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        ' Only the first five characters of 契機_その他 print, inside full-width brackets, so
        ' "ケアマネ紹介あり" becomes "（ケアマネ紹）". Left returns "" for Nothing, so an unset value prints
        ' "（）".
        tmp_Cell.Text1 = "（" + Microsoft.VisualBasic.Left(Me.契機_その他, 5) + "）"
        tmp_Cell.width = 340

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "相談受付者"
        tmp_Cell.width = 205
        tmp_Cell.TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上


        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        ' The receiver's name comes from mCashManager.Get職員情報, keyed by 相談受付者_担当者ID, not from a
        ' field of this record. The cell is 9pt, not bold, and sits at top 153, three units below
        ' the 10pt captions at 150.
        tmp_Cell.Text1 = mCashManager.Get職員情報(Me.相談受付者_担当者ID).氏名
        tmp_Cell.width = 270
        tmp_Cell.top = 153
        tmp_Cell.TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上
        tmp_Cell.FontName = "ＭＳ ゴシック" : tmp_Cell.FontBold = False : tmp_Cell.Fontsize = 9


        ' Three "・" separators are placed at fixed lefts of 567, 690 and 806. Each copy's left is
        ' overwritten, so their positions do not depend on where CellCopy places them.
        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 10 : .FontBold = True
            .Text1 = "・"
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.中央左
            '枠なし
            .NoFrame = True
            .left = 567
            .top = 150
            .height = 50
            .width = 130
        End With

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "・"
        tmp_Cell.left = 690
        tmp_Cell.NoFrame = True

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "・"
        tmp_Cell.left = 806
        tmp_Cell.NoFrame = True

        '----------------------------------------------------------------
        '罫線 ヘッダーと情報を区切る
        '枠下横線
        tmp_Cell = New c印刷_Cell
        ' Full-width rule at top 200 closes the header; everything from 220 down is the body.
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .AttrLine = True
            .FrameBold = 1
            .left = 0
            .width = 1770
            .top = 200
            .height = 0
        End With

        '本人氏名(tmp_Cell新規作成)
        tmp_Cell = New c印刷_Cell
        ' Gray caption column, 280 wide, down the left of the body; each Y-direction copy gets its
        ' own height of 120, 100, 120, 120, 100 or 80. If each copy sits directly below its
        ' source, the caption tops are 220, 340, 440, 560, 680 and 780, and the column ends at
        ' 860. These match the horizontal rules drawn later at 340, 440, 560, 680, 780 and 860, so
        ' a height change here must be matched there.
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 9 : .FontBold = True
            .Text1 = "本人氏名"
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.中央左
            '枠なし
            .NoFrame = False
            .left = 0
            .top = 220
            .height = 120
            .width = 280
            .BackColor = grayColor
        End With

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.Text1 = "住　　所"
        tmp_Cell.height = 100

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.Text1 = "緊急連絡先"
        tmp_Cell.height = 120

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.Text1 = "相　談　者"
        tmp_Cell.height = 120

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.Text1 = "相談経路"
        tmp_Cell.Text2 = "(紹介者)"
        tmp_Cell.height = 100


        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        ' Text2 holds the second line of a two-line caption. This caption drops to 8pt so both
        ' lines fit its 80-high cell.
        tmp_Cell.Text1 = "居宅サービス計画"
        tmp_Cell.Text2 = " 作成依頼の届出"
        tmp_Cell.height = 80 : tmp_Cell.Fontsize = 8
        '------------------------------------------------------------
        '
        '本人氏名ふりがな
        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 7 : .FontBold = False
            ' Kana reading in 7pt above the name: surname kana and given-name kana joined by four
            ' full-width spaces.
            .Text1 = Me.本人_姓_カナ + "　　　　" + Me.本人_名_カナ
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上
            '枠なし
            .NoFrame = True
            .left = 300
            .top = 220
            .height = 50
        End With

        '本人氏名
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        ' The large printed name comes from the user cache (mCashManager.Get利用者情報 keyed by
        ' FK_利用者), not from the 本人_姓 and 本人_名 fields of this record.
        tmp_Cell.Text1 = mCashManager.Get利用者情報(Me.FK_利用者).simei
        tmp_Cell.Fontsize = 14 : tmp_Cell.FontBold = True


        '本人氏名の下の線
        tmp_Cell = New c印刷_Cell
        ' Thin full-width rule at 220. Its copy is moved to 340, so the name row is ruled above
        ' and below; a heavier rule is drawn over 340 later.
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .AttrLine = True
            .FrameBold = 1
            .left = 0
            .width = 1770
            .top = 220
            .height = 0
        End With

        '住所の下の線
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.top = 340


        '性別
        tmp_Cell = New c印刷_Cell
        ' Empty anchor cell at left 330, 500 wide. It carries no text and gives the gender choices
        ' a cell to chain to the right of.
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 7 : .FontBold = True
            .Text1 = ""
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.中央左
            '枠なし
            .NoFrame = True
            .left = 330
            .top = 220
            .height = 120
            .width = 500
        End With

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "男"
        tmp_Cell.width = 65
        tmp_Cell.NoFrame = True
        tmp_Cell.FontBold = False
        tmp_Cell.FontName = "ＭＳ ゴシック"
        ' 男 is circled only for the exact value "男性" and 女 only for "女性"; any other value,
        ' including an empty one, leaves both plain.
        If Me.本人_性別 = "男性" Then
            tmp_Cell.WithCircle = 20
        Else
            tmp_Cell.WithCircle = 0
        End If

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "・"
        tmp_Cell.width = 1
        tmp_Cell.NoFrame = True
        tmp_Cell.FontBold = False
        tmp_Cell.FontName = "ＭＳ ゴシック"

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "女"
        tmp_Cell.width = 65
        tmp_Cell.NoFrame = True
        tmp_Cell.FontBold = False
        tmp_Cell.FontName = "ＭＳ ゴシック"
        If Me.本人_性別 = "女性" Then
            tmp_Cell.WithCircle = 20
        Else
            tmp_Cell.WithCircle = 0
        End If

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        'テキスト
        tmp_Cell.width = 50


        '年齢
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        ' The 年齢 caption gets a fixed left of 980, a frame and the gray background, whatever left
        ' the chain before it reached.
        tmp_Cell.Text1 = "年齢"
        tmp_Cell.left = 980

        tmp_Cell.width = 150
        tmp_Cell.NoFrame = False
        tmp_Cell.Fontsize = 9 : tmp_Cell.FontBold = True
        tmp_Cell.FontName = "ＭＳ ゴシック"
        tmp_Cell.BackColor = grayColor

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        ' Era letters M, T and S stack at left 1130, each 80 wide and 40 high, so the three fill
        ' the 120 between the rules at 220 and 340. BackColor is set back to white after the gray
        ' 年齢 caption. A letter is circled when the 和暦YMD text for 本人_生年月日 contains 明治, 大正 or 昭和
        ' respectively; a date in any other era circles none.
        tmp_Cell.Text1 = "M"
        tmp_Cell.left = 1130
        tmp_Cell.width = 80
        tmp_Cell.height = 40
        tmp_Cell.NoFrame = True
        tmp_Cell.FontBold = True
        tmp_Cell.FontName = "ＭＳ ゴシック"
        tmp_Cell.BackColor = Color.White
        If InStr(FCLib.fc.d日付関係.和暦YMD(Me.本人_生年月日, False), "明治") > 0 Then
            tmp_Cell.WithCircle = 14
        Else
            tmp_Cell.WithCircle = 0
        End If

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.Text1 = "T"
        tmp_Cell.width = 80
        tmp_Cell.height = 40
        tmp_Cell.NoFrame = True
        tmp_Cell.FontBold = True
        tmp_Cell.FontName = "ＭＳ ゴシック"
        If InStr(FCLib.fc.d日付関係.和暦YMD(Me.本人_生年月日, False), "大正") > 0 Then
            tmp_Cell.WithCircle = 14
        Else
            tmp_Cell.WithCircle = 0
        End If

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.Text1 = "S"
        tmp_Cell.width = 80
        tmp_Cell.height = 40
        tmp_Cell.NoFrame = True
        tmp_Cell.FontBold = True
        tmp_Cell.FontName = "ＭＳ ゴシック"
        If InStr(FCLib.fc.d日付関係.和暦YMD(Me.本人_生年月日, False), "昭和") > 0 Then
            tmp_Cell.WithCircle = 14
        Else
            tmp_Cell.WithCircle = 0
        End If

        ' A vertical rule at 1130 and two 90-wide horizontal rules at 220 and 340 box in the era
        ' letters.
        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)

        With tmp_Cell
            .AttrLine = True
            .FrameBold = 1
            .left = 1130
            .width = 0
            .top = 220
            .height = 120
        End With

        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)

        With tmp_Cell
            .AttrLine = True
            .FrameBold = 1
            .left = 1130
            .width = 90
            .top = 220
            .height = 0
        End With
        '上横線

        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)

        With tmp_Cell
            .AttrLine = True
            .FrameBold = 1
            .left = 1130
            .width = 90
            .top = 340
            .height = 0
        End With

        '生まれ年月

        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 10 : .FontBold = True
            ' An empty birth date prints ten spaces followed by 生れ. Otherwise Mid(..., 3) drops
            ' the first two characters of the formatted date before 生れ is appended.
            If FCLib.mAdo.isNullDate(Me.本人_生年月日) Then
                .Text1 = Space(10) + "生れ"
            Else
                .Text1 = Mid(FCLib.fc.d日付関係.和暦YMD(Me.本人_生年月日, False), 3) + "生れ"
            End If
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.中央左
            '枠なし
            .NoFrame = True
            .left = 1160
            .top = 220
            .height = 120
            .width = 567
        End With

        '_年齢
        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 9 : .FontBold = False
            If FCLib.mAdo.isNullDate(Me.本人_生年月日) Then
                .Text1 = " (" & Space(2) & "歳)"
            Else
                ' Age comes from 年齢 between the birth date and アセスメント実施日, so it is the age at the
                ' assessment, not on the print date. The contact and consultant ages below follow
                ' the same rule, and an empty birth date leaves two spaces inside the brackets.
                .Text1 = " (" & FCLib.fc.d日付関係.年齢(Me.本人_生年月日, Me.アセスメント実施日) & "歳)"
            End If
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上
            '枠なし
            .NoFrame = True
            .left = 1615
            .top = 220
            .height = 120
            .width = 200
        End With

        ' 住所
        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 9 : .FontBold = False
            .Text1 = "〒" + Me.本人_郵便番号
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上
            .TextAlignV = fcLib.en.印刷セル_テキスト印刷位置.中央上
            '枠なし
            .NoFrame = True
            .left = 300
            .top = 320
            .height = 100
            .width = 180
        End With


        ' Prefecture, city and both address lines are joined and wrapped by MakeSentence at 25 per
        ' line. ReDim Preserve field(2) makes sure indices 1 and 2 exist even when fewer lines
        ' come back. It also drops any element after index 2, so at most two address lines print.
        ' Index 0 is never read.
        field = m印刷処理.MakeSentence(Me.本人住所_都道府県 + Me.本人住所_市区町村 & Me.本人_住所1 + Me.本人_住所2, 25, vbCrLf, False)
        ReDim Preserve field(2)


        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        ' The address lines are 11pt at top 345 and 910 wide; the phone cell copied to their right
        ' uses top 350 and 10pt.
        tmp_Cell.Text1 = field(1)
        tmp_Cell.Text2 = field(2)
        tmp_Cell.Fontsize = 11
        tmp_Cell.top = 345
        tmp_Cell.width = 910

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        ' The number is prefixed with two spaces and 電話, so an empty 本人_TEL prints the label
        ' alone.
        tmp_Cell.Text1 = "  電話" + Me.本人_TEL
        tmp_Cell.Fontsize = 10
        tmp_Cell.top = 350

        '緊急連絡先

        'tmp_Cell新規作成
        tmp_Cell = New c印刷_Cell
        ' Emergency-contact block with rows at 440 and 500. The 氏名 caption sits at left 290, with
        ' the 住所 caption copied beneath it and the address copied to its right.
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 8 : .FontBold = False
            .Text1 = "氏名"
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上
            .TextAlignV = fcLib.en.印刷セル_テキスト印刷位置.中央上
            '枠なし
            .NoFrame = True
            .left = 290
            .top = 440
            .height = 60
            .width = 100
        End With

        '住所
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.Text1 = "住所"

        '緊急連絡先住所
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        With tmp_Cell
            ' Postcode, prefecture, city and street are joined on one line and cut to 39
            ' characters, so a 45-character result loses its last 6. The consultant block uses the
            ' same layout but cuts at 37.
            .Text1 = Microsoft.VisualBasic.Left("〒" + Me.連絡先住所_郵便番号 + " " + Me.連絡先住所_都道府県 + Me.連絡先住所_市区町村 + Me.連絡先_住所, 39)
            .Fontsize = 10
        End With

        '緊急連絡先_氏名
        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 10 : .FontBold = False
            .Text1 = Me.連絡先_氏名
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上
            .TextAlignV = fcLib.en.印刷セル_テキスト印刷位置.中央上
            '枠なし
            .NoFrame = True
            .left = 390
            .top = 440
            .height = 60
            .width = 490
        End With

        '緊急連絡先_性別
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        ' The contact's gender uses the same exact "男性"/"女性" match as the person's, with circle
        ' size 20 and 8pt text.
        tmp_Cell.Text1 = "男"
        tmp_Cell.Fontsize = 8
        tmp_Cell.width = 65
        If Me.連絡先_性別 = "男性" Then
            tmp_Cell.WithCircle = 20
        Else
            tmp_Cell.WithCircle = 0
        End If

        tmp_Cell.TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.中央左

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "・"
        tmp_Cell.width = 1
        tmp_Cell.TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.中央左

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "女"
        If Me.連絡先_性別 = "女性" Then
            tmp_Cell.WithCircle = 20
        Else
            tmp_Cell.WithCircle = 0
        End If

        tmp_Cell.width = 65
        tmp_Cell.TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.中央左

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        If FCLib.mAdo.isNullDate(Me.連絡先_生年月日) Then
            tmp_Cell.Text1 = "年齢 (" & Space(2) & "歳)"
        Else
            ' The contact's age is measured against アセスメント実施日, and the cell is lowered to top 450.
            tmp_Cell.Text1 = "年齢 (" & FCLib.fc.d日付関係.年齢(Me.連絡先_生年月日, Me.アセスメント実施日) & "歳)"
        End If

        tmp_Cell.width = 300
        tmp_Cell.top = 450

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        ' The relationship starts as a placeholder of eight spaces. A non-empty 連絡先_本人との続柄
        ' replaces it with at most its first eight characters. Nothing compares equal to "", so an
        ' unset value keeps the placeholder.
        tmp_Cell.Text1 = "本人との続柄(" & Space(8) & ")"
        If Me.連絡先_本人との続柄 = "" Then
            tmp_Cell.Text1 = tmp_Cell.Text1
        Else
            tmp_Cell.Text1 = "本人との続柄 (" & Microsoft.VisualBasic.Left(Me.連絡先_本人との続柄, 8) & ")"
        End If

        tmp_Cell.width = 400
        tmp_Cell.top = 440
        tmp_Cell.TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上


        '緊急連絡先_電話番号
        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 8 : .FontBold = False
            ' The phone number sits in the block's second row, at left 1450 and top 500, in a
            ' 350-wide cell.
            .Text1 = "電話　" & Me.連絡先_TEL
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上
            .TextAlignV = fcLib.en.印刷セル_テキスト印刷位置.中央左
            '枠なし
            .NoFrame = True
            .left = 1450
            .top = 500
            .height = 60
            .width = 350
        End With

        '相談者

        '相談者氏名
        'tmp_Cell新規作成
        tmp_Cell = New c印刷_Cell
        ' The consultant block repeats the emergency-contact layout 120 lower, with rows at 560
        ' and 620.
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 8 : .FontBold = False
            .Text1 = "氏名"
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上
            .TextAlignV = fcLib.en.印刷セル_テキスト印刷位置.中央上
            '枠なし
            .NoFrame = True
            .left = 290
            .top = 560
            .height = 60
            .width = 100
        End With

        '住所
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.Text1 = "住所"

        '相談者住所
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        With tmp_Cell
            ' Cut at 37 characters, two fewer than the emergency-contact address.
            .Text1 = Microsoft.VisualBasic.Left("〒" + Me.相談者住所_郵便番号 + " " + Me.相談者住所_都道府県 + Me.相談者住所_市区町村 + Me.相談者_住所, 37)
            .Fontsize = 10
        End With

        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 10 : .FontBold = False
            .Text1 = Me.相談者_氏名
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上
            .TextAlignV = fcLib.en.印刷セル_テキスト印刷位置.中央上
            '枠なし
            .NoFrame = True
            .left = 390
            .top = 560
            .height = 60
            .width = 490
        End With

        '相談者_性別
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "男"
        tmp_Cell.Fontsize = 8
        tmp_Cell.width = 65
        If Me.相談者_性別 = "男性" Then
            tmp_Cell.WithCircle = 20
        Else
            tmp_Cell.WithCircle = 0
        End If
        tmp_Cell.TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.中央左

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "・"
        tmp_Cell.width = 1
        tmp_Cell.TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.中央左

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "女"
        tmp_Cell.width = 65
        If Me.相談者_性別 = "女性" Then
            tmp_Cell.WithCircle = 20
        Else
            tmp_Cell.WithCircle = 0
        End If
        tmp_Cell.TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.中央左

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        If FCLib.mAdo.isNullDate(Me.相談者_生年月日) Then
            tmp_Cell.Text1 = "年齢 (" & Space(2) & "歳)"
        Else
            tmp_Cell.Text1 = "年齢 (" & FCLib.fc.d日付関係.年齢(Me.相談者_生年月日, Me.アセスメント実施日) & "歳)"
        End If

        tmp_Cell.width = 300
        tmp_Cell.top = 570

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "本人との続柄(" & Space(8) & ")"
        If Me.相談者_本人との続柄 = "" Then
            tmp_Cell.Text1 = tmp_Cell.Text1
        Else
            tmp_Cell.Text1 = "本人との続柄 (" & Microsoft.VisualBasic.Left(Me.相談者_本人との続柄, 8) & ")"
        End If

        tmp_Cell.width = 400
        tmp_Cell.top = 560
        tmp_Cell.TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上

        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 8 : .FontBold = False
            .Text1 = "電話　" & Me.相談者_TEL
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上
            .TextAlignV = fcLib.en.印刷セル_テキスト印刷位置.中央左
            '枠なし
            .NoFrame = True
            .left = 1450
            .top = 620
            .height = 60
            .width = 350
        End With


        ' A 左上 copy of the phone cell is emptied and moved to 280, 710, the start of the 相談経路 row.
        ' The next copy reuses that position and carries the first wrapped line.
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.左上, 1)
        With tmp_Cell
            .Fontsize = 10 : .FontName = "ＭＳ ゴシック" : .FontBold = False
            .NoFrame = True : .Text1 = ""
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上
            .height = 40
            .top = 710
            .left = 280
        End With

        '相談経路 
        field = m印刷処理.MakeSentence(Me.相談経路, 40, vbCrLf, False)
        ReDim Preserve field(2)

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.左上, 1)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 10 : .FontBold = False
            .NoFrame = True : .Text1 = field(1)
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上
            .top = 710 : .left = 280
            .height = 30
        End With
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.Text1 = field(2)

        '居宅サービス計画作成依頼の届出(日付)

        'tmp_Cell新規作成
        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 8 : .FontBold = False
            .Text1 = "届出年月日"
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上
            .TextAlignV = fcLib.en.印刷セル_テキスト印刷位置.中央上
            '枠なし
            .NoFrame = True
            .left = 290
            .top = 780
            .height = 80
            .width = 150
        End With


        ' Shows the 届出 date, or the blank placeholder when 居宅サービス計画受付日 is empty, in a cell widened
        ' to 1310.
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        If FCLib.mAdo.isNullDate(Me.居宅サービス計画受付日) Then
            tmp_Cell.Text1 = "　　年　月　日"
        Else
            tmp_Cell.Text1 = FCLib.fc.d日付関係.和暦YMD(Me.居宅サービス計画受付日, False)
        End If
        tmp_Cell.width = 1310 : tmp_Cell.Fontsize = 10

        '----------------------------------------------------------------
        '罫線 ヘッダーと情報を区切る
        '枠右横線
        tmp_Cell = New c印刷_Cell
        ' Thin rules run from left 280 to the right frame (280 + 1490 = 1770) at 440, 500, 560,
        ' 620, 680, 780 and 860. Each copy's top is set explicitly, so this list of tops is the
        ' row grid of the value area. The rules at 500 and 620 split the contact and consultant
        ' blocks into two rows each.
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .AttrLine = True
            .FrameBold = 1
            .left = 280
            .width = 1490
            .top = 440
            .height = 0
        End With

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.top = 500
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.top = 560
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.top = 620
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.top = 680

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.top = 780

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.top = 860



        '枠右縦線
        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .AttrLine = True
            .FrameBold = 1
            ' Right frame edge at 1770, from 220 down 640 to 860, where the bottom rule of the
            ' block sits.
            .left = 1770
            .width = 0
            .top = 220
            .height = 640
        End With
        '----------------------------------------------------------------
        '本人氏名、潟h、住所　等、病院、そして相談内容等の区切れ
        '枠上横線
        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .AttrLine = True
            ' Heavier rules (FrameBold 10) at 340 and 680 mark the main divisions, below the name
            ' row and below the consultant block. They are drawn over the thin rules at the same
            ' tops.
            .FrameBold = 10
            .left = 0
            .width = 1770
            .top = 340
            .height = 0
        End With


        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .AttrLine = True
            .FrameBold = 10
            .left = 0
            .width = 1770
            .top = 680
            .height = 0
        End With

        '_相談内容

        '■相談内容
        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 11 : .FontBold = True
            ' Two section headings side by side: ■相談内容 at left 0, 885 wide, and its X-direction
            ' copy ■これまでの生活の経過.
            .Text1 = "■相談内容"
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上
            .TextAlignV = fcLib.en.印刷セル_テキスト印刷位置.中央上
            '枠なし
            .NoFrame = True
            .left = 0
            .top = 870
            .height = 80
            .width = 885
        End With
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "■これまでの生活の経過"

        'サブタイトル
        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 6 : .FontBold = True
            ' 6pt subtitle at left 250, top 910, under the first heading; no width is set for it.
            .Text1 = "(主訴/本人・家族の希望・困っていることや不安、思い)"
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上
            .TextAlignV = fcLib.en.印刷セル_テキスト印刷位置.中央上
            '枠なし
            .NoFrame = True
            .left = 250
            .top = 910
        End With

        'ボックス

        '最初のボックスを作る
        'この時点でのプロパティーは未設定
        Dim label_first_position_left As Integer
        ' The left box's left, top and width are saved here; label_first_position_right holds the
        ' top, 940. The left box's text offsets and dotted rules read these values. The right box
        ' uses the literal positions 900, 920 and 940, which do not follow these variables.
        Dim label_first_position_right As Integer
        Dim first_width As Integer
        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            '枠なし
            .NoFrame = False
            .left = 0
            label_first_position_left = .left
            .top = 940
            label_first_position_right = .top
            .height = 850
            .width = 870
            first_width = .width
        End With

        'コピーするときは、コピーもとのセルより、印刷位置をズラス必要あり (+20とか位置を変える)

        'ボックスをコピー
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        ' Right box at 900 with the same 870 width, 30 past the left box's right edge at 870.
        tmp_Cell.left = 900
        tmp_Cell.width = 870

        '対象データ無しの場合でもデフォルトは1にしておく
        ReDim 相談内容arr(0)
        '相談内容
        相談内容arr = m印刷処理.MakeSentence(Me.相談内容, 28, vbCrLf, False)
        ReDim Preserve 相談内容arr(20)

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.左上, 1)
        With tmp_Cell
            .Fontsize = 8 : .FontName = "ＭＳ ゴシック" : .FontBold = False
            .NoFrame = True : .Text1 = 相談内容arr(1)
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上
            .height = 40
            .top = 960 : .left = label_first_position_left + 20
        End With

        For j = 2 To 20
            tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
            tmp_Cell.Text1 = 相談内容arr(j)
        Next

        'これまでの生活の経緯

        '対象のデータがない場合は、Dimをしておかないと未定義になって落ちるみたい？
        ReDim 生活経緯arr(0)
        生活経緯arr = m印刷処理.MakeSentence(Me.これまでの生活の経緯, 28, vbCrLf, False)
        ReDim Preserve 生活経緯arr(20)

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.左上, 1)
        With tmp_Cell
            .Fontsize = 8 : .FontName = "ＭＳ ゴシック" : .FontBold = False
            .NoFrame = True : .Text1 = 生活経緯arr(1)
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上
            ' Right-box text starts at 920, 20 inside the box's left edge at 900.
            .top = 960 : .left = 920
            .height = 40
        End With


        For j = 2 To 20
            tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
            tmp_Cell.Text1 = 生活経緯arr(j)
        Next

        'マス目
        '行
        tmp_Cell = New c印刷_Cell
        ' Dotted guide lines in the left box, from left 20 and 830 wide (870 − 40). The loop sets
        ' tops of 940 + 60 + 40·i for i = 0 to 19, that is 1000, 1040 … 1760, the bottom of each
        ' 40-high text row that starts at 960.
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .AttrLineDot = True
            .FrameBold = 1
            .height = 0
            .BackColor = grayColor
            .left = label_first_position_left + 20
            .width = first_width - 40
            .top = label_first_position_right + 60
        End With

        For i = 0 To 19
            tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
            tmp_Cell.top = label_first_position_right + 60 + 40 * i


        Next
        '列
        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .AttrLineDot = True
            .FrameBold = 1
            .height = 0
            .BackColor = grayColor
            .left = 940
            .width = first_width - 60
            .top = label_first_position_right + 60
        End With
        For i = 0 To 19
            tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
            tmp_Cell.top = label_first_position_right + 60 + 40 * i
        Next

        '--------------------------
        Dim firstPosition_left As Integer
        Dim firstPosition_top As Integer

        ' firstPosition_left holds 1830, the top of the lower section. The value cells below add
        ' to it for their tops: 1830 + 100 = 1930 for the 済 row and 1830 + 200 = 2030 for the 身障手帳
        ' row.
        firstPosition_left = 1830
        '高額介護
        'tmp_Cell新規作成
        '枠
        '横
        Dim label_left As Integer
        ' label_left is the width of the 280-wide caption column; value cells are placed at
        ' offsets from it, such as 280 + 250 = 530 for the first care-level choice.
        label_left = 280

        '高額介護
        tmp_Cell = New c印刷_Cell
        ' Gray caption column of the lower section. If each Y copy sits directly below its source,
        ' the captions start at 1830, 1910, 2030, 2110, 2190 and 2270, and the value cells below
        ' reproduce these tops from 1830. firstPosition_top is overwritten after each caption, but
        ' only its last value, the top of the 障害福祉 caption, is ever read.
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 9 : .FontBold = True
            .Text1 = "　　高額介護"
            .Text2 = " サービス費該当"
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上
            '枠なし
            .NoFrame = False
            .left = 0
            .top = 1830
            firstPosition_top = .top
            .height = 80
            .width = 280
            .BackColor = grayColor

        End With

        '要介護認定
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.Text1 = "要介護認定"
        tmp_Cell.TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.中央左
        tmp_Cell.height = 120
        firstPosition_top = tmp_Cell.top

        '身障手帳
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.Text1 = "身障手帳"
        tmp_Cell.height = 80
        firstPosition_top = tmp_Cell.top

        '療育手帳
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.Text1 = "療育手帳"
        tmp_Cell.height = 80
        firstPosition_top = tmp_Cell.top


        '精神
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        'テキスト
        tmp_Cell.TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上
        tmp_Cell.Text1 = "　 精神障害者"
        tmp_Cell.Text2 = "  保健福祉手帳"
        'テキスト
        tmp_Cell.height = 80
        firstPosition_top = tmp_Cell.top

        '障害福祉サービス受給者証の有無()
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.Text1 = "障害福祉サービス"
        tmp_Cell.Text2 = " 受給者証の有無"
        tmp_Cell.height = 80
        Dim higaifukushikofutaisy_y As c印刷_Cell
        ' The 障害福祉 caption and, below, the 日常生活自立度 caption are kept in their own variables. Their
        ' rows' values are copied across from them later, after tmp_Cell has moved on to other
        ' sections.
        higaifukushikofutaisy_y = tmp_Cell
        firstPosition_top = tmp_Cell.top

        '日常生活自立度判定基準
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.Text1 = " 日常生活自立度"
        tmp_Cell.Text2 = "　  判定基準"
        tmp_Cell.height = 200
        ' 日常生活自立度 is placed 90 below the top of the 障害福祉 caption. It is 200 high so it covers both
        ' the 寝たきり row and the 認知症 row.
        tmp_Cell.top = firstPosition_top + 90
        Dim linanichijoseikatsujiritsudo_y As c印刷_Cell
        linanichijoseikatsujiritsudo_y = tmp_Cell

        '_高額介護サービス費該当
        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 9 : .FontBold = False
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上
            'テキスト
            .NoFrame = True
            .left = 320
            ' The 利用者負担 row sits at top 1840 (1830 + 10); the 60 spaces keep a wide empty bracket
            ' after the caption.
            .top = firstPosition_left + 10
            .height = 60
            .width = 300
            .Text1 = "利用者負担　　（" & Space(60) & "）"
        End With


        Dim guideline As String
        Dim care_level As String

        ' The choices run 第4 to 第1 from left to right. Entry i gets ■ when Val(高額介護サービス費_段階)
        ' equals 4 − i, so "2" fills i = 2, 第2段階, and every other entry gets □.
        Dim 高額介護サービス費段階所 = New String() {"第4段階", "第3段階", "第2段階", "第1段階"}
        For i = 0 To 3
            tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
            With tmp_Cell
                If Val(Me.高額介護サービス費_段階) = 4 - i Then
                    .Text1 = "■"
                Else
                    .Text1 = "□"
                End If
                .Text1 = .Text1 + 高額介護サービス費段階所(i)
                .width = 250
            End With
        Next
        '要介護認定 
        'tmp_Cell新規作成

        guideline = ""
        care_level = ""

        ' guideline drives the 済 row and care_level the 未 row. At most one of them is non-empty,
        ' so the same 区分 is never circled in both rows.
        If Me.要介護認定 = "済" Then
            guideline = Me.要介護認定_区分
            care_level = ""
        ElseIf Me.要介護認定 = "未" Then
            guideline = ""
            care_level = Me.要介護認定_区分
        End If

        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 9 : .FontBold = False
            ' Row captions at 1930 for 済 and, in the copy below, 1990 for 未（見込み）.
            .Text1 = "済　　　　　⇒"
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上
            '枠なし
            .NoFrame = True
            .left = 290
            .top = firstPosition_left + 100
            .height = 20
        End With

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.Text1 = "未（見込み）⇒"
        tmp_Cell.top = firstPosition_left + 160


        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)

        'ＭＳ ゴシック(日本語コード),12
        'ＭＳ ゴシック(日本語コード),9
        '7
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 8 : .FontBold = False
            .Text1 = "非該当・"
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上
            '枠なし
            .NoFrame = True
            ' The 済 row's choices start at 530 and chain right with widths of 110, 140, 140 and
            ' 90, then 50 for each of 1 to 4 and 30 for 5. A choice is circled only on an exact
            ' string match, including full-width digits: "要介護３" circles ３・, while "要介護3" with a
            ' half-width digit circles nothing.
            .left = label_left + 250
            .top = firstPosition_left + 100
            .height = 20
            .width = 110

            If guideline = "非該当" Then
                tmp_Cell.WithCircle = 25
            Else
                tmp_Cell.WithCircle = 0
            End If

        End With

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "要支援１・"
        tmp_Cell.width = 140

        If guideline = "要支援１" Then
            tmp_Cell.WithCircle = 25
        Else
            tmp_Cell.WithCircle = 0
        End If

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "要支援２・"
        tmp_Cell.width = 140

        If guideline = "要支援２" Then
            tmp_Cell.WithCircle = 25
        Else
            tmp_Cell.WithCircle = 0
        End If

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "要介護 "
        tmp_Cell.width = 90

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "１・"
        tmp_Cell.width = 50

        If guideline = "要介護１" Then
            tmp_Cell.WithCircle = 20
        Else
            tmp_Cell.WithCircle = 0
        End If

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "２・"
        tmp_Cell.width = 50

        If guideline = "要介護２" Then
            tmp_Cell.WithCircle = 20
        Else
            tmp_Cell.WithCircle = 0
        End If

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "３・"
        tmp_Cell.width = 50

        If guideline = "要介護３" Then
            tmp_Cell.WithCircle = 20
        Else
            tmp_Cell.WithCircle = 0
        End If

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "４・"
        tmp_Cell.width = 50

        If guideline = "要介護４" Then
            tmp_Cell.WithCircle = 20
        Else
            tmp_Cell.WithCircle = 0
        End If

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "５"
        tmp_Cell.width = 30

        If guideline = "要介護５" Then
            tmp_Cell.WithCircle = 20
        Else
            tmp_Cell.WithCircle = 0
        End If

        '　認定日
        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 8 : .FontBold = False
            .Text1 = "認定日"
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.中央左
            '枠なし
            .NoFrame = False
            ' Framed 認定日 caption at 1400 (280 + 1120), top 1910, 60 high, so it sits beside both
            ' care-level rows. The era-formatted date or placeholder follows at 1580.
            .left = label_left + 1120
            .top = firstPosition_left + 80
            .height = 60
            .width = 120
        End With
        '　年　月　日

        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 8 : .FontBold = False
            If FCLib.mAdo.isNullDate(Me.要介護認定_認定日) Then
                .Text1 = "　　年　月　日"
            Else
                .Text1 = FCLib.fc.d日付関係.和暦YMD(Me.要介護認定_認定日, False)
            End If

            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.中央左
            '枠なし
            .NoFrame = True
            .left = label_left + 1300
            .top = firstPosition_left + 80
            .height = 60
            .width = 120
        End With
        '-----------------------------------------------------------------
        '要介護認定 
        '非該当
        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 8 : .FontBold = False
            .Text1 = "非該当・"
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上
            '枠なし
            .NoFrame = True
            .left = label_left + 250
            .top = firstPosition_left + 160
            .height = 20
            .width = 110

            If care_level = "非該当" Then
                tmp_Cell.WithCircle = 25
            Else
                tmp_Cell.WithCircle = 0
            End If

        End With

        '要支援１
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "要支援１・"
        tmp_Cell.width = 140

        If care_level = "要支援１" Then
            tmp_Cell.WithCircle = 25
        Else
            tmp_Cell.WithCircle = 0
        End If

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "要支援２・"
        tmp_Cell.width = 140

        If care_level = "要支援２" Then
            tmp_Cell.WithCircle = 25
        Else
            tmp_Cell.WithCircle = 0
        End If

        '要介護
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "要介護 "
        tmp_Cell.width = 90

        '要介護１
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "１・"
        tmp_Cell.width = 50

        If care_level = "要介護１" Then
            tmp_Cell.WithCircle = 20
        Else
            tmp_Cell.WithCircle = 0
        End If

        '要介護２
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "２・"
        tmp_Cell.width = 50

        If care_level = "要介護２" Then
            tmp_Cell.WithCircle = 20
        Else
            tmp_Cell.WithCircle = 0
        End If

        '要介護３
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "３・"
        tmp_Cell.width = 50

        If care_level = "要介護３" Then
            tmp_Cell.WithCircle = 20
        Else
            tmp_Cell.WithCircle = 0
        End If

        '要介護４
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "４・"
        tmp_Cell.width = 50

        If care_level = "要介護４" Then
            tmp_Cell.WithCircle = 20
        Else
            tmp_Cell.WithCircle = 0
        End If

        '要介護５
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        tmp_Cell.Text1 = "５"
        tmp_Cell.width = 30

        If care_level = "要介護５" Then
            tmp_Cell.WithCircle = 20
        Else
            tmp_Cell.WithCircle = 0
        End If


        '----------------------------------------------------------------------------
        '障害
        '身障手帳有
        Dim simmyoAriTop As Integer
        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 10 : .FontBold = False
            ' 有 and 無 are tested separately with InStr, so each box reflects only whether its own
            ' character appears. "有" gives ■有 □無, "" gives □有 □無, and a value containing both
            ' characters fills both boxes.
            If InStr(Me.身障手帳_有無, "有") > 0 Then
                .Text1 = "■有"
            Else
                .Text1 = "□有"
            End If

            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.中央左
            '枠なし
            .NoFrame = True
            ' The 有 boxes sit at left 340 and tops 2060, 2140 and 2220 (1830 + 230, then +80 and
            ' +160), one per handbook row. The 無 boxes repeat this at left 460.
            .left = label_left + 60
            .top = firstPosition_left + 230
            simmyoAriTop = .top
            .height = 20
            .width = 30
        End With

        '療育手帳有
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.top = simmyoAriTop + 80

        If InStr(Me.療育手帳_有無, "有") > 0 Then
            tmp_Cell.Text1 = "■有"
        Else
            tmp_Cell.Text1 = "□有"
        End If
        '保険福祉手帳有
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.top = simmyoAriTop + 160
        If InStr(Me.保健福祉手帳_有無, "有") > 0 Then
            tmp_Cell.Text1 = "■有"
        Else
            tmp_Cell.Text1 = "□有"
        End If

        Dim simmyoNashiTop As Integer
        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)

        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 10 : .FontBold = False
            If InStr(Me.身障手帳_有無, "無") > 0 Then
                .Text1 = "■無"
            Else
                .Text1 = "□無"
            End If
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.中央左
            '枠なし
            .NoFrame = True
            .left = label_left + 180
            .top = firstPosition_left + 230
            simmyoNashiTop = .top
            .height = 20
            .width = 30
        End With

        '療育手帳無
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.top = simmyoNashiTop + 80

        If InStr(Me.療育手帳_有無, "無") > 0 Then
            tmp_Cell.Text1 = "■無"
        Else
            tmp_Cell.Text1 = "□無"
        End If

        '保険福祉手帳無
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.top = simmyoNashiTop + 160
        If InStr(Me.保健福祉手帳_有無, "無") > 0 Then
            tmp_Cell.Text1 = "■無"
        Else
            tmp_Cell.Text1 = "□無"
        End If

        '等級
        Dim rankTop As Integer
        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)

        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 8 : .FontBold = False
            .Text1 = "等 級"
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.中央左
            '枠なし
            .NoFrame = False
            ' Framed captions at left 580, 120 wide and 80 high, at tops 2030, 2110 and 2190; the
            ' middle one reads 程 度.
            .left = label_left + 300
            .top = firstPosition_left + 200
            rankTop = .top
            .height = 80
            .width = 120
        End With

        '程度
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        With tmp_Cell
            '枠なし
            .Text1 = "程 度"
            .top = rankTop + 80
        End With

        '等級
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        With tmp_Cell
            '枠なし
            .Text1 = "等 級"
            .top = rankTop + 160
        End With        '--------------------------------------------------------------------------
        '障害の種類
        Dim shogaishuruiTop As Integer
        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 8 : .FontBold = False
            ' Value column at left 700, 280 wide. The first row joins handbook type and grade with
            ' a full-width space; 療育手帳_等級 and 保健福祉手帳_等級 follow below.
            .Text1 = Me.身障手帳_種 & "　" & Me.身障手帳_等級
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.中央左
            '枠なし
            .NoFrame = False
            .left = label_left + 420
            .top = firstPosition_left + 200
            shogaishuruiTop = .top
            .height = 80
            .width = 280
        End With
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        '枠なし
        tmp_Cell.Text1 = Me.療育手帳_等級
        tmp_Cell.top = shogaishuruiTop + 80

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        '枠なし
        tmp_Cell.Text1 = Me.保健福祉手帳_等級
        '一般枠上段
        '療育手帳

        '障害内容
        Dim shogainaiyoTop As Integer
        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)

        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 7 : .FontBold = False
            ' 障害名等 wraps at 15 characters per line, with two lines kept, in a framed 420-wide cell
            ' at left 980.
            field = m印刷処理.MakeSentence(Me.身障手帳_障害名等, 15, vbCrLf, False)
            ReDim Preserve field(2)
            '枠なし
            .Text1 = field(1)
            .Text2 = field(2)
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上
            .NoFrame = False
            .left = label_left + 700
            .top = firstPosition_left + 200
            shogainaiyoTop = .top
            .height = 80
            .width = 420
        End With
        '障害内容

        '療育内容 
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        '枠なし
        tmp_Cell.Text1 = Microsoft.VisualBasic.Left(Me.療育手帳, 15)
        tmp_Cell.Text2 = Microsoft.VisualBasic.Mid(Me.療育手帳, 16, 30)
        tmp_Cell.top = shogainaiyoTop + 80
        '保険福祉
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        '枠なし
        tmp_Cell.Text1 = Microsoft.VisualBasic.Left(Me.保健福祉手帳, 15)
        tmp_Cell.Text2 = Microsoft.VisualBasic.Mid(Me.保健福祉手帳, 16, 30)
        tmp_Cell.top = shogainaiyoTop + 160


        '交付日
        Dim kofubiTop As Integer
        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)

        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 8 : .FontBold = False
            .Text1 = "交付日"
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.中央左
            '枠なし
            .NoFrame = False
            ' 交付日 captions at left 1400, with the three issue dates to their right at 1520.
            .left = label_left + 1120
            .top = firstPosition_left + 200
            kofubiTop = .top
            .height = 80
            .width = 120
        End With

        '交付日
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.Text1 = "交付日"
        tmp_Cell.top = kofubiTop + 80

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.Text1 = "交付日"
        tmp_Cell.top = kofubiTop + 160


        '  年　月

        '身障手帳_年月日
        Dim simmyotechoTop As Integer
        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 9 : .FontBold = False
            If FCLib.mAdo.isNullDate(Me.身障手帳_年月日) Then
                .Text1 = "　　　　年　月"
            Else
                .Text1 = FCLib.fc.d日付関係.和暦YM(Me.身障手帳_年月日, False)
            End If
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上
            '枠なし
            .NoFrame = True
            .left = label_left + 1240
            .top = firstPosition_left + 200
            simmyotechoTop = .top
            .height = 80
            .width = 350
        End With
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        If FCLib.mAdo.isNullDate(Me.療育手帳_交付年月日) Then
            tmp_Cell.Text1 = "　　　　年　月"
        Else
            tmp_Cell.Text1 = FCLib.fc.d日付関係.和暦YM(Me.療育手帳_交付年月日, False)
        End If
        tmp_Cell.top = simmyotechoTop + 80

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        If FCLib.mAdo.isNullDate(Me.保健福祉手帳_交付年月日) Then
            tmp_Cell.Text1 = "　　　　年　月"
        Else
            tmp_Cell.Text1 = FCLib.fc.d日付関係.和暦YM(Me.保健福祉手帳_交付年月日, False)
        End If
        tmp_Cell.top = simmyotechoTop + 160

        '障害福祉受給者証 
        '障害福祉受給者証
        '再起的にコピーする
        tmp_Cell = higaifukushikofutaisy_y.CellCopy(pdList, fcLib.en.印刷セル_コピー方向.X軸方向)
        With tmp_Cell
            .NoFrame = False : .BackColor = Color.Transparent
            .Fontsize = 10 : .FontBold = False
            .width = 300
        End With


        higaifukushikofutaisy_y = tmp_Cell.CellCopy(pdList, fcLib.en.印刷セル_コピー方向.左上)
        With higaifukushikofutaisy_y
            .NoFrame = True
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.中央左
            If InStr(Me.障害福祉受給者証_有無, "有") > 0 Then .Text1 = "■有" Else .Text1 = "□有"
            .left = .left + 60
            .width = 30
        End With

        '障害福祉受給者証無
        higaifukushikofutaisy_y = higaifukushikofutaisy_y.CellCopy(pdList, fcLib.en.印刷セル_コピー方向.X軸方向)
        With higaifukushikofutaisy_y
            .left = .left + 90
            If InStr(Me.障害福祉受給者証_有無, "無") > 0 Then .Text1 = "■無" Else .Text1 = "□無"
        End With
        ' The 自立支援医療 caption chains to the right of the 障害福祉 value box with the gray caption look.
        ' It is followed by its own 270-wide value box and 有/無 checks, built the same way.
        tmp_Cell = tmp_Cell.CellCopy(pdList, fcLib.en.印刷セル_コピー方向.X軸方向)
        With tmp_Cell
            .FontBold = True
            .Fontsize = 9
            '枠なし
            .Text1 = " 自立支援医療"
            .Text2 = "受給者証の有無"
            .width = 260
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.中央左
            .BackColor = grayColor
        End With
        '再起的にコピー
        tmp_Cell = tmp_Cell.CellCopy(pdList, fcLib.en.印刷セル_コピー方向.X軸方向)
        With tmp_Cell
            .FontBold = False
            .NoFrame = False : .BackColor = Color.Transparent
            .Fontsize = 10 : .FontBold = False
            .width = 270
        End With


        higaifukushikofutaisy_y = tmp_Cell.CellCopy(pdList, fcLib.en.印刷セル_コピー方向.左上)
        With higaifukushikofutaisy_y
            .NoFrame = True
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.中央左
            If InStr(Me.自立支援受給者証_有無, "有") > 0 Then .Text1 = "■有" Else .Text1 = "□有"
            .left = .left + 60
            .width = 30
        End With

        '自立支援医療受給者証の無
        higaifukushikofutaisy_y = higaifukushikofutaisy_y.CellCopy(pdList, fcLib.en.印刷セル_コピー方向.X軸方向)

        With higaifukushikofutaisy_y
            .left = .left + 90
            If InStr(Me.自立支援受給者証_有無, "無") > 0 Then .Text1 = "■無" Else .Text1 = "□無"
        End With
        '

        '障害程度区分
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        With tmp_Cell
            .NoFrame = True
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上
            .Fontsize = 8
            If Me.障害程度区分 = "" Then
                .Text1 = "障害程度区分→ (" + Mid(Space(20), 1, 20) + ")"
            Else
                .Text1 = "障害程度区分→　(" + Me.障害程度区分 + ")"
            End If
        End With

        ' 寝たきり（判定者
        tmp_Cell = linanichijoseikatsujiritsudo_y.CellCopy(pdList, fcLib.en.印刷セル_コピー方向.X軸方向)
        With tmp_Cell
            .BackColor = Color.Transparent
            .FontName = "ＭＳ ゴシック" : .Fontsize = 8 : .FontBold = False
            .Text1 = "寝たきり"
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.中央左
            '枠なし
            .NoFrame = False
            .height = 100
            .width = 150
        End With
        work_Cell = tmp_Cell

        '認知症
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.Text1 = "認 知 症"

        work_Cell = work_Cell.CellCopy(pdList, fcLib.en.印刷セル_コピー方向.X軸方向)
        With work_Cell
            .width = 750
        End With
        Dim 基準セル As c印刷_Cell
        ' 基準セル marks the 認知症 row next to the 750-wide rating area. The 判定者 column is
        ' built from it.
        基準セル = work_Cell.CellCopy(pdList, fcLib.en.印刷セル_コピー方向.Y軸方向)
        '寝たきり

        '寝たきり自立
        work_Cell = work_Cell.CellCopy(pdList, fcLib.en.印刷セル_コピー方向.左上)
        With work_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 9 : .FontBold = False
            .Text1 = "自立"
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.中央左
            '枠なし
            .NoFrame = True
            .left = .left + 40
            .height = 100
            .width = 40
            If Me.日常生活_寝たきり = "1" Then
                .WithCircle = 20
            Else
                .WithCircle = 0
            End If
        End With
        'tmp_Cell新規作成
        '枠
        Dim linanichijoseikatsuKetteiArr(,) As String = New String(,) {{"J1", "J2", "A1", "A2", "B1", "B2", "C1", "C2"}, {"Ⅰ", "Ⅱa", "Ⅱb", "Ⅲa", "Ⅲb", "Ⅳ", "M", ""}}


        ' Row 0 of the array holds the eight 寝たきり ranks, and row 1 holds the cognitive ranks with
        ' an empty eighth entry. Rank codes are offset by one because "1" means 自立: position r is
        ' circled when the value is CStr(r + 1), so "4" circles arr(0, 2) = A1 and "9" circles C2.
        Dim 寝たきり日常生活Rank As Integer
        '寝たきりの日常生活Rank 寝たきりの回数は
        Dim 寝たきり日常生活_img日基本s As Integer
        寝たきり日常生活_img日基本s = 8

        For 寝たきり日常生活Rank = 1 To 寝たきり日常生活_img日基本s

            ' Each rank adds two cells to the right, a " ・" separator and then the rank label, so
            ' the eight ranks add sixteen cells after 自立.
            work_Cell = work_Cell.CellCopy(work_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
            '□
            work_Cell.Text1 = " ・"
            work_Cell = work_Cell.CellCopy(work_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
            work_Cell.Text1 = linanichijoseikatsuKetteiArr(0, 寝たきり日常生活Rank - 1)
            '被り具合
            If Me.日常生活_寝たきり = CStr(寝たきり日常生活Rank + 1) Then
                work_Cell.WithCircle = 20
            Else
                work_Cell.WithCircle = 0
            End If
        Next

        '痴呆自立
        work_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
        With work_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 9 : .FontBold = False
            .Text1 = "自立"
            'テキスト
            .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.中央左
            '枠なし
            .NoFrame = True
            '第2タイトルの幅Oを引き継ぐ
            .left = .left + 40
            '第2タイトルの幅Oを引き継ぐ
            .height = 100
            .width = 45
            If Me.日常生活_痴呆 = "1" Then
                .WithCircle = 20
            Else
                .WithCircle = 0
            End If
        End With
        'tmp_Cell新規作成
        '枠
        ' ''一般枠上段

        Dim 寝たきり自立度img日基本 As Integer

        ' The loop runs from 1 to 8 but skips 8, so only Ⅰ to M print and the empty eighth array
        ' entry never appears. The value "5" circles arr(1, 3) = Ⅲa, "8" circles M, and "9"
        ' matches nothing.
        For 寝たきり自立度img日基本 = 1 To 8
            If 寝たきり自立度img日基本 = 8 Then
                Continue For
            End If
            work_Cell = work_Cell.CellCopy(work_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
            '□
            work_Cell.Text1 = " ・"
            work_Cell = work_Cell.CellCopy(work_Cell, pdList, fcLib.en.印刷セル_コピー方向.X軸方向, 1)
            work_Cell.Text1 = linanichijoseikatsuKetteiArr(1, 寝たきり自立度img日基本 - 1)
            '被り具合
            If Me.日常生活_痴呆 = CStr(寝たきり自立度img日基本 + 1) Then
                work_Cell.WithCircle = 20
            Else
                work_Cell.WithCircle = 0
            End If
        Next


        ' The 判定者 header is copied to the right of 基準セル, the 認知症 row of the rating area. It is
        ' raised 100 and made 200 high to span both rating rows, then written vertically with
        ' Cell縦書き.
        tmp_Cell = 基準セル.CellCopy(pdList, fcLib.en.印刷セル_コピー方向.X軸方向)
        '----------------------------------
        ' 後表示
        With tmp_Cell
            'テキスト
            .Text1 = ""
            .width = 50
            .top = .top - 100
            .height = 200
        End With
        '判定者縦
        tmp_Cell.Cell縦書き(pdList, "判定者", 40, 40, tmp_Cell.Fontsize, tmp_Cell.FontName)

        Dim i_3_1 As Integer
        Dim taitei_sya_taitei_sya_yy As Date


        ' Pass 1 builds the 寝たきり judge cell to the right of the header and re-points 基準セル to it;
        ' pass 2 copies that cell downward for 認知症. Each cell is 260 wide and 100 high and yields
        ' three pieces: the 7pt name in the top 50, the （機関名…） bracket beneath it, and the agency
        ' name.
        For i_3_1 = 1 To 2
            If i_3_1 = 1 Then
                'tmp_Cell新規作成
                tmp_Cell = tmp_Cell.CellCopy(pdList, fcLib.en.印刷セル_コピー方向.X軸方向)
                ' 基準セル is re-pointed to the first-row name cell. The 判定日 column is then
                ' copied to its right.
                基準セル = tmp_Cell
            Else
                '書き込むセルを生成　※3行目
                tmp_Cell = tmp_Cell.CellCopy(pdList, fcLib.en.印刷セル_コピー方向.Y軸方向)

            End If
            With tmp_Cell
                .height = 100 : .width = 260
            End With
            '判定者　氏名
            work_Cell = tmp_Cell.CellCopy(pdList, fcLib.en.印刷セル_コピー方向.左上)
            With work_Cell

                .Fontsize = 7
                .NoFrame = True
                .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.左上

                If i_3_1 = 1 Then
                    .Text1 = Me.寝たきり_判定者_氏名
                Else
                    .Text1 = Me.認知症_判定者_氏名
                End If
                .height = 50
            End With


            '機関名
            work_Cell = work_Cell.CellCopy(pdList, fcLib.en.印刷セル_コピー方向.Y軸方向)

            With work_Cell

                .Text1 = "（機関名" + Space(10) + "）"
            End With


            '判定者　氏名　読点 つけない　DB 必須　整合性なしのため表示できない　見たいな感じで　ポップアップさせる感じ

            '判定者　機関名

            If i_3_1 = 1 Then
                ' The agency name wraps at 5 characters per line with two lines kept. It is
                ' shifted 100 right to sit inside the bracket text.
                field = m印刷処理.MakeSentence(Me.寝たきり_判定者_機関名, 5, vbCrLf, False)
            Else
                field = m印刷処理.MakeSentence(Me.認知症_判定者_機関名, 5, vbCrLf, False)
            End If
            ReDim Preserve field(2)

            work_Cell = work_Cell.CellCopy(pdList, fcLib.en.印刷セル_コピー方向.左上)
            With work_Cell

                .Text1 = field(1)
                .Text2 = field(2)

                .left = .left + 100
            End With

        Next

        ''機関名の終わり

        '判定日
        tmp_Cell = 基準セル.CellCopy(pdList, fcLib.en.印刷セル_コピー方向.X軸方向)
        With tmp_Cell
            .width = 50
            .height = 200
        End With
        '判定日縦

        tmp_Cell.Cell縦書き(pdList, "判定日", 40, 40, tmp_Cell.Fontsize, tmp_Cell.FontName)

        'tmp_Cell新規作成
        Dim i_3_2 As Integer
        For i_3_2 = 1 To 2
            If i_3_2 = 1 Then
                work_Cell = tmp_Cell.CellCopy(pdList, fcLib.en.印刷セル_コピー方向.X軸方向)
            Else
                work_Cell = work_Cell.CellCopy(pdList, fcLib.en.印刷セル_コピー方向.Y軸方向)
            End If
            ''判定日
            With work_Cell

                .NoFrame = False
                .height = 100
                ' Width is 1770 − left, so each date cell ends exactly at the right frame whatever
                ' left the copy produced; a cell starting at 1500 gets width 270.
                .width = 1770 - .left

                .Fontsize = 7
                'テキスト
                .TextAlignH = fcLib.en.印刷セル_テキスト印刷位置.中央左
                'テキスト


                If i_3_2 = 1 Then
                    taitei_sya_taitei_sya_yy = Me.日常生活_寝たきり_年月日
                Else
                    taitei_sya_taitei_sya_yy = Me.日常生活_痴呆_年月日
                End If
                ' Each pass formats the 寝たきり or 認知症 judgement date in the Japanese era, or prints
                ' the blank placeholder when the date is empty.
                If FCLib.mAdo.isNullDate(taitei_sya_taitei_sya_yy) Then
                    .Text1 = "　　　年　月　日"
                Else
                    .Text1 = FCLib.fc.d日付関係.和暦YMD(taitei_sya_taitei_sya_yy, False)
                End If
            End With

        Next
        'アセスメント実施日
        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 9 : .FontBold = True
            .Text1 = "アセスメント実施日  "
            'テキスト

            If FCLib.mAdo.isNullDate(Me.アセスメント実施日) Then
                .Text1 += "　　年　月　日"
            Else
                .Text1 += FCLib.fc.d日付関係.和暦YMD(Me.アセスメント実施日, False)
            End If
            .NoFrame = True
            .left = 1180
            ' The assessment-date line sits 40 below the bottom of the last date cell, so it moves
            ' with the 判定日 column.
            .top = work_Cell.top + work_Cell.height + 40
            .height = 0
        End With
        'tmp_Cell新規作成
        '枠
        基準セル = tmp_Cell.CellCopy(pdList, fcLib.en.印刷セル_コピー方向.左上)
        With 基準セル
            .AttrLine = True
            .FrameBold = 1
            .width = 590
            .top += 20
            .height = 0
        End With

        tmp_Cell = tmp_Cell.CellCopy(pdList, fcLib.en.印刷セル_コピー方向.左上)
        With tmp_Cell
            .AttrLine = True
            .FrameBold = 1
            .left += 320
            .width = 0
            .top -= 20
            .height = 40
        End With


        '-----------------------------------------------------------------------------
        'tmp_Cell新規作成
        'tmp_Cell新規作成　ヘッダー外
        Dim rok_linefirstPosition_top As Integer
        ' Framed boxes behind the lower section's values, from left 280 and 1490 wide. Rows of 80,
        ' 60, 60, 80, 80 and 80 start at 1830, so the two 60-high rows split the 120-high 要介護認定
        ' caption into the 済 and 未 rows. The last copy spans the full width, 0 to 1770, and is
        ' only 10 high.
        tmp_Cell = New c印刷_Cell
        pdList.Add(tmp_Cell)
        With tmp_Cell
            'ボックス
            .Fontsize = 8 : .FontBold = False
            .Text1 = "" : .NoFrame = False
            ''テキスト
            .left = 280
            .top = 1830
            rok_linefirstPosition_top = .top

            .height = 80
            .width = 1490
        End With

        'ライン


        '----------------------------------------------
        'border
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.height = 60
        rok_linefirstPosition_top = tmp_Cell.top

        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.top = rok_linefirstPosition_top + 60
        tmp_Cell.height = 60

        rok_linefirstPosition_top = tmp_Cell.top
        '行追加


        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.top = rok_linefirstPosition_top + 60
        tmp_Cell.height = 80

        rok_linefirstPosition_top = tmp_Cell.top
        '行追加
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.height = 80

        rok_linefirstPosition_top = tmp_Cell.top
        '行追加
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.height = 80

        rok_linefirstPosition_top = tmp_Cell.top
        '行追加
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.height = 80

        rok_linefirstPosition_top = tmp_Cell.top

        '行追加
        tmp_Cell = tmp_Cell.CellCopy(tmp_Cell, pdList, fcLib.en.印刷セル_コピー方向.Y軸方向, 1)
        tmp_Cell.left = 0
        tmp_Cell.width = 1770
        tmp_Cell.height = 10

        rok_linefirstPosition_top = tmp_Cell.top
        '----------------------------------------------------
        m印刷処理.PrintDataListOfList.Add(pdList)
    End Sub

End Class
