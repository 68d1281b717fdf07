' Holds list and row helpers for monthly schedule rows. Shared functions filter a schedule list by
' service kind and office, rank a schedule within one day, pick a nurse-qualification value, and
' strip overlapping day-service rows; only the overlap routine changes the list it is given.
' Instance members classify a row from its service kind and code digits, build display names that
' switch to a medical name when medical data is attached, and answer the initial-addition
' interface. CompareTo sorts rows by service start time only.
Imports FirstCareV5
Imports FCLib
Imports FirstCareV5.c請求_基本

Partial Public Class c月間DB_データ
    Implements System.IComparable, I介護スケジュール_初回加算




    ''' <summary>
    ''' With a source schedule, the charge list is taken over from it; without one, the
    ''' incidental-service information is rebuilt for the target year-month.
    ''' </summary>
    Public Sub Set実績付帯サービス(iOrg月間スケジュール As c月間DB_データ, i対象年月 As Integer)
        If iOrg月間スケジュール IsNot Nothing Then
            課金情報_リスト = iOrg月間スケジュール.課金情報_リスト
        Else
            Set付帯サービス情報(i対象年月)
        End If
    End Sub

    Public Sub DebugLoadData(iFK_Riyosya As String, iYYYYMM As String, iSyurui As Integer)
        Dim oRs As FCLib.cAdo = fc.AdoObj_Seq
        ' Matches plan keys that start with user, underscore, year-month, underscore, and service
        ' kinds that start with the given number, so 13 also matches 130. Single quotes are
        ' doubled so the values cannot end the SQL string literal.
        Dim sWhere As String = String.Format("[FK_プラン_メイン] Like '{0}_{1}_%' And [対象_サービス種類] Like '{2}%'", Replace(iFK_Riyosya, "'", "''"), Replace(iYYYYMM, "'", "''"), iSyurui)
        oRs.GetRs_SelectAll("T_予定管理_居宅月間", sWhere, "")
        Do Until oRs.EOF
            ' Each row is loaded into this instance as plan data, replacing the previous row, and
            ' every public field is then printed as a VB assignment line.
            LoadData_Ado(oRs, en.プランまたは実績.プラン)
            Dim sフィールド名 As String
            For Each oField As System.Reflection.FieldInfo In mPublicFieldList
                With oField
                    sフィールド名 = cデータ_基本.Convertフィールド名(en.フィールド名_変換モード.変数名からフィールド名, .Name)
                    If .FieldType.Name = "Int32" Then
                        ' Integer fields holding the null marker recognised by mAdo.isNullInt are
                        ' skipped, so only set integers are printed.
                        If Not mAdo.isNullInt(CInt(.GetValue(Me))) Then Debug.WriteLine(String.Format(" .{0} = {1}", sフィールド名, .GetValue(Me)))
                    ElseIf .FieldType.Name = "DateTime" Then
                        Debug.WriteLine(String.Format(" .{0} = cdate(""{1}"")", sフィールド名, .GetValue(Me)))
                    Else
                        Debug.WriteLine(String.Format(" .{0} = ""{1}""", sフィールド名, .GetValue(Me)))
                    End If
                End With
            Next
            oRs.MoveNext()
        Loop
    End Sub

    ''' <summary>
    ''' ソート用(時刻の比較)
    ''' </summary>
    Public Overloads Function CompareTo(ByVal o As Object) As Integer Implements System.IComparable.CompareTo
        ' Any non-matching argument throws, including Nothing, because TypeOf Nothing is False.
        If Not (TypeOf o Is c月間DB_データ) Then
            Throw New ArgumentException("o must be of type 'MyType'")
        End If
        Dim obj As c月間DB_データ = CType(o, c月間DB_データ)
        ' Only the start date-time is compared, so rows with equal starts compare as 0 whatever
        ' else differs. Any sign from Date.CompareTo is reduced to -1, 0 or 1.
        Select Case Me.サービス開始日時.CompareTo(obj.サービス開始日時)
            Case 0
                Return 0
            Case Is < 0
                Return -1
            Case Is > 0
                Return 1
            Case Else
                Return 0
        End Select
    End Function
    Public Shared Function f_Get76_訪問介護看護_准看護師情報(iデフォルト_資格者区分 As String, iFK_事業所 As String, i月間DBリスト As List(Of c月間DB_データ)) As String
        ' An empty default is replaced before the scan, so an empty string is never returned.
        If "" = iデフォルト_資格者区分 Then iデフォルト_資格者区分 = "00.正看護師"
        For Each o月間DB In i月間DBリスト
            If 76 <> o月間DB.Intサービス種類 Then Continue For
            If iFK_事業所 <> o月間DB.FK_サービス事業所 Then Continue For
            If o月間DB.Is地域密着型_7X_初期加算行 OrElse o月間DB.Is地域密着型_7X_減算独立行 Then Continue For
            ' Returns the raw string of the first kind-76 row at this office whose qualification
            ' value fc.ToInt turns into 1. Seventh-series initial-addition and reduction-only rows
            ' are skipped. With no such row, the default comes back.
            If 1 = fc.ToInt(o月間DB.対象_76_訪問介護看護_資格者区分) Then
                iデフォルト_資格者区分 = o月間DB.対象_76_訪問介護看護_資格者区分
                Exit For
            End If
        Next

        Return iデフォルト_資格者区分
    End Function

    ''' <summary>
    ''' Removes same-period overlaps among day-service rows that cannot be charged alone. The list
    ''' is changed in place.
    ''' </summary>
    Private Shared Sub s_delete月間DBデータ_リストの通所系同日重複スケジュール(ioリスト As List(Of c月間DB_データ))
        Dim oOld重複リスト As New List(Of c月間DB_データ)
        Dim oFor As cFor(Of c月間DB_データ)

        Do
            oOld重複リスト.Clear()

            ' Each pass starts from the last row and stops at the first base row that has
            ' overlaps. It collects every other qualifying row whose period overlaps the base (the
            ' True argument is passed to the overlap test), and the base itself is kept. Example:
            ' rows A, B and C all overlap; C is the base, so A and B are removed and C stays.
            oFor = New cFor(Of c月間DB_データ)(ioリスト, cFor(Of c月間DB_データ).en処理順.最後から)

            For Each o基点 In oFor
                If Not o基点.Is通所系スケジュール Then Continue For
                If o基点.Is単独算定可能スケジュール Then Continue For

                For Each o比較対象 In ioリスト
                    If Not o比較対象.Is通所系スケジュール Then Continue For
                    If o比較対象.Is単独算定可能スケジュール Then Continue For

                    If o基点.Equals(o比較対象) Then Continue For
                    If fc.d日付関係.Isお互いの期間が重なっている(o基点.サービス開始日時, o基点.サービス終了日時, o比較対象.サービス開始日時, o比較対象.サービス終了日時, True) Then oOld重複リスト.Add(o比較対象)
                Next
                If 0 < oOld重複リスト.Count Then Exit For
            Next

            If 0 < oOld重複リスト.Count Then
                For i = 0 To oOld重複リスト.Count - 1
                    ioリスト.Remove(oOld重複リスト(i))
                Next
            End If
        Loop Until 0 >= oOld重複リスト.Count

    End Sub
    Public Shared Function Get指定日のスケジュールのn回目m回(i月間スケジュール_リスト As List(Of c月間DB_データ), iサービス種類 As Integer, iFK_事業所 As String, i算定日時 As Date, iサービスコード As String) As c指定日のスケジュールのn回目m回
        ' The kind is formatted to two digits, so 5 becomes "05" and matches the two-character
        ' comparison in the string overload.
        Return Get指定日のスケジュールのn回目m回(i月間スケジュール_リスト, iサービス種類.ToString("00"), iFK_事業所, i算定日時, iサービスコード)
    End Function

    Public Shared Function Get指定日のスケジュールのn回目m回(i月間スケジュール_リスト As List(Of c月間DB_データ), iサービス種類 As String, iFK_事業所 As String, i算定日時 As Date, iサービスコード As String) As c指定日のスケジュールのn回目m回
        ' Only the first two characters count, so "1311" is treated as "13".
        iサービス種類 = Mid(iサービス種類, 1, 2)

        Dim oRtn As New c指定日のスケジュールのn回目m回
        Dim oアンマッチ以降の指定日のスケジュール_リスト As New List(Of c月間DB_データ)
        For Each o月間 In i月間スケジュール_リスト
            If iサービス種類 <> Mid(o月間.対象_サービス種類, 1, 2) OrElse iFK_事業所 <> o月間.FK_サービス事業所 Then Continue For

            Dim b存在する As Boolean = False

            ' A row is on the day if it starts that day, or if it is a period schedule whose
            ' start-to-end dates cover the day.
            If fc.d日付関係.西暦YMD(o月間.サービス開始日時) = fc.d日付関係.西暦YMD(i算定日時) Then b存在する = True
            If o月間.Is期間あり_スケジュール Then
                If fc.d日付関係.西暦YMD(o月間.サービス開始日時) <= fc.d日付関係.西暦YMD(i算定日時) AndAlso
                    fc.d日付関係.西暦YMD(i算定日時) <= fc.d日付関係.西暦YMD(o月間.サービス終了日時) Then
                    b存在する = True
                End If
            End If

            If b存在する Then
                Dim bアンマッチ時刻を発見 As Boolean = True
                ' Insertion sort by start time. The row goes before the first entry that starts
                ' later, otherwise at the end, so equal starts keep input order. Example: existing
                ' 09:00 and 14:00, new 10:00 is inserted at index 1.
                Dim oFor = New cFor(Of c月間DB_データ)(oアンマッチ以降の指定日のスケジュール_リスト, cFor(Of c月間DB_データ).en処理順.先頭から)
                For Each oスケジュール In oFor
                    If o月間.サービス開始日時 < oスケジュール.サービス開始日時 Then
                        oアンマッチ以降の指定日のスケジュール_リスト.Insert(oFor._pInt処理中Index, o月間)
                        bアンマッチ時刻を発見 = False
                        Exit For
                    Else
                        Continue For
                    End If
                Next

                If bアンマッチ時刻を発見 Then
                    oアンマッチ以降の指定日のスケジュール_リスト.Add(o月間)
                End If
            End If
        Next

        Dim oFor2 = New cFor(Of c月間DB_データ)(oアンマッチ以降の指定日のスケジュール_リスト, cFor(Of c月間DB_データ).en処理順.先頭から)
        For Each o月間_指定日 In oFor2
            Dim b指定日と一致 As Boolean = False

            ' Both times are compared as formatted month, day, hour and minute strings; period
            ' schedules covering the day also match.
            If fc.d日付関係.和暦MM月DD日空白HH_colon_MM(i算定日時) = fc.d日付関係.和暦MM月DD日空白HH_colon_MM(o月間_指定日.サービス開始日時) Then b指定日と一致 = True
            If o月間_指定日.Is期間あり_スケジュール Then
                If fc.d日付関係.西暦YMD(o月間_指定日.サービス開始日時) <= fc.d日付関係.西暦YMD(i算定日時) AndAlso
                    fc.d日付関係.西暦YMD(i算定日時) <= fc.d日付関係.西暦YMD(o月間_指定日.サービス終了日時) Then
                    b指定日と一致 = True
                End If
            End If
            If b指定日と一致 Then
                ' The position is 1-based, so the third row in the sorted day list gives n回目 = 3.
                ' With no match, oRtn keeps its initial values.
                oRtn.n回目 = oFor2._pInt処理中Index + 1
                oRtn.m回 = 1

                ' For day-service pickup-reduction codes, m回 becomes 0 when there is no pickup or
                ' it is unknown, and 2 when there is a pickup. Otherwise it stays 1.
                If c請求_基本.Is通所系_送迎減算(o月間_指定日.Intサービス種類, iサービスコード) Then
                    If o月間_指定日.val通所_送迎減算 = en.送迎減算.なし OrElse o月間_指定日.val通所_送迎減算 = en.送迎減算.不明 Then
                        oRtn.m回 = 0
                    ElseIf o月間_指定日.val通所_送迎減算 = en.送迎減算.送迎 Then
                        oRtn.m回 = 2
                    End If
                End If

                Exit For
            End If
        Next

        Return oRtn
    End Function

    Public ReadOnly Property Is通所系_送迎減算 As Boolean
        Get
            Return c請求_基本.Is通所系_送迎減算(Intサービス種類, 対象_サービスコード)
        End Get

    End Property
    Public ReadOnly Property Is通所系スケジュール() As Boolean
        Get
            ' Non-insurance rows use their service setting's flag for date-based day-service
            ' display instead of the service kind.
            If Is保険外_スケジュール Then
                Dim p保険外 = get保険外サービス(対象_99_保険外コード)
                Return p保険外.通所日付別で表示対象とする
            End If
            Return Is通所系OrNot(対象_サービス種類)
        End Get
    End Property
    Public Property _記録ステータス As String
    Public Function I初回加算用_get初回加算_値_byサービス番号(serviceNo As String) As String Implements I介護スケジュール_初回加算.I初回加算用_get初回加算_値_byサービス番号
        ' Only the first two characters of the service number are used, so "1311…" selects
        ' visiting nursing. Numbers outside the listed prefixes throw.
        Dim oMid2 = Mid(serviceNo, 1, 2)
        If oMid2 = "11" OrElse oMid2 = "61" OrElse oMid2 = "A1" OrElse oMid2 = "A2" Then
            Return I初回加算用_訪問介護_初回加算
        End If

        If oMid2 = "13" OrElse oMid2 = "63" Then
            Return I初回加算用_訪問看護_初回加算
        End If

        Throw New ArgumentException("訪問介護,訪問看護以外のサービス番号が渡されています。")
    End Function

    Public ReadOnly Property I初回加算用_訪問介護_初回加算 As String Implements I介護スケジュール_初回加算.I初回加算用_訪問介護_初回加算
        Get
            Return Me.対象_11_初回加算
        End Get
    End Property
    Public ReadOnly Property I初回加算用_訪問看護_初回加算 As String Implements I介護スケジュール_初回加算.I初回加算用_訪問看護_初回加算
        Get
            Return Me.対象_13_初回加算
        End Get
    End Property

    Public ReadOnly Property I初回加算用_FK_サービス事業所 As String Implements I介護スケジュール_初回加算.I初回加算用_FK_サービス事業所
        Get
            Return FK_サービス事業所
        End Get
    End Property


    Public ReadOnly Property I初回加算用_対象_サービス種類 As String Implements I介護スケジュール_初回加算.I初回加算用_対象_サービス種類
        Get
            Return 対象_サービス種類
        End Get
    End Property

    Public Function getデイスケジュール表示_サービス名称() As String
        Dim oサービス名称 As String = ""
        ' Rows with medical data attached always show the medical name. Kind 76 uses a fixed name,
        ' and other kinds use the short kind name. The result is wrapped in 【】.
        If _医療_月間DB_データ Is Nothing Then
            If 76 = fc.ToInt(対象_サービス種類) Then
                oサービス名称 = "定期巡回・随時"
            Else
                oサービス名称 = c請求_基本.Getサービス種類名称(対象_サービス種類, en.Getサービス種類名称_オプション.短縮名, False)
            End If
        Else
            oサービス名称 = getデイスケジュール_医療スケジュール名称()
        End If

        Return "【" & oサービス名称 & "】"
    End Function
    Public Function getデイスケジュール印刷時_サービスコード名称(jikanMojiSu As Integer) As String
        Dim oサービス名称 As String = ""
        If _医療_月間DB_データ Is Nothing Then
            oサービス名称 = サービスコード名称
        Else
            oサービス名称 = getデイスケジュール_医療スケジュール名称()
        End If

        ' The name is cut to the given number of half-width character widths for printing.
        Return fc.s文字関係.Mid_半角文字数指定(oサービス名称, jikanMojiSu)
    End Function
    Private Function getデイスケジュール_医療スケジュール名称() As String
        ' "・精神" is appended only when the medical data has the psychiatric basic care fee flag
        ' set.
        Return "訪看・医療" & IIf(_医療_月間DB_データ.is精神基本療養費, "・精神", "")
    End Function

    Public Shared Function f_do指定サービス種類と事業所による月間スケジュール_リスト作成(i月間スケジュール_リスト As List(Of c月間DB_データ), iサービス種類 As Integer, iFK_事業所 As String, Optional is初期加算や減算データは無視する As Boolean = False, Optional iFK_利用者 As String = "", Optional i日割_開始日付 As Integer = Integer.MinValue, Optional i日割_終了日付 As Integer = Integer.MinValue) As List(Of c月間DB_データ)
        Dim oRtn As New List(Of c月間DB_データ)
        ' A kind of zero or less, an empty office or a Nothing list returns a new empty list, not
        ' Nothing.
        If iサービス種類 <= 0 OrElse "" = (iFK_事業所) OrElse i月間スケジュール_リスト Is Nothing Then Return oRtn
        For Each o月間 As c月間DB_データ In i月間スケジュール_リスト
            If iサービス種類 <> o月間.Intサービス種類 Then Continue For
            If iFK_事業所 <> o月間.FK_サービス事業所 Then Continue For
            If o月間.Is医療訪問看護スケジュール Then Continue For

            ' The proration filter applies only when mAdo.Null2Int of the start day is nonzero.
            ' Both the start and end days must then equal the row's values.
            If 0 <> mAdo.Null2Int(i日割_開始日付) Then
                If i日割_開始日付 <> o月間.対象_XX_日割開始日 OrElse i日割_終了日付 <> o月間.対象_XX_日割終了日 Then Continue For
            End If


            ' An empty user key accepts every user.
            If "" = iFK_利用者 OrElse iFK_利用者 = o月間.FK_利用者 Then
                ' When asked, kinds 73, 75 and 77 drop 種別 4, 5 and 9; kind 76 drops 4 to 7; kind
                ' 13 drops 種別 2.
                If is初期加算や減算データは無視する Then
                    If o月間.Intサービス種類 = 73 OrElse o月間.Intサービス種類 = 75 OrElse o月間.Intサービス種類 = 77 Then

                        If 4 = fc.ToInt(o月間.対象_7X_小規模多機能_サービス種別) OrElse
                           5 = fc.ToInt(o月間.対象_7X_小規模多機能_サービス種別) OrElse
                           9 = fc.ToInt(o月間.対象_7X_小規模多機能_サービス種別) Then Continue For
                    End If

                    If o月間.Intサービス種類 = 76 Then
                        If 4 = fc.ToInt(o月間.対象_7X_小規模多機能_サービス種別) OrElse
                           5 = fc.ToInt(o月間.対象_7X_小規模多機能_サービス種別) Then Continue For
                        If 6 = fc.ToInt(o月間.対象_7X_小規模多機能_サービス種別) OrElse
                           7 = fc.ToInt(o月間.対象_7X_小規模多機能_サービス種別) Then Continue For
                    End If
                    If o月間.Intサービス種類 = 13 Then
                        If 2 = fc.ToInt(o月間.対象_13_サービス種別) Then Continue For
                    End If
                End If

                oRtn.Add(o月間)
            End If
        Next
        Return oRtn
    End Function
    Public Function is医療スケジュールかつ情報提供Orターミナル() As Boolean
        If _医療_月間DB_データ IsNot Nothing Then
            ' Without medical data the answer is always False.
            Return _医療_月間DB_データ.is単独算定可能スケジュール
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Returns 1 or 2 from the code digits, and 0 for anything else. Example: A5 with code "112…"
    ''' has third character "2" and gives 2; A6 with code "803…" has third character "3" and gives
    ''' 2.
    ''' </summary>
    Public Function get通所型サービス_区分() As Integer
        If "A5" = Mid(Me.対象_サービス種類, 1, 2) Then
            If "11" = Mid(対象_サービスコード, 1, 2) Then
                If "1" = Mid(対象_サービスコード, 3, 1) Then
                    Return 1
                ElseIf "2" = Mid(対象_サービスコード, 3, 1) Then
                    Return 2
                End If
            ElseIf "80" = Mid(対象_サービスコード, 1, 2) OrElse "90" = Mid(対象_サービスコード, 1, 2) Then
                If "0" = Mid(対象_サービスコード, 3, 1) Then
                    Return 1
                ElseIf "1" = Mid(対象_サービスコード, 3, 1) Then
                    Return 2
                End If
            End If
        ElseIf "A6" = Mid(Me.対象_サービス種類, 1, 2) Then
            If "11" = Mid(対象_サービスコード, 1, 2) OrElse "12" = Mid(対象_サービスコード, 1, 2) OrElse
                "13" = Mid(対象_サービスコード, 1, 2) OrElse "14" = Mid(対象_サービスコード, 1, 2) OrElse
                "15" = Mid(対象_サービスコード, 1, 2) Then
                If "1" = Mid(対象_サービスコード, 3, 1) Then
                    Return 1
                ElseIf "2" = Mid(対象_サービスコード, 3, 1) Then
                    Return 2
                End If
            ElseIf "80" = Mid(対象_サービスコード, 1, 2) OrElse "90" = Mid(対象_サービスコード, 1, 2) Then
                If "0" = Mid(対象_サービスコード, 3, 1) OrElse "2" = Mid(対象_サービスコード, 3, 1) Then
                    Return 1
                ElseIf "1" = Mid(対象_サービスコード, 3, 1) OrElse "3" = Mid(対象_サービスコード, 3, 1) Then
                    Return 2
                End If
            End If
        End If

        Return 0
    End Function

    Public Function Is訪問型サービスA1A2_月単位() As Boolean
        If サービス種類 = "A1" Then
            ' Month-unit means the cost class contains Ⅰ, Ⅱ or Ⅲ.
            Return 対象_A1_訪問型サービスみなし_介護費区分.Contains("Ⅰ") OrElse 対象_A1_訪問型サービスみなし_介護費区分.Contains("Ⅱ") OrElse 対象_A1_訪問型サービスみなし_介護費区分.Contains("Ⅲ")
        ElseIf サービス種類 = "A2" Then
            Return 対象_A2_訪問型サービス独自_介護費区分.Contains("Ⅰ") OrElse 対象_A2_訪問型サービス独自_介護費区分.Contains("Ⅱ") OrElse 対象_A2_訪問型サービス独自_介護費区分.Contains("Ⅲ")
        Else
            Return False
        End If
    End Function

    Public Function Is総合事業独自定率定額_月単位() As Boolean
        If サービス種類 <> "A3" AndAlso サービス種類 <> "A4" AndAlso サービス種類 <> "A7" AndAlso サービス種類 <> "A8" Then Return False
        ' The code definition is looked up by insurer number, start month, kind and code. If none
        ' is found, the answer is False.
        Dim oサービスコード As cデータ_登録情報_総合事業サービスコード = Ver4対応_サービスコード.get総合事業サービス_独自サービスコード(
            対象_総合事業_保険者番号, 対象_総合事業_適用開始年月, サービス種類, 対象_サービスコード)
        If oサービスコード Is Nothing Then Return False

        ' A calculation unit of 3 means month-based; the weekly check below uses 5 instead.
        If fc.ToInt(oサービスコード.算定単位) = 3 Then Return True
        Return False
    End Function
    Public Function Is総合事業独自定率定額_週単位() As Boolean
        If サービス種類 <> "A3" AndAlso サービス種類 <> "A4" AndAlso サービス種類 <> "A7" AndAlso サービス種類 <> "A8" Then Return False
        Dim oサービスコード As cデータ_登録情報_総合事業サービスコード = Ver4対応_サービスコード.get総合事業サービス_独自サービスコード(
            対象_総合事業_保険者番号, 対象_総合事業_適用開始年月, サービス種類, 対象_サービスコード)
        If oサービスコード Is Nothing Then Return False

        If fc.ToInt(oサービスコード.算定単位) = 5 Then Return True
        Return False
    End Function
    Public Function Is訪問型サービスA1A2_回数() As Boolean
        If サービス種類 <> "A1" AndAlso サービス種類 <> "A2" Then Return False
        If サービス種類 = "A1" Then
            If 対象_A1_訪問型サービスみなし_介護費区分 Is Nothing Then Return False
            ' Count-based means the class contains Ⅳ, Ⅴ, Ⅵ or 短時間. A Nothing class gives False.
            Return 対象_A1_訪問型サービスみなし_介護費区分.Contains("Ⅳ") OrElse 対象_A1_訪問型サービスみなし_介護費区分.Contains("Ⅴ") OrElse 対象_A1_訪問型サービスみなし_介護費区分.Contains("Ⅵ") OrElse 対象_A1_訪問型サービスみなし_介護費区分.Contains("短時間")
        ElseIf サービス種類 = "A2" Then
            If 対象_A2_訪問型サービス独自_介護費区分 Is Nothing Then Return False
            Return 対象_A2_訪問型サービス独自_介護費区分.Contains("Ⅳ") OrElse 対象_A2_訪問型サービス独自_介護費区分.Contains("Ⅴ") OrElse 対象_A2_訪問型サービス独自_介護費区分.Contains("Ⅵ") OrElse 対象_A2_訪問型サービス独自_介護費区分.Contains("短時間")
        Else
            Return False
        End If

    End Function
    Public Function Is通所型サービスA5A6_月単位() As Boolean
        If サービス種類 <> "A5" AndAlso サービス種類 <> "A6" Then Return False

        '通所型サービスは日単位の他に回数の場合もある
        Return Not Is通所型サービス_回数()
    End Function
    Public Function Is通所型サービス_回数() As Boolean
        If "A5" = Mid(Me.対象_サービス種類, 1, 2) Then
            If "11" = Mid(対象_サービスコード, 1, 2) OrElse "80" = Mid(対象_サービスコード, 1, 2) OrElse "90" = Mid(対象_サービスコード, 1, 2) Then
                ' For A5 the fourth code character "3" marks count-based, so "1123" returns True.
                ' For A6, "3", "6" and "9" do.
                If "3" = Mid(対象_サービスコード, 4, 1) Then Return True
            End If
        ElseIf "A6" = Mid(Me.対象_サービス種類, 1, 2) Then
            If "11" = Mid(対象_サービスコード, 1, 2) OrElse "12" = Mid(対象_サービスコード, 1, 2) OrElse
                "13" = Mid(対象_サービスコード, 1, 2) OrElse "14" = Mid(対象_サービスコード, 1, 2) OrElse
                "15" = Mid(対象_サービスコード, 1, 2) OrElse "80" = Mid(対象_サービスコード, 1, 2) OrElse "90" = Mid(対象_サービスコード, 1, 2) Then
                If "3" = Mid(対象_サービスコード, 4, 1) OrElse "6" = Mid(対象_サービスコード, 4, 1) OrElse "9" = Mid(対象_サービスコード, 4, 1) Then Return True
            End If
        End If
        Return False
    End Function

End Class
