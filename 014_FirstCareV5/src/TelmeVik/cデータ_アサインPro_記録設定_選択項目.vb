' Reads all rows of M_記録設定_選択項目 and returns them as JSON, one object per row. Get記録設定_選択項目 runs
' GetDBtoJson, which builds the models, stamps the upload time and cloud code, and passes them
' through DeleteExtraItem, SetJsonTop, serialization and DecodeCharForJson.
Imports FirstCareV5
Imports FCLib
Imports FCLib.fc
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class cデータ_アサインPro_記録設定_選択項目
	Inherits cデータ_アサインPro_基本

	Public 項目名 As String
	Public 選択項目 As Integer?
	Public 値 As String
	Public 登録seq番号 As Integer?
	''' <summary>
	''' Filled from the 履歴情報 column, the same column the _DL class writes from HISTORY_INFO.
	''' </summary>
	Public 履歴フラグ As Integer?

	''' <summary>
	''' DBから取得してJson文字列を返す
	''' </summary>
	''' <remarks></remarks>
	Protected Overrides Function GetDBtoJson() As String

		Const TABLE_NAME = "M_記録設定_選択項目"

		Dim sql = String.Format("select * from {0}", TABLE_NAME)

		Dim Ado As New cAdo(True)

		Ado.GetRs(sql)
		Dim listModel As New List(Of cデータ_アサインPro_記録設定_選択項目)

		Dim count As Integer = 0
		' Nullable integers come from GetNullableOfInt, so NULL columns stay Nothing in the JSON
		' source objects.
		While Not Ado.EOF
			Dim モデル As New cデータ_アサインPro_記録設定_選択項目
			モデル.項目名 = Ado.GetString("項目名")
			モデル.選択項目 = GetNullableOfInt(Ado, "選択項目")
			モデル.値 = Ado.GetString("値")
			モデル.登録seq番号 = GetNullableOfInt(Ado, "登録seq番号")
			モデル.履歴フラグ = GetNullableOfInt(Ado, "履歴情報")
			モデル.レコード削除情報 = If(Ado.GetDate("レコード削除情報") <> Nothing, Ado.GetDate("レコード削除情報").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
			モデル.アップロード日時 = アップロード日時
			モデル.クラウドコード = クラウドコード
			count += 1

			listModel.Add(モデル)
			Ado.MoveNext()
		End While

		' False is passed to DeleteExtraItem here, matching the other 記録設定 readers.
		Dim listJo As List(Of JObject) = DeleteExtraItem(Of cデータ_アサインPro_記録設定_選択項目)(listModel, False)

		Dim strObj = JsonConvert.SerializeObject(SetJsonTop(listJo))

		Return DecodeCharForJson(strObj)

	End Function

	Public Function Get記録設定_選択項目() As String
		Return GetDBtoJson()
	End Function


End Class
