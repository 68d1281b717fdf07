' Exports the daily-settings rows of the day-service screen to a CSV file, with one header row
' followed by one row per data set. WriteCsv writes the header cells first, then each record's
' cells in the same order through WriteCsvField, so any column added, removed or reordered must
' change both halves together. The number of ancillary-service column groups is fixed once from
' the export date range and reused for every row. Service times, attendance notes and daily notes
' are filled from the data set plus lookups on the same class (f_Find出欠席記録リスト, f_Findおたより帳データ,
' find対象サービスの本日のおたよりデータ).
Imports FirstCareV5.c日常業務_サービス提供_通所系日付別設定.c通所系日付別設定DataSet
Imports FCLib
Imports FCLib.fc

Partial Public Class c日常業務_サービス提供_通所系日付別設定
    Inherits c一覧表示_基本クラス
#Region "日付別設定　データクラス"
#End Region

#Region "日付別設定　CSV出力"

    ''' <summary>
    ''' Writes dataList to saveFileName; startdate and enddate only decide which ancillary-service
    ''' list sets the column count, and ソート区分 decides whether rows are reordered first. Each
    ''' WriteCsvField call passes a column-group key and the cell text; the header pass and the row
    ''' pass use matching keys per column so the two stay aligned.
    ''' </summary>
    Private Sub WriteCsv(saveFileName As String, dataList As List(Of c通所系日付別設定DataSet), ソート区分 As dlg日常業務_サービス提供_通所日付別設定_CSV出力.eソート区分, startdate As Date, enddate As Date)
        ' The Using block disposes the writer even if a row throws partway through, leaving a
        ' partly written file rather than an open handle.
        Using aWriter As CsvWriter = New CsvWriter(saveFileName, False)

            'ヘッダー
            Dim aIsSucces As Boolean = False
            ' aHead is reused as both the group key and, for most columns, the printed header
            ' text; where they differ the third argument carries the header text instead.
            Dim aHead As String = String.Empty
            aHead = "対象日" : aIsSucces = WriteCsvField(aWriter, String.Empty, aHead)
            aHead = "利用者名" : aIsSucces = WriteCsvField(aWriter, aHead, aHead)
            aHead = "利用者情報_有効区分" : aIsSucces = WriteCsvField(aWriter, String.Empty, aHead)
            aHead = "要介護度" : aIsSucces = WriteCsvField(aWriter, String.Empty, aHead)
            aHead = "サービス種類" : aIsSucces = WriteCsvField(aWriter, aHead, aHead)
            aHead = "サービス種類名称" : aIsSucces = WriteCsvField(aWriter, aHead, aHead)
            aHead = "サービスコード" : aIsSucces = WriteCsvField(aWriter, aHead, aHead)
            aHead = "サービスコード名称" : aIsSucces = WriteCsvField(aWriter, aHead, aHead)
            aHead = "週間" : aIsSucces = WriteCsvField(aWriter, aHead, aHead)
            aHead = "予定" : aIsSucces = WriteCsvField(aWriter, aHead, aHead)
            aHead = "実績" : aIsSucces = WriteCsvField(aWriter, aHead, aHead)
            aHead = "出欠席" : aIsSucces = WriteCsvField(aWriter, aHead, aHead)
            aHead = "〆" : aIsSucces = WriteCsvField(aWriter, aHead, aHead)
            aHead = "お便り" : aIsSucces = WriteCsvField(aWriter, aHead, aHead)

            ' Start and end time share one group key but print as two separate headers; the data
            ' rows must write exactly two cells under this key as well.
            aHead = "開始終了時間" : aIsSucces = WriteCsvField(aWriter, aHead, "開始時間")
            aHead = "開始終了時間" : aIsSucces = WriteCsvField(aWriter, aHead, "終了時間")

            ' Blood pressure is exported as two columns (high, then low) from one stored value,
            ' matching the split done in the row pass.
            aHead = "バイタル記録_体温" : aIsSucces = WriteCsvField(aWriter, aHead, "バイタル_体温（℃）")
            aHead = "バイタル記録_血圧" : aIsSucces = WriteCsvField(aWriter, aHead, "バイタル_血圧-高（mmHg）")
            aHead = "バイタル記録_血圧" : aIsSucces = WriteCsvField(aWriter, aHead, "バイタル_血圧-低（mmHg）")
            aHead = "バイタル記録_脈拍" : aIsSucces = WriteCsvField(aWriter, aHead, "バイタル_脈拍（回）")
            aHead = "バイタル記録_SpO2" : aIsSucces = WriteCsvField(aWriter, aHead, "バイタル_SpO2（%）")
            ' Respiration and weight go through a separate helper with no group key, both here and
            ' in the row pass, so these two columns must keep using it in both places.
            aIsSucces = WriteCsvField_VitalKokyuTaiju(aWriter, "バイタル_呼吸（回）")
            aIsSucces = WriteCsvField_VitalKokyuTaiju(aWriter, "バイタル_体重（kg）")

            aHead = "入浴記録" : aIsSucces = WriteCsvField(aWriter, aHead, "入浴_入浴方法")
            aHead = "入浴記録" : aIsSucces = WriteCsvField(aWriter, aHead, "入浴_実施状況")
            aHead = "入浴記録" : aIsSucces = WriteCsvField(aWriter, aHead, "入浴_時刻")

            aHead = "機能訓練記録" : aIsSucces = WriteCsvField(aWriter, aHead, "機能訓練_加算の値")
            aHead = "機能訓練記録" : aIsSucces = WriteCsvField(aWriter, aHead, "機能訓練_予定数（回）")
            aHead = "機能訓練記録" : aIsSucces = WriteCsvField(aWriter, aHead, "機能訓練_中止数（回）")
            aHead = "機能訓練記録" : aIsSucces = WriteCsvField(aWriter, aHead, "機能訓練_実施数（回）")

            aHead = "食事摂取記録_朝食" : aIsSucces = WriteCsvField(aWriter, aHead, "朝食_主食")
            aHead = "食事摂取記録_朝食" : aIsSucces = WriteCsvField(aWriter, aHead, "朝食_副食")
            aHead = "食事摂取記録_朝食" : aIsSucces = WriteCsvField(aWriter, aHead, "朝食_汁物（ml）")
            aHead = "食事摂取記録_朝食" : aIsSucces = WriteCsvField(aWriter, aHead, "朝食_お茶類（ml）")

            aHead = "食事摂取記録_amおやつ" : aIsSucces = WriteCsvField(aWriter, aHead, "amおやつ_おやつ")
            aHead = "食事摂取記録_amおやつ" : aIsSucces = WriteCsvField(aWriter, aHead, "amおやつ_飲み物（ml）")

            aHead = "食事摂取記録_昼食" : aIsSucces = WriteCsvField(aWriter, aHead, "昼食_主食")
            aHead = "食事摂取記録_昼食" : aIsSucces = WriteCsvField(aWriter, aHead, "昼食_副食")
            aHead = "食事摂取記録_昼食" : aIsSucces = WriteCsvField(aWriter, aHead, "昼食_汁物（ml）")
            aHead = "食事摂取記録_昼食" : aIsSucces = WriteCsvField(aWriter, aHead, "昼食_お茶類（ml）")

            aHead = "食事摂取記録_pmおやつ" : aIsSucces = WriteCsvField(aWriter, aHead, "pmおやつ_おやつ")
            aHead = "食事摂取記録_pmおやつ" : aIsSucces = WriteCsvField(aWriter, aHead, "pmおやつ_飲み物（ml）")

            aHead = "食事摂取記録_夕食" : aIsSucces = WriteCsvField(aWriter, aHead, "夕食_主食")
            aHead = "食事摂取記録_夕食" : aIsSucces = WriteCsvField(aWriter, aHead, "夕食_副食")
            aHead = "食事摂取記録_夕食" : aIsSucces = WriteCsvField(aWriter, aHead, "夕食_汁物（ml）")
            aHead = "食事摂取記録_夕食" : aIsSucces = WriteCsvField(aWriter, aHead, "夕食_お茶類（ml）")

            aHead = "食事摂取記録_水分" : aIsSucces = WriteCsvField(aWriter, aHead, "水分_回数（回）")
            aHead = "食事摂取記録_水分" : aIsSucces = WriteCsvField(aWriter, aHead, "水分_摂取量（ml）")

            aHead = "排泄記録_尿__便" : aIsSucces = WriteCsvField(aWriter, aHead, "排泄記録_排尿回数（回）")
            aHead = "排泄記録_尿__便" : aIsSucces = WriteCsvField(aWriter, aHead, "排泄記録_排便回数（回）")

            aHead = "加減算_送迎減算" : aIsSucces = WriteCsvField(aWriter, aHead, aHead)
            aHead = "加減算_入浴加算" : aIsSucces = WriteCsvField(aWriter, aHead, aHead)
            aHead = "加減算_機能訓練" : aIsSucces = WriteCsvField(aWriter, aHead, aHead)
            aHead = "加減算_グループ活動" : aIsSucces = WriteCsvField(aWriter, aHead, aHead)
            aHead = "加減算_理学療法士" : aIsSucces = WriteCsvField(aWriter, aHead, aHead)
            aHead = "加減算_リハマネ加算" : aIsSucces = WriteCsvField(aWriter, aHead, aHead)
            ' From here several columns print a header that differs from their group key; the key
            ' must still match the one used when writing the row values below.
            aHead = "加減算_短期集中リハ加算" : aIsSucces = WriteCsvField(aWriter, aHead, "加減算_短期集中リハ")
            aHead = "加減算_認知症短期集中リハ加算" : aIsSucces = WriteCsvField(aWriter, aHead, "加減算_認知症集中")
            aHead = "加減算_個別リハ加算" : aIsSucces = WriteCsvField(aWriter, aHead, aHead)
            aHead = "加減算_重度療養管理加算" : aIsSucces = WriteCsvField(aWriter, aHead, "加減算_重度療養加算")
            aHead = "加減算_訪問指導加算" : aIsSucces = WriteCsvField(aWriter, aHead, aHead)
            aHead = "加減算_栄養改善" : aIsSucces = WriteCsvField(aWriter, aHead, aHead)
            aHead = "加減算_口腔機能" : aIsSucces = WriteCsvField(aWriter, aHead, aHead)
            aHead = "加減算_運動器機能" : aIsSucces = WriteCsvField(aWriter, aHead, aHead)
            aHead = "加減算_複数サービス" : aIsSucces = WriteCsvField(aWriter, aHead, aHead)
            aHead = "加減算_若年性認知症" : aIsSucces = WriteCsvField(aWriter, aHead, aHead)

            ' Chooses which ancillary-service list sizes the header. Entirely before the cutoff
            ' month built from 201910 uses the old list, entirely on or after uses the new list,
            ' and a range that straddles it uses whichever list is longer so every row has room.
            Dim 付帯サービスリスト As List(Of cデータ_登録_保険外サービスBase) = Nothing
            If enddate < d日付関係.西暦YM_Int2Date月初(201910) Then
                付帯サービスリスト = _p通所系保険外サービス_リスト_旧
            ElseIf startdate >= d日付関係.西暦YM_Int2Date月初(201910) Then
                付帯サービスリスト = _p通所系保険外サービス_リスト_新
            Else
                ' Straddling example: old list with 5 entries and new list with 3 gives 5 groups
                ' of 4 columns, 20 columns; rows on the new side then fill only as many groups as
                ' their own values provide and leave the rest empty. On a tie the new list is
                ' taken.
                If _p通所系保険外サービス_リスト_旧.Count > _p通所系保険外サービス_リスト_新.Count Then
                    付帯サービスリスト = _p通所系保険外サービス_リスト_旧
                Else
                    付帯サービスリスト = _p通所系保険外サービス_リスト_新
                End If
            End If
            ' Each ancillary-service index produces a group keyed 付帯サービスNN (two-digit, e.g.
            ' 付帯サービス01) with four columns: name, unit price, quantity, total. An empty list
            ' produces no columns here.
            For 付帯サービスIndex As Integer = 1 To 付帯サービスリスト.Count
                aHead = String.Format("付帯サービス{0:00}", 付帯サービスIndex)
                aIsSucces = WriteCsvField(aWriter, aHead, aHead & "_名称")
                aIsSucces = WriteCsvField(aWriter, aHead, aHead & "_単価（円）")
                aIsSucces = WriteCsvField(aWriter, aHead, aHead & "_個数（個）")
                aIsSucces = WriteCsvField(aWriter, aHead, aHead & "_合計金額（円）")
            Next

            ' These trailing columns are written with an empty group key, in the header and in the
            ' row pass alike.
            aHead = "個別お便り内容" : aIsSucces = WriteCsvField(aWriter, String.Empty, aHead)
            aHead = "一括お便り内容" : aIsSucces = WriteCsvField(aWriter, String.Empty, aHead)

            aHead = "利用者キー" : aIsSucces = WriteCsvField(aWriter, String.Empty, aHead)
            ' Ends the header row; every data row below must write the same number of cells before
            ' its own WriteLine.
            aWriter.WriteLine()


            ' Only the start-date sort option reorders rows, by target date and then by the user's
            ' primary key; any other option keeps dataList in the order the caller passed.
            If ソート区分 = dlg日常業務_サービス提供_通所日付別設定_CSV出力.eソート区分.開始日 Then
                dataList = dataList.OrderBy(Function(x) x.対象年月日).ThenBy(Function(x) x.利用者キャッシュ.PK_Key).ToList
            End If

            ' One CSV row per data set. The cells are written in the same order as the header
            ' above.
            For Each aDataSet In dataList
                ' These start empty so a record with no schedule at all still writes blank service
                ' and time columns.
                Dim aStartTime As String = String.Empty
                Dim aEndTime As String = String.Empty
                Dim aSType As String = String.Empty
                Dim aSTName As String = String.Empty
                Dim aSCode As String = String.Empty
                Dim aSCodeName As String = String.Empty
                ' Service information comes from the actual schedule if present, else the planned
                ' one, else the weekly one. The first two characters of the service-kind text
                ' become the code column and everything from the fourth character on becomes the
                ' name, so for "AB:XYZ" the code is "AB" and the name is "XYZ".
                If aDataSet.実績スケジュール IsNot Nothing Then
                    aSType = Mid(aDataSet.実績スケジュール.対象_サービス種類, 1, 2)
                    aSTName = Mid(aDataSet.実績スケジュール.対象_サービス種類, 4)
                    aSCode = aDataSet.実績スケジュール.対象_サービスコード
                    aSCodeName = aDataSet.実績スケジュール.対象_サービスコード名称
                    ' The times taken here are the schedule's own; the attendance-record check
                    ' further down may blank or replace them.
                    aStartTime = d日付関係.時間HM(aDataSet.実績スケジュール.サービス開始日時, False)
                    aEndTime = d日付関係.時間HM(aDataSet.実績スケジュール.サービス終了日時, False)
                ElseIf aDataSet.予定スケジュール IsNot Nothing Then
                    aSType = Mid(aDataSet.予定スケジュール.対象_サービス種類, 1, 2)
                    aSTName = Mid(aDataSet.予定スケジュール.対象_サービス種類, 4)
                    aSCode = aDataSet.予定スケジュール.対象_サービスコード
                    aSCodeName = aDataSet.予定スケジュール.対象_サービスコード名称
                    aStartTime = d日付関係.時間HM(aDataSet.予定スケジュール.サービス開始日時, False)
                    aEndTime = d日付関係.時間HM(aDataSet.予定スケジュール.サービス終了日時, False)
                ElseIf aDataSet.週間スケジュール IsNot Nothing Then
                    aSType = Mid(aDataSet.週間スケジュール.対象_サービス種類, 1, 2)
                    aSTName = Mid(aDataSet.週間スケジュール.対象_サービス種類, 4)
                    aSCode = aDataSet.週間スケジュール.対象_サービスコード
                    aSCodeName = aDataSet.週間スケジュール.対象_サービスコード名称
                    aStartTime = d日付関係.時間HM(aDataSet.週間スケジュール.サービス開始日時, False)
                    aEndTime = d日付関係.時間HM(aDataSet.週間スケジュール.サービス終了日時, False)
                End If

                ' The date is written with an empty group key, matching its header column.
                aHead = "対象日" : aIsSucces = WriteCsvField(aWriter, String.Empty, d日付関係.西暦YMD(aDataSet.対象年月日))
                ' Only the second line of the user-name cell is exported; the name must contain at
                ' least one carriage return, otherwise index 1 does not exist and the export
                ' throws.
                Dim aKana As String = Split(aDataSet.利用者名, vbCr)(1)
                aHead = "利用者名" : aIsSucces = WriteCsvField(aWriter, aHead, aKana)
                aHead = "利用者情報_有効区分" : aIsSucces = WriteCsvField(aWriter, String.Empty, If(aDataSet.利用者キャッシュ.IsYuko, "1", String.Empty))
                aHead = "要介護度" : aIsSucces = WriteCsvField(aWriter, String.Empty, aDataSet.要介護度)
                aHead = "サービス種類" : aIsSucces = WriteCsvField(aWriter, aHead, aSType)
                aHead = "サービス種類名称" : aIsSucces = WriteCsvField(aWriter, aHead, aSTName)
                aHead = "サービスコード" : aIsSucces = WriteCsvField(aWriter, aHead, aSCode)
                aHead = "サービスコード名称" : aIsSucces = WriteCsvField(aWriter, aHead, aSCodeName)
                ' For the weekly, planned and actual cells only the text before the first carriage
                ' return is written.
                aHead = "週間" : aIsSucces = WriteCsvField(aWriter, aHead, Split(aDataSet.週間, vbCr)(0))
                aHead = "予定" : aIsSucces = WriteCsvField(aWriter, aHead, Split(aDataSet.予定, vbCr)(0))
                aHead = "実績" : aIsSucces = WriteCsvField(aWriter, aHead, Split(aDataSet.実績, vbCr)(0))
                aHead = "出欠席"
                ' Line breaks are stripped so a multi-line attendance text stays inside one CSV
                ' cell; with "出席" & vbCrLf & "10:00" the cell becomes "出席10:00".
                Dim a出欠席 As String = aDataSet.出欠席.Replace(vbCr, "").Replace(vbLf, "")
                aIsSucces = WriteCsvField(aWriter, aHead, a出欠席)
                aHead = "〆" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.〆)
                aHead = "お便り" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.お便り)

                ' Absent or cancelled records export empty start and end times. A stopped record
                ' takes its start time from the first attendance record of kind 開始 for that user
                ' and day (empty if none) and leaves the end empty. Any other kind keeps the
                ' schedule times chosen above.
                If aDataSet.f_Get記録区分() <> en.サービス開始終了記録.欠席 AndAlso aDataSet.f_Get記録区分() <> en.サービス開始終了記録.キャンセル Then
                    If aDataSet.f_Get記録区分() = en.サービス開始終了記録.中止 Then
                        Dim a出欠席List = f_Find出欠席記録リスト(aDataSet.利用者キャッシュ.PK_Key, aDataSet.対象年月日, New en.サービス開始終了記録() {en.サービス開始終了記録.開始})
                        ' This call passes True to 時間HM while the schedule times above pass False,
                        ' so a stopped record's start time can be formatted differently from the
                        ' others.
                        aStartTime = If(a出欠席List.Count > 0, d日付関係.時間HM(a出欠席List(0).サービス開始日時, True), String.Empty)
                        aEndTime = String.Empty
                    End If
                Else
                    aStartTime = String.Empty
                    aEndTime = String.Empty
                End If
                aHead = "開始終了時間" : aIsSucces = WriteCsvField(aWriter, aHead, aStartTime)
                aHead = "開始終了時間" : aIsSucces = WriteCsvField(aWriter, aHead, aEndTime)

                aHead = "バイタル記録_体温" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.バイタル記録_体温)
                ' The stored blood pressure holds high and low values separated by a carriage
                ' return; with only one part the low column is written empty, so the column count
                ' stays fixed.
                Dim aBP = Split(aDataSet.バイタル記録_血圧, vbCr)
                aHead = "バイタル記録_血圧" : aIsSucces = WriteCsvField(aWriter, aHead, aBP(0))
                aHead = "バイタル記録_血圧" : aIsSucces = WriteCsvField(aWriter, aHead, If(aBP.Length > 1, aBP(1), String.Empty))
                aHead = "バイタル記録_脈拍" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.バイタル記録_脈拍)
                ' The False arguments here and below are passed to the data set's accessors for
                ' vitals, meals, fluids and excretion, matching the unit-free header columns.
                aHead = "バイタル記録_SpO2" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.バイタル記録_SpO2_単位指定版(False))
                aIsSucces = WriteCsvField_VitalKokyuTaiju(aWriter, aDataSet.バイタル記録_呼吸(False))
                aIsSucces = WriteCsvField_VitalKokyuTaiju(aWriter, aDataSet.バイタル記録_体重(False))

                aHead = "入浴記録" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.入浴記録_入浴方法())
                aHead = "入浴記録" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.入浴記録_実施状況())
                aHead = "入浴記録" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.入浴記録_時刻())

                aHead = "機能訓練記録" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.機能訓練_加算の値())
                aHead = "機能訓練記録" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.機能訓練_予定数())
                aHead = "機能訓練記録" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.機能訓練_中止数())
                aHead = "機能訓練記録" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.機能訓練_実施数())

                ' Each meal slot is chosen by the string key passed in ("朝食", "amおやつ", "昼食",
                ' "pmおやつ", "夕食"), which must stay in step with the headers for that slot.
                aHead = "食事摂取記録_朝食" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.食事摂取記録_主食("朝食"))
                aHead = "食事摂取記録_朝食" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.食事摂取記録_副食("朝食"))
                aHead = "食事摂取記録_朝食" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.食事摂取記録_汁物("朝食", False))
                aHead = "食事摂取記録_朝食" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.食事摂取記録_お茶類("朝食", False))

                aHead = "食事摂取記録_amおやつ" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.食事摂取記録_おやつ("amおやつ"))
                aHead = "食事摂取記録_amおやつ" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.食事摂取記録_飲み物("amおやつ", False))

                aHead = "食事摂取記録_昼食" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.食事摂取記録_主食("昼食"))
                aHead = "食事摂取記録_昼食" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.食事摂取記録_副食("昼食"))
                aHead = "食事摂取記録_昼食" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.食事摂取記録_汁物("昼食", False))
                aHead = "食事摂取記録_昼食" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.食事摂取記録_お茶類("昼食", False))

                aHead = "食事摂取記録_pmおやつ" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.食事摂取記録_おやつ("pmおやつ"))
                aHead = "食事摂取記録_pmおやつ" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.食事摂取記録_飲み物("pmおやつ", False))

                aHead = "食事摂取記録_夕食" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.食事摂取記録_主食("夕食"))
                aHead = "食事摂取記録_夕食" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.食事摂取記録_副食("夕食"))
                aHead = "食事摂取記録_夕食" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.食事摂取記録_汁物("夕食", False))
                aHead = "食事摂取記録_夕食" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.食事摂取記録_お茶類("夕食", False))

                aHead = "食事摂取記録_水分" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.食事摂取記録_水分_回数(False))
                aHead = "食事摂取記録_水分" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.食事摂取記録_水分_摂取量(False))

                aHead = "排泄記録_尿__便" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.排泄記録_排尿回数(False))
                aHead = "排泄記録_尿__便" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.排泄記録_排便回数(False))

                ' Add-on and reduction columns are written straight from the data set's properties
                ' in the header order.
                aHead = "加減算_送迎減算" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.加減算_送迎減算)
                aHead = "加減算_入浴加算" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.加減算_入浴加算)
                aHead = "加減算_機能訓練" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.加減算_機能訓練)
                aHead = "加減算_グループ活動" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.加減算_グループ活動)
                aHead = "加減算_理学療法士" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.加減算_理学療法士)
                aHead = "加減算_リハマネ加算" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.加減算_リハマネ加算)
                aHead = "加減算_短期集中リハ加算" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.加減算_短期集中リハ加算)
                aHead = "加減算_認知症短期集中リハ加算" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.加減算_認知症短期集中リハ加算)
                aHead = "加減算_個別リハ加算" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.加減算_個別リハ加算)
                aHead = "加減算_重度療養管理加算" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.加減算_重度療養管理加算)
                aHead = "加減算_訪問指導加算" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.加減算_訪問指導加算)
                aHead = "加減算_栄養改善" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.加減算_栄養改善)
                aHead = "加減算_口腔機能" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.加減算_口腔機能)
                aHead = "加減算_運動器機能" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.加減算_運動器機能)
                aHead = "加減算_複数サービス" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.加減算_複数サービス)
                aHead = "加減算_若年性認知症" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.加減算_若年性認知症)

                ' The old/new choice is made per row from that row's own date, while the column
                ' count was fixed once from the whole range, so a straddling export mixes both
                ' lists under the same headers.
                Dim b旧 As Boolean = aDataSet.対象年月日 < d日付関係.西暦YM_Int2Date月初(201910)
                ' Loops over the same count as the header so every row has the same number of
                ' ancillary-service cells.
                For 付帯サービスIndex As Integer = 1 To 付帯サービスリスト.Count
                    aHead = String.Format("付帯サービス{0:00}", 付帯サービスIndex)
                    aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.付帯サービス_付帯サービス名称(付帯サービスIndex, b旧))
                    Dim a単価 = aDataSet.付帯サービス_単価(付帯サービスIndex, b旧)
                    ' A missing unit price or quantity is written as an empty cell instead of
                    ' zero.
                    aIsSucces = WriteCsvField(aWriter, aHead, If(a単価.HasValue, a単価.Value.ToString, String.Empty))
                    Dim a個数 = aDataSet.付帯サービス_個数(付帯サービスIndex, b旧)
                    aIsSucces = WriteCsvField(aWriter, aHead, If(a個数.HasValue, a個数.Value.ToString, String.Empty))
                    ' The total is written only when both values exist, e.g. unit price 300 and
                    ' quantity 2 give 600; if either is missing the total cell is empty.
                    aIsSucces = WriteCsvField(aWriter, aHead, If(a単価.HasValue AndAlso a個数.HasValue, (a単価.Value * a個数.Value).ToString, String.Empty))
                Next

                ' The individual note is looked up by user key and date; when none is found an
                ' empty cell is written.
                Dim aOtayori As cデータ_おたより帳 = f_Findおたより帳データ(aDataSet.利用者キャッシュ.PK_Key, aDataSet.対象年月日)
                aHead = "個別お便り内容" : aIsSucces = WriteCsvField(aWriter, String.Empty, If(aOtayori IsNot Nothing, aOtayori.内容, ""))
                ' The bulk note is looked up by the record's service kind and date, so every user
                ' on the same service and day gets the same text; none gives an empty cell.
                Dim aOtayori2 As cデータ_おたより帳 = find対象サービスの本日のおたよりデータ(aDataSet.f_Get記録用_サービス種類(), aDataSet.対象年月日)
                aHead = "一括お便り内容" : aIsSucces = WriteCsvField(aWriter, String.Empty, If(aOtayori2 IsNot Nothing, aOtayori2.内容, ""))

                ' The user key is the last column and is followed by the row break.
                aHead = "利用者キー" : aIsSucces = WriteCsvField(aWriter, aHead, aDataSet.利用者キャッシュ.PK_Key)
                aWriter.WriteLine()
            Next
            ' Closes the writer after the last row; the Using block's disposal follows when the
            ' block exits.
            aWriter.Close()
        End Using

    End Sub

#End Region

End Class
