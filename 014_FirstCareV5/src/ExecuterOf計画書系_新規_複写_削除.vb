''' <summary>
''' Runs creation, copy and deletion of a plan record's related rows. The wrapped record must
''' implement ITargetExecuterOf計画書系_新規_複写_削除, which supplies the related-data lists; its
''' IsRunning複写処理 flag chooses between copying and fresh creation. For a new record, SaveData_Lock直後
''' fills List新規作成時関連データ and must run before SaveData_Ado, which inserts each entry. Both save and
''' delete end by refreshing the management info for the selected user key.
''' </summary>
Public Class ExecuterOf計画書系_新規_複写_削除
    Private targetData As cデータ_基本
    Public List新規作成時関連データ As List(Of cデータ_基本)
    ''' <summary>
    ''' Each access casts again, so a record without the interface throws InvalidCastException here;
    ''' the constructor's type check does not guard the other members.
    ''' </summary>
    Private ReadOnly Property targetInterface As ITargetExecuterOf計画書系_新規_複写_削除
        Get
            Return CType(targetData, ITargetExecuterOf計画書系_新規_複写_削除)
        End Get
    End Property

    Public ReadOnly Property IsRunning複写処理 As Boolean
        Get
            Return targetInterface.IsRunning複写処理
        End Get
    End Property


    Public Sub New(ByVal argTargetData As cデータ_基本)
        targetData = argTargetData

        ' The record therefore starts in fresh-creation mode, and the caller must set
        ' IsRunning複写処理 afterward to request a copy.
        If TypeOf (targetData) Is ITargetExecuterOf計画書系_新規_複写_削除 Then
            CType(targetData, ITargetExecuterOf計画書系_新規_複写_削除).IsRunning複写処理 = False
        End If
    End Sub

    Public Function SaveData_Lock直後(ByVal adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean
        If isNew Then
            ' Every new save replaces the list, so entries from an earlier call are dropped;
            ' SaveData_Ado reads this list and fails on Nothing if it is called first.
            List新規作成時関連データ = New List(Of cデータ_基本)

            If targetInterface.IsRunning複写処理 Then
                Dim tempList複写対象データインスタンス As New List(Of cデータ_基本)

                targetInterface.Create複写作成時_関連データリストインスタンス(tempList複写対象データインスタンス, adoObj)
                If Add複写対象データTo関連データリスト(adoObj, tempList複写対象データインスタンス) = False Then
                    Return False
                End If
            Else
                targetInterface.Create新規作成時_関連データリストインスタンス(List新規作成時関連データ, adoObj)
            End If


            If targetInterface.新規作成時の処理AtSaveDataLocked(adoObj) = False Then
                MsgBox(String.Format("新規作成時の処理に失敗:{0}", targetInterface.ToString))
                Return False
            End If

        End If

        Return True
    End Function

    Private Function Add複写対象データTo関連データリスト(ByVal adoObj As FCLib.cAdo, ByVal tempList複写対象データインスタンス As List(Of cデータ_基本)) As Boolean
        For Each ts As Iデータ_計画書系_新規_複写_関連データ有 In tempList複写対象データインスタンス

            ' Each template's SQL_TblName and SQL_Find select the rows to duplicate, and every
            ' matching row becomes its own instance, so a template matching three rows adds three
            ' entries.
            For Each tempadoObj As FCLib.cAdo In New FCLib.SelectAll(CType(ts, cデータ_基本).SQL_TblName, CType(ts, cデータ_基本).SQL_Find, "", adoObj)
                Dim unitクラス As cデータ_基本 = ts.Createデータインスタンス()
                unitクラス.SQL_TblName = CType(ts, cデータ_基本).SQL_TblName
                unitクラス.SQL_Find = CType(ts, cデータ_基本).SQL_Find

                tempadoObj.Load_1レコード(unitクラス, unitクラス.GetType.GetFields)

                unitクラス.更新キー = "" '複写を作成するため、現在のロックを外します
                List新規作成時関連データ.Add(unitクラス)
            Next
        Next
        Return True
    End Function

    Public Function SaveData_Ado(ByVal adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean
        If isNew Then
            For Each ta In List新規作成時関連データ
                CType(ta, Iデータ_計画書系_新規_複写_関連データ有).SetParamaterTo関連データAt新規作成時(targetData)
                adoObj.GetRs_Update(ta.SQL_TblName, "[更新キー] Is Null")

                ' The first failed insert ends the loop and returns False; rows inserted before it
                ' are not undone here.
                If adoObj.Insert_1レコード(ta) = True Then
                    OutPutDebugPrint("新規", True, ta.GetType.FullName, ta.SQL_TblName, ta.SQL_Find)
                Else
                    OutPutDebugPrint("新規", False, ta.GetType.FullName, ta.SQL_TblName, ta.SQL_Find)

                    Return False
                End If
            Next
        End If

        '管理情報の更新
        mCashManager.Update管理情報_利用者基本(adoObj, mFirstCare_共通情報.Selected利用者Key, False)


        Return True
    End Function
    Private Sub OutPutDebugPrint(ByVal Input As String, ByVal IsOK As Boolean, ByVal classname As String, ByVal dbname As String, ByVal sqlfind As String)
        Dim s成否 As String = ""

        If IsOK Then
            s成否 = "成功"
        Else
            s成否 = "失敗"
        End If

        System.Diagnostics.Debug.Print(String.Format("★計画書系DB登録★{0}{1}:{2} {3} {4}", Input, s成否, classname, dbname, sqlfind))
    End Sub

    Public Function DeleteData_Ado(ByVal adoObj As FCLib.cAdo) As Boolean
        Dim targetList削除時 As New List(Of cデータ_基本)

        ' The interface supplies the related rows to remove; the first failed delete returns False
        ' before the management info is refreshed.
        targetInterface.Create削除時_関連データリストインスタンス(targetList削除時, adoObj)

        For Each targetDeleteData In targetList削除時
            If adoObj.ReflectDeleteToDB(targetDeleteData.SQL_TblName, targetDeleteData.SQL_Find) = False Then Return False
        Next

        mCashManager.Update管理情報_利用者基本(adoObj, mFirstCare_共通情報.Selected利用者Key, False)

        Return True
    End Function
End Class
