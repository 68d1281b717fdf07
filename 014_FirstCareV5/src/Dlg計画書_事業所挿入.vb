''' <summary>
''' Lets the user choose a service type and then a provider that handles it, and passes the chosen
''' provider's displayed name back through 値 when the dialog closes. The constructor builds the
''' service list, whose entries depend on Run.MinorNo and on two licence flags, then selects the
''' first entry. That selection runs the change handler, which refills the provider list from
''' mCashManager.mJigyosyoJoho_V2 for the chosen code. The insert and cancel buttons each set 値 and
''' then close the form, so the caller reads 値 only after the dialog has closed.
''' </summary>
Public Class Dlg計画書_事業所挿入
    ''' <summary>
    ''' The caller reads this after the dialog closes: the provider's shown text on insert, or "" on
    ''' cancel. If the form is closed any other way, it keeps its default of Nothing.
    ''' </summary>
    Public 値 As String
    Private KoumokuMei As String = ""

    Public Sub New(ByVal MyObjectName As String)
        InitializeComponent()

        With Me.cmbService
            .Text = ""
            .Items.Clear()
            ' DropDownList stops free typing, so Text is always either a listed label or empty.
            .DropDownStyle = ComboBoxStyle.DropDownList
            ' BeginUpdate and EndUpdate wrap the additions so the list is not redrawn for each
            ' item.
            .BeginUpdate()
            .Items.Add(New FCLib.cComboData("11.訪問介護", "11"))
            .Items.Add(New FCLib.cComboData("12.訪問入浴介護", "12"))
            .Items.Add(New FCLib.cComboData("13.訪問看護", "13"))
            .Items.Add(New FCLib.cComboData("14.訪問リハビリ", "14"))
            .Items.Add(New FCLib.cComboData("15.通所介護", "15"))
            .Items.Add(New FCLib.cComboData("16.通所リハビリ", "16"))
            .Items.Add(New FCLib.cComboData("17.福祉用具貸与", "17"))
            .Items.Add(New FCLib.cComboData("21.短期入所生活", "21"))
            .Items.Add(New FCLib.cComboData("22.短期入所(老健)", "22"))
            .Items.Add(New FCLib.cComboData("23.短期入所(医療)", "23"))
            ' On the 予防計画書 tab, codes 27, 28, 71 and 76 to 79 are left out.
            If Run.MinorNo = en.タブシート_番号.居宅サービス計画書_予防計画書 Then
            Else
                .Items.Add(New FCLib.cComboData("27.特定施設（短期利用）", "27"))           '2018/02/13
                .Items.Add(New FCLib.cComboData("28.地域密着型特定施設（短期利用）", "28")) '2019/07/18 地域密着型で短期入所可
            End If
            .Items.Add(New FCLib.cComboData("31.居宅療養管理指導", "31"))
            .Items.Add(New FCLib.cComboData("38.認知症共同生活（短期利用）", "38"))
            .Items.Add(New FCLib.cComboData("68.小規模多機能（短期利用）", "68"))
            If Run.MinorNo = en.タブシート_番号.居宅サービス計画書_予防計画書 Then
            Else
                .Items.Add(New FCLib.cComboData("71.夜間対応型訪問介護", "71"))     '2019-08-07
            End If
            .Items.Add(New FCLib.cComboData("72.認知症対応型通所介護", "72"))
            ' 73 needs the small-scale version and no composite version, while 77 needs the
            ' composite version, so 73 and 77 are never both listed.
            If FCLib.fc.Is小規模多機能版_認証済み Then
                If Is複合型サービス版_認証済み = False Then             '2016/03/28
                    .Items.Add(New FCLib.cComboData("73.小規模多機能", "73"))
                End If
            End If
            If Run.MinorNo = en.タブシート_番号.居宅サービス計画書_予防計画書 Then
            Else
                .Items.Add(New FCLib.cComboData("76.定期巡回・随時対応型訪問介護看護", "76"))
                ' Widened by 40 to fit the longer labels added here.
                .Width += 40
                '複合型サービス(0)の追加（複合型サービスバージョンのみ）2016/03/28
                If Is複合型サービス版_認証済み Then
                    .Items.Add(New FCLib.cComboData("77.複合型サービス", "77"))
                End If
                .Items.Add(New FCLib.cComboData("78.地域密着型通所介護", "78")) '2019/08/07
                .Items.Add(New FCLib.cComboData("79.看護小規模多機能（短期利用）", "79"))
            End If
            .EndUpdate()
            ' Selecting index 0 raises SelectedValueChanged, so the provider list is filled for
            ' code 11 when the dialog opens.
            .SelectedIndex = 0
        End With
    End Sub

    'サービス種類をもとにした事業所選択
    Private Sub cmbService_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbService.SelectedValueChanged
        Dim wkData As FCLib.cComboData
        ' The selected item's internal key holds the two-digit service code used below.
        wkData = CType(cmbService.SelectedItem, FCLib.cComboData)

        Dim wkJigyosyo As cCashJigyosyo
        With Me.cmbJigyosyo
            .Text = ""
            ' Clearing the list here drops any earlier provider choice, so changing the service
            ' always resets the provider.
            .Items.Clear()
            .DropDownStyle = ComboBoxStyle.DropDownList
            .BeginUpdate()

            For Each wkJigyosyo In mCashManager.mJigyosyoJoho_V2
                ' Empty entries in the cache are skipped rather than queried.
                If wkJigyosyo IsNot Nothing Then
                    ' The internal key is the two-digit code, so "11" becomes 11.
                    If wkJigyosyo.GetTantoService(CInt(wkData.内部キー)) = True Then      '担当しているサービスならば
                        ' Shows the provider's name for this service and keys the item by 事業所番号.
                        .Items.Add(New FCLib.cComboData(wkJigyosyo.GetKobetuMeisyo(CInt(wkData.内部キー)), wkJigyosyo.事業所番号))
                    End If
                End If
            Next

            .EndUpdate()
        End With
        '事業所選択可
        Me.cmbJigyosyo.Enabled = True
    End Sub

    ''' <summary>
    ''' 値 takes the combo's displayed name, not the 事業所番号 stored as its key. If no provider was
    ''' picked, the value is "".
    ''' </summary>
    Private Sub btn挿入_Click(sender As System.Object, e As System.EventArgs) Handles btn挿入.Click
        Dim TempValue As Boolean = True
        値 = Me.cmbJigyosyo.Text
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel sets 値 to "", which the caller cannot tell apart from an insert made with no provider
    ''' selected.
    ''' </summary>
    Private Sub btnキャンセル_Click(sender As System.Object, e As System.EventArgs) Handles btnキャンセル.Click
        値 = ""
        Me.Close()
    End Sub

End Class
