' Holds the answers of one assessment sheet on medical and health matters as public fields. It can
' create a blank copy of itself, seed that copy from a parent guideline record, and lay the sheet
' out for printing. Printガイドライン builds a new list of c印刷_Cell objects from top to bottom: the
' twelve certification items read from the survey record, the support-need grid, a 21-row current
' and plan checklist, the special notes, and seven blocks that transcribe the doctor's opinion.
' Each cell is placed by CellCopy relative to the cell it was copied from. Reference cells such as
' pCellTitle, pCellH and pCellLine are kept so later cells can return to a row or section start.
' The finished list is appended to m印刷処理.PrintDataListOfList.
Imports FCLib

''' <summary>
''' Text-type options keep either codes such as "1" to "3" or literal label text, and the print code
''' compares them as strings. A value that matches no option, including Nothing, leaves every box of
''' that option unticked.
''' </summary>
Public Class cデータ_ガイドラインN0605_医療健康
    Inherits FirstCareV5.Abstractデータ_アセスメント_ガイドライン
    Implements Iデータ_計画書系_新規_複写_関連データ有

    '--------------------------------
    'プロパティ
    '--------------------------------
    Public K1_測定観察_家族 As String
    ''' <summary>
    ''' Each K1 to K6 item has four strings: 家族, サービス, 希望 and 要援助. They become one row of the 6 by 5
    ''' grid passed to Printガイドライン要援助目欄, placed after the row label in that same column order.
    ''' </summary>
    Public K1_測定観察_サービス As String
    Public K1_測定観察_希望 As String
    Public K1_測定観察_要援助 As String
    Public K2_薬剤の管理_家族 As String
    Public K2_薬剤の管理_サービス As String
    Public K2_薬剤の管理_希望 As String
    Public K2_薬剤の管理_要援助 As String
    Public K3_薬剤の使用_家族 As String
    Public K3_薬剤の使用_サービス As String
    Public K3_薬剤の使用_希望 As String
    Public K3_薬剤の使用_要援助 As String
    Public K4_受診検査介助_家族 As String
    Public K4_受診検査介助_サービス As String
    Public K4_受診検査介助_希望 As String
    Public K4_受診検査介助_要援助 As String
    Public K5_リハビリ_家族 As String
    Public K5_リハビリ_サービス As String
    Public K5_リハビリ_希望 As String
    Public K5_リハビリ_要援助 As String
    Public K6_医療処置の管理_家族 As String
    Public K6_医療処置の管理_サービス As String
    Public K6_医療処置の管理_希望 As String
    Public K6_医療処置の管理_要援助 As String

    ''' <summary>
    ''' Each 現状 flag prints as ■ when True and □ when False in the 現状 column. Its place in チェックList
    ''' must match the position of its label in the 21-entry dat array, because both are read with
    ''' the same index.
    ''' </summary>
    Public G01_バイタルサインのチェック_現状 As Boolean
    Public G02_定期的な症状観察_現状 As Boolean
    Public G03_内服薬_現状 As Boolean
    Public G04_坐薬_現状 As Boolean
    Public G05_眼耳鼻外用薬使用_現状 As Boolean
    Public G06_温冷あん法_現状 As Boolean
    Public G07_注射_現状 As Boolean
    Public G08_吸引_現状 As Boolean
    Public G09_吸入_現状 As Boolean
    Public G10_自己注射_現状 As Boolean
    Public G11_経管栄養法_現状 As Boolean
    Public G12_中心静脈栄養法_現状 As Boolean
    Public G13_酸素療法_現状 As Boolean
    Public G14_人工呼吸療法_現状 As Boolean
    Public G15_気管カニューレ管理_現状 As Boolean
    Public G16_自己導尿_現状 As Boolean
    Public G17_自己腹膜かん流_現状 As Boolean
    Public G18_膀胱留置カテーテル管理_現状 As Boolean
    Public G19_人工肛門膀胱_現状 As Boolean
    Public G20_疼痛管理_現状 As Boolean
    Public G21_褥瘡管理_現状 As Boolean


    ''' <summary>
    ''' The 計画 flags print the same way in the 計画 column, which is drawn with a bold outer frame.
    ''' Their order in 計画チェックList follows the 現状 flags one for one.
    ''' </summary>
    Public G01_バイタルサインのチェック_計画 As Boolean
    Public G02_定期的な症状観察_計画 As Boolean
    Public G03_内服薬_計画 As Boolean
    Public G04_坐薬_計画 As Boolean
    Public G05_眼耳鼻外用薬使用_計画 As Boolean
    Public G06_温冷あん法_計画 As Boolean
    Public G07_注射_計画 As Boolean
    Public G08_吸引_計画 As Boolean
    Public G09_吸入_計画 As Boolean
    Public G10_自己注射_計画 As Boolean
    Public G11_経管栄養法_計画 As Boolean
    Public G12_中心静脈栄養法_計画 As Boolean
    Public G13_酸素療法_計画 As Boolean
    Public G14_人工呼吸療法_計画 As Boolean
    Public G15_気管カニューレ管理_計画 As Boolean
    Public G16_自己導尿_計画 As Boolean
    Public G17_自己腹膜かん流_計画 As Boolean
    Public G18_膀胱留置カテーテル管理_計画 As Boolean
    Public G19_人工肛門膀胱_計画 As Boolean
    Public G20_疼痛管理_計画 As Boolean
    Public G21_褥瘡管理_計画 As Boolean

    Public 特記_医療健康 As String

    ''' <summary>
    ''' 移動_屋外歩行 and 移動_車いすの使用 hold "1", "2" or "3" for the first, second or third box from the left.
    ''' The three 装具使用 Booleans are ticked independently, so any combination can print.
    ''' </summary>
    Public 移動_屋外歩行 As String
    Public 移動_車いすの使用 As String
    Public 移動_装具使用_ない As Boolean
    Public 移動_装具使用_屋外 As Boolean
    Public 移動_装具使用_屋内 As Boolean

    ''' <summary>
    ''' 栄養_食事行為 and 栄養_栄養状態 use "1" for the left box and "2" for the right box. 栄養_留意点 is free text
    ''' printed inside a bracket.
    ''' </summary>
    Public 栄養_食事行為 As String
    Public 栄養_栄養状態 As String
    Public 栄養_留意点 As String

    ''' <summary>
    ''' Each 対処方針 flag ticks its own box. 対処方針_その他内容 and 対処方針_文章 are free text that is overlaid
    ''' inside blank brackets.
    ''' </summary>
    Public 対処方針_尿失禁 As Boolean
    Public 対処方針_転倒骨折 As Boolean
    Public 対処方針_移動能力低下 As Boolean
    Public 対処方針_褥瘡 As Boolean
    Public 対処方針_心肺機能低下 As Boolean
    Public 対処方針_閉じこもり As Boolean
    Public 対処方針_意欲低下 As Boolean
    Public 対処方針_徘徊 As Boolean
    Public 対処方針_低栄養 As Boolean
    Public 対処方針_摂食嚥下機能低下 As Boolean
    Public 対処方針_脱水 As Boolean
    Public 対処方針_易感染症 As Boolean
    Public 対処方針_がん等による疼痛 As Boolean
    Public 対処方針_その他 As Boolean
    Public 対処方針_その他内容 As String
    Public 対処方針_文章 As String


    ''' <summary>
    ''' "1" ticks 期待できる, "2" ticks 期待できない and "3" ticks 不明.
    ''' </summary>
    Public 改善の見通し As String

    ''' <summary>
    ''' Each Boolean ticks one box in section (5). 医学的管理_その他_内容 is printed inside the bracket next
    ''' to the その他 box.
    ''' </summary>
    Public 医学的管理_訪問診療 As Boolean
    Public 医学的管理_訪問看護 As Boolean
    Public 医学的管理_訪問リハビリ As Boolean
    Public 医学的管理_通所リハ As Boolean
    Public 医学的管理_短期入所療養介護 As Boolean
    Public 医学的管理_訪問歯科診療 As Boolean
    Public 医学的管理_訪問歯科衛生指導 As Boolean
    Public 医学的管理_訪問薬剤管理指導 As Boolean
    Public 医学的管理_栄養食事指導 As Boolean
    Public 医学的管理_その他 As Boolean
    Public 医学的管理_その他_内容 As String

    Public 医学的管理_看護職員相談支援 As Boolean

    ''' <summary>
    ''' The plain 介護サービス fields are compared with the literal texts "特になし" and "あり" by Print留意事項.
    ''' The _内容 fields go inside a bracket. 介護サービス_その他 is printed only as text and has no yes/no
    ''' pair.
    ''' </summary>
    Public 介護サービス_血圧 As String
    Public 介護サービス_血圧_内容 As String
    Public 介護サービス_嚥下 As String
    Public 介護サービス_嚥下_内容 As String
    Public 介護サービス_摂食 As String
    Public 介護サービス_摂食_内容 As String
    Public 介護サービス_移動 As String
    Public 介護サービス_移動_内容 As String
    Public 介護サービス_運動 As String
    Public 介護サービス_運動_内容 As String
    Public 介護サービス_その他 As String
    ''' <summary>
    ''' 感染症有無 is matched against the printed labels themselves, "無", "有" and "不明", not against
    ''' numeric codes.
    ''' </summary>
    Public 感染症有無 As String
    Public 感染症有無_内容 As String

    ''' <summary>
    ''' Returns a blank record through the parameterless constructor, so the new record is tied to
    ''' the fixed 0605 table name.
    ''' </summary>
    Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        Return New cデータ_ガイドラインN0605_医療健康()
    End Function
    ''' <summary>
    ''' Copies the user key, the name and 登録seq番号 from the parent so that a newly created sheet
    ''' belongs to the same person. CType throws InvalidCastException if ParentData is not a
    ''' cデータ_ガイドライン00_基準, and accessing a member inside the With block fails if ParentData is
    ''' Nothing.
    ''' </summary>
    Public Sub SetParamaterTo関連データAt新規作成時(ByVal ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時

        With CType(ParentData, cデータ_ガイドライン00_基準)
            Me.FK_利用者 = .FK_利用者
            Me.氏名 = .氏名
            Me.登録seq番号 = .登録seq番号
        End With

    End Sub
    ''' <summary>
    ''' Me.GetType returns the runtime type, so a derived class reports its own type, not this
    ''' class.
    ''' </summary>
    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType
    End Function

    '--------------------------------
    'メソッド
    '--------------------------------
    Public Sub New()
        ' Starts with no item list and binds the record to the table T_アセスメント_ガイドライン0605_医療健康.
        Me.New(Nothing, "T_アセスメント_ガイドライン0605_医療健康")

    End Sub
    ''' <summary>
    ''' Passes both the item list and the table name unchanged to the base class.
    ''' </summary>
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
    End Sub
    ''' <summary>
    ''' argデータ_認定調査 must not be Nothing because its K6 flags are read to circle the certification
    ''' items. grayColor fills only the outer label column of the certification block.
    ''' </summary>
    Public Overrides Sub Printガイドライン(ByRef pdList As List(Of c印刷_Cell), ByVal printWidth As Short, ByVal grayColor As System.Drawing.Color, ByVal arg基準データ As cデータ_ガイドライン00_基準, ByVal argデータ_認定調査 As FirstCareV5.cデータ_利用者情報_認定調査票)
        ' Any list the caller passed in is discarded. Because pdList is ByRef, the caller's
        ' variable ends up pointing at the list built here, and the same list is the one
        ' registered for printing at the end.
        pdList = New Generic.List(Of c印刷_Cell)


        Dim i As Integer
        Dim j As Integer
        ' Starts at 0 and is passed to Printganイドライン要援助目欄. Whatever value it holds afterwards sets
        ' the top of the special-notes block at np + 50.
        Dim np As Integer

        ' Rows 1 to 9 are 90 tall. Rows 10, 11 and 12 are 120, 120 and 140 tall because their
        ' labels wrap onto three or four lines.
        Dim 高さ_標準 As Integer
        Dim 高さ_10 As Integer
        Dim 高さ_11 As Integer
        Dim 高さ_12 As Integer

        Dim pCell As New c印刷_Cell
        Dim pCellTitle As c印刷_Cell
        Dim pCellLine As c印刷_Cell
        Dim wCell As c印刷_Cell
        ' Set to the bottom of the title cell, 50 + 50 = 100. It serves as the top of the
        ' checklist headers and of the line cells, and it is also passed to Printガイドライン特記.
        Dim 作成代行_pos As Integer
        Dim Titles(0) As String

        Dim 要介護認定() As Boolean
        Dim チェックList() As Boolean
        Dim 計画チェックList() As Boolean

        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "●６-⑥医療・健康関係"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左上
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央
            .NoFrame = True
            .left = 0
            .top = 50
            .height = 50
            .width = 780
            作成代行_pos = .top + .height
        End With
        ' The note shares the title cell's position but is aligned bottom-right and widened to
        ' printWidth - 100, so it ends 100 short of the right edge.
        wCell = pCell.CellCopy(pdList, en.印刷セル_コピー方向.同じ位置)
        With wCell
            .Fontsize = 8
            .Text1 = "※計画をする際には主治医の意見を求める必要あり"
            .TextAlignH = en.印刷セル_テキスト印刷位置.右下
            .width = printWidth - 100
        End With
        pCellTitle = pCell

        高さ_標準 = 90
        高さ_10 = 120
        高さ_11 = 120
        高さ_12 = 140

        ' The gray outer column is 90 * 9 + 120 + 120 + 140 = 1190 tall, which equals the sum of
        ' the twelve row heights, so it spans every row.
        pCell = pCell.CellCopy(pdList, en.印刷セル_コピー方向.下へ)
        With pCell
            .NoFrame = False
            .BackColor = grayColor
            .height = 高さ_標準 * 9 + 高さ_10 + 高さ_11 + 高さ_12
            .width = 60
        End With
        pCell.Cell縦書き(pdList, "要 介 護 認 定 項 目", 400, 35, 8, pCell.FontName)
        ' The 処置内容 cell covers rows 1 to 9 (810 tall), and the 特別な対応 cell below it covers rows 10
        ' to 12 (120 + 120 + 140 = 380).
        pCell = pCell.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With pCell
            .BackColor = System.Drawing.Color.Transparent
            .height = 高さ_標準 * 9
        End With
        ' Kept as a reference so the first item row can be placed to the right of the 処置内容 cell.
        pCellTitle = pCell
        pCell.Cell縦書き(pdList, "処置内容", 300, 35, 8, pCell.FontName)
        pCell = pCell.CellCopy(pdList, en.印刷セル_コピー方向.下へ)
        With pCell
            .height = 高さ_10 + 高さ_11 + 高さ_12
        End With
        pCell.Cell縦書き(pdList, "特別な対応", 100, 35, 8, pCell.FontName)

        ' vbCr marks the line breaks inside a label. The order of labels must match 要介護認定, because
        ' both arrays are read with the same index i.
        Dim dat() As String = {"点滴の管理", "中心静脈栄養", "透析", "ストーマ（人工肛門）" & vbCr & "の処置", "酸素療法", "レスピレーター" & vbCr & "（人工呼吸器）", "気管切開の処置", "疼痛の看護", "経管栄養", "モニター測定" & vbCr & "（血圧、心拍、酸素飽和度" & vbCr & "等）", "じょくそうの処置", "カテーテル" & vbCr & "（コンドームカテーテル、" & vbCr & "留置カテーテル、ウロ" & vbCr & "ストーマ等）"}

        ' The survey flags are listed in the same order as dat. A True flag circles the number of
        ' the matching row.
        With argデータ_認定調査
            要介護認定 = {.K6_1_点滴の管理, .K6_2_中心静脈栄養, .K6_3_透析, .K6_4_ストーマの処置, .K6_5_酸素療法, .K6_6_レスピレーター, .K6_7_気管切開の処置, .K6_8_疼痛の介護, .K6_9_経管栄養, .K6_10_モニター測定, .K6_11_じょくそうの処置, .K6_12_カテーテル}
        End With

        ' There are twelve item rows. The first row is placed to the right of 処置内容, and each later
        ' row is copied down from the row before it.
        For i = 0 To 11
            If i = 0 Then
                pCell = pCellTitle.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
            Else
                pCell = pCell.CellCopy(pdList, en.印刷セル_コピー方向.下へ)
            End If
            With pCell
                .width = 420
                ' Chooses the row height by index: i = 9, 10 and 11 are the 10th to 12th items,
                ' which need extra height for their wrapped labels.
                Select Case i
                    Case 9
                        .height = 高さ_10
                    Case 10
                        .height = 高さ_11
                    Case 11
                        .height = 高さ_12
                    Case Else
                        .height = 高さ_標準
                End Select
            End With
            ' The number is overlaid at the left of the row in a frameless cell 50 wide. When the
            ' survey flag is set, WithCircle draws a circle around it.
            wCell = pCell.CellCopy(pdList, en.印刷セル_コピー方向.同じ位置)
            With wCell
                .Fontsize = 8
                .NoFrame = True
                .width = 50
                If 要介護認定(i) Then
                    .WithCircle = 25
                End If
                ' Prints "1．" through "12．", one more than the zero-based index.
                .Text1 = (i + 1) & "．"
                .TextAlignH = en.印刷セル_テキスト印刷位置.左上
            End With
            ' Each label line gets an equal share of the row height. For example, the カテーテル label
            ' splits into 4 lines, so each line is CInt(140 / 4) = 35 tall; the モニター label gives
            ' 120 / 3 = 40, and a two-line row gives 90 / 2 = 45. The first line sits to the right
            ' of the number, and each later line sits below the previous one.
            Titles = Split(dat(i), vbCr)
            For j = 0 To Titles.Length - 1
                If j = 0 Then
                    wCell = wCell.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
                Else
                    wCell = wCell.CellCopy(pdList, en.印刷セル_コピー方向.下へ)
                End If
                With wCell
                    .Text1 = Titles(j)
                    .height = CInt(pCell.height / Titles.Length)
                End With
            Next
        Next

        ' A fresh root cell at top 作成代行_pos and left 580 that serves as the origin for the line
        ' cells that follow.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .top = 作成代行_pos
            .left = 580
        End With
        Dim pdCell As c印刷_Cell
        ' Sets AttrLine with height 0 and width 90. The +600 and +120 are added on top of the
        ' position that CellCopy gives.
        pdCell = pCell.CellCopy(pdList, en.印刷セル_コピー方向.下へ)
        With pdCell
            .AttrLine = True
            .left += 600
            .top += 120
            .width = 90
            .height = 0
        End With
        pdCell = pdCell.CellCopy(pdList, en.印刷セル_コピー方向.下へ)
        With pdCell
            .top += 90
        End With
        pdCell = pdCell.CellCopy(pdList, en.印刷セル_コピー方向.下へ)
        With pdCell
            .top += 70
        End With

        ' These cells are copied in place from the last line cell, so they keep its left and top
        ' except where they are changed here, and only the height differs.
        pdCell = pdCell.CellCopy(pdList, en.印刷セル_コピー方向.同じ位置)
        With pdCell
            .height = 200
        End With
        pdCell = pdCell.CellCopy(pdList, en.印刷セル_コピー方向.同じ位置)
        With pdCell
            .height = 400
        End With
        pdCell = pdCell.CellCopy(pdList, en.印刷セル_コピー方向.同じ位置)
        With pdCell
            .top += 225
            .height = 450
        End With
        '一旦改行
        Call Printガイドライン要援助目欄(pdList, pCell, 100, New String() {"", ""}, New String(5, 4) {{"測定・観察", K1_測定観察_家族, K1_測定観察_サービス, K1_測定観察_希望, K1_測定観察_要援助}, {"薬剤の管理" & vbCr & "作成代行", K2_薬剤の管理_家族, K2_薬剤の管理_サービス, K2_薬剤の管理_希望, K2_薬剤の管理_要援助}, {"薬剤の使用", K3_薬剤の使用_家族, K3_薬剤の使用_サービス, K3_薬剤の使用_希望, K3_薬剤の使用_要援助}, {"受診・検査" & vbCr & "介助", K4_受診検査介助_家族, K4_受診検査介助_サービス, K4_受診検査介助_希望, K4_受診検査介助_要援助}, {"リハビリテー" & vbCr & "ション", K5_リハビリ_家族, K5_リハビリ_サービス, K5_リハビリ_希望, K5_リハビリ_要援助}, {"医療処置" & vbCr & "の管理", K6_医療処置の管理_家族, K6_医療処置の管理_サービス, K6_医療処置の管理_希望, K6_医療処置の管理_要援助}}, np)


        チェックList = {Me.G01_バイタルサインのチェック_現状, Me.G02_定期的な症状観察_現状, Me.G03_内服薬_現状, Me.G04_坐薬_現状, Me.G05_眼耳鼻外用薬使用_現状, Me.G06_温冷あん法_現状, Me.G07_注射_現状, Me.G08_吸引_現状, Me.G09_吸入_現状, Me.G10_自己注射_現状, Me.G11_経管栄養法_現状, Me.G12_中心静脈栄養法_現状, Me.G13_酸素療法_現状, Me.G14_人工呼吸療法_現状, Me.G15_気管カニューレ管理_現状, Me.G16_自己導尿_現状, Me.G17_自己腹膜かん流_現状, Me.G18_膀胱留置カテーテル管理_現状, Me.G19_人工肛門膀胱_現状, Me.G20_疼痛管理_現状, Me.G21_褥瘡管理_現状}
        計画チェックList = {Me.G01_バイタルサインのチェック_計画, Me.G02_定期的な症状観察_計画, Me.G03_内服薬_計画, Me.G04_坐薬_計画, Me.G05_眼耳鼻外用薬使用_計画, Me.G06_温冷あん法_計画, Me.G07_注射_計画, Me.G08_吸引_計画, Me.G09_吸入_計画, Me.G10_自己注射_計画, Me.G11_経管栄養法_計画, Me.G12_中心静脈栄養法_計画, Me.G13_酸素療法_計画, Me.G14_人工呼吸療法_計画, Me.G15_気管カニューレ管理_計画, Me.G16_自己導尿_計画, Me.G17_自己腹膜かん流_計画, Me.G18_膀胱留置カテーテル管理_計画, Me.G19_人工肛門膀胱_計画, Me.G20_疼痛管理_計画, Me.G21_褥瘡管理_計画}

        ' dat is reused to hold the 21 checklist labels. Their order must match チェックList and
        ' 計画チェックList index for index.
        dat = {"バイタルサインのチェック", "定期的な病状観察", "内服薬", "坐薬（緩下剤、解熱剤等）", "眼・耳・鼻等の外用薬の使用等", "温・冷あん法、湿布貼付等", "注射", "吸引", "吸入", "自己注射（インスリン療法）", "経管栄養法", "中心静脈栄養法", "酸素療法", "人工呼吸療法", "気管カニューレ管理", "自己導尿", "自己腹膜灌流", "膀胱留置カテーテル管理", "人工肛門・人工膀胱管理", "疼痛管理", "褥瘡管理"}


        ' Here width is the height of one checklist row, not a column width. left is the x
        ' position of the 現状 column.
        Dim width As Integer = 50
        Dim left As Integer = 1270
        ' j = 0 is the 現状 column at x 1270, j = 1 is the 計画 column at 1320, and j = 2 is the 具体的内容
        ' column at 1370, which is 420 wide.
        For j = 0 To 2
            pCell = New c印刷_Cell
            pdList.Add(pCell)
            With pCell
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 6
                .top = 作成代行_pos
                .height = 80
                .width = 50
                If j = 0 Then
                    .left = left
                    .Text1 = "現"
                    .Text2 = "状"
                    .Text3 = "↓"
                ElseIf j = 1 Then
                    .Text1 = "計"
                    .Text2 = "画"
                    .Text3 = "↓"
                    .left = left + .width
                ElseIf j = 2 Then
                    .Fontsize = 8
                    .Text1 = "具体的内容"
                    .left = left + 100
                    .width = 420

                End If
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            End With


            ' pdCell is anchored on the header before pCell moves on. This lets the 21 row cells
            ' chain down from the header, independent of the band cells below.
            pdCell = pCell
            ' The bold frame around the 計画 column covers the header and all rows: 80 + 50 * 21 =
            ' 1130.
            If j = 1 Then
                wCell = pCell.CellCopy(pdList, en.印刷セル_コピー方向.同じ位置)
                With wCell
                    .FrameBold = 5
                    .height = .height + width * 21
                End With
            End If
            ' The four band cells are 2, 5, 2 and 12 rows tall (100, 250, 100 and 600). Together
            ' they make 21 * 50 = 1050 and frame rows 1–2, 3–7, 8–9 and 10–21.
            pCell = pCell.CellCopy(pdList, en.印刷セル_コピー方向.下へ)
            With pCell
                .height = width * 2
            End With
            pCell = pCell.CellCopy(pdList, en.印刷セル_コピー方向.下へ)
            With pCell
                .height = width * 5
            End With
            pCell = pCell.CellCopy(pdList, en.印刷セル_コピー方向.下へ)
            With pCell
                .height = width * 2
            End With
            pCell = pCell.CellCopy(pdList, en.印刷セル_コピー方向.下へ)
            With pCell
                .height = width * 12
            End With

            ' In the 具体的内容 column no flag is read. The label for row i is printed instead.
            For i = 0 To 20
                Dim チェック As Boolean = False
                If j = 0 Then
                    チェック = チェックList(i)
                ElseIf j = 1 Then
                    チェック = 計画チェックList(i)
                End If

                ' Each row is a frameless cell 50 tall, copied down from the previous row.
                pdCell = pdCell.CellCopy(pdList, en.印刷セル_コピー方向.下へ)
                With pdCell
                    .Fontsize = 8
                    .NoFrame = True
                    .height = width
                    If j = 2 Then
                        .Text1 = dat(i)
                        .TextAlignH = en.印刷セル_テキスト印刷位置.左上
                    Else
                        If チェック Then
                            .Text1 = "■"
                        Else
                            .Text1 = "□"
                        End If
                    End If
                End With
            Next
        Next


        ' Placed at np + 50 so that the special notes begin below the support-need grid.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .top = np + 50
            .left = 580
        End With

        '特記
        Printガイドライン特記(pdList, pCell, 特記_医療健康, 15, 17, 600, 600, 作成代行_pos)


        ' 作成代行_pos is read again after the Printガイドライン特記 call, so this heading starts 50 below
        ' whatever value it holds at that point.
        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .top = 作成代行_pos + 50
            .left = 0
            .Text1 = "介護に関する医師の意見（「主治医意見書」を転記）"
        End With
        Dim pCellH As New c印刷_Cell
        Dim pCellW As New c印刷_Cell
        ' Uses the four-argument CellCopy form. This cell is the frame of section (1): 200 tall
        ' and printWidth wide.
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下へ, 1)
        With pCell
            .top += 40
            .NoFrame = False
            .height = 200
            .width = printWidth
        End With


        ' pCellH holds the frame of the current section, and each later section's frame is copied
        ' down from it. pCellLine holds the first cell of the current row, so the next row is
        ' copied down from the row start rather than from the last box.
        pCellH = pCell
        ' The heading is overlaid on the top 50 of the frame, without its own border.
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.同じ位置, 1)
        With pCell
            .NoFrame = True
            .Text1 = "（１）移動"
            .height = 50
        End With
        pCell = pCell.CellCopy(pdList, en.印刷セル_コピー方向.下へ)
        With pCell
            .left += 100
            .Text1 = "屋外歩行"
            .width = 500
        End With
        pCellLine = pCell
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "自立"
            ' Every option box follows the same pattern: ■ is prefixed when the stored code
            ' matches and □ otherwise. For example, "1" ticks 自立 and leaves the other two boxes
            ' empty.
            If 移動_屋外歩行 = "1" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 300
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "介助があればしている"
            If 移動_屋外歩行 = "2" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 400
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "していない"
            If 移動_屋外歩行 = "3" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With
        ' Returns to the start of the row to begin the 車いす row directly below it.
        pCell = pCellLine.CellCopy(pCellLine, pdList, en.印刷セル_コピー方向.下へ, 1)
        With pCell
            .Text1 = "車いすの使用"
        End With
        pCellLine = pCell
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "用いていない"
            If 移動_車いすの使用 = "1" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 300
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "主に自分で操作している"
            If 移動_車いすの使用 = "2" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 400
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "主に他人が操作している"
            If 移動_車いすの使用 = "3" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With
        ' Moved back to left 0 and widened by 100 so the longer label fits.
        pCell = pCellLine.CellCopy(pCellLine, pdList, en.印刷セル_コピー方向.下へ, 1)
        With pCell
            .Text1 = "歩行補助具・装具の使用（複数選択可）"
            .left = 0
            .width += 100
        End With
        pCellLine = pCell
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "用いていない"
            ' These three flags are independent, so the sheet can show several boxes ticked at
            ' once.
            If 移動_装具使用_ない Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 300
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "屋外で使用"
            If 移動_装具使用_屋外 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 400
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "屋内で使用"
            If 移動_装具使用_屋内 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With


        ' The frame of section (2) is copied down from the frame of section (1).
        pCell = pCellH.CellCopy(pCellH, pdList, en.印刷セル_コピー方向.下へ, 1)
        With pCell
            .height = 200
            pCellW.height += pCell.height
        End With
        pCellH = pCell
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.同じ位置, 1)
        With pCell
            .NoFrame = True
            .Text1 = "（２）栄養・食生活"
            .height = 50
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下へ, 1)
        With pCell
            .left += 100
            .Text1 = "食事行為"
            .width = 500
        End With
        pCellLine = pCell
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "自立ないし何とか自分で食べられる"
            If 栄養_食事行為 = "1" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 800
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "全面介助"
            If 栄養_食事行為 = "2" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        pCell = pCellLine.CellCopy(pCellLine, pdList, en.印刷セル_コピー方向.下へ, 1)
        With pCell
            .Text1 = "現在の栄養状態"
        End With
        pCellLine = pCell
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "良好"
            If 栄養_栄養状態 = "1" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 800
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "不良"
            If 栄養_栄養状態 = "2" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        pCell = pCellLine.CellCopy(pCellLine, pdList, en.印刷セル_コピー方向.下へ, 1)
        With pCell
            .left = 0
            ' Space(82) leaves blank room between the brackets. The free text is overlaid 470 to
            ' the right on a cell at the same position.
            .Text1 = "→　栄養・食生活上の留意点（" & Space(82) & "）"
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.同じ位置, 1)
        With pCell
            .left += 470
            .Text1 = 栄養_留意点
        End With

        pCell = pCellH.CellCopy(pCellH, pdList, en.印刷セル_コピー方向.下へ, 1)
        With pCell
            .height = 200
            pCellW.height += pCell.height
        End With
        pCellH = pCell
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.同じ位置, 1)
        With pCell
            .NoFrame = True
            .Text1 = "（３）現在あるかまたは今後発生の可能性の高い状態とその対処方針"
            .height = 50
        End With
        ' The rows of conditions are indented by 50, and each box has its own width so its label
        ' fits.
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下へ, 1)
        With pCell
            .left += 50
            .Text1 = "尿失禁"
            If 対処方針_尿失禁 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 160
        End With
        pCellLine = pCell
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "転倒・骨折"
            If 対処方針_転倒骨折 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 240
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "移動能力の低下"
            If 対処方針_移動能力低下 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 300
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "褥瘡"
            If 対処方針_褥瘡 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 120
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "心肺機能の低下"
            If 対処方針_心肺機能低下 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 280
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "閉じこもり"
            If 対処方針_閉じこもり Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 240
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "意欲低下"
            If 対処方針_意欲低下 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 200
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "徘徊"
            If 対処方針_徘徊 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        ' The second row of conditions is copied down from the start of the first row.
        pCell = pCellLine.CellCopy(pCellLine, pdList, en.印刷セル_コピー方向.下へ, 1)
        With pCell
            .Text1 = "低栄養"
            If 対処方針_低栄養 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 160
        End With
        pCellLine = pCell
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "摂食・嚥下機能低下"
            If 対処方針_摂食嚥下機能低下 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 360
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "脱水"
            If 対処方針_脱水 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 120
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "易感染症"
            If 対処方針_易感染症 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 200
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "がん等による疼痛"
            If 対処方針_がん等による疼痛 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 300
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "その他"
            If 対処方針_その他 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 120
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "（" & Space(21) & "）"
        End With
        ' Each bracket is followed by a copy at the same place shifted 40 right, which puts the
        ' free text inside the bracket.
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.同じ位置, 1)
        With pCell
            .left += 40
            .Text1 = 対処方針_その他内容
        End With


        ' The 対処方針 text is overlaid 230 to the right, inside the wide bracket.
        pCell = pCellLine.CellCopy(pCellLine, pdList, en.印刷セル_コピー方向.下へ, 1)
        With pCell
            .left = 0
            .Text1 = "→　対処方針（" & Space(96) & "）"
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.同じ位置, 1)
        With pCell
            .left += 230
            .Text1 = 対処方針_文章
        End With

        ' The frame of section (4) is only 100 tall because it has a single row of boxes.
        pCell = pCellH.CellCopy(pCellH, pdList, en.印刷セル_コピー方向.下へ, 1)
        With pCell
            .height = 100
            pCellW.height += pCell.height
        End With
        pCellH = pCell
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.同じ位置, 1)
        With pCell
            .NoFrame = True
            .Text1 = "（４）サービス利用による生活機能の維持・改善の見通し"
            .height = 50
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下へ, 1)
        With pCell
            .left += 200
            .Text1 = "期待できる"
            ' "1", "2" and "3" tick 期待できる, 期待できない and 不明 respectively.
            If 改善の見通し = "1" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 400
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "期待できない"
            If 改善の見通し = "2" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "不明"
            If 改善の見通し = "3" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With


        ' The frame of section (5) holds three rows of service boxes.
        pCell = pCellH.CellCopy(pCellH, pdList, en.印刷セル_コピー方向.下へ, 1)
        With pCell
            .height = 200
            pCellW.height += pCell.height
        End With
        pCellH = pCell
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.同じ位置, 1)
        With pCell
            .NoFrame = True
            .Text1 = "（５）医学的管理の必要性"
            .height = 50
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下へ, 1)
        With pCell
            .Text1 = "訪問診療"
            If 医学的管理_訪問診療 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 440
        End With
        pCellLine = pCell
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "訪問看護"
            If 医学的管理_訪問看護 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "看護職員による相談・支援"
            If 医学的管理_看護職員相談支援 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "訪問歯科診療"
            If 医学的管理_訪問歯科診療 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        pCell = pCellLine.CellCopy(pCellLine, pdList, en.印刷セル_コピー方向.下へ, 1)
        With pCell
            .Text1 = "訪問薬剤管理指導"
            If 医学的管理_訪問薬剤管理指導 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With
        pCellLine = pCell
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "訪問リハビリテーション"
            If 医学的管理_訪問リハビリ Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "短期入所療養介護"
            If 医学的管理_短期入所療養介護 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "訪問歯科衛生指導"
            If 医学的管理_訪問歯科衛生指導 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        pCell = pCellLine.CellCopy(pCellLine, pdList, en.印刷セル_コピー方向.下へ, 1)
        With pCell
            .Text1 = "訪問栄養食事指導"
            If 医学的管理_栄養食事指導 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "通所リハビリテーション"
            If 医学的管理_通所リハ Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "その他の医療系サービス"
            If 医学的管理_その他 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            ' The bracket is pulled 50 left so it sits closer to the その他 box.
            .left += -50
            .Text1 = "（" & Space(20) & "）"
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.同じ位置, 1)
        With pCell
            .left += 40
            .Text1 = 医学的管理_その他_内容
        End With

        pCell = pCellH.CellCopy(pCellH, pdList, en.印刷セル_コピー方向.下へ, 1)
        With pCell
            .height = 200
            pCellW.height += pCell.height
        End With
        pCellH = pCell
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.同じ位置, 1)
        With pCell
            .NoFrame = True
            .Text1 = "（６）サービス提供時における医学的観点からの留意事項"
            .height = 50
        End With

        ' pCellLine marks the start of the left column of section (6) so the right column can be
        ' positioned from it.
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下へ, 1)
        pCellLine = pCell

        ' Print留意事項 fills the title cell and adds its boxes to the right without moving pCell, so
        ' the next downward copy starts from the title cell.
        Print留意事項(pCell, pdList, "血圧", 介護サービス_血圧, 介護サービス_血圧_内容)
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下へ, 1)
        Print留意事項(pCell, pdList, "摂食", 介護サービス_摂食, 介護サービス_摂食_内容)

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下へ, 1)
        Print留意事項(pCell, pdList, "嚥下", 介護サービス_嚥下, 介護サービス_嚥下_内容)

        ' The second column starts to the right of the first item and is shifted a further 800.
        pCell = pCellLine.CellCopy(pCellLine, pdList, en.印刷セル_コピー方向.右へ, 1)
        pCell.left += 800
        Print留意事項(pCell, pdList, "移動", 介護サービス_移動, 介護サービス_移動_内容)

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下へ, 1)
        Print留意事項(pCell, pdList, "運動", 介護サービス_運動, 介護サービス_運動_内容)

        ' その他 has no 特になし/あり pair, only a bracket containing free text.
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下へ, 1)
        With pCell
            .Text1 = "・その他"
            .width = 120
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "（" & Space(41) & "）"
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.同じ位置, 1)
        With pCell
            .left += 40
            .Text1 = 介護サービス_その他
        End With


        ' The frame of section (7) is 100 tall and holds one row.
        pCell = pCellH.CellCopy(pCellH, pdList, en.印刷セル_コピー方向.下へ, 1)
        With pCell
            .height = 100
            pCellW.height += pCell.height
        End With
        pCellH = pCell
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.同じ位置, 1)
        With pCell
            .NoFrame = True
            .Text1 = "（７）感染症の有無（有の場合は具体的に記入してください）"
            .height = 50
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下へ, 1)
        With pCell
            .Text1 = "無"
            ' The box is ticked only when 感染症有無 equals the label text exactly. For example, "有"
            ' ticks only the 有 box.
            If 感染症有無 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .left += 50
            .height = 45
            .width = 120
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "有"
            If 感染症有無 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 80
        End With


        ' The 800-wide bracket for the infection details sits between 有 and 不明, so 不明 prints to
        ' the right of it.
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "（" & Space(30) & "）"
            .width = 800
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.同じ位置, 1)
        With pCell
            .left += 40
            .Text1 = 感染症有無_内容
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pCell
            .Text1 = "不明"
            If 感染症有無 = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        ' Registers the finished cell list for printing. Each call to this method adds one more
        ' list.
        m印刷処理.PrintDataListOfList.Add(pdList)

    End Sub

    ''' <summary>
    ''' Prints one item of section (6) as a row: a "・" title 120 wide, then 特になし and あり boxes, then
    ''' a bracket containing 内容Str. Only pCell's text and width are changed, and all added cells go
    ''' into pdList.
    ''' </summary>
    Private Sub Print留意事項(ByRef pCell As c印刷_Cell, ByRef pdList As List(Of c印刷_Cell), ByVal タイトルStr As String, ByVal 有無Str As String, ByVal 内容Str As String)
        Dim pdCell As c印刷_Cell
        With pCell
            .Text1 = "・" & タイトルStr
            .width = 120
        End With
        pdCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pdCell
            .Text1 = "特になし"
            ' Requires an exact match with "特になし" or "あり". Nothing, an empty string or any other
            ' text leaves both boxes unticked.
            If 有無Str = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 200
        End With
        pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pdCell
            .Text1 = "あり"
            If 有無Str = .Text1 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 120
        End With
        pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pdCell
            .Text1 = "（" & Space(21) & "）"
        End With
        ' Overlays 内容Str 40 to the right of the bracket so the text appears inside it.
        pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.同じ位置, 1)
        With pdCell
            .left += 40
            .Text1 = 内容Str
        End With

    End Sub

End Class
