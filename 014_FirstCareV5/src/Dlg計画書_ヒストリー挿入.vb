''' <summary>
''' Dialog for picking or typing a history entry for a plan-sheet field and returning it to the
''' caller through 値. The constructor maps the field name to a history category and loads that
''' category into cmbHist. Insert and delete both act on that same mapped category.
''' </summary>
Public Class Dlg計画書_ヒストリー挿入
    ''' <summary>
    ''' Read by the caller after closing: the combo text on insert, empty on cancel, and still
    ''' Nothing if the dialog is closed any other way.
    ''' </summary>
    Public 値 As String
    Private mField_NAME As String = ""
    Private SelectedList As FCLib.cComboData

    Public Sub New(ByVal Field_NAME As String)
        InitializeComponent()
        Me.GroupBox1.Text = Field_NAME
        ' Numbered fields share one list, so 病名_1 through 病名_4 all use 病名; any other name is its
        ' own category.
        Select Case Field_NAME
            Case "サービス種別"
                mField_NAME = "サービス計画書（サービス種別）"
            Case "頻度"
                mField_NAME = "サービス計画書（頻度）"
            Case "照会先"
                mField_NAME = "サービス計画書（場所）"
            Case "回答者氏名"
                mField_NAME = "サービス計画書（氏名）"
            Case "病名_1", "病名_2", "病名_3", "病名_4"
                mField_NAME = "病名"
            Case "医療機関_1", "医療機関_2", "医療機関_3", "医療機関_4"
                mField_NAME = "主治医施設"
            Case Else
                mField_NAME = Field_NAME
        End Select
        Me.cmbHist._Myデータ読込み(mField_NAME)
        Me.cmbHist.ComboBox1.Sorted = True
    End Sub

    Private Sub btn挿入_Click(sender As System.Object, e As System.EventArgs) Handles btn挿入.Click
        値 = Me.cmbHist.ComboBox1.Text
        Me.cmbHist._Myデータ保存(Me.cmbHist.ComboBox1.Text)
        Me.Close()
    End Sub

    Private Sub btn削除_Click(sender As Object, e As EventArgs) Handles btn削除.Click
        Dim [Select] As FCLib.cComboData
        [Select] = CType(Me.cmbHist.ComboBox1.SelectedItem, FCLib.cComboData)
        ' Text typed without choosing a list item leaves SelectedItem Nothing, so only listed
        ' entries can be deleted.
        If [Select] IsNot Nothing Then
            If MessageBox.Show("この項目を履歴から削除しますか？" & vbCrLf & [Select].表示テキスト情報(0).表示テキスト, "履歴の削除", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Passes the mapped category, not the raw field name, so it matches the list
                ' loaded in New.
                DeleteHistory([Select].内部キー, Me.mField_NAME, Me.cmbHist.ComboBox1)
            Else
                Exit Sub
            End If
        Else
            MsgBox("履歴に登録されていません")
            Exit Sub
        End If
    End Sub

    Private Sub btnキャンセル_Click(sender As System.Object, e As System.EventArgs) Handles btnキャンセル.Click
        値 = ""
        Me.Close()
    End Sub

End Class
