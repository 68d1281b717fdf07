' Loads care-billing CSV files, checks them, and shows their forms in a list view with a print
' preview. Data comes in two ways: in FC mode the constructor reads every CSV under 起動時データパス, and
' otherwise the data-load button reads the files the user picks. Either way the rows pass through
' Csv読み込み, which validates them with ErrorCheck, then CSVデータToメモリ, then the print-button handler,
' which builds the grouped lists, fills the list view and renders the preview. All steps share
' state through the class fields and through unshown globals such as m共通情報, PropRes and Run.
' ListOfListReocord must be rebuilt before make様式リスト and メモリTo印刷 run, and the list-view click
' handler relies on selected様式リスト, which the print handler creates.
Option Strict Off
Option Explicit On
Public Class c請求viewer_メイン画面
    Inherits c画面_基本
    ''' <summary>
    ''' The constructor creates this form and also hands it to Run.クライアントForm, so other code works
    ''' on the same instance.
    ''' </summary>
    Private クライアントForm As f請求viewer_メイン画面
    ''' <summary>
    ''' The print handler replaces this with a new instance on every run, and the list-view click
    ''' handler either fills or blanks its fields to filter printing.
    ''' </summary>
    Private selected様式リスト As c様式リスト
    ''' <summary>
    ''' Index of the highlighted list-view row, or -1 when none is highlighted; clicking the same
    ''' row a second time matches this value and clears the selection.
    ''' </summary>
    Private selectedListViewIndex As Integer = -1
    ''' <summary>
    ''' Holds the records from every CSV file that passed validation. CSVデータToメモリ replaces the whole
    ''' list on each load.
    ''' </summary>
    Private ListAllRecord As New List(Of cRecord)
    ''' <summary>
    ''' Grouped lists built from ListAllRecord for the current print mode. They are also handed to
    ''' the print-settings dialog.
    ''' </summary>
    Private ListOfListReocord As New List(Of cListRecord)
    ''' <summary>
    ''' Holds one entry per list-view row, in the same order as the rows. The click handler reads it
    ''' by the selected row index, so it must stay in step with ListView_様式.Items.
    ''' </summary>
    Private List様式リストコントロール As List(Of c様式リスト)

    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function
    ''' <summary>
    ''' This screen has no base data object, so it returns Nothing.
    ''' </summary>
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Nothing
    End Function

    ''' <summary>
    ''' No input to validate, so every save check is accepted.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Load handler; its only work is refreshing the shared category lists.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始(sender As Object, e As EventArgs)
        With クライアントForm
        End With
        Notifyカテゴリ別共通リスト_Refresh()
    End Sub

    ''' <summary>
    ''' Builds the form and sets the buttons for FC mode. It then sets up the list view and wires
    ''' the handlers, and in FC mode it loads the data and starts printing at once, with no user
    ''' action.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        クライアントForm = New f請求viewer_メイン画面
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        With クライアントForm
            ' In FC mode the data-load button is hidden and the print-settings button moves up 13
            ' pixels into its place. For the listed certificate forms, list printing is turned
            ' off.
            If PropRes.IsFC起動 Then
                .btnデータ読み込み.Visible = False
                .btn印刷設定.Top = .btn印刷設定.Top - 13
                If (PropRes.Is様式二_証明書) Or (PropRes.Is様式七_証明書) Then
                    .btn一覧印刷.Enabled = False
                ElseIf (PropRes.Is様式三_証明書) OrElse (PropRes.Is様式四_証明書) Then
                    .btn一覧印刷.Enabled = False
                ElseIf (PropRes.Is様式八_証明書) Then
                    .btn一覧印刷.Enabled = False
                ElseIf (PropRes.Is様式九_証明書) Then
                    .btn一覧印刷.Enabled = False
                ElseIf (PropRes.Is様式六_証明書) Then
                    .btn一覧印刷.Enabled = False
                End If
            End If
        End With
        ' Details view with full-row selection and grid lines; the header is Nonclickable, so
        ' clicking a column header does nothing.
        With クライアントForm.ListView_様式
            .View = View.Details
            .FullRowSelect = True
            .GridLines = True
            .HeaderStyle = ColumnHeaderStyle.Nonclickable
        End With


        'リスナーはちゃんとしたイベントが発生するようにセットした後に追加する必要が有るため。
        AddHandler_Event()

        ' The print handler is called directly with a button as sender, because it picks 様式 or 一覧
        ' mode from the sender's Name. Certificate forms always print as 様式; other forms follow
        ' PropRes.Is起動時_一覧印刷.
        If PropRes.IsFC起動 Then
            'データ読み込み処理を行う。
            CSVデータToメモリ(Csv読み込み(FC起動時_ファイル読み込み()))
            If (PropRes.Is様式二_証明書) Or (PropRes.Is様式七_証明書) Then
                クライアントForm_btn様式印刷Click(クライアントForm.btn様式印刷, Nothing)
            ElseIf (PropRes.Is様式三_証明書) OrElse (PropRes.Is様式四_証明書) Then
                クライアントForm_btn様式印刷Click(クライアントForm.btn様式印刷, Nothing)
            ElseIf (PropRes.Is様式六_証明書) Then
                クライアントForm_btn様式印刷Click(クライアントForm.btn様式印刷, Nothing)
            ElseIf (PropRes.Is様式八_証明書) Then
                クライアントForm_btn様式印刷Click(クライアントForm.btn様式印刷, Nothing)
            ElseIf (PropRes.Is様式九_証明書) Then
                クライアントForm_btn様式印刷Click(クライアントForm.btn様式印刷, Nothing)
            Else
                If (PropRes.Is起動時_一覧印刷) Then
                    クライアントForm_btn様式印刷Click(クライアントForm.btn一覧印刷, Nothing)
                Else
                    クライアントForm_btn様式印刷Click(クライアントForm.btn様式印刷, Nothing)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both print buttons share one handler and are told apart by the sender. The handlers are
    ''' added only after the form is fully set up, so setup changes fire no events.
    ''' </summary>
    Private Sub AddHandler_Event()
        AddHandler クライアントForm.Load, AddressOf クライアントForm_Myプログラム開始
        AddHandler クライアントForm.btnデータ読み込み.Click, AddressOf クライアントForm_btnデータ読み込みClick
        AddHandler クライアントForm.btn様式印刷.Click, AddressOf クライアントForm_btn様式印刷Click
        AddHandler クライアントForm.btn一覧印刷.Click, AddressOf クライアントForm_btn様式印刷Click
        AddHandler クライアントForm.ListView_様式.Click, AddressOf クライアントForm_ListView_様式Click
        AddHandler クライアントForm.btn印刷設定.Click, AddressOf クライアントForm_btn印刷設定Click

    End Sub

    ''' <summary>
    ''' Passes the current grouped lists to the print-settings dialog. If the user confirms,
    ''' printing runs again in the last chosen mode, which rebuilds the lists, the rows and the
    ''' preview.
    ''' </summary>
    Private Sub クライアントForm_btn印刷設定Click(sender As Object, e As EventArgs)
        Dim dlg As New Dlg印刷設定
        dlg.ListRecord = ListOfListReocord
        dlg.ShowDialog(Run.メインフレームForm)
        If dlg.IsOk Then
            If m共通情報.Is一覧印刷 Then
                クライアントForm_btn様式印刷Click(クライアントForm.btn一覧印刷, Nothing)
            Else
                クライアントForm_btn様式印刷Click(クライアントForm.btn様式印刷, Nothing)
            End If
        End If
        dlg.Dispose()
    End Sub
    ''' <summary>
    ''' Opens the loader dialog; if the user cancels, nothing changes. If the user confirms, it
    ''' loads the selected CSV files, asks 様式 or 一覧, and starts the print handler in that mode.
    ''' </summary>
    Private Sub クライアントForm_btnデータ読み込みClick(sender As Object, e As EventArgs)
        Dim ccユニット As New c請求viewer_データ読み込み
        ccユニット.Getフォーム_クライアント.ShowDialog(Run.メインフレームForm)
        If ccユニット.IsOk Then
            CSVデータToメモリ(Csv読み込み(ccユニット.List_CSVファイルリスト))
            Dim dlg選択 As New Dlg様式or一覧
            dlg選択.ShowDialog(Run.メインフレームForm)
            If (dlg選択.IsClick一覧 = True) Then
                クライアントForm_btn様式印刷Click(クライアントForm.btn一覧印刷, Nothing)
            Else
                クライアントForm_btn様式印刷Click(クライアントForm.btn様式印刷, Nothing)
            End If
            dlg選択.Dispose()
        End If

    End Sub
    ''' <summary>
    ''' Main rebuild routine. The sender must be a Button or CType throws. The routine sets the mode
    ''' flags, regroups ListAllRecord, rebuilds the list-view rows, and renders the preview with no
    ''' filter.
    ''' </summary>
    Private Sub クライアントForm_btn様式印刷Click(sender As Object, e As EventArgs)
        Dim btn As Button = CType(sender, Button)
        selected様式リスト = New c様式リスト
        selectedListViewIndex = -1

        btn.ForeColor = Color.Blue
        ' Mode comes from the control Name. Any button whose name is not btn様式印刷 counts as list
        ' printing.
        If btn.Name = "btn様式印刷" Then
            クライアントForm.btn一覧印刷.ForeColor = Color.Black
            m共通情報.Is一覧印刷 = False
        Else
            クライアントForm.btn様式印刷.ForeColor = Color.Black
            '印刷ボタンをavaにした場合通常一覧かavaかを選べる状態にしておきたい。
            m共通情報.Is一覧印刷_医療分 = False
            ' When the DB name contains any of the four facility-type substrings, the user chooses
            ' between the classic list and the 医療分 list. Any choice other than classic sets the
            ' 医療分 flag. For other DBs the flag stays False.
            If (0 < InStr(PropRes.SQL_DbName, "老健")) OrElse (0 < InStr(PropRes.SQL_DbName, "特養")) OrElse (0 < InStr(PropRes.SQL_DbName, "医療院")) OrElse (0 < InStr(PropRes.SQL_DbName, "小特")) Then
                Dim dlg = New dlg一覧印刷選択
                With dlg
                    .ShowDialog()
                    If (.Is選択_従来の一覧印刷 = True) Then
                        '.Is選択_医療分一覧印刷=Trueの時
                        'Do nothing.
                    Else
                        m共通情報.Is一覧印刷_医療分 = True
                    End If
                End With
            End If

            ' Set after the dialog so the grouping below sees list mode.
            m共通情報.Is一覧印刷 = True
        End If

        'ListAllRecord
        ListOfListReocord = makeListFromAllRecored(ListAllRecord, m共通情報.Is一覧印刷)

        'Global変数にデータをセットしてから実行しないとエラーとなる。
        make様式リスト()
        'プレビュー画面を表示すればメモリから印刷を行う必要なし
        メモリTo印刷(Nothing)

        'ListViewの色を戻しておく
        With クライアントForm.ListView_様式
            ' After a rebuild no row is selected, so every highlight is cleared to match
            ' selectedListViewIndex being -1.
            Dim lvi As ListViewItem
            For Each lvi In .Items
                lvi.BackColor = Color.White
            Next
        End With
    End Sub
    ''' <summary>
    ''' Clicking a new row copies its key fields from List様式リストコントロール and highlights it orange, then
    ''' previews only that row. Clicking the same row again clears the selection and previews
    ''' everything by passing Nothing.
    ''' </summary>
    Private Sub クライアントForm_ListView_様式Click(sender As Object, e As EventArgs)
        With クライアントForm.ListView_様式
            Dim lvi As ListViewItem
            For Each lvi In .Items
                lvi.BackColor = Color.White
            Next
            ' With no sender, the blanked selection object itself is passed to printing, not
            ' Nothing as in the deselect branch below.
            If sender Is Nothing Then
                selected様式リスト.事業所番号 = ""
                selected様式リスト.様式番号 = ""
                selected様式リスト.年月 = ""
                selected様式リスト.件数 = 0
                selected様式リスト.交換情報識別番号 = ""
                メモリTo印刷(selected様式リスト)
            Else
                ' SelectedIndices(0) assumes a row is selected at the time of the click.
                If (selectedListViewIndex = .SelectedIndices(0)) Then
                    selected様式リスト.事業所番号 = ""
                    selected様式リスト.様式番号 = ""
                    selected様式リスト.年月 = ""
                    selected様式リスト.件数 = 0
                    selected様式リスト.交換情報識別番号 = ""
                    selectedListViewIndex = -1
                    メモリTo印刷(Nothing)
                Else
                    selectedListViewIndex = .SelectedIndices(0)
                    selected様式リスト.事業所番号 = List様式リストコントロール(selectedListViewIndex).事業所番号
                    selected様式リスト.様式番号 = List様式リストコントロール(selectedListViewIndex).様式番号
                    selected様式リスト.年月 = List様式リストコントロール(selectedListViewIndex).年月
                    ' The 人数 column is left blank when 件数 is 0 (see make様式リスト), so blank maps back
                    ' to 0; for example, text "12" gives 12.
                    If "" <> .SelectedItems(0).SubItems(3).Text Then
                        selected様式リスト.件数 = CInt(.SelectedItems(0).SubItems(3).Text)
                    Else
                        selected様式リスト.件数 = 0
                    End If
                    selected様式リスト.交換情報識別番号 = List様式リストコントロール(selectedListViewIndex).交換情報識別番号
                    .SelectedItems(0).BackColor = Color.Orange
                    メモリTo印刷(selected様式リスト)
                End If
            End If
        End With
    End Sub
#Region "ファイル読み込み関連処理"
    ''' <summary>
    ''' Returns the full path of every .csv file under 起動時データパス, subfolders included, in the order
    ''' GetFiles returns them.
    ''' </summary>
    Private Function FC起動時_ファイル読み込み() As List(Of String)
        Dim fileslist As New List(Of String)
        Dim ExeDirectory As New System.IO.DirectoryInfo(起動時データパス) 'ルートフォルダーを取得します。
        Dim AllxmlFile As New List(Of System.IO.FileInfo)
        Dim xmlFilesNames As New List(Of String)

        AllxmlFile.Clear()
        AllxmlFile.AddRange(ExeDirectory.GetFiles("*.csv", System.IO.SearchOption.AllDirectories))

        For Each xmlFile As System.IO.FileInfo In AllxmlFile
            'csvファイルフルパスを保存する。
            fileslist.Add(xmlFile.FullName)
        Next
        Return fileslist
    End Function

    ''' <summary>
    ''' Reads each file as Shift-JIS, splits every line on commas, and removes all double quotes. It
    ''' checks every row, passing the row before it. A file with any error is left out entirely and
    ''' reported in one message box, while good files are added in input order. Afterwards the
    ''' csvfiles work folder under the application directory is emptied.
    ''' </summary>
    Private Function Csv読み込み(ByVal p_csvFilesList As List(Of String)) As List(Of List(Of String()))
        Dim return_csvDataListList As New List(Of List(Of String()))
        Dim csvRecordsList As List(Of String())
        Dim ErrMessage As String
        Dim ErrMessagesList As List(Of String)
        Dim ErrMessageMix As String
        Dim preRecordDataArray() As String = New String(0) {}

        For Each fileName As String In p_csvFilesList
            Dim recordCSV As String
            Dim recordDataArray As String()
            Dim i As Integer
            Dim gyoNo As Integer
            csvRecordsList = New List(Of String())
            ErrMessagesList = New List(Of String)
            Dim reader As New System.IO.StreamReader(fileName, System.Text.Encoding.GetEncoding("Shift-JIS"))
            Try

                recordCSV = reader.ReadLine
                gyoNo = 1
                ErrMessageMix = ""
                Do Until IsNothing(recordCSV)
                    ' Quoted commas are split too: "a,b" turns into two fields, a and b, once the
                    ' quotes are removed.
                    recordDataArray = recordCSV.Split(","c)
                    For i = 0 To UBound(recordDataArray)
                        ' InStr returns a position, and any non-zero value counts as True.
                        If InStr(recordDataArray(i), """") Then
                            recordDataArray(i) = recordDataArray(i).Replace("""", "")
                        End If
                    Next
                    csvRecordsList.Add(recordDataArray)
                    ' The next line is read before the check runs, but the check uses the array
                    ' already built for the current line.
                    recordCSV = reader.ReadLine
                    ErrMessage = ErrorCheck(fileName, recordDataArray, preRecordDataArray, gyoNo)
                    gyoNo = gyoNo + 1
                    If "" <> ErrMessage Then
                        ErrMessagesList.Add(ErrMessage)
                    End If
                    ' The previous-row array is declared outside the file loop, so the first row
                    ' of each file sees the last row of the file before it.
                    preRecordDataArray = recordDataArray
                Loop
                'エラーが見つかった場合は読み込まない。
                If 0 <> ErrMessagesList.Count Then
                    For Each errString As String In ErrMessagesList
                        ErrMessageMix = ErrMessageMix & vbCr & errString & vbCr
                    Next
                    MsgBox("エラーが見つかったので、このcsvファイルは読み込みません。" & vbCr & fileName & vbCr & ErrMessageMix)
                Else
                    return_csvDataListList.Add(csvRecordsList)
                End If
            Finally
                ' The Finally block closes the reader even when a check throws partway through the
                ' file.
                reader.Close()
            End Try
        Next

        '印刷に不要なcsvファイルは削除する
        Dim 作業用フォルダパス As String = My.Application.Info.DirectoryPath & "\csvfiles"
        Dim 作業用フォルダ As New System.IO.DirectoryInfo(作業用フォルダパス)
        ' The folder is created if it is missing, so GetFiles below has a folder to read.
        If Not System.IO.Directory.Exists(作業用フォルダパス) Then
            System.IO.Directory.CreateDirectory(作業用フォルダパス)
        End If
        Dim AllFile As New List(Of System.IO.FileInfo)
        AllFile.AddRange(作業用フォルダ.GetFiles("*", System.IO.SearchOption.AllDirectories))
        ' Files are deleted first, at every depth, so the top-level subfolders are empty by the
        ' time they are deleted below.
        For Each f As System.IO.FileInfo In AllFile
            f.Delete()
        Next
        For Each d As System.IO.DirectoryInfo In 作業用フォルダ.GetDirectories
            d.Delete()
        Next

        Return return_csvDataListList
    End Function
    ''' <summary>
    ''' Turns each file's rows into cRecord objects and stamps each one with that file's submission
    ''' month.
    ''' </summary>
    Private Sub CSVデータToメモリ(ByVal p_csvDataList As List(Of List(Of String())))
        ListAllRecord = New List(Of cRecord)
        Dim record As cRecord
        Dim moto_Record() As String
        Dim value_Record() As String
        Dim disp年月 As String
        For Each csvData As List(Of String()) In p_csvDataList
            disp年月 = ""
            If 0 < csvData.Count Then
                moto_Record = csvData.Item(0)
                ' ReDim Preserve copies the first row into a new 12-element array, so index 10
                ' exists even when the row is shorter; the stored row is left unchanged.
                ReDim Preserve moto_Record(11)
                ' Field 10 of the first row, the control record, is the month every record in the
                ' file is stamped with.
                disp年月 = moto_Record(10)
            End If
            For Each value_Record In csvData
                ' Rows with fewer than three fields, for example a two-field end record, are
                ' skipped and produce no record.
                If UBound(value_Record) < 2 Then
                    'データレコードのエラーは既に認知済み。
                Else
                    record = New cRecord
                    record.SetRecord(value_Record)
                    record.提出年月 = disp年月
                    ListAllRecord.Add(record)
                End If
            Next
        Next
    End Sub
#End Region
    ''' <summary>
    ''' Groups records that have a non-empty 交換情報識別番号. Each record is added to every existing list
    ''' that ComparClass matches, and only a record with no match starts a new list. In list mode,
    ''' new lists of type 様式一 or 様式一の二 are not kept, so records that would start one are dropped.
    ''' The result is then sorted.
    ''' </summary>
    Public Function makeListFromAllRecored(ByVal iAllrecord As List(Of cRecord), ByVal iIs一覧印刷 As Boolean) As List(Of cListRecord)
        Dim WorkedReturnListOfListRecord As New List(Of cListRecord)
        '一旦保留
        Dim maemae番号 As String
        Dim mae番号 As Integer
        For Each record In iAllrecord
            If record._交換情報識別番号 <> "" Then
                Dim Is同じリスト As Boolean = True
                For Each ListRecord In WorkedReturnListOfListRecord
                    ' There is no Exit For, so a record matching two lists is added to both.
                    If cListRecord.ComparClass(ListRecord, record) Then
                        ListRecord._MyListOfRecord.Add(record)
                        ' Despite its name, the flag stays True only when no existing list
                        ' matched.
                        Is同じリスト = False
                    End If
                Next
                If Is同じリスト Then
                    Dim newListRecord As New cListRecord(record)
                    If ((iIs一覧印刷) And ((newListRecord.交換情報識別番号 = num識別番号.様式一) OrElse (newListRecord.交換情報識別番号 = num識別番号.様式一の二))) Then
                        'Do nothing.
                    Else
                        WorkedReturnListOfListRecord.Add(newListRecord)
                    End If
                End If
            End If
        Next
        'Dictionaryは追加した順に返って来ない。
        Dim 並び順Dictionary As New System.Collections.Generic.Dictionary(Of cListRecord, Integer)
        '勝手に並び替え
        For i As Integer = 0 To WorkedReturnListOfListRecord.Count - 1
            Dim ListRecordRecord As cListRecord
            Dim 表示用事業所番号 As String
            ListRecordRecord = WorkedReturnListOfListRecord(i)
            表示用事業所番号 = ListRecordRecord.Get表示用事業所番号(m共通情報.Is一覧印刷, PropIni.Print請求_様式二事業所分割, PropIni.Print請求_様式二一覧分割, ListRecordRecord.交換情報識別番号, ListRecordRecord.事業所番号)
            ' mae番号 starts at 0, so the first list gets key 0 whether or not this test passes.
            If (表示用事業所番号 <> maemae番号) Then
                mae番号 = i
                maemae番号 = 表示用事業所番号
            End If
            並び順Dictionary.Add(ListRecordRecord, mae番号)
        Next

        ' OrderBy is stable. Lists with equal keys are ordered by 年月, except 様式十一 lists, which use
        ' the latest 対象年月 among their records.
        Return WorkedReturnListOfListRecord.OrderBy(Function(y) 並び順Dictionary(y)).ThenBy(Function(y) If(y.交換情報識別番号 = num識別番号.様式十一, (y._MyListOfRecord.Max(Function(r) r._対象年月)), y.年月)).ToList
    End Function
    ''' <summary>
    ''' Each grouped list adds its own entries to a fresh List様式リストコントロール, and the list view is then
    ''' rebuilt row for row from it. Rows and entries share indexes, which the click handler depends
    ''' on.
    ''' </summary>
    Private Sub make様式リスト()
        List様式リストコントロール = New List(Of c様式リスト)
        Dim nowIndex As Integer
        For Each ListRecord As cListRecord In ListOfListReocord
            ListRecord.MakeSelectList(List様式リストコントロール)
        Next
        '検索条件クリア
        With クライアントForm.ListView_様式
            .Columns.Clear()
            .Columns.Add("事業所番号", 95, HorizontalAlignment.Center)
            .Columns.Add("様式", 80, HorizontalAlignment.Center)
            .Columns.Add("年月", 60, HorizontalAlignment.Center)
            .Columns.Add("人数", 45, HorizontalAlignment.Center)
            .Items.Clear()
            For Each 様式リストコントロールRecord As c様式リスト In List様式リストコントロール
                .Items.Add(様式リストコントロールRecord.事業所番号, nowIndex)
                .Items(nowIndex).SubItems.Add(様式リストコントロールRecord.様式番号)
                .Items(nowIndex).SubItems.Add(様式リストコントロールRecord.年月_表示用)
                ' A zero count is shown blank; the click handler reads blank back as 0.
                If (様式リストコントロールRecord.件数 <> 0) Then
                    .Items(nowIndex).SubItems.Add(CStr(様式リストコントロールRecord.件数))
                Else
                    .Items(nowIndex).SubItems.Add("")
                End If
                ' This fifth subitem has no column, so it is not shown in Details view. It stays
                ' attached to the item.
                .Items(nowIndex).SubItems.Add(様式リストコントロールRecord.交換情報識別番号)
                nowIndex = nowIndex + 1
            Next
        End With
    End Sub

    ''' <summary>
    ''' Clears the shared print buffer and the user list. Each grouped list then prints itself with
    ''' the given selection, where Nothing means no filter, under a wait cursor, and the preview and
    ''' user list are refreshed.
    ''' </summary>
    Private Sub メモリTo印刷(ByVal SelecteedListData As c様式リスト)
        PrintDataListOfList = New List(Of List(Of c印刷_Cell))
        fc.cカーソル関係.WaitCursor(Nothing)

        mRiyosyaList.Clear()

        For Each ListRecord As cListRecord In ListOfListReocord
            ListRecord.Print(SelecteedListData)
        Next

        fc.cカーソル関係.DefaultCursor(Nothing)

        ' The old preview is closed before a new one is built from the refilled
        ' PrintDataListOfList.
        Run.印刷プレビューForm.Close()
        Run.印刷FormRenew()
        Run.RenewRiyosyaList(mRiyosyaList, True)

    End Sub
#Region "Csvエラーチェック"
    ''' <summary>
    ''' Returns "" when a row is acceptable, otherwise a message. Field 0 picks the record kind: 1
    ''' control, 2 data, 3 end. Data rows need at least four fields and are routed by the code in
    ''' field 2. Dates compare as strings, so "200603" or "" sorts below "200604" and is rejected.
    ''' </summary>
    Private Function ErrorCheck(ByVal FileName As String, ByVal NowLine As String(), ByVal PrevLine As String(), ByVal GyoNo As Integer) As String
        Dim ErrMessage As String = ""

        If (2 > NowLine.Length) Then
            ErrMessage = "項目が少なすぎます。" & FileName & GyoNo
            Return ErrMessage
        End If

        Select Case NowLine(0) 'レコード種別振り分け
            Case "1"
                ErrMessage = CtlRecordCheck(FileName, NowLine, PrevLine, GyoNo)
            Case "2"
                If (4 > NowLine.Length) Then
                    ErrMessage = "項目が少なすぎます。" & FileName & GyoNo
                    Return ErrMessage
                End If
                Select Case NowLine(2)
                    Case "7111"    '居宅療養管理指導費明細書(歯科居宅療養管理指導費明細書)
                        ErrMessage = 様式第一Check(FileName, NowLine, PrevLine, GyoNo)
                    Case "7113"    '居宅療養管理指導費集計表(歯科居宅療養管理指導費集計表)
                        ErrMessage = 様式第一Check(FileName, NowLine, PrevLine, GyoNo)
                    Case "7121"    '薬剤服用歴等管理指導明細書
                        ErrMessage = 様式第一Check(FileName, NowLine, PrevLine, GyoNo)
                    ' 8171 also appears in the next Case, but Select Case takes the first match,
                    ' so it comes here.
                    Case "7131", "7132", "71R1", "7143", "7144", "7155", "7156", "7157", "7158", "7171", "7172", "7173", "7174", "7175", "7176", "7177", "8171", "7183", "7194", "7195", "7196"
                        ErrMessage = 様式第二Check(FileName, NowLine, PrevLine, GyoNo)
                    Case "8124", "8171", "8122"
                        If "200604" > NowLine(5) Then
                            ErrMessage = "2006年3月以前のデータは再生できません" & vbCr & FileName & vbCr & "行番号：" & GyoNo
                        End If
                    Case "8125", "8123"
                        If "200604" > NowLine(5) Then
                            ErrMessage = "2006年3月以前のデータは再生できません" & vbCr & FileName & vbCr & "行番号：" & GyoNo
                        End If
                    Case "8211"
                        If "200604" > NowLine(3) Then
                            ErrMessage = "2006年3月以前のデータは再生できません" & vbCr & FileName
                        End If
                    Case "8222"
                        If "200604" > NowLine(3) Then
                            ErrMessage = "2006年3月以前のデータは再生できません" & vbCr & FileName & vbCr & "行番号：" & GyoNo
                        End If
                    ' These codes are rejected whatever their date.
                    Case "8121", "7141", "7151", "7161", "7162", "7181", "7191", "71A1", _
                         "7142", "7151", "7163", "7182", "7192", "71A2"
                        ErrMessage = "2006年3月以前のデータは再生できません" & vbCr & FileName & vbCr & "行番号：" & GyoNo
                    ' Any unlisted code rejects the row; the message points to item 3.
                    Case Else
                        ErrMessage = "交換情報識別番号が設定されていません。" & vbCr & FileName & vbCr & "行番号：" & GyoNo & "項番：" & 3 '交換情報識別番号情報の位置(3項目目)

                End Select
            Case "3"
                ErrMessage = EndRecordCheck(FileName, NowLine, PrevLine, GyoNo)
            Case Else
                ErrMessage = "レコード種別が判別できません。" & vbCr & FileName & vbCr & "行番号：" & GyoNo & "項番：" & 1 'レコード種別情報の位置(1項目目)
        End Select
        Return ErrMessage
    End Function
    ''' <summary>
    ''' A control record must have exactly 12 fields; the message gives the actual count.
    ''' </summary>
    Private Function CtlRecordCheck(ByVal FileName As String, ByVal NowLine As String(), ByVal PrevLine As String(), ByVal GyoNo As Integer) As String
        Dim ErrMessage As String = ""
        If (12 > NowLine.Length) Then
            ErrMessage = "コントロールレコードの項目が少なすぎます" & vbCr & FileName & vbCr & "項番：" & NowLine.Length
        ElseIf (12 < NowLine.Length) Then
            ErrMessage = "コントロールレコードの項目が多すぎます" & vbCr & FileName & vbCr & "項番：" & NowLine.Length
        End If
        Return ErrMessage
    End Function
    ''' <summary>
    ''' ErrorCheck has already ensured at least two fields, so reading field 1 is in range.
    ''' </summary>
    Private Function EndRecordCheck(ByVal FileName As String, ByVal NowLine As String(), ByVal PrevLine As String(), ByVal GyoNo As Integer) As String
        Dim ErrMessage As String = ""
        If (NowLine(1) = "") Then
            ErrMessage = "エンドレコードにレコード番号がありません。" & vbCr & FileName & vbCr & "行番号：" & GyoNo
        End If
        Return ErrMessage
    End Function
    ''' <summary>
    ''' The service month of 様式第一 rows is in field 3, and months before 200604 are rejected.
    ''' </summary>
    Private Function 様式第一Check(ByVal FileName As String, ByVal NowLine As String(), ByVal PrevLine As String(), ByVal GyoNo As Integer) As String
        Dim ErrMessage As String = ""
        If "200604" > NowLine(3) Then
            ErrMessage = "2006年3月以前のデータは再生できません" & vbCr & FileName & vbCr & "行番号：" & GyoNo
            Return ErrMessage
        End If

        Return ErrMessage
    End Function
    ''' <summary>
    ''' Routes on the subtype code in field 3. Subtype 11 is accepted with no check, and unknown
    ''' subtypes are rejected with item 4 named.
    ''' </summary>
    Private Function 様式第二Check(ByVal FileName As String, ByVal NowLine As String(), ByVal PrevLine As String(), ByVal GyoNo As Integer) As String
        Dim ErrMessage As String = ""

        Select Case NowLine(3)
            Case "01" '様式第二 基本情報 
                ErrMessage = 様式第二_基本Check(FileName, NowLine, PrevLine, GyoNo)
            Case "02" '様式第二 明細(1)・明細(3) 削除必要 再生対象外
                ErrMessage = 様式第二_明細Check(FileName, NowLine, PrevLine, GyoNo)
            Case "03", "13" '様式第二 
                ErrMessage = 様式第二_明細Check(FileName, NowLine, PrevLine, GyoNo)
            Case "10"
                ErrMessage = 様式第二_集計Check(FileName, NowLine, PrevLine, GyoNo)
            Case "11"
            Case "12"
                ErrMessage = 様式第二_社会福祉Check(FileName, NowLine, PrevLine, GyoNo)
            Case "04" '精神科・社会適応明細書1
                ErrMessage = 様式第二_明細Check(FileName, NowLine, PrevLine, GyoNo)
            Case "14" '社会適応・明細書(2)
                ErrMessage = 様式第二_明細Check(FileName, NowLine, PrevLine, GyoNo)
            Case Else
                ErrMessage = "レコード種別番号が見つかりません" & vbCr & FileName & vbCr & "行番号：" & GyoNo & "項番：" & 4
        End Select


        Return ErrMessage
    End Function
    ''' <summary>
    ''' The basic-information row has its month in field 4 and is held to the same 200604 limit.
    ''' </summary>
    Private Function 様式第二_基本Check(ByVal FileName As String, ByVal NowLine As String(), ByVal PrevLine As String(), ByVal GyoNo As Integer) As String
        Dim ErrMessage As String = ""
        If "200604" > NowLine(4) Then
            ErrMessage = "2006年3月以前のデータは再生できません" & vbCr & FileName & vbCr & "行番号：" & GyoNo
            Return ErrMessage
        End If
        Return ErrMessage
    End Function
    ''' <summary>
    ''' Detail rows use the same field-4 month check.
    ''' </summary>
    Private Function 様式第二_明細Check(ByVal FileName As String, ByVal NowLine As String(), ByVal PrevLine As String(), ByVal GyoNo As Integer) As String
        Dim ErrMessage As String = ""
        If "200604" > NowLine(4) Then
            ErrMessage = "2006年3月以前のデータは再生できません" & vbCr & FileName & vbCr & "行番号：" & GyoNo
            Return ErrMessage
        End If
        Return ErrMessage
    End Function
    ''' <summary>
    ''' Summary rows use the same field-4 month check.
    ''' </summary>
    Private Function 様式第二_集計Check(ByVal FileName As String, ByVal NowLine As String(), ByVal PrevLine As String(), ByVal GyoNo As Integer) As String
        Dim ErrMessage As String = ""
        If "200604" > NowLine(4) Then
            ErrMessage = "2006年3月以前のデータは再生できません" & vbCr & FileName & vbCr & "行番号：" & GyoNo
            Return ErrMessage
        End If
        Return ErrMessage
    End Function
    ''' <summary>
    ''' Social-welfare rows use the same field-4 month check.
    ''' </summary>
    Private Function 様式第二_社会福祉Check(ByVal FileName As String, ByVal NowLine As String(), ByVal PrevLine As String(), ByVal GyoNo As Integer) As String
        Dim ErrMessage As String = ""
        If "200604" > NowLine(4) Then
            ErrMessage = "2006年3月以前のデータは再生できません" & vbCr & FileName & vbCr & "行番号：" & GyoNo
            Return ErrMessage
        End If
        Return ErrMessage
    End Function

#End Region

End Class
