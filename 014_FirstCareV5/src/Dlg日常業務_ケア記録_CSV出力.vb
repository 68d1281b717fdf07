''' <summary>
''' Dialog that exports care records matching a search condition to a CSV file. The caller must set
''' KensakuSubform before showing it; on load, the condition text is displayed and the
''' selected-person option is preselected. On the export click, the radio choice decides whether
''' records for the selected person or for all people are fetched through cケア記録_データ_取得. A file name
''' is then proposed in a save dialog, and WriteCsv writes a header row plus one row per record,
''' with person and insurer details looked up from mCashManager.
''' </summary>
Public Class Dlg日常業務_ケア記録_CSV出力
    Public Property KensakuSubform As cケア記録_画面制御_検索条件

    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    ''' <summary>
    ''' Raises an exception when KensakuSubform is missing, so the search condition has to be
    ''' assigned between construction and Show.
    ''' </summary>
    Private Sub Dlg日常業務_ケア記録_CSV出力_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If KensakuSubform Is Nothing Then
            Throw New ArgumentException("検索条件未設定（KensakuSubform）")
        End If

        InitializeControl()
    End Sub

    ''' <summary>
    ''' ＣＳＶ出力ボタンクリック
    ''' </summary>
    Private Sub btnCsv_Click(sender As System.Object, e As System.EventArgs) Handles btnCsv.Click
        ' The checked radio button picks the Selected scope; otherwise every person matching the
        ' condition is exported.
        Dim taishoRiyosha As cケア記録_データ_取得.TaishoRiyoshaKbn = If(rdoRiyosha_Selected.Checked, _
                                                                        cケア記録_データ_取得.TaishoRiyoshaKbn.Selected, _
                                                                        cケア記録_データ_取得.TaishoRiyoshaKbn.All)
        Const binc As Boolean = True
        Dim dataSetting As cケア記録_データ_取得 = New cケア記録_データ_取得(KensakuSubform, taishoRiyosha)

        Dim kanaUmu As List(Of String) = New List(Of String)
        Dim careDataList As List(Of Iデータ_ケア記録) = dataSetting.CreateListImpケア記録(binc, kanaUmu)
        ' With no records, the user is told and the dialog closes, so later steps can index
        ' careDataList(0) safely.
        If careDataList.Count < 1 Then
            MsgBox("出力データはありません。")
            Me.Close()
            Return
        End If

        Dim saveFileName As String = String.Empty
        Using saveFileDialog As SaveFileDialog = New SaveFileDialog()
            saveFileDialog.Filter = "CSVファイル(*.CSV)|*.CSV"
            Select Case taishoRiyosha
                Case cケア記録_データ_取得.TaishoRiyoshaKbn.Selected
                    ' In Selected scope, the proposed name uses the person of the first record,
                    ' e.g. name + 様_ケア記録_ + the current era date and time + .csv.
                    Dim selectedRiyosha As cCashRiyosya = mCashManager.Get利用者情報(careDataList(0).GetString利用者キー)
                    saveFileDialog.FileName = String.Format("{0}様_ケア記録_{1}{2}.csv", selectedRiyosha.simei, _
                                                                                        FCLib.fc.d日付関係.和暦YMD(FCLib.fc.d日付関係.当日(False), False), _
                                                                                        FCLib.fc.d日付関係.H時M分S秒(FCLib.fc.d日付関係.当日(False)))

                Case cケア記録_データ_取得.TaishoRiyoshaKbn.All
                    saveFileDialog.FileName = String.Format("ケア記録_{0}{1}.csv", FCLib.fc.d日付関係.和暦YMD(FCLib.fc.d日付関係.当日(False), False), _
                                                                                   FCLib.fc.d日付関係.H時M分S秒(FCLib.fc.d日付関係.当日(False)))
            End Select

            saveFileDialog.OverwritePrompt = True
            ' Cancelling returns before the Try, so the dialog stays open and the user can export
            ' again.
            If saveFileDialog.ShowDialog(Me) = DialogResult.Cancel Then
                Return
            Else
                saveFileName = saveFileDialog.FileName
            End If
        End Using

        Try
            WriteCsv(saveFileName, careDataList)
            ' Answering No leaves the Try early; Finally still closes the dialog.
            If MsgBox("CSVファイルの出力が完了しました。保存先フォルダを開きますか？", MsgBoxStyle.YesNo) = vbNo Then
                Exit Try
            End If
            ' The /select argument makes Explorer open the containing folder with the new file
            ' highlighted.
            Process.Start("explorer.exe", String.Format("/select,{0}", saveFileName))
        Catch ex As Exception
            FCLib.PropLog.WriteTextLog(ex.ToString())
            MsgBox("CSVファイルの書き出しに失敗しました。" + ex.Message)
        Finally
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' コントロール初期設定
    ''' </summary>
    Private Sub InitializeControl()
        rdoRiyosha_Selected.Checked = True
        txtKensakuJoken.Text = KensakuSubform.get検索条件セット.Get条件txt
        txtKensakuJoken.SelectionStart = 0
        Me.ActiveControl = rdoRiyosha_Selected
    End Sub

    ''' <summary>
    ''' データ読込後、CSVファイルに書き込む
    ''' </summary>
    ''' <param name="saveFileName">CSVファイル名</param>
    ''' <param name="careDataList">CSVに書き込むケア記録</param>
    Private Sub WriteCsv(saveFileName As String, careDataList As List(Of Iデータ_ケア記録))
        Using csv As FCLib.CsvWriter = New FCLib.CsvWriter(saveFileName, False)
            csv.DefaultDateFormat = "yyyy/MM/dd HH:mm:ss"
            ' These 14 header fields must stay in the same order as the WriteField calls in the
            ' loop below.
            csv.WriteField("利用者キー")
            csv.WriteField("利用者氏名")
            csv.WriteField("利用者情報_有効区分")
            csv.WriteField("性別")
            csv.WriteField("生年月日")
            csv.WriteField("年齢")
            csv.WriteField("保険者名")
            csv.WriteField("要介護度")
            csv.WriteField("記録日時")
            csv.WriteField("分類")
            csv.WriteField("分類補助情報")
            csv.WriteField("内容")
            csv.WriteField("報告者")
            csv.WriteField("サービス種類")

            csv.WriteLine()

            For Each careData As Iデータ_ケア記録 In careDataList
                ' Each row looks up the person's cached details by the record's key.
                Dim selectedRiyosha As cCashRiyosya = mCashManager.Get利用者情報(careData.GetString利用者キー)

                csv.WriteField(careData.GetString利用者キー)
                csv.WriteField(selectedRiyosha.simei)
                ' Writes "1" for a valid person and an empty field otherwise.
                csv.WriteField(If(selectedRiyosha.IsYuko, "1", String.Empty))
                csv.WriteField(selectedRiyosha.seibetu)
                csv.WriteField(selectedRiyosha.birth.ToString("yyyy/MM/dd"))
                ' Age is computed at the record's sort date, not at today's date.
                csv.WriteField(FCLib.fc.d日付関係.年齢(selectedRiyosha.birth, careData.GetDateソート用日付))

                ' Insurance data is taken as of the record's date, so people whose coverage
                ' changed show the values valid at that time.
                Dim hokensya As cCashHokensyo = selectedRiyosha.GetHokensyoInf(careData.GetDateソート用日付, True, "")
                Dim hokensyasimei As String = String.Empty
                ' The insurer name stays empty when the insurance has no insurer number or the
                ' number matches no cached insurer.
                If String.IsNullOrEmpty(hokensya.HokensyaNo) Then
                    hokensyasimei = String.Empty
                ElseIf mCashManager.Get保険者_From保険者番号(hokensya.HokensyaNo) Is Nothing Then
                    hokensyasimei = String.Empty
                Else
                    hokensyasimei = mCashManager.Get保険者_From保険者番号(hokensya.HokensyaNo).保険者名
                End If
                csv.WriteField(hokensyasimei)

                csv.WriteField(hokensya.Yokaigodo)
                Dim sジャーナル日時 As String = careData.GetString記録日時
                ' A colon in the record time text means a time was entered, so the full date and
                ' time is written, e.g. "10:30" gives yyyy/MM/dd HH:mm:ss.
                If InStr(careData.GetString記録日時, ":") > 0 Then
                    csv.WriteField(careData.GetDateソート用日付.ToString("yyyy/MM/dd HH:mm:ss"))
                Else
                    ' Without a time, records whose category contains either of these two names
                    ' still get date and time; all others get only yyyy/MM/dd.
                    If InStr(careData.GetString分類, "入浴記録") > 0 OrElse InStr(careData.GetString分類, "食事/水分摂取記録") > 0 Then
                        csv.WriteField(careData.GetDateソート用日付.ToString("yyyy/MM/dd HH:mm:ss"))
                    Else
                        csv.WriteField(careData.GetDateソート用日付.ToString("yyyy/MM/dd"))
                    End If
                End If
                csv.WriteField(careData.GetString分類)
                csv.WriteField(careData.GetString分類補助情報)
                csv.WriteField(careData.GetString内容)
                csv.WriteField(careData.GetString職員名)
                csv.WriteField(careData.Getサービス種類名称)

                csv.WriteLine()
            Next
            csv.Close()
        End Using
    End Sub
End Class
