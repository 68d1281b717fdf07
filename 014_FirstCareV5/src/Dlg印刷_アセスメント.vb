' Dialog for choosing a user (利用者) and one saved assessment record of the kind named by the
' constructor argument, then building print pages and opening a preview. The constructor fills the
' user combo from cached active users and preselects the shared selected-user key.
' List2MySelectList then loads that user's records, newest first, into the date combo. Changing
' the user writes the shared key and reloads the records. On OK the chosen record fills the shared
' m印刷処理.PrintDataListOfList, which is shown in a preview; DataList and the date combo must keep
' the same order, because the combo position indexes DataList.
Option Strict Off
Option Explicit On

Imports FCLib.印刷ライブラリ
Imports FCLib
Imports System.Linq

Public Class Dlg印刷_アセスメント
    Private DataKanni As New cデータ_簡易アセスメント
    Private DataGuideLine As New cデータ_ガイドライン00_基準

    Private DataList() As cデータ_基本

    Private 印刷対象 As String
    ''' <summary>
    ''' Taisyo is compared with these three strings to choose the source table, the record type and
    ''' the preview title.
    ''' </summary>
    Private m簡易 As String = "簡易"
    Private mガイドライン As String = "ガイドライン"
    Private m包括的自立支援 As String = "包括的自立支援"
    Public Sub New(ByVal Taisyo As String)
        Me.印刷対象 = Taisyo
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        With Me.cmb利用者リスト
            .Items.Clear()

            ' Only users that are not Nothing and have IsYuko set are listed, with simei as the
            ' display text and PK_Key as the internal key.
            For Each riyosya In mCashManager.mRiyosya
                If riyosya IsNot Nothing Then
                    If riyosya.IsYuko Then
                        Me.cmb利用者リスト.Items.Add(New cComboData(riyosya.simei, riyosya.PK_Key))
                    End If
                End If
            Next
            ' c_i counts positions because For Each gives no index; setting SelectedIndex on a
            ' match raises the change handler, which already loads the record list.
            Dim c_i = 0
            Dim cd As cComboData
            Dim IsSelected As Boolean
            For Each cd In Me.cmb利用者リスト.Items
                With cd
                    If .内部キー = mFirstCare_共通情報.Selected利用者Key Then
                        mFirstCare_共通情報.Selected利用者Key = .内部キー
                        Me.cmb利用者リスト.SelectedIndex = c_i
                        IsSelected = True
                        Exit For
                    End If
                End With
                c_i += 1
            Next
            ' When no item matches, the combo shows no user, but the record list still loads for
            ' the shared key as it stands.
            If IsSelected = False Then
                .SelectedIndex = -1
            End If

        End With
        List2MySelectList()
    End Sub

    Private Sub cmb利用者リスト_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb利用者リスト.SelectedIndexChanged
        Dim data = DirectCast(Me.cmb利用者リスト.SelectedItem, cComboData)
        If data IsNot Nothing Then
            ' A Nothing item, such as at index -1, leaves the shared key unchanged, yet the list
            ' is still reloaded for it.
            mFirstCare_共通情報.Selected利用者Key = data.内部キー
        End If
        List2MySelectList()
    End Sub


    ''' <summary>
    ''' Queries the selected user's rows from the table matching 印刷対象, ordered by 作成番号 descending,
    ''' and rebuilds the date combo in that order. For example, 作成番号 3 with format "0#" gives "03",
    ''' then a full-width space, then the Japanese-era date.
    ''' </summary>
    Private Sub List2MySelectList()

        Select Case 印刷対象
            Case m簡易
                DataList = cデータ_基本.MakeList(Of cデータ_簡易アセスメント)(FCLib.mAdo.TBL_ASESUMENTO, String.Format("[FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key), "[作成番号] desc", "", Nothing)
            Case mガイドライン
                DataList = cデータ_基本.MakeList(Of cデータ_ガイドライン00_基準)("T_アセスメント_ガイドライン00_メイン", String.Format("[FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key), "[作成番号] desc", "", Nothing)
            Case m包括的自立支援
                DataList = cデータ_基本.MakeList(Of cデータ_包括的自立支援プログラム_在宅の検討)("T_アセスメント_包括的自立支援_在宅医療の検討", String.Format("[FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key), "[作成番号] desc", "", Nothing)
        End Select

        With Me.cmb計画書1作成日
            .Text = ""
            .Items.Clear()
            For Each item In DataList
                Select Case 印刷対象
                    Case m簡易
                        Dim kanniData = TryCast(item, cデータ_簡易アセスメント)
                        ' The simple kind keeps 更新キー as the item key, and the other two kinds keep
                        ' 登録seq番号 as a string.
                        .Items.Add(New cComboData(Microsoft.VisualBasic.Format(kanniData.作成番号, "0#") & "　" & FCLib.fc.d日付関係.和暦YMD(kanniData.作成年月日, False), kanniData.更新キー))
                    Case mガイドライン
                        Dim guideLineData = TryCast(item, cデータ_ガイドライン00_基準)
                        .Items.Add(New cComboData(Microsoft.VisualBasic.Format(guideLineData.作成番号, "0#") & "　" & FCLib.fc.d日付関係.和暦YMD(guideLineData.作成年月日, False), CStr(guideLineData.登録seq番号)))
                    Case m包括的自立支援
                        Dim houkatsuData = TryCast(item, cデータ_包括的自立支援プログラム_在宅の検討)
                        .Items.Add(New cComboData(Microsoft.VisualBasic.Format(houkatsuData.作成番号, "0#") & "　" & FCLib.fc.d日付関係.和暦YMD(houkatsuData.作成年月日, False), CStr(houkatsuData.登録seq番号)))
                End Select
            Next
            ' The first item is the newest record because of the descending sort; when there are
            ' no rows, the combo stays empty.
            If .Items.Count > 0 Then
                .SelectedIndex = 0
            End If
        End With

    End Sub
    Private Sub cmb計画書1作成日_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb計画書1作成日.SelectedIndexChanged

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If mFirstCare_共通情報.Selected利用者Key = "" Then
            MsgBox("利用者が選択されていません。")
            Return
        End If
        ' This checks the loaded list rather than the combo selection.
        If DataList.Length = 0 Then
            MsgBox("アセスメントが選択されていません。")
            Return
        End If

        ' A fresh list on each OK keeps pages from an earlier print out of this preview.
        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
        Dim p As c印刷プレビュー
        Dim cb As FCLib.cComboData

        Dim taisyo As String = ""

        Select Case Me.印刷対象
            Case m簡易
                taisyo = "簡易アセスメント"
            Case mガイドライン
                taisyo = "全社協ガイドライン"
            Case m包括的自立支援
                taisyo = "包括的自立支援プログラム"
        End Select
        p = New c印刷プレビュー(FCLib.en.印刷_方向.縦向き, taisyo)

        cb = DirectCast(cmb計画書1作成日.SelectedItem, FCLib.cComboData)
        Select Case Me.印刷対象
            Case m簡易
                ' The record is taken from DataList by the combo's position, which depends on both
                ' sharing one order.
                Dim cbP = TryCast(DataList(Me.cmb計画書1作成日.SelectedIndex), cデータ_簡易アセスメント)
                cbP.PrintKeikakusyo(m印刷処理.PrintDataListOfList, False)

            Case mガイドライン
                Dim cbP = TryCast(DataList(Me.cmb計画書1作成日.SelectedIndex), cデータ_ガイドライン00_基準)
                Dim data認定調査票 = New cデータ_利用者情報_認定調査票
                ' Loads the same user's certification survey whose 作成番号 equals the record's
                ' 認定調査票No, for printing with it.
                data認定調査票.LoadData("", String.Format("[FK_利用者] ='{0}' And [作成番号] ='{1}'", cbP.FK_利用者, cbP.認定調査票No), "")

                mガイドライン_印刷.GuideLinePrintData(m印刷処理.PrintDataListOfList, cbP, data認定調査票)
            Case m包括的自立支援
                Dim cbP = TryCast(DataList(Me.cmb計画書1作成日.SelectedIndex), cデータ_包括的自立支援プログラム_在宅の検討)
                Abstractアセスメント_包括的自立支援プログラム.GoPrint(cbP)
        End Select
        ' Shows every page written to the shared list; for example, 3 pages give Show(0, 2).
        p.Show(0, m印刷処理.PrintDataListOfList.Count - 1)
        Me.Close()
    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
