Imports FCLib
Imports FirstCareV5

''' <summary>
''' The data files 014 ships beside its exe and reads there: Message.Ini's texts as PropMsg.Show shows them, and the
''' 介護保険 service-code masters (ServiceCode/介護保険マスタ*.txt) as the start-up and the schedule read them.
''' </summary>
Public Class DataFilesTests

    ''' <summary>The text of the message box that show opens, read as the box is closed (as a user would close it).</summary>
    Friend Shared Function ShownText(show As Action) As String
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

    <Fact>
    Public Sub ServiceMaster_FillsTheStartupSlotsByPositionAndHoldsTheNamesTheScheduleBuilds()
        ' As fc_._Init makes it: every InitServiceCodeTable_* takes its rows by position from the shipped masters.
        Ver4対応_サービスコード.m国保連マスタ_V4 = New 国保連サービスコード
        Dim name As String = "", units As Integer
        Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(#6/7/2021#, "11" & c月間スケジュール11_訪問介護.Code初回加算, name, units)
        Assert.Equal("初回加算", name)

        ' 通所介護 from 9:00 to 16:30 (the 7-hour band) for 要介護３ at a 施設区分 4 (Ⅰ) office, whose initial values (the
        ' cache the start-up loads) leave the time bands at their default.
        If mCashManager.m初期値情報 Is Nothing Then mCashManager.m初期値情報 = New cデータ_登録_初期値情報
        Dim code As String = "", msg As String = ""
        Ver4対応_サービスコード.Get_15_ServiceCode("", False, "要介護３", #6/7/2021 9:00:00 AM#, #6/7/2021 4:30:00 PM#, name, code, msg, "4", "", 202106)
        Assert.Equal("", msg)
        Assert.Equal("通所介護Ⅰ５３", name)
        Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(#6/7/2021#, "15" & code, name, units)
        Assert.Equal(("通所介護Ⅰ５３", 100), (name, units))
    End Sub

End Class
