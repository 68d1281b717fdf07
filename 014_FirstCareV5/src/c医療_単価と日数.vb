''' <summary>
''' Nested classes that tally monthly fee items: a 日単位 keeps one unit price, a day count and a
''' private surcharge difference, while a 月単位 keeps a single amount. 基本Ⅱ_精神Ⅲ_同一日に３人以上 maps a service
''' code to one of its eighteen 日単位 fields and counts the day through calculate基本単位; its 合計 adds the
''' eighteen totals. For add-ons, 回数と同一建物ごと chooses a 同一建物 by visits per day, which chooses a 同一建物区分
''' by building tier, which holds separate 日単位 tallies for the insurance share and two
''' public-expense shares that calculate加算単位 fills. Totals are read back by summing over that same
''' tree. The 公費 clear methods swap in fresh public-expense tallies and leave the insurance tallies
''' as they are.
''' </summary>
Public MustInherit Class c医療_単価と日数
    ''' <summary>
    ''' Per-day tally. Each instance stands for one fee item over a period: a zero 単価 means nothing
    ''' has been counted yet, and the first counted call fixes the price.
    ''' </summary>
    Public MustInherit Class 日単位
        Inherits c医療_単価と日数

        ''' <summary>
        ''' Both counters start at zero and are only ever increased by the calculate methods below.
        ''' Nothing here resets them, so a fresh tally needs a new instance, which is how the 公費
        ''' clear methods work.
        ''' </summary>
        Public 単価 As Integer = 0
        Public 日数 As Integer = 0
        ''' <summary>
        ''' Running sum of (that day's price − 単価) over every day counted by calculate基本単位. It stays
        ''' zero for tallies fed only through calculate加算単位.
        ''' </summary>
        Private 特別地域加算額 As Integer = 0

        ''' <summary>
        ''' The base class does not override ToString, so MyBase.ToString gives the runtime type
        ''' name, and the figures are appended after it for logging or debugging.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return MyBase.ToString & String.Format(" 単価:{0} 日数:{1} 合計:{2}", 単価, 日数, 合計)
        End Function

        ''' <summary>
        ''' Price times days plus, for each day priced otherwise than the first (the special-area
        ''' add-on raises a day's price by half), that day's difference, e.g. 555 × 3 = 1665.
        ''' </summary>
        Public ReadOnly Property 合計 As Integer
            Get
                Return 単価 * 日数 + 特別地域加算額
            End Get
        End Property

        ''' <summary>
        ''' Counts one day of a basic fee and sets flg実施日 so the caller knows a day was billed. Any
        ''' nonzero wKingaku is accepted as given; no range check is made.
        ''' </summary>
        Public Sub calculate基本単位(wスケジュール As c医療_月間DB_データ, wKingaku As Integer, ByRef flg実施日 As Boolean)
            ' Zero means not yet priced. The first counted day fixes the unit price (with the
            ' special-area add-on when that day has it); a later day priced otherwise adds its
            ' difference to 合計.
            Dim w日額 As Integer = wKingaku
            ' The add-on is one and a half times the fee. VB's / yields a Double, and CInt rounds
            ' half to even: 555 × 150 / 100 = 832.5, which becomes 832.
            If wスケジュール._特別地域訪問看護加算 Then
                w日額 = CInt(wKingaku * 150 / 100)
            End If
            ' Trace with wKingaku 555: day one plain gives 単価 555 and a difference of 0; day two
            ' in a special area gives a day price of 832, adding 277; 合計 = 555 × 2 + 277 = 1387.
            ' Had the first day been the special-area one, 単価 would be 832 and a plain later day
            ' would add −277.
            If 単価 = 0 Then
                単価 = w日額
            End If
            特別地域加算額 += w日額 - 単価
            日数 += 1
            ' Set only to True, never cleared, so the caller must start the flag at False to learn
            ' whether any tally counted a day.
            flg実施日 = True
        End Sub

        ''' <summary>
        ''' Counts one day of an add-on item. There is no special-area step, so 合計 here is simply 単価
        ''' × 日数.
        ''' </summary>
        Public Sub calculate加算単位(wスケジュール As c医療_月間DB_データ, serviceCode As String, wMeisyo As String, wKingaku As Integer,
                                    ByRef is実施 As Boolean)
            ' The lookup runs only while the price is still zero, so the first counted day's price
            ' holds for the rest of the tally and later calls only add a day. If the price stays
            ' zero after a call, the next call looks it up again.
            If 単価 = 0 Then
                ' The master is queried by the visit's start date and the service code prefixed
                ' with "13"; 単価 then takes the value of wKingaku after the call.
                Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(wスケジュール.サービス開始日時, "13" & serviceCode, wMeisyo, wKingaku, Nothing, "")
                単価 = wKingaku
            End If
            日数 += 1
            ' Same contract as flg実施日 above: it is only ever raised, never lowered.
            is実施 = True
        End Sub

    End Class

    ''' <summary>
    ''' Monthly tally holding one amount instead of price × days. Neither this class nor its shown
    ''' subclass has a calculate method, so 金額 is set directly by callers.
    ''' </summary>
    Public MustInherit Class 月単位
        Inherits c医療_単価と日数

        ''' <summary>
        ''' Starts at zero, which is also what ToString prints for an item never set.
        ''' </summary>
        Public 金額 As Integer = 0

        Public Overrides Function ToString() As String
            Return MyBase.ToString & String.Format(" 金額:{0}", 金額)
        End Function

    End Class


    ''' <summary>
    ''' The leaf classes below add no members. Each exists only so a named field, and its ToString
    ''' output, identifies which fee item a 日単位 or 月単位 holds.
    ''' </summary>
    Public Class 基本療養費Ⅱ_看護師等３日まで_３人以上
        Inherits 日単位
    End Class
    Public Class 基本療養費Ⅱ_看護師等４日以降_３人以上
        Inherits 日単位
    End Class
    Public Class 基本療養費Ⅱ_理学療法士等３日まで_３人以上
        Inherits 日単位
    End Class
    Public Class 基本療養費Ⅱ_理学療法士等４日以降_３人以上
        Inherits 日単位
    End Class
    Public Class 基本療養費Ⅱ_准看護師３日まで_３人以上
        Inherits 日単位
    End Class
    Public Class 基本療養費Ⅱ_准看護師４日以降_３人以上
        Inherits 日単位
    End Class

    Public Class 精神基本療養費Ⅲ_看護師等３日まで_30分未満_３人以上
        Inherits 日単位
    End Class
    Public Class 精神基本療養費Ⅲ_看護師等３日まで_30分以上_３人以上
        Inherits 日単位
    End Class
    Public Class 精神基本療養費Ⅲ_看護師等４日以降_30分未満_３人以上
        Inherits 日単位
    End Class
    Public Class 精神基本療養費Ⅲ_看護師等４日以降_30分以上_３人以上
        Inherits 日単位
    End Class
    Public Class 精神基本療養費Ⅲ_作業療法士３日まで_30分未満_３人以上
        Inherits 日単位
    End Class
    Public Class 精神基本療養費Ⅲ_作業療法士３日まで_30分以上_３人以上
        Inherits 日単位
    End Class
    Public Class 精神基本療養費Ⅲ_作業療法士４日以降_30分未満_３人以上
        Inherits 日単位
    End Class
    Public Class 精神基本療養費Ⅲ_作業療法士４日以降_30分以上_３人以上
        Inherits 日単位
    End Class
    Public Class 精神基本療養費Ⅲ_准看護師３日まで_30分未満_３人以上
        Inherits 日単位
    End Class
    Public Class 精神基本療養費Ⅲ_准看護師３日まで_30分以上_３人以上
        Inherits 日単位
    End Class
    Public Class 精神基本療養費Ⅲ_准看護師４日以降_30分未満_３人以上
        Inherits 日単位
    End Class
    Public Class 精神基本療養費Ⅲ_准看護師４日以降_30分以上_３人以上
        Inherits 日単位
    End Class

    ''' <summary>
    ''' The only 月単位 item here, so it carries one amount for the month rather than a per-day price.
    ''' </summary>
    Public Class 精神科重症患者支援管理連携加算
        Inherits 月単位
    End Class

    ''' <summary>
    ''' Per-visit-count variants kept as separate 日単位 tallies; 回数と同一建物ごと subclasses further down
    ''' cover the same split in a single object.
    ''' </summary>
    Public Class 精神科複数回訪問加算２回
        Inherits 日単位
    End Class
    Public Class 精神科複数回訪問加算３回以上
        Inherits 日単位
    End Class

    ''' <summary>
    ''' Unlike the 回数と同一建物ごと subclasses below, each of these tracks a single visit count with no
    ''' building-tier or payer split.
    ''' </summary>
    Public Class 複数名訪問看護加算_看護補助者_１日１回
        Inherits 日単位
    End Class
    Public Class 複数名訪問看護加算_看護補助者_１日２回
        Inherits 日単位
    End Class
    Public Class 複数名訪問看護加算_看護補助者_１日３回以上
        Inherits 日単位
    End Class
    Public Class 複数名訪問看護加算_精神_看護師等_１日２回
        Inherits 日単位
    End Class
    Public Class 複数名訪問看護加算_精神_看護師等_１日３回以上
        Inherits 日単位
    End Class
    Public Class 複数名訪問看護加算_精神_作業療法士_１日２回
        Inherits 日単位
    End Class
    Public Class 複数名訪問看護加算_精神_作業療法士_１日３回以上
        Inherits 日単位
    End Class
    Public Class 複数名訪問看護加算_精神_准看護師_１日２回
        Inherits 日単位
    End Class
    Public Class 複数名訪問看護加算_精神_准看護師_１日３回以上
        Inherits 日単位
    End Class

    '----------

    Public Class 複数名訪問看護加算_精神_看護師等
        Inherits 回数と同一建物ごと
    End Class

    ''' <summary>
    ''' This and the sibling classes around it inherit the full visit-count by building-tier by
    ''' payer tree, so one field covers all nine combinations per payer.
    ''' </summary>
    Public Class 複数名訪問看護加算_看護師等
        Inherits 回数と同一建物ごと
    End Class

    Public Class 複数名訪問看護加算_理学療法士等
        Inherits 回数と同一建物ごと
    End Class

    Public Class 複数名訪問看護加算_准看護師
        Inherits 回数と同一建物ごと
    End Class

    Public Class 複数名訪問看護加算_看護補助者
        Inherits 回数と同一建物ごと
    End Class

    Public Class 複数名訪問看護加算_看護補助者ニ
        Inherits 回数と同一建物ごと
    End Class


    Public Class 複数名訪問看護加算_精神_作業療法士
        Inherits 回数と同一建物ごと
    End Class

    Public Class 複数名訪問看護加算_精神_准看護師
        Inherits 回数と同一建物ごと
    End Class

    Public Class 複数名訪問看護加算_精神_精神保健福祉士
        Inherits 回数と同一建物ごと
    End Class

    Public Class 複数名訪問看護加算_精神_看護補助者
        Inherits 回数と同一建物ごと
    End Class
    '------------


    Public Class 難病等複数回訪問加算
        Inherits 回数と同一建物ごと
    End Class

    ''' <summary>
    ''' Uses the same routing as the other 回数と同一建物ごと subclasses, with one 同一建物 for each of the 1, 2
    ''' and 3-or-more visits-per-day cases.
    ''' </summary>
    Public Class 精神科複数回訪問加算
        Inherits 回数と同一建物ごと
    End Class


    ''' <summary>
    ''' Outer level of the add-on tree. Each method picks one of three fields by visits per day and
    ''' forwards the call, so the selection rule here must match the rule in every 情報 property and
    ''' calculate method.
    ''' </summary>
    Public Class 回数と同一建物ごと
        ''' <summary>
        ''' Each field is created once along with its owner, and is never replaced by any of the
        ''' clear methods.
        ''' </summary>
        Public 回数１日１回 As New 同一建物
        Public 回数１日２回 As New 同一建物
        Public 回数１日３回以上 As New 同一建物
        ''' <summary>
        ''' The default property lets callers write obj(visits, tier). It returns the
        ''' public-expense-1 unit price, not a total, whereas 同一建物's default returns the insurance
        ''' 合計.
        ''' </summary>
        Public ReadOnly Default Property 公費１金額(w１日回数 As Integer, w同一建物 As Integer) As Integer
            Get
                Return 公費１情報(w１日回数, w同一建物).単価
            End Get
        End Property

        ''' <summary>
        ''' Delegates the reset to every visit-count bucket; insurance tallies are left as they
        ''' were.
        ''' </summary>
        Public Sub 公費クリア()
            回数１日１回.公費クリア()
            回数１日２回.公費クリア()
            回数１日３回以上.公費クリア()
        End Sub

        ''' <summary>
        ''' Clears only public-expense 1, so public-expense 2 tallies survive, which matters when
        ''' only one payer's share is being recomputed.
        ''' </summary>
        Public Sub 公費１クリア()
            回数１日１回.公費１クリア()
            回数１日２回.公費１クリア()
            回数１日３回以上.公費１クリア()
        End Sub

        Public Sub 公費２クリア()
            回数１日１回.公費２クリア()
            回数１日２回.公費２クリア()
            回数１日３回以上.公費２クリア()
        End Sub

        ''' <summary>
        ''' Adds the insurance 合計 of all nine visit-count by building-tier cells.
        ''' </summary>
        Public ReadOnly Property 保険分合計() As Integer
            Get
                Return 回数１日１回.保険分合計 + 回数１日２回.保険分合計 + 回数１日３回以上.保険分合計
            End Get
        End Property
        Public ReadOnly Property 日数() As Integer
            Get
                Return 回数１日１回.日数 + 回数１日２回.日数 + 回数１日３回以上.日数
            End Get
        End Property
        ''' <summary>
        ''' Sums the insurance unit prices of all nine cells. This is meaningful as a single price
        ''' only when just one cell has been priced, because empty cells contribute zero.
        ''' </summary>
        Public ReadOnly Property 単価() As Integer
            Get
                Return 回数１日１回.単価 + 回数１日２回.単価 + 回数１日３回以上.単価
            End Get
        End Property

        Public ReadOnly Property 公費１合計() As Integer
            Get
                Return 回数１日１回.公費１合計 + 回数１日２回.公費１合計 + 回数１日３回以上.公費１合計
            End Get
        End Property
        Public ReadOnly Property 公費２合計() As Integer
            Get
                Return 回数１日１回.公費２合計 + 回数１日２回.公費２合計 + 回数１日３回以上.公費２合計
            End Get
        End Property

        ''' <summary>
        ''' Mirrors 公費１金額: it gives the unit price of one cell for public-expense 2, not that cell's
        ''' total.
        ''' </summary>
        Public ReadOnly Property 公費２金額(w１日回数 As Integer, w同一建物 As Integer) As Integer
            Get
                Return 公費２情報(w１日回数, w同一建物).単価
            End Get
        End Property
        '----------------------------------------

        Public ReadOnly Property 保険分情報(w１日回数 As Integer, w同一建物 As Integer) As 日単位
            Get
                Dim wInstance As 同一建物
                ' 3 or more maps to the three-plus bucket and 2 to the two bucket; any other
                ' value, including 1, 0 and negatives, falls through to the once-a-day bucket.
                If 3 <= w１日回数 Then
                    wInstance = Me.回数１日３回以上
                ElseIf w１日回数 = 2 Then
                    wInstance = Me.回数１日２回
                Else
                    wInstance = Me.回数１日１回
                End If
                Return wInstance.保険分情報(w同一建物)
            End Get
        End Property

        Public ReadOnly Property 公費１情報(w１日回数 As Integer, w同一建物 As Integer) As 日単位
            Get
                Dim wInstance As 同一建物
                If 3 <= w１日回数 Then
                    wInstance = Me.回数１日３回以上
                ElseIf w１日回数 = 2 Then
                    wInstance = Me.回数１日２回
                Else
                    wInstance = Me.回数１日１回
                End If
                Return wInstance.公費１情報(w同一建物)
            End Get
        End Property
        Public ReadOnly Property 公費２情報(w１日回数 As Integer, w同一建物 As Integer) As 日単位
            Get
                Dim wInstance As 同一建物
                If 3 <= w１日回数 Then
                    wInstance = Me.回数１日３回以上
                ElseIf w１日回数 = 2 Then
                    wInstance = Me.回数１日２回
                Else
                    wInstance = Me.回数１日１回
                End If
                Return wInstance.公費２情報(w同一建物)
            End Get
        End Property

        ''' <summary>
        ''' The visit count picks the bucket by the same rule as 保険分情報, and the building tier is
        ''' then passed down unchanged for 同一建物 to resolve.
        ''' </summary>
        Public Sub calculate加算単位_保険分(w１日回数 As Integer, w同一建物 As Integer, wスケジュール As c医療_月間DB_データ,
                                         serviceCode As String, wMeisyo As String, wKingaku As Integer,
                                     ByRef is実施 As Boolean)
            Dim wInstance As 同一建物
            If 3 <= w１日回数 Then
                wInstance = Me.回数１日３回以上
            ElseIf w１日回数 = 2 Then
                wInstance = Me.回数１日２回
            Else
                wInstance = Me.回数１日１回
            End If
            wInstance.calculate加算単位_保険分(w同一建物, wスケジュール, serviceCode, wMeisyo, wKingaku, is実施)
        End Sub

        Public Sub calculate加算単位_公費１(w１日回数 As Integer, w同一建物 As Integer, wスケジュール As c医療_月間DB_データ,
                                         serviceCode As String, wMeisyo As String, wKingaku As Integer,
                                     ByRef is実施 As Boolean)
            Dim wInstance As 同一建物
            If 3 <= w１日回数 Then
                wInstance = Me.回数１日３回以上
            ElseIf w１日回数 = 2 Then
                wInstance = Me.回数１日２回
            Else
                wInstance = Me.回数１日１回
            End If
            wInstance.calculate加算単位_公費１(w同一建物, wスケジュール, serviceCode, wMeisyo, wKingaku, is実施)
        End Sub

        Public Sub calculate加算単位_公費２(w１日回数 As Integer, w同一建物 As Integer, wスケジュール As c医療_月間DB_データ,
                                         serviceCode As String, wMeisyo As String, wKingaku As Integer,
                                     ByRef is実施 As Boolean)
            Dim wInstance As 同一建物
            If 3 <= w１日回数 Then
                wInstance = Me.回数１日３回以上
            ElseIf w１日回数 = 2 Then
                wInstance = Me.回数１日２回
            Else
                wInstance = Me.回数１日１回
            End If
            wInstance.calculate加算単位_公費２(w同一建物, wスケジュール, serviceCode, wMeisyo, wKingaku, is実施)
        End Sub

    End Class

    ''' <summary>
    ''' Middle level of the add-on tree. It resolves a building-tier number to one of three 同一建物区分
    ''' and from there to the chosen payer's 日単位.
    ''' </summary>
    Public Class 同一建物
        Public 同一建物１人 As New 同一建物区分
        Public 同一建物２人 As New 同一建物区分
        Public 同一建物３人以上 As New 同一建物区分

        ''' <summary>
        ''' Public expense 1 is reset first, then public expense 2. The two are independent, so the
        ''' order does not affect the result.
        ''' </summary>
        Public Sub 公費クリア()
            公費１クリア()
            公費２クリア()
        End Sub

        ''' <summary>
        ''' Replacing the objects, rather than zeroing them, discards any reference a caller
        ''' obtained earlier from 公費１情報; such a reference keeps its old figures and is no longer
        ''' counted in the totals.
        ''' </summary>
        Public Sub 公費１クリア()
            同一建物１人.公費１ = New 同一建物_日単位
            同一建物２人.公費１ = New 同一建物_日単位
            同一建物３人以上.公費１ = New 同一建物_日単位
        End Sub

        Public Sub 公費２クリア()
            同一建物１人.公費２ = New 同一建物_日単位
            同一建物２人.公費２ = New 同一建物_日単位
            同一建物３人以上.公費２ = New 同一建物_日単位
        End Sub

        ''' <summary>
        ''' Resolves the tier through 保険分情報, so the same tier rule applies to writing and reading.
        ''' </summary>
        Public Sub calculate加算単位_保険分(w同一建物 As Integer, wスケジュール As c医療_月間DB_データ, serviceCode As String, wMeisyo As String, wKingaku As Integer, ByRef is実施 As Boolean)
            Me.保険分情報(w同一建物).calculate加算単位(wスケジュール, serviceCode, wMeisyo, wKingaku, is実施)
        End Sub

        ''' <summary>
        ''' Forwards to the public-expense-1 tally of the tier chosen by 公費１情報.
        ''' </summary>
        Public Sub calculate加算単位_公費１(w同一建物 As Integer, wスケジュール As c医療_月間DB_データ, serviceCode As String, wMeisyo As String, wKingaku As Integer, ByRef is実施 As Boolean)
            Me.公費１情報(w同一建物).calculate加算単位(wスケジュール, serviceCode, wMeisyo, wKingaku, True)
        End Sub

        Public Sub calculate加算単位_公費２(w同一建物 As Integer, wスケジュール As c医療_月間DB_データ, serviceCode As String, wMeisyo As String, wKingaku As Integer, ByRef is実施 As Boolean)
            Me.公費２情報(w同一建物).calculate加算単位(wスケジュール, serviceCode, wMeisyo, wKingaku, True)
        End Sub

        ''' <summary>
        ''' Sums across the three building tiers; the owning 回数と同一建物ごと adds three of these to reach
        ''' its total.
        ''' </summary>
        Public ReadOnly Property 保険分合計() As Integer
            Get
                Return 同一建物１人.保険分.合計 + 同一建物２人.保険分.合計 + 同一建物３人以上.保険分.合計
            End Get
        End Property
        Public ReadOnly Property 日数() As Integer
            Get
                Return 同一建物１人.保険分.日数 + 同一建物２人.保険分.日数 + 同一建物３人以上.保険分.日数
            End Get
        End Property
        Public ReadOnly Property 単価() As Integer
            Get
                Return 同一建物１人.保険分.単価 + 同一建物２人.保険分.単価 + 同一建物３人以上.保険分.単価
            End Get
        End Property

        Public ReadOnly Property 公費１合計() As Integer
            Get
                Return 同一建物１人.公費１.合計 + 同一建物２人.公費１.合計 + 同一建物３人以上.公費１.合計
            End Get
        End Property
        Public ReadOnly Property 公費２合計() As Integer
            Get
                Return 同一建物１人.公費２.合計 + 同一建物２人.公費２.合計 + 同一建物３人以上.公費２.合計
            End Get
        End Property

        ''' <summary>
        ''' Default property, so instance(tier) yields the insurance 合計 for that tier, for example
        ''' 1387 in the trace above for a tally with those two days.
        ''' </summary>
        Public ReadOnly Default Property 保険分金額(w同一建物区分 As Integer) As Integer
            Get
                Return 保険分情報(w同一建物区分).合計
            End Get
        End Property
        Public ReadOnly Property 公費１金額(w同一建物区分 As Integer) As Integer
            Get
                Return 公費１情報(w同一建物区分).合計
            End Get
        End Property
        Public ReadOnly Property 公費２金額(w同一建物区分 As Integer) As Integer
            Get
                Return 公費２情報(w同一建物区分).合計
            End Get
        End Property
        '----------------------------------------

        Public ReadOnly Property 保険分情報(w同一建物区分 As Integer) As 日単位
            Get
                Dim wInstance As 日単位
                ' 2 and 3 pick their own tiers; anything else, including 1, 0 or 4, goes to the
                ' one-person tier, which therefore also collects out-of-range input.
                Select Case w同一建物区分
                    Case 2
                        wInstance = Me.同一建物２人.保険分
                    Case 3
                        wInstance = Me.同一建物３人以上.保険分
                    Case Else
                        wInstance = Me.同一建物１人.保険分
                End Select
                保険分情報 = wInstance
            End Get
        End Property

        Public ReadOnly Property 公費１情報(w同一建物区分 As Integer) As 日単位
            Get
                Dim wInstance As 日単位
                Select Case w同一建物区分
                    Case 2
                        wInstance = Me.同一建物２人.公費１
                    Case 3
                        wInstance = Me.同一建物３人以上.公費１
                    Case Else
                        wInstance = Me.同一建物１人.公費１
                End Select
                公費１情報 = wInstance
            End Get
        End Property
        Public ReadOnly Property 公費２情報(w同一建物区分 As Integer) As 日単位
            Get
                Dim wInstance As 日単位
                Select Case w同一建物区分
                    Case 2
                        wInstance = Me.同一建物２人.公費２
                    Case 3
                        wInstance = Me.同一建物３人以上.公費２
                    Case Else
                        wInstance = Me.同一建物１人.公費２
                End Select
                公費２情報 = wInstance
            End Get
        End Property

    End Class
    ''' <summary>
    ''' Holds one tally per payer for a single tier. 保険分 is created once, and only 公費１ and 公費２ are
    ''' later swapped out by the clear methods.
    ''' </summary>
    Public Class 同一建物区分
        Public 保険分 As New 同一建物_日単位
        Public 公費１ As New 同一建物_日単位
        Public 公費２ As New 同一建物_日単位
    End Class

    ''' <summary>
    ''' Concrete subclass needed because 日単位 is MustInherit; it has no members of its own.
    ''' </summary>
    Public Class 同一建物_日単位
        Inherits 日単位
    End Class


    ''' <summary>
    ''' Holds one tally for each of the eighteen basic fee items, keyed by service code in
    ''' calculate.
    ''' </summary>
    Public Class 基本Ⅱ_精神Ⅲ_同一日に３人以上
        Public 基本療養費Ⅱ_看護師等３日まで_３人以上 As New 基本療養費Ⅱ_看護師等３日まで_３人以上
        Public 基本療養費Ⅱ_看護師等４日以降_３人以上 As New 基本療養費Ⅱ_看護師等４日以降_３人以上
        Public 基本療養費Ⅱ_理学療法士等３日まで_３人以上 As New 基本療養費Ⅱ_理学療法士等３日まで_３人以上
        Public 基本療養費Ⅱ_理学療法士等４日以降_３人以上 As New 基本療養費Ⅱ_理学療法士等４日以降_３人以上
        Public 基本療養費Ⅱ_准看護師３日まで_３人以上 As New 基本療養費Ⅱ_准看護師３日まで_３人以上
        Public 基本療養費Ⅱ_准看護師４日以降_３人以上 As New 基本療養費Ⅱ_准看護師４日以降_３人以上
        Public 精神基本療養費Ⅲ_看護師等３日まで_30分未満_３人以上 As New 精神基本療養費Ⅲ_看護師等３日まで_30分未満_３人以上
        Public 精神基本療養費Ⅲ_看護師等３日まで_30分以上_３人以上 As New 精神基本療養費Ⅲ_看護師等３日まで_30分以上_３人以上
        Public 精神基本療養費Ⅲ_看護師等４日以降_30分未満_３人以上 As New 精神基本療養費Ⅲ_看護師等４日以降_30分未満_３人以上
        Public 精神基本療養費Ⅲ_看護師等４日以降_30分以上_３人以上 As New 精神基本療養費Ⅲ_看護師等４日以降_30分以上_３人以上
        Public 精神基本療養費Ⅲ_作業療法士３日まで_30分未満_３人以上 As New 精神基本療養費Ⅲ_作業療法士３日まで_30分未満_３人以上
        Public 精神基本療養費Ⅲ_作業療法士３日まで_30分以上_３人以上 As New 精神基本療養費Ⅲ_作業療法士３日まで_30分以上_３人以上
        Public 精神基本療養費Ⅲ_作業療法士４日以降_30分未満_３人以上 As New 精神基本療養費Ⅲ_作業療法士４日以降_30分未満_３人以上
        Public 精神基本療養費Ⅲ_作業療法士４日以降_30分以上_３人以上 As New 精神基本療養費Ⅲ_作業療法士４日以降_30分以上_３人以上
        Public 精神基本療養費Ⅲ_准看護師３日まで_30分未満_３人以上 As New 精神基本療養費Ⅲ_准看護師３日まで_30分未満_３人以上
        Public 精神基本療養費Ⅲ_准看護師３日まで_30分以上_３人以上 As New 精神基本療養費Ⅲ_准看護師３日まで_30分以上_３人以上
        Public 精神基本療養費Ⅲ_准看護師４日以降_30分未満_３人以上 As New 精神基本療養費Ⅲ_准看護師４日以降_30分未満_３人以上
        Public 精神基本療養費Ⅲ_准看護師４日以降_30分以上_３人以上 As New 精神基本療養費Ⅲ_准看護師４日以降_30分以上_３人以上

        ''' <summary>
        ''' Sums all eighteen fields. Items never counted are zero and so do not change the total.
        ''' </summary>
        Public ReadOnly Property 合計() As Integer
            Get
                Return Me.基本療養費Ⅱ_看護師等３日まで_３人以上.合計 +
                    Me.基本療養費Ⅱ_看護師等４日以降_３人以上.合計 +
                    Me.基本療養費Ⅱ_理学療法士等３日まで_３人以上.合計 +
                    Me.基本療養費Ⅱ_理学療法士等４日以降_３人以上.合計 +
                    Me.基本療養費Ⅱ_准看護師３日まで_３人以上.合計 +
                    Me.基本療養費Ⅱ_准看護師４日以降_３人以上.合計 +
                    Me.精神基本療養費Ⅲ_看護師等３日まで_30分未満_３人以上.合計 +
                    Me.精神基本療養費Ⅲ_看護師等３日まで_30分以上_３人以上.合計 +
                    Me.精神基本療養費Ⅲ_看護師等４日以降_30分未満_３人以上.合計 +
                    Me.精神基本療養費Ⅲ_看護師等４日以降_30分以上_３人以上.合計 +
                    Me.精神基本療養費Ⅲ_作業療法士３日まで_30分未満_３人以上.合計 +
                    Me.精神基本療養費Ⅲ_作業療法士３日まで_30分以上_３人以上.合計 +
                    Me.精神基本療養費Ⅲ_作業療法士４日以降_30分未満_３人以上.合計 +
                    Me.精神基本療養費Ⅲ_作業療法士４日以降_30分以上_３人以上.合計 +
                    Me.精神基本療養費Ⅲ_准看護師３日まで_30分未満_３人以上.合計 +
                    Me.精神基本療養費Ⅲ_准看護師３日まで_30分以上_３人以上.合計 +
                    Me.精神基本療養費Ⅲ_准看護師４日以降_30分未満_３人以上.合計 +
                    Me.精神基本療養費Ⅲ_准看護師４日以降_30分以上_３人以上.合計
            End Get
        End Property

        ''' <summary>
        ''' Routes one visit to a tally by exact service-code match. The codes fall into blocks
        ''' A311–A316, A321–A324, A331–A334 and A341–A344, and each code maps to exactly one field.
        ''' </summary>
        Public Sub calculate(serviceCode As String, wスケジュール As c医療_月間DB_データ, wKingaku As Integer, ByRef flg実施日 As Boolean)
            Select Case serviceCode
                Case "A311"
                    Me.基本療養費Ⅱ_看護師等３日まで_３人以上.calculate基本単位(wスケジュール, wKingaku, flg実施日)
                Case "A312"
                    Me.基本療養費Ⅱ_看護師等４日以降_３人以上.calculate基本単位(wスケジュール, wKingaku, flg実施日)
                Case "A313"
                    Me.基本療養費Ⅱ_理学療法士等３日まで_３人以上.calculate基本単位(wスケジュール, wKingaku, flg実施日)
                Case "A314"
                    Me.基本療養費Ⅱ_理学療法士等４日以降_３人以上.calculate基本単位(wスケジュール, wKingaku, flg実施日)
                Case "A315"
                    Me.基本療養費Ⅱ_准看護師３日まで_３人以上.calculate基本単位(wスケジュール, wKingaku, flg実施日)
                Case "A316"
                    Me.基本療養費Ⅱ_准看護師４日以降_３人以上.calculate基本単位(wスケジュール, wKingaku, flg実施日)

                Case "A321"
                    Me.精神基本療養費Ⅲ_看護師等３日まで_30分未満_３人以上.calculate基本単位(wスケジュール, wKingaku, flg実施日)
                Case "A322"
                    Me.精神基本療養費Ⅲ_看護師等３日まで_30分以上_３人以上.calculate基本単位(wスケジュール, wKingaku, flg実施日)
                Case "A323"
                    Me.精神基本療養費Ⅲ_看護師等４日以降_30分未満_３人以上.calculate基本単位(wスケジュール, wKingaku, flg実施日)
                Case "A324"
                    Me.精神基本療養費Ⅲ_看護師等４日以降_30分以上_３人以上.calculate基本単位(wスケジュール, wKingaku, flg実施日)

                Case "A331"
                    Me.精神基本療養費Ⅲ_作業療法士３日まで_30分未満_３人以上.calculate基本単位(wスケジュール, wKingaku, flg実施日)
                Case "A332"
                    Me.精神基本療養費Ⅲ_作業療法士３日まで_30分以上_３人以上.calculate基本単位(wスケジュール, wKingaku, flg実施日)
                Case "A333"
                    Me.精神基本療養費Ⅲ_作業療法士４日以降_30分未満_３人以上.calculate基本単位(wスケジュール, wKingaku, flg実施日)
                Case "A334"
                    Me.精神基本療養費Ⅲ_作業療法士４日以降_30分以上_３人以上.calculate基本単位(wスケジュール, wKingaku, flg実施日)

                Case "A341"
                    Me.精神基本療養費Ⅲ_准看護師３日まで_30分未満_３人以上.calculate基本単位(wスケジュール, wKingaku, flg実施日)
                Case "A342"
                    Me.精神基本療養費Ⅲ_准看護師３日まで_30分以上_３人以上.calculate基本単位(wスケジュール, wKingaku, flg実施日)
                Case "A343"
                    Me.精神基本療養費Ⅲ_准看護師４日以降_30分未満_３人以上.calculate基本単位(wスケジュール, wKingaku, flg実施日)
                Case "A344"
                    Me.精神基本療養費Ⅲ_准看護師４日以降_30分以上_３人以上.calculate基本単位(wスケジュール, wKingaku, flg実施日)

                ' An unmatched code counts no day in any tally and leaves flg実施日 as the caller set
                ' it.
                Case Else
                    wKingaku = 0
            End Select
        End Sub
    End Class
End Class
