Imports FCLib

''' <summary>
''' Print class of the visiting-nursing screens from the instruction sheet on (指示書, 計画書, 記録書Ⅰ・Ⅱ,
''' 情報提供書). The screen passes the document on screen, the basic-info and instruction lists of the person,
''' and the document's name; the dialog starts with that document alone to print.
''' </summary>
Public MustInherit Class Abstract提供サービス計画書_印刷_訪問看護_指示書以降
    Inherits Abstract提供サービス計画書_印刷_訪問看護

    Protected m帳票名 As String
    Protected m帳票番号 As Integer
    Protected mArray指示書リスト As cデータ_提供サービス計画書_訪問看護指示書()
    Protected mArray帳票リスト As cデータ_基本()

    ''' <summary>
    ''' argKeyOf関連データ is the document's number on its screen; the key handed on is the plan basis
    ''' (FK_計画基準) the document belongs to.
    ''' </summary>
    Public Sub New(ParentFom As Form, argFK_利用者 As String,
                   argArray基本情報リスト() As cデータ_提供サービス計画書_基本情報_訪問看護, argSelected作成状況リストIndex As Integer,
                   argTargetデータ As cデータ_基本, argKeyOf関連データ As Integer, arg帳票名 As String,
                   argArray指示書リスト() As cデータ_提供サービス計画書_訪問看護指示書,
                   Optional argArray帳票リスト() As cデータ_基本 = Nothing, Optional arg画面SelectedKey As String = "")
        MyBase.New(ParentFom, argFK_利用者, argArray基本情報リスト, argSelected作成状況リストIndex, argTargetデータ,
                   Get計画基準(argArray基本情報リスト, argSelected作成状況リストIndex, argTargetデータ, argArray指示書リスト))
        m帳票名 = arg帳票名
        m帳票番号 = argKeyOf関連データ
        mArray指示書リスト = argArray指示書リスト
        mArray帳票リスト = argArray帳票リスト
        _画面selectedKey = arg画面SelectedKey
    End Sub

    ''' <summary>
    ''' The plan basis of the document: an instruction sheet holds it, a later document through its
    ''' instruction sheet; otherwise the basic info selected on the screen.
    ''' </summary>
    Private Shared Function Get計画基準(argArray基本情報リスト() As cデータ_提供サービス計画書_基本情報_訪問看護, argIndex As Integer,
                                   argTargetデータ As cデータ_基本, argArray指示書リスト() As cデータ_提供サービス計画書_訪問看護指示書) As Integer
        If TypeOf argTargetデータ Is cデータ_提供サービス計画書_訪問看護指示書 Then
            Return CType(argTargetデータ, cデータ_提供サービス計画書_訪問看護指示書).FK_計画基準
        End If
        If argTargetデータ IsNot Nothing AndAlso argArray指示書リスト IsNot Nothing Then
            Dim fk指示書 As Object = Nothing
            Dim f As Reflection.FieldInfo = argTargetデータ.GetType.GetField("FK_指示書基準")
            If f IsNot Nothing Then fk指示書 = f.GetValue(argTargetデータ)
            For Each v In argArray指示書リスト
                If v IsNot Nothing AndAlso fk指示書 IsNot Nothing AndAlso v.PK_指示書基準 = CInt(fk指示書) Then Return v.FK_計画基準
            Next
        End If
        If argArray基本情報リスト IsNot Nothing AndAlso argIndex >= 0 AndAlso argIndex < argArray基本情報リスト.Length Then
            Return argArray基本情報リスト(argIndex).PK_計画基準
        End If
        Return 0
    End Function

    Protected Overrides ReadOnly Property 印刷ドキュメント名 As String
        Get
            Return m帳票名
        End Get
    End Property

    ''' <summary>
    ''' Only the document of this screen is ticked at first.
    ''' </summary>
    Protected Overrides Sub InvokeLoad時Controlセット()
        MyBase.InvokeLoad時Controlセット()
        With Dlg印刷_訪問看護
            .chk利用者状況.Checked = False
            .chk指示書.Checked = TypeOf PrintTargetData Is cデータ_提供サービス計画書_訪問看護指示書
            .chk計画書.Checked = TypeOf PrintTargetData Is cデータ_提供サービス計画書_訪問看護計画書
            .chk記録書Ⅰ.Checked = TypeOf PrintTargetData Is cデータ_提供サービス計画書_訪問看護記録書Ⅰ
            .chk記録書Ⅱ.Checked = TypeOf PrintTargetData Is cデータ_提供サービス計画書_訪問看護記録書Ⅱ
            .chk報告書.Checked = TypeOf PrintTargetData Is cデータ_提供サービス計画書_訪問看護報告書
            .chk情報提供書.Checked = TypeOf PrintTargetData Is cデータ_提供サービス計画書_訪問看護情報提供書
        End With
    End Sub

End Class
