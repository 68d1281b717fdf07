' Handles the print and export actions of the results list screen, plus its list events and a
' combo rebuild. For one user and month, the certificate routine runs a billing-style calculation
' on results data. It writes per-office files into a cleared temp folder and then starts an
' external viewer. The CSV exports and summary prints share one pattern: show a modal dialog, show
' a progress form, pump messages, run the work, close the form, then act only if it was not
' cancelled. The summary print reads the shared m印刷処理.PrintDataListOfList after the calculation;
' the user-key and combo handlers depend on 実績一覧画面ID.
Option Strict On
Imports FCLib
Imports BelriTix
Imports FirstCareV5.c印刷処理
Imports 一括登録ツール

Partial Public Class c実績管理_一覧
    Inherits c一覧表示_基本クラス
    '===========================================================================================================
    ' 
    ' 
    '   変数 
    ' 
    ' 
    '===========================================================================================================


    '===========================================================================================================
    ' 
    ' 
    '   印刷
    ' 
    ' 
    '===========================================================================================================
    Private Sub 印刷_サービス計画証明書()
        Dim DB利用者情報 As New c請求_利用者情報(en.請求計算方式.国保連請求_方式)
        ' The flag is set on this object before InitLoad and every later calculation call, so all
        ' of them run with it already in place.
        DB利用者情報.Isサービス提供証明書印刷中 = True
        ' The month and user key are read from shared members of the dialog class, so the dialog
        ' must already have been completed before this routine runs.
        Dim s請求対象年月1_月 As Date = c印刷ダイアログ_サービス計画証明書.選択済み対象年月_1日
        Dim s利用者Key As String = c印刷ダイアログ_サービス計画証明書.選択済み利用者Key
        Dim c利用者情報 As cCashRiyosya = mCashManager.Get利用者情報(s利用者Key)
        ' The insurance card valid for the selected month decides later branches: IsTajigyosyo
        ' gates the plan forms, and IsYobo is passed to file creation.
        Dim c保険証情報 As cCashHokensyo = c利用者情報.GetHokensyoInf(s請求対象年月1_月, False, "")


        ' These four flags decide the jump after the calculation: if any is True, control goes to
        ' MAKE_CSV, otherwise straight to EXIT_PROC.
        Dim isサービス提供票Created As Boolean = False
        Dim isサービス提供日別表Created As Boolean = False
        Dim isサービス提供日別表_追加Created As Boolean = False
        Dim isサービス計画表Created As Boolean = False

        Dim isサービス計画作成費Created As Boolean = False

        ' This is set only by create国保連請求ファイル, so it stays False whenever file creation is
        ' skipped, and the viewer is then not started.
        Dim is国保連ファイル作成成功 As Boolean = False
        Dim 国保連請求データリスト As New List(Of cデータ_請求_国保連)

        ' This must be set before InitLoad, because InitLoad receives this same property as its
        ' month argument.
        DB利用者情報.請求年月_月初 = s請求対象年月1_月
        Try
            DB利用者情報.InitLoad(s利用者Key, DB利用者情報.請求年月_月初, FCLib.en.請求_初期DB読込み_オプション.請求計算時, True)

            ' When the dialog says the user pays in full, public-fund and burden-reduction data
            ' are never built for this calculation.
            If dlgサービス計画証明書.Is利用者全額負担 = False Then

                DB利用者情報.Make公費情報(DB利用者情報.請求年月_月末, Nothing)
                DB利用者情報.Make負担額減額(DB利用者情報.請求年月_月末, Nothing)
            End If

            ' The error list and the name/number lookup are reset and then seeded with only this
            ' user, so data from an earlier run is not mixed in.
            c画面_国保連or包括.請求計算エラーメッセージ_リスト = New List(Of String)
            cV4_データ_様式_共通.Clear利用者氏名_被保険者番号_対応表()
            cV4_データ_様式_共通.Add利用者氏名_被保険者番号_対応表(DB利用者情報.保険証情報.保険者番号, DB利用者情報.保険証情報.被保険者番号, DB利用者情報.氏名)


            ' Each monthly results record is added to the per-service-type schedule list as
            ' results (実績), not plan data.
            For Each kSC As c月間DB_データ In DB利用者情報.DB月間実績_リスト

                '2. サービス種類別単位数リスト作成
                DB利用者情報.Makeサービス種類別スケジュール_リスト追加(DB利用者情報.DB月単位情報_実績, kSC, FCLib.en.プランまたは実績.実績, False, False)
            Next


            ' This stays False here and is only passed on to Make別表リスト.
            Dim is計画月に2か月分の実績が含まれる場合 As Boolean = False

            ' The order is needed: unit-count lists first, then the 提供票 list, then the 別表 list,
            ' which is summed and stored for the form builders.
            DB利用者情報.Makeサービス種類別単位数リスト初期化(DB利用者情報.DB月間実績_リスト, DB利用者情報.DB月単位情報_実績, DB利用者情報.DB単位数管理実績_リスト)

            'サービス提供票表作成
            DB利用者情報.Make提供票リスト(en.ソート_請求_基本.印刷用_事業所別_時間順_短期系_用具_特地加算, FCLib.en.プランまたは実績.実績, False)

            Dim 別表リスト As List(Of c請求_基本)

            別表リスト = DB利用者情報.Make別表リスト(FCLib.en.プランまたは実績.実績, is計画月に2か月分の実績が含まれる場合, False, False)


            Dim d単位数計_保険 As Integer
            Dim d単位数計_保険_限度単位を含まない As Integer
            Dim d単位数計_公費 As Integer
            Dim d単位数計_公費_限度単位を含まない As Integer
            Dim d実績金額_保険 As Integer
            Dim d実績金額_保険_公費 As Integer
            Dim d実績金額_公費 As Integer
            Dim d負担金額_保険 As Integer
            Dim d負担金額_保険_公費 As Integer
            Dim d負担金額_公費 As Integer
            Dim d負担金額_合計 As Integer

            Dim d実績金額_保険内外税業表 As _SS(Of Integer) = New _SS(Of Integer)(True)
            Dim d実績金額_保険内外税課否表 As List(Of c単位数管理DB_データ) = Nothing

            DB利用者情報.Sum単位数_金額(別表リスト, d実績金額_保険内外税業表, d実績金額_保険内外税課否表, d単位数計_保険, d単位数計_保険_限度単位を含まない, d単位数計_公費, d単位数計_公費_限度単位を含まない, d実績金額_保険, d実績金額_保険_公費, d実績金額_公費, d負担金額_保険, d負担金額_保険_公費, d負担金額_公費, d負担金額_合計, False, Integer.MinValue, Nothing)

            ' The form builders below read this property, so it must be stored before they run.
            DB利用者情報.実績_別表リスト = 別表リスト

            ' In service-provision mode, forms 様式二, 二の二 and 二の三 are added to 国保連請求データリスト.
            ' Otherwise, forms 様式第十一 and 様式第七 are built, and only when the insurance card's
            ' IsTajigyosyo is False.
            If fc.Isサービス提供モード = True Then

                isサービス提供票Created = cデータ_様式第二.Add様式第二_利用者(請求Utility.様式第二_区分.様式二, DB利用者情報, DB利用者情報.実績_別表リスト, 国保連請求データリスト, Nothing)
                isサービス提供日別表Created = cデータ_様式第二.Add様式第二_利用者(請求Utility.様式第二_区分.様式二の二, DB利用者情報, DB利用者情報.実績_別表リスト, 国保連請求データリスト, Nothing)
                isサービス提供日別表_追加Created = cデータ_様式第二.Add様式第二_利用者(請求Utility.様式第二_区分.様式二の三, DB利用者情報, DB利用者情報.実績_別表リスト, 国保連請求データリスト, Nothing)

            Else
                'サービス計画表作成
                If c保険証情報.IsTajigyosyo = False Then
                    Dim 給付管理データリスト As New List(Of cデータ_請求_国保連)
                    ' The first argument is read straight after this call, and it decides together
                    ' with the terminal-care flag whether 様式第七 is added.
                    isサービス計画表Created = cデータ_様式第十一.Add(isサービス計画作成費Created, DB利用者情報, "新規", DB利用者情報.実績_別表リスト, 給付管理データリスト)
                End If
                If c保険証情報.IsTajigyosyo = False Then
                    ' 様式第七 is added when a plan fee was produced or when the terminal care
                    ' management addition is claimed alone. In the second case, the plan flag is
                    ' forced True so that file output still runs.
                    If isサービス計画作成費Created OrElse DB利用者情報.isターミナルケアマネジメント加算単独算定 Then
                        cデータ_様式第七.Add(DB利用者情報, DB利用者情報.DB月単位情報_実績.居宅介護支援費, DB利用者情報.DB月単位情報_実績.居宅介護支援_初回加算, DB利用者情報.DB月単位情報_実績.H15_43_運営基準減算, DB利用者情報.DB月単位情報_実績.退院_退所加算, DB利用者情報.DB月単位情報_実績.中山間地域_サービス提供加算, DB利用者情報.DB月単位情報_実績.入院時連携加算, DB利用者情報.DB月単位情報_実績.緊急時カンファレンス連携加算, DB利用者情報.DB月単位情報_実績.看護小規模連携加算, DB利用者情報.DB月単位情報_実績.小規模多機能連携加算, DB利用者情報.DB月単位情報_実績.居宅介護支援_ターミナルケア加算, DB利用者情報.保険証情報.月末の居宅サービス計画_特定事業所加算区分, DB利用者情報.保険証情報.月末の居宅サービス計画_特定事業所加算Ⅳ区分, DB利用者情報.保険証情報.月末の居宅サービス計画_中山間事業所加算区分, DB利用者情報.保険証情報.月末の居宅サービス計画_集中減算区分, 国保連請求データリスト)
                        If DB利用者情報.isターミナルケアマネジメント加算単独算定 Then isサービス計画表Created = True
                    End If
                End If
            End If

        Catch fcE As FcReceptErrorException
            ' Only FcReceptErrorException is caught here; it shows the message and leaves before
            ' any folder or file work.
            MsgBox("請求計算でエラーが発生しました。" & vbCr & fcE.Message)
            Exit Sub
        End Try

        If isサービス提供票Created Then
            GoTo MAKE_CSV
        End If
        If isサービス提供日別表Created Then
            GoTo MAKE_CSV
        End If
        If isサービス提供日別表_追加Created Then
            GoTo MAKE_CSV
        End If

        If isサービス計画表Created Then
            GoTo MAKE_CSV
        End If
        GoTo EXIT_PROC

MAKE_CSV:

        ' This holds the last path touched, so the error message in the catch below can show where
        ' the failure happened.
        Dim iCsvOutputFolder As String = "" '作成場所パスを新規作成する場合は、ここにセットする。
        Try
            ' The work folder is 請求temp beside the running EXE. If it is missing it is created; in
            ' every case it is then emptied.
            Dim s作業用フォルダパス As String = fc.aシステム関係.実行時のEXEパス() & "\請求temp"
            Dim items() As String


            If fc.fファイル関係.Isフォルダが存在(s作業用フォルダパス) = False Then
                iCsvOutputFolder = s作業用フォルダパス
                fc.fファイル関係.フォルダを作成(s作業用フォルダパス)
            End If

            ' Top-level files are deleted first, then the files inside each subfolder, then the
            ' subfolders, so each subfolder is emptied before it is removed.
            items = fc.fファイル関係.ファイル名の全取得(s作業用フォルダパス, "*.*")

            For Each item In items
                If "" = item Then Continue For
                iCsvOutputFolder = item

                fc.fファイル関係.ファイルを削除(iCsvOutputFolder)

            Next
            ' items is reused for the subfolder names, and the loop that removes the folders walks
            ' this same array.
            items = fc.fファイル関係.フォルダ名の全取得(s作業用フォルダパス, "*.*")
            Dim fileName() As String
            For Each item In items
                If "" = item Then Continue For
                fileName = fc.fファイル関係.ファイル名の全取得(item, "*.*")
                For Each item1 In fileName
                    If "" = item1 Then Continue For
                    iCsvOutputFolder = item1
                    fc.fファイル関係.ファイルを削除(iCsvOutputFolder)
                Next
            Next

            For Each item In items
                If "" = item Then Continue For
                fc.fファイル関係.フォルダを削除(item)
            Next
            Dim s国保連フォルダパス As String = ""

            For Each s請求データ In 国保連請求データリスト

                With s請求データ
                    ' There is one folder per office: "J", then the office number, then "0". For
                    ' example, office number 1234567890 gives 請求temp\J12345678900.
                    s国保連フォルダパス = s作業用フォルダパス & "\J" & .事業所番号 & "0"

                    ' An entry is kept only when its forms match the mode: 様式第七 in 居宅支援 mode or
                    ' 様式第二 in service-provision mode. All other entries are skipped.
                    If .様式第七_リスト.Count > 0 AndAlso fc.Is居宅支援モード Then
                    ElseIf .様式第二_リスト.Count > 0 AndAlso fc.Isサービス提供モード = True Then
                    Else
                        Continue For
                    End If

                    iCsvOutputFolder = s国保連フォルダパス
                    fc.fファイル関係.フォルダを作成(s国保連フォルダパス)

                    Dim iKind_CSV_出力 As FCLib.en.請求_CSV出力_タイプ
                    ' The type defaults to the plan-table CSV, and service-provision mode switches
                    ' it to the service CSV.
                    iKind_CSV_出力 = FCLib.en.請求_CSV出力_タイプ.計画表Csv出力

                    If fc.Isサービス提供モード Then
                        iKind_CSV_出力 = FCLib.en.請求_CSV出力_タイプ.サービス提供Csv出力
                    End If

                    .create国保連請求ファイル(iKind_CSV_出力, c保険証情報.IsYobo, s国保連フォルダパス, is国保連ファイル作成成功)

                    ' A failure stops all remaining offices and leaves the flag False, so the
                    ' viewer is not started.
                    If is国保連ファイル作成成功 = False Then Exit Sub
                End With
            Next

        Catch ex As Exception
            ' After any other exception, control falls through to EXIT_PROC, so the viewer still
            ' starts if an earlier office already set the success flag.
            MsgBox("サービス計画証明書の印刷でエラーが発生しました - " & ex.Message & vbCr & iCsvOutputFolder)
        End Try

EXIT_PROC:

        If is国保連ファイル作成成功 = True Then

            Using New cWaitカーソル(Run.メインフレームForm, True)

                ' The viewer's argument selects form ７ or form ２ by mode, and " -体験版" is appended
                ' in trial mode.
                Dim s証明書様式名 As String = "-証明様式７"
                If fc.Isサービス提供モード Then
                    s証明書様式名 = "-証明様式２"
                End If
                If fc_.Is体験版モード = True Then
                    s証明書様式名 = s証明書様式名 & " -体験版"
                End If

                fc.aシステム関係.プログラムの起動(fc.aシステム関係.実行時のEXEパス() & "\請求viewer.exe " & s証明書様式名, True, AppWinStyle.NormalFocus)
            End Using
        End If

    End Sub

    ''' <summary>
    ''' The file is written only when the progress form was not cancelled, at least one record was
    ''' produced and the user picked a path in the save dialog.
    ''' </summary>
    Private Sub クライアントForm_実績データCSV出力_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim dlg As New dlg実績データCSV出力
        If dlg.ShowDialog() = DialogResult.OK Then
            Dim csvData As New cCSV_実績データ
            Dim stopForm As New d印刷中
            stopForm.InitContols("実績データを作成中です...", "準備しています...")
            stopForm.Show()
            ' Pumping messages here lets the progress form paint before the long synchronous build
            ' starts.
            fc._DoEvents()
            'データ作成
            csvData.Exec実績データCSV_出力(stopForm, stopForm.lblMsg, stopForm.pbar進行状況)
            stopForm.Close()
            ' The cancel flag is read after Close, so it keeps the state the build left on the
            ' form.
            If stopForm.Isキャンセル = False AndAlso csvData.実績CSVデータ_リスト.Count > 0 Then
                Dim iCSVファイルPath As String

                With dlg.SaveFileDialog1
                    .Title = "実績CSVデータを保存するフォルダとファイル名を指定してください。"
                    .CheckPathExists = True
                    'ファイル名を指定する
                    If "" = .FileName Then
                        ' A default name is built from today's date in Japanese era format, but
                        ' only when the dialog has no name yet.
                        .FileName = "実績データ_" & fc.d日付関係.和暦YMD(fc.d日付関係.当日(False), False)
                    End If


                    .InitialDirectory = ""


                    .Filter = "CSVファイル(*.CSV)|*.CSV|全てのファイル(*.*)|*.*"

                    iCSVファイルPath = ""
                    ' Cancelling the save dialog leaves the method without writing anything.
                    If .ShowDialog() = DialogResult.Cancel Then Exit Sub

                    iCSVファイルPath = .FileName

                    csvData.CSVデータ_書出し(iCSVファイルPath)
                End With
            End If
        End If

    End Sub

    ''' <summary>
    ''' 訪問介護の実績データCSV出力
    ''' </summary>
    Private Sub クライアントForm_訪問介護実績CSV出力_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim csvData As New cCSV_訪問介護実績データ
        ' The dialog receives the data object. The output options are then read from shared
        ' members of cCSV_訪問介護実績データ.
        Dim frm As New dlg訪問介護実績CSV出力(csvData)

        If frm.ShowDialog() = DialogResult.OK Then
            Dim stopForm As New d印刷中
            stopForm.InitContols("データを作成中です...", "準備しています...")
            stopForm.Show(クライアントForm)
            fc._DoEvents()

            'ファイル名設定=========================
            Dim folder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            folder &= "\訪問介護実績CSV\"
            Dim FilePath As String = String.Empty
            If cCSV_訪問介護実績データ.DlgCsvSiteiKikan Then
                If cCSV_訪問介護実績データ.DlgCsvSiteiNengetu Then
                    '年月・期間指定の場合
                    'フォルダ追加
                    folder &= cCSV_訪問介護実績データ.DlgCsvNengetu.ToString("yyyyMM")

                    '対象年月設定
                    FilePath = folder & "\{0}_" & cCSV_訪問介護実績データ.DlgCsvNengetu.ToString("yyyyMM")
                ElseIf cCSV_訪問介護実績データ.DlgCsvSiteiKijitu Then
                    folder &= cCSV_訪問介護実績データ.DlgCsvKaisiBi.ToString("yyyyMMdd") & "-" & cCSV_訪問介護実績データ.DlgCsvSyuryoBi.ToString("yyyyMMdd")
                    FilePath = folder & "\{0}_" & cCSV_訪問介護実績データ.DlgCsvKaisiBi.ToString("yyyyMMdd") & "-" & cCSV_訪問介護実績データ.DlgCsvSyuryoBi.ToString("yyyyMMdd")
                End If
            Else
                '日付指定の場合
                '対象年月設定
                FilePath = folder & "\{0}"
            End If


            ' A timestamp to the second is appended, so repeated runs do not produce the same file
            ' name.
            FilePath &= "_" & DateTime.Now.ToString("yyyyMMddHHmmss") & ".CSV"

            '実績CSVデータ作成==================================
            Dim dtHomonJisseki As List(Of DataRow) = Nothing
            ' Each table is built only when its option was chosen; otherwise it stays Nothing.
            If cCSV_訪問介護実績データ.DlgOutputHoumonJissekiCSV Then
                dtHomonJisseki = csvData.訪問介護実績DataTable出力(stopForm)
            End If

            '職員情報
            Dim dtHomonShokuin As List(Of DataRow) = Nothing
            If cCSV_訪問介護実績データ.DlgOutputHoumonShokuinCSV Then
                dtHomonShokuin = csvData.訪問介護職員情報DataTable出力()
            End If

            stopForm.Close()
            'データ作成お終い==================================

            If stopForm.Isキャンセル = False Then

                Dim outputHJisseki As Boolean = False
                Dim outputHShokuin As Boolean = False

                ' A table counts as output only when it is non-Nothing and non-empty. If neither
                ' table counts, a message is shown and nothing is written.
                If (Not dtHomonJisseki Is Nothing AndAlso dtHomonJisseki.Count > 0) Then
                    outputHJisseki = True
                End If

                If (Not dtHomonShokuin Is Nothing AndAlso dtHomonShokuin.Count > 0) Then
                    outputHShokuin = True
                End If

                If outputHJisseki = False AndAlso outputHShokuin = False Then
                    MsgBox("出力データがありません。")
                    Exit Sub
                End If

                ' The {0} placeholder becomes the kind name, so both files share the folder and
                ' the timestamp.
                Dim JissekiFilePath As String = String.Format(FilePath, "訪問介護実績") '通常CSV
                Dim ShokuinFilePath As String = String.Format(FilePath, "訪問介護職員情報")
                Try
                    If outputHJisseki Then
                        ' The results file is written from the class's column start constant, and
                        ' the staff file from 0.
                        csvData.CSVデータ_書出し(dtHomonJisseki, folder, JissekiFilePath, cCSV_訪問介護実績データ.訪問介護実績CSV項目開始位置, 0)
                    End If

                    If outputHShokuin Then
                        csvData.CSVデータ_書出し(dtHomonShokuin, folder, ShokuinFilePath, 0, 0)
                    End If
                    MsgBox("CSV出力が完了しました。")

                Catch ex As Exception
                    MsgBox("CSVファイルの書き出しに失敗しました。" & ex.Message)
                End Try

                ' This is outside the Try, so the folder is opened even after a write failure.
                System.Diagnostics.Process.Start(folder)

            End If
        End If
    End Sub

    Private Sub exec実績一覧表印刷()
        ' The print type is set and the print list is reset before the user-list dialog opens, so
        ' no rows from an earlier print remain.
        m印刷タイプ = "実績一覧"
        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
        Run.Show利用者一覧リスト付き_ダイアログ(New c印刷ダイアログ_実績一覧印刷, True, False, False)

    End Sub

    ''' <summary>
    ''' 実績集計表・印刷クリック
    ''' </summary>
    Private Sub クライアントForm_実績集計表_印刷Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The wait cursor covers the dialog, the calculation and the preview.
        Using New cWaitカーソル(Run.メインフレームForm, True)
            'ダイアログ呼び出し
            Dim dlg As New dlg実績集計印刷
            dlg.InitControls()

            If dlg.ShowDialog() = DialogResult.OK Then
                Dim cPreview As New c印刷プレビュー(FCLib.en.印刷_方向.横向き, "実績集計表")
                Dim ChildForm As New d印刷中
                ChildForm.InitContols("実績データを計算中です...", "準備しています...")
                ChildForm.Show(Run.メインフレームForm)
                fc._DoEvents()
                'データ作成 
                Dim pt As New c印刷_実績集計印刷()
                pt.Exec実績集計印刷(ChildForm, ChildForm.lblMsg, ChildForm.pbar進行状況)

                ChildForm.Close()
                If ChildForm.Isキャンセル = False Then
                    'PrintDataが１件でもあったら
                    If m印刷処理.PrintDataListOfList.Count = 0 Then
                        MsgBox("印刷データはありません")

                    Else
                        cPreview.Show(0, m印刷処理.PrintDataListOfList.Count - 1)
                        m印刷処理.PrintDataListOfList = Nothing

                    End If
                End If
            End If
        End Using
    End Sub
    ''' <summary>
    ''' 特定集中減算一覧表・印刷Click
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub クライアントForm_特定集中減算一覧表_印刷Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' In service-provision mode, this menu item prints the results list instead.
        If fc.Isサービス提供モード = True Then
            exec実績一覧表印刷()
            Exit Sub
        End If

        Using New cWaitカーソル(Run.メインフレームForm, True)
            Using dlg As New dlg特定集中減算印刷
                dlg.InitControls()
                If dlg.ShowDialog() = DialogResult.OK Then

                    ' The dialog's choices are saved to the ini settings before the calculation
                    ' runs.
                    PropIni.Is特定集中減算_申請中を含む = c印刷_特定集中減算一覧表.Is申請中も対象
                    PropIni_.Is特定集中減算_詳細印刷 = c印刷_特定集中減算一覧表.Is詳細を印刷する

                    Dim cPrint As New c印刷_特定集中減算一覧表
                    Dim ChildForm As New d印刷中
                    ChildForm.InitContols("特定事業所集中減算データを計算中です...", "準備しています...")
                    ChildForm.Show(Run.メインフレームForm)

                    fc._DoEvents()
                    Dim cPreview1 As New c印刷プレビュー変換(AR_en.印刷_方向.横向き, "特定事業所集中減算一覧表", m印刷処理.Get印刷設定ForActiveReports(), True)
                    cPrint.Exec特定集中減算一覧表_印刷(ChildForm, cPreview1)
                    ChildForm.Close()

                    If ChildForm.Isキャンセル = False Then
                        ' When CSV output was chosen, only a completion message is shown and no
                        ' preview opens.
                        If c印刷_特定集中減算一覧表.IsCsv = True Then
                            MsgBox("特定事業所集中減算集計データのCSV出力が完了しました。")
                        Else
                            cPreview1.Show(0, cPreview1.PrintDataListOfList.Count - 1)
                        End If
                    End If
                End If
            End Using
        End Using
    End Sub
    '===========================================================================================================
    ' 
    ' 
    '   一覧用イベントHANDLER
    ' 
    ' 
    '===========================================================================================================
    Private Sub クライアントForm_lst一覧Click(ByVal Index As Integer, ByRef obj As c一覧ComboData)
        ' The shared selected-user key is updated on every list screen except 事業者_利用者別.
        If 実績一覧画面ID <> en.実績一覧画面.事業者_利用者別 Then
            mFirstCare_共通情報.Selected利用者Key = obj.内部キー
        End If
    End Sub

    Private Sub クライアントForm_btn一覧Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Each list button opens the same tab with a different page index: 0, 1 or 2.
        If sender.Equals(m利用者別一覧) Then
            Call Run.DispatchPage(en.タブボタン_番号.実績管理, en.タブシート_番号.実績管理_一覧, 0, False)
        ElseIf sender.Equals(m利用者_事業者別一覧) Then
            Call Run.DispatchPage(en.タブボタン_番号.実績管理, en.タブシート_番号.実績管理_一覧, 1, False)
        ElseIf sender.Equals(m事業者_利用者別一覧) Then
            Call Run.DispatchPage(en.タブボタン_番号.実績管理, en.タブシート_番号.実績管理_一覧, 2, False)
        End If
    End Sub

    ''' <summary>「実績一覧」「表示ボタン」クリックイベント画面切替え後遷移時</summary>
    ''' <remarks>実績データから一覧を作成し表示</remarks>
    Public Overrides Sub 一覧表示データ_読み直し()

        ' Rebuilds the list data, passing Nothing as the argument.
        Call Make初期データリスト(Nothing)

    End Sub

    ''' <summary>一覧表示_用データ取得：該当実績データなし時、仮実績データ取得</summary>
    ''' <param name="iFK_利用者"></param>
    ''' <param name="iFK_事業者"></param>
    ''' <param name="iサービス種類"></param>
    ''' <param name="iサービスコード"></param>
    ''' <returns>IEnumerable(Of c一覧表示_データクラス)</returns>
    ''' <remarks>該当実績データ存在時は、存在する実績データより検索。</remarks>
    Private Function create一覧表示_データリスト(ByVal iFK_利用者 As String, ByVal iFK_事業者 As String, ByVal iサービス種類 As String, ByVal iサービスコード As String) As c一覧表示_データクラス
        ' A row is matched on user, provider, display service type and flat-rate service code.
        ' When no row matches, a new empty object is returned, never Nothing.
        Dim 一覧表示仮データリスト = From X In m一覧表示_データリスト Where X.内部キー_FK_利用者 = iFK_利用者 And X.内部キー_FK_事業者 = iFK_事業者 And X.表示用_サービス種類 = iサービス種類 And X.総合事業_定率定額_サービスコード = iサービスコード

        If 一覧表示仮データリスト.FirstOrDefault Is Nothing Then
            Return New c一覧表示_データクラス()
        Else
            If {"A3", "A4", "A7", "A8"}.Contains(一覧表示仮データリスト.FirstOrDefault.表示用_サービス種類) Then
                一覧表示仮データリスト = From X In 一覧表示仮データリスト Where X.総合事業_定率定額_サービスコード = iサービスコード
            End If
        End If

        If 一覧表示仮データリスト.FirstOrDefault Is Nothing Then
            Return New c一覧表示_データクラス()
        Else
            Return 一覧表示仮データリスト.FirstOrDefault
        End If

    End Function

    Private Sub makeCombo支援事業所()
        Dim combo As ComboBox
        ' The user-list screen fills the support-provider combo, and the other screens fill the
        ' office combo.
        If 実績一覧画面ID = en.実績一覧画面.利用者別一覧 Then
            combo = 画面_支援事業者combo
        Else
            combo = 画面_事業所情報combo
        End If
        Dim ComboData As cComboData = Nothing
        Dim isCreated As New cSqlString

        For Each dataRow As c一覧表示_データクラス In 一覧データリスト
            If dataRow Is Nothing OrElse "" = dataRow.表示用_FK_支援事業所 Then Continue For

            ' The support-office key of every non-empty row is collected before the combo is
            ' rebuilt.
            isCreated.Add(dataRow.表示用_FK_支援事業所, True, "", ",", "")
        Next

        ' The current selection is kept before Clear, and it is replaced by the new item that has
        ' the same key, so the selection survives the rebuild.
        Dim CurrentItem As cComboData = New cComboData("", "")
        With combo.Items
            If combo.SelectedItem IsNot Nothing Then CurrentItem = CType(combo.SelectedItem, cComboData)
            .Clear()
            .Add(New cComboData("(全支援事業者)", ""))

            For Each wkSqlStr As String In isCreated.List
                Dim sv_事業所 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(wkSqlStr)
                ' The display name falls back in order through GetKobetuMeisyo(43), (46) and
                ' ("AF"), using the first one that is not empty.
                Dim Kbn20 As String = sv_事業所.GetKobetuMeisyo(43)

                If "" = Kbn20 Then Kbn20 = sv_事業所.GetKobetuMeisyo(46)

                If "" = Kbn20 Then Kbn20 = sv_事業所.GetKobetuMeisyo("AF")


                ComboData = New cComboData(Kbn20, wkSqlStr)
                .Add(ComboData)
                If ComboData.内部キー = CurrentItem.内部キー Then CurrentItem = ComboData
            Next
        End With

        ' An empty key, or a key with no match in the rebuilt list, selects index 0, the
        ' "(全支援事業者)" item.
        If "" = CurrentItem.内部キー OrElse Not combo.Items.Contains(CurrentItem) Then
            combo.SelectedIndex = 0
        Else
            combo.SelectedItem = CurrentItem
        End If
    End Sub
End Class
