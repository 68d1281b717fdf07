''' <summary>
''' [     /public]:[Class]
''' </summary>
Public Class c印刷_機能訓練計画書

    ''' <summary>
    ''' Plan-level record that supplies the plan number, care level, insurer and insured numbers and
    ''' the certification period. It may be Nothing; the header then prints "No. 1" and leaves the
    ''' insurance fields blank.
    ''' </summary>
    Private m通所介護計画書_基本情報 As Abstractデータ_提供サービス計画書_基本情報v5
    ''' <summary>
    ''' Plan record that drives the rest of the output: creator, user key, creation date, training
    ''' period, first evaluation, notes and the detail rows in mListデータ_詳細.
    ''' </summary>
    Private m基本と詳細データ As cデータ_提供サービス計画_機能訓練計画01_基本

    Protected ReadOnly Property Its印刷方向() As FCLib.en.印刷_方向
        Get
            Return FCLib.en.印刷_方向.縦
        End Get
    End Property

    ''' <summary>
    ''' [     /protected]:[Property]
    ''' </summary>
    Protected ReadOnly Property 印刷ドキュメント名() As String
        Get
            Return "通所介護機能訓練計画書"
        End Get
    End Property

    ''' <summary>
    ''' This form leaves _枠外作成年月日 at the Date default. The header tests that value with isNullDate
    ''' to decide whether the date box above the frame is drawn.
    ''' </summary>
    Public Sub New(ByVal iデータ_基本情報 As Abstractデータ_提供サービス計画書_基本情報v5, ByVal i基本と詳細データ As cデータ_提供サービス計画_機能訓練計画01_基本)

        Me.m通所介護計画書_基本情報 = iデータ_基本情報
        Me.m基本と詳細データ = i基本と詳細データ

    End Sub

    ''' <summary>
    ''' Bottom edge (top + height) of the last cell in the final page list, set by doPrint機能訓練計画書
    ''' for the caller to read. It is updated only when that list is non-empty.
    ''' </summary>
    Public Property _印刷_最終Top位置 As Integer

    ''' <summary>
    ''' This form also sets the date printed in the box above the frame.
    ''' </summary>
    Public Sub New(ByVal iデータ_基本情報 As Abstractデータ_提供サービス計画書_基本情報v5, ByVal i基本と詳細データ As cデータ_提供サービス計画_機能訓練計画01_基本, ByVal i枠外作成年月日 As Date)

        Me.m通所介護計画書_基本情報 = iデータ_基本情報
        Me.m基本と詳細データ = i基本と詳細データ
        Me._枠外作成年月日 = i枠外作成年月日

    End Sub

    ''' <summary>
    ''' Builds every page in a local list of page lists, then appends them in order to arg印刷データ. The
    ''' header must run before the detail because the detail positions itself from the header's
    ''' first and last cells. printDataList is passed ByRef, so when a helper starts a new page this
    ''' variable ends up holding the latest page.
    ''' </summary>
    Public Sub doPrint機能訓練計画書(ByVal arg印刷データ As List(Of List(Of c印刷_Cell)), ByVal i同意欄_交付欄印刷_Top As Integer, ByVal printWidth As Integer)
        '//////////////////////////////////////////////////////
        '// [area]:[印刷]
        '//////////////////////////////////////////////////////
        Dim printDataList As List(Of c印刷_Cell) = New List(Of c印刷_Cell)
        Dim printDataListOfList As List(Of List(Of c印刷_Cell)) = New List(Of List(Of c印刷_Cell))

        ' Usable page height: 200 * 14 - 50 = 2750. Page numbers go below it, at 2800.
        Dim printHeight As Integer = 200 * 14 - 50

        s_printHeader(printDataListOfList, printDataList, printWidth)

        ' A section that overflows is pushed onto printDataListOfList as a finished page, and
        ' printDataList is replaced with the new page's list.
        s_printDetail(printDataListOfList, printDataList, printWidth, printHeight)

        ' The helpers never add the page they are still filling, so it is added here when it has
        ' at least one cell.
        If 0 < printDataList.Count Then
            printDataListOfList.Add(printDataList)
        End If

        ' Uses the cell added last, which is the last element in list order, not necessarily the
        ' lowest cell on the page.
        If 0 < printDataList.Count Then
            Dim iTemp印刷列 As c印刷_Cell = printDataList.Item(printDataList.Count() - 1)
            Me._印刷_最終Top位置 = iTemp印刷列.top + iTemp印刷列.height
        End If

        ' When the content ends below the top at which the caller prints the consent and delivery
        ' section, an empty page list is appended; it later receives only its page number. If the
        ' last list was empty, the comparison uses the value left from an earlier call, or 0 on a
        ' new instance.
        If Me._印刷_最終Top位置 > i同意欄_交付欄印刷_Top Then
            printDataList = New List(Of c印刷_Cell)
            printDataListOfList.Add(printDataList)
        End If

        ' Numbering runs after the extra page is decided, so the total includes it.
        s_addページ値(printDataListOfList, printWidth, printHeight)

        For Each データリスト As List(Of c印刷_Cell) In printDataListOfList
            arg印刷データ.Add(データリスト)
        Next

    End Sub

    ''' <summary>
    ''' Date shown in the box above the frame; it stays the Date default when the two-argument
    ''' constructor is used.
    ''' </summary>
    Private Property _枠外作成年月日 As Date

    ''' <summary>
    ''' Lays out the title block and the three-row user table on pdList. Almost every cell is made
    ''' by CellCopy from a neighbour in the stated direction, so statement order fixes every
    ''' position. s_printDetail later reads pdList.Item(0) and the last cell as anchors.
    ''' </summary>
    Private Sub s_printHeader(ByVal printDataOfDataList As List(Of List(Of c印刷_Cell)), ByRef pdList As List(Of c印刷_Cell), ByVal printWidth As Integer)
        '//////////////////////////////////////////////////////
        '// [area]:[印刷]
        '//////////////////////////////////////////////////////
        Dim iColor_項目 As System.Drawing.Color = System.Drawing.Color.FromArgb(215, 215, 215)
        ' The plan's creation date serves both as the printed creation date and as the reference
        ' date for the user's age.
        Dim iTemp作成日 As Date = Me.m基本と詳細データ.作成日

        '枠外上部
        Dim pCell枠外上部1行目 As New c印刷_Cell(pdList)

        With pCell枠外上部1行目
            .left = 0
            .height = 50
            .width = 570
            .FontSet(10, "ＭＳ ゴシック", False, False)

            ' With no date the box loses its frame and prints nothing, but it still occupies space
            ' for the cells copied from it.
            If FCLib.mAdo.isNullDate(Me._枠外作成年月日) = True Then
                .NoFrame = True
                .Text1 = ""
            Else
                ' The date is formatted in the Japanese era and the space after 平成 is removed, so
                ' the era name runs straight into the year.
                .Text1 = Replace(FCLib.fc.d日付関係.__和暦YMD_MyDate内部用(Me._枠外作成年月日, ""), "平成 ", "平成")
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_中央
            End If

        End With

        Dim pCell枠外上部1行目_4分割目 As c印刷_Cell

        ' Placed below the date box and used as the plan number line.
        pCell枠外上部1行目_4分割目 = pCell枠外上部1行目.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_下へ)

        With pCell枠外上部1行目_4分割目
            .NoFrame = True
            .FontSet(10, "ＭＳ ゴシック", False, False)
            ' Math.Max keeps the number at least 1, so both a missing basic-info record and a plan
            ' number of 0 print "No. 1".
            .Text1 = "No. " & Math.Max(1, If(Me.m通所介護計画書_基本情報 Is Nothing, 0, Me.m通所介護計画書_基本情報.計画書番号))
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_左詰め
        End With

        Dim pCell枠外上部2行目 As c印刷_Cell
        ' Copied from the date box, not from the number line, and then widened to the full print
        ' width.
        pCell枠外上部2行目 = pCell枠外上部1行目.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_下へ)

        With pCell枠外上部2行目
            .NoFrame = True
            .width = printWidth
            .height = 40
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_右詰め
            .FontSet(9, "ＭＳ ゴシック", False, False)
            ' The trailing full-width spaces leave room for the creator's name, which another cell
            ' overlays.
            .Text1 = "作成者氏名：　　　　　　　　　　"
        End With

        Dim pCell作成者_下線 As c印刷_Cell
        ' A zero-height line cell: width 520 aligned to the right margin, then moved to the row's
        ' bottom edge by adding its height to top before height becomes 0.
        pCell作成者_下線 = pCell枠外上部2行目.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_上へ)

        With pCell作成者_下線
            .AttrLine = True
            .FrameBold = 1
            .width = 520
            .left = printWidth - .width
            .top += .height
            .height = 0
        End With

        ' Staff record looked up by the plan's creator key. Its 氏名 is cut to 17 half-width
        ' characters below.
        Dim ip作成者 As cデータ_ログイン = mCashManager.Get職員情報(Me.m基本と詳細データ.作成者)

        Dim pCell作成者氏名 As c印刷_Cell
        pCell作成者氏名 = pCell枠外上部2行目.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_上へ)

        With pCell作成者氏名
            ' left is derived from the width inherited from the copied row. With that width equal
            ' to printWidth, the name starts 300 units from the right edge and, at width 250,
            ' stops 50 units short of it.
            .left = .width - 300
            .width = 250
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_左詰め
            .Text1 = " " & FCLib.fc.s文字関係.Mid_半角文字数指定(ip作成者.氏名, 17, False)
        End With

        Dim pCell枠外上部3行目_日付 As c印刷_Cell
        ' The creation-date row sits 10 units lower than a plain downward copy would, leaving
        ' space below the first underline.
        pCell枠外上部3行目_日付 = pCell枠外上部2行目.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_下へ)
        pCell枠外上部3行目_日付.top += 10
        pCell枠外上部3行目_日付.Text1 = "作成年月日：　　　　　　　　　　"

        Dim pCell日付_上部3行目 As c印刷_Cell
        pCell日付_上部3行目 = pCell作成者氏名.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_下へ)
        With pCell日付_上部3行目
            .top += 10
            .Text1 = FCLib.fc.d日付関係.__和暦YMD_MyDate内部用(iTemp作成日, "")
        End With

        Dim pCell枠外上部4行右端 As c印刷_Cell
        ' Second underline, moved to the bottom edge of the creation-date value cell.
        pCell枠外上部4行右端 = pCell作成者_下線.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_上へ)
        With pCell枠外上部4行右端
            .top = pCell日付_上部3行目.top + pCell日付_上部3行目.height
        End With

        '枠外上部色つき
        Dim pCell枠外上部色つき As c印刷_Cell

        ' Title band placed 20 units below the date, starting at the left edge of the page's first
        ' cell and spanning the full print width.
        pCell枠外上部色つき = pCell日付_上部3行目.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_下へ)

        With pCell枠外上部色つき
            .top += 20
            .left = pdList.Item(0).left
            .height = 70
            .width = printWidth
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_中央
            .FontSet(13, "ＭＳ ゴシック", False, False)
            .Text1 = "個別機能訓練計画書"
        End With

        Dim ipCell利用者項目 As c印刷_Cell
        ipCell利用者項目 = pCell枠外上部色つき.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_下へ)

        With ipCell利用者項目
            .NoFrame = False
            ' Aligned with the first cell on the page, whose left is 0.
            .left = pdList(0).left
            .width = 150
            .height = 80
            .FrameBold = 4
            .FontSet(9, "ＭＳ ゴシック", False, False)
            .BackColor = iColor_項目
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_中央
            .Text1 = "利用者"
            .Text2 = "氏　名"
        End With

        Dim ipCell利用者 As cCashRiyosya
        ' User record taken from the cache by FK_利用者. Its name, sex, birth date, address, postal
        ' code and phone feed the table.
        ipCell利用者 = mCashManager.Get利用者情報(Me.m基本と詳細データ.FK_利用者)

        '//データ
        Dim pCell利用者項目_氏名_上段 As c印刷_Cell
        pCell利用者項目_氏名_上段 = ipCell利用者項目.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_右へ)

        With pCell利用者項目_氏名_上段
            .width = 300
            .BackColor = System.Drawing.Color.White '//背景色
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_左詰め
        End With

        ' The name passes through ConvertSecretString under the personal-information print option
        ' and then gets the honorific 様.
        Dim ip_氏名 As String = m印刷処理.append敬称_様など(m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, ipCell利用者.simei, 0), "様", True)

        ' The name text cell is laid out by the shared helper inside the bounds of the upper name
        ' cell.
        Dim pcell_利用者項目_氏名 As c印刷_Cell _
        = c印刷_Cell.f_create枠内印刷_氏名など_1行優先後2行分割(pdList, pCell利用者項目_氏名_上段, ip_氏名, 10, 7, " ", 4, 0, 0)

        Dim pCell利用者項目_性別_上段 As c印刷_Cell
        pCell利用者項目_性別_上段 = pCell利用者項目_氏名_上段.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_右へ)

        pCell利用者項目_性別_上段.width = 120
        pCell利用者項目_性別_上段.BackColor = iColor_項目
        pCell利用者項目_性別_上段.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_中央
        pCell利用者項目_性別_上段.Text1 = "性　別"

        Dim pCell利用者項目_性別_下段 As c印刷_Cell
        pCell利用者項目_性別_下段 = pCell利用者項目_性別_上段.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_右へ)

        pCell利用者項目_性別_下段.width = 85
        pCell利用者項目_性別_下段.BackColor = System.Drawing.Color.White '//背景色
        ' Prints the first character of the stored sex followed by 性.
        pCell利用者項目_性別_下段.Text1 = Mid(ipCell利用者.seibetu, 1, 1) & "性"
        pCell利用者項目_性別_下段.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_左詰め

        Dim pCell利用者項目_生年月日_上段 As c印刷_Cell
        pCell利用者項目_生年月日_上段 = pCell利用者項目_性別_下段.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_右へ)

        pCell利用者項目_生年月日_上段.width = 150
        pCell利用者項目_生年月日_上段.BackColor = iColor_項目
        pCell利用者項目_生年月日_上段.Text1 = "生年月日"
        pCell利用者項目_生年月日_上段.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_中央

        Dim pCell利用者項目_生年月日_下段 As c印刷_Cell
        pCell利用者項目_生年月日_下段 = pCell利用者項目_生年月日_上段.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_右へ)

        pCell利用者項目_生年月日_下段.width = 320
        pCell利用者項目_生年月日_下段.BackColor = System.Drawing.Color.White '//背景色
        pCell利用者項目_生年月日_下段.Text1 = FCLib.fc.d日付関係.__和暦YMD_MyDate内部用(ipCell利用者.birth, "")
        pCell利用者項目_生年月日_下段.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_左詰め

        Dim pCell利用者項目_年齢_上段 As c印刷_Cell
        pCell利用者項目_年齢_上段 = pCell利用者項目_生年月日_下段.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_右へ)

        pCell利用者項目_年齢_上段.width = 120
        pCell利用者項目_年齢_上段.BackColor = iColor_項目
        pCell利用者項目_年齢_上段.Text1 = "年　齢"
        pCell利用者項目_年齢_上段.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_中央

        Dim pCell利用者項目_年齢_下段 As c印刷_Cell
        pCell利用者項目_年齢_下段 = pCell利用者項目_年齢_上段.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_右へ)

        pCell利用者項目_年齢_下段.width = 110
        pCell利用者項目_年齢_下段.BackColor = System.Drawing.Color.White '//背景色
        ' Age is computed at the plan's creation date, not the print date, so a reprint shows the
        ' same age.
        pCell利用者項目_年齢_下段.Text1 = (FCLib.fc.d日付関係.年齢(ipCell利用者.birth, iTemp作成日) & " 歳")
        pCell利用者項目_年齢_下段.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_左詰め

        Dim pCell利用者項目_要介護度_上段 As c印刷_Cell
        pCell利用者項目_要介護度_上段 = pCell利用者項目_年齢_下段.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_右へ)

        pCell利用者項目_要介護度_上段.width = 140
        pCell利用者項目_要介護度_上段.BackColor = iColor_項目
        pCell利用者項目_要介護度_上段.Text1 = "要介護度"
        pCell利用者項目_要介護度_上段.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_中央

        '//2019.08.23 [A-20190703-2]
        Dim ip要介護度 As String = ""
        Dim ip保険者番号 As String = ""
        Dim ip被保険者番号 As String = ""
        Dim ip認有効開始 As Date = Nothing
        Dim ip認有効終了 As Date = Nothing

        If Me.m通所介護計画書_基本情報 IsNot Nothing Then
            ip要介護度 = Me.m通所介護計画書_基本情報.要介護度
            ip保険者番号 = Me.m通所介護計画書_基本情報.保険者番号
            ip被保険者番号 = Me.m通所介護計画書_基本情報.被保険者番号
            ip認有効開始 = Me.m通所介護計画書_基本情報.認定有効期間開始
            ip認有効終了 = Me.m通所介護計画書_基本情報.認定有効期間終了
        End If

        Dim pCell利用者項目_要介護度_下段 As c印刷_Cell
        pCell利用者項目_要介護度_下段 = pCell利用者項目_要介護度_上段.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_右へ)

        ' The last cell of the row stretches to the right margin; the other rows end the same way.
        pCell利用者項目_要介護度_下段.width = printWidth - pCell利用者項目_要介護度_下段.left
        pCell利用者項目_要介護度_下段.BackColor = System.Drawing.Color.White '//背景色
        pCell利用者項目_要介護度_下段.Text1 = ip要介護度
        pCell利用者項目_要介護度_下段.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_左詰め

        Dim pCell利用者項目_被保険者番号_上段 As c印刷_Cell
        ' The second row starts directly under the user label cell.
        pCell利用者項目_被保険者番号_上段 = ipCell利用者項目.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_下へ)

        pCell利用者項目_被保険者番号_上段.width = 220
        pCell利用者項目_被保険者番号_上段.Text1 = "被保険者番号"
        pCell利用者項目_被保険者番号_上段.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_中央


        Dim pCell利用者項目_被保険者番号_表記_下段 As c印刷_Cell
        pCell利用者項目_被保険者番号_表記_下段 = pCell利用者項目_被保険者番号_上段.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_右へ)

        pCell利用者項目_被保険者番号_表記_下段.width = 200
        pCell利用者項目_被保険者番号_表記_下段.BackColor = System.Drawing.Color.White '//背景色
        ' The insured number is masked under the same print option as the name; the insurer number
        ' is printed unchanged.
        pCell利用者項目_被保険者番号_表記_下段.Text1 = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, ip被保険者番号, 0)
        pCell利用者項目_被保険者番号_表記_下段.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_左詰め

        Dim pCell利用者項目_保険者番号_上段 As c印刷_Cell
        pCell利用者項目_保険者番号_上段 = pCell利用者項目_被保険者番号_表記_下段.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_右へ)

        pCell利用者項目_保険者番号_上段.width = 190
        pCell利用者項目_保険者番号_上段.BackColor = iColor_項目
        pCell利用者項目_保険者番号_上段.Text1 = "保険者番号"
        pCell利用者項目_保険者番号_上段.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_中央

        Dim pCell利用者項目_保険者番号_下段 As c印刷_Cell
        pCell利用者項目_保険者番号_下段 = pCell利用者項目_保険者番号_上段.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_右へ)

        pCell利用者項目_保険者番号_下段.width = 130
        pCell利用者項目_保険者番号_下段.BackColor = System.Drawing.Color.White '//背景色
        pCell利用者項目_保険者番号_下段.Text1 = ip保険者番号
        pCell利用者項目_保険者番号_下段.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_左詰め

        Dim pCell利用者項目_認定有効期間_上段 As c印刷_Cell
        pCell利用者項目_認定有効期間_上段 = pCell利用者項目_保険者番号_下段.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_右へ)

        pCell利用者項目_認定有効期間_上段.width = 250
        pCell利用者項目_認定有効期間_上段.BackColor = iColor_項目
        pCell利用者項目_認定有効期間_上段.Text1 = "認定の有効期間"
        pCell利用者項目_認定有効期間_上段.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_中央

        Dim pCell利用者項目_認定有効期間_下段 As c印刷_Cell
        pCell利用者項目_認定有効期間_下段 = pCell利用者項目_認定有効期間_上段.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_右へ)

        pCell利用者項目_認定有効期間_下段.width = printWidth - pCell利用者項目_認定有効期間_下段.left
        pCell利用者項目_認定有効期間_下段.BackColor = System.Drawing.Color.White '//背景色
        pCell利用者項目_認定有効期間_下段.Text1 = FCLib.fc.d日付関係.__和暦YMD_MyDate内部用(ip認有効開始, "") & " ～" & FCLib.fc.d日付関係.__和暦YMD_MyDate内部用(ip認有効終了, "")
        pCell利用者項目_認定有効期間_下段.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_左詰め

        '//住所　１行目
        Dim pCell住所項目 As c印刷_Cell

        '//住所
        pCell住所項目 = pCell利用者項目_被保険者番号_上段.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_下へ)

        ' Matches the label column width of the first row.
        pCell住所項目.width = ipCell利用者項目.width
        pCell住所項目.Text1 = "住　所"
        pCell住所項目.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_中央

        Dim pCell住所項目_上段 As c印刷_Cell
        pCell住所項目_上段 = pCell住所項目.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_右へ)

        ' Holds back 370 units on the right for the phone label (150 wide) and the phone value.
        pCell住所項目_上段.width = printWidth - pCell住所項目_上段.left - 370
        pCell住所項目_上段.BackColor = System.Drawing.Color.White '  //背景色
        pCell住所項目_上段.Text1 = " "

        '//2007.09.02 追加
        If "" <> ipCell利用者.yubinNo Then
            ' The postal-code prefix is added only when the code is non-empty, and it is masked
            ' like the other personal fields.
            pCell住所項目_上段.Text1 &= "〒 " & m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, ipCell利用者.yubinNo, 0) & " "
            pCell住所項目_上段.Text2 = "　"
        End If

        pCell住所項目_上段.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_左詰め

        Dim pCell住所項目_下段 As c印刷_Cell
        ' Frameless overlay at the same position. Both of its text lines start with seven
        ' full-width spaces, so the address does not overwrite the postal-code prefix.
        pCell住所項目_下段 = pCell住所項目_上段.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_上へ)
        pCell住所項目_下段.NoFrame = True
        pCell住所項目_下段.Text1 = "　　　　　　　"
        pCell住所項目_下段.Text2 = pCell住所項目_下段.Text1

        ' Prefecture, city and the two remaining address parts are joined and wrapped at 27.
        Dim iTemp住所_上段2行分() As String = FCLib.fc.s文字関係.MakeSentence( _
                ipCell利用者.JusyoKen + ipCell利用者.JusyoSiku + ipCell利用者.JusyoSonota1 + ipCell利用者.JusyoSonota2, 27, vbCrLf, False, False)
        ' Guarantees that elements 1 and 2 exist; element 0 is never printed. Any further wrapped
        ' lines are dropped, so at most two address lines print.
        ReDim Preserve iTemp住所_上段2行分(2)

        pCell住所項目_下段.Text1 &= m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, iTemp住所_上段2行分(1), 0)
        pCell住所項目_下段.Text2 &= m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, iTemp住所_上段2行分(2), 0)

        Dim pCell住所項目_電話_上段 As c印刷_Cell
        pCell住所項目_電話_上段 = pCell住所項目_上段.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_右へ)

        pCell住所項目_電話_上段.width = 150
        pCell住所項目_電話_上段.BackColor = iColor_項目
        pCell住所項目_電話_上段.Text1 = "電話番号"
        pCell住所項目_電話_上段.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_中央

        Dim pCell住所項目_電話_下段 As c印刷_Cell
        pCell住所項目_電話_下段 = pCell住所項目_電話_上段.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_右へ)

        pCell住所項目_電話_下段.width = printWidth - pCell住所項目_電話_下段.left
        pCell住所項目_電話_下段.BackColor = System.Drawing.Color.White '//背景色
        ' The phone number is masked under the same option.
        pCell住所項目_電話_下段.Text1 = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, ipCell利用者.TEL, 0)
        pCell住所項目_電話_下段.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_左詰め

    End Sub

    ''' <summary>
    ''' Places the training period, first evaluation, detail table and notes one under another, 30
    ''' units apart, carrying the running top in ioy. The two helpers move a block to a new page
    ''' when it does not fit above printHeight.
    ''' </summary>
    Private Sub s_printDetail(ByVal printDataOfDataList As List(Of List(Of c印刷_Cell)), ByRef pdList As List(Of c印刷_Cell), _
                        ByVal printWidth As Integer, ByVal printHeight As Integer)
        '//////////////////////////////////////////////////////
        '// [area]:[印刷]
        '//////////////////////////////////////////////////////
        Dim pc As c印刷_Cell = Nothing

        Dim iColor_見出し As System.Drawing.Color = System.Drawing.Color.FromArgb(215, 215, 215)

        Dim ild As Integer = pdList.Item(0).left
        Dim ito As Integer = pdList.Item(0).top
        ' Starts below the last cell the header added, the phone value on the third row.
        Dim ioy As Integer = pdList.Item(pdList.Count - 1).top + pdList.Item(pdList.Count - 1).height

        ' Gap between sections.
        Dim ip行の高さ As Integer = 30

        Dim pCell利用者項目_詳細_訓練期間 As c印刷_Cell

        Dim pCell利用者項目_訓練期間_見出し As c印刷_Cell

        '//訓練期間 高さ２行 幅左２分の１
        Dim ip見出し高さ As Integer
        ' Height used for every section heading and for the table's column header.
        ip見出し高さ = 60

        pc = New c印刷_Cell(pdList)
        pCell利用者項目_訓練期間_見出し = pc
        With pCell利用者項目_訓練期間_見出し
            .left = ild
            .height = ip見出し高さ
            .width = 300
            ' The period row sits 30 units below the user table.
            .top = ioy + ip行の高さ
            .FrameBold = 4
            .BackColor = iColor_見出し
            .Text1 = "　訓練期間"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_左詰め
            .FontSet(10, "ＭＳ ゴシック", False, False)
        End With
        pc = Nothing


        ' The period value fills the rest of the row.
        pCell利用者項目_詳細_訓練期間 = pCell利用者項目_訓練期間_見出し.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_右へ)

        With pCell利用者項目_詳細_訓練期間
            .BackColor = System.Drawing.Color.White '//背景色
            .width = printWidth - pCell利用者項目_詳細_訓練期間.left
            .Text1 = FCLib.fc.d日付関係.__和暦YMD_MyDate内部用(Me.m基本と詳細データ.開始日, "") & " ～" & FCLib.fc.d日付関係.__和暦YMD_MyDate内部用(Me.m基本と詳細データ.終了日, "")
        End With

        ' The next section starts 30 units below the period row.
        ioy = pCell利用者項目_詳細_訓練期間.top + pCell利用者項目_詳細_訓練期間.height + ip行の高さ

        '//初回評価000000000000000000000000000000000000000000000000000000000000000000000000000000000
        Dim p_印刷行データ() As String = FCLib.fc.s文字関係.MakeSentence(FCLib.fc.s文字関係.DecodeChar(Me.m基本と詳細データ.初回評価, True), 40, vbCrLf, False, False)

        Dim ip特記事項開始Top As Integer
        ' Line pitch shared by both multi-line helpers.
        Dim ip印刷行ピッチ高さ As Integer = 45
        ip特記事項開始Top = Math.Max(pCell利用者項目_訓練期間_見出し.height, ip印刷行ピッチ高さ * (p_印刷行データ.Length - 1))

        ' Template only: the helper copies its position, size, colour, font and label into the
        ' cells it creates on the page.
        Dim pCell住所項目_初回評価_見出し = New c印刷_Cell
        With pCell住所項目_初回評価_見出し
            .left = pCell利用者項目_訓練期間_見出し.left
            .top = ioy
            .width = pCell利用者項目_訓練期間_見出し.width
            .height = pCell利用者項目_訓練期間_見出し.height
            .Text1 = "　初回評価"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_左詰め
            .BackColor = iColor_見出し
            .FrameBold = 4
            .FontSet(10, "ＭＳ ゴシック", False, False)
        End With

        ' Template whose height of 45 sets the line pitch and whose width, running to the right
        ' margin, sets the data column.
        Dim pCell住所項目_初回評価_内容 As New c印刷_Cell
        With pCell住所項目_初回評価_内容
            .left = pCell住所項目_初回評価_見出し.left + pCell住所項目_初回評価_見出し.width
            .top = pCell住所項目_初回評価_見出し.top
            .height = ip印刷行ピッチ高さ
            .width = printWidth - .left
        End With

        ' ioy comes back as the bottom of the printed block. The next-page top is the top of the
        ' first cell in the current list, and True makes a block that does not fit start on a new
        ' page.
        Me.s_print複数行_初回評価と特記事項(printDataOfDataList, pdList, _
            p_印刷行データ, pCell住所項目_初回評価_見出し, pCell住所項目_初回評価_内容, _
            ioy, printHeight, pdList.Item(0).top, True)
        ioy = ioy + ip行の高さ

        '//項目000000000000000000000000000000000000000000000000000000000000000000000000000000000
        Dim p見出し_項番Cell As New c印刷_Cell()
        p見出し_項番Cell.left = ild
        p見出し_項番Cell.height = ip見出し高さ

        p見出し_項番Cell.width = 70
        p見出し_項番Cell.FrameBold = 4
        p見出し_項番Cell.BackColor = pCell住所項目_初回評価_見出し.BackColor

        p見出し_項番Cell.FontSet(pCell住所項目_初回評価_見出し.Fontsize, "ＭＳ ゴシック", False, False)
        p見出し_項番Cell.Text1 = "項番"
        p見出し_項番Cell.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_中央

        Dim p見出し_内容Cell As New c印刷_Cell()
        p見出し_内容Cell.left = p見出し_項番Cell.left + p見出し_項番Cell.width
        p見出し_内容Cell.height = ip見出し高さ

        p見出し_内容Cell.width = 630

        p見出し_内容Cell.FrameBold = 4
        p見出し_内容Cell.BackColor = pCell住所項目_初回評価_見出し.BackColor
        p見出し_内容Cell.FontSet(pCell住所項目_初回評価_見出し.Fontsize, "ＭＳ ゴシック", False, False)
        p見出し_内容Cell.Text1 = "内容"
        p見出し_内容Cell.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_中央

        Dim p見出し_目標Cell As New c印刷_Cell()
        p見出し_目標Cell.left = p見出し_内容Cell.left + p見出し_内容Cell.width
        p見出し_目標Cell.height = p見出し_内容Cell.height

        p見出し_目標Cell.width = 620

        p見出し_目標Cell.FrameBold = p見出し_内容Cell.FrameBold
        p見出し_目標Cell.BackColor = p見出し_内容Cell.BackColor
        p見出し_目標Cell.FontSet(p見出し_内容Cell.Fontsize, "ＭＳ ゴシック", False, False)
        p見出し_目標Cell.Text1 = "強度の目標・回数・セット数"
        p見出し_目標Cell.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_中央

        Dim p見出し_特記事項Cell As New c印刷_Cell()
        p見出し_特記事項Cell.left = p見出し_目標Cell.left + p見出し_目標Cell.width
        p見出し_特記事項Cell.height = p見出し_内容Cell.height

        p見出し_特記事項Cell.width = printWidth - p見出し_特記事項Cell.left

        p見出し_特記事項Cell.FrameBold = p見出し_内容Cell.FrameBold
        p見出し_特記事項Cell.BackColor = p見出し_内容Cell.BackColor
        p見出し_特記事項Cell.FontSet(p見出し_内容Cell.Fontsize, "ＭＳ ゴシック", False, False)
        p見出し_特記事項Cell.Text1 = "個人の特記"
        p見出し_特記事項Cell.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_中央

        ' mListデータ_詳細 is sorted inside the helper, and each detail row becomes its own block.
        Me.s_print複数行_訓練内容の詳細行(printDataOfDataList, pdList, _
                        Me.m基本と詳細データ.mListデータ_詳細, _
                        p見出し_項番Cell, p見出し_内容Cell, p見出し_目標Cell, p見出し_特記事項Cell, _
                        ip印刷行ピッチ高さ, _
                        ioy, printHeight, pdList.Item(0).top, True)

        ioy = ioy + ip行の高さ
        '//特記事項000000000000000000000000000000000000000000000000000000000000000000000000000000000
        p_印刷行データ = FCLib.fc.s文字関係.MakeSentence(FCLib.fc.s文字関係.DecodeChar(Me.m基本と詳細データ.特記事項, True), 40, vbCrLf, False, False)

        Dim pCell住所項目_特記事項_見出し = New c印刷_Cell
        With pCell住所項目_特記事項_見出し
            .left = pCell利用者項目_訓練期間_見出し.left
            .top = ioy
            .width = pCell利用者項目_訓練期間_見出し.width
            .height = pCell利用者項目_訓練期間_見出し.height
            .Text1 = "　特記事項"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_左詰め
            .BackColor = iColor_見出し
            .FrameBold = 4
            .FontSet(10, "ＭＳ ゴシック", False, False)
        End With

        Dim pCell住所項目_特記事項_内容 As New c印刷_Cell
        With pCell住所項目_特記事項_内容
            .left = pCell住所項目_特記事項_見出し.left + pCell住所項目_特記事項_見出し.width
            .top = pCell住所項目_特記事項_見出し.top
            .height = ip印刷行ピッチ高さ
            .width = printWidth - .left
        End With


        ' Same block layout as the first evaluation.
        Me.s_print複数行_初回評価と特記事項(printDataOfDataList, pdList, _
            p_印刷行データ, pCell住所項目_特記事項_見出し, pCell住所項目_特記事項_内容, _
            ioy, printHeight, pdList.Item(0).top, True)
        ioy = ioy + ip行の高さ

    End Sub

    Private Sub s_printFooter(ByVal printDataOfDataList As List(Of List(Of c印刷_Cell)), ByRef pdList As List(Of c印刷_Cell), _
                        ByVal printWidth As Integer, ByVal printHeight As Integer)
        '//////////////////////////////////////////////////////
        '// [area]:[印刷]
        '//////////////////////////////////////////////////////
    End Sub

    ''' <summary>
    ''' Adds an "n / total" cell to every page list, full print width, at printHeight + 50 = 2800.
    ''' The total is the number of lists, including any empty extra page.
    ''' </summary>
    Private Sub s_addページ値(ByVal printDataOfDataList As List(Of List(Of c印刷_Cell)), ByVal printWidth As Integer, ByVal printHeight As Integer)
        '//////////////////////////////////////////////////////
        '// [area]:[印刷]
        '//////////////////////////////////////////////////////
        For 行index As Integer = 0 To printDataOfDataList.Count - 1
            Dim pCell As c印刷_Cell = New c印刷_Cell(printDataOfDataList.Item(行index))
            With pCell
                .NoFrame = True
                .width = printWidth
                .height = 50
                .top = printHeight + 50
                .FontSet(8, "ＭＳ ゴシック", False, False)
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_中央
                .Text1 = (行index + 1) & " / " & printDataOfDataList.Count
            End With
        Next
    End Sub

    ''' <summary>
    ''' Prints text lines as a block with a heading column on the left; lines are read from element
    ''' 1 of i印刷行データList, and io現在の印刷Top moves to the block's bottom. A page break appends pdList to
    ''' printDataListOfList and replaces pdList, and the ByRef parameter hands the new page back to
    ''' the caller.
    ''' </summary>
    Private Sub s_print複数行_初回評価と特記事項(ByVal printDataListOfList As List(Of List(Of c印刷_Cell)), ByRef pdList As List(Of c印刷_Cell), _
                                    ByVal i印刷行データList() As String, _
                                    ByVal i見出しCell As c印刷_Cell, ByVal iデータCell As c印刷_Cell, _
                                    ByRef io現在の印刷Top As Integer, _
                                    ByVal i印刷可能最終Top As Integer, ByVal i次ページ印刷Top As Integer, _
                                    ByVal is先頭ページは分割しない As Boolean)
        '//////////////////////////////////////////////////////
        '// [area]:[印刷]
        '//////////////////////////////////////////////////////
        If "" = i印刷行データList(UBound(i印刷行データList)) Then
            ReDim Preserve i印刷行データList(UBound(i印刷行データList) - 1)
        End If

        ' An array with no printable element is grown to two elements so one blank line still
        ' prints. This also covers an array emptied by the previous step.
        If 0 >= UBound(i印刷行データList) Then
            ReDim Preserve i印刷行データList(1)
        End If

        Dim ip印刷開始Top As Integer
        ip印刷開始Top = io現在の印刷Top

        Dim i行目 As Integer = 1
        ' Loops until every line is placed; each pass prints what fits on the current page.
        While (i行目 < i印刷行データList.Length)
            Dim total残り行数 As Integer = i印刷行データList.Length - i行目
            ' Example: limit 2750, start 2500 and line height 45 give Fix(250 / 45) = 5 lines.
            Dim w現在の幅印刷可能行数 As Integer = Fix((i印刷可能最終Top - ip印刷開始Top) / iデータCell.height)

            '次ページへスキップ
            If total残り行数 <= w現在の幅印刷可能行数 Then

            Else
                ' If the block already starts at the page top, or the flag is set, the remaining
                ' lines go to a new page: the current list is closed, a new one is started and the
                ' capacity is recomputed. Both call sites pass True, so a block that does not fit
                ' always moves, and a block longer than a page prints one page's worth per pass.
                If ip印刷開始Top = i次ページ印刷Top OrElse is先頭ページは分割しない Then
                    ip印刷開始Top = i次ページ印刷Top
                    w現在の幅印刷可能行数 = Fix((i印刷可能最終Top - ip印刷開始Top) / iデータCell.height)

                    printDataListOfList.Add(pdList)
                    pdList = New List(Of c印刷_Cell)
                End If
            End If

            ' When enough space remains, all remaining lines print in this pass.
            Dim wp印刷行数 As Integer = Math.Min(total残り行数, w現在の幅印刷可能行数)
            If 0 < wp印刷行数 Then
                ' The block is at least as tall as the heading: one 45-unit line gives 60, three
                ' give 135.
                Dim i見出し実印刷height As Integer = Math.Max(i見出しCell.height, wp印刷行数 * iデータCell.height)

                ' Heading frame spanning the whole block height in the heading column.
                Dim i見出しCell見出し As c印刷_Cell = New c印刷_Cell(pdList, True, i見出しCell.left, ip印刷開始Top, i見出しCell.width, i見出し実印刷height, i見出しCell.BackColor)

                ' Data frame to its right, with the data template's width and a transparent
                ' background.
                Dim p1行目データcell As c印刷_Cell = i見出しCell見出し.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_右へ)
                p1行目データcell.width = iデータCell.width
                p1行目データcell.BackColor = System.Drawing.Color.Transparent
                ' The heading label is overlaid with no frame and only the heading's own height,
                ' so it sits at the top of the block.
                i見出しCell見出し = i見出しCell見出し.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_上へ)

                With i見出しCell見出し
                    .NoFrame = True
                    .height = i見出しCell.height
                    .Text1 = i見出しCell.Text1
                    .TextAlignH = i見出しCell.TextAlignH
                    .FontSet(i見出しCell.Fontsize, "ＭＳ ゴシック", False, False)
                    .BackColor = System.Drawing.Color.Transparent
                End With

                Dim pc見出し項目行 As c印刷_Cell
                pc見出し項目行 = Nothing
                Dim c As Integer

                For c = 0 To CInt(wp印刷行数 - 1)
                    If 0 = c Then
                        ' First line overlay. For a single line it takes the whole block height,
                        ' matching the 60-unit heading.
                        pc見出し項目行 = p1行目データcell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_上へ)

                        With pc見出し項目行
                            .NoFrame = True
                            .height = iデータCell.height
                            If 1 = wp印刷行数 Then
                                .height = i見出し実印刷height
                            End If
                            .FontSet(9, "ＭＳ ゴシック", False, False)
                        End With
                    Else
                        ' Each later line goes one line height below the previous one.
                        pc見出し項目行 = pc見出し項目行.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_下へ)
                    End If

                    With pc見出し項目行
                        ' i行目 + c picks the next unprinted line.
                        .Text1 = " " & i印刷行データList(i行目 + c)
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_左詰め
                    End With
                Next
                i行目 = i行目 + wp印刷行数

                ip印刷開始Top = ip印刷開始Top + i見出し実印刷height
            End If
        End While
        io現在の印刷Top = ip印刷開始Top
    End Sub

    ''' <summary>
    ''' Prints detail rows as a four-column table (number, content, target, notes), with the column
    ''' header at the top of each page section. Each row becomes a block sized by its tallest column
    ''' and moves to a new page when it does not fit.
    ''' </summary>
    Private Sub s_print複数行_訓練内容の詳細行(ByVal printDataListOfList As List(Of List(Of c印刷_Cell)), ByRef pdList As List(Of c印刷_Cell), _
                                ByVal i詳細行_リスト As List(Of cデータ_提供サービス計画_機能訓練計画02_詳細), _
                                ByVal i見出し_項番Cell As c印刷_Cell, ByVal i見出し_内容Cell As c印刷_Cell, ByVal i見出し_目標Cell As c印刷_Cell, _
                                ByVal i見出し_特記事項Cell As c印刷_Cell, _
                                ByVal iデータ行_Height As Integer, _
                                ByRef io現在の印刷Top As Integer, _
                                ByVal i印刷可能最終Top As Integer, ByVal i次ページ印刷Top As Integer, _
                                ByVal is先頭ページは分割しない As Boolean _
                                )
        '//////////////////////////////////////////////////////
        '// [area]:[印刷]
        '//////////////////////////////////////////////////////
        Dim is先頭行 As Boolean = True

        Dim ip表示順リスト As cFor(Of cデータ_提供サービス計画_機能訓練計画02_詳細)
        Dim ie項番リスト As cデータ_提供サービス計画_機能訓練計画02_詳細

        Dim ip開始行 As Integer
        ip開始行 = io現在の印刷Top

        '//表示順に並べる→等しくないものは表示順が変更されているため、新しい方のモノを採用
        Dim temp表示順リスト As New List(Of cデータ_提供サービス計画_機能訓練計画02_詳細)

        ' Insertion sort by 表示SEQ番号: each row goes before the first existing row with a larger
        ' number, or at the end. Equal numbers keep their input order, e.g. 3, 1, 3, 2 becomes 1,
        ' 2, 3, 3 with the two 3s in original order. Every row is kept.
        For Each A項目の詳細行 In i詳細行_リスト
            Dim 追加済み表示順 As Boolean = False
            Dim 既表示順index As New cFor(Of cデータ_提供サービス計画_機能訓練計画02_詳細)(temp表示順リスト, cFor(Of cデータ_提供サービス計画_機能訓練計画02_詳細).en処理順.先頭から)
            For Each B項目の詳細行 In 既表示順index
                If B項目の詳細行.表示SEQ番号 > A項目の詳細行.表示SEQ番号 Then
                    ' Inserted at the index the iteration has reached, and the inner loop is left
                    ' at once, so the list is not iterated after it changes.
                    temp表示順リスト.Insert(既表示順index._pInt処理中Index, A項目の詳細行)
                    追加済み表示順 = True
                    Exit For
                End If
            Next
            If Not 追加済み表示順 Then
                temp表示順リスト.Add(A項目の詳細行)
            End If
        Next

        ip表示順リスト = New cFor(Of cデータ_提供サービス計画_機能訓練計画02_詳細)(temp表示順リスト, cFor(Of cデータ_提供サービス計画_機能訓練計画02_詳細).en処理順.先頭から)

        For Each ie項番リスト In ip表示順リスト
            ' Per-row notes, wrapped at 13 for the narrow notes column.
            Dim p_特記事項() As String = FCLib.fc.s文字関係.MakeSentence(FCLib.fc.s文字関係.DecodeChar(ie項番リスト.特記事項, True), 13, vbCrLf, False, False)

            ' When FK_訓練内容 is not in the dictionary, this empty object stays in use. Its units and
            ' category names are then what the target and category code below reads.
            Dim i訓練内容tblData As New cデータ_登録情報_機能訓練_訓練内容()
            Dim p_訓練内容() As String = Nothing
            If c提供サービス計画_機能訓練計画書.dict訓練内容.ContainsKey(ie項番リスト.FK_訓練内容) Then
                c提供サービス計画_機能訓練計画書.dict訓練内容.TryGetValue(ie項番リスト.FK_訓練内容, i訓練内容tblData)

                Dim ip訓練内容 As String
                ' An inactive content entry is prefixed with *無効*; the name is wrapped at 21.
                ip訓練内容 = CStr(IIf(i訓練内容tblData.有効フラグ = True, "", "*無効* ")) & i訓練内容tblData._訓練内容名
                p_訓練内容 = FCLib.fc.s文字関係.MakeSentence(FCLib.fc.s文字関係.DecodeChar(ip訓練内容, True), 21, vbCrLf, False, False)
            End If


            Dim p_階層num() As String = Nothing

            '//何もないときも何かあったことにする
            If 0 >= UBound(p_特記事項) Then
                ReDim Preserve p_特記事項(1)
            End If

            If p_訓練内容 Is Nothing OrElse 0 >= UBound(p_訓練内容) Then
                ReDim Preserve p_訓練内容(1)
            End If

            '2006.2.8
            '//特記事項　以外の列を埋める必要がある
            Dim i行数Total As Integer = 0
            ' ix walks these lines starting from 1.
            i行数Total = Math.Max(p_訓練内容.Length, p_特記事項.Length)

            '//単純に列数最大にすればいいかと思ったが、表示順が異なるため、必要な高さもことなる
            '数ではなく行ごとは行でしか物事を考えられなく、内容的には1行としてチェックを行うほうがいい

            Dim ix As Integer = 1

            While (ix < i行数Total)
                Dim L残り行 As Integer = p_特記事項.Length - ix
                Dim iPX As Integer = 0
                ' On the first block of a page section, the column header also needs room.
                If is先頭行 Then
                    iPX = i見出し_内容Cell.height
                End If
                Dim w現在の幅印刷可能行数1 As Integer = Fix((i印刷可能最終Top - ip開始行 - iPX) / iデータ行_Height)

                Dim L現在の列訓練内容残り行 As Integer = 0
                If c提供サービス計画_機能訓練計画書.dict訓練内容.ContainsKey(ie項番リスト.FK_訓練内容) Then
                    c提供サービス計画_機能訓練計画書.dict訓練内容.TryGetValue(ie項番リスト.FK_訓練内容, i訓練内容tblData)

                    ' Content column rows: wrapped name lines (Length - 1) plus one row per
                    ' non-empty category name. Two name lines and both categories give 4.
                    L現在の列訓練内容残り行 = p_訓練内容.Length - 1
                    '//メモ　列目以降
                    If "" <> i訓練内容tblData._カテゴリ1名 Then
                        L現在の列訓練内容残り行 += 1
                    End If
                    If "" <> i訓練内容tblData._カテゴリ2名 Then
                        L現在の列訓練内容残り行 += 1
                    End If
                End If

                Dim 目標_強度単位 As String = ""
                ' Each target part appears only when both the value on the row and the unit on the
                ' master record are non-empty. A value "10" with unit "kg" becomes "10kg ".
                If "" <> i訓練内容tblData.単位_強度 AndAlso "" <> ie項番リスト.目標_強度 Then
                    目標_強度単位 = ie項番リスト.目標_強度 & i訓練内容tblData.単位_強度 & " "
                End If
                Dim 目標_量単位 As String = ""
                If "" <> i訓練内容tblData.単位_量 AndAlso "" <> ie項番リスト.目標_量 Then
                    目標_量単位 = ie項番リスト.目標_量 & i訓練内容tblData.単位_量 & " "
                End If
                Dim 目標_セット単位 As String = ""
                If "" <> i訓練内容tblData.単位_セット AndAlso "" <> ie項番リスト.目標_セット Then
                    目標_セット単位 = ie項番リスト.目標_セット & i訓練内容tblData.単位_セット
                End If

                '2008.4.3
                Dim iTemp列適正文字数 As Integer = 42
                Dim i目標文字列行数 As Integer = 0
                ' Combined target text of 42 bytes or more is split across lines: one each for
                ' strength and amount, plus the set text wrapped at 21. Under 42 bytes it stays on
                ' one line.
                If iTemp列適正文字数 <= FCLib.fc.s文字関係.ByteLengthFromString(" " & 目標_強度単位 & 目標_量単位 & 目標_セット単位) Then
                    If "" <> 目標_強度単位 Then
                        i目標文字列行数 = i目標文字列行数 + 1
                    End If
                    If "" <> 目標_量単位 Then
                        i目標文字列行数 = i目標文字列行数 + 1
                    End If
                    If "" <> 目標_セット単位 Then
                        p_階層num = FCLib.fc.s文字関係.MakeSentence(FCLib.fc.s文字関係.DecodeChar(目標_セット単位, True), 21, vbCrLf, False, False)
                        i目標文字列行数 = i目標文字列行数 + (p_階層num.Length - 1)
                    End If
                End If
                ' Keeps at least one line, for the single-line form.
                If 0 = i目標文字列行数 Then
                    i目標文字列行数 = 1
                End If
                ' The block's line count is the largest of the remaining notes, the content rows
                ' and the target lines.
                L残り行 = Math.Max(L残り行, L現在の列訓練内容残り行)
                L残り行 = Math.Max(L残り行, i目標文字列行数)

                If L残り行 <= w現在の幅印刷可能行数1 Then

                Else
                    ' Same page-break rule as the evaluation blocks. On a break, the capacity also
                    ' subtracts the column header, and is先頭行 makes the header reprint on the new
                    ' page.
                    If ip開始行 = i次ページ印刷Top OrElse is先頭ページは分割しない Then
                        ip開始行 = i次ページ印刷Top
                        w現在の幅印刷可能行数1 = Fix((i印刷可能最終Top - ip開始行 - (i見出し_内容Cell.height)) / iデータ行_Height)

                        printDataListOfList.Add(pdList)
                        pdList = New List(Of c印刷_Cell)
                        is先頭行 = True
                    End If
                End If

                Dim wp印刷行数_最終 As Integer = Math.Min(L残り行, w現在の幅印刷可能行数1)
                If 0 < wp印刷行数_最終 Then
                    If is先頭行 = True Then
                        ' Column header row of four cells copied rightward; afterwards ip開始行 moves
                        ' below it.
                        Dim pc見出し1 As c印刷_Cell = New c印刷_Cell(pdList, True, i見出し_項番Cell.left, ip開始行, i見出し_項番Cell.width, i見出し_項番Cell.height, i見出し_項番Cell.BackColor)
                        With pc見出し1
                            .Text1 = i見出し_項番Cell.Text1
                            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_中央
                        End With

                        Dim pc見出し2 As c印刷_Cell = pc見出し1.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_右へ)
                        With pc見出し2
                            .width = i見出し_内容Cell.width
                            .Text1 = i見出し_内容Cell.Text1
                            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_中央
                        End With

                        Dim pc見出し3 As c印刷_Cell = pc見出し2.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_右へ)
                        With pc見出し3
                            .width = i見出し_目標Cell.width
                            .Text1 = i見出し_目標Cell.Text1
                        End With

                        Dim pc見出し4 As c印刷_Cell = pc見出し3.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_右へ)
                        With pc見出し4
                            .width = i見出し_特記事項Cell.width
                            .Text1 = i見出し_特記事項Cell.Text1
                        End With

                        is先頭行 = False

                        ip開始行 = pc見出し2.top + pc見出し2.height
                    End If


                    '//データ
                    Dim idata_実印刷高さ As Integer = Math.Max(i見出し_内容Cell.height, wp印刷行数_最終 * iデータ行_Height)
                    ' Number column frame for the whole block, with a transparent background.
                    Dim p見出し_項番Cell_連番 As c印刷_Cell = New c印刷_Cell(pdList, False, i見出し_項番Cell.left, ip開始行, i見出し_項番Cell.width, idata_実印刷高さ, System.Drawing.Color.Transparent)

                    Dim p_データセル_訓練種目 As c印刷_Cell
                    Dim p_データセル_連番 As c印刷_Cell = p見出し_項番Cell_連番.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_上へ)
                    With p_データセル_連番
                        .NoFrame = True
                        .height = iデータ行_Height
                        ' One-based position of the row in the sorted list, taken from the
                        ' iteration index.
                        .Text1 = CStr(ip表示順リスト._pInt処理中Index + 1)
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_中央
                    End With
                    p_データセル_訓練種目 = p見出し_項番Cell_連番.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_右へ)

                    With p_データセル_訓練種目
                        .width = i見出し_内容Cell.width
                    End With

                    Dim ip訓練名_カテゴリ1 As String = i訓練内容tblData._カテゴリ1名
                    Dim ip訓練名_カテゴリ2 As String = i訓練内容tblData._カテゴリ2名

                    '//カテゴリいない場合、訓練内容をシフト
                    If "" = ip訓練名_カテゴリ1 AndAlso "" <> ip訓練名_カテゴリ2 Then
                        ip訓練名_カテゴリ1 = ip訓練名_カテゴリ2
                        ip訓練名_カテゴリ2 = ""
                    End If

                    '2行new
                    Dim pc訓練内容 As c印刷_Cell = p_データセル_訓練種目.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_上へ)
                    With pc訓練内容
                        .NoFrame = True
                        .height = iデータ行_Height
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_左詰め

                        If "" <> ip訓練名_カテゴリ1 Then
                            pc訓練内容.Text1 = " " & ip訓練名_カテゴリ1
                            pc訓練内容 = pc訓練内容.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_下へ)

                            If "" <> ip訓練名_カテゴリ2 Then
                                pc訓練内容.Text1 = " " & ip訓練名_カテゴリ2
                                pc訓練内容 = pc訓練内容.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_下へ)
                            End If
                        End If
                    End With

                    ' Writes the name lines starting at ix and stops writing past the array end.
                    For index As Integer = 0 To (wp印刷行数_最終 - 1)
                        With pc訓練内容
                            If p_訓練内容.Length > (ix + index) Then
                                .Text1 = " " & p_訓練内容(ix + index)
                                pc訓練内容 = pc訓練内容.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_下へ)
                            End If
                        End With
                    Next

                    Dim p_データセル_目標 As c印刷_Cell = p_データセル_訓練種目.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_右へ)

                    With p_データセル_目標
                        .width = i見出し_目標Cell.width
                    End With

                    ' This target text is written on every pass, so a row split across pages
                    ' repeats its target.
                    Dim p_データセル_目標R As c印刷_Cell = p_データセル_目標.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_上へ)
                    With p_データセル_目標R
                        .NoFrame = True
                        .height = iデータ行_Height

                        If 1 = i目標文字列行数 Then
                            .Text1 = " "
                            .Text1 &= 目標_強度単位
                            .Text1 &= 目標_量単位
                            .Text1 &= 目標_セット単位

                            ' Cut to 42 half-width characters.
                            .Text1 = FCLib.fc.s文字関係.Mid_半角文字数指定(.Text1, iTemp列適正文字数, True)
                        Else
                            Dim ap目標 As List(Of String) = New List(Of String)
                            If "" <> 目標_強度単位 Then
                                ap目標.Add(目標_強度単位)
                            End If
                            If "" <> 目標_量単位 Then
                                ap目標.Add(目標_量単位)
                            End If
                            If "" <> 目標_セット単位 Then
                                For index As Integer = 1 To (p_階層num.Length - 1)
                                    ap目標.Add(p_階層num(index))
                                Next
                            End If
                            ' The placeholder keeps ap目標(0) valid.
                            If ap目標.Count < 1 Then
                                ap目標.Add("")
                            End If

                            p_データセル_目標R.Text1 = FCLib.fc.s文字関係.Mid_半角文字数指定(" " & Trim(ap目標(0)), iTemp列適正文字数, True)

                            ' The cell for index 1 is made here; later indexes copy it downward
                            ' again.
                            Dim p_データセル_目標R_対象 As c印刷_Cell = p_データセル_目標R.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_下へ)
                            For index As Integer = 1 To (ap目標.Count - 1)
                                If 1 < index Then
                                    p_データセル_目標R_対象 = p_データセル_目標R_対象.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_下へ)
                                End If
                                p_データセル_目標R_対象.Text1 = FCLib.fc.s文字関係.Mid_半角文字数指定(" " & Trim(ap目標(index)), iTemp列適正文字数, True)
                            Next
                        End If
                    End With

                    ' Notes frame spanning the full block height.
                    Dim p_データセル_目標R_特記事項 As c印刷_Cell = p_データセル_目標.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_右へ)
                    With p_データセル_目標R_特記事項
                        .width = i見出し_特記事項Cell.width
                        .height = idata_実印刷高さ
                    End With

                    Dim p_データセル As c印刷_Cell
                    p_データセル = Nothing
                    For index As Integer = 0 To (wp印刷行数_最終 - 1)
                        If 0 = index Then
                            ' Same single-line height rule as the evaluation helper.
                            p_データセル = p_データセル_目標R_特記事項.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_上へ)
                            With p_データセル
                                .NoFrame = True
                                .height = iデータ行_Height
                                If 1 = wp印刷行数_最終 Then
                                    .height = idata_実印刷高さ
                                End If
                                .FontSet(9, "ＭＳ ゴシック", False, False)
                            End With
                        Else
                            p_データセル = p_データセル.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.印刷セル_コピー方向_下へ)
                        End If

                        With p_データセル
                            ' Lines past the end of the notes print blank, so the column is
                            ' filled.
                            If p_特記事項.Length > (ix + index) Then
                                .Text1 = " " & p_特記事項(ix + index)
                            Else
                                .Text1 = " "
                            End If
                            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.ec印刷セル_テキスト印刷位置_左詰め
                        End With
                    Next
                    ix = ix + w現在の幅印刷可能行数1

                    ' The next block starts directly below this one.
                    ip開始行 = ip開始行 + idata_実印刷高さ
                End If
            End While
        Next
        ' The table's bottom is handed back through the ByRef top.
        io現在の印刷Top = ip開始行
    End Sub

End Class
