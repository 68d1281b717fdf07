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
End Class
