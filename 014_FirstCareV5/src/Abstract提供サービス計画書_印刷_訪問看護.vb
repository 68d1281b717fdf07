Imports FCLib

''' <summary>
''' MustInherit, so only subclasses are created; the constructor passes en.サービス種類.訪問看護 to the base,
''' so the base printing logic runs for the home-nursing service kind.
''' </summary>
Public MustInherit Class Abstract提供サービス計画書_印刷_訪問看護
    Inherits Abstract印刷_サービス計画_提供サービス計画書

    '==================================================================================================
    '印刷対象帳票
    Protected ReadOnly Property Array基本情報データリスト As cデータ_提供サービス計画書_基本情報_訪問看護()
        Get
            ' Typed view of the creation-status list given to the constructor, built once there
            ' and never reassigned in this class.
            Return mArray基本情報データリスト
        End Get
    End Property
    Private mArray基本情報データリスト As cデータ_提供サービス計画書_基本情報_訪問看護()

    ''' <summary>
    ''' Created in Create印刷Dialog; every member that reads the dialog assumes that call has already
    ''' happened, or it would see Nothing.
    ''' </summary>
    Protected Dlg印刷_訪問看護 As Dlg提供サービス計画書_印刷_訪問看護

    ''' <summary>
    ''' When True, doPrint各計画書毎の印刷 first runs the base class's own page building before any nursing
    ''' document.
    ''' </summary>
    Protected Is印刷対象_利用者状況記録 As Boolean

    ''' <summary>
    ''' Each of these flags is copied from one dialog checkbox in InvokeDlg印刷Screen2Field and gates
    ''' exactly one section of doPrint各計画書毎の印刷.
    ''' </summary>
    Protected Is印刷対象_訪問看護指示書 As Boolean
    Protected Is印刷対象_訪問看護計画書 As Boolean
    Protected Is印刷対象_訪問看護記録書Ⅰ As Boolean
    Protected Is印刷対象_訪問看護記録書Ⅱ As Boolean
    Protected Is印刷対象_訪問看護報告書 As Boolean
    Protected Is印刷対象_訪問看護情報提供書 As Boolean

    ''' <summary>
    ''' Print options copied from the dialog and passed unchanged into the header and body print
    ''' calls of each document.
    ''' </summary>
    Protected Is印刷オプション_ヘッダー印刷無し As Boolean
    Protected Is印刷オプション_国指定書式に無いデータ印刷無し As Boolean
    Protected Is印刷オプション_事業所控えを印刷する As Boolean
    Protected Is印刷オプション_旧フォーマットで印刷 As Boolean

    ''' <summary>
    ''' Window-envelope addressees. If any of them is True, plans and reports skip the ordinary
    ''' office print: only the optional office copy and one copy per checked addressee are made.
    ''' </summary>
    Protected Is窓付き印刷_医師宛 As Boolean
    Protected Is窓付き印刷_ケアマネ宛 As Boolean
    Protected Is窓付き印刷_利用者宛 As Boolean

    Protected Array指示書データリスト As cデータ_提供サービス計画書_訪問看護指示書()
    Protected Array計画書データリスト As cデータ_提供サービス計画書_訪問看護計画書()
    Protected Array記録書Ⅰデータリスト As cデータ_提供サービス計画書_訪問看護記録書Ⅰ()
    Protected Array記録書Ⅱデータリスト As cデータ_提供サービス計画書_訪問看護記録書Ⅱ()
    Protected Array報告書データリスト As cデータ_提供サービス計画書_訪問看護報告書()
    Protected Array情報提供書データリスト As cデータ_提供サービス計画書_訪問看護情報提供書()

    ''' <summary>
    ''' Copied from the "あり" radio button and passed to the plan, report and information-letter
    ''' headers and bodies.
    ''' </summary>
    Protected Is印刷オプション_見出し網掛け指定 As Boolean
    ''' <summary>
    ''' Only ever set to True, in 印刷対象チェックボックスvisible, depending on what PrintTargetData holds when
    ''' the dialog is set up.
    ''' </summary>
    Private m一覧からの印刷 As Boolean
    Private m基本情報画面からの一括印刷 As Boolean
    ''' <summary>
    ''' Forwards all arguments to the base and keeps a typed copy of the creation-status list.
    ''' </summary>
    Public Sub New(ParentFom As Form, argFK_利用者 As String,
                      argArray作成状況リスト() As cデータ_基本, argSelected作成状況リストIndex As Integer,
                      argTargetデータ As cデータ_基本, argKeyOf関連データ As Integer)
        MyBase.New(ParentFom, argFK_利用者, argArray作成状況リスト, argSelected作成状況リストIndex, argTargetデータ, argKeyOf関連データ, en.サービス種類.訪問看護)
        Dim l基本情報List As New List(Of cデータ_提供サービス計画書_基本情報_訪問看護)
        ' CType throws InvalidCastException if any element is not the nursing basic-info type, so
        ' the list must hold only that type; a Nothing element stays Nothing.
        For Each v In argArray作成状況リスト
            l基本情報List.Add(CType(v, cデータ_提供サービス計画書_基本情報_訪問看護))
        Next
        mArray基本情報データリスト = l基本情報List.ToArray
        ' mKeyOf関連データ later serves as the [FK_計画基準] filter when instruction sheets are loaded.
        Me.mKeyOf関連データ = argKeyOf関連データ

    End Sub
    ''' <summary>
    ''' Fixed name used for the print document of every nursing print.
    ''' </summary>
    Protected Overrides ReadOnly Property 印刷ドキュメント名 As String
        Get
            Return "訪問看護計画"
        End Get
    End Property
    ''' <summary>
    ''' The base calls this override in place of creating its own dialog; Dlg印刷_提供サービス計画 then
    ''' exposes this same instance to the base.
    ''' </summary>
    Protected Overrides Sub Create印刷Dialog()
        Dlg印刷_訪問看護 = New Dlg提供サービス計画書_印刷_訪問看護
    End Sub
    ''' <summary>
    ''' サブクラスでオーバライドしてダイアログのインスタンスを返すこと！
    ''' </summary>
    Protected Overloads Overrides ReadOnly Property Dlg印刷_提供サービス計画 As AbstractDlg印刷_サービス計画_提供サービス計画書
        Get
            ' Gives the base the nursing dialog, typed as the shared abstract dialog, so base code
            ' and this class work on one form.
            Return Dlg印刷_訪問看護
        End Get
    End Property

    Protected Overrides Function Create印刷用_データ_基本情報インスタンス() As Abstractデータ_提供サービス計画書_基本情報v5
        Return New cデータ_提供サービス計画書_基本情報_訪問看護
    End Function
    ''' <summary>
    ''' Runs the base setup first, then adds the nursing-specific wiring, and only then restores the
    ''' saved settings.
    ''' </summary>
    Protected Overrides Sub Init印刷Dialog()
        MyBase.Init印刷Dialog()

        With Dlg印刷_訪問看護
            ' The handler is attached before 印刷対象チェックボックスvisible runs. So if restoring the consent
            ' checkbox changes its value, CheckedChanged fires and the proxy-signer checkbox's
            ' enabled state follows it.
            AddHandler .chk利用者の同意日署名捺印欄を設ける.CheckedChanged, AddressOf evChk利用者の同意欄Click
            .gb対象帳票作成日.Text = "基本情報作成日を選択"

        End With

        印刷対象チェックボックスvisible()

    End Sub
    ''' <summary>
    ''' Reads and writes the consent text in the cached initial-value record under mCashManager; the
    ''' field name below must match this member.
    ''' </summary>
    Protected Overrides Property 初期値情報_利用者同意欄文章 As String
        Get
            Return mCashManager.m初期値情報.訪問看護計画書_利用者同意欄文章
        End Get
        Set(value As String)
            mCashManager.m初期値情報.訪問看護計画書_利用者同意欄文章 = value
        End Set
    End Property
    ''' <summary>
    ''' Must spell the same field as the property above, because it names where the consent text is
    ''' stored.
    ''' </summary>
    Protected Overrides ReadOnly Property 利用者同意欄文章_フィールド名 As String
        Get
            Return "訪問看護計画書_利用者同意欄文章"
        End Get
    End Property
    ''' <summary>
    ''' Fallback consent sentence used when no consent text has been set.
    ''' </summary>
    Protected Overrides ReadOnly Property 利用者同意欄文章_未設定時文字列 As String
        Get
            Return "上記の訪問看護計画について説明を受け、同意しました。"
        End Get
    End Property

    ''' <summary>
    ''' Runs the base copy first, then moves every nursing control into fields for this print run.
    ''' It also saves most of them to PropIni or PropIni_, which 印刷対象チェックボックスvisible reads back the
    ''' next time the dialog opens.
    ''' </summary>
    Protected Overrides Sub InvokeDlg印刷Screen2Field()
        MyBase.InvokeDlg印刷Screen2Field()
        With Dlg印刷_訪問看護
            Me.Is印刷対象_利用者状況記録 = .chk利用者状況.Checked
            Me.Is印刷対象_訪問看護指示書 = .chk指示書.Checked
            Me.Is印刷対象_訪問看護計画書 = .chk計画書.Checked
            Me.Is印刷対象_訪問看護記録書Ⅰ = .chk記録書Ⅰ.Checked
            Me.Is印刷対象_訪問看護記録書Ⅱ = .chk記録書Ⅱ.Checked
            Me.Is印刷対象_訪問看護報告書 = .chk報告書.Checked
            Me.Is印刷対象_訪問看護情報提供書 = .chk情報提供書.Checked

            Me.Is印刷オプション_ヘッダー印刷無し = .chkヘッダー印刷なし.Checked
            Me.Is印刷オプション_国指定書式に無いデータ印刷無し = .chk国指定書式印刷なし.Checked
            Me.Is印刷オプション_事業所控えを印刷する = .chk事業所控えを印刷する.Checked

            Me.Is窓付き印刷_医師宛 = .chk主治医宛.Checked
            Me.Is窓付き印刷_ケアマネ宛 = .chkケアマネ宛.Checked
            Me.Is窓付き印刷_利用者宛 = .chk利用者宛.Checked

            '根拠となるプロパティ
            Me.Is印刷オプション_旧フォーマットで印刷 = .chk旧フォーマットで印刷する.Checked
            ' Each setting saved here has a matching restore line in 印刷対象チェックボックスvisible; adding a
            ' control means adding both sides.
            PropIni.訪問看護帳票_ヘッダーなし = .chkヘッダー印刷なし.Checked
            PropIni.訪問看護計画報告_国書式印刷 = .chk国指定書式印刷なし.Checked
            PropIni.訪問看護計画報告_事業所控え印刷 = .chk事業所控えを印刷する.Checked
            PropIni.訪問看護計画書_医師宛 = .chk主治医宛.Checked
            PropIni.訪問看護計画書_ケアマネ宛 = .chkケアマネ宛.Checked
            PropIni.訪問看護計画書_利用者宛 = .chk利用者宛.Checked
            ' Radio buttons, so at most one of these lines fires. If none is checked, the stored
            ' value stays as it was.
            If .rdo欄外宛名_主治医.Checked Then PropIni_.訪問看護計画書_欄外宛名 = en.訪問看護計画書_欄外宛名.主治医
            If .rdo欄外宛名_ケアマネ.Checked Then PropIni_.訪問看護計画書_欄外宛名 = en.訪問看護計画書_欄外宛名.ケアマネ
            If .rdo欄外宛名_利用者.Checked Then PropIni_.訪問看護計画書_欄外宛名 = en.訪問看護計画書_欄外宛名.利用者
            If .rdo欄外宛名_窓付きに従う.Checked Then PropIni_.訪問看護計画書_欄外宛名 = en.訪問看護計画書_欄外宛名.窓付き封筒に従う

            PropIni.訪問看護計画報告_計画書に何月分かを印刷する = .chk計画書に何月分かを印刷する.Checked
            PropIni.訪問看護計画報告_利用者の同意日署名捺印欄を設ける = .chk利用者の同意日署名捺印欄を設ける.Checked
            PropIni.訪問看護計画報告_指示書の発行元医師情報は印刷しない = .chk指示書の発行元医療機関は印刷しない.Checked

            ' Plan and report dates come from the date controls' _My日付 values and are stored for
            ' the next session.
            PropIni_.訪問看護計画報告_計画日 = .date計画日._My日付
            PropIni.訪問看護計画報告_報告日 = .date報告日._My日付

            PropIni.訪問看護計画報告_窓付き封筒_主治医宛敬称 = .txt主治医_敬称.Text
            PropIni_.訪問看護計画報告_欄外宛名_主治医宛敬称 = .txt主治医_敬称_欄外宛名.Text

            PropIni.訪問看護計画報告_利用者の同意日署名捺印欄を設ける = .chk利用者の同意日署名捺印欄を設ける.Checked
            PropIni.訪問看護計画報告_代筆者名続柄代筆理由を設ける = .chk代筆者名続柄代筆理由を設ける.Checked
            PropIni.訪問看護計画報告_代筆者の続柄 = .txt代筆者の続柄.Text
            PropIni.訪問看護計画報告_代筆理由 = .txt代筆理由.Text

            ' Saved both to the field for this run and to PropIni_ so the choice is restored next
            ' time.
            Me.Is印刷オプション_見出し網掛け指定 = .rb見出し網掛け指定_あり.Checked
            PropIni_.訪問看護_サービス計画書_見出し網掛け指定 = .rb見出し網掛け指定_あり.Checked

        End With
    End Sub

    ''' <summary>
    ''' True when the print started with no PrintTargetData.
    ''' </summary>
    Protected ReadOnly Property Is一覧からの印刷() As Boolean
        Get
            Return m一覧からの印刷
        End Get
    End Property
    ''' <summary>
    ''' True when PrintTargetData was a basic-info record.
    ''' </summary>
    Protected ReadOnly Property Is基本情報画面からの印刷() As Boolean
        Get
            Return m基本情報画面からの一括印刷
        End Get
    End Property
    ''' <summary>
    ''' Adds nothing; it returns the base dialog as it is.
    ''' </summary>
    Protected Overrides ReadOnly Property Dlg印刷ダイアログ_作成リストあり_サービス計画書系() As AbstractDlg印刷_計画書関連_作成リストあり_サービス計画書系
        Get
            Return MyBase.Dlg印刷ダイアログ_作成リストあり_サービス計画書系
        End Get
    End Property

    Protected Overridable Property m画面SelectedKey() As String

    ''' <summary>
    ''' Plain pass-through to m画面SelectedKey, which subclasses may override.
    ''' </summary>
    Protected Overridable Property _画面selectedKey() As String
        Get
            Return m画面SelectedKey
        End Get
        Set(value As String)
            m画面SelectedKey = value
        End Set
    End Property
    ''' <summary>
    ''' Restores dialog controls from PropIni/PropIni_, mirroring InvokeDlg印刷Screen2Field, then
    ''' records where the print came from.
    ''' </summary>
    Protected Overridable Sub 印刷対象チェックボックスvisible()

        With Dlg印刷_訪問看護
            .chkヘッダー印刷なし.Checked = PropIni.訪問看護帳票_ヘッダーなし

            .chk国指定書式印刷なし.Checked = PropIni.訪問看護計画報告_国書式印刷
            .chk事業所控えを印刷する.Checked = PropIni.訪問看護計画報告_事業所控え印刷
            .chk主治医宛.Checked = PropIni.訪問看護計画書_医師宛
            .chkケアマネ宛.Checked = PropIni.訪問看護計画書_ケアマネ宛
            .chk利用者宛.Checked = PropIni.訪問看護計画書_利用者宛
            ' Any stored value outside the four known ones falls back to the 利用者 radio button.
            Select Case PropIni_.訪問看護計画書_欄外宛名
                Case en.訪問看護計画書_欄外宛名.主治医
                    .rdo欄外宛名_主治医.Checked = True
                Case en.訪問看護計画書_欄外宛名.ケアマネ
                    .rdo欄外宛名_ケアマネ.Checked = True
                Case en.訪問看護計画書_欄外宛名.利用者
                    .rdo欄外宛名_利用者.Checked = True
                Case en.訪問看護計画書_欄外宛名.窓付き封筒に従う
                    .rdo欄外宛名_窓付きに従う.Checked = True
                Case Else
                    .rdo欄外宛名_利用者.Checked = True
            End Select


            ' Hides the whole container that holds the 介護予防 checkbox, not just the checkbox
            ' itself.
            .chk介護予防.Parent.Visible = False
            .chk計画書に何月分かを印刷する.Checked = PropIni.訪問看護計画報告_計画書に何月分かを印刷する
            .chk利用者の同意日署名捺印欄を設ける.Checked = PropIni.訪問看護計画報告_利用者の同意日署名捺印欄を設ける
            .chk指示書の発行元医療機関は印刷しない.Checked = PropIni.訪問看護計画報告_指示書の発行元医師情報は印刷しない

            .date計画日._My日付 = PropIni_.訪問看護計画報告_計画日
            .date報告日._My日付 = PropIni.訪問看護計画報告_報告日

            .txt主治医_敬称.Text = PropIni.訪問看護計画報告_窓付き封筒_主治医宛敬称
            .txt主治医_敬称_欄外宛名.Text = PropIni_.訪問看護計画報告_欄外宛名_主治医宛敬称

            .chk利用者の同意日署名捺印欄を設ける.Checked = PropIni.訪問看護計画報告_利用者の同意日署名捺印欄を設ける
            .chk代筆者名続柄代筆理由を設ける.Checked = PropIni.訪問看護計画報告_代筆者名続柄代筆理由を設ける
            .txt代筆者の続柄.Text = PropIni.訪問看護計画報告_代筆者の続柄
            .txt代筆理由.Text = PropIni.訪問看護計画報告_代筆理由
            ' The proxy-signer relation/reason group is hidden whenever Run.PageNo equals 1.
            If Run.PageNo = 1 Then
                .gb代筆者の続柄と代筆の理由.Visible = False
            End If

            If PropIni_.訪問看護_サービス計画書_見出し網掛け指定 Then
                .rb見出し網掛け指定_あり.Checked = True
            Else
                .rb見出し網掛け指定_なし.Checked = True
            End If

        End With

        ' No target means the list screen. A basic-info target means bulk print from the
        ' basic-info screen. Any other target type sets neither flag.
        If Me.PrintTargetData Is Nothing Then
            m一覧からの印刷 = True
        Else
            If TypeOf Me.PrintTargetData Is Abstractデータ_提供サービス計画書_基本情報v5 Then
                m基本情報画面からの一括印刷 = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' The proxy-signer option is only usable while the consent signature field is on. Turning
    ''' consent off also unchecks it, so a disabled box is never left checked.
    ''' </summary>
    Private Sub evChk利用者の同意欄Click(sender As Object, e As EventArgs)
        If Me.Dlg印刷_訪問看護.chk利用者の同意日署名捺印欄を設ける.Checked Then
            Me.Dlg印刷_訪問看護.chk代筆者名続柄代筆理由を設ける.Enabled = True
        Else
            Me.Dlg印刷_訪問看護.chk代筆者名続柄代筆理由を設ける.Enabled = False
            Me.Dlg印刷_訪問看護.chk代筆者名続柄代筆理由を設ける.Checked = False
        End If
    End Sub


    ''' <summary>
    ''' Page groups are appended to arg印刷データ (or straight to m印刷処理.PrintDataListOfList) in a fixed
    ''' order: status record, instructions, plans, record I, record II, reports, information
    ''' letters.
    ''' </summary>
    Protected Overrides Sub doPrint各計画書毎の印刷(arg印刷データ As List(Of List(Of c印刷_Cell)))

        ' Every doPrint helper below uses this width, so it must be set before any of them runs.
        printWidth = m印刷処理.PrintableSize.Width

        If Is印刷対象_利用者状況記録 Then
            MyBase.doPrint各計画書毎の印刷(arg印刷データ)
        End If

        If Is印刷対象_訪問看護指示書 Then
            Dim l指示書List As New List(Of cデータ_提供サービス計画書_訪問看護指示書)
            ' A single instruction target prints only itself and limits the key list to its PK.
            ' Otherwise every instruction under mKeyOf関連データ is loaded in ascending [指示書番号] order.
            If TypeOf (Me.PrintTargetData) Is cデータ_提供サービス計画書_訪問看護指示書 Then
                l指示書List.Add(CType(Me.PrintTargetData, cデータ_提供サービス計画書_訪問看護指示書))
                m指示書キーList = New List(Of Integer) From {l指示書List(0).PK_指示書基準}
            Else
                m指示書キーList = New List(Of Integer)

                For Each v In cデータ_基本.MakeList(Of cデータ_提供サービス計画書_訪問看護指示書)("T_サービス計画_提供_訪問看護指示書",
                                                                                     $"[FK_計画基準]={mKeyOf関連データ}",
                                                                                     "[指示書番号] asc", "", Nothing)
                    l指示書List.Add(v)
                    m指示書キーList.Add(v.PK_指示書基準)

                Next
            End If
            For Each v In l指示書List
                doPrint指示書(v, arg印刷データ)
            Next
        Else
            ' Even when instructions are not printed, the key list is still built from the same
            ' query, because every later section filters by it.
            m指示書キーList = New List(Of Integer)
            For Each v In cデータ_基本.MakeList(Of cデータ_提供サービス計画書_訪問看護指示書)("T_サービス計画_提供_訪問看護指示書",
                                                                 $"[FK_計画基準]={mKeyOf関連データ}",
                                                                 "[指示書番号] asc", "", Nothing)
                m指示書キーList.Add(v.PK_指示書基準)
            Next
        End If


        If Is印刷対象_訪問看護計画書 Then
            Dim l計画書List As New List(Of cデータ_提供サービス計画書_訪問看護計画書)
            ' Each later section uses the same pattern: if PrintTargetData is of the section's own
            ' type, only that record prints. Otherwise every record of the client is loaded and
            ' kept only when its FK_指示書基準 is in m指示書キーList.
            If TypeOf (Me.PrintTargetData) Is cデータ_提供サービス計画書_訪問看護計画書 Then
                l計画書List.Add(CType(Me.PrintTargetData, cデータ_提供サービス計画書_訪問看護計画書))
            Else

                ' Single quotes in mFK_利用者 are doubled so the value stays inside the SQL string
                ' literal.
                For Each v In cデータ_基本.MakeList(Of cデータ_提供サービス計画書_訪問看護計画書)("T_サービス計画_提供_訪問看護計画書",
                                                                                                    $"[FK_利用者] = '{Replace(mFK_利用者, "'", "''")}'",
                                                                                                    "[計画書番号Renew] asc", "", Nothing)

                    ' Example: keys {5, 7} and plans with FK_指示書基準 5, 6 and 7 give the plans for 5
                    ' and 7, in 計画書番号Renew order.
                    If m指示書キーList.Contains(v.FK_指示書基準) Then
                        l計画書List.Add(v)
                    End If
                Next
            End If

            For Each v計画書 In l計画書List
                doPrint計画書(v計画書, arg印刷データ)
            Next

        End If

        If Is印刷対象_訪問看護記録書Ⅰ Then
            Dim l記録書ⅠList As New List(Of cデータ_提供サービス計画書_訪問看護記録書Ⅰ)
            If TypeOf (Me.PrintTargetData) Is cデータ_提供サービス計画書_訪問看護記録書Ⅰ Then
                l記録書ⅠList.Add(CType(Me.PrintTargetData, cデータ_提供サービス計画書_訪問看護記録書Ⅰ))
            Else
                For Each v In cデータ_基本.MakeList(Of cデータ_提供サービス計画書_訪問看護記録書Ⅰ)("T_サービス計画_提供_訪問看護記録書Ⅰ",
                                                                                     $"[FK_利用者] = '{Replace(mFK_利用者, "'", "''")}'",
                                                                                     "[記録書Ⅰ番号] asc", "", Nothing)

                    If m指示書キーList.Contains(v.FK_指示書基準) Then
                        l記録書ⅠList.Add(v)
                    End If
                Next
            End If

            For Each v記録書Ⅰ In l記録書ⅠList
                doPrint記録書Ⅰ(v記録書Ⅰ, arg印刷データ)
            Next

        End If


        If Is印刷対象_訪問看護記録書Ⅱ Then
            Dim l記録書ⅡList As New List(Of cデータ_提供サービス計画書_訪問看護記録書Ⅱ)
            If TypeOf (Me.PrintTargetData) Is cデータ_提供サービス計画書_訪問看護記録書Ⅱ Then
                l記録書ⅡList.Add(CType(Me.PrintTargetData, cデータ_提供サービス計画書_訪問看護記録書Ⅱ))
            Else
                For Each v In cデータ_基本.MakeList(Of cデータ_提供サービス計画書_訪問看護記録書Ⅱ)("T_サービス計画_提供_訪問看護記録書Ⅱ",
                                                                                    $"[FK_利用者] = '{Replace(mFK_利用者, "'", "''")}'",
                                                                                    "[記録書Ⅱ番号] asc", "", Nothing)

                    If m指示書キーList.Contains(v.FK_指示書基準) Then
                        l記録書ⅡList.Add(v)
                    End If
                Next
            End If

            For Each v記録書Ⅱ In l記録書ⅡList
                doPrint記録書Ⅱ(v記録書Ⅱ, arg印刷データ)
            Next

        End If


        ' Reports use the same addressee-copy logic as plans, through doPrintOne_報告書.
        If Is印刷対象_訪問看護報告書 Then
            Dim l報告書List As New List(Of cデータ_提供サービス計画書_訪問看護報告書)
            If TypeOf (Me.PrintTargetData) Is cデータ_提供サービス計画書_訪問看護報告書 Then
                l報告書List.Add(CType(Me.PrintTargetData, cデータ_提供サービス計画書_訪問看護報告書))
            Else
                For Each v In cデータ_基本.MakeList(Of cデータ_提供サービス計画書_訪問看護報告書)("T_サービス計画_提供_訪問看護報告書",
                                                                                                     $"[FK_利用者] = '{Replace(mFK_利用者, "'", "''")}'",
                                                                                                     "[報告書番号] asc", "", Nothing)

                    If m指示書キーList.Contains(v.FK_指示書基準) Then
                        l報告書List.Add(v)
                    End If
                Next
            End If

            For Each v報告書 In l報告書List
                doPrint報告書(v報告書, arg印刷データ)
            Next
        End If


        ' The information-letter template is chosen per record by its 区分 in doPrint情報提供書.
        If Is印刷対象_訪問看護情報提供書 Then
            Dim l情報提供書List As New List(Of cデータ_提供サービス計画書_訪問看護情報提供書)
            If TypeOf (Me.PrintTargetData) Is cデータ_提供サービス計画書_訪問看護情報提供書 Then
                l情報提供書List.Add(CType(Me.PrintTargetData, cデータ_提供サービス計画書_訪問看護情報提供書))
            Else
                For Each v In cデータ_基本.MakeList(Of cデータ_提供サービス計画書_訪問看護情報提供書)("T_サービス計画_提供_訪問看護情報提供書",
                                                                                  $"[FK_利用者] = '{Replace(mFK_利用者, "'", "''")}'",
                                                                                  "[情報提供書番号] asc", "", Nothing)

                    If m指示書キーList.Contains(v.FK_指示書基準) Then
                        l情報提供書List.Add(v)
                    End If
                Next
            End If

            For Each v情報提供書 In l情報提供書List
                doPrint情報提供書(v情報提供書, arg印刷データ)
            Next

        End If


    End Sub
    ''' <summary>
    ''' Shared working objects that each doPrint method reloads for its current record before
    ''' building pages, so their contents always belong to the last record printed.
    ''' </summary>
    Protected データ_基本情報_訪問看護用 As cデータ_提供サービス計画書_基本情報_訪問看護 = New cデータ_提供サービス計画書_基本情報_訪問看護
    ''' <summary>
    ''' doPrint指示書 replaces this instance with its target record, so the LoadData calls in the other
    ''' methods then load into that object.
    ''' </summary>
    Protected データ_指示書_訪問看護用 As cデータ_提供サービス計画書_訪問看護指示書 = New cデータ_提供サービス計画書_訪問看護指示書

    Protected printWidth As Integer
    ''' <summary>
    ''' Instruction PKs chosen for this run; filled at the start of doPrint各計画書毎の印刷 and read by
    ''' every later section.
    ''' </summary>
    Private m指示書キーList As List(Of Integer)

    '-------------------------------------------------------------------------
    '印刷データ作成（旧名 doプリントBaseData_3_指示書計画書記録）
    '-------------------------------------------------------------------------
    Protected RefTop As Integer = 0

    ''' <summary>
    ''' Uses the instruction record itself, loads its basic-info record by FK_計画基準, and fills in the
    ''' client's name from the cache before building the pages.
    ''' </summary>
    Private Sub doPrint指示書(target As cデータ_提供サービス計画書_訪問看護指示書, ByRef arg印刷データ As List(Of List(Of c印刷_Cell)))

        データ_指示書_訪問看護用 = target

        データ_基本情報_訪問看護用.LoadData("", $"[PK_計画基準] = {CStr(データ_指示書_訪問看護用.FK_計画基準)}", "")
        データ_基本情報_訪問看護用.利用者_氏名 = mCashManager.Get利用者情報(データ_基本情報_訪問看護用.FK_利用者).simei

        Dim tmp印刷List As List(Of c印刷_Cell)

        Dim 帳票 As cデータ_提供サービス計画書_基本.en訪問看護帳票
        ' Picks the form layout from the instruction kind; any other kind leaves 帳票 at its enum
        ' default.
        Select Case データ_指示書_訪問看護用._m指示書区分
            Case My訪問看護指示期間.en訪問看護指示書区分.通常指示書
                帳票 = cデータ_提供サービス計画書_基本.en訪問看護帳票.指示書_通常
            Case My訪問看護指示期間.en訪問看護指示書区分.特別指示書
                帳票 = cデータ_提供サービス計画書_基本.en訪問看護帳票.指示書_特別
            Case My訪問看護指示期間.en訪問看護指示書区分.精神指示書
                帳票 = cデータ_提供サービス計画書_基本.en訪問看護帳票.指示書_精神
        End Select

        ' The header goes into the same fresh list first, so the body cells follow it within one
        ' page group.
        tmp印刷List = New List(Of c印刷_Cell)
        データ_基本情報_訪問看護用.PrintKeikakusyoHeader(printWidth, 帳票, tmp印刷List, RefTop, target.作成日, 0, False, Is印刷オプション_ヘッダー印刷無し, False, 0, False, Nothing, True)

        データ_指示書_訪問看護用.PrintShizisyo(データ_基本情報_訪問看護用, printWidth, tmp印刷List, RefTop, 0, Me.Is印刷オプション_ヘッダー印刷無し,
            Me.Is印刷オプション_国指定書式に無いデータ印刷無し)

        ' An empty result clears the whole pending list in m印刷処理 instead of adding an empty group.
        If tmp印刷List.Count = 0 Then
            m印刷処理.PrintDataListOfList.Clear()
        Else
            arg印刷データ.Add(tmp印刷List)
        End If
    End Sub

    ''' <summary>
    ''' Loads the linked instruction and its basic-info record, picks the normal or psychiatric plan
    ''' form, then makes the office copy and the addressee copies.
    ''' </summary>
    Private Sub doPrint計画書(target As cデータ_提供サービス計画書_訪問看護計画書, ByRef arg印刷データ As List(Of List(Of c印刷_Cell)))
        データ_指示書_訪問看護用.LoadData("", $"[PK_指示書基準] = {CStr(target.FK_指示書基準)}", "")
        データ_基本情報_訪問看護用.LoadData("", $"[PK_計画基準] = {CStr(データ_指示書_訪問看護用.FK_計画基準)}", "")
        データ_基本情報_訪問看護用.利用者_氏名 = mCashManager.Get利用者情報(データ_基本情報_訪問看護用.FK_利用者).simei
        Dim 帳票 As cデータ_提供サービス計画書_基本.en訪問看護帳票 = cデータ_提供サービス計画書_基本.en訪問看護帳票.計画書_通常

        ' Only Is精神計画書 switches the form; otherwise the plan prints as 計画書_通常.
        If target.Is精神計画書 Then
            帳票 = cデータ_提供サービス計画書_基本.en訪問看護帳票.計画書_精神
        End If
        Dim 印刷された As Boolean = False
        'オプション「各紙対象者の控え必要」毎
        '印刷対象設定(anyOne)treue上書き

        If Is窓付き印刷_医師宛 Or Is窓付き印刷_ケアマネ宛 Or Is窓付き印刷_利用者宛 Then

            ' With window-envelope addressees chosen, an office copy is made only when the
            ' office-copy option is on, and it is flagged as such.
            If Me.Is印刷オプション_事業所控えを印刷する Then
                印刷された = Me.doPrintOne_計画書(target, m印刷処理.PrintDataListOfList,
                                                  en_Brivaria.訪問看護計画書_印刷種別.事業所,
                                                  Me.printWidth, Me.RefTop, 帳票,
                                                  True, データ_指示書_訪問看護用)
            End If

        Else
            '通常印刷
            印刷された = Me.doPrintOne_計画書(target, m印刷処理.PrintDataListOfList,
                                                  en_Brivaria.訪問看護計画書_印刷種別.事業所,
                                                  Me.printWidth, Me.RefTop, 帳票,
                                                  False, データ_指示書_訪問看護用)

            ' In the plain case the ordinary copy is always built, and a second copy flagged as
            ' the office copy follows when that option is on.
            If Me.Is印刷オプション_事業所控えを印刷する Then
                印刷された = Me.doPrintOne_計画書(target, m印刷処理.PrintDataListOfList,
                                                     en_Brivaria.訪問看護計画書_印刷種別.事業所,
                                                    Me.printWidth, Me.RefTop, 帳票,
                                                    True, データ_指示書_訪問看護用)
            End If

        End If
        ' doPrintOne_計画書 returns False after appending a page group, so each checked addressee
        ' gets a copy. Example: doctor and client checked, office copy off: no office print, then
        ' a doctor copy and a client copy. A True return, which only comes from an empty result,
        ' stops the remaining addressees.
        If 印刷された = False AndAlso Me.Is窓付き印刷_医師宛 Then
            印刷された = Me.doPrintOne_計画書(target, m印刷処理.PrintDataListOfList,
                                               en_Brivaria.訪問看護計画書_印刷種別.医師,
                                               Me.printWidth, Me.RefTop, 帳票,
                                               False, データ_指示書_訪問看護用)
        End If
        If 印刷された = False AndAlso Me.Is窓付き印刷_ケアマネ宛 Then
            印刷された = Me.doPrintOne_計画書(target, m印刷処理.PrintDataListOfList,
                                               en_Brivaria.訪問看護計画書_印刷種別.ケアマネ,
                                               Me.printWidth, Me.RefTop, 帳票,
                                               False, データ_指示書_訪問看護用)
        End If
        If 印刷された = False AndAlso Me.Is窓付き印刷_利用者宛 Then
            印刷された = Me.doPrintOne_計画書(target, m印刷処理.PrintDataListOfList,
                                                en_Brivaria.訪問看護計画書_印刷種別.利用者,
                                                Me.printWidth, Me.RefTop, 帳票,
                                                False, データ_指示書_訪問看護用)
        End If


    End Sub
    ''' <summary>
    ''' Builds one plan copy for one addressee type: header and then body into a new list. Returns
    ''' True only when the list stays empty, after clearing m印刷処理.PrintDataListOfList; otherwise it
    ''' appends the list and returns False.
    ''' </summary>
    Private Function doPrintOne_計画書(target As cデータ_提供サービス計画書_訪問看護計画書,
                                       ByRef arg印刷データ As List(Of List(Of c印刷_Cell)),
                                       ByRef 印刷タイプ As en_Brivaria.訪問看護計画書_印刷種別,
                                       printwidth As Integer, Reftop As Integer,
                                       種類 As cデータ_提供サービス計画書_基本.en訪問看護帳票,
                                       Optional is事業所控えを印刷する As Boolean = False,
                                       Optional target_指示書 As cデータ_提供サービス計画書_訪問看護指示書 = Nothing) As Boolean

        Dim tmp印刷List As New List(Of c印刷_Cell)

        データ_基本情報_訪問看護用.PrintKeikakusyoHeader(printwidth, 種類, tmp印刷List,
                                                        Reftop, target.作成日, 印刷タイプ,
                                                        Is印刷オプション_国指定書式に無いデータ印刷無し,
                                                        Is印刷オプション_ヘッダー印刷無し, is事業所控えを印刷する,
                                                        target.対象年月_計画書, target.定期巡回随時対応型訪問介護_中黒_看護計画書として作成, target_指示書,
                                                        Is印刷オプション_見出し網掛け指定)

        ' The body reads the shared instruction object for its number and details, so doPrint計画書
        ' must load it before this call.
        target.PrintKeikakusyo(データ_基本情報_訪問看護用, printwidth, tmp印刷List, Reftop, 印刷タイプ,
                               データ_指示書_訪問看護用.指示書番号, Is印刷オプション_ヘッダー印刷無し, Me.Is印刷オプション_国指定書式に無いデータ印刷無し,
                               データ_指示書_訪問看護用, Me.Is印刷オプション_旧フォーマットで印刷, Is印刷オプション_見出し網掛け指定)
        ' The caller's chain of addressee copies stops on this True return.
        If tmp印刷List.Count = 0 Then
            m印刷処理.PrintDataListOfList.Clear()
            Return True
        End If

        arg印刷データ.Add(tmp印刷List)
        Return False
    End Function

    ''' <summary>
    ''' Loads the linked instruction and basic-info records, then builds two separate page groups,
    ''' the face sheet and the first-visit record, each with its own header.
    ''' </summary>
    Private Sub doPrint記録書Ⅰ(target As cデータ_提供サービス計画書_訪問看護記録書Ⅰ, ByRef arg印刷データ As List(Of List(Of c印刷_Cell)))

        Dim tmp印刷List As New List(Of c印刷_Cell)
        データ_指示書_訪問看護用.LoadData("", $"[PK_指示書基準] = {CStr(target.FK_指示書基準)}", "")
        データ_基本情報_訪問看護用.LoadData("", $"[PK_計画基準] = {CStr(データ_指示書_訪問看護用.FK_計画基準)}", "")
        データ_基本情報_訪問看護用.利用者_氏名 = mCashManager.Get利用者情報(データ_基本情報_訪問看護用.FK_利用者).simei

        Dim 帳票 As cデータ_提供サービス計画書_基本.en訪問看護帳票 = cデータ_提供サービス計画書_基本.en訪問看護帳票.記録書Ⅰ_フェイスシート
        データ_基本情報_訪問看護用.PrintKeikakusyoHeader(printWidth, 帳票, tmp印刷List, RefTop,
                                                        target.作成日, 0, Me.Is印刷オプション_国指定書式に無いデータ印刷無し,
                                                        Is印刷オプション_ヘッダー印刷無し, False, 0, False, データ_指示書_訪問看護用, True)

        target.s_Print_記録書Ⅰ_フェイスシート(データ_基本情報_訪問看護用, printWidth, tmp印刷List, RefTop, 0, データ_指示書_訪問看護用.指示書番号,
                                              Is印刷オプション_ヘッダー印刷無し, データ_指示書_訪問看護用)
        ' The face sheet goes straight into m印刷処理.PrintDataListOfList, while the first-visit page
        ' goes into arg印刷データ below.
        m印刷処理.PrintDataListOfList.Add(tmp印刷List)

        ' A new list is needed so the second form starts as its own page group instead of
        ' continuing the face sheet.
        tmp印刷List = New List(Of c印刷_Cell)

        帳票 = cデータ_提供サービス計画書_基本.en訪問看護帳票.記録書Ⅰ_初回訪問看護記録
        データ_基本情報_訪問看護用.PrintKeikakusyoHeader(printWidth, 帳票, tmp印刷List, RefTop, target.作成日,
                                                        0, Me.Is印刷オプション_国指定書式に無いデータ印刷無し,
                                                        Is印刷オプション_ヘッダー印刷無し, False, 0, False, データ_指示書_訪問看護用, True)

        target.s_Print_記録書Ⅰ_初回訪問看護記録(データ_基本情報_訪問看護用, printWidth, tmp印刷List, RefTop, 0, データ_指示書_訪問看護用.指示書番号,
                                                Is印刷オプション_ヘッダー印刷無し, データ_指示書_訪問看護用)
        arg印刷データ.Add(tmp印刷List)

    End Sub
    ''' <summary>
    ''' One page group per record sheet II: a header with the fixed 記録書Ⅱ form, then the body,
    ''' appended even if it is empty.
    ''' </summary>
    Private Sub doPrint記録書Ⅱ(target As cデータ_提供サービス計画書_訪問看護記録書Ⅱ, ByRef arg印刷データ As List(Of List(Of c印刷_Cell)))
        Dim tmp印刷List As New List(Of c印刷_Cell)
        データ_指示書_訪問看護用.LoadData("", $"[PK_指示書基準] = {CStr(target.FK_指示書基準)}", "")
        データ_基本情報_訪問看護用.LoadData("", $"[PK_計画基準] = {CStr(データ_指示書_訪問看護用.FK_計画基準)}", "")
        データ_基本情報_訪問看護用.利用者_氏名 = mCashManager.Get利用者情報(データ_基本情報_訪問看護用.FK_利用者).simei

        Dim 帳票 As cデータ_提供サービス計画書_基本.en訪問看護帳票 = cデータ_提供サービス計画書_基本.en訪問看護帳票.記録書Ⅱ
        データ_基本情報_訪問看護用.PrintKeikakusyoHeader(printWidth, 帳票, tmp印刷List, RefTop,
                                                        target.作成日, 0, Me.Is印刷オプション_国指定書式に無いデータ印刷無し,
                                                        Is印刷オプション_ヘッダー印刷無し, False, 0, False, データ_指示書_訪問看護用, True)

        target.Print記録書Ⅱ(データ_基本情報_訪問看護用, printWidth, tmp印刷List, RefTop, 0, データ_指示書_訪問看護用.指示書番号, Is印刷オプション_ヘッダー印刷無し)
        arg印刷データ.Add(tmp印刷List)

    End Sub

    ''' <summary>
    ''' Same load steps as the plan, then the form is picked from the report's 区分 and office and
    ''' addressee copies are made as for plans.
    ''' </summary>
    Private Sub doPrint報告書(target As cデータ_提供サービス計画書_訪問看護報告書, ByRef arg印刷データ As List(Of List(Of c印刷_Cell)))
        Dim 帳票 As cデータ_提供サービス計画書_基本.en訪問看護帳票
        データ_指示書_訪問看護用.LoadData("", $"[PK_指示書基準] = {CStr(target.FK_指示書基準)}", "")
        データ_基本情報_訪問看護用.LoadData("", $"[PK_計画基準] = {CStr(データ_指示書_訪問看護用.FK_計画基準)}", "")
        データ_基本情報_訪問看護用.利用者_氏名 = mCashManager.Get利用者情報(データ_基本情報_訪問看護用.FK_利用者).simei

        ' A 区分 other than 介護, 医療 or 精神 leaves 帳票 at its enum default.
        If target.en区分 = My訪問看護報告書_訪問日.en訪問看護報告書区分.介護 Then
            帳票 = cデータ_提供サービス計画書_基本.en訪問看護帳票.報告書_介護
        ElseIf target.en区分 = My訪問看護報告書_訪問日.en訪問看護報告書区分.医療 Then
            帳票 = cデータ_提供サービス計画書_基本.en訪問看護帳票.報告書_医療
        ElseIf target.en区分 = My訪問看護報告書_訪問日.en訪問看護報告書区分.精神 Then
            帳票 = cデータ_提供サービス計画書_基本.en訪問看護帳票.報告書_精神
        End If

        ' Flag for the addressee chain below; it only turns True when a doPrintOne_報告書 call finds
        ' an empty result.
        Dim 印刷された As Boolean = False

        'オプション「各紙対象者の控え必要」毎
        '印刷対象設定(anyOne)treue上書き
        '事業所、医師、ケアマネ、利用者
        If Me.Is窓付き印刷_医師宛 Or Me.Is窓付き印刷_ケアマネ宛 Or Me.Is窓付き印刷_利用者宛 Then
            ' With window-envelope addressees, the office copy is printed only when the
            ' office-copy option is on.
            If Me.Is印刷オプション_事業所控えを印刷する Then
                印刷された = Me.doPrintOne_報告書(target, arg印刷データ, en_Brivaria.訪問看護計画書_印刷種別.事業所, Me.printWidth, Me.RefTop, 帳票, True)
            End If
        Else
            印刷された = Me.doPrintOne_報告書(target, arg印刷データ, en_Brivaria.訪問看護計画書_印刷種別.事業所, Me.printWidth, Me.RefTop, 帳票, False)
            If Me.Is印刷オプション_事業所控えを印刷する Then
                印刷された = Me.doPrintOne_報告書(target, arg印刷データ, en_Brivaria.訪問看護計画書_印刷種別.事業所, Me.printWidth, Me.RefTop, 帳票, True)
            End If

        End If
        ' Example: all three addressees checked and each result non-empty gives doctor,
        ' care-manager and client copies, in that order.
        If 印刷された = False AndAlso Me.Is窓付き印刷_医師宛 Then
            印刷された = Me.doPrintOne_報告書(target, arg印刷データ, en_Brivaria.訪問看護計画書_印刷種別.医師, Me.printWidth, Me.RefTop, 帳票, False)
        End If
        If 印刷された = False AndAlso Me.Is窓付き印刷_ケアマネ宛 Then
            印刷された = Me.doPrintOne_報告書(target, arg印刷データ, en_Brivaria.訪問看護計画書_印刷種別.ケアマネ, Me.printWidth, Me.RefTop, 帳票, False)
        End If
        If 印刷された = False AndAlso Me.Is窓付き印刷_利用者宛 Then
            印刷された = Me.doPrintOne_報告書(target, arg印刷データ, en_Brivaria.訪問看護計画書_印刷種別.利用者, Me.printWidth, Me.RefTop, 帳票, False)
        End If

    End Sub


    ''' <summary>
    ''' Report counterpart of doPrintOne_計画書: header then body into a new list, True and a cleared
    ''' pending list on an empty result, otherwise append and False.
    ''' </summary>
    Private Function doPrintOne_報告書(target As cデータ_提供サービス計画書_訪問看護報告書, ByRef arg印刷データ As List(Of List(Of c印刷_Cell)),
                                       印刷タイプ As en_Brivaria.訪問看護計画書_印刷種別,
                                       printwidth As Integer, Reftop As Integer,
                                       種類 As cデータ_提供サービス計画書_基本.en訪問看護帳票,
                                       Optional is事業所控えを印刷する As Boolean = False) As Boolean

        Dim tmp印刷List As New List(Of c印刷_Cell)
        データ_基本情報_訪問看護用.PrintKeikakusyoHeader(printwidth, 種類, tmp印刷List,
                                                       Reftop, target.作成日, 印刷タイプ,
                                                       Is印刷オプション_国指定書式に無いデータ印刷無し,
                                                       Is印刷オプション_ヘッダー印刷無し,
                                                       is事業所控えを印刷する, 0, target.定期巡回随時対応型訪問介護_中黒_看護計画書として作成, Nothing, Is印刷オプション_見出し網掛け指定)

        target.Print訪問看護報告書(データ_基本情報_訪問看護用, printwidth, tmp印刷List, Reftop, 印刷タイプ, データ_指示書_訪問看護用.指示書番号,
                                    Is印刷オプション_ヘッダー印刷無し, Is印刷オプション_国指定書式に無いデータ印刷無し, Is印刷オプション_旧フォーマットで印刷, データ_指示書_訪問看護用, Is印刷オプション_見出し網掛け指定)
        ' An empty body clears m印刷処理's pending pages and tells the caller to stop further
        ' addressee copies.
        If tmp印刷List.Count = 0 Then
            m印刷処理.PrintDataListOfList.Clear()
            Return True
        End If
        arg印刷データ.Add(tmp印刷List)
        Return False

    End Function
    ''' <summary>
    ''' Loads the linked records, maps the letter's addressee kind to a form, prints the header and
    ''' then the matching body template.
    ''' </summary>
    Private Sub doPrint情報提供書(target As cデータ_提供サービス計画書_訪問看護情報提供書, ByRef arg印刷データ As List(Of List(Of c印刷_Cell)))
        データ_指示書_訪問看護用.LoadData("", $"[PK_指示書基準] = {CStr(target.FK_指示書基準)}", "")
        データ_基本情報_訪問看護用.LoadData("", $"[PK_計画基準] = {CStr(データ_指示書_訪問看護用.FK_計画基準)}", "")
        データ_基本情報_訪問看護用.利用者_氏名 = mCashManager.Get利用者情報(データ_基本情報_訪問看護用.FK_利用者).simei
        Dim tmp印刷List As New List(Of c印刷_Cell)

        Dim 帳票 As cデータ_提供サービス計画書_基本.en訪問看護帳票

        ' 学校宛 and 学校等宛 share the school form. A kind not listed leaves 帳票 at its enum default, and
        ' then no body template is chosen below.
        Select Case target.m情報提供書区分
            Case cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.市町村宛
                帳票 = cデータ_提供サービス計画書_基本.en訪問看護帳票.情報提供書_市町村
            Case cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.保健所宛
                帳票 = cデータ_提供サービス計画書_基本.en訪問看護帳票.情報提供書_保健所
            Case cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.学校宛,
                cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.学校等宛
                帳票 = cデータ_提供サービス計画書_基本.en訪問看護帳票.情報提供書_学校
            Case cデータ_提供サービス計画書_訪問看護情報提供書.en訪問看護情報提供書区分.医療機関宛
                帳票 = cデータ_提供サービス計画書_基本.en訪問看護帳票.情報提供書_医療機関
        End Select

        データ_基本情報_訪問看護用.PrintKeikakusyoHeader(printWidth,
                                                        帳票, tmp印刷List, RefTop,
                                                        target.作成日, 0, False,
                                                        Me.Dlg印刷_訪問看護.chkヘッダー印刷なし.Checked,
                                                        False, 0, False, Nothing,
                                                        Is印刷オプション_見出し網掛け指定)
        ' Municipality and health-centre letters share one body layout; school and
        ' medical-institution letters each have their own form.
        Select Case 帳票
            Case cデータ_提供サービス計画書_基本.en訪問看護帳票.情報提供書_市町村,
                cデータ_提供サービス計画書_基本.en訪問看護帳票.情報提供書_保健所
                target.PrintJohoteikyosho(データ_基本情報_訪問看護用, printWidth, tmp印刷List, RefTop, 0, データ_指示書_訪問看護用.指示書番号,
                                          Dlg印刷_訪問看護.chkヘッダー印刷なし.Checked, データ_指示書_訪問看護用, Is印刷オプション_見出し網掛け指定)
            Case cデータ_提供サービス計画書_基本.en訪問看護帳票.情報提供書_学校
                target.PrintJohoteikyosho_様式３(データ_基本情報_訪問看護用, printWidth, tmp印刷List, RefTop, 0, データ_指示書_訪問看護用.指示書番号,
                                                 Dlg印刷_訪問看護.chkヘッダー印刷なし.Checked, データ_指示書_訪問看護用, Is印刷オプション_見出し網掛け指定)
            Case cデータ_提供サービス計画書_基本.en訪問看護帳票.情報提供書_医療機関
                target.PrintJohoteikyosho_様式４(データ_基本情報_訪問看護用, printWidth, tmp印刷List, RefTop, 0, データ_指示書_訪問看護用.指示書番号,
                                                 Dlg印刷_訪問看護.chkヘッダー印刷なし.Checked, データ_指示書_訪問看護用, Is印刷オプション_見出し網掛け指定)
        End Select

        ' Appended even when the list is empty, unlike plans and reports.
        arg印刷データ.Add(tmp印刷List)

    End Sub

    '-------------------------------------------------------------------------
    '印刷データ作成（旧名 doプリントBaseData_3_指示書計画書記録_2_その他）
    '-------------------------------------------------------------------------
    Public Shared Function f_Make窓付き封筒用_住所(i都道府県 As String, i市区町村 As String, i住所 As String, ByRef oフォントサイズ As Integer) As String()
        ' Joins prefecture, city and street, then picks a wrap width and font reduction from the
        ' byte length. The ByRef font size is lowered in place, so the caller must pass the base
        ' size each time.
        Dim i住所_n_max43 As String() = Nothing
        Dim str住所 As String = i都道府県 + i市区町村 + i住所
        Dim 住所byteLength As Integer = fc.s文字関係.ByteLengthFromString(str住所)
        ' Up to 76 bytes keeps the font and wraps at 19. Example: a 90-byte address takes the next
        ' branch, with font size minus 3 and a width of 25.
        If 住所byteLength <= 76 Then
            i住所_n_max43 = fc.s文字関係.MakeSentence(str住所, 19, vbCrLf, False, False)
        ElseIf 住所byteLength <= 100 Then
            oフォントサイズ -= 3
            i住所_n_max43 = fc.s文字関係.MakeSentence(str住所, 25, vbCrLf, False, False)
        ElseIf 住所byteLength <= 148 Then
            ' 101 to 148 bytes lowers the font by 6 and widens the wrap to 37.
            oフォントサイズ -= 6
            i住所_n_max43 = fc.s文字関係.MakeSentence(str住所, 37, vbCrLf, False, False)
        Else
            '最後の手段
            oフォントサイズ -= 7
            ' Above 148 bytes the width grows with the text: byte length / 2 / 3, truncated.
            ' Example: 180 bytes gives 30.
            i住所_n_max43 = fc.s文字関係.MakeSentence(str住所, CInt(Fix(fc.s文字関係.ByteLengthFromString(str住所) / 2 / 3)), vbCrLf, False, False)
            ' The array is zero-based, so indices 3 and 4 are the fourth and fifth lines. Text
            ' from a sixth line on is dropped when the array shrinks to four entries.
            If 4 < i住所_n_max43.Length Then
                '3行目に4行目を足す
                i住所_n_max43(3) += i住所_n_max43(4)
                ReDim Preserve i住所_n_max43(3)
            End If
        End If
        ' Nothing is returned only if MakeSentence returns Nothing; each branch otherwise sets the
        ' array.
        Return i住所_n_max43
    End Function
    ''' <summary>
    ''' Builds the doctor-name header cell from an existing cell.
    ''' </summary>
    Public Shared Function s_Setヘッダー_主治医Cell(pdList As List(Of c印刷_Cell), i元となる印刷Cell As c印刷_Cell, i主治医名 As String) As c印刷_Cell
        ' Full-width spaces (U+3000) become half-width ones before the privacy setting for plans
        ' and assessments is applied through ConvertSecretString.
        i主治医名 = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等,
                                            Replace(i主治医名, ChrW(&H3000), " ", 1, -1, vbBinaryCompare), 0)
        ' The honorific is added after masking, so it still shows when the name itself is
        ' suppressed.
        i主治医名 = m印刷処理.append敬称_様など(i主治医名, "", True)
        Dim Cell_主治医名 As c印刷_Cell = c印刷_Cell.f_create枠内印刷_氏名など_1行固定(pdList,
                  i元となる印刷Cell, i主治医名, 0, 4, 0, 0, 0)
        Return Cell_主治医名
    End Function

    Public Shared Sub s_Print右上のヘッダー情報_作成者(iCell_作成者名プレフィックス As c印刷_Cell, pdList As List(Of c印刷_Cell), i氏名 As String)
        ' The author's name starts 120 units right of the prefix cell's left edge; 390 is passed
        ' as the name cell's size argument.
        Dim tmp氏名int As Integer = iCell_作成者名プレフィックス.left + 120
        c印刷_Cell.f_create枠内印刷_氏名など_1行固定(pdList, iCell_作成者名プレフィックス, i氏名, 0, 0, 0, tmp氏名int, 390)
    End Sub
End Class
