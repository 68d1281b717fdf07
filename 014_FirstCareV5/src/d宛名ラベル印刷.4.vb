' Holds helpers for a form that fill the staff and service drop-downs, rebuild the client grid,
' and test whether an office code is the company's own for a given service code. fc自社判定 and
' SetServiceList both read the per-service own-office code fields on mCashManager.mJisyaJoho.
' SetTantoshaList rebuilds the staff list and tries to reselect the previous staff member. When
' that member is no longer present, it calls SelectRiyoshaBaseData. SelectRiyoshaBaseData always
' makes tblRiyosha anew from tblRiyoshaORG, so changes made to the previous tblRiyosha rows are
' not carried over.
Option Explicit On

Imports FCLib

Partial Public Class d宛名ラベル印刷
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns True only when pService is one of the listed service codes and the own-office code
    ''' stored for that service equals pJigyoshoCode. An unlisted code such as "18" falls to Case
    ''' Else and returns False without comparing anything.
    ''' </summary>
    Private Function fc自社判定(pService As String, pJigyoshoCode As String) As Boolean
        Select Case pService
            Case "11"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_11.Equals(pJigyoshoCode)
            Case "12"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_12.Equals(pJigyoshoCode)
            Case "13"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_13.Equals(pJigyoshoCode)
            Case "14"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_14.Equals(pJigyoshoCode)
            Case "15"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_15.Equals(pJigyoshoCode)
            Case "16"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_16.Equals(pJigyoshoCode)
            Case "17"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_17.Equals(pJigyoshoCode)
            Case "21"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_21.Equals(pJigyoshoCode)
            Case "22"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_22.Equals(pJigyoshoCode)
            Case "24"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_24.Equals(pJigyoshoCode)
            Case "25"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_25.Equals(pJigyoshoCode)
            Case "31"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_31.Equals(pJigyoshoCode)
            Case "34"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_34.Equals(pJigyoshoCode)
            Case "43"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_43.Equals(pJigyoshoCode)
            Case "46"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_46.Equals(pJigyoshoCode)
            Case "61"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_61.Equals(pJigyoshoCode)
            Case "62"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_62.Equals(pJigyoshoCode)
            Case "63"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_63.Equals(pJigyoshoCode)
            Case "64"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_64.Equals(pJigyoshoCode)
            Case "65"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_65.Equals(pJigyoshoCode)
            Case "66"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_66.Equals(pJigyoshoCode)
            Case "67"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_67.Equals(pJigyoshoCode)
            Case "68"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_68.Equals(pJigyoshoCode)
            Case "69"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_69.Equals(pJigyoshoCode)
            Case "71"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_71.Equals(pJigyoshoCode)
            Case "72"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_72.Equals(pJigyoshoCode)
            Case "73"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_73.Equals(pJigyoshoCode)
            Case "74"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_74.Equals(pJigyoshoCode)
            Case "75"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_75.Equals(pJigyoshoCode)
            Case "76"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_76.Equals(pJigyoshoCode)
            Case "77"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_77.Equals(pJigyoshoCode)
            Case "78"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_78.Equals(pJigyoshoCode)
            Case "79"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_79.Equals(pJigyoshoCode)
            Case "A1"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_A1.Equals(pJigyoshoCode)
            Case "A2"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_A2.Equals(pJigyoshoCode)
            Case "A3"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_A3.Equals(pJigyoshoCode)
            Case "A4"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_A4.Equals(pJigyoshoCode)
            Case "A5"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_A5.Equals(pJigyoshoCode)
            Case "A6"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_A6.Equals(pJigyoshoCode)
            Case "A7"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_A7.Equals(pJigyoshoCode)
            Case "A8"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_A8.Equals(pJigyoshoCode)
            Case "AF"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_AF.Equals(pJigyoshoCode)
            ' "99" is its own case, not a catch-all; every code not listed above still ends in
            ' Case Else.
            Case "99"
                Return mCashManager.mJisyaJoho.自己_PK_事業所_99.Equals(pJigyoshoCode)
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Rebuilds CmbTantosha from tblTantosha and, when IsRestore is True, tries to reselect the
    ''' staff member chosen before the rebuild.
    ''' </summary>
    Private Sub SetTantoshaList(Optional IsRestore As Boolean = True)
        Dim StrSelectName As String = ""
        Dim StrSelectCode As String = ""

        ' In 居住 mode the current choice is not captured, so both strings stay empty and the
        ' restore step after the rebuild is skipped.
        If fc.Is居住モード Then
        Else
            '-----------------------------------------
            '現在選択している登録者を選択
            '-----------------------------------------
            If Me.CmbTantosha.SelectedIndex > 0 Then
                ' Index 0 is the "(全員)" entry, so only a real staff member is remembered. Both the
                ' name and the key are kept, so two staff with the same name can still be told
                ' apart.
                StrSelectName = Me.CmbTantosha.Text
                StrSelectCode = CType((Me.CmbTantosha.SelectedItem), cComboData).内部キー.ToString
            End If
        End If
        '-----------------------------------------
        '職員一覧の設定
        '-----------------------------------------
        Me.CmbTantosha.Items.Clear()
        ' "(全員)" is always added first and is built without a code argument, which is why the
        ' restore loop checks 内部キー for Nothing before comparing it.
        Me.CmbTantosha.Items.Add(New cComboData("(全員)"))

        ' When tblTantosha is Nothing or has no rows, the list ends up holding only "(全員)".
        If Not IsNothing(tblTantosha) AndAlso tblTantosha.Rows.Count > 0 Then
            Dim dv As New DataView(tblTantosha)
            ' Sorting by カナ名 orders staff by reading rather than by their row order in the table.
            dv.Sort = "カナ名"


            Dim drv As DataRowView
            For Each drv In dv
                ' A DBNull name or code becomes "", so a row without a code still gets an entry,
                ' with an empty key.
                Me.CmbTantosha.Items.Add(New cComboData(IIf(IsDBNull(drv("氏名")), "", (drv("氏名"))).ToString,
                                                        IIf(IsDBNull(drv("職員コード")), "", (drv("職員コード"))).ToString))
            Next
        End If
        ' Defaults to "(全員)" first; it stays selected whenever no earlier choice is restored.
        Me.CmbTantosha.SelectedItem = Me.CmbTantosha.Items(0)
        If IsRestore AndAlso
            Not StrSelectName.Equals("") Then
            Dim IsFinned As Boolean = False
            Dim idx As Integer
            For idx = 0 To Me.CmbTantosha.Items.Count - 1
                ' Matches on both the item text and the code. For example, if two staff share a
                ' name with codes 101 and 102 and 102 was saved, only the second one is
                ' reselected.
                If CmbTantosha.Items(idx).ToString.Equals(StrSelectName) AndAlso
                   Not IsNothing(CType(Me.CmbTantosha.Items(idx), cComboData).内部キー) AndAlso
                   CType(Me.CmbTantosha.Items(idx), cComboData).内部キー.ToString.Equals(StrSelectCode) Then
                    Me.CmbTantosha.SelectedItem = Me.CmbTantosha.Items(idx)
                    IsFinned = True
                    Exit For
                End If
            Next
            ' If the earlier staff member is missing from the rebuilt list, the selection remains
            ' "(全員)" and the client grid is rebuilt through SelectRiyoshaBaseData.
            If Not IsFinned Then
                SelectRiyoshaBaseData()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills CmbService and dcServiceList with the same service names, listing only services for
    ''' which the company has at least one own-office code.
    ''' </summary>
    Private Sub SetServiceList()
        ' A new dictionary replaces the old one on each call, so names from an earlier call never
        ' linger; its keys are the same strings added to the combo.
        dcServiceList = New Dictionary(Of String, cServiceData)

        CmbService.Items.Clear()
        ' "全サービス" always sits at index 0 and has no dictionary entry.
        CmbService.Items.Add("全サービス")

        ' A service is listed when any one of its own-office code fields is non-empty; e.g. with
        ' only 自己_PK_事業所_A3 set, 訪問介護 is still listed. Each name is added at most once per call,
        ' so Dictionary.Add never meets a duplicate key.
        If Not mCashManager.mJisyaJoho.自己_PK_事業所_11.Equals("") OrElse
           Not mCashManager.mJisyaJoho.自己_PK_事業所_A1.Equals("") OrElse
           Not mCashManager.mJisyaJoho.自己_PK_事業所_A2.Equals("") OrElse
           Not mCashManager.mJisyaJoho.自己_PK_事業所_A3.Equals("") OrElse
           Not mCashManager.mJisyaJoho.自己_PK_事業所_A4.Equals("") Then
            CmbService.Items.Add("訪問介護")
            dcServiceList.Add("訪問介護", New cServiceData("訪問介護"))
        End If
        If (Not mCashManager.mJisyaJoho.自己_PK_事業所_12.Equals("")) OrElse
           (Not mCashManager.mJisyaJoho.自己_PK_事業所_62.Equals("")) Then
            CmbService.Items.Add("訪問入浴")
            dcServiceList.Add("訪問入浴", New cServiceData("訪問入浴"))
        End If
        If (Not mCashManager.mJisyaJoho.自己_PK_事業所_13.Equals("")) OrElse
           (Not mCashManager.mJisyaJoho.自己_PK_事業所_63.Equals("")) Then
            CmbService.Items.Add("訪問看護")
            dcServiceList.Add("訪問看護", New cServiceData("訪問看護"))
        End If
        If (Not mCashManager.mJisyaJoho.自己_PK_事業所_14.Equals("")) OrElse
           (Not mCashManager.mJisyaJoho.自己_PK_事業所_64.Equals("")) Then
            CmbService.Items.Add("訪問リハビリ")
            dcServiceList.Add("訪問リハビリ", New cServiceData("訪問リハビリ"))
        End If
        If Not mCashManager.mJisyaJoho.自己_PK_事業所_15.Equals("") OrElse
           Not mCashManager.mJisyaJoho.自己_PK_事業所_A5.Equals("") OrElse
           Not mCashManager.mJisyaJoho.自己_PK_事業所_A6.Equals("") OrElse
           Not mCashManager.mJisyaJoho.自己_PK_事業所_A7.Equals("") OrElse
           Not mCashManager.mJisyaJoho.自己_PK_事業所_A8.Equals("") Then
            CmbService.Items.Add("通所介護")
            dcServiceList.Add("通所介護", New cServiceData("通所介護"))
        End If
        If (Not mCashManager.mJisyaJoho.自己_PK_事業所_16.Equals("")) OrElse
           (Not mCashManager.mJisyaJoho.自己_PK_事業所_66.Equals("")) Then
            CmbService.Items.Add("通所リハビリ")
            dcServiceList.Add("通所リハビリ", New cServiceData("通所リハビリ"))
        End If
        If (Not mCashManager.mJisyaJoho.自己_PK_事業所_17.Equals("")) OrElse
           (Not mCashManager.mJisyaJoho.自己_PK_事業所_67.Equals("")) Then
            CmbService.Items.Add("福祉用具貸与")
            dcServiceList.Add("福祉用具貸与", New cServiceData("福祉用具貸与"))
        End If
        If (Not mCashManager.mJisyaJoho.自己_PK_事業所_72.Equals("")) OrElse
           (Not mCashManager.mJisyaJoho.自己_PK_事業所_74.Equals("")) Then
            CmbService.Items.Add("認知症対応型通所介護")
            dcServiceList.Add("認知症対応型通所介護", New cServiceData("認知症対応型通所介護"))
        End If
        If (Not mCashManager.mJisyaJoho.自己_PK_事業所_31.Equals("")) OrElse
           (Not mCashManager.mJisyaJoho.自己_PK_事業所_34.Equals("")) Then
            CmbService.Items.Add("居宅療養管理指導")
            dcServiceList.Add("居宅療養管理指導", New cServiceData("居宅療養管理指導"))
        End If
        If (Not mCashManager.mJisyaJoho.自己_PK_事業所_71.Equals("")) Then
            CmbService.Items.Add("夜間対応型訪問介護")
            dcServiceList.Add("夜間対応型訪問介護", New cServiceData("夜間対応型訪問介護"))
        End If
        If (Not mCashManager.mJisyaJoho.自己_PK_事業所_76.Equals("")) Then
            CmbService.Items.Add("定期巡回・随時対応型訪問介護")
            dcServiceList.Add("定期巡回・随時対応型訪問介護", New cServiceData("定期巡回・随時対応型訪問介護"))
        End If
        ' Four different code fields all lead to this single entry; it is added once even if
        ' several of them are set.
        If (Not mCashManager.mJisyaJoho.自己_PK_事業所_68.Equals("")) OrElse
           (Not mCashManager.mJisyaJoho.自己_PK_事業所_73.Equals("")) OrElse
           (Not mCashManager.mJisyaJoho.自己_PK_事業所_69.Equals("")) OrElse
           (Not mCashManager.mJisyaJoho.自己_PK_事業所_75.Equals("")) Then
            CmbService.Items.Add("小規模多機能型居宅介護")
            dcServiceList.Add("小規模多機能型居宅介護", New cServiceData("小規模多機能型居宅介護"))
        End If
        If (Not mCashManager.mJisyaJoho.自己_PK_事業所_77.Equals("")) OrElse
           (Not mCashManager.mJisyaJoho.自己_PK_事業所_79.Equals("")) Then
            CmbService.Items.Add("看護小規模多機能")
            dcServiceList.Add("看護小規模多機能", New cServiceData("看護小規模多機能"))
        End If
        If (Not mCashManager.mJisyaJoho.自己_PK_事業所_78.Equals("")) Then
            CmbService.Items.Add("地域密着型通所介護")
            dcServiceList.Add("地域密着型通所介護", New cServiceData("地域密着型通所介護"))
        End If
        ' Resets the selection to "全サービス" after the rebuild, so the combo never ends up without a
        ' selected item.
        CmbService.SelectedItem = CmbService.Items(0)
    End Sub

    ''' <summary>
    ''' Rebuilds tblRiyosha and the grid's view from the untouched tblRiyoshaORG, sorted by カナ名.
    ''' </summary>
    Private Sub SelectRiyoshaBaseData()
        Dim dv As DataView = New DataView(tblRiyoshaORG)
        Dim strFilter As String = ""

        dv.Sort = "カナ名"

        ' Unless ChkMukoPrint is checked, only rows with 有効 = 1 are kept; checking it brings the
        ' rows with other 有効 values back in.
        If ChkMukoPrint.Checked = False Then
            dv.RowFilter = "有効 = 1"
        End If

        ' ToTable copies the sorted, filtered rows into a new DataTable, so tblRiyoshaORG keeps
        ' every row and can be filtered again on the next call.
        tblRiyosha = dv.ToTable

        ' The grid is bound to a fresh view over the new table, not to the temporary view used for
        ' filtering.
        vwRiyosha = New DataView(tblRiyosha)
        DgvRiyosha.DataSource = vwRiyosha
        ' The button label is reset to its check-all wording because the grid now shows newly
        ' built rows.
        btnSelect.Text = "全員にチェックを入れる"
    End Sub
End Class
