' Holds one event record for service results and maps its per-service columns into arrays indexed
' by two-digit service type code. LoadData_Ado reads a positioned cAdo row into the fields and
' arrays, and the Get functions then read slots by code. SaveData_Ado_居宅介護支援_加減算 writes the
' care-plan subset back and logs changed values. Type-43 columns are spread over slots 43, 44, 48
' and 49 when loading and are read back from those slots when saving, so both methods depend on
' the same mapping.
Imports FirstCareV5
Imports System.Collections.Generic
Imports FCLib
Imports FCLib.en

Public Class cデータ_実績事象
	Inherits cデータ_基本

	''' 対象日
	Public TaisyoBi As Date
	''' 対象終了日
	Public 対象終了日 As Date
	''' 事象
	Public Jisyo As String
	''' 対象サービス
	Public TaisyoService(99) As String    'インデックスに種類コードを使用するために初期化
	''' 中山間事業所（指定欄）
	Public 中山間事業所(99) As String    'インデックスに種類コードを使用するために初期化
	''' サービス提供体制強化（指定欄）
	Public サービス提供体制強化(99) As String    'インデックスに種類コードを使用するために初期化
	''' 種類11欄のvalue/種類21欄のvalue対応時専用　勤務延べ時間数
	Public 勤務延べ時間数 As Double
	''' 種類43 サービス計画 加算Ⅳ 2018熊本市対応
	Public 種類43_サービス計画_特定事業所加算Ⅳ As String

	Public Overrides Function GetDataClassType() As Type
		Return Me.GetType
	End Function

	''' <summary>　種類１～１１欄まで対応、それ以外は要考慮</summary>
	Public Function GetTaisyoService(syurui As Integer) As String
		Return TaisyoService(syurui)
	End Function

	''' <summary>　種類１1欄 中山間事業所　対応</summary>
	Public Function Get中山間事業所(syurui As Integer) As String
		Return 中山間事業所(syurui)
	End Function

	''' <summary>　種類１2～１6、７２～７３ サービス提供体制強化　対応</summary>
	Public Function Getサービス提供体制強化(syurui As Integer) As String
		Return サービス提供体制強化(syurui)
	End Function

	Public Overrides Function LoadData_Ado(adoObj As FCLib.cAdo) As Boolean
		If adoObj.GetRs_EOF = True Then
			Return False
		End If

		更新キー = adoObj.GetString("更新キー")
		TaisyoBi = adoObj.GetDate("対象日")
		対象終了日 = adoObj.GetDate("対象終了日")
		Jisyo = adoObj.GetString("事象")
		勤務延べ時間数 = Val(adoObj.GetString("勤務延べ時間数"))
		種類43_サービス計画_特定事業所加算Ⅳ = adoObj.GetString("種類43_サービス計画_特定事業所加算Ⅳ")

		Dim strTempArray As String()
		Dim strTmp As String
		Dim iTmp As Integer
		strTempArray = New String() {"種類11_訪問介護", "種類12_訪問入浴", "種類13_訪問看護", "種類14_訪問リハ", "種類15_通所介護", "種類16_通所リハ", "種類17_用具貸与",
									 "種類11_訪問介護", "種類21_短期生活", "種類22_短期老健", "種類23_短期医療", "種類31_療養指導", "種類32_痴呆共同", "種類33_特定施設",
									 "種類43_サービス計画_支援費", "種類43_サービス計画_集中減算", "種類43_サービス計画_中山間地域加算", "種類43_サービス計画_特定事業所加算", "種類51_老人福祉施設",
									 "種類46_介護予防支援",
									 "種類61_介護予防訪問介護", "種類62_介護予防訪問入浴", "種類63_介護予防訪問看護", "種類64_介護予防訪問リハ", "種類65_介護予防通所介護", "種類66_介護予防通所リハ", "種類67_介護予防用具貸与",
									 "種類24_介護予防短期生活", "種類25_介護予防短期老健", "種類26_介護予防短期医療", "種類34_介護予防療養指導", "種類37_介護予防痴呆共同", "種類35_介護予防特定施設",
									 "種類72_地域密着通所介護", "種類74_介護予防地域密着通所介護",
									 "種類73_小規模多機能", "種類75_介護予防小規模多機能"}
		For Each strTmp In strTempArray
			' The code is characters 3 and 4 of the column name. For example, "種類72_地域密着通所介護"
			' gives 72 and is stored in TaisyoService(72).
			iTmp = fc.ToInt(Mid(strTmp, 3, 2), False)
			' The three checks run in order, and each applies only while the code is still 43. So
			' "…集中減算" goes to 44, "…中山間地域加算" to 48, "…特定事業所加算" to 49, and "…支援費" stays at 43.
			If (iTmp = 43) Then
				'種類43 サービス計画には 集中減算 対応　他の設定もあるが現在名称 「サービス計画」のまま
				If InStr(strTmp, "集中減算") > 0 Then
					iTmp = 44
				End If
			End If
			If (iTmp = 43) Then
				If InStr(strTmp, "中山間") > 0 Then
					iTmp = 48
				End If
			End If
			If (iTmp = 43) Then
				If InStr(strTmp, "事業所加算") > 0 Then
					iTmp = 49
				End If
			End If

			TaisyoService(iTmp) = adoObj.GetString(strTmp)
		Next

		strTempArray = New String() {"種類11_中山間事業所", "種類12_中山間事業所", "種類13_中山間事業所", "種類17_中山間事業所"}
		For Each strTmp In strTempArray
			iTmp = fc.ToInt(Mid(strTmp, 3, 2), False)
			' Each value is also copied to code + 50, for example 11 to 61, the matching
			' preventive-care slot. Codes not tested here are ignored.
			If (iTmp = 11) Then
				中山間事業所(iTmp) = adoObj.GetString(strTmp)
				'介護予防欄にも適用　※２０１８現在
				中山間事業所(11 + 50) = 中山間事業所(iTmp)
			End If
			If (iTmp = 12) Then
				中山間事業所(iTmp) = adoObj.GetString(strTmp)
				'介護予防欄にも適用　※２０１８現在
				中山間事業所(12 + 50) = 中山間事業所(iTmp)
			End If
			If (iTmp = 13) Then
				中山間事業所(iTmp) = adoObj.GetString(strTmp)
				'介護予防欄にも適用　※２０１８現在
				中山間事業所(13 + 50) = 中山間事業所(iTmp)
			End If
			If (iTmp = 17) Then
				中山間事業所(iTmp) = adoObj.GetString(strTmp)
				'介護予防欄にも適用　※２０１８現在
				中山間事業所(17 + 50) = 中山間事業所(iTmp)
			End If
		Next

		strTempArray = New String() {"種類12_サービス提供体制強化", "種類13_サービス提供体制強化", "種類14_サービス提供体制強化", "種類15_サービス提供体制強化", "種類16_サービス提供体制強化", "種類72_サービス提供体制強化", "種類73_サービス提供体制強化"}
		For Each strTmp In strTempArray
			iTmp = fc.ToInt(Mid(strTmp, 3, 2), False)
			If (iTmp = 12) Then
				サービス提供体制強化(iTmp) = adoObj.GetString(strTmp)
				サービス提供体制強化(12 + 50) = サービス提供体制強化(iTmp)
			End If
			If (iTmp = 13) Then
				サービス提供体制強化(iTmp) = adoObj.GetString(strTmp)
				サービス提供体制強化(13 + 50) = サービス提供体制強化(iTmp)
			End If
			If (iTmp = 14) Then
				サービス提供体制強化(iTmp) = adoObj.GetString(strTmp)
				サービス提供体制強化(14 + 50) = サービス提供体制強化(iTmp)
			End If
			If (iTmp = 15) Then
				サービス提供体制強化(iTmp) = adoObj.GetString(strTmp)
				サービス提供体制強化(15 + 50) = サービス提供体制強化(iTmp)
			End If
			If (iTmp = 16) Then
				サービス提供体制強化(iTmp) = adoObj.GetString(strTmp)
				サービス提供体制強化(16 + 50) = サービス提供体制強化(iTmp)
			End If
			' Codes 72 and 73 copy to 74 and 75 rather than adding 50, matching the 種類74 and 種類75
			' columns in the first list.
			If (iTmp = 72) Then
				サービス提供体制強化(iTmp) = adoObj.GetString(strTmp)
				サービス提供体制強化(74) = サービス提供体制強化(iTmp)
			End If
			If (iTmp = 73) Then
				サービス提供体制強化(iTmp) = adoObj.GetString(strTmp)
				サービス提供体制強化(75) = サービス提供体制強化(iTmp)
			End If
		Next
		Return True
	End Function


	''' <summary> セットされた パラメーター を [事象]テーブルに保存する </summary>
	Public Function SaveData_Ado_居宅介護支援_加減算(adoObj As FCLib.cAdo) As Boolean
		Dim pNew As Boolean

		With adoObj
			' An empty 更新キー marks a new record: a row is appended and given a fresh GUID key
			' before any field is set.
			pNew = (更新キー = "")
			If pNew Then
				.Append()
				更新キー = Guid.NewGuid.ToString
				.SetString("更新キー", 更新キー)
			End If

			Jisyo = "3.居宅介護支援" '固定値
			Dim arr As String()
			' Pairs of column name and value. The 対象日 entry carries no value because it is written
			' from TaisyoBi as a date below. The type-43 columns take slots 44, 48 and 49,
			' reversing the mapping in LoadData_Ado.
			arr = {"対象日", "", "事象", Jisyo,
				  "勤務延べ時間数", CStr(勤務延べ時間数),
				  "種類43_サービス計画_集中減算", TaisyoService(44),
				  "種類43_サービス計画_中山間地域加算", TaisyoService(48),
				  "種類43_サービス計画_特定事業所加算", TaisyoService(49),
				  "種類43_サービス計画_特定事業所加算Ⅳ", 種類43_サービス計画_特定事業所加算Ⅳ}

			Dim editLog As New List(Of String)
			If pNew Then
				editLog.Add("<新規登録>")
			End If
			' For an existing row, each column whose stored value differs from the new one adds an
			' old/new entry to the edit log before it is overwritten.
			For I As Integer = 0 To arr.Length - 1 Step 2
				If "対象日" = arr(I) Then
					If pNew = False Then
						If .GetDate(arr(I)) <> TaisyoBi Then
							editLog.Add(f_Editログ情報_新旧フィールド値(arr(I), .GetDate(arr(I)), TaisyoBi))
						End If
					End If
					.SetDate(arr(I), TaisyoBi)
				Else
					If pNew = False Then
						If .GetString(arr(I)) <> arr(I + 1) Then
							editLog.Add(f_Editログ情報_新旧フィールド値(arr(I), .GetString(arr(I)), arr(I + 1)))
						End If
					End If
					.SetString(arr(I), arr(I + 1))
				End If
			Next
			' New rows always reach this point with at least the <新規登録> entry, so their log field
			' is always written.
			If 0 < editLog.Count Then
				'ログ情報
				Dim str As String = f_Appendログ更新情報(.GetString("ログ更新情報"), editLog)
				.SetString("ログ更新情報", str)
			End If
			.Update()
		End With
		Return True
	End Function

End Class
