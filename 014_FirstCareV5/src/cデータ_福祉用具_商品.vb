' Reads active welfare equipment items for a base month into plain data objects. Three public
' shortcuts all call one private query builder, each supplying a different filter: office,
' registration code or product code. An empty filter argument is not applied. The builder chooses
' the price column by month, joins the ministry price row whose period covers that month, and maps
' each result row to one object.
Option Infer Off
Option Explicit On

Public Class cデータ_福祉用具_商品
#Region " データメンバー "

    Public 登録コード As String
    Public 商品名 As String
    Public 商品名カナ As String
    Public 貸与品の種類 As String
    Public 商品コード As String
    Public 提供事業所 As String
    Public 価格 As String
    Public 価格適用開始年月 As String
    Public 価格適用終了年月 As String
    Public 全国平均貸与価格 As String
    Public 貸与価格の上限 As String
    Public 税区分 As String
    Public 有効フラグ As Boolean
#End Region

    Public Shared Function getItem福祉用具List(ByVal baseYYYYMM As String, ByVal officeCD As String) As List(Of cデータ_福祉用具_商品)
        Return getItem(baseYYYYMM, officeCD, "", "")
    End Function

    Public Shared Function getTaisCD福祉用具(ByVal baseYYYYMM As String, ByVal officeCD As String, ByVal taisCD As String) As List(Of cデータ_福祉用具_商品)
        Return getItem(baseYYYYMM, officeCD, "", taisCD)
    End Function

    Public Shared Function getItemCD福祉用具(ByVal baseYYYYMM As String, ByVal itemCD As String) As List(Of cデータ_福祉用具_商品)
        ' Despite the parameter name, itemCD filters on FM.登録コード, and no office filter is applied.
        Return getItem(baseYYYYMM, "", itemCD, "")
    End Function

    ''' <summary>
    ''' 福祉用具マスターは 2019年10月以前/以降で価格が分かれる
    ''' </summary>
    Private Shared Function getItem(ByVal baseYYYYMM As String, ByVal officeCD As String, ByVal itemCD As String, ByVal taisCD As String) As List(Of cデータ_福祉用具_商品)

        Dim adoObj As New FCLib.cAdo(True)
        Dim result As New List(Of cデータ_福祉用具_商品)

        ' An empty base month returns an empty list and runs no query.
        If baseYYYYMM <> "" Then
            Dim strSQL As String = "SELECT "
            strSQL &= vbTab & "FM.登録コード "
            strSQL &= vbTab & ",FM.商品名 "
            strSQL &= vbTab & ",FM.商品名_カナ 商品名カナ "
            strSQL &= vbTab & ",FM.貸与品の種類 "
            strSQL &= vbTab & ",FM.商品コード "
            strSQL &= vbTab & ",FM.FK_サービス事業者 提供事業所 "
            ' YYYYMM values are compared as strings, which orders them correctly because both
            ' sides are six digits. "201909" selects 価格, while "201910" selects 価格_201910. Both
            ' are aliased to 価格, so the reader below always uses the same column name.
            If baseYYYYMM <= "201909" Then
                strSQL &= vbTab & ",FM.価格 価格 "
            Else
                strSQL &= vbTab & ",FM.価格_201910 価格 "
            End If
            strSQL &= vbTab & ",FK.価格適用開始年月 "
            strSQL &= vbTab & ",FK.価格適用終了年月 "
            strSQL &= vbTab & ",FK.全国平均貸与価格_円 全国平均貸与価格 "
            strSQL &= vbTab & ",FK.貸与価格の上限_円 貸与価格の上限 "
            strSQL &= vbTab & ",FM.税区分 "
            strSQL &= vbTab & ",FM.有効フラグ "
            strSQL &= vbTab & ",FM.レコード削除情報 "
            strSQL &= vbTab & ",FM.レコード更新情報 "
            strSQL &= "FROM M_登録情報_福祉用具 FM "
            ' The outer join keeps items that have no matching ministry row. For those items, the
            ' FK columns come back empty.
            strSQL &= vbTab & "LEFT OUTER JOIN M_登録情報_福祉用具_厚労省 FK ON "
            strSQL &= vbTab & vbTab & "FM.商品コード = FK.商品コード "
            ' The ministry period must contain the base month on both ends. For example, start
            ' 201904 and end 202003 match 201910. Quotes are doubled because the month is placed
            ' inside a literal.
            strSQL &= vbTab & vbTab & "AND FK.価格適用開始年月 <= '" & baseYYYYMM.Replace("'", "''") & "' "
            strSQL &= vbTab & vbTab & "AND FK.価格適用終了年月 >= '" & baseYYYYMM.Replace("'", "''") & "'  "
            strSQL &= "     AND FK.レコード削除情報 IS NULL "
            strSQL &= "WHERE FM.レコード削除情報 IS NULL "
            strSQL &= vbTab & "AND FM.有効フラグ = '1' "
            ' For months up to 201909, items without the older price are excluded. Later months
            ' have no such requirement on 価格_201910.
            If baseYYYYMM <= "201909" Then
                strSQL &= vbTab & "AND FM.価格 IS NOT NULL "
            End If
            If officeCD <> "" Then
                strSQL &= vbTab & "AND FM.FK_サービス事業者 = '" & officeCD.Replace("'", "''") & "' "
            End If
            If itemCD <> "" Then
                strSQL &= vbTab & "AND FM.登録コード = '" & itemCD.Replace("'", "''") & "' "
            End If
            If taisCD <> "" Then
                strSQL &= vbTab & "AND FM.商品コード = '" & taisCD.Replace("'", "''") & "' "
            End If
            ' Results are sorted by name, with the most recently updated row first among rows that
            ' share a name.
            strSQL &= "ORDER BY 商品名, レコード更新情報 DESC "

            adoObj.GetRs(strSQL)

            Dim item As cデータ_福祉用具_商品
            ' Each result row becomes one object, added in query order until EOF.
            Do Until adoObj.EOF
                item = New cデータ_福祉用具_商品()
                item.登録コード = adoObj.GetString("登録コード")
                item.商品名 = adoObj.GetString("商品名")
                item.商品名カナ = adoObj.GetString("商品名カナ")
                item.貸与品の種類 = adoObj.GetString("貸与品の種類")
                item.商品コード = adoObj.GetString("商品コード")
                item.提供事業所 = adoObj.GetString("提供事業所")
                item.価格 = adoObj.GetString("価格")
                item.価格適用開始年月 = adoObj.GetString("価格適用開始年月")
                item.価格適用終了年月 = adoObj.GetString("価格適用終了年月")
                item.全国平均貸与価格 = adoObj.GetString("全国平均貸与価格")
                item.貸与価格の上限 = adoObj.GetString("貸与価格の上限")
                item.税区分 = adoObj.GetString("税区分")
                item.有効フラグ = adoObj.GetBoolean("有効フラグ")
                result.Add(item)
                adoObj.MoveNext()
            Loop
        End If

        Return result
    End Function

End Class
