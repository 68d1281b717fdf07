' Holds the medical home-nursing weekly schedule record and a counter that sets the psychiatric
' multiple-visit add-on count on visit records. The weekly record copies itself by reflection: its
' public fields drive loading, saving, cloning, change detection and the name-matched copy to and
' from monthly records. Weekly records are wrapped into c週間DB_データ entries, rebuilt from a monthly
' nursing schedule one entry per weekday, and written to T_予定管理_医療_週間 by matching stored rows
' against the in-memory list to decide add, update or delete.
Imports FCLib

''' <summary>
''' Carries state across a run of visit records: once a qualifying record is seen, the add-on flag
''' stays set until initフラグと回数 or reset回数 clears it.
''' </summary>
Public Class c医療_請求_精神科複数回訪問加算Counter
  Public flg_精神科複数回訪問加算 As Boolean
  Public count_精神科複数回訪問 As Integer
  ''' <summary>
  ''' Never changed in this class except by the resets; check加算有無 copies it onto each record while
  ''' the flag is set.
  ''' </summary>
  Public count_精神科療養費_1日内の回数 As Integer
  Public 対象サービス開始日 As DateTime
  Public Overrides Function ToString() As String
    Return String.Format("対象日：{0}　加算：{1} 複数回回数：{2} 療養費1日内の回数：{3}", _
                         fc.d日付関係.和暦簡略Dot表示YMD(対象サービス開始日), flg_精神科複数回訪問加算, count_精神科複数回訪問, count_精神科療養費_1日内の回数)
  End Function

  Public Sub New()
    flg_精神科複数回訪問加算 = False
    count_精神科複数回訪問 = 0
    count_精神科療養費_1日内の回数 = 0
  End Sub
  Public Sub initフラグと回数()
    flg_精神科複数回訪問加算 = False
    count_精神科複数回訪問 = 0
    count_精神科療養費_1日内の回数 = 0
  End Sub
  ''' <summary>
  ''' For records on the day of 開始日_前, zeroes any stored add-on count that differs from the
  ''' counter's current count, then clears the counter. The loop stops at the first record dated
  ''' after that day, so it reaches all of that day's records only when the list is in ascending
  ''' start order. Example: counter count 2, records that day holding 1 and 2, the 1 becomes 0 and
  ''' the 2 is kept.
  ''' </summary>
  Public Sub reset回数(ByRef fromList As List(Of c医療_月間DB_データ), _
                       開始日_前 As DateTime)
    For Each i日 In fromList
      If i日.サービス開始日時.Date > 開始日_前.Date Then Exit For

      If i日.サービス開始日時.Date = 開始日_前.Date Then
        If i日._精神科複数回訪問加算_回数 <> count_精神科複数回訪問 Then
          i日._精神科複数回訪問加算_回数 = 0
        End If
      End If
    Next

    initフラグと回数()
  End Sub
  ''' <summary>
  ''' Zeroes the record's count first, so an unflagged record ends with 0. A record with both the
  ''' add-on and is精神基本療養費 raises the flag, and later records receive count_精神科療養費_1日内の回数 even if
  ''' they lack the add-on themselves.
  ''' </summary>
  Public Sub check加算有無(targetData As c医療_月間DB_データ)
    With targetData
      ._精神科複数回訪問加算_回数 = 0
      If .精神科複数回訪問加算 And targetData.is精神基本療養費 Then
        flg_精神科複数回訪問加算 = True
      End If
      If flg_精神科複数回訪問加算 Then
        count_精神科複数回訪問 = count_精神科療養費_1日内の回数
        ._精神科複数回訪問加算_回数 = count_精神科複数回訪問
      End If
    End With
  End Sub

End Class
''' <summary>
''' 週間マントラから持ってきました　週間スケジュールがマスタでデータベース管理をする。
''' </summary>
''' <remarks></remarks>
Public Class c医療_週間DB_データ

  ''' <summary>
  ''' 最後の修正情報を残しておく(「更新キー」のような扱い)
  ''' </summary>
  Public ログ更新情報 As String


  ''' <summary>
  ''' データベース等に保存するときの一意キー
  ''' </summary>
  ''' <remarks></remarks>
  Public 更新キー As String
  ''' <summary>
  ''' Filters stored rows in the write routine and is copied to FK_プラン_メイン on the wrapper.
  ''' </summary>
  Public FK_メイン As String
  Public FK_利用者 As String

  ''' <summary>
  ''' 【参考】表示用の利用者氏名
  ''' </summary>
  Public 氏名 As String

  Public 曜日 As String
  Public サービス開始日時 As DateTime
  Public サービス終了日時 As DateTime
	Public 療養費区分 As String
	Public 資格者区分 As String

  ''' <summary>
  ''' サービス種類 別の項目   サービス内容自体は、サービス種類ごとにそれぞれ異なるテーブルを持つ。
  ''' </summary>
  ''' <remarks></remarks>

	Public 対象_サービス種類 As String
	Public 対象_サービスコード As String
  '--------------- 
  '最低限必要かな？
	Public 対象_サービスコード名称 As String
	
  Public 難病複数回訪問加算 As Boolean
  Public 延長時間加算 As String
  Public 緊急訪問看護加算 As Boolean
  Public 長時間訪問看護加算 As Boolean
  Public 乳幼児加算 As Boolean
  Public 幼児加算 As Boolean
  Public 複数名訪問看護加算 As String
	Public 複数名訪問看護加算_回数 As String

  Public 退院時共同指導加算 As String
  Public 退院支援指導加算 As Boolean
  Public 在宅患者緊急時カンファレンス加算 As Boolean
  Public 体制加算_２４時間 As String
  Public 特別管理加算 As String

  Public 在宅患者連携指導加算 As Boolean

  Public 夜間早朝加算 As Boolean
  Public 深夜加算 As Boolean

  ''' <summary>
  ''' 非表示としておく
  ''' </summary>
  Public 特別管理指導加算 As Boolean
	Public 精神科重症患者早期集中支援管理連携加算 As String

  Public 処理ログ As String

  Public 複数回訪問_同一建物区分 As String
  Public 複数名訪問_同一建物区分 As String

  Public 特別管理加算特例 As String

  ''' <summary>
  ''' Looks up the user through mCashManager on every read, so ToString does too; a null start or
  ''' end time shows "(不明)".
  ''' </summary>
  Public ReadOnly Property _aDebug As String
    Get
      Dim r = mCashManager.Get利用者情報(Me.FK_利用者)
      Return r.simei & " (" & 曜日 & ") 時間：" & _
        CStr(IIf(mAdo.isNullDate(サービス開始日時), "(不明)", fc.d日付関係.時間HM(サービス開始日時, False))) & " ～ " & _
        CStr(IIf(mAdo.isNullDate(サービス終了日時), "(不明)", fc.d日付関係.時間HM(サービス終了日時, False))) & " "
    End Get
  End Property
  ''' <summary>
  ''' Whole minutes from start to end with fractions dropped: 09:00 to 10:30 gives 90, and an end
  ''' before the start gives a negative value. Used as the visit length when the service code is
  ''' looked up.
  ''' </summary>
  Public ReadOnly Property _Minute提供時間 As Integer
    Get
      Return CInt(Fix(サービス終了日時.Subtract(サービス開始日時).TotalMinutes))
    End Get
  End Property

  ''' <summary>
  ''' Empty until the first read of MyPublicFieldList fills it once; UBound of the empty array is
  ''' -1. Auto-properties such as Is新規スケジュール keep their values in non-public backing fields, so they
  ''' are not in this list and each reflective copy below handles them separately.
  ''' </summary>
  Private Shared mPublicFieldList As System.Reflection.FieldInfo() = {}
  Public Shared ReadOnly Property MyPublicFieldList() As System.Reflection.FieldInfo()
    Get
      If UBound(mPublicFieldList) < 0 Then
        mPublicFieldList = (New c医療_週間DB_データ).GetType.GetFields
      End If
      Return mPublicFieldList
    End Get
  End Property

  Public Shared ReadOnly Property _TBL名 As String
    Get
      Return "T_予定管理_医療_週間"
    End Get
  End Property
  Public Overrides Function ToString() As String
    Return Me._aDebug & " " & Me.更新キー
  End Function

  ''' <summary>
  ''' Copies every public field from the source, then the two schedule flags the field list misses,
  ''' and blanks ログ更新情報 so the copy starts without the source's update history.
  ''' </summary>
  Public Overloads Sub Clone(iOrgデータ As c医療_週間DB_データ)

    For Each i項目 In MyPublicFieldList
      i項目.SetValue(Me, i項目.GetValue(iOrgデータ))
    Next
    Me.Is新規スケジュール = iOrgデータ.Is新規スケジュール
    Me.Is既存スケジュール = iOrgデータ.Is既存スケジュール

    Me.ログ更新情報 = ""

  End Sub
  ''' <summary>
  ''' Copies each public field whose name also exists on the monthly record; fields without a
  ''' counterpart are dropped. The flags are captured before the copy and written back last, so the
  ''' monthly record ends with this record's new/existing state rather than whatever its constructor
  ''' set.
  ''' </summary>
  Public Function Create週間スケジュールから月間スケジュール() As c医療_月間DB_データ
    '基本処理は、resetできないコピー
    Dim Is元データ新規スケジュール As Boolean = Me.Is新規スケジュール
    Dim Is元データ既存スケジュール As Boolean = Me.Is既存スケジュール

    Dim r As New c医療_月間DB_データ

    '--------------------------------------------------------------

    '同期する項目だけ確実にチェック
    For Each p週間項目 In MyPublicFieldList
      For Each p月間項目 In c医療_月間DB_データ.MyPublicFieldList
        If p週間項目.Name = p月間項目.Name Then '項目名が一致

          p月間項目.SetValue(r, p週間項目.GetValue(Me))

          Exit For
        End If
      Next
    Next

    '月間独自データのうち同期すべきデータ
    r.更新キー = Me.更新キー

    '--------------------------------------------------------------
    '念のため戻す。
    r.Is新規スケジュール = Is元データ新規スケジュール
    r.Is既存スケジュール = Is元データ既存スケジュール

    Return r

  End Function

  ''' <summary>
  ''' Joins entries with "/", e.g. {"A","B"} gives "A/B"; Nothing or an empty list leaves the log
  ''' unchanged.
  ''' </summary>
  Public Sub ログ設定(iログ_リスト As List(Of String))
    If (iログ_リスト Is Nothing) OrElse (0 = iログ_リスト.Count) Then Exit Sub

    Dim str As String = ""
    For Each i項目 In iログ_リスト
      If "" <> str Then str &= "/"
      str &= i項目
    Next

    Call ログ設定(str)

  End Sub
  ''' <summary>
  ''' Builds "date time.login user.computer name&gt;" followed by the text, appends it to 処理ログ after
  ''' a ChrW(27) separator, and keeps only the last 200 characters, so the oldest entries are cut
  ''' from the front as the log grows.
  ''' </summary>
  Public Sub ログ設定(iログデータ As String)
    '処理ログ設定日時
    Dim str As String = fc.d日付関係.西暦YMD(fc.d日付関係.当日(False)) _
                        & " " & fc.d日付関係.時間HMS(fc.d日付関係.当日(False), False)

    '処理ログ設定者
    str &= "." & PropRes.LoginUser _
           & "." & fc.nネットワーク関係.コンピュータ名() _
           & ">"
    str &= iログデータ

    Me.処理ログ = Right(Me.処理ログ & ChrW(27) & str, 200)
  End Sub


  ''' <summary>
  ''' A fresh record counts as new; Is既存スケジュール stays False until LoadData_Ado sets it.
  ''' </summary>
  Public Sub New()
    Me.Is新規スケジュール = True

  End Sub
  Public Property _療養費区分() As c医療_月間DB_データ.en療養費区分
    Set(ByVal value As c医療_月間DB_データ.en療養費区分)
      Me.療養費区分 = Lib医療訪問看護.set療養費区分ForDBデータ(value)
    End Set
    Get
      Return Lib医療訪問看護.get療養費区分ForDBデータ(Me.療養費区分)
    End Get
  End Property

  ''' <summary>
  ''' データベースに新規追加するかどうか
  ''' </summary>
  ''' <remarks>
  ''' falseならばデータベース上で更新
  ''' </remarks>
  Public Property Is既存スケジュール() As Boolean
  Public Property Is新規スケジュール() As Boolean

  Public Function LoadData_Ado(adoObj As cAdo) As Boolean
    adoObj.Load_1レコード(Me, MyPublicFieldList)
    Me.Is既存スケジュール = True

    Me.Is新規スケジュール = False
    Return True
  End Function

  ''' <summary>
  ''' Clears add-ons the office settings do not allow; nothing changes when no office key is found.
  ''' </summary>
  Public Sub s_再Setサービス事業所体制加算(i対象年月YYYYMM_Int As Integer)
    Dim oJB = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(en請求_サービス種類.訪問看護_医療))
    If "" = oJB.PK_サービス事業者 Then Exit Sub

    ' The 24-hour value survives only when both the office setting and the record exceed 1, and
    ' then the office value replaces the record's: office 2 with record 3 gives 2, office 2 with
    ' record 1 gives "".
    If fc.ToInt(oJB.詳細_訪問看護_医療_24時間_対応連絡_体制加算) <= 1 OrElse
       fc.ToInt(Me.体制加算_２４時間) <= 1 Then
      Me.体制加算_２４時間 = ""
    Else
      Me.体制加算_２４時間 = oJB.詳細_訪問看護_医療_24時間_対応連絡_体制加算
    End If

    If fc.ToInt(oJB.詳細_訪問看護_医療_特別管理加算) <= 1 Then
      Me.特別管理加算 = ""
    End If

    If fc.ToInt(oJB.詳細_訪問看護_医療_緊急時訪問看護加算) <= 1 Then
      Me.緊急訪問看護加算 = False
    End If

    If fc.ToInt(oJB.詳細_訪問看護_医療_精神科重症患者早期集中支援管理連携加算) <= 1 Then
      Me.精神科重症患者早期集中支援管理連携加算 = String.Empty
    End If
  End Sub
  ''' <summary>
  ''' Compares each public field as text between this record and iOrgデータ, so Nothing and "" count as
  ''' equal. Each difference reads "name＝value in iOrgデータ→value in this record". Returns Nothing
  ''' when no field differs and a single "【新規作成】" entry when iOrgデータ is Nothing.
  ''' </summary>
  Public Function Getフィールド更新情報(iOrgデータ As c医療_週間DB_データ) As List(Of String)
    If iOrgデータ Is Nothing Then
      Return New List(Of String) From {"【新規作成】"}
    End If

    Dim r As New List(Of String)
    For Each i項目 In MyPublicFieldList
      Dim strOld As String = ""
      Dim strNew As String = ""
      If i項目.GetValue(Me) IsNot Nothing Then strOld = i項目.GetValue(Me).ToString
      If i項目.GetValue(iOrgデータ) IsNot Nothing Then strNew = i項目.GetValue(iOrgデータ).ToString

      If strOld <> strNew Then
        r.Add(i項目.Name & "＝" & strNew & "→" & strOld)
      End If
    Next

    If 0 < r.Count Then
      Return r
    Else
      Return Nothing
    End If
  End Function

  ''' <summary>
  ''' Refreshes 氏名 from the cached user data before writing, so the stored name follows the user
  ''' record.
  ''' </summary>
  Public Function SaveData_Ado(adoObj As cAdo) As Boolean
    Dim jh = mCashManager.Get利用者情報(Me.FK_利用者)
    Me.氏名 = jh.simei

    adoObj.Save_1レコード(Me, MyPublicFieldList)

    Return True
  End Function

  ''' <summary>
  ''' Wraps a medical record as a c週間DB_データ so it can sit in the same list as other weekly entries.
  ''' Code and name come from start time, 療養費区分, 資格者区分 and visit minutes; the wrapper keeps the
  ''' original in _医療_週間DB_データ and is marked loaded and not new.
  ''' </summary>
  Public Shared Function Make仮の介護訪問看護スケジュール(i医療_週間スケジュール As c医療_週間DB_データ) As c週間DB_データ
    Dim r As New c週間DB_データ

    With i医療_週間スケジュール
      r.更新キー = .更新キー
      r.FK_プラン_メイン = .FK_メイン
      r.FK_利用者 = .FK_利用者
      r.FK_サービス事業所 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(en請求_サービス種類.訪問看護_医療)
      r.対象_サービス種類 = c請求_基本.Getサービス種類名称(en請求_サービス種類.訪問看護_医療)
      r.対象_曜日 = .曜日
      r.サービス開始日時 = .サービス開始日時

      r.サービス終了日時 = .サービス終了日時

      '曜日と日に訪問割り当て済みならサービスコードを付与する
      Dim str名 As String = ""
      Dim strコード As String = ""
      Dim str端数 As String = ""
      Ver4対応_サービスコード.Get_03_ServiceCode_医療(r.サービス開始日時, .療養費区分, .資格者区分, 1,
                                                      String.Empty, String.Empty, str名, strコード, str端数, ._Minute提供時間, 0, "")
      r.対象_サービスコード = strコード
      r.対象_サービスコード名称 = str名
      r._医療_週間DB_データ = i医療_週間スケジュール

      r.Is新規スケジュール = False
      r.IsLoad = True

    End With

    Return r

  End Function

  ''' <summary>
  ''' 一致したらtrue
  ''' </summary>
  ''' <param name="x"></param>
  ''' <param name="y"></param>
  ''' <returns></returns>
  Public Shared Function Isスケジュール_一致(x As c医療_週間DB_データ, y As c医療_週間DB_データ) As Boolean
    ' Compares weekday, start and end only; the update key is ignored, so two rows at the same
    ' time match.
    If (x.曜日 <> y.曜日) Then Return False
    If (x.サービス開始日時 <> y.サービス開始日時) Then Return False
    If (x.サービス終了日時 <> y.サービス終了日時) Then Return False

    Return True
  End Function

  Public Shared Sub ReadDB_介護スケジュールリストへ追加(i医療_週間スケジュール_リスト As List(Of c医療_週間DB_データ), io週間DBスケジュール_リスト As List(Of c週間DB_データ))
    For Each i週間 In i医療_週間スケジュール_リスト
      io週間DBスケジュール_リスト.Add(Make仮の介護訪問看護スケジュール(i週間))

    Next
  End Sub

  ''' <summary>
  ''' 【医療】月間スケジュールから週間スケジュールを作成　週間スケジュールを更新する。
  ''' </summary>
  Public Shared Function Makeスケジュールから週間リスト作成(i吹き出し返却月間スケジュール As c月間スケジュール13_訪問看護) As List(Of c週間DB_データ)
    With i吹き出し返却月間スケジュール
      Dim r As New List(Of c週間DB_データ)

      '【P】週間スケジュールは、基本、実働部用の位置付けです（滅茶、処理効率はみちゃっても良い）
      Dim aryFlag(7) As Boolean
      ' Marks each weekday that has at least one service day in the month of サービス開始_日時; a weekday
      ' yields one entry however many dates fall on it.
      For i As Integer = 1 To 31
        If .日付リスト.サービス日(0, i) > 0 Then
          Dim d As Date = DateSerial(fc.d日付関係.西暦Y_Int(.サービス開始_日時), fc.d日付関係.西暦M_Int(.サービス開始_日時), i)
          aryFlag(fc.d日付関係.曜日_Index(d, True)) = True
        End If
      Next

      ' Indexes 1 to 7 map to 日 through 土 in the Mid call below, so element 0 is never read.
      For i As Integer = 1 To aryFlag.Length - 1 '先頭は日曜
        If aryFlag(i) Then
          Dim ir医療データー As c週間DB_データ = i吹き出し返却月間スケジュール.スケジュールから週間DBデータ設定()

          With ir医療データー
            Dim str開始時間 As String = fc.d日付関係.時間HM(i吹き出し返却月間スケジュール.サービス開始_日時, False)
            Dim str終了時間 As String = fc.d日付関係.時間HM(i吹き出し返却月間スケジュール.サービス終了_日時, False)
            ' Times sit on the fixed date 2099-01-01 so only weekday and clock time carry meaning.
            ' When the start text sorts after the end text, as with 22:00 to 06:00, the end moves
            ' to 2099-01-02 and the visit crosses midnight.
            .サービス開始日時 = DateJp.CDate("2099-01-01 " & str開始時間)
            If .Is通院乗降 Then
              'サービス終了=サービス時刻にしておく
              .サービス終了日時 = .サービス開始日時
            Else
              .サービス終了日時 = DateJp.CDate("2099-01-01 " & str終了時間)
              If str開始時間 > str終了時間 Then
                Dim day2 As Date = DateSerial(fc.d日付関係.西暦Y_Int(DateJp.CDate("2099-01-01")), fc.d日付関係.西暦M_Int(DateJp.CDate("2099-01-01")), 2)
                .サービス終了日時 = DateJp.CDate(fc.d日付関係.西暦YMD(day2) & " " & str終了時間)
              End If
            End If


            .対象_曜日 = Mid("日月火水木金土", i, 1) & "曜日"

            .対象_サービス種類 = i吹き出し返却月間スケジュール.サービス種類
            .FK_サービス事業所 = i吹き出し返却月間スケジュール.FK_事業所
            .対象_サービスコード = i吹き出し返却月間スケジュール.サービスコード
            ' Each weekday entry gets its own new key.
            .更新キー = System.Guid.NewGuid.ToString

            ._医療_週間DB_データ = New c医療_週間DB_データ
            ' Writes back into the monthly nursing schedule: it takes the new key and the
            ' 2099-based times, which the name-matched copy below then carries into the weekly
            ' medical record, so wrapper and medical record share one key.
            With i吹き出し返却月間スケジュール._医療_訪問看護スケジュール
              .更新キー = ir医療データー.更新キー
              ir医療データー.FK_利用者 = .FK_利用者
              ir医療データー.FK_プラン_メイン = .FK_メイン
              .サービス開始日時 = ir医療データー.サービス開始日時
              .サービス終了日時 = ir医療データー.サービス終了日時
            End With
            With ir医療データー._医療_週間DB_データ
              .FK_利用者 = ir医療データー.FK_利用者
              .FK_メイン = ir医療データー.FK_プラン_メイン
              .曜日 = ir医療データー.対象_曜日

              '項目名が一致する月間データの値を週間データへ写す
              For Each p週間項目 In c医療_週間DB_データ.MyPublicFieldList
                For Each p月間項目 In c医療_月間DB_データ.MyPublicFieldList
                  If p週間項目.Name = p月間項目.Name Then '項目名が一致

                    p週間項目.SetValue(ir医療データー._医療_週間DB_データ,
                                       p月間項目.GetValue(
                                        i吹き出し返却月間スケジュール._医療_訪問看護スケジュール))

                  End If
                Next
              Next
              'サービスコード以外はOK

            End With
          End With

          r.Add(ir医療データー)
        End If
      Next

      Return r
    End With
  End Function

  ''' <summary>
  ''' A non-blank key on x that equals y's key decides a match alone; otherwise weekday, start and
  ''' end must all agree. Only x's key is checked for blank, so argument order matters.
  ''' </summary>
  Private Shared Function is週間スケジュール一致(x As c医療_週間DB_データ, y As c医療_週間DB_データ) As Boolean
    If ("" <> x.更新キー) Then
      If (x.更新キー = y.更新キー) Then Return True
    End If
    If (x.曜日 = y.曜日) AndAlso (x.サービス開始日時 = y.サービス開始日時) AndAlso (x.サービス終了日時 = y.サービス終了日時) Then
      Return True
    End If
    Return False
  End Function

  ''' <summary>
  ''' 【週間】保持している週間予定を該当のDBに書き込む。 今回のを追加が多いはず
  ''' </summary>
  ''' <param name="adoObj"></param>
  ''' <param name="iFK_メイン"></param>
  ''' <param name="i医療データ_リスト">DBに書き込みたいデータ</param>
  ''' <remarks></remarks>
  Public Shared Sub WriteDB_介護スケジュールリストから保存(adoObj As cAdo, iFK_メイン As String, i医療データ_リスト As List(Of c医療_週間DB_データ))
    '異なるスケジュールで更新キーが重複していないか確認
    For Each i週間データ In i医療データ_リスト
      For Each i週間データ2 In i医療データ_リスト
        If i週間データ.Equals(i週間データ2) Then
        ElseIf (i週間データ.更新キー = i週間データ2.更新キー) Then
          If fc._IsDebug Then
            MsgBox("スケジュールの更新キーが重複！")
            Stop
          End If
        End If
      Next

    Next

    ' Starts with every item as an addition; items matched to stored rows are removed below, and
    ' what remains is appended.
    Dim cb追加するもの As New List(Of c医療_週間DB_データ)
    For Each i週間 In i医療データ_リスト
      cb追加するもの.Add(i週間)
    Next

    Dim cbs As New List(Of c医療_週間DB_データ) '今回のcollection一覧

    Dim ha削除するもの As New List(Of c医療_週間DB_データ)
    ' Reads every stored row for this FK_メイン, with quotes doubled in the filter, and classifies
    ' it: no list match means delete, one match means update if any field changed, several matches
    ' queue the first item not yet queued.
    For Each ado読込 As cAdo In New SelectAll(_TBL名, String.Format("[FK_メイン] = '{0}'", Replace(iFK_メイン, "'", "''")), "", adoObj)
      'DBレコード取得
      Dim cbt As New c医療_週間DB_データ
      cbt.LoadData_Ado(ado読込)

      Dim hw As IEnumerable(Of c医療_週間DB_データ)
      hw = i医療データ_リスト.Where(Function(wd週間) is週間スケジュール一致(wd週間, cbt))
      Select Case hw.Count
        Case 0
          '該当データが見つからなかった場合は削除データ
          ha削除するもの.Add(cbt)
        Case 1
          '単一の場合
          Dim i週間 = hw.FirstOrDefault
          Dim fld = i週間.Getフィールド更新情報(cbt)
          If fld IsNot Nothing Then

            i週間.ログ設定(fld)

            ' Taking the stored key lets the key-based update query below find this row.
            i週間.更新キー = cbt.更新キー
            cbs.Add(i週間)


          End If
          '更新対象となって集計されたデータは通常の追加集計から外す
          cb追加するもの.Remove(i週間)
        Case Else
          '複数一致した場合
          Dim hs As c医療_週間DB_データ = hw.Where(Function(d) cbs.Contains(d) = False).FirstOrDefault
          If hs IsNot Nothing Then
            cbs.Add(hs)
            cb追加するもの.Remove(hs)
          End If
      End Select
    Next

    '追加
    If 0 < cb追加するもの.Count Then
      For Each ado追加 As cAdo In New SelectAppend(_TBL名, adoObj)
        For Each i新規データ In cb追加するもの
          With i新規データ
            ado追加.Append()
            i新規データ.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型(i新規データ.ログ更新情報, "<追加>")
            .SaveData_Ado(ado追加)
          End With
        Next
      Next
    End If

    '更新
    If 0 < cbs.Count Then
      Dim w As New cSqlString
      For Each i週間 In cbs
        w.Add(i週間.更新キー, "'", ",", "")
      Next

      ' Selects the queued rows by key, then writes the first queued item whose weekday and times
      ' equal the stored row.
      For Each ado更新 As cAdo In New SelectUpdate(_TBL名, w.Text("更新キー", False, False), adoObj)
        Dim b時間一致_曜日 As New c医療_週間DB_データ
        b時間一致_曜日.LoadData_Ado(ado更新)

        For Each i週間 In cbs
          If (Isスケジュール_一致(i週間, b時間一致_曜日)) Then
            i週間.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型(i週間.ログ更新情報, "<更新 「処理ログ」参照>")
            i週間.SaveData_Ado(ado更新)
            Exit For
          End If
        Next
      Next
    End If

    '削除
    If 0 < ha削除するもの.Count Then
      Dim w As New cSqlString
      For Each i週間 In ha削除するもの
        w.Add(i週間.更新キー, "'", ",", "")
      Next

      Dim adoObj取消し As cAdo = Nothing
      ' Selects rows by key and physically deletes those whose weekday and times match a queued
      ' deletion; Update is called once, on the last cursor, after the loop.
      For Each adoObj取消し In New SelectUpdate(_TBL名, w.Text("更新キー", False, False), adoObj)
        Dim b時間一致_曜日 As New c医療_週間DB_データ
        b時間一致_曜日.LoadData_Ado(adoObj取消し)

        For Each i週間 In ha削除するもの
          If (Isスケジュール_一致(i週間, b時間一致_曜日)) Then
            '一致データは物理削除
            adoObj取消し.PhysicalDelete()
            Exit For
          End If
        Next
      Next
      If adoObj取消し IsNot Nothing Then adoObj取消し.Update()
    End If

  End Sub

  ''' <summary>
  ''' Clears the output list, then adds a clone marked existing for each wrapper carrying a medical
  ''' record, so edits to the clones leave the wrappers' records unchanged.
  ''' </summary>
  Public Shared Sub Resetフラグ_医療スケジュール(i週間DB_データ_リスト As List(Of c週間DB_データ),
                                               io医療_週間スケジュール_リスト As List(Of c医療_週間DB_データ))

    io医療_週間スケジュール_リスト.Clear()

    For Each i週間 In i週間DB_データ_リスト
      If i週間._医療_週間DB_データ IsNot Nothing Then
        Dim r As New c医療_週間DB_データ
        r.Clone(i週間._医療_週間DB_データ)

        r.Is既存スケジュール = True
        r.Is新規スケジュール = False
        io医療_週間スケジュール_リスト.Add(r)
      End If
    Next
  End Sub

End Class
