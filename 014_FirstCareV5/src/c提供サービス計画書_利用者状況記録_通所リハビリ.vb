Option Strict Off
Option Explicit On

''' <summary>
''' 提供サービス計画書 利用者状況記録 通所リハビリ
''' Written from its dispatch line (mRun_Brivaria, 通所リハビリ page 1), the shared status-record screen
''' Abstract画面_提供サービス計画書_利用者状況記録 and its 訪問介護 sibling; the form keeps its designer layout.
''' </summary>
Public Class c提供サービス計画書_利用者状況記録_通所リハビリ
    Inherits Abstract画面_提供サービス計画書_利用者状況記録

    Public Overrides Function CreateMyページ切り替えボタン() As Abstract提供サービス計画書ページ切り替えボタン
        Return New My提供サービス計画書ページ切り替えボタン_通所リハビリ
    End Function

    Protected Overrides Function Create印刷クラスインスタンス() As Abstract印刷_サービス計画_提供サービス計画書
        ' mData.FK_計画基準 is read here, so mData must already be set when the print object is
        ' created.
        Return New c提供サービス計画書_印刷_通所リハビリ(クライアントForm _
                                         , mFirstCare_共通情報.Selected利用者Key _
                                         , mViewList _
                                         , mSelIndex _
                                         , mData _
                                         , mData.FK_計画基準 _
                                        )
    End Function

    Public Overrides Function Create基本情報データインスタンス() As Abstractデータ_提供サービス計画書_基本情報v5
        Return New cデータ_提供サービス計画書_基本情報_通所リハビリ
    End Function

    Public Overrides Function サービス種類() As en.サービス種類
        Return en.サービス種類.通所リハ
    End Function

    ''' <summary>
    ''' 作成状況COMBOのSelectedIndexプロパティ (shared with the 基本情報 screen)
    ''' </summary>
    Public Overrides Property 作成状況ComboLastSelectedIndex() As Integer
        Get
            Return c提供サービス計画書_基本情報_通所リハビリ.通所リハビリ作成状況ComboLastSelectedIndex
        End Get
        Set(ByVal value As Integer)
            c提供サービス計画書_基本情報_通所リハビリ.通所リハビリ作成状況ComboLastSelectedIndex = value
        End Set
    End Property

End Class
