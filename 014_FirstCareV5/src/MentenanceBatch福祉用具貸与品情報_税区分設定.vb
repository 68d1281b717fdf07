' Sets 税区分 to 非課税 on the rows of M_登録情報_福祉用具 and records a log entry for each row it writes.
Option Strict On
Option Explicit On

Imports FCLib

Public Class MentenanceBatch福祉用具貸与品情報_税区分設定
    Inherits AbstractMentenanceBatch

    ''' <summary>更新</summary>
    ''' <remarks></remarks>
    Protected Overrides Sub execute(Optional ByVal lblMsg As Label = Nothing,
                                    Optional ByVal pbar As ProgressBar = Nothing)

        Dim adoObj As cAdo = mLock.LockDB()
        ' The empty WHERE selects all rows, so rows that are already 非課税 are rewritten and logged
        ' again.
        For Each ado As cAdo In New SelectUpdate("M_登録情報_福祉用具", "", adoObj)
            adoObj.SetString("税区分", "非課税")

            '抹消線を入れる。
            cデータ_基本.s_Putログ更新情報_ログ情報に直接書込み(ado, String.Format("メンテナンスで更新:税区分→{0}", "非課税"))

            adoObj.Update()
        Next

        mLock.UnLockDB(adoObj)

    End Sub

    Protected Overrides ReadOnly Property 管理情報_対象フィールド名 As String
        Get
            Return "データ更新情報_福祉用具貸与品情報_税区分設定"
        End Get
    End Property
End Class
