' Modal dialog that records or withdraws terminal-care billing for one month's claim data. Before
' showing it, the caller sets the month start, the monthly-info object and the service type. On
' load, the death date is filled from that object and the satellite list is rebuilt. OK checks
' that the death date falls in the target month, then writes the date and the chosen satellite
' back. The withdraw button also closes with OK, so the caller must read _Is取り消し to tell the two
' apart.
Option Strict On
Option Explicit On

Imports FCLib.fc
Imports FCLib.fc.d日付関係
Imports FCLib.mAdo

Public Class dlgターミナルケア算定
    Public _対象年月_月初 As DateTime
    Public _月単位情報 As c請求_月単位情報
    Public _Is取り消し As Boolean
    Public _サービス種類 As Integer

    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        If isNullDate(date死亡日._My日付) Then
            MsgBox("死亡日を入力してください。")
            date死亡日.Focus()
            Exit Sub
        ElseIf 西暦YM_Int(_対象年月_月初) <> 西暦YM_Int(date死亡日._My日付) Then
            MsgBox("死亡日が当月(" & 和暦YM(_対象年月_月初, False) & ")ではありません。")
            date死亡日.Focus()
            Exit Sub
        End If

        _月単位情報.ターミナルケア_摘要_死亡日 = date死亡日._My日付
        _月単位情報.ターミナルケア_FK_サテライト = selectedValueCmbサテライト情報(cmbサテライト情報)

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub 取り消し_Button_Click(sender As System.Object, e As System.EventArgs) Handles btn取り消し.Click
        If MsgBox("ターミナルケアの算定を取り消しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        Else
            _Is取り消し = True
            ' Returns OK rather than Cancel, so the caller must check _Is取り消し.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub dlgターミナルケア算定_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        AddHandler Me.chk訪問看護で算定.CheckedChanged, AddressOf chk訪問看護で算定_CheckedChanged

        date死亡日._My日付 = _月単位情報.ターミナルケア_摘要_死亡日
        chk訪問看護で算定_CheckedChanged(Nothing, Nothing)

        'サテライトの状態保持
        If cmbサテライト情報.Items.Count > 0 Then
            cmbサテライト情報.SelectedValue = _月単位情報.ターミナルケア_FK_サテライト
        End If
    End Sub


    Private Function selectedValueCmbサテライト情報(cmb As ComboBox) As Integer
        If TypeOf cmb.SelectedValue Is Integer Then
            Return CType(cmb.SelectedValue, Integer)
        Else
            ' Integer.MinValue is returned when nothing is selected or the value is not an
            ' Integer.
            Return Integer.MinValue
        End If
    End Function

    Private Sub chk訪問看護で算定_CheckedChanged(sender As Object, e As EventArgs)
        ' When checked, the list is built for service type 13; otherwise it uses the caller's
        ' _サービス種類.
        resetCmbサテライト情報State(If((chk訪問看護で算定.Checked), 13, _サービス種類))
    End Sub

    Private Sub resetCmbサテライト情報State(iサービス種類 As Integer)
        'キャッシュから一致するサービス種類の事業所を読み込み、一致するPKのサービス事業所を選択
        cデータ_サテライト情報.makeItemsサテライト情報(cmbサテライト情報,
                                               mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(iサービス種類)).PK_サービス事業者,
                                               CStr(iサービス種類)
                                               )

    End Sub

End Class
