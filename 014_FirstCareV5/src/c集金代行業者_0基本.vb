' Written from its callers (cV4_データ_売掛入金 .2/.3/.6/.7, cV4_請求_売掛入金管理, c登録_自社情報画面, the user-basics screen) and the 120-byte 全銀 account-transfer layout those callers check.
Option Strict Off
Option Explicit On

''' <summary>
''' The collection agent (集金代行業者) for automatic bank debit: writes the request text (header,
''' data, trailer and end records of 120 bytes), reads the result text back for clearing, and
''' says which check applies to each field. One instance serves one company setting.
''' </summary>
Public Class c集金代行業者_0基本

    Public Enum en集金代行業者 As Integer
        MBS = 0
        SMBC = 1
        ニコス = 2
        M_NET = 3
        株式会社シーエスエス = 4
        ゆうちょ銀行 = 5
        汎用 = 6
        EndOfData = 7    '必ず最後
    End Enum

    ''' <summary>The result code of one debit. 0 to 9 are the 全銀 result codes as read.</summary>
    Public Enum en振替結果 As Integer
        不明 = -1
        振替済み = 0
        資金不足 = 1
        預金取引なし = 2
        預金者の都合による振替停止 = 3
        口座振替依頼書なし = 4
        委託者の都合による振替停止 = 8
        その他 = 9
        MBSさま等_エラーコード_E = 101
        SMBCさま_エラーコード_N = 102
        ニコスさま_エラーコード_A = 111
        ニコスさま_エラーコード_B = 112
        ニコスさま_エラーコード_C = 113
        ニコスさま_エラーコード_D = 114
        ニコスさま_エラーコード_F = 116
        ニコスさま_エラーコード_G = 117
        ニコスさま_エラーコード_H = 118
        ニコスさま_エラーコード_I = 119
        ニコスさま_エラーコード_J = 120
        ニコスさま_エラーコード_Z = 136
        口座振替_引落し金額不一致 = 200
        消込不能 = 201
    End Enum

    ''' <summary>What a field of the text must hold; read by cV4_データ_売掛入金.is項目チェックOK.</summary>
    Public Enum en項目チェック As Integer
        チェックしない = 0
        種別コード_91のみOK
        種別コード_出力時が17_消込時が91ならOK
        汎用_集金代行業者_コード区分_自社情報より
        汎用_集金代行業者_新規コード_自社情報より
        委託者コード_集金代行業者別
        集金代行業者固有の顧客番号
        全て数字のみOK
        数字の0のみOK
        ゆうちょ銀行コード_9900
        ゆうちょ銀行名カナ_ﾕｳﾁﾖｷﾞﾝｺｳ
        数字の1のみOK
        数字の2のみOK
        数字の1または2のみOK
        空白のみOK
        使用可能文字ならOK
        空白または使用可能文字ならOK
        空白以外OK
        空白または数字ならOK
        全て数字かつゼロ以外OK
        振替結果_出力時は空白のみOK_入力時は空白NG
    End Enum

    Protected mJisya As cデータ_登録_自社情報
    Protected m業者 As en集金代行業者
    Protected m対象月_Int As Integer
    Protected m振替年月日 As Date
    Protected mIsメッセージ非表示 As Boolean

    ''' <summary>True while a result (clearing) text is read, False while a request text is written.</summary>
    Public Is消込みTextの処理中 As Boolean = False
    ''' <summary>Set when the user stops a clearing run at a question.</summary>
    Public AlertCancel As Boolean = False

    '書き出し中の集計
    Protected m出力用Text_件数 As Integer = 0
    Protected m出力用Text_金額 As Long = 0

    '消込み用Text データ・レコードの読込み結果
    Public mF24D_引落金額 As String = ""
    Protected m消込み_銀行コード As String = ""
    Protected m消込み_銀行名_カナ As String = ""
    Protected m消込み_支店コード As String = ""
    Protected m消込み_支店名_カナ As String = ""
    Protected m消込み_預金種目 As String = ""
    Protected m消込み_口座番号 As String = ""
    Protected m消込み_顧客番号 As String = ""
    Protected m消込み_振替結果コード As String = ""

#Region "作成"
    Protected Sub New()
    End Sub

    ''' <summary>
    ''' The agent named by jj.集金代行会社 (the enum name), or Nothing for an unknown name.
    ''' i振替年月日 is the debit date written in the header; isメッセージ非表示 keeps the field checks quiet.
    ''' </summary>
    Public Shared Function _CreateInstance(jj As cデータ_登録_自社情報, i対象月_Int As Integer, i振替年月日 As Date, isメッセージ非表示 As Boolean) As c集金代行業者_0基本
        If jj Is Nothing Then Return Nothing
        Dim w業者 As en集金代行業者
        If Not [Enum].TryParse(Of en集金代行業者)(Trim("" & jj.集金代行会社), w業者) Then Return Nothing
        If w業者 = en集金代行業者.EndOfData OrElse IsNumeric(jj.集金代行会社) Then Return Nothing

        Dim r As c集金代行業者_0基本
        If w業者 = en集金代行業者.汎用 Then
            r = New c集金代行業者_汎用の集金代行会社
        Else
            r = New c集金代行業者_0基本
        End If
        r.mJisya = jj
        r.m業者 = w業者
        r.m対象月_Int = i対象月_Int
        r.m振替年月日 = i振替年月日
        r.mIsメッセージ非表示 = isメッセージ非表示
        Return r
    End Function

    Public ReadOnly Property _p集金代行業者 As en集金代行業者
        Get
            Return m業者
        End Get
    End Property

    Protected ReadOnly Property Isゆうちょ銀行 As Boolean
        Get
            Return m業者 = en集金代行業者.ゆうちょ銀行
        End Get
    End Property

    Protected Sub s_Message(ByVal msg As String)
        If mIsメッセージ非表示 Then Return
        MsgBox(msg, MsgBoxStyle.Exclamation)
    End Sub
#End Region

#Region "振替結果の表示名"
    ''' <summary>The label of a result for screen and print; "---" while the result is unknown.</summary>
    Default Public Overridable ReadOnly Property Item(ByVal i振替結果 As en振替結果) As String
        Get
            Select Case i振替結果
                Case en振替結果.不明 : Return "---"
                Case en振替結果.振替済み : Return "振替済み"
                Case en振替結果.資金不足 : Return "資金不足"
                Case en振替結果.預金取引なし : Return "取引なし"
                Case en振替結果.預金者の都合による振替停止 : Return "預金者都合"
                Case en振替結果.口座振替依頼書なし : Return "依頼書なし"
                Case en振替結果.委託者の都合による振替停止 : Return "委託者都合"
                Case en振替結果.その他 : Return "その他"
                Case en振替結果.口座振替_引落し金額不一致 : Return "金額不一致"
                Case en振替結果.消込不能 : Return "消込不能"
                Case Else
                    ' The agents' own letter codes: "エラーE" and the like.
                    Dim s As String = i振替結果.ToString
                    If 0 < InStr(s, "エラーコード_") Then Return "エラー" & Mid(s, InStr(s, "エラーコード_") + Len("エラーコード_"))
                    Return s
            End Select
        End Get
    End Property
#End Region

#Region "全銀フォーマットの文字"
    ''' <summary>The 1-based position of the first character the 全銀 format does not allow, 0 when none.</summary>
    Public Shared Function f_Find全銀フォーマット上での無効な文字(ByVal value As String) As Integer
        Return cV4_データ_売掛入金.Find全銀フォーマット上での無効な文字(value)
    End Function

    ''' <summary>The text in half-width characters (Japanese rules); unchanged where that conversion is unavailable.</summary>
    Protected Shared Function f_半角(ByVal s As String) As String
        Dim w As String = "" & s
        Try
            Return StrConv(w, VbStrConv.Narrow, &H411)
        Catch ex As Exception
            Return w
        End Try
    End Function

    ''' <summary>Half-width, usable characters, cut or padded with spaces to the width.</summary>
    Protected Shared Function f_X(ByVal s As String, ByVal i桁 As Integer) As String
        Dim w As String = cV4_データ_売掛入金.Convert一部の有効な文字列(f_半角(s))
        Return fc.s文字関係.Mid_半角文字数指定(w & fc.s文字関係.RepeatString(i桁, " "), i桁, True)
    End Function

    ''' <summary>Digits only, right-aligned and zero-filled to the width ("123", 7 gives "0000123").</summary>
    Protected Shared Function f_9(ByVal s As String, ByVal i桁 As Integer) As String
        Dim w As String = ""
        For Each c As Char In "" & s
            If c >= "0"c AndAlso c <= "9"c Then w &= c
        Next
        w = fc.s文字関係.RepeatString(i桁, "0") & w
        Return Right(w, i桁)
    End Function

    Protected Shared Function f_9(ByVal n As Long, ByVal i桁 As Integer) As String
        Return f_9(CStr(Math.Abs(n)), i桁)
    End Function
#End Region

#Region "項目チェックの種類"
    Public Overridable Function f_Check_ヘッダ_種別コード() As en項目チェック
        Return en項目チェック.種別コード_91のみOK
    End Function
    Public Overridable Function f_Check_ヘッダ_コード区分() As en項目チェック
        Return en項目チェック.数字の0のみOK
    End Function
    Public Overridable Function f_Check_ヘッダ_自社_委託者コード() As en項目チェック
        Return en項目チェック.委託者コード_集金代行業者別
    End Function
    Public Overridable Function f_Check_ヘッダ_自社_委託者名カナ上() As en項目チェック
        Return en項目チェック.使用可能文字ならOK
    End Function
    Public Overridable Function f_Check_ヘッダ_自社_委託者名カナ下() As en項目チェック
        Return en項目チェック.空白または使用可能文字ならOK
    End Function
    Public Overridable Function f_Check_ヘッダ_振替日() As en項目チェック
        Return en項目チェック.全て数字のみOK
    End Function
    Public Overridable Function f_Check_ヘッダ_自社_銀行コード() As en項目チェック
        If Isゆうちょ銀行 Then Return en項目チェック.ゆうちょ銀行コード_9900
        Return en項目チェック.全て数字のみOK
    End Function
    Public Overridable Function f_Check_ヘッダ_自社_銀行名カナ() As en項目チェック
        If Isゆうちょ銀行 Then Return en項目チェック.ゆうちょ銀行名カナ_ﾕｳﾁﾖｷﾞﾝｺｳ
        Return en項目チェック.空白または使用可能文字ならOK
    End Function
    Public Overridable Function f_Check_ヘッダ_自社_支店コード() As en項目チェック
        Return en項目チェック.全て数字のみOK
    End Function
    Public Overridable Function f_Check_ヘッダ_自社_支店名カナ() As en項目チェック
        Return en項目チェック.空白または使用可能文字ならOK
    End Function
    Public Overridable Function f_Check_ヘッダ_自社_預金種目() As en項目チェック
        If Isゆうちょ銀行 Then Return en項目チェック.空白または数字ならOK
        Return en項目チェック.数字の1または2のみOK
    End Function
    Public Overridable Function f_Check_ヘッダ_自社_口座番号() As en項目チェック
        Return en項目チェック.全て数字のみOK
    End Function

    Public Overridable Function f_Check_データ_利用者_銀行コード() As en項目チェック
        If Isゆうちょ銀行 Then Return en項目チェック.ゆうちょ銀行コード_9900
        Return en項目チェック.全て数字のみOK
    End Function
    Public Overridable Function f_Check_データ_利用者_銀行名カナ() As en項目チェック
        Return en項目チェック.空白または使用可能文字ならOK
    End Function
    Public Overridable Function f_Check_データ_利用者_支店コード() As en項目チェック
        Return en項目チェック.全て数字のみOK
    End Function
    Public Overridable Function f_Check_データ_利用者_支店名カナ() As en項目チェック
        Return en項目チェック.空白または使用可能文字ならOK
    End Function
    Public Overridable Function f_Check_データ_利用者_余白() As en項目チェック
        Return en項目チェック.空白のみOK
    End Function
    Public Overridable Function f_Check_データ_利用者_預金種目() As en項目チェック
        Return en項目チェック.数字の1または2のみOK
    End Function
    Public Overridable Function f_Check_データ_利用者_口座番号() As en項目チェック
        Return en項目チェック.全て数字のみOK
    End Function
    Public Overridable Function f_Check_データ_利用者_預金者名カナ() As en項目チェック
        Return en項目チェック.使用可能文字ならOK
    End Function
    Public Overridable Function f_Check_データ_利用者_引落金額() As en項目チェック
        Return en項目チェック.全て数字かつゼロ以外OK
    End Function
    Public Overridable Function f_Check_データ_利用者_新規コード() As en項目チェック
        Return en項目チェック.全て数字のみOK
    End Function
    Public Overridable Function f_Check_データ_利用者_顧客番号() As en項目チェック
        Return en項目チェック.集金代行業者固有の顧客番号
    End Function
    Public Overridable Function f_Check_データ_利用者_振替結果コード() As en項目チェック
        Return en項目チェック.振替結果_出力時は空白のみOK_入力時は空白NG
    End Function

    '振替用Textのトレーラでは、振替済み・振替不能の件数と金額は空白で書き出す
    Public Overridable Function f_Check_フッタ_振替済み_件数() As en項目チェック
        Return en項目チェック.空白のみOK
    End Function
    Public Overridable Function f_Check_フッタ_振替済み_金額() As en項目チェック
        Return en項目チェック.空白のみOK
    End Function
    Public Overridable Function f_Check_フッタ_振替不能_件数() As en項目チェック
        Return en項目チェック.空白のみOK
    End Function
    Public Overridable Function f_Check_フッタ_振替不能_金額() As en項目チェック
        Return en項目チェック.空白のみOK
    End Function
#End Region

#Region "集金代行業者別の値チェック"
    ''' <summary>The 10-digit 委託者コード as written in the header.</summary>
    Protected Overridable ReadOnly Property _p出力用_委託者コード As String
        Get
            Return f_9(UCase(f_半角(mJisya.委託者コード)), 10)
        End Get
    End Property

    Public Overridable Function f_委託者コードCheck_集金代行業者別(ByVal value As String) As Boolean
        If Not fc.s文字関係.Is全部数字(value) OrElse 10 <> Len(value) Then Return False
        ' A result text must be for this company.
        If Is消込みTextの処理中 Then Return _p出力用_委託者コード = value
        Return True
    End Function

    Public Overridable Function f_顧客番号Check_集金代行業者別(ByVal value As String) As Boolean
        If 20 <> Len(value) Then Return False
        If "" = Trim(value) Then Return False
        Return 0 = cV4_データ_売掛入金.Find全銀フォーマット上での無効な文字(value, True, True)
    End Function

    Public Overridable Function f_コード区分Check_自社情報の汎用_コード区分と完全一致(ByVal value As String) As Boolean
        Return Mid(Trim("" & mJisya.集金代行会社_汎用_コード区分), 1, 1) = value
    End Function

    Public Overridable Function f_新規コードCheck_自社情報の汎用_新規コードと完全一致(ByVal value As String) As Boolean
        Return Mid(Trim("" & mJisya.集金代行会社_汎用_新規コード), 1, 1) = value
    End Function
#End Region

#Region "自社情報のチェック"
    Public Overridable Function f_IsDataOK_自社情報_委託者コード() As Boolean
        Dim s As String = Trim("" & mJisya.委託者コード)
        If "" = s Then
            s_Message(IIf(Isゆうちょ銀行, "事業主番号", "委託者コード") & "を入力してください。")
            Return False
        End If
        If 10 < Len(s) OrElse Not fc.s文字関係.Is全部数字(f_半角(s)) Then
            s_Message(IIf(Isゆうちょ銀行, "事業主番号", "委託者コード") & "は数字10桁以内で入力してください。")
            Return False
        End If
        Return True
    End Function

    Public Overridable Function f_IsDataOK_自社情報_委託者名_上() As Boolean
        Dim s As String = Trim("" & mJisya.委託者名上)
        If "" = s Then
            s_Message(IIf(Isゆうちょ銀行, "事業主名", "委託者名") & "(上)を入力してください。")
            Return False
        End If
        Return f_IsDataOK_カナ(s, 20, IIf(Isゆうちょ銀行, "事業主名", "委託者名") & "(上)")
    End Function

    Public Overridable Function f_IsDataOK_自社情報_委託者名_下() As Boolean
        Dim s As String = Trim("" & mJisya.委託者名下)
        If "" = s Then Return True
        Return f_IsDataOK_カナ(s, 20, IIf(Isゆうちょ銀行, "事業主名", "委託者名") & "(下)")
    End Function

    Public Overridable Function f_IsDataOK_自社情報_取引銀行番号() As Boolean
        If Isゆうちょ銀行 Then Return True  '9900 固定
        Dim s As String = Trim("" & mJisya.取引銀行番号)
        If Not fc.s文字関係.Is全部数字(s) OrElse 4 <> Len(s) Then
            s_Message("取引銀行番号は数字4桁で入力してください。")
            Return False
        End If
        Return True
    End Function

    Public Overridable Function f_IsDataOK_自社情報_取引銀行名_カナ() As Boolean
        If Isゆうちょ銀行 Then Return True
        Dim s As String = Trim("" & mJisya.取引銀行名)
        If "" = s Then
            s_Message("取引銀行名(カナ)を入力してください。")
            Return False
        End If
        Return f_IsDataOK_カナ(s, 15, "取引銀行名")
    End Function

    Public Overridable Function f_IsDataOK_自社情報_取引支店番号() As Boolean
        Dim s As String = Trim("" & mJisya.取引支店番号)
        If Not fc.s文字関係.Is全部数字(s) OrElse 3 <> Len(s) Then
            s_Message(IIf(Isゆうちょ銀行, "口座記号", "取引支店番号") & "は数字3桁で入力してください。")
            Return False
        End If
        Return True
    End Function

    Public Overridable Function f_IsDataOK_自社情報_取引支店名_カナ() As Boolean
        If Isゆうちょ銀行 Then Return True
        Dim s As String = Trim("" & mJisya.取引支店名)
        If "" = s Then
            s_Message("取引支店名(カナ)を入力してください。")
            Return False
        End If
        Return f_IsDataOK_カナ(s, 15, "取引支店名")
    End Function

    Public Overridable Function f_IsDataOK_自社情報_預金科目() As Boolean
        If Isゆうちょ銀行 Then Return True
        Dim i As Integer = fc.ToInt(mJisya.預金科目, False)
        If 1 <> i AndAlso 2 <> i Then
            s_Message("預金科目を選択してください。")
            Return False
        End If
        Return True
    End Function

    Public Overridable Function f_IsDataOK_自社情報_口座番号() As Boolean
        Dim s As String = Trim("" & mJisya.口座番号)
        If Not fc.s文字関係.Is全部数字(s) OrElse 7 < Len(s) Then
            s_Message("口座番号は数字7桁以内で入力してください。")
            Return False
        End If
        Return True
    End Function

    Public Overridable Function f_IsDataOK_自社情報_振替日() As Boolean
        If mJisya.振替日 < 1 OrElse 31 < mJisya.振替日 Then
            s_Message("振替日を1～31で入力してください。")
            Return False
        End If
        Return True
    End Function

    Public Overridable Function f_IsDataOK_自社情報_汎用_コード区分() As Boolean
        Return True
    End Function
    Public Overridable Function f_IsDataOK_自社情報_汎用_新規コード() As Boolean
        Return True
    End Function
    Public Overridable Function f_IsDataOK_自社情報_汎用_顧客番号14桁() As Boolean
        Return True
    End Function

    Protected Function f_IsDataOK_カナ(ByVal s As String, ByVal i桁 As Integer, ByVal i項目名 As String) As Boolean
        Dim w As String = cV4_データ_売掛入金.Convert一部の有効な文字列(f_半角(s))
        Dim n As Integer = cV4_データ_売掛入金.Find全銀フォーマット上での無効な文字(w)
        If 0 < n Then
            s_Message(i項目名 & "に使用できない文字が含まれています。 - " & n & " 文字目の「" & Mid(s, n, 1) & "」" & vbCr & "半角カナ・英大文字・数字で入力してください。")
            Return False
        End If
        If i桁 < fc.s文字関係.LenB(w) Then
            s_Message(i項目名 & "は半角" & i桁 & "文字以内で入力してください。")
            Return False
        End If
        Return True
    End Function

    ''' <summary>The caption for the generic agent's fixed upper 14 digits; "" for the other agents.</summary>
    Public Overridable Function f_Get自社情報_汎用_顧客番号14桁_名称() As String
        Return ""
    End Function

    ''' <summary>Shown when the agent is picked on the company screen.</summary>
    Public Overridable Sub s_インフォメーション_自社情報_集金代行業者選択時()
        If mIsメッセージ非表示 Then Return
        If Isゆうちょ銀行 Then
            MsgBox("ゆうちょ銀行の場合、利用者の金融機関コードは「9900」です。" & vbCr & "事業主番号と口座記号・口座番号を入力してください。", MsgBoxStyle.Information)
        ElseIf _pIs振替日は固定 Then
            MsgBox("「" & m業者.ToString & "」の振替日は " & _p自社情報_振替日1 & " 日に固定です。", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>True when the agent debits on its own fixed day (_p自社情報_振替日1).</summary>
    Public Overridable ReadOnly Property _pIs振替日は固定 As Boolean
        Get
            Return m業者 = en集金代行業者.株式会社シーエスエス
        End Get
    End Property

    Public Overridable ReadOnly Property _p自社情報_振替日1 As String
        Get
            If _pIs振替日は固定 Then Return "27"
            Return IIf(0 < mJisya.振替日, CStr(mJisya.振替日), "")
        End Get
    End Property
#End Region

#Region "ファイル名"
    Public Overridable ReadOnly Property _pIs自社情報_振替結果出力用Textファイル入力域を表示する As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>The request text's file name from the company setting, ".txt" when none is set.</summary>
    Public Overridable ReadOnly Property _pデフォルト_口座振替出力用Textのファイル名 As String
        Get
            If "" = Trim("" & mJisya.引落しファイル名) Then Return ".txt"
            Return Trim(mJisya.引落しファイル名)
        End Get
    End Property

    Public Overridable ReadOnly Property _pデフォルト_消込み用Textのファイル名 As String
        Get
            Return "*." & _pIs振替結果出力用Textファイルのデフォルト拡張子
        End Get
    End Property

    ''' <summary>The extension (without the dot) of the request text.</summary>
    Public Overridable ReadOnly Property _pIs振替結果出力用Textファイルのデフォルト拡張子 As String
        Get
            Dim s As String = _pデフォルト_口座振替出力用Textのファイル名
            If 0 < InStrRev(s, ".") AndAlso InStrRev(s, ".") < Len(s) Then Return Mid(s, InStrRev(s, ".") + 1)
            Return "txt"
        End Get
    End Property

    ''' <summary>The suggested request text name: the set name, or one made from the debit date.</summary>
    Public Overridable Function f_Make振替結果出力用Textファイル名() As String
        Dim s As String = _pデフォルト_口座振替出力用Textのファイル名
        If ".txt" = LCase(s) OrElse "" = s Then
            Dim d As Date = IIf(m振替年月日 = Date.MinValue, Now, m振替年月日)
            s = "口座振替_" & Format(d, "yyyyMMdd") & "." & _pIs振替結果出力用Textファイルのデフォルト拡張子
        End If
        Return s
    End Function

    ''' <summary>False, with a message, for a name the agent does not accept.</summary>
    Public Overridable Function f_Verify振替結果出力用Textファイル名(ByVal iファイル名 As String) As Boolean
        Dim s As String = Trim("" & iファイル名)
        If 0 < InStrRev(s, "\") Then s = Mid(s, InStrRev(s, "\") + 1)
        If "" = s OrElse "." = Left(s, 1) Then
            MsgBox("ファイル名を入力してください。", MsgBoxStyle.Exclamation)
            Return False
        End If
        Return True
    End Function
#End Region

#Region "利用者の顧客番号"
    ''' <summary>True when users carry a typed customer number (the user-basics screen shows its box).</summary>
    Public Overridable ReadOnly Property _pIs利用者基本画面_顧客番号枠_表示 As Boolean
        Get
            Return 0 < _p利用者基本_顧客番号_長さ
        End Get
    End Property

    ''' <summary>The length of a typed customer number; 0 when the number is made from the user key.</summary>
    Public Overridable ReadOnly Property _p利用者基本_顧客番号_長さ As Integer
        Get
            Return 0
        End Get
    End Property

    ''' <summary>"" when the typed number is fine (it may be adjusted in place), else the message.</summary>
    Public Overridable Function Check利用者基本_顧客番号(ByRef io顧客番号 As String) As String
        If 0 = _p利用者基本_顧客番号_長さ Then Return ""
        Dim s As String = UCase(Trim("" & io顧客番号))
        If "" = s Then Return "顧客番号を入力してください"
        If _p利用者基本_顧客番号_長さ < Len(s) OrElse 0 < cV4_データ_売掛入金.Find全銀フォーマット上での無効な文字(s, True, False) Then
            Return "顧客番号は英数字" & _p利用者基本_顧客番号_長さ & "桁以内で入力してください"
        End If
        io顧客番号 = s
        Return ""
    End Function

    ''' <summary>The user whose typed customer number is this one; an empty entry when none.</summary>
    Public Function Get入力顧客番号_利用者キャッシュ(ByVal i顧客番号 As String) As cCashRiyosya
        Dim s As String = Trim("" & i顧客番号)
        If "" <> s Then
            For Each r As cCashRiyosya In mCashManager.mRiyosya
                If r Is Nothing Then Continue For
                If s = Trim("" & r.顧客番号) Then Return r
            Next
        End If
        Return New cCashRiyosya
    End Function

    ''' <summary>The 20-character customer number written for a user.</summary>
    Protected Overridable Function f_Make顧客番号(ByVal i利用者 As cCashRiyosya) As String
        If _pIs利用者基本画面_顧客番号枠_表示 Then
            Return f_X(UCase("" & i利用者.顧客番号), 20)
        End If
        ' Edition digit (1 home care, 2 facility) and the number of the user key, e.g. "KY12" gives
        ' "10000000000000000012".
        Dim n As String = Mid("" & i利用者.PK_Key, 3)
        Return IIf(fc.Is施設系, "2", "1") & f_9(n, 19)
    End Function
#End Region

#Region "振替依頼Textの書き出し"
    Public Overridable Function f_Make口座自動引落し用Text出力_1ヘッダレコード() As String
        m出力用Text_件数 = 0
        m出力用Text_金額 = 0
        Dim s As String = "1"
        s &= "91"
        s &= "0"
        s &= _p出力用_委託者コード
        s &= f_X(mJisya.委託者名上, 20)
        s &= f_X(mJisya.委託者名下, 20)
        s &= Format(m振替年月日, "MMdd")
        If Isゆうちょ銀行 Then
            s &= "9900"
            s &= f_X("ﾕｳﾁﾖｷﾞﾝｺｳ", 15)
        Else
            s &= f_9(mJisya.取引銀行番号, 4)
            s &= f_X(mJisya.取引銀行名, 15)
        End If
        s &= f_9(mJisya.取引支店番号, 3)
        s &= f_X(IIf(Isゆうちょ銀行, "", mJisya.取引支店名), 15)
        s &= IIf(Isゆうちょ銀行, " ", f_9(fc.ToInt(mJisya.預金科目, False), 1))
        s &= f_9(mJisya.口座番号, 7)
        Return f_X(s, 120)
    End Function

    Public Overridable Function f_Make口座自動引落し用Text出力_2データレコード(ByVal i利用者 As cCashRiyosya, ByVal i金額 As Integer) As String
        m出力用Text_件数 += 1
        m出力用Text_金額 += i金額
        Dim s As String = "2"
        s &= f_9(i利用者.引落とし銀行番号, 4)
        s &= f_X(i利用者.引落とし銀行名_カナ, 15)
        s &= f_9(i利用者.引落とし銀行支店番号, 3)
        s &= f_X(i利用者.引落とし銀行支店名_カナ, 15)
        s &= Space(4)
        s &= f_9(fc.ToInt(i利用者.預金科目, False), 1)
        s &= f_9(i利用者.口座番号, 7)
        s &= f_X(i利用者.預金者名_カナ, 30)
        s &= f_9(CLng(i金額), 10)
        s &= f_Make新規コード(i利用者)
        s &= f_Make顧客番号(i利用者)
        s &= " "    '振替結果コードは空白
        Return f_X(s, 120)
    End Function

    Protected Overridable Function f_Make新規コード(ByVal i利用者 As cCashRiyosya) As String
        Dim c As String = Mid(Trim("" & i利用者.新規コード), 1, 1)
        If Not fc.s文字関係.Is全部数字(c) Then c = "0"
        Return c
    End Function

    Public Overridable Function f_Make口座自動引落し用Text出力_8トレーラレコード() As String
        Dim s As String = "8"
        s &= f_9(m出力用Text_件数, 6)
        s &= f_9(m出力用Text_金額, 12)
        Return f_X(s, 120)
    End Function

    Public Overridable Function f_Make口座自動引落し用Text出力_9エンドレコード() As String
        Return f_X("9", 120)
    End Function

    ''' <summary>The number of data records written so far, as text.</summary>
    Public Function p出力用Text_合計件数Text() As String
        Return CStr(m出力用Text_件数)
    End Function
#End Region

#Region "消込み用Textの読込み"
    Public Function f_Invoke消込み用Text_項目チェック_1ヘッダ部(ByVal iレコード As String) As Boolean
        Is消込みTextの処理中 = True
        Dim r = cV4_データ_売掛入金.f_Verify自動引落し振替用Textファイル_1_Header部(Me, 1, iレコード, True)
        If r.isチェックOK Then
            ' The debit date of the header should fall in the month or two after the month being
            ' cleared (yyyymm); otherwise the user is asked before going on.
            If 200001 <= m対象月_Int Then
                Dim d対象 As New Date(m対象月_Int \ 100, m対象月_Int Mod 100, 1)
                Dim mm As String = Mid(iレコード, 55, 2)
                If mm <> Format(d対象.AddMonths(1), "MM") AndAlso mm <> Format(d対象.AddMonths(2), "MM") Then
                    If MsgBoxResult.No = MsgBox("消込み用テキストの引落日(" & Mid(iレコード, 55, 4) & ")が対象月と合いません。" & vbCr & "続行しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) Then
                        AlertCancel = True
                        Return False
                    End If
                End If
            End If
        End If
        Return r.isチェックOK
    End Function

    ''' <summary>Reads one data record of a result text into the _p消込み用Text_ values; False for a malformed record.</summary>
    Public Function f_Invoke消込み用Text_項目チェック_2データ部(ByVal iレコード As String) As Boolean
        Dim s As String = "" & iレコード
        mF24D_引落金額 = Mid(s, 81, 10)
        m消込み_銀行コード = Mid(s, 2, 4)
        m消込み_銀行名_カナ = Mid(s, 6, 15)
        m消込み_支店コード = Mid(s, 21, 3)
        m消込み_支店名_カナ = Mid(s, 24, 15)
        m消込み_預金種目 = Mid(s, 43, 1)
        m消込み_口座番号 = Mid(s, 44, 7)
        m消込み_顧客番号 = Mid(s, 92, 20)
        m消込み_振替結果コード = Mid(s, 112, 1)
        If "2" <> Mid(s, 1, 1) Then Return False
        If Not fc.s文字関係.Is全部数字(mF24D_引落金額) Then Return False
        Return "" <> Trim(m消込み_顧客番号)
    End Function

    Public Function f_Invoke消込み用Text_項目チェック_8トレーラ部(ByVal iレコード As String, Optional ByVal i明細_リスト As List(Of String) = Nothing) As Boolean
        Is消込みTextの処理中 = True
        Dim i件数 As Integer = fc.ToInt(Mid(iレコード, 2, 6), False)
        If i明細_リスト IsNot Nothing Then i件数 = i明細_リスト.FindAll(Function(x) "2" = Mid(x, 1, 1)).Count
        Dim r = cV4_データ_売掛入金.f_Verify自動引落し振替用Textファイル_8_Trailer部(Me, 1, iレコード, i件数, True)
        Return r.isチェックOK
    End Function

    Public Function f_Invoke消込み用Text_項目チェック_9エンド部(ByVal iレコード As String) As Boolean
        Dim r = cV4_データ_売掛入金.f_Verify自動引落し振替用Textファイル_9_End部(1, iレコード, True)
        Return r.isチェックOK
    End Function

    Public ReadOnly Property _p消込み用Text_銀行コード As String
        Get
            Return m消込み_銀行コード
        End Get
    End Property
    Public ReadOnly Property _p消込み用Text_銀行名_カナ As String
        Get
            Return m消込み_銀行名_カナ
        End Get
    End Property
    Public ReadOnly Property _p消込み用Text_支店コード As String
        Get
            Return m消込み_支店コード
        End Get
    End Property
    Public ReadOnly Property _p消込み用Text_支店名_カナ As String
        Get
            Return m消込み_支店名_カナ
        End Get
    End Property
    Public ReadOnly Property _p消込み用Text_預金種目 As String
        Get
            Return m消込み_預金種目
        End Get
    End Property
    Public ReadOnly Property _p消込み用Text_口座番号 As String
        Get
            Return m消込み_口座番号
        End Get
    End Property
    Public ReadOnly Property _p消込み用Text_振替結果コード As String
        Get
            Return m消込み_振替結果コード
        End Get
    End Property

    ''' <summary>The user key ("KY000012") the customer number of the last data record read stands for.</summary>
    Public Overridable ReadOnly Property _p消込み用Text_FK_利用者を顧客番号から取得 As String
        Get
            If _pIs利用者基本画面_顧客番号枠_表示 Then
                Return Get入力顧客番号_利用者キャッシュ(m消込み_顧客番号).PK_Key
            End If
            Dim n As Integer = fc.ToInt(Mid(m消込み_顧客番号, 2), False)
            If 0 >= n Then Return ""
            Return "KY" + Format(n, "000000")
        End Get
    End Property

    Public Overridable ReadOnly Property _pIs居宅版_消込み用Text_顧客番号内のエディション情報から As Boolean
        Get
            If _pIs利用者基本画面_顧客番号枠_表示 Then Return False
            Return "1" = Mid(m消込み_顧客番号, 1, 1)
        End Get
    End Property

    Public Overridable ReadOnly Property _pIs施設版_消込み用Text_顧客番号内のエディション情報から As Boolean
        Get
            If _pIs利用者基本画面_顧客番号枠_表示 Then Return False
            Return "2" = Mid(m消込み_顧客番号, 1, 1)
        End Get
    End Property
#End Region

End Class
