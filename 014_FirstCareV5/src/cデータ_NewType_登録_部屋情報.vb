' Written from its callers (mCashManager.mRoom / Get部屋情報 readers, the room views, 施設利用管理) and the M_登録情報_部屋 columns.

''' <summary>
''' One room of M_登録情報_部屋: its コード (a reservation's FK_部屋コード is this code, "." and the bed
''' number 1 to 4), the building (棟コード, 棟名), the floor (階) and the kind of each of its up to four
''' beds (ベッド区分1 to 4; an empty one means no bed in that slot). mCashManager keeps all rooms in mRoom.
''' </summary>
Public Class cデータ_NewType_登録_部屋情報 : Inherits cデータ_基本

  Public Const TBL_NAME As String = "M_登録情報_部屋"

  Public コード As String = ""
  Public ベッド区分1 As String = ""
  Public ベッド区分2 As String = ""
  Public ベッド区分3 As String = ""
  Public ベッド区分4 As String = ""
  Public 備考 As String = ""
  Public 棟コード As Integer
  Public 棟名 As String = ""
  Public 部屋名称 As String = ""
  Public 階 As Integer

  ''' <summary>Order of the room in the lists (the order mCashManager read the rooms in); not a column.</summary>
  Public 表示用通番 As Integer
  ''' <summary>The room's rent; M_登録情報_部屋 has no such column, so it stays 0 unless a caller sets it.</summary>
  Public 家賃 As Integer

  Public Overrides Function GetDataClassType() As Type
    Return GetType(cデータ_NewType_登録_部屋情報)
  End Function

  Public Sub New()
    MyClass.New(Nothing, TBL_NAME)
  End Sub
  Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
    MyBase.New(itemList, tblName)
  End Sub

  ''' <summary>The floor as shown ("2階"): 階, or the second character of the コード when 階 is not set.</summary>
  Public ReadOnly Property フロア情報 As String
    Get
      If 0 < 階 Then Return CStr(階) & "階"
      If Len(コード) < 2 Then Return ""
      Return Mid(コード, 2, 1) & "階"
    End Get
  End Property

  ''' <summary>
  ''' The kind of bed of a slot: "1" to "4", or a whole FK_部屋コード ("X205.2"), whose part after the
  ''' last "." is the slot. "" when the slot has no bed.
  ''' </summary>
  Default Public ReadOnly Property Item(ByVal iベッド As String) As String
    Get
      Return Ex_ベッドコード(iベッド)
    End Get
  End Property

  ''' <summary>The kind of bed of slot 1 to 4 (a number, or a code ending in "." and the number); "" otherwise.</summary>
  Public Function Ex_ベッドコード(ByVal iベッド As Object) As String
    Dim s As String = If(iベッド Is Nothing, "", CStr(iベッド))
    If 0 < InStrRev(s, ".") Then s = Mid(s, InStrRev(s, ".") + 1)
    Select Case s
      Case "1" : Return If(ベッド区分1, "")
      Case "2" : Return If(ベッド区分2, "")
      Case "3" : Return If(ベッド区分3, "")
      Case "4" : Return If(ベッド区分4, "")
    End Select
    Return ""
  End Function

  ''' <summary>The same as Ex_ベッドコード (the name some callers use).</summary>
  Public Function aベッドコード(ByVal iベッド As Object) As String
    Return Ex_ベッドコード(iベッド)
  End Function

  ''' <summary>
  ''' Fills a building/floor combo from the rooms: first "(全て)" (key ""), then each building and floor
  ''' once, in the order of the rooms; the key is what the room's reservations show as フロア情報
  ''' (棟名, a space and the floor).
  ''' </summary>
  Public Shared Sub Make建物区分Combo(ByVal iRooms As IEnumerable(Of cデータ_NewType_登録_部屋情報), ByVal combo As ComboBox)
    combo.Items.Clear()
    combo.Items.Add(New cComboData("(全て)", ""))
    If iRooms Is Nothing Then Exit Sub
    Dim keys As New List(Of String)
    For Each r As cデータ_NewType_登録_部屋情報 In iRooms
      If r Is Nothing Then Continue For
      Dim key As String = Trim(r.棟名 & " " & r.フロア情報)
      If "" = key OrElse keys.Contains(key) Then Continue For
      keys.Add(key)
      combo.Items.Add(New cComboData(key, key))
    Next
  End Sub

End Class
