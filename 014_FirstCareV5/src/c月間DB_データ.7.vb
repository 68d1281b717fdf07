' Maps one monthly schedule row's per-service settings onto generic text slots (対象_個別項目01 to 23),
' alongside properties backed by plain fields and helpers for the row key. Each slot-backed
' property writes a short label such as "訪問：" followed by the value, and on read removes that
' label with Replace. Most of them check Intサービス種類, or the A5/A6 prefix of 対象_サービス種類, first; for
' other types the getter returns "", 0, False or Nothing and the setter does nothing. Several
' slots are reused by different service types under different labels, so which property is
' meaningful depends on the row's type. Some values are derived from 対象_サービスコード名称 instead of a
' slot. New_PK_XX居宅月間 builds a provisional key whose random tail PK_XX居宅月間_TrimGuid strips again.
Option Strict Off
Imports FCLib

Partial Public Class c月間DB_データ : Implements IComparable, I介護スケジュール_初回加算

#Region "_対象73-77:小規模系,複合型サービス"
    ''' <summary>
    ''' Type 73 only: slot 12 holds "訪問：" plus the value, and other types read "" and ignore writes.
    ''' Replace strips every occurrence of the label, not only a leading one. Text stored under a
    ''' different label comes back unchanged.
    ''' </summary>
    Public Property 対象_73_小規模多機能_訪問体制強化加算 As String
        Get
            If Me.Intサービス種類 = 73 Then
                Return Replace(対象_個別項目12, "訪問：", "")
            Else
                Return ""
            End If
        End Get
        Set(value As String)
            If Me.Intサービス種類 = 73 Then
                Me.対象_個別項目12 = "訪問：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' For types 73, 76 and 77 an integer is kept as text in slot 06. For example, Set 5 writes
    ''' "独自：5", and Get strips the label and turns "5" back into a number with fc.ToInt. Slot 06
    ''' also holds "他２：" for type 99, which the type check keeps apart; other types read 0.
    ''' </summary>
    Public Property 対象_7X_小規模多機能_市町村独自加算 As Integer
        Get
            If Me.Intサービス種類 = 73 OrElse Me.Intサービス種類 = 76 OrElse Me.Intサービス種類 = 77 Then
                Dim value As String = Replace(対象_個別項目06, "独自：", "")
                Return fc.ToInt(value, False)
            End If
            Return 0
        End Get
        Set(value As Integer)
            If Me.Intサービス種類 = 73 OrElse Me.Intサービス種類 = 76 OrElse Me.Intサービス種類 = 77 Then
                Me.対象_個別項目06 = "独自：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Get is limited to types 73, 75, 76 and 77, but Set writes slot 15 for any service type. On
    ''' other types a written value therefore stays in the slot yet reads back as "".
    ''' </summary>
    Public Property 対象_7X_総合マネジメント体制強化加算 As String
        Get
            If Me.Intサービス種類 = 73 _
                OrElse Me.Intサービス種類 = 75 _
                OrElse Me.Intサービス種類 = 76 _
                OrElse Me.Intサービス種類 = 77 Then
                Return Replace(対象_個別項目15, "総合：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            '「総合マネジメント体制強化加算」
            Me.対象_個別項目15 = "総合：" & value
        End Set
    End Property

    ''' <summary>
    ''' Type 77 only, slot 17, label "強化：". The following type-77 properties repeat this pattern on
    ''' slots 18, 09, 21 and 23.
    ''' </summary>
    Public Property 対象_77_複合型サービス_訪問看護体制強化加算 As String
        Get
            If Me.Intサービス種類 = 77 Then
                Return Replace(対象_個別項目17, "強化：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If Me.Intサービス種類 = 77 Then
                Me.対象_個別項目17 = "強化：" & value
            End If
        End Set
    End Property

    Public Property 対象_77_複合型サービス_訪問看護体制減算 As String
        Get
            If Me.Intサービス種類 = 77 Then
                Return Replace(対象_個別項目18, "看減：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If Me.Intサービス種類 = 77 Then
                Me.対象_個別項目18 = "看減：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Slot 09 is shared by several users. Type 77 stores "指減：", type 76 "通減：" and type 99 "名称：",
    ''' and the type-66 property writes "リ継：" with no type check. The Intサービス種類 guard is what keeps
    ''' these readings apart.
    ''' </summary>
    Public Property 対象_77_複合型サービス_訪問看護特別指示減算 As String
        Get
            If Me.Intサービス種類 = 77 Then
                Return Replace(対象_個別項目09, "指減：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If Me.Intサービス種類 = 77 Then
                Me.対象_個別項目09 = "指減：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Type 77 uses slot 21 with "訪体：". 対象_XX_生活機能向上連携加算 uses the same slot with "生活：" for a type
    ''' list that leaves out 77, so the two never apply to the same row.
    ''' </summary>
    Public Property 対象_77_複合型サービス_訪問体制強化加算 As String
        Get
            If Me.Intサービス種類 = 77 Then
                Return Replace(対象_個別項目21, "訪体：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If Me.Intサービス種類 = 77 Then
                Me.対象_個別項目21 = "訪体：" & value
            End If
        End Set
    End Property

    Public Property 対象_77_複合型サービス_サテライト体制未整備減算 As String
        Get
            If Me.Intサービス種類 = 77 Then
                Return Replace(対象_個別項目23, "サテ：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If Me.Intサービス種類 = 77 Then
                Me.対象_個別項目23 = "サテ：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' 小規模系 短期利用の場合、利用者の最初の入所日
    ''' Get 最初の入所日(入所1回目)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property 対象_短期利用_前月以前の入所日 As Date
        Get
            ' Only rows where Is小規模系短期利用スケジュール is true use slot 02 for this date; slot 02 is also
            ' the type-99 "単位：" slot. Empty text after the label, or text that DateJpModule.IsDate
            ' rejects, yields Nothing, the default Date.
            If Me.Is小規模系短期利用スケジュール Then
                Dim value As String = Replace(Me.対象_個別項目02, "入所：", "")
                If "" = value Then
                    Return Nothing
                End If
                If DateJpModule.IsDate(value) Then
                    Return DateJp.CDate(value)
                End If
            End If
            Return Nothing
        End Get
        Set(value As Date)
            ' A date that mAdo.isNullDate treats as null is stored as the bare label "入所：", which
            ' Get reads back as empty and so as Nothing. Any other date is written as
            ' fc.d日付関係.西暦YMD text. Rows that are not short-stay schedules are left untouched.
            If Me.Is小規模系短期利用スケジュール Then
                Dim value2 As String = ""
                If mAdo.isNullDate(value) Then
                Else
                    value2 = fc.d日付関係.西暦YMD(value)
                End If
                Me.対象_個別項目02 = "入所：" & value2
            End If
        End Set
    End Property

    ''' <summary>
    ''' 小規模系 短期利用の場合、利用者の最後の退所日
    ''' Get 最後の退所日
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property 対象_短期利用_翌月以降の退所日 As Date
        Get
            ' Same scheme as the admission date, on slot 03 with "退所："; for type 99, slot 03 holds
            ' "時間：" instead.
            If Me.Is小規模系短期利用スケジュール Then
                Dim value As String = Replace(Me.対象_個別項目03, "退所：", "")
                If "" = value Then
                    Return Nothing
                End If
                If DateJpModule.IsDate(value) Then
                    Return DateJp.CDate(value)
                End If
            End If
            Return Nothing
        End Get
        Set(value As Date)
            ' A null date becomes the bare label, so a round trip returns Nothing rather than a
            ' parsed date.
            If Me.Is小規模系短期利用スケジュール Then
                Dim value2 As String = ""
                If mAdo.isNullDate(value) Then
                Else
                    value2 = fc.d日付関係.西暦YMD(value)
                End If
                Me.対象_個別項目03 = "退所：" & value2
            End If
        End Set
    End Property

#End Region

#Region "対象_76 訪問看護"

    Public Property 対象_76_訪問介護看護_通所利用減算 As String
        Get
            If Me.Intサービス種類 = 76 Then
                Return Replace(Me.対象_個別項目09, "通減：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If Me.Intサービス種類 = 76 Then
                Me.対象_個別項目09 = "通減：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Slot 08 is also used by type 99 for "単価：" and, with no type check, by 対象_66_リハビリマネジメント加算
    ''' with "マネ：".
    ''' </summary>
    Public Property 対象_76_訪問介護看護_訪問介護看護費区分 As String
        Get
            If Me.Intサービス種類 = 76 Then
                Return Replace(Me.対象_個別項目08, "区分：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If Me.Intサービス種類 = 76 Then
                Me.対象_個別項目08 = "区分：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' 対象_加減算_76_看護_資格者区分 writes "01.准看護師" or "00.正看護師" here and later tests only the first two
    ''' characters.
    ''' </summary>
    Public Property 対象_76_訪問介護看護_資格者区分 As String
        Get
            If Me.Intサービス種類 = 76 Then
                Return Replace(Me.対象_個別項目13, "資格：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If Me.Intサービス種類 = 76 Then
                Me.対象_個別項目13 = "資格：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored as "看サ：2.あり" or "看サ：1.なし". Get is True only when fc.ToInt of the text after the label
    ''' gives 2, so the leading number decides rather than the wording. Other types read False and
    ''' ignore writes.
    ''' </summary>
    Public Property 対象_76_訪問介護看護_看護サービス As Boolean
        Get
            If Me.Intサービス種類 = 76 Then
                Return 2 = fc.ToInt(Replace(Me.対象_個別項目14, "看サ：", ""), False)
            End If
            Return False
        End Get
        Set(value As Boolean)
            If Me.Intサービス種類 = 76 Then
                Me.対象_個別項目14 = "看サ：" & CStr(IIf(value, "2.あり", "1.なし"))
            End If
        End Set
    End Property

#Region "加算減算効果"
    ''' <summary>
    ''' Text view of the Boolean above: Get returns "2.あり" or "1.なし". Set treats only a value whose
    ''' fc.ToInt result is 2 as True, so "2.あり" turns nursing on and anything else, including "",
    ''' turns it off. Because it goes through the gated Boolean, it has no effect on types other
    ''' than 76.
    ''' </summary>
    Public Property 対象_加減算_76_看護サービス区分 As String
        Get
            Return IIf(Me.対象_76_訪問介護看護_看護サービス, "2.あり", "1.なし")
        End Get
        Set(value As String)
            If 2 = fc.ToInt(value, False) Then
                Me.対象_76_訪問介護看護_看護サービス = True
            Else
                Me.対象_76_訪問介護看護_看護サービス = False
            End If
        End Set
    End Property

    Public Property 対象_加減算_76_看護_資格者区分 As String
        Get
            ' Reports "2.准看" when the qualification text starts with "01" and "1.なし" otherwise.
            ' That includes types other than 76, where the qualification reads "".
            If "01" = Mid(Me.対象_76_訪問介護看護_資格者区分, 1, 2) Then
                Return "2.准看"
            End If
            Return "1.なし"
        End Get
        Set(value As String)
            ' Splits the service code name on "・" and pads or cuts the array to exactly 11 entries
            ' (indexes 0 to 10) before copying it into a list. Padding entries are Nothing, for
            ' which InStr returns 0. For example, "A・B" gives A, B and nine Nothing entries, while
            ' a name with more than 11 parts loses the extra ones.
            Dim iNames = Split(Me.対象_サービスコード名称, "・")
            ReDim Preserve iNames(10)
            Dim L As New List(Of String)(iNames)

            ' Value 2 marks 准看護師. If the name already contains "准", the setter returns at once and
            ' leaves both the name and the qualification unchanged. Otherwise "准看" is inserted as
            ' the second entry, so A, B becomes A, 准看, B.
            If 2 = fc.ToInt(value, False) Then
                If 0 < InStr(Me.対象_サービスコード名称, "准") Then
                    Return
                End If
                L.Insert(1, "准看")
                Me.対象_76_訪問介護看護_資格者区分 = "01.准看護師"
            Else
                ' Any other value removes only the first entry containing "准" and then sets 正看護師.
                ' Exit For right after Remove is required, because continuing a For Each over a
                ' List after changing it raises InvalidOperationException.
                For Each iName As String In L
                    If 0 < InStr(iName, "准") Then
                        L.Remove(iName)
                        Exit For
                    End If
                Next
                Me.対象_76_訪問介護看護_資格者区分 = "00.正看護師"
            End If
            ' Only the branches that did not return early reach this call, which receives the
            ' edited list and the qualification just written.
            Call s_setサービスコード名称_リストから(L, "", Me.対象_76_訪問介護看護_資格者区分)
        End Set
    End Property
#End Region

#End Region

#Region "_対象73-77,4:小規模系,複合型サービス,特定施設入居者生活介護、認知集団"
#Region "初期加算"
    ''サービス名称に初期加算が含まれるかを確認
    Public ReadOnly Property 対象_7X_初期加算 As Boolean
        Get
            ' No service-type check is made, so any row whose name contains that text reports
            ' True, and no slot is read or written.
            Return (0 < InStr(Me.対象_サービスコード名称, "初期加算"))
        End Get
    End Property

#End Region
#End Region

#Region "76 施設区分"

    Public ReadOnly Property 対象_76_施設区分 As String
        Get
            ' Recomputed from the service code name on every read rather than kept in a slot; see
            ' the shared function below.
            Return f_Get定期巡回随時訪問介護看護_施設区分(Me.対象_サービスコード名称)
        End Get
    End Property

    Public ReadOnly Property 対象_76_Is訪問看護サービスを行う As Boolean
        '「看護サービス」を行う 判定
        Get
            ' Like the facility class, this is derived from the name each time and has no setter.
            Return f_Is定期巡回随時訪問介護看護_訪問看護サービスを行う(Me.対象_サービスコード名称)
        End Get
    End Property

    Public Shared Function f_Get定期巡回随時訪問介護看護_施設区分(ByVal iサービス名称 As String) As String
        ' "Ⅱ" is tested before "Ⅰ", so a name containing Ⅱ gives "2.連携型" even if Ⅰ also appears. A
        ' name with only Ⅰ gives "1.一体型", and one with neither gives "". Being Shared, it can
        ' classify a name without an instance.
        Return IIf(0 < InStr(iサービス名称, "Ⅱ"), "2.連携型", CStr(IIf(0 < InStr(iサービス名称, "Ⅰ"), "1.一体型", "")))
    End Function

    ''' <summary>
    ''' True only when the name contains Ⅰ followed immediately by the full-width digit ２. Ⅰ
    ''' followed by an ordinary 2 or by other text returns False.
    ''' </summary>
    Public Shared Function f_Is定期巡回随時訪問介護看護_訪問看護サービスを行う(ByVal iサービス名称 As String) As Boolean
        '「看護サービス」を行う 判定
        Return 0 < InStr(iサービス名称, "Ⅰ２")
    End Function

#End Region

#Region "生活機能向上連携加算・栄養スクリーニング加算"
    ''' <summary>
    ''' 個別項目21 生活機能向上連携加算(15,78,21,24,38,39,68,69,72,74,73,75,76,A5,A6)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property 対象_XX_生活機能向上連携加算 As String
        Get
            ' Getter and setter repeat the same type list and must be kept identical, or values
            ' could be written that never read back. The A5/A6 test looks at the first two
            ' characters of the text code 対象_サービス種類 instead of the number. Slot 21 is shared with
            ' the type-77 "訪体：" field; 77 is absent here.
            If Me.Intサービス種類 = 15 OrElse Me.Intサービス種類 = 78 _
                OrElse Me.Intサービス種類 = 21 OrElse Me.Intサービス種類 = 24 _
                OrElse Me.Intサービス種類 = 38 OrElse Me.Intサービス種類 = 39 _
                OrElse Me.Intサービス種類 = 68 OrElse Me.Intサービス種類 = 69 _
                OrElse Me.Intサービス種類 = 72 OrElse Me.Intサービス種類 = 74 _
                OrElse Me.Intサービス種類 = 73 OrElse Me.Intサービス種類 = 75 _
                OrElse Me.Intサービス種類 = 76 _
                OrElse "A5" = Mid(Me.対象_サービス種類, 1, 2) _
                OrElse "A6" = Mid(Me.対象_サービス種類, 1, 2) Then

                Return Replace(Me.対象_個別項目21, "生活：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If Me.Intサービス種類 = 15 OrElse Me.Intサービス種類 = 78 _
                OrElse Me.Intサービス種類 = 21 OrElse Me.Intサービス種類 = 24 _
                OrElse Me.Intサービス種類 = 38 OrElse Me.Intサービス種類 = 39 _
                OrElse Me.Intサービス種類 = 68 OrElse Me.Intサービス種類 = 69 _
                OrElse Me.Intサービス種類 = 72 OrElse Me.Intサービス種類 = 74 _
                OrElse Me.Intサービス種類 = 73 OrElse Me.Intサービス種類 = 75 _
                OrElse Me.Intサービス種類 = 76 _
                OrElse "A5" = Mid(Me.対象_サービス種類, 1, 2) _
                OrElse "A6" = Mid(Me.対象_サービス種類, 1, 2) Then

                Me.対象_個別項目21 = "生活：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' 個別項目22 栄養スクリーニング加算(72,74,73,75,77,15,78,16,66,A5,A6)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property 対象_XX_栄養スクリーニング加算 As String
        Get
            ' Slot 22 with "栄養："; Get and Set use the same guard, including the A5/A6 prefix test.
            ' Unlike the list above, this one includes 77, 16 and 66 and omits 21, 24, 38, 39, 68,
            ' 69 and 76.
            If Me.Intサービス種類 = 72 OrElse Me.Intサービス種類 = 74 _
                OrElse Me.Intサービス種類 = 73 OrElse Me.Intサービス種類 = 75 OrElse Me.Intサービス種類 = 77 _
                OrElse Me.Intサービス種類 = 15 OrElse Me.Intサービス種類 = 78 _
                OrElse Me.Intサービス種類 = 16 _
                OrElse Me.Intサービス種類 = 66 _
                OrElse "A5" = Mid(Me.対象_サービス種類, 1, 2) _
                OrElse "A6" = Mid(Me.対象_サービス種類, 1, 2) Then

                Return Replace(Me.対象_個別項目22, "栄養：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If Me.Intサービス種類 = 72 OrElse Me.Intサービス種類 = 74 _
                OrElse Me.Intサービス種類 = 73 OrElse Me.Intサービス種類 = 75 OrElse Me.Intサービス種類 = 77 _
                OrElse Me.Intサービス種類 = 15 OrElse Me.Intサービス種類 = 78 _
                OrElse Me.Intサービス種類 = 16 _
                OrElse Me.Intサービス種類 = 66 _
                OrElse "A5" = Mid(Me.対象_サービス種類, 1, 2) _
                OrElse "A6" = Mid(Me.対象_サービス種類, 1, 2) Then

                Me.対象_個別項目22 = "栄養：" & value
            End If
        End Set
    End Property
#End Region

#Region "保険外サービス"
    ''' <summary>
    ''' 99　保険外コード　Code：
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property 対象_99_保険外コード As String
        Get
            ' Type 99 fields occupy slots 01 to 10 with their own labels, overlapping the slots
            ' other types use. The code stored here is the key that 対象_99_単価 passes to get保険外サービス.
            If Me.Intサービス種類 = 99 Then
                Return Replace(Me.対象_個別項目01, "Code：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If Me.Intサービス種類 = 99 Then
                Me.対象_個別項目01 = "Code：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' 99　単位　単位：
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property 対象_99_サービス単位 As String
        '99　単位  単位：
        Get
            ' 対象_99_単価 converts this text with fc.ToInt and treats the result 3 differently from
            ' all others.
            If Me.Intサービス種類 = 99 Then
                Return Replace(Me.対象_個別項目02, "単位：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If Me.Intサービス種類 = 99 Then
                Me.対象_個別項目02 = "単位：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' 99　指定時間　時間：　保険外サービス用  時間：
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property 対象_99_時間指定区分 As String
        '99　指定時間　時間：
        Get
            If Me.Intサービス種類 = 99 Then
                Return Replace(Me.対象_個別項目03, "時間：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If Me.Intサービス種類 = 99 Then
                Me.対象_個別項目03 = "時間：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' 99　指定時間 重複    重複：　保険外サービス用　 重複：
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property 対象_99_時間重複チェック As String
        '99　指定時間 重複    重複：
        Get
            If Me.Intサービス種類 = 99 Then
                Return Replace(Me.対象_個別項目04, "重複：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If Me.Intサービス種類 = 99 Then
                Me.対象_個別項目04 = "重複：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' 99　情報1    他１：　保険外サービス用　 他１：
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property 対象_99_情報1 As String
        '99　情報1    他１：
        Get
            If Me.Intサービス種類 = 99 Then
                Return Replace(Me.対象_個別項目05, "他１：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If Me.Intサービス種類 = 99 Then
                Me.対象_個別項目05 = "他１：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' 99　情報2    他２：　保険外サービス用　 他２：
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property 対象_99_情報2 As String
        '99　情報2    他２：
        Get
            If Me.Intサービス種類 = 99 Then
                Return Replace(Me.対象_個別項目06, "他２：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If Me.Intサービス種類 = 99 Then
                Me.対象_個別項目06 = "他２：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' 99　情報3    他３：　保険外サービス用　 他３：
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property 対象_99_情報3 As String
        '99　情報3    他３：
        Get
            If Me.Intサービス種類 = 99 Then
                Return Replace(Me.対象_個別項目07, "他３：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If Me.Intサービス種類 = 99 Then
                Me.対象_個別項目07 = "他３：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' 99　単価 保険外サービス用　単価：
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property 対象_99_単価 As String
        Get
            If Me.Intサービス種類 = 99 Then
                ' Unless the unit converts to 3, the registered service looked up by the code
                ' takes priority: when its 課金コード is non-empty, its 金額 is returned and slot 08 is
                ' ignored. For example, unit "1" with a registered charge code returns the
                ' registered amount even if "単価：500" was stored. Unit 3, or an entry with an empty
                ' 課金コード, falls back to the stored text.
                If 3 <> fc.ToInt(Me.対象_99_サービス単位, False) Then
                    Dim iCode As cデータ_登録_保険外サービスBase = get保険外サービス(Me.対象_99_保険外コード)
                    If "" <> iCode.課金コード Then
                        Return iCode.金額
                    Else
                    End If
                Else
                End If
                Return Replace(Me.対象_個別項目08, "単価：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If Me.Intサービス種類 = 99 Then
                ' Set always writes slot 08, so on the next read a stored price may be hidden by
                ' the registered amount.
                Me.対象_個別項目08 = "単価：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' 99　単価本体    単価本体：　保険外サービス用　 単価本体：
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property 対象_99_単価本体 As String
        '99　単価本体    単価本体：
        Get
            If Me.Intサービス種類 = 99 Then
                Return Replace(Me.対象_個別項目10, "単価本体：", "")
            Else
                Return ""
            End If
        End Get
        Set(value As String)
            If Me.Intサービス種類 = 99 Then
                Me.対象_個別項目10 = "単価本体：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Slot 09 here holds "名称：", the same slot that types 76, 77 and 66 use under other labels.
    ''' </summary>
    Public Property 対象_99_保険外事業所名 As String
        '99　事業所名    名称：
        Get
            If Me.Intサービス種類 = 99 Then
                Return Replace(Me.対象_個別項目09, "名称：", "")
            Else
                Return ""
            End If
        End Get
        Set(value As String)
            If Me.Intサービス種類 = 99 Then
                Me.対象_個別項目09 = "名称：" & value
            Else
            End If
        End Set
    End Property

#End Region

#Region "FK"
    Public Property Is提供票で仮の新規スケジュール As Boolean
        Get
            Return mIs提供票で仮の新規スケジュール
        End Get
        Set(value As Boolean)
            mIs提供票で仮の新規スケジュール = value
        End Set
    End Property

    ''' <summary>
    ''' AdoでのLoad完了？
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property IsLoad() As Boolean
        Get
            Return mIsLoad_Ado
        End Get
        Set(value As Boolean)
            mIsLoad_Ado = value
        End Set
    End Property

    Public Property PK_XX居宅月間() As String
        Get
            Return mPK_XX居宅月間
        End Get
        Set(value As String)
            mPK_XX居宅月間 = value
        End Set
    End Property

    Public ReadOnly Property PK_XX居宅月間_TrimGuid() As String
        Get
            ' Drops the last 7 characters. For keys made by New_PK_XX居宅月間 these are "_" plus the
            ' 6-character GUID fragment, which leaves FK_XXメイン, "_" and the name part. An empty
            ' key is returned as is, while a non-empty key shorter than 7 characters makes
            ' Substring throw ArgumentOutOfRangeException.
            If PK_XX居宅月間 <> "" Then
                Return PK_XX居宅月間.Substring(0, PK_XX居宅月間.Length - 7)
            End If
            Return PK_XX居宅月間
        End Get
    End Property

    ''' <summary>
    ''' 新規に作る場合、仮キーセット
    ''' </summary>
    ''' <param name="i氏名"></param>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Default Public ReadOnly Property New_PK_XX居宅月間(ByVal i氏名 As String) As String
        Get
            ' Default property, so instance("name") yields a fresh key. Each check goes through
            ' fc._Assert: FK_XXメイン must be non-empty, contain "_" and start with FK_利用者. The 6
            ' characters after its first "_", converted by fc.ToInt, must also equal
            ' fc.d日付関係.西暦YM_Int of サービス開始日時.
            Call fc._Assert(("" <> Me.FK_XXメイン), "(居宅月間) FK_XXメイン が、未設定")
            Dim iPos As Integer = InStr(FK_XXメイン, "_")
            Call fc._Assert((0 <> iPos), "(居宅月間) メインキーが不正 - " & FK_XXメイン)
            If "" = Me.FK_利用者 Then
                Call fc._Assert(False, "(居宅月間) 利用者キーが空" & "　")
            Else
                Call fc._Assert(Me.FK_利用者 = Mid(FK_XXメイン, 1, Len(Me.FK_利用者)), "(居宅月間) メインキー内の利用者キー不一致　" & "" & FK_XXメイン & ":" & Me.FK_利用者)
            End If

            Dim iDate As Integer = fc.d日付関係.西暦YM_Int(Me.サービス開始日時)
            Call fc._Assert((fc.ToInt(Mid(FK_XXメイン, iPos + 1, 6), False) = iDate), "メインキーの年月と開始年月日が矛盾 - " & FK_XXメイン & " - " & Me.サービス開始日時)

            ' A GUID string starts with hex digits, so this gives the 6-character tail that
            ' TrimGuid removes together with its separator. Each read of the property produces a
            ' different key.
            Dim iguid As String = Mid(Guid.NewGuid.ToString(), 1, 6)

            ' The name is encoded by fc.s文字関係.EncodeChar and then cut to 20 half-width character
            ' widths, which bounds the size of the middle part.
            Dim iName = fc.s文字関係.EncodeChar(i氏名, True)
            Dim iKey = fc.s文字関係.Mid_半角文字数指定(iName, 20, False)
            ' Worked length: with a 10-character FK_XXメイン and an 8-character name part, the key is
            ' 10 + 1 + 8 + 1 + 6 = 26 characters, and TrimGuid returns the first 19.
            New_PK_XX居宅月間 = "" & FK_XXメイン & "_" & iKey & "_" & iguid
        End Get
    End Property

    ''' <summary>
    ''' 利用者_スケジュール_ヘッダーにて重複検索用
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property FK_XXメイン() As String
        Get
            Return mFK_XXメイン
        End Get
        Set(value As String)
            mFK_XXメイン = value
        End Set
    End Property

    Public Property 氏名_カナ() As String
        Get
            Return m氏名_カナ
        End Get
        Set(value As String)
            m氏名_カナ = value
        End Set
    End Property
#End Region

#Region "_ 1 月間 加算修正"
    '' ■月間 加算修正
    '' 訪問看護
    '' 緊急時訪問看護加算[看護：訪問看護館から緊急に訪問について]
    '' 月1－1.あり
    '' 特別管理加算[看護：訪問看護時30分を超えた特別な管理指導]
    '' 月2－1.あり
    '' 複合型/看護小規模多機能
    '' 緊急時訪問看護加算
    '' 9.訪複緊急[：看護：訪問看護館から緊急に訪問について-]
    '' 月1－1.あり
    '' 看護小規模多機能型
    '' 特別管理加算[看護：訪問看護時30分を超えた特別な管理指導]
    '' 月2－1.あり

    Public Property 対象_7X_月１回_緊急時訪問() As String
        Get
            ' These monthly values live in plain fields, not in any 個別項目 slot, so setting them
            ' leaves the row's slot text untouched.
            Return m対象_7X_月１回_緊急時訪問
        End Get
        Set(ByVal Value As String)
            m対象_7X_月１回_緊急時訪問 = Value
        End Set
    End Property

    Public Property 対象_7X_月１回_特別管理() As String
        Get
            Return m対象_7X_月１回_特別管理
        End Get
        Set(ByVal Value As String)
            m対象_7X_月１回_特別管理 = Value
        End Set
    End Property

#Region "訪問看護 通所リハ同じ"
    Public Property 対象_13_月１回_緊急時訪問() As String
        Get
            ' The type 13 counterparts are kept in their own fields, and no service-type check
            ' applies to these accessors.
            Return m対象_13_月１回_緊急時訪問
        End Get
        Set(ByVal Value As String)
            m対象_13_月１回_緊急時訪問 = Value
        End Set
    End Property

    Public Property 対象_13_月１回_特別管理() As String
        Get
            Return m対象_13_月１回_特別管理
        End Get
        Set(ByVal Value As String)
            m対象_13_月１回_特別管理 = Value
        End Set
    End Property

    Public Property 対象_13_月１回_退院時共同指導加算_加減算設定() As String
        Get
            Return m対象_13_月１回_退院時共同指導加算_加減算設定
        End Get
        Set(ByVal Value As String)
            m対象_13_月１回_退院時共同指導加算_加減算設定 = Value
        End Set
    End Property

    Public Property 対象_63_月１回_退院時共同指導加算_加減算設定() As String
        Get
            Return m対象_63_月１回_退院時共同指導加算_加減算設定
        End Get
        Set(ByVal Value As String)
            m対象_63_月１回_退院時共同指導加算_加減算設定 = Value
        End Set
    End Property
#End Region
#End Region

#Region "2 14訪看、16通看で 30分以内退院時"
    ''' <summary>
    ''' 2,14,16で 30分以内退院時(メインスケジュール単位の場合)
    ''' 退院時間
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property 対象_14_月単位_退院日() As Date
        Get
            Return m対象_14_月単位_退院日
        End Get
        Set(ByVal Value As Date)
            m対象_14_月単位_退院日 = Value
        End Set
    End Property

    ''' <summary>
    ''' 2,14,16で 30分以内退院時(メインスケジュール単位の場合)
    ''' 退院時間
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property 対象_16_月単位_退院日() As Date
        Get
            Return m対象_16_月単位_退院日
        End Get
        Set(ByVal Value As Date)
            m対象_16_月単位_退院日 = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' 訪入サービス　61　月単位
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property 対象_61_月単位_訪問介護費区分() As String
        Get
            Return m対象_61_月単位_訪問介護費区分
        End Get
        Set(ByVal Value As String)
            m対象_61_月単位_訪問介護費区分 = Value
        End Set
    End Property

    ''' <summary>
    ''' 訪入サービス　61　月単位  日割
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property 対象_61_月単位_給付単位_日割有無() As Boolean
        Get
            Return m対象_61_月単位_給付単位_日割有無
        End Get
        Set(ByVal Value As Boolean)
            m対象_61_月単位_給付単位_日割有無 = Value
        End Set
    End Property

    Public Property 対象_63_月１回_緊急時訪問() As String
        Get
            ' Type 63 emergency-visit and special-management values are separate fields, while
            ' 対象_63_区分_特別管理 below keeps its setting in slot 10.
            Return m対象_63_月１回_緊急時訪問
        End Get
        Set(ByVal Value As String)
            m対象_63_月１回_緊急時訪問 = Value
        End Set
    End Property

    Public Property 対象_63_月１回_特別管理() As String
        Get
            Return m対象_63_月１回_特別管理
        End Get
        Set(ByVal Value As String)
            m対象_63_月１回_特別管理 = Value
        End Set
    End Property

    Public Property 対象_63_区分_特別管理() As String
        Get
            ' Slot 10 with "特別：" and no service-type check. Slot 10 also holds "単価本体：" for type
            ' 99, so on a type-99 row this returns that text with its other label still attached.
            Return Replace(Me.対象_個別項目10, "特別：", "")
        End Get
        Set(ByVal Value As String)
            Me.対象_個別項目10 = "特別：" & Value
        End Set
    End Property

    ''' <summary>
    ''' 利用者の退院日
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property 対象_64_月単位_退院日() As Date
        Get
            Return m対象_64_月単位_退院日
        End Get
        Set(ByVal Value As Date)
            m対象_64_月単位_退院日 = Value
        End Set
    End Property

    Public Property 対象_65_月単位_減算指定() As String
        Get
            ' Field-backed like the other 減算指定 and 日割有無 values, with no type check and no slot
            ' involved.
            Return m対象_65_月単位_減算指定
        End Get
        Set(ByVal Value As String)
            m対象_65_月単位_減算指定 = Value
        End Set
    End Property

    Public Property 対象_65_月単位_給付単位_日割有無() As Boolean
        Get
            Return m対象_65_月単位_給付単位_日割有無
        End Get
        Set(ByVal Value As Boolean)
            m対象_65_月単位_給付単位_日割有無 = Value
        End Set
    End Property

    Public Property 対象_A5_月単位_減算指定() As String
        Get
            Return m対象_A5_月単位_減算指定
        End Get
        Set(ByVal Value As String)
            m対象_A5_月単位_減算指定 = Value
        End Set
    End Property

    Public Property 対象_A5_月単位_給付単位_日割有無() As Boolean
        Get
            Return m対象_A5_月単位_給付単位_日割有無
        End Get
        Set(ByVal Value As Boolean)
            m対象_A5_月単位_給付単位_日割有無 = Value
        End Set
    End Property

    Public Property 対象_A6_月単位_減算指定() As String
        Get
            Return m対象_A6_月単位_減算指定
        End Get
        Set(ByVal Value As String)
            m対象_A6_月単位_減算指定 = Value
        End Set
    End Property

    Public Property 対象_A6_月単位_給付単位_日割有無() As Boolean
        Get
            Return m対象_A6_月単位_給付単位_日割有無
        End Get
        Set(ByVal Value As Boolean)
            m対象_A6_月単位_給付単位_日割有無 = Value
        End Set
    End Property

    Public Property 対象_66_月単位_減算指定() As String
        Get
            Return m対象_66_月単位_減算指定
        End Get
        Set(ByVal Value As String)
            m対象_66_月単位_減算指定 = Value
        End Set
    End Property

    Public Property 対象_66_月単位_給付単位_日割有無() As Boolean
        Get
            Return m対象_66_月単位_給付単位_日割有無
        End Get
        Set(ByVal Value As Boolean)
            m対象_66_月単位_給付単位_日割有無 = Value
        End Set
    End Property

    Public Property 対象_66_リハビリマネジメント加算() As String
        Get
            ' Set writes slot 08 whatever the service type, overwriting any "区分：" or "単価：" text
            ' stored there.
            Return Replace(Me.対象_個別項目08, "マネ：", "")
        End Get
        Set(ByVal Value As String)
            Me.対象_個別項目08 = "マネ：" & Value
        End Set
    End Property

    Public Property 対象_66_生活行為向上リハ実施加算() As String
        Get
            ' Slot 07 is also the type-99 "他３：" slot, and neither accessor checks the type.
            Return Replace(Me.対象_個別項目07, "生向：", "")
        End Get
        Set(ByVal Value As String)
            Me.対象_個別項目07 = "生向：" & Value
        End Set
    End Property

    Public Property 対象_66_生活行為向上リハの実施後にリハを継続した場合の減算() As String
        Get
            ' Writes slot 09 for any type; types 76, 77 and 99 use the same slot.
            Return Replace(Me.対象_個別項目09, "リ継：", "")
        End Get
        Set(ByVal Value As String)
            Me.対象_個別項目09 = "リ継：" & Value
        End Set
    End Property

    Public Property 対象_71_月単位_給付単位_日割有無() As Boolean
        Get
            Return m対象_71_月単位_給付単位_日割有無
        End Get
        Set(ByVal Value As Boolean)
            m対象_71_月単位_給付単位_日割有無 = Value
        End Set
    End Property

    Public Property 対象_7X_月単位_減算指定() As String
        Get
            Return m対象_7X_月単位_減算指定
        End Get
        Set(ByVal Value As String)
            m対象_7X_月単位_減算指定 = Value
        End Set
    End Property

    ''' <summary>
    ''' 小規模系 短期利用の場合日割是非
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property 対象_7X_月単位_給付単位_日割有無() As Boolean
        Get
            Return m対象_7X_月単位_給付単位_日割有無
        End Get
        Set(ByVal Value As Boolean)
            m対象_7X_月単位_給付単位_日割有無 = Value
        End Set
    End Property

    Public Property 対象_75_月単位_減算指定() As String
        Get
            ' Get ignores m対象_75_月単位_減算指定 and derives the answer from the service code name each
            ' time. A name with "欠" gives "職員欠員" even if it also contains "超", one with only "超"
            ' gives "定員超過", and anything else gives "なし".
            If 0 < InStr(Me.対象_サービスコード名称, "欠") Then
                Return "職員欠員"
            ElseIf 0 < InStr(Me.対象_サービスコード名称, "超") Then
                Return "定員超過"
            Else
                Return "なし"
            End If
        End Get
        Set(ByVal Value As String)
            ' Set only stores the field; Get does not read that stored value back.
            m対象_75_月単位_減算指定 = Value
        End Set
    End Property

    Public Property 対象_75_月単位_給付単位_日割有無() As Boolean
        Get
            ' Plain field, like the other 日割有無 flags, with no derivation from the service code
            ' name.
            Return m対象_75_月単位_給付単位_日割有無
        End Get
        Set(ByVal Value As Boolean)
            m対象_75_月単位_給付単位_日割有無 = Value
        End Set
    End Property

End Class
