''' <summary>
''' Prepares and prints a portrait care-record report. The constructor keeps the records, search
''' conditions and titles, and rpt印刷 passes them to rptレポート一覧 and shows that report in an
''' ActiveReports preview. The shared make改ページデータ turns each printable record into one row of text
''' cells spread over seven column lists for page breaking. Small helpers read print, emphasis and
''' photo options, but only from cデータ_ケア記録用_経過記録 records. The two Is…できない functions are page-break
''' tests: they tell whether a row's first line cannot start on the current page. The nested cell
''' classes carry each cell's emphasis flag and, for the content cell, the photo key.
''' </summary>
Public Class cレポート_印刷
    Inherits Abstractドキュメント_FC縦書き帳票_利用者指定

    Private mListIデータ_レポート As List(Of Iデータ_レポート)
    Private m検索条件 As cレポート_データ_検索条件.検索条件
    Private m帳票タイトル As String
    Private m記録日時タイトル As String

    Public Sub New(ByVal argタイトル As String, ByVal arg作成者 As String, ByVal arg印刷日 As Date, ByVal arg事業所名 As String, ByVal argFooterタイトル As String, _
                   ByVal argListIデータ_レポート As List(Of Iデータ_レポート), ByVal arg検索条件 As cレポート_データ_検索条件.検索条件, _
                   ByVal arg帳票タイトル As String, ByVal arg記録日時タイトル As String)
        ' Title, author, print date, office name and footer go to the base class. The records,
        ' conditions and titles are kept for rpt印刷.
        MyBase.New(argタイトル, Nothing, "", arg作成者, arg印刷日, arg事業所名, argFooterタイトル)
        mListIデータ_レポート = argListIデータ_レポート
        m検索条件 = arg検索条件
        m帳票タイトル = arg帳票タイトル
        m記録日時タイトル = arg記録日時タイトル
    End Sub

    Protected Overrides Function MakePrintDataListOfList() As System.Collections.Generic.List(Of System.Collections.Generic.List(Of c印刷_Cell))
        Return Nothing
    End Function

    ''' <summary>
    ''' 当ページに経過記録の写真が描画できないか
    ''' </summary>
    ''' <param name="argPrintOneLineString"></param>
    ''' <param name="PageLines"></param>
    ''' <param name="NowLine"></param>
    Public Shared Function Is当ページに経過記録の写真が描画できない(ByVal argPrintOneLineString As PrintPageBreak.PrintOneLineString, ByVal PageLines As Integer, ByVal NowLine As Integer) As Boolean
        ' Returns True only for a row's first line whose content cell has a photo when fewer than
        ' 16 lines remain, because the photo takes 16 padded lines. With PageLines 60 and NowLine
        ' 50, 10 < 16 gives True. Since And evaluates every operand, the parent cell is cast to
        ' PrintSentenceCell内容 even when IsFastLine is False.
        Return argPrintOneLineString.IsFastLine _
            And CType(argPrintOneLineString.ParentPrintSentenceCell, cレポート_印刷.PrintSentenceCell内容).Is写真あり _
            And 16 > (PageLines - NowLine)
    End Function

    ''' <summary>
    ''' 当ページに掲載画像が描画できないか
    ''' </summary>
    ''' <param name="argPrintOneLineString"></param>
    ''' <param name="PageLines"></param>
    ''' <param name="NowLine"></param>
    Public Shared Function Is当ページに掲載画像が描画できない(ByVal argPrintOneLineString As PrintPageBreak.PrintOneLineString, ByVal PageLines As Integer, ByVal NowLine As Integer) As Boolean
        ' True when a row's first line finds no line left. With PageLines 60, NowLine 60 gives
        ' True and NowLine 59 gives False.
        Return argPrintOneLineString.IsFastLine _
            And (1 > (PageLines - NowLine))
    End Function

    ''' <summary>
    ''' Builds one sentence per printable record and gives each cell its column list and line
    ''' length: date 16, category 9, content 29, reporter 8, user ID 8, user name 100, period 1.
    ''' Each column list is added to the group in display order. Records filtered out by Is経過記録で印刷対象
    ''' produce no row.
    ''' </summary>
    Public Shared Function make改ページデータ(ByVal argListIデータ_レポート As List(Of Iデータ_レポート)) As PrintPageBreak.PrintOneLineStringColumListGroup
        Dim col記録日時 As New PrintPageBreak.PrintOneLineStringColumList
        Dim col分類 As New PrintPageBreak.PrintOneLineStringColumList
        Dim col内容 As New PrintPageBreak.PrintOneLineStringColumList
        Dim col報告者 As New PrintPageBreak.PrintOneLineStringColumList
        Dim col利用者ID As New PrintPageBreak.PrintOneLineStringColumList
        Dim col利用者氏名 As New PrintPageBreak.PrintOneLineStringColumList
        Dim col掲載期間 As New PrintPageBreak.PrintOneLineStringColumList

        Dim sent内容GroupList As New PrintPageBreak.PrintSentenceOneLineListGroup

        ' Captured once, so every row looks up user group information for the same moment.
        Dim defaultDate As Date = Now
        For 行 As Integer = 0 To argListIデータ_レポート.Count - 1
            If Is経過記録で印刷対象(argListIデータ_レポート(行)) Then
                Dim sent As New PrintPageBreak.PrintSentenceOneLineList
                Dim 強調印刷 As Boolean = Get強調印刷有りFromデータ経過記録(argListIデータ_レポート(行))
                Dim 写真Key As String = Get写真バイナリキーFromデータ経過記録(argListIデータ_レポート(行))
                ' A row with a photo key gets 16 leading blank lines in its content to reserve
                ' room for the photo.
                Dim strビジョン記録内容 As String = Get写真あり時の高さ補完改行付Text(argListIデータ_レポート(行).GetString内容, 写真Key)

                '記録日時
                sent.Add(New cレポート_印刷.PrintSentenceCellNormalText(強調印刷, Get記録日時Split年月日And時刻(argListIデータ_レポート(行).GetString記録日時.Replace(vbCrLf, "")), 16, col記録日時))

                '分類
                sent.Add(New cレポート_印刷.PrintSentenceCellNormalText(強調印刷, argListIデータ_レポート(行).GetString分類, 9, col分類))

                '内容
                sent.Add(New cレポート_印刷.PrintSentenceCell内容(強調印刷, strビジョン記録内容, 29, col内容, 写真Key))

                'サービス種類・報告者
                If argListIデータ_レポート(行).Getサービス種類 Is Nothing OrElse (argListIデータ_レポート(行).Getサービス種類.Length = 0) Then
                    sent.Add(New cレポート_印刷.PrintSentenceCellNormalText(強調印刷, argListIデータ_レポート(行).GetString記録者, 8, col報告者))
                Else
                    Dim anサービス As String = ""

                    For Each str As String In Split(argListIデータ_レポート(行).Getサービス種類, ",")
                        If anサービス <> "" Then
                            anサービス &= vbCrLf
                        End If

                        Dim strサービス種類 As String = str
                        ' Small-scale short-term schedule codes are shown as 短期利用介護 rather than
                        ' under their own code.
                        If c請求_基本.Is小規模系短期利用スケジュール(FCLib.fc.ToInt(strサービス種類, False)) Then
                            strサービス種類 = en.サービス種類.短期利用介護
                        End If

                        anサービス &= KaigoSeriveTypeInfos.getサービス種類情報(en.StringToenum(Of en.サービス種類)(strサービス種類, True)).短縮名称

                    Next
                    sent.Add(New cレポート_印刷.PrintSentenceCellNormalText(強調印刷, argListIデータ_レポート(行).GetString記録者 & vbCrLf & anサービス, 8, col報告者))
                End If

                '利用者ID
                sent.Add(New cレポート_印刷.PrintSentenceCellNormalText(強調印刷, argListIデータ_レポート(行).GetString利用者キー, 8, col利用者ID))

                '利用者氏名
                Dim str利用者情報_グループ As String = cレポート一覧.Get利用者情報_グループ(defaultDate, argListIデータ_レポート(行).GetString利用者キー)
                sent.Add(New cレポート_印刷.PrintSentenceCellNormalText(強調印刷, str利用者情報_グループ, 100, col利用者氏名))

                ' Integer.MinValue marks "no period". In that case the row adds no cell to
                ' col掲載期間.
                If argListIデータ_レポート(行).GetInteger掲載期間 <> Integer.MinValue Then
                    Dim str掲載期間 As String = argListIデータ_レポート(行).GetInteger掲載期間.ToString
                    sent.Add(New cレポート_印刷.PrintSentenceCellNormalText(強調印刷, str掲載期間, 1, col掲載期間))
                End If

                sent.CreatePrintCellList()
                sent内容GroupList.Add(sent)
            End If
        Next

        Dim colgroup As New PrintPageBreak.PrintOneLineStringColumListGroup
        colgroup.Add(col記録日時)
        colgroup.Add(col分類)
        colgroup.Add(col内容)
        colgroup.Add(col報告者)
        colgroup.Add(col利用者ID)
        colgroup.Add(col利用者氏名)
        colgroup.Add(col掲載期間)

        colgroup.SetLinesMaxSentenceLength()
        Return colgroup
    End Function

    ''' <summary>
    ''' Only cデータ_ケア記録用_経過記録 records can be excluded, and they print only when 印刷オプション is "1". Every
    ''' other record type always prints.
    ''' </summary>
    Private Shared Function Is経過記録で印刷対象(ByVal argIデータ_経過記録 As Iデータ_レポート) As Boolean
        If TypeOf argIデータ_経過記録 Is cデータ_ケア記録用_経過記録 Then
            Return CType(argIデータ_経過記録, cデータ_ケア記録用_経過記録).印刷オプション = "1"
        Else
            Return True
        End If

    End Function
    ''' <summary>
    ''' Emphasis applies only to cデータ_ケア記録用_経過記録 records whose 強調印字オプション is "1".
    ''' </summary>
    Private Shared Function Get強調印刷有りFromデータ経過記録(ByVal argIデータ_経過記録 As Iデータ_レポート) As Boolean
        If TypeOf argIデータ_経過記録 Is cデータ_ケア記録用_経過記録 Then
            Return CType(argIデータ_経過記録, cデータ_ケア記録用_経過記録).強調印字オプション = "1"
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Other record types never have a photo, so they return "".
    ''' </summary>
    Private Shared Function Get写真バイナリキーFromデータ経過記録(ByVal argIデータ_経過記録 As Iデータ_レポート) As String
        If TypeOf argIデータ_経過記録 Is cデータ_ケア記録用_経過記録 Then
            Return CType(argIデータ_経過記録, cデータ_ケア記録用_経過記録).写真バイナリキー
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' 写真ありの時には、描画範囲が16行空ける
    ''' </summary>
    ''' <param name="argText"></param>
    ''' <param name="argKey写真">""でないなら、写真ありの時として空行をいれる</param>
    Private Shared Function Get写真あり時の高さ補完改行付Text(ByVal argText As String, ByVal argKey写真 As String) As String
        ' A non-empty key produces 16 CRLFs in front of the text. An empty key returns the text
        ' unchanged.
        Dim ret As String = ""
        If argKey写真 <> "" Then
            For 行 As Integer = 1 To 16
                ret &= vbCrLf
            Next
        End If
        Return ret & argText
    End Function

    Private Shared Function Get記録日時Split年月日And時刻(ByVal arg記録日時 As String) As String
        ' The length is measured in Shift-JIS bytes. Over 25 bytes, the text is split after its
        ' 14th character; a 20-character, 26-byte value prints 14 characters, a newline, then 6.
        ' Otherwise a newline is appended, so the date cell always spans two lines.
        If System.Text.Encoding.GetEncoding("Shift-JIS").GetBytes(arg記録日時).Length > 25 Then
            Return arg記録日時.Substring(0, 14) & Environment.NewLine & arg記録日時.Substring(14, arg記録日時.Length - 14)
        Else
            Return arg記録日時 & Environment.NewLine
        End If
    End Function

    Public Sub rpt印刷(ByVal argタイトル As String, ByVal arg作成者 As String, ByVal arg印刷日 As Date, ByVal arg事業所名 As String, ByVal argFooterタイトル As String)
        ' Portrait preview, with print settings from fcReport印刷.Get印刷設定.
        Dim prv As New BelriTix.c印刷プレビューActiveReports(BelriTix.AR_en.印刷_方向.縦, argタイトル, fcReport印刷.Get印刷設定(True, True), False, False)

        Dim rpts As New List(Of GrapeCity.ActiveReports.SectionReport)

        Dim 帳票 As New rptレポート一覧(argタイトル, arg作成者, arg印刷日, arg事業所名, argFooterタイトル, mListIデータ_レポート, m検索条件, m帳票タイトル, m記録日時タイトル)
        rpts.Add(帳票)
        prv.Show(rpts)
    End Sub

#Region "NeedPrintParts"

    ''' <summary>
    ''' 改行されずに印刷される文
    ''' </summary>
    Public Class PrintSentenceCellNormalText
        Inherits PrintPageBreak.AbstracePrintSentenceCell

        ''' <summary>
        ''' Emphasis flag taken from the record's 強調印字オプション; the cell keeps it only for reading
        ''' through Is強調表示.
        ''' </summary>
        Private mIs強調表示 As Boolean
        Public ReadOnly Property Is強調表示() As Boolean
            Get
                Return mIs強調表示
            End Get
        End Property

        Public Sub New(ByVal argIs強調表示 As Boolean, ByVal argText As String, ByVal LineLength As Integer, ByVal argColumCollection As PrintPageBreak.PrintOneLineStringColumList)
            mIs強調表示 = argIs強調表示
            ' The text is cut into lines of LineLength by m印刷処理.MakeSentence, and existing CRLFs
            ' also break lines.
            Me.ArraySentence = m印刷処理.MakeSentence(argText, LineLength, vbCrLf, False)
            Me.mColumCollection = argColumCollection
        End Sub

        Public Overrides Function CreateNullCell(ByVal argColumCollection As PrintPageBreak.PrintOneLineStringColumList) As PrintPageBreak.AbstracePrintSentenceCell
            ' An empty, non-emphasised, width-1 cell bound to the given column.
            Return New cレポート_印刷.PrintSentenceCellNormalText(False, "", 1, argColumCollection)
        End Function

        ''' <summary>
        ''' Adds nothing to pdList, so this cell does no drawing of its own here.
        ''' </summary>
        Public Overrides Sub PrintParts(ByVal argCount As Integer, ByVal printWidth As Integer, ByRef PrintStartTop As Integer, ByVal pdList As System.Collections.Generic.List(Of c印刷_Cell), ByVal argOneLineString As PrintPageBreak.PrintOneLineString, ByRef argLeft As Integer, ByVal argWidth As Integer)
            '独自の印刷処理なし
        End Sub
    End Class

    ''' <summary>
    ''' The content cell adds a photo key, which Is当ページに経過記録の写真が描画できない reads through Is写真あり.
    ''' </summary>
    Public Class PrintSentenceCell内容
        Inherits cレポート_印刷.PrintSentenceCellNormalText

        Private mKey写真 As String
        Public ReadOnly Property Key写真() As String
            Get
                Return mKey写真
            End Get
        End Property

        Public ReadOnly Property Is写真あり() As Boolean
            Get
                ' An empty key means no photo, which matches the padding rule in
                ' Get写真あり時の高さ補完改行付Text.
                Return mKey写真 <> ""
            End Get
        End Property

        Public Sub New(ByVal argIs強調表示 As Boolean, ByVal argText As String, ByVal LineLength As Integer, ByVal argColumCollection As PrintPageBreak.PrintOneLineStringColumList, ByVal argKey写真 As String)
            MyBase.New(argIs強調表示, argText, LineLength, argColumCollection)
            mKey写真 = argKey写真
        End Sub

    End Class
#End Region

End Class
