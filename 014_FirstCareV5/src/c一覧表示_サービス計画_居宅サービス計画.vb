' Drives the in-home service plan list screen. It ties the shared list base class to one form and
' exposes that form's filter, list and button controls through overridden properties, returning
' Nothing where the form has no such control. Each user's row shows the number and date of the
' latest document of each kind. The constructor attaches the form's default instance, publishes it
' on Run and builds the initial list from cached user data, and InitContorols then wires the print
' buttons, column labels and list-print button. The print clicks load the selected user's plans
' newest first and preset the printer dialogs, and the list print pages the displayed rows into a
' report preview.
Imports System.Drawing

Imports System.Windows.Forms

Imports FirstCareV5.FCLib

''' <summary>
''' 「一覧表示」クラス　【○○必ず作成する】
''' Formに必ず１つだけ作成する
''' </summary>
''' <remarks></remarks>
Public Class c一覧表示_サービス計画_居宅サービス計画
    Inherits c一覧表示_基本クラス
    ''' <summary>
    ''' Declared WithEvents so the form's events can be handled here; every screen property below
    ''' reads its controls through this field, so it must be set before any of them is used.
    ''' </summary>
    Private WithEvents クライアントForm As fサービス計画_居宅サービス計画_一覧表示
    ''' <summary>
    ''' Drops the reference to the form. After this, any screen property throws because it
    ''' dereferences the field.
    ''' </summary>
    Public Overloads Overrides Sub クライアントForm_Nothing()
        'フォームのデストラクタ処理をここに
        クライアントForm = Nothing
    End Sub
    Public Overloads Overrides Function Getフォーム_クライアント() As Windows.Forms.Form
        Return クライアントForm
    End Function

    Dim RiyosyaList() As cCashRiyosya

#Region "画面コントロール定義"
    ''' <summary>
    ''' The overrides in this region map the base class's generic screen roles onto this form's
    ''' concrete controls.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_SelectList() As FirstCareV5.My一覧SelectList
        Get
            Return Me.クライアントForm.My一覧SelectList1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_担当者combo() As System.Windows.Forms.ComboBox
        Get
            Return Me.クライアントForm.cmb担当者
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_基準年月combo() As Windows.Forms.ComboBox
        Get
            Return Me.クライアントForm.cmb対象年月
        End Get
    End Property
    ''' <summary>
    ''' This form has no control for this role, so Nothing is returned; the same holds for the other
    ''' properties that return Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_事業所情報combo() As Windows.Forms.ComboBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_よみSelect() As FirstCareV5.MySelectYomi
        Get
            Return Me.クライアントForm.MySelectYomi1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_無効Check() As Windows.Forms.CheckBox
        Get
            Return Me.クライアントForm.chk無効
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_国保連Check() As Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_包括Check() As Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_居宅ボタン() As FirstCareV5.MyButton
        Get
            Return Me.クライアントForm.MyBtn居宅
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_予防ボタン() As FirstCareV5.MyButton
        Get
            Return Me.クライアントForm.MyBtn予防
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl表示件数() As Windows.Forms.Label
        Get
            Return Me.クライアントForm.lbl表示件数
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_要支援1Check() As Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_要支援2Check() As Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_要介護1Check() As Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_要介護2Check() As Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_要介護3Check() As Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_要介護4Check() As Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_要介護5Check() As Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_経過介護Check() As Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_未定Check() As Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property


#End Region
    ''' <summary>
    ''' Order matters: the form is attached first, then published on Run and marked loaded, and only
    ''' then is the list built from mCashManager.mRiyosya. The wait cursor is shown only while the
    ''' list is being built.
    ''' </summary>
    Sub New()

        'クライアントFormがあるときに必ず起動されるルーチン
        'まず、利用者一覧データを取得
        Me.クライアントForm = fサービス計画_居宅サービス計画_一覧表示

        Run.クライアントForm = Me.クライアントForm
        Run.クライアントFormLoadCompeted = True
        Me.クライアントForm.Cursor = Cursors.WaitCursor
        Make初期データリスト(mCashManager.mRiyosya)

        Me.クライアントForm.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' イベントハンドラの追加など、画面イニシャル時の一度だけおこなう処理
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub InitContorols() ':Call 画面コントロールのイニシャル
        ' The base setup runs first, so the handlers below are added on top of whatever it wires.
        MyBase.InitContorols()

        AddHandler Me.クライアントForm.btn印刷.Click, AddressOf クライアントForm_計画書印刷_Click
        AddHandler Me.クライアントForm.btn予防印刷.Click, AddressOf クライアントForm_予防計画書印刷_Click

        ' All five column-header labels share one handler, which tells them apart by the clicked
        ' sender.
        AddHandler Me.クライアントForm.担当者会議.Click, AddressOf クライアントForm_項目ソート
        AddHandler Me.クライアントForm.居宅サービス計画.Click, AddressOf クライアントForm_項目ソート
        AddHandler Me.クライアントForm.予防サービス計画.Click, AddressOf クライアントForm_項目ソート
        AddHandler Me.クライアントForm.ﾓﾆﾀﾘﾝｸﾞOr評価表.Click, AddressOf クライアントForm_項目ソート
        AddHandler Me.クライアントForm.経過記録.Click, AddressOf クライアントForm_項目ソート

        AddHandler Me.クライアントForm.btn一覧印刷.Click, AddressOf ClickedBtn一覧印刷EventHandler

    End Sub

    ''' <summary>
    ''' Set from PropIni each time the ordinary plan dialog loads; until then this flag defaults to
    ''' True.
    ''' </summary>
    Private mIsActiveReports印刷 As Boolean = True
    Private mIs旧式印刷 As Boolean = False
    ''' <summary>
    ''' The base sort runs first. The other headers are then reset to their plain captions, and the
    ''' clicked one keeps whatever text it has.
    ''' </summary>
    Public Overrides Sub クライアントForm_項目ソート(sender As Object, e As System.EventArgs)
        MyBase.クライアントForm_項目ソート(sender, e)
        Dim clk As Label = TryCast(sender, Label)
        With Me.クライアントForm
            '項目アクティブ設定
            Dim lbls() As Label = {.担当者会議, .居宅サービス計画, .予防サービス計画, .ﾓﾆﾀﾘﾝｸﾞOr評価表, .経過記録}
            For Each lb As Label In lbls
                If lb.Name <> clk.Name Then
                    ' Only the monitoring label contains "Or", so its caption becomes
                    ' "ﾓﾆﾀﾘﾝｸﾞ/評価表"; the other names come back unchanged.
                    lb.Text = lb.Name.Replace("Or", "/")
                End If
            Next
        End With

    End Sub

    ''' <summary>
    ''' Appends this screen's columns to the row the base call built. Each value is placed at the
    ''' Left of the matching header control so it lines up under that column.
    ''' </summary>
    Public Overrides Sub Display1行分(ByRef cd As c一覧ComboData, ByVal id As c一覧表示_データクラス)
        MyBase.Display1行分(cd, id)

        ' Rows without cached user data keep only what the base call added, with no internal key
        ' and no document columns.
        If id.利用者キャッシュデータ Is Nothing Then Exit Sub

        ' Stores the user's primary key on the row, so selecting a row can identify the user.
        cd.内部キー = id.利用者キャッシュデータ.PK_Key

        Dim col_被保険者証 As Color = Color.Black
        Dim col_計画書 As Color = PropIni.Get介護予防_文字色
        Dim col_ケース As Color = Color.Black

        Call Create表示項目(cd, id.Dis被保険者証有効期限 & "　" & m更新期限_ドット設定_被保険者証(id.被保険者証データ.syuryoBi), _
                            Me.クライアントForm.lbl被保険者証有効期限.Left, _
                            m更新期限カラー設定_被保険者証(id.被保険者証データ.syuryoBi))

        ' Only the first five characters of the staff name are shown, keeping the column narrow.
        Call Create表示項目(cd, Mid(id.Dis担当者名, 1, 5), _
                            Me.クライアントForm.lbl担当者.Left - 2, _
                            col_被保険者証)

        Dim No計画, Date計画, No会議, Date会議, No予防, Date予防, No経過, DateSien, No評価, Date評価 As String
        ' The blank defaults keep the column width when there is no plan, giving "  :" plus 12
        ' spaces.
        No計画 = "  " : Date計画 = Space(12)
        ' A value is shown only when the number is nonzero and the date is not null. Number 3 with
        ' a date gives "03:" followed by the dot-style era date.
        If id.利用者キャッシュデータ.K_サービス計画書_最新作成番号 <> 0 And (Not mAdo.isNullDate(id.利用者キャッシュデータ.K_サービス計画書_最新作成日)) Then
            ' With the "0#" pattern, 3 becomes "03" and 12 stays "12"; numbers of three digits or
            ' more are not cut.
            No計画 = Format(id.利用者キャッシュデータ.K_サービス計画書_最新作成番号, "0#")
            Date計画 = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(id.利用者キャッシュデータ.K_サービス計画書_最新作成日)
        End If
        Call Create表示項目(cd, No計画 & ":" & Date計画, _
                            Me.クライアントForm.居宅サービス計画.Left + 3, _
                        m更新期限カラー設定_アセスand居宅S計画(id.利用者キャッシュデータ.K_サービス計画書_最新作成日))

        No会議 = "  " : Date会議 = Space(12)
        If id.利用者キャッシュデータ.K_会議要点_回数 <> 0 And (Not mAdo.isNullDate(id.利用者キャッシュデータ.K_会議要点_最新作成日)) Then
            No会議 = Format(id.利用者キャッシュデータ.K_会議要点_回数, "0#")
            Date会議 = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(id.利用者キャッシュデータ.K_会議要点_最新作成日)
        End If
        Call Create表示項目(cd, No会議 & ":" & Date会議, _
                            Me.クライアントForm.担当者会議.Left, _
                            m更新期限カラー設定_アセスand居宅S計画(id.利用者キャッシュデータ.K_会議要点_最新作成日))


        No予防 = "  " : Date予防 = Space(12)
        If id.利用者キャッシュデータ.K_予防S計画書_最新作成番号 <> 0 And Not mAdo.isNullDate(id.利用者キャッシュデータ.K_予防S計画書_最新作成日) Then

            No予防 = Format(id.利用者キャッシュデータ.K_予防S計画書_最新作成番号, "0#")
            Date予防 = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(id.利用者キャッシュデータ.K_予防S計画書_最新作成日)

        End If
        Call Create表示項目(cd, No予防 & ":" & Date予防, _
                            Me.クライアントForm.予防サービス計画.Left + 2, _
                            m更新期限カラー設定_予防S計画(id.利用者キャッシュデータ.K_予防S計画書_最新作成日))

        ' The date placeholder here is nine spaces wide, not twelve as in the other columns.
        No評価 = "  " : Date評価 = Space(9)
        If id.利用者キャッシュデータ.K_モニタリングOr評価表_回数 <> 0 And Not mAdo.isNullDate(id.利用者キャッシュデータ.K_モニタリングOr評価表_最新作成日) Then

            No評価 = Format(id.利用者キャッシュデータ.K_モニタリングOr評価表_回数, "0#")
            Date評価 = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(id.利用者キャッシュデータ.K_モニタリングOr評価表_最新作成日)
        End If
        Call Create表示項目(cd, No評価 & ":" & Date評価, _
                            Me.クライアントForm.ﾓﾆﾀﾘﾝｸﾞOr評価表.Left, _
                            m更新期限カラー設定_モニタリングand支援経過(id.利用者キャッシュデータ.K_モニタリングOr評価表_最新作成日))

        No経過 = "   " : DateSien = Space(12)
        If id.利用者キャッシュデータ.K_経過記録_回数 <> 0 And Not mAdo.isNullDate(id.利用者キャッシュデータ.K_経過記録_最新作成日) Then


            ' This count uses "0##", so it is padded to three digits (7 becomes "007"), matching
            ' the three-space blank above.
            No経過 = Format(id.利用者キャッシュデータ.K_経過記録_回数, "0##")
            DateSien = FCLib.fc.d日付関係.和暦簡略Dot表示YMD(id.利用者キャッシュデータ.K_経過記録_最新作成日)
        End If
        Call Create表示項目(cd, No経過 & ":" & DateSien, _
                            Me.クライアントForm.経過記録.Left, _
                            m更新期限カラー設定_モニタリングand支援経過(id.利用者キャッシュデータ.K_経過記録_最新作成日))


    End Sub

    ''' <summary>
    ''' Colours by days elapsed since LoadDate. The first threshold is tested first, so with
    ''' kiknan1=180 and kikan2=150, 200 days gives gray, 160 gives red and 100 gives black.
    ''' </summary>
    Private Function 計画書作成日_表示色(ByVal LoadDate As Date, ByVal kiknan1 As Integer, ByVal kikan2 As Integer) As Color

        計画書作成日_表示色 = Color.Black
        If DateDiff(DateInterval.Day, LoadDate, fc.d日付関係.当日) >= kiknan1 Then
            計画書作成日_表示色 = Color.FromArgb(170, 170, 170)
        ElseIf DateDiff(DateInterval.Day, LoadDate, fc.d日付関係.当日) >= kikan2 Then
            計画書作成日_表示色 = Color.Red
        End If

    End Function

    ''' <summary>
    ''' Black when LoadDate is in the current month. In the previous month it is GreenYellow only
    ''' from the 25th of the current month on (black before that), and red for any other month.
    ''' </summary>
    Private Function 支援経過作成日_表示色(ByVal LoadDate As Date) As Drawing.Color

        支援経過作成日_表示色 = Color.Black
        If fc.d日付関係.和暦YM(LoadDate) = fc.d日付関係.和暦YM(fc.d日付関係.翌月または前月(fc.d日付関係.当日, -1)) Then
            If CInt(fc.d日付関係.日付D(fc.d日付関係.当日)) >= 25 Then
                支援経過作成日_表示色 = Color.GreenYellow

            End If
        ElseIf Not fc.d日付関係.和暦YM(LoadDate) = fc.d日付関係.和暦YM(fc.d日付関係.当日) Then
            支援経過作成日_表示色 = Color.Red

        End If
    End Function
    '--------------------------------------------------------------------
    '--------------------------------------------------------------------
    Private Sub EventHandlerPrinterLoaded印刷ダイアログ_支援(ByVal sender As Object, ByVal e As System.EventArgs)

        ' The printer raises this event with its dialog as sender, so the cast relies on that
        ' dialog type.
        Dim diaglog As Dlg印刷_サービス計画_居宅サービス計画_1_2_3 = CType(sender, Dlg印刷_サービス計画_居宅サービス計画_1_2_3)

        With diaglog

            .Select印刷対象()
            .chk計画書1事業者用.Enabled = True

            .chk交付者署名.Enabled = True
            .chk利用者同意署名.Enabled = True

            .chk計画書2改ページしない.Enabled = True

            .chk担当者会議_出席者捺印欄.Enabled = True
            .chkモニタリング記録者.Enabled = True

            .cmb対象帳票作成日.Enabled = True

        End With
        ' Both print-mode flags are refreshed from the ini settings on every dialog load.
        mIsActiveReports印刷 = PropIni.Is居宅サービス計画書_AR印刷
        mIs旧式印刷 = PropIni.Is居宅サービス計画書_通常印刷

        If mIsActiveReports印刷 Then
            diaglog.chkモニタリング.Checked = True
            diaglog.chkモニタリング.Enabled = True


            ' The signature handler runs both on checkbox changes and on Shown, so the initial
            ' state is applied once the dialog is displayed.
            AddHandler diaglog.chk交付者署名.CheckedChanged, AddressOf diaglog.chk署名欄_CheckedChanged
            AddHandler diaglog.chk利用者同意署名.CheckedChanged, AddressOf diaglog.chk署名欄_CheckedChanged

            AddHandler diaglog.Shown, AddressOf diaglog.chk署名欄_CheckedChanged

        End If


    End Sub
    Private Sub クライアントForm_計画書印刷_Click(sender As Object, e As System.EventArgs)

        ' Selects the user's plan-1 rows, doubling single quotes in the key so it fits inside the
        ' quoted filter literal. The rows are sorted by plan number descending, so index 0 is the
        ' newest plan.
        Dim data計画書1() As cデータ_計画書_計画書1 = cデータ_基本.MakeList(Of cデータ_計画書_計画書1)(mAdo.TBL_KEIKAKUSYO_1, String.Format("[FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key.Replace("'", "''")), "[計画書番号] desc")
        ' The newest plan and its FK_計画_基準 are passed as the current selection; with no plans,
        ' Nothing and 0 are passed instead.
        Dim printer As New c印刷_サービス計画_居宅サービス計画_1_2_3(クライアントForm, mFirstCare_共通情報.Selected利用者Key, data計画書1, 0, en.印刷_方向.ヨコ, If(data計画書1.Length > 0, data計画書1(0), Nothing), If(data計画書1.Length > 0, data計画書1(0).FK_計画_基準, 0))
        ' The handler is attached before the dialog is shown, so its presets apply when the dialog
        ' loads.
        AddHandler printer.Loaded印刷ダイアログ, AddressOf EventHandlerPrinterLoaded印刷ダイアログ_支援 'チェックを入れる処理

        printer.Show印刷Dialog()


    End Sub
    ''' <summary>
    ''' 印刷ボタンのなかでイベントハンドラを設定して、ここを呼び出す
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub EventHandlerPrinterLoaded印刷ダイアログ_予防(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim diaglog As Dlg印刷_サービス計画_予防サービス計画 = CType(sender, Dlg印刷_サービス計画_予防サービス計画)

        ' Every option is both checked and enabled explicitly, so each load starts with the same
        ' preset whatever state the dialog had.
        With diaglog
            .chk基本情報1.Checked = True
            .chk基本情報2.Checked = True

            .chk基本チェックリスト.Checked = True
            .chk支援計画表.Checked = True
            .chk週間計画表.Checked = False
            .chkサービス評価表.Checked = False


            .chk基本情報1.Enabled = True
            .chk基本情報2.Enabled = True

            .chk基本チェックリスト.Enabled = True
            .chk支援計画表.Enabled = True
            .chk週間計画表.Enabled = False
            .chkサービス評価表.Enabled = False


            .gb支援計画印刷形式.Enabled = True

            .cmb対象帳票作成日.Enabled = True

            .txt同意欄文章.Enabled = True
            .chk原案として印刷.Enabled = True
            .chk原案作成日を印刷.Enabled = True

        End With

    End Sub
    ''' <summary>
    ''' 印刷ボタンのクリック時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub クライアントForm_予防計画書印刷_Click(sender As Object, e As System.EventArgs)

        ' Index into the descending list; 0 picks the newest preventive plan.
        Dim 計画書 As Integer = 0
        Dim data予防計画1() As cデータ_予防計画書_基本情報1 = cデータ_基本.MakeList(Of cデータ_予防計画書_基本情報1)("T_サービス計画_予防_基本情報1", String.Format("[FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key.Replace("'", "''")), "[計画書番号] desc")
        ' The preventive printer gets the selected plan's PK_計画_基準, or Nothing and 0 when the user
        ' has no such plan.
        Dim printer As New c印刷_サービス計画_予防サービス計画(クライアントForm, mFirstCare_共通情報.Selected利用者Key, data予防計画1, 計画書, If(data予防計画1.Length > 計画書, data予防計画1(計画書), Nothing), If(data予防計画1.Length > 計画書, data予防計画1(計画書).PK_計画_基準, 0))
        AddHandler printer.Loaded印刷ダイアログ, AddressOf EventHandlerPrinterLoaded印刷ダイアログ_予防 'チェックを入れる処理

        ' This path calls DoPrint; the dialog-loaded handler was attached beforehand so it is in
        ' place if the dialog loads.
        printer.DoPrint()


    End Sub

    ''' <summary>
    ''' This screen asks the base class for no shared list display.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As FCLib.en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし

    End Function

    ''' <summary>
    ''' Builds the status list report from the rows currently displayed, so active filters carry
    ''' into the printout.
    ''' </summary>
    Private Sub ClickedBtn一覧印刷EventHandler(sender As Object, e As System.EventArgs)
        If Me.表示データリスト.Count = 0 Then
            MsgBox("印刷データはありません。")
            Exit Sub
        End If
        Dim title As String = "サービス計画作成状況一覧"

        ' Prepares an ActiveReports preview in landscape with the report title and the stored
        ' print settings.
        Dim printer As New BelriTix.c印刷プレビューActiveReports(BelriTix.AR_en.印刷_方向.ヨコ, title, fcReport印刷.Get印刷設定(), False, False)

        ' Rows per page. The zero-based page number is Floor(count/25), so rows 1–25 fall on page
        ' 0 and row 26 starts page 1.
        Dim pageLine As Integer = 25
        Dim list As New List(Of cデータ_居宅サービス計画_一覧印刷)
        Dim dNow As Date = fc.d日付関係.当日
        Dim count As Integer = 0
        For Each id In Me.表示データリスト

            Dim item As New cデータ_居宅サービス計画_一覧印刷(id)
            item.行番号 = count + 1
            item.ページ番号 = Math.Floor(count / pageLine)
            ' Every row gets the same reference date, so the status colours in one printout are
            ' computed against a single day.
            item.date作成状況計算基準 = dNow
            list.Add(item)
            count += 1
        Next

        Dim report As New rptサービス計画作成状況一覧(list)

        With report

            .textHeaderCenter.Text = title

            With .textHeaderUpperLeft
                .Text = "担当者："
                ' An empty staff option means no staff filter, which prints as all staff.
                If Me.Option担当者 = "" Then
                    .Text = .Text & "全員"
                Else
                    .Text = .Text & mCashManager.Get職員情報(Me.Option担当者).氏名
                End If
            End With

            ' Indexed by Optionよみ, which must lie between 0 and 11. A value of 1 prints "全体", and
            ' 2 or more prints the kana with "行" appended, e.g. 2 gives "あ行".
            Dim arYomi() As String = {"", "全体", "あ", "か", "さ", "た", "な", "は", "や", "ま", "ら", "わ"}

            With .textHeaderUnderLeft
                .Text = "絞込み：" & arYomi(Me.Optionよみ)
                If Me.Optionよみ > 1 Then
                    .Text = .Text & "行"
                End If
                ' 1 restricts to in-home and 2 to preventive; any other value adds nothing to the
                ' header.
                Select Case Me.Option居宅予防
                    Case 1
                        .Text = .Text & "　居宅のみ"
                    Case 2
                        .Text = .Text & "　予防のみ"
                End Select

                ' The header notes when the list is showing invalid users rather than valid ones.
                If Option有効 = False Then
                    .Text = .Text & "　無効"
                End If

            End With

            ' The author shown is the logged-in user's staff name.
            .textHeaderUpperRight.Text = "作成者：" & mCashManager.Get職員情報(PropRes.LoginUserId).氏名

            .textHeaderUnderRight.Text = "印刷日：" & fc.d日付関係.和暦YMD(dNow) & fc.d日付関係.曜日_カッコつき1文字(dNow)

            .textFooterLeft.Text = mCashManager.get居宅介護支援_自社事業所名称

            .textFooterRight.Text = title

        End With
        printer.Show(report)


    End Sub
End Class
