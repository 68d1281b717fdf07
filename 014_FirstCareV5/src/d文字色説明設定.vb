' Written from its caller (the day schedule shows the four colour captions) and where they are kept (M_初期値情報 日常業務_黒/青/緑/赤, read by the day schedule's readDB値).

''' <summary>
''' Edits what the four text colours of the day schedule mean (M_初期値情報 日常業務_黒, _青, _緑, _赤). OK
''' writes them to M_初期値情報; the caller copies the texts to its captions.
''' </summary>
Public Class d文字色説明設定

    Private Sub d文字色説明設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ado As cAdo = fc.AdoObj_Seq
        ado.GetRs_SelectAll("M_初期値情報", "", "")
        ' A blank caption shows the built-in one, as the day schedule does.
        txt_黒色.Text = "通常" : txt_青色.Text = "調整中" : txt_緑色.Text = "連絡待ち" : txt_赤色.Text = "担当者要確認"
        If Not ado.EOF Then
            If "" <> ado.GetString("日常業務_黒") Then txt_黒色.Text = ado.GetString("日常業務_黒")
            If "" <> ado.GetString("日常業務_青") Then txt_青色.Text = ado.GetString("日常業務_青")
            If "" <> ado.GetString("日常業務_緑") Then txt_緑色.Text = ado.GetString("日常業務_緑")
            If "" <> ado.GetString("日常業務_赤") Then txt_赤色.Text = ado.GetString("日常業務_赤")
        End If
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Dim ok As Boolean = fc.AdoObj_Upd.LockありのDB更新(Function(adoObj As cAdo)
                                                             adoObj.GetRs_Update("M_初期値情報", "")
                                                             Do While Not adoObj.EOF
                                                                 adoObj.SetString("日常業務_黒", txt_黒色.Text.Trim)
                                                                 adoObj.SetString("日常業務_青", txt_青色.Text.Trim)
                                                                 adoObj.SetString("日常業務_緑", txt_緑色.Text.Trim)
                                                                 adoObj.SetString("日常業務_赤", txt_赤色.Text.Trim)
                                                                 adoObj.Update()
                                                                 adoObj.MoveNext()
                                                             Loop
                                                             Return True
                                                         End Function)
        If Not ok Then Exit Sub
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
