' Prints the guideline assessment as one portrait document. It resolves the main record, loads the
' certification survey that record points to, and lets each section record append its cells to one
' shared cell list in a fixed order. Last, it stamps a footer on every page list it was given. The
' object passed to the constructor is reused when it is already of the needed type; otherwise each
' record is loaded with its 登録seq番号 filter.
Option Strict On
Option Explicit On

Imports FirstCareV5.cデータ_アセスメント_ガイドライン_基本
Imports FirstCareV5.CreatorBase
Imports FCLib.cLog
Imports FCLib
Imports FCLib.en

Public Class c印刷_アセスメント_全社協ガイドライン_実行メソッド
    Inherits Abstract印刷

    Private mデータ_基本 As Abstractデータ_アセスメント_ガイドライン
    Private m登録seq番号 As Integer


    Public Sub New(argデータ_基本 As Abstractデータ_アセスメント_ガイドライン, arg登録seq番号 As Integer)
        mデータ_基本 = argデータ_基本
        m登録seq番号 = arg登録seq番号
    End Sub


    ''' <summary>
    ''' Reuses the passed record when it is already a T; otherwise it creates a T and loads it with
    ''' the key filter. T must derive from Abstractデータ_アセスメント_ガイドライン, or the casts throw
    ''' InvalidCastException.
    ''' </summary>
    Private Sub Printガイドラインデータ(Of T As New)(
                    argデータ_ガイドライン As Abstractデータ_アセスメント_ガイドライン,
                    KeyString As String, ByRef pdList As List(Of c印刷_Cell), arg基準データ As cデータ_ガイドライン00_基準,
                    argデータ_認定調査 As cデータ_利用者情報_認定調査票)
        Dim grayColor As Color
        Dim printWidth As Short = CShort(m印刷処理.PrintableSize.Width)
        grayColor = Color.FromArgb(212, 212, 212)
        Dim ガイドライン_Obj As T


        If TypeOf argデータ_ガイドライン Is T Then
            'データ_基本 メイン の場合 ↓のif文の中は実行されない
            ガイドライン_Obj = CType(CObj(argデータ_ガイドライン), T)
        Else
            ガイドライン_Obj = New T
            CType(CObj(ガイドライン_Obj), Abstractデータ_アセスメント_ガイドライン).LoadData("", KeyString)
        End If

        CType(CObj(ガイドライン_Obj), Abstractデータ_アセスメント_ガイドライン).Printガイドライン(pdList, printWidth, grayColor, arg基準データ, argデータ_認定調査)

    End Sub

    Public Sub PrintAt設定ダイアログあり(arg印刷データ As List(Of List(Of c印刷_Cell)))

        doPrint各計画書毎の印刷(arg印刷データ)

    End Sub

    Protected Overrides Sub doPrint各計画書毎の印刷(arg印刷データ As List(Of List(Of c印刷_Cell)))
        Dim grayColor As Color
        Dim keyString As String = String.Format("[登録seq番号] = '{0}'", m登録seq番号)
        Dim データ_ガイドライン As cデータ_ガイドライン00_基準

        ' A passed main record is used as is. Any other type causes a fresh load from the main
        ' table, for example with the filter [登録seq番号] = '7' when m登録seq番号 is 7.
        If TypeOf (mデータ_基本) Is cデータ_ガイドライン00_基準 Then
            データ_ガイドライン = CType(mデータ_基本, cデータ_ガイドライン00_基準)
        Else
            データ_ガイドライン = New cデータ_ガイドライン00_基準
            データ_ガイドライン.LoadData("T_アセスメント_ガイドライン00_メイン", keyString)
        End If

        ' The survey is matched on the user key and on a 作成番号 equal to 認定調査票No, with quotes in the
        ' key doubled.
        Dim データ_認定調査票 As New cデータ_利用者情報_認定調査票
        データ_認定調査票.LoadData("", String.Format("[FK_利用者] ='{0}' And [作成番号] ='{1}'", Replace(データ_ガイドライン.FK_利用者, "'", "''"), データ_ガイドライン.認定調査票No))

        Dim pdList As List(Of c印刷_Cell)
        Dim printWidth As Short = CShort(m印刷処理.PrintableSize.Width)
        grayColor = Color.FromArgb(212, 212, 212)
        pdList = New List(Of c印刷_Cell)

        データ_ガイドライン.氏名 = Left(mCashManager.Get利用者情報(データ_ガイドライン.FK_利用者).simei, 10)
        ' These calls run after 氏名 has been cut to ten characters, which also changes the caller's
        ' object when that object is the main record itself. The order of the calls sets the order
        ' of cells in pdList, with the N06 sections placed between 05 and 07.
        Printガイドラインデータ(Of cデータ_ガイドライン01_フェースシート)(mデータ_基本, keyString, pdList, データ_ガイドライン, データ_認定調査票)
        Printガイドラインデータ(Of cデータ_ガイドライン02_家族状況)(mデータ_基本, keyString, pdList, データ_ガイドライン, データ_認定調査票)
        Printガイドラインデータ(Of cデータ_ガイドライン03_サービス利用)(mデータ_基本, keyString, pdList, データ_ガイドライン, データ_認定調査票)
        Printガイドラインデータ(Of cデータ_ガイドライン04_住居の状況)(mデータ_基本, keyString, pdList, データ_ガイドライン, データ_認定調査票)
        Printガイドラインデータ(Of cデータ_ガイドライン05_健康状態)(mデータ_基本, keyString, pdList, データ_ガイドライン, データ_認定調査票)
        Printガイドラインデータ(Of cデータ_ガイドラインN0601_基本動作)(mデータ_基本, keyString, pdList, データ_ガイドライン, データ_認定調査票)
        Printガイドラインデータ(Of cデータ_ガイドラインN0602_生活機能)(mデータ_基本, keyString, pdList, データ_ガイドライン, データ_認定調査票)
        Printガイドラインデータ(Of cデータ_ガイドラインN0603_認知精神)(mデータ_基本, keyString, pdList, データ_ガイドライン, データ_認定調査票)
        Printガイドラインデータ(Of cデータ_ガイドラインN0604_社会生活力)(mデータ_基本, keyString, pdList, データ_ガイドライン, データ_認定調査票)
        Printガイドラインデータ(Of cデータ_ガイドラインN0605_医療健康)(mデータ_基本, keyString, pdList, データ_ガイドライン, データ_認定調査票)
        Printガイドラインデータ(Of cデータ_ガイドライン07_全体のまとめ_Main)(mデータ_基本, keyString, pdList, データ_ガイドライン, データ_認定調査票)
        Printガイドラインデータ(Of cデータ_ガイドライン08_１日の予定)(mデータ_基本, keyString, pdList, データ_ガイドライン, データ_認定調査票)

        ' Footers are numbered from 1: the first page list gets 1, the second gets 2, and so on.
        For i As Integer = 0 To arg印刷データ.Count - 1
            mガイドライン_印刷.PrintガイドラインFooter(arg印刷データ(i), データ_ガイドライン, i + 1)
        Next

    End Sub


    Protected Overrides ReadOnly Property Its印刷方向() As FCLib.en.印刷_方向
        Get
            Return FCLib.en.印刷_方向.Portret
        End Get
    End Property

    Protected Overrides ReadOnly Property 印刷ドキュメント名() As String
        Get
            Return "全社協ガイドライン"
        End Get
    End Property


End Class
