' Works out short-stay billing attributes for one monthly record from its service type and
' service-code name, and keeps per-item selections in numbered general-purpose slots. Read-only
' properties look for marker substrings in 対象_サービスコード名称 and return numbered labels such as
' "1.従来型個室" or "2.該当". Read-write properties share one pattern: the setter stores a short tag plus
' the value (for example "送迎：" & value) in a slot, and the getter removes that tag with Replace. A
' getter and its setter test the same service-type gate. When the type fails the gate, the getter
' returns a fixed default ("1.非該当", "1.なし" or "") and the setter discards the value.
Option Strict Off

Imports FCLib

Partial Public Class c月間DB_データ
    Implements IComparable
    Implements I介護スケジュール_初回加算

#Region "属性"

    ''' <summary>
    ''' Gives the room type for short-stay codes by testing the service type first and then
    ''' substrings of the code name. Within each branch the first test that matches returns, so the
    ''' order of the tests decides the result when a name has more than one marker. Example: type 21
    ''' with a name that contains "Ⅱ" and "ユ短" fails the tests for 1, 2 and 3, then returns
    ''' "4.ユニット型個室的多床室". Any type or name that no test matches falls through to "".
    ''' </summary>
    Public ReadOnly Property 対象_短期_居住の種類 As String
        Get

            Dim サービス種類 As Integer
            Dim work As String

            サービス種類 = fc.ToInt(対象_サービス種類)
            work = 対象_サービスコード名称

            ' "Ⅰ" and "Ⅱ" are separate full-width Roman numeral characters, so a search for "Ⅰ"
            ' does not match inside "Ⅱ".
            If 21 = サービス種類 OrElse 24 = サービス種類 Then
                If 0 < InStr(work, "Ⅰ") AndAlso 0 = InStr(work, "ユ短") Then
                    Return "1.従来型個室"
                End If
                If 0 < InStr(work, "Ⅱ") AndAlso 0 = InStr(work, "ユ短") Then
                    Return "2.多床室"
                End If
                If 0 < InStr(work, "Ⅰ") AndAlso 0 < InStr(work, "ユ短") Then
                    Return "3.ユニット型個室"
                End If
                If 0 < InStr(work, "Ⅱ") AndAlso 0 < InStr(work, "ユ短") Then
                    Return "4.ユニット型個室的多床室"
                End If
            ElseIf 22 = サービス種類 OrElse 25 = サービス種類 Then
                ' When an upper-case "Ⅰ" is present, the lower-case numerals ⅰ/ⅱ mean an
                ' individual room and ⅲ/ⅳ mean a shared room; "ユ老" picks the unit-type labels 3
                ' and 4. Without "Ⅰ", only ⅰ/ⅱ are tested.
                If 0 < InStr(work, "Ⅰ") Then
                    If 0 < InStr(work, "ⅰ") OrElse 0 < InStr(work, "ⅱ") Then
                        If 0 = InStr(work, "ユ老") Then
                            Return "1.従来型個室"
                        End If
                    End If
                    If 0 < InStr(work, "ⅲ") OrElse 0 < InStr(work, "ⅳ") Then
                        If 0 = InStr(work, "ユ老") Then
                            Return "2.多床室"
                        End If
                    End If
                    If 0 < InStr(work, "ⅰ") OrElse 0 < InStr(work, "ⅱ") Then
                        If 0 < InStr(work, "ユ老") Then
                            Return "3.ユニット型個室"
                        End If
                    End If
                    If 0 < InStr(work, "ⅲ") OrElse 0 < InStr(work, "ⅳ") Then
                        If 0 < InStr(work, "ユ老") Then
                            Return "4.ユニット型個室的多床室"
                        End If
                    End If
                Else
                    If 0 < InStr(work, "ユ老") Then
                        If 0 < InStr(work, "ⅰ") Then
                            Return "3.ユニット型個室"
                        End If
                        If 0 < InStr(work, "ⅱ") Then
                            Return "4.ユニット型個室的多床室"
                        End If
                    Else
                        If 0 < InStr(work, "ⅰ") Then
                            Return "1.従来型個室"
                        End If
                        If 0 < InStr(work, "ⅱ") Then
                            Return "2.多床室"
                        End If
                    End If
                End If
            ElseIf 23 = サービス種類 OrElse 26 = サービス種類 Then
                ' A hospital name without a unit marker always returns inside this block. It
                ' returns 1 for the numeral pairs listed, such as "Ⅱⅱ", and 2 for anything else,
                ' so the later tests never see such a name.
                If 0 = InStr(work, "ユ型") AndAlso 0 = InStr(work, "予ユ") Then
                    If 0 < InStr(work, "病院療養短期") OrElse 0 < InStr(work, "病院療短") Then
                        If 0 < InStr(work, "Ⅰⅰ") OrElse 0 < InStr(work, "Ⅰⅱ") OrElse 0 < InStr(work, "Ⅰⅲ") Then
                            Return "1.従来型個室"
                        End If
                        If 0 < InStr(work, "Ⅱⅰ") OrElse 0 < InStr(work, "Ⅱⅱ") Then
                            Return "1.従来型個室"
                        End If
                        If 0 < InStr(work, "Ⅲⅰ") Then
                            Return "1.従来型個室"
                        End If
                        Return "2.多床室"
                    End If
                End If
                ' Handles the clinic name the same way: a lower-case ⅰ, ⅱ or ⅲ gives 1 and
                ' anything else gives 2.
                If 0 = InStr(work, "ユ型") AndAlso 0 = InStr(work, "予ユ") Then
                    If 0 < InStr(work, "診療所短期Ⅰ") Then
                        If 0 < InStr(work, "ⅰ") OrElse 0 < InStr(work, "ⅱ") OrElse 0 < InStr(work, "ⅲ") Then
                            Return "1.従来型個室"
                        End If
                        Return "2.多床室"
                    End If
                End If
                ' Handles unit-type hospital names. Every match ends with 3 or 4, so 4 is the
                ' fallback.
                If 0 < InStr(work, "ユ型病院療養短期") OrElse 0 < InStr(work, "ユ型病院療短") OrElse 0 < InStr(work, "予ユ病院療養短期") OrElse 0 < InStr(work, "予ユ病院療短") Then
                    Dim tmp As String
                    ' "短期" is shortened to "短" so that one set of tests covers both spellings.
                    ' Example: "ユ型病院療養短期Ⅱ" becomes "ユ型病院療養短Ⅱ", which matches "短Ⅱ" and gives
                    ' "3.ユニット型個室". The rewrite affects only tmp.
                    tmp = Replace(work, "短期", "短")
                    If 0 < InStr(tmp, "短Ⅰ") OrElse 0 < InStr(tmp, "短Ⅱ") OrElse 0 < InStr(tmp, "短Ⅲ") Then
                        Return "3.ユニット型個室"
                    End If
                    Return "4.ユニット型個室的多床室"
                End If
                ' Any upper-case Ⅰ, Ⅱ or Ⅲ in a unit clinic name gives 3; otherwise the result is
                ' 4.
                If 0 < InStr(work, "ユ型診療所短期") OrElse 0 < InStr(work, "予ユ診療所短期") Then
                    If 0 < InStr(work, "Ⅰ") OrElse 0 < InStr(work, "Ⅱ") OrElse 0 < InStr(work, "Ⅲ") Then
                        Return "3.ユニット型個室"
                    End If
                    Return "4.ユニット型個室的多床室"
                End If
                ' For this name, "Ⅰ" gives the individual-room label and anything else gives the
                ' shared-room label.
                If 0 < InStr(work, "認知症経過型短期") Then
                    If 0 < InStr(work, "Ⅰ") Then
                        Return "1.従来型個室"
                    End If
                    Return "2.多床室"
                End If
                ' Names with no lower-case numeral are rewritten so the tests below can find one.
                ' "短期Ⅰ" becomes "短Ⅰ" and then "ⅰ", and "短Ⅱ" becomes "ⅱ". The rewrite changes only
                ' the local work, not the code name itself.
                If 0 = InStr(work, "ⅰ") AndAlso 0 = InStr(work, "ⅱ") Then
                    work = Replace(work, "短期Ⅰ", "短Ⅰ")
                    work = Replace(work, "短Ⅰ", "ⅰ")
                    work = Replace(work, "短期Ⅱ", "短Ⅱ")
                    work = Replace(work, "短Ⅱ", "ⅱ")
                End If
                ' In the generic fallback, ⅰ/ⅱ give 1/2 when neither "予ユ" nor "ユ型" is present, and
                ' 3/4 when either one is.
                If 0 < InStr(work, "ⅰ") AndAlso 0 = InStr(work, "予ユ") AndAlso 0 = InStr(work, "ユ型") Then
                    Return "1.従来型個室"
                End If
                If 0 < InStr(work, "ⅱ") AndAlso 0 = InStr(work, "予ユ") AndAlso 0 = InStr(work, "ユ型") Then
                    Return "2.多床室"
                End If
                If 0 < InStr(work, "ⅰ") Then
                    If 0 < InStr(work, "予ユ") OrElse 0 < InStr(work, "ユ型") Then
                        Return "3.ユニット型個室"
                    End If
                End If
                If 0 < InStr(work, "ⅱ") Then
                    If 0 < InStr(work, "予ユ") OrElse 0 < InStr(work, "ユ型") Then
                        Return "4.ユニット型個室的多床室"
                    End If
                End If
            ElseIf "2A" = Mid(対象_サービス種類.ToString, 1, 2) OrElse "2B" = Mid(対象_サービス種類.ToString, 1, 2) Then
                ' The "2A"/"2B" prefix is reached only when none of the integer types matched. A
                ' name with no "ユ" gives 1 or 2; a name with any "ユ" gives 3 or 4, depending on ⅰ
                ' or ⅱ. A name with neither numeral falls through to "".
                If 0 = InStr(work, "ユ") AndAlso 0 = InStr(work, "予ユ") Then
                    If 0 < InStr(work, "ⅰ") Then
                        Return "1.従来型個室"
                    End If
                    If 0 < InStr(work, "ⅱ") Then
                        Return "2.多床室"
                    End If
                Else
                    If 0 < InStr(work, "ⅰ") Then
                        Return "3.ユニット型個室"
                    End If
                    If 0 < InStr(work, "ⅱ") Then
                        Return "4.ユニット型個室的多床室"
                    End If
                End If
            End If
            Return ""

        End Get
    End Property

    ''' <summary>
    ''' The result depends only on the code name, for every service type: "30日超" anywhere in it
    ''' gives "2.該当".
    ''' </summary>
    Public ReadOnly Property 対象_短期_30日超過フラグ As String
        Get
            ' IIf returns Object; Option Strict Off lets it convert to the String return type
            ' without a cast.
            Return IIf(0 < InStr(対象_サービスコード名称, "30日超"),
                       "2.該当",
                       "1.非該当"
                       )

        End Get
    End Property

    ''' <summary>
    ''' Types 23, 26 and the "2A"/"2B" prefixes use the value stored in slot 24 unless the name
    ''' shows a reduction. All other types derive the result from the name alone, and writes to them
    ''' are dropped.
    ''' </summary>
    Public Property 対象_短期_夜勤勤務条件基準外 As String
        Get
            If 23 = fc.ToInt(対象_サービス種類) OrElse 26 = fc.ToInt(対象_サービス種類) Then
                GoTo 短期療養介護
            End If
            If "2A" = Mid(対象_サービス種類, 1, 2) Then
                GoTo 短期療養介護
            End If
            If "2B" = Mid(対象_サービス種類, 1, 2) Then
                GoTo 短期療養介護
            End If

            ' For the other types any "・夜" counts as a reduction. This also covers names
            ' containing "・夜勤減".
            Return IIf(0 < InStr(対象_サービスコード名称, "・夜"),
                       "6.減算型",
                       "1.基準型"
                       )

短期療養介護:
            ' A reduction marker in the name overrides the stored slot value. In that case a value
            ' set through the setter is not read back.
            If 0 < InStr(対象_サービスコード名称, "・夜勤減") OrElse 0 < InStr(対象_サービスコード名称, "・夜減") Then
                Return "6.減算型"
            End If
            ' Replace removes the tag wherever it occurs, so the stored "夜勤：1.基準型" reads back as
            ' "1.基準型".
            Return Replace(対象_個別項目24, "夜勤：", "")

        End Get
        Set(ByVal value As String)
            If 23 = fc.ToInt(対象_サービス種類) OrElse 26 = fc.ToInt(対象_サービス種類) Then
                GoTo 短期療養介護
            End If
            If "2A" = Mid(対象_サービス種類, 1, 2) Then
                GoTo 短期療養介護
            End If
            If "2B" = Mid(対象_サービス種類, 1, 2) Then
                GoTo 短期療養介護
            End If
            ' Types outside the gate leave slot 24 unchanged.
            Exit Property
短期療養介護:
            対象_個別項目24 = "夜勤：" & value
        End Set
    End Property


    ''' <summary>
    ''' Only types 22, 23 and the "2A" prefix can report a day-use length; every other type returns
    ''' "1.非該当" at once.
    ''' </summary>
    Public ReadOnly Property 対象_短期_日帰りショート As String
        Get
            Dim サービス種類 As Integer
            サービス種類 = fc.ToInt(対象_サービス種類)
            If 22 = サービス種類 OrElse 23 = サービス種類 Then
                GoTo 特定施設入居者生活介護
            End If
            If "2A" = Mid(対象_サービス種類, 1, 2) Then
                GoTo 特定施設入居者生活介護
            End If
            Return ("1.非該当")
特定施設入居者生活介護:

            Dim lngStart As Integer
            Dim lngWork As Integer
            Dim work_所要時間 As String

            ' Only the part of the name that the helper returns for "・" is searched, so digits
            ' after that point do not affect the result.
            work_所要時間 = fc.s文字関係.Mid_指定文字直前まで(対象_サービスコード名称, "・")

            lngStart = InStr(work_所要時間, "特定")
            If 0 < lngStart Then
                ' The full-width digits are tested in the order １, ２, ３, so the first one present
                ' wins. Example: a segment "…特定２" gives "6.4H以上6H未満". A segment without "特定" or
                ' without any of these digits gives "1.非該当".
                lngWork = InStr(work_所要時間, "１")
                If 0 < lngWork Then
                    Return ("4.3H以上4H未満")
                End If
                lngWork = InStr(work_所要時間, "２")
                If 0 < lngWork Then
                    Return ("6.4H以上6H未満")
                End If
                lngWork = InStr(work_所要時間, "３")
                If 0 < lngWork Then
                    Return ("8.6H以上8H未満")
                End If
            End If
            Return ("1.非該当")


        End Get


    End Property

    ''' <summary>
    ''' This property and the slot properties below gate on Intサービス種類 and サービス種類 rather than on
    ''' 対象_サービス種類. Types 21 to 26 and the "2A"/"2B" prefixes qualify.
    ''' </summary>
    Public ReadOnly Property 対象_短期_ユニットケア体制未整備 As String
        Get
            If 21 <= Intサービス種類 AndAlso Intサービス種類 <= 26 Then
                GoTo 短期療養介護
            End If
            If "2A" = Mid(サービス種類, 1, 2) Then
                GoTo 短期療養介護
            End If
            If "2B" = Mid(サービス種類, 1, 2) Then
                GoTo 短期療養介護
            End If

            Return "1.非該当"

短期療養介護:
            ' For qualifying types, "・未" in the code name gives "2.該当"; there is no stored slot.
            Return IIf(0 < InStr(対象_サービスコード名称, "・未"),
                       "2.該当",
                       "1.非該当"
                       )

        End Get
    End Property

    ''' <summary>
    ''' The value is kept in slot 01 under the "送迎：" tag. For non-qualifying types the getter
    ''' reports "1.非該当" and the setter leaves the slot unchanged.
    ''' </summary>
    Public Property 対象_短期_送迎 As String
        Get
            If 21 <= Intサービス種類 AndAlso Intサービス種類 <= 26 Then
                GoTo 短期療養介護
            End If
            If "2A" = Mid(サービス種類, 1, 2) Then
                GoTo 短期療養介護
            End If
            If "2B" = Mid(サービス種類, 1, 2) Then
                GoTo 短期療養介護
            End If

            Return "1.非該当"

短期療養介護:
            Return Replace(対象_個別項目01, "送迎：", "")

        End Get
        Set(ByVal value As String)
            If 21 <= Intサービス種類 AndAlso Intサービス種類 <= 26 Then
                GoTo 短期療養介護
            End If
            If "2A" = Mid(サービス種類, 1, 2) Then
                GoTo 短期療養介護
            End If
            If "2B" = Mid(サービス種類, 1, 2) Then
                GoTo 短期療養介護
            End If
            Exit Property
短期療養介護:
            対象_個別項目01 = "送迎：" & value
        End Set
    End Property
    ''' <summary>
    ''' Uses the same gate and round-trip as the pickup item, with slot 02 and the "療養：" tag.
    ''' </summary>
    Public Property 対象_短期_療養食 As String
        Get
            If 21 <= Intサービス種類 AndAlso Intサービス種類 <= 26 Then
                GoTo 短期療養介護
            End If
            If "2A" = Mid(サービス種類, 1, 2) Then
                GoTo 短期療養介護
            End If
            If "2B" = Mid(サービス種類, 1, 2) Then
                GoTo 短期療養介護
            End If

            Return "1.非該当"
短期療養介護:
            Return Replace(対象_個別項目02, "療養：", "")

        End Get
        Set(ByVal value As String)
            If 21 <= Intサービス種類 AndAlso Intサービス種類 <= 26 Then
                GoTo 短期療養介護
            End If
            If "2A" = Mid(サービス種類, 1, 2) Then
                GoTo 短期療養介護
            End If
            If "2B" = Mid(サービス種類, 1, 2) Then
                GoTo 短期療養介護
            End If
            Exit Property
短期療養介護:
            対象_個別項目02 = "療養：" & value
        End Set
    End Property

    ''' <summary>
    ''' The gate admits only types 21, 22, 24 and 25; types 23, 26 and the "2A"/"2B" prefixes fall
    ''' to "1.非該当". The value is kept in slot 03.
    ''' </summary>
    Public Property 対象_短期_夜勤職員配置 As String
        Get
            If 21 <= Intサービス種類 AndAlso Intサービス種類 <= 22 Then
                GoTo 短期療養介護
            End If

            If 24 <= Intサービス種類 AndAlso Intサービス種類 <= 25 Then
                GoTo 短期療養介護
            End If
            Return "1.非該当"

短期療養介護:
            Return Replace(対象_個別項目03, "夜配：", "")
        End Get
        Set(ByVal value As String)
            If 21 <= Intサービス種類 AndAlso Intサービス種類 <= 22 Then
                GoTo 短期療養介護
            End If

            If 24 <= Intサービス種類 AndAlso Intサービス種類 <= 25 Then
                GoTo 短期療養介護
            End If
            Exit Property

短期療養介護:
            対象_個別項目03 = "夜配：" & value
        End Set
    End Property

    ''' <summary>
    ''' The gate is the widest in this group: types 21 to 26, the "2A"/"2B" prefixes, and also 38
    ''' and 39. The value is kept in slot 04 under "認急：".
    ''' </summary>
    Public Property 対象_短期_認知症行動心理症状緊急対応 As String
        Get
            If 21 <= Intサービス種類 AndAlso Intサービス種類 <= 26 Then
                GoTo 短期療養介護
            End If
            If "2A" = Mid(サービス種類, 1, 2) Then
                GoTo 短期療養介護
            End If
            If "2B" = Mid(サービス種類, 1, 2) Then
                GoTo 短期療養介護
            End If

            If 38 = Intサービス種類 Then
                GoTo 短期療養介護
            End If

            If 39 = Intサービス種類 Then
                GoTo 短期療養介護
            End If
            Return "1.非該当"

短期療養介護:
            Return Replace(対象_個別項目04, "認急：", "")
        End Get
        Set(ByVal value As String)
            If 21 <= Intサービス種類 AndAlso Intサービス種類 <= 26 Then
                GoTo 短期療養介護
            End If
            If "2A" = Mid(サービス種類, 1, 2) Then
                GoTo 短期療養介護
            End If
            If "2B" = Mid(サービス種類, 1, 2) Then
                GoTo 短期療養介護
            End If

            If 38 = Intサービス種類 Then
                GoTo 短期療養介護
            End If

            If 39 = Intサービス種類 Then
                GoTo 短期療養介護
            End If
            Exit Property

短期療養介護:
            対象_個別項目04 = "認急：" & value
        End Set


    End Property

    ''' <summary>
    ''' The gate admits types 21 to 23 and the "2A" prefix, but not "2B" or types 24 to 26. The
    ''' value is kept in slot 05.
    ''' </summary>
    Public Property 対象_短期_緊急短期入所受入加算 As String
        Get
            If 21 <= Intサービス種類 AndAlso Intサービス種類 <= 23 Then
                GoTo 短期療養介護
            End If

            If "2A" = Mid(サービス種類, 1, 2) Then
                GoTo 短期療養介護
            End If
            Return "1.非該当"

短期療養介護:
            Return Replace(対象_個別項目05, "緊ネ：", "")
        End Get
        Set(ByVal value As String)
            If 21 <= Intサービス種類 AndAlso Intサービス種類 <= 23 Then
                GoTo 短期療養介護
            End If
            If "2A" = Mid(サービス種類, 1, 2) Then
                GoTo 短期療養介護
            End If
            Exit Property

短期療養介護:
            対象_個別項目05 = "緊ネ：" & value
        End Set
    End Property

    ''' <summary>
    ''' Non-qualifying types read as "1.なし" instead of "1.非該当". The value is kept in slot 23 under
    ''' "認ケ：".
    ''' </summary>
    Public Property 対象_短期_認知症専門ケア加算 As String
        Get
            If 21 <= Intサービス種類 AndAlso Intサービス種類 <= 26 Then
                GoTo 短期療養介護
            End If
            If "2A" = Mid(サービス種類, 1, 2) Then
                GoTo 短期療養介護
            End If
            If "2B" = Mid(サービス種類, 1, 2) Then
                GoTo 短期療養介護
            End If
            Return "1.なし"

短期療養介護:
            Return Replace(対象_個別項目23, "認ケ：", "")
        End Get
        Set(ByVal value As String)
            If 21 <= Intサービス種類 AndAlso Intサービス種類 <= 26 Then
                GoTo 短期療養介護
            End If
            If "2A" = Mid(サービス種類, 1, 2) Then
                GoTo 短期療養介護
            End If
            If "2B" = Mid(サービス種類, 1, 2) Then
                GoTo 短期療養介護
            End If
            Exit Property

短期療養介護:
            対象_個別項目23 = "認ケ：" & value
        End Set
    End Property
    ''' <summary>
    ''' The "2A" test reads サービス種類 and the "2B" test reads 対象_サービス種類, so either source can admit the
    ''' record. The value is kept in slot 22 under "重認：".
    ''' </summary>
    Public Property 対象_短期_重度認知症疾患療養体制加算 As String
        Get
            If "2A" = Mid(サービス種類, 1, 2) OrElse "2B" = Mid(対象_サービス種類, 1, 2) Then

                Return Replace(対象_個別項目22, "重認：", "")
            Else
                Return "1.なし"
            End If
        End Get
        Set(ByVal value As String)
            If "2A" = Mid(サービス種類, 1, 2) OrElse "2B" = Mid(対象_サービス種類, 1, 2) Then
                対象_個別項目22 = "重認：" & value
            End If

        End Set

    End Property

    ''' <summary>
    ''' This property and the next two apply only to type 21 and use slots 06, 07 and 08. Other
    ''' types read "1.非該当" and their writes are dropped.
    ''' </summary>
    Public Property 対象_21_看護体制ⅠorⅢ As String
        Get
            If 21 = Intサービス種類 Then
                Return Replace(対象_個別項目06, "看1：", "")
            Else
                Return "1.非該当"
            End If
        End Get
        Set(ByVal value As String)
            If 21 = Intサービス種類 Then
                対象_個別項目06 = "看1：" & value
            End If
        End Set

    End Property

    Public Property 対象_21_看護体制ⅡorⅣ As String
        Get
            If 21 = Intサービス種類 Then
                Return Replace(対象_個別項目07, "看2：", "")
            Else
                Return "1.非該当"
            End If
        End Get
        Set(ByVal value As String)
            If 21 = Intサービス種類 Then
                対象_個別項目07 = "看2：" & value
            End If
        End Set
    End Property

    Public Property 対象_21_在宅中重度者受入 As String
        Get
            If 21 = Intサービス種類 Then
                Return Replace(対象_個別項目08, "21受：", "")
            Else
                Return "1.非該当"
            End If
        End Get
        Set(ByVal value As String)
            If 21 = Intサービス種類 Then
                対象_個別項目08 = "21受：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The getter admits types 21 and 24, but the setter writes slot 09 for every type. A value set
    ''' on any other type is stored and still reads back as "1.非該当".
    ''' </summary>
    Public Property 対象_21_機能訓練 As String
        Get
            If 21 = Intサービス種類 OrElse 24 = Intサービス種類 Then
                Return Replace(対象_個別項目09, "機能：", "")
            Else
                Return "1.非該当"
            End If
        End Get
        Set(ByVal value As String)

            対象_個別項目09 = "機能：" & value
        End Set
    End Property

    ''' <summary>
    ''' Applies to types 21 and 24 through slot 11. Other types read "" rather than a numbered
    ''' default.
    ''' </summary>
    Public Property 対象_21_個別機能訓練加算 As String
        Get
            If 21 = Intサービス種類 OrElse 24 = Intサービス種類 Then
                Return Replace(対象_個別項目11, "個別：", "")
            Else
                Return ""
            End If
        End Get
        Set(ByVal value As String)
            If 21 = Intサービス種類 OrElse 24 = Intサービス種類 Then
                対象_個別項目11 = "個別：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Applies to type 21 only, through slot 12, and reads "" for other types.
    ''' </summary>
    Public Property 対象_21_医療連携強化加算 As String
        Get
            If 21 = Intサービス種類 Then
                Return Replace(対象_個別項目12, "医療：", "")
            Else
                Return ""
            End If
        End Get
        Set(ByVal value As String)
            If 21 = Intサービス種類 Then
                対象_個別項目12 = "医療：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Applies to type 21 only, through slot 13 under "長期：", and reads "" for other types.
    ''' </summary>
    Public Property 対象_21_長期利用減算 As String
        Get
            If 21 = Intサービス種類 Then
                Return Replace(対象_個別項目13, "長期：", "")
            Else
                Return ""
            End If
        End Get
        Set(ByVal value As String)
            If 21 = Intサービス種類 Then
                対象_個別項目13 = "長期：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Applies to types 21 and 24 through slot 14. The setter uses the same gate, so writes for
    ''' other types are dropped.
    ''' </summary>
    Public Property 対象_短期_生活相談員配置等加算 As String
        Get
            If 21 = Intサービス種類 OrElse 24 = Intサービス種類 Then
                Return Replace(対象_個別項目14, "生配：", "")
            Else
                Return ""
            End If
        End Get
        Set(ByVal value As String)
            If 21 = Intサービス種類 OrElse 24 = Intサービス種類 Then
                対象_個別項目14 = "生配：" & value
            End If
        End Set
    End Property
#End Region


End Class
