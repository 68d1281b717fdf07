''' <summary>
''' A modal dialog for choosing one payment method from a combo box. The caller assigns 支払方法データ_リスト,
''' fills it through Add支払方法Items, sets Default支払方法 and shows the form, whose Load copies the list
''' into the combo and preselects the default. OK stores the chosen key in 選択後_支払方法, which IsMatch
''' compares with a user's payment method for a month.
''' </summary>
Public Class d利用者請求書_支払方法選択

    Property Title As String
        Get
            Return Me.Text
        End Get
        Set(value As String)
            Me.Text = value
        End Set
    End Property


    Public Property Default支払方法 As String
    Public Property 支払方法データ_リスト As List(Of FCLib.cComboData)
    Public Property 選択後_支払方法 As String


    ''' <summary>
    ''' The list is not created here, so the caller must assign it before calling.
    ''' </summary>
    Public Sub Add支払方法Items(ByVal items As IEnumerable(Of String))

        Dim CashKey_支払方法() As String = {"現金集金", "指定口座振込", "口座自動引落"}

        ' 不正データ（""など）を削除し、順序に整列
        支払方法データ_リスト.AddRange(
            items.Where(Function(s) s <> "").
            OrderBy(Function(s)
                        ' Known methods sort by their array position and others follow
                        ' alphabetically, e.g. 口座自動引落 ranks 2 and any unknown value ranks
                        ' Integer.MaxValue.
                        Dim idx As Integer = Array.IndexOf(CashKey_支払方法, s)
                        If idx < 0 Then
                            Return Integer.MaxValue
                        Else
                            Return idx
                        End If
                    End Function).
            ThenBy(Function(s) s).
            Select(Function(s) New FCLib.cComboData(s, s)))

    End Sub

    Public Function IsMatch(cr As cCashRiyosya, i対象年月 As Integer) As Boolean

        Dim current支払方法 As String = c請求_利用者情報.Get利用者請求書_お支払い方法(cr, FCLib.fc.d日付関係.西暦YM_Int2Date月初(i対象年月))
        Return (current支払方法 = Me.選択後_支払方法)
    End Function

    '*************************************************************************************

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        選択後_支払方法 = CType(Me.ComboBox1.SelectedItem, FCLib.cComboData).内部キー
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub d利用者請求書_支払方法選択_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim selItem As FCLib.cComboData = Nothing
        With Me.ComboBox1.Items
            For Each it As FCLib.cComboData In Me.支払方法データ_リスト
                .Add(it)
                ' If several keys equal the default, the last one is selected.
                If it.内部キー = Me.Default支払方法 Then selItem = it
            Next it
        End With
        If selItem IsNot Nothing Then
            Me.ComboBox1.SelectedItem = selItem
        Else
            Me.ComboBox1.SelectedIndex = 0
        End If
        ' Cleared on each load so an earlier choice does not carry over; only OK sets it again.
        Me.選択後_支払方法 = ""
    End Sub
End Class
