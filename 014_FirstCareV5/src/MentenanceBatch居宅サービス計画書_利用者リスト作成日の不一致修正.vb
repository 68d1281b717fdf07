' Sets each user's サービス計画書_最新作成日 to the latest S計画変更日 among that user's non-deleted 計画書1 rows.
' This is done with a single UPDATE ... FROM join run on the locked connection.
Option Strict On
Option Explicit On

Imports FCLib

Public Class MentenanceBatch居宅サービス計画書_利用者リスト作成日の不一致修正
    Inherits AbstractMentenanceBatch

    ''' <summary>更新：利用者のサービス計画書_最新作成日を計画書1の最新の計画変更日に合わせる</summary>
    ''' <remarks></remarks>
    Protected Overrides Sub execute(Optional ByVal lblMsg As Label = Nothing, Optional ByVal pbar As ProgressBar = Nothing)

        Dim adoObj As cAdo = mLock.LockDB()

        Dim Sql As String
        ' The inner join skips users who have no such rows. Under SQL NULL rules, a NULL 最新作成日
        ' fails the <> test and stays unchanged.
        Sql = "update M_利用者_個人 set サービス計画書_最新作成日 = T2.MaxDate From M_利用者_個人" _
                  & " INNER Join (Select FK_利用者,Max(S計画変更日) As MaxDate  From T_サービス計画_居宅_計画書1 " _
                  & " Where レコード削除情報 Is null group by FK_利用者 ) As T2 ON T2.FK_利用者 = M_利用者_個人.PK_利用者" _
                  & " Where サービス計画書_最新作成日 <> T2.MaxDate"

        adoObj.ExecCmd(Sql, False)
        mLock.UnLockDB(adoObj)

    End Sub

    Protected Overrides ReadOnly Property 管理情報_対象フィールド名 As String
        Get
            Return "データ更新情報_居宅サービス計画書_利用者リスト作成日の不一致修正"
        End Get
    End Property

End Class
