''' <summary>
''' 014's service balloons: holding the pointer on the office name runs c吹き出し_画面_共通.Showツールチップ, which adds
''' the offsets of the label's containers two levels up (three for 福祉用具 17/67) before it shows the tooltip; on
''' DataLayerTests' database (the forms' calendars read the holiday cache).
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub BalloonLayout_EveryBalloonShowsTheOfficeNameTooltipOnItsForm()
        Dim common = GetType(FirstCareV5.c吹き出し_画面_共通), flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance
        Dim show = common.GetMethod("Showツールチップ", flags)
        Dim failed As New List(Of String), count As Integer
        For Each t In common.Assembly.GetTypes().Where(Function(x) Not x.IsAbstract AndAlso x.IsSubclassOf(common))
            ' The balloon as its constructor leaves it for this purpose: its own designer form behind 画面_lbl事業所名称.
            Dim balloon = Runtime.Serialization.FormatterServices.GetUninitializedObject(t)
            Dim f = flags Or Reflection.BindingFlags.DeclaredOnly, owner = t, p As Reflection.PropertyInfo, fi As Reflection.FieldInfo
            Do
                p = owner.GetProperty("クライアントForm", f) : fi = owner.GetField("クライアントForm", f) : owner = owner.BaseType
            Loop While p Is Nothing AndAlso fi Is Nothing
            Dim form = Activator.CreateInstance(If(p IsNot Nothing, p.PropertyType, fi.FieldType))
            If p IsNot Nothing Then p.SetValue(balloon, form) Else fi.SetValue(balloon, form)
            count += 1
            Try
                show.Invoke(balloon, {5, 5, "事業所リストからお選びください"})
                ' The containers it read lie on the form: the tooltip lands beside the label, not off by the form's place.
                Dim c = CType(common.GetProperty("画面_lbl事業所名称").GetValue(balloon), Windows.Forms.Control)
                For i = 1 To If(TypeOf balloon Is FirstCareV5.c吹き出し_月間_17_福祉用具 OrElse TypeOf balloon Is FirstCareV5.c吹き出し_月間_67_予防福祉用具, 3, 2)
                    c = c.Parent
                Next
                If TypeOf c Is Windows.Forms.Form Then failed.Add(t.Name & ": the form's own place read")
            Catch ex As Reflection.TargetInvocationException
                failed.Add(t.Name & ": " & ex.InnerException.Message)
            End Try
            CType(form, IDisposable).Dispose()
        Next
        Assert.True(count > 60, count.ToString())
        Assert.Empty(failed)
    End Sub

    <Fact>
    Public Sub StayBalloons_AnOfficeWithoutTheHomeReturnAddOnSelectsNone()
        ' 22 短期老健 and 25 予防短期老健 with Ⅰ chosen, then an office whose 在宅復帰・在宅療養支援機能加算 is 1.なし.
        Dim office As New FirstCareV5.cCashJigyosyo With {.詳細_短期老健_在宅復帰_中黒_在宅療養支援機能加算 = "1.なし",
                                                           .詳細_介護予防短期老健_在宅復帰_中黒_在宅療養支援機能加算 = "1.なし"}
        For Each t In {GetType(FirstCareV5.cNew吹き出し_月間_22_短期老健), GetType(FirstCareV5.cNew吹き出し_月間_25_予防短期老健)}
            Dim balloon = Runtime.Serialization.FormatterServices.GetUninitializedObject(t)
            Dim p = t.GetProperty("クライアントForm")
            Using form = CType(Activator.CreateInstance(p.PropertyType), Windows.Forms.Form)
                p.SetValue(balloon, form)
                Dim radio = Function(name As String) CType(form.Controls.Find(name, True)(0), Windows.Forms.RadioButton)
                radio("rb在宅復帰在宅療養支援機能加算_Ⅰ").Checked = True
                t.GetMethod("クライアントForm_事業所選択後のデフォルト値を設定").Invoke(balloon, {office})
                Assert.True(radio("rb在宅復帰在宅療養支援機能加算_なし").Checked, t.Name)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub RoomChargeLists_RaiseRowChangedOncePerQuantityEdit()
        Dim load = GetType(Windows.Forms.UserControl).GetMethod("OnLoad", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Using list As New FirstCareV5.My部屋吹き出し_付帯サービス一覧リスト_201910
            load.Invoke(list, {EventArgs.Empty})
            list.Items = New List(Of FirstCareV5.My部屋吹き出し_付帯サービス一覧リスト_201910.c一行データ) From {New FirstCareV5.My部屋吹き出し_付帯サービス一覧リスト_201910.c一行データ With {.Code = "H101"}}
            Dim changed As Integer
            AddHandler list._ev行Changed, Sub() changed += 1
            list.TextBox1.Text = "2"
            Assert.Equal(1, changed)
            Assert.Equal(2, list.Items(0).個数)
        End Using
        Using list As New FirstCareV5.My部屋吹き出し_付帯サービス一覧リスト
            load.Invoke(list, {EventArgs.Empty})
            list.Items = New List(Of FirstCareV5.My部屋吹き出し_付帯サービス一覧リスト.c一行データ) From {New FirstCareV5.My部屋吹き出し_付帯サービス一覧リスト.c一行データ With {.Code = "H101"}}
            Dim changed As Integer
            AddHandler list._ev行Changed, Sub() changed += 1
            list.TextBox1.Text = "2"
            Assert.Equal(1, changed)
            Assert.Equal(2, list.Items(0).個数)
        End Using
    End Sub

    <Fact>
    Public Sub InitialAllowanceBalloons_FromTheSheetHeaderKeepTheFirstRunOnly()
        ' 初期加算 of 68, 69, 73, 77 and 79 opened from the provision-sheet header with days 5, 7 and 8 marked:
        ' the first run is day 5 alone, so day 8 (the end of the later run) is not kept.
        Dim days(31) As Boolean
        days(5) = True : days(7) = True : days(8) = True
        Dim failed As New List(Of String)
        For Each pair In {({GetType(FirstCareV5.c吹き出し_月間_68_小規模多機能_短期利用), GetType(FirstCareV5.c介護保険_68小規模多機能_短期利用)}),
                          ({GetType(FirstCareV5.c吹き出し_月間_69_予防小規模多機能_短期利用), GetType(FirstCareV5.c介護保険_69予防小規模多機能_短期利用)}),
                          ({GetType(FirstCareV5.c吹き出し_月間_73_小規模多機能), GetType(FirstCareV5.c介護保険_73小規模多機能)}),
                          ({GetType(FirstCareV5.c吹き出し_月間_77_看護小規模多機能), GetType(FirstCareV5.c介護保険_77複合型サービス)}),
                          ({GetType(FirstCareV5.c吹き出し_月間_79_看護小規模多機能_短期利用), GetType(FirstCareV5.c介護保険_79看護小規模多機能_短期利用)})}
            Dim care = CType(Activator.CreateInstance(pair(1)), FirstCareV5.c介護保険_73_75_77_共通)
            care.dbサービス種類 = pair(1).Name.Substring(6, 2)
            care.dbサービス種別 = FCLib.en.enumToString(FCLib.en.小規模多機能サービス種別.初期加算, True)
            Dim balloon = Activator.CreateInstance(pair(0), {care, New FirstCareV5.c請求_利用者情報(FCLib.en.請求計算方式.利用提供票別表_方式), days})
            Dim kept = CType(pair(0).GetField("m提供票日付リスト", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(balloon), Boolean())
            FirstCareV5.Run.クライアントForm.Dispose()
            FirstCareV5.Run.クライアントForm = FirstCareV5.Run.SaveクライアントForm
            If Not {5}.SequenceEqual(Enumerable.Range(1, 31).Where(Function(d) kept(d))) Then failed.Add(pair(0).Name)
        Next
        Assert.Empty(failed)
    End Sub
End Class
