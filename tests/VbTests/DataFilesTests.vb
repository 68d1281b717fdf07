Imports FCLib
Imports FirstCareV5

''' <summary>The data files 014 ships beside its exe and reads there: Message.Ini's texts as PropMsg.Show shows them.</summary>
Public Class DataFilesTests

    ''' <summary>The text of the message box that show opens, read as the box is closed (as a user would close it).</summary>
    Private Shared Function ShownText(show As Action) As String
        Dim text As String = Nothing
        Using closer As New Timer With {.Interval = 200, .Enabled = True}
            AddHandler closer.Tick,
                Sub()
                    For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                        text = CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                        box.Close()
                    Next
                End Sub
            show()
        End Using
        Return text
    End Function

    <Fact>
    Public Sub Message_TakesTheCallersTextAtTheDollarAndBreaksTheLineAtR()
        ' As the insurance-card screen asks before saving a number another user holds (its name handed in).
        Dim text As String = ShownText(Sub() PropMsg.Show(enMsgNo.No3340, MsgBoxStyle.YesNo, "山田 太郎"))

        Assert.Equal("同じ番号の保険証が他の利用者にも登録されています。(山田 太郎)" & vbCr & "このまま保存しますか？ ", text)
    End Sub

End Class
