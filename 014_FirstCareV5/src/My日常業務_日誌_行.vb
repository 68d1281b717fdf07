' Displays and edits one detail row of a daily business journal, either as free text or, when the
' item is "集計", as a 14-cell table of headcounts by care level and sex. The constructor registers
' the child controls as data items and binds them to the journal detail table. Data2Screen and
' Screen2Data convert between the table cells and a single slash-separated string stored in the
' content field. The 集計 button fills the cells from service records that end on the shared target
' date. The item text and the template-display flag decide which group box is shown and how tall
' the row is, and each base resize is re-raised through the row's own SizeChanged event.
Imports FCLib

Public Class My日常業務_日誌_行
    Inherits My詳細行_基本

    ''' <summary>
    ''' Fourteen count cells, men first and then women, each running from 要支援1 to 要介護5; this order
    ''' must match the slash-separated string and the mValue array in the aggregation handler.
    ''' </summary>
    Private aTxtBox() As TextBox

    Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Dim L_d As New List(Of cItemData)
        Dim L_List As ArrayList = GetChildControlsList(Me, True)
        For Each wControl As Control In L_List
            ' Each child control's Tag becomes its item title, and a missing Tag is passed through
            ' Null2String before the control is registered in L_d.
            Dim Title_str As String = CStr(wControl.Tag)
            Title_str = fc.s文字関係.Null2String(Title_str)
            Call AddControl_List(wControl, Title_str, L_d)
        Next

        ' The item list built above feeds both the context menu and the data object bound to table
        ' T_日常業務_業務日誌_詳細.
        SetContextMenu("T_日常業務_業務日誌_詳細", L_d, "")

        mData = New cデータ_日常業務_日誌_詳細(L_d, "T_日常業務_業務日誌_詳細")
        ' Mode 0 makes the row read-only and disables the content box's context menu; any other
        ' mode keeps it editable.
        If m日誌作成モード = 0 Then
            _MyReadOnly = True
            内容.TextBox1.ContextMenuStrip.Enabled = False
        Else
            _MyReadOnly = False
            Call SetContextMenu("T_日常業務_業務日誌_詳細", L_d, "")
        End If

        項目.ComboBox1.Text = ""
        内容.TextBox1.Text = ""

        Me.gb内容.Text = ""
        ' The count table stays hidden until the item text becomes 集計.
        Me.gb要介護度別集計.Visible = False

        Me.aTxtBox = New TextBox() {Me.txt要支援1_男性, txt要支援2_男性, txt要介護1_男性, txt要介護2_男性, txt要介護3_男性, txt要介護4_男性, txt要介護5_男性, txt要支援1_女性, txt要支援2_女性, txt要介護1_女性, txt要介護2_女性, txt要介護3_女性, txt要介護4_女性, txt要介護5_女性}

        '一覧表（手書き）用のTextBoxにイベント割り当て
        For Each objTxtBox As TextBox In aTxtBox
            AddHandler objTxtBox.TextChanged, AddressOf Event_値変更
        Next

    End Sub

    Public Overrides Sub SelectedChanged()
        Call MyBase.SelectedChanged()

        ' A plain white selection colour is replaced by light grey (235,235,235), and Refresh
        ' repaints at once with the new colour.
        If wColor = Color.White Then
            Me.BackColor = Color.FromArgb(235, 235, 235)
            Me.Refresh()
        Else
            Me.BackColor = wColor
        End If
    End Sub

    Private Sub EventHandlerPaint(ByVal sender As System.Object _
      , ByVal e As System.Windows.Forms.PaintEventArgs) _
      Handles Me.Paint

        ' The whole surface is cleared to BackColor first, so a frame drawn earlier disappears
        ' once _Selected is False.
        e.Graphics.Clear(Me.BackColor)

        If _Selected = True Then
            Dim aGraphics As Graphics = e.Graphics

            Dim aRectangle As New Rectangle(0, 0, Me.Width, Me.Height)
            Call FcColeredRectangleCreater.Draw(aGraphics, aRectangle)
        End If
    End Sub

    Private _ReadOnly As Boolean
    Public Property _MyReadOnly() As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(ByVal value As Boolean)
            _ReadOnly = value
            内容.TextBox1.ReadOnly = value
            ' Only the read-only case changes the look: the box stays white and a tooltip says it
            ' cannot be edited while viewing staff journals; setting False leaves the colour and
            ' tooltip as they were.
            If value Then
                内容.TextBox1.BackColor = Color.White
                内容.ToolTip1.SetToolTip(内容.TextBox1, "「職員日誌参照」時は、編集できません。")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Raised from the base SizeChanged handler at the end of the class, so code holding this row
    ''' can react when its height changes.
    ''' </summary>
    Public Event SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    Private Sub 内容_SizeChanged(sender As System.Object, e As System.EventArgs) Handles 内容.SizeChanged
        ' The group box grows to enclose the content control plus 5 pixels, and the row follows it
        ' but never drops below 104; a box ending at 80 gives a height of 104, one ending at 150
        ' gives 155.
        gb内容.Height = 内容.Top + 内容.Height + 5

        Dim w高さ As Integer = gb内容.Top + gb内容.Height
        If w高さ < 104 Then
            Me.Height = 104
        Else
            Me.Height = gb内容.Top + gb内容.Height + 5
        End If
    End Sub

    Public Overrides Sub Data2Screen()
        Call MyBase.Data2Screen()

        ' The stored text is split on "/", and ReDim Preserve resizes the array to 16 entries, so
        ' a short string such as "1/2" leaves the remaining 12 cells with Nothing instead of
        ' failing on the index; only the first 14 entries are used.
        Dim tmp() As String = Split(内容.Text, "/")
        ReDim Preserve tmp(0 To 15)

        For i As Integer = 0 To aTxtBox.Length - 1
            aTxtBox(i).Text = tmp(i)
        Next
    End Sub

    Public Overrides Sub Screen2Data()
        Dim i As Integer

        Dim w項目 As String = 項目.ComboBox1.Text

        ' Only the 集計 item packs the table: the 14 cells are joined with 13 "/" separators (none
        ' trailing) before the base class saves, which is the inverse of Data2Screen. Other items
        ' keep the content text as typed.
        Select Case w項目
            Case "集計"
                内容.Text = ""
                For i = 0 To aTxtBox.Length - 1
                    内容.Text = 内容.Text & aTxtBox(i).Text
                    If i <> aTxtBox.Length - 1 Then
                        内容.Text = 内容.Text & "/"
                    End If
                Next
            Case Else
        End Select

        Call MyBase.Screen2Data()
    End Sub

    ''' <summary>
    ''' Counts distinct users by sex and care level among own-company service records ending on the
    ''' shared target date, then writes the counts into the 14 cells.
    ''' </summary>
    Private Sub Get実績集計データ(sender As System.Object, e As System.EventArgs) Handles btn集計.Click
        Dim aAdo As cAdo = fc.AdoObj_Upd
        Dim l請求情報 As New c請求_月単位情報("", 0)
        Dim l実績月間_list As New List(Of c月間DB_データ)
        Dim i集計 As Integer
        Dim i集計データ_ As i集計データ_日誌用

        '15-13-01 20150109
        '検索：　ID:15-13-01
        Dim w日付 As String = fc.d日付関係.西暦YMD_SQL形式111_Slash(c日常業務_業務日誌.Shared対象日) & " 23:59:59"

        ' The end time must fall between the target date and 23:59:59 of that same day, so the
        ' whole day is included.
        Dim w対象日時 As String = _
                String.Format("And P.[サービス終了日時] Between '{0}' And '{1}'", _
                                                             c日常業務_業務日誌.Shared対象日, _
                                                             w日付 _
                              )

        ' Joins monthly actuals to their monthly header and skips deleted and non-billed headers;
        ' the AdoMakeSqlWhere fragment and the date condition are appended, and placeholder {6}
        ' receives an empty string.
        Dim w検索_Sql As String = String.Format("Select P.* {6} From [{0}] P Inner Join [{1}] M On M.[レコード削除情報] Is Null And M.[請求外フラグ] Is Null And M.[{2}] = P.[{3}] {4} {5}", _
                                                     "T_実績管理_居宅_月間", _
                                                     "T_実績管理_月単位情報", _
                                                     "PK_実績_メイン", _
                                                     "FK_実績_メイン", _
                                                     mAdo.AdoMakeSqlWhere("P", True), _
                                                     w対象日時, _
                                                     "" _
                                                    )
        aAdo.GetRs(w検索_Sql)

        i集計 = 1
        Do Until aAdo.EOF = True
            Dim l実績月間 As New c月間DB_データ

            Call l実績月間.LoadData_Ado(aAdo, en.プランまたは実績.プラン)

            ' Keeps only records whose service type and provider belong to the company's own
            ' offices.
            If mCashManager.Get自社情報.Is自社_サービス提供事業所(l実績月間.対象_サービス種類, l実績月間.FK_サービス事業所) = True Then
                l実績月間_list.Add(l実績月間)
            End If

            aAdo.MoveNext()
        Loop

        i集計データ_ = New i集計データ_日誌用
        i集計データ_.利用者リスト = New List(Of cCashRiyosya)


        For Each l実績月間 In l実績月間_list
            Dim aCashRiyosyaInf As cCashRiyosya = mCashManager.Get利用者情報(l実績月間.FK_利用者)
            ' The care level comes from the insurance card that is valid at the record's service
            ' start.
            Dim aCashHokensyoInf As cCashHokensyo = aCashRiyosyaInf.GetHokensyoInf(l実績月間.サービス開始日時, True, "")

            Dim b地域密着型 As Boolean = False
            Select Case Mid(l実績月間.対象_サービス種類, 1, 2)
                Case "15", "65"
                    If i集計データ_.サービス種類 = 15 Then
                        b地域密着型 = True
                    End If
            End Select

            ' A user with several records on that day is counted once, by searching the already
            ' counted users for the same PK_Key.
            Dim bAdd As Boolean = True
            For Each aRiyosya As cCashRiyosya In i集計データ_.利用者リスト
                If aRiyosya.PK_Key = aCashRiyosyaInf.PK_Key Then
                    bAdd = False
                    Exit For
                End If
            Next
            If bAdd Then
                i集計データ_.利用者リスト.Add(aCashRiyosyaInf)

                ' Any sex value other than 男性 goes to the women's columns, and a care level that
                ' matches none of the full-width labels is not counted at all.
                If aCashRiyosyaInf.seibetu = "男性" Then
                    Select Case aCashHokensyoInf.Yokaigodo

                        Case "要支援１"
                            i集計データ_.実人数_要支援1_男性 += 1
                        Case "要支援２"
                            i集計データ_.実人数_要支援2_男性 += 1
                        Case "要介護１"
                            i集計データ_.実人数_要介護1_男性 += 1
                        Case "要介護２"
                            i集計データ_.実人数_要介護2_男性 += 1
                        Case "要介護３"
                            i集計データ_.実人数_要介護3_男性 += 1
                        Case "要介護４"
                            i集計データ_.実人数_要介護4_男性 += 1
                        Case "要介護５"
                            i集計データ_.実人数_要介護5_男性 += 1
                    End Select
                Else
                    Select Case aCashHokensyoInf.Yokaigodo

                        Case "要支援１"
                            i集計データ_.実人数_要支援1_女性 += 1
                        Case "要支援２"
                            i集計データ_.実人数_要支援2_女性 += 1
                        Case "要介護１"
                            i集計データ_.実人数_要介護1_女性 += 1
                        Case "要介護２"
                            i集計データ_.実人数_要介護2_女性 += 1
                        Case "要介護３"
                            i集計データ_.実人数_要介護3_女性 += 1
                        Case "要介護４"
                            i集計データ_.実人数_要介護4_女性 += 1
                        Case "要介護５"
                            i集計データ_.実人数_要介護5_女性 += 1
                    End Select
                End If
            End If
        Next

        'Screen にセット

        Dim mValue(13) As Integer
        ' The index order mirrors aTxtBox; for example, mValue(7) ends up in txt要支援1_女性. Writing
        ' the cells also raises their TextChanged handlers.
        mValue(0) = i集計データ_.実人数_要支援1_男性
        mValue(1) = i集計データ_.実人数_要支援2_男性
        mValue(2) = i集計データ_.実人数_要介護1_男性
        mValue(3) = i集計データ_.実人数_要介護2_男性
        mValue(4) = i集計データ_.実人数_要介護3_男性
        mValue(5) = i集計データ_.実人数_要介護4_男性
        mValue(6) = i集計データ_.実人数_要介護5_男性

        mValue(7) = i集計データ_.実人数_要支援1_女性
        mValue(8) = i集計データ_.実人数_要支援2_女性
        mValue(9) = i集計データ_.実人数_要介護1_女性
        mValue(10) = i集計データ_.実人数_要介護2_女性
        mValue(11) = i集計データ_.実人数_要介護3_女性
        mValue(12) = i集計データ_.実人数_要介護4_女性
        mValue(13) = i集計データ_.実人数_要介護5_女性


        For i As Integer = 0 To aTxtBox.Length - 1
            aTxtBox(i).Text = CStr(mValue(i))
        Next
    End Sub


    Private Sub 項目_MyTextChanged(sender As Object, e As EventArgs) Handles 項目._MyTextChanged

        ' In template display both group titles are blanked and the count table is disabled;
        ' otherwise both titles show the item in brackets, e.g. 【集計】.
        If Isひな型表示 = True Then
            Me.gb内容.Text = ""
            Me.gb要介護度別集計.Text = ""
            gb要介護度別集計.Enabled = False
        Else
            Me.gb内容.Text = "【" & 項目.ComboBox1.Text & "】"
            Me.gb要介護度別集計.Text = "【" & 項目.ComboBox1.Text & "】"
            gb要介護度別集計.Enabled = True
        End If

        '要介護度別集計表を表示する
        Select Case 項目.ComboBox1.Text
            ' 集計 switches to the count table and any other item shows the content box; in both
            ' cases the row height fits the visible box plus 5 pixels.
            Case "集計"
                Call 要介護度別集計表示()
            Case Else
                gb内容.Visible = True
                Me.gb要介護度別集計.Visible = False
                Me.Height = gb内容.Top + gb内容.Height + 5
        End Select


    End Sub
    Private Sub 要介護度別集計表示()
        gb内容.Visible = False
        Me.gb要介護度別集計.Visible = True
        Me.Height = gb要介護度別集計.Top + gb要介護度別集計.Height + 5

    End Sub
    Private mIsひな型表示 As Boolean = False
    Public Property Isひな型表示() As Boolean
        Get
            Return mIsひな型表示
        End Get
        Set(ByVal value As Boolean)
            mIsひな型表示 = value

            ' Outside template display, the item selector and its label are hidden and both boxes
            ' move to top 1 so the row shrinks. The field is cleared directly, which bypasses the
            ' _MyReadOnly setter and leaves the text box's ReadOnly state as it was.
            If mIsひな型表示 Then
                Me.項目.Visible = True
                Me.Label1.Visible = True

            Else
                Me.gb内容.Top = 1
                Me.gb要介護度別集計.Top = 1
                Me.Height = gb内容.Top + gb内容.Height + 5
                _ReadOnly = False
                Me.項目.Visible = False
                Me.Label1.Visible = False

            End If

        End Set
    End Property

    Private Sub My日常業務_日誌_行_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        RaiseEvent SizeChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Accumulator for one aggregation run; the click handler fills 利用者リスト and the fourteen
    ''' per-level counts.
    ''' </summary>
    Public Class i集計データ_日誌用
        Public 対象年月 As String
        Public サービス種類 As Integer
        Public 保険者番号 As String

        Public 実人数_要支援1_男性 As Integer
        Public 実人数_要支援2_男性 As Integer
        Public 実人数_要介護1_男性 As Integer
        Public 実人数_要介護2_男性 As Integer
        Public 実人数_要介護3_男性 As Integer
        Public 実人数_要介護4_男性 As Integer
        Public 実人数_要介護5_男性 As Integer
        Public 実人数_合計_男性 As Integer
        Public 実人数_要支援1_女性 As Integer
        Public 実人数_要支援2_女性 As Integer
        Public 実人数_要介護1_女性 As Integer
        Public 実人数_要介護2_女性 As Integer
        Public 実人数_要介護3_女性 As Integer
        Public 実人数_要介護4_女性 As Integer
        Public 実人数_要介護5_女性 As Integer
        Public 実人数_合計_女性 As Integer

        Public 利用者リスト As List(Of cCashRiyosya)


    End Class
End Class
