' Holds one user's billing data for one month (FK_利用者 and 対象年月), with all public fields mapped by
' reflection to a single database row. LoadData_Ado fills the fields and keeps a cloned snapshot,
' and SaveData_Ado diffs against that snapshot through Getフィールド更新情報, appends a log entry and
' writes only when something changed or a forced save is requested. Set月単位情報_再設定 walks a month's
' daily schedule entries in order. It first keeps month-level add-ons on a single day, then
' recomputes the month flags and marks each counted visit day's 訪問看護管理療養費. Reset前月からの複写による初期化する項目
' adjusts a record copied from the previous month, and make最新の指示期間_スケジュール画面表示用 picks which
' instruction period to display.
Option Explicit On


Imports FCLib.fc.d日付関係
Imports FCLib
Imports FCLib.mAdo
Imports FCLib.en
Public Class c医療_請求_月単位情報

    ''' <summary>
    ''' Gives a one-line summary of the user key, cached name and the four amount fields.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return String.Format("{0}:{1} 請求金額:{2} 保険給付額:{3} 公費請求額:{4} 利用者負担額:{5}", _
                             FK_利用者, 氏名, 請求金額, 保険給付額, 公費請求額, 利用者負担額)
    End Function

    ''' <summary>
    ''' Clone clears this after copying, so a snapshot or copy never carries the source's value.
    ''' </summary>
    Public ログ更新情報 As String

    Public 更新キー As String
    Public FK_メイン As String         '(KEY)

    Public FK_利用者 As String          '(KEY)
    Public 氏名 As String          '確定処理用なので、別途、更新。
    Public 対象年月 As Integer    'KEY 年月をINtで　ex 201301

    Public 状態 As String           '確定　



    Public 請求外フラグ As String
    Public 職務上の理由 As String

    ''' <summary>
    ''' Returns the results table for 実績 and the plan table for any other value; IIf yields Object,
    ''' which is converted to String on return.
    ''' </summary>
    Public Shared ReadOnly Property _TBL名(ByVal 予定または実績 As en.プランまたは実績) As String
        Get
            Return IIf(予定または実績 = en.プランまたは実績.実績, "T_実績管理_医療_月単位情報", "T_予定管理_医療_月単位情報")
        End Get
    End Property

    ''' <summary>
    ''' Reads the name from the cached user record and appends the month as formatted by 和暦YM from
    ''' the first day of 対象年月, or "(不明)" when 対象年月 is 0.
    ''' </summary>
    Public ReadOnly Property _aDebug() As String
        Get
            Dim c As cCashRiyosya
            c = mCashManager.Get利用者情報(FK_利用者)
            Return c.simei & " 年月：" & IIf(0 = 対象年月, "(不明)", fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(対象年月), False)) & " "
        End Get
    End Property

    ''' <summary>
    ''' Cache for the reflection scan; the empty array means not yet filled.
    ''' </summary>
    Private Shared mPublicFieldList() As Reflection.FieldInfo = {}
    Public Shared ReadOnly Property MyPublicFieldList() As Reflection.FieldInfo()
        Get

            ' UBound of an empty array is -1, so GetFields runs only on first access and later
            ' calls share the same array.
            If UBound(mPublicFieldList) < 0 Then '初期化時のみ
                ' GetFields with no flags returns the public fields only, so properties, their
                ' backing fields and the private m... fields are never loaded, saved, cloned or
                ' diffed.
                mPublicFieldList = (New c医療_請求_月単位情報).GetType.GetFields()
            End If

            Return mPublicFieldList
        End Get
    End Property
    ''' <summary>
    ''' Copies every public field from iOrgデータ by reflection; the fields are strings or value types,
    ''' so the copy does not share mutable state, and the property-backed flags keep this instance's
    ''' own values.
    ''' </summary>
    Public Sub Clone(ByVal iOrgデータ As c医療_請求_月単位情報)
        Dim oField As Reflection.FieldInfo


        For Each oField In MyPublicFieldList
            oField.SetValue(Me, oField.GetValue(iOrgデータ))
        Next
        ログ更新情報 = ""
    End Sub

    Public Property Is既存スケジュール As Boolean
    Public Property Is新規スケジュール As Boolean

    Public Property Is療養費明細Update() As Boolean

    ''' <summary>
    ''' These flags are properties rather than public fields, so they are not persisted;
    ''' Set月単位情報_再設定 resets and recomputes them from the schedule list.
    ''' </summary>
    Private mflg特別管理加算 As Boolean = False
    Public Property _flg特別管理加算 As Boolean
        Get
            Return mflg特別管理加算
        End Get
        Set(value As Boolean)
            mflg特別管理加算 = value
        End Set
    End Property


    Private mIs特別管理加算特例算定済 As Boolean
    Public Property _Is特別管理加算特例算定済 As Boolean
        Get
            Return mIs特別管理加算特例算定済
        End Get
        Set(value As Boolean)
            mIs特別管理加算特例算定済 = value
        End Set
    End Property

    Private mIs24時間算定済 As Boolean
    Public Property _Is24時間体制算定済 As Boolean
        Get
            Return mIs24時間算定済
        End Get
        Set(value As Boolean)
            mIs24時間算定済 = value
        End Set
    End Property
    Private mIsターミナル算定済 As Boolean
    Public Property _Isターミナル算定済 As Boolean
        Get
            Return mIsターミナル算定済
        End Get
        Set(value As Boolean)
            mIsターミナル算定済 = value
        End Set
    End Property
    Private mIs退院時共同算定済 As Boolean
    Public Property _Is退院時共同算定済 As Boolean
        Get
            Return mIs退院時共同算定済
        End Get
        Set(value As Boolean)
            mIs退院時共同算定済 = value
        End Set
    End Property

    Public 特記_01公 As Boolean
    Public 特記_02長 As Boolean
    Public 特記_04後保 As Boolean
    Public 特記_10第三 As Boolean
    Public 特記_16長２ As Boolean
    Public 特記_17上位 As Boolean
    Public 特記_18一般 As Boolean
    Public 特記_19低所 As Boolean
    Public 特記_20二割 As Boolean
    Public 特記_21高半 As Boolean
    Public 特記_26区ア As Boolean
    Public 特記_27区イ As Boolean
    Public 特記_28区ウ As Boolean
    Public 特記_29区エ As Boolean
    Public 特記_30区オ As Boolean
    Public 特記_その他 As String

    Public 心身の状態 As String
    Public 主たる傷病名１ As String
    Public 主たる傷病名２ As String
    Public 主たる傷病名３ As String
    Public 主たる傷病名_別途 As String

    '2014年4月以降、「0002_疾病等の有無_有_改定注意」の変換必要。注意すること。

    Public 基準告示第２の１に規定する疾病等の有無 As String
    '1.別表7		
    Public 人工呼吸器使用の状態_１ As Boolean    '	別表7 《ALS パーキンソン》
    Public 気管カニューレ使用の状態_２ As Boolean    '	別表7

    Public 真皮を超える褥瘡の状態_３ As Boolean
    Public 超重症児_４ As Boolean
    Public 準超重症児_５ As Boolean


    Public 該当する疾病等 As String                            '別表
    ''' <summary>
    ''' The normal and psychiatric period groups feed _Isデータ入力あり, the display picker and the
    ''' month-copy reset; an unset date is whatever isNullDate reports as null.
    ''' </summary>
    Public 指示期間_開始 As DateTime
    Public 指示期間_終了 As DateTime


    Public 指示期間２_開始 As DateTime
    Public 指示期間２_終了 As DateTime
    Public 特別指示１_開始 As DateTime
    Public 特別指示１_終了 As DateTime
    Public 特別指示２_開始 As DateTime
    Public 特別指示２_終了 As DateTime
    Public 特別指示３_開始 As DateTime
    Public 特別指示３_終了 As DateTime

    Public 精神指示期間_開始 As DateTime
    Public 精神指示期間_終了 As DateTime


    Public 精神指示期間２_開始 As DateTime
    Public 精神指示期間２_終了 As DateTime
    Public 精神特別指示１_開始 As DateTime
    Public 精神特別指示１_終了 As DateTime
    Public 精神特別指示２_開始 As DateTime
    Public 精神特別指示２_終了 As DateTime
    Public 精神特別指示３_開始 As DateTime
    Public 精神特別指示３_終了 As DateTime


    Public 訪問開始年月日 As DateTime                   '訪問の期間
    Public 訪問終了年月日 As DateTime
    Public 訪問終了時刻 As DateTime
    Public 訪問終了の状況 As String
    Public 訪問終了の状況_その他 As String

    Public 死亡の状況_年月日 As DateTime
    Public 死亡の状況_時刻 As DateTime
    Public 死亡の状況_場所 As String
    Public 死亡の状況_場所_その他 As String


    Public 主治医の属する医療機関の名称 As String
    Public 主治医の氏名 As String

    Public 特別地域訪問看護加算 As String
    Public 特別地域訪問看護加算_時間 As String   '"" 4:50 とか。
    Public 体制加算_２４時間 As String
    Public 重症者管理加算 As String

    Public 在宅患者連携指導加算 As Boolean

    Public 訪問看護情報提供療養費 As Boolean
    Public 訪問看護ターミナルケア療養費 As Boolean

    Public 主治医への直近報告年月日 As DateTime

    Public 提供した情報の概要 As String
    Public 提供した情報の概要_学校 As String
    Public 提供した情報の概要_医療機関 As String

    Public 情報提供先の市区町村の名称 As String
    Public 情報提供先の学校の名称 As String
    Public 情報提供先の医療機関の名称 As String


    Public 特記事項 As String
    Public 特記事項１_他１ As Boolean
    Public 特記事項１_他１_所在地及び名称 As String

    Public 特記事項２_他２ As Boolean
    Public 特記事項２_他２_所在地及び名称 As String
    Public 特記事項３_従 As Boolean
    Public 特記事項４_特地 As Boolean
    Public 特記事項４_特地_利用者の住所及び片道時間 As String
    Public 特記事項５_介 As Boolean
    Public 特記事項６_支援 As Boolean
    Public 特記事項７_同一日 As Boolean
    Public 特記事項８_同一緊急 As Boolean
    Public 特記事項８_同一緊急_所在地及び名称 As String
    Public 特記事項８_同一緊急_直近の訪問日 As DateTime
    Public 特記事項１０_GAF As Boolean
    Public 特記事項１０_GAF判定値 As String
    Public 特記事項１０_GAF判定日 As DateTime

    Public 請求金額 As Integer
    Public 保険給付額 As Integer
    Public 公費請求額 As Integer
    Public 利用者負担額 As Integer
    ''' <summary>
    ''' When a record is copied into a new month, Integer.MinValue in these two is replaced by 0.
    ''' </summary>
    Public 負担金額_一部負担金 As Integer
    Public 負担金額_公費分 As Integer

    Public 備考 As String

    ''' <summary>
    ''' Rolling log whose entries are separated by ChrW(27); ログ設定 trims it to its last 200
    ''' characters.
    ''' </summary>
    Public 処理ログ As String
    Public 情報提供療養費2_入園入学 As String
    Public 情報提供療養費2_転園転学 As String
    Public 情報提供療養費2_転園転学回数 As Integer

    Public 情報提供療養費2_前回算定年月日 As DateTime

    ''' <summary>
    ''' A public field, so unlike the flags above it is persisted; when True, Set月単位情報_再設定 gives the
    ''' first counted day "2" instead of "1".
    ''' </summary>
    Public 訪問看護管理療養費をすべて２回以上で算定 As Boolean = False
    Public Property is訪問看護管理療養費をすべて２回以上で算定 As Boolean
        Get
            Return 訪問看護管理療養費をすべて２回以上で算定
        End Get
        Set(value As Boolean)
            訪問看護管理療養費をすべて２回以上で算定 = value
        End Set
    End Property

    ''' <summary>
    ''' Filled from the office settings when a record is copied into a month from 201404 on.
    ''' </summary>
    Public 機能強化型訪問看護管理療養費_区分 As String

    ''' <summary>
    ''' Used inside the class for the load snapshot and the reflection scan, where no cache lookup
    ''' or key is needed.
    ''' </summary>
    Private Sub New()

    End Sub
    ''' <summary>
    ''' Sets the key pair and takes 氏名 from mCashManager's cached record for that user.
    ''' </summary>
    Public Sub New(ByVal iFK_利用者 As String, ByVal i対象年月_Int As Integer)
        Dim c As cCashRiyosya

        FK_利用者 = iFK_利用者
        対象年月 = i対象年月_Int
        c = mCashManager.Get利用者情報(FK_利用者)
        氏名 = c.simei
    End Sub

    ''' <summary>
    ''' Snapshot made right after loading; Nothing means the record was never loaded, which
    ''' Getフィールド更新情報 reports as a new record.
    ''' </summary>
    Private Property _Load直後のデータ As c医療_請求_月単位情報

    ''' <summary>
    ''' Fills the public fields from adoObj's current row, marks the record as existing, then clones
    ''' itself into the snapshot so later saves can diff against what was read; it returns True on
    ''' every path.
    ''' </summary>
    Public Function LoadData_Ado(ByVal adoObj As FCLib.cAdo) As Boolean

        'T_医療_請求_月単位情報
        adoObj.Load_1レコード(Me, MyPublicFieldList)

        Me.Is既存スケジュール = True
        Me.Is新規スケジュール = False

        Me._Load直後のデータ = New c医療_請求_月単位情報
        _Load直後のデータ.Clone(Me)
        Return True
    End Function

    ''' <summary>
    ''' Compares each public field's ToString text between this instance and the snapshot, treating
    ''' Nothing as "". It returns ["【新規作成】"] when there is no snapshot, "name＝old→new" entries when
    ''' fields differ, and Nothing (not an empty list) when everything matches. Example: 請求金額 loaded
    ''' as 1000 and now 1200 gives "請求金額＝1000→1200".
    ''' </summary>
    Public Function Getフィールド更新情報() As List(Of String)
        Dim l変更点 As List(Of String)
        Dim otmp As System.Reflection.FieldInfo
        Dim aVal1 As String
        Dim aVal2 As String

        If Me._Load直後のデータ Is Nothing Then
            Return New List(Of String)({"【新規作成】"})
        End If

        l変更点 = New List(Of String)
        For Each otmp In MyPublicFieldList
            aVal1 = ""
            aVal2 = ""
            ' A field holding Nothing, such as an unset string, compares equal to one holding "".
            If otmp.GetValue(Me) IsNot Nothing Then
                aVal1 = otmp.GetValue(Me).ToString
            End If
            If otmp.GetValue(Me._Load直後のデータ) IsNot Nothing Then
                aVal2 = otmp.GetValue(Me._Load直後のデータ).ToString
            End If
            If aVal1 <> aVal2 Then
                l変更点.Add(otmp.Name & "＝" & aVal2 & "→" & aVal1)
            End If
        Next

        If 0 < l変更点.Count Then Return l変更点
        Return Nothing

    End Function
    ''' <summary>
    ''' False only when both first normal periods and both first psychiatric periods are unset and
    ''' 主治医の氏名 is empty; in VB a Nothing string also compares equal to "", so an unset name counts
    ''' as empty.
    ''' </summary>
    Public ReadOnly Property _Isデータ入力あり() As Boolean
        Get
            If isNullDate(指示期間_開始) AndAlso isNullDate(特別指示１_開始) AndAlso isNullDate(精神指示期間_開始) AndAlso isNullDate(精神特別指示１_開始) AndAlso 主治医の氏名 = "" Then
                Return False
            End If

            Return True
        End Get
    End Property


    ''' <summary>
    ''' Writes only when the diff has entries or is強制更新あり is set; a forced save with no changes logs
    ''' "強制保存", and a never-loaded record always writes as new. The snapshot is not refreshed here,
    ''' so a later save diffs against the load-time values again. It returns True on every path.
    ''' </summary>
    Public Function SaveData_Ado(ByVal adoObj As cAdo, ByVal is強制更新あり As Boolean) As Boolean
        Dim c As cCashRiyosya
        Dim tmpログ変更リスト As List(Of String)


        ' The name is refreshed from the cache before diffing, so a changed cached name on its own
        ' produces a diff entry and a save.
        c = mCashManager.Get利用者情報(FK_利用者)
        氏名 = c.simei

        tmpログ変更リスト = Me.Getフィールド更新情報()
        If tmpログ変更リスト Is Nothing Then
            If is強制更新あり Then
                tmpログ変更リスト = New List(Of String)
                tmpログ変更リスト.Add("強制保存")
            End If
        End If

        ' ログ設定 runs before Save_1レコード so the appended 処理ログ is among the saved fields.
        If tmpログ変更リスト IsNot Nothing Then
            ログ設定(tmpログ変更リスト)
            adoObj.Save_1レコード(Me, MyPublicFieldList)
        End If

        Return True
    End Function

    ''' <summary>
    ''' No key is passed to adoObj, so the affected row is whichever one adoObj is on; the reason is
    ''' logged and written to that row's 処理ログ before Delete and Update. It returns True on every
    ''' path.
    ''' </summary>
    Public Function DeleteData_Ado(ByVal adoObj As FCLib.cAdo, ByVal 削除要因 As String) As Boolean

        ログ設定(削除要因)

        adoObj.SetString("処理ログ", 処理ログ)
        adoObj.Delete()
        adoObj.Update()

        Return True
    End Function

    ''' <summary>
    ''' Joins the entries with "/" into one log entry, so {"a","b"} becomes "a/b"; Nothing or an
    ''' empty list adds nothing.
    ''' </summary>
    Public Sub ログ設定(ByVal iログ_リスト As List(Of String))
        Dim ctmpStr As String
        Dim otmp As String
        If iログ_リスト Is Nothing OrElse 0 = iログ_リスト.Count Then Exit Sub

        ctmpStr = ""
        For Each otmp In iログ_リスト
            If "" <> ctmpStr Then ctmpStr &= "/"
            ctmpStr &= otmp
        Next
        ログ設定(ctmpStr)

    End Sub
    ''' <summary>
    ''' Prefixes the entry with the current date and time, the login user and the computer name,
    ''' then appends it after a ChrW(27) separator. Only the rightmost 200 characters are kept, so
    ''' the oldest text is cut first. An empty log still gets a leading separator.
    ''' </summary>
    Public Sub ログ設定(ByVal iログデータ As String)
        Dim ctmpStr As String

        ctmpStr = fc.d日付関係.西暦YMD(fc.d日付関係.当日(False)) & " " & fc.d日付関係.時間HMS(fc.d日付関係.当日(False))
        ctmpStr &= "." & PropRes.LoginUser & "." & fc.nネットワーク関係.コンピュータ名 & ">"

        ctmpStr &= iログデータ


        Me.処理ログ = Right(処理ログ & ChrW(27) & ctmpStr, 200)
    End Sub


    ''' <summary>
    ''' Recomputes the month flags and each entry's 訪問看護管理療養費. Nothing leaves everything untouched.
    ''' A new day is counted each time an entry's date differs from the previous entry's, so the
    ''' list must be in date order for each day to count once; the month length comes from the first
    ''' entry.
    ''' </summary>
    Public Sub Set月単位情報_再設定(
                                 ByVal i月間DBリスト As List(Of c医療_月間DB_データ), ByVal i予定または実績 As en.プランまたは実績,
                                 Optional ByVal iDialogData As List(Of c月間DB_データ) = Nothing,
                                 Optional ByVal iTeikyoData As c月間DB_データ = Nothing,
                                 Optional ByVal iPreDialogData As List(Of c月間DB_データ) = Nothing)

        If i月間DBリスト Is Nothing Then Exit Sub

        Dim iCnt As Integer = 0

        ' Unlike the non-empty path, this also clears is訪問看護管理療養費をすべて２回以上で算定 and the 機能強化型 区分.
        If i月間DBリスト.Count < 1 Then
            Me.mflg特別管理加算 = False
            Me._Is特別管理加算特例算定済 = False
            Me._Is24時間体制算定済 = False
            Me._Is退院時共同算定済 = False
            Me._Isターミナル算定済 = False
            Me.is訪問看護管理療養費をすべて２回以上で算定 = False
            機能強化型訪問看護管理療養費_区分 = ""
            Exit Sub
        End If

        '月単位の加算の値を月初日のスケジュールだけに。

        Me.set月単位加算の値を月初日のスケジュールだけに(i月間DBリスト, iDialogData, iTeikyoData)

        Dim i最終日 As Integer = False
        Dim iDate最終日 As DateTime = Nothing

        Dim i週末 As DateTime
        Dim i前月最終週データ As New List(Of c医療_月間DB_データ)
        i週末 = Nothing


        Dim bool処理対象 As Boolean
        bool処理対象 = True

        ' Number of days in the first entry's month; day counts from 2 up to this value get "2".
        i最終日 = fc.d日付関係.当月の日数(i月間DBリスト.Item(0).サービス開始日時)

        Me.mflg特別管理加算 = False
        Me._Is特別管理加算特例算定済 = False
        Me._Is24時間体制算定済 = False
        Me._Is退院時共同算定済 = False
        Me._Isターミナル算定済 = False

        Dim 精神訪問数 As Integer = 0
        Dim d精神訪問日 As DateTime = Nothing
        For Each d In i月間DBリスト
            With d
                ' Decides whether this entry takes part in the day count: fees Ⅰ and Ⅱ only when
                ' 資格者区分 is "正", "理" or "准", psychiatric Ⅰ to Ⅲ and 管理療養費 always, and any other
                ' kind never; the GoTo sends a disqualified Ⅰ/Ⅱ entry to the Case Else label.
                Select Case d._療養費区分
                    Case c医療_月間DB_データ.en療養費区分.療養費Ⅰ, c医療_月間DB_データ.en療養費区分.療養費Ⅱ
                        If d.資格者区分 = "正" OrElse d.資格者区分 = "理" OrElse d.資格者区分 = "准" Then
                            bool処理対象 = True
                        Else
                            GoTo L_処理しないパターン
                        End If


                    Case c医療_月間DB_データ.en療養費区分.精神療養費Ⅰ, c医療_月間DB_データ.en療養費区分.精神療養費Ⅱ, c医療_月間DB_データ.en療養費区分.精神療養費Ⅲ
                        bool処理対象 = True
                    Case c医療_月間DB_データ.en療養費区分.管理療養費
                        bool処理対象 = True
                    Case Else
L_処理しないパターン:
                        bool処理対象 = False
                End Select

                ' Psychiatric fee II counts at most three visit days per week. The count restarts
                ' when a new week start is reached. If that week began in the previous month, it is
                ' seeded from that month's last-week psychiatric II visit days. Example: two such
                ' days there leave only one countable day in this month's part of the week.
                If d._療養費区分 = c医療_月間DB_データ.en療養費区分.精神療養費Ⅱ Then
                    ' i週末 holds the week start from 週初日; the first psychiatric II entry (while it
                    ' is still MinValue) or a change of week resets the count.
                    If DateTime.MinValue = i週末 OrElse i週末 <> fc.d日付関係.週初日(d.サービス開始日時) Then
                        i週末 = fc.d日付関係.週初日(d.サービス開始日時)
                        精神訪問数 = 0
                        If fc.d日付関係.西暦YM_Int(i週末) <> fc.d日付関係.西暦YM_Int(d.サービス開始日時) Then
                            i前月最終週データ = d.f_Get医療_前月最終週データ(d, i予定または実績)
                            Dim l前月訪問日 As New List(Of Date)
                            For Each ot In i前月最終週データ
                                ' Only distinct dates count, so several previous-month entries on
                                ' one day add one.
                                If c医療_月間DB_データ.en療養費区分.精神療養費Ⅱ = ot._療養費区分 AndAlso Not l前月訪問日.Contains(ot.サービス開始日時.Date) Then
                                    l前月訪問日.Add(ot.サービス開始日時.Date)
                                    精神訪問数 += 1
                                End If
                            Next
                        End If
                    End If

                    ' The count rises once per new date; when three dates are already counted in
                    ' the week, the entry that starts a new date is marked not to count.
                    If d精神訪問日 <> d.サービス開始日時.Date Then
                        d精神訪問日 = d.サービス開始日時.Date
                        If 3 > 精神訪問数 Then
                            精神訪問数 += 1
                        Else
                            bool処理対象 = False
                        End If
                    End If

                End If


                ' These month flags are checked on every entry, whether or not it counts: 特別管理加算
                ' flag when _特別管理加算_区分 is non-zero or fc.ToInt of 特別管理加算 exceeds 1; 特例 and 24時間
                ' when above 1; terminal when the fee kind is ターミナルケア療養費; 退院時共同 when above 0.
                If 0 <> d._特別管理加算_区分 OrElse 1 < fc.ToInt(d.特別管理加算, False) Then
                    Me.mflg特別管理加算 = True
                End If
                If 1 < fc.ToInt(.特別管理加算特例) Then
                    Me._Is特別管理加算特例算定済 = True
                End If
                If 1 < fc.ToInt(.体制加算_２４時間) Then
                    Me._Is24時間体制算定済 = True
                End If
                If d._療養費区分 = c医療_月間DB_データ.en療養費区分.ターミナルケア療養費 Then
                    Me._Isターミナル算定済 = True
                End If
                If 0 < fc.ToInt(.退院時共同指導加算) Then
                    Me._Is退院時共同算定済 = True
                End If


                ' Every entry is cleared first, so only the first entry of each counted date can
                ' end up with a value.
                d.訪問看護管理療養費 = ""
                If iDate最終日.Date <> .サービス開始日時.Date Then
                    iDate最終日 = .サービス開始日時
                    ' iCnt counts dates whether or not the entry qualifies; only a qualifying
                    ' first entry of a date receives a value.
                    iCnt += 1
                    If bool処理対象 = True Then

                        ' Day 1 gets "1", or "2" when the all-second flag is set, and days 2 up to
                        ' the month length get "2"; visits on the 2nd, 9th and 16th give "1", "2",
                        ' "2".
                        Select Case iCnt
                            Case 1
                                If Me.is訪問看護管理療養費をすべて２回以上で算定 Then
                                    d.訪問看護管理療養費 = "2"
                                Else
                                    d.訪問看護管理療養費 = "1"

                                End If
                            Case 2 To i最終日
                                d.訪問看護管理療養費 = "2"

                            Case Else

                        End Select
                    End If
                End If
            End With
        Next

    End Sub
    ''' <summary>
    ''' Keeps month-level add-ons on a single day. It scans the dialog entries plus iTeikyoData for
    ''' set add-ons, records the date on which the first of them appears, then clears those add-ons
    ''' on every list entry dated otherwise. The conference add-on keeps up to two dates. Nothing is
    ''' done when both dialog inputs are Nothing.
    ''' </summary>
    Private Sub set月単位加算の値を月初日のスケジュールだけに(ByRef i月間DBリスト As List(Of c医療_月間DB_データ),
                                                         ByVal iDialogData As List(Of c月間DB_データ),
                                                         ByVal iTeikyoData As c月間DB_データ)
        Dim is体制加算算定済み As Boolean
        Dim isサービス提供時報告加算算定済み As Boolean
        Dim is特別管理加算特例算定済み As Boolean
        Dim is特別管理加算算定済み As Boolean
        Dim is退院時共同指導加算算定済み As Boolean

        Dim is在宅患者連携指導加算算定済み As Boolean
        Dim is在宅患者緊急時カンファレンス加算算定済み As Boolean

        Dim is精神科重症患者早期集中支援管理連携加算算定済み As Boolean

        ' One shared date serves every add-on except the conference: if 24時間 appears on the 3rd
        ' and 特別管理加算 on the 7th, both are kept only on entries dated the 3rd.
        Dim 体制加算_算定済みDate As Integer

        Dim 在宅緊急開始_算定済みDate As Integer
        Dim 在宅緊急終了_算定済みDate As Integer


        If (iDialogData Is Nothing AndAlso iTeikyoData Is Nothing) Then Exit Sub

        If iDialogData Is Nothing Then iDialogData = New List(Of c月間DB_データ)
        ' iTeikyoData is added to the caller's own iDialogData list, so that list grows by one.
        If iTeikyoData IsNot Nothing Then iDialogData.Add(iTeikyoData)

        is体制加算算定済み = False
        is特別管理加算特例算定済み = False
        is特別管理加算算定済み = False
        is退院時共同指導加算算定済み = False

        isサービス提供時報告加算算定済み = False


        is在宅患者連携指導加算算定済み = False
        is在宅患者緊急時カンファレンス加算算定済み = False
        is精神科重症患者早期集中支援管理連携加算算定済み = False


        体制加算_算定済みDate = 0

        在宅緊急開始_算定済みDate = 0
        在宅緊急終了_算定済みDate = 0

        For Each ot In iDialogData
            With ot

                ' Dialog entries without a linked medical record are skipped.
                If ._医療_月間DB_データ IsNot Nothing Then
                    With ._医療_月間DB_データ
                        If 0 < fc.ToInt(.体制加算_２４時間) Then
                            is体制加算算定済み = True
                            If 0 = 体制加算_算定済みDate Then
                                体制加算_算定済みDate = fc.d日付関係.西暦D_Int(ot.サービス開始日時)
                            End If
                        End If

                        If 0 < fc.ToInt(.特別管理加算) Then
                            is特別管理加算算定済み = True
                            If 0 = 体制加算_算定済みDate Then
                                体制加算_算定済みDate = fc.d日付関係.西暦D_Int(ot.サービス開始日時)
                            End If
                        End If

                        If 0 < fc.ToInt(.特別管理加算特例) Then
                            is特別管理加算特例算定済み = True
                            If 0 = 体制加算_算定済みDate Then
                                体制加算_算定済みDate = fc.d日付関係.西暦D_Int(ot.サービス開始日時)
                            End If
                        End If
                        If 0 < fc.ToInt(.退院時共同指導加算) Then
                            is退院時共同指導加算算定済み = True
                            If 0 = 体制加算_算定済みDate Then
                                体制加算_算定済みDate = fc.d日付関係.西暦D_Int(ot.サービス開始日時)
                            End If
                        End If
                        If .特別管理指導加算 Then
                            isサービス提供時報告加算算定済み = True
                            If 0 = 体制加算_算定済みDate Then
                                体制加算_算定済みDate = fc.d日付関係.西暦D_Int(ot.サービス開始日時)
                            End If
                        End If

                        If .在宅患者連携指導加算 Then
                            is在宅患者連携指導加算算定済み = True
                            If 0 = 体制加算_算定済みDate Then
                                体制加算_算定済みDate = fc.d日付関係.西暦D_Int(ot.サービス開始日時)
                            End If
                        End If
                        ' The first and second dialog entries carrying the conference add-on give
                        ' its start and end dates; any further ones are ignored.
                        If .在宅患者緊急時カンファレンス加算 Then
                            is在宅患者緊急時カンファレンス加算算定済み = True
                            If 0 = 在宅緊急開始_算定済みDate Then
                                在宅緊急開始_算定済みDate = fc.d日付関係.西暦D_Int(ot.サービス開始日時)
                            ElseIf 0 = 在宅緊急終了_算定済みDate Then
                                在宅緊急終了_算定済みDate = fc.d日付関係.西暦D_Int(ot.サービス開始日時)
                            End If
                        End If

                        If fc.ToInt(.精神科重症患者早期集中支援管理連携加算) > 0 Then
                            is精神科重症患者早期集中支援管理連携加算算定済み = True
                            If 0 = 体制加算_算定済みDate Then
                                体制加算_算定済みDate = fc.d日付関係.西暦D_Int(ot.サービス開始日時)
                            End If
                        End If

                    End With
                End If

            End With

        Next

        ' When the dialog data gave only one conference date, the first list entry with the add-on
        ' on another date supplies the second kept date.
        If is在宅患者緊急時カンファレンス加算算定済み AndAlso 0 = 在宅緊急終了_算定済みDate Then
            For Each odb In i月間DBリスト
                If True = odb.在宅患者緊急時カンファレンス加算 AndAlso 在宅緊急開始_算定済みDate <> fc.d日付関係.西暦D_Int(odb.サービス開始日時) Then
                    在宅緊急終了_算定済みDate = fc.d日付関係.西暦D_Int(odb.サービス開始日時)
                    Exit For
                End If
            Next
        End If

        ' Entries on the shared date keep everything; others lose each add-on that was found in
        ' the dialog data, and add-ons not found there are left unchanged.
        For Each odb In i月間DBリスト
            With odb
                If 体制加算_算定済みDate = fc.d日付関係.西暦D_Int(odb.サービス開始日時) Then
                Else
                    If is体制加算算定済み Then
                        .体制加算_２４時間 = ""
                    End If
                    If is特別管理加算算定済み Then
                        .特別管理加算 = ""
                    End If
                    If is特別管理加算特例算定済み Then
                        .特別管理加算特例 = ""
                    End If
                    If is退院時共同指導加算算定済み Then
                        .退院時共同指導加算 = ""
                    End If
                    If isサービス提供時報告加算算定済み Then
                        .特別管理指導加算 = False
                    End If
                    If is在宅患者連携指導加算算定済み Then
                        .在宅患者連携指導加算 = False
                    End If
                    If is精神科重症患者早期集中支援管理連携加算算定済み Then
                        .精神科重症患者早期集中支援管理連携加算 = String.Empty
                    End If
                End If
                ' The conference add-on survives only on entries dated on its start or end date.
                If 在宅緊急開始_算定済みDate = fc.d日付関係.西暦D_Int(odb.サービス開始日時) OrElse 在宅緊急終了_算定済みDate = fc.d日付関係.西暦D_Int(odb.サービス開始日時) Then
                Else
                    If is在宅患者緊急時カンファレンス加算算定済み Then
                        .在宅患者緊急時カンファレンス加算 = False
                    End If

                End If

            End With

        Next

    End Sub

    ''' <summary>
    ''' Prepares a record copied from the previous month for i対象年月. It drops the third special
    ''' periods, hands the remaining periods to reset指示期間 together with the month's first day and
    ''' last moment, and rolls 主治医への直近報告年月日 forward. It also zeroes MinValue amounts, refreshes
    ''' office-derived items, clears per-month items and restarts 処理ログ with a single copy entry.
    ''' </summary>
    Public Sub Reset前月からの複写による初期化する項目(ByVal i対象年月 As Integer, ByVal i予定または実績 As en.プランまたは実績)
        Me.特別指示３_開始 = Nothing
        Me.特別指示３_終了 = Nothing
        Me.精神特別指示３_開始 = Nothing
        Me.精神特別指示３_終了 = Nothing

        Dim o_サービス事業所 As cCashJigyosyo


        Dim i替前月最終日 As Integer
        Dim i替前々月最終日 As Integer

        Dim oリセット As New c医療_指示期間Reset
        Dim dt月初 As DateTime = fc.d日付関係.西暦YM_Int2Date月初(i対象年月)
        Dim dt月末 As DateTime = fc.d日付関係.月末_最終時間(dt月初)

        Call oリセット.reset指示期間(dt月初, dt月末,
                                        Me.指示期間_開始, Me.指示期間_終了,
                                        Me.指示期間２_開始, Me.指示期間２_終了,
                                        Me.特別指示１_開始, Me.特別指示１_終了,
                                        Me.特別指示２_開始, Me.特別指示２_終了)
        Call oリセット.reset指示期間(dt月初, dt月末,
                                Me.精神指示期間_開始, Me.精神指示期間_終了,
                                Me.精神指示期間２_開始, Me.精神指示期間２_終了,
                                Me.精神特別指示１_開始, Me.精神特別指示１_終了,
                                Me.精神特別指示２_開始, Me.精神特別指示２_終了)

        ' Unset report dates stay unset. If the 日付D_Int value equals that of its own month end,
        ' the date moves to the target month's end. If it is no greater than the target month
        ' end's value, it becomes the same day in the target month; otherwise it moves to the
        ' target month's end.
        i替前々月最終日 = fc.d日付関係.日付D_Int(fc.d日付関係.西暦YM_Int2Date月末(i対象年月))
        i替前月最終日 = fc.d日付関係.日付D_Int(fc.d日付関係.月末(Me.主治医への直近報告年月日))

        If isNullDate(Me.主治医への直近報告年月日) Then
        ElseIf i替前月最終日 = fc.d日付関係.日付D_Int(Me.主治医への直近報告年月日) Then
            Me.主治医への直近報告年月日 = fc.d日付関係.西暦YM_Int2Date月末(i対象年月)
        ElseIf fc.d日付関係.日付D_Int(Me.主治医への直近報告年月日) <= i替前々月最終日 Then
            Me.主治医への直近報告年月日 = fc.d日付関係.西暦YM_Int2Date日指定(i対象年月, fc.d日付関係.日付D_Int(Me.主治医への直近報告年月日))
        Else
            Me.主治医への直近報告年月日 = fc.d日付関係.西暦YM_Int2Date月末(i対象年月)
        End If

        If Me.負担金額_一部負担金 = Integer.MinValue Then Me.負担金額_一部負担金 = 0
        If Me.負担金額_公費分 = Integer.MinValue Then Me.負担金額_公費分 = 0

        ' Office data comes from the cache for the visiting-nursing service type; the 特別地域 notes
        ' are cleared unless fc.ToInt of the office's 特別地域 setting exceeds 1.
        o_サービス事業所 = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(en.サービス種類.訪問看護))
        If fc.ToInt(o_サービス事業所.詳細_訪問看護_医療_特別地域, False) <= 1 Then
            Me.特記事項４_特地 = False
            Me.特記事項４_特地_利用者の住所及び片道時間 = ""
        End If

        ' Earlier months keep the copied 区分, while the all-second-rate flag is cleared for every
        ' month.
        If i対象年月 >= 201404 Then Me.機能強化型訪問看護管理療養費_区分 = o_サービス事業所.詳細_訪問看護_医療_機能強化型_区分
        Me.is訪問看護管理療養費をすべて２回以上で算定 = False

        ' The 疾病等の有無 text conversion runs only when copying into exactly 201404.
        If i対象年月 = 201404 Then
            Me.convert疾病等の有無_有To別表7()
        End If

        ' These per-month items are not carried over: the copy starts with them empty or zero.
        Me.特記事項８_同一緊急 = False
        Me.特記事項８_同一緊急_所在地及び名称 = ""
        Me.特記事項８_同一緊急_直近の訪問日 = Nothing

        Me.情報提供療養費2_前回算定年月日 = Nothing
        Me.情報提供療養費2_入園入学 = ""
        Me.情報提供療養費2_転園転学 = ""
        Me.情報提供療養費2_転園転学回数 = 0

        特記事項１０_GAF = False
        特記事項１０_GAF判定値 = ""
        特記事項１０_GAF判定日 = Nothing

        処理ログ = ""
        ログ設定("前月の" & IIf(i予定または実績 = en.プランまたは実績.実績, "実績", "予定") & "より複写")

    End Sub

    ''' <summary>
    ''' Only the exact text "1.有" is rewritten; any other value stays as it is.
    ''' </summary>
    Public Sub convert疾病等の有無_有To別表7()
        If Me.基準告示第２の１に規定する疾病等の有無 = "1.有" Then
            Me.基準告示第２の１に規定する疾病等の有無 = "1.別表7"
        End If
    End Sub

    ''' <summary>
    ''' Picks one period from the normal set and one from the psychiatric set, and returns the one
    ''' with the later start; on equal starts, or when both are unset, the psychiatric one is shown.
    ''' </summary>
    Public Function make最新の指示期間_スケジュール画面表示用() As String
        Dim i通常の指示期間 As 指示期間
        Dim i精神科の指示期間 As 指示期間
        i通常の指示期間 = Me.get表示用指示期間(New 指示期間(False, 指示期間_開始, 指示期間_終了),
                                        New 指示期間(False, 指示期間２_開始, 指示期間２_終了),
                                        New 指示期間(True, 特別指示１_開始, 特別指示１_終了))

        i精神科の指示期間 = Me.get表示用指示期間(New 指示期間(False, 精神指示期間_開始, 精神指示期間_終了),
                                        New 指示期間(False, 精神指示期間２_開始, 精神指示期間２_終了),
                                        New 指示期間(True, 精神特別指示１_開始, 精神特別指示１_終了))

        If i通常の指示期間.開始日 > i精神科の指示期間.開始日 Then
            Return i通常の指示期間.ToString
        End If
        Return i精神科の指示期間.ToString
    End Function

    ''' <summary>
    ''' Uses 特別指示１ when the first period is unset or a special instruction exists. Otherwise it uses
    ''' 指示期間２ when that starts after the first period. Example: first 4/1–4/30, second 5/1–5/31, no
    ''' special instruction gives the second period.
    ''' </summary>
    Private Function get表示用指示期間(ByVal arg指示期間 As 指示期間, ByVal arg指示期間２ As 指示期間, ByVal arg特別指示 As 指示期間) As 指示期間
        Dim i開始日 As DateTime
        Dim i終了日 As DateTime
        Dim o指示期間 As New 指示期間

        i開始日 = arg指示期間.開始日
        i終了日 = arg指示期間.終了日
        If isNullDate(i開始日) OrElse Not isNullDate(arg特別指示.開始日) Then
            i開始日 = arg特別指示.開始日
            i終了日 = arg特別指示.終了日
            o指示期間.Is特別指示 = True
        Else
            If Not isNullDate(i開始日) AndAlso i開始日 < arg指示期間２.開始日 Then
                i開始日 = arg指示期間２.開始日
                i終了日 = arg指示期間２.終了日
            End If

        End If
        o指示期間.開始日 = i開始日
        o指示期間.終了日 = i終了日
        Return o指示期間
    End Function

    Private Sub test_指示期間Sort()
        Dim iList As New List(Of 指示期間)

        iList.Add(New 指示期間(False, #04/1/2014#, #04/15/2014#))
        iList.Add(New 指示期間(False, #05/20/2014#, #05/30/2014#))
        iList.Add(New 指示期間(True, #04/10/2014#, #04/14/2014#))

        iList.Add(New 指示期間(True, Nothing, Nothing))
        iList.Sort()
        iList.Reverse()

    End Sub


    ''' <summary>
    ''' A start/end pair with a special flag, ordered by 開始日 through IComparable.
    ''' </summary>
    Private Class 指示期間
        Implements IComparable

        Public Is特別指示 As Boolean = False
        Public 開始日 As DateTime
        Public 終了日 As DateTime

        Public Sub New()
        End Sub
        Public Sub New(ByVal Is特別指示 As Boolean, ByVal 開始日 As DateTime, ByVal 終了日 As DateTime)
            Me.Is特別指示 = Is特別指示
            Me.開始日 = 開始日
            Me.終了日 = 終了日
        End Sub

        Public Overrides Function ToString() As String
            ' ToString changes the object itself: an unset start clears Is特別指示, so an empty period
            ' shows no "(特)" mark.
            If isNullDate(開始日) Then Me.Is特別指示 = False
            Return String.Format("{0}{1} ～ {2}", IIf(Is特別指示, "(特)", ""), fc.d日付関係.__和暦MD_MyDate内部用(開始日), fc.d日付関係.__和暦MD_MyDate内部用(終了日))
        End Function

        ''' <summary>
        ''' Orders by 開始日 alone, so an unset start (DateTime.MinValue) sorts first; the argument has
        ''' to be a 指示期間 for CType.
        ''' </summary>
        Public Function CompareTo(obj As Object) As Integer Implements IComparable.CompareTo
            With CType(obj, 指示期間)
                Return Me.開始日.CompareTo(.開始日)
            End With
        End Function
    End Class

End Class
