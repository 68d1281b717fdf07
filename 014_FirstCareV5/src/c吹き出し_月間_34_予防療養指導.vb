''' <summary>
''' 予防療養指導管理の存在する吹き出しクラス
''' </summary>
Public Class c吹き出し_月間_34_予防療養指導
Inherits c吹き出し_画面_共通

    ''' <summary>
    ''' Form owned by this object. Every 画面_ property below returns one of its controls, so the base
    ''' class works on this form only through those properties.
    ''' </summary>
    Public WithEvents クライアントForm As f吹き出し_34_予防療養指導
    ''' <summary>
    ''' Holds the schedule being edited. It is cast back to c月間スケジュール34_予防療養指導 wherever its fields
    ''' are read or written, and InvokeScreen2Data replaces its スケジュールデータ after each recompute.
    ''' </summary>
    Public mData As c吹き出し_データ_共通
    ''' <summary>
    ''' Provision-sheet day flags indexed by day number 1 to 31. Element 0 is never set, and the
    ''' array is passed to 初期表示_共通 during the initial display.
    ''' </summary>
    Private m提供票日付リスト() As Boolean

    ''' <summary>
    ''' Runs in a fixed order: it creates the form, registers it in Run, captures the designer radio
    ''' texts, attaches the handlers and builds mData. Only after that does it copy the
    ''' provision-sheet day flags. The attached handlers stay idle until 初期表示処理 clears
    ''' mIsScreen2Dataの処理中.
    ''' </summary>
    Sub New(ByRef iスケジュールデータ As c月間スケジュール34_予防療養指導,
            ByRef riyosyaInf As c請求_利用者情報,
            ByRef i提供票_日付リスト() As Boolean,
            ByVal i中山間地域事業所リスト As List(Of String),
            ByVal i中山間地域利用者リスト As List(Of String)
           )
        '2018/1/30
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)
        '2018/1/30

        クライアントForm = New f吹き出し_34_予防療養指導
        ' The form already registered in Run.クライアントForm is kept in Run.SaveクライアントForm before this
        ' new form takes its place.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm

        ' The designer texts of the two radio buttons are saved before setGrouBoxコントロール can
        ' overwrite them with "なし"/"あり" for 資格者区分 6. Every other 区分 writes these saved texts back,
        ' so switching away from 6 restores the labels.
        Me.NameRb同一建物居住減算_1 = クライアントForm.rb同一建物居住減算_1.Text
        Me.NameRb同一建物居住減算_2 = クライアントForm.rb同一建物居住減算_2.Text

        ' The handlers are attached before any data is loaded. They do nothing yet, because
        ' mIsScreen2Dataの処理中 starts as True.
        Me.AddHandler_Sub()

        ' mData combines the base class control list, the user information and the schedule passed
        ' in; its fourth argument is Nothing.
        mData = New c吹き出し_データ_共通(MyBase.CreateControlList, riyosyaInf, iスケジュールデータ, Nothing)

        '2017/12/26 
        チェック用中山間地域事業所リスト = i中山間地域事業所リスト
        チェック用中山間地域利用者リスト = i中山間地域利用者リスト

        ' ReDim with 31 gives elements 0 to 31, so a day number indexes the array directly and
        ' element 0 stays False.
        ReDim m提供票日付リスト(31)
        ' With a provision-sheet list, the calendar is disabled and days 1 to 31 are copied, so
        ' the input needs at least 32 elements. With Nothing, every day stays False and the
        ' calendar stays enabled.
        If Not i提供票_日付リスト Is Nothing Then
            クライアントForm.dateカレンダー.Enabled = False
            ' The post-tested loop starts at 1 and stops after i reaches 32, so the body runs
            ' exactly 31 times, once for each day 1 to 31.
            Dim i = 1
            Do
                m提供票日付リスト(i) = i提供票_日付リスト(i)
                i += 1
            Loop While i <= 31
        End If

    End Sub

    ''' <summary>
    ''' 画面_背景:背景となるPictureBoxコントロール
    ''' </summary>
    Public Overrides ReadOnly Property 画面_base背景() As System.Windows.Forms.PictureBox
        Get
            Return Me.クライアントForm.base背景
        End Get
    End Property

    ''' <summary>
    ''' 画面_picタイトル:タイトルバーであるPictureBoxコントロール
    ''' </summary>
    Public Overrides ReadOnly Property 画面_picタイトル() As System.Windows.Forms.PictureBox
        Get
            Return Me.クライアントForm.picタイトル
        End Get
    End Property

    ''' <summary>
    ''' 画面_lblサービス種類タイトル:サービス種類表示ラベル
    ''' </summary>
    Public Overrides ReadOnly Property 画面_lblサービス種類タイトル() As System.Windows.Forms.Label
        Get
            Return Me.クライアントForm.lblサービス種類タイトル
        End Get
    End Property

    ''' <summary>
    ''' 画面_dateカレンダー:数字カレンダー
    ''' </summary>
    Public Overrides ReadOnly Property 画面_dateカレンダー() As MyCalendar
        Get
            Return Me.クライアントForm.dateカレンダー
        End Get
    End Property

    ''' <summary>
    ''' 画面_text開始時間:開始時間入力用MyTimeコントロール
    ''' </summary>
    Public Overrides ReadOnly Property 画面_text開始時間() As MyTime
        Get
            Return Me.クライアントForm.time開始時間
        End Get
    End Property

    ''' <summary>
    ''' 画面_text終了時間:終了時間入力用MyTimeコントロール
    ''' </summary>
    Public Overrides ReadOnly Property 画面_text終了時間() As MyTime
        Get
            Return Me.クライアントForm.time終了時間
        End Get
    End Property

    ''' <summary>
    ''' 画面_lbl時間間隔:時間間隔表示ラベル
    ''' </summary>
    Public Overrides ReadOnly Property 画面_lbl時間間隔() As System.Windows.Forms.Label
        Get
            Return Me.クライアントForm.lblDuration
        End Get
    End Property

    ''' <summary>
    ''' 画面_lbl開始日:開始日入力用ラベル
    ''' </summary>
    Public Overrides ReadOnly Property 画面_lbl開始日() As My3Dパネル
        Get
            ' This screen has no start-date panel, so callers of 画面_lbl開始日 always receive Nothing.
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' 画面_lbl終了日:終了日入力用ラベル
    ''' </summary>
    Public Overrides ReadOnly Property 画面_lbl終了日() As My3Dパネル
        Get
            ' Like the start date, no end-date panel exists here, so Nothing is returned.
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' 画面_lblMsg:メッセージ出力用ラベル
    ''' </summary>
    Public Overrides ReadOnly Property 画面_lblMsg() As System.Windows.Forms.Label
        Get
            Return Me.クライアントForm.lblMsg
        End Get
    End Property

    ''' <summary>
    ''' 画面_lbl単位数:単位数表示用ラベル
    ''' </summary>
    Public Overrides ReadOnly Property 画面_lbl単位数() As System.Windows.Forms.Label
        Get
            Return Me.クライアントForm.lbl単位数
        End Get
    End Property

    ''' <summary>
    ''' 画面_lbl事業所名称:事業所名称表示ラベル
    ''' </summary>
    Public Overrides ReadOnly Property 画面_lbl事業所名称() As System.Windows.Forms.Label
        Get
            Return Me.クライアントForm.lbl事業所名称
        End Get
    End Property

    ''' <summary>
    ''' 画面_OK_ボタン:OKボタン
    ''' </summary>
    Public Overrides ReadOnly Property 画面_OK_ボタン() As System.Windows.Forms.Button
        Get
            Return Me.クライアントForm.btnOK
        End Get
    End Property

    ''' <summary>
    ''' 画面_Cancel_ボタン:Cancel ボタン
    ''' </summary>
    Public Overrides ReadOnly Property 画面_Cancel_ボタン() As System.Windows.Forms.Button
        Get
            Return Me.クライアントForm.btnCancel
        End Get
    End Property

    ''' <summary>
    ''' 画面_削除_ボタン:[削除] ボタン 
    ''' </summary>
    Public Overrides ReadOnly Property 画面_削除_ボタン() As System.Windows.Forms.Button
        Get
            Return Me.クライアントForm.btn削除
        End Get
    End Property

    ''' <summary>
    ''' 画面_ツールチップ:ToolTip
    ''' </summary>
    Public Overrides ReadOnly Property 画面_ツールチップ() As System.Windows.Forms.ToolTip
        Get
            Return Me.クライアントForm.ToolTip1
        End Get
    End Property

    ''' <summary>
    ''' 事業所提供地域パネル
    ''' </summary>
    Public Overrides ReadOnly Property 画面_事業所提供地域() As System.Windows.Forms.Panel
        Get
            ' Panel2 of the form serves as the provider-area panel for the base class.
            Return Me.クライアントForm.Panel2
        End Get
    End Property

    ''' <summary>
    ''' 画面_中山間地域事業所_サービス費区分 中山間地域事業所チェックボックス
    ''' </summary>
    Public Overrides ReadOnly Property 画面_中山間地域事業所() As System.Windows.Forms.CheckBox
        Get
            Return Me.クライアントForm.chk中山間_小規模事業所加算
        End Get
    End Property
    ''' <summary>
    ''' 利用者住所　中山間地域利用者チェックボックス
    ''' </summary>
    Public Overrides ReadOnly Property 画面_中山間地域利用者() As System.Windows.Forms.CheckBox
        Get
            Return Me.クライアントForm.chk中山間_居住者サービス加算
        End Get
    End Property
    ''' <summary>
    ''' 週間データ用_曜日
    ''' </summary>
    Public Overrides ReadOnly Property 週間データ用_曜日() As String
        Get
            ' The cast throws InvalidCastException if mData holds a schedule of another type.
            Return CType(Me.mData.スケジュールデータ, c月間スケジュール34_予防療養指導)._週間データ用_曜日
        End Get
    End Property

    ''' <summary>
    ''' サービス種類別月間予定クラスを作成する
    ''' </summary>
    ''' <param name="サービス開始日時"></param>
    ''' <param name="サービス終了日時"></param>
    Public Overrides Function Createサービス種類別スケジュール(ByVal サービス開始日時 As Date, ByVal サービス終了日時 As Date, ByVal jjV2 As cCashJigyosyo) As c請求_基本
        '変換
        Dim s種類別データ As c月間スケジュール34_予防療養指導 = Nothing

        ' Every argument except the two dates, the provider cache jjV2 and the user's
        ' public-expense list is copied from the current schedule fields. Those fields were last
        ' written by InvokeScreen2Data, and their order must match the constructor's parameter
        ' order.
        With CType(Me.mData.スケジュールデータ, c月間スケジュール34_予防療養指導)

            s種類別データ = New c月間スケジュール34_予防療養指導(
                                                            fc.ToInt(.サービス種類),
                                                            True,
                                                            .更新キー,
                                                            jjV2,
                                                            mData.請求_利用者情報.公費リスト,
                                                            サービス開始日時,
                                                            サービス終了日時,
                                                            ._s資格者区分,
                                                            ._s指導費区分,
                                                            ._s薬学的管理指導,
                                                            ._sがん患者,
                                                            ._s医療機関または薬局の薬剤師,
                                                            ._s准看護師,
                                                            .対象_XX_同一建物居住減算_20人以上or50人以上,
                                                            ._sサポート薬局,
                                                            .Is中山間地域_事業所加算,
                                                            .Is中山間地域_利用者加算
                                                                )

        End With

        ' A new object is returned, and mData's own schedule is left unchanged here.
        Return s種類別データ
    End Function

    ''' <summary>
    ''' クライアントFormのMyプログラム開始時処理。
    ''' コントロール初期化等
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        ' Common control setup runs first. Weekly mode then gets its own setup, while monthly mode
        ' shows the calendar; 初期表示処理 loads the data only after both.
        With Me.クライアントForm
            '共通設定
            InitContorols()

            If Me.データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
                InitControls_週間()
            Else
                .dateカレンダー.Visible = True

            End If
        End With

        Me.初期表示処理()
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        ' After this, every 画面_ property and handler that touches クライアントForm would dereference
        ' Nothing.
        Me.クライアントForm = Nothing
    End Sub


    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Me.mData
    End Function

    ''' <summary>
    ''' クライアントフォームを返す
    ''' </summary>
    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return Me.クライアントForm
    End Function

    ''' <summary>
    ''' 入力データの検証
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' チェック
    ''' </summary>
    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean
        ' errItems is ByRef, so on each call the caller's variable is replaced by a new empty
        ' list.
        fc._Assert(Not iキャッシュ_データ Is Nothing, "プロパティ確認：事業所情報がNothing")

        errItems = New List(Of String)
        Dim st As Boolean = True
        Dim msg As String = ""

        With CType(Me.mData.スケジュールデータ, c月間スケジュール34_予防療養指導)
            With iキャッシュ_データ

            End With
        End With
        Return st
    End Function

    ''' <summary>
    ''' 初期表示処理。フォームにデータを設定する
    ''' </summary>
    Public Sub 初期表示処理()

        With クライアントForm
            Dim sData As c月間スケジュール34_予防療養指導 = CType(mData.スケジュールデータ, c月間スケジュール34_予防療養指導)

            ' The combo only shows a selection when the stored string equals one of its items
            ' exactly.
            .cmb資格者区分.SelectedItem = sData._s資格者区分
            ' The branch is chosen by fc.ToInt of the stored 資格者区分. Only 区分 1, 3 and 6 set
            ' controls; the other 区分 leave the designer states untouched.
            If 1 = fc.ToInt(sData._s資格者区分) Then
                '1 医師・歯科医師
                .radio居宅療養管理指導費_Ⅰ.Checked = 1 = fc.ToInt(sData._s資格者区分) AndAlso 1 = fc.ToInt(sData._s指導費区分)
                ' These two radios reverse the "1."/"2." prefixes that InvokeScreen2Data puts on
                ' 指導費区分.
                .radio居宅療養管理指導費_Ⅱ.Checked = 1 = fc.ToInt(sData._s資格者区分) AndAlso 2 = fc.ToInt(sData._s指導費区分)

            ElseIf 3 = fc.ToInt(sData._s資格者区分) Then
                '3 薬剤師

                .radio薬剤師_在宅の利用者.Checked = 1 = fc.ToInt(sData._s医療機関または薬局の薬剤師)  '1.医療機関"
                ' The radio named 在宅の利用者 maps to "1.医療機関" and 施設入所者 maps to "2.薬局", the same
                ' mapping InvokeScreen2Data writes.
                .radio薬剤師_施設入所者.Checked = 2 = fc.ToInt(sData._s医療機関または薬局の薬剤師)  '2.薬局"

                .chk薬学的管理指導加算.Checked = 2 = fc.ToInt(sData._s薬学的管理指導) '2.あり
                ' Only the first character is compared. For example, "2.該当" gives "2" and checks
                ' the box, while an empty string gives "" and leaves it unchecked.
                .chk末期がん患者.Checked = ("2" = Mid(sData._sがん患者, 1, 1))  '2.該当
            ElseIf 4 = fc.ToInt(sData._s資格者区分) Then
                '4 管理栄養士
            ElseIf 5 = fc.ToInt(sData._s資格者区分) Then
                '5 歯科衛生士
            ElseIf 6 = fc.ToInt(sData._s資格者区分) Then
                '6 准看護師

                .CheckBox1.Checked = ("2" = Mid(sData._s准看護師, 1, 1))  '2.該当

            End If


            '20019.9.12 取り急ぎ
            cVal.ToCheckBox_あり(.chkサポート薬局, cVal.Is該当(sData._sサポート薬局))
            ' Values 2 and 3 select the matching radio, and anything else, including an empty
            ' string, selects _1. One of the three is therefore always checked after loading.
            Select Case fc.ToInt(sData.対象_XX_同一建物居住減算_20人以上or50人以上)
                Case 2
                    .rb同一建物居住減算_2.Checked = True
                Case 3
                    .rb同一建物居住減算_3.Checked = True
                Case Else
                    .rb同一建物居住減算_1.Checked = True
            End Select

            ' This runs after the values are loaded, so the group enabling follows the stored
            ' 資格者区分 and may uncheck chkサポート薬局.
            Me.setGrouBoxコントロール()

            If mData.スケジュールデータ.サービスコード = "" Then

            End If

            Me.初期表示_共通(m提供票日付リスト)

            ' The flag is cleared only after all the controls are filled, so the CheckedChanged
            ' events raised above were ignored. The single explicit call then rebuilds the
            ' schedule once from the loaded form.
            mIsScreen2Dataの処理中 = False
            Me.InvokeScreen2Data()

        End With
        m事業所リスト.RefreshJigyosyoList()
    End Sub


    ''' <summary>
    ''' Enables exactly one group per 資格者区分: 1 enables the doctor group, 3 the pharmacist group and
    ''' 6 GroupBox2, while other values disable all three. The radio labels and the visibility of _3
    ''' are reset first, so every call starts from the same state.
    ''' </summary>
    Private Sub setGrouBoxコントロール()

        With クライアントForm
            Dim sData As c月間スケジュール31_療養指導 = CType(mData.スケジュールデータ, c月間スケジュール31_療養指導)

            .rb同一建物居住減算_1.Text = NameRb同一建物居住減算_1
            .rb同一建物居住減算_2.Text = NameRb同一建物居住減算_2
            .rb同一建物居住減算_3.Visible = True
            .lbl建物居住者区分.Text = "単一建物居住者"
            If fc.ToInt(sData._s資格者区分) = 1 Then
                .grp医師まはた歯科医師.Enabled = True
                .grp薬剤師.Enabled = False
                '資格なしの項目追加
                .GroupBox2.Enabled = False
            ElseIf fc.ToInt(sData._s資格者区分) = 3 Then
                .grp医師まはた歯科医師.Enabled = False
                .grp薬剤師.Enabled = True
                '資格なしの項目追加
                .GroupBox2.Enabled = False
            ElseIf fc.ToInt(sData._s資格者区分) = 6 Then
                ' For 区分 6 the building choice becomes a two-way なし/あり selection, and the third
                ' radio is hidden.
                .lbl建物居住者区分.Text = "同一建物居住減算"
                .grp医師まはた歯科医師.Enabled = False
                .grp薬剤師.Enabled = False
                .GroupBox2.Enabled = True
                .rb同一建物居住減算_1.Text = "なし"
                .rb同一建物居住減算_2.Text = "あり"
                .rb同一建物居住減算_3.Visible = False
            Else
                .grp医師まはた歯科医師.Enabled = False
                .grp薬剤師.Enabled = False
                .GroupBox2.Enabled = False
            End If

            ' Whenever the pharmacist group is disabled, the support-pharmacy box is unchecked.
            ' サポート薬局 therefore survives only for 区分 3.
            If .grp薬剤師.Enabled = True Then

            Else

                .chkサポート薬局.Checked = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Reentrancy guard shared by InvokeScreen2Data and all the handlers. It starts as True so that
    ''' events during construction and the initial display are ignored.
    ''' </summary>
    Private mIsScreen2Dataの処理中 As Boolean = True
    ''' <summary>
    ''' フォームコントロールへの変更をスケジュールデータへ反映させる
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        ' A nested call, for example from a CheckedChanged raised while this method is changing
        ' controls, returns True without doing any work.
        If mIsScreen2Dataの処理中 = True Then
            Return True
        Else
            mIsScreen2Dataの処理中 = True

            'MyBase 処理
            MyBase.InvokeScreen2Data()

            Dim s開始時間 As String = ""
            Dim s終了時間 As String = ""
            Dim s単位数 As String = ""
            Dim msg As String = ""
            With CType(mData.スケジュールデータ, c月間スケジュール34_予防療養指導)
                Dim s資格者区分 As String = ""
                Dim s指導費区分 As String = ""
                ' These defaults are stored whenever the matching control is unchecked.
                Dim s薬学的管理指導 As String = "1.なし"
                Dim sがん患者 As String = "1.非該当"
                Dim s准看護師 As String = "1.非該当"
                Dim s医療機関または薬局の薬剤師 As String = "1.非該当"
                Dim s対象_XX_同一建物居住減算_20人以上or50人以上 As String = String.Empty
                Dim sサポート薬局 As String = "1.非該当"
                Dim sサービスコード As String = ""

                With クライアントForm

                    .btnOK.Enabled = False

                    If Not .cmb資格者区分.SelectedItem Is Nothing Then
                        s資格者区分 = .cmb資格者区分.SelectedItem
                    End If

                    ' The stored value is the numeric prefix plus the radio caption, such as "1."
                    ' & caption. It stays empty when neither radio is checked, and 初期表示処理 later
                    ' reads it back with fc.ToInt.
                    If .radio居宅療養管理指導費_Ⅰ.Checked Then
                        s指導費区分 = "1." & .radio居宅療養管理指導費_Ⅰ.Text
                    End If
                    If .radio居宅療養管理指導費_Ⅱ.Checked Then
                        s指導費区分 = "2." & .radio居宅療養管理指導費_Ⅱ.Text
                    End If


                    If .radio薬剤師_在宅の利用者.Checked Then
                        s医療機関または薬局の薬剤師 = "1.医療機関"
                    End If
                    If .radio薬剤師_施設入所者.Checked Then
                        s医療機関または薬局の薬剤師 = "2.薬局"
                    End If

                    If .chk薬学的管理指導加算.Checked Then
                        s薬学的管理指導 = "2.あり"
                    End If
                    If .chk末期がん患者.Checked Then
                        sがん患者 = "2.該当"
                    End If
                    If .CheckBox1.Checked Then
                        s准看護師 = "2.該当"
                    End If

                    sサポート薬局 = cVal.FromCheckBox_該当(.chkサポート薬局)

                    ' A time is taken only when DateJpModule.IsDate accepts the text; otherwise it
                    ' stays empty.
                    If DateJpModule.IsDate(.time開始時間.Text) Then
                        s開始時間 = Me.画面_text開始時間.Text
                    End If

                    If DateJpModule.IsDate(.time終了時間.Text) Then
                        s終了時間 = Me.画面_text終了時間.Text
                    End If

                    ' The codes "1", "2" and "3" match the Select in 初期表示処理, and the value stays
                    ' empty if no radio is checked.
                    If .rb同一建物居住減算_1.Checked Then
                        s対象_XX_同一建物居住減算_20人以上or50人以上 = "1"
                    ElseIf .rb同一建物居住減算_2.Checked Then
                        s対象_XX_同一建物居住減算_20人以上or50人以上 = "2"
                    ElseIf .rb同一建物居住減算_3.Checked Then
                        s対象_XX_同一建物居住減算_20人以上or50人以上 = "3"
                    End If

                End With

                ' All the fields are written back before setGrouBoxコントロール runs, so it sees the
                ' newly selected 資格者区分.
                ._s資格者区分 = s資格者区分
                ._s指導費区分 = s指導費区分
                ._s医療機関または薬局の薬剤師 = s医療機関または薬局の薬剤師
                ._s薬学的管理指導 = s薬学的管理指導
                ._sがん患者 = sがん患者
                ._s准看護師 = s准看護師


                ._sサポート薬局 = sサポート薬局

                .対象_XX_同一建物居住減算_20人以上or50人以上 = s対象_XX_同一建物居住減算_20人以上or50人以上

                Call Me.setGrouBoxコントロール()
                ' setGrouBoxコントロール may have just unchecked the box, so the value is read again.
                ' For example, changing 区分 from 3 to 1 with the box checked stores checked at the
                ' first read, then unchecked here.
                ._sサポート薬局 = cVal.FromCheckBox_該当(クライアントForm.chkサポート薬局)

                ' The service code is reset to empty before the schedule is rebuilt below.
                .サービスコード = sサービスコード

                msg = ""

                'エラーメッセージ出力
                If msg <> "" Then
                    .ErrMsg = msg
                    With Me.クライアントForm
                        .lblMsg.Text = msg
                        .lbl単位数.Text = ""
                        .picタイトル.Refresh()
                    End With
                Else
                    ' With no message, the schedule in mData is replaced by the object that
                    ' クライアントForm_スケジュール再作成と単位数計算 returns.
                    mData.スケジュールデータ = Me.クライアントForm_スケジュール再作成と単位数計算()
                End If
            End With

            ' This is reached only if nothing above throws. An exception would leave the flag
            ' True, and from then on every handler would ignore changes.
            mIsScreen2Dataの処理中 = False

            Return True
        End If

    End Function

    ''' <summary>
    ''' Shared handler for every control registered in AddHandler_Sub. It recomputes only when no
    ''' recompute is already running.
    ''' </summary>
    Private Sub クライアントForm_Value_Changed(sender As Object, e As EventArgs)
        If Me.mIsScreen2Dataの処理中 = False Then

            With Me.クライアントForm
                'なにもしない？
            End With
            Call InvokeScreen2Data()
        End If

    End Sub

    ''' <summary>
    ''' Registers each control whose value InvokeScreen2Data reads, except the time fields and the
    ''' calendar, which have their own overrides below. A new input control needs a line here, or
    ''' its changes are not picked up.
    ''' </summary>
    Private Sub AddHandler_Sub()


        AddHandler クライアントForm.cmb資格者区分.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radio居宅療養管理指導費_Ⅰ.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radio居宅療養管理指導費_Ⅱ.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radio薬剤師_在宅の利用者.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radio薬剤師_施設入所者.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk薬学的管理指導加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk末期がん患者.CheckedChanged, AddressOf クライアントForm_Value_Changed

        '12.10.24
        AddHandler クライアントForm.CheckBox1.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chkサポート薬局.CheckedChanged, AddressOf クライアントForm_Value_Changed

        AddHandler クライアントForm.rb同一建物居住減算_1.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.rb同一建物居住減算_2.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.rb同一建物居住減算_3.CheckedChanged, AddressOf クライアントForm_Value_Changed

    End Sub

    ''' <summary>
    ''' Designer captions of rb同一建物居住減算_1 and _2, captured in the constructor before any relabeling.
    ''' </summary>
    Private NameRb同一建物居住減算_1 As String
    Private NameRb同一建物居住減算_2 As String


    ''' <summary>
    ''' The base handler runs first, then the schedule is recomputed unless a recompute is already
    ''' in progress.
    ''' </summary>
    Public Overrides Sub クライアントForm_XX_時間_TextChanged(sender As Object, e As EventArgs)
        MyBase.クライアントForm_XX_時間_TextChanged(sender, e)
        If Me.mIsScreen2Dataの処理中 = False Then
            Me.InvokeScreen2Data()
        End If
    End Sub

    ''' <summary>
    ''' The calendar click is processed by the base class before the schedule is recomputed, and the
    ''' same guard prevents nested runs.
    ''' </summary>
    Public Overrides Sub クライアントForm_Clickカレンダー日付(ByVal sender As MyCalendar, ByVal clickDate As System.DateTime, ByVal dayList() As Boolean)
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)

        If Me.mIsScreen2Dataの処理中 = False Then
            Me.InvokeScreen2Data()
        End If
    End Sub

End Class
