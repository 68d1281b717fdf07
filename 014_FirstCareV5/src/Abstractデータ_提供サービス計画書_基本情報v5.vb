' Abstract base for the basic-information record of a provided-service plan. It holds the user,
' emergency-contact, attending-physician and support-office fields, and takes part in new, copy
' and delete saving through an ExecuterOf計画書系_新規_複写_削除 that the constructor builds with Me. Save
' and delete run the base-class write first and reach the executor only when that write succeeds.
' The interface members give the executor plan numbering and the three linked 利用者状況記録 records,
' keyed by user, plan key and service category. PrintKeikakusyoHeader appends the printed header's
' cells to the caller's list row by row, cloning each cell from the previous one with CellCopy,
' and returns in RefTop the position below the header.
Imports FCLib.mAdo
Imports FirstCareV5.mBrivariaModule
Imports BelriTix
Imports FCLib.fc
Imports FCLib.fc.s文字関係
Imports FirstCareV5.m印刷処理
Imports FcBackup
Imports FirstCareV5.m印刷Cellを作る.提供

Public MustInherit Class Abstractデータ_提供サービス計画書_基本情報v5
    Inherits cデータ_基本
    Implements ITargetExecuterOf計画書系_新規_複写_削除
    ''' <summary>
    ''' Built last in the constructor around Me; SaveData_Lock直後, SaveData_Ado and DeleteData_Ado
    ''' all forward to it.
    ''' </summary>
    Protected Property executor新規_複写 As ExecuterOf計画書系_新規_複写_削除

    ''' <summary>
    ''' Backing store for IsRunning複写処理; starts False and is changed only through that property.
    ''' </summary>
    Private is複写 As Boolean = False

    ''' <summary>
    ''' Set by 新規作成時の処理AtSaveDataLocked from the whole table. With FK_利用者 and サービス区分 it forms the
    ''' filter for the linked status records.
    ''' </summary>
    Public PK_計画基準 As Integer
    ''' <summary>
    ''' Numbered within one user and one service category, unlike PK_計画基準, which is numbered over
    ''' the whole table.
    ''' </summary>
    Public 計画書番号 As Integer
    ''' <summary>
    ''' The header printer tests this for 11 to add phone fields and swap the emergency phone for
    ''' the mobile number.
    ''' </summary>
    Public サービス区分 As Integer
    Public FK_利用者 As String
    Public 利用者_氏名 As String
    Public 計画基準日 As DateTime
    Public 利用者_郵便番号 As String
    Public 利用者_住所1 As String
    Public 利用者_住所2 As String
    Public 利用者_TEL As String

    Public 緊急連絡先_氏名 As String
    Public 緊急連絡先_続柄 As String
    Public 緊急連絡先_郵便番号 As String
    Public 緊急連絡先_住所1 As String
    Public 緊急連絡先_住所2 As String
    Public 緊急連絡先_住所3 As String
    Public 緊急連絡先_TEL As String
    Public 緊急連絡先_携帯TEL As String

    Public 主治医_医師名 As String
    Public 主治医_TEL As String
    Public 主治医_病院名1 As String
    Public 主治医_病院名2 As String
    Public 主治医住所_郵便番号 As String
    Public 主治医住所_都道府県 As String
    Public 主治医住所_市区町村 As String
    Public 主治医住所_その他 As String
    Public 主治医_FAX As String
    Public 支援事業所_名称 As String
    Public 支援事業所_番号 As String
    Public 支援事業所_ケアマネ As String
    Public 支援事業所_TEL As String
    Public 支援事業所_携帯TEL As String
    Public 被保険者番号 As String
    Public 要介護度 As String
    Public 保険者番号 As String
    ''' <summary>
    ''' Printed as a start～end period; a start or end that isNullDate reports as empty prints as a
    ''' blank era-date placeholder.
    ''' </summary>
    Public 認定有効期間開始 As Date
    Public 認定有効期間終了 As Date
    Public 保険者名 As String
    ''' <summary>
    ''' Printed only on the 利用者状況記録 sheet, through PrintCell家族図.
    ''' </summary>
    Public 家族図 As String
    Public 職業 As String
    ''' <summary>
    ''' Prefixed to 利用者_住所1 and 利用者_住所2 to form the user's printed address line.
    ''' </summary>
    Public 本人連絡先_都道府県 As String
    Public 本人連絡先_市区町村 As String

    ''' <summary>
    ''' Builds one filter string and gives the same text to three status-record objects, so all
    ''' three select the same user, plan and category. Quotes in FK_利用者 are doubled to keep the SQL
    ''' literal closed; the two integers are formatted directly. Example: FK_利用者 "12'3", PK 5,
    ''' category 11 gives "[FK_利用者] = '12''3' And [FK_計画基準] ='5' And [サービス区分] = '11'". The filter
    ''' reflects the field values at call time.
    ''' </summary>
    Public Overridable Sub Create関連データリストインスタンスExtracted(argList As List(Of cデータ_基本))
        Dim 状況記録の_where = String.Format(
                              "[FK_利用者] = '{0}' And [FK_計画基準] ='{1}' And [サービス区分] = '{2}'", Replace(FK_利用者, "'", "''"), PK_計画基準, サービス区分)
        Dim objS1 As New cデータ_提供サービス計画書_利用者状況記録1v5
        objS1.SQL_Find = 状況記録の_where
        Dim objS2 As New cデータ_提供サービス計画書_利用者状況記録2
        objS2.SQL_Find = 状況記録の_where
        Dim objS3 As New cデータ_提供サービス計画書_利用者状況記録3
        objS3.SQL_Find = 状況記録の_where
        ' Appended in the fixed order record 1, 2, 3 after whatever the caller already put in the
        ' list.
        argList.Add(objS1)
        argList.Add(objS2)
        argList.Add(objS3)
    End Sub

    ''' <summary>
    ''' The new, delete and copy hooks all produce the same three records through the shared
    ''' overridable helper; adoObj is not used here, so a subclass that needs a query must override.
    ''' </summary>
    Public Overridable Sub Create新規作成時_関連データリストインスタンス(argList As List(Of cデータ_基本), adoObj As cAdo) Implements ITargetExecuterOf計画書系_新規_複写_削除.Create新規作成時_関連データリストインスタンス
        Create関連データリストインスタンスExtracted(argList)
    End Sub

    Public Overridable Sub Create削除時_関連データリストインスタンス(argList As List(Of cデータ_基本), adoObj As cAdo) Implements ITargetExecuterOf計画書系_新規_複写_削除.Create削除時_関連データリストインスタンス
        Create関連データリストインスタンスExtracted(argList)
    End Sub

    ''' <summary>
    ''' The filter is built from this object's current key fields, so a copy sees the records of
    ''' whatever key the fields hold when the hook is called.
    ''' </summary>
    Public Overridable Sub Create複写作成時_関連データリストインスタンス(argList As List(Of cデータ_基本), adoObj As cAdo) Implements ITargetExecuterOf計画書系_新規_複写_削除.Create複写作成時_関連データリストインスタンス
        Create関連データリストインスタンスExtracted(argList)
    End Sub


    ''' <summary>
    ''' Lets the executor mark and read whether a copy is in progress, through the interface.
    ''' </summary>
    Property IsRunning複写処理 As Boolean Implements ITargetExecuterOf計画書系_新規_複写_削除.IsRunning複写処理
        Get
            Return is複写
        End Get
        Set(value As Boolean)
            is複写 = value
        End Set
    End Property
    ''' <summary>
    ''' Takes both numbers from Get最大_計画基準番号_改. The primary key is searched over the whole table
    ''' with an empty filter. The plan number is limited to rows of the same user (quotes doubled)
    ''' and service category. The function always returns True, so this step never aborts a save by
    ''' itself.
    ''' </summary>
    Public Overridable Function 新規作成時の処理AtSaveDataLocked(adoObj As cAdo) As Boolean Implements ITargetExecuterOf計画書系_新規_複写_削除.新規作成時の処理AtSaveDataLocked
        PK_計画基準 = Get最大_計画基準番号_改(adoObj, "T_サービス計画_提供_基本情報", "PK_計画基準", True, "")
        計画書番号 = Get最大_計画基準番号_改(adoObj, "T_サービス計画_提供_基本情報", "計画書番号", False,
                                           String.Format("[FK_利用者] = '{0}' And [サービス区分] = '{1}'", Replace(FK_利用者, "'", "''"), サービス区分))
        Return True
    End Function

    ''' <summary>
    ''' Reports the runtime type, so each concrete subclass is identified as itself rather than as
    ''' this abstract class.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function


    ''' <summary>
    ''' Passes the item list and table name to the base, then calls ModifyList for six key columns
    ''' by name before the executor is created.
    ''' </summary>
    Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList("PK_計画基準")
        ModifyList("計画書番号")
        ModifyList("サービス区分")
        ModifyList("FK_利用者")
        ModifyList("利用者_氏名")
        ModifyList("計画基準日")

        ' Created after the base setup and ModifyList calls, so the executor receives a fully
        ' initialised Me.
        executor新規_複写 = New ExecuterOf計画書系_新規_複写_削除(Me)

    End Sub

    Public Overrides Function SaveData_Lock直後(adoObj As cAdo, isNew As Boolean) As Boolean
        Return executor新規_複写.SaveData_Lock直後(adoObj, isNew)
    End Function
    ''' <summary>
    ''' The base write must succeed first; on False the method returns without calling the executor.
    ''' </summary>
    Public Overrides Function SaveData_Ado(adoObj As cAdo, isNew As Boolean) As Boolean
        If MyBase.SaveData_Ado(adoObj, isNew) = False Then Return False
        Return executor新規_複写.SaveData_Ado(adoObj, isNew)
    End Function

    ''' <summary>
    ''' Same order as saving: the base delete first, then the executor only if the base delete
    ''' succeeded.
    ''' </summary>
    Public Overrides Function DeleteData_Ado(adoObj As cAdo) As Boolean
        If MyBase.DeleteData_Ado(adoObj) = False Then Return False
        Return executor新規_複写.DeleteData_Ado(adoObj)
    End Function

    ''' <summary>
    ''' Single-title convenience overload: wraps the title in a one-item list and leaves the その他
    ''' flag at its default of False.
    ''' </summary>
    Public Sub PrintKeikakusyoHeader(printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer _
                                     , argタイトル As String, Is介護予防 As Boolean, 年齢基準日 As DateTime)

        Dim argタイトルList As New List(Of String)

        argタイトルList.Add(argタイトル)

        PrintKeikakusyoHeader(printWidth, pdList, RefTop, argタイトルList _
                              , Is介護予防, 年齢基準日)

    End Sub


    ''' <summary>
    ''' Lays out the header as bordered label/value cells in pdList. c1 walks right along the
    ''' current row while c2 (and later c0) holds the start of a lower row, cloned downward before
    ''' c1 moves on. Several values are placed in frameless overlay cells cloned 右隣接 onto a bordered
    ''' cell, so text can be offset or shrunk without moving the frame. RefTop receives the bottom
    ''' of the support-office row, or of the extra 700-high frames on the status-record sheet.
    ''' </summary>
    Public Sub PrintKeikakusyoHeader(printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer _
                                     , argタイトル As List(Of String), Is介護予防 As Boolean, 年齢基準日 As DateTime, Optional 訪問介護計画書_Isタイトルその他 As Boolean = False)

        ' An empty or missing title list is rejected before any cell is added, so pdList is
        ' untouched on this error.
        If argタイトル Is Nothing OrElse argタイトル.Count < 1 Then Throw New ArgumentException("引数未設定「argタイトル」")

        Dim w As Integer
        Dim c1 As c印刷_Cell
        Dim c2 As c印刷_Cell
        Dim h病院名行 As String
        Dim is敬称Insert As Boolean
        Dim h利用者TEL As String
        Dim c0 As c印刷_Cell
        Dim ls() As String
        Dim bkcolor As Color
        Dim IsNaniKirokuSheet As Boolean
        Dim l As cCashRiyosya
        Dim 印刷利用者氏名 As c印刷_Cell
        Dim 主治医_氏名 As String
        Dim 印刷_主治医1 As c印刷_Cell
        Dim 印刷_主治医2 As c印刷_Cell
        Dim c病院名2 As c印刷_Cell
        Dim r印刷_緊急連絡先_氏名 As c印刷_Cell
        Dim v2 As Integer
        Dim 印刷事業所名前 As String

        ' Gives ls one element until MakeSentence results replace it.
        ReDim ls(0)

        bkcolor = mPrintBackColor_Gray

        ' Exact match on the first title only. On this sheet the title is never prefixed or
        ' resized, and the family/dwelling frames are added at the end.
        IsNaniKirokuSheet = (argタイトル.Item(0) = "利用者状況記録")

        ' The cached user record supplies the name, sex and birth date; the other printed values
        ' come from this object's own fields.
        l = mCashManager.Get利用者情報(FK_利用者)

        ' Decides, by concrete subclass, whether names get 様 and are fitted by the c印刷_Cell frame
        ' helpers.
        is敬称Insert = Get_Is敬称付与(Me)

        '1行目(タイトル)
        c1 = New c印刷_Cell
        pdList.Add(c1)
        With c1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 15
            .FontBold = True

            .Text1 = argタイトル.Item(0)
            If argタイトル.Count > 1 Then
                .Text2 = argタイトル.Item(1)
            End If
            ' Prefixes 介護予防 only when Is介護予防 is set and the その他 flag is off; with the flag on, the
            ' prefix is skipped and the font drops to 14.
            If argタイトル.Item(0) <> "利用者状況記録" Then
                If Is介護予防 = True AndAlso 訪問介護計画書_Isタイトルその他 = False Then

                    .Text1 = "介護予防" + .Text1
                ElseIf 訪問介護計画書_Isタイトルその他 = True Then
                    .Fontsize = 14
                End If
            End If

            .TextAlignH = en.印刷セル_テキスト印刷位置.中央より右

            .TextAlignV = en.印刷セル_テキスト印刷位置.中央ぞろえ

            .NoFrame = True
            .left = 0
            ' A subtitle moves the title down from 100 to 140; the その他 flag adds 103 more, so a
            ' single title with the flag sits at 203.
            If argタイトル.Count > 1 Then
                .top = 140
            Else
                .top = 100
            End If

            If 訪問介護計画書_Isタイトルその他 = True Then
                .top = .top + 103
            End If

            .height = 0
            .width = printWidth
        End With

        '次行 (利用者,氏名,性別,M/F,生年月日,年齢,要介護度)
        c1 = New c印刷_Cell
        pdList.Add(c1)
        With c1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10

            .Text1 = "利用者"
            .Text2 = "氏　名"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央より右
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央より上

            .NoFrame = False
            .left = w
            ' The first data row starts at 150, or 202 with the その他 flag, keeping clear of the
            ' lowered title.
            .top = 150
            If 訪問介護計画書_Isタイトルその他 = True Then
                .top = .top + 52
            End If
            .height = 70
            .width = 150
            .BackColor = bkcolor
        End With

        ' Cloned down before c1 moves right, so c2 marks the start of the insured-number row under
        ' the 利用者 label.
        c2 = c1.CellCopy(c1, pdList, en.印刷セル_コピー方向.下へ等間隔, 1)

        c1 = c1.CellCopy(c1, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)

        '枠に当てはまる利用者氏名
        With c1
            .FontName = "ＭＳ ゴシック"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            ' Row 1 widths are 150+390+100+100+180+310+100+120+160+210 = 1820, the same total used
            ' by rows 2 to 5.
            .width = 390
            .BackColor = Color.White
        End With

        ' With honorifics, the masked name plus 様 goes to the helper, which prefers one line and
        ' splits into two if needed. Otherwise only the masked name is set, without 様.
        If is敬称Insert = True Then
            印刷利用者氏名 = c印刷_Cell.f_create枠内印刷_氏名など_1行優先後2行分割(pdList, c1, append敬称_様など(ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, l.simei, 0), "様", True), 10, 7, " ", 4, 0, 0)
        Else
            c1.Text1 = ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, l.simei, 0)
        End If

        '性別
        c1 = c1.CellCopy(c1, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)
        With c1
            .FontName = "ＭＳ ゴシック"
            .Text1 = "性別"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央より右
            .width = 100
            .BackColor = bkcolor
        End With

        c1 = c1.CellCopy(c1, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)
        With c1
            .FontName = "ＭＳ ゴシック"
            .Text1 = l.seibetu
            .width = 100
            .BackColor = Color.White
        End With

        '生年月日
        c1 = c1.CellCopy(c1, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)
        With c1
            .FontName = "ＭＳ ゴシック"
            .Text1 = "生年月日"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央より右
            .width = 180
            .BackColor = bkcolor
        End With

        '生年月日内容
        c1 = c1.CellCopy(c1, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)
        With c1
            .FontName = "ＭＳ ゴシック"
            ' Birth date in Japanese era form.
            .Text1 = FCLib.fc.d日付関係.和暦YMD(l.birth, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .width = 310
            .BackColor = Color.White
        End With

        '年齢
        c1 = c1.CellCopy(c1, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)
        With c1
            .FontName = "ＭＳ ゴシック"
            .Text1 = "年齢"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央より右
            .width = 100
            .BackColor = bkcolor
        End With

        '年齢値
        c1 = c1.CellCopy(c1, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)
        With c1
            .FontName = "ＭＳ ゴシック"
            ' Age is computed at 年齢基準日 supplied by the caller, not at today's date.
            .Text1 = d日付関係.年齢(l.birth, 年齢基準日) & " 歳"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .width = 120
            .BackColor = Color.White
        End With

        '要介護度
        c1 = c1.CellCopy(c1, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)
        With c1
            .FontName = "ＭＳ ゴシック"
            .Text1 = "要介護度"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央より右
            .width = 160
            .BackColor = bkcolor
        End With

        '要介護度内容
        c1 = c1.CellCopy(c1, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)
        With c1
            .FontName = "ＭＳ ゴシック"
            ' Printed as stored, without ConvertSecretString masking.
            .Text1 = 要介護度
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .width = 210
            .BackColor = Color.White
        End With

        ''2行目(被保険者番号,保険者番号,認定の有効期間
        '被保険者番号
        With c2
            .FontName = "ＭＳ ゴシック"
            .Text1 = "被保険者番号"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央より右
            .width = 270
            .BackColor = bkcolor
        End With

        ' c1 jumps down to start the address row while c2 continues rightward along row 2
        ' (270+220+220+130+300+680 = 1820).
        c1 = c2.CellCopy(c2, pdList, en.印刷セル_コピー方向.下へ等間隔, 1)
        c2 = c2.CellCopy(c2, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)

        '被保険者番号内容
        With c2
            .FontName = "ＭＳ ゴシック"
            .Text1 = ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 被保険者番号, 0)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .width = 220
            .BackColor = Color.White
        End With

        c2 = c2.CellCopy(c2, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)

        '保険者番号
        With c2
            .FontName = "ＭＳ ゴシック"
            .Text1 = "保険者番号"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央より右
            .width = 220
            .BackColor = bkcolor
        End With
        c2 = c2.CellCopy(c2, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)

        '保険者番号内容
        With c2
            .FontName = "ＭＳ ゴシック"
            ' Only the first six characters of the insurer number are printed, and without
            ' masking.
            .Text1 = Left(保険者番号, 6)
            .width = 130
            .BackColor = Color.White
        End With
        c2 = c2.CellCopy(c2, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)

        '認定の有効期間
        With c2
            .FontName = "ＭＳ ゴシック"
            .Text1 = "認定の有効期間"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央より右
            .width = 300
            .BackColor = bkcolor
        End With
        c2 = c2.CellCopy(c2, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)

        With c2
            .FontName = "ＭＳ ゴシック"
            If isNullDate(認定有効期間開始) = False Then
                h病院名行 = FCLib.fc.d日付関係.和暦YMD(認定有効期間開始, False)
            Else
                h病院名行 = "　　　年　月　日"
            End If
            If isNullDate(認定有効期間終了) = False Then
                h病院名行 = h病院名行 + "～" + FCLib.fc.d日付関係.和暦YMD(認定有効期間終了, False)
            Else
                h病院名行 = h病院名行 + "～" + "　　　年　月　日"
            End If
            .Text1 = h病院名行
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .width = 680
            .BackColor = Color.White
        End With

        '3行目住所,郵便番号,本文
        With c1
            .FontName = "ＭＳ ゴシック"
            .Text1 = "住　所"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央より右
            .width = 150
            .BackColor = bkcolor
        End With
        ' c2 drops to start the emergency-contact block; c1 stays on the address row.
        c2 = c1.CellCopy(c1, pdList, en.印刷セル_コピー方向.下へ等間隔, 1)

        c1 = c1.CellCopy(c1, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)
        With c1
            .FontName = "ＭＳ ゴシック"
            ' This 1240-wide cell frames the row and shows only the postal code; the address is
            ' drawn by the overlay cell that follows.
            .Text1 = "〒 " + ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 利用者_郵便番号, 0)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .width = 1240
            .BackColor = Color.White
        End With


        ' Overlay cell nudged 2 down and 220 right so the address prints beside the 〒 text without
        ' its own frame.
        c1 = c1.CellCopy(c1, pdList, en.印刷セル_コピー方向.右隣接, 1)
        With c1
            .top = .top + 2
            .FontName = "ＭＳ ゴシック"
            .NoFrame = True
            .left = c1.left + 220

            ' h利用者TEL here holds the user's full address: prefecture, city, address 1 and address
            ' 2.
            h利用者TEL = 本人連絡先_都道府県 + 本人連絡先_市区町村 + 利用者_住所1 + 利用者_住所2

            Dim hd As c印刷_Cell
            Dim ary(2) As String
            ' With honorifics, the helper fits the address into a width of 1200-180 = 1020,
            ' starting 10 left of the overlay.
            If is敬称Insert = True Then
                hd = c印刷_Cell.f_create枠内印刷_住所など_1行優先後2行可変(pdList, c1, ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, h利用者TEL, 0), 0, 0, 0, .left - 10, 1200 - 180)
            Else
                ' Otherwise the masked address is split with MakeSentence at 34. Length is tested
                ' in bytes on the unmasked text: over 56 switches to 8pt, over 136 re-splits at 38
                ' and switches to 7pt.
                ary = MakeSentence(ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, h利用者TEL, 0), 34, vbCrLf, False)
                If 56 < ByteLengthFromString(h利用者TEL) Then
                    .Fontsize = 8
                End If
                If 136 < ByteLengthFromString(h利用者TEL) Then
                    ary = MakeSentence(ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, h利用者TEL, 0), 38, vbCrLf, False)
                    .FontSet(7, "ＭＳ ゴシック", False, False)
                End If
            End If
            ' Guarantees indexes 1 and 2 exist whatever MakeSentence returned; index 0 is not
            ' printed. In the honorific branch ary was never filled, so the overlay's own text
            ' stays Nothing.
            ReDim Preserve ary(2)
            .Text1 = ary(1)
            .Text2 = ary(2)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央より上
            .width = 1240
            .BackColor = Color.White
            .height = .height
        End With

        c1 = c1.CellCopy(c1, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)
        With c1
            ' Reverses the overlay's +2 and +220 offsets so the phone label lines up with the row
            ' frame again (150+1240+160+270 = 1820).
            .top = .top - 2
            .FontSet(10, "ＭＳ ゴシック", False, False)
            .NoFrame = False
            .left = c1.left - 220
            .Text1 = "電話番号"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央より右
            .width = 160
            .BackColor = bkcolor
            .height = .height
        End With
        c1 = c1.CellCopy(c1, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)
        With c1
            .FontName = "ＭＳ ゴシック"
            .Text1 =
            ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 利用者_TEL, 0)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .width = 270
            .BackColor = Color.White
        End With

        '緊急連絡先
        With c2
            .FontName = "ＭＳ ゴシック"
            .Text1 = "連絡先"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央より右
            .width = 150
            ' Height 140 spans the two 70-high sub-rows: address, then relationship/name/phone.
            .height = 140
            .BackColor = bkcolor
        End With
        ' c1 is parked below the contact block to become the physician row.
        c1 = c2.CellCopy(c2, pdList, en.印刷セル_コピー方向.下へ等間隔, 1)

        c2 = c2.CellCopy(c2, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)

        With c2
            .FontName = "ＭＳ ゴシック"
            .Text1 = "住所"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央より右
            .width = 120
            .height = 70

            .BackColor = bkcolor
        End With

        '緊急連絡先 住所と内容
        c0 = c2.CellCopy(c2, pdList, en.印刷セル_コピー方向.下へ等間隔, 1)
        h利用者TEL = 緊急連絡先_住所1 + 緊急連絡先_住所2 + 緊急連絡先_住所3
        ls = MakeSentence(ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, h利用者TEL, 0), 35, vbCrLf, False)

        ' Pads the split emergency address to three slots so ls(1) and ls(2) can be read safely.
        ReDim Preserve ls(2)
        c2 = c2.CellCopy(c2, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)
        With c2
            .FontName = "ＭＳ ゴシック"
            .Text1 =
            "〒 " + ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 緊急連絡先_郵便番号, 0)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .width = 1550
            .BackColor = Color.White

            ' Category 11 narrows the postal cell by 430, exactly the phone label (160) plus phone
            ' value (270) added later on this sub-row.
            If サービス区分 = 11 Then
                .width = .width - 430
            End If
        End With

        c2 = c2.CellCopy(c2, pdList, en.印刷セル_コピー方向.右隣接, 1)
        With c2
            .FontName = "ＭＳ ゴシック"
            .NoFrame = True
            .left = c2.left + 220

            ' With honorifics the helper draws the address in a width of 1320, or 890 for category
            ' 11, and ls is reset to an empty three-slot array.
            If is敬称Insert = True Then
                Dim w2 As Integer = 1320
                If サービス区分 = 11 Then
                    w2 = w2 - 430
                End If
                r印刷_緊急連絡先_氏名 = c印刷_Cell.f_create枠内印刷_住所など_1行優先後2行可変(pdList, c2, ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, h利用者TEL, 0), 0, 0, 0, .left, w2)
                ReDim ls(2)
            Else
                .Text1 = ls(1)
                .Text2 = ls(2)
                .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
                .width = 1550
                .BackColor = Color.White
            End If
        End With

        ' Only category 11 shows the emergency phone on the address sub-row; the lower sub-row
        ' then shows the mobile number instead (120+1120+160+270 plus the 150 label = 1820).
        If サービス区分 = 11 Then
            '訪問看護のみ

            c2 = c2.CellCopy(c2, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)
            With c2
                .NoFrame = False
                ' Undoes the overlay's +220 so the phone label starts right after the bordered
                ' postal cell.
                .left = c2.left - 220
                .FontName = "ＭＳ ゴシック"
                .Text1 = "電話番号"
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央より右
                .width = 160
                .BackColor = bkcolor
            End With

            c2 = c2.CellCopy(c2, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)
            With c2
                .FontName = "ＭＳ ゴシック"
                .Text1 =
                ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 緊急連絡先_TEL, 0)
                .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
                .width = 270
                .BackColor = Color.White
            End With
        End If

        With c0
            .Text1 = "続柄"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央より右
            .width = 120
            .height = 70
            .BackColor = bkcolor
        End With
        '緊急連絡先 続柄と内容
        c0 = c0.CellCopy(c0, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)
        With c0
            .FontName = "ＭＳ ゴシック"
            ' The framed value cell stays blank; the relationship text is drawn by the frameless
            ' overlay cloned next, so it can be resized on its own.
            .Text1 = ""
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .width = 280
            .BackColor = Color.White
        End With
        c2 = c0.CellCopy(pdList, en.印刷セル_コピー方向.右隣接)
        'c2 は続柄内容Cellに重ねる

        With c2
            .NoFrame = True
            If is敬称Insert = True Then
                ' With honorifics the relationship is fitted on one fixed line, two units narrower
                ' than the cell, with a leading space.
                r印刷_緊急連絡先_氏名 = c印刷_Cell.f_create枠内印刷_氏名など_1行固定(pdList, c2, " " + 緊急連絡先_続柄, 0, 0, 0, 0, .width - 2)
            Else
                .Text1 = 緊急連絡先_続柄
                ls = MakeSentence(.Text1, 7, vbCrLf, False)
                ReDim Preserve ls(2)

                ' 16 or more bytes drops the relationship to 6pt. The leading space is added after
                ' this test, so it is not counted.
                If 16 <= ByteLengthFromString(.Text1) Then
                    .FontSet(6, "ＭＳ ゴシック", False, False)
                End If
                '改行と上位をそろえる空白
                .Text1 = " " + .Text1
            End If
        End With


        '緊急連絡先 氏名と内容
        c0 = c0.CellCopy(c0, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)
        With c0
            .FontName = "ＭＳ ゴシック"
            .Text1 = "氏　名"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央より右
            .width = 140
            .height = 70
            .BackColor = bkcolor
        End With
        c0 = c0.CellCopy(c0, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)
        With c0
            .FontName = "ＭＳ ゴシック"

            .width = 700
            .BackColor = Color.White

            If is敬称Insert = True Then
                ' The emergency contact's name gets 様 and is fitted on one line in 698 of the 700
                ' width. Lower sub-row widths: 150+120+280+140+700+160+270 = 1820.
                r印刷_緊急連絡先_氏名 = c印刷_Cell.f_create枠内印刷_氏名など_1行固定(pdList, c0, append敬称_様など(ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 緊急連絡先_氏名, 0), "様", True), 0, 0, 0, 0, .width - 2)
            Else
                .Text1 = ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 緊急連絡先_氏名, 0)
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
        End With

        '緊急連絡先電話番号見出しと内容
        c0 = c0.CellCopy(c0, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)
        With c0
            .FontName = "ＭＳ ゴシック"
            ' Category 11 labels and prints the mobile number here; other categories print the
            ' fixed-line number, their only emergency phone.
            If サービス区分 = 11 Then
                .Text1 = "携帯電話"
            Else
                .Text1 = "電話番号"
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央より右
            .width = 160
            .BackColor = bkcolor
        End With

        c0 = c0.CellCopy(c0, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)
        With c0
            .FontName = "ＭＳ ゴシック"
            If サービス区分 = 11 Then
                .Text1 =
                ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 緊急連絡先_携帯TEL, 0)
            Else
                .Text1 =
                ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 緊急連絡先_TEL, 0)
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .width = 270
            .BackColor = Color.White
        End With

        '4行目 医療機関名/医師名見出し
        With c1
            .FontName = "ＭＳ ゴシック"
            .Text1 = "主治医"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央より右
            .width = 150
            .height = 70
            .BackColor = bkcolor
        End With

        ' c2 drops below the physician row to start the support-office row.
        c2 = c1.CellCopy(c1, pdList, en.印刷セル_コピー方向.下へ等間隔, 1)

        c1 = c1.CellCopy(c1, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)

        '医療機関名
        With c1
            .FontName = "ＭＳ ゴシック"
            .Text1 = "医療機関名"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央より右
            .width = 210
            .BackColor = bkcolor
        End With

        主治医_氏名 = 主治医_病院名1

        ' 主治医_氏名 here holds hospital name 1, split at 16 into two lines and printed unmasked; with
        ' honorifics the helper fits it on one line in width 586.
        ls = MakeSentence(主治医_氏名, 16, vbCrLf, False)
        ReDim Preserve ls(2)

        c1 = c1.CellCopy(c1, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)

        With c1
            .FontName = "ＭＳ ゴシック"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .width = 590
            .BackColor = Color.White
            If is敬称Insert = True Then
                印刷_主治医1 = c印刷_Cell.f_create枠内印刷_氏名など_1行固定(pdList, c1, 主治医_病院名1, 0, 0, 0, 0, .width - 4)
            Else
                .Text1 = ls(1)
                .Text2 = ls(2)
            End If

        End With

        '医師名見出し
        c1 = c1.CellCopy(c1, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)
        With c1
            .FontName = "ＭＳ ゴシック"
            .Text1 = "主治医名"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央より右
            .width = 160
            .BackColor = bkcolor
        End With

        '行数オーバーするので短縮
        ls = MakeSentence(ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 主治医_医師名, 0), 7, vbCrLf, False)
        ReDim Preserve ls(2)
        ' Only ls(1) is printed: the masked doctor name with full-width spaces turned half-width,
        ' cut to 17 half-width characters. It replaces the first line of the split at 7.
        ls(1) = Mid_半角文字数指定(Replace(ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 主治医_医師名, 0), "　", " "), 17, False)


        c1 = c1.CellCopy(c1, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)

        '医師名
        With c1

            .FontName = "ＭＳ ゴシック"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .width = 280
            .BackColor = Color.White

        End With

        '医師名

        印刷_主治医2 = c1.CellCopy(pdList, en.印刷セル_コピー方向.右隣接)
        ' Frameless overlay in 9pt proportional gothic, 14 lower than the framed cell; with
        ' honorifics the shared visiting-nursing helper receives the raw doctor name.
        With 印刷_主治医2
            .FontSet(9, "ＭＳ Ｐゴシック", False, False)
            .NoFrame = True
            .top = .top + 14

            If is敬称Insert = True Then
                Abstract提供サービス計画書_印刷_訪問看護.s_Setヘッダー_主治医Cell(pdList, 印刷_主治医2, 主治医_医師名)
            Else
                .Text1 = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, ls(1), 0)
            End If
        End With


        ' A second overlay on the same doctor cell shows hospital name 2 at 6pt, half the cell's
        ' height, cut to 24 half-width characters. Physician row: 150+210+590+160+280+160+270 =
        ' 1820.
        c病院名2 = c1.CellCopy(pdList, en.印刷セル_コピー方向.右隣接)
        With c病院名2
            .NoFrame = True
            .FontSet(6, "ＭＳ ゴシック", False, False)
            .height = .height / 2
            .Text1 = Mid_半角文字数指定(主治医_病院名2, 24, False)
        End With

        c1 = c1.CellCopy(c1, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)
        '電話番号見出し
        With c1
            .FontName = "ＭＳ ゴシック"
            .Text1 = "電話番号"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央より右
            .width = 160
            .BackColor = bkcolor
        End With

        c1 = c1.CellCopy(c1, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)
        With c1
            .FontName = "ＭＳ ゴシック"
            .Text1 = ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 主治医_TEL, 0)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .width = 270
            .BackColor = Color.White
        End With

        With c2
            .FontName = "ＭＳ ゴシック"
            .Text1 = "居宅介護支援事業所名"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央より右
            .width = 450
            ' Height 150 holds the three 50-high lines that follow: office name, care manager,
            ' phone.
            .height = 150
            .BackColor = bkcolor
        End With

        ' On the status-record sheet, c1 is cloned below this label before c2 moves on, reserving
        ' the place for the family/dwelling frames.
        If IsNaniKirokuSheet = True Then
            c1 = c2.CellCopy(c2, pdList, en.印刷セル_コピー方向.下へ等間隔, 1)
        End If

        ' RefTop is the bottom of the office label, e.g. top 600 and height 150 give 750; the
        ' status-record sheet overrides it later.
        v2 = c2.top + c2.height
        RefTop = v2

        c2 = c2.CellCopy(c2, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)
        With c2
            .BackColor = Color.White
            ' The value frame takes the rest of the page: printWidth minus the 450 label.
            .width = printWidth - .width
        End With

        '電話番号氏名,事業所
        c2 = c2.CellCopy(c2, pdList, en.印刷セル_コピー方向.右隣接, 1)
        With c2
            .height = 50
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め

            ' The office name is looked up for service type 43 first and for 46 only when 43 gives
            ' an empty string.
            If Get事業所名称_サービス種別(支援事業所_番号, 43) <> "" Then
                .Text1 = Get事業所名称_サービス種別(支援事業所_番号, 43)
            Else
                .Text1 = Get事業所名称_サービス種別(支援事業所_番号, 46)
            End If

            ' v2 is reused to hold the cell's font size for the shrink below.
            v2 = 0
            v2 = .Fontsize

            ls = MakeSentence(.Text1, 37, vbCrLf, False)
            ReDim Preserve ls(2)

            ' If the name needs two lines at 37, the cell's text is cleared and an overlay 3pt
            ' smaller prints both parts joined on one line, e.g. 10pt becomes 7pt.
            If ls(2) <> "" Then
                .Text1 = ""
                c0 = c2.CellCopy(pdList, en.印刷セル_コピー方向.右隣接)
                With c0
                    .FontSet(v2 - 3, "ＭＳ ゴシック", False, False)
                    .Text1 = ls(1) + ls(2)
                End With
            End If

            ' With honorifics the text is handed to the one-line helper and the cell's own text
            ' cleared. After a two-line shrink the handed text is already empty and the smaller
            ' overlay keeps the name.
            If is敬称Insert = True Then
                印刷事業所名前 = .Text1
                c印刷_Cell.f_create枠内印刷_氏名など_1行固定(pdList, c2, 印刷事業所名前, 0, 0, 0, 0, 0)
                .Text1 = ""
            End If
        End With

        c2 = c2.CellCopy(c2, pdList, en.印刷セル_コピー方向.下へ等間隔, 1)
        With c2
            .height = 50
            .Text1 = ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 支援事業所_ケアマネ, 0)

            If is敬称Insert = True Then
                ' Care manager is masked first; honorific subclasses then append 様 after the fixed
                ' label.
                .Text1 = "担当ケアマネジャー：" + append敬称_様など(.Text1, "様", True)
            Else
                .Text1 = "担当ケアマネジャー：" + .Text1
            End If
        End With

        c2 = c2.CellCopy(c2, pdList, en.印刷セル_コピー方向.下へ等間隔, 1)
        With c2
            .height = 50
            ' Category 11 pads the office TEL to 14 characters before appending the mobile number,
            ' keeping the mobile label at a steady position.
            If サービス区分 = 11 Then
                .Text1 = "TEL：" +
                ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 支援事業所_TEL, 0).PadRight(14)
                .Text1 = .Text1 + "　　携帯電話：" +
                ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 支援事業所_携帯TEL, 0)
            Else
                .Text1 = "TEL：" +
                ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 支援事業所_TEL, 0)
            End If
        End With

        ' The status-record sheet adds two 700-high frames, each half of printWidth. The left one
        ' holds the family-structure title and diagram, the right one only the dwelling title, and
        ' RefTop moves to their bottom.
        If IsNaniKirokuSheet = True Then
            With c1
                .Text1 = ""
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央より右
                .width = printWidth / 2
                .height = 700
                .BackColor = Color.White
            End With

            v2 = c1.top + c1.height
            RefTop = v2

            c0 = c1.CellCopy(c1, pdList, en.印刷セル_コピー方向.右隣接, 1)
            With c0
                .FontName = "ＭＳ ゴシック"
                .Text1 = "【家族構成図（介護者の状況等）】"
                .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
                .NoFrame = True
                .width = 500
                .height = 50
                .top = .top + 5
                .left = .left + 5
            End With

            c0 = c0.CellCopy(c0, pdList, en.印刷セル_コピー方向.下へ等間隔, 1)
            ' The diagram starts at the top of the cell cloned below the family title, so it
            ' prints under that heading.
            PrintCell家族図(pdList, 家族図, c0.top, 50, 8, 36)

            c1 = c1.CellCopy(c1, pdList, en.印刷セル_コピー方向.右へ等間隔, 1)
            With c1
                .Text1 = ""
                .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
                .width = printWidth / 2
                .BackColor = Color.White
            End With

            c0 = c1.CellCopy(c1, pdList, en.印刷セル_コピー方向.右隣接, 1)
            With c0
                .FontName = "ＭＳ ゴシック"
                .Text1 = "【住居の状況（間取り等）】"
                .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
                .NoFrame = True
                .width = 500
                .height = 50
                .top = .top + 5
                .left = .left + 5
            End With
        End If

    End Sub

    ''' <summary>
    ''' True only for the visiting-nursing, home-care, day-rehabilitation and day-care subclasses,
    ''' or types derived from them. Any other subclass, and Nothing, give False.
    ''' </summary>
    Public Shared Function Get_Is敬称付与(kd As Abstractデータ_提供サービス計画書_基本情報v5) As Boolean
        Dim Is_訪問看護 As Boolean
        Dim Is_訪問介護 As Boolean
        Dim Isリハビリ As Boolean
        Dim Is通所介護 As Boolean
        Dim ret As Boolean = False

        Is_訪問看護 = TypeOf (kd) Is cデータ_提供サービス計画書_基本情報_訪問看護
        Is_訪問介護 = TypeOf (kd) Is cデータ_提供サービス計画書_基本情報_訪問介護

        Isリハビリ = TypeOf (kd) Is cデータ_提供サービス計画書_基本情報_通所リハビリ

        Is通所介護 = TypeOf (kd) Is cデータ_提供サービス計画書_基本情報_通所介護
        If Is_訪問看護 = True OrElse Is_訪問介護 = True _
                    OrElse Isリハビリ = True _
                    OrElse Is通所介護 = True Then
            ret = True
        End If

        Return ret
    End Function

End Class
