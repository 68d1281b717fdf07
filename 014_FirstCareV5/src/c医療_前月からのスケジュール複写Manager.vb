' Written from its caller (the schedule screen's createプラン_メイン and its copy dialog) and the batch version beside it, c医療_前月からの一括スケジュール複写Manager.
Option Strict Off
Option Explicit On

''' <summary>
''' Copies one person's previous-month home-nursing schedules under medical insurance into the new month's plan:
''' the monthly info (the actual one when it has data, else the non-trial plan one), the weekly rows of the previous
''' plan, and the information-provision fee rows. The copies are put in the screen's medical lists (and the weekly and
''' monthly rows also into the care lists the new plan is built from); they are saved with the plan.
''' </summary>
Public Class c医療_前月からのスケジュール複写Manager

    Public mIs前月月単位_医療 As Boolean = False
    Public mIs前月週間あり_医療 As Boolean = False
    Public mIs前月情報提供療養費_医療 As Boolean = False
    ''' <summary>The previous month's monthly info comes from the actual records.</summary>
    Public mIs月単位_実績 As Boolean = False

    ''' <summary>Something was copied, so the screen starts as changed.</summary>
    Public Is医療_更新あり As Boolean = False

    Private m前月_月単位メイン As c医療_請求_月単位情報 = Nothing
    Private m前月_週間リスト As New List(Of c医療_週間DB_データ)
    Private m前月_情報提供療養費リスト As New List(Of c医療_月間DB_データ)
    Private m対象年月 As Integer = 0

    ''' <summary>
    ''' Looks for the previous month's medical schedules of the person. i前月メイン is the previous month's care main
    ''' (Nothing when there is none); its key joins the plan's monthly info and weekly rows.
    ''' </summary>
    Public Sub check前月の医療スケジュールの存在(ByVal i前月メイン As c請求_月単位情報, ByVal adoObj As cAdo, ByVal i請求計算情報_医療 As c医療_請求_利用者情報, ByVal cr As cCashRiyosya)
        mIs前月月単位_医療 = False
        mIs前月週間あり_医療 = False
        mIs前月情報提供療養費_医療 = False
        mIs月単位_実績 = False
        m前月_月単位メイン = Nothing
        m前月_週間リスト = New List(Of c医療_週間DB_データ)
        m前月_情報提供療養費リスト = New List(Of c医療_月間DB_データ)

        If i請求計算情報_医療 Is Nothing OrElse cr Is Nothing Then Return
        Dim 当月初 As Date = fc.d日付関係.月初(i請求計算情報_医療.請求年月_月初)
        m対象年月 = fc.d日付関係.西暦YM_Int(当月初)
        Dim 前月初 As Date = fc.d日付関係.翌月または前月(当月初, -1)
        Dim 前月Int As Integer = fc.d日付関係.西暦YM_Int(前月初)
        Dim FK_利用者 As String = cr.PK_Key
        If "" = FK_利用者 Then Return

        '★当月に医療保険証または医療公費がなければ複写しない★
        If Not Is医療_被保険者証または公費あり(cr, 当月初) Then Return

        Dim key前月 As String = ""
        If i前月メイン IsNot Nothing Then key前月 = i前月メイン.PK_XXメイン

        '---------------------------
        ' 月単位情報（実績を優先）
        '---------------------------
        For Each ado As cAdo In New FCLib.SelectAll(c医療_請求_月単位情報._TBL名(en.プランまたは実績.実績管理),
                                                    String.Format("[FK_利用者] = '{0}' And [対象年月] = '{1}'", Replace(FK_利用者, "'", "''"), 前月Int), "", adoObj)
            Dim w As New c医療_請求_月単位情報("", 0)
            w.LoadData_Ado(ado)
            If w._Isデータ入力あり Then
                m前月_月単位メイン = w
                mIs月単位_実績 = True
                Exit For
            End If
        Next
        Dim w予定メイン As c医療_請求_月単位情報 = Nothing
        If "" <> key前月 Then
            For Each ado As cAdo In New FCLib.SelectAll(c医療_請求_月単位情報._TBL名(en.プランまたは実績.プラン管理),
                                                        String.Format("[FK_メイン] = '{0}' And [状態] <> '試算'", Replace(key前月, "'", "''")), "", adoObj)
                w予定メイン = New c医療_請求_月単位情報("", 0)
                w予定メイン.LoadData_Ado(ado)
                Exit For
            Next
        End If
        If m前月_月単位メイン Is Nothing AndAlso w予定メイン IsNot Nothing AndAlso w予定メイン._Isデータ入力あり Then
            m前月_月単位メイン = w予定メイン
        End If
        mIs前月月単位_医療 = (m前月_月単位メイン IsNot Nothing)

        '---------------------------
        ' 週間（前月の予定メインに属するもの）
        '---------------------------
        If w予定メイン IsNot Nothing AndAlso c医療_請求_利用者情報.Is対象月に医療保険証Or医療公費が一ヶ月存在(cr, m対象年月) Then
            For Each ado As cAdo In New FCLib.SelectAll(c医療_週間DB_データ._TBL名, String.Format("[FK_メイン] = '{0}'", Replace(w予定メイン.FK_メイン, "'", "''")), "", adoObj)
                Dim w週間 As New c医療_週間DB_データ
                w週間.LoadData_Ado(ado)
                m前月_週間リスト.Add(w週間)
            Next
        End If
        mIs前月週間あり_医療 = (0 < m前月_週間リスト.Count)

        '---------------------------
        ' 情報提供療養費（実績があれば実績から、なければ試算でない予定から）
        '---------------------------
        Dim where As String = String.Format("[FK_利用者] = '{0}' And [サービス開始日時] Between '{1}' And '{2} 23:59:59'",
                                            Replace(FK_利用者, "'", "''"), fc.d日付関係.西暦YMD(前月初), fc.d日付関係.西暦YMD(fc.d日付関係.月末(前月初)))
        Dim tbl As String = ""
        If mIs月単位_実績 Then
            tbl = c医療_月間DB_データ._TBL名(en.プランまたは実績.実績管理)
        ElseIf w予定メイン IsNot Nothing Then
            tbl = c医療_月間DB_データ._TBL名(en.プランまたは実績.プラン管理)
            where &= String.Format(" And [FK_メイン] = '{0}'", Replace(w予定メイン.FK_メイン, "'", "''"))
        End If
        If "" <> tbl Then
            For Each ado As cAdo In New FCLib.SelectAll(tbl, where, "", adoObj)
                Dim c医療_DB As New c医療_月間DB_データ
                c医療_DB.LoadData_Ado(ado)
                If c医療_DB._療養費区分 <> c医療_月間DB_データ.en療養費区分.情報提供療養費 Then Continue For
                '本来、4月以降のスケジュールは作れないため
                If m対象年月 >= 202004 AndAlso fc.ToInt(c医療_DB.訪問看護情報提供療養費_区分, False) = 2 Then Continue For
                c医療_DB.情報提供療養費2_情報提供先の名称 = ""
                c医療_DB.情報提供療養費2_提供した情報の概要 = ""
                m前月_情報提供療養費リスト.Add(c医療_DB)
            Next
        End If
        mIs前月情報提供療養費_医療 = (0 < m前月_情報提供療養費リスト.Count)
    End Sub

    Private Shared Function Is医療_被保険者証または公費あり(ByVal cr As cCashRiyosya, ByVal i月初 As Date) As Boolean
        Dim 保険証 As List(Of cデータ_利用者_医療保険_被保) = cr.GetHokensyoInf_IryoN(i月初)
        If 保険証 IsNot Nothing AndAlso 0 < 保険証.Count Then Return True
        Dim 公費 As List(Of cデータ_利用者_医療保険_公費) = cr.GetKohiInf_IryoN(i月初, Date.MinValue, 190001)
        Return 公費 IsNot Nothing AndAlso 0 < 公費.Count
    End Function

    ''' <summary>
    ''' Puts the copies chosen in the dialog (mIs前月月単位_医療, mIs前月週間あり_医療, mIs前月情報提供療養費_医療) under the new
    ''' plan key i新メインキー.
    ''' </summary>
    Public Sub create医療_前月から複写可能のスケジュール(ByVal i新月単位 As c請求_月単位情報, ByVal io請求計算情報_医療 As c医療_請求_利用者情報,
                                                    ByVal io請求計算情報 As c請求_利用者情報, ByVal adoObj As cAdo, ByVal i新メインキー As String)
        Is医療_更新あり = False
        If io請求計算情報_医療 Is Nothing OrElse "" = i新メインキー Then Return
        If 0 = m対象年月 Then m対象年月 = fc.d日付関係.西暦YM_Int(io請求計算情報_医療.請求年月_月初)
        Dim FK_利用者 As String = io請求計算情報_医療.FK_利用者
        If i新月単位 IsNot Nothing AndAlso "" <> i新月単位.FK_利用者 Then FK_利用者 = i新月単位.FK_利用者

        '---- 月単位情報
        If mIs前月月単位_医療 AndAlso m前月_月単位メイン IsNot Nothing Then
            With m前月_月単位メイン
                .更新キー = System.Guid.NewGuid.ToString
                .FK_メイン = i新メインキー
                .FK_利用者 = FK_利用者
                .対象年月 = m対象年月
                .状態 = "暫定"
                .Is既存スケジュール = False
                .Is新規スケジュール = True
                .Reset前月からの複写による初期化する項目(m対象年月, en.プランまたは実績.プラン管理)
            End With
            io請求計算情報_医療.DB月単位情報_予定 = m前月_月単位メイン
            Is医療_更新あり = True
        End If

        '---- 週間
        If mIs前月週間あり_医療 Then
            Dim w新週間 As New List(Of c医療_週間DB_データ)
            For Each w週間 As c医療_週間DB_データ In m前月_週間リスト
                With w週間
                    .更新キー = System.Guid.NewGuid.ToString
                    .FK_メイン = i新メインキー
                    .FK_利用者 = FK_利用者
                    ' 事業所の体制加算は前月から引き継がず、対象月で設定し直す
                    .s_再Setサービス事業所体制加算(m対象年月)
                End With
                w新週間.Add(w週間)
            Next
            If 0 < w新週間.Count Then
                io請求計算情報_医療.DB週間予定_リスト.AddRange(w新週間)
                If io請求計算情報 IsNot Nothing Then
                    c医療_週間DB_データ.ReadDB_介護スケジュールリストへ追加(w新週間, io請求計算情報.初期化直後_週間プラン_リスト)
                End If
                Is医療_更新あり = True
            End If
        End If

        '---- 情報提供療養費
        If mIs前月情報提供療養費_医療 Then
            Dim w新月間 As New List(Of c医療_月間DB_データ)
            Dim 月末日 As Integer = fc.d日付関係.日付D_Int(fc.d日付関係.西暦YM_Int2Date月末(m対象年月))
            For Each w月間 As c医療_月間DB_データ In m前月_情報提供療養費リスト
                With w月間
                    .更新キー = System.Guid.NewGuid.ToString
                    .FK_メイン = i新メインキー
                    .FK_利用者 = FK_利用者
                    ' 前月の月末は当月の月末へ、当月にない日も月末へ、それ以外は同じ日へ
                    Dim start_日 As Integer = fc.d日付関係.日付D_Int(.サービス開始日時)
                    Dim 前月末日 As Integer = fc.d日付関係.日付D_Int(fc.d日付関係.月末(.サービス開始日時))
                    Dim 日 As Integer = start_日
                    If start_日 = 前月末日 OrElse 月末日 < start_日 Then 日 = 月末日
                    Dim d As Date = fc.d日付関係.西暦YM_Int2Date日指定(m対象年月, 日)
                    ' 区分ごとに開始時刻を1分ずつずらす（一括複写と同じ）
                    .サービス開始日時 = FCLib.DateJp.CDate(fc.d日付関係.西暦YMD(d) & " 00:41")
                    .サービス終了日時 = FCLib.DateJp.CDate(fc.d日付関係.西暦YMD(d) & " 01:29")
                    If .訪問看護情報提供療養費_区分 = "2" Then
                        .サービス開始日時 = .サービス開始日時.AddMinutes(1)
                        .サービス終了日時 = .サービス終了日時.AddMinutes(1)
                    ElseIf .訪問看護情報提供療養費_区分 = "3" Then
                        .サービス開始日時 = .サービス開始日時.AddMinutes(2)
                        .サービス終了日時 = .サービス終了日時.AddMinutes(2)
                    End If
                    .Is既存スケジュール = False
                    .Is新規スケジュール = True
                End With
                w新月間.Add(w月間)
            Next
            If 0 < w新月間.Count Then
                io請求計算情報_医療.DB月間予定_リスト.AddRange(w新月間)
                If io請求計算情報 IsNot Nothing Then
                    c医療_月間DB_データ.ReadDB_介護スケジュールリストへ追加(w新月間, io請求計算情報.初期化直後_月間プラン_リスト)
                End If
                Is医療_更新あり = True
            End If
        End If
    End Sub

    Public Sub showH26年改正_3月から4月複写時の注意メッセージ()
        If m対象年月 = 201404 AndAlso Is医療_更新あり Then
            MsgBox("訪問看護（医療保険）はH26年4月制度改正がありました。 " & vbCrLf & "訪問看護基本療養費Ⅱ、精神科訪問看護基本療養費Ⅲ、訪問看護管理療養費の算定条件が変更になったほか、新しい加算が増えています。 " & vbCrLf & "改正前のH26年3月スケジュールを4月に複写する際、新たな算定条件への自動変換・自動設定はできません。 " & vbCrLf & "複写後、月間個人予定や月間個人実績画面で作成されたスケジュールを確認・変更してください。 ")
        End If
    End Sub

End Class
