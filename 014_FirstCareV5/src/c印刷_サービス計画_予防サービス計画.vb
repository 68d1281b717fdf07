' Prints the preventive service plan documents chosen in a print dialog by appending pages, each a
' list of c印刷_Cell, to the inherited m印刷処理.PrintDataListOfList. The dialog field is created in
' Create印刷Dialog and read by every other member, so that override must run before them.
' InvokeLoad時Controlセット restores saved choices into the dialog, and InvokeDlg印刷Screen2Field writes
' them back to PropIni, PropIni_ and PropRes. m印刷処理.IsA3 is set from the dialog, read for page
' orientation and for placing the creation-date stamp, and reset to False after DoPrint.
Imports FCLib
Imports FirstCareV5.ShareFunction
Imports FirstCareV5.cDataModel
Public Class c印刷_サービス計画_予防サービス計画
    Inherits Abstract印刷_計画書関連_作成リストあり_サービス計画書系
    ''' <summary>
    ''' Stays Nothing until Create印刷Dialog runs; accessing it from any other member before that
    ''' throws NullReferenceException.
    ''' </summary>
    Private m印刷ダイアログ As Dlg印刷_サービス計画_予防サービス計画


    Public Sub New(ParentFom As Form, argFK_利用者 As String, argArray作成状況リスト() As cデータ_基本, argSelected作成状況リストIndex As Integer, argTargetデータ As cデータ_基本, argKeyOf関連データ As Integer)
        MyBase.New("サービス計画書の計画作成（変更）日", ParentFom, argFK_利用者, argArray作成状況リスト, argSelected作成状況リストIndex, argTargetデータ, argKeyOf関連データ)
    End Sub
    Protected Overrides Sub Create印刷Dialog()
        m印刷ダイアログ = New Dlg印刷_サービス計画_予防サービス計画
    End Sub

    Protected Overrides ReadOnly Property Dlg印刷ダイアログ_作成リストあり_サービス計画書系 As AbstractDlg印刷_計画書関連_作成リストあり_サービス計画書系
        Get
            Return m印刷ダイアログ
        End Get
    End Property

    ''' <summary>
    ''' T is the base-info record whose primary key equals mKeyOf関連データ, and each section record is
    ''' filtered by the same value as its foreign key. Each section appends one or more pages, then
    ''' stamps a creation date on the pages it added.
    ''' </summary>
    Protected Overrides Sub doPrint各計画書毎の印刷(ByVal arg印刷データ As System.Collections.Generic.List(Of System.Collections.Generic.List(Of c印刷_Cell)))
        Dim D = m印刷ダイアログ

        Dim T As cデータ_予防計画書_基本情報1 = Getデータ_基本(Of cデータ_予防計画書_基本情報1)(String.Format("[PK_計画_基準] = '{0}'", mKeyOf関連データ))

        Dim sqlWhere As String = String.Format("[FK_計画_基準] = '{0}'", mKeyOf関連データ)


        ' On the list tab with A3 selected, only the support plan table is printed, and every
        ' section checkbox is ignored.
        If Run.MinorNo = en.タブシート_番号.居宅サービス計画書_一覧 And D.rb支援計画表印刷_A3.Checked Then
            Dim D1 As cデータ_予防計画書_支援計画表 = Getデータ_基本(Of cデータ_予防計画書_支援計画表)(sqlWhere)
            ' Saving the page count before the call lets the loop stamp each page that call added:
            ' if the list held 2 pages and the call added 3, i runs from 2 to 4.
            Dim Before = m印刷処理.PrintDataListOfList.Count
            If D.chk支援計画表_行整列.Checked Then
                D1.PrintA3_各行を揃えて印刷(1, m印刷処理.PrintDataListOfList, T)
            Else
                D1.PrintA3_通常(1, m印刷処理.PrintDataListOfList, T)
            End If
            For i = Before To m印刷処理.PrintDataListOfList.Count - 1
                ' Uses the draft creation date when that setting is on, otherwise the configured
                ' out-of-frame date.
                print枠外作成年月日(m印刷処理.PrintDataListOfList(i), m印刷処理.PrintableSize.Width, If(PropIni_.Is予防サービス計画印刷_原案作成日を印刷, T.原案作成日, PropRes.印刷設定_居宅サービス計画_枠外作成年月日))
            Next
        Else
            If D.chk基本情報1.Checked Then
                Dim Columnデータ2 As cデータ_予防_基本チェックリスト = Getデータ_基本(Of cデータ_予防_基本チェックリスト)(sqlWhere)
                T.PrintKeikakusyo(1, m印刷処理.PrintDataListOfList, Columnデータ2)
                ' Only the last page is stamped, so a section that spans several pages gets the
                ' date once.
                print枠外作成年月日(m印刷処理.PrintDataListOfList.Last, m印刷処理.PrintableSize.Width, PropRes.印刷設定_居宅サービス計画_枠外作成年月日)
            End If

            If D.chk基本情報2.Checked Then
                Dim Columnデータ3 As cデータ_予防計画書_基本情報2 = Getデータ_基本(Of cデータ_予防計画書_基本情報2)(sqlWhere)
                Columnデータ3.PrintKeikakusyo(1, m印刷処理.PrintDataListOfList, T)
                print枠外作成年月日(m印刷処理.PrintDataListOfList.Last, m印刷処理.PrintableSize.Width, PropRes.印刷設定_居宅サービス計画_枠外作成年月日)
            End If
            If D.chk基本チェックリスト.Checked Then
                Dim Columnデータ4 As cデータ_予防_基本チェックリスト = Getデータ_基本(Of cデータ_予防_基本チェックリスト)(sqlWhere)
                Columnデータ4.PrintKeikakusyo(1, m印刷処理.PrintDataListOfList, T)
                print枠外作成年月日(m印刷処理.PrintDataListOfList.Last, m印刷処理.PrintableSize.Width, PropRes.印刷設定_居宅サービス計画_枠外作成年月日)
            End If
            If D.chk支援計画表.Checked Then
                Dim Columnデータ4 As cデータ_予防計画書_支援計画表 = Getデータ_基本(Of cデータ_予防計画書_支援計画表)(sqlWhere)
                ' The data object carries the A3 flag itself, in addition to the choice of print
                ' method below.
                Columnデータ4.isA3印刷 = D.rb支援計画表印刷_A3.Checked
                Dim Before = m印刷処理.PrintDataListOfList.Count
                If D.rb支援計画表印刷_A3.Checked Then
                    If D.chk支援計画表_行整列.Checked Then
                        Columnデータ4.PrintA3_各行を揃えて印刷(1, m印刷処理.PrintDataListOfList, T)
                    Else
                        Columnデータ4.PrintA3_通常(1, m印刷処理.PrintDataListOfList, T)
                    End If
                Else
                    ' The A4 layout comes from the saved setting, which InvokeDlg印刷Screen2Field
                    ' writes from the radio buttons. When both layouts are wanted, the three-sheet
                    ' split is appended before the two-sheet split.
                    Select Case PropRes.Dlg予防計画書_支援計画表_印刷形式
                        Case DataModel.en計画書_支援計画表_印刷形式.A4二枚
                            Columnデータ4.PrintA4_二枚分割(1, m印刷処理.PrintDataListOfList, T)
                        Case DataModel.en計画書_支援計画表_印刷形式.A4三枚
                            Columnデータ4.PrintA4_三枚分割(1, m印刷処理.PrintDataListOfList, T)
                        Case DataModel.en計画書_支援計画表_印刷形式.A4三枚と二枚両方
                            Columnデータ4.PrintA4_三枚分割(1, m印刷処理.PrintDataListOfList, T)
                            Columnデータ4.PrintA4_二枚分割(1, m印刷処理.PrintDataListOfList, T)
                    End Select
                End If
                For i = Before To m印刷処理.PrintDataListOfList.Count - 1
                    print枠外作成年月日(m印刷処理.PrintDataListOfList(i), m印刷処理.PrintableSize.Width, If(PropIni_.Is予防サービス計画印刷_原案作成日を印刷, T.原案作成日, PropRes.印刷設定_居宅サービス計画_枠外作成年月日))
                Next

            End If
            If D.chk週間計画表.Checked Then

                '週単位以外のサービス
                Dim Wk週間計画表 As cデータ_計画書_計画書3

                ' Reuses the caller's target data when it is already a weekly plan; otherwise it
                ' loads that plan from the two weekly-plan tables by the plan key.
                If PrintTargetData IsNot Nothing AndAlso TypeOf PrintTargetData Is cデータ_計画書_計画書3 Then
                    Wk週間計画表 = PrintTargetData
                Else
                    Wk週間計画表 = New cデータ_計画書_計画書3("T_サービス計画_予防_週間計画表01_基本", "T_サービス計画_予防_週間計画表02_スケジュール")
                    Wk週間計画表.LoadData("", String.Format("[FK_計画_基準] = '{0}'", T.PK_計画_基準))
                    With fc.AdoObj_Seq
                        ' The non-weekly services text is read with a separate query and decoded
                        ' before it is stored on the loaded plan.
                        .GetRs(String.Format("Select [週単位以外のサービス] From [{0}] {1} [FK_計画_基準] = '{2}'", "T_サービス計画_予防_週間計画表01_基本", AdoMakeSqlWhere("", False), T.PK_計画_基準))
                        Wk週間計画表.週単位以外のサービス = fc.s文字関係.DecodeChar(.GetString("週単位以外のサービス"), True)
                    End With
                End If

                ' Looks up the facility in the cache using T.包括_名称 as the key and passes one of
                ' its names to the weekly sheet.
                Dim S As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(T.包括_名称)
                Wk週間計画表.Print週間計画書(T.利用者氏名, T.利用者性別, T.計画基準日, T.計画書番号, S.GetKobetuMeisyo(46), m印刷処理.PrintDataListOfList)

                print枠外作成年月日(m印刷処理.PrintDataListOfList.Last, m印刷処理.PrintableSize.Width, If(PropIni_.Is予防サービス計画印刷_原案作成日を印刷, T.原案作成日, PropRes.印刷設定_居宅サービス計画_枠外作成年月日))

            End If

            If D.chkサービス評価表.Checked Then
                Dim Columnデータ4 As cデータ_予防計画書_サービス評価表 = Getデータ_基本(Of cデータ_予防計画書_サービス評価表)(sqlWhere)
                Dim Before = m印刷処理.PrintDataListOfList.Count
                Columnデータ4.PrintKeikakusyo(1, m印刷処理.PrintDataListOfList, T)
                For i = Before To m印刷処理.PrintDataListOfList.Count - 1
                    print枠外作成年月日(m印刷処理.PrintDataListOfList(i), m印刷処理.PrintableSize.Width, PropRes.印刷設定_居宅サービス計画_枠外作成年月日)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resetting IsA3 after printing means a later job starts in A4 mode unless
    ''' InvokeDlg印刷Screen2Field sets it again.
    ''' </summary>
    Public Overrides Sub DoPrint()
        MyBase.DoPrint()
        m印刷処理.IsA3 = False
    End Sub
    ''' <summary>
    ''' Adds one right- and bottom-aligned 8-point cell at the top right of the given page, reading
    ''' "作成年月日" followed by the date in Japanese era form.
    ''' </summary>
    Private Sub print枠外作成年月日(pdList As List(Of c印刷_Cell), printwidth As Integer, wakugaiDate As DateTime)

        Dim c As New c印刷_Cell
        With c
            ' A null date adds no cell, so a page without a date stays unchanged.
            If isNullDate(wakugaiDate) Then
                Exit Sub
            End If
        End With

        c = New c印刷_Cell
        pdList.Add(c)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = False

            .Text1 = "作成年月日　" & fc.d日付関係.__和暦YMD_MyDate内部用(wakugaiDate, "")


            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Right
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.Bottom

            .width = 570
            ' Right-aligns the 570-wide cell to the printable width: a width of 1100 gives left
            ' 530, and in A3 mode 330.
            .left = printwidth - .width
            If m印刷処理.IsA3 Then 'A３用調整
                .left -= 200
            End If

            .top = 0
            .height = 35
        End With

    End Sub
    ''' <summary>
    ''' One orientation applies to the whole job: landscape for A3 or when the weekly or evaluation
    ''' sheet is checked, otherwise portrait.
    ''' </summary>
    Protected Overrides ReadOnly Property Its印刷方向 As FCLib.en.印刷_方向
        Get
            With m印刷ダイアログ
                If m印刷処理.IsA3 Then
                    Return FCLib.en.印刷_方向.横
                End If
                If .chk週間計画表.Checked OrElse .chkサービス評価表.Checked Then
                    Return FCLib.en.印刷_方向.横
                Else
                    Return FCLib.en.印刷_方向.縦
                End If
            End With
        End Get
    End Property

    ''' <summary>
    ''' 作成状況リストcombodataの設定
    ''' 　下記をオーバーライドすること
    ''' </summary>
    ''' <param name="TargetData"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function make作成状況リストcombodata(TargetData As cデータ_基本) As FCLib.cComboData
        ' The cast throws InvalidCastException if TargetData is not a base-info record. Display
        ' text is the plan number padded by "0#" (3 becomes "03"), a full-width space and the era
        ' date; the value is the plan key.
        Dim dbdata As cデータ_予防計画書_基本情報1 = CType(TargetData, cデータ_予防計画書_基本情報1)
        Return New FCLib.cComboData(Format(dbdata.計画書番号, "0#") & "　" & fc.d日付関係.和暦YMD(dbdata.計画基準日), CStr(dbdata.PK_計画_基準))
    End Function

    Protected Overrides ReadOnly Property 印刷ドキュメント名 As String
        Get
            Return ("予防サービス計画書")
        End Get
    End Property

    ''' <summary>
    ''' After the base setup, unchecks and disables every section checkbox and option, then restores
    ''' the saved font, layout, consent and stamp choices.
    ''' </summary>
    Protected Overrides Sub InvokeLoad時Controlセット()
        MyBase.InvokeLoad時Controlセット()
        With m印刷ダイアログ

            .chk基本情報1.Checked = False
            .chk基本情報2.Checked = False
            .chk基本チェックリスト.Checked = False
            .chk週間計画表.Checked = False
            .chk支援計画表.Checked = False
            .chkサービス評価表.Checked = False
            .chk基本情報1.Enabled = False
            .chk基本情報2.Enabled = False
            .chk基本チェックリスト.Enabled = False
            .chk週間計画表.Enabled = False
            .chk支援計画表.Enabled = False
            .chkサービス評価表.Enabled = False
            .chk原案として印刷.Enabled = False
            .chk原案作成日を印刷.Enabled = False
            .chk週間計画表_利用者同意署名有.Enabled = False
            .chk支援計画表_包括確認印に名称なし.Enabled = False
            .gb支援計画印刷形式.Enabled = False
            .chk週間計画表_利用者同意署名有.Checked = PropIni.計画書_予防_利用者同意欄印刷
            .txt同意欄文章.Enabled = False

            If PropIni.計画書_予防_支援計画フォント大 Then
                .rb支援計画表_フォント大.Checked = True
            Else
                .rb支援計画表_フォント小.Checked = True
            End If
            Select Case PropRes.Dlg予防計画書_支援計画表_印刷形式
                Case DataModel.en計画書_支援計画表_印刷形式.A4三枚
                    .rb支援計画表印刷_A4三枚.Checked = True
                Case DataModel.en計画書_支援計画表_印刷形式.A4二枚
                    .rb支援計画表印刷_A4二枚.Checked = True
                Case DataModel.en計画書_支援計画表_印刷形式.A4三枚と二枚両方
                    .rb支援計画表印刷_A4三枚と二枚両方.Checked = True
                Case DataModel.en計画書_支援計画表_印刷形式.A3
                    .rb支援計画表印刷_A3.Checked = True
                Case Else
                    ' Any unrecognised stored layout falls back to A3.
                    .rb支援計画表印刷_A3.Checked = True
            End Select

            .chk支援計画表_包括確認印に名称なし.Checked = PropIni.予防支援計画表_確認印印刷しない
            ' Handlers are attached only after the saved layout is restored, so restoring it does
            ' not run them.
            AddHandler .rb支援計画表印刷_A4三枚.CheckedChanged, AddressOf EventHandlerA4印刷CheckChanged
            AddHandler .rb支援計画表印刷_A4二枚.CheckedChanged, AddressOf EventHandlerA4印刷CheckChanged
            AddHandler .rb支援計画表印刷_A4三枚と二枚両方.CheckedChanged, AddressOf EventHandlerA4印刷CheckChanged
            AddHandler .rb支援計画表印刷_A3.CheckedChanged, AddressOf EventHandlerA3印刷CheckChanged

            ' Row alignment applies only to A3, so it starts enabled only when A3 is selected.
            .chk支援計画表_行整列.Enabled = .rb支援計画表印刷_A3.Checked

        End With
        Load時Controlセット_同意欄文章()
    End Sub
    ''' <summary>
    ''' Copies the dialog choices back into the settings after the base class has done its own
    ''' copying.
    ''' </summary>
    Protected Overrides Sub InvokeDlg印刷Screen2Field()
        MyBase.InvokeDlg印刷Screen2Field()
        With m印刷ダイアログ
            PropIni.計画書_予防_利用者同意欄印刷 = .chk週間計画表_利用者同意署名有.Checked
            PropIni.予防支援計画表_確認印印刷しない = .chk支援計画表_包括確認印に名称なし.Checked
            ' IsA3 changes only when the support table is both enabled and checked; otherwise it
            ' keeps its previous value.
            If .chk支援計画表.Enabled And .chk支援計画表.Checked Then
                m印刷処理.IsA3 = .rb支援計画表印刷_A3.Checked
                PropIni.予防支援計画表_A3行整列 = .chk支援計画表_行整列.Checked
            End If

            ' Select Case True stores the layout of the first checked radio button in the order
            ' listed.
            Select Case True
                Case .rb支援計画表印刷_A4三枚.Checked
                    PropRes.Dlg予防計画書_支援計画表_印刷形式 = DataModel.en計画書_支援計画表_印刷形式.A4三枚
                Case .rb支援計画表印刷_A4二枚.Checked
                    PropRes.Dlg予防計画書_支援計画表_印刷形式 = DataModel.en計画書_支援計画表_印刷形式.A4二枚
                Case .rb支援計画表印刷_A4三枚と二枚両方.Checked
                    PropRes.Dlg予防計画書_支援計画表_印刷形式 = DataModel.en計画書_支援計画表_印刷形式.A4三枚と二枚両方
                Case .rb支援計画表印刷_A3.Checked
                    PropRes.Dlg予防計画書_支援計画表_印刷形式 = DataModel.en計画書_支援計画表_印刷形式.A3
            End Select

            PropIni.計画書_予防_支援計画フォント大 = .rb支援計画表_フォント大.Checked
            PropIni_.Is予防サービス計画印刷_原案印刷 = .chk原案として印刷.Checked
            PropIni_.Is予防サービス計画印刷_原案作成日を印刷 = .chk原案作成日を印刷.Checked

        End With
    End Sub

    ''' <summary>
    ''' In A3 mode the three basic-info boxes are disabled (their Checked state is left as is), and
    ''' font size and row alignment become available.
    ''' </summary>
    Private Sub EventHandlerA3印刷CheckChanged(sender As Object, e As EventArgs)
        With m印刷ダイアログ
            .chk基本情報1.Enabled = False
            .chk基本情報2.Enabled = False
            .chk基本チェックリスト.Enabled = False
            .gb文字サイズ.Enabled = True
            .chk支援計画表_行整列.Enabled = True
        End With
    End Sub

    ''' <summary>
    ''' In A4 mode the basic-info boxes are re-enabled and row alignment is turned off; font size
    ''' availability depends on which A4 layout is chosen.
    ''' </summary>
    Private Sub EventHandlerA4印刷CheckChanged(sender As Object, e As EventArgs)
        With m印刷ダイアログ
            .chk基本情報1.Enabled = True
            .chk基本情報2.Enabled = True
            .chk基本チェックリスト.Enabled = True
            文字サイズ設定EnabledChangeA4三枚時は指定できない()
            .chk支援計画表_行整列.Enabled = False
        End With

    End Sub

    ''' <summary>
    ''' The font size group is disabled only for the three-sheet A4 layout.
    ''' </summary>
    Private Sub 文字サイズ設定EnabledChangeA4三枚時は指定できない()
        With m印刷ダイアログ
            If .rb支援計画表印刷_A4三枚.Checked Then
                .gb文字サイズ.Enabled = False
            Else
                .gb文字サイズ.Enabled = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Reads and writes the consent text held in the cache manager's initial-value record.
    ''' </summary>
    Protected Overrides Property 初期値情報_利用者同意欄文章 As String
        Get
            Return mCashManager.m初期値情報.予防サービス計画_支援計画表_利用者同意欄文章
        End Get
        Set(value As String)
            mCashManager.m初期値情報.予防サービス計画_支援計画表_利用者同意欄文章 = value
        End Set
    End Property

    ''' <summary>
    ''' Names the field that holds the consent text for this plan type.
    ''' </summary>
    Protected Overrides ReadOnly Property 利用者同意欄文章_フィールド名 As String
        Get
            Return "予防サービス計画_支援計画表_利用者同意欄文章"
        End Get
    End Property
    ''' <summary>
    ''' Fallback consent sentence used when no text has been set.
    ''' </summary>
    Protected Overrides ReadOnly Property 利用者同意欄文章_未設定時文字列 As String
        Get
            Return "上記計画について、同意いたします。"
        End Get
    End Property

End Class
