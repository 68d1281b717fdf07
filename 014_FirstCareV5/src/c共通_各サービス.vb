' Converts small-scale multifunctional service data between three forms: free-text service names,
' the en.小規模多機能サービス種別 enum and the integer en予実_Kind codes used for schedule colouring. Name
' helpers shorten official service names or build display labels from the enum, and some labels
' change with the fc_.Is複合型サービス版_認証済み flag or a print flag. Cast helpers turn stored strings or
' integers into the enum and fall back to 未定義 when the flags they test are false. The kind-to-enum
' mappings are not inverses of each other, so a value sent through both directions can come back
' different.
Imports FCLib

Public Class c共通_各サービス

    Public Class 小規模多機能

        ''' <summary>
        ''' Returns the first full-width digit from １ to ５ found in the name, testing the digits in
        ''' ascending order, so a name containing both ３ and １ yields １ wherever they sit. InStrRev
        ''' only chooses which occurrence is sliced, and the slice always equals the digit found.
        ''' With none of the five present it returns an empty string.
        ''' </summary>
        Public Shared Function Get要介護度(ByVal iサービス名称 As String) As String
            Dim チェックリスト() As String = {"１", "２", "３", "４", "５"}
            For Each chk As String In チェックリスト
                Dim pos As Integer = InStrRev(iサービス名称, chk)
                If pos > 0 Then
                    Return iサービス名称.Substring(pos - 1, 1)
                End If
            Next
            Return ""
        End Function

        ''' <summary>
        ''' The name argument matters only for 訪問, where a name containing 看護小規模 gives 訪介 instead of
        ''' 訪問. 未定義, 初期加算, both deduction kinds and any unlisted value return an empty string.
        ''' </summary>
        Public Shared Function Get小規模多機能_略称_最短(ByVal iサービス名称 As String, ByVal iサービスコード As String, ByVal i小規模多機能サービス種別 As en.小規模多機能サービス種別) As String
            Dim strサービス略称1 As String = ""
            Select Case i小規模多機能サービス種別
                Case en.小規模多機能サービス種別.通所
                    strサービス略称1 = "通い"
                Case en.小規模多機能サービス種別.訪問
                    If 0 < InStr(iサービス名称, "看護小規模") Then
                        strサービス略称1 = "訪介"
                    Else
                        strサービス略称1 = "訪問"
                    End If
                Case en.小規模多機能サービス種別.複合型サービス_訪問看護
                    strサービス略称1 = "訪看"
                Case en.小規模多機能サービス種別.宿泊
                    strサービス略称1 = "宿泊"
                Case en.小規模多機能サービス種別.看取り
                    strサービス略称1 = "看取"
                Case en.小規模多機能サービス種別.未定義, en.小規模多機能サービス種別.初期加算, en.小規模多機能サービス種別.訪問看護特別指示減算, en.小規模多機能サービス種別.医療訪問看護減算日割
                    strサービス略称1 = ""
                Case en.小規模多機能サービス種別.短期利用
                    strサービス略称1 = "短期利用"
            End Select

            Return strサービス略称1
        End Function
        ''' <summary>
        ''' The order of these replacements matters. 予防小多機能型居宅介護 contains 小多機能型居宅介護, so replacing
        ''' the shorter text first would produce 予防小規模多機能 instead of 予防小多機能.
        ''' </summary>
        Public Shared Function Get小規模多機能_略称(ByVal iサービス名称 As String) As String
            Dim strサービス略称 As String = Replace(iサービス名称, "小規模多機能型居宅介護", "小規模多機能")
            strサービス略称 = Replace(strサービス略称, "小規模多機能居宅介護", "小規模多機能")
            strサービス略称 = Replace(strサービス略称, "予防小多機能型居宅介護", "予防小多機能")
            strサービス略称 = Replace(strサービス略称, "小多機能型居宅介護", "小規模多機能")
            strサービス略称 = Replace(strサービス略称, "小多機能居宅介護", "小規模多機能")

            strサービス略称 = Replace(strサービス略称, "予小多機能型居宅", "予防小多機能")
            ' Results still longer than ten characters are shortened further. For example,
            ' 予防小多機能型居宅介護初期加算日割 becomes 予防小多機能初期加算日割 (12 characters) above, and then 予小規模初期加算日割
            ' here.
            If 10 < Len(strサービス略称) Then
                strサービス略称 = Replace(strサービス略称, "小規模多機能", "小規模")
                strサービス略称 = Replace(strサービス略称, "予防小多機能", "予小規模")
            End If
            Return strサービス略称
        End Function
        ''' <summary>
        ''' 訪看 and 看取 take their number from the enum's integer value rather than a fixed prefix.
        ''' 未定義 and unlisted values give an empty string.
        ''' </summary>
        Public Shared Function Get小規模多機能サービス名(ByVal enumサービス種別 As en.小規模多機能サービス種別) As String

            Dim strサービス名 As String = ""
            Select Case enumサービス種別
                Case en.小規模多機能サービス種別.通所
                    strサービス名 = "1.通所"
                Case en.小規模多機能サービス種別.訪問
                    strサービス名 = "2.訪問"
                    If fc_.Is複合型サービス版_認証済み Then
                        strサービス名 = "2.訪介"
                    End If
                Case en.小規模多機能サービス種別.宿泊
                    strサービス名 = "3.宿泊"
                Case en.小規模多機能サービス種別.初期加算
                    strサービス名 = "4.初期"
                Case en.小規模多機能サービス種別.訪問看護特別指示減算
                    strサービス名 = "5.減算"
                Case en.小規模多機能サービス種別.医療訪問看護減算日割

                    strサービス名 = "9.減算"
                Case en.小規模多機能サービス種別.複合型サービス_訪問看護
                    strサービス名 = CType(enumサービス種別, Integer) & ".訪看"
                Case en.小規模多機能サービス種別.看取り
                    strサービス名 = CType(enumサービス種別, Integer) & ".看取"
                Case en.小規模多機能サービス種別.短期利用
                    ' 短期利用 must not reach this function. The assertion fires, and if execution
                    ' continues an empty string is returned.
                    fc._Assert(False, "サービス種別: 「短期利用」使用不可")
            End Select
            Return strサービス名

        End Function

        ''' <summary>
        ''' Converts the stored 種別 text through Cast小規模多機能サービス種別 first, so the result also depends
        ''' on the flag tested there.
        ''' </summary>
        Public Shared Function Get小規模多機能サービス名_略称(ByVal サービス種類 As Integer, ByVal 小規模多機能_サービス種別 As String, Optional ByVal is印刷_複合型サービス As Boolean = False) As String
            Return Get小規模多機能サービス名_略称(サービス種類, Cast小規模多機能サービス種別(小規模多機能_サービス種別), is印刷_複合型サービス)
        End Function
        Public Shared Function Get小規模多機能サービス名_略称(ByVal サービス種類 As Integer, ByVal 小規模多機能_サービス種別 As en.小規模多機能サービス種別, Optional ByVal is印刷_複合型サービス As Boolean = False) As String
            Dim strサービス名 As String = ""

            Select Case サービス種類
                ' Builds a base label with the 小 prefix. 訪問 uses 訪介 only for 小規模多機能_減算, and 種別
                ' values not listed leave the label empty.
                Case en予実_Kind.小規模多機能_初期加算, en予実_Kind.小規模多機能_減算, en予実_Kind.小規模多機能_初期加算_日割, en予実_Kind.複合型サービス_初期加算
                    Select Case 小規模多機能_サービス種別
                        Case en.小規模多機能サービス種別.通所
                            strサービス名 = "小(通い)"
                        Case en.小規模多機能サービス種別.訪問
                            If en予実_Kind.小規模多機能_減算 = サービス種類 Then
                                strサービス名 = "小(訪介)"
                            Else
                                strサービス名 = "小(訪問)"
                            End If
                        Case en.小規模多機能サービス種別.複合型サービス_訪問看護
                            strサービス名 = "小(訪看)"
                        Case en.小規模多機能サービス種別.宿泊
                            strサービス名 = "小(宿泊)"
                        Case en.小規模多機能サービス種別.初期加算
                            strサービス名 = "小(初期)"
                        Case en.小規模多機能サービス種別.訪問看護特別指示減算
                            strサービス名 = "小(減算)"
                        Case en.小規模多機能サービス種別.医療訪問看護減算日割
                            strサービス名 = "小(医減)"
                        Case en.小規模多機能サービス種別.看取り
                            strサービス名 = "小(看取)"
                        Case en.小規模多機能サービス種別.短期利用
                            strサービス名 = "小(短期)"

                    End Select

                    ' For 小規模多機能_減算 and 複合型サービス_初期加算 the base label is reworked. When printing,
                    ' each 小 becomes 看小, so 訪問 under 減算 goes from 小(訪介) to 看小(訪介). On screen most
                    ' 種別 get plain words such as 訪問(介), while the deductions and 看取り fall to Case
                    ' Else and keep the 看小 form, for example 看小(減算).
                    If en予実_Kind.小規模多機能_減算 = サービス種類 OrElse en予実_Kind.複合型サービス_初期加算 = サービス種類 Then
                        If is印刷_複合型サービス Then
                            strサービス名 = Replace(strサービス名, "小", "看小")
                        Else
                            Select Case 小規模多機能_サービス種別
                                Case en.小規模多機能サービス種別.通所
                                    strサービス名 = "通い"
                                Case en.小規模多機能サービス種別.訪問
                                    strサービス名 = "訪問(介)"
                                Case en.小規模多機能サービス種別.複合型サービス_訪問看護
                                    strサービス名 = "訪問(看)"
                                Case en.小規模多機能サービス種別.宿泊
                                    strサービス名 = "宿泊"
                                Case en.小規模多機能サービス種別.初期加算
                                    strサービス名 = "初期加算"
                                Case en.小規模多機能サービス種別.短期利用
                                    strサービス名 = "短期利用"
                                Case Else
                                    strサービス名 = Replace(strサービス名, "小", "看小")
                            End Select
                        End If
                    End If
                    ' 未定義 discards whatever was built above and uses a generic name chosen by the
                    ' kind code and the print flag.
                    If 小規模多機能_サービス種別 = en.小規模多機能サービス種別.未定義 Then
                        If en予実_Kind.小規模多機能_減算 = サービス種類 OrElse en予実_Kind.複合型サービス_初期加算 = サービス種類 Then
                            If is印刷_複合型サービス Then
                                strサービス名 = "看護小"
                            Else
                                strサービス名 = "看多機"
                            End If
                        Else
                            strサービス名 = "小規模多"
                        End If
                    End If
                ' The preventive kinds handle only five 種別. Any other value, including 未定義,
                ' returns an empty string.
                Case en予実_Kind.予防小規模_初期加算_日割, en予実_Kind.予防小規模
                    Select Case 小規模多機能_サービス種別
                        Case en.小規模多機能サービス種別.通所
                            strサービス名 = "予小(通)"
                        Case en.小規模多機能サービス種別.訪問
                            strサービス名 = "予小(訪)"
                        Case en.小規模多機能サービス種別.宿泊
                            strサービス名 = "予小(宿)"
                        Case en.小規模多機能サービス種別.初期加算
                            strサービス名 = "予小(初)"
                        Case en.小規模多機能サービス種別.短期利用
                            strサービス名 = "予小(短)"
                    End Select

            End Select
            Return strサービス名
        End Function

        ''' <summary>
        ''' Both short-stay variants and 小規模多機能_宿泊日割 become 宿泊. An unmatched code leaves the local
        ''' at its default, so the enum member with value zero is returned.
        ''' </summary>
        Public Shared Function 予定管理色サービス種類To小規模多機能サービス種別(ByVal 色判定用サービス種類 As Integer) As en.小規模多機能サービス種別
            Dim ref小規模多機能サービス種類 As en.小規模多機能サービス種別
            If en予実_Kind.小規模多機能_初期加算 = 色判定用サービス種類 OrElse en予実_Kind.予防小規模_初期加算_日割 = 色判定用サービス種類 Then
                ref小規模多機能サービス種類 = en.小規模多機能サービス種別.初期加算
            ElseIf en予実_Kind.訪問介護 = 色判定用サービス種類 OrElse en予実_Kind.小規模多機能_訪問日割 = 色判定用サービス種類 Then
                ref小規模多機能サービス種類 = en.小規模多機能サービス種別.訪問
            ElseIf en予実_Kind.複合型訪問看護 = 色判定用サービス種類 Then
                ref小規模多機能サービス種類 = en.小規模多機能サービス種別.複合型サービス_訪問看護
            ElseIf en予実_Kind.通所介護 = 色判定用サービス種類 OrElse en予実_Kind.小規模多機能_通所日割 = 色判定用サービス種類 Then
                ref小規模多機能サービス種類 = en.小規模多機能サービス種別.通所
            ElseIf en予実_Kind.短期入所_空 = 色判定用サービス種類 OrElse en予実_Kind.小規模多機能_宿泊日割 = 色判定用サービス種類 Then
                ref小規模多機能サービス種類 = en.小規模多機能サービス種別.宿泊
            ElseIf en予実_Kind.短期入所_単独空床利用 = 色判定用サービス種類 OrElse en予実_Kind.短期入所_併設空床利用 = 色判定用サービス種類 Then
                ref小規模多機能サービス種類 = en.小規模多機能サービス種別.宿泊
            Else
            End If

            Return ref小規模多機能サービス種類
        End Function

        ''' <summary>
        ''' This is not a true inverse of the function above. 看取り and unlisted values map to
        ''' 小規模多機能_初期加算, and 短期利用 maps to 短期入所_単独空床利用, which the function above turns into 宿泊 rather
        ''' than back into 短期利用.
        ''' </summary>
        Public Shared Function 小規模多機能サービス種別To予定管理色サービス種類(ByVal 小規模多機能サービス種別 As en.小規模多機能サービス種別) As Integer
            Select Case 小規模多機能サービス種別
                Case en.小規模多機能サービス種別.初期加算
                    Return en予実_Kind.小規模多機能_初期加算
                Case en.小規模多機能サービス種別.訪問
                    Return en予実_Kind.訪問介護
                Case en.小規模多機能サービス種別.複合型サービス_訪問看護
                    Return en予実_Kind.複合型訪問看護
                Case en.小規模多機能サービス種別.通所
                    Return en予実_Kind.通所介護
                Case en.小規模多機能サービス種別.宿泊
                    Return en予実_Kind.短期入所_空
                Case en.小規模多機能サービス種別.訪問看護特別指示減算, en.小規模多機能サービス種別.医療訪問看護減算日割
                    Return en予実_Kind.小規模多機能_減算
                Case en.小規模多機能サービス種別.看取り
                    Return en予実_Kind.小規模多機能_初期加算
                Case en.小規模多機能サービス種別.短期利用
                    Return en予実_Kind.短期入所_単独空床利用
                Case Else
                    Return en予実_Kind.小規模多機能_初期加算
            End Select

        End Function

        '表示用サービス種類のキャスト　初期加算が混じる
        Public Shared Function 予定管理色サービス種類Toサービス種類(ByVal サービス種類 As Integer) As Integer
            ' Six colour codes collapse to 小規模多機能_初期加算, and 小規模多機能_減算 is kept as it is. Every
            ' other code, including the 小規模多機能 日割 codes and unknown values, becomes 予防小規模_初期加算_日割.
            Select Case サービス種類
                Case en予実_Kind.小規模多機能_初期加算, en予実_Kind.訪問介護, en予実_Kind.通所介護, en予実_Kind.短期入所_空, en予実_Kind.複合型訪問看護, en予実_Kind.短期入所_単独空床利用
                    Return en予実_Kind.小規模多機能_初期加算
            End Select
            If サービス種類 = en予実_Kind.小規模多機能_減算 Then
                Return en予実_Kind.小規模多機能_減算
            End If
            Return en予実_Kind.予防小規模_初期加算_日割

        End Function

        Public Shared Function Cast小規模多機能サービス種別(ByVal 対象_7X_小規模多機能_サービス種別 As String) As en.小規模多機能サービス種別
            Return Cast小規模多機能サービス種別(fc.ToInt(対象_7X_小規模多機能_サービス種別, False))
        End Function

        ''' <summary>
        ''' Enum.Parse accepts a numeric string even when no member has that value, so any integer
        ''' passes through unchanged. When fc.Is小規模多機能版_認証済み is false, every input yields 未定義.
        ''' </summary>
        Public Shared Function Cast小規模多機能サービス種別(ByVal intサービス種別 As Integer) As en.小規模多機能サービス種別
            If fc.Is小規模多機能版_認証済み Then
                Return [Enum].Parse(GetType(en.小規模多機能サービス種別), intサービス種別.ToString)
            Else
                Return en.小規模多機能サービス種別.未定義
            End If
        End Function
        ''' <summary>
        ''' Unlike the Cast above, either flag is enough here. 短期入所_単独空床利用 becomes 短期利用, whereas
        ''' 予定管理色サービス種類To小規模多機能サービス種別 maps it to 宿泊. Unlisted codes, or both flags false, give 未定義.
        ''' </summary>
        Public Shared Function Cast擬似サービス種類_To_小規模多機能サービス種別(ByVal i擬似サービス種類 As Integer) As en.小規模多機能サービス種別
            If fc_.Is複合型サービス版_認証済み OrElse fc.Is小規模多機能版_認証済み Then
                Select Case i擬似サービス種類
                    Case en予実_Kind.訪問介護
                        Return en.小規模多機能サービス種別.訪問
                    Case en予実_Kind.複合型訪問看護
                        Return en.小規模多機能サービス種別.複合型サービス_訪問看護
                    Case en予実_Kind.通所介護
                        Return en.小規模多機能サービス種別.通所
                    Case en予実_Kind.短期入所_空
                        Return en.小規模多機能サービス種別.宿泊
                    Case en予実_Kind.短期入所_単独空床利用
                        Return en.小規模多機能サービス種別.短期利用
                End Select

            End If
            Return en.小規模多機能サービス種別.未定義
        End Function

    End Class
End Class
