Imports FCLib

''' <summary>
''' A drop-down of the company's own offices, one entry per service type they serve ("種類名 事業所名"), and the
''' 高齢者住宅 entry in the housing edition. The print dialogs take the office and the name to print from it.
''' </summary>
Public Class MyComboBox自社事業所名称リスト
    Inherits ComboBox

    Private Const 住宅 As String = "住宅"
    ''' <summary>the care-plan support types (居宅介護支援 43, 介護予防支援 46, ケアマネジメント AF)</summary>
    Private Shared ReadOnly 支援 As String() = {"43", "46", "AF"}
    ''' <summary>the 訪問介護 types whose plans print an office (訪問介護 11, 訪問型サービス A1 to A4)</summary>
    Private Shared ReadOnly 訪問介護 As String() = {"11", "A1", "A2", "A3", "A4"}

    Private Class c自社事業所
        Public サービス種類 As String
        Public PK_事業所 As String
        Public 名称 As String
        Public 表示 As String
        Public Overrides Function ToString() As String
            Return 表示
        End Function
    End Class

    ''' <summary>every own office of the company's service types</summary>
    Public Sub _InitCombo()
        Fill(Function(svc) True)
    End Sub
    ''' <summary>the own offices of the service types the licence leaves to the company</summary>
    Public Sub _InitCombo_認証適用後()
        Fill(AddressOf Is認証適用後)
    End Sub
    ''' <summary>those of the day-care types (機能訓練計画書)</summary>
    Public Sub _InitCombo_認証適用後_機能訓練計画書()
        Fill(Function(svc) Is認証適用後(svc) AndAlso c請求_基本.Is通所系OrNot(svc))
    End Sub
    ''' <summary>those of the 訪問介護 types (訪問介護計画書)</summary>
    Public Sub _InitCombo_認証適用後_訪問介護()
        Fill(Function(svc) Is認証適用後(svc) AndAlso 訪問介護.Contains(svc))
    End Sub

    Private Shared Function Is認証適用後(ByVal svc As String) As Boolean
        Return "" <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(svc)
    End Function

    Private Sub Fill(ByVal isTarget As Func(Of String, Boolean))
        Items.Clear()
        Dim jisya As cデータ_登録_自社情報 = mCashManager.Get自社情報()
        If jisya IsNot Nothing Then
            For Each kv In jisya.GetList_全サービス種類の自社事業所()
                Dim svc As String = Microsoft.VisualBasic.Left(kv.Key, 2)
                If "" = kv.Value.PK_事業所 OrElse Not isTarget(svc) Then Continue For
                Dim j As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(kv.Value.PK_事業所)
                Dim name As String = If("" = kv.Value.個別名称, j.名称, kv.Value.個別名称)
                Items.Add(New c自社事業所 With {.サービス種類 = svc, .PK_事業所 = kv.Value.PK_事業所, .名称 = name,
                                              .表示 = c請求_基本.Getサービス種類名称(svc, en.Getサービス種類名称_オプション.短縮名, False) & " " & name})
            Next
            If fc.Is高齢者住宅版_認証済み AndAlso isTarget(住宅) Then
                Items.Add(New c自社事業所 With {.サービス種類 = 住宅, .PK_事業所 = jisya.FK_事業所番号, .名称 = jisya.事業所名称,
                                              .表示 = "高齢者住宅 " & jisya.事業所名称})
            End If
        End If
        If Items.Count > 0 Then SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Selects the entry of the work mode: a support office in 居宅支援 mode, the housing entry in 居住 mode, else
    ''' the first service office; iIndex when the mode has none. isFixed (False in every call) is not acted on.
    ''' </summary>
    Public Sub _SeletetedIndexBy業務モード(ByVal iIndex As Integer, Optional ByVal isFixed As Boolean = False)
        Dim found As Boolean
        If fc.Is居宅支援モード Then
            found = SelectedIndex居宅介護支援()
        ElseIf fc.Is居住モード Then
            found = SelectedIndex住宅()
        Else
            found = SelectedIndex提供サービス()
        End If
        If Not found AndAlso iIndex < Items.Count Then SelectedIndex = iIndex
    End Sub

    Public Function SelectedIndex居宅介護支援() As Boolean
        Return SelectFirst(Function(o) 支援.Contains(o.サービス種類))
    End Function
    Public Function SelectedIndex住宅() As Boolean
        Return SelectFirst(Function(o) 住宅 = o.サービス種類)
    End Function
    Public Function SelectedIndex提供サービス() As Boolean
        Return SelectFirst(Function(o) 住宅 <> o.サービス種類 AndAlso Not 支援.Contains(o.サービス種類))
    End Function

    Private Function SelectFirst(ByVal isTarget As Func(Of c自社事業所, Boolean)) As Boolean
        For i As Integer = 0 To Items.Count - 1
            If isTarget(DirectCast(Items(i), c自社事業所)) Then SelectedIndex = i : Return True
        Next
        Return False
    End Function

    Private ReadOnly Property Selected As c自社事業所
        Get
            Return TryCast(SelectedItem, c自社事業所)
        End Get
    End Property

    Public Function _GetSelected事業所名称() As String
        Return If(Selected Is Nothing, "", Selected.名称)
    End Function
    Public Function _GetSelected事業所PK_Key() As String
        Return If(Selected Is Nothing, "", Selected.PK_事業所)
    End Function
    ''' <summary>the service type of the entry chosen ("住宅" for the housing entry)</summary>
    Public Function _SelectedIsサービス番号() As String
        Return If(Selected Is Nothing, "", Selected.サービス種類)
    End Function
    Public Function _Selected住宅施設() As Boolean
        Return Selected IsNot Nothing AndAlso 住宅 = Selected.サービス種類
    End Function

End Class
