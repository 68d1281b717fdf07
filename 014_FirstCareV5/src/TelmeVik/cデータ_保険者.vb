' Holds one insurer record from M_登録情報_保険者 and formats it for display. LoadData queries by insurer
' number and hands the row to LoadData_Ado, which also accepts an already positioned cAdo.
Imports FirstCareV5
Public Class cデータ_保険者
	Private mKey As String
	Public IsYuko As Boolean
	Public 保険者番号 As String
	Public 保険者名かな As String
	Public 保険者名 As String
	Public 更新キー As String

	Public Overloads Function ToString() As String
		Dim str As String = ""
		str = 保険者番号 & " " & 保険者名かな & " " & 保険者名
		If IsYuko = True Then
		Else
			str = str & " (無効)"
		End If

		Return str
	End Function

	''' <summary> 同じくテーブル[保険者]の[保険者番号]フィールドが key に等しいレコードをセットする </summary>
	''' <param name="key">[保険者番号]</param>
	Public Sub LoadData(key As String)
		Dim rs1 As FCLib.cAdo
		rs1 = FCLib.fc.AdoObj_Seq
		' Single quotes in the key are doubled and a Nothing key becomes empty text. If no row
		' matches, the fields keep their previous values.
		rs1.GetRs_SelectAll("M_登録情報_保険者", String.Format("[保険者番号] = '{0}'", If(key, "").Replace("'", "''")), "")
		If rs1.EOF = True Then
			Exit Sub
		End If
		LoadData_Ado(rs1)

		mKey = key
	End Sub

	''' <summary> cAdo をセットするだけ </summary>
	''' <param name="adoObj"></param>
	Public Sub LoadData_Ado(adoObj As FCLib.cAdo)
		mKey = adoObj.GetString("保険者番号")
		IsYuko = adoObj.GetBoolean("有効フラグ")
		保険者番号 = adoObj.GetString("保険者番号")
		保険者名かな = adoObj.GetString("保険者名_フリガナ")
		保険者名 = adoObj.GetString("保険者名")
		更新キー = adoObj.GetString("更新キー")
	End Sub

End Class

