Imports FCLib

''' <summary>
''' One row of the daily report/message screen: date, time, category, reporter, service type, the
''' client it concerns (also picked from the client list), whether the category or the client name
''' heads it, and the text with its display colour.
''' </summary>
Partial Public Class My日常業務_報告連絡_行

    Private m表示色 As String = ""

    Public Overrides ReadOnly Property 画面_行番号lbl As Label
        Get
            Return lbl行番号
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_利用者名 As ComboBox
        Get
            Return 利用者氏名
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

    ''' <summary>
    ''' The text colour saved with the entry (a colour name); the text is drawn in it.
    ''' </summary>
    Public Property _p表示色 As String
        Get
            Return m表示色
        End Get
        Set(value As String)
            m表示色 = If(value, "")
            Dim c As Color = Color.FromName(m表示色)
            内容.ForeColor = If(m表示色 <> "" AndAlso c.IsKnownColor, c, Color.Black)
        End Set
    End Property

    Public Overrides Sub InitControls()
        MyBase.InitControls()
        cmbMyサービス種別.init()
    End Sub

    Public Overrides Sub AddHandler_Sub()
        MyBase.AddHandler_Sub()
        AddHandler 時刻.TextBox1.Click, AddressOf Me.コントロールClick
        AddHandler txt利用者名_選択.Click, AddressOf Me.コントロールClick
        AddHandler 時刻._MyChange, AddressOf Me.コントロールTextChanged
        AddHandler rb分類.CheckedChanged, AddressOf Me.コントロールTextChanged
        AddHandler rb利用者.CheckedChanged, AddressOf Me.コントロールTextChanged
        AddHandler cmbMyサービス種別.SelectedIndexChanged, AddressOf Me.コントロールTextChanged
        AddHandler 利用者氏名.SelectedIndexChanged, AddressOf Me.利用者氏名_SelectedIndexChanged
    End Sub

    Private Sub 利用者氏名_SelectedIndexChanged(sender As Object, e As EventArgs)
        txt利用者名_選択.Text = If(利用者氏名.Text = "", "一覧からお選びください", 利用者氏名.Text)
    End Sub

    Public Overrides Sub _ClearControls()
        MyBase._ClearControls()
        時刻.Text = "  :  "
        rb分類.Checked = True
        txt利用者名_選択.Text = ""
        _p表示色 = ""
    End Sub

End Class
