Imports FCLib

''' <summary>
''' One member row of a 連絡メール (staff mail) group, T_日常業務_簡易メールグループ: a group is the
''' rows sharing グループ名, one per staff member. The Shared members give the groups as
''' cリスト_連絡メール_グループ, fill a group combo, and send a notice to every member of a group as rows
''' of T_日常業務_簡易メール情報.
''' </summary>
Public Class cデータ_連絡メール_グループ
    Inherits cデータ_基本

    Public Const TBL_NAME As String = "T_日常業務_簡易メールグループ"
    Public Const TBL_NAME_メール情報 As String = "T_日常業務_簡易メール情報"

    Public グループ名 As String
    Public グループ名_カナ As String
    Public 職員コード As String
    Public 職員名 As String
    Public コメント As String
    Public 有効フラグ As String

    ''' <summary>A group: its name and the staff codes of its members, in the rows' order.</summary>
    Public Class cリスト_連絡メール_グループ
        Public グループ名 As String = ""
        Public 職員コード_リスト As New List(Of String)

        Public Overrides Function ToString() As String
            Return グループ名
        End Function
    End Class

    Public Sub New()
        Me.New(Nothing, TBL_NAME)
    End Sub
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
    End Sub

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    ''' <summary>Takes the group fields and the update key of iOrgデータ.</summary>
    Public Overridable Sub Clone(ByVal iOrgデータ As cデータ_連絡メール_グループ)
        With iOrgデータ
            Me.更新キー = .更新キー
            Me.グループ名 = .グループ名
            Me.グループ名_カナ = .グループ名_カナ
            Me.職員コード = .職員コード
            Me.職員名 = .職員名
            Me.コメント = .コメント
            Me.有効フラグ = .有効フラグ
        End With
    End Sub

    ''' <summary>
    ''' The groups in name order with their members. With a user code only the groups that user
    ''' belongs to are given; with "" every group. adoObj Nothing reads on a connection of its own.
    ''' </summary>
    Public Shared Function Get連絡メール_グループ_リスト(ByVal adoObj As cAdo, ByVal iユーザーID As String) As List(Of cリスト_連絡メール_グループ)
        Dim ret As New List(Of cリスト_連絡メール_グループ)
        For Each row As cAdo In New SelectAll(TBL_NAME, "", "[グループ名_カナ], [グループ名]", adoObj)
            Dim name As String = row.GetString("グループ名")
            Dim code As String = row.GetString("職員コード")
            If "" = name Then Continue For
            Dim group = ret.Find(Function(g) g.グループ名 = name)
            If group Is Nothing Then
                group = New cリスト_連絡メール_グループ With {.グループ名 = name}
                ret.Add(group)
            End If
            If "" <> code AndAlso Not group.職員コード_リスト.Contains(code) Then group.職員コード_リスト.Add(code)
        Next
        If "" <> iユーザーID Then
            ret = ret.FindAll(Function(g) g.職員コード_リスト.Contains(iユーザーID))
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Fills the combo with one item per group (text and key the group name) and selects
    ''' i選択グループ名 when it is there. is空白行 puts an empty item (meaning no group) first.
    ''' </summary>
    Public Shared Sub MakeメールグループCombo(ByVal combo As ComboBox, ByVal iリスト As List(Of cリスト_連絡メール_グループ), ByVal i選択グループ名 As String, ByVal is空白行 As Boolean)
        combo.Items.Clear()
        If is空白行 Then combo.Items.Add(New cComboData("", ""))
        For Each group In iリスト
            Dim item As New cComboData(group.グループ名, group.グループ名)
            combo.Items.Add(item)
            If "" <> i選択グループ名 AndAlso group.グループ名 = i選択グループ名 Then combo.SelectedItem = item
        Next
        If combo.SelectedItem Is Nothing AndAlso is空白行 Then combo.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Sends the notice to every member of the group: one row of T_日常業務_簡易メール情報 per member,
    ''' written on adoObj (inside the caller's transaction). The title is the record's category.
    ''' </summary>
    Public Shared Sub メール_グループ送信(ByVal adoObj As cAdo, ByVal iグループ As cリスト_連絡メール_グループ, ByVal i送信者ID As String,
                                    ByVal i送信日時 As Date, ByVal iタイトル As String, ByVal i内容 As String)
        Dim 送信者名 As String = mCashManager.Get職員情報(i送信者ID).氏名
        For Each code In iグループ.職員コード_リスト
            For Each row As cAdo In New SelectAppend(TBL_NAME_メール情報, adoObj)
                row.Append()
                row.SetString("グループ名", iグループ.グループ名)
                row.SetString("受信者ID", code)
                row.SetString("送信者ID", i送信者ID)
                row.SetString("送信者名", 送信者名)
                row.SetString("タイトル", iタイトル)
                row.SetString("内容", i内容)
                row.SetDate("送信日時", i送信日時)
            Next
        Next
    End Sub
End Class
