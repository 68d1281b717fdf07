Imports FCLib

''' <summary>
''' 訪問看護指示書 新規: the kind chosen in the new-record dialog (its en指示書種類 key) opens as that kind; the
''' 通常_医療 choice opens the normal instruction under medical insurance, not a 特別指示書.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub NursingInstruction_NewWithTheMedicalChoiceOpensTheMedicalNormalInstruction()
        Dim screen As FirstCareV5.c提供サービス計画書_訪問看護指示書 = Nothing
        OnNursingScreen(Function()
                            screen = New FirstCareV5.c提供サービス計画書_訪問看護指示書()
                            Return screen
                        End Function,
            Sub(f)
                Dim form = CType(f, FirstCareV5.f提供サービス計画書_訪問看護指示書)
                screen.m新規作成時の区分指定 = CStr(FirstCareV5.dlg提供サービス計画_訪問看護_新規作成.en指示書種類.通常_医療)
                screen.Invoke新規ボタンクリック後の処理()
                Assert.Equal("指示書（医療保険）", form.lbl区分.Text)
                Assert.True(form.rdo医療_訪問看護指示書.Checked)
            End Sub)
    End Sub

    <Fact>
    Public Sub NursingNewSheetDialog_OkWhenNoInstructionIsListedClosesWithoutALink()
        ' The user's one 指示書 points at no 基本情報, so page 4's list of sheets to link to stays empty.
        For Each rec As cAdo In New SelectAppend("T_サービス計画_提供_訪問看護指示書", fc.AdoObj_Upd)
            rec.Append()
            rec.SetString("FK_利用者", "KYNS0001")
            rec.SetInt("FK_計画基準", 9)
            rec.SetInt("PK_指示書基準", 1)
        Next
        FirstCareV5.Run.PageNo = 4
        FirstCareV5.mFirstCare_共通情報.Selected利用者Key = "KYNS0001"
        Dim dlg As New FirstCareV5.dlg提供サービス計画_訪問看護_新規作成(0)
        Try
            dlg.Show()
            Assert.Equal(0, dlg.cmb作成日1.Items.Count)
            dlg.OK_Button.PerformClick()
            Assert.Equal(DialogResult.OK, dlg.DialogResult)
            Assert.Null(dlg.p紐付け元_指示書データ)
        Finally
            dlg.Close()
            FirstCareV5.Run.PageNo = 0
            FirstCareV5.mFirstCare_共通情報.Selected利用者Key = ""
        End Try
    End Sub

End Class
