' Rebuilds the column header and footer strips that sit over the per-date user grid, and decides
' whether one row of 通所系日付別設定 data passes the screen's filters. s_init列ヘッダ clears the old header
' and footer controls, builds one header per column into the shared static list, and then sizes
' and places the headers from the grid's own columns. The later loops index that shared list by
' grid column position, so the headers must be built in the same order as the grid's columns.
' f_Is表示データ_条件絞込みOK checks the filters one after another and returns False at the first one that
' fails.
Partial Public Class c日常業務_サービス提供_通所系日付別設定 : Inherits c一覧表示_基本クラス

    ''' <summary>
    ''' Overrides the base property with Nothing, so this screen gives the base class no button for
    ''' this slot.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_Btnサービス種類99() As MyButton
        Get
            Return Nothing
        End Get
    End Property


    ''' <summary>
    ''' 列ヘッダー情報の表示更新(＋列フッダー)
    ''' </summary>
    Private Sub s_init列ヘッダ()
        Dim left As Integer = 0  '次に作成する列の開始場所(計算用)
        Dim BtnWidth As Integer = 0

        Dim sheetHdr As cView列ヘッダ

        Dim colName As String

        Dim i, j列ヘッダIndex As Integer
        Dim ctlname As String
        Dim iloop As Integer
        Dim MyIsVisible As Boolean

        Dim sheetFooter As cView列フッタ

        '既存のコントロールがあれば全て除去。
        If cView列ヘッダ._pView列ヘッダ_リスト IsNot Nothing Then
            ' Old headers are taken off the panel before the list is replaced; otherwise the
            ' previous set would stay on screen next to the new one.
            For j列ヘッダIndex = 0 To cView列ヘッダ._pView列ヘッダ_リスト.Count - 1
                クライアントForm.zBase列ヘッダ.Controls.Remove(cView列ヘッダ._pView列ヘッダ_リスト(j列ヘッダIndex))
            Next
        End If
        If クライアントForm.zBase合計.Controls.Count <> 0 Then
            ' w counts removals so far, because each RemoveAt shifts later controls down by one.
            ' The loop bound is fixed at the starting count, so i - w always points at the current
            ' control. Example: [A, lbl表示件数, B]; i=0 removes A (w=1), i=1 reads index 0, the
            ' label, and skips it, i=2 reads index 1, B, and removes it.
            Dim w As Integer = 0
            For i = 0 To クライアントForm.zBase合計.Controls.Count - 1
                ctlname = クライアントForm.zBase合計.Controls(i - w).Name
                ' The two count labels are kept; every other control in the totals panel is an old
                ' footer and is removed.
                If ctlname = クライアントForm.lbl表示件数.Name Then Continue For
                If ctlname = クライアントForm.lbl画面別_対象XX件数.Name Then Continue For

                クライアントForm.zBase合計.Controls.RemoveAt(i - w)
                w += 1
            Next
        End If
        ' Both lists start empty here, so only the headers built below are registered and then
        ' laid out.
        cView列フッタ._pView列フッタ_リスト = New List(Of cView列フッタ)

        cView列ヘッダ._pView列ヘッダ_リスト = New List(Of cView列ヘッダ)

        ' Reset here and set again by the layout loop at the end, which records the last visible
        ' frozen column.
        cView列ヘッダ._p固定列ヘッダ_最終Index = 0

        left = 0

        ' Login staff information, used here only to choose the width of the 加減算 columns.
        Dim s As cデータ_ログイン = mCashManager.Get職員情報(FCLib.PropRes.LoginUserId)


        colName = ""
        colName = "利用者名"
        ' Each header gets an initial width, the header panel's height, the column name, an
        ' optional shorter caption, an alignment, a cell-display callback or Nothing, and its
        ' initial visibility from is表示列_By初期値情報. The header's Name is later used to find the
        ' matching grid column.
        sheetHdr = New cView列ヘッダ(100, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, AddressOf f_showセル_利用者名, is表示列_By初期値情報(colName))

        colName = "週間"
        sheetHdr = New cView列ヘッダ(30, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, AddressOf f_showセル_週間, is表示列_By初期値情報(colName))

        colName = "予定"
        sheetHdr = New cView列ヘッダ(30, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, AddressOf f_showセル_予定, is表示列_By初期値情報(colName))

        colName = "実績"
        sheetHdr = New cView列ヘッダ(30, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, AddressOf f_showセル_実績, is表示列_By初期値情報(colName))

        colName = "出欠席"
        sheetHdr = New cView列ヘッダ(50, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, AddressOf f_showセル_出欠席, is表示列_By初期値情報(colName))

        colName = "〆"
        sheetHdr = New cView列ヘッダ(30, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, Nothing, is表示列_By初期値情報(colName))

        colName = "お便り"
        sheetHdr = New cView列ヘッダ(50, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, Nothing, is表示列_By初期値情報(colName))

        colName = "開始終了時間"
        sheetHdr = New cView列ヘッダ(80, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, AddressOf f_showセル_開始終了時間, is表示列_By初期値情報(colName))

        colName = "バイタル記録_体温"
        sheetHdr = New cView列ヘッダ(30, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, Nothing, is表示列_By初期値情報(colName))

        colName = "バイタル記録_血圧"
        sheetHdr = New cView列ヘッダ(30, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, AddressOf f_showセル_バイタル記録_血圧, is表示列_By初期値情報(colName))

        colName = "バイタル記録_脈拍"
        sheetHdr = New cView列ヘッダ(30, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, Nothing, is表示列_By初期値情報(colName))

        colName = "バイタル記録_SpO2"
        sheetHdr = New cView列ヘッダ(30, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, Nothing, is表示列_By初期値情報(colName))

        colName = "入浴記録"
        sheetHdr = New cView列ヘッダ(50, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, AddressOf f_showセル_入浴記録, is表示列_By初期値情報(colName))

        colName = "機能訓練記録"
        sheetHdr = New cView列ヘッダ(80, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, AddressOf f_showセル_機能訓練記録, is表示列_By初期値情報(colName))

        colName = "食事摂取記録_朝食"
        ' The five meal columns share one callback, so that callback has to tell them apart by
        ' column.
        sheetHdr = New cView列ヘッダ(80, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, AddressOf f_showセル_食事摂取記録_主食など, is表示列_By初期値情報(colName))

        colName = "食事摂取記録_amおやつ"
        sheetHdr = New cView列ヘッダ(80, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, AddressOf f_showセル_食事摂取記録_主食など, is表示列_By初期値情報(colName))

        colName = "食事摂取記録_昼食"
        sheetHdr = New cView列ヘッダ(80, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, AddressOf f_showセル_食事摂取記録_主食など, is表示列_By初期値情報(colName))

        colName = "食事摂取記録_pmおやつ"
        sheetHdr = New cView列ヘッダ(80, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, AddressOf f_showセル_食事摂取記録_主食など, is表示列_By初期値情報(colName))

        colName = "食事摂取記録_夕食"
        sheetHdr = New cView列ヘッダ(80, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, AddressOf f_showセル_食事摂取記録_主食など, is表示列_By初期値情報(colName))

        colName = "食事摂取記録_水分"
        sheetHdr = New cView列ヘッダ(80, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, AddressOf f_showセル_食事摂取記録_水分のみ, is表示列_By初期値情報(colName))

        colName = "排泄記録_尿__便"
        sheetHdr = New cView列ヘッダ(80, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, Nothing, is表示列_By初期値情報(colName))

        ' The 加減算 columns are 80 wide, or 100 when the login has 通所リハ authority. This width is
        ' copied to the grid columns below.
        BtnWidth = 80
        If (s.Isログイン権限_通所リハ = True) Then
            BtnWidth = 100
        End If

        '多機能ボタン１列目
        Dim Text_加減算_短期集中リハ加算 As String = ""
        Dim Text_加減算_認知症短期集中リハ加算 As String = ""
        Dim Text_加減算_重度療養管理加算 As String = ""


        colName = "加減算_送迎減算"
        sheetHdr = New cView列ヘッダ(BtnWidth, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, Nothing, is表示列_By初期値情報(colName))

        colName = "加減算_入浴加算"
        sheetHdr = New cView列ヘッダ(BtnWidth, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, Nothing, is表示列_By初期値情報(colName))

        colName = "加減算_機能訓練"
        sheetHdr = New cView列ヘッダ(BtnWidth, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, Nothing, is表示列_By初期値情報(colName))

        colName = "加減算_グループ活動"
        sheetHdr = New cView列ヘッダ(BtnWidth, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, Nothing, is表示列_By初期値情報(colName))

        colName = "加減算_理学療法士"
        sheetHdr = New cView列ヘッダ(BtnWidth, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, Nothing, is表示列_By初期値情報(colName))

        colName = "加減算_リハマネ加算"
        sheetHdr = New cView列ヘッダ(BtnWidth, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, Nothing, is表示列_By初期値情報(colName))


        colName = "加減算_短期集中リハ加算"
        ' The caption passed here is shorter than the column name; the name itself stays the full
        ' 加減算 key.
        Text_加減算_短期集中リハ加算 = "加減算_短期集中リハ"
        sheetHdr = New cView列ヘッダ(BtnWidth, クライアントForm.zBase列ヘッダ.Height, colName, Text_加減算_短期集中リハ加算, DataGridViewContentAlignment.MiddleCenter, Nothing, is表示列_By初期値情報(colName))

        colName = "加減算_認知症短期集中リハ加算"
        Text_加減算_認知症短期集中リハ加算 = "加減算_認知症集中"
        sheetHdr = New cView列ヘッダ(BtnWidth, クライアントForm.zBase列ヘッダ.Height, colName, Text_加減算_認知症短期集中リハ加算, DataGridViewContentAlignment.MiddleCenter, Nothing, is表示列_By初期値情報(colName))

        colName = "加減算_個別リハ加算"
        sheetHdr = New cView列ヘッダ(BtnWidth, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, Nothing, is表示列_By初期値情報(colName))

        colName = "加減算_重度療養管理加算"
        Text_加減算_重度療養管理加算 = "加減算_重度療養加算"
        sheetHdr = New cView列ヘッダ(BtnWidth, クライアントForm.zBase列ヘッダ.Height, colName, Text_加減算_重度療養管理加算, DataGridViewContentAlignment.MiddleCenter, Nothing, is表示列_By初期値情報(colName))

        colName = "加減算_訪問指導加算"
        sheetHdr = New cView列ヘッダ(BtnWidth, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, Nothing, is表示列_By初期値情報(colName))


        colName = "加減算_栄養改善"
        sheetHdr = New cView列ヘッダ(BtnWidth, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, Nothing, is表示列_By初期値情報(colName))

        colName = "加減算_口腔機能"
        sheetHdr = New cView列ヘッダ(BtnWidth, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, Nothing, is表示列_By初期値情報(colName))

        colName = "加減算_運動器機能"
        sheetHdr = New cView列ヘッダ(BtnWidth, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, Nothing, is表示列_By初期値情報(colName))


        colName = "加減算_複数サービス"
        sheetHdr = New cView列ヘッダ(BtnWidth, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, Nothing, is表示列_By初期値情報(colName))

        colName = "加減算_若年性認知症"
        sheetHdr = New cView列ヘッダ(BtnWidth, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, Nothing, is表示列_By初期値情報(colName))


        ' The ten 付帯サービス columns share one callback, so it must tell them apart by column.
        colName = "付帯サービス01"
        sheetHdr = New cView列ヘッダ(100, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, AddressOf f_showセル_付帯サービス, is表示列_By初期値情報(colName))

        colName = "付帯サービス02"
        sheetHdr = New cView列ヘッダ(100, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, AddressOf f_showセル_付帯サービス, is表示列_By初期値情報(colName))

        colName = "付帯サービス03"
        sheetHdr = New cView列ヘッダ(100, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, AddressOf f_showセル_付帯サービス, is表示列_By初期値情報(colName))

        colName = "付帯サービス04"
        sheetHdr = New cView列ヘッダ(100, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, AddressOf f_showセル_付帯サービス, is表示列_By初期値情報(colName))

        colName = "付帯サービス05"
        sheetHdr = New cView列ヘッダ(100, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, AddressOf f_showセル_付帯サービス, is表示列_By初期値情報(colName))

        colName = "付帯サービス06"
        sheetHdr = New cView列ヘッダ(100, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, AddressOf f_showセル_付帯サービス, is表示列_By初期値情報(colName))

        colName = "付帯サービス07"
        sheetHdr = New cView列ヘッダ(100, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, AddressOf f_showセル_付帯サービス, is表示列_By初期値情報(colName))

        colName = "付帯サービス08"
        sheetHdr = New cView列ヘッダ(100, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, AddressOf f_showセル_付帯サービス, is表示列_By初期値情報(colName))

        colName = "付帯サービス09"
        sheetHdr = New cView列ヘッダ(100, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, AddressOf f_showセル_付帯サービス, is表示列_By初期値情報(colName))

        colName = "付帯サービス10"
        sheetHdr = New cView列ヘッダ(100, クライアントForm.zBase列ヘッダ.Height, colName, Nothing, DataGridViewContentAlignment.MiddleCenter, AddressOf f_showセル_付帯サービス, is表示列_By初期値情報(colName))


        ' Adds each header to the panel and copies its width onto the grid column of the same
        ' name, so the header widths set the grid's column widths. In build order the first six
        ' entries are 利用者名 through 〆, and they are brought to the front.
        For iloop = 0 To cView列ヘッダ._pView列ヘッダ_リスト.Count - 1

            クライアントForm.zBase列ヘッダ.Controls.Add(cView列ヘッダ._pView列ヘッダ_リスト(iloop))
            If iloop < 6 Then cView列ヘッダ._pView列ヘッダ_リスト(iloop).BringToFront()
            クライアントForm.view日付別利用者一覧.Columns(cView列ヘッダ._pView列ヘッダ_リスト(iloop).Name).Width = cView列ヘッダ._pView列ヘッダ_リスト(iloop).Width
        Next

        ''フッダーにも列頭と同じ内容を表示する。
        For iloop = 0 To cView列ヘッダ._pView列ヘッダ_リスト.Count - 1
            ' Each header gets a footer built from it, always created visible here, and the first
            ' six footers are sent to the back of the totals panel.
            MyIsVisible = True
            sheetFooter = New cView列フッタ(cView列ヘッダ._pView列ヘッダ_リスト(iloop), クライアントForm.zBase合計.Height, MyIsVisible, Nothing)
            クライアントForm.zBase合計.Controls.Add(sheetFooter)
            If iloop < 6 Then sheetFooter.SendToBack()
        Next

        '*******************************
        '表示用  一覧の列にパラメーター埋め込み開始
        '*******************************
        left = 0
        ' Lays the headers out left to right from the grid's actual column widths. Hidden columns
        ' hide their header and take no space. Example: visible widths 100 and 30, a hidden 30,
        ' then a visible 30 give lefts 0, 100, (hidden), 130. Grid column i is matched to header
        ' i, so the grid must not have more columns than the list.
        Dim col As DataGridViewColumn
        For iloop = 0 To クライアントForm.view日付別利用者一覧.Columns.Count - 1

            col = クライアントForm.view日付別利用者一覧.Columns(iloop)
            If col.Visible = True Then
                cView列ヘッダ._pView列ヘッダ_リスト(iloop).Left = left
                cView列ヘッダ._pView列ヘッダ_リスト(iloop).Width = col.Width
                left = left + col.Width
                cView列ヘッダ._pView列ヘッダ_リスト(iloop).Refresh()
                ' Only visible frozen columns update this index, so it ends as the last visible
                ' frozen column, or stays 0 if there is none.
                If col.Frozen Then
                    cView列ヘッダ._p固定列ヘッダ_最終Index = iloop
                End If
            Else
                cView列ヘッダ._pView列ヘッダ_リスト(iloop).Visible = False
            End If
        Next

    End Sub

    ''' <summary>
    ''' 表示条件に適合しているか否か
    ''' </summary>
    ''' <param name="表示データ"></param>
    ''' <returns></returns>
    Private Function f_Is表示データ_条件絞込みOK(表示データ As c通所系日付別設定DataSet) As Boolean
        ' Checks each filter in turn and returns False as soon as one fails. Reaching the
        ' service-kind check means all earlier filters passed.
        Dim sサービス種類_表示設定 As String
        Dim sサービス種類_対象データ As String


        ''よみインデックス
        Dim iインデックス As Integer = Me.クライアントForm.MySelectYomi1._よみIndex
        If iインデックス = 0 Then
        ElseIf FCLib.fc.get__よみインデックス(表示データ.利用者キャッシュ.simeiKana) <> iインデックス Then
            Return False
        End If


        '優先_居宅、予防
        If Option居宅予防 > 0 Then
            If Option居宅予防 = 1 Then
                If 表示データ.Is予防 OrElse 表示データ.Is事業対象者 Then
                    Return False
                End If
            Else
                If 表示データ.Is予防 OrElse 表示データ.Is事業対象者 Then
                Else
                    Return False
                End If
            End If
        End If

        Dim cb1 As FCLib.cComboData
        Dim startTimeStr As String

        ''開始終了時間
        If Me.クライアントForm.cmb開始時間.SelectedItem Is Nothing Then
        Else
            cb1 = Me.クライアントForm.cmb開始時間.SelectedItem
            startTimeStr = FCLib.fc.s文字関係.Mid_指定文字直前まで(表示データ.開始終了時間, "-")
            If "" = cb1.内部キー OrElse cb1.内部キー = startTimeStr Then
            Else
                Return False
            End If
        End If

        Dim cb2 As FCLib.cComboData
        Dim starts As String

        ''出欠席
        If Me.クライアントForm.cmb出欠席.SelectedItem Is Nothing Then
        Else
            cb2 = Me.クライアントForm.cmb出欠席.SelectedItem
            ' Same rule as the start-time filter, but 出欠席 is cut at vbCr, so only its first line
            ' is compared with the selected key.
            starts = FCLib.fc.s文字関係.Mid_指定文字直前まで(表示データ.出欠席, vbCr)
            If "" = cb2.内部キー OrElse cb2.内部キー = starts Then
            Else
                Return False
            End If
        End If

        ''表示サービス
        sサービス種類_表示設定 = CType(Me.クライアントForm.cmbサービス種類選択.SelectedItem, FCLib.cComboData).内部キー

        ' The service kind is the first two characters of 対象_サービス種類, taken from 実績 if present,
        ' otherwise 予定, otherwise 週間. It stays empty when none of the three schedules exists.
        sサービス種類_対象データ = ""
        If 表示データ.実績スケジュール IsNot Nothing Then
            sサービス種類_対象データ = Mid(表示データ.実績スケジュール.対象_サービス種類, 1, 2)
        ElseIf 表示データ.予定スケジュール IsNot Nothing Then
            sサービス種類_対象データ = Mid(表示データ.予定スケジュール.対象_サービス種類, 1, 2)
        ElseIf 表示データ.週間スケジュール IsNot Nothing Then
            sサービス種類_対象データ = Mid(表示データ.週間スケジュール.対象_サービス種類, 1, 2)
        End If

        ' Matches the selected key against the row's two-character kind. "0" shows every row.
        ' "15", "72", "16" and "78" also accept one paired code each (65, 74, 66, 65). "1", "2"
        ' and "3" use isサービス種類_A5A6A7A8, with "2" and "3" adding their own literal codes. Example:
        ' key "2" with data "65" gives True, and key "15" with data "A5" gives False.
        Select Case sサービス種類_表示設定
            Case "0"
                Return True
            Case "1"
                Return 請求Utility.isサービス種類_A5A6A7A8(sサービス種類_対象データ)
            Case "2"
                Return (sサービス種類_対象データ = "15" OrElse sサービス種類_対象データ = "65" OrElse 請求Utility.isサービス種類_A5A6A7A8(sサービス種類_対象データ))
            Case "3"
                Return (sサービス種類_対象データ = "78" OrElse sサービス種類_対象データ = "65" OrElse 請求Utility.isサービス種類_A5A6A7A8(sサービス種類_対象データ))
            Case "15"
                Return (sサービス種類_対象データ = "15" OrElse sサービス種類_対象データ = "65")
            Case "72"
                Return (sサービス種類_対象データ = "72" OrElse sサービス種類_対象データ = "74")
            Case "16"
                Return (sサービス種類_対象データ = "16" OrElse sサービス種類_対象データ = "66")
            Case "78"
                Return (sサービス種類_対象データ = "78" OrElse sサービス種類_対象データ = "65")
            ' The single-code cases compare with literal codes, so a row with an empty service
            ' kind never matches them.
            Case "99"
                Return (sサービス種類_対象データ = "99")

            Case "A5"
                Return (sサービス種類_対象データ = "A5")

            Case "A6"
                Return (sサービス種類_対象データ = "A6")

            Case "A7"
                Return (sサービス種類_対象データ = "A7")

            Case "A8"
                Return (sサービス種類_対象データ = "A8")
            ' Any key not listed hides every row rather than showing them all.
            Case Else

                Return False
        End Select

    End Function

End Class
