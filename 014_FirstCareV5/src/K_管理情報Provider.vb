Imports FCLib

''' <summary>
''' Reads feature flags from the management table. Every getter returns False and asserts when
''' called before the SQL Server login has succeeded.
''' </summary>
Public Class K_管理情報Provider
	''' <summary>
	''' Flag caches. 取得済 becomes True only when a row was read, so an empty table is queried again
	''' on every call. Nothing in this class resets them, so a cached value lasts for the process.
	''' </summary>
	Private Shared blnアサインPro取得済 As Boolean = False
	Private Shared blnアサインPro As Boolean = False
	Private Shared blnHA_参照権限取得済 As Boolean = False
	Private Shared blnHA_参照権限 As Boolean = False

    ''' <summary>
    ''' Queries the table on every call, with no caching.
    ''' </summary>
    Public Shared Function Is仕訳機能利用() As Boolean
        If PropRes.IsSQL_Server_ログイン成功 = False Then
            fc._Assert(PropRes.IsSQL_Server_ログイン成功, "ログイン前に参照")
            Return False
        End If

        ' While cAdo.Isロック中 is set, the read goes through fc.AdoObj_Upd instead of fc.AdoObj_Seq.
        Dim adoObj As cAdo = fc.AdoObj_Seq
        If cAdo.Isロック中 Then
            adoObj = fc.AdoObj_Upd
        End If

        With adoObj
            .GetRs(String.Format("Select [カスタマイズ仕訳機能利用] From [{0}] {1}", K_TBL_FLD.Kanri.K_管理情報._テーブル名, mAdo.AdoMakeSqlWhere("", True)))
            ' No row in the management table is read as False.
            If .EOF Then
                Return False
            End If
            Return .GetBoolean(K_TBL_FLD.Kanri.K_管理情報.カスタマイズ仕訳機能利用)
        End With
    End Function

	Public Shared Function Isお薬手帳利用() As Boolean
		If PropRes.IsSQL_Server_ログイン成功 = False Then
			fc._Assert(PropRes.IsSQL_Server_ログイン成功, "ログイン前に参照")
			Return False
		End If

		Dim adoObj As cAdo = fc.AdoObj_Seq
		If cAdo.Isロック中 Then
			adoObj = fc.AdoObj_Upd
		End If

		With adoObj
            .GetRs(String.Format("Select [EPARKお薬手帳利用フラグ] From [{0}] {1}", K_TBL_FLD.Kanri.K_管理情報._テーブル名, mAdo.AdoMakeSqlWhere("", True)))
			If .EOF Then
				Return False
			End If
            Return .GetBoolean(K_TBL_FLD.Kanri.K_管理情報.EPARKお薬手帳利用フラグ)
		End With
	End Function
	''' <summary>
	''' Cached after the first successful read, unlike Is仕訳機能利用 and IsFCP連携.
	''' </summary>
	Public Shared Function IsアサインProベータ() As Boolean
		If PropRes.IsSQL_Server_ログイン成功 = False Then
			fc._Assert(PropRes.IsSQL_Server_ログイン成功, "ログイン前に参照")
			Return False
		End If
		If blnアサインPro取得済 = False Then
			Dim adoObj As cAdo = fc.AdoObj_Seq
			If cAdo.Isロック中 Then
				adoObj = fc.AdoObj_Upd
			End If

			With adoObj
				.GetRs(String.Format("Select [{0}] From [{1}] {2}", K_TBL_FLD.Kanri.K_管理情報.アサインProベータ, K_TBL_FLD.Kanri.K_管理情報._テーブル名, mAdo.AdoMakeSqlWhere("", True)))
				If .EOF = False Then
					blnアサインPro = .GetBoolean(K_TBL_FLD.Kanri.K_管理情報.アサインProベータ)
					blnアサインPro取得済 = True
				End If
			End With
		End If
		Return blnアサインPro
	End Function

	Public Shared Function IsFCP連携() As Boolean
        If PropRes.IsSQL_Server_ログイン成功 = False Then
            fc._Assert(PropRes.IsSQL_Server_ログイン成功, "ログイン前に参照")
            Return False
        End If

        Dim adoObj As cAdo = fc.AdoObj_Seq
        If cAdo.Isロック中 Then
            adoObj = fc.AdoObj_Upd
        End If

        With adoObj
            .GetRs(String.Format("Select [FCP連携] From [{0}] {1}", K_TBL_FLD.Kanri.K_管理情報._テーブル名, mAdo.AdoMakeSqlWhere("", True)))
            If .EOF Then
                Return False
            End If
            Return .GetBoolean(K_TBL_FLD.Kanri.K_管理情報.FCP連携)
        End With
    End Function

	''' <summary>
	''' Cached the same way as IsアサインProベータ.
	''' </summary>
	Public Shared Function IsHA_参照権限() As Boolean
        If PropRes.IsSQL_Server_ログイン成功 = False Then
            fc._Assert(PropRes.IsSQL_Server_ログイン成功, "ログイン前に参照")
            Return False
        End If
        If blnHA_参照権限取得済 = False Then
            Dim adoObj As cAdo = fc.AdoObj_Seq
            If cAdo.Isロック中 Then
                adoObj = fc.AdoObj_Upd
            End If

            With adoObj
				.GetRs(String.Format("Select [{0}] From [{1}] {2}", K_TBL_FLD.Kanri.K_管理情報.HA_参照権限, K_TBL_FLD.Kanri.K_管理情報._テーブル名, mAdo.AdoMakeSqlWhere("", True)))
                If .EOF = False Then
					blnHA_参照権限 = .GetBoolean(K_TBL_FLD.Kanri.K_管理情報.HA_参照権限)
					blnHA_参照権限取得済 = True
                End If
            End With
        End If
		Return blnHA_参照権限
	End Function

End Class
