Imports FCLib

''' <summary>
''' The reading-index strip of the name lists: 全 (index 0, every reading) and the kana rows あ…わ
''' (indexes 1 to 10). Clicking a button selects it and raises _MySelectYomi with the index plus one
''' (1 every reading, 2 あ行 ... 11 わ行, as the lists' handlers read it); _よみIndex is the selected
''' index. Hosts may paint the buttons through _MyPaintingButton.
''' </summary>
Public Class MySelectYomi
    Inherits System.Windows.Forms.UserControl

    Public Event _MySelectYomi(ByVal Index As Integer)
    Public Event _MyPaintingButton(ByVal sender As MyButton, ByVal g As System.Drawing.Graphics, ByVal Status As en.ボタン_表示状態, ByRef IsNoDisp As Boolean, ByRef g3dList As Microsoft.VisualBasic.Collection)

    Private Shared ReadOnly Captions() As String = {"全", "あ", "か", "さ", "た", "な", "は", "ま", "や", "ら", "わ"}
    Private ReadOnly mButtons As New List(Of MyButton)
    Private mIndex As Integer = 0

    Public Sub New()
        For i As Integer = 0 To Captions.Length - 1
            Dim b As New MyButton
            b._My文字列 = Captions(i)
            b.Tag = i
            AddHandler b._MyClick, AddressOf Button_Click
            AddHandler b._MyPainting, AddressOf Button_Painting
            mButtons.Add(b)
            Controls.Add(b)
        Next
        LayoutButtons()
    End Sub

    ''' <summary>The selected reading index (0: all readings, 1 to 10: あ to わ).</summary>
    Public ReadOnly Property _よみIndex() As Integer
        Get
            Return mIndex
        End Get
    End Property

    ''' <summary>Selects a reading index and tells the host.</summary>
    Public Sub SelectYomi(ByVal Index As Integer)
        If Index < 0 OrElse Index >= mButtons.Count Then Index = 0
        mIndex = Index
        For i As Integer = 0 To mButtons.Count - 1
            mButtons(i)._MyIs選択状態 = (i = Index)
            mButtons(i).Refresh()
        Next
        RaiseEvent _MySelectYomi(Index + 1)
    End Sub

    Public Sub SetBackColor(ByVal color As Color)
        Me.BackColor = color
    End Sub

    Private Sub Button_Click(ByVal sender As Object, ByVal e As EventArgs)
        SelectYomi(CInt(DirectCast(sender, MyButton).Tag))
    End Sub

    Private Sub Button_Painting(ByVal sender As MyButton, ByVal g As System.Drawing.Graphics, ByVal Status As en.ボタン_表示状態, ByRef IsNoDisp As Boolean, ByRef g3dList As Microsoft.VisualBasic.Collection)
        RaiseEvent _MyPaintingButton(sender, g, Status, IsNoDisp, g3dList)
    End Sub

    ''' <summary>The buttons share the strip: side by side when it is wide, one under another when it is tall.</summary>
    Private Sub LayoutButtons()
        If mButtons.Count = 0 Then Exit Sub
        Dim isVertical As Boolean = Me.Height > Me.Width
        For i As Integer = 0 To mButtons.Count - 1
            If isVertical Then
                Dim h As Integer = Math.Max(1, Me.Height \ mButtons.Count)
                mButtons(i).SetBounds(0, i * h, Me.Width, h)
            Else
                Dim w As Integer = Math.Max(1, Me.Width \ mButtons.Count)
                mButtons(i).SetBounds(i * w, 0, w, Me.Height)
            End If
        Next
    End Sub

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        LayoutButtons()
    End Sub

End Class
