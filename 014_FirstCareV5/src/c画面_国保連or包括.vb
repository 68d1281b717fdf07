' Merges benefit-management data from before and after April 2018 for the billing screen, then
' writes the billing file. The merge button asks for confirmation and requires a selected billing
' month. It then copies the form's chosen destination into the merge dialog and shows it. After
' the dialog, it copies the chosen destination back, sets the merged-output flag and runs the
' normal output routine. Settings pass to the dialog through shared members of d給付管理票の結合1 as well
' as instance properties.
Option Strict Off
Option Explicit On
Imports FCLib.CType
Imports FCLib

Partial Public Class c画面_国保連or包括
    Inherits c画面_基本

#Region "クライアントForm"

    Private WithEvents クライアントForm As f請求_国保連or包括

    ''' <summary>
    ''' When True, the merge dialog is flagged as the support-center screen and the merge button
    ''' stays enabled afterwards.
    ''' </summary>
    Private mIs包括支援_データ出力 As Boolean
    Private mIs給付管理マージ後の出力 As Boolean

#End Region

#Region "クライアントForm_btn給付管理票の結合_Click"

    Private Sub クライアントForm_btn給付管理票の結合_Click(sender As Object, e As EventArgs)
        '---ここから合算処理クラス呼出し----------------------------------------'
        Dim fc給付管理票の結合 As d給付管理票の結合1 '合算処理
        Dim 前月_ As String = ""
        Dim 翌月_ As String = ""

        前月_ = FCLib.fc.d日付関係.和暦YM(fc.d日付関係.翌月または前月(#4/1/2018#, -1), False)
        翌月_ = FCLib.fc.d日付関係.和暦YM(fc.d日付関係.翌月または前月(#4/1/2018#, 0), False) '今回分の請求
        ' Takes the version text up to its first "." and subtracts one, e.g. "5.2" gives 5, so the
        ' message names version 4.
        Dim CommentVer As Integer = FCLib.fc.ToInt(fc.s文字関係.Mid_指定文字直前まで(fc.aシステム関係.バージョン番号_簡易(), "."), False) - 1 '現在のバージョンより数字を一つ減じる
        Dim 文字_ As String =
            "この処理は、" & 前月_ & "以前と" & 翌月_ & "以降の" & vbCr &
            "給付管理データの結合を行います。" & vbCr & vbCr &
            "　※ この処理の前にFirstCareVer" & CommentVer & "において" & vbCr &
            "　　 " & 前月_ & "以前の給付管理データを作成済みでな" & vbCr &
            "　　 ければいけません。" & vbCr & vbCr &
            "給付管理データの結合を行いますか？"
        If MsgBox(文字_, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        If クライアントForm.cmb請求対象年月.SelectedItem Is Nothing Then
            MsgBox("請求対象年月が選択されていません。")
            Exit Sub
        End If
        ' The billing month is stored on the type rather than on the dialog instance.
        d給付管理票の結合1.請求対象年月YYYYMM_Int = FCLib.fc.ToInt(DirectCast(クライアントForm.cmb請求対象年月.SelectedItem, cComboData).内部キー, False)

        fc給付管理票の結合 = New d給付管理票の結合1
        d給付管理票の結合1.Is包括支援センター請求画面 = Me.mIs包括支援_データ出力
        fc給付管理票の結合.radioフロッピィ.Checked = クライアントForm.radioMOフロッピィ.Checked
        fc給付管理票の結合.radio国保連伝送データ_従来版.Checked = クライアントForm.radio国保連伝送ソフトへ引継ぎ.Checked
        fc給付管理票の結合.radio国保連伝送データ_インターネット請求.Checked = クライアントForm.radio国保連伝送ソフトへ引継ぎ_インターネット請求.Checked
        fc給付管理票の結合.radioCD_R出力データ.Checked = クライアントForm.radioCD_R用データ作成.Checked
        fc給付管理票の結合.radioファーストケア伝送.Checked = クライアントForm.radioファーストケア伝送へ引き継ぎ.Checked
        fc給付管理票の結合.radioTMS.Checked = クライアントForm.radioTMSへ引き継ぎ.Checked

        fc給付管理票の結合.スマート伝送フォルダ = get前Verファーストケア伝送フォルダ名()
        fc給付管理票の結合.伝送データ_リスト = m伝送データ_リスト

        ' Reset on every click so an office list from an earlier run is not reused; it is filled
        ' only on the support-data tab of the support edition.
        d給付管理票の結合1.特定事業所番号_指定あり = ""
        If m認証.Is包括支援版 Then
            If Run.MinorNo = en.タブシート_番号.請求_包括支援_データ出力 Then
                d給付管理票の結合1.特定事業所番号_指定あり = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(en.サービス種類.介護予防支援)
            End If
        End If

        ' On cancel, the two shared file lists are replaced with empty lists so later runs start
        ' clean.
        If fc給付管理票の結合.ShowDialog(クライアントForm) = DialogResult.Cancel Then
            d給付管理票の結合1.三月以前分_でんそう君用_計画費や明細書_リスト = New List(Of String)
            d給付管理票の結合1.三月以前_給付管理データ_ファイル名_リスト = New List(Of String)
            fc給付管理票の結合.Dispose()
            Exit Sub
        End If

        ' Copies the dialog's destination back to the form; for floppy, the drive list and
        ' selection are copied only when a drive was chosen.
        If fc給付管理票の結合.radio国保連伝送データ_従来版.Checked Then
            Me.クライアントForm.radio国保連伝送ソフトへ引継ぎ.Checked = True
        ElseIf fc給付管理票の結合.radio国保連伝送データ_インターネット請求.Checked Then
            Me.クライアントForm.radio国保連伝送ソフトへ引継ぎ_インターネット請求.Checked = True
        ElseIf fc給付管理票の結合.radioフロッピィ.Checked Then
            Me.クライアントForm.radioMOフロッピィ.Checked = True
            If 0 <= fc給付管理票の結合.cmbドライブ_フロッピィ.SelectedIndex Then
                With クライアントForm.cmbドライブ_国保連.Items
                    .Clear()
                    Dim 項目 As cComboData
                    For Each 項目 In fc給付管理票の結合.cmbドライブ_フロッピィ.Items
                        .Add(項目)
                    Next
                End With
                クライアントForm.cmbドライブ_国保連.SelectedIndex = fc給付管理票の結合.cmbドライブ_フロッピィ.SelectedIndex
            End If
        ElseIf fc給付管理票の結合.radioCD_R出力データ.Checked Then
            Me.クライアントForm.radioCD_R用データ作成.Checked = True
        ElseIf fc給付管理票の結合.radioファーストケア伝送.Checked Then
            Me.クライアントForm.radioファーストケア伝送へ引き継ぎ.Checked = True
        ElseIf fc給付管理票の結合.radioTMS.Checked Then
            Me.クライアントForm.radioTMSへ引き継ぎ.Checked = True
        End If
        fc給付管理票の結合.Dispose()
        ' The sender check lets this run without a button.
        If Not Me.mIs包括支援_データ出力 = True AndAlso sender IsNot Nothing Then CType(sender, Button).Enabled = False

        Me.mIs給付管理マージ後の出力 = True
        クライアントForm_btn選択先へ出力_Click(sender, e)
    End Sub

#End Region

    ''' <summary>
    ''' The merge path reaches output through this same handler.
    ''' </summary>
    Private Sub クライアントForm_btn選択先へ出力_Click(sender As Object, e As EventArgs)
        Output請求ファイル()
    End Sub

End Class
