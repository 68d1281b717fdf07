' Models one row of the 居住サービス割当 table: a charge assigned to a user for a month or a day, with a
' count, a unit price, a tax-base price and daily-rate data. Master data for the charge code is
' loaded lazily through load有料サービス情報. It picks the older master or the _201910 master by comparing
' the record's year-month with 201910, then copies names, prices, flags and the tax class through
' Set有料サービス情報. Most read-only properties trigger that load first, so 課金コード and 対象年月 must be set
' before they are read. LoadData_Ado merges master prices with the stored row, and the shared list
' plus the nested display class expose loaded rows for listing and sorting.
Option Strict Off
Imports fc = FCLib.fc
Imports System.Reflection
Imports FCLib
Public Class cデータ_居住利用
    Inherits cデータ_基本

    ''' <summary>
    ''' The setter of _p課金単位 writes these numbers into 課金単位, and the getter maps the converted value
    ''' back; any other value reads as 不明.
    ''' </summary>
    Enum en課金単位
        不明 = 0
        月単位
        日単位
        随時
    End Enum
    Enum en料金計算単位
        不明 = 0
        固定
        指定
    End Enum

    ''' <summary>
    ''' Shared by all instances; CreateCashList_居住利用一覧用リスト replaces it wholesale for one month, and
    ''' Reset更新あり walks it.
    ''' </summary>
    Public Shared CashList_居住利用一覧用リスト As New cCashList
    ''' <summary>
    ''' Wraps a loaded record held in mData for the cached list, supplying its display text,
    ''' identity key and sort keys.
    ''' </summary>
    Public Class c一覧表示用データ
        Inherits cCashData

        ''' <summary>
        ''' Uses the old master name for dates before 201910 and the _201910 name otherwise. The
        ''' trailing amount is always 個数 × 単価, so it can differ from _金額 when daily-rate pricing
        ''' applies.
        ''' </summary>
        Public Overloads Function ToString() As String
            Dim data As cデータ_居住利用 = CType(Me.mData, cデータ_居住利用)
            Dim str As String = ""

            str = str & data.m最新_氏名 & "(" & data.FK_利用者 & ")"
            str = str & " " & fc.d日付関係.西暦YMD(data._対象年月日)
            str = str & " " & If(fc.d日付関係.西暦YM_Int(data._対象年月日) < 201910, data._最新_課金名称, data._最新_課金名称_201910) & "<" & data.課金コード & ">"
            str = str & "  個数：" & data.個数 & " 単価：" & data.単価 & " = \" & Format(mAdo.Null2Int(data.個数) * mAdo.Null2Int(data.単価), "#,##0")

            Return str
        End Function


        ''' <summary>
        ''' Gives one entry per user, day and charge code, e.g. user "A01" with code "K1" gives
        ''' "A01_&lt;date text&gt;_K1"; an empty wrapper yields "".
        ''' </summary>
        Public Overrides ReadOnly Property Key As String
            Get
                If Me.mData Is Nothing Then Return ""

                ' Assigning mData without a cast relies on Option Strict Off for the implicit
                ' narrowing conversion.
                Dim data As cデータ_居住利用 = Me.mData
                Return data.FK_利用者 & "_" & fc.d日付関係.西暦YMD(data._対象年月日) & "_" & data.課金コード
            End Get
        End Property
        Public Overrides ReadOnly Property SortKey_フリガナ As String
            Get
                If Me.mData Is Nothing Then Return ""

                Dim data As cデータ_居住利用 = Me.mData
                ' The SEQ number is padded to four digits so string order follows numeric order,
                ' e.g. 7 becomes "0007" and sorts before "0012". Reading it may trigger the master
                ' load.
                Return data._最新_氏名フリガナ & "_" & fc.d日付関係.西暦YMD(data._対象年月日) & "_" & Format(data._有料サービス_表示用SEQ番号, "0000")
            End Get
        End Property
        Public Overrides ReadOnly Property SortKey_固有 As String
            Get
                Return ""
            End Get
        End Property
    End Class


    ''' <summary>
    ''' Unlike the list text, this uses the stored 課金名称 and _金額, so a monthly charge with daily
    ''' pricing shows the daily total after the ＝. The date is a year-month for monthly charges and
    ''' a full date for daily or ad hoc ones, and stays blank for 不明.
    ''' </summary>
    Public Overloads Function ToString() As String
        Dim ret As String

        ret = ""

        ret &= Me.m最新_氏名 & "(" & Me.FK_利用者 & ")"

        Dim ym As String = ""
        ret &= " "
        If Me._p課金単位 = en課金単位.月単位 Then
            ret &= "【一月】"
            ym = fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(Me.対象年月), False)
        ElseIf Me._p課金単位 = en課金単位.日単位 Then
            ret &= "【一日】"
            ym = fc.d日付関係.和暦YMD(fc.d日付関係.西暦YM_Int2Date日指定(Me.対象年月, Me.日付), False)
        ElseIf Me._p課金単位 = en課金単位.随時 Then
            ret &= "【随時】"
            ym = fc.d日付関係.和暦YMD(fc.d日付関係.西暦YM_Int2Date日指定(Me.対象年月, Me.日付), False)
        End If
        ret &= " " & ym

        ret &= " " & Me.課金名称 & "<" & Me.課金コード & ">"
        ret &= " " & Format(Me.個数, "00") & "個"
        ret &= " × \" & Format(Me.単価, "#,##0")
        ret &= " ＝ \" & Format(Me._金額, "#,##0")

        Return ret
    End Function
    ''' <summary>
    ''' Returns the runtime type, so a derived class reports its own type.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function


    ''' <summary>
    ''' Holds the charge unit as text in the form number "." enum name; read and write it through
    ''' _p課金単位.
    ''' </summary>
    Public 課金単位 As String
    Public ログ更新情報 As String
    Public 対象年月 As Integer
    ''' <summary>
    ''' Assigning 日単位 stores "2.日単位". Assigning 不明 leaves the current text unchanged because no
    ''' branch matches.
    ''' </summary>
    Public Property _p課金単位 As en課金単位
        Get
            Select Case fc.ToInt(Me.課金単位)
                Case en課金単位.月単位 : Return en課金単位.月単位
                Case en課金単位.日単位 : Return en課金単位.日単位
                Case en課金単位.随時 : Return en課金単位.随時
                Case Else
                    Return en課金単位.不明
            End Select
        End Get
        Set(ByVal value As en課金単位)
            If en課金単位.月単位 = value Then
                Me.課金単位 = CType(1, String) & "." & en課金単位.月単位.ToString
            End If
            If en課金単位.日単位 = value Then
                Me.課金単位 = CType(2, String) & "." & en課金単位.日単位.ToString
            End If
            If en課金単位.随時 = value Then
                Me.課金単位 = CType(3, String) & "." & en課金単位.随時.ToString
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same scheme as _p課金単位: 固定 is written as "1.固定" and 指定 as "2.指定". In LoadData_Ado,
    ''' 固定 restores the master prices, while 指定 keeps the stored price.
    ''' </summary>
    Public Property _p料金計算単位 As en料金計算単位
        Get
            Select Case fc.ToInt(Me.料金計算単位)
                Case en料金計算単位.固定 : Return en料金計算単位.固定
                Case en料金計算単位.指定 : Return en料金計算単位.指定
                Case Else
                    Return en料金計算単位.不明
            End Select
        End Get
        Set(ByVal value As en料金計算単位)
            If en料金計算単位.固定 = value Then
                Me.料金計算単位 = CType(1, String) & "." & en料金計算単位.固定.ToString
            End If
            If en料金計算単位.指定 = value Then
                Me.料金計算単位 = CType(2, String) & "." & en料金計算単位.指定.ToString
            End If
        End Set
    End Property


    Public Shared ReadOnly Property _TBL名 As String
        Get
            Return "T_実績管理_居住サービス割当"
        End Get
    End Property

    Public 日付 As Integer
    Public 居住日数 As Integer
    Public FK_利用者 As String
    Public 氏名 As String

    ''' <summary>
    ''' When 日付 is the null integer value, day 1 of 対象年月 is used, so monthly rows without a day
    ''' still give a date for keys, sorting and the 201910 comparison.
    ''' </summary>
    Public ReadOnly Property _対象年月日 As DateTime
        Get
            If mAdo.isNullInt(Me.日付) Then
                Return fc.d日付関係.西暦YM_Int2Date日指定(Me.対象年月, 1)
            Else
                Return fc.d日付関係.西暦YM_Int2Date日指定(Me.対象年月, Me.日付)
            End If
        End Get
    End Property

    ''' <summary>
    ''' An empty string means the name has not been fetched yet.
    ''' </summary>
    Private m最新_氏名 As String = ""
    Private m最新_氏名フリガナ As String = ""
    ''' <summary>
    ''' Fills the cache from an already loaded user record, so the lookups in _最新_氏名 and _最新_氏名フリガナ
    ''' are skipped.
    ''' </summary>
    Public Sub Set利用者情報(cr As cCashRiyosya)
        Me.FK_利用者 = cr.PK_Key
        m最新_氏名 = cr.simei
        氏名 = m最新_氏名
        m最新_氏名フリガナ = cr.simeiKana
    End Sub
    ''' <summary>
    ''' Queries mCashManager only while the cache is empty, and overwrites only when the lookup
    ''' returns a non-empty PK_Key. An unfound user keeps returning "" and is looked up again on
    ''' each read. Both getters fill the name and the furigana together.
    ''' </summary>
    Public ReadOnly Property _最新_氏名 As String
        Get
            If "" = m最新_氏名 Then
                Dim cr As cCashRiyosya = mCashManager.Get利用者情報(Me.FK_利用者)
                If "" <> cr.PK_Key Then
                    m最新_氏名 = cr.simei
                    氏名 = m最新_氏名
                    m最新_氏名フリガナ = cr.simeiKana
                End If
            End If
            Return m最新_氏名
        End Get
    End Property
    Public ReadOnly Property _最新_氏名フリガナ As String
        Get
            If "" = m最新_氏名フリガナ Then
                Dim cr As cCashRiyosya = mCashManager.Get利用者情報(Me.FK_利用者)
                If "" <> cr.PK_Key Then
                    m最新_氏名 = cr.simei
                    氏名 = m最新_氏名
                    m最新_氏名フリガナ = cr.simeiKana
                End If
            End If
            Return m最新_氏名フリガナ
        End Get
    End Property

    Public 課金コード As String
    Public 課金名称 As String
    Public 料金計算単位 As String
    Public 設定画面ID As String
    Public 記録日時 As DateTime
    Public 職員コード As String
    Public ケア記録分類 As String
    Public 個数 As Integer
    Public 単価 As Integer
    Public 日割り単価 As Integer
    Public コメント As String
    Public 本体単価 As Integer
    Public 日割り本体単価 As Integer
    Public 軽減税率累計_税区分 As String


    ''' <summary>
    ''' These caches are filled by Set有料サービス情報. An empty m最新_課金名称 (before 201910) or m最新_課金名称_201910
    ''' (from 201910 on) tells load有料サービス情報 that the master is not loaded yet.
    ''' </summary>
    Private m最新_課金名称 As String = ""
    Private m最新_課金名称_201910 As String = ""
    Private m最新_Is前月から複写の対象とする As Boolean
    Private m最新_Is日単位のサービスで前月から複写の対象とする As Boolean
    ''' <summary>
    ''' -1 marks a display order that has not been read from the master.
    ''' </summary>
    Private m有料サービス_表示用SEQ番号 As Integer = -1
    Private mIs日割り単価_未設定 As Boolean
    Private mIs日割り単価_本体_未設定 As Boolean
    Private m社会福祉法人軽減の対象とする As String
    Private m税区分 As String
    '居住サービス画面及びPDF用への情報セット
    Public Sub Set有料サービス情報(ByVal yd As cデータ_登録_有料サービスBase)
        ' Identity, name, unit and calculation type are copied first, because the price branches
        ' below read _p料金計算単位 from the freshly copied 料金計算単位.
        Me.課金コード = yd.課金コード

        Me.m最新_課金名称 = yd.課金名称
        Me.m最新_Is前月から複写の対象とする = yd.前月から複写の対象とする
        Me.m最新_Is日単位のサービスで前月から複写の対象とする = yd.日単位の翌月以降への一括複写対象とする

        Me.課金名称 = Me.m最新_課金名称
        Me.課金単位 = yd.課金単位
        Me.料金計算単位 = yd.料金計算単位

        Me.mサービス種類 = yd.対象_サービス種類

        ' The _201910 master also supplies tax-base prices and the tax class. Its name goes only
        ' into m最新_課金名称_201910, while m最新_課金名称 is cleared. For 指定, the default price is copied
        ' only when 初期値あり; otherwise the current price is kept.
        If TypeOf (yd) Is cデータ_登録_有料サービス_201910 Then
            With CType(yd, cデータ_登録_有料サービス_201910)
                If Me._p料金計算単位 = en料金計算単位.固定 Then
                    ' For 固定, the day-count adjusted amount is taken at the end of 対象年月, so 対象年月
                    ' must already be set when this runs.
                    Me.単価 = mAdo.Null2Int(._金額_日数調整後(fc.d日付関係.西暦YM_Int2Date月末(Me.対象年月), -1))
                    Me.本体単価 = mAdo.Null2Int(._金額_本体_日数調整後(fc.d日付関係.西暦YM_Int2Date月末(Me.対象年月), -1))
                ElseIf Me._p料金計算単位 = en料金計算単位.指定 Then
                    If .初期値あり Then
                        Me.単価 = mAdo.Null2Int(.デフォルト金額)
                        Me.本体単価 = mAdo.Null2Int(.デフォルト金額_本体)
                    End If
                End If
                Me.mIs日割り単価_未設定 = .Is日割り単価_未設定
                Me.mIs日割り単価_本体_未設定 = .Is日割り単価_本体_未設定
                Me.m最新_課金名称 = ""
                Me.m最新_課金名称_201910 = yd.課金名称

                Me.m税区分 = .税区分
            End With
        Else
            If Me._p料金計算単位 = en料金計算単位.固定 Then
                Me.単価 = mAdo.Null2Int(yd._金額_日数調整後(fc.d日付関係.西暦YM_Int2Date月末(Me.対象年月), -1))
            ElseIf Me._p料金計算単位 = en料金計算単位.指定 Then
                If yd.初期値あり Then
                    Me.単価 = mAdo.Null2Int(yd.デフォルト金額)
                End If
            End If
            Me.mIs日割り単価_未設定 = yd.Is日割り単価_未設定
        End If
        ' Both master kinds copy these; the display order feeds the furigana sort key, and the
        ' first two characters of 対象_サービス種類 become the billing service type.
        Me.m有料サービス_表示用SEQ番号 = yd.表示順SEQ番号
        Me.m社会福祉法人軽減の対象とする = yd.社会福祉法人軽減の対象とする

        Me.mIs有効フラグ = yd.有効フラグ
        Me.m最新_請求サービス種類 = Mid(yd.対象_サービス種類, 1, 2)
    End Sub

    Private mサービス種類 As String = ""
    Public ReadOnly Property _サービス種類 As String
        Get
            Return mサービス種類
        End Get
    End Property


    ''' <summary>
    ''' Prepares daily-rate billing for a monthly charge. The day count and both daily prices are
    ''' reset to Integer.MinValue, then set only when the master has a daily rate and the exact
    ''' resident days differ from the last day number of the schedule month. For example, 31 days in
    ''' a 31-day month leaves them reset, while 20 days stores 20 and the master's daily rate, which
    ''' _金額 then multiplies.
    ''' </summary>
    Public Sub Set月単位の日割り情報(ByVal i居住情報 As cデータ_利用者_スケジュール情報)
        Me.load有料サービス情報()
        Me.居住日数 = Integer.MinValue
        Me.日割り単価 = Integer.MinValue
        Me.日割り本体単価 = Integer.MinValue

        Dim is201910前 As Boolean = False
        ' The master kind here follows the schedule's start month, not this record's 対象年月.
        If fc.d日付関係.西暦YM_Int(i居住情報.対象年月_開始日) < 201910 Then
            is201910前 = True
        End If

        Dim yd As cデータ_登録_有料サービスBase = Nothing
        If is201910前 Then
            yd = cデータ_登録_有料サービス.Find(Me.課金コード)
        Else
            yd = cデータ_登録_有料サービス_201910.Find(Me.課金コード)
        End If

        If yd.Is日割り単価_未設定 = False Then
            Dim 居住日数 As Integer = i居住情報.Count居住日数_課金コード指定(cデータ_利用者_スケジュール情報.en居住日数計算方法.正確に居住している日数, Me.FK_利用者, Me.課金コード)
            If 居住日数 = fc.d日付関係.日付D_Int(i居住情報.対象年月_終了日) Then
                '居住日数が対象年月の末日数と一致する場合は必要な処理はない。
            Else
                '正確な居住日数を設定する。
                Me.居住日数 = 居住日数
                Me.日割り単価 = yd._p日割り単価のための月別単価(i居住情報.対象年月_開始日)
                ' Only the _201910 master has a tax-base daily price; with the older master,
                ' 日割り本体単価 stays at Integer.MinValue.
                If TypeOf (yd) Is cデータ_登録_有料サービス_201910 Then
                    With CType(yd, cデータ_登録_有料サービス_201910)
                        Me.日割り本体単価 = ._p日割り単価のための月別本体単価(i居住情報.対象年月_開始日)
                    End With
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A positive i対象年月 decides the master kind directly, because LoadData_Ado calls this before
    ''' 対象年月 is filled; otherwise _対象年月日 is used. The load runs only while the matching name cache
    ''' is empty and the code is found. Set有料サービス情報 overwrites 単価, 本体単価 and 課金単位, so the first read
    ''' on an object with empty caches replaces those fields.
    ''' </summary>
    Private Sub load有料サービス情報(Optional ByVal i対象年月 As Integer = 0)
        Dim is201910前 As Boolean = False

        If i対象年月 > 0 Then
            If i対象年月 < 201910 Then
                is201910前 = True
            End If
        Else
            If fc.d日付関係.西暦YM_Int(Me._対象年月日) < 201910 Then
                is201910前 = True
            End If
        End If

        If is201910前 Then
            If "" = Me.m最新_課金名称 Then
                Dim yd As cデータ_登録_有料サービス = cデータ_登録_有料サービス.Find(Me.課金コード)
                If yd.課金コード <> "" Then
                    Me.Set有料サービス情報(yd)
                End If
            End If
        Else
            If "" = Me.m最新_課金名称_201910 Then
                Dim yd As cデータ_登録_有料サービス_201910 = cデータ_登録_有料サービス_201910.Find(Me.課金コード)
                If yd.課金コード <> "" Then
                    Me.Set有料サービス情報(yd)
                End If
            End If
        End If
    End Sub

    Private mIs有効フラグ As Boolean
    Public ReadOnly Property _Is有効フラグ As Boolean
        Get
            load有料サービス情報()
            Return Me.mIs有効フラグ
        End Get
    End Property

    Private m最新_請求サービス種類 As String
    Public ReadOnly Property _最新_請求サービス種類 As String
        Get
            load有料サービス情報()
            ' An empty value, or one that converts to 5, is reported as "99"; any other
            ' two-character type is returned as is.
            If "" = Me.m最新_請求サービス種類 OrElse 5 = fc.ToInt(Me.m最新_請求サービス種類) Then
                Return "99"
            Else
                Return Me.m最新_請求サービス種類
            End If
        End Get
    End Property
    Public ReadOnly Property _最新_マスター登録時のサービス種類 As String
        Get
            load有料サービス情報()
            ' The rent code always reports "05"; other codes return the raw type without the "99"
            ' mapping.
            If Me._Is家賃コード Then
                Return Format(5, "00")
            Else
                Return Me.m最新_請求サービス種類
            End If
        End Get
    End Property
    Public ReadOnly Property _Is家賃コード As Boolean
        Get
            Return cデータ_登録_有料サービスBase.家賃コード = Me.課金コード
        End Get
    End Property
    Public ReadOnly Property _最新_課金名称 As String
        Get
            load有料サービス情報()
            Return Me.m最新_課金名称
        End Get
    End Property
    Public ReadOnly Property _最新_課金名称_201910 As String
        Get
            load有料サービス情報()
            Return Me.m最新_課金名称_201910
        End Get
    End Property
    Public ReadOnly Property _最新_前月から複写の対象とする As Boolean
        Get
            load有料サービス情報()
            ' Both copy flags are gated by the PropIni setting, so they read False whenever it is
            ' off.
            Return PropIni.IsDebug_小規模多機能版で毎月繰り返しの居住サービスに対応済み AndAlso Me.m最新_Is前月から複写の対象とする
        End Get
    End Property
    Public ReadOnly Property _最新_日単位のサービスで前月から複写の対象とする As Boolean
        Get
            load有料サービス情報()
            Return PropIni.IsDebug_小規模多機能版で毎月繰り返しの居住サービスに対応済み AndAlso Me.m最新_Is日単位のサービスで前月から複写の対象とする
        End Get
    End Property
    Public ReadOnly Property _有料サービス_表示用SEQ番号 As Integer
        Get
            load有料サービス情報()
            ' A direct lookup covers the case where the load did not set the number; it stays -1
            ' if the code is still not found.
            If -1 = Me.m有料サービス_表示用SEQ番号 Then
                Dim ret As cデータ_登録_有料サービスBase = Nothing

                Dim is201910前 As Boolean = False
                If fc.d日付関係.西暦YM_Int(Me._対象年月日) < 201910 Then
                    is201910前 = True
                End If
                If is201910前 Then
                    ret = cデータ_登録_有料サービス.Find(Me.課金コード)
                Else
                    ret = cデータ_登録_有料サービス_201910.Find(Me.課金コード)
                End If
                If ret.課金コード <> "" Then
                    Me.m有料サービス_表示用SEQ番号 = ret.表示順SEQ番号
                End If
            End If
            Return Me.m有料サービス_表示用SEQ番号
        End Get
    End Property
    Public ReadOnly Property _Is日割り単価_未設定 As Boolean
        Get
            load有料サービス情報()
            ' Reads True unless the PropIni setting is on and the master has a daily rate, so with
            ' the setting off, _金額 never uses the daily price.
            Return Not (PropIni.IsDebug_小規模多機能版で毎月繰り返しの居住サービスに対応済み AndAlso Not Me.mIs日割り単価_未設定)
        End Get
    End Property

    Public ReadOnly Property _Is日割り単価_本体_未設定 As Boolean
        Get
            load有料サービス情報()
            Return Me.mIs日割り単価_本体_未設定
        End Get
    End Property

    ''' <summary>
    ''' The rent code always uses 単価 × 個数. Other monthly charges switch to daily pricing when the
    ''' daily rate is enabled and non-zero and both 居住日数 and 個数 are positive. For example, 日割り単価
    ''' 300, 居住日数 20 and 個数 2 give 6000, since 個数 only gates that path. Otherwise the result is 単価 ×
    ''' 個数, e.g. 1500 × 2 = 3000.
    ''' </summary>
    Public ReadOnly Property _金額 As Integer
        Get
            load有料サービス情報()

            If cデータ_登録_有料サービスBase.家賃コード = Me.課金コード Then
            Else
                '日割り？
                If Me._p課金単位 = en課金単位.月単位 Then
                    If Me._Is日割り単価_未設定 = False Then
                        If 0 <> mAdo.Null2Int(Me.日割り単価) Then
                            If 0 < mAdo.Null2Int(Me.居住日数) Then
                                If 0 < Me.個数 Then
                                    Return mAdo.Null2Int(Me.日割り単価) * Me.居住日数
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            Return mAdo.Null2Int(Me.単価) * Me.個数
        End Get
    End Property

    ''' <summary>
    ''' Follows the same rules as _金額, using the tax-base prices and the tax-base daily-rate flag,
    ''' which is not gated by the PropIni setting.
    ''' </summary>
    Public ReadOnly Property _金額_本体 As Integer
        Get
            load有料サービス情報()

            If cデータ_登録_有料サービスBase.家賃コード = Me.課金コード Then
            Else
                '日割り？
                If Me._p課金単位 = en課金単位.月単位 Then
                    If Me._Is日割り単価_本体_未設定 = False Then
                        If 0 <> mAdo.Null2Int(Me.日割り本体単価) Then
                            If 0 < mAdo.Null2Int(Me.居住日数) Then
                                If 0 < Me.個数 Then
                                    Return mAdo.Null2Int(Me.日割り本体単価) * Me.居住日数
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            Return mAdo.Null2Int(Me.本体単価) * Me.個数
        End Get
    End Property

    ''' <summary>
    ''' Sums _金額, so each element may trigger its master load; an empty list yields 0.
    ''' </summary>
    Public Shared Function Calc合計金額(iList As List(Of cデータ_居住利用)) As Integer
        Dim ret As Integer = 0
        For Each bData As cデータ_居住利用 In iList
            ret = ret + bData._金額
        Next
        Return ret
    End Function

    '↓↓↓　小規模多機能版　↓↓↓
    Public ReadOnly Property _社福_食費のみ_対象金額 As Integer
        Get
            Me.load有料サービス情報()

            Dim ret As Integer = 0

            ' A setting of 2 counts the whole _金額 here, and 3 counts it in the residence-only
            ' property below; any other value gives 0 in both.
            If 2 = fc.ToInt(Me.m社会福祉法人軽減の対象とする) Then
                ret = Me._金額
            End If

            Return ret
        End Get
    End Property

    Public ReadOnly Property _社福_居住費のみ_対象金額 As Integer
        Get
            Me.load有料サービス情報()

            Dim ret As Integer = 0

            If 3 = fc.ToInt(Me.m社会福祉法人軽減の対象とする) Then
                ret = Me._金額
            End If

            Return ret
        End Get
    End Property

    ''' <summary>
    ''' m税区分 is set only from the _201910 master.
    ''' </summary>
    Public ReadOnly Property _税区分 As String
        Get
            Me.load有料サービス情報()
            Return Me.m税区分
        End Get
    End Property
    '↑↑↑　小規模多機能版　↑↑↑

#Region "itemList、setData、Calc"
    Public Sub New()
        Me.New(Nothing, cデータ_居住利用._TBL名)
    End Sub
    ''' <summary>
    ''' The tblName argument is not passed on; the base always receives _TBL名.
    ''' </summary>
    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, _TBL名)
    End Sub

    ''' <summary>
    ''' The master is loaded before the base reads the row, and its 単価 and 本体単価 are saved first,
    ''' because the base load overwrites them with stored values. For 固定, the master prices win.
    ''' From 201910 on, 指定 rows and rows carrying 軽減税率累計_税区分 get 単価 rebuilt from 本体単価, with the
    ''' row's tax class taking precedence over the master's. A zero 本体単価 gives 単価 0.
    ''' </summary>
    Public Overrides Function LoadData_Ado(adoObj As cAdo) As Boolean
        Me.課金コード = adoObj.GetString("課金コード")
        ' The month is read here because 対象年月 is not filled until the base load, and load有料サービス情報
        ' needs it to pick the master.
        Dim i対象年月 As Integer = fc.ToInt(adoObj.GetString("対象年月"))

        If "" <> Me.課金コード Then
            Me.load有料サービス情報(i対象年月)
        End If

        Dim 設定_単価 As Integer = Me.単価
        Dim 設定_本体単価 As Integer = Me.本体単価

        Dim ret As Boolean = MyBase.LoadData_Ado(adoObj)

        If i対象年月 >= 201910 Then
            If Me._p料金計算単位 = en料金計算単位.固定 Then
                Me.単価 = 設定_単価
                Me.本体単価 = 設定_本体単価
            End If
            'Ver7.3.06
            Dim tmp税区分 As String = Me.m税区分
            If "" <> Me.軽減税率累計_税区分 Then
                tmp税区分 = Me.軽減税率累計_税区分
            End If
            'Ver7.3.06 ここまで

            If Me._p料金計算単位 = en料金計算単位.指定 OrElse Me.軽減税率累計_税区分 <> "" Then
                If 0 <> mAdo.Null2Int(Me.本体単価) Then
                    Me.単価 = cデータ_登録_有料サービス_201910.calc税込み金額計算_税区分指定(tmp税区分, Me.本体単価)
                Else
                    Me.単価 = 0
                End If
            End If
        Else
            '201910以前
            If Me._p料金計算単位 = en料金計算単位.固定 Then
                Me.単価 = 設定_単価
                Me.本体単価 = 設定_本体単価
            End If
        End If

        Return ret
    End Function
    ''' <summary>
    ''' Returns the base result unchanged; isNew is passed through.
    ''' </summary>
    Public Overrides Function SaveData_Ado(adoObj As cAdo, isNew As Boolean) As Boolean
        If isNew Then
        End If

        If MyBase.SaveData_Ado(adoObj, isNew) = False Then
            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' Returns the base result unchanged.
    ''' </summary>
    Public Overrides Function DeleteData_Ado(adoObj As cAdo) As Boolean
        If MyBase.DeleteData_Ado(adoObj) = False Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Filled on first use and then shared. GetFields returns only public fields, so private caches
    ''' are not part of Clone.
    ''' </summary>
    Private Shared mPublicFieldList() As FieldInfo = {}
    Public Shared ReadOnly Property MyPublicFieldList As FieldInfo()
        Get
            If UBound(mPublicFieldList) < 0 Then
                '自クラスのパブリック変数のFieldInfo配列を設定
                Dim myType As Type = New cデータ_居住利用().GetType
                mPublicFieldList = myType.GetFields()
            End If

            Return mPublicFieldList
        End Get
    End Property

    ''' <summary>
    ''' Copies every public field by reflection, such as 単価 and 課金コード. Private master caches are not
    ''' copied and reload on demand, and 更新キー is copied separately.
    ''' </summary>
    Public Sub Clone(iOrgデータ As cデータ_居住利用)
        'コピー用
        'パブリック変数をコピー
        Dim fi As FieldInfo
        For Each fi In cデータ_居住利用.MyPublicFieldList
            fi.SetValue(Me, fi.GetValue(iOrgデータ))
        Next
        '更新キーをコピー
        Me.更新キー = iOrgデータ.更新キー
    End Sub

    Private mIs更新あり As Boolean
    ''' <summary>
    ''' Only Reset更新あり clears this flag; callers set it.
    ''' </summary>
    Public Property Is更新あり As Boolean
        Get
            Return Me.mIs更新あり
        End Get
        Set(value As Boolean)
            Me.mIs更新あり = value
        End Set
    End Property

    ''' <summary>
    ''' Replaces the shared list with the rows of one 対象年月. Each row goes through LoadData_Ado, so
    ''' master prices and tax recalculation apply as for single loads.
    ''' </summary>
    Public Shared Sub CreateCashList_居住利用一覧用リスト(ByVal i対象年月 As Integer)
        CashList_居住利用一覧用リスト = New cCashList

        Dim w As String = String.Format("[対象年月] = '{0}'", i対象年月)

        For Each adoObj As cAdo In New SelectAll(cデータ_居住利用._TBL名, w, "", fc.AdoObj_Seq)
            Dim cdata As New cデータ_居住利用.c一覧表示用データ
            cdata.mData = New cデータ_居住利用
            cdata.mData.LoadData_Ado(adoObj)
            CashList_居住利用一覧用リスト.Add(cdata, False)
        Next

    End Sub
    ''' <summary>
    ''' Clears Is更新あり on every cached entry; the 全てが対象 sort serves only to enumerate them all.
    ''' </summary>
    Public Shared Sub Reset更新あり()
        For Each myData In CashList_居住利用一覧用リスト.Sort_フリガナ(cデータ_登録_有料サービスBase.enサービス種類による絞込み.全てが対象)
            CType(myData.mData, cデータ_居住利用).Is更新あり = False
        Next
    End Sub
    ''' <summary>
    ''' Keeps the price entered before the call, because the master reload may overwrite prices.
    ''' Before 201910, 指定 records get their prior 単価 back. From 201910 on, they get their prior 本体単価
    ''' back and 単価 is recomputed with the master tax class, or set to 0 when 本体単価 is 0. 固定 records
    ''' keep whatever the master load left.
    ''' </summary>
    Public Sub load有料サービス情報Atケア記録()
        Dim set単価 As Integer = Me.単価
        Dim set本体単価 As Integer = Me.本体単価

        Me.load有料サービス情報()
        If Me._p料金計算単位 = en料金計算単位.指定 Then
            If fc.d日付関係.西暦YM_Int(Me._対象年月日) < 201910 Then
                '旧単価のまま
                Me.単価 = set単価
            Else
                '20191001
                '軽減税率累計-----------
                Me.本体単価 = set本体単価
                If 0 <> mAdo.Null2Int(Me.本体単価) Then
                    Me.単価 = cデータ_登録_有料サービス_201910.calc税込み金額計算_税区分指定(Me._税区分, Me.本体単価)
                Else
                    Me.単価 = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes the part after the first "." and, if it splits into exactly two tab-separated pieces,
    ''' the second one. For example, "1.A" gives "A", "1.X&lt;tab&gt;Y" gives "Y", "1.A.B" gives
    ''' "A", and "ABC" gives "ABC".
    ''' </summary>
    Public Function make課金記録表示用_記録名称(ByVal arg記録名称 As String) As String
        Dim 記録名称() As String = Split(arg記録名称, ".")
        If 記録名称.Length = 1 Then
            Return 記録名称(0)
        Else
            Dim Str As String = 記録名称(1)
            Dim strAry() As String = Split(Str, vbTab)
            If strAry.Length = 2 Then
                Return strAry(1)
            Else
                Return Str
            End If
        End If
    End Function
#End Region

End Class
