' cVal's radio-button, combo-box and 退院時共同指導加算 converters, written from the 吹き出し screens that call them.
''' <summary>
''' The balloon screens show a coded value ("番号.名称") as one checked radio button of a group, or as the
''' selected item of a combo box. The To... converters check the button the value's number names; the From...
''' converters give back the value of the checked button. A button passed as Nothing is skipped (a screen that
''' lacks that choice).
''' </summary>
Partial Public Class cVal

#Region "helpers"
    ''' <summary>The leading number of a coded value ("3.加算Ⅱ" gives 3); blank or no number gives 0.</summary>
    Private Shared Function 番号(ByVal value As String) As Integer
        If String.IsNullOrEmpty(value) Then Return 0
        Dim p As Integer = InStr(value, ".")
        Return FCLib.fc.ToInt(If(p > 1, Left(value, p - 1), value), False)
    End Function
    ''' <summary>Checks the button at index ix and clears the others (buttons passed as Nothing are skipped).</summary>
    Private Shared Sub checkAt(ByVal ix As Integer, ByVal ParamArray radios() As RadioButton)
        For i As Integer = 0 To radios.Length - 1
            If radios(i) IsNot Nothing AndAlso i <> ix Then radios(i).Checked = False
        Next
        If 0 <= ix AndAlso ix < radios.Length AndAlso radios(ix) IsNot Nothing Then radios(ix).Checked = True
    End Sub
    ''' <summary>The index of the checked button; 0 (the なし button) when none is checked.</summary>
    Private Shared Function checkedAt(ByVal ParamArray radios() As RadioButton) As Integer
        For i As Integer = radios.Length - 1 To 1 Step -1
            If radios(i) IsNot Nothing AndAlso radios(i).Checked Then Return i
        Next
        Return 0
    End Function
    ''' <summary>"1.なし" for index 0, otherwise "(index+1).加算" and the roman numeral of the index.</summary>
    Private Shared Function 加算値(ByVal ix As Integer) As String
        If ix <= 0 Then Return _1なし
        Return String.Format("{0}.加算{1}", ix + 1, "ⅠⅡⅢⅣⅤⅥⅦ".Substring(ix - 1, 1))
    End Function
#End Region

#Region "なし・加算Ⅰ… (the button index is the value's number less one)"
    Public Shared Sub ToRadioButton_なし_あり(ByVal rなし As RadioButton, ByVal rあり As RadioButton, ByVal value As String)
        checkAt(If(Isあり(value), 1, 0), rなし, rあり)
    End Sub

    Public Shared Sub ToRadioButton_なし_Ⅰ_Ⅱ(ByVal rなし As RadioButton, ByVal rⅠ As RadioButton, ByVal rⅡ As RadioButton, ByVal value As String)
        checkAt(Math.Max(0, 番号(value) - 1), rなし, rⅠ, rⅡ)
    End Sub
    Public Shared Function FromRadioButton_なし_Ⅰ_Ⅱ(ByVal rなし As RadioButton, ByVal rⅠ As RadioButton, ByVal rⅡ As RadioButton) As String
        Return 加算値(checkedAt(rなし, rⅠ, rⅡ))
    End Function

    Public Shared Sub ToRadioButton_なし_Ⅰ_Ⅱ_Ⅲ(ByVal rなし As RadioButton, ByVal rⅠ As RadioButton, ByVal rⅡ As RadioButton, ByVal rⅢ As RadioButton, ByVal value As String)
        checkAt(Math.Max(0, 番号(value) - 1), rなし, rⅠ, rⅡ, rⅢ)
    End Sub
    Public Shared Function FromRadioButton_なし_Ⅰ_Ⅱ_Ⅲ(ByVal rなし As RadioButton, ByVal rⅠ As RadioButton, ByVal rⅡ As RadioButton, ByVal rⅢ As RadioButton) As String
        Return 加算値(checkedAt(rなし, rⅠ, rⅡ, rⅢ))
    End Function

    Public Shared Sub ToRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ(ByVal rなし As RadioButton, ByVal rⅠ As RadioButton, ByVal rⅡ As RadioButton, ByVal rⅢ As RadioButton, ByVal rⅣ As RadioButton, ByVal value As String)
        checkAt(Math.Max(0, 番号(value) - 1), rなし, rⅠ, rⅡ, rⅢ, rⅣ)
    End Sub

    Public Shared Sub ToRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ_Ⅴ_Ⅵ_Ⅶ(ByVal rなし As RadioButton, ByVal rⅠ As RadioButton, ByVal rⅡ As RadioButton, ByVal rⅢ As RadioButton,
                                                    ByVal rⅣ As RadioButton, ByVal rⅤ As RadioButton, ByVal rⅥ As RadioButton, ByVal rⅦ As RadioButton, ByVal value As String)
        checkAt(Math.Max(0, 番号(value) - 1), rなし, rⅠ, rⅡ, rⅢ, rⅣ, rⅤ, rⅥ, rⅦ)
    End Sub
#End Region

#Region "同一建物居住減算 (1.なし・2.20人以上・3.50人以上)"
    Public Shared Function To_1なし_or_2_20人以上_or_3_50人以上(ByVal 番号 As Integer) As String
        Select Case 番号
            Case 2 : Return "2.20人以上"
            Case 3 : Return "3.50人以上"
            Case Else : Return _1なし
        End Select
    End Function
#End Region

#Region "減算区分 なし・定超・人欠"
    Public Shared Sub ToRadioButton_なし_定超_人欠(ByVal rなし As RadioButton, ByVal r定超 As RadioButton, ByVal r人欠 As RadioButton, ByVal value As String)
        checkAt(番号(Toなし_定超_人欠(value)) - 1, rなし, r定超, r人欠)
    End Sub
    Public Shared Function FromRadioButton_なし_定超_人欠(ByVal rなし As RadioButton, ByVal r定超 As RadioButton, ByVal r人欠 As RadioButton) As String
        Select Case checkedAt(rなし, r定超, r人欠)
            Case 1 : Return _2定超
            Case 2 : Return _3人欠
            Case Else : Return _1なし
        End Select
    End Function
#End Region

#Region "サービス提供体制強化加算 (Ⅰイ・Ⅰロ・Ⅱ・Ⅲ as 5.加算Ⅰ・2.加算Ⅱ・3.加算Ⅲ・4.加算Ⅳ, the values the balloon base gives these kinds)"
    Private Shared ReadOnly m提供体制_番号 As Integer() = {1, 5, 2, 3, 4}

    Public Shared Sub ToRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ_処遇改善や提供体制加算用(ByVal rなし As RadioButton, ByVal rⅠイ As RadioButton, ByVal rⅠロ As RadioButton,
                                                                ByVal rⅡ As RadioButton, ByVal rⅢ As RadioButton, ByVal value As String)
        checkAt(Math.Max(0, Array.IndexOf(m提供体制_番号, 番号(value))), rなし, rⅠイ, rⅠロ, rⅡ, rⅢ)
    End Sub
    Public Shared Function FromRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ_処遇改善や提供体制加算用(ByVal rなし As RadioButton, ByVal rⅠイ As RadioButton, ByVal rⅠロ As RadioButton,
                                                                     ByVal rⅡ As RadioButton, ByVal rⅢ As RadioButton) As String
        Select Case checkedAt(rなし, rⅠイ, rⅠロ, rⅡ, rⅢ)
            Case 1 : Return "5.加算Ⅰ"
            Case 2 : Return "2.加算Ⅱ"
            Case 3 : Return "3.加算Ⅲ"
            Case 4 : Return "4.加算Ⅳ"
            Case Else : Return _1なし
        End Select
    End Function
#End Region

#Region "介護職員処遇改善加算 (the values c介護職員処遇改善加算_算定値 gives for the billing month)"
    Private Shared ReadOnly m処遇改善_区分 As c介護職員処遇改善加算_算定値.処遇改善加算_区分() = {
        c介護職員処遇改善加算_算定値.処遇改善加算_区分.加算Ⅰ, c介護職員処遇改善加算_算定値.処遇改善加算_区分.加算Ⅱ,
        c介護職員処遇改善加算_算定値.処遇改善加算_区分.加算Ⅲ, c介護職員処遇改善加算_算定値.処遇改善加算_区分.加算Ⅳ,
        c介護職員処遇改善加算_算定値.処遇改善加算_区分.加算Ⅴ}

    Public Shared Sub ToRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ_Ⅴ_処遇改善加算(ByVal rなし As RadioButton, ByVal rⅠ As RadioButton, ByVal rⅡ As RadioButton, ByVal rⅢ As RadioButton,
                                                          ByVal rⅣ As RadioButton, ByVal rⅤ As RadioButton, ByVal value As String, ByVal 請求年月 As Date)
        Dim ix As Integer = 0
        For i As Integer = 0 To m処遇改善_区分.Length - 1
            If c介護職員処遇改善加算_算定値.is算定(value, 請求年月, m処遇改善_区分(i)) Then ix = i + 1 : Exit For
        Next
        checkAt(ix, rなし, rⅠ, rⅡ, rⅢ, rⅣ, rⅤ)
    End Sub
    Public Shared Function FromRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ_Ⅴ_処遇改善加算(ByVal rなし As RadioButton, ByVal rⅠ As RadioButton, ByVal rⅡ As RadioButton, ByVal rⅢ As RadioButton,
                                                               ByVal rⅣ As RadioButton, ByVal rⅤ As RadioButton, ByVal 請求年月 As Date) As String
        Dim ix As Integer = checkedAt(rなし, rⅠ, rⅡ, rⅢ, rⅣ, rⅤ)
        If ix = 0 Then Return c介護職員処遇改善加算_算定値.処遇改善加算_算定値_なし
        Return c介護職員処遇改善加算_算定値.get算定値(請求年月, m処遇改善_区分(ix - 1))
    End Function
#End Region

#Region "小規模多機能・複合型のサービス種別"
    Private Shared ReadOnly m小規模_種別 As en.小規模多機能サービス種別() = {
        en.小規模多機能サービス種別.訪問, en.小規模多機能サービス種別.通所, en.小規模多機能サービス種別.宿泊, en.小規模多機能サービス種別.初期加算,
        en.小規模多機能サービス種別.訪問看護特別指示減算, en.小規模多機能サービス種別.複合型サービス_訪問看護, en.小規模多機能サービス種別.看取り,
        en.小規模多機能サービス種別.医療訪問看護減算日割}

    Public Shared Sub ToRadioButton小規模Or複合型_サービス種別(ByVal r訪問 As RadioButton, ByVal r通所 As RadioButton, ByVal r宿泊 As RadioButton, ByVal r初期加算 As RadioButton,
                                                    ByVal r特別指示減算 As RadioButton, ByVal r訪問看護 As RadioButton, ByVal r看取り As RadioButton,
                                                    ByVal r医療訪問看護減算日割 As RadioButton, ByVal value As String)
        Dim 種別 As en.小規模多機能サービス種別 = c共通_各サービス.小規模多機能.Cast小規模多機能サービス種別(value)
        checkAt(Array.IndexOf(m小規模_種別, 種別), r訪問, r通所, r宿泊, r初期加算, r特別指示減算, r訪問看護, r看取り, r医療訪問看護減算日割)
    End Sub
    ''' <summary>The service name of the checked kind; "" when none of the given buttons is checked.</summary>
    Public Shared Function FromRadioButton小規模Or複合型_サービス種別(ByVal r訪問 As RadioButton, ByVal r通所 As RadioButton, ByVal r宿泊 As RadioButton, ByVal r初期加算 As RadioButton,
                                                         ByVal r特別指示減算 As RadioButton, ByVal r訪問看護 As RadioButton, ByVal r看取り As RadioButton,
                                                         ByVal r医療訪問看護減算日割 As RadioButton) As String
        Dim radios() As RadioButton = {r訪問, r通所, r宿泊, r初期加算, r特別指示減算, r訪問看護, r看取り, r医療訪問看護減算日割}
        For i As Integer = 0 To radios.Length - 1
            If radios(i) IsNot Nothing AndAlso radios(i).Checked Then Return c共通_各サービス.小規模多機能.Get小規模多機能サービス名(m小規模_種別(i))
        Next
        Return ""
    End Function
#End Region

#Region "combo boxes"
    ''' <summary>Selects the item equal to the value, or else the first item with the same leading number; none when no item fits.</summary>
    Public Shared Sub ToComboBox_選択値(ByVal cmb As ComboBox, ByVal value As String)
        If cmb Is Nothing Then Return
        Dim s As String = If(value, "")
        Dim ix As Integer = cmb.FindStringExact(s)
        If ix < 0 AndAlso 番号(s) > 0 Then
            For i As Integer = 0 To cmb.Items.Count - 1
                If 番号(cmb.GetItemText(cmb.Items(i))) = 番号(s) Then ix = i : Exit For
            Next
        End If
        cmb.SelectedIndex = ix
    End Sub
    ''' <summary>The text of the selected item ("" when none).</summary>
    Public Shared Function FromComboBox_選択値(ByVal cmb As ComboBox) As String
        If cmb Is Nothing OrElse cmb.SelectedIndex < 0 Then Return ""
        Return cmb.GetItemText(cmb.SelectedItem)
    End Function
#End Region

#Region "退院時共同指導加算 (the 加算 box, the 1回目/2回目 boxes and their guidance dates)"
    ''' <summary>
    ''' Lays out the controls from their state: 初回加算 and 退院時共同指導加算 exclude each other, the 1回目/2回目 boxes
    ''' are open only while the 加算 box is ticked, and a guidance date only while its box is ticked. The schedule is
    ''' not read here; the screens fill the boxes from the month record before calling this.
    ''' </summary>
    Public Shared Sub ToControls退院時共同指導加算(ByVal chk加算 As CheckBox, ByVal chk1回目 As CheckBox, ByVal date1回目 As MyDate,
                                           ByVal chk2回目 As CheckBox, ByVal date2回目 As MyDate, ByVal chk初回加算 As CheckBox, ByVal スケジュール As Object)
        If chk加算 Is Nothing Then Return
        If chk初回加算 IsNot Nothing AndAlso chk初回加算.Checked Then chk加算.Checked = False
        Dim isOn As Boolean = chk加算.Checked AndAlso chk加算.Enabled
        If chk1回目 IsNot Nothing Then chk1回目.Enabled = isOn
        If chk2回目 IsNot Nothing Then chk2回目.Enabled = isOn
        If date1回目 IsNot Nothing Then date1回目.Enabled = isOn AndAlso chk1回目 IsNot Nothing AndAlso chk1回目.Checked
        If date2回目 IsNot Nothing Then date2回目.Enabled = isOn AndAlso chk2回目 IsNot Nothing AndAlso chk2回目.Checked
    End Sub
    ''' <summary>
    ''' Settles the controls before the screen reads them back: with the 加算 box clear (or 初回加算 ticked) the
    ''' 1回目/2回目 boxes are cleared too, and a cleared box leaves its guidance date empty.
    ''' </summary>
    Public Shared Sub FromControls退院時共同指導加算(ByVal chk加算 As CheckBox, ByVal chk1回目 As CheckBox, ByVal date1回目 As MyDate,
                                             ByVal chk2回目 As CheckBox, ByVal date2回目 As MyDate, ByVal chk初回加算 As CheckBox, ByVal スケジュール As Object)
        If chk加算 Is Nothing Then Return
        Dim isOn As Boolean = chk加算.Checked AndAlso Not (chk初回加算 IsNot Nothing AndAlso chk初回加算.Checked)
        If Not isOn Then
            If chk1回目 IsNot Nothing Then chk1回目.Checked = False
            If chk2回目 IsNot Nothing Then chk2回目.Checked = False
        End If
        If date1回目 IsNot Nothing AndAlso Not (chk1回目 IsNot Nothing AndAlso chk1回目.Checked) Then date1回目._My日付 = Nothing
        If date2回目 IsNot Nothing AndAlso Not (chk2回目 IsNot Nothing AndAlso chk2回目.Checked) Then date2回目._My日付 = Nothing
    End Sub
#End Region
End Class
