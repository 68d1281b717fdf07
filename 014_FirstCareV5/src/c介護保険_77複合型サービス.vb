' Holds the combined service's per-office addition and reduction flags and moves them between
' monthly schedules, weekly schedules, office settings and the month-level billing record. On
' load, the monthly or weekly setter fills the db fields in one of two ways. If sibling schedules
' of the same service type and office exist, it merges their flags; otherwise it reads office
' configuration for the target month. The s_Set…To… methods write the fields onto one schedule,
' the popup-close override copies them to every matching schedule, and s_Set医療系… pushes
' nursing-related values to the month-level record.
Option Strict On
Option Explicit On
Imports FCLib

Public Class c介護保険_77複合型サービス
    Inherits c介護保険_73_75_77_共通

    ''' <summary>
    ''' Flags here hold the on/off strings from cVal.To_1なし_or_2あり when merged from schedules, or
    ''' whatever the office-setting getter returns when taken from configuration.
    ''' </summary>
    Public Property db事業開始支援加算 As String
    Public Property db事業開始日 As Date
    ''' <summary>
    ''' Holds "1.なし", "2.Ⅱ" or "3.Ⅰ" when merged from schedules by f_訪問看護体制強化加算ⅠorⅡ.
    ''' </summary>
    Public Property db訪問看護体制強化加算 As String
    Public Property db訪問看護体制減算 As String
    Public Property db訪問体制強化加算 As String
    Public Property dbMサテライト体制未整備減算 As String

    'ターミナルケア加算
    Public Property _pIsターミナルケアのみ算定 As Boolean
    ''' <summary>
    ''' On/off string for the medical visiting-nursing reduction; s_Set医療系_介護保険情報To月単位情報 writes it
    ''' back to the month-level record for this object's day range.
    ''' </summary>
    Public Property _p月単位_医療訪問看護減算 As String
    '更新日時 2012/03/25
    Public Overrides Function f_Getサービス種類別介護情報インスタンス_スケジュールデータから(ByVal iスケジュール_データ As c請求_基本) As c介護保険_00基本


        Dim i月間スケジュール As c月間スケジュール77_複合型サービス
        ' CType throws InvalidCastException if the schedule is not a combined-service monthly
        ' schedule.
        i月間スケジュール = CType(iスケジュール_データ, c月間スケジュール77_複合型サービス)

        Return i月間スケジュール._s介護保険情報_77複合型サービス

    End Function
    Public Overrides Sub s_set月間スケジュール等To介護保険情報(ByVal iFK_利用者 As String, ByVal is新規スケジュール As Boolean,
                                                            ByVal i要介護リスト() As String, ByVal i既存の月間スケジュール_リスト As List(Of c月間DB_データ), _
                                                            ByVal i月間スケジュール As c月間DB_データ, _
                                                            ByVal i月単位情報 As c請求_月単位情報,
                                                            ByVal i日割_スケジュールList() As String)

        MyBase.s_set月間スケジュール等To介護保険情報(iFK_利用者, is新規スケジュール, i要介護リスト, i既存の月間スケジュール_リスト, i月間スケジュール, i月単位情報, i日割_スケジュールList)


        With i月間スケジュール

            ' Overnight rows skip everything below, so their db fields keep whatever values they
            ' already had.
            If cVal.e小規模サービス種別.宿泊 = FCLib.fc.ToInt(i月間スケジュール.対象_7X_小規模多機能_サービス種別, False) Then
                '宿泊

            Else
                'デイ、訪問、計画、短期

                Dim i開始日 As Integer
                Dim i終了日 As Integer

                db事業開始日 = _pCash事業所情報.f_Get事象優先_事業所体制_小規模多機能_事業開始日(.Intサービス種類, i月単位情報.XX_対象年月)

                Dim iリスト As List(Of c月間DB_データ)
                ' Only siblings with this service type and office inside this schedule's per-day
                ' start and end range are considered.
                iリスト = Me.f_get指定サービス種類と事業所の検索_リスト(i既存の月間スケジュール_リスト, True, i月間スケジュール.対象_XX_日割開始日,
                                                                        i月間スケジュール.対象_XX_日割終了日)
                ' With siblings, each flag is on as soon as any sibling has it on, so a flag set
                ' on one schedule carries into a newly opened one.
                If 0 < iリスト.Count Then
                    db事業開始日 = _pCash事業所情報.f_Get事象優先_事業所体制_小規模多機能_事業開始日(.Intサービス種類, i月単位情報.XX_対象年月)
                    db事業開始支援加算 = cVal.To_1なし_or_2あり(f_is事業開始支援加算あり(iリスト))
                    db訪問看護体制強化加算 = f_訪問看護体制強化加算ⅠorⅡ(iリスト)
                    db訪問看護体制減算 = cVal.To_1なし_or_2あり(f_is訪問看護体制減算あり(iリスト))
                    db訪問体制強化加算 = cVal.To_1なし_or_2あり(f_is訪問体制強化加算あり(iリスト))
                    dbMサテライト体制未整備減算 = cVal.To_1なし_or_2あり(f_isサテライト体制未整備減算あり(iリスト))
                Else
                    ' No siblings: the start-support addition defaults to off and takes the
                    ' initial-settings value only when the combined-service edition is
                    ' authenticated.
                    Dim i対象日付 As String
                    i対象日付 = cVal._1なし
                    If fc_.Is複合型サービス版_認証済み Then
                        i対象日付 = mCashManager.m初期値情報.val対象_73_事業開始時支援加算
                    End If
                    Dim i短期終了日付 As Integer = fc.d日付関係.西暦YM_Int翌月または前月(fc.d日付関係.西暦YM_Int(db事業開始日), 12) '1年後
                    ' The addition is forced off from twelve months after the start month onward;
                    ' a start in month 4 of year Y gives month 4 of Y+1, and any target month from
                    ' then on turns it off.
                    If i短期終了日付 <= i月単位情報.XX_対象年月 Then
                        i対象日付 = cVal.To_1なし_or_2あり(False)
                    End If

                    db事業開始支援加算 = cVal.To_1なし_or_2あり(cVal.Isあり(i対象日付))

                    Dim i当事業所の体制 As cCashJigyosyo
                    ' Unlike the start-date lookup, the four flags come from the office keyed by
                    ' this schedule's own FK_サービス事業所.
                    i当事業所の体制 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所)

                    db訪問看護体制強化加算 = i当事業所の体制.f_Get事象優先_事業所体制_複合型サービス_訪問看護体制強化加算(.Intサービス種類, i月単位情報.XX_対象年月)
                    db訪問看護体制減算 = i当事業所の体制.f_Get事象優先_事業所体制_複合型サービス_訪問看護体制減算(.Intサービス種類, i月単位情報.XX_対象年月)
                    db訪問体制強化加算 = i当事業所の体制.f_Get事象優先_事業所体制_複合型サービス_訪問体制強化加算(.Intサービス種類, i月単位情報.XX_対象年月)
                    dbMサテライト体制未整備減算 = i当事業所の体制.f_Get事象優先_事業所体制_複合型サービス_サテライト体制(.Intサービス種類, i月単位情報.XX_対象年月)
                End If


                i開始日 = i月間スケジュール.対象_XX_日割開始日
                i終了日 = i月間スケジュール.対象_XX_日割終了日
                ' The reduction is looked up for the per-day range, so a schedule covering days 5
                ' to 20 reads the value stored for that range rather than for the whole month.
                _p月単位_医療訪問看護減算 = cVal.To_1なし_or_2あり(cVal.Isあり(i月単位情報._p日割も考慮_医療訪問看護減算(i開始日, i終了日)))

                'ターミナル加算について
                With i月単位情報

                    ' No service type and no office recorded for terminal care means no
                    ' calculation was made from the button; the month-level target is then taken
                    ' only if a death date exists, otherwise cleared.
                    If 0 = FCLib.fc.ToInt(.ターミナルケア算定_サービス種類, False) AndAlso "" = .ターミナルケア算定_FK_事業所 Then

                        If mAdo.isNullDate(.ターミナルケア_摘要_死亡日) = True Then
                            _p13看護系_ターミナルケア加算_月単位情報_FK_事業所 = ""
                        Else
                            _p13看護系_ターミナルケア加算_月単位情報_FK_事業所 = .対象_77_ターミナル
                            _p13看護系_ターミナルケア加算_月単位情報_死亡日 = i月単位情報.ターミナルケア_摘要_死亡日
                        End If

                    Else
                        ' A button-made calculation is copied only onto the schedule whose service
                        ' type matches the one recorded.
                        If i月間スケジュール.Intサービス種類 = FCLib.fc.ToInt(.ターミナルケア算定_サービス種類, False) Then
                            _p13看護系_ターミナルケア加算_ボタンから算定した_FK_事業所 = .ターミナルケア算定_FK_事業所
                            _p13看護系_ターミナルケア加算_ボタンから算定した_死亡日 = i月単位情報.ターミナルケア_摘要_死亡日
                        End If
                    End If


                End With
            End If

        End With


    End Sub

    ''' <summary>
    ''' Weekly counterpart of the monthly loader: no overnight check, no per-day range in the
    ''' sibling search, and the medical reduction comes straight from the month-level field.
    ''' </summary>
    Public Overrides Sub s_set週間スケジュール等To介護保険情報(ByVal iFK_利用者 As String, ByVal is新規スケジュール As Boolean,
                                                              ByVal i要介護リスト() As String, ByVal i既存の週間スケジュール_リスト As List(Of c週間DB_データ), _
                                                              ByVal i週間スケジュール As c週間DB_データ, _
                                                              ByVal i月単位情報 As c請求_月単位情報)

        MyBase.s_set週間スケジュール等To介護保険情報(iFK_利用者, is新規スケジュール, i要介護リスト, i既存の週間スケジュール_リスト, i週間スケジュール, _
                                                      i月単位情報)


        With i週間スケジュール


            db事業開始日 = _pCash事業所情報.f_Get事象優先_事業所体制_小規模多機能_事業開始日(.Intサービス種類, i月単位情報.XX_対象年月)

            Dim iサービス種類別リスト As List(Of c週間DB_データ)
            ' Siblings are matched by service type and office only; weekly rows carry no per-day
            ' range.
            iサービス種類別リスト = Me.f_get指定サービス種類と事業所の検索_リスト(i既存の週間スケジュール_リスト, True)

            If 0 < iサービス種類別リスト.Count Then

                db事業開始支援加算 = cVal.To_1なし_or_2あり(f_is事業開始支援加算あり(iサービス種類別リスト))
                db訪問看護体制強化加算 = f_訪問看護体制強化加算ⅠorⅡ(iサービス種類別リスト)
                db訪問看護体制減算 = cVal.To_1なし_or_2あり(f_is看護体制減算あり(iサービス種類別リスト)) '2019/05/16 Append
                db訪問体制強化加算 = cVal.To_1なし_or_2あり(f_is訪問体制強化加算あり(iサービス種類別リスト))
                dbMサテライト体制未整備減算 = cVal.To_1なし_or_2あり(f_isサテライト体制未整備減算あり(iサービス種類別リスト))
            Else
                Dim i対象日付 As String
                i対象日付 = cVal._1なし
                If fc_.Is複合型サービス版_認証済み Then
                    i対象日付 = mCashManager.m初期値情報.val対象_73_事業開始時支援加算
                End If
                Dim i短期終了日付 As Integer = fc.d日付関係.西暦YM_Int翌月または前月(fc.d日付関係.西暦YM_Int(db事業開始日), 12) '1年後
                If i短期終了日付 <= i月単位情報.XX_対象年月 Then
                    i対象日付 = cVal.To_1なし_or_2あり(False)
                End If

                db事業開始支援加算 = cVal.To_1なし_or_2あり(cVal.Isあり(i対象日付))


                Dim i当事業所の体制 As cCashJigyosyo
                i当事業所の体制 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所)

                db訪問看護体制強化加算 = i当事業所の体制.f_Get事象優先_事業所体制_複合型サービス_訪問看護体制強化加算(.Intサービス種類, i月単位情報.XX_対象年月)
                db訪問看護体制減算 = i当事業所の体制.f_Get事象優先_事業所体制_複合型サービス_訪問看護体制減算(.Intサービス種類, i月単位情報.XX_対象年月)
                db訪問体制強化加算 = i当事業所の体制.f_Get事象優先_事業所体制_複合型サービス_訪問体制強化加算(.Intサービス種類, i月単位情報.XX_対象年月)
                dbMサテライト体制未整備減算 = i当事業所の体制.f_Get事象優先_事業所体制_複合型サービス_サテライト体制(.Intサービス種類, i月単位情報.XX_対象年月)

            End If

            _p月単位_医療訪問看護減算 = cVal.To_1なし_or_2あり(cVal.Isあり(i月単位情報.対象_77_医療訪問看護減算))


        End With


    End Sub

    ''' <summary>
    ''' Each f_is… helper scans the filtered list and returns True at the first schedule whose field
    ''' reads as あり; an empty list gives False.
    ''' </summary>
    Protected Function f_is事業開始支援加算あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)) As Boolean

        Dim i月間_4 As c月間DB_データ
        For Each i月間_4 In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(i月間_4.対象_7X_小規模多機能_事業開始時支援加算) Then
                Return True
            End If
        Next

        Return False
    End Function

    Protected Function f_is事業開始支援加算あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c週間DB_データ)) As Boolean

        Dim i週間_4 As c週間DB_データ
        For Each i週間_4 In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(i週間_4.対象_7X_小規模多機能_事業開始時支援加算) Then
                Return True
            End If
        Next

        Return False
    End Function

    Protected Function f_is訪問看護体制強化加算あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)) As Boolean

        Dim i月間_4 As c月間DB_データ
        For Each i月間_4 In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(i月間_4.対象_77_複合型サービス_訪問看護体制強化加算) Then
                Return True
            End If
        Next

        Return False
    End Function

    Protected Function f_is訪問看護体制強化加算あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c週間DB_データ)) As Boolean

        Dim i週間_4 As c週間DB_データ
        For Each i週間_4 In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(i週間_4.対象_77_複合型サービス_訪問看護体制強化加算) Then
                Return True
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' The first schedule holding 2 or 3 decides the result, so a list whose values are 3 then 2
    ''' gives "3.Ⅰ"; values other than 2 or 3 are skipped, and an empty list gives "1.なし".
    ''' </summary>
    Protected Function f_訪問看護体制強化加算ⅠorⅡ(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)) As String

        Dim i月間_4 As c月間DB_データ
        For Each i月間_4 In iサービス種類と事業所で絞込み後のリスト
            ' Stored value 2 maps to tier Ⅱ and 3 to tier Ⅰ.
            If 2 = FCLib.fc.ToInt(i月間_4.対象_77_複合型サービス_訪問看護体制強化加算, False) Then
                Return "2.Ⅱ"
            End If

            If 3 = FCLib.fc.ToInt(i月間_4.対象_77_複合型サービス_訪問看護体制強化加算, False) Then
                Return "3.Ⅰ"
            End If

        Next

        Return "1.なし"
    End Function

    ''' <summary>
    ''' Weekly overload with the same first-match rule as the monthly one.
    ''' </summary>
    Protected Function f_訪問看護体制強化加算ⅠorⅡ(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c週間DB_データ)) As String

        Dim i月間_4 As c週間DB_データ
        For Each i月間_4 In iサービス種類と事業所で絞込み後のリスト
            If 2 = FCLib.fc.ToInt(i月間_4.対象_77_複合型サービス_訪問看護体制強化加算, False) Then
                Return "2.Ⅱ"
            End If

            If 3 = FCLib.fc.ToInt(i月間_4.対象_77_複合型サービス_訪問看護体制強化加算, False) Then
                Return "3.Ⅰ"
            End If

        Next

        Return "1.なし"
    End Function

    Protected Function f_is訪問看護体制減算あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)) As Boolean

        Dim i月間_4 As c月間DB_データ
        For Each i月間_4 In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(i月間_4.対象_77_複合型サービス_訪問看護体制減算) Then
                Return True
            End If
        Next

        Return False
    End Function


    '更新日時 2019/05/16
    Protected Function f_is看護体制減算あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c週間DB_データ)) As Boolean

        ' Weekly counterpart of f_is訪問看護体制減算あり; the weekly loader calls this name.
        Dim i週間_4 As c週間DB_データ
        For Each i週間_4 In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(i週間_4.対象_77_複合型サービス_訪問看護体制減算) Then
                Return True
            End If
        Next

        Return False
    End Function


    Protected Function f_isサテライト体制未整備減算あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)) As Boolean

        Dim i月間_4 As c月間DB_データ
        For Each i月間_4 In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(i月間_4.対象_77_複合型サービス_サテライト体制未整備減算) Then
                Return True
            End If
        Next

        Return False
    End Function

    Protected Function f_isサテライト体制未整備減算あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c週間DB_データ)) As Boolean

        Dim i週間_4 As c週間DB_データ
        For Each i週間_4 In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(i週間_4.対象_77_複合型サービス_サテライト体制未整備減算) Then
                Return True
            End If
        Next

        Return False
    End Function
    Protected Function f_is訪問体制強化加算あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c月間DB_データ)) As Boolean

        Dim i月間_4 As c月間DB_データ
        For Each i月間_4 In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(i月間_4.対象_77_複合型サービス_訪問体制強化加算) Then
                Return True
            End If
        Next

        Return False
    End Function


    Protected Function f_is訪問体制強化加算あり(ByVal iサービス種類と事業所で絞込み後のリスト As List(Of c週間DB_データ)) As Boolean

        Dim i週間_4 As c週間DB_データ
        For Each i週間_4 In iサービス種類と事業所で絞込み後のリスト
            If cVal.Isあり(i週間_4.対象_77_複合型サービス_訪問体制強化加算) Then
                Return True
            End If
        Next

        Return False
    End Function

    Public Overrides Sub s_do吹き出しClose後に他の月間と週間全スケジュールにも反映(ByVal i元となるスケジュール As c請求_基本,
                                                                                    ByVal io週間スケジュール_リスト As System.Collections.Generic.List(Of c週間DB_データ),
                                                                                    ByVal io月間スケジュール_リスト As System.Collections.Generic.List(Of c月間DB_データ), ByVal i要介護度List() As String,
                                                                                    ByVal i月単位情報 As c請求_月単位情報, ByVal i日割List() As String)


        With i元となるスケジュール
            ' Reduction-only standalone rows return before the base propagation runs.
            If .Is地域密着型_7X_減算独立行 Then
                Return
            Else
                MyBase.s_do吹き出しClose後に他の月間と週間全スケジュールにも反映(i元となるスケジュール, io週間スケジュール_リスト, io月間スケジュール_リスト, i要介護度List, i月単位情報, i日割List)


                ' Initial-addition rows get the base propagation but not the flag copy below.
                If .Is地域密着型_7X_初期加算行 Then
                    Return
                End If

                Dim i介護保険 As c介護保険_77複合型サービス = Nothing
                ' Only a combined-service monthly source yields an info object; a weekly source
                ' leaves it Nothing and the method stops.
                If TypeOf (i元となるスケジュール) Is c月間スケジュール77_複合型サービス Then
                    ' The values copied come from the source schedule's info object, not from Me.
                    i介護保険 = CType(i元となるスケジュール, c月間スケジュール77_複合型サービス)._s介護保険情報_77複合型サービス
                End If
                If i介護保険 Is Nothing Then Return


                '月間スケジュール_開始
                Dim i月間スケジュールList3 As List(Of c月間DB_データ)
                ' Monthly targets are chosen by this object's service type and office key, so
                ' schedules of other offices are untouched.
                i月間スケジュールList3 = c月間DB_データ.f_do指定サービス種類と事業所による月間スケジュール_リスト作成(io月間スケジュール_リスト,
                                                                                 _intサービス種類,
                                                                                 dbFK_サービス事業所,
                                                                                 True, "", Integer.MinValue, Integer.MinValue)

                ' Each matching monthly schedule, including the source, is overwritten with the
                ' source's five flags.
                For Each i月間 In i月間スケジュールList3

                    i月間.対象_7X_小規模多機能_事業開始時支援加算 = i介護保険.db事業開始支援加算
                    i月間.対象_77_複合型サービス_訪問看護体制強化加算 = i介護保険.db訪問看護体制強化加算

                    i月間.対象_77_複合型サービス_訪問看護体制減算 = i介護保険.db訪問看護体制減算
                    i月間.対象_77_複合型サービス_訪問体制強化加算 = i介護保険.db訪問体制強化加算
                    i月間.対象_77_複合型サービス_サテライト体制未整備減算 = i介護保険.dbMサテライト体制未整備減算
                Next

                Dim i週間スケジュールList3 As List(Of c週間DB_データ)
                ' Weekly targets use the same service type and office key.
                i週間スケジュールList3 = c週間DB_データ.f_do指定サービス種類と事業所による週間スケジュール_リスト作成(io週間スケジュール_リスト, _intサービス種類, dbFK_サービス事業所, False, "")
                For Each i週間 In i週間スケジュールList3

                    i週間.対象_7X_小規模多機能_事業開始時支援加算 = i介護保険.db事業開始支援加算
                    i週間.対象_77_複合型サービス_訪問看護体制強化加算 = i介護保険.db訪問看護体制強化加算
                    i週間.対象_77_複合型サービス_訪問看護体制減算 = i介護保険.db訪問看護体制減算
                    i週間.対象_77_複合型サービス_訪問体制強化加算 = i介護保険.db訪問体制強化加算
                    i週間.対象_77_複合型サービス_サテライト体制未整備減算 = i介護保険.dbMサテライト体制未整備減算
                Next
            End If
        End With

    End Sub

    ''' <summary>
    ''' The base fields are written first, then the five combined-service flags; s_do吹き出しClose… and
    ''' the loaders read these same schedule fields.
    ''' </summary>
    Public Overrides Sub s_Set介護保険情報To月間スケジュール等(ByVal io月間スケジュール As c月間DB_データ)
        MyBase.s_Set介護保険情報To月間スケジュール等(io月間スケジュール)


        With io月間スケジュール

            .対象_7X_小規模多機能_事業開始時支援加算 = db事業開始支援加算

            .対象_77_複合型サービス_訪問看護体制強化加算 = db訪問看護体制強化加算

            .対象_77_複合型サービス_訪問看護体制減算 = db訪問看護体制減算
            .対象_77_複合型サービス_訪問体制強化加算 = db訪問体制強化加算
            .対象_77_複合型サービス_サテライト体制未整備減算 = dbMサテライト体制未整備減算
        End With


    End Sub
    ''' <summary>
    ''' Weekly mirror of the monthly writer with the same five fields.
    ''' </summary>
    Public Overrides Sub s_Set介護保険情報To週間スケジュール等(ByVal io週間スケジュール As c週間DB_データ)
        MyBase.s_Set介護保険情報To週間スケジュール等(io週間スケジュール)

        With io週間スケジュール


            .対象_7X_小規模多機能_事業開始時支援加算 = db事業開始支援加算

            .対象_77_複合型サービス_訪問看護体制強化加算 = db訪問看護体制強化加算
            .対象_77_複合型サービス_訪問看護体制減算 = db訪問看護体制減算
            .対象_77_複合型サービス_訪問体制強化加算 = db訪問体制強化加算
            .対象_77_複合型サービス_サテライト体制未整備減算 = dbMサテライト体制未整備減算
        End With


    End Sub
    Public Overrides Sub s_Set医療系_介護保険情報To月単位情報(ByVal io月単位情報 As c請求_月単位情報)

        MyBase.s_Set医療系_介護保険情報To月単位情報(io月単位情報)

        ' Nothing beyond the base runs unless this object's service type is the combined service.
        If Me._pサービス種類 = en.サービス種類.複合型サービス Then
            Select Case fc.ToInt(dbサービス種別, False)
                ' Satellite-unequipped reduction kinds leave the medical reduction on the
                ' month-level record untouched.
                Case en.e複合型サービス種別.機能強化型_1_訪問看護サテライト未整備減算, en.e複合型サービス種別.機能強化型_2_訪問看護サテライト未整備減算,
                                en.e複合型サービス種別.加算型_1_訪問看護サテライト未整備減算

                Case Else

                    Dim i開始日 As Integer
                    Dim i終了日 As Integer

                    i開始日 = _p吹き出し表示前の日割_開始日付
                    i終了日 = _p吹き出し表示前の日割_終了日付

                    ' A zero own start date writes to range 0 to 0 whatever the pre-popup range
                    ' was.
                    If 0 = Me.dbM日割_開始日付 Then
                        i開始日 = 0
                        i終了日 = 0

                    Else
                        ' Otherwise the range saved before the popup wins; if it is zero the
                        ' object's own range is used, so pre-popup 0 and own 5 to 20 gives 5 to
                        ' 20.
                        If 0 = i開始日 Then
                            i開始日 = Me.dbM日割_開始日付
                            i終了日 = Me.dbM日割_終了日付
                        End If

                    End If


                    ' The indexed property stores the reduction per start and end pair, the same
                    ' key the monthly loader reads.
                    io月単位情報._p日割も考慮_医療訪問看護減算(i開始日, i終了日) = Me._p月単位_医療訪問看護減算

            End Select


            ' An office recorded on this object takes the emergency-visit target.
            If "" <> Me._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所 Then
                io月単位情報.対象_77_緊急時訪問 = Me._p13看護系_緊急時訪問看護加算_月単位情報_FK_事業所
            Else
                ' With none recorded, the month-level value is cleared only when it points at this
                ' object's office, leaving another office's entry in place.
                If Me.dbFK_サービス事業所 = io月単位情報.対象_77_緊急時訪問 Then
                    io月単位情報.対象_77_緊急時訪問 = ""
                End If
            End If


            ' The special-management target and its class are set together, and both are reset
            ' together when no office is recorded.
            If "" <> Me._p13看護系_特別管理加算_月単位情報_FK_事業所 Then
                io月単位情報.対象_77_特別管理加算区分 = Me._p13看護系_特別管理加算_区分
                io月単位情報.対象_77_特別管理 = Me._p13看護系_特別管理加算_月単位情報_FK_事業所
            Else
                io月単位情報.対象_77_特別管理加算区分 = cVal.To_1なし_or_2あり(False)
                io月単位情報.対象_77_特別管理 = "" 'サービス事業所が異なる場合は消去
            End If

            ' With an office recorded, the terminal-care target and death date are written
            ' together; without one, only the target is cleared.
            If "" <> Me._p13看護系_ターミナルケア加算_月単位情報_FK_事業所 Then
                io月単位情報.対象_77_ターミナル = Me._p13看護系_ターミナルケア加算_月単位情報_FK_事業所
                io月単位情報.ターミナルケア_摘要_死亡日 = Me._p13看護系_ターミナルケア加算_月単位情報_死亡日
            Else
                io月単位情報.対象_77_ターミナル = "" 'サービス事業所が異なる場合は消去
            End If


            '吹き出セットの場合、重複しないよう月単位側をクリアする
            If "" = Me._p13看護系_ターミナルケア加算_月単位情報_FK_事業所 AndAlso "" = Me._p13看護系_ターミナルケア加算_ボタンまたは吹き出しから算定した_FK_事業所 Then
                ' The death date survives only if either the month-level or the button/popup
                ' terminal-care office is recorded here.
                io月単位情報.ターミナルケア_摘要_死亡日 = Nothing
            End If



        End If

    End Sub


End Class
