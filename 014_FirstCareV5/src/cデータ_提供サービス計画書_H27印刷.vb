' A plain data holder of public fields that GetH27機能訓練計画書_印刷データ fills for one print run and hands
' to the report as 印刷データ. Dates are kept as already-formatted Japanese-era strings, so the report
' prints them unchanged.
Option Explicit On
Option Strict On
Public Class cデータ_提供サービス計画書_H27印刷
    '基本レコード

    Public タイトル As String

    Public 計画作成日 As String
    Public 前回作成日 As String
    Public 計画作成者 As String
    Public 共同作成者 As String
    Public 評価者 As String
    Public 共同評価者 As String

    Public ふりがな As String
    Public 氏名 As String
    Public 性別 As String
    Public 生年月日 As String

    ''' <summary>
    ''' Age is counted up to the evaluation date in evaluation mode, and up to the creation date
    ''' otherwise.
    ''' </summary>
    Public 年齢 As Integer
    Public 介護度 As String
    Public 障害老人の日常生活自立度 As String
    Public 認知症老人の日常生活自立度 As String

    Public Is利用者同意欄印刷 As Boolean
    Public 利用者同意文章 As String
    Public Is交付欄印刷 As Boolean
    Public 交付文章 As String

    Public 交付欄支援事業所名称 As String
    Public 交付欄介護支援専門員名称 As String

    Public 事業所名称 As String
    Public 事業所番号 As String
    Public 事業所郵便番号 As String
    Public 事業所住所 As String
    Public 事業所電話番号 As String
    Public 事業所Fax As String
    Public 事業所Email As String

    ''' <summary>
    ''' Each of these two flags copies the state of its own radio button.
    ''' </summary>
    Public 個人情報保護虫食い As Boolean
    Public 個人情報保護塗り潰し As Boolean

    Public Is通所介護評価 As Boolean
    Public Is機能訓練評価 As Boolean

    Public 交付欄_交付日 As String
    Public 交付欄_管理者名 As String
    Public 交付欄_説明者名 As String


End Class
