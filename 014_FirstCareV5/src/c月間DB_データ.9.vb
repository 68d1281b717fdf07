Partial Public Class c月間DB_データ


#Disable Warning BC42105 ' 関数には、すべてのコード パスで値が返されるわけではありません
#Disable Warning BC42105 ' 関数には、すべてのコード パスで値が返されるわけではありません

#Region "SaveData()"
    'サービス内容、試算内容別ともにテーブル名以外は同一。
    'テーブル名を渡し、SqlSaveを作成し、更新する
    ''' <summary>
    ''' Writes this record's fields into adoObj; type only chooses the plan or the actual key column
    ''' names.
    ''' </summary>
    Public Sub SaveData_Ado(ByVal adoObj As FCLib.cAdo, ByVal type As FCLib.en.プランまたは実績)
        FCLib.fc._Assert(FK_利用者 <> "", "FK_利用者が未設定")
        FCLib.fc._Assert(FK_XXメイン <> "", "FK_XXメインが未設定")

        ' A key is made from the client's name only when none is set, so an existing record keeps
        ' its key.
        If "" = PK_XX居宅月間 Then
            Dim cas利用者 = mCashManager.Get利用者情報(FK_利用者)
            PK_XX居宅月間 = Me.Getレコード名(cas利用者.simei)
        End If

        対象_サービス種類 = Replace(c請求_基本.Getサービス種類名称(Me.対象_サービス種類, en.Getサービス種類名称_オプション.番号つき, False), ":", ".")

        Dim T As System.Type = Me.GetType
        ' The field list is Shared, so it is fetched once and reused by every instance.
        If UBound(mPublicFieldList) < 0 Then
            mPublicFieldList = mClassPool.GetClassPool(T)
        End If
        For Each F As System.Reflection.FieldInfo In mPublicFieldList
            With F
                Dim key = cデータ_基本.Convertフィールド名(FCLib.en.フィールド名_変換モード.レコードプール型からデータ型へ, .Name)
                ' Only String, Int32 and DateTime fields are written; other field types are
                ' skipped.
                If .FieldType.Name = "String" Then
                    adoObj.SetString(key, CStr(.GetValue(Me)))
                ElseIf .FieldType.Name = "Int32" Then
                    adoObj.SetInt(key, CInt(.GetValue(Me)))
                ElseIf .FieldType.Name = "DateTime" Then
                    adoObj.SetDate(key, FCLib.DateJp.CDate(.GetValue(Me)))
                End If
            End With
        Next

        'サービスごとの項目
        If type = FCLib.en.プランまたは実績.プラン Then
            adoObj.SetString("PK_プラン_居宅月間", PK_XX居宅月間)
            adoObj.SetString("FK_プラン_メイン", FK_XXメイン)
        Else
            adoObj.SetString("PK_実績_居宅月間", PK_XX居宅月間)
            adoObj.SetString("FK_実績_メイン", FK_XXメイン)
        End If

        mレコード更新情報 = FCLib.fc.d日付関係.西暦YMDHMS(FCLib.fc.d日付関係.当日(False))

    End Sub

#End Region

    ''' <summary>
    ''' A new record key for this schedule row: the user's name, the main key and a fresh GUID's first
    ''' twelve characters, so rows made in one run never share a key.
    ''' </summary>
    Public Function Getレコード名(ByVal i氏名 As String) As String
        Return i氏名 & "_" & FK_XXメイン & "_" & Guid.NewGuid().ToString("N").Substring(0, 12)
    End Function

#Enable Warning BC42105 ' 関数には、すべてのコード パスで値が返されるわけではありません
#Enable Warning BC42105 ' 関数には、すべてのコード パスで値が返されるわけではありません

End Class
