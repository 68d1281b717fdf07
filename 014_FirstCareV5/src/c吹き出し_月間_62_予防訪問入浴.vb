' Connects one balloon-style editing form to a c月間スケジュール62_予防訪問入浴 schedule entry. The form adds a
' partial-bath flag and a two-staff flag to the time, date and addon controls that the base class
' handles. The constructor creates the form, wires its change handlers and wraps the entry in
' mData, and the overriding properties hand the base class the form's concrete controls. Display
' starts at クライアントForm_Myプログラム開始, which initialises the controls and calls 初期表示処理 to copy mData
' onto the screen. After that, each checkbox, time or calendar change goes through
' InvokeScreen2Data, which writes the screen back into mData and rebuilds the schedule with its
' unit count, while the mIsScreen2Dataの処理中 flag blocks re-entry and holds off recomputing until
' initial display is done.
Imports FCLib.en
Imports FCLib.fc

Public Class c吹き出し_月間_62_予防訪問入浴
    Inherits c吹き出し_画面_共通
    '==============================================================================================================================================================================================
    ' フォームなどの表示 --------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------

    Sub New(ByRef iスケジュールデータ As c月間スケジュール62_予防訪問入浴, ByRef riyosyaInf As c請求_利用者情報,
                                   ByRef i提供票_日付リスト() As Boolean,
                                   ByVal i中山間地域事業所リスト As List(Of String),
                                   ByVal i中山間地域利用者リスト As List(Of String),
                                   ByVal iスケジュール内全事業所リスト As List(Of String))

        '08/07/09 INSERT START 日付はすべて押せるように(遊戯療法を別にする以上、遊戯療法を押すためにデータも作らないといけない）
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)

        ' The form must exist before AddHandler_Sub runs, because that method attaches handlers to
        ' the form's checkboxes.
        Me.クライアントForm = New f吹き出し_62_予防訪問入浴
        '01/11/16 INSERT START ActiveX Uc 13のNothing対策
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = Me.クライアントForm

        '[項目0] 吹き出し内の各項目にハンドラをセットする
        AddHandler_Sub()

        ' mData is built after the handlers are attached, but those handlers do nothing yet
        ' because mIsScreen2Dataの処理中 is still True from its declaration.
        Me.mData = New c吹き出し_データ_共通(MyBase.CreateControlList(), riyosyaInf, iスケジュールデータ, Nothing)

        ' These fields are not declared in this class, so the three lists are handed to the base
        ' class exactly as the caller passed them.
        Me.チェック用中山間地域事業所リスト = i中山間地域事業所リスト
        Me.チェック用中山間地域利用者リスト = i中山間地域利用者リスト
        Me.チェック用スケジュール内全事業所リスト = iスケジュール内全事業所リスト

        Dim ix As Integer

        '[項目0] 他の吹き出しデータを設定はmDataにてする
        Me.m提供票日付リスト = New Boolean(31) {}

        ' When a provision-sheet day list is given, the calendar is locked and the day flags are
        ' copied; otherwise all 32 entries stay False.
        If Not (i提供票_日付リスト Is Nothing) Then
            '提供票日付でKickされる画面においてはカレンダーのクリック回数に制限を設ける(データ蓄積を防ぐため)
            '---------------------------------------
            クライアントForm.dateカレンダー.Enabled = False

            ' Index 0 is skipped, so entries 1 to 31 match days of the month, e.g. i提供票_日付リスト(15)
            ' = True marks the 15th; a non-Nothing caller array must therefore hold at least 32
            ' elements.
            For ix = 1 To 31
                Me.m提供票日付リスト(ix) = i提供票_日付リスト(ix)
            Next
        End If
    End Sub

    '**************************************************************************************************
    'サービス種類　吹き出し画面においてテンプレートとなるPropertyです
    '   テンプレートとなるの画面においては必ずOverridesすること
    '**************************************************************************************************
    Public Overrides ReadOnly Property 画面_base背景 As PictureBox
        Get
            ' Each override below returns one concrete control of the form so the base class can
            ' read and set it; the cast is only to the field's own declared type.
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).base背景
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_picタイトル As PictureBox
        Get
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).picタイトル
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lblサービス種類タイトル As Label
        Get
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).lblサービス種類タイトル
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_dateカレンダー As MyCalendar
        Get
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).dateカレンダー
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_text開始時間 As MyTime
        Get
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).time開始時間
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_text終了時間 As MyTime
        Get
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).time終了時間
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl時間間隔 As Label
        Get
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).lblDuration
        End Get
    End Property
    ''' <summary>
    ''' The form has no start-date or end-date panel, so this and 画面_lbl終了日 return Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_lbl開始日 As My3Dパネル
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl終了日 As My3Dパネル
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lblMsg As Label
        Get
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).lblMsg
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl単位数 As Label
        Get
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).lbl単位数
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl事業所名称 As Label
        Get
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).lbl事業所名称
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_OK_ボタン As Button
        Get
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).btnOK
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_Cancel_ボタン As Button
        Get
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).btnCancel
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_削除_ボタン As Button
        Get
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).btn削除
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_ツールチップ As ToolTip
        Get
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).ToolTip1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_なし As RadioButton
        Get
            ' The generically named buttons map to the strengthening-addon choices in reverse
            ' order: 395 is none, 394 is Ⅰイ, 393 is Ⅰロ.
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).RadioButton395
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰイ As RadioButton
        Get
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).RadioButton394
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰロ As RadioButton
        Get
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).RadioButton393
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_事業所提供地域 As Panel
        Get
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).Panel2
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_中山間地域事業所 As CheckBox
        Get
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).CheckBox1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_中山間地域利用者 As CheckBox
        Get
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).CheckBox4
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_なし As RadioButton
        Get
            ' RadioButton1 to RadioButton5 stand for none and levels Ⅰ to Ⅳ; level Ⅴ uses a
            ' separately named button.
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).RadioButton1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅰ As RadioButton
        Get
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).RadioButton2
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅱ As RadioButton
        Get
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).RadioButton3
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅲ As RadioButton
        Get
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).RadioButton4
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅳ As RadioButton
        Get
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).RadioButton5
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅴ As RadioButton
        Get
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).rb処遇改善加算Ⅴ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_なし As RadioButton
        Get
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).radio特定処遇改善加算_なし
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅰ As RadioButton
        Get
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).radio特定処遇改善加算_Ⅰ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅱ As RadioButton
        Get
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).radio特定処遇改善加算_Ⅱ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算 As Panel
        Get
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).pnl特定処遇改善加算
        End Get
    End Property
    '同一建物居住減算(追加 2021/09/13)
    Public Overrides ReadOnly Property 画面_同一建物居住減算_なし As RadioButton
        Get
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).radio同一建物居住減算_なし
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_同一建物居住減算_20人以上 As RadioButton
        Get
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).radio同一建物居住減算_20人以上
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_同一建物居住減算_50人以上 As RadioButton
        Get
            Return (CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)).radio同一建物居住減算_50人以上
        End Get
    End Property

    Public Overrides ReadOnly Property 週間データ用_曜日() As String
        Get
            ' The weekday text is read straight from the schedule entry held in mData, so that
            ' entry must still be a c月間スケジュール62_予防訪問入浴.
            Return CType(mData.スケジュールデータ, c月間スケジュール62_予防訪問入浴)._週間データ用_曜日
        End Get
    End Property

    Overrides Function Createサービス種類別スケジュール(
                                                        ByVal サービス開始日時 As Date,
                                                        ByVal サービス終了日時 As Date,
                                                        jjV2 As cCashJigyosyo
                                                        ) As c請求_基本
        Dim temp As c月間スケジュール62_予防訪問入浴 = Nothing
        With CType(mData.スケジュールデータ, c月間スケジュール62_予防訪問入浴)
            ' The new entry takes the given start and end times and the jjV2 cache. It copies the
            ' service type (converted by ToInt), update key, public-funding list, both flags and
            ' the strengthening and area addons from the current entry. The three 加算_ arguments
            ' come from base-class members.
            temp = New c月間スケジュール62_予防訪問入浴(ToInt(.サービス種類, False),
                                                         True,
                                                         .更新キー,
                                                         jjV2,
                                                         mData.請求_利用者情報.公費リスト,
                                                         サービス開始日時,
                                                         サービス終了日時, ._s有無_清拭_部分浴, ._s有無_2人職員, .対象_XX_サービス提供体制強化, .Is中山間地域_事業所加算, .Is中山間地域_利用者加算,
                                                         加算_介護職員処遇改善加算,
                                                         加算_同一建物居住減算_20人以上Or50人以上,
                                                         加算_介護職員等特定処遇改善加算)
        End With
        '
        Return temp
    End Function

    Overrides Sub クライアントForm_Myプログラム開始()

        ' Weekly mode has its own control setup, while monthly mode only needs the calendar shown;
        ' 初期表示処理 runs last because it is what finally enables recomputing.
        With CType(クライアントForm, f吹き出し_62_予防訪問入浴)

            '[項目0] コントロールの初期化
            InitContorols()

            If データ_週間or月間 = 吹き出し_週間or月間.週間 Then
                InitControls_週間()
            Else
                .dateカレンダー.Visible = True
            End If

            'ToolTips　必要な時に講座する。
        End With

        '初期表示処理
        初期表示処理()

    End Sub
    ''' <summary>
    ''' Only the reference is dropped here.
    ''' </summary>
    Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub
    Overrides Function Getデータ_基本() As cデータ_基本
        Return Me.mData
    End Function

    Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return Me.クライアントForm
    End Function

    ''' <summary>
    ''' isNew is not consulted; the result depends only on the two staff-treatment addon checks,
    ''' either of which rejects the data.
    ''' </summary>
    Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean

        '介護職員等特定処遇改善加算 - 20210326
        '算定値が未設定 OrElse 算定要件がNG の場合はNG
        If is介護職員処遇改善加算_算定値_未設定() Then Return False
        If is介護職員等特定処遇改善加算_算定要件NG() Then Return False

        Return True

    End Function

    Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean

        ' The assertion stops on a missing cache before anything else runs.
        _Assert(Not (iキャッシュ_データ Is Nothing), "プロパティ確認：事業所情報がNothing")
        'エラーの場合はアイテムがひとり以上
        errItems = New List(Of String)
        Dim errH As Boolean = True              'bool True:エラーなし
        Dim errM As String = ""
        With CType(mData.スケジュールデータ, c月間スケジュール62_予防訪問入浴)
            With iキャッシュ_データ
            End With
        End With
        Return errH
    End Function

    Sub 初期表示処理()

        Dim d As c月間スケジュール62_予防訪問入浴 = mData.スケジュールデータ

        With CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)

            ' Flags are stored as text such as "2.該当" or "1.非該当"; only the first character is
            ' compared, so "2.該当" checks the box and "1.非該当" leaves it clear.
            .chk清拭.Checked = ("2" = Mid(d._s有無_清拭_部分浴, 1, 1))
            .chk職員２人.Checked = ("2" = Mid(d._s有無_2人職員, 1, 1))
            If mData.スケジュールデータ.サービスコード = "" Then

                '週間トレースのスケジュール作成の出口

            End If

            ' The base-class display fills the shared controls and receives the day list saved by
            ' the constructor.
            Me.初期表示_共通(m提供票日付リスト)

            ' The flag has been True since declaration, so change events raised while the controls
            ' were filled were ignored; clearing it lets the next call and later user edits
            ' recompute mData.
            mIsScreen2Dataの処理中 = False                         '画面 --> mDataを表示した後は、InvokeScreen2Data()によるmData時刻算出は、ここでは許可する
            Me.InvokeScreen2Data()

        End With
        ' The office list is refreshed only after the recompute, so it sees the rebuilt entry.
        m事業所リスト.RefreshJigyosyoList()
    End Sub

    ''' <summary>
    ''' Returns True on every path, including when it skips because a run is already in progress.
    ''' </summary>
    Overrides Function InvokeScreen2Data() As Boolean


        If Me.mIsScreen2Dataの処理中 Then Return True                          'すでに処理中の時は実施しない
        ' Setting the flag before the base call keeps events raised by the writes below, such as
        ' changing the OK button, from recursing into this method.
        Me.mIsScreen2Dataの処理中 = True                    'この間でImvokeScreen2Dataの再発生は抑止する

        '画面からmDataへの値のセット
        '----------------------------

        MyBase.InvokeScreen2Data()

        '事前変数宣言
        Dim 開始時間 As String = ""
        Dim 終了時間 As String = ""

        With CType(Me.mData.スケジュールデータ, c月間スケジュール62_予防訪問入浴)
            ' Both flags and the service code are reset first, then only checked boxes set "2.該当",
            ' so clearing a box reverts its flag. Example: chk清拭 on and chk職員２人 off give "2.該当"
            ' and "1.非該当".
            ._s有無_清拭_部分浴 = "1.非該当"
            ._s有無_2人職員 = "1.非該当"
            .サービスコード = ""


            'サービス種類別画面入力領域------------------
            'ラジオボタンのデータからmDataへの表現（日本語）

            With CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)

                ' OK is disabled before the rebuild; this method itself never turns it back on.
                .btnOK.Enabled = False

                If .chk清拭.Checked Then
                    CType(Me.mData.スケジュールデータ, c月間スケジュール62_予防訪問入浴)._s有無_清拭_部分浴 = "2.該当"
                End If

                If .chk職員２人.Checked Then
                    CType(Me.mData.スケジュールデータ, c月間スケジュール62_予防訪問入浴)._s有無_2人職員 = "2.該当"
                End If

                'type_time開始時間
                If DateJpModule.IsDate(.time開始時間.Text) Then

                    開始時間 = 画面_text開始時間.Text

                End If
                'type_time終了時間
                If DateJpModule.IsDate(.time終了時間.Text) Then

                    終了時間 = 画面_text終了時間.Text

                End If

            End With

            '
            'ストラクチャーにデータが入ったので、このあとはスケジュール単位の処理とする

            Dim msg As String = ""

            ' A non-empty message is stored on the entry and shown on the form, the unit label is
            ' blanked and the title is repainted. Otherwise the entry is rebuilt.
            If Not msg = "" Then
                .ErrMsg = msg '画面クレ
                With CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)
                    .lblMsg.Text = msg
                    .lbl単位数.Text = ""
                End With
                Me.クライアントForm.picタイトル.Refresh()
            Else

                ' The rebuilt object replaces mData.スケジュールデータ, so later casts to
                ' c月間スケジュール62_予防訪問入浴 depend on the rebuild returning that type.
                Me.mData.スケジュールデータ = Me.クライアントForm_スケジュール再作成と単位数計算()
                '再作成でき次第リターン

            End If

        End With
        ' Clearing the flag lets the next user change trigger another recompute.
        Me.mIsScreen2Dataの処理中 = False

        Return True

    End Function
    '吹き出し値 VALUE CHNAGED に共通
    Private Sub クライアントForm_Value_Changed(sender As Object, e As EventArgs)
        ' Checkbox changes made while a recompute is running return here at once instead of
        ' starting a nested one.
        If mIsScreen2Dataの処理中 Then Return
        Me.InvokeScreen2Data()
    End Sub

    '[項目0] 吹き出し内の各項目にハンドラをセットする
    Private Sub AddHandler_Sub()
        '吹き出し値 VALUE CHNAGED に共通
        With CType(Me.クライアントForm, f吹き出し_62_予防訪問入浴)
            ' Only the two service-specific checkboxes are wired here; time and calendar changes
            ' arrive through the overridden base handlers below.
            AddHandler .chk清拭.CheckedChanged, AddressOf クライアントForm_Value_Changed '清拭
            AddHandler .chk職員２人.CheckedChanged, AddressOf クライアントForm_Value_Changed

        End With
        End Sub

    '画面の項目変更時に共通処理させる
    '-----------------------------------------------------------------------------------------
    Overrides Sub クライアントForm_XX_時間_TextChanged(sender As Object, e As EventArgs)
        ' The base handler runs first, then the recompute, unless one is already under way.
        MyBase.クライアントForm_XX_時間_TextChanged(sender, e)
        If Me.mIsScreen2Dataの処理中 Then Return
        Me.InvokeScreen2Data()
    End Sub

    Overrides Sub クライアントForm_Clickカレンダー日付(sender As MyCalendar, clickDate As Date, dayList() As Boolean)
        ' The base class handles the click and day list first; the screen is then written back to
        ' mData the same way as for other edits.
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)
        '-----------------------------------------------------------------------------------------
        '月間スケジュールは日付クリックでkickされることなく発生するため改善が必要
        '-----------------------------------------------------------------------------------------

        If Me.mIsScreen2Dataの処理中 Then Return
        Me.InvokeScreen2Data()


    End Sub

    '********************************************************
    'データメンバーの宣言
    '********************************************************
    Public WithEvents クライアントForm As f吹き出し_62_予防訪問入浴
    ''' <summary>
    ''' Holds the current schedule entry and the billing user information that Createサービス種類別スケジュール
    ''' reads.
    ''' </summary>
    Public mData As c吹き出し_データ_共通

    ''' <summary>
    ''' Always 32 slots after construction; slot 0 is never set.
    ''' </summary>
    Private m提供票日付リスト() As Boolean
    ''' <summary>
    ''' Starts True so no recompute happens until 初期表示処理 clears it.
    ''' </summary>
    Private mIsScreen2Dataの処理中 As Boolean = True

End Class
