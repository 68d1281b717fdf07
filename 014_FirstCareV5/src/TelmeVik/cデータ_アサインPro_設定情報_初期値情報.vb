' Returns, as JSON, the rows of M_初期値情報 whose レコード更新情報 is later than the upload time passed in.
' Get設定情報_初期値情報 forwards that time to the overridden GetDBtoJson. It builds the SQL, copies each
' row into a new instance holding vital-sign range limits, meal times and note settings as
' strings, and stamps each with this instance's アップロード日時 and クラウドコード. The list then goes through
' DeleteExtraItem with True, SetJsonTop, Json.NET serialization and DecodeCharForJson.
Imports FirstCareV5
Imports FCLib
Imports FCLib.fc
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class cデータ_アサインPro_設定情報_初期値情報
	Inherits cデータ_アサインPro_基本

	''' <summary>
	''' Every field is a string, so the time columns reach the JSON as formatted date-time text
	''' rather than Date values.
	''' </summary>
	Public 食事_おやつ As String
	Public バイタル_初期値_脈拍_適正下限値 As String
	Public バイタル_初期値_脈拍_適正上限値 As String
	Public バイタル_初期値_呼吸_適正下限値 As String
	Public バイタル_初期値_呼吸_適正上限値 As String
	Public バイタル_初期値_血圧_適正下限値 As String
	Public バイタル_初期値_血圧_適正上限値 As String
	Public バイタル_初期値_体温_適正下限値 As String
	Public バイタル_初期値_体温_適正上限値 As String
	Public バイタル_初期値_酸素_適正下限値 As String
	Public バイタル_初期値_酸素_適正上限値 As String
	Public 排泄記録_排泄用具_項目名 As String
	Public 食事時間_朝食 As String
	Public 食事時間_amおやつ As String
	Public 食事時間_昼食 As String
	Public 食事時間_pmおやつ As String
	Public 食事時間_夕食 As String
	Public 夜勤_終了時刻 As String
	Public 経過記録_内容_FCP入力方法 As String
	Public 経過記録_履歴保存 As String
	Public 食事_水分摂取設定 As String
	Public バイタル_初期値_血圧低_適正下限値 As String
	Public バイタル_初期値_血圧低_適正上限値 As String

	''' <summary>
	''' DBから取得してJson文字列を返す
	''' </summary>
	''' <remarks></remarks>
	Protected Overrides Function GetDBtoJson(アサインPro_アップロード日時 As String) As String

		Const TABLE_NAME = "M_初期値情報"

		' Fills in the table name, the fragment from mAdo.AdoMakeSqlWhere, the column [レコード更新情報]
		' and the quoted upload time with quotes doubled; only rows updated after that time are
		' returned, and the comparison uses the time as a quoted literal.
		Dim sql = String.Format("select * from {0} {1} {2} > '{3}'", TABLE_NAME, mAdo.AdoMakeSqlWhere("", False), "[レコード更新情報]", Replace(アサインPro_アップロード日時, "'", "''"))

		Dim Ado As New cAdo(True)

		' If no row is newer than the given time, the loop below never runs and the list passed on
		' is empty.
		Ado.GetRs(sql)
		Dim listModel As New List(Of cデータ_アサインPro_設定情報_初期値情報)

		Dim count As Integer = 0
		' Each time column is formatted as "yyyy-MM-dd HH:mm:ss" when GetDate returns a
		' non-default value, else Nothing; 食事_水分摂取設定 is always set to an empty string rather than
		' read from the table.
		While Not Ado.EOF
			Dim モデル As New cデータ_アサインPro_設定情報_初期値情報
			モデル.食事_おやつ = Ado.GetString("食事_おやつ")
			モデル.バイタル_初期値_脈拍_適正下限値 = Ado.GetString("バイタル_初期値_脈拍_適正下限値")
			モデル.バイタル_初期値_脈拍_適正上限値 = Ado.GetString("バイタル_初期値_脈拍_適正上限値")
			モデル.バイタル_初期値_呼吸_適正下限値 = Ado.GetString("バイタル_初期値_呼吸_適正下限値")
			モデル.バイタル_初期値_呼吸_適正上限値 = Ado.GetString("バイタル_初期値_呼吸_適正上限値")
			モデル.バイタル_初期値_血圧_適正下限値 = Ado.GetString("バイタル_初期値_血圧_適正下限値")
			モデル.バイタル_初期値_血圧_適正上限値 = Ado.GetString("バイタル_初期値_血圧_適正上限値")
			モデル.バイタル_初期値_体温_適正下限値 = Ado.GetString("バイタル_初期値_体温_適正下限値")
			モデル.バイタル_初期値_体温_適正上限値 = Ado.GetString("バイタル_初期値_体温_適正上限値")
			モデル.バイタル_初期値_酸素_適正下限値 = Ado.GetString("バイタル_初期値_酸素_適正下限値")
			モデル.バイタル_初期値_酸素_適正上限値 = Ado.GetString("バイタル_初期値_酸素_適正上限値")
			モデル.排泄記録_排泄用具_項目名 = Ado.GetString("排泄記録_排泄用具_項目名")
			モデル.食事時間_朝食 = If(Ado.GetDate("食事時間_朝食") <> Nothing, Ado.GetDate("食事時間_朝食").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
			モデル.食事時間_amおやつ = If(Ado.GetDate("食事時間_amおやつ") <> Nothing, Ado.GetDate("食事時間_amおやつ").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
			モデル.食事時間_昼食 = If(Ado.GetDate("食事時間_昼食") <> Nothing, Ado.GetDate("食事時間_昼食").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
			モデル.食事時間_pmおやつ = If(Ado.GetDate("食事時間_pmおやつ") <> Nothing, Ado.GetDate("食事時間_pmおやつ").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
			モデル.食事時間_夕食 = If(Ado.GetDate("食事時間_夕食") <> Nothing, Ado.GetDate("食事時間_夕食").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
			モデル.夜勤_終了時刻 = If(Ado.GetDate("夜勤_終了時刻") <> Nothing, Ado.GetDate("夜勤_終了時刻").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
			モデル.経過記録_内容_FCP入力方法 = Ado.GetString("経過記録_内容_FCP入力方法")
			モデル.経過記録_履歴保存 = Ado.GetString("経過記録_履歴保存")
			モデル.食事_水分摂取設定 = ""	'未実装
			モデル.バイタル_初期値_血圧低_適正下限値 = Ado.GetString("バイタル_初期値_血圧低_適正下限値")
			モデル.バイタル_初期値_血圧低_適正上限値 = Ado.GetString("バイタル_初期値_血圧低_適正上限値")
			モデル.アップロード日時 = アップロード日時
			モデル.クラウドコード = クラウドコード
			count += 1

			listModel.Add(モデル)
			Ado.MoveNext()
		End While

		' True is passed to DeleteExtraItem here, while the 記録設定 readers pass False.
		Dim listJo As List(Of JObject) = DeleteExtraItem(Of cデータ_アサインPro_設定情報_初期値情報)(listModel, True)

		Dim strObj = JsonConvert.SerializeObject(SetJsonTop(listJo))

		Return DecodeCharForJson(strObj)

	End Function

	''' <summary>
	''' The caller supplies the cut-off time as text; it is placed in the SQL with its quotes
	''' doubled and no other conversion.
	''' </summary>
	Public Function Get設定情報_初期値情報(アサインPro_アップロード日時 As String) As String
		Return GetDBtoJson(アサインPro_アップロード日時)
	End Function

End Class
