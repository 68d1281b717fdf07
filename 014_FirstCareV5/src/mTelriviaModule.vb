' Holds the selected key of each plan document type as shared strings and updates a user's
' M_利用者_個人 row. One routine stamps a count and date there; another derives the instruction-link
' flag from the user's plan rows and writes it to cache and table.
Imports FCLib

Module mTelriviaModule
    Public m提供計画書_指示書SelectedKey As String = ""
    Public m提供計画書_計画書SelectedKey As String = ""
    Public m提供計画書_記録書ⅠSelectedKey As String = ""
    Public m提供計画書_記録書ⅡSelectedKey As String = ""
    Public m提供計画書_報告書SelectedKey As String = ""
    Public m提供計画書_情報提供書SelectedKey As String = ""
    Public m提供計画書_削除用SelectedKey As String = ""

    ''' <summary>
    ''' Doubles single quotes so a value fits inside the '...' filter literals; Nothing becomes
    ''' empty, e.g. O'Neil gives O''Neil.
    ''' </summary>
    Private Function SqlQuote(ByVal iValue As String) As String
        Return If(iValue, "").Replace("'", "''")
    End Function

    ''' <summary>
    ''' 帳票作成日付を設定する ※訪問看護用
    ''' </summary>
    ''' <param name="iCntField"></param>
    ''' <param name="iCnt"></param>
    ''' <param name="iDateField"></param>
    ''' <param name="iDate"></param>
    ''' <param name="i引継ぎadoobj"></param>
    ''' <param name="iUserKey">空白の時、選択中の利用者PKになる</param>
    Public Sub 利用者個人_訪問看護帳票作成日_update(ByVal iCntField As String, ByVal iCnt As Integer, ByVal iDateField As String, ByVal iDate As Date, _
                                      ByVal i引継ぎadoobj As cAdo, _
                                      Optional ByVal iUserKey As String = "")
        ' An empty iUserKey falls back to the selected user's key.
        Dim userkey = mFirstCare_共通情報.Selected利用者Key
        If "" <> iUserKey Then
            userkey = iUserKey
        End If
        ' Only the first matching row is changed because of Exit For; no match changes nothing.
        For Each WK利用者_個人 As cAdo In New SelectUpdate("M_利用者_個人", _
                                                           String.Format("[PK_利用者] = '{0}'", SqlQuote(userkey)), _
                                                           i引継ぎadoobj)
            PropLog.Debugログ出力(WK利用者_個人.PreviousSqlText)

            WK利用者_個人.SetDate(iDateField, iDate)
            WK利用者_個人.SetInt(iCntField, iCnt)
            WK利用者_個人.Update()
            Exit For
        Next
    End Sub
    Public Sub s_Update指示書状況(ByVal iFK_利用者 As String, ByVal iadoobj As cAdo)
        If iadoobj Is Nothing Then
            Exit Sub
        End If

        Dim drow As Boolean = False
        ' Skips a row only when its instruction period lacks a date while an infusion date is set;
        ' the first other row sets drow, so no such row leaves False.
        For Each cAdo1 As cAdo In New SelectAll("T_サービス計画_提供_訪問看護指示書", String.Format("[FK_利用者] = '{0}'", SqlQuote(iFK_利用者)), "", iadoobj)
            If (mAdo.isNullDate(cAdo1.GetDate("指示書期間_開始")) OrElse mAdo.isNullDate(cAdo1.GetDate("指示書期間_終了"))) _
                AndAlso ((Not mAdo.isNullDate(cAdo1.GetDate("点滴期間_開始"))) _
                OrElse (Not mAdo.isNullDate(cAdo1.GetDate("点滴期間_終了")))) Then
                Continue For
            End If
            drow = True

            Exit For
        Next

        ' The cached record is set before the table row, and the table write is skipped when no
        ' row matches.
        Dim c利用者 As cCashRiyosya = mCashManager.Get利用者情報(iFK_利用者)
        c利用者.提供サービス計画_訪問看護_指示書紐付け可能 = drow

        iadoobj.GetRs_Update("M_利用者_個人", String.Format("[PK_利用者] = '{0}'", SqlQuote(iFK_利用者)))
        If iadoobj.EOF = False Then
            iadoobj.SetBoolean("提供サービス計画_訪問看護_指示書紐付け可能", c利用者.提供サービス計画_訪問看護_指示書紐付け可能)
            iadoobj.Update()
        End If

    End Sub


    Public Function m更新期限カラー設定_提供S計画_訪問看護(d As Date) As Drawing.Color
        Dim fc As Drawing.Color = mBrivariaModule.Get更新期限カラー("グレー")

        ' The color for 青 is returned whatever d is.
        fc = mBrivariaModule.Get更新期限カラー("青")

        Return fc
    End Function
End Module
