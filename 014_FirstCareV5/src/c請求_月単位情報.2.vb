' Rechecks a monthly billing record's per-office additions against the month's schedule rows and
' clears any selection that no longer has a matching row. Set月単位情報_再設定 works on a copy of the list
' with medical home-visit nursing rows removed and reruns proration for types 76, 77 and 13. It
' then recomputes the 算定済 flags and blanks unmatched office FKs for types 13, 63, 76 and 77, and
' checks the visit-guidance office and the per-type limit values. Last, it passes the filtered
' copy to the discharge-guidance cleanup, the regular-visit reduction pass and the system-addition
' copy, in that order. The shared s_Set訪問看護_２回超スケジュール separately groups weekly rows by weekday to
' flag days with more than two visits.
Option Explicit On

Imports FCLib.mSys
Imports FirstCareV5.mDB_Const
Imports FCLib.fc
Imports FirstCareV5.mReportData
Imports FirstCareV5.mGlobal

Partial Public Class c請求_月単位情報
    '13_特別管理加算区分、緊急時訪問、特別管理、ターミナル
    Public 対象_13_特別管理加算区分 As String
    ''' <summary>
    ''' Like the 63, 76 and 77 groups below, these hold an office FK, where empty means not
    ''' selected; Set月単位情報_再設定 empties any whose office has no qualifying row in the filtered list.
    ''' </summary>
    Public 対象_13_緊急時訪問 As String
    ''' <summary>
    ''' For special management the match is any row with this office, whatever its service type, and
    ''' on no match the 加算区分 is also reset to "1.なし".
    ''' </summary>
    Public 対象_13_特別管理 As String
    Public 対象_13_ターミナル As String

    ''' <summary>
    ''' Two discharge joint guidance slots, each made of an office FK, a service type and a guidance
    ''' date. A slot counts as set when its type is above 0 or its FK is non-empty, and
    ''' s_再Set退院時共同指導加算 resets all three parts together.
    ''' </summary>
    Public 対象_XX_退院時共同指導加算_FK_事業所_1回目 As String
    Public 対象_XX_退院時共同指導加算_FK_事業所_2回目 As String
    ''' <summary>
    ''' Compared with 13, 63, 76 and 77 when the 退院時共同算定済 flags are computed; 0 means the slot is
    ''' empty.
    ''' </summary>
    Public 対象_XX_退院時共同指導加算_サービス種類_1回目 As Integer
    Public 対象_XX_退院時共同指導加算_サービス種類_2回目 As Integer
    ''' <summary>
    ''' Set to Nothing, the Date default, when the slot is cleared.
    ''' </summary>
    Public 対象_XX_退院時共同指導加算_摘要_指導日_1回目 As Date
    Public 対象_XX_退院時共同指導加算_摘要_指導日_2回目 As Date

    '63_特別管理加算区分、緊急時訪問、特別管理、ターミナル
    Public 対象_63_特別管理加算区分 As String
    Public 対象_63_緊急時訪問 As String
    Public 対象_63_特別管理 As String
    Public 対象_63_ターミナル As String

    '訪問指導
    Public 対象_16_訪問指導 As String

    '76_特別管理加算区分、緊急時訪問、特別管理、ターミナル
    Public 対象_76_特別管理加算区分 As String
    ''' <summary>
    ''' Types 76 and 77 both copy their 加算区分 into the same row field, 対象_7X_区分_特別管理.
    ''' </summary>
    Public 対象_76_緊急時訪問 As String
    Public 対象_76_特別管理 As String
    Public 対象_76_ターミナル As String

    '77_特別管理加算区分、緊急時訪問、特別管理、ターミナル
    Public 対象_77_特別管理加算区分 As String
    Public 対象_77_緊急時訪問 As String
    Public 対象_77_特別管理 As String
    Public 対象_77_ターミナル As String

    ''' <remarks>摘要欄：一日のその他歩数が超える場合は、過剰算定であり摘要欄への記載する</remarks>
    Public Shared Sub s_Set訪問看護_２回超スケジュール(io週間DBスケジュール_リスト As List(Of c週間DB_データ))
        ' ReDim to 7 gives eight slots: 0 for rows whose weekday is empty or not found in 曜日, and
        ' 1 to 7 for 日 through 土.
        Dim 曜日List() As List(Of c週間DB_データ) = Nothing
        ReDim 曜日List(7)
        Dim 曜日 As String = "日月火水木金土"
        For Each w週間DBデータ As c週間DB_データ In io週間DBスケジュール_リスト
            ' Only types 13 and 63 are grouped; every other row keeps whatever flag it already
            ' had.
            If 13 <> w週間DBデータ.Intサービス種類 And 63 <> w週間DBデータ.Intサービス種類 Then Continue For
            ' Only rows whose 対象_13_資格者区分 converts to 2 take part.
            If 2 <> fc.ToInt(w週間DBデータ.対象_13_資格者区分, False) Then Continue For
            ' Only the first character of 対象_曜日 is used; for example "火" gives InStr 3, and a
            ' character not in 曜日 gives 0 just as an empty day does.
            Dim 曜日Index = If(Mid(w週間DBデータ.対象_曜日, 1, 1) = "", 0, InStr(曜日, Mid(w週間DBデータ.対象_曜日, 1, 1)))
            ' The first row for a day starts that day's list, so nothing needs ordering yet.
            If 曜日List(曜日Index) Is Nothing Then
                曜日List(曜日Index) = New List(Of c週間DB_データ)
                曜日List(曜日Index).Add(w週間DBデータ)
                Continue For
            End If
            ' Insertion sort by start time: the new row goes in front of the first row that starts
            ' later, at the index the loop is currently on.
            Dim fo = New cFor(Of c週間DB_データ)(曜日List(曜日Index), cFor(Of c週間DB_データ).en処理順.先頭から)
            Dim 追加済 = False
            For Each cData As c週間DB_データ In fo
                ' The test is strict, so a row with the same start time as an existing one lands
                ' after it and equal times keep their arrival order.
                If w週間DBデータ.サービス開始日時 < cData.サービス開始日時 Then
                    曜日List(曜日Index).Insert(fo._pInt処理中Index, w週間DBデータ)
                    追加済 = True
                    Exit For
                End If
            Next
            ' A row later than every existing row is appended at the end.
            If 追加済 = False Then 曜日List(曜日Index).Add(w週間DBデータ)
        Next

        ' Starts at 1, so rows grouped in slot 0 never have the flag set here.
        For i = 1 To 曜日List.Length - 1
            If 曜日List(i) Is Nothing Then Continue For

            For ii As Integer = 0 To 曜日List(i).Count - 1
                If 曜日List(i)(ii) Is Nothing Then Continue For
                ' The flag is per day, not per visit: three Monday rows all get True, and two rows
                ' both get False unless the forced value below applies.
                Dim b有効 As Boolean = (2 < 曜日List(i).Count)
                ' Only the day's first row, the earliest after sorting, is checked for the forced
                ' value 2, and it turns the flag on for every row of that day.
                If 2 = fc.ToInt(曜日List(i)(0).対象_13_強制でリハビリ2超, False) Then
                    b有効 = True
                End If
                曜日List(i)(ii).s_Set対象_13_一日での２回超(b有効)
            Next
        Next
    End Sub

    Public Sub Set月単位情報_再設定(i月間DBリスト As List(Of c月間DB_データ))
        ' Working on a new list lets rows be removed without changing the caller's list; the
        ' visit-guidance check below still reads the caller's list, so medical rows count there.
        Dim wor月間DBリスト = New List(Of c月間DB_データ)(i月間DBリスト.ToArray)
        ' Walks the copy from the end while removing from that same list.
        Dim fo = New cFor(Of c月間DB_データ)(wor月間DBリスト, cFor(Of c月間DB_データ).en処理順.最後から)

        For Each w月間 In fo
            If w月間.Is医療訪問看護スケジュール Then
                wor月間DBリスト.Remove(w月間)
            End If
        Next

        ' Proration is redone for types 76, 77 and 13 on the filtered copy before any flag is
        ' checked.
        s_再Set日割情報(76, wor月間DBリスト)
        s_再Set日割情報(77, wor月間DBリスト)
        s_再Set日割情報(13, wor月間DBリスト)

        Dim b存在 As Boolean = False
        ' Flags are reset first so that a true from an earlier call cannot survive when the target
        ' is now empty or unmatched.
        _13_Is緊急時訪問算定済 = False
        _13_Is特別管理算定済 = False
        _13_Isターミナル算定済 = False
        _13_Is退院時共同算定済 = False
        b存在 = False
        ' Emergency visits match only a type 13 row with no medical data whose office equals the
        ' selected FK; the first match is enough.
        If "" <> 対象_13_緊急時訪問 Then
            For Each w月間 In wor月間DBリスト
                With w月間
                    If Nothing IsNot ._医療_月間DB_データ Then Continue For
                    If 13 <> fc.ToInt(w月間.対象_サービス種類, False) Then Continue For
                    If Nothing IsNot w月間._医療_月間DB_データ Then Continue For
                    If .FK_サービス事業所 <> 対象_13_緊急時訪問 Then Continue For

                End With
                b存在 = True
                _13_Is緊急時訪問算定済 = True
                Exit For
            Next
            ' No match: the selection itself is cleared, not just the flag.
            If b存在 = False Then 対象_13_緊急時訪問 = ""
        End If

        If "" <> 対象_13_特別管理 Then
            ' Matches by office only, with no service-type or medical-data test, so a type 63 row
            ' at the same office also satisfies type 13.
            Dim w月間List = wor月間DBリスト.Where(Function(p1) 対象_13_特別管理 = p1.FK_サービス事業所)
            If w月間List.Count > 0 Then
                _13_Is特別管理算定済 = True
                For Each w月間 In w月間List
                    If w月間.FK_サービス事業所 = 対象_13_特別管理 Then
                        ' Each matched row receives this record's 加算区分, so the row-level value
                        ' follows the record-level choice.
                        w月間.対象_13_区分_特別管理 = Me.対象_13_特別管理加算区分
                    End If
                Next
            Else
                対象_13_特別管理 = ""
                対象_13_特別管理加算区分 = "1.なし"
            End If
        End If

        b存在 = False
        ' Terminal care uses the same matching rule as emergency visits.
        If "" <> 対象_13_ターミナル Then
            For Each w月間 In wor月間DBリスト
                With w月間
                    If Nothing IsNot ._医療_月間DB_データ Then Continue For
                    If 13 <> fc.ToInt(w月間.対象_サービス種類, False) Then Continue For
                    If Nothing IsNot w月間._医療_月間DB_データ Then Continue For
                    If .FK_サービス事業所 <> 対象_13_ターミナル Then Continue For
                End With
                b存在 = True
                _13_Isターミナル算定済 = True
                Exit For
            Next
            If b存在 = False Then 対象_13_ターミナル = ""
        End If

        '退院時共同指導（13_63）
        b存在 = False
        ' This only sets the flag, and an unmatched slot is cleared later in s_再Set退院時共同指導加算. A
        ' match needs a type 13 row without medical data and one slot that both names type 13 and
        ' has the row's office as its FK.
        If ("" <> 対象_XX_退院時共同指導加算_FK_事業所_1回目) OrElse ("" <> 対象_XX_退院時共同指導加算_FK_事業所_2回目) Then
            For Each w月間 In wor月間DBリスト
                With w月間
                    If 13 <> fc.ToInt(w月間.対象_サービス種類, False) Then Continue For
                    If Nothing IsNot w月間._医療_月間DB_データ Then Continue For

                    ' Skips the row unless one slot matches; for example, with slot 1 set to type
                    ' 63 and slot 2 to type 13 at office X, a type 13 row at office X matches
                    ' through slot 2.
                    If Not ((13 = 対象_XX_退院時共同指導加算_サービス種類_1回目) AndAlso (.FK_サービス事業所 = 対象_XX_退院時共同指導加算_FK_事業所_1回目)) AndAlso
                        Not ((13 = 対象_XX_退院時共同指導加算_サービス種類_2回目) AndAlso (.FK_サービス事業所 = 対象_XX_退院時共同指導加算_FK_事業所_2回目)) Then Continue For
                End With

                b存在 = True
                _13_Is退院時共同算定済 = True
                Exit For
            Next
        End If

        '訪問指導
        b存在 = False
        If "" <> 対象_16_訪問指導 Then
            ' Scans the caller's unfiltered list, so type 16 rows are found even when they are
            ' medical home-visit nursing rows.
            For Each w月間 In i月間DBリスト
                With w月間
                    If 16 <> fc.ToInt(w月間.対象_サービス種類, False) Then Continue For
                    If .FK_サービス事業所 <> 対象_16_訪問指導 Then Continue For
                End With
                b存在 = True
                Exit For
            Next
            ' No type 16 row at the chosen office clears the visit-guidance selection.
            If b存在 = False Then 対象_16_訪問指導 = ""
        End If

        '******************************************************************
        '63
        b存在 = False
        ' The type 63 block repeats the type 13 rules with 63 in place of 13.
        _63_Is緊急時訪問算定済 = False
        _63_Is特別管理算定済 = False
        _63_Isターミナル算定済 = False
        _63_Is退院時共同算定済 = False
        b存在 = False
        If "" <> 対象_63_緊急時訪問 Then
            For Each w月間 In wor月間DBリスト
                With w月間
                    If Nothing IsNot ._医療_月間DB_データ Then Continue For
                    If 63 <> fc.ToInt(w月間.対象_サービス種類, False) Then Continue For
                    If Nothing IsNot w月間._医療_月間DB_データ Then Continue For
                    If .FK_サービス事業所 <> 対象_63_緊急時訪問 Then Continue For

                End With
                b存在 = True
                _63_Is緊急時訪問算定済 = True
                Exit For
            Next
            If b存在 = False Then 対象_63_緊急時訪問 = ""
        End If

        If "" <> 対象_63_特別管理 Then
            Dim w月間List = wor月間DBリスト.Where(Function(p1) 対象_63_特別管理 = p1.FK_サービス事業所)
            If w月間List.Count > 0 Then
                _63_Is特別管理算定済 = True
                For Each w月間 In w月間List
                    If w月間.FK_サービス事業所 = 対象_63_特別管理 Then
                        ' Type 63 writes to its own row field, separate from the type 13 one.
                        w月間.対象_63_区分_特別管理 = Me.対象_63_特別管理加算区分
                    End If
                Next
            Else
                対象_63_特別管理 = ""
                対象_63_特別管理加算区分 = "1.なし"
            End If
        End If

        b存在 = False
        If "" <> 対象_63_ターミナル Then
            For Each w月間 In wor月間DBリスト
                With w月間
                    If Nothing IsNot ._医療_月間DB_データ Then Continue For
                    If 63 <> fc.ToInt(w月間.対象_サービス種類, False) Then Continue For
                    If Nothing IsNot w月間._医療_月間DB_データ Then Continue For
                    If .FK_サービス事業所 <> 対象_63_ターミナル Then Continue For

                End With

                b存在 = True
                _63_Isターミナル算定済 = True
                Exit For
            Next
            If b存在 = False Then 対象_63_ターミナル = ""
        End If

        '退院時共同指導
        b存在 = False
        ' Same slot test as for type 13, with both slots compared against 63.
        If ("" <> 対象_XX_退院時共同指導加算_FK_事業所_1回目) OrElse ("" <> 対象_XX_退院時共同指導加算_FK_事業所_2回目) Then
            For Each w月間 In wor月間DBリスト
                With w月間
                    If 63 <> fc.ToInt(w月間.対象_サービス種類, False) Then Continue For
                    If Nothing IsNot w月間._医療_月間DB_データ Then Continue For

                    If Not ((63 = 対象_XX_退院時共同指導加算_サービス種類_1回目) AndAlso (.FK_サービス事業所 = 対象_XX_退院時共同指導加算_FK_事業所_1回目)) AndAlso
                        Not ((63 = 対象_XX_退院時共同指導加算_サービス種類_2回目) AndAlso (.FK_サービス事業所 = 対象_XX_退院時共同指導加算_FK_事業所_2回目)) Then Continue For
                End With

                b存在 = True
                _63_Is退院時共同算定済 = True
                Exit For
            Next
        End If

        '76
        _76_Is緊急時訪問算定済 = False
        _76_Is特別管理算定済 = False
        _76_Isターミナル算定済 = False
        _76_Is退院時共同算定済 = False
        b存在 = False
        If "" <> 対象_76_緊急時訪問 Then
            For Each w月間 In wor月間DBリスト
                With w月間
                    If Nothing IsNot ._医療_月間DB_データ Then Continue For
                    If 76 <> fc.ToInt(w月間.対象_サービス種類, False) Then Continue For
                    If Nothing IsNot w月間._医療_月間DB_データ Then Continue For
                    If .FK_サービス事業所 <> 対象_76_緊急時訪問 Then Continue For

                End With

                b存在 = True
                _76_Is緊急時訪問算定済 = True
                Exit For
            Next
            If b存在 = False Then 対象_76_緊急時訪問 = ""
        End If

        If "" <> 対象_76_特別管理 Then
            Dim w月間List = wor月間DBリスト.Where(Function(p1) 対象_76_特別管理 = p1.FK_サービス事業所)
            If w月間List.Count > 0 Then
                _76_Is特別管理算定済 = True
                For Each w月間 In w月間List
                    If w月間.FK_サービス事業所 = 対象_76_特別管理 Then
                        ' Because matching is by office alone, when 76 and 77 name the same
                        ' office, the 77 block runs later and overwrites this shared row field.
                        w月間.対象_7X_区分_特別管理 = Me.対象_76_特別管理加算区分
                    End If
                Next
            Else
                対象_76_特別管理 = ""
                対象_76_特別管理加算区分 = "1.なし"
            End If
        End If

        b存在 = False
        If "" <> 対象_76_ターミナル Then
            For Each w月間 In wor月間DBリスト
                With w月間
                    If Nothing IsNot ._医療_月間DB_データ Then Continue For
                    If 76 <> fc.ToInt(w月間.対象_サービス種類, False) Then Continue For
                    If Nothing IsNot w月間._医療_月間DB_データ Then Continue For
                    If .FK_サービス事業所 <> 対象_76_ターミナル Then Continue For

                End With

                b存在 = True
                _76_Isターミナル算定済 = True
                Exit For
            Next
            If b存在 = False Then 対象_76_ターミナル = ""
        End If

        '退院時共同指導
        b存在 = False
        If ("" <> 対象_XX_退院時共同指導加算_FK_事業所_1回目) OrElse ("" <> 対象_XX_退院時共同指導加算_FK_事業所_2回目) Then
            For Each w月間 In wor月間DBリスト
                With w月間
                    ' Unlike types 13 and 63, rows with medical data are not skipped for the type
                    ' 76 and 77 discharge checks.
                    If 76 <> fc.ToInt(w月間.対象_サービス種類, False) Then Continue For

                    If Not ((76 = 対象_XX_退院時共同指導加算_サービス種類_1回目) AndAlso (.FK_サービス事業所 = 対象_XX_退院時共同指導加算_FK_事業所_1回目)) AndAlso
                        Not ((76 = 対象_XX_退院時共同指導加算_サービス種類_2回目) AndAlso (.FK_サービス事業所 = 対象_XX_退院時共同指導加算_FK_事業所_2回目)) Then Continue For
                End With

                b存在 = True
                _76_Is退院時共同算定済 = True
                Exit For
            Next
        End If

        '77
        _77_Is緊急時訪問算定済 = False
        _77_Is特別管理算定済 = False
        _77_Isターミナル算定済 = False
        _77_Is退院時共同算定済 = False
        b存在 = False
        If "" <> 対象_77_緊急時訪問 Then
            For Each w月間 In wor月間DBリスト
                With w月間
                    If Nothing IsNot ._医療_月間DB_データ Then Continue For
                    If 77 <> fc.ToInt(w月間.対象_サービス種類, False) Then Continue For
                    If Nothing IsNot w月間._医療_月間DB_データ Then Continue For
                    If .FK_サービス事業所 <> 対象_77_緊急時訪問 Then Continue For

                End With

                b存在 = True
                _77_Is緊急時訪問算定済 = True
                Exit For
            Next
            If b存在 = False Then 対象_77_緊急時訪問 = ""
        End If

        If "" <> 対象_77_特別管理 Then
            ' Unlike the other types, every row found is updated without a second office check,
            ' since the Where already filters on office.
            Dim w月間List = wor月間DBリスト.Where(Function(p1) 対象_77_特別管理 = p1.FK_サービス事業所).ToList
            If w月間List.Count > 0 Then
                _77_Is特別管理算定済 = True
                For Each w月間 In w月間List
                    w月間.対象_7X_区分_特別管理 = Me.対象_77_特別管理加算区分
                Next
            Else
                対象_77_特別管理 = ""
                対象_77_特別管理加算区分 = "1.なし"
            End If
        End If

        b存在 = False
        If "" <> 対象_77_ターミナル Then
            For Each w月間 In wor月間DBリスト
                With w月間
                    If Nothing IsNot ._医療_月間DB_データ Then Continue For
                    If 77 <> fc.ToInt(w月間.対象_サービス種類, False) Then Continue For
                    If Nothing IsNot w月間._医療_月間DB_データ Then Continue For
                    If .FK_サービス事業所 <> 対象_77_ターミナル Then Continue For

                End With

                b存在 = True
                _77_Isターミナル算定済 = True
                Exit For
            Next
            If b存在 = False Then 対象_77_ターミナル = ""
        End If

        '退院時共同指導加算
        b存在 = False
        If ("" <> 対象_XX_退院時共同指導加算_FK_事業所_1回目) OrElse ("" <> 対象_XX_退院時共同指導加算_FK_事業所_2回目) Then
            For Each w月間 In wor月間DBリスト
                With w月間
                    If 77 <> fc.ToInt(w月間.対象_サービス種類, False) Then Continue For

                    If Not ((77 = 対象_XX_退院時共同指導加算_サービス種類_1回目) AndAlso (.FK_サービス事業所 = 対象_XX_退院時共同指導加算_FK_事業所_1回目)) AndAlso
                        Not ((77 = 対象_XX_退院時共同指導加算_サービス種類_2回目) AndAlso (.FK_サービス事業所 = 対象_XX_退院時共同指導加算_FK_事業所_2回目)) Then Continue For
                End With

                b存在 = True
                _77_Is退院時共同算定済 = True
                Exit For
            Next
        End If

        ' Two-character codes compared with the first two characters of each row's 対象_サービス種類.
        Dim ary月間サービス種類() As String = {"11", "12", "13", "14", "15", "16", "17",
                                                "21", "22", "23", "2A", "24", "25", "26", "2B",
                                                "38", "39",
                                                 "61", "62", "63", "64", "65", "66", "67",
                                                 "71", "72", "73", "74", "75", "76", "77",
                                                 "68", "69", "79",
                                                "A1", "A2", "A3", "A4", "A5", "A6", "A7", "A8",
                                                "78"}
        Dim 自社FKサービス As String

        For Each サービス種類 As String In ary月間サービス種類
            自社FKサービス = mCashManager.認証適用後のサービス種類別自社FK_事業所List(サービス種類)

            b存在 = False
            ' Only types with a non-null limit value are checked; the others are left untouched.
            If Not mAdo.isNullInt(サービス種類別_制限給付値(サービス種類)) Then
                For Each w月間 In wor月間DBリスト
                    With w月間
                        ' A row counts only if both its type prefix and its office match this
                        ' company's office for that type.
                        If サービス種類 <> Mid(.対象_サービス種類, 1, 2) Then Continue For
                        If 自社FKサービス <> .FK_サービス事業所 Then Continue For
                    End With

                    b存在 = True
                    Exit For
                Next
                ' With no own-company row of this type in the filtered list, the limit value is
                ' reset to Integer.MinValue.
                If b存在 = False Then
                    サービス種類別_制限給付値(サービス種類) = Integer.MinValue
                End If
            End If
        Next

        ' All three follow-up passes receive the filtered copy, so medical home-visit nursing rows
        ' play no part in them.
        Call s_再Set退院時共同指導加算(wor月間DBリスト)
        Call s_再Set定期巡回_通所利用減算データ(wor月間DBリスト)
        Call s_再Set定期巡回などの体制加算(wor月間DBリスト)
    End Sub

    ''' <summary>
    ''' Copies four system-level additions onto 7X initial-addition and standalone-reduction rows
    ''' from a regular row of the same type and office.
    ''' </summary>
    Private Sub s_再Set定期巡回などの体制加算(i月間DBリスト As List(Of c月間DB_データ))
        Dim 地域密着_初期加算Or減算 As c月間DB_データ
        Dim 地域密着_初期加算Or減算以外 As c月間DB_データ
        For Each 地域密着_初期加算Or減算 In i月間DBリスト
            ' Only initial-addition or standalone-reduction rows are targets; every other row is
            ' skipped here.
            If (地域密着_初期加算Or減算.Is地域密着型_7X_初期加算行 = False) AndAlso
                (地域密着_初期加算Or減算.Is地域密着型_7X_減算独立行 = False) Then Continue For

            ' The inner scan looks through the same list for a source row that is neither kind.
            For Each 地域密着_初期加算Or減算以外 In i月間DBリスト
                If 地域密着_初期加算Or減算以外.Is地域密着型_7X_初期加算行 OrElse
                    地域密着_初期加算Or減算以外.Is地域密着型_7X_減算独立行 Then Continue For

                ' The source must share the two-character type prefix and the office; for example,
                ' a "76" initial row at office X takes its values from a "76" regular row at
                ' office X.
                If Mid(地域密着_初期加算Or減算.対象_サービス種類, 1, 2) = Mid(地域密着_初期加算Or減算以外.対象_サービス種類, 1, 2) AndAlso
                    地域密着_初期加算Or減算.FK_サービス事業所 = 地域密着_初期加算Or減算以外.FK_サービス事業所 Then
                    地域密着_初期加算Or減算.対象_XX_介護職員処遇改善加算 = 地域密着_初期加算Or減算以外.対象_XX_介護職員処遇改善加算
                    地域密着_初期加算Or減算.対象_XX_介護職員等特定処遇改善加算 = 地域密着_初期加算Or減算以外.対象_XX_介護職員等特定処遇改善加算
                    地域密着_初期加算Or減算.対象_XX_サービス提供体制強化加算 = 地域密着_初期加算Or減算以外.対象_XX_サービス提供体制強化加算
                    地域密着_初期加算Or減算.対象_XX_中山間地域事業所加算 = 地域密着_初期加算Or減算以外.対象_XX_中山間地域事業所加算

                    ' The first matching regular row wins; when none exists, the target keeps the
                    ' values it already had.
                    Exit For
                End If
            Next
        Next
    End Sub

#Region "退院時共同指導加算"
    ''' <summary>
    ''' Clears each discharge guidance slot that no longer has a row with its exact service type and
    ''' office in the filtered list.
    ''' </summary>
    Private Sub s_再Set退院時共同指導加算(io月間スケジュール_リスト As List(Of c月間DB_データ))
        '退院時共同指導（13_63）
        If (0 < 対象_XX_退院時共同指導加算_サービス種類_1回目) OrElse ("" <> 対象_XX_退院時共同指導加算_FK_事業所_1回目) Then
            Dim b存在 = False
            For Each w月間 In io月間スケジュール_リスト
                With w月間
                    ' Compares Intサービス種類 directly and accepts any type, not only 13, 63, 76 or 77.
                    If (.Intサービス種類 = 対象_XX_退院時共同指導加算_サービス種類_1回目) AndAlso
                        (.FK_サービス事業所 = 対象_XX_退院時共同指導加算_FK_事業所_1回目) Then
                        b存在 = True
                        Exit For

                    End If
                End With
            Next
            ' The type, office and date of the slot are cleared together, so a half-set slot never
            ' remains.
            If b存在 = False Then
                対象_XX_退院時共同指導加算_サービス種類_1回目 = 0
                対象_XX_退院時共同指導加算_FK_事業所_1回目 = ""
                対象_XX_退院時共同指導加算_摘要_指導日_1回目 = Nothing
            End If
        End If

        ' The second slot is checked on its own, so clearing one slot never affects the other.
        If (0 < 対象_XX_退院時共同指導加算_サービス種類_2回目) OrElse ("" <> 対象_XX_退院時共同指導加算_FK_事業所_2回目) Then
            Dim b存在 = False
            For Each w月間 In io月間スケジュール_リスト
                With w月間
                    If (.Intサービス種類 = 対象_XX_退院時共同指導加算_サービス種類_2回目) AndAlso
                        (.FK_サービス事業所 = 対象_XX_退院時共同指導加算_FK_事業所_2回目) Then
                        b存在 = True
                        Exit For

                    End If
                End With
            Next
            If b存在 = False Then
                対象_XX_退院時共同指導加算_サービス種類_2回目 = 0
                対象_XX_退院時共同指導加算_FK_事業所_2回目 = ""
                対象_XX_退院時共同指導加算_摘要_指導日_2回目 = Nothing
            End If
        End If
    End Sub
#End Region
End Class
