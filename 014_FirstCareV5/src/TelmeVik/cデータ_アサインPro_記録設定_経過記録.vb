' Reads all rows of M_記録設定_経過記録 and returns them as JSON. Each row is copied into a new instance
' carrying the row's values plus this instance's アップロード日時 and クラウドコード. The list then goes through
' DeleteExtraItem, SetJsonTop, Json.NET serialization and DecodeCharForJson.
Imports FirstCareV5
Imports FCLib
Imports FCLib.fc
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class cデータ_アサインPro_記録設定_経過記録
	Inherits cデータ_アサインPro_基本

	Public 項目名 As String
	Public 場所 As String
	Public 選択項目 As Integer?
	Public 文例 As String
	Public 登録seq番号 As Integer?

	''' <summary>
	''' DBから取得してJson文字列を返す
	''' </summary>
	''' <remarks></remarks>
	Protected Overrides Function GetDBtoJson() As String

		Const TABLE_NAME = "M_記録設定_経過記録"

		Dim sql = String.Format("select * from {0}", TABLE_NAME)

		Dim Ado As New cAdo(True)

		Ado.GetRs(sql)
		Dim listModel As New List(Of cデータ_アサインPro_記録設定_経過記録)

		Dim count As Integer = 0
		' レコード削除情報 is formatted as "yyyy-MM-dd HH:mm:ss" when set and left Nothing otherwise.
		While Not Ado.EOF
			Dim モデル As New cデータ_アサインPro_記録設定_経過記録
			モデル.項目名 = Ado.GetString("項目名")
			モデル.場所 = Ado.GetString("場所")
			モデル.選択項目 = GetNullableOfInt(Ado, "選択項目")
			モデル.文例 = Ado.GetString("文例")
			モデル.登録seq番号 = GetNullableOfInt(Ado, "登録seq番号")
			モデル.レコード削除情報 = If(Ado.GetDate("レコード削除情報") <> Nothing, Ado.GetDate("レコード削除情報").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
			モデル.アップロード日時 = アップロード日時
			モデル.クラウドコード = クラウドコード
			count += 1

			listModel.Add(モデル)
			Ado.MoveNext()
		End While

		' Same output pipeline as the other setting readers, with False passed to DeleteExtraItem.
		Dim listJo As List(Of JObject) = DeleteExtraItem(Of cデータ_アサインPro_記録設定_経過記録)(listModel, False)

		Dim strObj = JsonConvert.SerializeObject(SetJsonTop(listJo))

		Return DecodeCharForJson(strObj)

	End Function

	Public Function Get記録設定_経過記録() As String
		Return GetDBtoJson()
	End Function

End Class
