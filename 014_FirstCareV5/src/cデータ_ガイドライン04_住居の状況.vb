' Holds one assessment-guideline record about a user's housing (dwelling type, tenure, room,
' toilet and bath conditions, mobility aids, appliances and remarks) and lays it out as printable
' cells. Public fields carry the values. The two interface methods create an empty instance and
' copy the user key, name and registration number from a parent record when a new plan is created.
' Printガイドライン turns the fields into positioned c印刷_Cell objects appended to the caller's list. It
' ticks a box or circles a word wherever a field equals the option's text, then adds that list to
' PrintDataListOfList.
Option Explicit On

Imports FCLib
Imports FirstCareV5.cItemData_SubFunctions

''' <summary>
''' Record for the housing section. The parameterless constructor binds it to table
''' T_アセスメント_ガイドライン04_住居の状況, and the interface lets the plan workflow create it and seed it from a
''' parent record.
''' </summary>
Public Class cデータ_ガイドライン04_住居の状況
    Inherits Abstractデータ_アセスメント_ガイドライン
    Implements Iデータ_計画書系_新規_複写_関連データ有

    ''' <summary>
    ''' Dwelling type. Printガイドライン ticks 「１戸建て」 or 「集合住宅」 only when the value equals that literal,
    ''' full-width digit included, so any other text leaves both boxes empty.
    ''' </summary>
    Public 住居 As String
    ''' <summary>
    ''' Tenure; the matching word is circled in print. 住居その他 is printed only when this field equals
    ''' その他.
    ''' </summary>
    Public 住居分類 As String
    Public 住居その他 As String
    ''' <summary>
    ''' Each ア to カ field holds the chosen option's literal text (e.g. 専用居室あり, １階, 布団, 良, あり). A
    ''' value that matches no literal prints every box for that item unchecked.
    ''' </summary>
    Public 居室等の状況_ア As String
    Public 居室等の状況_イ As String
    ''' <summary>
    ''' Free floor number shown inside 「その他(…)階」. It is printed whenever non-empty, independent of
    ''' whether 居室等の状況_イ is その他.
    ''' </summary>
    Public c04居室等の状況_イ_コンボ As String
    Public 居室等の状況_イ_エレベーター As String
    Public 居室等の状況_ウ As String
    ''' <summary>
    ''' Bed kind (固定式, ギャッチ, 電動, その他), printed as its own set of boxes whether or not 居室等の状況_ウ is
    ''' ベッド.
    ''' </summary>
    Public 居室等の状況_ウ_他 As String
    Public 居室等の状況_ウ_テキスト As String
    Public 居室等の状況_エ As String
    Public 居室等の状況_オ As String
    Public 居室等の状況_カ As String
    ''' <summary>
    ''' Toilet and bath answers. トイレ_ア_テキスト appears in print only when トイレ_ア is その他.
    ''' </summary>
    Public トイレ_ア As String
    Public トイレ_ア_テキスト As String
    Public トイレ_イ As String
    Public トイレ_ウ As String
    Public 浴室_ア As String
    Public 浴室_イ As String
    Public 浴室_ウ As String
    ''' <summary>
    ''' Outdoor aid flags, one per device. Printガイドライン reads them by index from an array built in a
    ''' fixed order (車いす, 杖, その他, 電動車いす, 歩行器), not the order declared here.
    ''' </summary>
    Public 室外_車いす As Boolean
    Public 室外_電動車いす As Boolean
    Public 室外_杖 As Boolean
    Public 室外_歩行器 As Boolean
    Public 室外_その他 As Boolean
    ''' <summary>
    ''' Free text for the outdoor その他 aid; only its first seven characters are printed.
    ''' </summary>
    Public c04室外_その他_テキスト As String
    Public 室内_車いす As Boolean
    Public 室内_電動車いす As Boolean
    Public 室内_杖 As Boolean
    Public 室内_歩行器 As Boolean
    Public 室内_その他 As Boolean
    Public c04室内_その他_テキスト As String
    ''' <summary>
    ''' Appliance answers, compared against あり and なし.
    ''' </summary>
    Public 洗濯機 As String
    Public 湯沸器 As String
    Public 冷蔵庫 As String
    ''' <summary>
    ''' Free-form remarks, wrapped and printed on at most ten lines.
    ''' </summary>
    Public 周辺環境 As String
    ''' <summary>
    ''' Usage flags read with Val: 1 ticks 使用している and 2 ticks 使用していない. Anything else, including
    ''' empty text (Val gives 0), leaves both boxes unticked.
    ''' </summary>
    Public 室外_福祉機器使用 As String
    Public 室内_福祉機器使用 As String


    '2011/3/21 Add
    Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        Dim aData As New cデータ_ガイドライン04_住居の状況
        Return aData
    End Function

    ''' <summary>
    ''' Seeds a newly created record with the identity of its parent guideline record so the housing
    ''' section belongs to the same user and registration. ParentData must be a cデータ_ガイドライン00_基準.
    ''' The assignment to p is an implicit narrowing conversion that throws InvalidCastException for
    ''' another type, and a Nothing parent makes the first member access throw.
    ''' </summary>
    Public Sub SetParamaterTo関連データAt新規作成時(ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時
        Dim p As cデータ_ガイドライン00_基準
        p = ParentData

        Me.FK_利用者 = p.FK_利用者
        Me.氏名 = p.氏名
        Me.登録seq番号 = p.登録seq番号

        ' Releases only the local reference; the parent object itself is unaffected.
        p = Nothing
    End Sub

    ''' <summary>
    ''' Returns the runtime type rather than a fixed one, so a derived class would report its own
    ''' type.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Sub New()

        ' Delegates with no item list and the fixed table name for this section.
        Me.New(Nothing, "T_アセスメント_ガイドライン04_住居の状況")
    End Sub
    Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)

    End Sub

    ''' <summary>
    ''' Builds the whole printed section as a flat list of cells. The header sits at fixed tops, and
    ''' most body rows are offsets from t2Y1, the section title's top (1228). Checkboxes are text
    ''' prefixes, ■ for selected and □ otherwise; tenure uses WithCircle instead. Rows are chained
    ''' with CellCopy to the right or down, and the copies are not given font or alignment again.
    ''' They therefore depend on CellCopy carrying those settings over from the source cell, with
    ''' only Text1, width or left changed.
    ''' </summary>
    Public Overrides Sub Printガイドライン(ByRef pdList As List(Of c印刷_Cell), printWidth As Short, grayColor As Color, arg基準データ As cデータ_ガイドライン00_基準, argデータ_認定調査 As cデータ_利用者情報_認定調査票)
        Dim i As Integer
        Dim c As Integer
        Dim t2Y1 As Integer

        Dim ws1 As String
        Dim ao1(0) As String
        Dim aa As c印刷_Cell
        Dim bb As c印刷_Cell

        '----------------------------------------------------------------------------------
        'ガイドライン
        '----------------------------------------------------------------------------------
        aa = New c印刷_Cell
        ' Cells made with New are added to pdList right after creation. Cells returned by CellCopy
        ' are never added here; pdList is passed to CellCopy instead.
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = False
            ' Black filled block behind the white section number in the next cell; both sit at top
            ' 1180.
            .BackColor = Color.Black
            .left = 0
            .top = 1180
            .height = 50
            .width = 150
        End With

        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .Text1 = "4"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .FontColor = Color.White
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .left = 100
            .top = 1180
            .height = 50
            .width = 150
        End With

        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .Text1 = "住居等の状況"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央
            .NoFrame = True
            .left = 150
            .top = 1228
            ' t2Y1 captures 1228 here, and every later relative top is computed from it. For
            ' example, the dwelling-type row is at t2Y1+40 = 1268.
            t2Y1 = .top
            .height = 0
            .width = printWidth
        End With

        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "１戸建て"
            ' Example: 住居 = "１戸建て" prints "■１戸建て" here and "□集合住宅" in the copy on the right.
            If 住居 = "１戸建て" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .left = 10
            .top = t2Y1 + 40
            .height = 45
            .width = 300
        End With

        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "集合住宅"
            If 住居 = "集合住宅" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "賃貸"
            If 住居分類 = "賃貸" Then
                ' Tenure options are circled rather than boxed. The matching word gets WithCircle
                ' 20 and the others 0, with 35-wide "・" separator cells between them.
                .WithCircle = 20
            Else
                .WithCircle = 0
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .left = 10
            .top = t2Y1 + 80
            .height = 45
            .width = 70
        End With

        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "・"
            .width = 35
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "所有"
            If 住居分類 = "所有" Then
                .WithCircle = 20
            Else
                .WithCircle = 0
            End If
            .width = 70
        End With

        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "・"
            .width = 35
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "給与住宅"
            If 住居分類 = "給与住宅" Then
                .WithCircle = 20
            Else
                .WithCircle = 0
            End If
            .width = 140
        End With

        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "・"
            .width = 35
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "公営住宅"
            If 住居分類 = "公営住宅" Then
                .WithCircle = 20
            Else
                .WithCircle = 0
            End If
            .width = 140
        End With

        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "・"
            .width = 35
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "その他（　　　　　　　　）"
            ' When 住居分類 is その他, the free text fills the parentheses; e.g. 住居その他 "社宅" prints
            ' その他（社宅). Empty text falls back to the blank full-width placeholder. When その他 is not
            ' selected, the placeholder is shown whatever the text holds.
            If 住居分類 = "その他" Then
                .WithCircle = 20
                .Text1 = "その他（" & 住居その他 & ")"
                If 住居その他 = "" Then .Text1 = "その他（　　　　　　　　）"
            Else
                .WithCircle = 0
            End If
            .width = 105
        End With

        '   ************1
        aa = New c印刷_Cell
        ' Room rows start at t2Y1+140 = 1368 and step down 50 per row: ア 1368, イ 1418, ウ 1468, ウ's
        ' その他 1518, エ 1568, オ/カ 1618. Only the first cell of each row carries the ア./イ. letter.
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "専用居室あり"
            If 居室等の状況_ア = "専用居室あり" Then
                .Text1 = "ア.■" & .Text1
            Else
                .Text1 = "ア.□" & .Text1
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .left = 80
            .top = t2Y1 + 140
            .height = 50
            .width = 400
        End With

        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "専用居室なし"
            If 居室等の状況_ア = "専用居室なし" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        '   ************２
        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "１階"
            If 居室等の状況_イ = "１階" Then
                .Text1 = "イ.■" & .Text1
            Else
                .Text1 = "イ.□" & .Text1
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .left = 80
            .top = t2Y1 + 140 + 50
            .height = 50
            .width = 150
        End With

        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "２階"
            If 居室等の状況_イ = "２階" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 100
        End With

        ' ws1 holds the box state from the selection, while the floor text is printed whenever the
        ' combo field is non-empty. For example, "3" with 居室等の状況_イ = その他 gives "■その他(3)階".
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "その他"
            If 居室等の状況_イ = "その他" Then
                ws1 = "■"
            Else
                ws1 = "□"
            End If
            If c04居室等の状況_イ_コンボ <> "" Then
                .Text1 = ws1 & "その他(" & c04居室等の状況_イ_コンボ & ")階"
            Else
                .Text1 = ws1 & "その他(　　)階"
            End If
            .width = 270
        End With

        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "⇒エレベーター"
            ' Adds a 20-unit gap before the elevator answers, on top of wherever the copy was
            ' placed.
            .left = .left + 20
            .width = 250
        End With

        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "有"
            ' The elevator answer is compared against あり/なし, while the printed labels are 有/無.
            If 居室等の状況_イ_エレベーター = "あり" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 100
        End With

        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "無"
            If 居室等の状況_イ_エレベーター = "なし" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 150
        End With

        '   ************３
        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "布団"
            If 居室等の状況_ウ = "布団" Then
                .Text1 = "ウ.■" & .Text1
            Else
                .Text1 = "ウ.□" & .Text1
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .left = 80
            .top = t2Y1 + 140 + 100
            .height = 50
            .width = 150
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "ベッド⇒"
            If 居室等の状況_ウ = "ベッド" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 170
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "固定式"
            If 居室等の状況_ウ_他 = "固定式" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 150
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "ギャッチ"
            If 居室等の状況_ウ_他 = "ギャッチ" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 200
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "電動"
            If 居室等の状況_ウ_他 = "電動" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 150
        End With
        ' The ウ その他 option wraps to a new row at t2Y1+290, indented to left 210 so it lines up
        ' under the bed options. Its text is printed even when the option is unselected.
        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "その他"
            If 居室等の状況_ウ_他 = "その他" Then
                ws1 = "■"
            Else
                ws1 = "□"
            End If
            If 居室等の状況_ウ_テキスト = "" Then
                .Text1 = ws1 & .Text1 & "(　　　　　　　　　)"
            Else
                .Text1 = ws1 & .Text1 & "(" & 居室等の状況_ウ_テキスト & ")"
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .left = 210
            .top = t2Y1 + 140 + 150
            .height = 50
            .width = 400
        End With

        '   ************３
        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "エ.陽あたり"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .left = 80
            .top = t2Y1 + 140 + 200
            .height = 50
            .width = 200
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "良"
            If 居室等の状況_エ = "良" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 100
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "普通"
            If 居室等の状況_エ = "普通" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 150
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "悪"
            If 居室等の状況_エ = "悪" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 100
        End With

        '   ************4()5
        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "オ.暖房"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .left = 80
            .top = t2Y1 + 140 + 250
            .height = 50
            .width = 150
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "あり"
            If 居室等の状況_オ = "あり" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 100
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "なし"
            If 居室等の状況_オ = "なし" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 200
        End With

        '   ************5()6
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        ' カ.冷房 continues on the same row after the オ answers instead of starting a new line.
        With aa
            .Text1 = "カ.冷房"
            .width = 150
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "あり"
            If 居室等の状況_カ = "あり" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 100
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "なし"
            If 居室等の状況_カ = "なし" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 100
        End With

        '   ************4()5
        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "オ.暖房"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .left = 80
            .top = t2Y1 + 140 + 250
            .height = 50
            .width = 150
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "あり"
            If 居室等の状況_オ = "あり" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 100
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "なし"
            If 居室等の状況_オ = "なし" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 200
        End With

        '   ************5()6
        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "ア."
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            ' The toilet block starts at t2Y1+450 = 1678. Bath rows follow at +210, +260 and +310,
            ' leaving an extra 10-unit gap between the toilet and bath rows.
            .left = 85
            .top = t2Y1 + 450
            .height = 50
            .width = 50
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "和式"
            If トイレ_ア = "和式" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 150
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "洋式"
            If トイレ_ア = "洋式" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 200
        End With

        '   ************5()6
        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            ' Blank 50-wide spacer under the ア. label, so the copied その他 option lines up with 和式.
            .Text1 = "　 "
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .left = 85
            .top = t2Y1 + 450 + 50
            .height = 50
            .width = 50
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "その他"
            ' Free text is shown only for a selected その他, and empty text prints the placeholder.
            ' An unselected option always prints the placeholder, even when トイレ_ア_テキスト has text.
            If トイレ_ア = "その他" Then
                .Text1 = "■" & .Text1 & "(" & トイレ_ア_テキスト & ")"
                If トイレ_ア_テキスト = "" Then .Text1 = "■その他(　　　　)"
            Else
                .Text1 = "□" & .Text1 & "(　　　　)"
            End If
            .width = 150
        End With

        '   ************７
        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "イ.手すり"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .left = 85
            .top = t2Y1 + 450 + 100
            .height = 50
            .width = 200
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "あり"
            If トイレ_イ = "あり" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 100
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "なし"
            If トイレ_イ = "なし" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 200
        End With

        '   ************８
        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "ウ.トイレまでの段差"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .left = 85
            .top = t2Y1 + 450 + 150
            .height = 50
            .width = 350
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "あり"
            If トイレ_ウ = "あり" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 100
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "なし"
            If トイレ_ウ = "なし" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 200
        End With

        '   ************9
        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "ア."
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .left = 85
            .top = t2Y1 + 450 + 210
            .height = 50
            .width = 50
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "自宅にあり"
            If 浴室_ア = "自宅にあり" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 250
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "自宅になし"
            If 浴室_ア = "自宅になし" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 150
        End With

        '   ************10
        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "イ.手すり"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .left = 85
            .top = t2Y1 + 450 + 260
            .height = 50
            .width = 200
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "あり"
            If 浴室_イ = "あり" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 100
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "なし"
            If 浴室_イ = "なし" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 200
        End With

        '   **********11
        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "ウ.浴室までの段差"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .left = 85
            .top = t2Y1 + 450 + 310
            .height = 50
            .width = 350
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "あり"
            If 浴室_ウ = "あり" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 100
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "なし"
            If 浴室_ウ = "なし" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 200
        End With

        ' Row 0 is outdoor and row 1 indoor. b2 pairs the usage flag with the その他 text, and aa1
        ' holds the five device flags. The column order in aa1 must match the indices used below:
        ' 0 車いす, 1 杖, 2 その他, 3 電動車いす, 4 歩行器.
        Dim b2 As String(,) = {{室外_福祉機器使用, c04室外_その他_テキスト}, {室内_福祉機器使用, c04室内_その他_テキスト}}
        Dim aa1(,) As Boolean = {{Me.室外_車いす, Me.室外_杖, Me.室外_その他, Me.室外_電動車いす, Me.室外_歩行器}, {室内_車いす, 室内_杖, 室内_その他, 室内_電動車いす, 室内_歩行器}}
        For i = 0 To 1
            aa = New c印刷_Cell
            pdList.Add(aa)
            With aa
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 7
                .FontBold = False
                .Text1 = "福祉機器"
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .NoFrame = True
                .left = 740
                ' The outdoor block starts at t2Y1+450 = 1678 and the indoor block 200 lower, at
                ' 1878. Both sit in the column at left 740, beside the toilet and bath rows.
                If i = 0 Then
                    .top = t2Y1 + 450
                Else
                    .top = t2Y1 + 450 + 200
                End If
                .height = 30
                .width = 150
            End With
            aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
            With aa
                ' Example: b2(0,0) = "1" prints ■使用している with □使用していない, "2" reverses them, and ""
                ' leaves both □.
                If Val(b2(i, 0)) = 1 Then
                    .Text1 = "■"
                Else
                    .Text1 = "□"
                End If
                .Text1 &= "使用している"
                .width = 180
            End With
            ' The two-argument CellCopy overload places 使用していない to the right. bb is only borrowed
            ' here and is reassigned to the 車いす cell below.
            bb = aa.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
            With bb
                If Val(b2(i, 0)) = 2 Then
                    .Text1 = "■"
                Else
                    .Text1 = "□"
                End If
                .Text1 &= "使用していない"
            End With
            aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
            With aa
                .Text1 = "↓使用している場合"
            End With
            aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
            With aa
                .Text1 = "車いす"
                If aa1(i, 0) = True Then
                    aa.Text1 = "■" & aa.Text1
                Else
                    aa.Text1 = "□" & aa.Text1
                End If
            End With
            ' Keeps the 車いす cell as an anchor, so the second column (電動車いす, 歩行器) can start beside
            ' it after 杖 and その他 are stacked downward.
            bb = aa
            aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
            aa.Text1 = "杖"
            If aa1(i, 1) = True Then
                aa.Text1 = "■" & aa.Text1
            Else
                aa.Text1 = "□" & aa.Text1
            End If
            aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
            ' The other text is cut to its first 7 characters. An empty or Nothing value (both
            ' equal "" in a VB string comparison) prints 14 spaces to keep a blank gap in the
            ' parentheses.
            ws1 = ""
            If b2(i, 1) <> "" Then
                ws1 = Left(b2(i, 1), 7)
            Else
                ws1 = Space(14)
            End If
            If aa1(i, 2) = True Then
                aa.Text1 = "■その他(" & ws1 & ")"
            Else
                aa.Text1 = "□その他(" & ws1 & ")"
            End If
            aa = bb.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
            With aa
                .Text1 = "電動車いす"
                If aa1(i, 3) = True Then
                    aa.Text1 = "■" & aa.Text1
                Else
                    aa.Text1 = "□" & aa.Text1
                End If
                ' A fixed left of 890 overrides wherever the right copy landed, aligning the
                ' second column in both blocks.
                .left = 890
            End With
            aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
            aa.Text1 = "歩行器"
            If aa1(i, 4) = True Then
                aa.Text1 = "■" & aa.Text1
            Else
                aa.Text1 = "□" & aa.Text1
            End If

        Next

        ' Framed appliance header row. The labels 洗濯機, 湯沸器 and 冷蔵庫 alternate with empty 220-wide
        ' cells that leave room for the answers drawn in the next row.
        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "洗濯機"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央寄せ
            .NoFrame = False
            .left = 110
            .top = t2Y1 + 450 + 380
            .height = 100
            .width = 120
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = ""
            .width = 220
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "湯沸器"
            .width = 120
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = ""
            .width = 220
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "冷蔵庫"
            .width = 120
        End With

        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "あり"
            If Me.洗濯機 = "あり" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            ' The answer row is at t2Y1+860 = 2088. The 湯沸器 and 冷蔵庫 answers are pinned to left 570
            ' and 910 rather than following on from the previous copy.
            .left = 230
            .top = t2Y1 + 450 + 410
            .height = 50
            .width = 100
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "なし"
            If Me.洗濯機 = "なし" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "あり"
            If Me.湯沸器 = "あり" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .left = 570
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "なし"
            If Me.湯沸器 = "なし" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "あり"
            If Me.冷蔵庫 = "あり" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .left = 910
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
        With aa
            .Text1 = "なし"
            If Me.冷蔵庫 = "なし" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "〔周辺環境・立地環境・その他住居に関する特記事項〕"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .left = 10
            ' The remarks heading and lines use fixed tops (2160 and 2170), not t2Y1, so they do
            ' not move with the section title.
            .top = 2160
            .height = 50
            .width = 100
        End With
        ReDim ao1(0)
        ' MakeSentence splits 周辺環境 using width 61 and vbCrLf. ReDim Preserve then forces 11
        ' elements (0 to 10), dropping anything past index 10 and leaving any added elements as
        ' Nothing.
        ao1 = MakeSentence(Me.周辺環境, 61, vbCrLf, False)
        ReDim Preserve ao1(10)

        ' cl is a template that is never added to pdList itself. Each loop pass copies it
        ' downward, and only the copies receive text.
        Dim cl As New c印刷_Cell
        With cl
            .Fontsize = 8
            .FontName = "ＭＳ ゴシック"
            .FontBold = False
            .NoFrame = True
            .Text1 = ""
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .height = 40
            .top = 2170
            .left = 20
        End With

        ' Only indices 1 to 10 are printed, so element 0 of the split result never appears. Each
        ' line is 40 units tall.
        For i = 1 To 10
            cl = cl.CellCopy(cl, pdList, en.印刷セル_コピー方向.下へ, 1)
            cl.Text1 = ao1(i)
        Next


        ' Frame boxes for the section body, starting at t2Y1+20 = 1248 with heights 120, 300, 200,
        ' 190, 100 and 450. Since 1248+120 = 1368 matches the first room row, the frames line up
        ' with the rows above. Widths narrow to 650 where the mobility-aid column sits alongside.
        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .NoFrame = False
            .left = 0
            .top = t2Y1 + 20
            .height = 120
            .width = 1130
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        With aa
            .height = 300
            .width = 1130
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        With aa
            .height = 200
            .width = 650
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        With aa
            .height = 190
            .width = 650
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        With aa
            .height = 100
            .width = 1130
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        With aa
            .height = 450
            .width = 1800
        End With

        ' Gray label column on the left, 80 wide, starting at the second frame. The last piece is
        ' widened to 110 and labeled 諸設備.
        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央寄せ
            .NoFrame = False
            .left = 0
            .top = t2Y1 + 20 + 120
            .height = 300
            .width = 80
            .BackColor = grayColor
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        With aa
            .height = 200
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        With aa
            .height = 190
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        With aa
            .height = 100
            .width = 110
            .Text1 = "諸設備"
        End With

        ' Gray strip at left 650 spanning the toilet and bath height (390 = 200+190), beside the
        ' mobility-aid area.
        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央寄せ
            .NoFrame = False
            .left = 650
            .top = t2Y1 + 20 + 120 + 300
            .height = 390
            .width = 40
            .BackColor = grayColor
        End With

        ' Two 195-high frames at left 690, then two at 730 widened to reach 1130 (1130-730 = 400).
        ' Together they split the aid area into outdoor and indoor halves.
        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央寄せ
            .NoFrame = False
            .left = 690
            .top = t2Y1 + 20 + 120 + 300
            .height = 195
            .width = 40
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)

        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央寄せ
            .NoFrame = False
            .left = 730
            .top = t2Y1 + 20 + 120 + 300
            .height = 195
            .width = 1130 - .left
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)

        ' Floor-plan panel on the right, starting at left 1130: a 60-high gray title followed by
        ' an 850-high white drawing area.
        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = True
            .Text1 = "家屋(居室を含む)見取り図 ※段差には▲を記入"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央寄せ
            .NoFrame = False
            .left = 1130
            .top = t2Y1 + 20
            .height = 60
            .width = 670
            .BackColor = grayColor
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        With aa
            .Text1 = ""
            .height = 850
            .BackColor = Color.White
        End With

        ' Horizontal grid lines are zero-height cells with AttrLine set. The first is at t2Y1+160
        ' = 1388, and the loop resets each copy's top to 1388 + 78*i, so the last (i = 9) lands at
        ' 2090.
        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .AttrLine = True
            .left = 1134
            .top = t2Y1 + 20 + 140
            .height = 0
            .width = 664
            .BackColor = grayColor
        End With

        For i = 1 To 9
            aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
            aa.top = t2Y1 + 20 + 140 + 78 * i
        Next

        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .AttrLine = True
            ' c is the grid pitch of 82. The first vertical line sits at 1134+82 = 1216, and the
            ' loop sets lefts to 1134+6+82+82*i, giving 1304, 1386 … 1714 for i = 1 to 6. The
            ' first gap is therefore 88 and the rest 82.
            c = 82
            .left = 1134 + c
            .top = t2Y1 + 80
            .height = 850
            .width = 0
            .BackColor = grayColor
        End With

        For i = 1 To 6
            aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.右へ, 1)
            aa.left = 1134 + 6 + c + c * i
        Next

        ' Vertical row captions are built one character per 30-high cell, stacked downward: 居室等の状況
        ' from t2Y1+200, トイレ from t2Y1+500 and 浴 室 from t2Y1+700.
        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = True
            .Text1 = "居"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央寄せ
            .NoFrame = True
            .left = 30
            .top = t2Y1 + 180 + 20
            .height = 30
            .width = 30
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        aa.Text1 = "室"
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        aa.Text1 = "等"
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        aa.Text1 = "の"
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        aa.Text1 = "状"
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        aa.Text1 = "況"

        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = True
            .Text1 = "ト"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央寄せ
            .NoFrame = True
            .left = 30
            .top = t2Y1 + 480 + 20
            .height = 30
            .width = 30
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        aa.Text1 = "イ"
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        aa.Text1 = "レ"

        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = True
            .Text1 = "浴"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央寄せ
            .NoFrame = True
            .left = 30
            .top = t2Y1 + 580 + 120
            .height = 30
            .width = 30
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        aa.Text1 = "　"
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        aa.Text1 = "室"

        ' The mobility-aid caption reads downward at left 655. The 室外 and 室内 captions at 695 align
        ' with the two aid blocks.
        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = True
            .Text1 = "移"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央寄せ
            .NoFrame = True
            .left = 655
            .top = t2Y1 + 480 + 20
            .height = 30
            .width = 30
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        aa.Text1 = "動"
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        aa.Text1 = "用"
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        aa.Text1 = "福"
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        aa.Text1 = "祉"
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        aa.Text1 = "機"
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        aa.Text1 = "器"
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        aa.Text1 = "の"
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        aa.Text1 = "有"
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        aa.Text1 = "無"

        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = True
            .Text1 = "室"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央寄せ
            .NoFrame = True
            .left = 695
            .top = t2Y1 + 480 + 20
            .height = 30
            .width = 30
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        aa.Text1 = "　"
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        aa.Text1 = "外"

        aa = New c印刷_Cell
        pdList.Add(aa)
        With aa
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = True
            .Text1 = "室"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央寄せ
            .NoFrame = True
            .left = 695
            .top = t2Y1 + 480 + 220
            .height = 30
            .width = 30
        End With
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        aa.Text1 = "　"
        aa = aa.CellCopy(aa, pdList, en.印刷セル_コピー方向.下へ, 1)
        aa.Text1 = "内"

        ' Registers this section's cell list with the inherited print collection. Because List is
        ' a reference type, the collection holds the same pdList object the caller passed in, not
        ' a snapshot.
        PrintDataListOfList.Add(pdList)

    End Sub

End Class
