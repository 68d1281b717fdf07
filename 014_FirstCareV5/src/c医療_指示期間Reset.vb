''' <summary>
''' Trims a patient's instruction periods and special-instruction periods to the current month,
''' editing the ByRef start/end pairs in place. A special instruction displaces the ordinary ones,
''' any period not overlapping the month is cleared, and a surviving second period moves into an
''' empty first slot.
''' </summary>
Public Class c医療_指示期間Reset
    Public Sub reset指示期間(ByVal arg当月_月初 As DateTime, ByVal arg当月_月末 As DateTime, _
                              ByRef arg指示_開始 As DateTime, ByRef arg指示_終了 As DateTime, _
                              ByRef arg指示２_開始 As DateTime, ByRef arg指示２_終了 As DateTime, _
                              ByRef arg特指示_開始 As DateTime, ByRef arg特指示_終了 As DateTime, _
                              ByRef arg特指示２_開始 As DateTime, ByRef arg特指示２_終了 As DateTime)
        '----------------------------------------------------------------------------
        '　　　指示期間クリア
        '----------------------------------------------------------------------------

        ' 特指示がある場合は指示期間を　クリアする。
        If Not FCLib.mAdo.isNullDate(arg特指示_開始) OrElse Not FCLib.mAdo.isNullDate(arg特指示２_開始) Then
            ' This clearing uses the special starts before the month-overlap checks below, so a
            ' special instruction lying outside the month still clears instruction 1.
            arg指示_開始 = Nothing
            arg指示_終了 = Nothing
            ' Instruction 2 survives only if it starts after both special periods have ended.
            If arg特指示_終了 < arg指示２_開始 AndAlso arg特指示２_終了 < arg指示２_開始 Then

            Else
                arg指示２_開始 = Nothing
                arg指示２_終了 = Nothing
            End If
        End If

        ' 当月と特指示が重なっていない場合は特指示をクリアする。
        If FCLib.fc.d日付関係.Isお互いの期間が重なっている(arg特指示_開始, arg特指示_終了, arg当月_月初, arg当月_月末, True) Then

        Else
            arg特指示_開始 = Nothing
            arg特指示_終了 = Nothing
        End If
        If FCLib.fc.d日付関係.Isお互いの期間が重なっている(arg特指示２_開始, arg特指示２_終了, arg当月_月初, arg当月_月末, True) Then
            ' A surviving second special period moves into an empty first slot, just as the
            ' ordinary instructions do at the end.
            If FCLib.mAdo.isNullDate(arg特指示_開始) Then
                arg特指示_開始 = arg特指示２_開始
                arg特指示_終了 = arg特指示２_終了
                arg特指示２_開始 = Nothing
                arg特指示２_終了 = Nothing
            End If
        Else
            arg特指示２_開始 = Nothing
            arg特指示２_終了 = Nothing
        End If

        ' 指示の期間の月が当月でない場合はクリアする。
        If FCLib.fc.d日付関係.Isお互いの期間が重なっている(arg指示_開始, arg指示_終了, arg当月_月初, arg当月_月末, True) Then

        Else
            arg指示_開始 = Nothing
            arg指示_終了 = Nothing
        End If
        If FCLib.fc.d日付関係.Isお互いの期間が重なっている(arg指示２_開始, arg指示２_終了, arg当月_月初, arg当月_月末, True) Then

        Else
            arg指示２_開始 = Nothing
            arg指示２_終了 = Nothing
        End If
        ' 指示１にデータがない場合に指示１にデータをコピーする
        If FCLib.mAdo.isNullDate(arg指示_開始) AndAlso Not FCLib.mAdo.isNullDate(arg指示２_開始) Then
            arg指示_開始 = arg指示２_開始
            arg指示_終了 = arg指示２_終了
            arg指示２_開始 = Nothing
            arg指示２_終了 = Nothing
        End If

    End Sub
End Class
