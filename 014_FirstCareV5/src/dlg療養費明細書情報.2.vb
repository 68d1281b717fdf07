' Designer half of a dialog form: disposes its components and holds public fields, a private list,
' text-layout limits and key-handling state for the rest of the class.
Imports FcLib

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dlg療養費明細書情報
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes base disposal run even if disposing components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Public isupdate As Boolean
    Public d対象年月 As Integer
    Public dSelected利用者Key As String
    Public dIs実績 As Boolean
    Public dIsプラン As Boolean
    Public Is指示書期間チェック As Is指示書期間チェックFunc


    Private 疾病s As List(Of String)

    ''' <summary>
    ''' Character-per-line and line limits: 40 by 7, and the _R02 pair 14 by 34.
    ''' </summary>
    Protected Const wInt一行の文字数 As Integer = 40
    Protected Const wInt許可する行数 As Integer = 7
    Protected Const wInt一行の文字数_R02 As Integer = 14
    Protected Const wInt許可する行数_R02 As Integer = 34

    Private mKeyDownイベント発生時の範囲選択の文字列 As String
    ''' <summary>
    ''' Shared, so every instance of this dialog sees one flag.
    ''' </summary>
    Private Shared mIs文字削除中 As Boolean

End Class
