Imports FCLib
Imports FirstCareV5

''' <summary>
''' What the lists and screens of issue 25's follow-ups show of what was saved: a user's 担当者 name in the
''' cache, the staff cache in reading order, an office's name asked for no service type, and an editable
''' staff combo (作成者) saved as the name the plan prints.
''' </summary>
Partial Public Class DataLayerTests

    Private Shared Sub AddStaff(code As String, sei As String, mei As String, seiF As String)
        For Each rec As cAdo In New SelectAppend("M_登録情報_職員", fc.AdoObj_Upd)
            rec.Append()
            rec.SetString("職員コード", code)
            rec.SetString("職員名称_姓", sei)
            rec.SetString("職員名称_名", mei)
            rec.SetString("職員名称_姓F", seiF)
            rec.SetString("有効フラグ", "1")
        Next
    End Sub

    ''' <summary>Runs body on a database of its own, then gives the shared one back to the cache.</summary>
    Private Shared Sub OnOwnDatabase(body As Action)
        Dim dbName As String = PropRes.SQL_DbName
        Try
            NewDatabase()
            mSchema.UpdateSqlSchema(Schema, Nothing, Nothing)
            body()
        Finally
            PropRes.SQL_DbName = dbName
            fc._AdoObj_CloseAll()
            mCashManager.ReloadCashData(True)
        End Try
    End Sub

    <Fact>
    Public Sub UserCache_HoldsTheNameOfTheStaffItsTantoCodeNames()
        ' The 利用者 一覧's 担当者 column shows TantosyaMei.
        OnOwnDatabase(
            Sub()
                AddStaff("S001", "渡辺", "健二", "わたなべ")
                AddUserWithCard("LF000001", "や", "1000000011")
                For Each rec As cAdo In New SelectUpdate("M_利用者_個人", "[PK_利用者] = 'LF000001'", fc.AdoObj_Upd)
                    rec.SetString("担当者コード_利用者", "S001")
                Next
                mCashManager.ReloadCashData(True)
                Assert.Equal("渡辺", mCashManager.Get利用者情報("LF000001").TantosyaMei)
            End Sub)
    End Sub

    <Fact>
    Public Sub StaffCache_IsInReadingOrder()
        ' Codes in the reverse of the readings: the staff list files each under its kana row as they come.
        OnOwnDatabase(
            Sub()
                AddStaff("S001", "渡辺", "健二", "わたなべ")
                AddStaff("S002", "佐藤", "美紀", "さとう")
                AddStaff("S003", "青木", "太郎", "あおき")
                mCashManager.ReloadCashData(True)
                Assert.Equal({"S003", "S002", "S001"}, mCashManager.mSyokuinJoho.Where(Function(s) s IsNot Nothing).Select(Function(s) s.SyokuinCode))
            End Sub)
    End Sub

    <Fact>
    Public Sub OfficeCache_AnswersItsOwnNameForNoServiceType()
        OnOwnDatabase(
            Sub()
                For Each rec As cAdo In New SelectAppend("M_登録情報_サービス事業者", fc.AdoObj_Upd)
                    rec.Append()
                    rec.SetString("PK_サービス事業者", "J001")
                    rec.SetString("事業所番号", "1310000001")
                    rec.SetString("名称", "未来居宅支援センター")
                    rec.SetString("種類43_サービス計画", "1")
                    rec.SetString("有効フラグ", "1")
                Next
                mCashManager.ReloadCashData(True)
                Dim j As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key("J001")
                Assert.Equal("未来居宅支援センター", j.GetKobetuMeisyo(m事業所リスト.m全サービス種類指定時のID))
                Assert.Equal("未来居宅支援センター", j.GetKobetuMeisyo(""))
            End Sub)
    End Sub

    <Fact>
    Public Sub EditableStaffCombo_SavesTheNameItShows()
        ' As 訪問介護評価書's 作成者: an editable combo of staff name and code; the print prints the field as stored.
        Dim cmb As New ComboBox With {.Tag = "作成者,varchar,50"}
        cmb.Items.Add(New cComboData("渡辺 健二", "S001"))
        Dim items As New List(Of cItemData)
        cItemData.Add(items, cmb, "ComboBox", CStr(cmb.Tag), Nothing)
        Dim data As New cデータ_提供サービス計画書_訪問介護評価書(items, "T_サービス計画_提供_訪問介護評価書")
        cmb.SelectedIndex = 0
        data.Screen2Data()
        Assert.Equal("渡辺 健二", data.作成者)
    End Sub

    <Fact>
    Public Sub StaffList_KeepsEveryPriorityMemberWhenOneIsListedTwice()
        ' The priority list of the chosen staff kind holds S001 twice, then S002: both head the staff list.
        OnOwnDatabase(
            Sub()
                AddStaff("S001", "渡辺", "健二", "わたなべ")
                AddStaff("S002", "佐藤", "美紀", "さとう")
                mCashManager.ReloadCashData(True)
                Dim s1 = mCashManager.Get職員情報("S001"), s2 = mCashManager.Get職員情報("S002")
                Dim oldPriority = m職員リスト.優先SyokuinList, oldKind = m職員リスト.SyokuinListOptionSyurui
                Dim oldYomi = m職員リスト.SyokuinListOptionYomi, oldYuko = m職員リスト.SyokuinListOptionYuko
                Try
                    m職員リスト.優先SyokuinList = {Nothing, New List(Of cデータ_ログイン) From {s1, s1, s2}}
                    m職員リスト.SyokuinListOptionSyurui = 1 : m職員リスト.SyokuinListOptionYomi = 1 : m職員リスト.SyokuinListOptionYuko = True
                    m職員リスト.RenewSyokuinList(, , , True)
                    Assert.Equal({"S001", "S002"}, m職員リスト.SyokuinList.Take(2).Select(Function(s) s.SyokuinCode))
                Finally
                    m職員リスト.優先SyokuinList = oldPriority
                    m職員リスト.SyokuinListOptionSyurui = oldKind : m職員リスト.SyokuinListOptionYomi = oldYomi : m職員リスト.SyokuinListOptionYuko = oldYuko
                    m職員リスト.RenewSyokuinList(, , , True)
                End Try
            End Sub)
    End Sub

End Class
