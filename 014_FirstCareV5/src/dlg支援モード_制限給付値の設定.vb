''' <summary>
''' Dialog where the user decides, for one user's plan or actual month, how the units above the
''' monthly limit are split across service rows: rows are ordered by priority, and the excess is
''' charged from the top row downward as self-paid units. On load it builds a c優先順位 row for each
''' unit-management record with non-zero units, merges in the priorities and limits saved in the
''' month info's encoded strings, sorts, and derives each row's limit as its managed units minus its
''' excess. Clicking a row, Set, moving a row up or down and Clear all edit the same m優先順位_リスト, then
''' call calc単位数計算 and refresh一覧リスト. OK writes back only when isUpdate is set: it first resets every
''' record's limit and the month's string, then stores one encoded string per row and each
''' restricted row's limit.
''' </summary>
Public Class dlg支援モード_制限給付値の設定

#Region "クラス、変数の宣言"
    ''' <summary>
    ''' One row of the dialog: a service type and office, its priority, and its managed units split
    ''' into a paid limit (制限単位数) and an excess (単位数管理DB_超過単位数). Rows are matched through
    ''' isEqual単位数管理 on office, type, service code, start month and insurer number.
    ''' </summary>
    Private Class c優先順位
        Public 優先順位 As Integer
        Public サービス種類 As String
        Public FK_事業所 As String
        ''' <summary>
        ''' Int32.MinValue marks "no limit set"; every reset in this file writes this value, and
        ''' isNullInt is used to test for it before the limit is read.
        ''' </summary>
        Public 制限単位数 As Integer = System.Int32.MinValue

        '以下、項目をキー
        Public 単位数管理DB_更新キー As String
        ''' <summary>
        ''' Units counted for this row after the amounts outside the limit are removed; their sum is
        ''' compared with the monthly limit to get the excess pool.
        ''' </summary>
        Public 単位数管理DB_給付管理単位数 As Integer
        Public 単位数管理DB_超過単位数 As Integer
        ''' <summary>
        ''' Service code, start month and insurer number keep these defaults except for 総合事業 独自
        ''' types, where Add fills them.
        ''' </summary>
        Public サービスコード As String = ""
        Public 適用開始年月 As Date = New Date()
        Public 証記載保険者番号 As String = ""

#Region "List操作 一覧操作"

        ''' <summary>
        ''' 優先順位リストの初期化時に使用
        '''   月単位情報.自費_優先_指定事業所番号より追加
        ''' </summary>
        ''' <param name="iリスト"></param>
        ''' <param name="i月単位情報_自費優先"></param>
        ''' <param name="i優先順位"></param>
        ''' <remarks></remarks>
        Public Shared Sub Add(ByRef iリスト As List(Of c優先順位), ByVal i月単位情報_自費優先 As String, ByVal i優先順位 As Integer)
            ' The stored text is decoded and split on commas in the order edit優先事業所情報 writes it:
            ' office, service type, limit, service code, start month, insurer number.
            Dim aArray() As String = Split(FCLib.fc.s文字関係.DecodeChar(i月単位情報_自費優先, True), ",")
            ' Padding to seven slots lets the indexes below be read even when the text has fewer
            ' fields; added slots hold Nothing, which VB's string = and <> treat like "".
            ReDim Preserve aArray(6)

            If "" = i月単位情報_自費優先 Then Exit Sub
            If "" <> aArray(0) AndAlso "" <> aArray(1) Then
                'OK
            Else
                FCLib.fc._Assert(False, "自費優先順位情報が不正!")
            End If


            Dim str適用開始年月 As String = aArray(4)
            Dim d適用開始年月 As Date = New Date()
            FCLib.DateJp.TryParse(str適用開始年月, d適用開始年月)

            ' Only a row already built from the unit records is updated; a saved entry with no
            ' matching row is dropped. The service type is cut to its first two characters, like
            ' every other key.
            Dim aDB単位数管理DB単位数管理 As c優先順位 = c優先順位.Find(iリスト, Mid(aArray(1), 1, 2), _
                                                            aArray(0), _
                                                            aArray(3), d適用開始年月, aArray(5))
            If aDB単位数管理DB単位数管理 IsNot Nothing Then
                aDB単位数管理DB単位数管理.優先順位 = i優先順位
                ' An empty third field means no limit was saved. Otherwise the saved limit is
                ' taken when the row has none, or replaces the current one only when larger, e.g.
                ' current 300 and saved 500 gives 500.
                If "" <> aArray(2) Then
                    If FCLib.mAdo.isNullInt(aDB単位数管理DB単位数管理.制限単位数) Then
                        aDB単位数管理DB単位数管理.制限単位数 = FCLib.fc.ToInt(aArray(2), False)
                    Else
                        If aDB単位数管理DB単位数管理.制限単位数 < FCLib.fc.ToInt(aArray(2), False) Then _
                                aDB単位数管理DB単位数管理.制限単位数 = FCLib.fc.ToInt(aArray(2), False)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' INSERT.単位数管理抜粋リストを追加
        ''' </summary>
        ''' <param name="iリスト"></param>
        ''' <param name="i単位数管理DB_データ"></param>
        ''' <remarks></remarks>
        Public Shared Sub Add(ByRef iリスト As List(Of c優先順位), ByVal i単位数管理DB_データ As c単位数管理DB_データ)
            ' Managed units = this month's units minus special additions minus the part outside
            ' the limit, e.g. 1000 - 100 - 0 = 900.
            Dim i超過単位数 As Integer = i単位数管理DB_データ.訪通_当月単位数 - i単位数管理DB_データ.単位数_特地加算や療養指導など
            i超過単位数 -= i単位数管理DB_データ.単位数_限度対象外_超過分
            Dim i制限後_超過単位数 As Integer = 0
            ' With no saved restriction the excess stays 0; otherwise excess = managed units -
            ' restriction, e.g. 900 - 600 = 300.
            If FCLib.mAdo.isNullInt(i単位数管理DB_データ.制限給付値) Then
                'OK
            Else
                i制限後_超過単位数 = i超過単位数 - i単位数管理DB_データ.制限給付値
            End If

            ' Note the argument mapping: managed units go in as 給付管理単位数, the post-restriction
            ' excess as 超過単位数, and the record's self-pay priority and restriction as priority and
            ' limit.
            Add(iリスト, Mid(i単位数管理DB_データ.サービス種類コード, 1, 2), _
                    i単位数管理DB_データ.FK_サービス提供事業所番号, i単位数管理DB_データ.自費_優先順位, _
                    i単位数管理DB_データ.制限給付値, _
                    i単位数管理DB_データ.サービスコード, i単位数管理DB_データ.適用開始年月, i単位数管理DB_データ.証記載保険者番号, _
                    i単位数管理DB_データ.更新キー, i超過単位数, i制限後_超過単位数)
        End Sub

        Public Shared Sub Add(ByRef iリスト As List(Of c優先順位), ByVal iサービス種類 As Integer, ByVal iFK_事業所 As String, ByVal i優先順位 As Integer, ByVal i制限単位数 As Integer, _
                              ByVal iサービスコード As String, ByVal i適用開始年月 As Date, ByVal i証記載保険者番号 As String, _
                              Optional ByVal i更新キー As String = "", Optional ByVal i給付管理単位数 As Integer = 0, Optional ByVal i超過単位数 As Integer = 0)
            ' Formats a numeric type as two digits, e.g. 5 becomes "05", so it compares like the
            ' string keys.
            Add(iリスト, Format(iサービス種類, "00"), iFK_事業所, i優先順位, i制限単位数, iサービスコード, i適用開始年月, i証記載保険者番号, i更新キー, i給付管理単位数, i超過単位数)
        End Sub

        Public Shared Sub Add(ByRef iリスト As List(Of c優先順位), ByVal iサービス種類 As String, ByVal iFK_事業所 As String, ByVal i優先順位 As Integer, ByVal i制限単位数 As Integer, _
                              ByVal iサービスコード As String, ByVal i適用開始年月 As Date, ByVal i証記載保険者番号 As String, _
                              Optional ByVal i更新キー As String = "", Optional ByVal i給付管理単位数 As Integer = 0, Optional ByVal i超過単位数 As Integer = 0)

            ' The list is ByRef, so a Nothing list is replaced by a new one that the caller also
            ' sees.
            If iリスト Is Nothing Then iリスト = New List(Of c優先順位)

            iサービス種類 = Mid(iサービス種類, 1, 2)
            Dim aDB単位数管理DB単位数管理 As c優先順位
            ' Linear scan: a row matching on office, type, code, start month and insurer is
            ' updated in place instead of being added twice.
            For Each a As c優先順位 In iリスト
                If c単位数管理DB_データ.isEqual単位数管理(iFK_事業所, _
                                                         iサービス種類, iサービスコード, i適用開始年月, i証記載保険者番号, _
                                                         a.FK_事業所, _
                                                         a.サービス種類, a.サービスコード, a.適用開始年月, a.証記載保険者番号) = True Then

                    '更新
                    a.優先順位 = i優先順位
                    ' An unset limit never overwrites an existing one, and the unit figures are
                    ' replaced only when an update key is supplied.
                    If Not FCLib.mAdo.isNullInt(i制限単位数) Then
                        a.制限単位数 = i制限単位数
                    End If
                    If "" <> i更新キー Then
                        a.単位数管理DB_更新キー = i更新キー
                        a.単位数管理DB_給付管理単位数 = i給付管理単位数
                        a.単位数管理DB_超過単位数 = i超過単位数
                    End If
                    Exit Sub
                Else
                    'False
                End If
            Next

            '新規
            aDB単位数管理DB単位数管理 = New c優先順位
            ' The row is appended before its fields are filled; the list holds the same object, so
            ' it sees the values set below.
            iリスト.Add(aDB単位数管理DB単位数管理)
            With aDB単位数管理DB単位数管理
                .サービス種類 = iサービス種類
                .FK_事業所 = iFK_事業所
                .優先順位 = i優先順位
                .制限単位数 = i制限単位数
                .単位数管理DB_更新キー = i更新キー
                .単位数管理DB_給付管理単位数 = i給付管理単位数
                .単位数管理DB_超過単位数 = i超過単位数

                ' Only 総合事業 独自 fixed-amount and fixed-rate types store service code, start month
                ' and insurer number; other types keep the field defaults.
                If c請求_基本.is総合事業_独自定額サービス(iサービス種類) OrElse c請求_基本.is総合事業_独自定率サービス(iサービス種類) Then
                    .サービスコード = iサービスコード
                    .適用開始年月 = i適用開始年月
                    .証記載保険者番号 = i証記載保険者番号
                End If
            End With
        End Sub

        Public Shared Function Find(ByVal iリスト As List(Of c優先順位), ByVal iサービス種類 As Integer, ByVal iFK_事業所 As String _
                                    , ByVal iサービスコード As String, ByVal i適用開始年月 As Date, ByVal i証記載保険者番号 As String) As c優先順位
            Return Find(iリスト, Format(iサービス種類, "00"), iFK_事業所, iサービスコード, i適用開始年月, i証記載保険者番号)
        End Function

        Public Shared Function Find(ByVal iリスト As List(Of c優先順位), ByVal iサービス種類 As String, ByVal iFK_事業所 As String _
                                    , ByVal iサービスコード As String, ByVal i適用開始年月 As Date, ByVal i証記載保険者番号 As String) As c優先順位
            ' First match wins; Nothing when no row matches.
            iサービス種類 = Mid(iサービス種類, 1, 2)
            For Each a As c優先順位 In iリスト
                If c単位数管理DB_データ.isEqual単位数管理(iFK_事業所, _
                                                         iサービス種類, iサービスコード, i適用開始年月, i証記載保険者番号, _
                                                         a.FK_事業所, _
                                                         a.サービス種類, a.サービスコード, a.適用開始年月, a.証記載保険者番号) = True Then
                    Return a
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' Looks up by update key, which the list control keeps as each line's internal key;
        ''' returns the first match or Nothing.
        ''' </summary>
        Public Shared Function Find(ByVal iリスト As List(Of c優先順位), ByVal i更新キー As String) As c優先順位
            For Each a As c優先順位 In iリスト
                If a.単位数管理DB_更新キー = i更新キー Then Return a
            Next
            Return Nothing
        End Function

        Public Shared Function Sum給付管理単位数(ByVal iリスト As List(Of c優先順位)) As Integer
            Dim lSum As Integer = 0
            For Each a As c優先順位 In iリスト
                lSum += a.単位数管理DB_給付管理単位数
            Next
            Return lSum
        End Function
        Public Shared Function Sum制限分単位数(ByVal iリスト As List(Of c優先順位)) As Integer
            Dim lSum As Integer = 0
            For Each a As c優先順位 In iリスト
                lSum += a.制限単位数
            Next
            Return lSum
        End Function

        ''' <summary>
        ''' Total excess, shown as the self-paid total.
        ''' </summary>
        Public Shared Function Sum超過分単位数(ByVal iリスト As List(Of c優先順位)) As Integer
            Dim lSum As Integer = 0
            For Each a As c優先順位 In iリスト
                lSum += a.単位数管理DB_超過単位数
            Next
            Return lSum
        End Function

        ''' <summary>
        ''' 再計算も含めて各フィールドの値にセット
        '''   単位数管理DB_超過単位数：給付管理単位数より分割された超過分単位数相当分となる
        '''   制限単位数        ：給付管理単位数 - 単位数管理DB_超過単位数となる
        ''' </summary>
        ''' <param name="iリスト"></param>
        ''' <param name="i割当て_超過分単位数">算定していることが前提</param>
        ''' <param name="i算定実施開始Index">0の場合、初期計算</param>
        ''' <remarks></remarks>
        Public Shared Sub Calc再計算_制限給付単位数(ByVal iリスト As List(Of c優先順位), ByVal i割当て_超過分単位数 As Integer, ByVal i算定実施開始Index As Integer)
            '****優先度クリア時
            For i As Integer = i算定実施開始Index To iリスト.Count - 1
                ' Rows from the start index on are cleared to an unset limit and zero excess; rows
                ' above keep the values already set.
                With iリスト(i)
                    .制限単位数 = System.Int32.MinValue
                    .単位数管理DB_超過単位数 = 0
                End With
            Next

            '****算出
            Dim cf As New cFor(Of c優先順位)(iリスト, cFor(Of c優先順位).en処理順.先頭から)
            For Each a As c優先順位 In cf
                If cf._pInt処理中Index < i算定実施開始Index Then
                    i割当て_超過分単位数 -= a.単位数管理DB_超過単位数
                Else
                    ' When the remaining pool fits in the row, the row takes all of it and the
                    ' walk stops, leaving the rows below unset with zero excess; otherwise the row
                    ' becomes fully excess with limit 0. E.g. pool 500 over rows of 300 and 400:
                    ' first row excess 300 limit 0, second row excess 200 limit 200.
                    If i割当て_超過分単位数 <= a.単位数管理DB_給付管理単位数 Then
                        a.制限単位数 = a.単位数管理DB_給付管理単位数 - i割当て_超過分単位数
                        a.単位数管理DB_超過単位数 = i割当て_超過分単位数
                        Exit For
                    Else
                        a.単位数管理DB_超過単位数 = a.単位数管理DB_給付管理単位数
                        a.制限単位数 = 0
                        i割当て_超過分単位数 -= a.単位数管理DB_超過単位数
                    End If
                End If
            Next
        End Sub
#End Region

        ''' <summary>
        ''' Shallow copy; every field is a value type or a string, so editing the copy does not
        ''' change the original.
        ''' </summary>
        Public Function Clone() As c優先順位
            Return MemberwiseClone()
        End Function

        Public Class cソート_優先順位
            Implements System.Collections.Generic.IComparer(Of c優先順位)
            ''' <summary>
            ''' Orders rows for display and allocation: Nothing first, then by a string key in
            ''' descending order.
            ''' </summary>
            Public Function Compare(ByVal x As c優先順位, ByVal y As c優先順位) As Integer Implements System.Collections.Generic.IComparer(Of c優先順位).Compare
                If x Is Nothing AndAlso y Is Nothing Then Return 0
                If x Is Nothing AndAlso y IsNot Nothing Then Return -1
                If x IsNot Nothing AndAlso y Is Nothing Then Return 1

                ' Key = one digit (0 for priority 0, otherwise 9 - priority) & "_" & managed units
                ' in five digits, e.g. priority 1 with 1200 units gives "8_01200" and priority 0
                ' with 3000 gives "0_03000". Higher keys sort first, so priority 1 precedes 2,
                ' unset priority goes last, and equal priorities put larger unit counts first.
                Dim iキーX As String = Format(CInt(IIf(0 = x.優先順位, 0, 9 - x.優先順位)), "0") & "_" & Format(x.単位数管理DB_給付管理単位数, "00000")
                Dim iキーY As String = Format(CInt(IIf(0 = y.優先順位, 0, 9 - y.優先順位)), "0") & "_" & Format(y.単位数管理DB_給付管理単位数, "00000")
                'x < y ならマイナス、そうでないならプラス
                If iキーX > iキーY Then Return -1
                If iキーX < iキーY Then Return 1

                Return 0
            End Function
        End Class
    End Class

    ''' <summary>
    ''' Read in Load to choose between plan and actual data.
    ''' </summary>
    Public _予定または実績 As FCLib.en.プランまたは実績
    ''' <summary>
    ''' Source of the unit records, the month info and the monthly limit.
    ''' </summary>
    Public _請求計算_利用者情報 As c請求_利用者情報

    ''' <summary>
    ''' Unit-management records of the chosen side; OK writes the limits back into these objects.
    ''' </summary>
    Private m単位数管理DB_リスト As List(Of c単位数管理DB_データ)
    ''' <summary>
    ''' Month info whose encoded priority strings are read on load and rewritten on OK.
    ''' </summary>
    Private m月単位情報 As c請求_月単位情報

    ''' <summary>
    ''' Rows shown in the list, kept sorted by cソート_優先順位 and renumbered 1..n by calc単位数計算.
    ''' </summary>
    Private m優先順位_リスト As List(Of c優先順位)
    ''' <summary>
    ''' Clone snapshot of the rows as they were after load.
    ''' </summary>
    Private m元に戻すための保存優先順位_リスト As List(Of c優先順位)
    ''' <summary>
    ''' Pool of units above the monthly limit, max(0, total managed units - limit), e.g. 5000 - 4500
    ''' = 500; this pool is split over the rows from the top.
    ''' </summary>
    Private m初期値_超過分単位数 As Integer  '利用者の月間区分限度額によります
    ''' <summary>
    ''' True right after Clear: hides the priority column and makes OK skip writing priorities and
    ''' limits; refresh一覧リスト sets it back to False.
    ''' </summary>
    Private mIs優先度クリア直後 As Boolean

    ''' <summary>
    ''' 更新されたかの値 
    ''' </summary>
    ''' <remarks></remarks>
    Private isUpdate As Boolean
#End Region


    ''' <summary>
    ''' 制限単位数の更新イベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        '最終確定
        If isUpdate Then
            ' Changes are written only after confirmation; with nothing changed, OK behaves as
            ' Cancel.
            If MsgBox("設定した内容を反映しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        Else
            Cancel_Button_Click(sender, e)
            Exit Sub
        End If

        'c単位数管理DB_データ.自費_優先_指定事業所番号の更新
        'm月単位情報.自費_優先_指定事業所番号の更新
        For Each a As c単位数管理DB_データ In m単位数管理DB_リスト
            ' Every record's limit is reset, 自費_優先順位_リセット runs on the records and the month's
            ' string is emptied before anything is written, so only the rows handled below receive
            ' values.
            a.制限給付値 = System.Int32.MinValue
        Next
        c単位数管理DB_データ.自費_優先順位_リセット(m単位数管理DB_リスト)
        m月単位情報.自費_優先_指定事業所番号 = ""

        Dim i As Integer
        ' After Clear nothing more is written, so everything stays reset.
        If mIs優先度クリア直後 Then
            'リセットした。値更新せず
        Else
            For i = 0 To m優先順位_リスト.Count - 1
                With m優先順位_リスト(i)
                    ' Slot numbers are 1-based and follow the sorted list order, so the next load
                    ' reads the same priorities back.
                    m月単位情報.Set自費_優先_指定事業所番号(i + 1, edit優先事業所情報(m優先順位_リスト(i)))
                    set単位数管理DB_制限給付値(m優先順位_リスト(i))
                End With
            Next
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

#Region "制限単位数の値更新"
    ''' <summary>
    ''' c優先順位の設定情報をテキスト化 (m月単位情報.自費_優先_指定事業所番号に設定する)
    ''' </summary>
    ''' <param name="i優先順位"></param>
    ''' <remarks></remarks>
    Private Function edit優先事業所情報(ByVal i優先順位 As c優先順位) As String
        ' Returns the encoded empty string when the type or office is missing.
        Dim str優先事業所情報 As String = ""

        With i優先順位
            If "" <> .サービス種類 AndAlso "" <> .FK_事業所 Then
                str優先事業所情報 = .FK_事業所 & "," & .サービス種類
                ' The limit field is left empty when unset or when it equals the managed units,
                ' i.e. when the row is not restricted; the field order matches what the string Add
                ' reads back.
                If Not FCLib.mAdo.isNullInt(.制限単位数) AndAlso _
                        .単位数管理DB_給付管理単位数 <> .制限単位数 Then
                    str優先事業所情報 &= "," & .制限単位数
                Else
                    str優先事業所情報 &= ","
                End If
                str優先事業所情報 &= "," & .サービスコード
                str優先事業所情報 &= "," & .適用開始年月.ToString()
                str優先事業所情報 &= "," & .証記載保険者番号
            End If
        End With

        Return FCLib.fc.s文字関係.EncodeChar(str優先事業所情報, True)
    End Function

    Private Sub set単位数管理DB_制限給付値(ByVal i優先順位 As c優先順位)
        For Each a As c単位数管理DB_データ In m単位数管理DB_リスト
            With i優先順位
                If c単位数管理DB_データ.isEqual単位数管理(.FK_事業所, _
                                                 .サービス種類, .サービスコード, .適用開始年月, .証記載保険者番号, _
                                                 a.FK_サービス提供事業所番号, _
                                                 a.サービス種類コード, a.サービスコード, a.適用開始年月, a.証記載保険者番号) = True Then
                    '更新
                    If .単位数管理DB_給付管理単位数 = .制限単位数 Then
                        'OK.優先リセット
                    Else
                        ' Only a restricted row (limit differs from managed units) gets a priority
                        ' and a limit on its matching record; an unrestricted match keeps the
                        ' reset values and the scan goes on.
                        c単位数管理DB_データ.Set最大の自費_優先順位(m単位数管理DB_リスト, _
                                .サービス種類, .FK_事業所, .サービスコード, .適用開始年月, .証記載保険者番号)
                        a.制限給付値 = .制限単位数
                        Exit For
                    End If
                Else
                    'False
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' 制限単位数の設定
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dlg支援モード_制限給付値の設定_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.lblメッセージ.Text = ""
        Me.m単位数管理DB_リスト = _請求計算_利用者情報.DB単位数管理プラン_リスト
        Me.m月単位情報 = _請求計算_利用者情報.DB月単位情報_プラン
        Me.zBase見出し.BackColor = Run.Get背景色と枠色(en.タブボタン_番号.予定管理)
        ' Plan data is the default. 実績 switches the unit rows, the month info and the
        ' header colour to actual data.
        If Me._予定または実績 = FCLib.en.プランまたは実績.実績 Then
            Me.m単位数管理DB_リスト = _請求計算_利用者情報.DB単位数管理実績_リスト
            Me.m月単位情報 = _請求計算_利用者情報.DB月単位情報_実績
            Me.zBase見出し.BackColor = Run.Get背景色と枠色(en.タブボタン_番号.実績管理)
        End If

        ' One row per record with non-zero units; 総合事業 独自 types also subtract the part outside the
        ' limit before the zero check, other types do not.
        Me.m優先順位_リスト = New List(Of c優先順位)
        For Each a As c単位数管理DB_データ In m単位数管理DB_リスト
            If c請求_基本.is総合事業_独自定率サービス(a.サービス種類コード) OrElse c請求_基本.is総合事業_独自定額サービス(a.サービス種類コード) Then
                If 0 = (a.訪通_当月単位数 - a.単位数_特地加算や療養指導など - a.単位数_限度対象外_超過分) Then Continue For
            Else
                If 0 = (a.訪通_当月単位数 - a.単位数_特地加算や療養指導など) Then Continue For
            End If
            c優先順位.Add(Me.m優先順位_リスト, a)
        Next
        '月単位情報.自費_優先_指定事業所番号より取り込み
        Dim ar As String() = m月単位情報.Get自費_優先_指定事業所番号Array()
        For i As Integer = 0 To ar.Length - 1
            c優先順位.Add(Me.m優先順位_リスト, ar(i), i + 1)
        Next

        ' Sorting and then renumbering closes gaps, e.g. rows with priorities 2 and 0 become 1 and
        ' 2.
        Me.m優先順位_リスト.Sort(New c優先順位.cソート_優先順位)
        For i As Integer = 0 To m優先順位_リスト.Count - 1
            m優先順位_リスト(i).優先順位 = i + 1
            '元々の制限単位数はよろしくない
            '  初期値△0(←12単位制限　超過分なし)の時 …(1)制限単位数を使用しない
            '  制限単位数▲12の時　…(2)給付管理単位数 - 単位数管理DB_超過単位数 で制限単位数を求める
            m優先順位_リスト(i).制限単位数 = m優先順位_リスト(i).単位数管理DB_給付管理単位数 - m優先順位_リスト(i).単位数管理DB_超過単位数
        Next

        '優先度クリアー時に使用.単純に元に戻す
        Me.m元に戻すための保存優先順位_リスト = New List(Of c優先順位)
        For Each a As c優先順位 In m優先順位_リスト
            m元に戻すための保存優先順位_リスト.Add(a.Clone)
        Next

        '一覧の初期化
        Dim aExtra定義 As New My一覧SelectListコントロール付き.cExtraコントロール_定義
        ' A numeric input control is attached to the list at offset 100.
        aExtra定義.ctl = New MyNumeric
        aExtra定義.left = 100
        With Me.My一覧SelectListコントロール付き1
            ._CreateControl(New My一覧SelectListコントロール付き.cExtraコントロール_定義() {aExtra定義}, 0)
            ' A negative start skips the allocation, so this call only sorts and renumbers and
            ' keeps the loaded excess and limits.
            calc単位数計算(System.Int32.MinValue)
            refresh一覧リスト()
        End With
        show単位数情報()
        ' Computed after the first display; the allocation only reads it on later recalculations.
        m初期値_超過分単位数 = Math.Max(0, c優先順位.Sum給付管理単位数(m優先順位_リスト) - _請求計算_利用者情報.get請求計算用_区分支給限度額(_予定または実績))

        AddHandler Me.My一覧SelectListコントロール付き1.My一覧SelectList1.MyGradSelectList1._MyListClicking_クリック行Obj, AddressOf ev一覧リストClicking
        AddHandler Me.My一覧SelectListコントロール付き1.My一覧SelectList1._MyListClick, AddressOf ev一覧リストClick
        AddHandler Me.Button1.Click, AddressOf ev優先順位_高Click
        AddHandler Me.Button2.Click, AddressOf ev優先順位_低Click
        AddHandler Me.Button3.Click, AddressOf ev設定ボタンClick
        AddHandler Me.Button4.Click, AddressOf ev優先度クリアボタンClick
        AddHandler Me.My一覧SelectListコントロール付き1.My一覧SelectList1._MyPainting, AddressOf クライアントForm_リストPainting
        ' Input stays disabled until a row is clicked.
        showPanel(False)
    End Sub

    Private Sub ev一覧リストClicking(ByVal sender As MyButton, ByRef isCancel As Boolean, ByRef obj As FCLib.cComboData)
        If obj Is Nothing Then Exit Sub
    End Sub

    Private Sub ev一覧リストClick(ByVal Index As Integer, ByRef obj As c一覧ComboData)
        ' Each line carries its row's update key as internal key, so the row is found by it.
        Dim a As c優先順位 = c優先順位.Find(Me.m優先順位_リスト, obj.内部キー)
        If a IsNot Nothing Then
            Me.MyNumeric1.Text = ""
            If Not FCLib.mAdo.isNullInt(a.制限単位数) Then
                Me.MyNumeric1.TextBox1.Text = a.制限単位数
                Me.MyNumeric1.TextBox1.SelectAll()
            End If
            ' showPanel clears the message, so the range text is set after it.
            Me.showPanel(True)

            '算定実施済_超過分単位数（制限単位数値が変わり、超過分単位数も変化する）
            '超過分単位数のMax単位数

            Dim i算定済_超過分単位数 As Integer = Math.Max(0, a.単位数管理DB_給付管理単位数 - calc累積超過分_単位数(obj.内部キー))
            ' Lower bound: the limit if this row took all the pool left at it; upper bound: the
            ' limit if the rows below absorbed as much as their managed units allow. E.g. 500
            ' left, row 400, rows below total 300: lower max(0, 400 - 500) = 0, upper 400 - max(0,
            ' 500 - 300) = 200.
            Dim i制限が１単位分最大の場合の単位数 As Integer = Math.Max(0, a.単位数管理DB_給付管理単位数 - calc超過分_最大単位数(obj.内部キー))
            ' Equal bounds mean only one value fits.
            If i算定済_超過分単位数 = i制限が１単位分最大の場合の単位数 Then
                lblメッセージ.Text = "「" & Format(i制限が１単位分最大の場合の単位数, "#,##0") & "」のみ入力できます。"
            Else
                lblメッセージ.Text = "「" & Format(i算定済_超過分単位数, "#,##0") & _
                                     "」から「" & Format(i制限が１単位分最大の場合の単位数, "#,##0") & "」まで入力できます。"
            End If
        Else
            '未設定
            Me.MyNumeric1.Text = ""
            Me.showPanel(True)
        End If
    End Sub

    ''' <summary>
    ''' 区分支給限度単位数、給付管理単位数の合計（制限前）などを表示
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub show単位数情報()
        With Me
            ' Shows care level, monthly limit, total managed units and total excess.
            Me.lbl要介護度.Text = "(" & Me._請求計算_利用者情報.保険証情報.月内_最高要介護度 & ")"

            .lbl区分支給限度単位数.Text = Format(Me._請求計算_利用者情報.get請求計算用_区分支給限度額(Me._予定または実績), "#,##0") & " 単位"
            .lbl合計_給付管理単位数.Text = Format(c優先順位.Sum給付管理単位数(Me.m優先順位_リスト), "#,##0") & " 単位"
            .Label1.Text = Format(c優先順位.Sum超過分単位数(Me.m優先順位_リスト), "#,##0") & " 単位"
        End With
    End Sub

    ''' <summary>
    ''' Always clears the message, so callers set it afterwards.
    ''' </summary>
    Private Sub showPanel(ByVal is有効 As Boolean)
        Me.GroupBox1.Enabled = is有効
        Me.MyNumeric1.Enabled = is有効
        Me.Button3.Enabled = is有効
        If is有効 Then Me.MyNumeric1.Focus()
        Me.lblメッセージ.Text = ""
    End Sub

    ''' <summary>
    ''' 単位数の再設定＆売上情報の再計算
    ''' </summary>
    ''' <param name="i計算開始位置">0.クリア状態から再度計算／0以外.指定位置から再計算</param>
    ''' <remarks></remarks>
    Private Sub calc単位数計算(ByVal i計算開始位置 As Integer)
        ' Sort first, then renumber from 1 so that priorities match list positions, which the
        ' allocation and the saved slots rely on.
        Me.m優先順位_リスト.Sort(New c優先順位.cソート_優先順位)

        '****優先順位の再設定
        Dim cf As New cFor(Of c優先順位)(Me.m優先順位_リスト, cFor(Of c優先順位).en処理順.先頭から)
        For Each a As c優先順位 In cf
            a.優先順位 = cf._pInt処理中Index + 1
        Next

        ' 0 recalculates all rows, a positive index keeps the rows above it as set, and a negative
        ' value skips the allocation.
        If 0 <= i計算開始位置 Then
            '****制限単位数の設定と超過単位数の設定
            c優先順位.Calc再計算_制限給付単位数(Me.m優先順位_リスト, Me.m初期値_超過分単位数, i計算開始位置)
        End If
    End Sub

    ''' <summary>
    ''' 一覧の再表示
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub refresh一覧リスト()
        With Me.My一覧SelectListコントロール付き1.My一覧SelectList1
            .ListClear()
            .ListIndex = -1
            .BeginUpdate()

            Dim a As c一覧ComboData
            Dim c As cCashJigyosyo

            For Each a優先 As c優先順位 In Me.m優先順位_リスト
                ' Each line's internal key is the row's update key, used by Find on clicks and
                ' moves; lines are added in list order, which the painting handler uses to map
                ' lines back to rows.
                a = New c一覧ComboData(False, "", "", a優先.単位数管理DB_更新キー)
                .ListAdd(a)

                Dim str優先表示 As String = ""
                ' The priority column is blank right after Clear.
                str優先表示 = IIf(mIs優先度クリア直後, "", a優先.優先順位)
                a._MyAddItem(str優先表示, True, Color.Black, 10)

                Dim ise As String = Mid(a優先.サービス種類, 1, 2)
                c = mCashManager.Get_サービス事業所情報_PK_Key(a優先.FK_事業所)
                Dim color技解色 As Color = PropIni_.SS_FaceColor(ise, 255, False)
                a._MyAddItem("■", True, color技解色, 33)

                Dim strサービス種類名称 As String = c請求_基本.Getサービス種類名称(ise, en.Getサービス種類名称_オプション.短縮名, False)
                a._MyAddItem(strサービス種類名称, True, Color.Black, 46)

                a._MyAddItem(c.事業所番号, True, Color.Black, 136)
                a._MyAddItem(FCLib.fc.s文字関係.Mid_半角文字数指定(c.GetKobetuMeisyo(ise), 36, False), True, Color.Black, 210)
                a._MyAddItem(a優先.サービスコード, True, Color.Black, 455)

                Dim str給付管理単位数 As String = ""
                str給付管理単位数 = FCLib.fc.s文字関係.To文字列_半角文字数桁固定(Format(a優先.単位数管理DB_給付管理単位数, "#,##0"), 10, False)
                a._MyAddItem(str給付管理単位数, True, Color.Black, 555)

                ' The limit column shows the managed units when no limit is set.
                str給付管理単位数 = FCLib.fc.s文字関係.To文字列_半角文字数桁固定(Format(CInt(IIf(FCLib.mAdo.isNullInt(a優先.制限単位数), a優先.単位数管理DB_給付管理単位数, a優先.制限単位数)), "#,##0"), 10, False)
                a._MyAddItem(str給付管理単位数, True, Color.Black, 621)
                '---
                '自費単位数
                str給付管理単位数 = FCLib.fc.s文字関係.To文字列_半角文字数桁固定(Format(a優先.単位数管理DB_超過単位数, "#,##0"), 10, False)
                a._MyAddItem(str給付管理単位数, True, Color.Black, 700)
            Next
            .EndUpdate()
        End With
        ' Reset here, so the Clear handler sets the flag again after refreshing.
        mIs優先度クリア直後 = False
        show単位数情報()
    End Sub

    Private Sub ev優先度クリアボタンClick(ByVal sender As Object, ByVal e As System.EventArgs)
        For Each a優先 As c優先順位 In Me.m優先順位_リスト
            ' All priorities go to 0, then a full recalculation from index 0; calc単位数計算 renumbers
            ' them 1..n before allocating.
            a優先.優先順位 = 0
        Next

        calc単位数計算(0)
        ' Set before refresh to blank the priority column, and again after it because refresh
        ' clears the flag; the second setting is the one OK sees.
        mIs優先度クリア直後 = True
        refresh一覧リスト()
        Me.isUpdate = True
        mIs優先度クリア直後 = True
    End Sub

    Private Sub ev設定ボタンClick(ByVal sender As Object, ByVal e As System.EventArgs)
        '設定された制限単位数を採用。超過分単位数以降再計算

        Dim index As Integer = Me.My一覧SelectListコントロール付き1.My一覧SelectList1.ListIndex
        ' Does nothing when no line is selected.
        If 0 <= index Then
            Dim obj As c一覧ComboData = Me.My一覧SelectListコントロール付き1.My一覧SelectList1.List(index)

            ' Pool still left when the walk reaches this row.
            Dim i設定済_超過分単位数 As Integer = calc累積超過分_単位数(obj.内部キー)
            Dim a你がさっき選んだか As c優先順位

            a你がさっき選んだか = c優先順位.Find(Me.m優先順位_リスト, obj.内部キー)
            Dim isCase0 As Boolean = False
            If a你がさっき選んだか IsNot Nothing Then
                Dim i入力Number制限給付単位数 As Integer = FCLib.fc.ToInt(Me.MyNumeric1.Text, False)
                Dim i設定済_超過分単位数無い場合の制限給付単位数 As Integer
                i設定済_超過分単位数無い場合の制限給付単位数 = Math.Max(0, a你がさっき選んだか.単位数管理DB_給付管理単位数 - i設定済_超過分単位数)     '時として差分○単位がいる
                Dim i超過分_最大単位数 As Integer = a你がさっき選んだか.単位数管理DB_給付管理単位数 - calc超過分_最大単位数(obj.内部キー)

                ' Non-empty input must lie between the same bounds the click message showed; out
                ' of range shows the range, or a zero-excess message when no pool is left, and
                ' changes nothing.
                If "" <> Me.MyNumeric1.Text AndAlso _
                        Not (i設定済_超過分単位数無い場合の制限給付単位数 <= i入力Number制限給付単位数 AndAlso i入力Number制限給付単位数 <= i超過分_最大単位数) Then
                    If 0 = i設定済_超過分単位数 Then
                        MsgBox("計算後の超過分単位数が「0単位」なので、設定できません。")
                    Else
                        MsgBox(String.Format("「{0}」から「{1}」までの範囲で入力してください。", _
                                             Format(i設定済_超過分単位数無い場合の制限給付単位数, "#,##0"), _
                                             Format(i超過分_最大単位数, "#,##0")))
                    End If
                    Exit Sub
                End If
                ' Empty input unsets the row and gives it priority 0, which sends it to the bottom
                ' when calc単位数計算 sorts.
                If "" = Me.MyNumeric1.Text Then
                    a你がさっき選んだか.制限単位数 = System.Int32.MinValue
                    a你がさっき選んだか.単位数管理DB_超過単位数 = 0
                    a你がさっき選んだか.優先順位 = 0
                    isCase0 = True
                Else
                    a你がさっき選んだか.制限単位数 = FCLib.fc.ToInt(Me.MyNumeric1.Text, False)
                    ' A typed limit fixes the row's excess at managed units minus limit, e.g. 400
                    ' - 100 = 300.
                    a你がさっき選んだか.単位数管理DB_超過単位数 = a你がさっき選んだか.単位数管理DB_給付管理単位数 - a你がさっき選んだか.制限単位数
                End If
                Me.isUpdate = True
            End If

            ' Recalculate from the row itself when it was unset; otherwise start at the next row,
            ' so the typed value stays and the pool below shrinks by it: 500 minus 300 leaves 200
            ' for the next row.
            If isCase0 Then
                calc単位数計算(index + 0)
            Else
                calc単位数計算(index + 1)
            End If
            refresh一覧リスト()
            Me.My一覧SelectListコントロール付き1.My一覧SelectList1.ListIndex = index '選んだ行を維持
        End If
    End Sub

    ''' <summary>
    ''' i更新キーの行までの累積超過分単位数
    ''' </summary>
    ''' <param name="i更新キー"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function calc累積超過分_単位数(ByVal i更新キー As String) As Integer
        ' Starts from the whole pool and subtracts each earlier row's excess; returns the
        ' remainder at the row with the key, or 0 if no row has it. E.g. pool 500 and earlier rows
        ' of 300 and 150 give 50.
        Dim l累積単位数 As Integer = Me.m初期値_超過分単位数

        For Each a As c優先順位 In Me.m優先順位_リスト
            If i更新キー = a.単位数管理DB_更新キー Then Return l累積単位数
            l累積単位数 -= a.単位数管理DB_超過単位数
        Next
        Return 0
    End Function


    ''' <summary>
    ''' Smallest excess this row must take: the pool left at the row minus the managed units of
    ''' every row below, never below 0, e.g. 500 left with rows below totalling 300 gives 200.
    ''' </summary>
    Private Function calc超過分_最大単位数(ByVal i更新キー As String) As Integer
        Dim l累積単位数 As Integer = Me.m初期値_超過分単位数   '利用者の月間区分限度額によります
        Dim i As Integer = 0
        For i = 0 To Me.m優先順位_リスト.Count - 1
            Dim a As c優先順位 = Me.m優先順位_リスト(i)
            If i更新キー = a.単位数管理DB_更新キー Then
                Exit For
            Else
                l累積単位数 -= a.単位数管理DB_超過単位数
            End If
        Next
        '超過　残りの累積単位数は、対象以降すべて給付される前提
        For i = i + 1 To Me.m優先順位_リスト.Count - 1
            Dim a As c優先順位 = Me.m優先順位_リスト(i)
            l累積単位数 -= a.単位数管理DB_給付管理単位数
        Next

        ' If the key is not found, i ends past the last row, the second loop does not run, and the
        ' pool minus every row's excess is returned.
        Return Math.Max(0, l累積単位数)
    End Function


    Private Sub ev優先順位_高Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Needs a selected line other than the first; the upper check holds for any valid index.
        If 0 < Me.My一覧SelectListコントロール付き1.My一覧SelectList1.ListIndex AndAlso _
            Me.My一覧SelectListコントロール付き1.My一覧SelectList1.ListIndex < Me.My一覧SelectListコントロール付き1.My一覧SelectList1.List.Count - 0 Then
            Dim i As Integer
            Dim obj_Action As c一覧ComboData = Me.My一覧SelectListコントロール付き1.My一覧SelectList1.List(Me.My一覧SelectListコントロール付き1.My一覧SelectList1.ListIndex)
            Dim a_Action As c優先順位 = c優先順位.Find(Me.m優先順位_リスト, obj_Action.内部キー)
            If a_Action Is Nothing Then Exit Sub

            Dim obj1つ上 As c一覧ComboData = Me.My一覧SelectListコントロール付き1.My一覧SelectList1.List(Me.My一覧SelectListコントロール付き1.My一覧SelectList1.ListIndex - 1)
            Dim a_1つ上 As c優先順位 = c優先順位.Find(Me.m優先順位_リスト, obj1つ上.内部キー)
            If a_1つ上 Is Nothing Then Exit Sub

            '優先順位をすり替え
            i = a_Action.優先順位
            ' Swapping the two priority numbers and re-sorting moves the row up one place; the
            ' whole allocation is then redone from the top.
            a_Action.優先順位 = a_1つ上.優先順位
            a_1つ上.優先順位 = i
            Me.isUpdate = True
            calc単位数計算(0)
            refresh一覧リスト()

            ' Reselects the moved row by its key, since its position has changed.
            Dim cf As New cFor(Of c一覧ComboData)(Me.My一覧SelectListコントロール付き1.My一覧SelectList1.List, cFor(Of c一覧ComboData).en処理順.先頭から)
            For Each obj As c一覧ComboData In cf
                If obj.内部キー = obj_Action.内部キー Then
                    Me.My一覧SelectListコントロール付き1.My一覧SelectList1.ListIndex = cf._pInt処理中Index
                    Exit For
                End If
            Next
        Else
            If 0 <= Me.My一覧SelectListコントロール付き1.My一覧SelectList1.ListIndex Then
                MsgBox("これ以上移動できません")
            Else
                MsgBox("行を選択して下さい。")
            End If
        End If
    End Sub

    Private Sub ev優先順位_低Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim index As Integer = Me.My一覧SelectListコントロール付き1.My一覧SelectList1.ListIndex

        ' Needs a selected line other than the last.
        If 0 <= index AndAlso index < Me.My一覧SelectListコントロール付き1.My一覧SelectList1.List.Count - 1 Then
            Dim i As Integer
            Dim obj_Action As c一覧ComboData = Me.My一覧SelectListコントロール付き1.My一覧SelectList1.List(Me.My一覧SelectListコントロール付き1.My一覧SelectList1.ListIndex)
            Dim a_Action As c優先順位 = c優先順位.Find(Me.m優先順位_リスト, obj_Action.内部キー)
            If a_Action Is Nothing Then Exit Sub
            'index中である
            Dim obj1つ下 As c一覧ComboData = Me.My一覧SelectListコントロール付き1.My一覧SelectList1.List(Me.My一覧SelectListコントロール付き1.My一覧SelectList1.ListIndex + 1)
            Dim a_1つ下 As c優先順位 = c優先順位.Find(Me.m優先順位_リスト, obj1つ下.内部キー)
            If a_1つ下 Is Nothing Then Exit Sub

            '優先順位をすり替え
            i = a_Action.優先順位
            ' Same swap as moving up, done with the row below.
            a_Action.優先順位 = a_1つ下.優先順位
            a_1つ下.優先順位 = i
            Me.isUpdate = True
            calc単位数計算(0)
            refresh一覧リスト()

            Dim cf As New cFor(Of c一覧ComboData)(Me.My一覧SelectListコントロール付き1.My一覧SelectList1.List, cFor(Of c一覧ComboData).en処理順.先頭から)
            For Each obj As c一覧ComboData In cf
                If obj.内部キー = obj_Action.内部キー Then
                    Me.My一覧SelectListコントロール付き1.My一覧SelectList1.ListIndex = cf._pInt処理中Index
                    Exit For
                End If
            Next
        Else
            ' A selected line at the edge cannot move; with no line selected, asks for a
            ' selection.
            If 0 <= Me.My一覧SelectListコントロール付き1.My一覧SelectList1.ListIndex Then
                MsgBox("これ以上移動できません")
            Else
                MsgBox("行を選択して下さい。")
            End If
        End If
    End Sub

    Private Sub クライアントForm_リストPainting(ByVal sender As MyButton, ByVal g As System.Drawing.Graphics, ByVal Status As FCLib.en.ボタン_表示状態, ByRef cd As FCLib.cComboData, ByRef IsNoDisp As Boolean, ByRef g3dList As Microsoft.VisualBasic.Collection)
        If Not sender Is Nothing Then
            Dim i行番号 As Integer
            ' A line's position maps to the row at the same list index because refresh adds lines
            ' in list order.
            i行番号 = Me.My一覧SelectListコントロール付き1.My一覧SelectList1.List.IndexOf(cd)
            If 0 <= i行番号 AndAlso i行番号 < m優先順位_リスト.Count Then
            Else
                Exit Sub
            End If
            With m優先順位_リスト(i行番号)
                ' Tooltip content comes from the 総合事業 独自 service-code entry that matches insurer,
                ' start month, two-digit type and code; with no entry, no tooltip is set.
                Dim aコード As cデータ_登録情報_総合事業サービスコード = Ver4対応_サービスコード.get総合事業サービス_独自サービスコード( _
                                        .証記載保険者番号, .適用開始年月, Mid(.サービス種類, 1, 2), .サービスコード)

                If Not aコード Is Nothing Then
                    Dim strTip As String = ""
                    strTip = "" & aコード.サービス種類コード & aコード.サービス項目コード & System.Environment.NewLine & _
                        aコード.サービス名称.Trim()
                    If c請求_基本.is総合事業_独自定率サービス(.サービス種類) Then
                        strTip &= System.Environment.NewLine & "給付率：" & aコード.給付率_表示 & "%"
                    ElseIf c請求_基本.is総合事業_独自定額サービス(.サービス種類) Then
                        strTip &= System.Environment.NewLine & "利用者負担額：" & aコード.利用者負担額_表示
                    End If
                    ' An empty limit-target flag is shown as ×.
                    strTip &= System.Environment.NewLine & "支給限度額対象：" & IIf("" = aコード.支給限度額対象区分_表示, "×", aコード.支給限度額対象区分_表示).ToString
                    Me.ToolTip1.SetToolTip(sender.PictureBox1, strTip)
                    Me.ToolTip1.ShowAlways = True
                    Me.ToolTip1.AutoPopDelay = 50000
                End If
            End With
        End If

    End Sub
#End Region
End Class
