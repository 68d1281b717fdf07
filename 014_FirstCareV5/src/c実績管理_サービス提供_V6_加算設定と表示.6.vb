' Builds the add-on (加算) setting columns of a list screen and the counts shown under them,
' changing behaviour with Run.PageNo. f_get加減算_項目List picks the item group for a service type out
' of m加減算_項目List. 列設定 maps up to nine of those items, starting at mカラム開始Index, onto the header
' labels, bulk buttons and combo buttons. s_show件数_合計_列ごと reads each item's property by reflection
' from the displayed rows and totals them. s_invokeスケジュールTo画面表示 rebuilds the data list and reloads
' the grid before recounting, so the totals match the freshly loaded rows.
Imports FCLib
Partial Public Class c実績管理_サービス提供_V6_加算設定と表示
    Inherits c一覧表示_基本クラス
    ''' <summary>
    ''' Tooltip text that 列設定 puts on the header label and bulk button of short-term intensive
    ''' (短期集中, non-認知症) columns on the 再集計処理 and 利用者別設定 pages.
    ''' </summary>
    Private mConst起算日_メッセージ As String


    ''' <summary>
    ''' Count labels under each column; they are indexed in step with m見出しLabel and m一括Button, so
    ''' all three arrays must be at least as long as m見出しLabel.
    ''' </summary>
    Private m列件数Label() As Windows.Forms.Label

    ''' <summary>
    ''' Jagged array of item groups; the service type fields of each group's first element identify
    ''' which service type the group belongs to.
    ''' </summary>
    Private m加減算_項目List()() As c加減算_項目

    ''' <summary>
    ''' Returns the first group whose first item matches the service type directly, through its
    ''' preventive (予防) type, or through the comprehensive (総合事業) set, checking both the normal and
    ''' the _For78 mappings. Returns Nothing when no group matches.
    ''' </summary>
    Private Function f_get加減算_項目List(iサービス種類 As Integer) As c加減算_項目()
        For i As Integer = 0 To UBound(m加減算_項目List) Step 1
            If iサービス種類 = m加減算_項目List(i)(0).サービス種類_居宅 OrElse c請求_基本.Get居宅To予防_サービス種類(iサービス種類) = CStr(m加減算_項目List(i)(0).サービス種類_予防) OrElse c請求_基本.Get居宅Or予防To総合支援_サービス種類すべて(iサービス種類.ToString).Contains(m加減算_項目List(i)(0).サービス種類_総合事業) OrElse
               c請求_基本.Get居宅To予防_サービス種類_For78(iサービス種類) = CStr(m加減算_項目List(i)(0).サービス種類_予防) OrElse c請求_基本.Get居宅Or予防To総合支援_サービス種類すべて_For78(iサービス種類.ToString).Contains(m加減算_項目List(i)(0).サービス種類_総合事業) Then
            Else
                Continue For
            End If
            Dim c As c加減算_項目() = m加減算_項目List(i)

            ' For service type 11 the 機能向上 choices depend on the target month, e.g. 201809 gives
            ' "1.なし","2.Ⅱ（該当）","3.Ⅰ" and 201810 gives "1.なし","3.加算Ⅰ","2.加算Ⅱ". The item object is
            ' changed in place, so the stored group keeps the list set by the latest call.
            If c(0).サービス種類_居宅 = 11 Then
                For Each it As c加減算_項目 In c
                    If it.見出し名 = "機能向上" Then
                        If Me._p対象年月 < 201810 Then
                            it.選択値List = New String() {"1.なし", "2.Ⅱ（該当）", "3.Ⅰ"}
                        Else
                            it.選択値List = New String() {"1.なし", "3.加算Ⅰ", "2.加算Ⅱ"}
                        End If
                        Exit For
                    End If
                Next
            End If

            ' Outside the 月間利用者別 page the stored array itself is returned, so callers share it
            ' with m加減算_項目List.
            If Run.PageNo = enPageNo.月間利用者別 Then
            Else
                Return c
            End If

            ' On 月間利用者別 the group is copied into a new list, so the extra items below are appended
            ' without growing the stored group. They are created afresh on every call.
            Dim l As New List(Of c加減算_項目)(c)

            If c(0).サービス種類_居宅 = 13 Then
                l.Add(New c加減算_項目(13,
                                      "緊急時訪問",
                                      "緊急時" & vbCrLf & "訪問",
                                      en加減算_項目タイプ.当月のみ,
                                      "対象_加減算_13看護_月1回_緊急時訪問加算",
                                      New String() {"1.なし", "2.あり"},
                                      63, ""))
                l.Add(New c加減算_項目(13,
                                      "特別管理",
                                      "",
                                      en加減算_項目タイプ.当月のみ,
                                      "対象_加減算_13看護_月1回_特別管理加算ⅠまたはⅡ",
                                      New String() {"1.なし", "2.あり"},
                                      63, ""))
                l.Add(New c加減算_項目(13,
                                      "初回加算",
                                      "",
                                      en加減算_項目タイプ.当月のみ,
                                      "対象_13_初回加算",
                                      New String() {"1.なし", "2.あり"},
                                      63, ""))
                l.Add(New c加減算_項目(13,
                                      "共同指導",
                                      "",
                                      en加減算_項目タイプ.一月,
                                      "対象_加減算_13看護_月1回_退院時共同指導加算",
                                      New String() {"1.なし", "2.あり"},
                                      63, ""))
                l.Add(New c加減算_項目(13,
                                      "連携加算",
                                      "",
                                      en加減算_項目タイプ.当月のみ,
                                      "対象_13_看護・介護職人連携強化加算",
                                      New String() {"1.なし", "2.あり"},
                                      63, ""))
            ElseIf c(0).サービス種類_居宅 = 11 Then
                l.Add(New c加減算_項目(11,
                                      "初回加算",
                                      "",
                                      en加減算_項目タイプ.当月のみ,
                                      "対象_11_初回加算",
                                      New String() {"1.なし", "2.あり"},
                                      61, ""))
            ElseIf c(0).サービス種類_居宅 = 15 Then
                ' ADL維持Ⅰ and ADL維持Ⅱ read the same property; the count in s_show件数_合計_列ごと tells
                ' them apart by value, 2 for Ⅰ and 3 for Ⅱ.
                l.Add(New c加減算_項目(15,
                                     "ADL維持Ⅰ",
                                     "ADL維持Ⅰ",
                                     en加減算_項目タイプ.当月のみ,
                                     "対象_15_ADL維持等加算",
                                     New String() {"1.なし", "2.あり"},
                                     0, ""))
                l.Add(New c加減算_項目(15,
                                     "ADL維持Ⅱ",
                                     "ADL維持Ⅱ",
                                     en加減算_項目タイプ.当月のみ,
                                     "対象_15_ADL維持等加算",
                                     New String() {"1.なし", "2.あり"},
                                     0, ""))
                ' The ADL value column has one empty choice; 列設定 hides its count label because it
                ' holds a value, not an on/off setting.
                l.Add(New c加減算_項目(15,
                                     "ADL値",
                                     "(ADL値)",
                                     en加減算_項目タイプ.当月のみ,
                                     "対象_XX_ADL値",
                                     New String() {""},
                                     0, ""))
            ElseIf c(0).サービス種類_居宅 = 78 Then
                l.Add(New c加減算_項目(78,
                                      "ADL維持Ⅰ",
                                      "ADL維持Ⅰ",
                                      en加減算_項目タイプ.当月のみ,
                                      "対象_78_ADL維持等加算",
                                      New String() {"1.なし", "2.あり"},
                                      0, ""))
                l.Add(New c加減算_項目(78,
                                      "ADL維持Ⅱ",
                                      "ADL維持Ⅱ",
                                      en加減算_項目タイプ.当月のみ,
                                      "対象_78_ADL維持等加算",
                                      New String() {"1.なし", "2.あり"},
                                      0, ""))
                l.Add(New c加減算_項目(78,
                                      "ADL値",
                                      "（ADL値）",
                                      en加減算_項目タイプ.当月のみ,
                                      "対象_XX_ADL値",
                                      New String() {""},
                                      0, ""))

            End If
            Return l.ToArray
        Next
        ' Reached only when no group matches the service type.
        Return Nothing
    End Function
    ''' <summary>
    ''' The authentication checks take precedence over the service type button, 77 first, then 73.
    ''' </summary>
    Private Function f_get選択中_サービス種類() As Integer
        If fc_.Is複合型サービス版_認証済み Then
            Return 77
        ElseIf fc.Is小規模多機能版_認証済み Then
            Return 73
        Else
            Return CType(Me.クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類,
                            Integer)
        End If
    End Function

    ''' <summary>
    ''' Order matters: the data list must be rebuilt and the grid reloaded before the counts are
    ''' read from 表示データリスト. The update flag is cleared last, once the screen shows stored data.
    ''' </summary>
    Private Sub s_invokeスケジュールTo画面表示()
        Make初期データリスト(Nothing)

        refresh一覧()
        s_show件数_合計_列ごと()
        IsUpdate = False

    End Sub
    ''' <summary>
    ''' Blanks every header, hides every count label and bulk button, then rebuilds the columns for
    ''' the given service type. A type of 0 leaves all columns empty and skips the combo button
    ''' reset.
    ''' </summary>
    Private Sub s_show見出し_サービス種類別(int選択中_サービス種類 As Integer)
        Dim for見出し As New cFor(Of Windows.Forms.Label)(m見出しLabel, cFor(Of Windows.Forms.Label).en処理順.先頭から)
        For Each lbl As Windows.Forms.Label In for見出し
            lbl.Text = ""
            m列件数Label(for見出し._pInt処理中Index).Visible = False
            m列件数Label(for見出し._pInt処理中Index).Text = ""
            m一括Button(for見出し._pInt処理中Index).Visible = False
        Next
        If int選択中_サービス種類 = 0 Then
            Exit Sub
        End If

        クライアントForm.My一覧SelectList_加減算設定_MyComboButton1._ClearAll()
        クライアントForm.My一覧SelectList_加減算設定_MyComboButton1._ShowAllButton(False)

        列設定(int選択中_サービス種類)

    End Sub

    ''' <summary>
    ''' Only items whose index is between mカラム開始Index and mカラム開始Index + 8 are shown, at column index
    ''' minus mカラム開始Index. For example, with a start of 9, items 9 to 17 fill columns 0 to 8 and the
    ''' rest are skipped.
    ''' </summary>
    Private Sub 列設定(int選択中_サービス種類 As Integer)
        Dim for項目 As New cFor(Of c加減算_項目)(f_get加減算_項目List(int選択中_サービス種類), cFor(Of c加減算_項目).en処理順.先頭から)
        For Each itm As c加減算_項目 In for項目
            If for項目._pInt処理中Index < mカラム開始Index Then
                Continue For
            ElseIf for項目._pInt処理中Index > mカラム開始Index + (9 - 1) Then
                Exit For
            End If
            m見出しLabel(for項目._pInt処理中Index - mカラム開始Index).Text = itm.列タイトル

            Dim s起算日 As String = ""
            ' The start-date tooltip applies only on the 再集計処理 and 利用者別設定 pages; on other pages
            ' s起算日 stays empty.
            If Run.PageNo = enPageNo.再集計処理 OrElse
               Run.PageNo = enPageNo.利用者別設定 Then
                If InStr(itm.スケジュール_プロパティ名, "短期集中") > 0 AndAlso
                   InStr(itm.スケジュール_プロパティ名, "認知症") = 0 Then
                    s起算日 = mConst起算日_メッセージ
                End If
            End If

            クライアントForm.ToolTip1.SetToolTip(m見出しLabel(for項目._pInt処理中Index - mカラム開始Index), s起算日)
            クライアントForm.ToolTip1.SetToolTip(m一括Button(for項目._pInt処理中Index - mカラム開始Index), s起算日)

            m一括Button(for項目._pInt処理中Index - mカラム開始Index).Visible = True

            クライアントForm.My一覧SelectList_加減算設定_MyComboButton1. _
                        _InitComboButton(for項目._pInt処理中Index - mカラム開始Index,
                        itm.選択値List,
                        "", s起算日)
            ' Matched by substring, so any item whose property name contains ADL値 has its count
            ' label hidden.
            If InStr(itm.スケジュール_プロパティ名, "ADL値") > 0 Then
                m列件数Label(for項目._pInt処理中Index - mカラム開始Index).Visible = False
            Else
                m列件数Label(for項目._pInt処理中Index - mカラム開始Index).Visible = True

            End If


        Next

    End Sub


    ''' <summary>
    ''' Counts the rows where each item is set and writes per-column totals, an overall total and,
    ''' on the two monthly pages, a person or entry total. How a row is counted depends on the page.
    ''' </summary>
    Private Sub s_show件数_合計_列ごと()
        Dim 一行件数 As Integer = 0
        Dim n人数合計 As Integer = 0
        Dim n回数合計 As Integer = 0
        Dim arr_Count() As Integer
        ' The overall label text reads 対象日件数 on the 再集計処理 page and 対象月件数 on every other page.
        Dim sm As String = IIf(Run.PageNo = enPageNo.再集計処理, "対象日件数", "対象月件数")
        ' ReDim takes an upper bound, so the array covers every item and reaches past
        ' mカラム開始Index + 8. Every column label then has a slot to read.
        ReDim arr_Count(Math.Max(9 + mカラム開始Index, If(f_get加減算_項目List(f_get選択中_サービス種類), New c加減算_項目() {}).Length))


        Dim int選択中_サービス種類 As Integer = f_get選択中_サービス種類()

        ' With no selected service type all counts stay zero, but the labels are still rewritten
        ' to show zero.
        If int選択中_サービス種類 > 0 Then
            For Each dt As c一覧表示_データクラス In 表示データリスト
                If Run.PageNo = enPageNo.再集計処理 OrElse
                    Run.PageNo = enPageNo.利用者別設定 Then
                    With dt.月間スケジュール
                        Dim for項目 As New cFor(Of c加減算_項目)(f_get加減算_項目List(int選択中_サービス種類), cFor(Of c加減算_項目).en処理順.先頭から)
                        For Each itm As c加減算_項目 In for項目
                            Dim pinfo As Reflection.PropertyInfo = dt.月間スケジュール.GetType.GetProperty(itm.スケジュール_プロパティ名)
                            Dim s値 As String = CType(pinfo.GetValue(dt.月間スケジュール, Nothing), String)
                            ' A value whose integer form is 2 or more counts as set; this lines up
                            ' with the choice lists, where 1 is the "なし" choice.
                            If 2 <= fc.ToInt(s値, False) Then
                                一行件数 += 1
                                ' arr_Count is indexed by item index, not column index; the offset
                                ' is applied when the labels are written.
                                arr_Count(for項目._pInt処理中Index) += 1

                            End If

                        Next


                    End With
                ElseIf Run.PageNo = enPageNo.月別表示 Then
                    ' Collects the user key of every monthly entry in the row; the length of the
                    ' resulting list is added to the person total.
                    Dim sb As New cSqlString

                    With dt.Dic一行分の月間スケジュール
                        For Each kvp As KeyValuePair(Of String, c月間DB_データ) In dt.Dic一行分の月間スケジュール


                            With kvp.Value

                                Dim for項目 As New cFor(Of c加減算_項目)(f_get加減算_項目List(int選択中_サービス種類), cFor(Of c加減算_項目).en処理順.先頭から)
                                For Each itm As c加減算_項目 In for項目
                                    Dim pinfo As Reflection.PropertyInfo = kvp.Value.GetType.GetProperty(itm.スケジュール_プロパティ名)
                                    Dim s値 As String = CType(pinfo.GetValue(kvp.Value, Nothing), String)
                                    If 2 <= fc.ToInt(s値, False) Then
                                        一行件数 += 1
                                        arr_Count(for項目._pInt処理中Index) += 1

                                    End If

                                Next

                                sb.Add(.FK_利用者, True, "'", ",", "")
                            End With
                        Next
                    End With
                    n人数合計 += sb.List.Length
                ElseIf Run.PageNo = enPageNo.月間利用者別 Then
                    Dim 項目List() As c加減算_項目 = f_get加減算_項目List(int選択中_サービス種類)


                    ' Per-row counts, one slot per item, merged into arr_Count after all of the
                    ' row's entries are read.
                    Dim arr_回数項目Count(項目List.Length - 1) As Integer
                    With dt.Dic一行分の月間スケジュール
                        For Each kvp As KeyValuePair(Of String, c月間DB_データ) In dt.Dic一行分の月間スケジュール


                            With kvp.Value

                                Dim for項目 As New cFor(Of c加減算_項目)(項目List, cFor(Of c加減算_項目).en処理順.先頭から)
                                For Each itm As c加減算_項目 In for項目
                                    Dim pinfo As Reflection.PropertyInfo = kvp.Value.GetType.GetProperty(itm.スケジュール_プロパティ名)
                                    Dim s値 As String = CType(pinfo.GetValue(kvp.Value, Nothing), String)

                                    ' ADL items count only for their own value: the Ⅰ column needs
                                    ' 2 and the Ⅱ column needs 3. The ADL値 item also contains ADL
                                    ' but its header has neither Ⅰ nor Ⅱ, so it is never counted.
                                    If InStr(itm.スケジュール_プロパティ名, "ADL") > 0 Then
                                        'ADL
                                        If (InStr(itm.見出し名, "Ⅰ") > 0 AndAlso fc.ToInt(s値, False) = 2) OrElse
                                            (InStr(itm.見出し名, "Ⅱ") > 0 AndAlso fc.ToInt(s値, False) = 3) Then
                                        Else
                                            Continue For
                                        End If

                                        ' Items of the 一月 type count at most once per row. Other
                                        ' items count once per matching entry, so three matching
                                        ' entries give 1 and 3 respectively.
                                        arr_回数項目Count(for項目._pInt処理中Index) = CInt(IIf(itm.項目タイプ = en加減算_項目タイプ.一月, 1, arr_回数項目Count(for項目._pInt処理中Index) + 1))

                                    Else
                                        'ADL以外
                                        If 2 <= fc.ToInt(s値, False) Then

                                            arr_回数項目Count(for項目._pInt処理中Index) = CInt(IIf(itm.項目タイプ = en加減算_項目タイプ.一月, 1, arr_回数項目Count(for項目._pInt処理中Index) + 1))

                                        End If
                                    End If
                                Next
                            End With
                        Next
                    End With
                    ' Adds the row's per-item counts to the column totals and to the overall
                    ' total.
                    For i As Integer = 0 To arr_回数項目Count.Length - 1
                        arr_Count(i) += arr_回数項目Count(i)
                        一行件数 += arr_回数項目Count(i)

                    Next

                    ' The entry total adds every monthly entry of the row, whether or not any item
                    ' is set.
                    n回数合計 += dt.Dic一行分の月間スケジュール.Count
                End If
            Next
        End If

        Dim for列件数 As New cFor(Of Windows.Forms.Label)(m列件数Label, cFor(Of Windows.Forms.Label).en処理順.先頭から)
        For Each lbl列件数 As Windows.Forms.Label In for列件数
            ' Label i shows the total of item i + mカラム開始Index, which is the same offset 列設定 uses.
            ' For example, with a start of 9, label 0 shows arr_Count(9).
            m列件数Label(for列件数._pInt処理中Index).Text = "計 " & arr_Count(for列件数._pInt処理中Index + mカラム開始Index) & " 件"
        Next

        ' Only the two monthly pages write the person or entry total; other pages leave that label
        ' as it was.
        If Run.PageNo = enPageNo.月別表示 Then
            mLbl月別表示用_回数合計.Text = "人数計：" & Format(n人数合計, "#,##0") & " 名"
        ElseIf Run.PageNo = enPageNo.月間利用者別 Then
            mLbl月別表示用_回数合計.Text = "回数計：" & Format(n回数合計, "#,##0") & " 回"
        End If

        クライアントForm.lbl画面別_対象XX件数.Text = sm & " " & Format(一行件数, "#,##0") & " 件"
    End Sub

    ''' <summary>
    ''' Fills the row's insurance fields for the date that 西暦YM_Int2Date月末 derives from _p対象年月. When
    ''' the insurance number is empty, the row keeps its earlier values.
    ''' </summary>
    Public Overrides Sub SetData1行分(id As c一覧表示_データクラス)
        If id.利用者キャッシュデータ Is Nothing Then Exit Sub
        Dim hhdn As cCashHokensyo = id.利用者キャッシュデータ.GetHokensyoInf(FCLib.fc.d日付関係.西暦YM_Int2Date月末(_p対象年月), False, "")
        If hhdn.HihoNo <> "" Then

            id.被保険者証データ = hhdn
            id.要介護度 = hhdn.Yokaigodo
            id.Dis要介護度 = hhdn.Yokaigodo
            id.Chk予防 = hhdn.IsYobo
        End If
    End Sub

    Private Sub refresh一覧()
        MyBase.Reload画面上のリスト(True)

    End Sub

    ''' <summary>
    ''' A user is listed only when an insurance number is found for the date chosen on the form.
    ''' </summary>
    Public Overrides Function Is利用者_一覧リスト_登録可能(cr As cCashRiyosya) As Boolean
        Dim b As Boolean = True


        Dim hhdn As cCashHokensyo = cr.GetHokensyoInf(クライアントForm.date対象年月日._My日付, False, "")
        If hhdn.HihoNo = "" Then b = False

        Return b
    End Function


    Public Overrides Sub Display1行分(ByRef 一行のコントロール配列 As c一覧ComboData, id As c一覧表示_データクラス)
        s_make一行編集データ(一行のコントロール配列, id)
    End Sub


    ''' <summary>
    ''' Builds the row cells for the current page. On a page not covered here the row is left as
    ''' passed in.
    ''' </summary>
    Private Sub s_make一行編集データ(ByRef 一行のコントロール配列 As c一覧ComboData,
                              id As c一覧表示_データクラス)
        If Run.PageNo = enPageNo.再集計処理 Then
            s_make一行編集_日付別設定_全利用者(一行のコントロール配列, id)
        ElseIf Run.PageNo = enPageNo.利用者別設定 Then
            s_make一行編集_利用者別設定_基準年月(一行のコントロール配列, id)
        ElseIf Run.PageNo = enPageNo.月別表示 Then
            s_make一行編集_月別表示_日付毎(一行のコントロール配列, id)
        ElseIf Run.PageNo = enPageNo.月間利用者別 Then
            s_make一行編集_月別表示_利用者毎(一行のコントロール配列, id)
        End If


    End Sub

    ''' <summary>
    ''' Row for the 再集計処理 page: name, service time and service name. When the user has no cached
    ''' data, the method exits before creating a row, so the ByRef row is not replaced.
    ''' </summary>
    Private Sub s_make一行編集_日付別設定_全利用者(ByRef 一行のコントロール配列 As c一覧ComboData,
                                      id As c一覧表示_データクラス)
        Dim cr As cCashRiyosya = id.利用者キャッシュデータ
        If cr Is Nothing Then Exit Sub
        ' Insurance data is reloaded as of the service start date, so the preventive colour
        ' matches that day rather than the month.
        id.被保険者証データ = cr.GetHokensyoInf(id.月間スケジュール.サービス開始日時, True, "")


        一行のコントロール配列 = New c一覧ComboData(False, "", "", id.内部キー_更新キー)

        Dim c通常 As Color = Color.Black
        Dim c文字色 As Color = c通常
        ' Only the name cell takes the preventive colour on this page; the service name stays
        ' black.
        If id.被保険者証データ.IsYobo OrElse id.被保険者証データ.IsJigyoTaisyo Then c文字色 = PropIni.Get介護予防_文字色

        一行のコントロール配列._MyAddItem(fc.s文字関係.Mid_半角文字数指定(cr.simei, 13, False), True, c文字色, 4)

        一行のコントロール配列._MyAddItem(id.表示用_サービス開始_終了時間, True, c通常, 92)
        一行のコントロール配列._MyAddItem(Replace(id.月間スケジュール.対象_サービスコード名称, "リハビリ", "リハ"), True, c通常, 170)

    End Sub
    ''' <summary>
    ''' Row for the 利用者別設定 page: date, weekday, service time and service name, with the preventive
    ''' colour applied to the service name instead of a name cell.
    ''' </summary>
    Private Sub s_make一行編集_利用者別設定_基準年月(ByRef 一行のコントロール配列 As c一覧ComboData,
                                      id As c一覧表示_データクラス)
        Dim cr As cCashRiyosya = id.利用者キャッシュデータ
        If cr Is Nothing Then Exit Sub
        id.被保険者証データ = cr.GetHokensyoInf(id.月間スケジュール.サービス開始日時, True, "")

        一行のコントロール配列 = New c一覧ComboData(False, "", "", id.内部キー_更新キー)


        Dim c通常 As Color = Color.Black
        Dim c文字色 As Color = c通常
        If id.被保険者証データ.IsYobo OrElse id.被保険者証データ.IsJigyoTaisyo Then c文字色 = PropIni.Get介護予防_文字色
        一行のコントロール配列._MyAddItem(fc.d日付関係.和暦MD(id.月間スケジュール.サービス開始日時, False), True, c通常, 4)


        Dim wk曜日 As String
        Dim c曜日色 As Color = c通常
        wk曜日 = fc.d日付関係.曜日_カッコつき1文字(id.月間スケジュール.サービス開始日時)
        ' Holidays are checked first, so a Saturday that is a holiday shows in dark red, not blue.
        If mCashManager.Holiday.IsHoliday(id.月間スケジュール.サービス開始日時) OrElse
            InStr(wk曜日, "日") > 0 Then
            c曜日色 = Color.FromArgb(192, 0, 0)
        ElseIf InStr(wk曜日, "土") > 0 Then
            c曜日色 = Color.Blue
        End If
        一行のコントロール配列._MyAddItem(wk曜日, True, c曜日色, 54)


        一行のコントロール配列._MyAddItem(id.表示用_サービス開始_終了時間, True, c通常, 92)
        一行のコントロール配列._MyAddItem(Replace(id.月間スケジュール.対象_サービスコード名称, "リハビリ", "リハ"), True, c文字色, 170)
    End Sub


End Class
