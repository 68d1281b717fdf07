' Dialog for setting the logo on the FAX contact form. The logo is stored under the key "FAX連絡票ロゴ"
' and is read through Get連絡票ロゴ. When nothing is stored, a logo.bmp file in the 連絡票ロゴ folder beside
' the EXE is used instead. The constructor previews the logo in MyImage1, OK saves it under the
' same key, and delete removes it.
Imports FCLib.cAdoWrapper
Imports fc = FCLib.fc

Public Class dlg日常業務_FAX連絡票_ロゴ設定
    Public _FileName As String

    ''' <summary>
    ''' The image is only checked for existence, so it is disposed right after the label is set.
    ''' </summary>
    Public Shared Sub Set設定状況(ByVal label1 As Label)
        Dim img As Image = Get連絡票ロゴ(Nothing)
        If img Is Nothing Then
            label1.Text = "未設定"
            label1.ForeColor = Color.Red
        Else
            label1.Text = "設定済"
            label1.ForeColor = Color.Blue
            img.Dispose()
        End If
    End Sub
    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Dim img As Image = Get連絡票ロゴ(Me.MyImage1)
        If img Is Nothing Then
            btn削除.Enabled = False
        ElseIf img IsNot Me.MyImage1._MyOrgImage Then
            img.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Returns the image held by myImg, or a new Bitmap from logo.bmp that the caller owns, or
    ''' Nothing.
    ''' </summary>
    Public Shared Function Get連絡票ロゴ(ByVal myImg As MyImage) As Image

        Dim RET As Image = Nothing

        If myImg Is Nothing Then myImg = New MyImage()
        myImg._LoadData("FAX連絡票ロゴ")

        If myImg._MyOrgImage Is Nothing Then
            If fc.fファイル関係.Isフォルダが存在(fc.aシステム関係.実行時のEXEパス + "\連絡票ロゴ") Then
                If fc.fファイル関係.Isファイルが存在(fc.aシステム関係.実行時のEXEパス + "\連絡票ロゴ\logo.bmp") Then
                    ' A Bitmap built from a file keeps that file locked until the Bitmap is
                    ' disposed.
                    Dim bmp As New Bitmap(fc.aシステム関係.実行時のEXEパス + "\連絡票ロゴ\logo.bmp")
                    Return bmp
                End If
            End If
        Else
            RET = myImg._MyOrgImage
        End If

        Return RET
    End Function

    Private Sub SetImage表示(ByVal PicBox As PictureBox, ByVal Str表示 As String)
        PicBox.Image = New Bitmap(PicBox.Width, PicBox.Height)
        Dim g As Graphics = Graphics.FromImage(PicBox.Image)
        Dim font As New Font("ＭＳ ゴシック", 10)
        g.DrawString(Str表示, font, Brushes.Black, CInt(PicBox.Width / 4), CInt(PicBox.Width / 2))
        g.Dispose()

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' Uses the same key that Get連絡票ロゴ loads, so the saved logo is read the next time the
        ' dialog opens.
        Me.MyImage1._SaveData(New FCLib.cAdo(True), "FAX連絡票ロゴ")

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub btn削除_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn削除.Click

        If MsgBox("削除しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Once this is deleted, Get連絡票ロゴ falls back to logo.bmp if that file exists.
        Call MyImage._DeleteData("FAX連絡票ロゴ")

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

End Class
