''' <summary>
''' Produces the 国保連 transmission CSV files for every billing job definition. execute runs calc請求計算
''' once per definition, and every call appends to one shared list of per-office 国保連 data. It then
''' writes each office's files into its own folder, writes the 様式第十一 summary over the whole list,
''' and optionally sorts the CSV files. calc請求計算 loads each user's month, builds schedules and the
''' 別表 list, and adds rows for 様式第二, 第十一 and 第七, recording users that yield none as errors.
''' Make請求手順データ instead drives the 国保連or包括 screen through reflection to register a target month.
''' </summary>
Public Class 国保連請求CSVCreator
    Public Sub New()

    End Sub
    Public Sub execute(mIs包括支援_データ出力 As Boolean, outputDirectoryPath As String, 強制システム当日 As DateTime?, 明細ソート As Boolean)

        Dim mCalc結果_利用者リスト As New List(Of c請求_利用者情報) 'これは使わない変数
        Dim o計算エラー_利用者リスト As New List(Of cデータ_請求手順_利用者別) 'これは使わない変数
        Dim o計算エラーメッセージ_リスト As New List(Of String)
        Dim m国保連データ_リスト As New List(Of cデータ_請求_国保連)
        Dim job定義_リスト() As cデータ_請求手順定義 = cデータ_基本.MakeList(Of cデータ_請求手順定義)("T_請求管理_請求手順_定義", "", "", "", Nothing)
        For Each job定義 In job定義_リスト
            calc請求計算(job定義, mCalc結果_利用者リスト, o計算エラー_利用者リスト, m国保連データ_リスト, o計算エラーメッセージ_リスト, mIs包括支援_データ出力)
        Next
        For Each o国保連情報 In m国保連データ_リスト
            ' The override is applied before this office's files are created, so they all use the
            ' forced date.
            If Not 強制システム当日 Is Nothing Then o国保連情報.請求_システム当日 = 強制システム当日
            With o国保連情報
                ' The folder name is J, then the office number, then 0; for example, office
                ' 1234567890 gives J12345678900.
                Dim outputDir As String = outputDirectoryPath & "\" & "J" & .事業所番号 & "0"
                ' Offices with no 様式第七 rows and no 様式第二 rows get no folder and no files.
                If .様式第七_リスト.Count > 0 OrElse .様式第二_リスト.Count > 0 Then
                    FCLib.fc.fファイル関係.フォルダを作成(outputDir)    '事業所ごとのフォルダー
                    Dim o出力タイプ As FCLib.en.請求_CSV出力_タイプ = FCLib.en.請求_CSV出力_タイプ.院内フォルダー
                    If mIs包括支援_データ出力 Then o出力タイプ = FCLib.en.請求_CSV出力_タイプ.包括フォルダー
                    Dim o連番を進行 = False
                    .create国保連請求ファイル(o出力タイプ, mIs包括支援_データ出力, outputDir, o連番を進行)
                End If
            End With
        Next
        '総括表
        c画面_国保連or包括.writeCsv_様式第十一(m国保連データ_リスト, outputDirectoryPath, mIs包括支援_データ出力)


        If 明細ソート Then
            c伝送データ_履歴管理.SortFiles(outputDirectoryPath, "*.csv")
        End If
    End Sub

    ''' <summary>
    ''' Sorts this definition's user jobs and rebuilds the name table. It then builds one c請求_利用者情報
    ''' per user for the first day of job.対象年月. Users that produce any form row are appended to
    ''' o計算結果_利用者リスト, and the rest are marked エラー_実績単位数が０ and added to the error list.
    ''' </summary>
    Friend Sub calc請求計算(ByVal job As cデータ_請求手順定義, ByRef o計算結果_利用者リスト As List(Of c請求_利用者情報), ByRef o計算エラー_利用者リスト As List(Of cデータ_請求手順_利用者別), ByRef m国保連データ_リスト As List(Of cデータ_請求_国保連), ByRef 請求計算エラーメッセージ_リスト As List(Of String), ByVal mIs包括支援_データ出力 As Boolean)

        Dim jobList() As cデータ_請求手順_利用者別 = cデータ_基本.MakeList(Of cデータ_請求手順_利用者別)(
                "T_請求管理_請求手順_利用者別", String.Format("[作成番号] = '{0}'", job.作成番号), "", "", Nothing)

        Dim P基準日 As Date
        Dim mプラン実績 As FCLib.en.プランまたは実績

        ' The key joins the 予防 flag, 保険者番号 as an integer padded to six digits, and 被保険者番号 with
        ' underscores. For example, a non-予防 user with 保険者番号 "12345" and 被保険者番号 "0000000001" gets
        ' "0_012345_0000000001", so non-予防 users sort before 予防 ones.
        Dim refキーList_New(jobList.Length - 1) As String
        Dim refCount As Integer = -1
        For Each job利用者 In jobList
            refCount += 1
            refキーList_New(refCount) = Format(FCLib.fc.ToInt(job利用者.保険者番号, False), "000000") & "_" & job利用者.被保険者番号
            If job利用者.Is予防 Then
                refキーList_New(refCount) = "1" & "_" & refキーList_New(refCount)
            Else
                refキーList_New(refCount) = "0" & "_" & refキーList_New(refCount)
            End If
        Next
        ' Array.Sort with two arrays reorders jobList in step with the keys, so jobList itself
        ' leaves here sorted.
        Array.Sort(refキーList_New, jobList)
        cV4_データ_様式_共通.Clear利用者氏名_被保険者番号_対応表()
        For Each job利用者 In jobList
            cV4_データ_様式_共通.Add利用者氏名_被保険者番号_対応表(job利用者.保険者番号, job利用者.被保険者番号, job利用者.氏名)
        Next
        ' The parameter is ByRef, so a Nothing argument is replaced with a new list that the
        ' caller also sees.
        If 請求計算エラーメッセージ_リスト Is Nothing Then 請求計算エラーメッセージ_リスト = New List(Of String)
        mプラン実績 = FCLib.en.プランまたは実績.プラン

        P基準日 = FCLib.fc.d日付関係.西暦YM_Int2Date月初(job.対象年月)
        For Each job利用者 As cデータ_請求手順_利用者別 In jobList
            Dim mNew利用者 As New c請求_利用者情報(en.請求計算方式.国保連請求_方式)
            With mNew利用者
                .Clearスケジュール情報()
                Dim m利用者 = mCashManager.Get利用者情報(job利用者.FK_利用者)
                Dim m保険_基準日 As cCashHokensyo = m利用者.GetHokensyoInf(P基準日, False, "")
                If FCLib.fc.Is小規模多機能版_認証済み Then
                    '処理なし
                Else
                    ' In 包括 output, a user whose 保険 at the reference date has IsYoboOrJigyo False
                    ' is skipped entirely, unless the 小規模多機能 edition is certified.
                    If mIs包括支援_データ出力 AndAlso m保険_基準日.IsYoboOrJigyo = False Then
                        Continue For
                    End If
                End If
                .請求年月_月初 = P基準日
                .給付管理_作成区分 = job利用者.請求区分_様式１１_タイプ
                Dim mLoadOption As FCLib.en.請求_初期DB読込み_オプション = FCLib.en.請求_初期DB読込み_オプション.請求_基本_特定加算無し

                .InitLoad(job利用者.FK_利用者, .請求年月_月初, mLoadOption, True)

                .Make公費情報(.請求年月_月末, Nothing)
                .Make負担額減額(.請求年月_月末, Nothing)
                For Each d作業用月間DB In .DB月間実績_リスト
                    .Makeサービス種類別スケジュール_リスト追加(.DB月単位情報_実績, d作業用月間DB, FCLib.en.プランまたは実績.プラン, False, False)
                Next
                Dim 単位数管理から取得する = False
                .Makeサービス種類別単位数リスト初期化(
                    .DB月間実績_リスト,
                    .DB月単位情報_実績,
                    .DB単位数管理実績_リスト)

                If "KY000007" = .FK_利用者 Then
                    .FK_利用者 = .FK_利用者
                End If

                .Make提供票リスト(en.ソート_請求_基本.印刷用_事業所別_時間順_短期系_用具_特地加算, FCLib.en.プランまたは実績.プラン, False)
                Dim mCreateList As List(Of c請求_基本) = .実績_提供票リスト
                Dim m請求_別表リスト As List(Of c請求_基本) = .Make別表リスト(FCLib.en.プランまたは実績.プラン, 単位数管理から取得する, False, False)

                Dim m集計値1 = 0, m集計値2 = 0, m集計値3 = 0, m集計値4 = 0, m集計値5 = 0, m集計値6 = 0, m集計値7 = 0, m集計値8 = 0, m集計値9 = 0, m集計値10 = 0, m集計値11 = 0
                Dim 集計結果 As New _SS(Of Integer)(True)
                .Sum単位数_金額(m請求_別表リスト, 集計結果, Nothing, m集計値1, m集計値2, m集計値3, m集計値4, m集計値5, m集計値6, m集計値7, m集計値8, m集計値9, m集計値10, m集計値11, False, Integer.MinValue, Nothing)
                ' The form adders below read .実績_別表リスト, so it must be set before them.
                .実績_別表リスト = m請求_別表リスト

#Region "国保連データ作成"
                Dim 様式二が作成された As Boolean = False
                Dim 様式二の二が作成された = False
                Dim 様式二の三が作成された = False
                ' 様式第二 rows are added only outside 包括 output and only when the user's 様式２ flag is
                ' set. Each of the three variants reports separately whether it added a row.
                If mIs包括支援_データ出力 = False Then
                    If job利用者.請求区分_様式２_区分 Then
                        様式二が作成された = cデータ_様式第二.Add様式第二_利用者(請求Utility.様式第二_区分.様式二, mNew利用者, .実績_別表リスト, m国保連データ_リスト, Nothing)
                        様式二の二が作成された = cデータ_様式第二.Add様式第二_利用者(請求Utility.様式第二_区分.様式二の二, mNew利用者, .実績_別表リスト, m国保連データ_リスト, Nothing)
                        様式二の三が作成された = cデータ_様式第二.Add様式第二_利用者(請求Utility.様式第二_区分.様式二の三, mNew利用者, .実績_別表リスト, m国保連データ_リスト, Nothing)
                    End If
                End If
                Dim 様式十一が作成された As Boolean = False
                Dim 様式七が作成された As Boolean = False
                If m保険_基準日.IsTajigyosyo Then
                Else
                    ' Form eleven is attempted when the 小規模多機能 edition is certified, or when the
                    ' 包括 output flag and IsYoboOrJigyo agree (both true or both false).
                    If FCLib.fc.Is小規模多機能版_認証済み OrElse (mIs包括支援_データ出力 AndAlso m保険_基準日.IsYoboOrJigyo) OrElse Not (mIs包括支援_データ出力 OrElse m保険_基準日.IsYoboOrJigyo) Then
                        様式十一が作成された = cデータ_様式第十一.Add(様式七が作成された, mNew利用者, job利用者.請求区分_様式１１_タイプ, .実績_別表リスト, m国保連データ_リスト)
                    End If
                End If
                If job利用者.請求区分_様式７_区分 Then
                    If m保険_基準日.IsTajigyosyo Then
                    Else
                        ' Form seven is added only when 様式七が作成された is true after the form-eleven
                        ' step, or when isターミナルケアマネジメント加算単独算定 is set.
                        If 様式七が作成された OrElse mNew利用者.isターミナルケアマネジメント加算単独算定 Then
                            cデータ_様式第七.Add(mNew利用者, mNew利用者.DB月単位情報_実績.居宅介護支援費, mNew利用者.DB月単位情報_実績.居宅介護支援_初回加算, mNew利用者.DB月単位情報_実績.H15_43_運営基準減算, mNew利用者.DB月単位情報_実績.退院_退所加算, mNew利用者.DB月単位情報_実績.中山間地域_サービス提供加算, mNew利用者.DB月単位情報_実績.入院時連携加算, mNew利用者.DB月単位情報_実績.緊急時カンファレンス連携加算, mNew利用者.DB月単位情報_実績.看護小規模連携加算, mNew利用者.DB月単位情報_実績.小規模多機能連携加算, mNew利用者.DB月単位情報_実績.居宅介護支援_ターミナルケア加算, mNew利用者.保険証情報.月末の居宅サービス計画_特定事業所加算区分, mNew利用者.保険証情報.月末の居宅サービス計画_特定事業所加算Ⅳ区分, mNew利用者.保険証情報.月末の居宅サービス計画_中山間事業所加算区分, mNew利用者.保険証情報.月末の居宅サービス計画_集中減算区分, m国保連データ_リスト)
                            If mNew利用者.isターミナルケアマネジメント加算単独算定 Then
                                様式七が作成された = True
                            End If
                        End If
                    End If
                End If
#End Region '国保連データ作成
                ' The empty branches only pick the outcome: any form row keeps the user. Otherwise
                ' the user is marked エラー_実績単位数が０, a message is added only in debug mode, and the
                ' user is left out of the result list.
                If 様式二が作成された OrElse 様式二の二が作成された OrElse 様式二の三が作成された Then
                ElseIf 様式十一が作成された Then
                ElseIf 様式七が作成された Then
                Else
                    job利用者.エラー要因 = en.請求_利用者JOB_定義.エラー_実績単位数が０
                    o計算エラー_利用者リスト.Add(job利用者)
                    If FCLib.PropIni.IsDebug請求_伝送データチェックあり Then
                        Dim mエラー文字列表 As String = ""
                        mエラー文字列表 =
                                 mエラー文字列表 &
                                 "■" & .氏名 & " " & FCLib.fc.d日付関係.和暦YM(.請求年月_月初, False) & "分は実績データが無いので請求対象外です。"
                        請求計算エラーメッセージ_リスト.Add(mエラー文字列表)
                    End If
                    Continue For
                End If
                o計算結果_利用者リスト.Add(mNew利用者)
            End With
        Next
    End Sub

    Public Sub Make請求手順データ(ByVal 請求対象年月 As Integer)

        Run.MinorNo = en.タブシート_番号.請求_国保連_データ出力

        Dim mClient = New c画面_国保連or包括
        ' Starts the client, then reads its private field _クライアントForm by reflection. If that field
        ' or the handler below is not found, GetField or GetMethod returns Nothing and the next
        ' use throws.
        mClient.クライアントForm_Myプログラム開始()

        Dim f As System.Reflection.FieldInfo = mClient.GetType().GetField(
            "_クライアントForm",
            Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
        Dim clientForm = CType(f.GetValue(mClient), f請求_国保連or包括)
        For Each mitem As FCLib.cComboData In clientForm.cmb請求対象年月.Items
            ' Items are matched on 内部キー against the year-month integer as text. If none matches,
            ' the selection stays as it was and the handler still runs.
            If mitem.内部キー = 請求対象年月.ToString Then
                clientForm.cmb請求対象年月.SelectedItem = mitem
                Exit For
            End If
        Next
        Dim method As System.Reflection.MethodInfo = mClient.GetType.GetMethod("クライアントForm_btn請求対象として登録_Click", Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
        ' Invokes the private click handler with the button as sender and Nothing as the event
        ' args.
        method.Invoke(mClient, {clientForm.btn請求対象として登録, Nothing})
    End Sub
End Class
