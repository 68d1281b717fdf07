''' <summary>
''' Builds the resident roster for a chosen reference date. The outer class shows a settings dialog,
''' loads the bookings that cover that date and those that ended before it, and hands both lists to
''' the nested class. For each booking the nested class builds a row from cached user and insurance
''' data, asks the operator about inconsistent rows and drops the declined ones, then sorts and
''' renumbers. It then either previews the reports or writes CSV files. The lists and date must come
''' in through the three-argument constructor, while the print date, the provisional-booking switch
''' and the CSV switch are read from shared fields.
''' </summary>
Public Class c入居管理_在所者集計表

    ''' <summary>
    ''' Holds the two booking lists and the reference date for one run; the parameterless
    ''' constructor leaves the lists unset, so the Exec methods need the three-argument constructor.
    ''' </summary>
    Public Class c印刷_入居者集計表印刷
        Inherits cデータ_基本
        ''' <summary>
        ''' Shared by all instances and passed to every report as its print date.
        ''' </summary>
        Public Shared 印刷日付 As Date
        ''' <summary>
        ''' When False, both Set methods skip bookings whose 予約確定フラグ is False.
        ''' </summary>
        Public Shared Is仮登録利用者を集計に含む As Boolean
        ''' <summary>
        ''' Read by exec入居者集計表印刷 to choose CSV export instead of print preview.
        ''' </summary>
        Public Shared IsCSV As Boolean = False
        Public Shared IsPrint As Boolean = False
        Private list入居期間 As List(Of cデータ_予約情報)
        Private list退居期間 As List(Of cデータ_予約情報)

        ''' <summary>
        ''' Reference date: drives age, days in residence and which insurance record applies to
        ''' current residents.
        ''' </summary>
        Private 基準日 As Date

        Public Overrides Function GetDataClassType() As Type
            Return Me.GetType
        End Function

        Public Sub New(ByVal list入居期間 As List(Of cデータ_予約情報), ByVal list退居期間 As List(Of cデータ_予約情報), ByVal m基準日 As Date)
            Me.基準日 = m基準日
            Me.list入居期間 = list入居期間
            Me.list退居期間 = list退居期間
        End Sub

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Builds, checks, sorts and numbers both lists, then shows a single landscape preview;
        ''' 事業所番号 and 事業所名 only go to the report constructors.
        ''' </summary>
        Public Sub Exec_入居者集計表印刷(ByVal 事業所番号 As String, ByVal 事業所名 As String)

            Dim list入居者集計 As New List(Of 入居者集計データ)
            Dim i As Integer = 0
            Me.Set入居者集計データ(list入居者集計)


            '並び順
            For i = list入居者集計.Count - 1 To 0 Step -1
                ' The loop runs backward because a check may RemoveAt(i); removing at or after the
                ' cursor never shifts rows that are still to be visited.
                Me.Checkスケジュールその他エラー(list入居者集計, i)
            Next
            ' Sorting happens after filtering, using the row type's own default ordering.
            list入居者集計.Sort()

            Dim n As Integer = 1
            ' 連番 was the insertion position from Set入居者集計データ; after removals and sorting it is
            ' rewritten as 1..Count, so three kept rows become 1, 2, 3.
            For m As Integer = n To list入居者集計.Count
                list入居者集計(m - 1).連番 = m
            Next

            Dim list退居者一覧データ As New List(Of 退所者一覧データ)
            Me.Set退居者データ(list退居者一覧データ)
            ' Same backward walk as above, so removals do not skip rows.
            For i = list退居者一覧データ.Count - 1 To 0 Step -1
                Me.Check退居者エラー(list退居者一覧データ, i)
            Next
            list退居者一覧データ.Sort()

            n = 1
            For m As Integer = n To list退居者一覧データ.Count
                list退居者一覧データ(m - 1).連番 = m
            Next


            ' Only when both lists are empty is nothing shown; if either list has rows, the
            ' preview opens with just those reports.
            If 0 = list入居者集計.Count AndAlso 0 = list退居者一覧データ.Count Then
                MsgBox("印刷データはありません。")
                Exit Sub
            Else
                ' The preview title is the reference date from 和暦YMD followed by a fixed suffix.
                Dim obj印刷プレビュー As New BelriTix.c印刷プレビューActiveReports(BelriTix.AR_en.印刷_方向.横, FCLib.fc.d日付関係.和暦YMD(基準日, False) + "分_在所者集計表一覧表", fcReport印刷.Get印刷設定(True, True), False, False)
                Dim list_Report As New List(Of GrapeCity.ActiveReports.SectionReport)
                ' Resident rows feed two reports, the summary and the list layout; departures add
                ' a third report using the same list class with the other row type.
                If list入居者集計.Count > 0 Then
                    Dim rpt1 As New rpt入居管理_入居者集計表(list入居者集計, 基準日, 印刷日付, 事業所名, 事業所番号)
                    list_Report.Add(rpt1)

                    Dim rpt11 As New rpt入居管理_入居者退所者一覧表(list入居者集計, 基準日, 印刷日付, 事業所名, 事業所番号)
                    list_Report.Add(rpt11)
                Else

                End If

                If list退居者一覧データ.Count > 0 Then
                    Dim rpt2 As New rpt入居管理_入居者退所者一覧表(list退居者一覧データ, 基準日, 印刷日付, 事業所名, 事業所番号)
                    list_Report.Add(rpt2)
                Else

                End If

                ' All collected reports go into the single preview, in the order they were added.
                obj印刷プレビュー.Show(list_Report)

            End If
        End Sub

        ''' <summary>
        ''' Exports current residents only; the CSV branch of exec入居者集計表印刷 calls this and then the
        ''' departure export, and each shows its own save dialog.
        ''' </summary>
        Public Sub Exec_在所者集計表CSV出力()
            Dim list入居者集計 As New List(Of 入居者集計データ)
            Dim i As Integer = 0
            Me.Set入居者集計データ(list入居者集計)

            For i = list入居者集計.Count - 1 To 0 Step -1
                Me.Checkスケジュールその他エラー(list入居者集計, i)
            Next
            list入居者集計.Sort()


            ' If every row was removed by the checks, only a message is shown and no dialog opens.
            If list入居者集計.Count > 0 Then
                Dim file As String = ""
                Dim sfd As New SaveFileDialog() '// 定型にOUTPUT
                With sfd
                    .Title = "出力するファイルを指定してください"
                    .CheckPathExists = True
                    .InitialDirectory = FCLib.fc.fファイル関係.デスクトップ_フォルダ名取得()
                    .Filter = "入居者一覧CSVデータ(*.csv)|*.csv|全てのファイル(*.*)|*.*"
                    .FileName = FCLib.fc.d日付関係.和暦YMD(基準日, False) + "分_入居者一覧"
                    If .ShowDialog() = DialogResult.OK Then
                        file = .FileName
                    Else
                        ' Cancelling the save dialog ends the export without writing anything.
                        Exit Sub
                    End If
                End With
                Dim csvData As New System.Text.StringBuilder
                ' Replaces the file name's extension with "csv" (or adds it), so
                ' "list.txt" becomes "list.csv".
                Dim fname As String = System.IO.Path.ChangeExtension(file, "csv")
                csvData = New System.Text.StringBuilder
                ' The header has 14 columns, and each data line below writes its 14 values in the
                ' same order.
                csvData.Append("有効・無効,氏名,性別,生年月日,年齢,入居日,入居日数,被保険者証開始日,被保険者証終了日,申請区分,要介護度,保険者番号,保険者名,被保険者番号")
                For Each t As 入居者集計データ In list入居者集計
                    With t
                        Dim s認定有効期間_開始 As String = ""
                        ' #12:00:00 AM# is the default Date value and is treated as "no date",
                        ' which leaves the field empty.
                        If .認定の有効期間_開始 <> #12:00:00 AM# Then
                            s認定有効期間_開始 = FCLib.fc.d日付関係.西暦YMD(.認定の有効期間_開始)
                        Else
                            s認定有効期間_開始 = ""
                        End If

                        Dim s認定有効期間_終了 As String = ""
                        If .認定の有効期間_開始 <> #12:00:00 AM# Then
                            s認定有効期間_終了 = FCLib.fc.d日付関係.西暦YMD(.認定の有効期間_終了)
                        Else
                            s認定有効期間_終了 = ""
                        End If

                        ' The literal """""" is two quote characters, so a missing birth date
                        ' writes an empty quoted field for both birth date and age.
                        Dim s生年月日 As String = """""", s年齢 As String = """"""
                        If .生年月日 <> #12:00:00 AM# Then
                            s生年月日 = FCLib.fc.d日付関係.西暦YMD(.生年月日)
                            s年齢 = .年齢.ToString
                        End If
                        ' Text fields are wrapped in double quotes while dates and numbers are
                        ' written bare; each row is prefixed with CRLF, so the file has no
                        ' trailing newline.
                        csvData.Append(vbCrLf & .有効無効印刷 & ",""" & .氏名 & """,""" & .性別 & """," & s生年月日 & "," & s年齢 & "," & FCLib.fc.d日付関係.西暦YMD(.入居日) & "," & .入居日数 & "," & s認定有効期間_開始 & "," & s認定有効期間_終了 & ",""" & .申請区分 & """,""" & .要介護度印刷 & """,""" & .保険者番号 & """,""" & .保険者名 & """,""" & .被保険者番号 & """")
                    End With
                Next
                ' Retry loop: it runs once, and runs again only when writing failed and the
                ' operator answers Yes.
                Dim f As Boolean = True
                While f
                    f = False
                    Dim b書出し完了 As Boolean = False
                    Try

                        ' False overwrites any existing file; the text is written in the system
                        ' default encoding.
                        My.Computer.FileSystem.WriteAllText(fname, csvData.ToString, False, System.Text.Encoding.Default)
                        MsgBox(list入居者集計.Count & " 件のデータを出力しました。" & vbCr & vbCr & fname)
                        b書出し完了 = True
                    Catch ex As Exception
                        MsgBox("ファイルの書出しに失敗しました - " & fname)
                    End Try
                    If Not b書出し完了 Then
                        If MsgBox("再度、出力しますか？", vbYesNo) = MsgBoxResult.Yes Then
                            f = True
                        End If
                    End If
                End While
            Else
                MsgBox("出力対象のデータがありません。")
            End If
        End Sub
        ''' <summary>
        ''' Follows the same flow as the resident export, but over departures: insurance fields are
        ''' taken as of each move-out date, and a 退居日 column replaces age.
        ''' </summary>
        Public Sub Exec_退所者一覧表CSV出力()

            Dim list退所者一覧 As New List(Of 退所者一覧データ)
            Me.Set退居者データ(list退所者一覧)

            For i As Integer = list退所者一覧.Count - 1 To 0 Step -1
                Me.Check退居者エラー(list退所者一覧, i)
            Next
            list退所者一覧.Sort()


            If list退所者一覧.Count > 0 Then
                Dim file As String = ""
                Dim sfd As New SaveFileDialog() '// 定型にOUTPUT
                With sfd
                    .Title = "出力するファイルを指定してください"
                    .CheckPathExists = True
                    .InitialDirectory = FCLib.fc.fファイル関係.デスクトップ_フォルダ名取得()
                    .Filter = "退居者一覧CSVデータ(*.csv)|*.csv|全てのファイル(*.*)|*.*"
                    .FileName = FCLib.fc.d日付関係.和暦YMD(基準日, False) + "分_退居者一覧"
                    If .ShowDialog() = DialogResult.OK Then
                        file = .FileName
                    Else
                        Exit Sub
                    End If
                End With
                Dim csvData As New System.Text.StringBuilder
                Dim fname As String = System.IO.Path.ChangeExtension(file, "csv")
                csvData = New System.Text.StringBuilder
                ' Also 14 columns, matched value by value in the data line below.
                csvData.Append("有効・無効,氏名,性別,生年月日,入居日,退居日,入居日数,被保険者証開始日,被保険者証終了日,申請区分,要介護度,保険者番号,保険者名,被保険者番号")
                For Each t As 退所者一覧データ In list退所者一覧
                    With t
                        Dim s認定有効期間_開始 As String = ""
                        If .退居時_認定の有効期間_開始 <> #12:00:00 AM# Then
                            s認定有効期間_開始 = FCLib.fc.d日付関係.西暦YMD(.退居時_認定の有効期間_開始)
                        Else
                            s認定有効期間_開始 = ""
                        End If

                        Dim s認定有効期間_終了 As String = ""
                        If .退居時_認定の有効期間_開始 <> #12:00:00 AM# Then
                            s認定有効期間_終了 = FCLib.fc.d日付関係.西暦YMD(.退居時_認定の有効期間_終了)
                        Else
                            s認定有効期間_終了 = ""
                        End If

                        ' A missing birth date gives an empty quoted field; this export has no age
                        ' column.
                        Dim s生年月日 As String = """"""
                        If .生年月日 <> #12:00:00 AM# Then
                            s生年月日 = FCLib.fc.d日付関係.西暦YMD(.生年月日)
                        End If
                        csvData.Append(vbCrLf & .有効無効印刷 & ",""" & .氏名 & """,""" & .性別 & """," & s生年月日 & "," & FCLib.fc.d日付関係.西暦YMD(.入居日) & "," & FCLib.fc.d日付関係.西暦YMD(.退居日) & "," & .退居時_入居日数 & "," & s認定有効期間_開始 & "," & s認定有効期間_終了 & ",""" & .退居時_申請区分 & """,""" & .退居時_要介護度印刷 & """,""" & .退居時_保険者番号 & """,""" & .退居時_保険者名 & """,""" & .退居時_被保険者番号 & """")
                    End With
                Next
                Dim f As Boolean = True
                While f
                    f = False
                    Dim b書出し完了 As Boolean = False
                    Try

                        My.Computer.FileSystem.WriteAllText(fname, csvData.ToString, False, System.Text.Encoding.Default)
                        MsgBox(list退所者一覧.Count & " 件のデータを出力しました。" & vbCr & vbCr & fname)
                        b書出し完了 = True
                    Catch ex As Exception
                        MsgBox("ファイルの書出しに失敗しました - " & fname)
                    End Try
                    If Not b書出し完了 Then
                        If MsgBox("再度、出力しますか？", vbYesNo) = MsgBoxResult.Yes Then
                            f = True
                        End If
                    End If
                End While
            Else
                MsgBox("出力対象のデータがありません。")
            End If


        End Sub

        ''' <summary>
        ''' Turns each booking in list入居期間 into a summary row appended to wList; always returns
        ''' True.
        ''' </summary>
        Private Function Set入居者集計データ(ByRef wList As List(Of 入居者集計データ)) As Boolean
            For Each t As cデータ_予約情報 In list入居期間
                If Me.Is仮登録利用者を集計に含む = False AndAlso t.予約確定フラグ = False Then
                    Continue For
                End If
                Dim o利用者情報 As cCashRiyosya = mCashManager.Get利用者情報(t.FK_利用者)
                ' The insurance record is looked up as of the reference date, so age, care level
                ' and insurer all describe that day.
                Dim kacHokensyoInf As cCashHokensyo = o利用者情報.GetHokensyoInf(Me.基準日, False, "")
                Dim v As New 入居者集計データ()

                ' The row is added before it is filled, so 連番 below equals its 1-based position at
                ' insertion; the caller renumbers after filtering.
                wList.Add(v)

                With v
                    .連番 = wList.Count
                    .FK_利用者 = o利用者情報.PK_Key
                    ' A registered user gets blank if valid and 無効 otherwise; a user with no
                    ' PK_Key gets 未登録.
                    If o利用者情報.PK_Key <> "" Then
                        .有効無効印刷 = IIf(o利用者情報.IsYuko = True, "", "無効")
                    Else
                        .有効無効印刷 = "未登録"
                    End If
                    .氏名カナ = o利用者情報.simeiKana
                    ' Without a user link, name and sex come from the booking itself.
                    If t.FK_利用者 <> "" Then
                        .氏名 = o利用者情報.simei
                        .性別 = o利用者情報.seibetu
                    Else
                        .氏名 = t.利用者名
                        .性別 = t.性別
                    End If

                    ' Kept only to compare against the insurance care level in Checkスケジュールその他エラー.
                    .is自立_チェック用 = o利用者情報.Is自立



                    .予約確定フラグ = t.予約確定フラグ
                    .入居日 = t.開始日
                    .入居日印刷 = FCLib.fc.d日付関係.和暦YMD(.入居日, False)
                    .退居日 = t.終了日
                    .生年月日 = o利用者情報.birth
                    .年齢 = FCLib.fc.d日付関係.年齢(.生年月日, 基準日)
                    .保険者番号 = kacHokensyoInf.HokensyaNo
                    .被保険者番号 = kacHokensyoInf.HihoNo
                    .申請区分 = kacHokensyoInf.SinseiKubun
                    ' The printed form drops the first two characters via fCut2, while 申請区分 keeps
                    ' the full text.
                    .申請区分印刷 = Me.fCut2(kacHokensyoInf.SinseiKubun)
                    .認定の有効期間_開始 = kacHokensyoInf.hyojiKaisiBi
                    .認定の有効期間_終了 = kacHokensyoInf.hyojiSyuryoBi
                    .要介護度 = kacHokensyoInf.Yokaigodo
                    ' Printed care level: the record's value if present, blank for bookings with
                    ' no user link, otherwise 自立.
                    If kacHokensyoInf.Yokaigodo <> "" Then
                        .要介護度印刷 = kacHokensyoInf.Yokaigodo
                    Else
                        If t.FK_利用者 = "" Then
                            .要介護度印刷 = ""
                        Else
                            .要介護度印刷 = "自立"
                        End If
                    End If
                    ' Inclusive day count: moving in on 1 April with a 10 April reference date
                    ' gives 9 + 1 = 10, and moving in on the reference date gives 1.
                    .入居日数 = DateDiff(DateInterval.Day, .入居日, Me.基準日) + 1


                    ' The insurer name is fetched from the cache by the insurer number of the
                    ' record chosen above.
                    Dim Hokensya As cデータ_保険者 = mCashManager.Get保険者情報(kacHokensyoInf.HokensyaNo)
                    .保険者名 = Hokensya.保険者名

                End With
            Next
            Return True
        End Function

        ''' <summary>
        ''' Builds departure rows from list退居期間 the same way as Set入居者集計データ, but reads insurance as
        ''' of each row's 退居日; always returns True.
        ''' </summary>
        Private Function Set退居者データ(ByRef wList As List(Of 退所者一覧データ)) As Boolean
            For Each t As cデータ_予約情報 In list退居期間
                If Me.Is仮登録利用者を集計に含む = False AndAlso t.予約確定フラグ = False Then
                    Continue For
                End If
                Dim o利用者情報 As cCashRiyosya = mCashManager.Get利用者情報(t.FK_利用者)
                Dim k As New 退所者一覧データ()

                wList.Add(k)

                With k
                    .連番 = wList.Count

                    .FK_利用者 = o利用者情報.PK_Key
                    If o利用者情報.PK_Key <> "" Then
                        .有効無効印刷 = IIf(o利用者情報.IsYuko = True, "", "無効")
                    Else
                        .有効無効印刷 = "未登録"
                    End If
                    .氏名カナ = o利用者情報.simeiKana
                    If t.FK_利用者 <> "" Then
                        .氏名 = o利用者情報.simei
                        .性別 = o利用者情報.seibetu
                    Else
                        .氏名 = t.利用者名
                        .性別 = t.性別
                    End If
                    .is自立_チェック用 = o利用者情報.Is自立
                    .入居日 = t.開始日
                    .入居日印刷 = FCLib.fc.d日付関係.和暦YMD(.入居日, False)
                    .退居日 = t.終了日
                    .退居日印刷 = FCLib.fc.d日付関係.和暦YMD(.退居日, False)

                    .生年月日 = o利用者情報.birth

                    .予約確定フラグ = t.予約確定フラグ
                    ' Uses the 退居日 just set above, so this call must stay after that assignment.
                    Dim kacHokensyoInf As cCashHokensyo = o利用者情報.GetHokensyoInf(.退居日, False, "")
                    .退居時_保険者番号 = kacHokensyoInf.HokensyaNo
                    .退居時_被保険者番号 = kacHokensyoInf.HihoNo
                    .退居時_申請区分 = kacHokensyoInf.SinseiKubun
                    .退居時_申請区分印刷 = Me.fCut2(kacHokensyoInf.SinseiKubun)
                    .退居時_認定の有効期間_開始 = kacHokensyoInf.hyojiKaisiBi
                    .退居時_認定の有効期間_終了 = kacHokensyoInf.hyojiSyuryoBi
                    .退居時_要介護度 = kacHokensyoInf.Yokaigodo
                    If kacHokensyoInf.Yokaigodo <> "" Then
                        .退居時_要介護度印刷 = kacHokensyoInf.Yokaigodo
                    Else
                        If t.FK_利用者 = "" Then
                            .退居時_要介護度印刷 = ""
                        Else
                            .退居時_要介護度印刷 = "自立"
                        End If
                    End If

                    ' Inclusive length of stay from move-in to move-out: 1 April to 30 April gives
                    ' 29 + 1 = 30.
                    .退居時_入居日数 = DateDiff(DateInterval.Day, .入居日, .退居日) + 1
                    Dim Hokensya As cデータ_保険者 = mCashManager.Get保険者情報(kacHokensyoInf.HokensyaNo)
                    .退居時_保険者名 = Hokensya.保険者名

                End With
            Next

            Return True
        End Function

        ''' <summary>
        ''' Asks about at most one issue per row, in this order: no user link, no care level while
        ''' not flagged 自立, then a care level while flagged 自立. No removes row n and Yes keeps it
        ''' unchanged; n must be a valid index, which the callers' backward loops provide.
        ''' </summary>
        Private Sub Checkスケジュールその他エラー(ByVal wList As List(Of 入居者集計データ), ByVal n As Integer)
            If "" = wList(n).FK_利用者 Then
                Dim ret As DialogResult = MessageBox.Show(wList(n).氏名 & " さんは、利用者基本情報に登録されていません。" + vbCrLf + "入居者一覧に含めますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                If ret = DialogResult.No Then
                    wList.RemoveAt(n)
                End If
                Exit Sub
            End If
            ' An empty 要介護度 means no insurance record was found for the reference date.
            If "" = wList(n).要介護度 AndAlso wList(n).is自立_チェック用 = False Then
                Dim ret As DialogResult = MessageBox.Show(wList(n).氏名 & " さんは、基準日を有効期間に含む被保険者証がありませんが、" + "居住者情報で自立に指定されていません。" + vbCrLf + "自立の入居者として集計・一覧に含めますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                If ret = DialogResult.No Then
                    wList.RemoveAt(n)
                End If

                Exit Sub
            End If
            If "" <> wList(n).要介護度 AndAlso wList(n).is自立_チェック用 = True Then
                Dim ret As DialogResult = MessageBox.Show(wList(n).氏名 & " さんは、基準日を有効期間に含む被保険者証が存在しますが、" + "居住者情報で自立に指定されています。" + vbCrLf + wList(n).要介護度 & "の入居者として集計・一覧に含めますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                If ret = DialogResult.No Then
                    wList.RemoveAt(n)
                End If
                Exit Sub
            End If
            Return
        End Sub

        ''' <summary>
        ''' Runs the same three checks as Checkスケジュールその他エラー, against the move-out care level.
        ''' </summary>
        Private Sub Check退居者エラー(ByVal wList As List(Of 退所者一覧データ), ByVal n As Integer)
            If "" = wList(n).FK_利用者 Then
                Dim ret As DialogResult = MessageBox.Show(wList(n).氏名 & " さんは、利用者基本情報に登録されていません。" + vbCrLf + "退居者一覧に含めますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                If ret = DialogResult.No Then
                    wList.RemoveAt(n)
                End If
                Exit Sub
            End If
            If "" = wList(n).退居時_要介護度 AndAlso wList(n).is自立_チェック用 = False Then
                Dim ret As DialogResult = MessageBox.Show(wList(n).氏名 & " さんは、退居日を有効期間に含む被保険者証がありませんが、" + "居住者情報で自立に指定されていません。" + vbCrLf + "自立の退居者として一覧に含めますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                If ret = DialogResult.No Then
                    wList.RemoveAt(n)
                End If

                Exit Sub
            End If
            If "" <> wList(n).退居時_要介護度 AndAlso wList(n).is自立_チェック用 = True Then
                Dim ret As DialogResult = MessageBox.Show(wList(n).氏名 & " さんは、退居日を有効期間に含む被保険者証が存在しますが、" + "居住者情報で自立に指定されています。" + vbCrLf + wList(n).退居時_要介護度 & "の退居者として一覧に含めますか？", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                If ret = DialogResult.No Then
                    wList.RemoveAt(n)
                End If
                Exit Sub
            End If
            Return
        End Sub
        ''' <summary>
        ''' Drops the first two characters when the text is longer than two, so "ABCD" becomes "CD";
        ''' null, empty, or text of up to two characters comes back unchanged.
        ''' </summary>
        Private Function fCut2(ByVal str As String) As String
            If String.IsNullOrEmpty(str) = False Then
                If str.Length > 2 Then
                    Return str.Substring(2)
                End If
            End If
            Return str
        End Function

    End Class

    ''' <summary>
    ''' Filled by Make初期データリスト and passed to the nested class's constructor.
    ''' </summary>
    Private list入居期間 As List(Of cデータ_予約情報)
    Private list退居期間 As List(Of cデータ_予約情報)

    ''' <summary>
    ''' Loads both lists from the same table. Current bookings have 開始日 ≤ date ≤ 終了日 with both ends
    ''' inclusive, and departures have 終了日 strictly before the date, so a booking that ends on the
    ''' reference date counts as current.
    ''' </summary>
    Private Sub Make初期データリスト(ByVal m基準日 As Date)
        '入居期間は基準日を含む予約を表示
        Me.list入居期間 = cデータ_基本.MakeリストOf基本データ(Of cデータ_予約情報)("T_入居管理_入居期間管理_部屋予約情報", String.Format("[開始日] <= '{0}' AND [終了日] >= '{1}' ", m基準日, m基準日), "", "")

        '退居データ(退居期間)は基準日より前に終了している予約を表示
        Me.list退居期間 = cデータ_基本.MakeリストOf基本データ(Of cデータ_予約情報)("T_入居管理_入居期間管理_部屋予約情報", String.Format(" [終了日] < '{0}' ", m基準日), "FK_利用者", "")
    End Sub

    ''' <summary>
    ''' Shows the settings dialog modally; only when IsOK is set are the lists loaded and output
    ''' produced, CSV or preview depending on the shared IsCSV flag.
    ''' </summary>
    Public Sub exec入居者集計表印刷()

        Dim dlg印刷Dialog入居者集計表_設定 As New c印刷ダイアログ_在所者集計表印刷()

        dlg印刷Dialog入居者集計表_設定.クライアントForm.ShowDialog()

        If dlg印刷Dialog入居者集計表_設定.IsOK Then
            ' The reference date picked in the dialog drives both the query and the nested class.
            Me.Make初期データリスト(dlg印刷Dialog入居者集計表_設定.クライアントForm.MyDate基準日._My日付)
            If c印刷_入居者集計表印刷.IsCSV Then
                Dim obj印刷 As New c印刷_入居者集計表印刷(Me.list入居期間, Me.list退居期間, dlg印刷Dialog入居者集計表_設定.クライアントForm.MyDate基準日._My日付)
                obj印刷.Exec_在所者集計表CSV出力()
                ' Runs after the resident export, so the operator may see two rounds of checks and
                ' two save dialogs.
                obj印刷.Exec_退所者一覧表CSV出力()
            Else
                PrintDataListOfList = New List(Of List(Of c印刷_Cell))
                ' The selected office key is resolved through the cache to its 事業所番号, which is
                ' passed with the selected office name to the report headers.
                Dim obj印刷 As New c印刷_入居者集計表印刷(Me.list入居期間, Me.list退居期間, dlg印刷Dialog入居者集計表_設定.クライアントForm.MyDate基準日._My日付)
                '自社事業所複数対選択対応
                obj印刷.Exec_入居者集計表印刷(mCashManager.Get_サービス事業所情報_PK_Key(dlg印刷Dialog入居者集計表_設定.クライアントForm.MyComboBox自社事業所名称リスト1._GetSelected事業所PK_Key).事業所番号, dlg印刷Dialog入居者集計表_設定.クライアントForm.MyComboBox自社事業所名称リスト1._GetSelected事業所名称)
            End If
        End If
    End Sub


End Class
