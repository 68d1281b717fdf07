' Drives the monthly schedule list screen. It builds the form, exposes its controls through the
' 画面_ overrides, and answers the per-user filter and row overrides from m一覧_補助情報リスト.
' Renew表示用リストBy条件一致 rebuilds that list from the month's plan-header, unit-sum and medical tables
' before calling the base refresh, so the overrides see current data. The unit totals are then
' summed from 表示データリスト. Each print, FAX and report button stores its own caption in m印刷タイプ, and
' PrintReport later branches on that caption. getSql, Makeアップロードdata and the two データ_作成 helpers
' turn the month's schedule rows into upload records.
Option Strict On
Option Explicit On
Imports FCLib
Public Class c予定管理_一覧
    Inherits c一覧表示_基本クラス

#Region "メンバー変数"
    ''' <summary>
    ''' Form owned by this controller. Every 画面_ property and handler dereferences it, so after
    ''' クライアントForm_Nothing has cleared it, any of them throws a null reference exception.
    ''' </summary>
    Private WithEvents クライアントForm As f予定管理_一覧
    Private RiyosyaList() As cCashRiyosya
    ''' <summary>
    ''' Caption of the button that started the current print. PrintReport compares it with the
    ''' buttons' current Text, so a caption changed in New still matches, because the click handlers
    ''' copy Text at click time.
    ''' </summary>
    Private m印刷タイプ As String = ""
    ''' <summary>
    ''' Month for which SetData1行分 last rebuilt the helper list. Any other Option基準年月 triggers a
    ''' rebuild. The bulk copy resets it to Nothing to force the next rebuild.
    ''' </summary>
    Private mOld_Option基準年月 As Date = Nothing

    ''' <summary>
    ''' One helper record per user for Option基準年月. Records are found by FK_利用者 through a linear
    ''' search, rebuilt only by make一覧_補助情報リスト, and shared by the filter, row, print and total code.
    ''' </summary>
    Private m一覧_補助情報リスト As List(Of 一覧_補助情報)
    ''' <summary>
    ''' Unit totals over the rows currently in 表示データリスト. clearTotal zeroes them, and both
    ''' Renew表示用リストBy条件一致 and InvokePrintData resum them from scratch, so each pass reflects only
    ''' the listed rows.
    ''' </summary>
    Private mTotal利用単位数 As Integer
    Private mTotal給付単位数 As Integer
    Private mTotal自費単位数 As Integer
    ''' <summary>
    ''' Total labels and their title labels, captured once in New. The refresh moves them as a group
    ''' when the 当月分なし column layout is on.
    ''' </summary>
    Private mLblTotal利用単位数 As Label
    Private mLblTotal給付単位数 As Label
    Private mLblTotal自費単位数 As Label
    ''' <summary>
    ''' Designer Left values saved in New. Shifts are always computed from these originals rather
    ''' than from the current Left, so repeated refreshes toggle between two fixed positions and
    ''' never drift.
    ''' </summary>
    Private mLblTotal利用単位数Left As Integer
    Private mLblTotal給付単位数Left As Integer
    Private mLblTotal自費単位数Left As Integer
    Private mLblTitle利用単位数 As Label
    Private mLblTitle給付単位数 As Label
    Private mLblTitle自費単位数 As Label
    Private mLblTitle利用単位数Left As Integer
    Private mLblTitle給付単位数Left As Integer
    Private mLblTitle自費単位数Left As Integer
#End Region

#Region "クライアント Form オープン / クローズ "
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function
#End Region

#Region "画面"

    ''' <summary>
    ''' Each 画面_ override returns one control of the form, or Nothing where this screen offers no
    ''' such control.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_SelectList() As My一覧SelectList
        Get
            Return クライアントForm.My一覧SelectList1
        End Get
    End Property

    ''' <summary>
    ''' The single cmb担当者 combo plays two roles. In service-provision mode it is the support-office
    ''' filter and this property returns Nothing; in every other mode it is the staff filter and
    ''' 画面_支援事業者combo returns Nothing. In either mode exactly one of the two properties is non-null.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_担当者combo() As System.Windows.Forms.ComboBox
        Get
            If fc.Isサービス提供モード Then
                Return Nothing
            Else
                Return クライアントForm.cmb担当者
            End If
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_支援事業者combo() As System.Windows.Forms.ComboBox
        Get
            If fc.Isサービス提供モード Then
                Return クライアントForm.cmb担当者
            Else
                Return Nothing
            End If
        End Get
    End Property


    Public Overrides ReadOnly Property 画面_基準年月combo() As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmb対象年月
        End Get
    End Property


    ''' <summary>
    ''' Always Nothing, so any caller must treat the office combo as absent on this screen.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_事業所情報combo() As System.Windows.Forms.ComboBox
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_よみSelect() As MySelectYomi
        Get
            Return クライアントForm.MySelectYomi1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_無効Check() As System.Windows.Forms.CheckBox
        Get
            Return クライアントForm.chk無効
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_居宅ボタン() As MyButton
        Get
            Return クライアントForm.MyBtn居宅
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_予防ボタン() As MyButton
        Get
            Return クライアントForm.MyBtn予防
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl表示件数() As System.Windows.Forms.Label
        Get
            Return クライアントForm.lbl表示件数
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_Myサービス種類Button() As Myサービス種類ボタン
        Get
            Return クライアントForm.Myサービス種類ボタン1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護と医療ボタン() As MyComboButton
        Get
            Return クライアントForm.MyBtn介護と医療
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_作成状態combo() As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmb作成状態
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_当月分なし表示Check() As System.Windows.Forms.CheckBox
        Get
            Return クライアントForm.chk当月分なし
        End Get
    End Property

#End Region


    ''' <summary>
    ''' The form is created and registered with Run first, because init介護_医療_絞り込みトグルボタン and the
    ''' layout block reach controls through クライアントForm. The base month is the shared selected
    ''' yyyymm, turned into a date by 西暦YM_Int2Date月初. The wait cursor stays on until the list and
    ''' total labels are set up.
    ''' </summary>
    Public Sub New()

        クライアントForm = New f予定管理_一覧
        Run.クライアントForm = クライアントForm

        Run.クライアントFormLoadCompeted = True
        クライアントForm.Cursor = Cursors.WaitCursor

        ' Must run after クライアントForm is assigned, since 画面_介護と医療ボタン reads the form.
        Me.init介護_医療_絞り込みトグルボタン()

        Me.画面_基準年月 = fc.d日付関係.西暦YM_Int2Date月初(mFirstCare_共通情報.Selected基準年月)

        With クライアントForm
            ' The plain print button goes straight to InvokePrintData, the per-user list print,
            ' with no selection dialog.
            AddHandler .btn印刷.Click, AddressOf クライアントForm_btn印刷Click

            ' The page button stays visible only in service-provision mode.
            If fc.Isサービス提供モード Then
            Else
                .My予定管理_提供モード_一覧PageButton1.Visible = False
            End If
            ' Service-provision layout. It shows the service-type selector and comment, hides the
            ' user-management print, and moves the renamed provision-slip button into that
            ' button's place. It relabels the combo as support office and pins both upload buttons
            ' to fixed coordinates. The beta flag then decides whether the upload buttons show,
            ' and the small multi-function licence hides the service-type selector again.
            If fc.Isサービス提供モード Then
                .zBaseサービス種類.Visible = True
                .lblコメント.Visible = True
                .btn利用者管理表印刷.Visible = False
                ' Renaming is safe for printing: the click handler copies this new Text into
                ' m印刷タイプ, and PrintReport compares against the same Text.
                .btn利用提供票別表印刷.Text = "確認用：提供票／別表印刷"
                .btn利用提供票別表印刷.Left = クライアントForm.btn利用者管理表印刷.Left
                .lbl担当者_支援事業者.Text = "支援事業者"
                .cmb担当者.DropDownWidth = 200
                .btnアサインProアップロード.Text = "アサインPro" & Environment.NewLine & "予定情報アップロード"
                .btnアサインProアップロード.Left = 635
                .btnアサインProアップロード.Top = 599
                .btnアサインPro利用者_各種登録情報アップロード.Left = 465
                .btnアサインPro利用者_各種登録情報アップロード.Top = 599

                If K_管理情報Provider.IsアサインProベータ Then
                    .btnアサインProアップロード.Visible = True
                    .btnアサインPro利用者_各種登録情報アップロード.Visible = True
                Else
                    .btnアサインProアップロード.Visible = False
                    .btnアサインPro利用者_各種登録情報アップロード.Visible = False
                End If

                If fc.Is小規模多機能版_認証済み Then
                    .zBaseサービス種類.Visible = False
                End If
            Else
                .zBaseサービス種類.Visible = False
                .lblコメント.Visible = False
                .btnアサインProアップロード.Visible = False
                .btnアサインPro利用者_各種登録情報アップロード.Visible = False
                If fc.Is居住モード Then
                    .btn利用者管理表印刷.Visible = False
                    .btn利用提供票別表印刷.Visible = False
                End If
                .grpNetFax.Visible = True
            End If

        End With

        ' A failure anywhere in the wiring, list building or label capture is shown in a message
        ' box with its stack trace and not rethrown. The constructor therefore still completes,
        ' and any labels not yet captured stay Nothing.
        Try
            ' Handlers are attached in code because the form is created in code. Each print
            ' handler records its caption in m印刷タイプ before a dialog whose Print result leads to
            ' PrintReport.
            AddHandler クライアントForm.My一覧SelectList1._MyListClick, AddressOf クライアントForm_lst一覧Click
            AddHandler クライアントForm.btn利用者管理表印刷.Click, AddressOf クライアントForm_利用者管理表_印刷Click
            AddHandler クライアントForm.btn利用提供票別表印刷.Click, AddressOf クライアントForm_利用提供票_別表など_印刷Click
            AddHandler クライアントForm.btn提供票別表FAX送信._MyClick, AddressOf クライアントForm_提供票別表FAX送信_Click

            AddHandler クライアントForm.btn前月からの一括複写.Click, AddressOf クライアントForm_前月からの一括複写Click
            AddHandler クライアントForm.btnFAX送信履歴._MyClick, AddressOf クライアントForm_FAX送信履歴Click
            AddHandler クライアントForm.btnアサインProアップロード.Click, AddressOf クライアントForm_アサインProアップロードClick
            AddHandler クライアントForm.btnアサインPro利用者_各種登録情報アップロード.Click, AddressOf クライアントForm_アサインPro利用者_各種登録情報Click

            ' Builds 一覧データリスト from the cached users. The support-office combo below is filled from
            ' that list, so this call must come first.
            Make初期データリスト(mCashManager.mRiyosya)

            ' In service-provision mode the combo is rebuilt from the support-office keys found in
            ' the listed rows. Rows without a key are skipped.
            If fc.Isサービス提供モード Then
                Dim sslist As New cSqlString
                For Each data As c一覧表示_データクラス In 一覧データリスト
                    If (data Is Nothing) OrElse ("" = data.表示用_FK_支援事業所) Then Continue For
                    sslist.Add(data.表示用_FK_支援事業所, True, "", ",", "")
                Next

                ' current starts with an empty key. If nothing was selected, or the old key is no
                ' longer offered, the check after the loop falls back to index 0, the (全支援事業者)
                ' entry.
                Dim current As New cComboData("", "")
                With 画面_支援事業者combo.Items
                    ' The old selection is captured before Items.Clear, which would discard it.
                    If Not (画面_支援事業者combo.SelectedItem Is Nothing) Then current = CType(画面_支援事業者combo.SelectedItem, cComboData)
                    .Clear()
                    .Add(New cComboData("(全支援事業者)", ""))
                    Dim temp As cComboData
                    For Each FK_事業所 As String In sslist.List
                        Dim 事業所情報 = mCashManager.Get_サービス事業所情報_PK_Key(FK_事業所)
                        ' The label is the first non-empty result of GetKobetuMeisyo, tried with
                        ' 43, then 46, then "AF".
                        Dim meisyo As String = 事業所情報.GetKobetuMeisyo(43)
                        If "" = meisyo Then
                            meisyo = 事業所情報.GetKobetuMeisyo(46)
                            If "" = meisyo Then meisyo = 事業所情報.GetKobetuMeisyo("AF")
                        End If
                        temp = New cComboData(meisyo, FK_事業所)
                        .Add(temp)
                        ' current is re-pointed to the freshly added item, so the SelectedItem
                        ' assignment below refers to an object that is actually in Items after the
                        ' Clear.
                        If temp.内部キー = current.内部キー Then
                            current = temp
                        End If
                    Next
                End With
                If "" = current.内部キー Then
                    Me.画面_支援事業者combo.SelectedIndex = 0
                Else
                    Me.画面_支援事業者combo.SelectedItem = current
                End If
                Me.画面_支援事業者combo.DropDownWidth = 530
            End If

            クライアントForm.lbl合計.Visible = True
            ' The labels and their designer Left values are captured here, once. Renew表示用リストBy条件一致
            ' shifts them relative to these saved values.
            Me.mLblTotal利用単位数 = クライアントForm.lblTotal利用単位数
            Me.mLblTotal利用単位数.Visible = True
            Me.mLblTotal給付単位数 = クライアントForm.lblTotal給付単位数
            Me.mLblTotal給付単位数.Visible = True
            Me.mLblTotal自費単位数 = クライアントForm.lblTotal自費単位数
            Me.mLblTotal自費単位数.Visible = True
            Me.mLblTitle利用単位数 = クライアントForm.lbl予定分
            Me.mLblTitle給付単位数 = クライアントForm.lbl国保請求
            Me.mLblTitle自費単位数 = クライアントForm.lbl超過分
            Me.mLblTitle利用単位数Left = クライアントForm.lbl予定分.Left
            Me.mLblTitle給付単位数Left = クライアントForm.lbl国保請求.Left
            Me.mLblTitle自費単位数Left = クライアントForm.lbl超過分.Left
            Me.mLblTotal利用単位数Left = クライアントForm.lblTotal利用単位数.Left
            Me.mLblTotal給付単位数Left = クライアントForm.lblTotal給付単位数.Left
            Me.mLblTotal自費単位数Left = クライアントForm.lblTotal自費単位数.Left
        Catch ex As Exception
            MsgBox("月間ケア計画 一覧 でエラー - " & ex.Message & Chr(13) & ex.StackTrace)
            If fc._IsDebug Then Stop
        End Try

        クライアントForm.Cursor = Cursors.Default
    End Sub

#Region "クライアントForm_利用者一覧リスト付き_ダイアログ_Closed"

    ''' <summary>
    ''' Runs when the user-list dialog closes. Only a Print result continues, and m印刷タイプ has already
    ''' been set by whichever button opened the dialog.
    ''' </summary>
    Public Overrides Sub 利用者一覧リスト付き_ダイアログ_Closed()
        If Run.利用者一覧リスト付き_ダイアログ_戻り値 = en.吹き出し_戻り値.Print Then
            PrintReport()
        End If
    End Sub

    ''' <summary>
    ''' Generates the report chosen by m印刷タイプ behind a progress dialog, then routes the result to
    ''' the send path or to the preview. In 居宅支援 mode the provision-slip generator also receives
    ''' dic印刷済み事業所, which is then handed to c提供票印刷送信.
    ''' </summary>
    Private Sub PrintReport()
        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
        Dim Orientation As en.印刷_方向 = en.印刷_方向.横
        Dim dic印刷済み事業所 As PairList(Of c印刷_利用提供票_別表.GroupKey, Integer()) = Nothing

        ' The wait cursor and progress dialog cover only generation. A cancel returns from inside
        ' the Using, which still disposes the cursor, and no output step runs.
        Using c As New cWaitカーソル(クライアントForm, True)
            Dim dlg As New d印刷中
            dlg.InitContols("印刷中です...", "印刷準備をしています...")
            dlg.Show()
            fc._DoEvents()

            ' The Select Case compares captions. Printing and faxing the provision slip share one
            ' generator, and a caption matching no button generates nothing.
            Select Case m印刷タイプ
                Case クライアントForm.btn利用者管理表印刷.Text
                    Dim temp As New c印刷_利用者管理表
                    temp.Exec利用者管理表印刷()
                Case クライアントForm.btn利用提供票別表印刷.Text, クライアントForm.btn提供票別表FAX送信.Text
                    Dim temp As New c印刷_利用提供票_別表
                    If fc.Is居宅支援モード Then
                        ' Only in 居宅支援 mode does the generator get dic印刷済み事業所, which the send step
                        ' below needs.
                        temp.Exec利用提供票_別表印刷(en.プランまたは実績.予定作成, dlg, dlg.lblMsg, dlg.pbar進行状況, dic印刷済み事業所)
                    Else
                        temp.Exec利用提供票_別表印刷(en.プランまたは実績.予定作成, dlg, dlg.lblMsg, dlg.pbar進行状況)
                    End If
            End Select
            dlg.Close()
            If dlg.Isキャンセル Then
                Return
            End If
        End Using

        ' The new-style slip (old-style option off) and the FAX caption go to c提供票印刷送信 in 居宅支援
        ' mode, with isFAX distinguishing them. Every other combination, including old-style slips
        ' and the management table, shows the preview.
        If (m印刷タイプ = クライアントForm.btn利用提供票別表印刷.Text AndAlso PropIni_.PrintOption利用提供票別表_旧式印刷 = False) _
        OrElse m印刷タイプ = クライアントForm.btn提供票別表FAX送信.Text Then
            If fc.Is居宅支援モード Then
                Dim isFAX As Boolean = (m印刷タイプ = クライアントForm.btn提供票別表FAX送信.Text)
                Dim p As New c提供票印刷送信
                p.Print提供票別表(dic印刷済み事業所, isFAX)
            Else
                Dim p As New c印刷プレビュー(Orientation, m印刷タイプ)
                ' The preview spans pages 0 to Count - 1, which is every generated page.
                p.Show(0, m印刷処理.PrintDataListOfList.Count - 1)
            End If
        Else
            Dim p As New c印刷プレビュー(Orientation, m印刷タイプ)
            p.Show(0, m印刷処理.PrintDataListOfList.Count - 1)
        End If

    End Sub
#End Region

#Region "手順: クライアントForm FAX送信履歴 Click"

    ''' <summary>
    ''' Opens the provision-slip FAX history. Control goes no further than the FAX licence check,
    ''' and then the internet reachability test, whichever fails first. The button is marked
    ''' selected before the test.
    ''' </summary>
    Private Sub クライアントForm_FAX送信履歴Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not m認証.ValidateFaxLicense() Then
            Return
        End If

        ' sender must be a MyPictureボタン. CType throws for anything else.
        CType(sender, MyPictureボタン)._MyIs選択状態 = True

        If Not FcFaxProvider.FaximoProvider.TestInternetAccesible(True) Then Return

        Using f As dlgFAX送信履歴 = dlgFAX送信履歴.Create(Of dlgFAX送信履歴.FAX種別提供票別表)()
            f.ShowDialog()
        End Using
    End Sub

#End Region


#Region "手順: クライアントForm 利用提供票 別表 印刷 Click"
    ''' <summary>
    ''' Clears earlier pages and records this caption, so the Print result of the dialog takes the
    ''' provision-slip branch of PrintReport with preview or send.
    ''' </summary>
    Private Sub クライアントForm_利用提供票_別表など_印刷Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
        m印刷タイプ = クライアントForm.btn利用提供票別表印刷.Text
        Run.Show利用者一覧リスト付き_ダイアログ(New c印刷ダイアログ_一括_提供票や別表など, True, False, False)
    End Sub


#End Region

#Region "手順: クライアントForm FAX送信 Click"
    ''' <summary>
    ''' Unlike the print buttons, this opens dlg利用提供票_送信票 itself, then reads the shared dialog
    ''' result and calls PrintReport directly with the FAX caption. The licence check comes first
    ''' and can end the click.
    ''' </summary>
    Private Sub クライアントForm_提供票別表FAX送信_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not m認証.ValidateFaxLicense() Then
            Return
        End If

        CType(sender, MyPictureボタン)._MyIs選択状態 = True

        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
        m印刷タイプ = クライアントForm.btn提供票別表FAX送信.Text

        '通常、一覧用の「基準年月」データは存在しないのだが、ここで必要なので作成する
        Dim temp基準年月 = New ComboBox
        c統計情報.MakeCombo基準年月(temp基準年月, 0, Nothing)
        ' The month is the key of whatever item MakeCombo基準年月 selected in the temporary combo. If
        ' it selects nothing, DirectCast yields Nothing and reading 内部キー throws.
        Dim 作成年月 As Date = DateJp.CDate(DirectCast(temp基準年月.SelectedItem, cComboData).内部キー)
        Using f As New dlg利用提供票_送信票(作成年月)
            f.ShowDialog(Me.クライアントForm)
        End Using

        If Run.利用者一覧リスト付き_ダイアログ_戻り値 = en.吹き出し_戻り値.Print Then
            PrintReport()
        End If

    End Sub
#End Region

#Region "手順: クライアントForm 利用者管理表  Click"

    ''' <summary>
    ''' Records the management-table caption and opens the user-list dialog; the report itself is
    ''' built in PrintReport after a Print result.
    ''' </summary>
    Private Sub クライアントForm_利用者管理表_印刷Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
        m印刷タイプ = クライアントForm.btn利用者管理表印刷.Text
        Run.Show利用者一覧リスト付き_ダイアログ(New c印刷ダイアログ_利用者管理表, False, False, False)
    End Sub

#End Region

#Region "一覧コントロール"

    ''' <summary>
    ''' Present only to match the _MyListClick signature; a list click does nothing on this screen.
    ''' </summary>
    Private Sub クライアントForm_lst一覧Click(ByVal Index As Integer, ByRef obj As c一覧ComboData)

    End Sub


#End Region

#Region "一覧_補助情報リスト"
    ''' <summary>
    ''' Returns the first record whose FK_利用者 matches, or Nothing when the user had neither a plan
    ''' header nor a medical row for the month.
    ''' </summary>
    Private Function find一覧_補助情報リスト(ByVal iFK_利用者 As String) As 一覧_補助情報
        For Each data As 一覧_補助情報 In m一覧_補助情報リスト
            If data.FK_利用者 = iFK_利用者 Then Return data
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Rebuilds the helper list for Option基準年月 in three passes. First come the plan-header rows,
    ''' then per-user unit sums from non-試算 plans (narrowed by service type in service-provision
    ''' mode), then the medical monthly rows. Only the medical pass can add users that had no
    ''' header; the unit pass only updates existing records.
    ''' </summary>
    Private Sub make一覧_補助情報リスト()
        m一覧_補助情報リスト = New List(Of 一覧_補助情報)
        Dim ado_seq As cAdo = fc.AdoObj_Seq
        ' The month is matched as the yyyymm integer written into a quoted string.
        Dim sqlｗhere_Main As String = String.Format("[ケアプラン_対象年月] = '{0}'", fc.d日付関係.西暦YM_Int(Option基準年月))
        Dim is全員サービス種類 As Boolean = True
        Dim is保険外 As Boolean = False
        ado_seq.GetRs_SelectAll("T_予定管理_月単位情報", sqlｗhere_Main, "")
        While ado_seq.EOF = False
            Dim temp As New 一覧_補助情報
            temp.FK_利用者 = ado_seq.GetString("FK_利用者")
            temp.状態 = ado_seq.GetString("ケアプラン_状態")
            temp.XXメイン_担当者ID = ado_seq.GetString("ケアプラン_担当者コード")
            ' A 試算 header blanks 状態 and sets Is試算あり. Any other state sets Is当月分あり. A user whose
            ' only header is 試算 therefore shows no state and counts as having no current-month
            ' plan.
            If "試算" = temp.状態 Then
                temp.状態 = ""
                temp.Is試算あり = True
            Else
                temp.Is当月分あり = True
            End If
            temp.週月スケジュール_最新更新日 = ado_seq.GetDate("レコード更新情報")
            temp.確定日時 = ado_seq.GetDate("最終確定日時")

            ' A second header for the same user is merged into the first record. A non-試算 row
            ' overwrites state, update date and 確定日時. A 試算 row sets Is試算あり and takes its update
            ' date but leaves state and 確定日時. Both set Is当月分あり. Example: 確定 then 試算 leaves 状態 確定,
            ' Is試算あり True, and the 試算 row's update date.
            Dim data As 一覧_補助情報 = find一覧_補助情報リスト(temp.FK_利用者)
            Dim d = data
            If data Is Nothing Then
                m一覧_補助情報リスト.Add(temp)
            Else
                If "試算" = temp.状態 Then
                    d.Is試算あり = True
                Else
                    If temp.Is試算あり Then
                        d.Is試算あり = True
                        d.週月スケジュール_最新更新日 = temp.週月スケジュール_最新更新日
                        d.Is当月分あり = True
                    Else
                        d.状態 = temp.状態
                        d.週月スケジュール_最新更新日 = temp.週月スケジュール_最新更新日
                        d.確定日時 = temp.確定日時
                        d.Is当月分あり = True
                    End If
                End If
            End If
            ado_seq.MoveNext()
        End While

        '------------XXXXXXXXXXXXXXXX サービス提供票対応 XXXXXXXX-------------
        Dim sqlｗhere_サービス種類 As String = ""
        ' Optionサービス種類 empty or 00 means every type. Any other code narrows the unit query, and 13
        ' also sets is保険外, which the medical pass below reads. Outside service-provision mode
        ' is全員サービス種類 stays True.
        If fc.Isサービス提供モード Then
            With クライアントForm
                If ("" <> Optionサービス種類) AndAlso ("00" <> Optionサービス種類) Then
                    is全員サービス種類 = False
                    If Optionサービス種類 = "13" Then
                        is保険外 = True '医療保険
                    End If
                End If
            End With

            ' For each own-office service type (all, or only the selected one) an OR-group matches
            ' rows by two-digit type prefix and providing office. The groups cover the type
            ' itself, its preventive counterpart, and every related comprehensive-support type.
            ' Type 78 builds its counterparts from 15 instead of from itself.
            For Each kvp As KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報) In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含む()
                If (False = is全員サービス種類) AndAlso (kvp.Key <> Optionサービス種類) Then
                    Continue For
                End If
                Dim sub条件List As String()
                Dim sqlｗhere_sub As String
                If kvp.Key <> "78" Then
                    sqlｗhere_sub = String.Format("(SubString([サービス種類コード], 1, 2) = '{0}' And [FK_サービス提供事業所番号] = '{1}') Or (SubString([サービス種類コード], 1, 2) = '{2}' And [FK_サービス提供事業所番号] = '{3}')", _
                                                  kvp.Key, kvp.Value.PK_事業所, _
                                                  c請求_基本.Get居宅To予防_サービス種類(kvp.Key), mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(c請求_基本.Get居宅To予防_サービス種類(kvp.Key)))
                    sub条件List = c請求_基本.Get居宅Or予防To総合支援_サービス種類すべて(kvp.Key)
                Else
                    sqlｗhere_sub = String.Format("(SubString([サービス種類コード], 1, 2) = '{0}' And [FK_サービス提供事業所番号] = '{1}') Or (SubString([サービス種類コード], 1, 2) = '{2}' And [FK_サービス提供事業所番号] = '{3}')", _
                                                  kvp.Key, kvp.Value.PK_事業所, _
                                                  c請求_基本.Get居宅To予防_サービス種類("15"), mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(c請求_基本.Get居宅To予防_サービス種類("15")))
                    sub条件List = c請求_基本.Get居宅Or予防To総合支援_サービス種類すべて("15")
                End If
                If 0 < sub条件List.Length Then
                    For Each sub条件 As String In sub条件List
                        sqlｗhere_sub &= String.Format(" Or (SubString([サービス種類コード], 1, 2) = '{0}' And [FK_サービス提供事業所番号] = '{1}') ", sub条件, mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(sub条件))
                    Next
                End If
                ' connect文字列 joins the groups with Or. The result is wrapped as " And (...)" only
                ' when non-empty, so when no type qualifies the unit query has no service-type
                ' condition at all.
                sqlｗhere_サービス種類 = fc.s文字関係.connect文字列(sqlｗhere_サービス種類, sqlｗhere_sub, " Or ")
            Next
            If "" <> sqlｗhere_サービス種類 Then
                sqlｗhere_サービス種類 = " And (" & sqlｗhere_サービス種類 & ")"
            End If
        End If
        '------------------------------------------------------------------------------------------------------

        Dim strSelect As String = "Select K.[FK_利用者], Sum([訪通_利用者負担分_金額] + [訪通_その他課金_金額]) As [利用者負担額], Sum([訪通_当月単位数]) As [利用単位数], Sum([訪通_保険対象_当月単位数]) As [給付単位数], Sum([自費分振分け単位数]) As [自費単位数] From [{0}] K Inner Join [{4}] M On M.[レコード削除情報] Is Null And M.[PK_プラン_メイン] = K.[FK_メイン] And M.[ケアプラン_状態] <> '試算' {1} [年月] = '{2}' {3} Group By K.[FK_利用者]"

        sqlｗhere_Main = String.Format(strSelect, _
                                       "T_予定管理_単位数管理", _
                        AdoMakeSqlWhere("K", False), fc.d日付関係.西暦YM_Int(Option基準年月), sqlｗhere_サービス種類, "T_予定管理_月単位情報")
        ' Sums reach only users that already have a header record. With 99 selected, every summed
        ' row sets Is保険外あり. Otherwise a row with all three counts zero is skipped, so Is介護データあり
        ' means at least one nonzero count. Example: 0, 0, 0 units leave the record's flag
        ' unchanged, while 120, 100, 20 set it.
        For Each r As cAdo In New SelectAll(Nothing, sqlｗhere_Main, "", Nothing)
            Dim data As 一覧_補助情報 = find一覧_補助情報リスト(r.GetString("FK_利用者"))
            If Not data Is Nothing Then
                data.利用単位数 = Null2Int(r.GetInt("利用単位数"))
                data.給付単位数 = Null2Int(r.GetInt("給付単位数"))
                data.自費単位数 = Null2Int(r.GetInt("自費単位数"))
                data.利用者負担額 = Null2Int(r.GetInt("利用者負担額"))

                If "99" = Optionサービス種類 Then
                    data.Is保険外あり = True
                Else
                    If (data.利用単位数 = 0) AndAlso (data.給付単位数 = 0) AndAlso (data.自費単位数 = 0) Then
                        Continue For
                    End If

                    data.Is介護データあり = True
                End If
            End If
        Next

        ''２．医療分 
        'TBL名 [医療データ]
        For Each ado As cAdo In New SelectAll(c医療_請求_月単位情報._TBL名(en.プランまたは実績.予定作成), String.Format("[対象年月] = '{0}'", fc.d日付関係.西暦YM_Int(Option基準年月)), "", ado_seq)
            Dim data As 一覧_補助情報 = find一覧_補助情報リスト(ado.GetString("FK_利用者"))
            If data Is Nothing Then
                data = New 一覧_補助情報
                data.FK_利用者 = ado.GetString("FK_利用者")
                data.状態 = ado.GetString("状態")
                If "試算" = data.状態 Then
                    data.状態 = ""
                    data.Is試算あり = True
                End If
                m一覧_補助情報リスト.Add(data)
            End If
            If "試算" <> ado.GetString("状態") Then
                data.医療用_保険負担額 = Null2Int(ado.GetInt("保険給付額"))
                data.医療用_利用者負担額 = Null2Int(ado.GetInt("利用者負担額"))
                data.医療用_公費負担額 = Null2Int(ado.GetInt("公費請求額"))
            End If

            ' Is医療データあり ends True only when every type is shown or 13 is selected, the three
            ' medical amounts sum above zero, and the record's 状態 is non-empty. For users with a
            ' header, that 状態 is the header's state. Every other path clears the flag, and for
            ' repeated rows the last one decides. Example: 1000 + 0 + 200 with state 確定 and no
            ' filter gives True.
            If (is全員サービス種類) OrElse (is保険外) Then
                If 0 < (data.医療用_保険負担額 + data.医療用_公費負担額 + data.医療用_利用者負担額) Then
                    If "" <> data.状態 Then
                        data.Is医療データあり = True
                        Continue For
                    End If
                End If
            End If

            data.Is医療データあり = False

        Next
    End Sub

    ''' <summary>
    ''' Decides list eligibility from the 介護 insurance card valid at Option基準年月. A card with a
    ''' number passes, except in 居宅支援 mode when it is IsTajigyosyo, and in service-provision mode
    ''' when it is not. Only users whose card has no number are checked for medical cover. In 居宅支援
    ''' mode they stay excluded; elsewhere any medical insurance entry, and failing that any medical
    ''' public-expense entry, makes them eligible.
    ''' </summary>
    Public Overrides Function Is利用者_一覧リスト_登録可能(ByVal cr As cCashRiyosya) As Boolean
        Dim result As Boolean = True

        Dim kaigo介護保険証 As cCashHokensyo = cr.GetHokensyoInf(Option基準年月, False, "")
        If "" = kaigo介護保険証.HihoNo OrElse (fc.Is居宅支援モード AndAlso kaigo介護保険証.IsTajigyosyo) Then
            '介護保険証なし、もしくは他事業所ならば、医療保険証があることを次にチェック
            result = False
        ElseIf False = fc.Isサービス提供モード OrElse kaigo介護保険証.IsTajigyosyo Then
        Else
            result = False
        End If

        ' The fallback runs only for a missing card number. A user excluded because of the
        ' IsTajigyosyo checks stays excluded even with medical cover.
        If False = result AndAlso "" = kaigo介護保険証.HihoNo Then
            If "" = kaigo介護保険証.HihoNo AndAlso fc.Is居宅支援モード Then
                result = False
            Else
                Dim iryou医療保険証リスト As List(Of cデータ_利用者_医療保険_被保) = cr.GetHokensyoInf_IryoN(Option基準年月)
                If 0 < iryou医療保険証リスト.Count Then result = True
                If False = result Then
                    Dim iryou公費リスト As List(Of cデータ_利用者_医療保険_公費) = cr.GetKohiInf_IryoN(Option基準年月, Date.MinValue, 190001)
                    If (Not (iryou公費リスト Is Nothing)) AndAlso (0 < iryou公費リスト.Count) Then result = True
                End If
            End If
        End If
        Return result
    End Function

    Private Sub addTotal(ByVal ld As c一覧表示_データクラス)
        With ld
            mTotal利用単位数 += .表示用_利用単位数
            mTotal給付単位数 += .表示用_給付単位数
            mTotal自費単位数 += .表示用_自費単位数
        End With
    End Sub
    ''' <summary>
    ''' Per-user filter. Is医療 and Is当月分あり are copied from the helper record before the base check.
    ''' When the base accepts, the display unit fields are zeroed and this screen's rules may still
    ''' reject the user. At the end the helper's unit counts are copied into the display fields even
    ''' for users a later rule has rejected.
    ''' </summary>
    Public Overrides Function Is条件_一致(ByVal id As c一覧表示_データクラス) As Boolean
        Dim result As Boolean
        Dim temp As 一覧_補助情報 = find一覧_補助情報リスト(id.利用者キャッシュデータ.PK_Key)
        If Not temp Is Nothing Then
            id.Is医療 = temp.Is医療
            id.Is当月分あり = temp.Is当月分あり
        End If

        result = MyBase.Is条件_一致(id)
        If result = True Then
            id.表示用_利用単位数 = 0
            id.表示用_給付単位数 = 0
            id.表示用_自費単位数 = 0
            If Not id.利用者キャッシュデータ Is Nothing Then

                If fc.Is居宅支援モード Then
                    ' With a staff filter in 居宅支援 mode, the plan header's staff code decides when
                    ' a helper record exists. Without one, the user's own TantosyaId is compared.
                    If Option担当者 <> "" Then
                        If Not (temp Is Nothing) Then
                            If (Is利用者リスト_条件_指定担当者以外(temp, fc.Is居宅支援モード, Option担当者)) Then result = False
                        Else
                            If id.利用者キャッシュデータ.TantosyaId <> Option担当者 Then result = False
                        End If
                    End If
                End If

                If Option居宅予防 <> 0 Then
                    '要支援条件指定あり、要介護度が空白（一応 0.1.2.3.4.5.6 意外という解釈で）のものは除く
                    If "" = id.Dis要介護度 Then result = False
                End If

                ' These rules apply only under the 医療訪問看護 licence. Option 2 (医療のみ) keeps users
                ' with Is医療データあり and zeroes their helper unit counts. Option 1 (介護のみ) keeps users
                ' with Is介護データあり. Under either option a user with no helper record is dropped.
                If m認証.Is医療訪問看護 Then
                    If 1 = Option介護と医療 OrElse 2 = Option介護と医療 Then
                        If Not (temp Is Nothing) Then
                            If Option介護と医療 = 2 Then
                                ' The zeroing writes to the shared helper record, so SetData1行分,
                                ' the totals and the print also see zero units for that user until
                                ' the helper list is rebuilt.
                                If False = temp.Is医療データあり Then result = False Else temp.利用単位数 = 0 : temp.給付単位数 = 0 : temp.自費単位数 = 0
                            ElseIf Option介護と医療 = 1 Then
                                '介護に絞った場合は、医療保険データタイプの月間ケア計画が含まれないようにする
                                If False = temp.Is介護データあり Then result = False
                            End If
                        Else
                            result = False
                        End If
                    End If
                End If

                ' Any service-type filter drops users with no helper record. Nonzero units always
                ' pass this rule. With all three counts zero, a user survives only through the
                ' flag matching the selection: Is保険外あり for 99, Is医療データあり for 13. For any other
                ' code zero units mean rejection.
                If "" <> Optionサービス種類 Then
                    If temp Is Nothing Then
                        result = False
                    Else
                        If 0 = temp.利用単位数 AndAlso 0 = temp.給付単位数 AndAlso 0 = temp.自費単位数 Then
                            If "99" = Optionサービス種類 Then
                                If False = temp.Is保険外あり Then result = False
                            ElseIf "13" = Optionサービス種類 Then
                                If False = temp.Is医療データあり Then result = False
                            Else
                                result = False
                            End If
                        End If
                    End If
                End If
                If Not temp Is Nothing Then
                    id.表示用_利用単位数 = temp.利用単位数
                    id.表示用_給付単位数 = temp.給付単位数
                    id.表示用_自費単位数 = temp.自費単位数
                End If
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' True only when all three unit counts are zero and the user has no medical data. Example: 0,
    ''' 0, 0 with Is医療データあり True gives False.
    ''' </summary>
    Public Function Is利用者リスト_条件_利用単位ゼロ(ByVal hojyoJyoho As 一覧_補助情報) As Boolean
        If (0 = hojyoJyoho.利用単位数 AndAlso 0 = hojyoJyoho.給付単位数 AndAlso 0 = hojyoJyoho.自費単位数) Then
            If hojyoJyoho.Is医療データあり Then
                Return False
            Else
                Return True
            End If
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Returns True, meaning exclude, only when aIs支援 is set, a staff code is given, and the
    ''' header's staff code differs from it. With aIs支援 False or an empty code, every record passes.
    ''' </summary>
    Public Function Is利用者リスト_条件_指定担当者以外(ByVal hojyoJyoho As 一覧_補助情報, ByVal aIs支援 As Boolean, ByVal a担当者 As String) As Boolean
        If aIs支援 AndAlso "" <> a担当者 Then
            If hojyoJyoho.XXメイン_担当者ID = a担当者 Then Return False 'OK表示の場合
            Return True 'NG表示の場合
        End If

        Return False
    End Function

    ''' <summary>
    ''' Order matters. The month is published to 共通情報, the totals are cleared, and the helper list
    ''' is rebuilt before the base refresh, because the filter and row overrides read that list. The
    ''' totals are summed afterwards over the rows that survived.
    ''' </summary>
    Public Overrides Sub Renew表示用リストBy条件一致()
        mFirstCare_共通情報.Selectedプラン一覧用_基準年月日 = 画面_基準年月
        clearTotal()
        make一覧_補助情報リスト()
        MyBase.Renew表示用リストBy条件一致()
        For Each data As c一覧表示_データクラス In 表示データリスト
            mTotal利用単位数 += data.表示用_利用単位数
            mTotal給付単位数 += data.表示用_給付単位数
            mTotal自費単位数 += data.表示用_自費単位数
        Next
        ' Nothing only when New failed before capturing the labels; the text update is skipped in
        ' that case.
        If Not mLblTotal利用単位数 Is Nothing Then
            mLblTotal利用単位数.Text = Format(mTotal利用単位数, "#,###,##0")
            mLblTotal給付単位数.Text = Format(mTotal給付単位数, "#,###,##0")
            mLblTotal自費単位数.Text = Format(mTotal自費単位数, "#,###,##0")
        End If

        ' With the 当月分なし column shown, each total label and its title move left from their saved
        ' positions by 15, 20 and 40. Otherwise both return to their saved positions.
        If Option当月分なし表示 Then
            Me.mLblTotal利用単位数.Left = Me.mLblTotal利用単位数Left - 15
            Me.mLblTitle利用単位数.Left = Me.mLblTitle利用単位数Left - 15
            Me.mLblTotal給付単位数.Left = Me.mLblTotal給付単位数Left - 20
            Me.mLblTitle給付単位数.Left = Me.mLblTitle給付単位数Left - 20
            Me.mLblTotal自費単位数.Left = Me.mLblTotal自費単位数Left - 40
            Me.mLblTitle自費単位数.Left = Me.mLblTitle自費単位数Left - 40
        Else
            Me.mLblTotal利用単位数.Left = Me.mLblTotal利用単位数Left
            Me.mLblTitle利用単位数.Left = Me.mLblTitle利用単位数Left
            Me.mLblTotal給付単位数.Left = Me.mLblTotal給付単位数Left
            Me.mLblTitle給付単位数.Left = Me.mLblTitle給付単位数Left
            Me.mLblTotal自費単位数.Left = Me.mLblTotal自費単位数Left
            Me.mLblTitle自費単位数.Left = Me.mLblTitle自費単位数Left
        End If

    End Sub


    ''' <summary>
    ''' Fills one row's display fields from the helper record. It first rebuilds the helper list
    ''' when Option基準年月 differs from the month it was last built for, and in service-provision mode
    ''' it also moves the user list to that month.
    ''' </summary>
    Public Overrides Sub SetData1行分(ByVal id As c一覧表示_データクラス)
        If mOld_Option基準年月 <> Option基準年月 Then
            make一覧_補助情報リスト()
            mOld_Option基準年月 = Option基準年月
            If fc.Isサービス提供モード Then
                m利用者リスト.Select基準年月(Option基準年月)
            End If
        End If

        If Not id.利用者キャッシュデータ Is Nothing Then
            Dim temp As 一覧_補助情報 = find一覧_補助情報リスト(id.利用者キャッシュデータ.PK_Key)
            If Not temp Is Nothing Then
                With id
                    ' Every display field is overwritten from the helper, including zero units and
                    ' a blank state, so a stale value from an earlier month cannot survive for
                    ' users with a record.
                    .表示用_プラン状態 = temp.状態
                    .表示用_確定日時 = temp.確定日時
                    .表示用_週月スケジュール_最新更新日 = temp.週月スケジュール_最新更新日
                    .表示用_利用単位数 = temp.利用単位数
                    .表示用_給付単位数 = temp.給付単位数
                    .表示用_自費単位数 = temp.自費単位数
                    .表示用_Is試算データあり = temp.Is試算あり
                    .一覧表示用_担当者ID = temp.XXメイン_担当者ID

                    ' Staff ID comes from the plan header and falls back to the user's TantosyaId
                    ' when the header has none. Only a header ID is turned into a surname, and
                    ' only when Get職員情報 returns a record with a SyokuinCode.
                    If .一覧表示用_担当者ID = "" Then
                        .一覧表示用_担当者ID = id.利用者キャッシュデータ.TantosyaId
                    Else
                        If id.一覧表示用_担当者ID <> "" Then
                            Dim tantosya As cデータ_ログイン = mCashManager.Get職員情報(id.一覧表示用_担当者ID)
                            If tantosya.SyokuinCode <> "" Then
                                id.Dis担当者名 = tantosya.Sei
                            End If
                        End If
                    End If

                End With

            Else
                id.一覧表示用_担当者ID = id.利用者キャッシュデータ.TantosyaId

            End If

            ' A name still empty after that, including every user without a helper record, takes
            ' the support office's staff name.
            If id.Dis担当者名 = "" Then
                id.Dis担当者名 = id.表示用_FK_支援事業所_担当者名
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends this screen's columns to the base row at fixed x positions: burden ratio at 310,
    ''' plan state at 335, staff at 370, schedule update at 465, 確定日時 at 580. Then it draws either
    ''' the red (当月分なし) note at 825 or three unit columns at 705, 767 and 833 (580 + 125, + 62, +
    ''' 66).
    ''' </summary>
    Public Overrides Sub Display1行分(ByRef cd As c一覧ComboData, ByVal id As c一覧表示_データクラス)
        MyBase.Display1行分(cd, id)

        If Not id.利用者キャッシュデータ Is Nothing Then
            cd.内部キー = id.利用者キャッシュデータ.PK_Key
            Dim bt As Color = Color.Black
            Dim bl As Integer = 310
            c一覧表示_基本クラス.Create表示項目(cd, id.Dis負担割合.PadLeft(2), bl, bt, False, False, 9)
            bl = 310
            If id.表示用_Is試算データあり Then
                ' A yellow 試 sits 15 left of the burden ratio whenever a 試算 header exists for the
                ' month, whatever the displayed state.
                c一覧表示_基本クラス.Create表示項目(cd, "試", bl - 15, Color.FromArgb(200, 200, 0), False, False, 9)
            End If

            Dim p As String
            Dim c As Color = bt
            p = "確定"
            ' 確定 shows as is and an empty state shows blanks. Any other state, for example 暫定,
            ' shows ----, which turns green when a 確定日時 exists; that same colour is used for the
            ' 確定日時 column.
            If "" = id.表示用_プラン状態 Then
                p = "    "
            ElseIf "確定" <> id.表示用_プラン状態 Then
                p = "----"
                If Not isNullDate(id.表示用_確定日時) Then c = Color.FromArgb(80, 145, 80)
            End If
            bl = 335
            c一覧表示_基本クラス.Create表示項目(cd, p, bl, c, False, False, 9)
            bl = bl + 35
            c一覧表示_基本クラス.Create表示項目(cd, fc.s文字関係.Mid_半角文字数指定(id.Dis担当者名, 15, False), bl, bt, False, False, 9)
            bl = bl + 95
            c一覧表示_基本クラス.Create表示項目(cd, fc.d日付関係.__和暦YMD_印刷用_年号の後に空白無し(id.表示用_週月スケジュール_最新更新日, "", "　　  年  月  日"), bl, bt, False, False, 9)
            bl = bl + 115
            c一覧表示_基本クラス.Create表示項目(cd, fc.d日付関係.__和暦YMD_印刷用_年号の後に空白無し(id.表示用_確定日時, "", "　　  年  月  日"), bl, c, False, False, 9)

            If False = id.Is当月分あり Then
                bl = 825
                c一覧表示_基本クラス.Create表示項目(cd, "   (当月分なし)", bl, Color.FromArgb(192, 0, 0), False, False, 9)
            Else
                bl = bl + 125
                ' With service type 99 selected, all three unit columns show a fixed 0 rather than
                ' the counts.
                If "99" = Optionサービス種類 Then
                    c一覧表示_基本クラス.Create表示項目(cd, "     0", bl, bt, False, False, 9)
                Else
                    ' Counts get thousands separators and are fitted to 6 half-width characters so
                    ' the columns align; for example 12345 becomes 12,345.
                    c一覧表示_基本クラス.Create表示項目(cd, fc.s文字関係.To文字列_半角文字数桁固定(Format(id.表示用_利用単位数, "##,##0"), 6, False), bl, bt, False, False, 9)
                End If
                bl = bl + 62
                If "99" = Optionサービス種類 Then
                    c一覧表示_基本クラス.Create表示項目(cd, "     0", bl, bt, False, False, 9)
                Else
                    c一覧表示_基本クラス.Create表示項目(cd, fc.s文字関係.To文字列_半角文字数桁固定(Format(id.表示用_給付単位数, "##,##0"), 6, False), bl, bt, False, False, 9)
                End If
                bl = bl + 66
                If "99" = Optionサービス種類 Then
                    c一覧表示_基本クラス.Create表示項目(cd, "     0", bl, bt, False, False, 9)
                Else
                    c一覧表示_基本クラス.Create表示項目(cd, fc.s文字関係.To文字列_半角文字数桁固定(Format(id.表示用_自費単位数, "##,##0"), 6, False), bl, bt, False, False, 9)
                End If
            End If
        End If

    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function

#End Region

#Region "介護 / 医療 絞り込みトグルボタン"

    ''' <summary>
    ''' Under the 医療訪問看護 licence the button becomes a two-item toggle, 介護のみ / 医療のみ, with an extra
    ''' unselected state shown as 介護と医療 in the dedicated colours. SelectedIndex -1 starts it
    ''' unselected, which means no filter. Without the licence the button is hidden and no handler
    ''' is attached.
    ''' </summary>
    Private Sub init介護_医療_絞り込みトグルボタン()
        If m認証.Is医療訪問看護 Then
            With 画面_介護と医療ボタン
                .Width = 70
                ._MyIs非選択状態なし = True
                ._MyIsクリックのトグル条件に非選択状態あり = True
                ._MyIs非選択状態なし = False

                ._My非選択_表面色 = 医療訪問看護_ボタン表面色
                ._My非選択_明影色 = 医療訪問看護_ボタン左上色
                ._My非選択_暗影色 = 医療訪問看護_ボタン右下色
                ._My非選択_文字色 = Color.Black
                ._My非選択時_文字列 = "介護と医療"
                .Items = New List(Of cComboData)(New cComboData() _
                               {New cComboData("介護のみ", "kaigo"), _
                                New cComboData("医療のみ", "iryo")})
                .SelectedIndex = -1
            End With
            AddHandler 画面_介護と医療ボタン.SelectedIndexChanged, AddressOf クライアントForm_btn介護_医療_絞り込みトグルボタンClick
        Else
            画面_介護と医療ボタン.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Maps the item key, compared case-insensitively, to Option介護と医療: kaigo gives 1, iryo gives 2,
    ''' unselected or unknown gives 0. It then reloads the list so Is条件_一致 applies the new value.
    ''' </summary>
    Private Sub クライアントForm_btn介護_医療_絞り込みトグルボタンClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Option介護と医療 = 0
        If TypeOf sender Is MyComboButton Then
            Dim btn As MyComboButton = TryCast(sender, MyComboButton)
            If (0 <= btn.SelectedIndex) Then
                If LCase(btn.SelectedItem.内部キー) = LCase("kaigo") Then
                    Me.Option介護と医療 = 1
                ElseIf LCase(btn.SelectedItem.内部キー) = LCase("iryo") Then
                    Me.Option介護と医療 = 2
                End If
            End If
        End If
        Reload画面上のリスト(True)

    End Sub

#End Region

#Region "手順: クライアントForm 前月スケジュール複写 Click"

    ''' <summary>
    ''' Opens the month-expansion dialog for Option基準年月 with the current reading filter and 居宅予防
    ''' filter. It also passes the staff filter in 居宅支援 mode, or the support-office filter
    ''' otherwise, leaving the other empty.
    ''' </summary>
    Private Sub クライアントForm_前月からの一括複写Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim dlg As New dスケジュールの一括月展開_居宅版専用


        dlg.対象年月YYYYMM_Int = fc.d日付関係.西暦YM_Int(Option基準年月)
        dlg.支援_ケアマネジャー_コード = ""
        dlg.提供_FK_支援事業所 = ""
        dlg.よみ = Optionよみ
        dlg.Is居宅予防 = Option居宅予防
        If fc.Is居宅支援モード Then
            dlg.支援_ケアマネジャー_コード = Option担当者
        Else
            dlg.提供_FK_支援事業所 = Option支援事業者
        End If
        dlg.ShowDialog(クライアントForm)
        dlg.Dispose()
        ' Forces a full rebuild after the copy. The reset makes SetData1行分 reload the helper list,
        ' the initial list is remade, and the start-up refresh runs.
        mOld_Option基準年月 = Nothing
        'データが消えるために　createを追加
        Make初期データリスト(mCashManager.mRiyosya)

        ' The user list's staff option is set to Option担当者 only for the refresh call and restored
        ' right after it.
        Dim temp As String = m利用者リスト.RiyosyaListOptionTanto
        m利用者リスト.RiyosyaListOptionTanto = Option担当者
        クライアントForm_Myプログラム開始()
        m利用者リスト.RiyosyaListOptionTanto = temp

    End Sub

#End Region

    ''' <summary>
    ''' The base reload runs first, then the initial data list is remade from the cached users.
    ''' </summary>
    Public Overrides Sub 一覧表示データ_読み直し()
        MyBase.一覧表示データ_読み直し()

        Me.Make初期データリスト(mCashManager.mRiyosya)
    End Sub

#Region "アサインPro 予定情報アップロード"
    Private Sub クライアントForm_アサインProアップロードClick(sender As Object, e As EventArgs)
        ' The upload of the schedules (予定情報) this list's アサインPro button starts.
        Me.アサインProアップロード()
    End Sub

    Private Sub クライアントForm_アサインPro利用者_各種登録情報Click(sender As Object, e As EventArgs)
        ' The users' registered information goes up through the dialog アサインProダウンロード opens.
        Me.アサインProダウンロード()
    End Sub
    ''' <summary>
    ''' Reads the rows of one query chosen by 対象データ and appends a weekly or monthly upload record
    ''' for each kept row to data. It also keeps one summary entry per user and service type in
    ''' list画面表示用データ. The same data object can be passed again for another query, so its summary
    ''' marks accumulate across calls.
    ''' </summary>
    Private Function Makeアップロードdata(ByVal data As cデータ_アップロード, ByVal 対象データ As String, ByVal Is週間 As Boolean) As cデータ_アップロード
        Dim sql As String = getSql(対象データ)
        Dim ado As New cAdo(True)
        Dim Is新規 As Boolean
        ado.GetRs(sql)

        Dim fk_riyosya As String
        Dim gyomu_Name As String
        gyomu_Name = ""

        While ado.EOF = False

            gyomu_Name = ado.GetString("サービス種類")
            Dim オプションサービス種類 As String = ""
            If gyomu_Name = "99" Then
                Dim servicecode As String = ado.GetString("サービスコード")
                Dim data1 As cデータ_登録_保険外サービスBase

                ' Months from 201910 onward read the 201910 uninsured-service master, earlier
                ' months the older one. The comparison is between the two yyyymm numbers as
                ' strings.
                If fc.d日付関係.西暦YM_Int(Me.Option基準年月).ToString >= 201910.ToString Then
                    data1 = mCashManager.Get保険外サービス情報_201910(servicecode)
                Else
                    data1 = mCashManager.Get保険外サービス情報(servicecode)
                End If

                オプションサービス種類 = data1.保険外単独専用_サービス種類

                ' For a 99 row, the uninsured service's own type decides: 11, 13 and 03 keep the
                ' row, and that type is stored with the record. The Case Else arms must call
                ' MoveNext before Continue While, or the loop would read the same row forever.
                Select Case オプションサービス種類
                    Case "11"
                    Case "13"
                    Case "03"
                    Case Else
                        ado.MoveNext()
                        Continue While
                End Select
            Else
                ' Ordinary rows are kept only for types 11, 61, A1 to A4, 13, 63 and 03.
                Select Case gyomu_Name
                    Case "11", "61", "A1", "A2", "A3", "A4"
                    Case "13", "63"
                    Case "03"
                    Case Else
                        ado.MoveNext()
                        Continue While
                End Select
            End If


            fk_riyosya = ado.GetString("利用者key")

            If gyomu_Name = "99" Then
                If Is週間 = True Then
                    data.list週間予定データ.Add(週間データ_作成(ado, オプションサービス種類))
                Else
                    data.list月間予定データ.Add(月間データ_作成(ado, オプションサービス種類))
                End If

            Else
                If Is週間 = True Then
                    data.list週間予定データ.Add(週間データ_作成(ado, ""))
                Else
                    data.list月間予定データ.Add(月間データ_作成(ado, ""))
                End If
            End If


            ' Is新規 turns True when a summary entry for this user and service type already exists;
            ' in that case only its ○/× mark for 週間 or 月間 is updated. While it stays False, a new
            ' entry is added with the 週間 and 月間 flags set from Is週間 and Not Is週間.
            Is新規 = False

            For Each data1 As cデータ_アップロード_画面表示用 In data.list画面表示用データ
                If data1.利用者キー.Equals(fk_riyosya) AndAlso data1.サービス種類.Equals(gyomu_Name) Then
                    If Is週間 = True Then
                        If data1.週間.Equals("×") Then
                            data1.週間 = "○"
                        End If

                    Else
                        If data1.月間.Equals("×") Then
                            data1.月間 = "○"
                        End If
                    End If
                    Is新規 = True
                    Exit For
                End If
            Next

            If Is新規 = False Then
                data.list画面表示用データ.Add(
                    New cデータ_アップロード_画面表示用(fk_riyosya,
                                                  ado.GetString("サービス種類"),
                                                  mCashManager.Get利用者情報(fk_riyosya).Sei,
                                                  mCashManager.Get利用者情報(fk_riyosya).Mei,
                                                  ado.GetString("担当者key"), Is週間, Not Is週間))
            End If
            ado.MoveNext()
        End While
        Return data
    End Function
    ''' <summary>
    ''' Builds one of four queries for Option基準年月. All four return the same column aliases, so the
    ''' two データ_作成 helpers can read any of them. Only active, undeleted users with a 暫定 or 確定 plan
    ''' for the month and undeleted detail rows qualify, ordered by kana surname, kana first name,
    ''' then user key. Any other 対象データ returns an empty string.
    ''' </summary>
    Private Function getSql(ByVal 対象データ As String) As String
        Dim sql As String = ""

        If 対象データ.Equals("居宅_週間") Then
            ' 居宅 details are limited by the join to rows whose office is one of the company's own
            ' offices for types 11, 61, A1 to A4, 13, 63 or 99. A detail with no service type is
            ' reported as 99, which Makeアップロードdata resolves through the uninsured-service master.
            sql = String.Format("SELECT pran.[FK_サービス事業所] AS サービス事業所key," &
                                      "pran.[FK_利用者] AS 利用者key," &
                                      "pran.[サービス開始日時] AS 開始日時," &
                                      "pran.[サービス終了日時] AS 終了日時," &
                                      "pran.[対象_曜日] AS 対象曜日," &
                                      "NULL AS 資格区分," &
                                      "CASE WHEN pran.[対象_サービス種類] IS NULL THEN '99' ELSE SUBSTRING(pran.[対象_サービス種類], 1, 2) END AS サービス種類," &
                                      "pran.[対象_サービスコード] AS サービスコード," &
                                      "pran.[対象_サービスコード名称] AS サービスコード名称," &
                                      "pran.[対象_個別項目01] AS 個別項目01," &
                                      "pran.[対象_個別項目02] AS 個別項目02," &
                                      "pran.[対象_個別項目03] AS 個別項目03," &
                                      "pran.[対象_個別項目04] AS 個別項目04," &
                                      "pran.[対象_個別項目05] AS 個別項目05," &
                                      "pran.[対象_個別項目06] AS 個別項目06," &
                                      "pran.[対象_個別項目07] AS 個別項目07," &
                                      "pran.[対象_個別項目08] AS 個別項目08," &
                                      "pran.[対象_個別項目09] AS 個別項目09," &
                                      "pran.[対象_個別項目10] AS 個別項目10," &
                                      "pran.[対象_個別項目11] AS 個別項目11," &
                                      "pran.[対象_個別項目12] AS 個別項目12," &
                                      "pran.[対象_個別項目13] AS 個別項目13," &
                                      "pran.[対象_個別項目14] AS 個別項目14," &
                                      "pran.[対象_個別項目15] AS 個別項目15," &
                                      "pran.[対象_個別項目16] AS 個別項目16," &
                                      "pran.[対象_個別項目17] AS 個別項目17," &
                                      "pran.[対象_個別項目18] AS 個別項目18," &
                                      "pran.[対象_個別項目19] AS 個別項目19," &
                                      "pran.[対象_個別項目20] AS 個別項目20," &
                                      "pran.[FK_サテライト] AS サテライトkey," &
                                      "ISNULL(riyosya.[担当者コード_利用者], '') AS 担当者key " &
                                "FROM [M_利用者_個人] AS riyosya " &
                                "INNER JOIN [T_予定管理_月単位情報] AS main ON main.[FK_利用者] = riyosya.[PK_利用者] AND main.[ケアプラン_対象年月] = '{0}' AND main.[ケアプラン_状態] IN ('暫定', '確定') " &
                                "INNER JOIN [T_予定管理_居宅週間] AS pran ON pran.[FK_プラン_メイン] = main.[PK_プラン_メイン] AND pran.[レコード削除情報] IS NULL " &
                                "INNER JOIN [M_登録情報_自社] AS jisya ON (jisya.[自己_PK_事業所_11] = pran.[FK_サービス事業所]) OR (jisya.[自己_PK_事業所_61] = pran.[FK_サービス事業所]) OR (jisya.[自己_PK_事業所_A1] = pran.[FK_サービス事業所]) OR (jisya.[自己_PK_事業所_A2] = pran.[FK_サービス事業所]) OR (jisya.[自己_PK_事業所_A3] = pran.[FK_サービス事業所]) OR (jisya.[自己_PK_事業所_A4] = pran.[FK_サービス事業所]) OR (jisya.[自己_PK_事業所_13] = pran.[FK_サービス事業所]) OR (jisya.[自己_PK_事業所_63] = pran.[FK_サービス事業所]) OR (jisya.[自己_PK_事業所_99] = pran.[FK_サービス事業所]) " &
                                "WHERE riyosya.[レコード削除情報] IS NULL AND riyosya.[有効フラグ] = 1 " &
                                "ORDER BY riyosya.[姓_ﾌﾘｶﾞﾅ],riyosya.[名_ﾌﾘｶﾞﾅ],pran.[FK_利用者]", fc.d日付関係.西暦YM_Int(Me.Option基準年月))

        ElseIf 対象データ.Equals("居宅_月間") Then
            ' Same as the weekly 居宅 query but from the monthly table, with no weekday column;
            ' 月間データ_作成 does not read one.
            sql = String.Format("SELECT pran.[FK_サービス事業所] AS サービス事業所key," &
                                      "pran.[FK_利用者] AS 利用者key," &
                                      "pran.[サービス開始日時] AS 開始日時," &
                                      "pran.[サービス終了日時] AS 終了日時," &
                                      "NULL AS 資格区分," &
                                      "CASE WHEN pran.[対象_サービス種類] IS NULL THEN '99' ELSE SUBSTRING(pran.[対象_サービス種類], 1, 2) END AS サービス種類," &
                                      "pran.[対象_サービスコード] AS サービスコード," &
                                      "pran.[対象_サービスコード名称] AS サービスコード名称," &
                                      "pran.[対象_個別項目01] AS 個別項目01," &
                                      "pran.[対象_個別項目02] AS 個別項目02," &
                                      "pran.[対象_個別項目03] AS 個別項目03," &
                                      "pran.[対象_個別項目04] AS 個別項目04," &
                                      "pran.[対象_個別項目05] AS 個別項目05," &
                                      "pran.[対象_個別項目06] AS 個別項目06," &
                                      "pran.[対象_個別項目07] AS 個別項目07," &
                                      "pran.[対象_個別項目08] AS 個別項目08," &
                                      "pran.[対象_個別項目09] AS 個別項目09," &
                                      "pran.[対象_個別項目10] AS 個別項目10," &
                                      "pran.[対象_個別項目11] AS 個別項目11," &
                                      "pran.[対象_個別項目12] AS 個別項目12," &
                                      "pran.[対象_個別項目13] AS 個別項目13," &
                                      "pran.[対象_個別項目14] AS 個別項目14," &
                                      "pran.[対象_個別項目15] AS 個別項目15," &
                                      "pran.[対象_個別項目16] AS 個別項目16," &
                                      "pran.[対象_個別項目17] AS 個別項目17," &
                                      "pran.[対象_個別項目18] AS 個別項目18," &
                                      "pran.[対象_個別項目19] AS 個別項目19," &
                                      "pran.[対象_個別項目20] AS 個別項目20," &
                                      "pran.[FK_サテライト] AS サテライトkey," &
                                      "ISNULL(riyosya.[担当者コード_利用者], '') AS 担当者key " &
                                "FROM [M_利用者_個人] AS riyosya " &
                                "INNER JOIN [T_予定管理_月単位情報] AS main ON main.[FK_利用者] = riyosya.[PK_利用者] AND main.[ケアプラン_対象年月] = '{0}' AND main.[ケアプラン_状態] IN ('暫定', '確定') " &
                                "INNER JOIN [T_予定管理_居宅月間] AS pran ON pran.[FK_プラン_メイン] = main.[PK_プラン_メイン] AND pran.[レコード削除情報] IS NULL " &
                                "INNER JOIN [M_登録情報_自社] AS jisya ON (jisya.[自己_PK_事業所_11] = pran.[FK_サービス事業所]) OR (jisya.[自己_PK_事業所_61] = pran.[FK_サービス事業所]) OR (jisya.[自己_PK_事業所_A1] = pran.[FK_サービス事業所]) OR (jisya.[自己_PK_事業所_A2] = pran.[FK_サービス事業所]) OR (jisya.[自己_PK_事業所_A3] = pran.[FK_サービス事業所]) OR (jisya.[自己_PK_事業所_A4] = pran.[FK_サービス事業所]) OR (jisya.[自己_PK_事業所_13] = pran.[FK_サービス事業所]) OR (jisya.[自己_PK_事業所_63] = pran.[FK_サービス事業所]) OR (jisya.[自己_PK_事業所_99] = pran.[FK_サービス事業所]) " &
                                "WHERE riyosya.[レコード削除情報] IS NULL AND riyosya.[有効フラグ] = 1 " &
                                "ORDER BY riyosya.[姓_ﾌﾘｶﾞﾅ],riyosya.[名_ﾌﾘｶﾞﾅ],pran.[FK_利用者]", fc.d日付関係.西暦YM_Int(Me.Option基準年月))

        ElseIf 対象データ.Equals("医療_週間") Then
            ' Medical rows report type 03, take the qualification class from the detail, and
            ' return NULL for office, item and satellite columns. Rows whose 療養費区分 matches 8, 9,
            ' 12, 13 or 14 as LIKE substrings are excluded.
            sql = String.Format("SELECT NULL AS サービス事業所key," &
                                      "pran.[FK_利用者] AS 利用者key," &
                                      "pran.[サービス開始日時] AS 開始日時," &
                                      "pran.[サービス終了日時] AS 終了日時," &
                                      "pran.[曜日] AS 対象曜日," &
                                      "pran.[資格者区分] AS 資格区分," &
                                      "'03' AS サービス種類," &
                                      "pran.[対象_サービスコード] AS サービスコード," &
                                      "pran.[対象_サービスコード名称] AS サービスコード名称," &
                                      "NULL AS 個別項目01," &
                                      "NULL AS 個別項目02," &
                                      "NULL AS 個別項目03," &
                                      "NULL AS 個別項目04," &
                                      "NULL AS 個別項目05," &
                                      "NULL AS 個別項目06," &
                                      "NULL AS 個別項目07," &
                                      "NULL AS 個別項目08," &
                                      "NULL AS 個別項目09," &
                                      "NULL AS 個別項目10," &
                                      "NULL AS 個別項目11," &
                                      "NULL AS 個別項目12," &
                                      "NULL AS 個別項目13," &
                                      "NULL AS 個別項目14," &
                                      "NULL AS 個別項目15," &
                                      "NULL AS 個別項目16," &
                                      "NULL AS 個別項目17," &
                                      "NULL AS 個別項目18," &
                                      "NULL AS 個別項目19," &
                                      "NULL AS 個別項目20," &
                                      "NULL AS サテライトkey," &
                                      "ISNULL(riyosya.[担当者コード_利用者], '') AS 担当者key " &
                                "FROM [M_利用者_個人] AS riyosya " &
                                "INNER JOIN [T_予定管理_医療_月単位情報] AS main ON main.[FK_利用者] = riyosya.[PK_利用者] AND main.[対象年月] = '{0}' AND main.[状態] IN ('暫定', '確定') " &
                                "INNER JOIN [T_予定管理_医療_週間] AS pran ON pran.[FK_メイン] = main.[FK_メイン] AND pran.[レコード削除情報] IS NULL " &
                                "WHERE (riyosya.[レコード削除情報] IS NULL) AND (riyosya.[有効フラグ] = 1) AND (pran.[療養費区分] NOT LIKE '%8%') AND (pran.[療養費区分] NOT LIKE '%9%') AND (pran.[療養費区分] NOT LIKE '%12%') AND (pran.[療養費区分] NOT LIKE '%13%') AND (pran.[療養費区分] NOT LIKE '%14%') " &
                                "ORDER BY riyosya.[姓_ﾌﾘｶﾞﾅ],riyosya.[名_ﾌﾘｶﾞﾅ],pran.[FK_利用者]", fc.d日付関係.西暦YM_Int(Me.Option基準年月))

        ElseIf 対象データ.Equals("医療_月間") Then
            ' Same as the medical weekly query but from the monthly medical table, with no weekday
            ' column.
            sql = String.Format("SELECT NULL AS サービス事業所key," &
                                      "pran.[FK_利用者] AS 利用者key," &
                                      "pran.[サービス開始日時] AS 開始日時," &
                                      "pran.[サービス終了日時] AS 終了日時," &
                                      "pran.[資格者区分] AS 資格区分," &
                                      "'03' AS サービス種類," &
                                      "pran.[対象_サービスコード] AS サービスコード," &
                                      "pran.[対象_サービスコード名称] AS サービスコード名称," &
                                      "NULL AS 個別項目01," &
                                      "NULL AS 個別項目02," &
                                      "NULL AS 個別項目03," &
                                      "NULL AS 個別項目04," &
                                      "NULL AS 個別項目05," &
                                      "NULL AS 個別項目06," &
                                      "NULL AS 個別項目07," &
                                      "NULL AS 個別項目08," &
                                      "NULL AS 個別項目09," &
                                      "NULL AS 個別項目10," &
                                      "NULL AS 個別項目11," &
                                      "NULL AS 個別項目12," &
                                      "NULL AS 個別項目13," &
                                      "NULL AS 個別項目14," &
                                      "NULL AS 個別項目15," &
                                      "NULL AS 個別項目16," &
                                      "NULL AS 個別項目17," &
                                      "NULL AS 個別項目18," &
                                      "NULL AS 個別項目19," &
                                      "NULL AS 個別項目20," &
                                      "NULL AS サテライトkey," &
                                      "ISNULL(riyosya.[担当者コード_利用者], '') AS 担当者key " &
                                "FROM [M_利用者_個人] AS riyosya " &
                                "INNER JOIN [T_予定管理_医療_月単位情報] AS main ON main.[FK_利用者] = riyosya.[PK_利用者] AND main.[対象年月] = '{0}' AND main.[状態] IN ('暫定', '確定') " &
                                "INNER JOIN [T_予定管理_医療_月間] AS pran ON pran.[FK_メイン] = main.[FK_メイン] AND pran.[レコード削除情報] IS NULL " &
                                "WHERE (riyosya.[レコード削除情報] IS NULL) AND (riyosya.[有効フラグ] = 1) AND (pran.[療養費区分] NOT LIKE '%8%') AND (pran.[療養費区分] NOT LIKE '%9%') AND (pran.[療養費区分] NOT LIKE '%12%') AND (pran.[療養費区分] NOT LIKE '%13%') AND (pran.[療養費区分] NOT LIKE '%14%') " &
                                "ORDER BY riyosya.[姓_ﾌﾘｶﾞﾅ],riyosya.[名_ﾌﾘｶﾞﾅ],pran.[FK_利用者]", fc.d日付関係.西暦YM_Int(Me.Option基準年月))

        End If

        Return sql
    End Function

    ''' <summary>
    ''' Copies one query row into a weekly upload record stamped with the list month as a yyyymm
    ''' string. The uninsured type argument is empty except for 99 rows. サテライトkey is read as a
    ''' nullable integer, so a NULL from the medical queries stays null.
    ''' </summary>
    Private Function 週間データ_作成(ByVal ado As cAdo, ByVal 保険外サービス種類コード As String) As cデータ_アサインPro_週間予定データ
        Dim data As New cデータ_アサインPro_週間予定データ
        data.対象年月 = fc.d日付関係.西暦YM_Int(Me.Option基準年月).ToString
        data.FK_サービス事業所 = ado.GetString("サービス事業所key")
        data.FK_利用者 = ado.GetString("利用者key")
        data.サービス開始日時 = ado.GetString("開始日時")
        data.サービス終了日時 = ado.GetString("終了日時")
        data.対象_曜日 = ado.GetString("対象曜日")
        data.資格者区分 = ado.GetString("資格区分")
        data.対象_サービス種類 = ado.GetString("サービス種類")
        data.対象_サービスコード = ado.GetString("サービスコード")
        data.対象_サービスコード名称 = ado.GetString("サービスコード名称")
        data.保険外単独専用_サービス種類 = 保険外サービス種類コード

        data.対象_個別項目01 = ado.GetString("個別項目01")
        data.対象_個別項目02 = ado.GetString("個別項目02")
        data.対象_個別項目03 = ado.GetString("個別項目03")
        data.対象_個別項目04 = ado.GetString("個別項目04")
        data.対象_個別項目05 = ado.GetString("個別項目05")
        data.対象_個別項目06 = ado.GetString("個別項目06")
        data.対象_個別項目07 = ado.GetString("個別項目07")
        data.対象_個別項目08 = ado.GetString("個別項目08")
        data.対象_個別項目09 = ado.GetString("個別項目09")
        data.対象_個別項目10 = ado.GetString("個別項目10")
        data.対象_個別項目11 = ado.GetString("個別項目11")
        data.対象_個別項目12 = ado.GetString("個別項目12")
        data.対象_個別項目13 = ado.GetString("個別項目13")
        data.対象_個別項目14 = ado.GetString("個別項目14")
        data.対象_個別項目15 = ado.GetString("個別項目15")
        data.対象_個別項目16 = ado.GetString("個別項目16")
        data.対象_個別項目17 = ado.GetString("個別項目17")
        data.対象_個別項目18 = ado.GetString("個別項目18")
        data.対象_個別項目19 = ado.GetString("個別項目19")
        data.対象_個別項目20 = ado.GetString("個別項目20")

        data.FK_サテライト = data.GetNullableOfInt(ado, "サテライトkey")

        Return data
    End Function

    ''' <summary>
    ''' Monthly counterpart of 週間データ_作成, identical except that the row carries no 対象曜日.
    ''' </summary>
    Private Function 月間データ_作成(ByVal ado As cAdo, ByVal 保険外サービス種類コード As String) As cデータ_アサインPro_月間予定データ
        Dim data As New cデータ_アサインPro_月間予定データ
        data.対象年月 = fc.d日付関係.西暦YM_Int(Me.Option基準年月).ToString
        data.FK_サービス事業所 = ado.GetString("サービス事業所key")
        data.FK_利用者 = ado.GetString("利用者key")
        data.サービス開始日時 = ado.GetString("開始日時")
        data.サービス終了日時 = ado.GetString("終了日時")
        data.資格者区分 = ado.GetString("資格区分")
        data.対象_サービス種類 = ado.GetString("サービス種類")
        data.対象_サービスコード = ado.GetString("サービスコード")
        data.対象_サービスコード名称 = ado.GetString("サービスコード名称")
        data.保険外単独専用_サービス種類 = 保険外サービス種類コード

        data.対象_個別項目01 = ado.GetString("個別項目01")
        data.対象_個別項目02 = ado.GetString("個別項目02")
        data.対象_個別項目03 = ado.GetString("個別項目03")
        data.対象_個別項目04 = ado.GetString("個別項目04")
        data.対象_個別項目05 = ado.GetString("個別項目05")
        data.対象_個別項目06 = ado.GetString("個別項目06")
        data.対象_個別項目07 = ado.GetString("個別項目07")
        data.対象_個別項目08 = ado.GetString("個別項目08")
        data.対象_個別項目09 = ado.GetString("個別項目09")
        data.対象_個別項目10 = ado.GetString("個別項目10")
        data.対象_個別項目11 = ado.GetString("個別項目11")
        data.対象_個別項目12 = ado.GetString("個別項目12")
        data.対象_個別項目13 = ado.GetString("個別項目13")
        data.対象_個別項目14 = ado.GetString("個別項目14")
        data.対象_個別項目15 = ado.GetString("個別項目15")
        data.対象_個別項目16 = ado.GetString("個別項目16")
        data.対象_個別項目17 = ado.GetString("個別項目17")
        data.対象_個別項目18 = ado.GetString("個別項目18")
        data.対象_個別項目19 = ado.GetString("個別項目19")
        data.対象_個別項目20 = ado.GetString("個別項目20")

        data.FK_サテライト = data.GetNullableOfInt(ado, "サテライトkey")
        Return data
    End Function
#End Region

#Region "手順: 利用者リスト 明細部分クリア"
    Private Sub clearTotal()
        mTotal利用単位数 = 0
        mTotal給付単位数 = 0
        mTotal自費単位数 = 0
    End Sub
#End Region
#Region "手順: クライアントForm 印刷 Click"
    Private Sub クライアントForm_btn印刷Click(ByVal sender As Object, ByVal e As EventArgs)
        InvokePrintData()
    End Sub

#End Region

#Region "手順_印刷データの読み込み"
    ''' <summary>
    ''' Resums the totals from the rows listed right now, so the printed footer matches the printed
    ''' rows even if filters changed after the last refresh. It then builds and previews the list
    ''' print, and always returns True.
    ''' </summary>
    Public Overrides Function InvokePrintData() As Boolean
        clearTotal()
        For Each data As c一覧表示_データクラス In 表示データリスト
            mTotal利用単位数 += data.表示用_利用単位数
            mTotal給付単位数 += data.表示用_給付単位数
            mTotal自費単位数 += data.表示用_自費単位数
        Next
        print利用者別一覧()

        Return True
    End Function
#End Region
#Region "手順: 利用者別一覧印刷"
    ''' <summary>
    ''' Lays the listed rows out 31 per page. Each page has the header, 31 detail lines padded with
    ''' empty lines, a bold frame round the detail block, and the footer. Example: 65 rows give
    ''' Fix((65 + 30) / 31) = 3 pages holding 31, 31 and 3 rows. With no rows nMaxRow is 0 and no
    ''' page is built.
    ''' </summary>
    Private Sub print利用者別一覧()
        Const MaxLine As Integer = 31  ' 1ページの１号表の行数

        Dim rowSu As Integer
        Dim pdList As List(Of c印刷_Cell) = New List(Of c印刷_Cell)
        ' Replaces any pages left from an earlier report, so the preview shows only this list.
        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))

        Dim pMaxLine As Integer = MaxLine
        Dim printWidth As Integer = 2760
        Dim pCount As Integer = 0


        Dim top As Integer = 0
        Dim oTop As Integer = 0
        Dim cnt As Integer = 0
        Dim page As Integer = 0

        Dim printLine As Integer
        Dim cellName As c印刷_Cell = Nothing
        Dim cellHiho As c印刷_Cell = Nothing
        Dim cellSinsei As c印刷_Cell = Nothing
        Dim cellYokaigodo As c印刷_Cell = Nothing
        Dim cellJotai As c印刷_Cell = Nothing
        Dim cellTanto As c印刷_Cell = Nothing
        Dim cellSchedule As c印刷_Cell = Nothing
        Dim cellKakutei As c印刷_Cell = Nothing
        Dim cellKeikakuTanniSu As c印刷_Cell = Nothing
        Dim cellRiyoTanniSu As c印刷_Cell = Nothing
        Dim cellKyufuTanniSu As c印刷_Cell = Nothing
        Dim cellJihiTanniSu As c印刷_Cell = Nothing
        Dim cellFutanWariai As c印刷_Cell = Nothing


        With 表示データリスト
            Dim nMaxRow As Integer = CInt(Fix((.Count + pMaxLine - 1) / pMaxLine))

            For rowSu = 0 To nMaxRow - 1

                'ヘッダー処理
                print利用者別一覧Header(pdList, printWidth, oTop, cellName, cellHiho, cellSinsei, cellYokaigodo, cellJotai, cellTanto, cellSchedule, cellKakutei, cellKeikakuTanniSu, cellRiyoTanniSu, cellKyufuTanniSu, cellJihiTanniSu, cellFutanWariai)

                printLine = oTop
                For pageROWSU As Integer = 0 To pMaxLine - 1
                    If pCount < .Count Then
                        ' Update and confirmation dates come from the helper record; users without
                        ' one print with Date Nothing.
                        Dim helper As 一覧_補助情報 = find一覧_補助情報リスト(.Item(pCount).利用者キャッシュデータ.PK_Key)

                        Dim sousin As Date = Nothing
                        Dim kakutei As Date = Nothing
                        If helper IsNot Nothing Then
                            sousin = helper.週月スケジュール_最新更新日
                            kakutei = helper.確定日時
                        End If
                        print利用者別一覧Detail(pdList, printWidth, .Item(pCount), oTop, 1 = (pageROWSU Mod 2), cellName, cellHiho, cellSinsei, cellYokaigodo, cellJotai, cellTanto, cellSchedule, cellKakutei, cellKeikakuTanniSu, cellRiyoTanniSu, cellKyufuTanniSu, cellJihiTanniSu, cellFutanWariai, sousin, kakutei)
                        pCount += 1
                    Else
                        print利用者別一覧Detail(pdList, printWidth, Nothing, oTop, 1 = (pageROWSU Mod 2), cellName, cellHiho, cellSinsei, cellYokaigodo, cellJotai, cellTanto, cellSchedule, cellKakutei, cellKeikakuTanniSu, cellRiyoTanniSu, cellKyufuTanniSu, cellJihiTanniSu, cellFutanWariai, Nothing, Nothing)
                    End If
                Next
                ' The frame runs from the name column to the right edge of 超過分, and from the first
                ' detail line down to oTop after the last line, so it encloses all 31 lines.
                pdList.Add(New c印刷_Cell)
                With pdList(pdList.Count - 1)
                    .FrameBold = en.印刷罫線_種類.罫線全て
                    .left = cellName.left
                    '印刷幅の再計算
                    .width = cellJihiTanniSu.left + cellJihiTanniSu.width - cellName.left
                    .top = printLine
                    .height = oTop - printLine
                End With

                'フッダー処理
                print利用者別一覧Footer(pdList, printWidth, oTop, rowSu + 1, nMaxRow, cellRiyoTanniSu, cellKyufuTanniSu, cellJihiTanniSu)
                ' pdList is handed over to the page list and replaced by a new list, never
                ' cleared, so each page keeps its own cells.
                m印刷処理.PrintDataListOfList.Add(pdList)
                pdList = New List(Of c印刷_Cell)
            Next
        End With

        Dim p As New c印刷プレビュー(en.印刷_方向.横, "予定作成状況一覧表(利用者別)")
        p.Show(0, m印刷処理.PrintDataListOfList.Count - 1)
    End Sub
#End Region
#Region "手順: 利用者別一覧_ヘッダー"
    ''' <summary>
    ''' Writes the title band and the column-header row. Through the ByRef arguments it returns each
    ''' column's header cell, and in oTop the y just below the header row. Detail and footer lines
    ''' copy these cells for their x positions and widths, so changing a width here moves that
    ''' column on every line.
    ''' </summary>
    Private Sub print利用者別一覧Header(ByVal pdList As List(Of c印刷_Cell), ByVal printWidth As Integer, ByRef oTop As Integer, ByRef oCellName As c印刷_Cell, ByRef oCellHiho As c印刷_Cell, ByRef oCellSinsei As c印刷_Cell, ByRef oCellYokaigodo As c印刷_Cell, ByRef oCellJotai As c印刷_Cell, ByRef oCellTanto As c印刷_Cell, ByRef oCellSchedule As c印刷_Cell, ByRef oCellKakutei As c印刷_Cell, ByRef oCellKeikakuTanniSu As c印刷_Cell, ByRef oCellRiyoTanniSu As c印刷_Cell, ByRef oCellKyufuTanniSu As c印刷_Cell, ByRef oCellJihiTanniSu As c印刷_Cell, ByRef oCellFutanWariai As c印刷_Cell)

        Dim pc As c印刷_Cell = Nothing

        pc = New c印刷_Cell
        pdList.Add(pc)


        Dim oldCL As c印刷_Cell

        With pc
            .NoFrame = True
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 16
            .FontBold = True
            .top = 10
            .height = 80
            .width = printWidth
            .Text1 = "予定作成状況一覧表"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.母体中央
        End With

        '１．計画対象年月　
        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.同位置, 1)

        With pc
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 12
            .FontBold = True
            .Text1 = fc.d日付関係.和暦YM(Me.Option基準年月, False) & "分"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.母体中央
        End With

        'ヘッダー
        oldCL = pc
        ' The filter caption is the staff name in 居宅支援 mode. Otherwise it is the support-office
        ' name cut to 30 half-width characters and moved 100 left.
        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.同位置, 1)
        With pc
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .left += 450
            Dim Text種類 As String = "(全員) "
            If fc.Is居宅支援モード Then
                If Not Option担当者 = "" Then
                    Text種類 = mCashManager.Get職員情報(Option担当者).氏名 & " "
                End If
                .Text1 = "担当：" & Text種類
            Else
                .left -= 100
                Text種類 = "(全支援事業所)"
                If Not Option支援事業者 = "" Then
                    Text種類 = fc.s文字関係.Mid_半角文字数指定(mCashManager.Get_サービス事業所情報_PK_Key(Option支援事業者).GetKobetuMeisyo(43), 30, True)
                End If
                .Text1 = "支援事業所：" & Text種類
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.母体中央
        End With

        ' The service-type caption is printed only outside 居宅支援 mode and without the small
        ' multi-function licence. A selected type of 0 prints as all types.
        If fc.Is居宅支援モード = False AndAlso fc.Is小規模多機能版_認証済み = False Then
            pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.横, 1)
            With pc
                .left = 1700
                .TextAlignH = en.印刷セル_テキスト印刷位置.左
                Dim Text種類 As String = "(全サービス種類)"
                If 0 < 画面_Myサービス種類Button._選択済み_サービス種類 Then
                    Text種類 = c請求_基本.Getサービス種類名称(画面_Myサービス種類Button._選択済み_サービス種類, en.Getサービス種類名称_オプション.短縮名, False)
                End If
                .Text1 = "サービス種類：" & Text種類
            End With
        End If

        ' Copied from the month cell so the print date sits on the same band, right-aligned,
        ' nudged 90 left in 居宅支援 mode and 10 right otherwise.
        pc = pc.CellCopy(oldCL, pdList, en.印刷セル_コピー方向.同位置, 1)
        With pc
            If fc.Is居宅支援モード Then
                .left -= 90
            Else
                .left += 10
            End If
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = True
            .Text1 = fc.d日付関係.和暦YMD(fc.d日付関係.当日(False), False) & " 印刷"
            .TextAlignH = en.印刷セル_テキスト印刷位置.右
        End With

        oldCL = pc
        ' Only one note is printed, 15 higher and bottom-aligned. 作成状態 wins over 当月分なし when both
        ' apply.
        If "" <> Option作成状態 OrElse Option当月分なし表示 Then
            pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.同位置, 1)
            With pc
                .top -= 15
                .FontBold = False
                .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
                If "" <> Option作成状態 Then
                    .Text1 = String.Format("作成状態：{0}", Option作成状態)
                ElseIf Option当月分なし表示 Then
                    .Text1 = "（当月分なし）"
                End If
            End With
        End If

        ' The header row starts from the print-date cell and drops below the band by adding its
        ' height. The widths below are 300, 360, 180, 170, 60, 90, then 270 or 370, 350, 350, 180
        ' and 180, and 超過分 keeps the 180 of the cell it copies.
        pc = pc.CellCopy(oldCL, pdList, en.印刷セル_コピー方向.横, 1)

        '２．利用者名　
        With pc
            .NoFrame = False
            .FontBold = False
            .left = 0
            .top += .height
            .height = 50
            .width = 300
            .Text1 = "利用者名"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
        End With
        oCellName = pc

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.横, 1)
        With pc
            .width = 360
            .Text1 = "保・被保険者番号"
        End With
        oCellHiho = pc

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.横, 1)
        With pc
            .width = 180
            .Text1 = "申請区分"
        End With
        oCellSinsei = pc

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.横, 1)
        With pc
            .width = 170
            .Text1 = "要介護度"
        End With
        oCellYokaigodo = pc

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.横, 1)
        With pc
            .width = 60
            .Text1 = "割"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
        End With
        oCellFutanWariai = pc

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.横, 1)
        With pc
            .width = 90
            .Text1 = "状態"
        End With
        oCellJotai = pc

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.横, 1)
        With pc
            If fc.Is居宅支援モード Then
                .width = 270
                .Text1 = "担当者"
            Else
                .width = 370
                .Text1 = "支援事業所"
            End If
        End With
        oCellTanto = pc

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.横, 1)
        With pc
            .width = 350
            .Text1 = "週月スケジュール"
        End With
        oCellSchedule = pc

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.横, 1)
        With pc
            .width = 350
            .Text1 = "確定・再確定日時"
        End With
        oCellKakutei = pc

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.横, 1)
        With pc
            .width = 180
            .Text1 = "予定分"
        End With
        oCellRiyoTanniSu = pc

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.横, 1)
        With pc
            .width = 180
            .Text1 = "国保請求"
        End With
        oCellKyufuTanniSu = pc

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.横, 1)
        With pc
            .Text1 = "超過分"
        End With
        oCellJihiTanniSu = pc

        ' A bold frame spans the whole header row, with its width recomputed from 利用者名 to 超過分. Its
        ' bottom becomes oTop for the first detail line.
        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.横, 1)
        With pc
            .left = oCellName.left
            '印刷幅の再計算
            .width = oCellJihiTanniSu.left + oCellJihiTanniSu.width - .left
            .FrameBold = en.印刷罫線_種類.罫線全て
            oTop = pc.top + pc.height
        End With
    End Sub
#End Region
#Region "手順: 利用者別一覧_明細部分"

    ''' <summary>
    ''' Writes one line at oTop by copying each header cell's column, so detail columns always align
    ''' with the header. A Nothing personData produces an empty line with the same cells, which pads
    ''' the last page. oTop then advances to the bottom of the last cell written.
    ''' </summary>
    Private Sub print利用者別一覧Detail(ByVal pdList As List(Of c印刷_Cell), ByVal printWidth As Integer, ByVal personData As c一覧表示_データクラス, ByRef oTop As Integer, ByVal isBackColor As Boolean, ByRef oCellName As c印刷_Cell, ByRef oCellHiho As c印刷_Cell, ByRef oCellSinsei As c印刷_Cell, ByRef oCellYokaigodo As c印刷_Cell, ByRef oCellJotai As c印刷_Cell, ByRef oCellTanto As c印刷_Cell, ByRef oCellSchedule As c印刷_Cell, ByRef oCellKakutei As c印刷_Cell, ByRef oCellKeikakuTanniSu As c印刷_Cell, ByRef oCellRiyoTanniSu As c印刷_Cell, ByRef oCellKyufuTanniSu As c印刷_Cell, ByRef oCellJihiTanniSu As c印刷_Cell, ByRef oCellFutanWariai As c印刷_Cell, ByVal i週月スケジュール日時 As Date, ByVal i確定日時 As Date)
        Dim backColor As Color = Color.FromArgb(212, 212, 212)

        Dim pc As c印刷_Cell = Nothing

        pc = oCellName.CellCopy(oCellName, pdList, en.印刷セル_コピー方向.同位置, 1)
        '１）利用者名'

        With pc
            .top = oTop
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            If Not personData Is Nothing Then
                .Text1 = fc.s文字関係.Mid_半角文字数指定(personData.利用者キャッシュデータ.simei, 15, False)
            End If
        End With

        '２）保・被保険者番号
        pc = pc.CellCopy(oCellHiho, pdList, en.印刷セル_コピー方向.同位置, 1)
        With pc
            .top = oTop
            If Not personData Is Nothing Then
                .Text1 = personData.被保険者証データ.HokensyaNo & "・" & personData.被保険者証データ.HihoNo
            End If
        End With

        '申請区分

        pc = pc.CellCopy(oCellSinsei, pdList, en.印刷セル_コピー方向.同位置, 1)
        With pc
            .top = oTop
            If Not personData Is Nothing Then
                Dim sinseiKubun As String = ""
                Dim backSinseiKubunColor As Color = Color.White
                ' Edit申請区分 supplies the text. Any class whose text does not contain 認定 gets the
                ' gray background.
                c一覧表示_基本クラス.Edit申請区分(personData.表示用_申請区分, sinseiKubun, backSinseiKubunColor)
                .Text1 = sinseiKubun
                If InStr(sinseiKubun, "認定") = 0 Then
                    .BackColor = backColor
                End If
            End If
        End With

        pc = pc.CellCopy(oCellYokaigodo, pdList, en.印刷セル_コピー方向.同位置, 1)
        With pc
            .top = oTop
            If Not personData Is Nothing Then
                If personData.要介護度 = "事業対象者" Then
                    .Text1 = "事業対象"
                Else
                    .Text1 = personData.要介護度

                End If
            End If
        End With

        pc = pc.CellCopy(oCellFutanWariai, pdList, en.印刷セル_コピー方向.同位置, 1)
        With pc
            .top = oTop
            If Not personData Is Nothing Then
                .Text1 = personData.Dis負担割合.PadLeft(2)
            End If
        End With

        pc = pc.CellCopy(oCellJotai, pdList, en.印刷セル_コピー方向.同位置, 1)
        With pc
            .top = oTop
            If Not personData Is Nothing Then
                .TextAlignH = en.印刷セル_テキスト印刷位置.左
                .Text1 = personData.表示用_プラン状態
                ' 暫定 prints as ---- on gray. Rows flagged 請求対象外 get " 外" appended and a gray
                ' background whatever their state.
                If "暫定" = .Text1 Then
                    .Text1 = "----"
                    .BackColor = backColor
                Else
                    .Text1 = "" & .Text1
                End If

                If personData.表示用_請求対象外 Then
                    .Text1 &= " 外"
                    .BackColor = backColor
                End If
            End If
        End With

        pc = pc.CellCopy(oCellTanto, pdList, en.印刷セル_コピー方向.同位置, 1)
        With pc
            .top = oTop
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            If Not personData Is Nothing Then
                ' The staff name, cut to 15 half-width characters, comes from the row's staff ID
                ' in 居宅支援 mode. Otherwise the support-office name from GetKobetuMeisyo(43) is
                ' printed, cut to 20.
                If fc.Is居宅支援モード Then
                    .Text1 = fc.s文字関係.Mid_半角文字数指定(mCashManager.Get職員情報(personData.一覧表示用_担当者ID).氏名, 15, False)
                Else
                    .Text1 = fc.s文字関係.Mid_半角文字数指定(mCashManager.Get_サービス事業所情報_PK_Key(personData.表示用_FK_支援事業所).GetKobetuMeisyo(43), 20, False)
                End If
            End If
        End With

        pc = pc.CellCopy(oCellSchedule, pdList, en.印刷セル_コピー方向.同位置, 1)
        With pc
            .top = oTop
            If Not personData Is Nothing Then
                .Text1 = fc.d日付関係.__和暦YMD_MyDate内部用(i週月スケジュール日時.ToString(), "")
            End If
        End With

        pc = pc.CellCopy(oCellKakutei, pdList, en.印刷セル_コピー方向.同位置, 1)
        With pc
            .top = oTop
            If Not personData Is Nothing Then
                .Text1 = fc.d日付関係.__和暦YMD_MyDate内部用(i確定日時.ToString(), "")
            End If

        End With

        pc = pc.CellCopy(oCellRiyoTanniSu, pdList, en.印刷セル_コピー方向.同位置, 1)
        With pc
            .top = oTop
            If Not personData Is Nothing Then
                .TextAlignH = en.印刷セル_テキスト印刷位置.右
                ' The "###,###" format prints zero as an empty string, so a zero count leaves only
                ' the trailing space in the cell.
                .Text1 = Format(personData.表示用_利用単位数, "###,###") & " "
            End If

        End With
        pc = pc.CellCopy(oCellKyufuTanniSu, pdList, en.印刷セル_コピー方向.同位置, 1)
        With pc
            .top = oTop
            If Not personData Is Nothing Then
                .TextAlignH = en.印刷セル_テキスト印刷位置.右
                .Text1 = Format(personData.表示用_給付単位数, "###,###") & " "
            End If

        End With
        pc = pc.CellCopy(oCellJihiTanniSu, pdList, en.印刷セル_コピー方向.同位置, 1)
        With pc
            .top = oTop
            If Not personData Is Nothing Then
                .TextAlignH = en.印刷セル_テキスト印刷位置.右
                .Text1 = Format(personData.表示用_自費単位数, "###,###") & " "
            End If
        End With

        oTop = pc.top + pc.height


    End Sub

#End Region
#Region "手順: 利用者別一覧_フッター"
    ''' <summary>
    ''' Adds the centered page number 80 below the frame. On the last page only, it also prints the
    ''' row count 30 above the number and the totals row 60 above it. The totals sit under the three
    ''' unit columns, with the 合計 caption 130 left of the first.
    ''' </summary>
    Private Sub print利用者別一覧Footer(ByVal pdList As List(Of c印刷_Cell), ByVal printWidth As Integer, ByRef oTop As Integer, ByVal pageNo As Integer, ByVal maxPageSu As Integer, ByRef oCellRiyoTanniSu As c印刷_Cell, ByRef oCellKyufuTanniSu As c印刷_Cell, ByRef oCellJihiTanniSu As c印刷_Cell)
        Dim pc As New c印刷_Cell
        pdList.Add(pc)

        With pc
            .NoFrame = True
            .left = 0
            .top = oTop + 80
            .width = printWidth
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Text1 = "- " & pageNo & " -"
        End With
        If maxPageSu = pageNo Then
            Dim oTop2 As Integer = 0

            pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.同位置, 1)
            With pc
                .top -= 30
                .TextAlignH = en.印刷セル_テキスト印刷位置.左
                .Text1 = "印刷件数：" & 表示データリスト.Count & " 件"
                oTop2 = .top - 30
            End With

            '合計
            pc = pc.CellCopy(oCellRiyoTanniSu, pdList, en.印刷セル_コピー方向.同位置, 1)
            With pc
                .NoFrame = True
                .left -= 130
                .top = oTop2
                .Text1 = "合計： "
            End With

            pc = pc.CellCopy(oCellRiyoTanniSu, pdList, en.印刷セル_コピー方向.同位置, 1)
            With pc
                .NoFrame = True
                .FontName = "ＭＳ Ｐゴシック"
                .left -= 0
                .top = oTop2
                ' The totals are the values InvokePrintData summed over 表示データリスト just before this
                ' print.
                .Text1 = Format(mTotal利用単位数, "###,###") & " "
                .TextAlignH = en.印刷セル_テキスト印刷位置.右
            End With
            pc = pc.CellCopy(oCellKyufuTanniSu, pdList, en.印刷セル_コピー方向.同位置, 1)
            With pc
                .NoFrame = True
                .FontName = "ＭＳ Ｐゴシック"
                .top = oTop2
                .Text1 = Format(mTotal給付単位数, "###,###") & " "
                .TextAlignH = en.印刷セル_テキスト印刷位置.右
            End With
            pc = pc.CellCopy(oCellJihiTanniSu, pdList, en.印刷セル_コピー方向.同位置, 1)
            With pc
                .NoFrame = True
                .FontName = "ＭＳ Ｐゴシック"
                .top = oTop2
                .Text1 = Format(mTotal自費単位数, "###,###") & " "
                .TextAlignH = en.印刷セル_テキスト印刷位置.右
            End With
        End If
    End Sub
#End Region
#Region "手順_利用者"
    ''' <summary>
    ''' Per-user summary for the listed month. State and dates come from the plan header, unit and
    ''' charge sums from the unit table, medical amounts from the medical table, plus flags for
    ''' which kinds of data exist. make一覧_補助情報リスト fills it; Is条件_一致 may zero its unit counts under
    ''' the 医療のみ filter.
    ''' </summary>
    Public Class 一覧_補助情報
        Public FK_利用者 As String
        Public 状態 As String
        Public 週月スケジュール_最新更新日 As Date
        Public 確定日時 As Date
        Public 利用単位数 As Integer
        Public 給付単位数 As Integer
        Public 自費単位数 As Integer
        Public 利用者負担額 As Integer
        Public 備考 As String

        ''' <summary>
        ''' Staff code from the plan header. SetData1行分 prefers it to the user's own staff, and the
        ''' staff filter compares against it.
        ''' </summary>
        Public XXメイン_担当者ID As String
        ''' <summary>
        ''' Set whenever a 試算 header exists for the user, even when a non-試算 header supplies the
        ''' state.
        ''' </summary>
        Public Is試算あり As Boolean
        Public Is医療データあり As Boolean
        Public Is医療 As Boolean
        Public Is介護データあり As Boolean
        ''' <summary>
        ''' True once a non-試算 header is read, or when a 試算 header is merged into an existing
        ''' record. Users added only by the medical pass keep False and show (当月分なし).
        ''' </summary>
        Public Is当月分あり As Boolean
        Public Is保険外あり As Boolean
        Public 医療用_保険負担額 As Integer = 0
        Public 医療用_利用者負担額 As Integer = 0
        Public 医療用_公費負担額 As Integer = 0
    End Class
#End Region

#Region "課題　あまりにわかりずらい"

    ''' <summary>
    ''' Orders upload summary entries by the shared kana name key, then user key, then service type,
    ''' each compared with StrComp. Equal on all three gives 0. Each call looks both users up in
    ''' mCashManager, so every user key must exist in the cache.
    ''' </summary>
    Private Class cソート_アサインPro予定情報アップロード
        Implements IComparer(Of cデータ_アップロード_画面表示用)

        Public Function Compare(x As cデータ_アップロード_画面表示用, y As cデータ_アップロード_画面表示用) As Integer Implements IComparer(Of cデータ_アップロード_画面表示用).Compare
            Dim kanaXME As String = cCashComparer(Of Object).makeSortKey氏名_共通(mCashManager.Get利用者情報(x.利用者キー).KanaSei, mCashManager.Get利用者情報(x.利用者キー).KanaMei)
            Dim kanaYME As String = cCashComparer(Of Object).makeSortKey氏名_共通(mCashManager.Get利用者情報(y.利用者キー).KanaSei, mCashManager.Get利用者情報(y.利用者キー).KanaMei)

            If StrComp(kanaXME, kanaYME) <> 0 Then
                If StrComp(kanaXME, kanaYME) < 0 Then Return -1
                If StrComp(kanaXME, kanaYME) > 0 Then Return 1
            Else
                If StrComp(x.利用者キー, y.利用者キー) <> 0 Then
                    If StrComp(x.利用者キー, y.利用者キー) < 0 Then Return -1
                    If StrComp(x.利用者キー, y.利用者キー) > 0 Then Return 1
                Else
                    If StrComp(x.サービス種類, y.サービス種類) < 0 Then Return -1
                    If StrComp(x.サービス種類, y.サービス種類) > 0 Then Return 1
                End If
            End If
            Return 0
        End Function

    End Class

#End Region


End Class
