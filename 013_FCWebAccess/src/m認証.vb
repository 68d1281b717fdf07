' Keeps module-wide edition flags and derives the edition label for a license number from its
' fifth character.
Imports FCLib

Public Module m認証
	Public Is認証_生活介護版_GH As Boolean
	Public Is認証_生活介護版_特定施設 As Boolean
	Public Is認証_生活介護版_地域特定施設 As Boolean
	Public Is認証_複合型サービス版 As Boolean

	Public ReadOnly Property Is体験版モード() As Boolean
		Get
			If fc.Is体験版ボタン押下による体験版モード = True Then Return True
			Return Is認証番号不整合による体験版モード
		End Get
	End Property

	Public ReadOnly Property Is認証番号不整合による体験版モード() As Boolean
		Get
			Dim ret As Boolean = False

			Dim bango As String = ""

			If fc.Is特養版 = True Then
				bango = PropDB.get_FC_認証時の事業所番号(False)
			End If


			Dim fcLic As New FcLicense.LicenseCertification()

			Return False
		End Get
	End Property

	''' <summary>
	''' The license is certified first so serviceList is filled for the caller. The fifth character
	''' of the number, e.g. "B" in "1234B...", then sets edition flags that the If chain below reads
	''' in a fixed priority.
	''' </summary>
	Public Function Getエディション名(i認証番号 As String, Optional ByRef serviceList As Boolean() = Nothing) As String
		Dim fcLic As New FcLicense.LicenseCertification()

		Dim param As FcLicense.LicenseParamater = fcLic.certify("", i認証番号, Nothing)

		serviceList = param.serviceList


		Dim 区分 As String = UCase(Mid(i認証番号, 5, 1))

		' Flags are only ever set to True here, so flags from an earlier call stay set; A, P and S
		' set none.
		Select Case 区分
			Case "A"
			Case "P"
			Case "S"
			Case "D"
				fc.Is高齢者住宅版_認証済み = True
			Case "E"
				fc.Is小規模多機能版_認証済み = True
			' X sets both 複合型サービス版 and 小規模多機能版, but the 複合型 check comes first, so the label is
			' 複合型サービス版.
			Case "X"
				Is認証_複合型サービス版 = True
				fc.Is小規模多機能版_認証済み = True
			Case "B"
				fc.Is生活介護版 = True
				Is認証_生活介護版_GH = True
			Case "C"
				fc.Is生活介護版 = True
				Is認証_生活介護版_特定施設 = True
			Case "Y"
				fc.Is生活介護版 = True
				Is認証_生活介護版_地域特定施設 = True
			Case "K"
				fc.Is特養版 = True
			Case "H"
				fc.Is小規模特養版 = True
			Case "M"
				fc.Is老健版 = True
			Case "Q"
				fc.Is介護医療院版 = True

		End Select

		If Is認証_生活介護版_GH Then
			Return "GH版"
		ElseIf Is認証_生活介護版_特定施設 Then

			If Is認証_生活介護版_地域特定施設 = True Then
				Return "地域特定施設版"
			Else
				Return "特定施設版"
			End If
		ElseIf Is認証_複合型サービス版 Then
			Return "複合型サービス版"
		Else
			If fc.Is小規模多機能版_認証済み Then
				Return "小規模多機能版"
			Else
				If fc.Is高齢者住宅版_認証済み Then
					Return "高齢者住宅版"
				Else

					' Both 完全パック版 and スタンダード版 are labelled 居宅版; any other edition returns its enum
					' name.
					If (aシステム関係_DATA.__Edition = FCLib.en.FC_エディション.完全パック版) Then
						Return "居宅版"
					ElseIf (aシステム関係_DATA.__Edition = FCLib.en.FC_エディション.スタンダード版) Then
						Return "居宅版"
					Else
						Return aシステム関係_DATA.__Edition.ToString
					End If

				End If
			End If


		End If


	End Function

End Module
