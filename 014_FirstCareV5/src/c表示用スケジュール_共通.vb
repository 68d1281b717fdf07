Imports FCLib

''' <summary>
''' One schedule block as the schedule views and balloons show it, built from a monthly, weekly or
''' plan-sheet weekly DB row (kept in _月間DB_データ / _週間DB_データ / _計画書_週間DB_データ). An
''' instance held by a view as its _My表示ViewManager also keeps that view's lists and does its
''' mouse hit-testing and dragging; the views read left/top/width/height back from the blocks.
''' </summary>
Public Class c表示用スケジュール_共通

    ''' <summary>
    ''' Which balloon a 訪問看護 block opens. キャンセル is the answer of the choice dialog when it is
    ''' cancelled.
    ''' </summary>
    Public Enum en吹き出し_訪問看護_サービス別
        キャンセル = -1
        介護保険用 = 0
        医療保険用 = 1
        定期巡回用 = 2
    End Enum

#Region "共有"
    ''' <summary>
    ''' Drag state of the view under the mouse: リサイズ中 while selected blocks are dragged (their
    ''' length kept), else 無し. Callers that clear it with False or 0 get 無し.
    ''' </summary>
    Public Shared Property IsInDrag As FCLib.en.Mouseドラッグ状態
        Get
            Return mIsInDrag
        End Get
        Set(value As FCLib.en.Mouseドラッグ状態)
            If value = FCLib.en.Mouseドラッグ状態.Non Then value = FCLib.en.Mouseドラッグ状態.無し
            mIsInDrag = value
        End Set
    End Property
    Private Shared mIsInDrag As FCLib.en.Mouseドラッグ状態 = FCLib.en.Mouseドラッグ状態.無し
    ''' <summary>Blocks of the copy source, drawn faintly by every view while a copy is pending.</summary>
    Public Shared 複写元スケジュールリスト As List(Of c表示用スケジュール_共通)
#End Region

#Region "スケジュール"
    Public 更新キー As String = ""
    Public FK_利用者 As String = ""
    Public FK_サービス事業所 As String = ""
    Public 対象_サービス種類 As String = ""
    Public サービスコード As String = ""
    Public サービスコード名称 As String = ""
    Public サービス開始日時 As DateTime
    Public サービス終了日時 As DateTime
    Public 対象_曜日 As String = ""
    Public 小規模多機能_サービス種別 As en.小規模多機能サービス種別 = en.小規模多機能サービス種別.未定義
    Public ヘルパー1氏名 As String = ""
    Public ヘルパー2氏名 As String = ""
    Public サービス種類別_サービス事業所名 As String = ""
    Public サービス事業所_Tel As String = ""
    Public サービス計画書表示用_サービス事業所名 As String = ""
    Public 福祉用具_商品コード As String = ""
    Public 福祉用具_商品名 As String = ""
    Public 福祉用具_貸与品の種類 As String = ""
    Public 適用開始年月 As String = ""
    Public 証記載保険者番号 As String = ""
    Public 日割_開始日付 As Integer
    Public 日割_終了日付 As Integer
    ''' <summary>Update key of the block this calendar copy was made from ("" for an original).</summary>
    Public カレンダー用_Org_更新キー As String = ""
    Public Is他社スケジュール As Boolean
    Public Is通所日付別専用の保険外単独サービス As Boolean
    Public Isサービス種類ボタンのクリックによる新規作成 As Boolean
    Public _p吹き出し_訪問看護_サービス別 As en吹き出し_訪問看護_サービス別 = en吹き出し_訪問看護_サービス別.介護保険用

    Public _月間DB_データ As c月間DB_データ
    Public _週間DB_データ As c週間DB_データ
    Public _計画書_週間DB_データ As c週間DB_計画書

    '表示・ドラッグ
    Public Isボタン_状態 As FCLib.en.ボタン_状態 = FCLib.en.ボタン_状態.ボタン_未チェック
    Public Is変更中スケジュール As Boolean
    Public left As Integer
    Public top As Integer
    Public width As Integer
    Public height As Integer
    Public 更新直前_開始時間 As DateTime
    Public 更新直前_終了時間 As DateTime
    Public 更新直前_曜日 As String = ""
    Public 更新直前_HA_サービスコード As String = ""

    ''' <summary>Makes this block a copy of another (each calendar day of a period block has its own).</summary>
    Public Sub Clone(ByVal from As c表示用スケジュール_共通)
        For Each f As System.Reflection.FieldInfo In GetType(c表示用スケジュール_共通).GetFields(System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.NonPublic)
            f.SetValue(Me, f.GetValue(from))
        Next
    End Sub

    Public ReadOnly Property _医療_月間DB_データ As c医療_月間DB_データ
        Get
            If _月間DB_データ Is Nothing Then Return Nothing
            Return _月間DB_データ._医療_月間DB_データ
        End Get
    End Property

    Public ReadOnly Property intサービス種類 As Integer
        Get
            Return fc.ToInt(対象_サービス種類, False)
        End Get
    End Property

    ''' <summary>
    ''' The monthly row that answers the type questions: the row the block was made from, or for a
    ''' block made from a weekly row or not yet saved, a row holding its type, code and kind.
    ''' </summary>
    Private ReadOnly Property 判定用_月間 As c月間DB_データ
        Get
            If _月間DB_データ IsNot Nothing Then Return _月間DB_データ
            Dim m As New c月間DB_データ
            m.対象_サービス種類 = 対象_サービス種類
            m.対象_サービスコード = サービスコード
            If 小規模多機能_サービス種別 <> en.小規模多機能サービス種別.未定義 Then m.対象_7X_小規模多機能_サービス種別 = CInt(小規模多機能_サービス種別).ToString
            m.サービス開始日時 = サービス開始日時
            m.サービス終了日時 = サービス終了日時
            Return m
        End Get
    End Property

    Public ReadOnly Property Is福祉用具 As Boolean
        Get
            Return 判定用_月間.Is福祉用具
        End Get
    End Property

    Public ReadOnly Property Is期間あり_スケジュール As Boolean
        Get
            Return 判定用_月間.Is期間あり_スケジュール
        End Get
    End Property

    ''' <summary>From the source row unless a caller set it (a block built from a billing row).</summary>
    Public Property Is通院乗降 As Boolean
        Get
            If mIs通院乗降.HasValue Then Return mIs通院乗降.Value
            If _週間DB_データ IsNot Nothing Then Return _週間DB_データ.Is通院乗降
            Return 判定用_月間.Is通院乗降
        End Get
        Set(value As Boolean)
            mIs通院乗降 = value
        End Set
    End Property
    Private mIs通院乗降 As Boolean?

    Public ReadOnly Property Is通所系スケジュール As Boolean
        Get
            If _週間DB_データ IsNot Nothing Then Return _週間DB_データ.Is通所系スケジュール
            Return 判定用_月間.Is通所系スケジュール
        End Get
    End Property

    Public ReadOnly Property Is保険外 As Boolean
        Get
            Return intサービス種類 = 99
        End Get
    End Property

    Public ReadOnly Property Is保険外_一回単位_スケジュール As Boolean
        Get
            Return 判定用_月間.Is保険外_一回単位_スケジュール
        End Get
    End Property

    ''' <summary>A 保険外 charge of 時間指定区分 "1": counted once, with no time of day.</summary>
    Public ReadOnly Property Is保険外_時間指定なし_スケジュール As Boolean
        Get
            Return Is保険外_一回単位_スケジュール
        End Get
    End Property

    Public ReadOnly Property is単独算定可能スケジュール As Boolean
        Get
            Return 判定用_月間.Is単独算定可能スケジュール
        End Get
    End Property

    ''' <summary>From the source row unless a caller set it (a block dragged from the overnight palette).</summary>
    Public Property Is小規模多機能_宿泊スケジュール As Boolean
        Get
            If mIs小規模多機能_宿泊.HasValue Then Return mIs小規模多機能_宿泊.Value
            Return 判定用_月間.Is小規模多機能_宿泊スケジュール
        End Get
        Set(value As Boolean)
            mIs小規模多機能_宿泊 = value
        End Set
    End Property
    Private mIs小規模多機能_宿泊 As Boolean?

    ''' <summary>From the source row unless a caller set it (a block built from a billing row).</summary>
    Public Property Is小規模多機能_期間あり_スケジュール As Boolean
        Get
            If mIs小規模多機能_期間あり.HasValue Then Return mIs小規模多機能_期間あり.Value
            If _週間DB_データ IsNot Nothing Then Return _週間DB_データ.Is小規模多機能_期間あり_スケジュール
            Return 判定用_月間.Is小規模多機能_期間あり_スケジュール
        End Get
        Set(value As Boolean)
            mIs小規模多機能_期間あり = value
        End Set
    End Property
    Private mIs小規模多機能_期間あり As Boolean?

    Public ReadOnly Property Is夜間訪問_期間あり_スケジュール As Boolean
        Get
            If _週間DB_データ IsNot Nothing Then Return _週間DB_データ.Is夜間訪問_期間あり_スケジュール
            Return 判定用_月間.Is夜間訪問_期間あり_スケジュール
        End Get
    End Property

    ''' <summary>The 77 row of the medical-nursing reduction prorated over a period.</summary>
    Public ReadOnly Property Is医療訪問看護_期間あり_スケジュール As Boolean
        Get
            If _月間DB_データ IsNot Nothing Then Return _月間DB_データ.Is地域密着型_7X_看護小規模多機能_医療訪問看護減算日割行
            Return 小規模多機能_サービス種別 = en.小規模多機能サービス種別.医療訪問看護減算日割
        End Get
    End Property

    Public ReadOnly Property Is地域密着型_7X_初期加算行 As Boolean
        Get
            Return 判定用_月間.Is地域密着型_7X_初期加算行
        End Get
    End Property

    Public ReadOnly Property Is地域密着型_7X_減算独立行 As Boolean
        Get
            If _週間DB_データ IsNot Nothing Then Return _週間DB_データ.Is地域密着型_7X_減算独立行
            Return 判定用_月間.Is地域密着型_7X_減算独立行
        End Get
    End Property

    ''' <summary>Any 7X reduction row (its own row or a prorated one); drawn behind the others.</summary>
    Public ReadOnly Property Is地域密着型_7X_減算行 As Boolean
        Get
            If Is地域密着型_7X_減算独立行 Then Return True
            Dim m As c月間DB_データ = 判定用_月間
            Return m.Is地域密着型_7X_同一建物減算日割行 OrElse m.Is地域密着型_7X_看護小規模多機能_医療訪問看護減算日割行
        End Get
    End Property
#End Region

#Region "作成"
    ''' <summary>
    ''' Display blocks of the monthly rows. A day-service row of the own office takes the times of
    ''' that day's 終了 record when the record changed them (as the billing does).
    ''' </summary>
    Public Shared Function Create月間スケジュールリスト(ByVal i月間リスト As List(Of c月間DB_データ), ByVal i記録ListOfリスト() As List(Of cデータ_サービス開始終了記録)) As List(Of c表示用スケジュール_共通)
        Dim ret As New List(Of c表示用スケジュール_共通)
        If i月間リスト Is Nothing Then Return ret
        For Each m As c月間DB_データ In i月間リスト
            If m Is Nothing Then Continue For
            Dim s As New c表示用スケジュール_共通
            With s
                ._月間DB_データ = m
                .更新キー = m.更新キー
                .FK_利用者 = m.FK_利用者
                .FK_サービス事業所 = m.FK_サービス事業所
                .対象_サービス種類 = m.対象_サービス種類
                .サービスコード = m.対象_サービスコード
                .サービスコード名称 = m.サービスコード名称
                .サービス開始日時 = m.サービス開始日時
                .サービス終了日時 = m.サービス終了日時
                .対象_曜日 = 曜日名(m.サービス開始日時)
                .小規模多機能_サービス種別 = To種別(m.対象_7X_小規模多機能_サービス種別)
                .サービス種類別_サービス事業所名 = m.表示用_事業所名(m.対象_サービス種類)
                .サービス計画書表示用_サービス事業所名 = .サービス種類別_サービス事業所名
                .福祉用具_商品コード = m.対象_17_商品コード
                .福祉用具_商品名 = m.対象_17_商品名
                .福祉用具_貸与品の種類 = m.対象_17_貸与品の種類
                .適用開始年月 = m.対象_総合事業_適用開始年月
                .証記載保険者番号 = m.対象_総合事業_保険者番号
                If m.Is医療訪問看護スケジュール Then ._p吹き出し_訪問看護_サービス別 = en吹き出し_訪問看護_サービス別.医療保険用
                If i記録ListOfリスト IsNot Nothing AndAlso m.Is通所系スケジュール AndAlso
                   mCashManager.認証適用後のサービス種類別自社FK_事業所List(m.対象_サービス種類) = m.FK_サービス事業所 Then
                    Dim d As Integer = fc.d日付関係.日付D_Int(m.サービス開始日時)
                    If 0 <= d AndAlso d <= UBound(i記録ListOfリスト) AndAlso i記録ListOfリスト(d) IsNot Nothing Then
                        For Each r As cデータ_サービス開始終了記録 In i記録ListOfリスト(d)
                            If r._p記録区分 = en.サービス開始終了記録.終了 AndAlso IsDate(r.時間変更_開始時間) AndAlso IsDate(r.時間変更_終了時間) Then
                                Dim ymd As String = fc.d日付関係.西暦YMD(m.サービス開始日時)
                                .サービス開始日時 = DateJp.CDate(ymd & " " & fc.d日付関係.時間HM(DateJp.CDate(r.時間変更_開始時間), False))
                                .サービス終了日時 = DateJp.CDate(ymd & " " & fc.d日付関係.時間HM(DateJp.CDate(r.時間変更_終了時間), False))
                                Exit For
                            End If
                        Next
                    End If
                End If
            End With
            ret.Add(s)
        Next
        Return ret
    End Function

    Public Shared Function Create週間スケジュールリスト(ByVal i週間リスト As List(Of c週間DB_データ)) As List(Of c表示用スケジュール_共通)
        Dim ret As New List(Of c表示用スケジュール_共通)
        If i週間リスト Is Nothing Then Return ret
        For Each w As c週間DB_データ In i週間リスト
            If w Is Nothing Then Continue For
            Dim s As New c表示用スケジュール_共通
            With s
                ._週間DB_データ = w
                .更新キー = w.更新キー
                .FK_利用者 = w.FK_利用者
                .FK_サービス事業所 = w.FK_サービス事業所
                .対象_サービス種類 = w.対象_サービス種類
                .サービスコード = w.対象_サービスコード
                .サービスコード名称 = w.サービスコード名称
                .サービス開始日時 = w.サービス開始日時
                .サービス終了日時 = w.サービス終了日時
                .対象_曜日 = w.対象_曜日
                .小規模多機能_サービス種別 = To種別(w.対象_7X_小規模多機能_サービス種別)
                .ヘルパー1氏名 = w.HA_ヘルパー１氏名
                .ヘルパー2氏名 = w.HA_ヘルパー２氏名
                .サービス種類別_サービス事業所名 = w.サービス事業所名
                .サービス計画書表示用_サービス事業所名 = w.サービス事業所名
                .適用開始年月 = w.対象_総合事業_適用開始年月
                .証記載保険者番号 = w.対象_総合事業_保険者番号
                If w.Is医療訪問看護スケジュール Then ._p吹き出し_訪問看護_サービス別 = en吹き出し_訪問看護_サービス別.医療保険用
            End With
            ret.Add(s)
        Next
        Return ret
    End Function

    Public Shared Function Create計画書_週間スケジュールリスト(ByVal i計画書リスト As List(Of c週間DB_計画書)) As List(Of c表示用スケジュール_共通)
        Dim ret As New List(Of c表示用スケジュール_共通)
        If i計画書リスト Is Nothing Then Return ret
        For Each w As c週間DB_計画書 In i計画書リスト
            If w Is Nothing Then Continue For
            Dim s As New c表示用スケジュール_共通
            With s
                ._計画書_週間DB_データ = w
                .更新キー = w.更新キー
                .FK_利用者 = w.FK_利用者
                .対象_サービス種類 = w.対象_サービス種類
                .サービス開始日時 = w.サービス開始日時
                .サービス終了日時 = w.サービス終了日時
                .対象_曜日 = w.対象_曜日
                .小規模多機能_サービス種別 = To種別(w.対象_7X_小規模多機能_サービス種別)
                .サービス種類別_サービス事業所名 = w.対象_サービス事業所名
                .サービス計画書表示用_サービス事業所名 = w.対象_サービス事業所名
            End With
            ret.Add(s)
        Next
        Return ret
    End Function

    ''' <summary>The stored 7X kind ("" on rows of other types) as the enum; "" is 未定義.</summary>
    Private Shared Function To種別(ByVal s As String) As en.小規模多機能サービス種別
        If "" = Trim(s) Then Return en.小規模多機能サービス種別.未定義
        Return CType(fc.ToInt(s, False), en.小規模多機能サービス種別)
    End Function

    Private Shared Function 曜日名(ByVal d As DateTime) As String
        Return Mid("日月火水木金土", Weekday(d, FirstDayOfWeek.Sunday), 1) & "曜日"
    End Function

    ''' <summary>A block not yet saved, for the balloon opened from a service-type button or a drop.</summary>
    Public Shared Function Create仮作成_表示用スケジュール(ByVal iサービス種類 As String, ByVal i利用者Key As String, ByVal i事業所Key As String,
                                                        ByVal i開始日時 As DateTime, ByVal i終了日時 As DateTime, ByVal iサービスコード As String) As c表示用スケジュール_共通
        Dim s As New c表示用スケジュール_共通
        With s
            .対象_サービス種類 = iサービス種類
            .FK_利用者 = i利用者Key
            .FK_サービス事業所 = i事業所Key
            .サービス開始日時 = i開始日時
            .サービス終了日時 = i終了日時
            .サービスコード = iサービスコード
            .対象_曜日 = 曜日名(i開始日時)
        End With
        Return s
    End Function

    ''' <summary>Tooltip text: service name, times, office and service code name, helpers.</summary>
    Public Shared Function Makeツールチップ情報(ByVal s As c表示用スケジュール_共通) As String
        If s Is Nothing Then Return ""
        Dim sb As New System.Text.StringBuilder
        If s.intサービス種類 = 99 AndAlso "" <> s.サービスコード名称 Then
            sb.AppendLine(s.サービスコード名称)
        Else
            sb.AppendLine(c請求_基本.Getサービス種類名称(Mid(s.対象_サービス種類, 1, 2), en.Getサービス種類名称_オプション.短縮名, False))
        End If
        If s.Is福祉用具 Then
            If "" <> s.福祉用具_商品名 Then sb.AppendLine(s.福祉用具_商品名)
        Else
            sb.AppendLine(fc.d日付関係.時間HM(s.サービス開始日時, False) & "～" & fc.d日付関係.時間HM(s.サービス終了日時, False))
        End If
        If "" <> s.サービス種類別_サービス事業所名 Then sb.AppendLine(s.サービス種類別_サービス事業所名)
        If "" <> s.サービスコード名称 AndAlso s.intサービス種類 <> 99 Then sb.AppendLine(s.サービスコード名称)
        If "" <> Trim(s.ヘルパー1氏名 & s.ヘルパー2氏名) Then sb.AppendLine(Trim(s.ヘルパー1氏名 & " " & s.ヘルパー2氏名))
        Return sb.ToString.TrimEnd
    End Function
#End Region

#Region "ビュー管理"
    Public 表示用スケジュールリスト As List(Of c表示用スケジュール_共通)
    ''' <summary>The paired plan or actual blocks, drawn see-through and never hit.</summary>
    Public 表示のみ_表示用スケジュールリスト As List(Of c表示用スケジュール_共通)
    ''' <summary>The care plan's weekly blocks, drawn faintly behind the schedule.</summary>
    Public 表示用サービス計画書リスト As List(Of c表示用スケジュール_共通)

    Private mDragX As Integer
    Private mDragY As Integer

    Public Overridable Sub LoadData(ByRef iリスト As List(Of c表示用スケジュール_共通))
        表示用スケジュールリスト = iリスト
    End Sub
    Public Sub LoadData_計画書(ByRef iリスト As List(Of c表示用スケジュール_共通))
        表示用サービス計画書リスト = iリスト
    End Sub
    Public Sub LoadData_ペアとなるプランまたは実績(ByRef iリスト As List(Of c表示用スケジュール_共通))
        表示のみ_表示用スケジュールリスト = iリスト
    End Sub

    Public Sub Clear()
        表示用スケジュールリスト = New List(Of c表示用スケジュール_共通)
        表示のみ_表示用スケジュールリスト = Nothing
        表示用サービス計画書リスト = Nothing
    End Sub

    Private Shared Function Is選択状態(ByVal s As c表示用スケジュール_共通) As Boolean
        Return s.Isボタン_状態 = FCLib.en.ボタン_状態.選択中 OrElse s.Isボタン_状態 = FCLib.en.ボタン_状態.選択された_新しい_ボタンを前へ
    End Function

    ''' <summary>Every selected block goes back to its view's normal state.</summary>
    Public Sub Reset選択中解除_表示スケジュール()
        If 表示用スケジュールリスト Is Nothing Then Exit Sub
        For Each s As c表示用スケジュール_共通 In 表示用スケジュールリスト
            If s Is Nothing Then Continue For
            If s.Isボタン_状態 = FCLib.en.ボタン_状態.選択された_新しい_ボタンを前へ Then
                s.Isボタン_状態 = FCLib.en.ボタン_状態.普通_背景ﾎﾞﾀﾝ
            ElseIf s.Isボタン_状態 = FCLib.en.ボタン_状態.選択中 Then
                s.Isボタン_状態 = FCLib.en.ボタン_状態.ボタン_未チェック
            End If
        Next
    End Sub

    ''' <summary>The topmost block at (x, y): selected blocks first (they are drawn last), then the rest from the end.</summary>
    Public Function Findスケジュール(ByVal x As Integer, ByVal y As Integer) As c表示用スケジュール_共通
        If 表示用スケジュールリスト Is Nothing Then Return Nothing
        For pass As Integer = 0 To 1
            For i As Integer = 表示用スケジュールリスト.Count - 1 To 0 Step -1
                Dim s As c表示用スケジュール_共通 = 表示用スケジュールリスト(i)
                If s Is Nothing Then Continue For
                If (pass = 0) <> Is選択状態(s) Then Continue For
                If s.left <= x AndAlso x < s.left + s.width AndAlso s.top <= y AndAlso y < s.top + s.height Then Return s
            Next
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Hit-test on a press. With is選択 the hit block becomes selected (the others too only with
    ''' Ctrl). A left press on a block starts dragging the selected blocks (リサイズ中, lengths kept).
    ''' </summary>
    Public Function MouseDown(ByVal is選択 As Boolean, ByVal sender As Object, ByVal button As MouseButtons, ByVal x As Integer, ByVal y As Integer) As c表示用スケジュール_共通
        Dim hit As c表示用スケジュール_共通 = Findスケジュール(x, y)
        If is選択 Then
            If hit Is Nothing Then
                If Not My.Computer.Keyboard.CtrlKeyDown Then Reset選択中解除_表示スケジュール()
            ElseIf Not Is選択状態(hit) Then
                If Not My.Computer.Keyboard.CtrlKeyDown Then Reset選択中解除_表示スケジュール()
                hit.Isボタン_状態 = FCLib.en.ボタン_状態.選択された_新しい_ボタンを前へ
            End If
        End If
        If hit IsNot Nothing AndAlso button = MouseButtons.Left Then
            mDragX = x : mDragY = y
            IsInDrag = FCLib.en.Mouseドラッグ状態.リサイズ中
        Else
            IsInDrag = FCLib.en.Mouseドラッグ状態.無し
        End If
        If TypeOf sender Is Control Then CType(sender, Control).Refresh()
        Return hit
    End Function

    ''' <summary>
    ''' While a left drag runs, the selected blocks follow the mouse (is横固定 / is縦固定 keep an
    ''' axis); returns the block under the mouse for the tooltip.
    ''' </summary>
    Public Function MouseMove(ByVal is選択 As Boolean, ByVal sender As Object, ByVal button As MouseButtons, ByVal x As Integer, ByVal y As Integer, ByVal is横固定 As Boolean, ByVal is縦固定 As Boolean) As c表示用スケジュール_共通
        If button = MouseButtons.Left AndAlso IsInDrag <> FCLib.en.Mouseドラッグ状態.無し AndAlso 表示用スケジュールリスト IsNot Nothing Then
            Dim dx As Integer = If(is横固定, 0, x - mDragX)
            Dim dy As Integer = If(is縦固定, 0, y - mDragY)
            If dx <> 0 OrElse dy <> 0 Then
                For Each s As c表示用スケジュール_共通 In 表示用スケジュールリスト
                    If s Is Nothing OrElse Not Is選択状態(s) Then Continue For
                    s.left += dx
                    s.top += dy
                Next
                mDragX = x : mDragY = y
                If TypeOf sender Is Control Then CType(sender, Control).Refresh()
            End If
            Return Nothing
        End If
        Return Findスケジュール(x, y)
    End Function

    Public Sub MouseUp(ByVal sender As Object, ByVal button As MouseButtons, ByVal x As Integer, ByVal y As Integer)
        IsInDrag = FCLib.en.Mouseドラッグ状態.無し
        If TypeOf sender Is Control Then CType(sender, Control).Refresh()
    End Sub
#End Region

End Class
