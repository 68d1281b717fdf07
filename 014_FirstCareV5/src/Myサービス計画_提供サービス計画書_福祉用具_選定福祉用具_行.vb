' Provides one editable row of a selected welfare-equipment list: it binds a
' cデータ_サービス計画_提供サービス計画書_福祉用具_選定福祉用具 record to its controls and reports clicks and text edits to
' its container. The constructor fills the category list and the model autocomplete, then copies
' data to screen with InvokeData2Screen before attaching handlers. InvokeScreen2Data writes the
' controls back to the same record object. When an autocomplete entry is picked, the model text is
' parsed for a product code, which is used to look up the units and category. Selection state
' drives the background color and a painted frame.
Imports System.Text
Imports FCLib

Public Class Myサービス計画_提供サービス計画書_福祉用具_選定福祉用具_行
    Public mData As cデータ_サービス計画_提供サービス計画書_福祉用具_選定福祉用具
    Public ReadOnly Property データ() As cデータ_サービス計画_提供サービス計画書_福祉用具_選定福祉用具
        Get
            Return mData
        End Get
    End Property
    ''' <summary>
    ''' Padding character used to push the product code far to the right of each autocomplete entry;
    ''' delimiters repeats it to build the search marker.
    ''' </summary>
    Private delimiter As Char = " "c
    Private is品目コンボ_TextChangedイベントSTOP As Boolean = False
    ''' <summary>
    ''' Handlers are attached only at the end, so text set by InvokeData2Screen here does not run
    ''' _MyTextChanged or re-raise TextChanged to the container.
    ''' </summary>
    Sub New(ByRef データ As cデータ_サービス計画_提供サービス計画書_福祉用具_選定福祉用具, ByVal baseYM As String)
        Me.InitializeComponent()
        Me.mData = データ

        Hist品目.Items.Clear()
        Dim selectHin As New System.Windows.Forms.ComboBox

        c吹き出し_月間_17_福祉用具.MakeCombo貸与品の種類(selectHin, False)

        Dim w品目名 As String
        Dim wIdx As Integer
        ' Each source item text is split on "."; items without a dot are skipped, and the
        ' remaining parts are joined without the dots, e.g. "A.B.C" shows as "BC" with the
        ' original internal key.
        For Each 品目 As FCLib.cComboData In selectHin.Items
            If 品目.ToString.Split(New Char() {"."c}).Length < 2 Then
                Continue For
            End If
            w品目名 = ""
            For wIdx = 1 To 品目.ToString.Split(New Char() {"."c}).Length - 1
                w品目名 &= 品目.ToString.Split(New Char() {"."c})(wIdx)
            Next

            Dim cd1 As New FCLib.cComboData(w品目名, 品目.内部キー)
            Hist品目.Items.Add(cd1)
        Next


        ' With an empty base month no autocomplete source is built, so picking a model cannot fill
        ' the units automatically.
        If baseYM <> "" Then
            Dim 商品List As List(Of cデータ_福祉用具_商品) = cデータ_福祉用具_商品.getItem福祉用具List(baseYM, mCashManager.mJisyaJoho.自己_PK_事業所_17)
            Me.Initialize機種型式AutoComplete(商品List)
        End If
        Me.txt基準年月.Text = baseYM
        Me.InvokeData2Screen()

        Me.AddHandler_Sub()
    End Sub
    ''' <summary>
    ''' Returns the delimiter repeated length times; delimiters(10) yields ten spaces.
    ''' </summary>
    Private Function delimiters(length As Integer) As String
        Dim wSb As New System.Text.StringBuilder
        Dim wKai As Integer
        For wKai = 0 To length - 1
            wSb.Append(delimiter)
        Next
        Return wSb.ToString
    End Function
    Private mSelected As Boolean = False
    ''' <summary>
    ''' Setting this recolors the controls and calls Refresh, which makes EventHandlerPaint draw or
    ''' omit the selection frame.
    ''' </summary>
    Public Property _Selected() As Boolean '選択状態
        Get
            Return mSelected
        End Get
        Set(ByVal value As Boolean)
            mSelected = value
            SelectedChanged()
            'サービス内容_行（本体側)の背景色変更
            Me.Refresh()
        End Set
    End Property
    Private wColor As Color = Color.White
    Private Sub SelectedChanged()
        If _Selected Then
            wColor = Color.AliceBlue
        Else
            wColor = Color.White
        End If
        setBackColor()
    End Sub
    ''' <summary>
    ''' This also resets Txt単位数, so the light-yellow price warning from InvokeData2Screen is lost on
    ''' the next selection change.
    ''' </summary>
    Private Sub setBackColor()
        Pnl福祉用具選定.BackColor = wColor
        Txt選定理由.BackColor = wColor
        Txt単位数.BackColor = wColor
        Txt機種型式.BackColor = wColor

        Hist品目.BackColor = wColor
        利用開始日.BackColor = wColor

        利用状況の問題.BackColor = wColor
        点検結果.BackColor = wColor
        今後の方針.BackColor = wColor

        Txt再検討の理由等.BackColor = wColor
    End Sub
    Public Property 行() As Integer
        Get
            Return Me.mData._現在行
        End Get
        Set(ByVal value As Integer)
            Me.mData._現在行 = value
        End Set
    End Property
    Public Sub 削除()
        Me.mData._is削除 = True
    End Sub

    Public Sub 行番号更新()
        ' Shows circled numerals for rows 1 to 24 and plain digits beyond that.
        lbl行番号.Text = Getまる番(Me.mData._現在行)
    End Sub
    Public Function InvokeClearData() As Boolean
        Me.mData.ClearData()
        Me.InvokeData2Screen()
    End Function
    ''' <summary>
    ''' Radio buttons are set only for the exact stored strings; any other value leaves the buttons
    ''' as they were.
    ''' </summary>
    Public Sub InvokeData2Screen()
        With Me.mData


            Me.Hist品目.Text = .品目
            Me.Txt単位数.Text = chgCommaValue(.単位数)
            ' The schedule code and price are checked once and then cleared. When exactly one
            ' product matches and its current price differs from the stored schedule price, the
            ' units box is highlighted.
            If .スケジュール福祉用具登録コード <> "" Then
                Dim wLi As List(Of cデータ_福祉用具_商品) = cデータ_福祉用具_商品.getItemCD福祉用具(txt基準年月.Text, .スケジュール福祉用具登録コード)
                If wLi.Count = 1 Then
                    If wLi(0).価格 <> mData.スケジュール福祉用具価格 Then
                        Me.Txt単位数.BackColor = Color.LightYellow
                    End If
                End If
            End If
            .スケジュール福祉用具登録コード = ""
            .スケジュール福祉用具価格 = ""

            Me.Txt機種型式.Text = .機種_型式
            Me.Txt選定理由.Text = .選定理由
            Me.利用開始日._My日付 = .利用開始日
            If .利用状況の問題 = "なし" Then
                Me.rbなし.Checked = True
            ElseIf .利用状況の問題 = "あり" Then
                Me.rbあり.Checked = True
            End If
            If .点検結果 = "問題なし" Then
                Me.rb問題なし.Checked = True
            ElseIf .点検結果 = "問題あり" Then
                Me.rb問題あり.Checked = True
            End If
            If .今後の方針 = "継続" Then
                Me.rb継続.Checked = True
            ElseIf .今後の方針 = "再検討" Then
                Me.rb再検討.Checked = True
            End If
            Me.Txt再検討の理由等.Text = .再検討の理由等

            Me.行 = ._現在行
        End With
    End Sub
    ''' <summary>
    ''' A radio group with neither button checked leaves the stored field unchanged. The units are
    ''' stored without commas, e.g. "1,234" becomes "1234".
    ''' </summary>
    Public Function InvokeScreen2Data() As Boolean
        With Me.mData
            .品目 = Me.Hist品目.Text
            .単位数 = Me.Txt単位数.Text.Replace(",", "")
            .機種_型式 = Me.Txt機種型式.Text
            .選定理由 = Me.Txt選定理由.Text
            .利用開始日 = 利用開始日._My日付
            If Me.rbなし.Checked Then
                .利用状況の問題 = Me.rbなし.Text
            ElseIf Me.rbあり.Checked Then
                .利用状況の問題 = Me.rbあり.Text
            End If
            If Me.rb問題なし.Checked Then
                .点検結果 = Me.rb問題なし.Text
            ElseIf Me.rb問題あり.Checked Then
                .点検結果 = Me.rb問題あり.Text
            End If
            If Me.rb継続.Checked Then
                .今後の方針 = Me.rb継続.Text
            ElseIf Me.rb再検討.Checked Then
                .今後の方針 = Me.rb再検討.Text
            End If
            .再検討の理由等 = Me.Txt再検討の理由等.Text

        End With
    End Function

    ''' <summary>
    ''' Each entry is the product name, " [単位数]", and the price times 0.1 rounded, padded to 1000
    ''' characters and followed by the registration code. For example, price "12345" gives 1234.5,
    ''' which Math.Round turns into 1234 (ties go to even), shown as "1,234". A non-numeric price
    ''' makes Long.Parse throw.
    ''' </summary>
    Private Sub Initialize機種型式AutoComplete(ByVal itemList As List(Of cデータ_福祉用具_商品))
        Dim sources_機種 As New System.Windows.Forms.AutoCompleteStringCollection
        Dim name_機種型式 As String

        For Each pd As cデータ_福祉用具_商品 In itemList
            If pd Is Nothing Then Continue For

            name_機種型式 = ""
            If pd.価格 <> "" Then
                name_機種型式 = pd.商品名 & " [単位数]" & Me.chgCommaValue(Math.Round(Long.Parse(pd.価格) * 0.1).ToString)
            Else
                name_機種型式 = pd.商品名 & " [単位数]"
            End If

            ' An identical label-plus-code string is added only once; the same name under another
            ' code still gets its own entry.
            If sources_機種.Contains(name_機種型式.PadRight(1000, Me.delimiter) & pd.登録コード) Then
                Continue For
            End If
            '複数社ある場合があるので、同一商品名不可

            sources_機種.Add(name_機種型式.PadRight(1000, Me.delimiter) & pd.登録コード)
        Next

        'AutoCompleteStringCollection を AutoCompleteSourceに設定し、AutoCompleteModeに設定する
        Me.Txt機種型式.AutoCompleteSource = AutoCompleteSource.CustomSource
        Me.Txt機種型式.AutoCompleteCustomSource = sources_機種
        Me.Txt機種型式.AutoCompleteMode = AutoCompleteMode.Suggest
    End Sub
    ''' <summary>
    ''' Clicks and text changes of every child control are forwarded, so the container sees the row
    ''' as one control.
    ''' </summary>
    Public Sub AddHandler_Sub()
        AddHandler Pnl行番号.Click, AddressOf Me._MyClick
        AddHandler lbl行番号.Click, AddressOf Me._MyClick

        AddHandler Hist品目.Click, AddressOf Me._MyClick
        AddHandler Txt単位数.Click, AddressOf Me._MyClick
        AddHandler Txt機種型式.Click, AddressOf Me._MyClick
        AddHandler Txt選定理由.Click, AddressOf Me._MyClick
        AddHandler 利用開始日.Click, AddressOf Me._MyClick

        AddHandler rbなし.Click, AddressOf Me._MyClick
        AddHandler rbあり.Click, AddressOf Me._MyClick
        AddHandler rb問題なし.Click, AddressOf Me._MyClick
        AddHandler rb問題あり.Click, AddressOf Me._MyClick
        AddHandler rb継続.Click, AddressOf Me._MyClick
        AddHandler rb再検討.Click, AddressOf Me._MyClick

        AddHandler Txt再検討の理由等.Click, AddressOf Me._MyClick

        AddHandler Hist品目.TextChanged, AddressOf Me._MyTextChanged
        AddHandler Txt単位数.TextChanged, AddressOf Me._MyTextChanged
        AddHandler Txt機種型式.TextChanged, AddressOf Me._MyTextChanged
        AddHandler Txt選定理由.TextChanged, AddressOf Me._MyTextChanged
        AddHandler 利用開始日.TextChanged, AddressOf Me._MyTextChanged

        AddHandler rbなし.TextChanged, AddressOf Me._MyTextChanged
        AddHandler rbあり.TextChanged, AddressOf Me._MyTextChanged
        AddHandler rb問題なし.TextChanged, AddressOf Me._MyTextChanged
        AddHandler rb問題あり.TextChanged, AddressOf Me._MyTextChanged
        AddHandler rb継続.TextChanged, AddressOf Me._MyTextChanged
        AddHandler rb再検討.TextChanged, AddressOf Me._MyTextChanged

        AddHandler Txt再検討の理由等.TextChanged, AddressOf Me._MyTextChanged

        ' For the three text boxes, KeyDown captures the selected text before TextChanged applies
        ' the line limit, so the two handlers work as a pair.
        AddHandler Txt単位数.TextChanged, AddressOf Event_TextBox_値変更
        AddHandler Txt単位数.KeyDown, AddressOf Event_TextBox_文字入力
        AddHandler Txt選定理由.TextChanged, AddressOf Event_TextBox_値変更
        AddHandler Txt選定理由.KeyDown, AddressOf Event_TextBox_文字入力
        AddHandler Txt再検討の理由等.TextChanged, AddressOf Event_TextBox_値変更
        AddHandler Txt再検討の理由等.KeyDown, AddressOf Event_TextBox_文字入力

        AddHandler btn品目選択.Click, AddressOf btn品目選択_Click
    End Sub
    ''' <summary>
    ''' Shared, so all rows use one deletion flag, while the selected-text capture is kept per row.
    ''' </summary>
    Private Shared mIs文字削除中 As Boolean
    Private mKeyDownイベント発生時の範囲選択の文字列 As String
    Private Sub Event_TextBox_値変更(sender As System.Object, e As System.EventArgs)
        ' The comma check applies only to Txt単位数. While the units show commas, line limiting is
        ' skipped for that box.
        If sender Is Me.Txt単位数 AndAlso Me.Txt単位数.Text.IndexOf(",") <> -1 Then Exit Sub

        c画面_基本.f_TextChanged_テキストボックス_行数制限(sender, e, mIs文字削除中, mKeyDownイベント発生時の範囲選択の文字列, 0)
    End Sub
    Private Sub Event_TextBox_文字入力(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)
        ' This uses the same comma test as the TextChanged side, so values that Txt単位数_Leave
        ' formats with commas (1000 and up) skip both steps.
        If sender Is Me.Txt単位数 AndAlso Me.Txt単位数.Text.IndexOf(",") <> -1 Then Exit Sub

        mKeyDownイベント発生時の範囲選択の文字列 = c画面_基本.f_KeyDown_テキストボックス_最大行数(sender, e, 0)
    End Sub
    ''' <summary>
    ''' 25 returns "25", and 0 or negative numbers return their plain digits.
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
            Case 13
                Return "⑬"
            Case 14
                Return "⑭"
            Case 15
                Return "⑮"
            Case 16
                Return "⑯"
            Case 17
                Return "⑰"
            Case 18
                Return "⑱"
            Case 19
                Return "⑲"
            Case 20
                Return "⑳"
            Case 21
                Return "㉑"
            Case 22
                Return "㉒"
            Case 23
                Return "㉓"
            Case 24
                Return "㉔"
            Case Else
                Return no.ToString
        End Select
    End Function
    ''' <summary>
    ''' When the model text holds " [単位数]" and a run of ten spaces, the code after the last
    ''' ten-space run is taken and the text is cut back to the bare name. That assignment re-enters
    ''' this handler, but the marker is then gone. The split relies on at least ten pad spaces,
    ''' which holds only while the label before padding is under 991 characters.
    ''' </summary>
    Private Sub _MyTextChanged(sender As System.Object, e As System.EventArgs)
        If TypeOf sender Is TextBox Then
            If DirectCast(sender, TextBox).Equals(Me.Txt機種型式) Then
                If String.IsNullOrEmpty(Me.Txt機種型式.Text) Then Exit Sub

                Dim sMessage As String = ""

                '機種名にスペースサンドする「 [単位数]」がある場合、その直後に１０列スペース区切りで商品コードとメーカーコードがあるはず
                Dim sentakuPosition1 As Integer = Me.Txt機種型式.Text.IndexOf(" [単位数]")
                If sentakuPosition1 <> -1 Then
                    Dim wDelimiter As String = delimiters(10)
                    Dim sentakuPosition2 As Integer = Me.Txt機種型式.Text.IndexOf(wDelimiter)
                    Dim 値抽出 As String = ""
                    If sentakuPosition2 <> -1 Then
                        値抽出 = Me.Txt機種型式.Text.Substring(Me.Txt機種型式.Text.LastIndexOf(wDelimiter) + wDelimiter.Length)
                        Me.Txt機種型式.Text = Me.Txt機種型式.Text.Substring(0, sentakuPosition1)
                        Me.Txt機種型式.SelectionStart = Me.Txt機種型式.Text.Length

                        If 値抽出 <> "" Then
                            Dim wList As List(Of cデータ_福祉用具_商品) = cデータ_福祉用具_商品.getItemCD福祉用具(txt基準年月.Text, 値抽出)
                            ' Only a unique match fills the units and the category; an empty price
                            ' clears the units and collects a message instead.
                            If wList.Count = 1 Then
                                If wList(0).価格 = "" Then
                                    sMessage &= "令和元年10月以降の価格が設定されていません。" & vbCrLf
                                    sMessage &= "《各種登録情報》〈その他情報〉［福祉用具貸与品情報］で「貸与品価格」を設定してください。" & vbCrLf
                                    sMessage &= wList(0).商品コード & " " & wList(0).商品名 & vbCrLf
                                    Me.Txt単位数.Text = ""
                                Else
                                    Me.Txt単位数.Text = Me.chgCommaValue(Math.Round(Long.Parse(wList(0).価格) * 0.1).ToString)
                                End If
                                Me.Hist品目.Text = m用具貸与リスト.get貸与品の種類_名称(wList(0).貸与品の種類)
                            End If
                        End If
                    End If

                End If
                If sMessage <> "" Then
                    MsgBox(sMessage)
                End If

            End If
        End If
        ' Re-raised for every child, with the original control as sender, unlike Click, which
        ' sends the row itself.
        RaiseEvent TextChanged(sender, e)
    End Sub
    Public Event TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' Replaces the child sender with Me, so a listener can select this row whatever part was
    ''' clicked.
    ''' </summary>
    Private Sub _MyClick(sender As System.Object, e As System.EventArgs)
        RaiseEvent Click(Me, e)
    End Sub
    Public Event Click(ByVal sender As Object, ByVal e As System.EventArgs)
    'クリックイベントの動作（クリック==選択）
    Private Sub EventHandlerPaint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint
        ' Painting uses the paint event's Graphics, clearing the row and drawing the frame only
        ' while selected.
        e.Graphics.Clear(Me.BackColor)
        ' Runs after _Selected calls Refresh; the frame covers the whole control rectangle.
        If mSelected Then
            Dim dg As Graphics = e.Graphics
            Dim r As New Rectangle(0, 0, Me.Width, Me.Height)
            Call FcColeredRectangleCreater.Draw(dg, r)
        End If
    End Sub
    ''' <summary>
    ''' The dialog opens with the current category, model and units as its starting values.
    ''' Assigning Txt機種型式 last runs _MyTextChanged, so a returned model carrying the " [単位数]" marker
    ''' and a code would reset the category and units just copied.
    ''' </summary>
    Private Sub btn品目選択_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim dlg As New Dlgサービス計画_提供サービス計画書_福祉用具品目選択(Me.txt基準年月.Text)
        Dim result As DialogResult = dlg.ShowDialog_選定福祉用具(Me.Hist品目.Text, Me.Txt機種型式.Text, Me.Txt単位数.Text)

        If result = DialogResult.OK Then
            Me.Hist品目.Text = dlg.選定福祉用具_貸与品の種類
            Me.Txt単位数.Text = dlg.選定福祉用具_単位数
            Me.Txt機種型式.Text = dlg.選定福祉用具_機種

            dlg.Close()
        End If
        ' Disposed whether or not OK was chosen; Close is called only on OK.
        dlg.Dispose()

    End Sub
    ''' <summary>
    ''' This filters only typed characters, so commas reach the box only through chgCommaValue
    ''' formatting.
    ''' </summary>
    Private Sub Txt単位数_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Txt単位数.KeyPress
        '数字と、バックスペースキー以外の時は、イベントをキャンセルする
        If e.KeyChar < "0"c OrElse "9"c < e.KeyChar Then
            If e.KeyChar <> ControlChars.Back Then
                'イベントをキャンセルする
                e.Handled = True
            End If
        End If

    End Sub
    ''' <summary>
    ''' Reformats on leaving the box, e.g. "12345" becomes "12,345", and an empty box stays empty.
    ''' </summary>
    Private Sub Txt単位数_Leave(sender As Object, e As EventArgs) Handles Txt単位数.Leave
        Dim value As String = Me.Txt単位数.Text
        Dim chgValue As String = value.Replace(",", "")
        Me.Txt単位数.Text = chgCommaValue(chgValue)
    End Sub
    ''' <summary>
    ''' Val reads the leading numeric part, so "12a" becomes "12" and "abc" becomes "0", while an
    ''' empty string is returned unchanged.
    ''' </summary>
    Private Function chgCommaValue(ByVal chgValue As String) As String
        If chgValue <> "" Then
            Return Format(Val(chgValue.Replace(",", "")), "#,##0")
        Else
            Return chgValue
        End If
    End Function

End Class
