' Lays out and wires one detail row of the second plan table, a form control holding eight text
' fields and two period boxes. The constructor collects item data from the child controls and
' passes it to SetContextMenu and then to the row's data object. It also hooks each period dialog
' so that its short-form flag is stored in PropIni_. GetMaxBox recomputes the row height from the
' tallest field and is rerun on load and on most text or size changes.
Imports FCLib
Imports FCLib.fc

Public Class My詳細行_計画書2

    Private MaxGyo As Integer

    Public Sub New()
        ' InitializeComponent() は Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        Dim lst繰越情報用 = New List(Of cItemData)
        ' Only the row's direct child controls are visited. Each Tag is turned into a string
        ' before AddControl_List fills the shared list that both SetContextMenu and the data
        ' object receive.
        For Each c As Control In Controls
            Dim wTag = s文字関係.Null2String(c.Tag)
            AddControl_List(c, wTag, lst繰越情報用)
        Next

        Dim l() = SetContextMenu(mAdo.TBL_KEIKAKUSYO_2, lst繰越情報用, "")

        For Each ctl As Control In l
            ' Every control returned must carry a cMyContextMenu: DirectCast throws on any other
            ' menu type, and a Nothing menu fails at Items on the next line.
            Dim c1 = DirectCast(ctl.ContextMenuStrip, cMyContextMenu)
            ' Only the first ContItem期間 in each menu gets the dialog handlers; menus without one
            ' are skipped.
            Dim item = c1.Items.OfType(Of ContItem期間)().FirstOrDefault()
            If item IsNot Nothing Then
                ' Each period dialog opens with the last short-form choice that was kept.
                AddHandler item.DialogOpening, Sub(sender, args) args.Dialog.Is略形式 = PropIni_.計画書2_旧形式_期間Is略形式
                AddHandler item.DialogClosed,
                    Sub(sender, args)
                        ' The short-form choice is kept only on OK; a cancelled dialog leaves the
                        ' stored setting as it was.
                        If args.Dialog.DialogResult = Windows.Forms.DialogResult.OK Then
                            PropIni_.計画書2_旧形式_期間Is略形式 = args.Dialog.Is略形式
                        End If
                    End Sub
            End If
        Next

        ' The data object is built after the loop has filled the list, and it uses the same table
        ' as the menus.
        mData = New cデータ_計画書2_詳細(lst繰越情報用, mAdo.TBL_KEIKAKUSYO_2)

    End Sub

    ''' <summary>
    ''' The base call runs first, and wColor is then applied to the inner ComboBox or TextBox of
    ''' each field and to both period boxes.
    ''' </summary>
    Public Overrides Sub SelectedChanged()

        MyBase.SelectedChanged()

        cmb課題見出し.ComboBox1.BackColor = wColor
        ttb居宅_計画書2_課題.TextBox1.BackColor = wColor
        ttb居宅_計画書2_長期目標.TextBox1.BackColor = wColor
        ttb居宅_計画書2_短期目標.TextBox1.BackColor = wColor
        ttb居宅_計画書2_サービス内容.TextBox1.BackColor = wColor
        ttb居宅_計画書2_サービス種類.TextBox1.BackColor = wColor
        ttb居宅_計画書2_サービス事業所.TextBox1.BackColor = wColor
        ttb居宅_計画書2_頻度.TextBox1.BackColor = wColor
        ttb居宅_計画書2_期間.TextBox1.BackColor = wColor
        txt長期_期間.BackColor = wColor
        txt短期_期間.BackColor = wColor


    End Sub

    Private Sub TransTextGroup_Load(sender As Object, e As EventArgs) Handles Me.Load
        GetMaxBox()
    End Sub

    Private Sub GetMaxBox()
        Dim wList As List(Of TransTextbox)
        Dim wMax As Integer()
        Dim wMaxValue As Integer
        wList = New List(Of TransTextbox)
        ' This gives 8 slots, one per resizable field, in the order filled below.
        ReDim Preserve wMax(7)

        ' The goals get wMaxValue - 3 rows below, so the +3 here lets a goal needing n entry rows
        ' raise the row to n + 3. Example: a long-term goal at 10 entry rows gives 13, the goals
        ' get 10 rows, and the row is fontHeight * 13 tall.
        wMax(0) = ttb居宅_計画書2_課題.入力行数 + 2  '課題表示行数
        wMax(1) = ttb居宅_計画書2_長期目標.入力行数 + 3
        wMax(2) = ttb居宅_計画書2_短期目標.入力行数 + 3
        wMax(3) = ttb居宅_計画書2_サービス内容.入力行数
        wMax(4) = ttb居宅_計画書2_サービス種類.入力行数
        wMax(5) = ttb居宅_計画書2_サービス事業所.入力行数
        wMax(6) = ttb居宅_計画書2_頻度.入力行数
        wMax(7) = ttb居宅_計画書2_期間.入力行数

        wMaxValue = 0

        For Each wItem As Integer In wMax
            If wItem > wMaxValue Then wMaxValue = wItem
        Next
        ' A floor of 9 rows applies even when every field is short. Example: all entry counts at 2
        ' give 4, 5, 5, 2, 2, 2, 2, 2; the maximum of 5 is raised to 9, the goals get 6 rows and
        ' the row is fontHeight * 9 tall.
        If wMaxValue < 9 Then wMaxValue = 9
        ' Every field shares one group maximum, so all columns in the row line up to the same
        ' number of rows.
        ttb居宅_計画書2_課題.グループ最大行数 = wMaxValue
        ttb居宅_計画書2_長期目標.グループ最大行数 = wMaxValue - 3
        ttb居宅_計画書2_短期目標.グループ最大行数 = wMaxValue - 3
        ttb居宅_計画書2_サービス内容.グループ最大行数 = wMaxValue
        ttb居宅_計画書2_サービス種類.グループ最大行数 = wMaxValue
        ttb居宅_計画書2_サービス事業所.グループ最大行数 = wMaxValue
        ttb居宅_計画書2_頻度.グループ最大行数 = wMaxValue
        ttb居宅_計画書2_期間.グループ最大行数 = wMaxValue
        ' Every field's height is scaled by the issue box's fontHeight, so all fields are assumed
        ' to share that line height.
        Me.Height = ttb居宅_計画書2_課題.fontHeight * wMaxValue  '高さはいちばん多い行を設定
        ' ChangeHeight is called only after every group maximum is set, so each box resizes
        ' against the final row value.
        ttb居宅_計画書2_課題.ChangeHeight()
        ttb居宅_計画書2_長期目標.ChangeHeight()
        ttb居宅_計画書2_短期目標.ChangeHeight()
        ttb居宅_計画書2_サービス内容.ChangeHeight()
        ttb居宅_計画書2_サービス種類.ChangeHeight()
        ttb居宅_計画書2_サービス事業所.ChangeHeight()
        ttb居宅_計画書2_頻度.ChangeHeight()
        ttb居宅_計画書2_期間.ChangeHeight()
        ' This runs after Me.Height and the goals' ChangeHeight, so each period box fills whatever
        ' height its goal box leaves.
        txt長期_期間.Height = Me.Height - ttb居宅_計画書2_長期目標.Height
        txt短期_期間.Height = Me.Height - ttb居宅_計画書2_短期目標.Height
    End Sub

    ''' <summary>
    ''' Size changes of the issue box and text changes in every field and both period boxes all
    ''' rerun GetMaxBox, so the row height follows its longest entry.
    ''' </summary>
    Private Sub TransTextBox1_SizeChanged(sender As Object, e As EventArgs) Handles ttb居宅_計画書2_課題.SizeChanged
        GetMaxBox()
    End Sub

    Private Sub TransTextBox2_TextChanged(sender As Object, e As EventArgs) Handles ttb居宅_計画書2_長期目標.TextChanged
        GetMaxBox()
    End Sub

    ''' <summary>
    ''' The long-term period box always sits directly under its goal box.
    ''' </summary>
    Private Sub TransTextBox2_Sizehanged(sender As Object, e As EventArgs) Handles ttb居宅_計画書2_長期目標.SizeChanged
        txt長期_期間.Top = ttb居宅_計画書2_長期目標.Top + ttb居宅_計画書2_長期目標.Height
    End Sub

    Private Sub txt長期_期間_TextChanged(sender As Object, e As EventArgs) Handles txt長期_期間.TextChanged
        GetMaxBox()
    End Sub

    Private Sub TransTextBox3_TextChanged(sender As Object, e As EventArgs) Handles ttb居宅_計画書2_短期目標.TextChanged
        GetMaxBox()
    End Sub

    ''' <summary>
    ''' The short-term period box is kept directly under its goal box, in the same way as the
    ''' long-term box.
    ''' </summary>
    Private Sub TransTextBox3_Sizehanged(sender As Object, e As EventArgs) Handles ttb居宅_計画書2_短期目標.SizeChanged
        txt短期_期間.Top = ttb居宅_計画書2_短期目標.Top + ttb居宅_計画書2_短期目標.Height
    End Sub

    Private Sub txt短期_期間_TextChanged(sender As Object, e As EventArgs) Handles txt短期_期間.TextChanged
        GetMaxBox()
    End Sub

    Private Sub TransTextBox4_TextChanged(sender As Object, e As EventArgs) Handles ttb居宅_計画書2_サービス内容.TextChanged
        GetMaxBox()
    End Sub

    Private Sub TransTextBox5_TextChanged(sender As Object, e As EventArgs) Handles ttb居宅_計画書2_サービス種類.TextChanged
        GetMaxBox()
    End Sub

    Private Sub TransTextBox6_TextChanged(sender As Object, e As EventArgs) Handles ttb居宅_計画書2_サービス事業所.TextChanged
        GetMaxBox()
    End Sub

    Private Sub TransTextBox7_TextChanged(sender As Object, e As EventArgs) Handles ttb居宅_計画書2_頻度.TextChanged
        GetMaxBox()
    End Sub

    Private Sub TransTextBox8_TextChanged(sender As Object, e As EventArgs) Handles ttb居宅_計画書2_期間.TextChanged
        GetMaxBox()
    End Sub
    ''' <summary>
    ''' This event has the same name as the inherited SizeChanged and shadows it. Code that
    ''' subscribes through this class's type gets only what the handler below raises.
    ''' </summary>
    Public Event SizeChanged(sender As Object, e As EventArgs)
    ''' <summary>
    ''' Forwards the base SizeChanged to the shadowing event, passing the same sender and arguments.
    ''' </summary>
    Private Sub My詳細行_計画書2_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        RaiseEvent SizeChanged(sender, e)
    End Sub
End Class
