' Parses a built-in table of public-expense schemes into KOHI_INF records, caches them in mKohiInf
' on first use, and looks one up either by the numeric prefix of its display caption or by its key
' field. f_Get公費Inf supplies the raw slash-separated rows. GetKohiSeido parses those rows once and
' then searches the cache on every call, while f_Convert公費制度略称_ツールチップ用 scans the raw rows directly
' without the cache. Each row's fields, in order, are caption, form-1 name, key, law number,
' percent, short name, comma-separated service codes, a 0/1 flag and a tooltip name.
Imports FCLib

Module m公費情報


#Region "公費情報　型&関数"

	''' <summary>
	''' One parsed table row; hyojiIndex is the row's position in the raw array, and service marks
	''' the service codes listed in field 6.
	''' </summary>
	Structure KOHI_INF
		Dim hyojiIndex As Integer  '表示順序
		Dim caption As String  '公費請求画面の提示キーワード
		Dim caption_Yosiki_1 As String  '様式1の法別名称
		Dim key As String  'kohiSeido kをキーに使う　精査項目
		Dim ryakusyo As String  '様式１'制度略称
		Dim hobetu As Integer  '法番号
		Dim percent As Integer  '給付率 = 100 - ？請求割合
		Dim service As _SS(Of Boolean)       '対象サービス ＴＲＵＥ＝対象
		Dim IsHokenKyufuritu As Boolean
	End Structure
	''' <summary>
	''' Parse cache filled on the first GetKohiSeido call and never rebuilt afterwards; Nothing
	''' means the table has not been parsed yet.
	''' </summary>
	Private mKohiInf() As KOHI_INF
	''' <summary>
	''' Fills ki with the first cached row whose caption prefix or key matches captionOrKey,
	''' depending on isCaptionOrKey. When nothing matches, ki keeps its default value (all fields
	''' zero or Nothing). Law number 57 then has its percent replaced based on hobetu57SyuryoBi.
	''' </summary>
	Public Sub GetKohiSeido(ByVal captionOrKey As String, _
							ByVal hobetu57SyuryoBi As Date, _
							ByRef ki As KOHI_INF, _
							ByVal isCaptionOrKey As en.公費情報取得タイプ)

		Dim sArray() As String = f_Get公費Inf()

		If mKohiInf Is Nothing Then
			ReDim mKohiInf(-1)

			For i1 As Integer = 0 To sArray.Length - 1
				Dim sKohiInf As String = sArray(i1)

				Dim ss() As String = Split(sKohiInf, "/")
				FCLib.fc.s文字関係.RedimPreserve(ss, 7)  '＃２１，＃２４の分を増やす
				' An empty first field ends parsing, so any rows after it are ignored.
				If ss(0) = "" Then Exit For '配列の終了

				ReDim Preserve mKohiInf(UBound(mKohiInf) + 1)

				mKohiInf(UBound(mKohiInf)).service = New _SS(Of Boolean)(True) '対象とする
				mKohiInf(UBound(mKohiInf)).hyojiIndex = i1

				mKohiInf(UBound(mKohiInf)).caption = Trim(ss(0)) '画面表示＆検索文字列
				mKohiInf(UBound(mKohiInf)).caption_Yosiki_1 = Trim(ss(1)) '様式1の法別名称
				mKohiInf(UBound(mKohiInf)).key = ss(2) '簡易検索文字列
				mKohiInf(UBound(mKohiInf)).hobetu = fc.ToInt(ss(3), False)
				mKohiInf(UBound(mKohiInf)).percent = fc.ToInt(ss(4), False)
				mKohiInf(UBound(mKohiInf)).ryakusyo = ss(5) '様式１の【制度】に記入
				' Only a field-7 value of "1" sets the flag; any other value, including an empty
				' one, leaves it False.
				mKohiInf(UBound(mKohiInf)).IsHokenKyufuritu = (ss(7) = "1")

				' Each listed code is marked True in service; for example, "13,63" sets keys "13"
				' and "63".
				Dim aServiceList() As String = Split(ss(6), ",")
				If UBound(aServiceList) >= 0 Then
					For i2 As Integer = 0 To UBound(aServiceList)
						If Not aServiceList(i2) Is Nothing Then '後ろが空白の場合
							mKohiInf(UBound(mKohiInf)).service(aServiceList(i2)) = True
						End If
					Next i2
				End If
			Next

		End If

		ki = Nothing
		Dim bl_CheckBackSlash As Integer
		For i1 As Integer = 0 To mKohiInf.Length - 1
			If isCaptionOrKey = en.公費情報取得タイプ.caption Then

				'"1.感染症の予防                      /感染症 37条の2             /10:1/10/95/患者票/22,23,52,53,25,26/1/"
				bl_CheckBackSlash = InStr(captionOrKey, ".")
				' Without a "." the sub returns at once, leaving ki at its default and skipping
				' the law-57 percent adjustment.
				If bl_CheckBackSlash = 0 Then Exit Sub

				bl_CheckBackSlash = bl_CheckBackSlash - 1
				If Mid(mKohiInf(i1).caption, 1, bl_CheckBackSlash) = Mid(captionOrKey, 1, bl_CheckBackSlash) Then
					ki = mKohiInf(i1)
					Exit For
				End If
			Else
				If mKohiInf(i1).key = captionOrKey Then
					ki = mKohiInf(i1)
					Exit For
				End If
			End If
		Next

		' Law-57 rows get percent 97 when the end date is on or before the cutoff in the code, and
		' 94 otherwise; this overrides the 94 parsed from the table.
		If ki.hobetu = 57 Then
			If hobetu57SyuryoBi <= DateJp.[CDate]("2007/6/30") Then
				ki.percent = 97

			Else
				ki.percent = 94

			End If
		End If
	End Sub

	''' <summary>
	''' Row order matters because the parser stores each row's position as hyojiIndex. Fields are
	''' split on "/"; caption and form-1 name are trimmed, but key and short name keep their
	''' padding.
	''' </summary>
	Public Function f_Get公費Inf() As String()
		Dim p(18) As String


		p(0) = "1.感染症の予防「一般患者に対する医療」              /感染症 37条の2             /10:1/10/95/患者票/22,23,52,53,25,26/1/感染症"
		p(1) = "2.結核予防法「従業禁止、命令入所者の医療」          /結核　35条                 /11:1/11/100/患者票/13,31,63,34/1/結核"
		p(2) = "3.障害者自立支援法(平成17年法律第123号)「通院医療」 /障自・通院医療             /21:1/21/100/受給者証/13,63/1/障自・通院医療"
		p(3) = "4.身体障害者福祉法「更正医療」                      /障自・更生医療             /15:1/15/100/受給者証 /13,14,16,53,50,63,64,66/1/障自・更生医療"
		p(4) = "5.原子爆弾被害者「一般疾病医療費の給付」            /原爆・一般                 /19:1/19/100/被爆者手帳/13,14,16,22,23,31,52,53,50,63,64,66,25,26,34/0/原爆・一般"
		p(5) = "6.難病法・・・「難病の患者に対する医療」　　　　　　/難病治療　　　　　　　　　 /54:1/54/100/受給者証/13,14,31,53,50,63,64,34/0/難病治療"
		p(6) = "7.被爆体験者精神影響等調査研究事業実施について      /被爆体験者                 /86:1/86/100/受給者証/13,14,16,22,23,31,52,53,50,63,64,66,25,26,34/0/被爆体験者"
		p(7) = "8.特定疾患・・・「治療研究に係わる医療の給付」      /特定疾患等:治療研究        /51:1/51/100/受給者証/13,14,31,53,50,63,64,34/0/特定疾患等"
		p(8) = "9.先天性血液凝固・・・「治療研究に係わる医療の給付」/特定疾患等:治療研究        /51:2/51/100/受給者証/13,14,31,53,50,63,64,34/0/特定疾患等"
		p(9) = "10.水俣病総合対策・・・「療養費及び研究治療費の支給」/水俣病総合対策:メチル水銀 /88:1/88/100/医療手帳/13,14,16,22,23,31,52,53,50,63,64,66,25,26,34/0/水俣・メチル水銀"
		p(10) = "11.メチル水銀・・・「研究治療費の支給」            /水俣病総合対策:メチル水銀  /88:2/88/100/医療手帳/13,14,16,22,23,31,52,53,50,63,64,66,25,26,34/0/水俣・メチル水銀"
		p(11) = "12.有機ヒ素化合物・・・「医療費の支給」            /有機ヒ素・緊急措置         /87:1/87/100/医療手帳/13,14,16,22,23,31,52,53,50,63,64,66,25,26,34/0/有機ヒ素"
		p(12) = "13.石綿・・・「指定疾病に係る医療」                /石綿・救済措置             /66:1/66/100/医療手帳/13,14,16,22,23,31,52,53,50,63,64,66,25,26,34/1/石綿"
		p(13) = "14.特別対策(障害者施策)「経過措置」                /障害者・支援措置(経過:措置)/57:1/57/94/受給者証/11,61,71/0/障害者支援(経過)"
		p(14) = "15.特別対策(障害者施策)「全額免除」                /障害者・支援措置(全額:免除)/58:1/58/100/受給者証/11,61,71,A1,A2/1/障害者支援(免除)"
		p(15) = "16.原爆被害者の訪問介護利用者・・・「介護の給付」  /被爆者助成                 /81:1/81/100/被爆者健康手帳/11,61,A1,A2/0/被爆者助成"
		p(16) = "17.原爆被害者の介護保険等利用者・・・「介護の給付」/被爆者助成                 /81:2/81/100/被爆者健康手帳/15,21,51,54,50,72,65,24,73,75,68,69,74,76,77,79,78,A5,A6/0/被爆者助成"
		p(17) = "18.中国残留邦人等・・・「介護支援給付」            /中国残留邦人               /25:1/25/100/介護券/11,12,13,14,15,16,17,21,22,23,31,32,33,51,52,53,50,61,62,63,64,65,66,67,24,25,26,34,71,72,73,74,75,35,37,38,39,76,77,27,28,68,69,79,78,A1,A2,A3,A4,A5,A6,A7,A8/1/中国残留邦人"
		p(18) = "19.生活保護法の「介護扶助」                        /生　保                     /12:1/12/100/介護券/11,12,13,14,15,16,17,21,22,23,31,32,33,51,52,53,54,50,61,62,63,64,65,66,67,24,25,26,34,71,72,73,74,75,35,37,38,39,76,77,27,28,68,69,79,78,A1,A2,A3,A4,A5,A6,A7,A8/1/生保"
		f_Get公費Inf = p
	End Function

	''' <summary>
	''' 公費制度のキーからツールチップ用の略称を取得
	''' </summary>
	''' <param name="i制度">公費制度のキー</param>
	''' <returns>ツールチップ用の略称</returns>
	''' <remarks></remarks>
	Public Function f_Convert公費制度略称_ツールチップ用(ByVal i制度 As String) As String
		Dim sArray() As String = f_Get公費Inf()

		Dim i2() As String
		For Each i1 As String In sArray
			i2 = Split(i1, "/")
			' Padding the array to 11 elements keeps i2(8) addressable for a row with fewer
			' fields, so such a row returns Nothing instead of failing.
			ReDim Preserve i2(10)

			' Matching uses the raw key field, so "51:1" and "51:2" are distinct keys; an
			' unmatched key yields the empty string.
			If i制度 = i2(2) Then
				Return i2(8)
			End If
		Next
		Return ""
	End Function

#End Region

End Module
