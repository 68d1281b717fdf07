' Groups cRecord rows that share one output key, then prints the group or lists it for selection.
' The constructor builds the key (identifier, year-month, office number) from the first record,
' and the shared ComparClass predicate decides whether a later record fits an existing group.
' Which parts of the key count depends on m共通情報.Is一覧印刷, PropRes.Is包括請求 and the PropIni split
' flags, so these must not change between grouping, MakeSelectList and Print. Otherwise Is印刷実行
' stops matching selection entries to groups. Print filters by the chosen entry, sets orientation
' and width in m共通情報, then dispatches on 交換情報識別番号 to a per-form print routine.
Partial Public Class cListRecord
    ''' <summary>
    ''' Every record in the group, with the constructor's seed record first; Is複数事業所, _MyList利用者毎
    ''' and the 様式一 printer all read from this list.
    ''' </summary>
    Public _MyListOfRecord As New List(Of cRecord)
    Public 交換情報識別番号 As String
    ''' <summary>
    ''' Set from 対象年月 for 様式十一 and from サービス提供年月 for all other forms; MakeSelectList later replaces
    ''' it for 様式十一 with the largest 対象年月 in the group.
    ''' </summary>
    Public 年月 As String
    Public 事業所番号 As String
    Public 事業所名称 As String
    Public 提出年月 As String

    Public 様式7_保険者番号 As String
    Public 様式7_公費負担者番号 As String

    ''' <summary>
    ''' Stands in for the office number when a merged 様式二 list spans more than one office; Is印刷実行
    ''' accepts a selection carrying this value in list mode.
    ''' </summary>
    Public Const ZEN_JIGYOSYO As String = "全事業所"

    ''' <summary>
    ''' Merged form name that Get表示用様式名称 returns when the 様式二 list is not split.
    ''' </summary>
    Public Const YOSHIKI_DAI2 As String = "様式二"

    Private m給付明細_様式2_3_4_一覧List() As Type様式2_3_4_一覧
    Private List様式7_一覧 As New List(Of c様式7_一覧)
    Private m支援給付一覧() As Type様式7_旧_一覧
    Private m給付管理一覧() As Type様式11_一覧
    Public m給付管理_新規件数 As Integer = 0
    Public m給付管理_修正件数 As Integer = 0
    Public m給付管理_取消件数 As Integer = 0
    Private m給付明細_様式6_8_9_一覧List() As Type様式6_8_9_一覧
    Private m一覧医療系含む_Left保険者番号 As Integer
    Private m一覧医療系含む_Width保険者番号 As Integer
    Private m一覧医療系含む_Width被保険者番号 As Integer
    Private m一覧医療系含む_Width氏名 As Integer
    Private m一覧医療系含む_Left費用総額 As Integer
    Private m一覧医療系含む_Width費用総額 As Integer
    Private m一覧医療系含む_Width利用者負担額 As Integer
    Private m一覧医療系含む_Width保険分_請求額 As Integer
    Private m一覧医療系含む_Width保険分_利用者負担額 As Integer
    Private m一覧医療系含む_Width保険分_公費請求額 As Integer
    Private m一覧医療系含む_Width保険分_本人負担額 As Integer
    Private m一覧医療系含む_Width医療分_請求額 As Integer
    Private m一覧医療系含む_Width医療分_利用者負担額 As Integer
    Private m一覧医療系含む_Width医療分_公費請求額 As Integer
    Private m一覧医療系含む_Width医療分_本人負担額 As Integer
    Private m一覧医療系含む_Width特定入所者サービス費_請求額 As Integer
    Private m一覧医療系含む_Width特定入所者サービス費_利用者負担額 As Integer
    Private m一覧医療系含む_Width特定入所者サービス費_公費請求額 As Integer
    Private m一覧医療系含む_Width特定入所者サービス費_本人負担額 As Integer
    ''' <summary>
    ''' Shadows hides Object.ToString rather than overriding it, so a call through an Object-typed
    ''' reference still uses the base implementation.
    ''' </summary>
    Public Shadows Function ToString() As String
        Return 交換情報識別番号 + " " + 事業所番号
    End Function
    Public Sub New(ByVal rd As cRecord)
        MyBase.New()
        交換情報識別番号 = rd._交換情報識別番号
        ' The year-month source differs by form, and ComparClass mirrors this: 8222 records are
        ' compared on 対象年月, while the other cases use サービス提供年月.
        If 交換情報識別番号 = num識別番号.様式十一 Then
            年月 = rd._対象年月
        Else
            年月 = rd._サービス提供年月
        End If
        提出年月 = rd.提出年月
        ' In list printing of bundled claims, the listed forms get the literal office value
        ' "全包括分", so records from different offices share one key. ComparClass ignores the office
        ' number in that mode for 8222, 8124, 8125, 8122, 8123 and 8171.
        If m共通情報.Is一覧印刷 And PropRes.Is包括請求 And (交換情報識別番号 = num識別番号.様式十一 Or 交換情報識別番号 = num識別番号.様式七 Or 交換情報識別番号 = num識別番号.様式七の二 Or 交換情報識別番号 = num識別番号.様式七の三 Or 交換情報識別番号 = num識別番号.様式七_旧 Or 交換情報識別番号 = num識別番号.様式七の二_旧) Then
            事業所番号 = "全包括分"
        Else
            事業所番号 = rd._事業所番号
        End If
        _MyListOfRecord.Add(rd)
    End Sub
    ''' <summary>
    ''' Returns True when record rd belongs in group ld. It branches first on the record's
    ''' identifier and, for any other identifier, on the group's identifier. Example: in list mode
    ''' with bundled claims, group 8222/202404 from office A and record 8222/202404 from office B
    ''' match, because only identifier and 対象年月 are compared.
    ''' </summary>
    Public Shared Function ComparClass(ByVal ld As cListRecord, ByVal rd As cRecord) As Boolean
        Select Case rd._交換情報識別番号
            Case "8222"
                If m共通情報.Is一覧印刷 Then
                    If PropRes.Is包括請求 Then
                        If ld.交換情報識別番号 = rd._交換情報識別番号 And ld.年月 = rd._対象年月 Then
                            Return True
                        Else
                            Return False
                        End If
                    Else
                        If ld.交換情報識別番号 = rd._交換情報識別番号 And ld.事業所番号 = rd._事業所番号 And ld.年月 = rd._対象年月 Then
                            Return True
                        Else
                            Return False
                        End If
                    End If
                Else
                    ' Outside list mode, 8222 records are grouped by identifier and office only,
                    ' so every 対象年月 for one office lands in a single group.
                    If ld.交換情報識別番号 = rd._交換情報識別番号 And ld.事業所番号 = rd._事業所番号 Then
                        Return True
                    Else
                        Return False
                    End If
                End If
            Case "8124", "8125", "8122", "8123"
                If m共通情報.Is一覧印刷 Then
                    If PropRes.Is包括請求 Then
                        If ld.交換情報識別番号 = rd._交換情報識別番号 And ld.年月 = rd._サービス提供年月 Then
                            Return True
                        Else
                            Return False
                        End If
                    Else
                        If ld.交換情報識別番号 = rd._交換情報識別番号 And ld.事業所番号 = rd._事業所番号 And ld.年月 = rd._サービス提供年月 Then
                            Return True
                        Else
                            Return False
                        End If
                    End If
                Else
                    If ld.交換情報識別番号 = rd._交換情報識別番号 And ld.年月 = rd._サービス提供年月 And ld.事業所番号 = rd._事業所番号 Then
                        Return True
                    Else
                        Return False
                    End If
                End If
            Case Else
                ' From here the group's identifier decides the rule, so a record whose identifier
                ' differs from the group's can still join a 7131 or 7132 group.
                Select Case ld.交換情報識別番号
                    Case "7131", "7132"
                        If m共通情報.Is一覧印刷 Then
                            ' Only records of 様式二 and 様式二の二 get the split-dependent rules below;
                            ' any other record arriving at a 7131 or 7132 group must match the
                            ' full key.
                            If rd._交換情報識別番号 = num識別番号.様式二 OrElse rd._交換情報識別番号 = num識別番号.様式二の二 Then
                                ' The two flags select the key. With both set, identifier, office
                                ' and month are compared. With office split only, office and month
                                ' are compared. With list split only, identifier and month are
                                ' compared. With neither, only the month is compared, so both
                                ' forms from every office merge into one group per month.
                                If PropIni.Print請求_様式二事業所分割 Then
                                    If PropIni.Print請求_様式二一覧分割 Then
                                        Return ComparClassIs様式_事業所_年月毎(ld, rd)
                                    Else
                                        Return ComparClassIs事業所_年月毎(ld, rd)
                                    End If
                                Else
                                    If PropIni.Print請求_様式二一覧分割 Then
                                        Return ComparClassIs識別番号_年月毎(ld, rd)
                                    Else
                                        If ld.年月 = rd._サービス提供年月 Then
                                            Return True
                                        Else
                                            Return False
                                        End If
                                    End If
                                End If
                            Else
                                Return ComparClassIs識別番号_年月_事業所毎(ld, rd)
                            End If
                        Else
                            Return ComparClassIs識別番号_年月_事業所毎(ld, rd)
                        End If
                    Case "8171"
                        If m共通情報.Is一覧印刷 AndAlso PropRes.Is包括請求 Then
                            Return (ld.交換情報識別番号 = rd._交換情報識別番号 AndAlso ld.年月 = rd._サービス提供年月)
                        Else
                            Return ComparClassIs識別番号_年月_事業所毎(ld, rd)
                        End If
                    Case Else
                        Return ComparClassIs識別番号_年月_事業所毎(ld, rd)
                End Select
        End Select
    End Function
    ''' <summary>
    ''' Compares identifier, office and サービス提供年月; body matches ComparClassIs識別番号_年月_事業所毎.
    ''' </summary>
    Private Shared Function ComparClassIs様式_事業所_年月毎(ByVal ld As cListRecord, ByVal rd As cRecord) As Boolean
        If ld.交換情報識別番号 = rd._交換情報識別番号 And ld.事業所番号 = rd._事業所番号 And ld.年月 = rd._サービス提供年月 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Ignores the identifier, so both 様式二 variants merge per office and month.
    ''' </summary>
    Private Shared Function ComparClassIs事業所_年月毎(ByVal ld As cListRecord, ByVal rd As cRecord) As Boolean
        If ld.事業所番号 = rd._事業所番号 And ld.年月 = rd._サービス提供年月 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Ignores the office, so each identifier gets one group per month across offices.
    ''' </summary>
    Private Shared Function ComparClassIs識別番号_年月毎(ByVal ld As cListRecord, ByVal rd As cRecord) As Boolean
        If ld.交換情報識別番号 = rd._交換情報識別番号 And ld.年月 = rd._サービス提供年月 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Full key comparison used as the default for any group not handled above.
    ''' </summary>
    Private Shared Function ComparClassIs識別番号_年月_事業所毎(ByVal ld As cListRecord, ByVal rd As cRecord) As Boolean
        If ld.交換情報識別番号 = rd._交換情報識別番号 And ld.年月 = rd._サービス提供年月 And ld.事業所番号 = rd._事業所番号 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' A Nothing selection means print every group. Otherwise the identifier and year-month must
    ''' match, and the office must match exactly or, in list mode, be ZEN_JIGYOSYO.
    ''' </summary>
    Friend Function Is印刷実行(ByVal myData As cListRecord, ByVal Selected様式リスト As c様式リスト, ByVal iIs一覧印刷 As Boolean) As Boolean
        If Selected様式リスト Is Nothing Then
            Return True
        ElseIf myData.交換情報識別番号 = Selected様式リスト.交換情報識別番号 And myData.年月 = Selected様式リスト.年月 And myData.事業所番号 = Selected様式リスト.事業所番号 Then
            Return True
        ElseIf iIs一覧印刷 And (myData.交換情報識別番号 = Selected様式リスト.交換情報識別番号 And myData.年月 = Selected様式リスト.年月 And ZEN_JIGYOSYO = Selected様式リスト.事業所番号) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Sub Print(ByVal SelecteedListData As c様式リスト)
        If Is印刷実行(Me, SelecteedListData, m共通情報.Is一覧印刷) = False Then
            Exit Sub
        End If

        ' List printing is landscape with width 2750; form printing below is portrait with width
        ' 1820. Both are written to shared m共通情報 before the print routine runs.
        If m共通情報.Is一覧印刷 Then
            m共通情報.印刷方向_よこ = True
            m共通情報.printWidth = 2750
            Select Case 交換情報識別番号
                Case "7131", "7132", "71R1" '一覧表
                    print様式2_3_4_一覧表_DoPrint()
                Case "7143", "7144", "7155", "7156", "7157", "7158"
                    print様式2_3_4_一覧表_DoPrint()
                Case "7171", "7172", "7173", "7174", "7175", "7176", "7177", "7183", "7194", "7195", "7196"
                    print様式6_8_9_一覧表_DoPrint()
                Case "8124"
                    print様式7_一覧表_DoPrint()
                Case "8125"
                    print様式7_2_一覧表_DoPrint()
                Case "8171" '標準負担額減額認定_限度額適用・標準負担額減額_申請書
                    print様式7の3_一覧表_DoPrint()
                Case "8122", "8123"
                    print様式7_旧_一覧表_DoPrint()
                Case "8222"
                    print様式11_一覧表_DoPrint()
                ' Identifiers not listed print nothing in list mode.
                Case Else
            End Select
        Else
            m共通情報.印刷方向_よこ = False
            m共通情報.printWidth = 1820
            Select Case 交換情報識別番号
                Case "7111", "7113"
                    Dim iPrt As New cPirntModule_様式第一(Me)
                    iPrt.Print様式1_DoPrint(Me._MyListOfRecord)
                Case "8124", "8125"
                    print様式7_DoPrint()
                Case "8122", "8123"
                    print様式7_旧_DoPrint()
                Case "8222"
                    ' With no selection, 8222 prints the summary sheet first, only when launched
                    ' from the regional support variant or for a federation claim, and then the
                    ' forms.
                    If SelecteedListData Is Nothing Then
                        If PropRes.Is地域包括支援版から起動 OrElse PropRes.Is国保連請求 Then
                            print給付管理総括票DoPrint()
                        End If
                        print様式11_DoPrint()
                    Else
                        ' "総括票" is the extra selection entry that MakeSelectList adds for 様式十一.
                        If SelecteedListData.様式番号 = "総括票" Then
                            print給付管理総括票DoPrint()
                        Else
                            print様式11_DoPrint()
                        End If
                    End If
                Case Else
                    Print様式2_3_4_5_6_7no3_8_9_DoPrint()
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Compares each record's office number with the first record's and stops at the first
    ''' difference; an empty or single-record group returns False.
    ''' </summary>
    Friend Function Is複数事業所() As Boolean
        Dim iRet As Boolean = False
        Dim sZIGYOSYO As String = ""
        For i As Integer = 0 To _MyListOfRecord.Count - 1
            If i = 0 Then
                sZIGYOSYO = _MyListOfRecord(0)._事業所番号
            Else
                If sZIGYOSYO <> _MyListOfRecord(i)._事業所番号 Then
                    iRet = True
                    Exit For
                End If
            End If
        Next
        Return iRet
    End Function
    ''' <summary>
    ''' Only list mode for 7131 and 7132 changes the result. With office split on, the group's own
    ''' number is returned. With it off, ZEN_JIGYOSYO is returned if the records span several
    ''' offices, else the own number. The third flag does not change the outcome in any branch.
    ''' </summary>
    Public Function Get表示用事業所番号(ByVal iIs一覧 As Boolean, ByVal iIs様式二事業所分割 As Boolean, ByVal iIs様式二予防分割 As Boolean, ByVal i識別番号 As String, ByVal i事業所番号 As String) As String
        If iIs一覧 Then
            If i識別番号 = "7131" Or i識別番号 = "7132" Then
                If iIs様式二事業所分割 And iIs様式二予防分割 Then
                    Return i事業所番号
                ElseIf iIs様式二事業所分割 = False And iIs様式二予防分割 Then
                    If Is複数事業所() Then
                        Return ZEN_JIGYOSYO
                    Else
                        Return i事業所番号
                    End If
                ElseIf iIs様式二事業所分割 And iIs様式二予防分割 = False Then
                    Return i事業所番号
                ElseIf iIs様式二事業所分割 = False And iIs様式二予防分割 = False Then
                    If Is複数事業所() Then
                        Return ZEN_JIGYOSYO
                    Else
                        Return i事業所番号
                    End If
                End If
            End If
        End If
        Return i事業所番号
    End Function
    ''' <summary>
    ''' The merged name YOSHIKI_DAI2 is used only in list mode for 7131 or 7132 with the list split
    ''' flag off; every other case uses Get様式名称.
    ''' </summary>
    Public Function Get表示用様式名称(ByVal iIs一覧 As Boolean, ByVal iIs様式二予防分割 As Boolean, ByVal i識別番号 As String) As String
        If iIs一覧 Then
            If i識別番号 = "7131" Or i識別番号 = "7132" Then
                If iIs様式二予防分割 Then
                    Return Get様式名称(i識別番号)
                Else
                    Return YOSHIKI_DAI2
                End If
            Else
                Return Get様式名称(i識別番号)
            End If
        Else
            Return Get様式名称(i識別番号)
        End If
    End Function
    ''' <summary>
    ''' Appends this group's selection entry to yl, and for 様式十一 outside list mode also a summary
    ''' entry before it. 事業所番号 is the display value, so it can be ZEN_JIGYOSYO, while 事業所番号_表示用
    ''' keeps the raw number.
    ''' </summary>
    Public Sub MakeSelectList(ByRef yl As List(Of c様式リスト))
        Dim dr As New c様式リスト
        dr.交換情報識別番号 = 交換情報識別番号
        dr.事業所番号 = Get表示用事業所番号(m共通情報.Is一覧印刷, PropIni.Print請求_様式二事業所分割, PropIni.Print請求_様式二一覧分割, 交換情報識別番号, 事業所番号)
        dr.事業所番号_表示用 = 事業所番号
        dr.様式番号 = Get表示用様式名称(m共通情報.Is一覧印刷, PropIni.Print請求_様式二一覧分割, 交換情報識別番号)
        ' For 様式十一, the field 年月 itself is overwritten with the largest numeric 対象年月, e.g.
        ' "202403" and "202404" give "202404". This changes the key later used by Is印刷実行, and an
        ' empty group yields "0".
        If dr.交換情報識別番号 = num識別番号.様式十一 Then
            Dim d年月 As Double = 0
            For Each item As cRecord In Me._MyListOfRecord
                If d年月 < Val(item._対象年月) Then
                    d年月 = Val(item._対象年月)
                End If
            Next
            年月 = CStr(d年月)
        End If
        dr.年月 = 年月
        ' The count is the number of per-user groups; reading the property rebuilds them from
        ' scratch.
        dr.件数 = _MyList利用者毎.Count
        ' The summary entry uses the raw office number and shows 提出年月 as its display year-month;
        ' it is skipped for bundled claims unless launched from the regional support variant.
        If (PropRes.Is包括請求 = False OrElse PropRes.Is地域包括支援版から起動) And (m共通情報.Is一覧印刷 = False And 交換情報識別番号 = num識別番号.様式十一) Then
            Dim iSoukatu票 As New c様式リスト
            iSoukatu票.交換情報識別番号 = 交換情報識別番号
            iSoukatu票.事業所番号 = 事業所番号
            iSoukatu票.様式番号 = "総括票"
            iSoukatu票.年月 = 年月
            iSoukatu票.年月_表示用 = 提出年月
            yl.Add(iSoukatu票)
        End If
        yl.Add(dr)
    End Sub

    ''' <summary>
    ''' Inside the Get, the property name is the implicit return variable, so the inner loop scans
    ''' the list being built. A record is added to every group that cCListRiyosyaRecords.ComparClass
    ''' accepts, and it starts a new group only when none accepts it. A fresh list is built on every
    ''' read.
    ''' </summary>
    Public ReadOnly Property _MyList利用者毎 As List(Of cListRiyosyaRecords)
        Get
            _MyList利用者毎 = New List(Of cListRiyosyaRecords)
            For Each item As cRecord In Me._MyListOfRecord
                Dim boo新規 As Boolean = True
                For Each obj As cListRiyosyaRecords In _MyList利用者毎
                    If cListRiyosyaRecords.ComparClass(obj, item) = True Then
                        obj.ListOfRecord.Add(item)
                        boo新規 = False
                    End If
                Next
                If boo新規 Then
                    Dim o As New cListRiyosyaRecords(item)
                    _MyList利用者毎.Add(o)
                End If
            Next
        End Get
    End Property
    ''' <summary>
    ''' Sorts the list and each group's ListOfRecord in place by their default comparison and
    ''' returns the same list instance.
    ''' </summary>
    Public Shared Function _MyList利用者毎_ソート(ByVal iリスト As List(Of cListRiyosyaRecords)) As List(Of cListRiyosyaRecords)
        iリスト.Sort()
        For Each obj As cListRiyosyaRecords In iリスト
            obj.ListOfRecord.Sort()
        Next
        Return iリスト
    End Function
    ''' <summary>
    ''' Adds one entry to the shared m共通情報.mRiyosyaList with this group's 年月 and page number. Codes
    ''' "1", "2" and "3" map to 新規, 修正 and 取消; any other code leaves 給付管理請求区分 unset.
    ''' </summary>
    Public Sub Make利用者リスト(ByVal rd As cRecord, ByVal PageNo As Integer)
        Dim ri As New c利用者リスト
        ri.PK_Key = rd.PK_Key
        ri.利用者氏名 = rd._被保険者氏名
        ri.フリガナ = rd._フリガナ
        ri.証記載保険者番号 = rd._証記載保険者番号
        ri.被保険者番号 = rd._被保険者番号
        ri.年月 = 年月
        ri.交換情報識別番号 = rd._交換情報識別番号
        ri.ページ = PageNo
        ri.様式 = Get様式名称(ri.交換情報識別番号)
        If "1" = rd.給付管理票情報作成区分コード Then
            ri.給付管理請求区分 = "新規"
        ElseIf "2" = rd.給付管理票情報作成区分コード Then
            ri.給付管理請求区分 = "修正"
        ElseIf "3" = rd.給付管理票情報作成区分コード Then
            ri.給付管理請求区分 = "取消"
        End If
        ' An entry with an empty key is still added, with a placeholder name, kana "ﾝ" and key
        ' "0000000000".
        If ri.PK_Key <> "" Then
            m共通情報.mRiyosyaList.Add(ri)
        Else
            ri.利用者氏名 = "不明(削除か無効)"
            ri.フリガナ = "ﾝ"
            ri.PK_Key = "0000000000"
            m共通情報.mRiyosyaList.Add(ri)
        End If
    End Sub

    Public Const constレコード種別コード_明細_住所地特例 As String = "14"  '住所地特例を匿名で扱うため、ﾚｺｰﾄﾞ種別を作成し直す。

    ''' <summary>
    ''' Each number constant pairs with the name constant that shares its suffix.
    ''' </summary>
    Public Const サービス番号_11_訪問介護 As String = "11"
    Public Const サービス名称_11_訪問介護 As String = "訪問介護"
    Public Const サービス番号_15_通所介護 As String = "15"
    Public Const サービス名称_15_通所介護 As String = "通所介護"
    Public Const サービス番号_76_定期巡回随時対応型訪問介護看護 As String = "76"
    Public Const サービス名称_76_定期巡回随時対応型訪問介護看護 As String = "定期巡回・随時対応型訪問介護看護"
    Public Const サービス番号_71_夜間対応型訪問介護 As String = "71"
    Public Const サービス名称_71_夜間対応型訪問介護 As String = "夜間対応型訪問介護"
    Public Const サービス番号_72_認知症対応型通所介護 As String = "72"
    Public Const サービス名称_72_認知症対応型通所介護 As String = "認知症対応型通所介護"
    Public Const サービス番号_73_小規模多機能型居宅介護 As String = "73"
    Public Const サービス名称_73_小規模多機能型居宅介護 As String = "小規模多機能型居宅介護"
    Public Const サービス番号_77_複合型サービス As String = "77"
    Public Const サービス名称_77_複合型サービス As String = "看護小規模多機能型居宅介護（短期利用以外）"
    Public Const サービス番号_61_介護予防訪問介護 As String = "61"
    Public Const サービス名称_61_介護予防訪問介護 As String = "介護予防訪問介護"
    Public Const サービス番号_65_介護予防通所介護 As String = "65"
    Public Const サービス名称_65_介護予防通所介護 As String = "介護予防通所介護"
    Public Const サービス番号_68_小規模多機能型居宅介護_短期利用型 As String = "68"
    Public Const サービス名称_68_小規模多機能型居宅介護_短期利用型 As String = "小規模多機能型居宅介護（短期利用型）"
    Public Const サービス番号_69_介護予防小規模多機能型居宅介護_短期利用型 As String = "69"
    Public Const サービス名称_69_介護予防小規模多機能型居宅介護_短期利用型 As String = "介護予防小規模多機能型居宅介護（短期利用型）"
    Public Const サービス番号_74_介護予防認知症対応型通所介護 As String = "74"
    Public Const サービス名称_74_介護予防認知症対応型通所介護 As String = "介護予防認知症対応型通所介護"
    Public Const サービス番号_75_介護予防小規模多機能型居宅介護 As String = "75"
    Public Const サービス名称_75_介護予防小規模多機能型居宅介護 As String = "介護予防小規模多機能型居宅介護"
    Public Const サービス番号_78_地域密着型通所介護 As String = "78"
    Public Const サービス名称_78_地域密着型通所介護 As String = "地域密着型通所介護"
    Public Const サービス番号_79_看護小規模多機能型居宅介護_短期利用型 As String = "79"
    Public Const サービス名称_79_看護小規模多機能型居宅介護_短期利用型 As String = "看護小規模多機能型居宅介護（短期利用型）"
    Public Const サービス番号_21_短期入所生活介護 As String = "21"
    Public Const サービス名称_21_短期入所生活介護 As String = "短期入所生活介護"
    Public Const サービス番号_24_介護予防短期入所生活介護 As String = "24"
    Public Const サービス名称_24_介護予防短期入所生活介護 As String = "介護予防短期入所生活介護"
    Public Const サービス番号_51_介護福祉施設サービス As String = "51"
    Public Const サービス名称_51_介護福祉施設サービス As String = "介護福祉施設サービス"
    Public Const サービス番号_54_地域密着型介護老人福祉施設入所者生活介護 As String = "54"
    Public Const サービス名称_54_地域密着型介護老人福祉施設入所者生活介護 As String = "地域密着型介護老人福祉施設入所者生活介護"
    Public Const サービス番号_A1_訪問型サービス_みなし As String = "A1"
    Public Const サービス名称_A1_訪問型サービス_みなし As String = "訪問型サービス（みなし）"
    Public Const サービス番号_A2_訪問型サービス_独自 As String = "A2"
    Public Const サービス名称_A2_訪問型サービス_独自 As String = "訪問型サービス（独自）"
    Public Const サービス番号_A3_訪問型サービス_独自定率 As String = "A3"
    Public Const サービス名称_A3_訪問型サービス_独自定率 As String = "訪問型サービス（独自／定率）"
    Public Const サービス番号_A4_訪問型サービス_独自定額 As String = "A4"
    Public Const サービス名称_A4_訪問型サービス_独自定額 As String = "訪問型サービス（独自／定額）"
    Public Const サービス番号_A5_通所型サービス_みなし As String = "A5"
    Public Const サービス名称_A5_通所型サービス_みなし As String = "通所型サービス（みなし）"
    Public Const サービス番号_A6_通所型サービス_独自 As String = "A6"
    Public Const サービス名称_A6_通所型サービス_独自 As String = "通所型サービス（独自）"
    Public Const サービス番号_A7_通所型サービス_独自定率 As String = "A7"
    Public Const サービス名称_A7_通所型サービス_独自定率 As String = "通所型サービス（独自／定率）"
    Public Const サービス番号_A8_通所型サービス_独自定額 As String = "A8"
    Public Const サービス名称_A8_通所型サービス_独自定額 As String = "通所型サービス（独自／定額）"

End Class
