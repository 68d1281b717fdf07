' Shows and edits one proposed welfare equipment row, bound to the data object mData, as a user
' control. The constructor fills the category, product and code lists for the base year-month,
' copies mData to the screen with InvokeData2Screen, and only then wires the handlers.
' InvokeScreen2Data copies the screen back into mData, stripping price formatting and the " [価格]"
' suffix. _MyTextChanged links the combos: choosing a product fills the category, code and prices,
' and choosing a category or code refilters the product list. The STOP flags hold back that
' linking while the code itself sets combo text.
Imports FirstCareV5
Imports System.Text
Imports FCLib


''' <summary>
''' 提案福祉用具を表示する行
''' </summary>
''' <remarks></remarks>
Public Class Myサービス計画_提供サービス計画書_福祉用具_提案福祉用具_行

    ''' <summary>
    ''' データソース
    ''' </summary>
    ''' <remarks>このデータを表示する</remarks>
    Public mData As cデータ_サービス計画_提供サービス計画書_福祉用具_提案福祉用具

    ''' <summary>参照されているデータオブジェクトを返します。
    ''' </summary>
    Public ReadOnly Property データ() As cデータ_サービス計画_提供サービス計画書_福祉用具_提案福祉用具
        Get
            Return mData
        End Get
    End Property

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="データ">データソース</param>
    ''' <remarks></remarks>
    Public Sub New(ByRef データ As cデータ_サービス計画_提供サービス計画書_福祉用具_提案福祉用具, ByVal baseYM As String)

        ' この呼び出しは、Windowsフォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        mData = データ
        '種目を直接設定する場合、TextChangedを意識していないのでtextchangedイベントを通すようにする
        Me.cmb種目.Items.Clear()
        ' The blank first entry lets the category be left unselected.
        Me.cmb種目.Items.Add(New FCLib.cComboData("", ""))
        ' A throwaway ComboBox is used only as a source that MakeCombo貸与品の種類 fills. Its items are
        ' then copied in reworked form.
        Dim w種目 As New System.Windows.Forms.ComboBox
        c吹き出し_月間_17_福祉用具.MakeCombo貸与品の種類(w種目, False)

        Dim w種目名 As String
        For Each w種目名コード As FCLib.cComboData In w種目.Items
            ' Entries without a "." are skipped. The rest lose the part before the first dot, and
            ' the remaining parts are joined without dots: "01.車いす" gives "車いす". The internal key
            ' is kept as the item value.
            If w種目名コード.ToString.Split(".").Length < 2 Then Continue For
            w種目名 = ""
            For i As Integer = 1 To w種目名コード.ToString.Split(".").Length - 1
                w種目名 = w種目名 & w種目名コード.ToString.Split(".")(i)
            Next
            Me.cmb種目.Items.Add(New FCLib.cComboData(w種目名, w種目名コード.内部キー))
        Next

        ' With an empty base year-month, no product or code list is loaded here, and the product
        ' box gets no autocomplete.
        If baseYM <> "" Then
            Dim iniData As List(Of cデータ_福祉用具_商品) = cデータ_福祉用具_商品.getItem福祉用具List(baseYM, mCashManager.mJisyaJoho.自己_PK_事業所_17)
            Me.hist提案品目.Items.Clear()
            Me.cmbコード.Items.Clear()
            Me.cmbコード.Items.Add("")
            For Each it As cデータ_福祉用具_商品 In iniData
                ' The " [価格]" marker in each item's text is what InvokeScreen2Data, _MyTextChanged
                ' and hist提案品目_Leave search for to cut back to the bare product name.
                Me.hist提案品目.Items.Add(New FCLib.cComboData(it.商品名 & " [価格]" & chgCommaValue(it.価格), it.登録コード))
                Me.cmbコード.Items.Add(it.商品コード)
            Next
            Initialize提案品目AutoComplete(iniData)
        End If
        ' The hidden base year-month is read back later by every product lookup and by the
        ' selection dialog.
        Me.txt基準年月.Text = baseYM


        Me.cmb採否.Items.Clear()
        Me.cmb採否.Items.Add("")
        Me.cmb採否.Items.Add("○")
        Me.cmb採否.Items.Add("×")
        ' "✔" is only a display form. It is stored in mData as "v" (see InvokeData2Screen and
        ' InvokeScreen2Data).
        Me.cmb採否.Items.Add("✔")
        ' Runs before AddHandler_Sub, so filling the controls here neither starts the combo
        ' linking nor raises this row's TextChanged event.
        Me.InvokeData2Screen()
        AddHandler_Sub()

        ' The code combo stays disabled until a product or category is entered in _MyTextChanged.
        Me.cmbコード.Enabled = False

        Me.hist補記._Myヒストリ項目名 = "提案福祉用具_補記"
        Me.hist補記.MaxLength = 25
        ' wColor is still White here, because a new row starts unselected.
        Me.hist補記.BackColor = wColor
        Me.hist補記.ComboBox1.BackColor = wColor
    End Sub

    Dim delimiter As Char = " "c
    ''' <summary>
    ''' Returns length copies of a space. _MyTextChanged calls it with 10 to detect the padding
    ''' inside autocomplete entries.
    ''' </summary>
    Private Function delimiters(ByVal length As Integer) As String
        Dim s As New System.Text.StringBuilder

        For i As Integer = 0 To length - 1
            s.Append(delimiter)
        Next

        Return s.ToString
    End Function

    Private mSelected As Boolean = False
    '行クリック時など、行選択時に値変更と同じ処理をしないためのフラグ
    Public Property _Selected() As Boolean
        Get
            Return mSelected
        End Get
        Set(ByVal value As Boolean)
            ' Setting the property recolors the editable controls, and Refresh repaints so
            ' EventHandlerPaint can draw or drop the selection frame.
            mSelected = value
            SelectedChanged()
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Shared background color for the editable controls: AliceBlue while the row is selected,
    ''' otherwise White.
    ''' </summary>
    Dim wColor As Color = Color.White

    Private mKeyDownイベント発生時の範囲選択の文字列 As String
    ''' <summary>
    ''' Shared, so every row instance sees one value of this flag while it is passed to the
    ''' line-limit helper.
    ''' </summary>
    Private Shared mIs文字削除中 As Boolean


    Private Sub SelectedChanged()
        If _Selected Then
            wColor = Color.AliceBlue
        Else
            wColor = Color.White
        End If


        setBackColor()

    End Sub

    Private Sub setBackColor()
        Me.txt必要な理由No.BackColor = wColor
        Me.cmb種目.BackColor = wColor
        Me.hist補記.ComboBox1.BackColor = wColor

        Me.hist提案品目.BackColor = wColor
        Me.cmbコード.BackColor = wColor
        Me.txt貸与価格.BackColor = wColor
        Me.txt提案する理由.BackColor = wColor
        Me.txt説明方法.BackColor = wColor
        Me.cmb採否.BackColor = wColor
    End Sub

    Public Property 行() As Integer
        Get
            ' The row number lives in the data object, so it travels with the record.
            Return mData._現在行
        End Get
        Set(ByVal value As Integer)
            mData._現在行 = value
        End Set
    End Property

    Public Sub 削除()
        ' Only flags the record. The control and its data stay in place for the caller to handle.
        mData._is削除 = True
    End Sub
    Public Sub 行番号更新()
    End Sub

    ''' <summary>
    ''' 表示情報を初期化する
    ''' </summary>
    ''' <remarks></remarks>
    Public Function InvokeClearData() As Boolean
        mData.ClearData()
        Me.InvokeData2Screen()
    End Function

    ''' <summary>
    ''' データを画面に設定する
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub InvokeData2Screen()
        With mData
            Me.txt必要な理由No.Text = .福祉用具貸与計画書_必要な理由No
            Me.cmb種目.Text = .種目
            Me.hist補記._Myデータ取得または設定 = .補記
            Me.hist提案品目.Text = .提案品目_商品名
            Me.cmbコード.Text = .機種_型式_TAISコード
            ' Prices are shown with thousands separators, and the original price in parentheses,
            ' e.g. "(3,000)".
            Me.txt貸与価格.Text = chgCommaValue(.貸与価格_円)
            Me.txt貸与価格M.Text = chgComma貸与価格M(.元貸与価格_円)
            Me.txt平均価格.Text = chgCommaValue(.全国平均貸与価格_円)
            Me.txt上限価格.Text = chgCommaValue(.貸与価格の上限_円)
            Me.txt提案する理由.Text = .提案する理由
            Me.txt説明方法.Text = .説明方法
            If .採否 = "v" Then
                Me.cmb採否.Text = "✔"
            Else
                Me.cmb採否.Text = .採否
            End If
            ' Called after both price boxes are filled, because the color depends on comparing
            ' them.
            change貸与価格Coler()
            Me.行 = ._現在行
        End With
    End Sub

    Public Sub 補記の保存()
        Me.hist補記._Myデータ保存(Me.mData.補記)
    End Sub

    ''' <summary>
    ''' 画面からデータを取り込む
    ''' </summary>
    ''' <returns>入力チェック結果</returns>
    ''' <remarks></remarks>
    Public Function InvokeScreen2Data() As Boolean
        Dim chk As Boolean
        Dim ind As Integer
        With mData
            .福祉用具貸与計画書_必要な理由No = Me.txt必要な理由No.Text
            .種目 = Me.cmb種目.Text
            .補記 = Me.hist補記._Myデータ取得または設定
            ' Keeps only the name: "歩行器A [価格]3,000" is stored as "歩行器A". Text without the marker
            ' is stored as typed.
            ind = Me.hist提案品目.Text.IndexOf(" [価格]")
            If ind <> -1 Then
                .提案品目_商品名 = Me.hist提案品目.Text.Substring(0, ind)
            Else
                .提案品目_商品名 = Me.hist提案品目.Text
            End If
            .機種_型式_TAISコード = Me.cmbコード.Text
            ' The separators and parentheses added for display are removed, so "(3,000)" is stored
            ' as "3000".
            .貸与価格_円 = Me.txt貸与価格.Text.Replace(",", "")
            .元貸与価格_円 = Me.txt貸与価格M.Text.Replace(",", "").Replace("(", "").Replace(")", "")
            .全国平均貸与価格_円 = Me.txt平均価格.Text.Replace(",", "")
            .貸与価格の上限_円 = Me.txt上限価格.Text.Replace(",", "")
            .提案する理由 = Me.txt提案する理由.Text
            .説明方法 = Me.txt説明方法.Text
            If Me.cmb採否.Text = "✔" Then
                .採否 = "v"
            Else
                .採否 = Me.cmb採否.Text
            End If
        End With
        Return chk
    End Function

    ''' <summary>
    ''' Each entry is "name [価格]price", padded with spaces to 1000 characters, followed by 登録コード.
    ''' The padding pushes the code out of view, and _MyTextChanged finds it after the last
    ''' ten-space run. Null items and duplicate entries are skipped.
    ''' </summary>
    Private Sub Initialize提案品目AutoComplete(ByVal itemList As List(Of cデータ_福祉用具_商品))
        ' オートコンプリートコレクション
        Dim ac As New AutoCompleteStringCollection
        Dim list2 As List(Of cデータ_福祉用具_商品) = itemList

        For Each khd As cデータ_福祉用具_商品 In list2
            If khd Is Nothing Then Continue For
            If ac.Contains((khd.商品名 & " [価格]" & chgCommaValue(khd.価格)).PadRight(1000, delimiter) & khd.登録コード) Then Continue For
            ac.Add((khd.商品名 & " [価格]" & chgCommaValue(khd.価格)).PadRight(1000, delimiter) & khd.登録コード)
        Next

        Me.hist提案品目.AutoCompleteSource = AutoCompleteSource.CustomSource
        Me.hist提案品目.AutoCompleteCustomSource = ac
        Me.hist提案品目.AutoCompleteMode = AutoCompleteMode.Suggest
    End Sub


    ''' <summary>
    ''' Clicks on any editable control are re-raised as this row's Click. Text changes all pass
    ''' through _MyTextChanged, which raises the row's TextChanged.
    ''' </summary>
    Sub AddHandler_Sub()
        AddHandler Me.txt必要な理由No.Click, AddressOf _MyClick
        AddHandler Me.cmb種目.Click, AddressOf _MyClick
        AddHandler Me.hist補記.Click, AddressOf _MyClick
        AddHandler Me.hist提案品目.Click, AddressOf _MyClick
        AddHandler Me.cmbコード.Click, AddressOf _MyClick
        AddHandler Me.txt貸与価格.Click, AddressOf _MyClick
        AddHandler Me.txt提案する理由.Click, AddressOf _MyClick
        AddHandler Me.txt説明方法.Click, AddressOf _MyClick
        AddHandler Me.cmb採否.Click, AddressOf _MyClick


        AddHandler Me.txt必要な理由No.TextChanged, AddressOf _MyTextChanged
        AddHandler Me.cmb種目.TextChanged, AddressOf _MyTextChanged
        AddHandler Me.hist補記._MyTextChanged, AddressOf _MyTextChanged
        AddHandler Me.hist提案品目.TextChanged, AddressOf _MyTextChanged
        AddHandler Me.cmbコード.TextChanged, AddressOf _MyTextChanged
        AddHandler Me.txt貸与価格.TextChanged, AddressOf _MyTextChanged
        AddHandler Me.txt提案する理由.TextChanged, AddressOf _MyTextChanged
        AddHandler Me.txt説明方法.TextChanged, AddressOf _MyTextChanged
        AddHandler Me.cmb採否.TextChanged, AddressOf _MyTextChanged

        ' The two free-text boxes also get line-limit reshaping. KeyDown runs before TextChanged,
        ' so the selection saved at KeyDown is ready when the text is reshaped.
        AddHandler txt提案する理由.TextChanged, AddressOf Event_TextBox_値変更
        AddHandler txt説明方法.TextChanged, AddressOf Event_TextBox_値変更
        '文字数制限と行数制限
        AddHandler txt提案する理由.KeyDown, AddressOf Event_TextBox_文字入力
        AddHandler txt説明方法.KeyDown, AddressOf Event_TextBox_文字入力

        '提案品目、入力時の品目選択
        AddHandler btn品目選択.Click, AddressOf btn品目選択_Click

    End Sub


    '文字入力中に文字列に変化があったら、最大行数に基づいて文字列を整形する
    Private Sub Event_TextBox_値変更(ByVal sender As Object, ByVal e As EventArgs)
        ' Passes the shared deletion flag and the selection string saved by Event_TextBox_文字入力 to
        ' the common reshaping helper.
        c画面_基本.f_TextChanged_テキストボックス_行数制限(sender, e, mIs文字削除中, mKeyDownイベント発生時の範囲選択の文字列, 0)
    End Sub
    '文字入力中に文字列に変化があったら、最大文字数に基づいて文字列を整形する
    Private Sub Event_TextBox_文字入力(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' Saves what the helper returns, with 3 passed as its limit, for the following
        ' TextChanged.
        mKeyDownイベント発生時の範囲選択の文字列 = c画面_基本.f_KeyDown_テキストボックス_最大行数(sender, e, 3)
    End Sub

    ''' <summary>
    ''' Returns a circled numeral for 1 through 12. Any other number comes back as plain digits,
    ''' e.g. 13 gives "13" and 0 gives "0".
    ''' </summary>
    Public Shared Function Getまる番(no As Integer) As String
        Select Case no
            Case 1
                Return "①"
            Case 2
                Return "②"
            Case 3
                Return "③"
            Case 4
                Return "④"
            Case 5
                Return "⑤"
            Case 6
                Return "⑥"
            Case 7
                Return "⑦"
            Case 8
                Return "⑧"
            Case 9
                Return "⑨"
            Case 10
                Return "⑩"
            Case 11
                Return "⑪"
            Case 12
                Return "⑫"
            Case Else
                Return no.ToString
        End Select
    End Function

    Private Sub _MyTextChanged(sender As Object, e As EventArgs)
        ' Only combos take part in the linking. Text boxes fall straight through to raising
        ' TextChanged.
        If TypeOf sender Is ComboBox Then
            Select Case True
                Case sender Is Me.hist提案品目 '種目入力,提案品目入力,コード入力
                    ' An empty product box returns here, so in that case the row's TextChanged is
                    ' not raised.
                    If String.IsNullOrEmpty(hist提案品目.Text) Then Return
                    Me.cmbコード.Enabled = True
                    Dim msg As String = ""
                    Dim str_ As String = " [価格]"
                    Dim ind As Integer = hist提案品目.Text.IndexOf(str_)
                    If ind <> -1 Then
                        ' A run of ten spaces appears only in an autocomplete entry, so the code
                        ' is taken as the text after the last run.
                        Dim las As String = delimiters(10)
                        Dim inc As Integer = hist提案品目.Text.IndexOf(las)
                        Dim code As String = ""
                        If inc <> -1 Then
                            code = hist提案品目.Text.Substring(hist提案品目.Text.LastIndexOf(las) + las.Length)
                            ' This assignment re-enters the handler. The shortened text has no "
                            ' [価格]", so that pass skips the lookup.
                            hist提案品目.Text = hist提案品目.Text.Substring(0, ind)
                        Else
                            ' For a pick from the drop-down list, the 登録コード value is used only
                            ' when the text still matches the selected item exactly.
                            If hist提案品目.SelectedItem IsNot Nothing Then
                                If hist提案品目.Text = hist提案品目.SelectedItem.ToString Then code = FCLib.cComboData.get__pValue(Me.hist提案品目)
                            End If
                        End If
                        If code <> "" Then
                            Dim prds As List(Of cデータ_福祉用具_商品) = cデータ_福祉用具_商品.getItemCD福祉用具(Me.txt基準年月.Text, code)
                            ' Fields are filled only for exactly one match. Zero or several
                            ' matches leave them as they are.
                            If prds.Count = 1 Then
                                ' A missing price only adds a warning. The other fields are still
                                ' filled.
                                If prds(0).価格 = "" Then
                                    msg &= "令和元年10月以降の価格が設定されていません。" & vbCrLf
                                    msg &= "《各種登録情報》〈その他情報〉［福祉用具貸与品情報］で「貸与品価格」を設定してください。" & vbCrLf
                                    msg &= prds(0).商品コード & " " & prds(0).商品名 & vbCrLf
                                End If
                                ' Stops the category and code branches below from clearing the
                                ' product list while their text is set here.
                                is種目コンボ_TextChangedイベントSTOP = True
                                isコードコンボ_TextChangedイベントSTOP = True
                                Me.cmb種目.Text = m用具貸与リスト.get貸与品の種類_名称(prds(0).貸与品の種類)
                                Me.cmbコード.Items.Clear()
                                Me.cmbコード.Items.Add("")
                                Me.cmbコード.Items.Add(prds(0).商品コード)
                                Me.cmbコード.Text = prds(0).商品コード
                                is種目コンボ_TextChangedイベントSTOP = False
                                isコードコンボ_TextChangedイベントSTOP = False
                                Me.txt貸与価格.Text = chgCommaValue(prds(0).価格)
                                Me.txt貸与価格M.Text = chgComma貸与価格M(prds(0).価格)
                                Me.txt平均価格.Text = chgCommaValue(prds(0).全国平均貸与価格)
                                Me.txt上限価格.Text = chgCommaValue(prds(0).貸与価格の上限)
                                change貸与価格Coler()
                            End If
                        End If
                    End If
                    ' Moves the caret to the end after the text may have been shortened.
                    Me.hist提案品目.SelectionStart = Me.hist提案品目.Text.Length
                    If msg <> "" Then
                        MsgBox(msg)
                    End If
                Case sender Is Me.cmb種目
                    Dim 種目 As String
                    ' Set while the product branch, the dialog or Leave writes the category text.
                    If is種目コンボ_TextChangedイベントSTOP = True Then Exit Sub
                    '選択無しを考慮させる
                    If cmb種目.Text Is Nothing Then Exit Sub
                    Me.cmbコード.Enabled = True
                    種目 = FCLib.cComboData.get__pValue(Me.cmb種目)
                    ' The full product list for the base year-month and office is fetched again on
                    ' every category change.
                    Dim prds As List(Of cデータ_福祉用具_商品) = cデータ_福祉用具_商品.getItem福祉用具List(Me.txt基準年月.Text, mCashManager.mJisyaJoho.自己_PK_事業所_17)
                    '種目選択の場合
                    Dim prdList As New List(Of cデータ_福祉用具_商品)
                    If 種目 <> "" Then
                        ' An empty category key keeps every product.
                        prdList = prds.FindAll(Function(item) item.貸与品の種類 = 種目)
                    Else
                        prdList = prds
                    End If
                    ' Only the code flag is set. Clearing the product text re-enters the product
                    ' branch, which returns at once on empty text.
                    isコードコンボ_TextChangedイベントSTOP = True
                    Me.hist提案品目.Items.Clear()
                    Me.hist提案品目.Text = ""
                    Me.cmbコード.Items.Clear()
                    Me.cmbコード.Items.Add("")
                    cmbコード.Text = ""
                    For Each it As cデータ_福祉用具_商品 In prdList
                        hist提案品目.Items.Add(New FCLib.cComboData(it.商品名 & " [価格]" & chgCommaValue(it.価格), it.登録コード))
                        cmbコード.Items.Add(it.商品コード)
                    Next
                    isコードコンボ_TextChangedイベントSTOP = False
                    ' Prices are cleared because no product is chosen any more.
                    Me.txt貸与価格.Text = ""
                    Me.txt貸与価格M.Text = ""
                    Me.txt平均価格.Text = ""
                    Me.txt上限価格.Text = ""
                Case sender Is Me.cmbコード
                    Dim 種目 As String
                    Dim コード As String
                    If isコードコンボ_TextChangedイベントSTOP = True Then Exit Sub
                    '選択無しを考慮させる
                    If cmbコード.Text Is Nothing Then Exit Sub
                    種目 = FCLib.cComboData.get__pValue(Me.cmb種目)
                    コード = cmbコード.Text
                    Dim prds As List(Of cデータ_福祉用具_商品) = cデータ_福祉用具_商品.getItem福祉用具List(Me.txt基準年月.Text, mCashManager.mJisyaJoho.自己_PK_事業所_17)
                    Dim prdList As New List(Of cデータ_福祉用具_商品)
                    ' A code wins over the category: code "X" keeps only products with that code,
                    ' whatever category is chosen.
                    If コード <> "" Then
                        prdList = prds.FindAll(Function(item) item.商品コード = コード)
                    Else
                        If 種目 <> "" Then
                            prdList = prds.FindAll(Function(item) item.貸与品の種類 = 種目)
                        Else
                            prdList = prds
                        End If
                    End If
                    ' No flag is set here. Clearing the product box re-enters only the product
                    ' branch, which returns on empty text.
                    Me.hist提案品目.Items.Clear()
                    Me.hist提案品目.Text = ""
                    For Each it As cデータ_福祉用具_商品 In prdList
                        hist提案品目.Items.Add(New FCLib.cComboData(it.商品名 & " [価格]" & chgCommaValue(it.価格), it.登録コード))
                    Next
                    Me.txt貸与価格.Text = ""
                    Me.txt貸与価格M.Text = ""
                    Me.txt平均価格.Text = ""
                    Me.txt上限価格.Text = ""
            End Select
        End If
        ' Reached for every sender unless a branch above left early.
        RaiseEvent TextChanged(sender, e)
    End Sub

    Public Event TextChanged(ByVal sender As Object, ByVal e As EventArgs)
    Private Sub _MyClick(ByVal sender As Object, ByVal e As EventArgs)
        ' The sender is replaced with the row itself, so listeners learn which row was clicked.
        RaiseEvent Click(Me, e)
    End Sub

    Public Event Click(ByVal sender As Object, ByVal e As EventArgs)

    Private Sub EventHandlerPaint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint
        Dim g As Graphics
        g = e.Graphics

        ' コントロールのバックグラウンドをクリア
        g.Clear(Me.BackColor)

        ' 再度描画
        If mSelected = True Then
            ' The highlight frame is drawn only for a selected row, over the whole control.
            FcColeredRectangleCreater.Draw(g, New System.Drawing.Rectangle(0, 0, Me.Width, Me.Height))
        End If

    End Sub

    ''' <summary>提案福祉用具品目選択ボタンクリック時、ダイアログが表示され選択を行う
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn品目選択_Click(sender As Object, e As EventArgs)
        ' The dialog gets the base year-month and the current values, with parentheses stripped
        ' from the original price.
        Dim dlg As New Dlgサービス計画_提供サービス計画書_福祉用具品目選択(Me.txt基準年月.Text)
        Dim ret As System.Windows.Forms.DialogResult =
            dlg.ShowDialog_提案福祉用具(Me.cmb種目.Text, Me.hist提案品目.Text, Me.cmbコード.Text,
                                Me.txt貸与価格M.Text.Replace("(", "").Replace(")", ""),
                                Me.txt平均価格.Text, Me.txt上限価格.Text)
        If ret = Windows.Forms.DialogResult.OK Then
            Dim ind As Integer
            is種目コンボ_TextChangedイベントSTOP = True
            isコードコンボ_TextChangedイベントSTOP = True
            ind = 0
            ' Selects the category whose text equals the dialog's choice. If none matches, the
            ' category stays unchanged.
            For Each x As Object In Me.cmb種目.Items
                If x.ToString.Equals(dlg.cmb種目.Text) Then
                    cmb種目.SelectedIndex = ind
                End If
                ind = ind + 1
            Next
            Me.cmbコード.Items.Clear()
            Me.cmbコード.Items.Add("")
            Me.cmbコード.Items.Add(dlg.提案福祉用具_機種)
            Me.cmbコード.Text = dlg.提案福祉用具_機種
            Me.hist提案品目.Text = dlg.提案福祉用具_提案品目
            Me.txt貸与価格.Text = dlg.提案福祉用具_貸与価格
            ' The dialog's price becomes both the current and the original price, so the price
            ' compare in change貸与価格Coler normally finds them equal and leaves the text black.
            Me.txt貸与価格M.Text = chgComma貸与価格M(dlg.提案福祉用具_貸与価格)
            Me.txt平均価格.Text = dlg.提案福祉用具_全国平均貸与価格
            Me.txt上限価格.Text = dlg.提案福祉用具_貸与価格の上限
            change貸与価格Coler()
            is種目コンボ_TextChangedイベントSTOP = False
            isコードコンボ_TextChangedイベントSTOP = False
        End If
        ' Disposed only after all of its values have been read.
        dlg.Dispose()
    End Sub


    Private Sub cmb採否_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb採否.SelectedIndexChanged
        Dim select帳票採否 As String = CType(sender, ComboBox).SelectedItem.ToString
        ' Compared with mData.採否, which only InvokeScreen2Data updates. The flag is therefore set
        ' only when the choice changes to "×" from the last saved value.
        If select帳票採否 = "×" AndAlso Not mData.採否 = select帳票採否 Then
            mData.Is採否をバツに変更 = True
        Else
            mData.Is採否をバツに変更 = False
        End If
    End Sub

    ''' <summary>
    ''' When focus leaves, the " [価格]" suffix is cut away so only the product name remains.
    ''' </summary>
    Private Sub hist提案品目_Leave(sender As Object, e As EventArgs) Handles hist提案品目.Leave
        Dim str_ As String = " [価格]"
        Dim ind As Integer = hist提案品目.Text.IndexOf(str_)
        If ind <> -1 Then
            is種目コンボ_TextChangedイベントSTOP = True
            isコードコンボ_TextChangedイベントSTOP = True
            hist提案品目.Text = hist提案品目.Text.Substring(0, ind)
            is種目コンボ_TextChangedイベントSTOP = False
            isコードコンボ_TextChangedイベントSTOP = False
        End If
    End Sub

    Dim is提案品目_TextChangedイベントSTOP As Boolean = False

    Dim is貸与品の種類コンボ_TextChangedイベントSTOP As Boolean = False
    ''' <summary>
    ''' Set around code that writes combo text, so _MyTextChanged exits before refiltering the
    ''' lists.
    ''' </summary>
    Dim is種目コンボ_TextChangedイベントSTOP As Boolean = False
    Dim isコードコンボ_TextChangedイベントSTOP As Boolean = False

    Private Sub txt貸与価格_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt貸与価格.KeyPress
        ' Key presses other than digits and backspace are swallowed.
        If e.KeyChar < "0"c OrElse "9"c < e.KeyChar Then
            If e.KeyChar <> ControlChars.Back Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txt貸与価格_Leave(sender As Object, e As EventArgs) Handles txt貸与価格.Leave
        ' Reformats on leave, e.g. "12000" becomes "12,000".
        Me.txt貸与価格.Text = chgCommaValue(Me.txt貸与価格.Text.Replace(",", ""))
        change貸与価格Coler()
    End Sub

    ''' <summary>
    ''' The price text turns red when an original price exists and differs from the current one:
    ''' "3,500" against "(3,000)" compares "3500" with "3000", which gives red.
    ''' </summary>
    Private Sub change貸与価格Coler()
        Dim remove文字列 As String() = {",", "(", ")"}
        Dim price As String = Me.txt貸与価格.Text
        Dim priceM As String = Me.txt貸与価格M.Text
        For Each rc As Char In remove文字列
            price = price.Replace(rc, "")
            priceM = priceM.Replace(rc, "")
        Next
        Me.txt貸与価格.ForeColor = Color.Black
        If priceM <> "" AndAlso price <> priceM Then
            Me.txt貸与価格.ForeColor = Color.Red
        End If
    End Sub

    Private Function chgComma貸与価格M(priceM As String) As String
        Dim ret貸与価格 As String = ""
        If priceM <> "" Then
            ' Val reads the leading number, so "3000" gives "(3,000)". An empty input gives "".
            ret貸与価格 = Format(Val(priceM.Replace(",", "")), "(#,##0)")
        End If
        Return ret貸与価格
    End Function
    Private Function chgCommaValue(chgValue As String) As String
        If chgValue <> "" Then
            ' "1234" gives "1,234". Text without a leading number gives "0" through Val. Empty
            ' input is returned unchanged.
            Return Format(Val(chgValue.Replace(",", "")), "#,##0")
        End If
        Return chgValue
    End Function
End Class
