' Holds and moves the add-on flags, staff qualification, service type and satellite key of one
' visiting-nursing schedule between monthly or weekly schedule rows and a care-insurance info
' object. The s_set…To介護保険情報 methods fill the db fields from all rows that share this instance's
' service type and office, and the s_Set介護保険情報To… methods write those fields back to one row.
' After a schedule popup closes, the month-wide add-ons are copied onto every matching monthly and
' weekly row. Month-unit add-ons (emergency, special management, terminal care) go to c請求_月単位情報.
' The two small-scale multifunction short-stay classes reuse their base flow but force the
' short-stay service type.
Imports fcFormatter = FCLib.fc

Partial Public Class c介護保険_13訪問看護_定期巡回
    Inherits c介護保険_00基本


#Region "DBカラム（スケジュールと紐ずけ）"

    ''' <summary>
    ''' Stored as a code string that cVal.To_00正看護師_or_01准看護師_or_02理学療法士 builds from the row's
    ''' integer value.
    ''' </summary>
    Public Property db資格者区分 As String
    ''' <summary>
    ''' Holds the cVal.To_1なし_or_2あり string for the whole month. db介護連携強化加算 and db看護体制強化加算 below use
    ''' the same form.
    ''' </summary>
    Public Property db初回加算 As String
    Public Property db介護連携強化加算 As String
    Public Property db看護体制強化加算 As String
    ''' <summary>
    ''' Taken from the first filtered row, not from the row being edited.
    ''' </summary>
    Public Property db出席日 As DateTime
    Public Property dbサービス種別 As String

#End Region

#Region "入力補助用-DBに登録されない"
    Public Property _pIs吹き出し_サービス種別固定化 As Boolean

#End Region

#Region "訪問看護-定期巡回"
    Public Property _pIsターミナルケアのみ算定 As Boolean
    Public Property FK_サテライト As Integer = Integer.MinValue
    ''' <summary>
    ''' An empty dbサービス種別 reads as 通常の訪問看護. Any other value is parsed by en.StringToenum, so an
    ''' unknown string fails inside that call.
    ''' </summary>
    Public ReadOnly Property _t訪問看護_サービス種別 As en.訪問看護_定期巡回用サービス種別
        Get
            If "" = dbサービス種別 Then Return en.訪問看護_定期巡回用サービス種別.通常の訪問看護
            Return en.StringToenum(Of en.訪問看護_定期巡回用サービス種別)(dbサービス種別, True)
        End Get
    End Property

    '資格者区分 00正看護師が選択されていても月一度でも01准看護師のスケジュールがあれば、請求書 I-Roからのサービス情報連携(round xmlに出力する)で准看護師の場合、加算を付すという特異なケース対応用
    Public Property _pIs月内で准看護師スケジュールあり As Boolean
    ''' <summary>
    ''' True when any type-1 row in the filtered month list has 初回加算 set. db初回加算 on the monthly path
    ''' only reflects the earliest type-1 row.
    ''' </summary>
    Public Property _Is一月全体での初回加算有無 As Boolean
#End Region

    Public Overrides Function f_Getサービス種類別介護情報インスタンス_スケジュールデータから(iスケジュール_データ As c請求_基本) As c介護保険_00基本
        Dim w_スケジュールデータ As c月間スケジュール13_訪問看護_定期巡回 = CType(iスケジュール_データ, c月間スケジュール13_訪問看護_定期巡回)
        Return w_スケジュールデータ.介護保険情報_13訪問看護_定期巡回
    End Function

    Public Overrides Sub s_set月間スケジュール等To介護保険情報(iFK_利用者 As String,
                                                 is新規スケジュール As Boolean, i要介護リスト() As String,
                                                 i既存の月間スケジュール_リスト As List(Of c月間DB_データ),
                                                 i月間スケジュール As c月間DB_データ,
                                                 i月単位情報 As c請求_月単位情報, i日割_スケジュールList() As String)
        ' The base call runs first, so the filter below and the office and type fields it uses see
        ' the values the base has just set.
        MyBase.s_set月間スケジュール等To介護保険情報(iFK_利用者, is新規スケジュール, i要介護リスト, i既存の月間スケジュール_リスト, i月間スケジュール, i月単位情報, i日割_スケジュールList)

        Dim wスケジュール As c月間DB_データ, w対象スケジュール As c月間DB_データ
        Dim wサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)

        wスケジュール = i月間スケジュール

        ' The list includes the existing rows of this service type and office. The row being
        ' edited is checked on its own at the next step, so its qualification counts even if it is
        ' not yet in the list.
        wサービス種類と事業所で絞込み後のリスト = f_get指定サービス種類と事業所の検索_リスト(i既存の月間スケジュール_リスト, True, Integer.MinValue, Integer.MinValue)

        ' The flag is only ever raised here, never cleared, so a True from an earlier call stays
        ' on this instance.
        For Each w対象スケジュール In wサービス種類と事業所で絞込み後のリスト
            If cVal.Is資格者区分_01准看護師(w対象スケジュール.対象_13_資格者区分) Then
                Me._pIs月内で准看護師スケジュールあり = True
                Exit For
            End If
        Next

        If cVal.Is資格者区分_01准看護師(i月間スケジュール.対象_13_資格者区分) Then
            Me._pIs月内で准看護師スケジュールあり = True
        End If


        ' With no matching rows, the qualification comes from the cached defaults and the type is
        ' fixed to 訪問. The nursing-system add-on is then copied as-is from the edited row rather
        ' than aggregated.
        If 0 < wサービス種類と事業所で絞込み後のリスト.Count Then
            Me.db資格者区分 = cVal.To_00正看護師_or_01准看護師_or_02理学療法士(fcFormatter.ToInt(wスケジュール.対象_13_資格者区分, False))

            ' The date-specific check grants the first-visit add-on only to the earliest type-1
            ' row of the month.
            Me.db初回加算 = cVal.To_1なし_or_2あり(Me.f_is訪問看護_初回加算_年月日指定(i月間スケジュール, wサービス種類と事業所で絞込み後のリスト))
            Me._Is一月全体での初回加算有無 = Me.f_is訪問看護_初回加算(wサービス種類と事業所で絞込み後のリスト) '1か月全体での有無

            Me.db介護連携強化加算 = cVal.To_1なし_or_2あり(Me.f_is訪問看護_介護連携強化加算(wサービス種類と事業所で絞込み後のリスト))
            Me.db出席日 = wサービス種類と事業所で絞込み後のリスト(0).対象_13_介護連携強化加算_出席日
            Me.db看護体制強化加算 = cVal.To_1なし_or_2あり(Me.f_is訪問看護_看護体制強化加算(wサービス種類と事業所で絞込み後のリスト))

            Me.dbサービス種別 = wスケジュール.対象_13_サービス種別

        Else
            Me.db資格者区分 = cVal.To_00正看護師_or_01准看護師_or_02理学療法士(fcFormatter.ToInt(mCashManager.m初期値情報.val対象_13_資格者区分, False))
            Me.dbサービス種別 = en.enumToString(en.訪問看護_定期巡回用サービス種別.訪問, True)
            Me.db看護体制強化加算 = wスケジュール.対象_13_看護体制強化加算
        End If
        ' The satellite key is always taken from the edited row, whichever branch ran.
        Me.FK_サテライト = wスケジュール.FK_サテライト

        wスケジュール = Nothing
    End Sub

    Public Overrides Sub s_set週間スケジュール等To介護保険情報(iFK_利用者 As String,
                                                 is新規スケジュール As Boolean, i要介護リスト() As String,
                                                 i既存の週間スケジュール_リスト As List(Of c週間DB_データ),
                                                 i週間スケジュール As c週間DB_データ,
                                                 i月単位情報 As c請求_月単位情報)
        MyBase.s_set週間スケジュール等To介護保険情報(iFK_利用者, is新規スケジュール, i要介護リスト, i既存の週間スケジュール_リスト, i週間スケジュール, i月単位情報)

        Dim wスケジュール As c週間DB_データ
        Dim wサービス種類と事業所で絞込み後のリスト As List(Of c週間DB_データ)

        wスケジュール = i週間スケジュール

        wサービス種類と事業所で絞込み後のリスト = f_get指定サービス種類と事業所の検索_リスト(i既存の週間スケジュール_リスト, True)


        ' This mirrors the monthly path, except that a weekly pattern has no dates. db初回加算
        ' therefore equals the month-wide any-row result instead of the earliest-row check.
        If 0 < wサービス種類と事業所で絞込み後のリスト.Count Then
            Me.db資格者区分 = cVal.To_00正看護師_or_01准看護師_or_02理学療法士(fcFormatter.ToInt(wスケジュール.対象_13_資格者区分, False))

            Me._Is一月全体での初回加算有無 = Me.f_is訪問看護_初回加算(wサービス種類と事業所で絞込み後のリスト)
            Me.db初回加算 = cVal.To_1なし_or_2あり(Me._Is一月全体での初回加算有無)

            Me.db介護連携強化加算 = cVal.To_1なし_or_2あり(Me.f_is訪問看護_介護連携強化加算(wサービス種類と事業所で絞込み後のリスト))
            Me.db出席日 = wサービス種類と事業所で絞込み後のリスト(0).対象_13_介護連携強化加算_出席日
            Me.db看護体制強化加算 = cVal.To_1なし_or_2あり(Me.f_is訪問看護_看護体制強化加算(wサービス種類と事業所で絞込み後のリスト))

            Me.dbサービス種別 = wスケジュール.対象_13_サービス種別

        Else
            Me.db資格者区分 = cVal.To_00正看護師_or_01准看護師_or_02理学療法士(fcFormatter.ToInt(mCashManager.m初期値情報.val対象_13_資格者区分, False))
            Me.dbサービス種別 = en.enumToString(en.訪問看護_定期巡回用サービス種別.訪問, True)
            Me.db看護体制強化加算 = wスケジュール.対象_13_看護体制強化加算
        End If
        Me.FK_サテライト = wスケジュール.FK_サテライト

        wスケジュール = Nothing
    End Sub


    ''' <summary>
    ''' Finds the earliest サービス開始日時 among rows whose service-type code is 1 and keeps that row's
    ''' 初回加算. Example: type-1 rows start on the 3rd (初回 set) and the 10th; asking for the 3rd gives
    ''' 3 &gt;= 3, True; asking for the 10th gives False. The strict &gt; keeps the first-listed row
    ''' on ties. With no type-1 rows the 2099-12-31 sentinel stays and the flag stays False, so the
    ''' result is False.
    ''' </summary>
    Protected Function f_is訪問看護_初回加算_年月日指定(i指定年月日_スケジュール As c月間DB_データ, iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)) As Boolean
        Dim w開始年月日 As New Date(2099, 12, 31)
        Dim wは1日から数えて最初かどうかのフラグ As Boolean = False

        For Each w対象スケジュール In iサービス種類と事業所で絞込み後のリスト
            If 1 = fcFormatter.ToInt(w対象スケジュール.対象_13_サービス種別, False) Then
                If w開始年月日 > w対象スケジュール.サービス開始日時 Then
                    w開始年月日 = w対象スケジュール.サービス開始日時
                    wは1日から数えて最初かどうかのフラグ = cVal.Isあり(w対象スケジュール.対象_13_初回加算)
                End If
            End If
        Next

        If w開始年月日 >= i指定年月日_スケジュール.サービス開始日時 Then Return wは1日から数えて最初かどうかのフラグ
        Return False
    End Function

    ''' <summary>
    ''' True as soon as any row with service-type code 1 has 初回加算 set. Rows of other codes are
    ''' ignored, and an empty list gives False.
    ''' </summary>
    Protected Overloads Function f_is訪問看護_初回加算(iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)) As Boolean
        For Each w対象スケジュール In iサービス種類と事業所で絞込み後のリスト
            If 1 = fcFormatter.ToInt(w対象スケジュール.対象_13_サービス種別, False) Then
                If cVal.Isあり(w対象スケジュール.対象_13_初回加算) Then Return True
            End If
        Next
        Return False
    End Function

    Protected Overloads Function f_is訪問看護_初回加算(iサービス種類と事業所で絞込み後のリスト As List(Of c週間DB_データ)) As Boolean
        For Each w対象スケジュール In iサービス種類と事業所で絞込み後のリスト
            If 1 = fcFormatter.ToInt(w対象スケジュール.対象_13_サービス種別, False) Then
                If cVal.Isあり(w対象スケジュール.対象_13_初回加算) Then Return True
            End If
        Next
        Return False
    End Function


    ''' <summary>
    ''' The monthly data holds this add-on in 対象_13_看護介護連携強化加算 and the weekly data in
    ''' 対象_13_介護連携強化加算. The write-backs below use the same pairing.
    ''' </summary>
    Protected Overloads Function f_is訪問看護_介護連携強化加算(iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)) As Boolean
        For Each w対象スケジュール In iサービス種類と事業所で絞込み後のリスト
            If 1 = fcFormatter.ToInt(w対象スケジュール.対象_13_サービス種別, False) Then
                If cVal.Isあり(w対象スケジュール.対象_13_看護介護連携強化加算) Then Return True
            End If
        Next
        Return False
    End Function

    Protected Overloads Function f_is訪問看護_介護連携強化加算(iサービス種類と事業所で絞込み後のリスト As List(Of c週間DB_データ)) As Boolean
        For Each w対象スケジュール In iサービス種類と事業所で絞込み後のリスト
            If 1 = fcFormatter.ToInt(w対象スケジュール.対象_13_サービス種別, False) Then
                If cVal.Isあり(w対象スケジュール.対象_13_介護連携強化加算) Then Return True
            End If
        Next
        Return False
    End Function


    ''' <summary>
    ''' Same rule as the first-visit check: any type-1 row with the add-on set makes it True for the
    ''' month.
    ''' </summary>
    Protected Overloads Function f_is訪問看護_看護体制強化加算(iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)) As Boolean
        For Each w対象スケジュール In iサービス種類と事業所で絞込み後のリスト
            If 1 = fcFormatter.ToInt(w対象スケジュール.対象_13_サービス種別, False) Then
                If cVal.Isあり(w対象スケジュール.対象_13_看護体制強化加算) Then Return True
            End If
        Next
        Return False
    End Function

    Protected Overloads Function f_is訪問看護_看護体制強化加算(iサービス種類と事業所で絞込み後のリスト As List(Of c週間DB_データ)) As Boolean
        For Each w対象スケジュール In iサービス種類と事業所で絞込み後のリスト
            If 1 = fcFormatter.ToInt(w対象スケジュール.対象_13_サービス種別, False) Then
                If cVal.Isあり(w対象スケジュール.対象_13_看護体制強化加算) Then Return True
            End If
        Next
        Return False
    End Function


    ''' <summary>
    ''' Unlike the add-on checks, this does not filter on service-type code: a 准看護師 row of any type
    ''' counts. It returns the result and assigns nothing.
    ''' </summary>
    Protected Overloads Function f_set月内で准看護師スケジュールあり(iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)) As Boolean
        For Each w対象スケジュール In iサービス種類と事業所で絞込み後のリスト
            If cVal.Is資格者区分_01准看護師(w対象スケジュール.対象_13_資格者区分) Then Return True
        Next
        Return False
    End Function

    Protected Overloads Function f_set月内で准看護師スケジュールあり(iサービス種類と事業所で絞込み後のリスト As List(Of c週間DB_データ)) As Boolean
        For Each w対象スケジュール In iサービス種類と事業所で絞込み後のリスト
            If cVal.Is資格者区分_01准看護師(w対象スケジュール.対象_13_資格者区分) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Reads the 7X small-scale multifunction field on every row, with no service-type filter.
    ''' </summary>
    Protected Overloads Function f_is事業開始支援加算あり(iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)) As Boolean
        For Each w対象スケジュール In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(w対象スケジュール.対象_7X_小規模多機能_事業開始時支援加算) Then Return True
        Next
        Return False
    End Function

    Protected Overloads Function f_is事業開始支援加算あり(iサービス種類と事業所で絞込み後のリスト As List(Of c週間DB_データ)) As Boolean
        For Each w対象スケジュール In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(w対象スケジュール.対象_7X_小規模多機能_事業開始時支援加算) Then Return True
        Next
        Return False
    End Function


    ''' <summary>
    ''' The base fields are written first, then the visiting-nursing fields. 対象_13_看護介護連携強化加算 is the
    ''' monthly target of the coordination add-on.
    ''' </summary>
    Public Overrides Sub s_Set介護保険情報To月間スケジュール等(io月間スケジュール As c月間DB_データ)
        MyBase.s_Set介護保険情報To月間スケジュール等(io月間スケジュール)

        With io月間スケジュール
            .対象_13_サービス種別 = dbサービス種別

            .対象_13_資格者区分 = db資格者区分
            .対象_13_看護介護連携強化加算 = db介護連携強化加算
            .対象_13_介護連携強化加算_出席日 = db出席日
            .対象_13_初回加算 = db初回加算
            .対象_13_看護体制強化加算 = db看護体制強化加算
            .FK_サテライト = Me.FK_サテライト

        End With
    End Sub

    Public Overrides Sub s_Set介護保険情報To週間スケジュール等(io週間スケジュール As c週間DB_データ)
        MyBase.s_Set介護保険情報To週間スケジュール等(io週間スケジュール)

        With io週間スケジュール
            .対象_13_サービス種別 = dbサービス種別

            .対象_13_資格者区分 = db資格者区分
            .対象_13_介護連携強化加算 = db介護連携強化加算
            .対象_13_介護連携強化加算_出席日 = db出席日
            .対象_13_初回加算 = db初回加算
            .対象_13_看護体制強化加算 = db看護体制強化加算

            ' Month-unit emergency and special-management values are copied only when their stored
            ' office key matches this row's office. Rows of other offices keep their own values.
            If Me._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 = .FK_サービス事業所 Then
                ' The office key itself is what is stored in the once-a-month field.
                .対象_13_月１回_緊急時訪問 = Me._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所
            End If
            If Me._p13看護系_特別管理加算_月単位情報_FK_事業所 = .FK_サービス事業所 Then
                .対象_13_月１回_特別管理 = Me._p13看護系_特別管理加算_月単位情報_FK_事業所
                .対象_13_区分_特別管理 = Me._p13看護系_特別管理加算_区分
            End If

            .FK_サテライト = Me.FK_サテライト

        End With
    End Sub

    Public Overrides Sub s_create月間_サービスコード_名称取得_直前の介護保険情報(ByRef io介護保険情報 As c介護保険_00基本, i既存のスケジュール As c月間DB_データ, i要介護度List() As String, i月単位情報 As c請求_月単位情報, i日割List() As String)
        ' Any instance of another class is replaced with a fresh one before the base fills it, so
        ' the caller's ByRef variable ends up holding this type.
        If Not TypeOf io介護保険情報 Is c介護保険_13訪問看護_定期巡回 Then io介護保険情報 = New c介護保険_13訪問看護_定期巡回
        MyBase.s_create月間_サービスコード_名称取得_直前の介護保険情報(io介護保険情報, i既存のスケジュール, i要介護度List, i月単位情報, i日割List)

        Dim w13訪問看護_定期巡回 As c介護保険_13訪問看護_定期巡回 = CType(io介護保険情報, c介護保険_13訪問看護_定期巡回)

        w13訪問看護_定期巡回 = Nothing
    End Sub

    Public Overrides Sub s_create週間_サービスコード_名称取得_直前の介護保険情報(ByRef io介護保険情報 As c介護保険_00基本, i既存のスケジュール As c週間DB_データ, i要介護度List() As String, i月単位情報 As c請求_月単位情報)
        If Not TypeOf io介護保険情報 Is c介護保険_13訪問看護_定期巡回 Then io介護保険情報 = New c介護保険_13訪問看護_定期巡回
        MyBase.s_create週間_サービスコード_名称取得_直前の介護保険情報(io介護保険情報, i既存のスケジュール, i要介護度List, i月単位情報)

        Dim w13訪問看護_定期巡回 As c介護保険_13訪問看護_定期巡回 = CType(io介護保険情報, c介護保険_13訪問看護_定期巡回)

        w13訪問看護_定期巡回 = Nothing
    End Sub


    '緊急時訪問　特別管理　ターミナルケア加算関連
    Public Overrides Sub s_Set医療系_介護保険情報To月単位情報(io月単位情報 As c請求_月単位情報)
        MyBase.s_Set医療系_介護保険情報To月単位情報(io月単位情報)

        With io月単位情報
            ' Only runs when the service type is 訪問看護; for other types the month-unit fields are
            ' left as the base set them.
            If Me._pサービス種類 = en.サービス種類.訪問看護 Then
                If "" <> Me._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 Then
                    .対象_13_緊急時訪問 = Me._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所
                Else
                    ' The emergency field is cleared only if it currently holds this instance's
                    ' office, so another office's claim survives.
                    If Me.dbFK_サービス事業所 = .対象_13_緊急時訪問 Then .対象_13_緊急時訪問 = ""
                End If

                If "" <> Me._p13看護系_特別管理加算_月単位情報_FK_事業所 Then
                    .対象_13_特別管理加算区分 = Me._p13看護系_特別管理加算_区分
                    .対象_13_特別管理 = Me._p13看護系_特別管理加算_月単位情報_FK_事業所
                Else
                    ' Special management is reset unconditionally when unset here: the category
                    ' becomes "なし" and the office key is emptied.
                    .対象_13_特別管理加算区分 = cVal.To_1なし_or_2あり(False)
                    .対象_13_特別管理 = ""
                End If

                If "" <> Me._p13看護系_ターミナルケア加算_月単位情報_FK_事業所 Then
                    .対象_13_ターミナル = Me._p13看護系_ターミナルケア加算_月単位情報_FK_事業所
                    .ターミナルケア_摘要_死亡日 = Me._p13看護系_ターミナルケア加算_月単位情報_死亡日
                Else
                    ' The terminal-care office and the death date used for the remark are cleared
                    ' together, so they cannot disagree.
                    .対象_13_ターミナル = ""
                    .ターミナルケア_摘要_死亡日 = Nothing
                End If
            End If
        End With
    End Sub

    Public Overrides Sub s_do吹き出しClose後に他の月間と週間全スケジュールにも反映(i元となるスケジュール As c請求_基本, io週間スケジュール_リスト As List(Of c週間DB_データ), io月間スケジュール_リスト As List(Of c月間DB_データ), i要介護度List() As String, i月単位情報 As c請求_月単位情報, i日割List() As String)

        Dim w13訪問看護_定期巡回 As c介護保険_13訪問看護_定期巡回 = Nothing
        Dim w対象の月間スケジュールList As List(Of c月間DB_データ)
        Dim w対象の週間スケジュールList As List(Of c週間DB_データ)
        Dim w月間スケジュール As c月間DB_データ
        Dim w週間スケジュール As c週間DB_データ

        ' Only a monthly type-13 schedule supplies a source instance. For any other source the
        ' method returns right after the base call.
        If TypeOf i元となるスケジュール Is c月間スケジュール13_訪問看護_定期巡回 Then
            Dim w月間スケジュール13_訪問看護_定期巡回 As c月間スケジュール13_訪問看護_定期巡回 = TryCast(i元となるスケジュール, c月間スケジュール13_訪問看護_定期巡回)
            w13訪問看護_定期巡回 = w月間スケジュール13_訪問看護_定期巡回.介護保険情報_13訪問看護_定期巡回
        End If

        ' The source instance is captured before the base runs and copied from after it, so the
        ' base's propagation happens first.
        MyBase.s_do吹き出しClose後に他の月間と週間全スケジュールにも反映(i元となるスケジュール, io週間スケジュール_リスト, io月間スケジュール_リスト, i要介護度List, i月単位情報, i日割List)
        If w13訪問看護_定期巡回 Is Nothing Then Exit Sub

        ' Selects every monthly row of this instance's service type and office. Only the four
        ' month-wide add-ons are copied, while qualification and service type stay per row.
        w対象の月間スケジュールList = c月間DB_データ.f_do指定サービス種類と事業所による月間スケジュール_リスト作成(io月間スケジュール_リスト, Me._intサービス種類, Me.dbFK_サービス事業所, False, "", Integer.MinValue, Integer.MinValue)

        For Each w月間スケジュール In w対象の月間スケジュールList
            w月間スケジュール.対象_13_初回加算 = w13訪問看護_定期巡回.db初回加算
            w月間スケジュール.対象_13_看護介護連携強化加算 = w13訪問看護_定期巡回.db介護連携強化加算
            w月間スケジュール.対象_13_介護連携強化加算_出席日 = w13訪問看護_定期巡回.db出席日
            w月間スケジュール.対象_13_看護体制強化加算 = w13訪問看護_定期巡回.db看護体制強化加算
        Next

        ' The weekly rows get the same four values. The coordination add-on goes to
        ' 対象_13_介護連携強化加算, matching the weekly write-back.
        w対象の週間スケジュールList = c週間DB_データ.f_do指定サービス種類と事業所による週間スケジュール_リスト作成(io週間スケジュール_リスト, Me._intサービス種類, Me.dbFK_サービス事業所, True, "")

        For Each w週間スケジュール In w対象の週間スケジュールList
            w週間スケジュール.対象_13_初回加算 = w13訪問看護_定期巡回.db初回加算
            w週間スケジュール.対象_13_介護連携強化加算 = w13訪問看護_定期巡回.db介護連携強化加算
            w週間スケジュール.対象_13_介護連携強化加算_出席日 = w13訪問看護_定期巡回.db出席日
            w週間スケジュール.対象_13_看護体制強化加算 = w13訪問看護_定期巡回.db看護体制強化加算
        Next

    End Sub


End Class

Partial Public Class c介護保険_68小規模多機能_短期利用
    Inherits c介護保険_73_75_77_共通

    Public Overrides Function f_Getサービス種類別介護情報インスタンス_スケジュールデータから(iスケジュール_データ As c請求_基本) As c介護保険_00基本
        Dim w_スケジュールデータ As c月間スケジュール68_小規模多機能_短期利用 = CType(iスケジュール_データ, c月間スケジュール68_小規模多機能_短期利用)
        Return w_スケジュールデータ._s介護保険情報_小規模多機能_短期利用
    End Function

    Public Overrides Sub s_Set介護保険情報To月間スケジュール等(io月間スケジュール As c月間DB_データ)
        ' Forces the short-stay type before the base writes dbサービス種別 to the row, so any earlier
        ' value is overwritten.
        Me.dbサービス種別 = en.enumToString(en.小規模多機能サービス種別.短期利用, True)
        MyBase.s_Set介護保険情報To月間スケジュール等(io月間スケジュール)
    End Sub

    Public Overrides Sub s_do吹き出しClose後に他の月間と週間全スケジュールにも反映(i元となるスケジュール As c請求_基本, io週間スケジュール_リスト As List(Of c週間DB_データ), io月間スケジュール_リスト As List(Of c月間DB_データ), i要介護度List() As String, i月単位情報 As c請求_月単位情報, i日割List() As String)

        Dim w1X3X_訪問介護_短期利用 As c介護保険_73_75_77_共通
        w1X3X_訪問介護_短期利用 = CType(Me.f_Getサービス種類別介護情報インスタンス_スケジュールデータから(i元となるスケジュール), c介護保険_73_75_77_共通)
        ' Sets 短期利用 on the source schedule's instance, not on Me, before the base spreads it to
        ' the other schedules.
        w1X3X_訪問介護_短期利用.dbサービス種別 = en.enumToString(en.小規模多機能サービス種別.短期利用, True)
        MyBase.s_do吹き出しClose後に他の月間と週間全スケジュールにも反映(i元となるスケジュール, io週間スケジュール_リスト, io月間スケジュール_リスト, i要介護度List, i月単位情報, i日割List)

    End Sub


End Class


''' <summary>
''' Inherits all of the short-stay behaviour and only reads its info instance from the 69 monthly
''' schedule class. The other overrides of the short-stay class call this version through Me, so
''' they also cast to the 69 schedule.
''' </summary>
Public Class c介護保険_69予防小規模多機能_短期利用
    Inherits c介護保険_68小規模多機能_短期利用

    Public Overrides Function f_Getサービス種類別介護情報インスタンス_スケジュールデータから(iスケジュール_データ As c請求_基本) As c介護保険_00基本
        Dim w_スケジュールデータ As c月間スケジュール69_予防小規模多機能_短期利用 = CType(iスケジュール_データ, c月間スケジュール69_予防小規模多機能_短期利用)
        Return w_スケジュールデータ._s介護保険情報_小規模多機能_短期利用
    End Function

End Class
