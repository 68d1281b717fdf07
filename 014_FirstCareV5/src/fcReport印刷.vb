' Shared report-printing helpers. One builds a BelriTix layout, either bare or with the normal
' header and footer. Another collects page offsets and the copy count into a BelriTix settings
' object. The ActiveReports helpers draw a line on the root report's current page, read a field
' value and clone a control through reflection. Get印刷設定 consumes PropRes.DlgPrintBusu, resetting
' it to 0 whenever it reads the copy count, so one chosen count applies to one report.
Imports FCLib

Module fcReport印刷
    Public Enum fc_レイアウトパターン
        なし
        ノーマル_作成者なし
    End Enum

    Public Function fcレポートレイアウト作成(帳票名 As String, レイアウトパターン As fc_レイアウトパターン) As BelriTix.レポート_base.レポート_Baseレイアウト
        Dim reportLayout = New BelriTix.レポート_base.レポート_Baseレイアウト
        With reportLayout
            ' Only the two listed patterns are handled; any other value returns the layout with
            ' its defaults.
            Select Case レイアウトパターン
                Case fc_レイアウトパターン.なし
                    .ヘッダーレイアウト = BelriTix.レポート_base.レポート_Baseレイアウト.em_ヘッダーレイアウト.なし
                    .フッターレイアウト = BelriTix.レポート_base.レポート_Baseレイアウト.em_フッターレイアウト.なし
                Case fc_レイアウトパターン.ノーマル_作成者なし
                    .ヘッダーレイアウト = BelriTix.レポート_base.レポート_Baseレイアウト.em_ヘッダーレイアウト.通常
                    .フッターレイアウト = BelriTix.レポート_base.レポート_Baseレイアウト.em_フッターレイアウト.通常

                    ' The normal pattern puts the form title in the header centre and the office
                    ' name in the footer left. The header right shows today's date in Japanese era
                    ' format plus the weekday in brackets.
                    .Txtヘッダ中央.Text = 帳票名
                    .Txtフッタ左.Text = mCashManager.Get自社情報().事業所名称
                    .Txtヘッダ右下.Text = "印刷日：" & FCLib.fc.d日付関係.和暦YMD(Now, False) & " " & FCLib.fc.d日付関係.曜日_カッコつき1文字(Now)
                    .Lineヘッダ.Visible = True
                    .Lineフッタ.Visible = True
            End Select
        End With
        Return reportLayout
    End Function
    Public Function Get印刷設定(Optional 印字位置 As Boolean = True, Optional 部数 As Boolean = True) As BelriTix.c印刷関連_定義
        Dim 印刷設定 = New BelriTix.c印刷関連_定義
        ' Copies the left and top offsets for A3 and A4, portrait and landscape, from the cached
        ' initial settings, each passed through Null2Int.
        If 印字位置 Then
            印刷設定.印刷_A3たて_左位置 = FCLib.mAdo.Null2Int(mCashManager.m初期値情報.印刷_A3たて_左位置)
            印刷設定.印刷_A3たて_上位置 = FCLib.mAdo.Null2Int(mCashManager.m初期値情報.印刷_A3たて_上位置)
            印刷設定.印刷_A3よこ_左位置 = FCLib.mAdo.Null2Int(mCashManager.m初期値情報.印刷_A3よこ_左位置)
            印刷設定.印刷_A3よこ_上位置 = FCLib.mAdo.Null2Int(mCashManager.m初期値情報.印刷_A3よこ_上位置)
            印刷設定.印刷_A4たて_左位置 = FCLib.mAdo.Null2Int(mCashManager.m初期値情報.印刷_A4たて_左位置)
            印刷設定.印刷_A4たて_上位置 = FCLib.mAdo.Null2Int(mCashManager.m初期値情報.印刷_A4たて_上位置)
            印刷設定.印刷_A4よこ_左位置 = FCLib.mAdo.Null2Int(mCashManager.m初期値情報.印刷_A4よこ_左位置)
            印刷設定.印刷_A4よこ_上位置 = FCLib.mAdo.Null2Int(mCashManager.m初期値情報.印刷_A4よこ_上位置)
        End If
        ' The copy count is read once and then cleared, so a later print does not reuse it by
        ' accident.
        If 部数 Then
            印刷設定.印刷_部数 = FCLib.mAdo.Null2Int(PropRes.DlgPrintBusu)
            PropRes.DlgPrintBusu = 0
        End If

        印刷設定.印刷_Is体験版 = fc_.Is体験版モード

        Return 印刷設定
    End Function


    Public Sub DrawSectionTopLine(report As GrapeCity.ActiveReports.SectionReport, section As GrapeCity.ActiveReports.SectionReportModel.Section, relativeLeft As Single, relativeRight As Single, color As Color, style As GrapeCity.ActiveReports.Document.Section.PenStyles, weight As Short)
        ' The line goes on the root report's current page at the section's current position plus
        ' the relative offsets. For X 1.0, relativeLeft 0.5 and relativeRight 3, it runs from 1.5
        ' to 4.0 at the section's Y.
        Dim rootReport As GrapeCity.ActiveReports.SectionReport = GetRootReport(report)
        Try
            Dim page As GrapeCity.ActiveReports.Document.Section.Page = rootReport.CurrentPage
            page.ForeColor = color
            page.PenStyle = style
            page.PenWidth = weight
            Dim strat As Single = section.CurrentLocation.X + relativeLeft
            Dim right As Single = section.CurrentLocation.X + relativeRight
            Dim top As Single = section.CurrentLocation.Y
            page.DrawLine(strat, top, right, top)
        Catch ex As System.Exception
            PropLog.WriteTextLog(ex.ToString)
        End Try
    End Sub
    Public Function GetRootReport(report As GrapeCity.ActiveReports.SectionReport) As GrapeCity.ActiveReports.SectionReport
        Dim rootReport As GrapeCity.ActiveReports.SectionReport = report
        ' Walks ParentReport upward until a report with no parent is reached; a top-level report
        ' returns itself.
        While rootReport.ParentReport IsNot Nothing
            rootReport = rootReport.ParentReport
        End While
        Return rootReport
    End Function
    ''' <summary>
    ''' A missing field gives Nothing, the default of T; otherwise the field's value is converted to
    ''' T on return.
    ''' </summary>
    Public Function GetFieldValue(Of T)(report As GrapeCity.ActiveReports.SectionReport, propertyName As String) As T
        Dim field = report.Fields.Item(propertyName)
        If field Is Nothing Then
            Return Nothing
        Else
            Return field.Value
        End If
    End Function
    ''' <summary>
    ''' A Nothing source returns a fresh control, skipping the new name and location. Otherwise
    ''' every public readable and writable instance property of T except Name is copied over. Name
    ''' and Location are then set to the new values.
    ''' </summary>
    Public Function CopyControl(Of T As {New, GrapeCity.ActiveReports.SectionReportModel.ARControl})(ctlFrom As T, newName As String, newLocation As PointF) As T
        Dim ctlTo As T = New T
        If ctlFrom Is Nothing Then Return ctlTo
        '全てのプロパティ
        For Each pi As System.Reflection.PropertyInfo In GetType(T).GetProperties(System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)
            '読み取りと書き込みができるプロパティのみコピーする
            If pi.CanRead AndAlso pi.CanWrite AndAlso pi.Name <> "Name" Then
                Dim val = pi.GetValue(ctlFrom, Nothing)
                pi.SetValue(ctlTo, val, Nothing)
            End If
        Next
        ctlTo.Name = newName
        ctlTo.Location = newLocation
        Return ctlTo
    End Function

End Module
