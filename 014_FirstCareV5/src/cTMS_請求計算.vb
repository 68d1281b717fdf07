' Builds the list of users to bill for a target date, then runs the invoice engine to compute
' their bills. f_Create請求計算_対象利用者_全員のリスト refreshes the paid-service and residence caches for the
' month. It then turns each cached user into a row with an error code taken from the user's
' insurance card state, sorts the rows and attaches billing error data. s_Calc請求計算 takes such rows
' and builds a flag table of the service types the company offers. It runs c印刷_利用者請求書 in
' calculation mode and reads that class's shared flags and result list afterwards.
Option Strict On
Option Explicit On

Imports FCLib.fc

Public Class cTMS_請求計算


    ''' <summary>
    ''' TMS アップロード用の請求計算中か？
    ''' </summary>
    Public Shared Function IsTMS_アップロード用の請求計算中() As Boolean

        ' True only while the running minor number is the TMS upload tab sheet.
        Return (Run.MinorNo = en.タブシート_番号.請求_TMS_アップロード)
    End Function


    ''' <summary>
    ''' 請求計算対象の利用者情報リストを作成する
    ''' </summary>
    Public Shared Function f_Create請求計算_対象利用者_全員のリスト(ByVal i対象年月日 As Date) As List(Of cデータ_請求手順_利用者別)

        Dim R As New List(Of cデータ_請求手順_利用者別)
        Dim J As cデータ_請求手順_利用者別


        ' TMS タイムアウト 対応 
        Call cデータ_登録_有料サービス.CreateCash(False)

        ' Months before October 2019 use the older paid-service cache, later ones the 201910
        ' cache; for example a date in September 2019 gives 201909, which is below 201910.
        If (d日付関係.西暦YM_Int(i対象年月日) < 201910) Then
            Call cデータ_登録_有料サービス.CreateCash(False)
        Else
            Call cデータ_登録_有料サービス_201910.CreateCash(False)
        End If
        Call cデータ_居住利用.CreateCashList_居住利用一覧用リスト(d日付関係.西暦YM_Int(i対象年月日))
        Dim 自社 = mCashManager.Get自社情報()

        For Each U As cCashRiyosya In mCashManager.mRiyosya

            ' Empty slots in the cached user list are skipped and produce no row.
            If (U Is Nothing) Then Continue For

            Dim H = U.GetHokensyoInf(i対象年月日)
            Dim H_MedEx As New List(Of cデータ_利用者_医療保険_被保)
            Dim LMedEx As New List(Of cデータ_利用者_医療保険_公費)


            ' Medical-insurance cards and public-expense entries are loaded only under this debug
            ' flag; otherwise both lists stay empty and the checks below treat the user as having
            ' no medical coverage.
            If (mWelnolio_PropIni.IsDebug_訪問看護_医療保険) Then
                H_MedEx = U.GetHokensyoInf_IryoN(i対象年月日)
                LMedEx = U.Get医療公費_n件分リスト(i対象年月日)
            End If


            Dim 予防_多機能_FK_サービス種類 As String = ""
            Dim 予防_多機能_FK_事業所 As String = ""
            ' The designated office is looked up as service type 46 for prevention cards and as 43
            ' otherwise.
            If (H.IsYobo) Then
                If (H.SiteiJigyosyoNo43_Jno <> "") Then
                    Call mCashManager.Get_サービス事業所情報_JigyosyoNo(46, H.SiteiJigyosyoNo43_Jno, 予防_多機能_FK_事業所, 予防_多機能_FK_サービス種類, False, "", "", True)
                End If
            End If

            Dim 居宅_多機能_FK_サービス種類 As String = ""
            Dim 居宅_多機能_FK_事業所 As String = ""
            Dim 居宅_多機能_cCashJigyosyo As cCashJigyosyo = Nothing

            If (H.IsYobo = False) Then
                If (H.SiteiJigyosyoNo43_Jno <> "") Then
                    Call mCashManager.Get_サービス事業所情報_JigyosyoNo(43, H.SiteiJigyosyoNo43_Jno, 居宅_多機能_FK_事業所, 居宅_多機能_FK_サービス種類, False, "", "", True)
                    ' When the lookup gives no office key, the V2 office list is scanned instead
                    ' and the first entry with the same office number is kept.
                    If ("" = 居宅_多機能_FK_事業所) Then
                        ' V4わたり
                        For Each J_V4 As cCashJigyosyo In mCashManager.mJigyosyoJoho_V2
                            If (J_V4 Is Nothing) Then Continue For
                            If (J_V4.事業所番号 = H.SiteiJigyosyoNo43_Jno) Then
                                居宅_多機能_cCashJigyosyo = J_V4
                                Exit For
                            End If
                        Next
                    End If
                End If
            End If

            J = New cデータ_請求手順_利用者別
            With J
                .FK_利用者 = U.PK_Key
                .氏名 = U.simei
                .氏名_フリガナ = U.KanaSei & " " & U.KanaMei
                .サービス中止日付 = U.ServiceSyuryoBi
                .サービス中止理由 = U.serviceSyuryoRiyu

                ' Every row starts error-free with empty insurance fields, and the checks below
                ' overwrite them.
                .エラー要因 = en.請求_利用者JOB_定義.エラー_なし
                .ErrMsg = ""

                .Is予防 = False
                .Is他事業所 = False
                .保険者番号 = ""
                .被保険者番号 = ""
                .要介護度 = ""

                ' A blank key marks a deleted user first; a blank insured number is checked only
                ' after that.
                If (U.PK_Key = "") Then
                    .エラー要因 = en.請求_利用者JOB_定義.エラー_削除された利用者
                    .ErrMsg = "削除された利用者です"
                ElseIf (H.HihoNo = "") Then
                    ' Users with any medical coverage, or residents of the elderly-housing
                    ' version, keep no error despite the blank insured number.
                    If (H_MedEx.Count = 0) AndAlso (LMedEx.Count = 0) Then
                        If (U.Is高齢者住宅版_入居の利用者 = False) Then
                            ' The card is fetched again for a far-future date only so that its
                            ' period can be added to the message.
                            H = U.GetHokensyoInf(#12/31/2099#)
                            .エラー要因 = en.請求_利用者JOB_定義.エラー_被保_なし
                            .ErrMsg = "被保険者証が存在しません"
                            If (H.HihoNo <> "") Then
                                .ErrMsg &= "(" & d日付関係.和暦簡略Dot表示YMD(H(False)) & " ～ " &
                                        d日付関係.和暦簡略Dot表示YMD(H.syuryoBi(False)) & ")"
                            End If
                        End If
                    End If
                Else

                    .Is予防 = H.IsYobo
                    .Is他事業所 = H.IsTajigyosyo
                    .保険者番号 = H.HokensyaNo
                    .被保険者番号 = H.HihoNo
                    .要介護度 = H.Yokaigodo
                    ._p申請区分 = H.SinseiKubun

                    If 0 = H_MedEx.Count AndAlso 0 = LMedEx.Count Then
                        If Mid(H.HihoNo, 1, 1) = "H" Then
                            '訪問看護でありえない
                        End If
                        ' With no medical coverage, the application category must contain 認定, その他
                        ' or 申請中; any other value sets the category error.
                        If 0 < InStr(H.SinseiKubun, "認定") Then
                        Else
                            If 0 < InStr(H.SinseiKubun, "その他") Then
                            Else
                                If 0 < InStr(H.SinseiKubun, "申請中") Then
                                Else
                                    .エラー要因 = en.請求_利用者JOB_定義.エラー_被保険者証_申請区分
                                End If
                            End If
                        End If
                    End If
                End If

                If (.エラー要因 = en.請求_利用者JOB_定義.エラー_なし) Then
                End If

                ' Only rows still free of errors are preselected for calculation.
                If (.エラー要因 = en.請求_利用者JOB_定義.エラー_なし) Then
                    .Is選択済み = True
                End If
            End With

            R.Add(J)

        Next

        R = R

        Call R.Sort(New cCashComparer(Of cデータ_請求手順_利用者別)(FCLib.en.ソート順.なし))
        ' Billing error data is set on the whole list after sorting.
        Call cデータ_請求手順_利用者別.Set請求エラー情報(i対象年月日, R)

        Return R

    End Function

    ''' <summary>
    ''' The output list is cleared and refilled only when the engine reports completion; if the run
    ''' is interrupted, it is left as passed in.
    ''' </summary>
    Public Shared Sub s_Calc請求計算(ByVal i計算対象利用者_リスト As List(Of cデータ_請求手順_利用者別),
                                ByVal i対象年月 As Integer,
                                ByVal o請求計算結果_利用者リスト As List(Of cデータ_請求_利用者請求書),
                                Optional ByVal hide進捗状況Progress As Boolean = False)

        Dim p As New c印刷_利用者請求書
        ' Each service type with a company office list is flagged together with its prevention
        ' counterpart.
        Dim SvcT_SV As New _SS(Of Boolean)(True)
        For Each K In mCashManager.mJisyaJoho.GetList_全サービス種類の自社事業所()
            Dim SvcT = K.Key
            If ("" <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(SvcT)) Then
                SvcT_SV(SvcT) = True
                SvcT_SV(c請求_基本.Get居宅To予防_サービス種類(SvcT)) = True
            End If
        Next
        If (mWelnolio_PropIni.IsDebug_訪問看護_医療保険) Then
            ' The debug flag also enables service type "03".
            SvcT_SV(Format(3, "00")) = True
        End If
        ' The interrupt flag is shared state, so it is reset before the run and read after it.
        c印刷_利用者請求書.Is処理中断 = False

        Dim V10集計適用 As Boolean = False
        ' V10 aggregation applies only when the target month is exactly 201910.
        If (i対象年月 = 201910) Then
            V10集計適用 = True
        End If
        Call p.Exec利用者請求書印刷_請求計算(i対象年月,
                                                i計算対象利用者_リスト.ToArray,
                                                SvcT_SV,
                                                False,
                                                True, hide進捗状況Progress, V10集計適用)

        If (c印刷_利用者請求書.Is処理中断) Then Return
        If (c印刷_利用者請求書.Is処理完了) Then
            Call o請求計算結果_利用者リスト.Clear()
            For Each I As cデータ_請求_利用者請求書 In c印刷_利用者請求書.請求書データ_リスト
                Call o請求計算結果_利用者リスト.Add(I)
            Next
        End If
    End Sub

End Class


Public Class TMS_請求計算

End Class
