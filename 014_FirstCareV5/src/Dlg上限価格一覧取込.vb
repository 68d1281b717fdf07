''' <summary>
''' Lets the user pick an Excel workbook of rental price limits and a start year-month, then reads
''' and checks its rows and hands them to cデータ_上限価格 for saving. The file button stores the full path
''' in 読み込み対象ファイルパス and shows only the file name. The OK button checks that name, asks for
''' confirmation, converts the chosen combo entry to a numeric year-month and calls Excelからデータ取り込み.
''' That function scans every sheet for a header row and collects the rows below it. It asks once if
''' saved history runs past the start month, then saves while a progress dialog is shown; errors are
''' shown and can be appended to a log file.
''' </summary>
Public Class Dlg上限価格一覧取込
    ''' <summary>
    ''' Full path of the chosen workbook, set only by the file button together with txtファイル名; the OK
    ''' button tests the text box rather than this field.
    ''' </summary>
    Private 読み込み対象ファイルパス As String = ""

    Sub New()
        InitializeComponent()
        Me.InitializeControls()
    End Sub

    Private Sub InitializeControls()
        With Me
            .cmb開始年月.Items.Clear()
            ' The start-month choices are one base entry, then a jump of one year, then steps of
            ' three months; Do...Loop While always adds at least one entry after the jump.
            Dim Ym As Date = FCLib.DateJp.CDate("2018/10/01")
            .cmb開始年月.Items.Add(FCLib.fc.d日付関係.和暦YM(Ym, False))
            Ym = Ym.AddYears(1)
            ' The stop test compares fixed-width "yyyy/MM" strings, which sort the same way as the
            ' dates. An entry 11 months ahead is added, then Ym moves to 14 months ahead, fails
            ' the test and is not added.
            Do
                .cmb開始年月.Items.Add(FCLib.fc.d日付関係.和暦YM(Ym, False))
                Ym = Ym.AddMonths(3)
            Loop While Ym.ToString("yyyy/MM") <= Now.AddYears(1).ToString("yyyy/MM")
            ' The default is built with the same 和暦YM call and flag as the list items, so it
            ' matches one of the added strings exactly.
            .cmb開始年月.SelectedItem = FCLib.fc.d日付関係.和暦YM(FCLib.DateJp.CDate("2019/10/01"), False)
        End With
    End Sub

    ''' <summary>
    ''' Returns True only when rows were read and the save call finished without an exception; each
    ''' early Return False or caught error gives False.
    ''' </summary>
    Private Function Excelからデータ取り込み(ByVal ファイルパス As String, ByVal 開始年月 As String) As Boolean
        Dim 処理続行 As Boolean = True

        Me.OK_Button.Enabled = False
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim bar As New ProgressDialog
        bar.Title = "取り込みデータの保存"
        bar.Minimum = 0
        bar.Maximum = 100
        bar.Value = 0
        bar.Message = "データ読込中"
        bar.CancelButtonVisible = False
        ' Tells the Finally block whether bar was shown and still needs Close; the general Catch
        ' clears it after it disposes bar itself.
        Dim IsDialogShow As Boolean = False

        Dim excelAdo As FCLib.cAdo = FCLib.fc.AdoObj_Seq       'Excelからデータ取り込み用
        Dim 終了年月 As String = "999999"       'データ取り込みの時は常に、全部指定した年月から現在の年月までの終了年月データを取り込む
        Dim 入力項目 As String = ""
        Dim 読込件数 As Integer = 0
        Dim エクセルファイルを開く As NPOI.SS.UserModel.IWorkbook = Nothing
        ' kk and j are declared outside Try so the handlers can report j+1, the one-based sheet
        ' row of the failing cell, with 入力項目 naming the column.
        Dim kk As Integer = 0
        Dim j As Integer = 0
        Try
            'エクセルファイルを開く
            Dim ヘッダー項目() As String = {"", "法人名", "商品名", "型番", "全国平均貸与価格（円）", "貸与価格の上限（円）"}
            Dim l_cデータ_上限価格 As New List(Of cデータ_上限価格)

            エクセルファイルを開く = NPOI.SS.UserModel.WorkbookFactory.Create(ファイルパス)
            For kk = 0 To エクセルファイルを開く.NumberOfSheets - 1
                Dim xsh As NPOI.SS.UserModel.ISheet = エクセルファイルを開く.GetSheetAt(kk)
                ' LastRowNum is zero-based, so this skips a sheet whose last row is its first,
                ' including a sheet with only one row.
                If xsh.LastRowNum = 0 Then      'シートの一行目が空の時、次のシートへ
                    Continue For
                End If

                Dim 先頭行 As Integer = 0
                For j = 0 To xsh.LastRowNum      'LastRowNumでExcelシートの有効行の最大行を指定し，繰り返します．
                    'A列が商品コードのはじまり(空白行があるので、2行目以降に読み込み開始行を設定する)
                    If xsh.GetRow(j) IsNot Nothing AndAlso xsh.GetRow(j).GetCell(0) IsNot Nothing Then
                        If xsh.GetRow(j).GetCell(0).ToString = "商品コード" Or xsh.GetRow(j).GetCell(0).ToString = "コード" Then
                            'CELの先頭行のチェック
                            Dim l_i As Integer
                            ' When all five captions match, the loop runs out with l_i = 6, the
                            ' array length. A mismatch in column D exits with l_i = 3, so this row
                            ' is skipped and the search goes on below.
                            For l_i = 1 To ヘッダー項目.Length - 1
                                If xsh.GetRow(j).GetCell(l_i) Is Nothing OrElse xsh.GetRow(j).GetCell(l_i).ToString <> ヘッダー項目(l_i) Then
                                    Exit For
                                End If
                            Next

                            If l_i <> ヘッダー項目.Length Then
                                Continue For
                            End If

                            'ここまで来たら先頭行があっているのでデータ取得開始
                            先頭行 = j + 1
                            Exit For
                        End If
                    End If
                Next

                ' A found header always sets 先頭行 to at least 1, so 0 means this sheet has none;
                ' 読込件数 counts sheets with a header, not rows.
                If 先頭行 = 0 Then
                    '先頭が見つからないシートはみてませんよ～
                    Continue For
                End If
                読込件数 += 1

                'データ取得
                For j = 先頭行 To xsh.LastRowNum
                    Dim l_上限価格 As New cデータ_上限価格
                    Dim l_Row As NPOI.SS.UserModel.IRow = xsh.GetRow(j)

                    入力項目 = "商品コード"
                    ' Reading stops at the first missing row or empty column A cell, so rows after
                    ' a gap on the same sheet are not imported.
                    If l_Row Is Nothing OrElse l_Row.GetCell(0) Is Nothing Then
                        'これ以降データがないのでおしまい
                        Exit For
                    End If
                    l_上限価格.商品コード = l_Row.GetCell(0).ToString
                    If l_上限価格.商品コード.Equals("") Then
                        'これ以降データがないのでおしまい
                        Exit For
                    End If

                    入力項目 = "法人名"
                    ' Columns B, C, E and F are read without a null check, so a missing cell
                    ' throws NullReferenceException, which is reported with this 入力項目 and row.
                    ' Only column D may be absent, and it then becomes "".
                    l_上限価格.法人名 = l_Row.GetCell(1).ToString
                    入力項目 = "商品名"
                    l_上限価格.商品名 = l_Row.GetCell(2).ToString
                    入力項目 = "型番"
                    If l_Row.GetCell(3) Is Nothing Then
                        l_上限価格.型番 = ""
                    Else
                        l_上限価格.型番 = l_Row.GetCell(3).ToString
                    End If
                    入力項目 = "全国平均貸与価格"
                    l_上限価格.全国平均貸与価格 = l_Row.GetCell(4).ToString
                    If l_上限価格.全国平均貸与価格.Equals("") Then '全国平均貸与価格（円）が空もエラー
                        Throw New Exception("「全国平均貸与価格（円）」が設定されていません。")
                    End If
                    ' CInt throws InvalidCastException for text that is not a number; the handler
                    ' reports that as a format error for this row and column.
                    If CInt(l_上限価格.全国平均貸与価格) < 0 Then    '全国平均貸与価格の値マイナスもエラー
                        Throw New Exception("「全国平均貸与価格（円）」にマイナスの数値は設定できません。")
                    End If

                    If l_上限価格.全国平均貸与価格.Contains(",") Then '数字区切りカンマを指定の場合は一旦削除
                        l_上限価格.全国平均貸与価格 = Replace(l_上限価格.全国平均貸与価格, ",", "")
                    End If

                    入力項目 = "貸与価格の上限"
                    l_上限価格.貸与価格の上限 = l_Row.GetCell(5).ToString
                    If l_上限価格.貸与価格の上限.Equals("") Then '貸与価格の上限（円）が空もエラー
                        Throw New Exception("「貸与価格の上限（円）」が設定されていません。")
                    End If

                    If CInt(l_上限価格.貸与価格の上限) < 0 Then    '貸与価格の上限（円）の値マイナスもエラー
                        Throw New Exception("「貸与価格の上限（円）」にマイナスの数値は設定できません。")
                    End If

                    If l_上限価格.貸与価格の上限.Contains(",") Then '数字区切りカンマを指定の場合は一旦削除
                        l_上限価格.貸与価格の上限 = Replace(l_上限価格.貸与価格の上限, ",", "")
                    End If

                    'Excelから取り込んだものは必ず --／ -- で登録する
                    l_上限価格.価格適用開始年月 = 開始年月.ToString
                    l_上限価格.価格適用終了年月 = 終了年月
                    l_cデータ_上限価格.Add(l_上限価格)
                Next
            Next

            ' No sheet had a header row. This exception is thrown on purpose so the wrong-file
            ' handler below shows its message and writes its log.
            If 読込件数 = 0 Then
                Throw New IndexOutOfRangeException
            End If

            ' Headers were found but no sheet had a data row under its header; this returns False
            ' without writing a log.
            If l_cデータ_上限価格.Count = 0 Then
                MessageBox.Show("指定したExcelファイル内にデータがありません。", "処理中断", MessageBoxButtons.OK)
                Return False
            End If

            '事前に登録されている履歴を取得し、未来の履歴が存在する場合は保存確認
            Dim l_過去保存データ1 As List(Of cデータ_上限価格) = cデータ_上限価格.Load価格設定履歴(開始年月, excelAdo)
            For Each l_データ As cデータ_上限価格 In l_cデータ_上限価格
                Dim l_商品の履歴 As List(Of cデータ_上限価格) = cデータ_上限価格.Get価格設定履歴_商品コード絞込(l_過去保存データ1, l_データ.商品コード)
                ' The question is asked at most once: Yes ends the loop and all rows are saved,
                ' and any other answer returns False before anything is saved.
                If cデータ_上限価格.Is対象の年月より未来の履歴有り(l_商品の履歴, l_データ.価格適用開始年月) Then
                    If MessageBox.Show("過去の価格設定データを取り込みますが、よろしいですか。", "保存確認", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then
                        Return False
                    Else
                        Exit For
                    End If
                End If
            Next

            'ステータスのフォームを表示
            IsDialogShow = True
            ' IsDialogShow is set before Show so Finally closes the dialog even if Show or the
            ' save throws; the 0 to 100 range becomes 0 to the row count.
            bar.Maximum = l_cデータ_上限価格.Count
            bar.Message = String.Format("進捗状況 : {0}/{1}", 0, l_cデータ_上限価格.Count)
            bar.Show(Me)
            '上限価格データを更新する
            cデータ_上限価格.価格設定保存(l_過去保存データ1, l_cデータ_上限価格, bar, excelAdo)

        Catch fne As System.IO.FileNotFoundException
            MessageBox.Show("ファイルが見つかりませんでした", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            処理続行 = False

        Catch outex As System.IndexOutOfRangeException
            MessageBox.Show("「福祉用具の全国平均貸与価格及び貸与価格の上限一覧」とは異なるファイルが指定されました。" & vbNewLine & "正しいファイルを指定してください。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            データ取り込みエラー_ログ出力(String.Format("選択したファイル「{0}」の書式が正しくありません。「福祉用具の全国平均貸与価格及び貸与価格の上限一覧」のExcelファイルを指定してください。", txtファイル名.Text))
            処理続行 = False

        Catch exIvc As System.InvalidCastException
            '変換ミスの場合
            MessageBox.Show("型キャストが不正です。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            データ取り込みエラー_ログ出力(String.Format("取り込んだ「福祉用具の全国平均貸与価格及び貸与価格の上限一覧」の {0}行目「{1}」項目が正しい書式ではありません。数値が入るべき場所に文字が入っていないか等、各データが正しいか確認してください。", j + 1, 入力項目))
            処理続行 = False

        Catch exNre As System.NullReferenceException
            '選択したシートに該当する値がないと発生
            MessageBox.Show("「福祉用具の全国平均貸与価格及び貸与価格の上限一覧」とは異なるファイルが指定されました。" & vbNewLine & "正しいファイルを指定してください。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            データ取り込みエラー_ログ出力(String.Format("取り込んだ「福祉用具の全国平均貸与価格及び貸与価格の上限一覧」の {0}行目「{1}」項目が正しい書式ではありません。数値が入るべき場所に文字が入っていないか等、各データが正しいか確認してください。", j + 1, 入力項目))
            処理続行 = False

        Catch ex As Exception
            '進捗ダイアログを破棄
            If bar.IsShowed Then
                ' Only this handler disposes bar and clears IsDialogShow, so Finally does not
                ' close it again; the handlers above leave closing to Finally.
                bar.Dispose()
            End If
            IsDialogShow = False

            Dim msg As String = ex.Message
            ' An exception with no message still gets a readable text for both the message box and
            ' the log.
            If String.IsNullOrEmpty(msg) Then
                msg = "ファイルの取り込みに失敗しました。"
            End If
            MessageBox.Show(msg, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            データ取り込みエラー_ログ出力(msg)
            処理続行 = False

        Finally
            If エクセルファイルを開く IsNot Nothing Then
                エクセルファイルを開く.Close()
            End If

            '進捗ダイアログを破棄
            If IsDialogShow Then
                bar.Close()
            End If

            ' This runs on every exit path, including the early Return False statements, because
            ' Finally always runs.
            FCLib.mLock.UnLockDB(excelAdo, "", Date.MinValue)
            Me.OK_Button.Enabled = True
            Windows.Forms.Cursor.Current = Cursors.Default
        End Try

        Return 処理続行
    End Function

    Private Sub データ取り込みエラー_ログ出力(ByVal 出力メッセージ As String)
        ' Asks for a folder each time it is called; cancelling the folder dialog writes nothing.
        Dim fld As New FolderBrowserDialog

        'ダイアログの説明文を指定します。
        fld.Description = "エラーログを出力します。ファイルの保存先フォルダを指定してください。"
        '説明文の下に表示されるルートフォルダを指定します。
        'デフォルトは、デスクトップフォルダとなります。
        fld.RootFolder = Environment.SpecialFolder.Desktop
        ' 初期に選択されているフォルダを指定します。
        fld.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        '「新しいフォルダーを作成する」ボタンを表示または非表示にします。
        'デフォルトでは、「新しいフォルダーを作成する」ボタンは表示されます。
        fld.ShowNewFolderButton = True

        If fld.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

            Debug.Print(fld.SelectedPath)

            '存在するフォルダが設定されている場合
            If IO.Directory.Exists(fld.SelectedPath) Then
                ' The file is opened in append mode, so each error adds one timestamped line to
                ' the same fixed-name file in the chosen folder.
                Using sw As New IO.StreamWriter(String.Format("{0}\福祉用具貸与品上限価格一覧取り込みエラーログ.txt", fld.SelectedPath), True)
                    sw.Write(String.Format("{0}＞ {1}{2}", Now.ToString("yyyy/MM/dd HH:mm:ss"), 出力メッセージ, vbNewLine))
                End Using
                MsgBox("エラーログをテキストファイルに出力しました。")
            Else
                ' An existing folder is required, so the method calls itself to ask again until
                ' the user picks one or cancels.
                MsgBox("存在するフォルダを指定してください。")
                データ取り込みエラー_ログ出力(出力メッセージ)
            End If

        End If

    End Sub

    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        ' SelectedItem holds an era-style string added in InitializeControls; it is passed through
        ' DateJp.CDate and 西暦YM_Int to give the numeric start month.
        Dim 一覧年月 As Object = Me.cmb開始年月.SelectedItem
        If txtファイル名.Text.Equals("") Then
            MsgBox("取込ファイルを指定してください。")
            Exit Sub
        End If

        Dim 保存コメント As String = "指定した「上限一覧ファイル」を取り込みますか？" & vbNewLine & "このファイルの適用開始年月は「" & 一覧年月.ToString & "」です。"
        If MessageBox.Show(保存コメント, "保存確認", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        With Me
            '取り込んでいる時はボタン等操作できなくする

            If .Excelからデータ取り込み(読み込み対象ファイルパス, FCLib.fc.d日付関係.西暦YM_Int(FCLib.DateJp.CDate(一覧年月.ToString)).ToString) Then
                ' The dialog closes only after a successful import; when the import returns False
                ' it stays open for another file or month.
                MsgBox("データを保存しました。")
                Me.Close()
            End If
        End With
    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnファイル選択_Click(sender As System.Object, e As System.EventArgs) Handles btnファイル選択.Click
        Dim フォルダ名 As String = ""
        Dim ファイル名 As String = ""

        Dim o As New OpenFileDialog
        o.FileName = ""
        o.InitialDirectory = ""
        o.Filter = "Excelファイル(*.xlsx;*.xls)|*.xlsx;*xls"
        o.FilterIndex = 1
        o.Title = "開くファイルを選択してください。"
        o.RestoreDirectory = True
        o.CheckFileExists = True
        o.CheckPathExists = True

        ' Cancelling keeps the earlier selection, because the method exits before either the field
        ' or the text box is written.
        If o.ShowDialog = Windows.Forms.DialogResult.OK Then
            フォルダ名 = o.FileName
            ファイル名 = System.IO.Path.GetFileName(フォルダ名)
        Else
            Exit Sub
        End If

        '読み込み対象ファイルパスに選択したファイルを設定する
        Me.読み込み対象ファイルパス = フォルダ名

        '選択したファイル名をテキストボックスに表示
        Me.txtファイル名.Text = ファイル名
    End Sub
End Class
