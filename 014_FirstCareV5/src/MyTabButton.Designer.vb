<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MyTabButton
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MyTabButton))
        Me.picNormal = New System.Windows.Forms.PictureBox()
        Me.picSelected = New System.Windows.Forms.PictureBox()
        Me.picFocus = New System.Windows.Forms.PictureBox()
        Me.picClicked = New System.Windows.Forms.PictureBox()
        Me.picDisabled = New System.Windows.Forms.PictureBox()
        Me.MyPicButton1 = New FirstCareV5.MyPicButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.picNormal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSelected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFocus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picClicked, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDisabled, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picNormal
        '
        Me.picNormal.Image = CType(resources.GetObject("picNormal.Image"), System.Drawing.Image)
        Me.picNormal.Location = New System.Drawing.Point(3, 44)
        Me.picNormal.Name = "picNormal"
        Me.picNormal.Size = New System.Drawing.Size(91, 40)
        Me.picNormal.TabIndex = 14
        Me.picNormal.TabStop = False
        '
        'picSelected
        '
        Me.picSelected.Image = CType(resources.GetObject("picSelected.Image"), System.Drawing.Image)
        Me.picSelected.Location = New System.Drawing.Point(3, 228)
        Me.picSelected.Name = "picSelected"
        Me.picSelected.Size = New System.Drawing.Size(91, 40)
        Me.picSelected.TabIndex = 13
        Me.picSelected.TabStop = False
        '
        'picFocus
        '
        Me.picFocus.Image = CType(resources.GetObject("picFocus.Image"), System.Drawing.Image)
        Me.picFocus.Location = New System.Drawing.Point(3, 182)
        Me.picFocus.Name = "picFocus"
        Me.picFocus.Size = New System.Drawing.Size(91, 40)
        Me.picFocus.TabIndex = 12
        Me.picFocus.TabStop = False
        '
        'picClicked
        '
        Me.picClicked.Image = CType(resources.GetObject("picClicked.Image"), System.Drawing.Image)
        Me.picClicked.Location = New System.Drawing.Point(3, 136)
        Me.picClicked.Name = "picClicked"
        Me.picClicked.Size = New System.Drawing.Size(91, 40)
        Me.picClicked.TabIndex = 11
        Me.picClicked.TabStop = False
        '
        'picDisabled
        '
        Me.picDisabled.Image = CType(resources.GetObject("picDisabled.Image"), System.Drawing.Image)
        Me.picDisabled.Location = New System.Drawing.Point(3, 90)
        Me.picDisabled.Name = "picDisabled"
        Me.picDisabled.Size = New System.Drawing.Size(91, 40)
        Me.picDisabled.TabIndex = 10
        Me.picDisabled.TabStop = False
        '
        'MyPicButton1
        '
        Me.MyPicButton1._MyIs選択状態 = False
        Me.MyPicButton1._Myツールチップ = ""
        Me.MyPicButton1._Myボタンタイプ = FCLib.en.ButtonType.LITE6
        Me.MyPicButton1.Location = New System.Drawing.Point(0, 0)
        Me.MyPicButton1.Name = "MyPicButton1"
        Me.MyPicButton1.Size = New System.Drawing.Size(86, 42)
        Me.MyPicButton1.TabIndex = 15
        '
        'MyTabButton
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.MyPicButton1)
        Me.Controls.Add(Me.picNormal)
        Me.Controls.Add(Me.picSelected)
        Me.Controls.Add(Me.picFocus)
        Me.Controls.Add(Me.picClicked)
        Me.Controls.Add(Me.picDisabled)
        Me.Name = "MyTabButton"
        Me.Size = New System.Drawing.Size(89, 40)
        CType(Me.picNormal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSelected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFocus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picClicked, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDisabled, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents picNormal As PictureBox
    Friend WithEvents picSelected As PictureBox
    Friend WithEvents picFocus As PictureBox
    Friend WithEvents picClicked As PictureBox
    Friend WithEvents picDisabled As PictureBox
    Friend WithEvents MyPicButton1 As MyPicButton
    Friend WithEvents ToolTip1 As ToolTip
End Class
