' Drives the service-use assessment screen. The facility-name combo lists each cached service
' office that provides any of seven service indexes, with duplicate names removed. Selecting an
' office fills the postal code, address and phone from the office cache. A postal-code search on
' the facility zip control fills the address. bcInitCombo also gives count combos the values 1 to
' 10 when their Tag contains a known service name.
Imports FCLib

Public Class cガイドライン03_サービス利用
    Inherits Abstractアセスメント_ガイドライン

    Private WithEvents クライアントForm As fガイドライン03_サービス利用
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides ReadOnly Property 画面_クライアントForm As Form
        Get
            Return クライアントForm
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_利用者パネル As My利用者パネル
        Get
            Return クライアントForm.My利用者パネル1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_ガイドラインボタン As Myガイドラインボタン
        Get
            Return クライアントForm.Myガイドラインボタン1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_アセスメントSelectList As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmbアセスメント作成日
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_認定調査SelectList As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmb認定調査実施日
        End Get
    End Property
    Public Const DB_TBL_NAME As String = "T_アセスメント_ガイドライン03_サービス利用"

    Sub New()

        クライアントForm = New fガイドライン03_サービス利用

        AddHandler_Sub()
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        Dim items = MyBase.CreateControlList

        SetContextMenu(DB_TBL_NAME, items, "")
        mData = New cデータ_ガイドライン03_サービス利用(items, DB_TBL_NAME)
    End Sub

    Private mData As cデータ_ガイドライン03_サービス利用
    Public Overrides ReadOnly Property PropData As Abstractデータ_アセスメント_ガイドライン
        Get
            Return mData
        End Get
    End Property

    ''' <summary>
    ''' Only zip施設's Searched event is wired here, so the name test in the handler always passes for
    ''' this wiring.
    ''' </summary>
    Public Overrides Sub AddHandler_Sub()
        MyBase.AddHandler_Sub()

        AddHandler クライアントForm.zip施設.Searched, AddressOf クライアントForm_SearchedMyYubin
        AddHandler クライアントForm.cmb施設名.SelectedIndexChanged, AddressOf クライアントForm_cmb施設名Selected
    End Sub

    ''' <summary>
    ''' The address becomes city plus area in kanji, replacing any text already in the address box.
    ''' </summary>
    Private Sub クライアントForm_SearchedMyYubin(sender As MyYubin, addr As MyYubin.Yubin_Address)

        With クライアントForm
            If InStr(sender.Name, "施設") > 0 Then .txt施設_住所.Text = addr.CityKanji & addr.AreaKanji
        End With
    End Sub

    ''' <summary>
    ''' A combo that matches several of the blocks below is cleared and refilled each time, so the
    ''' last matching block decides its items.
    ''' </summary>
    Public Overrides Sub bcInitCombo(combo As ComboBox)
        MyBase.bcInitCombo(combo)

        If combo Is Nothing OrElse combo.Tag Is Nothing Then Exit Sub

        Dim tag As String = CType(combo.Tag, String)
        Dim Name As String = combo.Name

        Dim s() As String = Nothing

        '-----------------------------------------------
        With combo
            If InStr(tag, "施設名") > 0 Then
                .Items.Clear()
                ' The numbers are service indexes passed to TantoService. An office qualifies if
                ' any one of them is true.
                Dim idx() As Integer = {21,
                                        22,
                                        23,
                                        31,
                                        34,
                                        38,
                                        39}
                For Each jigyosyo In mCashManager.mJigyosyoJoho_V2
                    ' Offices that are Nothing, or that have an empty PK or an empty validity
                    ' flag, are skipped.
                    If jigyosyo Is Nothing OrElse jigyosyo.PK_サービス事業者 = "" OrElse jigyosyo.有効フラグ = "" Then Continue For
                    For Each idxx In idx
                        If jigyosyo.TantoService(idxx) Then
                            Dim k As Boolean = True
                            ' Deduplication is by display name: an office serving several listed
                            ' indexes is added only once. When two different offices share a name,
                            ' only the first is kept. Every existing item must be a cComboData for
                            ' this cast.
                            For Each avalu As cComboData In .Items
                                Dim com = avalu.表示テキスト情報(0)
                                If com.表示テキスト = jigyosyo.名称 Then k = False
                            Next
                            If k Then
                                .Items.Add(New FCLib.cComboData(jigyosyo.名称, jigyosyo.PK_サービス事業者))
                            End If
                        End If
                    Next
                Next
            End If

            ' Any Tag containing one of these substrings gets the counts 1 to 10, each with the
            ' same display text and key.
            Dim tags_If() = {"訪問介護",
            "訪問入浴介護",
"訪問看護",
"訪問リハビリ",
"居宅療養",
"通所介護",
"通所リハビリ",
"生活支援員",
"ふれあい",
"訪問食事",
"洗濯",
"移送",
"友愛",
"老人福祉",
"憩いの家",
"ガイドヘルパー",
"その他_回数_0",
"その他_回数_1",
"その他_回数_2",
"その他_回数_3"}
            For Each t In tags_If
                If InStr(tag, t) > 0 Then
                    .Items.Clear()
                    For i As Integer = 1 To 10
                        .Items.Add(New cComboData(i.ToString, i.ToString))
                    Next
                End If
            Next

            ' "認知症対応" is also part of "認知症対応型通所介護", so that Tag matches twice. It still ends with
            ' one list of 1 to 10, because each match clears first.
            Dim tags_if_2() = {"短期特養", "短期老健", "特定施設", "夜間対応型訪問介護", "認知症対応型通所介護", "小規模多機能型居宅介護", "認知症対応", "地域密着型特定施設入居者生活介護", "地域密着型介護老人福祉施設"}
            For Each t In tags_if_2
                If InStr(tag, t) > 0 Then
                    .Items.Clear()
                    For i As Integer = 1 To 10
                        .Items.Add(New cComboData(i.ToString, i.ToString))
                    Next
                End If
            Next


            ' This list and the two above produce identical items; they differ only in which Tag
            ' substrings they recognize.
            Dim tags_if_3 = {"福祉用具貸与", "福祉用具販売"}
            For Each t In tags_if_3
                If InStr(tag, t) > 0 Then
                    .Items.Clear()
                    For i As Integer = 1 To 10
                        .Items.Add(New cComboData(i.ToString, i.ToString))
                    Next
                End If
            Next

        End With
    End Sub

    ''' <summary>
    ''' Fills the facility contact fields from the cached office when the user picks one. Nothing
    ''' happens when the selection is cleared.
    ''' </summary>
    Private Sub クライアントForm_cmb施設名Selected(sender As Object, e As System.EventArgs)

        With クライアントForm
            If .cmb施設名.SelectedItem IsNot Nothing Then

                Dim jigyousyo As cCashJigyosyo
                ' SelectedItem must be a cComboData. Its 内部キー is the PK_サービス事業者 stored when the
                ' list was built.
                jigyousyo = mCashManager.Get_サービス事業所情報_PK_Key(CType(.cmb施設名.SelectedItem, cComboData).内部キー)

                .zip施設._My郵便番号 = jigyousyo.住所_郵便番号
                ' The address is city, then the two extra address parts, concatenated with no
                ' separator.
                .txt施設_住所.Text = jigyousyo.住所_市区町村 & jigyousyo.住所_その他 & jigyousyo.住所_その他2

                .MyTel_施設._My電話番号 = jigyousyo.TEL

            End If
        End With
    End Sub


    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function
End Class
