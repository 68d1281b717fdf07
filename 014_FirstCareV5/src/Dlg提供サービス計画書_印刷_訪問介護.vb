''' <summary>
''' 訪問介護計画書用の印刷ダイアログ
''' </summary>
''' <remarks>3086：指摘事項11対応（注意を促す新に記載）</remarks>
Public Class Dlg提供サービス計画書_印刷_訪問介護

    ''' <summary>旧新の帳票形式が有効か</summary>
    ''' <remarks>true:新形式有効にする</remarks>
    Dim mIs新形式 As Boolean

    ''' <summary>
    ''' Enables or disables the option groups when the plan checkbox changes, branching on mIs新形式;
    ''' until Set新旧有効オプション is called, that field is False and the old-format branch runs.
    ''' </summary>
    Private Sub chk訪問介護計画書_CheckedChanged(sender As Object, e As EventArgs) Handles chk訪問介護計画書.CheckedChanged
        If chk訪問介護計画書.Checked Then
            gb介護予防.Enabled = True
            '新旧の帳票が有効な場合
            If mIs新形式 Then
                grp出力設定.Enabled = True
                grp交付欄項目.Enabled = True
                grpサービス提供案内項目.Enabled = True
                grp印刷時の事業所名称.Enabled = True
                '利用者同意欄チェックボックスにて制御する
                chk利用者同意欄_CheckedChanged(Nothing, Nothing)

                chk交付欄_CheckedChanged(Nothing, Nothing)

            Else
                ' The old format enables both groups whatever their checkboxes say, and turns off
                ' the groups it does not use.
                gb利用者同意欄文章.Enabled = True
                grp交付欄項目.Enabled = True

                '旧帳票では使用しない場合（わかっている範囲で記述していく）
                grp出力設定.Enabled = False
                grp交付日.Enabled = False
                grp交付者.Enabled = False
                grpサービス提供案内項目.Enabled = False
                grp印刷時の事業所名称.Enabled = False
            End If


        Else
            gb介護予防.Enabled = False
            grp出力設定.Enabled = False
            gb利用者同意欄文章.Enabled = False
            grp交付欄項目.Enabled = False
            grpサービス提供案内項目.Enabled = False
            grp印刷時の事業所名称.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The sender and e arguments are never read, so other methods call this with Nothing to
    ''' re-sync the group.
    ''' </summary>
    Private Sub chk利用者同意欄_CheckedChanged(sender As Object, e As EventArgs) Handles chk利用者同意欄.CheckedChanged


        If chk利用者同意欄.Checked Then
            gb利用者同意欄文章.Enabled = True
        Else
            gb利用者同意欄文章.Enabled = False
        End If

    End Sub

    Private Sub chk交付欄_CheckedChanged(sender As Object, e As EventArgs) Handles chk交付欄.CheckedChanged


        If chk交付欄.Checked Then
            grp交付欄項目.Enabled = True
        Else
            grp交付欄項目.Enabled = False

        End If


    End Sub

    ''' <summary>
    ''' Stores the format choice for later checkbox changes and applies it now; the 印出力 checkboxes
    ''' are enabled only in the new format.
    ''' </summary>
    Public Sub Set新旧有効オプション(ByVal iIs新形式 As Boolean)
        mIs新形式 = iIs新形式
        If mIs新形式 Then
            grp出力設定.Enabled = True
            grp交付日.Enabled = True
            grp交付者.Enabled = True
            grpサービス提供案内項目.Enabled = True
            grp印刷時の事業所名称.Enabled = True
            chk同意欄_印出力.Enabled = True
            chk交付欄_印出力.Enabled = True
            ' These run last so the groups follow their checkboxes rather than the fixed values
            ' set here.
            chk利用者同意欄_CheckedChanged(Nothing, Nothing)
            chk交付欄_CheckedChanged(Nothing, Nothing)
        Else
            gb利用者同意欄文章.Enabled = True
            chk同意欄_印出力.Enabled = False
            grp交付欄項目.Enabled = True
            chk交付欄_印出力.Enabled = False
            grp出力設定.Enabled = False
            grp交付日.Enabled = False
            grp交付者.Enabled = False

            grpサービス提供案内項目.Enabled = False
            grp印刷時の事業所名称.Enabled = False
        End If
    End Sub


End Class
