Partial Public Class c請求_月単位情報

    ''' <summary>
    ''' The 76 schedule whose pop-up just closed (sp), and the filter that picks the office's other 76 weekly rows,
    ''' which take its same-building reduction (Set月単位情報_吹き出しClosed直後_週間スケジュール).
    ''' </summary>
    Private Class clsp同一建物居住減算制限
        ''' <summary>A c月間スケジュール76_定期巡回随時訪問介護看護 (its 76 members are read late-bound).</summary>
        Public sp As Object

        Public Function is訪問_定期巡回随時対応型訪問介護看護_同一建物居住減算_20人以上50人以下_(ByVal i週間 As c週間DB_データ) As Boolean
            Return 76 = i週間.Intサービス種類 AndAlso sp.FK_事業所 = i週間.FK_サービス事業所
        End Function
    End Class

End Class
