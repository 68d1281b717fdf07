' Keeps an in-memory list of holidays and their names, loaded from M_登録情報_祝祭日 and topped up from
' built-in tables for certain years. LoadData fills the 1-based arrays mHoliday and mComment from
' the database, then calls initialYear for the years it covers. initialYear appends a year's
' built-in dates only when no loaded date falls in that year, and writes each one to the table
' through SaveData. IsHoliday and GetHolidayName scan the same arrays, so LoadData must run before
' them.
Imports FirstCareV5
Imports FCLib

Public Class cデータ_祝祭日

#Region "メンバー定義"
	Private mIsFirst As Boolean = True
	Private mKey As String
	Public mNow As Date

	''' <summary>
	''' Index 0 is never read. Entries start at index 1, and UBound gives the last one.
	''' </summary>
	Private mHoliday(0) As Date
	Private mComment(0) As String

#End Region

	Public Function key() As String
		Return mKey
	End Function

	''' <summary> 指定した 年 のDBデータを読み込む </summary>
	''' <param name="nen">西暦年 : 0なら全部取得</param>
	''' <param name="adoObj">省略可</param>
	Public Sub LoadData(Optional nen As Integer = 0, Optional adoObj As FCLib.cAdo = Nothing)
		Dim I As Integer
		Dim arrDate As New List(Of Date)
		Dim arrComment As New List(Of String)

		If adoObj Is Nothing Then adoObj = fc.AdoObj_Seq

		Dim buff As String
		If nen = 0 Then
			buff = FCLib.mAdo.AdoMakeSqlWhere("", True)
		Else
			' With a year given, only rows dated from 1 January to 31 December of that year are
			' selected, ordered by date.
			buff = String.Format("{0} [年月日] Between '{1}' And '{2}'", _
								 FCLib.mAdo.AdoMakeSqlWhere("", False), DateSerial(nen, 1, 1), DateSerial(nen, 12, 31))
		End If
		adoObj.GetRs(String.Format("select * from [{0}] {1} Order by [年月日]", "M_登録情報_祝祭日", buff))

		If adoObj.EOF = False Then
			Do Until adoObj.EOF
				arrDate.Add(adoObj.GetDate("年月日"))
				arrComment.Add(adoObj.GetString("コメント"))
				adoObj.MoveNext()
			Loop

			' The arrays are resized before copying so that list item I - 1 lands in slot I.
			ReDim Preserve mHoliday(arrDate.Count + 1)
			ReDim Preserve mComment(mHoliday.Length + 1)
			For I = 1 To arrDate.Count
				mHoliday(I) = arrDate.Item(I - 1)
				mComment(I) = arrComment.Item(I - 1)
			Next
		End If

		' With a given year only that year's rows were loaded, so only that year is seeded.
		If nen <> 0 Then
			initialYear(nen)
			Exit Sub
		End If
		' With no year given, the current year, the next year and each listed year are passed to
		' initialYear. That method skips years that already have data and years with no built-in
		' table.
		initialYear(fc.d日付関係.西暦Y_Int(fc.d日付関係.当日(False)))
		initialYear(fc.d日付関係.西暦Y_Int(fc.d日付関係.当日(False)) + 1)
		initialYear(2013)
		initialYear(2014)
		initialYear(2015)
		initialYear(2016)
		initialYear(2017)
		initialYear(2018)
		initialYear(2019)
		initialYear(2020)
		initialYear(2021)

	End Sub

	Private Sub initialYear(yyyy As Integer)
		Dim len As Integer
		Dim arrDay(0) As String
		Dim arrComment(0) As String
		' Any loaded date in the requested year means the year is already known, so nothing is
		' added or saved.
		For I As Integer = 1 To UBound(mHoliday)
			If fc.d日付関係.西暦Y_Int(mHoliday(I)) = yyyy Then Exit Sub
		Next

		Select Case yyyy
			Case 2013
				' Each list begins with a comma, so Split leaves element 0 empty and the dates
				' start at 1, like the class arrays. Day and name lists are paired by position;
				' for 2013, 18 elements give UBound 17, which means 17 holidays.
				arrDay = Split(",1/1,1/14,2/11,3/20,4/29,5/3,5/4,5/5,5/6,7/15,9/16,9/23,10/14,11/3,11/4,11/23,12/23", ",")
				arrComment = Split(",元旦,成人の日,建国記念の日,春分の日,昭和の日,憲法記念日,みどりの日,こどもの日,振替休日,海の日,敬老の日,秋分の日,体育の日,文化の日,振替休日,勤労感謝の日,天皇誕生日", ",")
			Case 2014
				arrDay = Split(",1/1,1/13,2/11,3/21,4/29,5/3,5/4,5/5,5/6,7/21,9/15,9/23,10/13,11/3,11/23,11/24,12/23", ",")
				arrComment = Split(",元旦,成人の日,建国記念の日,春分の日,昭和の日,憲法記念日,みどりの日,こどもの日,振替休日,海の日,敬老の日,秋分の日,体育の日,文化の日,勤労感謝の日,振替休日,天皇誕生日", ",")
			Case 2015
				arrDay = Split(",1/1,1/12,2/11,3/21,4/29,5/3,5/4,5/5,5/6,7/20,9/21,9/22,9/23,10/12,11/3,11/23,12/23", ",")
				arrComment = Split(",元旦,成人の日,建国記念の日,春分の日,昭和の日,憲法記念日,みどりの日,こどもの日,振替休日,海の日,敬老の日,国民の休日,秋分の日,体育の日,文化の日,勤労感謝の日,天皇誕生日", ",")
			Case 2016
				arrDay = Split(",1/1,1/11,2/11,3/20,3/21,4/29,5/3,5/4,5/5,7/18,8/11,9/19,9/22,10/10,11/3,11/23,12/23", ",")
				arrComment = Split(",元旦,成人の日,建国記念の日,春分の日,振替休日,昭和の日,憲法記念日,みどりの日,こどもの日,海の日,山の日,敬老の日,秋分の日,体育の日,文化の日,勤労感謝の日,天皇誕生日", ",")
			Case 2017
				arrDay = Split(",1/1,1/2,1/9,2/11,3/20,4/29,5/3,5/4,5/5,7/17,8/11,9/18,9/23,10/9,11/3,11/23,12/23", ",")
				arrComment = Split(",元旦,振替休日,成人の日,建国記念の日,春分の日,昭和の日,憲法記念日,みどりの日,こどもの日,海の日,山の日,敬老の日,秋分の日,体育の日,文化の日,勤労感謝の日,天皇誕生日", ",")
			Case 2018
				arrDay = Split(",1/1,1/8,2/11,2/12,3/21,4/29,4/30,5/3,5/4,5/5,7/16,8/11,9/17,9/23,9/24,10/8,11/3,11/23,12/23,12/24", ",")
				arrComment = Split(",元旦,成人の日,建国記念の日,振替休日,春分の日,昭和の日,振替休日,憲法記念日,みどりの日,こどもの日,海の日,山の日,敬老の日,秋分の日,振替休日,体育の日,文化の日,勤労感謝の日,天皇誕生日,振替休日", ",")
			Case 2019
				arrDay = Split(",1/1,1/14,2/11,3/21,4/29,4/30,5/1,5/2,5/3,5/4,5/5,5/6,7/15,8/11,8/12,9/16,9/23,10/14,10/22,11/3,11/4,11/23", ",")
				arrComment = Split(",元旦,成人の日,建国記念の日,春分の日,昭和の日,振替休日,天皇の即位の日,振替休日,憲法記念日,みどりの日,こどもの日,振替休日,海の日,山の日,振替休日,敬老の日,秋分の日,体育の日,即位礼正殿の儀,文化の日,振替休日,勤労感謝の日", ",")
			Case 2020
				arrDay = Split(",1/1,1/13,2/11,2/23,2/24,3/20,4/29,5/3,5/4,5/5,5/6,7/23,7/24,8/10,9/21,9/22,11/3,11/23", ",")
				arrComment = Split(",元旦,成人の日,建国記念の日,天皇誕生日,振替休日,春分の日,昭和の日,憲法記念日,みどりの日,こどもの日,振替休日,海の日,スポーツの日,山の日,敬老の日,秋分の日,文化の日,勤労感謝の日", ",")
			Case 2021
				arrDay = Split(",1/1,1/11,2/11,2/23,3/20,4/29,5/3,5/4,5/5,7/22,7/23,8/8,8/9,9/20,9/23,11/3,11/23", ",")
				arrComment = Split(",元日,成人の日,建国記念の日,天皇誕生日,春分の日,昭和の日,憲法記念日,みどりの日,こどもの日,海の日,スポーツの日,山の日,振替休日,敬老の日,秋分の日,文化の日,勤労感謝の日", ",")

			Case Else
				Exit Sub
		End Select

		' New dates go in slots len + 1 to len + UBound(arrDay). With 20 existing and 17 new
		' entries, mHoliday grows to UBound 37.
		len = UBound(mHoliday)
		ReDim Preserve mHoliday(len + UBound(arrDay))
		For I As Integer = 1 To UBound(arrDay)
			mHoliday(len + I) = DateJp.CDate(yyyy & "/" & arrDay(I))
		Next
		ReDim Preserve mComment(UBound(mHoliday))
		For I As Integer = 1 To UBound(arrComment)
			mComment(len + I) = arrComment(I)
		Next
		' Each built-in date is also saved with isNew True, so a missing row is appended to the
		' table.
		For I As Integer = 1 To UBound(arrDay)
			SaveData(DateJp.CDate(yyyy & "/" & arrDay(I)), arrComment(I), True)
		Next
	End Sub

	Public Function IsHoliday(d As Date) As Boolean
		Dim I As Integer
		' d is rebuilt from its year-month-day text before comparing, while GetHolidayName
		' compares d exactly as passed.
		d = DateJp.CDate(fc.d日付関係.西暦YMD(d))
		For I = 1 To UBound(mHoliday)
			If d.Equals(mHoliday(I)) = True Then Return True
		Next
		Return False
	End Function

	Public Function GetHolidayName(d As Date) As String
		Dim I As Integer
		For I = 1 To UBound(mHoliday)
			If d.Equals(mHoliday(I)) = True Then Return mComment(I)
		Next
		Return ""
	End Function

	''' <summary> DBを更新する </summary>
	Public Sub SaveData(key As Date, comment As String, Optional isNew As Boolean = False)
		Dim adoObj As FCLib.cAdo
		' A write lock is taken first. If it cannot be obtained, message 0111 is shown and nothing
		' is saved.
		adoObj = FCLib.mLock.LockDB(FCLib.en.LOCK_TYPE.書き込み)
		If adoObj Is Nothing Then
			PropMsg.Show("0111", MsgBoxStyle.OkOnly, "")
			Exit Sub
		End If

		adoObj.GetRs_Update("M_登録情報_祝祭日", "[年月日] = '" & key & "'")
		' A missing row is appended only when isNew is True. Otherwise the lock is released and
		' the call ends without writing.
		If adoObj.EOF Then
			If isNew = True Then
				adoObj.Append()
			Else
				FCLib.mLock.UnLockDB(adoObj, "", Nothing)
				Exit Sub
			End If
		End If
		adoObj.SetDate("年月日", key)
		adoObj.SetString("コメント", comment)
		adoObj.Update()

		' The lock is released with the 祝祭日_更新日 name and a date taken from adoObj.
		FCLib.mLock.UnLockDB(adoObj, "祝祭日_更新日", adoObj.GetObjDate(False))
	End Sub

End Class
