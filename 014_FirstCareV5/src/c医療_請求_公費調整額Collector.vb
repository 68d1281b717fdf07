' Written from its callers (c医療_請求_利用者情報, the medical claim screen, the public-expense adjustment dialog, the schedule screens that delete or save it) and its row class c医療_請求_公費負担額調整DBデータ (table T_実績管理_医療_公費負担額).
Option Strict Off
Option Explicit On

''' <summary>
''' The public-expense amounts a user typed in for one month (公費1/公費2 負担額), one row per medical
''' insurance period of the month. They override the computed amounts of the 様式第四 statement.
''' </summary>
Public Class c医療_請求_公費調整額Collector

    Private ReadOnly mOwner As c医療_請求_利用者情報
    ''' <summary>The rows stored for the user and month (load公費負担額調整).</summary>
    Private mDB_リスト As New List(Of c医療_請求_公費負担額調整DBデータ)
    ''' <summary>The rows shown and saved: one per insurance period (make公費負担額調整list).</summary>
    Public list公費負担額調整 As New List(Of c医療_請求_公費負担額調整DBデータ)

    Public Sub New(ByVal iOwner As c医療_請求_利用者情報)
        mOwner = iOwner
    End Sub

    Private ReadOnly Property p対象年月 As Integer
        Get
            Return fc.d日付関係.西暦YM_Int(mOwner.請求年月_月初)
        End Get
    End Property

    Private ReadOnly Property p条件_利用者と月 As String
        Get
            Return String.Format("[FK_利用者] = '{0}' And [対象年月] = {1}", Replace(mOwner.FK_利用者, "'", "''"), p対象年月)
        End Get
    End Property

    ''' <summary>The stored rows for the FK_メイン condition given (e.g. "[FK_メイン] In ('a','b')").</summary>
    Public Shared Function createList公費負担額調整FromDB(ByVal iFK_メイン条件 As String) As List(Of c医療_請求_公費負担額調整DBデータ)
        If String.IsNullOrEmpty(iFK_メイン条件) Then Return New List(Of c医療_請求_公費負担額調整DBデータ)
        Return cデータ_基本.MakeList(Of c医療_請求_公費負担額調整DBデータ)(c医療_請求_公費負担額調整DBデータ.TBL名(), iFK_メイン条件, "[PK_医療_公費負担額]").ToList
    End Function

    Public Sub load公費負担額調整()
        mDB_リスト = cデータ_基本.MakeList(Of c医療_請求_公費負担額調整DBデータ)(c医療_請求_公費負担額調整DBデータ.TBL名(), p条件_利用者と月, "[PK_医療_公費負担額]").ToList
        list公費負担額調整 = mDB_リスト.Select(Function(x) CType(x.Clone, c医療_請求_公費負担額調整DBデータ)).ToList
    End Sub

    Private Shared Function Is同じ保険(ByVal a As c医療_請求_公費負担額調整DBデータ, ByVal b As c医療_請求_公費負担額調整DBデータ) As Boolean
        Return a.保険種別 = b.保険種別 AndAlso a.保険者番号 = b.保険者番号 AndAlso a.記号番号 = b.記号番号 AndAlso
               a.公費1負担者番号 = b.公費1負担者番号 AndAlso a.公費2負担者番号 = b.公費2負担者番号
    End Function

    ''' <summary>
    ''' Makes one row per medical insurance period of the month with the public-expense payers of
    ''' the month, keeping amounts already stored for the same insurance and payers.
    ''' </summary>
    Public Sub make公費負担額調整list()
        Dim r As New List(Of c医療_請求_公費負担額調整DBデータ)
        Dim cr As cCashRiyosya = mCashManager.Get利用者情報(mOwner.FK_利用者)
        If "" <> cr.PK_Key Then
            Dim l公費 = cr.GetKohiInf_IryoN(mOwner.請求年月_月初)
            For Each p As cデータ_請求手順_利用者別 In c医療_請求_利用者情報.get対象保険証(cr, mOwner.請求年月_月初, Nothing)
                If p.エラー要因 <> en.請求_利用者JOB_定義.エラー_なし Then Continue For
                Dim n As New c医療_請求_公費負担額調整DBデータ
                n.FK_利用者 = mOwner.FK_利用者
                n.FK_メイン = mOwner.DB月単位情報_実績.FK_メイン
                n.対象年月 = p対象年月
                n.保険種別 = p.医療_保険種類
                n.保険者番号 = p.医療_保険者番号
                n.記号番号 = p.医療_記号番号
                If l公費 IsNot Nothing AndAlso 0 < l公費.Count Then
                    n.公費1負担者番号 = l公費(0).公費負担者番号 : n.公費1受給者番号 = l公費(0).公費受給者番号
                End If
                If l公費 IsNot Nothing AndAlso 1 < l公費.Count Then
                    n.公費2負担者番号 = l公費(1).公費負担者番号 : n.公費2受給者番号 = l公費(1).公費受給者番号
                End If
                n.公費1負担額 = Integer.MinValue
                n.公費2負担額 = Integer.MinValue
                Dim old As c医療_請求_公費負担額調整DBデータ = list公費負担額調整.Find(Function(x) Is同じ保険(x, n))
                If old IsNot Nothing Then
                    n.PK_医療_公費負担額 = old.PK_医療_公費負担額
                    n.公費1負担額 = old.公費1負担額
                    n.公費2負担額 = old.公費2負担額
                    n.ログ更新情報 = old.ログ更新情報
                End If
                r.Add(n)
            Next
        End If
        list公費負担額調整 = r
    End Sub

    ''' <summary>Replaces the user's stored rows of the month by the rows that hold an amount.</summary>
    Public Sub save公費負担額調整(ByVal adoObj As cAdo)
        cデータ_基本.DeleteRowsPhysically(adoObj, c医療_請求_公費負担額調整DBデータ.TBL名(), p条件_利用者と月)
        Dim l保存 = list公費負担額調整.Where(Function(x) x.is公費負担額設定有り).ToList
        If 0 = l保存.Count Then Return
        Dim pk As Integer = (New c医療_請求_公費負担額調整DBデータ).getMaxNoPK_医療_公費負担額(adoObj)
        For Each adoNEW As cAdo In New SelectAppend(c医療_請求_公費負担額調整DBデータ.TBL名(), adoObj)
            For Each x As c医療_請求_公費負担額調整DBデータ In l保存
                adoNEW.Append()
                x.PK_医療_公費負担額 = pk : pk += 1
                x.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型(x.ログ更新情報, "<保存>")
                x.SaveData_Ado(adoNEW, True)
            Next
        Next
        mDB_リスト = l保存
    End Sub

    ''' <summary>Deletes the stored rows matching the condition; i理由 says why (for the log).</summary>
    Public Sub delete公費負担額調整(ByVal adoObj As cAdo, ByVal i条件 As String, ByVal i理由 As String)
        Dim n As Integer = cデータ_基本.DeleteRowsPhysically(adoObj, c医療_請求_公費負担額調整DBデータ.TBL名(), i条件)
        If 0 < n Then FCLib.PropLog.WriteTextLog(c医療_請求_公費負担額調整DBデータ.TBL名() & " " & n & "件削除 " & i理由 & " " & i条件)
    End Sub

    ''' <summary>An insurance card or public-expense change makes the user's typed amounts of the month void.</summary>
    Public Sub delete公費負担額調整At保険証Or公費変更(ByVal adoObj As cAdo)
        delete公費負担額調整(adoObj, p条件_利用者と月, "<保険証または公費の変更>")
        mDB_リスト.Clear()
        list公費負担額調整.Clear()
    End Sub

    ''' <summary>
    ''' Puts a typed amount over the computed one on the statement whose insurance and first payer
    ''' match. The computed amounts are kept on the row (p公費1計算結果/p公費2計算結果) for display.
    ''' </summary>
    Public Sub set公費負担額From調整額(ByVal io情報 As cデータ_医療_保険請求)
        If io情報 Is Nothing Then Return
        For Each x As c医療_請求_公費負担額調整DBデータ In list公費負担額調整
            If x.保険者番号 <> io情報.保険者番号 OrElse x.記号番号 <> io情報.記号_番号 Then Continue For
            If x.公費1負担者番号 <> io情報.公費負担者番号(0) Then Continue For
            x.p公費1計算結果 = io情報.負担金額_公費１
            x.p公費2計算結果 = io情報.負担金額_公費２
            If Not mAdo.isNullInt(x.公費1負担額) Then io情報.負担金額_公費１ = x.公費1負担額
            If Not mAdo.isNullInt(x.公費2負担額) Then io情報.負担金額_公費２ = x.公費2負担額
            Exit For
        Next
    End Sub

End Class
