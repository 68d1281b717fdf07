' Reads every row of M_記録設定_排泄アイコン and returns it as a JSON string. Get記録設定_排泄アイコン calls the
' overridden GetDBtoJson, which copies each row into a new instance of this class and stamps it
' with this instance's アップロード日時 and クラウドコード. The list is passed to DeleteExtraItem, wrapped by
' SetJsonTop, serialized with Json.NET and finished by DecodeCharForJson.
Imports FirstCareV5
Imports FCLib
Imports FCLib.fc
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class cデータ_アサインPro_記録設定_排泄アイコン
	Inherits cデータ_アサインPro_基本

	''' <summary>
	''' Nullable so a database NULL read through GetNullableOfInt stays Nothing instead of becoming
	''' zero.
	''' </summary>
	Public セットNo As Integer?
	Public セット名 As String
	Public 排泄用具 As String
	Public 排尿量 As String
	Public 排尿形態 As String
	Public 排便量 As String
	Public 排便形態 As String
	Public コメント As String
	Public 失禁 As String
	Public フィールド1 As String
	Public フィールド2 As String
	Public フィールド3 As String
	Public フィールド4 As String
	Public フィールド5 As String
	Public フィールド6 As String
	Public 登録seq番号 As Integer?

	''' <summary>
	''' DBから取得してJson文字列を返す
	''' </summary>
	''' <remarks></remarks>
	Protected Overrides Function GetDBtoJson() As String

		Const TABLE_NAME = "M_記録設定_排泄アイコン"

		' No WHERE clause, so every row, including those with a deletion date, goes into the
		' result.
		Dim sql = String.Format("select * from {0}", TABLE_NAME)

		Dim Ado As New cAdo(True)

		Ado.GetRs(sql)
		Dim listModel As New List(Of cデータ_アサインPro_記録設定_排泄アイコン)

		Dim count As Integer = 0
		' Each pass copies one row; レコード削除情報 becomes "yyyy-MM-dd HH:mm:ss" text only when GetDate
		' returns something other than the default Date, else Nothing.
		While Not Ado.EOF
			Dim モデル As New cデータ_アサインPro_記録設定_排泄アイコン
			モデル.セットNo = GetNullableOfInt(Ado, "セットNo")
			モデル.セット名 = Ado.GetString("セット名")
			モデル.排泄用具 = Ado.GetString("排泄用具")
			モデル.排尿量 = Ado.GetString("排尿量")
			モデル.排尿形態 = Ado.GetString("排尿形態")
			モデル.排便量 = Ado.GetString("排便量")
			モデル.排便形態 = Ado.GetString("排便形態")
			モデル.コメント = Ado.GetString("コメント")
			モデル.失禁 = Ado.GetString("失禁")
			モデル.フィールド1 = Ado.GetString("フィールド1")
			モデル.フィールド2 = Ado.GetString("フィールド2")
			モデル.フィールド3 = Ado.GetString("フィールド3")
			モデル.フィールド4 = Ado.GetString("フィールド4")
			モデル.フィールド5 = Ado.GetString("フィールド5")
			モデル.フィールド6 = Ado.GetString("フィールド6")
			モデル.登録seq番号 = GetNullableOfInt(Ado, "登録seq番号")
			モデル.レコード削除情報 = If(Ado.GetDate("レコード削除情報") <> Nothing, Ado.GetDate("レコード削除情報").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
			モデル.アップロード日時 = アップロード日時
			モデル.クラウドコード = クラウドコード
			count += 1

			listModel.Add(モデル)
			Ado.MoveNext()
		End While

		' False is passed here, where the 初期値情報 reader passes True; the resulting objects are what
		' gets serialized.
		Dim listJo As List(Of JObject) = DeleteExtraItem(Of cデータ_アサインPro_記録設定_排泄アイコン)(listModel, False)

		Dim strObj = JsonConvert.SerializeObject(SetJsonTop(listJo))

		Return DecodeCharForJson(strObj)

	End Function

	''' <summary>
	''' Public entry point for callers outside the class hierarchy.
	''' </summary>
	Public Function Get記録設定_排泄アイコン() As String
		Return GetDBtoJson()
	End Function

End Class
