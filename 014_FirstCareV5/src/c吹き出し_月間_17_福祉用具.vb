' Drives the balloon editor for one monthly welfare-equipment rental schedule entry. It builds the
' form, maps its controls onto the base screen's abstract properties, and recalculates the entry
' whenever an input changes. Control events flow through クライアントForm_Value_Changed or the
' product-name handler into InvokeScreen2Data, which copies the screen into mData.スケジュールデータ,
' validates it, and then either shows an error or has the base class rebuild the record and its
' units. Every handler shares the flag mIsScreen2Dataの処理中 to block re-entry while code edits
' controls itself. The flag starts True, so nothing recalculates until 初期表示処理 finishes its setup.
Imports FCLib

Public Class c吹き出し_月間_17_福祉用具
    Inherits c吹き出し_画面_共通
    Public WithEvents クライアントForm As f吹き出し_17_福祉用具
    Public mData As c吹き出し_データ_共通
    ''' <summary>
    ''' Care level for each day of the month, indexed 1 to 31. Slot 0 is never filled. The
    ''' constructor copies it from the user's insurance card, and Createサービス種類別スケジュール reads it.
    ''' </summary>
    Private m要介護度リスト(31) As String
    ''' <summary>
    ''' Service-ticket flags for each day, indexed 1 to 31. All stay False when the caller passes
    ''' Nothing. The array is handed to 初期表示_共通 during initial display.
    ''' </summary>
    Private m提供票日付リスト() As Boolean
    ''' <summary>
    ''' Re-entry guard shared by every event handler here. It starts True so that events raised
    ''' while the form is being built and filled are ignored.
    ''' </summary>
    Private mIsScreen2Dataの処理中 As Boolean = True


    ''' <summary>
    ''' The rental screen needs no start or end time, so the date lists and the care-level list are
    ''' the only per-day state it keeps.
    ''' </summary>
    Public Sub New(ByRef iスケジュールデータ As c月間スケジュール17_福祉用具, _
                   ByRef riyosyaInf As c請求_利用者情報, _
                   ByRef i提供票_日付リスト() As Boolean, _
                   ByVal i中山間地域事業所リスト As List(Of String), _
                   ByVal i中山間地域利用者リスト As List(Of String), _
                   ByVal iスケジュール内全事業所リスト As List(Of String))
        Dim i_d As Integer
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2) 'ここでセットしないと、ダメ。ここで吹き出しを見る　2012.9.28
        クライアントForm = New f吹き出し_17_福祉用具
        ' The form that was current until now is kept in Run.SaveクライアントForm before this form
        ' replaces it in Run.クライアントForm.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm
        ' Handlers are wired before mData exists. Any event raised in the meantime returns at once
        ' because the guard flag is still True.
        AddHandler_Sub()
        mData = New c吹き出し_データ_共通(MyBase.CreateControlList, _
                                 riyosyaInf, _
                                 iスケジュールデータ, _
                                 Nothing _
                                 )
        チェック用中山間地域事業所リスト = i中山間地域事業所リスト
        チェック用中山間地域利用者リスト = i中山間地域利用者リスト
        チェック用スケジュール内全事業所リスト = iスケジュール内全事業所リスト

        ReDim m提供票日付リスト(31)

        ' When the list is Nothing, the calendar keeps its default Enabled state and every ticket
        ' flag stays False.
        If i提供票_日付リスト IsNot Nothing Then
            クライアントForm.dateカレンダー.Enabled = True
            For i_d = 1 To 31
                m提供票日付リスト(i_d) = i提供票_日付リスト(i_d)
            Next i_d
        End If
        For i_d = 1 To 31
            m要介護度リスト(i_d) = riyosyaInf.保険証情報.要介護リスト(i_d)
        Next i_d
        ' Unless the debug setting shows the extra-info tab, the rental-master panel is moved up
        ' by 27 pixels.
        If PropIni.IsDebug_その他情報タブ表示 = True Then
            '  ここでは何もしない
        Else
            クライアントForm.base福祉用具貸与マスター用.Top = クライアントForm.base福祉用具貸与マスター用.Top - 27
        End If
    End Sub

    Public Overrides ReadOnly Property 画面_base背景() As PictureBox
        Get
            Return クライアントForm.base背景
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_picタイトル() As PictureBox
        Get
            Return クライアントForm.picタイトル
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lblサービス種類タイトル() As Label
        Get
            Return クライアントForm.lblサービス種類タイトル
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_dateカレンダー() As MyCalendar
        Get
            Return クライアントForm.dateカレンダー
        End Get
    End Property
    ''' <summary>
    ''' Rental entries carry no times, so both time properties give the base class Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_text開始時間() As MyTime
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_text終了時間() As MyTime
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl開始日() As My3Dパネル
        Get
            Return クライアントForm.lbl開始日
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl終了日() As My3Dパネル
        Get
            Return クライアントForm.lbl終了日
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl時間間隔() As Label
        Get
            Return クライアントForm.lblDuration
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lblMsg() As Label
        Get
            Return クライアントForm.lblMsg
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl単位数() As Label
        Get
            Return クライアントForm.lbl単位数
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl事業所名称() As Label
        Get
            Return クライアントForm.lbl事業所名称
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_OK_ボタン() As Button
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

    Public Overrides ReadOnly Property 画面_ツールチップ() As System.Windows.Forms.ToolTip
        Get
            Return クライアントForm.ToolTip1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_事業所提供地域() As System.Windows.Forms.Panel
        Get
            Return クライアントForm.Panel2
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_中山間地域事業所() As Windows.Forms.CheckBox
        Get
            Return クライアントForm.CheckBox1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_中山間地域利用者() As Windows.Forms.CheckBox
        Get
            Return クライアントForm.CheckBox4
        End Get
    End Property

    ''' <summary>
    ''' A monthly entry has no weekday, so an empty string is returned.
    ''' </summary>
    Public Overrides ReadOnly Property 週間データ用_曜日() As String
        Get
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Builds a fresh rental record for one service period. It copies type, keys, price, shipping,
    ''' product and registration codes and the mountain-area flags from the current schedule data,
    ''' and takes the care level for the start date.
    ''' </summary>
    Public Overrides Function Createサービス種類別スケジュール(ByVal サービス開始日時 As Date, ByVal サービス終了日時 As Date, jjV2 As cCashJigyosyo) As c請求_基本
        Dim wData As c月間スケジュール17_福祉用具 = Nothing
        Dim wスケジュールデータ As c月間スケジュール17_福祉用具
        Dim w要介護度 As String

        wスケジュールデータ = mData.スケジュールデータ
        ' The day value from 日付D_Int indexes the 0 to 31 array. For a start on the 12th, the entry
        ' at index 12 is used.
        w要介護度 = m要介護度リスト(FC.d日付関係.日付D_Int(サービス開始日時))
        wData = New c月間スケジュール17_福祉用具(FC.ToInt(wスケジュールデータ.サービス種類, False), _
                                                 True, _
                                                 wスケジュールデータ.更新キー, _
                                                 jjV2, _
                                                 mData.請求_利用者情報.公費リスト, _
                                                 サービス開始日時, _
                                                 サービス終了日時, _
                                                 w要介護度, _
                                                 wスケジュールデータ.サービスコード, _
                                                 wスケジュールデータ._s貸与品の種類, _
                                                 wスケジュールデータ._s貸与品の価格, _
                                                 wスケジュールデータ._s運搬費, _
                                                 wスケジュールデータ._s商品コード, _
                                                 wスケジュールデータ._s連番, wスケジュールデータ.Is中山間地域_事業所加算, _
                                                 wスケジュールデータ.Is中山間地域_利用者加算, _
                                                 wスケジュールデータ._s登録コード, _
                                                 False _
                                                 )
        Return wData
    End Function

    ''' <summary>
    ''' Controls are initialised and the rental-type list filled before 初期表示処理 runs, because that
    ''' method selects from this list.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        With クライアントForm
            InitContorols()

            .dateカレンダー.Visible = True

            MakeCombo貸与品の種類(クライアントForm.cmb貸与品の種類, False)

        End With
        初期表示処理()
    End Sub

    ''' <summary>
    ''' Fills a combo with the 13 rental types, keyed 1001 to 1013. It is Shared so any screen can
    ''' build the same list.
    ''' </summary>
    Public Shared Sub MakeCombo貸与品の種類(ByVal combo As ComboBox, ByVal is予防 As Boolean)
        Dim I_s As String
        With combo
            .Items.Clear()
            ' With is予防 True, the first item reads "1.予防車いす"; otherwise it reads "1.車いす". The keys
            ' are the same either way.
            I_s = IIf(is予防 = True, "予防", "")
            .Items.Add(New cComboData("1." & I_s & "車いす", "1001"))
            .Items.Add(New cComboData("2." & I_s & "車いす付属品", "1002"))
            .Items.Add(New cComboData("3." & I_s & "特殊寝台", "1003"))
            .Items.Add(New cComboData("4." & I_s & "特殊寝台付属品", "1004"))
            .Items.Add(New cComboData("5." & I_s & "床ずれ防止用具", "1005"))
            .Items.Add(New cComboData("6." & I_s & "体位変換器", "1006"))
            .Items.Add(New cComboData("7." & I_s & "手すり", "1007"))
            .Items.Add(New cComboData("8." & I_s & "スロープ", "1008"))
            .Items.Add(New cComboData("9." & I_s & "歩行器", "1009"))
            .Items.Add(New cComboData("10." & I_s & "歩行補助つえ", "1010"))
            .Items.Add(New cComboData("11." & I_s & "徘徊感知機器", "1011"))
            .Items.Add(New cComboData("12." & I_s & "移動用リフト", "1012"))
            .Items.Add(New cComboData("13." & I_s & "自動排泄処理装置", "1013"))
        End With
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function
    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function

    ''' <summary>
    ''' Always accepts. This screen's checks live in InvokeScreen2Data, which writes any problem
    ''' into ErrMsg.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Loads the saved entry into the controls, then runs the first real recalculation and
    ''' refreshes the office list.
    ''' </summary>
    Public Sub 初期表示処理()
        Dim w請求データ As c月間スケジュール17_福祉用具
        w請求データ = Me.mData.スケジュールデータ
        Dim wCombo As FCLib.cComboData
        Dim wI As Integer
        With クライアントForm
            'サービスコード
            For wI = 0 To .cmb貸与品の種類.Items.Count - 1
                wCombo = .cmb貸与品の種類.Items(wI)
                ' The loop does not stop early, so if several items matched, the last one would be
                ' selected. The keys 1001 to 1013 are distinct, so at most one matches.
                If wCombo.内部キー = w請求データ.サービスコード Then
                    .cmb貸与品の種類.SelectedIndex = wI
                End If
            Next
            If "" <> w請求データ._s貸与品の種類 Then
                ' Each history combo keeps values per rental type under a name built from the
                ' stored type text, for example "用具貸与_価格_1.車いす".
                .hist貸与品の価格._Myヒストリ項目名 = "用具貸与_価格_" & w請求データ._s貸与品の種類
                .hist貸与品の価格._Myデータ取得または設定 = w請求データ._s貸与品の価格
            End If

            If "" <> w請求データ._s貸与品の種類 Then
                .hist商品コード._Myヒストリ項目名 = "用具貸与_商品コード_" & w請求データ._s貸与品の種類
                .hist商品コード._Myデータ取得または設定 = w請求データ._s商品コード
            End If
            If "" <> w請求データ._s貸与品の種類 Then
                .hist運搬費._Myヒストリ項目名 = "用具貸与_運搬費_" & w請求データ._s貸与品の種類
                .hist運搬費._Myデータ取得または設定 = w請求データ._s運搬費
            End If

            ' The guard flag is still True at this point, so this call returns straight away. The
            ' effective calculation is the one after 初期表示_共通.
            If mData.スケジュールデータ.サービスコード <> "" Then
                InvokeScreen2Data()
            End If

            If PropIni.IsDebug_その他情報タブ表示 = True Then
                cデータ_登録_用具貸与.MakeCombo商品名_スケジュール画面(クライアントForm.cmb商品名, mData.スケジュールデータ.福祉用具用_登録コード, w請求データ.サービスコード, w請求データ.FK_事業所)
            Else
                ' 何もしない。
            End If


            初期表示_共通(m提供票日付リスト)
            ' Clearing the guard first is what lets the following InvokeScreen2Data actually run.
            mIsScreen2Dataの処理中 = False
            InvokeScreen2Data()

        End With

        m事業所リスト.RefreshJigyosyoList()

    End Sub

    ''' <summary>
    ''' Copies the screen into the schedule record and validates it. If valid, the record and its
    ''' units are rebuilt; if not, the error is shown. It always returns True, and re-entrant calls
    ''' are ignored.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        If mIsScreen2Dataの処理中 = True Then Return True
        mIsScreen2Dataの処理中 = True
        MyBase.InvokeScreen2Data()
        Dim wData As c月間スケジュール17_福祉用具 = mData.スケジュールデータ
        Dim w貸与品の種類 As String = ""
        Dim w貸与品の価格 As Integer = 0
        Dim w商品コード As String = ""
        Dim w運搬費 As Integer = 0
        Dim wサービスコード As String = ""
        Dim wIs加算あり As Boolean
        Dim wErrMsg As String

        Dim sCountStartDay As Integer
        Dim sCountEndDay As Integer
        Dim wFlg As Boolean
        Dim wID As Integer
        Dim s要支援Err As String
        Dim w要介護度 As String
        With クライアントForm

            ' OK is disabled at the start of every pass. Nothing in this method turns it back on.
            .btnOK.Enabled = False

            .hist貸与品の価格.MaxLength = 6
            .hist商品コード.MaxLength = 20

            If クライアントForm.cmb貸与品の種類.SelectedItem IsNot Nothing Then
                Dim wCombo貸与品の種類 As FCLib.cComboData
                wCombo貸与品の種類 = クライアントForm.cmb貸与品の種類.SelectedItem
                ' The stored type is the display text, such as "1.車いす", while the service code is
                ' the key, such as "1001".
                w貸与品の種類 = wCombo貸与品の種類.表示テキスト情報(0).表示テキスト
                wサービスコード = wCombo貸与品の種類.内部キー
                .hist貸与品の価格._Myヒストリ項目名 = "用具貸与_価格_" & w貸与品の種類
                .hist商品コード._Myヒストリ項目名 = "用具貸与_商品コード_" & w貸与品の種類
                .hist運搬費._Myヒストリ項目名 = "用具貸与_運搬費_" & w貸与品の種類
            End If
            ' Price and shipping text are converted to Integer before being stored.
            w貸与品の価格 = FC.ToInt(.hist貸与品の価格._Myデータ取得または設定, False)
            w商品コード = .hist商品コード._Myデータ取得または設定
            w運搬費 = FC.ToInt(.hist運搬費._Myデータ取得または設定, False)
        End With

        wData._s貸与品の種類 = w貸与品の種類
        wData._s貸与品の価格 = w貸与品の価格
        wData._s商品コード = w商品コード
        wData._s運搬費 = w運搬費
        wData._s連番 = wData._s連番
        wData.サービスコード = wサービスコード

        ' True when the office is one of the company's own providers for this service type. Such
        ' offices must supply a half-width product code.
        wIs加算あり = mCashManager.Get自社情報().Is自社_サービス提供事業所(FC.ToInt(wData.サービス種類, False), wData.FK_事業所)
        Debug.Print("更新キー:" & wData.更新キー)

        wErrMsg = ""
        ' A missing product code is an error only for the company's own offices.
        If "" = wData._s商品コード Then
            If wIs加算あり Then
                wErrMsg = "自社の提供事業所では、商品コードは必須です"
            End If
        End If


        ' The registration code is reset on every pass, so clearing the product-name selection
        ' also clears it.
        wData._s登録コード = ""
        If クライアントForm.cmb商品名.SelectedItem IsNot Nothing Then
            wData._s登録コード = DirectCast(クライアントForm.cmb商品名.SelectedItem, FCLib.cComboData).内部キー
        End If

        If "" = wErrMsg Then
            sCountStartDay = 0
            sCountEndDay = 0
            wFlg = False

            '最終日判定 2011.11.13

            If 0 < 請求_利用者情報().保険証情報.月途中_変更日 Then
                ' With a mid-month card change on day N, the level on day N-1 is checked. If it is
                ' blank, counting starts at N rather than at the first ticked day. For example, a
                ' change on the 15th with the 14th blank gives a start day of 15.
                w要介護度 = 請求_利用者情報().保険証情報.要介護リスト(請求_利用者情報().保険証情報.月途中_変更日 - 1)

                If w要介護度 = "" Then
                    wFlg = True
                End If
            End If
            If wFlg = True Then
                sCountStartDay = 請求_利用者情報().保険証情報.月途中_変更日
            Else

                For wID = 1 To 31
                    If クライアントForm.dateカレンダー._My選択日リスト(wID) = True Then
                        sCountStartDay = wID
                        Exit For
                    End If
                Next

            End If


            ' The end day is the last ticked calendar day, searched from 31 downwards.
            For wID = 31 To 1 Step -1
                If クライアントForm.dateカレンダー._My選択日リスト(wID) = True Then
                    sCountEndDay = wID
                    Exit For
                End If
            Next
            ' If no day is ticked, both days stay 0 and the care-level check is skipped.
            If 0 < sCountStartDay AndAlso 0 < sCountEndDay Then
                If 請求_利用者情報().保険証情報 Is Nothing Then

                Else
                    ' The default reason text is used when a day has some level that lacks "要介護".
                    ' A blank day switches the reason to the missing-card text.
                    s要支援Err = "要介護度が異なる"
                    If 請求_利用者情報().保険証情報.要介護リスト(sCountStartDay) = "" Then
                        s要支援Err = "被保険者証が存在しない"
                    End If

                    ' Both the start and end days must contain "要介護". For example, "要介護2" on day 1
                    ' with "要支援1" on day 20 gives the end-date error with reason "要介護度が異なる". A
                    ' start without "要介護" gives the start-date error, and the end day is not
                    ' checked.
                    If 0 < InStr(請求_利用者情報().保険証情報.要介護リスト(sCountStartDay), "要介護") Then
                        If 0 < InStr(請求_利用者情報().保険証情報.要介護リスト(sCountEndDay), "要介護") Then

                            '要介護か今は見ていない

                        Else
                            If 請求_利用者情報().保険証情報.要介護リスト(sCountEndDay) = "" Then
                                s要支援Err = "被保険者証が存在しない"
                            End If

                            wErrMsg = "終了日付は、" & s要支援Err & "ため「" & c請求_基本.Getサービス種類名称(mData.スケジュールデータ.intサービス種類, en.Getサービス種類名称_オプション.番号なし, False) & "」をスケジュールできません"
                        End If
                    Else
                        wErrMsg = "開始日付は、" & s要支援Err & "ため「" & c請求_基本.Getサービス種類名称(mData.スケジュールデータ.intサービス種類, en.Getサービス種類名称_オプション.番号なし, False) & "」をスケジュールできません"
                    End If

                End If
            End If
        End If

        ' For the company's own offices, line breaks and tabs are removed from the code before the
        ' width test.
        If wIs加算あり Then
            w商品コード = Replace(w商品コード, vbCrLf, "")
            w商品コード = Replace(w商品コード, vbCr, "")
            w商品コード = Replace(w商品コード, vbLf, "")
            w商品コード = Replace(w商品コード, vbTab, "")
            ' If LenB differs from Len, the code is taken to contain wide characters. This message
            ' overwrites any earlier one. The cleaned code is stored only when the test passes.
            If FC.s文字関係.LenB(w商品コード) <> Len(w商品コード) Then
                wErrMsg = "商品コードには半角文字をセットしてください。 - (" & w商品コード & ")"
            Else
                wData._s商品コード = w商品コード
            End If

        End If

        ' On error the message is stored on the record and shown, the unit label is blanked, and
        ' the record is not rebuilt.
        If "" <> wErrMsg Then
            wData.ErrMsg = wErrMsg
            With クライアントForm
                .lblMsg.Text = wErrMsg
                .lblMsg.Refresh()
                .lbl単位数.Text = ""
                .lbl単位数.Refresh()
                .picタイトル.Refresh()
            End With
        Else

            ' The record is replaced by the base class's rebuilt schedule, which includes the unit
            ' calculation.
            mData.スケジュールデータ = クライアントForm_スケジュール再作成と単位数計算()

        End If
        mIsScreen2Dataの処理中 = False
        Return True

    End Function

    ''' <summary>
    ''' Shared handler for the type combo and the three history inputs. Changing the type also
    ''' clears the product selection, code and price before recalculating.
    ''' </summary>
    Private Sub クライアントForm_Value_Changed(sender As System.Object, e As System.EventArgs)
        If mIsScreen2Dataの処理中 = True Then Exit Sub
        With クライアントForm
            If sender.Equals(クライアントForm.cmb貸与品の種類) Then
                If クライアントForm.cmb貸与品の種類.Visible = True Then
                    ' The guard is raised while fields are cleared, so their own change events do
                    ' not each trigger a recalculation.
                    mIsScreen2Dataの処理中 = True
                    .cmb商品名.SelectedIndex = -1
                    .hist商品コード._Myデータ取得または設定 = ""
                    .hist貸与品の価格._Myデータ取得または設定 = ""
                    mIsScreen2Dataの処理中 = False
                End If
            End If
        End With
        ' Recalculation runs for every sender, including the history inputs.
        InvokeScreen2Data()

        If sender.Equals(クライアントForm.cmb貸与品の種類) Then

            ' Only a type change rebuilds the product-name list, so that it matches the new type.
            remake商品名()

        End If

    End Sub

    ''' <summary>
    ''' The product-name combo goes to its own handler, so choosing a product fills price and code
    ''' before the shared recalculation.
    ''' </summary>
    Private Sub AddHandler_Sub()
        With クライアントForm
            AddHandler .cmb貸与品の種類.TextChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .hist貸与品の価格._MyTextChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .hist商品コード._MyTextChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .hist運搬費._MyTextChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .cmb商品名.TextChanged, AddressOf クライアントForm_cmb商品名Click
        End With
    End Sub


    ''' <summary>
    ''' On OK, the current price, product code and shipping values are written to each combo's
    ''' history.
    ''' </summary>
    Public Overrides Sub btnOK_Click_Extra()
        With クライアントForm
            .hist貸与品の価格._Myデータ保存("")
            .hist商品コード._Myデータ保存("")
            .hist運搬費._Myデータ保存("")
        End With

    End Sub

    ''' <summary>
    ''' Rebuilds the product-name list for the selected type key and the record's office. An empty
    ''' product code is passed, so no item is preselected.
    ''' </summary>
    Private Sub remake商品名()

        Dim w貸与品の種類 As String = ""
        If クライアントForm.cmb貸与品の種類.SelectedItem IsNot Nothing Then
            w貸与品の種類 = DirectCast(クライアントForm.cmb貸与品の種類.SelectedItem, FCLib.cComboData).内部キー
        End If

        Dim wFK事業所 As String = mData.スケジュールデータ.FK_事業所
        Dim w商品コード As String = ""
        cデータ_登録_用具貸与.MakeCombo商品名_スケジュール画面(クライアントForm.cmb商品名, w商品コード, w貸与品の種類, wFK事業所)
    End Sub

    ''' <summary>
    ''' When a product is picked, its type, price and code are copied to the screen and its tooltip
    ''' is set. The list may then be refiltered by its provider, and finally the shared
    ''' recalculation runs.
    ''' </summary>
    Private Sub クライアントForm_cmb商品名Click(sender As Object, e As EventArgs)

        Dim w品名FK As String = ""
        With クライアントForm

            If mIsScreen2Dataの処理中 = True Then Exit Sub
            mIsScreen2Dataの処理中 = True

            ' Set用具貸与情報 can change the type combo. Because the guard is raised, that change does
            ' not clear the price and code just filled in.
            Set用具貸与情報(.cmb商品名, .cmb貸与品の種類, .hist貸与品の価格, .hist商品コード, w品名FK, mData.スケジュールデータ.サービス開始_日時)

            If w品名FK <> "" Then
                Dim w用具貸与情報 As cデータ_登録_用具貸与 = mCashManager.Get用具貸与情報(CType(.cmb商品名.SelectedItem, FCLib.cComboData).内部キー)
                ' The tooltip shows registration code, name and price. For example, a price of
                ' 12000 is formatted as 12,000.
                .ToolTip1.SetToolTip(.cmb商品名, w用具貸与情報.登録コード & " " & w用具貸与情報.商品名 & " (\" & Format(FC.ToInt(w用具貸与情報.価格, False), "##,###") & ")")
            Else
                .ToolTip1.SetToolTip(.cmb商品名, "")
            End If
            ' The guard is cleared before カテゴリ別共通リスト_Click, so its own guard check lets it run.
            ' The closing Value_Changed call uses cmb商品名 as sender, so the product list is not
            ' rebuilt a second time.
            mIsScreen2Dataの処理中 = False

        End With

        If w品名FK <> "" Then
            カテゴリ別共通リスト_Click(w品名FK)   '用具貸与リストから変更してきた時のみ、ここに入る
        End If

        クライアントForm_Value_Changed(sender, e)
    End Sub
    ''' <summary>
    ''' Refilters the product-name list by the given key while keeping the current product selected.
    ''' If the selected entry has an empty key, price and code are cleared.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click(PK_Key As String)
        MyBase.カテゴリ別共通リスト_Click(PK_Key)
        Dim w用具貸与FK As String

        With クライアントForm

            ' This check comes after the base call, so the base handling runs even while the guard
            ' is up.
            If mIsScreen2Dataの処理中 = True Then Exit Sub
            mIsScreen2Dataの処理中 = True
            Dim w貸与品の種類 As String = ""
            If .cmb貸与品の種類.SelectedItem IsNot Nothing Then w貸与品の種類 = DirectCast(.cmb貸与品の種類.SelectedItem, FCLib.cComboData).内部キー
            w用具貸与FK = ""
            If .cmb商品名.SelectedItem IsNot Nothing Then w用具貸与FK = DirectCast(.cmb商品名.SelectedItem, FCLib.cComboData).内部キー
            ' PK_Key is passed in the slot where remake商品名 passes the office key, so it decides
            ' which products are listed.
            cデータ_登録_用具貸与.MakeCombo商品名_スケジュール画面(.cmb商品名, w用具貸与FK, w貸与品の種類, PK_Key)
            mIsScreen2Dataの処理中 = False
            If .cmb商品名.SelectedItem IsNot Nothing Then
                w用具貸与FK = DirectCast(.cmb商品名.SelectedItem, FCLib.cComboData).内部キー
                ' An empty key marks the blank entry. Choosing it leaves no product, so stale
                ' price and code are removed.
                If w用具貸与FK = "" Then
                    .hist貸与品の価格._Myデータ取得または設定 = ""
                    .hist商品コード._Myデータ取得または設定 = ""
                End If
            End If


        End With

    End Sub

    ''' <summary>
    ''' 画面で用具貸与情報の選択をした時の処理。カテゴリー別リストでも呼ばれる
    ''' </summary>
    ''' <param name="cmb商品名"></param>
    ''' <param name="cmb貸与品の種類"></param>
    ''' <param name="hist貸与品の価格"></param>
    ''' <param name="hist商品コード"></param>
    ''' <param name="oFK_事業所"></param>
    ''' <param name="サービス開始日時"></param>
    ''' <remarks></remarks>
    Public Shared Sub Set用具貸与情報(cmb商品名 As ComboBox, _
                                     cmb貸与品の種類 As ComboBox, _
                                     hist貸与品の価格 As MyHistoryCombo, _
                                     hist商品コード As MyHistoryCombo, _
                                     ByRef oFK_事業所 As String, _
                                     サービス開始日時 As Date _
                                     )
        ' Shared so other screens can reuse it. It copies the chosen product's type, price and
        ' code into the given controls and returns the product's FK_サービス事業者 through oFK_事業所. That
        ' value stays unchanged when no product is selected or the entry is blank.
        Dim w商品データ As cデータ_登録_用具貸与

        If cmb商品名.SelectedItem Is Nothing Then
        Else
            w商品データ = mCashManager.Get用具貸与情報(CType(cmb商品名.SelectedItem, FCLib.cComboData).内部キー)

            ' An empty registration code marks the blank entry, so price and code are cleared and
            ' the other fields are left alone.
            If "" = w商品データ.登録コード Then
                hist貸与品の価格._Myデータ取得または設定 = ""
                hist商品コード._Myデータ取得または設定 = ""
            Else

                ' The type combo is switched only when it has no selection or a different type. If
                ' no item has the product's type, the selection is left unchanged.
                If cmb貸与品の種類.SelectedItem Is Nothing OrElse CType(cmb貸与品の種類.SelectedItem, FCLib.cComboData).内部キー <> w商品データ.貸与品の種類 Then
                    For Each wItem As FCLib.cComboData In cmb貸与品の種類.Items
                        If wItem.内部キー = w商品データ.貸与品の種類 Then
                            cmb貸与品の種類.SelectedItem = wItem
                            Exit For
                        End If
                    Next
                End If

                ' The later price list applies from year-month 201910 on. A start in 2019-10 uses
                ' 価格_201910, while one in 2019-09 uses 価格.
                If FC.d日付関係.西暦YM_Int(サービス開始日時) >= 201910 Then
                    If Trim(hist貸与品の価格._Myデータ取得または設定) <> Trim(w商品データ.価格_201910) Then hist貸与品の価格._Myデータ取得または設定 = w商品データ.価格_201910
                Else
                    If Trim(hist貸与品の価格._Myデータ取得または設定) <> Trim(w商品データ.価格) Then hist貸与品の価格._Myデータ取得または設定 = w商品データ.価格
                End If


                ' Like the price, the code is written only when the trimmed values differ, so a
                ' matching field is left untouched.
                If Trim(hist商品コード._Myデータ取得または設定) <> Trim(w商品データ.商品コード) Then hist商品コード._Myデータ取得または設定 = w商品データ.商品コード
                'まずメーカーインデックスのセット
                oFK_事業所 = w商品データ.FK_サービス事業者
            End If
        End If


    End Sub

End Class
