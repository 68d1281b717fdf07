''' <summary>
''' Warning dialog for billing rows where head office and satellite entries are mixed. The
''' constructor sets the flag for that case and decides whether to show the label for the terminal
''' addition. Each check method shows a message and returns True when a group has a reduction flag
''' but a negative unit total.
''' </summary>
Public Class dlgサテライト_本部ST併用スケジュール登録警告
  Dim i提供票List As List(Of c請求_基本)
  Public is本部_サテライト併用 As Boolean = False
  Public Sub New()
    InitializeComponent()
  End Sub
  Public Sub New(i提供票List As List(Of c請求_基本))
    InitializeComponent()
    Me.i提供票List = i提供票List
    ' The rows are grouped by office and service type. A group qualifies when its rows carry at
    ' least two different FK_サテライト values.
    Dim q = i提供票List.GroupBy(Function(sd) New With {Key .FK_事業所 = sd.FK_事業所, Key .サービス種類 = sd.サービス種類}).Where(Function(g) g.GroupBy(Function(vd) vd.FK_サテライト).Count >= 2)
    is本部_サテライト併用 = q.Count >= 1
    ' The label is shown only if a qualifying group has service type "13" or "63".
    lblターミナル加算の記述.Visible = q.Any(Function(d) d.Key.サービス種類 = "13" OrElse d.Key.サービス種類 = "63")
  End Sub
  Public Function is訪問看護特別指示減算_本体サービス無しが存在() As Boolean
    ' Rows are also split by satellite. A group matches when any row has the flag and the sum of
    ' its index-0 units is below zero.
    Dim q = i提供票List.GroupBy(Function(sd) New With {Key .FK_事業所 = sd.FK_事業所, Key .サービス種類 = sd.サービス種類, Key .FK_サテライト = sd.FK_サテライト}).Where(Function(g) g.Any(Function(d) d.Is訪問看護特別指示減算) AndAlso g.Sum(Function(d) d.公費含むサービス単位数_金額(0)) < 0)
    If q.Count >= 1 Then
      MessageBox.Show("本体サービスに単位数が発生していない" & vbCrLf & "「訪問看護特別指示減算」が登録されています。" & vbCrLf & "登録内容をご確認ください。")
    End If
    ' Calling Count runs the query again here.
    Return q.Count >= 1

  End Function
  Public Function is医療訪問看護減算_本体サービス無しが存在() As Boolean
    ' This uses the same grouping and negative-sum test as the check above, keyed on the other
    ' reduction flag.
    Dim q = i提供票List.GroupBy(Function(sd) New With {Key .FK_事業所 = sd.FK_事業所, Key .サービス種類 = sd.サービス種類, Key .FK_サテライト = sd.FK_サテライト}).Where(Function(g) g.Any(Function(d) d.Is医療訪問看護減算日割) AndAlso g.Sum(Function(d) d.公費含むサービス単位数_金額(0)) < 0)
    If q.Count >= 1 Then
      MessageBox.Show("本体サービスに単位数が発生していない" & vbCrLf & "「医療訪問看護減算」が登録されています。" & vbCrLf & "登録内容をご確認ください。")
    End If
    Return q.Count >= 1
  End Function

  Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
    ' The OK result is what the caller receives from ShowDialog.
    Me.DialogResult = DialogResult.OK
    Me.Close()
  End Sub
  Private Sub test()
    Dim f As New dlgサテライト_本部ST併用スケジュール登録警告
    f.ShowDialog()

  End Sub
End Class
