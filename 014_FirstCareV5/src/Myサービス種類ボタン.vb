' A user control that shows a grid of service-type buttons and reports which one is selected. A
' button's service number always comes from the last two characters of its name. Load picks and
' lays out the buttons, then sizes the control and hooks their events. After that, a click goes
' through the Clicking handler, where the host can cancel, and then through the Click handler,
' which stores the selection. The selected-type property returns 0 until Load has finished.
Imports FCLib

Public Class Myサービス種類ボタン
    Public Event btnサービス種類Click(sender As Object, e As EventArgs)
    Public Event btnサービス種類Clicking(sender As Object, ByRef isCancel As Boolean) 'キャンセルあり
    Public Property _Is提供モード_加減算設定画面 As Boolean
    Public Property _Is提供モード_担当職員管理 As Boolean
    Public Property _Is提供モード_デイスケジュール As Boolean
    Public Property _Is提供モード_保険外サービスボタンは非表示とする As Boolean
    Public Property _Is小規模系エディション_通常のサービス種別ボタンは非表示とする As Boolean
    ''' <summary>
    ''' Holds the buttons chosen during Load. It stays Nothing until the end of Load, so the
    ''' selection property and the handlers only see the final list.
    ''' </summary>
    Dim mサービス種類ボタンList As MyButton()
    ''' <summary>
    ''' The service number a click is about to select, or 0 when the click would clear the current
    ''' selection. It is set before the host's Clicking event is raised.
    ''' </summary>
    Public _選択しようとしている_サービス種類 As Integer
    Private Sub Myサービス種類ボタン_Load(sender As Object, e As EventArgs) Handles Me.Load
        If fc._Isデザインモード Then Exit Sub

        ' This local array shadows the field of the same name and is copied into it at the end of
        ' Load.
        Dim mサービス種類ボタンList() As MyButton = {btn訪問介護11, btn訪問入浴12, btn訪問看護13, btn訪問リハ14, btn通所介護15,
                        btn通所リハ16, btn福祉用具17, btn認知通所72, btn療養管理31, btn定期巡回76, btn夜間訪問71, btn地域通所78}
        If _Is提供モード_保険外サービスボタンは非表示とする Then
        Else
            ReDim Preserve mサービス種類ボタンList(mサービス種類ボタンList.Length)
            mサービス種類ボタンList(mサービス種類ボタンList.Length - 1) = btn種類_99
        End If
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is MyButton Then
                ctl.Visible = False
                ' The face colour is looked up by the last two characters of the button name, as a
                ' string.
                Dim サービス種類 As String = Mid(ctl.Name, Len(ctl.Name) - 1, 2)
                DirectCast(ctl, MyButton)._Myフォーカス_表面色 = PropIni_.SS_FaceColorの薄くした色(サービス種類, False) 'デフォルトの薄くした色
            End If
        Next

        Dim 表示するボタン数列数 As Integer = 4
        Dim ボタンの幅 As Integer = mサービス種類ボタンList(0).Width + 2
        Dim is小規模系の表示モード As Boolean = fc.Is小規模多機能版_認証済み OrElse fc_.Is複合型サービス版_認証済み
        ' In the add/subtract settings mode the small-scale layout is never used. Instead, the
        ' combined button is appended to the normal grid.
        If _Is提供モード_加減算設定画面 Then
            is小規模系の表示モード = False
            ReDim Preserve mサービス種類ボタンList(mサービス種類ボタンList.Length)
            mサービス種類ボタンList(mサービス種類ボタンList.Length - 1) = btn種類_73
            If fc_.Is複合型サービス版_認証済み Then
                btn種類_73._My文字列 = "看多機"
                ' After the rename, the trailing digits read as 77, so this button reports 77 as
                ' its service number.
                btn種類_73.Name = "btn種類_77"
            End If
        End If
        If is小規模系の表示モード Then
            mサービス種類ボタンList = {btn種類_73_11, btn種類_73_15, btn種類_73_21, btn種類_73_22}
            If fc_.Is複合型サービス版_認証済み Then
                ReDim mサービス種類ボタンList(4)
                mサービス種類ボタンList(0) = btn種類_73_11
                mサービス種類ボタンList(1) = btn種類_73_13
                mサービス種類ボタンList(2) = btn種類_73_15
                mサービス種類ボタンList(3) = btn種類_73_21
                mサービス種類ボタンList(4) = btn種類_73_22
                btn種類_73_11._My文字列 = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(77, en.小規模多機能サービス種別.訪問, False)
                btn種類_73_13._My文字列 = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(77, en.小規模多機能サービス種別.複合型サービス_訪問看護, False)
                btn種類_73_15._My文字列 = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(77, en.小規模多機能サービス種別.通所, False)
                btn種類_73_21._My文字列 = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(77, en.小規模多機能サービス種別.宿泊, False)
                btn種類_73_22._My文字列 = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(77, en.小規模多機能サービス種別.短期利用, False)
            End If
            If _Is提供モード_保険外サービスボタンは非表示とする Then
            Else
                ReDim Preserve mサービス種類ボタンList(mサービス種類ボタンList.Length)
                mサービス種類ボタンList(mサービス種類ボタンList.Length - 1) = btn種類_99
            End If
            Dim pX As Integer = 0
            Dim pY As Integer = 0
            Dim isYが高い順序到達済み As Boolean = False
            For Each ctl As MyButton In mサービス種類ボタンList
                If _Is小規模系エディション_通常のサービス種別ボタンは非表示とする Then
                    If ctl.Equals(btn種類_73_11) OrElse ctl.Equals(btn種類_73_13) OrElse ctl.Equals(btn種類_73_15) OrElse ctl.Equals(btn種類_73_21) Then
                        Continue For
                    End If
                End If
                ctl.Visible = True
                ctl.Location = New Point(pX, pY)
                ' This button starts a second row. The control width is first fixed to the end of
                ' row one. The button then moves down one button height plus 2, and later buttons
                ' continue to its right.
                If ctl.Equals(btn種類_73_22) Then
                    Width = pX + ボタンの幅 - 2
                    pX = 0
                    pY = ctl.Top + ctl.Height + 2
                    ctl.Location = New Point(pX, pY)
                    isYが高い順序到達済み = True
                End If
                pX += ctl.Width + 2
            Next

            If _Is小規模系エディション_通常のサービス種別ボタンは非表示とする Then
                Width = ボタンの幅 * 2
                btn種類_73_22.Top = 0
                btn種類_99.Location = New Point(btn種類_73_22.Left + ボタンの幅, btn種類_73_22.Top)
                isYが高い順序到達済み = False
            Else
                If fc_.Is複合型サービス版_認証済み Then
                    Width = Width - ボタンの幅
                Else
                    ' Without the composite edition, the control shifts right and narrows by one
                    ' button width, so the unused slot is dropped from the left.
                    Left = Left + ボタンの幅
                    Width = Width - ボタンの幅
                End If
            End If
            Height = mサービス種類ボタンList(0).Height + 2
            ' Adds a second row of height only when the row break was reached and kept.
            If isYが高い順序到達済み Then
                Height = Height + mサービス種類ボタンList(0).Height
            End If
        Else
            Dim 基準_X As Integer = 0
            Dim 基準_Y As Integer = 0
            For Each sbtn As MyButton In mサービス種類ボタンList
                Dim サービス種類 As Integer = fc.ToInt(Mid(sbtn.Name, Len(sbtn.Name) - 1), False)
                If _Is提供モード_加減算設定画面 Then
                    If 17 = サービス種類 OrElse 99 = サービス種類 Then Continue For
                    If 76 = サービス種類 Then Continue For
                End If

                If _Is提供モード_デイスケジュール AndAlso 17 = サービス種類 Then Continue For

                ' A button is shown only when the cache returns a non-empty office list for its
                ' service number. Otherwise it stays hidden and takes no grid slot.
                If "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(サービス種類) Then
                    sbtn.Visible = True
                    sbtn.Location = New Point(基準_X, 基準_Y)
                    基準_X += ボタンの幅
                    ' Wraps after four columns. With width W, the fourth button leaves 基準_X at 4W,
                    ' which is more than 3W, so the next button starts a new row 2 pixels below.
                    If 基準_X > ボタンの幅 * (表示するボタン数列数 - 1) Then
                        基準_X = 0
                        基準_Y += sbtn.Height + 2
                    End If
                Else
                    sbtn.Visible = False
                End If
            Next

            ' When no button is visible, the control keeps its designed size.
            If 0 < 基準_X OrElse 0 < 基準_Y Then
                ' With more than one row the control is four buttons wide. With one row it is as
                ' wide as the shown buttons, minus the trailing 2-pixel gap.
                Me.Width = IIf(基準_Y > 0, ボタンの幅 * 表示するボタン数列数, 基準_X - 2)
                ' If the last row was just filled, no button sits on the new row, so the row is
                ' dropped. For example, with four buttons of height 30, 基準_Y goes from 32 back to
                ' 0 and the height becomes 32.
                If 0 = 基準_X Then 基準_Y -= mサービス種類ボタンList(0).Height + 2
                Me.Height = 基準_Y + mサービス種類ボタンList(0).Height + IIf(0 < 基準_Y, -2, 0) + 2
            End If
        End If
        Me.mサービス種類ボタンList = mサービス種類ボタンList
        For Each sbtn As MyButton In mサービス種類ボタンList
            AddHandler sbtn._MyClicking, AddressOf Me.evサービス種類ボタンClicking
            AddHandler sbtn._MyClick, AddressOf Me.evサービス種類ボタンClick
        Next
    End Sub
    Public Property _選択済み_サービス種類 As Integer
        Get
            If mサービス種類ボタンList Is Nothing Then Return 0
            For Each sbtn As MyButton In mサービス種類ボタンList
                If sbtn._MyIs選択状態 Then Return fc.ToInt(Mid(sbtn.Name, Len(sbtn.Name) - 1), False)
            Next
            Return 0
        End Get
        Set(value As Integer)
            If mサービス種類ボタンList Is Nothing Then Exit Property
            For Each sbtn As MyButton In mサービス種類ボタンList
                Dim サービス種類 As Integer = fc.ToInt(Mid(sbtn.Name, Len(sbtn.Name) - 1), False)
                ' Marks each button whose trailing number equals the value and clears the rest. A
                ' value of 0 therefore deselects all of them.
                sbtn._MyIs選択状態 = (サービス種類 = value)
                sbtn.Refresh() '2023/1/25
            Next
            Me.Refresh() '2023/1/25
        End Set
    End Property

    Private Sub evサービス種類ボタンClicking(sender As Object, ByRef isCancel As Boolean)
        Dim btn As MyButton = CType(sender, MyButton)
        ' Clicking a button that is already selected means deselecting it. The settings mode
        ' forbids this, so the click is cancelled before the host is asked.
        If btn._MyIs選択状態 Then
            If _Is提供モード_加減算設定画面 Then
                isCancel = True
                Return
            End If
            _選択しようとしている_サービス種類 = 0
        Else
            _選択しようとしている_サービス種類 = fc.ToInt(Mid(btn.Name, Len(btn.Name) - 1), False)
        End If

        ' The host can cancel through the ByRef flag, and it can read the pending number from
        ' 選択しようとしている_サービス種類.
        RaiseEvent btnサービス種類Clicking(Me, isCancel)
        If isCancel Then Exit Sub

        ' A deselect is finished here. The selection is cleared, Click is raised, and the flag is
        ' returned as cancelled, so the button's own click does not select it again.
        If btn._MyIs選択状態 Then
            _選択済み_サービス種類 = 0
            RaiseEvent btnサービス種類Click(Me, EventArgs.Empty)
            isCancel = True
            Return
        End If
    End Sub
    Private Sub evサービス種類ボタンClick(sender As Object, e As EventArgs)
        Dim btn As MyButton = CType(sender, MyButton)
        ' Selecting through the property also clears every other button, so only one selection
        ' exists.
        _選択済み_サービス種類 = fc.ToInt(Mid(btn.Name, Len(btn.Name) - 1), False)
        RaiseEvent btnサービス種類Click(Me, EventArgs.Empty)
    End Sub
End Class
