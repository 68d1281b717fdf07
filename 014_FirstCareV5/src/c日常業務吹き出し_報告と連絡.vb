' Runs the pop-up editor for a single report-and-contact record. The constructor copies the values
' handed over in Run.日常業務吹き出し_データ into a cデータ_日常業務_報告と連絡 bound to T_日常業務_報告連絡. It registers its
' own form in Run after saving the previous one and shows the reflect checkboxes only for a new
' record. On start, 初期表示処理 fills the form; InvokeScreen2Data ignores the screen until that has
' begun, and IsDataOK checks the copied values before saving.
Imports FCLib

Public Class c日常業務吹き出し_報告と連絡 : Inherits c日常業務吹き出し_共通

#Region "private Vars"
    Public WithEvents クライアントForm As f吹き出し_日常業務
    Public mData As cデータ_日常業務_報告と連絡
    ''' <summary>
    ''' Stays True until 初期表示処理 has run 初期表示_共通, so InvokeScreen2Data does nothing meanwhile and
    ''' cannot overwrite the values copied from Run.
    ''' </summary>
    Private mIs初期化中 As Boolean = True
#End Region
#Region "New"
    Public Sub New()
        クライアントForm = New f吹き出し_日常業務

        With クライアントForm
            .lblサービス種類タイトル.Visible = True
            .TextBox4.Text = ""
            .date登録日._My日付 = Nothing
            .time登録時間.Text = ""
        End With
        ' The previous form is kept in Run.SaveクライアントForm before this pop-up takes over
        ' Run.クライアントForm.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm
        AddHandler_Sub()

        Dim mControlList As List(Of cItemData) = CreateControlList()
        Me.mData = New cデータ_日常業務_報告と連絡(mControlList, "T_日常業務_報告連絡")

        With Me.mData
            ' An empty 更新キー marks a new record, and the reflect options are offered only then.
            .更新キー = Run.日常業務吹き出し_データ.更新キー


            クライアントForm.chk経過記録にも反映.Visible = (.更新キー = "")
            クライアントForm.chk注意事項にも反映.Visible = (.更新キー = "")

            クライアントForm.date登録日.Visible = True
            クライアントForm.time登録時間.Visible = True

            .FK_利用者 = Run.日常業務吹き出し_データ.FK_利用者
            .年月日 = Run.日常業務吹き出し_データ.年月日
            .時刻 = Run.日常業務吹き出し_データ.時刻
            .Seq番号 = Run.日常業務吹き出し_データ.Seq番号
            .分類 = Run.日常業務吹き出し_データ.分類
            .報告者 = Run.日常業務吹き出し_データ.報告者
            .報告連絡内容 = Run.日常業務吹き出し_データ.報告連絡内容
            .表示区分 = Run.日常業務吹き出し_データ.表示区分
            .表示色 = Run.日常業務吹き出し_データ.表示色
            .姓名 = Run.日常業務吹き出し_データ.姓名
            .サービス種類 = Run.日常業務吹き出し_データ.サービス種類
        End With
    End Sub
#End Region
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Me.mData
    End Function
    Public Overrides Function Getフォーム_クライアント() As Form
        Return Me.クライアントForm
    End Function
    ''' <summary>
    ''' Checks run in order, and the first failure shows its message and returns False. They read
    ''' mData, not the controls. Example: 表示区分 利用者名 with 分類 set but no user passes the either-one
    ''' rule, then fails the 利用者 rule.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        With Me.mData
            If クライアントForm.chk注意事項にも反映.Checked Then
                If "" = .分類 OrElse "" = .FK_利用者 Then
                    MsgBox("注意事項にも反映する場合は、分類と利用者名は必ず入力してください")
                    Return False
                End If

            End If

            If クライアントForm.chk経過記録にも反映.Checked Then
                If "" = .FK_利用者 Then
                    MsgBox("経過記録にも反映する場合は、利用者名は必ず入力してください")
                    Return False
                End If
            End If
            ' At least one of 分類 or user is required.
            If "" = .分類 AndAlso "" = .FK_利用者 Then
                MsgBox("分類か利用者名のいずれかを入力してください")
                Return False
            End If

            If InStr(.表示区分, "利用者") > 0 Then
                If "" = .FK_利用者 Then
                    MsgBox("表示区分が「利用者名」指定のときは、利用者は必ず入力してください")
                    Return False
                End If
            End If

            If InStr(.表示区分, "分類") > 0 Then
                If "" = .分類 Then
                    MsgBox("表示区分が「分類名」指定のときは、分類は必ず入力してください")
                    Return False
                End If
            End If
            If "" = .報告連絡内容 Then
                ' Empty content only asks for confirmation; answering Yes continues.
                If MsgBox("連絡内容が入力されていませんが、続行しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Return False
                End If
            End If
            ' Without a user, any leftover name is cleared so that no name is saved without a key.
            If "" = .FK_利用者 Then
                .姓名 = ""
            End If
        End With

        ' Resets the dialog return value to なし on success.
        Run.利用者一覧リスト付き_ダイアログ_戻り値 = en.吹き出し_戻り値.なし

        Return True

    End Function

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

#Region "必須オーバーライドメンバー"
    Public Overrides ReadOnly Property 画面_base背景 As PictureBox
        Get
            Return クライアントForm.base背景
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_Cancel_ボタン As System.Windows.Forms.Button
        Get
            Return クライアントForm.btnCancel
        End Get
    End Property
    ''' <summary>
    ''' This form has no calendar, message label, time control or date and time labels, so these
    ''' members return Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_dateカレンダー As MyCalendar
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl姓名 As Label
        Get
            Return クライアントForm.lbl姓名
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lblMsg As Label
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_OK_ボタン As Button
        Get
            Return クライアントForm.btnOK
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_picタイトル As PictureBox
        Get
            Return クライアントForm.picタイトル
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_text時間 As MyTime
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_ツールチップ As ToolTip
        Get
            Return クライアントForm.ToolTip1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_削除_ボタン As System.Windows.Forms.Button
        Get
            Return クライアントForm.btn削除
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl年月日 As Label
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl時間 As Label
        Get
            Return Nothing
        End Get
    End Property


#End Region
#Region "初期化(各種Ini関連含む)"


    ''' <summary>
    ''' The service combo stays hidden until 初期表示処理 has filled it; it is shown again at the end.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        With クライアントForm
            Me.InitContorols()
            .cmbMyサービス種別.Visible = False
        End With
        初期表示処理()
    End Sub
    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.chk経過記録にも反映.CheckedChanged, AddressOf クライアントForm_経過記録にも反映Click
        AddHandler クライアントForm.chk注意事項にも反映.CheckedChanged, AddressOf クライアントForm_注意事項にも反映Click
        AddHandler クライアントForm.cmbMyサービス種別.SelectedValueChanged, AddressOf Me.Event_値変更

    End Sub
#End Region
#Region "クライアントイベント"
    Private Sub クライアントForm_経過記録にも反映Click(sender As Object, e As EventArgs)
        ' Copies the checkbox state into the flag that IsDataOK and saving read.
        Me.mData.Is支援経過にも反映 = DirectCast(sender, CheckBox).Checked
    End Sub
    Private Sub クライアントForm_注意事項にも反映Click(sender As Object, e As EventArgs)
        Me.mData.Is注意事項にも反映 = DirectCast(sender, CheckBox).Checked
    End Sub

#End Region
#Region "Create要素"
    Private Sub initCombo()
    End Sub
#End Region
    Public Sub 初期表示処理()
        With クライアントForm
            初期表示_共通()
            mIs初期化中 = False
            .cmbMyサービス種別.init()
            ' Index 0 is a (未設定) entry with an empty key, selected as the starting value.
            .cmbMyサービス種別.Items.Insert(0, New cComboData("(未設定)", ""))
            .cmbMyサービス種別.SelectedIndex = 0
            InvokeData2Screen()
            ' For a new record, date and time come from the handed-over values and the service
            ' type from the ini default. Only this path sets IsUpdate.
            If "" = Me.mData.更新キー Then    '追加前
                .date登録日._My日付 = Me.mData.年月日
                If mAdo.isNullDate(Me.mData.時刻) Then
                    .time登録時間.Text = ""
                Else
                    .time登録時間.Text = fc.d日付関係.時間HM(Me.mData.時刻)
                End If

                .cmbMyサービス種別._Selectedbyサービス種別番号 = PropIni.ケア記録サービス種類
                Me.IsUpdate = True
            Else
                .date登録日._My日付 = Me.mData.年月日
                If mAdo.isNullDate(Me.mData.時刻) Then
                    .time登録時間.Text = ""
                Else
                    .time登録時間.Text = fc.d日付関係.時間HM(Me.mData.時刻)
                End If

                ' An existing record keeps its stored service type.
                .cmbMyサービス種別._Selectedbyサービス種別番号 = Me.mData.サービス種類

            End If
            .cmbMyサービス種別.Visible = True
        End With
    End Sub
    Public Overrides Function InvokeScreen2Data() As Boolean
        If mIs初期化中 Then
            Return True
        End If
        MyBase.InvokeScreen2Data()
        With Me.mData
            ' An empty registration date falls back to the record's 年月日.
            If mAdo.isNullDate(クライアントForm.date登録日._My日付) Then
                .Date登録日 = Me.mData.年月日
            Else
                .Date登録日 = クライアントForm.date登録日._My日付
            End If
            If DateJpModule.IsDate(クライアントForm.time登録時間.Text) Then
                ' A valid time is joined to today's date, not the record's, e.g. text 14:05 gives
                ' today at 14:05. Invalid or empty text keeps the record's 時刻.
                .Time登録日 = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.当日(False)) & " " & クライアントForm.time登録時間.Text)

            Else
                .Time登録日 = Me.mData.時刻
            End If

        End With
        With クライアントForm
            Me.mData.サービス種類 = .cmbMyサービス種別._Selectedbyサービス種別番号
        End With
        Return True
    End Function
End Class
