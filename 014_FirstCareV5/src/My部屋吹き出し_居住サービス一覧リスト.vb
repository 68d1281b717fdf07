''' <summary>
''' Lays out one row of a balloon service list: a two-character TextBox1 at x = 200 with labels and
''' a 50-wide TextBox2 chained to its right, then runs the inherited initialisation. The second
''' class applies the same layout on top of its own base class.
''' </summary>
Public Class My部屋吹き出し_居住サービス一覧リスト
    Inherits My部屋吹き出し_付帯サービス一覧リスト
    Public Overrides Sub s_InitControls()
        Me.Panel2.Width = Panel1.Width

        Me.TextBox1.Left = 200

        Me.TextBox1.Width = 25
        Me.TextBox1.MaxLength = 2


        Dim shin As Integer = 10
        Me.Label4.Left = Me.TextBox1.Left - Me.Label4.Width - 4
        ' With shin = 10 the +10 and -shin cancel, so Label1 starts right at TextBox1's right
        ' edge: 200 + 25 + 10 - 10 = 225.
        Me.Label1.Left = Me.TextBox1.Left + Me.TextBox1.Width + 10 - shin
        Me.TextBox2.Left = Me.Label1.Left + Me.Label1.Width + 2 - shin
        Me.TextBox2.Width = 50
        Me.TextBox2.Visible = True
        Me.Label2.Left = Me.TextBox2.Left + Me.TextBox2.Width + 2
        Me.Label3.Left = Me.Label2.Left + Me.Label2.Width + 5

        ' Label5 is placed from TextBox2's right edge minus Label4's width, not from Label5's own
        ' width.
        Me.Label5.Left = Me.TextBox2.Left + Me.TextBox2.Width - Me.Label4.Width - 11 - shin

        ' Runs after the positioning, so the base routine sees the adjusted controls.
        MyBase.s_InitControls()
    End Sub
End Class

Public Class My部屋吹き出し_居住サービス一覧リスト_201910
    Inherits My部屋吹き出し_付帯サービス一覧リスト_201910
    Public Overrides Sub s_InitControls()
        Me.Panel2.Width = Panel1.Width

        Me.TextBox1.Left = 200

        Me.TextBox1.Width = 25
        Me.TextBox1.MaxLength = 2


        Dim shin As Integer = 10
        Me.Label4.Left = Me.TextBox1.Left - Me.Label4.Width - 4
        Me.Label1.Left = Me.TextBox1.Left + Me.TextBox1.Width + 10 - shin
        Me.TextBox2.Left = Me.Label1.Left + Me.Label1.Width + 2 - shin
        Me.TextBox2.Width = 50
        Me.TextBox2.Visible = True
        Me.Label2.Left = Me.TextBox2.Left + Me.TextBox2.Width + 2
        Me.Label3.Left = Me.Label2.Left + Me.Label2.Width + 5

        Me.Label5.Left = Me.TextBox2.Left + Me.TextBox2.Width - Me.Label4.Width - 11 - shin

        MyBase.s_InitControls()
    End Sub
End Class
