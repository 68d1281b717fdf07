Imports FCLib

''' <summary>
''' Base of the record screens (経過記録, 日常業務 報告連絡, FAX 連絡票): the rows of one record table
''' (mData.詳細行リスト, loaded by InvokeLoadData) are shown page by page in a fixed set of row controls
''' (表示行数 rows made by 行Init in 画面_Pnl追加行). 行データリスト is every loaded row,
''' 行データ検索後リスト the rows the month choice (画面_cmb対象年月) lets through; 表示開始行数 is the
''' index in it of the first row on the page. Edits in a row go back into its data (行Screen2Data,
''' which marks the data IsUpdate) before the page, the order or the filter changes, and on save,
''' when ClsSaveData writes the marked rows.
''' </summary>
Public MustInherit Class Abstract画面_記録系クラス
    Inherits c画面_基本

#Region "画面（各画面で実装）"
    Public MustOverride ReadOnly Property 画面_クライアントForm() As Form
    Public MustOverride ReadOnly Property DB_TBL_NAME() As String
    Public MustOverride ReadOnly Property mData() As cデータ_記録系クラス_基本
    Public MustOverride ReadOnly Property 画面_My検索パネル() As My記録系_検索パネル
    ''' <summary>The panel holding the row controls (and nothing else).</summary>
    Public MustOverride ReadOnly Property 画面_Pnl追加行() As Panel
    ''' <summary>The scrolling panel around 画面_Pnl追加行.</summary>
    Public MustOverride ReadOnly Property 画面_Pnl追加行ベース() As Panel
    Public MustOverride ReadOnly Property 画面_btn先頭() As Button
    Public MustOverride ReadOnly Property 画面_btn前ページ表示() As Button
    Public MustOverride ReadOnly Property 画面_btn次ページ表示() As Button
    Public MustOverride ReadOnly Property 画面_btn末尾() As Button
    Public MustOverride ReadOnly Property 画面_lbl現在表示件数() As Label
    Public MustOverride ReadOnly Property 画面_rb昇順() As RadioButton
    Public MustOverride ReadOnly Property 画面_rb降順() As RadioButton
    Public MustOverride ReadOnly Property 画面_rb番号順() As RadioButton
    Public MustOverride ReadOnly Property 画面_lbl登録件数() As Label
    Public MustOverride ReadOnly Property 画面_btn行追加() As Button
    Public MustOverride ReadOnly Property 画面_btn行削除() As Button
    Public MustOverride ReadOnly Property 画面_btn上移動() As Button
    Public MustOverride ReadOnly Property 画面_btn下移動() As Button

    ''' <summary>Screens without a client panel return Nothing (the default).</summary>
    Public Overridable ReadOnly Property 画面_利用者パネル() As My利用者パネル
        Get
            Return Nothing
        End Get
    End Property
    ''' <summary>Screens without the (debug) show-all box keep a control that is not on the form.</summary>
    Public Overridable ReadOnly Property 画面_chk全表示() As CheckBox
        Get
            If mDummy全表示 Is Nothing Then mDummy全表示 = New CheckBox
            Return mDummy全表示
        End Get
    End Property
    Private mDummy全表示 As CheckBox
    ''' <summary>Screens without the month choice keep a control that is not on the form.</summary>
    Public Overridable ReadOnly Property 画面_cmb対象年月() As ComboBox
        Get
            If mDummy対象年月 Is Nothing Then mDummy対象年月 = New ComboBox
            Return mDummy対象年月
        End Get
    End Property
    Private mDummy対象年月 As ComboBox

    Public MustOverride Function ClsSaveData() As Boolean
    Protected MustOverride Sub Create印刷処理クラスインスタンス()
    Protected MustOverride ReadOnly Property 印刷処理クラス() As I印刷_計画書系_基本
#End Region

#Region "状態"
    ''' <summary>Number of row controls (rows per page).</summary>
    Public 表示行数 As Integer = 10
    ''' <summary>Index in 行データ検索後リスト of the first row on the page.</summary>
    Public 表示開始行数 As Integer = 0
    ''' <summary>Scroll position of the row panel, kept while the page is redrawn.</summary>
    Public 表示開始桁 As Integer = 0
    ''' <summary>The day a screen works on (報告連絡: the rows of that day).</summary>
    Public 対象年月日 As Date
    ''' <summary>Earliest month offered by 画面_cmb対象年月 (和暦YMD text); empty: ten years back.</summary>
    Public cmb対象年月開始月 As String = ""
    ''' <summary>Which progress record the screen is (0 residence, 1 care-support, 2 provided service).</summary>
    Protected m経過記録モード As Integer
    ''' <summary>The selected row control, or Nothing.</summary>
    Public _選択行 As My記録系_行_基本
    Public aHistoryComboItemsManager As HistoryComboItemsManager

    ''' <summary>The rows the filter lets through, in display order.</summary>
    Public 行データ検索後リスト As New List(Of c記録系_基本)

    ''' <summary>Every loaded row (the data's own list, so rows added here are saved with it).</summary>
    Public ReadOnly Property 行データリスト() As List(Of c記録系_基本)
        Get
            If mData.詳細行リスト Is Nothing Then mData.詳細行リスト = New List(Of c記録系_基本)
            Return mData.詳細行リスト
        End Get
    End Property

    ''' <summary>The row controls in the order they were made.</summary>
    Private m行コントロール As New List(Of My記録系_行_基本)
#End Region

#Region "c画面_基本"
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function
    Public Overrides Function Getフォーム_クライアント() As Form
        Return 画面_クライアントForm
    End Function
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        Return True
    End Function
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function
#End Region

#Region "初期化"
    ''' <summary>
    ''' Fills the month choice: an entry for every month (key "") and the months from
    ''' cmb対象年月開始月 up to this month, newest first.
    ''' </summary>
    Public Overridable Sub Init画面Cntrls()
        Dim 開始月 As Date
        If cmb対象年月開始月 = "" Then
            開始月 = Today.AddYears(-10)
        Else
            開始月 = DateJp.CDate(cmb対象年月開始月)
        End If
        開始月 = New Date(開始月.Year, 開始月.Month, 1)
        With 画面_cmb対象年月
            .DropDownStyle = ComboBoxStyle.DropDownList
            .Items.Clear()
            .Items.Add(New cComboData("全期間", ""))
            Dim m As Date = New Date(Today.Year, Today.Month, 1)
            While m >= 開始月
                .Items.Add(New cComboData(fc.d日付関係.和暦YM(m), m.ToString("yyyy/MM")))
                m = m.AddMonths(-1)
            End While
            .SelectedIndex = 0
        End With
        画面_lbl現在表示件数.Text = ""
        画面_lbl登録件数.Text = ""
    End Sub

    Public Overridable Sub AddHandler_Sub()
        AddHandler 画面_btn先頭.Click, AddressOf btn先頭Click
        AddHandler 画面_btn前ページ表示.Click, AddressOf btn前ページ表示Click
        AddHandler 画面_btn次ページ表示.Click, AddressOf btn次ページ表示Click
        AddHandler 画面_btn末尾.Click, AddressOf btn末尾Click
        AddHandler 画面_rb昇順.Click, AddressOf rb昇順_Click
        AddHandler 画面_rb降順.Click, AddressOf rb降順_Click
        AddHandler 画面_rb番号順.Click, AddressOf rb番号順_Click
        AddHandler 画面_btn行追加.Click, AddressOf btn行追加Click
        AddHandler 画面_btn行削除.Click, AddressOf btn行削除Click
        AddHandler 画面_cmb対象年月.SelectionChangeCommitted, AddressOf cmb対象年月Changed
        AddHandler 画面_chk全表示.CheckedChanged, AddressOf cmb対象年月Changed
    End Sub

    ''' <summary>
    ''' Makes row control number n (0-based) of the page: stacked under the previous one in
    ''' 画面_Pnl追加行, its lists filled and its clicks and edits reported to the screen.
    ''' </summary>
    Public Sub 行Init(ByVal gyo As My記録系_行_基本, ByVal n As Integer)
        gyo.CtlNo = n
        gyo.Left = 0
        gyo.Top = n * gyo.Height
        gyo.Width = Math.Max(gyo.Width, 画面_Pnl追加行.ClientSize.Width)
        gyo.Visible = False
        gyo.InitControls()
        gyo.AddHandler_Sub()
        AddHandler gyo.Click, Sub(sender As Object, e As EventArgs) 行選択(gyo)
        AddHandler gyo.TextChanged, AddressOf 行TextChanged
        画面_Pnl追加行.Controls.Add(gyo)
        画面_Pnl追加行.Height = gyo.Top + gyo.Height
        m行コントロール.Add(gyo)
    End Sub

    Private Sub 行TextChanged(sender As Object, e As EventArgs)
        If IsData2Screen処理中 Then Exit Sub
        IsUpdate = True
    End Sub

    ''' <summary>Called after a new row has been added and selected (sets its defaults).</summary>
    Public Overridable Sub 行追加後init(ByVal i追加行 As My記録系_行_基本)
    End Sub
#End Region

#Region "開始と読込み"
    ''' <summary>
    ''' Loads the rows of the selected client, shows the first page and enables the screen.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        InvokeLoadData()
        If mData.削除行リスト Is Nothing Then mData.削除行リスト = New List(Of String)
        mBrivariaModule.m記録系_番号ソートフラグ = 画面_rb番号順.Checked
        表示開始行数 = 0
        表示開始桁 = 0
        My行選択解除()
        データ年月検索(True)
        InvokeEnabledControls(mData.ItemList, mFirstCare_共通情報.Selected利用者Key <> "")
        bcShow利用者パネル(mFirstCare_共通情報.Selected利用者Key)
        IsUpdate = False
    End Sub

    ''' <summary>
    ''' Clears the lists before a screen loads its rows (the screens call this first, then LoadInf).
    ''' </summary>
    Public Overridable Sub InvokeLoadData()
        mData.削除行リスト = New List(Of String)
        行データ検索後リスト.Clear()
    End Sub

    Public Overrides Sub bcShow利用者パネル(PK_Key As String)
        If 画面_利用者パネル Is Nothing OrElse PK_Key = "" Then Exit Sub
        Set利用者パネル情報(画面_利用者パネル, mCashManager.Get利用者情報(PK_Key), Date.MinValue)
    End Sub

    ''' <summary>Another client was chosen: its rows are loaded.</summary>
    Public Overrides Sub カテゴリ別共通リスト_Click(PK_Key As String)
        MyBase.カテゴリ別共通リスト_Click(PK_Key)
        Dim is選択あり As Boolean = (mFirstCare_共通情報.Selected利用者Key <> "")
        画面_rb昇順.Enabled = is選択あり
        画面_rb降順.Enabled = is選択あり
        画面_rb番号順.Enabled = is選択あり
        クライアントForm_Myプログラム開始()
    End Sub
#End Region

#Region "絞り込みと表示"
    ''' <summary>
    ''' Rebuilds 行データ検索後リスト from 行データリスト by the chosen month (every row when the
    ''' show-all box is checked or no month is chosen) and shows the page. Unless called on a client
    ''' change, the rows on screen are first written back to their data.
    ''' </summary>
    Public Overridable Sub データ年月検索(Optional ByVal 利用者Click時 As Boolean = False)
        If 利用者Click時 = False Then
            行Screen2Data()
        End If
        行データ検索後リスト.Clear()
        Dim 対象月 As String = ""
        Dim cd As cComboData = TryCast(画面_cmb対象年月.SelectedItem, cComboData)
        If cd IsNot Nothing AndAlso Not 画面_chk全表示.Checked Then 対象月 = cd.内部キー
        Dim decNumber As Integer = 1
        For Each d As c記録系_基本 In 行データリスト
            If 対象月 <> "" AndAlso d.年月日.ToString("yyyy/MM") <> 対象月 Then Continue For
            d._表示用番号 = decNumber
            decNumber += 1
            行データ検索後リスト.Add(d)
        Next
        Update状態Check()
        行Data2Screen()
    End Sub

    Private Sub cmb対象年月Changed(sender As Object, e As EventArgs)
        My行選択解除()
        表示開始行数 = 0
        データ年月検索(False)
    End Sub

    ''' <summary>
    ''' Keeps 表示開始行数 inside the list and sets the counters and the page buttons.
    ''' </summary>
    Public Sub Update状態Check()
        Dim cnt As Integer = 行データ検索後リスト.Count
        If 表示開始行数 >= cnt Then 表示開始行数 = Math.Max(0, ((cnt - 1) \ 表示行数) * 表示行数)
        If 表示開始行数 < 0 Then 表示開始行数 = 0
        If cnt = 0 Then
            画面_lbl現在表示件数.Text = "0件"
        Else
            画面_lbl現在表示件数.Text = String.Format("{0}～{1}件目／{2}件", 表示開始行数 + 1, Math.Min(表示開始行数 + 表示行数, cnt), cnt)
        End If
        画面_lbl登録件数.Text = String.Format("登録件数 {0}件", 行データリスト.Count)
        画面_btn先頭.Enabled = (表示開始行数 > 0)
        画面_btn前ページ表示.Enabled = (表示開始行数 > 0)
        画面_btn次ページ表示.Enabled = (表示開始行数 + 表示行数 < cnt)
        画面_btn末尾.Enabled = (表示開始行数 + 表示行数 < cnt)
    End Sub

    ''' <summary>
    ''' Shows the page: row control i shows 行データ検索後リスト(表示開始行数 + i); controls past the
    ''' end are cleared and hidden.
    ''' </summary>
    Public Sub 行Data2Screen()
        Dim last As Boolean = IsData2Screen処理中
        Dim lastIsUpdate As Boolean = IsUpdate
        IsData2Screen処理中 = True
        Try
            For Each gyo As My記録系_行_基本 In m行コントロール
                Dim n As Integer = 表示開始行数 + gyo.CtlNo
                If n < 行データ検索後リスト.Count Then
                    Invoke行Data2Screen(n, gyo)
                    gyo.IsUpdate = 行データ検索後リスト(n).IsUpdate
                    gyo.Visible = True
                Else
                    gyo._ClearControls()
                    gyo.IsUpdate = False
                    gyo.Visible = False
                End If
                ' Only a change of selection is set, so the colour a screen gave the row stays.
                If gyo._Selected <> (gyo Is _選択行) Then gyo._Selected = (gyo Is _選択行)
            Next
            画面_Pnl追加行ベース.AutoScrollPosition = New Point(0, 表示開始桁)
        Finally
            IsData2Screen処理中 = last
        End Try
        IsUpdate = lastIsUpdate
    End Sub

    ''' <summary>
    ''' Shows row n of 行データ検索後リスト in the row control: the fields every record row has (date,
    ''' text, category, reporter, client and keys); a screen adds its own fields.
    ''' </summary>
    Public Overridable Sub Invoke行Data2Screen(ByVal n As Integer, ByVal GyoCtl As My記録系_行_基本)
        Dim d As c記録系_基本 = 行データ検索後リスト(n)
        With GyoCtl
            .行番号 = d.行番号
            .表示用番号 = d._表示用番号
            .FK_利用者 = d.FK_利用者
            ._更新キー = d.更新キー
            ._Seq番号 = d.Seq番号
            .画面_行番号lbl.Text = CStr(d._表示用番号)
            .画面_年月日._My日付 = d.年月日
            .画面_内容.Text = d.内容
            .画面_分類.ComboBox1.Text = fc.s文字関係.DecodeChar(d.分類, True)
            .画面_報告者名._Selected職員Key = d.報告者
            Dim i As Integer = -1
            For k As Integer = 0 To .画面_利用者名.Items.Count - 1
                Dim cd As cComboData = TryCast(.画面_利用者名.Items(k), cComboData)
                If cd IsNot Nothing AndAlso cd.内部キー = d.FK_利用者 AndAlso d.FK_利用者 <> "" Then
                    i = k
                    Exit For
                End If
            Next
            .画面_利用者名.SelectedIndex = i
        End With
    End Sub

    ''' <summary>
    ''' Writes every edited row on the page back into its data and marks that data for saving; the row
    ''' takes the data's key (a new sheet's row was cleared of it), which the print finds its record by.
    ''' </summary>
    Public Sub 行Screen2Data()
        For Each gyo As My記録系_行_基本 In m行コントロール
            If Not gyo.Visible OrElse Not gyo.IsUpdate Then Continue For
            Dim n As Integer = 表示開始行数 + gyo.CtlNo
            If n >= 行データ検索後リスト.Count Then Continue For
            Dim d As c記録系_基本 = 行データ検索後リスト(n)
            Invoke行Screen2Data(d, gyo)
            gyo._更新キー = d.更新キー
            d.IsUpdate = True
        Next
    End Sub

    ''' <summary>
    ''' Takes the common fields from the row control; only the controls the row really holds are
    ''' read, so fields a row does not show keep their value.
    ''' </summary>
    Public Overridable Sub Invoke行Screen2Data(ByRef GyoData As c記録系_基本, ByVal GyoCtl As My記録系_行_基本)
        With GyoCtl
            If .Contains(.画面_年月日) Then GyoData.年月日 = .画面_年月日._My日付
            If .Contains(.画面_内容) Then GyoData.内容 = .画面_内容.Text
            If .Contains(.画面_分類) Then GyoData.分類 = .画面_分類.ComboBox1.Text
            If .Contains(.画面_報告者名) Then GyoData.報告者 = .画面_報告者名._Selected職員Key
        End With
    End Sub
#End Region

#Region "ページ・並び順"
    Private Sub ページ移動(ByVal i開始行数 As Integer)
        行Screen2Data()
        My行選択解除()
        表示開始行数 = i開始行数
        表示開始桁 = 0
        Update状態Check()
        行Data2Screen()
    End Sub
    Public Overridable Sub btn先頭Click(sender As Object, e As EventArgs)
        ページ移動(0)
    End Sub
    Public Overridable Sub btn前ページ表示Click(sender As Object, e As EventArgs)
        ページ移動(Math.Max(0, 表示開始行数 - 表示行数))
    End Sub
    Public Overridable Sub btn次ページ表示Click(sender As Object, e As EventArgs)
        If 表示開始行数 + 表示行数 < 行データ検索後リスト.Count Then ページ移動(表示開始行数 + 表示行数)
    End Sub
    Public Overridable Sub btn末尾Click(sender As Object, e As EventArgs)
        ページ移動(Math.Max(0, ((行データ検索後リスト.Count - 1) \ 表示行数) * 表示行数))
    End Sub

    ''' <summary>Sorts every row by date and time (c記録系_基本.CompareTo), oldest first or newest first.</summary>
    Private Sub 並べ替え(ByVal is降順 As Boolean, ByVal is番号順 As Boolean)
        行Screen2Data()
        mBrivariaModule.m記録系_番号ソートフラグ = is番号順
        行データリスト.Sort()
        If is降順 Then 行データリスト.Reverse()
        My行選択解除()
        表示開始行数 = 0
        データ年月検索(True)
    End Sub
    Public Overridable Sub rb昇順_Click(sender As Object, e As EventArgs)
        並べ替え(False, False)
    End Sub
    Public Overridable Sub rb降順_Click(sender As Object, e As EventArgs)
        並べ替え(True, False)
    End Sub
    Public Overridable Sub rb番号順_Click(sender As Object, e As EventArgs)
        並べ替え(False, True)
    End Sub
#End Region

#Region "行の選択・追加・削除"
    Private Sub 行選択(ByVal gyo As My記録系_行_基本)
        For Each g As My記録系_行_基本 In m行コントロール
            If g IsNot gyo AndAlso g._Selected Then g._Selected = False
        Next
        If Not gyo._Selected Then gyo._Selected = True
        _選択行 = gyo
    End Sub

    Public Sub My行選択解除()
        For Each g As My記録系_行_基本 In m行コントロール
            If g._Selected Then g._Selected = False
        Next
        _選択行 = Nothing
    End Sub

    ''' <summary>
    ''' Adds a new record (today, or the screen's day; the selected client; the login user as
    ''' reporter) at the top in newest-first order, else at the end, shows its page and selects it.
    ''' </summary>
    Public Overridable Sub btn行追加Click(sender As Object, e As EventArgs)
        行Screen2Data()
        Dim d As New c記録系_基本
        d.更新キー = Guid.NewGuid().ToString()
        d.行番号 = -1
        d.IsUpdate = True
        d.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        If d.FK_利用者 <> "" Then d.姓名 = mCashManager.Get利用者情報(d.FK_利用者).simei
        d.年月日 = If(mAdo.isNullDate(対象年月日), fc.d日付関係.当日(False), 対象年月日)
        d.報告者 = PropRes.LoginUserId
        d.作成者 = PropRes.LoginUserId
        d.Seq番号 = 1
        For Each x As c記録系_基本 In 行データリスト
            If x.Seq番号 >= d.Seq番号 Then d.Seq番号 = x.Seq番号 + 1
        Next
        Dim is先頭 As Boolean = 画面_rb降順.Checked
        If is先頭 Then
            行データリスト.Insert(0, d)
            行データ検索後リスト.Insert(0, d)
        Else
            行データリスト.Add(d)
            行データ検索後リスト.Add(d)
        End If
        Dim k As Integer = 1
        For Each x As c記録系_基本 In 行データ検索後リスト
            x._表示用番号 = k
            k += 1
        Next
        Dim n As Integer = 行データ検索後リスト.IndexOf(d)
        表示開始行数 = (n \ 表示行数) * 表示行数
        表示開始桁 = 0
        My行選択解除()
        Update状態Check()
        行Data2Screen()
        Dim gyo As My記録系_行_基本 = m行コントロール(n - 表示開始行数)
        行選択(gyo)
        IsData2Screen処理中 = True
        Try
            行追加後init(gyo)
        Finally
            IsData2Screen処理中 = False
        End Try
        gyo.IsUpdate = True
        IsUpdate = True
    End Sub

    ''' <summary>
    ''' Deletes the selected record after asking: its key goes to the data's delete list (done on
    ''' save) and it leaves both lists.
    ''' </summary>
    Public Overridable Sub btn行削除Click(sender As Object, e As EventArgs)
        If _選択行 Is Nothing OrElse Not _選択行.Visible Then
            MsgBox("削除する行を選択してください。")
            Exit Sub
        End If
        Dim n As Integer = 表示開始行数 + _選択行.CtlNo
        If n >= 行データ検索後リスト.Count Then Exit Sub
        If MsgBox("選択した行を削除してもよろしいですか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        行Screen2Data()
        Dim d As c記録系_基本 = 行データ検索後リスト(n)
        If mData.削除行リスト Is Nothing Then mData.削除行リスト = New List(Of String)
        If d.更新キー <> "" Then mData.削除行リスト.Add(d.更新キー)
        行データリスト.Remove(d)
        My行選択解除()
        データ年月検索(True)
        IsUpdate = True
    End Sub
#End Region

#Region "保存・印刷"
    Public Overrides Function InvokeScreen2Data() As Boolean
        行Screen2Data()
        Return True
    End Function

    ''' <summary>Writes the marked rows (ClsSaveData) and refreshes the client list.</summary>
    Public Overrides Function InvokeSaveData(isNew As Boolean) As Boolean
        If Not ClsSaveData() Then Return False
        利用者リスト更新()
        Return True
    End Function

    ''' <summary>After a save nothing on the screen is pending any more.</summary>
    Public Overrides Sub bc保存成功()
        For Each d As c記録系_基本 In 行データリスト
            d.IsUpdate = False
        Next
        For Each g As My記録系_行_基本 In m行コントロール
            g.IsUpdate = False
        Next
        MyBase.bc保存成功()
    End Sub

    Public Overridable Sub 利用者リスト更新()
        Call mCashManager.ReloadCashData(False)
        Call m利用者リスト.RefreshRiyosyaList()
    End Sub

    ''' <summary>
    ''' Stores the photo of every saved row that has one under the key its data class gave it.
    ''' </summary>
    Public Sub Save写真データ()
        For Each d As c記録系_基本 In 行データリスト
            If Not d.IsUpdate Then Continue For
            If d.写真バイナリデータ Is Nothing OrElse d.写真バイナリキー = "" Then Continue For
            cデータ_バイナリ管理._SharedSaveバイナリ(fc.AdoObj_Upd, d.写真バイナリキー, d.写真バイナリデータ, Nothing)
        Next
    End Sub

    Public Overrides Sub Click_印刷ボタン(sender As Object, e As EventArgs)
        行Screen2Data()
        MyBase.Click_印刷ボタン(sender, e)
    End Sub

    Public Overrides Function InvokePrintData() As Boolean
        Try
            Create印刷処理クラスインスタンス()
            印刷処理クラス.DoPrint()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
            Return False
        End Try
    End Function
#End Region

End Class

