' Base class for plan records linked to a care plan (1) through FK_計画_基準. Subclasses supply the
' plan key, the related plan number, a fresh instance and their own list entry. The base copies
' the small-scale flag from a matching plan (1) row and turns it into a three-character list
' prefix. Shared helpers build the joined query for the selected user and an IN clause over
' distinct plan keys.
Imports FCLib

Public MustInherit Class Abstractデータ_サービス計画_居宅サービス計画_4_5_6
    Inherits cデータ_基本

#Region "計画書1と計画書2関連"

    ''' <summary>
    ''' Stays False until Get関連計画書1_Is小規模多機能作成 finds a match, so call that before Get小規模多機能で作成.
    ''' </summary>
    Public Property 関連計画書1_Is小規模 As Boolean
    Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
    End Sub
    Public MustOverride ReadOnly Property FK計画Keyフィールド As Integer
    ''' <summary>
    ''' Copies the flag from the first plan (1) whose FK_計画_基準 equals this record's plan key. With
    ''' no match, the property keeps its previous value.
    ''' </summary>
    Public Sub Get関連計画書1_Is小規模多機能作成(K1viewList As cデータ_計画書_計画書1())

        For Each wX1Data As cデータ_計画書_計画書1 In K1viewList
            If FK計画Keyフィールド = wX1Data.FK_計画_基準 Then
                関連計画書1_Is小規模 = wX1Data.Is小規模多機能計画
                Exit For
            End If
        Next

    End Sub

    Public Overridable ReadOnly Property Get小規模多機能版_認証済み() As Boolean
        Get
            Return fc.Is小規模多機能版_認証済み
        End Get
    End Property
    ''' <summary>
    ''' Returns "No " when the small-scale edition check fails, and three spaces when it passes but
    ''' the related plan is not small-scale. Otherwise it returns "小:", which becomes "看:" when the
    ''' combined-service check also passes.
    ''' </summary>
    Protected Function Get小規模多機能で作成() As String
        Dim str = "No "
        If Get小規模多機能版_認証済み Then
            If 関連計画書1_Is小規模 Then
                str = "小:"
                If fc_.Is複合型サービス版_認証済み Then
                    str = Replace(str, "小", "看")
                End If
            Else
                str = Space(3)
            End If
        End If
        Return str
    End Function


#End Region


#Region "сomboData--setCyclicProgress関連--作成状況リストに表示"
    Public MustOverride Function InvokeComboDataBy計画書毎() As FCLib.cComboData
    Public MustOverride Function Createインスタンス() As Abstractデータ_サービス計画_居宅サービス計画_4_5_6
    Public Function CreateComboDataBy計画書毎() As FCLib.cComboData
        Return InvokeComboDataBy計画書毎()
    End Function
#End Region
#Region " 更新日と請求月報関連 "
    Public MustOverride ReadOnly Property 関連計画書1_計画書番号 As Integer
    Protected Overridable Property 前回作成時データ_更新キー As String
#End Region
#Region "Shared"
    ''' <summary>
    ''' Prefixes every public field with its table. For example, table T with fields a and b gives
    ''' "T.a As T_a,T.b As T_b", followed by the 更新キー and レコード更新情報 aliases, which are appended by
    ''' hand.
    ''' </summary>
    Public Shared Function renameFields(data As cデータ_基本) As String
        Dim wVal As String = ""
        For Each wf As System.Reflection.FieldInfo In data.GetType.GetFields()
            If wVal <> "" Then
                wVal += ","
            End If
            wVal += String.Format("{1}.{0} As {1}_{0}", wf.Name, data.SQL_TblName)

        Next
        wVal += String.Format(",{0}.更新キー As {0}_更新キー", data.SQL_TblName)
        wVal += String.Format(",{0}.レコード更新情報 As {0}_レコード更新情報", data.SQL_TblName)

        Return wVal

    End Function
    ''' <summary>
    ''' Produces one new subclass instance per joined row. Both tables are limited to undeleted
    ''' rows, and the result is an empty array when nothing matches. The aliases keep same-named
    ''' columns of the two tables apart.
    ''' </summary>
    Public Shared Function getViewListLeftJoin居宅サービス計画書1(argData As Abstractデータ_サービス計画_居宅サービス計画_4_5_6, tableName As String, Optional sql_OrderBy As String = "") As cデータ_基本()
        If sql_OrderBy <> "" Then
            sql_OrderBy = String.Format("Order by {0}", sql_OrderBy)
        End If
        Dim cmd As FCLib.cAdo = fc.AdoObj_Seq

        Dim sql As String = "select {2},{3} from {0} LEFT JOIN {1} on {0}.FK_計画_基準 = {1}.FK_計画_基準 Where {1}.レコード削除情報 Is Null"
        sql = String.Format(sql, tableName, mAdo.TBL_KEIKAKUSYO_1, renameFields(CType(argData.Createインスタンス(), cデータ_基本)), renameFields(New cデータ_計画書_計画書1))
        sql = sql & String.Format(" And {0}.レコード削除情報 Is Null And {0}.FK_利用者 = '{1}' {2}", tableName, Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"), sql_OrderBy)

        cmd.GetRs((sql))

        getViewListLeftJoin居宅サービス計画書1 = {}
        Dim mCount As Integer = 0
        While cmd.EOF = False
            Dim wInstance As cデータ_基本 = CType(argData.Createインスタンス(), cデータ_基本)
            ReDim Preserve getViewListLeftJoin居宅サービス計画書1(mCount)
            cmd.Load_1レコードForLeftJoinSQL((wInstance), tableName)
            getViewListLeftJoin居宅サービス計画書1.SetValue(wInstance, mCount)
            mCount += 1
            cmd.MoveNext()
        End While


    End Function
    ''' <summary>
    ''' Every element must derive from this class, or the loop cast fails. Duplicate keys are
    ''' dropped, so keys 5, 5, 7 give "[FK_計画_基準]  in (5 ,7 )".
    ''' </summary>
    Public Shared Function getSQLstring_IN_FK_計画_基準(wTKList As cデータ_基本()) As String
        Dim sql As String = "[FK_計画_基準]  in ("
        Dim fkList As New List(Of Integer)
        For Each cd As Abstractデータ_サービス計画_居宅サービス計画_4_5_6 In wTKList

            If fkList.Contains(cd.FK計画Keyフィールド) = False Then
                fkList.Add(cd.FK計画Keyフィールド)

            End If
        Next
        For Each fk As Integer In fkList
            sql += fk & " ,"
        Next
        If sql.EndsWith(",") Then
            sql = Mid(sql, 1, Len(sql) - 1)

        End If
        sql += ")"
        Return sql

    End Function

#End Region

End Class
