' Prints the home-care evaluation sheet (訪問介護評価書) for one care plan as a single report in a
' portrait preview. InvokeLoad時Controlセット fills the dialog from three sources: the evaluation
' record, the cached initial values in mCashManager.m初期値情報, and PropIni_. InvokeDlg印刷Screen2Field
' writes changed dialog values back to that cache and to the M_初期値情報 table. DoPrint combines the
' chosen title, the related plan's basic information and the evaluation data built by
' Get訪問介護評価書_印刷データ. mデータ_評価書 is assigned only during load, so load must run before DoPrint.
Imports fc = FCLib.fc
Imports ArReport = BelriTix.AR_en

Public Class c提供サービス計画書_印刷_訪問介護評価書
    Inherits Abstract印刷_計画書関連_基本
    Private Dlg印刷_訪問介護 As Dlg提供サービス計画書_印刷_訪問介護評価書
    Private mデータ_評価書 As cデータ_提供サービス計画書_訪問介護評価書
    ''' <summary>
    ''' Supplies the long-term goals and service categories that are printed alongside the
    ''' evaluation.
    ''' </summary>
    Private mデータ_計画書 As cデータ_提供サービス計画書_訪問介護計画書
    Public Sub New(ParentFom As Form, argFK_利用者 As String, argArray作成状況リスト() As cデータ_基本, argSelected作成状況リストIndex As Integer, argTargetデータ As cデータ_基本, argKeyOf関連データ As Integer, arg関連計画書 As cデータ_提供サービス計画書_訪問介護計画書)
        MyBase.New(ParentFom, argFK_利用者, argTargetデータ, argKeyOf関連データ)
        mデータ_計画書 = arg関連計画書
    End Sub

    Protected Overrides ReadOnly Property 印刷ドキュメント名 As String
        Get
            Return "訪問介護評価書"
        End Get
    End Property
    Protected Overrides ReadOnly Property Dlg印刷_計画書関連_基本 As AbstractDlg印刷_計画書関連_基本
        Get
            Return Dlg印刷_訪問介護
        End Get
    End Property

    Protected Overrides ReadOnly Property Its印刷方向 As FCLib.en.印刷_方向
        Get
            Return FCLib.en.印刷_方向.縦
        End Get
    End Property
    Protected Overrides Sub Create印刷Dialog()
        Dlg印刷_訪問介護 = New Dlg提供サービス計画書_印刷_訪問介護評価書
    End Sub
    ''' <summary>
    ''' Each setting is compared with its cached value and written to both the cache and the
    ''' database only when it has changed, so an unchanged dialog causes no database write. 説明者 is
    ''' kept in PropIni_ instead.
    ''' </summary>
    Protected Overrides Sub InvokeDlg印刷Screen2Field()
        MyBase.InvokeDlg印刷Screen2Field()
        Dim サービス番号 As String
        Dim is事業印刷 As String
        Dim 事業名称 As String
        ' When no office is selected (SelectedIndex -1), both the service number and the office
        ' name are stored as empty strings.
        If Me.Dlg印刷_訪問介護.MyComboBox自社事業所名称リスト.SelectedIndex < 0 Then
            サービス番号 = String.Empty
            事業名称 = String.Empty
        Else
            サービス番号 = Me.Dlg印刷_訪問介護.MyComboBox自社事業所名称リスト._SelectedIsサービス番号
            事業名称 = Me.Dlg印刷_訪問介護.MyComboBox自社事業所名称リスト._GetSelected事業所名称
        End If
        If Not mCashManager.m初期値情報.訪問介護計画書_印刷時サービス番号 = サービス番号 Then
            mCashManager.m初期値情報.訪問介護計画書_印刷時サービス番号 = サービス番号
            Save印刷ダイアログ情報To初期値情報("訪問介護計画書_印刷時サービス番号", サービス番号)
        End If

        If Not mCashManager.m初期値情報.訪問介護計画書_印刷時事業所名称 = 事業名称 Then
            mCashManager.m初期値情報.訪問介護計画書_印刷時事業所名称 = 事業名称
            Save印刷ダイアログ情報To初期値情報("訪問介護計画書_印刷時事業所名称", 事業名称)
        End If

        ' The stamp option is stored as the text "1" or "0", not as a Boolean.
        is事業印刷 = If(Me.Dlg印刷_訪問介護.chk印出力.Checked, "1", "0")
        If Not mCashManager.m初期値情報.訪問介護計画書_事業所印出力 = is事業印刷 Then
            mCashManager.m初期値情報.訪問介護計画書_事業所印出力 = is事業印刷
            Save印刷ダイアログ情報To初期値情報("訪問介護計画書_事業所印出力", is事業印刷)
        End If

        If Not mCashManager.m初期値情報.訪問介護評価書_評価説明欄文章 = Me.Dlg印刷_訪問介護.txt評価説明欄文章.Text Then
            mCashManager.m初期値情報.訪問介護評価書_評価説明欄文章 = Me.Dlg印刷_訪問介護.txt評価説明欄文章.Text
            Save印刷ダイアログ情報To初期値情報("訪問介護評価書_評価説明欄文章", Me.Dlg印刷_訪問介護.txt評価説明欄文章.Text)
        End If

        If Not mCashManager.m初期値情報.訪問介護評価書_利用者確認欄文章 = Me.Dlg印刷_訪問介護.txt利用者欄文章.Text Then
            mCashManager.m初期値情報.訪問介護評価書_利用者確認欄文章 = Me.Dlg印刷_訪問介護.txt利用者欄文章.Text
            Save印刷ダイアログ情報To初期値情報("訪問介護評価書_利用者確認欄文章", Me.Dlg印刷_訪問介護.txt利用者欄文章.Text)
        End If

        If Not mCashManager.m初期値情報.訪問介護評価書_その他タイトル = Me.Dlg印刷_訪問介護.txtその他タイトル.Text Then
            mCashManager.m初期値情報.訪問介護評価書_その他タイトル = Me.Dlg印刷_訪問介護.txtその他タイトル.Text
            Save印刷ダイアログ情報To初期値情報("訪問介護評価書_その他タイトル", Me.Dlg印刷_訪問介護.txtその他タイトル.Text)
        End If
        PropIni_.訪問介護評価書_説明者 = Me.Dlg印刷_訪問介護.cmb説明者.Text
    End Sub
    Protected Overrides Sub InvokeLoad時Controlセット()
        MyBase.InvokeLoad時Controlセット()
        With Me.Dlg印刷_訪問介護
            ' DirectCast throws InvalidCastException if the target record is not an evaluation
            ' sheet.
            mデータ_評価書 = DirectCast(Me.PrintTargetData, cデータ_提供サービス計画書_訪問介護評価書)
            ' The "0#" format pads each number to two digits, so plan 1 with evaluation 2 gives
            ' "01-02", followed by a full-width space and the Japanese-calendar creation date.
            .lbl訪問介護評価書.Text = Format(mデータ_評価書.計画書番号, "0#") & "-" & Format(mデータ_評価書.評価書番号, "0#") & "　" & fc.d日付関係.和暦YMD(mデータ_評価書.作成日)


            ' An empty cached text falls back to the built-in default sentence, and the
            ' user-confirmation text below works the same way.
            If mCashManager.m初期値情報.訪問介護評価書_評価説明欄文章 <> String.Empty Then
                .txt評価説明欄文章.Text = mCashManager.m初期値情報.訪問介護評価書_評価説明欄文章
            Else
                .txt評価説明欄文章.Text = "訪問介護計画書の実施状況の説明及び評価を行いました。"
            End If
            If mCashManager.m初期値情報.訪問介護評価書_利用者確認欄文章 <> String.Empty Then
                .txt利用者欄文章.Text = mCashManager.m初期値情報.訪問介護評価書_利用者確認欄文章
            Else
                .txt利用者欄文章.Text = "上記の評価について説明を受けました。"
            End If


            If mCashManager.m初期値情報.訪問介護評価書_その他タイトル <> String.Empty Then
                .txtその他タイトル.Text = mCashManager.m初期値情報.訪問介護評価書_その他タイトル
            Else
                .txtその他タイトル.Text = ""
            End If

            'comboboxの初期化
            .cmb説明者.Items.Clear()
            ' Lists only valid staff, skipping Nothing entries and those with IsYuko False.
            For Each d職員 As cデータ_ログイン In mCashManager.mSyokuinJoho
                If d職員 Is Nothing OrElse d職員.IsYuko = False Then Continue For
                .cmb説明者.Items.Add(New FCLib.cComboData(d職員.Sei & " " & d職員.Mei, d職員.SyokuinCode))
            Next
            If PropIni_.訪問介護評価書_説明者 <> String.Empty Then
                .cmb説明者.Text = PropIni_.訪問介護評価書_説明者
            End If

            ' The dialog always opens with the standard title selected and the custom-title box
            ' disabled. The handler added at the end enables the box when the custom title is
            ' chosen.
            .rbタイトル_訪問介護計画評価書.Checked = True
            .rbタイトル_その他.Checked = False
            .lblタイトル_その他.ForeColor = Color.DarkGray
            .txtその他タイトル.Enabled = False

            .MyComboBox自社事業所名称リスト._InitCombo_認証適用後_訪問介護()
            ' The integer result converts to Boolean, so only a stored "0" leaves the box
            ' unchecked; "1", an empty value or any other text checks it.
            .chk印出力.Checked = If(mCashManager.m初期値情報.訪問介護計画書_事業所印出力 = "0", 0, 1)

            '枠外作成年月日for印刷に値を設定
            .date枠外作成年月日._My日付 = Now
        End With
        AddHandler Dlg印刷_訪問介護.rbタイトル_その他.CheckedChanged, AddressOf rbタイトル_その他_CheckedChanged
    End Sub
    ''' <summary>
    ''' Builds one evaluation report and shows it in a portrait preview. The title is the custom
    ''' text when that option is checked, and "訪問介護計画評価書" otherwise.
    ''' </summary>
    Public Overrides Sub DoPrint()
        Dim work評価書 As cデータ_提供サービス計画書_訪問介護評価書 = mデータ_評価書
        Dim workタイトル As String
        Dim work関連計画書 As New cデータ_提供サービス計画書_基本情報_訪問介護
        ' Loads the related plan's basic information by mKeyOf関連データ for the basic-information
        ' section.
        work関連計画書.LoadData(, $"[PK_計画基準] = {Me.mKeyOf関連データ}")

        '印刷の流れ
        '①基本情報印刷データ生成
        Dim r As New List(Of GrapeCity.ActiveReports.SectionReport)
        '共通で使う印刷データを生成　
        If Me.Dlg印刷_訪問介護.rbタイトル_その他.Checked Then
            workタイトル = Me.Dlg印刷_訪問介護.txtその他タイトル.Text
        Else
            workタイトル = "訪問介護計画評価書"
        End If

        Dim Printdata As cデータ_訪問介護評価書_印刷 = Get訪問介護評価書_印刷データ()

        '③ページタイトル印刷データ生成
        Dim PrintdataTitle As New cデータ_Title訪問介護_印刷(workタイトル,
                                                       mデータ_評価書.FK_利用者,
                                                       Format(mデータ_評価書.計画書番号, "0#") & "-" & Format(mデータ_評価書.評価書番号, "0#"),
                                                       mデータ_評価書.作成日,
                                                       mデータ_評価書.作成者,
                                                       4,
                                                       Me.Dlg印刷_訪問介護.date枠外作成年月日._My日付,
                                                       , False)

        '②基本情報
        Dim PrintdataBase As New cデータ_サービス計画_基本情報_印刷(mデータ_評価書.FK_利用者, mデータ_評価書.作成日, work関連計画書, False, False)

        'タイトル
        Dim WfileName As String = mデータ_評価書.利用者_氏名 & "様 訪問介護評価書"

        Dim printObj As New rpt訪問介護評価書
        ' 訪問介護評価書印刷データ
        printObj.印刷データ = Printdata
        ' Title印刷データ
        printObj.印刷データ_Title = PrintdataTitle
        printObj.印刷データ_基本情報 = PrintdataBase
        r.Add(printObj)
        Dim p印刷 As New BelriTix.c印刷プレビューActiveReports(ArReport.印刷_方向.縦, WfileName, fcReport印刷.Get印刷設定(True, True), False, True)
        p印刷.Show(r)

    End Sub
    ''' <summary>
    ''' Collects the print data from the evaluation record, the related plan and the dialog. The
    ''' goal, evaluation and category lists are passed on exactly as the records hold them.
    ''' </summary>
    Private Function Get訪問介護評価書_印刷データ() As cデータ_訪問介護評価書_印刷
        Dim pData As New cデータ_訪問介護評価書_印刷
        With pData
            .総合的な評価 = mデータ_評価書.総合的な評価
            .長期目標List = mデータ_計画書.訪問介護計画書_長期目標List
            .目標評価List = mデータ_評価書.訪問介護評価書_目標List
            .サービス区分List = mデータ_計画書.訪問介護計画書_サービス区分List
            .サービス評価List = mデータ_評価書.訪問介護評価書_内容List
            .補足事項 = mデータ_評価書.wx
            .特記事項 = mデータ_評価書.特記事項
            .is特記事項欄出力 = mデータ_評価書.印刷対象_特記事項

            Dim work評価説明日 As String
            Dim work利用者説明日 As String
            Dim work作成日 As String
            ' An unset date (the Date default value) gives an empty string, so no prefix is added
            ' below.
            work作成日 = If(Me.Dlg印刷_訪問介護.date枠外作成年月日._My日付 = Nothing,
                           String.Empty,
                            fc.d日付関係.和暦YMD(Me.Dlg印刷_訪問介護.date枠外作成年月日._My日付))
            Dim wk要介護度 As String = ""
            If work作成日 <> "" Then
                ' The first two characters of the formatted out-of-frame date go in front of blank
                ' year, month and day fields, giving a form to fill in by hand. With no date set,
                ' the blank fields have no prefix.
                wk要介護度 = Left(work作成日, 2)
            End If
            work評価説明日 = wk要介護度 & "　　　年　　　月　　　日"
            work利用者説明日 = wk要介護度 & "　　　年　　　月　　　日"

            .評価説明欄文章 = Me.Dlg印刷_訪問介護.txt評価説明欄文章.Text
            ' A set explanation date prints as a formatted date, and an unset one prints the blank
            ' form built above.
            .評価説明日 = If(Me.Dlg印刷_訪問介護.date説明日._My日付 = Nothing,
                            work評価説明日,
                            fc.d日付関係.和暦YMD(Me.Dlg印刷_訪問介護.date説明日._My日付))
            .説明者 = Me.Dlg印刷_訪問介護.cmb説明者.Text
            If Me.Dlg印刷_訪問介護.MyComboBox自社事業所名称リスト.SelectedIndex < 0 Then
                .説明事業所名称 = String.Empty
            Else
                .説明事業所名称 = Me.Dlg印刷_訪問介護.MyComboBox自社事業所名称リスト._GetSelected事業所名称
            End If
            .is事業所印出力 = Me.Dlg印刷_訪問介護.chk印出力.Checked

            .利用者確認欄文章 = Me.Dlg印刷_訪問介護.txt利用者欄文章.Text
            ' The user's explanation date always prints as the blank form, never as an entered
            ' date.
            .利用者説明日 = work利用者説明日

        End With
        Return pData
    End Function

    Protected Overrides Sub doPrint各計画書毎の印刷(arg印刷データ As List(Of List(Of c印刷_Cell)))

    End Sub
    ''' <summary>
    ''' Updates one text field of the M_初期値情報 row that matches the cached 更新キー, doubling any single
    ''' quotes in the key for the SQL literal. InvokeDlg印刷Screen2Field calls it only for values that
    ''' changed.
    ''' </summary>
    Protected Sub Save印刷ダイアログ情報To初期値情報(ByVal Field As String, ByVal Text As String)
        Dim tmpAdo As FCLib.cAdo = FCLib.fc.AdoObj_Upd
        tmpAdo.GetRs_Update("M_初期値情報", $"[更新キー] =  '{Replace(CStr(mCashManager.m初期値情報.更新キー), "'", "''")}'")
        tmpAdo.SetString(Field, Text)
        tmpAdo.Update()
    End Sub
    ''' <summary>
    ''' While the custom-title option is checked, the custom-title box is enabled and its label is
    ''' black. Otherwise both are greyed out again.
    ''' </summary>
    Private Sub rbタイトル_その他_CheckedChanged(sender As Object, e As EventArgs)
        If Dlg印刷_訪問介護.rbタイトル_その他.Checked Then
            Dlg印刷_訪問介護.txtその他タイトル.Enabled = True
            Dlg印刷_訪問介護.lblタイトル_その他.ForeColor = Color.Black
        Else
            Dlg印刷_訪問介護.txtその他タイトル.Enabled = False
            Dlg印刷_訪問介護.lblタイトル_その他.ForeColor = Color.DarkGray
        End If
    End Sub

End Class
