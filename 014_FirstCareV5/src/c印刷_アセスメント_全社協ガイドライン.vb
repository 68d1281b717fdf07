' Written from its caller (f2アセスメント_一覧表示's ガイドライン印刷), its sibling c印刷_アセスメント_簡易アセスメント, the dialog Dlg印刷_アセスメント_全社協ガイドライン and the printer c印刷_アセスメント_全社協ガイドライン_実行メソッド.

''' <summary>
''' Print class of the 全社協ガイドライン assessment: the dialog lists the user's assessments by 作成番号 and
''' date, and the one chosen is printed by c印刷_アセスメント_全社協ガイドライン_実行メソッド.
''' </summary>
Public Class c印刷_アセスメント_全社協ガイドライン
    Inherits Abstract印刷_アセスメント

    Private m印刷ダイアログ As Dlg印刷_アセスメント_全社協ガイドライン

    Public Sub New(ByVal ParentFom As System.Windows.Forms.Form,
                   ByVal argFK_利用者 As String,
                   ByVal argArray作成状況リスト() As cデータ_基本,
                   ByVal argSelected作成状況リストIndex As Integer,
                   ByVal argTargetデータ As cデータ_基本,
                   ByVal argKeyOf関連データ As Integer)
        MyBase.New(ParentFom, argFK_利用者, argArray作成状況リスト, argSelected作成状況リストIndex, argTargetデータ, argKeyOf関連データ)
    End Sub

    Protected Overrides Function make作成状況リストcombodata(ByVal TargetData As cデータ_基本) As cComboData
        Dim d As cデータ_ガイドライン00_基準 = DirectCast(TargetData, cデータ_ガイドライン00_基準)
        Return New cComboData(Format(d.作成番号, "0#") & "　" & fc.d日付関係.和暦YMD(d.作成年月日, False), CStr(d.登録seq番号))
    End Function

    Protected Overrides Sub Create印刷Dialog()
        m印刷ダイアログ = New Dlg印刷_アセスメント_全社協ガイドライン
    End Sub

    Protected Overrides ReadOnly Property Dlg印刷ダイアログ_アセスメント() As AbstractDlg印刷_アセスメント
        Get
            Return m印刷ダイアログ
        End Get
    End Property

    Protected Overrides Sub doPrint各計画書毎の印刷(arg印刷データ As List(Of List(Of c印刷_Cell)))
        Dim d As cデータ_ガイドライン00_基準 = DirectCast(PrintTargetData, cデータ_ガイドライン00_基準)
        Dim w印刷 As New c印刷_アセスメント_全社協ガイドライン_実行メソッド(d, d.登録seq番号)
        w印刷.PrintAt設定ダイアログあり(arg印刷データ)
    End Sub

    Protected Overrides ReadOnly Property Its印刷方向() As en.印刷_方向
        Get
            Return en.印刷_方向.縦
        End Get
    End Property

    Protected Overrides ReadOnly Property 印刷ドキュメント名() As String
        Get
            Return "全社協ガイドライン"
        End Get
    End Property
End Class
