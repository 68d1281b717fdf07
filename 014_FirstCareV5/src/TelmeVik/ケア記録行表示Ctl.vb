' Shows one care record as a clickable row: date/time, category, content text, reporter and
' service types, with hover and selection colors. The constructor measures one text line's pixel
' height in the content box and stores it in FontHeight. A click on any child, after a mouse-down
' on one, raises _MyClicking, paints the selection color, sets IsClicking and raises _MyClick with
' this row, so a host can track the chosen row. The BackColor property pushes one color to every
' child, and ShowDataToScreen fills the children from the record interface.
Option Strict Off
Option Explicit On

Imports FirstCareV5
Public Class ケア記録行表示Ctl
    Public mデータ As Iデータ_ケア記録

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        BackColor = Drawing.Color.White

        rtxt内容.Text = "1" & vbCrLf & "2"
        Dim hWnd As IntPtr = rtxt内容.Handle 'Mono places the lines only in a box that has its window (Windows makes it in GetPositionFromCharIndex)
        FontHeight = rtxt内容.GetPositionFromCharIndex(rtxt内容.GetFirstCharIndexFromLine(1)).Y - rtxt内容.GetPositionFromCharIndex(rtxt内容.GetFirstCharIndexFromLine(0)).Y
        rtxt内容.Text = ""

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub


#Region " 選択制御 "
    Public ReadOnly Property _p選択行_色() As Color
        Get
            Return Drawing.Color.FromArgb(255, 246, 143)
        End Get
    End Property

    Public IsClicking As Boolean = False
    Public IsMouseDown As Boolean = False
    Private Sub mouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rtxt内容.MouseDown, lbl報告者.MouseDown, lbl分類.MouseDown, lbl記録日時.MouseDown, lblサービス種類.MouseDown
        IsMouseDown = True
    End Sub
    Private Sub rtxt内容_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtxt内容.Click, lblサービス種類.Click, lbl報告者.Click, lbl記録日時.Click, lbl分類.Click
        ' A click counts only when a MouseDown on these controls came first; the flag is reset so
        ' every click needs a fresh press.
        If IsMouseDown = False Then Exit Sub
        IsMouseDown = False

        ' _MyClicking fires before this row is colored and marked, so its handlers run while
        ' IsClicking is still unchanged.
        RaiseEvent _MyClicking(sender, e)

        Me.BackColor = _p選択行_色
        IsClicking = True
        RaiseEvent _MyClick(sender, e, Me)
    End Sub
    Public Event _MyClicking(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event _MyClick(ByVal sender As Object, ByVal e As System.EventArgs, ByVal ctl As ケア記録行表示Ctl)

    Private Sub rtxt内容_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtxt内容.GotFocus
        ' The content box never keeps focus; focus is passed to txtDummy.
        Me.txtDummy.Focus()
    End Sub

    Public FontHeight As Integer


    Private mBackColor As Color = Drawing.Color.White
#End Region

#Region " マウス入ったとき・出たとき "
    Private Sub Controls_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseHover, rtxt内容.MouseHover, lblサービス種類.MouseHover, lbl報告者.MouseHover, lbl記録日時.MouseHover, lbl分類.MouseHover
        ' Hover and leave recolor the row only while it is unselected; nothing in this class sets
        ' IsClicking back to False.
        If IsClicking = False Then
            Me.BackColor = Drawing.Color.AliceBlue
        End If

        Me.Cursor = Cursors.Hand
        Me.rtxt内容.Cursor = Cursors.Hand
    End Sub
    Private Sub Controls_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseLeave, rtxt内容.MouseLeave, lblサービス種類.MouseLeave, lbl報告者.MouseLeave, lbl記録日時.MouseLeave, lbl分類.MouseLeave
        If IsClicking = False Then
            Me.BackColor = Drawing.Color.White
        End If
    End Sub

#End Region

    ''' <summary>
    ''' The setter paints every child the same color and keeps it in mBackColor, which the getter
    ''' returns.
    ''' </summary>
    Public Property BackColor() As Color
        Set(ByVal Value As Color)
            lbl記録日時.BackColor = Value
            lbl分類.BackColor = Value
            rtxt内容.BackColor = Value
            lblサービス種類.BackColor = Value
            lbl報告者.BackColor = Value
            MyImage1.BackColor = Value
            mBackColor = Value
        End Set
        Get
            Return mBackColor
        End Get
    End Property

    Public Sub ShowDataToScreen(ByVal Iデータ_ケア記録 As Iデータ_ケア記録, ByVal arg画面上で指定している職種 As String)
        With Me
            .lbl記録日時.Text = Iデータ_ケア記録.GetString記録日時
            .lbl分類.Text = Iデータ_ケア記録.GetString分類
            ' Splitting on vbCr and joining with no separator drops the CR of each CRLF, so "a" &
            ' vbCrLf & "b" becomes "a" & vbLf & "b"; text is appended, so a second call adds to
            ' what is already shown.
            Dim ss() As String = Split(Iデータ_ケア記録.GetString内容, vbCr)

            Dim i_line As Integer
            For i_line = 0 To ss.Length - 1
                .rtxt内容.Text &= ss(i_line)
            Next

            .lbl報告者.Text = Iデータ_ケア記録.GetString記録者

            If Iデータ_ケア記録.Getサービス種類 <> "" Then
                ' "43" gets fixed text; any other value is a comma list, each code shown by its
                ' short name on its own line, so "11,12" gives two lines.
                If Iデータ_ケア記録.Getサービス種類 = "43" Then
                    .lblサービス種類.Text = "居宅介護支援"
                Else
                    Dim s1 As String() = Split(Iデータ_ケア記録.Getサービス種類, ",")
                    Dim i_サービス As Integer
                    For i_サービス = 0 To s1.Length - 1
                        Dim サービス種類index As String = s1(i_サービス)

                        ' Codes that pass this check are looked up as code 10.
                        If c請求_基本.Is小規模系短期利用スケジュール(FCLib.fc.ToInt(サービス種類index, False)) Then
                            サービス種類index = CStr(10)
                        End If

                        .lblサービス種類.Text &= KaigoSeriveTypeInfos.getサービス種類情報(サービス種類index).短縮名称

                        If i_サービス < s1.Length - 1 Then
                            .lblサービス種類.Text &= Environment.NewLine
                        End If
                    Next
                End If
            End If

        End With
    End Sub
End Class
