''' <summary>
''' One search-filter row for a category. The constructor shows and enables each of the three radio
''' buttons only when its flag is 1, puts the display text in the label, keeps the internal string
''' in 分類, and picks the starting button through CheckedRadioBtn. CheckedRadioBtn maps the buttons
''' to 0, 1 and 2 in both directions, so callers can read and restore the choice as an integer.
''' </summary>
Public Class ケア記録_検索_分類行表示Ctl

    Public Sub New(ByVal IsVisible_すべて As Integer,
                   ByVal IsVisible_メモあり As Integer,
                   ByVal IsVislble_非表示 As Integer,
                   Optional ByVal 分類表示 As String = "",
                   Optional ByVal 分類内部 As String = "",
                   Optional ByVal チェック位置 As Integer = 0,
                   Optional コントロール名 As String = "")

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        If IsVisible_すべて = 1 Then
            rbすべて.Visible = True
            rbすべて.Enabled = True
        Else
            rbすべて.Visible = False
            rbすべて.Enabled = False
        End If

        If IsVisible_メモあり = 1 Then
            rbメモあり.Visible = True
            rbメモあり.Enabled = True
        Else
            rbメモあり.Visible = False
            rbメモあり.Enabled = False
        End If

        If IsVislble_非表示 = 1 Then
            rb非表示.Visible = True
            rb非表示.Enabled = True
        Else
            rb非表示.Visible = False
            rb非表示.Enabled = False
        End If

        Me.lbl分類.Text = 分類表示
        Me.分類 = 分類内部              '内部文字列
        Me.CheckedRadioBtn = チェック位置  'rbすべて checkedで初期化
        Me.Name = コントロール名
    End Sub
    '内部文字列入れ
    Public Property 分類() As String
    'ラジオボタンスイッチ
    Public Property CheckedRadioBtn() As Integer
        Get
            If rbすべて.Checked = True Then
                Return 0
            ElseIf rbメモあり.Checked = True Then
                Return 1
            Else
                ' 2 is also returned when neither of the first two buttons is checked, whatever
                ' the state of rb非表示.
                Return 2
            End If

        End Get
        Set(ByVal value As Integer)
            If value = 0 Then
                rbすべて.Checked = True

            ElseIf value = 1 Then
                rbメモあり.Checked = True
            Else
                ' Any value other than 0 or 1, such as 5 or -1, checks rb非表示, even if the
                ' constructor hid that button.
                rb非表示.Checked = True


            End If
        End Set
    End Property
End Class
