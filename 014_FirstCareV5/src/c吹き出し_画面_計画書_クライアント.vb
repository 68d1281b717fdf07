' Drives the dialog for entering one weekly service-plan row. The constructor builds the form,
' works on a copy of the caller's row, and wraps that copy in the shared data object. 初期表示処理 fills
' the controls from that row while screen events are suppressed. Every later radio, name or time
' change runs InvokeScreen2Data. That method validates the input, enables OK, and writes the
' values into every schedule row. It then adds or removes rows so that there is one row per
' selected weekday. The flag mIs画面イベント抑止中 starts True and gates all of this, so no handler does
' work until the initial display has finished.
Imports FCLib

Public Class c吹き出し_画面_計画書_クライアント
    Inherits c吹き出し_画面_計画書_共通

    Public WithEvents クライアントForm As f吹き出し_計画書_共通
    Public mData As c吹き出し_データ_計画書_共通

    ''' <summary>
    ''' Starts True so that change events fired while the form is being filled are ignored; 初期表示処理
    ''' clears it at the end.
    ''' </summary>
    Private mIs画面イベント抑止中 As Boolean = True

    ''' <summary>
    ''' Runs in this order: create the form, lay out the radios, wire the handlers, then copy the
    ''' row and wrap it in mData. The handlers do nothing until 初期表示処理 clears the suppression flag.
    ''' </summary>
    Public Sub New(ByRef iスケジュールデータ As c週間DB_計画書, ByRef riyosyaInf As c請求_利用者情報)
        Dim Itemlist As List(Of cItemData)

        ' Builds a one-line description of the incoming row for the entry log; it stays empty when
        ' no row is passed.
        Dim wDbg As String = ""
        If iスケジュールデータ IsNot Nothing Then
            wDbg = String.Format("種類={0} 曜日={1} {2} - {3} 名称={4}", _
                              iスケジュールデータ.対象_サービス種類, _
                              iスケジュールデータ.対象_曜日, _
                              fc.d日付関係.H時M分(iスケジュールデータ.サービス開始日時), _
                              fc.d日付関係.H時M分(iスケジュールデータ.サービス終了日時), _
                              iスケジュールデータ.対象_サービス事業所名)
        End If
        Debug週間計画書Log("週間計画書 サービスダイアログ Enter　▽▽▽▽▽▽▽▽▽▽▽" & wDbg)

        クライアントForm = New f吹き出し_計画書_共通
        ' Keeps the form that was current before, then makes this dialog's form the current one.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm
        ' Lays the small-multifunction radios out in one row starting at the visiting radio's
        ' original Left. The nursing radio is shown and placed second only in the
        ' composite-service version.
        If Is小規模多機能版_認証済み Then
            '訪問関連の 訪問 通い 宿泊 看護 位置の再調整
            Dim Wleft As Integer = クライアントForm.Rdo訪問.Left
            Dim WArray() As RadioButton = New RadioButton() {クライアントForm.Rdo訪問, _
                                                    クライアントForm.Rdo通い, _
                                                    クライアントForm.Rdo宿泊}
            クライアントForm.Rdo看護.Visible = fc_.Is複合型サービス版_認証済み
            If fc_.Is複合型サービス版_認証済み Then
                WArray = New RadioButton() {クライアントForm.Rdo訪問, _
                                            クライアントForm.Rdo看護, _
                                            クライアントForm.Rdo通い, _
                                            クライアントForm.Rdo宿泊}
                クライアントForm.Rdo訪問.Text = "訪問介護"
            End If

            Dim rdo As RadioButton
            ' Each button goes 2 pixels after the previous one's right edge, e.g. Left 10 and
            ' Width 60 put the next button at 72.
            For Each rdo In WArray
                rdo.Left = Wleft
                Wleft += rdo.Width + 2
            Next
        End If

        AddHandler_Sub()

        ' The dialog edits a clone, not the caller's row; the update key is copied explicitly
        ' after the clone.
        Dim a旧スケジュール As New c週間DB_計画書
        a旧スケジュール.Clone(iスケジュールデータ)
        a旧スケジュール.更新キー = iスケジュールデータ.更新キー
        Itemlist = MyBase.CreateControlList
        mData = New c吹き出し_データ_計画書_共通(Itemlist, riyosyaInf, a旧スケジュール)
    End Sub

    ''' <summary>
    ''' These overrides hand the base class the concrete controls of this form, so the shared dialog
    ''' logic works on them.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_base背景() As System.Windows.Forms.PictureBox
        Get
            Return クライアントForm.base背景
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_picタイトル() As Windows.Forms.PictureBox
        Get
            Return クライアントForm.picタイトル
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lblサービス種類タイトル() As System.Windows.Forms.Label
        Get
            Return クライアントForm.lblサービス種類タイトル
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_text開始時間() As MyTime
        Get
            Return クライアントForm.time開始時間
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_text終了時間() As MyTime
        Get
            Return クライアントForm.time終了時間
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl時間間隔() As System.Windows.Forms.Label
        Get
            Return クライアントForm.lblDuration
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lblMsg() As System.Windows.Forms.Label
        Get
            Return クライアントForm.lblMsg
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_OK_ボタン() As System.Windows.Forms.Button
        Get
            Return クライアントForm.btnOK
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_Cancel_ボタン() As System.Windows.Forms.Button
        Get
            Return クライアントForm.btnCancel
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_削除_ボタン() As System.Windows.Forms.Button
        Get
            Return クライアントForm.btn削除
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_radioサービス区分_身体() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radioサービス区分_身体
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_radioサービス区分_乗降() As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radioサービス区分_乗降
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_hist保険外サービス_名称() As MyHistoryCombo
        Get
            Return クライアントForm.hist保険外サービス_名称
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl保険外サービス_名称() As System.Windows.Forms.Label
        Get
            Return クライアントForm.Label1
        End Get
    End Property

    ''' <summary>
    ''' The argument is a position in the schedule list, not a weekday number; it returns that row's
    ''' weekday text.
    ''' </summary>
    Default Public Overrides ReadOnly Property 週間データ用_曜日(n曜日 As Integer) As String
        Get
            Return Me.mData.スケジュールデータ(n曜日).対象_曜日
        End Get
    End Property


    ''' <summary>
    ''' Ignores the dates and the office passed in and returns the rows this dialog has already
    ''' built.
    ''' </summary>
    Public Overrides Function Createサービス種類別スケジュール(サービス開始日時 As Date, サービス終了日時 As Date, jjV2 As cCashJigyosyo) As List(Of c週間DB_計画書)
        Return mData.スケジュールデータ
    End Function

    ''' <summary>
    ''' Initialises the controls and sets the prompt, then runs the initial display, which ends with
    ''' the first validation.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        With クライアントForm
            Me.InitContorols()
            Me.InitControls_週間()
            .lblMsg.Text = "保険外サービスを指定してください。"
        End With
        Me.初期表示処理()
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function

    ''' <summary>
    ''' クライアントフォームを返すだけです。
    ''' </summary>
    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function

    ''' <summary>
    ''' Always accepts; validation is done in InvokeScreen2Data by enabling or disabling the OK
    ''' button.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Fills the controls from the first schedule row while events are still suppressed. It then
    ''' clears the flag and validates once, so the OK state matches what is on screen.
    ''' </summary>
    Public Sub 初期表示処理()
        With クライアントForm
            Debug週間計画書Log("週間計画書 サービスダイアログ (初期表示処理) Enter　▽▽▽▽▽▽▽▽▽▽▽")
            Me.初期表示_共通()
            Dim dJigyosyo As c週間DB_計画書 = mData.スケジュールデータ(0)

            ' The service type's first two characters are the type code; for example "99.ABC"
            ' gives "99".
            Dim sSS_Type As String = Mid(dJigyosyo.対象_サービス種類, 1, 2)

            '種類による ラベル名制御
            '----------------------------------------
            .lblサービス種類タイトル.Text = c請求_基本.Getサービス種類名称(sSS_Type, en.Getサービス種類名称_オプション.番号なし, False) + "サービス"
            .picタイトル.BackColor = PropIni_.SS_FaceColor(sSS_Type)

            ' Only type 11 uses the visiting-care division group; its radios follow the first
            ' character of the stored division, "1" or "2".
            If sSS_Type <> "11" Then
                .grp訪問介護.Visible = False
            Else
                .radioサービス区分_身体.Checked = "1" = Mid(dJigyosyo.対象_11_介護内容区分, 1, 1)
                .radioサービス区分_乗降.Checked = "2" = Mid(dJigyosyo.対象_11_介護内容区分, 1, 1)
            End If

            If Is小規模多機能版_認証済み Then
                ' Types 73, 75 and 77 show the small-multifunction group in the visiting group's
                ' place. Overnight stay hides the provided-time panel.
                If sSS_Type = "73" Or sSS_Type = "75" OrElse "77" = sSS_Type Then
                    .grp小規模多機能.Location = .grp訪問介護.Location
                    .grp小規模多機能.Visible = True
                    .Rdo通い.Checked = en.小規模多機能サービス種別.通所 = c共通_各サービス.小規模多機能.Cast小規模多機能サービス種別(dJigyosyo.対象_7X_小規模多機能_サービス種別)
                    .Rdo訪問.Checked = en.小規模多機能サービス種別.訪問 = c共通_各サービス.小規模多機能.Cast小規模多機能サービス種別(dJigyosyo.対象_7X_小規模多機能_サービス種別)
                    .Rdo宿泊.Checked = en.小規模多機能サービス種別.宿泊 = c共通_各サービス.小規模多機能.Cast小規模多機能サービス種別(dJigyosyo.対象_7X_小規模多機能_サービス種別)
                    .Rdo看護.Checked = en.小規模多機能サービス種別.複合型サービス_訪問看護 = c共通_各サービス.小規模多機能.Cast小規模多機能サービス種別(dJigyosyo.対象_7X_小規模多機能_サービス種別)
                    .zBase提供時間.Visible = Not .Rdo宿泊.Checked
                Else
                    .grp小規模多機能.Visible = False
                End If
            End If

            ' For insured types the name box holds the service office name, and its group is shown
            ' only in the debug mode. For type 99 the box holds the uninsured service name.
            If "99" <> sSS_Type Then
                If FCLib.PropIni.IsDebug_週間プランから週間計画 Then
                    .grp保険外サービス.Visible = True
                    With .hist保険外サービス_名称
                        ._Myデータ読込み("週間サービス計画書_サービス事業所名")
                        ._MyMax漢字文字数 = 50
                        ._Myデータ取得または設定 = dJigyosyo.対象_サービス事業所名
                    End With
                    .Label1.Text = "サービス事業所名"
                Else
                    .grp保険外サービス.Visible = False
                    .hist保険外サービス_名称._Myデータ取得または設定 = dJigyosyo.対象_サービス事業所名
                End If
            Else
                '保険外サービスです。
                '種類以降が保険外サービス名称です。
                .grp保険外サービス.Visible = True
                ' Type 99 rows store "99." followed by the name, so everything from the fourth
                ' character on is the name; "99.ABC" gives "ABC".
                .hist保険外サービス_名称._Myデータ取得または設定 = Mid(dJigyosyo.対象_サービス種類, 4)
            End If

            make種類別サービス事業所List(sSS_Type)

            ' Clearing the flag here lets the following validation run and lets later user edits
            ' reach InvokeScreen2Data.
            mIs画面イベント抑止中 = False
            InvokeScreen2Data()
        End With
        Debug週間計画書Log("週間計画書 サービスダイアログ (初期表示処理) Exit　△△△△△△△△△△△" + Make週間計画書ログInf())
    End Sub

    ''' <summary>
    ''' Fills the name box's pick list with the name, for the given type, of each cached office that
    ''' handles that type. Type 99 gets no list.
    ''' </summary>
    Private Sub make種類別サービス事業所List(ByVal syurui As String)
        syurui = Mid(syurui, 1, 2)
        If "99" = syurui Then
        Else
            Debug週間計画書Log("週間計画書 サービスダイアログ (make種類別サービス事業所)　Enter")
            ' Starts empty with UBound -1, so each ReDim Preserve grows the array by one slot and
            ' the name goes into the new last slot.
            Dim WList() As String = {}
            For Each j As cCashJigyosyo In mCashManager.mJigyosyoJoho_V2
                If j Is Nothing Then Continue For
                If j.GetTantoService(syurui) Then
                    ReDim Preserve WList(UBound(WList) + 1)
                    WList(UBound(WList)) = j.GetKobetuMeisyo(syurui)
                End If
            Next
            クライアントForm.hist保険外サービス_名称._Myデータリスト作成(WList)
            ' With the composite version, an empty name of type 77 gets the 77 office name.
            ' Otherwise only 73 and 75 get the 73 office name. Nothing is filled when no own
            ' office is listed.
            If Is小規模多機能版_認証済み Then
                If fc_.Is複合型サービス版_認証済み AndAlso syurui = "77" Then
                    If クライアントForm.hist保険外サービス_名称._Myデータ取得または設定 = "" Then
                        If "" <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(77) Then
                            Dim sjV2 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(77))
                            クライアントForm.hist保険外サービス_名称._Myデータ取得または設定 = sjV2.GetKobetuMeisyo(77)
                        End If
                    End If
                Else
                    If syurui = "73" OrElse syurui = "75" Then
                        If クライアントForm.hist保険外サービス_名称._Myデータ取得または設定 = "" Then
                            If "" <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(73) Then
                                Dim sjV2 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(73))
                                クライアントForm.hist保険外サービス_名称._Myデータ取得または設定 = sjV2.GetKobetuMeisyo(73)
                            End If
                        End If
                    End If
                End If
            End If
            Debug週間計画書Log("週間計画書 サービスダイアログ (make種類別サービス事業所)　Exit")
        End If
    End Sub

    ''' <summary>
    ''' Reads the screen, decides whether OK is enabled and what message to show, and only when OK
    ''' is enabled copies the values into the schedule rows. It does nothing while events are
    ''' suppressed.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        If mIs画面イベント抑止中 Then Return True

        Debug週間計画書Log("週間計画書 サービスダイアログ (Screen2Data)　Enter")
        Call MyBase.InvokeScreen2Data()
        With クライアントForm
            ' Only the two visiting-care radios set the division text; with neither checked it
            ' stays empty.
            Dim s11 As String = ""
            If .radioサービス区分_身体.Checked Then s11 = "1.身体・生活"
            If .radioサービス区分_乗降.Checked Then s11 = "2.通院乗降"
            Dim dJigyosyo As c週間DB_計画書 = mData.mOrg週間スケジュール

            ' The type comes from the template row, not from the screen.
            Dim s種類 As Integer = fc.ToInt(dJigyosyo.対象_サービス種類)
            Dim s小規模多機能 As String = ""
            ' In the small-multifunction types the chosen radio becomes the stored service-kind
            ' name. The time panel is shown for every choice except overnight stay.
            If (Is小規模多機能版_認証済み AndAlso (s種類 = 73 Or s種類 = 75)) _
            OrElse (fc_.Is複合型サービス版_認証済み AndAlso 77 = s種類) Then
                If .Rdo通い.Checked Then s小規模多機能 = c共通_各サービス.小規模多機能.Get小規模多機能サービス名(en.小規模多機能サービス種別.通所)
                If .Rdo訪問.Checked Then s小規模多機能 = c共通_各サービス.小規模多機能.Get小規模多機能サービス名(en.小規模多機能サービス種別.訪問)
                If .Rdo宿泊.Checked Then s小規模多機能 = c共通_各サービス.小規模多機能.Get小規模多機能サービス名(en.小規模多機能サービス種別.宿泊)
                If .Rdo看護.Checked Then s小規模多機能 = c共通_各サービス.小規模多機能.Get小規模多機能サービス名(en.小規模多機能サービス種別.複合型サービス_訪問看護)
                ' This holds the panel's visibility before the update. Only a change from hidden
                ' to shown clears both times, so stale times from before the overnight choice are
                ' not kept.
                Dim Is前回宿泊 As Boolean = .zBase提供時間.Visible
                .zBase提供時間.Visible = Not .Rdo宿泊.Checked
                If Is前回宿泊 Then
                Else
                    If .zBase提供時間.Visible Then
                        '画面イベント抑止開始
                        mIs画面イベント抑止中 = True
                        .time開始時間.Text = ""
                        .time終了時間.Text = ""
                        '画面イベント抑止終了
                        mIs画面イベント抑止中 = False
                    End If
                End If
            End If

            Dim sサービス事業所名 As String = .hist保険外サービス_名称._Myデータ取得または設定

            ' Times are placed on a fixed date so that only hour and minute matter when comparing
            ' them.
            Dim d開始時間 As Date = Nothing '11:55
            Dim d終了時間 As Date = Nothing '25:50
            If DateJpModule.IsDate(.time開始時間.Text) Then
                d開始時間 = DateJp.CDate("2099-01-01 " + fc.d日付関係.時間HM(DateJp.CDate(.time開始時間.Text)))
            End If
            If .time終了時間.Visible Then
                If DateJpModule.IsDate(.time終了時間.Text) Then
                    d終了時間 = DateJp.CDate("2099-01-01 " + fc.d日付関係.時間HM(DateJp.CDate(.time終了時間.Text)))
                    ' An end text that sorts before the start text is taken as the next day. For
                    ' example 22:00 to 01:30 becomes 2099-01-02 01:30, a span of 210 minutes.
                    If .time終了時間.Text < .time開始時間.Text Then d終了時間 = DateAdd(DateInterval.Hour, 24, d終了時間)
                End If
            End If

            ' For hospital ride assistance the end is always start plus 30 minutes, e.g. 10:00
            ' gives 10:30, whatever was typed.
            If 11 = s種類 Then
                If .radioサービス区分_乗降.Checked Then
                    If Not mAdo.isNullDate(d開始時間) Then
                        d終了時間 = DateAdd(DateInterval.Minute, 30, d開始時間)
                    End If
                End If
            End If

            .lblMsg.Text = ""
            .btnOK.Enabled = False
            ' A hidden time panel (overnight stay) means the whole day, 0:00 to 23:59:59, and
            ' needs no further time check.
            If .zBase提供時間.Visible = False Then
                d開始時間 = DateJp.CDate("2099-01-01 0:00")
                d終了時間 = DateJp.CDate("2099-01-01 23:59:59")
                .btnOK.Enabled = True
            Else
                ' A missing start is reported before a missing end.
                If mAdo.isNullDate(d開始時間) OrElse mAdo.isNullDate(d終了時間) Then
                    If mAdo.isNullDate(d開始時間) Then
                        .lblMsg.Text = "開始時間を入力してください。"
                    Else
                        .lblMsg.Text = "終了時間を入力してください。"
                    End If
                Else
                    ' Equal times are rejected except when the division text converts to 2.
                    If 2 <> fc.ToInt(s11) AndAlso d開始時間 = d終了時間 Then
                        .lblMsg.Text = "開始時間と終了時間が同じ時間です。"
                    Else
                        ' Minimum spans are 120 minutes for types 15, 72, 74 and 78, and 60
                        ' minutes for 16. For example type 15 from 9:00 to 10:30 is 90 minutes and
                        ' is rejected. Type 99 needs a name, and type 11 needs a division.
                        Dim d差 As Long = DateDiff(DateInterval.Minute, d開始時間, d終了時間)
                        If s種類 = 15 Then
                            If 120 > d差 Then
                                .lblMsg.Text = "通所介護は２時間以上です。"
                            Else
                                .btnOK.Enabled = True
                            End If
                        ElseIf s種類 = 16 Then
                            If 60 > d差 Then
                                .lblMsg.Text = "通所リハは１時間以上です。"
                            Else
                                .btnOK.Enabled = True
                            End If
                        ElseIf s種類 = 72 OrElse s種類 = 74 Then
                            If 120 > d差 Then
                                .lblMsg.Text = "認知症対応型通所介護は２時間以上です。"
                            Else
                                .btnOK.Enabled = True
                            End If
                        ElseIf s種類 = 99 Then
                            If "" = sサービス事業所名 Then
                                .lblMsg.Text = "保険外サービス名称を入力してください。"
                            Else
                                .btnOK.Enabled = True
                            End If
                        ElseIf s種類 = 78 Then
                            If 120 > d差 Then
                                .lblMsg.Text = "地域密着型通所介護は２時間以上です。"
                            Else
                                .btnOK.Enabled = True
                            End If
                        Else
                            If 11 = s種類 AndAlso "" = s11 Then
                                .lblMsg.Text = "訪問介護の区分を選択してください。"
                            Else
                                .btnOK.Enabled = True
                            End If
                        End If
                    End If
                End If
            End If

            ' At least one weekday button must be selected. Without one, OK is disabled and this
            ' message replaces any earlier one.
            Dim bWeekChecked As Boolean = False
            '曜日チェックボックスチェック
            For n曜日 As Integer = 1 To 7
                If Me.画面_曜日ボタン(n曜日)._MyIs選択状態 Then
                    bWeekChecked = True
                    Exit For
                End If
            Next
            If Not bWeekChecked Then
                .lblMsg.Text = "曜日を選択してください。"
                .btnOK.Enabled = False
            End If

            ' Every row in the list gets the same division, times, kind and name. For type 99 the
            ' name is kept inside the service type, and only when it is not empty.
            If .btnOK.Enabled = True Then
                For Each w As c週間DB_計画書 In Me.mData.スケジュールデータ()
                    With w
                        .対象_11_介護内容区分 = s11
                        .サービス開始日時 = d開始時間
                        .サービス終了日時 = d終了時間
                        If (Is小規模多機能版_認証済み AndAlso (s種類 = 73 Or s種類 = 75)) Then
                            .対象_7X_小規模多機能_サービス種別 = s小規模多機能
                        End If
                        If (fc_.Is複合型サービス版_認証済み AndAlso 77 = s種類) Then
                            .対象_7X_小規模多機能_サービス種別 = s小規模多機能
                        End If
                        If 99 = s種類 Then
                            If Not "" = sサービス事業所名 Then
                                .対象_サービス種類 = "99." & sサービス事業所名
                            End If
                        Else
                            .対象_サービス事業所名 = sサービス事業所名
                        End If
                    End With
                Next

                ' Brings the rows in line with the weekday buttons. A row belongs to a day when
                ' the first character of its weekday text equals the button's text, e.g. "月曜日"
                ' matches "月".
                For n曜日 As Integer = 1 To 7
                    Dim Org週間スケジュール As c週間DB_計画書 = Nothing
                    If Me.画面_曜日ボタン(n曜日)._MyIs選択状態 Then
                        For Each s週間 As c週間DB_計画書 In mData.スケジュールデータ
                            ' A row with an empty weekday is a placeholder, such as the first row
                            ' before any day is set. It is reused before a new row is added.
                            If "" = s週間.対象_曜日 Then
                                Org週間スケジュール = s週間
                                Exit For
                            End If
                        Next
                        Dim s指定曜日の時間がある As Boolean = False
                        For Each s週間 As c週間DB_計画書 In mData.スケジュールデータ
                            If Me.画面_曜日ボタン(n曜日)._My文字列 = Mid(s週間.対象_曜日, 1, 1) Then
                                s指定曜日の時間がある = True
                                Exit For
                            End If
                        Next
                        ' A selected day with no row gets a clone of the template with the day
                        ' name set. The template holds the values written above only while it is
                        ' still in the list.
                        If Not s指定曜日の時間がある Then
                            'とりあえず今の時間を登録します。
                            If Org週間スケジュール IsNot Nothing Then
                                Org週間スケジュール.Clone(mData.mOrg週間スケジュール)
                                Org週間スケジュール.対象_曜日 = Me.画面_曜日ボタン(n曜日)._My文字列 & "曜日"
                            Else
                                Dim s週間DB = New c週間DB_計画書
                                s週間DB.Clone(mData.mOrg週間スケジュール)
                                s週間DB.対象_曜日 = Me.画面_曜日ボタン(n曜日)._My文字列 & "曜日"
                                mData.スケジュールデータ.Add(s週間DB)
                            End If
                        End If
                    Else
                        ' An unselected day loses its first matching row.
                        For Each s週間 As c週間DB_計画書 In mData.スケジュールデータ
                            If Me.画面_曜日ボタン(n曜日)._My文字列 = Mid(s週間.対象_曜日, 1, 1) Then
                                ' The loop is left right after Remove, because continuing a For
                                ' Each over a list that has just changed throws.
                                mData.スケジュールデータ.Remove(s週間)
                                Exit For
                            End If
                        Next
                    End If
                Next
            End If
        End With
        '終了処理
        Debug週間計画書Log("週間計画書 サービスダイアログ (Screen2Data)　Exit OK:" & 画面_OK_ボタン.Enabled.ToString())
        Return True
    End Function

    ''' <summary>
    ''' Handler for the radios and the name box; after the suppression check it revalidates and logs
    ''' the result.
    ''' </summary>
    Private Sub クライアントForm_Value_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If mIs画面イベント抑止中 Then Return

        Debug週間計画書Log("週間計画書 サービスダイアログ ValueChanged " & Me.ctlInf(sender))
        InvokeScreen2Data()
        Debug週間計画書Log("週間計画書 サービスダイアログ ValueChanged <Exit> " & Make週間計画書ログInf())
    End Sub

    ''' <summary>
    ''' Describes the sending control and its current value for the log. For a combo box it shows
    ''' the selected item's internal key, or NS when nothing is selected.
    ''' </summary>
    Private ReadOnly Property ctlInf(ByVal sender As Object) As String
        Get
            Dim WCTL As Control = sender
            If TypeOf WCTL Is MyTime Then
                Return WCTL.Name & " <MyTime> 値[" & CType(WCTL, MyTime).Text & "]"
            ElseIf TypeOf WCTL Is RadioButton Then
                Return WCTL.Name & " <RadioButton> 値[" & CType(WCTL, RadioButton).Checked.ToString & "]"
            ElseIf TypeOf WCTL Is ComboBox Then
                Dim d As FCLib.cComboData = CType(WCTL, ComboBox).SelectedItem
                Dim s As String = " <MyHistCombo> 値["
                If d Is Nothing Then
                    s += "NS"
                Else
                    s += d.内部キー
                End If
                Return WCTL.Name & s & "]"
            Else
                Return WCTL.Name & "?不明なコントロール " + sender.ToString
            End If
        End Get
    End Property

    ''' <summary>
    ''' The start and end time boxes are not wired here; their changes arrive through the overridden
    ''' time handler below.
    ''' </summary>
    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.radioサービス区分_身体.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radioサービス区分_乗降.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.Rdo訪問.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.Rdo通い.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.Rdo宿泊.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.Rdo看護.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.hist保険外サービス_名称._MyTextChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.Shown, AddressOf クライアントForm_Form表示完了
    End Sub

    Private Sub クライアントForm_Form表示完了(sender As Object, e As EventArgs)
        Debug週間計画書Log("週間計画書 サービスダイアログ フォーム表示完了<FormShown)")
    End Sub

    ''' <summary>
    ''' The base handler runs before the suppression check, so it runs even while events are
    ''' suppressed. Only the revalidation here is skipped.
    ''' </summary>
    Public Overrides Sub クライアントForm_XX_時間_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Debug週間計画書Log("週間計画書 サービスダイアログ 時間Text Changed 値[" & CType(sender, TextBox).Text & "]")
        Call MyBase.クライアントForm_XX_時間_TextChanged(sender, e)
        If mIs画面イベント抑止中 Then Return

        InvokeScreen2Data()
        Debug週間計画書Log("週間計画書 サービスダイアログ 時間Text <Exit> " & Make週間計画書ログInf())
    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        'cクライアントの仮想イベントです。
    End Sub

    ''' <summary>
    ''' Left empty, so a click in the category list changes nothing in this dialog.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Key As String)
    End Sub
End Class
