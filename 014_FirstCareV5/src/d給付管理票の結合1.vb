' Written from c画面_国保連or包括 (the 給付管理票の結合 handler and Output請求ファイル): the merge dialog, its destination choices and the shared lists of older files it gathers.
Option Strict Off
Option Explicit On
Imports System.IO

''' <summary>
''' Before a claim is output, merges the benefit-management files (給付管理票, names starting with
''' "K") that the previous version made for earlier months in the chosen destination into the
''' claim's own 給付管理票 file of the same office (named K + earliest month + "_99.csv", the name
''' the output gives merged data), and lists them so that the output deletes them. Other claim
''' files found there (計画費・明細書) are listed separately.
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

    ''' <summary>The claim files the merged records go into (the claim screen's last calculation).</summary>
    Public 伝送データ_リスト As List(Of c画面_国保連or包括.c伝送データ_フォーマット)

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
                        If ".csv" = ext AndAlso 結合(f) Then 三月以前_給付管理データ_ファイル名_リスト.Add(f)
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

    ''' <summary>
    ''' Adds the records of an older 給付管理票 file for months before the claim month to the claim's
    ''' 給付管理票 file of its office (made when the claim has none), ahead of the claim's own.
    ''' False when the file holds no such record (it is then left as it is).
    ''' </summary>
    Private Function 結合(ByVal iFile As String) As Boolean
        If 伝送データ_リスト Is Nothing Then Return False
        Dim s事業所 As String = ""
        Dim l行 As New List(Of String)
        Dim l月 As New List(Of Integer)
        For Each s As String In File.ReadAllLines(iFile, System.Text.Encoding.GetEncoding("shift_jis"))
            Dim v() As String = s.Split(","c)
            If "1" = v(0) AndAlso 7 < v.Length Then s事業所 = v(7).Trim(Chr(34))
            If "2" <> v(0) OrElse v.Length < 4 Then Continue For
            ' A data record: kind, number, then the form's own fields (交換情報識別番号, 対象年月 ...).
            Dim i月 As Integer = fc.ToInt(v(3).Trim(Chr(34)), False)
            If 請求対象年月YYYYMM_Int <= i月 Then Continue For
            l行.Add(Mid(s, Len(v(0)) + Len(v(1)) + 3))
            If Not l月.Contains(i月) Then l月.Add(i月)
        Next
        If "" = s事業所 OrElse 0 = l行.Count Then Return False
        If "" <> 特定事業所番号_指定あり AndAlso 0 = InStr(特定事業所番号_指定あり, s事業所) Then Return False

        Dim fmt As c画面_国保連or包括.c伝送データ_フォーマット = 伝送データ_リスト.Find(Function(x) x.Is様式第十一 AndAlso x.事業所番号 = s事業所)
        If fmt Is Nothing Then
            fmt = New c画面_国保連or包括.c伝送データ_フォーマット With {.事業所番号 = s事業所, .データ種別 = cデータ_様式第十一.交換情報識別番号, .Is様式第十一 = True,
                                                                     .対象年月_開始 = fc.d日付関係.西暦YM_Int2Date月初(請求対象年月YYYYMM_Int)}
            伝送データ_リスト.Add(fmt)
        End If
        fmt.データ行_リスト.InsertRange(0, l行)
        For Each i月 As Integer In l月
            Dim d As Date = fc.d日付関係.西暦YM_Int2Date月初(i月)
            If Not fmt.対象年月List.Contains(d) Then fmt.対象年月List.Add(d)
            If d < fmt.対象年月_開始 Then fmt.対象年月_開始 = d
        Next
        fmt.ファイル名 = "K" & Format(fmt.対象年月_開始, "yyyyMM") & "_99.csv"
        Return True
    End Function

End Class
