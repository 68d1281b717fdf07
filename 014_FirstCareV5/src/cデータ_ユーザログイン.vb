''' <summary>
''' システム利用者情報 データクラス M_登録情報_職員
''' </summary>
Public Class cデータ_ユーザログイン : Inherits cデータ_基本

    ''' <summary>システム利用者ID</summary>
    Public 職員コード As String
    ''' <summary>職員名称_姓</summary>
    Public 職員名称_姓 As String
    ''' <summary>職員名称_名</summary>
    Public 職員名称_名 As String
    ''' <summary>職員名称_姓_よみがな</summary>
    Public 職員名称_姓F As String
    ''' <summary>職員名称_名_よみがな</summary>
    Public 職員名称_名F As String
    ''' <summary>有効フラグ</summary>
    Public 有効フラグ As Boolean

    ''' <summary>担当業務43_主任介護支援専門員</summary>
    Public 担当業務43_主任介護支援専門員 As Boolean
    ''' <summary>担当業務43_事務員</summary>
    Public 担当業務43_事務員 As Boolean
    ''' <summary>担当業務43_その他</summary>
    Public 担当業務43_その他 As Boolean
    ''' <summary>担当業務43_その他名称</summary>
    Public 担当業務43_その他名称 As String
    ''' <summary>担当業務43_管理者</summary>
    Public 担当業務43_管理者 As Boolean
    ''' <summary>担当業務11_訪問介護員</summary>
    Public 担当業務11_訪問介護員 As Boolean
    ''' <summary>担当業務11_サービス提供責任者</summary>
    Public 担当業務11_サービス提供責任者 As Boolean
    ''' <summary>担当業務11_事務員</summary>
    Public 担当業務11_事務員 As Boolean
    ''' <summary>担当業務11_その他</summary>
    Public 担当業務11_その他 As Boolean
    ''' <summary>担当業務11_その他名称</summary>
    Public 担当業務11_その他名称 As String
    ''' <summary>担当業務11_管理者</summary>
    Public 担当業務11_管理者 As Boolean

    ''' <summary>パスワード</summary>
    Public パスワード As String
    ''' <summary>パスワード変更日</summary>
    Public パスワード変更日 As DateTime
    ''' <summary>権限_居宅介護支援版</summary>
    Public 権限_居宅介護支援版 As Boolean
    ''' <summary>権限_居宅サービス提供版</summary>
    Public 権限_居宅サービス提供版 As Boolean

    ''' <summary>権限_訪問介護</summary>
    Public 権限_訪問介護 As Boolean
    ''' <summary>権限_訪問入浴</summary>
    Public 権限_訪問入浴 As Boolean
    ''' <summary>権限_訪問看護</summary>
    Public 権限_訪問看護 As Boolean
    ''' <summary>権限_訪問リハ</summary>
    Public 権限_訪問リハ As Boolean
    ''' <summary>権限_通所介護</summary>
    Public 権限_通所介護 As Boolean
    ''' <summary>権限_地域通所</summary>
    Public 権限_地域通所 As Boolean
    ''' <summary>権限_通所リハ</summary>
    Public 権限_通所リハ As Boolean
    ''' <summary>権限_福祉用具</summary>
    Public 権限_福祉用具 As Boolean
    ''' <summary>権限_夜間訪問</summary>
    Public 権限_夜間訪問 As Boolean
    ''' <summary>権限_認知通所</summary>
    Public 権限_認知通所 As Boolean
    ''' <summary>権限_小規模多</summary>
    Public 権限_小規模多 As Boolean
    ''' <summary>権限_定期巡回随時訪問介護看護</summary>
    Public 権限_定期巡回随時訪問介護看護 As Boolean
    ''' <summary>権限_複合型サービス</summary>
    Public 権限_複合型サービス As Boolean
    ''' <summary>権限_療養指導</summary>
    Public 権限_療養指導 As Boolean

    ''' <summary>権限_利用者情報機能</summary>
    Public 権限_利用者情報機能 As Boolean
    ''' <summary>権限_各種登録機能</summary>
    Public 権限_各種登録機能 As Boolean
    ''' <summary>権限_職員情報機能</summary>
    Public 権限_職員情報機能 As Boolean
    ''' <summary>権限_請求機能_医療保険</summary>
    Public 権限_請求機能_医療保険 As Boolean
    ''' <summary>権限_請求機能_利用者</summary>
    Public 権限_請求機能_利用者 As Boolean
    ''' <summary>権限_請求機能_売掛入金管理</summary>
    Public 権限_請求機能_売掛入金管理 As Boolean
    ''' <summary>権限_請求機能_売上データ出力</summary>
    Public 権限_請求機能_売上データ出力 As Boolean
    ''' <summary>権限_Admin</summary>
    Public 権限_Admin As Boolean
    ''' <summary>権限_Helper_Admin</summary>
    Public 権限_Helper_Admin As Boolean
    ''' <summary>権限_統計情報_利用者情報</summary>
    Public 権限_統計情報_利用者情報 As Boolean
    ''' <summary>権限_統計情報_アセスメント</summary>
    Public 権限_統計情報_アセスメント As Boolean
    ''' <summary>権限_統計情報_スケジュール実績</summary>
    Public 権限_統計情報_スケジュール実績 As Boolean
    ''' <summary>権限_統計情報_各種登録情報</summary>
    Public 権限_統計情報_各種登録情報 As Boolean
    ''' <summary>権限_設定現況_サービス計画</summary>
    Public 権限_設定現況_サービス計画 As Boolean
    ''' <summary>権限_設定現況_月間スケジュール</summary>
    Public 権限_設定現況_月間スケジュール As Boolean
    ''' <summary>権限_設定現況_スケジュール実績</summary>
    Public 権限_設定現況_スケジュール実績 As Boolean
    ''' <summary>権限_推移グラフ_利用者別</summary>
    Public 権限_推移グラフ_利用者別 As Boolean
    ''' <summary>権限_推移グラフ_事業者別</summary>
    Public 権限_推移グラフ_事業者別 As Boolean
    ''' <summary>権限_推移グラフ_自社実績推移</summary>
    Public 権限_推移グラフ_自社実績推移 As Boolean
    ''' <summary>権限_MCS利用</summary>
    Public 権限_MCS利用 As Boolean
    ''' <summary>権限_加減算設定</summary>
    Public 権限_加減算設定 As Boolean
    ''' <summary>権限_マスタ管理</summary>
    Public 権限_マスタ管理 As Boolean

    ''' <summary>職員区分43</summary>
    Public 職員区分43 As String
    ''' <summary>職員区分11</summary>
    Public 職員区分11 As String
    ''' <summary>職員区分12</summary>
    Public 職員区分12 As String
    ''' <summary>職員区分13</summary>
    Public 職員区分13 As String
    ''' <summary>職員区分14</summary>
    Public 職員区分14 As String
    ''' <summary>職員区分15</summary>
    Public 職員区分15 As String
    ''' <summary>職員区分16</summary>
    Public 職員区分16 As String
    ''' <summary>職員区分17</summary>
    Public 職員区分17 As String
    ''' <summary>職員区分31</summary>
    Public 職員区分31 As String
    ''' <summary>職員区分71</summary>
    Public 職員区分71 As String
    ''' <summary>職員区分72</summary>
    Public 職員区分72 As String
    ''' <summary>職員区分73</summary>
    Public 職員区分73 As String
    ''' <summary>職員区分76</summary>
    Public 職員区分76 As String

    ''' <summary>日誌の閲覧可否</summary>
    Public 日誌の閲覧 As String
    ''' <summary>権限_高齢者専用住宅版</summary>
    Public 権限_高齢者専用住宅版 As Boolean


    ''' <summary>権限_居住者情報</summary>
    Public 権限_居住者情報 As Boolean
    ''' <summary>権限_入居状況管理</summary>
    Public 権限_入居状況管理 As Boolean
    ''' <summary>権限_健康管理</summary>
    Public 権限_健康管理 As Boolean
    ''' <summary>権限_利用管理</summary>
    Public 権限_利用管理 As Boolean
    ''' <summary>権限_事業所予定表更新機能</summary>
    Public 権限_事業所予定表更新機能 As Boolean
    ''' <summary>権限_お薬手帳管理</summary>
    Public 権限_お薬手帳管理 As Boolean

    ''' <summary>権限_アサインPro</summary>
    Public 権限_アサインPro As Boolean
    ''' <summary>権限_FCP連携</summary>
    Public 権限_FCP連携 As Boolean

    ''' <summary>
    ''' Returns the runtime type of the instance through Me.GetType rather than a fixed type, so an
    ''' object of a class derived from this one reports the derived type and not cデータ_ユーザログイン. The
    ''' base class cデータ_基本 declares this member as overridable, and this override supplies the type
    ''' of the object being saved or loaded.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' The parameterless constructor chains to the two-argument constructor with no item list and
    ''' the table name M_登録情報_職員. Every default instance is therefore bound to that table and still
    ''' goes through the same ModifyList calls as an instance built with an explicit list.
    ''' </summary>
    Public Sub New()
        Call Me.New(Nothing, "M_登録情報_職員")
    End Sub

    ''' <summary>
    ''' The base constructor must run first, because Visual Basic requires the MyBase.New call to be
    ''' the first statement of a constructor. The ModifyList calls then act on whatever the base has
    ''' set up from itemList and tblName. The item list and table name pass through unchanged, so a
    ''' caller can point this class at a different table while keeping the same field set.
    ''' </summary>
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        ' ModifyList is called once per name, fourteen times in all. The names are 権限_居宅サービス提供版
        ' and each of the thirteen 職員区分 fields, and each name matches a public field declared
        ' above. No other 権限, 担当業務 or 職員名称 field is passed here, so adding a new 職員区分 field means
        ' adding a matching call to keep it handled like the rest.
        ModifyList("権限_居宅サービス提供版")
        ' The 職員区分 fields are declared As String, unlike the Boolean 権限 and 担当業務 flags, and each
        ' one is named for a two-digit code from 43 through 76.
        ModifyList("職員区分43")
        ModifyList("職員区分11")
        ModifyList("職員区分12")
        ModifyList("職員区分13")
        ModifyList("職員区分14")
        ModifyList("職員区分15")
        ModifyList("職員区分16")
        ModifyList("職員区分17")
        ModifyList("職員区分31")
        ModifyList("職員区分71")
        ModifyList("職員区分72")
        ModifyList("職員区分73")
        ModifyList("職員区分76")
    End Sub

    ''' <summary>
    ''' The base save runs first with the same ado object and isNew flag. If it returns False, this
    ''' method returns False at once without calling the cache manager, so the manager is only
    ''' updated after a successful base save.
    ''' </summary>
    Public Overrides Function SaveData_Ado(ByVal adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean
        If Not MyBase.SaveData_Ado(adoObj, isNew) Then Return False

        ' Update管理情報_職員情報 receives the same adoObj that was used for the save, so it works through
        ' the same ado object as the record write.
        mCashManager.Update管理情報_職員情報(adoObj)

        ' Returns True whenever the base save succeeded, because the outcome of the cache update
        ' call is not checked here.
        Return True
    End Function

End Class
