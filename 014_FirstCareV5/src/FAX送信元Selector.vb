' Written from its user (dlg利用提供票_送信票: the sender block of the FAX cover sheet, restored from and saved to the ini file).
''' <summary>
''' The sender of a FAX cover sheet: the own office it is sent from (or the facility itself), the name
''' printed for it, and the staff member who sends it. Choosing an office puts its name in the name box,
''' which can then be changed.
''' </summary>
Public Class FAX送信元Selector
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The own offices that provide services, plus the facility itself (key "", shown first).
    ''' </summary>
    Public Class c自社事業所ComboBox
        Inherits System.Windows.Forms.ComboBox

        Public Const 施設の表示 As String = "（施設）"

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
        End Sub

        ''' <summary>Lists the facility and the own offices that provide services (each office once).</summary>
        Public Sub LoadItems()
            Items.Clear()
            Items.Add(New cComboData(施設の表示, ""))
            Dim done As New HashSet(Of String)
            For Each kv In mCashManager.Get自社情報().GetList_サービス提供分のみ自社事業所_保険外サービスを含まない()
                Dim pk As String = kv.Value.PK_事業所
                If String.IsNullOrEmpty(pk) OrElse Not done.Add(pk) Then Continue For
                Items.Add(New cComboData(kv.Value.個別名称, pk))
            Next
        End Sub

        ''' <summary>Selects the facility (is施設) or the office with the key; the name is left to the caller.</summary>
        Public Sub SelectItemBy事業所PK_Key(ByVal i事業所PK_Key As String, ByVal is施設 As Boolean, ByVal i事業所名 As String)
            If Items.Count = 0 Then LoadItems()
            For i As Integer = 0 To Items.Count - 1
                Dim key As String = CType(Items(i), cComboData).内部キー
                If (is施設 AndAlso key = "") OrElse (Not is施設 AndAlso key <> "" AndAlso key = i事業所PK_Key) Then
                    SelectedIndex = i
                    Exit Sub
                End If
            Next
        End Sub
    End Class

    Friend WithEvents lbl事業所 As New Label With {.Text = "送信元事業所", .Location = New Point(3, 8), .Size = New Size(110, 20)}
    Friend WithEvents cbo自社事業所 As New c自社事業所ComboBox With {.Location = New Point(118, 4), .Size = New Size(440, 24)}
    Friend WithEvents lbl事業所名 As New Label With {.Text = "印字する名称", .Location = New Point(3, 42), .Size = New Size(110, 20)}
    Friend WithEvents txt事業所名 As New TextBox With {.Location = New Point(118, 38), .Size = New Size(440, 24)}
    Friend WithEvents lbl送信者 As New Label With {.Text = "送信者", .Location = New Point(3, 76), .Size = New Size(110, 20)}
    Friend WithEvents cbo送信者 As New ComboBox With {.Location = New Point(118, 72), .Size = New Size(240, 24), .DropDownStyle = ComboBoxStyle.DropDownList}

    Public Sub New()
        Controls.AddRange(New Control() {lbl事業所, cbo自社事業所, lbl事業所名, txt事業所名, lbl送信者, cbo送信者})
        Me.Size = New Size(567, 110)
    End Sub

    Private Sub FAX送信元Selector_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If DesignMode Then Exit Sub
        ' The owner may have filled and selected them already (SelectItemBy事業所PK_Key, Select送信者).
        If cbo自社事業所.Items.Count = 0 Then cbo自社事業所.LoadItems()
        If cbo送信者.Items.Count > 0 Then Exit Sub
        For Each s As cデータ_ログイン In mCashManager.mSyokuinJoho
            If s Is Nothing OrElse Not s.IsYuko Then Continue For
            cbo送信者.Items.Add(New cComboData(s.氏名, s.SyokuinCode))
        Next
    End Sub

    ''' <summary>The office chosen; Nothing when none is chosen or the facility is.</summary>
    Public ReadOnly Property 送信元事業所情報 As cCashJigyosyo
        Get
            Dim cd As cComboData = TryCast(cbo自社事業所.SelectedItem, cComboData)
            If cd Is Nothing OrElse cd.内部キー = "" Then Return Nothing
            Return mCashManager.Get_サービス事業所情報_PK_Key(cd.内部キー)
        End Get
    End Property

    ''' <summary>True when the facility itself is the sender.</summary>
    Public ReadOnly Property 送信元Is施設 As Boolean
        Get
            Dim cd As cComboData = TryCast(cbo自社事業所.SelectedItem, cComboData)
            Return cd IsNot Nothing AndAlso cd.内部キー = ""
        End Get
    End Property

    ''' <summary>The name printed for the sender.</summary>
    Public Property 送信元事業所名 As String
        Get
            Return txt事業所名.Text
        End Get
        Set(ByVal value As String)
            txt事業所名.Text = If(value, "")
        End Set
    End Property

    Public ReadOnly Property 送信者キー As String
        Get
            Return cComboData.get__pValue(cbo送信者)
        End Get
    End Property

    Public ReadOnly Property 送信者名 As String
        Get
            Return If(cbo送信者.SelectedItem Is Nothing, "", cbo送信者.SelectedItem.ToString())
        End Get
    End Property

    ''' <summary>Selects the staff member with the key (the list is filled first when empty).</summary>
    Public Sub Select送信者(ByVal i送信者キー As String)
        If cbo送信者.Items.Count = 0 Then FAX送信元Selector_Load(Me, EventArgs.Empty)
        For i As Integer = 0 To cbo送信者.Items.Count - 1
            If CType(cbo送信者.Items(i), cComboData).内部キー = i送信者キー Then
                cbo送信者.SelectedIndex = i
                Exit Sub
            End If
        Next
    End Sub

    Private Sub cbo自社事業所_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo自社事業所.SelectedIndexChanged
        Dim cd As cComboData = TryCast(cbo自社事業所.SelectedItem, cComboData)
        If cd Is Nothing OrElse cd.内部キー = "" Then Exit Sub
        txt事業所名.Text = cd.表示テキスト
    End Sub

End Class
