' Holds one row of T_請求管理_売掛入金管理 for a user and month. It keeps a parallel set of carry-over,
' billing, collected, date and flag fields for each of four payment methods: automatic debit,
' designated account transfer, cash collection and other. _p支払い方法 maps the stored text 支払い方法 to
' en支払い方法, and most _p properties branch on it so callers read only the active method's figures,
' with the others giving 0. Status, processing log and transfer result are stored as "number.name"
' text and parsed back into enums. The Set methods recompute derived totals from the per-method
' inputs, so call them after those inputs are filled in.
Imports FCLib

Partial Public Class cV4_データ_売掛入金
    Inherits cデータ_基本

    Public FK_利用者 As String
    Public Property _p氏名フリガナ As String '//20101107 ここには必要なし、JOINで取ってくればいければOK
    Public 支払い方法 As String
    ''' <summary>
    ''' Matches the text exactly. Empty text, and Nothing, since VB compares Nothing equal to "",
    ''' give 無指定; the three known labels give their members; any other non-empty text falls to その他.
    ''' The property is read-only, so the enum never writes back to 支払い方法.
    ''' </summary>
    Public ReadOnly Property _p支払い方法 As en支払い方法
        Get
            If "" = 支払い方法 Then Return en支払い方法.無指定
            '//「その他」のところにテキストにて記載
            Select Case 支払い方法
                Case "現金集金"
                    Return en支払い方法.現金集金
                Case "指定口座振込"
                    Return en支払い方法.指定口座振込
                Case "口座自動引落"
                    Return en支払い方法.口座自動引落
                Case Else
                    Return en支払い方法.その他
            End Select
        End Get
    End Property
    Public Property _p引落し必須項目チェックなし As Boolean
    Public 状態 As String
    ''' <summary>
    ''' The setter stores the enum's integer, a dot and its name, so a member with value 2 named X
    ''' becomes "2.X". The getter passes the whole text to fc.ToInt with True and casts the result.
    ''' Empty text reads as 不明.
    ''' </summary>
    Public Property _p状態 As en状態
        Get
            If "" = 状態 Then Return en状態.不明

            Return CType(fc.ToInt(状態, True), en状態)
        End Get
        Set(value As en状態)
            状態 = CType(value, Int32).ToString + "." + value.ToString
        End Set
    End Property

    Private Shared mPublicFields As System.Reflection.FieldInfo() = New System.Reflection.FieldInfo(-1) {}

    ''' <summary>
    ''' Shadows rather than overrides Object.ToString, so this text appears only when called through
    ''' a cV4_データ_売掛入金-typed reference. The bracket shows U when Is更新あり is set and N when Is新規作成 is
    ''' set, a space otherwise, and the transfer result prints as its integer.
    ''' </summary>
    Public Shadows Function ToString() As String
        Dim ret As String = ""
        ret = 氏名 & " " & fc.d日付関係.和暦YM(fc.d日付関係.月初(対象年月), False) & "分"
        ret = ret & " 【" & CStr(IIf(Is更新あり, "U", " ")) & "・" & CStr(IIf(Is新規作成, "N", " ")) & "】"
        ret = ret & " 区分：" & 支払い方法 & " 請求金額：" & _p当月_請求金額 & "円 状態：" & _p状態.ToString & " 振替結果：" & CInt(_p自動引落し_振替結果)
        Return ret
    End Function

    ''' <summary>
    ''' Returns the runtime type, so a derived instance reports its own class rather than this one.
    ''' </summary>
    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType()
    End Function

    ''' <summary>
    ''' Same text as ToString but without the update/new-row bracket.
    ''' </summary>
    Public ReadOnly Property _aDebug情報 As String
        Get
            Return 氏名 & " " & fc.d日付関係.和暦YM(fc.d日付関係.月初(対象年月), False) & "分 区分：" & 支払い方法 & " 請求金額：" & _p当月_請求金額 & "円 状態：" & _p状態.ToString & " 振替結果：" & CInt(_p自動引落し_振替結果)
        End Get
    End Property

    Public ReadOnly Property _a更新キー As String
        Get
            Return 更新キー
        End Get
    End Property

    Public Shared ReadOnly Property _TBL名 As String
        Get
            Return "T_請求管理_売掛入金管理"
        End Get
    End Property

    ''' <summary>
    ''' Gives the screen and print label and colour for the status. 利用者請求書から作成済み shows " ---".
    ''' Reconciled shows 消込済, and blue when collected plus the computed carry-over equals 合計_当月請求金額.
    ''' Exported shows 振替中 and re-exported shows 再振替. Any other status keeps its enum name in black.
    ''' </summary>
    Public Sub Get状態_画面と印刷用_表示色も含む(ByRef o状態 As String, ByRef o表示色 As System.Drawing.Color)
        '// 表示色は通常はブラック、処理完了の場合のみブルー（ブラックとどちらか）

        Dim tmp状態 As String = _p状態.ToString '状態
        Dim o色 As Color = Color.Black
        If tmp状態 = en状態.利用者請求書から作成済み.ToString Then
            tmp状態 = " ---"
        ElseIf tmp状態 = en状態.振替依頼情報消し込み済み.ToString Then
            tmp状態 = "消込済"
            If _p支払い方法_回収済み金額 + _p支払い方法_次月繰越分 = 合計_当月請求金額 Then
                o色 = Color.Blue
            End If
        Else
            If tmp状態 = en状態.振替依頼情報出力済み.ToString Then
                tmp状態 = "振替中"
            ElseIf tmp状態 = en状態.振替依頼情報消し込み済みから出力済みへ変更.ToString Then
                tmp状態 = "再振替"
            ElseIf tmp状態 = en状態.売掛入金管理画面で変更.ToString Then
                tmp状態 = "変更有"

                ' Uses the stored carry-over field of the active method rather than the computed
                ' _p…次月繰越し分 properties; 無指定 leaves 0 here.
                Dim tmp支払い方法別次月繰越し金額 As Int32 = 0
                If _p支払い方法 = en支払い方法.現金集金 Then
                    tmp支払い方法別次月繰越し金額 = 現金集金_次月繰越し分
                ElseIf _p支払い方法 = en支払い方法.指定口座振込 Then
                    tmp支払い方法別次月繰越し金額 = 口座振込み_次月繰越し分
                ElseIf _p支払い方法 = en支払い方法.その他 Then
                    tmp支払い方法別次月繰越し金額 = その他_次月繰越し分
                ElseIf _p支払い方法 = en支払い方法.口座自動引落 Then
                    tmp支払い方法別次月繰越し金額 = 自動引落し_次月繰越し分
                End If

                If _p支払い方法_回収済み金額 + tmp支払い方法別次月繰越し金額 = 合計_当月請求金額 Then
                    tmp状態 = "処理済"
                    o色 = Color.Blue
                End If
            End If
        End If
        o状態 = tmp状態
        o表示色 = o色
    End Sub

    Public 処理ログ As String
    ''' <summary>
    ''' Uses the same "number.name" storage as 状態 but parses with fc.ToInt(…, False). Empty text
    ''' reads as エラーなし.
    ''' </summary>
    Public Property _p処理ログ As en売掛入金処理ログ
        Get
            If "" = 処理ログ Then Return en売掛入金処理ログ.エラーなし

            Return CType(fc.ToInt(処理ログ, False), en売掛入金処理ログ)
        End Get
        Set(value As en売掛入金処理ログ)
            処理ログ = CType(value, Int32).ToString + "." + value.ToString
        End Set
    End Property
    Public 備考 As String
    Public 振替日 As Int32

    ''' <summary>
    ''' Each method has its own block of fields below; the dispatching properties read only the
    ''' block that matches _p支払い方法.
    ''' </summary>
    Public 自動引落し_前月繰越し分 As [Int32]
    Public 自動引落し_当月請求金額 As [Int32]
    Public 自動引落し_回収済み金額 As [Int32]
    Public 自動引落し_回収日 As DateTime
    Public 自動引落し_振替結果 As String '//集金代行業者へ、取りに行く
    Public 自動引落し_次月繰越し分 As [Int32]
    Public 自動引落し_翌月へ繰越しフラグ As Boolean
    Public 自動引落し_強制消込みフラグ As Boolean
    Public 自動引落し_消込みText引落し金額 As Int32

    Public 現金集金_前月繰越し分 As Int32 '//前月未回収   
    Public 現金集金_当月請求金額 As Int32 '//調整金額も含む
    Public 現金集金_回収済み金額 As Int32 '//収納済み金額 入金額
    Public 現金集金_回収日 As DateTime '//収納日(入金日)    ：これは一緒｜本来は収納データ管理クラスに持つべきだが共通項目だけ持たせてある
    Public 現金集金_未回収フラグ As Boolean
    Public 現金集金_次月繰越し分 As Int32
    Public 現金集金_翌月へ繰越しフラグ As Boolean '//現金集金の場合、翌月前月繰越し・当月請求の二段書きとするか、で○

    Public 口座振込み_前月繰越し分 As Int32
    Public 口座振込み_当月請求金額 As Int32 '//調整金額も含む
    Public 口座振込み_回収済み金額 As Int32
    Public 口座振込み_回収日 As DateTime
    Public 口座振込み_未回収フラグ As Boolean
    Public 口座振込み_次月繰越し分 As Int32
    Public 口座振込み_翌月へ繰越しフラグ As Boolean '//現金集金の場合、翌月前月繰越し・当月請求の二段書きとするか、で○

    Public その他_前月繰越し分 As Int32
    Public その他_当月請求金額 As Int32 '//調整金額も含む
    Public その他_回収済み金額 As Int32
    Public その他_回収日 As DateTime '//収納日(入金日)    ：これは一緒
    Public その他_未回収フラグ As Boolean
    Public その他_次月繰越し分 As Int32
    Public その他_翌月へ繰越しフラグ As Boolean '//現金集金の場合、翌月前月繰越し・当月請求の二段書きとするか、で○

    Public 当月調整金額1 As Int32
    Public 当月調整金額1コメント As String
    Public 当月調整金額1設定_年月日 As DateTime

    ''' <summary>
    ''' These private print-aggregation properties simply pass through to the m印刷集計用 fields declared
    ''' at the end of the class.
    ''' </summary>
    Private Property _p印刷集計用_現金集金_回収済み金額_予定 As Int32
        Get
            Return m印刷集計用_現金集金_回収済み金額_予定
        End Get
        Set(value As Int32)
            m印刷集計用_現金集金_回収済み金額_予定 = value
        End Set
    End Property
    Private Property _p印刷集計用_現金集金_回収済み金額_実績 As Int32
        Get
            Return m印刷集計用_現金集金_回収済み金額_実績
        End Get
        Set(value As Int32)
            m印刷集計用_現金集金_回収済み金額_実績 = value
        End Set
    End Property
    Private Property _p印刷集計用_口座振込_回収済み金額_予定 As Int32
        Get
            Return m印刷集計用_口座振込_回収済み金額_予定
        End Get
        Set(value As Int32)
            m印刷集計用_口座振込_回収済み金額_予定 = value
        End Set
    End Property
    Private Property _p印刷集計用_口座振込_回収済み金額_実績 As Int32
        Get
            Return m印刷集計用_口座振込_回収済み金額_実績
        End Get
        Set(value As Int32)
            m印刷集計用_口座振込_回収済み金額_実績 = value
        End Set
    End Property
    Private Property _p印刷集計用_自動引落_回収済み金額_予定 As Int32
        Get
            Return m印刷集計用_自動引落_回収済み金額_予定
        End Get
        Set(value As Int32)
            m印刷集計用_自動引落_回収済み金額_予定 = value
        End Set
    End Property
    Private Property _p印刷集計用_自動引落_回収済み金額_実績 As Int32
        Get
            Return m印刷集計用_自動引落_回収済み金額_実績
        End Get
        Set(value As Int32)
            m印刷集計用_自動引落_回収済み金額_実績 = value
        End Set
    End Property
    Private Property _p印刷集計用_その他_回収済み金額_予定 As Int32
        Get
            Return m印刷集計用_その他_回収済み金額_予定
        End Get
        Set(value As Int32)
            m印刷集計用_その他_回収済み金額_予定 = value
        End Set
    End Property
    Private Property _p印刷集計用_その他_回収済み金額_実績 As Int32
        Get
            Return m印刷集計用_その他_回収済み金額_実績
        End Get
        Set(value As Int32)
            m印刷集計用_その他_回収済み金額_実績 = value
        End Set
    End Property
    Private Property _p印刷集計用_無指定_回収済み金額_予定 As Int32
        Get
            Return m印刷集計用_無指定_回収済み金額_予定
        End Get
        Set(value As Int32)
            m印刷集計用_無指定_回収済み金額_予定 = value
        End Set
    End Property
    Private Property _p印刷集計用_無指定_回収済み金額_実績 As Int32
        Get
            Return m印刷集計用_無指定_回収済み金額_実績
        End Get
        Set(value As Int32)
            m印刷集計用_無指定_回収済み金額_実績 = value
        End Set
    End Property

    Private Property _p合計_当月請求金額_印刷用_保険分_保険外分_調整金額 As Int32
        Get
            Return m合計_当月請求金額_印刷用_保険分_保険外分_調整金額
        End Get
        Set(value As Int32)
            m合計_当月請求金額_印刷用_保険分_保険外分_調整金額 = value
        End Set
    End Property
    ''' <summary>
    ''' Null2Int is applied to both parts before adding, so 8000 covered plus 1500 uncovered gives
    ''' 9500.
    ''' </summary>
    Public ReadOnly Property _p当月利用分_保険内と保険外合算分 As Int32
        Get
            Return mAdo.Null2Int(当月請求金額_保険内) + mAdo.Null2Int(当月請求金額_保険外)
        End Get
    End Property
    ''' <summary>
    ''' Adds adjustment 1 to that sum. With −500 the example becomes 9000. Each method's bill adds
    ''' its own previous carry-over to this shared part.
    ''' </summary>
    Private ReadOnly Property _p当月請求金額_共通部分 As Int32 '//現金集金は翌月二段書き
        Get
            Return _p当月利用分_保険内と保険外合算分 + mAdo.Null2Int(当月調整金額1)
        End Get
    End Property
    ''' <summary>
    ''' 無指定 returns the stored 合計_当月請求金額 instead of a computed figure. その他 and any unlisted value
    ''' use the "other" computation.
    ''' </summary>
    Public ReadOnly Property _p当月_請求金額 As Int32
        Get
            Select Case _p支払い方法
                Case en支払い方法.口座自動引落
                    Return _p自動引落し_当月請求金額
                Case en支払い方法.指定口座振込
                    Return _p口座振込み_当月請求金額
                Case en支払い方法.現金集金
                    Return _p現金集金_当月請求金額
                Case en支払い方法.無指定
                    Return 合計_当月請求金額
                Case Else
                    Return _pその他_当月請求金額
            End Select
        End Get
    End Property
    ''' <summary>
    ''' 無指定 is not listed, so it falls past the Select to the "other" collected amount.
    ''' </summary>
    Public ReadOnly Property _p当月_回収済み金額 As Int32
        Get
            Select Case _p支払い方法
                Case en支払い方法.口座自動引落
                    Return _p自動引落し_回収済み金額
                Case en支払い方法.指定口座振込
                    Return _p口座振込み_回収済み金額
                Case en支払い方法.現金集金
                    Return _p現金集金_回収済み金額
            End Select
            Return _pその他_回収済み金額
        End Get
    End Property

    ''' <summary>
    ''' Previous carry-over plus the shared part, e.g. 2000 + 9000 = 11000. Gives 0 unless the
    ''' method is automatic debit.
    ''' </summary>
    Public ReadOnly Property _p自動引落し_当月請求金額 As Int32
        Get
            If _p支払い方法 <> en支払い方法.口座自動引落 Then Return 0
            Return mAdo.Null2Int(自動引落し_前月繰越し分) + _p当月請求金額_共通部分
        End Get
    End Property
    ''' <summary>
    ''' The remainder rolls over only when the carry flag is set, e.g. 11000 billed and 6000
    ''' collected gives 5000. Unlike the other methods, debit has no uncollected-flag branch that
    ''' carries the full bill.
    ''' </summary>
    Public ReadOnly Property _p自動引落し_次月繰越し分 As Int32
        Get
            If _p支払い方法 <> en支払い方法.口座自動引落 Then Return 0
            Dim ret As Int32 = 0
            If Me.自動引落し_翌月へ繰越しフラグ = True Then
                ret = Me._p自動引落し_当月請求金額 - Me._p自動引落し_回収済み金額
            End If
            Return ret
        End Get
    End Property
    ''' <summary>
    ''' Passes 当月時点_未収分累計 through only for automatic debit.
    ''' </summary>
    Public ReadOnly Property _p自動引落し_当月時点_未収分累計 As Int32
        Get
            If _p支払い方法 <> en支払い方法.口座自動引落 Then Return 0
            Return 当月時点_未収分累計
        End Get
    End Property
    ''' <summary>
    ''' Empty text, or text whose first two characters are "-1", reads as 不明; otherwise fc.ToInt(…,
    ''' False) parses it. The setter marks Is更新あり only when the stored text changes, so writing the
    ''' same result twice leaves the flag untouched.
    ''' </summary>
    Public Property _p自動引落し_振替結果 As c集金代行業者_0基本.en振替結果
        Get
            If "" = 自動引落し_振替結果 OrElse "-1" = Mid(自動引落し_振替結果, 1, 2) Then Return c集金代行業者_0基本.en振替結果.不明

            Return CType(fc.ToInt(自動引落し_振替結果, False), c集金代行業者_0基本.en振替結果)
        End Get
        Set(value As c集金代行業者_0基本.en振替結果)
            Dim stOld自動引落し_振替結果 As String = 自動引落し_振替結果
            自動引落し_振替結果 = CType(value, Int32).ToString + "." + value.ToString
            If stOld自動引落し_振替結果 <> 自動引落し_振替結果 Then
                Is更新あり = True
            End If
        End Set
    End Property
    ''' <summary>
    ''' Builds a collection-agent object from mCashManager.mJisyaJoho and uses its default indexer
    ''' to turn the transfer result into display text. If no object is created, it shows "---" so
    ''' display continues. "---" while the status is exported becomes 消込み待ち, and a transferred
    ''' result with the force flag set shows 強制消込.
    ''' </summary>
    Public ReadOnly Property _p振替結果_画面と印刷用 As String
        Get
            Dim ret As String
            Dim jsuJoho As c集金代行業者_0基本 = c集金代行業者_0基本._CreateInstance(mCashManager.mJisyaJoho, 0, DateTime.MinValue, False)
            If jsuJoho Is Nothing Then Return "---" '無ければ処理を止めない

            ret = jsuJoho(_p自動引落し_振替結果)
            If "---" = ret AndAlso Me._p状態 = en状態.振替依頼情報出力済み Then
                ret = "消込み待ち"
            End If
            If Me._p自動引落し_振替結果 = c集金代行業者_0基本.en振替結果.振替済み Then
                If Me.自動引落し_強制消込みフラグ Then
                    ret = "強制消込"
                End If
            End If
            Return ret
        End Get
    End Property
    Public ReadOnly Property _p口座振込み_当月請求金額 As Int32
        Get
            If _p支払い方法 <> en支払い方法.指定口座振込 Then Return 0
            Return mAdo.Null2Int(口座振込み_前月繰越し分) + _p当月請求金額_共通部分
        End Get
    End Property
    ''' <summary>
    ''' Rolls over only with the carry flag. If the uncollected flag is also set, the whole bill
    ''' carries regardless of any collected amount; otherwise the bill minus collected carries, e.g.
    ''' 11000 − 4000 = 7000.
    ''' </summary>
    Public ReadOnly Property _p口座振込み_次月繰越し分 As Int32
        Get
            If _p支払い方法 <> en支払い方法.指定口座振込 Then Return 0
            Dim ret As Int32 = 0
            If Me.口座振込み_翌月へ繰越しフラグ = True Then
                If 口座振込み_未回収フラグ Then
                    ret = _p口座振込み_当月請求金額
                Else
                    ret = _p口座振込み_当月請求金額 - _p口座振込み_回収済み金額
                End If
            End If
            Return ret
        End Get
    End Property
    ''' <summary>
    ''' For account transfer this returns the month-only uncollected total, whereas debit, cash and
    ''' other return 当月時点_未収分累計.
    ''' </summary>
    Public ReadOnly Property _p口座振込み_当月時点_未収分累計 As Int32
        Get
            If _p支払い方法 <> en支払い方法.指定口座振込 Then Return 0
            Return 合計_当月のみ未回収分
        End Get
    End Property
    Public ReadOnly Property _p現金集金_当月請求金額 As Int32
        Get
            If _p支払い方法 <> en支払い方法.現金集金 Then Return 0
            Return mAdo.Null2Int(現金集金_前月繰越し分) + _p当月請求金額_共通部分
        End Get
    End Property
    ''' <summary>
    ''' Same carry rule as account transfer, applied to the cash fields.
    ''' </summary>
    Public ReadOnly Property _p現金集金_次月繰越し分 As Int32
        Get
            If _p支払い方法 <> en支払い方法.現金集金 Then Return 0
            Dim ret As Int32 = 0
            If Me.現金集金_翌月へ繰越しフラグ = True Then
                If Me.現金集金_未回収フラグ Then
                    ret = _p現金集金_当月請求金額
                Else
                    ret = _p現金集金_当月請求金額 - _p現金集金_回収済み金額
                End If
            End If
            Return ret
        End Get
    End Property

    Public ReadOnly Property _p現金集金_当月時点_未収分累計 As Int32
        Get
            If _p支払い方法 <> en支払い方法.現金集金 Then Return 0
            Return 当月時点_未収分累計
        End Get
    End Property
    Public ReadOnly Property _pその他_当月請求金額 As Int32
        Get
            If _p支払い方法 <> en支払い方法.その他 Then Return 0
            Return mAdo.Null2Int(その他_前月繰越し分) + _p当月請求金額_共通部分
        End Get
    End Property
    ''' <summary>
    ''' Same carry rule as account transfer, applied to the "other" fields.
    ''' </summary>
    Public ReadOnly Property _pその他_次月繰越し分 As Int32
        Get
            If _p支払い方法 <> en支払い方法.その他 Then Return 0
            Dim ret As Int32 = 0
            If Me.その他_翌月へ繰越しフラグ = True Then
                If Me.その他_未回収フラグ Then
                    ret = _pその他_当月請求金額
                Else
                    ret = _pその他_当月請求金額 - _pその他_回収済み金額
                End If
            End If
            Return ret
        End Get
    End Property
    Public ReadOnly Property _pその他_当月時点_未収分累計 As Int32
        Get
            If _p支払い方法 <> en支払い方法.その他 Then Return 0
            Return 当月時点_未収分累計
        End Get
    End Property
    ''' <summary>
    ''' Copies the active method's computed bill into its stored field, then calls Set合計_当月請求金額 so
    ''' the stored total follows. 無指定 lands in Case Else and writes 0, because _pその他_当月請求金額 returns
    ''' 0 for any method but その他. Is更新あり is not set here.
    ''' </summary>
    Public Sub Set支払い方法_当月請求金額()
        Dim tmpOld As Int32 = 0
        Dim ret As Int32 = 0
        Select Case _p支払い方法
            Case en支払い方法.口座自動引落
                tmpOld = 自動引落し_当月請求金額
                自動引落し_当月請求金額 = Me._p自動引落し_当月請求金額
                ret = 自動引落し_当月請求金額
            Case en支払い方法.現金集金
                tmpOld = 現金集金_当月請求金額
                現金集金_当月請求金額 = Me._p現金集金_当月請求金額
                ret = 現金集金_当月請求金額

            Case en支払い方法.指定口座振込
                tmpOld = 口座振込み_当月請求金額
                口座振込み_当月請求金額 = Me._p口座振込み_当月請求金額
                ret = 口座振込み_当月請求金額
            Case Else
                tmpOld = その他_当月請求金額
                その他_当月請求金額 = Me._pその他_当月請求金額
                ret = その他_当月請求金額
        End Select
        Me.Set合計_当月請求金額()
    End Sub
    ''' <summary>
    ''' The getter reads the active method's previous carry-over, and 無指定 reads the "other" field.
    ''' The setter writes the same field; only when the value changes does it also copy the value
    ''' into 合計_前月繰越し分 and set Is更新あり.
    ''' </summary>
    Public Property _p支払い方法_前月繰越分 As Int32
        Get
            Select Case _p支払い方法
                Case en支払い方法.口座自動引落
                    Return mAdo.Null2Int(自動引落し_前月繰越し分)
                Case en支払い方法.指定口座振込
                    Return mAdo.Null2Int(口座振込み_前月繰越し分)
                Case en支払い方法.現金集金
                    Return mAdo.Null2Int(現金集金_前月繰越し分)
                Case Else
                    Return mAdo.Null2Int(その他_前月繰越し分)
            End Select
        End Get
        Set(value As Int32)
            Dim old As Int32 = 0
            Select Case _p支払い方法
                Case en支払い方法.口座自動引落
                    old = 自動引落し_前月繰越し分
                    自動引落し_前月繰越し分 = value
                Case en支払い方法.指定口座振込
                    old = 口座振込み_前月繰越し分
                    口座振込み_前月繰越し分 = value
                Case en支払い方法.現金集金
                    old = 現金集金_前月繰越し分
                    現金集金_前月繰越し分 = value
                Case Else
                    old = その他_前月繰越し分
                    その他_前月繰越し分 = value
            End Select
            If old <> value Then
                合計_前月繰越し分 = value
                Is更新あり = True
            End If
        End Set
    End Property

    ''' <summary>
    ''' Automatic debit keeps no uncollected flag. Reading gives False, and writing leaves through
    ''' Exit Property without marking an update.
    ''' </summary>
    Public Property _p支払い方法_未回収フラグ As Boolean
        Get
            Select Case _p支払い方法
                Case en支払い方法.口座自動引落
                    Return False
                Case en支払い方法.指定口座振込
                    Return 口座振込み_未回収フラグ
                Case en支払い方法.現金集金
                    Return 現金集金_未回収フラグ
                Case Else
                    Return その他_未回収フラグ
            End Select
        End Get
        Set(value As Boolean)
            Dim old As Boolean = False
            Select Case _p支払い方法
                Case en支払い方法.口座自動引落
                    Exit Property
                Case en支払い方法.指定口座振込
                    old = 口座振込み_未回収フラグ
                    口座振込み_未回収フラグ = value
                Case en支払い方法.現金集金
                    old = 現金集金_未回収フラグ
                    現金集金_未回収フラグ = value
                Case Else
                    old = その他_未回収フラグ
                    その他_未回収フラグ = value
            End Select
            If old <> value Then
                Is更新あり = True
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter marks Is更新あり only when the amount actually changes.
    ''' </summary>
    Public Property _p自動引落し_回収済み金額 As Int32
        Get
            Return mAdo.Null2Int(自動引落し_回収済み金額)
        End Get
        Set(value As Int32)
            Dim old As Int32 = 自動引落し_回収済み金額
            自動引落し_回収済み金額 = value
            If old <> value Then
                Is更新あり = True
            End If
        End Set
    End Property

    Public ReadOnly Property _p支払い方法_回収日 As DateTime
        Get
            Select Case _p支払い方法
                Case en支払い方法.口座自動引落
                    Return 自動引落し_回収日
                Case en支払い方法.指定口座振込
                    Return 口座振込み_回収日
                Case en支払い方法.現金集金
                    Return 現金集金_回収日
                Case Else
                    Return その他_回収日
            End Select
        End Get
    End Property
    ''' <summary>
    ''' 無指定 writes the "other" date, matching the getter above.
    ''' </summary>
    Public Sub Set支払い方法_回収日(回収日 As DateTime)
        Select Case _p支払い方法
            Case en支払い方法.口座自動引落
                自動引落し_回収日 = 回収日
            Case en支払い方法.指定口座振込
                口座振込み_回収日 = 回収日
            Case en支払い方法.現金集金
                現金集金_回収日 = 回収日
            Case Else
                その他_回収日 = 回収日
        End Select
    End Sub

    Public ReadOnly Property _p口座振込み_回収済み金額 As Int32
        Get
            Return mAdo.Null2Int(口座振込み_回収済み金額)
        End Get
    End Property
    Public ReadOnly Property _p現金集金_回収済み金額 As Int32
        Get

            Return mAdo.Null2Int(現金集金_回収済み金額)
        End Get
    End Property
    Public ReadOnly Property _pその他_回収済み金額 As Int32
        Get
            Return mAdo.Null2Int(その他_回収済み金額)
        End Get
    End Property
    Public ReadOnly Property _p支払い方法_回収済み金額 As Int32
        Get
            Select Case _p支払い方法
                Case en支払い方法.口座自動引落
                    Return _p自動引落し_回収済み金額
                Case en支払い方法.指定口座振込
                    Return _p口座振込み_回収済み金額
                Case en支払い方法.現金集金
                    Return _p現金集金_回収済み金額
                Case Else
                    Return _pその他_回収済み金額
            End Select
        End Get
    End Property
    ''' <summary>
    ''' Copies the active method's collected amount into the total and flags an update only if it
    ''' differs.
    ''' </summary>
    Public Sub Set合計_回収済み金額()
        Dim Old As Int32 = Me.合計_回収済み金額
        Dim rieki As Int32 = Me._p支払い方法_回収済み金額
        If Old <> rieki Then
            Me.合計_回収済み金額 = rieki
            Is更新あり = True
        End If
    End Sub
    ''' <summary>
    ''' Gives 0 whenever the active method's carry flag is set, because the remainder then belongs
    ''' to next month. For debit, nothing collected with a result other than 振替済み yields the full
    ''' bill; otherwise it yields bill minus collected. For the other three methods the remainder
    ''' counts only when the uncollected flag is set or something was collected, so an untouched row
    ''' gives 0. A cash bill of 11000 with 3000 collected gives 8000. 無指定 returns the stored total.
    ''' </summary>
    Public ReadOnly Property _p支払い方法_当月のみ未回収分 As Int32
        Get
            Dim ret As Int32 = 0
            Select Case _p支払い方法
                Case en支払い方法.口座自動引落
                    If Me.自動引落し_翌月へ繰越しフラグ = False Then
                        If 0 = mAdo.Null2Int(自動引落し_回収済み金額) AndAlso Me._p自動引落し_振替結果 <> c集金代行業者_0基本.en振替結果.振替済み Then
                            ret = Me._p自動引落し_当月請求金額
                        Else
                            ret = Me._p自動引落し_当月請求金額 - mAdo.Null2Int(自動引落し_回収済み金額)
                        End If
                    End If
                Case en支払い方法.指定口座振込
                    If Me.口座振込み_翌月へ繰越しフラグ = False Then
                        If 口座振込み_未回収フラグ OrElse 0 < 口座振込み_回収済み金額 Then ret = Me._p口座振込み_当月請求金額 - mAdo.Null2Int(口座振込み_回収済み金額)
                    End If
                Case en支払い方法.現金集金
                    If Me.現金集金_翌月へ繰越しフラグ = False Then
                        If 現金集金_未回収フラグ OrElse 0 < 現金集金_回収済み金額 Then ret = Me._p現金集金_当月請求金額 - mAdo.Null2Int(現金集金_回収済み金額)
                    End If
                Case en支払い方法.その他
                    If Me.その他_翌月へ繰越しフラグ = False Then
                        If その他_未回収フラグ OrElse 0 < その他_回収済み金額 Then ret = Me._pその他_当月請求金額 - mAdo.Null2Int(その他_回収済み金額)
                    End If
                Case en支払い方法.無指定
                    ret = 合計_当月請求金額
            End Select
            Return ret
        End Get
    End Property


    ''' <summary>
    ''' Stores this month's uncollected amount in the total and sets Is更新あり only on change.
    ''' </summary>
    Public Sub Set合計_当月のみ未回収分()
        Dim Old As Int32 = Me.合計_当月のみ未回収分
        Dim 当月のみ未回収分 As Int32 = Me._p支払い方法_当月のみ未回収分
        If Old <> 当月のみ未回収分 Then
            Me.合計_当月のみ未回収分 = 当月のみ未回収分
            Is更新あり = True
        End If
    End Sub
    ''' <summary>
    ''' Adds this month's uncollected amount to _p前月時点_未収分累計, e.g. 8000 + 5000 = 13000. It writes
    ''' the field on change but does not set Is更新あり.
    ''' </summary>
    Public Sub Set当月時点_未収分累計()
        Dim Old As Int32 = Me.当月時点_未収分累計
        Dim newV As Int32 = Me._p支払い方法_当月のみ未回収分 + Me._p前月時点_未収分累計
        If Old <> newV Then
            Me.当月時点_未収分累計 = newV
        End If
    End Sub

    Private Property _p前月時点_未収分累計 As Int32
    ''' <summary>
    ''' Dispatches to the computed carry-over of the active method. 無指定 reaches the "other"
    ''' computation and so yields 0.
    ''' </summary>
    Public ReadOnly Property _p支払い方法_次月繰越分 As Int32
        Get
            Select Case _p支払い方法
                Case en支払い方法.口座自動引落
                    Return mAdo.Null2Int(_p自動引落し_次月繰越し分)
                Case en支払い方法.指定口座振込
                    Return mAdo.Null2Int(_p口座振込み_次月繰越し分)
                Case en支払い方法.現金集金
                    Return mAdo.Null2Int(_p現金集金_次月繰越し分)
                Case Else
                    Return mAdo.Null2Int(_pその他_次月繰越し分)
            End Select
        End Get
    End Property
    Private m顧客番号 As String

    Public 更新抑止フラグ As Boolean

    '==========請求書日付=================
    Public 請求年月日 As Date
    '==========請求書日付=================
    Public 請求データ作成_年月日 As Date

    '===========請求金額=================
    Public ログ更新情報 As String

    ''' <summary>
    ''' These three lists are Shared, so every instance of the class sees the same lists.
    ''' </summary>
    Private Shared dbUpdate用_更新データ_リスト As List(Of cV4_データ_売掛入金)
    Private Shared m更新用_売掛入金データ_リスト As List(Of cV4_データ_売掛入金)
    Private Shared m口座振替消込み_売掛入金データリスト As List(Of cV4_データ_売掛入金)
    Private m保険者番号 As String
    Private m被保険者番号 As String

    Private m印刷集計用_現金集金_回収済み金額_予定 As Int32
    Private m印刷集計用_現金集金_回収済み金額_実績 As Int32
    Private m印刷集計用_口座振込_回収済み金額_予定 As Int32
    Private m印刷集計用_口座振込_回収済み金額_実績 As Int32
    Private m印刷集計用_自動引落_回収済み金額_予定 As Int32
    Private m印刷集計用_自動引落_回収済み金額_実績 As Int32
    Private m印刷集計用_その他_回収済み金額_予定 As Int32
    Private m印刷集計用_その他_回収済み金額_実績 As Int32
    Private m印刷集計用_無指定_回収済み金額_予定 As Int32
    Private m印刷集計用_無指定_回収済み金額_実績 As Int32
    Private m合計_当月請求金額_印刷用_保険分_保険外分_調整金額 As Int32
    Private m消込み後の銀行コード As String
    Private m消込み後の銀行名カナ As String
    Private m消込み後の支店コード As String
    Private m消込み後の支店名カナ As String
    Private m消込み後の預金科目 As String
    Private m消込み後の口座番号 As String
    Private mIs更新あり As Boolean
    Private mIs新規作成 As Boolean

End Class
