''' <summary>
''' Prints the visiting-care plan (訪問介護計画書) on top of the shared provided-service-plan print base.
''' The constructor loads one plan record per creation-status entry into listKeikakusyoData; the
''' dialog's date combo then uses those records to enable or disable the title options.
''' InvokeLoad時Controlセット fills the dialog from saved defaults (mCashManager.m初期値情報 and PropIni_).
''' InvokeDlg印刷Screen2Field writes the dialog back, persisting only values that changed. DoPrint
''' then picks the ActiveReports path when the plan has long-term goals, or the older cell-based
''' preview otherwise.
''' </summary>
Public Class c提供サービス計画書_印刷_訪問介護
    Inherits Abstract印刷_サービス計画_提供サービス計画書
#Region "Public Property"

#Region "Dialog"
    ''' <summary>
    ''' Created in Create印刷Dialog and handed to the base through Dlg印刷_提供サービス計画; every other member
    ''' reads controls from it, so it must exist before loading or printing.
    ''' </summary>
    Private Dlg印刷_訪問介護 As Dlg提供サービス計画書_印刷_訪問介護
#End Region

    ''' <summary>
    ''' Routes the base's consent-text setting to the visiting-care slot of the cached defaults, so
    ''' reads and writes hit the same value.
    ''' </summary>
    Protected Overrides Property 初期値情報_利用者同意欄文章 As String
        Get
            Return mCashManager.m初期値情報.訪問介護計画書_利用者同意欄文章
        End Get
        Set(value As String)
            mCashManager.m初期値情報.訪問介護計画書_利用者同意欄文章 = value
        End Set
    End Property
    ''' <summary>
    ''' The returned text matches the 初期値情報 property name that the accessor above reads and writes.
    ''' </summary>
    Protected Overrides ReadOnly Property 利用者同意欄文章_フィールド名 As String
        Get
            Return "訪問介護計画書_利用者同意欄文章"
        End Get
    End Property
    ''' <summary>
    ''' Consent wording used when no saved text exists.
    ''' </summary>
    Protected Overrides ReadOnly Property 利用者同意欄文章_未設定時文字列 As String
        Get
            Return "上記計画書の説明を受け内容の同意をしました。"
        End Get
    End Property
    Protected Overrides ReadOnly Property 印刷ドキュメント名 As String
        Get
            Return "訪問介護計画書"
        End Get
    End Property
    ''' <summary>
    ''' Only creates the dialog instance; Init印刷Dialog configures it afterwards.
    ''' </summary>
    Protected Overrides Sub Create印刷Dialog()
        Dlg印刷_訪問介護 = New Dlg提供サービス計画書_印刷_訪問介護
    End Sub
    ''' <summary>
    ''' The group caption depends on mIs計画書作成日, which the constructor sets, so this must run after
    ''' construction.
    ''' </summary>
    Protected Overrides Sub Init印刷Dialog()
        MyBase.Init印刷Dialog()
        If mIs計画書作成日 Then
            Dlg印刷_訪問介護.gb対象帳票作成日.Text = "計画書作成日を選択"
        Else
            Dlg印刷_訪問介護.gb対象帳票作成日.Text = "基本情報作成日を選択"
        End If
    End Sub

#End Region


#Region "private Property"
    ''' <summary>
    ''' True when the creation-status list holds plan records; false when it holds basic-information
    ''' records.
    ''' </summary>
    Private mIs計画書作成日 As Boolean
    ''' <summary>
    ''' Plan being printed, set by DoPrint and read by both print paths and Get訪問介護計画書_印刷データ.
    ''' </summary>
    Private mデータ_計画書 As cデータ_提供サービス計画書_訪問介護計画書
    ''' <summary>
    ''' Copied from chk訪問介護計画書 in InvokeDlg印刷Screen2Field; both print paths skip the plan page when
    ''' false.
    ''' </summary>
    Private Is印刷対象_訪問介護計画書 As Boolean
    ''' <summary>
    ''' Parallel to 作成状況データリスト: entry i is the plan loaded for combo row i, so SelectedIndex indexes
    ''' it directly.
    ''' </summary>
    Private listKeikakusyoData As New List(Of cデータ_提供サービス計画書_訪問介護計画書)

    Protected Overrides ReadOnly Property Dlg印刷_提供サービス計画 As AbstractDlg印刷_サービス計画_提供サービス計画書
        Get
            Return Dlg印刷_訪問介護
        End Get
    End Property

    Protected Overrides Function Create印刷用_データ_基本情報インスタンス() As Abstractデータ_提供サービス計画書_基本情報v5
        Return New cデータ_提供サービス計画書_基本情報_訪問介護
    End Function
#End Region

    ''' <summary>
    ''' Syncs title options with the plan behind the selected creation date; it is also called once
    ''' at load with Nothing arguments.
    ''' </summary>
    Private Sub cmb対象帳票作成日SelectChanged(sender As Object, e As EventArgs)

        ' No plans loaded, so there is no record to inspect.
        If listKeikakusyoData.Count = 0 Then
            Exit Sub
        End If

        ' Stops when the selected row has no matching plan, e.g. Count 2 with SelectedIndex 2.
        If listKeikakusyoData.Count - 1 < Dlg印刷_訪問介護.cmb対象帳票作成日.SelectedIndex Then
            Exit Sub
        End If

        ' A plan flagged as a 定期巡回 nursing plan gets a fixed title, so the preventive-care title
        ' option is disabled for it.
        Dlg印刷_訪問介護.rbタイトル_介護予防訪問介護計画書.Enabled = listKeikakusyoData(Dlg印刷_訪問介護.cmb対象帳票作成日.SelectedIndex).定期巡回随時対応型訪問介護_中黒_看護計画書として作成 = False

        Dlg印刷_訪問介護.rbタイトル_その他.Enabled = listKeikakusyoData(Dlg印刷_訪問介護.cmb対象帳票作成日.SelectedIndex).定期巡回随時対応型訪問介護_中黒_看護計画書として作成 = False

        ' Grays the label only; re-enabling leaves the colour to rbタイトル_その他_CheckedChanged.
        If Dlg印刷_訪問介護.rbタイトル_その他.Enabled = False Then
            Dlg印刷_訪問介護.lblタイトル_その他.ForeColor = Color.DarkGray
        End If

        ' A plan with any long-term goal rows counts as the new format; the dialog switches its
        ' new/old options on that.
        Dim is新計画書有効 As Boolean = listKeikakusyoData(Dlg印刷_訪問介護.cmb対象帳票作成日.SelectedIndex).訪問介護計画書_長期目標List.Any
        Dlg印刷_訪問介護.Set新旧有効オプション(is新計画書有効)
    End Sub
    ''' <summary>
    ''' The free-text title box and its label are usable only while the "other" title option is
    ''' checked.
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

    ''' <summary>
    ''' Passes 訪問介護 as the service kind to the base, then loads a plan for each creation-status
    ''' entry, reading 作成状況データリスト after the base constructor has run.
    ''' </summary>
    Public Sub New(ParentFom As Form, argFK_利用者 As String,
                   argArray作成状況リスト() As cデータ_基本, argSelected作成状況リストIndex As Integer,
                   argTargetデータ As cデータ_基本, argKeyOf関連データ As Integer)
        MyBase.New(ParentFom, argFK_利用者, argArray作成状況リスト, argSelected作成状況リストIndex, argTargetデータ, argKeyOf関連データ, en.サービス種類.訪問介護)
        ' With no target, or a plan as target, the list entries are plans and their FK_計画基準
        ' selects the plan row.
        If argTargetデータ Is Nothing OrElse TypeOf argTargetデータ Is cデータ_提供サービス計画書_訪問介護計画書 Then
            ' Each LoadData call builds a filter such as "[FK_計画基準] = 15" and loads one plan per
            ' entry.
            listKeikakusyoData = 作成状況データリスト.Select(Function(d As cデータ_基本)
                                                             Dim data As New cデータ_提供サービス計画書_訪問介護計画書
                                                             data.LoadData("", $"[FK_計画基準] = {CType(d, cデータ_提供サービス計画書_訪問介護計画書).FK_計画基準}", "")
                                                             Return data
                                                         End Function).ToList()

            mIs計画書作成日 = True
        Else
            ' Otherwise the entries are basic-information records, whose PK_計画基準 is the key that
            ' plans reference through FK_計画基準.
            listKeikakusyoData = 作成状況データリスト.Select(Function(d As cデータ_基本)
                                                             Dim data As New cデータ_提供サービス計画書_訪問介護計画書
                                                             data.LoadData("", $"[FK_計画基準] = {CType(d, cデータ_提供サービス計画書_基本情報_訪問介護).PK_計画基準}", "")
                                                             Return data
                                                         End Function).ToList()
            mIs計画書作成日 = False
        End If
    End Sub

#Region "Screen2Field"
    ''' <summary>
    ''' Runs the base first, then stores each visiting-care option as "1"/"0" or text and calls
    ''' Save同意欄_交付欄_文章To初期値情報 only when it differs from the cache, so unchanged settings cause no
    ''' save.
    ''' </summary>
    Protected Overrides Sub InvokeDlg印刷Screen2Field()
        MyBase.InvokeDlg印刷Screen2Field()
        Is印刷対象_訪問介護計画書 = Dlg印刷_訪問介護.chk訪問介護計画書.Checked

        Dim s利用者同意欄出力 As String = If(Dlg印刷_訪問介護.chk利用者同意欄.Checked, "1", "0")
        If mCashManager.m初期値情報.訪問介護計画書_利用者同意欄出力 <> s利用者同意欄出力 Then
            mCashManager.m初期値情報.訪問介護計画書_利用者同意欄出力 = s利用者同意欄出力
            Save同意欄_交付欄_文章To初期値情報("訪問介護計画書_利用者同意欄出力", s利用者同意欄出力)
        End If

        Dim s同意欄印出力 As String = If(Dlg印刷_訪問介護.chk同意欄_印出力.Checked, "1", "0")
        If mCashManager.m初期値情報.訪問介護計画書_同意欄印出力 <> s同意欄印出力 Then
            mCashManager.m初期値情報.訪問介護計画書_同意欄印出力 = s同意欄印出力
            Save同意欄_交付欄_文章To初期値情報("訪問介護計画書_同意欄印出力", s同意欄印出力)
        End If

        Dim s交付欄出力 As String = If(Dlg印刷_訪問介護.chk交付欄.Checked, "1", "0")
        If mCashManager.m初期値情報.訪問介護計画書_交付欄出力 <> s交付欄出力 Then
            mCashManager.m初期値情報.訪問介護計画書_交付欄出力 = s交付欄出力
            Save同意欄_交付欄_文章To初期値情報("訪問介護計画書_交付欄出力", s交付欄出力)
        End If

        Dim s交付欄印出力 As String = If(Dlg印刷_訪問介護.chk交付欄_印出力.Checked, "1", "0")
        If mCashManager.m初期値情報.訪問介護計画書_交付欄印出力 <> s交付欄印出力 Then
            mCashManager.m初期値情報.訪問介護計画書_交付欄印出力 = s交付欄印出力
            Save同意欄_交付欄_文章To初期値情報("訪問介護計画書_交付欄印出力", s交付欄印出力)
        End If

        Dim s印刷時サービス番号 As String
        Dim s印刷時事業所名称 As String
        ' With no office selected, the number and name are stored as empty strings, replacing any
        ' saved office.
        If Dlg印刷_訪問介護.MyComboBox自社事業所名称リスト.SelectedIndex < 0 Then
            s印刷時サービス番号 = String.Empty
            s印刷時事業所名称 = String.Empty
        Else
            s印刷時サービス番号 = Dlg印刷_訪問介護.MyComboBox自社事業所名称リスト._SelectedIsサービス番号
            s印刷時事業所名称 = Dlg印刷_訪問介護.MyComboBox自社事業所名称リスト._GetSelected事業所名称
        End If
        If mCashManager.m初期値情報.訪問介護計画書_印刷時サービス番号 <> s印刷時サービス番号 Then
            mCashManager.m初期値情報.訪問介護計画書_印刷時サービス番号 = s印刷時サービス番号
            Save同意欄_交付欄_文章To初期値情報("訪問介護計画書_印刷時サービス番号", s印刷時サービス番号)
        End If
        If mCashManager.m初期値情報.訪問介護計画書_印刷時事業所名称 <> s印刷時事業所名称 Then
            mCashManager.m初期値情報.訪問介護計画書_印刷時事業所名称 = s印刷時事業所名称
            Save同意欄_交付欄_文章To初期値情報("訪問介護計画書_印刷時事業所名称", s印刷時事業所名称)
        End If

        Dim s事業所印出力 As String = If(Dlg印刷_訪問介護.chk事業所_印出力.Checked, "1", "0")
        If mCashManager.m初期値情報.訪問介護計画書_事業所印出力 <> s事業所印出力 Then
            mCashManager.m初期値情報.訪問介護計画書_事業所印出力 = s事業所印出力
            Save同意欄_交付欄_文章To初期値情報("訪問介護計画書_事業所印出力", s事業所印出力)
        End If

        If mCashManager.m初期値情報.訪問介護計画書_サービス提供案内欄文章 <> Dlg印刷_訪問介護.txtサービス提供案内欄文章.Text Then
            mCashManager.m初期値情報.訪問介護計画書_サービス提供案内欄文章 = Dlg印刷_訪問介護.txtサービス提供案内欄文章.Text
            Save同意欄_交付欄_文章To初期値情報("訪問介護計画書_サービス提供案内欄文章", Dlg印刷_訪問介護.txtサービス提供案内欄文章.Text)
        End If
        If mCashManager.m初期値情報.訪問介護計画書_交付欄文章 <> Dlg印刷_訪問介護.txt交付欄文章.Text Then
            mCashManager.m初期値情報.訪問介護計画書_交付欄文章 = Dlg印刷_訪問介護.txt交付欄文章.Text
            Save同意欄_交付欄_文章To初期値情報("訪問介護計画書_交付欄文章", Dlg印刷_訪問介護.txt交付欄文章.Text)
        End If
        If mCashManager.m初期値情報.訪問介護計画書_その他タイトル <> Dlg印刷_訪問介護.txtその他タイトル.Text Then
            mCashManager.m初期値情報.訪問介護計画書_その他タイトル = Dlg印刷_訪問介護.txtその他タイトル.Text
            Save同意欄_交付欄_文章To初期値情報("訪問介護計画書_その他タイトル", Dlg印刷_訪問介護.txtその他タイトル.Text)
        End If

        ' Explainer and deliverer names go to PropIni_ every time, with no change check.
        PropIni_.訪問介護計画書_説明者 = Dlg印刷_訪問介護.cmb説明者.Text
        PropIni_.訪問介護計画書_交付者 = Dlg印刷_訪問介護.cmb交付者.Text
    End Sub
#End Region

#Region "Load"
    ''' <summary>
    ''' The base sets shared controls first; this then applies fixed defaults and saved values for
    ''' the visiting-care controls.
    ''' </summary>
    Protected Overrides Sub InvokeLoad時Controlセット()
        MyBase.InvokeLoad時Controlセット()

        With Dlg印刷_訪問介護

            .chk利用者状況.Checked = True
            .chk訪問介護計画書.Checked = True

            .rbタイトル_訪問介護計画書.Checked = True
            .chk介護予防.Checked = False
            .chk介護予防.Visible = False
            .rbタイトル_介護予防訪問介護計画書.Checked = False
            .rbタイトル_その他.Checked = False
            .lblタイトル_その他.ForeColor = Color.DarkGray
            .txtその他タイトル.Enabled = False

            ' Any stored value other than "0", including an empty string, leaves the box checked.
            .chk利用者同意欄.Checked = If(mCashManager.m初期値情報.訪問介護計画書_利用者同意欄出力 = "0", False, True)

            .chk交付欄.Checked = If(mCashManager.m初期値情報.訪問介護計画書_交付欄出力 = "0", False, True)
            .chk同意欄_印出力.Checked = If(mCashManager.m初期値情報.訪問介護計画書_同意欄印出力 = "0", False, True)
            .chk交付欄_印出力.Checked = If(mCashManager.m初期値情報.訪問介護計画書_交付欄印出力 = "0", False, True)

            .chk事業所_印出力.Checked = If(mCashManager.m初期値情報.訪問介護計画書_事業所印出力 = "0", False, True)

            ' An empty saved text falls back to the built-in wording; the same pattern follows for
            ' the delivery text and the custom title.
            If mCashManager.m初期値情報.訪問介護計画書_サービス提供案内欄文章 <> "" Then
                .txtサービス提供案内欄文章.Text = mCashManager.m初期値情報.訪問介護計画書_サービス提供案内欄文章
            Else
                .txtサービス提供案内欄文章.Text = "上記の訪問計画に基づきサービス提供を行います。"
            End If
            If mCashManager.m初期値情報.訪問介護計画書_交付欄文章 <> "" Then
                .txt交付欄文章.Text = mCashManager.m初期値情報.訪問介護計画書_交付欄文章
            Else
                .txt交付欄文章.Text = "上記計画書を交付し内容の説明をしました。"
            End If
            If mCashManager.m初期値情報.訪問介護計画書_その他タイトル <> "" Then
                .txtその他タイトル.Text = mCashManager.m初期値情報.訪問介護計画書_その他タイトル
            Else
                .txtその他タイトル.Text = ""
            End If

            .cmb交付者.Items.Clear()
            ' Only entries that are not Nothing and have IsYuko set are listed, as "Sei Mei" with
            ' the staff code as the item value.
            For Each m In mCashManager.mSyokuinJoho
                If m IsNot Nothing AndAlso m.IsYuko Then
                    .cmb交付者.Items.Add(New FCLib.cComboData(m.Sei & " " & m.Mei, m.SyokuinCode))
                End If
            Next
            ' Restores the last deliverer typed or chosen; an empty saved value keeps the combo's
            ' current text.
            If PropIni_.訪問介護計画書_交付者 <> "" Then
                .cmb交付者.Text = PropIni_.訪問介護計画書_交付者
            End If

            .cmb説明者.Items.Clear()
            For Each m In mCashManager.mSyokuinJoho
                If m IsNot Nothing AndAlso m.IsYuko Then
                    .cmb説明者.Items.Add(New FCLib.cComboData(m.Sei & " " & m.Mei, m.SyokuinCode))
                End If
            Next

            If PropIni_.訪問介護計画書_説明者 <> "" Then
                .cmb説明者.Text = PropIni_.訪問介護計画書_説明者
            End If

            .MyComboBox自社事業所名称リスト._InitCombo_認証適用後_訪問介護()
            ' Handlers are attached only after the controls are populated, so the default settings
            ' above do not trigger them.
            AddHandler Dlg印刷_訪問介護.cmb対象帳票作成日.SelectedIndexChanged, AddressOf cmb対象帳票作成日SelectChanged
            AddHandler Dlg印刷_訪問介護.rbタイトル_その他.CheckedChanged, AddressOf rbタイトル_その他_CheckedChanged

            ' Direct call so the title options match the initially selected date before the user
            ' changes anything.
            cmb対象帳票作成日SelectChanged(Nothing, Nothing)

            ' With no print target, the individual-print notice is shown.
            If Me.PrintTargetData Is Nothing Then
                .lbl個別印刷文言.Visible = True
            End If
        End With
    End Sub
#End Region

#Region "印刷処理"

#Region "Sub DoPrint "
    ''' <summary>
    ''' Uses the target plan if there is one, otherwise loads the plan whose FK_計画基準 equals
    ''' mKeyOf関連データ.
    ''' </summary>
    Public Overrides Sub DoPrint()
        If TypeOf PrintTargetData Is cデータ_提供サービス計画書_訪問介護計画書 Then
            mデータ_計画書 = PrintTargetData
            ' Goal and content rows are loaded on demand only when the goal list has not been
            ' filled yet.
            If mデータ_計画書.訪問介護計画書_長期目標List Is Nothing Then
                mデータ_計画書.Load訪問介護計画書_援助目標行データ()
                mデータ_計画書.Load訪問介護計画書_援助内容行データ()
            End If
        Else
            mデータ_計画書 = New cデータ_提供サービス計画書_訪問介護計画書
            mデータ_計画書.LoadData("", $"[FK_計画基準] = {mKeyOf関連データ}", "")
        End If

        ' Any long-term goal row selects the ActiveReports layout; a plan with none uses the
        ' cell-based preview.
        If mデータ_計画書.訪問介護計画書_長期目標List.Any Then
            Dim list印刷データ2 As New List(Of GrapeCity.ActiveReports.SectionReport)
            doPrint各計画書毎の印刷ToAR(list印刷データ2)
        Else
            Module上の印刷データ = New List(Of List(Of c印刷_Cell))
            '印刷データの作成
            Dim w印刷プレビュー As New c印刷プレビュー(Its印刷方向, 印刷ドキュメント名)
            doPrint各計画書毎の印刷(Module上の印刷データ)
            ' Shows the preview over indices 0 through Count - 1 of Module上の印刷データ.
            w印刷プレビュー.Show(0, Me.Module上の印刷データ.Count - 1)
        End If


    End Sub

    ''' <summary>
    ''' Custom item text is built only on the visiting-care tab's page 2 or on the list tab; every
    ''' other case goes to the base builder.
    ''' </summary>
    Protected Overrides Function make作成状況リストcombodata(TargetData As cデータ_基本) As FCLib.cComboData
        If Run.MinorNo = en.タブシート_番号.提供サービス計画書_訪問介護 AndAlso Run.PageNo = 2 Then

        ElseIf Run.MinorNo = en.タブシート_番号.提供サービス計画書_一覧 Then

        Else
            GoTo SetNormalComboData
        End If
        ' Text is the plan number padded by "0#" plus a full-width space and the 和暦 creation date
        ' (e.g. 3 becomes "03"); the value is FK_計画基準.
        Dim Data = CType(TargetData, cデータ_提供サービス計画書_訪問介護計画書)
            Return New FCLib.cComboData(Format(Data.計画書番号, "0#") & "　" &
                                        FCLib.fc.d日付関係.和暦YMD(Data.作成日, False),
                                        Data.FK_計画基準)
SetNormalComboData:
        Return MyBase.make作成状況リストcombodata(TargetData)
    End Function

    ''' <summary>
    ''' Cell-based path: after the base pages, appends one page list holding the header and body
    ''' when the plan page is requested.
    ''' </summary>
    Protected Overrides Sub doPrint各計画書毎の印刷(arg印刷データ As List(Of List(Of c印刷_Cell)))
        Call MyBase.doPrint各計画書毎の印刷(arg印刷データ)

        Dim list印刷データ As New List(Of c印刷_Cell)
        ' Header and body are laid out against the printable width, with xIndex as the shared
        ' running position.
        Dim xMAXINDEX As Integer = m印刷処理.PrintableSize.Width
        Dim xIndex As Integer = 0
        If Me.Is印刷対象_訪問介護計画書 Then
            Dim listタイトル As New List(Of String)
            ' The 定期巡回 flag forces a two-line fixed title and ignores the dialog's title choice.
            If mデータ_計画書.定期巡回随時対応型訪問介護_中黒_看護計画書として作成 Then
                listタイトル.Add("定期巡回・随時対応型")
                listタイトル.Add("訪問介護看護計画書")
            Else
                If Dlg印刷_訪問介護.rbタイトル_その他.Checked Then
                    ' Uses the cached custom title, which InvokeDlg印刷Screen2Field has just copied
                    ' from txtその他タイトル.
                    listタイトル.Add(mCashManager.m初期値情報.訪問介護計画書_その他タイトル)
                Else
                    listタイトル.Add("訪問介護計画書")
                End If
            End If

            データ_基本情報.PrintKeikakusyoHeader(xMAXINDEX,
                  list印刷データ, xIndex, listタイトル,
                      Not mデータ_計画書.定期巡回随時対応型訪問介護_中黒_看護計画書として作成 AndAlso Dlg印刷_訪問介護.rbタイトル_介護予防訪問介護計画書.Checked,
                      mデータ_計画書.作成日,
                      Not mデータ_計画書.定期巡回随時対応型訪問介護_中黒_看護計画書として作成 AndAlso Dlg印刷_訪問介護.rbタイトル_その他.Checked)

            ' Body rows are appended to the same list after the header, continuing from the xIndex
            ' the header left.
            mデータ_計画書.PrintKeikakusyo(データ_基本情報, xMAXINDEX, list印刷データ, xIndex)

            m印刷処理.PrintDataListOfList.Add(list印刷データ)

        End If
    End Sub

    ''' <summary>
    ''' ActiveReports path: after the base reports, adds the visiting-care report, then previews
    ''' everything or reports that there is nothing.
    ''' </summary>
    Protected Overrides Sub doPrint各計画書毎の印刷ToAR(arg印刷データ As List(Of GrapeCity.ActiveReports.SectionReport))
        Call MyBase.doPrint各計画書毎の印刷ToAR(arg印刷データ)

        If Me.Is印刷対象_訪問介護計画書 Then
            Dim mデータ_計画書_基本情報 As New cデータ_提供サービス計画書_基本情報_訪問介護
            ' Basic information is loaded where PK_計画基準 equals mKeyOf関連データ, the key DoPrint uses
            ' as FK_計画基準 for the plan.
            mデータ_計画書_基本情報.LoadData("", $"[PK_計画基準] = {mKeyOf関連データ}", "")


            Dim title As String
            ' Title priority: 定期巡回 flag, then the custom text box, then preventive care, then the
            ' default title.
            If mデータ_計画書.定期巡回随時対応型訪問介護_中黒_看護計画書として作成 Then
                title = "定期巡回・随時対応型訪問介護看護計画書"
            Else
                If Dlg印刷_訪問介護.rbタイトル_その他.Checked Then
                    title = Dlg印刷_訪問介護.txtその他タイトル.Text
                ElseIf Dlg印刷_訪問介護.rbタイトル_介護予防訪問介護計画書.Checked Then
                    title = "介護予防訪問介護計画書"
                Else
                    title = "訪問介護計画書"
                End If

            End If

            Dim データ計画書 = Get訪問介護計画書_印刷データ()

            Dim 印刷データ_Title As New cデータ_Title訪問介護_印刷(title,
                                                             mデータ_計画書.FK_利用者,
                                                             Format(mデータ_計画書.計画書番号, "0#"),
                                                             mデータ_計画書.作成日,
                                                             mデータ_計画書.作成者,
                                                             2, Dlg印刷_訪問介護.date枠外作成年月日._My日付, "", mデータ_計画書.暫定版として作成)
            Dim 印刷データ_基本情報 As New cデータ_サービス計画_基本情報_印刷(mデータ_計画書.FK_利用者,
                                                             mデータ_計画書.作成日, mデータ_計画書_基本情報,
                                                             False, False)

            ' The report receives the detail data, the title block, the basic information and the
            ' plan record itself.
            Dim Report As New rpt訪問介護計画書
            Report.印刷データ = データ計画書
            Report.印刷データ_Title = 印刷データ_Title
            Report.印刷データ_基本情報 = 印刷データ_基本情報
            Report.計画書 = mデータ_計画書

            arg印刷データ.Add(Report)

        End If

        ' Empty when neither the base nor this class added a report, e.g. every print checkbox
        ' cleared.
        If arg印刷データ.Count = 0 Then
            MsgBox("印刷データはありません。")
            Exit Sub
        Else
            ' This local variable hides the inherited m印刷処理 used by the cell-based path.
            Dim m印刷処理 As BelriTix.c印刷プレビューActiveReports
            Dim document_name As String
            ' The document name follows the plan option: "<name>様 訪問介護計画書" when it is printed,
            ' otherwise the user-status record title.
            If Me.Is印刷対象_訪問介護計画書 Then
                document_name = mデータ_計画書.利用者_氏名 & "様 訪問介護計画書"
            Else
                document_name = mデータ_計画書.利用者_氏名 & "様 利用者状況記録"
            End If
            m印刷処理 = New BelriTix.c印刷プレビューActiveReports(BelriTix.AR_en.印刷_方向.縦, document_name, fcReport印刷.Get印刷設定(True, True), False, True)
            m印刷処理.Show(arg印刷データ)
        End If
    End Sub

#End Region

#End Region

#Region "データセット"

    ''' <summary>
    ''' Copies plan fields and dialog inputs into the report data object; it needs mデータ_計画書 already
    ''' set by DoPrint.
    ''' </summary>
    Private Function Get訪問介護計画書_印刷データ() As cデータ_訪問介護計画書_印刷
        Dim mData計画書印刷 As New cデータ_訪問介護計画書_印刷
        With mData計画書印刷
            .日常生活全般の状況 = mデータ_計画書.日常生活全般の状況
            .助言 = mデータ_計画書.理学療法士_医師等の助言
            .is状況欄出力 = mデータ_計画書.印刷対象_状況
            .is助言欄出力 = mデータ_計画書.印刷対象_助言
            .長期目標List = mデータ_計画書.訪問介護計画書_長期目標List
            .ご本人及びご家族の希望 = mデータ_計画書.本人家族の希望
            .ご本人及びご家族様へのお願い = mデータ_計画書.本人家族へのお願い
            .サービス区分List = mデータ_計画書.訪問介護計画書_サービス区分List
            ' Called after サービス区分List has been assigned on the object.
            .Set週間予定()
            .特記事項 = mデータ_計画書.特記事項
            .is特記事項欄出力 = mデータ_計画書.印刷対象_特記事項

            '欄外の作成年月日が空白でも欄外の日付は印刷する
            Dim 作成年月日str As String
            ' #12:00:00 AM# is the default Date, treated here as a blank picker.
            If Dlg印刷_訪問介護.date枠外作成年月日._My日付 = #12:00:00 AM# Then
                作成年月日str = ""
            Else
                作成年月日str = FCLib.fc.d日付関係.和暦YMD(Dlg印刷_訪問介護.date枠外作成年月日._My日付, False)
            End If

            ' Keeps only the first two characters of the 和暦 string as the prefix of a blank
            ' year/month/day template.
            Dim s年月日1 As String = ""
            If 作成年月日str <> "" Then
                s年月日1 = Strings.Left(作成年月日str, 2)
            End If
            Dim S年月日2 As String = s年月日1 & "　　　年　　　月　　　日"

            .サービス提供案内欄文章 = Dlg印刷_訪問介護.txtサービス提供案内欄文章.Text
            ' A blank explanation date prints the handwriting template; a set date prints in full
            ' 和暦.
            .説明日 = If(Dlg印刷_訪問介護.date説明日._My日付 = #12:00:00 AM#, S年月日2,
                                                FCLib.fc.d日付関係.和暦YMD(Dlg印刷_訪問介護.date説明日._My日付, False))
            .説明者 = Dlg印刷_訪問介護.cmb説明者.Text
            ' With no office selected, name and address are emptied and 印刷時事業所電話FAX is left
            ' untouched.
            If Dlg印刷_訪問介護.MyComboBox自社事業所名称リスト.SelectedIndex < 0 Then
                .印刷時事業所名称 = String.Empty
                .印刷時事業所住所 = String.Empty
            Else
                Dim mJigyosyoS = mCashManager.Get_サービス事業所情報_PK_Key(Dlg印刷_訪問介護.MyComboBox自社事業所名称リスト._GetSelected事業所PK_Key)
                .印刷時事業所名称 = Dlg印刷_訪問介護.MyComboBox自社事業所名称リスト._GetSelected事業所名称
                .印刷時事業所住所 = "〒 " & mJigyosyoS.住所_郵便番号 & "　" & mJigyosyoS.住所_都道府県 & mJigyosyoS.住所_市区町村 & mJigyosyoS.住所_その他 & mJigyosyoS.住所_その他2
                ' Joins phone and fax with " / " only when both exist; with only FAX the result is
                ' "FAX " plus the number.
                Dim sTELFAX As String = ""
                If mJigyosyoS.TEL <> "" Then
                    sTELFAX = sTELFAX & "電話 " & mJigyosyoS.TEL
                End If
                If mJigyosyoS.FAX <> "" Then
                    sTELFAX = sTELFAX & If(sTELFAX = "", "", " / ") & "FAX " & mJigyosyoS.FAX
                End If
                .印刷時事業所電話FAX = sTELFAX
            End If
            .is事業所印出力 = Dlg印刷_訪問介護.chk事業所_印出力.Checked

            .同意欄文章 = Dlg印刷_訪問介護.txt同意欄文章.Text
            ' The consent date always prints as the blank template, with no date picker involved.
            .同意日 = S年月日2
            .is同意欄出力 = Dlg印刷_訪問介護.chk利用者同意欄.Checked
            .is同意欄印出力 = Dlg印刷_訪問介護.chk同意欄_印出力.Checked
            .交付欄文章 = Dlg印刷_訪問介護.txt交付欄文章.Text
            ' Like the explanation date, a blank delivery date falls back to the template.
            .交付日 = If(Dlg印刷_訪問介護.date交付日._My日付 = #12:00:00 AM#, S年月日2,
                                                FCLib.fc.d日付関係.和暦YMD(Dlg印刷_訪問介護.date交付日._My日付, False))
            .交付者 = Dlg印刷_訪問介護.cmb交付者.Text
            .is交付欄出力 = Dlg印刷_訪問介護.chk交付欄.Checked
            .is交付欄印出力 = Dlg印刷_訪問介護.chk交付欄_印出力.Checked
        End With
        Return mData計画書印刷
    End Function

#End Region

End Class
