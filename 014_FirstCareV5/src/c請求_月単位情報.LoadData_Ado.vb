Partial Public Class c請求_月単位情報

    ''' <summary>
    ''' Reads the current row of T_予定管理_月単位情報 (プラン) or T_実績管理_月単位情報 (実績): the public fields from
    ''' the columns of the same names, and the key, month and state from the table's own columns
    ''' (PK_プラン_メイン, ケアプラン_対象年月, ケアプラン_状態 / PK_実績_メイン, 実績_対象年月, 実績_状態).
    ''' </summary>
    Public Sub LoadData_Ado(ByVal adoObj As FCLib.cAdo, ByVal isプランor実績 As FCLib.en.プランまたは実績)
        adoObj.Load_1レコード(Me, MyPublicFields)
        If isプランor実績 = FCLib.en.プランまたは実績.実績 Then
            Me.PK_XXメイン = adoObj.GetString("PK_実績_メイン")
            Me.XX_対象年月 = adoObj.GetInt("実績_対象年月")
            Me.XX_状態 = adoObj.GetString("実績_状態")
        Else
            Me.PK_XXメイン = adoObj.GetString("PK_プラン_メイン")
            Me.XX_対象年月 = adoObj.GetInt("ケアプラン_対象年月")
            Me.XX_状態 = adoObj.GetString("ケアプラン_状態")
        End If
    End Sub

    ''' <summary>
    ''' Data saved by the older version keeps the 77 medical home-nursing reduction in the month-level field even
    ''' when the month has pro-rated periods. Once the periods are set (Make初期_日割情報), that value moves to each
    ''' period that has none, the way _p日割も考慮_医療訪問看護減算 stores a value for a period.
    ''' </summary>
    Public Sub s_Set旧バージョンの医療訪問看護減算の日割情報()
        If String.IsNullOrEmpty(対象_77_医療訪問看護減算) Then Exit Sub
        Dim is日割あり As Boolean = False
        If 0 < FCLib.mAdo.Null2Int(対象_77_給付単位_日割1_開始日) Then
            is日割あり = True
            If String.IsNullOrEmpty(対象_77_医療訪問看護減算_日割1) Then 対象_77_医療訪問看護減算_日割1 = 対象_77_医療訪問看護減算
        End If
        If 0 < FCLib.mAdo.Null2Int(対象_77_給付単位_日割2_開始日) Then
            is日割あり = True
            If String.IsNullOrEmpty(対象_77_医療訪問看護減算_日割2) Then 対象_77_医療訪問看護減算_日割2 = 対象_77_医療訪問看護減算
        End If
        If 0 < FCLib.mAdo.Null2Int(対象_77_給付単位_日割3_開始日) Then
            is日割あり = True
            If String.IsNullOrEmpty(対象_77_医療訪問看護減算_日割3) Then 対象_77_医療訪問看護減算_日割3 = 対象_77_医療訪問看護減算
        End If
        If is日割あり Then 対象_77_医療訪問看護減算 = ""
    End Sub

End Class
