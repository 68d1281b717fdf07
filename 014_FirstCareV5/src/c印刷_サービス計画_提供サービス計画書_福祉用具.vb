' Runs the print dialog and printing for the equipment service plan, in three layouts chosen by
' the selected plan's edition (0, 1 or 2). When the base class raises Loaded印刷ダイアログ, the handler
' picks the target plan, attaches the dialog events, lays the dialog out for the edition and
' restores the options from the ini settings. Changing the target or the combined checkbox re-runs
' the layout logic. OK writes the options back before the base handling, and
' InvokeDlg印刷Screen2Field stores the consent text and the monitoring flag. DoPrint builds an
' ordered list of ActiveReports section reports for the edition and shows them in a preview.
' getEdition reads PrintTargetData, so every edition-dependent member follows the current target.
Imports BelriTix
Imports GrapeCity.ActiveReports

Public Class c印刷_サービス計画_提供サービス計画書_福祉用具
    Inherits Abstract印刷_計画書関連_作成リストあり


#Region " Members "

    ''' <summary>
    ''' Created in Create印刷Dialog and handed to the base class through Dlg印刷ダイアログ_作成リストあり. The
    ''' handlers below assume it already exists.
    ''' </summary>
    Private dlg印刷_福祉用具 As Dlg印刷_サービス計画_提供サービス計画書_福祉用具


#End Region

#Region "  Constructor "
    Public Sub New(ByVal ParentFom As Form, ByVal argFK_利用者 As String,
                             ByVal argArray作成状況リスト() As cデータ_基本, ByVal argSelected作成状況リストIndex As Integer,
                             ByVal argTargetデータ As cデータ_基本, ByVal argKeyOf関連データ As Integer)
        ' Passes an empty string as the first base argument. The remaining arguments go through
        ' unchanged.
        MyBase.New("", ParentFom, argFK_利用者, argArray作成状況リスト, argSelected作成状況リストIndex,
                   argTargetデータ, argKeyOf関連データ)

    End Sub
#End Region

    Private Sub Printer_Loaded印刷ダイアログ_福祉用具(sender As Object, e As EventArgs) Handles MyBase.Loaded印刷ダイアログ
        ' A target is taken from the combo only when none was set yet and the combo has a
        ' selection.
        If dlg印刷_福祉用具.cmb対象帳票作成日.SelectedIndex > -1 Then
            If Me.PrintTargetData Is Nothing Then
                Me.PrintTargetData = Me.作成状況データリスト(dlg印刷_福祉用具.cmb対象帳票作成日.SelectedIndex)
            End If
        End If
        ' The edition is read after the target is settled, because getEdition depends on
        ' PrintTargetData.
        Dim edition As Integer = getEdition()
        With Me.dlg印刷_福祉用具
            switchDisplay(edition)
            ' Handlers are attached before Checked is set to True. That way a change from the
            ' initial check also updates the consent controls.
            AddHandler .cmb対象帳票作成日.SelectedIndexChanged, AddressOf cmb対象帳票作成日_SelectedIndexChanged
            AddHandler .chk個別援助計画書.CheckedChanged, AddressOf chk個別援助計画書_CheckedChanged
            .chk個別援助計画書.Checked = True
            Call Setモニタリングシート印刷有無FromIni(.chkモニタリングシート)

            ' The combo is locked, so the target chosen at open time is the one printed.
            .cmb対象帳票作成日.Enabled = False       '2016/4/7　モニタリングシート印刷に備える

            '２０１３以降、個別援助計画書、福祉用具サービス計画書でも、管理番号印刷、自社情報印刷オプションが必要
            If FCLib.PropIni.PrintOption福祉用具個別援助計画_管理番号印刷 Then
                .Rdo管理番号印刷_する.Checked = True
            Else
                .Rdo管理番号印刷_しない.Checked = True
            End If
            If FCLib.PropIni.PrintOption福祉用具個別援助計画_自社情報印刷 Then
                .Rdo自社情報印刷_する.Checked = True
            Else
                .Rdo自社情報印刷_しない.Checked = True
            End If
        End With
    End Sub

    Private Sub cmb対象帳票作成日_SelectedIndexChanged(sender As Object, e As EventArgs)
        If dlg印刷_福祉用具.cmb対象帳票作成日.SelectedIndex > -1 Then
            Me.PrintTargetData = Me.作成状況データリスト(dlg印刷_福祉用具.cmb対象帳票作成日.SelectedIndex)
        End If
        ' A different target may have a different edition, so the layout is rebuilt.
        switchDisplay(getEdition())
    End Sub

    Private Function getEdition() As Integer
        ' With no target data, the edition defaults to 2, the layout with separate checkboxes.
        Dim Edition As Integer = 2
        If Me.PrintTargetData IsNot Nothing Then
            Edition = CType(Me.PrintTargetData, cデータ_サービス計画_提供サービス計画書_福祉用具).エディション
        End If
        Return Edition
    End Function

    Private Sub switchDisplay(ByVal edition As Integer)
        With Me.dlg印刷_福祉用具
            ' Editions 0 and 1 use one combined plan checkbox plus editable consent text. Edition
            ' 2 hides the consent text and offers three separate checkboxes instead.
            If edition <> 2 Then
                ' A consent text saved earlier for this edition wins. Otherwise edition 1 gets the
                ' agreement sentence and edition 0 gets the service-provision sentence.
                If 初期値情報_利用者同意欄文章 <> "" Then
                    .txt同意欄文章.Text = 初期値情報_利用者同意欄文章
                Else
                    .txt同意欄文章.Text = IIf(edition = 1,
                                            "以上、福祉用具サービス計画の内容について説明を受け、内容に同意し、計画書の交付を受けました。",
                                            "以上、福祉用具個別援助計画書に基づき、サービス提供を行います。").ToString
                End If
                .txt同意欄文章.MaxLength = 52
                .txt同意欄文章.Width = 640

                .txt同意欄文章.Enabled = True
                .Lbl同意欄.Visible = True

                .grp印刷オプション.Width = 708
                .Width = 756
                ' The consent text is shown only while the combined plan checkbox is checked,
                ' matching chk個別援助計画書_CheckedChanged.
                .txt同意欄文章.Visible = .chk個別援助計画書.Checked

                .chk個別援助計画書.Visible = True
                .chk基本情報.Visible = False
                .chk選定提案.Visible = False
                .chk利用計画.Visible = False
                ' The monitoring checkbox moves left here, because the three edition-2 checkboxes
                ' are hidden.
                .chkモニタリングシート.Left = 142

            Else
                .Lbl同意欄.Visible = False
                .txt同意欄文章.Visible = False
                .txt同意欄文章.Enabled = False
                .chk個別援助計画書.Visible = False
                .chk基本情報.Visible = True
                .chk選定提案.Visible = True '2016/9/12
                .chk利用計画.Visible = True '2016/10/5
                ' Every switch to edition 2 re-checks all three sections, so earlier unchecks are
                ' lost.
                .chk基本情報.Checked = True
                .chk選定提案.Checked = True
                .chk利用計画.Checked = True
                .chkモニタリングシート.Left = 242
            End If
            .btnOK.Location = New Point(530, 411)
            .btnCancel.Location = New Point(630, 411)

            ' Only edition 0 uses the individual support plan wording. Editions 1 and 2 both use
            ' the service plan wording.
            .Text = IIf(edition = 0, "印刷設定 福祉用具個別援助計画書", "印刷設定 福祉用具サービス計画書").ToString

            If edition = 0 Then
                .lblTitle1.Text = "※福祉用具個別援助計画書は、『一般社団法人　全国福祉用具専門相談員協会』"
                .lblTitle2.Text = "「ふくせん福祉用具個別援助計画書」「ふくせんモニタリングシート」に準拠しています。"
                .chk個別援助計画書.Text = "個別援助計画書"
            Else
                .lblTitle1.Text = "※福祉用具サービス計画書は、『一般社団法人　全国福祉用具専門相談員協会』"
                .lblTitle2.Text = "「ふくせん福祉用具サービス計画書」「ふくせんモニタリングシート」に準拠しています。"
                .chk個別援助計画書.Text = "サービス計画書"
            End If
        End With

    End Sub


    Private Sub chk個別援助計画書_CheckedChanged(sender As Object, e As EventArgs)
        Dim edition As Integer = getEdition()
        ' In edition 2 the consent controls stay hidden, so toggling the checkbox has no effect on
        ' them.
        If edition <> 2 Then
            With Me.dlg印刷_福祉用具
                .Lbl同意欄.Visible = .chk個別援助計画書.Checked
                .txt同意欄文章.Visible = .chk個別援助計画書.Checked
                .txt同意欄文章.Enabled = .chk個別援助計画書.Checked
            End With
        End If

    End Sub

    ''' <summary>
    ''' ダイアログ作成
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub Create印刷Dialog()

        Me.dlg印刷_福祉用具 = New Dlg印刷_サービス計画_提供サービス計画書_福祉用具

    End Sub

    ''' <summary>
    ''' 印刷するデータをセットするのに使用
    ''' </summary>
    ''' <param name="arg印刷データ"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub doPrint各計画書毎の印刷(ByVal arg印刷データ As System.Collections.Generic.List(Of System.Collections.Generic.List(Of c印刷_Cell)))

    End Sub

    ''' <summary>
    ''' メイン画面のモードに合わせたダイアログを表示
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides ReadOnly Property Dlg印刷ダイアログ_作成リストあり() As AbstractDlg印刷_計画書関連_作成リストあり
        Get
            Return Me.dlg印刷_福祉用具
        End Get
    End Property

    ''' <summary>
    ''' 印刷の方向
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides ReadOnly Property Its印刷方向() As FCLib.en.印刷_方向
        Get
            Return FCLib.en.印刷_方向.縦
        End Get
    End Property

    ''' <summary>
    ''' 作成状況リスト
    ''' </summary>
    ''' <param name="TargetData"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function make作成状況リストcombodata(ByVal TargetData As cデータ_基本) As FCLib.cComboData
        With CType(TargetData, cデータ_サービス計画_提供サービス計画書_福祉用具)
            ' Display text is the plan number padded to two digits, a space, then the era-style
            ' creation date. The value is the plain number. Example: number 3 gives "03 …" with
            ' value "3".
            Dim ComboData As New FCLib.cComboData(.計画書番号.ToString("00") & " " & _
                                           FCLib.fc.d日付関係.和暦YMD(.作成日, False), .計画書番号.ToString)
            Return ComboData
        End With

    End Function

    ''' <summary>
    ''' 印刷オプションの名称
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides ReadOnly Property 印刷ドキュメント名() As String
        Get
            ' The same name is returned for every edition, even though the preview titles differ.
            Return "福祉用具個別援助計画書"
        End Get
    End Property

    ''' <summary>
    ''' 印刷オプションの保存に必要(OKボタンクリック時に自動的に保存)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub Dlg印刷_btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        With Me.dlg印刷_福祉用具
            ' The ini options are stored before the base OK handling runs.
            FCLib.PropIni.PrintOption福祉用具個別援助計画_管理番号印刷 = .Rdo管理番号印刷_する.Checked
            FCLib.PropIni.PrintOption福祉用具個別援助計画_自社情報印刷 = .Rdo自社情報印刷_する.Checked
        End With

        MyBase.Dlg印刷_btnOK_Click(sender, e)
    End Sub

    ''' <summary>
    ''' 印刷処理
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub DoPrint()

        ' PrintTargetData must hold the welfare-equipment plan type, or this cast fails.
        Dim PrintTarget As cデータ_サービス計画_提供サービス計画書_福祉用具 = CType(Me.PrintTargetData, cデータ_サービス計画_提供サービス計画書_福祉用具)

        ' Edition 2 prints up to four independent reports: basic info, selection proposal, usage
        ' plan and monitoring. Each uses its own margins in the preview without margin settings.
        If PrintTarget.エディション = 2 Then
            Dim p As New BelriTix.c印刷プレビューActiveReports_余白設定なし(BelriTix.AR_en.印刷_方向.縦, "福祉用具サービス計画書", fcReport印刷.Get印刷設定(True, True), False)
            Dim reportlist As New List(Of GrapeCity.ActiveReports.SectionReport)

            Dim dlg As Dlg印刷_サービス計画_提供サービス計画書_福祉用具 = Me.dlg印刷_福祉用具
            ' Line breaks are removed so the consent text reaches the reports as a single line.
            Dim 同意文章 As String = dlg.txt同意欄文章.Text.Replace(Environment.NewLine, "")
            Dim printOption As New cデータ_サービス計画_提供サービス計画書_福祉用具_印刷オプション(Me.Its個人情報印刷抑止_計画書_アセスメント等,
                                                                                               dlg.Rdo管理番号印刷_する.Checked, dlg.Rdo自社情報印刷_する.Checked,
                                                                                               同意文章)
            If dlg.chk基本情報.Checked Then
                Dim rpt As New rptサービス計画_提供サービス計画書_福祉用具_基本情報_H30(PrintTarget, printOption)
                rpt.PageSettings.Margins.Top = 0.25
                rpt.PageSettings.Margins.Left = 0.73
                rpt.PageSettings.Margins.Bottom = 0.0
                rpt.PageSettings.Margins.Right = 0.23

                reportlist.Add(rpt)
            End If

            If dlg.chk選定提案.Checked Then
                Dim rpt As New rptサービス計画_提供サービス計画書_福祉用具_選定提案_H30(PrintTarget, printOption)
                rpt.PageSettings.Margins.Top = 0.25
                rpt.PageSettings.Margins.Left = 0.42
                rpt.PageSettings.Margins.Bottom = 0.28
                rpt.PageSettings.Margins.Right = 0.34

                reportlist.Add(rpt)
            End If

            If dlg.chk利用計画.Checked Then
                Dim rpt As New rptサービス計画_提供サービス計画書_福祉用具_利用計画_H30(PrintTarget, printOption)
                rpt.PageSettings.Margins.Top = 0.38
                rpt.PageSettings.Margins.Left = 0.42
                rpt.PageSettings.Margins.Bottom = 0.35
                rpt.PageSettings.Margins.Right = 0.34

                reportlist.Add(rpt)
            End If

            If dlg.chkモニタリングシート.Checked Then
                Dim rpt As New rptサービス計画_提供サービス計画書_福祉用具_モニタリング_H30(PrintTarget, printOption)
                rpt.PageSettings.Margins.Top = 0.4
                rpt.PageSettings.Margins.Left = 0.4
                rpt.PageSettings.Margins.Bottom = 0.4
                rpt.PageSettings.Margins.Right = 0.33

                reportlist.Add(rpt)
            End If
            ' The preview shows the reports in the order they were added, regardless of check
            ' order.
            p.Show(reportlist)
            dlg = Nothing

        ElseIf PrintTarget.エディション = 1 Then
            Dim p As New BelriTix.c印刷プレビューActiveReports_余白設定なし(BelriTix.AR_en.印刷_方向.縦, "福祉用具サービス計画書", fcReport印刷.Get印刷設定(True, True), False)
            Dim reportlist As New List(Of GrapeCity.ActiveReports.SectionReport)

            Dim dlg As Dlg印刷_サービス計画_提供サービス計画書_福祉用具 = Me.dlg印刷_福祉用具
            Dim 同意文章 As String = dlg.txt同意欄文章.Text.Replace(Environment.NewLine, "")
            Dim printOption As New cデータ_サービス計画_提供サービス計画書_福祉用具_印刷オプション(Me.Its個人情報印刷抑止_計画書_アセスメント等,
                                                                                               dlg.Rdo管理番号印刷_する.Checked, dlg.Rdo自社情報印刷_する.Checked,
                                                                                               同意文章)
            If dlg.chk個別援助計画書.Checked Then
                Dim rpt基本 As New rptサービス計画_提供サービス計画書_福祉用具_基本情報_H26(PrintTarget, printOption)
                rpt基本.PageSettings.Margins.Top = 0.25
                rpt基本.PageSettings.Margins.Left = 0.73
                rpt基本.PageSettings.Margins.Bottom = 0.0
                rpt基本.PageSettings.Margins.Right = 0.23

                Dim rpt利用 As New rptサービス計画_提供サービス計画書_福祉用具_利用計画_H26(PrintTarget, printOption)
                ' A zero top margin on the usage page, unlike the 0.25 on the basic page.
                rpt利用.PageSettings.Margins.Top = 0.0
                rpt利用.PageSettings.Margins.Left = 0.42
                rpt利用.PageSettings.Margins.Bottom = 0.28
                rpt利用.PageSettings.Margins.Right = 0.34

                reportlist.Add(rpt基本)
                reportlist.Add(rpt利用)
            End If

            If dlg.chkモニタリングシート.Checked Then
                Dim rptモニタリング As New rptサービス計画_提供サービス計画書_福祉用具_モニタリング_H26(PrintTarget, printOption)
                rptモニタリング.PageSettings.Margins.Top = 0.4
                rptモニタリング.PageSettings.Margins.Left = 0.4
                rptモニタリング.PageSettings.Margins.Bottom = 0.0
                rptモニタリング.PageSettings.Margins.Right = 0.33

                reportlist.Add(rptモニタリング)
            End If
            p.Show(reportlist)
            dlg = Nothing

        Else
            ' Any other edition uses the preview class with margin settings and the individual
            ' support plan title. The reports keep their own margins.
            Dim p As New BelriTix.c印刷プレビューActiveReports(BelriTix.AR_en.印刷_方向.縦, "福祉用具個別援助計画書", fcReport印刷.Get印刷設定(True, True), False, False)
            Dim reportlist As New List(Of GrapeCity.ActiveReports.SectionReport)

            Dim dlg As Dlg印刷_サービス計画_提供サービス計画書_福祉用具 = Me.dlg印刷_福祉用具
            Dim 同意文章 As String = dlg.txt同意欄文章.Text.Replace(Environment.NewLine, "")
            Dim printOption As New cデータ_サービス計画_提供サービス計画書_福祉用具_印刷オプション(Me.Its個人情報印刷抑止_計画書_アセスメント等,
                                                                                               dlg.Rdo管理番号印刷_する.Checked, dlg.Rdo自社情報印刷_する.Checked,
                                                                                               同意文章)
            If dlg.chk個別援助計画書.Checked Then
                Dim rpt基本 As New rptサービス計画_提供サービス計画書_福祉用具_基本情報(PrintTarget, printOption)
                Dim rpt利用 As New rptサービス計画_提供サービス計画書_福祉用具_利用計画(PrintTarget, printOption)

                reportlist.Add(rpt基本)
                reportlist.Add(rpt利用)
            End If


            If dlg.chkモニタリングシート.Checked Then
                Dim rptモニタリング As New rptサービス計画_提供サービス計画書_福祉用具_モニタリング(PrintTarget, printOption)

                reportlist.Add(rptモニタリング)
            End If
            p.Show(reportlist)
            dlg = Nothing
        End If
    End Sub

    Protected Overrides Sub InvokeDlg印刷Screen2Field()
        ' The base class reads the dialog first, then the consent text and the monitoring flag are
        ' stored.
        MyBase.InvokeDlg印刷Screen2Field()
        Screen2Field_同意欄文章() '2016/6/24
        Call Getモニタリングシート印刷有無Fromチェックボックス(dlg印刷_福祉用具.chkモニタリングシート)       '2016/4/7　モニタリングシート印刷に備える
    End Sub

#Region "福祉用具計画書独自項目（利用者同意欄、交付欄）"

    ''' <summary>
    ''' Ini情報/初期値情報の同意欄内容取得
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Ini情報更新キーの条件を付加しないのは、更新キーは年度情報が必要となり、単年度情報と結びつきソート順が崩れるため</remarks>
    Private Property 初期値情報_利用者同意欄文章() As String
        Set(ByVal Value As String)
            If getEdition() = 1 Then
                mCashManager.m初期値情報.福祉用具計画書_利用者同意欄文章_26 = Value
            Else
                mCashManager.m初期値情報.福祉用具計画書_利用者同意欄文章_24 = Value
            End If
        End Set
        Get
            If getEdition() = 1 Then
                Return mCashManager.m初期値情報.福祉用具計画書_利用者同意欄文章_26
            Else
                Return mCashManager.m初期値情報.福祉用具計画書_利用者同意欄文章_24
            End If

        End Get
    End Property


    ''' <summary>
    ''' 同意欄内容フィールド名
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private ReadOnly Property 利用者同意欄文章_フィールド名() As String
        Get
            ' Returns the column name that matches the cached value chosen by 初期値情報_利用者同意欄文章.
            If getEdition() = 1 Then
                Return "福祉用具計画書_利用者同意欄文章_26"
            Else
                Return "福祉用具計画書_利用者同意欄文章_24"
            End If

        End Get
    End Property

    ''' <summary>
    ''' 利用者同意欄_交付欄文字列格納
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Screen2Field_同意欄文章()
        With Me.dlg印刷_福祉用具
            ' The text is written only when it differs from the cached value and the box is
            ' visible. So edition 2, where the box is hidden, never saves it.
            If 初期値情報_利用者同意欄文章 <> .txt同意欄文章.Text Then
                If .txt同意欄文章.Visible Then
                    '署名欄_理由文字列をM_情報_初期値へ保存
                    Save同意欄_交付欄_文章To初期値情報(利用者同意欄文章_フィールド名, .txt同意欄文章.Text)

                    初期値情報_利用者同意欄文章 = .txt同意欄文章.Text
                End If

            End If
        End With
    End Sub


    Private Sub Save同意欄_交付欄_文章To初期値情報(ByVal Field As String, ByVal Text As String)
        With FCLib.fc.AdoObj_Upd
            ' Fetches the single initial-values record by its update key, sets one string column
            ' and writes it back.
            .GetRs_Update("M_初期値情報", String.Format("[更新キー] =  '{0}'", mCashManager.m初期値情報.更新キー))  '更新キー情報に基づき、M_情報_初期値テーブルのレコード取得
            .SetString(Field, Text)
            .Update()
        End With
    End Sub

#End Region

#Region "2016/4/7　モニタリングシート印刷に備える"

    ''' <summary>
    ''' The value is read from and written to the ini-backed settings object, so it persists between
    ''' dialogs.
    ''' </summary>
    Private Property モニタリングシート_印刷有無() As en.モニタリングシート印刷
        Get
            Return PropIni_.PrintOption福祉用具サービス計画書_モニタリングシート印刷
        End Get
        Set(ByVal value As en.モニタリングシート印刷)
            PropIni_.PrintOption福祉用具サービス計画書_モニタリングシート印刷 = value
        End Set
    End Property

    ''' <summary>
    ''' モニタリングシートon/offをini設定から取得
    ''' </summary>
    ''' <param name="chkモニタリングシート"></param>
    ''' <remarks></remarks>
    Protected Sub Setモニタリングシート印刷有無FromIni(ByVal chkモニタリングシート As CheckBox)
        ' Only あり checks the box; any other value leaves it unchecked.
        If モニタリングシート_印刷有無 = en.モニタリングシート印刷.あり Then
            chkモニタリングシート.Checked = True
        Else
            chkモニタリングシート.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' モニタリングシートチェックボックスの状態をメモリ、M_初期値情報更新キーに保存
    ''' </summary>
    ''' <param name="chkモニタリングシート"></param>
    ''' <remarks></remarks>
    Protected Sub Getモニタリングシート印刷有無Fromチェックボックス(ByVal chkモニタリングシート As CheckBox)
        ' The checkbox state is turned back into the enum that Setモニタリングシート印刷有無FromIni reads next
        ' time.
        If chkモニタリングシート.Checked Then
            モニタリングシート_印刷有無 = en.モニタリングシート印刷.あり
        Else
            モニタリングシート_印刷有無 = en.モニタリングシート印刷.なし
        End If
    End Sub

#End Region

End Class
