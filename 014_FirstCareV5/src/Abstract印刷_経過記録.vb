Imports FCLib

''' <summary>
''' Prints progress records (経過記録) of one user: the records handed in are printed in the order
''' chosen in the dialog (昇順/降順, kept in the ini through 表示順byPropIni) and in the chosen
''' orientation, under the creator and the date printed outside the frame.
''' </summary>
Public MustInherit Class Abstract印刷_経過記録
    Inherits Abstract印刷_ダイアログ

    Private ReadOnly mFK_利用者 As String
    Private ReadOnly mTargetListOf記録系_基本 As List(Of c記録系_基本)
    Private m印刷方向 As en.印刷_方向 = en.印刷_方向.縦

    Public Sub New(ByVal ParentFom As Form, ByVal argFK_利用者 As String, ByVal argTargetListOf記録系_基本 As List(Of c記録系_基本))
        MyBase.New(ParentFom)
        mFK_利用者 = argFK_利用者
        mTargetListOf記録系_基本 = argTargetListOf記録系_基本
    End Sub

    Protected MustOverride ReadOnly Property Dlg印刷_記録系() As AbstractDlg印刷_経過記録
    Protected MustOverride Sub doPrint経過記録(ByVal arg印刷データ As List(Of List(Of c印刷_Cell)))
    Protected MustOverride ReadOnly Property 作成者選択欄のキャプション() As String
    Protected MustOverride Property 表示順byPropIni() As String

    Protected Overrides ReadOnly Property Dlg印刷() As AbstractDlg印刷_ダイアログ
        Get
            Return Dlg印刷_記録系
        End Get
    End Property

    Protected ReadOnly Property TargetFK_利用者() As String
        Get
            Return mFK_利用者
        End Get
    End Property

    Protected Overrides ReadOnly Property Its印刷方向() As en.印刷_方向
        Get
            Return m印刷方向
        End Get
    End Property

    ''' <summary>
    ''' The records to print, sorted by date and time (c記録系_基本.CompareTo), newest first unless
    ''' 昇順 is chosen.
    ''' </summary>
    Protected ReadOnly Property 対象データ印刷用インスタンス() As List(Of c記録系_基本)
        Get
            Dim list As New List(Of c記録系_基本)
            If mTargetListOf記録系_基本 IsNot Nothing Then list.AddRange(mTargetListOf記録系_基本)
            list.Sort()
            If 表示順byPropIni <> "昇順" Then list.Reverse()
            Return list
        End Get
    End Property

    Protected Overrides Sub doPrint各計画書毎の印刷(ByVal arg印刷データ As List(Of List(Of c印刷_Cell)))
        doPrint経過記録(arg印刷データ)
    End Sub

    Protected Overrides Sub InvokeLoad時Controlセット()
        MyBase.InvokeLoad時Controlセット()
        With Dlg印刷_記録系
            .lbl利用者.Text = Ger表示利用者氏名(mFK_利用者)
            .gb作成者.Text = 作成者選択欄のキャプション
            .date枠外作成年月日._My日付 = Now
            If 表示順byPropIni = "昇順" Then
                .rb昇順.Checked = True
            Else
                .rb降順.Checked = True
            End If
            .rb縦.Checked = True
            Set個人情報抑止ラジオボタンFromIni(.rb個人情報保護用_虫食い, .rb個人情報保護用_塗り潰し, .rb個人情報保護用_なし)
        End With
    End Sub

    Protected Overrides Sub InvokeDlg印刷Screen2Field()
        MyBase.InvokeDlg印刷Screen2Field()
        With Dlg印刷_記録系
            表示順byPropIni = If(.rb昇順.Checked, "昇順", "降順")
            m印刷方向 = If(.rb横.Checked, en.印刷_方向.横, en.印刷_方向.縦)
            Get個人情報印刷抑止パラメータFromラジオボタン(.rb個人情報保護用_虫食い, .rb個人情報保護用_塗り潰し)
        End With
    End Sub

End Class
