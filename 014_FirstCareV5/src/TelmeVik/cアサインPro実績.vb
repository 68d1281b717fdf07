' Compares the service records stored in the local monthly tables against externally sourced visit
' records, one row per visit, and lets the user edit, confirm or clear them from a grid.
' Run.PageNo picks the mode: 0 lists every user for the date in the picker, and 1 lists one
' selected user for the base month in the combo. s_createデータ reads local rows through makeSQL文 and
' external rows through 訪問実績データ.GetDB, then union_実績_訪問実績 merges them into List実績_訪問実績DataSet.
' s_show一覧全データ_再表示 filters that list and fills the grid by reflecting over the row class. A click
' on an edit cell loads billing state and opens a balloon for the service type, and
' サービス種類吹き出し_Closed then saves or deletes and rebuilds the grid, with header controls in
' cView列ヘッダ._pView列ヘッダ_リスト kept in step with the grid's column order, widths and scroll offset.
Imports FirstCareV5
Imports FCLib
Imports System.Net.Http
Imports System.Runtime.InteropServices

''' <summary>
''' Screen controller for the record-comparison grid, built on the shared list-screen base class.
''' One instance serves one page mode, fixed by Run.PageNo when it is constructed, and it keeps that
''' mode's state: the form, the merged rows, the rows shown now, and the keys captured by the last
''' edit click.
''' </summary>
Public Class cアサインPro実績
    Inherits c一覧表示_基本クラス

    ''' <summary>
    ''' Created in New and also handed to Run.クライアントForm. Every control getter and handler below
    ''' reads its controls through this one form instance.
    ''' </summary>
    Private クライアントForm As fアサインPro実績

    ''' <summary>
    ''' Win32 SendMessage import. BeginControlUpdate and EndControlUpdate use it to switch the
    ''' grid's redraw off and back on around a rebuild.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="SendMessage")>
    Public Shared Function SendMessage(ByVal hWnd As HandleRef, ByVal msg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    End Function

#Region "実装 Getter          ------------"

    Public Overrides ReadOnly Property Is新規作成時の複写あり As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' The caller's exclusion list is dropped and Nothing is passed on, so the base class enables
    ''' or disables every control on the form with no exceptions.
    ''' </summary>
    Public Overrides Sub 初期状態_コントロール全有効化(isEnable As Boolean, Optional ByVal i無視するコントロールリスト() As Windows.Forms.Control = Nothing)
        MyBase.初期状態_コントロール全有効化(isEnable, Nothing)
    End Sub


    ''' <summary>
    ''' Left empty, so the form reference survives this call and the getters below keep working.
    ''' </summary>
    Public Overrides Sub クライアントForm_Nothing()
    End Sub
    Public Overrides Function Getフォーム_クライアント() As Windows.Forms.Form
        Return クライアントForm
    End Function


    ''' <summary>
    ''' Set to Nothing in New, and nothing else in this class assigns it, so the override below
    ''' hands the base class Nothing.
    ''' </summary>
    Private m画面_SelectList As My一覧SelectList
    Public Overrides ReadOnly Property 画面_SelectList As My一覧SelectList
        Get
            Return m画面_SelectList
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing even though the form has cmb基準年月. This class reads and fills that combo
    ''' itself, in s_initControls, s_createデータ and the handlers.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_基準年月combo As ComboBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_担当者combo As ComboBox
        Get
            Return クライアントForm.cmb担当者
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_居宅ボタン As MyButton
        Get
            Return クライアントForm.MyBtn居宅
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_予防ボタン As MyButton
        Get
            Return クライアントForm.MyBtn予防
        End Get
    End Property

    ''' <summary>
    ''' Also stays Nothing. s_show一覧全データ_再表示 writes the row count straight to クライアントForm.lbl表示件数.
    ''' </summary>
    Private m画面_lbl表示件数 As Label
    Public Overrides ReadOnly Property 画面_lbl表示件数 As Label
        Get
            Return m画面_lbl表示件数
        End Get
    End Property

    ''' <summary>
    ''' No assignment appears in this class, so the property returns Nothing. The filter and its
    ''' handler read クライアントForm.chk実績差分有りのみ表示 directly.
    ''' </summary>
    Private m画面_chk実績差分有りのみ表示 As CheckBox
    Public ReadOnly Property 画面_chk実績差分有りのみ表示 As CheckBox
        Get
            Return m画面_chk実績差分有りのみ表示
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_Btnサービス種類11 As MyButton
        Get
            Return クライアントForm.btn種類_11
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_Btnサービス種類13 As MyButton
        Get
            Return クライアントForm.btn種類_13
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_Btnサービス種類99 As MyButton
        Get
            Return クライアントForm.btn種類_99
        End Get
    End Property

    ''' <summary>
    ''' Target month as a yyyymm integer. Page 0 takes it from the date picker, so 2024-05-17 gives
    ''' 202405. Page 1 parses the 内部キー of the selected combo item as a date. It returns 0 on page 1
    ''' with no combo item selected, and for any other page number. Only the user panel in
    ''' カテゴリ別共通リスト_Click reads it.
    ''' </summary>
    Private ReadOnly Property _p対象年月 As Integer
        Get
            With クライアントForm
                If 0 = Run.PageNo Then
                    Return d日付関係.西暦YM_Int(.date対象年月日._My日付)
                Else
                    If 1 = Run.PageNo Then
                        If CType(.cmb基準年月.SelectedItem, FCLib.cComboData) IsNot Nothing Then
                            Return d日付関係.西暦YM_Int(DateJp.CDate(CType(.cmb基準年月.SelectedItem, FCLib.cComboData).内部キー))
                        End If
                    End If
                    Return 0
                End If
            End With
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Wires the form's events once, from the end of s_initControls. The date navigation events are
    ''' attached only on page 0 and the month combo only on page 1, so controls hidden in the
    ''' current mode never start a reload. On page 0, selecting a combo item from the date handler
    ''' therefore does not load the data a second time.
    ''' </summary>
    Private Sub s_addHandler()
        With クライアントForm
            If 0 = Run.PageNo Then
                AddHandler .date対象年月日._MyTextChanged, AddressOf date対象年月日_MyTextChanged
                AddHandler .MyBtn今日へ._MyClick, AddressOf evBtn今日へClick
                AddHandler .MyBtn前日へ._MyClick, AddressOf evBtn前日へClick
                AddHandler .MyBtn翌日へ._MyClick, AddressOf evBtn翌日へClick
            ElseIf 1 = Run.PageNo Then
                AddHandler .cmb基準年月.SelectedIndexChanged, AddressOf cmb基準年月_SelectedIndexChanged
            End If
            AddHandler .btnダウンロード.Click, AddressOf btnダウンロード_Click
            AddHandler .chk実績差分有りのみ表示.CheckedChanged, AddressOf chk実績差分有りのみ表示_CheckedChanged
            AddHandler .view実績_訪問実績リスト.CellClick, AddressOf view実績_訪問実績リスト_CellClick
            AddHandler .chk無効表示.CheckedChanged, AddressOf chk無効表示_CheckedChanged
            AddHandler .view実績_訪問実績リスト.Scroll, AddressOf DataGridView1_Scroll
            AddHandler .cmb担当者.SelectedIndexChanged, AddressOf cmb担当者_SeletedIndexChanged
            AddHandler .chkアサインPro訪問実績のみ表示.CheckedChanged, AddressOf chkAS訪問実績のみ表示_CheckedChanged
            ' The bulk-confirm and bulk-clear buttons share one handler, which tells them apart by
            ' comparing sender with btn一括確認.
            AddHandler .btn一括確認.Click, AddressOf btn一括設定_Click
            AddHandler .btn一括解除.Click, AddressOf btn一括設定_Click
            ' Both page-switch buttons share a handler, which picks the target page from sender.
            AddHandler .btn日付別設定_全利用者._MyClick, AddressOf クライアントForm_btn画面遷移Click
            AddHandler .btn利用者別設定_基準年月._MyClick, AddressOf クライアントForm_btn画面遷移Click
            AddHandler .chk担当職員表示.CheckedChanged, AddressOf chk担当職員表示_CheckedChanged
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from the cached merged list without touching the database. The width goes
    ''' back to the designer width first because s_show一覧全データ_再表示 widens the grid by the scrollbar
    ''' width once 14 rows exist. Redraw is suspended during the rebuild. The horizontal scrollbar
    ''' comes back only when the extra staff columns are shown, since only then can the columns
    ''' exceed the grid width.
    ''' </summary>
    Public Overrides Sub Reload画面上のリスト(Optional ByVal isRenew As Boolean = False)
        クライアントForm.view実績_訪問実績リスト.ScrollBars = Windows.Forms.ScrollBars.None
        クライアントForm.view実績_訪問実績リスト.Width = 元の横幅_dgv
        BeginControlUpdate(クライアントForm.view実績_訪問実績リスト)
        s_show一覧全データ_再表示()
        If (クライアントForm.chk担当職員表示.Checked = True) Then
            クライアントForm.view実績_訪問実績リスト.ScrollBars = Windows.Forms.ScrollBars.Both
        Else
            クライアントForm.view実績_訪問実績リスト.ScrollBars = Windows.Forms.ScrollBars.Vertical
        End If
        EndControlUpdate(クライアントForm.view実績_訪問実績リスト)
        クライアントForm.view実績_訪問実績リスト.Refresh()
    End Sub
    ''' <summary>
    ''' Win32 WM_SETREDRAW. A wParam of 0 stops the control repainting, and 1 lets it repaint again.
    ''' </summary>
    Private Const WM_SETREDRAW As Integer = &HB
    ''' <summary>
    ''' Must be paired with EndControlUpdate, or the control stays unpainted. Reading Handle creates
    ''' the window handle if it does not exist yet.
    ''' </summary>
    Public Shared Sub BeginControlUpdate(ByVal [control] As Control)
        SendMessage(New HandleRef([control], [control].Handle), WM_SETREDRAW, IntPtr.Zero, IntPtr.Zero)
    End Sub
    ''' <summary>
    ''' Turning redraw back on does not repaint what changed while it was off, so Invalidate forces
    ''' that repaint.
    ''' </summary>
    Public Shared Sub EndControlUpdate(ByVal [control] As Control)
        SendMessage(New HandleRef([control], [control].Handle), WM_SETREDRAW, New IntPtr(1), IntPtr.Zero)
        [control].Invalidate()
    End Sub

    ''' <summary>
    ''' The order of steps matters. The form and the external-data loader exist first, and the grid
    ''' width is captured before anything resizes it. Headers are built next, because they read only
    ''' PageNo and the staff checkbox. s_initControls then sets the date and fills the month combo,
    ''' and s_createデータ runs last because it reads those two controls.
    ''' </summary>
    Public Sub New()

        クライアントForm = New fアサインPro実績
        訪問実績データ = New cデータ_アサインPro_アサイン情報()
        With クライアントForm

            m画面_SelectList = Nothing
            m画面_lbl表示件数 = Nothing
            元の横幅_dgv = .view実績_訪問実績リスト.Width
        End With

        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        Me.s_init列ヘッダ()

        s_initControls()
        s_createデータ()
    End Sub

    ''' <summary>
    ''' Sets up the controls for the current page mode, then attaches the handlers. The start date d
    ''' is the user list's option month, or today when that is null. If d falls in the current month
    ''' and is day 1, it becomes today. Example: option 2024-05-01 with today 2024-05-17 gives
    ''' 2024-05-17, while option 2024-04-01 stays 2024-04-01.
    ''' </summary>
    Private Sub s_initControls()
        Dim d As DateTime
        With クライアントForm
            .btn日付別設定_全利用者._MyIs選択状態 = False
            d = m利用者リスト.RiyosyaListOptionNengetu
            If mAdo.isNullDate(d) Then d = d日付関係.当日(False)
            If d日付関係.西暦YM_Int(d) = d日付関係.西暦YM_Int(d日付関係.当日(False)) Then
                If 1 = d日付関係.日付D_Int(d) Then d = d日付関係.当日(False)
            End If

            .view実績_訪問実績リスト.Rows.Clear()

            ' Selection colours are set to the normal colours so a clicked cell looks unselected.
            ' s_show一覧全データ_再表示 sets the highlight for rows with differences per row.
            .view実績_訪問実績リスト.DefaultCellStyle.SelectionBackColor = .view実績_訪問実績リスト.DefaultCellStyle.BackColor
            .view実績_訪問実績リスト.DefaultCellStyle.SelectionForeColor = .view実績_訪問実績リスト.DefaultCellStyle.ForeColor
            .view実績_訪問実績リスト.RowHeadersVisible = False
            ' The grid's own column headers are hidden because the cView列ヘッダ controls in zBase列ヘッダ
            ' draw them.
            .view実績_訪問実績リスト.ColumnHeadersVisible = False
            .view実績_訪問実績リスト.AllowUserToResizeRows = False
            .view実績_訪問実績リスト.AllowUserToResizeColumns = False



            ' Page 0 shows the date controls and hides the user panel and the month combo. The
            ' combo is still filled, because the date handler selects the month matching the
            ' picked date and the edit click passes its SelectedIndex on to the balloon.
            If 0 = Run.PageNo Then
                .My日付表示パネル1.Visible = True
                .lbl対象日.Visible = True
                .date対象年月日.Visible = True
                .chk無効表示.Visible = True
                .date対象年月日._My日付 = d
                .My利用者パネル1.Visible = False
                .lbl基準年月.Visible = False
                .cmb基準年月.Visible = False
                c統計情報.MakeCombo基準年月(.cmb基準年月, d日付関係.西暦YM_Int(d), DateTime.MinValue)
                ' The button for the page that is already shown is disabled and given grey
                ' disabled colours, so only the other page can be chosen.
                With .btn日付別設定_全利用者
                    .Enabled = False
                    ._My無効_左上枠色 = Color.FromArgb(128, 128, 128)
                    ._My無効_右下枠色 = Color.FromArgb(230, 230, 230)
                    ._My無効_表面色 = Color.FromArgb(192, 192, 192)
                    ._My無効_文字色 = Color.White
                End With
            ElseIf 1 = Run.PageNo Then
                .My日付表示パネル1.Visible = False
                .date対象年月日.Visible = False
                .lbl対象日.Visible = False
                .MyBtn前日へ.Visible = False
                .MyBtn今日へ.Visible = False
                .MyBtn翌日へ.Visible = False
                .chk無効表示.Visible = False
                .My利用者パネル1.Visible = True
                ' Moves the panel label up 4 px and lines the validity-period label up with it.
                ' This runs each time a page-1 instance is constructed.
                .My利用者パネル1.Label1.Top -= 4
                .My利用者パネル1.lbl認定有効期間.Top = .My利用者パネル1.Label1.Top
                c統計情報.MakeCombo基準年月(.cmb基準年月, d日付関係.西暦YM_Int(d), DateTime.MinValue)
                With .btn利用者別設定_基準年月
                    .Enabled = False
                    ._My無効_左上枠色 = Color.FromArgb(128, 128, 128)
                    ._My無効_右下枠色 = Color.FromArgb(230, 230, 230)
                    ._My無効_表面色 = Color.FromArgb(192, 192, 192)
                    ._My無効_文字色 = Color.White
                End With
            End If
        End With
        ' Attached only after the controls above have been set, so setting the date or filling the
        ' combo does not run a reload before any data exists.
        s_addHandler()
    End Sub
    ''' <summary>
    ''' Builds the merged list for the current mode. Page 0 passes the picker date as a yyyymmdd
    ''' string plus its month. Page 1 takes the first eight characters of the combo's first display
    ''' text, appends 1日 and parses the result with DateJp.CDate, so that text must begin with a
    ''' year and month DateJp.CDate accepts. On page 1 with no selected user, 実績データ作成 returns an
    ''' empty list without querying.
    ''' </summary>
    Private Sub s_createデータ()
        Dim list実績 As List(Of cデータ_実績only)
        Dim Is日付 As Boolean = (0 = Run.PageNo)
        Dim targetDate As DateTime

        If Is日付 Then
            targetDate = クライアントForm.date対象年月日._My日付
            Dim str対象年月日 As String = d日付関係.__西暦YYYYMMDD_内部用(targetDate)
            list実績 = 実績データ作成(d日付関係.西暦YM_Int(targetDate), str対象年月日, Nothing)
            訪問実績データ.GetDB(str対象年月日, Is日付, Nothing)
        Else
            targetDate = DateJp.CDate(Mid(TryCast(クライアントForm.cmb基準年月.SelectedItem, cComboData).表示テキスト情報(0).表示テキスト, 1, 8) & "1日")
            list実績 = 実績データ作成(d日付関係.西暦YM_Int(targetDate), Nothing, Selected利用者Key)
            訪問実績データ.GetDB(CStr(d日付関係.西暦YM_Int(targetDate)), Is日付, Selected利用者Key)
        End If

        ' union_実績_訪問実績 treats Nothing and an empty list alike, so with no external rows both
        ' branches produce local-only rows.
        If 訪問実績データ.アサイン情報リスト.Count > 0 Then
            List実績_訪問実績DataSet = union_実績_訪問実績(list実績, 訪問実績データ.アサイン情報リスト, targetDate)
        Else
            List実績_訪問実績DataSet = union_実績_訪問実績(list実績, Nothing, targetDate)
        End If
    End Sub

    ''' <summary>
    ''' Builds the header controls and sizes the grid columns from them. Headers are read back from
    ''' the shared _pView列ヘッダ_リスト, not from the local variable, which keeps only the last one. The
    ''' creation order must match the grid's column order, because later loops index that list with
    ''' grid column indexes. Each header name must also name an existing grid column, or
    ''' Columns(name) fails.
    ''' </summary>
    Private Sub s_init列ヘッダ(Optional ByVal スクロールバーが表示 As Boolean = False)
        cView列ヘッダ._pView列ヘッダ_リスト = New List(Of cView列ヘッダ)
        cView列ヘッダ._p固定列ヘッダ_最終Index = 0
        Dim i表示Width As Integer = 0

        Dim s訪問実績_訪問介護利用者基本情報 As cアサインPro実績.cView列ヘッダ_アサインPro実績用
        Dim clmName As String = ""


        clmName = "利用者名"
        ' Only the user-name header is given the f_showセル callback, and that callback returns
        ' DataGridViewPaintParts.None.
        s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(105, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter, AddressOf f_showセル, True)

        clmName = "月日"
        s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(105, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter)

        clmName = "ファーストケア実績_開始終了時間"
        s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(92, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter)

        clmName = "ファーストケア実績_サービス種類"
        s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(83, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter)

        clmName = "ファーストケア実績_サービスコード"
        s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(95, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter)

        clmName = "ファーストケア実績_介護保険サービス名称"
        s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(131, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter)

        clmName = "ファーストケア実績_編集"
        s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(43, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter)

        clmName = "ファーストケア実績_確認"
        s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(43, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter)

        clmName = "アサインPro訪問実績_開始終了時間"
        s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(92, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter, , , Color.PowderBlue)

        clmName = "アサインPro訪問実績_サービス種類"
        s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(83, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter, , , Color.PowderBlue)

        clmName = "アサインPro訪問実績_担当職員1"
        s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(105, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter, , , Color.PowderBlue)

        ' With the staff checkbox on, staff columns 2–4 are shown at 105 px. With it off, they are
        ' hidden and built with width 0 and is表示列 False, which OnPaint uses when it groups
        ' two-tier headers.
        If (クライアントForm.chk担当職員表示.Checked = True) Then
            クライアントForm.view実績_訪問実績リスト.Columns.Item("アサインPro訪問実績_担当職員2").Visible = True
            クライアントForm.view実績_訪問実績リスト.Columns.Item("アサインPro訪問実績_担当職員3").Visible = True
            クライアントForm.view実績_訪問実績リスト.Columns.Item("アサインPro訪問実績_担当職員4").Visible = True
            clmName = "アサインPro訪問実績_担当職員2"
            s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(105, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter, , , Color.PowderBlue)
            clmName = "アサインPro訪問実績_担当職員3"
            s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(105, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter, , , Color.PowderBlue)
            clmName = "アサインPro訪問実績_担当職員4"
            s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(105, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter, , , Color.PowderBlue)

        Else
            クライアントForm.view実績_訪問実績リスト.Columns.Item("アサインPro訪問実績_担当職員2").Visible = False
            クライアントForm.view実績_訪問実績リスト.Columns.Item("アサインPro訪問実績_担当職員3").Visible = False
            クライアントForm.view実績_訪問実績リスト.Columns.Item("アサインPro訪問実績_担当職員4").Visible = False
            clmName = "アサインPro訪問実績_担当職員2"
            s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(0, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter, Nothing, False, Color.PowderBlue)
            clmName = "アサインPro訪問実績_担当職員3"
            s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(0, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter, Nothing, False, Color.PowderBlue)
            clmName = "アサインPro訪問実績_担当職員4"
            s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(0, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter, Nothing, False, Color.PowderBlue)
        End If

        clmName = "実績差分"
        s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(60, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter, , , Color.YellowGreen)

        ' The headers from here on get width 0. Their columns carry keys and raw values that
        ' view実績_訪問実績リスト_CellClick reads back by fixed cell index, so they need to exist but not
        ' to be seen.
        clmName = "実績更新キー"
        s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(0, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter)

        clmName = "利用者キー"
        s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(0, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter)

        clmName = "サービス開始日時"
        s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(0, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter)


        clmName = "サービス終了日時"
        s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(0, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter)


        clmName = "メイン更新キー"
        s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(0, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter)

        clmName = "予定外追加フラグ"
        s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(0, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter)

        ' The name ends in a full-width space. The width loop below maps it to the grid's 詳細
        ' column by replacing that space.
        clmName = "アサインPro訪問実績_　"
        s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(0, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter, , , Color.PowderBlue)

        clmName = "アサインPro訪問実績_サービスコード"
        s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(0, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter, , , Color.PowderBlue)

        clmName = "担当者ID1"
        s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(0, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter)

        clmName = "担当者ID2"
        s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(0, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter)

        clmName = "担当者ID3"
        s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(0, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter)

        clmName = "担当者ID4"
        s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(0, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter)

        clmName = "AP_更新キー"
        s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(0, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter)

        clmName = "アサインPro訪問予定_開始終了時間"
        s訪問実績_訪問介護利用者基本情報 = New cアサインPro実績.cView列ヘッダ_アサインPro実績用(0, クライアントForm.zBase列ヘッダ.Height, clmName, Nothing, DataGridViewContentAlignment.MiddleCenter)

        ' Exactly one identifying column stays frozen at the left. On page 0 that is the user
        ' name, with the date column hidden, because all rows share one date. On page 1 it is the
        ' date, with the user-name column hidden, because all rows share one user.
        If 0 = Run.PageNo Then
            クライアントForm.view実績_訪問実績リスト.Columns.Item("月日").Visible = False
            クライアントForm.view実績_訪問実績リスト.Columns.Item("月日").Frozen = False
            クライアントForm.view実績_訪問実績リスト.Columns.Item("利用者名").Frozen = True
        ElseIf 1 = Run.PageNo Then
            クライアントForm.view実績_訪問実績リスト.Columns.Item("利用者名").Visible = False
            クライアントForm.view実績_訪問実績リスト.Columns.Item("利用者名").Frozen = False
            クライアントForm.view実績_訪問実績リスト.Columns.Item("月日").Frozen = True

        End If

        'Add
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim columnName As String

        ' Adds each header to the header panel and copies its width onto the grid column with the
        ' same name, so the header widths are what set the grid's column widths.
        For i = 0 To cView列ヘッダ._pView列ヘッダ_リスト.Count - 1
            クライアントForm.zBase列ヘッダ.Controls.Add(cView列ヘッダ._pView列ヘッダ_リスト(i))

            If cView列ヘッダ._pView列ヘッダ_リスト(i).Name.Equals("ファーストケア実績_編集") Then
                columnName = cView列ヘッダ._pView列ヘッダ_リスト(i).Name
                クライアントForm.view実績_訪問実績リスト.Columns(columnName).Width = cView列ヘッダ._pView列ヘッダ_リスト(i).Width
            ElseIf cView列ヘッダ._pView列ヘッダ_リスト(i).Name.Equals("アサインPro訪問実績_　") Then
                columnName = Replace(cView列ヘッダ._pView列ヘッダ_リスト(i).Name, "　", "詳細")
                クライアントForm.view実績_訪問実績リスト.Columns(columnName).Width = cView列ヘッダ._pView列ヘッダ_リスト(i).Width
            Else
                クライアントForm.view実績_訪問実績リスト.Columns(cView列ヘッダ._pView列ヘッダ_リスト(i).Name).Width = cView列ヘッダ._pView列ヘッダ_リスト(i).Width
            End If
        Next

        'Left設定
        i表示Width = 0
        ' Lays out the visible headers side by side from x = 0 using the grid widths, and hides
        ' the headers of hidden columns. It records the last frozen column's index for OnPaint.
        ' Example on page 0: user name 105 and the date hidden, so the next header, start–end at
        ' 92, gets Left 105, and the one after it Left 197.
        Dim Column As DataGridViewColumn
        For j = 0 To クライアントForm.view実績_訪問実績リスト.Columns.Count - 1
            Column = クライアントForm.view実績_訪問実績リスト.Columns(j)
            If Column.Visible = True Then
                cView列ヘッダ._pView列ヘッダ_リスト(j).Left = i表示Width
                cView列ヘッダ._pView列ヘッダ_リスト(j).Width = Column.Width
                i表示Width += Column.Width
                cView列ヘッダ._pView列ヘッダ_リスト(j).Refresh()
                If Column.Frozen = True Then
                    cView列ヘッダ._p固定列ヘッダ_最終Index = j
                End If
            Else

                cView列ヘッダ._pView列ヘッダ_リスト(j).Visible = False
            End If
        Next
        クライアントForm.zBase列ヘッダ.Refresh()
    End Sub


    ''' <summary>
    ''' Index 0 of the staff combo is selected first. The filter applies a staff condition only when
    ''' the selected item's 内部キー is non-empty. On page 1, a user already chosen in the shared user
    ''' list is loaded straight away.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        MyBase.クライアントForm_Myプログラム開始()

        With クライアントForm
            .cmb担当者.SelectedIndex = 0
            If 0 = Run.PageNo Then

            ElseIf 1 = Run.PageNo Then
                ' 利用者リストの内容に基づいて初期表示
                If "" <> Selected利用者Key Then
                    カテゴリ別共通リスト_Click(Selected利用者Key)
                End If
            End If
        End With
        IsUpdate = False
    End Sub

#Region "共通リスト選択の変更        --------"
    ''' <summary>
    ''' An empty key is ignored. Otherwise the user becomes the selection, the data is queried again
    ''' and the grid rebuilt. The user panel is updated last, for the month from _p対象年月.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Key As String)
        If PK_Key = "" Then
            Exit Sub
        End If


        Selected利用者Key = PK_Key
        s_createデータ()
        Reload画面上のリスト()

        クライアントForm.My利用者パネル1.s_Set利用者情報(PK_Key, _p対象年月)
    End Sub

    ''' <summary>
    ''' Callback for the user-name column. It does no drawing and reports
    ''' DataGridViewPaintParts.None for every cell.
    ''' </summary>
    Private Function f_showセル(ByVal g As Graphics, ByVal col As cView列ヘッダ, ByVal cell As DataGridViewCell, ByVal isSelected As Boolean, ByVal clipBounds As Rectangle, ByVal paintParts As DataGridViewPaintParts) As DataGridViewPaintParts
        Return DataGridViewPaintParts.None
    End Function

 
    ''' <summary>
    ''' Month-mode reload. It queries again, sets the billing month start from the combo text parsed
    ''' the same way as in s_createデータ, then rebuilds the grid.
    ''' </summary>
    Private Sub s_load対象年月()
        Me.s_createデータ()

        m請求計算情報.請求年月_月初 = DateJp.CDate(Mid(TryCast(クライアントForm.cmb基準年月.SelectedItem, cComboData).表示テキスト情報(0).表示テキスト, 1, 8) & "1日")


        Reload画面上のリスト()

    End Sub

    ''' <summary>
    ''' Date-mode reload. The billing month start is the first of the picked date's month, so
    ''' 2024-05-17 gives 2024-05-01.
    ''' </summary>
    Private Sub s_load対象年月_日付別()
        Me.s_createデータ()
        m請求計算情報.請求年月_月初 = d日付関係.月初(クライアントForm.date対象年月日._My日付)
        Reload画面上のリスト()
    End Sub


#End Region

    ''' <summary>
    ''' The rows that passed the filter, in grid order. The bulk dialog takes its candidates from
    ''' this list, so it must match what is on screen.
    ''' </summary>
    Public Property _p表示用_利用者データ_リスト As System.Collections.Generic.List(Of cアサインPro実績.cアサインPro実績_訪問実績DataSet) = New List(Of cアサインPro実績.cアサインPro実績_訪問実績DataSet)

    Private 元の横幅_dgv As Integer
    ''' <summary>
    ''' When the 14th row is added, the vertical scrollbar is expected to appear and the grid is
    ''' widened by the 18 px scrollbar width so no column is covered.
    ''' </summary>
    Private Const 縦スクロールバーが表示される最低行数 As Integer = 14
    Private Const 縦スクロールバーの横幅 As Integer = 18

    ''' <summary>
    ''' Filters the cached merged list and writes one grid row per kept item. If no merge has run
    ''' yet, only the count label is set to 0. Cells are filled by reflection: every public instance
    ''' property of the row class is written to the grid cell with the same name, so each property
    ''' needs a matching column. Tooltips come from public fields named ツールチップ_ followed by the
    ''' property name.
    ''' </summary>
    Private Sub s_show一覧全データ_再表示()
        If List実績_訪問実績DataSet Is Nothing Then
            クライアントForm.lbl表示件数.Text = "表示件数：0件"
            Exit Sub
        End If

        '--- データを集計して表示用のデータリストを取得
        Me._p表示用_利用者データ_リスト = New List(Of cアサインPro実績.cアサインPro実績_訪問実績DataSet)
        For Each 表示データ In List実績_訪問実績DataSet
            If Me.f_Is表示データ_条件絞込みOK(表示データ) Then
                Me._p表示用_利用者データ_リスト.Add(表示データ)
            End If
        Next

        '--- 一覧の1行に表示。

        With クライアントForm.view実績_訪問実績リスト
            ' The grid is cleared before the rows are added again, so every call shows only the
            ' current filter result.
            .Rows.Clear()

            For Each 表示データ In Me._p表示用_利用者データ_リスト
                ' 空白のグリッドを１行追加する。
                .Rows.Add()

                Dim i行 As DataGridViewRow = .Rows(.Rows.Count - 1)
                i行.Height = 30

                ' Reload resets the width before each rebuild, so the widening happens once per
                ' rebuild, exactly when the row count reaches 14.
                If .Rows.Count = 縦スクロールバーが表示される最低行数 Then
                    .Width = 元の横幅_dgv + 縦スクロールバーの横幅
                End If

                For Each member In GetType(cアサインPro実績.cアサインPro実績_訪問実績DataSet).GetMembers(System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance)
                    Dim styleID As Integer = 0
                    Dim MemberName As String = ""
                    Dim str As String = Nothing
                    Dim Category As Integer = 0

                    If member.MemberType = System.Reflection.MemberTypes.Property Then
                        MemberName = member.Name

                        ' DirectCast to String requires every public property of the row class to
                        ' be a String. A property of any other type would make this cast throw.
                        str = DirectCast(CType(member, System.Reflection.PropertyInfo).GetValue(表示データ, Nothing), String)

                        ' Service types are replaced with display labels here. The edit click
                        ' later reads these labels back from cells 3 and 9, and Getサービス種類From訪問実績
                        ' and the 保険外-to-99 step expect exactly these texts.
                        If MemberName = "ファーストケア実績_サービス種類" Then
                            str = changeFC表示用サービス種類(str)
                        ElseIf MemberName = "アサインPro訪問実績_サービス種類" Then
                            str = changeAS表示用サービス種類(str)
                        End If
                        i行.Cells.Item(MemberName).Value = str

                        '------ 各セルのツールチップの設定。
                        For Each field In GetType(cアサインPro実績.cアサインPro実績_訪問実績DataSet).GetFields()
                            ' Only ツールチップ_利用者名 exists among the fields, so only the user-name cell
                            ' gets a tooltip.
                            If ("ツールチップ_" & member.Name) = field.Name Then
                                i行.Cells.Item(MemberName).ToolTipText = Trim(CStr(field.GetValue(表示データ)))
                                Exit For
                            End If
                        Next

                        'クリック処理追加のため、セルの編集を無効にする
                        i行.Cells.Item(MemberName).ReadOnly = True

                        ' On page 0 the user name is coloured by the insurance record on the
                        ' picked date: red when there is no record or no insured number, the
                        ' configured preventive colour for 予防 or 事業対象 users, and black otherwise.
                        If 0 = Run.PageNo Then
                            If MemberName = "利用者名" Then
                                Dim cash利用者 As cCashRiyosya = mCashManager.Get利用者情報(表示データ.利用者キー)
                                Dim cashHokensyo As cCashHokensyo = cash利用者.GetHokensyoInf(クライアントForm.date対象年月日._My日付, True, "")
                                Dim charcol As Color
                                If cashHokensyo Is Nothing OrElse "" = cashHokensyo.HihoNo Then
                                    charcol = Color.Red
                                Else
                                    If cashHokensyo.IsYobo OrElse cashHokensyo.IsJigyoTaisyo Then
                                        charcol = PropIni.Get介護予防_文字色()
                                    Else
                                        charcol = Color.Black
                                    End If
                                End If
                                i行.Cells(MemberName).Style.ForeColor = charcol
                            End If
                        End If
                    End If
                Next

                ' 編集ボタンをセットする
                If 表示データ.ファーストケア実績_確認 = "済" Then
                    i行.Cells("ファーストケア実績_編集").Value = ""
                Else
                    i行.Cells("ファーストケア実績_編集").Value = "編集"
                End If

                ' 行背景色
                If 表示データ.Is実績差分有り Then
                    i行.DefaultCellStyle.BackColor = PropIni.Get他社スケジュール_明影色()
                    i行.DefaultCellStyle.SelectionBackColor = PropIni.Get他社スケジュール_明影色()
                Else
                    i行.DefaultCellStyle.BackColor = .DefaultCellStyle.BackColor
                    i行.DefaultCellStyle.SelectionBackColor = .DefaultCellStyle.BackColor
                End If
                ' 詳細ボタンをセットする
                i行.Cells("アサインPro訪問実績_詳細").Value = "詳細"
            Next

            ' DataGridViewのフォーカスを設定する。
            .Focus()

            ' Realigns the header controls with the current horizontal scroll. Frozen columns only
            ' add their width to the running x position. The first visible non-frozen column then
            ' subtracts the scroll offset once. Example: a frozen column of 105 and an offset of
            ' 40 put the first scrolling header at Left 65. The next one is placed at 65 plus that
            ' header's width.
            Dim kk = クライアントForm.view実績_訪問実績リスト.HorizontalScrollingOffset
            ' タイトル行の再表示。
            Dim i左端ずらし量 As Integer = 0
            Dim c列 As DataGridViewColumn
            For i = 0 To クライアントForm.view実績_訪問実績リスト.Columns.Count - 1
                c列 = クライアントForm.view実績_訪問実績リスト.Columns(i)
                If c列.Visible = True Then
                Else
                    Continue For
                End If

                If c列.Frozen = True Then
                    i左端ずらし量 += c列.Width
                Else
                    If 0 <> kk Then
                        i左端ずらし量 -= kk
                        kk = 0
                    End If
                    cView列ヘッダ._pView列ヘッダ_リスト(i).Left = i左端ずらし量
                    cView列ヘッダ._pView列ヘッダ_リスト(i).Refresh()
                    i左端ずらし量 += cView列ヘッダ._pView列ヘッダ_リスト(i).Width
                End If

            Next

            ' Called after Focus so the grid has focus but no row starts out highlighted.
            .ClearSelection()

            クライアントForm.lbl表示件数.Text = "表示件数：" & _p表示用_利用者データ_リスト.Count & "件"
        End With


    End Sub

    ''' <summary>
    ''' Returns True when a row passes every active filter. On page 0, with the inactive checkbox
    ''' off, only active users pass, because Not False is True. With it on, only inactive users
    ''' pass. The three service buttons each add an AND condition, and a 保険外 row passes only the 99
    ''' button.
    ''' </summary>
    Private Function f_Is表示データ_条件絞込みOK(ByVal 表示データ As cアサインPro実績.cアサインPro実績_訪問実績DataSet) As Boolean
        ' リスト表示時に条件に絞り込み。
        If 0 = Run.PageNo Then
            If 表示データ.Is利用者_有効 <> Not クライアントForm.chk無効表示.Checked Then Return False
        End If
        Dim is介護Check As Boolean = クライアントForm.btn種類_11._MyIs選択状態
        Dim is看護Check As Boolean = クライアントForm.btn種類_13._MyIs選択状態
        Dim is保険外 As Boolean = クライアントForm.btn種類_99._MyIs選択状態
        ' A row with none of the three service flags is dropped in all modes. Set対象サービス leaves all
        ' three unset when a code is not recognised.
        If Not 表示データ.Is訪問介護 AndAlso Not 表示データ.Is訪問看護 AndAlso Not 表示データ.Is保険外 Then
            Return False
        Else

            If is介護Check Then
                If Not 表示データ.Is訪問介護() OrElse 表示データ.Is保険外() Then
                    Return False
                End If
            End If

            If is看護Check Then
                If Not 表示データ.Is訪問看護() OrElse 表示データ.Is保険外() Then
                    Return False
                End If
            End If

            If is保険外 Then
                If Not 表示データ.Is保険外() Then
                    Return False
                End If
            End If

            ' The 居宅 and 予防 options check the insurance record on the row's service start date. A
            ' row whose user has no record or no insured number is dropped under either option.
            If Me.Option居宅予防 = c一覧表示_基本クラス.Type一覧絞込み_居宅予防絞込み.居宅のみ OrElse Me.Option居宅予防 = c一覧表示_基本クラス.Type一覧絞込み_居宅予防絞込み.予防のみ Then
                Dim cash利用者 As cCashRiyosya = mCashManager.Get利用者情報(表示データ.利用者キー)
                Dim cashHokensyo As cCashHokensyo = cash利用者.GetHokensyoInf(DateJp.CDate(表示データ.サービス開始日時), True, "")
                If cashHokensyo Is Nothing OrElse "" = cashHokensyo.HihoNo Then
                    Return False
                Else
                    If Me.Option居宅予防 = c一覧表示_基本クラス.Type一覧絞込み_居宅予防絞込み.居宅のみ Then
                        If cashHokensyo.IsYobo OrElse cashHokensyo.IsJigyoTaisyo Then
                            Return False
                        End If
                    Else
                        If Not cashHokensyo.IsYobo AndAlso Not cashHokensyo.IsJigyoTaisyo Then
                            Return False
                        End If
                    End If
                End If
            End If

            If クライアントForm.chk実績差分有りのみ表示.Checked Then
                If Not 表示データ.Is実績差分有り() Then
                    Return False
                End If
            End If
            ' A non-empty staff key must equal one of the row's four staff IDs. An empty key means
            ' the staff filter is off.
            Dim strStaffCode As String
            strStaffCode = CType(クライアントForm.cmb担当者.SelectedItem, FCLib.cComboData).内部キー
            If strStaffCode <> "" Then
                If (strStaffCode <> 表示データ.担当者ID1) AndAlso (strStaffCode <> 表示データ.担当者ID2) AndAlso (strStaffCode <> 表示データ.担当者ID3) _
                        AndAlso (strStaffCode <> 表示データ.担当者ID4) Then
                    Return False
                End If
            End If

            ' This checkbox keeps only rows that have no local start time, meaning visits with no
            ' local record yet.
            If クライアントForm.chkアサインPro訪問実績のみ表示.Checked Then
                If Not 表示データ.IsFC実績無し Then
                    Return False
                End If
            End If

            Return True
        End If
    End Function

    'For Heder実績
    Public Function 実績データ作成(ByVal 基準年月 As Integer, Optional ByVal 対象年月日 As String = Nothing, Optional ByVal 選択利用者キー As String = Nothing) As List(Of cデータ_実績only)
        Dim list As List(Of cデータ_実績only) = New List(Of cデータ_実績only)

        If 1 = Run.PageNo Then
            If String.IsNullOrEmpty(選択利用者キー) Then
                Return list
            End If
        End If

        Dim sql As String = makeSQL文(基準年月, 対象年月日, 選択利用者キー)
        Dim ado As cAdo = New cAdo(True)
        ado.GetRs(sql)

        Do Until ado.EOF

            list.Add(New cデータ_実績only(
                ado.GetString("PK_利用者"),
                fc.ToInt(ado.GetString("開始月日"), False),
                ado.GetString("月日"),
                ado.GetString("サービス開始日時"),
                ado.GetString("サービス終了日時"),
                ado.GetString("実績_開始時間"),
                ado.GetString("実績_終了時間"),
                ado.GetString("実績_サービス種類"),
                ado.GetString("実績_サービスコード"),
                ado.GetString("実績_サービス名称"),
                ado.GetString("更新キー"),
                ado.GetString("メイン更新キー")
                ))
            ado.MoveNext()
        Loop

        Return list

    End Function

    ''' <summary>
    ''' Builds the query for local records in the base month, whose yyyymm value goes into {0}. Page
    ''' 0 limits rows to one start date and page 1 to one user, with single quotes doubled. The
    ''' first part reads 居宅 rows whose office matches any of the own-company office columns. The
    ''' second reads 医療 rows with the fixed type 医療 and an empty code. GROUP BY makes a row that
    ''' matches several office columns or company rows appear only once.
    ''' </summary>
    Private Function makeSQL文(ByVal 基準年月 As Integer, ByVal 対象年月日 As String, ByVal 選択利用者キー As String) As String

        Dim sqlWhere As String = ""

        If 0 = Run.PageNo Then
            sqlWhere = String.Format("  AND FORMAT(pran.[サービス開始日時], 'yyyyMMdd') = '{0}'", Replace(対象年月日, "'", "''"))
        Else
            sqlWhere = String.Format("  AND pran.[FK_利用者] = '{0}'", Replace(選択利用者キー, "'", "''"))
        End If

        Dim sql As String = String.Format("SELECT jisseki.*" &
                    " FROM(" &
                    " SELECT " &
                    " pran.[FK_利用者] AS PK_利用者," &
                    "  pran.[サービス開始日時] AS サービス開始日時," &
                    "  pran.[サービス終了日時] AS サービス終了日時," &
                    "  FORMAT(pran.[サービス開始日時], 'MMdd') AS 開始月日," &
                    "  FORMAT(pran.[サービス開始日時], 'M月d日(ddd)') AS 月日," &
                    "  FORMAT(pran.[サービス開始日時], 'HH:mm') AS 実績_開始時間," &
                    "  FORMAT(pran.[サービス終了日時], 'HH:mm') AS 実績_終了時間," &
                    "  SUBSTRING(pran.[対象_サービス種類], 1, 2) AS 実績_サービス種類," &
                    "  pran.[対象_サービスコード] AS 実績_サービスコード," &
                    "  pran.[対象_サービスコード名称] AS 実績_サービス名称," &
                    "  pran.[更新キー] AS 更新キー," &
                    "  main.[更新キー] AS メイン更新キー" &
                    " FROM" &
                    "  [T_実績管理_居宅_月間] AS pran" &
                    "  INNER JOIN [T_実績管理_月単位情報] AS main" &
                    "   ON (main.[PK_実績_メイン] = pran.[FK_実績_メイン])" &
                    "   AND (main.[実績_対象年月] = '{0}')" &
                    "   AND (main.[レコード削除情報] IS NULL)" &
                    "  INNER JOIN [M_利用者_個人] AS riyousya" &
                    "   ON (riyousya.[PK_利用者] = pran.[FK_利用者])" &
                    "   AND (riyousya.[レコード削除情報] IS NULL)" &
                    "  INNER JOIN [M_登録情報_自社] AS jisya" &
                    "   ON ((jisya.[自己_PK_事業所_11] = pran.[FK_サービス事業所])" &
                    "   OR (jisya.[自己_PK_事業所_61] = pran.[FK_サービス事業所])" &
                    "   OR (jisya.[自己_PK_事業所_A1] = pran.[FK_サービス事業所])" &
                    "   OR (jisya.[自己_PK_事業所_A2] = pran.[FK_サービス事業所])" &
                    "   OR (jisya.[自己_PK_事業所_A3] = pran.[FK_サービス事業所])" &
                    "   OR (jisya.[自己_PK_事業所_A4] = pran.[FK_サービス事業所])" &
                    "   OR (jisya.[自己_PK_事業所_13] = pran.[FK_サービス事業所])" &
                    "   OR (jisya.[自己_PK_事業所_63] = pran.[FK_サービス事業所])" &
                    "   OR (jisya.[自己_PK_事業所_99] = pran.[FK_サービス事業所]))" &
                    "   AND (jisya.[レコード削除情報] IS NULL)" &
                    " WHERE" &
                    "  pran.[レコード削除情報] IS NULL" &
                     sqlWhere &
                    " GROUP BY" &
                    "  pran.[FK_利用者]," &
                    " pran.[サービス開始日時]," &
                    " pran.[サービス終了日時]," &
                    " pran.[対象_サービス種類]," &
                    " pran.[対象_サービスコード]," &
                    " pran.[対象_サービスコード名称]," &
                    " pran.[更新キー]," &
                    " main.[更新キー]" &
                    " UNION ALL" &
                    " SELECT" &
                    "  pran.[FK_利用者] AS PK_利用者," &
                    "  pran.[サービス開始日時] AS サービス開始日時," &
                    "  pran.[サービス終了日時] AS サービス終了日時," &
                    "  FORMAT(pran.[サービス開始日時], 'MMdd') AS 開始月日," &
                    "  FORMAT(pran.[サービス開始日時], 'M月d日(ddd)') AS 月日," &
                    "  FORMAT(pran.[サービス開始日時], 'HH:mm') AS 実績_開始時間," &
                    "  FORMAT(pran.[サービス終了日時], 'HH:mm') AS 実績_終了時間," &
                    "  '医療' AS 実績_サービス種類," &
                    "  '' AS 実績_サービスコード," &
                    "  pran.[対象_サービスコード名称] AS 実績_サービス名称," &
                    "  pran.[更新キー] AS 更新キー," &
                    "  main.[更新キー] AS メイン更新キー" &
                    " FROM" &
                    "  [T_実績管理_医療_月間] AS pran" &
                    "  INNER JOIN [T_実績管理_医療_月単位情報] AS main" &
                    "   ON (main.[FK_メイン] = pran.[FK_メイン])" &
                    "   AND (main.[対象年月] = '{0}')" &
                    "   AND (main.[レコード削除情報] IS NULL)" &
                    "  INNER JOIN [M_利用者_個人] AS riyousya" &
                    "   ON (riyousya.[PK_利用者] = pran.[FK_利用者])" &
                    "   AND (riyousya.[レコード削除情報] IS NULL)" &
                    " WHERE" &
                    "  (pran.[レコード削除情報] IS NULL)" &
                    sqlWhere &
                    "  AND (pran.[療養費区分] NOT LIKE '%8%')" &
                    "  AND (pran.[療養費区分] NOT LIKE '%9%')" &
                    "  AND (pran.[療養費区分] NOT LIKE '%12%')" &
                    "  AND (pran.[療養費区分] NOT LIKE '%13%')" &
                    "  AND (pran.[療養費区分] NOT LIKE '%14%')" &
                    " GROUP BY" &
                    "  pran.[FK_利用者]," &
                    " pran.[サービス開始日時]," &
                    " pran.[サービス終了日時]," &
                    " pran.[対象_サービス種類]," &
                    " pran.[対象_サービスコード]," &
                    " pran.[対象_サービスコード名称]," &
                    " pran.[更新キー]," &
                    " main.[更新キー]" &
                    ") AS jisseki", 基準年月)

        Return sql

    End Function

    ''' <summary>
    ''' Merges local and external records into display rows. External rows become one row each,
    ''' joined with the first local row of the same user whose start and end match, to the minute,
    ''' either the planned or the actual times. Local rows not already taken are then added on their
    ''' own. The result is sorted and rebuilt once more with a 11, 13 or 99 code, so that Set対象サービス
    ''' re-derives the service flags from the first pass.
    ''' </summary>
    Public Function union_実績_訪問実績(Optional ByVal list実績データ As List(Of cデータ_実績only) = Nothing,
                                  Optional ByVal list訪問実績データ As List(Of cデータ_アサインPro_アサイン情報) = Nothing,
                                     Optional ByVal i対象年月日 As DateTime = Nothing) As List(Of cアサインPro実績.cアサインPro実績_訪問実績DataSet)

        Dim List As List(Of cアサインPro実績.cアサインPro実績_訪問実績DataSet) = New List(Of cアサインPro実績.cアサインPro実績_訪問実績DataSet)
        Dim formatStr As String = "yyyy/MM/dd H:mm:ss"
        Dim is実績データ無し As Boolean = (list実績データ Is Nothing OrElse list実績データ.Count = 0)
        Dim is訪問実績データ無し As Boolean = (list訪問実績データ Is Nothing OrElse list訪問実績データ.Count = 0)

        If is実績データ無し AndAlso is訪問実績データ無し Then
            Return List
        End If

        ' Local records only: each gets a row with its external side empty. The empty external
        ' start time makes IsAS実績無し True, which excludes the row from the bulk dialog.
        If Not is実績データ無し AndAlso is訪問実績データ無し Then

            For Each ファーストケアの実績 As cデータ_実績only In list実績データ
                List.Add(New cアサインPro実績.cアサインPro実績_訪問実績DataSet(ファーストケアの実績.更新キー, ファーストケアの実績.利用者キー, ファーストケアの実績.月日, ファーストケアの実績.開始月日, ファーストケアの実績.開始日時, ファーストケアの実績.終了日時, ファーストケアの実績.開始時間, ファーストケアの実績.終了時間, ファーストケアの実績.サービス種類, ファーストケアの実績.サービスコード, ファーストケアの実績.サービス名称, "", "", "", "", ファーストケアの実績.メイン更新キー, "", "", "", "", "", "", "", "", "", "", i対象年月日))
            Next

        ElseIf is実績データ無し AndAlso Not is訪問実績データ無し Then
            ' External records only. The type is SERVICE_CODE unless a target type is set and the
            ' visit is not flagged as an unscheduled addition, that is, the flag is not 1. In that
            ' case "03" or "3" becomes 医療 and any other value is used as it is, together with its
            ' target code.
            For Each アサインProの訪問実績 As cデータ_アサインPro_アサイン情報 In list訪問実績データ
                Dim flag予定外 As String = ""
                If アサインProの訪問実績.UNSCHEDULED_ADDITION_FLG.HasValue Then
                    flag予定外 = アサインProの訪問実績.UNSCHEDULED_ADDITION_FLG.ToString
                End If
                Dim サービス種類 As String = アサインProの訪問実績.SERVICE_CODE
                Dim サービスコード As String = ""

                If Not String.IsNullOrEmpty(アサインProの訪問実績.FC_TARGET_SERVICE_TYPE) Then
                    If Not (アサインProの訪問実績.UNSCHEDULED_ADDITION_FLG.HasValue AndAlso アサインProの訪問実績.UNSCHEDULED_ADDITION_FLG.Value = 1) Then
                        If アサインProの訪問実績.FC_TARGET_SERVICE_TYPE.Equals("03") OrElse アサインProの訪問実績.FC_TARGET_SERVICE_TYPE.Equals("3") Then
                            サービス種類 = "医療"
                        Else
                            サービス種類 = アサインProの訪問実績.FC_TARGET_SERVICE_TYPE
                        End If
                        If Not String.IsNullOrEmpty(アサインProの訪問実績.FC_TARGET_SERVICE_CODE) Then
                            サービスコード = アサインProの訪問実績.FC_TARGET_SERVICE_CODE
                        End If
                    End If
                End If

                ' 実績_開始時間 receives the month-day label, such as 5月17日(金), and 実績_開始月日時 receives
                ' the HH:mm time. They are passed in the constructor's MDD and h_startTime
                ' positions to match that content.
                Dim 実績_開始月日 As String = ""
                Dim 実績_開始月日時 As String = ""
                Dim 実績_開始時間 As String = ""
                Dim VeltaTix開始月日 As Integer = 0

                If アサインProの訪問実績.RC_TIMELINE_CHECKIN_TIME.HasValue AndAlso Not アサインProの訪問実績.RC_TIMELINE_CHECKIN_TIME.Equals("") Then
                    実績_開始月日 = Convert.ToDateTime(アサインProの訪問実績.RC_TIMELINE_CHECKIN_TIME).ToString(formatStr)
                    Dim 実績_開始日時 As DateTime = DateJp.CDate(実績_開始月日)
                    実績_開始月日時 = String.Format("{0:D2}:{1:D2}", 実績_開始日時.Hour, 実績_開始日時.Minute)
                    実績_開始時間 = String.Format("{0}月{1}日({2})", 実績_開始日時.Month.ToString, 実績_開始日時.Day.ToString, 実績_開始日時.ToString("ddd"))
                    VeltaTix開始月日 = 実績_開始日時.Month * 100 + 実績_開始日時.Day
                End If

                Dim 実績_終了月日 As String = ""
                Dim 実績_終了月日時 As String = ""
                If アサインProの訪問実績.RC_TIMELINE_CHECKOUT_TIME.HasValue AndAlso Not アサインProの訪問実績.RC_TIMELINE_CHECKOUT_TIME.Equals("") Then
                    実績_終了月日 = Convert.ToDateTime(アサインProの訪問実績.RC_TIMELINE_CHECKOUT_TIME).ToString(formatStr)
                    実績_終了月日時 = String.Format("{0:D2}:{1:D2}", DateJp.CDate(実績_終了月日).Hour, DateJp.CDate(実績_終了月日).Minute)
                End If

                Dim 訪問_予定開始時間 As String = ""
                If アサインProの訪問実績.VP_PLAN_START_DATETIME.HasValue AndAlso Not アサインProの訪問実績.VP_PLAN_START_DATETIME.Equals("") Then
                    Dim 予定開始日時 As String = Convert.ToDateTime(アサインProの訪問実績.VP_PLAN_START_DATETIME).ToString(formatStr)
                    訪問_予定開始時間 = String.Format("{0:D2}:{1:D2}", DateJp.CDate(予定開始日時).Hour, DateJp.CDate(予定開始日時).Minute)
                End If

                Dim 訪問_予定終了時間 As String = ""
                If アサインProの訪問実績.VP_PLAN_END_DATETIME.HasValue AndAlso Not アサインProの訪問実績.VP_PLAN_END_DATETIME.Equals("") Then
                    Dim 予定終了日時 As String = Convert.ToDateTime(アサインProの訪問実績.VP_PLAN_END_DATETIME).ToString(formatStr)
                    訪問_予定終了時間 = String.Format("{0:D2}:{1:D2}", DateJp.CDate(予定終了日時).Hour, DateJp.CDate(予定終了日時).Minute)
                End If

                ' The arguments are positional, so their order must follow the row constructor's
                ' parameter list. The external row's LOGIN_SERVICE_CODE goes in the h_otherCode
                ' position, which Set対象サービス reads for 保険外 rows.
                List.Add(New cアサインPro実績.cアサインPro実績_訪問実績DataSet("", アサインProの訪問実績.USER_CODE,
                                         実績_開始時間, VeltaTix開始月日, 実績_開始月日, 実績_終了月日, "", "", "", "", "", 実績_開始月日時, 実績_終了月日時, サービス種類, サービスコード,
                                         "", flag予定外, アサインProの訪問実績.LOGIN_SERVICE_CODE, アサインProの訪問実績.STAFF_NAME, アサインProの訪問実績.STAFF_NAME2, アサインProの訪問実績.STAFF_NAME3, アサインProの訪問実績.STAFF_NAME4,
                                         アサインProの訪問実績.STAFF_CODE, アサインProの訪問実績.STAFF_CODE2, アサインProの訪問実績.STAFF_CODE3, アサインProの訪問実績.STAFF_CODE4, i対象年月日, アサインProの訪問実績.責任者の確認, アサインProの訪問実績.UNIQ_KEY, 訪問_予定開始時間, 訪問_予定終了時間))


            Next

        Else
            ' Both sources are present. The external fields are prepared exactly as in the
            ' external-only branch before a local partner is looked for.
            For Each アサインProの訪問実績 As cデータ_アサインPro_アサイン情報 In list訪問実績データ

                Dim マージflag As Boolean = False
                Dim 実績_開始月日 As String = ""
                Dim 実績_開始月日時 As String = ""
                Dim 実績_開始時間 As String = ""
                Dim VeltaTix開始月日 As Integer = 0

                If アサインProの訪問実績.RC_TIMELINE_CHECKIN_TIME.HasValue AndAlso Not アサインProの訪問実績.RC_TIMELINE_CHECKIN_TIME.Equals("") Then
                    実績_開始月日 = Convert.ToDateTime(アサインProの訪問実績.RC_TIMELINE_CHECKIN_TIME).ToString(formatStr)
                    Dim 実績_開始日時 As DateTime = DateJp.CDate(実績_開始月日)
                    実績_開始月日時 = String.Format("{0:D2}:{1:D2}", 実績_開始日時.Hour, 実績_開始日時.Minute)
                    実績_開始時間 = String.Format("{0}月{1}日({2})", 実績_開始日時.Month.ToString, 実績_開始日時.Day.ToString, 実績_開始日時.ToString("ddd"))
                    VeltaTix開始月日 = 実績_開始日時.Month * 100 + 実績_開始日時.Day
                End If

                Dim 実績_終了月日 As String = ""
                Dim 実績_終了月日時 As String = ""
                If アサインProの訪問実績.RC_TIMELINE_CHECKOUT_TIME.HasValue AndAlso Not アサインProの訪問実績.RC_TIMELINE_CHECKOUT_TIME.Equals("") Then
                    実績_終了月日 = Convert.ToDateTime(アサインProの訪問実績.RC_TIMELINE_CHECKOUT_TIME).ToString(formatStr)
                    実績_終了月日時 = String.Format("{0:D2}:{1:D2}", DateJp.CDate(実績_終了月日).Hour, DateJp.CDate(実績_終了月日).Minute)
                End If

                Dim 訪問_予定開始時間 As String = ""
                If アサインProの訪問実績.VP_PLAN_START_DATETIME.HasValue AndAlso Not アサインProの訪問実績.VP_PLAN_START_DATETIME.Equals("") Then
                    Dim 予定開始日時 As String = Convert.ToDateTime(アサインProの訪問実績.VP_PLAN_START_DATETIME).ToString(formatStr)
                    訪問_予定開始時間 = String.Format("{0:D2}:{1:D2}", DateJp.CDate(予定開始日時).Hour, DateJp.CDate(予定開始日時).Minute)
                End If

                Dim 訪問_予定終了時間 As String = ""
                If アサインProの訪問実績.VP_PLAN_END_DATETIME.HasValue AndAlso Not アサインProの訪問実績.VP_PLAN_END_DATETIME.Equals("") Then
                    Dim 予定終了日時 As String = Convert.ToDateTime(アサインProの訪問実績.VP_PLAN_END_DATETIME).ToString(formatStr)
                    訪問_予定終了時間 = String.Format("{0:D2}:{1:D2}", DateJp.CDate(予定終了日時).Hour, DateJp.CDate(予定終了日時).Minute)
                End If

                Dim flag予定外 As String = ""
                If アサインProの訪問実績.UNSCHEDULED_ADDITION_FLG.HasValue Then
                    flag予定外 = アサインProの訪問実績.UNSCHEDULED_ADDITION_FLG.ToString
                End If
                Dim サービス種類 As String = アサインProの訪問実績.SERVICE_CODE
                Dim サービスコード As String = ""
                If Not String.IsNullOrEmpty(アサインProの訪問実績.FC_TARGET_SERVICE_TYPE) Then
                    If Not (アサインProの訪問実績.UNSCHEDULED_ADDITION_FLG.HasValue AndAlso アサインProの訪問実績.UNSCHEDULED_ADDITION_FLG.Value = 1) Then
                        If アサインProの訪問実績.FC_TARGET_SERVICE_TYPE.Equals("03") OrElse アサインProの訪問実績.FC_TARGET_SERVICE_TYPE.Equals("3") Then
                            サービス種類 = "医療"
                        Else
                            サービス種類 = アサインProの訪問実績.FC_TARGET_SERVICE_TYPE
                        End If
                        If Not String.IsNullOrEmpty(アサインProの訪問実績.FC_TARGET_SERVICE_CODE) Then
                            サービスコード = アサインProの訪問実績.FC_TARGET_SERVICE_CODE
                        End If
                    End If
                End If

                For Each ファーストケアの実績 As cデータ_実績only In list実績データ
                    ' For an unconfirmed visit whose planned day differs from its check-in day,
                    ' the check does not depend on the local row, so every local row of that user
                    ' is skipped. Such a visit ends up as an external-only row.
                    Dim isKakunin As Boolean = (アサインProの訪問実績.責任者の確認 = "済")
                    If (ファーストケアの実績.利用者キー.Equals(アサインProの訪問実績.USER_CODE)) Then
                        If Not isKakunin AndAlso DateJp.CDate(アサインProの訪問実績.VP_PLAN_START_DATETIME).ToString("yyyyMMdd") <> DateJp.CDate(アサインProの訪問実績.RC_TIMELINE_CHECKIN_TIME).ToString("yyyyMMdd") Then
                            Continue For
                        End If
                        ' Compares on yyyyMMddHHmm strings, so seconds are ignored. Example: local
                        ' 09:00–10:00 on 2024-05-17 matches a visit planned 09:00–10:00, or one
                        ' checked in at 09:00 and out at 10:00, on that day.
                        If (DateJp.CDate(ファーストケアの実績.開始日時).ToString("yyyyMMddHHmm") = DateJp.CDate(アサインProの訪問実績.VP_PLAN_START_DATETIME).ToString("yyyyMMddHHmm") AndAlso DateJp.CDate(ファーストケアの実績.終了日時).ToString("yyyyMMddHHmm") = DateJp.CDate(アサインProの訪問実績.VP_PLAN_END_DATETIME).ToString("yyyyMMddHHmm")) _
                        OrElse (DateJp.CDate(ファーストケアの実績.開始日時).ToString("yyyyMMddHHmm") = DateJp.CDate(アサインProの訪問実績.RC_TIMELINE_CHECKIN_TIME).ToString("yyyyMMddHHmm") AndAlso DateJp.CDate(ファーストケアの実績.終了日時).ToString("yyyyMMddHHmm") = DateJp.CDate(アサインProの訪問実績.RC_TIMELINE_CHECKOUT_TIME).ToString("yyyyMMddHHmm")) Then
                            List.Add(New cアサインPro実績.cアサインPro実績_訪問実績DataSet(ファーストケアの実績.更新キー, ファーストケアの実績.利用者キー, ファーストケアの実績.月日, ファーストケアの実績.開始月日, ファーストケアの実績.開始日時, ファーストケアの実績.終了日時, ファーストケアの実績.開始時間, ファーストケアの実績.終了時間, ファーストケアの実績.サービス種類, ファーストケアの実績.サービスコード, ファーストケアの実績.サービス名称, 実績_開始月日時, 実績_終了月日時, サービス種類, サービスコード,
                                         ファーストケアの実績.メイン更新キー, flag予定外, アサインProの訪問実績.LOGIN_SERVICE_CODE, アサインProの訪問実績.STAFF_NAME, アサインProの訪問実績.STAFF_NAME2, アサインProの訪問実績.STAFF_NAME3, アサインProの訪問実績.STAFF_NAME4, アサインProの訪問実績.STAFF_CODE, アサインProの訪問実績.STAFF_CODE2, アサインProの訪問実績.STAFF_CODE3, アサインProの訪問実績.STAFF_CODE4, i対象年月日, アサインProの訪問実績.責任者の確認, アサインProの訪問実績.UNIQ_KEY, 訪問_予定開始時間, 訪問_予定終了時間))
                            マージflag = True
                            ' One external visit is joined with at most one local row, the first
                            ' match in list order.
                            Exit For

                        End If
                    End If
                Next

                If マージflag = False Then
                    List.Add(New cアサインPro実績.cアサインPro実績_訪問実績DataSet("", アサインProの訪問実績.USER_CODE, 実績_開始時間, VeltaTix開始月日, 実績_開始月日, 実績_終了月日, "", "", "", "", "", 実績_開始月日時, 実績_終了月日時, サービス種類, サービスコード, "", flag予定外, アサインProの訪問実績.LOGIN_SERVICE_CODE, アサインProの訪問実績.STAFF_NAME, アサインProの訪問実績.STAFF_NAME2, アサインProの訪問実績.STAFF_NAME3, アサインProの訪問実績.STAFF_NAME4,
                                             アサインProの訪問実績.STAFF_CODE, アサインProの訪問実績.STAFF_CODE2, アサインProの訪問実績.STAFF_CODE3, アサインProの訪問実績.STAFF_CODE4, i対象年月日, アサインProの訪問実績.責任者の確認, アサインProの訪問実績.UNIQ_KEY, 訪問_予定開始時間, 訪問_予定終了時間))
                End If
            Next

            ' Adds local rows that no merged row already holds. A row counts as held when user,
            ' start, type, code and local update key are all equal, so a local row matched above
            ' is not listed twice.
            For Each ファーストケアの実績 As cデータ_実績only In list実績データ
                Dim マージflag As Boolean = False
                For Each CustomAttackKensaku As cアサインPro実績.cアサインPro実績_訪問実績DataSet In List
                    If CustomAttackKensaku.利用者キー.Equals(ファーストケアの実績.利用者キー) AndAlso CustomAttackKensaku.サービス開始日時.Equals(ファーストケアの実績.開始日時) AndAlso CustomAttackKensaku.ファーストケア実績_サービス種類.Equals(ファーストケアの実績.サービス種類) _
                                 AndAlso CustomAttackKensaku.ファーストケア実績_サービスコード.Equals(ファーストケアの実績.サービスコード) AndAlso CustomAttackKensaku.実績更新キー.Equals(ファーストケアの実績.更新キー) Then
                        マージflag = True
                        Exit For

                    End If
                Next
                If マージflag = False Then
                    List.Add(New cアサインPro実績.cアサインPro実績_訪問実績DataSet(ファーストケアの実績.更新キー, ファーストケアの実績.利用者キー, ファーストケアの実績.月日, ファーストケアの実績.開始月日, ファーストケアの実績.開始日時, ファーストケアの実績.終了日時, ファーストケアの実績.開始時間, ファーストケアの実績.終了時間, ファーストケアの実績.サービス種類, ファーストケアの実績.サービスコード, ファーストケアの実績.サービス名称, "", "", "", "", ファーストケアの実績.メイン更新キー, "",
                                                                                            "", "", "", "", "", "", "", "", "", i対象年月日))
                End If

            Next
        End If

        ' Sorted by start month-day, then the user's kana sort key, then local times and then
        ' external times.
        List.Sort(New cソート_アサインPro実績)

        Dim oriList As List(Of cアサインPro実績.cアサインPro実績_訪問実績DataSet) = New List(Of cアサインPro実績.cアサインPro実績_訪問実績DataSet)

        For Each List_訪問実績 As cアサインPro実績.cアサインPro実績_訪問実績DataSet In List

            ' The flags from the first pass become 11, 13 or 99. They are passed as h_otherCode,
            ' which Set対象サービス reads only for rows whose external type is 99.
            Dim servicekind As String = "99"
            If List_訪問実績.Is訪問介護() Then
                servicekind = "11"
            ElseIf List_訪問実績.Is訪問看護() Then
                servicekind = "13"
            End If
            oriList.Add(New cアサインPro実績.cアサインPro実績_訪問実績DataSet(List_訪問実績.実績更新キー, List_訪問実績.利用者キー, List_訪問実績.月日, List_訪問実績.Get開始月日, List_訪問実績.サービス開始日時,
                                                                        List_訪問実績.サービス終了日時, List_訪問実績.Get開始時間_実績, List_訪問実績.Get終了時間_実績, List_訪問実績.ファーストケア実績_サービス種類, List_訪問実績.ファーストケア実績_サービスコード,
                                                                        List_訪問実績.ファーストケア実績_介護保険サービス名称, List_訪問実績.Get開始時間_訪問実績, List_訪問実績.Get終了時間_訪問実績, List_訪問実績.アサインPro訪問実績_サービス種類,
                                                                        List_訪問実績.アサインPro訪問実績_サービスコード, List_訪問実績.メイン更新キー, List_訪問実績.予定外追加フラグ, servicekind, List_訪問実績.アサインPro訪問実績_担当職員1, List_訪問実績.アサインPro訪問実績_担当職員2, List_訪問実績.アサインPro訪問実績_担当職員3,
                                                                        List_訪問実績.アサインPro訪問実績_担当職員4, List_訪問実績.担当者ID1, List_訪問実績.担当者ID2, List_訪問実績.担当者ID3, List_訪問実績.担当者ID4, i対象年月日, List_訪問実績.ファーストケア実績_確認, List_訪問実績.AP_更新キー, List_訪問実績.Get開始時間_訪問予定, List_訪問実績.Get終了時間_訪問予定))

        Next
        Return oriList

    End Function

    ''' <summary>
    ''' Only 99 is relabelled, as 保険外. Every other local type code is shown as it is.
    ''' </summary>
    Private Function changeFC表示用サービス種類(ByVal iサービス種類 As String) As String
        Dim strret As String = iサービス種類

        If iサービス種類 = "99" Then
            strret = "保険外"
        End If

        Return strret
    End Function

    ''' <summary>
    ''' Maps external type codes to three labels: care codes, nursing codes including 医療, and 99. An
    ''' unknown code is shown unchanged.
    ''' </summary>
    Private Function changeAS表示用サービス種類(ByVal iサービス種類 As String) As String
        Dim strret As String = iサービス種類
        Select Case iサービス種類
            Case "11", "A1", "A2", "A3", "A4"
                strret = "訪問介護"
            Case "13", "63", "03", "3", "医療"
                strret = "訪問看護"
            Case "99"
                strret = "保険外"
        End Select
        Return strret
    End Function

    ''' <summary>
    ''' Billing state for the user and month last opened for editing. The edit click replaces it,
    ''' and it is reset to a new instance after each balloon closes or a balloon fails to open.
    ''' </summary>
    Private WithEvents m請求計算情報 As c請求_利用者情報 = New c請求_利用者情報(en.請求計算方式.利用提供票別表_方式)
    Private m請求計算情報_医療 As c医療_請求_利用者情報 = New c医療_請求_利用者情報()
    Private mCmb対象年月リスト As List(Of c請求_月単位情報) = New List(Of c請求_月単位情報)
    ''' <summary>
    ''' The full merge result before filtering. s_createデータ replaces it, and every reload filters it
    ''' again.
    ''' </summary>
    Private List実績_訪問実績DataSet As List(Of cアサインPro実績.cアサインPro実績_訪問実績DataSet)

    ''' <summary>
    ''' Fetches a short text from a fixed address, expecting the body to be an absolute http or
    ''' https address. That address is handed to Process.Start to open it. A failed request, a
    ''' timeout or text that is not such an address ends in the same message, and nothing is opened.
    ''' </summary>
    Private Async Sub btnダウンロード_Click(sender As Object, e As EventArgs)

        Dim url As String

        url = "http://downloads.example/supportinfo/custom/assignpro/"

        Dim httpcli As HttpClient
        httpcli = New HttpClient
        Dim g_ResponseText As String

        Try
            Dim byteArray = Await httpcli.GetByteArrayAsync(url)

            g_ResponseText = Text.Encoding.UTF8.GetString(byteArray)
        Catch ex As HttpRequestException
            ' An unreachable server or an error status gives no download address: the message below.
            g_ResponseText = Nothing
        Catch ex As Threading.Tasks.TaskCanceledException
            g_ResponseText = Nothing
        End Try

        Dim downloadUri As Uri = Nothing
        If g_ResponseText Is Nothing OrElse Not Uri.TryCreate(Trim(g_ResponseText), UriKind.Absolute, downloadUri) _
            OrElse (downloadUri.Scheme <> Uri.UriSchemeHttp AndAlso downloadUri.Scheme <> Uri.UriSchemeHttps) Then
            MsgBox("ダウンロードファイルが見つからない為ダウンロードできません。管理者に問い合わせて下さい。")
        Else
            System.Diagnostics.Process.Start(downloadUri.AbsoluteUri)
        End If
    End Sub

    ''' <summary>
    ''' Opens the bulk confirm or clear dialog for the rows now shown that have both a local and an
    ''' external time. On page 1 with no month selected, targetDate keeps the DateTime default.
    ''' After OK, the data is queried again and the grid rebuilt.
    ''' </summary>
    Private Sub btn一括設定_Click(sender As Object, e As EventArgs)
        With クライアントForm

            Dim targetDate As DateTime
            If 0 = Run.PageNo Then
                targetDate = .date対象年月日._My日付
            ElseIf 1 = Run.PageNo Then
                If CType(.cmb基準年月.SelectedItem, FCLib.cComboData) IsNot Nothing Then
                    targetDate = DateJp.CDate(CType(.cmb基準年月.SelectedItem, FCLib.cComboData).内部キー)
                End If
            End If

            Dim dlg As dlgAS実績_一括設定 = New dlgAS実績_一括設定()
            With dlg
                .対象年月日 = targetDate
                ' Which of the two buttons raised the event decides whether the dialog confirms or
                ' clears.
                .mIs一括確認 = sender.Equals(クライアントForm.btn一括確認)
                .mIs日付別 = (0 = Run.PageNo)
                Dim list As List(Of cアサインPro実績.cアサインPro実績_訪問実績DataSet) = New List(Of cアサインPro実績.cアサインPro実績_訪問実績DataSet)
                For Each 訪問実績 As cアサインPro実績.cアサインPro実績_訪問実績DataSet In _p表示用_利用者データ_リスト
                    If Not 訪問実績.IsFC実績無し AndAlso Not 訪問実績.IsAS実績無し Then
                        list.Add(訪問実績)
                    End If
                Next

                If list.Count = 0 Then
                    MsgBox("一括設定対象が1件も存在しないため実施できません。")
                    Exit Sub
                End If

                .表示利用者_リスト = list
                Dim dlgResult As DialogResult = .ShowDialog(クライアントForm)
                If dlgResult = DialogResult.OK Then
                    s_createデータ()
                    Reload画面上のリスト()
                    クライアントForm.view実績_訪問実績リスト.Refresh()
                End If

            End With
        End With
    End Sub

    ''' <summary>
    ''' Fires only on page 1. A Nothing selection, such as while the combo is refilled, is ignored.
    ''' The external-data loader is replaced with a new instance before the month is loaded again.
    ''' </summary>
    Private Sub cmb基準年月_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If クライアントForm.cmb基準年月.SelectedItem Is Nothing Then
            Exit Sub
        End If

        訪問実績データ = New cデータ_アサインPro_アサイン情報()
        s_load対象年月()
    End Sub
    ''' <summary>
    ''' The literal #12:00:00 AM# is the DateTime default value, so an unset picker does not start a
    ''' reload. Otherwise the combo item for the picked month is selected to keep the two in step,
    ''' and the day is loaded.
    ''' </summary>
    Private Sub date対象年月日_MyTextChanged(ByVal sender As Object, ByVal e As EventArgs)
        If クライアントForm.date対象年月日._My日付 = #12:00:00 AM# Then
            Exit Sub
        End If

        Dim targetItem As FCLib.cComboData
        For Each targetItem In クライアントForm.cmb基準年月.Items
            ' The match compares the 内部キー with the month start formatted by 西暦YMD_SQL形式111_Slash.
            ' When no item matches, the previous selection stays.
            If fc.d日付関係.西暦YMD_SQL形式111_Slash(fc.d日付関係.月初(クライアントForm.date対象年月日._My日付)) = targetItem.内部キー Then
                クライアントForm.cmb基準年月.SelectedItem = targetItem
                Exit For
            End If
        Next

        訪問実績データ = New cデータ_アサインPro_アサイン情報()
        s_load対象年月_日付別()

    End Sub
    ''' <summary>
    ''' These buttons only change the picker's date. The reload depends on the picker raising
    ''' _MyTextChanged, because they call nothing else.
    ''' </summary>
    Private Sub evBtn前日へClick(ByVal sender As Object, ByVal e As EventArgs)
        クライアントForm.date対象年月日._My日付 = d日付関係.翌日または前日(クライアントForm.date対象年月日._My日付, -1)
    End Sub
    Private Sub evBtn今日へClick(ByVal sender As Object, ByVal e As EventArgs)
        クライアントForm.date対象年月日._My日付 = d日付関係.当日(False)
    End Sub
    Private Sub evBtn翌日へClick(ByVal sender As Object, ByVal e As EventArgs)
        クライアントForm.date対象年月日._My日付 = d日付関係.翌日または前日(クライアントForm.date対象年月日._My日付, 1)
    End Sub

    ''' <summary>
    ''' This and the next three handlers only filter the cached list again. No database query runs.
    ''' </summary>
    Private Sub chk実績差分有りのみ表示_CheckedChanged(sender As Object, e As EventArgs)
        Reload画面上のリスト()
    End Sub

    Private Sub chk無効表示_CheckedChanged(sender As Object, e As EventArgs)
        Reload画面上のリスト()
    End Sub

    Private Sub cmb担当者_SeletedIndexChanged(sender As Object, e As EventArgs)
        Reload画面上のリスト()
    End Sub

    Private Sub chkAS訪問実績のみ表示_CheckedChanged(sender As Object, e As EventArgs)
        Reload画面上のリスト()
    End Sub

    ''' <summary>
    ''' Header controls are removed and rebuilt because s_init列ヘッダ starts a new header list and the
    ''' staff columns change width and visibility. The reload then chooses the matching scrollbars.
    ''' </summary>
    Private Sub chk担当職員表示_CheckedChanged(sender As Object, e As EventArgs)
        クライアントForm.zBase列ヘッダ.Controls.Clear()
        s_init列ヘッダ()
        Reload画面上のリスト()
    End Sub

    ''' <summary>
    ''' Moves header controls when the grid scrolls horizontally. Every non-frozen header after the
    ''' first frozen column shifts by OldValue minus NewValue, so scrolling from 0 to 40 moves each
    ''' by −40. If no column is frozen, no header moves.
    ''' </summary>
    Private Sub DataGridView1_Scroll(sender As Object, e As ScrollEventArgs)
        If (e.ScrollOrientation = ScrollOrientation.VerticalScroll) Then
            Exit Sub
        End If
        ' 数値が大きいほど右にスクロールされる
        Dim offset As Integer = e.NewValue

        Dim column As DataGridViewColumn
        For i = 0 To クライアントForm.view実績_訪問実績リスト.Columns.Count - 1
            column = クライアントForm.view実績_訪問実績リスト.Columns(i)
            If column.Frozen = True Then
                For j = i + 1 To クライアントForm.view実績_訪問実績リスト.Columns.Count - 1
                    If クライアントForm.view実績_訪問実績リスト.Columns(j).Frozen = True Then
                        Continue For
                    End If
                    Dim c列 = cView列ヘッダ._pView列ヘッダ_リスト(j)
                    c列.Left += (e.OldValue - e.NewValue)
                    cView列ヘッダ._pView列ヘッダ_リスト(j).Refresh()
                Next
                Exit For
            End If
        Next


    End Sub

#Region "画面遷移            ------------"
    ''' <summary>
    ''' Switches between the two page modes. The base class first decides, through
    ''' カテゴリ別共通リスト_Clicking, whether pending changes cancel the switch.
    ''' </summary>
    Private Sub クライアントForm_btn画面遷移Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim is更新中確認キャンセル As Boolean = False
        Me.カテゴリ別共通リスト_Clicking(is更新中確認キャンセル)

        If is更新中確認キャンセル Then
            Exit Sub
        End If

        With クライアントForm
            If sender.Equals(.btn日付別設定_全利用者) Then
                Run.DispatchPage(en.タブボタン_番号.実績管理, en.タブシート_番号.実績管理_アサインPro実績, 0, False)
            ElseIf sender.Equals(.btn利用者別設定_基準年月) Then
                Run.DispatchPage(en.タブボタン_番号.実績管理, en.タブシート_番号.実績管理_アサインPro実績, 1, False)
            End If
        End With
    End Sub

    Protected Overrides Sub 利用者リストForm_サービス種類ボタン_Clicking(ByVal sender As MyButton, ByRef isCancel As Boolean)

        MyBase.利用者リストForm_サービス種類ボタン_Clicking(sender, isCancel)
    End Sub
#End Region


    ''' <summary>
    ''' Grid row of the last click. After a save, a delete or a confirmation clear rebuilds the
    ''' grid, it is used to scroll back to roughly the same place.
    ''' </summary>
    Private mSelectedIndex As Integer = 0
#Region "スケジュール作成処理  ------------"
    ''' <summary>
    ''' Loader for the external visit records. GetDB fills its アサイン情報リスト, which s_createデータ passes
    ''' to the merge.
    ''' </summary>
    Private 訪問実績データ As cデータ_アサインPro_アサイン情報


    ''' <summary>
    ''' Set by Getサービス種類From訪問実績 or from the user cache during an edit click. It selects the 定期巡回
    ''' variant of the 13 balloon.
    ''' </summary>
    Private mIs定期巡回 As Boolean = False
#End Region

#Region "スケジュール吹き出し処理    ------------"
    Private mIs提供票形式で右クリックによる吹き出し表示 As Boolean
    Private m吹き出しキャンセル後の処理 As FCLib.en.定義_吹き出しキャンセル後の処理
    Private m吹き出し表示用データ As c表示用スケジュール_共通

    ''' <summary>
    ''' These fields hold keys captured by the edit click for the later save or delete. The staff
    ''' IDs and the external key are cleared when the balloon closes.
    ''' </summary>
    Private 更新対象_更新キー As String
    Private 更新用_利用者キー As String
    Private 更新用_メイン更新キー As String
    Private 更新対象_Is医療 As Boolean
    Private 更新用_担当者ID1 As String
    Private 更新用_担当者ID2 As String
    Private 更新用_担当者ID3 As String
    Private 更新用_担当者ID4 As String
    Private 更新対象_AP_更新キー As String

    ''' <summary>
    ''' Start–end texts of the clicked row's external actual and planned times. サービス種類吹き出し_Closed
    ''' compares the edited times against them.
    ''' </summary>
    Private 訪問_実績開始終了 As String
    Private 訪問_予定開始終了 As String

    ''' <summary>
    ''' Handles the grid clicks. The edit cell opens a balloon, the detail cell does nothing and a 済
    ''' confirmation cell offers to clear the confirmation. Cells are read by fixed index: 2–5 local
    ''' times, type, code and name, 8 and 9 external times and type, 15–19 keys and start and end,
    ''' 23–27 staff IDs and the external key, and 28 planned times. Any change to the column order
    ''' must keep these indexes in line.
    ''' </summary>
    Private Sub view実績_訪問実績リスト_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)

        Dim イベント発生行 As Integer = e.RowIndex
        Dim イベント発生列 As Integer = e.ColumnIndex

        Dim strコントロール名 As String = クライアントForm.view実績_訪問実績リスト.Columns(イベント発生列).Name

        mSelectedIndex = e.RowIndex

        If 0 < InStr(strコントロール名, "実績_編集") AndAlso クライアントForm.view実績_訪問実績リスト.Rows(イベント発生行).Cells(イベント発生列).Value.Equals("編集") Then

            Try

                Dim userID As String = クライアントForm.view実績_訪問実績リスト.Rows(イベント発生行).Cells(0).Value.ToString   ' 利用者コードなしの場合は利用者マスタから除去されている模様
                If userID.Equals("") Then
                    Throw New Exception

                End If

            Catch ex As Exception   ' マスタに存在しない利用者の実績データがダウンロードされた
                MsgBox("マスタに存在しない利用者の実績データがダウンロードされました。")
                Exit Sub

            End Try

            Dim 実績_開始終了 = クライアントForm.view実績_訪問実績リスト.Rows(イベント発生行).Cells(2).Value.ToString
            Dim serviceKind = クライアントForm.view実績_訪問実績リスト.Rows(イベント発生行).Cells(3).Value.ToString
            Dim serviceCode = クライアントForm.view実績_訪問実績リスト.Rows(イベント発生行).Cells(4).Value.ToString
            Dim serviceName = クライアントForm.view実績_訪問実績リスト.Rows(イベント発生行).Cells(5).Value.ToString

            Dim AS_serviceKind = クライアントForm.view実績_訪問実績リスト.Rows(イベント発生行).Cells(9).Value.ToString
            Dim 更新キー = クライアントForm.view実績_訪問実績リスト.Rows(イベント発生行).Cells(15).Value.ToString
            Dim 利用者key = クライアントForm.view実績_訪問実績リスト.Rows(イベント発生行).Cells(16).Value.ToString
            Dim 開始 = クライアントForm.view実績_訪問実績リスト.Rows(イベント発生行).Cells(17).Value.ToString
            Dim 終了 = クライアントForm.view実績_訪問実績リスト.Rows(イベント発生行).Cells(18).Value.ToString
            Dim main更新キー = クライアントForm.view実績_訪問実績リスト.Rows(イベント発生行).Cells(19).Value.ToString

            訪問_実績開始終了 = クライアントForm.view実績_訪問実績リスト.Rows(イベント発生行).Cells(8).Value.ToString 'アサインPro訪問実績_開始終了時間を比較対象とする
            訪問_予定開始終了 = クライアントForm.view実績_訪問実績リスト.Rows(イベント発生行).Cells(28).Value.ToString

            更新用_担当者ID1 = クライアントForm.view実績_訪問実績リスト.Rows(イベント発生行).Cells(23).Value.ToString
            更新用_担当者ID2 = クライアントForm.view実績_訪問実績リスト.Rows(イベント発生行).Cells(24).Value.ToString
            更新用_担当者ID3 = クライアントForm.view実績_訪問実績リスト.Rows(イベント発生行).Cells(25).Value.ToString
            更新用_担当者ID4 = クライアントForm.view実績_訪問実績リスト.Rows(イベント発生行).Cells(26).Value.ToString
            更新対象_AP_更新キー = クライアントForm.view実績_訪問実績リスト.Rows(イベント発生行).Cells(27).Value.ToString


            ' The clicked row's user becomes the selected user, and billing state for that user
            ' and the month of the row's start is loaded. Medical rows are merged into the care
            ' list so the balloon sees both.
            Selected利用者Key = 利用者key
            m請求計算情報 = New c請求_利用者情報()
            m請求計算情報_医療 = New c医療_請求_利用者情報()
            m請求計算情報.InitLoad(利用者key, DateJp.CDate(d日付関係.西暦YMDHMS(DateJp.CDate(開始))), FCLib.en.請求_初期DB読込み_オプション.請求_予定実績_両方, True)
            m請求計算情報.Make公費情報(DateJp.CDate(d日付関係.西暦YMDHMS(DateJp.CDate(開始))), Nothing)
            m請求計算情報.Make負担額減額(DateJp.CDate(d日付関係.西暦YMDHMS(DateJp.CDate(開始))), Nothing)
            m請求計算情報_医療.InitLoad(利用者key, DateJp.CDate(d日付関係.西暦YMDHMS(DateJp.CDate(開始))), FCLib.en.請求_初期DB読込み_オプション.請求_予定実績_両方, Nothing, m請求計算情報.DB月単位情報_実績.PK_XXメイン, True)
            c医療_月間DB_データ.ReadDB_介護スケジュールリストへ追加(m請求計算情報_医療.DB月間実績_リスト, m請求計算情報.DB月間実績_リスト)
            Dim cash事業所 As cCashJigyosyo = Nothing
            Dim ary過去最大個数() As Integer = New Integer(31) {}

            ' A row with no local record and no local type takes its type from the external label,
            ' using insurance checks and dialogs. An empty result means the user cancelled or was
            ' refused, and nothing opens.
            If 実績_開始終了.Equals("") AndAlso serviceKind.Equals("") Then
                serviceKind = Getサービス種類From訪問実績(AS_serviceKind, 利用者key, DateJp.CDate(開始), mIs定期巡回)

                If serviceKind = "" Then
                    Exit Sub
                End If
            Else
                Dim 利用者 As cCashRiyosya = mCashManager.Get利用者情報(利用者key)
                mIs定期巡回 = 利用者.Is定期巡回の利用者

            End If

            ' The displayed label 保険外 goes back to code 99, the code the balloon classes and the
            ' save use.
            If serviceKind.Equals("保険外") Then
                serviceKind = "99"
            End If

            更新対象_Is医療 = serviceKind.Equals("医療")

            ' Balloon input: the local update key, which is empty for an external-only row, the
            ' type code and the start and end. Empty start or end texts leave those fields unset.
            Dim data As New c表示用スケジュール_共通
            With data
                .更新キー = 更新キー
                .対象_サービス種類 = serviceKind

                .width = 1
                .height = 1
                If Not 開始.Equals("") Then
                    .サービス開始日時 = DateJp.CDate(開始)

                End If
                If Not 終了.Equals("") Then
                    .サービス終了日時 = DateJp.CDate(終了)
                End If
            End With

            ' A medical row uses the medical month record's key and the others use the care month
            ' record's key. When the row had no main key, the loaded month record's key is used
            ' instead.
            Dim PK_XXメイン As String = ""
            If 更新対象_Is医療 Then
                PK_XXメイン = m請求計算情報_医療.DB月単位情報_実績.FK_メイン
                If main更新キー.Equals("") Then
                    main更新キー = m請求計算情報_医療.DB月単位情報_実績.更新キー
                End If
            Else
                PK_XXメイン = m請求計算情報.DB月単位情報_実績.PK_XXメイン
                If main更新キー.Equals("") Then
                    main更新キー = m請求計算情報.DB月単位情報_実績.更新キー
                End If
            End If

            If PK_XXメイン Is Nothing OrElse PK_XXメイン.Equals("") Then
                MsgBox("対象年月のスケジュールが未作成のため、実績データが作成できません。")
                Exit Sub
            End If


            ' One balloon class per type code. Any other code opens nothing, and isOK stays False.
            Dim isOK As Boolean = False
            If serviceKind.Equals("11") Then
                Dim 提供票11 = New cサービス種類11_月間吹き出し表示()
                isOK = 提供票11.execute(data, m請求計算情報, m請求計算情報_医療, serviceKind, 利用者key, PK_XXメイン, クライアントForm.cmb基準年月.SelectedIndex)
            ElseIf serviceKind.Equals("61") Then
                Dim 提供票61 = New cサービス種類61_月間吹き出し表示()
                isOK = 提供票61.execute(data, m請求計算情報, m請求計算情報_医療, serviceKind, 利用者key, PK_XXメイン, クライアントForm.cmb基準年月.SelectedIndex)
            ElseIf serviceKind.Equals("A1") Then
                Dim 提供票A1 = New cサービス種類A1_月間吹き出し表示()
                isOK = 提供票A1.execute(data, m請求計算情報, m請求計算情報_医療, serviceKind, 利用者key, PK_XXメイン, クライアントForm.cmb基準年月.SelectedIndex)
            ElseIf serviceKind.Equals("A2") Then
                Dim 提供票A2 = New cサービス種類A2_月間吹き出し表示()
                isOK = 提供票A2.execute(data, m請求計算情報, m請求計算情報_医療, serviceKind, 利用者key, PK_XXメイン, クライアントForm.cmb基準年月.SelectedIndex)
            ElseIf serviceKind.Equals("A3") Then
                Dim 提供票A3 = New cサービス種類A3_月間吹き出し表示()
                isOK = 提供票A3.execute(data, m請求計算情報, m請求計算情報_医療, serviceKind, 利用者key, PK_XXメイン, クライアントForm.cmb基準年月.SelectedIndex)
            ElseIf serviceKind.Equals("A4") Then
                Dim 提供票A4 = New cサービス種類A4_月間吹き出し表示()
                isOK = 提供票A4.execute(data, m請求計算情報, m請求計算情報_医療, serviceKind, 利用者key, PK_XXメイン, クライアントForm.cmb基準年月.SelectedIndex)
            ElseIf serviceKind.Equals("13") Then
                Dim 提供票13 = New cサービス種類13_月間吹き出し表示
                If mIs定期巡回 Then
                    data._p吹き出し_訪問看護_サービス別 = c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.定期巡回用
                End If
                isOK = 提供票13.execute(data, m請求計算情報, m請求計算情報_医療, serviceKind, 利用者key, PK_XXメイン, クライアントForm.cmb基準年月.SelectedIndex)
            ElseIf serviceKind.Equals("63") Then
                Dim 提供票63 = New cサービス種類63_月間吹き出し表示()
                isOK = 提供票63.execute(data, m請求計算情報, m請求計算情報_医療, serviceKind, 利用者key, PK_XXメイン, クライアントForm.cmb基準年月.SelectedIndex)
            ElseIf serviceKind.Equals("99") Then
                Dim 提供票99 = New cサービス種類99_月間吹き出し表示()
                isOK = 提供票99.execute(data, m請求計算情報, m請求計算情報_医療, serviceKind, 利用者key, PK_XXメイン, クライアントForm.cmb基準年月.SelectedIndex)
            ElseIf serviceKind.Equals("医療") Then
                data._p吹き出し_訪問看護_サービス別 = c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.医療保険用
                Dim 提供票03 = New cサービス種類03_月間吹き出し表示()
                isOK = 提供票03.execute(data, m請求計算情報, m請求計算情報_医療, serviceKind, 利用者key, PK_XXメイン, クライアントForm.cmb基準年月.SelectedIndex)
            End If


            ' The keys and balloon data are kept only when a balloon opened. Otherwise the billing
            ' state is reset at once, because サービス種類吹き出し_Closed will not run to reset it.
            If isOK Then
                更新対象_更新キー = 更新キー
                更新用_利用者キー = 利用者key
                更新用_メイン更新キー = main更新キー
                m吹き出し表示用データ = data
            Else
                m請求計算情報 = New c請求_利用者情報(en.請求計算方式.利用提供票別表_方式)
            End If

        ElseIf 0 < InStr(strコントロール名, "アサインPro訪問実績_詳細") Then

        ElseIf 0 < InStr(strコントロール名, "実績_確認") AndAlso クライアントForm.view実績_訪問実績リスト.Rows(イベント発生行).Cells(イベント発生列).Value.Equals("済") Then
            '責任者の確認の状態クリア

            Dim lc As MsgBoxResult = MsgBox("責任者の確認状態をクリアしますか？" & vbCrLf & "（実績画面の「担当職員」割当もクリアされます。）", MsgBoxStyle.YesNo)
            If lc = MsgBoxResult.Yes Then
                Dim AP_更新キー As String = クライアントForm.view実績_訪問実績リスト.Rows(イベント発生行).Cells(27).Value.ToString
                Dim Ado As cAdo = AdoObj_Upd
                Ado.GetRs_Update("T_AP_訪問実績", String.Format("AP_更新キー = '{0}'", Replace(AP_更新キー, "'", "''")))
                Ado.SetString("責任者の確認", "")
                Ado.Update()

                Dim ファーストケア実績_更新キー As String = クライアントForm.view実績_訪問実績リスト.Rows(イベント発生行).Cells(15).Value.ToString
                Dim service As String = クライアントForm.view実績_訪問実績リスト.Rows(イベント発生行).Cells(3).Value.ToString
                If Not service.Equals("医療") AndAlso Not ファーストケア実績_更新キー = "" Then
                    Ado.GetRs_Update("T_実績管理_居宅_月間", String.Format("更新キー = '{0}'", Replace(ファーストケア実績_更新キー, "'", "''")))
                    Ado.SetString("アサインPro実績_確認済フラグ", "")
                    Ado.SetString("担当者_ID1", "")
                    Ado.SetString("担当者_ID2", "")
                    Ado.SetString("担当者_ID3", "")
                    Ado.SetString("担当者_ID4", "")
                    Ado.Update()
                End If

                s_createデータ()
                Reload画面上のリスト()
                クライアントForm.view実績_訪問実績リスト.FirstDisplayedScrollingRowIndex = mSelectedIndex
                クライアントForm.view実績_訪問実績リスト.Refresh()
            End If
        End If

    End Sub


    ''' <summary>
    ''' Works out a balloon type code from an external label and the user's insurance on the given
    ''' day. It returns an empty string after a cancel or a refusal message. 訪問介護 gives 11, or A1–A4
    ''' from a dialog for 予防 or 事業対象 users. 訪問看護 gives 13, 63 or 医療 depending on which insurance
    ''' records exist, with a dialog when both exist. 保険外 is returned as it is. Any other label
    ''' gives an empty string.
    ''' </summary>
    Private Function Getサービス種類From訪問実績(ByVal iサービス種類 As String, ByVal i利用者キー As String, ByVal i対象日 As DateTime, ByRef io定期巡回 As Boolean) As String
        Getサービス種類From訪問実績 = ""

        If iサービス種類 = "訪問介護" Then
            Dim userData As cCashRiyosya = mCashManager.Get利用者情報(i利用者キー)
            Dim cashHokensyo As cCashHokensyo = userData.GetHokensyoInf(i対象日, True, "")
            If cashHokensyo Is Nothing OrElse "" = cashHokensyo.HihoNo Then
                MsgBox("介護保険の実績を反映するには被保険者証の登録が必要です。")
                Return Getサービス種類From訪問実績
            Else

                If cashHokensyo.IsYobo OrElse cashHokensyo.IsJigyoTaisyo Then
                    Dim frm As New dlgサービス種類選択(False)
                    With frm.radio予防
                        .Enabled = False
                        .Visible = False
                    End With
                    With frm.radio総合事業みなし
                        .Enabled = True
                        .Visible = True
                    End With
                    With frm.radio総合事業_独自
                        .Enabled = True
                        .Visible = True
                    End With
                    With frm.radio総合事業_定率
                        .Enabled = True
                        .Visible = True
                    End With
                    With frm.radio総合事業_定額
                        .Enabled = True
                        .Visible = True
                    End With

                    ' The 予防 choice is hidden and disabled, so this leaves it unchecked and makes
                    ' みなし, mapped to A1, the default choice.
                    frm.radio総合事業みなし.Checked = frm.radio総合事業みなし.Enabled
                    frm.radio予防.Checked = frm.radio予防.Enabled

                    If frm.ShowDialog(クライアントForm) = DialogResult.Cancel Then
                        Return Getサービス種類From訪問実績
                    End If
                    If frm.radio総合事業みなし.Checked Then
                        Getサービス種類From訪問実績 = "A1"
                    ElseIf frm.radio総合事業_独自.Checked Then
                        Getサービス種類From訪問実績 = "A2"
                    ElseIf frm.radio総合事業_定率.Checked Then
                        Getサービス種類From訪問実績 = "A3"
                    ElseIf frm.radio総合事業_定額.Checked Then
                        Getサービス種類From訪問実績 = "A4"
                    End If
                    frm = Nothing

                Else
                    Getサービス種類From訪問実績 = "11"
                End If
            End If
        ElseIf iサービス種類 = "訪問看護" Then

            Dim userData As cCashRiyosya = mCashManager.Get利用者情報(i利用者キー)
            Dim cash訪問看護用保険データ As cCashHokensyo = userData.GetHokensyoInf(i対象日, True, "")
            Dim 医療用被保険者データ = userData.GetHokensyoInf_Iryo(i対象日, True, "")

            ' With no medical insurance number, care insurance is required. A 予防 user gets 63, a
            ' 事業対象 user is refused, and anyone else gets 13 along with the user's 定期巡回 flag.
            If 医療用被保険者データ Is Nothing OrElse 医療用被保険者データ.記号_番号 = "" Then
                If cash訪問看護用保険データ Is Nothing OrElse "" = cash訪問看護用保険データ.HihoNo Then
                    MsgBox("介護保険の実績を反映するには被保険者証の登録が必要です。")
                    Return Getサービス種類From訪問実績
                End If
                If cash訪問看護用保険データ.IsYobo Then
                    Getサービス種類From訪問実績 = "63"
                ElseIf cash訪問看護用保険データ.IsJigyoTaisyo Then
                    MsgBox("事業対象の利用者は、スケジュールできないサービス種類です。")
                    Exit Function
                Else
                    Getサービス種類From訪問実績 = "13"
                    io定期巡回 = userData.Is定期巡回の利用者
                End If
            Else
                ' With medical insurance but no care number, the result is 医療. With both, the user
                ' picks in the dialog. Choosing 介護 applies the care rules above, and a 予防 user
                ' registered for 定期巡回 is refused.
                If cash訪問看護用保険データ Is Nothing OrElse "" = cash訪問看護用保険データ.HihoNo Then
                    Getサービス種類From訪問実績 = "医療"
                Else

                    Dim frm As New dlg訪問看護サービス選択_介護と医療
                    With frm
                        .is定期巡回 = userData.Is定期巡回の利用者
                        If .ShowDialog(クライアントForm) = DialogResult.Cancel Then
                            Return Getサービス種類From訪問実績
                        End If
                        If .selected選択サービス = dlg訪問看護サービス選択_介護と医療.選択サービス.医療 Then
                            Getサービス種類From訪問実績 = "医療"
                        ElseIf .selected選択サービス = dlg訪問看護サービス選択_介護と医療.選択サービス.介護 Then
                            If cash訪問看護用保険データ.IsYobo Then
                                If userData.Is定期巡回の利用者 Then
                                    MsgBox("要支援利用者は定期巡回型訪問看護は利用できません。" & vbCrLf & "利用者基本情報のご利用サービスを見直してください。")
                                    Exit Function
                                Else
                                    Getサービス種類From訪問実績 = "63"
                                End If
                            ElseIf cash訪問看護用保険データ.IsJigyoTaisyo Then
                                MsgBox("事業対象の利用者は、スケジュールできないサービス種類です。")
                                Exit Function
                            Else
                                Getサービス種類From訪問実績 = "13"
                                io定期巡回 = userData.Is定期巡回の利用者
                            End If
                        End If
                    End With
                End If
            End If
        ElseIf iサービス種類 = "保険外" Then
            Getサービス種類From訪問実績 = iサービス種類
        End If
        Return Getサービス種類From訪問実績
    End Function
#End Region

    ''' <summary>
    ''' Runs when the balloon closes. An OK is confirmed again, and No turns it into a cancel.
    ''' Before saving, the edited start–end text must equal the external planned or actual text, or
    ''' both must be empty. Example: an edit to 09:00–10:00 passes against the actual time
    ''' 09:00-10:00 and fails against 09:05-10:00. The edit state is reset on every path, and the
    ''' user list is shown again.
    ''' </summary>
    Public Overrides Sub サービス種類吹き出し_Closed(ByRef iスケジュールデータ_基本 As c請求_基本)
        Dim ado As cAdo = AdoObj_Upd
        If Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.OK_してください Then
            If MsgBox("実績に反映しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.キャンセル
            End If
        End If
        Select Case Run.サービス種類吹き出し_戻り値
            Case FCLib.en.吹き出し_戻り値.OK_してください
                Dim subcal As String = ""
                ' Both sides are built as two-digit hour:minute text, so 9:05 becomes 09:05, the
                ' same format union_実績_訪問実績 uses for the external times.
                Dim 日時文字列 As String = Convert.ToDateTime(iスケジュールデータ_基本.サービス開始_日時).ToString("yyyy/MM/dd H:mm:ss")
                subcal = String.Format("{0:D2}:{1:D2}", DateJp.CDate(日時文字列).Hour, DateJp.CDate(日時文字列).Minute)

                Dim subcalend As String = ""
                日時文字列 = Convert.ToDateTime(iスケジュールデータ_基本.サービス終了_日時).ToString("yyyy/MM/dd H:mm:ss")
                subcalend = String.Format("{0:D2}:{1:D2}", DateJp.CDate(日時文字列).Hour, DateJp.CDate(日時文字列).Minute)
                Dim 訪問実績subcalendA As String = String.Format("{0}-{1}", subcal, subcalend)
                If 訪問_予定開始終了 = "" AndAlso 訪問_実績開始終了 = "" Then
                ElseIf 訪問実績subcalendA = 訪問_予定開始終了 Then
                ElseIf 訪問実績subcalendA = 訪問_実績開始終了 Then
                Else
                    MsgBox("アサインPro訪問実績がファーストケアの実績時間と一致しないため、当該画面からは実績の編集ができません。")
                    Exit Select
                End If
                Dim flag成功 As Boolean = False
                Try
                    吹き出し_OKボタン_Clicked(iスケジュールデータ_基本, ado)

                    MsgBox("実績に反映しました。")
                    flag成功 = True

                Catch ex As Exception
                    MsgBox("実績反映処理でエラーが発生しました。" & vbCrLf & "編集内容をご確認ください。", MsgBoxStyle.Exclamation)
                End Try
                ' A save can remove the clicked row from the filtered grid. When the old index
                ' equals the new row count, it is moved back one row before scrolling.
                If flag成功 Then
                    If mSelectedIndex = クライアントForm.view実績_訪問実績リスト.RowCount Then
                        mSelectedIndex -= 1
                    End If
                    クライアントForm.view実績_訪問実績リスト.FirstDisplayedScrollingRowIndex = mSelectedIndex
                End If
            Case FCLib.en.吹き出し_戻り値.キャンセル

            ' The delete path deletes the local row and rebuilds the grid. The index is moved back
            ' when the last row is gone, and the scroll is skipped when no rows remain.
            Case FCLib.en.吹き出し_戻り値.OK_削除して新規作成画面を開いてください
                吹き出し_削除ボタン_Clicked(ado)
                If mSelectedIndex = クライアントForm.view実績_訪問実績リスト.RowCount Then
                    mSelectedIndex -= 1
                End If
                If mSelectedIndex > -1 Then
                    クライアントForm.view実績_訪問実績リスト.FirstDisplayedScrollingRowIndex = mSelectedIndex
                End If
        End Select
        更新用_担当者ID1 = ""
        更新用_担当者ID2 = ""
        更新用_担当者ID3 = ""
        更新用_担当者ID4 = ""
        更新対象_AP_更新キー = ""
        m請求計算情報 = New c請求_利用者情報(en.請求計算方式.利用提供票別表_方式)
        Run.IsRiyosyaVisible = True

    End Sub

    ''' <summary>
    ''' Saves the balloon's result as local records. The balloon schedule becomes monthly rows, the
    ''' month record is recomputed, and under a database lock the care or medical data is written
    ''' and the external record marked 済. The grid is rebuilt afterwards. A failed write cancels the
    ''' lock and rethrows, which サービス種類吹き出し_Closed reports as an error.
    ''' </summary>
    Private Sub 吹き出し_OKボタン_Clicked(ByVal iスケジュールデータ_基本 As c請求_基本, ByVal adoObj As cAdo)

        Dim is期間重複スケジュールの削除 As Boolean = Run.サービス種類吹き出し_短期系_期間重複スケジュールの削除
        Run.サービス種類吹き出し_短期系_期間重複スケジュールの削除 = False
        Dim is初日と最終日オプション As Boolean = Run.サービス種類吹き出し_短期系_期間重複スケジュールの初日と最終日オプション
        Run.サービス種類吹き出し_短期系_期間重複スケジュールの初日と最終日オプション = False

        Dim klutchSourceリスト As List(Of c月間DB_データ)
        Dim data As c請求_月単位情報
        Dim w対象日付 As Integer
        Dim wList As List(Of c月間DB_データ)
        Dim w更新キー As String
        Dim data0 As c月間DB_データ
        Dim wStr As String

        klutchSourceリスト = m請求計算情報.DB月間実績_リスト
        ' The type code is read as an integer for the numeric branches. The A1–A4 codes are not
        ' among those numbers and are tested as strings further down.
        w対象日付 = fc.ToInt(Run.サービス種類吹き出し_スケジュールデータ.サービス種類, False)
        data = m請求計算情報.DB月単位情報_実績

        Dim strUpdate変更ログ As List(Of String) = New List(Of String)

        ' The existing local record's key is used when the month list holds it. Otherwise the key
        ' of the first generated row is taken inside each branch.
        w更新キー = ""
        For Each c0 As c月間DB_データ In klutchSourceリスト
            If c0.更新キー = iスケジュールデータ_基本.更新キー Then
                w更新キー = iスケジュールデータ_基本.更新キー
                Exit For
            End If
        Next

        data0 = New c月間DB_データ
        With data0
            .更新キー = Guid.NewGuid().ToString()
            .FK_XXメイン = 更新用_メイン更新キー
            .FK_利用者 = 更新用_利用者キー
        End With

        For Each c0 As c月間DB_データ In m請求計算情報.DB月間実績_リスト
            If m吹き出し表示用データ.更新キー = c0.更新キー Then
                data0.Clone(c0)
                data0.更新キー = c0.更新キー
                Exit For
            End If
        Next

        wList = Nothing
        wStr = ""

        ' Each branch turns the balloon schedule into monthly rows for the user and month record.
        ' For 63 and 13 with a medical part, the medical schedule is copied into the first row and
        ' the medical list is re-sorted and recalculated: multi-visit, the monthly reset, the
        ' 精神療養費Ⅱ count and the infant add-ons.
        If 99 = w対象日付 Then

            Dim wKey = TryCast(iスケジュールデータ_基本, c月間スケジュール99_保険外)
            wList = wKey.スケジュールから月間DBデータリスト作成(data.FK_利用者, data.PK_XXメイン)


            If "" = w更新キー Then
                w更新キー = wList(0).更新キー
            End If
        ElseIf 63 = w対象日付 Then

            Dim wKey63 As c月間スケジュール63_予防訪問看護 = TryCast(iスケジュールデータ_基本, c月間スケジュール63_予防訪問看護)
            If wKey63 IsNot Nothing Then

                wList = wKey63.スケジュールから月間DBデータリスト作成(data.FK_利用者, data.PK_XXメイン)
                If wKey63._医療_訪問看護スケジュール IsNot Nothing Then
                    wKey63._医療_訪問看護スケジュール.FK_利用者 = data.FK_利用者
                    wList(0)._医療_月間DB_データ = wKey63._医療_訪問看護スケジュール
                    wList(0).対象_サービスコード = wKey63._医療_訪問看護スケジュール.対象_サービスコード
                    wList(0).サービス開始日時 = d日付関係.西暦YMD_Date(wKey63._医療_訪問看護スケジュール.サービス開始日時)
                    wList(0).サービス終了日時 = d日付関係.西暦YMD_Date(wKey63._医療_訪問看護スケジュール.サービス終了日時)
                    Dim w医療_月間DB_List = m請求計算情報_医療.DB月間実績_リスト
                    Dim w医療_月間DB_月単位情報_実績 = m請求計算情報_医療.DB月単位情報_実績

                    w医療_月間DB_List.Sort(New cソート_医療_月間_値比較())


                    c月間スケジュール13_訪問看護.m_Set複数回訪問自動算定(d日付関係.西暦YM_Int((m請求計算情報_医療.請求年月_月初)), w医療_月間DB_List)

                    w医療_月間DB_月単位情報_実績.Set月単位情報_再設定(w医療_月間DB_List, FCLib.en.プランまたは実績.実績, wList, Nothing, Nothing)

                    If wList.Count = 1 Then
                        For Each c63 As c月間DB_データ In wList
                            If c63._医療_月間DB_データ Is Nothing = False Then
                                If c医療_月間DB_データ.en療養費区分.精神療養費Ⅱ = c63._医療_月間DB_データ._療養費区分 Then
                                    c月間スケジュール13_訪問看護.m_Set精神基本療養費Ⅱ回数(m請求計算情報_医療.DB月間実績_リスト,
                                                                                 FCLib.en.プランまたは実績.実績, c63._医療_月間DB_データ.サービス開始日時, c63._医療_月間DB_データ.サービス終了日時)

                                End If
                                Exit For
                            End If
                        Next
                    End If
                    m請求計算情報_医療.m_Set乳幼児_幼児_自動算定(m請求計算情報_医療.DB月間実績_リスト)

                Else
                    Dim wKey0 As c月間スケジュール63_予防訪問看護 = TryCast(iスケジュールデータ_基本, c月間スケジュール63_予防訪問看護)
                    wKey0.スケジュールから月間DBデータリスト作成(data.FK_利用者, data.PK_XXメイン)

                End If
                If "" = w更新キー Then
                    w更新キー = wList(0).更新キー
                End If
            End If
        ElseIf 13 = w対象日付 OrElse 3 = w対象日付 Then

            Dim wKey As c月間スケジュール13_訪問看護 = TryCast(iスケジュールデータ_基本, c月間スケジュール13_訪問看護)
            If wKey IsNot Nothing Then
                wList = wKey.スケジュールから月間DBデータリスト作成(data.FK_利用者, data.PK_XXメイン)
                If wKey._医療_訪問看護スケジュール IsNot Nothing Then
                    wKey._医療_訪問看護スケジュール.FK_利用者 = data.FK_利用者
                    wList(0)._医療_月間DB_データ = wKey._医療_訪問看護スケジュール
                    wList(0).対象_サービスコード = wKey._医療_訪問看護スケジュール.対象_サービスコード
                    wList(0).サービス開始日時 = d日付関係.西暦YMD_Date(wKey._医療_訪問看護スケジュール.サービス開始日時)
                    wList(0).サービス終了日時 = d日付関係.西暦YMD_Date(wKey._医療_訪問看護スケジュール.サービス終了日時)
                    Dim w医療_月間DB_List = m請求計算情報_医療.DB月間実績_リスト
                    Dim w医療_月間DB_月単位情報_実績 = m請求計算情報_医療.DB月単位情報_実績

                    w医療_月間DB_List.Sort(New cソート_医療_月間_値比較())


                    c月間スケジュール13_訪問看護.m_Set複数回訪問自動算定(d日付関係.西暦YM_Int((m請求計算情報_医療.請求年月_月初)), w医療_月間DB_List)

                    w医療_月間DB_月単位情報_実績.Set月単位情報_再設定(w医療_月間DB_List, FCLib.en.プランまたは実績.実績, wList, Nothing, Nothing)

                    If wList.Count = 1 Then
                        For Each c医療 As c月間DB_データ In wList
                            If c医療._医療_月間DB_データ Is Nothing = False Then
                                If c医療_月間DB_データ.en療養費区分.精神療養費Ⅱ = c医療._医療_月間DB_データ._療養費区分 Then
                                    c月間スケジュール13_訪問看護.m_Set精神基本療養費Ⅱ回数(m請求計算情報_医療.DB月間実績_リスト,
                                                                                 FCLib.en.プランまたは実績.実績, c医療._医療_月間DB_データ.サービス開始日時, c医療._医療_月間DB_データ.サービス終了日時)

                                End If
                                Exit For
                            End If
                        Next
                    End If
                    m請求計算情報_医療.m_Set乳幼児_幼児_自動算定(m請求計算情報_医療.DB月間実績_リスト)

                Else
                    Dim wKey0 As c月間スケジュール13_訪問看護 = TryCast(iスケジュールデータ_基本, c月間スケジュール13_訪問看護)
                    wKey0.スケジュールから月間DBデータリスト作成(data.FK_利用者, data.PK_XXメイン)

                End If
            Else
                ' A 13 schedule that is not the plain nursing class is treated as the 定期巡回 nursing
                ' class.
                Dim wKey0 As c月間スケジュール13_訪問看護_定期巡回 = TryCast(iスケジュールデータ_基本, c月間スケジュール13_訪問看護_定期巡回)
                wList = wKey0.スケジュールから月間DBデータリスト作成(data.FK_利用者, data.PK_XXメイン)

            End If
            If "" = w更新キー Then
                w更新キー = wList(0).更新キー
            End If
        ElseIf 11 = w対象日付 Then

            Dim wKey As c月間スケジュール11_訪問介護 = TryCast(iスケジュールデータ_基本, c月間スケジュール11_訪問介護)
            wList = wKey.スケジュールから月間DBデータリスト作成(data.FK_利用者, data.PK_XXメイン)
            If "" = w更新キー Then
                w更新キー = wList(0).更新キー
            End If
        ElseIf 61 = w対象日付 Then

            Dim wKey As c月間スケジュール61_予防訪問介護 = TryCast(iスケジュールデータ_基本, c月間スケジュール61_予防訪問介護)
            wList = wKey.スケジュールから月間DBデータリスト作成(data.FK_利用者, data.PK_XXメイン)
            If "" = w更新キー Then
                w更新キー = wList(0).更新キー
            End If
        ElseIf iスケジュールデータ_基本.サービス種類.Equals("A1") Then

            Dim wKey As c月間スケジュールA1_訪問型サービス = TryCast(iスケジュールデータ_基本, c月間スケジュールA1_訪問型サービス)
            wList = wKey.スケジュールから月間DBデータリスト作成(data.FK_利用者, data.PK_XXメイン)
            If "" = w更新キー Then
                w更新キー = wList(0).更新キー
            End If
        ElseIf iスケジュールデータ_基本.サービス種類.Equals("A2") Then

            Dim wKey As c月間スケジュールA2_訪問型サービス独自 = TryCast(iスケジュールデータ_基本, c月間スケジュールA2_訪問型サービス独自)
            wList = wKey.スケジュールから月間DBデータリスト作成(data.FK_利用者, data.PK_XXメイン)
            If "" = w更新キー Then
                w更新キー = wList(0).更新キー
            End If
        ElseIf iスケジュールデータ_基本.サービス種類.Equals("A3") OrElse iスケジュールデータ_基本.サービス種類.Equals("A4") Then

            Dim wKey As c月間スケジュールA3A4A7A8_総合事業独自定率定額 = TryCast(iスケジュールデータ_基本, c月間スケジュールA3A4A7A8_総合事業独自定率定額)
            wList = wKey.スケジュールから月間DBデータリスト作成(data.FK_利用者, data.PK_XXメイン)
            If "" = w更新キー Then w更新キー = wList(0).更新キー
        Else
            MsgBox("サービス種類が 11, 61, A1, A2, A3, A4, 13, 63, 03, 99 に該当しません。")
            Exit Sub
        End If
        ' When no rows were generated, the method returns before taking the lock, so nothing is
        ' written.
        If wList Is Nothing OrElse wList.Count = 0 Then
            Exit Sub
        End If
        With data

            ' The month record is updated from the schedule, day-proration is applied when the
            ' balloon marks it, and everything is recalculated from the month list before any
            ' database write.
            .Set月単位情報_吹き出しClosed直後(iスケジュールデータ_基本, klutchSourceリスト)
            If Run.サービス種類吹き出し_スケジュールデータ.Is日割タイプ Then
                .Make日割1_3(Run.サービス種類吹き出し_スケジュールデータ.サービス種類, m請求計算情報,
                       klutchSourceリスト)
                If 61 = w対象日付 Then
                    .対象_61_給付単位_日割有無 = True
                ElseIf iスケジュールデータ_基本.サービス種類.Equals("A1") Then
                    .対象_A1_給付単位_日割有無 = True
                ElseIf iスケジュールデータ_基本.サービス種類.Equals("A2") Then
                    .対象_A2_給付単位_日割有無 = True

                End If
            End If
            .Set月単位情報_再設定(klutchSourceリスト)

            ' The lock is taken here and released in Finally whether or not the writes succeed.
            adoObj = mLock.LockDB(FCLib.en.LOCK_TYPE.排他)
            Try
                ' The month record is selected by its key. Without a key, the Is Null condition is
                ' used instead, and when that finds no row InvokeSaveData実績 appends a new one.
                If 更新用_メイン更新キー Is Nothing = False AndAlso 更新用_メイン更新キー.Equals("") = False Then
                    adoObj.GetRs_Update("T_実績管理_月単位情報", String.Format("[更新キー] = '{0}'", Replace(更新用_メイン更新キー, "'", "''")))
                Else
                    adoObj.GetRs_Update("T_実績管理_月単位情報", "[更新キー] Is Null")
                End If

                If 更新対象_Is医療 Then
                    InvokeSaveDataExtractedFor医療実績(adoObj, wList(0)._医療_月間DB_データ, data)
                Else
                    InvokeSaveData実績(adoObj, klutchSourceリスト, wList, data, w更新キー)
                End If


                ' The external record is marked 済 only when the edit came from a row with an
                ' external key, inside the same lock as the record writes.
                If Not 更新対象_AP_更新キー = "" Then
                    adoObj.GetRs_Update("T_AP_訪問実績", String.Format("AP_更新キー = '{0}'", Replace(更新対象_AP_更新キー, "'", "''")))
                    adoObj.SetString("責任者の確認", "済")
                    adoObj.Update()
                End If

            Catch ex As Exception
                PropLog.Debugログ出力("月間実績データの保存処理でエラー：" & ex.Message)
                ' Nothing of a failed save is kept, and the caller reports the error, not a success.
                mLock.CancelLockDB(adoObj)
                Throw
            Finally
                mLock.UnLockDB(adoObj, "", DateTime.MinValue)
            End Try

            s_createデータ()
            クライアントForm.view実績_訪問実績リスト.Width = 元の横幅_dgv
            Reload画面上のリスト()
            クライアントForm.view実績_訪問実績リスト.Refresh()
        End With
    End Sub

    ''' <summary>
    ''' Writes the care month record, appending it or logging changed fields, and then replaces the
    ''' edited local row. The in-memory list entry is swapped for the new row, the old database row
    ''' is deleted, and the new row is inserted under a fresh key, so a local record's key changes
    ''' on every save. Billing is recalculated for the user and month at the end.
    ''' </summary>
    Private Sub InvokeSaveData実績(ByVal adoObj As cAdo, ByVal w実績スケジュールリスト As List(Of c月間DB_データ), ByVal wList As List(Of c月間DB_データ),
                                  ByVal mainData As c請求_月単位情報, ByVal w更新キー As String)

        Dim pre月単位情報_実績 As c請求_月単位情報 = Nothing
        'カレントレコードを更新(重複レコードは削除する)
        If adoObj.EOF Then
            adoObj.Append()
            mainData.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型("", "<新規作成>(変更のみ更新)")
        Else
            pre月単位情報_実績 = New c請求_月単位情報(m請求計算情報.FK_利用者, d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
            pre月単位情報_実績.LoadData_Ado(adoObj, FCLib.en.プランまたは実績.実績)
            Dim strUpdate変更ログ As List(Of String) = cデータ_基本.IsUpdate_フィールド新旧値リスト作成(pre月単位情報_実績, mainData)
            strUpdate変更ログ.Insert(0, "<変更>(変更のみ更新)")
            mainData.ログ更新情報 = cデータ_基本.f_Appendログ更新情報(mainData.ログ更新情報, strUpdate変更ログ)
        End If

        mainData.SaveData_Ado(adoObj, FCLib.en.プランまたは実績.実績)
        adoObj.Update()

        Dim flagUPDATE As Boolean = False

        For i As Integer = 0 To w実績スケジュールリスト.Count - 1

            ' A basic night-visit row of the same office is replaced even when its key differs, so
            ' only one such row stays in the list.
            If w実績スケジュールリスト(i).Is夜間訪問_基本 AndAlso wList(0).Is夜間訪問_基本 AndAlso wList(0).FK_サービス事業所 = w実績スケジュールリスト(i).FK_サービス事業所 Then
                flagUPDATE = True
                w実績スケジュールリスト(i) = wList(0)

                Exit For
            End If
            If w実績スケジュールリスト(i).更新キー = w更新キー Then
                ' The replacement keeps the old entry's IsLoad, PK and key, so later month
                ' processing still treats it as the loaded record.
                Dim wIsLoad = w実績スケジュールリスト(i).IsLoad
                Dim wPK_XX居宅月間 = w実績スケジュールリスト(i).PK_XX居宅月間
                w実績スケジュールリスト(i) = wList(0)
                w実績スケジュールリスト(i).IsLoad = wIsLoad
                w実績スケジュールリスト(i).PK_XX居宅月間 = wPK_XX居宅月間
                w実績スケジュールリスト(i).更新キー = w更新キー
                flagUPDATE = True

                Exit For

            End If
        Next

        ' Only one old row is deleted, because Exit Do ends the loop after the first row found
        ' under 更新対象_更新キー.
        If flagUPDATE Then
            Dim cSqlStr As cSqlString
            cSqlStr = New cSqlString
            cSqlStr.Add(更新対象_更新キー, "'", ",", "")
            If "" <> cSqlStr.Text("", True, False) Then

                adoObj.GetRs_Update("T_実績管理_居宅_月間", cSqlStr.Text("更新キー", False, False))
                Do Until adoObj.EOF
                    cデータ_基本.s_Putログ更新情報_ログ情報に直接書込み(adoObj, "")  ' 全データの更新なし。
                    adoObj.Delete()
                    adoObj.Update()
                    Exit Do
                Loop
            End If
        End If

        If wList IsNot Nothing Then
            Dim cSql As cSqlString = New cSqlString
            If "" = cSql.Text("", False, False) Then
                adoObj.GetRs_Update("T_実績管理_居宅_月間", "[更新キー] Is Null")
            Else
                adoObj.GetRs_Update("T_実績管理_居宅_月間", cSql.Text("更新キー", False, False))
            End If

            ' The new row gets a fresh key and an empty PK, and its helper assignment is cleared.
            ' When the edit came from an external record, it also gets confirmation flag 1 and
            ' that record's four staff IDs.
            adoObj.Append()
            With wList(0)
                .更新キー = Guid.NewGuid().ToString()
                .PK_XX居宅月間 = ""
                .FK_XXメイン = mainData.PK_XXメイン
                .FK_利用者 = mainData.FK_利用者
                .Clearヘルパーアサイン情報()
                .ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型("", "<追加>")

                If 更新対象_AP_更新キー <> "" Then
                    .アサインPro実績_確認済フラグ = "1"
                    .担当者_ID1 = 更新用_担当者ID1
                    .担当者_ID2 = 更新用_担当者ID2
                    .担当者_ID3 = 更新用_担当者ID3
                    .担当者_ID4 = 更新用_担当者ID4
                End If

                .SaveData_Ado(adoObj, FCLib.en.プランまたは実績.実績)
            End With
            adoObj.Update()
        End If


        ' Billing recalculation for just this user and month. A failure is reported but not
        ' rethrown, so the saved records stay.
        Dim f As New d請求計算_進行状況
        Try
            d請求計算_進行状況.Is強制終了 = False
            f.Show()
            With f.pbar進行状況
                .Minimum = 0
                .Maximum = 1
            End With
            f.pbar進行状況.Value = 1
            fc._DoEvents()

            Dim uList(0) As String
            uList(0) = mainData.FK_利用者
            c請求_ReCalculator.s_Calc請求計算(uList, d日付関係.月初(mainData.XX_対象年月_Date), 1, f, c請求_ReCalculator.月展開モード_予定または両方.実績のみ, Nothing, Nothing)
            f.Close()

        Catch ex As Exception
            MsgBox("請求計算でエラーが発生しました。" & " - " & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub
    ''' <summary>
    ''' Writes the medical side. The edited monthly row replaces the one with the same key in the
    ''' medical list, or is added. The medical month record takes the care record's main key, user,
    ''' state and month, plus the calculated totals. Existing month rows for that main key are
    ''' updated with a change log, or one is appended with a new key, and then the monthly rows and
    ''' the public-expense adjustments are saved.
    ''' </summary>
    Private Sub InvokeSaveDataExtractedFor医療実績(ByVal adoObj As cAdo, ByVal w医療スケジュール As c医療_月間DB_データ, ByVal mainData As c請求_月単位情報)

        Dim w医療_請求_月単位情報 = m請求計算情報_医療.DB月単位情報_実績
        Dim wFK_メイン As String = mainData.PK_XXメイン


        'データのセーブ
        Dim List医療_月間DB_データ = m請求計算情報_医療.DB月間実績_リスト
        For Each c0 In List医療_月間DB_データ
            If c0.更新キー.Equals(w医療スケジュール.更新キー) Then
                List医療_月間DB_データ.Remove(c0)
                Exit For
            End If
        Next
        List医療_月間DB_データ.Add(w医療スケジュール)
        w医療_請求_月単位情報.FK_メイン = wFK_メイン
        w医療_請求_月単位情報.FK_利用者 = mainData.FK_利用者
        w医療_請求_月単位情報.状態 = mainData.XX_状態
        w医療_請求_月単位情報.対象年月 = mainData.XX_対象年月
        w医療_請求_月単位情報.請求金額 = m請求計算情報_医療._合計_請求金額
        w医療_請求_月単位情報.保険給付額 = m請求計算情報_医療._合計_保険分
        w医療_請求_月単位情報.公費請求額 = m請求計算情報_医療._合計_公費分
        w医療_請求_月単位情報.利用者負担額 = m請求計算情報_医療._合計_利用者負担分
        If "" = w医療_請求_月単位情報.更新キー Then
            w医療_請求_月単位情報.更新キー = Guid.NewGuid().ToString
        End If

        Dim 左のflag_UPDATE As Boolean = False

        For Each ado As cAdo In New SelectUpdate(c医療_請求_月単位情報._TBL名(FCLib.en.プランまたは実績.実績), $"[FK_メイン] = '{Replace(w医療_請求_月単位情報.FK_メイン, "'", "''")}'", adoObj)
            Dim pre医療_請求_月単位情報 = New c医療_請求_月単位情報("", 0)
            pre医療_請求_月単位情報.LoadData_Ado(ado)
            Dim strUpdate変更ログ As List(Of String) = cデータ_基本.IsUpdate_フィールド新旧値リスト作成(pre医療_請求_月単位情報, w医療_請求_月単位情報)
            w医療_請求_月単位情報.ログ更新情報 = cデータ_基本.f_Appendログ更新情報(w医療_請求_月単位情報.ログ更新情報, strUpdate変更ログ)
            左のflag_UPDATE = True
            w医療_請求_月単位情報.SaveData_Ado(ado, False)
        Next

        If 左のflag_UPDATE = False Then
            For Each ado As cAdo In New SelectAppend(c医療_請求_月単位情報._TBL名(FCLib.en.プランまたは実績.実績), adoObj)
                ado.Append()
                w医療_請求_月単位情報.FK_メイン = wFK_メイン
                w医療_請求_月単位情報.更新キー = Guid.NewGuid().ToString
                w医療_請求_月単位情報.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型("", "<新規追加>")
                w医療_請求_月単位情報.SaveData_Ado(ado, False)
            Next
        End If


        c医療_月間DB_データ.WriteDB_介護スケジュールリストから保存(
                                adoObj, FCLib.en.プランまたは実績.実績, wFK_メイン, List医療_月間DB_データ)

        If m請求計算情報_医療.DB月単位情報_実績 IsNot Nothing Then
            If "" = m請求計算情報_医療.DB月単位情報_実績.更新キー Then
                m請求計算情報_医療.DB月単位情報_実績.更新キー = Guid.NewGuid().ToString
            End If
            For Each ado As cAdo In New SelectUpdate(c医療_請求_月単位情報._TBL名(FCLib.en.プランまたは実績.実績), $"[FK_メイン] = '{Replace(m請求計算情報_医療.DB月単位情報_実績.FK_メイン, "'", "''")}'", adoObj)
                m請求計算情報_医療.DB月単位情報_実績.SaveData_Ado(ado, True)
            Next
            m請求計算情報_医療.kouhiTyouseigakuCollector.save公費負担額調整(adoObj)
        End If
    End Sub


    ''' <summary>
    ''' Moves rows from the old office to the new one for two kinds of row. 7X reduction rows move
    ''' only when their proration start and end equal the given days, while 7X initial-add rows move
    ''' whatever their dates.
    ''' </summary>
    Private Sub s_change減算行や初期加算行のFK_事業所(ByVal i変更直前のFK_事業所 As String, ByVal i変更後FK_事業所 As String, ByVal i日割_開始日付 As Integer, ByVal i日割_終了日付 As Integer)
        For Each c0 As c月間DB_データ In m請求計算情報.DB月間実績_リスト
            If i変更直前のFK_事業所 = c0.FK_サービス事業所 Then
                If c0.Is地域密着型_7X_減算独立行 Then
                    If i日割_開始日付 = c0.対象_XX_日割開始日 AndAlso i日割_終了日付 = c0.対象_XX_日割終了日 Then
                        c0.FK_サービス事業所 = i変更後FK_事業所
                    End If
                ElseIf c0.Is地域密着型_7X_初期加算行 Then
                    c0.FK_サービス事業所 = i変更後FK_事業所
                End If
            End If
        Next c0
    End Sub


    ''' <summary>
    ''' Deletes the edited local record. Nothing happens when no key was captured. The medical path
    ''' first updates the medical month record with a change log, and the care path saves the care
    ''' month record with a change log. Then one row with the captured key is deleted from that
    ''' table and the grid rebuilt.
    ''' </summary>
    Private Sub 吹き出し_削除ボタン_Clicked(ByVal adoObj As cAdo)
        Dim テーブル名家 As String
        Dim テーブル名施 As String
        If 更新対象_更新キー Is Nothing OrElse 更新対象_更新キー.Equals("") Then
            Exit Sub
        End If

        テーブル名家 = "T_実績管理_居宅_月間"
        テーブル名施 = "T_実績管理_月単位情報"

        If 更新対象_Is医療 Then
            テーブル名家 = "T_実績管理_医療_月間"
            テーブル名施 = "T_実績管理_医療_月単位情報"
            Dim w医療_請求_月単位情報 = m請求計算情報_医療.DB月単位情報_実績
            adoObj = AdoObj_Upd
            Dim strWhere As String = $"[更新キー] = '{Replace(更新対象_更新キー, "'", "''")}'"
            adoObj.GetRs_SelectAll("T_実績管理_医療_月間", strWhere, "")
            For Each ado As cAdo In New SelectUpdate(c医療_請求_月単位情報._TBL名(FCLib.en.プランまたは実績.実績), $"[FK_メイン] = '{Replace(w医療_請求_月単位情報.FK_メイン, "'", "''")}'", adoObj)
                Dim pre医療_請求_月単位情報 = New c医療_請求_月単位情報("", 0)
                pre医療_請求_月単位情報.LoadData_Ado(ado)
                Dim strUpdate変更ログ As List(Of String) = cデータ_基本.IsUpdate_フィールド新旧値リスト作成(pre医療_請求_月単位情報, w医療_請求_月単位情報)
                w医療_請求_月単位情報.ログ更新情報 = cデータ_基本.f_Appendログ更新情報(w医療_請求_月単位情報.ログ更新情報, strUpdate変更ログ)
                w医療_請求_月単位情報.SaveData_Ado(ado, False)
            Next
        Else
            Dim data As c請求_月単位情報
            data = m請求計算情報.DB月単位情報_実績
            Dim pre月単位情報_実績 As c請求_月単位情報 = Nothing
            If 更新用_メイン更新キー Is Nothing = False AndAlso 更新用_メイン更新キー.Equals("") = False Then
                adoObj.GetRs_Update(テーブル名施, String.Format("[更新キー] = '{0}'", Replace(更新用_メイン更新キー, "'", "''")))
            End If
            If adoObj.EOF Then

            Else
                pre月単位情報_実績 = New c請求_月単位情報(m請求計算情報.FK_利用者, d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
                pre月単位情報_実績.LoadData_Ado(adoObj, FCLib.en.プランまたは実績.実績)
                Dim strUpdate変更ログ As List(Of String) = cデータ_基本.IsUpdate_フィールド新旧値リスト作成(pre月単位情報_実績, data)
                strUpdate変更ログ.Insert(0, "<変更>(変更のみ更新)")
                data.ログ更新情報 = cデータ_基本.f_Appendログ更新情報(data.ログ更新情報, strUpdate変更ログ)
            End If
            data.SaveData_Ado(adoObj, FCLib.en.プランまたは実績.実績)
            adoObj.Update()

        End If

        If 更新対象_更新キー Is Nothing Then
            Exit Sub
        End If
        Dim cSqlStr As cSqlString
        cSqlStr = New cSqlString
        cSqlStr.Add(更新対象_更新キー, "'", ",", "")
        If Not cSqlStr.Equals("") Then
            adoObj.GetRs_Update(テーブル名家, cSqlStr.Text("更新キー", False, False))
            Dim cnt As Integer = 0
            Do Until adoObj.EOF
                cデータ_基本.s_Putログ更新情報_ログ情報に直接書込み(adoObj, "<削除>(" & cnt & ")")  ' 全データの更新なし。
                adoObj.Delete()
                adoObj.Update()
                cnt += 1
                Exit Do
            Loop

            s_createデータ()
            クライアントForm.view実績_訪問実績リスト.Width = 元の横幅_dgv
            Reload画面上のリスト()
            クライアントForm.view実績_訪問実績リスト.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Page 1 needs the shared user list to choose a user. Page 0 lists every user, so no shared
    ''' list is shown.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示

        If 1 = Run.PageNo Then
            Return en.XXリスト表示.利用者情報リスト
        Else
            Return en.XXリスト表示.リスト表示なし
        End If
    End Function


#Region "見出し            ------------"
    ''' <summary>
    ''' Orders merged rows by start month-day text, then the user's kana sort key, then local
    ''' start–end text and then external start–end text. Rows equal on all four compare as 0.
    ''' </summary>
    Private Class cソート_アサインPro実績
        Implements System.Collections.Generic.IComparer(Of cアサインPro実績.cアサインPro実績_訪問実績DataSet)

        Public Function Compare(ByVal x As cアサインPro実績.cアサインPro実績_訪問実績DataSet, ByVal y As cアサインPro実績.cアサインPro実績_訪問実績DataSet) As Integer Implements System.Collections.Generic.IComparer(Of cアサインPro実績.cアサインPro実績_訪問実績DataSet).Compare
            Dim kana利用者x As String
            Dim kana利用者y As String

            If StrComp(x.Get開始月日.ToString, y.Get開始月日.ToString) <> 0 Then
                If StrComp(x.Get開始月日.ToString, y.Get開始月日.ToString) < 0 Then
                    Return -1
                ElseIf StrComp(x.Get開始月日.ToString, y.Get開始月日.ToString) > 0 Then
                    Return 1
                End If
            Else
                kana利用者x = cCashComparer(Of Object).makeSortKey氏名_共通(mCashManager.Get利用者情報(x.利用者キー).KanaSei, mCashManager.Get利用者情報(x.利用者キー).KanaMei)
                kana利用者y = cCashComparer(Of Object).makeSortKey氏名_共通(mCashManager.Get利用者情報(y.利用者キー).KanaSei, mCashManager.Get利用者情報(y.利用者キー).KanaMei)

                If StrComp(kana利用者x, kana利用者y) <> 0 Then
                    If StrComp(kana利用者x, kana利用者y) < 0 Then
                        Return -1
                    ElseIf StrComp(kana利用者x, kana利用者y) > 0 Then
                        Return 1
                    End If
                Else
                    If StrComp(x.ファーストケア実績_開始終了時間, y.ファーストケア実績_開始終了時間) <> 0 Then
                        If StrComp(x.ファーストケア実績_開始終了時間, y.ファーストケア実績_開始終了時間) < 0 Then
                            Return -1
                        ElseIf StrComp(x.ファーストケア実績_開始終了時間, y.ファーストケア実績_開始終了時間) > 0 Then
                            Return 1
                        End If
                    Else
                        If StrComp(x.アサインPro訪問実績_開始終了時間, y.アサインPro訪問実績_開始終了時間) < 0 Then
                            Return -1
                        ElseIf StrComp(x.アサインPro訪問実績_開始終了時間, y.アサインPro訪問実績_開始終了時間) > 0 Then
                            Return 1
                        End If
                    End If
                End If
            End If

            Return 0
        End Function
    End Class
    ''' <summary>
    ''' One grid row. Each public property name must equal a grid column name, and each must be a
    ''' String, because s_show一覧全データ_再表示 copies them by reflection. The service flags are fixed in
    ''' the constructor.
    ''' </summary>
    Public Class cアサインPro実績_訪問実績DataSet
        Public Property 利用者キー As String

        ''' <summary>
        ''' Read from the user cache on every access, so it follows changes to the cache.
        ''' </summary>
        Public ReadOnly Property 利用者名 As String
            Get
                Return mCashManager.Get利用者情報(利用者キー).simei
            End Get
        End Property
        Public Property 月日 As String
        ''' <summary>
        ''' Gives "HH:mm-HH:mm" when both local times exist and an empty string otherwise. Example:
        ''' 09:00 and 10:00 give 09:00-10:00. The comparer and Is実績差分有り compare this text.
        ''' </summary>
        Public ReadOnly Property ファーストケア実績_開始終了時間 As String

            Get
                Dim ret As Integer
                If 開始時間_実績.Equals("") OrElse 終了時間_実績.Equals("") Then
                    ret = 0
                Else
                    ret = 1
                End If
                Return IIf(ret <> 0, String.Format("{0}-{1}", 開始時間_実績, 終了時間_実績), "").ToString
            End Get

        End Property
        Public Property ファーストケア実績_サービス種類 As String
        Public Property ファーストケア実績_サービスコード As String
        Public Property ファーストケア実績_介護保険サービス名称 As String
        Public ReadOnly Property アサインPro訪問実績_開始終了時間 As String

            Get
                Dim ret As Integer
                If 開始時間_訪問実績.Equals("") OrElse 終了時間_訪問実績.Equals("") Then
                    ret = 0
                Else
                    ret = 1
                End If
                Return IIf(ret <> 0, String.Format("{0}-{1}", 開始時間_訪問実績, 終了時間_訪問実績), "").ToString
            End Get

        End Property

        Public ReadOnly Property アサインPro訪問予定_開始終了時間 As String

            Get
                Dim ret As Integer
                If 開始時間_訪問予定.Equals("") OrElse 終了時間_訪問予定.Equals("") Then
                    ret = 0
                Else
                    ret = 1
                End If
                Return IIf(ret <> 0, String.Format("{0}-{1}", 開始時間_訪問予定, 終了時間_訪問予定), "").ToString
            End Get

        End Property
        Public Property アサインPro訪問実績_サービス種類 As String
        Public Property アサインPro訪問実績_サービスコード As String
        ''' <summary>
        ''' Shows 有 or 無 from Is実績差分有り. The filter and the row colour use the Boolean itself.
        ''' </summary>
        Public ReadOnly Property 実績差分 As String
            Get
                Dim ret As String = "無"
                If Me.Is実績差分有り Then
                    ret = "有"
                End If
                Return ret
            End Get
        End Property

        Public Property 実績更新キー As String
        Public Property サービス開始日時 As String
        Public Property サービス終了日時 As String

        Public Property メイン更新キー As String
        Public Property 予定外追加フラグ As String
        Public Property ファーストケア実績_確認 As String
        Public Property アサインPro訪問実績_担当職員1 As String
        Public Property アサインPro訪問実績_担当職員2 As String
        Public Property アサインPro訪問実績_担当職員3 As String
        Public Property アサインPro訪問実績_担当職員4 As String
        Public Property 担当者ID1 As String
        Public Property 担当者ID2 As String
        Public Property 担当者ID3 As String
        Public Property 担当者ID4 As String
        Public Property AP_更新キー As String

        Private _Is訪問介護 As Boolean = False
        Private _is訪問看護 As Boolean = False
        Private _is保険外 As Boolean = False
        Private 氏名_カナ As String
        Private 開始月日 As Integer

        Private 開始時間_実績 As String
        Private 終了時間_実績 As String
        Private 開始時間_訪問実績 As String
        Private 終了時間_訪問実績 As String
        Private 開始時間_訪問予定 As String
        Private 終了時間_訪問予定 As String

        Public ツールチップ_利用者名 As String
        ''' <summary>
        ''' Codes that mark a row as care or nursing when either side's two-character type matches
        ''' one of them.
        ''' </summary>
        Private listサービス種類_訪問介護 As New List(Of String) From {"11", "61", "A1", "A2", "A3", "A4"}
        Private listサービス種類_訪問看護 As New List(Of String) From {"13", "63", "医療"}

        Public Function Is訪問介護() As Boolean
            Return _Is訪問介護
        End Function
        Public Function Is訪問看護() As Boolean
            Return _is訪問看護
        End Function
        Public Function Is保険外() As Boolean
            Return _is保険外
        End Function

        Public Function Get氏名_カナ() As String
            Return mCashManager.Get利用者情報(利用者キー).simeiKana
        End Function

        Public Function Get開始月日() As Integer
            Return 開始月日
        End Function
        Public Function Get開始時間_実績() As String
            Return 開始時間_実績

        End Function
        Public Function Get終了時間_実績() As String
            Return 終了時間_実績
        End Function
        Public Function Get開始時間_訪問実績() As String
            Return 開始時間_訪問実績

        End Function
        Public Function Get終了時間_訪問実績() As String
            Return 終了時間_訪問実績
        End Function

        Public Function Get開始時間_訪問予定() As String
            Return 開始時間_訪問予定
        End Function
        Public Function Get終了時間_訪問予定() As String
            Return 終了時間_訪問予定
        End Function
        ''' <summary>
        ''' A difference is any mismatch of the two start–end texts. Two missing sides count as
        ''' equal, and a missing side against a present one counts as a difference.
        ''' </summary>
        Public Function Is実績差分有り() As Boolean

            Return Not Me.ファーストケア実績_開始終了時間.Equals(Me.アサインPro訪問実績_開始終了時間)

        End Function
        Public Function Is利用者_有効() As Boolean
            Return mCashManager.Get利用者情報(利用者キー).IsYuko
        End Function
        ''' <summary>
        ''' Whether a side is missing is judged by its start time alone.
        ''' </summary>
        Public Function IsFC実績無し() As Boolean
            Return String.IsNullOrEmpty(Me.開始時間_実績)
        End Function

        Public Function IsAS実績無し() As Boolean
            Return String.IsNullOrEmpty(Me.開始時間_訪問実績)
        End Function

        ''' <summary>
        ''' Callers pass every argument by position, so the parameter order is part of the contract
        ''' with union_実績_訪問実績. i対象年月日 is the screen's target date, and it decides which insurance
        ''' record the tooltip uses and which non-insurance service table is read.
        ''' </summary>
        Public Sub New(Optional ByVal 更新key As String = "",
                       Optional ByVal 利用者key As String = "",
                       Optional ByVal MDD As String = "",
                       Optional ByVal start_MD As Integer = 0,
                       Optional ByVal startDate As String = "",
                       Optional ByVal endDate As String = "",
                       Optional ByVal j_startTime As String = "",
                       Optional ByVal j_endTime As String = "",
                       Optional ByVal j_service As String = "",
                       Optional ByVal j_serviceCode As String = "",
                       Optional ByVal j_serviceName As String = "",
                       Optional ByVal h_startTime As String = "",
                       Optional ByVal h_endTime As String = "",
                       Optional ByVal h_service As String = "",
                       Optional ByVal h_serviceCode As String = "",
                       Optional ByVal main更新key As String = "",
                       Optional ByVal flag予定外 As String = "",
                       Optional ByVal h_otherCode As String = "",
                       Optional ByVal h_担当職員1 As String = "",
                       Optional ByVal h_担当職員2 As String = "",
                       Optional ByVal h_担当職員3 As String = "",
                       Optional ByVal h_担当職員4 As String = "",
                       Optional ByVal h_担当者ID1 As String = "",
                       Optional ByVal h_担当者ID2 As String = "",
                       Optional ByVal h_担当者ID3 As String = "",
                       Optional ByVal h_担当者ID4 As String = "",
                       Optional ByVal i対象年月日 As DateTime = Nothing,
                       Optional ByVal h_責任者の確認 As String = "",
                       Optional ByVal h_更新キー As String = "",
                       Optional ByVal h_planStartTime As String = "",
                       Optional ByVal h_planEndTime As String = "")

            実績更新キー = 更新key
            利用者キー = 利用者key
            サービス開始日時 = startDate
            サービス終了日時 = endDate
            月日 = MDD
            開始月日 = start_MD
            メイン更新キー = main更新key
            予定外追加フラグ = flag予定外

            開始時間_実績 = j_startTime
            終了時間_実績 = j_endTime
            開始時間_訪問実績 = h_startTime
            終了時間_訪問実績 = h_endTime
            開始時間_訪問予定 = h_planStartTime
            終了時間_訪問予定 = h_planEndTime

            ' Only the first two characters of a type are kept, and a shorter value becomes empty.
            ' 医療 keeps both characters, while a single 3 becomes empty.
            If j_service.Length < 2 Then
                ファーストケア実績_サービス種類 = ""
            Else
                ファーストケア実績_サービス種類 = j_service.Substring(0, 2)
            End If

            ファーストケア実績_サービスコード = j_serviceCode
            ファーストケア実績_介護保険サービス名称 = j_serviceName

            If h_service.Length < 2 Then
                アサインPro訪問実績_サービス種類 = ""
            Else
                アサインPro訪問実績_サービス種類 = h_service.Substring(0, 2)
            End If
            アサインPro訪問実績_サービスコード = h_serviceCode

            '介護・医療対象のサービス種類が含まれるか確認する
            Set対象サービス(h_otherCode, i対象年月日)
            アサインPro訪問実績_担当職員1 = h_担当職員1
            アサインPro訪問実績_担当職員2 = h_担当職員2
            アサインPro訪問実績_担当職員3 = h_担当職員3
            アサインPro訪問実績_担当職員4 = h_担当職員4

            担当者ID1 = h_担当者ID1
            担当者ID2 = h_担当者ID2
            担当者ID3 = h_担当者ID3
            担当者ID4 = h_担当者ID4


            ファーストケア実績_確認 = h_責任者の確認
            AP_更新キー = h_更新キー

            ツールチップ_利用者名 = Setツールチップ_利用者名(i対象年月日)


        End Sub

        ''' <summary>
        ''' Builds the user-name tooltip: name and care level, phone numbers, care-support office
        ''' and care manager, and the doctor. The office is looked up as kind 43, and again as kind
        ''' 46 for a 予防 user when that finds nothing. When the office is not an outside one, the
        ''' care manager is replaced with the user's own staff member and a mobile number.
        ''' </summary>
        Private Function Setツールチップ_利用者名(ByVal i対象年月日 As DateTime) As String
            Dim cash利用者 As cCashRiyosya = mCashManager.Get利用者情報(利用者キー)
            Dim cashHokensyo As cCashHokensyo = cash利用者.GetHokensyoInf(i対象年月日, True, "")
            '-- ツールチップ_居宅介護支援事業所名 生成。
            Dim ツールチップ_居宅介護支援事業所 As String = ""
            Dim ツールチップ_居宅介護支援事業所名 As String = ""
            Dim ツールチップ_担当者 As String = ""
            Dim wk1 As String = ""
            Dim wk2 As String = ""
            mCashManager.Get_サービス事業所情報_JigyosyoNo(43, cashHokensyo.SiteiJigyosyoNo43_Jno, ツールチップ_居宅介護支援事業所, ツールチップ_居宅介護支援事業所名, False, wk1, wk2, True)
            If ("" = ツールチップ_居宅介護支援事業所) AndAlso (cashHokensyo.IsYobo) Then
                wk2 = ""
                wk1 = ""
                mCashManager.Get_サービス事業所情報_JigyosyoNo(46, cashHokensyo.SiteiJigyosyoNo43_Jno, ツールチップ_居宅介護支援事業所, ツールチップ_居宅介護支援事業所名, False, wk2, wk1, True)
            End If
            ツールチップ_担当者 = cashHokensyo.SiteiJigyosyoNo43_Tanto
            If Not cashHokensyo.IsTajigyosyo Then
                Dim data担当者 As cデータ_ログイン = mCashManager.Get職員情報(cash利用者.TantosyaId)
                ツールチップ_担当者 = data担当者.Sei & " " & data担当者.Mei & " " & "携帯TEL：" & data担当者.KeitaiTel
            End If


            ' A missing landline falls back to the mobile number, for the user and for the first
            ' contact alike.
            Dim strお電話番号 As String = cash利用者.TEL
            If "" = strお電話番号 Then
                strお電話番号 = cash利用者.TEL_keitai
            End If
            Dim str連絡先お電話番号 As String = cash利用者.Renraku1_TEL
            If "" = str連絡先お電話番号 Then
                str連絡先お電話番号 = cash利用者.Renraku1_TEL_Keitai
            End If

            Return "" &
                     cash利用者.simei & "【" & cashHokensyo.Yokaigodo & "】" & vbCr &
                     "利用者TEL：" & strお電話番号 & " <" & cash利用者.Renraku1_Kankei & ">連絡先TEL：" & str連絡先お電話番号 & vbCr &
                     "居宅介護支援事業所名：" & cashHokensyo.SiteiJigyosyoNo43_Jno & " " & ツールチップ_居宅介護支援事業所名 &
                     " 担当ケアマネ：" & ツールチップ_担当者 & vbCr &
                     "主治医 氏名：" & cash利用者.Syujii_Simei & " TEL：" & cash利用者.Syujii_TEL & ""
        End Function
        ''' <summary>
        ''' Sets the service flags. An external 99 row with a non-empty other code becomes 保険外, plus
        ''' care for code 11 or nursing for 13. Otherwise a care code on either side wins, then a
        ''' nursing code. Failing both, the non-insurance service setting for the code is read,
        ''' preferring the local code, and its first two characters give care for 11 or nursing for
        ''' 13 or 03, each also 保険外. Example: local 11 gives care only.
        ''' </summary>
        Private Sub Set対象サービス(ByVal 保険外サービスコード As String, ByVal i対象年月日 As DateTime)
            If アサインPro訪問実績_サービス種類.Equals("99") AndAlso Not 保険外サービスコード.Equals("") Then
                _is保険外 = True

                If 保険外サービスコード.Equals("11") Then
                    _Is訪問介護 = True
                ElseIf 保険外サービスコード.Equals("13") Then
                    _is訪問看護 = True
                End If
            Else

                For Each CustomAttackKensaku As String In listサービス種類_訪問介護
                    If ファーストケア実績_サービス種類.Equals(CustomAttackKensaku) OrElse アサインPro訪問実績_サービス種類.Equals(CustomAttackKensaku) Then
                        _Is訪問介護 = True
                        Exit Sub
                    End If
                Next
                For Each CustomAttackKensaku As String In listサービス種類_訪問看護
                    If ファーストケア実績_サービス種類.Equals(CustomAttackKensaku) OrElse アサインPro訪問実績_サービス種類.Equals(CustomAttackKensaku) Then
                        _is訪問看護 = True
                        Exit Sub
                    End If
                Next

                Dim datav As cデータ_登録_保険外サービスBase = Nothing
                Dim サービスコード As String

                If ファーストケア実績_サービスコード Is Nothing OrElse ファーストケア実績_サービスコード.Equals("") Then
                    サービスコード = アサインPro訪問実績_サービスコード
                Else
                    サービスコード = ファーストケア実績_サービスコード
                End If

                ' Months from 201910 onward read the non-insurance service setting from the
                ' _201910 lookup, and earlier months from the plain one.
                If d日付関係.西暦YM_Int(i対象年月日) < 201910 Then
                    datav = mCashManager.Get保険外サービス情報(サービスコード)
                Else
                    datav = mCashManager.Get保険外サービス情報_201910(サービスコード)
                End If

                If String.IsNullOrEmpty(datav.保険外単独専用_サービス種類) Then

                ElseIf Mid(datav.保険外単独専用_サービス種類, 1, 2).Equals("11") Then
                    _Is訪問介護 = True
                    _is保険外 = True
                ElseIf Mid(datav.保険外単独専用_サービス種類, 1, 2).Equals("13") Then
                    _is訪問看護 = True
                    _is保険外 = True

                ElseIf Mid(datav.保険外単独専用_サービス種類, 1, 2).Equals("03") Then
                    _is訪問看護 = True
                    _is保険外 = True
                End If
            End If

        End Sub

    End Class

    ''' <summary>
    ''' One local record as read by 実績データ作成. The constructor copies the fields, and the service code
    ''' can be recalculated when the key appears in the month list of its own billing object.
    ''' </summary>
    Public Class cデータ_実績only

        Public Property 利用者キー As String
        Public Property 開始月日 As Integer
        Public Property 月日 As String
        Public Property 開始日時 As String
        Public Property 終了日時 As String
        Public Property 開始時間 As String
        Public Property 終了時間 As String
        Public Property サービス種類 As String
        Public Property サービスコード As String
        Public Property サービス名称 As String
        Public Property 更新キー As String
        Public Property メイン更新キー As String

        Private m請求計算情報 As c請求_利用者情報 = New c請求_利用者情報(en.請求計算方式.利用提供票別表_方式)

        Sub New(ByVal FK_利用者 As String, ByVal 開始月日 As Integer, ByVal 月日 As String, ByVal 開始日時 As String, ByVal 終了日時 As String, ByVal 開始時間 As String, ByVal 終了時間 As String, ByVal サービス種類 As String, ByVal サービスコード As String, ByVal サービス名称 As String, ByVal 更新キー As String, ByVal メイン更新キー As String)
            利用者キー = FK_利用者
            Me.開始月日 = 開始月日
            Me.月日 = 月日
            Me.開始日時 = 開始日時
            Me.終了日時 = 終了日時
            Me.開始時間 = 開始時間
            Me.終了時間 = 終了時間
            Me.サービス種類 = サービス種類

            Dim data0 As c月間DB_データ = Nothing
            For Each c0 As c月間DB_データ In m請求計算情報.DB月間実績_リスト
                If c0.更新キー = 更新キー Then
                    data0 = c0
                    Exit For
                End If
            Next

            ' When the record is found, the month record is reloaded by query and the service code
            ' recalculated against it. Otherwise the code from the query is kept.
            If data0 IsNot Nothing Then
                Dim adoObj As cAdo = AdoObj_Upd
                Dim strSql As String = ""
                Dim strWhere As String = ""
                Dim strOrder As String = ""


                If Not FK_利用者.Equals("") Then
                    strWhere = "And  P.[FK_利用者] = '" & Replace(FK_利用者, "'", "''") & "'"
                End If
                strOrder = "And M.[実績_対象年月] = '" & 開始月日 & "' And M.[実績_状態] <> '試算'"
                strSql = _
                String.Format("Select * {6} From [{0}] P Left Join [{1}] M On M.[レコード削除情報] Is Null " & _
                              " And M.[{2}] = P.[{3}] {4} {5}", "T_実績管理_居宅_月間",
                              "T_実績管理_月単位情報", "PK_実績_メイン", "FK_実績_メイン",
                              mAdo.AdoMakeSqlWhere("P", True), strOrder & strWhere, "")
                adoObj.GetRs(strSql)

                Dim 月単位情報_実績 As New c請求_月単位情報(data0.FK_利用者, 開始月日)
                月単位情報_実績.LoadData_Ado(adoObj, FCLib.en.プランまたは実績.実績)

                data0.Setサービスコード再計算(月単位情報_実績, mCashManager.Get利用者情報(data0.FK_利用者))
                Me.サービスコード = data0.対象_サービスコード

            Else

                Me.サービスコード = サービスコード
            End If

            Me.サービス名称 = サービス名称
            Me.更新キー = 更新キー
            Me.メイン更新キー = メイン更新キー
        End Sub

    End Class
    ''' <summary>
    ''' Orders medical monthly rows by start date-time text and then by service type. Nothing sorts
    ''' before any row.
    ''' </summary>
    Private Class cソート_医療_月間_値比較 : Implements System.Collections.Generic.IComparer(Of c医療_月間DB_データ)

        Public Function Compare(ByVal o1 As c医療_月間DB_データ, ByVal o2 As c医療_月間DB_データ) As Integer Implements System.Collections.Generic.IComparer(Of c医療_月間DB_データ).Compare
            If o1 Is Nothing Then
                If o2 Is Nothing Then Return 0 Else Return -1
            Else
                If o2 Is Nothing Then
                    If o1 Is Nothing Then Return 0 Else Return 1
                End If
            End If
            Dim v1 As String = fc.d日付関係.西暦YMDHMS(o1.サービス開始日時) & "." & o1.対象_サービス種類
            Dim v2 As String = fc.d日付関係.西暦YMDHMS(o2.サービス開始日時) & "." & o2.対象_サービス種類
            If v1 > v2 Then Return 1
            If v1 = v2 Then Return 0
            Return -1
        End Function

    End Class
    Private Enum en画面ID As Integer
        日付別設定_対象日
        利用者別設定_基準年月
    End Enum

    ''' <summary>
    ''' Header control that can paint a column-specific background and a two-tier caption grouped
    ''' with its neighbours. OnPaintBackground is left empty, so OnPaint alone paints the whole
    ''' area.
    ''' </summary>
    Public Class cView列ヘッダ_アサインPro実績用
        Inherits cView列ヘッダ
        Public Sub New(ByVal width As Integer, ByVal height As Integer, ByVal headerText As String, Optional ByVal 優先表示するHeader名 As String = Nothing,
                          Optional ByVal text表示位置 As DataGridViewContentAlignment = DataGridViewContentAlignment.MiddleCenter, Optional ByVal f_showセル表示 As cView列ヘッダ.f_showセル_Sub = Nothing,
                          Optional ByVal is表示列 As Boolean = True, Optional ByVal 背景色 As Color = Nothing)
            MyBase.New(width, height, headerText, 優先表示するHeader名, text表示位置, f_showセル表示, is表示列)
            Me.myColor = 背景色

        End Sub

        Public Property myColor As Color

        Protected Overrides Sub OnPaintBackground(pevent As PaintEventArgs)
        End Sub

        Protected Overrides Sub OnPaint(pe As PaintEventArgs)

            Dim col背景 As Color = Run.Get背景色と枠色(Run.MajorNo)
            Dim col枠 As Color = Color.FromArgb(&H88, &H88, &H88)
            Dim col文字 As Color = Color.Black
            ' An unset colour equals Nothing, so those headers fall back to the background colour
            ' from Run.Get背景色と枠色.
            If Me.myColor <> Nothing Then
                col背景 = Me.myColor
            End If
            gDraw四角形塗りつぶし(pe.Graphics, 0, 0, Me.Width, Me.Height, col背景)
            ' The last frozen header gets an extra line just inside its right edge, marking where
            ' the frozen area ends.
            If Me.Equals(_pView列ヘッダ_リスト(_p固定列ヘッダ_最終Index)) Then
                gDraw直線(pe.Graphics, Me.Width - 2, 0, Me.Width - 2, Me.Height - 1, col枠)
            End If

            If "" = Me.HeaderText_上段 Then

                '枠(右)
                gDraw直線(pe.Graphics, Me.Width - 1, 0, Me.Width - 1, Me.Height - 1, col枠)

                ' 下段文字
                gDraw文字列(pe.Graphics, 0, 0, Me.Width, Me.Height, Me.HeaderText, col文字)
            Else
                ' Two-tier mode. Headers that are shown, side by side, and share the same upper
                ' text form a group. Each one draws the shared upper text shifted left by the
                ' widths of the group members to its left and stretched over the whole group
                ' width, so the label appears once, centred across the group. Example: widths 92,
                ' 83 and 105 give the middle header x −92 and width 280.
                Dim iUi表示列_最終Index As Integer = 0
                For iUi表示列_最終Index = _pView列ヘッダ_リスト.Count - 1 To 0 Step -1
                    If _pView列ヘッダ_リスト(iUi表示列_最終Index).Is表示列 Then Exit For
                Next


                Dim i As Integer = 0
                For i = 0 To _pView列ヘッダ_リスト.Count - 1
                    If Me.Equals(_pView列ヘッダ_リスト(i)) Then
                        Dim iUi先頭からのx座標 As Integer = 0
                        Dim iUi横幅 As Integer = 0
                        For iUi左 As Integer = (i - 1) To 0 Step -1
                            If _pView列ヘッダ_リスト(iUi左).Is表示列 = False Then Continue For
                            If Not _pView列ヘッダ_リスト(iUi左).HeaderText_上段 = _pView列ヘッダ_リスト(i).HeaderText_上段 Then
                                Exit For
                            End If
                            iUi先頭からのx座標 -= _pView列ヘッダ_リスト(iUi左).Width
                            iUi横幅 += _pView列ヘッダ_リスト(iUi左).Width
                        Next


                        Dim is最後か As Boolean = False
                        For iUi右 As Integer = i To iUi表示列_最終Index
                            If i = iUi表示列_最終Index Then is最後か = True
                            If _pView列ヘッダ_リスト(iUi右).Is表示列 = False Then
                                Continue For
                            End If
                            If Not _pView列ヘッダ_リスト(iUi右).HeaderText_上段 = _pView列ヘッダ_リスト(i).HeaderText_上段 Then
                                For iUi右ひとつ前 As Integer = iUi右 - 1 To i Step -1
                                    If _pView列ヘッダ_リスト(iUi右ひとつ前).Is表示列 = False Then Continue For
                                    ' The right border runs the full height only on a group's last
                                    ' header. Others start it at mid-height so the upper label is
                                    ' not cut by dividers.
                                    If i = iUi右ひとつ前 Then is最後か = True
                                    Exit For
                                Next
                                Exit For
                            End If
                            iUi横幅 += _pView列ヘッダ_リスト(iUi右).Width
                        Next iUi右

                        Dim h = CInt(Me.Height / 2)

                        gDraw文字列(pe.Graphics, iUi先頭からのx座標, 2, iUi横幅, h, Me.HeaderText_上段, col文字)
                        '枠(下)
                        gDraw直線(pe.Graphics, 0, h, Me.Width - 1, h, col枠)

                        ' 下段文字
                        gDraw文字列(pe.Graphics, 0, h, Me.Width - 1, h, Me.HeaderText, col文字)
                        '枠(右)
                        gDraw直線(pe.Graphics, Me.Width - 1, CInt(IIf(is最後か, 0, h)), Me.Width - 1, Me.Height - 1, col枠)
                    End If
                Next
            End If
        End Sub

        ''' <summary>
        ''' Draws text inside the given rectangle using the measured text size. Example: text 40 px
        ''' wide, centred in a 92 px header, is drawn at left + 26.
        ''' </summary>
        Private Sub gDraw文字列(ByVal g As Graphics, ByVal left As Integer, ByVal top As Integer, ByVal width As Integer, ByVal height As Integer,
                        ByVal text As String, ByVal textColor As Color,
                        Optional ByVal alignment As DataGridViewContentAlignment = DataGridViewContentAlignment.MiddleCenter,
                        Optional ByVal fontName As String = "ＭＳ ゴシック",
                        Optional ByVal fontSize As Integer = 9)
            Dim 位置 As Rectangle = New Rectangle(left, top, width, height)
            Using sb As SolidBrush = New SolidBrush(textColor)
                Using f As Font = New Font(fontName, fontSize, FontStyle.Regular)
                    Dim sf As SizeF = g.MeasureString(text, f)
                    Dim x As Integer = left
                    Dim y As Integer = top

                    If alignment = DataGridViewContentAlignment.TopCenter OrElse alignment = DataGridViewContentAlignment.MiddleCenter OrElse alignment = DataGridViewContentAlignment.BottomCenter Then
                        x = left + CInt((width - sf.Width) / 2)
                    ElseIf alignment = DataGridViewContentAlignment.TopRight OrElse alignment = DataGridViewContentAlignment.MiddleRight OrElse alignment = DataGridViewContentAlignment.BottomRight Then
                        x = left + CInt(width - sf.Width)
                    End If

                    If alignment = DataGridViewContentAlignment.MiddleLeft OrElse alignment = DataGridViewContentAlignment.MiddleCenter OrElse alignment = DataGridViewContentAlignment.MiddleRight Then
                        y = top + CInt((height - sf.Height) / 2)
                    ElseIf alignment = DataGridViewContentAlignment.BottomLeft OrElse alignment = DataGridViewContentAlignment.BottomCenter OrElse alignment = DataGridViewContentAlignment.BottomRight Then
                        y = top + CInt(height - sf.Height)
                    End If

                    g.DrawString(text, f, sb, x, y)
                End Using
            End Using
        End Sub

        Private Sub gDraw四角形塗りつぶし(ByVal g As Graphics, ByVal left As Integer, ByVal top As Integer, ByVal width As Integer, ByVal height As Integer,
                                ByVal backColor As Color)
            Dim 位置 As Rectangle = New Rectangle(left, top, width, height)
            Using sb As SolidBrush = New SolidBrush(backColor)
                g.FillRectangle(sb, 位置)
            End Using
        End Sub

        Private Sub gDraw直線(ByVal g As Graphics, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer,
                              ByVal frameColor As Color)
            Dim 位置 As Rectangle = New Rectangle(x1, y1, x2, y2)
            Using sb As Pen = New Pen(frameColor)
                g.DrawLine(sb, New Point(x1, y1), New Point(x2, y2))
            End Using
        End Sub

    End Class

#End Region

End Class
