' Builds and queues one benefit-management summary sheet for the office. It reads the office's
' details, walks each user's records in sorted order and tallies counts into a c給付管理総括票 by three
' axes: same or other prefecture, short stay or visiting/day service, and new, modified or
' cancelled. Print給付管理総括票 then turns that object into print cells, and the result is appended to
' m印刷処理.PrintDataListOfList. That call must come after all tallies are final, because the totals
' are read from P.
Imports _StringEntity

Partial Public Class cListRecord
#Region "給付管理総括票印刷"
    Public Sub print給付管理総括票DoPrint()
        Dim Lst印字データ As New List(Of c印刷_Cell)

        ' Eleven zero-filled elements, indices 0 to 10, handed unchanged to Print給付管理総括票.
        Dim ArrMeisai() As Short = New Short(10) {}

        Dim P As New c給付管理総括票, p汎用 As New c給付管理総括票
        ' The same service code, "46" for a comprehensive claim and otherwise "43", is used here
        ' and for the office name below, so the two stay consistent.
        Dim C提供情報 As cFC事業所データ.c事業所情報 = FC事業所情報データ.Get事業所情報FromNo(Me.事業所番号, If(PropRes.Is包括請求, "46", "43"))
        P.居宅介護支援事業所番号 = Me.事業所番号
        P.居宅介護支援事業所名 = C提供情報.Get個別名称(If(PropRes.Is包括請求, "46", "43"))
        P.居宅介護支援事業所連絡先 = C提供情報.電話番号
        P.提出年月日 = Me.提出年月

        ' The sorted list fixes the order in which users are tallied.
        Dim ListTemp = _MyList利用者毎_ソート(Me._MyList利用者毎)
        ' These flags are true if any record of any user, regardless of the filters used below, is
        ' a delegated plan of the matching service type.
        P.Is居宅介護支援事業所作成 = ListTemp.SelectMany(Function(p1) p1.ListOfRecord).Any(Function(p2) p2.居宅S計画作成区分コード = Def居宅S計画作成区分コード.計画委託 AndAlso p2.サービス種類コード = Def.F56_新総合事業コード)
        P.Is介護予防支援事業所作成 = ListTemp.SelectMany(Function(p1) p1.ListOfRecord).Any(Function(p2) p2.居宅S計画作成区分コード = Def居宅S計画作成区分コード.計画委託 AndAlso p2.サービス種類コード = Def.F55_新予防コード)

        ' Each user's local counters are declared inside the loop, so they restart at zero for
        ' every user.
        For Each dat As cListRiyosyaRecords In ListTemp
            Dim 自県_訪問_新 As Integer = 0, 自県_訪問_修 As Integer = 0, 自県_訪問_取消 As Integer = 0
            Dim 他県_訪問_新 As Integer = 0, 他県_訪問_修 As Integer = 0, 他県_訪問_取消 As Integer = 0

            Dim 自県_短期_新 As Integer = 0, 自県_短期_修 As Integer = 0, 自県_短期_取消 As Integer = 0
            Dim 他県_短期_新 As Integer = 0, 他県_短期_修 As Integer = 0, 他県_短期_取消 As Integer = 0

            For Each r As cRecord In dat.ListOfRecord
                ' Only plan creation codes "1" and "3" are counted. Any other creation-type code
                ' outside "1", "2" and "3" also falls through uncounted.
                If r.居宅S計画作成区分コード = "1" OrElse r.居宅S計画作成区分コード = "3" Then
                    Select Case r.給付管理票情報作成区分コード
                        Case "1"
                            ' Characters 3–4 of the insurer number are compared with the first two
                            ' of the office number. For example, an insurer number whose third and
                            ' fourth characters are "13" counts as same-prefecture for an office
                            ' number starting "13".
                            If Mid(r._証記載保険者番号, 3, 2) = Mid(P.居宅介護支援事業所番号, 1, 2) Then
                                '自保険者居宅（新規）
                                Select Case Mid(r.サービス種類コード, 1, 1)
                                    ' Only the first character of the service type decides the
                                    ' column: "2" is short stay, an empty code is skipped, and
                                    ' anything else is visiting/day service.
                                    Case "2" '短期入所
                                        P.自県分_短期入所_新規分_件数 += 1 '件数
                                        自県_短期_新 += 1
                                    Case ""
                                        'サービス種類コードなし
                                    Case Else
                                        P.自県分_訪問通所_新規分_件数 += 1 '件数
                                        自県_訪問_新 += 1
                                End Select
                            Else
                                '他県（新規）
                                Select Case Mid(r.サービス種類コード, 1, 1)
                                    Case "2" '短期入所
                                        P.他県分_短期入所_新規分_件数 += 1 '件数
                                        他県_短期_新 += 1
                                    Case ""
                                        'サービス種類コードなし
                                    Case Else
                                        P.他県分_訪問通所_新規分_件数 += 1 '件数
                                        他県_訪問_新 += 1
                                End Select
                            End If

                        ' Modified records use the same prefecture and service split as new ones,
                        ' feeding the 修正分 fields.
                        Case "2"
                            If Mid(r._証記載保険者番号, 3, 2) = Mid(P.居宅介護支援事業所番号, 1, 2) Then
                                '自保険者居宅（変更）
                                Select Case Mid(r.サービス種類コード, 1, 1)
                                    Case "2" '短期入所
                                        P.自県分_短期入所_修正分_件数 += 1 '件数
                                        自県_短期_修 += 1
                                    Case ""
                                        'サービス種類コードなし
                                    Case Else
                                        P.自県分_訪問通所_修正分_件数 += 1 '件数
                                        自県_訪問_修 += 1
                                End Select
                            Else
                                '他県（変更）
                                Select Case Mid(r.サービス種類コード, 1, 1)
                                    Case "2" '短期入所
                                        P.他県分_短期入所_修正分_件数 += 1 '件数
                                        他県_短期_修 += 1
                                    Case ""
                                        'サービス種類コードなし
                                    Case Else
                                        P.他県分_訪問通所_修正分_件数 += 1 '件数
                                        他県_訪問_修 += 1
                                End Select
                            End If
                        ' Cancelled records follow the same split into the 取消分 fields.
                        Case "3"
                            If Mid(r._証記載保険者番号, 3, 2) = Mid(P.居宅介護支援事業所番号, 1, 2) Then
                                '自保険者居宅（取消）
                                Select Case Mid(r.サービス種類コード, 1, 1)
                                    Case "2" '短期入所
                                        P.自県分_短期入所_取消分_件数 += 1 '件数

                                        自県_短期_取消 += 1
                                    Case ""
                                        'サービス種類コードなし
                                    Case Else
                                        P.自県分_訪問通所_取消分_件数 += 1 '件数

                                        自県_訪問_取消 += 1
                                End Select
                            Else
                                '他県（取消）
                                Select Case Mid(r.サービス種類コード, 1, 1)
                                    Case "2" '短期入所
                                        P.他県分_短期入所_取消分_件数 += 1 '件数
                                        他県_短期_取消 += 1
                                    Case ""
                                        'サービス種類コードなし
                                    Case Else
                                        P.他県分_訪問通所_取消分_件数 += 1 '件数
                                        他県_訪問_取消 += 1
                                End Select
                            End If
                    End Select
                End If
            Next

            ' 件数 grows once per record, but each 枚数 grows at most once per user and category. A
            ' user with three other-prefecture visiting new records adds 3 to the count and 1 to
            ' the sheet total.
            If 0 < 他県_訪問_新 Then
                P.他県分_訪問通所_新規分_枚数 += 1
            End If
            If 0 < 他県_訪問_修 Then
                P.他県分_訪問通所_修正分_枚数 += 1
            End If
            If 0 < 他県_訪問_取消 Then
                P.他県分_訪問通所_取消分_枚数 += 1
            End If

            If 0 < 他県_短期_新 Then
                P.他県分_短期入所_新規分_枚数 += 1
            End If
            If 0 < 他県_短期_修 Then
                P.他県分_短期入所_修正分_枚数 += 1
            End If
            If 0 < 他県_短期_取消 Then
                P.他県分_短期入所_取消分_枚数 += 1
            End If


            ' Same-prefecture sheet totals follow the same one-per-user rule.
            If 0 < 自県_訪問_新 Then
                P.自県分_訪問通所_新規分_枚数 += 1
            End If
            If 0 < 自県_訪問_修 Then
                P.自県分_訪問通所_修正分_枚数 += 1
            End If
            If 0 < 自県_訪問_取消 Then
                P.自県分_訪問通所_取消分_枚数 += 1
            End If

            If 0 < 自県_短期_新 Then
                P.自県分_短期入所_新規分_枚数 += 1
            End If
            If 0 < 自県_短期_修 Then
                P.自県分_短期入所_修正分_枚数 += 1
            End If
            If 0 < 自県_短期_取消 Then
                P.自県分_短期入所_取消分_枚数 += 1
            End If
        Next

        ' With this setting on, every printed count is replaced by the sheet total. In the
        ' three-record example, the count becomes 1 instead of 3.
        If PropIni.Print請求_総括表枚数Is件数 Then
            With P
                .他県分_訪問通所_新規分_件数 = .他県分_訪問通所_新規分_枚数
                .他県分_訪問通所_修正分_件数 = .他県分_訪問通所_修正分_枚数
                .他県分_訪問通所_取消分_件数 = .他県分_訪問通所_取消分_枚数

                .他県分_短期入所_新規分_件数 = .他県分_短期入所_新規分_枚数
                .他県分_短期入所_修正分_件数 = .他県分_短期入所_修正分_枚数
                .他県分_短期入所_取消分_件数 = .他県分_短期入所_取消分_枚数

                .自県分_訪問通所_新規分_件数 = .自県分_訪問通所_新規分_枚数
                .自県分_訪問通所_修正分_件数 = .自県分_訪問通所_修正分_枚数
                .自県分_訪問通所_取消分_件数 = .自県分_訪問通所_取消分_枚数
                .自県分_短期入所_新規分_件数 = .自県分_短期入所_新規分_枚数
                .自県分_短期入所_修正分_件数 = .自県分_短期入所_修正分_枚数
                .自県分_短期入所_取消分_件数 = .自県分_短期入所_取消分_枚数

            End With
        End If
        ' Fills Lst印字データ from P; ArrMeisai is passed along unchanged.
        Me.Print給付管理総括票(Lst印字データ, ArrMeisai, P)

        ' Queues this sheet's cells as one entry in the shared print list.
        m印刷処理.PrintDataListOfList.Add(Lst印字データ)
    End Sub
#End Region
End Class
