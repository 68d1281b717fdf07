' Written from its creator (MultiRowCreaterH27通書介護計画書_プログラム_行 for the 通所介護計画書's program rows), IMultiRowControl and the fields of its data class.
''' <summary>
''' One row of the day's program of an H27 day-care plan (cデータ_提供サービス計画書_H27通所介護_プログラム): its
''' number, the planned time and the service given then (stored encoded, EncodeChar).
''' </summary>
Public Class My提供サービス計画_H27通書介護計画書_プログラム_行
    Inherits System.Windows.Forms.UserControl
    Implements IMultiRowControl

    Private mData As New cデータ_提供サービス計画書_H27通所介護_プログラム
    Private _isSelected As Boolean

    Friend WithEvents TableLayoutPanel1 As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 3, .RowCount = 1, .BackColor = Color.FromArgb(235, 235, 235)}
    Friend WithEvents lblNo As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
    Friend WithEvents txt予定時間 As New TextBox With {.Dock = DockStyle.Fill}
    Friend WithEvents txtサービス内容 As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ScrollBars = ScrollBars.Vertical}

    Public Event Click(sender As Object, e As EventArgs) Implements IMultiRowControl.Click
    Public Event TextChanged(sender As Object, e As EventArgs) Implements IMultiRowControl.TextChanged
    Public Event Enter(sender As Object, e As EventArgs) Implements IMultiRowControl.Enter

    Public Sub New()
        With TableLayoutPanel1
            .ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 30))
            .ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 160))
            .ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
            .Controls.Add(lblNo, 0, 0)
            .Controls.Add(txt予定時間, 1, 0)
            .Controls.Add(txtサービス内容, 2, 0)
        End With
        Controls.Add(TableLayoutPanel1)
        Me.Size = New Size(760, 60)
        For Each c As Control In New Control() {TableLayoutPanel1, lblNo, txt予定時間, txtサービス内容}
            AddHandler c.Click, AddressOf Child_Click
            AddHandler c.Enter, AddressOf Child_Enter
        Next
        AddHandler txt予定時間.TextChanged, AddressOf Child_TextChanged
        AddHandler txtサービス内容.TextChanged, AddressOf Child_TextChanged
    End Sub

    Public Property GetDataClass As cデータ_基本 Implements IMultiRowControl.GetDataClass
        Get
            Return mData
        End Get
        Set(value As cデータ_基本)
            ' Replacing the data does not refresh the screen; call Data2Screen afterwards.
            mData = CType(value, cデータ_提供サービス計画書_H27通所介護_プログラム)
        End Set
    End Property

    ''' <summary>The row's number (プログラム_No), shown in the first column.</summary>
    Public Property RowID As Integer Implements IMultiRowControl.RowID
        Get
            Return mData.プログラム_No
        End Get
        Set(value As Integer)
            mData.プログラム_No = value
            lblNo.Text = CStr(value)
        End Set
    End Property

    Public Property IsSelected As Boolean Implements IMultiRowControl.IsSelected
        Get
            Return _isSelected
        End Get
        Set(value As Boolean)
            _isSelected = value
            TableLayoutPanel1.BackColor = If(value, Color.AliceBlue, Color.FromArgb(235, 235, 235))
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
            Return New Control() {TableLayoutPanel1, lblNo}
        End Get
    End Property

    Public Sub Data2Screen() Implements IMultiRowControl.Data2Screen
        lblNo.Text = CStr(mData.プログラム_No)
        txt予定時間.Text = mData.予定時間
        txtサービス内容.Text = fc.s文字関係.DecodeChar(mData.サービス内容, True)
    End Sub

    Public Sub Screen2Data() Implements IMultiRowControl.Screen2Data
        mData.予定時間 = txt予定時間.Text
        mData.サービス内容 = fc.s文字関係.EncodeChar(txtサービス内容.Text, True)
    End Sub

    Private Sub Child_Click(sender As Object, e As EventArgs)
        RaiseEvent Click(Me, e)
    End Sub

    Private Sub Child_Enter(sender As Object, e As EventArgs)
        RaiseEvent Enter(sender, e)
    End Sub

    Private Sub Child_TextChanged(sender As Object, e As EventArgs)
        RaiseEvent TextChanged(sender, e)
    End Sub

End Class
