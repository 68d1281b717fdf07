''' <summary>
''' Builds the care-recipient list screen: it owns an f利用者_一覧 form, maps its controls to the base
''' list class's screen properties, filters and draws one row per recipient, and drives the print,
''' CSV and label outputs started from the form's buttons. The constructor creates the form and
''' wires the handlers, and クライアントForm_Myプログラム開始 later loads the data and restores the cursor.
''' Is条件_一致 decides which rows appear, and Display1行分 lays out each row's columns. Two fields link
''' the parts: m集計タイプ_介護と医療 is set by the care/medical toggle button and read by the filter, and
''' m印刷タイプ holds the caption of the print button pressed so 利用者一覧リスト付き_ダイアログ_Closed knows which
''' report to build.
''' </summary>
Public Class c利用者_一覧
    Inherits c一覧表示_基本クラス

    ''' <summary>
    ''' The form this class drives; WithEvents lets its events be bound, and every 画面_ property
    ''' below returns one of its controls or Nothing.
    ''' </summary>
    Private WithEvents クライアントForm As f利用者_一覧
    ''' <summary>
    ''' Printer for the precautions list; クライアントForm_印刷_注意事項一覧 replaces it on each print, and
    ''' カテゴリ別共通リスト_Click passes it the clicked key.
    ''' </summary>
    Private mPrinter注意事項 As c印刷_利用者情報_注意事項_一覧 = New c印刷_利用者情報_注意事項_一覧(クライアントForm, mFirstCare_共通情報.Selected利用者Key)
    Private RiyosyaList() As cCashRiyosya

    Public Option医療 As Boolean = False
    ''' <summary>
    ''' Caption of the print button that started the current print; 利用者一覧リスト付き_ダイアログ_Closed compares
    ''' it with each button's Text to choose the report.
    ''' </summary>
    Private m印刷タイプ As String = ""

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function


    Public Overrides ReadOnly Property 画面_SelectList() As My一覧SelectList
        Get
            Return クライアントForm.My一覧SelectList1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_担当者combo() As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmb担当者
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_基準年月combo() As System.Windows.Forms.ComboBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_事業所情報combo() As System.Windows.Forms.ComboBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_よみSelect() As MySelectYomi
        Get
            Return Me.クライアントForm.MySelectYomi1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_無効Check As CheckBox
        Get
            Return Me.クライアントForm.chk無効
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_国保連Check As CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_包括Check() As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_居宅ボタン() As MyButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_予防ボタン() As MyButton
        Get
            Return Nothing
        End Get
    End Property


    Public Overrides ReadOnly Property 画面_lbl表示件数() As System.Windows.Forms.Label
        Get
            Return Me.クライアントForm.lbl表示件数
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_要支援1Check() As System.Windows.Forms.CheckBox
        Get
            Return Me.クライアントForm.CheckBox1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_要支援2Check() As System.Windows.Forms.CheckBox
        Get
            Return Me.クライアントForm.CheckBox2
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_要介護1Check() As System.Windows.Forms.CheckBox
        Get
            Return Me.クライアントForm.CheckBox4
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_要介護2Check() As System.Windows.Forms.CheckBox
        Get
            Return Me.クライアントForm.CheckBox3
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_要介護3Check() As System.Windows.Forms.CheckBox
        Get
            Return Me.クライアントForm.CheckBox5
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_要介護4Check() As System.Windows.Forms.CheckBox
        Get
            Return Me.クライアントForm.CheckBox6
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_要介護5Check() As System.Windows.Forms.CheckBox
        Get
            Return Me.クライアントForm.CheckBox7
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_事業対象者Check() As System.Windows.Forms.CheckBox
        Get
            Return Me.クライアントForm.CheckBox10
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_未定Check() As System.Windows.Forms.CheckBox
        Get
            Return Me.クライアントForm.CheckBox9
        End Get
    End Property
    Public ReadOnly Property 画面_医療Check() As System.Windows.Forms.CheckBox
        Get
            Return Me.クライアントForm.chk医療
        End Get
    End Property
    '''******************************************
    ''' <summary>クリックイベント</summary>
    '''******************************************
    Private Sub クライアントForm_chk医療_Click(sender As Object, e As EventArgs)
        ' Clicks on a hidden check are ignored, so Option医療 changes and the list reloads only
        ' while the check is shown.
        Dim chk As CheckBox = sender
        If chk.Visible = False Then
            Exit Sub
        End If

        Me.Option医療 = chk.Checked

        Me.Reload画面上のリスト(True)
    End Sub
    Public Overrides Sub InitContorols()
        ' The base setup runs first, and then the medical check's Click is bound only when the
        ' form supplies that check.
        MyBase.InitContorols()

        If Not Me.画面_医療Check Is Nothing Then AddHandler Me.画面_医療Check.Click, AddressOf クライアントForm_chk医療_Click
    End Sub


    Public Sub New()

        ' The form is created and registered with Run before anything touches its controls,
        ' because every later step reads from クライアントForm.
        Me.クライアントForm = New f利用者_一覧
        Run.クライアントForm = Me.クライアントForm
        Run.クライアントFormLoadCompeted = True
        ' The wait cursor set here stays until クライアントForm_Myプログラム開始 resets it after the data is
        ' loaded.
        Me.クライアントForm.Cursor = Cursors.WaitCursor

        ' 介護、医療絞り込みのトグルボタンの追加
        Me.init介護_医療_絞り込みトグルボタン()


        ' The toggle button is added first, and then the print buttons are bound; the sort items
        ' below register four of the form's column headers.
        Call Me.addHandler_Sub()

        '********ソート項目の登録
        ソート項目登録(クライアントForm.被保険者番号)
        ソート項目登録(クライアントForm.申請区分)
        ソート項目登録(クライアントForm.被保険者証有効期限)
        ソート項目登録(クライアントForm.住所)

        ' When the PropDB flag Isクルーさま is set, the header caption changes and the address column
        ' moves 50 px right, matching the extra columns Display1行分 draws in that mode.
        If FCLib.PropDB.Isクルーさま = True Then
            クライアントForm.lbl中止情報.Text = "中止日付／情報 独居／認知／中山間"
            クライアントForm.住所.Left = クライアントForm.住所.Left + 50
        End If
    End Sub


    Public Overrides Sub クライアントForm_Myプログラム開始()
        ' The list click handler and the initial data list are set up only when Is初回のみ実行 is False,
        ' before the base start sets it and draws the rows from the data list.
        ' Errors here show a message instead of stopping startup.
        If Is初回のみ実行 = False Then
            Try
                ' The list click handler stores the clicked row's key as the shared selected
                ' recipient.
                AddHandler Me.クライアントForm.My一覧SelectList1._MyListClick, AddressOf クライアントForm_lst一覧Click
                Call Me.Make初期データリスト(mCashManager.mRiyosya)
            Catch ex As Exception
                MsgBox("利用者一覧：New で、エラーが発生しました。- " & ex.Message)
            End Try
        End If

        Call MyBase.クライアントForm_Myプログラム開始()

        Me.クライアントForm.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Binds the six print and export buttons; each handler builds its own output, and three of
    ''' them route into 利用者一覧リスト付き_ダイアログ_Closed.
    ''' </summary>
    Private Sub addHandler_Sub()
        With Me.クライアントForm
            AddHandler .btn利用者台帳.Click, AddressOf クライアントForm_印刷_利用者台帳
            AddHandler .btn被保険者証一覧印刷.Click, AddressOf クライアントForm_印刷_被保険者証一覧
            AddHandler .btn利用者一覧.Click, AddressOf クライアントForm_印刷_利用者一覧
            AddHandler .btn利用者CSV出力.Click, AddressOf クライアントForm_印刷_利用者CSV出力
            AddHandler .btn注意事項印刷.Click, AddressOf クライアントForm_印刷_注意事項一覧
            AddHandler .btn宛名ラベル印刷.Click, AddressOf クライアントForm_印刷_宛名ラベル
        End With
    End Sub
#Region " 帳票作成関連 "
    Public Overrides Sub 利用者一覧リスト付き_ダイアログ_Closed()

        ' Runs only when the dialog returned OK. The handlers reset the return value to cancel
        ' beforehand, so closing a dialog any other way builds nothing.
        If Run.利用者一覧リスト付き_ダイアログ_戻り値 = FCLib.en.吹き出し_戻り値.OK Then
            m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))()
            Dim pv As c印刷プレビュー
            ' Orientation defaults to portrait, and only the insured-card list switches it to
            ' landscape.
            Dim mode As FCLib.en.印刷_方向 = FCLib.en.印刷_方向.縦

            Using cwait As New cWaitカーソル(Me.クライアントForm, True)

                ' The report is chosen by comparing m印刷タイプ with button captions. If a caption
                ' changes at run time, no case matches and the preview shows whatever the list
                ' already holds.
                Select Case m印刷タイプ
                    Case クライアントForm.btn利用者台帳.Text
                        Dim p As New c印刷_利用者台帳
                        p.Exec利用者台帳印刷()
                    Case クライアントForm.btn被保険者証一覧印刷.Text

                        Dim p As New c印刷_被保険者証一覧
                        p.Exec被保険者証一覧印刷()
                        mode = FCLib.en.印刷_方向.横
                    Case クライアントForm.btn利用者一覧.Text
                        Dim p As New c印刷_利用者一覧
                        p.Exec利用者一覧印刷()
                        mode = FCLib.en.印刷_方向.縦
                End Select

            End Using
            pv = New c印刷プレビュー(mode, m印刷タイプ)

            ' The preview spans pages 0 to Count-1 of PrintDataListOfList, which the chosen Exec
            ' method filled.
            pv.Show(0, m印刷処理.PrintDataListOfList.Count - 1)
        End If
    End Sub
    Private Sub クライアントForm_印刷_利用者台帳(ByVal sender As Object, ByVal e As System.EventArgs)
        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))()

        m印刷タイプ = クライアントForm.btn利用者台帳.Text

        ' Unlike the other two report handlers, this one neither resets the dialog return value
        ' nor calls 利用者一覧リスト付き_ダイアログ_Closed here.
        Run.Show利用者一覧リスト付き_ダイアログ(New c印刷ダイアログ_利用者台帳, True, False, False)

    End Sub
    Private Sub クライアントForm_印刷_被保険者証一覧(ByVal sender As Object, ByVal e As System.EventArgs)
        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))()

        ' The return value is forced to cancel before the modal dialog opens, so the Closed call
        ' below builds a report only if the dialog set it to OK.
        Run.利用者一覧リスト付き_ダイアログ_戻り値 = FCLib.en.吹き出し_戻り値.cancel

        m印刷タイプ = クライアントForm.btn被保険者証一覧印刷.Text

        Dim dlg As c印刷ダイアログ_被保険者証一覧 = New c印刷ダイアログ_被保険者証一覧()
        dlg.クライアントForm.ShowDialog()

        ' ShowDialog blocks until the dialog closes, so the Closed step runs after the user has
        ' made a choice.
        Call 利用者一覧リスト付き_ダイアログ_Closed()

    End Sub
    Private Sub クライアントForm_印刷_利用者一覧(ByVal sender As Object, ByVal e As System.EventArgs)
        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))()

        ' Same flow as the insured-card list: reset to cancel, show the dialog modally, then let
        ' Closed act on the result.
        Run.利用者一覧リスト付き_ダイアログ_戻り値 = FCLib.en.吹き出し_戻り値.cancel

        m印刷タイプ = クライアントForm.btn利用者一覧.Text


        Dim dlg As c印刷ダイアログ_利用者一覧 = New c印刷ダイアログ_利用者一覧()
        dlg.クライアントForm.ShowDialog()

        Call 利用者一覧リスト付き_ダイアログ_Closed()
    End Sub

    ''' <summary>
    ''' Exports recipients as CSV. It asks for options, a path and whether to write a header, reads
    ''' M_利用者_個人 joined to the staff name, formats each field as quoted text, sorts the rows and
    ''' writes them in the encoding set in the ini.
    ''' </summary>
    Private Sub クライアントForm_印刷_利用者CSV出力(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim frm利用者情報CSV出力 As New dlg利用者情報CSV出力
            If frm利用者情報CSV出力.ShowDialog(Me.クライアントForm) = DialogResult.Cancel Then
                Exit Sub
            End If
            With Me.クライアントForm.SaveFileDialog1
                .Title = "利用者情報のCSVデータを保存するフォルダとファイル名を指定してください。"
                .CheckPathExists = True
                .FileName = "利用者"
                .InitialDirectory = ""
                .Filter =
                    "CSVファイル(*.CSV)|*.CSV|全てのファイル(*.*)|*.*"
                Dim SaveFileName As String = ""
                ' Cancelling either the options dialog or the save dialog ends the export without
                ' writing a file.
                If .ShowDialog() = DialogResult.Cancel Then Exit Sub
                SaveFileName = .FileName

                Dim i As Integer = -1
                Dim Buff() As String
                Dim fDataLines() As String
                Dim fFieldName As Boolean = False
                If MsgBox("先頭行に、フィールド名を出力しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then fFieldName = True

                With FCLib.fc.AdoObj_Seq
                    Dim strSQL As String
                    Dim is有効の利用者のみ出力 As String = "And [有効フラグ] Is Not Null"
                    ' The extra SQL condition keeps only rows whose 有効フラグ is not null, and the ini
                    ' option drops it so inactive recipients are exported too.
                    If FCLib.PropIni.Is利用者情報CSV出力_無効の利用者も出力する = True Then is有効の利用者のみ出力 = ""
                    strSQL = String.Format(
                        "Select *, (Select Top 1 [職員名称_姓] + ' ' + [職員名称_名] From [{2}] {3} [職員コード] = [担当者コード_利用者]) As [担当者名] From [{0}] {1} {4} Order By [姓_ﾌﾘｶﾞﾅ], [名_ﾌﾘｶﾞﾅ]",
                            "M_利用者_個人", FCLib.mAdo.AdoMakeSqlWhere("", True), "M_登録情報_職員", FCLib.mAdo.AdoMakeSqlWhere("", False), is有効の利用者のみ出力)
                    ' The subquery takes the first staff name whose 職員コード matches the recipient's
                    ' 担当者コード_利用者 and exposes it as 担当者名, one of the exported columns.
                    .GetRs(strSQL)

                    ' An empty result shows message 1003 and stops before any file is created.
                    If .EOF Then
                        PropMsg.Show("1003", MsgBoxStyle.OkOnly, "")
                        Exit Sub
                    End If

                    ' The contact-3 block starts with "/" so it can be appended to either position
                    ' without a separator of its own. If the ini option is set, it is moved after
                    ' the account fields.
                    Dim fldName As String = "/連絡先3_関係/連絡先3_氏名/連絡先3_郵便番号/連絡先3_都道府県/連絡先3_市区町村/連絡先3_住所/連絡先3_TEL/連絡先3_FAX/連絡先3_携帯/連絡先3_EMail"
                    Dim 最後指定フィールド As String = ""
                    If FCLib.PropIni.IsCSV出力_利用者情報CSV出力_連絡先3は最後に追加 = True Then
                        最後指定フィールド = fldName
                        fldName = ""
                    End If
                    Dim colNames As String = "姓/名/姓_ﾌﾘｶﾞﾅ/名_ﾌﾘｶﾞﾅ/性別/生年月日/保険者番号/被保険者番号/要介護状態区分等/利用者負担割合/認定の有効期間_開始/認定の有効期間_終了/電話番号/携帯番号/FAX番号/備考/世帯類型/サービス終了理由/担当者名/住所_郵便番号/住所_都道府県/住所_市区町村/住所_その他/住所_その他2" &
                                            "/連絡先1_関係/連絡先1_氏名/連絡先1_郵便番号/連絡先1_都道府県/連絡先1_市区町村/連絡先1_住所/連絡先1_TEL/連絡先1_FAX/連絡先1_携帯/連絡先1_EMail" &
                                            "/連絡先2_関係/連絡先2_氏名/連絡先2_郵便番号/連絡先2_都道府県/連絡先2_市区町村/連絡先2_住所/連絡先2_TEL/連絡先2_FAX/連絡先2_携帯/連絡先2_EMail" & fldName &
                                            "/主治医_氏名/主治医_病院名/主治医_科名/主治医_郵便番号/主治医_都道府県/主治医_市区町村/主治医_住所/主治医_TEL/主治医_FAX/主治医_携帯/主治医_EMail/主治医_HP" &
                                            "/歯科医_氏名/歯科医_病院名/歯科医_科名/歯科医_郵便番号/歯科医_都道府県/歯科医_市区町村/歯科医_住所/歯科医_TEL/歯科医_FAX" &
                                            "/薬局_担当者名/薬局_薬局名/薬局_郵便番号/薬局_都道府県/薬局_市区町村/薬局_住所/薬局_TEL/薬局_FAX/サービス開始日/サービス終了日/有効フラグ"
                    colNames = colNames & "/請求書住所区分/支払方法/引落とし銀行番号/引落とし銀行名_カナ/引落とし銀行名/引落とし銀行支店番号/引落とし銀行支店名_カナ/引落とし銀行支店名/預金科目/口座番号/預金者名_カナ/預金者名/顧客番号/口座振替_開始日/口座振替_終了日"
                    colNames = colNames & 最後指定フィールド
                    colNames = colNames & "/PK_利用者"
                    ' Splitting on "/" gives the column order used for both the header row and
                    ' each data row.
                    Buff = Split(colNames, "/")

                    ' i starts at -1, so the header, when written, goes to index 0 and the row
                    ' count then advances i once per record.
                    ReDim fDataLines(2000)

                    If fFieldName = True Then
                        Dim sqlVal2 As New FCLib.cSqlString
                        For Each 項目名 As String In Buff
                            ' The header row lists the raw column names, separated by commas.
                            sqlVal2.Add(項目名, "", ",", "")
                        Next
                        i += 1
                        fDataLines(i) = sqlVal2.TextExceptSQL
                    End If

                    Dim CashList As New List(Of cソート用_一覧CSV_利用者キャッシュを継承)
                    While Not .EOF
                        i += 1
                        Dim RiyosyaKey As String = .GetString("PK_利用者")
                        Dim RiyosyaData As cCashRiyosya = mCashManager.Get利用者情報(RiyosyaKey)
                        ' The care certificate valid today is used. If it has no insured number,
                        ' the lookup is repeated as of 12/31/2099 so a certificate starting later
                        ' can still fill the columns.
                        Dim hd As cCashHokensyo = RiyosyaData.GetHokensyoInf(FCLib.fc.d日付関係.当日(False))
                        Dim 医療被保険者証s As List(Of cデータ_利用者_医療保険_被保) = RiyosyaData.GetHokensyoInf_IryoN(FCLib.fc.d日付関係.当日(False))
                        Dim 医療被保険者証 As cデータ_利用者_医療保険_被保 = Nothing
                        ' Only the first medical certificate valid today is kept; it is passed to
                        ' the burden-ratio function, which returns blank when one exists.
                        If 医療被保険者証s.Count > 0 Then
                            医療被保険者証 = 医療被保険者証s(0)
                        End If
                        ' The fallback certificate replaces hd for all of this row's certificate
                        ' columns.
                        If hd.HihoNo = "" Then
                            hd = RiyosyaData.GetHokensyoInf(#12/31/2099#)
                        End If

                        Dim s支払い方法_その他 As String = .GetString("支払方法_その他")
                        Dim sqlVal As New FCLib.cSqlString
                        For Each 項目名 As String In Buff
                            ' Each value is wrapped in double quotes. Fields read from the
                            ' recordset have embedded quotes doubled, the usual CSV escaping, so
                            ' commas and quotes inside values stay in one field.
                            If "生年月日" = 項目名 Then
                                sqlVal.Add(Chr(34) & .GetDate(項目名) & Chr(34), "", ",")
                            ElseIf "姓" = 項目名 Then
                                sqlVal.Add(Chr(34) & RiyosyaData.Sei & Chr(34), "", ",")
                            ElseIf "名" = 項目名 Then
                                sqlVal.Add(Chr(34) & RiyosyaData.Mei & Chr(34), "", ",")
                            ElseIf "保険者番号" = 項目名 Then
                                sqlVal.Add(Chr(34) & hd.HokensyaNo & Chr(34), "", ",")
                            ElseIf "被保険者番号" = 項目名 Then
                                sqlVal.Add(Chr(34) & hd.HihoNo & Chr(34), "", ",")
                            ElseIf "要介護状態区分等" = 項目名 Then
                                sqlVal.Add(Chr(34) & hd.Yokaigodo & Chr(34), "", ",")
                            ElseIf "認定の有効期間_開始" = 項目名 Then
                                If FCLib.mAdo.isNullDate(hd.KaisiBi) Then
                                    sqlVal.Add(Chr(34) & Chr(34), "", ",")
                                Else
                                    sqlVal.Add(Chr(34) & FCLib.fc.d日付関係.西暦YMD(hd.KaisiBi) & Chr(34), "", ",")
                                End If
                            ElseIf "認定の有効期間_終了" = 項目名 Then
                                ' An end date of 12/31/2099 is written blank, the same as a null
                                ' date.
                                If FCLib.mAdo.isNullDate(hd.syuryoBi) = True OrElse #12/31/2099# = hd.syuryoBi Then
                                    sqlVal.Add(Chr(34) & Chr(34), "", ",")
                                Else
                                    sqlVal.Add(Chr(34) & FCLib.fc.d日付関係.西暦YMD(hd.syuryoBi) & Chr(34), "", ",")
                                End If
                            ElseIf "サービス開始日" = 項目名 OrElse "サービス終了日" = 項目名 Then
                                Dim Val1 As Date = .GetDate(項目名)
                                If FCLib.mAdo.isNullDate(Val1) Then
                                    sqlVal.Add(Chr(34) & Chr(34), "", ",")
                                Else
                                    sqlVal.Add(Chr(34) & .GetDate(項目名) & Chr(34), "", ",")
                                End If
                            ElseIf "口座振替_開始日" = 項目名 OrElse "口座振替_終了日" = 項目名 Then
                                Dim Val1 As Date = .GetDate(項目名)
                                If FCLib.mAdo.isNullDate(Val1) Then
                                    sqlVal.Add(Chr(34) & Chr(34), "", ",")
                                Else
                                    sqlVal.Add(Chr(34) & .GetDate(項目名) & Chr(34), "", ",")
                                End If
                            ElseIf "支払方法" = 項目名 Then
                                Dim sVal As String = .GetString(項目名)
                                ' When the payment method contains "その他", the free-text detail is
                                ' appended after a space; for example "その他" with detail "現金"
                                ' becomes "その他 現金".
                                If 0 < InStr(sVal, "その他") Then sVal = sVal & " " & s支払い方法_その他
                                sqlVal.Add(Chr(34) & sVal.Replace(Chr(34), Chr(34) & Chr(34)) & Chr(34), "", ",")
                            ElseIf "備考" = 項目名 Then
                                '備考は改行あり
                                sqlVal.Add(Chr(34) & FCLib.fc.s文字関係.DecodeChar(.GetString(項目名), True).Replace(Chr(34), Chr(34) & Chr(34)) & Chr(34), "", ",")
                            ElseIf "利用者負担割合" = 項目名 Then
                                ' The ratio is computed for today with the same certificate used
                                ' for the other columns.
                                sqlVal.Add(Chr(34) & getSiteikyufuSeigen_Futanritu(RiyosyaData, hd, 医療被保険者証, FCLib.fc.d日付関係.当日(False)) & Chr(34), "", ",")
                            Else
                                sqlVal.Add(Chr(34) & (.GetString(項目名)).Replace(Chr(34), Chr(34) & Chr(34)) & Chr(34), "", ",")
                            End If
                        Next

                        ' Each formatted line is carried on a cache subclass with the name fields,
                        ' so the rows can be sorted with the shared recipient comparer.
                        Dim c As New cソート用_一覧CSV_利用者キャッシュを継承
                        With c
                            .KanaSei = RiyosyaData.KanaSei
                            .KanaMei = RiyosyaData.KanaMei
                            .Sei = RiyosyaData.Sei
                            .Mei = RiyosyaData.Mei
                            .csv一行データ = sqlVal.TextExceptSQL
                        End With
                        CashList.Add(c)

                        .MoveNext()
                    End While

                    ' The array is trimmed to i, its last used index: rows plus header minus one.
                    ReDim Preserve fDataLines(i)

                    ' The rows are re-sorted in the basic order, so the file order comes from this
                    ' sort, not from the SQL Order By. When a header exists, rows start at index 1
                    ' below it.
                    CashList.Sort(New cCashComparer(Of cソート用_一覧CSV_利用者キャッシュを継承)(FCLib.en.ソート順.ベーシック))
                    For i = 0 To CashList.Count - 1
                        fDataLines(i + CInt(IIf(fFieldName = True, 1, 0))) = CashList(i).csv一行データ
                    Next
                    Dim enc As Text.Encoding
                    If FCLib.PropIni.Is利用者情報CSV出力_UTF8 = True Then
                        ' UTF8Encoding(True) writes a byte-order mark; otherwise Encoding.Default,
                        ' the system code page, is used.
                        enc = New Text.UTF8Encoding(True)
                    Else
                        enc = Text.Encoding.Default
                    End If
                    System.IO.File.WriteAllLines(SaveFileName, fDataLines, enc)
                End With
            End With
            PropMsg.Show("3953", MsgBoxStyle.OkOnly, "利用者情報")
        Catch ex As Exception
            MsgBox("CSVファイルの書き出しに失敗しました。" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the burden ratio shown for a certificate on a base date as a string. It derives the
    ''' ratio from the certificate's benefit rate, and when the base date falls outside the
    ''' certificate period it first copies the benefit-limit period with the latest end date into
    ''' hd's Sitei fields.
    ''' </summary>
    Public Shared Function getSiteikyufuSeigen_Futanritu(ByVal 利用者キャッシュデータ As cCashRiyosya, ByVal hd As cCashHokensyo, 医療被保険者証 As cデータ_利用者_医療保険_被保, ByVal 基準年月 As DateTime) As String
        ' If the base date lies between the first day of the start month and the end date, hd is
        ' used as is. Otherwise independent persons, holders of a medical certificate, and
        ' certificates missing a start or end date all return blank.
        If FCLib.fc.d日付関係.月初(hd.KaisiBi).CompareTo(基準年月) <= 0 _
            AndAlso 基準年月.CompareTo(hd.syuryoBi) <= 0 Then
            '''hdをそのまま使える

        ElseIf 利用者キャッシュデータ.Is自立 Then

            Return ""
        ElseIf 医療被保険者証 IsNot Nothing Then
            Return ""
        ElseIf hd.KaisiBi = DateTime.MinValue OrElse hd.syuryoBi = DateTime.MinValue Then
            Return ""
        End If

        Dim i As Integer
        ' The period test here uses the exact start day, not the month start, so a base date in
        ' the start month but before the start day still sets i to 0.
        If hd.KaisiBi > 基準年月 OrElse 基準年月 > hd.syuryoBi Then
            i = 0
        Else
            i = 1
        End If
        If i = 0 Then
            'システムM2対応==========================
            Dim csbi_max As DateTime = DateTime.MinValue
            ' Of the three limit slots, the one with the latest end date wins: slot 2 wins a tie
            ' with slot 1, and slot 3 wins only if strictly later. The chosen values are written
            ' into hd, so the caller's object changes.
            If hd.KyufuSeigen_SyuryoBi_1 > hd.KyufuSeigen_SyuryoBi_2 Then
                csbi_max = hd.KyufuSeigen_SyuryoBi_1
                hd.SiteiKyufuSeigen_KaisiBi = hd.KyufuSeigen_KaisiBi_1
                hd.SiteiKyufuSeigen_SyuryoBi = hd.KyufuSeigen_SyuryoBi_1
                hd.SiteikyufuSeigen_KyufuRitu = hd.kyufuSeigen_KyufuRitu_1
            Else
                csbi_max = hd.KyufuSeigen_SyuryoBi_2
                hd.SiteiKyufuSeigen_KaisiBi = hd.KyufuSeigen_KaisiBi_2
                hd.SiteiKyufuSeigen_SyuryoBi = hd.KyufuSeigen_SyuryoBi_2
                hd.SiteikyufuSeigen_KyufuRitu = hd.kyufuSeigen_KyufuRitu_2
            End If
            If hd.KyufuSeigen_SyuryoBi_3 > csbi_max Then
                csbi_max = hd.KyufuSeigen_SyuryoBi_3
                hd.SiteiKyufuSeigen_KaisiBi = hd.KyufuSeigen_KaisiBi_3
                hd.SiteiKyufuSeigen_SyuryoBi = hd.KyufuSeigen_SyuryoBi_3
                hd.SiteikyufuSeigen_KyufuRitu = hd.kyufuSeigen_KyufuRitu_3
            End If
            'システムM2対応==========================
        End If
        ' An insured number starting with "H" yields "0", and a limit class containing "償還" yields
        ' "10".
        If "H" = Mid(hd.HihoNo, 1, 1) Then
            Return "0"
        ElseIf 0 < InStr(hd.SiteiKyufuSeigen_Kubun, "償還") Then
            Return "10"
        ElseIf hd.SiteikyufuSeigen_KyufuRitu = 0 Then
            Return "1"
        Else
            ' A benefit rate of 0 gives "1". Otherwise the ratio is (100 - rate) / 10, so rate 90
            ' gives "1", 80 gives "2" and 70 gives "3".
            Return ((100 - hd.SiteikyufuSeigen_KyufuRitu) / 10).ToString("##")
        End If
    End Function


#Region " 印刷"
    ''' <summary>
    ''' Adds the finished CSV line to the recipient cache type so the list can be sorted by the
    ''' inherited name fields.
    ''' </summary>
    Private Class cソート用_一覧CSV_利用者キャッシュを継承
        Inherits cCashRiyosya
        Public csv一行データ As String
    End Class
#End Region


#End Region

#Region " 一覧表の基本プロパティ"

#Region " 一覧表の１行分の内容表示 "
    Private Sub クライアントForm_lst一覧Click(ByVal Index As Integer, ByRef obj As c一覧ComboData)
        ' A row click makes that row's key the shared selected recipient.
        mFirstCare_共通情報.Selected利用者Key = obj.内部キー
    End Sub

    Public Overrides Sub SetData1行分(ByVal id As c一覧表示_データクラス)
        ' Rows without cached recipient data are left unchanged; otherwise the in-residence flag
        ' is stored for Is条件_一致's residence-mode check.
        If id.利用者キャッシュデータ Is Nothing Then Exit Sub

        id.表示用_利用者_入居中 = id.利用者キャッシュデータ.Is高齢者住宅版_入居の利用者

    End Sub

    ''' <summary>
    ''' Filters run in order, and any of them can drop a row: the base filter, residence mode, the
    ''' undecided option, the care/medical toggle, then the care-level checks. When Option有効 is
    ''' False, every row the base filter accepts is shown.
    ''' </summary>
    Public Overrides Function Is条件_一致(ByVal id As c一覧表示_データクラス) As Boolean
        Dim Is対象 As Boolean = MyBase.Is条件_一致(id)

        If Is対象 = False Then
            Return False
        End If

        If Me.Option有効 = False Then
            Return True
        End If

        ' In residence mode, only recipients marked as living in the residence remain.
        If FCLib.fc.Is居住モード Then
            If id.表示用_利用者_入居中 = True Then
                '''入居中の利用者
            Else
                ''==居宅の人
                Return False
            End If
        End If

        Dim Is医療 As Boolean = False
        ' The medical flag is also stored on the row, where Display1行分 uses it to add the "[医]"
        ' name prefix.
        If id.利用者キャッシュデータ.is医療あり(Nothing) = True Then
            Is対象 = True
            Is医療 = True
            id.Is医療 = True
        End If
        ' With the undecided option on, a row stays only if it has no insured number and no
        ' medical coverage, a certificate that ended before this month, or an application class
        ' containing "中" or "その他". Independent persons are always dropped.
        If Me.Option未定 = True Then
            Dim Is未定対象 As Boolean = False


            If id.利用者キャッシュデータ.Is自立 = True Then
            ElseIf id.被保険者証データ.HihoNo = "" Then
                If Is医療 = True Then
                    ''======地域支援事業でヘルスcheck=になった人
                Else
                    Is未定対象 = True
                End If
            ElseIf FCLib.fc.d日付関係.月初(FCLib.fc.d日付関係.当日(False)).CompareTo(id.被保険者証データ.syuryoBi) > 0 Then
                Is未定対象 = True
            ElseIf 0 < InStr(id.被保険者証データ.SinseiKubun, "中") Then
                Is未定対象 = True
            ElseIf 0 < InStr(id.被保険者証データ.SinseiKubun, "その他") Then
                Is未定対象 = True
            End If
            If Is未定対象 = False Then Return False
        End If

        Dim Is介護対象 As Boolean
        Is介護対象 = Is対象
        ' A row without an insured number never counts as a care target.
        If id.被保険者証データ.HihoNo = "" Then Is介護対象 = False

        Dim Is介護_医療_検索_維持FLG As Boolean = False
        ' "介護のみ" drops rows that are not care targets, "医療のみ" drops rows without medical coverage,
        ' and "なし" keeps both.
        If Me.m集計タイプ_介護と医療 = en介護_医療表示種別.介護のみ Then
            If Is介護対象 = True Then
            Else
                Return False

            End If
        ElseIf Me.m集計タイプ_介護と医療 = en介護_医療表示種別.医療のみ Then
            If Is医療 = True Then
                Is介護_医療_検索_維持FLG = True
            Else
                Return False
            End If
        ElseIf Me.m集計タイプ_介護と医療 = en介護_医療表示種別.なし Then
            ''=====なしの状態が基準
            If Is医療 = True AndAlso Is介護対象 = False Then
                Is介護_医療_検索_維持FLG = True
            End If
        Else
            ''==エラー
        End If

        ' If any care-level box is checked, the row stays only when its level text matches a
        ' checked box; for example, with only 要介護２ checked, a 要介護３ row is dropped. With no box
        ' checked, the row is kept.
        If Me.画面_要支援1Check.Checked = True OrElse _
           Me.画面_要支援2Check.Checked = True OrElse _
           Me.画面_要介護1Check.Checked = True OrElse _
           Me.画面_要介護2Check.Checked = True OrElse _
           Me.画面_要介護3Check.Checked = True OrElse _
           Me.画面_要介護4Check.Checked = True OrElse _
           Me.画面_要介護5Check.Checked = True OrElse _
           Me.画面_事業対象者Check.Checked = True Then
            Is対象 = False
            If Me.画面_要支援1Check.Checked = True AndAlso id.Dis要介護度 = "要支援１" Then
                Is対象 = True
            ElseIf Me.画面_要支援2Check.Checked = True AndAlso id.Dis要介護度 = "要支援２" Then
                Is対象 = True
            ElseIf Me.画面_要介護1Check.Checked = True AndAlso id.Dis要介護度 = "要介護１" Then
                Is対象 = True
            ElseIf Me.画面_要介護2Check.Checked = True AndAlso id.Dis要介護度 = "要介護２" Then
                Is対象 = True
            ElseIf Me.画面_要介護3Check.Checked = True AndAlso id.Dis要介護度 = "要介護３" Then
                Is対象 = True
            ElseIf Me.画面_要介護4Check.Checked = True AndAlso id.Dis要介護度 = "要介護４" Then
                Is対象 = True
            ElseIf Me.画面_要介護5Check.Checked = True AndAlso id.Dis要介護度 = "要介護５" Then
                Is対象 = True
            ElseIf Me.画面_事業対象者Check.Checked = True AndAlso id.Dis要介護度 = "事業対象" Then
                Is対象 = True
            End If
        Else
            ''未定チェック
            Is対象 = True

        End If
        Return Is対象
    End Function

    ''' <summary>
    ''' Display mode for care versus medical rows, set by the toggle button's handler and read by
    ''' Is条件_一致.
    ''' </summary>
    Private m集計タイプ_介護と医療 As Integer

    ''' <summary>
    ''' Builds one row as text items at fixed x offsets: name, insured number, application class,
    ''' care level, burden ratio, expiry, public-expense flags, staff name, end-of-service data and
    ''' address.
    ''' </summary>
    Public Overrides Sub Display1行分(ByRef cd As c一覧ComboData, ByVal id As c一覧表示_データクラス)
        Dim ad As FCLib.cAdo
        ad = FCLib.fc.AdoObj_Seq

        ' A blank entry is assigned first, so a row without recipient data still returns a valid
        ' object.
        cd = New c一覧ComboData(False, "", "  ", " ")


        If id.利用者キャッシュデータ Is Nothing Then Exit Sub

        cd = New c一覧ComboData(False, "", "  ", id.利用者キャッシュデータ.PK_Key)
        cd.表示テキスト情報 = New List(Of FCLib.cComboData.ComboTextItem)
        Dim RG As System.Drawing.Color = Drawing.Color.Black
        Dim Color要介護度 As System.Drawing.Color = FCLib.PropIni.Get介護予防_文字色()

        Dim sColor As System.Drawing.Color = RG
        ' The name is red when there is no insured number, and it uses the ini's support colour
        ' for 予防 or 事業 certificates.
        If "" = id.被保険者証データ.HihoNo Then
            sColor = Drawing.Color.Red
        ElseIf id.被保険者証データ.IsYoboOrJigyo Then
            sColor = Color要介護度
        End If
        Dim xOffset As Integer = 2
        Dim sText As String
        Dim Dis利用者名 As String = ""
        ' In the medical home-nursing mode, names are prefixed with "[医]" or four spaces and cut
        ' to 17 half-width characters, so the names stay aligned.
        If m認証.Is医療訪問看護 Then
            If id.Is医療 = True Then
                Dis利用者名 = FCLib.fc.s文字関係.Mid_半角文字数指定("[医]" & id.Dis利用者名, 17, True)
            Else
                Dis利用者名 = FCLib.fc.s文字関係.Mid_半角文字数指定("    " & id.Dis利用者名, 17, True)
            End If
        Else
            Dis利用者名 = id.Dis利用者名
        End If
        Create表示項目(cd, "" & " " & Dis利用者名, xOffset, sColor, False, False, 9)

        ' Offsets build left to right: the name at 2, the insured number at 119, the application
        ' class at 197 (after +35 and +43), the care level at 251 and the ratio at 307.
        xOffset = xOffset + 117

        Create表示項目(cd, id.Dis被保険者番号, xOffset, RG, False, False, 9)

        xOffset = xOffset + 35

        xOffset = xOffset + 43
        Dim bc As System.Drawing.Color
        ' Edit申請区分 takes the application class and its display text and sets bc, the colour for
        ' that text.
        Edit申請区分(id.申請区分, id.Dis申請区分, bc)

        Create表示項目(cd, id.Dis申請区分, xOffset, bc, False, False, 9)

        xOffset = xOffset + 54
        If id.被保険者証データ.IsYoboOrJigyo Then
            Create表示項目(cd, id.Dis要介護度, xOffset, Color要介護度, False, False, 9)
        Else
            Create表示項目(cd, id.Dis要介護度, xOffset, RG, False, False, 9)
        End If

        xOffset = xOffset + 56
        Create表示項目(cd, id.Dis負担割合.PadLeft(2), xOffset, RG, False, False, 9)


        Dim sHo As String = ""
        ' When the expiry text parses as a date, the shared expired-certificate helper is called
        ' with RG and sHo, and sHo is rebuilt as the date followed by its current content. "無期限"
        ' is shown as is, and anything else leaves the column empty.
        If DateJpModule.IsDate(id.Dis被保険者証有効期限) Then
            m利用者リスト_大信田担当分.Set保険証期限切れ情報(RG, sHo, FCLib.DateJp.CDate(id.Dis被保険者証有効期限), DateTime.MinValue)
            sHo = id.Dis被保険者証有効期限 & sHo
        ElseIf "無期限" = id.Dis被保険者証有効期限 Then
            sHo = id.Dis被保険者証有効期限
        Else

        End If
        xOffset = xOffset + 16
        Create表示項目(cd, sHo, xOffset, RG, False, False, 9)


        Dim sKouhi As String = ""
        Dim sFutan As String = ""
        ' The flags combine as "公費", "負担", or both joined by a space, based on this month's
        ' public-expense and burden schemes.
        If id.利用者キャッシュデータ.システム当月_KohiSeido <> "" Then sKouhi = "公費"
        If id.利用者キャッシュデータ.システム当月_FutanSeido <> "" Then sFutan = "負担"
        Dim s負担公費制度 As String = ""
        If sKouhi <> "" AndAlso sFutan = "" Then
            s負担公費制度 = sKouhi
        ElseIf sKouhi = "" AndAlso sFutan <> "" Then
            s負担公費制度 = sFutan
        ElseIf sKouhi <> "" AndAlso sFutan <> "" Then
            s負担公費制度 = sKouhi & " " & sFutan
        End If
        xOffset = xOffset + 120
        Create表示項目(cd, s負担公費制度, xOffset, RG, False, False, 9)

        xOffset = xOffset + 80
        Create表示項目(cd, id.Dis担当者名, xOffset, RG, False, False, 9)

        xOffset = xOffset + 52

        ' With Isクルーさま set, the end date starts at 575 and the reason's first character at 635,
        ' and the address moves to 665. Without an end date, the address jumps to 666. The
        ' solitary/dementia/mountain-area column then follows, and the address goes to 783.
        If FCLib.PropDB.Isクルーさま = True Then
            If FCLib.mAdo.isNullDate(id.利用者キャッシュデータ.ServiceSyuryoBi) = False Then
                Create表示項目(cd, FCLib.fc.d日付関係.__和暦HYYdotMMdotDD_内部用(id.利用者キャッシュデータ.ServiceSyuryoBi), xOffset, RG, False, False, 9)
                xOffset = xOffset + 60
                Create表示項目(cd, "(" & Mid(id.利用者キャッシュデータ.serviceSyuryoRiyu, 1, 1) & ")", xOffset, RG, False, False, 9)
                xOffset = xOffset + 30
            Else
                xOffset = 666
            End If

            Dim s独居認知中山間 As String = ""
            ' The first two values are padded with full-width spaces to two characters each, and
            ' the dementia level is first made full-width, so the three values stay aligned.
            s独居認知中山間 = Mid(id.利用者_独居高齢者 & "　　", 1, 2) & "　" & Mid(StrConv(id.利用者_認知症度, VbStrConv.Wide) & "　　", 1, 2) & "　" & id.利用者_中山間地域居住
            Create表示項目(cd, s独居認知中山間, xOffset, RG, False, False, 9)
            xOffset = 783

        Else
            ' Otherwise the end date is shown in the Japanese era format with characters 3–5 of
            ' the reason, and the address lands at 727, or at 728 when there is no end date.
            If FCLib.mAdo.isNullDate(id.利用者キャッシュデータ.ServiceSyuryoBi) = False Then
                Create表示項目(cd, FCLib.fc.d日付関係.和暦YMD(id.利用者キャッシュデータ.ServiceSyuryoBi, False), xOffset, RG, False, False, 9)
                xOffset = xOffset + 102
                Create表示項目(cd, Mid(id.利用者キャッシュデータ.serviceSyuryoRiyu, 3, 3), xOffset, RG, False, False, 9)
                xOffset = xOffset + 50
            Else
                xOffset = 728
            End If

        End If
        sText = id.利用者キャッシュデータ.JusyoSiku & id.利用者キャッシュデータ.JusyoSonota1 & id.利用者キャッシュデータ.JusyoSonota2
        Create表示項目(cd, sText, xOffset, RG, False, False, 9)

    End Sub

#End Region

    ''' <summary>
    ''' Clears the shared selected recipient, builds a new precautions printer for the whole list,
    ''' and binds its dialog-load event before DoPrint so the creator combo is enabled when the
    ''' dialog opens.
    ''' </summary>
    Private Sub クライアントForm_印刷_注意事項一覧(ByVal sender As System.Object, ByVal e As System.EventArgs)

        mFirstCare_共通情報.Selected利用者Key = ""
        mPrinter注意事項 = New c印刷_利用者情報_注意事項_一覧(Me.クライアントForm, mFirstCare_共通情報.Selected利用者Key)
        AddHandler mPrinter注意事項.Loaded印刷ダイアログ, AddressOf 印刷処理クラス_ダイアログLoad
        mPrinter注意事項.DoPrint()
    End Sub
    Private Sub 印刷処理クラス_ダイアログLoad(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim WithDialog As Dlg印刷_利用者情報_注意事項

        ' The sender must be the precautions dialog; any other sender makes this cast throw.
        WithDialog = CType(sender, Dlg印刷_利用者情報_注意事項)
        WithDialog.combo作成者.Enabled = True

    End Sub

#End Region


    ''' <summary>
    ''' Tells the base class this screen shows no category list.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function

#Region " システムM3対応 介護と医療"
    ''' <summary>
    ''' Created only in medical home-nursing mode; otherwise it stays Nothing, which the layout
    ''' method checks.
    ''' </summary>
    Private m介護_医療_絞り込みトグル_ボタン As MyComboButton
    Private Sub init介護_医療_絞り込みトグルボタン()

        Dim cd() As FCLib.cComboData
        With Me

            ' The button is first set up with three items at index 0, and then the handler is
            ' bound. It is then switched to two items with no selection, so the unselected state
            ' stands for "介護と医療".
            If m認証.Is医療訪問看護 = True Then

                Me.m介護_医療_絞り込みトグル_ボタン = New MyComboButton()
                Me.クライアントForm.GroupBox21.Parent.Controls.Add(Me.m介護_医療_絞り込みトグル_ボタン)

                With Me.m介護_医療_絞り込みトグル_ボタン
                    .Width = 70
                    ' Width is set before layout because the left position assumes a 70 px wide
                    ' button.
                    Call Me.layout介護_医療_絞り込みトグルボタン()
                    ._MyIs非選択状態なし = True

                    cd = {New FCLib.cComboData("介護と医療", "all"), New FCLib.cComboData("介護のみ", "kaigo"), New FCLib.cComboData("医療のみ", "iryo")}
                    .Items = New List(Of FCLib.cComboData)(cd)

                    .SelectedIndex = 0


                    .BringToFront()
                End With

                AddHandler Me.m介護_医療_絞り込みトグル_ボタン.SelectedIndexChanged, AddressOf クライアントForm_btn介護_医療_絞り込みトグルボタンClick

                With Me.m介護_医療_絞り込みトグル_ボタン
                    ._MyIsクリックのトグル条件に非選択状態あり = True
                    ._MyIs非選択状態なし = False
                    ._My非選択_表面色 = mAdo_Welnolio.医療訪問看護_ボタン表面色
                    ._My非選択_明影色 = mAdo_Welnolio.医療訪問看護_ボタン左上色
                    ._My非選択_暗影色 = mAdo_Welnolio.医療訪問看護_ボタン右下色
                    ._My非選択_文字色 = Drawing.Color.Black
                    ._My非選択時_文字列 = "介護と医療"
                    cd = {New FCLib.cComboData("介護のみ", "kaigo"), New FCLib.cComboData("医療のみ", "iryo")}
                    .Items = New List(Of FCLib.cComboData)(cd)

                    .SelectedIndex = -1
                End With
            End If
        End With
    End Sub
    Private Sub layout介護_医療_絞り込みトグルボタン()
        If m認証.Is医療訪問看護 = True Then

            If Me.m介護_医療_絞り込みトグル_ボタン IsNot Nothing Then
                With Me.m介護_医療_絞り込みトグル_ボタン
                    ' The left edge is 830 px right of GroupBox21's left, so with width 70 the
                    ' button's right edge sits 900 px from it; the top is 15 px below the box's
                    ' top.
                    .Left = Me.クライアントForm.GroupBox21.Left + 900 - 70
                    .Top = Me.クライアントForm.GroupBox21.Top + 15
                End With
                Dim Is医療訪問看護Mode As Boolean = True
                Me.m介護_医療_絞り込みトグル_ボタン.Visible = Is医療訪問看護Mode
            End If
        End If
    End Sub

    Private Sub クライアントForm_btn介護_医療_絞り込みトグルボタンClick(sender As Object, e As EventArgs)
        Dim cl1 As MyComboButton
        Dim with1 As f利用者_一覧 = Me.クライアントForm

        ' Mode falls back to なし for no selection or an unknown key. Keys are compared without
        ' case, "kaigo" maps to 介護のみ and "iryo" to 医療のみ, and the list reloads to apply the new
        ' mode.
        Me.m集計タイプ_介護と医療 = en介護_医療表示種別.なし
        If TypeOf sender Is MyComboButton Then
            cl1 = CType(sender, MyComboButton)
            If 0 <= cl1.SelectedIndex Then
                If LCase(cl1.SelectedItem.内部キー) = LCase("kaigo") Then
                    Me.m集計タイプ_介護と医療 = en介護_医療表示種別.介護のみ
                ElseIf LCase(cl1.SelectedItem.内部キー) = LCase("iryo") Then
                    Me.m集計タイプ_介護と医療 = en介護_医療表示種別.医療のみ
                End If
            End If
        End If
        Me.Reload画面上のリスト(True)

    End Sub

#End Region
   
#Region "    選択した担当者紹介状一覧（医療機関別）にチェックを入れた項目を表示する処理"
    ''' <summary>
    ''' Passes the clicked key to the current precautions printer, which is the instance created by
    ''' the last precautions print.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Key As String)
        mPrinter注意事項.Set利用者(PK_Key)
    End Sub


#End Region

    Private Sub クライアントForm_印刷_宛名ラベル(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim dlg宛名ラベル印刷 As d宛名ラベル印刷
        Dim dt As DataTable
        dlg宛名ラベル印刷 = New d宛名ラベル印刷

        dlg宛名ラベル印刷.ShowDialog()

        ' Nothing is printed unless the label dialog returns OK; the dialog is disposed either
        ' way.
        If dlg宛名ラベル印刷.DialogResult.Equals(Windows.Forms.DialogResult.OK) = True Then
            Cursor.Current = Cursors.WaitCursor
            Dim ht As Hashtable = dlg宛名ラベル印刷.GetResult
            dt = CType(ht("印刷データ"), DataTable)
            Dim ht印刷info As Hashtable = New Hashtable
            ' Missing options fall back to defaults: no prefecture omission, no Mincho font, and
            ' start position 1.
            If ht.ContainsKey("都道府県省略") = True Then
                ht印刷info.Add("都道府県省略", ht("都道府県省略"))
            Else
                ht印刷info.Add("都道府県省略", False)
            End If
            If ht.ContainsKey("明朝体") = True Then
                ht印刷info.Add("明朝体", ht("明朝体"))
            Else
                ht印刷info.Add("明朝体", False)
            End If
            If ht.ContainsKey("印刷開始位置") = True Then
                ht印刷info.Add("印刷開始位置", ht("印刷開始位置"))
            Else
                ht印刷info.Add("印刷開始位置", 1)
            End If

            ' Labels are previewed in landscape; the report receives the options table and uses
            ' the dialog's DataTable as its data source.
            Dim prv As BelriTix.c印刷プレビューActiveReports_余白設定なし = New BelriTix.c印刷プレビューActiveReports_余白設定なし(BelriTix.AR_en.印刷_方向.横, "宛名ラベル印刷", fcReport印刷.Get印刷設定(True, True), False)


            Dim Report As GrapeCity.ActiveReports.SectionReport
            Report = New rpt宛名ラベル(ht印刷info)

            Report.DataSource = dt
            prv.Show(Report)

            Cursor.Current = Cursors.Default
        End If
        dlg宛名ラベル印刷.Dispose()

    End Sub
End Class
