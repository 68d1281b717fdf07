Imports System.Reflection
Imports System.Runtime.Serialization
Imports FCLib
Imports FirstCareV5

''' <summary>
''' 予定管理/実績管理 lists and charts (issue 36): the batch 利用／提供票 dialog's 次へ reaches the list's print,
''' and a 推移グラフ row carries the columns its painter reads.
''' </summary>
Public Class MonthListsTests

    Private Const Any As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance
    Private Shared ReadOnly Schema As String = New Global.System.Resources.ResourceManager("FirstCareV5.Resources", Reflection.Assembly.Load("FirstCareV7")).GetString("CreateTable_SQL_V6_居宅版")

    Shared Sub New()
        PropRes.SQL_DbName = "TEST_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
        fc._AdoObj_CloseAll()
        Assert.True(mAdo.MSEE_CreateDataBase(PropRes.SQL_DbName, False))
        mSchema.UpdateSqlSchema(Schema, Nothing, Nothing)
    End Sub

    <Fact>
    Public Sub The_batch_voucher_dialogs_next_leads_to_the_lists_print()
        ' 予定管理 一覧 is the screen behind the dialog (Run keeps it while the dialog is up); its print starts
        ' by renewing the print pages, then goes on to the screen's form, which this bare screen lacks.
        Dim list As Object = FormatterServices.GetUninitializedObject(GetType(c予定管理_一覧))
        Dim dialog As New c印刷ダイアログ_一括_提供票や別表など()
        dialog.モーダルダイアログから起動 = True
        Dim pages As New List(Of List(Of c印刷_Cell))
        m印刷処理.PrintDataListOfList = pages
        Run.SaveクライアントClass = DirectCast(list, c画面_基本)
        Try
            ' 次へ(プレビュー)
            GetType(c印刷ダイアログ_一括_提供票や別表など).GetMethod("クライアントForm_プレビューボタンClick", Any).Invoke(dialog, {Nothing, EventArgs.Empty})
        Catch ex As TargetInvocationException
        Finally
            Run.クライアントClass = Nothing : Run.SaveクライアントClass = Nothing : Run.クライアントForm = Nothing : Run.SaveクライアントForm = Nothing
        End Try
        Assert.NotSame(pages, m印刷処理.PrintDataListOfList)
    End Sub

    <Fact>
    Public Sub A_transition_row_carries_the_columns_its_painter_reads()
        ' 実績管理 推移グラフ with one office's 訪問介護 units, laid out as InvokeData2Screen lays its rows.
        Dim t As Type = GetType(c実績管理_利用者_推移グラフ)
        Dim screen As Object = FormatterServices.GetUninitializedObject(t)
        Dim form As New f実績管理_利用者_折れ線グラフ
        t.GetProperty("クライアントForm", Any).SetValue(screen, form)
        t.GetField("m月別_見出し年月_リスト", Any).SetValue(screen, Enumerable.Range(0, 12).Select(Function(i) New Label).ToList())
        t.GetField("m月別_要介護度_リスト", Any).SetValue(screen, Enumerable.Range(0, 12).Select(Function(i) New Label).ToList())
        Dim colours As New _SS(Of Panel)(True)
        colours.AddItem("11") = form.pnl訪問介護
        t.GetField("mサービス種類色_リスト", Any).SetValue(screen, colours)
        Dim dataType As Type = t.GetNestedType("c集計リスト_Data", BindingFlags.NonPublic)
        Dim row As Object = Activator.CreateInstance(dataType, True)
        dataType.GetField("サービス種類").SetValue(row, "11")
        dataType.GetField("FK_事業所").SetValue(row, "1310100011_0")
        dataType.GetField("事業所名称").SetValue(row, "みどりケア")
        dataType.GetField("月別_単位数").SetValue(row, New Integer() {0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 0, 900})
        Dim rows As IList = DirectCast(Activator.CreateInstance(GetType(List(Of )).MakeGenericType(dataType)), IList)
        rows.Add(row)
        t.GetField("事業所別集計_リスト", Any).SetValue(screen, rows)
        t.GetMethod("initCombo", Any).Invoke(screen, Nothing)
        DirectCast(screen, c画面_基本).InvokeData2Screen()

        Dim painter As MethodInfo = t.GetMethod("クライアントForm_My一覧リスト_MyPainting", Any)
        Assert.Equal(1, form.My一覧SelectList1.List.Count)
        Using bmp As New Bitmap(1000, 20), g As Graphics = Graphics.FromImage(bmp)
            Dim sender As New MyButton With {.Width = 1000, .Height = 20}
            painter.Invoke(screen, {sender, g, CType(0, en.ボタン_表示状態), CType(form.My一覧SelectList1.List(0), cComboData), False, Nothing})
        End Using
    End Sub
End Class
