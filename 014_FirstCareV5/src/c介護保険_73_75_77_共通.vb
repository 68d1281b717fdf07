' Keeps the settings shared by small-scale multifunctional service types 73, 75 and 77
' (over-service reduction, dementia, management, young-onset dementia, living-function and
' nutrition additions, service kind and short-stay dates) and moves them between schedule records
' and this object. The s_set…To介護保険情報 overrides fill the properties from existing records of the
' same group, or from cached defaults and office settings when there are none. The s_Set介護保険情報To…
' overrides write them back onto one record. s_do吹き出しClose後… copies them onto every matching
' monthly and weekly record. The protected f_is/f_get helpers each scan a filtered record list for
' the first flagged entry.
Partial Public Class c介護保険_73_75_77_共通
    Inherits c介護保険_00基本

    ''' <summary>
    ''' Addition and reduction fields hold the strings made by cVal.To_1なし_or_2あり or cVal._1なし, or a
    ''' raw value copied from a schedule record, and are written back to records by the s_Set…
    ''' overrides.
    ''' </summary>
    Public Property dbM過少サービス減算 As String
    Public Property db認知症加算 As String
    Public Property db総合マネジメント体制強化加算 As String
    Public Property db生活機能向上連携加算 As String
    Public Property db栄養スクリーニング加算 As String
    Public Property db若年性認知症利用者受入加算 As String

    Public Property dbサービス種別 As String
    ''' <summary>
    ''' Filled only for short-stay schedules, from records starting on the first or last day of the
    ''' month; otherwise they keep whatever value they had.
    ''' </summary>
    Public Property db短期利用_前月以前の入所日 As Date
    Public Property db短期利用_翌月以降の退所日 As Date

    ''' <summary>
    ''' The substring checks run before enum parsing, so any service kind string containing either
    ''' abbreviation is mapped directly and never reaches StringToenum; InStr returns 0 when the
    ''' text is absent.
    ''' </summary>
    Public Overridable Function _t小規模多機能系_サービス種別() As en.小規模多機能サービス種別
        If 0 < InStr(Me.dbサービス種別, "訪介") Then  '複合型サービス提供の場合は訪問介護系及び訪問看護系のデータベースに上記文字列が入ります
            Return en.小規模多機能サービス種別.訪問
        ElseIf 0 < InStr(Me.dbサービス種別, "訪看") Then
            Return en.小規模多機能サービス種別.複合型サービス_訪問看護
        End If
        Return en.StringToenum(Of en.小規模多機能サービス種別)(Me.dbサービス種別, True)
    End Function


    Public Property _pIs吹き出し_サービス種別固定化 As Boolean

    Public Overrides Function f_Getサービス種類別介護情報インスタンス_スケジュールデータから(iスケジュール_データ As c請求_基本) As c介護保険_00基本
        Return Nothing '本社請求データから直接取得するため
    End Function
    Public Overrides Sub s_set月間スケジュール等To介護保険情報(iFK_利用者 As String, is新規スケジュール As Boolean, i要介護リスト() As String, i既存の月間スケジュール_リスト As List(Of c月間DB_データ), i月間スケジュール As c月間DB_データ, i月単位情報 As c請求_月単位情報, i日割_スケジュールList() As String)

        MyBase.s_set月間スケジュール等To介護保険情報(iFK_利用者, is新規スケジュール, i要介護リスト, i既存の月間スケジュール_リスト, i月間スケジュール, i月単位情報, i日割_スケジュールList)

        With i月間スケジュール


            ' Records found by the base-class search form the group whose flags this object
            ' inherits; an empty group means no earlier record to copy from.
            Dim 同一サービス種類と事業所コードの月間データリスト = Me.f_get指定サービス種類と事業所の検索_リスト(i既存の月間スケジュール_リスト, True, Integer.MinValue, Integer.MinValue)

            ' With existing records, each flag is taken from the group; graded values such as the
            ' dementia addition keep the first flagged record's value rather than a plain yes/no.
            If 0 < 同一サービス種類と事業所コードの月間データリスト.Count Then
                Me.dbM過少サービス減算 = cVal.To_1なし_or_2あり(Me.f_is過少サービス減算あり(同一サービス種類と事業所コードの月間データリスト))
                Me.db認知症加算 = Me.f_get認知症加算あり(同一サービス種類と事業所コードの月間データリスト)

                Me.db総合マネジメント体制強化加算 = cVal.To_1なし_or_2あり(Me.f_is総合マネジメント体制強化加算あり(同一サービス種類と事業所コードの月間データリスト))

                Me.db若年性認知症利用者受入加算 = cVal.To_1なし_or_2あり(Me.f_is若年性認知症利用者受入加算あり(同一サービス種類と事業所コードの月間データリスト))
                ' An initial-addition row never carries nutrition screening, so it is forced to
                ' none; other rows read the flag from the current schedule, not from the group.
                If .Is地域密着型_7X_初期加算行 Then
                    Me.db栄養スクリーニング加算 = cVal._1なし
                Else
                    Me.db栄養スクリーニング加算 = cVal.To_1なし_or_2あり(cVal.Isあり(.対象_XX_栄養スクリーニング加算))
                End If
                Me.db生活機能向上連携加算 = Me.f_get生活機能向上連携加算あり(同一サービス種類と事業所コードの月間データリスト)
            Else
                ' With no group, the over-service default comes from cached initial settings per
                ' service type; for any type other than 73, 75 or 77 the property keeps its
                ' previous value.
                If .Intサービス種類 = 73 Then
                    Me.dbM過少サービス減算 = cVal.To_1なし_or_2あり(mCashManager.m初期値情報.小規模_73_過少サービス減算)
                ElseIf .Intサービス種類 = 75 Then
                    Me.dbM過少サービス減算 = cVal.To_1なし_or_2あり(mCashManager.m初期値情報.小規模_75_過少サービス減算)
                ElseIf .Intサービス種類 = 77 Then
                    ' Type 77 borrows the type-73 default only when the combined-service edition
                    ' is authorised; otherwise it is set to none.
                    If fc_.Is複合型サービス版_認証済み = True Then
                        Me.dbM過少サービス減算 = cVal.To_1なし_or_2あり(mCashManager.m初期値情報.小規模_73_過少サービス減算)
                    Else
                        Me.dbM過少サービス減算 = cVal.To_1なし_or_2あり(False)
                    End If
                End If
                Me.db認知症加算 = cVal._1なし

                Dim intサービス種類 As Integer = .Intサービス種類
                Dim i対象年月 As Integer = i月単位情報.XX_対象年月

                ' Management and young-onset dementia additions come from the office's own setup
                ' for the target year-month rather than from schedule records.
                With mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所)
                    Me.db総合マネジメント体制強化加算 = .f_Get事象優先_事業所体制_地域密着_総合マネジメント体制強化加算(intサービス種類, i対象年月)

                    Me.db若年性認知症利用者受入加算 = .f_Get事象優先_事業所体制_若年性認知症利用者受入加算(intサービス種類, i対象年月, True)
                End With

                Me.db栄養スクリーニング加算 = cVal._1なし
                Me.db生活機能向上連携加算 = cVal._1なし
            End If
            ' Stores the enum name of the schedule's numeric service kind, which _t小規模多機能系_サービス種別
            ' can parse back.
            Me.dbサービス種別 = en.enumToString(CType(fc.ToInt(.対象_7X_小規模多機能_サービス種別, False), en.小規模多機能サービス種別), True)

            ' For short stays, a group record starting on day 1 supplies the admission date from
            ' an earlier month, and one starting on the month's last day (for example day 30 in a
            ' 30-day month) supplies the discharge date in a later month; null dates are skipped
            ' and a later match overwrites an earlier one.
            If .Is小規模系短期利用スケジュール Then
                For Each c月間データ As c月間DB_データ In 同一サービス種類と事業所コードの月間データリスト
                    If 1 = fc.d日付関係.日付D_Int(c月間データ.サービス開始日時) Then
                        If False = mAdo.isNullDate(c月間データ.対象_短期利用_前月以前の入所日) Then
                            Me.db短期利用_前月以前の入所日 = c月間データ.対象_短期利用_前月以前の入所日
                        End If
                    End If

                    Dim 月末Int As Integer = fc.d日付関係.日付D_Int(fc.d日付関係.月末(c月間データ.サービス開始日時))
                    If 月末Int = fc.d日付関係.日付D_Int(c月間データ.サービス開始日時) Then
                        If False = mAdo.isNullDate(c月間データ.対象_短期利用_翌月以降の退所日) Then
                            Me.db短期利用_翌月以降の退所日 = c月間データ.対象_短期利用_翌月以降の退所日
                        End If
                    End If
                Next
            End If
        End With
    End Sub


    ''' <summary>
    ''' Weekly counterpart of the monthly setter; it also sets the same-residence reduction and does
    ''' not handle short-stay dates or initial-addition rows.
    ''' </summary>
    Public Overrides Sub s_set週間スケジュール等To介護保険情報(iFK_利用者 As String, is新規スケジュール As Boolean, i要介護リスト() As String, i既存の週間スケジュール_リスト As List(Of c週間DB_データ), i週間スケジュール As c週間DB_データ, i月単位情報 As c請求_月単位情報)
        MyBase.s_set週間スケジュール等To介護保険情報(iFK_利用者, is新規スケジュール, i要介護リスト, i既存の週間スケジュール_リスト, i週間スケジュール, i月単位情報)

        With i週間スケジュール

            Dim 同一サービス種類と事業所コードの週間データリスト = Me.f_get指定サービス種類と事業所の検索_リスト(i既存の週間スケジュール_リスト, True)

            If 0 < 同一サービス種類と事業所コードの週間データリスト.Count Then
                Me.dbM同一居住減算 = cVal.To_1非該当_or_2該当(Me.f_is同一居住減算あり(同一サービス種類と事業所コードの週間データリスト))
                Me.dbM過少サービス減算 = cVal.To_1なし_or_2あり(Me.f_is過少サービス減算あり(同一サービス種類と事業所コードの週間データリスト))


                Me.db認知症加算 = Me.f_get認知症加算あり(同一サービス種類と事業所コードの週間データリスト)

                Me.db総合マネジメント体制強化加算 = cVal.To_1なし_or_2あり(Me.f_is総合マネジメント体制強化加算あり(同一サービス種類と事業所コードの週間データリスト))
                Me.db若年性認知症利用者受入加算 = cVal.To_1なし_or_2あり(Me.f_is若年性認知症利用者受入加算あり(同一サービス種類と事業所コードの週間データリスト))
                Me.db栄養スクリーニング加算 = cVal.To_1なし_or_2あり(cVal.Isあり(i週間スケジュール.対象_XX_栄養スクリーニング加算))
                Me.db生活機能向上連携加算 = Me.f_get生活機能向上連携加算あり(同一サービス種類と事業所コードの週間データリスト)
            Else
                Me.dbM同一居住減算 = cVal._1なし
                ' Resets to none first so that service types other than 73, 75 and 77 end up with
                ' none instead of a stale value.
                Me.dbM過少サービス減算 = cVal._1なし
                If i週間スケジュール.Intサービス種類 = 73 Then
                    Me.dbM過少サービス減算 = cVal.To_1なし_or_2あり(mCashManager.m初期値情報.小規模_73_過少サービス減算)
                ElseIf i週間スケジュール.Intサービス種類 = 75 Then
                    Me.dbM過少サービス減算 = cVal.To_1なし_or_2あり(mCashManager.m初期値情報.小規模_75_過少サービス減算)
                ElseIf i週間スケジュール.Intサービス種類 = 77 Then
                    If fc_.Is複合型サービス版_認証済み = True Then
                        Me.dbM過少サービス減算 = cVal.To_1なし_or_2あり(mCashManager.m初期値情報.小規模_73_過少サービス減算)
                    Else
                        Me.dbM過少サービス減算 = cVal.To_1なし_or_2あり(False)
                    End If
                End If
                Me.db認知症加算 = cVal._1なし

                Dim intサービス種類 As Integer = i週間スケジュール.Intサービス種類
                Dim i対象年月 As Integer = i月単位情報.XX_対象年月
                With mCashManager.Get_サービス事業所情報_PK_Key(i週間スケジュール.FK_サービス事業所)
                    Me.db総合マネジメント体制強化加算 = .f_Get事象優先_事業所体制_地域密着_総合マネジメント体制強化加算(intサービス種類, i対象年月)
                    Me.db若年性認知症利用者受入加算 = .f_Get事象優先_事業所体制_若年性認知症利用者受入加算(intサービス種類, i対象年月, True)
                End With

                Me.db栄養スクリーニング加算 = cVal._1なし
                Me.db生活機能向上連携加算 = cVal._1なし
            End If
            Me.dbサービス種別 = en.enumToString(CType(fc.ToInt(i週間スケジュール.対象_7X_小規模多機能_サービス種別, False), en.小規模多機能サービス種別), True)
        End With
    End Sub

    ''' <summary>
    ''' Reads the monthly-record field 対象_加減算M_73小規模_過少サービス減算, while the weekly overload reads a
    ''' differently named field; an empty list yields False.
    ''' </summary>
    Protected Function f_is過少サービス減算あり(iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)) As Boolean
        For Each tmp月間DBデータ As c月間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(tmp月間DBデータ.対象_加減算M_73小規模_過少サービス減算) Then
                Return True
            End If
        Next

        Return False
    End Function

    Protected Function f_is過少サービス減算あり(iサービス種類と事業所で絞込み後のリスト As List(Of c週間DB_データ)) As Boolean
        For Each t週間DBデータ As c週間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(t週間DBデータ.対象_7X_小規模多機能_過少サービス減算あり) Then
                Return True
            End If
        Next

        Return False
    End Function


    ''' <summary>
    ''' Returns the first record's value that cVal.Isあり accepts, so its grade is kept; an empty list
    ''' or no flagged record yields cVal._1なし.
    ''' </summary>
    Protected Function f_get認知症加算あり(iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)) As String
        For Each tmp月間DBデータ As c月間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(tmp月間DBデータ.対象_7X_小規模多機能_認知症加算) Then
                Return tmp月間DBデータ.対象_7X_小規模多機能_認知症加算
            End If
        Next

        Return cVal._1なし
    End Function


    Protected Function f_get認知症加算あり(iサービス種類と事業所で絞込み後のリスト As List(Of c週間DB_データ)) As String
        For Each t週間DBデータ As c週間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(t週間DBデータ.対象_7X_小規模多機能_認知症加算) Then
                Return t週間DBデータ.対象_7X_小規模多機能_認知症加算
            End If
        Next

        Return cVal._1なし
    End Function


    ''' <summary>
    ''' True as soon as any record has the management addition; False for an empty list.
    ''' </summary>
    Protected Function f_is総合マネジメント体制強化加算あり(iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)) As Boolean
        For Each tmp月間DBデータ As c月間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(tmp月間DBデータ.対象_7X_総合マネジメント体制強化加算) Then
                Return True
            End If
        Next

        Return False
    End Function


    Protected Function f_is総合マネジメント体制強化加算あり(iサービス種類と事業所で絞込み後のリスト As List(Of c週間DB_データ)) As Boolean
        For Each t週間DBデータ As c週間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(t週間DBデータ.対象_7X_総合マネジメント体制強化加算) Then
                Return True
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' Same first-match rule as the dementia helper: the stored value of the first flagged record,
    ''' otherwise cVal._1なし.
    ''' </summary>
    Protected Function f_get生活機能向上連携加算あり(iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)) As String
        For Each tmp月間DBデータ As c月間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(tmp月間DBデータ.対象_XX_生活機能向上連携加算) Then
                Return tmp月間DBデータ.対象_XX_生活機能向上連携加算
            End If
        Next

        Return cVal._1なし
    End Function

    Protected Function f_get生活機能向上連携加算あり(iサービス種類と事業所で絞込み後のリスト As List(Of c週間DB_データ)) As String
        For Each t週間DBデータ As c週間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(t週間DBデータ.対象_XX_生活機能向上連携加算) Then
                Return t週間DBデータ.対象_XX_生活機能向上連携加算
            End If
        Next

        Return cVal._1なし
    End Function


    ''' <summary>
    ''' True if any record in the list carries the young-onset dementia addition.
    ''' </summary>
    Protected Function f_is若年性認知症利用者受入加算あり(iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)) As Boolean
        For Each tmp月間DBデータ As c月間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(tmp月間DBデータ.対象_XX_若年性認知症利用者受入加算) Then
                Return True
            End If
        Next

        Return False
    End Function


    Protected Function f_is若年性認知症利用者受入加算あり(iサービス種類と事業所で絞込み後のリスト As List(Of c週間DB_データ)) As Boolean
        For Each t週間DBデータ As c週間DB_データ In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(t週間DBデータ.対象_XX_若年性認知症利用者受入加算) Then
                Return True
            End If
        Next

        Return False
    End Function


    ''' <summary>
    ''' Writes the inherited flags onto one monthly record after the base fields; the over-service
    ''' reduction and short-stay dates are not written here.
    ''' </summary>
    Public Overrides Sub s_Set介護保険情報To月間スケジュール等(io月間スケジュール As c月間DB_データ)
        MyBase.s_Set介護保険情報To月間スケジュール等(io月間スケジュール)

        With io月間スケジュール
            .対象_7X_小規模多機能_サービス種別 = Me.dbサービス種別
            .対象_7X_総合マネジメント体制強化加算 = Me.db総合マネジメント体制強化加算
            .対象_7X_小規模多機能_認知症加算 = Me.db認知症加算
            .対象_XX_若年性認知症利用者受入加算 = Me.db若年性認知症利用者受入加算
            .対象_XX_生活機能向上連携加算 = Me.db生活機能向上連携加算
            .対象_XX_栄養スクリーニング加算 = Me.db栄養スクリーニング加算
        End With
    End Sub

    ''' <summary>
    ''' Weekly mirror of the monthly write-back, assigning the same six fields.
    ''' </summary>
    Public Overrides Sub s_Set介護保険情報To週間スケジュール等(io週間スケジュール As c週間DB_データ)
        MyBase.s_Set介護保険情報To週間スケジュール等(io週間スケジュール)

        With io週間スケジュール
            .対象_7X_小規模多機能_サービス種別 = Me.dbサービス種別
            .対象_7X_総合マネジメント体制強化加算 = Me.db総合マネジメント体制強化加算
            .対象_7X_小規模多機能_認知症加算 = Me.db認知症加算
            .対象_XX_若年性認知症利用者受入加算 = Me.db若年性認知症利用者受入加算
            .対象_XX_生活機能向上連携加算 = Me.db生活機能向上連携加算
            .対象_XX_栄養スクリーニング加算 = Me.db栄養スクリーニング加算
        End With
    End Sub


    ''' <summary>
    ''' The ByRef argument is replaced with a new instance of this class when it is another type, so
    ''' the caller's reference changes and the DirectCast below cannot fail; the over-service
    ''' reduction is then copied from this object after the base fills the rest.
    ''' </summary>
    Public Overrides Sub s_create月間_サービスコード_名称取得_直前の介護保険情報(ByRef io介護保険情報 As c介護保険_00基本, i既存のスケジュール As c月間DB_データ, i要介護度List() As String, i月単位情報 As c請求_月単位情報, i日割List() As String)
        If Not TypeOf io介護保険情報 Is c介護保険_73_75_77_共通 Then
            io介護保険情報 = New c介護保険_73_75_77_共通()
        End If
        MyBase.s_create月間_サービスコード_名称取得_直前の介護保険情報(io介護保険情報, i既存のスケジュール, i要介護度List, i月単位情報, i日割List)
        With DirectCast(io介護保険情報, c介護保険_73_75_77_共通)
            .dbM過少サービス減算 = Me.dbM過少サービス減算
        End With
    End Sub

    ''' <summary>
    ''' Weekly version of the same replace, fill and copy sequence.
    ''' </summary>
    Public Overrides Sub s_create週間_サービスコード_名称取得_直前の介護保険情報(ByRef io介護保険情報 As c介護保険_00基本, i既存のスケジュール As c週間DB_データ, i要介護度List() As String, i月単位情報 As c請求_月単位情報)
        If Not TypeOf io介護保険情報 Is c介護保険_73_75_77_共通 Then
            io介護保険情報 = New c介護保険_73_75_77_共通()
        End If
        MyBase.s_create週間_サービスコード_名称取得_直前の介護保険情報(io介護保険情報, i既存のスケジュール, i要介護度List, i月単位情報)
        With DirectCast(io介護保険情報, c介護保険_73_75_77_共通)
            .dbM過少サービス減算 = Me.dbM過少サービス減算
        End With
    End Sub

    ''' <summary>
    ''' After the base propagation, spreads this object's flags to every monthly and weekly record
    ''' of the same service type and office; nutrition screening and service kind are not spread.
    ''' </summary>
    Public Overrides Sub s_do吹き出しClose後に他の月間と週間全スケジュールにも反映(i元となるスケジュール As c請求_基本, io週間スケジュール_リスト As List(Of c週間DB_データ), io月間スケジュール_リスト As List(Of c月間DB_データ), i要介護度List() As String, i月単位情報 As c請求_月単位情報, i日割List() As String)
        MyBase.s_do吹き出しClose後に他の月間と週間全スケジュールにも反映(i元となるスケジュール, io週間スケジュール_リスト, io月間スケジュール_リスト, i要介護度List, i月単位情報, i日割List)

        ' An initial-addition row holds initial care information, so nothing is copied from it.
        If i元となるスケジュール.Is地域密着型_7X_初期加算行 Then
            'は初期介護情報なのでコピー対象外
        Else
            Dim t介護情報 As c介護保険_73_75_77_共通 = DirectCast(Me.f_Getサービス種類別介護情報インスタンス_スケジュールデータから(i元となるスケジュール), c介護保険_73_75_77_共通)


            Dim t月間DBグループリスト = c月間DB_データ.f_do指定サービス種類と事業所による月間スケジュール_リスト作成(io月間スケジュール_リスト, Me._intサービス種類, Me.dbFK_サービス事業所, False, "", Integer.MinValue, Integer.MinValue)
            For Each t月間DBデータ In t月間DBグループリスト
                With t月間DBデータ
                    .対象_7X_総合マネジメント体制強化加算 = t介護情報.db総合マネジメント体制強化加算
                    .対象_7X_小規模多機能_認知症加算 = t介護情報.db認知症加算
                    ' The municipal addition is stored on records as an integer, so the string
                    ' property is converted with fc.ToInt.
                    .対象_7X_小規模多機能_市町村独自加算 = fc.ToInt(t介護情報.db市町村独自加算, False)
                    .対象_XX_若年性認知症利用者受入加算 = t介護情報.db若年性認知症利用者受入加算
                    .対象_XX_生活機能向上連携加算 = t介護情報.db生活機能向上連携加算
                End With
            Next


            ' Weekly records get the same five values as the monthly loop above.
            Dim t週間DBグループリスト = c週間DB_データ.f_do指定サービス種類と事業所による週間スケジュール_リスト作成(io週間スケジュール_リスト, Me._intサービス種類, Me.dbFK_サービス事業所, False, "")
            For Each t週間DBデータ In t週間DBグループリスト
                With t週間DBデータ
                    .対象_7X_総合マネジメント体制強化加算 = t介護情報.db総合マネジメント体制強化加算
                    .対象_7X_小規模多機能_認知症加算 = t介護情報.db認知症加算
                    .対象_7X_小規模多機能_市町村独自加算 = fc.ToInt(t介護情報.db市町村独自加算, False)
                    .対象_XX_若年性認知症利用者受入加算 = t介護情報.db若年性認知症利用者受入加算
                    .対象_XX_生活機能向上連携加算 = t介護情報.db生活機能向上連携加算
                End With
            Next
        End If
    End Sub

End Class
