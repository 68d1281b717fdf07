' Edits one monthly schedule entry for service type 67 in a popup form. The constructor creates
' the form, makes it the current Run.クライアントForm, wires change handlers and copies per-day care
' levels and provision dates into arrays indexed 1..31. The overridden 画面_ properties hand the
' form's controls to c吹き出し_画面_共通, which drives the shared display. Control changes lead into
' InvokeScreen2Data, which reads kind, price, product code and transport cost into
' mData.スケジュールデータ, checks them and the selected date range, then either shows an error or rebuilds
' the schedule with a unit calculation. The mIsScreen2Dataの処理中 flag blocks re-entry from events
' fired while controls are being filled.
Imports FCLib
Imports FCLib.fc

Public Class c吹き出し_月間_67_予防福祉用具
    Inherits c吹き出し_画面_共通
    Public WithEvents クライアントForm As f吹き出し_67_予防福祉用具
    Public mData As c吹き出し_データ_共通
    ''' <summary>
    ''' Indexed by day 1..31, with element 0 unused. The constructor fills it from the certificate's
    ''' 要介護リスト, and Createサービス種類別スケジュール reads it.
    ''' </summary>
    Dim m要介護度リスト(31) As String
    ''' <summary>
    ''' Stays Nothing until the ReDim in the constructor. It stays all False when the caller passes
    ''' no date list, and it is handed to 初期表示_共通.
    ''' </summary>
    Dim m提供票日付リスト() As Boolean
    Sub New(ByRef iスケジュールデータ As c月間スケジュール67_予防福祉用具, ByRef riyosyaInf As c請求_利用者情報, ByRef i提供票_日付リスト() As Boolean _
                           , ByVal i中山間地域事業所リスト As List(Of String), ByVal i中山間地域利用者リスト As List(Of String), ByVal iスケジュール内全事業所リスト As List(Of String))

        ' The first two characters of サービス種類 are passed to the office list as its popup-kind
        ' option.
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)

        クライアントForm = New f吹き出し_67_予防福祉用具
        Run.SaveクライアントForm = Run.クライアントForm    '現在のフォーム退避..End時に元に戻す
        Run.クライアントForm = クライアントForm

        ' Handlers are wired before any data is loaded. Events fired meanwhile do nothing because
        ' mIsScreen2Dataの処理中 starts True.
        AddHandler_Sub()

        Dim iList As List(Of cItemData) = MyBase.CreateControlList()
        mData = New c吹き出し_データ_共通(iList, riyosyaInf, iスケジュールデータ, Nothing)

        チェック用中山間地域事業所リスト = i中山間地域事業所リスト
        チェック用中山間地域利用者リスト = i中山間地域利用者リスト
        チェック用スケジュール内全事業所リスト = iスケジュール内全事業所リスト

        ' The ReDim always gives 32 elements, so indexing 1..31 works even without a caller list.
        ' The calendar is enabled only when a list is passed.
        ReDim Me.m提供票日付リスト(31)
        If i提供票_日付リスト IsNot Nothing Then
            クライアントForm.dateカレンダー.Enabled = True
            For ix As Integer = 1 To 31
                Me.m提供票日付リスト(ix) = i提供票_日付リスト(ix)
            Next
        End If

        For ix As Integer = 1 To 31
            Me.m要介護度リスト(ix) = riyosyaInf.保険証情報.要介護リスト(ix)
        Next

        If PropIni.IsDebug_その他情報タブ表示 = False Then
            With クライアントForm.base福祉用具貸与マスター用
                .Top = .Top - 27
            End With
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
    ''' A rental entry has no start or end time, so both time controls are reported as Nothing.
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

    Public Overrides ReadOnly Property 画面_Cancel_ボタン() As Button
        Get
            Return クライアントForm.btnCancel
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_削除_ボタン() As Button
        Get
            Return クライアントForm.btn削除
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_ツールチップ() As ToolTip
        Get
            Return クライアントForm.ToolTip1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_事業所提供地域() As Panel
        Get
            Return クライアントForm.Panel2
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_中山間地域事業所() As CheckBox
        Get
            Return クライアントForm.CheckBox1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_中山間地域利用者() As CheckBox
        Get
            Return クライアントForm.CheckBox4
        End Get
    End Property

    ''' <summary>
    ''' Returns an empty string; a monthly entry here carries no weekday.
    ''' </summary>
    Public Overrides ReadOnly Property 週間データ用_曜日() As String
        Get
            Return ""
        End Get
    End Property
    ''' <summary>
    ''' Builds a new schedule from the current entry's kind, codes, prices and area-addition flags,
    ''' using the given period and the passed office jjV2. The care level is the stored one for the
    ''' day number that d日付関係.日付D_Int gives for the start date; e.g. 5 selects m要介護度リスト(5).
    ''' </summary>
    Public Overrides Function Createサービス種類別スケジュール(ByVal サービス開始日時 As Date, ByVal サービス終了日時 As Date, ByVal jjV2 As cCashJigyosyo) As c請求_基本
        Dim s要介護度 As String
        Dim jスケジュール As c月間スケジュール67_予防福祉用具 = Nothing
        With CType(Me.mData.スケジュールデータ, c月間スケジュール67_予防福祉用具)
            s要介護度 = m要介護度リスト(d日付関係.日付D_Int(サービス開始日時))
            jスケジュール = New c月間スケジュール67_予防福祉用具(ToInt(.サービス種類, False), True, .更新キー, jjV2, Me.mData.請求_利用者情報.公費リスト, サービス開始日時, サービス終了日時, _
                                                   s要介護度, .サービスコード, ._s貸与品の種類, ._s貸与品の価格, ._s運搬費, ._s商品コード, ._s連番, .Is中山間地域_事業所加算, .Is中山間地域_利用者加算, ._s登録コード, False)
        End With
        Return jスケジュール
    End Function

    ''' <summary>
    ''' The kind combo is filled through the type-17 helper before 初期表示処理 runs, so its items exist
    ''' when the stored サービスコード is matched.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        With クライアントForm
            Call InitContorols()
            .dateカレンダー.Visible = True
            c吹き出し_月間_17_福祉用具.MakeCombo貸与品の種類(クライアントForm.cmb貸与品の種類, True)
        End With
        初期表示処理()
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function

    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        Return True
    End Function

    Sub 初期表示処理()
        '************** データがある場合の初期表示 *******************
        With クライアントForm
            Dim jスケジュールデータ As c月間スケジュール67_予防福祉用具 = mData.スケジュールデータ

            Dim i As Integer
            ' Selects the kind whose internal key equals the stored サービスコード. The loop does not
            ' stop at a match, so with duplicate keys the last match wins.
            For i = 0 To .cmb貸与品の種類.Items.Count - 1
                Dim _data As cComboData = .cmb貸与品の種類.Items(i)
                If _data.内部キー = jスケジュールデータ.サービスコード Then
                    .cmb貸与品の種類.SelectedIndex = i
                End If
            Next

            ' _s貸与品の種類 holds the kind's display text, because InvokeScreen2Data stores it that
            ' way. The history item names built here therefore match the ones InvokeScreen2Data
            ' builds from the combo's display text.
            If "" <> jスケジュールデータ._s貸与品の種類 Then
                .hist貸与品の価格._Myヒストリ項目名 = "用具貸与_価格_" & jスケジュールデータ._s貸与品の種類
                .hist貸与品の価格._Myデータ取得または設定 = jスケジュールデータ._s貸与品の価格
            End If


            If "" <> jスケジュールデータ._s貸与品の種類 Then
                .hist商品コード._Myヒストリ項目名 = "用具貸与_商品コード_" & jスケジュールデータ._s貸与品の種類
                .hist商品コード._Myデータ取得または設定 = jスケジュールデータ._s商品コード
            End If

            If "" <> jスケジュールデータ._s貸与品の種類 Then
                .hist運搬費._Myヒストリ項目名 = "用具貸与_運搬費_" & jスケジュールデータ._s貸与品の種類
                .hist運搬費._Myデータ取得または設定 = jスケジュールデータ._s運搬費
            End If
            If mData.スケジュールデータ.サービスコード <> "" Then Call InvokeScreen2Data()

            ' The product-name combo is prefilled from the stored registration code only when the
            ' debug tab is shown.
            If PropIni.IsDebug_その他情報タブ表示 = True Then
                cデータ_登録_用具貸与.MakeCombo商品名_スケジュール画面(クライアントForm.cmb商品名, mData.スケジュールデータ.福祉用具用_登録コード, jスケジュールデータ.サービスコード, jスケジュールデータ.FK_事業所)
            End If

            Call 初期表示_共通(m提供票日付リスト)

            ' The guard is cleared only after all controls are loaded. The following
            ' InvokeScreen2Data call then runs once and writes the loaded values back into the
            ' schedule.
            mIsScreen2Dataの処理中 = False  'クライアントForm_Valueでチェック

            Call InvokeScreen2Data()
        End With

        m事業所リスト.RefreshJigyosyoList()
    End Sub

    ''' <summary>
    ''' Re-entry guard shared by all handlers. Each user sets it True, does its work and sets it
    ''' False again; it starts True so nothing is processed until 初期表示処理 clears it.
    ''' </summary>
    Dim mIsScreen2Dataの処理中 As Boolean = True '2012/02/21 カレンダーがDblClck時に二度動いてしまう
    Public Overrides Function InvokeScreen2Data() As Boolean
        If mIsScreen2Dataの処理中 = True Then Return True
        mIsScreen2Dataの処理中 = True
        Call MyBase.InvokeScreen2Data()

        Dim s商品名 As String = ""
        Dim i_貸与品の価格 As Integer = 0
        Dim i商品コード As String = ""
        Dim i運搬費 As Integer = 0
        Dim s貸与品の種類 As String = ""

        Dim jスケジュール As c月間スケジュール67_予防福祉用具 = CType(mData.スケジュールデータ, c月間スケジュール67_予防福祉用具)
        With クライアントForm
            .btnOK.Enabled = False
            .hist貸与品の価格.MaxLength = 6
            .hist商品コード.MaxLength = 20

            ' With no kind selected, the name and key stay empty, so the schedule gets an empty
            ' サービスコード and _s貸与品の種類.
            If クライアントForm.cmb貸与品の種類.SelectedItem IsNot Nothing Then
                Dim data1 As cComboData
                data1 = CType(クライアントForm.cmb貸与品の種類.SelectedItem, cComboData)
                s商品名 = data1.表示テキスト情報(0).表示テキスト
                s貸与品の種類 = data1.内部キー
                .hist貸与品の価格._Myヒストリ項目名 = "用具貸与_価格_" + s商品名
                .hist商品コード._Myヒストリ項目名 = "用具貸与_商品コード_" + s商品名
                .hist運搬費._Myヒストリ項目名 = "用具貸与_運搬費_" + s商品名
            End If

            ' Price and transport cost go through ToInt(..., False) to become integers. The
            ' product code is kept as raw text.
            i_貸与品の価格 = ToInt(.hist貸与品の価格._Myデータ取得または設定, False)

            i商品コード = .hist商品コード._Myデータ取得または設定

            i運搬費 = ToInt(.hist運搬費._Myデータ取得または設定, False)

        End With

        ' The display text goes into _s貸与品の種類 and the internal key into サービスコード. 初期表示処理 depends on
        ' this pairing.
        jスケジュール._s貸与品の種類 = s商品名
        jスケジュール._s貸与品の価格 = i_貸与品の価格
        jスケジュール._s商品コード = i商品コード
        jスケジュール._s運搬費 = i運搬費

        jスケジュール._s連番 = jスケジュール._s連番

        jスケジュール.サービスコード = s貸与品の種類

        '------------------------------------------------------------------------
        Dim is_自社_サービス提供事業所 As Boolean = mCashManager.Get自社情報.Is自社_サービス提供事業所(ToInt(jスケジュール.サービス種類, False), jスケジュール.FK_事業所)

        Debug.Print("更新キー:" & jスケジュール.更新キー)
        '2012 01 13
        Dim msg As String = ""
        ' An empty product code counts as an error only for the own providing office.
        If "" = jスケジュール._s商品コード Then
            If is_自社_サービス提供事業所 = True Then
                msg = "自社の提供事業所では、商品コードは必須です"
            End If
        End If

        ' The registration code is reset on every pass and taken from the product-name combo only
        ' when an item is selected there.
        jスケジュール._s登録コード = ""
        If クライアントForm.cmb商品名.SelectedItem IsNot Nothing Then
            jスケジュール._s登録コード = (CType(クライアントForm.cmb商品名.SelectedItem, cComboData)).内部キー
        End If

        If ("" = msg) Then

            '2009/10/07 from
            '2009/10/07 to
            Dim s As Integer
            Dim e As Integer

            '----------------------------------------------------------------
            '------月途中で要支援、要介護が変更となった場合の処理------------
            '要介護データセット済みの要介護度を設定　2009/12/23
            Dim bFlag月途中で要支援が要介護に変更された場合 As Boolean = False

            ' When a mid-month change day is set and the day before it has an empty care level,
            ' the check starts at the change day instead of the first selected day. Example:
            ' change day 15 with day 14 empty gives s = 15.
            If 0 < 請求_利用者情報.保険証情報.月途中_変更日 Then
                Dim s要支援_変更前 As String = 請求_利用者情報.保険証情報.要介護リスト(請求_利用者情報.保険証情報.月途中_変更日 - 1)
                If "" = s要支援_変更前 Then
                    bFlag月途中で要支援が要介護に変更された場合 = True
                End If
            End If

            '終端日付と
            If bFlag月途中で要支援が要介護に変更された場合 = True Then
                s = 請求_利用者情報.保険証情報.月途中_変更日
            Else

                For ix As Integer = 1 To 31
                    If クライアントForm.dateカレンダー._My選択日リスト(ix) Then
                        s = ix
                        Exit For
                    End If
                Next
            End If

            ' e is the last selected day. With nothing selected, s and e stay 0 and the range
            ' check below is skipped.
            For ix As Integer = 31 To 1 Step -1

                If クライアントForm.dateカレンダー._My選択日リスト(ix) Then
                    e = ix
                    Exit For
                End If
            Next

            If 0 < s AndAlso 0 < e Then

                If 請求_利用者情報.保険証情報 IsNot Nothing Then
                    Dim s月途中の要支援_要介護_不一致 As String = "要介護度が異なる"
                    If "" = 請求_利用者情報.保険証情報.要介護リスト(s) Then
                        s月途中の要支援_要介護_不一致 = "被保険者証が存在しない"
                    End If
                    ' Both ends must contain 要支援. Example: days 3..20 selected, day 3 is 要支援1 and
                    ' day 20 is 要介護1, giving the end-date message with 要介護度が異なる; if day 20 were
                    ' empty the reason would be 被保険者証が存在しない. A start day without 要支援 gives the
                    ' start-date message instead.
                    If 0 < InStr(請求_利用者情報.保険証情報.要介護リスト(s), "要支援") Then
                        If 0 < InStr(請求_利用者情報.保険証情報.要介護リスト(e), "要支援") Then
                        Else
                            If "" = 請求_利用者情報.保険証情報.要介護リスト(e) Then
                                s月途中の要支援_要介護_不一致 = "被保険者証が存在しない"
                            End If
                            msg = "終了日付は、" & s月途中の要支援_要介護_不一致 & "ため「" & c請求_基本.Getサービス種類名称(mData.スケジュールデータ.intサービス種類, en.Getサービス種類名称_オプション.番号なし, False) & "」をスケジュールできません"
                        End If
                    Else
                        msg = "開始日付は、" & s月途中の要支援_要介護_不一致 & "ため「" & c請求_基本.Getサービス種類名称(mData.スケジュールデータ.intサービス種類, en.Getサービス種類名称_オプション.番号なし, False) & "」をスケジュールできません"
                    End If
                End If

            End If

        End If


        '2009/10/07 to
        If is_自社_サービス提供事業所 = True Then
            ' Runs even when msg is already set, so a width error replaces any earlier message. An
            ' empty code passes the width check, so the required-code message stays. Line breaks
            ' and tabs are removed first, and the stripped code is what gets stored.
            i商品コード = Replace(i商品コード, vbCrLf, "")
            i商品コード = Replace(i商品コード, vbCr, "")
            i商品コード = Replace(i商品コード, vbLf, "")
            i商品コード = Replace(i商品コード, vbTab, "")
            ' The code is rejected whenever s文字関係.LenB differs from Len.
            If s文字関係.LenB(i商品コード) <> Len(i商品コード) Then
                msg = "商品コードには半角文字をセットしてください。 - (" & i商品コード & ")"
            Else
                jスケジュール._s商品コード = i商品コード
            End If
        End If

        ' On error the message goes to ErrMsg and lblMsg and the unit label is cleared. Otherwise
        ' mData.スケジュールデータ is set to the recalculated schedule.
        If "" <> msg Then
            jスケジュール.ErrMsg = msg
            With クライアントForm
                .lblMsg.Text = msg
                .lblMsg.Refresh()
                .lbl単位数.Text = ""
                .lbl単位数.Refresh()
                .picタイトル.Refresh()
            End With
        Else
            mData.スケジュールデータ = クライアントForm_スケジュール再作成と単位数計算()

        End If

        mIsScreen2Dataの処理中 = False

        Return True

    End Function

    ''' <summary>
    ''' Changing the kind clears product name, code and price while the guard is set, so those
    ''' clears do not start processing again; transport cost is kept. After the recalculation, the
    ''' product-name list is rebuilt for the new kind.
    ''' </summary>
    Private Sub クライアントForm_Value_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If mIsScreen2Dataの処理中 = True Then Return

        If sender.Equals(クライアントForm.cmb貸与品の種類) = True Then
            If クライアントForm.cmb貸与品の種類.Visible = True Then
                mIsScreen2Dataの処理中 = True
                クライアントForm.cmb商品名.SelectedIndex = -1
                クライアントForm.hist商品コード._Myデータ取得または設定 = ""
                クライアントForm.hist貸与品の価格._Myデータ取得または設定 = ""
                mIsScreen2Dataの処理中 = False
            End If
        End If
        Call InvokeScreen2Data()
        If sender.Equals(クライアントForm.cmb貸与品の種類) = True Then
            remake商品名()
        End If

    End Sub

    ''' <summary>
    ''' The product-name combo goes through クライアントForm_cmb商品名Click. The other four controls share
    ''' クライアントForm_Value_Changed.
    ''' </summary>
    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.cmb貸与品の種類.TextChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.hist貸与品の価格._MyTextChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.hist商品コード._MyTextChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.hist運搬費._MyTextChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.cmb商品名.TextChanged, AddressOf クライアントForm_cmb商品名Click
    End Sub
    Public Overrides Sub btnOK_Click_Extra()
        Me.クライアントForm.hist貸与品の価格._Myデータ保存("")
        Me.クライアントForm.hist商品コード._Myデータ保存("")
        Me.クライアントForm.hist運搬費._Myデータ保存("")
    End Sub
    ''' <summary>
    ''' Rebuilds the product-name list for the selected kind and the entry's office, passing an
    ''' empty registration code.
    ''' </summary>
    Private Sub remake商品名()
        Dim s貸与品の種類 As String = ""
        If クライアントForm.cmb貸与品の種類.SelectedItem IsNot Nothing Then
            Dim data1 As cComboData
            data1 = CType(クライアントForm.cmb貸与品の種類.SelectedItem, cComboData)
            s貸与品の種類 = data1.内部キー
        End If
        Dim PK_Key事業所コード As String = Me.mData.スケジュールデータ.FK_事業所
        Dim s登録コード As String = ""
        cデータ_登録_用具貸与.MakeCombo商品名_スケジュール画面(クライアントForm.cmb商品名, s登録コード, s貸与品の種類, PK_Key事業所コード)
    End Sub
    Private Sub クライアントForm_cmb商品名Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim s事業所コード As String = ""
        With クライアントForm
            If mIsScreen2Dataの処理中 = True Then
                Return
            End If
            mIsScreen2Dataの処理中 = True
            ' Set用具貸与情報 gets the product combo plus the kind, price and code controls, and returns
            ' an office code through s事業所コード. When that code is non-empty, the product's record is
            ' fetched by the combo key for the tooltip. For example, a price of 12000 is shown as
            ' 12,000.
            Call c吹き出し_月間_17_福祉用具.Set用具貸与情報(.cmb商品名, .cmb貸与品の種類, .hist貸与品の価格, .hist商品コード, s事業所コード, mData.スケジュールデータ.サービス開始_日時)
            If "" <> s事業所コード Then
                Dim ju1 As cデータ_登録_用具貸与 = mCashManager.Get用具貸与情報((CType(.cmb商品名.SelectedItem, cComboData)).内部キー)
                .ToolTip1.SetToolTip(.cmb商品名, ju1.登録コード & " " & ju1.商品名 & " (\" & Format(ToInt(ju1.価格, False), "##,###") & ")")
            Else
                .ToolTip1.SetToolTip(.cmb商品名, "")
            End If
            ' The guard is released before カテゴリ別共通リスト_Click, which would otherwise return at once.
            ' The final Value_Changed call then recomputes the schedule.
            mIsScreen2Dataの処理中 = False
        End With
        If "" <> s事業所コード Then
            カテゴリ別共通リスト_Click(s事業所コード)
        End If


        クライアントForm_Value_Changed(sender, e)
    End Sub
    ''' <summary>
    ''' Runs the base handling, then rebuilds the product-name list for the new office, keeping the
    ''' current kind and the selected product key as the preselection. If the rebuilt selection has
    ''' an empty key, price and code are cleared. Because the guard is already released, those
    ''' changes fire Value_Changed.
    ''' </summary>
    Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Key As String)
        MyBase.カテゴリ別共通リスト_Click(PK_Key)
        With クライアントForm
            If mIsScreen2Dataの処理中 = True Then
                Return
            End If
            mIsScreen2Dataの処理中 = True
            Dim str貸出商品名 As String = ""

            If .cmb貸与品の種類.SelectedItem IsNot Nothing Then
                Dim data1 As cComboData
                data1 = CType(.cmb貸与品の種類.SelectedItem, cComboData)
                str貸出商品名 = data1.内部キー
            End If
            Dim 商品名 As String = ""
            If .cmb商品名.SelectedItem IsNot Nothing Then
                Dim data1 As cComboData
                data1 = CType(.cmb商品名.SelectedItem, cComboData)
                商品名 = data1.内部キー
            End If
            Call cデータ_登録_用具貸与.MakeCombo商品名_スケジュール画面(.cmb商品名, 商品名, str貸出商品名, PK_Key)
            mIsScreen2Dataの処理中 = False
            If .cmb商品名.SelectedItem IsNot Nothing Then
                Dim data1 As cComboData
                data1 = CType(.cmb商品名.SelectedItem, cComboData)
                商品名 = data1.内部キー

                If "" = 商品名 Then
                    .hist貸与品の価格._Myデータ取得または設定 = ""
                    .hist商品コード._Myデータ取得または設定 = ""
                End If
            End If
        End With
    End Sub
End Class
