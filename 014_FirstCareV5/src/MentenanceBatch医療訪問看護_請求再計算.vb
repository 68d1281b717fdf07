' Recomputes the stored medical home-nursing billing totals for every monthly record from April
' 2018 onward. It runs first for the 予 tables and then for the 実 tables. reCalculate医療請求金額 reads
' the matching monthly rows into a list, rebuilds a c医療_請求_利用者情報 for each from its 作成メインID, runs
' the two billing calculations, and saves four totals back to the row with that FK_メイン. Progress
' is reported through SetProgressBarProp.
Option Strict On
Option Explicit On

Imports FCLib

Public Class MentenanceBatch医療訪問看護_請求再計算
    Inherits AbstractMentenanceBatch

    ''' <summary>再計算する</summary>
    ''' <remarks></remarks>
    Protected Overrides Sub execute(Optional ByVal lblMsg As Label = Nothing,
                                    Optional ByVal pbar As ProgressBar = Nothing)

        Dim adoObj As cAdo = mLock.LockDB()
        ' Both passes share the locked connection, and the 予 pass completes before the 実 pass
        ' starts.
        reCalculate医療請求金額(adoObj, fc.d日付関係.西暦YM_Int(#4/1/2018#), en.プランまたは実績.予, lblMsg, pbar)
        reCalculate医療請求金額(adoObj, fc.d日付関係.西暦YM_Int(#4/1/2018#), en.プランまたは実績.実, lblMsg, pbar)

        mLock.UnLockDB(adoObj)
    End Sub

    ''' <summary>再計算</summary>
    ''' <param name="arg対象年月"></param>
    ''' <remarks></remarks>
    Private Sub reCalculate医療請求金額(adoObj As cAdo, arg対象年月 As Integer, argプランまたは実績 As en.プランまたは実績, Optional ByVal lblMsg As Label = Nothing, Optional ByVal pbar As ProgressBar = Nothing)
        Dim w請求_月単位情報List As New List(Of c医療_請求_月単位情報)
        '読込
        Dim statusMsgRed = String.Format("訪問看護（医療）請求再計算 {0}を読込中", argプランまたは実績.ToString)
        Dim statusMsgWrite = String.Format("訪問看護（医療） {0}の再計算の結果を保存中", argプランまたは実績.ToString)

        Dim counter As Integer = 0
        ' In the first phase, the whole selection is read into the list before any record is
        ' recalculated. The save phase then opens its own SelectUpdate per record rather than
        ' writing during this enumeration.
        For Each w_ADO As cAdo In New SelectUpdate(c医療_請求_月単位情報._TBL名(argプランまたは実績), String.Format("[対象年月] >= '{0}'", arg対象年月), adoObj)
            SetProgressBarProp(lblMsg, pbar, counter, w_ADO.RecordCount, statusMsgRed)
            Dim w As New c医療_請求_月単位情報(adoObj.GetString("FK_利用者"), adoObj.GetInt("対象年月"))
            w.LoadData_Ado(w_ADO)
            w請求_月単位情報List.Add(w)
            counter += 1
            SetProgressBarProp(lblMsg, pbar, counter, w_ADO.RecordCount, statusMsgRed)
        Next

        ''保存
        counter = 0
        For Each w As c医療_請求_月単位情報 In w請求_月単位情報List
            SetProgressBarProp(lblMsg, pbar, counter, w請求_月単位情報List.Count, statusMsgWrite)

            Dim 作成メインID = w.FK_メイン
            ' 対象年月 is split as yyyyMM text to give the first day of the billing month, so 201804
            ' gives year 2018 and month 4.
            Dim w対象年月_年 As Integer = CInt(Mid(CStr(w.対象年月), 1, 4))
            Dim w対象年月_月 As Integer = CInt(Mid(CStr(w.対象年月), 5, 2))
            Dim w請求クラス As New c医療_請求_利用者情報()
            '請求情報の再計算
            w請求クラス.InitLoad(w.FK_利用者, New Date(w対象年月_年, w対象年月_月, 1),
                                     en.請求_初期DB読込み_オプション.作成メインIDから,
                                     作成メインID,
                                     作成メインID,
                                     True)

            ' The billing calculation runs before the invoice calculation for the same plan or
            ' actual kind. The _合計 totals are read only after both have run.
            w請求クラス.calc請求計算_医療()
            w請求クラス.Calc医療_請求計算_利用者請求書など(argプランまたは実績)

            For Each w_ADO As cAdo In New SelectUpdate(c医療_請求_月単位情報._TBL名(argプランまたは実績), String.Format("[FK_メイン] = '{0}'", 作成メインID), adoObj)
                With w請求クラス
                    ' Only the monthly info matching this pass is filled and saved. For any other
                    ' enum value nothing is copied, but the row is still updated.
                    If argプランまたは実績 = en.プランまたは実績.予 Then
                        .DB月単位情報_予定.請求金額 = w請求クラス._合計_請求金額
                        .DB月単位情報_予定.保険給付額 = w請求クラス._合計_保険分
                        .DB月単位情報_予定.公費請求額 = w請求クラス._合計_公費分
                        .DB月単位情報_予定.利用者負担額 = w請求クラス._合計_利用者負担分
                        .DB月単位情報_予定.convert疾病等の有無_有To別表7()
                        .DB月単位情報_予定.SaveData_Ado(w_ADO, True)
                    ElseIf argプランまたは実績 = en.プランまたは実績.実 Then
                        .DB月単位情報_実績.請求金額 = w請求クラス._合計_請求金額
                        .DB月単位情報_実績.保険給付額 = w請求クラス._合計_保険分
                        .DB月単位情報_実績.公費請求額 = w請求クラス._合計_公費分
                        .DB月単位情報_実績.利用者負担額 = w請求クラス._合計_利用者負担分
                        .DB月単位情報_実績.convert疾病等の有無_有To別表7()
                        .DB月単位情報_実績.SaveData_Ado(w_ADO, True)
                    End If
                End With

                w_ADO.Update()
            Next

            counter += 1
            SetProgressBarProp(lblMsg, pbar, counter, w請求_月単位情報List.Count, statusMsgWrite)
        Next

    End Sub

    Protected Overrides ReadOnly Property 管理情報_対象フィールド名 As String
        Get
            Return "データ更新情報_H28年1月_医療保険分_請求再計算_更新日"
        End Get
    End Property

End Class
