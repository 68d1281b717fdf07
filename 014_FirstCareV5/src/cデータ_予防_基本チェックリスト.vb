' Holds one preventive-care basic checklist record for a user and prints it as a one-page form.
' The public fields carry the record's keys, dates, free-text service wishes, twenty-five answer
' strings, height, weight, BMI and seven category counts. The constructors pass the table name to
' the base constructor and a fixed set of column names to ModifyList. Saving and deleting call the
' base class first and, only when that succeeds, call mCashManager.Update管理情報_利用者基本 for the user.
' PrintKeikakusyo wraps PrintKeikakusyo1, which appends positioned c印刷_Cell objects for the title,
' header, seven question groups, footnote and footer, and circles each answer option whose keyword
' is found in the matching answer field.
Imports FCLib

''' <summary>
''' Derives from cデータ_基本, whose SaveData_Ado and DeleteData_Ado the overrides below call before
''' doing their own step. The print routine reads the fields here directly, but takes the address,
''' birth date and footer number from a separate cデータ_予防計画書_基本情報1 argument.
''' </summary>
Public Class cデータ_予防_基本チェックリスト
    Inherits cデータ_基本

    ''' <summary>
    ''' FK_利用者 is passed to the management-info update after save and delete, and to the name lookup
    ''' used twice on the printed form.
    ''' </summary>
    Public FK_計画_基準 As Integer
    Public FK_利用者 As String
    ''' <summary>
    ''' The footer of the printed form shows kd1.計画書番号 from the print argument, not this field.
    ''' </summary>
    Public 計画書番号 As Integer
    Public 計画変更日 As Date
    ''' <summary>
    ''' Printed at the top of the form as a Japanese-era date followed by the bracketed weekday. The
    ''' weekday is added only when the era date text is not empty.
    ''' </summary>
    Public 記入日 As Date
    ''' <summary>
    ''' Free text printed in the 希望するサービス内容 row after being split by m印刷処理.MakeSentence. Only the
    ''' pieces at index 1 and 2 are printed.
    ''' </summary>
    Public 希望サービス内容 As String

    ''' <summary>
    ''' Answer text for questions 1 to 25. Printing never compares the whole value. InStr looks for
    ''' the substring はい or いいえ, so a value containing one of them circles that option and a value
    ''' containing both circles both. An empty or Nothing value circles neither, because InStr
    ''' returns 0 for those.
    ''' </summary>
    Public 質問事項1 As String : Public 質問事項2 As String : Public 質問事項3 As String
    'TL0384追加項目
    Public 質問事項4 As String : Public 質問事項5 As String : Public 質問事項6 As String : Public 質問事項7 As String : Public 質問事項8 As String
    Public 質問事項9 As String : Public 質問事項10 As String : Public 質問事項11 As String : Public 質問事項12 As String : Public 質問事項13 As String
    Public 質問事項14 As String : Public 質問事項15 As String : Public 質問事項16 As String : Public 質問事項17 As String : Public 質問事項18 As String
    Public 質問事項19 As String : Public 質問事項20 As String : Public 質問事項21 As String : Public 質問事項22 As String : Public 質問事項23 As String
    Public 質問事項24 As String : Public 質問事項25 As String

    ''' <summary>
    ''' Kept as strings and printed with two leading spaces. The BMI shown is whatever is stored
    ''' here; the form's footnote only states the 18.5 threshold in words.
    ''' </summary>
    Public 身長 As String : Public 体重 As String : Public BMI As String

    '以下復元
    Public 生活管理_数 As Integer : Public 運動不足_数 As Integer : Public 栄養改善_数 As Integer : Public 口腔内_数 As Integer : Public 閉じこもり_数 As Integer : Public 物忘れ_数 As Integer : Public うつ_数 As Integer

    ''' <summary>
    ''' Returns the runtime type of the instance, so a subclass reports its own type rather than
    ''' this class.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' Parameterless constructor. It passes Nothing as the item list and the fixed table name
    ''' T_サービス計画_予防_基本チェックリスト to the two-argument constructor, so both paths run the same ModifyList
    ''' calls.
    ''' </summary>
    Sub New()
        MyClass.New(Nothing, "T_サービス計画_予防_基本チェックリスト")
    End Sub

    ''' <summary>
    ''' MyBase.New has to be the first statement, so the base object is built before any of the
    ''' ModifyList calls below run.
    ''' </summary>
    Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)

        ' Column names are given as string literals that match field names above, so the compiler
        ' does not check them against the fields. Renaming a field does not update these strings.
        ModifyList("FK_計画_基準")
        ModifyList("FK_利用者")
        ModifyList("計画基準日")
        ModifyList("計画書番号")
        ModifyList("計画変更日")

        ' The seven category counts also go through ModifyList. Nothing in this class assigns or
        ' prints them.
        ModifyList("生活管理_数")
        ModifyList("運動不足_数")
        ModifyList("栄養改善_数")
        ModifyList("口腔内_数")
        ModifyList("閉じこもり_数")
        ModifyList("物忘れ_数")
        ModifyList("うつ_数")
    End Sub

    ''' <summary>
    ''' Returns False as soon as the base save fails, leaving the user's management info untouched.
    ''' Otherwise it refreshes that info for FK_利用者 and returns True. isNew is forwarded unchanged
    ''' to the base.
    ''' </summary>
    Public Overrides Function SaveData_Ado(adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean
        If isNew = True Then

        End If
        If MyBase.SaveData_Ado(adoObj, isNew) = False Then
            Return False
        End If

        ' Given the same adoObj as the save. Its result is not checked, so this method returns
        ' True whenever the base save succeeded.
        mCashManager.Update管理情報_利用者基本(adoObj, FK_利用者, False)
        Return True
    End Function
    ''' <summary>
    ''' Mirrors SaveData_Ado: the base delete runs first, then the management-info refresh for the
    ''' same user. It returns False only when the base delete fails.
    ''' </summary>
    Public Overrides Function DeleteData_Ado(adoObj As FCLib.cAdo) As Boolean
        If MyBase.DeleteData_Ado(adoObj) = False Then
            Return False
        End If

        ' Called with False as the third argument, the same value used after saving.
        mCashManager.Update管理情報_利用者基本(adoObj, FK_利用者, False)
        Return True
    End Function

    ''' <summary>
    ''' A fresh cell list is filled by PrintKeikakusyo1 and then added as a single element of
    ''' PrintDataListOfList, so each call adds exactly one inner list. kd1 supplies the address,
    ''' birth date and footer number.
    ''' </summary>
    Public Sub PrintKeikakusyo(printType As Integer, ByRef PrintDataListOfList As List(Of List(Of c印刷_Cell)), kd1 As cデータ_予防計画書_基本情報1)
        Dim pdList As List(Of c印刷_Cell)
        Dim pageWidth As Short = m印刷処理.PrintableSize.Width
        pdList = New List(Of c印刷_Cell)
        Call PrintKeikakusyo1(printType, pdList, pageWidth, kd1)
        ' Added only after PrintKeikakusyo1 returns, so if that method throws, nothing is added to
        ' PrintDataListOfList.
        PrintDataListOfList.Add(pdList)
    End Sub

    ''' <summary>
    ''' Lays out the whole checklist as positioned cells appended to pdList in drawing order.
    ''' Horizontal positions are offsets from lx; vertical ones are fixed values or offsets from gx.
    ''' Many cells come from CellCopy of the previous cell in direction 右 or 下, and only a few
    ''' properties are then set on the result. Rows of 70 per text line and 5-high full-width cells
    ''' between groups stack the groups exactly inside the outer frame.
    ''' </summary>
    Private Sub PrintKeikakusyo1(ByVal printType As Integer, ByRef pdList As List(Of FirstCareV5.c印刷_Cell), ByVal printWidth As Integer, kd1 As cデータ_予防計画書_基本情報1)
        Dim Fname As String
        Dim sHeight As String
        Dim sWeight As String
        Dim sentences() As String
        Dim backColorB As Long
        Dim lx As Integer
        Dim gx As Integer
        Dim pd1 As c印刷_Cell = Nothing
        ' Gives sentences an initial upper bound of 0 before MakeSentence replaces it.
        ReDim sentences(0)

        backColorB = RGB(&HD4, &HD4, &HD4)
        ' Left edge for every column of the form. The full form width is 1580, so the right edge
        ' sits at lx + 1580 = 1660.
        lx = 80

        '最初の書き込み
        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 15
            .FontBold = True
            .NoFrame = True
            ' The title cell spans the full 1580 width with no frame and is centred.
            .Text1 = "基本チェックリスト様式及び事業対象者に該当する基準"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .left = lx
            .top = 180
            .height = 60
            .width = 1580
        End With

        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .NoFrame = True
            .Text1 = "記入日："
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            ' The label sits 900 right of lx on its own row at top 280, above the framed area that
            ' starts at 420.
            .left = lx + 900
            .top = 280
            .height = 100
            .width = 200
        End With

        ' The value cell comes from CellCopy of the label in direction 右. Only the underline and
        ' the text are set on it here.
        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.右, 1)
        With pd1
            .WithUnderLine = 1
            ' 和暦YMD is called with True and its result is checked before use. When it yields an
            ' empty string, the weekday from 曜日_カッコつき1文字 is not appended and Text1 is left as it
            ' came from CellCopy.
            Dim sWrktext As String = fc.d日付関係.和暦YMD(記入日, True)
            If Not String.IsNullOrEmpty(sWrktext) Then
                .Text1 = sWrktext & fc.d日付関係.曜日_カッコつき1文字(記入日)
            End If
        End With

        '外枠の書き込み
        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            ' Outer frame with FrameBold 5, starting at top 420 with height 2185, so its bottom is
            ' at 2605. The last question group also ends at 2605, and the footnote is placed just
            ' under it at 2615.
            .FrameBold = 5
            .left = lx
            .top = 420
            .height = 2185
            .width = 1580
        End With

        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = True
            .NoFrame = False
            ' First framed row, at top 420 and 70 high. Its six cells are 100, 300, 100, 540, 180
            ' and 360 wide, which add up to the frame width of 1580.
            .Text1 = "氏名"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .left = lx
            .top = 420
            .height = 70
            .width = 100
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.右, 1)
        With pd1
            ' The user name comes from サービス計画_共通_印刷Cell.Get個人情報保護用_利用者名 for FK_利用者; the footer
            ' repeats the same call.
            .Text1 = サービス計画_共通_印刷Cell.Get個人情報保護用_利用者名(FK_利用者)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            .width = 300
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.右, 1)
        With pd1
            .Text1 = "住所"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .width = 100
        End With

        ' The prefecture, municipality and street parts from kd1 are joined and passed through
        ' ConvertSecretString with the PropIni print option before wrapping. Fname is reused later
        ' for the BMI text.
        Fname = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, kd1.本人住所_都道府県 & kd1.本人住所_市区町村 & kd1.利用者住所, 0)
        sentences = m印刷処理.MakeSentence(Fname, 18, vbCrLf, False)
        ' ReDim Preserve fixes the upper bound at 2 whatever MakeSentence returned. Missing
        ' elements become Nothing and anything past index 2 is dropped, so the reads of indexes 1
        ' and 2 below cannot go out of range. Index 0 is not printed.
        ReDim Preserve sentences(2)
        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.右, 1)
        With pd1
            .Fontsize = 8
            .Text1 = sentences(1)
            .Text2 = sentences(2)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            .width = 540
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.右, 1)
        With pd1
            .Fontsize = 10
            .Text1 = "生年月日"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .width = 180
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.右, 1)
        With pd1
            ' Birth date from kd1, formatted by 和暦YMD with False and no weekday added.
            .Text1 = fc.d日付関係.和暦YMD(kd1.利用者生年月日, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            .width = 360
        End With

        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = True
            .NoFrame = False
            .Text1 = "希望するサービス内容"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .left = lx
            ' Second framed row at top 490, directly under the 70-high name row. The 400-wide
            ' label plus the 1180-wide wish text also totals 1580.
            .top = 490
            .height = 70
            .width = 400
        End With

        ' Same split-and-pad handling as the address, with 40 in place of 18 as the second
        ' MakeSentence argument. Again only indexes 1 and 2 are printed.
        sentences = m印刷処理.MakeSentence(希望サービス内容, 40, vbCrLf, False)
        ReDim Preserve sentences(2)
        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.右, 1)
        With pd1
            .Fontsize = 8
            .Text1 = sentences(1)
            .Text2 = sentences(2)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            .width = 1180
        End With

        ' Base y for the question table. Every later top is gx plus a running sum of group heights
        ' and 5-high separators.
        gx = 500

        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = True
            .NoFrame = False
            .Text1 = "No."
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .left = lx
            ' Column header at gx + 60 = 560 and 120 high, so it ends at 680, where the first
            ' separator begins. Its three cells are 80, 1100 and 400 wide, again 1580 in all.
            .top = gx + 60
            .height = 120
            .width = 80
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.右, 1)
        With pd1
            .Text1 = "質問項目"
            .width = 1100
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.右, 1)
        With pd1
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            ' The answer header is split over Text1 and Text2.
            .Text1 = "回答：いずれかに○"
            .Text2 = " をお付けください"
            .width = 400
        End With

        '項目
        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            ' A full-width cell 5 high at 680 separates the header from group 1. Each later group
            ' is preceded by one of these.
            .left = lx
            .top = gx + 180
            .height = 5
            .width = 1580
        End With

        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = True
            .NoFrame = False
            .Text1 = "１"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .left = lx
            ' Question numbers 1 to 5 start at 685 (680 + 5). Each following number comes from a
            ' downward CellCopy with the 70 height unchanged, so five rows take 350 and the group
            ' ends at 1035.
            .top = gx + 185
            .height = 70
            .width = 80
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "２"
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "３"
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "４"
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "５"
        End With

        '質問
        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = True
            .NoFrame = False
            ' Question texts sit in the 1100-wide column at lx + 80, on the same tops as the
            ' number cells.
            .Text1 = "バスや電車で一人で外出していますか"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            .left = lx + 80
            .top = gx + 185
            .height = 70
            .width = 1100
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "日用品の買い物をしていますか"
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "預貯金の出し入れをしていますか"
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "友人の家を訪ねていますか"
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "家族や友人の相談にのっていますか"
        End With

        '回答１
        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = True
            .NoFrame = False
            .Text1 = "0.はい"
            ' Circles the はい option when 質問事項1 contains はい. For "はい", InStr returns 1 and
            ' WithCircle becomes 30. For "いいえ" or an empty value, InStr returns 0 and WithCircle
            ' is 0.
            If InStr(質問事項1, "はい") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            ' The first answer column starts at lx + 80 + 1100 = 1260 and is 200 wide. The second
            ' starts at 1460 and ends at 1660, the frame's right edge.
            .left = lx + 80 + 1100
            .top = gx + 185
            .height = 70
            .width = 200
        End With

        ' Rows 2 to 5 repeat the same test against 質問事項2 to 質問事項5 in order. Only the order of the
        ' copies ties each field to its row, so inserting a row here shifts every later pairing.
        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "0.はい"
            If InStr(質問事項2, "はい") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "0.はい"
            If InStr(質問事項3, "はい") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "0.はい"
            If InStr(質問事項4, "はい") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "0.はい"
            If InStr(質問事項5, "はい") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
        End With

        '回答２
        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = True
            .NoFrame = False
            .Text1 = "1.いいえ"
            ' The いいえ column repeats the tests with いいえ. Neither はい nor いいえ contains the other, so
            ' a field holding exactly one of them circles exactly one option.
            If InStr(質問事項1, "いいえ") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            .left = lx + 80 + 1100 + 200
            .top = gx + 185
            .height = 70
            .width = 200
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "1.いいえ"
            If InStr(質問事項2, "いいえ") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "1.いいえ"
            If InStr(質問事項3, "いいえ") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "1.いいえ"
            If InStr(質問事項4, "いいえ") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "1.いいえ"
            If InStr(質問事項5, "いいえ") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If

        End With

        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .left = lx
            ' Separator after group 1 at 680 + 5 + 350 = 1035.
            .top = gx + 180 + 5 + 350
            .height = 5
            .width = 1580
        End With

        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = True
            .NoFrame = False
            .Text1 = "６"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .left = lx
            ' Group 2, questions 6 to 10, starts at 1040 and also spans five 70-high rows, ending
            ' at 1390.
            .top = gx + 180 + 5 + 350 + 5
            .height = 70
            .width = 80
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "７"
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "８"
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "９"
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "１０"
        End With

        '質問
        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = True
            .NoFrame = False
            .Text1 = "階段を手すりや壁をつたわらずに昇っていますか"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            .left = lx + 80
            .top = gx + 180 + 5 + 350 + 5
            .height = 70
            .width = 1100
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "椅子に座った状態から何もつかまらずに立ち上がっていますか"
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "15分位続けて歩いていますか"
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "この１年間に転んだことがありますか"
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "転倒に対する不安は大きいですか"
        End With

        '回答１
        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = True
            .NoFrame = False
            ' For questions 6 to 8 the printed prefix gives はい 0 and いいえ 1. Only the label text
            ' depends on this; the circle test is the same substring check in every case.
            .Text1 = "0.はい"
            If InStr(質問事項6, "はい") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            .left = lx + 80 + 1100
            .top = gx + 180 + 5 + 350 + 5
            .height = 70
            .width = 200
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "0.はい"
            If InStr(質問事項7, "はい") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If

        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "0.はい"
            If InStr(質問事項8, "はい") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            ' Questions 9 and 10 print 1.はい and 0.いいえ, the opposite of 6 to 8.
            .Text1 = "1.はい"
            If InStr(質問事項9, "はい") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "1.はい"
            If InStr(質問事項10, "はい") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If

        End With

        '回答２
        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = True
            .NoFrame = False
            .Text1 = "1.いいえ"
            If InStr(質問事項6, "いいえ") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            .left = lx + 80 + 1100 + 200
            .top = gx + 180 + 5 + 350 + 5
            .height = 70
            .width = 200
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "1.いいえ"
            If InStr(質問事項7, "いいえ") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "1.いいえ"
            If InStr(質問事項8, "いいえ") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "0.いいえ"
            If InStr(質問事項9, "いいえ") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "0.いいえ"
            If InStr(質問事項10, "いいえ") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
        End With

        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .left = lx
            ' Separator after group 2 at 1040 + 350 = 1390; group 3 begins at 1395.
            .top = gx + 180 + 5 + 350 + 5 + 350
            .height = 5
            .width = 1580
        End With

        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = True
            .NoFrame = False
            .Text1 = "１１"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .left = lx
            .top = gx + 180 + 5 + 350 + 5 + 350 + 5
            .height = 70
            .width = 80
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "１２"
        End With

        ' An empty or Nothing value prints as eight spaces, because Nothing = "" is True in Visual
        ' Basic. This leaves a gap in the printed line. Otherwise two spaces go before the value,
        ' so 身長 = "160" gives "  160" and prints as 身長  160cm.
        If 身長 = "" Then
            sHeight = Space(8)
        Else
            sHeight = Space(2) & 身長
        End If
        If 体重 = "" Then
            sWeight = Space(8)
        Else
            sWeight = Space(2) & 体重
        End If
        ' BMI is padded the same way but stored in Fname, which no longer holds the address at
        ' this point.
        If BMI = "" Then
            Fname = Space(8)
        Else
            Fname = Space(2) & BMI
        End If

        '質問
        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = True
            .NoFrame = False
            .Text1 = "６ヶ月で2～3kg以上の体重減少がありましたか"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            .left = lx + 80
            .top = gx + 180 + 5 + 350 + 5 + 350 + 5
            .height = 70
            .width = 1100
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            ' Row 12 holds the measurements instead of a yes/no question. The three padded strings
            ' are joined into one line ending with (注), which refers to the footnote at the
            ' bottom.
            .Text1 = "身長" & sHeight & "cm" & Space(2) & "体重" & sWeight & "kg (ＢＭＩ＝" & Fname & ")(注)"
            ' Width 1500 runs from lx + 80 to 1660 and covers both answer columns. Row 12
            ' therefore has no answer cells, and 質問事項12 is not read anywhere in this method.
            .width = 1500
        End With

        '回答１
        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = True
            .NoFrame = False
            ' Question 11's answer cells are built with New at the group's top; no cells follow
            ' for row 12.
            .Text1 = "1.はい"
            If InStr(質問事項11, "はい") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            .left = lx + 80 + 1100
            .top = gx + 180 + 5 + 350 + 5 + 350 + 5
            .height = 70
            .width = 200
        End With

        ' The いいえ cell for question 11 is placed 200 to the right at 1460 with the same top,
        ' instead of being copied.
        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = True
            .NoFrame = False
            .Text1 = "0.いいえ"
            If InStr(質問事項11, "いいえ") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            .left = lx + 80 + 1100 + 200
            .top = gx + 180 + 5 + 350 + 5 + 350 + 5
            .height = 70
            .width = 200
        End With

        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .left = lx
            ' Group 3 has two rows (140 high), so its separator is at 1395 + 140 = 1535.
            .top = gx + 180 + 5 + 350 + 5 + 350 + 5 + 140
            .height = 5
            .width = 1580
        End With

        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = True
            .NoFrame = False
            .Text1 = "１３"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .left = lx
            ' Group 4, questions 13 to 15, starts at 1540; three rows take 210 and end at 1750.
            .top = gx + 180 + 5 + 350 + 5 + 350 + 5 + 140 + 5
            .height = 70
            .width = 80
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "１４"
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "１５"
        End With

        '質問
        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = True
            .NoFrame = False
            .Text1 = "半年前に比べて固いものが食べにくくなりましたか"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            .left = lx + 80
            .top = gx + 180 + 5 + 350 + 5 + 350 + 5 + 140 + 5
            .height = 70
            .width = 1100
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "お茶や汁物等でむせることがありますか"
            .width = 1100
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "口の渇きが気になりますか"
            .width = 1100
        End With

        '回答１
        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = True
            .NoFrame = False
            .Text1 = "1.はい"
            ' The answer fields resume here with 質問事項13, one per row, skipping 質問事項12.
            If InStr(質問事項13, "はい") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            .left = lx + 80 + 1100
            .top = gx + 180 + 5 + 350 + 5 + 350 + 5 + 140 + 5
            .height = 70
            .width = 200
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "1.はい"
            If InStr(質問事項14, "はい") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "1.はい"
            If InStr(質問事項15, "はい") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If

        End With

        '回答２
        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = True
            .NoFrame = False
            .Text1 = "0.いいえ"
            If InStr(質問事項13, "いいえ") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            .left = lx + 80 + 1100 + 200
            .top = gx + 180 + 5 + 350 + 5 + 350 + 5 + 140 + 5
            .height = 70
            .width = 200
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "0.いいえ"
            If InStr(質問事項14, "いいえ") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "0.いいえ"
            If InStr(質問事項15, "いいえ") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
        End With

        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .left = lx
            ' Separator at 1540 + 210 = 1750; group 5 starts at 1755.
            .top = gx + 180 + 5 + 350 + 5 + 350 + 5 + 140 + 5 + 210
            .height = 5
            .width = 1580
        End With

        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = True
            .NoFrame = False
            .Text1 = "１６"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .left = lx
            .top = gx + 180 + 5 + 350 + 5 + 350 + 5 + 140 + 5 + 210 + 5
            .height = 70
            .width = 80
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "１７"
        End With

        '質問
        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = True
            .NoFrame = False
            .Text1 = "週に１回以上は外出していますか"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            .left = lx + 80
            .top = gx + 180 + 5 + 350 + 5 + 350 + 5 + 140 + 5 + 210 + 5
            .height = 70
            .width = 1100
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "昨年と比べて外出の回数が減っていますか"
            .width = 1100
        End With

        '回答１
        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = True
            .NoFrame = False
            ' Question 16 prints 0.はい and 1.いいえ, while question 17 prints 1.はい and 0.いいえ. The two
            ' rows of this group therefore score in opposite directions.
            .Text1 = "0.はい"
            If InStr(質問事項16, "はい") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            .left = lx + 80 + 1100
            .top = gx + 180 + 5 + 350 + 5 + 350 + 5 + 140 + 5 + 210 + 5
            .height = 70
            .width = 200
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "1.はい"
            If InStr(質問事項17, "はい") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
        End With

        '回答２
        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = True
            .NoFrame = False
            .Text1 = "1.いいえ"
            If InStr(質問事項16, "いいえ") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            .left = lx + 80 + 1100 + 200
            .top = gx + 180 + 5 + 350 + 5 + 350 + 5 + 140 + 5 + 210 + 5
            .height = 70
            .width = 200
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "0.いいえ"
            If InStr(質問事項17, "いいえ") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
        End With

        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .left = lx
            ' Group 5 has two rows (140 high), so this separator is at 1755 + 140 = 1895 and group
            ' 6 starts at 1900.
            .top = gx + 180 + 5 + 350 + 5 + 350 + 5 + 140 + 5 + 210 + 5 + 140
            .height = 5
            .width = 1580
        End With

        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = True
            .NoFrame = False
            .Text1 = "１８"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .left = lx
            .top = gx + 180 + 5 + 350 + 5 + 350 + 5 + 140 + 5 + 210 + 5 + 140 + 5
            ' Row 18 is 140 high because its question uses both Text1 and Text2. Rows 19 and 20 go
            ' back to 70, so the group totals 280 and ends at 2180.
            .height = 140
            .width = 80
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "１９"
            ' The height is reset on the copy because the cell it was copied from is 140 high.
            .height = 70
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "２０"
        End With

        '質問
        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = True
            .NoFrame = False
            .Text1 = "周りの人から「いつも同じ事を聞く」などの物忘れがあると"
            ' The question is split over two lines, which is why this cell and its answer cells
            ' are 140 high.
            .Text2 = "言われますか"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            .left = lx + 80
            .top = gx + 180 + 5 + 350 + 5 + 350 + 5 + 140 + 5 + 210 + 5 + 140 + 5
            .height = 140
            .width = 1100
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "自分で電話番号を調べて、電話をかけることをしていますか"
            .width = 1100
            .height = 70
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "今日が何月何日かわからない時がありますか"
            .width = 1100
        End With

        '回答１
        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = True
            .NoFrame = False
            .Text1 = "1.はい"
            If InStr(質問事項18, "はい") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            .left = lx + 80 + 1100
            .top = gx + 180 + 5 + 350 + 5 + 350 + 5 + 140 + 5 + 210 + 5 + 140 + 5
            .height = 140
            .width = 200
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            ' Question 19 prints 0.はい, unlike 18 and 20, which print 1.はい. The circle test is
            ' unchanged.
            .Text1 = "0.はい"
            .height = 70
            If InStr(質問事項19, "はい") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "1.はい"
            If InStr(質問事項20, "はい") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
        End With

        '回答２
        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = True
            .NoFrame = False
            .Text1 = "0.いいえ"
            If InStr(質問事項18, "いいえ") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            .left = lx + 80 + 1100 + 200
            .top = gx + 180 + 5 + 350 + 5 + 350 + 5 + 140 + 5 + 210 + 5 + 140 + 5
            .height = 140
            .width = 200
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "1.いいえ"
            If InStr(質問事項19, "いいえ") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
            .height = 70
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "0.いいえ"
            If InStr(質問事項20, "いいえ") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
        End With

        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .left = lx
            ' Separator at 1900 + 280 = 2180; the last group starts at 2185.
            .top = gx + 180 + 5 + 350 + 5 + 350 + 5 + 140 + 5 + 210 + 5 + 140 + 5 + 280
            .height = 5
            .width = 1580
        End With

        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = True
            .NoFrame = False
            .Text1 = "２１"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .left = lx
            ' Group 7, questions 21 to 25, has rows of 70, 70, 140, 70 and 70, totalling 420. It
            ' ends at 2605, the bottom of the outer frame (420 + 2185).
            .top = gx + 180 + 5 + 350 + 5 + 350 + 5 + 140 + 5 + 210 + 5 + 140 + 5 + 280 + 5
            .height = 70
            .width = 80
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "２２"
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "２３"
            ' Row 23 is double height to match the two-line question text set below; rows 24 and
            ' 25 go back to 70.
            .height = 140
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "２４"
            .height = 70
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "２５"
        End With

        '質問
        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = True
            .NoFrame = False
            .Text1 = "(ここ２週間)毎日の生活に充実感がない"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            .left = lx + 80
            .top = gx + 180 + 5 + 350 + 5 + 350 + 5 + 140 + 5 + 210 + 5 + 140 + 5 + 280 + 5
            .height = 70
            .width = 1100
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "(ここ２週間)これまで楽しんでやれていたことが楽しめなくなった"
            .width = 1100
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            ' The question is split over Text1 and Text2, matching the 140 height given to row
            ' 23's number cell.
            .Text1 = "(ここ２週間)以前は楽にできていたことが今ではおっくうに"
            .Text2 = "感じられる"
            .width = 1100
            .height = 140
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "(ここ２週間)自分が役に立つ人間だと思えない"
            .width = 1100
            .height = 70
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "(ここ２週間)わけもなく疲れたような感じがする"
            .width = 1100
        End With

        '回答１
        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = True
            .NoFrame = False
            .Text1 = "1.はい"
            If InStr(質問事項21, "はい") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            .left = lx + 80 + 1100
            .top = gx + 180 + 5 + 350 + 5 + 350 + 5 + 140 + 5 + 210 + 5 + 140 + 5 + 280 + 5
            .height = 70
            .width = 200
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "1.はい"
            If InStr(質問事項22, "はい") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "1.はい"
            If InStr(質問事項23, "はい") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
            ' The answer cells for question 23 take the same 140 height as the question, and the
            ' next copy goes back to 70.
            .height = 140
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "1.はい"
            If InStr(質問事項24, "はい") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
            .height = 70
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "1.はい"
            If InStr(質問事項25, "はい") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
        End With

        '回答２
        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = True
            .NoFrame = False
            .Text1 = "0.いいえ"
            If InStr(質問事項21, "いいえ") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            .left = lx + 80 + 1100 + 200
            .top = gx + 180 + 5 + 350 + 5 + 350 + 5 + 140 + 5 + 210 + 5 + 140 + 5 + 280 + 5
            .height = 70
            .width = 200
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "0.いいえ"
            If InStr(質問事項22, "いいえ") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "0.いいえ"
            If InStr(質問事項23, "いいえ") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
            ' Same height handling in the いいえ column, so both answer columns stay level with the
            ' question rows.
            .height = 140
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "0.いいえ"
            If InStr(質問事項24, "いいえ") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
            .height = 70
        End With

        pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.下, 1)
        With pd1
            .Text1 = "0.いいえ"
            If InStr(質問事項25, "いいえ") > 0 Then
                pd1.WithCircle = 30
            Else
                pd1.WithCircle = 0
            End If
        End With

        '注意書き
        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = True
            .NoFrame = True
            ' Footnote text only. No BMI is computed here; row 12 prints the stored BMI string.
            .Text1 = "(注)ＢＭＩ＝体重（kg）÷身長（m）÷身長（m）が18.5未満の場合に該当とする。"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰
            .left = lx
            ' Top is gx + 2115 = 2615, 10 below the frame's bottom at 2605.
            .top = gx + 2105 + 10
            .height = 70
            .width = 1100
        End With

        '注意書き
        pd1 = New c印刷_Cell : pdList.Add(pd1)
        With pd1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = True
            .NoFrame = True
            ' Footer line: a fixed title, the same protected user name as the header, 様, and
            ' kd1.計画書番号, which the string concatenation turns into text.
            .Text1 = "基本チェックリスト" & Space(2) & サービス計画_共通_印刷Cell.Get個人情報保護用_利用者名(FK_利用者) & " 様" & Space(2) & "No:" & kd1.計画書番号
            .TextAlignH = en.印刷セル_テキスト印刷位置.右詰
            ' Placed at left 1770 and top 2730, to the right of and below the framed area, with
            ' width 0 and right alignment.
            .left = 1770
            .width = 0
            .top = 2730
            .height = 50
        End With

    End Sub
End Class
