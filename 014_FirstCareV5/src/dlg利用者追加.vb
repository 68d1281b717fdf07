' Creates or reuses numbered test service-provider records in M_登録情報_サービス事業者 and then fills in the
' detail settings for individual service types on them. The creator function looks up each
' provider by a generated primary key, inserts a record with generated name, address and phone
' data only when the lookup finds nothing, and returns all providers in order. Each set…_事業所情報
' routine takes one of those provider objects, switches on one service-type slot, names it, writes
' fixed default detail values, and rewrites the stored row found by its 更新キー. The creator must run
' before any set routine, because the objects it returns carry the 更新キー that the set routines
' search by.
Imports FCLib

Partial Public Class dlg利用者追加
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' サービスコード生成は、事業所データが必要に成ってのでサービスコード生成より前に作成する
    ''' </summary>
    ''' <param name="adoObj"></param>
    ''' <param name="i事業所数"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function s_createサービス事業所_Forサービスコード生成用(adoObj As FCLib.cAdo, i事業所数 As Integer) As cデータ_登録_事業所()
        '----------------------------------------------------------------------------------------------------------
        'サービスコードを作成する為に1月1日での事業所が必要になる為 事業所数を1以上で作成する
        '----------------------------------------------------------------------------------------------------------
        Dim o_return(i事業所数 - 1) As cデータ_登録_事業所
        ' Index i runs from 1 to the count while the array slot is i - 1. A count of 0 gives an
        ' array with upper bound -1, which is empty, so the loop never runs and an empty array is
        ' returned.
        For i = 1 To i事業所数
            ' The key is built from the two-digit index. For example, i = 3 gives "1403000000_0".
            ' From i = 100 upward the "00" format yields three digits, so the key becomes one
            ' character longer.
            Dim kido1 As String = $"14{i.ToString("00")}000000_0"
            Dim o As cデータ_登録_事業所 = Nothing
            ' Only the first row the key search yields is loaded; Exit For stops after it. So o
            ' stays Nothing only when no row has this key.
            For Each ado In New SelectUpdate("M_登録情報_サービス事業者", SQL_検索_任意のキー("PK_サービス事業者", kido1), adoObj)
                o = New cデータ_登録_事業所 : o.LoadData_Ado(ado) : Exit For
            Next
            ' A new provider is built and inserted only when the lookup found no row. An existing
            ' row is returned as loaded, without overwriting any of its fields.
            If o Is Nothing Then
                o = New cデータ_登録_事業所
                With o
                    ' A fresh GUID becomes the 更新キー. The set routines later find this row again by
                    ' that key.
                    .更新キー = System.Guid.NewGuid.ToString
                    .PK_サービス事業者 = kido1
                    ' The provider number is derived from the primary key just assigned, using "_"
                    ' as the separator. PK_サービス事業者 must therefore be set before this line.
                    .事業所番号 = fc.s文字関係.Mid_指定文字直前まで(.PK_サービス事業者, "_")
                    ' The display name uses full-width digits and the reading uses half-width
                    ' ones. For example, i = 3 gives "事業所０３センター" and "ｼﾞｷﾞｮｳｼｮ03ｾﾝﾀｰ".
                    .名称 = "事業所" & StrConv(i.ToString("00"), VbStrConv.Wide) & "センター"
                    .名称_ﾌﾘｶﾞﾅ = "ｼﾞｷﾞｮｳｼｮ" & i.ToString("00") & "ｾﾝﾀｰ"
                    .有効フラグ = True
                    .住所_郵便番号 = "215-0001"
                    .住所_都道府県 = "神奈川県"
                    .住所_市区町村 = "川崎市麻生区"
                    ' The street part joins i, i + 1 and i + 2 as full-width digits. For example,
                    ' i = 3 gives "細山３－４－５". At i = 8 the third part becomes "１０", two characters
                    ' wide.
                    .住所_その他 = "細山" & StrConv(i.ToString("0"), VbStrConv.Wide) & "－" & StrConv((i + 1).ToString("0"), VbStrConv.Wide) & "－" & StrConv((i + 2).ToString("0"), VbStrConv.Wide)
                    ' The phone number is padded to four digits. For example, i = 3 gives
                    ' "044-000-0003".
                    .TEL = "044-000-" & i.ToString("0000")
                    ' The regional grade cycles through the eight entries by (i - 1) Mod 8. For
                    ' example, i = 2 picks "2.４級地" and i = 9 wraps back to "1.１級地".
                    .地域区分 = New String() {"1.１級地", "2.４級地", "3.５級地", "4.６級地", "5.その他", "6.２級地", "7.３級地", "9.７級地"}((i - 1) Mod 8)
                    ' The business category cycles through four entries by (i - 1) Mod 4. For
                    ' example, i = 5 wraps back to "1.指定".
                    .事業区分 = New String() {"1.指定", "2.指定", "3.指定", "4.指定"}((i - 1) Mod 4)
                    ' The insert runs in this order: append a new row, write the extra data, then
                    ' save the record object into that row.
                    For Each sj In New SelectAppend("M_登録情報_サービス事業者", adoObj)
                        sj.Append()
                        o.SaveData_Extra(sj, False)
                        sj.Save_1レコード(o, Nothing)
                    Next
                End With
            End If
            ' Found and newly inserted providers both land in slot i - 1, so the result keeps the
            ' index order from 1 to the count.
            o_return(i - 1) = o
        Next
        Return o_return
    End Function

#Region "サービスコードより前に事業所が必要に成りました"
    ''' <summary>
    ''' サービス事業者
    ''' </summary>
    ''' <param name="adoObj"></param>
    ''' <param name="iサービス種類"></param>
    ''' <param name="i事業所情報"></param>
    ''' <param name="i事業所名"></param>
    ''' <remarks></remarks>
    Private Sub set72認知症通所介護_事業所情報(adoObj As FCLib.cAdo, iサービス種類 As Integer, i事業所情報 As cデータ_登録_事業所, i事業所名 As String, i施設区分 As String)
        '----------------------------------------------------------------------------------------------------------
        With i事業所情報
            ' Switches on the service-type slot given by the caller. The same index selects the
            ' name slot on the next line.
            .サービス種類nn_種類(iサービス種類) = True
            ' The slot name is the short service-type name with the caller's provider label
            ' appended directly, with no separator.
            .サービス種類nn_名称(iサービス種類) = c請求_基本.Getサービス種類名称(iサービス種類, en.Getサービス種類名称_オプション.短縮名, False) & i事業所名
            ' Only the facility category comes from the caller. Every other detail below is a
            ' fixed default: no extras, extended hours available, and 加算Ⅱ for staff pay.
            .詳細_地域密着通所介護_施設区分 = i施設区分
            .詳細_地域密着通所介護_職員欠員 = cVal._1なし
            .詳細_地域密着通所介護_時間延長 = cVal._2対応可
            .詳細_地域密着通所介護_栄養改善体制 = cVal._1なし
            .詳細_地域密着通所介護_入浴介助 = cVal._1なし
            .詳細_地域密着通所介護_機能訓練体制 = cVal._1なし
            .詳細_地域密着通所介護_口腔機能 = cVal._1なし
            .詳細_地域密着通所介護_若年性認知症利用者受入加算 = cVal._1なし
            .詳細_地域密着通所介護_サービス提供体制強化加算 = cVal._1なし
            .詳細_地域密着通所介護_介護職員処遇改善加算 = cVal._2加算Ⅱ
            ' Rewrites the stored row whose 更新キー matches this object. The body runs once per row
            ' the search yields, so nothing is written if no row matches.
            For Each sj In New SelectUpdate("M_登録情報_サービス事業者", SQL_検索_更新キー(.更新キー), adoObj)
                .SaveData_Extra(sj, False)
                sj.Save_1レコード(i事業所情報, Nothing)
            Next
        End With
    End Sub
    ''' <summary>
    ''' サービス事業者
    ''' </summary>
    ''' <param name="adoObj"></param>
    ''' <param name="iサービス種類"></param>
    ''' <param name="i事業所情報"></param>
    ''' <param name="i事業所名"></param>
    ''' <remarks></remarks>
    Private Sub set74予防認知症通所介護_事業所情報(adoObj As FCLib.cAdo, iサービス種類 As Integer, i事業所情報 As cデータ_登録_事業所, i事業所名 As String, i施設区分 As String)
        '----------------------------------------------------------------------------------------------------------
        With i事業所情報
            ' Sets the same service-type slot and name in the same way as the 72 routine, but
            ' fills the separate 介護予防地域密着通所介護 detail fields.
            .サービス種類nn_種類(iサービス種類) = True
            .サービス種類nn_名称(iサービス種類) = c請求_基本.Getサービス種類名称(iサービス種類, en.Getサービス種類名称_オプション.短縮名, False) & i事業所名
            ' The caller's facility category goes into the preventive community day-care field.
            ' The fixed defaults that follow match the non-preventive routine.
            .詳細_介護予防地域密着通所介護_施設区分 = i施設区分
            .詳細_介護予防地域密着通所介護_職員欠員 = cVal._1なし
            .詳細_介護予防地域密着通所介護_時間延長 = cVal._2対応可
            .詳細_介護予防地域密着通所介護_栄養改善体制 = cVal._1なし
            .詳細_介護予防地域密着通所介護_入浴介助 = cVal._1なし
            .詳細_介護予防地域密着通所介護_機能訓練体制 = cVal._1なし
            .詳細_介護予防地域密着通所介護_口腔機能 = cVal._1なし
            .詳細_介護予防地域密着通所介護_若年性認知症利用者受入加算 = cVal._1なし
            .詳細_介護予防地域密着通所介護_サービス提供体制強化加算 = cVal._1なし
            .詳細_介護予防地域密着通所介護_介護職員処遇改善加算 = cVal._2加算Ⅱ
            ' The row to rewrite is again located by the object's 更新キー. The object must already
            ' exist in the table, for example as returned by the creator.
            For Each sj In New SelectUpdate("M_登録情報_サービス事業者", SQL_検索_更新キー(.更新キー), adoObj)
                .SaveData_Extra(sj, False)
                sj.Save_1レコード(i事業所情報, Nothing)
            Next
        End With
    End Sub

    ''' <summary>
    ''' サービス事業者
    ''' </summary>
    ''' <param name="adoObj"></param>
    ''' <param name="iサービス種類"></param>
    ''' <param name="i事業所情報"></param>
    ''' <param name="i事業所名"></param>
    ''' <remarks></remarks>
    Private Sub set66予防通所リハビリ_事業所情報(adoObj As FCLib.cAdo, iサービス種類 As Integer, i事業所情報 As cデータ_登録_事業所, i事業所名 As String, i施設区分 As String)
        '----------------------------------------------------------------------------------------------------------
        With i事業所情報
            ' Marks the slot as offered and names it, as the other routines do.
            .サービス種類nn_種類(iサービス種類) = True
            .サービス種類nn_名称(iサービス種類) = c請求_基本.Getサービス種類名称(iサービス種類, en.Getサービス種類名称_オプション.短縮名, False) & i事業所名
            ' The caller's facility category goes into the hospital-or-老健 field. This routine has
            ' no facility-size parameter, unlike the non-preventive 16 routine.
            .詳細_介護予防通所リハ_施設区分_病院または老健 = i施設区分
            .詳細_介護予防通所リハ_職員欠員 = cVal._1なし
            .詳細_介護予防通所リハ_運動器機能 = cVal._1なし
            .詳細_介護予防通所リハ_口腔機能 = cVal._1なし
            .詳細_介護予防通所リハ_栄養改善体制 = cVal._1なし
            .詳細_介護予防通所リハ_若年性認知症利用者受入加算 = cVal._1なし
            .詳細_介護予防通所リハ_事業所評価 = cVal._1なし
            .詳細_介護予防通所リハ_サービス提供体制強化加算 = cVal._1なし
            .詳細_介護予防通所リハ_介護職員処遇改善加算 = cVal._2加算Ⅱ
            ' The extra data is written before the record is saved, the same order used everywhere
            ' in this file.
            For Each sj In New SelectUpdate("M_登録情報_サービス事業者", SQL_検索_更新キー(.更新キー), adoObj)
                .SaveData_Extra(sj, False)
                sj.Save_1レコード(i事業所情報, Nothing)
            Next
        End With
    End Sub

    ''' <summary>
    ''' サービス事業者
    ''' </summary>
    ''' <param name="adoObj"></param>
    ''' <param name="iサービス種類"></param>
    ''' <param name="i事業所情報"></param>
    ''' <param name="i事業所名"></param>
    ''' <remarks></remarks>
    Private Sub set16通所リハビリ_事業所情報(adoObj As FCLib.cAdo, iサービス種類 As Integer, i事業所情報 As cデータ_登録_事業所, i事業所名 As String, i施設区分 As String, i施設規模 As String)
        '----------------------------------------------------------------------------------------------------------
        With i事業所情報
            ' Sets the slot flag and name before the day-rehab detail fields.
            .サービス種類nn_種類(iサービス種類) = True
            .サービス種類nn_名称(iサービス種類) = c請求_基本.Getサービス種類名称(iサービス種類, en.Getサービス種類名称_オプション.短縮名, False) & i事業所名
            ' i施設区分 fills the hospital-or-老健 category, and i施設規模 fills the yearly facility-size
            ' fields set next.
            .詳細_通所リハ_施設区分_病院または老健 = i施設区分
            .詳細_通所リハ_平成25年度_施設区分 = i施設規模
            ' The 平成26年度 size is copied from the 平成25年度 value just set, so both years always hold
            ' i施設規模.
            .詳細_通所リハ_平成26年度_施設区分 = .詳細_通所リハ_平成25年度_施設区分
            .詳細_H15_通所リハ_職員欠員 = cVal._1なし
            .詳細_通所リハ_時間延長 = cVal._2対応可
            .詳細_通所リハ_栄養マネジメント体制 = cVal._1なし
            .詳細_通所リハ_入浴介助 = cVal._1なし
            .詳細_通所リハ_認知症短期集中リハビリテーション加算 = cVal._1なし
            .詳細_通所リハ_口腔機能 = cVal._1なし
            .詳細_通所リハ_若年性認知症利用者受入加算 = cVal._1なし
            .詳細_通所リハ_サービス提供体制強化加算 = cVal._1なし
            .詳細_通所リハ_介護職員処遇改善加算 = cVal._2加算Ⅱ
            ' Saves the updated day-rehab settings to the row matching 更新キー.
            For Each sj In New SelectUpdate("M_登録情報_サービス事業者", SQL_検索_更新キー(.更新キー), adoObj)
                .SaveData_Extra(sj, False)
                sj.Save_1レコード(i事業所情報, Nothing)
            Next
        End With
    End Sub


    ''' <summary>
    ''' サービス事業者
    ''' </summary>
    ''' <param name="adoObj"></param>
    ''' <param name="iサービス種類"></param>
    ''' <param name="i事業所情報"></param>
    ''' <param name="i事業所名"></param>
    ''' <param name="i施設区分"></param>
    ''' <remarks></remarks>
    Private Sub set15通所介護_事業所情報(adoObj As FCLib.cAdo, iサービス種類 As Integer, i事業所情報 As cデータ_登録_事業所, i事業所名 As String, i施設区分 As String)
        '----------------------------------------------------------------------------------------------------------
        With i事業所情報
            ' Sets the slot flag and name in the same way as the other routines.
            .サービス種類nn_種類(iサービス種類) = True
            .サービス種類nn_名称(iサービス種類) = c請求_基本.Getサービス種類名称(iサービス種類, en.Getサービス種類名称_オプション.短縮名, False) & i事業所名
            ' The caller's category fills 平成25年度, and the next line copies it into 平成26年度, so both
            ' years always agree.
            .詳細_通所介護_平成25年度_施設区分 = i施設区分
            .詳細_通所介護_平成26年度_施設区分 = .詳細_通所介護_平成25年度_施設区分
            .詳細_H15_通所介護_職員欠員 = cVal._1なし
            .詳細_H15_通所介護_時間延長 = cVal._2対応可
            .詳細_通所介護_栄養マネジメント体制 = cVal._1なし
            .詳細_通所介護_入浴介助 = cVal._1なし
            .詳細_通所介護_機能訓練体制 = cVal._1なし
            .詳細_通所介護_口腔機能 = cVal._1なし
            .詳細_通所介護_若年性認知症利用者受入加算 = cVal._1なし
            .詳細_通所介護_サービス提供体制強化加算 = cVal._1なし
            .詳細_通所介護_介護職員処遇改善加算 = cVal._2加算Ⅱ
            ' Saves the day-care settings to the row matching 更新キー.
            For Each sj In New SelectUpdate("M_登録情報_サービス事業者", SQL_検索_更新キー(.更新キー), adoObj)
                .SaveData_Extra(sj, False)
                sj.Save_1レコード(i事業所情報, Nothing)
            Next
        End With
    End Sub

    ''' <summary>
    ''' サービス事業者
    ''' </summary>
    ''' <param name="adoObj"></param>
    ''' <param name="iサービス種類"></param>
    ''' <param name="i事業所情報"></param>
    ''' <param name="i事業所名"></param>
    ''' <param name="i施設区分"></param>
    ''' <remarks></remarks>
    Private Sub set23短期医療_事業所情報(adoObj As FCLib.cAdo, iサービス種類 As Integer, i事業所情報 As cデータ_登録_事業所, i事業所名 As String, i施設区分 As String, i人員区分 As String)
        '----------------------------------------------------------------------------------------------------------
        With i事業所情報
            ' Sets the slot flag and name for the short-stay medical service type.
            .サービス種類nn_種類(iサービス種類) = True
            .サービス種類nn_名称(iサービス種類) = c請求_基本.Getサービス種類名称(iサービス種類, en.Getサービス種類名称_オプション.短縮名, False) & i事業所名
            ' The facility and staffing categories both come from the caller. The night-duty,
            ' environment, doctor, 特定診療 and rehab fields get fixed coded strings rather than cVal
            ' values.
            .詳細_短期医療_施設区分 = i施設区分
            .詳細_短期医療_人員区分 = i人員区分
            .詳細_短期医療_夜間勤務条件 = "1.基準型"
            .詳細_H15_短期医療_職員欠員 = cVal._1なし
            ' Unit care is set to available here, while transport just below is set to
            ' unavailable.
            .詳細_短期医療_ユニットケア体制 = cVal._2対応可
            .詳細_短期医療_療養環境 = "1.基準型"
            .詳細_短期医療_医師の配置 = "1.基準"
            .詳細_短期医療_若年性認知症利用者受入加算 = cVal._1なし
            .詳細_短期医療_送迎体制 = cVal._1対応不可
            .詳細_短期医療_療養食加算 = cVal._1なし
            .詳細_H15_短期医療_特定診療 = "3.なし"
            .詳細_短期医療_サービス提供体制強化加算 = cVal._1なし
            .詳細_H15_短期医療_リハ提供 = "7.なし"
            .詳細_短期医療_介護職員処遇改善加算 = cVal._2加算Ⅱ
            ' Saves the short-stay medical settings to the row matching 更新キー.
            For Each sj In New SelectUpdate("M_登録情報_サービス事業者", SQL_検索_更新キー(.更新キー), adoObj)
                .SaveData_Extra(sj, False)
                sj.Save_1レコード(i事業所情報, Nothing)
            Next
        End With
    End Sub

    ''' <summary>
    ''' サービス事業者
    ''' </summary>
    ''' <param name="adoObj"></param>
    ''' <param name="iサービス種類"></param>
    ''' <param name="i事業所情報"></param>
    ''' <param name="i事業所名"></param>
    ''' <param name="i施設区分"></param>
    ''' <remarks></remarks>
    Private Sub set26予防短期医療_事業所情報(adoObj As FCLib.cAdo, iサービス種類 As Integer, i事業所情報 As cデータ_登録_事業所, i事業所名 As String, i施設区分 As String, i人員区分 As String)
        '----------------------------------------------------------------------------------------------------------
        With i事業所情報
            ' Sets the same fields as the 23 routine, but on the separate 介護予防短期医療 detail
            ' properties, with identical default values.
            .サービス種類nn_種類(iサービス種類) = True
            .サービス種類nn_名称(iサービス種類) = c請求_基本.Getサービス種類名称(iサービス種類, en.Getサービス種類名称_オプション.短縮名, False) & i事業所名
            .詳細_介護予防短期医療_施設区分 = i施設区分
            .詳細_介護予防短期医療_人員区分 = i人員区分
            .詳細_介護予防短期医療_夜間勤務条件 = "1.基準型"
            .詳細_介護予防短期医療_職員欠員 = cVal._1なし
            .詳細_介護予防短期医療_ユニットケア体制 = cVal._2対応可
            .詳細_介護予防短期医療_療養環境 = "1.基準型"
            .詳細_介護予防短期医療_医師の配置 = "1.基準"
            .詳細_介護予防短期医療_若年性認知症利用者受入加算 = cVal._1なし
            .詳細_介護予防短期医療_送迎体制 = cVal._1対応不可
            .詳細_介護予防短期医療_療養食加算 = cVal._1なし
            .詳細_介護予防短期医療_特定診療費項目 = "3.なし"
            .詳細_介護予防短期医療_サービス提供体制強化加算 = cVal._1なし
            .詳細_介護予防短期医療_リハビリ体制 = "7.なし"
            .詳細_介護予防短期医療_介護職員処遇改善加算 = cVal._2加算Ⅱ
            ' The key search is qualified here as FCLib.mV4_Ado.SQL_検索_更新キー. The other routines
            ' call SQL_検索_更新キー unqualified.
            For Each sj In New SelectUpdate("M_登録情報_サービス事業者", FCLib.mV4_Ado.SQL_検索_更新キー(.更新キー), adoObj)
                .SaveData_Extra(sj, False)
                sj.Save_1レコード(i事業所情報, Nothing)
            Next
        End With
    End Sub
    ''' <summary>
    ''' サービス事業者
    ''' </summary>
    ''' <param name="adoObj"></param>
    ''' <param name="iサービス種類"></param>
    ''' <param name="i事業所情報"></param>
    ''' <param name="i事業所名"></param>
    ''' <param name="i施設区分"></param>
    ''' <remarks></remarks>
    Private Sub set22短期老健_事業所情報(adoObj As FCLib.cAdo, iサービス種類 As Integer, i事業所情報 As cデータ_登録_事業所, i事業所名 As String, i施設区分 As String, i人員区分 As String)
        '----------------------------------------------------------------------------------------------------------
        With i事業所情報
            ' Sets the slot flag and name for the short-stay 老健 service type.
            .サービス種類nn_種類(iサービス種類) = True
            .サービス種類nn_名称(iサービス種類) = c請求_基本.Getサービス種類名称(iサービス種類, en.Getサービス種類名称_オプション.短縮名, False) & i事業所名
            ' The facility and staffing categories come from the caller. The rehab setting uses
            ' the coded "4.なし", a different code from the "7.なし" used by the short-stay medical
            ' routines.
            .詳細_短期老健_施設区分 = i施設区分
            .詳細_短期老健_人員区分 = i人員区分
            .詳細_短期老健_夜間勤務条件 = "1.基準型"
            .詳細_H15_短期老健_職員欠員 = cVal._1なし
            .詳細_短期老健_ユニットケア体制 = cVal._2対応可
            .詳細_短期老健_リハビリ提供体制 = "4.なし"
            .詳細_短期老健_夜勤職員配置加算 = cVal._1なし
            .詳細_短期老健_若年性認知症利用者受入加算 = cVal._1なし
            .詳細_短期老健_送迎体制 = cVal._1対応不可
            .詳細_短期老健_療養食加算 = cVal._1なし
            .詳細_短期老健_認知症ケア加算 = cVal._1なし
            .詳細_短期老健_特別療養費加算項目 = "3.なし"
            .詳細_短期老健_療養体制維持特別加算 = cVal._1なし
            .詳細_短期老健_サービス提供体制強化加算 = cVal._1なし
            .詳細_短期老健_介護職員処遇改善加算 = cVal._2加算Ⅱ
            ' Saves the short-stay 老健 settings to the row matching 更新キー.
            For Each sj In New SelectUpdate("M_登録情報_サービス事業者", SQL_検索_更新キー(.更新キー), adoObj)
                .SaveData_Extra(sj, False)
                sj.Save_1レコード(i事業所情報, Nothing)
            Next
        End With
    End Sub
    ''' <summary>
    ''' サービス事業者
    ''' </summary>
    ''' <param name="adoObj"></param>
    ''' <param name="iサービス種類"></param>
    ''' <param name="i事業所情報"></param>
    ''' <param name="i事業所名"></param>
    ''' <param name="i施設区分"></param>
    ''' <remarks></remarks>
    Private Sub set25予防短期老健_事業所情報(adoObj As FCLib.cAdo, iサービス種類 As Integer, i事業所情報 As cデータ_登録_事業所, i事業所名 As String, i施設区分 As String, i人員区分 As String)
        '----------------------------------------------------------------------------------------------------------
        With i事業所情報
            ' Mirrors the 22 routine on the 介護予防短期老健 fields, with the same caller-supplied
            ' categories and the same fixed defaults.
            .サービス種類nn_種類(iサービス種類) = True
            .サービス種類nn_名称(iサービス種類) = c請求_基本.Getサービス種類名称(iサービス種類, en.Getサービス種類名称_オプション.短縮名, False) & i事業所名
            .詳細_介護予防短期老健_施設区分 = i施設区分
            .詳細_介護予防短期老健_人員区分 = i人員区分
            .詳細_介護予防短期老健_夜間勤務条件 = "1.基準型"
            .詳細_介護予防短期老健_職員欠員 = cVal._1なし
            .詳細_介護予防短期老健_ユニットケア体制 = cVal._2対応可
            .詳細_介護予防短期老健_リハビリ提供体制 = "4.なし"
            .詳細_介護予防短期老健_夜勤職員配置加算 = cVal._1なし
            .詳細_介護予防短期老健_若年性認知症利用者受入加算 = cVal._1なし
            .詳細_介護予防短期老健_送迎体制 = cVal._1対応不可
            .詳細_介護予防短期老健_療養食加算 = cVal._1なし
            .詳細_介護予防短期老健_特別療養費加算項目 = "3.なし"
            .詳細_介護予防短期老健_療養体制維持特別加算 = cVal._1なし
            .詳細_介護予防短期老健_サービス提供体制強化加算 = cVal._1なし
            .詳細_介護予防短期老健_介護職員処遇改善加算 = cVal._2加算Ⅱ
            ' Saves the preventive short-stay 老健 settings to the row matching 更新キー.
            For Each sj In New SelectUpdate("M_登録情報_サービス事業者", SQL_検索_更新キー(.更新キー), adoObj)
                .SaveData_Extra(sj, False)
                sj.Save_1レコード(i事業所情報, Nothing)
            Next
        End With
    End Sub

    ''' <summary>
    ''' サービス事業者
    ''' </summary>
    ''' <param name="adoObj"></param>
    ''' <param name="iサービス種類"></param>
    ''' <param name="i事業所情報"></param>
    ''' <param name="i事業所名"></param>
    ''' <param name="i施設区分"></param>
    ''' <remarks></remarks>
    Private Sub set21短期生活_事業所情報(adoObj As FCLib.cAdo, iサービス種類 As Integer, i事業所情報 As cデータ_登録_事業所, i事業所名 As String, i施設区分 As String)
        '----------------------------------------------------------------------------------------------------------
        With i事業所情報
            ' Sets the slot flag and name for the short-stay living service type. This routine
            ' takes no staffing category.
            .サービス種類nn_種類(iサービス種類) = True
            .サービス種類nn_名称(iサービス種類) = c請求_基本.Getサービス種類名称(iサービス種類, en.Getサービス種類名称_オプション.短縮名, False) & i事業所名
            .詳細_短期生活_施設区分 = i施設区分
            .詳細_短期生活_夜間勤務条件 = "1.基準型"
            .詳細_H15_短期生活_職員欠員 = cVal._1なし
            ' Unit care is set to unavailable here, unlike the short-stay medical and 老健 routines,
            ' which set it to available.
            .詳細_短期生活_ユニットケア体制 = cVal._1対応不可
            .詳細_短期生活_機能訓練体制 = cVal._1なし
            .詳細_短期生活_看護体制加算 = cVal._1なし
            .詳細_短期生活_夜勤職員配置加算 = cVal._1なし
            .詳細_短期生活_若年性認知症利用者受入加算 = cVal._1なし
            .詳細_短期生活_送迎体制 = cVal._1対応不可
            .詳細_短期生活_療養食加算 = cVal._1なし
            .詳細_短期生活_緊急短期入所体制確保加算 = cVal._1なし
            .詳細_短期生活_サービス提供体制強化加算 = cVal._1なし
            .詳細_短期生活_介護職員処遇改善加算 = cVal._2加算Ⅱ
            ' Saves the short-stay living settings to the row matching 更新キー.
            For Each sj In New SelectUpdate("M_登録情報_サービス事業者", SQL_検索_更新キー(.更新キー), adoObj)
                .SaveData_Extra(sj, False)
                sj.Save_1レコード(i事業所情報, Nothing)
            Next
        End With
    End Sub
    ''' <summary>
    ''' サービス事業者
    ''' </summary>
    ''' <param name="adoObj"></param>
    ''' <param name="iサービス種類"></param>
    ''' <param name="i事業所情報"></param>
    ''' <param name="i事業所名"></param>
    ''' <param name="i施設区分"></param>
    ''' <remarks></remarks>
    Private Sub set24予防短期生活_事業所情報(adoObj As FCLib.cAdo, iサービス種類 As Integer, i事業所情報 As cデータ_登録_事業所, i事業所名 As String, i施設区分 As String)
        '----------------------------------------------------------------------------------------------------------
        With i事業所情報
            ' Sets the slot flag and name on the preventive short-stay living fields.
            .サービス種類nn_種類(iサービス種類) = True
            .サービス種類nn_名称(iサービス種類) = c請求_基本.Getサービス種類名称(iサービス種類, en.Getサービス種類名称_オプション.短縮名, False) & i事業所名
            .詳細_介護予防短期生活_施設区分 = i施設区分
            .詳細_介護予防短期生活_夜間勤務条件 = "1.基準型"
            .詳細_介護予防短期生活_職員欠員 = cVal._1なし
            ' Unit care is unavailable, as in the 21 routine. This routine sets fewer extras: it
            ' has no nursing, night-staff or emergency-bed fields.
            .詳細_介護予防短期生活_ユニットケア体制 = cVal._1対応不可
            .詳細_介護予防短期生活_機能訓練体制 = cVal._1なし
            .詳細_介護予防短期生活_若年性認知症利用者受入加算 = cVal._1なし
            .詳細_介護予防短期生活_送迎体制 = cVal._1対応不可
            .詳細_介護予防短期生活_療養食加算 = cVal._1なし
            .詳細_介護予防短期生活_サービス提供体制強化加算 = cVal._1なし
            .詳細_介護予防短期生活_介護職員処遇改善加算 = cVal._2加算Ⅱ
            ' Saves the preventive short-stay living settings to the row matching 更新キー.
            For Each sj In New SelectUpdate("M_登録情報_サービス事業者", SQL_検索_更新キー(.更新キー), adoObj)
                .SaveData_Extra(sj, False)
                sj.Save_1レコード(i事業所情報, Nothing)
            Next
        End With
    End Sub
#End Region

End Class
