''' <summary>
''' The launcher screen (Run.Top画面): fTOP画面's big buttons open the TOP sheet of each tab, the
''' frame being built on the way (RunTOP画面.IsVisible_TOP画面, as after login); 終了 closes the frame.
''' </summary>
Public Class cTOP画面
    Inherits c画面_基本

    Private WithEvents クライアントForm As fTOP画面

    Public Sub New()
        クライアントForm = New fTOP画面
        Run.クライアントForm = クライアントForm
        With クライアントForm
            AddHandler .My利用者ボタン._MyClick, Sub() Open(en.タブボタン_番号.利用者情報, en.タブシート_番号.利用者情報_TOP)
            AddHandler .Myアセスメントボタン._MyClick, Sub() Open(en.タブボタン_番号.アセスメント, en.タブシート_番号.アセスメント_TOP)
            AddHandler .Myサービス計画ボタン._MyClick, Sub() Open(en.タブボタン_番号.居宅サービス計画, en.タブシート_番号.居宅サービス計画書_TOP)
            AddHandler .My月間スケジュールボタン._MyClick, Sub() Open(en.タブボタン_番号.予定管理, en.タブシート_番号.予定管理_TOP)
            AddHandler .My日常業務ボタン._MyClick, Sub() Open(en.タブボタン_番号.日常業務, en.タブシート_番号.日常業務_TOP)
            AddHandler .Myスケジュール実績ボタン._MyClick, Sub() Open(en.タブボタン_番号.実績管理, en.タブシート_番号.実績管理_TOP)
            AddHandler .My請求ボタン._MyClick, Sub() Open(en.タブボタン_番号.請求, en.タブシート_番号.請求_TOP)
            AddHandler .My登録情報ボタン._MyClick, Sub() Open(en.タブボタン_番号.各種登録情報, en.タブシート_番号.各種登録情報_TOP)
            AddHandler .My維持管理ボタン._MyClick, Sub() Open(en.タブボタン_番号.維持管理, en.タブシート_番号.維持管理_TOP)
            AddHandler .My終了ボタン._MyClick, Sub() Run.メインフレームForm.Close()
        End With
    End Sub

    Private Sub Open(ByVal major As en.タブボタン_番号, ByVal minor As en.タブシート_番号)
        RunTOP画面.IsVisible_TOP画面 = True
        Run.DispatchPage(major, minor, 0)
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Nothing
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function

    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        Return True
    End Function

    Public Overrides Sub クライアントForm_Myプログラム開始()
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function
End Class
