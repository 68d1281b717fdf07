''' <summary>
''' Key of a saved data record (cデータ_基本 subclasses).
''' </summary>
Public Interface Iデータ_基本
    ReadOnly Property GetPK_Key As Integer
End Interface

''' <summary>
''' Dates that place a record in time: the day it was made and the target year-month ("yyyyMM").
''' </summary>
Public Interface Iデータ_基準系
    ReadOnly Property Get作成年月日 As Date
    ReadOnly Property Get対象年月 As String
End Interface

''' <summary>
''' One row of a multi-row input screen; rows are shown ordered by 表示用ソート番号.
''' </summary>
Public Interface Iデータ_複数行入力クラス
    Property 表示用ソート番号 As Integer
End Interface

''' <summary>
''' A row that the grid action menu (MyGridActionMenu) works on.
''' </summary>
Public Interface IGridActionData
    Inherits Iデータ_複数行入力クラス
End Interface

''' <summary>
''' Decides for ArrayDeleter whether an element of the list matches an element to delete.
''' </summary>
Public Interface InterfaceListToArray(Of T)
    Function Is削除条件(ByVal TargetData As T, ByVal deletedData As T) As Boolean
End Interface

''' <summary>
''' Marks the data classes (cデータ_基本 and its subclasses).
''' </summary>
Public Interface IDataClass
End Interface
