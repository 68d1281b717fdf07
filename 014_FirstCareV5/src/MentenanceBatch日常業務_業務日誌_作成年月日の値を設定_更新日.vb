' Fills 作成年月日 from 年月日 on every T_日常業務_業務日誌_基本 row whose ひな型番号 is NULL, row by row on the locked
' connection.
Option Strict On
Option Explicit On

Imports FCLib

Public Class MentenanceBatch日常業務_業務日誌_作成年月日の値を設定_更新日
    Inherits AbstractMentenanceBatch

    ''' <summary>更新　日常業務_業務日誌_作成年月日の値を設定</summary>
    ''' <remarks></remarks>
    Protected Overrides Sub execute(Optional ByVal lblMsg As Label = Nothing,
                                    Optional ByVal pbar As ProgressBar = Nothing)

        Dim adoObj As cAdo = mLock.LockDB()
        For Each ado As cAdo In New SelectUpdate("T_日常業務_業務日誌_基本", "ひな型番号 IS NULL", adoObj)
            ' Rows that have a ひな型番号 are excluded by the WHERE, so their 作成年月日 is left as it is.
            adoObj.SetDate("作成年月日", adoObj.GetDate("年月日"))
            adoObj.Update()
        Next

        mLock.UnLockDB(adoObj)

    End Sub

    Protected Overrides ReadOnly Property 管理情報_対象フィールド名 As String
        Get
            Return "データ更新情報_日常業務_業務日誌_作成年月日の値を設定_更新日"
        End Get
    End Property

End Class
