' Holds one medical information letter attached to a home care guidance plan, and lays it out as
' print cells. When a new record is created, it takes the plan key, user key, name and target
' month from the parent plan through SetParamaterTo関連データAt新規作成時, and the interface properties
' expose the key and dates. PrintKeikakusyo wraps six text fields into heading and body line
' arrays and lets ChangePageList split them into pages. For each page it calls PrintHeader and
' then PrintKeikakusyoBody, passing the running vertical position through RefTop, and it adds
' PrintFooter only after the page total is known. Finished pages are appended to the shared
' m印刷処理.PrintDataListOfList.
Option Explicit On
Option Strict On

Imports FCLib
Imports Microsoft.VisualBasic
Imports FCLib.fc.d日付関係

Public Class cデータ_居宅療養管理指導計画書_診療情報提供書
    Inherits cデータ_基本
    Implements Iデータ_居宅療養管理指導計画書
    Implements Iデータ_計画書系_新規_複写_関連データ有 'cIデータ_計画書_新規_複写_関連データ有に移行中

#Region "提供票"
    ''' <summary>
    ''' FK_利用者, PK_計画基準, 対象年月 and 利用者氏名 are copied from the parent plan on new creation; these four
    ''' and 作成年月日 are the members the constructor registers with ModifyList.
    ''' </summary>
    Public FK_利用者 As String
    Public PK_計画基準 As Int32
    ''' 指定年月(形式yyyy/MM)
    Public 対象年月 As String
    Public 作成年月日 As Date
    Public 利用者氏名 As String
    Public 有効期間開始 As Date
    Public 有効期間終了 As Date
    ''' <summary>
    ''' The six text fields from 傷病名 to 特記事項 each become one printed section, in this order, passed
    ''' to 行指定MakeSentence with 36 and 7.
    ''' </summary>
    Public 傷病名 As String
    Public 既往歴及び家族歴 As String
    Public 治療経過 As String
    Public 検査結果 As String
    Public 処方 As String
    Public 特記事項 As String

#End Region

    ''' <summary>
    ''' Returns a new, empty instance of this class, so a caller holding only the interface can
    ''' create the related record.
    ''' </summary>
    Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス

        Return New cデータ_居宅療養管理指導計画書_診療情報提供書

    End Function

    ''' <summary>
    ''' ParentData must be a cデータ_居宅療養管理指導計画書_基本: CType throws InvalidCastException for other types,
    ''' and Nothing fails on the first member access. Only the four identity fields are copied; the
    ''' date and texts keep their defaults.
    ''' </summary>
    Public Sub SetParamaterTo関連データAt新規作成時(ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時

        With CType(ParentData, cデータ_居宅療養管理指導計画書_基本)
            Me.PK_計画基準 = .PK_計画基準
            Me.FK_利用者 = .FK_利用者
            Me.利用者氏名 = .利用者氏名
            Me.対象年月 = .対象年月
        End With

    End Sub

    Public ReadOnly Property GetPK_Key As Integer Implements Iデータ_基本.GetPK_Key
        Get
            Return Me.PK_計画基準
        End Get
    End Property

    Public ReadOnly Property Get作成年月日 As Date Implements Iデータ_基準系.Get作成年月日
        Get
            Return Me.作成年月日
        End Get
    End Property

    Public ReadOnly Property Get対象年月 As String Implements Iデータ_基準系.Get対象年月
        Get
            Return Me.対象年月
        End Get
    End Property

    ''' <summary>
    ''' GetType returns the runtime type, so a subclass reports itself rather than this class.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public Sub New()
        MyClass.New(Nothing, "T_サービス計画_療養管理_薬剤師_診療情報提供書")

    End Sub

    ''' <summary>
    ''' itemList and tblName go unchanged to the base constructor; the parameterless constructor
    ''' passes Nothing and this letter's table name.
    ''' </summary>
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        'このクラスで定義したデータメンバと内容を同期する
        ModifyList("FK_利用者")
        ModifyList("PK_計画基準")
        ModifyList("対象年月")
        ModifyList("作成年月日")
        ModifyList("利用者氏名")

    End Sub


#Region "印刷"

    ''' -ヘッダー
    Private Sub PrintHeader(kd As cデータ_居宅療養管理指導計画書_基本, printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, PageNo As Integer)
        'PrintHeaderは毎ページ設定される
        'ページ数は２ページまでを想定。
        Dim pdCell As New c印刷_Cell
        ' Each cell is added to pdList as soon as it exists. Later cells come from CellCopy of the
        ' previous one, and the With blocks set only the properties that differ from that source.
        pdList.Add(pdCell)
        Dim pdCellSub As c印刷_Cell
        Dim pdCellFax As c印刷_Cell

        With pdCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 14
            .FontBold = False
            .NoFrame = True
            .Text1 = "診　療　情　報　提　供　書"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .width = printWidth
            .left = 0
            .top = 50
            .height = 50
        End With
        pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.下, 1)

        With pdCell
            .Fontsize = 9
            ' A null date prints the blank form text; otherwise the date prints in Japanese era
            ' form.
            If isNullDate(Me.作成年月日) Then
                .Text1 = "作成年月日　　　年　　月　　日"
            Else
                .Text1 = "作成年月日　" & 和暦YMD(Me.作成年月日, False)
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .WithUnderLine = 1
            .height = 40
        End With

        ' On pages after the first, this is where the body starts; on page 1 it is overwritten
        ' below so the body sits under the patient frame.
        RefTop = pdCell.top + pdCell.height + 50

        If PageNo = 1 Then

            '*************************
            '*連絡先機関情報
            '*************************
            Dim strNyusyoId As String = ""
            Dim sj As String = ""
            Dim strJigyosyoInfo1 As String = ""
            Dim strJigyosyoInfo2 As String = ""

            ' strNyusyoId, filled by this call, is printed as the institution name line; sj and
            ' the two info strings are not printed here.
            Get_サービス事業所情報_JigyosyoNo(31, kd.自社_事業所番号, sj, strNyusyoId, False, strJigyosyoInfo1, strJigyosyoInfo2, True)
            '連絡先医療機関名と会社名枠
            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.下, 1)
            With pdCell
                .Text1 = "連絡先医療機関名"
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            End With
            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.下, 1)
            With pdCell
                .Fontsize = 10
                .Text1 = strNyusyoId
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .width = 1000
                .height = 50
            End With
            ' A zero-height cell with AttrLine draws a rule under the row. It is held in pdCellSub
            ' so pdCell stays the anchor for the next row.
            pdCellSub = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.下, 1)
            With pdCellSub
                .height = 0
                .AttrLine = True
            End With
            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.下, 1)
            With pdCell
                .Text1 = kd.自社_担当者
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            End With
            pdCellSub = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.下, 1)
            With pdCellSub
                .height = 0
                .AttrLine = True
            End With

            '会社情報及び住所
            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.下, 1)
            With pdCell
                .left = 1160
                .height = 50
                .Text1 = kd.病院名
                ' A name of 17 or more characters drops to 9pt so it fits; 16 characters or fewer
                ' prints at 11pt.
                Select Case .Text1.Length
                    Case Is > 16
                        .Fontsize = 9
                    Case Else
                        .Fontsize = 11
                End Select
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            End With
            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.下, 1)
            With pdCell
                .height = 40
                .Fontsize = 9
                .Text1 = "〒" & kd.病院住所_郵便番号
            End With
            ' The address wraps at 20. ReDim Preserve to 3 makes indices 1 to 3 exist, so a short
            ' address leaves empty rows and anything past index 3 is dropped; index 0 is not
            ' printed.
            Dim strJusyo() As String = MakeSentence(kd.病院住所_都道府県 & kd.病院住所_市区町村 & kd.病院住所_その他, 20, vbCrLf, False)
            ReDim Preserve strJusyo(3)
            Dim i As Integer
            For i = 1 To 3
                pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.下, 1)
                With pdCell
                    .Text1 = strJusyo(i)
                End With
            Next
            '会社名TEL
            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.下, 1)
            With pdCell
                .Text1 = "TEL:" & kd.病院TEL
                .width = 350
            End With
            ' FAX is copied to the right of the 350-wide TEL cell, on the same row.
            pdCellFax = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.右, 1)
            With pdCellFax
                .Text1 = "FAX:" & kd.病院FAX
            End With
            '会社名医師名
            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.下, 1)
            With pdCell
                .width = 1000
                .Text1 = "医師氏名:" & kd.主治医師名
            End With
            '機関印枠
            pdCellSub = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.左, 1)
            With pdCellSub
                .left += 550
                .FontBold = True
                .Text1 = "印"
            End With
            '利用者情報枠
            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.下, 1)
            ' An empty framed box, 200 high and full width; the patient rows that follow are drawn
            ' inside it.
            With pdCell
                .top += 10
                .left = 0
                .NoFrame = False
                .height = 200
                .width = printWidth
                .Text1 = ""
            End With
            RefTop = pdCell.top + pdCell.height
            '利用者情報
            '氏名
            Dim dataRiyo As cCashRiyosya = Get利用者情報(kd.FK_利用者)
            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.左, 1)
            With pdCell
                .top += 10
                .NoFrame = True
                .height = 45
                ' The name, address and phone are each passed through ConvertSecretString with the
                ' ini print option, so they may be masked; the footer does the same for the name.
                .Text1 = "患者氏名" & Space(4) & ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, Get利用者情報(kd.FK_利用者).simei, 0)
            End With
            '性別 
            pdCellSub = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.左, 1)
            With pdCellSub
                ' Sex shares the name row, offset 1500 to the right.
                .left += 1500
                .Text1 = "性別" & Space(4) & dataRiyo.seibetu
            End With
            '住所
            Dim stSyokugyo As String = Left(kd.利用者住所_郵便番号 & " " & kd.利用者住所_都道府県 & kd.利用者住所_市区町村 & kd.利用者住所_その他 & kd.利用者住所_その他2, 50)
            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.下, 1)
            With pdCell
                .Text1 = "患者住所" & Space(4) & ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, stSyokugyo, 0)
            End With
            '電話番号
            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.下, 1)
            With pdCell
                .Text1 = "電話番号" & Space(4) & ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, kd.利用者TEL, 0)
            End With
            '生年月日
            Dim st生年月日 As String = "　　　年　月　日 （　）歳"
            ' A null birth date keeps the blank template; otherwise the age is computed as of
            ' 作成年月日.
            If Not isNullDate(dataRiyo.birth) Then
                st生年月日 = 和暦YMD(dataRiyo.birth, False) & String.Format("（ {0} ）歳", 年齢(dataRiyo.birth, Me.作成年月日))
            End If
            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.下, 1)
            With pdCell
                .Text1 = "生年月日" & Space(4) & st生年月日
            End With

        End If

    End Sub

    Private Sub PrintKeikakusyoBody(PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, StrList As List(Of m印刷処理.c複数行), GyoKaisu As Integer, printWidth As Integer)
        Dim i As Integer
        Dim TanItem行数 As Integer = 35
        Dim SubItem行数 As Integer = 0
        Dim st() As String
        '詳細部
        Dim pdCell As c印刷_Cell
        Dim pdCell2 As c印刷_Cell
        Dim Top As Integer = RefTop

        ' Only the first entry is read; each section list built in PrintKeikakusyo holds exactly
        ' one c複数行.
        st = StrList(0).見出し

        ' Index 1 is the first printed line. Padding to two elements avoids an out-of-range error
        ' on an empty array.
        If st.Length <= 1 Then ReDim Preserve st(1)
        If InStr(st(1), vbCr) > 0 Then
            'テキストに改行があったら、タイトルセルを1行にする
            TanItem行数 = 10
        End If
        pdCell = New c印刷_Cell
        pdList.Add(pdCell)
        With pdCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .top = RefTop
            .left = 0
            ' One row per element after index 0, plus 10. For example, a 4-element array at 35 per
            ' row gives 3*35+10 = 115.
            .height = (st.Length - 1) * TanItem行数 + 10
            .width = 420
            .BackColor = mPrintBackColor_Gray
        End With
        ' RefTop advances by the heading frame only. The body fits the same height because
        ' PrintKeikakusyo resizes 見出し and 本文 to the same 行数.
        RefTop = pdCell.top + pdCell.height
        ' The heading text is inset 10 down and 1 right inside the gray frame; each further line
        ' is copied below the last.
        pdCell2 = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.左, 1)
        With pdCell2
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = st(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .top += 10
            .left = .left + 1
            .height = TanItem行数
        End With

        For i = 2 To st.Length - 1
            pdCell2 = pdCell2.CellCopy(pdCell2, pdList, en.印刷セル_コピー方向.下, 1)
            pdCell2.Text1 = st(i)
        Next

        st = StrList(0).本文

        If st.Length <= 1 Then ReDim Preserve st(1)

        ' The body frame is copied to the right of the heading and given width printWidth minus
        ' its left, so it ends at the right edge.
        pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.右, 1)
        With pdCell
            .NoFrame = False
            .width = printWidth - .left
            .BackColor = System.Drawing.Color.White
        End With

        pdCell2 = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.左, 1)
        With pdCell2
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = st(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            ' Body lines start 5 below the frame top and use the same row height as the heading
            ' lines.
            .top = .top + 5
            .height = TanItem行数
            .BackColor = System.Drawing.Color.White
        End With

        For i = 2 To st.Length - 1
            pdCell2 = pdCell2.CellCopy(pdCell2, pdList, en.印刷セル_コピー方向.下, 1)
            pdCell2.Text1 = st(i)
        Next

    End Sub


    Public Sub PrintKeikakusyo(kd As cデータ_居宅療養管理指導計画書_基本, printWidth As Integer)
        Dim pdList As New List(Of c印刷_Cell)
        Dim PStr As List(Of List(Of m印刷処理.c複数行)) = New List(Of List(Of m印刷処理.c複数行))
        Dim PStr2 As List(Of m印刷処理.c複数行) = New List(Of m印刷処理.c複数行)
        Dim PStr3 As New m印刷処理.c複数行

        Dim maxgyo As Integer = 0
        Dim PageList(0) As Integer
        Dim GyoKaisu As Integer
        Dim PageNo As Integer


        maxgyo = 0

        PageNo = 0
        PStr2 = New List(Of m印刷処理.c複数行)
        PStr3 = New m印刷処理.c複数行

        ' Each of the six sections gets its heading wrapped at 10 (8 for the long treatment-course
        ' heading) and its body wrapped by 行指定MakeSentence.
        PStr3.見出し = MakeSentence("【傷病名】", 10, vbCrLf, False)
        PStr3.本文 = 行指定MakeSentence(Me.傷病名, 36, 7)
        ' Both arrays are resized to the same 行数, which gives PrintKeikakusyoBody equal-length
        ' heading and body arrays.
        ReDim Preserve PStr3.見出し(PStr3.行数)
        ReDim Preserve PStr3.本文(PStr3.行数)
        PStr2.Add(PStr3)
        ' PStr is a list of sections, each a one-element list, in the order they print.
        PStr.Add(PStr2)

        PStr2 = New List(Of m印刷処理.c複数行)
        PStr3 = New m印刷処理.c複数行
        PStr3.見出し = MakeSentence("【既往歴及び家族歴】", 10, vbCrLf, False)
        PStr3.本文 = 行指定MakeSentence(Me.既往歴及び家族歴, 36, 7)
        ReDim Preserve PStr3.見出し(PStr3.行数)
        ReDim Preserve PStr3.本文(PStr3.行数)
        PStr2.Add(PStr3)
        PStr.Add(PStr2)

        PStr2 = New List(Of m印刷処理.c複数行)
        PStr3 = New m印刷処理.c複数行
        PStr3.見出し = MakeSentence("【病状、診療内容及び治療経過等】", 8, vbCrLf, False)
        PStr3.本文 = 行指定MakeSentence(Me.治療経過, 36, 7)
        ReDim Preserve PStr3.見出し(PStr3.行数)
        ReDim Preserve PStr3.本文(PStr3.行数)
        PStr2.Add(PStr3)
        PStr.Add(PStr2)

        PStr2 = New List(Of m印刷処理.c複数行)
        PStr3 = New m印刷処理.c複数行
        PStr3.見出し = MakeSentence("【直近の検査結果】", 10, vbCrLf, False)
        PStr3.本文 = 行指定MakeSentence(Me.検査結果, 36, 7)
        ReDim Preserve PStr3.見出し(PStr3.行数)
        ReDim Preserve PStr3.本文(PStr3.行数)
        PStr2.Add(PStr3)
        PStr.Add(PStr2)

        PStr2 = New List(Of m印刷処理.c複数行)
        PStr3 = New m印刷処理.c複数行
        PStr3.見出し = MakeSentence("【現在の処方】", 10, vbCrLf, False)
        PStr3.本文 = 行指定MakeSentence(Me.処方, 36, 7)
        ReDim Preserve PStr3.見出し(PStr3.行数)
        ReDim Preserve PStr3.本文(PStr3.行数)
        PStr2.Add(PStr3)
        PStr.Add(PStr2)

        PStr2 = New List(Of m印刷処理.c複数行)
        PStr3 = New m印刷処理.c複数行
        PStr3.見出し = MakeSentence("【その他の特記事項】", 10, vbCrLf, False)
        PStr3.本文 = 行指定MakeSentence(Me.特記事項, 36, 7)
        ReDim Preserve PStr3.見出し(PStr3.行数)
        ReDim Preserve PStr3.本文(PStr3.行数)
        PStr2.Add(PStr3)
        PStr.Add(PStr2)


        GyoKaisu = 0
        '頁送りを定義する
        Dim j As Integer
        Dim pNo As Integer = 0
        Dim k As Integer = 0
        ' ChangePageList, given 55, 80 and True, returns pages, each a list of sections.
        Dim pList As List(Of List(Of List(Of m印刷処理.c複数行))) = ChangePageList(PStr, 55, 80, True)

        Dim pdList2 As List(Of List(Of c印刷_Cell)) = New List(Of List(Of c印刷_Cell))

        j = 0

        ' j counts pages from 1. When a later page begins, the finished previous page is flushed
        ' and a new cell list is started.
        For Each pPage As List(Of List(Of m印刷処理.c複数行)) In pList
            j += 1
            If j <> 1 Then
                k = 150
                pNo += 1

                ' The same list object goes into both lists, so footer cells added later through
                ' pdList2 also appear in PrintDataListOfList.
                m印刷処理.PrintDataListOfList.Add(pdList)
                pdList2.Add(pdList)
                pdList = New List(Of c印刷_Cell)
            End If
            ' k is passed by reference: the header sets it, then each body call moves it down by
            ' one section.
            PrintHeader(kd, printWidth, pdList, k, j)

            GyoKaisu = 0
            For Each ps As List(Of m印刷処理.c複数行) In pPage
                GyoKaisu += 1
                PrintKeikakusyoBody(j, pdList, k, ps, GyoKaisu, printWidth)
            Next
        Next
        ' The last page is flushed after the loop. If pList is empty, this adds one empty page
        ' that gets only a footer.
        m印刷処理.PrintDataListOfList.Add(pdList)
        pdList2.Add(pdList)
        'フッダー追加
        For j = 0 To pdList2.Count - 1
            PrintFooter(kd, printWidth, pdList2(j), (j + 1), pdList2.Count)
        Next

    End Sub

    Private Sub PrintFooter(kd As cデータ_居宅療養管理指導計画書_基本, printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), PageNo As Integer, MaxNo As Integer)
        Dim pdCell As New c印刷_Cell
        pdList.Add(pdCell)

        With pdCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .Text1 = ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, Get利用者情報(kd.FK_利用者).simei, 0) & String.Format(" 様  {0} / {1}", PageNo, MaxNo)
            ' The footer sits 150 above the bottom of the printable area and is right-aligned
            ' across the full width.
            .top = m印刷処理.PrintableSize.Top + m印刷処理.PrintableSize.Height - 150
            .width = printWidth
            .left = 0
            .height = 40
        End With
    End Sub


    '書き込み可能行数 通常の計画書､再アセ兼用のもの(居宅、介護療養管理、通所リハビリ)
    Private Function Int書き込み可能行数(Page数 As Integer) As Integer
        ' With the field defaults of 0 and 60, page 0 allows 50 lines and every later page allows
        ' 60.
        If Page数 = 0 Then
            Return 50 - Me.Int1ページ目書き込み行
        Else
            Return Me.Int2ページ目以降行数 - Me.Int1ページ目書き込み行
        End If
    End Function
    ''' <summary>
    ''' The first-page line count is subtracted from the writable count on every page, including
    ''' later ones.
    ''' </summary>
    Private Int1ページ目書き込み行 As Integer = 0
    Private Int2ページ目以降行数 As Integer = 60
#End Region


End Class
