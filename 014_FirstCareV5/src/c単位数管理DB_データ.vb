' Holds one monthly unit-management record for a user, service type and provider, and runs the
' shared steps that fill a list of these records from schedules and billing rows. For the
' independent fixed-rate and fixed-amount types (A3, A4, A7, A8 in the checks here), a record is
' also identified by service code, start month and insurer. Public fields are loaded, saved,
' cloned and compared through one reflected field list that all instances share.
' Makeサービス種類別単位数リスト_初期化 builds and zeroes the list and restores self-pay priorities. The Calc
' methods accumulate units and amounts from c請求_基本 rows, and Calcサービス種類別_制限給付値 moves units above
' the monthly maximum into self-pay in priority order.
Option Explicit On
Option Compare Binary
Imports FCLib
Imports FcLicense
Imports FirstCareV5.c請求_基本

Public Class c単位数管理DB_データ
    ''' <summary>
    ''' Set to Nothing at the end of LoadData_Ado, after the field loop has run, so any value that
    ''' loop read for it does not survive the load.
    ''' </summary>
    Public ログ更新情報 As String
    ''' <summary>
    ''' A new GUID string is stored here by the parameterised constructor, and by Clone unless
    ''' renewUpdateKey is False; ToString ends with it.
    ''' </summary>
    Public 更新キー As String
    ''' <summary>
    ''' Built by New_PK_単位数管理 from the main key, the encoded name and a six-character random tail,
    ''' joined by underscores; PK_単位数管理_TrimGuid removes that tail again.
    ''' </summary>
    Public PK_単位数管理 As String

    Public FK_メイン As String
    Public FK_利用者 As String
    Public 年月 As Integer

    Public サービス種類コード As String
    Public FK_サービス提供事業所番号 As String

    ''' <summary>
    ''' ToString shows 済 for these flags whenever they are not empty; nothing here reads their
    ''' content.
    ''' </summary>
    Public プラン受取 As String
    Public 実績回収 As String
    Public サービス提供_実績回収 As String

    ''' <summary>
    ''' Per-record totals that Makeサービス種類別単位数リスト_初期化 and the Calc methods zero before they
    ''' accumulate; 訪通_その他課金_金額 only collects charges from type 99 rows.
    ''' </summary>
    Public 訪通_当月単位数 As Integer
    Public 訪通_保険対象_当月単位数 As Integer
    Public 訪通_保険負担分_金額 As Integer
    Public 訪通_公費負担分_金額 As Integer
    Public 訪通_利用者負担分_金額 As Integer
    Public 訪通_その他課金_金額 As Integer

    ''' <summary>
    ''' The next three keys only take part in matching for independent types. The constructor leaves
    ''' them at these defaults for every other type, so for regular records they never separate one
    ''' record from another.
    ''' </summary>
    Public サービスコード As String = ""

    Public 適用開始年月 As Date = Nothing
    Public 証記載保険者番号 As String = ""
    ''' <summary>
    ''' Starts at Integer.MinValue, so Is有効なデータ never counts a record as having excess visits when
    ''' this value was not set.
    ''' </summary>
    Public 総合事業_独自定率定額_管理外超過回数 As Integer = Integer.MinValue

    ''' <summary>
    ''' Units moved to self-pay. Calc給付単位数や自費単位数や利用者負担額など accumulates them from excess units, and
    ''' Calcサービス種類別_制限給付値 then overwrites them for the records it allocates.
    ''' </summary>
    Public 自費分振分け単位数 As Integer

    ''' <summary>
    ''' Only LoadData_Ado assigns this flag in this class; IsLoad exposes it.
    ''' </summary>
    Private mIsLoad_Ado As Boolean = False
    ''' <summary>
    ''' Builds a one-line summary: user name and key, two-digit type, total, insured and self-pay
    ''' units, the two 済 flags, the provider's per-type name, the extra keys for independent types,
    ''' and the update key.
    ''' </summary>
    Public Function ToString() As String
        Dim ret As String = ""

        Dim cRiyo As cCashRiyosya
        Dim cJigyo As cCashJigyosyo

        cRiyo = mCashManager.Get利用者情報(FK_利用者)
        ret = ret & cRiyo.simei & "(" & FK_利用者 & ")"
        ret = ret & " サ：" & Mid(サービス種類コード, 1, 2)

        ' Each count gets thousands separators and goes to the fixed-width helper with width 6 so
        ' columns line up across records; for example, 12345 is shown as "12,345".
        ret = ret & " 全(" & fc.s文字関係.To文字列_半角文字数桁固定(Format(訪通_当月単位数, "#,##0"), 6, False) & ")"
        ret = ret & " 保(" & fc.s文字関係.To文字列_半角文字数桁固定(Format(訪通_保険対象_当月単位数, "#,##0"), 6, False) & ")"
        ret = ret & " ★超(" & fc.s文字関係.To文字列_半角文字数桁固定(Format(自費分振分け単位数, "#,##0"), 6, False) & ")"

        ret = ret & " 回収:" & IIf("" <> 実績回収, "済", "　")
        ret = ret & " プ:" & IIf("" <> プラン受取, "済", "　")

        cJigyo = mCashManager.Get_サービス事業所情報_PK_Key(FK_サービス提供事業所番号)
        ret = ret & " 事：" & cJigyo.GetKobetuMeisyo(サービス種類コード) & "(" & FK_サービス提供事業所番号 & ")"

        ' The extra keys are only shown for independent types, because only those types use them
        ' to tell records apart.
        If (is総合事業_独自定率サービス(Mid(サービス種類コード, 1, 2)) OrElse is総合事業_独自定額サービス(Mid(サービス種類コード, 1, 2))) Then

            ret = ret & String.Format(" 定率定額 コード:{0} 年月:{1} 保険者:{2} 超過:{3} ", サービスコード, 適用開始年月, 証記載保険者番号, 総合事業_独自定率定額_管理外超過回数)

        End If


        ret = ret & " " & 更新キー

        Return ret
    End Function

    ''' <summary>
    ''' Removes the last seven characters, which is the "_" plus six GUID characters that
    ''' New_PK_単位数管理 appends. Two keys made for the same main key and name at different times
    ''' therefore compare equal here.
    ''' </summary>
    Public ReadOnly Property PK_単位数管理_TrimGuid() As String
        Get

            If PK_単位数管理 <> "" Then
                ' Example: "M01_A_NAME_3f9a1c" becomes "M01_A_NAME". This assumes a non-empty key
                ' was built by New_PK_単位数管理 and so has at least seven characters.
                Return PK_単位数管理.Substring(0, PK_単位数管理.Length - 7)
            Else
                Return PK_単位数管理
            End If

        End Get
    End Property
    Public ReadOnly Property サービス種類_予防To居宅_総合事業To介護() As String
        Get
            ' Only the first two characters of the type code are passed to the conversion.
            Return c請求_基本.Get予防To居宅_サービス種類_総合事業To介護(Mid(Me.サービス種類コード, 1, 2))
        End Get
    End Property

    ''' <summary>
    ''' Integer.MinValue is used as the "no limit" value. Calcサービス種類別_制限給付値 writes it to lift a
    ''' limit, an empty stored limit is parsed to it, and s_Set単位数_支給限度内単位数など only adds within-limit
    ''' units when mAdo.isNullInt is true for this value.
    ''' </summary>
    Private m制限給付値 As Integer = Integer.MinValue '保険単位算出上限
    Public ReadOnly Property IsLoad() As Boolean
        Get

            Return Me.mIsLoad_Ado

        End Get
    End Property

    Public Property 制限給付値() As Integer '保険単位算出上限
        Get
            Return Me.m制限給付値
        End Get
        Set(ByVal Value As Integer)
            Me.m制限給付値 = Value
        End Set
    End Property

    Private m単位数_支給限度内単位数 As Integer = 0
    Public Property 単位数_支給限度内単位数() As Integer
        Get
            Return Me.m単位数_支給限度内単位数
        End Get
        Set(ByVal Value As Integer)
            Me.m単位数_支給限度内単位数 = Value
        End Set
    End Property


    Private m単位数_特地加算や療養指導など As Integer = 0
    Public Property 単位数_特地加算や療養指導など() As Integer
        Get
            Return Me.m単位数_特地加算や療養指導など
        End Get
        Set(ByVal Value As Integer)
            Me.m単位数_特地加算や療養指導など = Value
        End Set
    End Property

    Private m単位数_限度対象外_超過分 As Integer
    Public Property 単位数_限度対象外_超過分() As Integer
        Get
            Return Me.m単位数_限度対象外_超過分
        End Get
        Set(ByVal Value As Integer)
            Me.m単位数_限度対象外_超過分 = Value
        End Set
    End Property

    Private m単位数_30日超ショートステイ As Integer
    Public Property 単位数_30日超ショートステイ() As Integer
        Get
            Return Me.m単位数_30日超ショートステイ
        End Get
        Set(ByVal Value As Integer)
            Me.m単位数_30日超ショートステイ = Value
        End Set
    End Property

    ''' <summary>
    ''' Support-mode limit for this record. Makeサービス種類別単位数リスト_初期化 resets it to Integer.MinValue and
    ''' then copies it from the matched stored priority entry; Calcサービス種類別_制限給付値 copies it into the
    ''' priority slots.
    ''' </summary>
    Public Property _支援モード_制限給付値指定 As Integer

    ''' <summary>
    ''' 0 means no self-pay priority. Priority 1 is the first record to have units moved to
    ''' self-pay. Only shared code in this class writes the backing field.
    ''' </summary>
    Private m自費_優先順位 As Integer = 0
    Public ReadOnly Property 自費_優先順位() As Integer
        Get
            Return Me.m自費_優先順位
        End Get
    End Property
    ''' <summary>
    ''' Sets every positive priority back to 0. The list itself is not replaced, even though it is
    ''' passed ByRef.
    ''' </summary>
    Public Shared Sub 自費_優先順位_リセット(ByRef i単位数管理_リスト As List(Of c単位数管理DB_データ))
        For Each iDB単位数管理 As c単位数管理DB_データ In i単位数管理_リスト
            With iDB単位数管理
                If .自費_優先順位 > 0 Then
                    .m自費_優先順位 = 0
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Despite its name, this returns the next free priority rather than the maximum. For example,
    ''' priorities {0,1,2} give 3, an empty or all-zero list gives 1, and a list whose highest
    ''' priority is 3 or more gives 0, which caps priorities at three.
    ''' </summary>
    Public Shared Function MAX_自費_優先順位(ByRef i単位数管理_リスト As List(Of c単位数管理DB_データ)) As Integer
        Dim ret As Integer = 0

        For Each iDB単位数管理 As c単位数管理DB_データ In i単位数管理_リスト
            With iDB単位数管理
                If .自費_優先順位 > ret Then
                    ret = .自費_優先順位
                End If
            End With
        Next

        If ret >= 3 Then
            ret = 0
        Else
            ret += 1
        End If

        Return ret
    End Function


    Public Shared Sub Set最大の自費_優先順位(ByRef i単位数管理_リスト As List(Of c単位数管理DB_データ),
                                             ByVal iサービス種類 As Integer,
                                             ByVal iFK_事業所 As String,
                                             ByVal iサービスコード As String,
                                             ByVal i適用開始年月 As Date,
                                             ByVal i証記載保険者番号 As String)
        ' Formats the number as two digits, so 5 becomes "05" and 13 stays "13", then uses the
        ' string overload.
        Set最大の自費_優先順位(i単位数管理_リスト, Format(iサービス種類, "00"), iFK_事業所, iサービスコード, i適用開始年月, i証記載保険者番号)

    End Sub
    Public Shared Sub Set最大の自費_優先順位(ByRef i単位数管理_リスト As List(Of c単位数管理DB_データ),
                                             ByVal iサービス種類 As String,
                                             ByVal iFK_事業所 As String,
                                             ByVal iサービスコード As String,
                                             ByVal i適用開始年月 As Date,
                                             ByVal i証記載保険者番号 As String)

        ' Only the first two characters identify the type; the rest of the code, such as a
        ' trailing name, is ignored.
        iサービス種類 = Mid(iサービス種類, 1, 2)

        ' For A3, A4, A7 and A8, the code, start month and insurer must all be present; only when
        ' one of them is missing does control reach fc._Assert(False, ...).
        If iサービス種類 = "A3" OrElse iサービス種類 = "A4" OrElse
                iサービス種類 = "A7" OrElse iサービス種類 = "A8" Then

            If iサービスコード <> "" AndAlso i適用開始年月 <> Nothing AndAlso i証記載保険者番号 <> "" Then

            Else
                fc._Assert(False, "独自サービス　引数不正")
            End If
        End If

        ' For every other type these keys are blanked, matching the defaults the constructor
        ' leaves on regular records, so isEqual単位数管理 compares on provider and type alone.
        If iサービス種類 <> "A3" AndAlso iサービス種類 <> "A4" AndAlso
                iサービス種類 <> "A7" AndAlso iサービス種類 <> "A8" Then
            iサービスコード = ""
            i適用開始年月 = Nothing
            i証記載保険者番号 = ""
        End If

        ' MaxJun becomes the highest priority now in use, 0 if there is none.
        Dim MaxJun As Integer = 0

        For Each d As c単位数管理DB_データ In i単位数管理_リスト
            With d
                If .自費_優先順位 > 0 Then
                    If .自費_優先順位 > MaxJun Then
                        MaxJun = .自費_優先順位
                    End If
                End If
            End With
        Next

        ' Each matching record without a priority gets MaxJun + 1; for example, with 1 and 2 in
        ' use the new record gets 3. The first matching record that already has a priority ends
        ' the whole Sub, leaving the others unchanged.
        For Each d As c単位数管理DB_データ In i単位数管理_リスト
            With d
                If isEqual単位数管理(.FK_サービス提供事業所番号, .サービス種類コード, .サービスコード, .適用開始年月, .証記載保険者番号, iFK_事業所,
                                     iサービス種類, iサービスコード, i適用開始年月, i証記載保険者番号) Then
                    If .自費_優先順位 > 0 Then
                        Exit Sub
                    End If

                    .m自費_優先順位 = MaxJun + 1

                End If
            End With
        Next
    End Sub

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Creates a record for one user, month, type and provider with a fresh update key. Unit fields
    ''' stay at zero until the Calc methods fill them.
    ''' </summary>
    Public Sub New(ByVal iFK_メイン As String,
                   ByVal iFK_利用者 As String,
                   ByVal i年月 As Date,
                   ByVal iサービス種類 As String,
                   ByVal iFK_事業所 As String,
                   ByVal iサービスコード As String,
                   ByVal i適用開始年月 As Date,
                   ByVal i証記載保険者番号 As String)

        With Me
            .更新キー = Guid.NewGuid.ToString

            .FK_メイン = iFK_メイン
            .FK_利用者 = iFK_利用者
            .年月 = fc.d日付関係.西暦YM_Int(i年月)


            .FK_サービス提供事業所番号 = iFK_事業所

            .サービス種類コード = iサービス種類

            ' The three extra keys are kept only for independent types; for others they keep their
            ' "" and Nothing defaults, which is what the match helpers expect.
            If is総合事業_独自定額サービス(iサービス種類) OrElse is総合事業_独自定率サービス(iサービス種類) = True Then
                .サービスコード = iサービスコード
                .適用開始年月 = i適用開始年月
                .証記載保険者番号 = i証記載保険者番号
            End If

        End With

    End Sub

    ''' <summary>
    ''' Default indexed property that returns a new key each time it is read, because the last six
    ''' characters come from a new GUID. The main key must be set, must contain "_", and must start
    ''' with the user key.
    ''' </summary>
    Default Public ReadOnly Property New_PK_単位数管理(ByVal i氏名 As String) As String
        Get
            fc._Assert(FK_メイン <> "", "(単位数管理) FK_XXメイン が、未設定")

            Dim i As Integer = InStr(FK_メイン, "_")

            fc._Assert(i <> 0, "(単位数管理) メインキーが不正 - " & FK_メイン)

            If "" = FK_利用者 Then
                fc._Assert(False, "(単位数管理) 利用者キーが空　")
            Else
                ' The user key must be a prefix of the main key; for example, user "U01" fits main
                ' key "U01_0001".
                fc._Assert(FK_利用者 = Mid(FK_メイン, 1, Len(FK_利用者)), "(単位数管理) メインキー内の利用者キー不一致　" & FK_メイン & ":" & FK_利用者)
            End If
            Dim ret1 As String = Mid(Guid.NewGuid.ToString(), 1, 6)
            ' The name is encoded and cut to 20 half-width characters, so long names do not make
            ' the key grow without bound.
            Dim ret2 As String = fc.s文字関係.Mid_半角文字数指定(fc.s文字関係.EncodeChar(i氏名, True), 20, False)

            ' The result is main key, "_", name part, "_", six GUID characters; PK_単位数管理_TrimGuid
            ' relies on that seven-character tail.
            Return FK_メイン & "_" & ret2 & "_" & ret1
        End Get
    End Property

    ''' <summary>
    ''' Builds a query that selects every column of tblName for one user and month, joined to its
    ''' monthly header row that is not marked deleted.
    ''' </summary>
    Public Shared Function MakeSQL_単位数管理データ(ByVal tblName As String, ByVal iFK_利用者 As String, ByVal i年月 As Integer, ByVal iその他条件 As String) As String

        Dim JYOKEN1 As String

        Dim T_XXX As String = "T_予定管理_月単位情報"

        JYOKEN1 = "PK_プラン_メイン"
        Dim NenGetu As String = "ケアプラン_対象年月"
        Dim PlanJyoutai As String = "ケアプラン_状態"

        ' Any table name that contains 実績 switches the join to the actual-results header table and
        ' its key, month and status columns; otherwise the plan table is used.
        If InStr(tblName, "実績") > 0 Then
            T_XXX = "T_実績管理_月単位情報"
            JYOKEN1 = "PK_実績_メイン"
            NenGetu = "実績_対象年月"
            PlanJyoutai = "実績_状態"
        End If
        ' The user key has its quotes doubled and the month is inserted as a quoted value. iその他条件
        ' is appended straight after the status column, so the caller must supply the comparison
        ' itself.
        Dim Sql As String = String.Format("Select K.* From [{0}] K Inner Join [{1}] M On M.[レコード削除情報] Is Null And M.[{2}] = K.[FK_メイン] And M.[FK_利用者] = '{3}' And M.[{4}] = '{5}' And M.[{6}] {7} {8}",
                                          tblName, T_XXX, JYOKEN1, Replace(iFK_利用者, "'", "''"), NenGetu, i年月, PlanJyoutai, iその他条件, mAdo.AdoMakeSqlWhere("K", True))

        Return Sql

    End Function

    ''' <summary>
    ''' Shared by all instances and filled on first use by whichever of LoadData_Ado,
    ''' DataFieldsEqual, Clone, IsUpdate or SaveData_Ado runs first; an empty array means not filled
    ''' yet.
    ''' </summary>
    Private Shared mPublicFieldList() As Reflection.FieldInfo = {}

    ''' <summary>
    ''' Reads one row into the cached fields, then works out 制限給付値 for users that are not the
    ''' company's own. The limit comes either from the loaded unit counts or from the month's
    ''' per-type limits.
    ''' </summary>
    Public Sub LoadData_Ado(ByVal adoObj As cAdo, ByVal i月単位情報 As c請求_月単位情報, ByVal is自社の利用者 As Boolean)

        Dim myType As Type = Me.GetType


        If UBound(mPublicFieldList) < 0 Then
            mPublicFieldList = mClassPool.GetClassPool(myType)
        End If

        Me.mIsLoad_Ado = True

        For Each fi As Reflection.FieldInfo In mPublicFieldList
            With fi

                ' Each field name is converted to its column name with the DBからPG mode. Only
                ' String, Int32 and DateTime fields are read; fields of any other type keep their
                ' current value.
                Dim ColName As String = cデータ_基本.Convertフィールド名(FCLib.en.フィールド名_変換モード.DBからPG, .Name)

                If .FieldType.Name = "String" Then
                    Call .SetValue(Me, adoObj.GetString(ColName))
                ElseIf .FieldType.Name = "Int32" Then
                    Call .SetValue(Me, adoObj.GetInt(ColName))
                ElseIf .FieldType.Name = "DateTime" Then
                    Call .SetValue(Me, adoObj.GetDate(ColName))
                End If

            End With
        Next

        ' For the company's own users the limit is left as it was before the load.
        If Not is自社の利用者 Then

            If is総合事業_独自定率サービス(サービス種類コード) OrElse is総合事業_独自定額サービス(サービス種類コード) Then
                ' For independent types, a difference between insured and total units is taken as
                ' the limit; for example, totals 1200 and 1000 give a limit of 1000. Equal totals
                ' mean no limit.
                If Me.訪通_保険対象_当月単位数 <> Me.訪通_当月単位数 Then
                    Me.制限給付値 = Me.訪通_保険対象_当月単位数
                Else
                    Me.制限給付値 = Integer.MinValue
                End If
            Else
                ' Regular types take the limit from the month's per-type table, using the full
                ' type code.
                Me.制限給付値 = i月単位情報.サービス種類別_制限給付値(Me.サービス種類コード)
            End If

        End If

        Me.mIsLoad_Ado = True
        Me.ログ更新情報 = Nothing

    End Sub

    ''' <summary>
    ''' Keys are compared without their random suffix, then all cached fields except the key.
    ''' </summary>
    Public Function DataFieldsEqual(ByVal other As c単位数管理DB_データ) As Boolean

        ' Object.Equals treats two Nothing keys as equal, and it means a Nothing key never equals
        ' a non-empty one.
        If Not Object.Equals(Me.PK_単位数管理_TrimGuid, other.PK_単位数管理_TrimGuid) Then
            Return False
        End If

        If UBound(mPublicFieldList) < 0 Then
            mPublicFieldList = mClassPool.GetClassPool(Me.GetType)
        End If

        ' PK_単位数管理 is left out of the field-by-field comparison because the trimmed keys were
        ' already compared above.
        Return cデータ_基本.DataFieldsEqual(Me, other, mPublicFieldList.Where(
        Function(f)
            Return f.Name <> "PK_単位数管理"
        End Function))

    End Function


    ''' <summary>
    ''' Copies every cached field from the source by reflection, so both objects then hold the same
    ''' key and field values. A new update key is created by default so the copy can be told apart.
    ''' </summary>
    Public Sub Clone(ByRef fromスケジュール As c単位数管理DB_データ, Optional ByVal renewUpdateKey As Boolean = True)

        Dim myType As Type = Me.GetType

        If UBound(mPublicFieldList) < 0 Then
            mPublicFieldList = mClassPool.GetClassPool(myType)
        End If

        For Each fi As Reflection.FieldInfo In mPublicFieldList
            With fi

                Call .SetValue(Me, .GetValue(fromスケジュール))

            End With
        Next

        If renewUpdateKey Then
            With Me
                .更新キー = Guid.NewGuid.ToString
            End With
        End If

    End Sub

    ''' <summary>
    ''' Matches when the first two type characters and the provider agree. For independent types,
    ''' the code, start month and insurer must also be equal. Which rule applies is decided by this
    ''' record's own type.
    ''' </summary>
    Public Function isEqualスケジュール(ByVal iFK_事業所 As String, ByVal iサービス種類 As String, ByVal iサービスコード As String, ByVal i適用開始年月 As Date, ByVal i証記載保険者番号 As String) As Boolean

        With Me

            If Mid(.サービス種類コード, 1, 2) = Mid(iサービス種類, 1, 2) AndAlso .FK_サービス提供事業所番号 = iFK_事業所 Then
                ' Regular types match on type and provider alone, so for them the last three
                ' arguments are ignored.
                If Not is総合事業_独自定額サービス(.サービス種類コード) AndAlso Not is総合事業_独自定率サービス(.サービス種類コード) Then
                    Return True
                End If
                If .サービスコード = iサービスコード AndAlso .適用開始年月 = i適用開始年月 AndAlso .証記載保険者番号 = i証記載保険者番号 Then
                    Return True
                End If
            End If
        End With

        Return False

    End Function

    ''' <summary>
    ''' Same rule as the overload above, with td supplying the other side's values.
    ''' </summary>
    Public Function isEqualスケジュール(td As c単位数管理DB_データ) As Boolean

        With Me

            If Mid(.サービス種類コード, 1, 2) = Mid(td.サービス種類コード, 1, 2) AndAlso .FK_サービス提供事業所番号 = td.FK_サービス提供事業所番号 Then
                If Not is総合事業_独自定額サービス(.サービス種類コード) AndAlso Not is総合事業_独自定率サービス(.サービス種類コード) Then
                    Return True
                End If
                If .サービスコード = td.サービスコード AndAlso .適用開始年月 = td.適用開始年月 AndAlso .証記載保険者番号 = td.証記載保険者番号 Then
                    Return True
                End If
            End If
        End With

        Return False

    End Function


    ''' <summary>
    ''' Shared version of the match rule. Side 1's type decides whether the extra keys count, so
    ''' swapping the sides can change the result when only one side is an independent type.
    ''' </summary>
    Public Shared Function isEqual単位数管理(ByVal iFK_事業所1 As String, ByVal iサービス種類1 As String, ByVal iサービスコード1 As String,
                        ByVal i適用開始年月1 As Date, ByVal i証記載保険者番号1 As String,
                        ByVal iFK_事業所2 As String, ByVal iサービス種類2 As String, ByVal iサービスコード2 As String,
                         ByVal i適用開始年月2 As Date, ByVal i証記載保険者番号2 As String) As Boolean

        If Mid(iサービス種類1, 1, 2) = Mid(iサービス種類2, 1, 2) AndAlso iFK_事業所1 = iFK_事業所2 Then
            If Not is総合事業_独自定額サービス(iサービス種類1) AndAlso Not is総合事業_独自定率サービス(iサービス種類1) Then
                Return True
            End If
            If iサービスコード1 = iサービスコード2 AndAlso i適用開始年月1 = i適用開始年月2 AndAlso i証記載保険者番号1 = i証記載保険者番号2 Then
                Return True
            End If
        End If

        Return False

    End Function


    ''' <summary>
    ''' Formats the type as two digits and uses the string overload.
    ''' </summary>
    Public Shared Function Find(ByRef i単位数管理_リスト As List(Of c単位数管理DB_データ), ByVal iFK_事業所 As String,
                                 ByVal iサービス種類 As Integer, ByVal iサービスコード As String,
                                 ByVal i適用開始年月 As Date, ByVal i証記載保険者番号 As String) As c単位数管理DB_データ

        Return Find(i単位数管理_リスト, iFK_事業所, Format(iサービス種類, "00"), iサービスコード, i適用開始年月, i証記載保険者番号)
    End Function

    Public Shared Function Find(ByRef i単位数管理_リスト As List(Of c単位数管理DB_データ), ByVal iFK_事業所 As String,
                                ByVal iサービス種類 As String, ByVal iサービスコード As String,
                               ByVal i適用開始年月 As Date, ByVal i証記載保険者番号 As String) As c単位数管理DB_データ

        ' Returns Nothing for a missing list as well as when no record matches. Otherwise it
        ' returns the first matching record, so later duplicates are never returned.
        If i単位数管理_リスト Is Nothing Then Return Nothing

        For Each d As c単位数管理DB_データ In i単位数管理_リスト
            With d

                If d.isEqualスケジュール(iFK_事業所, iサービス種類, iサービスコード, i適用開始年月, i証記載保険者番号) Then
                    Return d
                End If
            End With
        Next

        Return Nothing

    End Function

    ''' <summary>
    ''' Tells whether a record carries anything worth keeping.
    ''' </summary>
    Public ReadOnly Property Is有効なデータ() As Boolean

        Get
            With Me
                If Not is総合事業_独自定率サービス(.サービス種類コード) AndAlso Not is総合事業_独自定額サービス(.サービス種類コード) Then
                    ' A regular type other than 99 needs positive units; type 99 needs a positive
                    ' other-charge amount. Any other case, including a code that does not read as
                    ' 99 and has zero units, is not valid.
                    If 99 <> fc.ToInt(.サービス種類コード, False) AndAlso .訪通_当月単位数 > 0 Then
                    ElseIf 99 = fc.ToInt(.サービス種類コード, False) AndAlso .訪通_その他課金_金額 > 0 Then
                    Else
                        Return False
                    End If
                Else
                    ' Independent types are valid with positive units or a positive excess count;
                    ' the Integer.MinValue default counts as none.
                    If .訪通_当月単位数 > 0 OrElse .総合事業_独自定率定額_管理外超過回数 > 0 Then
                    Else
                        Return False
                    End If
                End If
            End With
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Clears the stored priorities and writes one comma-separated entry per record that has a
    ''' priority. The fields are provider, type, an empty limit, service code, start month and
    ''' insurer; regular types leave the last four empty.
    ''' </summary>
    Public Shared Sub Set月単位情報に自費優先順位情報(ByRef i単位数管理_リスト As List(Of c単位数管理DB_データ), ByRef o月単位情報 As c請求_月単位情報)
        With o月単位情報
            ' Clearing first means records whose priority was removed do not leave old entries
            ' behind.
            .自費_優先_指定事業所番号 = ""
            For Each c As c単位数管理DB_データ In i単位数管理_リスト
                With c
                    If .自費_優先順位 > 0 Then
                        Dim moji As String = ""
                        If is総合事業_独自定額サービス(Mid(.サービス種類コード, 1, 2)) OrElse is総合事業_独自定率サービス(Mid(.サービス種類コード, 1, 2)) Then
                            ' The date is written with ToString. When these strings are read back,
                            ' "&c_" is turned into "," before splitting, so this comma form and
                            ' the "&c_" form parse the same way.
                            moji = .FK_サービス提供事業所番号 & "," & Mid(.サービス種類コード, 1, 2) & ",," & .サービスコード & "," & .適用開始年月.ToString & "," & .証記載保険者番号
                        Else
                            moji = .FK_サービス提供事業所番号 & "," & Mid(.サービス種類コード, 1, 2) & ",,,"
                        End If
                        ' The record's priority is passed as the slot number, so slot n describes
                        ' the record with priority n.
                        o月単位情報.Set自費_優先_指定事業所番号(.自費_優先順位, moji)

                    End If
                End With
            Next
        End With
    End Sub

    ''' <summary>
    ''' Works in three passes. The first zeroes the unit and amount totals on existing records. The
    ''' second adds a record for each schedule, and each option code, that has no match yet. The
    ''' third, for the company's own users only, rebuilds self-pay priorities from the strings
    ''' stored in the monthly info.
    ''' </summary>
    Public Shared Sub Makeサービス種類別単位数リスト_初期化(ByRef i月間スケジュールDB_リスト As List(Of c月間DB_データ),
                                                             ByRef io月単位情報 As c請求_月単位情報, ByRef io単位数管理_リスト As List(Of c単位数管理DB_データ))

        For Each c As c単位数管理DB_データ In io単位数管理_リスト
            With c

                .訪通_当月単位数 = 0
                .訪通_保険対象_当月単位数 = 0
                .単位数_支給限度内単位数 = 0

                ' Independent types keep their current limit; regular types take it again from the
                ' month's per-type table.
                If Not is総合事業_独自定率サービス(c.サービス種類コード) AndAlso Not is総合事業_独自定額サービス(c.サービス種類コード) Then
                    .制限給付値 = io月単位情報.サービス種類別_制限給付値(.サービス種類コード)
                End If

                .訪通_保険負担分_金額 = 0
                .訪通_利用者負担分_金額 = 0
                .訪通_公費負担分_金額 = 0

                .訪通_その他課金_金額 = 0

            End With

        Next

        For Each c月間 As c月間DB_データ In i月間スケジュールDB_リスト

            Dim Exist As Boolean = False
            For Each c As c単位数管理DB_データ In io単位数管理_リスト
                With c
                    ' A schedule counts as covered when any record matches its provider, type and
                    ' extra keys.
                    If .isEqualスケジュール(c月間.FK_サービス事業所, c月間.対象_サービス種類, c月間.対象_サービスコード, c月間.対象_総合事業_適用開始年月, c月間.対象_総合事業_保険者番号) Then
                        Exist = True
                        Exit For
                    End If
                End With
            Next

            If Not Exist Then

                ' New records are dated to the first day of the month in which the schedule
                ' starts.
                Dim t単位数管理DB As New c単位数管理DB_データ(c月間.FK_XXメイン, c月間.FK_利用者, fc.d日付関係.月初(c月間.サービス開始日時), c月間.対象_サービス種類, c月間.FK_サービス事業所, c月間.対象_サービスコード, c月間.対象_総合事業_適用開始年月, c月間.対象_総合事業_保険者番号)
                io単位数管理_リスト.Add(t単位数管理DB)

            End If

            ' Independent schedules may carry extra option codes separated by "/". Each one
            ' becomes its own record, keyed by that code and its start month.
            If is総合事業_独自定率サービス(c月間.対象_サービス種類) OrElse is総合事業_独自定額サービス(c月間.対象_サービス種類) Then
                Dim opts() As String = Split(c月間.対象_総合事業_オプションサービスコード, "/")
                For Each tOpt As String In opts
                    If "" = tOpt Then Continue For
                    ' Each token is a four-character code followed by yyyyMM; for example,
                    ' "A123202404" gives code "A123" and the date 2024/04/01.
                    Dim サービスコード As String = Mid(tOpt, 1, 4)
                    Dim 適用開始年月 As String = Mid(tOpt, 5, 6)
                    Dim 適用開始日 As Date = Nothing
                    Exist = False
                    ' Tokens whose date does not parse are skipped, and so are empty tokens from
                    ' doubled or trailing slashes.
                    If DateJp.TryParse(Mid(適用開始年月, 1, 4) & "/" & Mid(適用開始年月, 5, 2) & "/01", 適用開始日) Then
                        For Each c As c単位数管理DB_データ In io単位数管理_リスト
                            With c
                                If .isEqualスケジュール(c月間.FK_サービス事業所,
                                                           c月間.対象_サービス種類,
                                                           サービスコード,
                                                           適用開始日,
                                                           c月間.対象_総合事業_保険者番号) Then
                                    Exist = True
                                    Exit For
                                End If
                            End With
                        Next
                        If Not Exist Then
                            Dim t単位数管理DB As New c単位数管理DB_データ(c月間.FK_XXメイン, c月間.FK_利用者, fc.d日付関係.月初(c月間.サービス開始日時), c月間.対象_サービス種類, c月間.FK_サービス事業所, サービスコード, 適用開始日, c月間.対象_総合事業_保険者番号)
                            io単位数管理_リスト.Add(t単位数管理DB)

                        End If
                    End If
                Next
            End If

        Next

        ' Priority handling only runs for the company's own users; otherwise existing priorities
        ' are left untouched.
        If io月単位情報.Is自社 = False Then
        Else

            Dim 事業所別自費優先 As New List(Of c単位数管理DB_データ.順位別_制限給付_データ)
            Dim t事業所別自費優先 As New c単位数管理DB_データ.順位別_制限給付_データ

            For Each s事業所別自費優先 As String In io月単位情報.Get自費_優先_指定事業所番号Array
                ' Accepts both separators: "&c_" is replaced by "," before splitting. Fields are
                ' provider, type, limit, code, start month and insurer.
                Dim ss() As String = Split(Replace(s事業所別自費優先, "&c_", ","), ",")

                ss = fc.s文字関係.RedimPreserve(ss, 5)

                ' Entries with an empty provider are dropped, so list positions follow the
                ' non-empty stored strings.
                If ss(0) <> "" Then
                    t事業所別自費優先 = New c単位数管理DB_データ.順位別_制限給付_データ
                    t事業所別自費優先.FK_事業所 = ss(0)
                    t事業所別自費優先.サービス種類 = Mid(ss(1), 1, 2)
                    ' An empty limit field becomes Integer.MinValue, the "no limit" value.
                    If ss(2) = "" Then
                        t事業所別自費優先.制限給付値 = Integer.MinValue
                    Else
                        t事業所別自費優先.制限給付値 = fc.ToInt(ss(2), False)
                    End If

                    If is総合事業_独自定額サービス(t事業所別自費優先.サービス種類) OrElse is総合事業_独自定率サービス(t事業所別自費優先.サービス種類) Then
                        t事業所別自費優先.サービスコード = ss(3)
                        Dim tDate As Date = Nothing
                        ' An unparsable start month leaves the date at Nothing, so that entry can
                        ' only match records whose start month is also Nothing.
                        If DateJp.TryParse(ss(4), tDate) = True Then
                            t事業所別自費優先.適用開始年月 = tDate
                        End If
                        t事業所別自費優先.証記載保険者番号 = ss(5)
                    End If

                    事業所別自費優先.Add(t事業所別自費優先)

                End If
            Next
            ' Walks backwards so RemoveAt does not shift entries that have not been checked yet.
            ' An entry is kept only if some schedule, or one of its option codes, matches it.
            For j順位 As Integer = 事業所別自費優先.Count - 1 To 0 Step -1

                Dim Exist As Boolean = False

                For Each s月間スケジュールDB As c月間DB_データ In i月間スケジュールDB_リスト
                    With s月間スケジュールDB
                        If isEqual単位数管理(s月間スケジュールDB.FK_サービス事業所, s月間スケジュールDB.対象_サービス種類,
                                             s月間スケジュールDB.対象_サービスコード, s月間スケジュールDB.対象_総合事業_適用開始年月, s月間スケジュールDB.対象_総合事業_保険者番号,
                                             事業所別自費優先(j順位).FK_事業所, 事業所別自費優先(j順位).サービス種類,
                                             事業所別自費優先(j順位).サービスコード, 事業所別自費優先(j順位).適用開始年月, 事業所別自費優先(j順位).証記載保険者番号) Then
                            Exist = True
                            Exit For
                        Else
                            If is総合事業_独自定額サービス(Mid(s月間スケジュールDB.対象_サービス種類, 1, 2)) OrElse is総合事業_独自定率サービス(Mid(s月間スケジュールDB.対象_サービス種類, 1, 2)) Then
                                Dim opts() As String = Split(s月間スケジュールDB.対象_総合事業_オプションサービスコード, "/")
                                For Each tOpt As String In opts
                                    If "" = tOpt Then Continue For
                                    Dim サービスコード As String = Mid(tOpt, 1, 4)
                                    Dim 適用開始年月 As String = Mid(tOpt, 5, 6)
                                    Dim 適用開始日 As Date = Nothing
                                    If DateJp.TryParse(Mid(適用開始年月, 1, 4) & "/" & Mid(適用開始年月, 5, 2) & "/01", 適用開始日) Then
                                        If isEqual単位数管理(s月間スケジュールDB.FK_サービス事業所,
                                                             s月間スケジュールDB.対象_サービス種類,
                                                             サービスコード,
                                                             適用開始日,
                                                             s月間スケジュールDB.対象_総合事業_保険者番号,
                                                             事業所別自費優先(j順位).FK_事業所,
                                                             事業所別自費優先(j順位).サービス種類,
                                                             事業所別自費優先(j順位).サービスコード,
                                                             事業所別自費優先(j順位).適用開始年月,
                                                             事業所別自費優先(j順位).証記載保険者番号) Then
                                            Exist = True

                                            Exit For
                                        End If
                                    End If
                                Next

                            End If
                        End If
                    End With
                Next

                ' Removing an entry moves every later entry up one rank; for example, if the first
                ' of three entries is removed, the other two become priorities 1 and 2.
                If Not Exist Then
                    事業所別自費優先.RemoveAt(j順位)
                End If

            Next

            ' If no entry survives, nothing is reset: the existing priorities and stored strings
            ' stay as they are.
            If 事業所別自費優先.Count > 0 Then

                ' All priorities and support-mode limits are cleared first, so only records that
                ' match a surviving entry end up with one.
                For Each t As c単位数管理DB_データ In io単位数管理_リスト
                    With t
                        .m自費_優先順位 = 0
                        ._支援モード_制限給付値指定 = Integer.MinValue
                    End With
                Next

                For Each t As c単位数管理DB_データ In io単位数管理_リスト
                    With t
                        For i As Integer = 0 To 事業所別自費優先.Count - 1
                            If isEqual単位数管理(.FK_サービス提供事業所番号, .サービス種類コード, .サービスコード, .適用開始年月, .証記載保険者番号,
                                                 事業所別自費優先(i).FK_事業所, 事業所別自費優先(i).サービス種類, 事業所別自費優先(i).サービスコード, 事業所別自費優先(i).適用開始年月, 事業所別自費優先(i).証記載保険者番号) Then

                                ' A record takes its priority from the first entry it matches, and
                                ' that entry's limit becomes its support-mode limit.
                                .m自費_優先順位 = i + 1
                                ._支援モード_制限給付値指定 = 事業所別自費優先(i).制限給付値
                                Exit For

                            End If
                        Next
                    End With
                Next

                ' Writes the surviving entries back in their new order, using "&c_" separators and
                ' an empty limit field for Integer.MinValue. Regular types end with three empty
                ' fields.
                For j順位 As Integer = 0 To 事業所別自費優先.Count - 1

                    Dim tmp事業所別自費優先 As c単位数管理DB_データ.順位別_制限給付_データ = 事業所別自費優先(j順位)

                    If "" <> tmp事業所別自費優先.FK_事業所 Then
                        Dim b1 As String = tmp事業所別自費優先.FK_事業所 & "&c_" & Mid(tmp事業所別自費優先.サービス種類, 1, 2)
                        If Not mAdo.isNullInt(tmp事業所別自費優先.制限給付値) Then
                            b1 = b1 & "&c_" & tmp事業所別自費優先.制限給付値
                        Else
                            b1 = b1 & "&c_"
                        End If
                        If is総合事業_独自定額サービス(Mid(tmp事業所別自費優先.サービス種類, 1, 2)) OrElse is総合事業_独自定率サービス(Mid(tmp事業所別自費優先.サービス種類, 1, 2)) Then
                            b1 = b1 & "&c_" & tmp事業所別自費優先.サービスコード & "&c_" & tmp事業所別自費優先.適用開始年月 & "&c_" & tmp事業所別自費優先.証記載保険者番号
                        Else
                            b1 = b1 & "&c_" & "&c_" & "&c_"
                        End If
                        io月単位情報.Set自費_優先_指定事業所番号(j順位 + 1, b1)
                    Else
                        io月単位情報.自費_優先_指定事業所番号 = ""

                    End If
                Next
            End If

        End If


    End Sub

    ''' <summary>
    ''' Recomputes only 訪通_当月単位数 from the total rows: within-type-limit units, or for limit-exempt
    ''' rows their exempt units. Rows that match no record are ignored.
    ''' </summary>
    Public Shared Sub Calc当月単位数(ByRef i別表_リスト As List(Of c請求_基本), ByRef io単位数管理DB_リスト As List(Of c単位数管理DB_データ))

        For Each d As c単位数管理DB_データ In io単位数管理DB_リスト
            d.訪通_当月単位数 = 0
        Next

        For Each s As c請求_基本 In i別表_リスト
            With s
                ' Only total rows count, so detail rows are not added twice.
                If Not .Is合計行 Then Continue For
                Dim 単位数 As Integer = s.公費含む種類支給限度基準内単位数(0)
                Dim 単位管理DB As c単位数管理DB_データ = c単位数管理DB_データ.Find(io単位数管理DB_リスト, .FK_事業所, .サービス種類, .サービスコード, ._対象_総合事業_適用開始年月, ._対象_総合事業_保険者番号)

                If 単位管理DB IsNot Nothing Then
                    With 単位管理DB
                        If s.Is限度基準対象外_データ Then
                            単位数 = s.公費含む区分支給限度対象外_単位数(0)
                            .訪通_当月単位数 += 単位数
                        Else
                            .訪通_当月単位数 += 単位数
                        End If
                    End With
                End If
            End With
        Next

    End Sub

    ''' <summary>
    ''' Adds within-limit units from matching rows, but only to records whose 制限給付値 is
    ''' Integer.MinValue. The field is not zeroed here, so it adds on top of whatever the caller
    ''' left in it.
    ''' </summary>
    Public Shared Sub s_Set単位数_支給限度内単位数など(ByVal w合計別表_リスト As List(Of c請求_基本),
                                                       ByVal io単位数管理DB_リスト As List(Of c単位数管理DB_データ))

        For Each t As c単位数管理DB_データ In io単位数管理DB_リスト

            For Each d As c請求_基本 In w合計別表_リスト
                With d

                    ' Rows outside insurance, home medical management rows and over-30-day
                    ' short-stay rows never add to the within-limit total.
                    If .Is保険外サービス Then Continue For

                    If .Is居宅療養管理指導行 OrElse .Is30日超スケジュール Then Continue For

                    If t.isEqualスケジュール(.FK_事業所, .サービス種類, .サービスコード, ._対象_総合事業_適用開始年月, ._対象_総合事業_保険者番号) Then

                        If mAdo.isNullInt(t.制限給付値) Then
                            t.単位数_支給限度内単位数 += .公費含む区分支給限度基準内単位数(0)
                        End If

                    End If
                End With
            Next
        Next

    End Sub

    ''' <summary>
    ''' Zeroes every unit and amount total on all records, then adds each relevant row's units and
    ''' amounts to its matching record. 制限給付値 and priorities are left alone.
    ''' </summary>
    Public Shared Sub Calc給付単位数や自費単位数や利用者負担額など(ByRef i別表_リスト As List(Of c請求_基本), ByRef io単位数管理DB_リスト As List(Of c単位数管理DB_データ))

        For Each d As c単位数管理DB_データ In io単位数管理DB_リスト
            With d
                .訪通_当月単位数 = 0
                .訪通_保険対象_当月単位数 = 0

                .自費分振分け単位数 = 0

                .単位数_支給限度内単位数 = 0

                .訪通_保険負担分_金額 = 0

                .訪通_公費負担分_金額 = 0
                .訪通_利用者負担分_金額 = 0

                .単位数_特地加算や療養指導など = 0
                .単位数_限度対象外_超過分 = 0
                .単位数_30日超ショートステイ = 0

                .訪通_その他課金_金額 = 0


            End With
        Next

        For Each s As c請求_基本 In i別表_リスト

            With s
                ' Regular types use only total rows and limit-exempt rows; every row of an
                ' independent type is used.
                If Not .is総合事業_独自定率 AndAlso Not .is総合事業_独自定額 Then
                    If Not .Is合計行 AndAlso Not .Is限度基準対象外_データ Then
                        Continue For
                    End If
                End If

                Dim 単位管理DB As c単位数管理DB_データ = c単位数管理DB_データ.Find(io単位数管理DB_リスト, .FK_事業所, .サービス種類, .サービスコード, ._対象_総合事業_適用開始年月, ._対象_総合事業_保険者番号)

                If 単位管理DB IsNot Nothing Then

                    Dim t支給限度基準内単位数 As Integer = s.公費含む区分支給限度基準内単位数(0)

                    Dim tTokutikasan_中山間地域_介護職員処遇改善等 As Integer = 0
                    ' For special-area, mountain-area, care-worker improvement and limit-exempt
                    ' rows, except over-30-day ones, the units above the category limit are
                    ' collected for 単位数_限度対象外_超過分.
                    If (s.Is特地加算行や中山間地域行 OrElse
                       s.Is介護職員処遇改善加算行 OrElse s.Is介護職員等特定処遇改善加算行 OrElse
                       s.Is限度基準対象外_データ) AndAlso Not s.Is30日超スケジュール Then

                        tTokutikasan_中山間地域_介護職員処遇改善等 = s.区分支給限度基準を超える単位数
                    End If

                    Dim t保険内_単位数 As Integer = 0
                    Dim t限度対象外分_単位数 As Integer = 0
                    ' For addition, home medical management and limit-exempt rows, the insured
                    ' units are the exempt units. A regular-type detail exempt service on a record
                    ' whose limit is 0 counts for neither. All other rows count their within-limit
                    ' units as insured.
                    If s.Is特地加算行や中山間地域行 OrElse
                       s.Is介護職員処遇改善加算行 OrElse s.Is介護職員等特定処遇改善加算行 OrElse
                       s.Is居宅療養管理指導行 OrElse
                       s.Is限度基準対象外_データ Then

                        If s.is総合事業_独自定率 = False AndAlso s.is総合事業_独自定額 = False AndAlso
                            s.Is明細行の限度基準対象外サービス AndAlso 単位管理DB.制限給付値 = 0 Then
                        Else
                            t限度対象外分_単位数 = s.公費含む区分支給限度対象外_単位数(0)

                            t保険内_単位数 = t限度対象外分_単位数
                        End If


                    Else
                        t保険内_単位数 = t支給限度基準内単位数
                    End If

                    ' Self-pay units start as the row's total units, including public units;
                    ' excess above the category limit is added below only for limit-exempt rows.
                    Dim t自費単位数 As Integer = s.公費含むサービス単位数_金額(0)
                    If s.Is限度基準対象外_データ Then

                        If s.Is特地加算行や中山間地域行 OrElse
                                s.Is介護職員処遇改善加算行 OrElse
                                        s.Is介護職員等特定処遇改善加算行 OrElse s.Is明細行の限度基準対象外サービス Then

                            If c請求_基本.is総合事業_独自定率サービス(s.サービス種類) OrElse c請求_基本.is総合事業_独自定額サービス(s.サービス種類) Then

                                ' For independent types, a detail exempt service under a limit of
                                ' 0 with no excess visits adds no excess.
                                If s.Is明細行の限度基準対象外サービス AndAlso 単位管理DB.制限給付値 = 0 AndAlso 単位管理DB.総合事業_独自定率定額_管理外超過回数 <= 0 Then

                                Else
                                    t自費単位数 += s.区分支給限度基準を超える単位数
                                End If
                            Else

                                ' When the provider and type rows span more than one satellite, a
                                ' detail exempt service also adds no excess when its exempt units
                                ' are 0, unless it is a terminal-care-only row.
                                If i別表_リスト.Where(Function(a) a.FK_事業所 = 単位管理DB.FK_サービス提供事業所番号 And Left(a.サービス種類, 2) = Left(単位管理DB.サービス種類コード, 2)).GroupBy(Function(a) a.FK_サテライト).Count > 1 Then
                                    If s.Is明細行の限度基準対象外サービス AndAlso (単位管理DB.制限給付値 = 0 OrElse s.公費含む区分支給限度対象外_単位数(0) = 0) AndAlso Not s.Isターミナルケア加算のみ算定 Then

                                    Else
                                        t自費単位数 += s.区分支給限度基準を超える単位数
                                    End If
                                Else
                                    If s.Is明細行の限度基準対象外サービス AndAlso 単位管理DB.制限給付値 = 0 Then

                                    Else
                                        t自費単位数 += s.区分支給限度基準を超える単位数
                                    End If
                                End If
                            End If
                        End If
                    End If

                    Dim t区分内_超過と種類内_超過と個別調整_単位数 As Integer
                    Dim t超過サービス数_ショートステイ As Integer = 0

                    ' Category excess plus type excess is what 自費分振分け単位数 receives from this row.
                    t区分内_超過と種類内_超過と個別調整_単位数 = (s.区分支給限度基準を超える単位数 + s.種類支給限度基準を超える単位数)

                    ' Over-30-day rows move that excess into the short-stay count and contribute
                    ' no self-pay units or self-pay allotment.
                    If s.Is30日超スケジュール Then
                        't超過サービス数はt区分と種類と個別調整済みの単位数
                        t自費単位数 = 0
                        t超過サービス数_ショートステイ = t区分内_超過と種類内_超過と個別調整_単位数
                        t区分内_超過と種類内_超過と個別調整_単位数 = 0
                    End If

                    ' Public billing from all three public slots is summed.
                    Dim t公費請求額 As Integer = s.公費請求額(0) + s.公費請求額(1) + s.公費請求額(2)
                    Dim t本人負担額 As Integer = s.公費本人負担額(0) + s.公費本人負担額(1) + s.公費本人負担額(2)
                    Dim t費用総額 As Integer = s.費用総額
                    Dim 保険給付額 As Integer = s.保険給付額
                    Dim 利用者負担額_全額自費分 As Integer = s.利用者負担額_全額自費分

                    Dim t99_その他課金額 As Integer = 0
                    ' For type 99, the full self-pay amount is moved to the other-charge total and
                    ' cleared, so the user-burden formula below does not count it a second time.
                    If 99 = fc.ToInt(s.サービス種類, False) Then
                        t99_その他課金額 = s.利用者負担額_全額自費分
                        利用者負担額_全額自費分 = 0
                    End If

                    ' Negative values are added as they are only for limit-exempt rows whose
                    ' self-pay units are negative; in every other case each value is clamped at 0
                    ' first.
                    Dim 実績制限内 As Boolean
                    実績制限内 =
                        ((s.Is限度基準対象外_データ AndAlso t自費単位数 < 0) OrElse False)

                    With 単位管理DB
                        .訪通_当月単位数 += IIf(実績制限内, t自費単位数, Math.Max(0, t自費単位数))

                        .訪通_保険対象_当月単位数 += IIf(実績制限内, t保険内_単位数, Math.Max(0, t保険内_単位数))
                        .単位数_特地加算や療養指導など += IIf(実績制限内, t限度対象外分_単位数, Math.Max(0, t限度対象外分_単位数))
                        .自費分振分け単位数 += IIf(実績制限内, t区分内_超過と種類内_超過と個別調整_単位数, Math.Max(0, t区分内_超過と種類内_超過と個別調整_単位数))

                        ' Within-limit units are always clamped, whatever 実績制限内 says.
                        .単位数_支給限度内単位数 += Math.Max(0, t支給限度基準内単位数)

                        ' Money totals are kept only for regular types.
                        If Not is総合事業_独自定率サービス(.サービス種類コード) AndAlso Not is総合事業_独自定額サービス(.サービス種類コード) Then
                            .訪通_保険負担分_金額 += IIf(実績制限内, 保険給付額, Math.Max(0, 保険給付額))

                            .訪通_公費負担分_金額 += IIf(実績制限内, t公費請求額, Math.Max(0, t公費請求額))
                            ' User burden is cost minus insurance minus public billing plus the
                            ' full self-pay amount, with no clamp; for example, 10000 − 9000 − 500
                            ' + 0 gives 500.
                            .訪通_利用者負担分_金額 += t費用総額 - 保険給付額 - t公費請求額 + 利用者負担額_全額自費分
                        End If

                        .訪通_その他課金_金額 += t99_その他課金額

                        If s.Is30日超スケジュール Then
                            ' This is assigned rather than added, so when several over-30-day rows
                            ' match, the last one wins.
                            .単位数_30日超ショートステイ = Math.Max(0, t超過サービス数_ショートステイ)
                        End If

                        .単位数_限度対象外_超過分 += IIf(実績制限内, tTokutikasan_中山間地域_介護職員処遇改善等, Math.Max(0, tTokutikasan_中山間地域_介護職員処遇改善等))

                    End With

                End If

            End With
        Next

    End Sub


    ''' <summary>
    ''' Sets 制限給付値 and 自費分振分け単位数 so that units above the monthly maximum become self-pay. Explicit
    ''' priorities go first, then the remaining groups from largest to smallest. The list must not
    ''' be empty, because Max throws on an empty sequence.
    ''' </summary>
    Public Shared Sub Calcサービス種類別_制限給付値(ByRef i別表_リスト As List(Of c請求_基本), ByVal i月内_最高区分支給限度額 As Integer,
                                                          ByRef io単位数管理DB_リスト As List(Of c単位数管理DB_データ))

        Dim iMaxJunni As Integer = io単位数管理DB_リスト.Max(Function(i)
                                                                  Return i.自費_優先順位
                                                              End Function)

        ' One slot per priority; for example, a highest priority of 3 gives slots 0 to 2, and no
        ' priorities still gives one slot.
        Dim j別規定(Math.Max(iMaxJunni - 1, 0)) As c単位数管理DB_データ.順位別_制限給付_データ


        For Each d1 As c単位数管理DB_データ In io単位数管理DB_リスト
            With d1
                If .自費_優先順位 > 0 Then

                    ' The condition passed to fc._Assert is false only when a slot already holds a
                    ' different provider, that is, two providers share one priority.
                    fc._Assert(Not ((j別規定(.自費_優先順位 - 1).FK_事業所 <> "") AndAlso .FK_サービス提供事業所番号 <> j別規定(.自費_優先順位 - 1).FK_事業所), "c単位数管理DB_データ" & ":Calcサービス種類別_制限給付値() 事業所別制限給付順位が重複している？ - " & .自費_優先順位 & " FK_事業所=" & .FK_サービス提供事業所番号 & " サービス種類=" & .サービス種類コード)

                    ' Slot priority − 1 takes the record's keys and its support-mode limit. Unused
                    ' slots keep a Nothing provider, which VB's string comparison treats as equal
                    ' to "".
                    With j別規定(.自費_優先順位 - 1)
                        .FK_事業所 = d1.FK_サービス提供事業所番号
                        .サービス種類 = Mid(d1.サービス種類コード, 1, 2)
                        .制限給付値 = d1._支援モード_制限給付値指定
                        If is総合事業_独自定率サービス(d1.サービス種類コード) OrElse is総合事業_独自定額サービス(d1.サービス種類コード) Then
                            .サービスコード = d1.サービスコード
                            .適用開始年月 = d1.適用開始年月
                            .証記載保険者番号 = d1.証記載保険者番号

                        End If
                    End With
                End If
            End With
        Next

        ' After skipping the leading filled slots and then the empty ones, any slot left is a
        ' filled slot after a gap; for example, [A, "", B] leaves [B], so the condition is false.
        fc._Assert(Not j別規定.SkipWhile(Function(d)
                                          Return d.FK_事業所 <> ""
                                      End Function).SkipWhile(Function(d)
                                                                  Return d.FK_事業所 = ""
                                                              End Function).Any, "c単位数管理DB_データ:Calcサービス種類別_制限給付値() 事業所別制限給付順位に抜け番あり")
        Dim n10割計算分_合計 As Integer = 0

        Dim n10割計算分_順位別 As New List(Of c単位数管理DB_データ.順位別_制限給付_データ)
        For Each ss As c請求_基本 In i別表_リスト
            Dim t対象単位数 As Integer

            ' Only total rows are used. Addition rows and over-30-day rows are left out of the
            ' amount that is measured against the monthly maximum.
            If Not ss.Is合計行 Then Continue For
            If ss.Is特地加算行や中山間地域行 OrElse
               ss.Is介護職員処遇改善加算行 OrElse
               ss.Is介護職員等特定処遇改善加算行 Then
                Continue For
            End If
            If ss.Is30日超スケジュール Then Continue For

            Dim aList As IEnumerable(Of c請求_基本) = i別表_リスト.Where(Function(d) d.FK_事業所 = ss.FK_事業所 And d.サービス種類 = Left(ss.サービス種類, 2) And d.Is合計行 And Not (d.Is特地加算行や中山間地域行 OrElse
                                                                d.Is介護職員処遇改善加算行 OrElse
                                                                d.Is介護職員等特定処遇改善加算行))

            ' When the provider and type have rows for two or more satellites, the whole group is
            ' counted once, on the first row seen, as the sum of within-limit units minus exempt
            ' units.
            If aList.GroupBy(Function(d2) d2.FK_サテライト).Count >= 2 Then
                '超過サービス

                Dim t既存順位別 = n10割計算分_順位別.Where(Function(d) d.FK_事業所 = ss.FK_事業所 And d.サービス種類 = Left(ss.サービス種類, 2)).FirstOrDefault

                ' The entries are structures, so FirstOrDefault returns one with a Nothing
                ' provider when none exists; a provider that is not Nothing means the group was
                ' already counted.
                If t既存順位別.FK_事業所 IsNot Nothing Then
                    Continue For
                Else
                    t対象単位数 = aList.Sum(Function(d) d.公費含む種類支給限度基準内単位数(0) - d.公費含む区分支給限度対象外_単位数(0))
                End If

            Else
                ' A single-satellite row counts its within-limit units minus its exempt units; for
                ' example, 3000 − 200 gives 2800.
                t対象単位数 = ss.公費含む種類支給限度基準内単位数(0) - ss.公費含む区分支給限度対象外_単位数(0)

            End If

            ' Negative results are clamped to 0, so exempt units above the limit do not lower the
            ' total.
            If t対象単位数 < 0 Then t対象単位数 = 0

            Dim i順位 As Integer = 0
            ' The amount is also added to every priority slot that matches this row.
            For i順位 = 0 To j別規定.Length - 1
                If isEqual単位数管理(j別規定(i順位).FK_事業所, j別規定(i順位).サービス種類, j別規定(i順位).サービスコード, j別規定(i順位).適用開始年月, j別規定(i順位).証記載保険者番号,
                                     ss.FK_事業所, ss.サービス種類, ss.サービスコード, ss._対象_総合事業_適用開始年月, ss._対象_総合事業_保険者番号) Then
                    j別規定(i順位).単位数 += t対象単位数
                End If
            Next

            n10割計算分_合計 += t対象単位数

            Dim t順位別 As New c単位数管理DB_データ.順位別_制限給付_データ
            With t順位別
                .FK_事業所 = ss.FK_事業所
                .サービス種類 = Mid(ss.サービス種類, 1, 2)
                .単位数 = t対象単位数
                .サービスコード = ss.サービスコード
                .適用開始年月 = ss._対象_総合事業_適用開始年月
                .証記載保険者番号 = ss._対象_総合事業_保険者番号
            End With

            ' Finds the first entry with fewer units and inserts the new entry before it, keeping
            ' the list in descending order. For example, [500, 300] plus 400 gives [500, 400,
            ' 300]; plus 300, it is appended, so equal amounts keep the order they arrived in.
            Dim temp_i順位 = n10割計算分_順位別.Select(Function(a, i1) New With {.Index = i1, .Data = a}).SkipWhile(Function(a) a.Data.単位数 >= t対象単位数).FirstOrDefault

            If temp_i順位 Is Nothing Then
                n10割計算分_順位別.Add(t順位別)
            Else
                n10割計算分_順位別.Insert(temp_i順位.Index, t順位別)
            End If

        Next

        Dim n自費優先順位あり_順位別 As New List(Of c単位数管理DB_データ.順位別_制限給付_データ)

        ' Allocation order is the filled priority slots in priority order, followed by the
        ' remaining entries in descending unit order.
        n自費優先順位あり_順位別.AddRange(j別規定.Where(Function(d) d.FK_事業所 <> ""))

        For Each p As c単位数管理DB_データ.順位別_制限給付_データ In n10割計算分_順位別
            Dim Used As Boolean = False
            For z順位 As Integer = 0 To n自費優先順位あり_順位別.Count - 1
                If isEqual単位数管理(p.FK_事業所, p.サービス種類, p.サービスコード, p.適用開始年月, p.証記載保険者番号,
                                     n自費優先順位あり_順位別(z順位).FK_事業所, n自費優先順位あり_順位別(z順位).サービス種類,
                                     n自費優先順位あり_順位別(z順位).サービスコード, n自費優先順位あり_順位別(z順位).適用開始年月, n自費優先順位あり_順位別(z順位).証記載保険者番号) Then
                    Used = True
                End If
            Next
            ' An entry already present as a priority slot is not added a second time.
            If Not Used Then n自費優先順位あり_順位別.Add(p)
        Next

        ' Within the maximum, only independent records are changed: their limit is lifted and
        ' nothing is moved to self-pay. Regular records keep their current limits.
        If n10割計算分_合計 <= i月内_最高区分支給限度額 Then
            For z順位 As Integer = 0 To n自費優先順位あり_順位別.Count - 1
                Dim d順位 = n自費優先順位あり_順位別(z順位)

                If is総合事業_独自定率サービス(d順位.サービス種類) OrElse is総合事業_独自定額サービス(d順位.サービス種類) Then
                    Dim t1 As c単位数管理DB_データ = Find(io単位数管理DB_リスト, d順位.FK_事業所,
                                                                  d順位.サービス種類, d順位.サービスコード,
                                                                  d順位.適用開始年月, d順位.証記載保険者番号)
                    If t1 IsNot Nothing Then
                        t1.制限給付値 = Integer.MinValue
                        t1.自費分振分け単位数 = 0
                    End If
                End If
            Next
        Else

            ' From here the value holds the excess that is still to be allocated; for example, a
            ' total of 12000 against 10000 leaves 2000.
            n10割計算分_合計 -= i月内_最高区分支給限度額
            Dim i_後半から = -1
            For Each d順位 In n自費優先順位あり_順位別
                i_後半から += 1
                If "" <> d順位.FK_事業所 Then

                    Dim t1 As c単位数管理DB_データ = Find(io単位数管理DB_リスト, d順位.FK_事業所, d順位.サービス種類, d順位.サービスコード, d順位.適用開始年月, d順位.証記載保険者番号)

                    If t1 IsNot Nothing Then

                        ' With no explicit limit, units are taken from this entry until the excess
                        ' is covered. Using the 2000 example, a 1500-unit entry gets limit 0 and
                        ' allotment 1500, and a following 3000-unit entry gets limit 2500 and
                        ' allotment 500.
                        If mAdo.isNullInt(d順位.制限給付値) Then
                            If d順位.単位数 >= n10割計算分_合計 Then
                                t1.制限給付値 = d順位.単位数 - n10割計算分_合計
                                t1.自費分振分け単位数 = n10割計算分_合計
                                n10割計算分_合計 = 0
                            Else
                                t1.制限給付値 = 0
                                t1.自費分振分け単位数 = d順位.単位数
                                n10割計算分_合計 -= d順位.単位数
                            End If
                        Else
                            ' An explicit limit above the entry's units is lowered to the units.
                            ' d順位 is a copy of the list element, so this change only affects this
                            ' iteration.
                            If d順位.単位数 < d順位.制限給付値 Then
                                d順位.制限給付値 = d順位.単位数
                                t1.制限給付値 = d順位.制限給付値
                            End If

                            ' Only units above the explicit limit can move to self-pay; for
                            ' example, 3000 units with limit 2000 gives w1 = 1000. A limit of 0
                            ' therefore gives the same result as the branch above.
                            Dim w1 As Integer = Math.Max(0, d順位.単位数 - d順位.制限給付値)
                            If w1 >= n10割計算分_合計 Then
                                t1.制限給付値 = d順位.単位数 - n10割計算分_合計
                                t1.自費分振分け単位数 = n10割計算分_合計
                                n10割計算分_合計 = 0
                            Else
                                t1.制限給付値 = d順位.制限給付値
                                t1.自費分振分け単位数 = w1
                                n10割計算分_合計 -= w1
                            End If
                        End If
                    End If
                End If
                ' Allocation stops once the excess is covered. i_後半から then points at the last
                ' entry that was handled.
                If n10割計算分_合計 = 0 Then
                    Exit For
                End If
            Next

            ' Independent records after the last handled entry get no limit and no self-pay; if
            ' the loop ran to the end, this range is empty.
            For k順位 As Integer = i_後半から + 1 To n自費優先順位あり_順位別.Count - 1
                Dim d順位 = n自費優先順位あり_順位別(k順位)

                If is総合事業_独自定率サービス(d順位.サービス種類) OrElse is総合事業_独自定額サービス(d順位.サービス種類) Then
                    Dim t1 As c単位数管理DB_データ = Find(io単位数管理DB_リスト, d順位.FK_事業所,
                                                                  d順位.サービス種類, d順位.サービスコード,
                                                                  d順位.適用開始年月, d順位.証記載保険者番号)
                    If t1 IsNot Nothing Then
                        t1.制限給付値 = Integer.MinValue
                        t1.自費分振分け単位数 = 0
                    End If
                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' Returns True at the first cached field whose values differ when compared as strings, or
    ''' where exactly one side is Nothing; fields that are Nothing on both sides are skipped.
    ''' </summary>
    Public Function IsUpdate(ByRef i比較データ As c単位数管理DB_データ) As Boolean

        Dim myType As Type = Me.GetType

        If UBound(mPublicFieldList) < 0 Then
            mPublicFieldList = mClassPool.GetClassPool(myType)
        End If
        For Each fi As Reflection.FieldInfo In mPublicFieldList
            With fi

                If .GetValue(Me) Is Nothing AndAlso .GetValue(i比較データ) Is Nothing Then
                    Continue For
                End If
                If .GetValue(Me) Is Nothing Then Return True
                If .GetValue(i比較データ) Is Nothing Then Return True

                ' Values are compared by their ToString text, so dates compare in their formatted
                ' form.
                If .GetValue(Me).ToString <> .GetValue(i比較データ).ToString Then
                    Return True
                End If

            End With
        Next


        Return False

    End Function

    ''' <summary>
    ''' Writes the cached fields into the row object. Before that it gives the record a fresh key
    ''' and replaces the type code with its numbered name.
    ''' </summary>
    Public Sub SaveData_Ado(ByVal adoObj As cAdo)

        fc._Assert(FK_利用者 <> "", "FK_利用者が未設定")
        fc._Assert(FK_メイン <> "", "FK_メインが未設定")

        Dim c利用者 As cCashRiyosya
        c利用者 = mCashManager.Get利用者情報(FK_利用者)

        ' A new random tail is created on every save, so saving the same record twice produces
        ' keys that differ only in the part PK_単位数管理_TrimGuid removes.
        Me.PK_単位数管理 = Me.New_PK_単位数管理(c利用者.simei)
        ' This overwrites the in-memory type code as well as the saved column, with ":" in the
        ' name turned into ".".
        Me.サービス種類コード = Replace(c請求_基本.Getサービス種類名称(Me.サービス種類コード, en.Getサービス種類名称_オプション.番号つき, False), ":", ".")


        Dim myType As Type = Me.GetType

        If UBound(mPublicFieldList) < 0 Then
            mPublicFieldList = mClassPool.GetClassPool(myType)
        End If

        For Each fi As Reflection.FieldInfo In mPublicFieldList
            With fi
                ' The same name conversion as in LoadData_Ado; only String, Int32 and DateTime
                ' fields are written, and dates pass through DateJp.CDate.
                Dim ColName As String = cデータ_基本.Convertフィールド名(FCLib.en.フィールド名_変換モード.DBからPG, .Name)

                If .FieldType.Name = "String" Then
                    adoObj.SetString(ColName, .GetValue(Me))
                ElseIf .FieldType.Name = "Int32" Then
                    Call adoObj.SetInt(ColName, .GetValue(Me))
                ElseIf .FieldType.Name = "DateTime" Then
                    adoObj.SetDate(ColName, DateJp.CDate(.GetValue(Me)))
                End If

            End With
        Next


    End Sub

    ''' <summary>
    ''' One priority slot or ranking entry. Default values are a Nothing provider (equal to "" in VB
    ''' comparisons), 0 units and a limit of 0; a blank provider marks an unused slot.
    ''' </summary>
    Public Structure 順位別_制限給付_データ

        Public FK_事業所 As String
        '要介護(要支援)認定（所定の認定を受ける前に基準該当サービスを利用した場合<認定区分「A1」>を除く。）ごとに定められている介護サービスについては、当該介護サービスの種類

        Public サービス種類 As String
        ''' <summary>
        ''' In Calcサービス種類別_制限給付値 this holds the units counted against the monthly maximum, summed
        ''' over every matching row.
        ''' </summary>
        Public 単位数 As Integer
        Public 制限給付値 As Integer '保険単位算出上限

        Public サービスコード As String
        Public 適用開始年月 As Date
        Public 証記載保険者番号 As String

        Public Overrides Function ToString() As String

            Return String.Format("FK_事業所：{0} サービス：{1} 単位数：{2} 制限給付値：{3}", FK_事業所, サービス種類, 単位数, 制限給付値)

        End Function
    End Structure

End Class
