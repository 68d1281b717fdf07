''' <summary>
''' Holds one assessment record for the daily-living page (meals, excretion and going out) and lays
''' that record out as printable cells. New records come from Createデータインスタンス and are then seeded
''' from a base guideline record by SetParamaterTo関連データAt新規作成時. Printガイドライン reads the public fields
''' and packs them into label grids and Boolean grids. It hands those grids to shared helpers in
''' mガイドライン_印刷 and places each later section from the end-position variables it reads after those
''' calls. The finished cell list is appended to m印刷処理.PrintDataListOfList as the last step.
''' </summary>
Public Class cデータ_ガイドラインN0602_生活機能
    Inherits Abstractデータ_アセスメント_ガイドライン
    Implements Iデータ_計画書系_新規_複写_関連データ有

#Region "定型文"
#End Region

#Region "インスタンス変数宣言"

    ''' <summary>
    ''' The S1 to S3 groups each fill one row of the first help table in Printガイドライン. The row label
    ''' goes in column 0, and these four strings go in columns 1 to 4 in the order 家族, サービス, 希望,
    ''' 要援助.
    ''' </summary>
    Public S1_移乗介助_家族 As String
    Public S1_移乗介助_サービス As String
    Public S1_移乗介助_希望 As String
    Public S1_移乗介助_要援助 As String

    Public S2_移動介助_家族 As String
    Public S2_移動介助_サービス As String
    Public S2_移動介助_希望 As String
    Public S2_移動介助_要援助 As String

    Public S3_摂食介助_家族 As String
    Public S3_摂食介助_サービス As String
    Public S3_摂食介助_希望 As String
    Public S3_摂食介助_要援助 As String

    ''' <summary>
    ''' Each 主食_現状 flag becomes one cell of row 0 in the current-state Boolean grid. The order is
    ''' 普通食, 粥食, 経口栄養, 経管栄養, その他, and a sixth column is fixed False for the free-text cell.
    ''' </summary>
    Public 主食_現状_普通食 As Boolean
    Public 主食_現状_粥食 As Boolean
    Public 主食_現状_経口栄養 As Boolean
    Public 主食_現状_経管栄養 As Boolean
    Public 主食_現状_その他 As Boolean
    ''' <summary>
    ''' Printed joined to 主食_計画_その他_内容 as "current/plan" after a carriage return. For example, "A"
    ''' and "" print as vbCr &amp; "A/".
    ''' </summary>
    Public 主食_現状_その他_内容 As String

    ''' <summary>
    ''' Fills row 1 of the current-state grid in columns 0 to 3. Columns 4 and 5 stay False, because
    ''' the label grid has the free text and an empty string there.
    ''' </summary>
    Public 副食_現状_普通食 As Boolean
    Public 副食_現状_刻み食 As Boolean
    Public 副食_現状_ミキサー食 As Boolean
    Public 副食_現状_その他 As Boolean
    Public 副食_現状_その他_内容 As String
    ''' <summary>
    ''' Only the exact strings shown set a cell: column 0 of grid row 2 for the first, column 1 for
    ''' the second. Any other value, including Nothing or an empty string, leaves both cells
    ''' unchecked.
    ''' </summary>
    Public 摂食介助_現状 As String ' 見守りのみ | 介助あり

    ''' <summary>
    ''' Mirrors the 現状 flags cell for cell, but fills the plan grid, which is printed beside the
    ''' current-state grid by the same helper call.
    ''' </summary>
    Public 主食_計画_普通食 As Boolean
    Public 主食_計画_粥食 As Boolean
    Public 主食_計画_経口栄養 As Boolean
    Public 主食_計画_経管栄養 As Boolean
    Public 主食_計画_その他 As Boolean
    Public 主食_計画_その他_内容 As String

    Public 副食_計画_普通食 As Boolean
    Public 副食_計画_刻み食 As Boolean
    Public 副食_計画_ミキサー食 As Boolean
    Public 副食_計画_その他 As Boolean
    Public 副食_計画_その他_内容 As String
    ''' <summary>
    ''' Uses different literals from 摂食介助_現状, so a current-state value stored here would match
    ''' neither case and mark nothing.
    ''' </summary>
    Public 摂食介助_計画 As String ' 見守り必要 | 介助必要

    Public 特記_食事 As String
    ''' <summary>
    ''' Compared by exact string equality against the five option labels 食堂 to その他. A value that
    ''' matches none of them prints every box empty.
    ''' </summary>
    Public 食事場所 As String
    Public 食事場所_その他_内容 As String
    Public 食堂までの段差 As String
    ''' <summary>
    ''' Checked only against the first two chewing options, 問題なし and 問題あり. 咀嚼の状況_内容 is checked
    ''' against the remaining three.
    ''' </summary>
    Public 咀嚼の状況 As String
    Public 咀嚼の状況_内容 As String
    Public 食事の内容 As String
    ''' <summary>
    ''' Printed after the 糖尿食 option. The gram value below is printed after 高血圧食. An empty value
    ''' prints five spaces before the unit, which leaves room to write the number in by hand.
    ''' </summary>
    Public 食事の内容_キロカロリー As String
    Public 食事の内容_グラム As String
    Public 食事の内容_その他_内容 As String

    Public H1_準備後始末_家族 As String
    Public H1_準備後始末_サービス As String
    Public H1_準備後始末_希望 As String
    Public H1_準備後始末_要援助 As String

    Public H2_移乗移動_家族 As String
    Public H2_移乗移動_サービス As String
    Public H2_移乗移動_希望 As String
    Public H2_移乗移動_要援助 As String

    Public H3_排尿介助_家族 As String
    Public H3_排尿介助_サービス As String
    Public H3_排尿介助_希望 As String
    Public H3_排尿介助_要援助 As String

    Public H4_排便介助_家族 As String
    Public H4_排便介助_サービス As String
    Public H4_排便介助_希望 As String
    Public H4_排便介助_要援助 As String

    Public H5_口腔清潔介助_家族 As String
    Public H5_口腔清潔介助_サービス As String
    Public H5_口腔清潔介助_希望 As String
    Public H5_口腔清潔介助_要援助 As String

    Public H6_洗面介助_家族 As String
    Public H6_洗面介助_サービス As String
    Public H6_洗面介助_希望 As String
    Public H6_洗面介助_要援助 As String

    Public H7_整容介助_家族 As String
    Public H7_整容介助_サービス As String
    Public H7_整容介助_希望 As String
    Public H7_整容介助_要援助 As String

    Public H8_更衣介助_家族 As String
    Public H8_更衣介助_サービス As String
    Public H8_更衣介助_希望 As String
    Public H8_更衣介助_要援助 As String

    ''' <summary>
    ''' Matched against 見守りのみ and 介助あり to set columns 0 and 1 of the urination row. The place flags
    ''' below fill columns 2 to 6.
    ''' </summary>
    Public 排尿介助_現状 As String
    Public 排尿介助_現状_トイレ As Boolean
    Public 排尿介助_現状_ポータブルトイレ As Boolean
    Public 排尿介助_現状_尿収器 As Boolean
    Public 排尿介助_現状_導尿 As Boolean
    Public 排尿介助_現状_おむつ As Boolean

    ''' <summary>
    ''' Same rule as urination, but the defecation row uses all nine columns. Its seven place and
    ''' method flags fill columns 2 to 8.
    ''' </summary>
    Public 排便介助_現状 As String
    Public 排便介助_現状_トイレ As Boolean
    Public 排便介助_現状_ポータブルトイレ As Boolean
    Public 排便介助_現状_差し込み便器 As Boolean
    Public 排便介助_現状_おむつ As Boolean
    Public 排便介助_現状_摘便 As Boolean
    Public 排便介助_現状_浣腸 As Boolean
    Public 排便介助_現状_人工肛門 As Boolean

    ''' <summary>
    ''' Plan values are matched against 見守り必要 and 介助必要 instead of the current-state literals.
    ''' </summary>
    Public 排尿介助_計画 As String
    Public 排尿介助_計画_トイレ As Boolean
    Public 排尿介助_計画_ポータブルトイレ As Boolean
    Public 排尿介助_計画_尿収器 As Boolean
    Public 排尿介助_計画_導尿 As Boolean
    Public 排尿介助_計画_おむつ As Boolean

    Public 排便介助_計画 As String
    Public 排便介助_計画_トイレ As Boolean
    Public 排便介助_計画_ポータブルトイレ As Boolean
    Public 排便介助_計画_差し込み便器 As Boolean
    Public 排便介助_計画_おむつ As Boolean
    Public 排便介助_計画_摘便 As Boolean
    Public 排便介助_計画_浣腸 As Boolean
    Public 排便介助_計画_人工肛門 As Boolean

    Public 特記_排泄 As String
    ''' <summary>
    ''' 尿意 and 便意 are each compared with ある, ときどきある and ない. A value outside these three leaves all
    ''' boxes empty.
    ''' </summary>
    Public 尿意 As String
    Public 便意 As String

    Public G1_移送外出_家族 As String
    Public G1_移送外出_サービス As String
    Public G1_移送外出_希望 As String
    Public G1_移送外出_要援助 As String

    Public 特記_移送外出 As String

    ''' <summary>
    ''' Supplies the thirteenth certification item (2-13). The other twelve items are read from the
    ''' certification record passed to Printガイドライン.
    ''' </summary>
    Public N2_13_飲水 As String


#End Region


#Region "インスタンス変数のプロパティー定義"
#End Region

#Region "継承したMustOverrideプロパティーの実体"
#End Region

#Region "新規作成/追加作成メソッド"
    ''' <summary>
    ''' 新しいデータインスタンスを生成します。
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        ' Returns a blank instance from the parameterless constructor. Parent-derived keys are set
        ' afterwards by SetParamaterTo関連データAt新規作成時.
        Return New cデータ_ガイドラインN0602_生活機能()
    End Function

    ''' <summary>
    '''  変数の初期値をセットし、DBに書き込み後の自動採番項目をセットしたデータインスタンスを生成します。
    ''' </summary>
    ''' <param name="ParentData">親となるデータインスタンス 新規時には 継承先のインスタンスのCreateデータインスタンスメソッドから呼ばれる</param>
    ''' <remarks></remarks>
    Public Sub SetParamaterTo関連データAt新規作成時(ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時
        '新規に作成するインスタンスに変数にデフォルト値を設定します。
        '基準となる親項目をセットします。
        '親基本データを得ます
        Dim p親値 As cデータ_ガイドライン00_基準
        ' DirectCast throws InvalidCastException if ParentData is not a cデータ_ガイドライン00_基準. A
        ' Nothing parent passes the cast and then fails on the next line with
        ' NullReferenceException.
        p親値 = DirectCast(ParentData, cデータ_ガイドライン00_基準)

        ' Copies the user key, the name and the sequence number so the new record is linked to the
        ' same base guideline entry as its parent.
        Me.FK_利用者 = p親値.FK_利用者
        Me.氏名 = p親値.氏名
        Me.登録seq番号 = p親値.登録seq番号
        ' Clears only the local reference. The parent object itself is left unchanged.
        p親値 = Nothing
    End Sub

#End Region

#Region "メソッド"

    ''' <summary>
    ''' Returns the runtime type, so an instance of a derived class reports the derived type and not
    ''' this one.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

#End Region
    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' Binds the parameterless form to this page's table name and passes no item list.
        MyClass.New(Nothing, "T_アセスメント_ガイドライン0602_生活機能")
    End Sub
    ''' <summary>
    ''' Lets a caller supply its own item list and table name. Both values go straight to the base
    ''' class.
    ''' </summary>
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
    End Sub

    ''' <summary>
    ''' pdList is ByRef and is replaced with a new list, so any cells the caller passed in are
    ''' dropped from the caller's variable.
    ''' </summary>
    Public Overrides Sub Printガイドライン(ByRef pdList As List(Of c印刷_Cell), ByVal printWidth As Short, ByVal grayColor As System.Drawing.Color, ByVal arg基準データ As cデータ_ガイドライン00_基準, ByVal argデータ_認定調査 As cデータ_利用者情報_認定調査票)
        Dim w要介護認定状況() As mガイドライン_印刷.cPrint要介護認定項目欄
        Dim 主食_現状, 主食_計画 As Boolean(,)
        Dim 次見出し() As String
        ' These arrays are reused by every section and resized with ReDim without Preserve, so
        ' each section starts from freshly emptied arrays.
        Dim w見出し() As String = New String(0) {}
        Dim w幅() As Integer
        Dim w現状(,) As String
        Dim w選択値 As String
        Dim S() As String
        Dim Y As Integer

        pdList = New List(Of c印刷_Cell)
        Dim pd見出し As c印刷_Cell
        Dim pd項目 As c印刷_Cell
        Dim pdリスト_食事 As c印刷_Cell
        Dim pdリスト As New c印刷_Cell

        Dim w行終了位置 As Integer
        Dim w列終了位置 As Integer
        Dim w現状計画終了位置 As Integer
        Dim w項目_終了位置 As Integer
        '-------------------------------------------------------------------------------------------------
        'ヘッダー
        '-------------------------------------------------------------------------------------------------
        pdリスト = New c印刷_Cell
        ' The header cell is added to the list before its properties are set. Because the list
        ' holds the same object, the settings still appear in print.
        pdList.Add(pdリスト)
        With pdリスト
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "●６-②生活機能（食事・排泄等）"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Pos0
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.Pos1
            .NoFrame = True
            .left = 0
            .top = 50
            .height = 50
            .width = 780
        End With
        '-------------------------------------------------------------------------------------------------
        'セルの設定
        '-------------------------------------------------------------------------------------------------
        w要介護認定状況 = {
                New mガイドライン_印刷.cPrint要介護認定項目欄("2-1", "移乗", argデータ_認定調査.K2_1_移乗, 4),
                New mガイドライン_印刷.cPrint要介護認定項目欄("2-2", "移動", argデータ_認定調査.K2_2_移動, 4),
                New mガイドライン_印刷.cPrint要介護認定項目欄("2-3", "えん下", argデータ_認定調査.K2_3_えん下, 3),
                New mガイドライン_印刷.cPrint要介護認定項目欄("2-4", "食事摂取", argデータ_認定調査.K2_4_食事摂取, 4),
                New mガイドライン_印刷.cPrint要介護認定項目欄("2-5", "排尿", argデータ_認定調査.K2_5_排尿, 4),
                New mガイドライン_印刷.cPrint要介護認定項目欄("2-6", "排便", argデータ_認定調査.K2_6_排便, 4),
                New mガイドライン_印刷.cPrint要介護認定項目欄("2-7", "口腔清潔", argデータ_認定調査.K2_7_口腔清潔, 3),
                New mガイドライン_印刷.cPrint要介護認定項目欄("2-8", "洗顔", argデータ_認定調査.K2_8_洗顔, 3),
                New mガイドライン_印刷.cPrint要介護認定項目欄("2-9", "整髪", argデータ_認定調査.K2_9_整髪, 3),
                New mガイドライン_印刷.cPrint要介護認定項目欄("2-10", "上衣の着脱", argデータ_認定調査.K2_10_上衣の着脱, 4),
                New mガイドライン_印刷.cPrint要介護認定項目欄("2-11", "ズボン等の着脱", argデータ_認定調査.K2_11_ズボン等の着脱, 4),
                New mガイドライン_印刷.cPrint要介護認定項目欄("2-12", "外出頻度", argデータ_認定調査.K2_12_外出頻度, 3),
                New mガイドライン_印刷.cPrint要介護認定項目欄("2-13", "飲水摂取", N2_13_飲水, 4)}

        w項目_終了位置 = 0
        ' Twelve of the thirteen item values come from argデータ_認定調査 and the last from N2_13_飲水. The
        ' value left in w項目_終了位置 after this call sets the top of the bottom framed box, at that
        ' value plus 20.
        mガイドライン_印刷.Printガイドライン要介護認定項目欄(pdList, pdリスト, w要介護認定状況, 90, 380, 230, 1, w項目_終了位置)

        ' ---------------------------------------------------------------
        ' 食事
        ' ---------------------------------------------------------------
        pdリスト = pdリスト.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右方向)
        ' Continues from whatever cell pdリスト refers to after the helper call and copies to its
        ' right, so the section title depends on the helper's last placement.
        With pdリスト
            .Text1 = "食事"
            .width = 680
        End With

        ' Starts the connector lines (AttrLine with height 0 is a horizontal stroke). The next
        ' loop adds three more lines below it at 90-unit steps.
        pd項目 = pdリスト.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下方向)
        With pd項目
            .AttrLine = True
            .left = .left - 70
            .top = .top + 45
            .width = 90
            .height = 0
        End With

        ' The three copies sit 90, 180 and 270 below the first line. The vertical stroke made
        ' after the loop starts 270 above the last copy and is 270 tall, so it spans from the
        ' first line to the last.
        For i1 As Integer = 1 To 3
            pd項目 = pd項目.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)
            With pd項目
                .top = .top + 90
                .width = 35
            End With
        Next i1

        ' Keeps the last short line as the anchor for the next run of eight lines.
        pd見出し = pd項目

        pd項目 = pd項目.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)
        With pd項目
            .top = .top - 270
            .left = .left + 35
            .height = 270
            .width = 0
        End With

        Dim pdCell_幅狭2マス目 As New c印刷_Cell
        ' Eight further lines at 90-unit steps. The first replaces pd見出し as the anchor, and the
        ' eighth is narrower (20 instead of 40) and is saved for the long vertical stroke.
        For i1 As Integer = 1 To 8
            If i1 = 1 Then
                pd項目 = pd見出し.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)
                pd見出し = pd項目
            Else
                pd項目 = pd項目.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)
            End If
            With pd項目
                .top = .top + 90
                If i1 = 8 Then
                    .width = 20
                Else
                    .width = 40
                End If
            End With
            If i1 = 8 Then
                pdCell_幅狭2マス目 = pd項目
            End If
        Next i1

        ' A vertical stroke 810 tall to the right of the first of the eight lines, followed by a
        ' 35-wide tick below it.
        pd項目 = pd見出し.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右方向)
        With pd項目
            .height = 810
            .width = 0
        End With

        pd項目 = pd項目.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下方向)
        With pd項目
            .height = 0
            .width = 35
        End With

        ' The long stroke (1300 tall) starts from the saved narrow eighth line, and a 50-wide tick
        ' is placed beneath it.
        pd項目 = pdCell_幅狭2マス目.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右方向)
        With pd項目
            .height = 1300
            .width = 0
        End With

        pd項目 = pd項目.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下方向)
        With pd項目
            .height = 0
            .width = 50
        End With

        pd項目 = pdリスト.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右方向)
        With pd項目
            .AttrLine = True
            .height = 0
            .left = .left - 80
            .top = .top + 340
            .width = 80
        End With

        ' The two strings make the two-line caption of this help table. Each w現状 row holds a label
        ' in column 0 and then the four S-fields.
        w見出し = {"6-②2-1～", "2-4関係"}

        w現状 = {
                    {"移乗介助", S1_移乗介助_家族, S1_移乗介助_サービス, S1_移乗介助_希望, S1_移乗介助_要援助},
                    {"移動介助", S2_移動介助_家族, S2_移動介助_サービス, S2_移動介助_希望, S2_移動介助_要援助},
                    {"摂食介助", S3_摂食介助_家族, S3_摂食介助_サービス, S3_摂食介助_希望, S3_摂食介助_要援助}}

        w行終了位置 = 0
        ' w行終了位置 is reset to 0 here. After the call, its value positions the free-text block below
        ' the meal section.
        mガイドライン_印刷.Printガイドライン要援助目欄(pdList, pdリスト, 100, w見出し, w現状, w行終了位置)

        ' Grid shape 3×6 must match the label grid built further down, with one cell per label and
        ' False wherever the label is free text or empty.
        ReDim 主食_現状(2, 5)
        主食_現状(0, 0) = 主食_現状_普通食
        主食_現状(0, 1) = 主食_現状_粥食
        主食_現状(0, 2) = 主食_現状_経口栄養
        主食_現状(0, 3) = 主食_現状_経管栄養
        主食_現状(0, 4) = 主食_現状_その他
        主食_現状(0, 5) = False

        主食_現状(1, 0) = 副食_現状_普通食
        主食_現状(1, 1) = 副食_現状_刻み食
        主食_現状(1, 2) = 副食_現状_ミキサー食
        主食_現状(1, 3) = 副食_現状_その他
        主食_現状(1, 4) = False
        主食_現状(1, 5) = False

        主食_現状(2, 0) = False
        主食_現状(2, 1) = False
        主食_現状(2, 2) = False
        主食_現状(2, 3) = False
        主食_現状(2, 4) = False
        主食_現状(2, 5) = False

        Select Case 摂食介助_現状
            Case "見守りのみ"
                主食_現状(2, 0) = True
            Case "介助あり"
                主食_現状(2, 1) = True

        End Select

        ' Built the same way as the current-state grid, using the plan fields and the plan
        ' literals for the meal-help row.
        ReDim 主食_計画(2, 5)
        主食_計画(0, 0) = 主食_計画_普通食
        主食_計画(0, 1) = 主食_計画_粥食
        主食_計画(0, 2) = 主食_計画_経口栄養
        主食_計画(0, 3) = 主食_計画_経管栄養
        主食_計画(0, 4) = 主食_計画_その他
        主食_計画(0, 5) = False

        主食_計画(1, 0) = 副食_計画_普通食
        主食_計画(1, 1) = 副食_計画_刻み食
        主食_計画(1, 2) = 副食_計画_ミキサー食
        主食_計画(1, 3) = 副食_計画_その他
        主食_計画(1, 4) = False
        主食_計画(1, 5) = False

        主食_計画(2, 0) = False
        主食_計画(2, 1) = False
        主食_計画(2, 2) = False
        主食_計画(2, 3) = False
        主食_計画(2, 4) = False
        主食_計画(2, 5) = False

        Select Case 摂食介助_計画
            Case "見守り必要"
                主食_計画(2, 0) = True
            Case "介助必要"
                主食_計画(2, 1) = True
        End Select

        pdリスト_食事 = pdリスト.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右方向)
        ' Moves the current/plan block 250 below the copied position so it sits under the help
        ' table.
        pdリスト_食事.top = pdリスト_食事.top + 250

        次見出し = {"主　食", "副　食", "摂食介助"}
        ' Each count equals the number of non-empty labels in the matching row of w現状. Row 0 has
        ' five options plus the "current/plan" text, row 1 has four options plus text, and row 2
        ' has two.
        w幅 = {6, 5, 2}

        w現状 = {
            {"普通食", "粥食", "経口栄養", "経管栄養", "その他", vbCr & 主食_現状_その他_内容 & "/" & 主食_計画_その他_内容},
            {"普通食", "刻み食", "ミキサー食", "その他", vbCr & 副食_現状_その他_内容 & "/" & 副食_計画_その他_内容, ""},
            {"見守り", "介助", "", "", "", ""}}

        w現状計画終了位置 = 0
        ' Receives both Boolean grids together with the label grid, so all three must share the
        ' same dimensions.
        mガイドライン_印刷.Printガイドライン現状_計画(pdList, pdリスト_食事, 次見出し, w幅, w現状, 主食_現状, 主食_計画, 180, w現状計画終了位置)

        'ページ最後の項目セット
        pdリスト = pdリスト.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下方向)
        With pdリスト
            ' Places the meal notes 40 below the end of the help table, using w行終了位置 and not the
            ' current/plan block's end position.
            .top = w行終了位置 + 40
        End With

        Call mガイドライン_印刷.Printガイドライン特記(pdList, pdリスト, 特記_食事, 18, 20, 720, 600, w行終了位置)

        ' ---------------------------------------------------------------
        ' 排泄等
        ' ---------------------------------------------------------------
        pdリスト = pdリスト.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下方向)
        With pdリスト
            ' Each later section is placed relative to the w行終了位置 left by the previous notes call.
            .top = w行終了位置 + 20
            .Text1 = "排泄等"
            .width = 680
        End With

        ' The six strokes below draw a bracket of short horizontal and vertical lines beside the
        ' excretion title. They are chained by copying down or right from the previous stroke.
        pd項目 = pdリスト.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右方向)
        With pd項目
            .AttrLine = True
            .height = 0
            .left = .left - 40
            .top = .top + 170
            .width = 40
        End With

        pd項目 = pd項目.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)
        With pd項目
            .width = 0
            .height = 160
        End With

        pd項目 = pd項目.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下方向)
        With pd項目
            .left = .left - 40
            .width = 40
            .height = 0
        End With

        pd項目 = pd項目.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下方向)
        With pd項目
            .top = .top + 90
        End With

        pd項目 = pd項目.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右方向)
        With pd項目
            .width = 0
            .height = 70
        End With

        pd項目 = pd項目.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下方向)
        With pd項目
            .width = 40
            .height = 0
        End With

        w見出し = {"6-②2-5～", "2-11関係"}

        ' Eight rows × five columns. The row order here sets the print order of the help rows.
        ReDim w現状(7, 4)

        w現状(0, 0) = "準備・後始末"
        w現状(0, 1) = H1_準備後始末_家族
        w現状(0, 2) = H1_準備後始末_サービス
        w現状(0, 3) = H1_準備後始末_希望
        w現状(0, 4) = H1_準備後始末_要援助

        w現状(1, 0) = "移乗移動介助"
        w現状(1, 1) = H2_移乗移動_家族
        w現状(1, 2) = H2_移乗移動_サービス
        w現状(1, 3) = H2_移乗移動_希望
        w現状(1, 4) = H2_移乗移動_要援助

        w現状(2, 0) = "排尿介助"
        w現状(2, 1) = H3_排尿介助_家族
        w現状(2, 2) = H3_排尿介助_サービス
        w現状(2, 3) = H3_排尿介助_希望
        w現状(2, 4) = H3_排尿介助_要援助

        w現状(3, 0) = "排便介助"
        w現状(3, 1) = H4_排便介助_家族
        w現状(3, 2) = H4_排便介助_サービス
        w現状(3, 3) = H4_排便介助_希望
        w現状(3, 4) = H4_排便介助_要援助

        w現状(4, 0) = "口腔清潔介助"
        w現状(4, 1) = H5_口腔清潔介助_家族
        w現状(4, 2) = H5_口腔清潔介助_サービス
        w現状(4, 3) = H5_口腔清潔介助_希望
        w現状(4, 4) = H5_口腔清潔介助_要援助

        w現状(5, 0) = "洗面介助"
        w現状(5, 1) = H6_洗面介助_家族
        w現状(5, 2) = H6_洗面介助_サービス
        w現状(5, 3) = H6_洗面介助_希望
        w現状(5, 4) = H6_洗面介助_要援助

        w現状(6, 0) = "整容介助"
        w現状(6, 1) = H7_整容介助_家族
        w現状(6, 2) = H7_整容介助_サービス
        w現状(6, 3) = H7_整容介助_希望
        w現状(6, 4) = H7_整容介助_要援助

        w現状(7, 0) = "更衣介助"
        w現状(7, 1) = H8_更衣介助_家族
        w現状(7, 2) = H8_更衣介助_サービス
        w現状(7, 3) = H8_更衣介助_希望
        w現状(7, 4) = H8_更衣介助_要援助

        ' Reuses the same helper as the meal table with the same 100 width argument, and updates
        ' w行終了位置 again.
        mガイドライン_印刷.Printガイドライン要援助目欄(pdList, pdリスト, 100, w見出し, w現状, w行終了位置)

        ' The 主食 grids are reused as 2×9 grids for urination (row 0) and defecation (row 1).
        ' Columns 0 and 1 are the watch and help states, and the urination row pads columns 7 and
        ' 8 with False.
        ReDim 主食_現状(1, 8)
        主食_現状(0, 0) = False
        主食_現状(0, 1) = False
        主食_現状(0, 2) = 排尿介助_現状_トイレ
        主食_現状(0, 3) = 排尿介助_現状_ポータブルトイレ
        主食_現状(0, 4) = 排尿介助_現状_尿収器
        主食_現状(0, 5) = 排尿介助_現状_導尿
        主食_現状(0, 6) = 排尿介助_現状_おむつ
        主食_現状(0, 7) = False
        主食_現状(0, 8) = False

        主食_現状(1, 0) = False
        主食_現状(1, 1) = False
        主食_現状(1, 2) = 排便介助_現状_トイレ
        主食_現状(1, 3) = 排便介助_現状_ポータブルトイレ
        主食_現状(1, 4) = 排便介助_現状_差し込み便器
        主食_現状(1, 5) = 排便介助_現状_おむつ
        主食_現状(1, 6) = 排便介助_現状_摘便
        主食_現状(1, 7) = 排便介助_現状_浣腸
        主食_現状(1, 8) = 排便介助_現状_人工肛門

        Select Case 排尿介助_現状
            Case "見守りのみ"
                主食_現状(0, 0) = True
            Case "介助あり"
                主食_現状(0, 1) = True
        End Select

        Select Case 排便介助_現状
            Case "見守りのみ"
                主食_現状(1, 0) = True
            Case "介助あり"
                主食_現状(1, 1) = True
        End Select

        ' The plan grid uses the same columns as the current-state grid and is filled from the
        ' plan flags and the plan literals.
        ReDim 主食_計画(1, 8)
        主食_計画(0, 0) = False
        主食_計画(0, 1) = False
        主食_計画(0, 2) = 排尿介助_計画_トイレ
        主食_計画(0, 3) = 排尿介助_計画_ポータブルトイレ
        主食_計画(0, 4) = 排尿介助_計画_尿収器
        主食_計画(0, 5) = 排尿介助_計画_導尿
        主食_計画(0, 6) = 排尿介助_計画_おむつ
        主食_計画(0, 7) = False
        主食_計画(0, 8) = False

        主食_計画(1, 0) = False
        主食_計画(1, 1) = False
        主食_計画(1, 2) = 排便介助_計画_トイレ
        主食_計画(1, 3) = 排便介助_計画_ポータブルトイレ
        主食_計画(1, 4) = 排便介助_計画_差し込み便器
        主食_計画(1, 5) = 排便介助_計画_おむつ
        主食_計画(1, 6) = 排便介助_計画_摘便
        主食_計画(1, 7) = 排便介助_計画_浣腸
        主食_計画(1, 8) = 排便介助_計画_人工肛門

        Select Case 排尿介助_計画
            Case "見守り必要"
                主食_計画(0, 0) = True
            Case "介助必要"
                主食_計画(0, 1) = True
        End Select

        Select Case 排便介助_計画
            Case "見守り必要"
                主食_計画(1, 0) = True
            Case "介助必要"
                主食_計画(1, 1) = True
        End Select

        ' Unlike the meal block, no extra top offset is added, so this block is placed at the
        ' position the copy gives.
        pdリスト_食事 = pdリスト.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右方向)

        次見出し = {"排尿介助（2-5）", "排便介助（2-6）"}
        ' Seven urination labels and nine defecation labels, matching the non-empty cells in each
        ' row of the label grid below.
        w幅 = {7, 9}

        ReDim w現状(1, 8)
        w現状(0, 0) = "見守り"
        w現状(0, 1) = "介助"
        w現状(0, 2) = "トイレ"
        w現状(0, 3) = "ﾎﾟｰﾀﾌﾞﾙﾄｲﾚ"
        w現状(0, 4) = "尿収器"
        w現状(0, 5) = "導尿"
        w現状(0, 6) = "おむつ"
        w現状(0, 7) = ""
        w現状(0, 8) = ""

        w現状(1, 0) = "見守り"
        w現状(1, 1) = "介助"
        w現状(1, 2) = "トイレ"
        w現状(1, 3) = "ﾎﾟｰﾀﾌﾞﾙﾄｲﾚ"
        w現状(1, 4) = "差し込み便器"
        w現状(1, 5) = "おむつ"
        w現状(1, 6) = "摘便"
        w現状(1, 7) = "浣腸"
        w現状(1, 8) = "人工肛門"

        ' w現状計画終了位置 is not reset before this second call and still holds whatever the meal call
        ' left in it.
        mガイドライン_印刷.Printガイドライン現状_計画(pdList, pdリスト_食事, 次見出し, w幅, w現状, 主食_現状, 主食_計画, 180, w現状計画終了位置)

        'ページ最後の項目セット
        pdリスト = pdリスト.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下方向)
        With pdリスト
            ' The notes start 60 below the help table's end position.
            .top = w行終了位置 + 60
        End With

        Call mガイドライン_印刷.Printガイドライン特記(pdList, pdリスト, 特記_排泄, 5, 32, 200, 1000, w行終了位置)

        ' ---------------------------------------------------------------
        ' 移送外出
        ' ---------------------------------------------------------------
        pdリスト = pdリスト.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下方向)
        With pdリスト
            .top = w行終了位置 + 10
            .Text1 = "外出"
            .width = 680
        End With

        w見出し = {"6-②2-12", "関係"}

        ReDim w現状(0, 4)

        ' vbCr splits the row label over two lines inside its cell.
        w現状(0, 0) = "移送・" & vbCr & "外出介助"
        w現状(0, 1) = G1_移送外出_家族
        w現状(0, 2) = G1_移送外出_サービス
        w現状(0, 3) = G1_移送外出_希望
        w現状(0, 4) = G1_移送外出_要援助

        mガイドライン_印刷.Printガイドライン要援助目欄(pdList, pdリスト, 100, w見出し, w現状, w行終了位置)

        'ページ最後の項目セット
        pdリスト = pdリスト.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下方向)
        With pdリスト
            .top = w行終了位置 + 10
        End With
        ' The end position written here is not read by any later placement, because the bottom box
        ' is positioned from w項目_終了位置.
        Call mガイドライン_印刷.Printガイドライン特記(pdList, pdリスト, 特記_移送外出, 3, 32, 160, 1000, w行終了位置)

        '-------------------------------------------------------------------------------------------------
        '罫線 取り合い項目欄
        '-------------------------------------------------------------------------------------------------
        pdリスト = pdリスト.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下方向)
        With pdリスト
            .width = 710
            .left = 0
            ' Moves back up next to the certification item column: left 0, 20 below that column's
            ' end, a framed 710×520 box.
            .top = w項目_終了位置 + 20
            .NoFrame = False
            .height = 520
        End With

        Dim pd見出し_食事 As c印刷_Cell

        ' Saved so the excretion box can later be placed directly below this meal box.
        pd見出し_食事 = pdリスト

        pdリスト = pdリスト.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)
        With pdリスト
            .Fontsize = 8
            .NoFrame = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Pos1
            .Text1 = "<その他食事の現状（6-②2-4関係）>"
            .height = 50
        End With

        pdリスト = pdリスト.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下方向)
        With pdリスト
            .top = .top + 10
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Pos0
            .NoFrame = True
            .height = 40
            .Fontsize = 8
            .Text1 = "ア．食事場所"
            .width = 200
        End With

        ' An empty value prints brackets around 20 spaces. The bracketed text is held in a local
        ' variable, and the field keeps its value.
        Dim w食事場所_その他 As String
        If 食事場所_その他_内容 = "" Then
            w食事場所_その他 = "（" & Space(20) & "）"
        Else
            w食事場所_その他 = "（" & 食事場所_その他_内容 & "）"
        End If

        ReDim S(5)

        S(0) = "食堂"
        S(1) = "居室ベッド上"
        S(2) = "布団上"
        S(3) = "その他居室内"
        S(4) = "その他"
        S(5) = w食事場所_その他

        ReDim w幅(5)
        w幅(0) = 100
        w幅(1) = 200
        w幅(2) = 150
        w幅(3) = 200
        w幅(4) = 100
        w幅(5) = 400

        ' Lays out two options per line. Y0 and Y1 go to the right of the label, Y2 and Y4 start
        ' new lines indented 40 from the label's left edge, and Y3 and Y5 follow to their right.
        For Y = 0 To UBound(S)
            Select Case Y
                Case 0
                    pdリスト_食事 = pdリスト.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右方向)
                Case 1, 3
                    pdリスト_食事 = pdリスト_食事.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右方向)
                Case 2, 4
                    pdリスト_食事 = pdリスト_食事.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下方向)
                    pdリスト_食事.left = pdリスト.left + 40
            End Select

            With pdリスト_食事
                ' S(5) is the bracketed free text and not an option, so it gets no box mark.
                If Y <> 5 Then
                    If S(Y) = 食事場所 Then
                        .Text1 = "■"
                    Else
                        .Text1 = "□"
                    End If
                End If
                .Text1 += S(Y)
                .width = w幅(Y)
            End With
        Next Y

        pdリスト = pdリスト.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下方向)
        With pdリスト
            ' Skips two cell heights (80 when the height is 40) to clear the two wrapped option
            ' lines above.
            .top = .top + .height * 2
            .Text1 = "イ．食堂までの段差"
            .width = 300
        End With

        ReDim S(1)
        S(0) = "あり"
        S(1) = "なし"

        ReDim w幅(1)
        w幅(0) = 120
        w幅(1) = 120

        For Y = 0 To UBound(S)
            If Y = 0 Then
                pdリスト_食事 = pdリスト.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右方向)
            Else
                pdリスト_食事 = pdリスト_食事.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右方向)
            End If

            With pdリスト_食事
                If S(Y) = 食堂までの段差 Then
                    .Text1 = "■"
                Else
                    .Text1 = "□"
                End If
                .Text1 += S(Y)

                .width = w幅(Y)
            End With
        Next Y


        pdリスト = pdリスト.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下方向)
        With pdリスト
            .Text1 = "ウ．咀嚼の状況"
            .width = 250
        End With

        ReDim S(4)
        S(0) = "問題なし"
        S(1) = "問題あり"
        S(2) = "噛みにくい"
        S(3) = "時々噛みにくい"
        S(4) = "とても噛みにくい"

        ReDim w幅(4)
        w幅(0) = 200
        w幅(1) = 200
        w幅(2) = 250
        w幅(3) = 250
        w幅(4) = 250

        ' Uses the same two-per-line layout. The arrow on Y2 and the three spaces on Y4 make the
        ' detailed chewing options appear as a sub-choice under 問題あり.
        For Y = 0 To UBound(S)
            Select Case Y
                Case 0
                    pdリスト_食事 = pdリスト.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右方向)
                Case 1, 3
                    pdリスト_食事 = pdリスト_食事.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右方向)
                Case 2, 4
                    pdリスト_食事 = pdリスト_食事.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下方向)
                    pdリスト_食事.left = pdリスト.left + 40
            End Select

            With pdリスト_食事
                If Y = 2 Then
                    .Text1 = "→ "
                ElseIf Y = 4 Then
                    .Text1 = "   "
                End If

                ' The first two options are compared with 咀嚼の状況 and the last three with 咀嚼の状況_内容,
                ' so one option from each group can be marked.
                If Y <= 1 Then
                    w選択値 = 咀嚼の状況
                Else
                    w選択値 = 咀嚼の状況_内容
                End If

                If S(Y) = w選択値 Then
                    .Text1 += "■"
                Else
                    .Text1 += "□"
                End If
                .Text1 += S(Y)

                .width = w幅(Y)
            End With
        Next Y

        pdリスト = pdリスト.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下方向)
        With pdリスト
            .top = .top + .height * 2
            .Text1 = "エ．食事の内容"
            .width = 250
        End With

        ReDim S(4)
        S(0) = "一般食"
        S(1) = "糖尿食"
        S(2) = "高血圧食"
        S(3) = "抗潰瘍食"
        S(4) = "その他"

        ReDim w幅(4)
        w幅(0) = 150
        w幅(1) = 150
        w幅(2) = 300
        w幅(3) = 150
        w幅(4) = 400

        For Y = 0 To UBound(S)
            Select Case Y
                Case 0
                    ' Unlike the earlier groups, the first option starts on the line below the
                    ' label, so the five options take three lines: Y0–Y1, Y2–Y3 and Y4.
                    pdリスト_食事 = pdリスト.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下方向)
                    pdリスト_食事.left = pdリスト.left + 40
                Case 1, 3
                    pdリスト_食事 = pdリスト_食事.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右方向)
                Case 2, 4
                    pdリスト_食事 = pdリスト_食事.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下方向)
                    pdリスト_食事.left = pdリスト.left + 40
            End Select

            With pdリスト_食事
                If S(Y) = 食事の内容 Then
                    .Text1 += "■"
                Else
                    .Text1 += "□"
                End If
                .Text1 += S(Y)

                .width = w幅(Y)

                ' Appends the extra input after the option text. For example, "1600" for the kcal
                ' value prints " 1600 K㌍" after 糖尿食.
                Select Case Y
                    Case 1
                        If 食事の内容_キロカロリー <> "" Then
                            .Text1 += " " & 食事の内容_キロカロリー & " K㌍"
                        Else
                            .Text1 += Space(5) & "K㌍"
                        End If
                    Case 2
                        If 食事の内容_グラム <> "" Then
                            .Text1 += " " & 食事の内容_グラム & "ｇ"
                        Else
                            .Text1 += Space(5) & "ｇ"
                        End If
                    Case 4
                        If 食事の内容_その他_内容 = "" Then
                            .Text1 += "（" & Space(20) & "）"
                        Else
                            .Text1 += "（" & 食事の内容_その他_内容 & "）"
                        End If
                End Select

            End With
        Next Y

        ' The excretion box is placed below the saved meal box with a 30 gap and a height of 260.
        pdリスト = pd見出し_食事.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下方向)
        With pdリスト
            .top = .top + 30
            .height = 260
        End With

        pdリスト = pdリスト.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)
        With pdリスト
            .Fontsize = 8
            .NoFrame = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Pos1
            .Text1 = "<その他排泄の状況（6-②2-5,2-6関係）>"
            .height = 50
        End With

        ReDim w現状(1, 1)
        w現状(0, 0) = "ア．尿意"
        w現状(0, 1) = 尿意
        w現状(1, 0) = "イ．便意"
        w現状(1, 1) = 便意

        ReDim S(2)
        S(0) = "ある"
        S(1) = "ときどきある"
        S(2) = "ない"

        ReDim w幅(2)
        w幅(0) = 120
        w幅(1) = 300
        w幅(2) = 120

        ' One pass per row of w現状: the label goes in column 0 and the stored answer in column 1.
        ' The second label is pushed down by one extra cell height to leave room for the first
        ' row's options.
        For X As Integer = 0 To 1
            pdリスト = pdリスト.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下方向)
            With pdリスト
                .NoFrame = True
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Pos0
                .Text1 = w現状(X, 0)
                .width = 300
                If X = 1 Then
                    .top = .top + .height
                End If
            End With

            For Y = 0 To UBound(S)
                If Y = 0 Then
                    ' The first option goes below its label, indented 40, and the rest follow to
                    ' its right on the same line.
                    pdリスト_食事 = pdリスト.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下方向)
                    pdリスト_食事.left = pdリスト_食事.left + 40
                Else
                    pdリスト_食事 = pdリスト_食事.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右方向)
                End If

                With pdリスト_食事
                    If S(Y) = w現状(X, 1) Then
                        .Text1 = "■"
                    Else
                        .Text1 = "□"
                    End If
                    .Text1 += S(Y)

                    .width = w幅(Y)
                End With
            Next Y
        Next X

        ' Queues the finished cell list for printing. Each call adds another list, so calling this
        ' method twice queues the page twice.
        Call m印刷処理.PrintDataListOfList.Add(pdList)

    End Sub


End Class
