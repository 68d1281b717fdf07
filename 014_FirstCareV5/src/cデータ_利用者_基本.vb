Imports FCLib

''' <summary>
''' The recipient's own record, M_利用者_個人: name, address, contacts, doctors, payment and bank
''' details and the services used (種類NN_*). A new record gets its PK_利用者 from the counter in
''' K_管理情報 (KY + six digits) while the save holds the lock; _MySaveData_Lock直後 lets the screen
''' store what belongs to the same save (the photo) or cancel it.
''' </summary>
Public Class cデータ_利用者_基本
    Inherits cデータ_基本

#Region "データ項目"
    Public ログ更新情報 As String

    Public PK_利用者 As String
    Public 有効フラグ As Boolean
    Public 姓 As String
    Public 名 As String
    Public 姓_ﾌﾘｶﾞﾅ As String
    Public 名_ﾌﾘｶﾞﾅ As String
    Public 性別 As String
    Public 生年月日 As Date
    Public 世帯類型 As String
    Public 中山間地域に居住 As Boolean
    Public 独居高齢者 As Boolean
    Public 自立 As Boolean
    Public 高齢者住宅版_入居の利用者 As Boolean
    Public 定期巡回の利用者 As Boolean
    Public 種類00_自社提供なし As Boolean
    Public 住所_郵便番号 As String
    Public 住所_都道府県 As String
    Public 住所_市区町村 As String
    Public 住所_その他 As String
    Public 住所_その他2 As String
    Public 電話番号 As String
    Public 携帯番号 As String
    Public FAX番号 As String
    Public Email As String
    Public 備考 As String
    Public 家族図 As String
    Public 連絡先1_氏名 As String
    Public 連絡先1_関係 As String
    Public 連絡先1_郵便番号 As String
    Public 連絡先1_都道府県 As String
    Public 連絡先1_市区町村 As String
    Public 連絡先1_住所 As String
    Public 連絡先1_住所2 As String
    Public 連絡先1_TEL As String
    Public 連絡先1_携帯 As String
    Public 連絡先1_FAX As String
    Public 連絡先1_EMail As String
    Public 連絡先2_氏名 As String
    Public 連絡先2_関係 As String
    Public 連絡先2_郵便番号 As String
    Public 連絡先2_都道府県 As String
    Public 連絡先2_市区町村 As String
    Public 連絡先2_住所 As String
    Public 連絡先2_住所2 As String
    Public 連絡先2_TEL As String
    Public 連絡先2_携帯 As String
    Public 連絡先2_FAX As String
    Public 連絡先2_EMail As String
    Public 連絡先3_氏名 As String
    Public 連絡先3_関係 As String
    Public 連絡先3_郵便番号 As String
    Public 連絡先3_都道府県 As String
    Public 連絡先3_市区町村 As String
    Public 連絡先3_住所 As String
    Public 連絡先3_住所2 As String
    Public 連絡先3_TEL As String
    Public 連絡先3_携帯 As String
    Public 連絡先3_FAX As String
    Public 連絡先3_EMail As String
    Public 主治医_氏名 As String
    Public 主治医_病院名 As String
    Public 主治医_科名 As String
    Public 主治医_郵便番号 As String
    Public 主治医_都道府県 As String
    Public 主治医_市区町村 As String
    Public 主治医_住所 As String
    Public 主治医_住所2 As String
    Public 主治医_TEL As String
    Public 主治医_FAX As String
    Public 歯科医_氏名 As String
    Public 歯科医_病院名 As String
    Public 歯科医_科名 As String
    Public 歯科医_郵便番号 As String
    Public 歯科医_都道府県 As String
    Public 歯科医_市区町村 As String
    Public 歯科医_住所 As String
    Public 歯科医_TEL As String
    Public 歯科医_FAX As String
    Public 薬局_担当者名 As String
    Public 薬局_薬局名 As String
    Public 薬局_郵便番号 As String
    Public 薬局_都道府県 As String
    Public 薬局_市区町村 As String
    Public 薬局_住所 As String
    Public 薬局_TEL As String
    Public 薬局_FAX As String
    Public 医療情報3_氏名 As String
    Public 医療情報3_病院名 As String
    Public 医療情報3_科名 As String
    Public 医療情報3_郵便番号 As String
    Public 医療情報3_都道府県 As String
    Public 医療情報3_市区町村 As String
    Public 医療情報3_住所 As String
    Public 医療情報3_住所2 As String
    Public 医療情報3_TEL As String
    Public 医療情報3_FAX As String
    Public 請求書住所区分 As String
    Public 支払方法 As String
    Public 支払方法_その他 As String
    Public 引落とし銀行番号 As String
    Public 引落とし銀行名 As String
    Public 引落とし銀行支店番号 As String
    Public 引落とし銀行支店名 As String
    Public 預金科目 As String
    Public 口座番号 As String
    Public 預金者名 As String
    Public 顧客番号 As String
    Public 新規コード As String
    Public 口座振替_開始日 As Date
    Public 口座振替_終了日 As Date
    Public 引落し必須項目チェックなし As Boolean
    Public 引落とし銀行名_カナ As String
    Public 引落とし銀行支店名_カナ As String
    Public 預金者名_カナ As String
    Public 写真データKey As String
    Public 担当者コード_利用者 As String
    Public サービス開始日 As Date
    Public サービス終了日 As Date
    Public サービス終了理由 As String
    Public 実績14_退院日 As Date
    Public 実績16_退院日 As Date
    Public 施設入所_年月日 As Date
    Public 施設退所_年月日 As Date
    Public 詳細_老人福祉施設_居住の種類 As String
    Public 旧措置入所者 As String
    Public 退所後の状況 As String
    Public 制度改正直前の短期入所利用_日数 As Integer

    Public 種類11_訪問介護 As Boolean
    Public 種類12_訪問入浴 As Boolean
    Public 種類13_訪問看護 As Boolean
    Public 種類14_訪問リハ As Boolean
    Public 種類15_通所介護 As Boolean
    Public 種類16_通所リハ As Boolean
    Public 種類17_用具貸与 As Boolean
    Public 種類21_短期生活 As Boolean
    Public 種類22_短期老健 As Boolean
    Public 種類23_短期医療 As Boolean
    Public 種類31_療養指導 As Boolean
    Public 種類32_痴呆共同 As Boolean
    Public 種類33_特定施設 As Boolean
    Public 種類43_サービス計画 As Boolean
    Public 種類51_老人福祉施設 As Boolean
    Public 種類52_老人保健施設 As Boolean
    Public 種類53_療養医療施設 As Boolean
    Public 種類71_地域密着夜間対応訪問介護 As Boolean
    Public 種類72_地域密着通所介護 As Boolean
    Public 種類73_小規模多機能 As Boolean
    Public 種類76_定期巡回 As Boolean
    Public 種類77_複合型サービス As Boolean
    Public 種類78_地域密着型通所介護 As Boolean
#End Region

#Region "お支払い方法"
    Public Shared Function 支払い方法_現金集金() As String
        Return "現金集金"
    End Function
    Public Shared Function 支払い方法_口座振込み() As String
        Return "指定口座振込"
    End Function
    Public Shared Function 支払い方法_自動引落し() As String
        Return "口座自動引落"
    End Function
    Public Shared Function 支払い方法_その他() As String
        Return "その他"
    End Function
#End Region

    ''' <summary>
    ''' Raised while the save holds the lock, after the key of a new record is set; setting isCancel
    ''' stops the save.
    ''' </summary>
    Public Event _MySaveData_Lock直後(ByVal adoObj As cAdo, ByRef isCancel As Boolean)

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public Sub New()
        Me.New(Nothing, "M_利用者_個人")
    End Sub

    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        Me.ModifyList("PK_利用者")
    End Sub

    Public Overrides Sub ClearData()
        MyBase.ClearData()
        Me.有効フラグ = True
    End Sub

    ''' <summary>
    ''' A new record takes the next number of K_管理情報.登録番号 (a missing counter counts as 0) as
    ''' its key, e.g. 5 gives "KY000005"; the counter is written in the same locked update.
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(ByVal adoObj As cAdo, ByVal isNew As Boolean) As Boolean
        If isNew AndAlso "" = Me.PK_利用者 Then
            Dim 登録番号 As Integer = 0
            For Each ado As cAdo In New SelectUpdate("K_管理情報", "", adoObj)
                登録番号 = mAdo.Null2Int(ado.GetInt("登録番号")) + 1
                ado.SetInt("登録番号", 登録番号)
                ado.Update()
                Exit For
            Next ado
            Me.PK_利用者 = "KY" & Format(登録番号, "000000")
        End If

        Dim isCancel As Boolean = False
        RaiseEvent _MySaveData_Lock直後(adoObj, isCancel)
        Return Not isCancel
    End Function

    Public Overrides Function SaveData_Ado(ByVal adoObj As cAdo, ByVal isNew As Boolean) As Boolean
        If Not MyBase.SaveData_Ado(adoObj, isNew) Then Return False
        mCashManager.Update管理情報_利用者基本(adoObj, Me.PK_利用者, False)
        Return True
    End Function

End Class
