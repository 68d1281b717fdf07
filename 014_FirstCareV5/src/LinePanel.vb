''' <summary>
''' Keeps a row panel as tall as the tallest of its text boxes, but never below a minimum, and moves
''' the rows chained below it to follow. The constructor stores the panels and boxes, then
''' subscribes to every box's TextChanged. Each change resizes ParentPanel, ColumPanel and the child
''' panels to one height and raises SizeChanged. It then walks the UnderPanel chain and resets each
''' lower row's Top. All height decisions go through NowPanelHeight.
''' </summary>
Public Class LinePanel

#Region "プロパティ"
    ''' <summary>
    ''' Shadows rather than Overrides, so this text appears only when the call is made through a
    ''' LinePanel-typed reference.
    ''' </summary>
    Public Shadows Function ToString() As String
        Return Me.ParentPanel.Name + " hight:" + CStr(Me.ParentPanel.Height)

    End Function
    Public Property ParentPanel As Panel
    Private Property GroupTextBox As TransTextbox()
    Private Property UnderPanel As LinePanel

    Public Property ColumPanel As Panel
    ''' <summary>パネルの最低限の高さ。</summary>
    Private Property MinimumHeight As Integer
    Private mChildPanels As Panel()
    Public ReadOnly Property ChildPanels As Panel()
        Get
            Return Me.mChildPanels
        End Get
    End Property
#End Region

#Region "ctor"
    Public Sub New(ByVal argParentPanel As Panel, ByVal argUnderPanel As LinePanel, ByVal argGroupTextBox As TransTextbox(), ByVal argColumPanel As Panel, ByVal argMinimumHeight As Integer, ByVal argChildPanels As Panel())
        Me.ParentPanel() = argParentPanel
        Me.UnderPanel() = argUnderPanel
        Me.GroupTextBox = argGroupTextBox
        Me.ColumPanel() = argColumPanel
        MinimumHeight() = argMinimumHeight
        mChildPanels = argChildPanels
        ' Runs last because it reads GroupTextBox, ParentPanel and MinimumHeight, which are
        ' assigned above.
        InitControll()
    End Sub

    Private Sub InitControll()

        ' With an empty array the body never runs, so no handler is attached and ParentPanel keeps
        ' its current height.
        For Each tmpGroupTextBox As TransTextbox In Me.GroupTextBox
            Me.ParentPanel.Height = MinimumHeight
            AddHandler tmpGroupTextBox.TextChanged, AddressOf TextChanged
            tmpGroupTextBox.Top = 0
        Next

    End Sub
#End Region

#Region "イベント類"
    ''' <summary>高さ変更イベント</summary>
    Public Event SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    Protected Overridable Sub TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        SetMaxHeight()
        For Each childPanel As Panel In ChildPanels
            childPanel.Height = Me.ColumPanel.Height
        Next
        ' Sizeが変化した事を通知
        RaiseEvent SizeChanged(sender, e)

        ' Runs after the event is raised, so SizeChanged listeners still see the lower rows at
        ' their old Top.
        ParentPanelSizeChangedAndUnderPanelShouldTopChange()
    End Sub

#End Region

#Region "TextBoxサイズ変更によるパネルの制御"
    ''' <summary>パネルのサイズを自動調整</summary>
    Protected Sub SetMaxHeight()
        Me.ParentPanel.Height = NowPanelHeight
        Me.ColumPanel.Height = Me.ParentPanel.Height

    End Sub

    Public ReadOnly Property NowPanelHeight As Integer
        Get
            Dim tmpMaxHight As Integer = 0
            For Each GroupTextBox As TransTextbox In Me.GroupTextBox
                If tmpMaxHight < GroupTextBox.Height Then
                    tmpMaxHight = GroupTextBox.Height
                End If
            Next
            ' Example: MinimumHeight 20 with boxes of height 15 and 34 gives 34, while boxes of 15
            ' and 12 give 20.
            Return GetPanelHeight(MinimumHeight, tmpMaxHight)
        End Get
    End Property

    Private Function GetPanelHeight(ByVal min As Integer, ByVal max As Integer) As Integer
        If min > max Then
            Return min
        End If
        Return max
    End Function

#Region "以降LinePanelを連続して使っている場合、そのライン数を増やす必要があるので以降のLinePanelの座標を変更させる"
    Public Sub ParentPanelSizeChangedAndUnderPanelShouldTopChange()
        If IsNothing(UnderPanel) = False Then
            ' Example: a row at Top 0 with Height 40 puts the next row at Top 40. The recursion
            ' stops at the first row whose UnderPanel is Nothing, so the chain must not loop back
            ' on itself.
            UnderPanel.ParentPanel.Top = Me.ParentPanel.Top + Me.ParentPanel.Height
            UnderPanel.ColumPanel.Top = UnderPanel.ParentPanel.Top

            UnderPanel.ParentPanelSizeChangedAndUnderPanelShouldTopChange()
        End If
    End Sub
#End Region

#End Region

End Class
