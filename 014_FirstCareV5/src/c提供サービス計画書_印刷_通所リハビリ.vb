Imports FCLib

''' <summary>
''' Print of the day-care rehabilitation plan (通所リハビリ計画書) with the status record. It uses the
''' day-care print dialog (the training-plan choice and the form types of day care hidden) and the
''' day-care consent and delivery sentences.
''' </summary>
Public Class c提供サービス計画書_印刷_通所リハビリ
    Inherits Abstract印刷_サービス計画_提供サービス計画書

    Private Dlg印刷_通所リハビリ As Dlg提供サービス計画書_印刷_通所介護
    Private Is印刷対象_通所リハビリ計画書 As Boolean

    Public Sub New(ByVal ParentFom As Form _
                   , ByVal argFK_利用者 As String _
                   , ByVal argArray作成状況リスト() As cデータ_基本 _
                   , ByVal argSelected作成状況リストIndex As Integer _
                   , ByVal argTargetデータ As cデータ_基本 _
                   , ByVal argKeyOf関連データ As Integer)

        MyBase.New(ParentFom, argFK_利用者, argArray作成状況リスト, argSelected作成状況リストIndex, argTargetデータ, argKeyOf関連データ, en.サービス種類.通所リハ)
    End Sub

    Protected Overrides ReadOnly Property 印刷ドキュメント名() As String
        Get
            Return "通所リハビリテーション計画書"
        End Get
    End Property

    Protected Overrides Sub Create印刷Dialog()
        Me.Dlg印刷_通所リハビリ = New Dlg提供サービス計画書_印刷_通所介護
        With Dlg印刷_通所リハビリ
            .Text = "通所リハビリテーション計画書の印刷"
            .chk通所介護計画書.Text = "通所リハビリ計画書"
            .chk機能訓練計画書.Checked = False
            .chk機能訓練計画書.Visible = False
            .gb帳票種類.Visible = False
            .txt同意欄文章.MaxLength = 35
            .txt交付欄の文章.MaxLength = 35
            .MyComboBox自社事業所名称リスト._InitCombo_認証適用後_機能訓練計画書()
        End With
    End Sub

    Protected Overrides ReadOnly Property Dlg印刷_提供サービス計画() As AbstractDlg印刷_サービス計画_提供サービス計画書
        Get
            Return Me.Dlg印刷_通所リハビリ
        End Get
    End Property

    Protected Overrides Function Create印刷用_データ_基本情報インスタンス() As Abstractデータ_提供サービス計画書_基本情報v5
        Return New cデータ_提供サービス計画書_基本情報_通所リハビリ
    End Function

    Protected Overrides Property 初期値情報_利用者同意欄文章() As String
        Get
            Return mCashManager.m初期値情報.通所介護計画書_利用者同意欄文章
        End Get
        Set(value As String)
            mCashManager.m初期値情報.通所介護計画書_利用者同意欄文章 = value
        End Set
    End Property

    Protected Overrides ReadOnly Property 利用者同意欄文章_フィールド名() As String
        Get
            Return "通所介護計画書_利用者同意欄文章"
        End Get
    End Property

    Protected Overrides ReadOnly Property 利用者同意欄文章_未設定時文字列() As String
        Get
            Return "上記の通所リハビリテーション計画について説明を受け、同意しました。"
        End Get
    End Property

    Protected Overrides Sub InvokeDlg印刷Screen2Field()
        MyBase.InvokeDlg印刷Screen2Field()

        Me.Is印刷対象_通所リハビリ計画書 = Me.Dlg印刷_通所リハビリ.chk通所介護計画書.Checked

        ' The delivery text is written to memory and storage only when the user changed it.
        If mCashManager.m初期値情報.通所介護計画書_交付欄文章 <> Me.Dlg印刷_通所リハビリ.txt交付欄の文章.Text Then
            mCashManager.m初期値情報.通所介護計画書_交付欄文章 = Me.Dlg印刷_通所リハビリ.txt交付欄の文章.Text
            Me.Save同意欄_交付欄_文章To初期値情報("通所介護計画書_交付欄文章", Me.Dlg印刷_通所リハビリ.txt交付欄の文章.Text)
        End If
    End Sub

    Protected Overrides Sub InvokeLoad時Controlセット()
        MyBase.InvokeLoad時Controlセット()
        Me.Dlg印刷_提供サービス計画.chk利用者状況.Checked = True
        Me.Dlg印刷_通所リハビリ.chk通所介護計画書.Checked = True

        If mCashManager.m初期値情報.通所介護計画書_交付欄文章 <> "" Then
            Me.Dlg印刷_通所リハビリ.txt交付欄の文章.Text = mCashManager.m初期値情報.通所介護計画書_交付欄文章
        Else
            Me.Dlg印刷_通所リハビリ.txt交付欄の文章.Text = "上記通所リハビリテーション計画書の内容を説明し、交付しました。"
        End If
    End Sub

    Protected Overrides Sub doPrint各計画書毎の印刷(ByVal arg印刷データ As List(Of List(Of c印刷_Cell)))
        MyBase.doPrint各計画書毎の印刷(arg印刷データ)

        If Not Me.Is印刷対象_通所リハビリ計画書 Then Return

        ' A plan opened on screen is printed as is; otherwise it is loaded by the plan-basis key.
        Dim xデータ計画 As cデータ_提供サービス計画書_通所リハビリ計画書
        If TypeOf (Me.PrintTargetData) Is cデータ_提供サービス計画書_通所リハビリ計画書 Then
            xデータ計画 = DirectCast(Me.PrintTargetData, cデータ_提供サービス計画書_通所リハビリ計画書)
        Else
            xデータ計画 = New cデータ_提供サービス計画書_通所リハビリ計画書
            xデータ計画.LoadData("", String.Format("[FK_計画基準] = {0}", Me.mKeyOf関連データ), "")
        End If

        If Me.Dlg印刷_通所リハビリ.MyComboBox自社事業所名称リスト.SelectedIndex > -1 Then
            xデータ計画.jigsyosyoNameSelectedBySettingDlg = Me.Dlg印刷_通所リハビリ.MyComboBox自社事業所名称リスト._GetSelected事業所名称
            xデータ計画.jigyosyoKeySelectedBySettingDlg = Me.Dlg印刷_通所リハビリ.MyComboBox自社事業所名称リスト._GetSelected事業所PK_Key
        End If

        Dim tDataList As New List(Of c印刷_Cell)
        xデータ計画.PrintKeikakusyo(Me.データ_基本情報, m印刷処理.PrintableSize.Width, tDataList, Me.Is題名に介護予防をつける)
        m印刷処理.PrintDataListOfList.Add(tDataList)
    End Sub

End Class
