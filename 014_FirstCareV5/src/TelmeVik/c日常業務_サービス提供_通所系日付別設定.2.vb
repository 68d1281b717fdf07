' Builds the per-day marks for day-service (通所系) additions and reductions, and the add-on charges,
' for one row of the per-date settings dataset. Each 加減算_ property reads from the first schedule
' present, in the order 実績, then 予定, then 週間. It takes the first two characters of that schedule's
' service-type code to decide whether to return the 対象外 mark or to judge the row's own flag. The
' 付帯サービス properties look up non-insurance charges by 1-based position in one of two shared master
' lists held by the outer class. The date of the row picks the list unless the caller picks it
' explicitly.
Imports FirstCareV5
Imports FCLib
Imports FCLib.fc


Partial Public Class c日常業務_サービス提供_通所系日付別設定
    Inherits c一覧表示_基本クラス

    Partial Public Class c通所系日付別設定DataSet

        ''' <summary>
        ''' Reads a free-text record value as yes or no. It returns False for an empty value, "×",
        ''' "なし" or "ナシ". It also returns False when the first character is "無", "-" or "0". Any
        ''' other text, such as "あり" or "1", returns True.
        ''' </summary>
        Private Function is排泄記録_あり_なし(ByVal i記録_あり_なし As String) As Boolean
            ' Nothing compares equal to "" under the VB = operator, so a Nothing input also
            ' returns False. StrConv Narrow turns the full-width forms of the first character into
            ' half-width, so "－" and "０回" match the same way as "-" and "0回".
            If "" = i記録_あり_なし OrElse "×" = i記録_あり_なし OrElse "なし" = i記録_あり_なし OrElse "ナシ" = i記録_あり_なし OrElse
               "無" = Mid(i記録_あり_なし, 1, 1) OrElse
               "-" = StrConv(Mid(i記録_あり_なし, 1, 1), VbStrConv.Narrow) OrElse
               "0" = StrConv(Mid(i記録_あり_なし, 1, 1), VbStrConv.Narrow) Then
                Return False
            End If
            Return True
        End Function

        ''' <summary>
        ''' Returns "▲" when the transport reduction covers only pick-up or only drop-off, and "●"
        ''' when it covers both. Excluded service types get the 対象外 mark, and every other case gets
        ''' the 非該当 mark.
        ''' </summary>
        Public ReadOnly Property 加減算_送迎減算 As String
            Get
                Dim Servicecd As String = ""
                Dim val送迎減算 As en.送迎減算 = en.送迎減算.不明
                ' Only the first non-null schedule is read: 実績 outranks 予定, which outranks 週間.
                ' When all three are Nothing, the code stays "" and the mode stays 不明.
                If Me.実績スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.実績スケジュール.対象_サービス種類, 1, 2)
                    val送迎減算 = Me.実績スケジュール.val通所_送迎減算
                ElseIf Me.予定スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.予定スケジュール.対象_サービス種類, 1, 2)
                    val送迎減算 = Me.予定スケジュール.val通所_送迎減算
                ElseIf Me.週間スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.週間スケジュール.対象_サービス種類, 1, 2)
                    val送迎減算 = Me.週間スケジュール.val通所_送迎減算
                End If
                Select Case Servicecd
                    ' These codes are excluded before the reduction value is looked at, so their
                    ' stored 送迎減算 setting never shows.
                    Case "99", "65", "66", "A5", "A6" : Return Me.加減算マーク_対象外
                    Case Else
                        'サービス種類としてA7とA8で加算は対象外

                        If 請求Utility.isサービス種類_A7A8(Servicecd) Then Return Me.加減算マーク_対象外

                        ' 不明 and any other value fall to Case Else. A row with no schedule
                        ' therefore shows 非該当, unless the A7/A8 check above already returned.
                        Select Case val送迎減算
                            Case en.送迎減算.迎えのみ, en.送迎減算.送りのみ : Return "▲"
                            Case en.送迎減算.送迎 : Return "●"
                            Case Else : Return Me.加減算マーク_非該当
                        End Select
                End Select
            End Get
        End Property

        ''' <summary>
        ''' The bath addition shows the 該当 mark only when the stored setting converts to 2. Codes
        ''' 99, 65 and 66, and any code the A5–A8 helper accepts, show 対象外.
        ''' </summary>
        Public ReadOnly Property 加減算_入浴加算 As String
            Get
                Dim Servicecd As String = ""
                Dim is該当 As Boolean = False
                If Me.実績スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.実績スケジュール.対象_サービス種類, 1, 2)
                    ' This is an assignment of a comparison, not a chained assignment: is該当
                    ' becomes True only when ToInt of the bath setting equals 2.
                    is該当 = 2 = ToInt(Me.実績スケジュール.対象_通所_入浴, False)
                ElseIf Me.予定スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.予定スケジュール.対象_サービス種類, 1, 2)
                    is該当 = 2 = ToInt(Me.予定スケジュール.対象_通所_入浴, False)
                ElseIf Me.週間スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.週間スケジュール.対象_サービス種類, 1, 2)
                    is該当 = 2 = ToInt(Me.週間スケジュール.対象_通所_入浴, False)
                End If
                Select Case Servicecd
                    Case "99"
                        Return Me.加減算マーク_対象外
                    Case "65", "66"
                        Return Me.加減算マーク_対象外
                    Case Else
                        If 請求Utility.isサービス種類_A5A6A7A8(Servicecd) = True Then
                            Return Me.加減算マーク_対象外
                        End If
                End Select
                ' IIf evaluates both marks and picks one by the flag. A code that is not excluded
                ' but has a setting other than 2 gets 非該当.
                Return IIf(is該当, Me.加減算マーク_該当, Me.加減算マーク_非該当)
            End Get
        End Property

        ''' <summary>
        ''' The functional-training value is text rather than a flag. Its source column depends on
        ''' the dataset's service-type string from f_Getサービス種類Str.
        ''' </summary>
        Public ReadOnly Property 加減算_機能訓練 As String
            Get
                Dim Servicecd As String = ""
                Dim strValue As String = ""
                ' The "78" type reads the 対象_78_ column, and every other type reads the 対象_15_
                ' column. The same 実績, 予定, 週間 priority applies in both branches.
                If Me.f_Getサービス種類Str() = "78" Then
                    If Me.実績スケジュール IsNot Nothing Then
                        Servicecd = Mid(Me.実績スケジュール.対象_サービス種類, 1, 2)
                        strValue = Me.実績スケジュール.対象_78_機能訓練
                    ElseIf Me.予定スケジュール IsNot Nothing Then
                        Servicecd = Mid(Me.予定スケジュール.対象_サービス種類, 1, 2)
                        strValue = Me.予定スケジュール.対象_78_機能訓練
                    ElseIf Me.週間スケジュール IsNot Nothing Then
                        Servicecd = Mid(Me.週間スケジュール.対象_サービス種類, 1, 2)
                        strValue = Me.週間スケジュール.対象_78_機能訓練
                    End If
                Else
                    If Me.実績スケジュール IsNot Nothing Then
                        Servicecd = Mid(Me.実績スケジュール.対象_サービス種類, 1, 2)
                        strValue = Me.実績スケジュール.対象_15_機能訓練
                    ElseIf Me.予定スケジュール IsNot Nothing Then
                        Servicecd = Mid(Me.予定スケジュール.対象_サービス種類, 1, 2)
                        strValue = Me.予定スケジュール.対象_15_機能訓練
                    ElseIf Me.週間スケジュール IsNot Nothing Then
                        Servicecd = Mid(Me.週間スケジュール.対象_サービス種類, 1, 2)
                        strValue = Me.週間スケジュール.対象_15_機能訓練
                    End If
                End If

                ' Besides 99 and the A5–A8 codes, 65, 66 and 16 are also excluded here. This list
                ' differs from the one the bath addition uses.
                Select Case Servicecd
                    Case "99" : Return Me.加減算マーク_対象外
                    Case "65", "66", "16" : Return Me.加減算マーク_対象外
                    Case Else
                        If 請求Utility.isサービス種類_A5A6A7A8(Servicecd) = True Then
                            Return Me.加減算マーク_対象外
                        End If
                End Select

                ' A value that converts to 1 or less shows 非該当. Otherwise the mark is the stored
                ' text from its third character on, so the leading two characters are dropped.
                Return IIf(ToInt(strValue, False) <= 1, Me.加減算マーク_非該当, Mid(strValue, 3))
            End Get
        End Property

        ''' <summary>
        ''' Two filters apply in turn. First, 99 and the codes the A7/A8 helper accepts are
        ''' excluded. Then only 65, A5, A6 and 66 are judged by the flag, and every other code shows
        ''' 対象外.
        ''' </summary>
        Public ReadOnly Property 加減算_グループ活動 As String
            Get
                Dim Servicecd As String = ""
                Dim is該当 As Boolean = False
                If Me.実績スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.実績スケジュール.対象_サービス種類, 1, 2)
                    is該当 = 2 = ToInt(Me.実績スケジュール.対象_65_生活機能向上グループ活動加算, False)
                ElseIf Me.予定スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.予定スケジュール.対象_サービス種類, 1, 2)
                    is該当 = 2 = ToInt(Me.予定スケジュール.対象_65_生活機能向上グループ活動加算, False)
                ElseIf Me.週間スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.週間スケジュール.対象_サービス種類, 1, 2)
                    is該当 = 2 = ToInt(Me.週間スケジュール.対象_65_生活機能向上グループ活動加算, False)
                End If
                Select Case Servicecd
                    Case "99" : Return Me.加減算マーク_対象外
                    Case Else
                        'サービス種類としてA7とA8で加算は対象外
                        If 請求Utility.isサービス種類_A7A8(Servicecd) Then
                            Return Me.加減算マーク_対象外
                        End If
                End Select

                ' Only codes that survive the first filter reach this point. A5 and A6 are listed
                ' here and can be judged, as long as the A7/A8 helper does not accept them.
                Select Case Servicecd
                    Case "65", "A5", "A6", "66"
                        Return IIf(is該当, Me.加減算マーク_該当, Me.加減算マーク_非該当)
                    Case Else
                        Return Me.加減算マーク_対象外
                End Select
            End Get
        End Property

        ''' <summary>
        ''' Unlike the group-activity addition, nutrition improvement judges every code except 99
        ''' and the A7/A8 codes. A row with no schedule (code "") is judged by a flag that stays
        ''' False, so it shows 非該当.
        ''' </summary>
        Public ReadOnly Property 加減算_栄養改善 As String
            Get
                Dim Servicecd As String = ""
                Dim is該当 As Boolean = False
                If Me.実績スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.実績スケジュール.対象_サービス種類, 1, 2)
                    is該当 = 2 = ToInt(Me.実績スケジュール.対象_通所_栄養改善サービス, False)
                ElseIf Me.予定スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.予定スケジュール.対象_サービス種類, 1, 2)
                    is該当 = 2 = ToInt(Me.予定スケジュール.対象_通所_栄養改善サービス, False)
                ElseIf Me.週間スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.週間スケジュール.対象_サービス種類, 1, 2)
                    is該当 = 2 = ToInt(Me.週間スケジュール.対象_通所_栄養改善サービス, False)
                End If
                Select Case Servicecd
                    Case "99" : Return Me.加減算マーク_対象外
                    Case Else
                        'サービス種類としてA7とA8で加算は対象外
                        If 請求Utility.isサービス種類_A7A8(Servicecd) Then
                            Return Me.加減算マーク_対象外
                        Else
                            Return IIf(is該当, Me.加減算マーク_該当, Me.加減算マーク_非該当)
                        End If
                End Select
            End Get
        End Property

        ''' <summary>
        ''' Oral-function improvement uses the same exclusions and flag rule as nutrition
        ''' improvement: setting 2 gives 該当, anything else gives 非該当.
        ''' </summary>
        Public ReadOnly Property 加減算_口腔機能 As String
            Get
                Dim Servicecd As String = ""
                Dim is該当 As Boolean = False
                If Me.実績スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.実績スケジュール.対象_サービス種類, 1, 2)
                    is該当 = 2 = ToInt(Me.実績スケジュール.対象_通所_口腔機能向上, False)
                ElseIf Me.予定スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.予定スケジュール.対象_サービス種類, 1, 2)
                    is該当 = 2 = ToInt(Me.予定スケジュール.対象_通所_口腔機能向上, False)
                ElseIf Me.週間スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.週間スケジュール.対象_サービス種類, 1, 2)
                    is該当 = 2 = ToInt(Me.週間スケジュール.対象_通所_口腔機能向上, False)
                End If
                Select Case Servicecd
                    Case "99" : Return Me.加減算マーク_対象外
                    Case Else
                        'サービス種類としてA7とA8で加算は対象外
                        If 請求Utility.isサービス種類_A7A8(Servicecd) Then
                            Return Me.加減算マーク_対象外
                        Else
                            Return IIf(is該当, Me.加減算マーク_該当, Me.加減算マーク_非該当)
                        End If
                End Select
            End Get
        End Property

        ''' <summary>
        ''' Motor-function improvement follows the group-activity pattern. The A7/A8 exclusion comes
        ''' first, then only 65, A5, A6 and 66 are judged.
        ''' </summary>
        Public ReadOnly Property 加減算_運動器機能 As String
            Get
                Dim Servicecd As String = ""
                Dim is該当 As Boolean = False
                If Me.実績スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.実績スケジュール.対象_サービス種類, 1, 2)
                    is該当 = 2 = ToInt(Me.実績スケジュール.対象_6X_運動器機能, False)
                ElseIf Me.予定スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.予定スケジュール.対象_サービス種類, 1, 2)
                    is該当 = 2 = ToInt(Me.予定スケジュール.対象_6X_運動器機能, False)
                ElseIf Me.週間スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.週間スケジュール.対象_サービス種類, 1, 2)
                    is該当 = 2 = ToInt(Me.週間スケジュール.対象_6X_運動器機能, False)
                End If

                Select Case Servicecd
                    Case "99" : Return Me.加減算マーク_対象外
                    Case Else
                        'サービス種類としてA7とA8で加算は対象外
                        If 請求Utility.isサービス種類_A7A8(Servicecd) Then
                            Return Me.加減算マーク_対象外
                        End If
                End Select

                Select Case Servicecd
                    Case "65", "A5", "A6", "66"
                        Return IIf(is該当, Me.加減算マーク_該当, Me.加減算マーク_非該当)
                    Case Else
                        Return Me.加減算マーク_対象外
                End Select
            End Get
        End Property

        ''' <summary>
        ''' The multiple-selective-service addition maps a numeric setting to a grade label instead
        ''' of a yes/no mark, for codes 65, A5, A6 and 66 only.
        ''' </summary>
        Public ReadOnly Property 加減算_複数サービス As String
            Get
                Dim Servicecd As String = ""
                Dim strValue As String = ""
                If Me.実績スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.実績スケジュール.対象_サービス種類, 1, 2)
                    strValue = Me.実績スケジュール.対象_6X_選択的サービス複数実施加算
                ElseIf Me.予定スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.予定スケジュール.対象_サービス種類, 1, 2)
                    strValue = Me.予定スケジュール.対象_6X_選択的サービス複数実施加算
                ElseIf Me.週間スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.週間スケジュール.対象_サービス種類, 1, 2)
                    strValue = Me.週間スケジュール.対象_6X_選択的サービス複数実施加算
                End If
                Select Case Servicecd
                    Case "99" : Return Me.加減算マーク_対象外
                    Case Else
                        'サービス種類としてA7とA8で加算は対象外
                        If 請求Utility.isサービス種類_A7A8(Servicecd) Then
                            Return Me.加減算マーク_対象外
                        End If
                End Select

                Select Case Servicecd
                    Case "65", "A5", "A6", "66"
                        ' The setting is an index into this array. 0 and 1 map to 非該当, 2 to "Ⅰ１",
                        ' 3 to "Ⅰ２", 4 to "Ⅰ３" and 5 to "Ⅱ". For example, a stored "3" shows "Ⅰ２".
                        Dim item_クエリー_vs_加減算複数サービス As String() = New String() {
                        Me.加減算マーク_非該当, Me.加減算マーク_非該当, "Ⅰ１", "Ⅰ２", "Ⅰ３", "Ⅱ"
                    }
                        Return item_クエリー_vs_加減算複数サービス(fc.ToInt(strValue, False))
                    Case Else : Return Me.加減算マーク_対象外
                End Select
            End Get
        End Property

        ''' <summary>
        ''' The young-onset dementia acceptance addition judges every code except 99 and the A7/A8
        ''' codes, with setting 2 meaning 該当.
        ''' </summary>
        Public ReadOnly Property 加減算_若年性認知症 As String
            Get
                Dim Servicecd As String = ""
                Dim is該当 As Boolean = False
                If Me.実績スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.実績スケジュール.対象_サービス種類, 1, 2)
                    is該当 = 2 = fc.ToInt(Me.実績スケジュール.対象_XX_若年性認知症利用者受入加算, False)
                ElseIf Me.予定スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.予定スケジュール.対象_サービス種類, 1, 2)
                    is該当 = 2 = fc.ToInt(Me.予定スケジュール.対象_XX_若年性認知症利用者受入加算, False)
                ElseIf Me.週間スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.週間スケジュール.対象_サービス種類, 1, 2)
                    is該当 = 2 = fc.ToInt(Me.週間スケジュール.対象_XX_若年性認知症利用者受入加算, False)
                End If

                Select Case Servicecd
                    Case "99" : Return Me.加減算マーク_対象外
                    Case Else
                        'サービス種類としてA7とA8で加算は対象外
                        If 請求Utility.isサービス種類_A7A8(Servicecd) Then
                            Return Me.加減算マーク_対象外
                        Else
                            Return IIf(is該当, Me.加減算マーク_該当, Me.加減算マーク_非該当)
                        End If
                End Select

            End Get
        End Property

        ''' <summary>
        ''' Only code 16 is judged here, and every other service type shows 対象外. The properties from
        ''' here down to the heavy-care addition share this 16-only rule.
        ''' </summary>
        Public ReadOnly Property 加減算_理学療法士 As String
            Get
                Dim Servicecd As String = ""
                Dim is該当 As Boolean = False
                If Me.実績スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.実績スケジュール.対象_サービス種類, 1, 2)
                    is該当 = 2 = fc.ToInt(Me.実績スケジュール.対象_16_療法士体制強化, False)
                ElseIf Me.予定スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.予定スケジュール.対象_サービス種類, 1, 2)
                    is該当 = 2 = fc.ToInt(Me.予定スケジュール.対象_16_療法士体制強化, False)
                ElseIf Me.週間スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.週間スケジュール.対象_サービス種類, 1, 2)
                    is該当 = 2 = fc.ToInt(Me.週間スケジュール.対象_16_療法士体制強化, False)
                End If
                Select Case Servicecd
                    Case "16" : Return IIf(is該当, Me.加減算マーク_該当, Me.加減算マーク_非該当)
                    Case Else : Return Me.加減算マーク_対象外
                End Select
            End Get
        End Property


        ''' <summary>
        ''' Rehabilitation management: under code 16, setting 2 shows 該当 and any other value shows
        ''' 非該当.
        ''' </summary>
        Public ReadOnly Property 加減算_リハマネ加算 As String
            Get
                Dim Servicecd As String = ""
                Dim is該当 As Boolean = False
                If Me.実績スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.実績スケジュール.対象_サービス種類, 1, 2)
                    is該当 = 2 = fc.ToInt(Me.実績スケジュール.対象_16_リハビリマネジメント加算, False)
                ElseIf Me.予定スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.予定スケジュール.対象_サービス種類, 1, 2)
                    is該当 = 2 = fc.ToInt(Me.予定スケジュール.対象_16_リハビリマネジメント加算, False)
                ElseIf Me.週間スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.週間スケジュール.対象_サービス種類, 1, 2)
                    is該当 = 2 = fc.ToInt(Me.週間スケジュール.対象_16_リハビリマネジメント加算, False)
                End If
                Select Case Servicecd
                    Case "16" : Return IIf(is該当, Me.加減算マーク_該当, Me.加減算マーク_非該当)
                    Case Else : Return Me.加減算マーク_対象外
                End Select
            End Get
        End Property

        ''' <summary>
        ''' Short-term intensive rehabilitation stores text like functional training. Under code 16,
        ''' a value that converts to 1 or less shows 非該当, and otherwise the text from its third
        ''' character on is shown.
        ''' </summary>
        Public ReadOnly Property 加減算_短期集中リハ加算 As String
            Get
                Dim Servicecd As String = ""
                Dim strValue As String = ""
                If Me.実績スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.実績スケジュール.対象_サービス種類, 1, 2)
                    strValue = Me.実績スケジュール.対象_16_短期集中リハ
                ElseIf Me.予定スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.予定スケジュール.対象_サービス種類, 1, 2)
                    strValue = Me.予定スケジュール.対象_16_短期集中リハ
                ElseIf Me.週間スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.週間スケジュール.対象_サービス種類, 1, 2)
                    strValue = Me.週間スケジュール.対象_16_短期集中リハ
                End If
                Select Case Servicecd
                    Case "16" : Return IIf(ToInt(strValue, False) <= 1, Me.加減算マーク_非該当, Mid(strValue, 3))
                    Case Else : Return Me.加減算マーク_対象外
                End Select
            End Get
        End Property

        ''' <summary>
        ''' Dementia short-term intensive rehabilitation applies the same rule as the other 16-only
        ''' flags: 2 gives 該当.
        ''' </summary>
        Public ReadOnly Property 加減算_認知症短期集中リハ加算 As String
            Get
                Dim Servicecd As String = ""
                Dim is該当 As Boolean = False
                If Me.実績スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.実績スケジュール.対象_サービス種類, 1, 2)
                    is該当 = 2 = fc.ToInt(Me.実績スケジュール.対象_16_認知症短期集中, False)
                ElseIf Me.予定スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.予定スケジュール.対象_サービス種類, 1, 2)
                    is該当 = 2 = fc.ToInt(Me.予定スケジュール.対象_16_認知症短期集中, False)
                ElseIf Me.週間スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.週間スケジュール.対象_サービス種類, 1, 2)
                    is該当 = 2 = fc.ToInt(Me.週間スケジュール.対象_16_認知症短期集中リハ, False)
                End If
                Select Case Servicecd
                    Case "16" : Return IIf(is該当, Me.加減算マーク_該当, Me.加減算マーク_非該当)
                    Case Else : Return Me.加減算マーク_対象外
                End Select
            End Get
        End Property


        Public ReadOnly Property 加減算_個別リハ加算 As String
            Get
                Dim Servicecd As String = ""
                Dim strValue As String = ""
                Select Case Servicecd
                    Case "16" : Return IIf(ToInt(strValue, False) <= 1, Me.加減算マーク_非該当, Mid(strValue, 3))
                    Case Else : Return Me.加減算マーク_対象外
                End Select
            End Get
        End Property

        ''' <summary>
        ''' Heavy-care management addition: only code 16 is judged, with setting 2 meaning 該当.
        ''' </summary>
        Public ReadOnly Property 加減算_重度療養管理加算 As String
            Get
                Dim Servicecd As String = ""
                Dim is該当 As Boolean = False
                If Me.実績スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.実績スケジュール.対象_サービス種類, 1, 2)
                    is該当 = 2 = fc.ToInt(Me.実績スケジュール.対象_16_重度療養管理加算, False)
                ElseIf Me.予定スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.予定スケジュール.対象_サービス種類, 1, 2)
                    is該当 = 2 = fc.ToInt(Me.予定スケジュール.対象_16_重度療養管理加算, False)
                ElseIf Me.週間スケジュール IsNot Nothing Then
                    Servicecd = Mid(Me.週間スケジュール.対象_サービス種類, 1, 2)
                    is該当 = 2 = fc.ToInt(Me.週間スケジュール.対象_16_重度療養管理加算, False)
                End If
                Select Case Servicecd
                    Case "16" : Return IIf(is該当, Me.加減算マーク_該当, Me.加減算マーク_非該当)
                    Case Else : Return Me.加減算マーク_対象外
                End Select
            End Get
        End Property

        Public ReadOnly Property 加減算_訪問指導加算 As String
            Get
                Dim Servicecd As Integer = 0
                Dim is該当 As Boolean = False
                Select Case Servicecd
                    Case 16 : Return IIf(is該当, Me.加減算マーク_該当, Me.加減算マーク_非該当)
                    Case Else : Return Me.加減算マーク_対象外
                End Select
            End Get
        End Property





        ''' <summary>
        ''' Each of 付帯サービス01 to 10 shows the add-on charge at that 1-based position of the active
        ''' master list. Positions past the end of the list show "".
        ''' </summary>
        Public ReadOnly Property 付帯サービス01 As String
            Get
                Return f_edit付帯サービス(1)
            End Get
        End Property


        Public ReadOnly Property 付帯サービス02 As String
            Get
                Return f_edit付帯サービス(2)
            End Get
        End Property
        Public ReadOnly Property 付帯サービス03 As String
            Get
                Return f_edit付帯サービス(3)
            End Get
        End Property
        Public ReadOnly Property 付帯サービス04 As String
            Get
                Return f_edit付帯サービス(4)
            End Get
        End Property
        Public ReadOnly Property 付帯サービス05 As String
            Get
                Return f_edit付帯サービス(5)
            End Get
        End Property
        Public ReadOnly Property 付帯サービス06 As String
            Get
                Return f_edit付帯サービス(6)
            End Get
        End Property
        Public ReadOnly Property 付帯サービス07 As String
            Get
                Return f_edit付帯サービス(7)
            End Get
        End Property
        Public ReadOnly Property 付帯サービス08 As String
            Get
                Return f_edit付帯サービス(8)
            End Get
        End Property
        Public ReadOnly Property 付帯サービス09 As String
            Get
                Return f_edit付帯サービス(9)
            End Get
        End Property
        Public ReadOnly Property 付帯サービス10 As String
            Get
                Return f_edit付帯サービス(10)
            End Get
        End Property

        ''' <summary>
        ''' Formats the charge for one master-list position as unit price × count, a carriage
        ''' return, then the total. It returns "" when the position is past the list or the row has
        ''' no matching charge.
        ''' </summary>
        Private Function f_edit付帯サービス(ByVal i付帯サービスIdx As Integer) As String
            ''''''''保険外の場合は「加減算マーク_対象外」を返す
            Dim list通所系保険外サービス As List(Of cデータ_登録_保険外サービスBase) = Nothing
            ' Rows dated on or after the first day of the fixed year-month use the new master
            ' list, and earlier rows use the old one. The same position can therefore name a
            ' different charge on either side of that day.
            If Me.対象年月日 >= fc.d日付関係.西暦YM_Int2Date月初(201910) Then
                list通所系保険外サービス = c日常業務_サービス提供_通所系日付別設定._p通所系保険外サービス_リスト_新
            Else
                list通所系保険外サービス = c日常業務_サービス提供_通所系日付別設定._p通所系保険外サービス_リスト_旧
            End If
            ' The index is 1-based, so a value equal to Count is still valid and reads element
            ' Count - 1.
            If i付帯サービスIdx > list通所系保険外サービス.Count Then
                Return ""
            End If

            ' AndAlso binds tighter than OrElse, so each schedule is null-checked before its own
            ' test. Unlike the addition properties, all three schedules are checked, and any one
            ' that marks the row as outside insurance makes the result 対象外.
            If Me.実績スケジュール IsNot Nothing AndAlso Me.実績スケジュール.Is保険外_スケジュール = True OrElse
           Me.予定スケジュール IsNot Nothing AndAlso Me.予定スケジュール.Is保険外_スケジュール = True OrElse
           Me.週間スケジュール IsNot Nothing AndAlso Me.週間スケジュール.Intサービス種類 = 99 Then

                Return Me.加減算マーク_対象外
            End If

            ' The master list supplies only the charge code. Amount and count come from this row's
            ' own 付帯サービス_リスト entry with the same code.
            Dim is付帯サービス_名称 = list通所系保険外サービス(i付帯サービスIdx - 1).課金コード

            ' Only the first entry with a matching code is formatted, so further entries with that
            ' code do not add to the total.
            For Each a As cデータ_登録_保険外サービスBase In Me.付帯サービス_リスト
                If is付帯サービス_名称 = a.課金コード Then
                    Dim strValue As String = ""
                    ' {0:C} uses the current culture's currency format. For example, 金額 500 and 回数
                    ' 2 give the price 500 × 2 on the first line and 1,000 on the second, each
                    ' with the currency symbol.
                    strValue += String.Format("{0:C} × {1}", a.金額, a.回数)
                    strValue += vbCr
                    strValue += String.Format("{0:C}", a.金額 * a.回数)
                    Return strValue
                End If
            Next

            Return ""
        End Function

        ''' <summary>
        ''' 付帯サービス名称を 単価テーブルから探す　1-indexed
        ''' </summary>
        ''' <param name="i付帯サービスIdx"></param>
        ''' <returns></returns>
        Public Function 付帯サービス_付帯サービス名称(ByVal i付帯サービスIdx As Integer,
                                      Optional is旧保険外 As Boolean = False) As String
            ' The caller chooses old or new list through is旧保険外 rather than by the row's date, so
            ' the 付帯サービスNN properties and this name can refer to different lists for the same row.
            Dim list通所系保険外サービス As List(Of cデータ_登録_保険外サービスBase) = Nothing
            If is旧保険外 = True Then
                list通所系保険外サービス = c日常業務_サービス提供_通所系日付別設定._p通所系保険外サービス_リスト_旧
            Else
                list通所系保険外サービス = c日常業務_サービス提供_通所系日付別設定._p通所系保険外サービス_リスト_新
            End If
            If i付帯サービスIdx > list通所系保険外サービス.Count Then
                Return ""
            End If

            ' An outside-insurance row returns the 対象外 mark in place of a name. The check is the
            ' same three-way test as in f_edit付帯サービス.
            If Me.実績スケジュール IsNot Nothing AndAlso Me.実績スケジュール.Is保険外_スケジュール = True OrElse
                Me.予定スケジュール IsNot Nothing AndAlso Me.予定スケジュール.Is保険外_スケジュール = True OrElse
                Me.週間スケジュール IsNot Nothing AndAlso Me.週間スケジュール.Intサービス種類 = 99 Then

                Return Me.加減算マーク_対象外
            End If

            Dim 課金コードname = list通所系保険外サービス(i付帯サービスIdx - 1).課金コード
            ' A master entry with an empty charge code counts as an unused slot and yields Nothing
            ' rather than its name.
            If String.IsNullOrEmpty(課金コードname) Then Return Nothing
            Return list通所系保険外サービス(i付帯サービスIdx - 1).課金名称
        End Function
        ''' <summary>
        ''' Returns the master-list unit price for a 1-based position. It returns Nothing when the
        ''' position is past the list, when the row is outside insurance, or when the slot's charge
        ''' code is empty.
        ''' </summary>
        Public Function 付帯サービス_単価(ByVal i付帯サービスIdx As Integer,
                                      Optional is旧保険外 As Boolean = False) As Integer?
            Dim list通所系保険外サービス As List(Of cデータ_登録_保険外サービスBase) = Nothing
            If is旧保険外 = True Then
                list通所系保険外サービス = c日常業務_サービス提供_通所系日付別設定._p通所系保険外サービス_リスト_旧
            Else
                list通所系保険外サービス = c日常業務_サービス提供_通所系日付別設定._p通所系保険外サービス_リスト_新
            End If
            If i付帯サービスIdx > list通所系保険外サービス.Count Then
                Return Nothing
            End If

            ' This uses the same three-way outside-insurance test as the name lookup, but it
            ' returns Nothing where the name lookup returns the 対象外 mark.
            If Me.実績スケジュール IsNot Nothing AndAlso Me.実績スケジュール.Is保険外_スケジュール = True OrElse
                Me.予定スケジュール IsNot Nothing AndAlso Me.予定スケジュール.Is保険外_スケジュール = True OrElse
                Me.週間スケジュール IsNot Nothing AndAlso Me.週間スケジュール.Intサービス種類 = 99 Then

                Return Nothing
            End If

            Dim 課金コードname = list通所系保険外サービス(i付帯サービスIdx - 1).課金コード
            If String.IsNullOrEmpty(課金コードname) Then Return Nothing

            ' The price comes from the master list, not from the row's own charges, so it is the
            ' catalogue unit price even when the row's entry shows a different amount.
            Return list通所系保険外サービス(i付帯サービスIdx - 1).金額
        End Function
    End Class
End Class
