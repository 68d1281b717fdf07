''' <summary>
''' Checks whether a medical home-nursing entry can be counted on its day or days alongside the
''' month's other entries, and shows a message box and sets isCancel when it cannot. There are two
''' entry points. The balloon screen passes the new schedule with a per-day flag array. A click on
''' the provision sheet looks the entry up by 更新キー and passes its single service day. Both entry
''' points call checkCount, which keeps the other same-day medical rows and, going by the edited
''' entry's 療養費区分 or its add-on flags, hands candidate conflicts to is同日に算定不可, which reports the
''' first one.
''' </summary>
Public Class c医療_単独加算_同日算定チェック
    Public Shared Sub showMessageAt吹き出し(ByVal i月間スケジュール As List(Of c月間DB_データ), ByVal iNewData As c請求_基本, ByVal i日付List() As Boolean, ByRef isCancel As Boolean)
        ' The cast throws InvalidCastException if iNewData is not a c月間スケジュール13_訪問看護.
        ' Information-provision and terminal-care fee entries skip the check and leave isCancel
        ' unchanged.
        Dim newData = DirectCast(iNewData, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール
        If newData.is情報提供療養費orターミナルケア療養費 Then
            Exit Sub
        End If

        Dim selectedDays = New List(Of Integer)
        ' Index 0 of the flag array is skipped so that indexes equal day numbers; for example,
        ' flags set at 3 and 10 give selectedDays {3, 10}.
        For day As Integer = 1 To i日付List.Count - 1
            If i日付List(day) Then selectedDays.Add(day)
        Next
        isCancel = checkCount(i月間スケジュール, selectedDays, newData)
    End Sub
    Public Shared Sub showMessageAt提供票Clicked(ByVal is実績 As Boolean, _
                                                 ByVal i月間予定 As List(Of c月間DB_データ), _
                                                 ByVal i月間実績 As List(Of c月間DB_データ), _
                                                 ByVal iNewData As c請求_基本, ByRef isCancel As Boolean)
        ' The lookup tries the list chosen by is実績 first and then the other list, but the check on
        ' the last line still runs against the is実績 list, so the fallback only supplies the
        ' entry's medical data.
        Dim 入力中データ = If(is実績, i月間実績, i月間予定).Where(Function(item) item.更新キー = iNewData.更新キー).FirstOrDefault
        If 入力中データ Is Nothing Then
            入力中データ = If(is実績, i月間予定, i月間実績).Where(Function(item) item.更新キー = iNewData.更新キー).FirstOrDefault
        End If
        ' A missing entry, an entry without medical data, or an information or terminal-care fee
        ' entry ends the check and leaves isCancel unchanged.
        If 入力中データ Is Nothing Then Exit Sub
        If 入力中データ._医療_月間DB_データ Is Nothing Then Exit Sub
        If 入力中データ._医療_月間DB_データ.is情報提供療養費orターミナルケア療養費 Then Exit Sub


        Dim selectedDays = New List(Of Integer)
        selectedDays.Add(iNewData.サービス開始_日時.Day)
        isCancel = checkCount(If(is実績, i月間実績, i月間予定), selectedDays, 入力中データ._医療_月間DB_データ)
    End Sub
    Private Shared Function checkCount(ByVal i月間スケジュール As List(Of c月間DB_データ), ByVal selectedDays As List(Of Integer), ByVal edittingData As c医療_月間DB_データ) As Boolean
        ' Candidates are the other medical rows whose service-start day is one of the selected
        ' days. The query is lazy, so each Where below filters the month list again whenever it is
        ' enumerated.
        Dim ie = i月間スケジュール.Where(Function(row) row.更新キー <> edittingData.更新キー AndAlso row._医療_月間DB_データ IsNot Nothing AndAlso selectedDays.Contains(row.サービス開始日時.Day) _
                             ).Select(Function(row) row)
        If edittingData.更新キー IsNot Nothing Then
            ' When the edited entry has a key, rows that Isスケジュール_一致 pairs with it are also
            ' dropped, so they cannot count as conflicts.
            ie = ie.Where(Function(row) Not c医療_月間DB_データ.Isスケジュール_一致(row._医療_月間DB_データ, edittingData))
        End If
        ' A standalone add-on conflicts with any same-day row that cannot be counted on its own,
        ' and with any row of its own category; emergency and psychiatric emergency are treated as
        ' one category.
        Select Case edittingData._療養費区分
            Case c医療_月間DB_データ.en療養費区分.緊急訪問看護加算,
                 c医療_月間DB_データ.en療養費区分.精神科緊急訪問看護加算

                ' 緊急訪問看護加算の前（後）に、緊急訪問看護加算以外が入力されていない！
                If is同日に算定不可(edittingData, ie.Where(Function(row) row._医療_月間DB_データ.is単独算定可能スケジュール = False)) Then Return True
                ' 緊急訪問看護加算の同じ日に、緊急訪問看護加算が入力されていない！
                If is同日に算定不可(edittingData, ie.Where(Function(row) row._医療_月間DB_データ._療養費区分 = c医療_月間DB_データ.en療養費区分.緊急訪問看護加算 _
                                                                OrElse row._医療_月間DB_データ._療養費区分 = c医療_月間DB_データ.en療養費区分.精神科緊急訪問看護加算)) Then Return True

            Case c医療_月間DB_データ.en療養費区分.退院支援指導加算
                ' 退院支援指導加算の前（後）に、退院支援指導加算以外が入力されていない！
                If is同日に算定不可(edittingData, ie.Where(Function(row) row._医療_月間DB_データ.is単独算定可能スケジュール = False)) Then Return True
                ' 退院支援指導加算の同じ日に、退院支援指導加算が入力されていない！
                If is同日に算定不可(edittingData, ie.Where(Function(row) row._医療_月間DB_データ._療養費区分 = c医療_月間DB_データ.en療養費区分.退院支援指導加算)) Then Return True

            Case c医療_月間DB_データ.en療養費区分.管理療養費
                If is同日に算定不可(edittingData, ie.Where(Function(row) row._医療_月間DB_データ.is単独算定可能スケジュール = False)) Then Return True
                ' 訪問看護管理療養費の同じ日に、訪問看護管理療養費が入力されていない！
                If is同日に算定不可(edittingData, ie.Where(Function(row) row._医療_月間DB_データ._療養費区分 = c医療_月間DB_データ.en療養費区分.管理療養費), "訪問看護管理療養費") Then Return True

            ' Any other category is treated as a basic-fee row. Its add-on flags, and then its
            ' management-fee count, decide which same-day add-on rows or flagged rows block it.
            ' The branches run in order, so the count is only checked when neither flag is set.
            Case Else

                ' 緊急訪問看護加算も退院支援指導加算も編集中である
                If (edittingData.緊急訪問看護加算 And edittingData.退院支援指導加算) Then
                    If is同日に算定不可(edittingData, ie.Where(Function(row) row._医療_月間DB_データ._療養費区分 = c医療_月間DB_データ.en療養費区分.緊急訪問看護加算 _
                                                                            OrElse row._医療_月間DB_データ._療養費区分 = c医療_月間DB_データ.en療養費区分.精神科緊急訪問看護加算)) Then Return True

                    If is同日に算定不可(edittingData, ie.Where(Function(row) row._医療_月間DB_データ.緊急訪問看護加算), "緊急訪問看護加算") Then Return True
                    If is同日に算定不可(edittingData, ie.Where(Function(row) row._医療_月間DB_データ._療養費区分 = c医療_月間DB_データ.en療養費区分.退院支援指導加算)) Then Return True
                    If is同日に算定不可(edittingData, ie.Where(Function(row) row._医療_月間DB_データ.退院支援指導加算), "退院支援指導加算") Then Return True


                ElseIf (edittingData.緊急訪問看護加算 And Not edittingData.退院支援指導加算) Then
                    If is同日に算定不可(edittingData, ie.Where(Function(row) row._医療_月間DB_データ._療養費区分 = c医療_月間DB_データ.en療養費区分.緊急訪問看護加算 _
                                                                            OrElse row._医療_月間DB_データ._療養費区分 = c医療_月間DB_データ.en療養費区分.精神科緊急訪問看護加算)) Then Return True

                    If is同日に算定不可(edittingData, ie.Where(Function(row) row._医療_月間DB_データ.緊急訪問看護加算), "緊急訪問看護加算") Then Return True

                ElseIf (edittingData.退院支援指導加算 And Not edittingData.緊急訪問看護加算) Then
                    If is同日に算定不可(edittingData, ie.Where(Function(row) row._医療_月間DB_データ._療養費区分 = c医療_月間DB_データ.en療養費区分.退院支援指導加算)) Then Return True

                    If is同日に算定不可(edittingData, ie.Where(Function(row) row._医療_月間DB_データ.退院支援指導加算), "退院支援指導加算") Then Return True

                ElseIf (edittingData._訪問看護管理療養費_回数 > 0) Then
                    If is同日に算定不可(edittingData, ie.Where(Function(row) row._医療_月間DB_データ._療養費区分 = c医療_月間DB_データ.en療養費区分.管理療養費), "訪問看護管理療養費") Then Return True

                    If is同日に算定不可(edittingData, ie.Where(Function(row) row._医療_月間DB_データ._訪問看護管理療養費_回数 > 0), "訪問看護管理療養費") Then Return True

                Else
                    ' 基本療養費を入力しようとしているが、各々の特別加算が算定済みである
                    If is同日に算定不可(edittingData, ie.Where(Function(row) row._医療_月間DB_データ._療養費区分 = c医療_月間DB_データ.en療養費区分.緊急訪問看護加算 _
                                                               OrElse row._医療_月間DB_データ._療養費区分 = c医療_月間DB_データ.en療養費区分.精神科緊急訪問看護加算)) Then Return True
                    If is同日に算定不可(edittingData, ie.Where(Function(row) row._医療_月間DB_データ._療養費区分 = c医療_月間DB_データ.en療養費区分.退院支援指導加算)) Then Return True
                    If is同日に算定不可(edittingData, ie.Where(Function(row) row._医療_月間DB_データ._療養費区分 = c医療_月間DB_データ.en療養費区分.管理療養費), "訪問看護管理療養費") Then Return True

                End If
        End Select

        Return False
    End Function


    ''' <summary>
    ''' Reports only the first row of sameDayData, if there is one. Without optionalKasanName, the
    ''' message names the existing row's service code, or 基本療養費 if that row is not a standalone
    ''' add-on. When the two categories differ, it adds a line with the edited entry's enum name or
    ''' 基本療養費. For example, an emergency row on day 10 against an edited psychiatric-emergency entry
    ''' produces both lines.
    ''' </summary>
    Public Shared Function is同日に算定不可(ByVal edittingData As c医療_月間DB_データ, ByVal sameDayData As IEnumerable(Of c月間DB_データ), Optional ByVal optionalKasanName As String = "") As Boolean
        Dim existingData = sameDayData.FirstOrDefault
        If existingData IsNot Nothing Then
            ' 算定可能な加算はすべて除かれている
            Dim sb = New System.Text.StringBuilder
            If String.IsNullOrEmpty(optionalKasanName) Then
                sb.Append(String.Format("{0}日は「{1}」を算定済みです。", existingData.サービス開始日時.Day, If(existingData._医療_月間DB_データ.is単独算定可能加算, existingData.サービスコード名称, "基本療養費")))

                If existingData._医療_月間DB_データ._療養費区分 <> edittingData._療養費区分 Then
                    Dim the単独算定不可能加算の名称 = If(edittingData.is単独算定可能加算 _
                        , [Enum].GetName(GetType(c医療_月間DB_データ.en療養費区分), edittingData._療養費区分) _
                        , "基本療養費")

                    sb.Append(vbCrLf & String.Format("「{0}」は同日に算定できません。", the単独算定不可能加算の名称))
                End If
            Else
                sb.Append(String.Format("{0}日は「{1}」を算定済みです。" & vbCrLf & "同日に算定はできません。", existingData.サービス開始日時.Day, optionalKasanName))
            End If
            MsgBox(sb.ToString)
            Return True
        End If
        Return False
    End Function
End Class
