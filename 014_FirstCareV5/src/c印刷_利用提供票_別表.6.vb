' Builds the shared pieces for printing the service provision sheet and its attached table. It
' works out which office name each sheet goes to by falling back through plan rows, actual rows
' and their parent rows. It orders merged rows and page cell lists for output through comparers
' whose keys are built from strings. It sums per-office amounts for one public-assistance case,
' and groups page indexes by a structure key so each recipient's pages can be found.
Option Strict On
Option Explicit On

Imports FCLib
Imports FCLib.fc
Imports FCLib.fc.cModel
Imports FirstCareV5.ext

Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class c印刷_利用提供票_別表
    Private Function getプログラム情報() As String
        Return ""
    End Function

    ''' <summary>
    ''' Draws a text cell and a logo cell only when the edition check passes and the provision sheet
    ''' is printing; any other call returns without adding cells. The text starts at left 30 and the
    ''' given top. The 30×30 logo sits at left 0, its top 12 units above the text, so it sits just
    ''' left of the text.
    ''' </summary>
    Public Shared Sub s_Print居宅版Free版_情報(ByVal pdList As List(Of c印刷_Cell), ByVal is提供票印刷中 As Boolean, ByVal is別表印刷中 As Boolean, ByVal i印刷Top As Integer)
        If m認証.Is居宅版Free版 = False Then Return

        If is提供票印刷中 = True Then
        Else
            Return
        End If

        Const c提供票幅 As Integer = 2690
        Const c文字サイズ As Integer = 30
        Dim i印刷Left As Integer = c文字サイズ
        If is提供票印刷中 = True Then
        ElseIf is別表印刷中 = True Then

        End If

        Dim prT As c印刷_Cell
        prT = New c印刷_Cell(pdList)
        With prT
            .left = i印刷Left
            .top = i印刷Top
            .width = 0
            .TextAlignH = en.印刷セル_テキスト印刷位置.未指定
            .Text1 = "ファーストケア Honey (フリー版)"
            .FontSet(8, "Century", False, False)
        End With

        i印刷Left -= c文字サイズ
        Dim prL As c印刷_Cell
        prL = New c印刷_Cell(pdList)
        With prL
            .left = i印刷Left
            .top = prT.top - 12
            .width = c文字サイズ
            .height = c文字サイズ
            .img_data = My.Resources.Resources.beeFree版ロゴ
            .AttrHardCopy = True
        End With
    End Sub

    ''' <summary>
    ''' Tries four sources in a fixed order and stops at the first non-empty name: plan row, plan's
    ''' parent, actual row, actual's parent. If all four are empty, it returns whatever the last
    ''' lookup gave.
    ''' </summary>
    Private Shared Function Get明細提供事業所名(予定と実績_マージ後の１行 As c請求_利用者情報.提供票_予定と実績_マージ後の１行) As String
        Dim mut提供事業所名 = 予定と実績_マージ後の１行.予定_提供票.提供票や別表用_サービス種類用_事業所名

        If "" = mut提供事業所名 Then
            If 予定と実績_マージ後の１行.予定_提供票.親データ IsNot Nothing Then
                mut提供事業所名 = 予定と実績_マージ後の１行.予定_提供票.親データ.提供票や別表用_サービス種類用_事業所名
            End If
        End If

        If "" = mut提供事業所名 Then ' 予定がなかった場合、実績を参照
            mut提供事業所名 = 予定と実績_マージ後の１行.実績_提供票.提供票や別表用_サービス種類用_事業所名
        End If

        If "" = mut提供事業所名 Then
            If 予定と実績_マージ後の１行.実績_提供票.親データ IsNot Nothing Then
                mut提供事業所名 = 予定と実績_マージ後の１行.実績_提供票.親データ.提供票や別表用_サービス種類用_事業所名
            End If
        End If

        Return mut提供事業所名
    End Function

    ''' <summary>
    ''' Returns the single non-empty candidate name when every candidate agrees. As soon as two
    ''' differ, it returns the registered name of the office keyed by FK_事業所 instead. Null and empty
    ''' candidates are ignored, so an all-empty input gives "".
    ''' </summary>
    Public Shared Function Get宛先提供事業所名(候補事業所名リスト As IEnumerable(Of String), FK_事業所 As String) As String
        Dim mut宛先提供事業所名 As String = ""

        For Each m事業所名 In 候補事業所名リスト
            If String.IsNullOrEmpty(m事業所名) Then Continue For

            If mut宛先提供事業所名 = "" Then
                mut宛先提供事業所名 = m事業所名
            Else
                If mut宛先提供事業所名 <> m事業所名 Then
                    ' 本体事業所名称を参照するために親事業所の名称を参照する
                    Dim m事業所 = mCashManager.Get_サービス事業所情報_PK_Key(FK_事業所)
                    mut宛先提供事業所名 = m事業所.名称
                    Exit For
                End If
            End If
        Next

        Return mut宛先提供事業所名
    End Function

    ''' <summary>
    ''' Walks backward from index to 0 and takes the converted office number and FK from the nearest
    ''' row whose FK_事業所 is non-empty. When no row qualifies, both ByRef values are left as the
    ''' caller passed them.
    ''' </summary>
    Private Shared Sub Get宛先提供事業所キー(請求基本リスト As IList(Of c請求_基本), index As Integer, ByRef 事業所番号 As String, ByRef 代表事業所FK As String)
        For m請求基本1Index As Integer = index To 0 Step -1
            Dim m明細請求基本1 = 請求基本リスト(m請求基本1Index)
            If String.IsNullOrEmpty(m明細請求基本1.FK_事業所) Then Continue For
            事業所番号 = m明細請求基本1.事業所番号_保険外変換
            代表事業所FK = m明細請求基本1.FK_事業所_保険外変換
            Exit For ' 見つかった
        Next
    End Sub

    ''' <summary>
    ''' Returns Nothing for an empty list. Otherwise it collects each row's destination name into a
    ''' set, which drops duplicates, and resolves conflicts using the first row's converted office
    ''' FK.
    ''' </summary>
    Public Shared Function Get宛先提供事業所名(i請求基本リスト As IList(Of c請求_基本)) As String
        If i請求基本リスト.Any = False Then Return Nothing

        Dim m候補事業所名ハッシュ = New HashSet(Of String)()
        For Each m明細請求基本1 In i請求基本リスト
            Dim m事業所番号 As String = Nothing
            Dim m代表事業所FK As String = Nothing
            Dim m事業所名 = c印刷_利用提供票_別表.Get宛先提供事業所名(m明細請求基本1, m事業所番号, m代表事業所FK)
            m候補事業所名ハッシュ.Add(m事業所名)
        Next

        Return c印刷_利用提供票_別表.Get宛先提供事業所名(m候補事業所名ハッシュ, i請求基本リスト.First.FK_事業所_保険外変換)
    End Function

    ''' <summary>
    ''' For an out-of-insurance row whose converted service type differs from the first two
    ''' characters of its own type, the office and name come from the converted office's per-type
    ''' name. Every other row reports its own FK, service type and sheet name through the out
    ''' parameters.
    ''' </summary>
    Public Shared Function Get宛先提供事業所名(i請求基本 As c請求_基本, Optional ByRef out事業所PK As String = Nothing, Optional ByRef outサービス種類 As String = Nothing) As String
        If i請求基本.Is保険外サービス Then
            ' 保険外サービスのケース
            If i請求基本.サービス種類_保険外変換 <> Mid(i請求基本.サービス種類, 1, 2) Then
                Dim m事業所 = mCashManager.Get_サービス事業所情報_PK_Key(i請求基本.FK_事業所_保険外変換)
                out事業所PK = m事業所.PK_サービス事業者
                outサービス種類 = i請求基本.サービス種類_保険外変換
                Return m事業所.GetKobetuMeisyo(outサービス種類)
            End If
        End If
        out事業所PK = i請求基本.FK_事業所
        outサービス種類 = i請求基本.サービス種類
        Return i請求基本.提供票や別表用_サービス種類用_事業所名

    End Function

    ''' <summary>
    ''' Changes the outputs only when the list is non-Nothing; in that case both start at 0. Each
    ''' entry is added at most once, for the first total row matching its two-character service type
    ''' and office. An entry with no matching total row adds nothing.
    ''' </summary>
    Public Sub s_Calc生保単独専用_別表の公費本人負担額と利用者負担額(i生保単独専用_公費本人負担額リスト As List(Of c請求_利用者情報.c生保単独専用_公費請求額_利用者負担額_公費本人負担額_再計算), i別表リスト As List(Of c請求_基本), ByRef o金額_利用者負担分 As Integer, ByRef o金額_公費負担分 As Integer)
        If i生保単独専用_公費本人負担額リスト IsNot Nothing Then
            o金額_利用者負担分 = 0
            o金額_公費負担分 = 0
            For Each m公費本人負担額分 In i生保単独専用_公費本人負担額リスト
                For Each m別表 In i別表リスト
                    If m別表.Is合計行 AndAlso
                        m公費本人負担額分.サービス種類 = Mid(m別表.サービス種類, 1, 2) AndAlso
                        m公費本人負担額分.FK_事業所 = m別表.FK_事業所 Then
                        o金額_利用者負担分 += m公費本人負担額分.利用者負担額
                        o金額_公費負担分 += m公費本人負担額分.公費請求額
                        Exit For
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' When the parent type is "78", an individual type of "15" is always rejected and a converted
    ''' type of "78" is always accepted. Any other case is compared as if the parent were "15". The
    ''' final test compares the parent with the converted type after Get予防To居宅_サービス種類_総合事業To介護
    ''' normalises it.
    ''' </summary>
    Public Shared Function サービス種類Contains(ByVal i親サービス種類 As String, ByVal i個別サービス種類 As String, ByVal i個別サービス種類_保険外変換 As String) As Boolean

        Dim mut親サービス種類 = i親サービス種類
        If i親サービス種類 = "78" Then
            ' 総合事業のケース
            If i個別サービス種類 = "15" Then
                Return False ' これは対象外のレコード
            End If

            If i個別サービス種類_保険外変換 = "78" Then
                Return True
            End If

            mut親サービス種類 = "15"
        End If

        If mut親サービス種類 = c請求_基本.Get予防To居宅_サービス種類_総合事業To介護(i個別サービス種類_保険外変換) Then
            Return True
        End If

        Return False

    End Function

    ''' <summary>
    ''' Orders page cell lists: Nothing first, then empty lists, then by the prefix of the first
    ''' cell using StrComp.
    ''' </summary>
    Private Class cソート用_印刷データ_事業所ごと順
        Implements IComparer(Of List(Of c印刷_Cell))
        Public Function Compare(x As List(Of c印刷_Cell), y As List(Of c印刷_Cell)) As Integer Implements IComparer(Of List(Of c印刷_Cell)).Compare
            If x Is Nothing AndAlso y Is Nothing Then
                Return 0
            ElseIf x Is Nothing AndAlso y IsNot Nothing Then
                Return -1
            ElseIf x IsNot Nothing AndAlso y Is Nothing Then
                Return 1
            ElseIf 0 = x.Count AndAlso 0 = y.Count Then
                Return 0
            ElseIf 0 = x.Count AndAlso 0 < y.Count Then
                Return -1
            ElseIf 0 < x.Count AndAlso 0 = y.Count Then
                Return 1
            Else
                If StrComp(x(0).prefix, y(0).prefix) < 0 Then
                    Return -1
                ElseIf StrComp(x(0).prefix, y(0).prefix) > 0 Then
                    Return 1
                Else
                    Return 0
                End If
            End If
        End Function
    End Class

    ''' <summary>
    ''' Orders merged rows by office, parent start time, service type key, start time, end time and
    ''' service code, in that priority. Nothing sorts before any row.
    ''' </summary>
    Private Class cソート用_提供票印刷時_事業所ごと順に並べ替え
        Implements IComparer(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行)

        Public Function Compare(x As c請求_利用者情報.提供票_予定と実績_マージ後の１行, y As c請求_利用者情報.提供票_予定と実績_マージ後の１行) As Integer Implements IComparer(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行).Compare
            If x Is Nothing AndAlso y Is Nothing Then
                Return 0
            ElseIf x Is Nothing AndAlso y IsNot Nothing Then
                Return -1
            ElseIf x IsNot Nothing AndAlso y Is Nothing Then
                Return 1
            Else

                Dim xJigyosyo As String = ""
                Dim xStartTimeStr As String = ""
                Dim xEndTimeStr As String = ""
                Dim xSyurui As String = ""
                Dim xServiceCode As String = ""
                Dim xParentStartTimeStr As String = ""

                Dim yJigyosyo As String = ""
                Dim yStartTimeStr As String = ""
                Dim yEndTimeStr As String = ""
                Dim ySyurui As String = ""
                Dim yServiceCode As String = ""
                Dim yParentStartTimeStr As String = ""


                ParseItem(x, xSyurui, xJigyosyo, xStartTimeStr, xEndTimeStr, xServiceCode, xParentStartTimeStr)
                ParseItem(y, ySyurui, yJigyosyo, yStartTimeStr, yEndTimeStr, yServiceCode, yParentStartTimeStr)

                If xJigyosyo < yJigyosyo Then
                    Return -1
                ElseIf xJigyosyo > yJigyosyo Then
                    Return 1
                ElseIf xParentStartTimeStr < yParentStartTimeStr Then
                    Return -1
                ElseIf xParentStartTimeStr > yParentStartTimeStr Then
                    Return 1
                ElseIf xSyurui < ySyurui Then
                    Return -1
                ElseIf xSyurui > ySyurui Then
                    Return 1

                ElseIf xStartTimeStr < yStartTimeStr Then
                    Return -1
                ElseIf xStartTimeStr > yStartTimeStr Then
                    Return 1
                Else ' xStartTimeStr = yStartTimeStr
                    If xEndTimeStr < yEndTimeStr Then
                        Return -1
                    ElseIf xEndTimeStr > yEndTimeStr Then
                        Return 1
                    Else
                        If xServiceCode < yServiceCode Then
                            Return -1
                        ElseIf xServiceCode > yServiceCode Then
                            Return 1
                        Else
                            Return 0
                        End If
                    End If
                End If

            End If
        End Function
        ''' <summary>
        ''' Reads the plan side when it exists with a non-empty office number; otherwise it reads
        ''' the actual side. With neither side present, every key except the parent start time stays
        ''' "".
        ''' </summary>
        Private Sub ParseItem(ByVal item As c請求_利用者情報.提供票_予定と実績_マージ後の１行,
                              ByRef syurui As String,
                              ByRef jigyosyo As String,
                              ByRef startTimeStr As String,
                              ByRef endTimeStr As String,
                              ByRef serviceCode As String,
                              ByRef parentStartTimeStr As String)
            If item.予定_提供票 IsNot Nothing AndAlso
               "" <> item.予定_提供票.事業所番号 Then
                jigyosyo = item.予定_提供票.事業所番号
                startTimeStr = item.予定_提供票._pソート用_開始時間_String
                endTimeStr = fc.d日付関係.時間HM(item.予定_提供票.サービス終了_日時, False)
                syurui = Mid(item.予定_提供票.サービス種類, 1, 2)
                serviceCode = item.予定_提供票.サービスコード
            ElseIf item.実績_提供票 IsNot Nothing Then
                jigyosyo = item.実績_提供票.事業所番号
                startTimeStr = item.実績_提供票._pソート用_開始時間_String
                endTimeStr = fc.d日付関係.時間HM(item.実績_提供票.サービス終了_日時, False)
                syurui = Mid(item.実績_提供票.サービス種類, 1, 2)
                serviceCode = item.実績_提供票.サービスコード
            End If
            ' The "0"/"1" suffix puts base rows ahead of option and addition rows of the same
            ' type, e.g. "13" becomes "130" or "131".
            If item.Isオプション行Or特地中山間処遇改善加算行 Then
                syurui = syurui & "1"
            Else
                syurui = syurui & "0"
            End If
            parentStartTimeStr = fc.d日付関係.時間HM(item(False).サービス開始_日時, False)
            ' Option and addition rows take their parent's start time, so they sort directly under
            ' the row they belong to.
            If item.Isオプション行Or特地中山間処遇改善加算行 Then
                Dim parent = item(False).親データ
                If parent IsNot Nothing Then
                    parentStartTimeStr = fc.d日付関係.時間HM(parent.サービス開始_日時, False)
                End If
            End If
            ' Prefixing "0" to the configured office and "9" to all others puts that office's rows
            ' first, whatever its number.
            If jigyosyo = 印刷オプション_事業所_時間順_事業所番号 Then
                jigyosyo = "0" & jigyosyo
            Else
                jigyosyo = "9" & jigyosyo
            End If
            ' Only the exact keys "380", "390", "170" and "670" are remapped, so their
            ' "1"-suffixed rows keep three-character keys. For example, "380" becomes "2380",
            ' which as a string sorts just after "238".
            If "210" <= syurui AndAlso syurui <= "260" Then

            ElseIf "380" = syurui OrElse "390" = syurui Then
                syurui = (2000 + FCLib.fc.ToInt(syurui, False)).ToString
            End If
            If "170" = syurui OrElse "670" = syurui Then
                syurui = (3000 + FCLib.fc.ToInt(syurui, False)).ToString
            End If
            ' The last character is always the "0" or "1" appended above, so CInt cannot fail
            ' here. "2A0" becomes "2232" and "2A1" becomes "2233", sorting between "223" and
            ' "224". "2B0" and "2B1" become "2262" and "2263".
            If "2A" = Mid(syurui, 1, 2) Then
                syurui = (2232 + CInt(Right(syurui, 1))).ToString
            End If
            If "2B" = Mid(syurui, 1, 2) Then
                syurui = (2262 + CInt(Right(syurui, 1))).ToString
            End If

        End Sub
    End Class

    ''' <summary>
    ''' Builds one key per row as office number, then "3" or "0" for a 30-day-over schedule, then
    ''' "9", "A" or "0" for the two improvement additions, then the service code. Keys are compared
    ''' as strings. Within an office, normal rows therefore precede 30-day-over rows, and plain rows
    ''' precede "9" rows, which precede "A" rows.
    ''' </summary>
    Private Class cソート_限度基準外行
        Implements IComparer(Of c請求_基本)

        Public Function Compare(x As c請求_基本, y As c請求_基本) As Integer Implements IComparer(Of c請求_基本).Compare
            If x Is Nothing AndAlso y Is Nothing Then
                Return 0
            ElseIf x IsNot Nothing AndAlso y Is Nothing Then
                Return 1
            ElseIf x Is Nothing AndAlso y IsNot Nothing Then
                Return -1
            End If

            Dim xString As String = x.事業所番号
            Dim yString As String = y.事業所番号

            If x.Is30日超スケジュール Then
                xString = xString & "3"
            Else
                xString = xString & "0"
            End If
            If x.Is介護職員処遇改善加算行 Then
                xString = xString & "9"
            ElseIf x.Is介護職員等特定処遇改善加算行 Then
                xString = xString & "A"
            Else
                xString = xString & "0"
            End If
            xString = xString & x.サービスコード

            If y.Is30日超スケジュール Then
                yString = yString & "3"
            Else
                yString = yString & "0"
            End If
            If y.Is介護職員処遇改善加算行 Then
                yString = yString & "9"
            ElseIf y.Is介護職員等特定処遇改善加算行 Then
                yString = yString & "A"
            Else
                yString = yString & "0"
            End If
            yString = yString & y.サービスコード

            If xString > yString Then
                Return 1
            ElseIf xString < yString Then
                Return -1
            End If

            Return 0

        End Function
    End Class


    ''' <summary>
    ''' Which sheet a page group belongs to. The TelmeVik print path names the two plan sheets by
    ''' recipient: 利用者への交付用 is the 利用票 and 提供事業所への交付用 is the 提供票.
    ''' </summary>
    Public Enum 帳票種別
        利用票
        提供票
        予定カレンダー
        予定表
        利用者への交付用 = 利用票
        提供事業所への交付用 = 提供票
    End Enum

    ''' <summary> Main sheet or its attached table (別表). </summary>
    Public Enum 表種別
        本表
        別表
    End Enum

    ''' <summary>
    ''' Identifies one group of printed pages by user, sheet kind, table kind and destination
    ''' office. The values are fixed at construction. Two keys are equal when these six values
    ''' match; the user is compared by FK, not by reference.
    ''' </summary>
    Public Structure GroupKey
        Private ReadOnly _請求利用者情報 As c請求_利用者情報
        Private ReadOnly _帳票種別 As 帳票種別
        Private ReadOnly _表種別 As 表種別
        Private ReadOnly _提供事業所番号 As String
        Private ReadOnly _提供事業所代表FK As String
        Private ReadOnly _提供事業所名 As String

        '''<summary>
        '''利用者FKを取得する
        '''</summary>
        Public ReadOnly Property 利用者FK As String
            Get
                If _請求利用者情報 Is Nothing Then Return Nothing
                Return _請求利用者情報.FK_利用者
            End Get
        End Property

        '''<summary>
        '''帳票種別を取得する
        '''</summary>
        Public ReadOnly Property 帳票種別 As 帳票種別
            Get
                Return _帳票種別
            End Get
        End Property

        '''<summary>
        '''表種別を取得する
        '''</summary>
        Public ReadOnly Property 表種別 As 表種別
            Get
                Return _表種別
            End Get
        End Property

        '''<summary>
        '''提供事業所番号を取得する
        '''</summary>
        Public ReadOnly Property 提供事業所番号 As String
            Get
                Return _提供事業所番号
            End Get
        End Property

        '''<summary>
        '''提供事業所代表FKを取得する
        '''</summary>
        Public ReadOnly Property 提供事業所代表FK As String
            Get
                Return _提供事業所代表FK
            End Get
        End Property

        ''' <summary>
        '''提供事業所名
        ''' </summary>
        Public ReadOnly Property 提供事業所名 As String
            Get
                Return _提供事業所名
            End Get
        End Property

        Public Sub New(請求利用者情報 As c請求_利用者情報, 帳票種別 As 帳票種別, 表種別 As 表種別, 提供事業所番号 As String, 提供事業所代表FK As String, 提供事業所名 As String)
            Me._請求利用者情報 = 請求利用者情報
            Me._帳票種別 = 帳票種別
            Me._表種別 = 表種別
            Me._提供事業所番号 = 提供事業所番号
            Me._提供事業所代表FK = 提供事業所代表FK
            Me._提供事業所名 = 提供事業所名
        End Sub

        '''<summary>
        '''請求利用者情報
        '''</summary>
        Public Function Get請求利用者情報() As c請求_利用者情報
            Return _請求利用者情報
        End Function

        '''<summary>
        '''提供事業所情報
        '''</summary>
        Public Function Get提供事業所情報() As cCashJigyosyo
            ' A key built without an office FK yields Nothing instead of a lookup.
            If _提供事業所代表FK Is Nothing Then Return Nothing
            Return mCashManager.Get_サービス事業所情報_PK_Key(_提供事業所代表FK)
        End Function

        '''<summary>
        ''' Equalsメソッドのオーバーライド
        '''</summary>
        Public Overrides Function Equals(obj As Object) As Boolean
            If Not TypeOf obj Is GroupKey Then Return False
            Dim objGroupKey As GroupKey = DirectCast(obj, GroupKey)
            If objGroupKey.利用者FK <> 利用者FK Then Return False
            If objGroupKey.帳票種別 <> 帳票種別 Then Return False
            If objGroupKey.表種別 <> 表種別 Then Return False
            If objGroupKey.提供事業所番号 <> 提供事業所番号 Then Return False
            If objGroupKey.提供事業所代表FK <> 提供事業所代表FK Then Return False
            If objGroupKey.提供事業所名 <> 提供事業所名 Then Return False
            Return True
        End Function

        '''<summary>
        ''' =演算子のオーバーロード
        '''</summary>
        Public Shared Operator =(groupKey1 As GroupKey, groupKey2 As GroupKey) As Boolean
            Return groupKey1.Equals(groupKey2)
        End Operator

        '''<summary>
        ''' <>演算子のオーバーロード
        '''</summary>
        Public Shared Operator <>(groupKey1 As GroupKey, groupKey2 As GroupKey) As Boolean
            Return Not groupKey1.Equals(groupKey2)
        End Operator

        '''<summary>
        ''' キー毎にページインデックスのリストを生成する
        '''</summary>
        Public Shared Function BuildPageIndexesByGroupKey(pageCellsList As List(Of List(Of c印刷_Cell)), groupKeysBy印刷CellList As Dictionary(Of List(Of c印刷_Cell), GroupKey)) As PairList(Of GroupKey, Integer())
            ' Keys keep the order in which their first page appears. For example, pages keyed A,
            ' A, B, A give A → [0, 1, 3] and B → [2]. Every page list must be present in the
            ' dictionary, because the indexer on a missing key throws.
            Dim mut明細キー毎_開始ページインデックス = New PairList(Of GroupKey, List(Of Integer))()
            For index = 0 To pageCellsList.Count - 1
                Dim m印刷CellList = pageCellsList(index)
                Dim m明細キー = groupKeysBy印刷CellList(m印刷CellList)
                Dim mut開始ページインデックスList As List(Of Integer) = Nothing
                If mut明細キー毎_開始ページインデックス.TryGetValue(m明細キー, mut開始ページインデックスList) = False Then
                    mut明細キー毎_開始ページインデックス.Add(m明細キー, New List(Of Integer)())
                    ' The list just added is read back as the last entry, so later pages with the
                    ' same key append to this list.
                    mut開始ページインデックスList = mut明細キー毎_開始ページインデックス(mut明細キー毎_開始ページインデックス.Count - 1).Value
                End If

                mut開始ページインデックスList.Add(index)
            Next
            Return mut明細キー毎_開始ページインデックス.ConvertValues(Function(p) p.Value.ToArray())
        End Function

    End Structure

    ''' <summary>
    ''' Holds an office and service type pair taken after the out-of-insurance conversion. The
    ''' derived property normalises the converted type with the same mapping used by サービス種類Contains.
    ''' </summary>
    Public Class 事業所サービス種類情報
        Public Property PK_事業所 As String
        Public Property 事業所番号 As String
        Public Property サービス種類 As String
        Public Property サービス種類_保険外変換 As String
        Public ReadOnly Property サービス種類_保険外変換_予防To居宅_総合事業To介護 As String
            Get
                Return c請求_基本.Get予防To居宅_サービス種類_総合事業To介護(サービス種類_保険外変換)
            End Get
        End Property

        Public Sub New()
        End Sub

        ''' <summary> The office (after the out-of-insurance conversion) and service type of one attachment row. </summary>
        Public Sub New(ByVal _RC As c請求_基本)
            PK_事業所 = _RC.FK_事業所_保険外変換
            事業所番号 = _RC.事業所番号_保険外変換
            サービス種類 = _RC.サービス種類
            サービス種類_保険外変換 = _RC.サービス種類_保険外変換
        End Sub
    End Class

    ''' <summary>
    ''' Copies only the office number and the unconverted service type from the source, so two
    ''' sources differing only in converted type give equal field values.
    ''' </summary>
    Public Class 提供票サービス毎印刷キー
        Public Property 事業所番号 As String
        Public Property サービス種類 As String

        ''' <summary> The print key of one office and service type. </summary>
        Public Sub New(ByVal _RC As 事業所サービス種類情報)
            事業所番号 = _RC.事業所番号
            サービス種類 = _RC.サービス種類
        End Sub
    End Class

End Class
