' Holds one weekly care-schedule record and everything done with it. Read-only properties resolve
' display names and phone numbers from caches and masters. Loading and saving walk a pooled list
' of public fields by reflection against a cAdo row, and loading moves start and end onto a fixed
' 2099-01-01 date so only the time of day matters. The comparison methods decide whether two
' records, or a record and a billing record, describe the same slot and whether any field changed.
' A shared merge routine uses them to reconcile an original list with newly edited entries for a
' changed set of weekdays.
Option Strict Off
Option Explicit On

Imports FCLib
Partial Public Class c週間DB_データ
    Implements I介護スケジュール_初回加算

    Public ReadOnly Property サービスコード名称() As String
        Get
            ' An empty code gives an empty name, without any master lookup.
            If 対象_サービスコード = "" Then Return ""
            ' For types beginning with "99", the stored name is returned as-is, with no master
            ' lookup.
            If Mid(対象_サービス種類, 1, 2) = "99" Then
                Return 対象_サービスコード名称
            End If
            ' The care-master key is the two-character type prefix followed by the code, so a type
            ' starting "11" with code "2111" gives "112111".
            Dim iサービスコード As String = Mid(対象_サービス種類, 1, 2) & 対象_サービスコード
            Dim strコード名 As String = ""
            Dim aTanniSu As Integer = 0
            Dim strDummy = ""
            ' Medical visiting-nursing codes are looked up by code alone. Every other code is
            ' looked up in the care master for the first day of _対象年月, passing the 総合事業 insurer
            ' number. Only strコード名 is used afterwards; aTanniSu is discarded.
            If mAdo_Welnolio.Is医療訪問看護_サービスコード(対象_サービス種類, 対象_サービスコード) Then
                strコード名 = Ver4対応_サービスコード.get医療サービス名称Byコード(対象_サービスコード)
            Else
                Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(fc.d日付関係.西暦YM_Int2Date月初(_対象年月), iサービスコード, strコード名, aTanniSu, Nothing, 対象_総合事業_保険者番号)
            End If

            Return strコード名
        End Get
    End Property
    Public ReadOnly Property サービス事業所名() As String
        Get
            ' fc.ToInt is applied to the whole type string, so the test matches whatever that
            ' conversion turns into 99.
            If 99 = fc.ToInt(対象_サービス種類) AndAlso 対象_99_保険外事業所名 <> "" Then '　保険外で事業所名の設定がある場合は、優先する
                Return 対象_99_保険外事業所名
            End If
            If FK_サービス事業所 = "" Then Return ""

            ' The office comes from the cache by its primary key, and its name is chosen per
            ' service type, so one office can show different names.
            Dim aObj As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(FK_サービス事業所)
            Return aObj.GetKobetuMeisyo(対象_サービス種類)
        End Get
    End Property
    Public ReadOnly Property サービス事業所Tel() As String
        Get
            If FK_サービス事業所 = "" Then Return ""

            Dim aObj As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(FK_サービス事業所)
            Return aObj.TEL
        End Get
    End Property

    Public ReadOnly Property 保険外サービス名称() As String
        Get
            ' Only type 99 records have a non-insurance name. It is the 課金名称 of the master entry
            ' found by 対象_99_保険外コード.
            If Me.Intサービス種類 <> 99 Then Return ""
            Dim aObj As cデータ_登録_保険外サービスBase = get保険外サービス(対象_99_保険外コード)
            Return aObj.課金名称
        End Get
    End Property
    Public ReadOnly Property aDebugデータ内容() As String
        Get
            ' Builds a one-line debug summary: office, weekday, start～end, type prefix plus code,
            ' stored name in <>, the sub-type in 【】 for types 73/75/77 and 76, then the plan key.
            Dim strTmp As String = ""
            strTmp = strTmp & FK_サービス事業所
            strTmp = strTmp & " "
            strTmp = strTmp & 対象_曜日
            strTmp = strTmp & " "
            strTmp = strTmp & " " & fc.d日付関係.時間HM(サービス開始日時)
            strTmp = strTmp & "～"
            strTmp = strTmp & " " & fc.d日付関係.時間HM(サービス終了日時)
            strTmp = strTmp & " "
            strTmp = strTmp & Mid(対象_サービス種類, 1, 2)
            strTmp = strTmp & 対象_サービスコード
            strTmp = strTmp & "<" & 対象_サービスコード名称 & ">"
            If 73 = Me.Intサービス種類 OrElse 75 = Me.Intサービス種類 OrElse 77 = Me.Intサービス種類 Then
                strTmp = strTmp & "【" & 対象_7X_小規模多機能_サービス種別 & "】"
            ElseIf 76 = Me.Intサービス種類 Then
                strTmp = strTmp & "【" & 対象_7X_小規模多機能_サービス種別 & "】"

            End If
            strTmp = strTmp & " "
            strTmp = strTmp & FK_プラン_メイン
            Return strTmp
        End Get
    End Property

    Public ReadOnly Property a更新キー() As String
        Get
            Return Me.更新キー
        End Get
    End Property
    ''' <summary>
    ''' Also clears 割当済みフラグ, so the record no longer reads as assigned after this call.
    ''' </summary>
    Public Sub Clearヘルパーアサイン情報()
        With Me
            .HA_ヘルパー１ｉｄ = ""
            .HA_ヘルパー１氏名 = ""
            .HA_ヘルパー２ｉｄ = ""
            .HA_ヘルパー２氏名 = ""
            .HA_割当メッセージ = ""
            .HA_割当済みフラグ = ""
        End With
    End Sub

    ''' <summary>
    ''' Joins the weekly table W to the monthly table M on the plan key, keeping only non-deleted M
    ''' rows for one user and month. Single quotes in iFK_利用者 are doubled. iその他条件 is inserted
    ''' verbatim right after [ケアプラン_状態], so the caller must supply the operator and value. The final
    ''' part comes from AdoMakeSqlWhere for alias W.
    ''' </summary>
    Public Shared Function MakeSQL_週間スケジュール(ByVal iFK_利用者 As String, ByVal i年月 As Integer, iその他条件 As String) As String
        Dim strSQL As String
        strSQL = String.Format("Select * From [{0}] W Inner Join [{1}] M On M.[レコード削除情報] Is Null And M.[PK_プラン_メイン] = W.[FK_プラン_メイン] And M.[FK_利用者] = '{2}' And M.[ケアプラン_対象年月] = '{3}' And [ケアプラン_状態] {4} {5}", _
                                      "T_予定管理_居宅週間", "T_予定管理_月単位情報", Replace(iFK_利用者, "'", "''"), i年月, iその他条件, mAdo.AdoMakeSqlWhere("W", True))
        Return strSQL
    End Function

    ''' <summary>
    ''' mIsLoad_Ado is set before any field is read. Each pooled field name is converted to its
    ''' column name and read with the getter for its type. Fields that are not String, Int32 or
    ''' DateTime keep their current values.
    ''' </summary>
    Public Sub LoadData_Ado(ByVal adoObj As cAdo)
        Dim mType As Type = Me.GetType()
        If UBound(mPublicFieldList) < 0 Then
            mPublicFieldList = mClassPool.GetClassPool(mType)
        End If
        Dim aInfo As System.Reflection.FieldInfo
        Me.mIsLoad_Ado = True
        Dim strFld As String
        For Each aInfo In mPublicFieldList
            With aInfo
                strFld = cデータ_基本.Convertフィールド名(FCLib.en.フィールド名_変換モード.スーパーフラグつき, .Name)
                If (.FieldType.Name = "String") Then
                    .SetValue(Me, adoObj.GetString(strFld))
                ElseIf (.FieldType.Name = "Int32") Then
                    .SetValue(Me, adoObj.GetInt(strFld))
                ElseIf (.FieldType.Name = "DateTime") Then
                    .SetValue(Me, adoObj.GetDate(strFld))
                End If
            End With
        Next

        ' This runs after the field loop because it needs the loaded 対象_99_保険外コード.
        If 99 = Me.Intサービス種類 Then
            Dim aObj As cデータ_登録_保険外サービスBase
            aObj = get保険外サービス(対象_99_保険外コード)
            対象_99_サービス単位 = aObj.料金計算単位
        End If
        ' Time normalisation comes last, once both times have been loaded.
        set開始終了日時()
    End Sub

    ''' <summary>
    ''' Both times are rebuilt on 2099-01-01 from only their 時間HM text, so records from different
    ''' dates compare by time of day alone.
    ''' </summary>
    Private Sub set開始終了日時()
        Dim strHM As String = fc.d日付関係.時間HM(サービス開始日時)
        サービス開始日時 = DateJp.CDate("2099-01-01 " & strHM)
        If 11 = fc.ToInt(対象_サービス種類) AndAlso "2" = Mid(対象_11_介護内容区分, 1, 1) Then '身体２の場合は開始と終了　が同じ時刻となる。'20180302
            サービス終了日時 = サービス開始日時
        Else
            strHM = fc.d日付関係.時間HM(サービス終了日時)
            サービス終了日時 = DateJp.CDate("2099-01-01 " & strHM)

            ' When the end is earlier than the start, the end moves to the next day. For example,
            ' 22:00–02:00 becomes 2099-01-01 22:00 to 2099-01-02 02:00, because DateSerial gets
            ' day 1+1.
            If System.DateTime.Compare(サービス開始日時, サービス終了日時) > 0 Then
                '夜間対応ケースなどは、日付を+1する
                サービス終了日時 = DateJp.CDate(fc.d日付関係.西暦YMD(DateSerial(fc.d日付関係.西暦Y_Int(DateJp.CDate("2099-01-01")), fc.d日付関係.西暦M_Int(DateJp.CDate("2099-01-01")), fc.d日付関係.日付D_Int(DateJp.CDate("2099-01-01")) + 1)) & " " & strHM)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies every pooled field from the source, then gives this object a fresh 更新キー so the copy
    ''' is distinct. Is新規スケジュール is true only when the source was not loaded from the database. The
    ''' medical sub-object is deep-copied when the source has one; when it has none, this object's
    ''' own value is left unchanged. The log text is cleared.
    ''' </summary>
    Public Sub Clone(ByRef fromスケジュール As c週間DB_データ)
        Dim mType As Type = Me.GetType()
        If UBound(mPublicFieldList) < 0 Then
            mPublicFieldList = mClassPool.GetClassPool(mType)
        End If
        Dim aInfo As System.Reflection.FieldInfo
        With Me
            For Each aInfo In mPublicFieldList
                With aInfo
                    .SetValue(Me, .GetValue(fromスケジュール))
                End With
            Next
            .更新キー = Guid.NewGuid.ToString
            .mIsLoad_Ado = fromスケジュール.IsLoad
            .Is新規スケジュール = Not .mIsLoad_Ado
            If (fromスケジュール._医療_週間DB_データ IsNot Nothing) Then
                ._医療_週間DB_データ = New c医療_週間DB_データ
                ._医療_週間DB_データ.Clone(fromスケジュール._医療_週間DB_データ)
            End If
            ._対象年月 = fromスケジュール._対象年月
            .ログ更新情報 = ""
        End With
    End Sub
    ''' <summary>
    ''' Copies only the listed fields from the plan record and shows a message box on every call.
    ''' </summary>
    Public Sub Clone(ByRef from計画書スケジュール As c週間DB_計画書)
        With from計画書スケジュール
            更新キー = .更新キー
            FK_利用者 = .FK_利用者

            サービス開始日時 = .サービス開始日時
            サービス終了日時 = .サービス終了日時
            対象_曜日 = .対象_曜日
            対象_サービス種類 = .対象_サービス種類
            対象_11_介護内容区分 = .対象_11_介護内容区分 '20160220
            MsgBox("サービス名称から、３級・２人・事業所加算を求める必要あり")
        End With
    End Sub
    ''' <summary>
    ''' Matches when: the end times agree (unless the target is 通院乗降); the weekdays agree (unless
    ''' ignored); and the type prefix, start time, code and office all agree. Only the target's
    ''' Is通院乗降 is consulted.
    ''' </summary>
    Public Function Equals_スケジュール一致(ByVal targetData As c週間DB_データ, Optional ByVal is曜日は無視する As Boolean = False) As Boolean
        With targetData
            Dim targetCode As String
            Dim thisCode As String
            Dim is一致 As Boolean
            is一致 = True

            '通院等の乗降以外は、時間帯が同じでなければいけない。
            If .Is通院乗降 = False Then
                If fc.d日付関係.時間HM(Me.サービス終了日時) <> fc.d日付関係.時間HM(.サービス終了日時) Then
                    is一致 = False
                End If
            End If
            If is曜日は無視する = False Then
                If 対象_曜日 <> .対象_曜日 Then
                    is一致 = False
                End If
            End If
            thisCode = 対象_サービスコード
            targetCode = .対象_サービスコード

            '訪問系なら、そのコードを、同じサービスと見なして比較する。
            If fc.ToInt(.対象_サービス種類) = 15 Then
                ' This code's first character is replaced by the target's. For example, this
                ' "1234" against target "5234" becomes "5234", so the two codes count as equal.
                thisCode = Mid(targetCode, 1, 1) & Mid(thisCode, 2)
            End If


            If is一致 = True AndAlso Mid(Me.対象_サービス種類, 1, 2) = Mid(.対象_サービス種類, 1, 2) AndAlso fc.d日付関係.時間HM(Me.サービス開始日時) = fc.d日付関係.時間HM(.サービス開始日時) AndAlso thisCode = targetCode AndAlso Me.FK_サービス事業所 = .FK_サービス事業所 Then
                Return True
            Else
                Return False
            End If
        End With
    End Function
    ''' <summary>
    ''' Follows the same rules as the overload above. Here the weekday test uses the days marked in
    ''' the billing record's date list instead of a single weekday.
    ''' </summary>
    Public Function Equals_スケジュール一致(ByVal i請求_基本Data As c請求_基本, Optional ByVal is曜日は無視する As Boolean = False) As Boolean
        With i請求_基本Data
            Dim targetCode As String
            Dim thisCode As String
            Dim is一致 As Boolean

            Dim aWhere As String = ""
            Dim aNum As Integer
            Dim aYobi As String
            ' Collects, once each, the first character of the weekday name for every day 1–31 with
            ' サービス日(0, day) > 0. The dates are built in the year and month of サービス開始_日時.
            For aNum = 1 To 31
                If .日付リスト.サービス日(0, aNum) > 0 Then
                    aYobi = Mid(fc.d日付関係.曜日_String(DateSerial(fc.d日付関係.西暦Y_Int(.サービス開始_日時), fc.d日付関係.西暦M_Int(.サービス開始_日時), aNum)), 1, 1)
                    If aYobi <> "" Then
                        If InStr(aWhere, aYobi) = 0 Then
                            aWhere = aWhere & aYobi
                        End If
                    End If
                End If
            Next
            is一致 = True
            '通院等の乗降以外は、時間帯が同じでなければいけない。
            If .Is通院乗降 = False Then
                If fc.d日付関係.時間HM(Me.サービス終了日時) <> fc.d日付関係.時間HM(.サービス終了_日時) Then
                    is一致 = False
                End If
            End If
            ' This record's weekday must be one of the collected weekdays.
            If InStr(aWhere, Mid(Me.対象_曜日, 1, 1)) = 0 Then
                ''曜日はサービス日に入ってなければならない。
                is一致 = False
            End If
            thisCode = Me.対象_サービスコード
            targetCode = .サービスコード

            '訪問系なら、そのコードを、同じサービスと見なして比較する。
            If fc.ToInt(.サービス種類) = 15 Then
                thisCode = Mid(targetCode, 1, 1) & Mid(thisCode, 2)
            End If

            If is一致 = True AndAlso Mid(Me.対象_サービス種類, 1, 2) = Mid(.サービス種類, 1, 2) AndAlso fc.d日付関係.時間HM(Me.サービス開始日時) = fc.d日付関係.時間HM(.サービス開始_日時) AndAlso thisCode = targetCode AndAlso Me.FK_サービス事業所 = .FK_事業所 Then
                Return True
            Else
                Return False
            End If
        End With
    End Function
    ''' <summary>
    ''' Returns True at the first pooled field where one value is Nothing and the other is not, or
    ''' where their ToString texts differ. It then does the same over the medical sub-object, where
    ''' it also returns True if only one side has one. Only the medical part skips 更新キー; no field of
    ''' this object is skipped.
    ''' </summary>
    Public Function IsUpdate(ByRef i比較データ As c週間DB_データ) As Boolean
        Dim mType As Type = Me.GetType()
        If UBound(mPublicFieldList) < 0 Then
            mPublicFieldList = mClassPool.GetClassPool(mType)
        End If
        Dim aInfo As System.Reflection.FieldInfo
        With Me
            For Each aInfo In mPublicFieldList
                With aInfo
                    If .GetValue(Me) Is Nothing AndAlso .GetValue(i比較データ) Is Nothing Then
                    ElseIf .GetValue(Me) Is Nothing Then
                        Return True
                    ElseIf .GetValue(i比較データ) Is Nothing Then
                        Return True
                    ElseIf .GetValue(Me).ToString <> .GetValue(i比較データ).ToString Then
                        Return True
                    End If
                End With
            Next
        End With
        If (Me._医療_週間DB_データ IsNot Nothing AndAlso i比較データ._医療_週間DB_データ Is Nothing) Then
            Return True
        ElseIf (Me._医療_週間DB_データ Is Nothing AndAlso i比較データ._医療_週間DB_データ IsNot Nothing) Then
            Return True
        ElseIf (Me._医療_週間DB_データ IsNot Nothing AndAlso i比較データ._医療_週間DB_データ IsNot Nothing) Then
            Dim aInfo2 As System.Reflection.FieldInfo
            For Each aInfo2 In c医療_週間DB_データ.MyPublicFieldList
                With aInfo2
                    If aInfo2.Name = "更新キー" Then Continue For
                    If .GetValue(Me._医療_週間DB_データ) Is Nothing AndAlso .GetValue(i比較データ._医療_週間DB_データ) Is Nothing Then
                    ElseIf .GetValue(Me._医療_週間DB_データ) Is Nothing Then
                        Return True
                    ElseIf .GetValue(i比較データ._医療_週間DB_データ) Is Nothing Then
                        Return True
                    ElseIf .GetValue(Me._医療_週間DB_データ).ToString <> .GetValue(i比較データ._医療_週間DB_データ).ToString Then
                        Return True
                    End If
                End With
            Next
        End If


        Return False
    End Function
    ''' <summary>
    ''' Checks only fields whose names start with 対象, treating Nothing as an empty string. 対象_サービス種類
    ''' is compared after fc.ToInt, so any difference that conversion removes is ignored. Medical
    ''' fields are compared in full except 更新キー.
    ''' </summary>
    Private Function is対象XXフィールド更新(ByRef i比較データ As c週間DB_データ) As Boolean
        For Each aInfo In mPublicFieldList
            With aInfo
                If "対象" <> Mid(aInfo.Name, 1, 2) Then Continue For
                Dim strMe As String = ""
                Dim strOther As String = ""
                If .GetValue(Me) IsNot Nothing Then
                    strMe = .GetValue(Me).ToString
                End If
                If .GetValue(i比較データ) IsNot Nothing Then
                    strOther = .GetValue(i比較データ).ToString
                End If
                If "対象_サービス種類" = aInfo.Name Then
                    strMe = CStr(fc.ToInt(strMe))
                    strOther = CStr(fc.ToInt(strOther))
                End If
                If strMe <> strOther Then
                    Return True
                End If
            End With
        Next
        If (Me._医療_週間DB_データ IsNot Nothing AndAlso i比較データ._医療_週間DB_データ Is Nothing) Then
            Return True
        ElseIf (Me._医療_週間DB_データ Is Nothing AndAlso i比較データ._医療_週間DB_データ IsNot Nothing) Then
            Return True
        ElseIf (Me._医療_週間DB_データ IsNot Nothing AndAlso i比較データ._医療_週間DB_データ IsNot Nothing) Then
            Dim aInfo2 As System.Reflection.FieldInfo
            For Each aInfo2 In c医療_週間DB_データ.MyPublicFieldList
                With aInfo2
                    If aInfo2.Name = "更新キー" Then Continue For
                    Dim strMe As String = ""
                    Dim strOther As String = ""
                    If .GetValue(_医療_週間DB_データ) IsNot Nothing Then
                        strMe = .GetValue(_医療_週間DB_データ).ToString
                    End If
                    If .GetValue(i比較データ._医療_週間DB_データ) IsNot Nothing Then
                        strOther = .GetValue(i比較データ._医療_週間DB_データ).ToString
                    End If


                    If strMe <> strOther Then
                        Return True
                    End If
                End With
            Next
        End If


        Return False
    End Function
    ''' <summary>
    ''' An original entry counts as still wanted if it matches the reference record placed on any of
    ''' the new weekdays. For such an entry, the first new entry on the same weekday is examined. If
    ''' that entry matches and no 対象 field differs, the new entry is dropped and the original kept;
    ''' otherwise the original is dropped. An entry that is not wanted is dropped only when it is
    ''' the reference itself, judged by 更新キー.
    ''' </summary>
    Public Shared Sub 週間DBリストのマージ(ByVal i変更前の参考データ As c週間DB_データ, ByVal i変更後の曜日リスト As List(Of String), ByRef iOrg週間DBリスト As List(Of c週間DB_データ), ByRef iNew週間DBリスト As List(Of c週間DB_データ))
        Dim OrgNoUseList As New List(Of c週間DB_データ)
        Dim NewNoUseList As New List(Of c週間DB_データ)
        Dim aOrgData As c週間DB_データ
        Dim is発見 As Boolean
        Dim a比較による一時データ As c週間DB_データ
        Dim aYobi As String

        For Each aOrgData In iOrg週間DBリスト
            is発見 = False
            a比較による一時データ = New c週間DB_データ
            a比較による一時データ.Clone(i変更前の参考データ)
            For Each aYobi In i変更後の曜日リスト
                ' Single-character weekdays are widened, for example "月" to "月曜日", to match the
                ' stored 対象_曜日 form.
                If aYobi.Length = 1 Then aYobi = aYobi & "曜日"
                a比較による一時データ.対象_曜日 = aYobi
                '一致するもの、なら、その候補が存在　するなら　変更する必要なしと判断
                If aOrgData.Equals_スケジュール一致(a比較による一時データ) Then
                    is発見 = True
                    Exit For
                End If
            Next
            If is発見 Then
                For Each aNewData In iNew週間DBリスト
                    If aNewData.対象_曜日 = aOrgData.対象_曜日 Then
                        If aOrgData.Equals_スケジュール一致(aNewData) AndAlso aOrgData.is対象XXフィールド更新(aNewData) = False Then
                            NewNoUseList.Add(aNewData)
                        Else
                            OrgNoUseList.Add(aOrgData)
                        End If
                        Exit For
                    End If
                Next
            Else
                If i変更前の参考データ.更新キー = aOrgData.更新キー Then
                    OrgNoUseList.Add(aOrgData)
                End If
            End If
        Next

        ' Removal is done after the loops because the lists cannot be changed while For Each is
        ' walking them.
        For Each aDeleteData In OrgNoUseList
            iOrg週間DBリスト.Remove(aDeleteData)
        Next
        For Each aDeleteData In NewNoUseList
            iNew週間DBリスト.Remove(aDeleteData)
        Next
        For Each aNewData In iNew週間DBリスト
            ' An empty primary key makes SaveData_Ado generate a new one. The plan and user keys
            ' come from the reference record.
            aNewData.PK_プラン_居宅週間 = ""
            aNewData.FK_プラン_メイン = i変更前の参考データ.FK_プラン_メイン
            aNewData.FK_利用者 = i変更前の参考データ.FK_利用者
            iOrg週間DBリスト.Add(aNewData)
        Next
        If 0 < iNew週間DBリスト.Count Then
            Dim a新規時間帯SampleData As c週間DB_データ
            Dim aチェック用 As c週間DB_データ
            Dim aSvr As Integer
            ' The first remaining new entry is the sample. For the listed types, its 中山間 additions
            ' are copied to every merged entry with the same type prefix and office. 初回加算 is
            ' copied only for type 11.
            a新規時間帯SampleData = iNew週間DBリスト.Item(0)
            aSvr = fc.ToInt(a新規時間帯SampleData.対象_サービス種類)
            If 11 = aSvr OrElse 12 = aSvr OrElse 13 = aSvr OrElse 14 = aSvr OrElse 15 = aSvr OrElse 16 = aSvr OrElse 17 = aSvr _
            OrElse 61 = aSvr OrElse 62 = aSvr OrElse 63 = aSvr OrElse 64 = aSvr OrElse 65 = aSvr OrElse 66 = aSvr OrElse 67 = aSvr _
            OrElse 73 = aSvr OrElse 75 = aSvr OrElse 78 = aSvr _
            OrElse "A1" = Mid(a新規時間帯SampleData.対象_サービス種類, 1, 2) _
            OrElse "A2" = Mid(a新規時間帯SampleData.対象_サービス種類, 1, 2) _
            OrElse "A5" = Mid(a新規時間帯SampleData.対象_サービス種類, 1, 2) _
            OrElse "A6" = Mid(a新規時間帯SampleData.対象_サービス種類, 1, 2) Then
                For Each aチェック用 In iOrg週間DBリスト
                    With aチェック用

                        If Mid(.対象_サービス種類, 1, 2) = Mid(a新規時間帯SampleData.対象_サービス種類, 1, 2) AndAlso .FK_サービス事業所 = a新規時間帯SampleData.FK_サービス事業所 Then
                            .対象_XX_中山間地域事業所加算 = a新規時間帯SampleData.対象_XX_中山間地域事業所加算
                            .対象_XX_中山間地域利用者加算 = a新規時間帯SampleData.対象_XX_中山間地域利用者加算
                            If 11 = aSvr Then .対象_11_初回加算 = a新規時間帯SampleData.対象_11_初回加算
                        End If
                    End With
                Next
            End If
        End If
        ' The duplicate check runs on the whole merged list, after the new entries have been
        ' added.
        s_delete週間DBデータ_リストの通所系同日重複スケジュール(iOrg週間DBリスト)
    End Sub

    ''' <summary>
    ''' Both keys must be set first. A missing primary key is built from the user's simei, the plan
    ''' key and the first 12 hex digits of a GUID in "N" format. The type is then rewritten as its
    ''' numbered name, with ":" turned into "." and quotes removed.
    ''' </summary>
    Public Sub SaveData_Ado(ByVal adoObj As cAdo)
        fc._Assert(FK_利用者 <> "", "FK_利用者が未設定")
        fc._Assert(FK_プラン_メイン <> "", "FK_プランメインが未設定")

        If PK_プラン_居宅週間 = "" Then
            Dim obj利用者 As cCashRiyosya = mCashManager.Get利用者情報(FK_利用者)
            PK_プラン_居宅週間 = obj利用者.simei & "_" & FK_プラン_メイン & "_" & Guid.NewGuid().ToString("N").Substring(0, 12)
        End If
        対象_サービス種類 = Replace(Replace(c請求_基本.Getサービス種類名称(対象_サービス種類, en.Getサービス種類名称_オプション.番号つき, False), ":", "."), "'", "")

        '20140923  親クラスにサービス名称を保存しているが、その値は変化するもの(1.訪問介護身A　を訪問介護とか、実行年月度によって、名称が変わる）というのが要注意。
        Me.対象_サービスコード名称 = Me.サービスコード名称

        ' Type and name are normalised before this loop, so those rewritten values are what gets
        ' written. Each field then goes to the setter for its type; fields of any other type are
        ' not written.
        Dim mType As Type = Me.GetType()
        If UBound(mPublicFieldList) < 0 Then
            mPublicFieldList = mClassPool.GetClassPool(mType)
        End If
        Dim aInfo As System.Reflection.FieldInfo
        Dim strFld As String
        For Each aInfo In mPublicFieldList
            With aInfo
                strFld = cデータ_基本.Convertフィールド名(FCLib.en.フィールド名_変換モード.スーパーフラグつき, .Name)
                If (.FieldType.Name = "String") Then
                    adoObj.SetString(strFld, CStr(.GetValue(Me)))
                ElseIf (.FieldType.Name = "Int32") Then
                    adoObj.SetInt(strFld, CInt(.GetValue(Me)))
                ElseIf (.FieldType.Name = "DateTime") Then
                    adoObj.SetDate(strFld, CDate(.GetValue(Me)))
                End If
            End With
        Next
    End Sub
End Class
