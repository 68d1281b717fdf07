Imports FCLib

Module mAdo_Welnolio

	''' <summary>
	''' The database stores this service type as the two-digit string "03".
	''' </summary>
	Public Const 医療訪問看護サービス種類 As Integer = 3
	Public Const 医療訪問看護サービス種類_DB設定値 As String = "03"
	Public Const 医療_正看護師等 As String = "正"
	Public Const 医療_理学療法士等 As String = "理"
	Public Const 医療_作業療法士 As String = "作"
	Public Const 医療_准看護師 As String = "准"
	Public Const 医療_がん緩和ケア看護師 As String = "が"
	Public Const 医療_褥瘡ケア看護師 As String = "褥"
	Public Const 医療_看護補助者 As String = "補"
	Public Const 医療_精神保健福祉士 As String = "精"
	Public Const 医療_看護補助者_二 As String = "二"
	Public Const 医療_人工肛門膀胱ケア看護師 As String = "肛"
    Public Const 医療_資格者区分_人工肛門膀胱ケア看護師 As String = "人工肛門ケア・人工膀胱ケア専門看護師"

    ''' <summary>
    ''' True only for service type 13, 63 or 3 and an item code starting with A or B. Val makes "03"
    ''' and "3" both match.
    ''' </summary>
    Public Function Is医療訪問看護_サービスコード(serviceNo As String, iCode As String) As Boolean
		fc._Assert(String.IsNullOrEmpty(serviceNo) = False, "サービス種類（2桁）が渡されること:" & serviceNo)
		'サービス種類 第一コード
		'医療法人
		'    13	医療訪問看護　A 	訪問看護基本療養費（Ⅰ）
		'    13	医療訪問看護　B 	訪問看護基本療養費（Ⅱ）
		'訪問看護ステーション
		'    63	訪問看護　A 	訪問看護基本療養費（Ⅰ）
		'    63	訪問看護　B 	訪問看護基本療養費（Ⅱ）
        'Cコード　利用開始
        '訪問看護ステーション
        '   3   訪問看護
        'Mコード　13
        If Val(serviceNo) <> 13 AndAlso Val(serviceNo) <> 63 AndAlso Val(serviceNo) <> 3 Then
			Return False
		End If

		Return Mid(iCode, 1, 1) = "A" OrElse Mid(iCode, 1, 1) = "B"
	End Function
	''' <summary>
	''' Always False unless the debug ini switch is on. With it on, only the constant code, B402 and
	''' B403 match.
	''' </summary>
	Public Function Is医療_情報提供療養費スケジュール(ByVal iCode As String) As Boolean
		If PropIni.IsDebug_医療_情報提供療養費_時間なし Then
			If c月間スケジュール13_訪問看護.Code医療_訪問看護情報提供療養費 = iCode OrElse
				"B402" = iCode OrElse "B403" = iCode Then
				Return True
			End If
		End If
		Return False
	End Function
	''' <summary>
	''' Always False unless the debug ini switch is on. With it on, only the constant code and B502
	''' match.
	''' </summary>
	Public Function Is医療_ターミナルケア療養費スケジュール(ByVal iCode As String) As Boolean
		If PropIni.IsDebug_医療_ターミナルケア療養費_時間なし Then
			If c月間スケジュール13_訪問看護.Code医療_訪問看護ターミナルケア療養費 = iCode OrElse
				"B502" = iCode Then
				Return True
			End If
		End If
		Return False
	End Function

	Public Const TBL_HOKENSYO_IRYO As String = "M_利用者情報_被保険者証_医療"
	Public Const TBL_KOHI_IRYO As String = "M_利用者情報_公費_医療"

	Public 医療訪問看護_ボタン表面色 As Color = Color.FromArgb(&HF0, &HD7, &HD7)
	Public 医療訪問看護_ボタン左上色 As Color = Color.FromArgb(&HF0, &HD7, &HD7)
	Public 医療訪問看護_ボタン右下色 As Color = Color.FromArgb(&H64, &H26, &H26)


    ''' <summary>
    ''' Alpha 96 of 255 gives the button face colour about 38% opacity for the view background.
    ''' </summary>
    Public Function Get医療訪問看護_ビュー背景色() As Color
        Return Color.FromArgb(96, 医療訪問看護_ボタン表面色.R, 医療訪問看護_ボタン表面色.G, 医療訪問看護_ボタン表面色.B)
    End Function

End Module
