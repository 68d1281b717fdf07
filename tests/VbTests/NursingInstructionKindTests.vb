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

End Class
