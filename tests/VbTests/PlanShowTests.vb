Imports FCLib
Imports FirstCareV5

''' <summary>
''' Issue 30 shown through the program (h40), on DataLayerTests' database: a 計画書2 line added to the shown sheet
''' lets its multi-line boxes be typed into over their full height; an office ticked for 46.介護予防支援 keeps it.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub Plan2Line_AddedToAShownSheet_FillsItsBoxesWithTheirTextBoxes()
        Using f As New Form
            f.Show()
            ' As 行追加 does: the line is made, then added to the panel already on screen.
            Dim gyo As New My詳細行_計画書2
            f.Controls.Add(gyo)
            Application.DoEvents()
            Dim goal As TransTextbox = gyo.ttb居宅_計画書2_長期目標
            Assert.True(goal.Height > goal.fontHeight * 2)
            Assert.Equal(goal.ClientSize, goal.TextBox1.Size)
        End Using
    End Sub

    <Fact>
    Public Sub Office_TickedForPreventiveCarePlanning_KeepsTheServiceType()
        Dim saved As New cデータ_登録_事業所
        saved.ClearData()
        saved.事業所番号 = "1399999946"
        saved.名称 = "予防支援テスト"
        saved.サービス種類nn_種類("43") = True
        saved.サービス種類nn_種類("46") = True
        saved.SaveData(True)

        Dim read As New cデータ_登録_事業所
        read.LoadData("", "[事業所番号] = '1399999946'", "")
        Assert.True(read.サービス種類nn_種類("43"))
        Assert.True(read.サービス種類nn_種類("46"))
    End Sub

End Class
