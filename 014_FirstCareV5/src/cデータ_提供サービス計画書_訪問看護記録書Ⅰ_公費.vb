''' <summary>
''' One 公費 (public-expense) entry of a 訪問看護記録書Ⅰ, a row of T_サービス計画_提供_訪問看護記録書Ⅰ_公費.
''' The record reads and writes these rows itself (s_Load公費 / SaveData_Ado); _IsUpdate marks the
''' entries to write back.
''' </summary>
Public Class cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費
    Inherits cデータ_基本

    Public Property _IsUpdate As Boolean
    ''' <summary>The running number the screen lists the entry under (a property, so it is not stored).</summary>
    Public Property pNo As Integer

    Public PK_記録書Ⅰ_公費 As Integer
    Public FK_記録書Ⅰ基準 As Integer
    Public FK_利用者 As String
    Public 法別番号 As String
    Public 公費名称 As String
    Public 負担者番号 As String
    Public 受給者番号 As String
    Public 給付率 As String
    Public 期間_開始 As DateTime
    Public 期間_終了 As DateTime

    ''' <summary>
    ''' A new entry starts with _IsUpdate False; the screen sets it when the entry is to be saved.
    ''' </summary>
    Public Sub New(i更新キー As String, i法別番号 As String, i公費名称 As String, i負担者番号 As String, i受給者番号 As String, i給付率 As String,
                   i期間_開始 As DateTime, i期間_終了 As DateTime, iNo As Integer)
        _IsUpdate = False

        更新キー = i更新キー
        法別番号 = i法別番号
        公費名称 = i公費名称
        負担者番号 = i負担者番号
        受給者番号 = i受給者番号
        給付率 = i給付率
        期間_開始 = i期間_開始
        期間_終了 = i期間_終了
        PK_記録書Ⅰ_公費 = iNo
    End Sub

    Public Overrides Function ToString() As String
        Return 更新キー & " " & 公費名称
    End Function

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function
End Class
