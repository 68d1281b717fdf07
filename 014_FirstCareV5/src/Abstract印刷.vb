Imports FCLib

''' <summary>
''' Base of the print classes. DoPrint opens the cell preview: the page list is handed to
''' doPrint各計画書毎の印刷, which fills it (one List(Of c印刷_Cell) per page), in the orientation and
''' under the document name the subclass gives. The preview is made first, so the printable size
''' (m印刷処理.PrintableSize) is known while the pages are filled.
''' </summary>
Public MustInherit Class Abstract印刷

    Protected MustOverride Sub doPrint各計画書毎の印刷(ByVal arg印刷データ As List(Of List(Of c印刷_Cell)))
    Protected MustOverride ReadOnly Property Its印刷方向() As en.印刷_方向
    Protected MustOverride ReadOnly Property 印刷ドキュメント名() As String

    Public Overridable Sub DoPrint()
        Dim w印刷プレビュー As New c印刷プレビュー(Its印刷方向, 印刷ドキュメント名)
        Dim w印刷データ As New List(Of List(Of c印刷_Cell))
        m印刷処理.PrintDataListOfList = w印刷データ
        doPrint各計画書毎の印刷(w印刷データ)
        w印刷プレビュー.Show(0, m印刷処理.PrintDataListOfList.Count - 1)
    End Sub

    ''' <summary>
    ''' The ini's privacy setting for plans and assessments (how the user's name is masked).
    ''' </summary>
    Protected ReadOnly Property Its個人情報印刷抑止_計画書_アセスメント等() As en.印刷_セキュリティ考慮
        Get
            Return CType(fc.ToInt(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等), en.印刷_セキュリティ考慮)
        End Get
    End Property

    ''' <summary>
    ''' The user's name as it is printed, masked as the privacy setting asks.
    ''' </summary>
    Protected Function Ger表示利用者氏名(ByVal FK_利用者 As String) As String
        Dim riyosya As cCashRiyosya = mCashManager.Get利用者情報(FK_利用者)
        If riyosya Is Nothing Then Return ""
        Return m印刷処理.ConvertSecretString(Its個人情報印刷抑止_計画書_アセスメント等, riyosya.simei)
    End Function

End Class

''' <summary>
''' A print class with a settings dialog (AbstractDlg印刷_ダイアログ and its subclasses). Called
''' through I印刷_計画書系_基本.DoPrint (or DoPrint) it makes the dialog (Create印刷Dialog), lets the
''' subclass preset it (Init印刷Dialog, InvokeLoad時Controlセット, then Loaded印刷ダイアログ for the
''' caller) and shows it over the parent form. OK reads the dialog back (InvokeDlg印刷Screen2Field)
''' and prints through DoPrint; Cancel prints nothing. The dialog is also made when the printer is
''' made, so a printer whose own DoPrint its caller calls directly reads the dialog's presets.
''' </summary>
Public MustInherit Class Abstract印刷_ダイアログ
    Inherits Abstract印刷
    Implements I印刷_計画書系_基本

    Private ReadOnly mParentForm As Form
    Private mIsOK後の印刷 As Boolean

    Public Event Loaded印刷ダイアログ(ByVal sender As Object, ByVal e As EventArgs) Implements I印刷_計画書系_基本.Loaded印刷ダイアログ

    Public Sub New(ByVal ParentFom As Form)
        mParentForm = ParentFom
        Create印刷Dialog()
    End Sub

    Protected MustOverride ReadOnly Property Dlg印刷() As AbstractDlg印刷_ダイアログ
    Protected MustOverride Sub Create印刷Dialog()

    ''' <summary>
    ''' Shows the dialog; after OK the print itself runs through DoPrint.
    ''' </summary>
    Public Sub Show印刷Dialog() Implements I印刷_計画書系_基本.DoPrint
        Create印刷Dialog()
        Init印刷Dialog()
        AddHandler Dlg印刷.Load, AddressOf Dlg印刷_Load
        AddHandler Dlg印刷.btnOK.Click, AddressOf Dlg印刷_btnOK_Click
        AddHandler Dlg印刷.btnCancel.Click, AddressOf Dlg印刷_btnCancel_Click
        If Dlg印刷.ShowDialog(mParentForm) <> DialogResult.OK Then Exit Sub
        mIsOK後の印刷 = True
        Try
            DoPrint()
        Finally
            mIsOK後の印刷 = False
        End Try
    End Sub

    Public Overrides Sub DoPrint()
        If Not mIsOK後の印刷 Then
            Show印刷Dialog()
            Exit Sub
        End If
        MyBase.DoPrint()
    End Sub

    Protected Overridable Sub Init印刷Dialog()
    End Sub

    ''' <summary>
    ''' Presets the dialog when it loads: the number of copies from the last print.
    ''' </summary>
    Protected Overridable Sub InvokeLoad時Controlセット()
        With Dlg印刷.cmb部数
            .Items.Clear()
            For busu As Integer = 1 To 10
                .Items.Add(busu.ToString)
            Next
            .SelectedIndex = Math.Max(0, Math.Min(.Items.Count - 1, PropRes.DlgPrintBusu - 1))
        End With
    End Sub

    ''' <summary>
    ''' Reads the dialog back before printing: the number of copies.
    ''' </summary>
    Protected Overridable Sub InvokeDlg印刷Screen2Field()
        PropRes.DlgPrintBusu = Dlg印刷.cmb部数.SelectedIndex + 1
    End Sub

    Protected Overridable Sub Dlg印刷_btnOK_Click(ByVal sender As Object, ByVal e As EventArgs)
        InvokeDlg印刷Screen2Field()
        Dlg印刷.DialogResult = DialogResult.OK
    End Sub

    Private Sub Dlg印刷_btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dlg印刷.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub Dlg印刷_Load(ByVal sender As Object, ByVal e As EventArgs)
        InvokeLoad時Controlセット()
        RaiseEvent Loaded印刷ダイアログ(Dlg印刷, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Checks the radio button of the privacy setting kept in the ini (虫食い, 塗り潰し or なし).
    ''' </summary>
    Protected Sub Set個人情報抑止ラジオボタンFromIni(ByVal rb虫食い As RadioButton, ByVal rb塗り潰し As RadioButton, ByVal rbなし As RadioButton)
        Select Case Its個人情報印刷抑止_計画書_アセスメント等
            Case en.印刷_セキュリティ考慮.虫食い
                rb虫食い.Checked = True
            Case en.印刷_セキュリティ考慮.塗り潰し
                rb塗り潰し.Checked = True
            Case Else
                rbなし.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Keeps the privacy setting chosen in the dialog in the ini.
    ''' </summary>
    Protected Sub Get個人情報印刷抑止パラメータFromラジオボタン(ByVal rb虫食い As RadioButton, ByVal rb塗り潰し As RadioButton)
        Dim value As en.印刷_セキュリティ考慮 = en.印刷_セキュリティ考慮.なし
        If rb虫食い.Checked Then
            value = en.印刷_セキュリティ考慮.虫食い
        ElseIf rb塗り潰し.Checked Then
            value = en.印刷_セキュリティ考慮.塗り潰し
        End If
        PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等 = CInt(value).ToString
    End Sub

End Class
