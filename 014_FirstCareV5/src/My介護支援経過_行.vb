Imports FCLib

''' <summary>
''' One row of the progress record screens (居宅 support progress and provided-service progress):
''' date, time, category, place, reporter, text, print options, photo and disclosure. The service
''' type box is shown only on the provided-service screen.
''' </summary>
Partial Public Class My介護支援経過_行

    Private m分類Items As cComboData()
    Private m場所Items As cComboData()
    Private mIs分類読込み済み As Boolean
    Private mIs場所読込み済み As Boolean

    Public Sub New(ByVal isサービス種別あり As Boolean)
        InitializeComponent()
        cmbMyサービス種別.Visible = isサービス種別あり
        If isサービス種別あり Then cmbMyサービス種別.init()
        AddHandler cmb分類.ComboBox1.DropDown, AddressOf cmb分類_DropDown
        AddHandler cmb場所.ComboBox1.DropDown, AddressOf cmb場所_DropDown
    End Sub

    Public Overrides ReadOnly Property 画面_行番号lbl As Label
        Get
            Return lbl行番号
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_報告者名 As MyCombo職員情報
        Get
            Return 報告者
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_分類 As MyHistoryCombo
        Get
            Return cmb分類
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_年月日 As MyDate
        Get
            Return 年月日
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_内容 As TransTextbox
        Get
            Return 内容
        End Get
    End Property

    Public Overrides Sub AddHandler_Sub()
        MyBase.AddHandler_Sub()
        AddHandler 時刻.TextBox1.Click, AddressOf Me.コントロールClick
        AddHandler cmb場所.Click, AddressOf Me.コントロールClick
        AddHandler MyImage1.Click, AddressOf Me.コントロールClick

        AddHandler 時刻._MyChange, AddressOf Me.コントロールTextChanged
        AddHandler cmb場所.ComboBox1.TextChanged, AddressOf Me.コントロールTextChanged
        AddHandler 強調印字オプション.CheckedChanged, AddressOf Me.コントロールTextChanged
        AddHandler 印刷オプション.CheckedChanged, AddressOf Me.コントロールTextChanged
        AddHandler chk写真.CheckedChanged, AddressOf Me.コントロールTextChanged
        AddHandler chk情報公開.CheckedChanged, AddressOf Me.コントロールTextChanged
        AddHandler MyImage1.TextChanged, AddressOf Me.コントロールTextChanged
        AddHandler cmbMyサービス種別.SelectedIndexChanged, AddressOf Me.コントロールTextChanged
    End Sub

    Public Overrides Sub _ClearControls()
        MyBase._ClearControls()
        時刻.Text = "  :  "
        cmb場所.ComboBox1.Text = ""
        強調印字オプション.Checked = False
        印刷オプション.Checked = False
        chk写真.Checked = False
        chk情報公開.Checked = False
        MyImage1._Clear()
    End Sub

    ''' <summary>
    ''' Keeps the category and place histories; each list is put into its box the first time the
    ''' box is opened, so building many rows stays quick.
    ''' </summary>
    Public Sub PrepareForHistoryComboLazyLoading(ByVal 分類Items As cComboData(), ByVal 場所Items As cComboData())
        m分類Items = 分類Items
        m場所Items = 場所Items
        mIs分類読込み済み = False
        mIs場所読込み済み = False
    End Sub

    Private Sub cmb分類_DropDown(sender As Object, e As EventArgs)
        If mIs分類読込み済み Then Exit Sub
        mIs分類読込み済み = True
        履歴リスト設定(cmb分類, m分類Items)
    End Sub
    Private Sub cmb場所_DropDown(sender As Object, e As EventArgs)
        If mIs場所読込み済み Then Exit Sub
        mIs場所読込み済み = True
        履歴リスト設定(cmb場所, m場所Items)
    End Sub
    Private Shared Sub 履歴リスト設定(ByVal combo As MySentakuCombo, ByVal items As cComboData())
        If items Is Nothing Then Exit Sub
        With combo.ComboBox1
            Dim s As String = .Text
            .BeginUpdate()
            .Items.Clear()
            .Items.AddRange(items)
            .EndUpdate()
            .Text = s
        End With
    End Sub

End Class
