Imports FCLib

''' <summary>
''' One registered holiday of M_登録情報_祝祭日 (年月日 and its コメント). Written from its callers: the
''' calendar prints ask IsHoliday for the circle mark, and the holiday registration screen edits the
''' rows. The registered dates are read once and kept until Reload is called after a save.
''' </summary>
Public Class cデータ_登録_祝祭日
    Inherits cデータ_基本

    Public Const TBL_NAME As String = "M_登録情報_祝祭日"

    Public 年月日 As Date
    Public コメント As String

    Private Shared s登録日 As HashSet(Of Date)

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public Sub New()
        MyClass.New(Nothing, TBL_NAME)
    End Sub

    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList("年月日")
        ModifyList("コメント")
    End Sub

    ''' <summary>All registered holidays, oldest first.</summary>
    Public Shared Function GetList() As cデータ_登録_祝祭日()
        Return cデータ_基本.MakeList(Of cデータ_登録_祝祭日)(TBL_NAME, "", "[年月日]", "", Nothing)
    End Function

    ''' <summary>True when the date (time ignored) is registered in M_登録情報_祝祭日.</summary>
    Public Shared Function IsHoliday(ByVal d As Date) As Boolean
        If s登録日 Is Nothing Then Reload()
        Return s登録日.Contains(d.Date)
    End Function

    Public Shared Sub Reload()
        Dim days As New HashSet(Of Date)
        For Each h In GetList()
            If Not mAdo.isNullDate(h.年月日) Then days.Add(h.年月日.Date)
        Next
        s登録日 = days
    End Sub
End Class
