' Handles subsidy rows of M_利用者情報_公費 whose 制度 is '81:1' and that have no 種類73_小規模多機能 value. For
' those rows it turns on both 種類73_小規模多機能 and 種類11_訪問介護 and writes a log entry for the row. Rows
' that are already set are left as they were but are still passed to Update.
Option Strict On
Option Explicit On

Imports FCLib

Public Class MentenanceBatch公費情報_16原爆_小規模多機能を有効
    Inherits AbstractMentenanceBatch

    ''' <summary>更新：原爆の公費で小規模多機能の種類を有効にする</summary>
    ''' <remarks></remarks>
    Protected Overrides Sub execute(Optional ByVal lblMsg As Label = Nothing,
                                    Optional ByVal pbar As ProgressBar = Nothing)

        Dim adoObj As cAdo = mLock.LockDB()

        '１）「原爆」の制度を持つ人をリストアップする
        For Each w_Ado As cAdo In New SelectUpdate("M_利用者情報_公費", "制度 = '81:1'", adoObj)
            ' IsNullOrEmpty treats a missing value and "" alike, so either one gets both flags
            ' set.
            If String.IsNullOrEmpty(adoObj.GetString("種類73_小規模多機能")) Then
                '原爆で小規模多機能が設定されてない時の条件
                adoObj.SetString("種類73_小規模多機能", "1")    '73．小規模多機能　を種類を有効にする。
                adoObj.SetString("種類11_訪問介護", "1")        '11 訪問介護を設定する

                '抹消線を入れる。
                cデータ_基本.s_Putログ更新情報_ログ情報に直接書込み(w_Ado, "")
            End If
            adoObj.Update()
        Next

        mLock.UnLockDB(adoObj)
    End Sub

    Protected Overrides ReadOnly Property 管理情報_対象フィールド名 As String
        Get
            Return "データ更新情報_公費情報_16原爆_小規模多機能を有効"
        End Get
    End Property


End Class
