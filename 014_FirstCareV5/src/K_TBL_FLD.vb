''' <summary>
''' The names of the database's tables and fields: one class per table, holding its table name
''' (_テーブル名) and the names of the fields the program names through it.
''' </summary>
Namespace K_TBL_FLD

    Namespace Kanri

        Public NotInheritable Class K_管理情報
            Public Const _テーブル名 As String = "K_管理情報"
            Public Const カスタマイズ仕訳機能利用 As String = "カスタマイズ仕訳機能利用"
            Public Const EPARKお薬手帳利用フラグ As String = "EPARKお薬手帳利用フラグ"
            Public Const アサインProベータ As String = "アサインProベータ"
            Public Const FCP連携 As String = "FCP連携"
            Public Const HA_参照権限 As String = "HA_参照権限"
            Public Const データ更新情報_訪問看護指示書_最新の開始日を再セット As String = "データ更新情報_訪問看護指示書_最新の開始日を再セット"
        End Class

    End Namespace

    Namespace サービス計画

        Public NotInheritable Class K_訪問看護指示書
            Public Const _テーブル名 As String = "T_サービス計画_提供_訪問看護指示書"
            Public Const FK_利用者 As String = "FK_利用者"
            Public Const 指示書区分 As String = "指示書区分"
        End Class

    End Namespace

    Namespace 日常業務

        Public NotInheritable Class T_日常業務_FAX連絡票
            Public Const _テーブル名 As String = "T_日常業務_FAX連絡票"
        End Class

        Public NotInheritable Class T_日常業務_排泄記録
            Public Const _テーブル名 As String = "T_日常業務_排泄記録"
        End Class

        Public NotInheritable Class T_日常業務_入浴記録
            Public Const _テーブル名 As String = "T_日常業務_入浴記録"
        End Class

    End Namespace

End Namespace
