' Holds one intake record (meal, snack or other fluid) for a care recipient, stored in table
' T_日常業務_食事摂取記録, and shared helpers that work on lists of such records. A list is filled by
' Loadデータ from the database, or built entry by entry with Add利用者, which finds an entry by user,
' date and category through Find利用者 and then updates it or adds a new one. Saveデータ writes the list
' back: rows whose 更新キー already exists are overwritten, and entries with a blank key get a new
' GUID key and are appended. Is更新あり marks entries that were overwritten in memory, and a save or
' Reset更新あり clears it.
Option Strict Off
Option Explicit On
Imports FCLib
Imports FCLib.mV4_Ado

Public Class cデータ_食事摂取
    Inherits cデータ_基本

    Sub New()
        ' Builds a record with no item list, bound to the intake table.
        Me.New(Nothing, "T_日常業務_食事摂取記録")
    End Sub

    Public 設定画面ID As String
    Public FK_利用者 As String
    Public 利用者名 As String
    Public 食事摂取_時刻 As Date
    Public 食事摂取_区分 As String
    Public 対象年月日 As Date
    Public 食事_主食 As String
    Public 食事_副食 As String
    Public 食事_汁物 As String
    Public 食事_お茶類 As String
    Public おやつ_おやつ As String
    Public おやつ_飲み物 As String
    Public その他水分摂取_時刻 As Date
    Public その他水分摂取_水分 As String
    Public その他水分摂取_内容 As String
    Public メモ As String

    Public 職員コード As String
    Public 職員名 As String

    Public 掲載期限日 As Date
    Public 期間_選択項目 As Integer
    Public サービス種類 As String

    ''' <summary>
    ''' Each pair holds the display text and the internal key that is stored, e.g. "1／2" is saved as
    ''' "50" and "×" as "0"; Get表示文字列から内部キー値 matches on the display text.
    ''' </summary>
    Public Shared ComboData_食事_主食() As cComboData = {New cComboData("○", "100"), New cComboData("90%", "90"), New cComboData("80%", "80"), New cComboData("70%", "70"), New cComboData("60%", "60"), New cComboData("1／2", "50"), New cComboData("40%", "40"), New cComboData("30%", "30"), New cComboData("20%", "20"), New cComboData("10%", "10"), New cComboData("二口", "5"), New cComboData("一口", "2"), New cComboData("×", "0")}
    Public Shared ComboData_食事_副食() As cComboData = {New cComboData("○", "100"), New cComboData("90%", "90"), New cComboData("80%", "80"), New cComboData("70%", "70"), New cComboData("60%", "60"), New cComboData("1／2", "50"), New cComboData("40%", "40"), New cComboData("30%", "30"), New cComboData("20%", "20"), New cComboData("10%", "10"), New cComboData("二口", "5"), New cComboData("一口", "2"), New cComboData("×", "0")}
    Public Shared ComboData_食事_汁物() As cComboData = {New cComboData("300 ml", "300"), New cComboData("250 ml", "250"), New cComboData("200 ml", "200"), New cComboData("180 ml", "180"), New cComboData("160 ml", "160"), New cComboData("150 ml", "150"), New cComboData("140 ml", "140"), New cComboData("120 ml", "120"), New cComboData("100 ml", "100"), New cComboData(" 80 ml", "80"), New cComboData(" 75 ml", "75"), New cComboData(" 60 ml", "60"), New cComboData(" 40 ml", "40"), New cComboData(" 20 ml", "20"), New cComboData("×", "0")}
    ''' <summary>
    ''' The keys are millilitre counts, and Sum水分摂取量 adds them up for meal entries, e.g. "200 ml"
    ''' counts as 200.
    ''' </summary>
    Public Shared ComboData_食事_お茶類() As cComboData = {New cComboData("300 ml", "300"), New cComboData("250 ml", "250"), New cComboData("200 ml", "200"), New cComboData("180 ml", "180"), New cComboData("160 ml", "160"), New cComboData("150 ml", "150"), New cComboData("140 ml", "140"), New cComboData("120 ml", "120"), New cComboData("100 ml", "100"), New cComboData(" 80 ml", "80"), New cComboData(" 60 ml", "60"), New cComboData(" 40 ml", "40"), New cComboData(" 20 ml", "20"), New cComboData("×", "0")}
    Public Shared ComboData_おやつ_おやつ() As cComboData = {New cComboData("○", "100"), New cComboData("90%", "90"), New cComboData("80%", "80"), New cComboData("60%", "60"), New cComboData("1／2", "50"), New cComboData("40%", "40"), New cComboData("20%", "20"), New cComboData("10%", "10"), New cComboData("×", "0")}
    Public Shared ComboData_おやつ_飲み物() As cComboData = {New cComboData("300 ml", "300"), New cComboData("250 ml", "250"), New cComboData("200 ml", "200"), New cComboData("180 ml", "180"), New cComboData("160 ml", "160"), New cComboData("150 ml", "150"), New cComboData("140 ml", "140"), New cComboData("120 ml", "120"), New cComboData("100 ml", "100"), New cComboData(" 80 ml", "80"), New cComboData(" 60 ml", "60"), New cComboData(" 40 ml", "40"), New cComboData(" 20 ml", "20"), New cComboData("×", "0")}
    ''' <summary>
    ''' These keys are the amounts that Sum水分摂取量 adds for entries whose category contains "水分".
    ''' </summary>
    Public Shared ComboData_その他_水分摂取() As cComboData = {New cComboData("300 ml", "300"), New cComboData("250 ml", "250"), New cComboData("200 ml", "200"), New cComboData("180 ml", "180"), New cComboData("160 ml", "160"), New cComboData("150 ml", "150"), New cComboData("140 ml", "140"), New cComboData("120 ml", "120"), New cComboData("100 ml", "100"), New cComboData(" 80 ml", "80"), New cComboData(" 60 ml", "60"), New cComboData(" 40 ml", "40"), New cComboData(" 20 ml", "20"), New cComboData("×", "0")}

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public ReadOnly Property 本人_氏名() As String
        Get
            ' The cache is asked again on each read and .simei is read from whatever it returns,
            ' so FK_利用者 must be set before this property is used.
            Dim wKaigoDb As cCashRiyosya = mCashManager.Get利用者情報(Me.FK_利用者)
            Return wKaigoDb.simei
        End Get
    End Property
    Public ReadOnly Property 本人_フリガナ() As String
        Get
            Dim wKaigoDb As cCashRiyosya = mCashManager.Get利用者情報(Me.FK_利用者)
            Return wKaigoDb.simeiKana
        End Get
    End Property

    Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)

        Me.ModifyList("サービス種類")
        Me.ModifyList("食事摂取_区分")
        Me.ModifyList("設定画面ID")
        Me.ModifyList("FK_利用者")
        Me.ModifyList("利用者名")
        Me.ModifyList("食事_主食")
        Me.ModifyList("食事_副食")
        Me.ModifyList("食事_汁物")
        Me.ModifyList("食事_お茶類")
        Me.ModifyList("おやつ_おやつ")
        Me.ModifyList("おやつ_飲み物")
        Me.ModifyList("その他水分摂取_水分")
        Me.ModifyList("職員コード")
        Me.ModifyList("職員名")
    End Sub

    ''' <summary>
    ''' Returns "" when nothing is selected; returns the selected item's own key when direct input
    ''' is on and an index is selected; otherwise returns the key of the first comboList entry whose
    ''' first display text matches, e.g. "80%" gives "80"; if no entry matches it returns "".
    ''' </summary>
    Public Function Get表示文字列から内部キー値(ByVal iボタン As MyComboButton, ByVal comboList() As cComboData) As String
        If iボタン.SelectedItem Is Nothing Then Return ""

        '直接値入力ありの場合は、入力値をそのまま保存にする。
        If iボタン.Is直接値入力あり AndAlso 0 <= iボタン.SelectedIndex Then
            Return iボタン.SelectedItem.内部キー
        Else
            'プルダウンから選択された直接値入力なしの場合
            For Each x In comboList
                If iボタン.SelectedItem.表示テキスト情報(0).表示テキスト = x.表示テキスト情報(0).表示テキスト Then
                    Return x.内部キー
                End If
            Next
        End If
        Return ""
    End Function

    Private mIs更新あり As Boolean
    Public Property Is更新あり() As Boolean
        Get
            Return mIs更新あり
        End Get
        Set(ByVal Value As Boolean)
            mIs更新あり = Value
        End Set
    End Property
    ''' <summary>
    ''' Meal form with nine parameters: the two snack fields are passed as blanks.
    ''' </summary>
    Public Shared Sub Add利用者(ByVal ioリスト As List(Of cデータ_食事摂取), ByVal i更新キー As String, ByVal iFK_利用者 As String, _
                    ByVal i対象年月日 As Date, ByVal i食事_区分 As String, _
                    ByVal i主食摂取率 As String, ByVal i副食摂取率 As String, ByVal i汁物摂取量 As String, ByVal iお茶等摂取量 As String)
        Call addSub(ioリスト, i更新キー, iFK_利用者, i対象年月日, i食事_区分, _
                    i主食摂取率, i副食摂取率, i汁物摂取量, iお茶等摂取量, "", "")
    End Sub
    ''' <summary>
    ''' Snack form with seven parameters: the four meal fields are passed as blanks.
    ''' </summary>
    Public Shared Sub Add利用者(ByVal ioリスト As List(Of cデータ_食事摂取), ByVal i更新キー As String, ByVal iFK_利用者 As String, _
                    ByVal i対象年月日 As Date, ByVal iおやつ_区分 As String, _
                    ByVal iおやつ摂取率 As String, ByVal i飲み物摂取量 As String)
        Call addSub(ioリスト, i更新キー, iFK_利用者, i対象年月日, iおやつ_区分, _
                    "", "", "", "", _
                    iおやつ摂取率, i飲み物摂取量)
    End Sub
    ''' <summary>
    ''' Finds an entry by user, date and category, then updates it or adds a new one; all six intake
    ''' fields are always overwritten, so a snack call on a matched entry blanks its meal fields.
    ''' </summary>
    Private Shared Sub addSub(ByVal ioリスト As List(Of cデータ_食事摂取), ByVal i更新キー As String, ByVal iFK_利用者 As String, _
                    ByVal i対象年月日 As Date, ByVal i食事_おやつ_区分 As String, _
                    ByVal i食事_主食 As String, ByVal i食事_副食 As String, ByVal i食事_汁物 As String, ByVal i食事_お茶類 As String, _
                    ByVal iおやつ_おやつ As String, ByVal iおやつ_飲み物 As String)
        Dim wDb As cデータ_食事摂取 = Find利用者(ioリスト, iFK_利用者, i対象年月日, i食事_おやつ_区分)
        If wDb IsNot Nothing Then
            With wDb
                ' A blank key never replaces an existing one, so an entry that was already saved
                ' keeps the key that links it to its row.
                If i更新キー <> "" Then .更新キー = i更新キー
                .食事_主食 = i食事_主食
                .食事_副食 = i食事_副食
                .食事_汁物 = i食事_汁物
                .食事_お茶類 = i食事_お茶類
                .おやつ_おやつ = iおやつ_おやつ
                .おやつ_飲み物 = iおやつ_飲み物
                ' Only entries that were overwritten get the flag; new entries start with it
                ' cleared.
                .Is更新あり = True
            End With
        Else
            wDb = New cデータ_食事摂取
            With wDb
                .FK_利用者 = iFK_利用者
                ' 本人_氏名 looks up the name by FK_利用者, so this line must come after FK_利用者 is
                ' assigned.
                .利用者名 = .本人_氏名
                .対象年月日 = i対象年月日
                .食事摂取_区分 = i食事_おやつ_区分
                ' A new entry may keep a blank key; Saveデータ then gives it a GUID and appends it as
                ' a new row.
                .更新キー = i更新キー
                .食事_主食 = i食事_主食
                .食事_副食 = i食事_副食
                .食事_汁物 = i食事_汁物
                .食事_お茶類 = i食事_お茶類
                .おやつ_おやつ = iおやつ_おやつ
                .おやつ_飲み物 = iおやつ_飲み物

                .Is更新あり = False

            End With
            ioリスト.Add(wDb)
        End If
    End Sub

    ''' <summary>
    ''' Clears the overwrite flag on every entry, e.g. before a new round of Add利用者 calls.
    ''' </summary>
    Public Shared Sub Reset更新あり(ByVal iリスト As List(Of cデータ_食事摂取))
        For Each wItem In iリスト
            wItem.Is更新あり = False
        Next
    End Sub
    ''' <summary>
    ''' Linear search that returns the first entry matching user, date and category, or Nothing; a
    ''' later duplicate is never returned.
    ''' </summary>
    Public Shared Function Find利用者(ByVal iリスト As List(Of cデータ_食事摂取), ByVal iFK_利用者 As String, _
                    ByVal i対象年月日 As Date, _
                    ByVal i食事_おやつ_区分 As String) As cデータ_食事摂取

        For Each wItem In iリスト
            With wItem
                If iFK_利用者 = .FK_利用者 AndAlso _
                    i対象年月日 = .対象年月日 AndAlso _
                    i食事_おやつ_区分 = .食事摂取_区分 Then
                    Return wItem
                End If
            End With
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Adds up the millilitres for one user on one date. The category text picks the field: "おやつ"
    ''' uses the snack drink, "水分" uses other fluid, and any other category uses tea. For example, a
    ''' lunch entry with お茶類 "200" plus a snack entry with 飲み物 "150" gives 350.
    ''' </summary>
    Public Shared Function Sum水分摂取量(ByVal ioリスト As List(Of cデータ_食事摂取), ByVal iFK_利用者 As String, ByVal i対象年月日 As Date) As Integer
        Dim mL As Integer = 0
        For Each wItem In ioリスト
            With wItem
                If .FK_利用者 <> iFK_利用者 OrElse .対象年月日 <> i対象年月日 Then Continue For

                ' "おやつ" is tested first, so a category containing both words counts as a snack;
                ' soup (汁物) is never included.
                If 0 < InStr(.食事摂取_区分, "おやつ") Then
                    mL += fc.ToInt(.おやつ_飲み物, False)
                Else
                    If 0 < InStr(.食事摂取_区分, "水分") Then
                        mL += fc.ToInt(.その他水分摂取_水分, False)
                    Else
                        mL += fc.ToInt(.食事_お茶類, False)
                    End If
                End If
            End With
        Next
        Return mL
    End Function

    ''' <summary>
    ''' Appends all rows of one user in date order; the list is created if Nothing (hence ByRef) and
    ''' is not cleared first.
    ''' </summary>
    Public Overloads Shared Sub Loadデータ(ByRef ioリスト As List(Of cデータ_食事摂取), ByVal iFK_利用者 As String)
        If ioリスト Is Nothing Then ioリスト = New List(Of cデータ_食事摂取)

        Dim wDb As cデータ_食事摂取
        For Each wAdo As cAdo In New SelectAll("T_日常業務_食事摂取記録", SQL_検索_FK_利用者(iFK_利用者, False), "[対象年月日]", Nothing)
            wDb = New cデータ_食事摂取
            wAdo.Load_1レコード(wDb, MyPublicFieldList)
            ioリスト.Add(wDb)
        Next
    End Sub

    ''' <summary>
    ''' Appends all rows of one date, ordered by FK_利用者; like the other form, it creates the list if
    ''' Nothing and does not clear it.
    ''' </summary>
    Public Overloads Shared Sub Loadデータ(ByRef ioリスト As List(Of cデータ_食事摂取), ByVal i対象年月日 As Date)
        If ioリスト Is Nothing Then ioリスト = New List(Of cデータ_食事摂取)

        Dim wDb As cデータ_食事摂取
        For Each wAdo As cAdo In New SelectAll("T_日常業務_食事摂取記録", SQL_検索_任意のキー("対象年月日", fc.d日付関係.西暦YMD(i対象年月日), False), "[FK_利用者]", Nothing)
            wDb = New cデータ_食事摂取
            wAdo.Load_1レコード(wDb, MyPublicFieldList)
            ioリスト.Add(wDb)
        Next
    End Sub

    ''' <summary>
    ''' Writes the list through adoObj. Rows are first updated by key, and then adoObj is used to
    ''' append the entries that have no key yet.
    ''' </summary>
    Public Shared Sub Saveデータ(ByVal adoObj As cAdo, ByVal iリスト As List(Of cデータ_食事摂取))
        Dim wSS As cSqlString = New cSqlString
        Dim wTblName As String = ""
        ' Gathers every non-blank key into wSS and takes the table name from an entry that has
        ' one; an empty wTblName means no entry has a key.
        For Each wItem In iリスト
            If "" <> wItem.更新キー Then
                wSS.Add(wItem.更新キー, True, "'", ",", "")
                wTblName = wItem.SQL_TblName
            End If
        Next
        If "" <> wTblName Then

            ' Each stored row that the key list selects is matched to its entry by 更新キー (nested
            ' scan), written over, and its flag cleared.
            For Each wAdoObj As cAdo In New SelectUpdate(wTblName, wSS.Text("更新キー", True, False), adoObj)
                For Each wItem In iリスト
                    If wItem.更新キー = wAdoObj.GetString("[更新キー]") Then
                        wAdoObj.Save_1レコード(wItem, MyPublicFieldList)
                        wItem.Is更新あり = False
                        Exit For
                    End If

                Next
            Next
        ElseIf 0 < iリスト.Count Then
            ' With no stored row to update, adoObj is opened on the table here for the appends.
            adoObj.GetRs_Update(iリスト(0).SQL_TblName, "[更新キー] Is Null")
        End If

            ' Runs in both branches: each keyless entry gets a fresh GUID before its fields are
            ' written, so a second save updates that row instead of appending it again.
            For Each wItem In iリスト
                If "" = wItem.更新キー Then
                    wItem.更新キー = System.Guid.NewGuid.ToString
                    adoObj.Append()
                    adoObj.Save_1レコード(wItem, MyPublicFieldList)
                    wItem.Is更新あり = False
                End If
            Next

    End Sub


    ''' <summary>
    ''' Starts as an empty array; the getter fills it on first read (UBound &lt; 0) with
    ''' GetFields(), which returns public fields, both Shared and instance.
    ''' </summary>
    Private Shared mPublicFieldList() As System.Reflection.FieldInfo = {}
    Public Shared ReadOnly Property MyPublicFieldList() As System.Reflection.FieldInfo()
        Get
            If UBound(mPublicFieldList) < 0 Then mPublicFieldList = New cデータ_食事摂取().GetType().GetFields()
            Return mPublicFieldList
        End Get
    End Property
    Public Enum enConvertタイプ
        文字から数値
        数値から文字
    End Enum
    ''' <summary>
    ''' Copies every public field value from iOrgデータ by reflection, using the same field list as
    ''' loading and saving.
    ''' </summary>
    Public Sub Clone(ByVal iOrgデータ As FirstCareV5.cデータ_食事摂取)
        '本クラスのパブリックフィールドを取得
        For Each wFI In MyPublicFieldList
            wFI.SetValue(Me, wFI.GetValue(iOrgデータ))
        Next
        '更新キーをコピーすることにより上書き保存できる
        Me.更新キー = iOrgデータ.更新キー

    End Sub

    ''' <summary>
    ''' Sorts the outer list in place and returns that same list, not a copy.
    ''' </summary>
    Public Shared Function Sort食事管理_利用者_あかさたな順(ByVal iリスト As List(Of List(Of cデータ_食事摂取))) As List(Of List(Of cデータ_食事摂取))
        iリスト.Sort(New cソート_食事管理_利用者_あかさたな順)
        Return iリスト
    End Function
    Public Class cソート_食事管理_利用者_あかさたな順
        Implements System.Collections.Generic.IComparer(Of List(Of cデータ_食事摂取))
        ''' <summary>
        ''' Empty lists sort before non-empty ones. Otherwise only each list's first entry is
        ''' compared, by its フリガナ looked up from the cache; e.g. "アオキ" against "イトウ" gives -1.
        ''' </summary>
        Public Function Compare(x As List(Of cデータ_食事摂取), y As List(Of cデータ_食事摂取)) As Integer Implements IComparer(Of List(Of cデータ_食事摂取)).Compare
            If 0 = x.Count AndAlso 0 = y.Count Then Return 0
            If 0 = x.Count AndAlso 0 < y.Count Then Return -1
            If 0 < x.Count AndAlso 0 = y.Count Then Return 1

            If x(0).本人_フリガナ < y(0).本人_フリガナ Then Return -1
            If x(0).本人_フリガナ > y(0).本人_フリガナ Then Return 1
            Return 0
        End Function
    End Class
End Class
