Imports FCLib

''' <summary>
''' Prints the caution notes (注意事項, T_利用者情報_注意事項) from the client list screen: of the
''' selected client, or of every client (then, with a category chosen, as one list of that category
''' by client). The dialog narrows them by category, registration date and the client's care
''' manager (担当者) and gives the print date and the office name printed.
''' </summary>
Public Class c印刷_利用者情報_注意事項_一覧
    Inherits Abstract印刷_ダイアログ

    Private Const TBL_NAME As String = "T_利用者情報_注意事項"

    Private mFK_利用者 As String
    Private m印刷ダイアログ As Dlg印刷_利用者情報_注意事項

    Private mIs全利用者 As Boolean
    Private m分類 As String = ""
    Private m登録日_開始 As Date
    Private m登録日_終了 As Date
    Private m担当者ID As String = ""
    Private m印刷日 As Date
    Private m事業所名 As String = ""

    Public Sub New(ByVal ParentFom As Form, ByVal argFK_利用者 As String)
        MyBase.New(ParentFom)
        mFK_利用者 = argFK_利用者
    End Sub

    ''' <summary>The client printed when 利用者指定印刷 is chosen (the one clicked in the list).</summary>
    Public Sub Set利用者(ByVal argFK_利用者 As String)
        mFK_利用者 = argFK_利用者
    End Sub

    Protected Overrides Sub Create印刷Dialog()
        m印刷ダイアログ = New Dlg印刷_利用者情報_注意事項
    End Sub

    Protected Overrides ReadOnly Property Dlg印刷 As AbstractDlg印刷_ダイアログ
        Get
            Return m印刷ダイアログ
        End Get
    End Property

    Protected Overrides Sub InvokeLoad時Controlセット()
        MyBase.InvokeLoad時Controlセット()
        With m印刷ダイアログ
            Dim is利用者あり As Boolean = "" <> mFK_利用者
            If is利用者あり Then .lbl利用者.Text = Ger表示利用者氏名(mFK_利用者)
            .rdoUserSel.Enabled = is利用者あり
            .rdoUserSel.Checked = is利用者あり
            .rdoUserAll.Checked = Not is利用者あり

            ' The categories in use; the first, empty item means every category.
            .cmb分類.Items.Clear()
            .cmb分類.Items.Add("")
            For Each row In New SelectAll(TBL_NAME, "", "[分類]", Nothing)
                Dim s As String = row.GetString("分類")
                If "" <> s AndAlso Not .cmb分類.Items.Contains(s) Then .cmb分類.Items.Add(s)
            Next
            .cmb分類.SelectedIndex = 0

            .combo作成者._Isリスト先頭に空行あり = True
            .combo作成者._InitCombo検索(Nothing)
            .date枠外作成年月日._My日付 = fc.d日付関係.当日(False)
            .MyComboBox自社事業所名称リスト1._InitCombo()
        End With
    End Sub

    Protected Overrides Sub InvokeDlg印刷Screen2Field()
        MyBase.InvokeDlg印刷Screen2Field()
        With m印刷ダイアログ
            mIs全利用者 = .rdoUserAll.Checked
            m分類 = .cmb分類.Text
            m登録日_開始 = .dateRegFrom._My日付
            m登録日_終了 = .dateRegTo._My日付
            m担当者ID = .combo作成者._Selected職員Key
            m印刷日 = .date枠外作成年月日._My日付
            m事業所名 = .MyComboBox自社事業所名称リスト1._GetSelected事業所名称
        End With
    End Sub

    ''' <summary>The notes chosen in the dialog, by client and then newest first.</summary>
    Private Function Get対象データ(ByVal data As cデータ_利用者_注意事項) As List(Of c記録系_基本)
        Dim ret As New List(Of c記録系_基本)
        Dim n As Integer = 0
        For Each row In New SelectAll(TBL_NAME, "", "[FK_利用者], [年月日] desc, [Seq番号] desc", Nothing)
            If Not mIs全利用者 AndAlso row.GetString("FK_利用者") <> mFK_利用者 Then Continue For
            If "" <> m分類 AndAlso row.GetString("分類") <> m分類 Then Continue For
            Dim d As Date = row.GetDate("年月日")
            If Not mAdo.isNullDate(m登録日_開始) AndAlso d.Date < m登録日_開始.Date Then Continue For
            If Not mAdo.isNullDate(m登録日_終了) AndAlso d.Date > m登録日_終了.Date Then Continue For
            n += 1
            ret.Add(data.InvokeLoadInf(row, n))
        Next
        Return ret
    End Function

    Protected Overrides Sub doPrint各計画書毎の印刷(ByVal arg印刷データ As List(Of List(Of c印刷_Cell)))
        Dim data As New cデータ_利用者_注意事項
        data.詳細行リスト = Get対象データ(data)
        data.作成年月日 = m印刷日
        data.利用者氏名 = If(mIs全利用者, "", Ger表示利用者氏名(mFK_利用者))
        data.指定_担当者ID = m担当者ID
        data.分類名 = m分類
        data.印刷用事業所名 = m事業所名
        If mIs全利用者 AndAlso "" <> m分類 Then
            data.Print注意事項_すべてかつ分類指定(0, arg印刷データ, True, True)
        Else
            data.Print注意事項(0, arg印刷データ, mIs全利用者, "" <> m分類)
        End If
    End Sub

    Protected Overrides ReadOnly Property Its印刷方向 As en.印刷_方向
        Get
            Return en.印刷_方向.縦
        End Get
    End Property

    Protected Overrides ReadOnly Property 印刷ドキュメント名 As String
        Get
            Return "利用者注意事項一覧"
        End Get
    End Property
End Class
