' Holds one health-status assessment record (medical history, height, weight, teeth, up to four
' medical visits, emergency contacts and free notes) and lays it out as positioned print cells. A
' new record gets a blank instance from Createデータインスタンス and takes the user key, name and
' registration number from its parent standard record through SetParamaterTo関連データAt新規作成時.
' Printガイドライン reads only the public fields and builds a fresh cell list from top to bottom. Many
' cells are placed by copying the cell before them. At the end it appends that list to the shared
' m印刷処理.PrintDataListOfList, so each call adds one more list there.
Imports FCLib
Public Class cデータ_ガイドライン05_健康状態
    Inherits Abstractデータ_アセスメント_ガイドライン
    Implements Iデータ_計画書系_新規_複写_関連データ有
    ''' <summary>
    ''' Free text for past and current illnesses. Printガイドライン splits it with MakeSentence and keeps
    ''' at most thirteen entries of the result.
    ''' </summary>
    Public 既往歴 As String
    ''' <summary>
    ''' 身長 and 体重 are printed as stored with "cm" and "kg" appended, and no conversion or check
    ''' happens here, so an empty value prints just the unit.
    ''' </summary>
    Public 身長 As String
    Public 体重 As String
    ''' <summary>
    ''' Compared by exact string with "歯あり", "歯なし", "総入れ歯" and "局部義歯". Any other value, including
    ''' empty, leaves all four boxes unchecked.
    ''' </summary>
    Public 歯の状況 As String
    ''' <summary>
    ''' The fields numbered 1 to 4 form four parallel sets. Printガイドライン gathers each group into a
    ''' four-element array and prints index j in value column j+1 of the visit table, so 病名2, 薬の有無2,
    ''' 医療機関2 and the rest always share the second column.
    ''' </summary>
    Public 病名1 As String
    Public 病名2 As String
    Public 病名3 As String
    Public 病名4 As String
    ''' <summary>
    ''' Checked against "有" and "無", so each value ticks at most one of the two boxes in its column.
    ''' </summary>
    Public 薬の有無1 As String
    Public 薬の有無2 As String
    Public 薬の有無3 As String
    Public 薬の有無4 As String
    Public 受診頻度1 As String
    Public 受診頻度2 As String
    Public 受診頻度3 As String
    Public 受診頻度4 As String
    ''' <summary>
    ''' 受診頻度N holds "定期" or "不定期". The _週月 and _コンボ values appear only inside the 定期 box text, and
    ''' only when _コンボ is non-empty.
    ''' </summary>
    Public 受診頻度1_週月 As String
    Public 受診頻度2_週月 As String
    Public 受診頻度3_週月 As String
    Public 受診頻度4_週月 As String
    Public 受診頻度1_コンボ As String
    Public 受診頻度2_コンボ As String
    Public 受診頻度3_コンボ As String
    Public 受診頻度4_コンボ As String


    Public 受診状況1 As String
    Public 受診状況2 As String
    Public 受診状況3 As String
    Public 受診状況4 As String
    Public 医療機関1 As String
    Public 医療機関2 As String
    Public 医療機関3 As String
    Public 医療機関4 As String
    ''' <summary>
    ''' These four fill the row labelled 診療科 in the visit table, each cut to 12 characters.
    ''' </summary>
    Public 診療料1 As String
    Public 診療料2 As String
    Public 診療料3 As String
    Public 診療料4 As String
    Public 主治医1 As String
    Public 主治医2 As String
    Public 主治医3 As String
    Public 主治医4 As String
    Public tel1 As String
    Public tel2 As String
    Public tel3 As String
    Public tel4 As String
    Public 受診方法1 As String
    Public 受診方法2 As String
    Public 受診方法3 As String
    Public 受診方法4 As String
    ''' <summary>
    ''' The three groups 往診可能, 緊急入院 and 相談 each have a 有/無 flag, a phone number and an institution
    ''' name. They are printed as one row each below the visit table, in that order.
    ''' </summary>
    Public 往診可能 As String
    Public 往診可能tel As String
    Public 往診可能な医療機関 As String
    Public 緊急入院 As String
    Public 緊急入院tel As String
    Public 緊急入院できる医療機関 As String
    Public 相談 As String
    Public 相談tel As String
    Public 相談処方を受けている薬局 As String
    ''' <summary>
    ''' 特記事項1 fills the notes box under the body chart, and 特記事項2 fills the closing box at the
    ''' bottom of the sheet.
    ''' </summary>
    Public 特記事項1 As String
    Public 特記事項2 As String
    Public 発症時期1 As String
    Public 発症時期2 As String
    Public 発症時期3 As String
    Public 発症時期4 As String

    ''' <summary>
    ''' Gives the new-or-copy workflow a blank instance of this same class, built through the
    ''' parameterless constructor with the default table name.
    ''' </summary>
    Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        Return New cデータ_ガイドライン05_健康状態
    End Function

    ''' <summary>
    ''' Copies the identifying keys from the parent record when a new record is created. ParentData
    ''' must be a cデータ_ガイドライン00_基準: CType throws InvalidCastException for any other type, and
    ''' Nothing fails with NullReferenceException at the first member read.
    ''' </summary>
    Sub SetParamaterTo関連データAt新規作成時(ByVal ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時

        With CType(ParentData, cデータ_ガイドライン00_基準)
            Me.FK_利用者 = .FK_利用者
            Me.氏名 = .氏名
            Me.登録seq番号 = .登録seq番号
        End With
    End Sub

    ''' <summary>
    ''' Returns the runtime type, so a derived class reports itself rather than this class.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function
    ''' <summary>
    ''' Chains to the two-argument constructor with no item list and the fixed table name
    ''' T_アセスメント_ガイドライン05_健康状態.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, "T_アセスメント_ガイドライン05_健康状態")
    End Sub

    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
    End Sub


    ''' <summary>
    ''' Builds the sheet as absolutely positioned cells in a single pass. Many cells are positioned
    ''' through CellCopy from the cell just before them, so reordering blocks changes where later
    ''' cells land. The finished list is appended to m印刷処理.PrintDataListOfList as the last step,
    ''' after every cell has been added.
    ''' </summary>
    Public Overrides Sub Printガイドライン(ByRef pdList As List(Of c印刷_Cell), printWidth As Short, grayColor As Color, arg基準データ As cデータ_ガイドライン00_基準, argデータ_認定調査 As cデータ_利用者情報_認定調査票)

        ' pdList is ByRef and is replaced here, so any list the caller passed in is not reused.
        ' The caller ends up holding the list built by this call.
        pdList = New List(Of c印刷_Cell)

        '------------------------------------------------------------------------------------------------------------
        '左上の黒い欄
        '------------------------------------------------------------------------------------------------------------
        Dim pcell As New c印刷_Cell
        ' The black block spans 0 to 150 horizontally. The next cell draws the section number over
        ' it in white, without a frame, starting at 100.
        pdList.Add(pcell)
        With pcell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .NoFrame = False
            .BackColor = Color.Black
            .left = 0
            .top = 0
            .height = 50
            .width = 150
        End With

        '------------------------------------------------------------------------------------------------------------
        '左上の黒い欄内部の数字
        '------------------------------------------------------------------------------------------------------------
        pcell = New c印刷_Cell
        pdList.Add(pcell)

        With pcell
            .Text1 = "5"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .FontColor = Color.White
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .NoFrame = True
            .left = 100
            .top = 0
            .height = 50
            .width = 150
        End With

        '------------------------------------------------------------------------------------------------------------
        'タイトル本文 「本人の状態」
        '------------------------------------------------------------------------------------------------------------
        pcell = New c印刷_Cell
        pdList.Add(pcell)

        With pcell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .Text1 = "本人の健康状態・受診等の状況"
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .TextAlignV = en.印刷セル_テキスト印刷位置.bottom
            .NoFrame = True
            ' The title gets zero height and bottom alignment at top 48, just inside the lower
            ' edge of the 50-high block.
            .left = 150
            .top = 48
            .height = 0
        End With

        '------------------------------------------------------------------------------------------------------------
        '既往症・起因・現症
        '------------------------------------------------------------------------------------------------------------
        Dim top既往症 As Integer
        pcell = New c印刷_Cell
        pdList.Add(pcell)
        With pcell

            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = True
            .Text1 = "既往症・現症(必要に応じ「主治医意見書」を転記)"
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .NoFrame = False
            .left = 0
            .top = 120
            ' top既往症 (120) is the anchor for the upper part of the sheet. Tops down to the notes
            ' box are written as offsets from it.
            top既往症 = .top
            .height = 60
            .width = 1000
            .BackColor = grayColor

        End With
        ' The heading is copied to the right and narrowed to 800, so the two headings together
        ' span 1800, the full width used throughout the sheet.
        pcell = pcell.CellCopy(pcell, pdList, en.印刷セル_コピー方向.right, 1)
        pcell.Text1 = "障害等の部位"
        pcell.width = 800

        '------------------------------------------------------------------------------------------------------------
        'その1 人体の絵
        '------------------------------------------------------------------------------------------------------------
        pcell = New c印刷_Cell
        pdList.Add(pcell)
        With pcell
            .NoFrame = False
            .left = 0
            ' The frames start right under the 60-high heading, at 180. The left frame is 500
            ' high, and the right frame, which holds the body chart, is 700 high.
            .top = top既往症 + 60
            .height = 500
            .width = 1000

        End With
        pcell = pcell.CellCopy(pcell, pdList, en.印刷セル_コピー方向.right, 1)
        pcell.height = 700
        pcell.width = 800

        '------------------------------------------------------------------------------------------------------------
        'その1 人体の絵 説明
        '------------------------------------------------------------------------------------------------------------
        pcell = New c印刷_Cell
        pdList.Add(pcell)
        With pcell
            .Fontsize = 7
            .FontName = "ＭＳ ゴシック"
            .FontBold = False
            .NoFrame = True
            .Text1 = "※要介護状態に関係がある既往症および現症"
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .height = 40
            .top = top既往症 + 60
            .left = 30
        End With

        '------------------------------------------------------------------------------------------------------------
        'その1 既往歴の文字起こし
        '------------------------------------------------------------------------------------------------------------
        Dim 既往歴文 As String() = New String(0) {}
        既往歴文 = m印刷処理.MakeSentence(既往歴, 33, vbCrLf, False)
        ' MakeSentence returns an array. ReDim Preserve then forces exactly 13 entries, leaving
        ' missing ones as Nothing or dropping entries past index 12. Example: a 3-entry result
        ' leaves indexes 3 to 12 as Nothing, and a 20-entry result keeps only 0 to 12.
        ReDim Preserve 既往歴文(12)

        pcell = New c印刷_Cell
        ' This cell starts at 180 with height 38. Each pass of the loop below takes a downward
        ' copy of the previous cell and gives it the next entry, so entries 1 to 12 stack one
        ' under another.
        With pcell
            .Fontsize = 8
            .FontName = "ＭＳ ゴシック"
            .FontBold = False
            .NoFrame = True
            .Text1 = 既往歴文(0)
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .height = 38
            .top = top既往症 + 60
            .left = 20
        End With

        For i As Integer = 1 To 12
            pcell = pcell.CellCopy(pcell, pdList, en.印刷セル_コピー方向.down, 1)
            pcell.Text1 = 既往歴文(i)
        Next

        '------------------------------------------------------------------------------------------------------------
        'その1 既往歴記入欄罫線
        '------------------------------------------------------------------------------------------------------------
        pcell = New c印刷_Cell
        ' Dotted rules under the history text. Height 0 makes each cell a line, and the loop sets
        ' each copy's top explicitly: 220 + 40*i for i from 0 to 11, giving 220, 260 … 660. The
        ' width of 960 keeps them inside the 1000-wide left frame.
        pdList.Add(pcell)
        With pcell
            .AttrLineDot = True
            .FrameBold = 1

            .height = 0
            .BackColor = grayColor
            .left = 20
            .width = 960

            .top = top既往症 + 60 + 40
        End With

        For i As Integer = 0 To 11
            pcell = pcell.CellCopy(pcell, pdList, en.印刷セル_コピー方向.down, 1)
            pcell.top = top既往症 + 60 + 40 + 40 * i
        Next

        '------------------------------------------------------------------------------------------------------------
        'その1 人体の絵 正面 x軸 個別調整
        '------------------------------------------------------------------------------------------------------------
        pcell = New c印刷_Cell
        pdList.Add(pcell)
        With pcell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = False
            .Text1 = "（正面）"
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .NoFrame = True
            ' The caption's left of 1150 and top of 285 (120 + 165) place it over the front view
            ' of the body chart image.
            .left = 1150
            .top = top既往症 + 165
            .height = 50
            .width = 270
        End With

        '------------------------------------------------------------------------------------------------------------
        'その1 人体の絵 
        '------------------------------------------------------------------------------------------------------------
        Dim pcell2 As c印刷_Cell
        ' The two-argument CellCopy returns the copy as pcell2, while pcell stays on the 正面
        ' caption. The 背面 caption below is then copied to the right of that caption.
        pcell2 = pcell.CellCopy(pdList, en.印刷セル_コピー方向.down)
        With pcell2
            .AttrHardCopy = True
            ' The image comes from the 人体図 resource with AttrHardCopy set. The cell is moved to
            ' 1020 and sized 760 by 550 to fill the right frame.
            .img_data = My.Resources.人体図
            .left = 1020
            .width = 760
            .height = 550
        End With

        '------------------------------------------------------------------------------------------------------------
        '人体図背面キャプション　
        '------------------------------------------------------------------------------------------------------------
        pcell = pcell.CellCopy(pcell, pdList, en.印刷セル_コピー方向.right, 1)
        ' The leading full-width spaces shift the text inside the copied caption cell, which keeps
        ' the 正面 caption's width and height.
        pcell.Text1 = "　　　(背面)"


        '------------------------------------------------------------------------------------------------------------
        '部位，原因・現症等の説明　△障害部位
        '------------------------------------------------------------------------------------------------------------
        pcell = New c印刷_Cell
        pdList.Add(pcell)
        With pcell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = False
            .Text1 = "△障害部位"
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .NoFrame = True
            ' The three legend entries start at top 190 near the right edge. Each one is copied
            ' downward from the one before, reusing its layout with new text.
            .left = 1550
            .top = top既往症 + 70
            .height = 30
            .width = 200
        End With
        '------------------------------------------------------------------------------------------------------------
        '部位，原因・現症等の説明　×欠損部位
        '------------------------------------------------------------------------------------------------------------
        pcell = pcell.CellCopy(pcell, pdList, en.印刷セル_コピー方向.down, 1)
        pcell.Text1 = "×欠損部位"

        '------------------------------------------------------------------------------------------------------------
        '部位，原因・現症等の説明　●褥瘡部位
        '------------------------------------------------------------------------------------------------------------
        pcell = pcell.CellCopy(pcell, pdList, en.印刷セル_コピー方向.down, 1)
        pcell.Text1 = "●褥瘡部位"

        '------------------------------------------------------------------------------------------------------------
        '[その2] 身長
        '------------------------------------------------------------------------------------------------------------
        pcell = New c印刷_Cell
        pdList.Add(pcell)
        With pcell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "身　長"
            .TextAlignH = en.印刷セル_テキスト印刷位置.Center
            .NoFrame = False
            .left = 0
            ' The height/weight row sits at 680 (120 + 60 + 500), exactly where the 500-high left
            ' frame ends. Label and value cells alternate 220 and 280 wide, so the four together
            ' span 1000.
            .top = top既往症 + 560
            .height = 80
            .width = 220
        End With

        '------------------------------------------------------------------------------------------------------------
        '[その2] 身長表示
        '------------------------------------------------------------------------------------------------------------
        pcell = pcell.CellCopy(pcell, pdList, en.印刷セル_コピー方向.right, 1)
        ' Concatenating Nothing in VB yields just the suffix, so an unset 身長 prints "cm".
        pcell.Text1 = 身長 & "cm"
        pcell.width = 280

        '------------------------------------------------------------------------------------------------------------
        '[その2] 体重
        '------------------------------------------------------------------------------------------------------------
        pcell = pcell.CellCopy(pcell, pdList, en.印刷セル_コピー方向.right, 1)
        pcell.Text1 = "体　重"
        pcell.width = 220

        '------------------------------------------------------------------------------------------------------------
        '[その2] 体重表示
        '------------------------------------------------------------------------------------------------------------
        pcell = pcell.CellCopy(pcell, pdList, en.印刷セル_コピー方向.right, 1)
        pcell.Text1 = 体重 & "kg"
        pcell.width = 280

        '------------------------------------------------------------------------------------------------------------
        '[その2] 歯の状況 枠
        '------------------------------------------------------------------------------------------------------------
        pcell = New c印刷_Cell
        pdList.Add(pcell)
        With pcell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "歯の状況"
            .TextAlignH = en.印刷セル_テキスト印刷位置.Center
            .NoFrame = False
            .left = 0
            ' The teeth row starts at 760, right below the 80-high height/weight row. Its 780-wide
            ' content frame brings the row to 1000 again.
            .top = top既往症 + 640
            .height = 120
            .width = 220
        End With

        '------------------------------------------------------------------------------------------------------------
        '[その2] 歯の状況 中身
        '------------------------------------------------------------------------------------------------------------
        pcell = pcell.CellCopy(pcell, pdList, en.印刷セル_コピー方向.right, 1)
        pcell.Text1 = ""
        pcell.width = 780

        '------------------------------------------------------------------------------------------------------------
        '[その2] 歯の状況 中身 歯あり
        '------------------------------------------------------------------------------------------------------------
        pcell = New c印刷_Cell
        pdList.Add(pcell)

        With pcell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "歯あり"
            ' Each option gets ■ only on an exact match with its own label; otherwise it gets □.
            ' The three following copies repeat the same test for their own labels.
            If 歯の状況 = "歯あり" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .NoFrame = True
            ' The first option starts at 230, just past the 220-wide label cell.
            .left = 120 + 110
            .top = top既往症 + 650
            .height = 40
            .width = 175
        End With

        '------------------------------------------------------------------------------------------------------------
        '[その2] 歯の状況 中身 歯なし
        '------------------------------------------------------------------------------------------------------------
        pcell = pcell.CellCopy(pcell, pdList, en.印刷セル_コピー方向.right, 1)
        pcell.Text1 = "歯なし"
        If 歯の状況 = "歯なし" Then
            pcell.Text1 = "■" & pcell.Text1
        Else
            pcell.Text1 = "□" & pcell.Text1
        End If

        '------------------------------------------------------------------------------------------------------------
        '[その2] 歯の状況 中身 総入れ
        '------------------------------------------------------------------------------------------------------------
        pcell = pcell.CellCopy(pcell, pdList, en.印刷セル_コピー方向.right, 1)
        pcell.Text1 = "総入れ歯"
        If 歯の状況 = "総入れ歯" Then
            pcell.Text1 = "■" & pcell.Text1
        Else
            pcell.Text1 = "□" & pcell.Text1
        End If

        '------------------------------------------------------------------------------------------------------------
        '[その2] 歯の状況 中身 局部
        '------------------------------------------------------------------------------------------------------------
        pcell = pcell.CellCopy(pcell, pdList, en.印刷セル_コピー方向.right, 1)
        pcell.Text1 = "局部義歯"
        If 歯の状況 = "局部義歯" Then
            pcell.Text1 = "■" & pcell.Text1
        Else
            pcell.Text1 = "□" & pcell.Text1
        End If

        '------------------------------------------------------------------------------------------------------------
        '[その2] 生活機能
        '------------------------------------------------------------------------------------------------------------
        pcell = New c印刷_Cell
        pdList.Add(pcell)

        With pcell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "⇒６－②生活機能（食事・排泄等）"
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .NoFrame = True
            .left = 380
            ' The cross-reference text sits in the lower half of the 120-high teeth row, under the
            ' option boxes.
            .top = top既往症 + 715
            .height = 40
            .width = 175
        End With

        '------------------------------------------------------------------------------------------------------------
        '[その3] 特記事項枠
        '------------------------------------------------------------------------------------------------------------
        pcell = New c印刷_Cell
        pdList.Add(pcell)
        With pcell

            .NoFrame = False
            .left = 0
            ' The notes box starts at 880 (120 + 760) and is 400 high, so it ends at 1280, exactly
            ' where the visit table heading is placed.
            .top = top既往症 + 760
            .height = 40 * 10
            .width = 1800
        End With

        '------------------------------------------------------------------------------------------------------------
        '[その3] 特記事項枠内容タイトル
        '------------------------------------------------------------------------------------------------------------
        pcell = New c印刷_Cell
        pdList.Add(pcell)

        With pcell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "【特記事項】"
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .NoFrame = True
            .left = 10
            .top = top既往症 + 770
            .height = 50
            .width = 100
        End With

        '------------------------------------------------------------------------------------------------------------
        '[その3] 特記事項枠内容テキスト
        '------------------------------------------------------------------------------------------------------------
        Dim 特記事項 As String() = New String(0) {}
        特記事項 = m印刷処理.MakeSentence(特記事項1, 61, vbCrLf, False)
        ' Uses the same fixed-length pattern as the history text, here with 61 passed to
        ' MakeSentence and the result forced to seven entries (0 to 6). Anything past index 6 is
        ' dropped.
        ReDim Preserve 特記事項(6)

        pcell = New c印刷_Cell
        With pcell
            .Fontsize = 8
            .FontName = "ＭＳ ゴシック"
            .FontBold = False
            .NoFrame = True
            .Text1 = 特記事項(0)
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .height = 40
            .top = top既往症 + 780
            .left = 20
        End With

        ' Each copy is taken downward from the previous text cell, so the seven entries stack from
        ' 900 in the order MakeSentence returned them.
        For i As Integer = 1 To 6
            pcell = pcell.CellCopy(pcell, pdList, en.印刷セル_コピー方向.down, 1)
            pcell.Text1 = 特記事項(i)
        Next

        '------------------------------------------------------------------------------------------------------------
        '[その3] 特記事項枠内 罫線
        '------------------------------------------------------------------------------------------------------------
        pcell = New c印刷_Cell
        pdList.Add(pcell)
        With pcell
            .AttrLineDot = True
            .FrameBold = 1

            .height = 0
            .BackColor = grayColor
            .left = 20
            .width = 40 * 44

            ' The rules sit at 900 + 40 + 40*i for i from 0 to 6, giving 940, 980 … 1180. The
            ' width of 40*44 = 1760 keeps them 20 in from each side of the 1800 box.
            .top = top既往症 + 780 + 40
        End With

        For i As Integer = 0 To 6
            pcell = pcell.CellCopy(pcell, pdList, en.印刷セル_コピー方向.down, 1)
            pcell.top = top既往症 + 780 + 40 + 40 * i
        Next

        '------------------------------------------------------------------------------------------------------------
        '[その4]　人体の絵の下説明.左下
        '------------------------------------------------------------------------------------------------------------
        pcell = New c印刷_Cell
        pdList.Add(pcell)

        With pcell

            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .FontBold = False
            .Text1 = "主治医からの指導・助言事項。視力障害、聴力障害、麻痺、関節の動き、褥瘡、その他皮膚疾患(以上要介護認定項目)、外傷、内部障害、"
            .Text2 = "言語障害、動悸・息切れ、便秘、尿失禁、便失禁、摂食嚥下障害、口腔(炎症・痛み・出血・口臭・虫歯・不良義歯等)に留意のこと。"
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .NoFrame = True
            .left = 10
            ' This two-line note at 1220 lies in the lower part of the notes box, below the last
            ' rule. It uses Text1 and Text2 for its two lines.
            .top = top既往症 + 1100
            .height = 40
            .width = 1780
        End With

        '------------------------------------------------------------------------------------------------------------
        '[その4] 現在の受診状況枠
        '------------------------------------------------------------------------------------------------------------
        pcell = New c印刷_Cell
        pdList.Add(pcell)

        With pcell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = True
            .Text1 = "現在の受診状況"
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .NoFrame = False
            .left = 0
            ' The visit table heading uses the absolute top 1280 rather than an offset from
            ' top既往症. If the upper blocks move, this value must be changed by hand to keep the
            ' parts from overlapping.
            .top = 1280
            Dim top受診3 As Integer = .top + 60
            .height = 60
            .width = 1800
            .BackColor = grayColor
        End With


        '------------------------------------------------------------------------------------------------------------
        '[その4] 現在の受診状況 行の高さ
        '------------------------------------------------------------------------------------------------------------
        Dim 行高さ_小 As Integer = 40 * 10
        Dim 行高さ_中 As Integer = 40 * 20
        Dim 行高さ_大 As Integer = 40 * 30


        '------------------------------------------------------------------------------------------------------------
        '項目	

        Dim bb病名 As String()
        Dim cc診療科 As String()
        Dim dd医療機関 As String()
        Dim ee受診方法 As String()
        Dim ff主治医 As String()
        Dim gg受診の頻度 As String()
        Dim hh受診の頻度_コンボ As String()
        Dim hh受診の頻度_週月 As String()
        Dim iiTel As String()
        Dim mm発症時期 As String()
        Dim nn薬の有無 As String()
        Dim PP受診状況 As String()
        Dim RR項目 As String()
        Dim SS照会表() As String = New String(9) {}

        ' Ten row labels. RR項目 keeps this array, and the ReDim that follows gives SS照会表 a new
        ' four-element array. Each later ReDim does the same, so every field group gets its own
        ' array instead of sharing one.
        SS照会表(0) = "病　　名"
        SS照会表(1) = "薬の有無"
        SS照会表(2) = "発症時期"
        SS照会表(3) = "受診頻度"
        SS照会表(4) = "受診状況"
        SS照会表(5) = "医療機関"
        SS照会表(6) = "診療科"
        SS照会表(7) = "主治医"
        SS照会表(8) = "連絡先"
        SS照会表(9) = "受診方法"

        RR項目 = SS照会表
        ReDim SS照会表(3)

        ' Each group is copied into a fresh array and then assigned. bb病名, nn薬の有無 and the others
        ' therefore hold independent arrays, indexed 0 to 3 for value columns 1 to 4.
        SS照会表(0) = 病名1
        SS照会表(1) = 病名2
        SS照会表(2) = 病名3
        SS照会表(3) = 病名4
        bb病名 = SS照会表

        ReDim SS照会表(3)
        SS照会表(0) = 薬の有無1
        SS照会表(1) = 薬の有無2
        SS照会表(2) = 薬の有無3
        SS照会表(3) = 薬の有無4
        nn薬の有無 = SS照会表

        ReDim SS照会表(3)
        SS照会表(0) = 発症時期1
        SS照会表(1) = 発症時期2
        SS照会表(2) = 発症時期3
        SS照会表(3) = 発症時期4
        mm発症時期 = SS照会表

        ReDim SS照会表(3)
        SS照会表(0) = 受診頻度1
        SS照会表(1) = 受診頻度2
        SS照会表(2) = 受診頻度3
        SS照会表(3) = 受診頻度4
        gg受診の頻度 = SS照会表

        ReDim SS照会表(3)
        SS照会表(0) = 受診頻度1_週月
        SS照会表(1) = 受診頻度2_週月
        SS照会表(2) = 受診頻度3_週月
        SS照会表(3) = 受診頻度4_週月
        hh受診の頻度_週月 = SS照会表

        ReDim SS照会表(3)
        SS照会表(0) = 受診頻度1_コンボ
        SS照会表(1) = 受診頻度2_コンボ
        SS照会表(2) = 受診頻度3_コンボ
        SS照会表(3) = 受診頻度4_コンボ
        hh受診の頻度_コンボ = SS照会表

        ReDim SS照会表(3)
        SS照会表(0) = 受診状況1
        SS照会表(1) = 受診状況2
        SS照会表(2) = 受診状況3
        SS照会表(3) = 受診状況4
        PP受診状況 = SS照会表

        ReDim SS照会表(3)
        SS照会表(0) = 医療機関1
        SS照会表(1) = 医療機関2
        SS照会表(2) = 医療機関3
        SS照会表(3) = 医療機関4
        dd医療機関 = SS照会表

        ReDim SS照会表(3)
        SS照会表(0) = 診療料1
        SS照会表(1) = 診療料2
        SS照会表(2) = 診療料3
        SS照会表(3) = 診療料4
        cc診療科 = SS照会表

        ReDim SS照会表(3)
        SS照会表(0) = 主治医1
        SS照会表(1) = 主治医2
        SS照会表(2) = 主治医3
        SS照会表(3) = 主治医4
        ff主治医 = SS照会表

        ReDim SS照会表(3)
        SS照会表(0) = tel1
        SS照会表(1) = tel2
        SS照会表(2) = tel3
        SS照会表(3) = tel4
        iiTel = SS照会表

        ReDim SS照会表(3)
        SS照会表(0) = 受診方法1
        SS照会表(1) = 受診方法2
        SS照会表(2) = 受診方法3
        SS照会表(3) = 受診方法4
        ee受診方法 = SS照会表

        ' pcell1 tracks the label column. It starts at the table heading, and each row's label is
        ' copied downward from the previous label, so the rows stack in RR項目 order.
        Dim pcell1 As c印刷_Cell = New c印刷_Cell
        Dim pcell2help As c印刷_Cell = New c印刷_Cell

        pcell1 = pcell

        For i As Integer = 0 To RR項目.Length - 1
            pcell1 = pcell1.CellCopy(pdList, en.印刷セル_コピー方向.down)

            With pcell1
                .BackColor = Color.Transparent
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .FontBold = False
                .Text1 = RR項目(i)
                .TextAlignH = en.印刷セル_テキスト印刷位置.Center
                .TextAlignV = en.印刷セル_テキスト印刷位置.Center
                .width = 200

                ' Row heights are 100 for 発症時期 and 受診頻度 (the latter holds two stacked boxes). 受診方法
                ' gets 80 and also carries the second label line 留意点等. The other rows get 60.
                Select Case i
                    Case 2, 3
                        .height = 100
                    Case 9
                        .height = 80
                        .Text2 = "留意点等"
                    Case Else
                        .height = 60
                End Select
            End With

            ' pcell walks right from the row's label. Four 400-wide value cells after the 200-wide
            ' label give 1800, matching the heading's width.
            pcell = pcell1

            For j As Integer = 0 To 3

                Select Case i
                    Case 0

                        pcell = pcell.CellCopy(pdList, en.印刷セル_コピー方向.right)

                        With pcell
                            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
                            ' Left keeps at most 12 characters. Left on Nothing returns an empty
                            ' string, so a missing name prints blank.
                            .Text1 = Left(bb病名(j), 12)
                            .width = 400
                        End With

                    Case 1 '薬の有無

                        pcell = pcell.CellCopy(pdList, en.印刷セル_コピー方向.right)

                        With pcell
                            .width = 400
                        End With

                        ' The copy taken with direction none is made frameless and shifted 100
                        ' right to hold the 有 box. The 無 box is then copied to its right. pcell
                        ' itself does not move, so the next column continues from the framed cell.
                        pcell2help = pcell.CellCopy(pdList, en.印刷セル_コピー方向.none)

                        With pcell2help
                            .NoFrame = True
                            .left += 100

                            .Text1 = "有"
                            If nn薬の有無(j) = "有" Then
                                .Text1 = "■" & .Text1
                            Else
                                .Text1 = "□" & .Text1
                            End If

                            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
                            .width = 150
                        End With

                        pcell2help = pcell2help.CellCopy(pdList, en.印刷セル_コピー方向.right)
                        pcell2help.Text1 = "無"
                        If nn薬の有無(j) = "無" Then
                            pcell2help.Text1 = "■" & pcell2help.Text1
                        Else
                            pcell2help.Text1 = "□" & pcell2help.Text1
                        End If

                    Case 2 '発症時期

                        pcell = pcell.CellCopy(pdList, en.印刷セル_コピー方向.right)

                        With pcell
                            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
                            .Text1 = mm発症時期(j)
                            .width = 400
                        End With

                    Case 3 '受診頻度

                        pcell = pcell.CellCopy(pdList, en.印刷セル_コピー方向.right)

                        With pcell
                            .width = 400
                        End With

                        ' Example: 受診頻度 "定期", _週月 "週" and _コンボ "2" give "■定期(週 2回)". Only the
                        ' first three characters of _コンボ are used. When _コンボ is empty, the
                        ' parentheses enclose ten spaces instead.
                        Dim ppcell As c印刷_Cell = pcell.CellCopy(pdList, en.印刷セル_コピー方向.none)

                        With ppcell
                            .NoFrame = True
                            .left += 100
                            .Text1 = "定期"

                            Dim temp定期 As String

                            If gg受診の頻度(j) = "定期" Then
                                temp定期 = "■"
                            Else
                                temp定期 = "□"
                            End If

                            If hh受診の頻度_コンボ(j) <> "" Then
                                .Text1 = temp定期 & .Text1 & "(" & hh受診の頻度_週月(j) & " " & Left(hh受診の頻度_コンボ(j), 3) & "回)"
                            Else
                                .Text1 = temp定期 & .Text1 & "(" & Mid(Space(10), 1, 10) & ")"
                            End If

                            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
                            .height = 50
                            .width = 150
                        End With

                        ' The 不定期 box is copied downward from the 定期 box, which is why this row is
                        ' 100 high instead of 60.
                        ppcell = ppcell.CellCopy(pdList, en.印刷セル_コピー方向.down)

                        With ppcell

                            Dim temp不定期 As String

                            If gg受診の頻度(j) = "不定期" Then
                                temp不定期 = "■"
                            Else
                                temp不定期 = "□"
                            End If

                            .Text1 = temp不定期 & "不定期"
                        End With

                    Case 4 '受診状況

                        pcell = pcell.CellCopy(pdList, en.印刷セル_コピー方向.right)

                        With pcell
                            .width = 400
                        End With

                        Dim ppcell As c印刷_Cell
                        ppcell = pcell.CellCopy(pdList, en.印刷セル_コピー方向.none)

                        With ppcell
                            .NoFrame = True
                            .left += 100

                            .Text1 = "通院"

                            ' A single value can tick at most one of 通院 and 往診. An empty or other
                            ' value ticks neither.
                            If PP受診状況(j) = "通院" Then
                                .Text1 = "■" & .Text1
                            Else
                                .Text1 = "□" & .Text1
                            End If

                            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
                            .width = 150
                        End With

                        ppcell = ppcell.CellCopy(pdList, en.印刷セル_コピー方向.right)

                        With ppcell

                            .Text1 = "往診"

                            If PP受診状況(j) = "往診" Then
                                .Text1 = "■" & .Text1
                            Else
                                .Text1 = "□" & .Text1
                            End If

                        End With

                    Case 5 '医療機関

                        pcell = pcell.CellCopy(pdList, en.印刷セル_コピー方向.right)

                        With pcell
                            .Text1 = Left(dd医療機関(j), 12)
                            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
                            .width = 400
                        End With

                    Case 6 '診療科
                        ' This uses the four-argument CellCopy(source, list, direction, 1) form.
                        ' The result is then adjusted the same way as the cells made with the
                        ' two-argument form above.
                        pcell = pcell.CellCopy(pcell, pdList, en.印刷セル_コピー方向.right, 1)

                        With pcell
                            .Text1 = Left(cc診療科(j), 12)
                            .width = 400
                            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
                        End With

                    Case 7 '主治医
                        pcell = pcell.CellCopy(pcell, pdList, en.印刷セル_コピー方向.right, 1)

                        With pcell
                            .Text1 = Left(ff主治医(j), 12)
                            .width = 400
                            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
                        End With

                    Case 8 '連絡
                        pcell = pcell.CellCopy(pcell, pdList, en.印刷セル_コピー方向.right, 1)

                        With pcell
                            .Text1 = "電話　" & iiTel(j)
                            .width = 400
                            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
                        End With
                    Case 9 '受診方法

                        pcell = pcell.CellCopy(pdList, en.印刷セル_コピー方向.right)

                        With pcell
                            .width = 400
                        End With

                        Dim 受診方法 As String() = New String(0) {}
                        受診方法 = m印刷処理.MakeSentence(ee受診方法(j), 12, vbCrLf, False)
                        ' The 受診方法 text is split with 12 passed to MakeSentence and forced to five
                        ' entries. The overlay cell takes entry 1, and three downward copies take
                        ' entries 2 to 4, each 40 high.
                        ReDim Preserve 受診方法(4)

                        Dim ppcell = pcell.CellCopy(pcell, pdList, en.印刷セル_コピー方向.none, 1)

                        With ppcell
                            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
                            .NoFrame = True
                            .height = 40
                            .Text1 = 受診方法(1)
                        End With

                        For k As Integer = 2 To 4
                            ppcell = ppcell.CellCopy(ppcell, pdList, en.印刷セル_コピー方向.down, 1)
                            ppcell.Text1 = 受診方法(k)
                        Next
                End Select
            Next
        Next

        '------------------------------------------------------------------------------------------------------------
        '[その4] 現在の受診状況 下の欄見出し
        '------------------------------------------------------------------------------------------------------------
        Dim aa欄見出しタイトル As String() = New String(2) {}
        Dim bb診療可能否定不明 As String() = New String(2) {}
        Dim cc往診可能な医療機関 As String() = New String(2) {}
        Dim dd往診可能tel As String() = New String(2) {}

        aa欄見出しタイトル(0) = "往診可能な医療機関"
        aa欄見出しタイトル(1) = "緊急入院できる医療機関"
        aa欄見出しタイトル(2) = "相談・処方を受けている薬局"

        bb診療可能否定不明(0) = 往診可能
        bb診療可能否定不明(1) = 緊急入院
        bb診療可能否定不明(2) = 相談

        cc往診可能な医療機関(0) = 往診可能な医療機関
        cc往診可能な医療機関(1) = 緊急入院できる医療機関
        cc往診可能な医療機関(2) = 相談処方を受けている薬局

        dd往診可能tel(0) = 往診可能tel
        dd往診可能tel(1) = 緊急入院tel
        dd往診可能tel(2) = 相談tel

        ' After the table loop, pcell1 is the 受診方法 label, so the first of these three rows starts
        ' below it. pcell1 then moves to each new heading, so the next row stacks under the one
        ' before.
        For i As Integer = 0 To 2
            pcell = pcell1.CellCopy(pdList, en.印刷セル_コピー方向.down)

            With pcell
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .FontBold = True
                .Text1 = aa欄見出しタイトル(i)
                .TextAlignH = en.印刷セル_テキスト印刷位置.Left
                .NoFrame = False
                .height = 100
                .width = 450
                .BackColor = grayColor
            End With

            pcell1 = pcell

            ' The framed value area (1350) plus the heading (450) spans 1800. The 無, 有 and phone
            ' texts are frameless overlays: the first is taken with direction none, the others to
            ' the right, with widths 100, 950 and 300.
            pcell = pcell.CellCopy(pdList, en.印刷セル_コピー方向.right)

            With pcell
                .BackColor = Color.Transparent
                .width = 1350
            End With

            pcell = pcell.CellCopy(pdList, en.印刷セル_コピー方向.none)

            With pcell
                .NoFrame = True
                .FontBold = False
                .Text1 = "無"
                ' The flag ticks a box only for an exact "無" or "有". An empty flag leaves both
                ' boxes unchecked.
                If bb診療可能否定不明(i) = "無" Then
                    .Text1 = "■" & .Text1
                Else
                    .Text1 = "□" & .Text1
                End If

                .width = 100
            End With

            pcell = pcell.CellCopy(pdList, en.印刷セル_コピー方向.right)

            With pcell
                .Text1 = "有"
                If bb診療可能否定不明(i) = "有" Then
                    .Text1 = "■" & .Text1
                Else
                    .Text1 = "□" & .Text1
                End If

                ' The institution name is cut to 25 characters. An empty name prints 50 spaces
                ' between the parentheses.
                If cc往診可能な医療機関(i) <> "" Then
                    .Text1 = .Text1 & "(" & Left(cc往診可能な医療機関(i), 25) & ")"
                Else
                    .Text1 = .Text1 & "(" & Space(50) & ")"
                End If

                .width = 950
            End With

            pcell = pcell.CellCopy(pdList, en.印刷セル_コピー方向.right)

            With pcell
                ' Phone numbers are cut to 14 characters and printed at size 8, one point smaller
                ' than the rest of the row.
                .Text1 = "電話 " & Left(dd往診可能tel(i), 14)
                .Fontsize = 8
                .width = 300
            End With
        Next


        '------------------------------------------------------------------------------------------------------------
        '特記枠
        '------------------------------------------------------------------------------------------------------------
        pcell = pcell1.CellCopy(pdList, en.印刷セル_コピー方向.down)

        ' The closing box is copied downward from the last heading (相談・処方を受けている薬局). It is reset to
        ' left 0 and the full 1800 width, 300 high.
        With pcell
            .BackColor = Color.Transparent
            .NoFrame = False
            .left = 0
            .height = 300
            .width = 1800
        End With

        ' The caption is a frameless overlay copied with direction none and moved 10 down inside
        ' the box.
        pcell = pcell.CellCopy(pdList, en.印刷セル_コピー方向.none)

        With pcell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "【特記、生活上配慮すべき課題など】"
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .NoFrame = True
            .left = 10
            .top += 10
            .height = 50
            .width = 100
        End With

        '------------------------------------------------------------------------------------------------------------
        '六行分
        '------------------------------------------------------------------------------------------------------------
        Dim 六行文字列 As String() = New String(0) {}
        六行文字列 = m印刷処理.MakeSentence(特記事項2, 52, vbCrLf, False)
        ' 特記事項2 is split with 52 passed to MakeSentence and forced to six entries (0 to 5).
        ' Anything past index 5 is dropped.
        ReDim Preserve 六行文字列(5)

        ' Entries 1 to 5 go on 40-high lines. Each line is copied downward from the previous cell,
        ' starting from the caption, so the text begins below it.
        For i As Integer = 1 To 5
            pcell = pcell.CellCopy(pdList, en.印刷セル_コピー方向.down)

            With pcell
                .Text1 = 六行文字列(i)
                .height = 40
            End With
        Next

        '------------------------------------------------------------------------------------------------------------
        'pdlistに格納
        '------------------------------------------------------------------------------------------------------------
        m印刷処理.PrintDataListOfList.Add(pdList)
    End Sub
End Class
