''' <summary>
''' Makes a base row at least as tall as a stack of rows beside it. The base row and every stacked
''' row report SizeChanged to one handler. That handler sums the stacked rows' ParentPanel heights
''' and raises the base's panels when the sum exceeds the base's own required height, then re-raises
''' SizeChanged.
''' </summary>
Public Class TransPanel

    Private Property BasePanel As LinePanel
    Private Property LinePanels As LinePanel()
    Private ReadOnly Property LinePanelWidth As Integer
        Get
            Return mLinePanelWidth
        End Get
    End Property

#Region "ctor"
    Public Sub New(ByVal argBasePanel As LinePanel, ByVal argLinePanels As LinePanel(), ByVal argLinePanelWidth As Integer)
        Me.BasePanel = argBasePanel
        Me.LinePanels = argLinePanels
        mLinePanelWidth = argLinePanelWidth
        InitControll()
    End Sub

#End Region

#Region "初期化"
    Private Sub InitControll()
        AddHandler BasePanel.SizeChanged, AddressOf LinePanelsSizeChanged
        For Each tmpLinePanel As LinePanel In LinePanels
            AddHandler tmpLinePanel.SizeChanged, AddressOf LinePanelsSizeChanged
            ' そしてサイズ、位置の調整
            tmpLinePanel.ParentPanel.Left = 0
            ' Stacked rows get their left edge and common width only once, here.
            tmpLinePanel.ParentPanel.Width = mLinePanelWidth
        Next
    End Sub
#End Region

#Region "イベント"
    Public Event SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs)
#End Region

#Region "LinePanelのイベント"
    Private Sub LinePanelsSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tmpTagetHeight As Integer = 0
        For Each tmpLinePanel As LinePanel In Me.LinePanels
            tmpTagetHeight += tmpLinePanel.ParentPanel.Height
        Next

        ' Example: stacked rows of 20 and 30 sum to 50, so a base needing 40 is raised to 50,
        ' while a base needing 60 is left unchanged.
        If Me.BasePanel.NowPanelHeight < tmpTagetHeight Then
            Me.BasePanel.ParentPanel.Height = tmpTagetHeight
            Me.BasePanel.ColumPanel.Height = tmpTagetHeight
        End If
        ' Sizeが変化した事を通知
        RaiseEvent SizeChanged(sender, e)
    End Sub
#End Region

#Region "フィールド"
    Private mLinePanelWidth As Integer
#End Region

End Class
