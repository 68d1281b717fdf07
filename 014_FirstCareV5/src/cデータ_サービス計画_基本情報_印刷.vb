' Builds a print-ready snapshot of a user's basic information for plan documents. The constructor
' takes the name, sex and birth date from the user cache, takes everything else from the passed
' basic-info data, and writes dates in Japanese era form. Names, numbers, addresses and phone
' numbers pass through ConvertSecretString with the same print-suppression setting, and honorifics
' are appended after masking. All fields are filled once in New.
Imports FCLib

Public Class cデータ_サービス計画_基本情報_印刷

    Public 利用者氏名 As String
    Public 利用者氏名_カナ As String
    Public 性別 As String
    Public 生年月日 As String
    Public 年齢 As String
    Public 要介護度 As String
    Public 被保険者番号 As String
    Public 保険者番号 As String
    Public 認定の有効期間 As String
    Public 住所_利用者 As String
    Public 電話番号_利用者 As String
    Public 氏名_連絡先 As String
    Public 続柄 As String
    Public 電話番号_連絡先 As String
    Public 住所_連絡先 As String
    Public 携帯電話_連絡先 As String
    Public 医療機関名 As String
    Public 主治医名 As String
    Public 電話番号_主治医 As String
    Public 居宅介護支援事業所 As String
    Public 電話番号_支援事業所 As String
    Public 担当ケアマネジャー As String
    Public 携帯電話_支援事業所 As String
    Public 家族構成図 As String


    Public is基本項目のみ As Boolean

    ''' <summary>
    ''' When iIs家族構成図要 is False, 家族構成図 stays Nothing. iIs基本項目のみ is only stored for whoever prints.
    ''' </summary>
    Public Sub New(ByVal iFK_利用者 As String, ByVal i作成日 As Date, ByVal iデータ As Abstractデータ_提供サービス計画書_基本情報v5, Optional ByVal iIs家族構成図要 As Boolean = False, Optional ByVal iIs基本項目のみ As Boolean = False)

        With Me
            Dim iRiyo As cCashRiyosya = mCashManager.Get利用者情報(iFK_利用者)

            .利用者氏名 = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, iRiyo.simei, 0)
            .利用者氏名_カナ = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, iRiyo.simeiKana, 0)
            .性別 = iRiyo.seibetu
            .生年月日 = fc.d日付関係.和暦YMD(iRiyo.birth, False)
            ' The age is computed at the plan's creation date, not today, and " 歳" is appended.
            .年齢 = fc.d日付関係.年齢(iRiyo.birth, i作成日) & " 歳"

            .要介護度 = iデータ.要介護度

            .被保険者番号 = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, iデータ.被保険者番号, 0)
            ' A number with no cached insurer prints as an empty string. Otherwise the number and
            ' the name are joined with a space.
            Dim i保険者 As cデータ_保険者 = mCashManager.Get保険者情報(iデータ.保険者番号)
            If Not i保険者 Is Nothing Then
                .保険者番号 = i保険者.保険者番号 & " " & i保険者.保険者名
            Else
                .保険者番号 = ""
            End If

            Dim o開始 As String
            Dim o終了 As String
            ' A null start or end date is replaced by a blank era-date template, so the range
            ' still prints with "～".
            If Not mAdo.isNullDate(iデータ.認定有効期間開始) Then
                o開始 = fc.d日付関係.和暦YMD(iデータ.認定有効期間開始, False)
            Else
                o開始 = "　　　年　月　日"
            End If

            If Not mAdo.isNullDate(iデータ.認定有効期間終了) Then
                o終了 = fc.d日付関係.和暦YMD(iデータ.認定有効期間終了, False)
            Else
                o終了 = "　　　年　月　日"
            End If

            .認定の有効期間 = o開始 & "～" & o終了

            Dim o住所 As String   '印刷用
            Dim o住所2 As String
            ' The postal code and the address are masked separately and joined with a space. "〒 "
            ' is always added, even when the code is empty.
            o住所 = "〒 " & m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, iデータ.利用者_郵便番号, 0)
            o住所2 = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, iデータ.本人連絡先_都道府県 & iデータ.本人連絡先_市区町村 & iデータ.利用者_住所1 & iデータ.利用者_住所2, 0)  '印刷用

            .住所_利用者 = o住所 & " " & o住所2
            .電話番号_利用者 = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, iデータ.利用者_TEL, 0)

            ' "様" is appended after masking, with True passed through.
            .氏名_連絡先 = m印刷処理.append敬称_様など(m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, iデータ.緊急連絡先_氏名, 0), "様", True)
            .続柄 = iデータ.緊急連絡先_続柄
            .電話番号_連絡先 = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, iデータ.緊急連絡先_TEL, 0)

            o住所 = "〒 " & m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, iデータ.緊急連絡先_郵便番号, 0)
            o住所2 = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, iデータ.緊急連絡先_住所1 & iデータ.緊急連絡先_住所2 & iデータ.緊急連絡先_住所3, 0)

            .住所_連絡先 = o住所 & " " & o住所2
            .携帯電話_連絡先 = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, iデータ.緊急連絡先_携帯TEL, 0)

            .医療機関名 = iデータ.主治医_病院名1 & " " & iデータ.主治医_病院名2
            .主治医名 = m印刷処理.append敬称_様など(m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, iデータ.主治医_医師名, 0), "先生", True)
            .電話番号_主治医 = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, iデータ.主治医_TEL, 0)
            ' The lookup tries 居宅介護支援 first and falls back to 介護予防支援 only when that name is empty.
            ' A non-empty result is looked up twice.
            If Get事業所名称_サービス種別(iデータ.支援事業所_番号, FcServiceTypesE.居宅介護支援) <> "" Then
                .居宅介護支援事業所 = Get事業所名称_サービス種別(iデータ.支援事業所_番号, FcServiceTypesE.居宅介護支援)
            Else
                .居宅介護支援事業所 = Get事業所名称_サービス種別(iデータ.支援事業所_番号, FcServiceTypesE.介護予防支援)
            End If

            .電話番号_支援事業所 = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, iデータ.支援事業所_TEL, 0)
            .担当ケアマネジャー = m印刷処理.append敬称_様など(m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, iデータ.支援事業所_ケアマネ, 0), "様", True)
            .携帯電話_支援事業所 = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, iデータ.支援事業所_携帯TEL, 0)

            If iIs家族構成図要 Then
                .家族構成図 = iデータ.家族図
            End If

            .is基本項目のみ = iIs基本項目のみ

        End With


    End Sub

End Class
