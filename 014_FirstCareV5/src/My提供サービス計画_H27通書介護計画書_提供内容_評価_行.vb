' Written from its creator (MultiRowCreaterH27通書介護計画書_提供内容_評価_行 for the 通所介護計画書評価's rows), IH27MultiRowControl and the fields of its data class.
''' <summary>
''' One care-content row of the evaluation of an H27 day-care plan, read only: its number, the period,
''' the aim and policy of the care and the evaluation given so far (実施, 達成, 効果・満足度). The screen
''' edits the evaluation of the selected row in its own controls (the manager keeps which row is
''' selected, so the row does not mark itself from SelectedRow).
''' </summary>
Public Class My提供サービス計画_H27通書介護計画書_提供内容_評価_行
    Inherits System.Windows.Forms.UserControl
    Implements IH27MultiRowControl

    Private mData As New cデータ_提供サービス計画書_H27通所介護_サービス提供内容
    Private _isSelected As Boolean

    Friend WithEvents TableLayoutPanel1 As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 5, .RowCount = 1, .BackColor = Color.FromArgb(235, 235, 235)}
    Friend WithEvents lblNo As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
    Friend WithEvents lbl期間 As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft}
    Friend WithEvents lbl内容 As New Label With {.Dock = DockStyle.Fill}
    Friend WithEvents lbl実施達成 As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
    Friend WithEvents lbl効果満足度 As New Label With {.Dock = DockStyle.Fill}

    Public Event Click(sender As Object, e As EventArgs) Implements IH27MultiRowControl.Click
    Public Event TextChanged(sender As Object, e As EventArgs) Implements IH27MultiRowControl.TextChanged
    Public Event Enter(sender As Object, e As EventArgs) Implements IH27MultiRowControl.Enter

    Public Sub New()
        With TableLayoutPanel1
            .ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 30))
            .ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 170))
            .ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 55))
            .ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 110))
            .ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 45))
            .Controls.Add(lblNo, 0, 0)
            .Controls.Add(lbl期間, 1, 0)
            .Controls.Add(lbl内容, 2, 0)
            .Controls.Add(lbl実施達成, 3, 0)
            .Controls.Add(lbl効果満足度, 4, 0)
        End With
        Controls.Add(TableLayoutPanel1)
        Me.Size = New Size(760, 60)
        For Each c As Control In New Control() {TableLayoutPanel1, lblNo, lbl期間, lbl内容, lbl実施達成, lbl効果満足度}
            AddHandler c.Click, AddressOf Child_Click
        Next
    End Sub

    Public Property GetDataClass As cデータ_基本 Implements IH27MultiRowControl.GetDataClass
        Get
            Return mData
        End Get
        Set(value As cデータ_基本)
            ' Replacing the data does not refresh the screen; call Data2Screen afterwards.
            mData = CType(value, cデータ_提供サービス計画書_H27通所介護_サービス提供内容)
        End Set
    End Property

    ''' <summary>The row's number from 1 (the manager numbers the rows by position).</summary>
    Public Property RowID As Integer Implements IH27MultiRowControl.RowID
        Get
            Return mData.サービス提供内容_No
        End Get
        Set(value As Integer)
            mData.サービス提供内容_No = value
            lblNo.Text = CStr(value)
        End Set
    End Property

    Public Property IsSelected As Boolean Implements IH27MultiRowControl.IsSelected
        Get
            Return _isSelected
        End Get
        Set(value As Boolean)
            _isSelected = value
            TableLayoutPanel1.BackColor = If(value, Color.AliceBlue, Color.FromArgb(235, 235, 235))
        End Set
    End Property

    Public ReadOnly Property myControl As Control Implements IH27MultiRowControl.myControl
        Get
            Return Me
        End Get
    End Property

    Public ReadOnly Property myPaintTargetControl As Control Implements IH27MultiRowControl.myPaintTargetControl
        Get
            Return TableLayoutPanel1
        End Get
    End Property

    Public ReadOnly Property myPaintRaiseControls As Control() Implements IH27MultiRowControl.myPaintRaiseControls
        Get
            Return New Control() {TableLayoutPanel1, lblNo, lbl期間, lbl内容, lbl実施達成, lbl効果満足度}
        End Get
    End Property

    ''' <summary>Shows the row's values.</summary>
    Public Sub Data2Screen(ByVal SelectedRow As Integer) Implements IH27MultiRowControl.Data2Screen
        lblNo.Text = CStr(mData.サービス提供内容_No)
        lbl期間.Text = 期間文字列(mData.開始年月日) & " ～ " & 期間文字列(mData.終了年月日)
        lbl内容.Text = fc.s文字関係.DecodeChar(mData.目的とケアの提供方針_内容, True)
        lbl実施達成.Text = If(mData.評価_実施, "") & vbCrLf & If(mData.評価_達成, "")
        lbl効果満足度.Text = fc.s文字関係.DecodeChar(mData.評価_効果満足度, True)
    End Sub

    Private Shared Function 期間文字列(ByVal d As Date) As String
        If mAdo.isNullDate(d) Then Return ""
        Return fc.d日付関係.和暦YMD(d, False)
    End Function

    Private Sub Child_Click(sender As Object, e As EventArgs)
        RaiseEvent Click(Me, e)
    End Sub

End Class
