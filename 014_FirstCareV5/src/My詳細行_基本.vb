Imports FCLib

''' <summary>
''' Base of the detail-row user controls: one row control shows one detail record. A subclass
''' registers its tagged controls with AddControl_List and binds them to mData, made on that item
''' list. The row knows whether it is selected (wColor is the back color that follows from it) and
''' whether it was edited since its data was shown.
''' </summary>
Public Class My詳細行_基本
    Inherits UserControl

    ''' <summary>The row's record, bound to the row's controls through its item list.</summary>
    Public mData As cデータ_基本

    ''' <summary>Set by an edit in the row; cleared when the data is shown again.</summary>
    Public IsUpdate As Boolean

    ''' <summary>Back color for the row's boxes: the selection color, or white when not selected.</summary>
    Protected wColor As Color = Color.White

    ''' <summary>Raised on every edit of a registered control of the row.</summary>
    Public Event 値変更(ByVal sender As Object, ByVal e As EventArgs)

    Private mSelected As Boolean
    Public Property _Selected() As Boolean
        Get
            Return mSelected
        End Get
        Set(ByVal value As Boolean)
            mSelected = value
            Call SelectedChanged()
        End Set
    End Property

    ''' <summary>
    ''' Sets wColor from the selection and repaints. Subclasses color their own boxes after this.
    ''' </summary>
    Public Overridable Sub SelectedChanged()
        If mSelected Then
            wColor = Color.FromArgb(255, 255, 192)
        Else
            wColor = Color.White
        End If
        Me.Invalidate()
    End Sub

    Public Overridable Sub Data2Screen()
        mData.Data2Screen()
        IsUpdate = False
    End Sub

    Public Overridable Sub Screen2Data()
        mData.Screen2Data()
    End Sub

    ''' <summary>
    ''' Registers one tagged control as a data item of the row; its edits go to Event_値変更. The
    ''' item type is the control's class name (TransTextbox registers as TransTextBox).
    ''' </summary>
    Protected Sub AddControl_List(ByVal ctl As Control, ByVal ctlTag As String, ByRef itemList As List(Of cItemData))
        If ctlTag = "" Then Exit Sub

        Dim ctrlType As String = ctl.GetType.Name
        If ctrlType = "TransTextbox" Then ctrlType = "TransTextBox"
        addChangeHandler(ctl)
        cItemData.Add(itemList, ctl, ctrlType, ctlTag, Nothing)
    End Sub

    Private Sub addChangeHandler(ByVal ctl As Control)
        If TypeOf ctl Is CheckBox Then
            AddHandler DirectCast(ctl, CheckBox).CheckedChanged, AddressOf Event_値変更
        ElseIf TypeOf ctl Is RadioButton Then
            AddHandler DirectCast(ctl, RadioButton).CheckedChanged, AddressOf Event_値変更
        ElseIf TypeOf ctl Is UserControl Then
            For Each child As Control In ctl.Controls
                addChangeHandler(child)
            Next
        ElseIf Not TypeOf ctl Is Label Then
            AddHandler ctl.TextChanged, AddressOf Event_値変更
        End If
    End Sub

    Protected Sub Event_値変更(ByVal sender As Object, ByVal e As EventArgs)
        IsUpdate = True
        RaiseEvent 値変更(Me, e)
    End Sub

End Class
