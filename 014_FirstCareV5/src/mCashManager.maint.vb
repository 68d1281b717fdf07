Imports FirstCareV5

Namespace Global.FCLib

    Partial Public Module mCashManager

        ''' <summary>The insurer of the number from the insurer cache; Nothing when there is none.</summary>
        Public Function Get保険者_From保険者番号(ByVal i保険者番号 As String) As cデータ_保険者
            Dim h As cデータ_保険者 = Nothing
            If i保険者番号 IsNot Nothing Then mDicHokensya.TryGetValue(i保険者番号, h)
            Return h
        End Function

        ''' <summary>
        ''' After a save of the insurers' 総合事業 unit prices: stamps them and reloads
        ''' cデータ_登録情報_総合事業単価.総合事業単価Listキャッシュ (isStampOnly: stamp only).
        ''' </summary>
        Public Sub Update管理情報_総合事業単価(ByVal adoObj As cAdo, ByVal isStampOnly As Boolean)
            Write管理情報Stamp(adoObj, "総合事業単価_更新日")
            If isStampOnly Then Exit Sub
            Dim list As New List(Of cデータ_登録情報_総合事業単価)
            adoObj.GetRs_SelectAll("M_登録情報_総合事業単価", "", "")
            Do While Not adoObj.EOF
                Dim w As New cデータ_登録情報_総合事業単価
                w.LoadData_Ado(adoObj)
                list.Add(w)
                adoObj.MoveNext()
            Loop
            cデータ_登録情報_総合事業単価.総合事業単価Listキャッシュ = list
        End Sub

    End Module

End Namespace
