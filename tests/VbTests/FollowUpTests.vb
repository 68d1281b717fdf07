Imports FCLib
Imports FirstCareV5

''' <summary>
''' Follow-ups of issue 26: a MyButton whose type is never set is a push button (MySelectYomi's reading strip).
''' </summary>
Public Class FollowUpTests

    Friend Shared Sub Press(ByVal button As MyButton)
        Dim args As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
        Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        GetType(Control).GetMethod("OnMouseDown", flags).Invoke(button.PictureBox1, New Object() {args})
        GetType(Control).GetMethod("OnMouseUp", flags).Invoke(button.PictureBox1, New Object() {args})
    End Sub

    <Fact>
    Public Sub ReadingStrip_SelectsItsButtonOnEachPressAndRelease()
        Using yomi As New MySelectYomi
            Dim picked As New List(Of Integer)
            AddHandler yomi._MySelectYomi, Sub(index) picked.Add(index)
            Dim sa As MyButton = CType(yomi.Controls(3), MyButton)

            ' Pressed twice, さ stays the chosen reading, as a push button clicks on every release.
            Press(sa)
            Press(sa)
            Assert.Equal(2, picked.Count)
            Assert.Equal(3, yomi._よみIndex)
            Assert.True(sa._MyIs選択状態)
        End Using
    End Sub

End Class

''' <summary>
''' Follow-ups of issue 26 on DataLayerTests' database: a plan-sheet print dialog (the assessment's) opens through
''' Show印刷Dialog with its copy counts and hands its load handlers the dialog, as the screens cast it.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub AssessmentPrintDialog_OpensWithCopyCountsAndHandsItsHandlersTheDialog()
        Dim printer As New c印刷_アセスメント_簡易アセスメント(Nothing, "KY000001", New cデータ_基本() {}, 0, Nothing, 0, Nothing)
        Dim counts As New List(Of String)
        AddHandler printer.Loaded印刷ダイアログ,
            Sub(sender, e)
                ' The screens' handlers cast the sender to the dialog they preset.
                Dim dlg As AbstractDlg印刷_アセスメント = CType(sender, AbstractDlg印刷_アセスメント)
                counts.AddRange(dlg.cmb部数.Items.Cast(Of Object).Select(Function(o) o.ToString))
                AddHandler dlg.Shown, Sub() dlg.DialogResult = DialogResult.Cancel
            End Sub
        printer.Show印刷Dialog()

        Assert.Equal(Enumerable.Range(1, 10).Select(Function(i) i.ToString), counts)
    End Sub

End Class
