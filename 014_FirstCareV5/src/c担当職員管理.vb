' Builds a monthly screen that assigns up to six chosen staff members to each recorded service
' visit of the selected user, and then prints or saves those assignments. createRiyosyaList is the
' hub: it reads the month's visit records for the chosen service type, filters them and sorts them
' into m利用者日付別_全利用者List. It then restores the six staff combo selections from per-user history and
' asks the base class to redraw, which narrows the rows into m利用者日付別_画面表示用List. Button clicks and
' bulk actions edit the four staff slots of those rows in memory. InvokeSaveData writes changed
' slots back, and the flags mIsIgnoreEvent and mIsIgnoreRenew stop combo handlers and redraws from
' running while controls are being filled programmatically.
Imports FCLib

Public Class c担当職員管理
    Inherits c一覧表示_基本クラス

    ''' <summary>
    ''' Copied from Run.PageNo in the constructor.
    ''' </summary>
    Private mPageNo As Integer
    Private m一行当りのボタン数 As Integer = 6 'My一覧SelectList_日常業務_付帯との整合必要
    Private クライアントForm As New f担当職員管理
    ''' <summary>
    ''' Holds the 小規模多機能 service kind that was selected before the latest service-type switch, so
    ''' history is saved under the old key and createRiyosyaList can filter visits by it.
    ''' </summary>
    Private mクリック直前_小規模多機能サービス種別 As en.小規模多機能サービス種別
    ''' <summary>
    ''' The six staff combo boxes in screen order; slot N of every other six-element list in this
    ''' class refers to the same column.
    ''' </summary>
    Private mCmb担当職員List() As ComboBox
    ''' <summary>
    ''' Staff code chosen for each of the six columns; initControls resizes it to the button count,
    ''' and it is refilled from history whenever the list is rebuilt.
    ''' </summary>
    Private m選択済み_担当職員コードList(6 - 1) As String
    ''' <summary>
    ''' Labels under each column that show how many displayed visits carry that column's staff
    ''' member, written by show合計_金額と件数.
    ''' </summary>
    Private m合計件数List() As Label
    Private m一括設定ボタンList() As Button
    ''' <summary>
    ''' Every visit loaded for the month, after filtering and sorting; the displayed list is a
    ''' subset of these same objects, so edits through either list reach both.
    ''' </summary>
    Private m利用者日付別_全利用者List() As c一覧_日常業務_担当者管理
    ''' <summary>
    ''' Visits currently shown on screen, in display order; its row index matches the button row
    ''' index passed by the list control.
    ''' </summary>
    Private m利用者日付別_画面表示用List() As c一覧_日常業務_担当者管理
    ''' <summary>
    ''' Per-column totals computed by show合計_金額と件数 and reused by the print footer.
    ''' </summary>
    Private m担当職員件数List() As Integer
    Public Overrides Function InvokePrintData() As Boolean
        ' Reset first so that earlier print runs leave no stale pages; Print担当職員管理一覧 appends one
        ' list of cells per page.
        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
        Dim ObjInvokePrintData As New c印刷プレビュー(FCLib.en.印刷_方向.横, "付帯サービス一覧表")
        Dim PrintWidth As Integer = m印刷処理.PrintableSize.Width  '９インチ
        Dim Selectedサービス種類 As Integer = クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類
        Print担当職員管理一覧(PrintWidth, fc.d日付関係.和暦YM(mFirstCare_共通情報.Selected担当職員管理_基準年月日), mFirstCare_共通情報.Selected利用者Key, Selectedサービス種類,
                        m選択済み_担当職員コードList, m利用者日付別_画面表示用List, m担当職員件数List)
        ' Previews every page that was built, from the first to the last.
        ObjInvokePrintData.Show(0, m印刷処理.PrintDataListOfList.Count - 1)
    End Function
    ''' <summary>
    ''' Lays out 30 visit rows per page: row 1 of a page draws the header plus a row, rows 2 to 29
    ''' only add rows, and row 30 closes the page. With 65 rows, pages hold rows 1-30, 31-60 and
    ''' 61-65, and the footer goes on the last page. The footer is always added to whatever page is
    ''' open when the loop ends, including the case where the last row filled a page exactly.
    ''' </summary>
    Private Sub Print担当職員管理一覧(ByVal PrintWidth As Integer, ByVal d基準年月 As String, ByVal selected利用者 As String, ByVal Selectedサービス種類 As Integer,
                                ByVal mSelected担当職員List() As String, ByVal m日付別List() As c一覧_日常業務_担当者管理, ByVal mNow件数List() As Integer)
        Dim PrintDataList As New List(Of c印刷_Cell)
        ' Position of the current row within its page, running from 1 to 30.
        Dim mini As Integer = 1
        Dim ページ番号 As Integer
        Dim RefTop As Integer
        For I As Integer = 0 To m日付別List.Length - 1
            If mini = 1 Then
                ページ番号 = ページ番号 + 1
                RefTop = 0
                PrintDataList = New List(Of c印刷_Cell)
                PrintHeader(RefTop, PrintDataList, PrintWidth, Selectedサービス種類, selected利用者, d基準年月, mSelected担当職員List, ページ番号)
                PrintBody(RefTop, PrintDataList, PrintWidth, m日付別List(I), mSelected担当職員List)
            ElseIf mini = 30 Then
                PrintBody(RefTop, PrintDataList, PrintWidth, m日付別List(I), mSelected担当職員List)
                ' The page is not stored when this was the final row, because the code after the
                ' loop adds the footer to this page and then stores it.
                If I < m日付別List.Length - 1 Then m印刷処理.PrintDataListOfList.Add(PrintDataList)
                ' Set to 0 so the increment below makes the next row start a new page.
                mini = 0
            Else
                PrintBody(RefTop, PrintDataList, PrintWidth, m日付別List(I), mSelected担当職員List)
            End If
            mini = mini + 1
        Next I
        ' With no rows the loop never runs, so the footer is drawn on the initial empty list
        ' without a header.
        PrintFooter(RefTop, PrintDataList, PrintWidth, m日付別List.Length, mNow件数List)
        m印刷処理.PrintDataListOfList.Add(PrintDataList)
    End Sub
    ''' <summary>
    ''' RefTop is ByRef: it starts at 0 and leaves as the vertical position just below the column
    ''' headings, where PrintBody places the first row.
    ''' </summary>
    Private Sub PrintHeader(ByRef RefTop As Integer, ByVal PrintDataList As List(Of c印刷_Cell), ByVal PrintWidth As Integer, ByVal Selectedサービス種類 As Integer,
                            ByVal Selected利用者名 As String, ByVal Selected基準年月 As String, ByVal mSelected担当職員List() As String, ByVal ページ番号 As Integer)
        Dim mPrintBackColor_Gray As System.Drawing.Color = mBrivariaModule.mPrintBackColor_Gray
        Dim left As Integer
        Dim Cell As c印刷_Cell
        Dim Cell2 As c印刷_Cell
        Dim SpStr(0) As String

        Dim str事業所 As String = "", strヘルパー管理者 As String = "", str所在地 As String = ""
        Cell = New c印刷_Cell()
        PrintDataList.Add(Cell)
        With Cell
            .NoFrame = True
            .Text1 = "印刷：" & fc.d日付関係.和暦YMD(Now)
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上
            .Left = PrintWidth
            .Top = 0
            RefTop = .Top
            .Width = 0
            .Height = 20 * 2
        End With
        ' The page number cell is derived from the print date cell and then moved 10 units lower.
        Cell2 = Cell.CellCopy(Cell, PrintDataList, FCLib.en.印刷セル_コピー方向.下)
        With Cell2
            .Top = .Top + 10
            .Text1 = ページ番号 & "ページ"
        End With
        'ここから１列目
        Cell = New c印刷_Cell()
        PrintDataList.Add(Cell)
        With Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .NoFrame = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上
            .Left = 0
            .Top = RefTop
            .Width = 0
            .Height = 20 * 2
        End With
        Cell2 = Cell.CellCopy(Cell, PrintDataList, FCLib.en.印刷セル_コピー方向.下)
        With Cell2
            ' Selected利用者名 carries the user key, which the cache resolves to the printed name.
            .Text1 = "利用者名：" & mCashManager.Get利用者情報(Selected利用者名).Simei
        End With
        Cell2 = Cell2.CellCopy(Cell2, PrintDataList, FCLib.en.印刷セル_コピー方向.右)
        With Cell2
            .Left = .Left + 500
            .Text1 = Selected基準年月
        End With
        Cell = Cell.CellCopy(Cell, PrintDataList, FCLib.en.印刷セル_コピー方向.右)
        With Cell
            .Fontsize = 9
            .FontBold = False
            .FontColor = System.Drawing.Color.Black
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .Left = 1110
            .Width = PrintWidth - .Left
            .Height = 20 * 2
        End With
        '３列目
        Cell = Cell.CellCopy(Cell, PrintDataList, FCLib.en.印刷セル_コピー方向.下)
        With Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            ' The title is the service type name without its number; it gets the 介護予防 prefix when
            ' Option居宅予防 equals 2.
            .Text1 = c請求_基本.Getサービス種類名称(Selectedサービス種類, en.Getサービス種類名称_オプション.番号なし, False) & " 担当職員一覧表"
            If Option居宅予防 = 2 Then
                .Text1 = "介護予防" & .Text1
            End If

            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上
            .NoFrame = True
            .Left = 0
            .Width = PrintWidth
            .Height = 20 * 2.5
        End With
        '２色の帯をつくる
        Cell = Cell.CellCopy(Cell, PrintDataList, FCLib.en.印刷セル_コピー方向.下)
        With Cell
            .BackColor = mPrintBackColor_Gray
            .NoFrame = True
            .Left = left
            .Height = 20
            .Width = PrintWidth
        End With
        Cell = Cell.CellCopy(Cell, PrintDataList, FCLib.en.印刷セル_コピー方向.下)
        With Cell
            .Top = .Top + 30
            .Left = .Left + 50
            .Fontsize = 10
            .FontBold = False
            .BackColor = System.Drawing.Color.White
            .Text1 = "月日"
            .Width = 20 * 12
            .Height = 20 * 2
        End With
        Cell = Cell.CellCopy(Cell, PrintDataList, FCLib.en.印刷セル_コピー方向.右)
        With Cell
            .Text1 = "開始-終了"
        End With
        Cell = Cell.CellCopy(Cell, PrintDataList, FCLib.en.印刷セル_コピー方向.右)
        With Cell
            .Text1 = "介護保険サービス名称"
            .Width = 450
        End With
        Cell = Cell.CellCopy(Cell, PrintDataList, FCLib.en.印刷セル_コピー方向.右)
        With Cell
            .Text1 = "職員数"
            .Width = 150
        End With
        ' One heading per column for six staff columns; a cell is copied even for an empty "---"
        ' slot, so the columns after it keep their horizontal positions.
        For I As Integer = 0 To 6 - 1
            Cell = Cell.CellCopy(Cell, PrintDataList, FCLib.en.印刷セル_コピー方向.右)
            If mSelected担当職員List(I) <> "---" Then
                With Cell
                    .NoFrame = True
                    .Text1 = mCashManager.Get職員情報(mSelected担当職員List(I)).氏名
                    .Width = 250
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中
                End With
            End If
        Next I
        ' Leaves a 40-unit gap between the heading row and the first body row.
        RefTop = Cell.Top + Cell.Height + 40
    End Sub
    ''' <summary>
    ''' Draws one visit row: a zero-height line cell at RefTop, then date, time, service name, the
    ''' staff count and six 該当 marks. RefTop moves down by the height of the date cell so the next
    ''' call draws directly below.
    ''' </summary>
    Private Sub PrintBody(ByRef RefTop As Integer, ByVal PrintDataList As List(Of c印刷_Cell), ByVal PrintWidth As Integer,
                          ByVal i利用者データ As c一覧_日常業務_担当者管理, ByVal mSelected担当職員List() As String)
        Dim Cell As c印刷_Cell
        Dim Cell2 As c印刷_Cell
        Cell = New c印刷_Cell
        PrintDataList.Add(Cell)
        Dim Cnt As Integer
        Dim sf As String
        Dim GazouFlag As Boolean
        Dim i As Integer
        Dim Name As String
        With Cell
            .AttrLine = True
            .Top = RefTop
            .Width = PrintWidth

            .Height = 0
        End With
        'ここから１列目
        Cell = Cell.CellCopy(Cell, PrintDataList, FCLib.en.印刷セル_コピー方向.下)
        With Cell
            .AttrLine = False
            .NoFrame = True
            .Height = 20 * 2.25
            .Width = 20 * 12.5
            .Left = 20 * 4
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            ' Example: a visit on a Monday prints as the Japanese-era month/day followed by "(月)",
            ' because only the first character of the weekday string is used.
            .Text1 = fc.d日付関係.和暦MD(i利用者データ.サービス日) & "(" & Mid(fc.d日付関係.曜日_String(i利用者データ.サービス日), 1, 1) & ")"
        End With
        RefTop = Cell.Top + Cell.Height
        Cell = Cell.CellCopy(Cell, PrintDataList, FCLib.en.印刷セル_コピー方向.右)
        With Cell
            .Text1 = fc.d日付関係.時間HM(i利用者データ.開始時間) & "-" & fc.d日付関係.時間HM(i利用者データ.終了時間)
            ' Overnight and short-stay visits have no meaningful start-end span, so the time
            ' column is left blank for them.
            If i利用者データ.小規模多機能サービス種別 = en.小規模多機能サービス種別.宿泊 OrElse
                    i利用者データ.小規模多機能サービス種別 = en.小規模多機能サービス種別.短期利用 Then
                .Text1 = ""
            End If
            .Width = 20 * 12
        End With
        Cell = Cell.CellCopy(Cell, PrintDataList, FCLib.en.印刷セル_コピー方向.右)
        With Cell
            .Text1 = i利用者データ.サービス名称
            .Width = 450
        End With

        ' Counts the filled slots out of the row's four staff slots; "---" marks an empty slot.
        Cnt = 0
        For Each sf In i利用者データ.担当職員コードList
            If sf <> "---" Then
                Cnt = Cnt + 1
            End If
        Next sf
        Cell = Cell.CellCopy(Cell, PrintDataList, FCLib.en.印刷セル_コピー方向.右) ''20200527
        With Cell
            '情報がある場合に、件数を表記、それ以外は空白
            If Cnt <> 0 Then
                .Text1 = fc.s文字関係.To文字列_半角文字数桁固定(Cnt, 3) & " 件"
            End If
            .Width = 100
        End With
        For I = 0 To 6 - 1
            Cell = Cell.CellCopy(Cell, PrintDataList, FCLib.en.印刷セル_コピー方向.右)
            GazouFlag = False
            With Cell
                .NoFrame = True
                For Each sf In i利用者データ.担当職員コードList
                    Name = sf
                    If Name <> "---" Then
                        If Name = mSelected担当職員List(I) Then
                            GazouFlag = True
                        End If
                    End If
                Next sf
                If GazouFlag = True Then
                    .Text1 = "該当"
                Else
                    .Text1 = ""
                End If
                .Width = 250
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中
            End With
        Next I
    End Sub
    Private Sub PrintFooter(ByRef RefTop As Integer, ByVal PrintDataList As List(Of c印刷_Cell), ByVal PrintWidth As Integer, ByVal サービス件数 As Integer, ByVal mSelected付帯サービス件数List() As Integer)
        Dim Cell As c印刷_Cell
        Dim i As Integer
        Cell = New c印刷_Cell
        PrintDataList.Add(Cell)
        With Cell
            .AttrLine = True
            .Top = RefTop
            .Width = PrintWidth
            .Height = 0
        End With
        Cell = Cell.CellCopy(Cell, PrintDataList, FCLib.en.印刷セル_コピー方向.上)
        With Cell
            .Top = .Top + 4
        End With
        Cell = Cell.CellCopy(Cell, PrintDataList, FCLib.en.印刷セル_コピー方向.下)
        With Cell
            .AttrLine = False
            .NoFrame = True
            .Left = 20 * 8
            .Height = 20 * 2.25
            .Width = 20 * 4 '4文字
            .FontBold = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中
            .Text1 = "介護保険サービス件数：" & サービス件数 & "件"
        End With
        Cell = Cell.CellCopy(Cell, PrintDataList, FCLib.en.印刷セル_コピー方向.右) ''20200527
        With Cell
            .Left = 800
            .Text1 = "合計："
        End With
        For I = 0 To 6 - 1
            Cell = Cell.CellCopy(Cell, PrintDataList, FCLib.en.印刷セル_コピー方向.右)
            With Cell
                If I = 0 Then
                    ' Only the first total cell is moved to a fixed x of 1150; the other five
                    ' follow it to the right.
                    .Left = 1150
                End If
                If mSelected付帯サービス件数List(I) <> 0 Then
                    .Text1 = mSelected付帯サービス件数List(I) & " 件"
                End If
                .Width = 250
            End With
        Next I
    End Sub

    ''' <summary>
    ''' The base class drives the screen through this form and the overridden 画面_ properties below;
    ''' the properties that return Nothing refer to controls this screen does not have.
    ''' </summary>
    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides ReadOnly Property 画面_lbl表示件数() As Label
        Get
            Return クライアントForm.lbl表示件数
        End Get
    End Property

    '通常は、Customで取得表示を行う。
    Public Overrides ReadOnly Property 画面_SelectList() As My一覧SelectList
        Get
            Return クライアントForm.My一覧SelectList_日常業務_付帯1.My一覧SelectList1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_よみSelect() As MySelectYomi
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_基準年月combo() As ComboBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_居宅ボタン() As MyButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_事業所情報combo() As ComboBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_担当者combo() As ComboBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_無効Check() As CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_予防ボタン() As MyButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides Property 画面_基準年月() As Date
        Get
            ' Reading returns Option基準年月; the setter ignores null dates, so the previous month
            ' stays in place.
            Return Option基準年月
        End Get
        Set(ByVal value As Date)
            If mAdo.isNullDate(value) = False Then
                Option基準年月 = value
            End If
        End Set
    End Property
    Public Overrides ReadOnly Property 画面_Myサービス種類Button() As Myサービス種類ボタン
        Get
            Return クライアントForm.Myサービス種類ボタン1
        End Get
    End Property
    ''' <summary>
    ''' Placeholder data object, given a fresh GUID update key in the constructor so the base class
    ''' has a non-empty key.
    ''' </summary>
    Private mData As cデータ_担当職員管理_ダミー
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function

    ''' <summary>
    ''' Sets up the form inside a wait cursor. Handlers are attached while mIsIgnoreEvent is True,
    ''' and the first list build runs with mIsIgnoreRenew True. createRiyosyaList's closing refresh
    ''' is therefore skipped here, and the base class draws the list later. Any exception is
    ''' reported in a message box together with its stack trace.
    ''' </summary>
    Public Sub New()
        mData = New cデータ_担当職員管理_ダミー
        mData.更新キー = System.Guid.NewGuid.ToString()
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        Using New cWaitカーソル(クライアントForm, True)
            With クライアントForm
                Try
                    mIsIgnoreEvent = True
                    mPageNo = Run.PageNo
                    AddHandler .btn保存.Click, AddressOf Click_保存ボタン
                    AddHandler .btn印刷.Click, AddressOf Click_印刷ボタン
                    AddHandler .cmb基準年月.SelectedIndexChanged, AddressOf クライアントForm_cmb基準年月Click

                    .My一覧SelectList_日常業務_付帯1._MyIsポップアップメニューなし = True
                    AddHandler .My一覧SelectList_日常業務_付帯1._MyButtonClick, AddressOf クライアントForm_My一覧_付帯_ButtonClick
                    AddHandler .My一覧SelectList_日常業務_付帯1._MyPost付帯サービスボタン_該当情報, AddressOf クライアントForm_My一覧_付帯_キャプション決定

                    'コンボボックス１～６
                    Dim mCmbList() As ComboBox = New ComboBox() {.cmb介護保険サービス名称1, .cmb介護保険サービス名称2, .cmb介護保険サービス名称3, .cmb介護保険サービス名称4, .cmb介護保険サービス名称5, .cmb介護保険サービス名称6}
                    ' The six staff combos, six total labels and six bulk buttons are stored in
                    ' matching order, so index ii links a combo, its label and its button.
                    ReDim mCmb担当職員List(mCmbList.Length - 1)
                    For ii As Integer = 0 To mCmbList.Length - 1
                        mCmb担当職員List(ii) = mCmbList(ii)
                        mCmb担当職員List(ii).DropDownWidth = 200
                        AddHandler mCmb担当職員List(ii).SelectedIndexChanged, AddressOf クライアントForm_cmb担当職員Click
                    Next

                    Dim mCmbList2() As Label = New Label() {.Label1, .Label3, .Label6, .Label10, .Label11, .Label14}

                    ReDim m合計件数List(mCmbList2.Length - 1)
                    For ii As Integer = 0 To mCmbList2.Length - 1
                        m合計件数List(ii) = mCmbList2(ii)
                    Next

                    'ボタン１～６
                    Dim mBtnList() As Button = New Button() {.btn一括設定1, .btn一括設定2, .btn一括設定3, .btn一括設定4, .btn一括設定5, .btn一括設定6}
                    ReDim m一括設定ボタンList(mBtnList.Length - 1)
                    For ii As Integer = 0 To mBtnList.Length - 1
                        m一括設定ボタンList(ii) = mBtnList(ii)
                        AddHandler m一括設定ボタンList(ii).Click, AddressOf クライアントForm_btn一括設定Click
                    Next
                    'ラジオボタン
                    AddHandler .radio一括設定.CheckedChanged, AddressOf クライアントForm_radio一括関連Click
                    AddHandler .radio一括解除.CheckedChanged, AddressOf クライアントForm_radio一括関連Click


                    'コントロールに色々設定する。

                    initControls()
                    mIsIgnoreRenew = True
                    createRiyosyaList()
                    mIsIgnoreRenew = False
                    mIsIgnoreEvent = False

                Catch ex As Exception
                    MsgBox("日常業務 担当職員管理 でエラー - " & ex.Message + vbCr + ex.StackTrace)
                    If fc._IsDebug Then Stop
                End Try
            End With
        End Using
    End Sub
    ''' <summary>
    ''' Shows the debug staff combo only when the ini setting asks for it, brings the month controls
    ''' to the front, and displays the current user's name.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        MyBase.クライアントForm_Myプログラム開始()
        With クライアントForm
            .cmb担当職員一覧.Visible = FCLib.PropIni.IsDebug担当職員コンボ表示

            .lbl基準年月.BringToFront()
            .cmb基準年月.BringToFront()
            show氏名()
        End With
    End Sub
    ''' <summary>
    ''' Runs when a user is picked in the shared list: it records the user, shows the name and then
    ''' reloads through the month combo. If the matching month is already selected, the handler is
    ''' called directly, because assigning the current item again does not raise
    ''' SelectedIndexChanged. If the list month is a null date, nothing is reloaded.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click(PK_Key As String)
        If PK_Key = "" Then Exit Sub

        mFirstCare_共通情報.Selected利用者Key = PK_Key
        show氏名()

        IsUpdate = False

        If mAdo.isNullDate(m利用者リスト.RiyosyaListOptionNengetu) Then Exit Sub

        'ソフトの基本の年月コントロールをコントロールする
        For Each cd As cComboData In クライアントForm.cmb基準年月.Items
            If DateJp.CDate(cd.内部キー) = m利用者リスト.RiyosyaListOptionNengetu Then
                If cd.Equals(クライアントForm.cmb基準年月.SelectedItem) Then
                    クライアントForm_cmb基準年月Click(クライアントForm.cmb基準年月, EventArgs.Empty)
                Else
                    クライアントForm.cmb基準年月.SelectedItem = cd
                End If
                Exit For
            End If
        Next cd
    End Sub
    Private Sub show氏名()
        Dim cr As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
        With クライアントForm
            .lbl姓_かな.Text = cr.KanaSei
            .lbl名_かな.Text = cr.KanaMei
            .lbl姓.Text = cr.Sei
            .lbl名.Text = cr.Mei
        End With
    End Sub
    Private Sub initControls()
        With クライアントForm
            ' Creates one row of m一行当りのボタン数 buttons per visit, starting at the first staff combo's
            ' x position within its container and one pixel above the list, each 2 pixels wider
            ' than the combo.
            .My一覧SelectList_日常業務_付帯1._CreateButton(m一行当りのボタン数, .cmb介護保険サービス名称1.Left + .cmb介護保険サービス名称1.Parent.Left, .My一覧SelectList_日常業務_付帯1.Top - 1, .cmb介護保険サービス名称1.Width + 2)

            '基準年月
            Dim i基準年月 As Integer
            i基準年月 = 0
            ' When no month has been chosen yet, the value 0 is passed to MakeCombo基準年月.
            If 0 <> mFirstCare_共通情報.Selected基準年月 Then
                i基準年月 = mFirstCare_共通情報.Selected基準年月
            End If
            c統計情報.MakeCombo基準年月(.cmb基準年月, i基準年月, Nothing)

            ReDim m選択済み_担当職員コードList(m一行当りのボタン数 - 1)

            'コントロール保存ボタンへの
            mBtn保存 = .btn保存
            mBtn印刷 = .btn印刷
        End With
    End Sub
    ''' <summary>
    ''' Both radio buttons share this handler; the captions of the six bulk buttons depend on which
    ''' radio raised the event, not on its Checked value.
    ''' </summary>
    Private Sub クライアントForm_radio一括関連Click(ByVal sender As Object, ByVal e As System.EventArgs)
        With クライアントForm
            For Each btn As Button In m一括設定ボタンList
                If sender.Equals(.radio一括設定) Then
                    btn.Text = "一括設定"
                Else
                    btn.Text = "一括解除"
                End If
            Next
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds the visit list unless events are suppressed, then stores the new month in the
    ''' shared info only when its year-month differs. This keeps other screens from being given the
    ''' same month again.
    ''' </summary>
    Private Sub クライアントForm_cmb基準年月Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If mIsIgnoreEvent = False Then
            createRiyosyaList()
        End If

        With クライアントForm
            If fc.d日付関係.西暦YM_Int(mFirstCare_共通情報.Selected担当職員管理_基準年月日) <> fc.d日付関係.西暦YM_Int(DateJp.CDate(CType(.cmb基準年月.SelectedItem, cComboData).内部キー)) Then
                mFirstCare_共通情報.Selected担当職員管理_基準年月日 = DateJp.CDate(CType(.cmb基準年月.SelectedItem, cComboData).内部キー)
                mFirstCare_共通情報.Selected基準年月 = fc.d日付関係.西暦YM_Int(mFirstCare_共通情報.Selected担当職員管理_基準年月日)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Refills all six staff combos with the staff who qualify for the selected service type,
    ''' sorted by kana reading, each list headed by a blank item. A column's previous choice is
    ''' reselected when that staff member is still listed; otherwise the combo ends with no
    ''' selection. mIsIgnoreEvent keeps the combo handler from firing during the refill.
    ''' </summary>
    Private Sub setCombo担当職員()
        Dim syurui() As Integer = New Integer() {11, 12, 13, 14, 15, 16, 17, 31, 76, 71, 72, 78}

        With クライアントForm
            Dim BUL As New List(Of cデータ_ログイン)
            ' AllBool is True only when no service type is selected (value 0).
            Dim AllBool As Boolean = 0 = クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類
            For Each o職員 As cデータ_ログイン In mCashManager.mSyokuinJoho
                If o職員 Is Nothing Then Continue For
                If o職員.IsYuko = False Then Continue For


                Dim is対象サービスのみ対象者 As Boolean = True
                ' With a type selected, staff must have that type registered, and the check uses
                ' 77 or 73 in the corresponding authenticated editions. Example: with type 11 in
                ' the standard edition, only staff whose GetTantoService(11) is non-empty remain.
                ' With type 99, every valid staff member remains.
                If 0 < クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 Then
                    Dim syubetu As Integer = クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類
                    If fc_.Is複合型サービス版_認証済み Then
                        syubetu = 77
                    ElseIf fc.Is小規模多機能版_認証済み Then
                        syubetu = 73
                    End If
                    If syubetu <> 99 Then
                        is対象サービスのみ対象者 = (o職員.GetTantoService(syubetu) <> "")
                        AllBool = False
                    End If
                End If

                If is対象サービスのみ対象者 = True Then
                    Dim is対象介護保険サービスマッチング As Boolean
                    is対象介護保険サービスマッチング = True
                    ' With no type selected, staff qualify if they hold any of the listed standard
                    ' types, or 77 or 73 in those editions.
                    If AllBool Then
                        is対象介護保険サービスマッチング = syurui.Any(Function(d) String.IsNullOrEmpty(o職員.GetTantoService(d)) = False)
                        If fc_.Is複合型サービス版_認証済み OrElse FCLib.fc.Is小規模多機能版_認証済み Then
                            If fc_.Is複合型サービス版_認証済み Then
                                If o職員.GetTantoService(77) <> "" Then
                                    is対象介護保険サービスマッチング = True
                                End If
                            Else
                                If o職員.GetTantoService(73) <> "" Then
                                    is対象介護保険サービスマッチング = True
                                End If
                            End If
                        End If
                    End If
                    If is対象介護保険サービスマッチング = True Then BUL.Add(o職員)
                End If
            Next o職員
            BUL = (From d In BUL Order By d.SeiFurigana + " " + d.MeiFurigana).ToList()

            mIsIgnoreEvent = True
            For ix As Integer = 0 To mCmb担当職員List.Length - 1
                With mCmb担当職員List(ix).Items
                    .Clear()
                    .Add(New cComboData("", ""))
                    For Each r As cデータ_ログイン In BUL
                        .Add(New cComboData(r.Sei & " " & r.Mei, r.SyokuinCode))

                        If r.SyokuinCode = m選択済み_担当職員コードList(ix) Then
                            mCmb担当職員List(ix).SelectedIndex = mCmb担当職員List(ix).Items.Count - 1
                            m選択済み_担当職員コードList(ix) = r.SyokuinCode
                        End If
                    Next
                End With
            Next ix
            mIsIgnoreEvent = False
        End With
    End Sub

    ''' <summary>
    ''' The history of the outgoing service type is saved before anything else. A switch to type 11
    ''' is then cancelled when the month has no A1 to A4 records and helper assignment currently
    ''' blocks type 11.
    ''' </summary>
    Public Overrides Sub evMyサービス種類Button_Clicking(ByVal sender As Object, ByRef isCancel As Boolean)
        MyBase.evMyサービス種類Button_Clicking(sender, isCancel)
        カテゴリ別共通リスト_Clicking(isCancel)
        If isCancel Then Exit Sub

        If クライアントForm.Myサービス種類ボタン1._選択しようとしている_サービス種類 = 11 AndAlso isA1Exist() = False Then
            If isヘルパーアサイン認証済による無効(11) Then
                MsgBox("担当職員(ヘルパー)の割当ては、ヘルパーアサインで行ってください。")
                isCancel = True
            End If
        End If
    End Sub
    Private mクリック直前_FK_利用者 As String
    Private mクリック直前_サービス種類 As Integer
    ''' <summary>
    ''' The combo choices are saved under the history key of the service type and user that were
    ''' active before the click; the key then moves to the new type and the choices are reloaded
    ''' from its history. Example: type 11 with an undefined kind gives "担当職員管理_11", and type 73
    ''' with a kind whose value is 2 gives "担当職員管理_73_2".
    ''' </summary>
    Public Overrides Sub evMyサービス種類Button_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.evMyサービス種類Button_Click(sender, e)

        Dim mSelected担当職員List(mCmb担当職員List.Length - 1) As String
        For ii As Integer = 0 To mCmb担当職員List.Length - 1
            ' The blank first item and an empty selection are both saved as "".
            If mCmb担当職員List(ii).SelectedItem Is Nothing OrElse mCmb担当職員List(ii).SelectedIndex = 0 Then
                mSelected担当職員List(ii) = ""
            Else
                mSelected担当職員List(ii) = CType(mCmb担当職員List(ii).SelectedItem, cComboData).内部キー
            End If
        Next
        Dim lakey As String = Format(mクリック直前_サービス種類, "00")
        If mクリック直前_小規模多機能サービス種別 <> en.小規模多機能サービス種別.未定義 Then
            lakey = lakey & "_" & Format(CInt(mクリック直前_小規模多機能サービス種別), "0")  'サービス種別区分
        End If

        c付帯サービス設定と表示.Save利用者別ヒストリ("担当職員管理_" & lakey, mクリック直前_FK_利用者, mSelected担当職員List)

        mクリック直前_サービス種類 = selectedサービス種類ボタン番号()
        mクリック直前_小規模多機能サービス種別 = selectedサービス種類ボタン番号_小規模多機能サービス種別()
        If mIsIgnoreEvent = False Then
            For I As Integer = 0 To m選択済み_担当職員コードList.Length - 1
                m選択済み_担当職員コードList(I) = getヒストリ(I)
            Next
            setCombo担当職員()
            createRiyosyaList()
        End If
    End Sub
    ''' <summary>
    ''' Rejects choosing a staff member who is already chosen in another column. The combo then
    ''' returns to its previous code when that code is still among its items, and otherwise to no
    ''' selection; the revert runs with events suppressed so this handler does not run again. An
    ''' accepted choice is stored for the column, and the combos and list are rebuilt.
    ''' </summary>
    Private Sub クライアントForm_cmb担当職員Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If mIsIgnoreEvent = True Then Exit Sub
        If CType(sender, Control).Visible = False Then Exit Sub

        Dim myComboCb As cComboData = CType(CType(sender, ComboBox).SelectedItem, cComboData)

        Dim i As Integer
        Dim 選択開始時の内部キー As String = ""

        ' Finds which column raised the event; i keeps that index for the store further down.
        For i = 0 To mCmb担当職員List.Length - 1
            If sender.Equals(mCmb担当職員List(i)) Then
                選択開始時の内部キー = m選択済み_担当職員コードList(i)
                Exit For
            End If
        Next i

        Dim 選択された内部キー As String = ""
        If CType(sender, ComboBox).SelectedItem IsNot Nothing Then
            選択された内部キー = CType(CType(sender, ComboBox).SelectedItem, cComboData).内部キー
        End If
        ' Choosing the blank item (key "") skips the duplicate check and clears the column.
        If "" <> 選択された内部キー Then
            For ii As Integer = 0 To mCmb担当職員List.Length - 1
                With mCmb担当職員List(ii)
                    If sender.Equals(mCmb担当職員List(ii)) Then Continue For
                    If .SelectedItem Is Nothing Then Continue For

                    If 選択された内部キー = CType(.SelectedItem, cComboData).内部キー Then
                        MsgBox("すでに、他の場所で選択済みです。")

                        'キャンセル値の逆作成
                        For Each jj As cComboData In CType(sender, ComboBox).Items
                            If jj.内部キー = 選択開始時の内部キー Then
                                mIsIgnoreEvent = True
                                CType(sender, ComboBox).SelectedItem = jj
                                mIsIgnoreEvent = False

                                クライアントForm.My一覧SelectList_日常業務_付帯1.Focus()
                                Exit Sub
                            End If
                        Next
                        mIsIgnoreEvent = True
                        CType(sender, ComboBox).SelectedItem = Nothing
                        mIsIgnoreEvent = False
                        Exit Sub
                    End If
                End With
            Next ii

        End If
        クライアントForm.My一覧SelectList_日常業務_付帯1.Focus()

        m選択済み_担当職員コードList(i) = 選択された内部キー

        setCombo担当職員()
        refresh一覧()
    End Sub
    ''' <summary>
    ''' Answers the list control's query for one button at row 行Idx and column 列Idx. Out-of-range
    ''' indexes and columns with no chosen staff leave every output at its cleared default. A button
    ''' is marked 該当 with count 1 when the visit already lists that column's staff member.
    ''' </summary>
    Private Sub クライアントForm_My一覧_付帯_キャプション決定(sender As MyButton, 行Idx As Integer, 列Idx As Integer,
                                ByRef is該当 As Boolean, ByRef is無効 As Boolean, ByRef o個数 As Integer, ByRef oキャプション文字列 As String, ByRef oツールチップ文字列 As String)

        is該当 = False
        is無効 = False
        o個数 = 0
        oキャプション文字列 = ""
        oツールチップ文字列 = ""
        If 行Idx > m利用者日付別_画面表示用List.Length - 1 Then Exit Sub
        If 列Idx > m一行当りのボタン数 - 1 Then Exit Sub
        If mCmb担当職員List(列Idx).SelectedItem Is Nothing Then Exit Sub

        '基本　無効 選んだが割当月前でヘルパーアサイン認証なし
        is無効 = isヘルパーアサイン認証済による無効(fc.ToInt(Mid(m利用者日付別_画面表示用List(行Idx).サービスコード6桁, 1, 2)))

        'アサインで確認済の場合は無効
        If isアサイン_確認済(行Idx) Then
            is無効 = True
        End If

        '該当の可能性あり　すでに入力済みの可能性
        Dim 選択された職員コード As String = CType(mCmb担当職員List(列Idx).SelectedItem, cComboData).内部キー
        For Each 職員コード As String In m利用者日付別_画面表示用List(行Idx).担当職員コードList
            If 選択された職員コード = 職員コード Then
                is該当 = True
                o個数 = 1
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns True only when the month in the combo is before 202104, a helper assignment
    ''' certification number is present and syurui is 11 or 61. Example: month 202103, syurui 11 and
    ''' a number set give True; the same visit in 202104 gives False.
    ''' </summary>
    Private Function isヘルパーアサイン認証済による無効(syurui As Integer) As Boolean
        Dim aaa月度 = 202104
        If FCLib.fc.d日付関係.西暦YM_Int(FCLib.DateJp.CDate(CType(クライアントForm.cmb基準年月.SelectedItem, FCLib.cComboData).内部キー)) >= aaa月度 Then
            '202104月度以降はアサインを認証していなくてもヘルパーは割り当て可
            Return False
        End If

        'ヘルパーアサイン認証済みの場合、訪問介護は割り当て不可
        If "" <> FCLib.PropDB.FC_ヘルパーアサイン認証番号 AndAlso (11 = syurui OrElse 61 = syurui) Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' A button whose text is "---" is unassigned, so a click adds the column's staff member to
    ''' that visit; any other text removes them. The change stays in memory, and IsUpdate marks it
    ''' for saving.
    ''' </summary>
    Private Sub クライアントForm_My一覧_付帯_ButtonClick(sender As MyButton, itemsIdx As Integer, cd As cComboData, column As Integer)
        If 0 <= column AndAlso column <= mCmb担当職員List.Length - 1 Then

            If mCmb担当職員List(column).SelectedItem Is Nothing Then
                MsgBox("「担当職員" & (column + 1) & "」を選択してください")
                Exit Sub
            End If

            Dim str職員ID As String = CType(mCmb担当職員List(column).SelectedItem, cComboData).内部キー

            If sender._My文字列 = "---" Then
                クライアントForm.My一覧SelectList_日常業務_付帯1.Set付帯サービスボタン_該当(sender, 1)
                set担当職員コード(m利用者日付別_画面表示用List(itemsIdx), str職員ID, True)
            Else
                クライアントForm.My一覧SelectList_日常業務_付帯1.Set付帯サービスボタン_未設定(sender)
                set担当職員コード(m利用者日付別_画面表示用List(itemsIdx), str職員ID, False)
            End If

            IsUpdate = True
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when every displayed visit is blocked by helper assignment; an empty
    ''' display list also returns True.
    ''' </summary>
    Private Function isHelperAssign() As Boolean
        For ix = 0 To m利用者日付別_画面表示用List.Length - 1
            If isヘルパーアサイン認証済による無効(fc.ToInt(Mid(m利用者日付別_画面表示用List(ix).サービスコード6桁, 1, 2))) = False Then Return False
        Next
        Return True
    End Function
    ''' <summary>
    ''' A visit counts as confirmed when its 確認済 flag equals "1".
    ''' </summary>
    Private Function isアサイン_確認済(ByRef c As Integer) As Boolean
        Dim not確認済 = "1"
        If not確認済 = m利用者日付別_画面表示用List(c).確認済 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' The bulk button for a column sets or clears that column's staff member on every displayed
    ''' visit, depending on the checked radio, after a yes/no confirmation. Visits blocked by helper
    ''' assignment and confirmed visits are skipped. The list is then redrawn, with mIsIgnoreRenew
    ''' cleared first so the redraw happens.
    ''' </summary>
    Private Sub クライアントForm_btn一括設定Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer
        Dim ii As Integer
        For ix As Integer = 0 To m一括設定ボタンList.Length - 1
            If m一括設定ボタンList(ix).Equals(sender) Then
                If mCmb担当職員List(ix).SelectedItem Is Nothing Then
                    MsgBox("「担当職員" & (ix + 1) & "」を選択してください")
                    Exit Sub
                End If

                If isHelperAssign() Then
                    MsgBox("担当職員(ヘルパー)の割当ては、ヘルパーアサインで行ってください。")
                    Exit Sub
                End If

                Dim msg As String = "設定"
                If クライアントForm.radio一括解除.Checked Then
                    msg = "解除"
                End If

                If MsgBox("「" + CType(mCmb担当職員List(ix).SelectedItem, cComboData).表示テキスト情報(0).表示テキスト + "」さんの一括" & msg & "を行いますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If

                For i = 0 To m利用者日付別_画面表示用List.Length - 1
                    Dim isSet As Boolean = クライアントForm.radio一括設定.Checked

                    If isヘルパーアサイン認証済による無効(fc.ToInt(Mid(m利用者日付別_画面表示用List(i).サービスコード6桁, 1, 2))) = True Then
                        Continue For
                    End If

                    If isアサイン_確認済(i) Then
                        Continue For
                    End If


                    set担当職員コード(m利用者日付別_画面表示用List(i), CType(mCmb担当職員List(ix).SelectedItem, cComboData).内部キー, isSet)
                    IsUpdate = True
                Next i
                mIsIgnoreRenew = False
                refresh一覧()
            End If
        Next ix
    End Sub
    ''' <summary>
    ''' o一覧利用者データ is a reference to a row shared with both visit lists, so slot edits show up on
    ''' screen and in the save. Clearing replaces only the first matching slot with "---". Totals
    ''' are recounted after each call.
    ''' </summary>
    Private Sub set担当職員コード(ByRef o一覧利用者データ As c一覧_日常業務_担当者管理, ByVal i担当職員コード As String, ByVal isSet As Boolean)
        If isSet = False Then
            For tix As Integer = 0 To o一覧利用者データ.担当職員コードList.Length - 1
                If i担当職員コード = o一覧利用者データ.担当職員コードList(tix) Then
                    If isSet = False Then
                        o一覧利用者データ.担当職員コードList(tix) = "---"
                        Exit For
                    End If
                End If
            Next tix
        Else
            ' Setting writes into the first empty slot unless any slot already holds the code.
            ' When all four slots hold other workers, nothing changes.
            If Array.IndexOf(o一覧利用者データ.担当職員コードList, i担当職員コード) < 0 Then
                For tix As Integer = 0 To o一覧利用者データ.担当職員コードList.Length - 1
                    If "---" = o一覧利用者データ.担当職員コードList(tix) OrElse i担当職員コード = o一覧利用者データ.担当職員コードList(tix) Then
                        o一覧利用者データ.担当職員コードList(tix) = i担当職員コード
                        Exit For
                    End If
                Next tix
            End If
        End If

        show合計_金額と件数()

    End Sub
    Private mIs強制クリックモード As Boolean
    Private mIsIgnoreEvent As Boolean
    Private mIsIgnoreRenew As Boolean
    ''' <summary>
    ''' Loads the selected month's visit rows for the chosen user and service type, then applies the
    ''' rules that hide some rows. It restores each column's staff choice from history, refills the
    ''' combos and redraws. Row data is rebuilt from the database each time, so unsaved slot edits
    ''' are discarded.
    ''' </summary>
    Private Sub createRiyosyaList()
        Using New cWaitカーソル(run.メインフレームForm, True)
            With クライアントForm
                .My一覧SelectList_日常業務_付帯1._ShowAllButton(False)

                UnSelect()

                Dim new更新キー As String = ""
                Dim d月初 As Date
                d月初 = fc.d日付関係.月初(DateJp.CDate(CType(.cmb基準年月.SelectedItem, cComboData).内部キー))
                Dim d月末 As Date
                ' The end bound includes the whole last day, up to 23:59:59.
                d月末 = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.月末(d月初)) & " 23:59:59")

                ' Single quotes in the user key are doubled before it is placed in the SQL text.
                ' When no user is selected, only records with a null 更新キー match.
                If "" <> mFirstCare_共通情報.Selected利用者Key Then
                    new更新キー = String.Format(" And [FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key.Replace("'", "''"))
                Else
                    new更新キー = " And [更新キー] Is Null"
                End If


                Dim new検索条件 As String = ""

                Dim AllBool As Boolean = 0 = クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類
                If fc_.Is複合型サービス版_認証済み OrElse fc.Is小規模多機能版_認証済み Then
                    mクリック直前_小規模多機能サービス種別 = selectedサービス種類ボタン番号_小規模多機能サービス種別()
                End If

                Dim kikan2 As New cSqlString
                ' Collects pairs of service type and own offices; each pair becomes "(type prefix
                ' = X And office = Y)" and the pairs are joined with Or. In the 小規模/複合型 editions
                ' the loop runs once with fixed types, and 99 is added or used alone depending on
                ' the button. In the standard edition, choosing a type also adds its 予防 and 総合支援
                ' counterparts, with 78 looked up as 15.
                For Each kvp As KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報) In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含む()
                    Dim soe1 As String = kvp.Key
                    If fc_.Is複合型サービス版_認証済み OrElse fc.Is小規模多機能版_認証済み Then
                        Dim syurui073 As Integer = 73
                        If fc_.Is複合型サービス版_認証済み Then
                            syurui073 = 77
                            kikan2.Add(CStr(syurui073), "'", ",", mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(syurui073))
                            syurui073 = 79
                            kikan2.Add(CStr(syurui073), "'", ",", mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(syurui073))
                        Else
                            Dim syurui075 As Integer = 75  '宿泊対象
                            kikan2.Add(CStr(syurui073), "'", ",", mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(syurui073))
                            kikan2.Add(CStr(syurui075), "'", ",", mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(syurui075))

                            syurui073 = 68  '看護小規模対象
                            syurui075 = 69 '看護小規模宿泊
                            kikan2.Add(CStr(syurui073), "'", ",", mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(syurui073))
                            kikan2.Add(CStr(syurui075), "'", ",", mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(syurui075))
                        End If
                        If AllBool OrElse 99 = クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 Then
                            If 99 = クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 Then
                                kikan2 = New cSqlString
                            End If
                            kikan2.Add(CStr(99), "'", ",", mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(99))
                        End If
                        Exit For
                    ElseIf AllBool Then
                        If "" <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(soe1) Then
                            kikan2.Add(soe1, "'", ",", mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(soe1))
                        End If
                    ElseIf soe1 = CStr(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類) Then
                        ' Type 11 itself is left out while helper assignment blocks it, but its
                        ' 総合支援 counterparts below are still added.
                        If "11" <> soe1 OrElse isヘルパーアサイン認証済による無効(11) = False Then
                            kikan2.Add(soe1, "'", ",", mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(soe1))
                            Dim soe2 As String
                            If soe1 <> "78" Then
                                soe2 = c請求_基本.Get居宅To予防_サービス種類(soe1)
                            Else
                                soe2 = c請求_基本.Get居宅To予防_サービス種類("15")
                            End If
                            If "" <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(soe2) Then
                                kikan2.Add(soe2, "'", ",", mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(soe2))
                            End If
                        End If
                        Dim myAry() As String = New String() {}
                        If soe1 <> "78" Then
                            myAry = c請求_基本.Get居宅Or予防To総合支援_サービス種類すべて(soe1)
                        Else
                            myAry = c請求_基本.Get居宅Or予防To総合支援_サービス種類すべて("15")
                        End If
                        If 0 < myAry.Length Then
                            For Each soe3 As String In myAry
                                If "" <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(soe3) Then
                                    kikan2.Add(soe3, "'", ",", mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(soe3))
                                End If
                            Next
                        End If
                    End If
                Next kvp
                For ix As Integer = 0 To kikan2.List.Length - 1
                    new検索条件 = fc.s文字関係.connect文字列(new検索条件, String.Format("(SubString([対象_サービス種類], 1, 2) = '{0}' And [FK_サービス事業所] = '{1}')", kikan2.List(ix), kikan2.ExtraList(ix)), " Or ")
                Next
                If "" <> new検索条件 Then
                    new検索条件 = " And (" & new検索条件 & ")"
                End If

                '【ここから集計】
                Dim ado As cAdo = fc.AdoObj_Seq
                Dim p As cAdo = ado
                Dim m月間単位情報List As New List(Of c請求_月単位情報)
                Dim w月単位情報 As c請求_月単位情報

                ' Monthly per-user billing info is loaded first, because each visit's service code
                ' is recalculated against its user's entry.
                p.GetRs_SelectAll("T_実績管理_月単位情報", "[実績_対象年月] = '" & fc.d日付関係.西暦YM_Int(d月初) & "' " & new更新キー)
                While p.EOF = False
                    w月単位情報 = New c請求_月単位情報(p.GetString("FK_利用者"), fc.d日付関係.西暦YM_Int(d月初))
                    w月単位情報.LoadData_Ado(ado, FCLib.en.プランまたは実績.実績)
                    m月間単位情報List.Add(w月単位情報)
                    p.MoveNext()
                End While

                p.GetRs_SelectAll("T_実績管理_居宅_月間", String.Format("[サービス開始日時] Between '{0}' And '{1}' {2} {3}", d月初, d月末, new検索条件, new更新キー), "[サービス開始日時]")
                Dim Cnt As Integer = -1

                ' Preallocated for 5001 visits and trimmed to the kept count after the loop.
                ReDim m利用者日付別_全利用者List(10000 / 2)

                While p.EOF = False

                    Dim WorkData As c一覧_日常業務_担当者管理
                    WorkData = New c一覧_日常業務_担当者管理
                    ' Four staff slots per visit, "---" meaning empty; the stored IDs are packed
                    ' to the front, skipping blank IDs and codes unknown to the staff cache.
                    ' Example: IDs blank, A, blank, B become A, B, ---, ---.
                    ReDim WorkData.担当職員コードList(4 - 1)
                    For X As Integer = 0 To WorkData.担当職員コードList.Length - 1
                        WorkData.担当職員コードList(X) = "---"
                    Next

                    WorkData.更新キー = p.GetString("更新キー")

                    WorkData.FK_利用者 = p.GetString("FK_利用者")
                    WorkData.cr = mCashManager.Get利用者情報(WorkData.FK_利用者)
                    WorkData.サービス日 = DateJp.CDate(fc.d日付関係.西暦YMD(p.GetDate("サービス開始日時")))
                    WorkData.開始時間 = p.GetDate("サービス開始日時")
                    WorkData.終了時間 = p.GetDate("サービス終了日時")

                    WorkData.確認済 = p.GetString("アサインPro実績_確認済フラグ")

                    'ここから、予防給付だとか、回数制限チェックを行う。
                    Dim スケジュールデータ As New c月間DB_データ
                    スケジュールデータ.LoadData_Ado(ado, FCLib.en.プランまたは実績.実績)
                    ' One-time non-insurance schedules and schedules billed on their own are not
                    ' listed.
                    If スケジュールデータ.Is保険外_一回単位_スケジュール OrElse スケジュールデータ.Is単独算定可能スケジュール Then
                        ' 表示しない
                        p.MoveNext()
                        Continue While
                    End If

                    For Each w As c請求_月単位情報 In m月間単位情報List
                        If w.FK_利用者 = WorkData.FK_利用者 Then
                            スケジュールデータ.Setサービスコード再計算(w, WorkData.cr)
                            Exit For
                        End If
                    Next w

                    Dim TCnt As Integer
                    TCnt = -1
                    For IX As Integer = 0 To WorkData.担当職員コードList.Length - 1
                        If "" <> p.GetString("担当者_ID" & IX + 1) Then
                            Dim WorkS As cデータ_ログイン
                            WorkS = mCashManager.Get職員情報(p.GetString("担当者_ID" & IX + 1))
                            If "" <> WorkS.SyokuinCode Then
                                TCnt = TCnt + 1
                                WorkData.担当職員コードList(TCnt) = WorkS.SyokuinCode
                            End If
                        End If
                    Next

                    ' Visits whose user is missing from the cache are dropped.
                    If "" = WorkData.cr.PK_Key Then
                        p.MoveNext()
                        Continue While
                    End If

                    With WorkData
                        Dim j As Boolean
                        Dim myHokensyo As cCashHokensyo = WorkData.cr.GetHokensyoInf(fc.d日付関係.月末(WorkData.サービス日), False, "")
                        WorkData.保険証情報 = myHokensyo
                        j = True
                        ' The six-digit code is the two-digit service type prefix followed by the
                        ' service code, and the display name is looked up in the master for the
                        ' visit date.
                        WorkData.サービスコード6桁 = Mid(スケジュールデータ.対象_サービス種類, 1, 2) & スケジュールデータ.対象_サービスコード
                        Dim s1 As String = ""
                        Dim kcd1 As String = ""
                        Dim tani As Integer = 0
                        Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(WorkData.サービス日, WorkData.サービスコード6桁, s1, tani, Nothing, スケジュールデータ.対象_総合事業_保険者番号)
                        WorkData.サービス名称 = s1

                        If UBound(m利用者日付別_全利用者List) <= Cnt + 1 Then
                            Cnt = 0
                        End If

                        '総合事業のマスター防止
                        If スケジュールデータ.Is保険外_スケジュール Then
                            WorkData.サービス名称 = スケジュールデータ.サービスコード名称
                        End If

                        ' For 小規模/看護小規模 visits, initial bonuses and the two nursing reduction
                        ' kinds are hidden. When a specific kind button is active, other kinds are
                        ' also hidden. The name is shortened, with short-stay visits using the
                        ' short-stay abbreviation.
                        If WorkData.Is小規模多機能 Then
                            WorkData.小規模多機能サービス種別 = c共通_各サービス.小規模多機能.Cast小規模多機能サービス種別(スケジュールデータ.対象_7X_小規模多機能_サービス種別)

                            If WorkData.小規模多機能サービス種別 = en.小規模多機能サービス種別.初期加算 Then
                                j = False
                            End If
                            If WorkData.小規模多機能サービス種別 = en.小規模多機能サービス種別.訪問看護特別指示減算 Then
                                j = False
                            End If
                            If WorkData.小規模多機能サービス種別 = en.小規模多機能サービス種別.医療訪問看護減算日割 Then
                                j = False
                            End If
                            If mクリック直前_小規模多機能サービス種別 <> en.小規模多機能サービス種別.未定義 Then
                                If fc.ToInt(スケジュールデータ.対象_7X_小規模多機能_サービス種別) <> CInt(mクリック直前_小規模多機能サービス種別) Then '←　ここの条件が難しい。今は、0,00,0011が来る
                                    j = False
                                End If
                            End If
                            Dim ch As en.小規模多機能サービス種別 = WorkData.小規模多機能サービス種別
                            If スケジュールデータ.Is小規模系短期利用スケジュール Then ch = en.小規模多機能サービス種別.短期利用
                            WorkData.サービス名称 = c共通_各サービス.小規模多機能.Get小規模多機能_略称_最短(WorkData.サービス名称, WorkData.サービスコード6桁, ch)
                        End If

                        ' Type 13 visits whose 13 service kind is 2 are not listed.
                        If スケジュールデータ.Intサービス種類 = 13 Then
                            If fc.ToInt(スケジュールデータ.対象_13_サービス種別) = 2 Then
                                j = False
                            End If
                        End If

                        If j = True Then
                            Cnt = Cnt + 1
                            m利用者日付別_全利用者List(Cnt) = WorkData
                        End If
                    End With
                    p.MoveNext()
                End While


                ' When no visit was kept, Cnt is still -1 and this produces an empty array.
                ReDim Preserve m利用者日付別_全利用者List(Cnt)

                ' Order is user kana surname, then given name, then start time.
                Array.Sort(m利用者日付別_全利用者List, New cソート_利用者別())

                Make初期データリスト(m利用者日付別_全利用者List)

                ' From here the current user is the one under which the next history save is
                ' stored.
                mクリック直前_FK_利用者 = mFirstCare_共通情報.Selected利用者Key
                For I As Integer = 0 To m選択済み_担当職員コードList.Length - 1
                    m選択済み_担当職員コードList(I) = getヒストリ(I)
                Next
                setCombo担当職員()

                IsUpdate = False

                p = Nothing

                refresh一覧()
            End With
        End Using
    End Sub
    ''' <summary>
    ''' Uses the same month and user filter as createRiyosyaList, limited to types A1 to A4 at the
    ''' own offices, and returns True as soon as one record exists.
    ''' </summary>
    Private Function isA1Exist() As Boolean
        Dim myFlag As Boolean = False
        With クライアントForm

            Dim new更新キー As String = ""
            Dim d月初 As Date
            d月初 = fc.d日付関係.月初(DateJp.CDate(CType(.cmb基準年月.SelectedItem, cComboData).内部キー))
            Dim d月末 As Date
            d月末 = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.月末(d月初)) & " 23:59:59")

            If "" <> mFirstCare_共通情報.Selected利用者Key Then
                new更新キー = String.Format(" And [FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key.Replace("'", "''"))
            Else
                new更新キー = " And [更新キー] Is Null"
            End If


            Dim new検索条件 As String = ""

            Dim syu As Integer

            Dim kikan2 As New cSqlString

            kikan2.Add("A1", "'", ",", mCashManager.get_認証適用後のサービス種類別自社FK_事業所List("A1"))
            kikan2.Add("A2", "'", ",", mCashManager.get_認証適用後のサービス種類別自社FK_事業所List("A2"))
            kikan2.Add("A3", "'", ",", mCashManager.get_認証適用後のサービス種類別自社FK_事業所List("A3"))
            kikan2.Add("A4", "'", ",", mCashManager.get_認証適用後のサービス種類別自社FK_事業所List("A4"))
            For ix As Integer = 0 To kikan2.List.Length - 1
                new検索条件 = fc.s文字関係.connect文字列(new検索条件, String.Format("(SubString([対象_サービス種類], 1, 2) = '{0}' And [FK_サービス事業所] = '{1}')", kikan2.List(ix), kikan2.ExtraList(ix)), " Or ")
            Next
            If "" <> new検索条件 Then
                new検索条件 = " And (" & new検索条件 & ")"
            End If

            '【ここから集計】
            Dim ado As cAdo = fc.AdoObj_Seq
            With ado
                ado.GetRs_SelectAll("T_実績管理_居宅_月間", String.Format("[サービス開始日時] Between '{0}' And '{1}' {2} {3}", d月初, d月末, new検索条件, new更新キー), "[サービス開始日時]")
                While .EOF = False
                    myFlag = True
                    Exit While
                End While
            End With
        End With
        Return myFlag
    End Function

    ''' <summary>
    ''' Copies the insurance card valid in the selected month into the row's data; cards without an
    ''' insured number leave the row unchanged.
    ''' </summary>
    Public Overrides Sub SetData1行分(id As c一覧表示_データクラス)
        If id.利用者キャッシュデータ Is Nothing Then Exit Sub

        Dim wcr As cCashRiyosya = id.利用者キャッシュデータ

        Dim myHokensyo As cCashHokensyo = wcr.GetHokensyoInf(DateJp.CDate(CType(クライアントForm.cmb基準年月.SelectedItem, cComboData).内部キー), False, "")
        If myHokensyo.HihoNo <> "" Then

            id.被保険者証データ = myHokensyo
            id.要介護度 = myHokensyo.Yokaigodo
            id.Dis要介護度 = myHokensyo.Yokaigodo
            id.Chk予防 = myHokensyo.IsYobo
        End If
    End Sub

    ''' <summary>
    ''' Skipped while mIsIgnoreRenew is set, so batch updates redraw only once.
    ''' </summary>
    Private Sub refresh一覧()
        If mIsIgnoreRenew Then Exit Sub

        MyBase.Reload画面上のリスト(True)
    End Sub

    ''' <summary>
    ''' Users without an insured number on their card for the selected month are left out of the
    ''' list.
    ''' </summary>
    Public Overrides Function Is利用者_一覧リスト_登録可能(cr As cCashRiyosya) As Boolean
        Dim WHok As cCashHokensyo
        Dim myFlag As Boolean = True

        WHok = cr.GetHokensyoInf(DateJp.CDate(CType(クライアントForm.cmb基準年月.SelectedItem, cComboData).内部キー), False, "")
        If WHok.HihoNo = "" Then
            myFlag = False
        End If

        Return myFlag
    End Function
    ''' <summary>
    ''' Lays out one screen row at fixed x offsets: date at 2, weekday at 52, time at 102 and
    ''' service name at 184 (first 10 characters). Saturday and Sunday weekdays get their own
    ''' colors. A visit spanning "00:00-23:59" gets no time text.
    ''' </summary>
    Public Overrides Sub Display1行分(ByRef cd As c一覧ComboData, ByVal id As c一覧表示_データクラス)
        If id.利用者キャッシュデータ Is Nothing Then Exit Sub
        Dim 項目位置 As Integer
        Dim 表示文字列 As String
        cd = New c一覧ComboData(False, "", "", id.内部キー_更新キー)
        Dim BackColor As Color = Color.Black
        Dim Forecolor As Color = Color.Black
        項目位置 = 2
        表示文字列 = ""

        c一覧表示_基本クラス.Create表示項目(cd, fc.d日付関係.和暦MD(id.表示用_サービス日), 項目位置, BackColor, False, False, 9)

        Dim Forecolor2 As Color = BackColor
        Select Case Mid(fc.d日付関係.曜日_String(id.表示用_サービス日), 1, 1)
            Case "土"
                Forecolor2 = Color.FromArgb(70, 130, 180)
            Case "日"
                Forecolor2 = Color.FromArgb(255, 96, 96)
        End Select

        項目位置 = 項目位置 + 50
        c一覧表示_基本クラス.Create表示項目(cd, "(" & Mid(fc.d日付関係.曜日_String(id.表示用_サービス日), 1, 1) & ")", 項目位置, Forecolor2, False, False, 9)

        項目位置 = 項目位置 + 50
        If id.表示用_サービス開始_終了時間 = "00:00-23:59" Then
        Else
            c一覧表示_基本クラス.Create表示項目(cd, id.表示用_サービス開始_終了時間, 項目位置, BackColor, False, False, 9)
        End If
        項目位置 = 項目位置 + 82
        表示文字列 = id.表示用_サービス名称

        If fc_.Is複合型サービス版_認証済み OrElse fc.Is小規模多機能版_認証済み Then
            表示文字列 = c共通_各サービス.小規模多機能.Get小規模多機能_略称(表示文字列)
        End If

        c一覧表示_基本クラス.Create表示項目(cd, Mid(表示文字列, 1, 10), 項目位置, BackColor, False, False, 9)

        Dim si As Integer
        With クライアントForm.My一覧SelectList_日常業務_付帯1
            si = Math.Max(0, .My一覧SelectList1._My行頭Index)
        End With
    End Sub


    ''' <summary>
    ''' After the base class filters the display list, each entry is matched by 更新キー to its loaded
    ''' visit (first match), so the displayed array keeps the base class's order. Entries with no
    ''' matching visit are dropped by the trim.
    ''' </summary>
    Public Overrides Sub Renew表示用リストBy条件一致()
        MyBase.Renew表示用リストBy条件一致()

        ReDim m利用者日付別_画面表示用List(Me.表示データリスト.Count - 1)
        Dim cnt As Integer = -1
        Dim id更新キー As c一覧表示_データクラス
        Dim w一覧 As c一覧_日常業務_担当者管理
        Dim s職員 As String()

        For Each id更新キー In Me.表示データリスト
            For Each w一覧 In m利用者日付別_全利用者List
                If w一覧.更新キー = id更新キー.内部キー_更新キー Then
                    cnt = cnt + 1
                    m利用者日付別_画面表示用List(cnt) = w一覧
                    Exit For
                End If
            Next
        Next

        ReDim Preserve m利用者日付別_画面表示用List(cnt)

        With クライアントForm
            .My一覧SelectList_日常業務_付帯1._ShowAllButton(False)

            show合計_金額と件数()

            ' Gathers the distinct staff codes found on all loaded visits, not only the displayed
            ' ones, into at most 301 entries, filling the first empty entry; the debug combo then
            ' lists each known code with its name.
            ReDim s職員(300)
            For Each w一覧 In m利用者日付別_全利用者List
                For jx As Integer = 0 To w一覧.担当職員コードList.Length - 1
                    If "---" <> w一覧.担当職員コードList(jx) Then
                        For ix As Integer = 0 To s職員.Length - 1
                            If w一覧.担当職員コードList(jx) = s職員(ix) Then
                                Exit For
                            ElseIf "" = s職員(ix) Then
                                s職員(ix) = w一覧.担当職員コードList(jx)
                                Exit For
                            End If
                        Next
                    End If
                Next
            Next

            With .cmb担当職員一覧
                .BeginUpdate()
                With .Items
                    .Clear()
                    For ix As Integer = 0 To s職員.Length - 1
                        If "" = s職員(ix) Then Exit For
                        Dim data As cデータ_ログイン = mCashManager.Get職員情報(s職員(ix))
                        If "" <> data.SyokuinCode Then
                            .Add(data.SyokuinCode & " " & data.Sei & " " & data.Mei)
                        End If
                    Next
                End With
                .EndUpdate()
                .BringToFront()
            End With
        End With
    End Sub
    ''' <summary>
    ''' Each total counts slot matches over displayed visits only; a staff code that is missing from
    ''' the cache stays at 0. Example: a column's staff member in one slot on each of 3 shown visits
    ''' gives 3.
    ''' </summary>
    Private Sub show合計_金額と件数()

        '□人、金額の計算を行う
        Dim i As Integer = 0
        ReDim m担当職員件数List(UBound(m選択済み_担当職員コードList))

        For a As Integer = 0 To m選択済み_担当職員コードList.Length - 1
            If "---" = m選択済み_担当職員コードList(a) Then Continue For

            Dim data As cデータ_ログイン = mCashManager.Get職員情報(m選択済み_担当職員コードList(a))
            If "" = data.SyokuinCode Then Continue For

            For b As Integer = 0 To m利用者日付別_画面表示用List.Length - 1
                For c As Integer = 0 To m利用者日付別_画面表示用List(b).担当職員コードList.Length - 1
                    If data.SyokuinCode = m利用者日付別_画面表示用List(b).担当職員コードList(c) Then
                        m担当職員件数List(a) += 1
                    End If
                Next c
            Next b
        Next
        For ii As Integer = 0 To m合計件数List.Length - 1
            If "---" <> m選択済み_担当職員コードList(ii) AndAlso "" <> m選択済み_担当職員コードList(ii) Then
                ' The label is cleared for "---" or a blank code. For example, 5 visits show "計 5 件".
                m合計件数List(ii).Text = "計 " & Format(m担当職員件数List(ii), "##0") & " 件"
            Else
                m合計件数List(ii).Text = ""
            End If
        Next
    End Sub

    ''' <summary>
    ''' Under the database lock, opens the records of every displayed visit and rewrites the four
    ''' 担当者_ID fields of a record only when its packed slots differ. Failures are logged and the
    ''' lock is cancelled instead of released. The save button is switched off whether or not the
    ''' save succeeded.
    ''' </summary>
    Public Overrides Function InvokeSaveData(isNew As Boolean) As Boolean
        Dim mydb As cAdo = mLock.LockDB()
        Dim Rtn As Boolean = False

        Try
            With mydb
                Dim kik1 As New cSqlString
                Dim wData As c一覧_日常業務_担当者管理
                For Each wData In m利用者日付別_画面表示用List
                    kik1.Add(wData.更新キー, "'", ",", "")
                Next

                .GetRs_Update("T_実績管理_居宅_月間", kik1.Text("更新キー", False, False))

                Dim FHenkouFlag As Boolean
                Dim Up_WorkData As c一覧_日常業務_担当者管理
                Dim ss更新キー As String
                Dim ss As String()

                Dim sb2 As String()
                Dim ix2 As Integer
                Dim Irec As Integer = -1
                Dim ix3 As Integer
                While .EOF = False
                    FHenkouFlag = False
                    ss更新キー = .GetString("更新キー")
                    For Each Up_WorkData In m利用者日付別_画面表示用List
                        If ss更新キー = Up_WorkData.更新キー Then
                            ReDim ss(3)
                            For cnt As Integer = 0 To 3
                                ss(cnt) = .GetString("担当者_ID" & cnt + 1)
                            Next cnt

                            sb2 = New String(3) {}

                            ' Non-empty slots are packed into four positions, and unused positions
                            ' stay Nothing. Because VB string comparison treats Nothing and "" as
                            ' equal, blank fields left blank do not count as a change.
                            Irec = -1
                            For ix As Integer = 0 To Up_WorkData.担当職員コードList.Length - 1
                                If "---" <> Up_WorkData.担当職員コードList(ix) Then
                                    If 3 = Irec Then Exit For
                                    Irec = Irec + 1
                                    sb2(Irec) = Up_WorkData.担当職員コードList(ix)

                                End If
                            Next

                            For ix2 = 0 To ss.Length - 1
                                If ss(ix2) <> sb2(ix2) Then
                                    FHenkouFlag = True
                                    Exit For
                                End If
                            Next ix2

                            If FHenkouFlag = True Then
                                For ix3 = 0 To sb2.Length - 1
                                    .SetString("担当者_ID" & ix3 + 1, sb2(ix3))
                                Next
                                .Update()
                            End If
                        End If
                    Next
                    .MoveNext()
                End While
            End With
            Rtn = True
        Catch ex As Exception
            PropLog.ErrCatchMsg = ex.Message & vbCr & ex.StackTrace
        Finally
            If Not Rtn Then
                mLock.CancelLockDB(mydb)
            Else
                mLock.UnLockDB(mydb)
            End If
            If Not Rtn Then PropLog.ExceptionLog("日常業務（担当職員管理）:データ保存")
        End Try
        SetForm保存ボタン(False)
        Return Rtn
    End Function
    Private Function selectedサービス種類ボタン番号() As Integer
        Return クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類
    End Function
    ''' <summary>
    ''' Converts the currently selected pseudo service type button into a 小規模多機能 kind; other types
    ''' give 未定義, so no kind suffix is added to history keys.
    ''' </summary>
    Private Function selectedサービス種類ボタン番号_小規模多機能サービス種別() As en.小規模多機能サービス種別
        Return c共通_各サービス.小規模多機能.Cast擬似サービス種類_To_小規模多機能サービス種別(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類)
    End Function

    ''' <summary>
    ''' Saves the six combo choices under the current service type's history key for mクリック直前_FK_利用者,
    ''' the user active before the change. This runs before the list selection moves to another
    ''' user.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        MyBase.カテゴリ別共通リスト_Clicking(isCancel)

        Dim サービス種類 As Integer = selectedサービス種類ボタン番号()
        Dim 小規模多機能サービス種別 As en.小規模多機能サービス種別 = selectedサービス種類ボタン番号_小規模多機能サービス種別()

        Dim mSelected担当職員List(mCmb担当職員List.Length - 1) As String
        For ii As Integer = 0 To mCmb担当職員List.Length - 1
            If mCmb担当職員List(ii).SelectedItem Is Nothing OrElse mCmb担当職員List(ii).SelectedIndex = 0 Then
                mSelected担当職員List(ii) = ""
            Else
                mSelected担当職員List(ii) = CType(mCmb担当職員List(ii).SelectedItem, cComboData).内部キー
            End If
        Next
        Dim lakey As String = Format(サービス種類, "00")
        If 小規模多機能サービス種別 <> en.小規模多機能サービス種別.未定義 Then
            lakey = lakey & "_" & Format(CInt(小規模多機能サービス種別), "0")  'サービス種別区分
        End If

        c付帯サービス設定と表示.Save利用者別ヒストリ("担当職員管理_" & lakey, mクリック直前_FK_利用者, mSelected担当職員List)

    End Sub
    ''' <summary>
    ''' Loads the six saved choices for the current type and the previous user, then returns slot
    ''' i番号, or "" when the index is out of range.
    ''' </summary>
    Private Function getヒストリ(i番号 As Integer) As String
        Dim mSelected担当職員List(6 - 1) As String
        Dim サービス種類 As Integer = selectedサービス種類ボタン番号()
        Dim 小規模多機能サービス種別 As en.小規模多機能サービス種別 = selectedサービス種類ボタン番号_小規模多機能サービス種別()

        Dim lakey As String = Format(サービス種類, "00")
        If 小規模多機能サービス種別 <> en.小規模多機能サービス種別.未定義 Then
            lakey = lakey & "_" & Format(CInt(小規模多機能サービス種別), "0")  'サービス種別区分
        End If

        c付帯サービス設定と表示.Load利用者別ヒストリ("担当職員管理_" & lakey, mクリック直前_FK_利用者, mSelected担当職員List)

        If 0 <= i番号 AndAlso i番号 <= mSelected担当職員List.Length - 1 Then
            Return mSelected担当職員List(i番号)
        End If
        Return ""
    End Function

    ''' <summary>
    ''' One listed visit: the user, insurance card, day, times, six-digit code, display name and
    ''' four staff slots. 更新キー links it to its database record and to the base list's entries.
    ''' </summary>
    Public Class c一覧_日常業務_担当者管理
        Public FK_利用者 As String
        Public cr As cCashRiyosya
        Public 保険証情報 As cCashHokensyo

        Public サービス日 As Date
        Public 開始時間 As DateTime
        Public 終了時間 As DateTime
        Public 確認済 As String

        Public サービスコード6桁 As String
        Public サービス名称 As String
        Public 小規模多機能サービス種別 As en.小規模多機能サービス種別 = en.小規模多機能サービス種別.未定義

        ''' <summary>
        ''' True for service type prefixes 17 and 67.
        ''' </summary>
        Public ReadOnly Property Is福祉用具() As Boolean
            Get
                Return "17" = Mid(サービスコード6桁, 1, 2) OrElse
                        "67" = Mid(サービスコード6桁, 1, 2)
            End Get
        End Property
        ''' <summary>
        ''' True for prefixes 73, 75, 77, 68, 69 and 79; createRiyosyaList uses it to apply the
        ''' kind-based hiding rules.
        ''' </summary>
        Public ReadOnly Property Is小規模多機能() As Boolean
            Get
                Return "73" = Mid(サービスコード6桁, 1, 2) OrElse
                        "75" = Mid(サービスコード6桁, 1, 2) OrElse
                        "77" = Mid(サービスコード6桁, 1, 2) OrElse
                        "68" = Mid(サービスコード6桁, 1, 2) OrElse
                        "69" = Mid(サービスコード6桁, 1, 2) OrElse
                        "79" = Mid(サービスコード6桁, 1, 2)
            End Get
        End Property

        Public 担当職員コードList() As String
        Public 更新キー As String
    End Class

    ''' <summary>
    ''' Sorts Nothing before any visit, then by user kana surname, kana given name and start time;
    ''' equal keys compare as 0.
    ''' </summary>
    Private Class cソート_利用者別 : Implements Generic.IComparer(Of c一覧_日常業務_担当者管理)
        Public Function Compare(x As c一覧_日常業務_担当者管理, y As c一覧_日常業務_担当者管理) As Integer Implements Generic.IComparer(Of c一覧_日常業務_担当者管理).Compare
            If x Is Nothing AndAlso y Is Nothing Then
                Return 0
            ElseIf x Is Nothing AndAlso y IsNot Nothing Then
                Return -1
            ElseIf x IsNot Nothing AndAlso y Is Nothing Then
                Return 1
            End If

            If x.cr.KanaSei < y.cr.KanaSei Then Return -1
            If x.cr.KanaSei > y.cr.KanaSei Then Return 1
            If x.cr.KanaMei < y.cr.KanaMei Then Return -1
            If x.cr.KanaMei > y.cr.KanaMei Then Return 1
            If x.開始時間 < y.開始時間 Then Return -1
            If x.開始時間 > y.開始時間 Then Return 1

            Return 0
        End Function
    End Class
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function

End Class
