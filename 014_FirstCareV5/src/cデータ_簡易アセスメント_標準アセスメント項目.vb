' Fields of the standard assessment that rptアセスメント reads, written from the report's reads and the input forms' Tags ("室内移動,varchar,10,自立", "排泄_AS,varchar", ...).
Partial Public Class cデータ_簡易アセスメント

    Public FK_利用者 As String

    '健康状態
    Public 健康状態 As String
    Public 健康状態特記事項 As String

    'ADL
    Public 室内移動 As String
    Public 屋外移動 As String
    Public 口腔ケア As String
    Public ADL As String

    'IADL
    Public 整理物品 As String
    Public IADL As String

    '認知・コミュニケーション・社会との関わり
    Public 認知 As String
    Public 認知支障 As String
    Public コミニュケーション As String
    Public コミュニケーション支障 As String
    Public 社会との関わり As String
    Public 社会との関わり支障 As String

    '排泄・皮膚・口腔衛生
    Public 排泄_AS As String
    Public 排尿排便支障 As String
    Public 皮膚の状態 As String
    Public 皮膚支障 As String
    Public 口腔衛生支障 As String

    '問題行動・食事・介護力・居住環境・特別な状況
    Public 行動心理支障 As String
    Public 食事内容支障 As String
    Public 介護力支障 As String
    Public 居住環境支障 As String
    Public 特別な状況_AS As String

    Public アセスメント備考 As String

End Class
