' Moves the small-scale multifunctional additions (看護職員配置加算, 訪問体制強化加算, 看取り連携体制加算 with its day
' count and death date) between schedule rows and this insurance-info instance. The s_set… methods
' fill the properties either from existing rows of the same service type and office or from the
' office's system settings. The s_Set… methods write them back onto one row, and the propagation
' method copies them from the source schedule's instance onto every matching monthly and weekly
' row. Every override calls its base method before touching these fields. The type 75 subclass
' inherits all of this and only sets its own service type name.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports FCLib

''' <summary>
''' サービス種類：73 小規模多機能　保険情報インスタンス
''' </summary>
''' <remarks></remarks>
Public Class c介護保険_73小規模多機能
    Inherits c介護保険_73_75_77_共通

    '-------------------------
    'デフォルト加算や体制加算の表示
    Public Property db看護職員配置加算 As String
    ''' <summary>
    ''' Flag string for the end-of-life cooperation addition; it is filled from existing monthly
    ''' rows, but the write-back methods below never copy it onto a row.
    ''' </summary>
    Public Property db看取り連携体制加算 As String
    ''' <summary>
    ''' Billable day count that goes with the 看取り flag; it is 0 when no row carries the flag.
    ''' </summary>
    Public Property db看取り連携体制加算_日数 As Integer
    ''' <summary>
    ''' Death date that goes with the 看取り flag; DateTime.MinValue means none.
    ''' </summary>
    Public Property db看取り連携体制加算_死亡日 As Date
    Public Property db訪問体制強化加算 As String

#Region "インスタンスで同じ処理"
    ''' <summary>
    ''' 　インスタンスの部分を記述する事
    ''' </summary>
    ''' <param name="iスケジュール_データ"></param>
    ''' <remarks></remarks>
    Public Overrides Function f_Getサービス種類別介護情報インスタンス_スケジュールデータから(ByVal iスケジュール_データ As c請求_基本) As c介護保険_00基本
        ' Both branches cast through Object to the concrete schedule class, so a schedule object
        ' that does not match _pサービス種類 raises a cast error. Both schedule classes expose the field
        ' _s介護保険情報_73小規模多機能. Any other service type returns Nothing.
        If _pサービス種類 = en.サービス種類.小規模多 Then
            Dim s月間スケジュール As c月間スケジュール73_小規模多機能 = CType(CType(iスケジュール_データ, Object), c月間スケジュール73_小規模多機能)
            Return s月間スケジュール._s介護保険情報_73小規模多機能
        ElseIf _pサービス種類 = en.サービス種類.予防小規模多 Then
            Dim s月間スケジュール As c月間スケジュール75_予防小規模多機能 = CType(CType(iスケジュール_データ, Object), c月間スケジュール75_予防小規模多機能)
            Return s月間スケジュール._s介護保険情報_73小規模多機能
        End If
        '介護保険情報クラスが無かった時
        Return Nothing
    End Function
#End Region

#Region "月間スケジュールの数値等から、介護保険情報にセット,逆にすることも"
    ''' <summary>
    ''' スケジュールで算定可能サービスだった場合は、数値等の入力に必要なデータを持っている「介護保険_00」インスタンスに
    ''' スケジュール内の各セルの数値や状態を設定する
    ''' </summary>
    ''' <param name="iFK_利用者"></param>
    ''' <param name="i月間スケジュール"></param>
    ''' <remarks></remarks>
    Public Overrides Sub s_set月間スケジュール等To介護保険情報(ByVal iFK_利用者 As String, ByVal is新規スケジュール As Boolean, ByVal i要介護リスト() As String, ByVal i既存の月間スケジュール_リスト As List(Of c月間DB_データ), _
                                           ByVal i月間スケジュール As c月間DB_データ, ByVal i月単位情報 As c請求_月単位情報, ByVal i日割_スケジュールList() As String)
        ' The base runs first, so the common 73/75/77 fields are in place before this class sets
        ' its own.
        MyBase.s_set月間スケジュール等To介護保険情報(iFK_利用者, is新規スケジュール, i要介護リスト, i既存の月間スケジュール_リスト, i月間スケジュール, i月単位情報, i日割_スケジュールList)
        With i月間スケジュール
            '商品テーブル(登録実績作成)から生成時に既存のスケジュールの年月の実績データは読込ませない
            Dim s既存スケジュールの指定サービス種類と事業所のリスト As List(Of c月間DB_データ) = f_get指定サービス種類と事業所の検索_リスト(i既存の月間スケジュール_リスト, True)
            ' When rows for the same service type and office already exist, their values are
            ' reused so that all rows of one office agree. Otherwise the values are rebuilt from
            ' defaults and office settings.
            If 0 < s既存スケジュールの指定サービス種類と事業所のリスト.Count Then
                '対象_7X_小規模多機能_看護職員配置加算へ設定
                Me.db看護職員配置加算 = f_get看護職員配置加算あり(s既存スケジュールの指定サービス種類と事業所のリスト)
                Me.db訪問体制強化加算 = f_get訪問体制強化加算あり(s既存スケジュールの指定サービス種類と事業所のリスト)
                ' Flag, day count and death date all come from the first row whose 看取り flag is あり,
                ' so the three always describe the same row.
                Me.db看取り連携体制加算 = f_get看取り連携体制加算あり(s既存スケジュールの指定サービス種類と事業所のリスト)
                Me.db看取り連携体制加算_日数 = f_get看取り連携体制加算_日数(s既存スケジュールの指定サービス種類と事業所のリスト)
                Me.db看取り連携体制加算_死亡日 = f_get看取り連携体制加算_死亡日(s既存スケジュールの指定サービス種類と事業所のリスト)
            Else
                ' With no existing rows, the 看取り state is reset to the same "none" values the
                ' helpers return for an unflagged list.
                Me.db看取り連携体制加算 = cVal._1なし
                Me.db看取り連携体制加算_日数 = 0
                Me.db看取り連携体制加算_死亡日 = DateTime.MinValue

                Dim str加算_事業開始時支援加算 As String = cVal._1なし
                ' Only 複合型 with an authenticated 複合型 edition takes the configured start-support
                ' value; 小規模多 and 予防小規模多 keep _1なし.
                Select Case .Intサービス種類
                    Case en.サービス種類.小規模多
                    Case en.サービス種類.予防小規模多
                    Case en.サービス種類.複合型
                        If fc_.Is複合型サービス版_認証済み Then
                            str加算_事業開始時支援加算 = mCashManager.m初期値情報.val対象_73_事業開始時支援加算
                        End If
                End Select

                'スケジュール処理による自動実績の設定
                Dim int_intサービス種類 As Integer = .Intサービス種類
                Dim int対象年月 As Integer = i月単位情報.XX_対象年月
                Dim s事業所 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所)
                ' Both additions are looked up from the office for this service type and billing
                ' year-month, e.g. the office's setting as of the 対象年月 of the month being built.
                Me.db看護職員配置加算 = s事業所.f_Get事象優先_事業所体制_小規模多機能_看護職員配置加算(int_intサービス種類, int対象年月)
                Me.db訪問体制強化加算 = s事業所.f_Get事象優先_事業所体制_小規模多機能_訪問体制強化加算(int_intサービス種類, int対象年月)
            End If

            ' Set on both branches: the row's numeric service category is converted to the
            ' 小規模多機能サービス種別 enum and then to its string form.
            Me.dbサービス種別 = en.enumToString(CType(fc.ToInt(.対象_7X_小規模多機能_サービス種別), en.小規模多機能サービス種別), True)
        End With
    End Sub

    ''' <summary>
    ''' スケジュールで算定可能サービスだった場合は、数値等の入力に必要なデータを持っている「介護保険_00」インスタンスに
    ''' スケジュール内の各セルの数値や状態を設定する
    ''' </summary>
    ''' <param name="iFK_利用者"></param>
    ''' <param name="i週間スケジュール"></param>
    ''' <remarks></remarks>
    Public Overrides Sub s_set週間スケジュール等To介護保険情報(ByVal iFK_利用者 As String, ByVal is新規スケジュール As Boolean, ByVal i要介護リスト() As String, ByVal i既存の週間スケジュール_リスト As List(Of c週間DB_データ), _
                                            ByVal i週間スケジュール As c週間DB_データ, ByVal i月単位情報 As c請求_月単位情報)
        ' The weekly path mirrors the monthly one, but only the two staffing additions are read
        ' from existing rows; weekly rows carry no 看取り data.
        MyBase.s_set週間スケジュール等To介護保険情報(iFK_利用者, is新規スケジュール, i要介護リスト, i既存の週間スケジュール_リスト, i週間スケジュール, i月単位情報)

        With i週間スケジュール
            Dim s既存スケジュールの指定サービス種類と事業所のリスト As List(Of c週間DB_データ) = f_get指定サービス種類と事業所の検索_リスト(i既存の週間スケジュール_リスト, True)
            If 0 < s既存スケジュールの指定サービス種類と事業所のリスト.Count Then
                '対象_7X_小規模多機能_看護職員配置加算へ設定
                Me.db看護職員配置加算 = f_get看護職員配置加算あり(s既存スケジュールの指定サービス種類と事業所のリスト)
                '対象_73_小規模多機能_訪問体制強化加算へ設定
                Me.db訪問体制強化加算 = f_get訪問体制強化加算あり(s既存スケジュールの指定サービス種類と事業所のリスト)
            Else
                ' Only the flag is cleared here; the day count and death date keep whatever they
                ' held before.
                Me.db看取り連携体制加算 = cVal._1なし

                'スケジュール処理による自動実績の設定
                Dim int_intサービス種類 As Integer = .Intサービス種類
                Dim int対象年月 As Integer = i月単位情報.XX_対象年月
                Dim s事業所 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所)
                Me.db看護職員配置加算 = s事業所.f_Get事象優先_事業所体制_小規模多機能_看護職員配置加算(int_intサービス種類, int対象年月)
                Me.db訪問体制強化加算 = s事業所.f_Get事象優先_事業所体制_小規模多機能_訪問体制強化加算(int_intサービス種類, int対象年月)
            End If

            Me.dbサービス種別 = en.enumToString(CType(fc.ToInt(.対象_7X_小規模多機能_サービス種別), en.小規模多機能サービス種別), True)
        End With
    End Sub

    ''' <summary>
    ''' The first row in list order whose value is あり wins. For example, rows [なし, X, Y] with X and
    ''' Y both あり return X. An empty list, or one with no あり row, returns _1なし.
    ''' </summary>
    Protected Function f_get看護職員配置加算あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)) As String
        For Each s月間_データ As c月間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(s月間_データ.対象_7X_小規模多機能_看護職員配置加算) Then
                Return s月間_データ.対象_7X_小規模多機能_看護職員配置加算
            End If
        Next
        Return cVal._1なし
    End Function

    ''' <summary>
    ''' Weekly overload with the same first-match rule.
    ''' </summary>
    Protected Function f_get看護職員配置加算あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c週間DB_データ)) As String
        For Each s週間_データ As c週間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(s週間_データ.対象_7X_小規模多機能_看護職員配置加算) Then
                Return s週間_データ.対象_7X_小規模多機能_看護職員配置加算
            End If
        Next
        Return cVal._1なし
    End Function


    ''' <summary>
    ''' Same first-match rule, applied to 訪問体制強化加算.
    ''' </summary>
    Protected Function f_get訪問体制強化加算あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)) As String
        For Each s月間_データ As c月間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(s月間_データ.対象_73_小規模多機能_訪問体制強化加算) Then
                Return s月間_データ.対象_73_小規模多機能_訪問体制強化加算
            End If
        Next
        Return cVal._1なし
    End Function

    ''' <summary>
    ''' Weekly overload of the 訪問体制強化加算 lookup.
    ''' </summary>
    Protected Function f_get訪問体制強化加算あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c週間DB_データ)) As String
        For Each s週間_データ As c週間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(s週間_データ.対象_73_小規模多機能_訪問体制強化加算) Then
                Return s週間_データ.対象_73_小規模多機能_訪問体制強化加算
            End If
        Next
        Return cVal._1なし
    End Function

    ''' <summary>
    ''' Same first-match rule, applied to the 看取り flag.
    ''' </summary>
    Protected Function f_get看取り連携体制加算あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)) As String
        For Each s月間_データ As c月間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(s月間_データ.対象_73_小規模多機能_看取り連携体制加算) Then
                Return s月間_データ.対象_73_小規模多機能_看取り連携体制加算
            End If
        Next
        Return cVal._1なし
    End Function

    ''' <summary>
    ''' The day count is taken only from a row whose 看取り flag is あり; otherwise 0 is returned.
    ''' </summary>
    Protected Function f_get看取り連携体制加算_日数(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)) As Integer
        For Each s月間_データ As c月間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(s月間_データ.対象_73_小規模多機能_看取り連携体制加算) Then
                Return s月間_データ.対象_73_小規模多機能_看取り連携体制加算_算定日数
            End If
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Returns the death date of the first flagged row, or DateTime.MinValue when no row is
    ''' flagged.
    ''' </summary>
    Protected Function f_get看取り連携体制加算_死亡日(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)) As Date
        For Each s月間_データ As c月間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(s月間_データ.対象_73_小規模多機能_看取り連携体制加算) Then
                Return s月間_データ.対象_73_小規模多機能_看取り連携体制加算_死亡日
            End If
        Next
        Return DateTime.MinValue
    End Function

    ''' <summary>
    ''' 介護保険情報クラスにスケジュールのサービス提供時間等の状態を設定して戻す
    ''' </summary>
    ''' <param name="io月間スケジュール"></param>
    Public Overrides Sub s_Set介護保険情報To月間スケジュール等(ByVal io月間スケジュール As c月間DB_データ)
        ' After the base write-back, the additions are copied onto the row; the 看取り flag itself is
        ' not written.
        MyBase.s_Set介護保険情報To月間スケジュール等(io月間スケジュール)

        '画面上の現在の日付部分を既存リストをローカル変数にし
        Dim s月間 As c月間DB_データ = io月間スケジュール
        With s月間
            .対象_7X_小規模多機能_看護職員配置加算 = db看護職員配置加算
            .対象_73_小規模多機能_訪問体制強化加算 = db訪問体制強化加算
            .対象_73_小規模多機能_看取り連携体制加算_算定日数 = db看取り連携体制加算_日数
            .対象_73_小規模多機能_看取り連携体制加算_死亡日 = db看取り連携体制加算_死亡日
        End With
    End Sub

    ''' <summary>
    ''' 介護保険情報クラスにスケジュールのサービス提供時間等の状態を設定して戻す
    ''' </summary>
    ''' <param name="io週間スケジュール"></param>
    Public Overrides Sub s_Set介護保険情報To週間スケジュール等(ByVal io週間スケジュール As c週間DB_データ)
        ' Weekly rows receive only the two staffing additions.
        MyBase.s_Set介護保険情報To週間スケジュール等(io週間スケジュール)

        '画面上の現在の日付部分を既存リストをローカル変数にし
        Dim s週間 As c週間DB_データ = io週間スケジュール
        With s週間
            '対象_7X_小規模多機能_看護職員配置加算へ設定
            .対象_7X_小規模多機能_看護職員配置加算 = db看護職員配置加算
            '対象_73_小規模多機能_訪問体制強化加算へ設定
            .対象_73_小規模多機能_訪問体制強化加算 = db訪問体制強化加算
        End With
    End Sub


    ''' <summary>
    ''' 自分のデータを他の同じ事業所のスケジュールでも同じにする
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub s_do吹き出しClose後に他の月間と週間全スケジュールにも反映(ByVal i元となるスケジュール As c請求_基本, _
                                                         ByVal io週間スケジュール_リスト As List(Of c週間DB_データ), _
                                                         ByVal io月間スケジュール_リスト As List(Of c月間DB_データ), ByVal i要介護度List() As String, _
                                                         ByVal i月単位情報 As c請求_月単位情報, ByVal i日割List() As String)
        ' The base propagation runs before the 初期加算-row check, so that check stops only this
        ' class's part.
        MyBase.s_do吹き出しClose後に他の月間と週間全スケジュールにも反映(i元となるスケジュール, _
                                          io週間スケジュール_リスト, io月間スケジュール_リスト, i要介護度List, i月単位情報, i日割List)

        If i元となるスケジュール.Is地域密着型_7X_初期加算行 Then
            Exit Sub
        End If

        ' Values come from the source schedule's own insurance instance, not from Me. A source
        ' that is neither a 73 nor a 75 monthly schedule leaves this Nothing and ends the method
        ' at the next line.
        Dim s介護保険_73_75_77小規模多機能情報 As c介護保険_73小規模多機能 = Nothing
        If TypeOf i元となるスケジュール Is c月間スケジュール73_小規模多機能 Then
            s介護保険_73_75_77小規模多機能情報 = CType(CType(i元となるスケジュール, Object), c月間スケジュール73_小規模多機能)._s介護保険情報_73小規模多機能
        ElseIf TypeOf i元となるスケジュール Is c月間スケジュール75_予防小規模多機能 Then
            s介護保険_73_75_77小規模多機能情報 = CType(CType(i元となるスケジュール, Object), c月間スケジュール75_予防小規模多機能)._s介護保険情報_73小規模多機能
        End If
        If s介護保険_73_75_77小規模多機能情報 Is Nothing Then Exit Sub

        '*******************************
        '月間
        Dim s月間_該当スケジュールのサービス別リスト As List(Of c月間DB_データ) = _
            c月間DB_データ.f_do指定サービス種類と事業所による月間スケジュール_リスト作成(io月間スケジュール_リスト, _intサービス種類, dbFK_サービス事業所, False)

        '更新
        For Each s月間 As c月間DB_データ In s月間_該当スケジュールのサービス別リスト
            ' The target rows are filtered by Me's service type and office, not by the source's,
            ' so every matching row ends up with the source's values.
            With s月間
                '対象_7X_小規模多機能_看護職員配置加算へ設定
                .対象_7X_小規模多機能_看護職員配置加算 = s介護保険_73_75_77小規模多機能情報.db看護職員配置加算
                '対象_73_小規模多機能_訪問体制強化加算へ設定
                .対象_73_小規模多機能_訪問体制強化加算 = s介護保険_73_75_77小規模多機能情報.db訪問体制強化加算

                ' The 看取り day count and death date are copied only when the source's service
                ' category is 看取り; rows of other categories keep their own values.
                If s介護保険_73_75_77小規模多機能情報._t小規模多機能系_サービス種別 = en.小規模多機能サービス種別.看取り Then
                    '看取り連携体制加算_日数へ設定
                    .対象_73_小規模多機能_看取り連携体制加算_算定日数 = s介護保険_73_75_77小規模多機能情報.db看取り連携体制加算_日数
                    '死亡日へ設定
                    .対象_73_小規模多機能_看取り連携体制加算_死亡日 = s介護保険_73_75_77小規模多機能情報.db看取り連携体制加算_死亡日
                End If
            End With
        Next
        ' When the source is the 看取り addition row, the first matching row flagged あり is removed
        ' from the caller's monthly list. The Exit For limits this to one removal.
        If i元となるスケジュール.Is小規模多機能_73_看取り連携体制加算 Then
            For Each s月間_データ As c月間DB_データ In s月間_該当スケジュールのサービス別リスト
                If cVal.Isあり(s月間_データ.対象_73_小規模多機能_看取り連携体制加算) Then
                    io月間スケジュール_リスト.Remove(s月間_データ)
                    Exit For
                End If
            Next
        End If

        '*******************************
        '週間
        Dim s週間_該当スケジュールのサービス別リスト As List(Of c週間DB_データ) = _
            c週間DB_データ.f_do指定サービス種類と事業所による週間スケジュール_リスト作成(io週間スケジュール_リスト, _intサービス種類, dbFK_サービス事業所, False)

        '更新
        For Each s週間 As c週間DB_データ In s週間_該当スケジュールのサービス別リスト
            ' Weekly rows get the two staffing additions only, matching the weekly write-back.
            With s週間
                '対象_7X_小規模多機能_看護職員配置加算へ設定
                .対象_7X_小規模多機能_看護職員配置加算 = s介護保険_73_75_77小規模多機能情報.db看護職員配置加算
                '対象_73_小規模多機能_訪問体制強化加算へ設定
                .対象_73_小規模多機能_訪問体制強化加算 = s介護保険_73_75_77小規模多機能情報.db訪問体制強化加算
            End With
        Next
    End Sub

#End Region

End Class

''' <summary>
''' サービス種類：75 介護予防小規模多機能　保険情報インスタンス
''' </summary>
''' <remarks></remarks>
Public Class c介護保険_75介護予防小規模多機能
    Inherits c介護保険_73小規模多機能

    ''' <summary>
    ''' Only the display name, with its number, is set for 予防小規模多; all loading and propagation is
    ''' inherited unchanged.
    ''' </summary>
    Public Sub New()
        MyBase.dbサービス種類 = c請求_基本.Getサービス種類名称(en.サービス種類.予防小規模多, en.Getサービス種類名称_オプション.番号つき)
    End Sub


End Class
