' Stores and searches prorated periods (start day and end day pairs) on a c請求_月単位情報 object. It
' reaches them through reflection on that object's public fields whose names fit the
' 対象_76_給付単位_日割#*_開始日 and _終了日 patterns, plus a 日割有無 flag. The nested class finds these fields
' once per two-character service key and caches the result in m日割情報 on the same object. Each
' shared method trims the key, gets that cache through f_init日割情報 and walks the slots by index.
' Append fills the first empty slot, delete shifts later slots down, and the find and check
' methods only read.
Option Strict Off
Option Explicit On
Imports FirstCareV5
Imports System.Reflection
Partial Public Class c請求_月単位情報
    ''' <summary>
    ''' Pairs the i-th start-day field with the i-th end-day field by list position, so both lists
    ''' must line up one to one. Except in ToString, a slot whose start day is 0 or less counts as
    ''' empty, and cleared slots are written as Integer.MinValue.
    ''' </summary>
    Public Class c日割フィールド対応情報
        ''' <summary>
        ''' Bound only when the instance is first built, and read only by ToString.
        ''' </summary>
        Private _月単位情報Obj As c請求_月単位情報
        Public 開始日フィールド_リスト As New List(Of FieldInfo)
        Public 終了日フィールド_リスト As New List(Of FieldInfo)
        Public 日割有無フィールド As FieldInfo
        ''' <summary>
        ''' In these Like patterns # matches one digit and * matches any run of characters, so a
        ''' field named 対象_76_給付単位_日割1_開始日 fits the start pattern.
        ''' </summary>
        Public _検索パターン_76_フィールド開始日 As String = "対象_76_給付単位_日割#*_開始日"
        Public _検索パターン_76_フィールド終了日 As String = "対象_76_給付単位_日割#*_終了日"
        Public _検索パターン_76_日割有無 As String = "対象_76_給付単位_日割有無"
        Public Shadows Function ToString() As String
            Dim sRet As String = ""
            For i As Integer = 0 To 開始日フィールド_リスト.Count - 1
                ' Only a start of exactly 0 is skipped here.
                If 0 = CInt(開始日フィールド_リスト(i).GetValue(Me._月単位情報Obj)) Then
                    Continue For
                End If
                If "" <> sRet Then
                    sRet &= ","   'カンマ区切りで最後に繋ぐ前提！！！
                End If
                ' A slot of 3 to 10 prints as " 3日-10日", and a second slot of 15 to 20 is appended
                ' after a comma: " 3日-10日,15日-20日".
                sRet &= String.Format("{0,2}日-{1,2}日", 開始日フィールド_リスト(i).GetValue(Me._月単位情報Obj), 終了日フィールド_リスト(i).GetValue(Me._月単位情報Obj))
            Next
            Return sRet
        End Function

        ''' <summary>
        ''' Pads the number to two digits, so 5 becomes "05" and shares a cache key with the string
        ''' overload; the other Integer overloads below do the same.
        ''' </summary>
        Private Shared Function f_init日割情報(ByVal io月単位情報 As c請求_月単位情報, ByVal iサービス種類 As Integer) As c日割フィールド対応情報
            Return f_init日割情報(io月単位情報, Format(iサービス種類, "00"))
        End Function

        Private Shared Function f_init日割情報(ByVal io月単位情報 As c請求_月単位情報, ByVal iサービス種類 As String) As c日割フィールド対応情報
            ' Only the first two characters form the cache key, so "76123" and "76" share one
            ' entry.
            iサービス種類 = Mid(iサービス種類, 1, 2)  '★いらない情報を削除して判定

            If io月単位情報.m日割情報 Is Nothing Then
                io月単位情報.m日割情報 = New Dictionary(Of String, c日割フィールド対応情報)
            End If
            Dim o日割 As c日割フィールド対応情報 = Nothing
            ' On a miss, the entry is stored before its lists are filled. The patterns do not
            ' depend on the key, so every key ends up with the same set of fields.
            If io月単位情報.m日割情報.TryGetValue(iサービス種類, o日割) = False Then
                '初期化 
                o日割 = New c日割フィールド対応情報
                io月単位情報.m日割情報(iサービス種類) = o日割

                ' GetFields returns public fields only. The lists are filled in the order it
                ' returns them, and that order decides both the start/end pairing and the slot
                ' order.
                Dim oInfos() As FieldInfo = GetType(c請求_月単位情報).GetFields
                For Each oInfo As FieldInfo In oInfos
                    If oInfo.Name Like o日割._検索パターン_76_日割有無 Then
                        o日割.日割有無フィールド = oInfo
                    End If
                    If oInfo.Name Like o日割._検索パターン_76_フィールド開始日 Then
                        o日割.開始日フィールド_リスト.Add(oInfo)
                    End If
                    If oInfo.Name Like o日割._検索パターン_76_フィールド終了日 Then
                        o日割.終了日フィールド_リスト.Add(oInfo)
                    End If
                Next
                ' The cache dictionary lives on io月単位情報 itself, so later calls on the same object
                ' get this same bound instance back.
                o日割._月単位情報Obj = io月単位情報
            End If
            Return o日割
        End Function

		''' <summary>
		''' 日割情報の追加
		''' </summary>
		''' <param name="io月単位情報"></param>
		''' <param name="iサービス種類"></param>
		''' <param name="i開始日付"></param>
		''' <param name="i終了日付"></param>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Shared Function f_append日割期間(ByVal io月単位情報 As c請求_月単位情報, ByVal iサービス種類 As Integer, ByVal i開始日付 As Integer, ByVal i終了日付 As Integer) As Boolean
            Return f_append日割期間(io月単位情報, Format(iサービス種類, "00"), i開始日付, i終了日付)
        End Function

		''' <summary>
		''' 日割情報の追加
		''' </summary>
		''' <param name="io月単位情報"></param>
		''' <param name="iサービス種類"></param>
		''' <param name="i開始日付"></param>
		''' <param name="i終了日付"></param>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Shared Function f_append日割期間(ByVal io月単位情報 As c請求_月単位情報, ByVal iサービス種類 As String, ByVal i開始日付 As Integer, ByVal i終了日付 As Integer) As Boolean
            iサービス種類 = Mid(iサービス種類, 1, 2)  '★いらない情報を削除して判定

            Dim o日割 As c日割フィールド対応情報 = f_init日割情報(io月単位情報, iサービス種類)

            Dim intDB開始日 As Integer
            Dim intDB終了日 As Integer
            For i As Integer = 0 To o日割.開始日フィールド_リスト.Count - 1
                intDB開始日 = 0
                intDB終了日 = 0
                intDB開始日 = CInt(o日割.開始日フィールド_リスト(i).GetValue(io月単位情報))
                intDB終了日 = CInt(o日割.終了日フィールド_リスト(i).GetValue(io月単位情報))
                ' The first slot whose start is 0 or less (never used, or cleared to
                ' Integer.MinValue) takes the new period and sets the flag. The check below then
                ' matches at once, so at most one slot is written per call.
                If 0 >= intDB開始日 Then
                    '保存個所を発見！
                    intDB開始日 = i開始日付
                    intDB終了日 = i終了日付
                    o日割.開始日フィールド_リスト(i).SetValue(io月単位情報, intDB開始日)
                    o日割.終了日フィールド_リスト(i).SetValue(io月単位情報, intDB終了日)
                    '有無フラグ
                    o日割.日割有無フィールド.SetValue(io月単位情報, True)
                End If
                ' Also returns True without writing when an earlier filled slot already holds the
                ' same period. With slots 1-5 and empty, adding 1-5 returns at slot 0, while
                ' adding 10-15 fills slot 1. False means every slot holds some other period.
                If i開始日付 = intDB開始日 AndAlso i終了日付 = intDB終了日 Then
                    Return True
                End If
            Next
            Return False
        End Function

		''' <summary>
		''' 日割情報の更新
		''' </summary>
		''' <remarks>
		''' 開始終了日が、指定したデータである行を探し、見つかったら開始終了日を上書きする
		''' </remarks>
		Public Shared Function f_update日割期間(ByVal io月単位情報 As c請求_月単位情報, ByVal iサービス種類 As Integer, ByVal i旧_開始日付 As Integer, ByVal i旧_終了日付 As Integer, ByVal i新_開始日付 As Integer, ByVal i新_終了日付 As Integer) As Boolean
            Return f_update日割期間(io月単位情報, Format(iサービス種類, "00"), i旧_開始日付, i旧_終了日付, i新_開始日付, i新_終了日付)
        End Function
        ''' <summary>
        ''' 日割情報の更新
        ''' </summary>
        ''' <remarks>
        ''' 開始終了日が、指定したデータである行を探し、見つかったら開始終了日を上書きする
        ''' </remarks>
		Public Shared Function f_update日割期間(ByVal io月単位情報 As c請求_月単位情報, ByVal iサービス種類 As String, ByVal i旧_開始日付 As Integer, ByVal i旧_終了日付 As Integer, ByVal i新_開始日付 As Integer, ByVal i新_終了日付 As Integer) As Boolean
            iサービス種類 = Mid(iサービス種類, 1, 2)  '★いらない情報を削除して判定

            Dim o日割 As c日割フィールド対応情報 = f_init日割情報(io月単位情報, iサービス種類)

            Dim o日割_期間 As c日割フィールド対応情報 = Nothing
            Dim intDB開始日 As Integer
            Dim intDB終了日 As Integer
            For i As Integer = 0 To o日割.開始日フィールド_リスト.Count - 1
                intDB開始日 = 0
                intDB終了日 = 0
                intDB開始日 = CInt(o日割.開始日フィールド_リスト(i).GetValue(io月単位情報))
                intDB終了日 = CInt(o日割.終了日フィールド_リスト(i).GetValue(io月単位情報))
                ' Only the first slot equal to the old pair is overwritten. The new pair is not
                ' checked for overlap, and the 日割有無 flag is left as it is.
                If i旧_開始日付 = intDB開始日 AndAlso i旧_終了日付 = intDB終了日 Then
                    '更新個所を発見！
                    o日割.開始日フィールド_リスト(i).SetValue(io月単位情報, i新_開始日付)
                    o日割.終了日フィールド_リスト(i).SetValue(io月単位情報, i新_終了日付)
                    Return True
                End If
            Next
            Return False
        End Function

        ''' <summary>
		''' 日割情報の削除
		''' </summary>
		''' <param name="io月単位情報"></param>
		''' <param name="iサービス種類"></param>
		''' <param name="i開始日付"></param>
		''' <param name="i終了日付"></param>
		''' <returns></returns>
		''' <remarks>
		''' 引数で指定された日割りが存在したら削除してTrueを返す
		''' 後ろ詰めされた日割ｉデータが空である日付になるので注意
		''' </remarks>
		Public Shared Function f_delete日割期間(ByVal io月単位情報 As c請求_月単位情報, ByVal iサービス種類 As Integer, ByVal i開始日付 As Integer, ByVal i終了日付 As Integer) As Boolean
            Return f_delete日割期間(io月単位情報, Format(iサービス種類, "00"), i開始日付, i終了日付)
        End Function

		''' <summary>
		''' 日割情報の削除
		''' </summary>
		''' <param name="io月単位情報"></param>
		''' <param name="iサービス種類"></param>
		''' <param name="i開始日付"></param>
		''' <param name="i終了日付"></param>
		''' <returns></returns>
		''' <remarks>
		'''  引数で指定された日割りが存在したら削除してTrueを返す
		''' </remarks>
		Public Shared Function f_delete日割期間(ByVal io月単位情報 As c請求_月単位情報, ByVal iサービス種類 As String, ByVal i開始日付 As Integer, ByVal i終了日付 As Integer) As Boolean
            iサービス種類 = Mid(iサービス種類, 1, 2)  '★いらない情報を削除して判定

            Dim o日割 As c日割フィールド対応情報 = f_init日割情報(io月単位情報, iサービス種類)
            Dim intDB開始日 As Integer
            Dim intDB終了日 As Integer
            For i As Integer = 0 To o日割.開始日フィールド_リスト.Count - 1
                intDB開始日 = 0
                intDB終了日 = 0
                intDB開始日 = CInt(o日割.開始日フィールド_リスト(i).GetValue(io月単位情報))
                intDB終了日 = CInt(o日割.終了日フィールド_リスト(i).GetValue(io月単位情報))
                If i開始日付 = intDB開始日 AndAlso i終了日付 = intDB終了日 Then
                    '削除個所を発見！
                    If i = o日割.開始日フィールド_リスト.Count - 1 Then
                        'iはもう一番おしり
                        o日割.開始日フィールド_リスト(i).SetValue(io月単位情報, Integer.MinValue)
                        o日割.終了日フィールド_リスト(i).SetValue(io月単位情報, Integer.MinValue)
                    Else
                        Dim i1 As Integer
                        Dim int開始日 As Integer
                        Dim int終了日 As Integer
                        ' Each later slot moves down one place and is blanked right after being
                        ' copied, so the last slot ends as Integer.MinValue. For example, A,B,C
                        ' with A deleted becomes B,C,empty, which keeps filled slots packed at the
                        ' front for append.
                        For i1 = i + 1 To o日割.開始日フィールド_リスト.Count - 1
                            int開始日 = CInt(o日割.開始日フィールド_リスト(i1).GetValue(io月単位情報))
                            int終了日 = CInt(o日割.終了日フィールド_リスト(i1).GetValue(io月単位情報))
                            o日割.開始日フィールド_リスト(i1 - 1).SetValue(io月単位情報, int開始日)
                            o日割.終了日フィールド_リスト(i1 - 1).SetValue(io月単位情報, int終了日)
                            o日割.開始日フィールド_リスト(i1).SetValue(io月単位情報, Integer.MinValue)
                            o日割.終了日フィールド_リスト(i1).SetValue(io月単位情報, Integer.MinValue)
                        Next
                    End If
                    ' The 日割有無 flag is not changed here, even when the only period is removed.
                    Return True
                End If
            Next
            Return False
        End Function

        Public Shared Function f_clearAll日割期間(ByVal io月単位情報 As c請求_月単位情報, ByVal iサービス種類 As Integer) As Boolean
            Return f_clearAll日割期間(io月単位情報, Format(iサービス種類, "00"))
        End Function
        Public Shared Function f_clearAll日割期間(ByVal io月単位情報 As c請求_月単位情報, ByVal iサービス種類 As String) As Boolean
            iサービス種類 = Mid(iサービス種類, 1, 2)  '★いらない情報を削除して判定

            Dim o日割 As c日割フィールド対応情報 = f_init日割情報(io月単位情報, iサービス種類)
            For i As Integer = 0 To o日割.開始日フィールド_リスト.Count - 1
                ' Integer.MinValue is 0 or less, so every other method except ToString treats
                ' these slots as empty. The call always returns True.
                o日割.開始日フィールド_リスト(i).SetValue(io月単位情報, Integer.MinValue)
                o日割.終了日フィールド_リスト(i).SetValue(io月単位情報, Integer.MinValue)
            Next
            o日割.日割有無フィールド.SetValue(io月単位情報, False)
            Return True
        End Function


        Public Shared Function f_find日割期間(ByVal io月単位情報 As c請求_月単位情報, ByVal iサービス種類 As Integer, ByVal i開始日 As Integer, ByVal i終了日 As Integer) As c請求_月単位情報.c日割_期間
            Return f_find日割期間(io月単位情報, Format(iサービス種類, "00"), i開始日, i終了日)
        End Function

		''' <summary>
		''' 日割データを検索して返す。
		''' </summary>
		''' <param name="io月単位情報"></param>
		''' <param name="iサービス種類"></param>
		''' <param name="i開始日"></param>
		''' <param name="i終了日"></param>
		''' <returns></returns>
		Public Shared Function f_find日割期間(ByVal io月単位情報 As c請求_月単位情報, ByVal iサービス種類 As String, ByVal i開始日 As Integer, ByVal i終了日 As Integer) As c請求_月単位情報.c日割_期間
            iサービス種類 = Mid(iサービス種類, 1, 2)  '★いらない情報を削除して判定

            Dim o日割 As c日割フィールド対応情報 = f_init日割情報(io月単位情報, iサービス種類)

            Dim o日割_期間 As c請求_月単位情報.c日割_期間
            Dim intDB開始日 As Integer
            Dim intDB終了日 As Integer
            For i As Integer = 0 To o日割.開始日フィールド_リスト.Count - 1
                intDB開始日 = CInt(o日割.開始日フィールド_リスト(i).GetValue(io月単位情報))
                intDB終了日 = CInt(o日割.終了日フィールド_リスト(i).GetValue(io月単位情報))
                ' Empty slots are skipped, so a blanked pair is never returned.
                If 0 >= intDB開始日 Then
                    Continue For
                End If
                If intDB開始日 = i開始日 AndAlso intDB終了日 = i終了日 Then
                    ' A new c日割_期間 holding the two day values is returned; setting its fields does
                    ' not write back to the slot fields.
                    o日割_期間 = New c請求_月単位情報.c日割_期間()
                    o日割_期間.開始日付 = intDB開始日
                    o日割_期間.終了日付 = intDB終了日
                    Return o日割_期間
                End If
            Next
            Return Nothing
        End Function

        Public Shared Function f_find日割期間途中の日付(ByVal io月単位情報 As c請求_月単位情報, ByVal iサービス種類 As Integer, ByVal i指定日 As Integer) As c請求_月単位情報.c日割_期間
            Return f_find日割期間途中の日付(io月単位情報, Format(iサービス種類, "00"), i指定日)
        End Function

		''' <summary>
		''' 指定された日付を含む日割りを探す
		''' </summary>
		''' <returns>なければNothing</returns>
		''' <remarks>開始日の翌日から終了日までが対象</remarks>
		Public Shared Function f_find日割期間途中の日付(ByVal io月単位情報 As c請求_月単位情報, ByVal iサービス種類 As String, ByVal i指定日 As Integer) As c請求_月単位情報.c日割_期間
            iサービス種類 = Mid(iサービス種類, 1, 2)  '★いらない情報を削除して判定

            Dim o日割 As c日割フィールド対応情報 = f_init日割情報(io月単位情報, iサービス種類)

            Dim o日割_期間 As c請求_月単位情報.c日割_期間
            Dim intDB開始日 As Integer
            Dim intDB終了日 As Integer
            For i As Integer = 0 To o日割.開始日フィールド_リスト.Count - 1
                intDB開始日 = CInt(o日割.開始日フィールド_リスト(i).GetValue(io月単位情報))
                intDB終了日 = CInt(o日割.終了日フィールド_リスト(i).GetValue(io月単位情報))
                If 0 >= intDB開始日 Then
                    Continue For
                End If
                ' The lower bound is strict: for a period of 5 to 10, day 5 gives Nothing, while
                ' days 6 through 10 return the period.
                If intDB開始日 < i指定日 AndAlso i指定日 <= intDB終了日 Then
                    o日割_期間 = New c請求_月単位情報.c日割_期間()
                    o日割_期間.開始日付 = intDB開始日
                    o日割_期間.終了日付 = intDB終了日
                    Return o日割_期間
                End If
            Next
            Return Nothing
        End Function

        Public Shared Function f_find日割期間_指定日を含む(ByVal io月単位情報 As c請求_月単位情報, ByVal iサービス種類 As Integer, ByVal i指定日 As Integer) As c請求_月単位情報.c日割_期間
            Return f_find日割期間_指定日を含む(io月単位情報, Format(iサービス種類, "00"), i指定日)
        End Function


        Public Shared Function f_find日割期間_指定日を含む(ByVal io月単位情報 As c請求_月単位情報, ByVal iサービス種類 As String, ByVal i指定日 As Integer) As c請求_月単位情報.c日割_期間
            iサービス種類 = Mid(iサービス種類, 1, 2)  '★いらない情報を削除して判定

            Dim o日割 As c日割フィールド対応情報 = f_init日割情報(io月単位情報, iサービス種類)

            Dim o日割_期間 As c請求_月単位情報.c日割_期間
            Dim intDB開始日 As Integer
            Dim intDB終了日 As Integer
            For i As Integer = 0 To o日割.開始日フィールド_リスト.Count - 1
                intDB開始日 = CInt(o日割.開始日フィールド_リスト(i).GetValue(io月単位情報))
                intDB終了日 = CInt(o日割.終了日フィールド_リスト(i).GetValue(io月単位情報))
                If 0 >= intDB開始日 Then
                    Continue For
                End If
                ' Both ends are inclusive: for 5 to 10, days 5 through 10 all match. The first
                ' filled slot in list order that contains the day wins.
                If intDB開始日 <= i指定日 AndAlso i指定日 <= intDB終了日 Then
                    o日割_期間 = New c請求_月単位情報.c日割_期間()
                    o日割_期間.開始日付 = intDB開始日
                    o日割_期間.終了日付 = intDB終了日
                    Return o日割_期間
                End If
            Next
            Return Nothing
        End Function

        Public Shared Function f_findFirst日割期間(ByVal io月単位情報 As c請求_月単位情報, ByVal iサービス種類 As Integer) As c請求_月単位情報.c日割_期間
            Return f_findFirst日割期間(io月単位情報, Format(iサービス種類, "00"))
        End Function
		''' <summary>
		''' 見つかった最初の日割期間情報を返す
		''' </summary>
		''' <remarks>日割期間があれば返す</remarks>
		Public Shared Function f_findFirst日割期間(ByVal io月単位情報 As c請求_月単位情報, ByVal iサービス種類 As String) As c請求_月単位情報.c日割_期間
            iサービス種類 = Mid(iサービス種類, 1, 2)  '★いらない情報を削除して判定

            Dim o日割 As c日割フィールド対応情報 = f_init日割情報(io月単位情報, iサービス種類)

            Dim o日割_期間 As c請求_月単位情報.c日割_期間
            Dim intDB開始日 As Integer
            Dim intDB終了日 As Integer
            For i As Integer = 0 To o日割.開始日フィールド_リスト.Count - 1
                intDB開始日 = CInt(o日割.開始日フィールド_リスト(i).GetValue(io月単位情報))
                intDB終了日 = CInt(o日割.終了日フィールド_リスト(i).GetValue(io月単位情報))
                If 0 >= intDB開始日 Then
                    Continue For
                End If
                ' The first filled slot in list order is returned, which is not necessarily the
                ' one with the earliest start day.
                o日割_期間 = New c請求_月単位情報.c日割_期間()
                o日割_期間.開始日付 = intDB開始日
                o日割_期間.終了日付 = intDB終了日
                Return o日割_期間
            Next
            Return Nothing
        End Function


        ''' <summary>
        ''' 日割り情報の期間が重なっていないかチェックする
        ''' </summary>
        ''' <returns>重なっている日割りがあれば返す、なければnull</returns>
        ''' <remarks>重なっている場合の戻り値は適当です。</remarks>
		Public Shared Function f_check日割期間の重なり(ByVal io月単位情報 As c請求_月単位情報, ByVal iサービス種類 As Integer, ByVal i開始日 As Integer, ByVal i終了日 As Integer, ByVal i対象外とする開始日 As Integer, ByVal i対象外とする終了日 As Integer) As c請求_月単位情報.c日割_期間
            Return f_check日割期間の重なり(io月単位情報, Format(iサービス種類, "00"), i開始日, i終了日, i対象外とする開始日, i対象外とする終了日)
        End Function

        Public Shared Function f_check日割期間の重なり(ByVal io月単位情報 As c請求_月単位情報, ByVal iサービス種類 As String, ByVal i開始日 As Integer, ByVal i終了日 As Integer, ByVal i対象外とする開始日 As Integer, ByVal i対象外とする終了日 As Integer) As c請求_月単位情報.c日割_期間
            iサービス種類 = Mid(iサービス種類, 1, 2)  '★いらない情報を削除して判定

            Dim o日割 As c日割フィールド対応情報 = f_init日割情報(io月単位情報, iサービス種類)

            Dim o日割_期間 As c請求_月単位情報.c日割_期間
            Dim intDB開始日 As Integer
            Dim intDB終了日 As Integer
            For i As Integer = 0 To o日割.開始日フィールド_リスト.Count - 1
                intDB開始日 = CInt(o日割.開始日フィールド_リスト(i).GetValue(io月単位情報))
                intDB終了日 = CInt(o日割.終了日フィールド_リスト(i).GetValue(io月単位情報))
                If 0 >= intDB開始日 Then
                    Continue For
                End If
                ' An exact match of the requested period ends the scan with Nothing. This happens
                ' before the exclusion test and without looking at later slots.
                If intDB開始日 = i開始日 AndAlso i終了日 = intDB終了日 Then 'まったく同じ時
                    Return Nothing
                End If
                ' A slot equal to the excluded pair is skipped, so it never counts as an overlap.
                If intDB開始日 = i対象外とする開始日 AndAlso intDB終了日 = i対象外とする終了日 Then '対象外とする場合は無視
                    Continue For
                End If
                ' Together the three tests catch any overlap of inclusive ranges: requested start
                ' inside the slot, requested end inside it, or slot start inside the request. With
                ' a slot of 10 to 20, requests 5-12, 15-25 and 5-25 return it, while 21-25 does
                ' not.
                If (intDB開始日 <= i開始日 AndAlso i開始日 <= intDB終了日) OrElse (intDB開始日 <= i終了日 AndAlso i終了日 <= intDB終了日) OrElse (i開始日 <= intDB開始日 AndAlso intDB開始日 <= i終了日) Then
                    o日割_期間 = New c請求_月単位情報.c日割_期間()
                    o日割_期間.開始日付 = intDB開始日
                    o日割_期間.終了日付 = intDB終了日
                    Return o日割_期間
                End If
            Next
            Return Nothing
        End Function
    End Class

    Public Enum enチェックオプション_月単位サービス As Integer
        全てをチェック = 0
        定期巡回_訪問介護看護費区分はチェックしない = 1
        被保険者証タブ画面でのチェック = 2
        公費情報タブ画面でのチェック = 3
    End Enum
End Class
