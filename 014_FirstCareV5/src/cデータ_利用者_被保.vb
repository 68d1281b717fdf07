' Holds one care-insurance certificate record for a service user, saves and deletes it through the
' base data class, and prints it as a three-face certificate. On save, SaveData_Lock直後 builds the
' key of a new record, and SaveData_Ado then calls remake保険証データ after the base save. That method
' reloads all of the user's certificates and sorts them newest first. It trims or extends their
' recognised end dates against each other, and it stops the save when monthly schedules or results
' in the edited certificate's period clash with its care level or insurer, unless Shift is held.
' Deleting runs the same reconciliation over the records that remain, and both paths then refresh
' the user's cached information. Print被保険者証 builds a flat list of print cells, draws each face
' with its own method inside a frame that print面別_背景枠 shrinks, and hands the list to the preview.
Imports FCLib

Public Class cデータ_利用者_被保
    Inherits cデータ_基本
    '-----------------------------------------------------------------------------
    '利用者情報_被保険者証オブジェクト
    '-----------------------------------------------------------------------------

#Region "データ項目"

    Public ログ更新情報 As String

    ''' <summary>
    ''' Primary key. For a new record, SaveData_Lock直後 builds it from the selected user key, both
    ''' insurance numbers and two period dates; an existing record keeps its key.
    ''' </summary>
    Public PK_被保険者証 As String
    ''' <summary>
    ''' Owning user's key. remake保険証データ selects every certificate by this value, the schedule scan
    ''' filters by it, and a new record takes it from the selected user key.
    ''' </summary>
    Public FK_利用者 As String

    ''' <summary>
    ''' Insurer number: part of a new record's key, compared with each independent-service schedule
    ''' row's insurer, and spread one character per box on face one.
    ''' </summary>
    Public 保険者番号 As String
    ''' <summary>
    ''' Insured number: part of a new record's key and printed on face one after passing through
    ''' ConvertSecretString.
    ''' </summary>
    Public 被保険者番号 As String
    Public 認定申請_状態 As String
    ''' <summary>
    ''' Care level text. The exact values 要支援１, 要支援２ and 事業対象者 switch the schedule checks in
    ''' remake保険証データ, and a value containing 要支援 or 事業対象者 changes which support rows face three
    ''' prints.
    ''' </summary>
    Public 要介護状態区分等 As String
    ''' <summary>
    ''' Recognised period. When mAdo.isNullDate reports either date empty, the key, the sort, the
    ''' trimming and the schedule window all fall back to the display period. remake保険証データ may
    ''' rewrite the end date of any of the user's certificates.
    ''' </summary>
    Public 認定の有効期間_開始 As Date '←被保険者証に記載されている有効期間
    Public 認定の有効期間_終了 As Date '←被保険者証に記載されている有効期間

    ''' <summary>
    ''' Display period. It is the fallback whenever a recognised date is empty. It is also the floor
    ''' when the newest certificate's recognised end is extended, and the limit when an older
    ''' certificate's gap is closed.
    ''' </summary>
    Public 表示_有効期間_開始 As Date '←請求単位のグリッドに表示される期間開始
    Public 表示_有効期間_終了 As Date '←請求単位のグリッドに表示される期間終了

    ''' <summary>
    ''' Differing-insurer period pair. When its start is set, it comes first in both printed-period
    ''' properties. remake保険証データ copies a set pair onto another certificate whose display period
    ''' equals it and whose own pair is empty.
    ''' </summary>
    Public 保険者番号が異なるときの_認定の有効期間_開始日 As Date
    Public 保険者番号が異なるときの_認定の有効期間_終了日 As Date

    ''' <summary>
    ''' Issue date, printed on face one; when its formatted era slot is blank the text is re-spaced
    ''' before printing.
    ''' </summary>
    Public 交付年月日 As Date
    Public 認定年月日 As Date

    '住所記録
    Public 住所_郵便番号 As String
    ''' <summary>
    ''' The four address parts are joined in this order and wrapped for face one. At most five
    ''' wrapped lines print, with an ellipsis when more text remains.
    ''' </summary>
    Public 住所_都道府県 As String
    Public 住所_市区町村 As String
    Public 住所_その他 As String
    Public 住所_その他2 As String

    '被保険者記録
    Public 支援事業者_番号1 As String
    ''' <summary>
    ''' Date printed as the 届出年月日 line under the first support provider on face three; the three
    ''' numbered sets are used only when the care level is neither a support level nor 事業対象者.
    ''' </summary>
    Public 支援事業者_名称1_届出年月日 As Date
    Public 支援事業者_担当者1 As String

    Public 支援事業者_番号2 As String
    Public 支援事業者_名称2_届出年月日 As Date
    Public 支援事業者_担当者2 As String

    Public 支援事業者_番号3 As String
    Public 支援事業者_名称3_届出年月日 As Date
    Public 支援事業者_担当者3 As String

    Public 自社給付管理_1_2 As Boolean
    Public 自社給付管理_2_3 As Boolean

    '区分等情報
    Public 区分_訪問通所_サービス種類1 As String
    ''' <summary>
    ''' Up to three service types with their limits, printed as the type table on face two. A limit
    ''' of zero or less leaves its amount cell blank.
    ''' </summary>
    Public 区分_訪問通所_サービス種類1限度額 As Integer
    Public 区分_訪問通所_サービス種類2 As String
    Public 区分_訪問通所_サービス種類2限度額 As Integer
    Public 区分_訪問通所_サービス種類3 As String
    Public 区分_訪問通所_サービス種類3限度額 As Integer

    '給付制限記録　前
    Public 給付制限_内容1 As String
    Public 給付制限_区分1 As String
    ''' <summary>
    ''' Benefit rate. SaveData_Ado turns 0 into Integer.MinValue before the base save, and make制限内容
    ''' prints a rate only when it is above zero.
    ''' </summary>
    Public 給付制限_給付率1 As Integer
    Public 給付制限_内容1開始日付 As Date
    Public 給付制限_内容1終了日付 As Date
    ''' <summary>
    ''' Passed with 区分1 to Is給付制限, which decides whether restriction 1 is printed on face three at
    ''' all.
    ''' </summary>
    Public 給付制限_給付内容1 As String

    Public 給付制限_内容2 As String
    Public 給付制限_区分2 As String
    Public 給付制限_給付率2 As Integer
    Public 給付制限_内容2開始日付 As Date
    Public 給付制限_内容2終了日付 As Date
    Public 給付制限_給付内容2 As String

    Public 給付制限_内容3 As String
    Public 給付制限_区分3 As String
    Public 給付制限_給付率3 As Integer
    Public 給付制限_内容3開始日付 As Date
    Public 給付制限_内容3終了日付 As Date
    Public 給付制限_給付内容3 As String

    '介護保険施設記録　前
    Public 介護保険施設_1種類 As String
    ''' <summary>
    ''' Facility records for face three. The type text prints without its first three characters,
    ''' and the name is wrapped into at most two lines.
    ''' </summary>
    Public 介護保険施設_1名称 As String
    Public 介護保険施設_1入所年月日 As Date
    Public 介護保険施設_1退所年月日 As Date
    Public 介護保険施設_2種類 As String
    Public 介護保険施設_2名称 As String
    Public 介護保険施設_2入所年月日 As Date
    Public 介護保険施設_2退所年月日 As Date
    ''' <summary>
    ''' Used as the primary key for the provider lookup when face three prints a 46 or AF support
    ''' row.
    ''' </summary>
    Public 地域包括支援センター事業者番号 As String '←介護予防支援委託時に使う
    Public 地域包括支援センター担当者専門員番号 As String '←介護予防支援委託時に使う
    Public 認知症 As String
    ''' <summary>
    ''' Wrapped at width 14 and printed as at most eight lines on face two.
    ''' </summary>
    Public 認定審査会の意見 As String

    ''' <summary>
    ''' When True, Is保存時に新規追加確認必要 reports that no confirmation before adding a new record is needed.
    ''' </summary>
    Private mIs新規追加_不可 As Boolean = False

    ''' <summary>
    ''' Picks the start date printed on the certificate. It tries the differing-insurer start, then
    ''' the display start, then the recognised start, and moves to the next only when
    ''' mAdo.isNullDate reports the current one empty. Example: an empty differing start and a set
    ''' display start return the display start, even when a recognised start also exists.
    ''' </summary>
    Public ReadOnly Property _被保険者証記載期間_開始日() As Date
        Get
            Dim ret As Date = 保険者番号が異なるときの_認定の有効期間_開始日
            If mAdo.isNullDate(ret) Then
                ret = 表示_有効期間_開始
                If mAdo.isNullDate(ret) Then
                    ret = 認定の有効期間_開始
                End If
            End If
            Return ret
        End Get
    End Property
    ''' <summary>
    ''' Same fallback order for the end date. Faces one and two print this value, and face two
    ''' compares it with the split month to decide between one and two limit rows.
    ''' </summary>
    Public ReadOnly Property _被保険者証記載期間_終了日() As Date
        Get
            Dim ret As Date = 保険者番号が異なるときの_認定の有効期間_終了日
            If mAdo.isNullDate(ret) Then
                ret = 表示_有効期間_終了
                If mAdo.isNullDate(ret) Then
                    ret = 認定の有効期間_終了
                End If
            End If
            Return ret
        End Get
    End Property
    Public Property Is新規追加_不可 As Boolean
        Get
            Return mIs新規追加_不可
        End Get
        Set(value As Boolean)
            mIs新規追加_不可 = value
        End Set
    End Property

#End Region

#Region "初期化等"
    ''' <summary>
    ''' Returns the runtime type, so an instance of a derived class reports the derived class rather
    ''' than this one.
    ''' </summary>
    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' Builds a one-line summary. It lists the user name from the cache and the user key, both
    ''' insurance numbers, the status and care level, and the first support provider with its
    ''' notification date. It adds the regional centre number, then the recognised and display
    ''' periods in era form. Declared Shadows, so it runs only when called through this type, not
    ''' through an Object reference.
    ''' </summary>
    Public Shadows Function ToString() As String
        Dim s As String = ""
        s &= mCashManager.Get利用者情報(FK_利用者).simei & "(" & FK_利用者 & ") "
        s &= "保:" & 保険者番号 & " 被保:" & 被保険者番号 & " " & 認定申請_状態 & " " & 要介護状態区分等
        s &= "支援:" & 支援事業者_番号1 & " 届出:" & fc.d日付関係.和暦YMD(支援事業者_名称1_届出年月日, False) & " 包括:" & 地域包括支援センター事業者番号
        s &= " 期間:" & fc.d日付関係.和暦YMD(認定の有効期間_開始, False) & " ～ " & fc.d日付関係.和暦YMD(認定の有効期間_終了, False)
        s &= " <表示>:" & fc.d日付関係.和暦YMD(表示_有効期間_開始, False) & " ～ " & fc.d日付関係.和暦YMD(表示_有効期間_終了, False)
        Return s
    End Function

    ''' <summary>
    ''' Binds to the table M_利用者情報_被保険者証 with no item list. remake保険証データ creates each reloaded row
    ''' through this constructor, and the same table name is used for the direct updates there.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, "M_利用者情報_被保険者証")
    End Sub

    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        Me.ModifyList("PK_被保険者証")
        Me.ModifyList("FK_利用者")
        '2015/03/03追加
        Me.ModifyList("認定の有効期間_開始")
        Me.ModifyList("認定の有効期間_終了")
        Me.ModifyList("保険者番号が異なるときの_認定の有効期間_開始日")
        Me.ModifyList("保険者番号が異なるときの_認定の有効期間_終了日")

        Me.ModifyList("給付制限_給付内容1")
        Me.ModifyList("給付制限_給付内容2")
        Me.ModifyList("給付制限_給付内容3")
    End Sub

    Public Overrides Sub ClearData()
        MyBase.ClearData()
    End Sub
#End Region

#Region "更新共通処理"
    ''' <summary>
    ''' Returns the inverse of Is新規追加_不可 and leaves oMsgInf unchanged.
    ''' </summary>
    Public Overrides Function Is保存時に新規追加確認必要(ByRef oMsgInf As String) As Boolean
        Return Not Is新規追加_不可
    End Function

    ''' <summary>
    ''' Runs after the lock and before SaveData_Ado. Only for a new record, it assigns the primary
    ''' key and FK_利用者 from the currently selected user. If either recognised date is empty, both
    ''' key dates switch to the display period together, so the key never mixes sources. Example:
    ''' user key K, insurer 123456, insured number 0000000001 and empty recognised dates give
    ''' K_123456_0000000001_, then the two display dates as 西暦YMD renders them, joined by
    ''' underscores. Always returns True.
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(adoObj As cAdo, isNew As Boolean) As Boolean
        Dim base更新キー As String = mFirstCare_共通情報.Selected利用者Key

        Dim bangou1 As Date = 認定の有効期間_開始
        Dim bangou2 As Date = 認定の有効期間_終了
        If isNew Then
            If mAdo.isNullDate(bangou1) Or mAdo.isNullDate(bangou2) Then
                bangou1 = 表示_有効期間_開始
                bangou2 = 表示_有効期間_終了
            End If
            PK_被保険者証 = base更新キー & "_" & 保険者番号 & "_" & 被保険者番号 & "_" & fc.d日付関係.西暦YMD(bangou1) & "_" & fc.d日付関係.西暦YMD(bangou2)
            Me.FK_利用者 = base更新キー
        End If
        Return True
    End Function
    ''' <summary>
    ''' Saves through the base class, then reconciles the user's certificates and refreshes the
    ''' cache. If the base save or the reconciliation fails, a new record also has 更新キー cleared
    ''' before False is returned, and the cache refresh is skipped.
    ''' </summary>
    Public Overrides Function SaveData_Ado(adoObj As cAdo, isNew As Boolean) As Boolean
        If isNew Then
            '新規の場合　　キーに日付情報が入るのでキー変更を行っている
            '将来はキー変更を行わない仕組み（主キーはシステム自動とする）
        End If
        ' A zero rate becomes Integer.MinValue before the base save. The change stays on this
        ' object, and face three then prints no rate for it because make制限内容 only prints rates
        ' above zero.
        If 給付制限_給付率1 = 0 Then 給付制限_給付率1 = Integer.MinValue
        If 給付制限_給付率2 = 0 Then 給付制限_給付率2 = Integer.MinValue
        If 給付制限_給付率3 = 0 Then 給付制限_給付率3 = Integer.MinValue
        If Not MyBase.SaveData_Ado(adoObj, isNew) Then
            If isNew Then
                更新キー = ""
            End If
            Return False
        End If
        ' Runs after the base save, so the reload inside remake保険証データ already contains this
        ' record. A schedule conflict found there makes the whole save report failure.
        If Not remake保険証データ(adoObj) Then
            If isNew Then
                更新キー = ""
            End If
            Return False
        End If
        ' Refreshes the owning user's cached basic information once reconciliation has succeeded.
        mCashManager.Update管理情報_利用者基本(adoObj, FK_利用者, False)
        Return True
    End Function

    ''' <summary>
    ''' Deletes through the base class, then reconciles the certificates that remain for the same
    ''' user, then refreshes the cache. A failing step returns False and skips the steps after it.
    ''' </summary>
    Public Overrides Function DeleteData_Ado(adoObj As cAdo) As Boolean
        If Not MyBase.DeleteData_Ado(adoObj) Then
            Return False
        Else
            If Not remake保険証データ(adoObj) Then
                Return False
            Else
                mCashManager.Update管理情報_利用者基本(adoObj, FK_利用者, False)
                Return True
            End If
        End If

    End Function

    ''' <summary>
    ''' Reloads every certificate of FK_利用者 and orders them from the latest start. It rewrites
    ''' recognised end dates so each older certificate ends the day before the next newer one
    ''' starts, and runs the schedule checks only for the certificate whose 更新キー matches this
    ''' object. It then writes the dates back and copies differing-insurer periods between records.
    ''' Returns True when the user has none, and returns False only after a conflict is shown while
    ''' Shift is not held.
    ''' </summary>
    Private Function remake保険証データ(adoObj As cAdo) As Boolean
        Dim sTag As Boolean = False
        Dim sWhere As String = String.Format("[FK_利用者] = '{0}'", Replace(FK_利用者, "'", "''"))
        ' Set whenever a record needed a fallback date or an adjusted end; it only decides whether
        ' the write-back pass near the end runs.
        Dim trgtIsUpdate As Boolean = False
        Dim list保険証 As New List(Of cデータ_利用者_被保)

        Dim kaisi As Date
        Dim syuly As Date
        ' Day before the start of the previously processed, newer certificate; older certificates
        ' are trimmed or stretched to this day.
        Dim prev期間末 As Date
        ' Start of the previously processed certificate; an older certificate with the same start
        ' is allowed to keep overlapping.
        Dim nextStartDate As Date

        ' Every query and update here goes through the caller's adoObj, the same object that the
        ' base save or delete was given.
        With adoObj
            .GetRs_SelectAll(SQL_TblName, sWhere, "")
            Do Until .EOF
                ' Each row becomes a new object, so the date edits below change these copies, not
                ' this instance.
                Dim dataObj As New cデータ_利用者_被保
                dataObj.LoadData_Ado(adoObj)
                list保険証.Add(dataObj)
                .MoveNext()
            Loop

            ' A user without certificates has nothing to reconcile or check.
            If list保険証.Count = 0 Then Return True

            '期間の終了日を次のレコードの開始日付前日以降に修正していく
            '区分については後処理に任せる
            list保険証.Sort(New cソート_保険証_開始期間が大きい順)
            ' Example: newest A starts 2024/04/01, older B runs 2023/04/01 to 2024/05/31. Pass 0
            ' sets prev期間末 to 2024/03/31 and nextStartDate to 2024/04/01. Pass 1 finds B ending
            ' after prev期間末 with a different start, so B's recognised end becomes 2024/03/31.
            For i = 0 To list保険証.Count - 1
                ' Using a fallback marks the set for write-back even when no date ends up
                ' changing.
                kaisi = list保険証(i).認定の有効期間_開始
                If mAdo.isNullDate(kaisi) Then
                    kaisi = list保険証(i).表示_有効期間_開始
                    trgtIsUpdate = True
                End If
                syuly = list保険証(i).認定の有効期間_終了
                If mAdo.isNullDate(syuly) Then
                    syuly = list保険証(i).表示_有効期間_終了
                    trgtIsUpdate = True
                End If
                ' The newest certificate is never trimmed. DateSerial with day 0 rolls back to the
                ' previous month's last day, so a 2024/04/01 start gives 2024/03/31. Its
                ' recognised end is only raised to the display end when it is earlier.
                If i = 0 Then
                    '先頭は異常データ処理しない
                    prev期間末 = DateSerial(fc.d日付関係.西暦Y_Int(kaisi), fc.d日付関係.西暦M_Int(kaisi), fc.d日付関係.日付D_Int(kaisi) - 1)
                    If syuly < list保険証(i).表示_有効期間_終了 Then
                        list保険証(i).認定の有効期間_終了 = list保険証(i).表示_有効期間_終了
                        trgtIsUpdate = True
                    End If
                Else
                    '２件目以降は異常データ処理する
                    If syuly < prev期間末 Then
                        ' Gap case: the certificate ends before the day before the newer start. It
                        ' is stretched to that day only when that day does not pass its display
                        ' end. Example: end 2024/01/31, display end 2024/03/31 and newer start
                        ' 2024/04/01 give an end of 2024/03/31.
                        If prev期間末 <= list保険証(i).表示_有効期間_終了 Then
                            list保険証(i).認定の有効期間_終了 = prev期間末
                            trgtIsUpdate = True
                        End If
                    ElseIf prev期間末 < syuly Then
                        If nextStartDate <> kaisi Then
                            '区分変更は１日で行える
                            list保険証(i).認定の有効期間_終了 = prev期間末
                            trgtIsUpdate = True
                        End If
                    End If
                    ' Taken from this certificate's start so that the next, older certificate is
                    ' measured against it.
                    prev期間末 = DateSerial(fc.d日付関係.西暦Y_Int(kaisi), fc.d日付関係.西暦M_Int(kaisi), fc.d日付関係.日付D_Int(kaisi) - 1)
                End If
                ' Kept for the next pass, where it is compared with the older certificate's start
                ' to allow same-day overlaps.
                nextStartDate = kaisi

                ' Flags taken from the reloaded record's care level: isYaku for the two support
                ' levels and isJigyoTaisyou for 事業対象者. Both drive the schedule classification
                ' below.
                Dim isYaku As Boolean = False
                If "要支援１" = list保険証(i).要介護状態区分等 OrElse "要支援２" = list保険証(i).要介護状態区分等 Then
                    isYaku = True
                End If
                Dim isJigyoTaisyou As Boolean = False
                If "事業対象者" = list保険証(i).要介護状態区分等 Then
                    isJigyoTaisyou = True
                End If

                ' Schedule checks run only for the reloaded certificate whose 更新キー equals this
                ' object's; the other certificates are only date-adjusted.
                If 更新キー = list保険証(i).更新キー Then
                    Dim BADサービス As String = ""
                    Dim BAD総合事業 As String = ""
                    Dim BAD独自A As String = ""
                    Dim isAlertShow As Boolean = False
                    ' The weekly table is listed, but the loop skips it after computing the
                    ' window, so only the monthly plan and monthly results tables are scanned.
                    Dim tableList() As String = New String() {"T_予定管理_居宅週間", "T_予定管理_居宅月間", "T_実績管理_居宅_月間"}
                    Dim isUpdate総合事業 As Boolean = False
                    Dim isUpdate総合事業_隔月 As Boolean = False
                    Dim _上限開始 As Date
                    Dim _上限終了 As Date
                    Dim Listデータ_予防プラン As New List(Of String)
                    Dim List事業者 As New List(Of String)
                    Dim List要介護度 As New List(Of String)
                    Dim SQLプランWhere As New _SS(Of cSqlString)(True)
                    Dim SQL実績Where As New _SS(Of cSqlString)(True)
                    SQLプランWhere(61) = New cSqlString
                    SQLプランWhere(65) = New cSqlString
                    SQLプランWhere(66) = New cSqlString
                    SQL実績Where(61) = New cSqlString
                    SQL実績Where(65) = New cSqlString
                    SQL実績Where(66) = New cSqlString
                    For Each tblName As String In tableList
                        ' Scan window: the recognised start, or the display start when it is
                        ' empty, up to the end date, or display end, at 23:59:59, so services on
                        ' the last day fall inside.
                        _上限開始 = DateJp.CDate(fc.d日付関係.西暦YMD(list保険証(i).認定の有効期間_開始))
                        If mAdo.isNullDate(list保険証(i).認定の有効期間_開始) Then
                            _上限開始 = DateJp.CDate(fc.d日付関係.西暦YMD(list保険証(i).表示_有効期間_開始))
                        End If
                        _上限終了 = DateJp.CDate(fc.d日付関係.西暦YMD(list保険証(i).認定の有効期間_終了) & _
                                                  " 23:59:59")
                        If mAdo.isNullDate(list保険証(i).認定の有効期間_終了) Then
                            _上限終了 = DateJp.CDate(fc.d日付関係.西暦YMD(list保険証(i).表示_有効期間_終了) & _
                                                      " 23:59:59")
                        End If
                        Dim _開始月 As Integer = 0
                        Dim _終了月 As Integer = 0
                        ' Partial first and last months. _開始月 is set only when the window starts
                        ' after day 1, and _終了月 only when it ends before month end; otherwise they
                        ' stay 0 and match no row. Example: a window from 2024/04/15 to 2025/03/31
                        ' sets only _開始月, to April 2024's year-month value.
                        If 1 <> fc.d日付関係.日付D_Int(_上限開始) Then _開始月 = fc.d日付関係.西暦YM_Int(_上限開始)
                        If fc.d日付関係.日付D_Int(fc.d日付関係.月末(_上限終了)) <> fc.d日付関係.日付D_Int(_上限終了) Then
                            _終了月 = fc.d日付関係.西暦YM_Int(_上限終了)
                        End If

                        Dim 更新キー開始月 As String = FK_利用者 & "_" & fc.d日付関係.西暦YM_Int(list保険証(i).認定の有効期間_開始) & "_0"
                        Dim 更新キー終了月 As String = FK_利用者 & "_" & fc.d日付関係.西暦YM_Int(list保険証(i).認定の有効期間_終了) & "_9"

                        If tblName = "T_予定管理_居宅週間" Then
                            Continue For
                        End If
                        ' strPre labels each message with the table it came from, and it also
                        ' selects whether the plan or the results main key is collected below.
                        Dim strPre As String = "月間スケジュール"
                        If "T_実績管理_居宅_月間" = tblName Then
                            strPre = "スケジュール実績"
                        End If
                        ' Reads this user's rows with a service start inside the window, ordered
                        ' by start time and service type.
                        If Not mAdo.isNullDate(_上限開始) Then
                            .GetRs_SelectAll(tblName, String.Format("[FK_利用者] = '{0}' And [サービス開始日時] Between '{1}' And '{2}'", _
                                                                             Replace(FK_利用者, "'", "''"), _上限開始, _上限終了), "[サービス開始日時], [対象_サービス種類]")
                            Do Until .EOF
                                ' The service type is the first two characters of 対象_サービス種類. Rows
                                ' with code 99 skip every check and go straight to Next_row.
                                Dim cell_サービス種類 As String = Mid(.GetString("対象_サービス種類"), 1, 2)

                                If "99" = cell_サービス種類 Then
                                    GoTo Next_row
                                End If
                                Dim d開始日時 As DateTime = .GetDate("サービス開始日時")
                                Dim l利用者 As String = .GetString("FK_利用者")
                                ' Address-exception status at the service start. While it applies,
                                ' the insurer-mismatch branch is not entered for independent
                                ' services.
                                Dim is_住所地 As Boolean = Listデータ_利用者_住所地特例.キャッシュList.is住所地特例適用中(d開始日時, l利用者)

                                ' Care-level mismatch in any of three cases. A preventive type
                                ' outside 総合事業 is scheduled while the certificate is not a support
                                ' level. A 総合事業 type is scheduled while it is neither a support
                                ' level nor 事業対象者. A non-preventive type is scheduled while it is
                                ' either one. Example: a non-preventive type under 要支援１ matches
                                ' the third case.
                                If (c請求_基本.Is予防サービス種類(cell_サービス種類) _
                                    AndAlso Not c請求_基本.Is総合事業サービス種類(cell_サービス種類) _
                                    AndAlso Not isYaku) _
                                    OrElse (c請求_基本.Is総合事業サービス種類(cell_サービス種類) _
                                    AndAlso Not isYaku AndAlso Not isJigyoTaisyou) _
                                    OrElse (Not c請求_基本.Is予防サービス種類(cell_サービス種類) _
                                    AndAlso (isYaku OrElse isJigyoTaisyou)) Then

                                    BADサービス = "●介護度不一致のスケジュール：あり"
                                    isAlertShow = True
                                    ' Each conflict line names the table, the raw service type and
                                    ' the start date in era form; care-level lines also give this
                                    ' certificate's care level.
                                    Listデータ_予防プラン.Add(strPre & _
                                                     "：●介護給付と介護予防の矛盾:" & _
                                                     .GetString("対象_サービス種類") & "【" & _
                                                     fc.d日付関係.和暦YMD(.GetDate("サービス開始日時"), False) & _
                                                     "】 被保険者証の区分：" & 要介護状態区分等)
                                ElseIf (c請求_基本.is総合事業_独自A2A6サービス(cell_サービス種類) _
                                            OrElse c請求_基本.is総合事業_独自定率サービス(cell_サービス種類) _
                                            OrElse c請求_基本.is総合事業_独自定額サービス(cell_サービス種類)) _
                                            AndAlso is_住所地 = False Then
                                    '独自サービスの保険者の矛盾チェック
                                    If .GetString("対象_総合事業_保険者番号") <> 保険者番号 Then
                                        ' Both insurers are looked up only for the message text,
                                        ' and a missing cache entry prints an empty name rather
                                        ' than failing.
                                        Dim work_保険者 As cデータ_保険者 = mCashManager.Get保険者_From保険者番号(.GetString("対象_総合事業_保険者番号"))
                                        BAD総合事業 = "●保険者不一致のスケジュール：あり"
                                        isAlertShow = True
                                        Dim target保険者 As cデータ_保険者 = mCashManager.Get保険者_From保険者番号(保険者番号)
                                        List事業者.Add(strPre & _
                                                        "：●保険者の矛盾:" & _
                                                        .GetString("対象_サービス種類") & "【" & _
                                                        fc.d日付関係.和暦YMD(.GetDate("サービス開始日時"), False) & _
                                                        "】スケジュールの保険者：" & If(work_保険者 IsNot Nothing, work_保険者.保険者番号 & work_保険者.保険者名, "").ToString & " 被保険者証の保険者：" & 保険者番号 & If(target保険者 IsNot Nothing, target保険者.保険者名, "").ToString)
                                    End If
                                ElseIf isYaku Then
                                    ' For a support level, rows of type 61, 65 or 66 have their
                                    ' plan or results main key added to the collection for that
                                    ' type.
                                    If "61" = cell_サービス種類 _
                                        OrElse "65" = cell_サービス種類 _
                                        OrElse "66" = cell_サービス種類 Then

                                        ' Only rows in the partial first or last month qualify, so
                                        ' a certificate that starts on day 1 and ends at month end
                                        ' collects none.
                                        If _開始月 = fc.d日付関係.西暦YM_Int(.GetDate("サービス開始日時")) OrElse _終了月 = fc.d日付関係.西暦YM_Int(.GetDate("サービス開始日時")) Then
                                            If "月間スケジュール" = strPre Then
                                                SQLプランWhere(cell_サービス種類).Add(.GetString("FK_プラン_メイン"), True, "", ",", "")
                                            Else
                                                SQL実績Where(cell_サービス種類).Add(.GetString("FK_実績_メイン"), True, "", ",", "")
                                            End If
                                        End If
                                    End If
                                End If

                                ' The independent-service check runs for every such row, even when
                                ' a branch above already matched it. The service-code master entry
                                ' must carry 2 in the flag for this certificate's care level. Any
                                ' other value under 要支援１, 要支援２ or 事業対象者 is a conflict, and other
                                ' care levels never fail this check.
                                If c請求_基本.is総合事業_独自A2A6サービス(cell_サービス種類) _
                                                OrElse c請求_基本.is総合事業_独自定率サービス(cell_サービス種類) _
                                                OrElse c請求_基本.is総合事業_独自定額サービス(cell_サービス種類) Then

                                    ' Looks up the master by the row's 総合事業 insurer, start time,
                                    ' type and service code; when there is no entry, the row is
                                    ' not checked.
                                    Dim data As cデータ_登録情報_総合事業サービスコード = _
                                                        Ver4対応_サービスコード.get総合事業サービス_独自サービスコード( _
                                                                                         .GetString("対象_総合事業_保険者番号"), _
                                                                                         d開始日時, _
                                                                                         cell_サービス種類, _
                                                                                         .GetString("対象_サービスコード"))
                                    If data IsNot Nothing Then
                                        '新しいルール
                                        If (要介護状態区分等 = "要支援１" AndAlso fc.ToInt(data.要支援１受給者実施区分, False) <> 2) _
                                            OrElse (要介護状態区分等 = "要支援２" AndAlso fc.ToInt(data.要支援２受給者実施区分, False) <> 2) _
                                            OrElse (要介護状態区分等 = "事業対象者" AndAlso fc.ToInt(data.事業対象者実施区分, False) <> 2) Then
                                            BAD独自A = "●介護度不一致のスケジュール：あり"
                                            isAlertShow = True
                                            ' Records whether the latest conflicting row is an
                                            ' A2A6 type; this value picks which message box text
                                            ' is shown.
                                            isUpdate総合事業_隔月 = c請求_基本.is総合事業_独自A2A6サービス(cell_サービス種類)
                                            List要介護度.Add(strPre & _
                                                             "：●介護度の矛盾:" & _
                                                             .GetString("対象_サービス種類") & _
                                                             " " & data.サービス名称.Trim & _
                                                             "【" & _
                                                             fc.d日付関係.和暦YMD(.GetDate("サービス開始日時"), False) & _
                                                             "】")
                                        End If
                                    End If
                                End If
                                If c請求_基本.is総合事業_独自定率サービス(cell_サービス種類) _
                                            OrElse c請求_基本.is総合事業_独自定額サービス(cell_サービス種類) Then
                                    ' Option codes are slash-separated entries of four code
                                    ' characters followed by six year-month digits. Example:
                                    ' X123202404 gives code X123 and the date 2024/04/01. Empty
                                    ' entries and entries whose digits do not parse as a date are
                                    ' skipped; each valid entry gets the same care-level check.
                                    Dim arrOPT As String = .GetString("対象_総合事業_オプションサービスコード")
                                    For Each sOpt As String In Split(arrOPT, "/")
                                        If "" = sOpt Then Continue For
                                        Dim opt_code As String = Mid(sOpt, 1, 4)
                                        Dim opt_ym As String = Mid(sOpt, 5, 6)
                                        Dim work_temp2 As Date = Nothing
                                        '年月度を表す日付がなくて、日付になりにくい情報があった場合にスキップする
                                        If DateJp.TryParse(Mid(opt_ym, 1, 4) & "/" & Mid(opt_ym, 5, 2) & "/01", work_temp2) Then
                                            Dim data As cデータ_登録情報_総合事業サービスコード = _
                                                                Ver4対応_サービスコード.get総合事業サービス_独自サービスコード( _
                                                                                                 .GetString("対象_総合事業_保険者番号"), _
                                                                                                 work_temp2, _
                                                                                                 cell_サービス種類, _
                                                                                                 opt_code)
                                            If data IsNot Nothing Then
                                                '新しいルール
                                                If (要介護状態区分等 = "要支援１" AndAlso fc.ToInt(data.要支援１受給者実施区分, False) <> 2) _
                                                    OrElse (要介護状態区分等 = "要支援２" AndAlso fc.ToInt(data.要支援２受給者実施区分, False) <> 2) _
                                                    OrElse (要介護状態区分等 = "事業対象者" AndAlso fc.ToInt(data.事業対象者実施区分, False) <> 2) Then
                                                    BAD独自A = "●介護度不一致のスケジュール：あり"
                                                    isAlertShow = True
                                                    List要介護度.Add(strPre & _
                                                                     "：●介護度の矛盾:" & _
                                                                     .GetString("対象_サービス種類") & _
                                                                     " " & data.サービス名称.Trim & _
                                                                     "【" & _
                                                                     fc.d日付関係.和暦YMD(.GetDate("サービス開始日時"), False) & _
                                                                     "】")
                                                End If
                                            End If
                                        End If
                                    Next
                                End If

' Target for code 99 rows, so that they still advance the recordset.
Next_row:
                                .MoveNext()
                            Loop
                        End If
                    Next
                    ' Any conflict halts here. A message box summarises the certificate and the
                    ' kinds of conflict, the detail lines go to a text file, and Notepad opens
                    ' that file.
                    If isAlertShow = True OrElse isUpdate総合事業 Then
                        ' The A2A6 variant asks the user to clear the plan, delete the schedules
                        ' and register them again instead of showing the general text. Both
                        ' variants print a display end of 2099/12/31 as 有効期限なし.
                        If Not isUpdate総合事業_隔月 Then
                            MsgBox("被保険者証の要介護度または保険者と異なるスケジュールが存在する" & If(isUpdate総合事業, "か、" & vbCr & "介護予防で月単位のスケジュールが存在する", "") & "ため、" & vbCr & _
                               "被保険者証を保存できません。" & vbCr & _
                               "「ＯＫ」で、エラー内容をテキスト出力します。" & vbCr & vbCr & _
                               "●被保険者証【" & fc.d日付関係.和暦YMD(list保険証(i).表示_有効期間_開始, False) & " ～ " & _
                                             If(list保険証(i).表示_有効期間_終了 = #12/31/2099#, "有効期限なし", fc.d日付関係.和暦YMD(list保険証(i).表示_有効期間_終了, False)).ToString & _
                               "】区分：" & list保険証(i).要介護状態区分等 & vbCr & _
                               BADサービス & vbCr & _
                               BAD総合事業)
                        Else
                            MsgBox("独自サービスの場合はパターンが複数あるので、自動読み替えができません。" & vbCr & _
                                   "月間個人予定画面でプランのクリアをしスケジュールを削除してから新しい" & vbCr & _
                                   "要介護で被保険者証を保存し、その後スケジュールを再度登録してください。" & vbCr & _
                                   "「ＯＫ」で、エラー内容をテキスト出力します。" & vbCr & vbCr & _
                                   "●被保険者証【" & fc.d日付関係.和暦YMD(list保険証(i).表示_有効期間_開始, False) & " ～ " & _
                                                 If(list保険証(i).表示_有効期間_終了 = #12/31/2099#, "有効期限なし", fc.d日付関係.和暦YMD(list保険証(i).表示_有効期間_終了, False)).ToString & _
                                   "】区分：" & list保険証(i).要介護状態区分等 & vbCr & _
                                   BADサービス & vbCr & _
                                   BAD総合事業)
                        End If
                        ' The file sits next to the executable and is overwritten each time.
                        ' Care-level mismatches are written first, then insurer mismatches, then
                        ' independent-service care-level lines.
                        Using sw = New System.IO.StreamWriter(fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成("エラー保険証リスト.txt"), False)
                            For Each msg As String In Listデータ_予防プラン
                                sw.WriteLine(msg)
                            Next
                            For Each msg As String In List事業者
                                sw.WriteLine(msg)
                            Next
                            For Each msg As String In List要介護度
                                sw.WriteLine(msg)
                            Next
                            sw.Flush()
                        End Using

                        fc.aシステム関係.プログラムの起動("notepad.exe """ & fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成("エラー保険証リスト.txt") & """", False, Microsoft.VisualBasic.AppWinStyle.NormalFocus)
                        ' Holding Shift at this point lets processing continue past the conflict
                        ' instead of failing the save.
                        If My.Computer.Keyboard.ShiftKeyDown = False Then
                            Return False
                        End If
                    End If
                End If
            Next
            ' Writes both recognised dates of every reloaded record back to its row, matched by
            ' 更新キー, including records whose dates did not change.
            If trgtIsUpdate Then
                .GetRs_Update(SQL_TblName, String.Format("[FK_利用者] = '{0}'", Replace(FK_利用者, "'", "''")))
                Do Until .EOF
                    For i = 0 To list保険証.Count - 1
                        If list保険証(i).更新キー = .GetString("更新キー") Then
                            .SetDate("認定の有効期間_開始", list保険証(i).認定の有効期間_開始)
                            .SetDate("認定の有効期間_終了", list保険証(i).認定の有効期間_終了)
                            .Update()
                            ' Stops at the first match, so each table row is updated at most once.
                            Exit For
                        End If
                    Next
                    .MoveNext()
                Loop
            End If

            '今後は不要
            For Each data As cデータ_利用者_被保 In list保険証
                ' Each record with a differing-insurer start passes its pair to every other record
                ' whose display period equals that pair and whose own pair is empty. The copy is
                ' written straight to the table by 更新キー.
                If mAdo.isNullDate(data.保険者番号が異なるときの_認定の有効期間_開始日) = False Then

                    For Each subData As cデータ_利用者_被保 In list保険証
                        If data.更新キー = subData.更新キー Then Continue For

                        If data.保険者番号が異なるときの_認定の有効期間_開始日 = subData.表示_有効期間_開始 _
                                    AndAlso data.保険者番号が異なるときの_認定の有効期間_終了日 = subData.表示_有効期間_終了 Then

                            If mAdo.isNullDate(subData.保険者番号が異なるときの_認定の有効期間_開始日) Then
                                ' SelectUpdate is given the 更新キー condition and adoObj; each row it
                                ' yields gets both dates and is saved with Update.
                                For Each o As cAdo In New SelectUpdate("M_利用者情報_被保険者証", String.Format("[更新キー] = '{0}'", Replace(subData.更新キー, "'", "''")), adoObj)
                                    o.SetDate("保険者番号が異なるときの_認定の有効期間_開始日", data.保険者番号が異なるときの_認定の有効期間_開始日)
                                    o.SetDate("保険者番号が異なるときの_認定の有効期間_終了日", data.保険者番号が異なるときの_認定の有効期間_終了日)
                                    o.Update()
                                Next
                            End If
                        End If

                    Next
                End If
            Next
        End With
        Return True
    End Function
#End Region

#Region "被保険者証印刷"
    ''' <summary>
    ''' Snapshot of one benefit restriction for face three. It keeps the content, category, rate and
    ''' dates, and turns them into up to three print lines.
    ''' </summary>
    Private Class 被保険者証印刷用給付制限
        Private 給付制限_内容 As String
        Private 給付制限_区分 As String
        Private 給付制限_給付率 As Integer
        Private 給付制限_開始日付 As Date
        Private 給付制限_終了日付 As Date

        Public Sub New(ByVal i内容 As String, ByVal i区分 As String, ByVal i給付率 As Integer,
                       ByVal i開始日付 As Date, ByVal i終了日付 As Date)

            給付制限_内容 = i内容
            給付制限_区分 = i区分
            給付制限_給付率 = i給付率
            給付制限_開始日付 = i開始日付
            給付制限_終了日付 = i終了日付
        End Sub

        Public ReadOnly Property 開始日付() As Date
            Get
                Return 給付制限_開始日付
            End Get
        End Property
        Public ReadOnly Property 終了日付() As Date
            Get
                Return 給付制限_終了日付
            End Get
        End Property

        ''' <summary>
        ''' Built again from the stored values on every read.
        ''' </summary>
        Public ReadOnly Property 印刷用制限内容() As String()
            Get
                Return make制限内容(給付制限_内容, 給付制限_区分, 給付制限_給付率)
            End Get
        End Property
        ''' <summary>
        ''' The text falls back to the category when the content is empty, unless the category is
        ''' empty or contains なし. A rate above zero is appended when the category contains 減額.
        ''' Example: empty content, category 給付額減額 and rate 70 give 給付額減額(70%). The wrapped result
        ''' is resized to indices 0 to 4, so callers can read indices 1 to 3.
        ''' </summary>
        Private Function make制限内容(ByVal i内容 As String, ByVal i区分 As String, ByVal i率 As Integer) As String()
            Dim ret As String()

            Dim s As String = i内容
            If "" = s Then
                If "" <> i区分 AndAlso 0 = InStr(i区分, "なし") Then
                    s = i区分
                End If
            End If
            If 0 < i率 AndAlso 0 < InStr(i区分, "減額") Then
                s &= "(" & i率 & "%)"
            End If
            ret = fc.s文字関係.MakeSentence(s, 5, vbCrLf, False, False)
            ReDim Preserve ret(4)
            Return ret
        End Function
    End Class

    ''' <summary>
    ''' Lays out one landscape page: a 2499 by 1400 outer cell at (150, 200), three 833-wide panels,
    ''' and a 表面 caption 50 units above, starting 50 units into the second panel. The three faces
    ''' follow, and a copy of the outer cell with frame weight 12 is added last. The page replaces
    ''' any earlier pages in m印刷処理.PrintDataListOfList and is opened in the preview.
    ''' </summary>
    Public Sub Print被保険者証()
        '介護保険被保険者証を印刷する
        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))

        Dim _left As Integer = 150
        Dim _top As Integer = 200
        Dim _width As Integer = 2499
        Dim _height As Integer = 1400
        Dim oneページputDataList As New List(Of c印刷_Cell)()
        ' Parent cell of the page; each later cell is derived from it or from one of its copies
        ' through CellCopy with a direction.
        Dim base親印刷セル As New c印刷_Cell(oneページputDataList, False, _left, _top, _width, _height, Color.White)

        Dim p1 = base親印刷セル.CellCopy(oneページputDataList, en.印刷セル_コピー方向.重ねる)
        p1.width = CInt(_width / 3)
        p1 = p1.CellCopy(oneページputDataList, en.印刷セル_コピー方向.右)
        p1 = p1.CellCopy(oneページputDataList, en.印刷セル_コピー方向.右)

        Dim tmpList = base親印刷セル.CellCopy(oneページputDataList, en.印刷セル_コピー方向.重ねる)
        With tmpList
            .top -= 50
            .height = 50
            .left += CInt(_width / 3) + 50
            .Text1 = "（表面）"
            .FontName = "ＭＳ ゴシック"
            .FontBold = True
            .Fontsize = 12
            .TextAlignH = en.印刷セル_テキスト印刷位置.左揃え
            .NoFrame = True
        End With

        ' Each face gets its panel's left edge, 150, 983 and 1816, together with the panel width
        ' of 833.
        print被保険者証_一面(oneページputDataList, _left + CInt(_width / 3) * 0, CInt(_width / 3), _top, _height)
        print被保険者証_二面(oneページputDataList, _left + CInt(_width / 3) * 1, CInt(_width / 3), _top, _height)
        print被保険者証_三面(oneページputDataList, _left + CInt(_width / 3) * 2, CInt(_width / 3), _top, _height)

        base親印刷セル = base親印刷セル.CellCopy(oneページputDataList, en.印刷セル_コピー方向.重ねる)
        base親印刷セル.FrameBold = 12

        'フラットデータを入れた物を１ページ追加する
        m印刷処理.PrintDataListOfList.Add(oneページputDataList)

        '印刷処理実施
        Dim p = New c印刷プレビュー(en.印刷_方向.横印刷, "被保険者証印刷")
        ' Shows pages 0 to Count - 1, which here is page 0 only.
        p.Show(0, m印刷処理.PrintDataListOfList.Count - 1)
    End Sub

    ''' <summary>
    ''' Face one: title, validity, insured number, address, kana, name, birth date and sex, issue
    ''' date, and the insurer number boxes with the insurer's name. Labels use a 300-wide column and
    ''' values take the rest. After print面別_背景枠 the face is 793 wide, which leaves 493 for values.
    ''' </summary>
    Private Sub print被保険者証_一面(pdList As List(Of c印刷_Cell), left As Integer, width As Integer, top As Integer, height As Integer)

        print面別_背景枠(pdList, "（一）", left, top, width, height)

        Dim sBlockHeight As Integer = top
        Dim p_高さ As Integer = 0
        Dim p_左幅下げる As Integer = 0
        Dim p保険者欄_高さ As Integer
        Dim p保険者欄_幅 As Integer

        Dim p1 As c印刷_Cell
        Dim pn_本体 As c印刷_Cell
        Dim p_欄上限 As Integer = 300

        '枠全体
        p1 = New c印刷_Cell(pdList, left, sBlockHeight, width, 100, Color.White, "", en.印刷_枠指定.指定なし)
        p1.FrameBold = 4
        pn_本体 = p1

        '表題　介護保険被保険者証
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            p_高さ = 60
            p_左幅下げる = 50
            .left += p_左幅下げる
            .width -= p_左幅下げる * 2
            ' Centres the 60-high title inside the 100-high frame by moving its top down by 20.
            .top += CInt((.height - p_高さ) / 2)
            .height = p_高さ
            .FontSet(12, "ＭＳ ゴシック", False, False)
            .Text1 = "介 護 保 険 被 保 険 者 証"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .FrameBold = 4
        End With

        '有効期限の欄
        Dim p手前列 As c印刷_Cell
        p1 = pn_本体.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With p1
            p_高さ = 70
            .width = p_欄上限
            .height = p_高さ
        End With
        p手前列 = p1
        Dim p有効期限見出し As c印刷_Cell
        Dim p交付年月日用 As c印刷_Cell
        '有効期限 見出し
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            .NoFrame = True
            ' Labels are anchored by a zero-height cell 20 units above the row bottom, with
            ' bottom-aligned text; later labels use the same pattern.
            .top += .height - 20  '固定
            .height = 0  '固定
            .FontSet(9, "ＭＳ ゴシック", False, False)
            .Text1 = "有効期限"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.下詰
        End With
        p有効期限見出し = p1

        p1 = p手前列.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With p1
            ' Value column: the face width minus the 300-wide label column.
            .width = width - p_欄上限
        End With
        p交付年月日用 = p1
        p1 = p有効期限見出し.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With p1
            .width = p交付年月日用.width
            ' The certificate end date uses the formatter that handles an open-ended period.
            .Text1 = "" & fc.d日付関係.__和暦YMD_MyDate内部用_無期限対応(_被保険者証記載期間_終了日, "")
            .TextAlignH = en.印刷セル_テキスト印刷位置.左揃え

            .FontSet(10, "ＭＳ ゴシック", False, False)
        End With


        '保険者　見出し１ 縦幅４行
        p保険者欄_幅 = 60
        ' The insurer label column is 60 wide and 630 high, and each of its four characters gets
        ' 630 / 5 = 126 of height.
        p保険者欄_高さ = 630
        p1 = p手前列.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With p1
            .width = p保険者欄_幅
            .height = p保険者欄_高さ
        End With
        Dim p保険者フレーム As c印刷_Cell
        p保険者フレーム = p1
        ' Overlay inside the insurer frame; its three downward copies carry the remaining
        ' characters of the vertical label.
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)  '子の先頭を持つ
        With p1
            .NoFrame = True
            .Text1 = "被"
            .left -= 10
            .top += 50
            .height = CInt(p保険者欄_高さ / 5)
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .FontSet(9, "ＭＳ ゴシック", False, False)
        End With
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p1.Text1 = "保"
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p1.Text1 = "険"
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p1.Text1 = "者"

        '保険者番号 見出し
        p_高さ = 80
        p1 = p保険者フレーム.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With p1
            .width = p_欄上限 - .width
            .height = p_高さ
        End With
        Dim p保険者番号フレーム As c印刷_Cell
        p保険者番号フレーム = p1
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            .NoFrame = True
            .top += .height - 20  '固定
            .height = 0  '固定
            .FontSet(9, "ＭＳ ゴシック", False, False)
            .Text1 = " 番　　号"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左揃え
            .TextAlignV = en.印刷セル_テキスト印刷位置.下詰
        End With
        Dim p被保険者番号フレーム As c印刷_Cell  'フレームの無い被保険者番号入れる用
        p被保険者番号フレーム = p1
        p1 = p交付年月日用.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p1.height = p_高さ
        p1 = p被保険者番号フレーム.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With p1
            .FontSet(12, "ＭＳ ゴシック", False, False)
            ' The insured number, like the other personal values on this face, passes through
            ' ConvertSecretString with the print-secret setting.
            .Text1 = " " & m印刷処理.ConvertSecretString(PropRes.IsDlgPrintSecretType, 被保険者番号, 0)
        End With
        ' The address band is four 80-high rows, 320 in total.
        p_高さ *= 4
        p1 = p保険者番号フレーム.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p1.height = p_高さ
        Dim p住所フレーム As c印刷_Cell
        p住所フレーム = p1
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.右)  '幅を合わせる
        p1.width = p交付年月日用.width

        '住所　見出し
        p1 = p被保険者番号フレーム.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With p1
            .height = p_高さ
            .Text1 = " 住　　所"
        End With
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.右)  '幅を合わせる
        p1.width = p交付年月日用.width
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)

        '郵便番号  枠なし
        With p1
            .NoFrame = True
            .height = 30
            .top += 50
            If "" <> 住所_郵便番号 Then
                .Text1 = " 〒" & m印刷処理.ConvertSecretString(PropRes.IsDlgPrintSecretType, 住所_郵便番号, 0)
            End If
        End With

        ' The address is wrapped and padded to seven entries, 0 to 6. Entries 1 to 5 each print in
        ' a cell below the previous one. When entry 6 still holds text, an ellipsis is added to
        ' the last printed line.
        Dim sAds() As String = fc.s文字関係.MakeSentence(住所_都道府県 & 住所_市区町村 & 住所_その他 & 住所_その他2, 13, vbCrLf, False, False)
        ReDim Preserve sAds(7 - 1) '印刷できたい行数

        Dim adr As Integer
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        p1.top += 20
        p1.height += 10

        For adr = 1 To sAds.Length - 2
            p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.下)
            p1.Text1 = " " & m印刷処理.ConvertSecretString(PropRes.IsDlgPrintSecretType, sAds(adr), 0)
        Next
        If "" <> sAds(sAds.Length - 1) Then
            p1.Text1 = p1.Text1 & "…"
        End If

        'フリガナ
        p_高さ = 60
        p1 = p住所フレーム.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p1.height = p_高さ
        Dim pフリガナフレーム As c印刷_Cell
        pフリガナフレーム = p1
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.右)  '幅を合わせる
        p1.width = p交付年月日用.width

        ' Kana, name, birth date and sex come from the cached user record for FK_利用者.
        Dim l被保険者 As cCashRiyosya = mCashManager.Get利用者情報(FK_利用者)
        p1 = pフリガナフレーム.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            .NoFrame = True
            .Text1 = " ﾌﾘｶﾞﾅ"
        End With
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With p1
            .Text1 = " " & m印刷処理.ConvertSecretString(PropRes.IsDlgPrintSecretType, l被保険者.simeiKana, 0)
            .FontSet(10, "ＭＳ ゴシック", False, False)
        End With

        p_高さ = 100
        p1 = pフリガナフレーム.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p1.height = p_高さ
        Dim p氏名フレーム As c印刷_Cell
        p氏名フレーム = p1
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.右)  '幅を合わせる
        p1.width = p交付年月日用.width
        '氏名 見出し
        p1 = p氏名フレーム.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            .NoFrame = True
            .Text1 = " 氏　　名"
        End With
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With p1
            .Text1 = " " & m印刷処理.ConvertSecretString(PropRes.IsDlgPrintSecretType, l被保険者.simei, 0)
            .FontSet(10, "ＭＳ ゴシック", False, False)
        End With

        Dim sBirth As String = fc.d日付関係.__和暦YMD_MyDate内部用(l被保険者.birth, "")
        Dim d性別横幅 As Integer = 48
        Dim p生年月日上限 As Integer = 26
        p1 = p氏名フレーム.CellCopy(pdList, en.印刷セル_コピー方向.下)
        ' The birth-date row stretches to the bottom of the insurer label column, so the rows
        ' below line up with it.
        p_高さ = p保険者フレーム.top + p保険者フレーム.height - p1.top
        p1.height = p_高さ
        '生年月日 見出し
        Dim pBASE生年月日 As c印刷_Cell
        pBASE生年月日 = p1
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.右)
        p1.width = p交付年月日用.width
        p1 = pBASE生年月日.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            .NoFrame = True
            .top += .height - 20  '固定
            .height = 0  '固定
            .TextAlignV = en.印刷セル_テキスト印刷位置.下詰
            .Text1 = " 生年月日"
        End With
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.右)
        p1.Text1 = fc.d日付関係.__和暦YMD_MyDate内部用(l被保険者.birth, "")
        p1.FontSet(10, "ＭＳ ゴシック", False, False)

        '性別 項目
        p1 = pBASE生年月日.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With p1
            ' The sex box sits 150 units left of the value column's right edge and is 56 wide; its
            ' two label characters fill the upper and lower halves.
            .left = p交付年月日用.left + p交付年月日用.width - 150
            .width = 56
        End With
        '性別 項目枠
        Dim p性別項目枠 As c印刷_Cell
        p性別項目枠 = p1
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            .NoFrame = True
            .left += 8
            .top += 4
            .height = CInt(.height / 2) - 4
            .Text1 = "性"
        End With
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p1.Text1 = "別"

        '性別 内容
        p1 = p性別項目枠.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With p1
            .NoFrame = True
            ' Only the first character of the cached sex text is printed.
            .Text1 = " " & Mid(l被保険者.seibetu, 1, 1)
            .FontSet(10, "ＭＳ ゴシック", False, False)
        End With

        p1 = p手前列.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p1.top = p保険者フレーム.top + p保険者フレーム.height
        Dim p性別項目下枠 As c印刷_Cell
        p性別項目下枠 = p1
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.右)  '幅を合わせる  枠あり
        p1.width = p交付年月日用.width
        '交付年月日
        p1 = p有効期限見出し.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            .top = p性別項目下枠.top + p性別項目下枠.height - 20
            .Text1 = " 交付年月日"
            .FontSet(8, "ＭＳ ゴシック", False, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左揃え
        End With

        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With p1
            .FontSet(10, "ＭＳ ゴシック", False, False)
            .Text1 = fc.d日付関係.__和暦YMD_MyDate内部用(交付年月日, "")
            ' When positions 2 and 3 of the formatted date are two full-width spaces, the first
            ' character is forced to a half-width space.
            If "　　" = Mid(.Text1, 2, 2) Then
                .Text1 = " 　　" & Mid(.Text1, 4)
            End If
        End With

        Dim p保険者1番欄 As c印刷_Cell
        p1 = p性別項目下枠.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p1.height = height - p1.top
        p保険者1番欄 = p1
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.右)  '幅を合わせる  枠あり
        p1.width = p交付年月日用.width
        '保険者１の見出し
        p1 = p保険者1番欄.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            .NoFrame = True
            .top += 20
            .height = 40
            .Text1 = " 保険者番"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左揃え
        End With
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p1.Text1 = " 号並びに"
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.下) '2
        p1.Text1 = " 保険者の"
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.下) '3
        p1.Text1 = " 名称及び"
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.下) '4
        p1.Text1 = " 印"

        Dim ph6保険者番号見出し As c印刷_Cell  '保険者番号の頭
        p1 = p保険者1番欄.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With p1
            .NoFrame = True
            .left -= 0
            .width = 60
            .height = 70
            .top += 60
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
        End With
        ' The insurer number is spread over six boxes, one character each. Boxes past its length
        ' print blank, and the first digit box is kept for later positioning.
        Dim s保険者番号文字列 As String = m印刷処理.ConvertSecretString(PropRes.IsDlgPrintSecretType, 保険者番号, 0)
        ph6保険者番号見出し = p1
        Dim j As Integer
        For j = 0 To 5
            p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.右)
            p1.NoFrame = False
            p1.Text1 = Mid(s保険者番号文字列, j + 1, 1)
            If 0 = j Then
                ph6保険者番号見出し = p1
            End If
            p1.FontSet(12, "ＭＳ ゴシック", False, False)
        Next

        ' A heavy frame that starts two boxes in and is three boxes wide is laid over the third to
        ' fifth digits.
        p1 = ph6保険者番号見出し.CellCopy(pdList, en.印刷セル_コピー方向.重ねる) '保険者の欄の上限の先頭を持つ
        With p1
            .left += p1.width * 2
            .width *= 3
            .FrameBold = 20
        End With


        ' The insurer name comes from the cache and prints below the first digit box.
        Dim l保険者 As cデータ_保険者 = mCashManager.Get保険者情報(保険者番号)
        p1 = ph6保険者番号見出し.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With p1
            .NoFrame = True
            .top = .top + 10
            .Text1 = m印刷処理.ConvertSecretString(PropRes.IsDlgPrintSecretType, l保険者.保険者名, 0)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左揃え
            .FontSet(10, "ＭＳ ゴシック", False, False)
        End With

    End Sub

    ''' <summary>
    ''' Face two: care level, certification date, validity period, the support-limit band, the
    ''' service-type limit table and the committee opinion.
    ''' </summary>
    Private Sub print被保険者証_二面(pdList As List(Of c印刷_Cell), left As Integer, width As Integer, top As Integer, height As Integer)

        print面別_背景枠(pdList, "（二）", left, top, width, height)
        Dim p_高さ As Integer = 0
        Dim p_左幅下げる As Integer = 0
        Dim sBlockHeight As Integer = top

        Dim p1 As c印刷_Cell
        Dim p_欄上限 As Integer = 300

        '要介護状態区分等
        p1 = New c印刷_Cell(pdList, left, sBlockHeight, p_欄上限, 50, Color.White, " 要介護状態区分等", en.印刷_枠指定.指定なし)
        p1.FrameBold = 4
        p1.FontSet(8, "ＭＳ ゴシック", False, False)
        Dim p要介護状態区分等下用 As c印刷_Cell = p1
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.右)
        Dim p要介護状態区分等内容 As c印刷_Cell 'テキストの入れ場を確保
        With p1
            .width = width - p_欄上限
            .FontSet(9, "ＭＳ ゴシック", False, False)
            .Text1 = " " & 要介護状態区分等
        End With
        p要介護状態区分等内容 = p1
        p1 = p要介護状態区分等下用.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With p1
            .height = 60
            .Text1 = " 認定年月日"
            .FontSet(9, "ＭＳ ゴシック", False, False)
        End With
        Dim p要介護状態区分等下_下用 As c印刷_Cell = p1
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With p1
            .width = p要介護状態区分等内容.width
            .Text1 = FCLib.fc.d日付関係.__和暦YMD_MyDate内部用(認定年月日, "")
            If "　　" = Mid(.Text1, 2, 2) Then
                .Text1 = " 　　" & Mid(.Text1, 4)
            End If
        End With

        '認定の有効期間
        p1 = p要介護状態区分等下_下用.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With p1
            .Text1 = " 認定の有効期間"
        End With
        Dim p認定有効下_下用 As c印刷_Cell = p1
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With p1
            .width = p要介護状態区分等内容.width
            Dim s区切り時_start As String = fc.d日付関係.__和暦YMD_MyDate内部用(_被保険者証記載期間_開始日, "")
            s区切り時_start = Mid(s区切り時_start, 1, 3) + Mid(s区切り時_start, 5)
            Dim s区切り時_end As String = fc.d日付関係.__和暦YMD_MyDate内部用(_被保険者証記載期間_終了日, "")
            s区切り時_end = Mid(s区切り時_end, 1, 3) + Mid(s区切り時_end, 5)

            s区切り時_start = " " & fc.d日付関係.__和暦HYYdotMMdotDD_内部用(_被保険者証記載期間_開始日)
            s区切り時_end = fc.d日付関係.__和暦HYYdotMMdotDD_内部用_無期限対応(_被保険者証記載期間_終了日)
            .FontSet(10, "ＭＳ ゴシック", False, False)
            .Text1 = s区切り時_start & " ～ " & s区切り時_end
        End With

        '訪問通所（通院） サービス
        p1 = p認定有効下_下用.CellCopy(pdList, en.印刷セル_コピー方向.下)
        ' The limit band is 260 high: 100 for the heading and the remaining 160 for the period
        ' rows.
        p1.height = 260
        Dim p訪問通所サービス欄 As c印刷_Cell
        p訪問通所サービス欄 = p1
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            .NoFrame = True
            .height = 80
            .top += 50
            .Text1 = " 訪問通所（通院）"
            .FontSet(9, "ＭＳ ゴシック", False, False)
        End With
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p1.Text1 = " サービス"

        p_高さ = 100
        p1 = p訪問通所サービス欄.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With p1
            .width = p要介護状態区分等内容.width
            .height = p_高さ
            .Text1 = "区 分 支 給 限 度 額"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .FontSet(11, "ＭＳ ゴシック", False, False)
        End With
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p1.height = p訪問通所サービス欄.height - p_高さ

        ' Split month built by parsing 201910 as yyyyMM, which gives 2019/10/01 00:00.
        Dim d区切り月 As DateTime = DateTime.ParseExact(201910.ToString(), "yyyyMM", System.Globalization.CultureInfo.CurrentCulture)

        ' A period entirely before or entirely from the split month prints one row, with the limit
        ' looked up for the start month. Example: 2020/04/01 to 2021/03/31 gives a single row.
        If (_被保険者証記載期間_終了日 < d区切り月) OrElse (_被保険者証記載期間_開始日 >= d区切り月) Then
            p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
            With p1
                .NoFrame = True
                .height = 80
                Dim st As String = " " & fc.d日付関係.__和暦HYYdotMMdotDD_内部用(_被保険者証記載期間_開始日)
                Dim ed As String = fc.d日付関係.__和暦HYYdotMMdotDD_内部用_無期限対応(_被保険者証記載期間_終了日)
                .Text1 = st & " ～ " & ed
                .FontSet(10, "ＭＳ ゴシック", False, False)
                .TextAlignH = en.印刷セル_テキスト印刷位置.左揃え
            End With
            p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.下)
            With p1
                .Text1 = " １月当たり　　　　　単位"
                .FontSet(10, "ＭＳ ゴシック", False, False)
            End With
            p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
            With p1
                .left += 220  '固定
                .Text1 = Format(請求Utility.Get支給限度額(FCLib.fc.d日付関係.西暦YM_Int(_被保険者証記載期間_開始日), 要介護状態区分等), "##,##0")
                .FontSet(12, "ＭＳ ゴシック", False, False)
            End With
        ElseIf (_被保険者証記載期間_開始日 < d区切り月) AndAlso (_被保険者証記載期間_終了日 >= d区切り月) Then
            ' A period crossing the split prints two half-height rows. The first runs from the
            ' start to 2019/09/30 with the start month's limit, and the second from 2019/10/01 to
            ' the end with the end month's limit. Example: 2019/04/01 to 2020/03/31.
            p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
            With p1
                .NoFrame = True
                .height = 40
                Dim st As String = " " & fc.d日付関係.__和暦HYYdotMMdotDD_内部用(_被保険者証記載期間_開始日)
                Dim ed As String = fc.d日付関係.__和暦HYYdotMMdotDD_内部用_無期限対応(d区切り月.AddDays(-1))
                .Text1 = st & " ～ " & ed
                .FontSet(8, "ＭＳ ゴシック", False, False)
                .TextAlignH = en.印刷セル_テキスト印刷位置.左揃え
            End With
            p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.下)
            Dim adda1 = p1
            With p1
                .Text1 = " １月当たり　　　　　単位"
                .FontSet(8, "ＭＳ ゴシック", False, False)
            End With

            p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
            With p1
                .left += 170  '固定
                .Text1 = Format(請求Utility.Get支給限度額(FCLib.fc.d日付関係.西暦YM_Int(_被保険者証記載期間_開始日), 要介護状態区分等), "##,##0")
                .FontSet(10, "ＭＳ ゴシック", False, False)
            End With

            p1 = adda1.CellCopy(pdList, en.印刷セル_コピー方向.下)
            With p1
                .NoFrame = True
                .height = 40
                Dim st As String = " " & fc.d日付関係.__和暦HYYdotMMdotDD_内部用(d区切り月)
                Dim ed As String = fc.d日付関係.__和暦HYYdotMMdotDD_内部用_無期限対応(_被保険者証記載期間_終了日)
                .Text1 = st & " ～ " & ed
                .FontSet(8, "ＭＳ ゴシック", False, False)
                .TextAlignH = en.印刷セル_テキスト印刷位置.左揃え
            End With
            p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.下)
            With p1
                .Text1 = " １月当たり　　　　　単位"
                .FontSet(8, "ＭＳ ゴシック", False, False)
            End With
            p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
            With p1
                .left += 170  '固定
                .Text1 = Format(請求Utility.Get支給限度額(FCLib.fc.d日付関係.西暦YM_Int(_被保険者証記載期間_終了日), 要介護状態区分等), "##,##0")
                .FontSet(10, "ＭＳ ゴシック", False, False)
            End With
        End If

        p1 = p訪問通所サービス欄.CellCopy(pdList, en.印刷セル_コピー方向.下)
        ' Block for the service-type limit table, 240 high, below the limit band.
        p1.height = 240
        Dim p訪問通所サービス_大枠 As c印刷_Cell
        p訪問通所サービス_大枠 = p1
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            .NoFrame = True
            .height = 100
            .Text1 = "（うち種類支給"
            .Text2 = "限度基準額"
        End With
        p1 = p訪問通所サービス_大枠.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With p1
            ' The type column is the value width less 220, and the amount column takes the
            ' remaining 220.
            .width = p要介護状態区分等内容.width - 220
            .height = 60
            .Text1 = "サービスの種類"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .FontSet(6, "ＭＳ ゴシック", False, False)
        End With
        Dim p訪問サービス_種類_上届 As c印刷_Cell = p1
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With p1
            .width = p要介護状態区分等内容.width - p訪問サービス_種類_上届.width
            .Text1 = "種類支給限度基準額"
        End With
        Dim p訪問サービス_額_上届 As c印刷_Cell = p1
        Dim sSABIS() As String = {区分_訪問通所_サービス種類1, 区分_訪問通所_サービス種類2, 区分_訪問通所_サービス種類3}
        Dim s限度額() As Integer = {区分_訪問通所_サービス種類1限度額, 区分_訪問通所_サービス種類2限度額, 区分_訪問通所_サービス種類3限度額}
        Dim i2 As Integer
        For i2 = 0 To sSABIS.Length - 1
            p1 = p訪問サービス_種類_上届.CellCopy(pdList, en.印刷セル_コピー方向.下)
            p1.Text1 = sSABIS(i2)
            ' A type that converts to 77 gets a fixed label. Text after the first dot is kept, and
            ' 介護予防 is shortened to 予防. Example: 77 ends up as 看護小規模多機能.
            If 77 = fc.ToInt(sSABIS(i2), False) Then
                p1.Text1 = "77.看護小規模多機能"
            End If
            If 0 < InStr(p1.Text1, ".") Then
                p1.Text1 = Mid(p1.Text1, InStr(p1.Text1, ".") + 1)
            End If
            p1.Text1 = Replace(p1.Text1, "介護予防", "予防")

            p訪問サービス_種類_上届 = p1
            p1 = p訪問サービス_額_上届.CellCopy(pdList, en.印刷セル_コピー方向.下)
            ' A limit of zero or less leaves the amount blank; otherwise, for example, 12345
            ' prints as 12,345 単位.
            If 0 < s限度額(i2) Then
                p1.Text1 = Format(s限度額(i2), "##,##0") & " 単位"
            End If
            p訪問サービス_額_上届 = p1
        Next

        p1 = p訪問通所サービス_大枠.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p1.height = height - p1.top
        Dim p認定審査会の意見下 As c印刷_Cell
        p認定審査会の意見下 = p1
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.右)
        p1.width = p要介護状態区分等内容.width

        '認定審査会の意見及びサービスの種類の指定　見出し
        p1 = p認定審査会の意見下.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            .NoFrame = True
            .height = 80
            .top += 50
            .Text1 = " 認定審査会"
        End With
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p1.Text1 = " の意見及び"
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p1.Text1 = " サービスの"
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p1.Text1 = " 種類の指定"

        '認定審査会の意見及びサービスの種類の指定　内容
        Dim ik定審査会以下見出し() As String = fc.s文字関係.MakeSentence(認定審査会の意見, 14, vbCrLf, False, False)
        ' The opinion is wrapped at width 14. Entry 1 prints first, and entries 2 up to at most 8
        ' follow, one cell below another.
        p1 = p認定審査会の意見下.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With p1
            .NoFrame = True
            .width = 400
            .height = 50
            .top += 10
            .Text1 = ik定審査会以下見出し(1)
        End With
        Dim ik As Integer

        For ik = 2 To Math.Min(8, ik定審査会以下見出し.Length - 1)
            p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.下)
            p1.Text1 = ik定審査会以下見出し(ik)
        Next

    End Sub

    ''' <summary>
    ''' Face three: up to three benefit restrictions with start and end dates, the support provider
    ''' rows and two care-facility records, using a 270-wide label column.
    ''' </summary>
    Private Sub print被保険者証_三面(pdList As List(Of c印刷_Cell), left As Integer, width As Integer, top As Integer, height As Integer)

        print面別_背景枠(pdList, "（三）", left, top, width, height)
        Dim p_高さ As Integer = 0
        Dim p_左幅下げる As Integer = 0
        Dim sBlockHeight As Integer = top

        Dim p1 As c印刷_Cell
        Dim p_欄上限 As Integer = 270

        '給付制限の枠
        p1 = New c印刷_Cell(pdList, left, sBlockHeight, p_欄上限, 350, Color.White, "", en.印刷_枠指定.指定なし)
        p1.FrameBold = 4
        Dim p種別給付制限_大枠 As c印刷_Cell = p1
        p1 = p種別給付制限_大枠.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            .NoFrame = True
            .top += 10
            .height = 50
            .Text1 = " 給付制限"
        End With
        ' The content column is 170 wide, and the period column takes the rest of the face: 793 -
        ' 440 = 353.
        p1 = p種別給付制限_大枠.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With p1
            .width = 170
            .height = 60
            .Text1 = "内容"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
        End With
        Dim p給付制限内容 As c印刷_Cell = p1
        p1 = p給付制限内容.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With p1
            .top = .top
            .left = .left
            .width = width - (.left - left)
            .Text1 = "期　間"
        End With

        ' Restrictions that pass Is給付制限 are packed from slot 0, so a skipped restriction leaves no
        ' blank row between printed ones. Example: when only restriction 3 qualifies, it prints in
        ' the first row.
        Dim g数保険証用給付制限(3) As 被保険者証印刷用給付制限
        Dim g数給付制限付加数 As Integer = 0
        If Is給付制限(給付制限_給付内容1, 給付制限_区分1) Then
            g数保険証用給付制限(g数給付制限付加数) = New 被保険者証印刷用給付制限(給付制限_内容1, 給付制限_区分1, 給付制限_給付率1, 給付制限_内容1開始日付, 給付制限_内容1終了日付)
            g数給付制限付加数 += 1
        End If
        If Is給付制限(給付制限_給付内容2, 給付制限_区分2) Then
            g数保険証用給付制限(g数給付制限付加数) = New 被保険者証印刷用給付制限(給付制限_内容2, 給付制限_区分2, 給付制限_給付率2, 給付制限_内容2開始日付, 給付制限_内容2終了日付)
            g数給付制限付加数 += 1
        End If
        If Is給付制限(給付制限_給付内容3, 給付制限_区分3) Then
            g数保険証用給付制限(g数給付制限付加数) = New 被保険者証印刷用給付制限(給付制限_内容3, 給付制限_区分3, 給付制限_給付率3, 給付制限_内容3開始日付, 給付制限_内容3終了日付)
            g数給付制限付加数 += 1
        End If
        Dim p期間見出し As c印刷_Cell = p1

        '給付制限　１件目
        p1 = p給付制限内容.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With p1
            ' Each restriction row is (350 - 60) / 3, about 96.67, rounded to 97. Its start and
            ' end halves are CInt(48.5) = 48, because CInt rounds halves to even.
            .height = CInt((p種別給付制限_大枠.height - p期間見出し.height) / 3)
            If g数保険証用給付制限(0) IsNot Nothing Then
                Dim s制限内容() As String = g数保険証用給付制限(0).印刷用制限内容
                .Text1 = s制限内容(1)
                .Text2 = s制限内容(2)
                .Text3 = s制限内容(3)
            End If
        End With
        Dim p内容欄 As c印刷_Cell = p1
        p1 = p内容欄.CellCopy(pdList, en.印刷セル_コピー方向.右)
        p1.width = p期間見出し.width
        Dim p期間欄 As c印刷_Cell = p1
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            .NoFrame = True
            .height = CInt(p期間欄.height / 2)
            .Text1 = " 開始 "
            .FontSet(8, "ＭＳ ゴシック", False, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左揃え
        End With
        Dim p開始終了見出し As c印刷_Cell = p1
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            If g数保険証用給付制限(0) IsNot Nothing Then
                ' Dates are era-formatted, passed through add年号Space and trimmed, and a trailing
                ' space is added before right alignment.
                .Text1 = Trim(add年号Space(fc.d日付関係.__和暦YMD_MyDate内部用(g数保険証用給付制限(0).開始日付, ""))) & " "
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.右揃え
            .FontSet(8, "ＭＳ ゴシック", False, False)
        End With
        Dim p開始終了日付 As c印刷_Cell = p1
        p1 = p開始終了見出し.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p1.Text1 = " 終了 "
        p開始終了見出し = p1
        p1 = p開始終了日付.CellCopy(pdList, en.印刷セル_コピー方向.下)
        If g数保険証用給付制限(0) IsNot Nothing Then
            p1.Text1 = Trim(add年号Space(fc.d日付関係.__和暦YMD_MyDate内部用(g数保険証用給付制限(0).終了日付, ""))) & " "
        End If
        p開始終了日付 = p1

        '給付制限　２件目
        p1 = p内容欄.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With p1
            If g数保険証用給付制限(1) IsNot Nothing Then
                Dim s制限内容() As String = g数保険証用給付制限(1).印刷用制限内容
                .Text1 = s制限内容(1)
                .Text2 = s制限内容(2)
                .Text3 = s制限内容(3)
            End If
        End With
        p内容欄 = p1
        p1 = p期間欄.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p期間欄 = p1
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            .NoFrame = True
            .height = CInt(p期間欄.height / 2)
            .Text1 = " 開始 "
            .FontSet(8, "ＭＳ ゴシック", False, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左揃え
        End With
        p開始終了見出し = p1
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            If g数保険証用給付制限(1) IsNot Nothing Then
                .Text1 = Trim(add年号Space(fc.d日付関係.__和暦YMD_MyDate内部用(g数保険証用給付制限(1).開始日付, ""))) & " "
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.右揃え
            .FontSet(8, "ＭＳ ゴシック", False, False)
        End With
        p開始終了日付 = p1
        p1 = p開始終了見出し.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p1.Text1 = " 終了 "
        p開始終了見出し = p1
        p1 = p開始終了日付.CellCopy(pdList, en.印刷セル_コピー方向.下)
        If g数保険証用給付制限(1) IsNot Nothing Then
            p1.Text1 = Trim(add年号Space(fc.d日付関係.__和暦YMD_MyDate内部用(g数保険証用給付制限(1).終了日付, ""))) & " "
        End If
        p開始終了日付 = p1

        '給付制限　３件目
        p1 = p内容欄.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With p1
            If g数保険証用給付制限(2) IsNot Nothing Then
                Dim s制限内容() As String = g数保険証用給付制限(2).印刷用制限内容
                .Text1 = s制限内容(1)
                .Text2 = s制限内容(2)
                .Text3 = s制限内容(3)
            End If
        End With
        p内容欄 = p1
        p1 = p期間欄.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p期間欄 = p1
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            .NoFrame = True
            .height = CInt(p期間欄.height / 2)
            .Text1 = " 開始 "
            .FontSet(8, "ＭＳ ゴシック", False, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左揃え
        End With
        p開始終了見出し = p1
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            If g数保険証用給付制限(2) IsNot Nothing Then
                .Text1 = Trim(add年号Space(fc.d日付関係.__和暦YMD_MyDate内部用(g数保険証用給付制限(2).開始日付, ""))) & " "
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.右揃え
            .FontSet(8, "ＭＳ ゴシック", False, False)
        End With
        p開始終了日付 = p1
        p1 = p開始終了見出し.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p1.Text1 = " 終了 "
        p開始終了見出し = p1
        p1 = p開始終了日付.CellCopy(pdList, en.印刷セル_コピー方向.下)
        If g数保険証用給付制限(2) IsNot Nothing Then
            p1.Text1 = Trim(add年号Space(fc.d日付関係.__和暦YMD_MyDate内部用(g数保険証用給付制限(2).終了日付, ""))) & " "
        End If
        p開始終了日付 = p1


        '居宅介護支援事業者及びその事業所の名称　内容
        Dim p支援事業所名称(3) As String
        Dim p上届_名称(3) As String
        ' A care level containing 要支援 prints one support row for the regional centre as a 46
        ' provider, and 事業対象者 prints one row as AF. Any other level prints the three registered 43
        ' providers with their notification dates. The conditions are tested in that order.
        If 0 < InStr(要介護状態区分等, "要支援") Then
            p支援事業所名称(3) = ""
            p支援事業所名称(2) = ""
            p支援事業所名称(1) = make支援事業所情報("46", "", True)
            p上届_名称(1) = ""
        ElseIf 0 < InStr(要介護状態区分等, "事業対象者") Then
            p支援事業所名称(1) = make支援事業所情報("AF", "", True)
            p上届_名称(1) = ""
        Else
            p支援事業所名称(3) = make支援事業所情報("43", 支援事業者_番号3, False)
            p上届_名称(3) = "届出年月日" & fc.d日付関係.__和暦YMD_MyDate内部用(支援事業者_名称3_届出年月日, "")
            p支援事業所名称(2) = make支援事業所情報("43", 支援事業者_番号2, False)
            p上届_名称(2) = "届出年月日" & fc.d日付関係.__和暦YMD_MyDate内部用(支援事業者_名称2_届出年月日, "")
            p支援事業所名称(1) = make支援事業所情報("43", 支援事業者_番号1, False)
            p上届_名称(1) = "届出年月日" & fc.d日付関係.__和暦YMD_MyDate内部用(支援事業者_名称1_届出年月日, "")
        End If

        '居宅介護支援事業者及び　見出し
        p1 = p種別給付制限_大枠.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p1.height = 450
        Dim p居宅支援見出し枠_上 As c印刷_Cell
        p居宅支援見出し枠_上 = p1
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            .NoFrame = True
            .top += 20
            .height = 60
            .Text1 = "居宅介護支援事業者及"
            .FontSet(7, "ＭＳ ゴシック", False, False)
        End With
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With p1
            .Text1 = "びその事業所の名称"
        End With

        p1 = p居宅支援見出し枠_上.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With p1
            .width = width - (.left - left)
            .height = CInt(p居宅支援見出し枠_上.height / 3)
        End With
        Dim p居宅支援_上上枠 As c印刷_Cell
        p居宅支援_上上枠 = p1
        '１
        p1 = p居宅支援_上上枠.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            .NoFrame = True
            .top -= 20
            Dim s支援上_上上対応() As String = fc.s文字関係.MakeSentence(p支援事業所名称(1), 16, vbCrLf, False, False)
            ReDim Preserve s支援上_上上対応(2)
            .Text1 = " " & s支援上_上上対応(1)
            .Text2 = " " & s支援上_上上対応(2)
        End With
        p1 = p居宅支援_上上枠.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            .NoFrame = True
            .top += .height - 20  '固定
            .height = 0
            .TextAlignV = en.印刷セル_テキスト印刷位置.下詰
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Text1 = p上届_名称(1)
        End With
        p1 = p居宅支援_上上枠.CellCopy(pdList, en.印刷セル_コピー方向.下)
        '２
        p居宅支援_上上枠 = p1
        p1 = p居宅支援_上上枠.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)

        With p1
            .NoFrame = True
            .top -= 20
            Dim s支援上_上上対応() As String = fc.s文字関係.MakeSentence(p支援事業所名称(2), 16, vbCrLf, False, False)
            ReDim Preserve s支援上_上上対応(2)
            .Text1 = " " & s支援上_上上対応(1)
            .Text2 = " " & s支援上_上上対応(2)
        End With

        p1 = p居宅支援_上上枠.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            .NoFrame = True
            .top += .height - 20  '固定
            .height = 0
            .TextAlignV = en.印刷セル_テキスト印刷位置.下詰
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Text1 = p上届_名称(2)
        End With
        p1 = p居宅支援_上上枠.CellCopy(pdList, en.印刷セル_コピー方向.下)
        '3
        p居宅支援_上上枠 = p1
        p1 = p居宅支援_上上枠.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)

        With p1
            .NoFrame = True
            .top -= 20
            Dim s支援上_上上対応() As String = fc.s文字関係.MakeSentence(p支援事業所名称(3), 16, vbCrLf, False, False)
            ReDim Preserve s支援上_上上対応(2)
            .Text1 = " " & s支援上_上上対応(1)
            .Text2 = " " & s支援上_上上対応(2)
        End With

        p1 = p居宅支援_上上枠.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            .NoFrame = True
            .top += .height - 20  '固定
            .height = 0
            .TextAlignV = en.印刷セル_テキスト印刷位置.下詰
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Text1 = p上届_名称(3)
        End With

        '介護保険施設等
        p1 = p居宅支援見出し枠_上.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p1.height = height - p1.top
        ' Facility block: a 44-wide vertical label, then four rows, each a quarter of the block
        ' height, for type, name, type and name, with the dates on the right.
        p1.width = 44
        Dim p介護保険施設日付_上 As c印刷_Cell
        p介護保険施設日付_上 = p1

        p1 = p介護保険施設日付_上.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            .NoFrame = True
            .top += 20
            .height = 40
            .Text1 = "介"
        End With
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p1.Text1 = "護"
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p1.Text1 = "保"
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p1.Text1 = "険"
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p1.Text1 = "施"
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p1.Text1 = "設"
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p1.Text1 = "等"

        Dim p介護保険施設以降_上 As c印刷_Cell
        p1 = p介護保険施設日付_上.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With p1
            .height = CInt(.height / 4)
            .width = 40
        End With
        p介護保険施設以降_上 = p1
        '種類
        p1 = p介護保険施設以降_上.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            .NoFrame = True
            .Text1 = "種"
            .Text2 = "類"
        End With

        p1 = p介護保険施設以降_上.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With p1
            .width = 350
            ' The type text prints without its first three characters.
            .Text1 = Mid(介護保険施設_1種類, 4)
        End With
        Dim p介護保険施設内容 As c印刷_Cell = p1

        '入所等年月日
        p1 = p介護保険施設内容.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With p1
            .width = width - (.left - left)
            .Text1 = "入所等"
            .Text2 = "年月日"
            .FontSet(8, "ＭＳ ゴシック", False, False)
        End With
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            .NoFrame = True
            .Text1 = add年号Space(fc.d日付関係.__和暦YMD_MyDate内部用(介護保険施設_1入所年月日, ""))
            .Text1 &= " "
            .TextAlignH = en.印刷セル_テキスト印刷位置.右揃え
            .FontSet(8, "ＭＳ ゴシック", False, False)
        End With

        '名称
        p1 = p介護保険施設以降_上.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p介護保険施設以降_上 = p1
        Dim s支援所名称_上用() As String

        p1 = p介護保険施設以降_上.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            .NoFrame = True
            .Text1 = "名"
            .Text2 = "称"
        End With

        p1 = p介護保険施設内容.CellCopy(pdList, en.印刷セル_コピー方向.下)
        ' Facility names are wrapped at width 10, and the first two lines are printed.
        s支援所名称_上用 = fc.s文字関係.MakeSentence(介護保険施設_1名称, 10, vbCrLf, False, False)
        ReDim Preserve s支援所名称_上用(2)
        p1.Text1 = s支援所名称_上用(1)
        p1.Text2 = s支援所名称_上用(2)
        p介護保険施設内容 = p1

        '退所等年月日
        p1 = p介護保険施設内容.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With p1
            .width = width - (.left - left)
            .Text1 = "退所等"
            .Text2 = "年月日"
            .FontSet(8, "ＭＳ ゴシック", False, False)
        End With
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            .NoFrame = True
            .Text1 = add年号Space(fc.d日付関係.__和暦YMD_MyDate内部用(介護保険施設_1退所年月日, ""))
            .Text1 &= " "
            .TextAlignH = en.印刷セル_テキスト印刷位置.右揃え
            .FontSet(8, "ＭＳ ゴシック", False, False)
        End With

        '種類
        p1 = p介護保険施設以降_上.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p介護保険施設以降_上 = p1
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            .NoFrame = True
            .Text1 = "種"
            .Text2 = "類"
        End With
        p1 = p介護保険施設内容.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p1.Text1 = Mid(介護保険施設_2種類, 4)
        p介護保険施設内容 = p1

        '入所等年月日
        p1 = p介護保険施設内容.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With p1
            .width = width - (.left - left)
            .Text1 = "入所等"
            .Text2 = "年月日"
            .FontSet(8, "ＭＳ ゴシック", False, False)
        End With
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            .NoFrame = True
            .Text1 = add年号Space(fc.d日付関係.__和暦YMD_MyDate内部用(介護保険施設_2入所年月日, ""))
            .Text1 &= " "
            .TextAlignH = en.印刷セル_テキスト印刷位置.右揃え
            .FontSet(8, "ＭＳ ゴシック", False, False)
        End With

        '名称
        p1 = p介護保険施設以降_上.CellCopy(pdList, en.印刷セル_コピー方向.下)
        p1.height = height - p1.top
        p介護保険施設以降_上 = p1
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            .NoFrame = True
            .Text1 = "名"
            .Text2 = "称"
        End With
        p1 = p介護保険施設内容.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With p1
            .height = height - .top
        End With
        Dim s介護保険施設以降名称_下用() As String = fc.s文字関係.MakeSentence(介護保険施設_2名称, 10, vbCrLf, False, False)
        ReDim Preserve s介護保険施設以降名称_下用(2)
        p1.Text1 = s介護保険施設以降名称_下用(1)
        p1.Text2 = s介護保険施設以降名称_下用(2)
        p介護保険施設内容 = p1

        '退所等年月日
        p1 = p介護保険施設内容.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With p1
            .height = height - .top
            .width = width - (.left - left)
            .Text1 = "退所等"
            .Text2 = "年月日"
            .FontSet(8, "ＭＳ ゴシック", False, False)
        End With
        p1 = p1.CellCopy(pdList, en.印刷セル_コピー方向.重ねる)
        With p1
            .NoFrame = True
            .Text1 = add年号Space(fc.d日付関係.__和暦YMD_MyDate内部用(介護保険施設_2退所年月日, ""))
            .Text1 &= " "
            .TextAlignH = en.印刷セル_テキスト印刷位置.右揃え
            .FontSet(8, "ＭＳ ゴシック", False, False)
        End With
    End Sub

    ''' <summary>
    ''' Draws the face label right-aligned at the top. Then, through ByRef, it moves the caller's
    ''' frame 20 right and 50 down and reduces its width and height by 40 each. Example: 150, 200,
    ''' 833, 1400 become 170, 250, 793, 1360. The face methods receive their values by value, so the
    ''' shift stays local to each face.
    ''' </summary>
    Private Sub print面別_背景枠(pdList As List(Of c印刷_Cell),
                             ByVal 面文字 As String,
                             ByRef left As Integer, ByRef top As Integer, ByRef width As Integer, ByRef height As Integer)

        Dim p As c印刷_Cell    '面の見出し
        p = New c印刷_Cell(pdList, left, top, width, 40, Color.White, 面文字 & "　　　　　　　", en.印刷_枠指定.枠なし)
        p.TextAlignH = en.印刷セル_テキスト印刷位置.右揃え

        left += 20
        top += 50
        width -= 40
        height -= 40
    End Sub

    ''' <summary>
    ''' Skips one leading half-width space if present. When the next two characters are full-width
    ''' spaces, it rebuilds the text with that same prefix; any other text is returned as given.
    ''' </summary>
    Private Function add年号Space(ByVal i年月日Str As String) As String
        Dim 開始位置 As Integer = 2
        If " " <> Mid(i年月日Str, 1, 1) Then
            開始位置 = 1
        End If
        If "　　" = Mid(i年月日Str, 開始位置, 2) Then
            If 1 = 開始位置 Then
                Return "　　" & Mid(i年月日Str, 開始位置 + 2)
            Else
                Return " 　　" & Mid(i年月日Str, 開始位置 + 2)
            End If
        End If
        Return i年月日Str
    End Function

    ''' <summary>
    ''' Builds a provider line as number, space, name. A 43 request with no number returns an empty
    ''' string. For 46 or AF with the flag set, the regional centre is looked up by its key and its
    ''' number and type-specific name are returned. Otherwise the provider is looked up by type and
    ''' number, and the lookup is retried as 73, then 75, while r stays empty.
    ''' </summary>
    Private Function make支援事業所情報(ByVal iサービス種類 As String, ByVal i事業所番号10桁 As String, ByVal is受託なので包括情報と入れ替える As Boolean) As String
        If "43" = iサービス種類 AndAlso "" = i事業所番号10桁 Then
            Return ""
        End If
        Dim r As String = ""
        Dim ret As String = ""
        Dim c As cCashJigyosyo
        If "46" = iサービス種類 OrElse "AF" = iサービス種類 Then

            If is受託なので包括情報と入れ替える Then
                c = mCashManager.Get_サービス事業所情報_PK_Key(地域包括支援センター事業者番号)
                Return c.事業所番号 & " " & c.GetKobetuMeisyo(iサービス種類)
            End If
        End If

        mCashManager.Get_サービス事業所情報_JigyosyoNo(iサービス種類, i事業所番号10桁, r, ret, False, "", "", True)
        If "" = r Then

            mCashManager.Get_サービス事業所情報_JigyosyoNo(73, i事業所番号10桁, r, ret, False, "", "", True)
            If "" = r Then
                mCashManager.Get_サービス事業所情報_JigyosyoNo(75, i事業所番号10桁, r, ret, False, "", "", True)
            End If
        End If
        Return i事業所番号10桁 & " " & ret
    End Function

    ''' <summary>
    ''' Default indexed property that decides whether a restriction prints. It is True when the
    ''' category contains 償還払い, or when it contains 減額 and the content lacks 本人負担. Example: category
    ''' 給付額減額 with content 本人負担 returns False.
    ''' </summary>
    Default Public ReadOnly Property Is給付制限(i給付内容 As String, i区分 As String) As Boolean
        Get
            If 0 < InStr(i区分, "償還払い") Then
                Return True
            End If

            If 0 < InStr(i区分, "減額") Then
                If 0 = InStr(i給付内容, "本人負担") Then
                    Return True
                End If
            End If
            Return False
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Orders certificates newest first: later start first, then later end. Empty recognised dates
    ''' are compared through the display dates, and Nothing sorts before any record.
    ''' </summary>
    Private Class cソート_保険証_開始期間が大きい順
        Implements IComparer(Of cデータ_利用者_被保)

        Public Function Compare(o1 As cデータ_利用者_被保, o2 As cデータ_利用者_被保) As Integer Implements IComparer(Of cデータ_利用者_被保).Compare
            If o1 Is Nothing AndAlso o2 Is Nothing Then
                Return 0
            End If
            If o1 Is Nothing Then
                Return -1
            ElseIf o2 Is Nothing Then
                Return 1
            End If

            Dim d1 As Date = o1.認定の有効期間_開始
            If mAdo.isNullDate(d1) Then d1 = o1.表示_有効期間_開始

            Dim d2 As Date = o2.認定の有効期間_開始
            If mAdo.isNullDate(d2) Then d2 = o2.表示_有効期間_開始

            If d1 > d2 Then
                Return -1
            ElseIf d1 < d2 Then
                Return 1
            End If

            d1 = o1.認定の有効期間_終了
            If mAdo.isNullDate(d1) Then d1 = o1.表示_有効期間_終了

            d2 = o2.認定の有効期間_終了
            If mAdo.isNullDate(d2) Then d2 = o2.表示_有効期間_終了

            If d1 > d2 Then
                Return -1
            ElseIf d1 < d2 Then
                Return 1
            End If
            Return 0
        End Function
    End Class
End Class
