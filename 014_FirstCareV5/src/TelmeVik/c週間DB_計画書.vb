' Holds one weekly schedule row of a care plan document and moves it to and from the database by
' reflection. A shared, lazily filled field list drives the transfer, and each field name is
' converted to its column name. Loading moves start and end onto a fixed base date, so only the
' time of day counts. Equals_スケジュール一致 compares rows on those times plus weekday, service type and
' related codes. The shared routines build rows from plan weekly rows and merge edited rows into
' an existing list, using Clone and the match test to keep, drop or add rows.
Imports FirstCareV5
Imports FCLib

Public Class c週間DB_計画書

    Public 更新キー As String
    Public PK_計画_居宅週間 As String
    Public FK_計画_基準 As Integer
    Public FK_利用者 As String

    Public サービス開始日時 As Date
    Public サービス終了日時 As Date
    Public 対象_曜日 As String
    Public 対象_サービス種類 As String

    Public 対象_11_介護内容区分 As String
    Public 対象_サービス事業所名 As String
    Public 対象_7X_小規模多機能_サービス種別 As String

    Private mIs新規スケジュール As Boolean
    Private mIsSelected As Boolean = False
    ''' <summary>
    ''' Shared by all instances and filled from mClassPool on first use by LoadData_Ado,
    ''' SaveData_Ado or Clone; only String, Int32 and DateTime fields are moved to or from the
    ''' database.
    ''' </summary>
    Private Shared mPublicFieldList As System.Reflection.FieldInfo() = New System.Reflection.FieldInfo() {}
    Public Property Is新規スケジュール As Boolean
        Get
            Return mIs新規スケジュール
        End Get
        Set(value As Boolean)
            mIs新規スケジュール = value
        End Set
    End Property
    Public Property Is選択中 As Boolean
        Get
            Return mIsSelected
        End Get
        Set(value As Boolean)
            mIsSelected = value
        End Set
    End Property
    ''' <summary>
    ''' True for service type 11 whose care content code starts with 2; after loading, such rows
    ''' have an end equal to their start.
    ''' </summary>
    Public ReadOnly Property Is通院乗降 As Boolean
        Get
            Dim ret_Bo As Boolean = False
            If 11 = fc.ToInt(Me.対象_サービス種類, False) And "2" = Mid(対象_11_介護内容区分, 1, 1) Then ret_Bo = True
            Return ret_Bo
        End Get
    End Property

    Public Sub LoadData_Ado(adoObj As cAdo)
        Dim t As Type = Me.GetType
        If Information.UBound(mPublicFieldList) < 0 Then
            mPublicFieldList = mClassPool.GetClassPool(t)
        End If

        Dim fld As System.Reflection.FieldInfo
        Dim c As String
        For Each fld In mPublicFieldList
            With (fld)
                ' Column names derive from field names, so renaming a field changes the column it
                ' maps to.
                c = cデータ_基本.Convertフィールド名(FCLib.en.フィールド名_変換モード.フィールド名からDB列名, fld.Name)
                If fld.FieldType.Name = "String" Then
                    fld.SetValue(Me, adoObj.GetString(c))
                ElseIf fld.FieldType.Name = "Int32" Then
                    fld.SetValue(Me, adoObj.GetInt(c))
                ElseIf fld.FieldType.Name = "DateTime" Then
                    fld.SetValue(Me, adoObj.GetDate(c))
                End If
            End With
        Next
        set開始終了日時()
    End Sub
    ''' <summary>
    ''' Keeps only hour and minute: start 22:00 and end 02:00 become 2099-01-01 22:00 and 2099-01-02
    ''' 02:00, since an end earlier than the start moves to the next day.
    ''' </summary>
    Private Sub set開始終了日時()
        Dim str19000101System_Date As String

        str19000101System_Date = fc.d日付関係.時間HM(サービス開始日時, False)
        サービス開始日時 = DateJp.CDate("2099-01-01 " & str19000101System_Date)

        ' For 通院乗降 rows the loaded end time is discarded and set equal to the start.
        If 11 = fc.ToInt(Me.対象_サービス種類, False) AndAlso "2" = Mid(Me.対象_11_介護内容区分, 1, 1) Then
            サービス終了日時 = サービス開始日時
        Else
            str19000101System_Date = fc.d日付関係.時間HM(サービス終了日時, False)
            サービス終了日時 = DateJp.CDate("2099-01-01 " & str19000101System_Date)
            If サービス開始日時 > サービス終了日時 Then
                サービス終了日時 = DateJp.CDate(fc.d日付関係.西暦YMD(DateSerial(fc.d日付関係.西暦Y_Int(DateJp.CDate("2099-01-01")), fc.d日付関係.西暦M_Int(DateJp.CDate("2099-01-01")), fc.d日付関係.日付D_Int(DateJp.CDate("2099-01-01")) + 1)) & " " & str19000101System_Date)
            End If
        End If
    End Sub

    Public Sub SaveData_Ado(adoObj As cAdo)
        ' Both foreign keys must be set before saving, since the key below is built from them.
        Debug.Assert("" <> Me.FK_利用者, "FK_利用者が未設定")
        Debug.Assert(0 < Me.FK_計画_基準, "FK_計画_基準が未設定")

        Dim riyouId As cCashRiyosya = mCashManager.Get利用者情報(Me.FK_利用者)
        ' Joins the user's simei, the plan base key and the first six characters of 更新キー: S1, 7
        ' and a1b2c3d4-... give S1_7_a1b2c3.
        Me.PK_計画_居宅週間 = riyouId.simei & "_" & Me.FK_計画_基準 & "_" & Mid(Me.更新キー, 1, 6)

        ' Outside the 居宅サービス計画 tab, the type number on this object, except type 99, is
        ' overwritten with its numbered name, with ":" replaced by ".", before saving.
        If Run.MajorNo <> en.タブボタン_番号.居宅サービス計画 AndAlso 99 <> fc.ToInt(Me.対象_サービス種類, False) Then
            Me.対象_サービス種類 = Replace(c請求_基本.Getサービス種類名称(fc.ToInt(Me.対象_サービス種類, False), en.Getサービス種類名称_オプション.番号つき, False), ":", ".")
        End If
        Dim fld As System.Reflection.FieldInfo
        Dim t As Type = Me.GetType
        If Information.UBound(mPublicFieldList) < 0 Then
            mPublicFieldList = mClassPool.GetClassPool(t)
        End If

        Dim c As String
        For Each fld In mPublicFieldList
            With (fld)
                c = cデータ_基本.Convertフィールド名(FCLib.en.フィールド名_変換モード.フィールド名からDB列名, fld.Name)
                If fld.FieldType.Name = "String" Then
                    adoObj.SetString(c, fld.GetValue(Me))
                ElseIf fld.FieldType.Name = "Int32" Then
                    adoObj.SetInt(c, fld.GetValue(Me))
                ElseIf fld.FieldType.Name = "DateTime" Then
                    adoObj.SetDate(c, DateJp.CDate(fld.GetValue(Me)))
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Copies every field in the shared list from the source, then assigns a new GUID 更新キー and
    ''' marks the row as new, so a copy never shares its source's key.
    ''' </summary>
    Public Sub Clone(ByRef fromスケジュール As c週間DB_計画書)
        Dim t As Type = Me.GetType
        If Information.UBound(mPublicFieldList) < 0 Then
            mPublicFieldList = mClassPool.GetClassPool(t)
        End If
        Dim fld As System.Reflection.FieldInfo
        For Each fld In mPublicFieldList
            With fld
                .SetValue(Me, .GetValue(fromスケジュール))
            End With
        Next
        With Me
            .更新キー = System.Guid.NewGuid.ToString
            .Is新規スケジュール = True
        End With
    End Sub

    ''' <summary>
    ''' True only if every checked attribute matches and then the first two type characters and the
    ''' start hour and minute match too; any earlier mismatch leaves the result False.
    ''' </summary>
    Public Function Equals_スケジュール一致(targetData As c週間DB_計画書, _
                                            Optional is曜日は無視する As Boolean = False) As Boolean
        Dim ii As c週間DB_計画書 = targetData
        Equals_スケジュール一致 = True
        ' End time is skipped when the target is a 通院乗降 row, whose end equals its start.
        If Not ii.Is通院乗降 Then
            If fc.d日付関係.時間HM(Me.サービス終了日時, False) <> fc.d日付関係.時間HM(ii.サービス終了日時, False) Then
                Equals_スケジュール一致 = False
            End If
        End If
        If is曜日は無視する = False Then
            If Me.対象_曜日 <> ii.対象_曜日 Then
                Equals_スケジュール一致 = False
            End If
        End If
        ' Care content code counts only for type 11, and the full type string only for type 99,
        ' whose type carries the non-insurance service name after 99.
        If 11 = fc.ToInt(Me.対象_サービス種類, False) Then
            If Me.対象_11_介護内容区分 <> ii.対象_11_介護内容区分 Then
                Equals_スケジュール一致 = False
            End If
        End If
        If 99 = fc.ToInt(Me.対象_サービス種類, False) Then
            If Me.対象_サービス種類 <> ii.対象_サービス種類 Then
                Equals_スケジュール一致 = False
            End If
        End If
        ' The small multi-function service category counts only when that edition is licensed.
        If fc.Is小規模多機能版_認証済み Then
            If Me.対象_7X_小規模多機能_サービス種別 <> ii.対象_7X_小規模多機能_サービス種別 Then
                Equals_スケジュール一致 = False
            End If
        End If

        If Equals_スケジュール一致 Then
            If Mid(Me.対象_サービス種類, 1, 2) <> Mid(ii.対象_サービス種類, 1, 2) Then
                Return False
            End If
            'サービス種類は同じ(介護内容区分単位)
            '開始時間だけの比較
            If fc.d日付関係.時間HM(Me.サービス開始日時, False) = fc.d日付関係.時間HM(ii.サービス開始日時, False) Then
                Return True
            End If
            Return False
        End If
    End Function


    ''' <summary>
    ''' Merges edited rows into the original list, with the reference row as the pre-change data and
    ''' i変更後の曜日リスト as its new weekdays. Lists are changed only after the loop, because they are
    ''' being enumerated. Remaining new rows get the reference's foreign keys and are appended.
    ''' </summary>
    Public Shared Sub 計画書DBリストのマージ(i変更前の参考データ As c週間DB_計画書, _
                                  i変更後の曜日リスト As List(Of String), _
                                  ByRef iOrg週間DBリスト As List(Of c週間DB_計画書), _
                                  ByRef iNew週間DBリスト As List(Of c週間DB_計画書) _
                                  )
        Dim delList As New List(Of c週間DB_計画書)
        Dim putList As New List(Of c週間DB_計画書)
        For Each org週間DB As c週間DB_計画書 In iOrg週間DBリスト
            Dim isExist As Boolean = False
            Dim 参考も曜日を差し替え As c週間DB_計画書 = New c週間DB_計画書
            参考も曜日を差し替え.Clone(i変更前の参考データ)
            For Each 曜日 As String In i変更後の曜日リスト
                ' Single-character weekdays are expanded, so 月 becomes 月曜日 and compares equal with
                ' full weekday names.
                If 曜日.Length = 1 Then 曜日 &= "曜日"
                参考も曜日を差し替え.対象_曜日 = 曜日
                ' The clone carries the reference's times and types with this weekday, so this
                ' asks whether the original matches the reference on any new weekday.
                If org週間DB.Equals_スケジュール一致(参考も曜日を差し替え) Then
                    isExist = True
                    Exit For
                End If
            Next
            If isExist Then
                'すでにある場合
                For Each put週間DB In iNew週間DBリスト
                    ' Only the first new row on the same weekday is examined; an original with no
                    ' such row is kept unchanged.
                    If put週間DB.対象_曜日 = org週間DB.対象_曜日 Then
                        If org週間DB.Equals_スケジュール一致(put週間DB) Then
                            If org週間DB.対象_サービス事業所名 = put週間DB.対象_サービス事業所名 Then
                                ' Same schedule and same business: the original stays and the
                                ' duplicate new row is withdrawn from the rows to add.
                                putList.Add(put週間DB)
                            Else
                                delList.Add(org週間DB)
                            End If
                        Else
                            delList.Add(org週間DB)
                        End If
                        Exit For
                    End If
                Next
            Else
                '削除された週間が、参考に選択されていた対象の場合、削除対象に追加
                If i変更前の参考データ.更新キー = org週間DB.更新キー Then
                    delList.Add(org週間DB)
                End If
            End If
        Next
        For Each delData As c週間DB_計画書 In delList
            iOrg週間DBリスト.Remove(delData)
        Next
        For Each delData As c週間DB_計画書 In putList
            iNew週間DBリスト.Remove(delData)
        Next
        For Each putData As c週間DB_計画書 In iNew週間DBリスト
            With putData
                .FK_利用者 = i変更前の参考データ.FK_利用者
                .FK_計画_基準 = i変更前の参考データ.FK_計画_基準
            End With
            iOrg週間DBリスト.Add(putData)
        Next
    End Sub

    ''' <summary>
    ''' Replaces the output list, keeping only prevention service types when is予防 is True and only
    ''' non-prevention types otherwise.
    ''' </summary>
    Public Shared Sub プラン週間から計画書スケジュールを作成(iFK_計画_基準 As Integer, _
                                                              is予防 As Boolean, _
                                                              プラン週間リスト As List(Of c週間DB_データ), _
                                                              ByRef 計画書週間リスト As List(Of c週間DB_計画書))
        計画書週間リスト = New List(Of c週間DB_計画書)
        For Each プラン_週間 In プラン週間リスト
            Dim s予防と介護 As Boolean = False
            If is予防 Then
                If c請求_基本.Is予防サービス種類(プラン_週間.対象_サービス種類) Then
                    s予防と介護 = True
                End If
            Else
                If c請求_基本.Is予防サービス種類(プラン_週間.対象_サービス種類) = False Then
                    s予防と介護 = True
                End If
            End If

            If s予防と介護 Then
                Dim r As New c週間DB_計画書
                With r
                    ' Each row gets a fresh GUID key, while its PK comes from the plan row;
                    ' SaveData_Ado rebuilds the PK on save.
                    .更新キー = System.Guid.NewGuid.ToString
                    .PK_計画_居宅週間 = プラン_週間.PK_プラン_居宅週間
                    .FK_計画_基準 = iFK_計画_基準
                    .FK_利用者 = プラン_週間.FK_利用者

                    .サービス開始日時 = プラン_週間.サービス開始日時
                    .サービス終了日時 = プラン_週間.サービス終了日時
                    .対象_サービス種類 = プラン_週間.対象_サービス種類
                    .対象_曜日 = プラン_週間.対象_曜日
                    .対象_11_介護内容区分 = プラン_週間.対象_11_介護内容区分
                    Dim jig As cCashJigyosyo
                    jig = mCashManager.Get_サービス事業所情報_PK_Key(プラン_週間.FK_サービス事業所)
                    .対象_サービス事業所名 = jig.GetKobetuMeisyo(.対象_サービス種類)
                    If fc.Is小規模多機能版_認証済み Then
                        .対象_7X_小規模多機能_サービス種別 = プラン_週間.対象_7X_小規模多機能_サービス種別
                    End If
                    ' Type 99 becomes 99. plus the non-insurance service name, with no business
                    ' name, so Equals_スケジュール一致 tells such rows apart by name.
                    If 99 = fc.ToInt(.対象_サービス種類, False) Then
                        .対象_サービス種類 = "99." & プラン_週間.保険外サービス名称
                        .対象_サービス事業所名 = ""
                    End If
                End With
                計画書週間リスト.Add(r)
            End If
        Next
    End Sub
End Class
