' Builds the initial-values registration screen for the M_初期値情報 table. The constructor first reads
' the login user's rights and the licence flags, and uses them to remove or rearrange tabs, groups
' and service-type codes on the form. Only then does it initialise combos, hide controls and add
' handlers. Next it builds the item list from the finished controls and creates mData from that
' list, so later steps that read mData must come after that point. Value changes go to the FCP連携
' user control first, then to the base handler. isサービス種類OK decides whether a non-insurance service
' record applies to a given service-type code.
Imports FCLib

Partial Public Class c登録_初期値情報画面
    Inherits c画面_基本

    ''' <summary>
    ''' Passed with the item list into cデータ_登録_初期値情報 when the constructor creates mData.
    ''' </summary>
    Public Const DB_TBL_NAME As String = "M_初期値情報"

    ''' <summary>
    ''' Default filter: it selects only rows whose 更新キー is not null.
    ''' </summary>
    Private mFindStr As String = "[更新キー] Is Not Null"
    Private mKey1 As String = ""
    Private mKey2 As String = ""
    Private mKey3 As String = ""
    Private mKey4 As String = ""
    Private mOrderStr As String = ""


    Private mCmb分類_居宅List() As ComboBox
    Private mCmbサービス種類_居宅List() As ComboBox
    Private mCmb分類_予防List() As ComboBox
    Private mCmbサービス種類_予防List() As ComboBox

    Private mCmb分類_居宅List_201910() As ComboBox
    Private mCmbサービス種類_居宅List_201910() As ComboBox
    Private mCmb分類_予防List_201910() As ComboBox
    Private mCmbサービス種類_予防List_201910() As ComboBox

    ''' <summary>
    ''' Each jagged array starts as one row holding a single Nothing, so the outer array and its
    ''' first row exist from construction onward.
    ''' </summary>
    Private mCmb全サービス種類_分類_居宅List()() As ComboBox = New ComboBox(0)() {New ComboBox() {Nothing}}
    Private mCmb全サービス種類_サービス種類_居宅List()() As ComboBox = New ComboBox(0)() {New ComboBox() {Nothing}}
    Private mCmb全サービス種類_分類_予防List()() As ComboBox = New ComboBox(0)() {New ComboBox() {Nothing}}
    Private mCmb全サービス種類_サービス種類_予防List()() As ComboBox = New ComboBox(0)() {New ComboBox() {Nothing}}

    Private mCmb全サービス種類_分類_居宅List_201910()() As ComboBox = New ComboBox(0)() {New ComboBox() {Nothing}}
    Private mCmb全サービス種類_サービス種類_居宅List_201910()() As ComboBox = New ComboBox(0)() {New ComboBox() {Nothing}}
    Private mCmb全サービス種類_分類_予防List_201910()() As ComboBox = New ComboBox(0)() {New ComboBox() {Nothing}}
    Private mCmb全サービス種類_サービス種類_予防List_201910()() As ComboBox = New ComboBox(0)() {New ComboBox() {Nothing}}


    ''' <summary>
    ''' Holds "73" three times. In the composite edition the constructor rewrites 73 to 77 and 68 to
    ''' 79, then appends one more "77".
    ''' </summary>
    Private mサービス種類List() As String = New String() {"11", "A1", "A2", "A3", "A4", "12", "13", "14", "15",
                                                          "A5", "A6", "A7", "A8", "16", "17", "71", "72", "31",
                                                          "76", "78", "73", "73", "73", "68"}


    Private mChk記録系_外出外泊画面で経過記録へ反映 As CheckBox
    Private mChk記録系_バイタル画面で経過記録へ反映 As CheckBox
    Private mChk記録系_排泄管理画面で経過記録へ反映 As CheckBox

    ''' <summary>
    ''' Flags the class keeps for suppressing combo and check-box event handling.
    ''' </summary>
    Private mIsIgnoreComboEvent As Boolean
    Private mIsIgnoreCheckBoxEvent As Boolean

#Region "機能訓練記録設定"

    Private m15通所介護_個別機能訓練加算_事業所情報_体制値 As String
    Private m78通所介護_個別機能訓練加算_事業所情報_体制値 As String

#End Region

    Private mStr医療訪問日記号区分 As String


    '消費税更新者からApp.configでの設定に移動したもの
    Private m消費税_端数処理_変更前 As String = ""

    ''' <summary>FCP連携の項目を表示するか否か</summary>
    Private ReadOnly mFCP連携Visible As Boolean
    ''' <summary>
    ''' Being ReadOnly, it can be set only in the constructor, and it stays False unless
    ''' mFCP連携Visible is True.
    ''' </summary>
    Private ReadOnly mFCP連携Editable As Boolean


#Region "通所日付別設定"

    Private m通所日付別タブ_Index As Integer
    Private m通所日付別タブ_ページ As TabPage
    Private mIs初期フラグ_通所日付別設定 As Boolean
    Private mPublic変数_Prefix As String = "通所日付別設定_表示有無_"
    Private mDic表示有無_通所日付別設定 As Dictionary(Of String, List(Of System.Reflection.FieldInfo)) = New Dictionary(Of String, List(Of System.Reflection.FieldInfo))

#End Region

#Region "経過記録初期値転記"
    Private m機能訓練ノード名 As String = "機能訓練記録"
    Private mIs画面切替え直前 As Boolean = False

#End Region


#Region "コンストラクタ"

    Public Sub New()

        クライアントForm = New f登録_初期情報画面

        ' The right defaults to True. Only a user who is neither "admin" nor a user admin, and
        ' whose staff record has Is権限_FCP連携 False, loses it.
        Dim wFCP連携権限 As Boolean = True
        If PropRes.LoginUserId = "admin" OrElse PropRes.IsUserAdmin Then
            'ok
        Else
            If mCashManager.Get職員情報(PropRes.LoginUserId).Is権限_FCP連携 = False Then
                wFCP連携権限 = False
            End If
        End If

        'FCP連携
        mFCP連携Visible = K_管理情報Provider.IsFCP連携() AndAlso wFCP連携権限
        ' Visibility already requires the right, so this makes the field editable exactly when it
        ' is visible.
        If mFCP連携Visible Then mFCP連携Editable = wFCP連携権限
        クライアントForm.chkFCP連携利用.Enabled = mFCP連携Editable


        ' When TMS upload is licensed, the TMS controls follow the stored link settings and
        ' chkCsuApi gets its handler; otherwise the whole TMS tab is removed.
        If m認証.IsTMSアップロード Then
            クライアントForm.lblTree_1.Visible = mCashManager.m初期値情報.TMSと利用者情報の連携を行う
            クライアントForm.lblTree_2.Visible = mCashManager.m初期値情報.TMSと利用者情報の連携を行う
            クライアントForm.chkCsuApi.Checked = mCashManager.m初期値情報.TMSと利用者情報の連携を行う
            クライアントForm.chkCsuApi_Sub.Visible = mCashManager.m初期値情報.TMSと利用者情報の連携を行う
            クライアントForm.chkCsuApi_Sub.Checked = mCashManager.m初期値情報.TMSと利用者情報の連携を行う_新規登録

            AddHandler クライアントForm.chkCsuApi.CheckedChanged, AddressOf chkCsuApi_CheckedChanged
        Else
            クライアントForm.TabControl1.TabPages.Remove(クライアントForm.TabPageTMS)
        End If

        If mFCP連携Visible Then

        Else
            クライアントForm.TabControl1.TabPages.Remove(クライアントForm.TabPageFCP連携)
        End If

        With クライアントForm.zTab_共通
            If fc_.Is居宅介護支援のみ Then
                .TabPages.Remove(クライアントForm.tabPageバイタル)
                .TabPages.Remove(クライアントForm.tabPage食事関係)
            End If
        End With

        With クライアントForm
            If Fc.Is小規模多機能版_認証済み Then
                .GroupBox15.Visible = False
                With .TabControl1
                    Dim wCnt As Integer
                    Dim wTabPage As TabPage
                    Dim wRetu As Boolean
                    For wCnt = .TabPages.Count - 1 To 0 Step -1
                        wTabPage = .TabPages(wCnt)
                        wRetu = True
                        If InStr(wTabPage.ToString, "介護支援", vbBinaryCompare) > 0 Then
                            wRetu = False
                        Else
                            If InStr(wTabPage.ToString, "小規模", vbBinaryCompare) > 0 Then
                                wRetu = False
                            End If
                            If InStr(wTabPage.ToString, "共　　通", vbBinaryCompare) > 0 Then
                                wRetu = False
                            End If
                            If InStr(wTabPage.ToString, "TMS関係", vbBinaryCompare) > 0 Then
                                wRetu = False
                            End If
                        End If
                        If wRetu = True Then
                            .TabPages.RemoveAt(wCnt)
                        End If
                    Next
                End With
                If fc_.Is複合型サービス版_認証済み Then
                    Dim Index As Integer
                    For Index = 0 To mサービス種類List.Length - 1
                        '73 -> 77、68 -> 79
                        If "73" = mサービス種類List(Index) Then
                            mサービス種類List(Index) = "77"
                        ElseIf "68" = mサービス種類List(Index) Then
                            mサービス種類List(Index) = "79"
                        End If
                    Next


                    ' ReDim Preserve with the current Length as the new upper bound grows the
                    ' array by one, for example from 24 to 25 elements. The existing elements are
                    ' kept and "77" goes into the new last slot, so the list then holds "77" four
                    ' times.
                    ReDim Preserve mサービス種類List(mサービス種類List.Length)
                    mサービス種類List(mサービス種類List.Length - 1) = "77"
                End If
            End If

            .GroupBox67.Visible = False
            .zBase高齢者住宅版_経過記録への反映オプション.Visible = False

            If Fc.Is高齢者住宅版_認証済み Then
                DisplaySetting高齢者住宅版()
            End If

            If m認証.Is医療訪問看護 Then
                'ok
            Else
                With .TabControl4
                    Dim wCnt As Integer
                    Dim wTabPage As TabPage
                    ' Same backward removal: without the medical home-nursing licence, every
                    ' TabControl4 page whose text contains 医療 is removed.
                    For wCnt = .TabPages.Count - 1 To 0 Step -1
                        wTabPage = .TabPages(wCnt)
                        If InStr(wTabPage.ToString, "医療", vbBinaryCompare) > 0 Then
                            .TabPages.RemoveAt(wCnt)
                        End If
                    Next
                End With
            End If

            If fc_.Is複合型サービス版_認証済み Then
                'ok
            Else
                .grp事業開始時支援加算.Visible = False

                If Fc.Is小規模多機能版_認証済み Then
                    ' Moves the small-multi group into the space left by the hidden group, and
                    ' likewise grb小規模_予防 below.
                    .grp小規模_介護.Left = .grp事業開始時支援加算.Left
                End If

                .GroupBox37.Visible = False
                .grb小規模_予防.Left = .GroupBox37.Left
            End If

            .gb居宅介護支援_包括請求.Visible = m認証.Is包括支援版

        End With

        '初期化
        initCombo()

        'コントロール隠し
        初期処理前_コントロール非表示()

        'イベントハンドラの追加
        AddHandler_Sub()

        '画面項目の設定
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        '項目名とコントロールの対で使用するので、コントロールを生成してから項目名を生成する
        Dim wItemList As List(Of cItemData) = MyBase.CreateControlList()
        If mFCP連携Visible Then
            クライアントForm.ucFCP連携.ItemDataList = CreateControlList(クライアントForm.ucFCP連携)
        End If
        ' mData must exist before the standard-assessment check below reads
        ' mData.標準アセスメント_表示モード制御.
        mData = New cデータ_登録_初期値情報(wItemList, DB_TBL_NAME)


        '項目表示非表示設定
        disp選択方式()


        With クライアントForm
            '数値項目へのセット
            .myNum係数_暫定要介護.TextBox1.MaxLength = 3
            .myNum係数_暫定要介護.BackColor = Color.White
            .myNum係数_全要支援.TextBox1.MaxLength = 3
            .myNum係数_全要支援.BackColor = Color.White
            .txtNum週当たりの常勤勤務時間数.TextBox1.MaxLength = 4
            .txtNum週当たりの常勤勤務時間数.BackColor = Color.White
            .num介護経過読込み件数.TextBox1.MaxLength = 2
            .num介護経過読込み件数.BackColor = Color.White

            .numA4よこ_左位置.TextBox1.MaxLength = 1
            .numA4よこ_左位置.BackColor = Color.White
            .numA4よこ_上位置.TextBox1.MaxLength = 1
            .numA4よこ_上位置.BackColor = Color.White
            .numA4たて_左位置.TextBox1.MaxLength = 1
            .numA4たて_左位置.BackColor = Color.White
            .numA4たて_上位置.TextBox1.MaxLength = 1
            .numA4たて_上位置.BackColor = Color.White

            dlg日常業務_FAX連絡票_ロゴ設定.Set設定状況(クライアントForm.Label282)

            ''出力する帳票選択タブを削除★★★
            .GroupBox69.Visible = False

            '予防給付タブを削除★★★
            .GroupBox118.Visible = False

            ' GroupBox69 and GroupBox118 were hidden just above for every edition, so this branch
            ' must come after that code to show them again in the composite edition.
            If fc_.Is複合型サービス版_認証済み Then
                .小規模多機能.Text = "看護小規模多機能"

                .TabPage18.Parent.Controls.Remove(.TabPage18)

                .grp小規模_介護.Width = 355
                .Label介護訪問.Text = "訪問(介護)"
                .cmb小規模_介護_訪問.Left = 163

                '出力する帳票選択タブを削除★★★
                .GroupBox69.Visible = True
                '予防給付タブを削除★★★
                .GroupBox118.Visible = True
            End If

        End With

        With クライアントForm
            ' These two pages are removed for every edition by detaching them from their parent
            ' container.
            .予防給付.Parent.Controls.Remove(.予防給付)

            .TabPage8.Parent.Controls.Remove(.TabPage8)
        End With

        '標準アセスメント表示モード変更をTrueのみOFFにできるようにする　　2015/05/22
        If mData.標準アセスメント_表示モード制御 = False Then
            クライアントForm.chk標準アセスメント_表示モード変更.Enabled = False
        End If

        check事業所情報あり_なしによるチェック(True, Nothing)

        'FCP連携
        SetFCP連携Visible()


        '賃金計算締め方式の表示を設定するためのイベントを呼び出す
        クライアントForm_chk賃金計算締め日基準_CheckedChanged(クライアントForm.chk賃金計算締め日基準, System.EventArgs.Empty)

    End Sub
#End Region

    ''' <summary>
    ''' When the FCP連携 control is editable it sees the change first. If it reports cancel through
    ''' wCancel, the base handler is skipped.
    ''' </summary>
    Public Overrides Sub Event_値変更(sender As Object, e As System.EventArgs)
        '一括数項目の値変更チェック
        If mFCP連携Editable Then
            Dim wCancel As Boolean
            クライアントForm.ucFCP連携.HandleParent値変更(sender, wCancel)
            If wCancel Then Exit Sub
        End If
        '通常の項目の値変更チェック
        MyBase.Event_値変更(sender, e)
    End Sub

    ''' <summary>
    ''' Called from the constructor before CreateControlList. It binds the three record check boxes,
    ''' shows only the outing one and hides the other two.
    ''' </summary>
    Private Sub DisplaySetting高齢者住宅版()
        With クライアントForm
            .zBase高齢者住宅版_経過記録への反映オプション.Visible = True

            mChk記録系_外出外泊画面で経過記録へ反映 = .CheckBox56
            mChk記録系_バイタル画面で経過記録へ反映 = .CheckBox54
            mChk記録系_排泄管理画面で経過記録へ反映 = .CheckBox57

            mChk記録系_外出外泊画面で経過記録へ反映.Visible = True
            mChk記録系_バイタル画面で経過記録へ反映.Visible = False
            mChk記録系_排泄管理画面で経過記録へ反映.Visible = False

            ' Each Tag is a comma-separated descriptor that names a column, its type and its
            ' length. All three assignments are guarded by a check on the outing check box only.
            If mChk記録系_外出外泊画面で経過記録へ反映 IsNot Nothing Then mChk記録系_外出外泊画面で経過記録へ反映.Tag = "外出外泊画面_経過記録へ反映しない,varchar,1,反"
            If mChk記録系_外出外泊画面で経過記録へ反映 IsNot Nothing Then mChk記録系_バイタル画面で経過記録へ反映.Tag = "バイタル画面_経過記録へ反映しない,varchar,1,反"
            If mChk記録系_外出外泊画面で経過記録へ反映 IsNot Nothing Then mChk記録系_排泄管理画面で経過記録へ反映.Tag = "排泄管理画面_経過記録へ反映しない,varchar,1,反"

            .GroupBox67.Visible = True
        End With
    End Sub

    Private Function isサービス種類OK(ByVal hd As cデータ_登録_保険外サービスBase,
                                       ByVal syurui As String) As Boolean
        ' No record means the service type is not allowed.
        If hd Is Nothing Then
            isサービス種類OK = False
            Exit Function
        End If

        If hd.有効フラグ = False Then
            isサービス種類OK = False
        ElseIf Mid(hd.介護保険サービス種類との関連, 1, 1) = "1" Then
            isサービス種類OK = False
        Else
            ' 総合事業 codes bypass the table below. 訪問型 codes use the type-11 flag and 通所型 codes use
            ' the type-15 flag; any other 総合事業 code leaves the function at its default False.
            If c請求_基本.Is総合事業サービス種類(syurui) Then
                If c請求_基本.is総合事業_訪問型(syurui) Then
                    isサービス種類OK = hd.種類11_訪問介護     ' = "11"
                Else
                    If c請求_基本.is総合事業_通所型(syurui) Then
                        isサービス種類OK = hd.種類15_通所介護
                    End If
                End If

                Exit Function
            End If

            ' The array position equals the numeric service code, from 0 to 79. Codes without a
            ' matching flag on the record are fixed at False.
            Dim wAryA() As Boolean =
                {False,        '00
                 False,        '01
                 False,        '02
                 False,        '03
                 False,        '04
                 False,        '05
                 False,        '06
                 False,        '07
                 False,        '08
                 False,        '09
                 False,        '10
                 hd.種類11_訪問介護,
                 hd.種類12_訪問入浴,
                 hd.種類13_訪問看護,
                 hd.種類14_訪問リハ,
          hd.種類15_通所介護,
          hd.種類16_通所リハ,
          hd.種類17_用具貸与,
          False,        '18
          False,        '19
          False,        '20
          False,        '21
          False,        '22
          False,        '23
          False,        '24
          False,        '25
          False,        '26
          False,        '27
          False,        '28
          False,        '29
          False,        '30
          hd.種類31_療養指導,
          False,        '32
          False,        '33
          False,        '34
          False,        '35
          False,        '36
          False,        '37
          False,        '38
          False,        '39
          False,        '40
          False,        '41
          False,        '42
          False,        '43
          False,        '44
          False,        '45
          False,        '46
          False,        '47
          False,        '48
          False,        '49
          False,        '50
          False,        '51
          False,        '52
          False,        '53
          False,        '54
          False,        '55
          False,        '56
          False,        '57
          False,        '58
          False,        '59
          False,        '60
          False,        '61
          False,        '62
          False,        '63
          False,        '64
          False,        '65
          False,        '66
          False,        '67
          hd.種類68_小規模多機能_短期利用,
          False,        '69
          False,        '70
          hd.種類71_夜間対応型訪問介護,
          hd.種類72_地域密着通所介護,
          hd.種類73_小規模多機能,
          False,        '74
          False,        '75
          hd.種類76_定期巡回,
          hd.種類77_複合型サービス,      '☆複合型　★★★★
          hd.種類78_地域密着型通所介護,
          hd.種類79_複合型サービス_短期利用      '☆複合型
         }

            ' Keys "1" through "79" are added from the array positions without leading zeros, and
            ' position 0 is skipped.
            Dim wMulti As New _SS(Of Boolean)(True)

            'Option Strictの関係 ない場合 コンパイルエラー
            For wCnt As Integer = 1 To wAryA.Length - 1
                wMulti(wCnt.ToString) = wAryA(wCnt)
            Next

            ' Looks the code string up directly. For example, "73" maps to position 73, so the
            ' result is hd.種類73_小規模多機能.
            isサービス種類OK = wMulti(syurui)

        End If

    End Function

End Class
