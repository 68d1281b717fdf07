Imports FCLib

''' <summary>
''' One fax cover sheet of the FAX 連絡票 screen: date, priority (区分), kind of recipient, recipient
''' with its contacts and numbers, number of pages, title and text.
''' </summary>
Partial Public Class My日常業務_FAX連絡票_行

    Public Sub New()
        InitializeComponent()
        cmb区分.Items.AddRange(New Object() {"なし", "重要", "至急"})
    End Sub

    Public Overrides ReadOnly Property 画面_行番号lbl As Label
        Get
            Return lbl行番号
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_年月日 As MyDate
        Get
            Return Date作成日
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_内容 As TransTextbox
        Get
            Return txt内容
        End Get
    End Property

    Public Overrides Sub AddHandler_Sub()
        MyBase.AddHandler_Sub()
        For Each c As Control In New Control() {cmb区分, txt表題, txt送信先, txt担当者1, txt担当者2, txt送信枚数, txtTEL.TextBox1, txtFAX.TextBox1}
            AddHandler c.Click, AddressOf Me.コントロールClick
            AddHandler c.TextChanged, AddressOf Me.コントロールTextChanged
        Next
        For Each rb As RadioButton In New RadioButton() {rb宛先_事業所, rb宛先_利用者, rb宛先_その他}
            AddHandler rb.Click, AddressOf Me.コントロールClick
            AddHandler rb.CheckedChanged, AddressOf Me.コントロールTextChanged
        Next
    End Sub

    ''' <summary>Empties every field (a new sheet starts blank).</summary>
    Public Overrides Sub _ClearControls()
        MyBase._ClearControls()
        cmb区分.Text = ""
        rb宛先_事業所.Checked = False
        rb宛先_利用者.Checked = False
        rb宛先_その他.Checked = False
        txt表題.Text = ""
        txt内容._MyText = ""
        txt送信先.Text = ""
        txt担当者1.Text = ""
        txt担当者2.Text = ""
        txtTEL._My電話番号 = ""
        txtFAX._My電話番号 = ""
        txt送信枚数.Text = ""
    End Sub

End Class
