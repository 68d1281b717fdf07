' Shows a modal dialog for entering the amount, count and comment of one paid-service charge,
' using Shared fields as both input and output. The caller sets the heading, charge name, flags
' and starting values, then shows the dialog. Load copies these into the controls and picks a
' layout: a single amount when Is旧保険外 is set, or otherwise a base amount with a tax-included
' amount worked out beside it. OK checks the input, writes the results back to the same Shared
' fields and stores entries in the history combos. Delete sets Is削除 and goes through OK without
' any checks.
Imports FCLib

Public Class dlg利用管理詳細設定

    ''' <summary>
    ''' Shared values outlive each dialog instance, so every one of them must be set again before
    ''' each showing.
    ''' </summary>
    Public Shared 見出し As String
    Public Shared 見出し内容 As String
    Public Shared 見出し表示色 As Color

    Public Shared 課金名称 As String
    Public Shared Is金額_入力不可 As Boolean
    Public Shared Is個数_入力不可 As Boolean
    Public Shared Is削除ボタン_無効 As Boolean

    Public Shared Is旧保険外 As Boolean = False
    Public Shared Is削除 As Boolean
    Public Shared 個数 As Integer
    Public Shared 金額 As Integer
    Public Shared コメント As String
    Public Shared 制限個数 As Integer = 10
    Public Shared 税区分 As String
    Public Shared 金額_本体 As Integer

    ''' <summary>
    ''' Pixel offset for the count block when the base-amount block is hidden.
    ''' </summary>
    Private Const 金額からの個数の上位置 As Integer = 23


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        '削除を選択した→エラーチェック無し
        If Not Is削除 Then
            Dim wNum As String = ""

            If Is旧保険外 Then
                wNum = Me.hist金額._Myデータ取得または設定
            Else
                wNum = Me.hist本体金額._Myデータ取得または設定
            End If

            ' Strips one leading minus only for the digit check, so "-500" passes as "500", while
            ' fc.ToInt below still reads the original signed text.
            If "-" = Mid(wNum, 1, 1) Then
                wNum = Mid(wNum, 2)
            End If
            If "" = wNum Then
                MsgBox("金額を入力してください")
                Exit Sub
            End If
            If Not fc.s文字関係.Is全部数字(wNum) Then
                MsgBox("金額に数字以外の文字が含まれています")
                Exit Sub
            End If

            If "" = Me.num個数.Text Then
                MsgBox("個数／回数を入力してください")
                Exit Sub
            End If

            ' In base-amount mode, 金額 comes from the tax-included field that Fill税込金額 keeps
            ' filled.
            If Is旧保険外 Then
                金額 = fc.ToInt(hist金額._Myデータ取得または設定, True)
            Else
                金額_本体 = fc.ToInt(hist本体金額._Myデータ取得または設定, True)
                金額 = fc.ToInt(num金額.Text, True)
            End If

            個数 = fc.ToInt(num個数.Text, False)
            コメント = Me.histコメント._Myデータ取得または設定

            hist金額._Myデータ保存(金額)
            hist本体金額._Myデータ保存(金額_本体)
            histコメント._Myデータ保存(コメント)
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btn削除_Click(sender As Object, e As EventArgs) Handles btn削除.Click
        ' Goes through OK so the caller gets DialogResult.OK with Is削除 True.
        Is削除 = True
        Me.OK_Button_Click(sender, e)

    End Sub


    Private Sub dlg利用管理詳細設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.lbl見出し.Text = 見出し
        Me.lbl見出し_内容.Text = 見出し内容
        Me.lbl見出し_内容.ForeColor = 見出し表示色

        Me.lbl課金名称.Text = 課金名称

        If Is旧保険外 Then
            Me.zBase本体.Visible = False
            Me.zBase個数.Top = Me.hist金額.Top + 金額からの個数の上位置

            Me.hist金額._Myデータ読込み("有料サービス_" & 課金名称)
            Me.hist金額.Enabled = Not Is金額_入力不可
            Me.hist金額._Myデータ取得または設定 = Format(金額, "#")
        Else
            Me.zBase本体.Visible = True
            Me.zBase個数.Top = Me.zBase本体.Top + 46

            Me.hist本体金額._Myデータ読込み("有料サービス_本体" & 課金名称)
            Me.hist本体金額.Enabled = Not Is金額_入力不可
            Me.hist本体金額._Myデータ取得または設定 = Format(金額_本体, "#")
            Fill税込金額(Me.hist本体金額, Me.num金額)
        End If

        ' A count of zero marks a new entry, so the button reads "登録" and the count starts at 1.
        If 0 = 個数 Then
            Me.OK_Button.Text = "登録"
            個数 = 1
        Else
            Me.OK_Button.Text = "変更"
        End If

        If Is個数_入力不可 Then
            個数 = 1
            Me.num個数.Enabled = False
            Me.zBase個数.Visible = False

        End If

        If Is削除ボタン_無効 Then
            Me.btn削除.Enabled = False
            Me.zBase個数.Visible = False
        End If
        num個数.Text = CStr(個数)

        ' Cleared here so a delete from an earlier showing does not carry into this one.
        Is削除 = False
        histコメント._Myデータ読込み("有料サービス_コメント_" & 課金名称)
        histコメント._Myデータ取得または設定 = コメント
        ' These editions get a shorter comment field, limited to 6 kanji.
        If fc.Is老健版 OrElse fc.Is特養版 OrElse fc.Is介護医療院版 Then
            'コメントを短縮
            histコメント._MyMax漢字文字数 = 6
            histコメント.Width = 98
        End If

    End Sub
    Private Sub Fill税込金額(txt本体金額 As MyHistoryCombo, txt税込金額 As MyNumeric)
        ' An empty base clears the result, and text that is not an integer leaves it as it is. Any
        ' tax class other than 課税 or 軽減税率 copies the base unchanged, so "1000" stays "1000".
        Dim wStr As String = hist本体金額._Myデータ取得または設定
        If String.IsNullOrEmpty(wStr) Then
            txt税込金額.Text = String.Empty
        Else
            Dim w本体金額 As Integer
            '数値変換できない場合は、何もしない
            If Integer.TryParse(wStr, w本体金額) = False Then
                Exit Sub
            End If

            If 税区分 = "課税" Then
                txt税込金額.Text = mCashManager.m初期値情報.Calc税込金額(w本体金額).ToString
            ElseIf 税区分 = "軽減税率" Then
                txt税込金額.Text = mCashManager.m初期値情報.Calc軽減税込金額(w本体金額).ToString
            Else
                txt税込金額.Text = wStr
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the tax-included amount on every edit of the base amount.
    ''' </summary>
    Private Sub hist本体金額__MyTextChanged(sender As Object, e As EventArgs) Handles hist本体金額._MyTextChanged
        Fill税込金額(Me.hist金額, Me.num金額)
    End Sub

End Class
