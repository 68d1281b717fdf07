Partial Public Class c請求_利用者情報

    ''' <summary>
    ''' One line of the service slip after 提供票データリスト_マージ has paired a planned row with its actual row.
    ''' A side with no row of its own holds an empty c請求_基本 (no office, no service code).
    ''' </summary>
    Public Class 提供票_予定と実績_マージ後の１行

        Public 予定_提供票 As c請求_基本
        Public 実績_提供票 As c請求_基本

        ''' <summary>
        ''' The preferred side (actual when is実績を優先, else planned); the other side when the preferred one
        ''' is missing or empty.
        ''' </summary>
        Public Function _Getできる限り実績の情報(ByVal is実績を優先 As Boolean) As c請求_基本
            Dim r優先 As c請求_基本 = If(is実績を優先, 実績_提供票, 予定_提供票)
            Dim rその他 As c請求_基本 = If(is実績を優先, 予定_提供票, 実績_提供票)
            If Is空の行(r優先) AndAlso rその他 IsNot Nothing Then Return rその他
            Return r優先
        End Function

        Default Public ReadOnly Property Item(ByVal is実績を優先 As Boolean) As c請求_基本
            Get
                Return _Getできる限り実績の情報(is実績を優先)
            End Get
        End Property

        ''' <summary>Option rows and the 特地/中山間, 処遇改善 and 特定処遇改善 add-on rows.</summary>
        Public ReadOnly Property Isオプション行Or特地中山間処遇改善加算行 As Boolean
            Get
                Dim r As c請求_基本 = _Getできる限り実績の情報(False)
                If r Is Nothing Then Return False
                Return r.Isオプション行 OrElse r.Is特地加算行や中山間地域行 OrElse r.Is介護職員処遇改善加算行 OrElse r.Is介護職員等特定処遇改善加算行
            End Get
        End Property

        Private Shared Function Is空の行(ByVal i行 As c請求_基本) As Boolean
            Return i行 Is Nothing OrElse ("" = i行.FK_事業所 AndAlso "" = i行.サービスコード)
        End Function

    End Class

End Class
