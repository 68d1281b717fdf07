' Holds the long-term-care insurance attributes of one schedule row and moves them between the
' schedule records and the insurance master lookup. A derived instance is filled from a billing
' record, a monthly row or a weekly row, and each fill clears the error text, code and name. The
' fill copies identity fields, works out the per-diem day range and takes each addition and
' reduction either from matching existing rows or from the cached provider settings.
' s_setサービスコードとサービス名称 then resolves the service code and name. The s_Set…To… routines write the
' results back, and s_do吹き出しClose後… copies one row's settings onto every monthly and weekly row
' with the same service type and provider.
Imports FCLib

''' <summary>
''' Each derived class supplies f_Getサービス種類別介護情報インスタンス_スケジュールデータから, which the propagation routine
''' calls to build a fresh instance for every row it updates.
''' </summary>
Public MustInherit Class c介護保険_00基本
    ''' <summary>
    ''' GetType returns the runtime type, so this yields the derived class's full name, not this
    ''' base class.
    ''' </summary>
    Public ReadOnly Property __Myデータ型 As String
        Get
            Return Me.GetType.ToString
        End Get
    End Property

    ''' <summary>
    ''' Because this is Shadows rather than Overrides, it runs only when the reference is typed as
    ''' this class or a subclass; through an Object reference the default ToString runs. An empty
    ''' code shows as "????" and an empty error shows as "(エラーなし)", on a second line after vbCr.
    ''' </summary>
    Public Shadows Function ToString() As String
        Dim s = ""
        s = s & Me._pサービス種類 & "CD:" & IIf("" = dbMサービスコード, "????", dbMサービスコード) & "<" & dbMサービス名称 & ">"
        s = s & vbCr & IIf("" = _pエラーメッセージ, "(エラーなし)", _pエラーメッセージ)
        Return s
    End Function

    ''' <summary>
    ''' Set by the monthly and weekly fill routines; the billing-record fill leaves both flags at
    ''' their previous values.
    ''' </summary>
    Public Property _pIs新規スケジュール As Boolean
    Public Property _pIs週間スケジュール As Boolean

    Public Property _pエラーメッセージ As String

    ''' <summary>
    ''' Backing store for the provider cache. It is public-invisible, so Clone's reflection over
    ''' public members does not copy it.
    ''' </summary>
    Private Property _ppCash事業所情報 As cCashJigyosyo
    ''' <summary>
    ''' The lookup through mCashManager runs on first access and again whenever dbFK_サービス事業所 no
    ''' longer matches the cached record's key. Changing the provider therefore refreshes this
    ''' automatically, and the fill routines' else-branches trigger the lookup only when they need
    ''' provider settings.
    ''' </summary>
    Public ReadOnly Property _pCash事業所情報 As cCashJigyosyo
        Get
            If Me._ppCash事業所情報 IsNot Nothing AndAlso _ppCash事業所情報.PK_サービス事業者 = Me.dbFK_サービス事業所 Then
                Return _ppCash事業所情報
            Else
                Me._ppCash事業所情報 = mCashManager.Get_サービス事業所情報_PK_Key(Me.dbFK_サービス事業所)
                Return Me._ppCash事業所情報

            End If
        End Get
    End Property
    Public Property _pM要介護度 As String

    ''' <summary>
    ''' Passed straight through from the caller by the billing and monthly fills; the weekly fill
    ''' sets it to Nothing.
    ''' </summary>
    Public Property _p日割_月間スケジュールList As String()
    ''' <summary>
    ''' Any start day above 0 counts as per-diem. The weekly fill stores 0, so weekly instances
    ''' never report per-diem.
    ''' </summary>
    Public ReadOnly Property _pIs日割タイプ As Boolean
        Get
            Return (0 < Me.dbM日割_開始日付)
        End Get
    End Property
    ''' <summary>
    ''' The monthly fill only ever assigns True here, so an instance that is filled again keeps an
    ''' earlier True.
    ''' </summary>
    Public Property _pIs吹き出し表示_初期値は日割 As Boolean
    ''' <summary>
    ''' Snapshot of the per-diem range taken at fill time. The propagation routine compares each row
    ''' against this snapshot to find the rows that shared the range before the balloon edit changed
    ''' dbM日割_開始日付 and dbM日割_終了日付.
    ''' </summary>
    Public Property _p吹き出し表示前の日割_開始日付 As Integer
    Public Property _p吹き出し表示前の日割_終了日付 As Integer

    ''' <summary>
    ''' Returns the default Date value (Nothing) when dbレコード更新情報 cannot be parsed as a date, so
    ''' callers must treat that value as "unknown".
    ''' </summary>
    Public ReadOnly Property _p最終更新日時 As Date
        Get
            If DateJpModule.IsDate(dbレコード更新情報) Then
                Return DateJp.CDate(dbレコード更新情報)
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' 月単位とは、１．退院時共同指導加算１回目２回目、２．緊急訪問看護加算１回目２回目、
    ''' </summary>
    ''' <remarks>
    ''' 新規作成時は、無視するが、２回目の作成時は、Enterした月単位をつかってるかを判断する必要がある。
    ''' 月単位になってる場合の取り扱い
    ''' １．新規スケジュールのとき　：加算算定フラグ＝算定なし、更新キー＝0
    ''' ２．新規スケジュールのとき　：加算算定フラグ＝算定あり、更新キー＝0　→　"-1"：未算定、"999"：算定済みとする。　消すときはMasterやサービス内容脇　全部消すときと同じ方法で消せる
    ''' ３．更新モードのとき　　　　：とりあえず　更新キー<>0　なら　任意の設定を許可する
    ''' </remarks>
    Public Property _p13看護系_退院時共同指導加算_月単位情報_サービス種類1 As Integer
    ''' <summary>
    ''' Second discharge-guidance slot; the monthly and weekly fills copy both slots from the
    ''' monthly-unit information, and s_Set医療系_介護保険情報To月単位情報 writes both back.
    ''' </summary>
    Public Property _p13看護系_退院時共同指導加算_月単位情報_FK_事業所1 As String
    Public Property _p13看護系_退院時共同指導加算_月単位情報_指導日1 As Date

    Public Property _p13看護系_退院時共同指導加算_月単位情報_サービス種類2 As Integer
    Public Property _p13看護系_退院時共同指導加算_月単位情報_FK_事業所2 As String
    Public Property _p13看護系_退院時共同指導加算_月単位情報_指導日2 As Date
    ''' <summary>
    ''' Only the first slot is checked. The result is True only when its provider key is non-empty
    ''' and equals this instance's provider, so an empty key never counts as a match even if
    ''' dbFK_サービス事業所 is also empty.
    ''' </summary>
    Public Function _p13看護系_Is退院時共同指導加算1回目_算定() As Boolean
        If "" <> _p13看護系_退院時共同指導加算_月単位情報_FK_事業所1 AndAlso Me.dbFK_サービス事業所 = _p13看護系_退院時共同指導加算_月単位情報_FK_事業所1 Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Property _p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 As String
    ''' <summary>
    ''' Same rule as the discharge check: True requires a non-empty provider key that equals
    ''' dbFK_サービス事業所. The key is looked up per service type during the fill.
    ''' </summary>
    Public Function _p13看護系_Is緊急時訪問看護加算を算定() As Boolean
        If "" <> _p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 AndAlso Me.dbFK_サービス事業所 = _p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Copied from the monthly-unit information keyed by the schedule's service type, in both the
    ''' monthly and the weekly fill.
    ''' </summary>
    Public Property _p13看護系_特別管理加算_区分 As String
    Public Property _p13看護系_特別管理加算_月単位情報_FK_事業所 As String
    ''' <summary>
    ''' True only when the special-management provider key is non-empty and matches this instance's
    ''' provider.
    ''' </summary>
    Public Function _p13看護系_Is特別管理加算を算定() As Boolean
        If "" <> _p13看護系_特別管理加算_月単位情報_FK_事業所 AndAlso Me.dbFK_サービス事業所 = _p13看護系_特別管理加算_月単位情報_FK_事業所 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Property _p13看護系_ターミナルケア加算_月単位情報_FK_事業所 As String
    Public Property _p13看護系_ターミナルケア加算_月単位情報_死亡日 As Date

    ''' <summary>
    ''' Terminal-care values set from a button take precedence over the monthly-unit values in the
    ''' two read-only properties below.
    ''' </summary>
    Public Property _p13看護系_ターミナルケア加算_ボタンから算定した_FK_事業所 As String
    Public Property _p13看護系_ターミナルケア加算_ボタンから算定した_死亡日 As Date
    ''' <summary>
    ''' A non-empty button value wins; otherwise the monthly-unit provider applies, which the weekly
    ''' fill always sets to "".
    ''' </summary>
    Public ReadOnly Property _p13看護系_ターミナルケア加算_ボタンまたは吹き出しから算定した_FK_事業所 As String
        Get
            If "" <> Me._p13看護系_ターミナルケア加算_ボタンから算定した_FK_事業所 Then
                Return Me._p13看護系_ターミナルケア加算_ボタンから算定した_FK_事業所
            Else
                Return Me._p13看護系_ターミナルケア加算_月単位情報_FK_事業所
            End If
        End Get
    End Property
    ''' <summary>
    ''' The emptiness test here is mAdo.isNullDate rather than an empty-string check. A non-null
    ''' button date is returned; otherwise control falls through to the monthly-unit death date.
    ''' </summary>
    Public ReadOnly Property _p13看護系_ターミナルケア加算_ボタンまたは吹き出しから算定した_死亡日 As Date
        Get
            If mAdo.isNullDate(Me._p13看護系_ターミナルケア加算_ボタンから算定した_死亡日) Then

            Else
                Return Me._p13看護系_ターミナルケア加算_ボタンから算定した_死亡日

            End If
            Return Me._p13看護系_ターミナルケア加算_月単位情報_死亡日
        End Get
    End Property

    ''' <summary>
    ''' Both properties parse the same dbサービス種類 string through fc.ToInt. One is typed as the enum
    ''' for comparisons, and the other is typed as Integer for APIs that take a number.
    ''' </summary>
    Public ReadOnly Property _pサービス種類 As en.サービス種類
        Get
            Return fc.ToInt(Me.dbサービス種類, False)
        End Get
    End Property
    Public ReadOnly Property _intサービス種類 As Integer
        Get
            Return fc.ToInt(Me.dbサービス種類, False)
        End Get
    End Property


    Public Property db更新キー As String       '更新キーが ""    のときは Label0.Caption = ""　
    Public Property dbレコード更新情報 As String
    ''' <summary>
    ''' Cleared to "" at the start of every fill and filled only by the master lookup in
    ''' s_setサービスコードとサービス名称.
    ''' </summary>
    Public Property dbMサービスコード As String
    Public Property dbMサービス名称 As String
    Public Property dbサービス種類 As String
    ''' <summary>
    ''' Changing this invalidates _pCash事業所情報 on its next read and changes which rows the peer
    ''' filter selects.
    ''' </summary>
    Public Property dbFK_サービス事業所 As String
    Public Property dbFK_利用者 As String

    Public Property db曜日 As String
    Public Property dbサービス開始日時 As DateTime
    Public Property dbサービス終了日時 As DateTime

    ''' <summary>
    ''' Day numbers of the per-diem range. A value of 0 means none after a fill, and the propagation
    ''' routine writes Integer.MinValue to rows it marks as non-per-diem.
    ''' </summary>
    Public Property dbM日割_開始日付 As Integer
    Public Property dbM日割_終了日付 As Integer
    Public Property dbM減算区分 As String
    Public Property dbサービス提供体制加算 As String      '変わりやすいモノ
    Public Property db処遇改善加算 As String              '変わりにくいモノ
    Public Property db特定処遇改善加算 As String          '変わりにくいモノ
    Public Property dbM同一居住減算 As String             '変わりにくいモノ
    Public Property db中山間事業所加算 As String          '変わりにくいモノ
    Public Property db中山間利用者加算 As String          '変わりにくいモノ
    ''' <summary>
    ''' Holds text, but the peer lookup returns an Integer that VB converts on assignment.
    ''' Write-back converts it again with fc.ToInt, and 1 is the value used when no row carries
    ''' anything above 1.
    ''' </summary>
    Public Property db市町村独自加算 As String

    ''' <summary>
    ''' Called once per target row by s_do吹き出しClose後…, always with the source billing record rather
    ''' than the row being updated.
    ''' </summary>
    Public MustOverride Function f_Getサービス種類別介護情報インスタンス_スケジュールデータから(ByVal iスケジュール_データ As c請求_基本) As c介護保険_00基本

    ''' <summary>
    ''' Copies the value of every public writable property of the source's runtime type onto a new T
    ''' through reflection. Read-only properties such as _pIs日割タイプ and the provider cache are
    ''' skipped, and reference values such as _p日割_月間スケジュールList end up shared by both objects.
    ''' SetValue throws unless T has each of those properties, so T should be the source's own type
    ''' or a subtype of it.
    ''' </summary>
    Public Shared Function Clone(Of T As New)(i介護保険情報 As c介護保険_00基本) As T
        Dim pp = New T
        Dim pT = i介護保険情報.GetType()
        For Each mp In pT.GetMembers()
            If mp.MemberType = System.Reflection.MemberTypes.Property Then
                Dim pi = CType(mp, System.Reflection.PropertyInfo)
                If pi.CanWrite Then
                    Dim o = pi.GetValue(i介護保険情報, Nothing)
                    pi.SetValue(pp, o, Nothing)
                End If
            End If
        Next
        Return pp
    End Function

    '新規作成時と、作り直し時
    Public Overridable Sub s_set請求_基本To介護保険情報(ByVal i要介護リスト As String(),
                                               ByVal i請求_基本スケジュール As c請求_基本,
                                               ByVal i月単位情報 As c請求_月単位情報,
                                               ByVal i日割_スケジュールList As String())

        ' The error, code and name are cleared so that a later master lookup cannot show values
        ' left from an earlier row.
        Me._pエラーメッセージ = ""
        Me.dbMサービスコード = ""
        Me.dbMサービス名称 = ""

        ' Only identity, dates, care level and per-diem fields are taken from the billing record.
        ' Additions, reductions and the new/weekly flags keep whatever they held before.
        With i請求_基本スケジュール
            Me.db更新キー = .更新キー
            ' The service type is stored as text built by en.enumToString and read back through
            ' fc.ToInt in _pサービス種類.
            Me.dbサービス種類 = en.enumToString(CType(.intサービス種類, en.サービス種類), True)

            Me.dbFK_サービス事業所 = .FK_事業所

            ' The care-level array is indexed by the integer fc.d日付関係.日付D_Int returns for the
            ' start date. The array must be long enough for that index, or an
            ' IndexOutOfRangeException is raised.
            Me._pM要介護度 = i要介護リスト(fc.d日付関係.日付D_Int(.サービス開始_日時))


            Me.dbサービス開始日時 = .サービス開始_日時
            Me.dbサービス終了日時 = .サービス終了_日時
            Me.dbM日割_開始日付 = .日割_サービス開始日付
            Me.dbM日割_終了日付 = .日割_サービス終了日付

            Me._p日割_月間スケジュールList = i日割_スケジュールList

            ' Takes the pre-edit snapshot from the values just assigned, so it must follow the
            ' per-diem assignments above.
            Me._p吹き出し表示前の日割_開始日付 = Me.dbM日割_開始日付
            Me._p吹き出し表示前の日割_終了日付 = Me.dbM日割_終了日付
        End With
    End Sub

    ''' <summary>
    ''' The order matters. Identity and provider are set first because the peer filter and the
    ''' provider cache below read dbサービス種類 and dbFK_サービス事業所. The per-diem range is then resolved,
    ''' then additions, then the monthly-unit information.
    ''' </summary>
    Public Overridable Sub s_set月間スケジュール等To介護保険情報(ByVal iFK_利用者 As String,
                                               ByVal is新規スケジュール As Boolean,
                                               ByVal i要介護リスト As String(),
                                              ByVal i既存の月間スケジュール_リスト As List(Of c月間DB_データ),
                                              ByVal i月間DB_スケジュール As c月間DB_データ, ByVal i月単位情報 As c請求_月単位情報, ByVal i日割_スケジュールList As String())
        Me._pエラーメッセージ = ""
        Me.dbMサービスコード = ""
        Me.dbMサービス名称 = ""

        Me._pIs新規スケジュール = is新規スケジュール

        With i月間DB_スケジュール
            Me.db更新キー = .更新キー
            Me.dbサービス種類 = en.enumToString(CType(.Intサービス種類, en.サービス種類), True)
            Me.dbFK_サービス事業所 = .FK_サービス事業所
            Me.dbFK_利用者 = iFK_利用者
            Me._pM要介護度 = i要介護リスト(fc.d日付関係.日付D_Int(.サービス開始日時))
            Me._pIs週間スケジュール = False
            Me.dbサービス開始日時 = .サービス開始日時
            Me.dbサービス終了日時 = .サービス終了日時

            Me.dbM日割_開始日付 = .対象_XX_日割開始日
            Me.dbM日割_終了日付 = .対象_XX_日割終了日

            Me._p日割_月間スケジュールList = i日割_スケジュールList
            Me._p吹き出し表示前の日割_開始日付 = Me.dbM日割_開始日付
            Me._p吹き出し表示前の日割_終了日付 = Me.dbM日割_終了日付
        End With

        ' With no existing rows, the balloon defaults to per-diem only if this row itself has a
        ' per-diem start day.
        If 0 = i既存の月間スケジュール_リスト.Count Then
            If 0 < dbM日割_開始日付 Then
                _pIs吹き出し表示_初期値は日割 = True
            End If
        Else
            ' This row has no per-diem range of its own, so one is inferred from existing rows of
            ' the same service type. The provider is not compared here.
            If 0 = mAdo.Null2Int(Me.dbM日割_開始日付) Then
                ' Holds (start, end) pairs at even/odd indexes. The loop visits pI = 0, 2, … 30,
                ' so at most 16 distinct pairs are kept and index 32 is never written.
                Dim iArr(0 To 32) As Integer
                For Each pwDB In i既存の月間スケジュール_リスト
                    If pwDB.Intサービス種類 <> i月間DB_スケジュール.Intサービス種類 Then Continue For

                    If 0 < pwDB.対象_XX_日割開始日 Then
                        _pIs吹き出し表示_初期値は日割 = True
                        ' The first zero slot receives the pair, and a pair already recorded ends
                        ' the search, so duplicates are stored once. A 17th distinct pair finds no
                        ' slot and is not recorded.
                        For pI = 0 To iArr.Length - 1 - 1 Step 2
                            If 0 = iArr(pI) Then
                                iArr(pI + 0) = pwDB.対象_XX_日割開始日
                                iArr(pI + 1) = pwDB.対象_XX_日割終了日
                                Exit For
                            Else
                                If iArr(pI + 0) = pwDB.対象_XX_日割開始日 AndAlso iArr(pI + 1) = pwDB.対象_XX_日割終了日 Then
                                    Exit For
                                End If
                            End If
                        Next
                    End If
                Next

                ' If exactly one distinct range was found, that range is adopted. Otherwise the
                ' range containing the start day is chosen: with pairs (5,10) and (20,25) and a
                ' start day of 22, the second check 20 ≤ 22 ≤ 25 succeeds and the range becomes
                ' 20–25.
                If 0 <> iArr(0) AndAlso 0 = iArr(2) Then
                    Me.dbM日割_開始日付 = iArr(0)
                    Me.dbM日割_終了日付 = iArr(1)
                Else
                    ' Without a start date no day can be matched, so the range stays 0.
                    If mAdo.isNullDate(Me.dbサービス開始日時) Then

                    Else
                        ' Unused pairs are (0,0) and match only a day value of 0. When nothing
                        ' matches, the range keeps its 0.
                        For pI = 0 To iArr.Length - 1 - 1 Step 2
                            Dim pTarget = fc.d日付関係.日付D_Int(Me.dbサービス開始日時)
                            If iArr(pI + 0) <= pTarget AndAlso pTarget <= iArr(pI + 1) Then
                                Me.dbM日割_開始日付 = iArr(pI + 0)
                                Me.dbM日割_終了日付 = iArr(pI + 1)
                                Exit For
                            End If
                        Next
                    End If
                End If

            End If
        End If


        Dim iサービス種類 = CInt(_pサービス種類)
        ' The month used for the provider lookups comes from the monthly-unit information, not
        ' from the row's own start date.
        Dim i対象年月 = i月単位情報.XX_対象年月
        'サービス種類が同じ事業所を特定する
        Dim iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)
        ' Passing True leaves initial-addition and reduction rows out of the peer list, so those
        ' rows never supply addition values here.
        iサービス種類と事業所で絞込み後のリスト = f_get指定サービス種類と事業所の検索_リスト(i既存の月間スケジュール_リスト, True)

        ' When peers exist, each addition is taken from the first peer whose value counts as
        ' present, so list order decides between conflicting rows. The same-building reduction
        ' comes from the row itself, not from the peers.
        If 0 < iサービス種類と事業所で絞込み後のリスト.Count Then
            Me.dbM減算区分 = cVal.Toなし_定超_人欠(Me.f_get減算区分あり(iサービス種類と事業所で絞込み後のリスト))
            Me.dbM同一居住減算 = cVal.To_1なし_or_2あり(i月間DB_スケジュール.Is同一建物居住減算)
            Me.dbサービス提供体制加算 = Me.f_getサービス提供体制加算あり(iサービス種類と事業所で絞込み後のリスト)
            Me.db処遇改善加算 = Me.f_get処遇改善加算あり(iサービス種類と事業所で絞込み後のリスト)
            Me.db特定処遇改善加算 = Me.f_get特定処遇改善加算あり(iサービス種類と事業所で絞込み後のリスト)
            Me.db中山間事業所加算 = Me.f_get中山間事業所加算あり(iサービス種類と事業所で絞込み後のリスト)
            Me.db中山間利用者加算 = Me.f_get中山間利用者加算あり(iサービス種類と事業所で絞込み後のリスト)
            Me.db市町村独自加算 = Me.f_get市町村独自加算あり(iサービス種類と事業所で絞込み後のリスト)
        Else
            ' Initial-addition and standalone-reduction rows take only the two
            ' treatment-improvement values from the row itself. The reduction, service-provision
            ' and mountain-area fields keep their previous contents.
            If i月間DB_スケジュール.Is地域密着型_7X_初期加算行 OrElse i月間DB_スケジュール.Is地域密着型_7X_減算独立行 Then
                Me.db処遇改善加算 = i月間DB_スケジュール.対象_XX_介護職員処遇改善加算
                Me.db特定処遇改善加算 = i月間DB_スケジュール.対象_XX_介護職員等特定処遇改善加算
            Else
                ' Reading _pCash事業所情報 here triggers the provider lookup if the provider changed.
                ' The reduction code from it is converted through cVal.Toなし_定超_人欠, just as the
                ' peer value is.
                Me.dbM減算区分 = cVal.Toなし_定超_人欠(Me._pCash事業所情報.f_Get事象優先_事業所体制_職員欠員(iサービス種類, i対象年月))
                Me.dbサービス提供体制加算 = Me._pCash事業所情報.f_Get事象優先_事業所体制_サービス提供体制加算(iサービス種類, i対象年月)
                Me.db処遇改善加算 = Me._pCash事業所情報.f_Get事象優先_事業所体制_介護職員処遇改善加算_スケジュール画面用(iサービス種類, i対象年月)
                Me.db特定処遇改善加算 = Me._pCash事業所情報.f_Get事象優先_事業所体制_介護職員等特定処遇改善加算(iサービス種類, i対象年月)
                Me.db中山間事業所加算 = Me._pCash事業所情報.f_Get事象優先_事業所体制_中山間小規模事業所加算(iサービス種類, i対象年月)
                Me.db中山間利用者加算 = cVal.To_1非該当_or_2該当(Me._pCash事業所情報.f_Get中山間利用者加算(Me.dbFK_利用者))
                Me.db市町村独自加算 = Me._pCash事業所情報.f_Get事象優先_事業所体制_地域密着_市町村独自加算(iサービス種類, i対象年月)
            End If
        End If


        ' Inside the inner With, .Intサービス種類 refers to the schedule row, so the per-type
        ' monthly-unit lookups use the row's service type.
        With i月単位情報

            _p13看護系_退院時共同指導加算_月単位情報_サービス種類1 = .対象_XX_退院時共同指導加算_サービス種類_1回目
            _p13看護系_退院時共同指導加算_月単位情報_FK_事業所1 = .対象_XX_退院時共同指導加算_FK_事業所_1回目
            _p13看護系_退院時共同指導加算_月単位情報_指導日1 = .対象_XX_退院時共同指導加算_摘要_指導日_1回目

            _p13看護系_退院時共同指導加算_月単位情報_サービス種類2 = .対象_XX_退院時共同指導加算_サービス種類_2回目
            _p13看護系_退院時共同指導加算_月単位情報_FK_事業所2 = .対象_XX_退院時共同指導加算_FK_事業所_2回目
            _p13看護系_退院時共同指導加算_月単位情報_指導日2 = .対象_XX_退院時共同指導加算_摘要_指導日_2回目

            With i月間DB_スケジュール
                _p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 = i月単位情報._p緊急時訪問看護加算_FK_事業所(.Intサービス種類)
                _p13看護系_特別管理加算_区分 = i月単位情報._p特別管理加算区分(.Intサービス種類)
                _p13看護系_特別管理加算_月単位情報_FK_事業所 = i月単位情報._p特別管理加算_FK_事業所(.Intサービス種類)

                _p13看護系_ターミナルケア加算_月単位情報_FK_事業所 = i月単位情報._pターミナルケア加算_FK_事業所(.Intサービス種類)
                _p13看護系_ターミナルケア加算_月単位情報_死亡日 = i月単位情報.ターミナルケア_摘要_死亡日
                ' If the monthly-unit information has no death date, the death date already stored
                ' on the row is used instead.
                If mAdo.isNullDate(i月単位情報.ターミナルケア_摘要_死亡日) Then
                    _p13看護系_ターミナルケア加算_月単位情報_死亡日 = i月間DB_スケジュール.対象_7X_死亡日
                End If
            End With
        End With

    End Sub
    ''' <summary>
    ''' Mirrors the monthly fill, with these differences: the per-diem range is forced to 0 and the
    ''' list to Nothing, the same-building reduction is taken from peers, and the terminal-care
    ''' values are cleared.
    ''' </summary>
    Public Overridable Sub s_set週間スケジュール等To介護保険情報(ByVal iFK_利用者 As String,
                                                          ByVal is新規スケジュール As Boolean,
                                              ByVal i要介護リスト As String(),
                                              ByVal i既存の週間スケジュール_リスト As List(Of c週間DB_データ),
                                              ByVal i週間DB_スケジュール As c週間DB_データ, ByVal i月単位情報 As c請求_月単位情報)
        Me._pエラーメッセージ = ""
        Me.dbMサービスコード = ""
        Me.dbMサービス名称 = ""
        Me._pIs新規スケジュール = is新規スケジュール

        With i週間DB_スケジュール
            Me.db更新キー = .更新キー
            Me.dbサービス種類 = en.enumToString(CType(.Intサービス種類, en.サービス種類), True)
            Me.dbFK_利用者 = iFK_利用者
            Me.dbFK_サービス事業所 = .FK_サービス事業所
            Me._pM要介護度 = i要介護リスト(fc.d日付関係.日付D_Int(.サービス開始日時))


            Me._pIs週間スケジュール = True
            Me.db曜日 = .対象_曜日
            Me.dbサービス開始日時 = .サービス開始日時
            Me.dbサービス終了日時 = .サービス終了日時

            Me.dbM日割_開始日付 = 0
            Me.dbM日割_終了日付 = 0

            Me._p日割_月間スケジュールList = Nothing

        End With


        Dim iサービス種類 = CInt(_pサービス種類)
        ' Target month computed from the service start date. The two treatment-improvement lookups
        ' below use the monthly-unit month instead, so the two can differ if the start date falls
        ' in another month.
        Dim i対象年月 = fc.d日付関係.西暦YM_Int(Me.dbサービス開始日時)
        'サービス種類が同じ事業所を特定する
        Dim iサービス種類と事業所で絞込み後のリスト As List(Of c週間DB_データ)
        ' The peer filter reads the service type and provider just assigned, so the assignments
        ' above must come first.
        iサービス種類と事業所で絞込み後のリスト = f_get指定サービス種類と事業所の検索_リスト(i既存の週間スケジュール_リスト, True)

        If 0 < iサービス種類と事業所で絞込み後のリスト.Count Then
            Me.dbM減算区分 = cVal.Toなし_定超_人欠(Me.f_get減算区分あり(iサービス種類と事業所で絞込み後のリスト))
            Me.dbM同一居住減算 = cVal.To_1なし_or_2あり(Me.f_is同一居住減算あり(iサービス種類と事業所で絞込み後のリスト))
            Me.dbサービス提供体制加算 = Me.f_getサービス提供体制加算あり(iサービス種類と事業所で絞込み後のリスト)
            Me.db処遇改善加算 = Me.f_get処遇改善加算あり(iサービス種類と事業所で絞込み後のリスト)
            Me.db特定処遇改善加算 = Me.f_get特定処遇改善加算あり(iサービス種類と事業所で絞込み後のリスト)
            Me.db中山間事業所加算 = Me.f_get中山間事業所加算あり(iサービス種類と事業所で絞込み後のリスト)
            Me.db中山間利用者加算 = Me.f_get中山間利用者加算あり(iサービス種類と事業所で絞込み後のリスト)
            Me.db市町村独自加算 = Me.f_get市町村独自加算あり(iサービス種類と事業所で絞込み後のリスト)
        Else
            Me.dbM減算区分 = cVal.Toなし_定超_人欠(Me._pCash事業所情報.f_Get事象優先_事業所体制_職員欠員(iサービス種類, i対象年月))
            Me.dbサービス提供体制加算 = Me._pCash事業所情報.f_Get事象優先_事業所体制_サービス提供体制加算(iサービス種類, i対象年月)
            Me.db処遇改善加算 = Me._pCash事業所情報.f_Get事象優先_事業所体制_介護職員処遇改善加算_スケジュール画面用(iサービス種類, i月単位情報.XX_対象年月)
            Me.db特定処遇改善加算 = Me._pCash事業所情報.f_Get事象優先_事業所体制_介護職員等特定処遇改善加算(iサービス種類, i月単位情報.XX_対象年月)
            Me.db中山間事業所加算 = Me._pCash事業所情報.f_Get事象優先_事業所体制_中山間小規模事業所加算(iサービス種類, i対象年月)
            Me.db中山間利用者加算 = cVal.To_1非該当_or_2該当(Me._pCash事業所情報.f_Get中山間利用者加算(Me.dbFK_利用者))
            Me.db市町村独自加算 = Me._pCash事業所情報.f_Get事象優先_事業所体制_地域密着_市町村独自加算(iサービス種類, i対象年月)
        End If

        With i月単位情報

            _p13看護系_退院時共同指導加算_月単位情報_サービス種類1 = .対象_XX_退院時共同指導加算_サービス種類_1回目
            _p13看護系_退院時共同指導加算_月単位情報_FK_事業所1 = .対象_XX_退院時共同指導加算_FK_事業所_1回目
            _p13看護系_退院時共同指導加算_月単位情報_指導日1 = .対象_XX_退院時共同指導加算_摘要_指導日_1回目

            _p13看護系_退院時共同指導加算_月単位情報_サービス種類2 = .対象_XX_退院時共同指導加算_サービス種類_2回目
            _p13看護系_退院時共同指導加算_月単位情報_FK_事業所2 = .対象_XX_退院時共同指導加算_FK_事業所_2回目
            _p13看護系_退院時共同指導加算_月単位情報_指導日2 = .対象_XX_退院時共同指導加算_摘要_指導日_2回目

            _p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 = i月単位情報._p緊急時訪問看護加算_FK_事業所(i週間DB_スケジュール.Intサービス種類)
            _p13看護系_特別管理加算_区分 = i月単位情報._p特別管理加算区分(i週間DB_スケジュール.Intサービス種類)
            _p13看護系_特別管理加算_月単位情報_FK_事業所 = i月単位情報._p特別管理加算_FK_事業所(i週間DB_スケジュール.Intサービス種類)
            ' Weekly rows never carry terminal-care data; clearing it also makes
            ' _p…_ボタンまたは吹き出しから算定した_FK_事業所 fall back to "" unless a button value exists.
            _p13看護系_ターミナルケア加算_月単位情報_FK_事業所 = ""
            _p13看護系_ターミナルケア加算_月単位情報_死亡日 = Nothing
        End With


    End Sub

    ''' <summary>
    ''' Returns the first reduction designation that cVal.Isあり_減算区分 accepts, or "" when none does.
    ''' The caller converts the result with cVal.Toなし_定超_人欠.
    ''' </summary>
    Protected Function f_get減算区分あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)) As String

        For Each wスケジュール As c月間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり_減算区分(wスケジュール.対象_XX_減算指定) Then Return wスケジュール.対象_XX_減算指定
        Next
        Return ""
    End Function
    Protected Function f_get減算区分あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c週間DB_データ)) As String
        For Each wスケジュール As c週間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり_減算区分(wスケジュール.対象_XX_減算指定) Then Return wスケジュール.対象_XX_減算指定
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Like the other peer lookups below, the first row whose value counts as present wins, and
    ''' cVal._1なし is returned for an empty list or when no row has a value.
    ''' </summary>
    Protected Function f_getサービス提供体制加算あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)) As String

        For Each wスケジュール As c月間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(wスケジュール.対象_XX_サービス提供体制強化加算) Then Return wスケジュール.対象_XX_サービス提供体制強化加算
        Next
        Return cVal._1なし
    End Function
    Protected Function f_getサービス提供体制加算あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c週間DB_データ)) As String
        For Each wスケジュール As c週間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(wスケジュール.対象_XX_サービス提供体制強化加算) Then Return wスケジュール.対象_XX_サービス提供体制強化加算
        Next
        Return cVal._1なし
    End Function
    Protected Function f_get処遇改善加算あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)) As String
        For Each wスケジュール As c月間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(wスケジュール.対象_XX_介護職員処遇改善加算) Then Return wスケジュール.対象_XX_介護職員処遇改善加算
        Next
        Return cVal._1なし
    End Function
    Protected Function f_get処遇改善加算あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c週間DB_データ)) As String
        For Each wスケジュール As c週間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(wスケジュール.対象_XX_介護職員処遇改善加算) Then Return wスケジュール.対象_XX_介護職員処遇改善加算
        Next
        Return cVal._1なし
    End Function
    Protected Function f_get特定処遇改善加算あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)) As String
        For Each wスケジュール As c月間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(wスケジュール.対象_XX_介護職員等特定処遇改善加算) Then Return wスケジュール.対象_XX_介護職員等特定処遇改善加算
        Next
        Return cVal._1なし
    End Function
    Protected Function f_get特定処遇改善加算あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c週間DB_データ)) As String
        For Each wスケジュール As c週間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(wスケジュール.対象_XX_介護職員等特定処遇改善加算) Then Return wスケジュール.対象_XX_介護職員等特定処遇改善加算
        Next
        Return cVal._1なし
    End Function

    ''' <summary>
    ''' Present means cVal.Is該当 here. The default is cVal._1非該当.
    ''' </summary>
    Protected Function f_get中山間事業所加算あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)) As String
        For Each wスケジュール As c月間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If cVal.Is該当(wスケジュール.対象_XX_中山間地域事業所加算) Then Return wスケジュール.対象_XX_中山間地域事業所加算
        Next
        Return cVal._1非該当
    End Function
    Protected Function f_get中山間事業所加算あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c週間DB_データ)) As String
        For Each wスケジュール As c週間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If cVal.Is該当(wスケジュール.対象_XX_中山間地域事業所加算) Then Return wスケジュール.対象_XX_中山間地域事業所加算
        Next
        Return cVal._1非該当
    End Function
    ''' <summary>
    ''' The test uses cVal.Isあり while the default is cVal._1非該当, unlike the provider-level
    ''' mountain-area lookup above.
    ''' </summary>
    Protected Function f_get中山間利用者加算あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)) As String
        For Each wスケジュール As c月間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(wスケジュール.対象_XX_中山間地域利用者加算) Then Return wスケジュール.対象_XX_中山間地域利用者加算
        Next
        Return cVal._1非該当
    End Function
    Protected Function f_get中山間利用者加算あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c週間DB_データ)) As String
        For Each wスケジュール As c週間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(wスケジュール.対象_XX_中山間地域利用者加算) Then Return wスケジュール.対象_XX_中山間地域利用者加算
        Next
        Return cVal._1非該当
    End Function
    ''' <summary>
    ''' Returns True as soon as any peer row carries the same-building reduction. It returns False
    ''' for an empty list.
    ''' </summary>
    Protected Function f_is同一居住減算あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)) As Boolean
        For Each wスケジュール As c月間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If wスケジュール.Is同一建物居住減算 Then Return wスケジュール.Is同一建物居住減算
        Next
        Return False
    End Function
    Protected Function f_is同一居住減算あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c週間DB_データ)) As Boolean
        For Each wスケジュール As c週間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If wスケジュール.Is同一建物居住減算 Then Return wスケジュール.Is同一建物居住減算
        Next
        Return False
    End Function
    ''' <summary>
    ''' Only values above 1 count as set, so 0, 1 and negatives all yield the default 1.
    ''' </summary>
    Protected Function f_get市町村独自加算あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)) As Integer
        For Each wスケジュール As c月間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If 1 < wスケジュール.対象_7X_小規模多機能_市町村独自加算 Then Return wスケジュール.対象_7X_小規模多機能_市町村独自加算
        Next

        Return 1
    End Function
    Protected Function f_get市町村独自加算あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c週間DB_データ)) As Integer
        For Each wスケジュール As c週間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If 1 < wスケジュール.対象_7X_小規模多機能_市町村独自加算 Then Return wスケジュール.対象_7X_小規模多機能_市町村独自加算
        Next
        Return 1
    End Function

    ''' <summary>
    ''' The Integer.MinValue defaults are passed through unchanged to the row-list builder along
    ''' with an empty fifth argument. The service type and provider come from this instance, not
    ''' from parameters.
    ''' </summary>
    Protected Function f_get指定サービス種類と事業所の検索_リスト(ByVal i既存の月間スケジュール_リスト As List(Of c月間DB_データ), ByVal is初期加算や減算データは無視する As Boolean, Optional ByVal i日割_開始日付 As Integer = Integer.MinValue, Optional ByVal i日割_終了日付 As Integer = Integer.MinValue) As List(Of c月間DB_データ)
        Return c月間DB_データ.f_do指定サービス種類と事業所による月間スケジュール_リスト作成(i既存の月間スケジュール_リスト, CInt(Me._pサービス種類), Me.dbFK_サービス事業所, is初期加算や減算データは無視する, "", i日割_開始日付, i日割_終了日付)
    End Function
    Protected Function f_get指定サービス種類と事業所の検索_リスト(ByVal i既存の週間スケジュール_リスト As List(Of c週間DB_データ), ByVal is初期加算や減算データは無視する As Boolean) As List(Of c週間DB_データ)
        Dim isサービス種類と事業所で絞込み後のリスト = c週間DB_データ.f_do指定サービス種類と事業所による週間スケジュール_リスト作成(i既存の週間スケジュール_リスト, CInt(Me._pサービス種類), Me.dbFK_サービス事業所, is初期加算や減算データは無視する, "")

        Return isサービス種類と事業所で絞込み後のリスト
    End Function


    ''' <summary>
    ''' The master lookup receives this instance itself. It must run after a fill, because each fill
    ''' clears the code and name.
    ''' </summary>
    Public Sub s_setサービスコードとサービス名称()
        c介護保険_マスター情報取得.s_Get介護保険情報_コードと名称(Me)
    End Sub
    ''' <summary>
    ''' The service type is written as its numbered display name. The death date written is the
    ''' monthly-unit one, not the button-derived one.
    ''' </summary>
    Public Overridable Sub s_Set介護保険情報To月間スケジュール等(ByVal io月間スケジュール As c月間DB_データ)
        With io月間スケジュール
            .対象_サービス種類 = c請求_基本.Getサービス種類名称(Me._intサービス種類, en.Getサービス種類名称_オプション.番号つき, False)
            .FK_サービス事業所 = Me.dbFK_サービス事業所
            .対象_サービスコード = Me.dbMサービスコード
            .対象_サービスコード名称 = Me.dbMサービス名称
            .サービス開始日時 = Me.dbサービス開始日時
            .サービス終了日時 = Me.dbサービス終了日時
            .FK_サービス事業所 = Me.dbFK_サービス事業所

            .対象_XX_日割開始日 = Me.dbM日割_開始日付
            .対象_XX_日割終了日 = Me.dbM日割_終了日付

            .対象_XX_サービス提供体制強化加算 = Me.dbサービス提供体制加算
            .対象_XX_介護職員処遇改善加算 = Me.db処遇改善加算
            .対象_XX_介護職員等特定処遇改善加算 = Me.db特定処遇改善加算
            .対象_XX_中山間地域事業所加算 = Me.db中山間事業所加算
            .対象_XX_中山間地域利用者加算 = Me.db中山間利用者加算

            .対象_7X_小規模多機能_市町村独自加算 = fc.ToInt(Me.db市町村独自加算, False)

            .対象_7X_死亡日 = Me._p13看護系_ターミナルケア加算_月単位情報_死亡日

        End With
    End Sub
    ''' <summary>
    ''' Same as the monthly write-back, except that weekly rows receive no per-diem range and no
    ''' death date.
    ''' </summary>
    Public Overridable Sub s_Set介護保険情報To週間スケジュール等(ByVal io週間スケジュール As c週間DB_データ)
        With io週間スケジュール
            .対象_サービス種類 = c請求_基本.Getサービス種類名称(Me._intサービス種類, en.Getサービス種類名称_オプション.番号つき, False)
            .FK_サービス事業所 = Me.dbFK_サービス事業所
            .対象_サービスコード = Me.dbMサービスコード
            .対象_サービスコード名称 = Me.dbMサービス名称
            .サービス開始日時 = Me.dbサービス開始日時
            .サービス終了日時 = Me.dbサービス終了日時
            .FK_サービス事業所 = Me.dbFK_サービス事業所
            .対象_XX_サービス提供体制強化加算 = Me.dbサービス提供体制加算
            .対象_XX_介護職員処遇改善加算 = Me.db処遇改善加算
            .対象_XX_介護職員等特定処遇改善加算 = Me.db特定処遇改善加算
            .対象_XX_中山間地域事業所加算 = Me.db中山間事業所加算
            .対象_XX_中山間地域利用者加算 = Me.db中山間利用者加算
            .対象_7X_小規模多機能_市町村独自加算 = fc.ToInt(Me.db市町村独自加算, False)
        End With
    End Sub
    ''' <summary>
    ''' Writes back only the two discharge-guidance slots; the other monthly-unit fields are not
    ''' returned by this routine.
    ''' </summary>
    Public Overridable Sub s_Set医療系_介護保険情報To月単位情報(ByVal io月単位情報 As c請求_月単位情報)
        With io月単位情報
            If en.サービス種類.複合型サービス = Me._pサービス種類 Then
            End If
            .対象_XX_退院時共同指導加算_FK_事業所_1回目 = Me._p13看護系_退院時共同指導加算_月単位情報_FK_事業所1
            .対象_XX_退院時共同指導加算_サービス種類_1回目 = Me._p13看護系_退院時共同指導加算_月単位情報_サービス種類1
            .対象_XX_退院時共同指導加算_摘要_指導日_1回目 = Me._p13看護系_退院時共同指導加算_月単位情報_指導日1

            .対象_XX_退院時共同指導加算_FK_事業所_2回目 = Me._p13看護系_退院時共同指導加算_月単位情報_FK_事業所2
            .対象_XX_退院時共同指導加算_サービス種類_2回目 = Me._p13看護系_退院時共同指導加算_月単位情報_サービス種類2
            .対象_XX_退院時共同指導加算_摘要_指導日_2回目 = Me._p13看護系_退院時共同指導加算_月単位情報_指導日2
        End With
    End Sub

    ''' <summary>
    ''' Refills the given instance from the billing record, then overwrites the reduction,
    ''' same-building and per-diem values with this instance's values. The previous settings
    ''' therefore survive the refill that the code and name lookup needs.
    ''' </summary>
    Public Overridable Sub s_create請求_基本_サービスコード_名称取得_直前の介護保険情報(ByRef ioスケジュールの介護保険情報 As c介護保険_00基本,
                                                        ByVal i請求_基本 As c請求_基本, ByVal i要介護度List As String(), ByVal i月単位情報 As c請求_月単位情報, ByVal i日割List As String())
        With ioスケジュールの介護保険情報

            .s_set請求_基本To介護保険情報(i要介護度List, i請求_基本, i月単位情報, i日割List)
            .dbM減算区分 = Me.dbM減算区分
            .dbM同一居住減算 = Me.dbM同一居住減算
            .dbM日割_開始日付 = Me.dbM日割_開始日付
            .dbM日割_終了日付 = Me.dbM日割_終了日付
        End With

    End Sub
    Public Overridable Sub s_create月間_サービスコード_名称取得_直前の介護保険情報(ByRef ioスケジュールの介護保険情報 As c介護保険_00基本,
                                                  ByVal i既存のスケジュール As c月間DB_データ, ByVal i要介護度List As String(), ByVal i月単位情報 As c請求_月単位情報, ByVal i日割List As String())


        ' The empty list makes the monthly fill skip the peer search and take the per-diem range
        ' from the row, with additions coming from the provider cache. The two reductions and the
        ' range are then overwritten from this instance.
        Dim pwList_dummy As New List(Of c月間DB_データ)

        With ioスケジュールの介護保険情報
            .s_set月間スケジュール等To介護保険情報(i既存のスケジュール.FK_利用者, False, i要介護度List, pwList_dummy, i既存のスケジュール, i月単位情報, i日割List)

            .dbM減算区分 = Me.dbM減算区分
            .dbM同一居住減算 = Me.dbM同一居住減算
            .dbM日割_開始日付 = Me.dbM日割_開始日付
            .dbM日割_終了日付 = Me.dbM日割_終了日付
        End With

    End Sub
    ''' <summary>
    ''' Weekly counterpart of the routine above. It carries over only the two reductions, because
    ''' weekly instances hold no per-diem range.
    ''' </summary>
    Public Overridable Sub s_create週間_サービスコード_名称取得_直前の介護保険情報(ByRef ioスケジュールの介護保険情報 As c介護保険_00基本,
                                                  ByVal i既存のスケジュール As c週間DB_データ, ByVal i要介護度List As String(), ByVal i月単位情報 As c請求_月単位情報)

        Dim pwList_dummy As New List(Of c週間DB_データ)

        With ioスケジュールの介護保険情報
            .s_set週間スケジュール等To介護保険情報(i既存のスケジュール.FK_利用者, False, i要介護度List, pwList_dummy, i既存のスケジュール, i月単位情報)

            .dbM減算区分 = Me.dbM減算区分
            .dbM同一居住減算 = Me.dbM同一居住減算
        End With

    End Sub

    Public Overridable Sub s_do吹き出しClose後に他の月間と週間全スケジュールにも反映(ByVal i元となるスケジュール As c請求_基本,
                                                                 ByVal io週間スケジュール_リスト As List(Of c週間DB_データ),
                                                                 ByVal io月間スケジュール_リスト As List(Of c月間DB_データ),
                                                                         ByVal i要介護度List As String(), ByVal i月単位情報 As c請求_月単位情報, ByVal i日割List As String())
        ' False keeps initial-addition and reduction rows in the list, so they are updated too.
        ' The Integer.MinValue arguments leave the per-diem filter unset.
        Dim swリスト = c月間DB_データ.f_do指定サービス種類と事業所による月間スケジュール_リスト作成(io月間スケジュール_リスト, Me._intサービス種類, Me.dbFK_サービス事業所, False, "", Integer.MinValue, Integer.MinValue)

        For Each wスケジュール In swリスト
            Dim wスケジュールData = wスケジュール
            ' The old same-building value is saved so that rows outside the edited per-diem range
            ' can keep it.
            Dim p_old_対象_XX_同一建物居住減算 As String = wスケジュールData.対象_XX_同一建物居住減算

            ' Each iteration builds a new instance from the source billing record, so every row
            ' receives the same derived values. The row being updated does not influence them.
            Dim p介護保険情報 As c介護保険_00基本 = f_Getサービス種類別介護情報インスタンス_スケジュールデータから(i元となるスケジュール)
            With p介護保険情報

                'サービスコードと名称の取得
                ._pエラーメッセージ = ""
                .dbMサービスコード = ""
                .dbMサービス名称 = ""
            End With

            With wスケジュールData

                ' For initial-addition or standalone-reduction sources, the code and name of each
                ' row stay as they were.
                If i元となるスケジュール.Is地域密着型_7X_初期加算行 OrElse i元となるスケジュール.Is地域密着型_7X_減算独立行 Then
                    '初期加算の独立行については，私を初期加算行系に変身させた瞬間，私は終了となる．
                Else
                    c介護保険_マスター情報取得.s_Get介護保険情報_コードと名称(p介護保険情報)
                    .対象_サービスコード = p介護保険情報.dbMサービスコード
                    .対象_サービスコード名称 = p介護保険情報.dbMサービス名称
                End If

                .対象_XX_中山間地域事業所加算 = p介護保険情報.db中山間事業所加算
                .対象_XX_中山間地域利用者加算 = p介護保険情報.db中山間利用者加算


                ' When the source is per-diem, the same-building reduction goes only to rows whose
                ' range equals the source's range. Other rows keep their saved value.
                If 0 < i元となるスケジュール.日割_サービス開始日付 Then
                    If .対象_XX_日割開始日 = i元となるスケジュール.日割_サービス開始日付 AndAlso
                       .対象_XX_日割終了日 = i元となるスケジュール.日割_サービス終了日付 Then

                        .対象_XX_同一建物居住減算 = p介護保険情報.dbM同一居住減算
                    Else
                        .対象_XX_同一建物居住減算 = p_old_対象_XX_同一建物居住減算

                    End If
                Else
                    .対象_XX_同一建物居住減算 = p介護保険情報.dbM同一居住減算
                End If

                .対象_XX_サービス提供体制強化加算 = p介護保険情報.dbサービス提供体制加算
                .対象_XX_介護職員処遇改善加算 = p介護保険情報.db処遇改善加算
                .対象_XX_介護職員等特定処遇改善加算 = p介護保険情報.db特定処遇改善加算


                ' A row moves to the new range only if it had the pre-edit range and the new range
                ' overlaps it. Example: old 10–20 and new 15–25 updates because 10 ≤ 15 ≤ 20. New
                ' 5–25 also updates, through the third test 5 ≤ 10 ≤ 25. New 21–25 fails all three
                ' tests, so Continue For leaves the row's range unchanged.
                If i元となるスケジュール.Is日割タイプ Then
                    If 0 < .対象_XX_日割開始日 AndAlso .対象_XX_日割開始日 = Me._p吹き出し表示前の日割_開始日付 AndAlso .対象_XX_日割終了日 = Me._p吹き出し表示前の日割_終了日付 Then
                        If Me._p吹き出し表示前の日割_開始日付 <= Me.dbM日割_開始日付 AndAlso Me.dbM日割_開始日付 <= Me._p吹き出し表示前の日割_終了日付 Then

                        ElseIf Me._p吹き出し表示前の日割_開始日付 <= Me.dbM日割_終了日付 AndAlso Me.dbM日割_終了日付 <= Me._p吹き出し表示前の日割_終了日付 Then

                        ElseIf Me.dbM日割_開始日付 <= Me._p吹き出し表示前の日割_開始日付 AndAlso Me._p吹き出し表示前の日割_開始日付 <= Me.dbM日割_終了日付 Then

                        Else
                            Continue For
                        End If

                        .対象_XX_日割開始日 = Me.dbM日割_開始日付
                        .対象_XX_日割終了日 = Me.dbM日割_終了日付
                    End If
                Else
                    ' A non-per-diem source marks every matched row as non-per-diem, including
                    ' rows that had their own range.
                    .対象_XX_日割開始日 = Integer.MinValue
                    .対象_XX_日割終了日 = Integer.MinValue
                End If

            End With

        Next

        ' Weekly rows receive the same code, name and addition updates, but no per-diem or
        ' same-building changes.
        Dim sw週間リスト = c週間DB_データ.f_do指定サービス種類と事業所による週間スケジュール_リスト作成(io週間スケジュール_リスト, Me._intサービス種類, Me.dbFK_サービス事業所, False, "")

        For Each wスケジュール In sw週間リスト

            Dim wスケジュールData = wスケジュール

            Dim p介護保険情報 As c介護保険_00基本 = f_Getサービス種類別介護情報インスタンス_スケジュールデータから(i元となるスケジュール)
            With p介護保険情報

                'サービスコードと名称の取得
                ._pエラーメッセージ = ""
                .dbMサービスコード = ""
                .dbMサービス名称 = ""
            End With

            With wスケジュールData

                If i元となるスケジュール.Is地域密着型_7X_初期加算行 OrElse i元となるスケジュール.Is地域密着型_7X_減算独立行 Then
                    '初期加算の独立行については，私を初期加算行系に変身させた瞬間，私は終了となる．
                Else
                    c介護保険_マスター情報取得.s_Get介護保険情報_コードと名称(p介護保険情報)
                    .対象_サービスコード = p介護保険情報.dbMサービスコード
                    .対象_サービスコード名称 = p介護保険情報.dbMサービス名称
                End If

                .対象_XX_中山間地域事業所加算 = p介護保険情報.db中山間事業所加算
                .対象_XX_中山間地域利用者加算 = p介護保険情報.db中山間利用者加算

                .対象_XX_サービス提供体制強化加算 = p介護保険情報.dbサービス提供体制加算
                .対象_XX_介護職員処遇改善加算 = p介護保険情報.db処遇改善加算
                .対象_XX_介護職員等特定処遇改善加算 = p介護保険情報.db特定処遇改善加算

            End With

        Next

    End Sub
End Class
