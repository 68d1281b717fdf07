' Declares the designer half of a Windows Forms dialog: its disposal of owned components, its grid
' columns and input controls, and its private state for selection, print start position, results
' and service data. The Handles clauses and the methods that fill these fields live in the class's
' other partial part.
Imports FCLib

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class d宛名ラベル印刷
    Inherits System.Windows.Forms.Form

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form's Dispose run even when disposing the component
        ' container throws.
        Try
            ' The container is released only on an explicit Dispose call (disposing True) and only
            ' if it was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each column is declared WithEvents so that handlers in the other partial part can attach to
    ''' it with Handles.
    ''' </summary>
    Friend WithEvents ClmYubinBango_Riyosha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClmJusho_Riyosha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClmAtena_Renrakusaki1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClmYubinBango_Renrakusaki1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClmJusho_Renrakusaki1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClmAtena_Renrakusaki2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClmYubinBango_Renrakusaki2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClmJusho_Renrakusaki2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClmAtena_Renrakusaki3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClmYubinBango_Renrakusaki3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClmJusho_Renrakusaki3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MySelectYomi1 As FirstCareV5.MySelectYomi
    Friend WithEvents txt氏名 As System.Windows.Forms.TextBox
    Friend WithEvents lbl氏名 As System.Windows.Forms.Label
    Friend WithEvents PnlSelect2 As System.Windows.Forms.Panel
    Friend WithEvents pnlSelect1 As System.Windows.Forms.Panel
    Friend WithEvents CmbService As System.Windows.Forms.ComboBox
    Friend WithEvents LblService As System.Windows.Forms.Label
    Friend WithEvents MyBtn予防 As MyButton
    Friend WithEvents MyBtn居宅 As MyButton
    Friend WithEvents MyBtn事業 As MyButton
    Friend WithEvents MyCmbBtn介護医療 As MyComboButton

    Private lstStartPosition As List(Of Label)
    Private select_Floor As String
    Private select_Kana As String
    Private select_Yomi As Integer
    Private printStartPosition As Integer
    Private tblResult As DataTable

    ''' <summary>
    ''' Starts True when the form is constructed.
    ''' </summary>
    Private isLoad As Boolean = True
    Private dcServiceList As Dictionary(Of String, cServiceData)

    ''' <summary>
    ''' Field initializers run before the constructor body, so this entry already exists when
    ''' InitializeComponent creates the controls.
    ''' </summary>
    Private cd介護医療 As New cComboData("介護と医療", "")

    ''' <summary>
    ''' InitializeComponent must run here so that every control field above is assigned before other
    ''' code touches it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
