''' <summary>
''' Base of one row of the preventive plan row panels (My予防計画書_行パネル_基本): its input boxes stand
''' side by side in one TableLayoutPanel row, it holds one data row (GetDataClass) and tells the panel
''' when it is clicked, entered or edited. Subclasses add their boxes with 列追加 and copy the fields
''' in Data2Screen / Screen2Data.
''' </summary>
Public MustInherit Class My予防計画書_行_基本
    Inherits UserControl
    Implements IMultiRowControl

    Private Shared ReadOnly 通常色 As Color = Color.FromArgb(235, 235, 235)
    Protected TableLayoutPanel1 As New TableLayoutPanel With {.Dock = DockStyle.Fill, .RowCount = 1, .ColumnCount = 0, .BackColor = 通常色, .CellBorderStyle = TableLayoutPanelCellBorderStyle.Single}
    Private mData As cデータ_基本

    ''' <summary>A new empty data row of this row's type.</summary>
    Protected MustOverride Function Createデータ() As cデータ_基本
    Public MustOverride Sub Data2Screen() Implements IMultiRowControl.Data2Screen
    Public MustOverride Sub Screen2Data() Implements IMultiRowControl.Screen2Data

    Public Event Click(sender As Object, e As EventArgs) Implements IMultiRowControl.Click
    Public Event TextChanged(sender As Object, e As EventArgs) Implements IMultiRowControl.TextChanged
    Public Event Enter(sender As Object, e As EventArgs) Implements IMultiRowControl.Enter

    Public Sub New()
        Height = 60
        Controls.Add(TableLayoutPanel1)
        AddHandler TableLayoutPanel1.Click, Sub(s, e) RaiseEvent Click(Me, e)
    End Sub

    Public Property GetDataClass As cデータ_基本 Implements IMultiRowControl.GetDataClass
        Get
            If mData Is Nothing Then mData = Createデータ()
            Return mData
        End Get
        Set(value As cデータ_基本)
            ' Replacing the data does not refresh the screen; call Data2Screen afterwards.
            mData = value
        End Set
    End Property

    Public Property RowID As Integer Implements IMultiRowControl.RowID
        Get
            Dim d As Iデータ_複数行入力クラス = TryCast(GetDataClass, Iデータ_複数行入力クラス)
            Return If(d Is Nothing, 0, d.表示用ソート番号)
        End Get
        Set(value As Integer)
            Dim d As Iデータ_複数行入力クラス = TryCast(GetDataClass, Iデータ_複数行入力クラス)
            If d IsNot Nothing Then d.表示用ソート番号 = value
        End Set
    End Property

    Private mIsSelected As Boolean
    Public Property IsSelected As Boolean Implements IMultiRowControl.IsSelected
        Get
            Return mIsSelected
        End Get
        Set(value As Boolean)
            mIsSelected = value
            TableLayoutPanel1.BackColor = If(value, Color.AliceBlue, 通常色)
        End Set
    End Property

    Public ReadOnly Property myControl As Control Implements IMultiRowControl.myControl
        Get
            Return Me
        End Get
    End Property

    Public ReadOnly Property myPaintTargetControl As Control Implements IMultiRowControl.myPaintTargetControl
        Get
            Return TableLayoutPanel1
        End Get
    End Property

    Public ReadOnly Property myPaintRaiseControls As Control() Implements IMultiRowControl.myPaintRaiseControls
        Get
            Return New Control() {TableLayoutPanel1}
        End Get
    End Property

    ''' <summary>Adds a box as the next column, widthPercent of the row wide; its focus and edits reach the panel.</summary>
    Protected Sub 列追加(ByVal c As Control, ByVal widthPercent As Single)
        c.Dock = DockStyle.Fill
        With TableLayoutPanel1
            .ColumnCount += 1
            .ColumnStyles.Add(New ColumnStyle(SizeType.Percent, widthPercent))
            .Controls.Add(c, .ColumnCount - 1, 0)
        End With
        AddHandler c.Enter, Sub(s, e) RaiseEvent Enter(Me, e)
        AddHandler c.Click, Sub(s, e) RaiseEvent Click(Me, e)
        AddHandler c.TextChanged, AddressOf 変更通知
    End Sub

    ''' <summary>A box's value changed.</summary>
    Protected Sub 変更通知(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent TextChanged(sender, e)
    End Sub

    ''' <summary>A multi-line text box of this row (TransTextbox with a vertical scroll bar).</summary>
    Protected Shared Function NewTextbox() As TransTextbox
        Return New TransTextbox With {.ScrollBars = ScrollBars.Vertical}
    End Function
End Class
