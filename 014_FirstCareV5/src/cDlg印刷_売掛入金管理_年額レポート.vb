' Runs the setup dialog for a yearly accounts-receivable report inside the c画面_基本 screen
' framework, with dlg売掛入金管理_年額レポート as the client form. The constructor makes that form current in
' Run. クライアントForm_Myプログラム開始 then calls InitContorols, which fills the start-month and
' payment-method combos and attaches the event handlers last. The user picks whole office, all
' users, or one user chosen from the shared user list through カテゴリ別共通リスト_Click. On preview the
' choices are copied into shared fields for other code to read and the start month is saved to
' PropIni, and the form then closes through the cancel path.
Imports FCLib

Public Class cDlg印刷_売掛入金管理_年額レポート
    Inherits c画面_基本

    ''' <summary>
    ''' These shared fields hold the confirmed choices and are written when preview is pressed;
    ''' 選択済み利用者Key is also set or cleared whenever the user choice changes.
    ''' </summary>
    Public Shared 選択済みオプション_事業所全体_全利用者_指定利用者 As String
    Public Shared 選択済み利用者Key As String
    Public Shared 選択済み対象年月1日 As Date
    Public Shared 選択済み支払い方法 As String
    ''' <summary>
    ''' Must be filled before InitContorols runs, because every entry is added to cmb支払い方法 and index
    ''' 0 is then selected.
    ''' </summary>
    Public Shared 支払い方法_リスト As List(Of FCLib.cComboData)


    Public WithEvents クライアントForm As dlg売掛入金管理_年額レポート

    Private mSave利用者Key As String

    Private mWidth As Integer
    Private mHeight As Integer

    Private mIs初期化中 As Boolean = True

    Private m選択してください As String

    Public Sub New()
        クライアントForm = New dlg売掛入金管理_年額レポート
        With クライアントForm
            ' The designer size is kept here so that InitContorols can restore it, with 30 extra
            ' pixels of height.
            mWidth = .Width
            mHeight = .Height + 30
            ' The label's design-time text is kept so it can be put back when a user selection is
            ' cleared.
            m選択してください = クライアントForm.lbl利用者.Text
        End With
        ' The previously current client form is saved in Run before this one takes its place.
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

    ''' <summary>
    ''' Resets the shared dialog return value and accepts without checking any input.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        Run.利用者一覧リスト付き_ダイアログ_戻り値 = 0
        Return True
    End Function


    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    ''' <summary>
    ''' Runs when a user is clicked in the shared list, and switches the dialog to specified-user
    ''' mode with OK enabled, because a user key is now set.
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
        ' The current user key is remembered, and the list selection is then cleared so the dialog
        ' opens with no user picked.
        mSave利用者Key = mFirstCare_共通情報.Selected利用者Key
        m利用者リスト.UnSelectRiyosyaList()

        With クライアントForm

            InitContorols()
        End With
    End Sub
    ''' <summary>
    ''' Called once at the end of InitContorols, and a second call would attach every handler twice;
    ''' the whole-office and all-users radios share one handler.
    ''' </summary>
    Private Sub AddHandler_Sub()
        With クライアントForm

            AddHandler .Cancel_Button.Click, AddressOf クライアントForm_キャンセルボタンClick
            AddHandler .OK_Button.Click, AddressOf クライアントForm_プレビューボタンClick

            AddHandler .radio事業所全体の集計.CheckedChanged, AddressOf クライアントForm_radio事業所全体_全利用者指定
            AddHandler .Radio全利用者一括印刷.CheckedChanged, AddressOf クライアントForm_radio事業所全体_全利用者指定

            AddHandler .radio利用者指定印刷.CheckedChanged, AddressOf クライアントForm_radio利用者

            AddHandler .cmb対象年度.SelectedIndexChanged, AddressOf クライアントForm_cmb対象年度
        End With
    End Sub
    Private Sub クライアントForm_プレビューボタンClick(sender As System.Object, e As System.EventArgs)
        Run.利用者一覧リスト付き_ダイアログ_戻り値 = 0
        ' Maps the checked radio to a mode string, and if none is checked, the previous value is
        ' kept.
        If クライアントForm.radio事業所全体の集計.Checked = True Then
            選択済みオプション_事業所全体_全利用者_指定利用者 = "事業所全体"
        ElseIf クライアントForm.Radio全利用者一括印刷.Checked = True Then
            選択済みオプション_事業所全体_全利用者_指定利用者 = "全利用者"
        ElseIf クライアントForm.radio利用者指定印刷.Checked = True Then
            選択済みオプション_事業所全体_全利用者_指定利用者 = "指定利用者"
        End If
        選択済み対象年月1日 = FCLib.DateJp.CDate(CType(クライアントForm.cmb対象年度.SelectedItem, FCLib.cComboData).内部キー)
        選択済み支払い方法 = CType(クライアントForm.cmb支払い方法.SelectedItem, FCLib.cComboData).内部キー
        ' The chosen start month is written back to PropIni, where InitContorols reads it as the
        ' default the next time the dialog opens.
        FCLib.PropIni.売掛入金管理_年額レポート_開始年月1日 = FCLib.DateJp.CDate(CType(クライアントForm.cmb対象年度.SelectedItem, FCLib.cComboData).内部キー)

        クライアントForm_キャンセルボタンClick(Nothing, Nothing)
    End Sub

    Private Sub クライアントForm_キャンセルボタンClick(sender As System.Object, e As System.EventArgs)
        クライアントForm.Close()
        Run.Closed利用者一覧リスト付き_ダイアログ(False)
    End Sub

    Private Sub クライアントForm_radio事業所全体_全利用者指定(sender As System.Object, e As System.EventArgs)
        ' CheckedChanged fires for both the radio losing and the radio gaining the check, so the
        ' unchecked call exits and the work runs once.
        Dim radio As RadioButton = sender
        If radio.Checked = False Then
            Exit Sub
        End If
        m利用者リスト.UnSelectRiyosyaList()
        選択済み利用者Key = ""

        クライアントForm.lbl利用者.Text = m選択してください
        クライアントForm.OK_Button.Enabled = True
    End Sub

    Private Sub クライアントForm_radio利用者(sender As System.Object, e As System.EventArgs)
        クライアントForm.OK_Button.Enabled = (選択済み利用者Key <> "")
    End Sub

    Private Sub クライアントForm_cmb対象年度(sender As System.Object, e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Restores the size, centres the window, then builds the combos.
    ''' </summary>
    Public Sub InitContorols()
        With クライアントForm
            .Width = mWidth
            .Height = mHeight
            fc_.センタリング_ウィンドウ(クライアントForm)
            mIs初期化中 = False

            Dim iSelectedIndex As Integer = -1

            Dim date開始年月1日 As Date = FCLib.PropIni.売掛入金管理_年額レポート_開始年月1日
            ' With no saved month, the default is April of the year three months before this
            ' month, so for a current date of 2025/5/10 it gives 2025/5/1, then 2025/2/1, then
            ' 2025/4/1.
            If mAdo.isNullDate(date開始年月1日) Then
                date開始年月1日 = FCLib.DateJp.CDate(fc.d日付関係.西暦Y_Int(fc.d日付関係.翌月または前月(fc.d日付関係.月初(fc.d日付関係.当日(False)), -3)) & "/4/1")
            End If

            ' The start is clamped to 2018/4/1, which is the first month the combo lists.
            If date開始年月1日 < #4/1/2018# Then
                date開始年月1日 = #4/1/2018#
            End If

            Dim date_年月_min As Date = #4/1/2018#
            Dim date_年月_end1 As Date = date_年月_min

            ' Months are listed up to, but not including, the first of the month four months
            ' ahead, and are also capped at two months after the month of PropDB.FC_認証期限日付.
            Dim date_年月_max As Date = fc.d日付関係.翌月または前月(fc.d日付関係.月初(fc.d日付関係.当日(False)), 4)
            Dim fc_認証期限_max As Date = fc.d日付関係.翌月または前月(fc.d日付関係.月初(PropDB.FC_認証期限日付), 2)
            ' The cap from FC_認証期限日付 is lifted in trial mode or while today is still on or before
            ' FC_認証期限日付.
            If fc.Is体験版ボタン押下による体験版モード OrElse _
                fc.d日付関係.当日(False) < fc.d日付関係.翌日または前日(PropDB.FC_認証期限日付, 1) Then
                fc_認証期限_max = #12/31/2099#
            End If
            If fc_認証期限_max < date_年月_max Then
                date_年月_max = fc_認証期限_max
            End If
            ' Adds one entry per month, with the date string as key, so for today 2025/5/10 with
            ' no cap the list runs from 2018/4 to 2025/8, and the entry equal to the start month
            ' is selected.
            Do While date_年月_end1 < date_年月_max

                .cmb対象年度.Items.Add(New cComboData(fc.d日付関係.和暦YM(date_年月_end1, False), CStr(date_年月_end1)))
                If date_年月_end1 = date開始年月1日 Then
                    .cmb対象年度.SelectedIndex = .cmb対象年度.Items.Count - 1
                End If

                date_年月_end1 = fc.d日付関係.翌月または前月(date_年月_end1, 1)
            Loop

            ' A saved start that matches no entry falls back to the first month.
            If .cmb対象年度.SelectedIndex < 0 AndAlso 0 < .cmb対象年度.Items.Count Then
                .cmb対象年度.SelectedIndex = 0

            End If
            For Each cData As cComboData In 支払い方法_リスト
                .cmb支払い方法.Items.Add(cData)
            Next
            .cmb支払い方法.SelectedIndex = 0


            ' Handlers are attached only after the combos are filled, so setting the initial
            ' selections calls no handler.
            AddHandler_Sub()

        End With
    End Sub


    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function
End Class
