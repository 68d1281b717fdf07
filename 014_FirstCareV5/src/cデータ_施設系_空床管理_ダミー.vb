' Holds placeholder classes: a data class that reports its own runtime type, and a schedule
' deletion method that only shows a message.
Imports SeltaLor
Imports FCLib

Public Class cデータ_施設系_空床管理_ダミー
    Inherits cデータ_基本

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function


End Class
Public Class c居宅系_スケジュールの月展開

    Public Function 個別利用者_部屋予約時のスケジュール削除(adoObj As cAdo, iFK_利用者 As String, i開始年月日 As Date, i終了年月日 As Date, iサービス種類 As String) As Boolean

        MsgBox("個別利用者_部屋予約時のスケジュール削除() Called!")

        ' Reports success even though no schedule is deleted.
        Return True
    End Function
End Class
