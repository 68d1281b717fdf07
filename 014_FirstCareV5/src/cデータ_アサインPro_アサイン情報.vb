' Holds one AssignPro visit record, and also a list of such records when an instance acts as a
' container. SaveListToDB writes each listed record into T_AP_訪問実績, keyed on AP_更新キー, inserting
' the row when the key is new. Rows whose 責任者の確認 is "済" are not overwritten. Instead,
' Add責任者の確認済後更新リスト compares the incoming values with the stored row and adds a readable line to
' 責任者の確認済後更新リスト when they differ. GetDB replaces アサイン情報リスト with non-deleted rows filtered by day,
' or by user and month. Saveアサイン情報リストToDB is the public entry to the save.
Imports FCLib

''' <summary>
''' アサインPro用 アサイン情報テーブル
''' </summary>
Partial Public Class cデータ_アサインPro_アサイン情報
    Inherits cデータ_アサインPro_基本

    Public UNIQ_KEY As String
    Public SERVICE_NAME As String
    Public SERVICE_CODE As String
    Public LOGIN_SERVICE_CODE As String
    Public FC_TARGET_SERVICE_TYPE As String
    Public FC_TARGET_SERVICE_CODE As String
    Public USER_CODE As String
    Public USER_NAME As String
    Public STAFF_CODE As String
    Public STAFF_NAME As String
    Public STAFF_CODE2 As String
    Public STAFF_NAME2 As String
    Public STAFF_CODE3 As String
    Public STAFF_NAME3 As String
    Public STAFF_CODE4 As String
    Public STAFF_NAME4 As String
    Public UNSCHEDULED_ADDITION_FLG As Integer?
    Public VP_PLAN_START_DATETIME As DateTime?
    Public VP_PLAN_END_DATETIME As DateTime?
    Public RC_TIMELINE_CHECKIN_TIME As DateTime?
    Public RC_TIMELINE_CHECKOUT_TIME As DateTime?
    Public DOWNLOAD_DATE As DateTime?
    Public VISIT_PLAN_UNIQ_KEY As String
    Public 責任者の確認 As String
    Public ORDER_TYPE As Integer?

    ''' <summary>
    ''' The items are instances of this same class; the instance that holds the list is used only as
    ''' its container.
    ''' </summary>
    Public アサイン情報リスト As New List(Of cデータ_アサインPro_アサイン情報)
    ''' <summary>
    ''' Nothing in this class clears this list, so entries pile up over repeated saves on the same
    ''' instance.
    ''' </summary>
    Public 責任者の確認済後更新リスト As New List(Of String)


    ''' <summary>
    ''' Order type 1 makes the end times equal the start times, both when saving and when comparing.
    ''' </summary>
    Private Const 通院乗降オーダー As Integer = 1

    ''' <summary>
    ''' アサインリストをDBへ格納する（責任者の確認未の場合のみ）
    ''' </summary>
    Protected Overrides Sub SaveListToDB()
        Dim Adoobj = fc.AdoObj_Upd
        Dim cnt As Integer = 0      'データが存在していない場合には0になっている

        '主キー
        For Each item In アサイン情報リスト
            ' A Nothing key is turned into '' and quotes are doubled; the count decides whether
            ' the row must be appended.
            cnt = Adoobj.GetRs_SelectCount("T_AP_訪問実績",
                                           $"[AP_更新キー] = '{If(item.UNIQ_KEY, "").Replace("'", "''")}'",
                                           "", False)

            Adoobj.GetRs_Update("T_AP_訪問実績", $"[AP_更新キー] = '{If(item.UNIQ_KEY, "").Replace("'", "''")}'")

            '取得したデータが0件であれば新規追加とみなす
            If cnt = 0 Then
                ' With cnt = 0 the filter matched nothing, so Append adds a new row to the open
                ' update recordset before the fields are set.
                Adoobj.Append()
            End If

            If (Adoobj.GetString("責任者の確認") = "済") Then
                ' A confirmed row is left untouched in the database; only a note about the
                ' differences is recorded.
                Add責任者の確認済後更新リスト(Adoobj, item)
            Else

                Adoobj.SetString("AP_更新キー", item.UNIQ_KEY)
                Adoobj.SetString("ASのサービス種類", item.SERVICE_CODE)
                Adoobj.SetString("ASの保険外サービス自体のサービス種類", item.LOGIN_SERVICE_CODE)
                Adoobj.SetString("FCとデータが一致した時のサービス種類", item.FC_TARGET_SERVICE_TYPE)
                Adoobj.SetString("FCとデータが一致した時のサービスコード", item.FC_TARGET_SERVICE_CODE)
                Adoobj.SetString("FK_利用者", item.USER_CODE)
                Adoobj.SetString("利用者氏名", item.USER_NAME)
                Adoobj.SetString("職員コード", item.STAFF_CODE)
                Adoobj.SetString("職員名", item.STAFF_NAME)
                Adoobj.SetString("職員コード2", item.STAFF_CODE2)
                Adoobj.SetString("職員名2", item.STAFF_NAME2)
                Adoobj.SetString("職員コード3", item.STAFF_CODE3)
                Adoobj.SetString("職員名3", item.STAFF_NAME3)
                Adoobj.SetString("職員コード4", item.STAFF_CODE4)
                Adoobj.SetString("職員名4", item.STAFF_NAME4)
                ' A missing flag is stored as Integer.MinValue rather than as an empty value.
                Adoobj.SetInt("予定外追加フラグ", If(item.UNSCHEDULED_ADDITION_FLG, Integer.MinValue))

                ' Convert.ToDateTime on an empty nullable gives DateTime.MinValue, so missing
                ' times are stored as that value.
                Adoobj.SetDate("訪問予定開始日時", Convert.ToDateTime(item.VP_PLAN_START_DATETIME))
                Adoobj.SetDate("訪問実績開始日時", Convert.ToDateTime(item.RC_TIMELINE_CHECKIN_TIME))
                Dim ORDER_TYPE = If(item.ORDER_TYPE, Integer.MinValue)
                ' A missing ORDER_TYPE has become Integer.MinValue here, so it takes the Case Else
                ' path. For example, type 1 with a check-in at 10:00 stores 10:00 as both actual
                ' start and actual end.
                Select Case ORDER_TYPE
                    Case 通院乗降オーダー
                        Adoobj.SetDate("訪問予定終了日時", Convert.ToDateTime(item.VP_PLAN_START_DATETIME))
                        Adoobj.SetDate("訪問実績終了日時", Convert.ToDateTime(item.RC_TIMELINE_CHECKIN_TIME))
                    Case Else
                        Adoobj.SetDate("訪問予定終了日時", Convert.ToDateTime(item.VP_PLAN_END_DATETIME))
                        Adoobj.SetDate("訪問実績終了日時", Convert.ToDateTime(item.RC_TIMELINE_CHECKOUT_TIME))
                End Select

                Adoobj.SetDate("ダウンロード日時", Convert.ToDateTime(item.DOWNLOAD_DATE))
                Adoobj.SetString("スケジュールID", item.VISIT_PLAN_UNIQ_KEY)
                ' The same substituted value is stored, so a missing order type is written as
                ' Integer.MinValue.
                Adoobj.SetInt("オーダー種類", ORDER_TYPE)

                ' Update runs only on this branch, so confirmed rows are never written back here.
                Adoobj.Update()
            End If


        Next

    End Sub

    ''' <summary>
    ''' アサインリストをDBから取得する
    ''' </summary>
    ''' <param name="i対象日付">i対象日付</param>
    ''' <param name="i日付別画面">true:日付別画面/false:月別画面</param>
    ''' <param name="iUSER_CODE">利用者コード</param>
    Public Sub GetDB(i対象日付 As String, i日付別画面 As Boolean, Optional iUSER_CODE As String = Nothing)
        Dim lst As New List(Of cデータ_アサインPro_アサイン情報)
        Dim Adoobj As cAdo
        Dim sql As String
        Dim strExpr As String = ""

        If i日付別画面 = True Then
            'YYYYMMDD
            strExpr = $" AND FORMAT([訪問実績開始日時], 'yyyyMMdd') = '{If(i対象日付, "").Replace("'", "''")}'"
        ElseIf i日付別画面 = False Then
            'YYYYMM
            If String.IsNullOrEmpty(iUSER_CODE) Then
                アサイン情報リスト = lst
                Exit Sub
            Else
                strExpr = $" AND [FK_利用者] = '{iUSER_CODE.Replace("'", "''")}' AND FORMAT([訪問実績開始日時], 'yyyyMM') = '{If(i対象日付, "").Replace("'", "''")}'"
            End If
        End If

        ' Rows with any value in レコード削除情報 are excluded.
        sql = "SELECT * FROM T_AP_訪問実績 WHERE [レコード削除情報] IS NULL"
        sql = sql & strExpr
        Adoobj = New cAdo(True)
        Adoobj.GetRs(sql)

        Do While Adoobj.EOF = False
            Dim item As New cデータ_アサインPro_アサイン情報
            item.UNIQ_KEY = Adoobj.GetString("AP_更新キー")

            item.SERVICE_CODE = Adoobj.GetString("ASのサービス種類")
            item.LOGIN_SERVICE_CODE = Adoobj.GetString("ASの保険外サービス自体のサービス種類")
            item.FC_TARGET_SERVICE_TYPE = Adoobj.GetString("FCとデータが一致した時のサービス種類")
            item.FC_TARGET_SERVICE_CODE = Adoobj.GetString("FCとデータが一致した時のサービスコード")
            item.USER_CODE = Adoobj.GetString("FK_利用者")
            item.USER_NAME = Adoobj.GetString("利用者氏名")
            item.STAFF_CODE = Adoobj.GetString("職員コード")
            item.STAFF_NAME = Adoobj.GetString("職員名")
            item.STAFF_CODE2 = Adoobj.GetString("職員コード2")
            item.STAFF_NAME2 = Adoobj.GetString("職員名2")
            item.STAFF_CODE3 = Adoobj.GetString("職員コード3")
            item.STAFF_NAME3 = Adoobj.GetString("職員名3")
            item.STAFF_CODE4 = Adoobj.GetString("職員コード4")
            item.STAFF_NAME4 = Adoobj.GetString("職員名4")
            item.UNSCHEDULED_ADDITION_FLG = GetNullableOfInt(Adoobj, "予定外追加フラグ")

            ' The Date that GetDate returns is assigned into a nullable, so these fields always
            ' have a value after loading.
            item.VP_PLAN_START_DATETIME = Adoobj.GetDate("訪問予定開始日時")
            item.VP_PLAN_END_DATETIME = Adoobj.GetDate("訪問予定終了日時")
            item.RC_TIMELINE_CHECKIN_TIME = Adoobj.GetDate("訪問実績開始日時")
            item.RC_TIMELINE_CHECKOUT_TIME = Adoobj.GetDate("訪問実績終了日時")

            item.DOWNLOAD_DATE = Adoobj.GetDate("ダウンロード日時")
            item.VISIT_PLAN_UNIQ_KEY = Adoobj.GetString("スケジュールID")
            item.責任者の確認 = Adoobj.GetString("責任者の確認")

            item.ORDER_TYPE = GetNullableOfInt(Adoobj, "オーダー種類")

            lst.Add(item)

            Adoobj.MoveNext()
        Loop

        アサイン情報リスト = lst
    End Sub

    ''' <summary>
    ''' アサインリストをDBへ格納する（責任者の確認未の場合のみ）
    ''' </summary>
    Public Sub Saveアサイン情報リストToDB()
        SaveListToDB()
    End Sub

    ''' <summary>
    ''' Despite their names, the vp_plan_* variables hold the incoming check-in and check-out times,
    ''' and the rc_timeline_* variables hold the stored actual times. Each time is formatted to
    ''' whole seconds and parsed again with DateJp.CDate before the comparison.
    ''' </summary>
    Private Sub Add責任者の確認済後更新リスト(ByVal iAdoObj As cAdo, ByVal iItem As cデータ_アサインPro_アサイン情報)

        Dim ORDER_TYPE = If(iItem.ORDER_TYPE, Integer.MinValue)

        Dim perposeText As String
        Dim vp_plan_开始时间 As Date
        Dim vp_plan_终止时间 As Date
        Dim rc_timeline_开始时间 As Date
        Dim rc_timeline_终止时间 As Date

        ' A1 訪問実績開始時間
        vp_plan_开始时间 = DateJp.CDate(Convert.ToDateTime(iItem.RC_TIMELINE_CHECKIN_TIME).ToString("yyyy/MM/dd H:mm:ss"))
        ' This mirrors SaveListToDB: order type 1 compares the end time as equal to the start
        ' time.
        If (ORDER_TYPE = 1) Then        '通院乗降オーダー
            vp_plan_终止时间 = vp_plan_开始时间
        Else
            vp_plan_终止时间 = DateJp.CDate(Convert.ToDateTime(iItem.RC_TIMELINE_CHECKOUT_TIME).ToString("yyyy/MM/dd H:mm:ss"))
        End If

        'DB内
        rc_timeline_开始时间 = DateJp.CDate(Convert.ToDateTime(iAdoObj.GetDate("訪問実績開始日時")).ToString("yyyy/MM/dd H:mm:ss"))
        rc_timeline_终止时间 = DateJp.CDate(Convert.ToDateTime(iAdoObj.GetDate("訪問実績終了日時")).ToString("yyyy/MM/dd H:mm:ss"))

        ' Only the service code, the four staff codes and names, and the two times are compared. A
        ' change in user name or in other fields adds no note.
        If Not (iItem.SERVICE_CODE = iAdoObj.GetString("ASのサービス種類") AndAlso
                iItem.STAFF_CODE = iAdoObj.GetString("職員コード") AndAlso
                iItem.STAFF_NAME = iAdoObj.GetString("職員名") AndAlso
                iItem.STAFF_CODE2 = iAdoObj.GetString("職員コード2") AndAlso
                iItem.STAFF_NAME2 = iAdoObj.GetString("職員名2") AndAlso
                iItem.STAFF_CODE3 = iAdoObj.GetString("職員コード3") AndAlso
                iItem.STAFF_NAME3 = iAdoObj.GetString("職員名3") AndAlso
                iItem.STAFF_CODE4 = iAdoObj.GetString("職員コード4") AndAlso
                iItem.STAFF_NAME4 = iAdoObj.GetString("職員名4") AndAlso
                vp_plan_开始时间 = rc_timeline_开始时间 AndAlso
                vp_plan_终止时间 = rc_timeline_终止时间) Then

            ' The note reads as the user name, 様, the Japanese-era date, then the start and end
            ' times in hours and minutes.
            perposeText = $"{iItem.USER_NAME} 様 {fc.d日付関係.和暦YMD(vp_plan_开始时间, False)} {fc.d日付関係.時間HM(vp_plan_开始时间, False)}-{fc.d日付関係.時間HM(vp_plan_终止时间, False)}"
            責任者の確認済後更新リスト.Add(perposeText)
        End If

    End Sub

End Class
