' Holds one daily report or contact entry for a user and saves it to T_日常業務_報告連絡. SaveData works
' out from 更新キー whether the entry is new, numbers new entries, then hands off to the base save.
' For new entries, SaveData_Lock直後 passes the two 反映 flags and the entry's fields to
' DB経過記録や注意事項への保存Proc, then stores the service type in PropIni. The registration date and time
' fall back to the entry's own 年月日 and 時刻 until they are set.
Imports FCLib

Public Class cデータ_日常業務_報告と連絡
    Inherits cデータ_基本
    Public FK_利用者 As String
    Public 年月日 As Date
    Public 時刻 As Date
    Public Seq番号 As Integer
    Public 分類 As String
    Public サービス種類 As String
    Public 報告者 As String
    Public 報告連絡内容 As String
    Public 表示区分 As String
    Public 表示色 As String
    Public 姓名 As String

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function

    Private mIs注意事項にも反映 As Boolean
    Public Property Is注意事項にも反映() As Boolean
        Get
            Return mIs注意事項にも反映
        End Get
        Set(value As Boolean)
            mIs注意事項にも反映 = value
        End Set
    End Property

    Private mIs支援経過にも反映 As Boolean
    Public Property Is支援経過にも反映() As Boolean
        Get
            Return mIs支援経過にも反映
        End Get
        Set(value As Boolean)
            mIs支援経過にも反映 = value
        End Set
    End Property

    ''' <summary>
    ''' Date and time are kept separately, and each getter falls back independently when its own
    ''' value is a null date.
    ''' </summary>
    Private mDate登録日 As Date
    Private mTime登録日 As Date
    Public Property Date登録日() As Date
        Get
            If FCLib.mAdo.isNullDate(mDate登録日) Then Return Me.年月日
            Return mDate登録日
        End Get
        Set(value As Date)
            mDate登録日 = value
        End Set
    End Property
    Public Property Time登録日() As Date
        Get
            If FCLib.mAdo.isNullDate(mTime登録日) Then Return Me.時刻
            Return mTime登録日
        End Get
        Set(value As Date)
            mTime登録日 = value
        End Set
    End Property

    ''' <summary>
    ''' Starts with no item list and M_利用者_個人 as the table name, while SaveData always uses its own
    ''' table.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, "M_利用者_個人")
    End Sub


    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)

        Me.ModifyList("FK_利用者")
        Me.ModifyList("姓名")
        Me.ModifyList("Seq番号")
        Me.ModifyList("年月日")
        Me.ModifyList("時刻")
        Me.ModifyList("サービス種類")

    End Sub

    Public Overrides Function SaveData(isNew As Boolean, Optional defaultTblName As String = "", Optional defaultUniqueKey As String = "") As Boolean
        ' The caller's isNew is ignored; an entry counts as new only when 更新キー is empty.
        isNew = (Me.更新キー = "")

        ' Any table name passed in is replaced, so saving always targets this table.
        defaultTblName = "T_日常業務_報告連絡"
        If isNew Then
        With FCLib.fc.AdoObj_Seq
            ' Seq番号 is computed for new entries only, as the highest number on that
            ' date plus one. For example, if that date's entries reach 3, this one gets 4.
            .GetRs($"Select Max([Seq番号]) As Cnt From [{defaultTblName}] {FCLib.mAdo.AdoMakeSqlWhere("", False)} [年月日] ='{fc.d日付関係.西暦YMD(年月日)}'")
            Seq番号 = FCLib.mAdo.Null2Int(.GetInt("Cnt")) + 1
        End With
        End If
        Return MyBase.SaveData(isNew, defaultTblName, defaultUniqueKey)
    End Function

    Public Overrides Function SaveData_Lock直後(adoObj As cAdo, isNew As Boolean) As Boolean
        If isNew Then
            DB経過記録や注意事項への保存Proc(Is支援経過にも反映, Is注意事項にも反映, False, Me.FK_利用者, Me.Date登録日, Me.Time登録日, Me.分類, Me.報告者, Me.報告連絡内容, Nothing, "", Date.MinValue, adoObj, Me.サービス種類, False, Date.MinValue)
            ' Stores the saved entry's service type in PropIni, and only for new entries.
            PropIni.ケア記録サービス種類 = サービス種類
        End If
        ' Returns True in every case, whatever the save proc did.
        Return True
    End Function

End Class
