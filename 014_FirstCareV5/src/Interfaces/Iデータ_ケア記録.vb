''' <summary>
''' One record shown as a line of the ケア記録 list (ケア記録行表示Ctl): sort keys, texts for the
''' columns, and the dialog that edits it.
''' </summary>
Public Interface Iデータ_ケア記録
    ReadOnly Property GetDateソート用日付 As Date
    ReadOnly Property GetIntソート用番号 As Integer
    ReadOnly Property GetStringソート用利用者氏名カナ As String
    ReadOnly Property GetString利用者キー As String
    ReadOnly Property GetString記録日時 As String
    ReadOnly Property GetString記録者 As String
    ReadOnly Property GetString職員名 As String
    ReadOnly Property GetString職員情報 As String
    ReadOnly Property GetString職種(ByVal arg検索中の職種 As String) As String
    ReadOnly Property GetString内容 As String
    ReadOnly Property GetString分類 As String
    ReadOnly Property GetString分類番号 As Integer
    ReadOnly Property GetString分類補助情報 As String
    ReadOnly Property Getサービス種類 As String
    ReadOnly Property Getサービス種類名称 As String
    Sub Showデータtoケア記録行Ctl(ByVal Ctl As ケア記録行表示Ctl, ByVal m検索_職種 As String)
    Function CreateDlgケア記録(ByVal IsNew As Boolean, ByVal 設定画面ID As String) As Form
End Interface

''' <summary>
''' One record shown in the レポート (report board) list: what the ケア記録 list shows plus the
''' user's name, pictures and how long the entry stays posted.
''' </summary>
Public Interface Iデータ_レポート
    ReadOnly Property GetDateソート用日付 As Date
    ReadOnly Property GetDateソート用掲載期限日 As Date
    ReadOnly Property GetInteger掲載期間 As Integer
    ReadOnly Property GetStringソート用利用者名 As String
    ReadOnly Property GetString利用者キー As String
    ReadOnly Property GetString利用者名 As String
    ReadOnly Property GetString記録日時 As String
    ReadOnly Property GetString職員情報 As String
    ReadOnly Property GetString記録者 As String
    ReadOnly Property GetString内容 As String
    ReadOnly Property GetString分類 As String
    ReadOnly Property GetImage掲載 As Image
    ReadOnly Property GetImage内容 As Image
    ReadOnly Property Getサービス種類 As String
    ReadOnly Property Getサービス種類名称 As String
    Function CreateDlgケア記録(ByVal IsNew As Boolean, ByVal 設定画面ID As String) As Form
End Interface
