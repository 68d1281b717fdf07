' Backs a modal dialog for choosing a welfare-equipment item in one of two modes: a selected item
' (category, model, units) or a proposed item (category, item, product code, rental price,
' national average, price cap). The constructor fills the category combos and, for a non-empty
' base month, the product lists and their autocomplete sources. It keeps the base month in txt基準年月
' for later lookups. Selection handlers refilter lists when a category or code changes. Text
' handlers take the registration code from a padded autocomplete entry, look up the product and
' fill the dependent fields. Three flags stop these handlers from re-running while another one is
' writing to their controls.
Imports FirstCareV5
Imports FCLib

Imports System.Text

Public Class Dlgサービス計画_提供サービス計画書_福祉用具品目選択

#Region " 外部公開プロパティー "
    ''' <summary>
    ''' 選定福祉用具の貸与品の種類
    ''' </summary>
    Public ReadOnly Property 選定福祉用具_貸与品の種類() As String
        Get
            ' Each property below returns "" instead of Nothing, so callers can compare or
            ' concatenate without a null check.
            If Me.cmb貸与品の種類.Text Is Nothing Then Return ""
            Return Me.cmb貸与品の種類.Text
        End Get
    End Property

    ''' <summary>
    ''' 選定福祉用具の機種
    ''' </summary>
    Public ReadOnly Property 選定福祉用具_機種() As String
        Get
            ' Drops the " [単位数]" marker and the unit count after it, so "X [単位数]1,234" is returned
            ' as "X".
            If Me.hist機種.Text Is Nothing Then Return ""
            Dim result As String = ""
            If Me.hist機種.Text.IndexOf(" [単位数]") <> -1 Then
                result = Me.hist機種.Text.Substring(0, Me.hist機種.Text.IndexOf(" [単位数]"))
            Else
                result = Me.hist機種.Text
            End If
            Return result
        End Get
    End Property

    ''' <summary>
    ''' 選定福祉用具の単位数
    ''' </summary>
    Public ReadOnly Property 選定福祉用具_単位数() As String
        Get
            If Me.txt単位数.Text Is Nothing Then Return ""
            Return Me.txt単位数.Text
        End Get
    End Property

    ''' <summary>
    ''' 提案福祉用具の種目
    ''' </summary>
    Public ReadOnly Property 提案福祉用具_種目() As String
        Get
            If Me.cmb種目.Text Is Nothing Then Return ""
            Return Me.cmb種目.Text
        End Get
    End Property

    ''' <summary>
    ''' 提案福祉用具の提案品目
    ''' </summary>
    Public ReadOnly Property 提案福祉用具_提案品目() As String
        Get
            ' Same trimming as the model property, but at the " [価格]" marker: "Y [価格]12,340"
            ' becomes "Y".
            If Me.hist提案品目.Text Is Nothing Then Return ""
            Dim result As String = ""
            If Me.hist提案品目.Text.IndexOf(" [価格]") <> -1 Then
                result = Me.hist提案品目.Text.Substring(0, Me.hist提案品目.Text.IndexOf(" [価格]"))
            Else
                result = Me.hist提案品目.Text
            End If
            Return result
        End Get
    End Property

    ''' <summary>
    ''' 提案福祉用具の機種
    ''' </summary>
    Public ReadOnly Property 提案福祉用具_機種() As String
        Get
            If Me.cmbコード.Text Is Nothing Then Return ""
            Return Me.cmbコード.Text
        End Get
    End Property

    ''' <summary>
    ''' 提案福祉用具の貸与価格
    ''' </summary>
    Public ReadOnly Property 提案福祉用具_貸与価格() As String
        Get
            If Me.txt貸与価格.Text Is Nothing Then Return ""
            Return Me.txt貸与価格.Text
        End Get
    End Property

    ''' <summary>
    ''' 提案福祉用具の全国平均貸与価格
    ''' </summary>
    Public ReadOnly Property 提案福祉用具_全国平均貸与価格() As String
        Get
            If Me.txt全国平均貸与価格.Text Is Nothing Then Return ""
            Return Me.txt全国平均貸与価格.Text
        End Get
    End Property

    ''' <summary>
    ''' 提案福祉用具の貸与価格の上限
    ''' </summary>
    Public ReadOnly Property 提案福祉用具_貸与価格の上限() As String
        Get
            If Me.txt貸与価格の上限.Text Is Nothing Then Return ""
            Return Me.txt貸与価格の上限.Text
        End Get
    End Property
#End Region

    'それらを入力切れ目用区切り文字( )と考える
    Private delimiter As Char = " "c

    ''' <summary>
    ''' While set, cmb貸与品の種類_SelectedIndexChanged exits at once; it is raised around code that
    ''' writes to the category combo or to hist機種.
    ''' </summary>
    Private is貸与品の種類コンボ_TextChangedイベントSTOP As Boolean = False
    ''' <summary>
    ''' While set, cmb種目_SelectedIndexChanged exits at once.
    ''' </summary>
    Private is種目コンボ_TextChangedイベントSTOP As Boolean = False
    ''' <summary>
    ''' While set, cmbコード_TextChanged exits at once, so filling cmbコード from code does not rebuild
    ''' hist提案品目.
    ''' </summary>
    Private isコードコンボ_TextChangedイベントSTOP As Boolean = False

    ''' <summary>
    ''' Builds a run of the delimiter character of the given length; the TextChanged handlers use a
    ''' ten-character run to find where the padding before a registration code begins.
    ''' </summary>
    Private Function delimiters(length As Integer) As String
        Dim builder As New System.Text.StringBuilder
        For i As Integer = 0 To length - 1
            builder.Append(delimiter)
        Next
        Return builder.ToString
    End Function

#Region " コンストラクタ "
    Public Sub New(ByVal baseYM As String)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.lbl自社名称.Text = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.mJisyaJoho.自己_PK_事業所_17).GetKobetuMeisyo(17)


        '貸与品の種類コンボ設定
        Me.cmb貸与品の種類.Items.Clear()
        ' The blank entry at index 0 lets the user choose no category; the category handlers treat
        ' its empty value as "no filter".
        Me.cmb貸与品の種類.Items.Add(New cComboData("", ""))

        Me.cmb種目.Items.Clear()
        Me.cmb種目.Items.Add(New cComboData("", ""))

        Dim tmp_cmb_貸与品の種類 As New System.Windows.Forms.ComboBox
        ' A throwaway combo is filled by the shared builder only so that its items can be
        ' re-labelled here.
        Call c吹き出し_月間_17_福祉用具.MakeCombo貸与品の種類(tmp_cmb_貸与品の種類, False)

        Dim ComboData As cComboData
        For Each item As cComboData In tmp_cmb_貸与品の種類.Items
            ' Only items whose text contains at least one "." are kept. The parts after the first
            ' "." are joined without dots, so "A.B.C" becomes "BC", and the item's 内部キー stays the
            ' key.
            If item.ToString.Split(New Char() {"."c}).Length >= 2 Then
                Dim comboText As String = ""
                For i As Integer = 1 To item.ToString.Split(New Char() {"."c}).Length - 1
                    comboText += item.ToString.Split(New Char() {"."c})(i)
                Next
                ComboData = New cComboData(comboText, item.内部キー)
                Me.cmb貸与品の種類.Items.Add(ComboData)
                ' The same cComboData instance is added to both category combos, so both show
                ' identical labels and keys.
                Me.cmb種目.Items.Add(ComboData)
            End If
        Next

        ' With an empty base month no products are loaded, and the model, item and code lists keep
        ' their designer contents.
        If Not baseYM = "" Then
            '対象年月の商品を取得する
            Dim itemList As List(Of cデータ_福祉用具_商品) = cデータ_福祉用具_商品.getItem福祉用具List(baseYM, mCashManager.mJisyaJoho.自己_PK_事業所_17)


            Me.hist機種.Items.Clear()
            Me.hist提案品目.Items.Clear()

            Me.cmbコード.Items.Clear()
            Me.cmbコード.Items.Add("")

            Dim text1 As String
            For Each item As cデータ_福祉用具_商品 In itemList
                text1 = ""
                If item.価格 <> "" Then
                    ' Units are the price times 0.1, rounded with Math.Round and then
                    ' comma-formatted: a 価格 of "12340" gives 1234 and the text "name [単位数]1,234".
                    ' Long.Parse needs 価格 to be plain digits.
                    text1 = item.商品名 + " [単位数]" + chgCommaValue(Math.Round(Long.Parse(item.価格) * 0.1).ToString())
                Else
                    text1 = item.商品名 + " [単位数]"
                End If

                Me.hist機種.Items.Add(New cComboData(text1, item.登録コード))
                Me.hist提案品目.Items.Add(New cComboData(item.商品名 + " [価格]" + chgCommaValue(item.価格), item.登録コード))
                ' The code combo holds plain strings, not cComboData, so its Text is the product
                ' code itself.
                Me.cmbコード.Items.Add(item.商品コード)

            Next
            Initialize機種型式AutoComplete(itemList)
            Initialize提案品目AutoComplete(itemList)

        End If
        ' The base month is kept in a text box because every later lookup in this dialog reads it
        ' back from there.
        Me.txt基準年月.Text = baseYM

    End Sub
    ''' <summary>
    ''' Builds autocomplete entries that look like the model items, each padded with spaces to 1000
    ''' characters and followed by the registration code. Picking an entry therefore puts the code,
    ''' after a long run of spaces, into the text. hist機種_TextChanged recovers the code from that
    ''' text.
    ''' </summary>
    Private Sub Initialize機種型式AutoComplete(ByVal itemList As List(Of cデータ_福祉用具_商品))
        Dim AutoCompleteStrings As New AutoCompleteStringCollection

        For Each item As cデータ_福祉用具_商品 In itemList
            If item Is Nothing Then Continue For
            Dim text1 As String = ""
            If item.価格 <> "" Then
                text1 = item.商品名 + " [単位数]" + chgCommaValue(Math.Round(Long.Parse(item.価格) * 0.1).ToString())
            Else
                text1 = item.商品名 + " [単位数]"
            End If

            ' The Contains check stops duplicate entries when two products share name, price and
            ' registration code.
            If AutoCompleteStrings.Contains(text1.PadRight(1000, Me.delimiter) + item.登録コード) = True Then
                Continue For
            Else
                AutoCompleteStrings.Add(text1.PadRight(1000, Me.delimiter) + item.登録コード)
            End If
        Next
        Me.hist機種.AutoCompleteSource = AutoCompleteSource.CustomSource
        Me.hist機種.AutoCompleteCustomSource = AutoCompleteStrings
        Me.hist機種.AutoCompleteMode = AutoCompleteMode.Suggest
    End Sub
    ''' <summary>
    ''' Same padded-entry scheme as the model autocomplete, built from the "[価格]" item text.
    ''' </summary>
    Private Sub Initialize提案品目AutoComplete(ByVal itemList As List(Of cデータ_福祉用具_商品))
        Dim AutoCompleteStrings As New AutoCompleteStringCollection

        For Each item As cデータ_福祉用具_商品 In itemList
            If item Is Nothing Then Continue For
            If AutoCompleteStrings.Contains((item.商品名 & " [価格]" & chgCommaValue(item.価格)).PadRight(1000, Me.delimiter) + item.登録コード) = True Then
                Continue For
            Else
                AutoCompleteStrings.Add((item.商品名 & " [価格]" & chgCommaValue(item.価格)).PadRight(1000, Me.delimiter) + item.登録コード)
            End If
        Next
        Me.hist提案品目.AutoCompleteSource = AutoCompleteSource.CustomSource
        Me.hist提案品目.AutoCompleteCustomSource = AutoCompleteStrings
        Me.hist提案品目.AutoCompleteMode = AutoCompleteMode.Suggest
    End Sub
#End Region

#Region " 選定福祉用具用ダイアログ "
    ''' <summary>
    ''' 選定福祉用具用ダイアログを表示します
    ''' </summary>
    Public Overloads Function ShowDialog_選定福祉用具(ByVal 品目 As String, ByVal 機種 As String, ByVal 単位数 As String) As DialogResult

        Me.pnl選定福祉用具用.Visible = True
        ' Under Mono an empty lbl自社名称 (no office name) stacks the controls added before it, this panel too, under those added after it: raised once its window exists, it lies on top as on .NET.
        AddHandler Me.Load, Sub() Me.pnl選定福祉用具用.BringToFront()

        '選択用貸与品コンボへの値設定　テキストではなくインデックスで設定
        Dim i As Integer = 0
        ' Setting SelectedIndex raises cmb貸与品の種類_SelectedIndexChanged, which rebuilds hist機種 and
        ' clears txt単位数. The model and units are therefore assigned only after this loop. If no
        ' entry matches 品目, the selection is left unchanged.
        For Each obj As Object In Me.cmb貸与品の種類.Items
            If obj.ToString = 品目 Then
                Me.cmb貸与品の種類.SelectedIndex = i
                Exit For
            End If
            i += 1
        Next

        ' Setting the text raises hist機種_TextChanged. A plain model name without the " [単位数]"
        ' marker triggers no lookup, so the passed units survive.
        Me.hist機種.Text = 機種
        Me.txt単位数.Text = 単位数

        Return Me.ShowDialog
    End Function
#End Region

#Region " 提案福祉用具用ダイアログ "
    ''' <summary>
    ''' 提案福祉用具用ダイアログを表示します
    ''' </summary>
    Public Overloads Function ShowDialog_提案福祉用具(ByVal 種目 As String, ByVal 提案品目 As String, ByVal 機種 As String, ByVal 貸与価格 As String, ByVal 全国平均貸与価格 As String, ByVal 貸与価格の上限 As String) As DialogResult

        ' Hiding the selected-equipment panel is the only switch between the two modes; the
        ' proposal controls are used as they are.
        Me.pnl選定福祉用具用.Visible = False

        '選択用貸与品コンボへの値設定　テキストではなくインデックスで設定
        Dim i As Integer = 0
        For Each obj As Object In Me.cmb種目.Items
            If obj.ToString = 種目 Then
                Me.cmb種目.SelectedIndex = i
                Exit For
            End If
            i += 1
        Next

        ' The code list is reduced to a blank entry and the passed code. Setting its Text then
        ' raises cmbコード_TextChanged, which filters hist提案品目 and clears the three price boxes. This
        ' is why the item and prices are written afterwards.
        Me.cmbコード.Items.Clear()
        Me.cmbコード.Items.Add("")
        Me.cmbコード.Items.Add(機種)
        Me.cmbコード.Text = 機種

        Me.hist提案品目.Text = 提案品目
        Me.txt貸与価格.Text = 貸与価格
        Me.txt全国平均貸与価格.Text = 全国平均貸与価格
        Me.txt貸与価格の上限.Text = 貸与価格の上限

        Return Me.ShowDialog
    End Function
#End Region

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Setting DialogResult on a modal form closes it and makes ShowDialog return OK to the
        ' caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

        Me.Close()
    End Sub

    Private Sub hist機種_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles hist機種.TextChanged

        ' An empty text is left alone, so clearing the box from the category handler does not
        ' trigger a lookup.
        If String.IsNullOrEmpty(hist機種.Text) Then Exit Sub

        Dim idx As Integer
        Dim text1 As String = ""
        Dim t1 As String = " [単位数]"
        ' The marker is only present when the text came from a list item or an autocomplete entry,
        ' not from typing a bare name.
        idx = Me.hist機種.Text.IndexOf(t1)
        If idx <> -1 Then
            'この時点で一度出力成分を分離
            Dim pad As String = delimiters(10)
            ' Autocomplete entries carry at least ten padding spaces before the code. For "X
            ' [単位数]1,234" padded to 1000 characters plus "R01", the code after the last ten-space
            ' run is "R01", and the text is cut back to "X".
            Dim idx_pad As Integer = Me.hist機種.Text.IndexOf(pad)
            Dim Code As String = ""
            If idx_pad <> -1 Then
                Code = Me.hist機種.Text.Substring(Me.hist機種.Text.LastIndexOf(pad) + pad.Length)
                ' Assigning Text here raises this handler again; the second pass finds no marker
                ' and only moves the caret.
                Me.hist機種.Text = Me.hist機種.Text.Substring(0, idx)
            Else
                '旧品目（ComboData無し）が呼び込まれた時
                If Not Me.hist機種.SelectedItem Is Nothing Then
                    If Me.hist機種.Text = Me.hist機種.SelectedItem.ToString Then
                        Code = cComboData.get__pValue(Me.hist機種)
                    End If
                End If
            End If

            If Not Code = "" Then
                Dim すべての福祉用具商品マスターリスト As List(Of cデータ_福祉用具_商品) = cデータ_福祉用具_商品.getItemCD福祉用具(Me.txt基準年月.Text, Code)
                ' Only an exact single match fills the units and category; zero or several matches
                ' leave the fields as they are.
                If すべての福祉用具商品マスターリスト.Count = 1 Then

                    If すべての福祉用具商品マスターリスト.Item(0).価格 = "" Then
                        ' A product without a price clears the units and builds a message for the
                        ' MsgBox at the end of the handler.
                        text1 += "令和元年10月以降の価格が設定されていません。" & vbCrLf
                        text1 += "《各種登録情報》〈その他情報〉［福祉用具貸与品情報］で「貸与品価格」を設定してください。" & vbCrLf
                        text1 += すべての福祉用具商品マスターリスト.Item(0).商品コード & " " & すべての福祉用具商品マスターリスト.Item(0).商品名 & vbCrLf
                        Me.txt単位数.Text = ""
                    Else
                        Me.txt単位数.Text = chgCommaValue(Math.Round(Long.Parse(すべての福祉用具商品マスターリスト.Item(0).価格) * 0.1).ToString())
                    End If

                    '2012.01.31 旧招ケア対応
                    '福祉用具の貸与品の種類コンボ変更中フラグ On
                    Me.is貸与品の種類コンボ_TextChangedイベントSTOP = True
                    ' The category is written under the flag because
                    ' cmb貸与品の種類_SelectedIndexChanged would otherwise clear hist機種 and txt単位数,
                    ' which were just filled.
                    Me.cmb貸与品の種類.Text = m用具貸与リスト.get貸与品の種類_名称(すべての福祉用具商品マスターリスト.Item(0).貸与品の種類)
                    '福祉用具の貸与品の種類コンボ変更中フラグ Off
                    Me.is貸与品の種類コンボ_TextChangedイベントSTOP = False
                End If
            End If
        End If
        ' Keeps the caret after the text, also after it was shortened above.
        Me.hist機種.SelectionStart = Me.hist機種.Text.Length

        If text1 <> "" Then MsgBox(text1)

    End Sub

    Private Sub cmb貸与品の種類_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb貸与品の種類.SelectedIndexChanged

        '2012.01.31 旧招ケア対応
        If Me.is貸与品の種類コンボ_TextChangedイベントSTOP = True Then Exit Sub
        ' An empty category value lists every product of the base month and office; otherwise only
        ' products whose 貸与品の種類 equals the selected key are listed.
        If Me.cmb貸与品の種類.Text Is Nothing Then Exit Sub

        Dim baseYM As String = Me.txt基準年月.Text
        Dim 貸与品の種類 As String = cComboData.get__pValue(Me.cmb貸与品の種類)
        Dim すべての福祉用具商品マスターリスト As List(Of cデータ_福祉用具_商品) = cデータ_福祉用具_商品.getItem福祉用具List(baseYM, mCashManager.mJisyaJoho.自己_PK_事業所_17)
        Dim すべてまたは選択された福祉用具商品マスターリスト As New List(Of cデータ_福祉用具_商品)
        If 貸与品の種類 <> "" Then
            すべてまたは選択された福祉用具商品マスターリスト = すべての福祉用具商品マスターリスト.FindAll(Function(item) item.貸与品の種類 = 貸与品の種類)
        Else
            すべてまたは選択された福祉用具商品マスターリスト = すべての福祉用具商品マスターリスト
        End If

        ' Clearing the model text raises hist機種_TextChanged, which exits on the empty text.
        Me.hist機種.Items.Clear()
        Me.hist機種.Text = ""
        For Each item As cデータ_福祉用具_商品 In すべてまたは選択された福祉用具商品マスターリスト
            If Not item.価格 = "" Then
                Me.hist機種.Items.Add(New cComboData(item.商品名 + " [単位数]" + chgCommaValue(Math.Round(Long.Parse(item.価格) * 0.1).ToString()), item.登録コード))
            Else
                Me.hist機種.Items.Add(New cComboData(item.商品名 + " [単位数]", item.登録コード))
            End If
            Me.cmbコード.Items.Add(item.商品コード)
        Next
        ' The units belonged to the previous model, so they are cleared whenever the model list is
        ' rebuilt.
        Me.txt単位数.Text = ""

    End Sub

    Private Sub hist提案品目_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles hist提案品目.TextChanged

        If String.IsNullOrEmpty(hist提案品目.Text) Then Exit Sub

        ' Any item text re-enables the code combo.
        Me.cmbコード.Enabled = True
        Dim idx As Integer
        Dim text1 As String = ""
        Dim t1 As String = " [価格]"
        idx = Me.hist提案品目.Text.IndexOf(t1)
        If idx <> -1 Then
            'この時点で一度出力成分を分離
            Dim pad As String = delimiters(10)
            ' Same code extraction as in hist機種_TextChanged: the text after the last ten-space run
            ' is the registration code, and the text is cut at " [価格]".
            Dim idx_pad As Integer = Me.hist提案品目.Text.IndexOf(pad)
            Dim Code As String = ""
            If idx_pad <> -1 Then
                Code = Me.hist提案品目.Text.Substring(Me.hist提案品目.Text.LastIndexOf(pad) + pad.Length)
                Me.hist提案品目.Text = Me.hist提案品目.Text.Substring(0, idx)
            Else
                '旧品目（ComboData無し）が呼び込まれた時
                If Not Me.hist提案品目.SelectedItem Is Nothing Then
                    If Me.hist提案品目.Text = Me.hist提案品目.SelectedItem.ToString Then
                        Code = cComboData.get__pValue(Me.hist提案品目)
                    End If
                End If
            End If

            If Not Code = "" Then
                Dim すべての福祉用具商品マスターリスト As List(Of cデータ_福祉用具_商品) = cデータ_福祉用具_商品.getItemCD福祉用具(Me.txt基準年月.Text, Code)
                ' Unlike the model handler, a missing price does not stop the fields from being
                ' filled; it only adds the message shown at the end.
                If すべての福祉用具商品マスターリスト.Count = 1 Then

                    If すべての福祉用具商品マスターリスト.Item(0).価格 = "" Then
                        text1 += "令和元年10月以降の価格が設定されていません。" & vbCrLf
                        text1 += "《各種登録情報》〈その他情報〉［福祉用具貸与品情報］で「貸与品価格」を設定してください。" & vbCrLf
                        text1 += すべての福祉用具商品マスターリスト.Item(0).商品コード & " " & すべての福祉用具商品マスターリスト.Item(0).商品名 & vbCrLf
                    End If

                    '2012.03.12 旧招ケア対応
                    Me.is種目コンボ_TextChangedイベントSTOP = True
                    ' Both flags are raised so that writing the category and rebuilding the code
                    ' list does not refilter hist提案品目 and clear the prices filled just below.
                    Me.isコードコンボ_TextChangedイベントSTOP = True
                    Me.cmb種目.Text = m用具貸与リスト.get貸与品の種類_名称(すべての福祉用具商品マスターリスト.Item(0).貸与品の種類)
                    Me.cmbコード.Items.Clear()
                    Me.cmbコード.Items.Add("")
                    Me.cmbコード.Items.Add(すべての福祉用具商品マスターリスト.Item(0).商品コード)
                    Me.cmbコード.Text = すべての福祉用具商品マスターリスト.Item(0).商品コード
                    Me.is種目コンボ_TextChangedイベントSTOP = False
                    Me.isコードコンボ_TextChangedイベントSTOP = False

                    ' The three price fields are comma-formatted copies of the matched product's
                    ' values; an empty value stays empty.
                    Me.txt貸与価格.Text = chgCommaValue(すべての福祉用具商品マスターリスト.Item(0).価格)
                    Me.txt全国平均貸与価格.Text = chgCommaValue(すべての福祉用具商品マスターリスト.Item(0).全国平均貸与価格)
                    Me.txt貸与価格の上限.Text = chgCommaValue(すべての福祉用具商品マスターリスト.Item(0).貸与価格の上限)
                End If
            End If
        End If
        Me.hist提案品目.SelectionStart = Me.hist提案品目.Text.Length

        If text1 <> "" Then MsgBox(text1)

    End Sub

    Private Sub cmb種目_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb種目.SelectedIndexChanged

        '2012.03.12 旧招ケア対応
        If Me.is種目コンボ_TextChangedイベントSTOP = True Then Exit Sub
        ' Filters the proposal items by the chosen category key, like the selected-equipment
        ' category handler. Here the code list is reset too.
        If Me.cmb種目.Text Is Nothing Then Exit Sub
        Me.cmbコード.Enabled = True

        Dim baseYM As String = Me.txt基準年月.Text
        Dim 貸与品の種類 As String = cComboData.get__pValue(Me.cmb種目)
        Dim すべての福祉用具商品マスターリスト As List(Of cデータ_福祉用具_商品) = cデータ_福祉用具_商品.getItem福祉用具List(baseYM, mCashManager.mJisyaJoho.自己_PK_事業所_17)
        Dim すべてまたは選択された福祉用具商品マスターリスト As New List(Of cデータ_福祉用具_商品)
        If 貸与品の種類 <> "" Then
            すべてまたは選択された福祉用具商品マスターリスト = すべての福祉用具商品マスターリスト.FindAll(Function(item) item.貸与品の種類 = 貸与品の種類)
        Else
            すべてまたは選択された福祉用具商品マスターリスト = すべての福祉用具商品マスターリスト
        End If
        '2012.03.12 旧招ケア対応
        Me.isコードコンボ_TextChangedイベントSTOP = True

        Me.hist提案品目.Items.Clear()
        Me.hist提案品目.Text = ""

        Me.cmbコード.Items.Clear()
        Me.cmbコード.Items.Add("")
        Me.cmbコード.Text = ""

        For Each item As cデータ_福祉用具_商品 In すべてまたは選択された福祉用具商品マスターリスト
            Me.hist提案品目.Items.Add(New cComboData(item.商品名 & " [価格]" & chgCommaValue(item.価格), item.登録コード))
            Me.cmbコード.Items.Add(item.商品コード)
        Next

        '2012.03.12 旧招ケア対応
        Me.isコードコンボ_TextChangedイベントSTOP = False
        ' Prices belong to a single item, so they are cleared whenever the item list changes.
        Me.txt貸与価格.Text = ""
        Me.txt全国平均貸与価格.Text = ""
        Me.txt貸与価格の上限.Text = ""
    End Sub

    Private Sub cmbコード_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbコード.TextChanged

        '2012.03.12 旧招ケア対応
        If Me.isコードコンボ_TextChangedイベントSTOP = True Then Exit Sub
        If Me.cmbコード.Text Is Nothing Then Exit Sub

        Dim baseYM As String = Me.txt基準年月.Text
        Dim 貸与品の種類 As String = cComboData.get__pValue(Me.cmb種目)
        Dim コード As String = Me.cmbコード.Text
        Dim すべての福祉用具商品マスターリスト As List(Of cデータ_福祉用具_商品) = cデータ_福祉用具_商品.getItem福祉用具List(baseYM, mCashManager.mJisyaJoho.自己_PK_事業所_17)
        Dim すべてまたは選択された福祉用具商品マスターリスト As New List(Of cデータ_福祉用具_商品)
        ' A typed or chosen product code takes priority over the category; with neither, all
        ' products of the base month are listed.
        If コード <> "" Then
            すべてまたは選択された福祉用具商品マスターリスト = すべての福祉用具商品マスターリスト.FindAll(Function(item) item.商品コード = コード)
        ElseIf 貸与品の種類 <> "" Then
            すべてまたは選択された福祉用具商品マスターリスト = すべての福祉用具商品マスターリスト.FindAll(Function(item) item.貸与品の種類 = 貸与品の種類)
        Else
            すべてまたは選択された福祉用具商品マスターリスト = すべての福祉用具商品マスターリスト
        End If

        Me.hist提案品目.Items.Clear()
        Me.hist提案品目.Text = ""
        For Each item As cデータ_福祉用具_商品 In すべてまたは選択された福祉用具商品マスターリスト
            Me.hist提案品目.Items.Add(New cComboData(item.商品名 & " [価格]" & chgCommaValue(item.価格), item.登録コード))
        Next

        Me.txt貸与価格.Text = ""
        Me.txt全国平均貸与価格.Text = ""
        Me.txt貸与価格の上限.Text = ""

    End Sub

    Private Sub hist機種_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles hist機種.KeyUp
        '２階層目
        If e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Up Then
            ' After browsing the list with the arrow keys, the caret is moved back to the start of
            ' the text.
            hist機種.SelectionStart = 0
        End If
    End Sub

    Private Sub hist提案品目_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles hist提案品目.KeyUp
        '２階層目
        If e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Up Then
            Me.hist提案品目.SelectionStart = 0
        End If
    End Sub

    ''' <summary>
    ''' On leaving the box, the " [単位数]" marker and units are removed from the shown text. The flag
    ''' is raised only for the duration of the assignment.
    ''' </summary>
    Private Sub hist機種_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles hist機種.Leave
        Dim idx As Integer

        Dim t1 As String = " [単位数]"
        idx = Me.hist機種.Text.IndexOf(t1)
        If idx <> -1 Then
            '2012.03.13 旧招ケア対応
            Me.is貸与品の種類コンボ_TextChangedイベントSTOP = True
            Me.hist機種.Text = Me.hist機種.Text.Substring(0, idx)
            Me.is貸与品の種類コンボ_TextChangedイベントSTOP = False
        End If
    End Sub

    Private Sub hist提案品目_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles hist提案品目.Leave
        Dim idx As Integer

        Dim t1 As String = " [価格]"
        idx = Me.hist提案品目.Text.IndexOf(t1)
        If idx <> -1 Then
            '2012.03.13 旧招ケア対応
            Me.is種目コンボ_TextChangedイベントSTOP = True
            Me.isコードコンボ_TextChangedイベントSTOP = True
            ' Same trim at " [価格]". Both proposal flags are raised so that no category or code
            ' handler rebuilds lists during the assignment.
            Me.hist提案品目.Text = Me.hist提案品目.Text.Substring(0, idx)
            Me.is種目コンボ_TextChangedイベントSTOP = False
            Me.isコードコンボ_TextChangedイベントSTOP = False
        End If
    End Sub

    Private Function chgCommaValue(ByVal chgValue As String) As String
        If chgValue <> "" Then
            ' Commas are removed before Val, so formatted and unformatted inputs give the same
            ' result: "12340" and "12,340" both become "12,340". Text Val cannot read as a number
            ' becomes "0", and an empty string is returned unchanged.
            Return Format(Val(chgValue.Replace(",", "")), "#,##0")
        Else
            Return chgValue
        End If
    End Function

End Class
