' Specializes the basic-information screen of the provided service plan for home-visit care
' (訪問介護), handing the base class the care-specific page buttons, print object, data object and
' user-cache field names. The constructor rearranges the form once. New-record creation can first
' prefill the form from the newest HA_訪問介護計画書TBL row for the selected user, running the base
' routine only when that import fails or is not requested. Deleting asks for confirmation, checks
' for a concurrent update, then deletes and clears. Saving adds a required creation-date check on
' top of the base validation.
Option Strict Off
Option Explicit On

Public Class c提供サービス計画書_基本情報_訪問介護計画書
    Inherits Abstract画面_提供サービス計画書_基本情報

    Sub New()
        '画面表示
        Set画面表示()
    End Sub

    Private Sub Set画面表示()
        Dim grp作成日 As String
        grp作成日 = "基本情報作成日"

        With クライアントForm

            .grp計画作成日.Text = grp作成日
            .lbl選択リスト.Text = grp作成日
            ' Puts the list label at the same horizontal position as the new-record button.
            .lbl選択リスト.Left = .btn新規.Left

            ' The helper-assign button is only ever made visible here, never hidden, and only with
            ' HA reference permission outside trial-button mode.
            If K_管理情報Provider.IsHA_参照権限 AndAlso FCLib.fc.Is体験版ボタン押下による体験版モード = False Then
                .btnヘルパーアサイン.Visible = True
            End If

        End With
        Show携帯TEL()
    End Sub

    Private Sub Show携帯TEL()
        With クライアントForm

            .lblTel支援事業所_携帯.Visible = True
            .tel支援事業所_携帯.Visible = True
            .lblTel緊急_携帯.Visible = True
            .tel緊急_携帯.Visible = True
            ' Swaps the Top values of the emergency mobile label and box with the landline ones,
            ' so the mobile fields take the landline's row and vice versa.
            Dim top As Integer
            top = .lblTel緊急_携帯.Top
            .lblTel緊急_携帯.Top = .lblTel緊急.Top
            .lblTel緊急.Top = top
            top = .tel緊急_携帯.Top
            .tel緊急_携帯.Top = .tel緊急.Top
            .tel緊急.Top = top
        End With
    End Sub

    ''' <summary>
    ''' Shared, so every instance of this screen in the process reads and writes one value.
    ''' </summary>
    Shared Property 訪問介護作成状況ComboLastSelectedIndex As Integer

    Public Overrides Function CreateMyページ切り替えボタン() As Abstract提供サービス計画書ページ切り替えボタン
        Return New My提供サービス計画書ページ切り替え_訪問介護
    End Function

    Public Overrides Function Create印刷クラスインスタンス() As Abstract印刷_サービス計画_提供サービス計画書
        ' The print object gets the selected user, the current view list, the selected index, the
        ' data and its PK_計画基準.
        Return New c提供サービス計画書_印刷_訪問介護(クライアントForm, mFirstCare_共通情報.Selected利用者Key, mViewList, mSelIndex, mData, mData.PK_計画基準)
    End Function

    Public Overrides Function Create基本情報データインスタンス() As Abstractデータ_提供サービス計画書_基本情報v5
        Return New cデータ_提供サービス計画書_基本情報_訪問介護
    End Function

    Public Overrides Sub Create基本情報データインスタンスWithItemData(itemList As List(Of cItemData))
        ' Replaces myData with data built from the item list for table T_サービス計画_提供_基本情報.
        myData = New cデータ_提供サービス計画書_基本情報_訪問介護(itemList, "T_サービス計画_提供_基本情報")
    End Sub

    ''' <summary>
    ''' Set only by Create基本情報データインスタンスWithItemData and exposed through mData; Create基本情報データインスタンス
    ''' returns a fresh object without storing it here.
    ''' </summary>
    Dim myData As cデータ_提供サービス計画書_基本情報_訪問介護

    Public Overrides ReadOnly Property mData As Abstractデータ_提供サービス計画書_基本情報v5
        Get
            Return myData
        End Get
    End Property

    Public Overrides Function サービス種類() As en.サービス種類
        Return en.サービス種類.訪問介護
    End Function

    ''' <summary>
    ''' Routes the base class's per-screen combo index to the shared property above.
    ''' </summary>
    Public Overrides Property 作成状況ComboLastSelectedIndex As Integer
        Get
            Return 訪問介護作成状況ComboLastSelectedIndex
        End Get
        Set(value As Integer)
            訪問介護作成状況ComboLastSelectedIndex = value
        End Set
    End Property

    Public Overrides ReadOnly Property 利用者キャッシュ最新作成日フィールド名 As String
        Get
            Return "訪問介護計画書_最終更新日"
        End Get
    End Property

    Public Overrides ReadOnly Property 利用者キャッシュ最新作成番号フィールド名 As String
        Get
            Return "訪問介護計画書_最新作成番号"
        End Get
    End Property

    ''' <summary>
    ''' 新規作成
    ''' </summary>
    Public Overrides Sub 新規作成時の処理()

        Dim result As Boolean = False

        ' The flag is recorded before the import is tried and reset to False if it fails, so the
        ' base routine then runs as a plain new record.
        myData._Isヘルパーアサイン引継ぎ = Isヘルパーアサインから引継ぎ

        'ヘルパーアサイン読み込み
        If Isヘルパーアサインから引継ぎ Then
            result = Setヘルパーアサインデータ()
            If result Then
                ' On a successful import the base new-record routine is skipped entirely.
                Return
            Else
                myData._Isヘルパーアサイン引継ぎ = False
            End If
        End If

        MyBase.新規作成時の処理()

    End Sub

    ''' <summary>
    ''' ヘルパーアサインデータ取込み
    ''' </summary>
    Private Function Setヘルパーアサインデータ() As Boolean
        Dim ha As FCLib.cAdo
        ' Quotes in the user key are doubled for the filter, and rows are ordered by seq number
        ' descending so element 0 is the newest.
        Dim al As New FCLib.SelectAll( _
                                       "HA_訪問介護計画書TBL", _
                                       String.Format("[FK_利用者] = '{0}'", Replace(CStr(mFirstCare_共通情報.Selected利用者Key), "'", "''")), _
                                       "[サービス計画書seq番号] DESC", _
                                       Nothing)
        ' Nothing when the user has no rows, which leads to the message and a False result.
        ha = al.ElementAtOrDefault(0)

        If ha Is Nothing Then
            MsgBox("ヘルパーアサインで作成された以下の情報がありません。" & vbCrLf & _
                   "　・基本情報" & vbCrLf & _
                   "　・利用者状況記録" & vbCrLf & _
                   "　・訪問介護計画書" & vbCrLf & vbCrLf & _
                    "新規で作成します。")
            Return False
        End If

        myData._ヘルパーアサイン引継ぎSEQ番号 = ha.GetInt("サービス計画書seq番号")

        With クライアントForm
            .txt被保険者番号.Text = ha.GetString("被保険者番号")
            .zip本人._My郵便番号 = ha.GetString("郵便番号")
            ' Prefecture and city are blanked and the whole address goes into 住所１.
            .hist都道府県_本人連絡先._Myデータ取得または設定 = ""
            .hist市区町村_本人連絡先._Myデータ取得または設定 = ""
            .txt住所１_本人連絡先.Text = ha.GetString("住所")
            .MyTel1._My電話番号 = ha.GetString("TEL")
            ' Left cuts the text to the box's MaxLength, e.g. a 25-character name with MaxLength
            ' 20 keeps its first 20 characters.
            .cmb緊急_氏名.ComboBox1.Text = Left(ha.GetString("連絡先"), .cmb緊急_氏名.ComboBox1.MaxLength)
            .cmb緊急_続柄.ComboBox1.Text = Left(ha.GetString("連絡先関係"), .cmb緊急_続柄.ComboBox1.MaxLength)
            .zip緊急._My郵便番号 = ha.GetString("連絡先郵便番号")
            .hist都道府県_緊急._Myデータ取得または設定 = ""
            .hist市区町村_緊急._Myデータ取得または設定 = ""
            .txt緊急住所.Text = Left(ha.GetString("連絡先住所"), .txt緊急住所.MaxLength)
            .tel緊急._My電話番号 = ha.GetString("連絡先TEL")
            .cmb支援事業所名.Text = ha.GetString("支援事業者名")
            .cmb担当ケアマネ.ComboBox1.Text = ha.GetString("担当ケアマネ氏名")
            .tel支援事業所._My電話番号 = ha.GetString("担当ケアマネTEL")
            .Cmb要介護度.Text = ha.GetString("要介護度")
            ' Joins insurer number and name with one space, e.g. "123456 Name".
            .cmb保険者.Text = ha.GetString("保険者番号") & " " & ha.GetString("保険者名")
            .Date有効FROM._My日付 = ha.GetDate("認定の有効期間_開始")
            .Date有効TO._My日付 = ha.GetDate("認定の有効期間_終了")
            ' The creation date comes from NewDate, not from the HA row.
            .DateS計画変更日._My日付 = NewDate
            .MyHistoryCombo1.ComboBox1.Text = ha.GetString("主治医機関")
            .hist主治医師名.ComboBox1.Text = Left(ha.GetString("主治医"), .hist主治医師名.ComboBox1.MaxLength)
            ' Doctor fields the HA row does not carry are cleared.
            .TextBox11.Text = ""
            .tel主治医._My電話番号 = ha.GetString("主治医TEL")
            .fax主治医._My電話番号 = ""
            .zip主治医._My郵便番号 = ""
            .hist都道府県_主治医._Myデータ取得または設定 = ""
            .hist市区町村_主治医._Myデータ取得または設定 = ""
            .txt住所１_主治医.Text = ""

        End With

        Return True
    End Function

    ''' <summary>
    ''' レコード削除
    ''' </summary>
    Public Overrides Sub Click_削除ボタン(sender As Object, e As System.EventArgs)

        Dim result As MsgBoxResult
        result = MsgBox("削除しますか？" & vbCrLf & "削除すると、指定の基本情報に対して作成した記録がすべて同時に削除されます。" & vbCrLf & vbCrLf & _
                              "・訪問介護計画書" & vbCrLf & "・訪問介護指示書" & vbCrLf & "・訪問介護評価書" & vbCrLf & vbCrLf & _
                              "削除後は元の状態に戻すことはできません。よろしいですか？", MsgBoxStyle.YesNo)

        Select Case result

            Case MsgBoxResult.No

                '処理終了
                Exit Sub

            Case MsgBoxResult.Yes
                Dim mKosin As String = ""
                Dim mTimeS As New Date

                ' The PC and time shown in message 1812 are read from mKosin and mTimeS after this
                ' check.
                If Is他のユーザにすでに更新されているかのチェック(mKosin, mTimeS) Then
                    PropMsg.Show("1812", MsgBoxStyle.OkOnly, _
                                    String.Format("更新したPC[ {0} ], 更新時間：{1}", mKosin, FCLib.fc.d日付関係.和暦YMDHM(mTimeS)))
                    Exit Sub
                End If

                If InvokeDeleteData() Then
                    ' The screen is cleared only when the delete reports success.
                    InvokeClearData()
                End If
        End Select

        ' Reached after the Yes branch whether or not the delete succeeded; the list is reselected
        ' at index 0, or -1 when empty.
        If Not IsUpdate Then
            mSelIndex = 0
            クライアントForm_Myプログラム開始()

            画面_DataSelectList.SelectedIndex = FCLib.fc.ToInt(IIf(画面_DataSelectList.Items.Count > 0, 0, -1).ToString, True)
        End If

    End Sub

    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        '基本情報作成日が未入力の場合更新不可とする。
        If MyBase.IsDataOK(isNew) Then

            ' Runs only after base validation passes; an unset Date equals Nothing and blocks
            ' saving.
            If クライアントForm.DateS計画変更日._My日付 = Nothing Then
                MsgBox("作成日が未入力です。")
                Return False
            End If

            Return True
        End If

        Return False
    End Function

End Class
