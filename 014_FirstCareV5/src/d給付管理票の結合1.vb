' Written from c画面_国保連or包括 (the 給付管理票の結合 handler and Output請求ファイル): the merge dialog, its destination choices and the shared lists of older files it gathers.
Option Strict Off
Option Explicit On
Imports System.IO

''' <summary>
''' Before a claim is output, gathers the benefit-management files (給付管理票, names starting with
''' "K") that the previous version made for earlier months in the chosen destination, so that the
''' output replaces them with the merged data. Other claim files found there (計画費・明細書) are
''' listed separately.
''' </summary>
Public Class d給付管理票の結合1
    Inherits System.Windows.Forms.Form

    '呼出し元が開く前に設定する
    Public Shared 請求対象年月YYYYMM_Int As Integer
    Public Shared Is包括支援センター請求画面 As Boolean
    ''' <summary>"" for every office, else the one office whose files are gathered.</summary>
    Public Shared 特定事業所番号_指定あり As String = ""

    '結合の結果
    Public Shared 三月以前_給付管理データ_ファイル名_リスト As New List(Of String)
    Public Shared 三月以前分_でんそう君用_計画費や明細書_リスト As New List(Of String)

    ''' <summary>The previous version's folder for the internet transmission.</summary>
    Public スマート伝送フォルダ As String = ""

    Friend WithEvents lblメッセージ As System.Windows.Forms.Label
    Friend WithEvents grp出力先 As System.Windows.Forms.GroupBox
    Friend WithEvents radio国保連伝送データ_従来版 As System.Windows.Forms.RadioButton
    Friend WithEvents radio国保連伝送データ_インターネット請求 As System.Windows.Forms.RadioButton
    Friend WithEvents radioフロッピィ As System.Windows.Forms.RadioButton
    Friend WithEvents cmbドライブ_フロッピィ As System.Windows.Forms.ComboBox
    Friend WithEvents radioCD_R出力データ As System.Windows.Forms.RadioButton
    Friend WithEvents radioファーストケア伝送 As System.Windows.Forms.RadioButton
    Friend WithEvents radioTMS As System.Windows.Forms.RadioButton
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lblメッセージ = New System.Windows.Forms.Label()
        Me.grp出力先 = New System.Windows.Forms.GroupBox()
        Me.radio国保連伝送データ_従来版 = New System.Windows.Forms.RadioButton()
        Me.radio国保連伝送データ_インターネット請求 = New System.Windows.Forms.RadioButton()
        Me.radioフロッピィ = New System.Windows.Forms.RadioButton()
        Me.cmbドライブ_フロッピィ = New System.Windows.Forms.ComboBox()
        Me.radioCD_R出力データ = New System.Windows.Forms.RadioButton()
        Me.radioファーストケア伝送 = New System.Windows.Forms.RadioButton()
        Me.radioTMS = New System.Windows.Forms.RadioButton()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.grp出力先.SuspendLayout()
        Me.SuspendLayout()

        Me.lblメッセージ.Location = New System.Drawing.Point(12, 9)
        Me.lblメッセージ.Size = New System.Drawing.Size(360, 36)
        Me.lblメッセージ.Text = "結合する給付管理データの出力先を選択してください。"

        Dim y As Integer = 20
        For Each r As System.Windows.Forms.RadioButton In {Me.radio国保連伝送データ_従来版, Me.radio国保連伝送データ_インターネット請求, Me.radioフロッピィ, Me.radioCD_R出力データ, Me.radioファーストケア伝送, Me.radioTMS}
            r.Location = New System.Drawing.Point(12, y)
            r.Size = New System.Drawing.Size(220, 20)
            Me.grp出力先.Controls.Add(r)
            y += 24
        Next
        Me.radio国保連伝送データ_従来版.Text = "国保連伝送ソフト"
        Me.radio国保連伝送データ_インターネット請求.Text = "国保連伝送ソフト（インターネット請求）"
        Me.radioフロッピィ.Text = "MO・フロッピィ"
        Me.radioCD_R出力データ.Text = "CD-R用データ"
        Me.radioファーストケア伝送.Text = "スマート伝送"
        Me.radioTMS.Text = "TMS"
        Me.cmbドライブ_フロッピィ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbドライブ_フロッピィ.Location = New System.Drawing.Point(240, 66)
        Me.cmbドライブ_フロッピィ.Size = New System.Drawing.Size(100, 20)
        Me.grp出力先.Controls.Add(Me.cmbドライブ_フロッピィ)
        Me.grp出力先.Location = New System.Drawing.Point(12, 48)
        Me.grp出力先.Size = New System.Drawing.Size(360, 172)
        Me.grp出力先.Text = "出力先"

        Me.OK_Button.Location = New System.Drawing.Point(216, 230)
        Me.OK_Button.Size = New System.Drawing.Size(75, 25)
        Me.OK_Button.Text = "OK"
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(297, 230)
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 25)
        Me.Cancel_Button.Text = "キャンセル"

        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(384, 266)
        Me.Controls.Add(Me.lblメッセージ)
        Me.Controls.Add(Me.grp出力先)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "給付管理票の結合"
        Me.grp出力先.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Private Sub d給付管理票の結合1_Load(sender As Object, e As EventArgs) Handles Me.Load
        cmbドライブ_フロッピィ.Items.Clear()
        For Each d As DriveInfo In DriveInfo.GetDrives()
            If d.DriveType = DriveType.Removable Then cmbドライブ_フロッピィ.Items.Add(New cComboData(d.Name, d.Name))
        Next
        If 0 < cmbドライブ_フロッピィ.Items.Count Then cmbドライブ_フロッピィ.SelectedIndex = 0
    End Sub

    ''' <summary>The folder the chosen destination holds its claim files in; "" when none.</summary>
    Private Function get結合元フォルダ() As String
        If radio国保連伝送データ_従来版.Checked OrElse radio国保連伝送データ_インターネット請求.Checked Then Return "C:\kaigo\Kaigo_d\DataSend"
        If radioCD_R出力データ.Checked Then Return FCLib.PropIni.請求オプション_CD_R出力フォルダ
        If radioファーストケア伝送.Checked OrElse radioTMS.Checked Then Return スマート伝送フォルダ
        If radioフロッピィ.Checked AndAlso cmbドライブ_フロッピィ.SelectedItem IsNot Nothing Then Return CType(cmbドライブ_フロッピィ.SelectedItem, cComboData).内部キー
        Return ""
    End Function

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        三月以前_給付管理データ_ファイル名_リスト = New List(Of String)
        三月以前分_でんそう君用_計画費や明細書_リスト = New List(Of String)

        Dim sFolder As String = get結合元フォルダ()
        If "" = sFolder Then
            MsgBox("出力先を選択してください。")
            Exit Sub
        End If
        If Directory.Exists(sFolder) Then
            Try
                For Each f As String In Directory.GetFiles(sFolder, "*.*", SearchOption.AllDirectories)
                    Dim ext As String = LCase(Path.GetExtension(f))
                    If ".csv" <> ext AndAlso ".lzh" <> ext Then Continue For
                    ' The office folder is "J" + office + "0" or "KJ" + prefecture + office.
                    If "" <> 特定事業所番号_指定あり AndAlso 0 = InStr(Path.GetDirectoryName(f), 特定事業所番号_指定あり) Then Continue For
                    If "K" = UCase(Mid(Path.GetFileName(f), 1, 1)) Then
                        三月以前_給付管理データ_ファイル名_リスト.Add(f)
                    Else
                        三月以前分_でんそう君用_計画費や明細書_リスト.Add(f)
                    End If
                Next
            Catch ex As Exception
                MsgBox("「" & sFolder & "」を読み取れませんでした。 - " & ex.Message)
                Exit Sub
            End Try
        End If
        If 0 = 三月以前_給付管理データ_ファイル名_リスト.Count Then
            If MsgBox("結合する以前の給付管理データが見つかりませんでした。このまま出力しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
