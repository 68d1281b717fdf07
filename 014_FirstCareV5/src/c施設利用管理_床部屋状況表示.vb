' Shows bed and room occupancy for one target day and marks each calendar day by how many beds are
' free. The constructor loads every reservation once into m全予約データリスト, ordered by start and end
' date. Renew予約管理ビュー rebuilds the bed list from the cached rooms and those reservations whenever
' the date, floor or checkbox filters change. The calendar paint hook counts free beds for each
' visible day. A one-second timer updates the clock and refreshes the view about once a minute.
Imports FCLib

Public Class c施設利用管理_床部屋状況表示
    Inherits c画面_基本

    Private WithEvents クライアントForm As f施設利用管理_床部屋状況表示
    Private mViewList() As cデータ_施設系_空床管理_ダミー
    Private mChkBox条件List() As CheckBox
    ''' <summary>
    ''' Loaded only in the constructor, so later changes to the reservation table are not picked up
    ''' by this screen.
    ''' </summary>
    Private m全予約データリスト As New List(Of cデータ_予約情報)
    Private mIs初期化中 As Boolean
    Private mIsIgnoreEvent As Boolean
    Private mOldTime As DateTime = Nothing
    Private mOldTime_Data As DateTime = Nothing
    Sub New()
        ' Stays True until the constructor ends, so calendar click events raised during setup are
        ' ignored.
        mIs初期化中 = True
        クライアントForm = New f施設利用管理_床部屋状況表示
        Me.初期処理前_コントロール非表示()

        'Memo:AddHandlerは、new直後に書く決まり
        Me.AddHandler_Sub()


        Run.クライアントForm = Me.クライアントForm
        Run.クライアントFormLoadCompeted = True

        Dim lコントロールリスト = MyBase.CreateControlList()

        Me.initControls()
        ' Reads every row of the reservation table, ordered by start date and then end date.
        For Each Iado In New SelectAll("T_入居管理_入居期間管理_部屋予約情報", "", "[開始日], [終了日]", Nothing)
            Dim d As New cデータ_予約情報
            Iado.Load_1レコード(d, cデータ_予約情報.MyPublicFieldList)
            Me.m全予約データリスト.Add(d)
        Next

        mIs初期化中 = False
    End Sub


    Private Sub initControls()
        With Me.クライアントForm
            .dateカレンダー._Myデフォルト年月 = fc.d日付関係.当日
            .dateカレンダー._Myデフォルト日付 = fc.d日付関係.日付D_Int(fc.d日付関係.当日)
            .dateカレンダー.Is選択済みの日付の再クリックを無視 = True

            .lbl件数_全スケジュール.Text = ""

            .baseビュー_日常業務.Width -= 4
            .baseビュー_日常業務.Height -= 4
            .Myビュー_予約管理_ベッド単位1.対象日 = fc.d日付関係.当日


            ' Index 4 (CheckBox5) feeds the 本日外泊 filter and is hidden when the program starts.
            ' Renew予約管理ビュー still reads its Checked value.
            Me.mChkBox条件List = {.CheckBox1, .CheckBox2, .CheckBox3, .CheckBox4, .CheckBox5}
            mIsIgnoreEvent = True
            ' The floor combo and all five checkboxes share one handler, so any filter change
            ' rebuilds the whole view.
            AddHandler .cmbフロア.SelectedIndexChanged, AddressOf クライアントForm_Change条件
            For Each oobj In mChkBox条件List
                AddHandler oobj.CheckedChanged, AddressOf クライアントForm_Change条件
            Next
            mIsIgnoreEvent = False
        End With

    End Sub
    Public Overrides Sub クライアントForm_Myプログラム開始()
        With Me.クライアントForm
            ' The fifth checkbox is passed as an exception to the show-all call so that it stays
            ' hidden.
            Me.mChkBox条件List(4).Visible = False
            Me.初期処理前_コントロール全表示({Me.mChkBox条件List(4)})

            ' Ticks every second. クライアントForm_タイマー decides when a tick actually refreshes.
            .Timer1.Interval = 1000
            .Timer1.Enabled = True
            Me.Renew予約管理ビュー()
        End With
    End Sub
    Public Overrides Sub クライアントForm_Nothing()
        Me.クライアントForm = Nothing
    End Sub
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Nothing
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Return Me.クライアントForm
    End Function

    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        Return True
    End Function
    Private Sub クライアントForm_最小化(sender As Object, e As EventArgs)
        If Me.クライアントForm Is Nothing Then
            Return
        End If
        If Me.クライアントForm.Visible Then
            ' Showing the form brings back the category list, and hiding or minimising it hides
            ' the list.
            Me.カテゴリ別共通リスト_通常表示()
        Else
            Me.カテゴリ別共通リスト_非表示()
        End If
    End Sub

    Private Sub AddHandler_Sub()
        AddHandler Me.クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化
        AddHandler Me.クライアントForm.Timer1.Tick, AddressOf クライアントForm_タイマー

        ' Two handlers are attached to _MyClick. They run in the order they were added, so each
        ' click sets the date and rebuilds the view twice, first through 対象日Change and then
        ' through カレンダーClick.
        AddHandler Me.クライアントForm.dateカレンダー._MyClick, AddressOf クライアントForm_対象日Change
        AddHandler Me.クライアントForm.dateカレンダー._MyPaint直前のリスト, AddressOf Me.クライアントForm_カレンダーpaint直前のリスト
        AddHandler Me.クライアントForm.dateカレンダー._MyPainted, AddressOf Me.クライアントForm_カレンダーPainted
        AddHandler Me.クライアントForm.dateカレンダー._MyClick, AddressOf クライアントForm_カレンダーClick
    End Sub


    Public Overrides Sub 利用者一覧リスト付き_ダイアログ_Closed()
        ' Only this one return value skips the restart. Any other result re-runs the start
        ' sequence, which rebuilds the view.
        If Run.利用者一覧リスト付き_ダイアログ_戻り値 = FCLib.en.吹き出し_戻り値.内部使用変更_20130212 Then

        Else
            Me.クライアントForm_Myプログラム開始()
        End If


    End Sub
    Private Sub クライアントForm_Change条件(sender As Object, e As EventArgs)
        If mIsIgnoreEvent Then
            Return
        End If
        Me.Renew予約管理ビュー()
    End Sub
    Private Sub Renew予約管理ビュー()
        ' The previous flag is saved and restored rather than cleared, so nested calls keep an
        ' outer caller's suppression. Setting cmbフロア.SelectedIndex below then does not re-enter
        ' this method.
        Dim w_旧無視中 = mIsIgnoreEvent
        mIsIgnoreEvent = True
        With Me.クライアントForm.Myビュー_予約管理_ベッド単位1
            If Me.クライアントForm.cmbフロア.SelectedItem IsNot Nothing Then
                .絞込み_フロア情報 = CType(Me.クライアントForm.cmbフロア.SelectedItem, cComboData).内部キー
            End If
            .絞込み_利用中 = Me.mChkBox条件List(0).Checked
            .絞込み_未利用 = Me.mChkBox条件List(1).Checked
            .絞込み_本日入所 = Me.mChkBox条件List(2).Checked
            .絞込み_本日退所 = Me.mChkBox条件List(3).Checked
            .絞込み_本日外泊 = Me.mChkBox条件List(4).Checked
        End With
        With Me.クライアントForm
            Dim i対象日 As Date = DateJp.CDate(fc.d日付関係.西暦YMD(.Myビュー_予約管理_ベッド単位1.対象日))
            Dim i対象日_週 As Integer
            ' The interval is Day, so this is the day offset from the first of the month, and the
            ' weekday arguments do not change it. For example, the 15th gives 14.
            i対象日_週 = CInt(DateDiff(DateInterval.Day, fc.d日付関係.月初(i対象日), i対象日, vbSunday, vbFirstJan1))

            Dim list部屋 As New List(Of Myビュー_施設利用管理_対象日の部屋別.Myビュー_予約管理_日付別_Data)
            Dim oData As New Myビュー_施設利用管理_対象日の部屋別.Myビュー_予約管理_日付別_Data

            For Each oRoomData As cデータ_NewType_登録_部屋情報 In mCashManager.mRoom
                If oRoomData Is Nothing Then
                    Continue For
                End If

                With oData
                    ' Each non-empty bed class becomes one bed keyed as the room code plus ".1" to
                    ' ".4". Reservations are matched to beds through FK_部屋コード in this same format.
                    If "" <> oRoomData.ベッド区分1 Then
                        .Add部屋情報(list部屋, oRoomData.コード & ".1", oRoomData.フロア情報, oRoomData.部屋名称, oRoomData.ベッド区分1, i対象日, i対象日_週, "", oRoomData.棟コード)
                    End If
                    If "" <> oRoomData.ベッド区分2 Then
                        .Add部屋情報(list部屋, oRoomData.コード & ".2", oRoomData.フロア情報, oRoomData.部屋名称, oRoomData.ベッド区分2, i対象日, i対象日_週, "", oRoomData.棟コード)
                    End If
                    If "" <> oRoomData.ベッド区分3 Then
                        .Add部屋情報(list部屋, oRoomData.コード & ".3", oRoomData.フロア情報, oRoomData.部屋名称, oRoomData.ベッド区分3, i対象日, i対象日_週, "", oRoomData.棟コード)
                    End If
                    If "" <> oRoomData.ベッド区分4 Then
                        .Add部屋情報(list部屋, oRoomData.コード & ".4", oRoomData.フロア情報, oRoomData.部屋名称, oRoomData.ベッド区分4, i対象日, i対象日_週, "", oRoomData.棟コード)
                    End If
                End With
            Next

            For Each o予約 As cデータ_予約情報 In Me.m全予約データリスト
                ' Both ends are inclusive, so a reservation ending on the target day still counts
                ' as occupying the bed.
                If o予約.開始日 <= i対象日 AndAlso i対象日 <= o予約.終了日 Then
                    oData.Add利用者情報(list部屋, o予約.FK_部屋コード, i対象日, o予約.FK_利用者, o予約.開始日, o予約.終了日, o予約.予約確定フラグ, o予約.ベッドの種類, o予約.利用形態, o予約.利用者名, o予約.en性別)
                End If
            Next

            ' Receives the full reservation list, not only the ones covering the target day, so
            ' move-in and move-out details can draw on neighbouring reservations.
            oData.Set入退居関連情報(list部屋, Me.m全予約データリスト)

            Me.クライアントForm.Myビュー_予約管理_ベッド単位1.Items = list部屋
            Me.クライアントForm.Myビュー_予約管理_ベッド単位1.Refresh()


            Me.クライアントForm.dateカレンダー.Refresh()

            ' The floor list is filled only on the first rebuild, from the beds shown then. The
            ' first entry has an empty key and stands for all floors.
            If 0 = .cmbフロア.Items.Count Then
                Dim oList As List(Of cComboData) = Myビュー_施設利用管理_対象日の部屋別.Myビュー_予約管理_日付別_Data.Makeフロア情報リスト(.Myビュー_予約管理_ベッド単位1.Items)
                .cmbフロア.Items.Add(New cComboData("(全フロア)", ""))
                For Each oCombo In oList
                    .cmbフロア.Items.Add(oCombo)
                Next
                .cmbフロア.SelectedIndex = 0
            End If
        End With
        Me.クライアントForm.Myビュー_予約管理_ベッド単位1.Refresh()
        mIsIgnoreEvent = w_旧無視中
    End Sub


    Private Sub クライアントForm_対象日Change(sender As MyCalendar, clickDate As Date, dayList() As Boolean)
        If mIs初期化中 Then Return
        With Me.クライアントForm
            .dateカレンダー._Myデフォルト年月 = fc.d日付関係.月初(clickDate)
            .dateカレンダー._Myデフォルト日付 = fc.d日付関係.日付D_Int(clickDate)
            .Myビュー_予約管理_ベッド単位1.対象日 = clickDate
        End With
        Me.Renew予約管理ビュー()
    End Sub


    ''' <summary>
    ''' Starts with every bed slot as free for both windows, then removes one matching slot for each
    ''' reservation that overlaps the window. A window runs from the target day to the target day
    ''' plus the given day count. A count of -1, or an end past a fixed cap date, clamps the end to
    ''' that cap.
    ''' </summary>
    Private Sub count空きベッド数(i対象日 As Date, i介護施設_日数 As Integer, iショート_日数 As Integer, ByRef o介護施設_ベッド数 As Integer,
                             oショート_空きベッド数 As Integer)
        o介護施設_ベッド数 = 0
        oショート_空きベッド数 = 0

        i対象日 = DateJp.CDate(fc.d日付関係.西暦YMD(i対象日))
        ' DateSerial rolls an out-of-range day into the next month. With 日付D_Int giving the day,
        ' day 28 plus 6 gives 34, which in a 30-day month becomes the 4th of the next month.
        Dim i介護施設_終了日 As Date = DateSerial(Year(i対象日), Month(i対象日), (fc.d日付関係.日付D_Int(i対象日) + i介護施設_日数))
        If i介護施設_日数 = -1 Then
            i介護施設_終了日 = #4/30/2023#
        ElseIf #4/30/2023# < i介護施設_終了日 Then
            i介護施設_終了日 = #4/30/2023#
        End If

        Dim iショート_終了日 As Date = DateSerial(Year(i対象日), Month(i対象日), (fc.d日付関係.日付D_Int(i対象日) + iショート_日数))
        If iショート_日数 = -1 Then
            iショート_終了日 = #4/30/2023#
        ElseIf #4/30/2023# < iショート_終了日 Then
            iショート_終了日 = #4/30/2023#
        End If

        Dim w_介護施設_空き部屋リスト As New List(Of String)
        Dim wショート_空き部屋リスト As New List(Of String)
        Dim w部屋コード As String
        For Each oRoomData As cデータ_NewType_登録_部屋情報 In mCashManager.mRoom
            If oRoomData Is Nothing Then
                Continue For
            End If
            w部屋コード = ""
            For i As Integer = 1 To 4
                ' A slot counts as a bed when the room's indexed value for "1" to "4" is
                ' non-empty.
                If "" <> oRoomData(CStr(i)) Then
                    w_介護施設_空き部屋リスト.Add(oRoomData.コード & "." & CStr(i))
                    wショート_空き部屋リスト.Add(oRoomData.コード & "." & CStr(i))
                End If
            Next
        Next

        For Each o予約 As cデータ_予約情報 In Me.m全予約データリスト
            ' The three tests catch a reservation that covers the start day, covers the window
            ' end, or starts inside the window.
            If (o予約.開始日 <= i対象日 AndAlso i対象日 <= o予約.終了日) OrElse
               (o予約.開始日 <= i介護施設_終了日 AndAlso i介護施設_終了日 <= o予約.終了日) OrElse
               (i対象日 <= o予約.開始日 AndAlso o予約.開始日 <= i介護施設_終了日) Then
                For Each oStr As String In w_介護施設_空き部屋リスト
                    If oStr = o予約.FK_部屋コード Then
                        ' The loop exits right after Remove, because continuing to enumerate a
                        ' modified List throws. Each reservation frees at most one slot.
                        w_介護施設_空き部屋リスト.Remove(oStr)
                        Exit For
                    End If
                Next
            End If

            If (o予約.開始日 <= i対象日 AndAlso i対象日 <= o予約.終了日) OrElse
               (o予約.開始日 <= iショート_終了日 AndAlso iショート_終了日 <= o予約.終了日) OrElse
               (i対象日 <= o予約.開始日 AndAlso o予約.開始日 <= iショート_終了日) Then
                For Each oStr As String In wショート_空き部屋リスト
                    If oStr = o予約.FK_部屋コード Then
                        wショート_空き部屋リスト.Remove(oStr)
                        Exit For
                    End If
                Next
            End If
        Next

        o介護施設_ベッド数 = w_介護施設_空き部屋リスト.Count
        oショート_空きベッド数 = wショート_空き部屋リスト.Count
    End Sub
    Private Sub クライアントForm_カレンダーpaint直前のリスト(sender As MyButton, status As FCLib.en.ボタン_表示状態, ByRef g3dList As Collection)
        Dim col文字色 As Color = Color.Black
        Dim str文字列 As String = "×"
        Dim w_data As g3D_Data = CType(g3dList(1), g3D_Data)
        ' The button name without its "MyButton" prefix is its grid position, and _My文字列 is the
        ' day number it shows. Position 3 showing 30 belongs to the previous month, and position
        ' 30 showing 2 belongs to the next month. Neither gets a mark.
        Dim w_旧行 As Integer = fc.ToInt(Mid(sender.Name, Len("MyButton") + 1))
        Dim w新曜日 As Integer = fc.ToInt(sender._My文字列)
        If w_旧行 <= 7 AndAlso 8 <= w新曜日 Then
            Return
        ElseIf 28 < w_旧行 AndAlso w新曜日 <= 14 Then
            Return
        End If

        Dim w対象日_週 As Integer

        w対象日_週 = w新曜日
        Dim i対象日の月初 = fc.d日付関係.月初(Me.クライアントForm.dateカレンダー._Myデフォルト年月)
        ' Paging the calendar to another month moves the view's target day to the first of that
        ' month and rebuilds the view before counting.
        If fc.d日付関係.西暦YM_Int(i対象日の月初) <> fc.d日付関係.西暦YM_Int(Me.クライアントForm.Myビュー_予約管理_ベッド単位1.対象日) Then
            '対象日の月が違う場合、再計算させる
            Me.クライアントForm.Myビュー_予約管理_ベッド単位1.対象日 = i対象日の月初
            Me.Renew予約管理ビュー()
        End If

        w対象日_週 = CInt(DateDiff(DateInterval.Day, fc.d日付関係.月初(Me.クライアントForm.Myビュー_予約管理_ベッド単位1.対象日), DateSerial(Year(i対象日の月初), Month(i対象日の月初), w新曜日), vbSunday, FirstWeekOfYear.Jan1)) + 1

        Dim i介護施設_空床数 = 0
        Dim wショート_空き数 = 0
        Dim cSikibetu = New Myビュー_施設利用管理_対象日の部屋別.Myビュー_予約管理_日付別_Data
        ' Windows differ by edition. 老健版 uses 90 care days and 6 short-stay days, 特養版 uses an open
        ' care window (to the cap) and 6 short-stay days, and the others use an open care window
        ' and 0 short-stay days.
        If (fc.Is生活介護版) Then
            count空きベッド数(DateSerial(Year(i対象日の月初), Month(i対象日の月初), w新曜日), -1, 0, i介護施設_空床数, wショート_空き数)
        ElseIf (fc.Is特養版) Then
            count空きベッド数(DateSerial(Year(i対象日の月初), Month(i対象日の月初), w新曜日), -1, 6, i介護施設_空床数, wショート_空き数)
        ElseIf (fc.Is老健版) Then
            count空きベッド数(DateSerial(Year(i対象日の月初), Month(i対象日の月初), w新曜日), 90, 6, i介護施設_空床数, wショート_空き数)
        Else
            count空きベッド数(DateSerial(Year(i対象日の月初), Month(i対象日の月初), w新曜日), -1, 0, i介護施設_空床数, wショート_空き数)
        End If

        ' Only the care-facility count picks the mark. Seven or more free beds gives ○, one to six
        ' gives △, and none keeps the black ×.
        If 7 <= i介護施設_空床数 Then
            str文字列 = "○"
            col文字色 = Color.FromArgb(128, 128, 128)
        ElseIf 1 <= i介護施設_空床数 Then
            str文字列 = "△"
            col文字色 = Color.FromArgb(128, 128, 128)
        End If

        w_data.文字列 = str文字列

        w_data.文字色 = col文字色
        ' Mouse-over text is always white, whatever the mark.
        If status = FCLib.en.ボタン_表示状態.マウスオーバー Then
            w_data.文字色 = Color.White
        End If

        w_data.文字表示位置 = FCLib.en.表示位置.中央

        w_data.文字表示X座標 = 0
        w_data.文字表示Topマージン = 1
        w_data.文字フォント = fc.gグラフィック関係.drawフォント作成("ＭＳ ゴシック", 16, False)

        ' Collection indexes start at 1. The list is rebuilt with the edited w_data first,
        ' followed by the item that was originally first.
        Dim wObj = g3dList(1)
        g3dList.Clear()

        g3dList.Add(w_data)
        g3dList.Add(wObj)

    End Sub

    Private Sub クライアントForm_カレンダーPainted(sender As MyButton, g As Graphics, status As FCLib.en.ボタン_表示状態, dayValue As Date)

    End Sub

    Private Sub クライアントForm_カレンダーClick(sender As MyCalendar, clickDate As Date, dayList() As Boolean)
        If mIs初期化中 Then Return
        ' Clearing the last refresh time makes the timer call below refresh the view immediately,
        ' instead of waiting up to a minute.
        Me.mOldTime = Nothing
        With Me.クライアントForm
            .dateカレンダー._Myデフォルト年月 = fc.d日付関係.月初(clickDate)
            .dateカレンダー._Myデフォルト日付 = fc.d日付関係.日付D_Int(clickDate)
            .Myビュー_予約管理_ベッド単位1.対象日 = clickDate
        End With
        '即時にself更新
        Me.クライアントForm_タイマー(Nothing, Nothing)
        '予約管理ビュー更新
        Me.Renew予約管理ビュー()
        ' Focus goes back to the calendar after the rebuild.
        Me.クライアントForm.dateカレンダー.Focus()
    End Sub

    Private Sub クライアントForm_タイマー(sender As Object, e As EventArgs)
        With Me.クライアントForm
            Dim w更新時間 = fc.d日付関係.和暦YMDHMS(fc.d日付関係.当日)
            .My日付表示パネル1._My日付 = fc.d日付関係.当日
            Dim b旧時刻未設定 = mAdo.isNullDate(Me.mOldTime)
            Dim b旧データ時刻未設定 = mAdo.isNullDate(Me.mOldTime_Data)
            Dim w差分 As Long
            If Not b旧時刻未設定 Then
                w差分 = DateDiff(DateInterval.Second, Me.mOldTime, fc.d日付関係.当日)
                ' A refresh is due after 60 seconds or more, or when the last two characters of
                ' the formatted time are "00". With a one-second timer, this refreshes at most
                ' about once a minute.
                If w差分 >= 60 Or "00" = Mid(w更新時間, Len(w更新時間) - 1, 2) Then
                    b旧時刻未設定 = True
                    w差分 = DateDiff(DateInterval.Second, Me.mOldTime_Data, fc.d日付関係.当日)
                    If w差分 >= 15 * 60 Then
                        'データの更新時間
                        b旧データ時刻未設定 = True
                    End If
                End If
            End If
            ' Also true on the first tick, because mOldTime starts unset.
            If b旧時刻未設定 Then
                Me.loadAndSort_月間実績スケジュール()
                Me.mOldTime = fc.d日付関係.当日
                ' The bed count shown is taken after the refresh, so it follows the current
                ' filters.
                Dim i As Integer = Me.クライアントForm.Myビュー_予約管理_ベッド単位1.表示中_ベッド数
                .lbl件数_全スケジュール.Text = "ベッド数：" & Format(i, "##0") & " 床"
            End If
        End With
    End Sub
    Private Sub loadAndSort_月間実績スケジュール()
        Me.クライアントForm.Myビュー_予約管理_ベッド単位1.Refresh()
    End Sub

    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()

    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)

    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Click(hokensyaNo As String)

    End Sub
    ''' <summary>
    ''' Returns the no-list mode, which matches the empty category-list handlers above.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function
End Class
