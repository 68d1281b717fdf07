' Runs the daily report-and-contact entry screen backed by T_日常業務_報告連絡. It wires the form's
' controls into the Abstract画面_記録系クラス base, loads every row, and shows only the rows whose date
' equals the date picked on the form. Changing that date resets paging and refreshes the era,
' month, day and weekday labels. It then copies edited rows back, renumbers the matching rows from
' 1 and redraws them. Invoke行Data2Screen and Invoke行Screen2Data convert each on-screen row to and
' from c記録系_基本, so their time placeholder and 表示区分 texts must stay in step.
Imports FCLib


Public Class c日常業務_報告連絡
    Inherits Abstract画面_記録系クラス

    Private WithEvents クライアントForm As f日常業務_報告連絡
    Private my詳細行 As My日常業務_報告連絡_行
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub
    Public Overrides ReadOnly Property 画面_クライアントForm As Form
        Get
            Return クライアントForm
        End Get
    End Property
    Public Overrides ReadOnly Property DB_TBL_NAME As String
        Get
            Return "T_日常業務_報告連絡"
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_My検索パネル As My記録系_検索パネル
        Get
            Return クライアントForm.My日常業務_検索パネル1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_Pnl追加行 As Panel
        Get
            Return クライアントForm.Panel追加行
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_Pnl追加行ベース As Panel
        Get
            Return クライアントForm.Panel追加行ベース
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_btn先頭 As Button
        Get
            Return クライアントForm.btn先頭
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_btn前ページ表示 As Button
        Get
            Return クライアントForm.btn前10件
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_btn次ページ表示 As Button
        Get
            Return クライアントForm.btn次10件
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_btn末尾 As Button
        Get
            Return クライアントForm.btn末尾
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl現在表示件数 As Label
        Get
            Return クライアントForm.lbl現在表示件数
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_rb昇順 As RadioButton
        Get
            Return クライアントForm.rb昇順
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_rb降順 As RadioButton
        Get
            Return クライアントForm.rb降順
        End Get
    End Property
    ''' <summary>
    ''' Returns a new RadioButton on every get rather than one on the form, so nothing done through
    ''' it shows on screen.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_rb番号順 As RadioButton
        Get
            Return New RadioButton
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl登録件数 As Label
        Get
            Return クライアントForm.lbl登録件数
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_btn行追加 As Button
        Get
            Return クライアントForm.btn行追加
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_btn行削除 As Button
        Get
            Return クライアントForm.btn行削除
        End Get
    End Property
    ''' <summary>
    ''' Like the move-down button below, this returns a fresh Button on each get that is not on the
    ''' form, so enabling it changes nothing visible.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_btn上移動 As Button
        Get
            Return New Button
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_btn下移動 As Button
        Get
            Return New Button
        End Get
    End Property
    ''' <summary>
    ''' Builds the form, binds its controls and handlers, and registers it in Run. It then creates
    ''' 表示行数 row controls through 行Init and blanks the date labels, which stay empty until a date
    ''' change fills them.
    ''' </summary>
    Public Sub New()
        クライアントForm = New f日常業務_報告連絡
        カテゴリ別共通リスト_非表示()
        Init画面Cntrls()
        AddHandler_Sub()
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        Dim mControlList As List(Of cItemData) = CreateControlList()
        Me.myData = New c記録系データ_日常業務_報告連絡
        For i As Integer = 0 To Me.表示行数 - 1
            Dim My行 = New My日常業務_報告連絡_行
            行Init(My行, i)
        Next
        With クライアントForm
            .lbl元号.Text = fc.d日付関係.Get元号()
            .lbl年月_年.Text = ""
            .lbl年月_月.Text = ""
            .lbl年月_日.Text = ""
            .lbl年月_曜日.Text = ""
        End With
        ' Registers the history entries offered for the 分類 field.
        Me.aHistoryComboItemsManager = New HistoryComboItemsManager
        With Me.aHistoryComboItemsManager.listHistoryComboItems
            .Add(New HistoryComboItem("分類", "日常業務（分類）"))
        End With
    End Sub
    Public Overrides Sub クライアントForm_Myプログラム開始()
        MyBase.クライアントForm_Myプログラム開始()
        ' Restores the date picked last time; when mAdo.isNullDate reports it empty, today is used
        ' instead.
        If mAdo.isNullDate(Now対象年月) Then
            クライアントForm.Date対象年月日._My日付 = fc.d日付関係.当日(False)
        Else
            クライアントForm.Date対象年月日._My日付 = Now対象年月
        End If
        ' The print button is disabled only when the detail list is Nothing; an empty list still
        ' enables it.
        If Me.mData.詳細行リスト Is Nothing Then
            クライアントForm.btn印刷.Enabled = False
        Else
            クライアントForm.btn印刷.Enabled = True
        End If
        ' An empty ini value falls back to descending. A value other than 昇順 or 降順 leaves both
        ' radios as they are.
        If PropIni.日常業務_報告連絡_表示順 = "" OrElse PropIni.日常業務_報告連絡_表示順 = "降順" Then
            画面_rb降順.Checked = True
        ElseIf PropIni.日常業務_報告連絡_表示順 = "昇順" Then
            画面_rb昇順.Checked = True
        End If
    End Sub

    Public Overrides Sub AddHandler_Sub()
        MyBase.AddHandler_Sub()
        AddHandler クライアントForm.Date対象年月日._MyTextChanged, AddressOf Me.クライアントForm_Date対象年月Changed
    End Sub
    Dim myData As c記録系データ_日常業務_報告連絡
    Public Overrides ReadOnly Property mData As cデータ_記録系クラス_基本
        Get
            Return myData
        End Get
    End Property
    ''' <summary>
    ''' Re-enables the month selector and row add/delete whatever isEnabled says.
    ''' </summary>
    Public Overrides Sub InvokeEnabledControls(ByRef itemList As List(Of cItemData), isEnabled As Boolean)
        MyBase.InvokeEnabledControls(itemList, isEnabled)
        Me.画面_cmb対象年月.Enabled = True
        Me.画面_btn行追加.Enabled = True
        Me.画面_btn行削除.Enabled = True
        Me.画面_btn上移動.Enabled = True
        Me.画面_btn下移動.Enabled = True
    End Sub
    Public Overrides Sub InvokeLoadData()
        MyBase.InvokeLoadData()
        Me.mData.LoadInf(Me.DB_TBL_NAME, "", "")
    End Sub
    Public Overrides Sub Invoke行Data2Screen(n As Integer, GyoCtl As My記録系_行_基本)
        MyBase.Invoke行Data2Screen(n, GyoCtl)
        With CType(GyoCtl, My日常業務_報告連絡_行)
            ' The format 0## pads to three digits, e.g. 表示用番号 7 gives No:007 and 123 gives No:123.
            .画面_行番号lbl.Text = "No:" & Format(行データ検索後リスト(n)._表示用番号, "0##")
            ' A null time shows as the '  :  ' placeholder, which is the exact text
            ' Invoke行Screen2Data turns back into Nothing.
            If mAdo.isNullDate(行データ検索後リスト(n).時刻) Then
                .時刻.Text = "  :  "
            Else
                .時刻.Text = 行データ検索後リスト(n).時刻
            End If
            ' The saved values 分類名 and 利用者名 contain these keywords. If neither matches, the radios
            ' keep their previous state.
            If InStr(行データ検索後リスト(n).表示区分, "分類") > 0 Then
                .rb分類.Checked = True
            ElseIf InStr(行データ検索後リスト(n).表示区分, "利用者") > 0 Then
                .rb利用者.Checked = True
            End If
            ' With no user chosen, the selector shows a prompt instead of a name.
            If .利用者氏名.Text = "" Then
                .txt利用者名_選択.Text = "一覧からお選びください"
            Else
                .txt利用者名_選択.Text = .利用者氏名.Text
            End If
            ._p表示色 = 行データ検索後リスト(n).表示色
            .cmbMyサービス種別._Selectedbyサービス種別番号 = 行データ検索後リスト(n).サービス種類
        End With
    End Sub
    ''' <summary>
    ''' Reports success unconditionally once SaveInf returns.
    ''' </summary>
    Public Overrides Function ClsSaveData() As Boolean
        Me.mData.SaveInf(Me.DB_TBL_NAME)
        Return True
    End Function
    Public Overrides Sub 利用者リスト更新()
        ' Passes this table, with 報告連絡_回数 and 報告連絡_最新作成日 as target columns and 年月日 as the date
        ' column, before the base class refreshes the user list.
        mBrivariaModule.利用者個人_計画書作成日_update(Me.DB_TBL_NAME, "", "報告連絡_回数", "年月日", "報告連絡_最新作成日", True, "", Nothing)
        MyBase.利用者リスト更新()
    End Sub
    Public Overrides Sub Invoke行Screen2Data(ByRef GyoData As c記録系_基本, GyoCtl As My記録系_行_基本)
        MyBase.Invoke行Screen2Data(GyoData, GyoCtl)
        Dim pas As c記録系_基本 = GyoData
        Dim gf As My日常業務_報告連絡_行 = CType(GyoCtl, My日常業務_報告連絡_行)
        ' With no user selected, both the name and the key are stored as empty text.
        If gf.画面_利用者名.SelectedIndex < 0 Then
            pas.姓名 = ""
            pas.FK_利用者 = ""
        Else
            Dim data As cComboData = CType(gf.画面_利用者名.SelectedItem, cComboData)
            pas.姓名 = gf.画面_利用者名.Text
            pas.FK_利用者 = data.内部キー
        End If
        pas.年月日 = gf.年月日._My日付
        If gf.時刻.TextBox1.Text = "  :  " Then
            pas.時刻 = Nothing
        Else
            ' The time is rebuilt on the row's own date: a row dated the 5th with text 09:30
            ' becomes the 5th at 09:30.
            pas.時刻 = DateJp.CDate(fc.d日付関係.西暦YMD(gf.年月日._My日付) & " " & gf.時刻.Text)
        End If
        ' If neither radio is checked, 表示区分 keeps its previous value.
        If gf.rb分類.Checked Then
            pas.表示区分 = "分類名"
        ElseIf gf.rb利用者.Checked Then
            pas.表示区分 = "利用者名"
        End If
        pas.表示色 = gf._p表示色
        pas.サービス種類 = gf.cmbMyサービス種別._Selectedbyサービス種別番号
    End Sub
#Region "クライアントイベント"
    ''' <summary>
    ''' データ年月検索 already draws the rows. The filtered list is then sorted and drawn again, so the
    ''' screen follows the chosen order.
    ''' </summary>
    Private Sub クライアントForm_Date対象年月Changed(sender As Object, e As EventArgs)
        My行選択解除()
        Me.表示開始行数 = 0
        Me.表示開始桁 = 0
        Me.対象年月日 = クライアントForm.Date対象年月日._My日付
        Me.Now対象年月 = クライアントForm.Date対象年月日._My日付
        With クライアントForm
            .lbl元号.Text = fc.d日付関係.Get元号(.Date対象年月日._My日付)
            .lbl年月_年.Text = fc.d日付関係.GetJapaneseEraYearAs元Or00(.Date対象年月日._My日付)
            Dim wareki As String = fc.d日付関係.和暦YMDHMS_YearAsNumber(.Date対象年月日._My日付)
            ' Month and day are cut from fixed positions 6–7 and 9–10 of the converted text, so
            ' that text must keep a fixed layout.
            .lbl年月_月.Text = Mid(wareki, 6, 2)
            .lbl年月_日.Text = Mid(wareki, 9, 2)
            .lbl年月_曜日.Text = fc.d日付関係.曜日_String(.Date対象年月日._My日付)
            ' Weekdays are grey, Saturday blue and Sunday dark red, judged by the first character
            ' of the weekday text.
            .lbl年月_曜日.ForeColor = Color.FromArgb(108, 108, 108)
            If "土" = Mid(.lbl年月_曜日.Text, 1, 1) Then
                .lbl年月_曜日.ForeColor = Color.Blue
            ElseIf "日" = Mid(.lbl年月_曜日.Text, 1, 1) Then
                .lbl年月_曜日.ForeColor = Color.FromArgb(192, 0, 0)
            End If
        End With
        データ年月検索(False)
        行データ検索後リスト.Sort()
        行Data2Screen()
        Dim ud As Color
    End Sub
    Public Overrides Sub データ年月検索(Optional 利用者Click時 As Boolean = False)
        行データ検索後リスト.Clear()
        ' On a user click the screen is not copied back, so row edits are not written into 行データリスト
        ' at that point.
        If 利用者Click時 = False Then
            行Screen2Data()
        End If
        ' Numbers restart at 1 on each search and follow 行データリスト order; three rows on the chosen
        ' date get 1, 2 and 3 whatever other dates hold.
        Dim decNumber = 1
        For Each pas As c記録系_基本 In 行データリスト
            If fc.d日付関係.西暦YMD(pas.年月日) = fc.d日付関係.西暦YMD(クライアントForm.Date対象年月日._My日付) Then
                pas._表示用番号 = decNumber
                decNumber += 1
                行データ検索後リスト.Add(pas)
            End If
        Next
        Update状態Check()
        行Data2Screen()
    End Sub

#End Region
    Public Overrides Sub rb降順_Click(sender As Object, e As EventArgs)
        MyBase.rb降順_Click(sender, e)
        ' Saves the chosen order to the ini so the next start restores it.
        PropIni.日常業務_報告連絡_表示順 = "降順"
    End Sub
    Public Overrides Sub rb昇順_Click(sender As Object, e As EventArgs)
        MyBase.rb昇順_Click(sender, e)
        PropIni.日常業務_報告連絡_表示順 = "昇順"
    End Sub
    Public Overrides Sub カテゴリ別共通リスト_Click(PK_Riyosya As String)
        ' Hides both lists. For each selected row it then shows the cached user name and selects
        ' the combo item whose 内部キー matches; with no match, the combo keeps its selection.
        m利用者リスト.Show利用者リスト(False)
        m事業所リスト.Show事業所リスト(False)
        For Each ctl As My日常業務_報告連絡_行 In Me.クライアントForm.Panel追加行.Controls
            If ctl IsNot Nothing Then
                Dim myRow As My日常業務_報告連絡_行 = ctl
                If myRow._Selected Then
                    myRow.txt利用者名_選択.Text = mCashManager.Get利用者情報(PK_Riyosya).simei
                    For Each combo As cComboData In myRow.利用者氏名.Items
                        If combo.内部キー = PK_Riyosya Then
                            myRow.利用者氏名.SelectedItem = combo
                        End If
                    Next
                End If
            End If
        Next
    End Sub
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        ' The base handling runs only when leaving for another screen; otherwise isCancel stays as
        ' passed in.
        If Is他の画面へ移ろうとしているとき Then
            MyBase.カテゴリ別共通リスト_Clicking(isCancel)
        End If
    End Sub
    Protected Overrides Sub Create印刷処理クラスインスタンス()
        ' The print class receives the current detail list reference.
        m印刷処理クラス = New c印刷_日常業務_報告連絡管理(クライアントForm, Me.mData.詳細行リスト)
    End Sub
    Protected Overrides ReadOnly Property 印刷処理クラス As I印刷_計画書系_基本
        Get
            Return m印刷処理クラス
        End Get
    End Property

#Region "private vars"
    Private m印刷処理クラス As c印刷_日常業務_報告連絡管理
    ''' <summary>
    ''' Holds the last date picked on the form, which start-up restores.
    ''' </summary>
    Private Now対象年月 As Date = Nothing
#End Region
    Public Overrides Sub 行追加後init(i追加行 As My記録系_行_基本)
        With CType(i追加行, My日常業務_報告連絡_行)
            ' A new row gets the default service type from the ini. If it is selected, the user
            ' list is cleared and shown and the office list is hidden.
            .cmbMyサービス種別._Selectedbyサービス種別番号 = PropIni.ケア記録サービス種類
            If ._Selected Then
                m利用者リスト.UnSelectRiyosyaList()
                m利用者リスト.Show利用者リスト(True)
                m事業所リスト.Show事業所リスト(False)
            End If
        End With
    End Sub
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        ' This screen shows no category list.
        Return en.XXリスト表示.リスト表示なし
    End Function
End Class
