''' <summary>
''' Connects the shared plan-screen base class to the user-situation record form. The constructor
''' creates the form, registers its event handlers, builds the control item list and creates mData,
''' which PropData hands to the base. InvokeData2Screen and InvokeScreen2Data copy seven free-text
''' fields between the form's text boxes and mData's 記録3データ and 記録2データ parts, and then call the base
''' implementation. When a text box changes size, handlers restack the group boxes in the left and
''' right columns. Each "no assistance" radio button clears the three level buttons in its row and
''' the matching 介助 value in mData.
''' </summary>
Public MustInherit Class Z_c提供サービス計画書_利用者状況記録
    Inherits Z_c提供サービス計画書_画面_基本Class

    ''' <summary>
    ''' The form is created in New, and Run.クライアントForm is set to the same form. クライアントForm_Nothing
    ''' sets this field to Nothing, and after that the property overrides below can no longer reach
    ''' any controls.
    ''' </summary>
    Private WithEvents クライアントForm As f提供サービス計画書_利用者状況記録
    ''' <summary>関連付けるテーブル指定</summary>
    Public Const DB_TBL_NAME As String = "T_サービス計画_提供_利用者状況記録1"

    '*** キャッシュデータ作成 ********************************************************
    '【重要】 使用するキャッシュデータのインスタンス***************
    Private mData As cデータ_提供サービス計画書_利用者状況記録1
    '***************************************************************

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides ReadOnly Property 画面_提供_Form() As System.Windows.Forms.Form
        Get
            Return クライアントForm
        End Get
    End Property

    ''' <summary>
    ''' These overrides give the base class access to the form's shared controls. Each one reads
    ''' クライアントForm directly, so it works only between New and クライアントForm_Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_提供_利用者パネル() As My利用者パネル
        Get
            Return クライアントForm.My利用者パネル1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_提供_DataSelectList() As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmb計画作成日
        End Get
    End Property


    Public Overrides ReadOnly Property 画面_提供_Pagebuttons() As My提供_計画書PageButton
        Get
            Return クライアントForm.My提供_計画書PageButton1
        End Get
    End Property

    Public Sub New()
        クライアントForm = New f提供サービス計画書_利用者状況記録

        ' This is set before AddHandler_Sub and CreateControlList run, so the base already sees
        ' the page-button control in m無視するコントロール when they run.
        m無視するコントロール = {画面_提供_Pagebuttons}

        ' This must come after the form is created, because every AddHandler in the override
        ' subscribes to one of its controls.
        AddHandler_Sub()
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        '*** キャッシュデータ作成 ********************************************************
        'データクラスを作成するための項目リスト作成
        Dim iCtlist As List(Of cItemData) = MyBase.CreateControlList()
        'コントロール名にコンテキストメニューのコネクトをしておく
        SetContextMenu(DB_TBL_NAME, iCtlist, "")
        'データオブジェクト作成  
        mData = New cデータ_提供サービス計画書_利用者状況記録1(iCtlist, DB_TBL_NAME)
        '***************************************************************

        With クライアントForm
            ' The page buttons receive the tab number of the screen currently running.
            .My提供_計画書PageButton1.タブシート_番号 = Run.MinorNo
            ' tb1 to tb3 get menus keyed to the table ending in 3, with a 1000-character limit.
            ' tb5 to tb7 get menus keyed to the table ending in 2, with an 800-character limit.
            ' This matches the 記録3データ and 記録2データ parts used in the data transfer.
            .tb1.TextBox1.ContextMenuStrip = New cMyContextMenu("T_サービス計画_提供_利用者状況記録3", "健康状態", "", Nothing, Nothing)
            .tb1.MaxLength = 1000
            .tb2.TextBox1.ContextMenuStrip = New cMyContextMenu("T_サービス計画_提供_利用者状況記録3", "通院状況", "", Nothing, Nothing)
            .tb2.MaxLength = 1000
            .tb3.TextBox1.ContextMenuStrip = New cMyContextMenu("T_サービス計画_提供_利用者状況記録3", "家族の介護方法", "", Nothing, Nothing)
            .tb3.MaxLength = 1000
            .tb5.TextBox1.ContextMenuStrip = New cMyContextMenu("T_サービス計画_提供_利用者状況記録2", "ケアプランの概要", "", Nothing, Nothing)
            .tb5.MaxLength = 800
            .tb6_1.TextBox1.ContextMenuStrip = New cMyContextMenu("T_サービス計画_提供_利用者状況記録2", "希望サービス曜日時間", "", Nothing, Nothing)
            .tb6_1.MaxLength = 800
            .tb6_2.TextBox1.ContextMenuStrip = New cMyContextMenu("T_サービス計画_提供_利用者状況記録2", "希望サービス内容", "", Nothing, Nothing)
            .tb6_2.MaxLength = 800
            .tb7.TextBox1.ContextMenuStrip = New cMyContextMenu("T_サービス計画_提供_利用者状況記録2", "サービス提供上の留意点", "", Nothing, Nothing)
            .tb7.MaxLength = 800

        End With

        With クライアントForm
            ' For the visiting-nursing tab the label reads "基本情報作成日" at x 746. Otherwise it reads
            ' "計画作成日" at x 764, so the longer label starts 18 pixels further left.
            If Run.MinorNo = en.タブシート_番号.提供サービス計画書_訪問看護 Then
                .lbl選択リスト.Text = "基本情報作成日"
                .lbl選択リスト.Left = 746
            Else
                .lbl選択リスト.Text = "計画作成日"
                .lbl選択リスト.Left = 764
            End If
        End With

    End Sub

    ' 基本情報保持クラスget
    Public Overrides ReadOnly Property PropData() As cデータ_基本
        Get
            Return mData
        End Get
    End Property

    'データ親クラスで行うイベント追加
    Public Overrides Sub AddHandler_Sub()
        ' The base handlers are registered first, and the handlers specific to this screen are
        ' added after them.
        MyBase.AddHandler_Sub()

        '使用するコントロールの変更イベントをセットする。

        With クライアントForm

            AddHandler .tb1.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
            AddHandler .tb1.TextChanged, AddressOf Event_値変更

            AddHandler .tb2.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
            AddHandler .tb2.TextChanged, AddressOf Event_値変更

            AddHandler .tb3.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
            AddHandler .tb3.TextChanged, AddressOf Event_値変更

            ' tb4_1 to tb4_7 get only the left-column relayout handler. No 値変更 handler is attached
            ' to them here.
            AddHandler .tb4_1.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
            AddHandler .tb4_2.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
            AddHandler .tb4_3.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
            AddHandler .tb4_4.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
            AddHandler .tb4_5.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
            AddHandler .tb4_6.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
            AddHandler .tb4_7.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left

            AddHandler .tb5.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
            AddHandler .tb5.TextChanged, AddressOf Event_値変更

            AddHandler .tb6_1.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
            AddHandler .tb6_1.TextChanged, AddressOf Event_値変更

            AddHandler .tb6_2.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
            AddHandler .tb6_2.TextChanged, AddressOf Event_値変更

            AddHandler .tb7.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
            AddHandler .tb7.TextChanged, AddressOf Event_値変更

            ' CheckedChanged fires on both checking and unchecking. Each handler acts only when
            ' its button is checked.
            AddHandler .rb援助_無_歩行.CheckedChanged, AddressOf クライアントForm_rb歩行UnChecked
            AddHandler .rb援助_無_排泄.CheckedChanged, AddressOf クライアントForm_rb排泄UnChecked
            AddHandler .rb援助_無_入浴.CheckedChanged, AddressOf クライアントForm_rb入浴UnChecked
            AddHandler .rb援助_無_整容.CheckedChanged, AddressOf クライアントForm_rb整容UnChecked
            AddHandler .rb援助_無_食事.CheckedChanged, AddressOf クライアントForm_rb食事UnChecked
            AddHandler .rb援助_無_意思疎通.CheckedChanged, AddressOf クライアントForm_rb意思疎通UnChecked
            AddHandler .rb援助_無_その他.CheckedChanged, AddressOf クライアントForm_rbその他UnChecked

        End With

    End Sub

    ''' <summary>
    ''' The seven free-text boxes are emptied here, and then the base clear runs.
    ''' </summary>
    Public Overrides Function InvokeClearData() As Boolean
        '追加データのクリア
        With クライアントForm
            .tb1.TextBox1.Text = ""
            .tb2.TextBox1.Text = ""
            .tb3.TextBox1.Text = ""
            .tb5.TextBox1.Text = ""
            .tb6_1.TextBox1.Text = ""
            .tb6_2.TextBox1.Text = ""
            .tb7.TextBox1.Text = ""
        End With
        Return MyBase.InvokeClearData()
    End Function
    ''' <summary>
    ''' These overrides only forward to the base and add no behaviour.
    ''' </summary>
    Public Overrides Sub bcInitCombo(ByVal combo As ComboBox)
        MyBase.bcInitCombo(combo)
    End Sub
    Public Overrides Sub InvokeEnabledControls(ByRef itemList As System.Collections.Generic.List(Of cItemData), ByVal isEnabled As Boolean)
        MyBase.InvokeEnabledControls(itemList, isEnabled)
    End Sub

    ''' <summary>
    ''' Stacks the left column: each group box is 10 px taller than the bottom of its text box, and
    ''' the next box starts 10 px below it. Example: gb1.Top 0, tb1.Top 20 and tb1.Height 100 give
    ''' gb1.Height 130 and gb2.Top 140.
    ''' </summary>
    Private Sub クライアントForm_TextSizeChanged_Left(ByVal sender As Object, ByVal e As EventArgs)

        With クライアントForm

            .gb1.Height = .tb1.Top + .tb1.Height + 10
            .gb2.Top = .gb1.Top + .gb1.Height + 10
            .gb2.Height = .tb2.Top + .tb2.Height + 10
            .gb3.Top = .gb2.Top + .gb2.Height + 10
            .gb3.Height = .tb3.Top + .tb3.Height + 10

            .gb4.Top = .gb3.Top + .gb3.Height + 10

            .gb4_1.Height = .tb4_1.Top + .tb4_1.Height + 10
            .gb4_2.Top = .gb4_1.Top + .gb4_1.Height + 10
            .gb4_2.Height = .tb4_2.Top + .tb4_2.Height + 10
            .gb4_3.Top = .gb4_2.Top + .gb4_2.Height + 10
            .gb4_3.Height = .tb4_3.Top + .tb4_3.Height + 10
            .gb4_4.Top = .gb4_3.Top + .gb4_3.Height + 10
            .gb4_4.Height = .tb4_4.Top + .tb4_4.Height + 10
            .gb4_5.Top = .gb4_4.Top + .gb4_4.Height + 10
            .gb4_5.Height = .tb4_5.Top + .tb4_5.Height + 10
            .gb4_6.Top = .gb4_5.Top + .gb4_5.Height + 10
            .gb4_6.Height = .tb4_6.Top + .tb4_6.Height + 10
            .gb4_7.Top = .gb4_6.Top + .gb4_6.Height + 10
            .gb4_7.Height = .tb4_7.Top + .tb4_7.Height + 10

            ' gb4 gets gb4_1.Top as top padding plus 5 px at the bottom. Example: gb4_1.Top 15,
            ' gb4_7.Top 600 and gb4_7.Height 80 give 700.
            .gb4.Height = .gb4_1.Top + .gb4_7.Top + .gb4_7.Height + 5


        End With

    End Sub


    ''' <summary>
    ''' gb6_1 and gb6_2 keep their Top values, so they sit side by side inside gb6, which is sized
    ''' to the taller of the two. Example: both Tops 20, heights 150 and 90, give iH6_1 = 180. gb7
    ''' then moves below gb6.
    ''' </summary>
    Private Sub クライアントForm_TextSizeChanged_Right(ByVal sender As Object, ByVal e As EventArgs)

        With クライアントForm

            .gb5.Height = .tb5.Top + .tb5.Height + 10
            .gb6.Top = .gb5.Top + .gb5.Height + 10
            .gb6_1.Height = .tb6_1.Top + .tb6_1.Height + 10
            .gb6_2.Height = .tb6_2.Top + .tb6_2.Height + 10

            Dim iH6_1 As Integer
            ' Only the heights are compared, so with different Tops the chosen box is not always
            ' the one whose bottom is lower.
            If .gb6_1.Height > .gb6_2.Height Then
                iH6_1 = .gb6_1.Top + .gb6_1.Height + 10
            Else
                iH6_1 = .gb6_2.Top + .gb6_2.Height + 10
            End If

            .gb6.Height = iH6_1
            .gb7.Top = .gb6.Top + .gb6.Height + 10
            .gb7.Height = .tb7.Top + .tb7.Height + 10

        End With

    End Sub


    ''' <summary>
    ''' The text fields come from the two record parts before the base fills the remaining controls.
    ''' </summary>
    Public Overrides Sub InvokeData2Screen()
        With クライアントForm
            .tb1._MyText = mData.記録3データ.健康状態
            .tb2._MyText = mData.記録3データ.通院状況
            .tb3._MyText = mData.記録3データ.家族の介護方法

            .tb5._MyText = mData.記録2データ.ケアプランの概要
            .tb6_1._MyText = mData.記録2データ.希望サービス曜日時間
            .tb6_2._MyText = mData.記録2データ.希望サービス内容
            .tb7._MyText = mData.記録2データ.サービス提供上の留意点

        End With

        MyBase.InvokeData2Screen()

    End Sub
    ''' <summary>
    ''' Returns the base's result. Text fields are written before the base call.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        Dim iRtn As Boolean = False

        With クライアントForm
            mData.記録3データ.健康状態 = .tb1._MyText
            mData.記録3データ.通院状況 = .tb2._MyText
            mData.記録3データ.家族の介護方法 = .tb3._MyText

            mData.記録2データ.ケアプランの概要 = .tb5._MyText
            mData.記録2データ.希望サービス曜日時間 = .tb6_1._MyText
            mData.記録2データ.希望サービス内容 = .tb6_2._MyText
            mData.記録2データ.サービス提供上の留意点 = .tb7._MyText
            iRtn = MyBase.InvokeScreen2Data()

            ' These run after the base call, so an empty 介助 is what remains for any row marked "no
            ' assistance", whatever the base wrote.
            If .rb援助_無_歩行.Checked Then mData.生活状態_歩行_介助 = ""
            If .rb援助_無_排泄.Checked Then mData.生活状態_排泄_介助 = ""
            If .rb援助_無_入浴.Checked Then mData.生活状態_入浴_介助 = ""
            If .rb援助_無_整容.Checked Then mData.生活状態_整容_介助 = ""
            If .rb援助_無_食事.Checked Then mData.生活状態_食事_介助 = ""
            If .rb援助_無_意思疎通.Checked Then mData.生活状態_意思疎通_介助 = ""
            If .rb援助_無_その他.Checked Then mData.生活状態_その他_介助 = ""

        End With

        Return iRtn
    End Function
    ''' <summary>
    ''' Checking "no assistance" unchecks levels 1 to 3 and empties 歩行_介助. Unchecking it changes
    ''' nothing.
    ''' </summary>
    Private Sub クライアントForm_rb歩行UnChecked(ByVal sender As Object, ByVal e As EventArgs)
        With クライアントForm
            If .rb援助_無_歩行.Checked Then
                .rb歩行1.Checked = False
                .rb歩行2.Checked = False
                .rb歩行3.Checked = False
                mData.生活状態_歩行_介助 = ""
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same pattern for 排泄.
    ''' </summary>
    Private Sub クライアントForm_rb排泄UnChecked(ByVal sender As Object, ByVal e As EventArgs)
        With クライアントForm
            If .rb援助_無_排泄.Checked Then
                .rb排泄1.Checked = False
                .rb排泄2.Checked = False
                .rb排泄3.Checked = False
                mData.生活状態_排泄_介助 = ""
            End If
        End With
    End Sub
    Private Sub クライアントForm_rb入浴UnChecked(ByVal sender As Object, ByVal e As EventArgs)
        With クライアントForm
            If .rb援助_無_入浴.Checked Then
                .rb入浴1.Checked = False
                .rb入浴2.Checked = False
                .rb入浴3.Checked = False
                mData.生活状態_入浴_介助 = ""
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same pattern for 整容.
    ''' </summary>
    Private Sub クライアントForm_rb整容UnChecked(ByVal sender As Object, ByVal e As EventArgs)
        With クライアントForm
            If .rb援助_無_整容.Checked Then
                .rb整容1.Checked = False
                .rb整容2.Checked = False
                .rb整容3.Checked = False
                mData.生活状態_整容_介助 = ""
            End If
        End With
    End Sub
    Private Sub クライアントForm_rb食事UnChecked(ByVal sender As Object, ByVal e As EventArgs)
        With クライアントForm
            If .rb援助_無_食事.Checked Then
                .rb食事1.Checked = False
                .rb食事2.Checked = False
                .rb食事3.Checked = False
                mData.生活状態_食事_介助 = ""
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same pattern for 意思疎通.
    ''' </summary>
    Private Sub クライアントForm_rb意思疎通UnChecked(ByVal sender As Object, ByVal e As EventArgs)
        With クライアントForm
            If .rb援助_無_意思疎通.Checked Then
                .rb意思疎通1.Checked = False
                .rb意思疎通2.Checked = False
                .rb意思疎通3.Checked = False
                mData.生活状態_意思疎通_介助 = ""
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same pattern for the その他 row.
    ''' </summary>
    Private Sub クライアントForm_rbその他UnChecked(ByVal sender As Object, ByVal e As EventArgs)

        With クライアントForm
            If .rb援助_無_その他.Checked Then
                .rbその他1.Checked = False
                .rbその他2.Checked = False
                .rbその他3.Checked = False
                mData.生活状態_その他_介助 = ""
            End If
        End With

    End Sub

End Class
