Imports FCLib
Imports FirstCareV5.K_TBL_FLD.Kanri
Imports FirstCareV5.K_TBL_FLD.サービス計画

''' <summary>
''' Rebuilds the latest instruction period for every user and instruction category.
''' </summary>
Public Class MentenanceBatch訪問看護指示書_最新の開始日を再セット
	Inherits AbstractMentenanceBatch
	Protected Overrides Sub execute(Optional lblMsg As Label = Nothing, Optional pbar As ProgressBar = Nothing)
		Dim adoObj As cAdo = mLock.LockDB(en.LOCK_TYPE.通常)
		Dim cnt As Integer
		Dim aList As New List(Of cデータ_提供サービス計画書_訪問看護指示書)

		' Rows are collected first, so updates through adoObj do not run while SelectAll is
		' iterating.
		For Each ad As cAdo In New SelectAll("T_サービス計画_提供_訪問看護指示書", "", "", adoObj)
			Dim b As New cデータ_提供サービス計画書_訪問看護指示書
			b.FK_利用者 = ad.GetString(K_訪問看護指示書.FK_利用者)
			b.指示書区分 = ad.GetString(K_訪問看護指示書.指示書区分)
			aList.Add(b)
		Next

		cnt = 0
		For Each b As cデータ_提供サービス計画書_訪問看護指示書 In aList
			SetProgressBarProp(lblMsg, pbar, cnt, aList.Count, "訪問看護の指示書・最新の開始日を再設定中")
			' The flag is True only when 指示書区分 equals the enum name 特別指示書. A user with several
			' rows is recalculated once per row.
			c提供サービス計画書_訪問看護指示書.s_Set最新指示書期間(adoObj, b.FK_利用者, b.指示書区分 = [Enum].GetName(GetType(My訪問看護指示期間.en訪問看護指示書区分), My訪問看護指示期間.en訪問看護指示書区分.特別指示書))
			cnt += 1
		Next
		mLock.UnLockDB(adoObj, "", DateTime.MinValue)
	End Sub
	Protected Overrides ReadOnly Property 管理情報_対象フィールド名 As String
		Get
			Return K_管理情報.データ更新情報_訪問看護指示書_最新の開始日を再セット
		End Get
	End Property
End Class
