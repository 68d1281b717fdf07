''' <summary>
''' 訪問看護指示書 and 訪問看護記録書Ⅱ on a new database: the 指示書 form builds (its input parts are the types its
''' designer creates), and the 記録書Ⅱ head carries the 新規/保存 its screen's base wires by Tag, the page bar whole
''' and the record's body below it at a usable size.
''' </summary>
Partial Public Class DataLayerTests

    Private Sub OnNursingScreen(Of T As FirstCareV5.c提供サービス計画_訪問看護Renew_画面_基本Class)(make As Func(Of T), check As Action(Of Form))
        OnOwnDatabase(
            Sub()
                FCLib.mCashManager.ReloadCashData(True)
                FirstCareV5.Run.MinorNo = FCLib.en.タブシート_番号.提供サービス計画書_訪問看護
                If FirstCareV5.Run.利用者リストForm Is Nothing Then FirstCareV5.Run.利用者リストForm = New FirstCareV5.f利用者リスト()
                Dim screen = make()
                Dim form = screen.画面_提供_Form
                Try
                    check(form)
                Finally
                    form.Close()
                    screen.クライアントForm_Nothing()
                    FirstCareV5.Run.クライアントForm = Nothing
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub NursingInstruction_OpensOnANewDatabase()
        OnNursingScreen(Function() New FirstCareV5.c提供サービス計画書_訪問看護指示書(),
            Sub(f) Assert.Contains(CType(f, FirstCareV5.f提供サービス計画書_訪問看護指示書).btn通常指示書, f.Controls.Find("btn通常指示書", True)))
    End Sub

    <Fact>
    Public Sub NursingRecordTwo_HeadHasNewAndSaveAndTheBodyBelowThePageBar()
        OnNursingScreen(Function() New FirstCareV5.c提供サービス計画書_訪問看護記録書Ⅱ(),
            Sub(f)
                Dim form = CType(f, FirstCareV5.f提供サービス計画書_訪問看護記録書Ⅱ)
                Dim tags = form.Controls.OfType(Of Button)().Select(Function(b) CStr(b.Tag)).ToList()
                Assert.Contains("新規", tags)
                Assert.Contains("保存", tags)
                Dim bar = form.My提供サービス計画書ページ切り替え_訪問看護1
                Assert.True(bar.Width >= bar.Controls(0).Width)
                Assert.True(form.My訪問看護記録書Ⅱ_提供S計画.Top >= bar.Bottom AndAlso form.My訪問看護記録書Ⅱ_提供S計画.Height > 400)
            End Sub)
    End Sub

    <Fact>
    Public Sub MedicineTable_SplitsARecordWhenTheTableStartsOnTheNextPage()
        ' As the 指示書's medicine table: 5 lines left push the table to the next page of 10 (6 below its header), where a
        ' 4-line record fits and the 5-line one after it keeps 2 lines and carries 3 over.
        Dim rec As Func(Of Integer, FirstCareV5.m印刷処理.c複数行) =
            Function(n)
                Dim c As New FirstCareV5.m印刷処理.c複数行
                ReDim c.見出し(n) : ReDim c.本文(n)
                For i As Integer = 1 To n : c.見出し(i) = "見" & i : c.本文(i) = "本" & i : Next
                Return c
            End Function
        Dim table As New List(Of FirstCareV5.m印刷処理.c複数行) From {rec(4), rec(5)}
        Dim pages = FirstCareV5.m印刷処理.f_Make看護計画書_薬剤などXXリスト_改ページ対応(
            New List(Of List(Of FirstCareV5.m印刷処理.c複数行)) From {table}, 1, 5, 10, 1)
        Assert.Null(pages(0))
        Assert.Equal(2, pages(1)(1).行数)
        Assert.Equal({"本3", "本4", "本5"}, pages(2)(0).本文.Skip(1))
    End Sub

    <Fact>
    Public Sub NursingRecordTwoVitals_NewRecordAfterARowWasRemovedGetsAKeyOfItsOwn()
        ' Two records Ⅱ of a user save their vitals, a vitals row is removed from the table (as a CSV re-import or the
        ' maintenance screen does), and a third record Ⅱ saves its vitals: its key must not be the second one's.
        Dim save = Function(pulse As String) As String
                       Dim d As New FirstCareV5.cデータ_バイタル With {.FK_利用者 = "VK_U1", .脈拍 = pulse, .記録日時 = #4/1/2024 10:00:00 AM#}
                       FirstCareV5.cデータ_バイタル.Saveデータ_SpeciFyTBL(FCLib.fc.AdoObj_Upd, New List(Of FirstCareV5.cデータ_バイタル) From {d}, "T_日常業務_バイタル")
                       Return d.訪問看護記録書Ⅱキー
                   End Function
        Dim first As String = save("70")
        Dim second As String = save("72")
        FCLib.fc.AdoObj_Upd.ExecCmd("Delete From [T_日常業務_バイタル] Where [訪問看護記録書Ⅱキー] = '" & first & "'")
        Assert.NotEqual(second, save("80"))
    End Sub

    <Fact>
    Public Sub NursingRecordTwoVitals_ReadBackByTheRecordsKeyForItsPrint()
        ' The record Ⅱ print reads its vitals (_MyVital) by the key the record keeps in FK_バイタル.
        Dim d As New FirstCareV5.cデータ_バイタル With {.FK_利用者 = "VK_U2", .脈拍 = "66", .記録日時 = #4/2/2024 10:00:00 AM#}
        FirstCareV5.cデータ_バイタル.Saveデータ_SpeciFyTBL(FCLib.fc.AdoObj_Upd, New List(Of FirstCareV5.cデータ_バイタル) From {d}, "T_日常業務_バイタル")
        Assert.Equal("66", FirstCareV5.cデータ_バイタル.f_Load1Data(d.訪問看護記録書Ⅱキー).脈拍)
    End Sub

    ''' <summary>The 指示書 screen's print, its dialog ticking the 指示書 and also the 計画書.</summary>
    Private Class InstructionAndPlanPrint
        Inherits FirstCareV5.c提供サービス計画書_印刷_訪問看護_指示書以降_指示書
        Public Sub New(target As FirstCareV5.cデータ_提供サービス計画書_訪問看護指示書)
            MyBase.New(Nothing, target.FK_利用者, {}, 0, target, target.指示書番号, "訪問看護指示書", {target})
        End Sub
        Public Sub Print(pages As List(Of List(Of FirstCareV5.c印刷_Cell)))
            Is印刷対象_訪問看護指示書 = True
            Is印刷対象_訪問看護計画書 = True
            doPrint各計画書毎の印刷(pages)
        End Sub
    End Class

    <Fact>
    Public Sub NursingInstructionPrint_WithThePlanTickedPrintsThePlanOfThatInstruction()
        OnOwnDatabase(
            Sub()
                For Each rec As FCLib.cAdo In New FCLib.SelectAppend("T_サービス計画_提供_訪問看護指示書", FCLib.fc.AdoObj_Upd)
                    rec.Append()
                    rec.SetString("FK_利用者", "KYNP0001")
                    rec.SetInt("FK_計画基準", 9)
                    rec.SetInt("PK_指示書基準", 1)
                    rec.SetInt("指示書番号", 1)
                Next
                For Each rec As FCLib.cAdo In New FCLib.SelectAppend("T_サービス計画_提供_訪問看護計画書", FCLib.fc.AdoObj_Upd)
                    rec.Append()
                    rec.SetString("FK_利用者", "KYNP0001")
                    rec.SetInt("FK_指示書基準", 1)
                    rec.SetInt("計画書番号Renew", 1)
                Next
                Dim instruction = FirstCareV5.cデータ_基本.MakeList(Of FirstCareV5.cデータ_提供サービス計画書_訪問看護指示書)(
                    "T_サービス計画_提供_訪問看護指示書", "[PK_指示書基準] = 1", "", "", Nothing).Single()
                ' As the print's preview holds them: the 計画書's pages go to m印刷処理's list.
                Dim pages As New List(Of List(Of FirstCareV5.c印刷_Cell))
                FirstCareV5.m印刷処理.PrintDataListOfList = pages
                Try
                    Call New InstructionAndPlanPrint(instruction).Print(pages)
                    ' The 指示書's page, then the 計画書's.
                    Assert.Equal(2, pages.Count)
                Finally
                    FirstCareV5.m印刷処理.PrintDataListOfList = Nothing
                End Try
            End Sub)
    End Sub

End Class
