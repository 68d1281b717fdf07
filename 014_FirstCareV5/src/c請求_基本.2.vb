' Decides whether this claim record and another can be merged into one row of a summary table. It
' handles two aggregation types: detail rows keyed by office and service code, and total rows
' keyed by office and service type. Key fields are compared between the two instances, and
' category flags either force a separate row or choose which extra fields must also match. The
' same-satellite result is the default answer when no special case applies, and any other
' aggregation type yields False.
Option Strict Off
Imports System.Data.SqlClient

Partial Public Class c請求_基本


#Region "プロパティ"

#End Region 'プロパティ

#Region "保険外サービス関数"

    'Is保険外サービスがTRUEの場合に設定されている場合のみ利用

#End Region



    Public Overridable Function Equals_別表(ByVal i別表_集計タイプ As en.別表_集計タイプ, ByRef iTargetInstance As FirstCareV5.c請求_基本, _
                        Optional is提供票作成時に特地加算行を分離する As Boolean = True, Optional ByVal isサービス毎印刷 As Boolean = False _
                         ) As Boolean

        Dim IS_事業所ON As Boolean = False

        ' True only when both records share the same FK_サテライト; it becomes the match result for
        ' ordinary rows in both branches.
        IS_事業所ON = FK_サテライト = iTargetInstance.FK_サテライト


        Dim 金額の内訳一致 As Boolean = False
        ''サービスコード別別表
        If i別表_集計タイプ = en.別表_集計タイプ.明細行_事業所サービスコード別 Then


            '保険者が異なっている場合もあるので、これを分離する
            If is総合事業_独自定率 OrElse is総合事業_独自定額 Then
                ' Independent-rate and fixed-amount community rows must also have the same insurer
                ' number, and they return before the over-30-day check below.
                If 事業所番号 = iTargetInstance.事業所番号 AndAlso _
                    Mid(サービス種類, 1, 2) = Mid(iTargetInstance.サービス種類, 1, 2) AndAlso _
                    サービスコード = iTargetInstance.サービスコード AndAlso _
                         _対象_総合事業_保険者番号 = iTargetInstance._対象_総合事業_保険者番号 Then
                    Return True
                End If

                Return False
            End If

            If 事業所番号 = iTargetInstance.事業所番号 AndAlso _
                     Mid(サービス種類, 1, 2) = Mid(iTargetInstance.サービス種類, 1, 2) AndAlso _
                     サービスコード = iTargetInstance.サービスコード Then
                ' Welfare equipment rows return False on every path, so each one stays on its own
                ' row.
                If Is福祉用具 Then
                    If i別表_集計タイプ = en.別表_集計タイプ.明細行_事業所サービスコード別 Then
                        If Run.MajorNo = en.タブボタン_番号.請求 Then
                            Return False
                        End If
                    End If

                    Return False
                End If


                ' Out-of-insurance rows match on provider name and unit price, and the satellite
                ' comparison is not applied to them.
                If Is保険外サービス Then
                    If 保険外事業所名 = iTargetInstance.保険外事業所名 Then
                        If 保険外_単価 = iTargetInstance.保険外_単価 Then
                            金額の内訳一致 = True
                        End If

                    End If

                Else

                    If 11 = FCLib.fc.ToInt(サービス種類, False) AndAlso サービス単位数 <> iTargetInstance.サービス単位数 Then
                        金額の内訳一致 = False
                    Else

                        If 算定単位 = en.スケジュール_算定単位.一回につき Then
                            ' The counts at index 8 of both rows are summed. For example, 60 + 50
                            ' = 110 exceeds 99, so the rows stay separate.
                            Dim c As Integer = 公費含む回数(8) + iTargetInstance.公費含む回数(8)
                            If 99 < c Then Return False
                        End If

                        金額の内訳一致 = IS_事業所ON
                    End If
                End If

            End If
            ' A mismatch in the over-30-day flag overrides any earlier match.
            If Is30日超スケジュール <> iTargetInstance.Is30日超スケジュール Then
                金額の内訳一致 = False
            End If

        ElseIf i別表_集計タイプ = en.別表_集計タイプ.合計行_事業所サービス種類別 Then

            If is総合事業_独自定率 OrElse is総合事業_独自定額 Then
                Return False
            End If


            '※集計の状況に応じて保険外サービスの集計軸が異なる
            '保険外サービスの場合であっても介護と予防の情報を集計軸は分離してすることになる
            If 事業所番号_保険外変換 = iTargetInstance.事業所番号_保険外変換 AndAlso _
                     Mid(サービス種類, 1, 2) = Mid(iTargetInstance.サービス種類, 1, 2) Then

                ' With the default True, an add-on row (special area, mountainous area or staff
                ' treatment improvement) on either side is never merged into a total row.
                If is提供票作成時に特地加算行を分離する Then

                    If Is特地加算行や中山間地域行 OrElse Is介護職員処遇改善加算行 _
                        OrElse Is介護職員等特定処遇改善加算行 Then

                        Return False
                    Else
                        If iTargetInstance.Is特地加算行や中山間地域行 OrElse iTargetInstance.Is介護職員処遇改善加算行 _
                        OrElse iTargetInstance.Is介護職員等特定処遇改善加算行 Then

                            Return False
                        End If

                    End If


                End If
                ' Per-service printing splits out-of-insurance totals by converted service type;
                ' otherwise the satellite comparison decides.
                If isサービス毎印刷 Then
                    If Is保険外サービス Then
                        '同一サービス内容（1931,1923,1924)で単価区分異なる場合がある
                        '2015-12-01 2270円と2250円を分離する場合の制約が必要
                        金額の内訳一致 = サービス種類_保険外変換 = iTargetInstance.サービス種類_保険外変換
                    Else
                        金額の内訳一致 = IS_事業所ON
                    End If
                Else

                    金額の内訳一致 = IS_事業所ON
                End If
            End If

            If Is30日超スケジュール <> iTargetInstance.Is30日超スケジュール Then
                金額の内訳一致 = False
            End If

        End If


        Return 金額の内訳一致
    End Function


End Class
