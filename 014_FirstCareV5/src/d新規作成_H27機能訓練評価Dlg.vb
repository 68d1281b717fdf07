''' <summary>
''' Dialog that collects options for creating a new evaluation: an evaluation date and a plan chosen
''' from a copy of the caller's combo box items. The constructor copies the items and preselects an
''' index, or disables the choice when there are none. OK writes the date, the plan key and the
''' index to public fields, which the caller reads after the dialog closes.
''' </summary>
Public Class d新規作成_H27機能訓練評価Dlg
    Public 評価日 As Date
    Public PK機能訓練計画書 As String
    Public 機能訓練計画書selectedIndex As Integer
    Private mDataCount As Integer = 0

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        DialogResult = Windows.Forms.DialogResult.OK
        評価日 = Date作成日._My日付
        ' Items must be FCLib.cComboData; when one is selected, the stored key is its 内部キー.
        If cmb機能訓練計画書.SelectedItem IsNot Nothing Then
            PK機能訓練計画書 = CType(cmb機能訓練計画書.SelectedItem, FCLib.cComboData).内部キー
        End If
        機能訓練計画書selectedIndex = cmb機能訓練計画書.SelectedIndex

        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Public Sub New(ByVal cmbData As ComboBox, ByVal index As Integer, ByVal DataCount As Integer, Optional ByVal defalutCreateDate As Date = Nothing)

        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        mDataCount = DataCount
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.grp計画書.Visible = True
        Me.cmb機能訓練計画書.Visible = True

        Dim isデータ取り込み可 As Boolean

        Select Case PropIni_.Is通所介護_データ取り込み
            Case ""
                isデータ取り込み可 = True
            Case "1"
                isデータ取り込み可 = True
        End Select

        If cmbData.Items.Count > 0 Then
            'データ取り込み可能事業所の場合
            For ii As Integer = 0 To cmbData.Items.Count - 1
                cmb機能訓練計画書.Items.Add(cmbData.Items(ii))
            Next
            ' index must be -1 or a valid position, otherwise setting SelectedIndex throws
            ' ArgumentOutOfRangeException.
            cmb機能訓練計画書.SelectedIndex = index

        Else
            grp計画書.Enabled = False
            cmb機能訓練計画書.Enabled = False
        End If

        '評価日
        Date作成日._My日付 = If(FCLib.mAdo.isNullDate(defalutCreateDate), Now, defalutCreateDate)

        Dim HyoukaType As String = ""
        gbタイトル.Text = HyoukaType & "  新規作成時のオプション"
    End Sub
End Class
