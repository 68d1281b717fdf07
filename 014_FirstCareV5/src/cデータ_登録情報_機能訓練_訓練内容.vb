''' <summary>
''' One training item of the 機能訓練 master (M_登録情報_機能訓練_訓練内容): category, name, the units
''' of 強度/量/セット shown after the plan's targets and the record's results, and whether it is still
''' offered.
''' </summary>
Public Class cデータ_登録情報_機能訓練_訓練内容
    Inherits cデータ_基本

    Public PK_訓練内容 As Integer
    Public カテゴリ1 As String
    Public カテゴリ2 As String
    Public 訓練内容名 As String
    Public 単位_強度 As String
    Public 単位_量 As String
    Public 単位_セット As String
    Public 特記事項 As String
    Public 有効フラグ As Boolean

    Public Shared Function TBL_NAME() As String
        Return "M_登録情報_機能訓練_訓練内容"
    End Function

    ''' <summary>Names as printed; the underscore keeps them out of the table's columns.</summary>
    Public ReadOnly Property _カテゴリ1名 As String
        Get
            Return fc.s文字関係.Null2String(カテゴリ1)
        End Get
    End Property
    Public ReadOnly Property _カテゴリ2名 As String
        Get
            Return fc.s文字関係.Null2String(カテゴリ2)
        End Get
    End Property
    Public ReadOnly Property _訓練内容名 As String
        Get
            Return fc.s文字関係.Null2String(訓練内容名)
        End Get
    End Property

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function
End Class
