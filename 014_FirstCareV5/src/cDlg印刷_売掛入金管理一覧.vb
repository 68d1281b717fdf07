' Runs the print-settings dialog for the accounts-receivable list inside the c画面_基本 framework,
' with dlg売掛入金管理_一覧印刷設定 as the client form. The lifecycle matches the yearly report dialog: the
' constructor swaps the form into Run, and クライアントForm_Myプログラム開始 calls InitContorols, which fills
' the combos and wires the handlers last. The start and end month combos are built by
' c統計情報.MakeCombo基準年月, trimmed of months from four months ahead onward, and extended with three
' months before April 2018. A shared range handler keeps the end month from falling before the
' start month and enables OK only for a valid range. On preview the chosen months, the payment
' method and the two print options are saved for other code, and the form then closes.
Imports FCLib

Public Class cDlg印刷_売掛入金管理一覧
    Inherits c画面_基本

    Public Shared 選択済み利用者Key As String
    Public Shared 選択済み対象年月_1日_開始 As Date
    ''' <summary>
    ''' Besides receiving the chosen end month, this value is passed to MakeCombo基準年月 in
    ''' InitContorols, so the last preview's end month seeds both combos; before any preview, it
    ''' holds the Date default.
    ''' </summary>
    Public Shared 選択済み対象年月_1日_終了 As Date
    Public Shared 選択済み支払い方法 As String
    Public Shared 支払い方法_リスト As List(Of FCLib.cComboData)

    Public WithEvents クライアントForm As dlg売掛入金管理_一覧印刷設定

    Private mSave利用者Key As String
    Private mWidth As Integer
    Private mHeight As Integer

    Private mIs初期化中 As Boolean = True

    Private m選択してください As String

    Public Sub New()
        クライアントForm = New dlg売掛入金管理_一覧印刷設定
        With クライアントForm
            mWidth = .Width
            ' The designer size is kept so that InitContorols can restore it, with 30 extra pixels
            ' of height.
            mHeight = .Height + 30
            m選択してください = クライアントForm.lbl利用者.Text
        End With
        ' The previously current client form is saved before this dialog becomes current.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm
        選択済み利用者Key = ""
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Nothing
    End Function

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function

    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        Run.利用者一覧リスト付き_ダイアログ_戻り値 = 0
        Return True
    End Function


    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    ''' <summary>
    ''' Picking a user from the shared list records its key, shows its name and switches to
    ''' specified-user mode.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click(PK_Key As String)
        MyBase.カテゴリ別共通リスト_Click(PK_Key)
        Dim cashRiyosya As cCashRiyosya = mCashManager.Get利用者情報(PK_Key)
        With クライアントForm
            .lbl利用者.Text = cashRiyosya.simei
            .lbl利用者.Refresh()
            選択済み利用者Key = cashRiyosya.PK_Key
            .radio利用者指定印刷.Checked = True
            .OK_Button.Enabled = True
        End With
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        mSave利用者Key = mFirstCare_共通情報.Selected利用者Key
        m利用者リスト.UnSelectRiyosyaList()

        With クライアントForm

            InitContorols()
        End With
    End Sub
    ''' <summary>
    ''' Only the all-users and specified-user radios are wired, and both month combos share one
    ''' range handler.
    ''' </summary>
    Private Sub AddHandler_Sub()
        With クライアントForm

            AddHandler .Cancel_Button.Click, AddressOf クライアントForm_キャンセルボタンClick
            AddHandler .OK_Button.Click, AddressOf クライアントForm_プレビューボタンClick

            AddHandler .Radio全利用者一括印刷.CheckedChanged, AddressOf クライアントForm_radio全利用者指定

            AddHandler .radio利用者指定印刷.CheckedChanged, AddressOf クライアントForm_radio利用者

            AddHandler .cmb対象年月_開始.SelectedIndexChanged, AddressOf クライアントForm_cmb対象年月
            AddHandler .cmb対象年月_終了.SelectedIndexChanged, AddressOf クライアントForm_cmb対象年月
        End With
    End Sub
    ''' <summary>
    ''' No separate mode value is stored; choosing all users leaves 選択済み利用者Key empty, through
    ''' radio全利用者指定.
    ''' </summary>
    Private Sub クライアントForm_プレビューボタンClick(sender As System.Object, e As System.EventArgs)
        Run.利用者一覧リスト付き_ダイアログ_戻り値 = 0
        選択済み対象年月_1日_開始 = FCLib.DateJp.CDate(CType(クライアントForm.cmb対象年月_開始.SelectedItem, FCLib.cComboData).内部キー)
        選択済み対象年月_1日_終了 = FCLib.DateJp.CDate(CType(クライアントForm.cmb対象年月_終了.SelectedItem, FCLib.cComboData).内部キー)
        選択済み支払い方法 = CType(クライアントForm.cmb支払い方法.SelectedItem, FCLib.cComboData).内部キー
        ' The check-box states go to PropIni, and InitContorols restores them on the next open.
        FCLib.PropIni.PrintOption売掛入金管理印刷_一覧表を連続印刷 = クライアントForm.CheckBox1.Checked
        FCLib.PropIni.PrintOption売掛入金管理印刷_一覧表で0円は印刷する = クライアントForm.CheckBox2.Checked

        クライアントForm_キャンセルボタンClick(Nothing, Nothing)
    End Sub

    Private Sub クライアントForm_キャンセルボタンClick(sender As System.Object, e As System.EventArgs)
        クライアントForm.Close()
        Run.Closed利用者一覧リスト付き_ダイアログ(False)
    End Sub

    Private Sub クライアントForm_radio全利用者指定(sender As System.Object, e As System.EventArgs)
        ' The handler returns early for the radio being unchecked, so the reset runs once per
        ' switch.
        Dim radio As RadioButton = sender
        If radio.Checked = False Then
            Exit Sub
        End If
        m利用者リスト.UnSelectRiyosyaList()
        選択済み利用者Key = ""

        クライアントForm.lbl利用者.Text = m選択してください
        クライアントForm.OK_Button.Enabled = True
    End Sub

    ''' <summary>
    ''' In specified-user mode, OK stays disabled until a user key has been picked.
    ''' </summary>
    Private Sub クライアントForm_radio利用者(sender As System.Object, e As System.EventArgs)
        クライアントForm.OK_Button.Enabled = (選択済み利用者Key <> "")
    End Sub

    ''' <summary>
    ''' When the start month passes the end month, the end items are scanned from last to first and
    ''' the first one not before the start is chosen; with start 2018/2 and end 2018/1, the scan
    ''' sees 2018/1, then 2018/2, so the end becomes 2018/2.
    ''' </summary>
    Private Sub クライアントForm_cmb対象年月(sender As System.Object, e As System.EventArgs)

        Dim date_開始年月1日 As Date = FCLib.DateJp.CDate(CType(クライアントForm.cmb対象年月_開始.SelectedItem, FCLib.cComboData).内部キー)
        Dim date_終了年月1日 As Date = FCLib.DateJp.CDate(CType(クライアントForm.cmb対象年月_終了.SelectedItem, FCLib.cComboData).内部キー)
        If sender.Equals(クライアントForm.cmb対象年月_開始) AndAlso date_終了年月1日 < date_開始年月1日 Then
            For i As Integer = クライアントForm.cmb対象年月_終了.Items.Count - 1 To 0 Step -1
                Dim data As cComboData = CType(クライアントForm.cmb対象年月_終了.Items(i), FCLib.cComboData)
                Dim tmp As Date = FCLib.DateJp.CDate(data.内部キー)
                If date_開始年月1日 <= tmp Then
                    date_終了年月1日 = tmp
                    クライアントForm.cmb対象年月_終了.SelectedItem = data
                    Exit For
                End If
            Next
        End If
        クライアントForm.OK_Button.Enabled = (date_開始年月1日 <= date_終了年月1日)
    End Sub
    Public Sub InitContorols()
        With クライアントForm
            .Width = mWidth
            .Height = mHeight
            fc_.センタリング_ウィンドウ(クライアントForm)
            mIs初期化中 = False

            Dim cData As cComboData

            Dim date_年月_end1, date_年月_max As Date

            ' Both combos are built around the year-month integer of the last chosen end month.
            c統計情報.MakeCombo基準年月(.cmb対象年月_開始, fc.d日付関係.西暦YM_Int(選択済み対象年月_1日_終了), Date.MinValue)
            c統計情報.MakeCombo基準年月(.cmb対象年月_終了, fc.d日付関係.西暦YM_Int(選択済み対象年月_1日_終了), Date.MinValue)

            date_年月_max = fc.d日付関係.翌月または前月(fc.d日付関係.月初(fc.d日付関係.当日(False)), 4)
            ' Entries on or after the first of the month four months ahead are removed, scanning
            ' backward so that RemoveAt does not shift indexes not yet checked.
            For Each cCombo As ComboBox In {.cmb対象年月_開始, .cmb対象年月_終了}
                For i As Integer = cCombo.Items.Count - 1 To 0 Step -1
                    If date_年月_max <= FCLib.DateJp.CDate(CType(cCombo.Items(i), FCLib.cComboData).内部キー) Then
                        cCombo.Items.RemoveAt(i)
                    End If
                Next
            Next

            ' Appends 2018/3, 2018/2 and 2018/1 in that order, with each cComboData instance
            ' shared by both combos.
            date_年月_end1 = fc.d日付関係.翌月または前月(#4/1/2018#, -1)
            cData = New cComboData(fc.d日付関係.和暦YM(date_年月_end1, False), CStr(date_年月_end1))
            .cmb対象年月_開始.Items.Add(cData)
            .cmb対象年月_終了.Items.Add(cData)

            date_年月_end1 = fc.d日付関係.翌月または前月(date_年月_end1, -1)
            cData = New cComboData(fc.d日付関係.和暦YM(date_年月_end1, False), CStr(date_年月_end1))
            .cmb対象年月_開始.Items.Add(cData)
            .cmb対象年月_終了.Items.Add(cData)

            date_年月_end1 = fc.d日付関係.翌月または前月(date_年月_end1, -1)
            cData = New cComboData(fc.d日付関係.和暦YM(date_年月_end1, False), CStr(date_年月_end1))
            .cmb対象年月_開始.Items.Add(cData)
            .cmb対象年月_終了.Items.Add(cData)

            For Each 支払いData As cComboData In 支払い方法_リスト
                .cmb支払い方法.Items.Add(支払いData)
            Next
            ' This throws if 支払い方法_リスト is empty, so the list must be filled before the dialog
            ' opens.
            .cmb支払い方法.SelectedIndex = 0

            .CheckBox1.Checked = FCLib.PropIni.PrintOption売掛入金管理印刷_一覧表を連続印刷
            .CheckBox2.Checked = FCLib.PropIni.PrintOption売掛入金管理印刷_一覧表で0円は印刷する

            ' Handlers are attached after filling, so the initial selections do not run the range
            ' check.
            AddHandler_Sub()

        End With
    End Sub


    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function
End Class
