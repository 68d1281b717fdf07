' Written from its readers (the tab rights in RunNew_タブボタン_タブシート, the 国保連/包括 screen): the login user's billing
' rights, which mログイン.Setログインユーザー puts in PropRes.請求権限. The 国保連 rights come from the offices the user may
' bill (cデータ_ログイン.Get国保連請求事業所番号Array: every own office for an administrator), split by what the office
' does (支援: 給付管理票/計画費, 提供: 提供費); the other rights are the user's own flags.
Public Class c請求権限
    Private ReadOnly mUser As cデータ_ログイン
    Private ReadOnly m請求事業所 As List(Of c国保連請求権限)

    Public Sub New(ByVal user As cデータ_ログイン)
        mUser = user
        Dim 番号 As String() = cデータ_ログイン.Get国保連請求事業所番号Array(user.SyokuinCode)
        m請求事業所 = cデータ_ログイン.Get国保連請求権限List(user.SyokuinCode).Where(Function(i) 番号.Contains(i.事業所番号)).ToList()
    End Sub

    Public ReadOnly Property Can請求管理_国保連請求_提供費 As Boolean
        Get
            Return m請求事業所.Any(Function(i) i.サービス種類CodeNames.Has提供サービス)
        End Get
    End Property

    Public ReadOnly Property Can請求管理_国保連請求_給付管理Or計画費 As Boolean
        Get
            Return m請求事業所.Any(Function(i) i.サービス種類CodeNames.Has支援サービス)
        End Get
    End Property

    Public ReadOnly Property Can請求管理_国保連請求 As Boolean
        Get
            Return Can請求管理_国保連請求_提供費 OrElse Can請求管理_国保連請求_給付管理Or計画費
        End Get
    End Property

    ''' <summary>The 包括 claim is the support office's (予防支援) claim.</summary>
    Public ReadOnly Property Can請求管理_包括請求 As Boolean
        Get
            Return Can請求管理_国保連請求_給付管理Or計画費
        End Get
    End Property

    Public ReadOnly Property Can請求管理_利用者請求 As Boolean
        Get
            Return mUser.Is権限_Admin OrElse mUser.Is権限_請求機能_利用者
        End Get
    End Property

    Public ReadOnly Property Can請求管理_医療保険請求 As Boolean
        Get
            Return mUser.Is権限_Admin OrElse mUser.Is権限_請求機能_医療保険
        End Get
    End Property

    Public ReadOnly Property Can請求管理_売掛入金管理 As Boolean
        Get
            Return mUser.Is権限_Admin OrElse mUser.Is権限_請求機能_売掛入金管理
        End Get
    End Property

    Public ReadOnly Property Can請求管理_売上データ出力 As Boolean
        Get
            Return mUser.Is権限_Admin OrElse mUser.Is権限_請求機能_売上データ出力
        End Get
    End Property

    ''' <summary>The 請求 tab: any of the billing rights.</summary>
    Public ReadOnly Property Can請求管理 As Boolean
        Get
            Return Can請求管理_国保連請求 OrElse Can請求管理_利用者請求 OrElse Can請求管理_医療保険請求 OrElse
                   Can請求管理_売掛入金管理 OrElse Can請求管理_売上データ出力
        End Get
    End Property
End Class
