Partial Public Class c実績管理_サービス提供_V6_加算設定と表示 : Inherits c一覧表示_基本クラス

#Region "変数・定数・型"

    Private Enum en画面ID
        日付別設定_対象日
        利用者別設定_基準年月
        月別表示_日付毎
        月別表示_利用者毎
    End Enum

    ''' <summary>Run.PageNo of this screen: 0 by date (all users), 1 by user for the month, 2 the month by date, 3 the month by user.</summary>
    Private Enum enPageNo
        再集計処理 = 0
        利用者別設定 = 1
        月別表示 = 2
        月間利用者別 = 3
    End Enum

    Private Enum en記録読込みオプション
        年月日_1日
        年月_1ヶ月
    End Enum

    ''' <summary>
    ''' One surcharge item: service-type codes, display texts, item kind and schedule property.
    ''' </summary>
    Private Class c加減算_項目
        Public サービス種類_居宅 As Integer
        Public サービス種類_予防 As Integer
        Public サービス種類_総合事業 As String
        Public 見出し名 As String
        Public 項目タイプ As en加減算_項目タイプ
        Public スケジュール_プロパティ名 As String
        Public 選択値List() As String
        Public 列タイトル As String
        ''' <summary>
        ''' Items that omit the preventive or community-program codes keep 0 and "" for them.
        ''' </summary>
        Public Sub New(ByVal サービス種類_居宅 As Integer, 見出し名 As String, 列タイトル As String, 項目タイプ As en加減算_項目タイプ, スケジュール_プロパティ名 As String, 選択値List As String(), Optional ByVal サービス種類_予防 As Integer = 0, Optional ByVal サービス種類_総合事業 As String = "")
            Me.サービス種類_居宅 = サービス種類_居宅
            Me.見出し名 = 見出し名
            Me.項目タイプ = 項目タイプ
            Me.スケジュール_プロパティ名 = スケジュール_プロパティ名
            Me.選択値List = 選択値List
            Me.サービス種類_予防 = サービス種類_予防
            ' An empty or Nothing title falls back to the heading, because VB string comparison
            ' treats Nothing as "".
            If 列タイトル <> "" Then
                Me.列タイトル = 列タイトル
            Else
                Me.列タイトル = 見出し名
            End If
            Me.サービス種類_総合事業 = サービス種類_総合事業
        End Sub
    End Class

    Private Enum en加減算_項目タイプ
        一回
        名称
        初回
        一月
        ''' <summary>Counted every time (the text column shows the count).</summary>
        テキストのみ
        ''' <summary>Chosen from 選択値List.</summary>
        コンボ選択
        ''' <summary>Counted within the month only.</summary>
        当月のみ
        ''' <summary>The 生活機能向上連携加算 class (Ⅰ/Ⅱ) chosen from 選択値List.</summary>
        生活機能向上連携加算区分
    End Enum

#End Region

End Class
