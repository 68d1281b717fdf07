' Holds module-level licence flags and wraps the FcLicense library's certification, validation and
' client-count calls. Get新認証番号 runs certification for a licence number and copies the per-service
' permissions into the caller's _SS list. It also sets the contract, product and option flags that
' later code reads, including ValidateTmsLicense and ValidateFaxLicense here, so it must run
' before those flags mean anything. The remaining members derive a client count and a comma-joined
' service list, and show message boxes that block features not licensed or not allowed for the
' admin login.
Imports FCLib
Imports FCLib.mAdo
Module m認証

	Public NinsyoErrStatus As String = ""
	''' <summary>
	''' These stay False until Get新認証番号 assigns them from the certification result.
	''' </summary>
	Public Is居宅版Free版, Is包括支援版, Is記録パッケージ版, Is医療訪問看護, Is売掛金入金管理, Is自動引落し認証, Isヘルパーアサイン認証, Is居宅介護支援のみ認証 As Boolean
	Public Is認証_生活介護版_GH, Is認証_生活介護版_特定施設, Is認証_生活介護版_地域特定施設 As Boolean
	Public IsVer5一般ユーザ, IsVer5月額契約ユーザ, IsVer5特別顧客ユーザ, IsTMSアップロード As Boolean
	Public IsFax送信サービス As Boolean = False
	''' <summary>
	''' Read here as an input to certification and client counting, but never assigned in this
	''' module.
	''' </summary>
	Public Is認証期限切れ_機能制限中 As Boolean

	''' <summary>
	''' True when at least one of service types 15, 65, 16, 66, 72, 74 or 78 has a non-empty office
	''' list after certification.
	''' </summary>
	Public ReadOnly Property Is認証_通所系サービスあり() As Boolean
		Get
			Return Not ("" = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(15) AndAlso
			 "" = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(65) AndAlso
			 "" = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(16) AndAlso
			 "" = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(66) AndAlso
			 "" = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(72) AndAlso
			 "" = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(74) AndAlso
			 "" = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(78))
		End Get
	End Property

	''' <summary>
	''' The same test as above, narrowed to service types 15 and 78.
	''' </summary>
	Public ReadOnly Property Is認証_通所系サービスあり_15と78のみ() As Boolean
		Get
			Return Not (mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(15) = "" AndAlso
			 mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(78) = "")
		End Get
	End Property

	''' <summary>
	''' Certifies the licence number stored in PropDB, writing the results into serviceList and the
	''' module flags.
	''' </summary>
	Public Sub Get新認証番号(serviceList As _SS(Of Boolean))
		Get新認証番号(serviceList, PropDB.FC_認証番号)
	End Sub

	Public Function s_Get認証番号2番目と3番目から認証日付取得(ByVal i認証番号2番目 As String, ByVal i認証番号3番目 As String) As Date
		Dim c As FcLicense.LicenseExpirationDate = New FcLicense.LicenseExpirationDate()
		Return c.s_Get認証番号2番目と3番目から認証日付取得(i認証番号2番目, i認証番号3番目)
	End Function

	''' <summary>
	''' Trial mode gives 99 clients, except a trial caused by a mismatched licence or an expired
	''' licence, which gives 1. A missing or empty stored licence also gives 1. Otherwise the office
	''' number and a six-digit licence segment go to LicenseClientCounter.
	''' </summary>
	Public Function Calc認証番号からクライアント数_計算(Optional ByVal i事業所番号 As String = "", Optional ByVal i認証第n番目６ケタ As String = "") As Integer
		Dim 認証第n番目6ケタ As String, 事業所番号 As String

		If fc_.Is体験版モード Then
			If fc_.Is認証番号不整合による体験版モード = False AndAlso Is認証期限切れ_機能制限中 = False Then
				Return 99
			Else
				Return 1
			End If
		ElseIf PropDB.FC_認証番号 Is Nothing Then
			Return 1
		ElseIf PropDB.FC_認証番号 = "" Then
			Return 1
		Else

			' Explicit arguments are used only when an office number is passed. Without one, a
			' recorded trial install date forces 1, and otherwise the second "-" segment of the
			' stored licence is used, e.g. "123456" from "X-123456-Y".
			If i事業所番号 = "" Then
				If Not mAdo.isNullDate(PropDB.FC_体験版用インストール日時) Then Return 1

				Dim u As String() = Split(PropDB.FC_認証番号, "-")
				事業所番号 = PropDB.get_FC_認証時の事業所番号(False)
				認証第n番目6ケタ = u(1)
			Else
				事業所番号 = i事業所番号
				認証第n番目6ケタ = i認証第n番目６ケタ
			End If

			Dim c As FcLicense.LicenseClientCounter
			c = New FcLicense.LicenseClientCounter
			Return c.countClientNumber(認証第n番目6ケタ, 事業所番号)
		End If
	End Function

	''' <summary>
	''' Starts from an all-enabled list and lets certification overwrite it. Key "3" is forced on
	''' when this office has a medical home-nursing station code. Every key still True is then
	''' joined into a comma-separated string.
	''' </summary>
	Public Function Getサービス種類リストForMIB() As String
		Dim s As String

		Dim sl As New _SS(Of Boolean)(True)
		Get新認証番号(sl, PropDB.FC_認証番号)

		Dim c As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.mJisyaJoho.自己_PK_事業所_13)
		If c.詳細_訪問看護_医療_ステーションコード <> "" Then
			sl(3) = True
		End If

		s = ""
		For Each kvP As KeyValuePair(Of String, Boolean) In sl.GetList_ALL(True)
			Dim key As String = kvP.Key
			If sl(key) = True Then
				s = fc.s文字関係.connect文字列(s, key, ",")
			End If
		Next
		Return s
	End Function

	''' <summary>
	''' 認証番号を判定し、サービスリストと契約・製品・オプション情報を設定する
	''' </summary>
	Public Sub Get新認証番号(serviceList As _SS(Of Boolean), i認証番号 As String)
		Dim ni As FcLicense.LicenseCertification
		Dim c As FcLicense.LicenseParamater
		Dim clientSu As Integer

		ni = New FcLicense.LicenseCertification()
		Dim par As FcLicense.LicenseDemoParamater

		par = New FcLicense.LicenseDemoParamater
		With par
			.モード_Is体験版 = fc_.Is体験版モード
			.モード_Is認証番号不整合による体験版 = fc_.Is認証番号不整合による体験版モード
			.モード_Is認証期限切れ_機能制限中 = Is認証期限切れ_機能制限中
			.認証適用後のサービス種類別自社FK_事業所List = mCashManager.get_旧仕様互換のためのサービス種類別FK_事業所array(True)
		End With

		' The certify result carries both the per-service flags and the contract, product and
		' option flags copied below.
		c = ni.certify(FCLib.PropDB.get_FC_認証時の事業所番号(False), i認証番号, par)
		With c
			' Index 0 is skipped, and the loop variable holds a service code, not a client count.
			' Codes 61, 65 and 46 are also copied to the letter keys A1–A4, A5–A8 and AF, so those
			' keys follow their numeric parent.
			For clientSu = 1 To UBound(.serviceList)
				serviceList(clientSu.ToString) = .serviceList(clientSu)
				If clientSu = 61 Then
					serviceList("A1") = serviceList(clientSu.ToString)
					serviceList("A2") = serviceList(clientSu.ToString)
					serviceList("A3") = serviceList(clientSu.ToString)
					serviceList("A4") = serviceList(clientSu.ToString)
				ElseIf clientSu = 65 Then
					serviceList("A5") = serviceList(clientSu.ToString)
					serviceList("A6") = serviceList(clientSu.ToString)
					serviceList("A7") = serviceList(clientSu.ToString)
					serviceList("A8") = serviceList(clientSu.ToString)
				ElseIf clientSu = 46 Then
					serviceList("AF") = serviceList(clientSu.ToString)
				End If
			Next
			IsTMSアップロード = .契約オプション_Isトータルマネジメント
			IsVer5一般ユーザ = .契約タイプ_Is一般ユーザ
			IsVer5月額契約ユーザ = .契約タイプ_Is月額契約ユーザ
			IsVer5特別顧客ユーザ = .契約タイプ_Is特別顧客ユーザ

			Is居宅版Free版 = .製品タイプ_居宅_IsFree版
			Is包括支援版 = .製品タイプ_居宅_Is包括支援版
			fc.Is小規模多機能版_認証済み = .製品タイプ_居宅_Is小規模多機能版
			fc_.Is複合型サービス版_認証済み = .製品タイプ_居宅_Is複合型サービス版
			fc.Is高齢者住宅版_認証済み = .製品タイプ_居宅_Is高齢者住宅版

			Is記録パッケージ版 = .製品タイプ_Is記録パッケージ版

			Is医療訪問看護 = .オプション_Is医療訪問看護
			Is売掛金入金管理 = .オプション_Is売掛金入金管理
			Is自動引落し認証 = .オプション_Is自動引落し認証
			Isヘルパーアサイン認証 = .オプション_Isヘルパーアサイン認証
			IsFax送信サービス = .オプション_IsFax送信サービス

			Dim b_支援, b_提供 As Boolean
			' Support-only is True when the list has at least one enabled support service and no
			' enabled provided service; the lambdas treat a True value as enabled.
			b_支援 = serviceList.Has支援サービス(Function(v As Boolean) v)
			b_提供 = serviceList.Has提供サービス(Function(v As Boolean) v)
			Is居宅介護支援のみ認証 = b_支援 AndAlso Not b_提供

		End With
	End Sub

	''' <summary>
	''' 認証番号の妥当性チェック
	''' </summary>
	''' <remarks></remarks>
	Public Function Check認証番号の妥当性(ByVal jigyosyoNo As String, ByVal license0 As String, ByVal license1 As String, ByVal license2 As String, ByVal license3 As String, ByVal license4 As String, ByVal license5 As String, ByVal license6 As String, ByVal license7 As String) As Boolean
		Return (New FcLicense.LicenseChecker).isRightLicense(jigyosyoNo, license0, license1, license2, license3, license4, license5, license6, license7)
	End Function

	''' <summary>
	''' 認証番号の妥当性チェック
	''' </summary>
	''' <remarks></remarks>
	Public Function Check認証番号の妥当性(ByVal jigyosyoNo As String, ByVal ninsyoNoStr As String) As Boolean

		'認証番号妥当性チェック
		Return (New FcLicense.LicenseChecker).isRightLicense(jigyosyoNo, ninsyoNoStr)
	End Function

	''' <summary>
	''' <para>クラウドコードの妥当性を確認します。</para>
	''' </summary>
	''' <param name="outクラウドID">クラウドIDの戻り値</param>
	''' <returns>クラウドコードの妥当性</returns>
	''' <remarks></remarks>
	Public Function Checkクラウドコードの妥当性(ByVal クラウドコード1 As String, ByVal クラウドコード2 As String, Optional ByRef outクラウドID As String = "") As Boolean
		Return (New FcLicense.LicenseCheckCloudCode).Checkクラウドコードの妥当性(クラウドコード1, クラウドコード2, outクラウドID)
	End Function

	''' <summary>
	''' クラウドIDを求め、TMSアップロードの妥当性をチェック.
	''' </summary>
	''' <remarks></remarks>
	Public Function ValidateTmsLicense() As Boolean


		' A debug setting in the ini file bypasses the check after announcing the skip.
		If PropIni.IsDebugTMS_アップロード Then
			MsgBox("ini設定あり - クラウドID確認をスキップ")
			Return True
		End If

		' TMSアップロードライセンスが有効でなければ処理を抜ける
		If Not IsTMSアップロード Then
			' Without the option, the user is told how to apply for it and the caller gets False.
			Dim sb As New System.Text.StringBuilder()
			sb.Append("失敗：クラウドIDが登録されていません。")
			sb.AppendLine()
			sb.AppendLine()
			sb.Append("本機能は毎月の売上情報から経営支援に役立てる")
			sb.AppendLine()
			sb.Append("「ファーストケア・トータルマネジメント」に連携します。")
			sb.AppendLine()
			sb.Append("ご利用いただくには、別途お申し込みが必要です。")
			sb.AppendLine()
			sb.Append("詳細は弊社営業部までお気軽にご連絡ください。")
			sb.AppendLine()
			sb.Append("　　営業部：０１２−３４５−６７８９")

			MsgBox(sb.ToString())
			Return False
		End If

		Return True
	End Function

	Public Function ValidateFaxLicense() As Boolean
		' Fax use needs either the option or the debug setting, and is refused in trial mode even
		' when licensed.
		If (IsFax送信サービス OrElse PropIni.isDebug実績報告FAX送信票利用可能) AndAlso fc_.Is体験版モード = False Then
			Return True
		End If

		Dim sb As New System.Text.StringBuilder()
		sb.AppendLine("「楽らくNetFax」はファーストケアのオプション製品です。")
		sb.AppendLine("ご利用いただくには、別途お申込みが必要です。")
		sb.AppendLine("弊社営業部までお気軽にご連絡ください。")
		sb.Append("　　　　　営業部：012-345-6789")
		MsgBox(sb.ToString())

		Return False
	End Function

	Public Function ShowValderiaAlertIfAdmin() As Boolean
		' Returns True after warning when logged in as admin, so the caller can stop the feature;
		' any other user gets False with no message.
		If PropRes.LoginUserId = "admin" Then
			Dim sb As New System.Text.StringBuilder()
			sb.AppendLine("adminユーザーではスマート伝送の機能はご利用できません。")
			sb.Append("ログインユーザー設定を行ったユーザーでログインしてください。")
			MsgBox(sb.ToString())
			Return True
		End If
		Return False
	End Function
End Module
