' Weekly remaining-use counting and row matching for billing data. A shared routine counts the
' days already used in the service's week, clipped to the service month, and subtracts that from a
' weekly limit. An overridable comparison decides whether two billing rows count as the same
' provision-sheet line. It resolves option rows to their parent for times and prices, keeps each
' row's own service code, and adjusts the date/time strings by service type before one final
' equality check.
Imports FirstCareV5.c請求_基本

Partial Public Class c請求_基本

    'I_小規模用区分に関するプロパティ


    'I_日割り対応
    '①通常_都度_日付はサービス開始日_日時を入れておけばいける
    '①積上の場合、日付Aを採用する


    'I_保険外単価反映
    '実績に入っているサービスは保険外単価が入っている
    '請求のサービスは保険単価で計算している
    '提供票は保険外単価で計算している
    '請求データ=提供票データの関係になっていて
    '同行に同じデータだと思われていて、保険外か保険のサービスかをフラグでもっていると二行になっていない
    '維持するためには、保険外のデータは別にもっておく必要がある

    'I_サービス時間数反映
    '介護保険がわのサービスの時間数を実績の時間を反映させて計算している
    '請求のサービスた別にもっておく必要あり


    '障害対応


    '========================================================
    '                       関数
    '========================================================

    '既に利用した回数を引いて残り最大回数を返す。全体回数/週回数制限
    Private Shared Sub calc残り最大_回数_週単位(ByRef iデータ As c請求_基本, ByRef i提供票データ As c請求_基本,
                                        ByRef o残り最大回数 As Integer)
        ' A Nothing input returns before the output is reset, so the caller's value stays as it
        ' was.
        If iデータ Is Nothing Then Return
        o残り最大回数 = 0

        '月の計算開始日
        Dim 月初 As Integer = 0
        '月の計算終了日
        Dim 月末 As Integer = 0

        Dim 週制限回数 As Integer
        Dim 計算開始_ As Date = Nothing
        Dim 計算終了_ As Date = Nothing
        ' Only weekly-unit general-support rows get counted; every other row returns with the
        ' output at 0.
        If iデータ.is総合事業_独自定率定額_週単位 Then
            計算開始_ = FCLib.fc.d日付関係.西暦YMD_Date(FCLib.fc.d日付関係.週初日(iデータ.サービス開始_日時))
            計算終了_ = FCLib.fc.d日付関係.西暦YMD_Date(FCLib.fc.d日付関係.週末(iデータ.サービス開始_日時))
        Else
            Return
        End If

        Dim 回数 As Integer = 0
        週制限回数 = iデータ.総合事業_週毎の制限回数

        月初 = FCLib.fc.d日付関係.日付D_Int(計算開始_)
        月末 = FCLib.fc.d日付関係.日付D_Int(計算終了_)

        '週をまたがる場合は開始月終了月までで調整する
        If FCLib.fc.d日付関係.西暦YM_Int(計算開始_) <> FCLib.fc.d日付関係.西暦YM_Int(iデータ.サービス開始_日時) Then
            月初 = FCLib.fc.d日付関係.日付D_Int(FCLib.fc.d日付関係.月初(iデータ.サービス開始_日時))
        End If
        ' Together with the start check above, this keeps the loop inside the service start's
        ' month. For a service on the 2nd whose week runs from the previous month's 29th to the
        ' 4th, the range becomes days 1 to 4.
        If FCLib.fc.d日付関係.西暦YM_Int(計算終了_) <> FCLib.fc.d日付関係.西暦YM_Int(iデータ.サービス開始_日時) Then
            月末 = FCLib.fc.d日付関係.日付D_Int(FCLib.fc.d日付関係.月末(iデータ.サービス開始_日時))
        End If


        ' Adds slot 8 of each day in the provision sheet's date list. The result is floored at
        ' zero: with a limit of 2, three uses give 0 and one use gives 1.
        For 日付 As Integer = 月初 To 月末
            回数 += i提供票データ.日付リスト.サービス日(8, 日付) '何か入ってる!(適用期間中なので)
        Next

        '制限回数 = 合計回数 - 利用済み回数
        o残り最大回数 = Math.Max(0, 週制限回数 - 回数)

    End Sub

    Public Overridable Function Equals_提供票(ByRef iTargetInstance As c請求_基本,
                            Optional ByVal isサービス種別 As Boolean = False) As Boolean

        ' The first two characters of the service kind must match before any other field is
        ' checked.
        If Mid(サービス種類, 1, 2) <> Mid(iTargetInstance.サービス種類, 1, 2) Then
            Return False
        End If

        ' Service codes are read before the switch to the parent, so an option row is compared by
        ' its own code but by its parent's times, price and office.
        Dim その１_サービスコード, その２_サービスコード As String
        Dim 自データ As c請求_基本 = Me
        With 自データ
            その１_サービスコード = .サービスコード
            If .Isオプション行 AndAlso 親データ IsNot Nothing Then
                自データ = 親データ
            End If
        End With
        Dim 対象データ As c請求_基本 = iTargetInstance
        With 対象データ
            その２_サービスコード = .サービスコード
            If .Isオプション行 AndAlso .親データ IsNot Nothing Then
                対象データ = .親データ
            End If
        End With

        '早い方に遅い方を合わせる
        Dim その１_開始, その１_終了, その２_開始, その２_終了 As String
        ' Price and office name count only for non-insurance rows; insured rows use 0 and "", so
        ' these fields never separate them.
        Dim その１_単価 As Integer = 0
        Dim その２_単価 As Integer = 0
        Dim その１_保険外_事業所名 As String = ""
        Dim その２_保険外_事業所名 As String = ""
        With 自データ
            その１_開始 = FCLib.fc.d日付関係.西暦YMDHMS(.サービス開始_日時)
            その２_開始 = FCLib.fc.d日付関係.西暦YMDHMS(対象データ.サービス開始_日時)
            その１_終了 = FCLib.fc.d日付関係.西暦YMDHMS(.サービス終了_日時)
            その２_終了 = FCLib.fc.d日付関係.西暦YMDHMS(対象データ.サービス終了_日時)

            その１_単価 = If(.Is保険外サービス, .保険外_単価, 0)
            その２_単価 = If(対象データ.Is保険外サービス, 対象データ.保険外_単価, 0)

            その１_保険外_事業所名 = If(.Is保険外サービス, .保険外事業所名, "")
            その２_保険外_事業所名 = If(対象データ.Is保険外サービス, 対象データ.保険外事業所名, "")

        End With

        'サービス時間帯と曜日が一致していることを確認するためのフラグ変数
        Dim isスケジュール日付が一致している As Boolean = False
        Dim isスケジュール時間が一致している As Boolean = False

        Dim その１_日割開始日, その２_日割開始日 As Integer

        'スケジュールあり
        '入力フォームで入力され決められた日付帯がある

        'スケジュールなし　通院乗降 （介護保険、総合事業）
        '開始日時終了日時それぞれに曜日があり
        '複数回必要になったときは行を増やす
        '開始曜日終了曜日でしか判断していないので、複数回行く日付の違いがとれない

        '家族ピックアップの場合は時間があるため、期間帯があるものでも時間でみる。
        '訪問介護_実サービス時間数=0の場合で切り分ける。
        With 自データ

            If 11 = FCLib.fc.ToInt(.サービス種類, False) Then
                ' For kind 11, the pickup flag and the actual service hours must both match.
                If (.Is通院乗降 <> 対象データ.Is通院乗降) Then
                    Return False
                End If
                ' For pickup rows the other row's end is overwritten, so only the start is
                ' compared.
                If .Is通院乗降 Then
                    その２_終了 = その１_終了
                End If

                If (.訪問介護_実サービス時間数 <> 対象データ.訪問介護_実サービス時間数) Then
                    Return False
                End If


            Else

                ' Outside kind 11, welfare-equipment rows never match anything.
                If .Is福祉用具 Then
                    Return False
                End If

                If .Is期間あり_スケジュール Then
                    If (.Is30日超スケジュール <> 対象データ.Is30日超スケジュール) Then
                        Return False
                    End If

                    ' Setting this flag makes the later copy overwrite the other row's start and
                    ' end, so schedule-period rows ignore date and time entirely.
                    isスケジュール日付が一致している = True        '3.8000200 同じ時間載ってもいい

                End If

            End If

            ' Sub-kind flags are compared only when the caller asks. Kinds 73/75 and kind 77 each
            ' check a different set of three flags.
            If isサービス種別 Then
                If FCLib.fc.ToInt(.サービス種類, False) = 73 OrElse FCLib.fc.ToInt(.サービス種類, False) = 75 Then

                    If (.Is小規模多機能_提供票ビュー用_サービス種別_通い <> 対象データ.Is小規模多機能_提供票ビュー用_サービス種別_通い) OrElse
                    (.Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護 <> 対象データ.Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護) OrElse
                    (.Is小規模多機能_提供票ビュー用_サービス種別_看取り <> 対象データ.Is小規模多機能_提供票ビュー用_サービス種別_看取り) Then

                        Return False
                    End If

                End If
                If 77 = FCLib.fc.ToInt(.サービス種類, False) Then
                    If (.Is小規模多機能_提供票ビュー用_サービス種別_通い <> 対象データ.Is小規模多機能_提供票ビュー用_サービス種別_通い) OrElse
                    (.Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護 <> 対象データ.Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護) OrElse
                    (.Is小規模多機能_提供票ビュー用_サービス種別_訪問_看護 <> 対象データ.Is小規模多機能_提供票ビュー用_サービス種別_訪問_看護) Then

                        Return False
                    End If
                End If
            End If

            ' Otherwise everything up to the first space is dropped, so only the time part is
            ' compared and the same time on different days still matches.
            If isスケジュール日付が一致している Then
                その２_開始 = その１_開始
                その２_終了 = その１_終了
            Else
                その１_開始 = Mid(その１_開始, InStr(その１_開始, " ") + 1)
                その１_終了 = Mid(その１_終了, InStr(その１_終了, " ") + 1)
                その２_開始 = Mid(その２_開始, InStr(その２_開始, " ") + 1)
                その２_終了 = Mid(その２_終了, InStr(その２_終了, " ") + 1)
            End If


            その１_日割開始日 = 0
            その２_日割開始日 = 0

            '介護職員処遇改善加算行がオプションに入っている
            If Not Is特地加算行や中山間地域行 AndAlso Not Is介護職員処遇改善加算行 AndAlso Not Is介護職員等特定処遇改善加算行 AndAlso .Is日割タイプ Then
                その１_日割開始日 = .日割_サービス開始日付
            End If
            ' The exclusion tests Me's own row flags, not the parent's. When it applies, both
            ' start dates stay 0 and drop out of the comparison.
            If Not Is特地加算行や中山間地域行 AndAlso Not Is介護職員処遇改善加算行 AndAlso Not Is介護職員等特定処遇改善加算行 AndAlso 対象データ.Is日割タイプ Then
                その２_日割開始日 = 対象データ.日割_サービス開始日付
            End If

        End With
        'サテライトが一致している判定
        Dim Isサテライト一致 As Boolean = False

        ' Compares Me's own satellite key with the target's key, which belongs to the parent if
        ' the target is an option row.
        Isサテライト一致 = FK_サテライト = 対象データ.FK_サテライト

        With 自データ
            ' Every collected field must be equal; any single difference returns False.
            If .事業所番号 = 対象データ.事業所番号 AndAlso
                その１_サービスコード = その２_サービスコード AndAlso その１_開始 = その２_開始 AndAlso その１_終了 = その２_終了 AndAlso
                その１_日割開始日 = その２_日割開始日 AndAlso その１_単価 = その２_単価 AndAlso その１_保険外_事業所名 = その２_保険外_事業所名 AndAlso
                Isサテライト一致 Then

                Return True
            End If
        End With
        Return False
    End Function

End Class
