' Holds one registered paid-service charge with its code, names, billing unit, pricing mode and
' amounts, and exposes enum properties that translate the string-stored unit fields. A monthly
' fixed-price charge can carry four unit prices, one for each month length. _Get日割り日数 derives a
' prorated day count for a base month, and _金額_日数調整後 multiplies the unit price for that month
' length by the count, falling back to 金額. The nested cache class keys cached records by 課金コード and
' orders them by display sequence.
Option Infer On

Public MustInherit Class cデータ_登録_有料サービスBase
    Inherits cデータ_基本


    Public ログ更新情報 As String           '文字
    Public 表示順SEQ番号 As Integer '数値
    Public 課金コード As String             '文字
    Public 名称カナ As String               '文字
    Public 課金名称 As String               '文字
    Public 利用者請求書用課金名称 As String '文字

    ''' <summary>
    ''' Falls back to 課金名称 when the invoice-specific name is empty; in VB a Nothing string also
    ''' equals "", so it falls back then too.
    ''' </summary>
    Public ReadOnly Property _p利用者請求書用課金名称 As String
        Get
            If "" <> 利用者請求書用課金名称 Then Return Me.利用者請求書用課金名称
            Return Me.課金名称
        End Get
    End Property

    Public 有効フラグ As Boolean '数値
    Public 無効理由 As String       '文字

    Public Enum en課金単位
        不明
        月単位
        日単位
        随時
    End Enum
    Public 課金単位 As String       '数値

    Public Property _p課金単位 As en課金単位
        Get
            ' The string is converted with FCLib.fc.ToInt and only 1, 2 and 3 are recognised;
            ' anything else reads as 不明.
            If 1 = FCLib.fc.ToInt(Me.課金単位, False) Then
                Return en課金単位.月単位
            ElseIf 2 = FCLib.fc.ToInt(Me.課金単位, False) Then
                Return en課金単位.日単位
            ElseIf 3 = FCLib.fc.ToInt(Me.課金単位, False) Then
                Return en課金単位.随時
            End If
            Return en課金単位.不明
        End Get
        Set(value As en課金単位)
            If en課金単位.月単位 = value Then
                ' Stores a code-plus-name string such as "1.月単位". Assigning 不明 matches no branch,
                ' so the stored string stays unchanged.
                Me.課金単位 = 1 & "." & en課金単位.月単位.ToString
            End If
            If en課金単位.日単位 = value Then
                Me.課金単位 = 2 & "." & en課金単位.日単位.ToString
            End If
            If en課金単位.随時 = value Then
                Me.課金単位 = 3 & "." & en課金単位.随時.ToString
            End If
        End Set
    End Property

    Public 対象_サービス種類 As String '数値
    Public 一括作成情報 As String
    ''' <summary>
    ''' 課金単位が月単位 かつ、前月に課金を集計中か否か。
    ''' 前月のデータが存在する場合、前月のデータ課金事項をそのままコピー表示するか否か。
    ''' </summary>
    ''' <remarks>業務用途未定。現状　未実装</remarks>
    Public 前月から複写の対象とする As Boolean '数値

    Public 回数を印刷しない As Boolean

    Public 社会福祉法人軽減の対象とする As String '数値

    Public Enum en料金計算単位
        不明
        固定
        指定
    End Enum
    Public 料金計算単位 As String   '数値

    Public Property _p料金計算単位 As en料金計算単位
        Get
            If 1 = FCLib.fc.ToInt(Me.料金計算単位, False) Then
                Return en料金計算単位.固定
            ElseIf 2 = FCLib.fc.ToInt(Me.料金計算単位, False) Then
                Return en料金計算単位.指定
            End If
            Return en料金計算単位.不明
        End Get
        Set(value As en料金計算単位)
            If en料金計算単位.固定 = value Then
                ' Uses the same code-plus-name form as 課金単位, for example "2.指定".
                Me.料金計算単位 = 1 & "." & en料金計算単位.固定.ToString
            End If
            If en料金計算単位.指定 = value Then
                Me.料金計算単位 = 2 & "." & en料金計算単位.指定.ToString
            End If
        End Set

    End Property

    '数値
    Public 日単位の翌月以降への一括複写対象とする As Boolean

    ''' <summary>
    ''' These start at Integer.MinValue, and the lookups below test them with isNullInt before using
    ''' a month-length price.
    ''' </summary>
    Public 月単位_月末が28日のときの金額 As Integer = Integer.MinValue
    Public 月単位_月末が29日のときの金額 As Integer = Integer.MinValue
    Public 月単位_月末が30日のときの金額 As Integer = Integer.MinValue
    Public 月単位_月末が31日のときの金額 As Integer = Integer.MinValue
    Public 金額 As Integer
    Public 金額を表示しない As Boolean
    Public 初期値あり As Boolean
    Public デフォルト金額 As Integer
    Public 備考 As String
    Public 仕訳科目ID As String

    ''' <summary>
    ''' Returns the number of days to charge in the base month, or Integer.MinValue when there is no
    ''' proration. While the PropIni debug flag is False, it always returns Integer.MinValue.
    ''' </summary>
    Public Function _Get日割り日数(i基準年月YYYYMM As Integer, i開始日 As Date, i終了日 As Date) As Integer
        If FCLib.PropIni.IsDebug_小規模多機能版で毎月繰り返しの居住サービスに対応済み = False Then
            'まだ本機能が未実装なので、日割り計算は常にない、とする。
            Return Integer.MinValue
        End If

        ' km is used as the base month's length (28–31) to pick the matching price field and to
        ' detect a period that runs to month end.
        Dim km As Integer = FCLib.fc.d日付関係.日付D_Int(FCLib.fc.d日付関係.西暦YM_Int2Date月末(i基準年月YYYYMM))
        ' Proration applies only to monthly charges priced as 固定.
        If Me._p課金単位 <> en課金単位.月単位 OrElse Me._p料金計算単位 <> en料金計算単位.固定 Then Return Integer.MinValue

        ' With no price set for this month length, there is nothing to prorate by.
        If 28 = km AndAlso FCLib.mAdo.isNullInt(Me.月単位_月末が28日のときの金額) Then
            Return Integer.MinValue
        ElseIf 29 = km AndAlso FCLib.mAdo.isNullInt(Me.月単位_月末が29日のときの金額) Then
            Return Integer.MinValue
        ElseIf 30 = km AndAlso FCLib.mAdo.isNullInt(Me.月単位_月末が30日のときの金額) Then
            Return Integer.MinValue
        ElseIf 31 = km AndAlso FCLib.mAdo.isNullInt(Me.月単位_月末が31日のときの金額) Then
            Return Integer.MinValue
        End If


        Dim st_ym As Integer = FCLib.fc.d日付関係.西暦YM_Int(i開始日)
        Dim st_d As Integer = FCLib.fc.d日付関係.日付D_Int(i開始日)
        Dim ev_ym As Integer = FCLib.fc.d日付関係.西暦YM_Int(i終了日)
        Dim ev_d As Integer = FCLib.fc.d日付関係.日付D_Int(i終了日)

        ' Example for base 202402 (km=29): 10 Feb–5 Mar gives 29-10+1=20; 15 Jan–20 Feb gives 20;
        ' 5–14 Feb gives 10; 1–29 Feb gives Integer.MinValue.
        If i基準年月YYYYMM = st_ym AndAlso i基準年月YYYYMM = ev_ym Then
            If 1 = st_d AndAlso km = ev_d Then Return Integer.MinValue '月初日～月末日ならば　日割り日数は　必要ない。
            Return ev_d - st_d + 1
        ElseIf i基準年月YYYYMM = st_ym Then
            If 1 = st_d Then Return Integer.MinValue
            Return km - st_d + 1
        ElseIf i基準年月YYYYMM = ev_ym Then
            If km = ev_d Then Return Integer.MinValue
            Return ev_d
        End If

        ' Reached when neither end falls in the base month, including a period that spans the
        ' whole month.
        Return Integer.MinValue

    End Function

    ''' <summary>
    ''' True when the charge is not monthly-fixed, or when all four month-length prices convert to 0
    ''' through Null2Int.
    ''' </summary>
    Public Function Is日割り単価_未設定() As Boolean
        If Me._p課金単位 <> en課金単位.月単位 OrElse Me._p料金計算単位 <> en料金計算単位.固定 Then Return True
        If 0 = FCLib.mAdo.Null2Int(Me.月単位_月末が28日のときの金額) _
                AndAlso 0 = FCLib.mAdo.Null2Int(Me.月単位_月末が29日のときの金額) _
                AndAlso 0 = FCLib.mAdo.Null2Int(Me.月単位_月末が30日のときの金額) _
                AndAlso 0 = FCLib.mAdo.Null2Int(Me.月単位_月末が31日のときの金額) Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Callers pass the day count from _Get日割り日数; its Integer.MinValue result fails the 0 &lt;
    ''' check and falls through to 金額.
    ''' </summary>
    Public Function _金額_日数調整後(i対象年月日 As Date, i日割り日数 As Integer) As Integer
        If Me._p課金単位 = en課金単位.月単位 AndAlso Not Me.Is日割り単価_未設定() AndAlso 0 < i日割り日数 Then
            If FCLib.PropIni.IsDebug_小規模多機能版で毎月繰り返しの居住サービスに対応済み = False Then
                'まだこのツールが未実装なので、日割り計算無し。
                Return Me.金額
            End If

            Dim tgt_pm As Integer = FCLib.fc.d日付関係.日付D_Int(FCLib.fc.d日付関係.月末(i対象年月日)) '１～３１だから　Integer
            Dim iTanka As Integer

            iTanka = Me.月単位_月末が28日のときの金額
            ' Example: a 30-day month with a 30-day price of 1000 and 12 days returns 12000. If
            ' the matching field is unset, control drops to Return 金額.
            If 28 = tgt_pm AndAlso Not FCLib.mAdo.isNullInt(iTanka) Then Return iTanka * i日割り日数
            iTanka = Me.月単位_月末が29日のときの金額
            If 29 = tgt_pm AndAlso Not FCLib.mAdo.isNullInt(iTanka) Then Return iTanka * i日割り日数
            iTanka = Me.月単位_月末が30日のときの金額
            If 30 = tgt_pm AndAlso Not FCLib.mAdo.isNullInt(iTanka) Then Return iTanka * i日割り日数
            iTanka = Me.月単位_月末が31日のときの金額
            If 31 = tgt_pm AndAlso Not FCLib.mAdo.isNullInt(iTanka) Then Return iTanka * i日割り日数
        ElseIf Me._p課金単位 = en課金単位.月単位 AndAlso Me._p料金計算単位 = en料金計算単位.指定 AndAlso True <> Me.初期値あり Then
            Return 0
        End If
        Return Me.金額
    End Function

    ''' <summary>
    ''' 対象年月日から月末を求め、日割り単価のをための月別を返す。
    ''' <para>日割り単価が設定されていない場合、この金額を返す。</para>
    ''' </summary>
    Default Public ReadOnly Property _p日割り単価のための月別単価(i対象年月日 As Date) As Integer
        Get
            ' Same month-length lookup as _金額_日数調整後 but without the day multiplier or the debug
            ' flag check, returning 金額 when no price matches.
            If Me._p課金単位 = en課金単位.月単位 AndAlso Not Me.Is日割り単価_未設定() Then
                Dim tgt_pm As Integer = FCLib.fc.d日付関係.日付D_Int(FCLib.fc.d日付関係.月末(i対象年月日)) '１～３１だから　Integer

                Dim iTanka As Integer
                iTanka = Me.月単位_月末が28日のときの金額
                If 28 = tgt_pm AndAlso Not FCLib.mAdo.isNullInt(iTanka) Then Return iTanka
                iTanka = Me.月単位_月末が29日のときの金額
                If 29 = tgt_pm AndAlso Not FCLib.mAdo.isNullInt(iTanka) Then Return iTanka
                iTanka = Me.月単位_月末が30日のときの金額
                If 30 = tgt_pm AndAlso Not FCLib.mAdo.isNullInt(iTanka) Then Return iTanka
                iTanka = Me.月単位_月末が31日のときの金額
                If 31 = tgt_pm AndAlso Not FCLib.mAdo.isNullInt(iTanka) Then Return iTanka
            End If
            Return Me.金額


        End Get
    End Property

    ''' <summary>
    ''' これは家賃か
    ''' </summary>
    Public ReadOnly Property _Is家賃() As Boolean
        Get
            ' A charge counts as rent only when its code equals the shared 家賃コード.
            Return 家賃コード = Me.課金コード
        End Get
    End Property

    ''' <summary>
    ''' 家賃コード
    ''' </summary>
    Public Shared ReadOnly Property 家賃コード() As String
        Get
            Return " "
        End Get
    End Property

    Public Shared Function Make家賃キー(iFK_利用者 As String, i対象年月日 As Date) As String
        ' Builds user id, first-of-month date and 家賃コード joined by underscores, so every date in
        ' one month yields the same key.
        Return iFK_利用者 & "_" & FCLib.fc.d日付関係.西暦YMD(FCLib.fc.d日付関係.月初(i対象年月日)) & "_" & 家賃コード
    End Function

    Protected Sub New(ByVal itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)

        Call Me.ModifyList("表示順SEQ番号")
        Call Me.ModifyList("一括作成情報")

    End Sub
    ''' <summary>
    ''' After the base reset, new or cleared records start enabled.
    ''' </summary>
    Public Overrides Sub ClearData()
        MyBase.ClearData()
        有効フラグ = True
    End Sub

    Public Overrides Function LoadData_Ado(adoObj As FCLib.cAdo) As Boolean
        Dim ret As Boolean = MyBase.LoadData_Ado(adoObj)

        Return ret
    End Function
    Public Overrides Function Is保存時に新規追加確認必要(ByRef oMsgInf As String) As Boolean
        Return False
    End Function

    ''' <summary>the service type code of the 高齢者住宅 charges (the combos list it as 05)</summary>
    Public Enum enサービス種類
        高齢者住宅 = 5
    End Enum

    Public Enum enサービス種類による絞込み
        全てが対象
        無指定のみ
        高齢者住宅のみ
        介護保険サービス種類のみ
        無指定と高齢者住宅
        無指定と介護保険サービス種類
        高齢者住宅と介護保険サービス種類
    End Enum

    ''' <summary>
    ''' Declared Shadows, so this text appears only when called through this type; a base-typed
    ''' reference gets the base ToString.
    ''' </summary>
    Public Shadows Function ToString() As String
        Dim ret As String = ""
        ret &= CStr(IIf(有効フラグ, "＿", "×"))
        ' The copy marker reflects the monthly copy flag for monthly charges and the daily
        ' carry-forward flag for daily charges; every other unit shows 《複×》.
        If _p課金単位 = en課金単位.月単位 AndAlso 前月から複写の対象とする Then
            ret &= " 《複●》"
        ElseIf _p課金単位 = en課金単位.日単位 AndAlso 日単位の翌月以降への一括複写対象とする Then
            ret &= " 《複●》"
        Else
            ret &= " 《複×》"
        End If
        ret = ret & Format(表示順SEQ番号, "00") & " " & 課金名称 & "(" & 課金コード & ")"
        ' Appends "＿" and takes three characters, so two-character names are padded, for example
        ' "随時＿", while 月単位 stays as it is.
        ret = ret & " " & Mid(_p課金単位.ToString & "＿", 1, 3)
        ret = ret & " 料金：" & _p料金計算単位.ToString
        ret = ret & " " & Format(金額, "##,##0")
        ' The default amount is shown only for 指定 pricing with 初期値あり set.
        If _p料金計算単位 = en料金計算単位.指定 AndAlso 初期値あり Then ret = ret & "<初：" & Format(デフォルト金額, "#,##0") & ">"
        ret = ret & " サ種：" & CStr(IIf("" = 対象_サービス種類, "(指定なし)", 対象_サービス種類))
        Return ret
    End Function

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function

    Protected Class cCashData_有料サービス
        Inherits cCashData

        Public Overrides ReadOnly Property Key As String
            Get
                ' Cached entries are looked up by 課金コード, so two records sharing a code collide
                ' under one key.
                Return CType(mData, cデータ_登録_有料サービスBase).課金コード
            End Get
        End Property
        Public Overrides ReadOnly Property SortKey_固有 As String
            Get
                ' Zero-padding to four digits makes string sorting match numeric order, for
                ' example 7 becomes "0007", which sorts before "0012".
                Return Format(CType(mData, cデータ_登録_有料サービスBase).表示順SEQ番号, "0000")
            End Get
        End Property

        Public Overrides ReadOnly Property SortKey_フリガナ As String
            Get
                Return ""
            End Get
        End Property
    End Class

End Class
