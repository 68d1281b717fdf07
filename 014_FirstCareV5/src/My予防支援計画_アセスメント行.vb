''' <summary>
''' One assessment row of the support plan table (cデータ_予防支援計画_アセスメント行): the area's title
''' (a history combo, so a typed title can be chosen again), the assessment, the client's wishes,
''' whether there is an issue (有/無) and the issue.
''' </summary>
Public Class My予防支援計画_アセスメント行
    Inherits My予防計画書_行_基本

    Friend cmbアセスメント題名 As New MyHistoryCombo
    Friend txtアセスメント As TransTextbox = NewTextbox()
    Friend txt意欲意向 As TransTextbox = NewTextbox()
    Friend cmb課題_有無 As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    Friend txt課題 As TransTextbox = NewTextbox()

    Public Sub New()
        cmb課題_有無.Items.AddRange(New Object() {"", "有", "無"})
        列追加(cmbアセスメント題名, 20) : 列追加(txtアセスメント, 30) : 列追加(txt意欲意向, 20)
        列追加(cmb課題_有無, 6) : 列追加(txt課題, 24)
        AddHandler cmbアセスメント題名._MyTextChanged, AddressOf 変更通知
    End Sub

    Protected Overrides Function Createデータ() As cデータ_基本
        Return New cデータ_予防支援計画_アセスメント行
    End Function

    Public Overrides Sub Data2Screen()
        With CType(GetDataClass, cデータ_予防支援計画_アセスメント行)
            cmbアセスメント題名._Myデータ取得または設定 = .アセスメント題名
            txtアセスメント._MyText = .アセスメント
            txt意欲意向._MyText = .意欲意向
            cmb課題_有無.SelectedIndex = Math.Max(0, cmb課題_有無.Items.IndexOf(If(.課題_有無, "")))
            txt課題._MyText = .課題
        End With
    End Sub

    Public Overrides Sub Screen2Data()
        With CType(GetDataClass, cデータ_予防支援計画_アセスメント行)
            .アセスメント題名 = cmbアセスメント題名._Myデータ取得または設定
            .アセスメント = txtアセスメント._MyText
            .意欲意向 = txt意欲意向._MyText
            .課題_有無 = CStr(cmb課題_有無.SelectedItem)
            .課題 = txt課題._MyText
        End With
    End Sub
End Class
