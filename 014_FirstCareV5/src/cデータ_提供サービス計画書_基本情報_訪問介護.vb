''' <summary>
''' Home-care form of the provided-service-plan basic record, which also manages the home-care plan
''' and its goal and service-item child records. Create関連データリストインスタンスExtracted adds the plan, the
''' long and short goals and the service category and content entries to the list the base builds,
''' each one filtered by user and plan key. The helper-assignment import then fills those entries by
''' list position, so the order of additions is a hard rule. SaveData_Lock直後 queues default child
''' records into executor新規_複写.List新規作成時関連データ for copies and for new records. The takeover flag and
''' SEQ number are set through the two properties before the related list is built, and are cleared
''' once a new record is saved.
''' </summary>
Public Class cデータ_提供サービス計画書_基本情報_訪問介護
    Inherits Abstractデータ_提供サービス計画書_基本情報v5

    ''' <summary>ヘルパーアサインからの情報引き継ぎの場合true</summary>
    Private isヘルパーアサインから引き継いで作成 As Boolean
    ''' <summary>引継ぎを行うヘルパーアサインのサービス計画書SEQ番号</summary>
    Private mヘルパーアサイン引継ぎSEQ番号 As Integer
    ''' <summary>
    ''' Must be set to True, together with the SEQ number, before Create関連データリストインスタンスExtracted
    ''' runs. SaveData_Lock直後 clears it after a new save, so it applies to one creation only.
    ''' </summary>
    Public Property _Isヘルパーアサイン引継ぎ As Boolean
        Get
            Return isヘルパーアサインから引き継いで作成
        End Get
        Set(value As Boolean)
            isヘルパーアサインから引き継いで作成 = value
        End Set
    End Property
    ''' <summary>
    ''' Used as the [サービス計画書seq番号] value in both helper-assignment queries. It is 0 after
    ''' construction and after a new save.
    ''' </summary>
    Public Property _ヘルパーアサイン引継ぎSEQ番号 As Integer
        Get
            Return mヘルパーアサイン引継ぎSEQ番号
        End Get
        Set(value As Integer)
            mヘルパーアサイン引継ぎSEQ番号 = value
        End Set
    End Property

    Public Sub New()
        MyBase.New(Nothing, "T_サービス計画_提供_基本情報")
        isヘルパーアサインから引き継いで作成 = False
        mヘルパーアサイン引継ぎSEQ番号 = 0
    End Sub

    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        isヘルパーアサインから引き継いで作成 = False
        mヘルパーアサイン引継ぎSEQ番号 = 0
    End Sub

    ''' <summary>
    ''' Runs only after the base step succeeds, and returns False only when the base does. In a copy
    ''' run it expands the copied plan into goal and service-item children. For a new record that is
    ''' neither a copy nor a takeover, it queues one more empty service category/content pair.
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean

        If MyBase.SaveData_Lock直後(adoObj, isNew) = False Then
            Return False
        End If

        ' Index 3 is treated as the plan only when the list holds exactly four entries. The four
        ' children added below then take positions 4–7, in the same order
        ' Create関連データリストインスタンスExtracted uses.
        If (executor新規_複写.IsRunning複写処理 AndAlso executor新規_複写.List新規作成時関連データ.Count = 4) Then
            Dim new計画書 = CType(executor新規_複写.List新規作成時関連データ(3), cデータ_提供サービス計画書_訪問介護計画書)
            ' The copy has its status, advice and special-notes sections switched on for printing.
            new計画書.印刷対象_状況 = True
            new計画書.印刷対象_助言 = True
            new計画書.印刷対象_特記事項 = True

            '  援助目標.長期目標
            Dim new援助目標01 = New cデータ_訪問介護計画書_援助目標01_長期目標()
            ' The plan's single 援助目標 text becomes long goal 1. The short goal stays empty but is
            ' linked to it through 長期目標_詳細番号 = 1.
            new援助目標01.長期目標 = new計画書.援助目標
            new援助目標01.長期目標_詳細番号 = 1
            ' 援助目標.短期目標
            Dim new援助目標02 = New cデータ_訪問介護計画書_援助目標02_短期目標()
            new援助目標02.長期目標_詳細番号 = 1
            new援助目標02.短期目標_詳細番号 = 1
            ' サービス区分
            Dim new援助内容01 = New cデータ_訪問介護計画書_援助内容01_サービス区分()
            ' In the same way, the plan's サービス区分 and サービス内容 become category 1 and that category's
            ' content 1.
            new援助内容01.サービス区分 = new計画書.サービス区分
            new援助内容01.サービス区分_詳細番号 = 1

            ' サービス内容
            Dim new援助内容02 = New cデータ_訪問介護計画書_援助内容02_サービス内容()
            new援助内容02.サービス内容 = new計画書.サービス内容
            new援助内容02.サービス区分_詳細番号 = 1
            new援助内容02.サービス内容_詳細番号 = 1

            executor新規_複写.List新規作成時関連データ.Add(new援助目標01) '                ※関連カセットの順番どおり追加すること
            executor新規_複写.List新規作成時関連データ.Add(new援助目標02) '                ※関連カセットの順番どおり追加すること
            executor新規_複写.List新規作成時関連データ.Add(new援助内容01) '                ※関連カセットの順番どおり追加すること
            executor新規_複写.List新規作成時関連データ.Add(new援助内容02) '                ※関連カセットの順番どおり追加すること

        ElseIf isNew Then
            ' A takeover save only uses up the flag, because the children were already filled from
            ' the helper assignment. Clearing the flag and the SEQ number means a later creation
            ' on this instance does not import again.
            If isヘルパーアサインから引き継いで作成 Then
                isヘルパーアサインから引き継いで作成 = False
                mヘルパーアサイン引継ぎSEQ番号 = 0
            Else
                ' For a plain new record, a second pair is added after pair number 1 from the
                ' related list. Hence 詳細番号 is 2, 表示順 is 2 and 関連付番号 is 1, which is the same number
                ' − 1 rule that Set援助内容詳細 uses.
                If executor新規_複写.IsRunning複写処理 = False Then
                    ' ＤＢテーブルにレコードインスタンスを生成する処理
                    Dim new援助内容01 = New cデータ_訪問介護計画書_援助内容01_サービス区分()
                    Dim new援助内容02 = New cデータ_訪問介護計画書_援助内容02_サービス内容()

                    new援助内容01.サービス区分_詳細番号 = 2
                    new援助内容01.サービス区分_関連付番号 = 1
                    new援助内容01.表示順 = 2
                    new援助内容02.サービス区分_詳細番号 = 2
                    new援助内容02.サービス内容_詳細番号 = 1
                    executor新規_複写.List新規作成時関連データ.Add(new援助内容01)
                    executor新規_複写.List新規作成時関連データ.Add(new援助内容02)

                End If
            End If


        End If
        Return True
    End Function


    ''' <summary>
    ''' The order of additions fixes list positions: plan at 3, long goal at 4, short goal at 5,
    ''' category at 6 and content at 7. Setヘルパーアサインデータ reads positions 0–7 and expects the three
    ''' status records to sit at 0–2.
    ''' </summary>
    Public Overrides Sub Create関連データリストインスタンスExtracted(argList As List(Of cデータ_基本))
        MyBase.Create関連データリストインスタンスExtracted(argList)
        '訪問介護計画書には一つの【援助目標】と少なくとも一つの【援助内容】がある
        Dim r計画書 = New cデータ_提供サービス計画書_訪問介護計画書()
        ' Every filter ties rows to the current user and plan key. The user key is quoted as text
        ' and the plan key is numeric.
        r計画書.SQL_Find = $"[FK_利用者] = '{Me.FK_利用者}' And [FK_計画基準] = {Me.PK_計画基準}"

        ' 援助目標.長期目標
        Dim r援助目標01 = New cデータ_訪問介護計画書_援助目標01_長期目標()
        r援助目標01.長期目標_詳細番号 = 1
        r援助目標01.SQL_Find = $"[FK_利用者] = '{Me.FK_利用者}' And [FK_計画基準] = {Me.PK_計画基準}"

        ' 援助目標.短期目標
        Dim r援助目標02 = New cデータ_訪問介護計画書_援助目標02_短期目標
        r援助目標02.長期目標_詳細番号 = 1
        r援助目標02.短期目標_詳細番号 = 1
        ' Short goals are limited to those whose 長期目標_詳細番号 matches a non-deleted long-goal row of
        ' the same plan. The inner reference is qualified with this table's name, so it reads from
        ' the outer row.
        r援助目標02.SQL_Find = $"[FK_利用者] = '{Me.FK_利用者}' And [FK_計画基準] = {Me.PK_計画基準} And " &
             $"Exists (Select 長期目標_詳細番号 From {r援助目標01.SQL_TblName} " &
                      $"Where [レコード削除情報] Is Null And [FK_計画基準] = {Me.PK_計画基準} " &
                     $"And {r援助目標02.SQL_TblName}.長期目標_詳細番号 = 長期目標_詳細番号)"

        ' サービス区分
        Dim r援助内容01 = New cデータ_訪問介護計画書_援助内容01_サービス区分()
        r援助内容01.サービス区分_詳細番号 = 1
        r援助内容01.SQL_Find = $"[FK_利用者] = '{Me.FK_利用者}' And [FK_計画基準] = {Me.PK_計画基準}"

        ' サービス内容
        Dim r援助内容02 = New cデータ_訪問介護計画書_援助内容02_サービス内容()
        r援助内容02.サービス区分_詳細番号 = 1
        r援助内容02.サービス内容_詳細番号 = 1
        ' Service contents follow the same parent-existence rule against non-deleted service
        ' categories.
        r援助内容02.SQL_Find = $"[FK_利用者] = '{Me.FK_利用者}' And [FK_計画基準] = {Me.PK_計画基準} And " &
             $"Exists (Select サービス区分_詳細番号 From {r援助内容01.SQL_TblName} " &
                      $"Where [レコード削除情報] Is Null And [FK_計画基準] = {Me.PK_計画基準} " &
                     $"And {r援助内容02.SQL_TblName}.サービス区分_詳細番号 = サービス区分_詳細番号)"

        argList.Add(r計画書)
        argList.Add(r援助目標01) '                ※関連カセットの順番どおり追加すること
        argList.Add(r援助目標02) '                ※関連カセットの順番どおり追加すること
        argList.Add(r援助内容01) '                ※関連カセットの順番どおり追加すること
        argList.Add(r援助内容02) '                ※関連カセットの順番どおり追加すること

        ' The import runs after the five entries are in place, because it writes into them by
        ' index.
        If isヘルパーアサインから引き継いで作成 Then
            Setヘルパーアサインデータ(argList)
        End If
    End Sub

    ''' <summary> サービス計画書が削除されるときに 関連先情報を削除するので Create時に処理される関連先情報が作成される</summary>
    ''' <param name="argList">作成される インスタンスは関連先情報 サービス計画書は削除対象として別処理され作成は不要</param>
    ''' <param name="adoObj"></param>
    Public Overrides Sub Create削除時_関連データリストインスタンス(argList As List(Of cデータ_基本), adoObj As FCLib.cAdo)
        ' Deletion reuses the creation list, so every child created with the plan is also
        ' targeted. It then adds instruction and evaluation records, which are not part of the
        ' creation list.
        Create関連データリストインスタンスExtracted(argList)
        Create削除のみ関連データリストインスタンスExtracted(argList)
    End Sub

    Private Sub Create削除のみ関連データリストインスタンスExtracted(argList As List(Of cデータ_基本))
        ' 訪問介護指示書
        Dim r指示書 = New cデータ_提供サービス計画書_訪問介護指示書()
        ' All five deletion targets use only the user and plan-key filter, so every row of those
        ' tables under this plan is matched.
        r指示書.SQL_Find = $"[FK_利用者] = '{Me.FK_利用者}' And [FK_計画基準] = {Me.PK_計画基準}"

        ' 訪問介護指示書_手順
        Dim r手順 = New cデータ_訪問介護指示書_手順
        r手順.SQL_Find = $"[FK_利用者] = '{Me.FK_利用者}' And [FK_計画基準] = {Me.PK_計画基準}"

        ' 訪問介護評価書
        Dim r評価書 = New cデータ_提供サービス計画書_訪問介護評価書
        r評価書.SQL_Find = $"[FK_利用者] = '{Me.FK_利用者}' And [FK_計画基準] = {Me.PK_計画基準}"

        ' 評価書.援助目標
        Dim r評価書_援助目標 = New cデータ_訪問介護評価書_援助目標()
        r評価書_援助目標.SQL_Find = $"[FK_利用者] = '{Me.FK_利用者}' And [FK_計画基準] = {Me.PK_計画基準}"

        ' 評価書.援助内容
        Dim r評価書_援助内容 = New cデータ_訪問介護評価書_援助内容()
        r評価書_援助内容.SQL_Find = $"[FK_利用者] = '{Me.FK_利用者}' And [FK_計画基準] = {Me.PK_計画基準}"

        argList.Add(r指示書)
        argList.Add(r手順)
        argList.Add(r評価書)
        argList.Add(r評価書_援助目標)
        argList.Add(r評価書_援助内容)

    End Sub

#Region "　ヘルパーアサインを引き継いで作成する処理"
    ''' <summary>
    ''' Reads the helper-assignment header row and its service detail rows for the selected user and
    ''' mヘルパーアサイン引継ぎSEQ番号. With no header row, positions 0–5 are left untouched. With no detail
    ''' rows, the default pair at 6–7 stays empty.
    ''' </summary>
    Private Sub Setヘルパーアサインデータ(ByRef ioデータリスト As List(Of cデータ_基本))

        '　①　訪問介護計画書(一部)
        Dim p1 As New FCLib.SelectAll("HA_訪問介護計画書TBL",
                                        String.Format("[FK_利用者] = '{0}' And [サービス計画書seq番号] = {1}", mFirstCare_共通情報.Selected利用者Key, mヘルパーアサイン引継ぎSEQ番号), "", Nothing)
        ' p1(0) is Nothing when no header row matches, and only the first row is used.
        If p1(0) IsNot Nothing Then
            Dim p1Data As FCLib.cAdo = p1(0)

            '　利用者状況記録1
            Me.Set利用者状況記録1(ioデータリスト(0), p1Data)
            '　利用者状況記録2
            Me.Set利用者状況記録2(ioデータリスト(1), p1Data)
            '　利用者状況記録3
            Me.Set利用者状況記録3(ioデータリスト(2), p1Data)
            '　訪問介護計画書
            Me.Set訪問介護計画書(ioデータリスト(3), p1Data)
            '　援助目標
            Me.Set援助目標(ioデータリスト, p1Data)
        End If


        '　②　援助内容（0～複数）
        Dim p2 As New FCLib.SelectAll("HA_訪問介護計画書サービス詳細TBL",
                                        String.Format("[FK_利用者] = '{0}' And [サービス計画書seq番号] = {1}", mFirstCare_共通情報.Selected利用者Key, mヘルパーアサイン引継ぎSEQ番号), "詳細seq番号", Nothing)
        ' Detail rows are sorted by 詳細seq番号, so their order becomes service numbers 1, 2, 3 and so
        ' on.
        If p2(0) IsNot Nothing Then
            Me.Set援助内容(ioデータリスト, p2)
        End If

    End Sub

    '　利用者状況記録1
    Private Sub Set利用者状況記録1(ByRef io利用者状況記録1 As cデータ_提供サービス計画書_利用者状況記録1v5, i引継ぎデータ As FCLib.cAdo)
        ' For each of the seven activities, the state text is copied and " ・" is stripped from the
        ' assistance detail. The need flag is "有" if anything remains and "無" otherwise; for
        ' example, " ・" alone gives "" and "無".
        Dim str援助の必要性詳細 As String
        '　歩行
        io利用者状況記録1.生活状態_歩行 = i引継ぎデータ.GetString("生活状態_歩行")
        str援助の必要性詳細 = i引継ぎデータ.GetString("援助の必要性詳細_歩行").Replace(" ・", "")
        io利用者状況記録1.生活状態_歩行_必要性 = If(str援助の必要性詳細 <> "", "有", "無")
        io利用者状況記録1.生活状態_歩行_介助 = str援助の必要性詳細

        '　食事
        io利用者状況記録1.生活状態_食事 = i引継ぎデータ.GetString("生活状態_食事")
        str援助の必要性詳細 = i引継ぎデータ.GetString("援助の必要性詳細_食事").Replace(" ・", "")
        io利用者状況記録1.生活状態_食事_必要性 = If(str援助の必要性詳細 <> "", "有", "無")
        io利用者状況記録1.生活状態_食事_介助 = str援助の必要性詳細

        '　排泄
        io利用者状況記録1.生活状態_排泄 = i引継ぎデータ.GetString("生活状態_排泄")
        str援助の必要性詳細 = i引継ぎデータ.GetString("援助の必要性詳細_排泄").Replace(" ・", "")
        io利用者状況記録1.生活状態_排泄_必要性 = If(str援助の必要性詳細 <> "", "有", "無")
        io利用者状況記録1.生活状態_排泄_介助 = str援助の必要性詳細

        '　入浴
        io利用者状況記録1.生活状態_入浴 = i引継ぎデータ.GetString("生活状態_入浴")
        str援助の必要性詳細 = i引継ぎデータ.GetString("援助の必要性詳細_入浴").Replace(" ・", "")
        io利用者状況記録1.生活状態_入浴_必要性 = If(str援助の必要性詳細 <> "", "有", "無")
        io利用者状況記録1.生活状態_入浴_介助 = str援助の必要性詳細

        '　整容
        io利用者状況記録1.生活状態_整容 = i引継ぎデータ.GetString("生活状態_整容")
        str援助の必要性詳細 = i引継ぎデータ.GetString("援助の必要性詳細_整容").Replace(" ・", "")
        io利用者状況記録1.生活状態_整容_必要性 = If(str援助の必要性詳細 <> "", "有", "無")
        io利用者状況記録1.生活状態_整容_介助 = str援助の必要性詳細

        '　意思疎通
        io利用者状況記録1.生活状態_意思疎通 = i引継ぎデータ.GetString("生活状態_意思疎通")
        str援助の必要性詳細 = i引継ぎデータ.GetString("援助の必要性詳細_意思疎通").Replace(" ・", "")
        io利用者状況記録1.生活状態_意思疎通_必要性 = If(str援助の必要性詳細 <> "", "有", "無")
        io利用者状況記録1.生活状態_意思疎通_介助 = str援助の必要性詳細

        '　その他
        io利用者状況記録1.生活状態_その他 = i引継ぎデータ.GetString("生活状態_その他")
        str援助の必要性詳細 = i引継ぎデータ.GetString("援助の必要性詳細_その他").Replace(" ・", "")
        io利用者状況記録1.生活状態_その他_必要性 = If(str援助の必要性詳細 <> "", "有", "無")
        io利用者状況記録1.生活状態_その他_介助 = str援助の必要性詳細

    End Sub

    '　利用者状況記録2
    Private Sub Set利用者状況記録2(ByRef io利用者状況記録2 As cデータ_提供サービス計画書_利用者状況記録2, i引継ぎデータ As FCLib.cAdo)
        ' The source column names differ from the property names here and below, for example
        ' 希望曜日・時間 and 介護方法.
        io利用者状況記録2.ケアプランの概要 = i引継ぎデータ.GetString("ケアプランの概要")
        io利用者状況記録2.希望サービス曜日時間 = i引継ぎデータ.GetString("希望曜日・時間")
        io利用者状況記録2.希望サービス内容 = i引継ぎデータ.GetString("希望サービス内容")
        io利用者状況記録2.サービス提供上の留意点 = i引継ぎデータ.GetString("サービス提供上の留意点")
    End Sub

    '　利用者状況記録3
    Private Sub Set利用者状況記録3(ByRef io利用者状況記録3 As cデータ_提供サービス計画書_利用者状況記録3, i引継ぎデータ As FCLib.cAdo)
        io利用者状況記録3.健康状態 = i引継ぎデータ.GetString("健康状態")
        io利用者状況記録3.通院状況 = i引継ぎデータ.GetString("通院状況")
        io利用者状況記録3.家族の介護方法 = i引継ぎデータ.GetString("介護方法")
    End Sub

    '　訪問介護計画書
    Private Sub Set訪問介護計画書(ByRef io訪問介護計画書 As cデータ_提供サービス計画書_訪問介護計画書, i引継ぎデータ As FCLib.cAdo)
        '　本人家族の希望
        Dim str身体の希望 As String = i引継ぎデータ.GetString("本人及び家族の希望_身体")
        Dim str生活の希望 As String = i引継ぎデータ.GetString("本人及び家族の希望_生活")
        Dim str希望 As String = ""
        ' Only when both wishes are present are they joined with CRLF and cut to 4096 Shift_JIS
        ' bytes. A single wish is copied without cutting, and two empty wishes give "".
        If (str身体の希望.Length > 0 AndAlso str生活の希望.Length > 0) Then
            str希望 = LeftB(str身体の希望 & vbCrLf & str生活の希望, 4096)
        ElseIf str身体の希望.Length > 0 Then
            str希望 = str身体の希望
        ElseIf str生活の希望.Length > 0 Then
            str希望 = str生活の希望
        End If
        io訪問介護計画書.本人家族の希望 = str希望

        '　訪問介護計画書（その他）
        io訪問介護計画書.本人家族へのお願い = i引継ぎデータ.GetString("本人及びご家族様へのお願い")
        ' The source column is text: exactly "1" maps to 1, and anything else, including empty,
        ' maps to 0.
        io訪問介護計画書.定期巡回随時対応型訪問介護_中黒_看護計画書として作成 = If(i引継ぎデータ.GetString("定期巡回随時対応型訪問介護・看護計画書として作成") = "1", 1, 0)
    End Sub

    '　援助目標
    Private Sub Set援助目標(ByRef ioデータリスト As List(Of cデータ_基本), i引継ぎデータ As FCLib.cAdo)
        '　援助目標.長期目標
        Dim io目標01 As cデータ_訪問介護計画書_援助目標01_長期目標 = ioデータリスト(4)

        '　援助目標.短期目標
        Dim io目標02 As cデータ_訪問介護計画書_援助目標02_短期目標 = ioデータリスト(5)

        ' Positions 4 and 5 must hold the long-goal and short-goal entries. The header's single
        ' 援助目標 becomes long goal 1, and short goal 1 stays empty but linked to it.
        io目標01.長期目標 = i引継ぎデータ.GetString("援助目標")
        io目標01.長期目標_詳細番号 = 1

        io目標02.長期目標_詳細番号 = 1
        io目標02.短期目標_詳細番号 = 1

    End Sub

    '　援助内容
    Private Sub Set援助内容(ByRef ioデータリスト As List(Of cデータ_基本), i引継ぎデータリスト As FCLib.SelectAll)
        Dim io内容01 As cデータ_訪問介護計画書_援助内容01_サービス区分 = ioデータリスト(6)
        Dim io内容02 As cデータ_訪問介護計画書_援助内容02_サービス内容 = ioデータリスト(7)
        ' The first detail row fills the default pair already at positions 6–7 as number 1.
        Set援助内容詳細(io内容01, io内容02, i引継ぎデータリスト(0), 1)

        ' Each further row gets a new pair added in order, numbered i + 1. For example, three rows
        ' give numbers 1, 2 and 3 and add four entries to the list; with one row the loop does not
        ' run.
        For i = 1 To i引継ぎデータリスト.Count - 1
            Dim new01 As New cデータ_訪問介護計画書_援助内容01_サービス区分()
            Dim new02 As New cデータ_訪問介護計画書_援助内容02_サービス内容()
            Set援助内容詳細(new01, new02, i引継ぎデータリスト(i), i + 1)
            ioデータリスト.Add(new01)
            ioデータリスト.Add(new02)
        Next
    End Sub

    ''' <summary>
    ''' Maps one helper-assignment detail row onto a category/content pair numbered i詳細番号. The
    ''' source サービス内容 goes into the category's サービス区分, and 留意事項 goes into the content, cut to 2000
    ''' Shift_JIS bytes. 所要時間 becomes "" when longer than three characters, and 提供時間 is written as
    ''' "start～end".
    ''' </summary>
    Private Sub Set援助内容詳細(ByRef ioサービス区分 As cデータ_訪問介護計画書_援助内容01_サービス区分, ByRef ioサービス内容 As cデータ_訪問介護計画書_援助内容02_サービス内容, i引継ぎデータ As FCLib.cAdo, i詳細番号 As Integer)
        ' サービス内容
        ioサービス区分.サービス区分 = i引継ぎデータ.GetString("サービス内容")

        ' 留意事項
        ioサービス内容.サービス内容 = LeftB(i引継ぎデータ.GetString("留意事項"), 2000)

        '　所要時間
        ioサービス内容.所要時間 = If(i引継ぎデータ.GetString("サービス所要時間").Length > 3, "", i引継ぎデータ.GetString("サービス所要時間"))

        '　派遣曜日
        ioサービス区分.派遣曜日 = Me.Convert曜日情報(i引継ぎデータ.GetString("サービス曜日"))

        '　訪問予定ヘルパー
        ioサービス区分.訪問予定ヘルパー = i引継ぎデータ.GetString("担当ヘルパー名")

        '　提供時間
        ioサービス区分.サービス提供時間 = FCLib.fc.d日付関係.時間HM(i引継ぎデータ.GetDate("サービス開始時間"), False) & "～" & FCLib.fc.d日付関係.時間HM(i引継ぎデータ.GetDate("サービス終了時間"), False)

        ' The content points back to its category by サービス区分_詳細番号 and is always content 1. 関連付番号 is
        ' number − 1, so the first row gets 0 and the second gets 1; Find手順 matches procedures on
        ' this value.
        ioサービス区分.サービス区分_詳細番号 = i詳細番号
        ioサービス区分.表示順 = i詳細番号
        ioサービス内容.サービス区分_詳細番号 = i詳細番号
        ioサービス内容.サービス内容_詳細番号 = 1
        ioサービス区分.サービス区分_関連付番号 = i詳細番号 - 1

    End Sub

    ''' <summary>サービス計画内容の表示処理で使用する文字列編集処理のコピー</summary>
    ''' <param name="pTarget"></param>
    ''' <param name="pByteLen"></param>
    ''' <returns></returns>
    Private Function LeftB(ByVal pTarget As String, ByVal pByteLen As Integer) As String
        ' Counts Shift_JIS bytes one character at a time and stops before the first character that
        ' would go past pByteLen, so a double-byte character is never split. For example, "あいう"
        ' with a limit of 5 gives "あい" (4 bytes). An empty input gives "".
        Dim ret As New System.Text.StringBuilder
        Dim i全体の文字数 As Integer = 0
        Dim i文字のバイト数 As Integer = 0

        For i = 0 To pTarget.Length - 1
            i文字のバイト数 = System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(pTarget(i))
            i全体の文字数 = i全体の文字数 + i文字のバイト数
            If i全体の文字数 <= pByteLen Then
                ret.Append(pTarget(i))
            Else
                Exit For
            End If
        Next
        Return ret.ToString()
    End Function

    ''' <summary>
    ''' Rebuilds the selection in fixed order, Sunday to Saturday and then 不特定, joined by "・",
    ''' whatever the input order or separators. For example, "月水土日" gives "日・月・水・土". Unrecognised
    ''' text is dropped.
    ''' </summary>
    Private Function Convert曜日情報(ByRef i選択曜日 As String) As String
        Dim ret As New System.Text.StringBuilder

        If i選択曜日.Contains("日") Then
            ret.Append("日")
        End If
        If i選択曜日.Contains("月") Then
            If ret.Length > 0 Then ret.Append("・")
            ret.Append("月")
        End If
        If i選択曜日.Contains("火") Then
            If ret.Length > 0 Then ret.Append("・")
            ret.Append("火")
        End If
        If i選択曜日.Contains("水") Then
            If ret.Length > 0 Then ret.Append("・")
            ret.Append("水")
        End If
        If i選択曜日.Contains("木") Then
            If ret.Length > 0 Then ret.Append("・")
            ret.Append("木")
        End If
        If i選択曜日.Contains("金") Then
            If ret.Length > 0 Then ret.Append("・")
            ret.Append("金")
        End If
        If i選択曜日.Contains("土") Then
            If ret.Length > 0 Then ret.Append("・")
            ret.Append("土")
        End If
        If i選択曜日.Contains("不特定") Then
            If ret.Length > 0 Then ret.Append("・")
            ret.Append("不特定")
        End If

        Return ret.ToString()
    End Function
#End Region

End Class
