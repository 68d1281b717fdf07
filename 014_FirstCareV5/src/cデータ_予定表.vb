Imports FCLib

''' <summary>
''' One entry of the schedule (予定表), T_日常業務_予定表: a day's line (対象年月日 set) or, with no
''' day, a monthly memo numbered by お知らせ_個人メモ_表示番号. Office rows have no staff code; a staff
''' member's own schedule rows carry FK_職員コード and 職員名. 内容 is stored encoded (the screen
''' encodes before Saveデータ and decodes after loading). 公開モード is "" (public), "グループ限定"
''' or "非公開".
''' </summary>
Public Class cデータ_予定表
    Inherits cデータ_基本

    Public Const _TBL名 As String = "T_日常業務_予定表"

    Public FK_職員コード As String
    Public 職員名 As String
    Public 対象年月 As Integer
    Public 対象年月日 As Date
    Public お知らせ_個人メモ_表示番号 As String
    Public 内容 As String
    Public 色 As String
    Public 公開モード As String
    ''' <summary>
    ''' With 公開モード "グループ限定": the group (or job type) the entry is shown to. Read and saved when the
    ''' table has this column (the shipped definition of T_日常業務_予定表 does not list it).
    ''' </summary>
    Public 限定グループまたは職種名 As String
    ''' <summary>Staff name reading, from the staff master, for sorting and the kana filter (not a column).</summary>
    Public カナ職員 As String

    ''' <summary>The record was read from the table (or has been saved to it).</summary>
    Public Property IsDBLoad As Boolean
    ''' <summary>The record was changed on screen and waits to be saved.</summary>
    Public Property Is更新あり As Boolean
    ''' <summary>A record not yet in the table: it is added, not updated, on save.</summary>
    Public ReadOnly Property Is新規 As Boolean
        Get
            Return Not IsDBLoad
        End Get
    End Property

    Public Sub New()
        Me.New(Nothing, _TBL名)
    End Sub
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
    End Sub

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Private Shared mPublicFieldList() As Reflection.FieldInfo = {}
    ''' <summary>The public fields of the class, for cAdo.Load_1レコード.</summary>
    Public Shared ReadOnly Property MyPublicFieldList As Reflection.FieldInfo()
        Get
            If UBound(mPublicFieldList) < 0 Then
                mPublicFieldList = GetType(cデータ_予定表).GetFields()
            End If
            Return mPublicFieldList
        End Get
    End Property

    Public Overrides Function LoadData_Ado(adoObj As cAdo) As Boolean
        Dim rtn = MyBase.LoadData_Ado(adoObj)
        IsDBLoad = True
        Is更新あり = False
        Return rtn
    End Function

    ''' <summary>
    ''' Writes the record into the current row of adoObj (a row of _TBL名 that is being updated, or
    ''' one just appended) and stores it. An appended row gets its key from the table.
    ''' </summary>
    Public Sub Saveデータ(ByVal adoObj As cAdo)
        With adoObj
            .Save_1レコード(Me, MyPublicFieldList)
            .Update()
            If Is新規 Then 更新キー = .GuidKey
        End With
    End Sub
End Class
