' Builds the schedule screen's form and the runtime state behind it. The fields hold the record
' filter and sort text, time-band colours, the service-type code tables, billing-calculation
' objects and view flags. The constructor creates the form and pairs each service-type button with
' its unit-count label and code by array position. It lays these out according to the licensed
' editions and the running mode, then adds controls created in code: a staff combo, check boxes,
' guide-line pictures and group boxes whose labels copy text and positions from designer labels.
' Last, it wires handlers, publishes the form to Run, creates the data object and picks the first
' view from Run.PageNo, all inside a wait-cursor scope.
Imports FCLib

Partial Public Class c予定管理_スケジュール画面
    Inherits c画面_基本

#Region "フィールド"

    ''' <summary>
    ''' Starts empty. It holds an office key as text.
    ''' </summary>
    Private m提供票_指定表示優先事業所_FK_事業所 As String = ""
    Private mChk計画書Value As Boolean = False
    Private mChkプランまたは実績Value As Boolean = False


    ''' <summary>
    ''' Filter template. Formatting it with a user key in place of {0} puts the key inside single
    ''' quotes as it stands, so key 123 gives [FK_利用者] = '123'.
    ''' </summary>
    Private mFindStr As String = "[FK_利用者] = '{0}'"
    ''' <summary>
    ''' The four key fields all start as empty strings.
    ''' </summary>
    Private mKey1 As String = ""
    Private mKey2 As String = ""
    Private mKey3 As String = ""
    Private mKey4 As String = ""
    ''' <summary>
    ''' Sort clause: the newest validity start comes first, and among equal starts the later end
    ''' comes first.
    ''' </summary>
    Private mOrderStr As String = "Order By [表示_有効期間_開始] desc, [表示_有効期間_終了] desc"

    ''' <summary>
    ''' Each time band has a light and a dark shade that differ only slightly, e.g. daytime
    ''' 232,235,207 against 241,242,214. In the deep-night pair the dark shade is the lower of the
    ''' two.
    ''' </summary>
    Public Color_日中_明色 As Color = System.Drawing.Color.FromArgb(232, 235, 207)
    Public Color_日中_暗色 As Color = System.Drawing.Color.FromArgb(241, 242, 214)

    Public Color_夜朝_明色 As Color = System.Drawing.Color.FromArgb(201, 234, 207)
    Public Color_夜朝_暗色 As Color = System.Drawing.Color.FromArgb(210, 241, 214)

    Public Color_深夜_明色 As Color = System.Drawing.Color.FromArgb(133, 180, 242)
    Public Color_深夜_暗色 As Color = System.Drawing.Color.FromArgb(114, 170, 242)

    ''' <summary>
    ''' One border colour shared by all time bands.
    ''' </summary>
    Public Color_時間帯_枠色 As Color = System.Drawing.Color.FromArgb(209, 210, 179)

    Private mサービス種類 As String = ""
    ''' <summary>
    ''' Care-side service-type codes, one per button in the constructor's btnList and in the same
    ''' order, so entry i is the code of button i. Index 16 is 99 for btn種類_99, and indices 17 to 21
    ''' all hold 73 for the five 73_xx buttons. When the 複合型 edition is licensed, the constructor
    ''' appends one more 73, taking the length from 22 to 23.
    ''' </summary>
    Public mサービス種類居宅_List As String() = New String() {"11", _
                                                          "12", _
                                                          "13", _
                                                          "14", _
                                                          "15", _
                                                          "16", _
                                                          "17", _
                                                          "21", _
                                                          "22", _
                                                          "23", _
                                                          "38", _
                                                          "31", _
                                                          "71", _
                                                          "72", _
                                                          "76", _
                                                          "73", _
                                                          "99", _
                                                          "73", _
                                                          "73", _
                                                          "73", _
                                                          "73", _
                                                          "73"}
    ''' <summary>
    ''' Prevention-side counterpart, position for position: entry i pairs with care entry i (index 0
    ''' is 61 against 11, and 71, 76 and 99 appear in both). The 73_xx slots carry 75 here, and the
    ''' constructor's 複合型 append adds 73 to this list as well.
    ''' </summary>
    Public mサービス種類予防_List As String() = New String() {"61", _
                                                            "62", _
                                                            "63", _
                                                            "64", _
                                                            "65", _
                                                            "66", _
                                                            "67", _
                                                            "24", _
                                                            "25", _
                                                            "26", _
                                                            "39", _
                                                            "34", _
                                                            "71", _
                                                            "74", _
                                                            "76", _
                                                            "75", _
                                                            "99", _
                                                            "75", _
                                                            "75", _
                                                            "75", _
                                                            "75", _
                                                            "75"}

    ''' <summary>
    ''' The constructor overrides this from Run.PageNo. It stays 提供票 when none of the branches there
    ''' match.
    ''' </summary>
    Protected mView表示形式 As en.View表示形式 = en.View表示形式.提供票

    ''' <summary>
    ''' Hour values for the weekly and monthly views, 7 and 6.
    ''' </summary>
    Protected mView週間_Top時間 As Integer = 7
    Protected mView月間_Top時間 As Integer = 6

    Protected mフォーカス日付 As Integer = 0
    ''' <summary>
    ''' Public, so other code can read or fill the month list.
    ''' </summary>
    Public mCmb対象年月リスト As New List(Of c請求_月単位情報)
    Public mList日常生活 As New List(Of cComboData)

    Private mIsNeedRefreshView As Boolean = True

    Private mSelected利用者Key As String = ""


    ''' <summary>
    ''' Plan confirmation starts as 業界推奨.
    ''' </summary>
    Public mプランの確定方法 As en.プランの確定方法 = en.プランの確定方法.業界推奨


#Region "  単位数情報用_画面オブジェクト内容    "
    ''' <summary>
    ''' Created with the field and placed by the constructor into the 提供票-view burden group: 負担割合 at
    ''' (197,0) with size 155x15.
    ''' </summary>
    Private mlbl負担割合 As New Label
    ''' <summary>
    ''' Placed at (71,0) with size 124x13 in the same burden group.
    ''' </summary>
    Private mlbl空白 As New Label

#End Region

#Region "  請求計算用オブジェクト   "
    ''' <summary>
    ''' Both recalculation flags start True, so plan and actual figures both start out marked as
    ''' needing a billing calculation.
    ''' </summary>
    Dim mIsNeed請求計算_プラン As Boolean = True
    Dim mIsNeed請求計算_実績 As Boolean = True

    ''' <summary>
    ''' Care-insurance billing info, built in the 利用提供票別表_方式 mode. WithEvents lets this class handle
    ''' the events it raises.
    ''' </summary>
    Private WithEvents m請求計算情報 As New c請求_利用者情報(en.請求計算方式.利用提供票別表_方式)

    ''' <summary>
    ''' Medical-insurance billing counterpart, created together with the instance.
    ''' </summary>
    Private m請求計算情報_医療 As New c医療_請求_利用者情報

    ''' <summary>
    ''' Integer-valued collection created once, with True passed to its constructor.
    ''' </summary>
    Dim mサービス種類別単位数リスト As New _SS(Of Integer)(True)

#End Region


    ''' <summary>
    ''' The three flags start False.
    ''' </summary>
    Private mIsInit As Boolean = False

    Private mIsAdded_Focusイベント As Boolean = False

    Private mIsAdded_cmb対象年月 As Boolean = False

    ''' <summary>
    ''' Care-insurance amounts in yen, split into insurer, public-funding and user shares. They
    ''' start at 0, matching the "0 円" texts the constructor puts on the amount labels.
    ''' </summary>
    Private m金額_保険負担分_介護 As Int32 = 0
    Private m金額_公費負担分_介護 As Int32 = 0
    Private m金額_利用者負担分_介護 As Int32 = 0


    ''' <summary>
    ''' Starts False.
    ''' </summary>
    Private mIs画面切替え直前 As Boolean = False


#Region "看護小規模多機能型居宅介護"

#End Region



#End Region

#Region "コンストラクタ"

    ''' <summary>
    ''' Builds the whole screen in one pass. Order matters: the code tables and control arrays must
    ''' be grown before the pairing loop, designer label texts must be set before the 提供票-view
    ''' copies read them, every control must exist before CreateControlList and the data object are
    ''' made, and the initial view is chosen near the end.
    ''' </summary>
    Public Sub New()
        If IsClass生成済み Then IsClass生成済み = IsClass生成済み
        ' Set before the form is created.
        IsClass生成済み = True

        クライアントForm = New f予定管理_スケジュール_画面()
        ' Using calls Dispose on the wait-cursor object at End Using, including when an exception
        ' leaves the block. Everything below runs within that scope.
        Using waitCursor As New cWaitカーソル(クライアントForm, True)
            ' Two paid-service caches are created up front with False passed, one for each of the
            ' two cache classes.
            cデータ_登録_有料サービス.CreateCash(False)
            cデータ_登録_有料サービス_201910.CreateCash(False)

            With クライアントForm
                ' This order fixes the index of every service type. Position i must match
                ' mサービス種類居宅_List(i), mサービス種類予防_List(i) and lblList(i), so add or move buttons in
                ' all of them together.
                Dim btnList As Control() = New Control() {.btn種類_11, _
                                                          .btn種類_12, _
                                                          .btn種類_13, _
                                                          .btn種類_14, _
                                                          .btn種類_15, _
                                                          .btn種類_16, _
                                                          .btn種類_17, _
                                                          .btn種類_21, _
                                                          .btn種類_22, _
                                                          .btn種類_23, _
                                                          .btn種類_38, _
                                                          .btn種類_31, _
                                                          .btn種類_71, _
                                                          .btn種類_72, _
                                                          .btn種類_76, _
                                                          .btn種類_73, _
                                                          .btn種類_99, _
                                                          .btn種類_73_73, _
                                                          .btn種類_73_11, _
                                                          .btn種類_73_15, _
                                                          .btn種類_73_21, _
                                                          .btn種類_73_22}
                ' The 複合型 edition adds a 23rd slot. ReDim Preserve with an upper bound equal to
                ' the old length grows btnList from 22 to 23, and the new last element gets
                ' btn種類_73_13. Both code lists are grown to the same upper bound of 22 with 73 in
                ' the new slot, which keeps all arrays parallel.
                If fc_.Is複合型サービス版_認証済み Then
                    ReDim Preserve btnList(btnList.Length)
                    btnList(btnList.Length - 1) = .btn種類_73_13
                    ReDim Preserve mサービス種類居宅_List(btnList.Length - 1)
                    mサービス種類居宅_List(btnList.Length - 1) = "73"
                    ReDim Preserve mサービス種類予防_List(btnList.Length - 1)
                    mサービス種類予防_List(btnList.Length - 1) = "73"
                End If
                ' Sized from btnList with upper bound Length-1, so they hold 22 elements, or 23
                ' with 複合型.
                mサービス種類ボタンList = New MyButton(btnList.Length - 1) {}
                mサービス種類LabelList = New System.Windows.Forms.Label(btnList.Length - 1) {}

                ' Widened to 70 before the layout code below may move it.
                .lbl単位数_99.Width = 70

                ' Same order as btnList: label i shows the unit count for button i.
                Dim lblList As Control() = New Control() {.lbl単位数_11, _
                                                          .lbl単位数_12, _
                                                          .lbl単位数_13, _
                                                          .lbl単位数_14, _
                                                          .lbl単位数_15, _
                                                          .lbl単位数_16, _
                                                          .lbl単位数_17, _
                                                          .lbl単位数_21, _
                                                          .lbl単位数_22, _
                                                          .lbl単位数_23, _
                                                          .lbl単位数_38, _
                                                          .lbl単位数_31, _
                                                          .lbl単位数_71, _
                                                          .lbl単位数_72, _
                                                          .lbl単位数_76, _
                                                          .lbl単位数_73, _
                                                          .lbl単位数_99, _
                                                          .lbl単位数_73_73, _
                                                          .lbl単位数_73_11, _
                                                          .lbl単位数_73_15, _
                                                          .lbl単位数_73_21, _
                                                          .lbl単位数_73_22}
                ' Grown to btnList.Length - 1 as its upper bound, so it follows the already-grown
                ' btnList to 23 elements. That holds only because btnList was grown under the same
                ' condition above.
                If fc_.Is複合型サービス版_認証済み Then
                    ReDim Preserve lblList(btnList.Length - 1)
                    lblList(lblList.Length - 1) = .lbl単位数_73_13
                End If
                ' Every unit label starts blank until figures are calculated.
                For Each ctl As Control In lblList
                    ctl.Text = ""
                Next

                ' The loop bound comes from the care code list, so btnList and lblList must be at
                ' least that long or indexing fails. CType requires every btnList entry to be a
                ' MyButton.
                For i As Integer = 0 To mサービス種類居宅_List.Length - 1
                    mサービス種類ボタンList(i) = CType(btnList(i), MyButton)
                    mサービス種類LabelList(i) = CType(lblList(i), System.Windows.Forms.Label)
                Next

                ' Hiding 71, 72 and 76 frees 72's slot, which btn種類_73 takes next.
                .btn種類_71.Visible = False
                .btn種類_72.Visible = False
                .btn種類_76.Visible = False
                .btn種類_38._My文字列 = "(他)短期"
                With .btn種類_73
                    ._My文字列 = "地域密着"
                    .Left = クライアントForm.btn種類_72.Left
                End With

                ' Without the 小規模多機能 edition, 73's label moves to 72's label spot. Button 99 then
                ' sits 6 px right of 73's right edge, with its label aligned to the button.
                If Not FCLib.fc.Is小規模多機能版_認証済み Then
                    .lbl単位数_73.Left = .lbl単位数_72.Left
                    .btn種類_99.Left = .btn種類_73.Left + .btn種類_73.Width + 6
                    .lbl単位数_99.Left = .btn種類_99.Left
                End If

                ' With the edition, captions come from Get小規模多機能サービス名_略称, one call per 種別. The
                ' call uses code 73, or 77 when the 複合型 edition is also licensed.
                If FCLib.fc.Is小規模多機能版_認証済み Then
                    Dim サービス種類コード As Integer = 73
                    If fc_.Is複合型サービス版_認証済み Then サービス種類コード = 77
                    Dim 名称_未定義 As String = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(サービス種類コード, en.小規模多機能サービス種別.未定義, False)
                    Dim 名称_初期加算 As String = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(サービス種類コード, en.小規模多機能サービス種別.初期加算, False)
                    Dim 名称_訪問 As String = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(サービス種類コード, en.小規模多機能サービス種別.訪問, False)
                    Dim 名称_通所 As String = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(サービス種類コード, en.小規模多機能サービス種別.通所, False)
                    Dim 名称_宿泊 As String = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(サービス種類コード, en.小規模多機能サービス種別.宿泊, False)
                    Dim 名称_短期利用 As String = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(サービス種類コード, en.小規模多機能サービス種別.短期利用, False)

                    With .btn種類_73
                        ._My文字列 = 名称_未定義
                    End With
                    ' The other-company 73 button gets the opposite code of the pair: 73 when 複合型
                    ' is licensed, 77 otherwise.
                    .btn種類_他社_73._My文字列 = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(If(fc_.Is複合型サービス版_認証済み, 73, 77), en.小規模多機能サービス種別.未定義, False)

                    ' Layout cursors start at button 11's and label 11's left edges. Each placed
                    ' control advances a cursor by 11's width plus a gap, so every placed button
                    ' is spaced as if it had 11's width.
                    Dim btnLeft As Integer = .btn種類_11.Left
                    Dim lblLeft As Integer = .lbl単位数_11.Left

                    ' Every paired button and label is parked at x = -1000, off the form's visible
                    ' area. Only those placed explicitly below come back into view, so any left
                    ' alone stay out of sight even when Visible is True.
                    For Each btn As MyButton In mサービス種類ボタンList
                        btn.Left = -1000
                    Next
                    For Each lbl As System.Windows.Forms.Label In mサービス種類LabelList
                        lbl.Left = -1000
                    Next

                    ' 居宅支援 mode places 73 first with a 10 px gap after it, then the 73_xx series
                    ' with 4 px button gaps and 2 px label gaps. Example with button 11 at Left 20
                    ' and width 60: 73 lands at 20, 73_73 at 90, 73_11 at 154 and 73_15 at 218.
                    If FCLib.fc.Is居宅支援モード Then
                        .btn種類_73.Left = btnLeft
                        btnLeft += 10 + .btn種類_11.Width
                        .lbl単位数_73.Left = lblLeft
                        lblLeft += 10 + .lbl単位数_11.Width

                        .btn種類_73_73.Left = btnLeft
                        btnLeft += 4 + .btn種類_11.Width
                        .lbl単位数_73_73.Left = lblLeft
                        lblLeft += 2 + .lbl単位数_11.Width

                        .btn種類_73_11.Left = btnLeft
                        btnLeft += 4 + .btn種類_11.Width
                        .lbl単位数_73_11.Left = lblLeft
                        lblLeft += 2 + .lbl単位数_11.Width

                        .btn種類_73_15.Left = btnLeft
                        btnLeft += 4 + .btn種類_11.Width
                        .lbl単位数_73_15.Left = lblLeft
                        lblLeft += 2 + .lbl単位数_11.Width

                        .btn種類_73_21.Left = btnLeft
                        btnLeft += 4 + .btn種類_11.Width
                        .lbl単位数_73_21.Left = lblLeft
                        lblLeft += 2 + .lbl単位数_11.Width

                        .btn種類_73_22.Left = btnLeft
                        btnLeft += 4 + .btn種類_11.Width
                        .lbl単位数_73_22.Left = lblLeft
                        lblLeft += 2 + .lbl単位数_11.Width

                        ' 73_13 takes a slot here whether or not 複合型 is licensed. Its Visible is
                        ' set only in the licensed case further down.
                        .btn種類_73_13.Left = btnLeft
                        btnLeft += 4 + .btn種類_11.Width
                        .lbl単位数_73_13.Left = lblLeft
                        lblLeft += 2 + .lbl単位数_11.Width

                        ' The sub-buttons are pulled onto button 11's row and their labels onto
                        ' label 11's row, whatever their designer Top was.
                        .btn種類_73_73.Top = .btn種類_11.Top
                        .btn種類_73_11.Top = .btn種類_11.Top
                        .btn種類_73_15.Top = .btn種類_11.Top
                        .btn種類_73_21.Top = .btn種類_11.Top
                        .btn種類_73_13.Top = .btn種類_11.Top
                        .btn種類_73_22.Top = .btn種類_11.Top

                        .lbl単位数_73_73.Top = .lbl単位数_11.Top
                        .lbl単位数_73_11.Top = .lbl単位数_11.Top
                        .lbl単位数_73_15.Top = .lbl単位数_11.Top
                        .lbl単位数_73_21.Top = .lbl単位数_11.Top
                        .lbl単位数_73_13.Top = .lbl単位数_11.Top
                        .lbl単位数_73_22.Top = .lbl単位数_11.Top

                        .btn種類_73_73.Visible = True
                        .btn種類_73_11.Visible = True
                        .btn種類_73_15.Visible = True
                        .btn種類_73_21.Visible = True
                        .btn種類_73_22.Visible = True
                        ' Only with 複合型: 73_13 and its label are shown, and the standalone 13
                        ' button is hidden even though it is still positioned below.
                        If fc_.Is複合型サービス版_認証済み Then
                            .btn種類_73_13.Visible = True
                            .lbl単位数_73_13.Visible = True
                            .btn種類_13.Visible = False
                        End If

                        .lbl単位数_73_73.Visible = True
                        .lbl単位数_73_11.Visible = True
                        .lbl単位数_73_15.Visible = True
                        .lbl単位数_73_21.Visible = True
                        .lbl単位数_73_22.Visible = True

                        ' After the 73 series, 居宅支援 mode continues the row with 13, 14, 17, 31 and
                        ' then 99, using the same gaps. The other paired controls stay parked at
                        ' -1000.
                        .btn種類_13.Left = btnLeft
                        btnLeft += 4 + .btn種類_11.Width
                        .lbl単位数_13.Left = lblLeft
                        lblLeft += 2 + .lbl単位数_11.Width

                        .btn種類_14.Left = btnLeft
                        btnLeft += 4 + .btn種類_11.Width
                        .lbl単位数_14.Left = lblLeft
                        lblLeft += 2 + .lbl単位数_11.Width

                        .btn種類_17.Left = btnLeft
                        btnLeft += 4 + .btn種類_11.Width
                        .lbl単位数_17.Left = lblLeft
                        lblLeft += 2 + .lbl単位数_11.Width

                        .btn種類_31.Left = btnLeft
                        btnLeft += 4 + .btn種類_11.Width
                        .lbl単位数_31.Left = lblLeft
                        lblLeft += 2 + .lbl単位数_11.Width

                        .btn種類_99.Left = btnLeft
                        btnLeft += 4 + .btn種類_11.Width
                        .lbl単位数_99.Left = lblLeft
                        lblLeft += 2 + .lbl単位数_11.Width

                    ElseIf FCLib.fc.Isサービス提供モード Then
                        ' サービス提供 mode lays out the same 73 series with identical spacing. Only 99
                        ' follows it, so 13, 14, 17 and 31 remain at -1000 in this mode.
                        .btn種類_73.Left = btnLeft
                        btnLeft += 10 + .btn種類_11.Width
                        .lbl単位数_73.Left = lblLeft
                        lblLeft += 10 + .lbl単位数_11.Width

                        .btn種類_73_73.Left = btnLeft
                        btnLeft += 4 + .btn種類_11.Width
                        .lbl単位数_73_73.Left = lblLeft
                        lblLeft += 2 + .lbl単位数_11.Width

                        .btn種類_73_11.Left = btnLeft
                        btnLeft += 4 + .btn種類_11.Width
                        .lbl単位数_73_11.Left = lblLeft
                        lblLeft += 2 + .lbl単位数_11.Width

                        .btn種類_73_15.Left = btnLeft
                        btnLeft += 4 + .btn種類_11.Width
                        .lbl単位数_73_15.Left = lblLeft
                        lblLeft += 2 + .lbl単位数_11.Width

                        .btn種類_73_21.Left = btnLeft
                        btnLeft += 4 + .btn種類_11.Width
                        .lbl単位数_73_21.Left = lblLeft
                        lblLeft += 2 + .lbl単位数_11.Width

                        .btn種類_73_22.Left = btnLeft
                        btnLeft += 4 + .btn種類_11.Width
                        .lbl単位数_73_22.Left = lblLeft
                        lblLeft += 2 + .lbl単位数_11.Width

                        .btn種類_73_13.Left = btnLeft
                        btnLeft += 4 + .btn種類_11.Width
                        .lbl単位数_73_13.Left = lblLeft
                        lblLeft += 2 + .lbl単位数_11.Width

                        .btn種類_73_73.Top = .btn種類_11.Top
                        .btn種類_73_11.Top = .btn種類_11.Top
                        .btn種類_73_15.Top = .btn種類_11.Top
                        .btn種類_73_21.Top = .btn種類_11.Top
                        .btn種類_73_13.Top = .btn種類_11.Top
                        .btn種類_73_22.Top = .btn種類_11.Top

                        .lbl単位数_73_73.Top = .lbl単位数_11.Top
                        .lbl単位数_73_11.Top = .lbl単位数_11.Top
                        .lbl単位数_73_15.Top = .lbl単位数_11.Top
                        .lbl単位数_73_21.Top = .lbl単位数_11.Top
                        .lbl単位数_73_13.Top = .lbl単位数_11.Top
                        .lbl単位数_73_22.Top = .lbl単位数_11.Top

                        .btn種類_73_73.Visible = True
                        .btn種類_73_11.Visible = True
                        .btn種類_73_15.Visible = True
                        .btn種類_73_21.Visible = True
                        .btn種類_73_22.Visible = True
                        If fc_.Is複合型サービス版_認証済み Then
                            .btn種類_73_13.Visible = True
                            .lbl単位数_73_13.Visible = True
                            .btn種類_13.Visible = False
                        End If

                        .lbl単位数_73_73.Visible = True
                        .lbl単位数_73_11.Visible = True
                        .lbl単位数_73_15.Visible = True
                        .lbl単位数_73_21.Visible = True
                        .lbl単位数_73_22.Visible = True

                        ' 99 takes the slot after the last 73_xx entry. The cursors are not
                        ' advanced because nothing is placed after it.
                        .btn種類_99.Left = btnLeft
                        .lbl単位数_99.Left = lblLeft
                    End If

                    ' 複合型 gets its own captions, then four left edges are rotated so the row reads
                    ' 73_13, 73_15, 73_21, 73_22 after 73_11. 13 takes 15's old spot, 15 takes
                    ' 21's, 21 takes 22's and 22 takes 13's. The four values are copied first so
                    ' each move reads positions from before the swap.
                    If fc_.Is複合型サービス版_認証済み Then
                        .btn種類_73_73._My文字列 = 名称_初期加算
                        .btn種類_73_11._My文字列 = 名称_訪問
                        .btn種類_73_13._My文字列 = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(77, en.小規模多機能サービス種別.複合型サービス_訪問看護, False)
                        .btn種類_73_15._My文字列 = 名称_通所
                        .btn種類_73_21._My文字列 = 名称_宿泊
                        .btn種類_73_22._My文字列 = 名称_短期利用

                        Dim left_15 As Integer = .btn種類_73_15.Left
                        Dim left_21 As Integer = .btn種類_73_21.Left
                        Dim left_13 As Integer = .btn種類_73_13.Left
                        Dim left_22 As Integer = .btn種類_73_22.Left

                        .btn種類_73_13.Left = left_15
                        ' Each label's left is set to its button's new left, not to the label
                        ' cursor used above.
                        .lbl単位数_73_13.Left = .btn種類_73_13.Left
                        .btn種類_73_15.Left = left_21
                        .lbl単位数_73_15.Left = .btn種類_73_15.Left
                        .btn種類_73_21.Left = left_22
                        .lbl単位数_73_21.Left = .btn種類_73_21.Left
                        .btn種類_73_22.Left = left_13
                        .lbl単位数_73_22.Left = .btn種類_73_22.Left
                    End If
                Else
                    ' Without the 小規模多機能 edition, all six 73_xx buttons and their labels are
                    ' hidden.
                    .btn種類_73_73.Visible = False
                    .btn種類_73_11.Visible = False
                    .btn種類_73_15.Visible = False
                    .btn種類_73_21.Visible = False
                    .btn種類_73_13.Visible = False
                    .btn種類_73_22.Visible = False

                    .lbl単位数_73_73.Visible = False
                    .lbl単位数_73_11.Visible = False
                    .lbl単位数_73_15.Visible = False
                    .lbl単位数_73_21.Visible = False
                    .lbl単位数_73_13.Visible = False
                    .lbl単位数_73_22.Visible = False
                End If

                ' Check box created in code, 2 px above 計画書参照 and at 実績からプラン's left, then sent to
                ' the back and hidden. Its checked state comes from the same ini setting given to
                ' the 提供票 view, so the two agree at start.
                mChk実回数を表示 = New CheckBox()
                .Controls.Add(mChk実回数を表示)
                With mChk実回数を表示
                    .Top = クライアントForm.chk計画書参照.Top - 2
                    .Left = クライアントForm.btn実績からプラン.Left + 0
                    .Text = "実回数表示"
                    .Width = 90
                    .Checked = FCLib.PropIni.Is提供票画面の実績回数の表示
                    .SendToBack()
                    .Visible = False
                End With
                .PictureBox1.SendToBack()
                ' Moves up 16 px. The check box above reads only this button's Left, so it is
                ' unaffected.
                .btn実績からプラン.Top -= 16
                .Myビュー_提供票1.Is実回数の表示 = FCLib.PropIni.Is提供票画面の実績回数の表示

                ' The user panel is given the major number before it is refreshed.
                .My利用者パネル1._MyMajorNo = Run.MajorNo
                .My利用者パネル1.Refresh()

                ' Four guide-line pictures for the monthly view are created and added here with no
                ' size or position set yet.
                pic月間ビュー_青い横線_上段 = New PictureBox()
                .Controls.Add(pic月間ビュー_青い横線_上段)
                pic月間ビュー_青い横線_下段 = New PictureBox()
                .Controls.Add(pic月間ビュー_青い横線_下段)
                pic月間ビュー_青い横線_短期系と福祉用具の境界 = New PictureBox()
                .Controls.Add(pic月間ビュー_青い横線_短期系と福祉用具の境界)
                pic月間ビュー_青い縦線 = New PictureBox()
                .Controls.Add(pic月間ビュー_青い縦線)

                ' Drag preview picture with a hand cursor, added to the form.
                btnドラッグ中サービス種類 = New PictureBox()
                btnドラッグ中サービス種類.Cursor = Cursors.Hand
                .Controls.Add(btnドラッグ中サービス種類)

                ' Staff combo in a fixed font and list-only style. It sits 408 px left of 保存 and 3
                ' px above it, hidden and out of the tab order. Selection changes go to
                ' クライアントForm_担当者コンボClick.
                m担当者コンボ = New ComboBox()
                With m担当者コンボ
                    .Font = New Font("ＭＳ ゴシック", 9.0F, FontStyle.Regular)
                    .DropDownStyle = ComboBoxStyle.DropDownList
                    .Left = クライアントForm.btn保存.Left - 372 - 36
                    .Top = クライアントForm.btn保存.Top - 3
                    .Width = 115
                    .DropDownWidth = 220
                    .Height = 30
                    .Visible = False
                    .TabStop = False
                    .BringToFront()
                End With
                .Controls.Add(m担当者コンボ)
                AddHandler m担当者コンボ.SelectedIndexChanged, AddressOf クライアントForm_担当者コンボClick

                ' Four rows, index-aligned: row i has a 優先 button, a 制限給付 button, a 管理外超過 button
                ' and a check box created here.
                m優先ボタン_List = New MyButton() {.btn自費優先1, .btn自費優先2, .btn自費優先3, .btn自費優先4}
                m制限給付ボタン_List = New MyButton() {.btn制限給付1, .btn制限給付2, .btn制限給付3, .btn制限給付4}
                m管理外超過_総合事業定率定額ボタン_List = New MyButton() {.btn管理外超過_総合事業定率定額1, .btn管理外超過_総合事業定率定額2, .btn管理外超過_総合事業定率定額3, .btn管理外超過_総合事業定率定額4}
                m実施チェックボックス_List = New CheckBox() {New CheckBox(), New CheckBox(), New CheckBox(), New CheckBox()}

                ' Each check box is 16x16 at x 166, takes row i's 優先 button top, and joins the
                ' parent of the first 優先 button, so all four share that container. The header and
                ' visibility changes inside give the same result on every pass.
                For i As Integer = 0 To m実施チェックボックス_List.Length - 1
                    With m実施チェックボックス_List(i)
                        .Top = m優先ボタン_List(i).Top
                        .Width = 16
                        .Height = 16
                        .Left = 166
                        m優先ボタン_List(0).Parent.Controls.Add(m実施チェックボックス_List(i))
                        ' In サービス提供 mode with plan data the column header reads 受取ﾁｪｯｸ. A 居宅支援
                        ' plan instead hides the boxes and that header and shows 事業所別単位数_計画分.
                        If FCLib.fc.Isサービス提供モード AndAlso Isプラン Then クライアントForm.lbl実施ﾁｪｯｸ.Text = "受取ﾁｪｯｸ"
                        If FCLib.fc.Is居宅支援モード AndAlso Isプラン Then
                            .Visible = False
                            クライアントForm.lbl実施ﾁｪｯｸ.Visible = False
                            クライアントForm.lbl事業所別単位数_計画分.Visible = True
                        End If
                        If Isプラン Then クライアントForm.Label10.Visible = False
                    End With
                Next

                ' These four buttons start hidden on every screen built here.
                .btnプランの一括削除.Visible = False
                .btn印刷.Visible = False
                .btn保存.Visible = False
                .btn自費優先順位のクリア.Visible = False

                ' In 計画 mode with plan data, the 提供票 button caption changes.
                If Is計画モード AndAlso Isプラン Then .btn表示形式_提供票._My文字列 = "利用票形式設定"

                ' Headings default to 予定分, and 実績 screens override both.
                .lbl単位数情報_利用分.Text = "予定分"
                .Label10.Text = "予定分"
                If Is実績 Then
                    .lbl単位数情報_利用分.Text = "実績分"
                    .Label10.Text = "実績分"
                End If

                ' Placeholder texts are set before any calculation. The 提供票-view labels created
                ' below copy these texts, so these lines must run first.
                .単位数_利用分.Text = "0 単位"
                .単位数_限度額.Text = "単位"
                .金額_保険分.Text = "0 円"
                .金額_公費分.Text = "0 円"
                .金額_利用者負担分.Text = "0 円"
                .日数_前月末までの連続利用分.Text = "0 日"
                .日数_当月初からの連続利用分.Text = "0 日"
                .日数_継続利用分.Text = "0 日"
                .Label4.Text = ""
                .Label13.Text = ""
                .Label19.Text = ""

                ' A second set of group boxes for the 提供票 view. Each copies text and colour from
                ' its designer group, and its labels copy text and position from designer labels,
                ' so moving a designer label moves its copy. This group sits at (30,488) with the
                ' designer group's size.
                mGrp提供票View_単位数情報 = New GroupBox()
                .Controls.Add(mGrp提供票View_単位数情報)
                mGrp提供票View_単位数情報.Size = New Size(.grp単位数情報.Width, .grp単位数情報.Height)
                mGrp提供票View_単位数情報.Location = New Point(30, 488)
                mGrp提供票View_単位数情報.Text = .grp単位数情報.Text
                mGrp提供票View_単位数情報.ForeColor = .grp単位数情報.ForeColor
                mGrp提供票View_単位数情報.BringToFront()

                ' Burden copy, 400x52, at x 264 on the same top as the unit group.
                mGrp提供票View_負担額情報 = New GroupBox()
                .Controls.Add(mGrp提供票View_負担額情報)
                mGrp提供票View_負担額情報.Size = New Size(400, 52)
                mGrp提供票View_負担額情報.Location = New Point(264, mGrp提供票View_単位数情報.Top)
                mGrp提供票View_負担額情報.Text = .grp負担額情報.Text
                mGrp提供票View_負担額情報.ForeColor = .grp負担額情報.ForeColor
                mGrp提供票View_負担額情報.BringToFront()

                mlbl負担割合.Location = New Point(197, 0)
                mlbl負担割合.Size = New Size(155, 15)
                mlbl負担割合.ForeColor = Color.Black
                mGrp提供票View_負担額情報.Controls.Add(mlbl負担割合)

                mlbl空白.Location = New Point(71, 0)
                mlbl空白.Size = New Size(124, 13)
                mGrp提供票View_負担額情報.Controls.Add(mlbl空白)

                ' Its right edge lines up with base事業所別_単位数's right edge: x = that control's Left
                ' + Width - 300.
                mGrp提供票View_ショート日数 = New GroupBox()
                .Controls.Add(mGrp提供票View_ショート日数)
                mGrp提供票View_ショート日数.Size = New Size(300, mGrp提供票View_負担額情報.Height)
                mGrp提供票View_ショート日数.Location = New Point(.base事業所別_単位数.Left + .base事業所別_単位数.Width - mGrp提供票View_ショート日数.Width, mGrp提供票View_単位数情報.Top)
                mGrp提供票View_ショート日数.Text = .grpショート関連情報.Text
                mGrp提供票View_ショート日数.ForeColor = .grpショート関連情報.ForeColor
                mGrp提供票View_ショート日数.BringToFront()

                Dim 右端X As Integer

                ' Heading copied from lbl単位数情報_利用分, which already reads 予定分 or 実績分.
                mLbl単位数情報_予定または実績分_見出し = New Label()
                mGrp提供票View_単位数情報.Controls.Add(mLbl単位数情報_予定または実績分_見出し)
                mLbl単位数情報_予定または実績分_見出し.Text = .lbl単位数情報_利用分.Text
                mLbl単位数情報_予定または実績分_見出し.Location = New Point(.lbl単位数情報_利用分.Left, .lbl単位数情報_利用分.Top)
                mLbl単位数情報_予定または実績分_見出し.Height = 15
                mLbl単位数情報_予定または実績分_見出し.ForeColor = Color.Black
                mLbl単位数情報_予定または実績分_見出し.Visible = True

                ' Fixed-size, right-aligned value label. The later value labels copy this one's
                ' width, height and alignment, so it must be sized first.
                mLbl単位数情報_予定または実績分_数値 = New Label()
                mGrp提供票View_単位数情報.Controls.Add(mLbl単位数情報_予定または実績分_数値)
                mLbl単位数情報_予定または実績分_数値.Text = .単位数_利用分.Text
                右端X = mLbl単位数情報_予定または実績分_見出し.Left + mLbl単位数情報_予定または実績分_見出し.Width
                mLbl単位数情報_予定または実績分_数値.Location = New Point(.単位数_利用分.Left, mLbl単位数情報_予定または実績分_見出し.Top)
                mLbl単位数情報_予定または実績分_数値.ForeColor = Color.Black
                mLbl単位数情報_予定または実績分_数値.AutoSize = False
                mLbl単位数情報_予定または実績分_数値.Size = New Size(.単位数_利用分.Width, mLbl単位数情報_予定または実績分_見出し.Height)
                mLbl単位数情報_予定または実績分_数値.TextAlign = ContentAlignment.MiddleRight
                mLbl単位数情報_予定または実績分_数値.BringToFront()
                mLbl単位数情報_予定または実績分_数値.Visible = True

                mLbl単位数情報_限度対象外_見出し = New Label()
                mGrp提供票View_単位数情報.Controls.Add(mLbl単位数情報_限度対象外_見出し)
                mLbl単位数情報_限度対象外_見出し.Text = .Label6.Text
                mLbl単位数情報_限度対象外_見出し.Location = New Point(.Label6.Left, .Label6.Top)
                mLbl単位数情報_限度対象外_見出し.Size = New Size(95, mLbl単位数情報_予定または実績分_見出し.Height)
                mLbl単位数情報_限度対象外_見出し.ForeColor = Color.Black
                mLbl単位数情報_限度対象外_見出し.Visible = True

                ' Starts with the 予定または実績分 value's text, 0 単位, but sits at Label4's spot.
                mLbl単位数情報_限度対象外_数値 = New Label()
                mGrp提供票View_単位数情報.Controls.Add(mLbl単位数情報_限度対象外_数値)
                mLbl単位数情報_限度対象外_数値.Text = mLbl単位数情報_予定または実績分_数値.Text
                mLbl単位数情報_限度対象外_数値.Location = New Point(.Label4.Left, .Label4.Top)
                mLbl単位数情報_限度対象外_数値.ForeColor = Color.Black
                mLbl単位数情報_限度対象外_数値.AutoSize = False
                mLbl単位数情報_限度対象外_数値.Size = New Size(mLbl単位数情報_予定または実績分_数値.Width, mLbl単位数情報_予定または実績分_数値.Height)
                mLbl単位数情報_限度対象外_数値.TextAlign = mLbl単位数情報_予定または実績分_数値.TextAlign
                mLbl単位数情報_限度対象外_数値.Visible = True

                mLbl単位数情報_限度内_見出し = New Label()
                mGrp提供票View_単位数情報.Controls.Add(mLbl単位数情報_限度内_見出し)
                mLbl単位数情報_限度内_見出し.Text = .Label18.Text
                mLbl単位数情報_限度内_見出し.Location = New Point(.Label18.Left, .Label18.Top)
                mLbl単位数情報_限度内_見出し.Size = New Size(95, mLbl単位数情報_予定または実績分_見出し.Height)
                mLbl単位数情報_限度内_見出し.ForeColor = Color.Black
                mLbl単位数情報_限度内_見出し.Visible = True

                mLbl単位数情報_限度内_数値 = New Label()
                mGrp提供票View_単位数情報.Controls.Add(mLbl単位数情報_限度内_数値)
                ' Copies Label13's text, blanked earlier, so it starts empty.
                mLbl単位数情報_限度内_数値.Text = .Label13.Text
                右端X = mLbl単位数情報_限度内_見出し.Left + mLbl単位数情報_限度内_見出し.Width
                mLbl単位数情報_限度内_数値.Location = New Point(.Label13.Left, .Label13.Top)
                mLbl単位数情報_限度内_数値.ForeColor = Color.Black
                mLbl単位数情報_限度内_数値.AutoSize = False
                mLbl単位数情報_限度内_数値.Size = New Size(mLbl単位数情報_予定または実績分_数値.Width, mLbl単位数情報_予定または実績分_数値.Height)
                mLbl単位数情報_限度内_数値.TextAlign = mLbl単位数情報_予定または実績分_数値.TextAlign
                mLbl単位数情報_限度内_数値.Visible = True

                ' Fixed width 80 with AutoSize off, so longer text is cut rather than growing the
                ' label.
                mLbl単位数情報_支給限度単位数_見出し = New Label()
                mGrp提供票View_単位数情報.Controls.Add(mLbl単位数情報_支給限度単位数_見出し)
                mLbl単位数情報_支給限度単位数_見出し.Text = .Label42.Text
                mLbl単位数情報_支給限度単位数_見出し.AutoSize = False
                mLbl単位数情報_支給限度単位数_見出し.Width = 80
                mLbl単位数情報_支給限度単位数_見出し.Location = New Point(.Label42.Left, .Label42.Top)
                mLbl単位数情報_支給限度単位数_見出し.Height = mLbl単位数情報_予定または実績分_見出し.Height
                mLbl単位数情報_支給限度単位数_見出し.ForeColor = Color.Black
                mLbl単位数情報_支給限度単位数_見出し.Visible = True

                mLbl単位数情報_支給限度単位数_数値 = New Label()
                mGrp提供票View_単位数情報.Controls.Add(mLbl単位数情報_支給限度単位数_数値)
                ' Shows only 単位 until a limit is calculated, copied from 単位数_限度額.
                mLbl単位数情報_支給限度単位数_数値.Text = .単位数_限度額.Text
                mLbl単位数情報_支給限度単位数_数値.Location = New Point(.単位数_限度額.Left, .単位数_限度額.Top)
                mLbl単位数情報_支給限度単位数_数値.ForeColor = Color.Black
                mLbl単位数情報_支給限度単位数_数値.AutoSize = False
                mLbl単位数情報_支給限度単位数_数値.Size = New Size(mLbl単位数情報_予定または実績分_数値.Width, mLbl単位数情報_予定または実績分_数値.Height)
                mLbl単位数情報_支給限度単位数_数値.TextAlign = mLbl単位数情報_予定または実績分_数値.TextAlign
                mLbl単位数情報_支給限度単位数_数値.Visible = True

                mLbl単位数情報_超過分_見出し = New Label()
                mGrp提供票View_単位数情報.Controls.Add(mLbl単位数情報_超過分_見出し)
                mLbl単位数情報_超過分_見出し.Text = .Label3.Text
                mLbl単位数情報_超過分_見出し.Location = New Point(.Label3.Left, .Label3.Top)
                mLbl単位数情報_超過分_見出し.Height = mLbl単位数情報_予定または実績分_見出し.Height
                mLbl単位数情報_超過分_見出し.ForeColor = Color.Black
                mLbl単位数情報_超過分_見出し.Visible = True

                mLbl単位数情報_超過分_数値 = New Label()
                mGrp提供票View_単位数情報.Controls.Add(mLbl単位数情報_超過分_数値)
                ' Copies Label19's text, blanked earlier.
                mLbl単位数情報_超過分_数値.Text = .Label19.Text
                mLbl単位数情報_超過分_数値.Location = New Point(.Label19.Left, .Label19.Top)
                mLbl単位数情報_超過分_数値.ForeColor = Color.Black
                mLbl単位数情報_超過分_数値.AutoSize = False
                mLbl単位数情報_超過分_数値.Size = New Size(mLbl単位数情報_予定または実績分_数値.Width, mLbl単位数情報_予定または実績分_数値.Height)
                mLbl単位数情報_超過分_数値.TextAlign = mLbl単位数情報_予定または実績分_数値.TextAlign
                mLbl単位数情報_超過分_数値.BringToFront()
                mLbl単位数情報_超過分_数値.Visible = True

                ' Burden headings copy text, position and height from Label39, Label7 and Label8,
                ' and the amount labels copy from the three amount labels with right alignment.
                mLbl負担額情報_保険負担額_見出し = New Label()
                mGrp提供票View_負担額情報.Controls.Add(mLbl負担額情報_保険負担額_見出し)
                mLbl負担額情報_保険負担額_見出し.Text = .Label39.Text
                mLbl負担額情報_保険負担額_見出し.Location = New Point(.Label39.Left, .Label39.Top)
                mLbl負担額情報_保険負担額_見出し.Height = .Label39.Height
                mLbl負担額情報_保険負担額_見出し.ForeColor = Color.Black
                mLbl負担額情報_保険負担額_見出し.Visible = True

                mLbl負担額情報_保険負担額_金額 = New Label()
                mGrp提供票View_負担額情報.Controls.Add(mLbl負担額情報_保険負担額_金額)
                mLbl負担額情報_保険負担額_金額.Text = .金額_保険分.Text
                mLbl負担額情報_保険負担額_金額.Location = New Point(.金額_保険分.Left, .金額_保険分.Top)
                mLbl負担額情報_保険負担額_金額.Size = New Size(.金額_保険分.Width, .金額_保険分.Height)
                mLbl負担額情報_保険負担額_金額.ForeColor = Color.Black
                mLbl負担額情報_保険負担額_金額.AutoSize = False
                mLbl負担額情報_保険負担額_金額.TextAlign = ContentAlignment.MiddleRight
                mLbl負担額情報_保険負担額_金額.BringToFront()
                mLbl負担額情報_保険負担額_金額.Visible = True

                mLbl負担額情報_公費負担額_見出し = New Label()
                mGrp提供票View_負担額情報.Controls.Add(mLbl負担額情報_公費負担額_見出し)
                mLbl負担額情報_公費負担額_見出し.Text = .Label7.Text
                mLbl負担額情報_公費負担額_見出し.Location = New Point(.Label7.Left, .Label7.Top)
                mLbl負担額情報_公費負担額_見出し.Height = .Label7.Height
                mLbl負担額情報_公費負担額_見出し.ForeColor = Color.Black
                mLbl負担額情報_公費負担額_見出し.Visible = True

                mLbl負担額情報_公費負担額_金額 = New Label()
                mGrp提供票View_負担額情報.Controls.Add(mLbl負担額情報_公費負担額_金額)
                mLbl負担額情報_公費負担額_金額.Text = .金額_公費分.Text
                mLbl負担額情報_公費負担額_金額.Location = New Point(.金額_公費分.Left, .金額_公費分.Top)
                mLbl負担額情報_公費負担額_金額.Size = New Size(.金額_公費分.Width, .金額_公費分.Height)
                mLbl負担額情報_公費負担額_金額.ForeColor = Color.Black
                mLbl負担額情報_公費負担額_金額.AutoSize = False
                mLbl負担額情報_公費負担額_金額.TextAlign = ContentAlignment.MiddleRight
                mLbl負担額情報_公費負担額_金額.BringToFront()
                mLbl負担額情報_公費負担額_金額.Visible = True

                mLbl負担額情報_利用者負担額_見出し = New Label()
                mGrp提供票View_負担額情報.Controls.Add(mLbl負担額情報_利用者負担額_見出し)
                mLbl負担額情報_利用者負担額_見出し.Text = .Label8.Text
                ' The user-share heading and value are placed at fixed x 200 and 300 on the 公費 row
                ' rather than at copied positions.
                mLbl負担額情報_利用者負担額_見出し.Location = New Point(200, mLbl負担額情報_公費負担額_見出し.Top)
                mLbl負担額情報_利用者負担額_見出し.Height = .Label8.Height
                mLbl負担額情報_利用者負担額_見出し.ForeColor = Color.Black
                mLbl負担額情報_利用者負担額_見出し.Visible = True

                mLbl負担額情報_利用者負担額_数値 = New Label()
                mGrp提供票View_負担額情報.Controls.Add(mLbl負担額情報_利用者負担額_数値)
                mLbl負担額情報_利用者負担額_数値.Text = .金額_利用者負担分.Text
                mLbl負担額情報_利用者負担額_数値.Location = New Point(300, mLbl負担額情報_利用者負担額_見出し.Top)
                mLbl負担額情報_利用者負担額_数値.Size = New Size(.金額_利用者負担分.Width, .金額_利用者負担分.Height)
                mLbl負担額情報_利用者負担額_数値.ForeColor = Color.Black
                mLbl負担額情報_利用者負担額_数値.AutoSize = False
                mLbl負担額情報_利用者負担額_数値.TextAlign = ContentAlignment.MiddleRight
                mLbl負担額情報_利用者負担額_数値.BringToFront()
                mLbl負担額情報_利用者負担額_数値.Visible = True

                ' Short-stay day headings auto-size. Each value sits 10 px right of its heading's
                ' Width, so AutoSize must be on before the value reads that Width. The first
                ' heading is at (18,17).
                mLblショート日数_前月末連続利用分_見出し = New Label()
                mGrp提供票View_ショート日数.Controls.Add(mLblショート日数_前月末連続利用分_見出し)
                mLblショート日数_前月末連続利用分_見出し.Text = .lbl前月末連続利用分.Text
                mLblショート日数_前月末連続利用分_見出し.Location = New Point(18, 17)
                mLblショート日数_前月末連続利用分_見出し.Height = 12
                mLblショート日数_前月末連続利用分_見出し.ForeColor = Color.Black
                mLblショート日数_前月末連続利用分_見出し.AutoSize = True
                mLblショート日数_前月末連続利用分_見出し.Visible = True

                mLblショート日数_前月末連続利用分_数値 = New Label()
                mGrp提供票View_ショート日数.Controls.Add(mLblショート日数_前月末連続利用分_数値)
                mLblショート日数_前月末連続利用分_数値.Text = .日数_前月末までの連続利用分.Text
                mLblショート日数_前月末連続利用分_数値.Location = New Point(mLblショート日数_前月末連続利用分_見出し.Left + mLblショート日数_前月末連続利用分_見出し.Width + 10, mLblショート日数_前月末連続利用分_見出し.Top)
                mLblショート日数_前月末連続利用分_数値.Size = New Size(40, mLblショート日数_前月末連続利用分_見出し.Height)
                mLblショート日数_前月末連続利用分_数値.AutoSize = False
                mLblショート日数_前月末連続利用分_数値.TextAlign = ContentAlignment.MiddleRight
                mLblショート日数_前月末連続利用分_数値.ForeColor = Color.Black
                mLblショート日数_前月末連続利用分_数値.Visible = True

                ' The second row sits 5 px below the first heading's bottom, at the same left.
                mLblショート日数_当月初連続利用分_見出し = New Label()
                mGrp提供票View_ショート日数.Controls.Add(mLblショート日数_当月初連続利用分_見出し)
                mLblショート日数_当月初連続利用分_見出し.Text = .lbl当月初連続利用分.Text
                mLblショート日数_当月初連続利用分_見出し.Location = New Point(mLblショート日数_前月末連続利用分_見出し.Left, mLblショート日数_前月末連続利用分_見出し.Top + mLblショート日数_前月末連続利用分_見出し.Height + 5)
                mLblショート日数_当月初連続利用分_見出し.Height = 12
                mLblショート日数_当月初連続利用分_見出し.ForeColor = Color.Black
                mLblショート日数_当月初連続利用分_見出し.AutoSize = True
                mLblショート日数_当月初連続利用分_見出し.Visible = True

                ' Value column aligned with the first row's value, with the same size.
                mLblショート日数_当月初連続利用分_数値 = New Label()
                mGrp提供票View_ショート日数.Controls.Add(mLblショート日数_当月初連続利用分_数値)
                mLblショート日数_当月初連続利用分_数値.Text = .日数_当月初からの連続利用分.Text
                mLblショート日数_当月初連続利用分_数値.Location = New Point(mLblショート日数_前月末連続利用分_数値.Left, mLblショート日数_当月初連続利用分_見出し.Top)
                mLblショート日数_当月初連続利用分_数値.Size = New Size(mLblショート日数_前月末連続利用分_数値.Width, mLblショート日数_前月末連続利用分_数値.Height)
                mLblショート日数_当月初連続利用分_数値.AutoSize = False
                mLblショート日数_当月初連続利用分_数値.TextAlign = ContentAlignment.MiddleRight
                mLblショート日数_当月初連続利用分_数値.ForeColor = Color.Black
                mLblショート日数_当月初連続利用分_数値.Visible = True

                ' 継続利用分 shares the second row, starting 10 px after the 当月初 value.
                mLblショート日数_継続利用分_見出し = New Label()
                mGrp提供票View_ショート日数.Controls.Add(mLblショート日数_継続利用分_見出し)
                mLblショート日数_継続利用分_見出し.Text = .lbl継続利用分.Text
                mLblショート日数_継続利用分_見出し.Location = New Point(mLblショート日数_当月初連続利用分_数値.Left + mLblショート日数_当月初連続利用分_数値.Width + 10, mLblショート日数_当月初連続利用分_見出し.Top)
                mLblショート日数_継続利用分_見出し.Height = 12
                mLblショート日数_継続利用分_見出し.ForeColor = Color.Black
                mLblショート日数_継続利用分_見出し.AutoSize = True
                mLblショート日数_継続利用分_見出し.Visible = True

                mLblショート日数_継続利用分_数値 = New Label()
                mGrp提供票View_ショート日数.Controls.Add(mLblショート日数_継続利用分_数値)
                mLblショート日数_継続利用分_数値.Text = .日数_継続利用分.Text
                mLblショート日数_継続利用分_数値.Location = New Point(mLblショート日数_継続利用分_見出し.Left + mLblショート日数_継続利用分_見出し.Width + 10, mLblショート日数_継続利用分_見出し.Top)
                mLblショート日数_継続利用分_数値.Size = New Size(mLblショート日数_当月初連続利用分_数値.Width, mLblショート日数_当月初連続利用分_数値.Height)
                mLblショート日数_継続利用分_数値.AutoSize = False
                mLblショート日数_継続利用分_数値.TextAlign = ContentAlignment.MiddleRight
                mLblショート日数_継続利用分_数値.ForeColor = Color.Black
                mLblショート日数_継続利用分_数値.Visible = True

                ' The designer burden group moves up 17 px and grows 23 px, so its bottom drops 6
                ' px. Its rate label moves down 18 px and left 56 px, and the three headings and
                ' amounts each move down 20 px into the added room.
                .grp負担額情報.Top -= 17
                .grp負担額情報.Height += 23
                .lbl負担割合.Top += 18
                .lbl負担割合.Left -= 56
                .Label39.Top += 20
                .Label7.Top += 20
                .Label8.Top += 20
                .金額_保険分.Top += 20
                .金額_公費分.Top += 20
                .金額_利用者負担分.Top += 20

                ' 実績 screens add a 請求対象外 check box, in サービス提供 mode only, 30 px right of baseプラン状態
                ' at its top. Its changes go to クライアントForm_chk請求対象外Click.
                If Is実績 Then
                    If FCLib.fc.Isサービス提供モード Then
                        objChk請求対象外 = New CheckBox()
                        With objChk請求対象外
                            .Text = "請求対象外"
                            クライアントForm.Controls.Add(objChk請求対象外)
                            .Left = クライアントForm.baseプラン状態.Left + 30
                            .Top = クライアントForm.baseプラン状態.Top
                            .BringToFront()
                            AddHandler .CheckedChanged, AddressOf クライアントForm_chk請求対象外Click
                        End With
                    End If
                    ' Shown for 居宅支援 mode or when Isプラン is also true.
                    .baseプラン状態.Visible = (FCLib.fc.Is居宅支援モード OrElse Isプラン)
                    .PictureBox1.Image = My.Resources.背景_5_実績
                    .btnプランの一括削除.Text = "実績のクリア"
                    .Myビュー_提供票1._My提供票_ボタン表示 = en.提供票_ボタン表示.実績
                    .btn表示形式_週間.Visible = False
                    .picプラン状態_結合バー_1.Visible = False
                    .btn状態_試算.Visible = False
                    ' 実績からプラン appears only when the ini debug switch is on.
                    .btn実績からプラン.Visible = FCLib.PropIni.IsDebug_実績からプラン
                Else
                    ' Plan screens show the weekly view button, the state bar and 試算, and always
                    ' hide 実績からプラン.
                    .Myビュー_提供票1._My提供票_ボタン表示 = en.提供票_ボタン表示.プラン
                    .btn表示形式_週間.Visible = True
                    .picプラン状態_結合バー_1.Visible = True
                    .btn状態_試算.Visible = True
                    .btn実績からプラン.Visible = False
                End If

                ' Runs after all layout above, so it sees the final control positions.
                init利用者負担額トグルボタン()

                AddHandler .btn確定ロック中._MyClick, AddressOf クライアントForm_btn確定のロックClick
            End With

            ' Runs after the With block, once every control created above exists.
            AddHandler_Sub()

            ' Outside the TOP screen the form is published to Run and marked loaded. The TOP
            ' screen skips both.
            If Run.MajorNo <> en.タブボタン_番号.TOP画面 Then
                Run.クライアントForm = クライアントForm
                Run.クライアントFormLoadCompeted = True
            End If

            ' The control list and the data object on DB_TBL_NAME are built only after every
            ' code-created control above exists.
            Dim controlList As List(Of cItemData) = MyBase.CreateControlList()
            mData = New cデータ_プラン_メイン(controlList, DB_TBL_NAME)

            ' First view from Run.PageNo: page 0 with plan gives 週間, 2 gives 日常生活 and 3 gives 月間,
            ' otherwise 実績 gives 提供票. Example: 実績 on page 0 gets 提供票 because the first test needs
            ' Isprラン, while a plan on page 1 keeps the 提供票 default.
            If Isプラン AndAlso 0 = Run.PageNo Then
                mView表示形式 = en.View表示形式.週間
            ElseIf 2 = Run.PageNo Then
                mView表示形式 = en.View表示形式.日常生活
            ElseIf 3 = Run.PageNo Then
                mView表示形式 = en.View表示形式.月間
            ElseIf Is実績 Then
                mView表示形式 = en.View表示形式.提供票
            End If

            ' The empty read for caching runs only on the TOP screen.
            If Run.MajorNo = en.タブボタン_番号.TOP画面 Then initキャッシュのための空読み()

            ' ターミナルケア button, 185x16, at the left of lst事業所別_単位数's parent and 2 px below that
            ' parent's bottom.
            objBtnターミナルケア算定 = New MyButton()
            クライアントForm.Controls.Add(objBtnターミナルケア算定)
            With objBtnターミナルケア算定
                .BringToFront()
                .Left = クライアントForm.lst事業所別_単位数.Parent.Left
                .Top = クライアントForm.lst事業所別_単位数.Parent.Top + クライアントForm.lst事業所別_単位数.Parent.Height + 2
                .Width = 185
                .Height = 16
                ._My文字列 = "介護 ターミナルケアのみ算定"
                ' The display update runs during setup, before the click handler is attached on
                ' the next statement.
                dispBtnターミナルケア算定()
            End With
            AddHandler objBtnターミナルケア算定._MyClick, AddressOf クライアントForm_btnターミナルケアClick
        End Using
    End Sub

#End Region

End Class
