Imports FCLib
Imports FirstCareV5

''' <summary>
''' 014's 宛名ラベル印刷: the 居宅/予防/総合事業 buttons filter the list (issue 50) and toggle as check buttons, the list
''' following their _MyClick and _MyUnClick (issue 55), on AddressLabelTests' dialog and data.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub AddressLabel_予防ButtonPressedTwiceTurnsItsGroupOnThenOff()
        ' July 2018: AL_U1 with a 訪問介護 (11, 居宅) visit, ALF_U1 with a 予防訪問介護 (61, 予防) visit, both of the own office.
        With fc.AdoObj_Upd
            .GetRs_Update("M_登録情報_自社", "")
            If .EOF Then .Append()
            .SetString("自己_PK_事業所_61", "AL_J1")
            .Update()
        End With
        AddLabelUser("ALF_U1", "佐藤", "三郎", "ｻﾄｳ", "", "佐藤四郎")
        AddVisit("ALF_P1", "AL_U1", New Date(2018, 7, 3, 10, 0, 0))
        For Each rec As cAdo In New SelectAppend("T_予定管理_居宅月間", fc.AdoObj_Upd)
            rec.Append()
            rec.SetString("PK_プラン_メイン", "ALF_P2")
            rec.SetString("FK_利用者", "ALF_U1")
            rec.SetString("FK_サービス事業所", "AL_J1")
            rec.SetString("対象_サービス種類", "61")
            rec.SetInt("ケアプラン_対象年月", 201807)
            rec.SetDate("サービス開始日時", New Date(2018, 7, 4, 10, 0, 0))
            rec.SetDate("サービス終了日時", New Date(2018, 7, 4, 11, 0, 0))
        Next

        WithLabelDialog(
            Sub(dlg)
                dlg.CmbKijunNengetsu.SelectedItem = dlg.CmbKijunNengetsu.Items.Cast(Of Object)().First(Function(i) i.ToString = fc.d日付関係.和暦YM(New Date(2018, 7, 1), False))
                Assert.Equal(2, ListedUsers(dlg).Length)

                Dim raised As New List(Of String)
                AddHandler dlg.MyBtn予防._MyClick, Sub() raised.Add("on")
                AddHandler dlg.MyBtn予防._MyUnClick, Sub() raised.Add("off")
                Dim args As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
                Dim onMouseDown = GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                onMouseDown.Invoke(dlg.MyBtn予防.PictureBox1, New Object() {args})      ' on
                Assert.True(dlg.MyBtn予防._MyIs選択状態)
                Assert.Equal({"佐藤 三郎"}, ListedUsers(dlg))

                onMouseDown.Invoke(dlg.MyBtn予防.PictureBox1, New Object() {args})      ' off
                Assert.False(dlg.MyBtn予防._MyIs選択状態)
                Assert.Equal(2, ListedUsers(dlg).Length)
                Assert.Equal({"on", "off"}, raised)
            End Sub)
    End Sub

End Class
