' Builds a care-insurance service name from a case's attributes for service types 66, 71 and 72,
' then finds that name in the master rows that Get介護保険マスタ returns for the type and hands back the
' row's four-character code. In each Get_xx_ServiceCode the name is assembled piece by piece in a
' fixed order and compared exactly against each row from character 12 onward, so the suffix order
' must match the master names. Results and errors come back through ByRef outputs. The
' InitServiceCodeTable_xx routines copy codes into fields reached through the c月間スケジュール classes by
' row position, and s_Get_72_74_プロパティ parses a built name back into care level, reduction and hour
' band.
Imports FCLib

Partial Module Ver4対応_サービスコード

    Public Sub Get_66_ServiceCode(iYokaigodo As String, iGenzanKubun As String, iHiwariNissu As Integer,
                                  iStartTime As DateTime, iEndTime As DateTime, ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String,
                                  jjV2_詳細_介護予防通所リハ_施設区分_病院または老健 As String, i継続減算 As String
                                  )
        ' All outputs are cleared first, so every early Exit Sub leaves an empty code and name and
        ' only oMsg tells the caller why.
        oMeisyo = ""
        oCode = ""
        oMsg = ""

        '------
        Dim sService As String = "予防通所リハビリ"
        ' Only facility classes 1, 2 and 3 are accepted; any other value, including one that does
        ' not convert, ends the call with a message quoting the raw input.
        If 1 = fc.ToInt(jjV2_詳細_介護予防通所リハ_施設区分_病院または老健, False) Then
            sService = sService & "１"
        ElseIf 2 = fc.ToInt(jjV2_詳細_介護予防通所リハ_施設区分_病院または老健, False) Then
            sService = sService & "２"
        ElseIf 3 = fc.ToInt(jjV2_詳細_介護予防通所リハ_施設区分_病院または老健, False) Then
            sService = sService & "３"
        Else
            oMsg = "施設区分が不正 - " & jjV2_詳細_介護予防通所リハ_施設区分_病院または老健
            Exit Sub
        End If

        Select Case iYokaigodo
            Case "要支援１"
                sService = sService & "１"
            Case "要支援２"
                sService = sService & "２"
            Case Else
                oMsg = "要介護度が未設定"
                Exit Sub
        End Select
        ' 超 is tested before 欠, so a reduction string containing both yields only ・定超; Get_72
        ' tests them in the opposite order.
        If InStr(iGenzanKubun, "超") > 0 Then
            sService = sService & "・定超"
        ElseIf InStr(iGenzanKubun, "欠") > 0 Then
            sService = sService & "・人欠"
        End If

        ' The empty branch is deliberate: ・継続 is appended only when cVal.Isあり reports the flag as
        ' set, e.g. class 2, 要支援１ and excess plus this flag gives 予防通所リハビリ２１・定超・継続.
        If Not cVal.Isあり(i継続減算) Then '2020/3/12（継続減算）の適用
        Else
            sService = sService & "・継続"
        End If

        If False = mAdo.isNullInt(iHiwariNissu) Then
            sService = sService & "・日割"
        End If

        ' The times only need to differ here; iEndTime has no other use in this method, and
        ' iStartTime is also passed to Get介護保険マスタ as its date argument.
        If iStartTime = iEndTime Then
            oMsg = "開始時間と終了時間が矛盾しています"
            Exit Sub
        End If


        Dim s As String
        ' Each master row holds the code in its first four characters and the name from character
        ' 12; the first exact match wins, and no match leaves only the failure message.
        For Each s In Get介護保険マスタ(iStartTime, "66")
            If sService = Mid$(s, 12) Then
                oCode = Mid$(s, 1, 4)
                oMeisyo = sService
                Exit Sub
            End If
        Next
        oMsg = "サービスコード取得不可"
    End Sub

    ''' <summary>
    ''' Assigns codes purely by position: starting at the first row whose text contains 加算, the next
    ''' 33 rows are taken in order, so inserting or reordering master rows shifts every later field.
    ''' </summary>
    Public Sub InitServiceCodeTable_66()
        Dim sコード() As String = Get介護保険マスタ(#12/31/2099#, "66")
        Dim i As Integer = 0


        ' When no row matches, i ends equal to the array length, so the assignments below rely on
        ' the master containing at least one 加算 row.
        For i = 0 To sコード.Length - 1
            If 0 < InStr(sコード(i), "加算") Then
                Exit For
            End If
        Next

        c月間スケジュール66_予防通所リハ.Code中山間地域利用者加算 = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール66_予防通所リハ.Codeリハビリマネジメント加算 = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール66_予防通所リハ.Code生活行為向上リハ実施加算Ⅰ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール66_予防通所リハ.Code生活行為向上リハ実施加算Ⅱ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール66_予防通所リハ.Code若年性認知症利用者受入加算 = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール66_予防通所リハ.Code同一建物減算１１ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール66_予防通所リハ.Code同一建物減算１２ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール66_予防通所リハ.Code同一建物減算２１ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール66_予防通所リハ.Code同一建物減算２２ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール66_予防通所リハ.Code同一建物減算３１ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール66_予防通所リハ.Code同一建物減算３２ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール66_予防通所リハ.Code運動器機能向上加算 = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール66_予防通所リハ.Code栄養改善加算 = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール66_予防通所リハ.Code栄養スクリーニング加算 = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール66_予防通所リハ.Code口腔機能向上加算 = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール66_予防通所リハ.Code複数サービス実施加算Ⅰ１ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール66_予防通所リハ.Code複数サービス実施加算Ⅰ２ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール66_予防通所リハ.Code複数サービス実施加算Ⅰ３ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール66_予防通所リハ.Code複数サービス実施加算Ⅱ = Mid$(sコード(i), 1, 4) : i = i + 1
        '2022/4/1以降
        c月間スケジュール66_予防通所リハ.Code事業所評価加算 = Mid$(sコード(i), 1, 4) : i = i + 1

        c月間スケジュール66_予防通所リハ.Codeサービス提供体制加算Ⅰイ１ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール66_予防通所リハ.Codeサービス提供体制加算Ⅰイ２ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール66_予防通所リハ.Codeサービス提供体制加算Ⅰロ１ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール66_予防通所リハ.Codeサービス提供体制加算Ⅰロ２ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール66_予防通所リハ.Codeサービス提供体制加算Ⅱ１ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール66_予防通所リハ.Codeサービス提供体制加算Ⅱ２ = Mid$(sコード(i), 1, 4) : i = i + 1
        'V5.4.5対応
        c月間スケジュール66_予防通所リハ.Code処遇改善加算Ⅰ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール66_予防通所リハ.Code処遇改善加算Ⅱ = Mid$(sコード(i), 1, 4) : i = i + 1
        'V5.4.5対応
        c月間スケジュール66_予防通所リハ.Code処遇改善加算Ⅲ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール66_予防通所リハ.Code処遇改善加算Ⅳ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール66_予防通所リハ.Code処遇改善加算Ⅴ = Mid$(sコード(i), 1, 4) : i = i + 1

        c月間スケジュール66_予防通所リハ.Code特定処遇改善加算Ⅰ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール66_予防通所リハ.Code特定処遇改善加算Ⅱ = Mid$(sコード(i), 1, 4) : i = i + 1

        ' The search resumes at the row after the last one assigned and stops at once if that row
        ' already contains 加算; rows passed over here are never read.
        For i = i To sコード.Length - 1
            If 0 < InStr(sコード(i), "加算") Then
                Exit For
            End If
        Next


        '日割
        c月間スケジュール66_予防通所リハ.Code中山間地域利用者加算_日割 = Mid$(sコード(i), 1, 4) : i = i + 1

    End Sub

    '71
    Public Sub Get_71_ServiceCode(iKubun As String, iServiceHi As String, iHiwariNissu As Integer,
                                  iStartTime As DateTime, iEndTime As DateTime,
                                  ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String
                                  )
        ' If iServiceHi contains 基本, the name is 夜間訪問介護Ⅰ基本 whatever iKubun is; otherwise kubun 1
        ' or 2 picks the variant, e.g. kubun 1 with 随時Ⅱ gives 夜間訪問介護Ⅰ随時訪問Ⅱ.
        oMeisyo = ""
        oCode = ""
        oMsg = ""

        Dim sMeisyo As String = "夜間訪問介護"
        ' sHassei is never assigned after this line, so appending it below leaves the name
        ' unchanged.
        Dim sHassei As String = ""
        If 0 < InStr(iServiceHi, "基本") Then
            sMeisyo = sMeisyo & "Ⅰ基本"

            If False = mAdo.isNullInt(iHiwariNissu) Then
                sMeisyo = sMeisyo & "・日割"
            End If

        Else
            ' 定期 is tested before Ⅰ and Ⅱ; if none is found the name stays 夜間訪問介護, and kubun 1
            ' never gets ・日割, unlike 基本 and kubun 2.
            If 1 = fc.ToInt(iKubun, False) Then
                If 0 < InStr(iServiceHi, "定期") Then
                    sMeisyo = sMeisyo & "Ⅰ定期巡回"
                ElseIf 0 < InStr(iServiceHi, "Ⅰ") Then
                    sMeisyo = sMeisyo & "Ⅰ随時訪問Ⅰ"
                ElseIf 0 < InStr(iServiceHi, "Ⅱ") Then
                    sMeisyo = sMeisyo & "Ⅰ随時訪問Ⅱ"
                End If
                sMeisyo = sMeisyo & sHassei
            ElseIf 2 = fc.ToInt(iKubun, False) Then
                sMeisyo = sMeisyo & "Ⅱ"
                sMeisyo = sMeisyo & sHassei

                If False = mAdo.isNullInt(iHiwariNissu) Then
                    sMeisyo = sMeisyo & "・日割"
                End If
            Else
            End If

        End If


        Dim s As String
        ' An unrecognised kubun still reaches this lookup with the bare name 夜間訪問介護.
        For Each s In Get介護保険マスタ(iStartTime, "71")
            If sMeisyo = Mid$(s, 12) Then
                oCode = Mid$(s, 1, 4)
                oMeisyo = sMeisyo
                Exit Sub
            End If
        Next
        oMsg = "サービスコード取得不可"
    End Sub

    Public Sub InitServiceCodeTable_71()
        Dim sコード() As String = Get介護保険マスタ(#12/31/2099#, "71")
        Dim i As Integer = 0

        ' The first 加算 row supplies the 24時間 code; the rows between it and the first 減算 row that
        ' follows are skipped.
        For i = 0 To sコード.Length - 1
            If 0 < InStr(sコード(i), "加算") Then
                Exit For
            End If
        Next

        c月間スケジュール71_夜間訪問介護.Code２４時間通報対応加算 = Mid$(sコード(i), 1, 4) : i = i + 1

        For i = i To sコード.Length - 1
            If 0 < InStr(sコード(i), "減算") Then
                Exit For
            End If
        Next

        c月間スケジュール71_夜間訪問介護.Code同一建物減算１ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール71_夜間訪問介護.Code同一建物減算２ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール71_夜間訪問介護.Codeサービス提供体制加算Ⅰイ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール71_夜間訪問介護.Codeサービス提供体制加算Ⅰロ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール71_夜間訪問介護.Codeサービス提供体制加算Ⅱイ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール71_夜間訪問介護.Codeサービス提供体制加算Ⅱロ = Mid$(sコード(i), 1, 4) : i = i + 1
        'V5.4.5対応
        c月間スケジュール71_夜間訪問介護.Code処遇改善加算Ⅰ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール71_夜間訪問介護.Code処遇改善加算Ⅱ = Mid$(sコード(i), 1, 4) : i = i + 1
        'V5.4.5対応
        c月間スケジュール71_夜間訪問介護.Code処遇改善加算Ⅲ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール71_夜間訪問介護.Code処遇改善加算Ⅳ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール71_夜間訪問介護.Code処遇改善加算Ⅴ = Mid$(sコード(i), 1, 4) : i = i + 1
        ' These four fields take no master row: each copies the code one level up, so Ⅰ_H2903
        ' equals Ⅱ and Ⅳ_H2903 equals Ⅴ, and the next read continues right after Ⅴ.
        c月間スケジュール71_夜間訪問介護.Code処遇改善加算Ⅰ_H2903 = c月間スケジュール71_夜間訪問介護.Code処遇改善加算Ⅱ
        c月間スケジュール71_夜間訪問介護.Code処遇改善加算Ⅱ_H2903 = c月間スケジュール71_夜間訪問介護.Code処遇改善加算Ⅲ
        c月間スケジュール71_夜間訪問介護.Code処遇改善加算Ⅲ_H2903 = c月間スケジュール71_夜間訪問介護.Code処遇改善加算Ⅳ
        c月間スケジュール71_夜間訪問介護.Code処遇改善加算Ⅳ_H2903 = c月間スケジュール71_夜間訪問介護.Code処遇改善加算Ⅴ

        c月間スケジュール71_夜間訪問介護.Code特定処遇改善加算Ⅰ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール71_夜間訪問介護.Code特定処遇改善加算Ⅱ = Mid$(sコード(i), 1, 4) : i = i + 1

        ' The last twelve fields take consecutive rows, six for 訪問Ⅰ and then six for 訪問Ⅱ, in that
        ' fixed order.
        c月間スケジュール71_夜間訪問介護.Code訪問Ⅰ市町村独自加算１ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール71_夜間訪問介護.Code訪問Ⅰ市町村独自加算２ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール71_夜間訪問介護.Code訪問Ⅰ市町村独自加算３ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール71_夜間訪問介護.Code訪問Ⅰ市町村独自加算４ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール71_夜間訪問介護.Code訪問Ⅰ市町村独自加算５ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール71_夜間訪問介護.Code訪問Ⅰ市町村独自加算６ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール71_夜間訪問介護.Code訪問Ⅱ市町村独自加算１ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール71_夜間訪問介護.Code訪問Ⅱ市町村独自加算２ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール71_夜間訪問介護.Code訪問Ⅱ市町村独自加算３ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール71_夜間訪問介護.Code訪問Ⅱ市町村独自加算４ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール71_夜間訪問介護.Code訪問Ⅱ市町村独自加算５ = Mid$(sコード(i), 1, 4) : i = i + 1
        c月間スケジュール71_夜間訪問介護.Code訪問Ⅱ市町村独自加算６ = Mid$(sコード(i), 1, 4) : i = i + 1

    End Sub

    '72-74
    Public Sub s_Get_72_74_プロパティ(iサービス種類 As Integer, iサービス名称 As String,
                                  ByRef o要介護度 As String, ByRef o人欠_定超 As String,
                                  ByRef o以上 As Integer, ByRef o未満 As Integer
                                  )

        o要介護度 = ""
        o人欠_定超 = ""
        o以上 = 0
        o未満 = 0

        ' Only types 72 and 74 are parsed; any other type returns with every output left empty or
        ' zero.
        If iサービス種類 = 72 Then
            o要介護度 = "要介護"
        ElseIf iサービス種類 = 74 Then
            o要介護度 = "要支援"
        Else
            Exit Sub
        End If


        ' The character just before the first ・ is the care-level digit and the one before it the
        ' hour-band digit; without ・ the last two characters are used instead, e.g. 認知症通所介護Ⅰⅰ３２・人欠
        ' gives 要介護２, 人欠 and hours 5 to 6.
        Dim i As Integer = InStr(iサービス名称, "・")
        Dim sTwkm6の数値 As String = ""
        If 0 < i Then
            o要介護度 = o要介護度 & Mid$(iサービス名称, i - 1, 1)
            sTwkm6の数値 = Mid$(iサービス名称, i - 1 - 1, 1)
        Else
            o要介護度 = o要介護度 & Mid$(iサービス名称, Len(iサービス名称), 1)
            sTwkm6の数値 = Mid$(iサービス名称, Len(iサービス名称) - 1, 1)
        End If


        If 0 < InStr(iサービス名称, "超") Then
            o人欠_定超 = "定超"
        ElseIf 0 < InStr(iサービス名称, "欠") Then
            o人欠_定超 = "人欠"
        End If

        ' This reverses Get_72's minute bands into hours: the ・時減 test must precede the plain ２
        ' test, which maps to 4 to 5, because ２・時減 means 2 to 3 hours (120 to 180 minutes).
        If sTwkm6の数値 = "２" AndAlso 0 < InStr(iサービス名称, "・時減") Then
            o以上 = 2
            o未満 = 3
        ElseIf sTwkm6の数値 = "１" Then
            o以上 = 3
            o未満 = 4
        ElseIf sTwkm6の数値 = "２" Then
            o以上 = 4
            o未満 = 5
        ElseIf sTwkm6の数値 = "３" Then
            o以上 = 5
            o未満 = 6
        ElseIf sTwkm6の数値 = "４" Then
            o以上 = 6
            o未満 = 7
        ElseIf sTwkm6の数値 = "５" Then
            o以上 = 7
            o未満 = 8
        ElseIf sTwkm6の数値 = "６" AndAlso 0 < InStr(iサービス名称, "・延１") Then
            o以上 = 9
            o未満 = 10
        ElseIf sTwkm6の数値 = "６" AndAlso 0 < InStr(iサービス名称, "・延２") Then
            o以上 = 10
            o未満 = 11
        ElseIf sTwkm6の数値 = "６" AndAlso 0 < InStr(iサービス名称, "・延３") Then
            o以上 = 11
            o未満 = 12
        ElseIf sTwkm6の数値 = "６" AndAlso 0 < InStr(iサービス名称, "・延４") Then
            o以上 = 12
            o未満 = 13
        ElseIf sTwkm6の数値 = "６" AndAlso 0 < InStr(iサービス名称, "・延５") Then
            o以上 = 13
            o未満 = 14
        ElseIf sTwkm6の数値 = "６" Then
            o以上 = 8
            o未満 = 9
        End If

    End Sub

    ''' <summary>
    ''' Builds a name in the order prefix, facility class, hour band, care level, reduction and then
    ''' ・時減 or ・延 suffix, e.g. class 1, 250 minutes, 要介護３ and no reduction gives 認知症通所介護Ⅰⅰ２３.
    ''' </summary>
    Public Sub Get_72_ServiceCode(iGenzanKubun As String, iIsNitijo As Boolean, iYokaigodo As String,
                                  iStartTime As DateTime, iEndTime As DateTime,
                                  ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String,
                                  jjV2_詳細_地域密着通所介護_施設区分 As String
                                  )
        oMeisyo = ""
        oCode = ""
        oMsg = ""

        Select Case fc.ToInt(jjV2_詳細_地域密着通所介護_施設区分, False)
            Case 1, 2, 3
            Case Else
                oMsg = "事業所情報の施設区分が未設定か不正(" & jjV2_詳細_地域密着通所介護_施設区分 & ")"
                Exit Sub
        End Select

        '------
        Dim 時間数 As Integer = Get時間分数_未満か以上(72, iStartTime, iEndTime)
        ' This check follows the duration calculation and exits without setting oMsg, so the
        ' caller gets an empty code and an empty message.
        If mAdo.isNullDate(iStartTime) Or mAdo.isNullDate(iEndTime) Then Exit Sub
        If iStartTime = iEndTime Then
            oMsg = "開始時間と終了時間が矛盾しています"
            Exit Sub
        End If

        ' Without iIsNitijo the duration is held to the top of the 480 to 540 band, so 600 minutes
        ' becomes 539 and gets band ６ with no ・延 suffix.
        If 540 <= 時間数 AndAlso Not iIsNitijo Then 時間数 = 539

        Dim sService As String = "認知症通所介護"
        Dim sServiceHi As String = ""
        If 1 = fc.ToInt(jjV2_詳細_地域密着通所介護_施設区分, False) Then
            sService = sService & "Ⅰⅰ"
        ElseIf 2 = fc.ToInt(jjV2_詳細_地域密着通所介護_施設区分, False) Then
            sService = sService & "Ⅰⅱ"
        ElseIf 3 = fc.ToInt(jjV2_詳細_地域密着通所介護_施設区分, False) Then
            sService = sService & "Ⅱ"
        End If

        ' The bands read 時間数 in minutes, 60 wide each; under 120 ends with a message, and 780 or
        ' more is ・延５ with no upper bound.
        If 120 <= 時間数 AndAlso 時間数 < 180 Then
            sService = sService & "２" : sServiceHi = "・時減"
        ElseIf 180 <= 時間数 AndAlso 時間数 < 240 Then
            sService = sService & "１"
        ElseIf 240 <= 時間数 AndAlso 時間数 < 300 Then
            sService = sService & "２"
        ElseIf 300 <= 時間数 AndAlso 時間数 < 360 Then
            sService = sService & "３"
        ElseIf 360 <= 時間数 AndAlso 時間数 < 420 Then
            sService = sService & "４"
        ElseIf 420 <= 時間数 AndAlso 時間数 < 480 Then
            sService = sService & "５"
        ElseIf 480 <= 時間数 AndAlso 時間数 < 540 Then
            sService = sService & "６"
        ElseIf 540 <= 時間数 AndAlso 時間数 < 600 Then
            sService = sService & "６" : sServiceHi = "・延１"  '延１時間～
        ElseIf 600 <= 時間数 AndAlso 時間数 < 660 Then
            sService = sService & "６" : sServiceHi = "・延２"
        ElseIf 660 <= 時間数 AndAlso 時間数 < 720 Then
            sService = sService & "６" : sServiceHi = "・延３"
        ElseIf 720 <= 時間数 AndAlso 時間数 < 780 Then
            sService = sService & "６" : sServiceHi = "・延４"
        ElseIf 780 <= 時間数 Then
            sService = sService & "６" : sServiceHi = "・延５"
        Else
            oMsg = "指定可能な時間数は２時間以上、１４時間未満です"
            Exit Sub
        End If

        '------
        'Ver5.7.0
        Select Case iYokaigodo
            Case "要介護１"
                sService = sService & "１"
            Case "要介護２"
                sService = sService & "２"
            Case "要介護３"
                sService = sService & "３"
            Case "要介護４"
                sService = sService & "４"
            Case "要介護５"
                sService = sService & "５"
            Case Else
                oMsg = "要介護度が不正(" & iYokaigodo & ")"
                Exit Sub
        End Select

        ' 欠 is tested before 超 here, and only a name carrying a reduction has its prefix renamed,
        ' e.g. 認知通所介護Ⅰⅰ２３・人欠.
        If 0 < InStr(iGenzanKubun, "欠") Then
            sService = sService & "・人欠"
            '地域密着通所の名称変更
            sService = Replace(sService, "認知症通所", "認知通所")
        ElseIf 0 < InStr(iGenzanKubun, "超") Then
            sService = sService & "・定超"
            '地域密着通所の名称変更
            sService = Replace(sService, "認知症通所", "認知通所")
        End If
        ' The hour suffix goes after any reduction, giving ・人欠・時減, which keeps the first ・ right
        ' after the care-level digit for s_Get_72_74_プロパティ.
        sService = sService & sServiceHi

        Dim s As String
        ' Matching works as for type 66: an exact comparison from character 12, where the first
        ' matching row supplies the four-character code.
        For Each s In Get介護保険マスタ(iStartTime, "72")
            If sService = Mid$(s, 12) Then
                oCode = Mid$(s, 1, 4)
                oMeisyo = sService
                Exit Sub
            End If
        Next
        oMsg = "サービスコード取得不可"

    End Sub


End Module
