Imports FCLib

''' <summary>
''' One training row of the 機能訓練計画書 screen (cデータ_提供サービス計画_機能訓練計画02_詳細): its number, the
''' training item chosen from the master (cデータ_機能訓練記録02_詳細._機能訓練マスター), the targets with the
''' item's units, and a note. The controls are laid out in code in one TableLayoutPanel row.
''' </summary>
Public Class My提供サービス計画_機能訓練計画_行
    Inherits UserControl
    Implements IMultiRowControl

    Private WithEvents TableLayoutPanel1 As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 9, .RowCount = 1, .BackColor = Color.FromArgb(235, 235, 235)}
    Private lblNo As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
    Private cmbList訓練内容 As New ComboBox With {.Dock = DockStyle.Fill, .DropDownStyle = ComboBoxStyle.DropDownList}
    Private cmb目標_強度 As New ComboBox With {.Dock = DockStyle.Fill, .MaxLength = 10, .ImeMode = ImeMode.Disable, .DropDownHeight = 150}
    Private lbl単位_強度 As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft}
    Private cmb目標_量 As New ComboBox With {.Dock = DockStyle.Fill, .MaxLength = 10, .ImeMode = ImeMode.Disable, .DropDownHeight = 150}
    Private lbl単位_量 As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft}
    Private cmb目標_セット As New ComboBox With {.Dock = DockStyle.Fill, .MaxLength = 10, .ImeMode = ImeMode.Disable, .DropDownHeight = 150}
    Private lbl単位_セット As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft}
    Private txt特記事項 As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True}

    Private mData As New cデータ_提供サービス計画_機能訓練計画02_詳細

    Public Property GetDataClass As cデータ_基本 Implements IMultiRowControl.GetDataClass
        Get
            Return mData
        End Get
        Set(value As cデータ_基本)
            ' Replacing the data does not refresh the screen; call Data2Screen afterwards.
            mData = value
        End Set
    End Property

    Public Property RowID As Integer Implements IMultiRowControl.RowID
        Get
            Return mData.表示SEQ番号
        End Get
        Set(value As Integer)
            mData.表示SEQ番号 = value
            lblNo.Text = CStr(value)
        End Set
    End Property

    Private mIsSelected As Boolean
    Public Property IsSelected As Boolean Implements IMultiRowControl.IsSelected
        Get
            Return mIsSelected
        End Get
        Set(value As Boolean)
            mIsSelected = value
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
            Return New Control() {TableLayoutPanel1, lblNo, lbl単位_強度, lbl単位_量, lbl単位_セット}
        End Get
    End Property

    Public Sub Data2Screen() Implements IMultiRowControl.Data2Screen
        lblNo.Text = CStr(mData.表示SEQ番号)
        select訓練内容(mData.FK_訓練内容)
        cmb目標_強度.Text = mData.目標_強度
        cmb目標_量.Text = mData.目標_量
        cmb目標_セット.Text = mData.目標_セット
        txt特記事項.Text = fc.s文字関係.DecodeChar(mData.特記事項, True)
    End Sub

    Public Sub Screen2Data() Implements IMultiRowControl.Screen2Data
        mData.表示SEQ番号 = fc.ToInt(lblNo.Text)
        If cmbList訓練内容.SelectedIndex = -1 Then
            mData.FK_訓練内容 = 0
        Else
            mData.FK_訓練内容 = fc.ToInt(CType(cmbList訓練内容.SelectedItem, cComboData).内部キー)
        End If
        mData.目標_強度 = cmb目標_強度.Text
        mData.目標_量 = cmb目標_量.Text
        mData.目標_セット = cmb目標_セット.Text
        mData.特記事項 = fc.s文字関係.EncodeChar(txt特記事項.Text, True)
    End Sub

    Public Event Click(sender As Object, e As EventArgs) Implements IMultiRowControl.Click
    Public Event TextChanged(sender As Object, e As EventArgs) Implements IMultiRowControl.TextChanged
    Public Event Enter(sender As Object, e As EventArgs) Implements IMultiRowControl.Enter

    Public Sub New()
        Height = 46
        With TableLayoutPanel1
            For Each w As Single In {30.0F, 220.0F, 50.0F, 40.0F, 50.0F, 40.0F, 50.0F, 40.0F}
                .ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, w))
            Next
            .ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0F))
            .Controls.Add(lblNo, 0, 0) : .Controls.Add(cmbList訓練内容, 1, 0)
            .Controls.Add(cmb目標_強度, 2, 0) : .Controls.Add(lbl単位_強度, 3, 0)
            .Controls.Add(cmb目標_量, 4, 0) : .Controls.Add(lbl単位_量, 5, 0)
            .Controls.Add(cmb目標_セット, 6, 0) : .Controls.Add(lbl単位_セット, 7, 0)
            .Controls.Add(txt特記事項, 8, 0)
        End With
        Controls.Add(TableLayoutPanel1)

        ' Offers 0 to 100; other values can still be typed.
        For i As Integer = 0 To 100
            cmb目標_強度.Items.Add(i) : cmb目標_量.Items.Add(i) : cmb目標_セット.Items.Add(i)
        Next
        make訓練内容Items()
        change入力可否(False)

        For Each c As Control In New Control() {TableLayoutPanel1, lblNo, lbl単位_強度, lbl単位_量, lbl単位_セット}
            AddHandler c.Click, Sub(s, e)
                                    RaiseEvent Click(Me, e)
                                    Me.Focus()
                                End Sub
        Next
        For Each c As Control In New Control() {cmbList訓練内容, cmb目標_強度, cmb目標_量, cmb目標_セット, txt特記事項}
            AddHandler c.Click, Sub(s, e) RaiseEvent Click(Me, e)
            AddHandler c.GotFocus, Sub(s, e) RaiseEvent Enter(s, e)
            AddHandler c.TextChanged, Sub(s, e) RaiseEvent TextChanged(s, e)
        Next
        AddHandler cmbList訓練内容.SelectedIndexChanged, AddressOf cmbList訓練内容_SelectedIndexChanged
    End Sub

    ''' <summary>Valid items as "cat1,cat2 - name" (or fewer parts), keyed by PK_訓練内容.</summary>
    Private Sub make訓練内容Items()
        For Each kvp In cデータ_機能訓練記録02_詳細._機能訓練マスター
            With kvp.Value
                If Not .有効フラグ Then Continue For
                Dim category As String = String.Join(",", New String() {.カテゴリ1, .カテゴリ2}.Where(Function(x) Not String.IsNullOrEmpty(x)))
                cmbList訓練内容.Items.Add(New cComboData(If(category = "", "", category & " - ") & .訓練内容名, .PK_訓練内容))
            End With
        Next
    End Sub

    ''' <summary>Selects the item; an item no longer valid is put first, marked ＊無効＊.</summary>
    Private Sub select訓練内容(iPK As Integer)
        Dim master As cデータ_登録情報_機能訓練_訓練内容 = Nothing
        If Not cデータ_機能訓練記録02_詳細._機能訓練マスター.TryGetValue(iPK, master) Then
            cmbList訓練内容.SelectedIndex = -1
            Exit Sub
        End If
        If Not master.有効フラグ Then
            cmbList訓練内容.Items.Insert(0, New cComboData("＊無効＊" & master.訓練内容名, master.PK_訓練内容))
            cmbList訓練内容.SelectedIndex = 0
            Exit Sub
        End If
        For i As Integer = 0 To cmbList訓練内容.Items.Count - 1
            If CType(cmbList訓練内容.Items(i), cComboData).内部キー = CStr(iPK) Then
                cmbList訓練内容.SelectedIndex = i
                Exit Sub
            End If
        Next
        cmbList訓練内容.SelectedIndex = -1
    End Sub

    ''' <summary>The chosen item's units label the targets; without an item nothing can be entered.</summary>
    Private Sub cmbList訓練内容_SelectedIndexChanged(sender As Object, e As EventArgs)
        Dim master As cデータ_登録情報_機能訓練_訓練内容 = Nothing
        If cmbList訓練内容.SelectedItem IsNot Nothing Then
            cデータ_機能訓練記録02_詳細._機能訓練マスター.TryGetValue(fc.ToInt(CType(cmbList訓練内容.SelectedItem, cComboData).内部キー), master)
        End If
        lbl単位_強度.Text = If(master Is Nothing, "", master.単位_強度)
        lbl単位_量.Text = If(master Is Nothing, "", master.単位_量)
        lbl単位_セット.Text = If(master Is Nothing, "", master.単位_セット)
        change入力可否(master IsNot Nothing)
    End Sub

    Private Sub change入力可否(isEnable As Boolean)
        cmb目標_強度.Enabled = isEnable
        cmb目標_量.Enabled = isEnable
        cmb目標_セット.Enabled = isEnable
        txt特記事項.Enabled = isEnable
    End Sub
End Class
