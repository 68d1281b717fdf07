''' <summary>
''' Lets the user pick disease codes from one list box per 別表区分 value and writes them into 疾病コード内容
''' as a comma-separated string. Load fills each list, found by the name "lst" plus the enum name,
''' and the radio buttons show one list at a time. Both OK buttons go through OK_Button_Click, which
''' confirms with the user and then calls create心身の状態_該当する疾病等コード to either append to the current
''' content or replace it. The caller sets 疾病コード内容 before showing the dialog and reads it and the
''' Is別表 flags afterwards.
''' </summary>
Public Class dlg療養費明細書_疾病コード選択
    Public 疾病コード内容 As String = ""
    Public Is別表7 As Boolean = False
    Public Is別表8 As Boolean = False

    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        AddHandler Me.Cancel_Button.Click, AddressOf Cancel_Button_Click
        ' Both OK buttons share one handler, which tells them apart by sender.
        AddHandler Me.OK_Add_Button.Click, AddressOf OK_Button_Click
        AddHandler Me.OK_Update_Button.Click, AddressOf OK_Button_Click
        AddHandler rdo別表7.CheckedChanged, AddressOf rdo別表_CheckedChanged
        AddHandler rdo別表8.CheckedChanged, AddressOf rdo別表_CheckedChanged
        AddHandler rdo他.CheckedChanged, AddressOf rdo別表_CheckedChanged
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs)
        Dim add As Boolean
        Dim MStr As String = ""

        add = False
        ' The flag is passed as isUpdate, so OK_Add_Button (False) keeps the current codes and
        ' appends, while OK_Update_Button (True) starts from an empty string.
        If sender.Equals(OK_Add_Button) Then
            MStr = "現在の内容の末尾に選択されたコードを追加します。"
        Else
            MStr = "現在の内容をすべて置き換えます。"
            add = True
        End If

        ' The confirmation is only asked when there is existing content to append to or overwrite.
        If Not String.IsNullOrEmpty(疾病コード内容) Then
            If MsgBox(String.Format("{0}{1}{2}", MStr, vbCrLf, "よろしいですか？"), MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Exit Sub
            End If
        End If

        ' With nothing selected the content is still reassigned, so in replace mode it becomes
        ' empty and in append mode it is unchanged.
        If Not create心身の状態_該当する疾病等コード(add) Then
            MStr = "疾病等コードが選択されていません。"
            If MsgBox(String.Format("{0}{1}{2}", MStr, vbCrLf, "よろしいですか？"), MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Exit Sub
            End If
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub dlg療養費明細書_心身の状態_該当する疾病等_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SuspendLayout()
        Dim lst As ListBox
        For Each 区分 In [Enum].GetValues(GetType(Lib医療訪問看護.別表区分))
            ' The Controls string key must match a list box named "lst" plus the enum name, for
            ' each enum value.
            lst = Me.Controls($"lst{[Enum].GetName(GetType(Lib医療訪問看護.別表区分), 区分)}")
            With lst
                .BeginUpdate()
                .Items.Clear()
                For Each ListStr As String In Lib医療訪問看護.create療養費疾病CodeList(CInt(区分))

                    Dim cd, name As String
                    Dim ss() As String
                    ' Each source line is read as "code,name": the code becomes the item's key,
                    ' and both are shown as the display text.
                    ss = Split(ListStr, ",")
                    cd = ss(0)
                    name = ss(1)
                    .Items.Add(New FCLib.cComboData($"　{cd}　{name}", cd))
                Next
                .EndUpdate()
            End With
        Next
        ' Checking this radio raises rdo別表_CheckedChanged, so the 別表7 list starts as the only
        ' visible list.
        Me.rdo別表7.Checked = True
        Me.ResumeLayout()
    End Sub
    Private Function create心身の状態_該当する疾病等コード(isUpdate As Boolean) As Boolean
        Dim str As String = ""

        create心身の状態_該当する疾病等コード = False
        If Not isUpdate Then str = 疾病コード内容

        ' Codes already in the starting content are skipped; in replace mode that content is empty, because
        ' ss is built from str.
        Dim ss() As String = Split(str, ",")
        Dim lst As ListBox
        Dim Added As Boolean
        Dim v As Object

        For Each 区分 In [Enum].GetValues(GetType(Lib医療訪問看護.別表区分))
            lst = Me.Controls($"lst{[Enum].GetName(GetType(Lib医療訪問看護.別表区分), 区分)}")
            ' Selections in every list count, including the lists that are hidden.
            For Each v In lst.SelectedItems
                create心身の状態_該当する疾病等コード = True
                Added = False
                If ss Is Nothing Then
                    Added = False
                Else
                    For Each sub_code As String In ss
                        If sub_code = DirectCast(v, FCLib.cComboData).内部キー Then
                            Added = True
                        End If
                    Next
                End If
                If Added Then
                    '存在する
                Else
                    ' ss is rebuilt after each append, so a code selected twice is written only
                    ' once; for example, starting from "X" with X and Y selected in append mode
                    ' gives "X,Y".
                    If Not String.IsNullOrEmpty(str) Then str &= ","
                    str &= DirectCast(v, FCLib.cComboData).内部キー
                    ss = Split(str, ",")
                    ' These flags only turn True, and only for categories that contributed a newly
                    ' added code.
                    Select Case CType(区分, Lib医療訪問看護.別表区分)
                        Case Lib医療訪問看護.別表区分.別表7
                            Is別表7 = True
                        Case Lib医療訪問看護.別表区分.別表8
                            Is別表8 = True
                    End Select
                End If
            Next
        Next
        疾病コード内容 = str
    End Function

    Private Sub rdo別表_CheckedChanged(sender As Object, e As EventArgs)
        Dim rdo As RadioButton = CType(sender, RadioButton)
        Dim lst As ListBox

        ' Unchecking the previous radio also raises this event, so only the newly checked radio
        ' updates visibility.
        If Not rdo.Checked Then Exit Sub

        For Each 区分 In [Enum].GetValues(GetType(Lib医療訪問看護.別表区分))
            lst = Me.Controls($"lst{[Enum].GetName(GetType(Lib医療訪問看護.別表区分), 区分)}")
            ' A list is shown when its enum name appears inside the radio button's name.
            If InStr(rdo.Name, [Enum].GetName(GetType(Lib医療訪問看護.別表区分), 区分)) > 0 Then
                lst.Visible = True
            Else
                lst.Visible = False
            End If
        Next

    End Sub

End Class
