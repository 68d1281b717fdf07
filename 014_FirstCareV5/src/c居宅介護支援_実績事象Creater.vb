''' <summary>
''' Writes one monthly record of office-level add-on and reduction settings for home care support.
''' It returns early when the month already has a value for item 44. Otherwise it takes the settings
''' from the office registered for service type 43, or falls back to "none" values, and sets
''' isAppend_実績事象 after saving.
''' </summary>
Public Class c居宅介護支援_実績事象Creater
    Public isAppend_実績事象 As Boolean

    Public Sub New()
        Me.isAppend_実績事象 = False
    End Sub

    Public Sub createWith事業所の体制値(ByRef adoObj As FCLib.cAdo, ByVal w当月1日 As Date)
        Dim s特定事業所集中減算 As String = ""
        Dim s中山間地域等 As String = ""
        Dim s特定事業所加算 As String = ""
        Dim s特定事業所加算Ⅳ As String = ""

        mCashManager.GetJissekiJisyo_Inf_支援_集中減算44_中山間事業所48_事業所加算49(w当月1日, 44, s特定事業所集中減算)
        If (String.IsNullOrEmpty(s特定事業所集中減算)) = False Then Return

        Dim 兼務ではない方のサービス = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(43))
        If "" <> 兼務ではない方のサービス.PK_サービス事業者 Then
            s特定事業所集中減算 = IIf(String.IsNullOrEmpty(兼務ではない方のサービス.詳細_サービス計画_特定事業所集中減算), cVal._1なし, 兼務ではない方のサービス.詳細_サービス計画_特定事業所集中減算)
            s特定事業所加算 = 兼務ではない方のサービス.詳細_サービス計画_特定事業所加算

            ' Add-on IV is copied only for months from the literal cutoff onward, and only when
            ' the add-on level parses to 2 or more. Otherwise it is "none".
            If (#2019/04/01# <= w当月1日) AndAlso (2 <= FCLib.fc.ToInt(兼務ではない方のサービス.詳細_サービス計画_特定事業所加算, False)) Then
                s特定事業所加算Ⅳ = 兼務ではない方のサービス.詳細_サービス計画_特定事業所加算Ⅳ
            Else
                s特定事業所加算Ⅳ = cVal._1なし
            End If

            s中山間地域等 = 兼務ではない方のサービス.詳細_サービス計画_中山間地域事業所
        Else
            s特定事業所集中減算 = cVal._1なし
            s特定事業所加算 = cVal._1なし
            s特定事業所加算Ⅳ = cVal._1なし
            s中山間地域等 = cVal._1なし
        End If

        With New cデータ_実績事象
            .TaisyoBi = w当月1日
            .TaisyoService(44) = s特定事業所集中減算
            .TaisyoService(48) = s中山間地域等
            .TaisyoService(49) = s特定事業所加算

            .種類43_サービス計画_特定事業所加算Ⅳ = s特定事業所加算Ⅳ

            ' The recordset is opened with a filter on a null update key before the record is
            ' saved through it.
            adoObj.GetRs_Update("T_実績管理_月単位_加減算情報", "[更新キー] Is Null")
            .SaveData_Ado_居宅介護支援_加減算(adoObj)
            Me.isAppend_実績事象 = True
        End With
    End Sub


End Class
