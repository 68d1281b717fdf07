Imports FCLib

''' <summary>
''' One training line of a day's 機能訓練記録 (T_日常業務_機能訓練記録02_詳細): which plan line and
''' training item it records, whether it was done or stopped, and the results. The header
''' cデータ_機能訓練記録01_基本 holds these lines in _p詳細02データ_リスト.
''' </summary>
Public Class cデータ_機能訓練記録02_詳細
    Inherits cデータ_基本

    Public PK_機能訓練記録_詳細 As Integer
    Public FK_機能訓練記録_基本 As Integer
    Public FK_機能訓練計画書_詳細 As Integer
    Public FK_利用者 As String
    Public FK_訓練内容 As Integer
    Public 表示SEQ番号 As Integer
    Public 設定画面ID As String

    ''' <summary>Stored as "n.名称" (e.g. "2.実施"); the number is one of enum実施状況, empty when not yet done.</summary>
    Public 実施状況 As String
    Public 報告者 As String
    Public 開始時刻 As DateTime
    Public 終了時刻 As DateTime
    Public 結果_強度 As String
    Public 結果_量 As String
    Public 結果_セット As String
    Public ボルグスケール As String
    Public 達成度 As String
    Public 中止理由 As String
    Public 特記事項 As String

    Public Enum enum実施状況
        実施する = 2
        中止する = 3
    End Enum

    Public Shared ReadOnly Property _TBL名 As String
        Get
            Return "T_日常業務_機能訓練記録02_詳細"
        End Get
    End Property

    Public Sub New(adoObj As FCLib.cAdo)
        MyBase.New(adoObj)
    End Sub
    Public Sub New()

    End Sub

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public Property _p設定画面ID As en.設定画面ID
        Get
            Return fc.ToInt(設定画面ID)
        End Get
        Set(value As en.設定画面ID)
            設定画面ID = en.enumToString(value)
        End Set
    End Property

    Public Function Clone() As cデータ_機能訓練記録02_詳細
        Return DirectCast(Me.MemberwiseClone(), cデータ_機能訓練記録02_詳細)
    End Function

#Region "機能訓練マスター"
    ''' <summary>The training items by PK_訓練内容, shared by every line; rebuilt by CreateCashList機能訓練マスター.</summary>
    Private Shared mCash機能訓練マスター As Dictionary(Of Integer, cデータ_登録情報_機能訓練_訓練内容)

    Public Shared Sub CreateCashList機能訓練マスター()
        Dim dic As New Dictionary(Of Integer, cデータ_登録情報_機能訓練_訓練内容)
        For Each row As cAdo In New SelectAll(cデータ_登録情報_機能訓練_訓練内容.TBL_NAME, "", "カテゴリ1,カテゴリ2,訓練内容名", Nothing)
            Dim rec As New cデータ_登録情報_機能訓練_訓練内容
            row.Load_1レコード(rec, rec.GetType.GetFields)
            dic(rec.PK_訓練内容) = rec
        Next
        mCash機能訓練マスター = dic
    End Sub

    ''' <summary>The training items by PK_訓練内容 (in category and name order), built on first use.</summary>
    Public Shared ReadOnly Property _機能訓練マスター As Dictionary(Of Integer, cデータ_登録情報_機能訓練_訓練内容)
        Get
            If mCash機能訓練マスター Is Nothing Then CreateCashList機能訓練マスター()
            Return mCash機能訓練マスター
        End Get
    End Property

    ''' <summary>
    ''' The master item of FK_訓練内容. The cache is built on first use; an item no longer in the
    ''' master gives an empty item, so callers can show the line without a name.
    ''' </summary>
    Public ReadOnly Property _p機能訓練マスター As cデータ_登録情報_機能訓練_訓練内容
        Get
            Dim ret As cデータ_登録情報_機能訓練_訓練内容 = Nothing
            If _機能訓練マスター.TryGetValue(FK_訓練内容, ret) Then Return ret
            Return New cデータ_登録情報_機能訓練_訓練内容 With {.PK_訓練内容 = FK_訓練内容, .訓練内容名 = "", .カテゴリ1 = "", .カテゴリ2 = "",
                                                              .単位_強度 = "", .単位_量 = "", .単位_セット = "", .特記事項 = ""}
        End Get
    End Property
#End Region

    ''' <summary>
    ''' The line as one text line of the record's content: done lines give the item with its
    ''' results and units, stopped lines the item marked 《中止》 with the reason; lines not yet done
    ''' give nothing.
    ''' </summary>
    Public ReadOnly Property GetString詳細 As String
        Get
            Dim master = _p機能訓練マスター
            Dim ret As String = ""
            Select Case fc.ToInt(実施状況, False)
                Case enum実施状況.実施する
                    ret = master.訓練内容名
                    If "" <> 結果_強度 Then ret &= " " & 結果_強度 & master.単位_強度
                    If "" <> 結果_量 Then ret &= " " & 結果_量 & master.単位_量
                    If "" <> 結果_セット Then ret &= " " & 結果_セット & master.単位_セット
                Case enum実施状況.中止する
                    ret = "《中止》 " & master.訓練内容名
                    If "" <> 中止理由 Then ret &= " " & 中止理由
                Case Else
                    Return ""
            End Select
            Return ret & Environment.NewLine
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return " PK(" & Format(PK_機能訓練記録_詳細, "000") & ") FK基本(" & FK_機能訓練記録_基本 & ") SEQ(" & 表示SEQ番号 & ") T名=" & _TBL名
    End Function
End Class
