' Converts and classifies two-character care service type codes across the preventive, home-care
' and A-prefixed comprehensive-program families. It also holds instance members of c請求_基本 that
' turn one schedule row into weekly or monthly database records, and that total option-row units.
' Most shared helpers first cut the input to its first two characters, so longer codes are judged
' by their prefix. The 予防→居宅 and 居宅→予防 numeric tables undo each other for every code they list,
' and the _For78 helpers map the 78 family separately. The record builders walk days 1 to 31 of
' 日付リスト, take new records from overridable factory methods, copy flags and times from this row,
' and give each record a fresh GUID 更新キー.
Imports FCLib
Imports FCLib.fc.d日付関係

Partial Public Class c請求_基本

    ''' <summary>
    ''' Returns True only for the listed preventive codes; A-prefixed and home-care codes such as
    ''' "11" fall to False.
    ''' </summary>
    Public Shared Function Is予防サービス_事業以外(ByVal iサービス種類 As String) As Boolean
        ' Only the first two characters are compared, so a longer code like "6111" is treated as
        ' "61".
        iサービス種類 = Mid(iサービス種類, 1, 2)
        Select Case iサービス種類
            Case "24", "25", "26", "2B", "34", "39", _
                 "61", "62", "63", "64", "65", "66", "67", "74", "75", _
                 "69"
                Return True
            Case Else
                Return False
        End Select

    End Function
    ''' <summary>
    ''' Looks at the first character only; Visual Basic names are case-insensitive, so this is the
    ''' Is総合事業サービス used in the master-code query below.
    ''' </summary>
    Public ReadOnly Property is総合事業サービス As Boolean
        Get
            Return Left(サービス種類, 1) = "A"
        End Get
    End Property
    ''' <summary>
    ''' Trimming to two characters does not change the result, since only the first character is
    ''' tested.
    ''' </summary>
    Public Shared Function Is総合事業サービス種類(ByVal iサービス種類 As String) As Boolean
        iサービス種類 = Mid(iサービス種類, 1, 2)

        If "A" = Mid(iサービス種類, 1, 1) Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' The order of checks matters: the A prefix is tested before Is予防サービス種類, so
    ''' comprehensive-program codes get 様式二の三 whatever the preventive test would say.
    ''' </summary>
    Public Shared Function get様式第二区分Fromサービス種類(ByVal iサービス種類 As String) As 請求Utility.様式第二_区分
        If "A" = Mid(iサービス種類, 1, 1) Then Return 請求Utility.様式第二_区分.様式二の三
        If Is予防サービス種類(iサービス種類) Then Return 請求Utility.様式第二_区分.様式二の二
        Return 請求Utility.様式第二_区分.様式二
    End Function
    ''' <summary>
    ''' 保険外サービスの場合、どの種類のコードを使用するか
    ''' </summary>
    Public Shared Function Get保険外指定サービス種類別事業所情報(ByVal i元事業所PK As String, ByVal i元サービス種類 As String, ByVal i保険外指定サービス種類 As String) As cCashJigyosyo.cサービス種類別_事業所情報
        ' Returns Nothing unless the original type parses to 99 and a specific other type was
        ' chosen; a chosen type of "99" also yields Nothing.
        If FCLib.fc.ToInt(i元サービス種類, False) <> 99 Then Return Nothing
        If i保険外指定サービス種類 = "99" Then Return Nothing
        ' The office must appear somewhere in the own-office list before the list is searched by
        ' service-type key; the first entry whose Key equals the chosen type supplies the result.
        Dim cs = mCashManager.Get自社情報.GetList_サービス提供分のみ自社事業所_保険外サービスを含む
        Dim ks = cデータ_登録_自社情報.Contains事業所AsAnyサービス種類(cs, i元事業所PK)
        If ks = False Then Return Nothing

        For Each c In cs
            If c.Key = i保険外指定サービス種類 Then Return c.Value
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Sends A1–A4 to "11" and A5–A8 to "15". Every other code goes through the plain
    ''' preventive-to-home conversion, which would hand A codes back unchanged.
    ''' </summary>
    Public Shared Function Get予防To居宅_サービス種類_総合事業To介護(ByVal iサービス種類 As String) As String
        Select Case iサービス種類
            Case "A1", "A2", "A3", "A4"
                Return "11"
            Case "A5", "A6", "A7", "A8"
                Return "15"
            Case Else
                Return Get予防To居宅_サービス種類(iサービス種類)
        End Select

    End Function
    ''' <summary>
    ''' Integer overload; Format pads to two digits, so 5 becomes "05" before the string version
    ''' runs.
    ''' </summary>
    Public Shared Function Get予防To居宅_サービス種類(ByVal iサービス種類 As Integer) As String
        Return Get予防To居宅_サービス種類(Format(iサービス種類, "00"))
    End Function
    ''' <summary>
    ''' Preventive codes become their home-care counterparts. For example, 65 minus 50 gives "15",
    ''' 25 minus 3 gives "22", and 75 minus 2 gives "73". Codes outside every range come back
    ''' unchanged.
    ''' </summary>
    Public Shared Function Get予防To居宅_サービス種類(ByVal iサービス種類 As String) As String
        iサービス種類 = Mid(iサービス種類, 1, 2)

        ' A-prefixed codes return as they are because no numeric mapping applies to them.
        If "A" = Mid(iサービス種類, 1, 1) Then Return iサービス種類

        If iサービス種類 = "2B" Then
            Return "2A"
        ElseIf iサービス種類 = "2A" Then
            Return "2A"
        End If

        Dim iNum = fc.ToInt(iサービス種類, False)
        Dim iDest = iNum
        ' The range checks run after the string cases, so "2A" and "2B" never reach fc.ToInt.
        If 61 <= iNum And iNum <= 67 Then
            iDest -= 50
        ElseIf 24 <= iNum And iNum <= 26 Then
            iDest -= 3
        ElseIf 34 = iNum Then
            iDest -= 3
        ElseIf 35 = iNum Then
            iDest = 33
        ElseIf 37 = iNum Then
            iDest = 32
        ElseIf 39 = iNum Then
            iDest = 38
        ElseIf 46 = iNum Then
            iDest = 43
        ElseIf 74 = iNum Or 75 = iNum Then
            iDest -= 2
        ElseIf iNum = 69 Then
            iDest = 68
        End If
        ' Format keeps the two-digit width, so a result of 5 is returned as "05", not "5".
        Return Format(iDest, "00")

    End Function
    Public Shared Function Get居宅To予防_サービス種類(ByVal iサービス種類 As Integer) As String
        Return Get居宅To予防_サービス種類(Format(iサービス種類, "00"))
    End Function
    ''' <summary>
    ''' Inverse of Get予防To居宅_サービス種類 for every code that method maps. For example, 13 gives 63, 22
    ''' gives 25, and 68 gives 69; both "2A" and "2B" give "2B".
    ''' </summary>
    Public Shared Function Get居宅To予防_サービス種類(ByVal iサービス種類 As String) As String
        iサービス種類 = Mid(iサービス種類, 1, 2)

        ' A-prefixed codes are passed through unchanged and are not converted.
        If "A" = Mid(iサービス種類, 1, 1) Then
            FCLib.fc._Assert(True, "総合事業呼び出し不可")
            Return iサービス種類
        End If

        If iサービス種類 = "2A" Then
            Return "2B"
        ElseIf iサービス種類 = "2B" Then
            Return "2B"
        End If
        Dim iNum = fc.ToInt(iサービス種類, False)
        Dim iDest = iNum
        ' 11–17 move up by 50, so "15" becomes "65", which the preventive-to-home method turns
        ' back into "15".
        If 11 <= iNum And iNum <= 17 Then
            iDest += 50
        ElseIf 21 <= iNum And iNum <= 23 Then
            iDest += 3
        ElseIf iNum = 31 Then
            iDest = 34
        ElseIf iNum = 33 Then
            iDest = 35
        ElseIf iNum = 32 Then
            iDest = 37
        ElseIf iNum = 38 Then
            iDest = 39
        ElseIf iNum = 43 Then
            iDest = 46
        ElseIf 72 = iNum Or 73 = iNum Then
            iDest += 2
        ElseIf iNum = 68 Then
            iDest = 69

        End If

        Return Format(iDest, "00")
    End Function
    ''' <summary>
    ''' Only the 11/61 and 15/65 families have a comprehensive-program target; any other code is
    ''' returned trimmed but otherwise unchanged.
    ''' </summary>
    Public Shared Function Get居宅Or予防To総合支援_サービス種類(ByVal iサービス種類 As String) As String
        iサービス種類 = Mid(iサービス種類, 1, 2)
        Select Case iサービス種類
            Case "11", "61", "A1"
                Return "A1"
            Case "15", "65", "A5"
                Return "A5"
            Case Else
                Return iサービス種類
        End Select
    End Function
    ''' <summary>
    ''' Gives the whole four-code A group for any member of a family. For example, "65" or "A7" both
    ''' yield A5–A8.
    ''' </summary>
    Public Shared Function Get居宅Or予防To総合支援_サービス種類すべて(ByVal iサービス種類 As String) As String()
        iサービス種類 = Mid(iサービス種類, 1, 2)
        ' Declared with bounds 0 To -1, so this is a zero-length array, returned for codes that
        ' have no comprehensive-program group.
        Dim i(0 To -1) As String
        Select Case iサービス種類
            Case "11", "61", "A1" : Return New String() {"A1", "A2", "A3", "A4"}
            Case "A2" : Return New String() {"A1", "A2", "A3", "A4"}
            Case "A3" : Return New String() {"A1", "A2", "A3", "A4"}
            Case "A4" : Return New String() {"A1", "A2", "A3", "A4"}
            Case "15", "65", "A5" : Return New String() {"A5", "A6", "A7", "A8"}
            Case "A6" : Return New String() {"A5", "A6", "A7", "A8"}
            Case "A7" : Return New String() {"A5", "A6", "A7", "A8"}
            Case "A8" : Return New String() {"A5", "A6", "A7", "A8"}
            Case Else
                Return i
        End Select
    End Function
    Public Shared Function Get総合支援To居宅_サービス種類(ByVal iサービス種類 As String) As String
        iサービス種類 = Mid(iサービス種類, 1, 2)
        Select Case iサービス種類
            Case "A1", "A2", "A3", "A4" : Return "11"
            Case "A5", "A6", "A7", "A8" : Return "15"
            Case Else
                Return iサービス種類
        End Select
    End Function

    ''' <summary>
    ''' In the 78 family, any A-prefixed code maps to "78" and 65 becomes 78. Other numeric codes
    ''' pass through, padded to two digits.
    ''' </summary>
    Public Shared Function Get予防To居宅_サービス種類_For78(ByVal iサービス種類 As String) As String
        iサービス種類 = Mid(iサービス種類, 1, 2)
        If "A" = Mid(iサービス種類, 1, 1) Then Return "78"
        Dim iNum = fc.ToInt(iサービス種類, False)
        Dim iDest = iNum
        If iNum = 65 Then iDest = 78
        Return Format(iDest, "00")
    End Function
    ''' <summary>
    ''' The reverse mapping turns 78 into 65, but A codes still map to "78", not to a preventive
    ''' code.
    ''' </summary>
    Public Shared Function Get居宅To予防_サービス種類_For78(ByVal iサービス種類 As String) As String
        iサービス種類 = Mid(iサービス種類, 1, 2)
        If "A" = Mid(iサービス種類, 1, 1) Then Return "78"
        Dim iNum = fc.ToInt(iサービス種類, False)
        Dim iDest = iNum
        If iNum = 78 Then iDest = 65
        Return Format(iDest, "00")
    End Function
    ''' <summary>
    ''' Only A5–A8 become "78"; A1–A4 are returned unchanged.
    ''' </summary>
    Public Shared Function Get総合支援To居宅_サービス種類_For78(ByVal iサービス種類 As String) As String
        iサービス種類 = Mid(iサービス種類, 1, 2)
        Select Case iサービス種類
            Case "A5", "A6", "A7", "A8" : Return "78"
            Case Else : Return iサービス種類
        End Select
    End Function
    ''' <summary>
    ''' "78" expands to just A5 and A6. Any other code gets a zero-length array.
    ''' </summary>
    Public Shared Function Get居宅Or予防To総合支援_サービス種類すべて_For78(ByVal iサービス種類 As String) As String()
        iサービス種類 = Mid(iサービス種類, 1, 2)
        Dim i(0 To -1) As String
        Select Case iサービス種類
            Case "78" : Return New String() {"A5", "A6"}
            Case Else
                Return i
        End Select
    End Function

    ''' <summary>
    ''' Overridable hook; the base version adds the 30日超 prefix only when the row is a
    ''' beyond-30-days schedule.
    ''' </summary>
    Public Overridable Function Convertサービス名称(meisyo As String) As String
        If Is30日超スケジュール Then meisyo = "30日超" & meisyo
        Return meisyo
    End Function

    ''' <summary>
    ''' Because the string starts with the separator, Split returns eight elements and the first is
    ''' empty; the numbered entries follow from index 1.
    ''' </summary>
    Public Shared Function Get退所後の状況() As String()
        Return Split("/1.非該当/3.医療機関入院/4.死亡/5.その他/6.介護老人福祉施設入所/7.介護老人保健施設入所/8.介護療養型医療施設入院", "/")
    End Function

    ''' <summary>
    ''' Produces one weekly record per weekday that has at least one service day in the month;
    ''' repeated dates on the same weekday collapse into one record.
    ''' </summary>
    Public Function スケジュールから週間DBデータリスト作成() As List(Of c週間DB_データ)
        Dim o As New List(Of c週間DB_データ)
        ' Slots 1 to 7 are the weekdays used by the second loop; slot 0 is allocated but never
        ' read there.
        Dim iIs曜日指定(0 To 7) As Boolean
        For day0 = 1 To 31
            If 日付リスト.サービス日(0, day0) <= 0 Then Continue For
            ' Each service day is rebuilt as a date in the month of サービス開始_日時, and its weekday
            ' index is marked.
            Dim d As Date = DateSerial(西暦Y_Int(サービス開始_日時), 西暦M_Int(サービス開始_日時), day0)
            iIs曜日指定(曜日_Index(d, True)) = True
        Next
        ' Index i also picks the weekday label, since Mid("日月火水木金土", i, 1) gives 日 for 1 and 土 for
        ' 7.
        For i = 1 To iIs曜日指定.Length - 1
            If iIs曜日指定(i) = False Then Continue For
            Dim iddb = スケジュールから週間DBデータ設定()
            With iddb
                .対象_XX_介護職員処遇改善加算 = Me.対象_XX_介護職員処遇改善加算
                .対象_XX_介護職員等特定処遇改善加算 = 対象_XX_介護職員等特定処遇改善加算
                .対象_XX_通所_送迎減算 = Me.対象_XX_通所_送迎減算
                .対象_XX_サービス提供体制強化加算 = Me.対象_XX_サービス提供体制強化
                .対象_XX_中山間地域事業所加算 = Me.対象_XX_中山間地域事業所
                .対象_XX_中山間地域利用者加算 = Me.対象_XX_中山間地域利用者
                Dim iTimeFromS As String = fc.d日付関係.時間HM(Me.サービス開始_日時, False)
                Dim iTimeTo As String = fc.d日付関係.時間HM(Me.サービス終了_日時, False)
                ' Weekly records keep only the clock time, fixed to the date 2099-01-01, so that
                ' records compare by time of day.
                .サービス開始日時 = FCLib.DateJp.CDate("2099-01-01 " & iTimeFromS)
                If .Is通院乗降 Then
                    .サービス終了日時 = .サービス開始日時
                Else
                    .サービス終了日時 = FCLib.DateJp.CDate("2099-01-01 " & iTimeTo)
                    ' The HM strings are compared as text. If the start is later, as with 22:00 to
                    ' 06:00, the end is moved to 2099-01-02 so the span stays positive.
                    If iTimeFromS > iTimeTo Then
                        Dim d翌日 = DateSerial(西暦Y_Int(FCLib.DateJp.CDate("2099-01-01")), 西暦M_Int(FCLib.DateJp.CDate("2099-01-01")), 2)
                        .サービス終了日時 = FCLib.DateJp.CDate(西暦YMD(d翌日) & " " & iTimeTo)
                    End If
                End If

                '曜日
                .対象_曜日 = Mid("日月火水木金土", i, 1) & "曜日"
                .対象_サービス種類 = Me.サービス種類
                .FK_サービス事業所 = Me.FK_事業所
                .対象_サービスコード = Me.サービスコード
                ' A name is filled in only when the factory left it empty. A lookup runs only for
                ' types 73 and 75, using the office's 市町村独自加算 setting; any other type is given an
                ' empty name.
                If "" = .対象_サービスコード名称 Then
                    Dim iName = ""
                    Dim iTanniSuCalc = 0
                    If 73 = fc.ToInt(.対象_サービス種類, False) OrElse 75 = fc.ToInt(.対象_サービス種類, False) Then
                        Dim iJS = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所)
                        Dim i小規模多機能_市町村独自加算 = iJS.詳細_小規模多機能_市町村独自加算
                        Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu_73(Nothing, Mid(.対象_サービス種類, 1, 2) & .対象_サービスコード, iName, iTanniSuCalc, i小規模多機能_市町村独自加算)
                    End If
                    .対象_サービスコード名称 = iName
                End If
                .FK_サテライト = FK_サテライト
                ' Each weekly record gets its own new GUID, so records built in one call never
                ' share an update key.
                .更新キー = Guid.NewGuid.ToString()
            End With
            o.Add(iddb)
        Next
        Return o
    End Function
    Public Overridable Function スケジュールから週間DBデータ設定() As c週間DB_データ
        Return New c週間DB_データ
    End Function
    ''' <summary>
    ''' A period schedule or a schedule that can be calculated on its own produces a single record
    ''' spanning its whole range. Any other schedule produces one record per service day.
    ''' </summary>
    Public Function スケジュールから月間DBデータリスト作成(ByVal iFK_利用者 As String, iFK_XXメイン As String) As List(Of c月間DB_データ)
        Dim ioMonDBs As New List(Of c月間DB_データ)
        ' The single-record branch copies only the two 処遇改善 flags; the per-day branch below also
        ' copies the transport, strengthening, mountain-area and young-onset flags.
        If Me.Is期間あり_スケジュール OrElse Me.Is単独算定可能スケジュール Then
            '20150401 「単独算定可能スケジュール」もシート作成対象
            Dim iMonDB0 = Me.スケジュールから月間DBデータ設定(0)
            With iMonDB0
                .対象_XX_介護職員処遇改善加算 = Me.対象_XX_介護職員処遇改善加算
                .対象_XX_介護職員等特定処遇改善加算 = Me.対象_XX_介護職員等特定処遇改善加算
                .FK_利用者 = iFK_利用者
                .FK_XXメイン = iFK_XXメイン
                .対象_サービス種類 = Me.サービス種類
                ' The start is cut to a date-only value and the end is pushed to 23:59:59 of the
                ' end date, so the record covers both days in full.
                .サービス開始日時 = fc.d日付関係.西暦YMD_Date(Me.サービス開始_日時)
                .サービス終了日時 = FCLib.DateJp.CDate(fc.d日付関係.西暦YMD(Me.サービス終了_日時) & " 23:59:59")
                .FK_サービス事業所 = Me.FK_事業所
                .対象_サービスコード = Me.サービスコード
                .対象_サービスコード名称 = Me.サービス名称
                If .Is福祉用具 Then
                    .対象_17_連番 = Me.福祉用具用_連番
                End If
                .更新キー = Guid.NewGuid.ToString()
            End With
            ioMonDBs.Add(iMonDB0)
        Else
            ' day0 is passed to the factory so that subclasses can build a record for that
            ' specific day.
            For day0 = 1 To 31
                If 日付リスト.サービス日(0, day0) <= 0 Then Continue For

                Dim iMonDB = Me.スケジュールから月間DBデータ設定(day0)
                iMonDB.対象_XX_介護職員処遇改善加算 = Me.対象_XX_介護職員処遇改善加算
                iMonDB.対象_XX_介護職員等特定処遇改善加算 = Me.対象_XX_介護職員等特定処遇改善加算
                iMonDB.対象_XX_通所_送迎減算 = Me.対象_XX_通所_送迎減算
                iMonDB.対象_XX_サービス提供体制強化加算 = Me.対象_XX_サービス提供体制強化
                iMonDB.対象_XX_中山間地域事業所加算 = Me.対象_XX_中山間地域事業所
                iMonDB.対象_XX_中山間地域利用者加算 = Me.対象_XX_中山間地域利用者
                iMonDB.対象_XX_若年性認知症利用者受入加算 = Me.対象_XX_若年性認知症利用者受入加算

                iMonDB.FK_利用者 = iFK_利用者
                iMonDB.FK_XXメイン = iFK_XXメイン

                iMonDB.対象_サービス種類 = Me.サービス種類
                Dim iStHM = fc.d日付関係.時間HM(Me.サービス開始_日時, False)
                Dim iEdHM = fc.d日付関係.時間HM(Me.サービス終了_日時, False)
                ' The date with day0 replacing the day is written as a Japanese-era string, joined
                ' with the HM time and parsed back with DateJp.CDate.
                iMonDB.サービス開始日時 = FCLib.DateJp.CDate(fc.d日付関係.和暦YMD(fc.d日付関係.西暦YMD_Date日指定(Me.サービス開始_日時, day0), False) & " " & iStHM)
                iMonDB.サービス終了日時 = FCLib.DateJp.CDate(fc.d日付関係.和暦YMD(fc.d日付関係.西暦YMD_Date日指定(Me.サービス終了_日時, day0), False) & " " & iEdHM)
                If iMonDB.Is通院乗降 Then
                    iMonDB.サービス終了日時 = iMonDB.サービス開始日時
                Else
                    If iStHM > iEdHM Then
                        ' DateSerial rolls over month ends, so a start on the 31st of January with
                        ' a start HM later than the end HM puts the end on February 1.
                        Dim d翌日 = DateSerial(西暦Y_Int(FCLib.DateJp.CDate(iMonDB.サービス開始日時)), 西暦M_Int(FCLib.DateJp.CDate(iMonDB.サービス開始日時)), 日付D_Int(iMonDB.サービス開始日時) + 1)
                        iMonDB.サービス終了日時 = FCLib.DateJp.CDate(西暦YMD(d翌日) & " " & iEdHM)
                    End If
                End If

                iMonDB.FK_サービス事業所 = Me.FK_事業所
                iMonDB.対象_サービスコード = Me.サービスコード

                iMonDB.対象_サービスコード名称 = Me.サービス名称

                iMonDB.更新キー = Guid.NewGuid.ToString

                ioMonDBs.Add(iMonDB)
            Next day0
        End If
        Return ioMonDBs
    End Function

    Public Overridable Function スケジュールから月間DBデータ設定(ByVal i日付 As Integer) As c月間DB_データ
        Return New c月間DB_データ
    End Function
    ''' <summary>
    ''' Totals nine unit slots, 0 to 8, over rows that share this row's two-character service type,
    ''' office and satellite. Only rows classed as options and not excluded below are counted; this
    ''' row counts too if it is in the list.
    ''' </summary>
    Public Function aggregate特地加算計算で除外するオプション行単位数(ByVal i提供票リスト As List(Of c請求_基本)) As Integer()
        Dim iunits(0 To 8) As Integer
        For Each cg In i提供票リスト
            If Mid(Me.サービス種類, 1, 2) <> Mid(cg.サービス種類, 1, 2) Then Continue For
            If Me.FK_事業所 <> cg.FK_事業所 Then Continue For
            If Me.FK_サテライト <> cg.FK_サテライト Then Continue For

            ' The ElseIf order decides the class. The specific add-on flags above the 特地/処遇改善 test
            ' count as options even if they are also total rows or non-option rows. 特地, 処遇改善 and
            ' 同一建物減算 rows are never counted.
            Dim iIsオプション = False
            If cg.Is地域密着型_7X_初期加算行 Then
                iIsオプション = True
            ElseIf cg.Is小規模多機能_73_看取り連携体制加算 Then
                iIsオプション = True
            ElseIf cg.Is居宅療養_看護職員 Then
                iIsオプション = True
            ElseIf cg.Is訪問看護特別指示減算 Then
                iIsオプション = True
            ElseIf cg.Is医療訪問看護減算日割 Then
                iIsオプション = True
            ElseIf cg.Is特地加算行か介護職員処遇改善加算行か介護職員等特定処遇改善加算行 Then
                iIsオプション = False
            ElseIf cg.Is同一建物減算1or2行 Then
                iIsオプション = False
            ElseIf cg.Isターミナルケア加算のみ算定 Then
                iIsオプション = True
            ElseIf cg.Is限度基準対象外_データ = True AndAlso cg.Is合計行 = False AndAlso cg.Isオプション行 = True Then
                iIsオプション = True
            ElseIf cg.Is合計行 Then
                iIsオプション = False
            ElseIf cg.Isオプション行 = False Then
                iIsオプション = False
            ElseIf cg.Is共生型行 Then
                iIsオプション = False
            Else
                iIsオプション = True
            End If
            ' Even rows classed as options are skipped for the 通所リハ rehabilitation-system add-on,
            ' the 理学療法士等体制強化 code and the 定期巡回 same-building reduction.
            If iIsオプション = False Then Continue For

            If cg.Is16通リハ_リハビリ提供体制加算 Then
                Continue For
            ElseIf 16 = fc.ToInt(cg.サービス種類, False) AndAlso cg.サービスコード = c月間スケジュール16_通所リハ.Code理学療法士等体制強化加算 Then
                Continue For
            ElseIf cg.Is定期巡回_76_同一建物減算 Then
                Continue For
            End If

            ' Each slot is added separately, so the result keeps the insurance part and each
            ' publicly funded part apart, following the loop variable's split.
            For i保険分と公費分 = 0 To 8
                iunits(i保険分と公費分) += cg.公費含むサービス単位数_金額(i保険分と公費分)
            Next i保険分と公費分
        Next
        Return iunits
    End Function
    ''' <summary>
    ''' A3 and A7 form one pair, with 定額 using A4/A8 and the A2A6 property using A2/A6; every test
    ''' uses the first two characters of this row's type.
    ''' </summary>
    Public ReadOnly Property is総合事業_独自定率 As Boolean
        Get
            Return "A3" = Mid(Me.サービス種類, 1, 2) OrElse "A7" = Mid(Me.サービス種類, 1, 2)
        End Get
    End Property
    Public ReadOnly Property is総合事業_独自定額 As Boolean
        Get
            Return "A4" = Mid(Me.サービス種類, 1, 2) OrElse "A8" = Mid(Me.サービス種類, 1, 2)
        End Get
    End Property
    Public ReadOnly Property is総合事業_独自A2A6 As Boolean
        Get
            Return "A2" = Mid(Me.サービス種類, 1, 2) OrElse "A6" = Mid(Me.サービス種類, 1, 2)
        End Get
    End Property

    ''' <summary>
    ''' Returns every master entry whose code equals this row's service code and whose start month
    ''' is on or before the target month. If there is more than one, all are returned, not only the
    ''' latest.
    ''' </summary>
    Private Function get該当サービスコードマスタ() As List(Of cデータ_登録情報_総合事業サービスコード)
        Dim d月初 = fc.d日付関係.月初(_対象_総合事業_適用開始年月)
        ' The month start is turned into a six-digit yyyyMM string. For example, April 2021
        ' becomes "202104", so the text comparison below orders months correctly.
        Dim iYYYYMM As String = d月初.Year.ToString & d月初.Month.ToString("00")


        Dim csc As IEnumerable(Of cデータ_登録情報_総合事業サービスコード) = Nothing
        ' Because the first condition tests this row and not the entry, the result is empty
        ' whenever this row is not a comprehensive-program service.
        csc = From c As cデータ_登録情報_総合事業サービスコード In cデータ_登録情報_総合事業サービスコード.事業サービスコードListキャッシュ
              Where (Me.Is総合事業サービス = True) _
            AndAlso (c.適用開始年月.CompareTo(iYYYYMM) <= 0) _
            AndAlso (Me.サービスコード = c.サービス項目コード)
        Return csc.ToList
    End Function

End Class
