' Holds one month's billing record and gives typed views over fields whose names carry a
' two-character service-type code at characters 4–5. The proration property reads and writes those
' fields by reflection over MyPublicFields, choosing each field by a name fragment plus that code.
' The other per-type accessors choose fields with explicit branches on the code. The code-77
' medical home-nursing reduction is kept in one monthly slot and three proration slots, chosen by
' matching a start/end pair against the stored proration periods. The rest covers a key-format
' check, a yyyymm month turned into a Date, shared print-sort settings and a per-type benefit cap
' lookup.
Partial Public Class c請求_月単位情報
    ''' <summary>
    ''' Returns or stores the two proration periods of one service type; the code is compared with
    ''' characters 4–5 of each field name, so a field named 対象_13_給付単位_日割1_開始日 belongs to code "13".
    ''' </summary>
    Public Property _p日割り_情報(ByVal iサービス種類 As String) As c日割り_情報()

        Get
            ' Only the first two characters take part in matching, so "131111" and "13" select the
            ' same fields; a shorter string is kept as it is.
            iサービス種類 = Mid(iサービス種類, 1, 2)

            Dim bl日割有無 As Boolean = False
            ' Integer.MinValue is the empty marker; it stays when no field of the requested type
            ' matches and reaches the returned periods unchanged.
            Dim StartDay As Integer = Integer.MinValue
            Dim EndDay As Integer = Integer.MinValue
            Dim StartDay2 As Integer = Integer.MinValue
            Dim EndDay2 As Integer = Integer.MinValue
            Dim n日数 As Integer = Integer.MinValue
            Dim n日数_2 As Integer = Integer.MinValue

            Dim fs As System.Reflection.FieldInfo
            ' Every public field is scanned and each fragment test below is independent, so one
            ' field can satisfy more than one test and a later match overwrites an earlier one.
            For Each fs In MyPublicFields
                If InStr(fs.Name, "_給付単位_日割有無") > 0 Then
                    If iサービス種類 = Mid(fs.Name, 4, 2) Then
                        bl日割有無 = fs.GetValue(Me)
                    End If
                End If
                If InStr(fs.Name, "_給付単位_日割1_開始日") > 0 Then
                    If iサービス種類 = Mid(fs.Name, 4, 2) Then
                        StartDay = fs.GetValue(Me)
                    End If
                End If
                If InStr(fs.Name, "_給付単位_日割1_終了日") > 0 Then
                    If iサービス種類 = Mid(fs.Name, 4, 2) Then
                        EndDay = fs.GetValue(Me)
                    End If
                End If
                If InStr(fs.Name, "_給付単位_日割2_開始日") > 0 Then
                    If iサービス種類 = Mid(fs.Name, 4, 2) Then
                        StartDay2 = fs.GetValue(Me)
                    End If
                End If
                If InStr(fs.Name, "_給付単位_日割2_終了日") > 0 Then
                    If iサービス種類 = Mid(fs.Name, 4, 2) Then
                        EndDay2 = fs.GetValue(Me)
                    End If
                End If
                If InStr(fs.Name, "_給付単位_日割日数") > 0 Then
                    If iサービス種類 = Mid(fs.Name, 4, 2) Then
                        n日数 = fs.GetValue(Me)
                    End If
                End If
                If InStr(fs.Name, "_給付単位_日割日数_2") > 0 Then
                    If iサービス種類 = Mid(fs.Name, 4, 2) Then
                        n日数_2 = fs.GetValue(Me)
                    End If
                End If
            Next

            ' The result always has two elements, period 1 first, built only from the start and
            ' end days read above.
            Dim l As New List(Of c日割り_情報)
            l.Add(New c日割り_情報(StartDay, EndDay))
            l.Add(New c日割り_情報(StartDay2, EndDay2))

            Return l.ToArray
        End Get
        Set(ByVal Value As c日割り_情報())
            ' "-01" is turned into "-1", which after truncation is the marker that clears the
            ' proration fields of every service type rather than of one.
            If iサービス種類 = "-01" Then iサービス種類 = "-1"
            iサービス種類 = Mid(iサービス種類, 1, 2)


            ' A non-null array must hold exactly two periods; any other length goes to the
            ' assertion call and no field is written.
            If Not (Value Is Nothing) AndAlso (Value.Length <> 2) Then
                FCLib.fc._Assert(False, "_p日割り_情報：Set エラー")
            Else
                ' A null array becomes a two-element array of Nothing entries, so every group
                ' below takes its empty path and resets the fields of all service types.
                If Value Is Nothing Then Value = New c日割り_情報(1) {}

                ' Each group follows one rule: on the clear marker or a missing period, every
                ' field with that fragment is reset for all service types; otherwise only the
                ' field whose characters 4–5 equal the code receives the value.
                For Each ミュプロ As System.Reflection.FieldInfo In MyPublicFields

                    '-------------------------------------------------------------------------------------------------------------------------
                    '日割り_給付単位_日割有無 -----------------------------------------------------------------------------------------------
                    '-------------------------------------------------------------------------------------------------------------------------
                    If 0 < InStr(ミュプロ.Name, "_給付単位_日割有無") Then
                        ' The flag becomes True when period 1 has a start day, as judged by
                        ' FCLib.mAdo.isNullInt; a Nothing period 1 clears the flags of every type.
                        If ("-1" = iサービス種類) OrElse (Value(0) Is Nothing) Then
                            '　　空に設定
                            ミュプロ.SetValue(Me, False)
                        ElseIf iサービス種類 = Mid(ミュプロ.Name, 4, 2) Then
                            '　　該当データ設定
                            ミュプロ.SetValue(Me, Not FCLib.mAdo.isNullInt(Value(0).日割り_開始日付))
                        End If
                    End If

                    '-------------------------------------------------------------------------------------------------------------------------
                    '日割り_給付単位_日割1_開始日 -------------------------------------------------------------------------------------------
                    '-------------------------------------------------------------------------------------------------------------------------
                    If 0 < InStr(ミュプロ.Name, "_給付単位_日割1_開始日") Then
                        ' Period 1 start and end are emptied with Int32.MinValue, the same marker
                        ' the getter reports for a missing field.
                        If ("-1" = iサービス種類) OrElse (Value(0) Is Nothing) Then
                            '　　空に設定
                            ミュプロ.SetValue(Me, Int32.MinValue)
                        ElseIf iサービス種類 = Mid(ミュプロ.Name, 4, 2) Then
                            '　　該当データ設定 
                            ミュプロ.SetValue(Me, Value(0).日割り_開始日付)
                        End If
                    End If

                    '-------------------------------------------------------------------------------------------------------------------------
                    '日割り_給付単位_日割1_終了日 -------------------------------------------------------------------------------------------
                    '-------------------------------------------------------------------------------------------------------------------------
                    If 0 < InStr(ミュプロ.Name, "_給付単位_日割1_終了日") Then
                        If ("-1" = iサービス種類) OrElse (Value(0) Is Nothing) Then
                            '　　空に設定
                            ミュプロ.SetValue(Me, Int32.MinValue)
                        ElseIf iサービス種類 = Mid(ミュプロ.Name, 4, 2) Then
                            '　　該当データ設定 
                            ミュプロ.SetValue(Me, Value(0).日割り_終了日付)
                        End If
                    End If

                    '-------------------------------------------------------------------------------------------------------------------------
                    '_給付単位_日割2_開始日 -------------------------------------------------------------------------------------------------
                    '-------------------------------------------------------------------------------------------------------------------------
                    If 0 < InStr(ミュプロ.Name, "_給付単位_日割2_開始日") Then
                        ' Period 2 fields depend on Value(1) alone, so passing a first period with
                        ' Nothing as the second keeps period 1 and empties period 2 for every
                        ' service type.
                        If ("-1" = iサービス種類) OrElse (Value(1) Is Nothing) Then
                            '　　空に設定
                            ミュプロ.SetValue(Me, Int32.MinValue)
                        ElseIf iサービス種類 = Mid(ミュプロ.Name, 4, 2) Then
                            '　　該当データ設定
                            ミュプロ.SetValue(Me, Value(1).日割り_開始日付)
                        End If
                    End If

                    '-------------------------------------------------------------------------------------------------------------------------
                    '_給付単位_日割2_終了日 -------------------------------------------------------------------------------------------------
                    '-------------------------------------------------------------------------------------------------------------------------
                    If 0 < InStr(ミュプロ.Name, "_給付単位_日割2_終了日") Then
                        If ("-1" = iサービス種類) OrElse (Value(1) Is Nothing) Then
                            '　　空に設定
                            ミュプロ.SetValue(Me, Int32.MinValue)
                        ElseIf iサービス種類 = Mid(ミュプロ.Name, 4, 2) Then
                            '　　該当データ設定
                            ミュプロ.SetValue(Me, Value(1).日割り_終了日付)
                        End If
                    End If

                    '-------------------------------------------------------------------------------------------------------------------------
                    '_給付単位_日割日数 -----------------------------------------------------------------------------------------------------
                    '-------------------------------------------------------------------------------------------------------------------------
                    If 0 < InStr(ミュプロ.Name, "_給付単位_日割日数") Then
                        ' Day counts come from each period's _p日割り日数; the first period feeds this
                        ' field and the second feeds the "_2" field below.
                        If ("-1" = iサービス種類) OrElse (Value(0) Is Nothing) Then
                            '　　空に設定
                            ミュプロ.SetValue(Me, Int32.MinValue)
                        ElseIf iサービス種類 = Mid(ミュプロ.Name, 4, 2) Then
                            '　　該当データ設定
                            ミュプロ.SetValue(Me, Value(0)._p日割り日数)
                        End If
                    End If

                    '-------------------------------------------------------------------------------------------------------------------------
                    '_給付単位_日割日数_2 ---------------------------------------------------------------------------------------------------
                    '-------------------------------------------------------------------------------------------------------------------------
                    If 0 < InStr(ミュプロ.Name, "_給付単位_日割日数_2") Then
                        ' A Nothing second period resets the second day count of every service
                        ' type, not only the requested one.
                        If ("-1" = iサービス種類) OrElse (Value(1) Is Nothing) Then
                            '　　空に設定
                            ミュプロ.SetValue(Me, Int32.MinValue)
                        ElseIf iサービス種類 = Mid(ミュプロ.Name, 4, 2) Then
                            '　　該当データ設定
                            ミュプロ.SetValue(Me, Value(1)._p日割り日数)
                        End If
                    End If

                Next
            End If
        End Set
    End Property

    '1290-190@
    Public ReadOnly Property _pIs退院時共同指導加算を算定中() As Boolean
        Get

            ' True when either the first or the second occurrence resolves to a non-empty facility
            ' key through the two properties below.
            If (_p退院時共同指導加算_FK_事業所_1回目 <> "") OrElse
                (_p退院時共同指導加算_FK_事業所_2回目 <> "") Then
                Return True
            Else
                Return False    '未算定
            End If

        End Get
    End Property

    Public ReadOnly Property _p退院時共同指導加算_FK_事業所_1回目() As String
        Get
            ' The key is returned only when the stored service type for the first occurrence is
            ' positive and the key is non-empty; a zero or negative type hides a stored key and
            ' yields "".
            Dim str As String
            '
            If (0 < 対象_XX_退院時共同指導加算_サービス種類_1回目) AndAlso (対象_XX_退院時共同指導加算_FK_事業所_1回目 <> "") Then
                str = 対象_XX_退院時共同指導加算_FK_事業所_1回目
            Else
                str = ""
            End If
            Return str
        End Get

    End Property


    Public ReadOnly Property _p退院時共同指導加算_FK_事業所_2回目() As String
        Get
            ' Same rule as the first occurrence, applied to the second-occurrence type and key.
            Dim str As String
            '
            If (0 < 対象_XX_退院時共同指導加算_サービス種類_2回目) AndAlso (対象_XX_退院時共同指導加算_FK_事業所_2回目 <> "") Then
                str = 対象_XX_退院時共同指導加算_FK_事業所_2回目
            Else
                str = ""
            End If
            Return str
        End Get

    End Property

    ''' <summary>
    ''' Codes 13, 63, 76 and 77 each map to their own stored facility key; any other code gives "".
    ''' </summary>
    Public ReadOnly Property _p緊急時訪問看護加算_FK_事業所(ByVal iサービス種類 As Integer) As String
        Get
            If 13 = iサービス種類 Then
                Return 対象_13_緊急時訪問
            ElseIf 63 = iサービス種類 Then
                Return 対象_63_緊急時訪問
            ElseIf 76 = iサービス種類 Then
                Return 対象_76_緊急時訪問
            ElseIf 77 = iサービス種類 Then
                Return 対象_77_緊急時訪問
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Same code-to-field mapping as the emergency-visit key, applied to the special management
    ''' addition.
    ''' </summary>
    Public ReadOnly Property _p特別管理加算_FK_事業所(ByVal iサービス種類 As Integer) As String
        Get
            If 13 = iサービス種類 Then
                Return 対象_13_特別管理
            ElseIf 63 = iサービス種類 Then
                Return 対象_63_特別管理
            ElseIf 76 = iサービス種類 Then
                Return 対象_76_特別管理
            ElseIf 77 = iサービス種類 Then
                Return 対象_77_特別管理
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns the special management category for codes 13, 63, 76 and 77, and "" for any other
    ''' code.
    ''' </summary>
    Public ReadOnly Property _p特別管理加算区分(ByVal iサービス種類 As Integer) As String
        Get
            If 13 = iサービス種類 Then
                Return 対象_13_特別管理加算区分
            ElseIf 63 = iサービス種類 Then
                Return 対象_63_特別管理加算区分
            ElseIf 76 = iサービス種類 Then
                Return 対象_76_特別管理加算区分
            ElseIf 77 = iサービス種類 Then
                Return 対象_77_特別管理加算区分
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Only codes 13, 76 and 77 have a terminal-care field; 63 and every other code give "".
    ''' </summary>
    Public ReadOnly Property _pターミナルケア加算_FK_事業所(ByVal iサービス種類 As Integer) As String
        Get
            If 13 = iサービス種類 Then
                Return 対象_13_ターミナル
            ElseIf 76 = iサービス種類 Then
                Return 対象_76_ターミナル
            ElseIf 77 = iサービス種類 Then
                Return 対象_77_ターミナル
            Else
                Return ""
            End If
        End Get
    End Property


    ''' <summary>
    ''' Per-type flags recording whether each addition has already been counted, one auto-property
    ''' for each pairing of code 13 or 63 with an addition.
    ''' </summary>
    Public Property _13_Is緊急時訪問算定済() As Boolean
    Public Property _63_Is緊急時訪問算定済() As Boolean
    Public Property _13_Is特別管理算定済() As Boolean
    Public Property _63_Is特別管理算定済() As Boolean
    Public Property _13_Isターミナル算定済() As Boolean
    Public Property _63_Isターミナル算定済() As Boolean
    Public Property _13_Is退院時共同算定済() As Boolean
    Public Property _63_Is退院時共同算定済() As Boolean

    ''' <summary>
    ''' The same four flags for codes 76 and 77.
    ''' </summary>
    Public Property _76_Is緊急時訪問算定済() As Boolean
    Public Property _77_Is緊急時訪問算定済() As Boolean
    Public Property _76_Is特別管理算定済() As Boolean
    Public Property _77_Is特別管理算定済() As Boolean
    Public Property _76_Isターミナル算定済() As Boolean
    Public Property _77_Isターミナル算定済() As Boolean
    Public Property _76_Is退院時共同算定済() As Boolean
    Public Property _77_Is退院時共同算定済() As Boolean

    '■ 0103-110
    '2019-0527 請求での 日割期間の設定が 運用上 お作法どおりでないので

    '2020-1111 今はもうこんな変なことはしてないので
    Public Property _p日割も考慮_医療訪問看護減算(ByVal i日割_開始日付 As Integer, ByVal i日割_終了日付 As Integer) As String
        Get
            ' Chooses among the monthly reduction value and three period values for code 77. Get:
            ' a start of 0 after FCLib.mAdo.Null2Int reads the monthly value; otherwise the pair
            ' must equal a stored period exactly, so a stored period 2 of 16 to 31 and a request
            ' of 16 to 31 read the period 2 value. Set: start 0 writes the monthly value and
            ' blanks all three period values; starts 101, 102 and 103 pick period 1, 2 or 3 before
            ' any matching; a matched period is written, the monthly value blanked and the other
            ' periods left alone.
            Dim str As String
            ' In the getter, 101–103 carry no special meaning and are compared with the stored
            ' periods like any other start.
            If 0 = FCLib.mAdo.Null2Int(i日割_開始日付) Then
                '日割1の検索ではない時は
                '＊月単位
                str = 対象_77_医療訪問看護減算

            ElseIf (対象_77_給付単位_日割1_開始日 = i日割_開始日付) AndAlso (対象_77_給付単位_日割1_終了日 = i日割_終了日付) Then
                '＊通常の日割
                str = 対象_77_医療訪問看護減算_日割1

            ElseIf (対象_77_給付単位_日割2_開始日 = i日割_開始日付) AndAlso (対象_77_給付単位_日割2_終了日 = i日割_終了日付) Then
                '＊通常の日割
                str = 対象_77_医療訪問看護減算_日割2

            ElseIf (対象_77_給付単位_日割3_開始日 = i日割_開始日付) AndAlso (対象_77_給付単位_日割3_終了日 = i日割_終了日付) Then
                '＊通常の日割
                str = 対象_77_医療訪問看護減算_日割3


            Else
                '....月単位ではなく、日割期間とは一致しない
                If (FCLib.mAdo.isNullInt(対象_77_給付単位_日割1_開始日) AndAlso (FCLib.mAdo.isNullInt(対象_77_給付単位_日割1_終了日))) Then
                    '■ 0103-110
                    '2019-0527 請求での 日割期間の設定が 運用上 お作法どおりでないので
                    str = cVal._1なし()
                Else
                    ' When no period matches but period 1 is set, the mismatch only goes to debug
                    ' output, and the same "none" value from cVal._1なし() is returned as when
                    ' period 1 is empty.
                    System.Diagnostics.Debug.Print("<Get>日割期間が月単位の日割期間と不一致？ 新規の期間の時はあり得るかも？ In(" & i日割_開始日付 & " - " & i日割_終了日付 & ") ： 月単位(" & 対象_77_給付単位_日割1_開始日 & " - " & 対象_77_給付単位_日割1_終了日 & ", " & _
                            対象_77_給付単位_日割2_開始日 & " - " & 対象_77_給付単位_日割2_終了日 & ", " & _
                            対象_77_給付単位_日割3_開始日 & " - " & 対象_77_給付単位_日割3_終了日 & ")")
                    str = cVal._1なし()
                End If
            End If

            Return str
        End Get
        Set(ByVal Value As String)

            '**************************************************************************
            '日割が含まれない場合   月単位ではなく、日割期間とは一致しない
            '　　新規で入れるときには、日割が無いときにも値が入ってくるが.....
            '**************************************************************************
            If 0 = FCLib.mAdo.Null2Int(i日割_開始日付) Then
                対象_77_医療訪問看護減算 = Value
                対象_77_医療訪問看護減算_日割1 = ""
                対象_77_医療訪問看護減算_日割2 = ""
                対象_77_医療訪問看護減算_日割3 = ""
                '*****************************************************************
            ElseIf 101 = i日割_開始日付 Then
                対象_77_医療訪問看護減算_日割1 = Value
                対象_77_医療訪問看護減算 = ""
            ElseIf 102 = i日割_開始日付 Then
                対象_77_医療訪問看護減算_日割2 = Value
                対象_77_医療訪問看護減算 = ""
            ElseIf 103 = i日割_開始日付 Then
                対象_77_医療訪問看護減算_日割3 = Value
                対象_77_医療訪問看護減算 = ""
                '*****************************************************************
            ElseIf (対象_77_給付単位_日割1_開始日 = i日割_開始日付) AndAlso (対象_77_給付単位_日割1_終了日 = i日割_終了日付) Then
                対象_77_医療訪問看護減算_日割1 = Value
                対象_77_医療訪問看護減算 = ""
                '*****************************************************************
            ElseIf (対象_77_給付単位_日割2_開始日 = i日割_開始日付) AndAlso (対象_77_給付単位_日割2_終了日 = i日割_終了日付) Then
                対象_77_医療訪問看護減算_日割2 = Value
                対象_77_医療訪問看護減算 = ""
                '*****************************************************************
            ElseIf (対象_77_給付単位_日割3_開始日 = i日割_開始日付) AndAlso (対象_77_給付単位_日割3_終了日 = i日割_終了日付) Then
                対象_77_医療訪問看護減算_日割3 = Value
                対象_77_医療訪問看護減算 = ""
                '*****************************************************************
            Else
                '■ 新規追加時以外で、ここへくる場合は、ヤバイ気がする
                Dim b1 = 0 = FCLib.mAdo.Null2Int(対象_77_給付単位_日割1_開始日)
                ' In the setter an unmatched pair is stored in the first period whose start is 0
                ' after Null2Int, trying slot 1 before 2 and 3, and the monthly value is blanked.
                Dim b2 = 0 = FCLib.mAdo.Null2Int(対象_77_給付単位_日割2_開始日)
                Dim b3 = 0 = FCLib.mAdo.Null2Int(対象_77_給付単位_日割3_開始日)

                If (b1) Then
                    対象_77_医療訪問看護減算_日割1 = Value
                    対象_77_医療訪問看護減算 = ""
                ElseIf b2 Then
                    対象_77_医療訪問看護減算_日割2 = Value
                    対象_77_医療訪問看護減算 = ""
                ElseIf b3 Then
                    対象_77_医療訪問看護減算_日割3 = Value
                    対象_77_医療訪問看護減算 = ""
                Else
                    ' When all three periods already have a start, the value is stored nowhere and
                    ' only the debug output records the mismatch.
                    System.Diagnostics.Debug.Print("<Set>日割期間が月単位の日割期間と不一致？ 新規の期間の時はあり得るかも？ In(" & i日割_開始日付 & " - " & i日割_終了日付 & ") ： 月単位(" & 対象_77_給付単位_日割1_開始日 & " - " & 対象_77_給付単位_日割1_終了日 & ", " & _
                            対象_77_給付単位_日割2_開始日 & " - " & 対象_77_給付単位_日割2_終了日 & ", " & _
                            対象_77_給付単位_日割3_開始日 & " - " & 対象_77_給付単位_日割3_終了日 & ")")
                End If
            End If
        End Set
    End Property


    '0144-010
    Public Property Is自社() As Boolean
        Get
            Return mIs自社
        End Get
        Set(ByVal value As Boolean)
            mIs自社 = value
        End Set
    End Property

    Public Property PK_XXメイン() As String
        Get
            Return mPK_XXメイン
        End Get
        Set(value As String)
            mPK_XXメイン = value
        End Set
    End Property
    '  "KY_190100_05483796_1" などをチェック
    Public Function IsPK_XXメインキーOK() As Boolean
        ' Accepts three parts split on "_": a first part starting with "KY", a numeric second part
        ' of at least 200001 and a numeric third part; "KY_200104_123" passes, while
        ' "KY_199912_123" fails the minimum.
        Dim s() As String

        s = Split(PK_XXメイン, "_")
        '
        If s.Length <> 3 Then Return False
        ' Only the first two characters are compared, so a first part such as "KY1" also passes.
        If Mid(s(0), 1, 2) <> "KY" Then 'KY , KY_1
            Return False
        End If
        '
        If FCLib.fc.s文字関係.Is数値(s(1), True, True) = False OrElse
            200001 > FCLib.fc.ToInt(s(1), False) Then
            Return False
        End If
        '
        If FCLib.fc.s文字関係.Is数値(s(2), True, True) = False Then
            Return False
        End If

        '
        Return True
    End Function

    Public Property XX_対象年月() As Integer
        Get
            Return mXX_対象年月
        End Get
        Set(value As Integer)
            mXX_対象年月 = value
        End Set
    End Property

    Public ReadOnly Property XX_対象年月_Date() As Date
        Get
            If XX_対象年月 > 0 Then
                ' XX_対象年月 is read as yyyymm; "/" is floating division, so 202004 gives 2020.04,
                ' which becomes year 2020 when DateSerial takes it as Integer, and Mod 100 gives
                ' month 4.
                Return DateSerial(XX_対象年月 / 100, (XX_対象年月 Mod 100), 1)
            Else
                ' A zero or negative month gives Nothing, which for Date is the default Date
                ' value, not a null reference.
                Return Nothing
            End If
        End Get
    End Property


    Public Property XX_状態() As String
        Get
            Return mXX_状態
        End Get
        Set(value As String)
            mXX_状態 = value
        End Set
    End Property

    Public Property 印刷ソート用_氏名カナ() As String
        Get
            Return m印刷ソート用_氏名カナ
        End Get
        Set(value As String)
            m印刷ソート用_氏名カナ = value
        End Set
    End Property

    Public Property 印刷ソート用_被保険者番号() As String
        Get
            Return m印刷ソート用_被保険者番号
        End Get
        Set(value As String)
            m印刷ソート用_被保険者番号 = value
        End Set
    End Property

    '■ 0514-240
    Public Shared Property 印刷ソート順() As en.印刷_ソート順
        Get
            ' Shared, so a single sort order applies to every instance; setting it through one
            ' record changes it for all.
            Return m印刷ソート順
        End Get
        Set(value As en.印刷_ソート順)
            m印刷ソート順 = value
        End Set
    End Property

    '■ 0514-240
    Public Shared Property 印刷ソート支援事業所ごと As Boolean

    Public Property 印刷ソート用_支援事業所番号 As String
    Public Property 印刷ソート用_支援事業所名カナ As String
    Public Property 印刷ソート用_ケアマネ名 As String


    ''' <summary>
    ''' Integer codes are formatted to two digits before delegating, so 13 becomes "13" and 5
    ''' becomes "05"; the setter delegates too and ends at the same assertion as the string version.
    ''' </summary>
    Public Property サービス種類別_制限給付値(ByVal iサービス種類 As Integer) As Integer
        Get
            Return サービス種類別_制限給付値(Format(iサービス種類, "00"))
        End Get
        Set(Value As Integer)
            サービス種類別_制限給付値(Format(iサービス種類, "00")) = Value
        End Set
    End Property


    ''' <summary>
    ''' Looks up the benefit cap from the first two characters of the code; letter codes are
    ''' compared as strings before any numeric conversion.
    ''' </summary>
    Public Property サービス種類別_制限給付値(ByVal iサービス種類 As String) As Integer
        Get
            ' Starts at 0, the Integer default, which is what an unknown code returns once the
            ' assertion call returns.
            Dim i制限給付値 As Integer
            '
            iサービス種類 = Mid(iサービス種類, 1, 2)
            '
            If "A1" = iサービス種類 Then
                i制限給付値 = 種類_A1_制限給付単位数
            ElseIf "A2" = iサービス種類 Then
                i制限給付値 = 種類_A2_制限給付単位数
            ElseIf "A3" = iサービス種類 Then
                ' A3, A4, A7 and A8 have no cap and return Int32.MinValue, the same empty marker
                ' used by the proration fields.
                i制限給付値 = Int32.MinValue
            ElseIf "A4" = iサービス種類 Then
                i制限給付値 = Int32.MinValue
            ElseIf "A5" = iサービス種類 Then
                i制限給付値 = 種類_A5_制限給付単位数
            ElseIf "A6" = iサービス種類 Then
                i制限給付値 = 種類_A6_制限給付単位数
            ElseIf "A7" = iサービス種類 Then
                i制限給付値 = Int32.MinValue
            ElseIf "A8" = iサービス種類 Then
                i制限給付値 = Int32.MinValue
                '
            ElseIf "2A" = iサービス種類 Then
                i制限給付値 = 種類_2A_制限給付単位数
            ElseIf "2B" = iサービス種類 Then
                i制限給付値 = 種類_2B_制限給付単位数
            Else
                ' Any code that is neither a listed letter code nor a listed number falls through
                ' to Case Else.
                Select Case FCLib.fc.ToInt(iサービス種類, False)

                    Case 11
                        i制限給付値 = 種類_11_制限給付単位数
                    Case 12
                        i制限給付値 = 種類_12_制限給付単位数
                    Case 13
                        i制限給付値 = 種類_13_制限給付単位数

                    Case 14
                        i制限給付値 = 種類_14_制限給付単位数
                    Case 15
                        i制限給付値 = 種類_15_制限給付単位数
                    Case 16
                        i制限給付値 = 種類_16_制限給付単位数
                    Case 17
                        i制限給付値 = 種類_17_制限給付単位数
                    Case 21
                        i制限給付値 = 種類_21_制限給付単位数
                    Case 22
                        i制限給付値 = 種類_22_制限給付単位数
                    Case 23
                        i制限給付値 = 種類_23_制限給付単位数
                    Case 24
                        i制限給付値 = 種類_24_制限給付単位数
                    Case 25
                        i制限給付値 = 種類_25_制限給付単位数
                    Case 26
                        i制限給付値 = 種類_26_制限給付単位数

                    ' Codes 31 and 34 have no cap and return the empty marker.
                    Case 31, 34
                        i制限給付値 = Int32.MinValue

                    Case 61
                        i制限給付値 = 種類_61_制限給付単位数
                    Case 62
                        i制限給付値 = 種類_62_制限給付単位数
                    Case 63
                        i制限給付値 = 種類_63_制限給付単位数
                    Case 64
                        i制限給付値 = 種類_64_制限給付単位数
                    Case 65
                        i制限給付値 = 種類_65_制限給付単位数
                    Case 66
                        i制限給付値 = 種類_66_制限給付単位数
                    Case 67
                        i制限給付値 = 種類_67_制限給付単位数
                    Case 71
                        i制限給付値 = 種類_71_制限給付単位数
                    Case 72
                        i制限給付値 = 種類_72_制限給付単位数
                    Case 73
                        i制限給付値 = 種類_73_制限給付単位数
                    Case 74
                        i制限給付値 = 種類_74_制限給付単位数
                    Case 75
                        i制限給付値 = 種類_75_制限給付単位数
                    Case 76
                        i制限給付値 = 種類_76_制限給付単位数
                    Case 77
                        i制限給付値 = 種類_77_制限給付単位数
                    Case 78
                        i制限給付値 = 種類_78_制限給付単位数
                    Case 68
                        i制限給付値 = 種類_68_制限給付単位数
                    Case 69
                        i制限給付値 = 種類_69_制限給付単位数
                    Case 79
                        i制限給付値 = 種類_79_制限給付単位数

                    '介護予防は対象外
                    Case 27, 28, 38
                        ' Codes 27, 28, 38, 39 and 99 also return Int32.MinValue instead of a cap.
                        i制限給付値 = Int32.MinValue
                    Case 39
                        i制限給付値 = Int32.MinValue
                    Case 99
                        i制限給付値 = Int32.MinValue

                    Case Else
                        ' The message carries the truncated code, so the rejected value can be
                        ' seen.
                        FCLib.fc._Assert(False, "サービス種類が不正 - " & iサービス種類)
                End Select

            End If
            Return i制限給付値
            '
        End Get
        Set(Value As Integer)
            ' The setter never stores anything; every call goes straight to the assertion.
            FCLib.fc._Assert(False, "てすと")
        End Set
    End Property
End Class
