' Holds one user's billing data for one month: user and care plan manager identity, billing and
' confirmed flags, add-on codes, a limit-unit value per service type, and up to three (for 76,
' ten) day-range splits per service type. The limit-unit fields are reached by code through the
' default indexer, which scans the class's public fields by reflection and matches the
' two-character code embedded in each field name. The field names therefore act as the lookup
' table. ToString builds a one-line summary that needs the user lookup in mCashManager to succeed
' for FK_利用者.
Imports FirstCareV5
Imports System.Reflection

Partial Public Class c請求_月単位情報

    ''' <summary>
    ''' Builds a one-line summary: Japanese-era year-month, user name and ID, manager name with code
    ''' and number, state, a billing mark, then five support-fee fields in parentheses. Because it
    ''' is declared Shadows rather than Overrides, calls made through an Object-typed reference,
    ''' including string formatting and concatenation of Object values, still reach Object.ToString
    ''' and not this text.
    ''' </summary>
    Public Shadows Function ToString() As String
        Dim s As String

        s = ""
        s &= FCLib.fc.d日付関係.和暦YM(Me.XX_対象年月_Date, False)
        ' The user name comes from mCashManager.Get利用者情報 keyed by FK_利用者. If that call yields
        ' Nothing, reading simei throws NullReferenceException, so ToString is only usable once
        ' the user is known to the cache.
        s &= " " & mCashManager.Get利用者情報(Me.FK_利用者).simei & "(" & Me.FK_利用者 & ")"
        s &= " 担当者：" & Me.ケアプラン_担当者名 & "(" & Me.ケアプラン_担当者コード & "," & Me.ケアプラン_専門員番号 & ")"
        ' IIf returns Object and evaluates both branches, hence the CStr; 請求外フラグ True gives "外",
        ' False gives "請".
        s &= " " & Me.XX_状態 & " " & CStr(IIf(Me.請求外フラグ, "外", "請"))
        s &= " 支援(" & Me.居宅介護支援費 & "," & Me.居宅介護支援_初回加算 & "," & Me.退院_退所加算 & "," & Me.入院時連携加算 & "," & Me.H15_43_運営基準減算 & ")"

        Return s
    End Function


    ''' <summary>
    ''' Returns the public fields of this type each time it is read, and the indexer walks this list
    ''' on every get and set. GetFields gives no guaranteed order, so the lookup relies on each code
    ''' matching only one field name, not on position.
    ''' </summary>
    Public Shared ReadOnly Property MyPublicFields As System.Reflection.FieldInfo()
        Get
            Return GetType(c請求_月単位情報).GetFields()
        End Get
    End Property


    Property Isスケジュールが無くても本体行を生成する As Boolean

    Public ログ更新情報 As String

    Public 更新キー As String
    Public FK_利用者 As String
    Public ケアプラン_担当者コード As String
    Public ケアプラン_担当者名 As String
    Public ケアプラン_専門員番号 As String
    Public 請求外フラグ As Boolean
    Public 確定済フラグ As Boolean
    Public H15_43_運営基準減算 As String
    Public 居宅介護支援_初回加算 As String
    Public 区分支給限度基準額 As Integer
    Public 居宅介護支援費 As String
    Public 中山間地域_サービス提供加算 As String
    Public 入院時連携加算 As String
    Public 退院_退所加算 As String
    Public 小規模多機能連携加算 As String
    Public 居宅介護支援_ターミナルケア加算 As String
    Public 緊急時カンファレンス連携加算 As String
    Public 看護小規模連携加算 As String
    Public 最終確定日時 As Date
    Public 事業所間連携情報 As String
    Public 試算時の指定_要介護度 As String
    Public 自費_優先_指定事業所番号 As String
    Public ターミナルケア算定_サービス種類 As String
    Public ターミナルケア算定_FK_事業所 As String
    Public ターミナルケア_摘要_死亡日 As Date
    Public ターミナルケア_FK_サテライト As Integer
    Public ターミナルケア_介護職員処遇改善加算 As String
    Public ターミナルケア_介護職員等特定処遇改善加算 As String

    ''' <summary>
    ''' The indexer finds these fields only by name shape: a name must contain "_制限給付単位数", start
    ''' with "種類", and carry the service code at characters 4–5 (for example "種類_2A_…" has code
    ''' "2A"). Renaming a field or adding a code in another shape hides it from _p制限給付単位数.
    ''' </summary>
    Public 種類_11_制限給付単位数 As Integer
    Public 種類_12_制限給付単位数 As Integer
    Public 種類_13_制限給付単位数 As Integer
    Public 種類_14_制限給付単位数 As Integer
    Public 種類_15_制限給付単位数 As Integer
    Public 種類_16_制限給付単位数 As Integer
    Public 種類_17_制限給付単位数 As Integer
    Public 種類_21_制限給付単位数 As Integer
    Public 種類_22_制限給付単位数 As Integer
    Public 種類_23_制限給付単位数 As Integer
    Public 種類_2A_制限給付単位数 As Integer
    Public 種類_24_制限給付単位数 As Integer
    Public 種類_25_制限給付単位数 As Integer
    Public 種類_26_制限給付単位数 As Integer
    Public 種類_2B_制限給付単位数 As Integer
    Public 種類_61_制限給付単位数 As Integer
    Public 種類_62_制限給付単位数 As Integer
    Public 種類_63_制限給付単位数 As Integer
    Public 種類_64_制限給付単位数 As Integer
    Public 種類_65_制限給付単位数 As Integer
    Public 種類_66_制限給付単位数 As Integer
    Public 種類_67_制限給付単位数 As Integer
    Public 種類_71_制限給付単位数 As Integer
    Public 種類_72_制限給付単位数 As Integer
    Public 種類_73_制限給付単位数 As Integer
    Public 種類_74_制限給付単位数 As Integer
    Public 種類_75_制限給付単位数 As Integer
    Public 種類_76_制限給付単位数 As Integer
    Public 種類_77_制限給付単位数 As Integer
    Public 種類_78_制限給付単位数 As Integer
    Public 種類_68_制限給付単位数 As Integer
    Public 種類_69_制限給付単位数 As Integer
    Public 種類_79_制限給付単位数 As Integer
    Public 種類_A1_制限給付単位数 As Integer
    Public 種類_A2_制限給付単位数 As Integer
    Public 種類_A5_制限給付単位数 As Integer
    Public 種類_A6_制限給付単位数 As Integer

    Public 対象_13_退院時共同 As String




    ''' <summary>
    ''' Each day-split group holds up to three start/end day pairs plus two day counts for one
    ''' service type; the same shape repeats for 61, A1–A8, 65, 66, 71, 73, 75 and 77. The shown
    ''' code does not itself read or write these groups.
    ''' </summary>
    Public 対象_13_給付単位_日割有無 As Boolean
    Public 対象_13_給付単位_日割1_開始日 As Integer
    Public 対象_13_給付単位_日割1_終了日 As Integer
    Public 対象_13_給付単位_日割2_開始日 As Integer
    Public 対象_13_給付単位_日割2_終了日 As Integer
    Public 対象_13_給付単位_日割3_開始日 As Integer
    Public 対象_13_給付単位_日割3_終了日 As Integer
    Public 対象_13_給付単位_日割日数 As Integer
    Public 対象_13_給付単位_日割日数_2 As Integer

    Public 対象_63_退院時共同 As String

    Public 対象_14_退院日 As Date

    Public 対象_16_退院日 As Date

    Public 対象_61_訪問介護費区分 As String

    Public 対象_61_有無_強制月単位 As Boolean
    Public 対象_61_給付単位_日割有無 As Boolean
    Public 対象_61_給付単位_日割1_開始日 As Integer
    Public 対象_61_給付単位_日割1_終了日 As Integer
    Public 対象_61_給付単位_日割2_開始日 As Integer
    Public 対象_61_給付単位_日割2_終了日 As Integer
    Public 対象_61_給付単位_日割3_開始日 As Integer
    Public 対象_61_給付単位_日割3_終了日 As Integer
    Public 対象_61_給付単位_日割日数 As Integer
    Public 対象_61_給付単位_日割日数_2 As Integer

    Public 対象_A1_訪問介護費区分 As String
    Public 対象_A1_有無_強制月単位 As Boolean
    Public 対象_A1_給付単位_日割有無 As Boolean
    Public 対象_A1_給付単位_日割1_開始日 As Integer
    Public 対象_A1_給付単位_日割1_終了日 As Integer
    Public 対象_A1_給付単位_日割2_開始日 As Integer
    Public 対象_A1_給付単位_日割2_終了日 As Integer
    Public 対象_A1_給付単位_日割3_開始日 As Integer
    Public 対象_A1_給付単位_日割3_終了日 As Integer
    Public 対象_A1_給付単位_日割日数 As Integer
    Public 対象_A1_給付単位_日割日数_2 As Integer

    Public 対象_A2_訪問介護費区分 As String
    Public 対象_A2_有無_強制月単位 As Boolean
    Public 対象_A2_給付単位_日割有無 As Boolean
    Public 対象_A2_給付単位_日割1_開始日 As Integer
    Public 対象_A2_給付単位_日割1_終了日 As Integer
    Public 対象_A2_給付単位_日割2_開始日 As Integer
    Public 対象_A2_給付単位_日割2_終了日 As Integer
    Public 対象_A2_給付単位_日割3_開始日 As Integer
    Public 対象_A2_給付単位_日割3_終了日 As Integer
    Public 対象_A2_給付単位_日割日数 As Integer
    Public 対象_A2_給付単位_日割日数_2 As Integer

    Public 対象_A3_有無_強制月単位 As Boolean
    Public 対象_A3_給付単位_日割有無 As Boolean
    Public 対象_A3_給付単位_日割1_開始日 As Integer
    Public 対象_A3_給付単位_日割1_終了日 As Integer
    Public 対象_A3_給付単位_日割2_開始日 As Integer
    Public 対象_A3_給付単位_日割2_終了日 As Integer
    Public 対象_A3_給付単位_日割3_開始日 As Integer
    Public 対象_A3_給付単位_日割3_終了日 As Integer
    Public 対象_A3_給付単位_日割日数 As Integer
    Public 対象_A3_給付単位_日割日数_2 As Integer

    Public 対象_A4_有無_強制月単位 As Boolean
    Public 対象_A4_給付単位_日割有無 As Boolean
    Public 対象_A4_給付単位_日割1_開始日 As Integer
    Public 対象_A4_給付単位_日割1_終了日 As Integer
    Public 対象_A4_給付単位_日割2_開始日 As Integer
    Public 対象_A4_給付単位_日割2_終了日 As Integer
    Public 対象_A4_給付単位_日割3_開始日 As Integer
    Public 対象_A4_給付単位_日割3_終了日 As Integer
    Public 対象_A4_給付単位_日割日数 As Integer
    Public 対象_A4_給付単位_日割日数_2 As Integer

    Public 対象_64_退院日 As Date

    Public 対象_65_給付単位_日割有無 As Boolean
    Public 対象_65_給付単位_日割1_開始日 As Integer
    Public 対象_65_給付単位_日割1_終了日 As Integer
    Public 対象_65_給付単位_日割2_開始日 As Integer
    Public 対象_65_給付単位_日割2_終了日 As Integer
    Public 対象_65_給付単位_日割3_開始日 As Integer
    Public 対象_65_給付単位_日割3_終了日 As Integer
    Public 対象_65_給付単位_日割日数 As Integer
    Public 対象_65_給付単位_日割日数_2 As Integer
    Public 対象_65_減算指定 As String

    Public 対象_A5_給付単位_日割有無 As Boolean
    Public 対象_A5_給付単位_日割1_開始日 As Integer
    Public 対象_A5_給付単位_日割1_終了日 As Integer
    Public 対象_A5_給付単位_日割2_開始日 As Integer
    Public 対象_A5_給付単位_日割2_終了日 As Integer
    Public 対象_A5_給付単位_日割3_開始日 As Integer
    Public 対象_A5_給付単位_日割3_終了日 As Integer
    Public 対象_A5_給付単位_日割日数 As Integer
    Public 対象_A5_給付単位_日割日数_2 As Integer
    Public 対象_A5_減算指定 As String

    Public 対象_A6_給付単位_日割有無 As Boolean
    Public 対象_A6_給付単位_日割1_開始日 As Integer
    Public 対象_A6_給付単位_日割1_終了日 As Integer
    Public 対象_A6_給付単位_日割2_開始日 As Integer
    Public 対象_A6_給付単位_日割2_終了日 As Integer
    Public 対象_A6_給付単位_日割3_開始日 As Integer
    Public 対象_A6_給付単位_日割3_終了日 As Integer
    Public 対象_A6_給付単位_日割日数 As Integer
    Public 対象_A6_給付単位_日割日数_2 As Integer
    Public 対象_A6_減算指定 As String

    Public 対象_A7_有無_強制月単位 As Boolean
    Public 対象_A7_給付単位_日割有無 As Boolean
    Public 対象_A7_給付単位_日割1_開始日 As Integer
    Public 対象_A7_給付単位_日割1_終了日 As Integer
    Public 対象_A7_給付単位_日割2_開始日 As Integer
    Public 対象_A7_給付単位_日割2_終了日 As Integer
    Public 対象_A7_給付単位_日割3_開始日 As Integer
    Public 対象_A7_給付単位_日割3_終了日 As Integer
    Public 対象_A7_給付単位_日割日数 As Integer
    Public 対象_A7_給付単位_日割日数_2 As Integer

    Public 対象_A8_有無_強制月単位 As Boolean
    Public 対象_A8_給付単位_日割有無 As Boolean
    Public 対象_A8_給付単位_日割1_開始日 As Integer
    Public 対象_A8_給付単位_日割1_終了日 As Integer
    Public 対象_A8_給付単位_日割2_開始日 As Integer
    Public 対象_A8_給付単位_日割2_終了日 As Integer
    Public 対象_A8_給付単位_日割3_開始日 As Integer
    Public 対象_A8_給付単位_日割3_終了日 As Integer
    Public 対象_A8_給付単位_日割日数 As Integer
    Public 対象_A8_給付単位_日割日数_2 As Integer

    Public 対象_66_給付単位_日割有無 As Boolean
    Public 対象_66_給付単位_日割1_開始日 As Integer
    Public 対象_66_給付単位_日割1_終了日 As Integer
    Public 対象_66_給付単位_日割2_開始日 As Integer
    Public 対象_66_給付単位_日割2_終了日 As Integer
    Public 対象_66_給付単位_日割3_開始日 As Integer
    Public 対象_66_給付単位_日割3_終了日 As Integer
    Public 対象_66_給付単位_日割日数 As Integer
    Public 対象_66_給付単位_日割日数_2 As Integer
    Public 対象_66_減算指定 As String

    Public 対象_71_訪問介護費区分 As String
    Public 対象_71_給付単位_日割有無 As Boolean
    Public 対象_71_給付単位_日割1_開始日 As Integer
    Public 対象_71_給付単位_日割1_終了日 As Integer
    Public 対象_71_給付単位_日割2_開始日 As Integer
    Public 対象_71_給付単位_日割2_終了日 As Integer
    Public 対象_71_給付単位_日割3_開始日 As Integer
    Public 対象_71_給付単位_日割3_終了日 As Integer
    Public 対象_71_給付単位_日割日数 As Integer

    Public 対象_73_給付単位_日割有無 As Boolean
    Public 対象_73_給付単位_日割1_開始日 As Integer
    Public 対象_73_給付単位_日割1_終了日 As Integer
    Public 対象_73_給付単位_日割2_開始日 As Integer
    Public 対象_73_給付単位_日割2_終了日 As Integer
    Public 対象_73_給付単位_日割3_開始日 As Integer
    Public 対象_73_給付単位_日割3_終了日 As Integer
    Public 対象_73_給付単位_日割日数 As Integer
    Public 対象_73_給付単位_日割日数_2 As Integer
    Public 対象_73_減算指定 As String

    Public 対象_75_給付単位_日割有無 As Boolean
    Public 対象_75_給付単位_日割1_開始日 As Integer
    Public 対象_75_給付単位_日割1_終了日 As Integer
    Public 対象_75_給付単位_日割2_開始日 As Integer
    Public 対象_75_給付単位_日割2_終了日 As Integer
    Public 対象_75_給付単位_日割3_開始日 As Integer
    Public 対象_75_給付単位_日割3_終了日 As Integer
    Public 対象_75_給付単位_日割日数 As Integer
    Public 対象_75_給付単位_日割日数_2 As Integer
    Public 対象_75_減算指定 As String


    ''' <summary>
    ''' Service type 76 has ten start/end pairs instead of three, so any code that loops over a
    ''' fixed number of ranges has to allow for this group.
    ''' </summary>
    Public 対象_76_給付単位_日割有無 As Boolean
    Public 対象_76_給付単位_日割1_開始日 As Integer
    Public 対象_76_給付単位_日割1_終了日 As Integer
    Public 対象_76_給付単位_日割2_開始日 As Integer
    Public 対象_76_給付単位_日割2_終了日 As Integer
    Public 対象_76_給付単位_日割3_開始日 As Integer
    Public 対象_76_給付単位_日割3_終了日 As Integer
    Public 対象_76_給付単位_日割4_開始日 As Integer
    Public 対象_76_給付単位_日割4_終了日 As Integer
    Public 対象_76_給付単位_日割5_開始日 As Integer
    Public 対象_76_給付単位_日割5_終了日 As Integer
    Public 対象_76_給付単位_日割6_開始日 As Integer
    Public 対象_76_給付単位_日割6_終了日 As Integer
    Public 対象_76_給付単位_日割7_開始日 As Integer
    Public 対象_76_給付単位_日割7_終了日 As Integer
    Public 対象_76_給付単位_日割8_開始日 As Integer
    Public 対象_76_給付単位_日割8_終了日 As Integer
    Public 対象_76_給付単位_日割9_開始日 As Integer
    Public 対象_76_給付単位_日割9_終了日 As Integer
    Public 対象_76_給付単位_日割10_開始日 As Integer
    Public 対象_76_給付単位_日割10_終了日 As Integer
    Public 対象_76_給付単位_日割日数 As Integer
    Public 対象_76_給付単位_日割日数_2 As Integer


    Public 対象_77_給付単位_日割有無 As Boolean
    Public 対象_77_給付単位_日割1_開始日 As Integer
    Public 対象_77_給付単位_日割1_終了日 As Integer
    Public 対象_77_給付単位_日割2_開始日 As Integer
    Public 対象_77_給付単位_日割2_終了日 As Integer
    Public 対象_77_給付単位_日割3_開始日 As Integer
    Public 対象_77_給付単位_日割3_終了日 As Integer
    Public 対象_77_給付単位_日割日数 As Integer
    Public 対象_77_給付単位_日割日数_2 As Integer
    Public 対象_77_減算指定 As String
    Public 対象_77_医療訪問看護減算 As String
    Public 対象_77_医療訪問看護減算_日割1 As String
    Public 対象_77_医療訪問看護減算_日割2 As String
    Public 対象_77_医療訪問看護減算_日割3 As String

    Private mIs自社 As Boolean
    Private mPK_XXメイン As String
    Private mXX_対象年月 As Integer
    Private mXX_状態 As String

    Dim m印刷ソート用_氏名カナ As String
    Dim m印刷ソート用_被保険者番号 As String

    ''' <summary>
    ''' Shared, so one sort order applies to every instance at once.
    ''' </summary>
    Shared m印刷ソート順 As en.印刷_ソート順

    Private mIs新規スケジュール As Boolean

    Dim m日割情報 As Dictionary(Of String, c日割フィールド対応情報)

    ''' <summary>
    ''' Declared with upper bound -1, which makes it an empty array shared by all instances.
    ''' </summary>
    Shared mPublicFieldList(-1) As FieldInfo

    ''' <summary>
    ''' Integer form of the default indexer: formats the code to two digits and defers to the String
    ''' form. For example, 13 becomes "13" and 5 becomes "05", which matches no field. Codes
    ''' containing letters, such as "2A" or "A1", are reachable only through the String form.
    ''' </summary>
    Default Property _p制限給付単位数(ByVal iサービス種類 As Integer) As Integer
        Get
            ' Format(-1, "00") gives "-01". In the getter this is cut to "-0", matches nothing,
            ' and returns Integer.MinValue.
            Return _p制限給付単位数(Format(iサービス種類, "00"))
        End Get
        Set(ByVal Value As Integer)
            _p制限給付単位数(Format(iサービス種類, "00")) = Value
        End Set
    End Property

    Default Property _p制限給付単位数(ByVal iサービス種類 As String) As Integer
        Get
            ' Only the first two characters count, so "13xx" reads the 13 field. A one-character
            ' string stays one character and never matches.
            iサービス種類 = Mid(iサービス種類, 1, 2)

            Dim fs As System.Reflection.FieldInfo
            For Each fs In MyPublicFields
                If InStr(fs.Name, "_制限給付単位数") > 0 Then
                    If "種類" = Mid(fs.Name, 1, 2) Then
                        ' Mid is 1-based: in "種類_61_制限給付単位数", 種 and 類 are 1–2, the underscore is
                        ' 3, and "61" is 4–5.
                        If Mid(fs.Name, 4, 2) = iサービス種類 Then
                            Return CInt(fs.GetValue(Me))
                        End If
                    End If
                End If
            Next

            ' Integer.MinValue is the "no such service type" result; callers must test for it,
            ' because an unmatched code is not an error here.
            Return Integer.MinValue
        End Get
        Set(ByVal Value As Integer)
            ' Maps the Integer form's -1 (formatted as "-01") to the "-1" marker. The check runs
            ' before truncation; a string that starts with "-1" after truncation also counts as
            ' the marker.
            If "-01" = iサービス種類 Then iサービス種類 = "-1"
            iサービス種類 = Mid(iサービス種類, 1, 2)

            Dim fs As System.Reflection.FieldInfo
            For Each fs In MyPublicFields
                If InStr(fs.Name, "_制限給付単位数") > 0 Then
                    If "種類" = Mid(fs.Name, 1, 2) Then
                        ' With "-1", every 種類 limit field is set to Value, so obj(-1) = 0 clears
                        ' all of them in one assignment.
                        If "-1" = iサービス種類 Then
                            fs.SetValue(Me, Value)
                        Else
                            If Mid(fs.Name, 4, 2) = iサービス種類 Then
                                fs.SetValue(Me, Value)
                                ' For a specific code, only the first matching field is set and
                                ' the scan stops. An unmatched code leaves every field unchanged
                                ' without raising an error.
                                Exit For
                            End If
                        End If
                    End If
                End If
            Next
        End Set
    End Property

    ''' <summary>
    ''' Integer-keyed access to the day-split information: formats the service type to two digits
    ''' (61 becomes "61") and passes it to the String-keyed overload for both get and set.
    ''' </summary>
    Property _p日割り_情報(ByVal iサービス種類 As Integer) As c日割り_情報()
        Get
            Return _p日割り_情報(Format(iサービス種類, "00"))
        End Get
        Set(ByVal value As c日割り_情報())
            _p日割り_情報(Format(iサービス種類, "00")) = value
        End Set
    End Property


End Class
