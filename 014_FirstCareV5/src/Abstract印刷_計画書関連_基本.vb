''' <summary>
''' Base for plan-document printing that binds the generic print dialog to a plan-specific dialog
''' from the subclass. It holds the user key, an optional print target record and a related-data
''' key. Load shows the user's display name and sets the privacy radio buttons from the ini file;
''' reading the screen back turns the buttons into print parameters. Getデータ_基本 reuses the target
''' when it already has the requested type and otherwise loads a new record by key.
''' </summary>
Public MustInherit Class Abstract印刷_計画書関連_基本
    Inherits Abstract印刷_ダイアログ

    Protected MustOverride ReadOnly Property Dlg印刷_計画書関連_基本 As AbstractDlg印刷_計画書関連_基本

    Protected Overrides ReadOnly Property Dlg印刷 As AbstractDlg印刷_ダイアログ
        Get
            Return Dlg印刷_計画書関連_基本
        End Get
    End Property

    ''' <summary>
    ''' Nothing means no single record was given; subclasses treat that as a list print.
    ''' </summary>
    Protected Property PrintTargetData As cデータ_基本
    Protected mFK_利用者 As String
    Protected mKeyOf関連データ As Integer


    Public Sub New(ParentFom As Form, argFK_利用者 As String, argTargetデータ As cデータ_基本, argKeyOf関連データ As Integer)
        MyBase.New(ParentFom)


        PrintTargetData = argTargetデータ
        mFK_利用者 = argFK_利用者
        mKeyOf関連データ = argKeyOf関連データ
    End Sub

    Protected Overridable ReadOnly Property m利用者リスト As cCashRiyosya()
        Get
            Return mCashManager.mRiyosya
        End Get
    End Property

    Protected Overrides Sub InvokeLoad時Controlセット()
        MyBase.InvokeLoad時Controlセット()
        With Dlg印刷_計画書関連_基本
            .lbl利用者.Text = Ger表示利用者氏名(mFK_利用者)
            Set個人情報抑止ラジオボタンFromIni(.rb個人情報保護用_虫食い, .rb個人情報保護用_塗り潰し, .rb個人情報保護用_なし)
        End With
    End Sub

    Protected Overrides Sub InvokeDlg印刷Screen2Field()
        MyBase.InvokeDlg印刷Screen2Field()
        With Dlg印刷_計画書関連_基本
            Get個人情報印刷抑止パラメータFromラジオボタン(.rb個人情報保護用_虫食い, .rb個人情報保護用_塗り潰し)
        End With

    End Sub

    ''' <summary>
    ''' T must derive from cデータ_基本, or the cast before LoadData throws InvalidCastException.
    ''' </summary>
    Protected Function Getデータ_基本(Of T As {New})(KeyString As String) As T
        If TypeOf PrintTargetData Is T Then
            Return DirectCast(CObj(PrintTargetData), T)
        End If
        Dim data As New T
        DirectCast(CObj(data), cデータ_基本).LoadData("", KeyString, "")
        Return data
    End Function
End Class
