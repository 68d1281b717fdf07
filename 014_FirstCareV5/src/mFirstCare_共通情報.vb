' Holds the current selections as module-level state shared across screens. The user, staff and
' office keys are not stored here. Their properties read and write the click keys of m利用者リスト,
' m職員リスト and m事業所リスト, and the user and office setters filter what they accept. Clear resets the
' string keys only.
Imports FCLib

Module mFirstCare_共通情報
    Public Selected金融機関Key As String = "" '暫定('2015.11.20')
    Public Selected基準年月 As Integer = 0 ' (2016.3.30 EDIT)

    Public Selected対象年月日 As Date ' (2017.9.9 ADD)
    Public Selected保険外サービス提供者Key As String = "" 'Add 2018.08.21
    Public Selected保険者Key As String = "" 'Add
    Public Selected保険外_更新Key As String = "" 'Add 2019.01.07
    Public Selected旧保険外_更新Key As String = "" 'Add
    Public サービス種類吹き出し_XY座標 As New _SS(Of Drawing.Point)(False) 'Add 2019.08.05

    Public Selectedプラン一覧用_基準年月日 As Date ' 2019.8.15
    Public Selected付帯サービス_基準年月日 As Date 'add 2019.3.20
    Public Selected担当職員管理_基準年月日 As Date 'add 2019.8.2
    Public Selected利用者請求_対象年月日 As Date ' 2020.9.18
    Public Selected加減算設定_サービス種類 As String = "" 'add 20200918
    Public Selected福祉用具Key As String = "" ' 20200201
    Public Selected最新計画書作成日 As String = "" 'add 2020.10.28
    ''' <summary>
    ''' Dates, Selected基準年月, Selected加減算設定_サービス種類 and the balloon coordinates keep their values
    ''' after Clear.
    ''' </summary>
    Public Sub Clear()
        Selected利用者Key = ""
        Selected金融機関Key = ""
        Selected職員Key = ""
        Selected事業所Key = ""
        Selected保険外サービス提供者Key = "" 'add 2018.8.22
        Selected保険者Key = "" 'add 2018.8.22
        Selected保険外_更新Key = ""
        Selected旧保険外_更新Key = ""
        Selected福祉用具Key = "" '20200201
        Selected最新計画書作成日 = "" 'add 2020.10.28
    End Sub

    Public Property Selected利用者Key As String
        Get
            Return m利用者リスト.mClick利用者_内部キー
        End Get
        Set(value As String)
            ' A non-empty value that does not start with "KY" is ignored without notice: "AB01"
            ' leaves the key unchanged, while "KY01" passes.
            If value <> "" AndAlso Mid(value, 1, 2) <> "KY" Then Exit Property
            ' 2016.07.10
            If m利用者リスト.mClick利用者_内部キー <> value Then
                m利用者リスト.mClick利用者_内部キー = value
                If value = "" Then
                    m利用者リスト.UnSelectRiyosyaList()
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' 2016.05.04
    ''' </summary>
    Public Property Selected職員Key As String
        Get
            Return m職員リスト.Click職員_内部キー
        End Get
        Set(value As String)
            ' No filtering here, unlike the user and office keys.
            m職員リスト.Click職員_内部キー = value
        End Set
    End Property
    Public Property Selected事業所Key As String
        Get
            Return m事業所リスト.Click事業所_内部キー
        End Get
        Set(value As String)
            ' The value is dropped unless fc.s文字関係.Is数値 accepts its first two characters.
            If fc.s文字関係.Is数値(Mid(value, 1, 2), True, True) = False Then Exit Property ' Add 2006.5.24
            m事業所リスト.Click事業所_内部キー = value
        End Set
    End Property

End Module
