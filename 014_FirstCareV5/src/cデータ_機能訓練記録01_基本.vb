' Holds one row of T_日常業務_機能訓練記録01_基本 together with its list of detail rows, and presents it to
' care-record screens and reports through Iデータ_ケア記録 and Iデータ_レポート. Shared factories load headers
' for a user and a date range, then run a second query per header to fill its detail list. Another
' pair of factories builds blank records from plans whose period covers a date, or merges plan
' details into an existing record for that date. The read-only properties turn the fields into
' display strings and look names up through mCashManager.
Imports FCLib

Public Class cデータ_機能訓練記録01_基本
    Inherits cデータ_基本
    Implements Iデータ_ケア記録
    Implements Iデータ_レポート

#Region "DBのカラム mTable_機能訓練記録01_基本 を変更したときは、つぎのオブジェクトに反映すること。"


    ''' <summary>
    ''' The factories below set this to 0 for records built from a plan; detail rows link back to it
    ''' through FK_機能訓練記録_基本.
    ''' </summary>
    Public PK_機能訓練記録_基本 As Integer
    Public FK_機能訓練計画書_基本 As Integer
    Public 設定画面ID As String
    Public 対象年月日 As DateTime
    Public サービス種類 As String
    Public FK_利用者 As String

    Public 利用者_氏名 As String
    Public 記録日時 As DateTime
    Public 報告者 As String


    Public 機能訓練加算を算定 As String
    public 期間_選択項目 As Integer
    Public 掲載期限日 As DateTime

    Private SubTableName As String = "T_日常業務_機能訓練記録02_詳細"


#End Region

    ''' <summary>
    ''' Shadows only hides Object.ToString, so code holding this object through a base-type or
    ''' Object reference gets the inherited ToString instead of this summary.
    ''' </summary>
    Public Shadows Function ToString() As String
        Dim ret As String = ""
        ret &= " PK(" & Format(Me.PK_機能訓練記録_基本, "000") & ")"
        ret &= Me.利用者_氏名 & "(" & Me.FK_利用者 & ")"
        ret &= " FK計画基本(" & Me.FK_機能訓練計画書_基本 & ")"
        ret &= " " & fc.d日付関係.和暦YMD(Me.対象年月日)
        ret &= " 加算：" & Me.機能訓練加算を算定
        ret &= " 詳細記録件数：" & Me._p詳細02データ_リスト.Count & " 件"
        ret &= " T名=" & _TBL名
        Return ret
    End Function


    ''' <summary>
    ''' The row is taken from adoObj by the base constructor; the loaders below pass one row of a
    ''' SelectAll result here.
    ''' </summary>
    Public Sub New(adoObj As FCLib.cAdo)
        MyBase.new(adoObj)
    End Sub
    ''' <summary>
    ''' Leaves every field at its default; the factories fill them in.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public Shared ReadOnly Property _TBL名 As String
        Get
            Return "T_日常業務_機能訓練記録01_基本"
        End Get
    End Property

    ''' <summary>
    ''' The enum is stored in 設定画面ID as its string form and read back through an integer conversion,
    ''' so the stored string has to be numeric for the getter to return the same value.
    ''' </summary>
    Public Property _p設定画面ID As en.設定画面ID
        Get
            Return fc.ToInt(設定画面ID)
        End Get
        Set(value As en.設定画面ID)
            設定画面ID = en.enumToString(value)
        End Set
    End Property

    ''' <summary>
    ''' MemberwiseClone alone would leave the clone and the original sharing one detail list, so the
    ''' list is replaced by a new one holding each detail's own Clone.
    ''' </summary>
    Public Function Clone() As cデータ_機能訓練記録01_基本
        Dim dClone = DirectCast(Me.MemberwiseClone(), cデータ_機能訓練記録01_基本)


        Dim src_詳細リスト = Me._p詳細02データ_リスト
        dClone._p詳細02データ_リスト = New Listデータ_機能訓練記録02_詳細
        Dim keep表示SEQ_退避中の行番号の最後 As Integer = 0
        For Each dat詳細 In src_詳細リスト

            Dim copy = dat詳細.Clone
            ' Only values from 1001 to 1999 lose 1000 here. The last such value in list order, not
            ' the largest, is kept for the second pass.
            If copy.表示SEQ番号 > 1000 Then
                If copy.表示SEQ番号 < 2000 Then
                    copy.表示SEQ番号 -= 1000
                    keep表示SEQ_退避中の行番号の最後 = copy.表示SEQ番号
                End If
            End If
            dClone._p詳細02データ_リスト.Add(copy)
        Next
        ' Values above 2000 lose 2000 and are then placed after the kept value. For example,
        ' details 1003 and 2001 become 3 and 1 + 3 = 4. Values of 2000 or less, including exactly
        ' 1000 and 2000, are left unchanged.
        For R As Integer = 0 To dClone._p詳細02データ_リスト.Count - 1
            If Not (dClone._p詳細02データ_リスト(R).表示SEQ番号 <= 2000) Then
                dClone._p詳細02データ_リスト(R).表示SEQ番号 -= 2000
                dClone._p詳細02データ_リスト(R).表示SEQ番号 += keep表示SEQ_退避中の行番号の最後

            End If
        Next

        Return dClone
    End Function

    ''' <summary>
    ''' The initializer gives each instance an empty list, so ToString and the loops below never
    ''' start from Nothing.
    ''' </summary>
    Public Property _p詳細02データ_リスト As New Listデータ_機能訓練記録02_詳細

    ''' <summary>
    ''' True as soon as any detail's 実施状況 converts to 2; an empty list gives False. ToArray iterates
    ''' a snapshot of the list.
    ''' </summary>
    Public ReadOnly Property _pIs一件以上の実施あり As Boolean
        Get
            Dim ret = False
            For Each 詳細 In Me._p詳細02データ_リスト.ToArray
                If 2 = fc.ToInt(詳細.実施状況) Then
                    ret = True
                    Exit For
                End If
            Next
            Return ret
        End Get
    End Property

    ''' <summary>
    ''' Single-day form: passes the date as both the start and the end of the range.
    ''' </summary>
    Public Shared Function f_Make利用者_機能訓練記録_基本と詳細リスト(iFK_利用者 As String, _
                                             i対象年月日 As DateTime) As List(Of cデータ_機能訓練記録01_基本)
        Return cデータ_機能訓練記録01_基本.f_Make利用者_機能訓練記録_基本と詳細リスト(iFK_利用者, i対象年月日, i対象年月日)

    End Function

    Public Shared Function f_Make利用者_機能訓練記録_基本と詳細リスト(iFK_利用者 As String, _
                                             i対象年月日_開始 As DateTime, i対象年月日_終了 As DateTime) As List(Of cデータ_機能訓練記録01_基本)

        Dim ret As New List(Of cデータ_機能訓練記録01_基本)

        Dim AND_利用者 As String = ""
        ' An empty user key adds no user condition. Single quotes are doubled so the key stays
        ' inside the SQL string literal.
        If "" <> iFK_利用者 Then
            AND_利用者 = String.Format("[FK_利用者] = '{0}'", iFK_利用者.Replace("'", "''"))
        End If
        Dim AND_対象年月日 As String = ""
        ' A null start date drops the date condition entirely. The " And " joiner is added only
        ' when the user condition is present, so either fragment can stand alone.
        If False = mAdo.isNullDate(i対象年月日_開始) Then
            AND_対象年月日 = String.Format("{0} [対象年月日] Between '{1}' And '{2}'", _
                                  IIf("" <> AND_利用者, " And ", ""), _
                              fc.d日付関係.西暦YMD(i対象年月日_開始), fc.d日付関係.西暦YMD(i対象年月日_終了))
        End If
        For Each tmpAdo In New SelectAll(_TBL名, AND_利用者 & AND_対象年月日, "", fc.AdoObj_Seq)

            Dim aデータ As New cデータ_機能訓練記録01_基本(tmpAdo)
            ret.Add(aデータ)
        Next
        ' Details are loaded only after every header has been read, using one query per header
        ' keyed by user and header PK.
        For Each aデータ In ret
            aデータ._p詳細02データ_リスト = New Listデータ_機能訓練記録02_詳細(aデータ.FK_利用者, aデータ.PK_機能訓練記録_基本, fc.AdoObj_Seq)
        Next
        Return ret
    End Function

    ''' <summary>
    ''' Only plans whose 開始日 to 終了日 period contains the date are processed. For each such plan, the
    ''' caller's record list is either updated in place or receives a newly built record.
    ''' </summary>
    Public Shared Function f_Make機能訓練計画書から空の機能訓練記録を作成(i対象年月日 As Date, _
            i対象年月日における全利用者の実績スケジュール_リスト As List(Of c月間DB_データ), _
            i対象年月日における全利用者の計画書_リスト As List(Of cデータ_提供サービス計画_機能訓練計画01_基本), _
            i対象年月日における全利用者の記録_リスト As List(Of cデータ_機能訓練記録01_基本) _
            ) As Boolean
        Dim ret As Boolean

        '全利用者すべてに対象となる記録が存在してる状態です
        For Each 計画書 In From c In i対象年月日における全利用者の計画書_リスト Where c.開始日 <= i対象年月日 AndAlso i対象年月日 <= c.終了日

            'i対象年月日における全利用者の記録_リストにある対象年月日の記録を取り出す
            Dim 記録ok As cデータ_機能訓練記録01_基本 = Nothing
            ' The record query is evaluated again for each plan. A record added for an earlier
            ' plan of the same user is therefore found here, and that later plan merges into it.
            For Each 記録 In From c In i対象年月日における全利用者の記録_リスト Where c.対象年月日 = i対象年月日
                If 計画書.FK_利用者 <> 記録.FK_利用者 Then
                    Continue For
                End If
                記録ok = 記録
                Exit For
            Next
            If 記録ok IsNot Nothing Then
                Dim d記録詳細 = New List(Of cデータ_機能訓練記録02_詳細)
                For Each p詳細 In 計画書.mListデータ_詳細
                    Dim exist_bool = False
                    For Each r詳細 In 記録ok._p詳細02データ_リスト
                        ' A plan detail already linked by FK_機能訓練計画書_詳細 only has its 訓練内容 and
                        ' display order refreshed. Record details that no plan detail matches are
                        ' kept.
                        If r詳細.FK_機能訓練計画書_詳細 = p詳細.PK_機能訓練計画書_詳細 Then

                            With r詳細
                                .FK_訓練内容 = p詳細.FK_訓練内容
                                .表示SEQ番号 = p詳細.表示SEQ番号
                            End With
                            exist_bool = True
                            Exit For
                        End If
                    Next
                    If exist_bool Then
                        Continue For
                    End If
                    ' New details are gathered in a separate list and appended after the scan, so
                    ' each search above sees only the record's earlier details. The list is then
                    ' re-sorted by 表示SEQ番号.
                    Dim 記録詳細 = cデータ_機能訓練記録01_基本.f_create記録詳細データ_１レコード分(p詳細)
                    d記録詳細.Add(記録詳細)
                Next
                For Each 詳細 In d記録詳細
                    記録ok._p詳細02データ_リスト.Add(詳細)
                Next

                記録ok._p詳細02データ_リスト.s_SortBy表示SEQ番号()

                Continue For
            End If

            Dim i実績_利用者指定 As c月間DB_データ = Nothing
            ' The first schedule entry on that date for the plan's user is used. If none exists,
            ' Nothing is passed and the new record's 加算 stays empty.
            For Each 実績 In From c In i対象年月日における全利用者の実績スケジュール_リスト Where fc.d日付関係.西暦YMD_Date(c.サービス開始日時) = i対象年月日
                If 実績.FK_利用者 = 計画書.FK_利用者 Then
                    i実績_利用者指定 = 実績
                    Exit For
                End If
            Next

            Dim 新記録 = cデータ_機能訓練記録01_基本.f_Create空の機能訓練記録データ基本と詳細(i対象年月日, 計画書, i実績_利用者指定)
            i対象年月日における全利用者の記録_リスト.Add(新記録)
        Next
        Return ret
    End Function
    ''' <summary>
    ''' i計画書 may be Nothing; the record then has no user, plan link or details, but the date and
    ''' fixed defaults are still set.
    ''' </summary>
    Public Shared Function f_Create空の機能訓練記録データ基本と詳細(i対象年月日 As Date, i計画書 As cデータ_提供サービス計画_機能訓練計画01_基本,
                          i実績スケジュール As c月間DB_データ) As cデータ_機能訓練記録01_基本
        Dim ret As New cデータ_機能訓練記録01_基本

        With ret
            .PK_機能訓練記録_基本 = 0

            If i計画書 IsNot Nothing Then
                .FK_利用者 = i計画書.FK_利用者
                .利用者_氏名 = mCashManager.Get利用者情報(.FK_利用者).simei
                .FK_機能訓練計画書_基本 = i計画書.PK_機能訓練計画書_基本

                For Each 計画書_詳細 In i計画書.mListデータ_詳細
                    Dim d記録詳細 = cデータ_機能訓練記録01_基本.f_create記録詳細データ_１レコード分(計画書_詳細)
                    ret._p詳細02データ_リスト.Add(d記録詳細)
                Next
            End If


            '.FK_機能訓練計画書_基本が設定されていないと対象の記録(i対象年月日における全利用者の記録_リスト)が表示されないので注意すること。

            ._p設定画面ID = en.設定画面ID.デイ日別設定
            .対象年月日 = i対象年月日
            ' Assigning Nothing to a DateTime stores the type's default value, not a null.
            .記録日時 = Nothing
            .報告者 = ""
            ' Formatting 15 with "00" gives the two-character string "15".
            .サービス種類 = (15).ToString("00")
            .機能訓練加算を算定 = ""
            If i実績スケジュール IsNot Nothing Then
                .機能訓練加算を算定 = i実績スケジュール.対象_15_機能訓練
                ' The value read from 対象_15_機能訓練 is overwritten by 対象_78_機能訓練 only when the
                ' schedule's Intサービス種類 is 78.
                If 78 = i実績スケジュール.Intサービス種類 Then
                    .機能訓練加算を算定 = i実績スケジュール.対象_78_機能訓練
                End If
            End If


        End With
        Return ret
    End Function
#Region "記録詳細と計画書詳細"
    ''' <summary>
    ''' Both PK and parent FK are 0 because the detail is built before any parent key is assigned.
    ''' The user, plan-detail link, content and display order are copied from the plan detail, and
    ''' all three result fields start empty.
    ''' </summary>
    Private Shared Function f_create記録詳細データ_１レコード分(
           i計画書_詳細 As cデータ_提供サービス計画_機能訓練計画02_詳細
                  ) As cデータ_機能訓練記録02_詳細
        Dim d記録詳細 = New cデータ_機能訓練記録02_詳細

        With d記録詳細
            .PK_機能訓練記録_詳細 = 0

            .FK_利用者 = i計画書_詳細.FK_利用者
            .FK_機能訓練記録_基本 = 0
            .FK_機能訓練計画書_詳細 = i計画書_詳細.PK_機能訓練計画書_詳細
            .FK_訓練内容 = i計画書_詳細.FK_訓練内容
            .表示SEQ番号 = i計画書_詳細.表示SEQ番号

            .結果_強度 = ""
            .結果_量 = ""
            .結果_セット = ""


            ._p設定画面ID = en.設定画面ID.デイ日別設定
        End With
        Return d記録詳細
    End Function


#End Region

#Region "レポート作成のIf設定---------------------------------------------------"

    ''' <summary>
    ''' The string passed to DateJp.CDate ends in " 00:00", so the sort key carries a midnight time
    ''' regardless of any time stored in 対象年月日.
    ''' </summary>
    Public ReadOnly Property GetDateソート用日付() As Date Implements Iデータ_ケア記録.GetDateソート用日付, Iデータ_レポート.GetDateソート用日付
        Get
            Dim ymd = fc.d日付関係.西暦YMD_SQL形式111_Slash(対象年月日)
            ymd &= " 00:00"
            Return DateJp.CDate(ymd)
        End Get
    End Property
    Public ReadOnly Property GetString記録者() As String Implements Iデータ_ケア記録.GetString記録者, Iデータ_レポート.GetString記録者
        Get
            Return mCashManager.Get職員情報(Me.報告者).氏名
        End Get
    End Property

    Public ReadOnly Property GetString職員情報() As String Implements Iデータ_ケア記録.GetString職員情報, Iデータ_レポート.GetString職員情報
        Get
            Return 報告者
        End Get
    End Property

    Public ReadOnly Property GetString記録日時() As String Implements Iデータ_ケア記録.GetString記録日時, Iデータ_レポート.GetString記録日時
        Get
            '対象年月日からセットすること 2015/11/08
            Return fc.d日付関係.和暦YMD(対象年月日) & fc.d日付関係.曜日_カッコつき1文字(対象年月日)
        End Get
    End Property

    Public ReadOnly Property GetString内容() As String Implements Iデータ_ケア記録.GetString内容
        Get
            Dim ret As String = ""
            ret &= "個別機能訓練加算の算定："
            Dim Is加算 As String = ""
            ' Values of two or more characters lose every occurrence of their first two
            ' characters, not only the leading pair. For example, "XYZ" gives "Z". Shorter values
            ' are shown unchanged.
            If Me.機能訓練加算を算定.Length > 1 Then Is加算 = Me.機能訓練加算を算定.Substring(0, 2)
            ret &= If(Is加算 = "", Me.機能訓練加算を算定, Me.機能訓練加算を算定.Replace(Is加算, ""))
            ret &= Environment.NewLine
            For Each dat記録詳細 In Me._p詳細02データ_リスト
                ret &= dat記録詳細.GetString詳細
            Next

            ' Trailing line breaks are removed pair by pair until the text ends in something else.
            ' The two-character Substring matches Environment.NewLine only where it is two
            ' characters long.
            For R As Integer = 0 To ret.Length - 1
                Dim c2文字 As String = ""
                If ret.Length > 1 Then
                    c2文字 = ret.Substring(ret.Length - 2, Environment.NewLine.Length)
                    If c2文字 = Environment.NewLine Then
                        ret = ret.Substring(0, ret.Length - Environment.NewLine.Length)
                    Else
                        Exit For
                    End If
                End If
            Next

            Return fc.s文字関係.DecodeChar(ret)
        End Get
    End Property
    ''' <summary>
    ''' Same text as GetString内容, except that each detail string first goes through
    ''' m印刷処理.SenteceToString with 29.
    ''' </summary>
    Private ReadOnly Property GetString内容_レポート用() As String Implements Iデータ_レポート.GetString内容
        Get
            Dim ret As String = ""
            ret &= "個別機能訓練加算の算定："
            Dim Is加算 As String = ""
            If Me.機能訓練加算を算定.Length > 1 Then Is加算 = Me.機能訓練加算を算定.Substring(0, 2)
            ret &= If(Is加算 = "", Me.機能訓練加算を算定, Me.機能訓練加算を算定.Replace(Is加算, ""))
            ret &= Environment.NewLine
            For Each dat記録詳細 In Me._p詳細02データ_リスト
                ret &= m印刷処理.SenteceToString(dat記録詳細.GetString詳細, 29)
            Next

            For R As Integer = 0 To ret.Length - 1
                Dim c2文字 As String = ""
                If ret.Length > 1 Then
                    c2文字 = ret.Substring(ret.Length - 2, Environment.NewLine.Length)
                    If c2文字 = Environment.NewLine Then
                        ret = ret.Substring(0, ret.Length - Environment.NewLine.Length)
                    Else
                        Exit For
                    End If
                End If
            Next

            Return fc.s文字関係.DecodeChar(ret)

        End Get
    End Property

    Public ReadOnly Property GetString分類() As String Implements Iデータ_ケア記録.GetString分類, Iデータ_レポート.GetString分類
        Get
            Return "機能訓練記録"
        End Get
    End Property

    Public Sub Showデータtoケア記録行Ctl(Ctl As ケア記録行表示Ctl, m検索_職種 As String) Implements Iデータ_ケア記録.Showデータtoケア記録行Ctl
        Ctl.ShowDataToScreen(Me, m検索_職種)
    End Sub

    Function CreateDlgケア記録(IsNew As Boolean, 設定画面ID As String) As Form Implements Iデータ_ケア記録.CreateDlgケア記録, Iデータ_レポート.CreateDlgケア記録

        Return Nothing
    End Function

    ''' <summary>
    ''' IIf evaluates both branches, so the staff lookup runs even when a job type is passed in. The
    ''' result is then converted from Object to String.
    ''' </summary>
    Public ReadOnly Property GetString職種(arg検索中の職種 As String) As String Implements Iデータ_ケア記録.GetString職種
        Get
            Return IIf("" = arg検索中の職種, mCashManager.Get職員情報(Me.GetString職員情報).職種(), arg検索中の職種)
        End Get
    End Property

    Public ReadOnly Property Getサービス種類() As String Implements Iデータ_ケア記録.Getサービス種類, Iデータ_レポート.Getサービス種類
        Get

            ' A stored service type always wins. Only an empty value falls back to the office
            ' lists held in mCashManager.
            If Me.サービス種類 <> "" Then
                Return サービス種類
            End If

            Dim is通所介護 As Boolean = "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(15) OrElse "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(65)
            Dim is小規模多機能 As Boolean = "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(72) OrElse "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(74)

            If is通所介護 AndAlso Not is小規模多機能 Then Return "15"
            If Not is通所介護 AndAlso is小規模多機能 Then Return "72"
            ' Both kinds present and neither present each return "15,72".
            If is通所介護 AndAlso is小規模多機能 Then Return "15,72" '内訳
            'nullはない。
            Return "15,72"
        End Get
    End Property

    Public ReadOnly Property GetIntソート用番号() As Integer Implements Iデータ_ケア記録.GetIntソート用番号
        Get
            Return 2
        End Get
    End Property

    Public ReadOnly Property GetString分類番号() As Integer Implements Iデータ_ケア記録.GetString分類番号
        Get
            Return 7
        End Get
    End Property

    Public ReadOnly Property GetString職員名() As String Implements Iデータ_ケア記録.GetString職員名
        Get
            Return Me.GetString記録者
        End Get
    End Property

    Public ReadOnly Property GetString分類補助情報() As String Implements Iデータ_ケア記録.GetString分類補助情報
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property GetString利用者キー() As String Implements Iデータ_ケア記録.GetString利用者キー, Iデータ_レポート.GetString利用者キー
        Get
            Return Me.FK_利用者
        End Get
    End Property

    Public ReadOnly Property GetStringソート用利用者氏名カナ() As String Implements Iデータ_ケア記録.GetStringソート用利用者氏名カナ
        Get
            Return cCashComparer(Of Object).f_Adjustソート用_姓名(mCashManager.Get利用者情報(Me.GetString利用者キー).simeiKana)
        End Get
    End Property

    Public ReadOnly Property Getサービス種類名称() As String Implements Iデータ_ケア記録.Getサービス種類名称, Iデータ_レポート.Getサービス種類名称
        Get
            ' The comma list from Getサービス種類 becomes one short name per line. For example, "15,72"
            ' gives two lines.
            If Me.Getサービス種類 Is Nothing OrElse Me.Getサービス種類.Length = 0 Then
                Return String.Empty
            End If
            Dim ret As String = ""
            For Each ss In Split(Me.Getサービス種類, ",")
                If "" <> ret Then
                    ret &= Environment.NewLine
                End If
                Dim s種類 = ss
                ' Codes that Is小規模系短期利用スケジュール accepts are replaced by 10 before the name lookup.
                If c請求_基本.Is小規模系短期利用スケジュール(fc.ToInt(s種類)) Then
                    s種類 = CStr(10)
                End If

                ret &= KaigoSeriveTypeInfos.getサービス種類情報(en.StringToenum(Of en.サービス種類)(s種類)).短縮名称
            Next
            Return ret
        End Get
    End Property

    Public ReadOnly Property GetStringソート用利用者名() As String Implements Iデータ_レポート.GetStringソート用利用者名
        Get
            Return cCashComparer(Of Object).f_Adjustソート用_姓名(mCashManager.Get利用者情報(Me.GetString利用者キー).simeiKana)
        End Get
    End Property

    Public ReadOnly Property GetString利用者名() As String Implements Iデータ_レポート.GetString利用者名
        Get
            Return 利用者_氏名
        End Get
    End Property


#End Region

#Region "レポートで使用する場合は下記を追加する"
    Public ReadOnly Property GetImage掲載() As Image Implements Iデータ_レポート.GetImage掲載
        Get
            ' The posting image is chosen from 期間_選択項目 with the flag True.
            Return cレポート一覧.Get掲載イメージ(Me.期間_選択項目, True)
        End Get
    End Property
    Public ReadOnly Property GetImage内容() As Image Implements Iデータ_レポート.GetImage内容
        Get
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property GetDateソート用掲載期限日() As Date Implements Iデータ_レポート.GetDateソート用掲載期限日
        Get
            Return Me.掲載期限日
        End Get
    End Property
    ''' <summary>
    ''' Returns the same stored value that GetImage掲載 uses to choose its image.
    ''' </summary>
    Public ReadOnly Property GetInteger掲載期間() As Integer Implements Iデータ_レポート.GetInteger掲載期間
        Get
            Return Me.期間_選択項目
        End Get
    End Property

#End Region




End Class
