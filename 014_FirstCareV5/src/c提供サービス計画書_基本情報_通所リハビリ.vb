Option Strict Off
Option Explicit On

''' <summary>
''' 提供サービス計画書 基本情報 通所リハビリ
''' Written from its dispatch line (mRun_Brivaria, 通所リハビリ page 0), its data class
''' cデータ_提供サービス計画書_基本情報_通所リハビリ and the sibling 訪問介護/通所介護 基本情報 screens.
''' </summary>
Public Class c提供サービス計画書_基本情報_通所リハビリ
    Inherits Abstract画面_提供サービス計画書_基本情報

    Sub New()
        With クライアントForm
            .grp計画作成日.Text = "基本情報作成日"
            .lbl選択リスト.Text = "基本情報作成日"
            .lbl選択リスト.Left = .btn新規.Left
        End With
    End Sub

    ''' <summary>
    ''' Shared, so the last selection is kept across instances and is read by the status-record
    ''' screen and the TOP list print too.
    ''' </summary>
    Public Shared Property 通所リハビリ作成状況ComboLastSelectedIndex As Integer

    Public Overrides Function CreateMyページ切り替えボタン() As Abstract提供サービス計画書ページ切り替えボタン
        Return New My提供サービス計画書ページ切り替えボタン_通所リハビリ
    End Function

    Public Overrides Function Create印刷クラスインスタンス() As Abstract印刷_サービス計画_提供サービス計画書
        Return New c提供サービス計画書_印刷_通所リハビリ(クライアントForm, mFirstCare_共通情報.Selected利用者Key, mViewList, mSelIndex, mData, mData.PK_計画基準)
    End Function

    Public Overrides Function Create基本情報データインスタンス() As Abstractデータ_提供サービス計画書_基本情報v5
        Return New cデータ_提供サービス計画書_基本情報_通所リハビリ
    End Function

    Public Overrides Sub Create基本情報データインスタンスWithItemData(itemList As List(Of cItemData))
        myData = New cデータ_提供サービス計画書_基本情報_通所リハビリ(itemList, "T_サービス計画_提供_基本情報")
    End Sub

    Private myData As cデータ_提供サービス計画書_基本情報_通所リハビリ

    Public Overrides ReadOnly Property mData As Abstractデータ_提供サービス計画書_基本情報v5
        Get
            Return myData
        End Get
    End Property

    Public Overrides Function サービス種類() As en.サービス種類
        Return en.サービス種類.通所リハ
    End Function

    Public Overrides Property 作成状況ComboLastSelectedIndex As Integer
        Get
            Return 通所リハビリ作成状況ComboLastSelectedIndex
        End Get
        Set(value As Integer)
            通所リハビリ作成状況ComboLastSelectedIndex = value
        End Set
    End Property

    Public Overrides ReadOnly Property 利用者キャッシュ最新作成日フィールド名 As String
        Get
            Return "通所リハビリ計画書_最終更新日"
        End Get
    End Property

    Public Overrides ReadOnly Property 利用者キャッシュ最新作成番号フィールド名 As String
        Get
            Return "通所リハビリ計画書_最新作成番号"
        End Get
    End Property

End Class
