' Holds one assessment record for the basic-movement section of a care guideline, stored under the
' table name given in the parameterless constructor. Its fields cover family, service, wish and
' need-assist status strings for turning, rising and six bathing tasks, plus notes, current/plan
' choices, communication items and joint-movement flags. Through the interface, a new instance can
' be created and seeded with the user key, name and registration number of a parent 基準 record.
' Printガイドライン combines these fields with care-certification survey data into a list of positioned
' print cells and registers that list for printing. The layout runs downward from the section
' header: certification items, the turning/rising table with its rehabilitation box, the bathing
' table with its current/plan block, then the communication block. A few cells are kept as
' anchors, and the bottom edge td is reused so that later blocks line up.
Partial Public Class cデータ_ガイドラインN0601_基本動作
    Inherits Abstractデータ_アセスメント_ガイドライン
    Implements Iデータ_計画書系_新規_複写_関連データ有

    ''' <summary>
    ''' 体位変換_家族状況
    ''' </summary>
    Public P1_体位変換_家族 As String

    ''' <summary>
    ''' 体位変換_サービス状況
    ''' </summary>
    Public P1_体位変換_サービス As String

    ''' <summary>
    ''' 体位変換_希望援助
    ''' </summary>
    Public P1_体位変換_希望 As String

    ''' <summary>
    ''' 体位変換_要援助
    ''' </summary>
    Public P1_体位変換_要援助 As String

    ''' <summary>
    ''' 起居介助_家族状況
    ''' </summary>
    Public P2_起居介助_家族 As String

    ''' <summary>
    ''' 起居介助_サービス状況
    ''' </summary>
    Public P2_起居介助_サービス As String

    ''' <summary>
    ''' 起居介助_希望援助
    ''' </summary>
    Public P2_起居介助_希望 As String

    ''' <summary>
    ''' 起居介助_要援助
    ''' </summary>
    Public P2_起居介助_要援助 As String

    ''' <summary>
    ''' リハビリの必要性
    ''' </summary>
    Public リハビリの必要性 As String

    ''' <summary>
    ''' 準備後始末_家族状況
    ''' </summary>
    Public P1_準備後始末_家族 As String

    ''' <summary>
    ''' 移乗移動介助_家族状況
    ''' </summary>
    Public P2_移動移乗_家族 As String

    ''' <summary>
    ''' 洗身介助_家族状況
    ''' </summary>
    Public P3_洗身介助_家族 As String

    ''' <summary>
    ''' 洗髪_家族状況
    ''' </summary>
    Public P4_洗髪_家族 As String

    ''' <summary>
    ''' 清拭_部分浴_家族状況
    ''' </summary>
    Public P5_清拭部分浴_家族 As String
    ''' <summary>
    ''' 褥瘡_皮膚疾患の対応_家族状況
    ''' </summary>
    Public P6_褥瘡_家族 As String

    ''' <summary>
    ''' 準備後始末_サービス状況
    ''' </summary>
    Public P1_準備後始末_サービス As String

    ''' <summary>
    ''' 移乗移動介助_サービス状況 
    ''' </summary>
    Public P2_移動移乗_サービス As String

    ''' <summary>
    ''' 洗身介助_サービス状況
    ''' </summary>
    Public P3_洗身介助_サービス As String

    ''' <summary>
    ''' 洗髪_サービス状況
    ''' </summary>
    Public P4_洗髪_サービス As String

    ''' <summary>
    ''' 清拭_部分浴_サービス状況
    ''' </summary>
    Public P5_清拭部分浴_サービス As String

    ''' <summary>
    ''' 褥瘡_皮膚疾患の対応_サービス状況
    ''' </summary>
    Public P6_褥瘡_サービス As String


    ''' <summary>
    ''' 準備後始末_希望
    ''' </summary>
    Public P1_準備後始末_希望 As String

    ''' <summary>
    ''' 移乗移動介助_希望
    ''' </summary>
    Public P2_移動移乗_希望 As String

    ''' <summary>
    ''' 洗身介助_希望
    ''' </summary>
    Public P3_洗身介助_希望 As String

    ''' <summary>
    ''' 洗髪_希望
    ''' </summary>
    Public P4_洗髪_希望 As String

    ''' <summary>
    ''' 清拭_部分浴_希望
    ''' </summary>
    Public P5_清拭部分浴_希望 As String

    ''' <summary>
    ''' 褥瘡_皮膚疾患の対応_希望
    ''' </summary>
    Public P6_褥瘡_希望 As String


    ''' <summary>
    ''' 準備後始末
    ''' </summary>
    Public P1_準備後始末_要援助 As String

    ''' <summary>
    ''' 移乗移動介助_要援助
    ''' </summary>
    Public P2_移動移乗_要援助 As String

    ''' <summary>
    ''' 洗身介助_要援助
    ''' </summary>
    Public P3_洗身介助_要援助 As String

    ''' <summary>
    ''' 洗髪_要援助
    ''' </summary>
    Public P4_洗髪_要援助 As String

    ''' <summary>
    ''' 清拭_部分浴_要援助
    ''' </summary>
    Public P5_清拭部分浴_要援助 As String

    ''' <summary>
    ''' 褥瘡_皮膚疾患の対応_要援助
    ''' </summary>
    Public P6_褥瘡_要援助 As String

    '---------------------------------------------------------------------------
    '2017/06/05
    '---------------------------------------------------------------------------
    ''' <summary>
    ''' 特記_体位変換
    ''' </summary>
    Public 特記_体位変換 As String

    ''' <summary>
    ''' 特記_入浴
    ''' </summary>
    Public 特記_入浴 As String

    ''' <summary>
    ''' 特記_コミュニケーション
    ''' </summary>
    Public 特記_コミュニケーション As String

    ''' <summary>
    ''' 移乗移動介助_現状
    ''' </summary>
    Public 移乗移動介助_現状 As String

    ''' <summary>
    ''' 移乗移動介助_計画
    ''' </summary>
    Public 移乗移動介助_計画 As String

    ''' <summary>
    ''' 洗身介助_現状
    ''' </summary>
    Public 洗身介助_現状 As String

    ''' <summary>
    ''' 洗身介助_計画
    ''' </summary>
    Public 洗身介助_計画 As String

    ''' <summary>
    ''' 視聴覚_眼鏡
    ''' </summary>
    Public 視聴覚_眼鏡 As Boolean

    ''' <summary>
    ''' 視聴覚_コンタクト使用
    ''' </summary>
    Public 視聴覚_コンタクト使用 As Boolean

    ''' <summary>
    ''' 視聴覚_補聴器使用
    ''' </summary>
    Public 視聴覚_補聴器使用 As Boolean

    ''' <summary>
    ''' 電話
    ''' </summary>
    Public 電話 As String

    ''' <summary>
    ''' 言語障害
    ''' </summary>
    Public 言語障害 As String

    ''' <summary>
    ''' 言語障害_内容
    ''' </summary>
    Public 言語障害_内容 As String

    ''' <summary>
    ''' 支援機器の使用
    ''' </summary>
    Public 支援機器の使用 As String

    ''' <summary>
    ''' 支援機器_内容
    ''' </summary>
    Public 支援機器_内容 As String

    '---------------------------------------------------------------------------
    '2017/06/05
    '---------------------------------------------------------------------------
    ''' <summary>
    ''' 関節の動き1_ない
    ''' </summary>
    Public 関節の動き1_ない As Boolean

    ''' <summary>
    ''' 関節の動き2_肩関節
    ''' </summary>
    Public 関節の動き2_肩関節 As Boolean

    ''' <summary>
    ''' 関節の動き3_肘関節
    ''' </summary>
    Public 関節の動き3_肘関節 As Boolean

    ''' <summary>
    ''' 関節の動き4_股関節
    ''' </summary>
    Public 関節の動き4_股関節 As Boolean

    ''' <summary>
    ''' 関節の動き5_膝関節
    ''' </summary>
    Public 関節の動き5_膝関節 As Boolean

    ''' <summary>
    ''' 関節の動き6_足関節
    ''' </summary>
    Public 関節の動き6_足関節 As Boolean

    ''' <summary>
    ''' 関節の動き7_その他
    ''' </summary>
    Public 関節の動き7_その他 As Boolean

    ''' <summary>
    ''' Returns a fresh instance of this same class, so interface code can create the related record
    ''' without knowing its concrete type. The new object goes through the parameterless constructor
    ''' and is therefore bound to the default table name.
    ''' </summary>
    Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        Return New cデータ_ガイドラインN0601_基本動作
    End Function

    ''' <summary>
    ''' Copies the user key, name and registration sequence number from the parent, so the new
    ''' record is linked to the same user and registration as its parent guideline record.
    ''' </summary>
    Public Sub SetParamaterTo関連データAt新規作成時(ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時
        ' The parent must be a cデータ_ガイドライン00_基準. This assignment narrows from cデータ_基本 and fails at
        ' run time for any other type. A Nothing parent fails on the member reads below.
        Dim Parent作成対象 As cデータ_ガイドライン00_基準 = ParentData
        FK_利用者 = Parent作成対象.FK_利用者
        氏名 = Parent作成対象.氏名
        登録seq番号 = Parent作成対象.登録seq番号
    End Sub

    ''' <summary>
    ''' Returns the run-time type from GetType rather than a fixed type, so a subclass would report
    ''' its own type.
    ''' </summary>
    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' Parameterless constructor used by Createデータインスタンス. It passes no item list and binds the
    ''' record to this section's table name.
    ''' </summary>
    Sub New()
        Me.New(Nothing, "T_アセスメント_ガイドライン0601_基本動作")
    End Sub

    ''' <summary>
    ''' Lets callers supply an item list and a table name directly; both are handed unchanged to the
    ''' base class.
    ''' </summary>
    Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
    End Sub

    ''' <summary>
    ''' pdList is ByRef and is replaced with a new list, so whatever list the caller passed in is
    ''' dropped from the caller's variable. The finished list is appended to
    ''' m印刷処理.PrintDataListOfList at the end, so each call adds one more list there. All coordinates
    ''' below are absolute values within this list.
    ''' </summary>
    Public Overrides Sub Printガイドライン(ByRef pdList As List(Of c印刷_Cell), printWidth As Short, grayColor As System.Drawing.Color, arg基準データ As cデータ_ガイドライン00_基準, argデータ_認定調査 As cデータ_利用者情報_認定調査票)

        pdList = New List(Of c印刷_Cell)

        ' First cell is a framed 150x50 block filled black at the origin. The next cell draws a
        ' white bold "6" over it, starting at left 100.
        Dim pd As New c印刷_Cell
        pdList.Add(pd)

        With pd
            .NoFrame = False
            .BackColor = Color.Black
            .left = 0
            .top = 0
            .height = 50
            .width = 150
        End With

        pd = New c印刷_Cell
        pdList.Add(pd)

        With pd
            .Text1 = "6"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .FontColor = Color.White
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .left = 100
            .top = 0
            .height = 50
            .width = 150
        End With

        ' Section title cell. With height 0 and bottom alignment, its position is set by top 48
        ' alone.
        pd = New c印刷_Cell
        pdList.Add(pd)

        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .Text1 = "本人の基本動作等の状況と援助内容の詳細"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.下寄せ
            .NoFrame = True
            .left = 150
            .top = 48
            .height = 0
        End With

        ' Sub-heading for 6-①, placed at top 250 and spanning width 800.
        pd = New c印刷_Cell
        pdList.Add(pd)

        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "●６-①基本（身体機能・起居）動作"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ
            .NoFrame = True
            .left = 0
            .top = 250
            .height = 50
            .width = 800
        End With

        ' Digit strings for the multi-select items. Each checked option appends its 1-based
        ' position: 麻痺 with 左上肢 and 右下肢 checked gives "25", and nothing checked gives "".
        Dim 整形_麻痺 As String = ""
        Dim 整形_拘縮 As String = ""
        Dim 整形_関節 As String = ""

        Dim tmp_起居 As cPrint要介護認定項目欄

        ' The array order fixes the digit each option yields, so reordering these entries changes
        ' the printed codes. 麻痺 and 拘縮 come from the certification survey, while 関節 uses this
        ' record's own flags.
        Dim 麻痺 As Boolean() = New Boolean() _
        {argデータ_認定調査.K1_1_麻痺_1_ない, argデータ_認定調査.K1_1_麻痺_2_左上肢,
         argデータ_認定調査.K1_1_麻痺_3_右上肢, argデータ_認定調査.K1_1_麻痺_4_左下肢,
         argデータ_認定調査.K1_1_麻痺_5_右下肢, argデータ_認定調査.K1_1_麻痺_6_その他}

        Dim 拘縮 As Boolean() = New Boolean() _
        {argデータ_認定調査.K1_2_拘縮_1_ない, argデータ_認定調査.K1_2_拘縮_2_肩関節,
         argデータ_認定調査.K1_2_拘縮_3_股関節, argデータ_認定調査.K1_2_拘縮_4_膝関節,
         argデータ_認定調査.K1_2_拘縮_5_その他}

        Dim 関節 As Boolean() = New Boolean() _
        {関節の動き1_ない, 関節の動き2_肩関節, 関節の動き3_肘関節, 関節の動き4_股関節,
         関節の動き5_膝関節, 関節の動き6_足関節, 関節の動き7_その他}

        Dim 起居 As New List(Of cPrint要介護認定項目欄)

        ' Concatenating (i + 1) turns the Integer into text. No array has more than 7 entries, so
        ' every option yields a single digit and the strings stay unambiguous.
        For i As Integer = 0 To 麻痺.Length - 1 Step 1
            If 麻痺(i) = True Then
                整形_麻痺 = 整形_麻痺 & (i + 1)
            End If
        Next

        For i As Integer = 0 To 拘縮.Length - 1 Step 1
            If 拘縮(i) = True Then
                整形_拘縮 = 整形_拘縮 & (i + 1)
            End If
        Next

        For i As Integer = 0 To 関節.Length - 1 Step 1
            If 関節(i) = True Then
                整形_関節 = 整形_関節 & (i + 1)
            End If
        Next

        ' Fourteen rows, 1-1 to 1-14, in print order. For the three multi-select rows the last
        ' argument equals the length of the array behind the digit string (6, 5 and 7); the other
        ' rows pass survey values straight through.
        tmp_起居 = New cPrint要介護認定項目欄("1-1", "麻痺等（複数可）", 整形_麻痺, 6)
        起居.Add(tmp_起居)
        tmp_起居 = New cPrint要介護認定項目欄("1-2", "拘縮（複数可）", 整形_拘縮, 5)
        起居.Add(tmp_起居)
        tmp_起居 = New cPrint要介護認定項目欄("1-3", "寝返り", argデータ_認定調査.K1_3_寝返り, 3)
        起居.Add(tmp_起居)
        tmp_起居 = New cPrint要介護認定項目欄("1-4", "起き上がり", argデータ_認定調査.K1_4_起きあがり, 3)
        起居.Add(tmp_起居)
        tmp_起居 = New cPrint要介護認定項目欄("1-5", "座位保持", argデータ_認定調査.K1_5_座位保持, 4)
        起居.Add(tmp_起居)
        tmp_起居 = New cPrint要介護認定項目欄("1-6", "両足での立位保持", argデータ_認定調査.K1_6_両足での立位, 3)
        起居.Add(tmp_起居)
        tmp_起居 = New cPrint要介護認定項目欄("1-7", "歩行", argデータ_認定調査.K1_7_歩行, 3)
        起居.Add(tmp_起居)
        tmp_起居 = New cPrint要介護認定項目欄("1-8", "立ち上がり", argデータ_認定調査.K1_8_立ち上がり, 3)
        起居.Add(tmp_起居)
        tmp_起居 = New cPrint要介護認定項目欄("1-9", "片足での立位保持", argデータ_認定調査.K1_9_片足での立位, 3)
        起居.Add(tmp_起居)
        tmp_起居 = New cPrint要介護認定項目欄("1-10", "洗身", argデータ_認定調査.K1_10_洗身, 4)
        起居.Add(tmp_起居)
        tmp_起居 = New cPrint要介護認定項目欄("1-11", "つめ切り", argデータ_認定調査.K1_11_つめ切り, 3)
        起居.Add(tmp_起居)
        tmp_起居 = New cPrint要介護認定項目欄("1-12", "視力", argデータ_認定調査.K1_12_視力, 5)
        起居.Add(tmp_起居)
        tmp_起居 = New cPrint要介護認定項目欄("1-13", "聴力", argデータ_認定調査.K1_13_聴力, 5)
        起居.Add(tmp_起居)
        tmp_起居 = New cPrint要介護認定項目欄("1-14", "関節の動き（複数可)", 整形_関節, 7)
        起居.Add(tmp_起居)


        ' Prints all fourteen rows in one call; the numeric arguments are layout values for that
        ' helper.
        Printガイドライン要介護認定項目欄(pdList, pd, 起居.ToArray, 90, 380, 230, 1, 0)


        ' Heading cell for the turning/rising table, copied to the right of whatever cell pd
        ' refers to after the call above.
        pd = pd.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右)

        With pd
            .Text1 = "体位変換・起居"
        End With

        ' Three line cells form a bracket beside the heading. The first is a 90-wide horizontal
        ' line, 45 down and 90 to the left. The second is 45 wide, a further 90 down. The third is
        ' a vertical line of height 90 at left+45 that joins the two.
        Dim pdTmp As c印刷_Cell = pd.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)

        With pdTmp
            .AttrLine = True
            .left = .left - 90
            .top = .top + 45
            .width = 90
            .height = 0
        End With

        pdTmp = pdTmp.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)

        With pdTmp
            .top = .top + 90
            .width = 45
        End With

        pdTmp = pdTmp.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)

        With pdTmp
            .top = .top - 90
            .left = .left + 45
            .height = 90
            .width = 0
        End With

        ' Both variables keep a reference to the heading cell, so later blocks can be placed from
        ' it even after pd moves on. pd_t_Last anchors the rehabilitation box, and pd_t_Third
        ' anchors the notes and the later categories.
        Dim pd_t_Third As c印刷_Cell = pd
        Dim pd_t_Last As c印刷_Cell = pd

        ' td is the bottom edge of the heading cell. Each column leader below runs down to this y,
        ' and later blocks are placed from it.
        Dim td As Integer = pd.height + pd.top

        ' Two-row table. Each row is a label followed by family, service, wish and need-assist
        ' values, in that column order. The string pair is the side reference label. The final 0
        ' sits where the bathing call passes td.
        Printガイドライン要援助目欄(pdList, pd, 120, {"6-①1-1,", "1-2関係"}, {{"体位変換介助", P1_体位変換_家族, P1_体位変換_サービス, P1_体位変換_希望, P1_体位変換_要援助},
                    {"起居介助", P2_起居介助_家族, P2_起居介助_サービス, P2_起居介助_希望, P2_起居介助_要援助}}, 0)

        ' Column legends above the table. Each text cell is shifted from the previous one. A
        ' horizontal leader 30 below its top, plus a vertical leader from there down to td, ties
        ' it to its column.
        pd = pd.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)

        With pd
            .NoFrame = True
            .top = .top - 100
            .left = .left - 40
            .Fontsize = 7
            .Text1 = "現在、家族が実施して"
            .Text2 = "いる場合は○"
            .Text3 = "時々実施の場合は△"
            .width = 270
        End With

        Dim w As c印刷_Cell = pd.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右)

        ' Horizontal leader, 80 wide, starting 30 below the legend's top.
        With w
            .NoFrame = True
            .AttrLine = True
            .height = 0
            .top = .top + 30
            .width = 80
        End With


        ' Vertical leader. Its height of td - top makes it end exactly at td, whatever the
        ' legend's offset.
        w = w.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右)

        With w
            .height = td - .top
            .width = 0
        End With


        ' Second legend, moved up 50 and right 200 from the first. Its leader starts 50 to its
        ' left and is 40 wide.
        pd = pd.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右)

        With pd
            .top = .top - 50
            .left = .left + 200
            .Text1 = "現在、在宅サービスなどで実施している"
            .Text2 = "場合○"
        End With

        w = pd.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)

        With w
            .NoFrame = True
            .AttrLine = True
            .height = 0
            .top = .top + 30
            .left = .left - 50
            .width = 40
        End With


        w = w.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)

        With w
            .height = td - .top
            .width = 0
        End With

        ' Third and fourth legends each step down 60, moving left 140 and 180 respectively. Their
        ' leaders follow the same 30-down, 50-left pattern.
        pd = pd.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右)

        With pd
            .top = .top + 60
            .left = .left - 140
            .Text1 = "本人・家族がサービス実施を希望する"
            .Text2 = "場合○"
        End With


        w = pd.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)

        With w
            .NoFrame = True
            .AttrLine = True
            .height = 0
            .top = .top + 30
            .left = .left - 50
            .width = 40
        End With


        w = w.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)


        With w
            .height = td - .top
            .width = 0
        End With


        pd = pd.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右)

        With pd
            .top = .top + 60
            .left = .left - 180
            ' ●, ○ and ◎ here are legend text only. The marks printed in the table come from the
            ' P*_要援助 fields as stored.
            .Text1 = "要援助と判断される場合に●"
            .Text2 = "計画した場合に○"
            .Text3 = "両方当てはまる場合に◎"
        End With

        w = pd.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)


        With w
            .NoFrame = True
            .AttrLine = True
            .height = 0
            .top = .top + 30
            .left = .left - 50
            .width = 40
        End With


        w = w.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)

        With w
            .height = td - .top
            .width = 0
        End With

        ' Rehabilitation box. The label cell is 250x40, placed 90 below and 750 right of the
        ' heading anchor. It gets its own bracket, like the heading's but 70 and 35 wide.
        pd_t_Last = pd_t_Last.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)

        With pd_t_Last
            .NoFrame = False
            .Fontsize = 8
            .Text1 = "リハビリの必要性"
            .width = 250
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ
            .top = .top + 90
            .left = .left + 750
            .height = 40
        End With

        pdTmp = pd_t_Last.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)

        With pdTmp
            .AttrLine = True
            .left = .left - 70
            .top = .top + 20
            .width = 70
            .height = 0
        End With


        pdTmp = pdTmp.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)

        With pdTmp
            .top = .top + 90
            .width = 35
        End With


        pdTmp = pdTmp.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)

        With pdTmp
            .top = .top - 90
            .left = .left + 35
            .height = 90
            .width = 0
        End With

        ' A same-position copy with FrameBold 5 and height 120 draws a heavy outer frame around
        ' the label and the two option rows below it.
        Dim pdTmp2 As c印刷_Cell = pd_t_Last.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)

        pdTmp2.FrameBold = 5

        With pdTmp2
            .height = 120
        End With


        ' Option rows. A box shows ■ only when リハビリの必要性 equals "あり" or "なし" exactly, so any other
        ' value, including empty, leaves both boxes empty.
        pd_t_Last = pd_t_Last.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)

        With pd_t_Last
            .left = .left + 20
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True

            If リハビリの必要性 = "あり" Then
                .Text1 = "■"
            Else
                .Text1 = "□"
            End If

            .Text1 += "あり→P9"
        End With

        pd_t_Last = pd_t_Last.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)

        With pd_t_Last
            If リハビリの必要性 = "なし" Then
                .Text1 = "■"
            Else
                .Text1 = "□"
            End If

            .Text1 += "なし"
        End With

        ' Turning/rising notes go 300 below the heading anchor, with td passed as the last
        ' argument.
        pd_t_Third = pd_t_Third.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)

        With pd_t_Third
            .top += 300
        End With

        Printガイドライン特記(pdList, pd_t_Third, 特記_体位変換, 10, 32, 400, 1000, td)

        ' Bathing category. The next copy is moved to td + 55 and relabelled, so its position
        ' follows td at this point rather than the height of the notes.
        pd_t_Third = pd_t_Third.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)


        '======================================================================
        '			新たにカテゴリを追加。
        '======================================================================
        With pd_t_Third
            .top = td + 55
            .Text1 = "入浴"
        End With
        pdTmp = pd_t_Third.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
        With pdTmp
            .AttrLine = True
            .left = .left - 90
            .top = .top + 45
            .width = 90
            .height = 0
        End With

        ' Six bathing rows in the same five-value layout; the last label holds a vbCr between its
        ' two parts. Here td is passed where the first table passed 0.
        Printガイドライン要援助目欄(pdList,
                    pd_t_Third,
                    100,
                    {"6-①1-10,", "関係"},
                    {{"準備・後始末", P1_準備後始末_家族, P1_準備後始末_サービス, P1_準備後始末_希望, P1_準備後始末_要援助},
                    {"移乗移動介助", P2_移動移乗_家族, P2_移動移乗_サービス, P2_移動移乗_希望, P2_移動移乗_要援助},
                    {"洗身介助", P3_洗身介助_家族, P3_洗身介助_サービス, P3_洗身介助_希望, P3_洗身介助_要援助},
                    {"洗髪介助", P4_洗髪_家族, P4_洗髪_サービス, P4_洗髪_希望, P4_洗髪_要援助},
                    {"清拭・部分浴", P5_清拭部分浴_家族, P5_清拭部分浴_サービス, P5_清拭部分浴_希望, P5_清拭部分浴_要援助},
                    {"褥瘡・皮膚" & vbCr & "疾患の対応", P6_褥瘡_家族, P6_褥瘡_サービス, P6_褥瘡_希望, P6_褥瘡_要援助}}, td)

        '======================================================================
        '			現状・計画
        '======================================================================

        Dim 現状チェック As Boolean(,) = New Boolean(1, 1) {{False, False}, {False, False}}

        ' Row 0 is transfer and row 1 is body washing; column 0 is watch-only and column 1 is
        ' assistance. Current status must be exactly "見守りのみ" or "介助あり"; any other text leaves both
        ' columns False.
        If 移乗移動介助_現状 = "見守りのみ" Then
            現状チェック(0, 0) = True
        ElseIf 移乗移動介助_現状 = "介助あり" Then
            現状チェック(0, 1) = True
        End If

        If 洗身介助_現状 = "見守りのみ" Then
            現状チェック(1, 0) = True
        ElseIf 洗身介助_現状 = "介助あり" Then
            現状チェック(1, 1) = True
        End If

        Dim 計画チェック As Boolean(,) = New Boolean(1, 1) {{False, False}, {False, False}}

        ' Plan values use a different vocabulary, "見守り必要" or "介助必要", with the same row and column
        ' layout as the current-status array.
        If 移乗移動介助_計画 = "見守り必要" Then
            計画チェック(0, 0) = True
        ElseIf 移乗移動介助_計画 = "介助必要" Then
            計画チェック(0, 1) = True
        End If

        If 洗身介助_計画 = "見守り必要" Then
            計画チェック(1, 0) = True
        ElseIf 洗身介助_計画 = "介助必要" Then
            計画チェック(1, 1) = True
        End If

        ' Anchor for the current/plan block, 20 below and 680 right of the bathing cell.
        pdTmp = pd_t_Third.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)

        With pdTmp
            .top = .top + 20
            .left = .left + 680
        End With

        ' {2, 2} gives two choices per row. This matches the two label pairs and the second
        ' dimension of both check arrays.
        Printガイドライン現状_計画(pdList,
                        pdTmp,
                        {"2)移乗移動介助", "3)洗身介助"},
                        {2, 2},
                        {{"見守り", "介助"}, {"見守り", "介助"}},
                        現状チェック, 計画チェック, 160, td)

        ' Connector lines off the current/plan block. They are an 80-wide horizontal at top+130, a
        ' 40-wide one 90 lower, a 45-high vertical copied to its right, and a 40-wide horizontal
        ' below that.
        Dim pdTmp4 As c印刷_Cell = pdTmp.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)

        With pdTmp4
            .AttrLine = True
            .left = .left - 80
            .top = .top + 130
            .width = 80
            .height = 0
        End With


        Dim pdTmp5 As c印刷_Cell = pdTmp4.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)

        With pdTmp5
            .top = .top + 90
            .width = 40
        End With


        Dim pdTmp6 As c印刷_Cell = pdTmp5.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右)

        With pdTmp6
            .height = 45
            .width = 0
        End With


        Dim pdTmp7 As c印刷_Cell = pdTmp6.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)

        With pdTmp7
            .width = 40
            .height = 0
        End With

        ' Bathing notes and communication notes both start at td + 20, so each depends on td's
        ' value when its call is made.
        pd_t_Third = pd_t_Third.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)

        pd_t_Third.top = td + 20

        Printガイドライン特記(pdList, pd_t_Third, 特記_入浴, 10, 32, 400, 1000, td)

        pd_t_Third = pd_t_Third.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)

        pd_t_Third.top = td + 20

        ' Keeps the communication notes cell before the call, so the block frame below can be
        ' built from it.
        pdTmp = pd_t_Third

        Printガイドライン特記(pdList, pd_t_Third, 特記_コミュニケーション, 10, 32, 400, 1000, td)

        ' Frame for the communication block: 740 wide from left 0 and 385 high, sharing the notes
        ' cell's top.
        pd = pdTmp.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)

        With pd
            .width = 740
            .left = 0
            .NoFrame = False
            .height = 385
        End With

        pd = pd.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)

        With pd
            .Fontsize = 7
            .NoFrame = True
            .Text1 = "<コミュニケーションの状況・方法（6-①1-12,1-13関係）>"
            .height = 50
        End With


        ' Short 60-wide horizontal line, placed right of the block heading and 150 below its top.
        Dim pdTmp9 As c印刷_Cell = pd.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右)

        With pdTmp9
            .AttrLine = True
            .top = .top + 150
            .width = 60
            .height = 0
        End With


        ' Sub-items ア to エ each step down from the previous label. Each option row starts below
        ' its label, indented 40, and the later options are copied to the right.
        pd = pd.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)

        With pd
            .height = 40
            .Fontsize = 8
            .Text1 = "ア．視聴覚"
        End With

        ' str and bl are parallel arrays, so index i pairs each label with its flag. The Select
        ' sets per-option widths of 200, 300 and 250.
        Dim str() As String = {"眼鏡使用", "コンタクト使用", "補聴器使用"}
        Dim bl() As Boolean = {視聴覚_眼鏡, 視聴覚_コンタクト使用, 視聴覚_補聴器使用}

        For i As Integer = 0 To 2 Step 1

            If i = 0 Then
                pdTmp = pd.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
            Else
                pdTmp = pdTmp.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右)
            End If

            With pdTmp

                If bl(i) Then
                    .Text1 = "■"
                Else
                    .Text1 = "□"
                End If

                .Text1 += str(i)
                Select Case i
                    Case 0
                        .left = .left + 40
                        .width = 200
                    Case 1
                        .width = 300
                    Case 2
                        .width = 250
                End Select

            End With
        Next

        pd = pd.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)

        With pd
            .top = .top + 40
            .Text1 = "イ．電話"
        End With

        str = {"あり", "なし"}

        ' 電話 is compared with the option text, so at most one box is checked, and a value other
        ' than "あり" or "なし" checks none.
        For i As Integer = 0 To 1 Step 1

            If i = 0 Then
                w = pd.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
            Else
                w = w.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右)
            End If

            With w

                If 電話 = str(i) Then
                    .Text1 = "■"
                Else
                    .Text1 = "□"
                End If

                .Text1 += str(i)

                Select Case i
                    Case 0
                        .left = .left + 40
                        .width = 150
                    Case 1
                        .width = 150
                End Select
            End With
        Next


        pd = pd.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)

        With pd
            .top = .top + 40
            .Text1 = "ウ．言語障害"
        End With

        str = {"あり", "なし"}

        For i As Integer = 0 To 1 Step 1

            If i = 0 Then
                ' pd_t_Third is reused here as the row cursor. The first option is 500 wide so the
                ' bracketed detail fits on the same row.
                pd_t_Third = pd.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
            Else
                pd_t_Third = pd_t_Third.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右)
            End If

            With pd_t_Third
                If 言語障害 = str(i) Then
                    .Text1 = "■"
                Else
                    .Text1 = "□"
                End If

                .Text1 += str(i)
                Select Case i
                    Case 0
                        .left = .left + 40
                        .width = 500
                    Case 1
                        .width = 150
                End Select

            End With

            ' Only after the "あり" option: a bracket made of 22 spaces is placed at +100, and
            ' 言語障害_内容 is overlaid 40 further right inside it. The detail prints whether or not あり
            ' is checked.
            If i = 0 Then
                Dim pdTmpString As c印刷_Cell = pd_t_Third.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)

                With pdTmpString
                    .left = .left + 100
                    .Text1 = "（" & Space(22) & "）"
                End With


                pdTmpString = pdTmpString.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)

                With pdTmpString
                    .left = .left + 40
                    .Text1 = 言語障害_内容
                End With
            End If
        Next

        pd = pd.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)

        With pd
            .top = .top + 40
            .Text1 = "エ．コミュニケーション支援機器の使用"
        End With

        str = {"あり", "なし"}

        ' Same layout as 言語障害, with 支援機器_内容 as the bracketed detail.
        For i As Integer = 0 To 1 Step 1

            If i = 0 Then
                pd_t_Third = pd.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
            Else
                pd_t_Third = pd_t_Third.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右)
            End If

            With pd_t_Third
                If 支援機器の使用 = str(i) Then
                    .Text1 = "■"
                Else
                    .Text1 = "□"
                End If

                .Text1 += str(i)
                Select Case i
                    Case 0
                        .left = .left + 40
                        .width = 500
                    Case 1
                        .width = 150
                End Select
            End With

            If i = 0 Then
                Dim pdTmpString As c印刷_Cell = pd_t_Third.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)

                With pdTmpString
                    .left = .left + 100
                    .Text1 = "（" & Space(22) & "）"
                End With


                pdTmpString = pdTmpString.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.同位置)

                With pdTmpString
                    .left = .left + 40
                    .Text1 = 支援機器_内容
                End With
            End If
        Next

        ' Registers this section's cells for printing, using the list created at the top of this
        ' call.
        m印刷処理.PrintDataListOfList.Add(pdList)
    End Sub
End Class
