' Handles button clicks, list clicks and owner-drawn painting on the client form of the schedule
' screen, and builds office lists from the weekly plan. The two button handlers turn a button's
' numeric name suffix and the list's first visible row into an index into m事業所別_表示用単位数リスト. Each
' then changes the matching unit-management record, sets the plan or actual recalculation flag,
' calls calc請求計算(True) and sets IsUpdate. Is実績 picks the plan or actual data lists throughout. The
' monthly list painter greys rows whose key matches a schedule selected in the weekly or monthly
' view, so its output depends on selection state that the click handlers reset.
Imports FCLib

Partial Public Class c予定管理_スケジュール画面
    Inherits c画面_基本

    ''' <summary>
    ''' Lets the user set how many uses of a 総合事業 flat-rate or fixed-rate service count as excess
    ''' outside limit management, then stores the excess units on the record and the display row and
    ''' recalculates billing.
    ''' </summary>
    Private Sub クライアントForm_btn管理外超過_総合事業定率定額_ボタン_Click(sender As Object, e As EventArgs)
        Dim WK_BTN As MyButton = CType(sender, MyButton)
        Dim HostIndex As Integer = クライアントForm.lst事業所別_単位数._My行頭Index
        ' The numeric suffix of the button name is a 1-based row on screen, and the first visible
        ' row is added to it. For example, suffix 3 with _My行頭Index 10 gives index 12.
        Dim Pindex As Integer = HostIndex + FCLib.fc.ToInt(Mid(WK_BTN.Name, Len("btn管理外超過_総合事業定率定額") + 1)) - 1

        '---------------------------------------------------------------------------
        '総合事業定率サービスの件数判定

        If m事業所別_表示用単位数リスト Is Nothing Then Exit Sub
        ' Only 独自定率 or 独自定額 service rows are handled. For any other row the click has no effect.
        If Not c請求_基本.is総合事業_独自定率サービス(m事業所別_表示用単位数リスト(Pindex).サービス種類) _
            AndAlso Not c請求_基本.is総合事業_独自定額サービス(m事業所別_表示用単位数リスト(Pindex).サービス種類) Then Exit Sub
        Dim my単位数管理DB_リスト As List(Of c単位数管理DB_データ) = m請求計算情報.DB単位数管理プラン_リスト
        Dim my月間DB_リスト As List(Of c月間DB_データ) = m請求計算情報.DB月間プラン_リスト
        ' In actual mode the actual lists replace the plan lists, so the rest of the method serves
        ' both modes.
        If Is実績 Then
            my単位数管理DB_リスト = m請求計算情報.DB単位数管理実績_リスト
            my月間DB_リスト = m請求計算情報.DB月間実績_リスト
        End If
        ' Finds the unit-management records that match this display row's 独自 service code.
        Dim data単位数管理DB As IEnumerable(Of c単位数管理DB_データ) = my単位数管理DB_リスト.Where(Function(c) fc.IsEqual_総合事業_独自サービスコードとサービスコード(c, m事業所別_表示用単位数リスト(Pindex)))

        ' The method continues only when exactly one record matches. Zero or several matches leave
        ' everything unchanged.
        If data単位数管理DB IsNot Nothing AndAlso data単位数管理DB.Count = 1 Then
            ' The key is the service code followed by the integer year-month of the application
            ' start. fc.IsEqual_サービス年月 compares it against each monthly record.
            Dim サービス年月キー As String = data単位数管理DB(0).サービスコード & fc.d日付関係.西暦YM_Int(data単位数管理DB(0).適用開始年月).ToString

            Dim data月間DB As IEnumerable(Of c月間DB_データ) = my月間DB_リスト.Where(Function(w) fc.IsEqual_サービス年月(サービス年月キー, w))

            ' When monthly records match, at least one of them, or one of its option codes, must
            ' already have self-pay allocated units above zero. Otherwise a message is shown and
            ' nothing is set. When no monthly record matches, this check is skipped.
            If data月間DB IsNot Nothing AndAlso data月間DB.Count > 0 Then
                Dim Is月間採用可 As Boolean = False
                For Each w As c月間DB_データ In data月間DB
                    With w
                        Dim data単位数管理 As IEnumerable(Of c単位数管理DB_データ) = my単位数管理DB_リスト.Where(Function(c) c.isEqualスケジュール(w))
                        If data単位数管理 IsNot Nothing AndAlso data単位数管理.Count = 1 AndAlso data単位数管理(0).自費分振分け単位数 > 0 Then
                            Is月間採用可 = True
                            Exit For
                        End If
                        ' Option entries are separated by slashes. Each entry holds a 4-character
                        ' code followed by a 6-character year and month, which is parsed as the
                        ' 1st day of that month.
                        Dim ary As String() = Split(.対象_総合事業_オプションサービスコード, "/")
                        For Each wk As String In ary
                            If "" = wk Then Continue For
                            ' Entries for the row's own service code are skipped, so only other
                            ' option codes are checked.
                            If data単位数管理DB(0).サービスコード = Mid(wk, 1, 4) Then Continue For
                            Dim オプションコード As String = Mid(wk, 1, 4)
                            Dim dateStr As String = Mid(wk, 5, 6)
                            Dim dat2 As DateTime
                            dat2 = Nothing
                            ' Entries whose year and month do not parse as a date are ignored.
                            If DateJp.TryParse(Mid(dateStr, 1, 4) & "/" & Mid(dateStr, 5, 2) & "/01", dat2) = False Then
                            Else
                                Dim data単位数管理2 As IEnumerable(Of c単位数管理DB_データ) = my単位数管理DB_リスト.Where(Function(w2) c単位数管理DB_データ.IsEqualオプション(w2, オプションコード, dat2))
                                If data単位数管理2 IsNot Nothing AndAlso data単位数管理2.Count = 1 Then
                                    If data単位数管理2(0).自費分振分け単位数 > 0 Then
                                        Is月間採用可 = True
                                        Exit For
                                    End If
                                End If
                            End If
                        Next
                    End With           '   c月間DB_データ
                Next

                If Is月間採用可 = False Then
                    MsgBox("限度額管理対象外の加算だけを超過させることはできません。")
                    Exit Sub
                End If
            End If
            Dim data As c単位数管理DB_データ = data単位数管理DB(0)
            ' The registration lookup uses the insurer number, the start month, the first two
            ' characters of the service type code and the service code.
            Dim S事業 As cデータ_登録情報_総合事業サービスコード = Ver4対応_サービスコード.get総合事業サービス_独自サービスコード(data.証記載保険者番号, data.適用開始年月, Mid(data.サービス種類コード, 1, 2), data.サービスコード)
            ' When no registration data exists, the dialog is never shown.
            If S事業 Is Nothing Then Exit Sub
            '支給限度額対象者は、管理外超過分を選択することはできない
            If fc.ToInt(S事業.支給限度額対象区分) = 3 Then Exit Sub

            Dim 超過回数 As Integer
            超過回数 = data.総合事業_独自定率定額_管理外超過回数
            ' A null count stored in the database is treated as zero.
            If mAdo.isNullInt(data.総合事業_独自定率定額_管理外超過回数) Then 超過回数 = 0

            ' The quotient is truncated. For example, 1000 units at 300 per use give 3.33, which
            ' becomes 3. The dialog's upper bound adds the current excess count.
            Dim max回数 As Integer = CInt(Fix(data.単位数_特地加算や療養指導など / S事業.単位数))
            Using dlg As New dlg区分支給限度額管理対象外_請求回数設定
                dlg.超過回数 = 超過回数
                ' The dialog's upper bound is the units-derived maximum plus the count already
                ' set. For example, 3 plus an existing 2 allows up to 5.
                dlg.最大回数 = max回数 + 超過回数

                If dlg.ShowDialog(Run.メインフレームForm) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
                ' Integer.MinValue from the dialog is stored as zero.
                If dlg.超過回数 <> Integer.MinValue Then
                    data.総合事業_独自定率定額_管理外超過回数 = dlg.超過回数
                Else
                    data.総合事業_独自定率定額_管理外超過回数 = 0
                End If
            End Using

            ' Excess units are the count times the per-use units, so 2 uses at 300 give 600. The
            ' same value goes into both excess fields of the display row.
            data.単位数_限度対象外_超過分 = data.総合事業_独自定率定額_管理外超過回数 * S事業.単位数
            m事業所別_表示用単位数リスト(Pindex).単位数_超過分 = data.単位数_限度対象外_超過分
            m事業所別_表示用単位数リスト(Pindex).単位数_超過分_限度対象外 = data.単位数_限度対象外_超過分


            ' Only the flag for the current mode is raised before recalculating. The three views
            ' are then redrawn with the new totals.
            If Isプラン Then
                mIsNeed請求計算_プラン = True
            Else
                mIsNeed請求計算_実績 = True
            End If
            calc請求計算(True)
            クライアントForm.Myビュー_提供票1.Refresh()
            クライアントForm.My月間_スケジュールビュー1.Refresh()
            クライアントForm.My月間_短期系_福祉用具ビュー1.Refresh()
            IsUpdate = True

        End If
    End Sub

    ''' <summary>
    ''' Gives the clicked row's record the highest self-pay priority. This happens only if the
    ''' record has no priority yet and some record in the list already has a priority above zero.
    ''' </summary>
    Private Sub クライアントForm_btn自費優先_ボタン_Click(sender As Object, e As EventArgs)
        Dim WK_BTN As MyButton = CType(sender, MyButton)
        Dim Pindex As Integer
        Dim Isなんからの変更有 As Boolean = False


        Dim HostIndex As Integer = クライアントForm.lst事業所別_単位数._My行頭Index
        ' The index is worked out the same way as in the excess handler, from the name suffix and
        ' the first visible row.
        Pindex = HostIndex + FCLib.fc.ToInt(Mid(WK_BTN.Name, Len("btn自費優先") + 1)) - 1

        ' An index outside the display list is ignored without any change.
        If 0 <= Pindex And Pindex < m事業所別_表示用単位数リスト.Length Then

            Dim My月単位情報 As c請求_月単位情報 = m請求計算情報.DB月単位情報_プラン
            Dim My単位数管理DB_リスト As List(Of c単位数管理DB_データ) = m請求計算情報.DB単位数管理プラン_リスト
            If Is実績 Then
                My単位数管理DB_リスト = m請求計算情報.DB単位数管理実績_リスト
                My月単位情報 = m請求計算情報.DB月単位情報_実績
            End If

            ' Only the first record that matches the row's office, service type, service code,
            ' start month and insurer number is acted on.
            For Each w単位数管理DB As c単位数管理DB_データ In My単位数管理DB_リスト
                With w単位数管理DB
                    If .isEqualスケジュール(
                        m事業所別_表示用単位数リスト(Pindex).FK_事業所番号, _
                        m事業所別_表示用単位数リスト(Pindex).サービス種類, _
                        m事業所別_表示用単位数リスト(Pindex).サービスコード, _
                        m事業所別_表示用単位数リスト(Pindex).適用開始年月, _
                        m事業所別_表示用単位数リスト(Pindex).証記載保険者番号) = False Then Continue For
                    ' A record that already has a priority is left as it is.
                    If .自費_優先順位 > 0 Then Exit For
                    Dim max優先順位 As Integer = c単位数管理DB_データ.MAX_自費_優先順位(My単位数管理DB_リスト)
                    ' When no record has a priority yet (maximum 0), nothing changes and the
                    ' button keeps its text.
                    If max優先順位 > 0 Then
                        c単位数管理DB_データ.Set最大の自費_優先順位(My単位数管理DB_リスト, .サービス種類コード, .FK_サービス提供事業所番号, .サービスコード, .適用開始年月, .証記載保険者番号)
                        ' The record's priority is set before it is copied into the monthly unit
                        ' information, so the monthly data sees the new value.
                        c単位数管理DB_データ.Set月単位情報に自費優先順位情報(My単位数管理DB_リスト, My月単位情報)
                        Dim 表示データ As c表示用_事業所別単位数 = c表示用_事業所別単位数.Find(m事業所別_表示用単位数リスト, .FK_サービス提供事業所番号, .サービス種類コード, .サービスコード, .適用開始年月, .証記載保険者番号)
                        If 表示データ IsNot Nothing Then
                            ' Recalculation runs only when the display row's priority actually
                            ' changed. The button text is updated in either case.
                            If 表示データ.自費_優先順位 <> max優先順位 Then Isなんからの変更有 = True
                            表示データ.自費_優先順位 = max優先順位
                        End If
                        WK_BTN._My文字列 = CStr(max優先順位)
                        WK_BTN.Refresh()
                        Exit For
                    End If
                End With
            Next

        End If

        If Isなんからの変更有 Then
            If Isプラン Then
                mIsNeed請求計算_プラン = True
            Else
                mIsNeed請求計算_実績 = True
            End If
            calc請求計算(True)
            IsUpdate = True
        End If
    End Sub
    ''' <summary>
    ''' 週間活動の提供回数リストの描画方法
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="g"></param>
    ''' <param name="Status"></param>
    ''' <param name="cd"></param>
    ''' <param name="IsNoDisp"></param>
    ''' <param name="g3dList"></param>
    ''' <remarks></remarks>
    Private Sub クライアントForm_活動状況_回数リストPainting(sender As MyButton, g As Graphics, Status As FCLib.en.ボタン_表示状態, ByRef cd As cComboData, ByRef IsNoDisp As Boolean, ByRef g3dList As Collection)
        ' IsNoDisp is set to True before drawing in every mode, including the mode that draws
        ' nothing.
        IsNoDisp = True
        Dim 線色 As Color = Color.FromArgb(203, 203, 203)
        Dim s1 As String
        Select Case mView表示形式
            Case FCLib.en.View表示形式.標準入力モード
                fc.gグラフィック関係.draw四角形_グラデーション(g, 0, 0, sender.Width, sender.Height, クライアントForm.lst週間活動_提供回数._My通常_表面暗色, クライアントForm.lst週間活動_提供回数._My通常_表面明色)
                ' Row stripes use the parity of the row key plus the scroll offset. For example,
                ' key 3 scrolled by 1 gives 4, which is even, so the lighter 224 grey line
                ' replaces 203.
                If (fc.ToInt(cd.内部キー) + クライアントForm.lst週間活動_提供回数.VScrollBar1.Value) Mod 2 = 0 Then 線色 = Color.FromArgb(224, 224, 224)
                s1 = cd.ToString
                fc.gグラフィック関係.draw文字列(g, 4, 2, s1)
                fc.gグラフィック関係.draw直線(g, 0, sender.Height - 1, sender.Width, sender.Height - 1, 線色, 1)

            Case FCLib.en.View表示形式.枠のみ
                fc.gグラフィック関係.draw四角形_グラデーション(g, 0, 0, sender.Width, sender.Height, クライアントForm.lst週間活動_提供回数._My通常_表面暗色, クライアントForm.lst週間活動_提供回数._My通常_表面明色)
                fc.gグラフィック関係.draw直線(g, 0, sender.Height - 1, sender.Width, sender.Height - 1, 線色, 1)

            ' In その他 mode nothing is drawn.
            Case FCLib.en.View表示形式.その他

        End Select
    End Sub

    ''' <summary>
    ''' Double-clicks are handled only in modes other than 標準入力モード, 介護量のみ and その他. The first display
    ''' schedule with the same key is passed to the monthly double-click handler.
    ''' </summary>
    Private Sub クライアントForm_月間スケジュールリストDoubleClick(Index As Integer, ByRef obj As FCLib.cComboData)
        Dim 更新キー As String
        If mView表示形式 = en.View表示形式.標準入力モード Or mView表示形式 = en.View表示形式.介護量のみ Or mView表示形式 = en.View表示形式.その他 Then
            Exit Sub
        End If
        Dim c1 As cComboData = obj
        更新キー = c1.内部キー
        ' Rows with an empty key are ignored.
        If "" = 更新キー Then Exit Sub
        For Each w As c表示用スケジュール_共通 In クライアントForm.My月間_スケジュールビュー1._My表示ViewManager.表示用スケジュールリスト
            If 更新キー = w.更新キー Then
                クライアントForm_DoubleClick月間スケジュール(New System.Object, w)
                Exit Sub
            End If
        Next
        c1 = Nothing
    End Sub

    Private Sub クライアントForm_月間スケジュールリストClicking(sender As MyButton, ByRef isCancel As Boolean, ByRef obj As FCLib.cComboData)
        ' In standard input mode the click is cancelled.
        If mView表示形式 = en.View表示形式.標準入力モード Then isCancel = True

        ' In 枠のみ and 介護量のみ, every schedule marked 選択中 in the monthly view is reset to 初期 before
        ' the click proceeds.
        If mView表示形式 = FCLib.en.View表示形式.枠のみ OrElse mView表示形式 = FCLib.en.View表示形式.介護量のみ Then
            With クライアントForm
                If .My月間_スケジュールビュー1._My表示ViewManager.表示用スケジュールリスト IsNot Nothing Then
                    For Each w As c表示用スケジュール_共通 In .My月間_スケジュールビュー1._My表示ViewManager.表示用スケジュールリスト
                        If w Is Nothing Then Continue For
                        If w.Isボタン_状態 <> en.ボタン_状態.選択中 Then Continue For
                        w.Isボタン_状態 = en.ボタン_状態.初期
                    Next
                End If
            End With
        End If
    End Sub

    Private Sub クライアントForm_月間スケジュールリストClick(Index As Integer, ByRef obj As FCLib.cComboData)
        Dim 更新キー As String
        Dim c1 As cComboData = obj
        更新キー = c1.内部キー
        If "" = 更新キー Then
        Else
            With クライアントForm
                ' Selecting a schedule clears the selection in the office unit list.
                .lst事業所別_単位数.ListIndex = -1

                ' The target view depends on the mode: 枠のみ selects in both monthly views, 介護量のみ
                ' selects in the calendar, and standard mode selects nothing.
                Select Case mView表示形式
                    Case en.View表示形式.標準入力モード

                    Case en.View表示形式.枠のみ

                        .My月間_スケジュールビュー1.SelectSchedule(更新キー)
                        .My月間_短期系_福祉用具ビュー1.SelectSchedule(更新キー)

                    Case en.View表示形式.介護量のみ

                        .Myビュー_月間_カレンダー1.SelectSchedule(更新キー)

                End Select
            End With
        End If
        c1 = Nothing
    End Sub

    ''' <summary>
    ''' 月間票のスケジュールリストの種類ごとの描画方法
    ''' </summary>
    ''' <param name="sender">MyButton</param>
    ''' <param name="Status"></param>
    ''' <param name="g"></param>
    ''' <param name="cd"></param>
    ''' <param name="IsNoDisp"></param>
    ''' <param name="g3dList"></param>
    ''' <remarks></remarks>
    Private Sub クライアントForm_月間スケジュールリストPainting(sender As MyButton, g As Graphics, Status As FCLib.en.ボタン_表示状態, ByRef cd As cComboData, ByRef IsNoDisp As Boolean, ByRef g3dList As Collection)
        IsNoDisp = True
        Dim aColor As Color
        Dim grayColor As Color
        Dim s1 As String
        ' Rows whose key is empty are drawn as headers: a grey gradient with a blue bottom line
        ' and the text split around "件".
        If "" = Mid(cd.内部キー, 1, 1) Then
            s1 = cd.表示テキスト情報(0).表示テキスト
            fc.gグラフィック関係.draw四角形_グラデーション(g, 0, 0, sender.Width, sender.Height - 1, Color.FromArgb(212, 216, 220), Color.FromArgb(228, 230, 233))
            fc.gグラフィック関係.draw直線(g, 0, sender.Height - 1, sender.Width, sender.Height - 1, Color.FromArgb(0, 153, 255), 1)
            Dim idx As Integer = InStr(s1, "件")
            ' The text is split three characters before "件". For example, with "件" at position 10,
            ' characters 1 to 6 are drawn bold at x 10, and characters from 7 onward, including
            ' "件", are drawn plain at x 104.
            fc.gグラフィック関係.draw文字列(g, 10, 2, Mid(s1, 1, idx - 4), Color.Black, "ＭＳ ゴシック", 9, True)
            fc.gグラフィック関係.draw文字列(g, 104, 2, Mid(s1, idx - 3), Color.Black, "ＭＳ ゴシック", 9, False)
            Exit Sub
        End If
        aColor = Color.FromArgb(247, 250, 254)
        grayColor = Color.FromArgb(192, 192, 192)

        Select Case Status
            Case FCLib.en.ボタン_表示状態.通常

                With クライアントForm
                    'もし週間表が表示中なら
                    Select Case mView表示形式
                        ' In standard mode the row turns grey when a selected weekly schedule
                        ' matches this row's plan record. The match needs the same first two
                        ' service type characters, the same office, weekday, start time and end
                        ' time.
                        Case FCLib.en.View表示形式.標準入力モード
                            '重複(サービス種類・サービス事業所・開始終了時刻)+曜日確認
                            If .My週間ビュー1._My表示ViewManager.表示用スケジュールリスト Is Nothing = False Then
                                For Each w1 As c表示用スケジュール_共通 In .My週間ビュー1._My表示ViewManager.表示用スケジュールリスト
                                    If w1 Is Nothing Then Continue For
                                    If w1.Isボタン_状態 <> FCLib.en.ボタン_状態.選択中 Then Continue For

                                    Dim myPlanObj As c月間DB_データ = Nothing
                                    If m請求計算情報.DB月間プラン_リスト IsNot Nothing Then
                                        For Each w2 As c月間DB_データ In m請求計算情報.DB月間プラン_リスト
                                            myPlanObj = w2
                                            If w2.更新キー <> cd.内部キー Then Continue For
                                            Dim my終了日時 As DateTime = myPlanObj.サービス終了日時
                                            ' For service type 11 with 介護内容区分 2, the end time
                                            ' compared is the start plus 30 minutes. For example,
                                            ' a start at 9:00 is compared as ending at 9:30.
                                            If 11 = fc.ToInt(myPlanObj.対象_サービス種類) And 2 = fc.ToInt(myPlanObj.対象_11_介護内容区分) Then
                                                my終了日時 = DateAdd(DateInterval.Minute, 30, myPlanObj.サービス開始日時)
                                            End If
                                            Dim 曜日位置 As Integer = FCLib.fc.d日付関係.曜日_Index(myPlanObj.サービス開始日時)
                                            If Mid(w1.対象_サービス種類, 1, 2) = Mid(myPlanObj.対象_サービス種類, 1, 2) Then
                                                If w1.FK_サービス事業所 = myPlanObj.FK_サービス事業所 Then
                                                    ' The weekday matches when the position of the
                                                    ' weekly schedule's first day character in 月火水木金土日
                                                    ' equals 曜日_Index of the plan start.
                                                    If InStr("月火水木金土日", Mid(w1.対象_曜日, 1, 1)) = 曜日位置 Then
                                                        If fc.d日付関係.時間HM(w1.サービス開始日時) = fc.d日付関係.時間HM(myPlanObj.サービス開始日時) Then
                                                            If fc.d日付関係.時間HM(w1.サービス終了日時) = fc.d日付関係.時間HM(my終了日時) Then
                                                                aColor = grayColor
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                            ' Only the first plan record whose key equals this
                                            ' row's key is compared.
                                            Exit For
                                        Next
                                    End If

                                Next
                            End If
                        ' In the monthly modes the row turns grey when a selected monthly schedule
                        ' has this row's key and that key exists in the plan list or, with Is実績,
                        ' the actual list.
                        Case FCLib.en.View表示形式.枠のみ,
                              FCLib.en.View表示形式.介護量のみ
                            If .My月間_スケジュールビュー1._My表示ViewManager.表示用スケジュールリスト Is Nothing = False Then
                                For Each w1 As c表示用スケジュール_共通 In .My月間_スケジュールビュー1._My表示ViewManager.表示用スケジュールリスト

                                    If w1 Is Nothing Then Continue For
                                    If w1.Isボタン_状態 <> FCLib.en.ボタン_状態.選択中 Then Continue For

                                    Dim myPlanObj As c月間DB_データ = Nothing
                                    Dim myDBObj As List(Of c月間DB_データ) = m請求計算情報.DB月間プラン_リスト
                                    If Is実績 Then myDBObj = m請求計算情報.DB月間実績_リスト

                                    If myDBObj IsNot Nothing Then
                                        For Each w2 As c月間DB_データ In myDBObj
                                            myPlanObj = w2
                                            If w2.更新キー <> cd.内部キー Then Continue For
                                            If cd.内部キー <> w1.更新キー Then Continue For
                                            aColor = grayColor
                                            Exit For
                                        Next
                                    End If

                                Next
                            End If
                    End Select
                End With
            ' A selected row is grey, a focused row is light blue, and other states keep the pale
            ' default colour.
            Case FCLib.en.ボタン_表示状態.選択中
                aColor = grayColor
            Case FCLib.en.ボタン_表示状態.フォーカス
                aColor = Color.FromArgb(225, 241, 253)
            Case FCLib.en.ボタン_表示状態.フォーカス以外
                aColor = aColor
        End Select

        ' The chosen colour fills the whole row, and the first text entry is drawn in its own
        ' colour.
        fc.gグラフィック関係.draw四角形_塗りつぶし(g, 0, 0, sender.Width, sender.Height, aColor, aColor)
        fc.gグラフィック関係.draw文字列(g, 2, 2, cd.表示テキスト情報(0).表示テキスト, cd.表示テキスト情報(0).表示色)
        Exit Sub

    End Sub
    ''' <summary>
    ''' 吹き出し表示(週間スケジュール)
    ''' </summary>
    ''' <param name="sender">MyButton</param>
    ''' <param name="clickObj">表示用スケジュール_共通</param>
    Private Sub クライアントForm_DoubleClick週間スケジュール(sender As Object, clickObj As c表示用スケジュール_共通)
        ' Hands the clicked weekly schedule to the balloon display.
        Call Show吹き出し_週間スケジュール(sender, clickObj)
    End Sub

    ''' <summary>
    ''' Returns the offices of weekly plan records whose service type starts with the same two
    ''' characters and whose 中山間地域事業所加算 value is 2. They are gathered through cSqlString, empty
    ''' entries are dropped, and only the plan list is read.
    ''' </summary>
    Private Function make週間_中山間地域事業所リスト(syurui As String) As List(Of String)
        syurui = Mid(syurui, 1, 2)
        Dim RET As New List(Of String)
        Dim sq As New FCLib.cSqlString
        For Each w As c週間DB_データ In m請求計算情報.DB週間プラン_リスト
            With w
                If syurui <> Mid(.対象_サービス種類, 1, 2) Then Continue For
                If 2 <> fc.ToInt(.対象_XX_中山間地域事業所加算) Then Continue For
                sq.Add(.FK_サービス事業所, True, "", ",", "")
            End With
        Next
        For Each w As String In sq.List
            If "" <> w Then RET.Add(w)
        Next
        Return RET
    End Function
    ''' <summary>
    ''' Works like the office version, but filters on 中山間地域利用者加算 being 2.
    ''' </summary>
    Private Function make週間_中山間地域利用者リスト(syurui As String) As List(Of String)
        syurui = Mid(syurui, 1, 2)
        Dim RET As New List(Of String)
        Dim sq As New FCLib.cSqlString
        For Each w As c週間DB_データ In m請求計算情報.DB週間プラン_リスト
            With w
                If syurui <> Mid(.対象_サービス種類, 1, 2) Then Continue For
                If 2 <> fc.ToInt(.対象_XX_中山間地域利用者加算) Then Continue For
                sq.Add(.FK_サービス事業所, True, "", ",", "")
            End With
        Next
        For Each w As String In sq.List
            If "" <> w Then RET.Add(w)
        Next
        Return RET
    End Function
    ''' <summary>
    ''' Lists every office in the weekly plan with the same two-character service type, without any
    ''' 加算 filter. Empty entries are dropped.
    ''' </summary>
    Private Function make週間_スケジュール事業所リスト(syurui As String) As List(Of String)
        syurui = Mid(syurui, 1, 2)
        Dim RET As New List(Of String)
        Dim sq As New FCLib.cSqlString
        For Each w As c週間DB_データ In m請求計算情報.DB週間プラン_リスト
            With w
                If syurui <> Mid(.対象_サービス種類, 1, 2) Then Continue For
                sq.Add(.FK_サービス事業所, True, "", ",", "")
            End With
        Next
        For Each w As String In sq.List
            If "" <> w Then RET.Add(w)
        Next
        Return RET
    End Function
End Class
