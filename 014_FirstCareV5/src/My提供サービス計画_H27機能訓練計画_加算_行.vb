' Edits one detail row of a functional training plan as a list-row control. Data2Screen copies a
' cデータ_提供サービス計画_H27機能訓練計画02_詳細 record into the training-content combo, the three target combos
' with their unit labels, the notes box and the implementer combo. Screen2Data writes them back
' and also stores the row's 加算区分 and a joined frequency text. Choosing a training content looks it
' up in c提供サービス計画書_H27機能訓練計画書.dict訓練内容 to fill the unit labels and enable the inputs. The
' constructor's seqNumberAdjust converts between the stored SEQ number and the number shown in
' lblNo.
Option Strict Off
Imports System.ComponentModel
Imports BelriTix
Imports GrapeCity.ActiveReports.SectionReportModel
Imports FCLib
Imports Misc

Public Class My提供サービス計画_H27機能訓練計画_加算_行
    Implements IMultiRowControl

#Region "プロパティ"
    Dim seqNumberAdjust As Integer 'SEQ番号を2から開始するための調整値。（主な実施者を採用する場合、この行は一行目。一行目を二行目とみなす！）
    Dim kasanKubun As String 'この行が加算Noいくつに属するか等を表す。

    Private mData As cデータ_提供サービス計画_H27機能訓練計画02_詳細
    ''' <summary>
    ''' A typed view of the same object that GetDataClass returns, so callers need no cast.
    ''' </summary>
    ReadOnly Property mData機能訓練計画02_詳細 As cデータ_提供サービス計画_H27機能訓練計画02_詳細
        Get
            Return mData
        End Get

    End Property

    Public Property GetDataClass As cデータ_基本 Implements IMultiRowControl.GetDataClass
        Get
            Return Me.mData
        End Get
        Set(value As cデータ_基本)
            ' With Option Strict Off this narrowing assignment compiles, and any value that is not
            ' a cデータ_提供サービス計画_H27機能訓練計画02_詳細 fails with an InvalidCastException at run time.
            Me.mData = value
        End Set
    End Property


    Public Property RowID As Integer Implements IMultiRowControl.RowID
        Get
            Return mData.表示SEQ番号
        End Get
        Set(value As Integer)
            ' The setter puts the stored number into lblNo as it is, without subtracting
            ' seqNumberAdjust as Data2Screen does.
            mData.表示SEQ番号 = value
            lblNo.Text = mData.表示SEQ番号
        End Set
    End Property

    Private _isSelected As Boolean

    Property IsSelected As Boolean Implements IMultiRowControl.IsSelected
        Get
            Return Me._isSelected
        End Get
        Set(value As Boolean)
            Me._isSelected = value
            If Me._isSelected Then
                Me.TableLayoutPanel1.BackColor = System.Drawing.Color.AliceBlue
            Else
                Me.TableLayoutPanel1.BackColor = Color.FromArgb(235, 235, 235) '右クリックメニュー等でコントロールが編集されても色が元に戻らない対策
            End If
        End Set
    End Property

    Public ReadOnly Property myControl As Windows.Forms.Control Implements IMultiRowControl.myControl
        Get
            Return Me
        End Get
    End Property

    Public ReadOnly Property myPaintTargetControl As Windows.Forms.Control Implements IMultiRowControl.myPaintTargetControl
        Get
            Return Me.TableLayoutPanel1
        End Get
    End Property

    Private PaintRaiseControls() As Windows.Forms.Control
    Public ReadOnly Property myPaintRaiseControls As Windows.Forms.Control() Implements IMultiRowControl.myPaintRaiseControls
        Get
            ' The array is built on first access and the same instance is returned afterwards.
            If PaintRaiseControls Is Nothing Then
                Me.PaintRaiseControls = New System.Windows.Forms.Control() _
                    {Me.TableLayoutPanel1, Me.lbl単位_量, Me.lbl単位_強度, Me.lbl単位_セット}
            End If
            Return Me.PaintRaiseControls
        End Get
    End Property

#End Region

#Region "コントロール共通関数"
    Public Sub Data2Screen() Implements IMultiRowControl.Data2Screen

        Dim tempSeq As Integer = 0
        ' The displayed number is the stored SEQ minus the adjustment, or 0 when SEQ does not
        ' exceed it. For example, with adjust 1, SEQ 3 shows 2, and Screen2Data turns 2 back into
        ' 3.
        If mData.表示SEQ番号 > seqNumberAdjust Then
            tempSeq = mData.表示SEQ番号 - seqNumberAdjust
        End If

        lblNo.Text = tempSeq

        ' Selecting the combo item raises SelectedValueChanged, which sets the unit labels and
        ' enables the inputs. The lines below then set the labels again and override Enabled for
        ' each target combo.
        selectComboFromValue(Me.cmbList訓練内容, mData.FK_訓練内容)

        Dim data訓練内容 As cデータ_登録情報_機能訓練_訓練内容 = c提供サービス計画書_H27機能訓練計画書.dict訓練内容(mData.FK_訓練内容)
        lbl単位_強度.Text = data訓練内容.単位_強度
        lbl単位_量.Text = data訓練内容.単位_量
        lbl単位_セット.Text = data訓練内容.単位_セット
        data訓練内容 = Nothing

        cmb目標_強度.Text = mData.目標_強度
        cmb目標_量.Text = mData.目標_量
        cmb目標_セット.Text = mData.目標_セット
        ' DecodeChar here mirrors the EncodeChar call in Screen2Data, so the notes round-trip
        ' through the same encoding.
        txt留意点._MyText = fc.s文字関係.DecodeChar(mData.特記事項, True)
        MyHCmb主な実施者._Myデータ取得または設定 = mData.主な実施者

        '単位が「なし」だったら、入力欄を選択不能にする。（これが無駄にコントロールの色替えなどの処理をしている）
        cmb目標_強度.Visible = If(Trim(lbl単位_強度.Text) = "" AndAlso cmb目標_強度.Text = "", False, True)
        ' Visible and Enabled differ on purpose: a target whose unit is blank but which still
        ' holds a value stays visible but disabled. For example, unit "" with value "5" shows 5
        ' but cannot be edited. Visible trims the label, but Enabled compares it untrimmed.
        cmb目標_強度.Enabled = If(lbl単位_強度.Text = "", False, True)
        cmb目標_量.Visible = If(Trim(lbl単位_量.Text) = "" AndAlso cmb目標_量.Text = "", False, True)
        cmb目標_量.Enabled = If(lbl単位_量.Text = "", False, True)
        cmb目標_セット.Visible = If(Trim(lbl単位_セット.Text) = "" AndAlso cmb目標_セット.Text = "", False, True)
        cmb目標_セット.Enabled = If(lbl単位_セット.Text = "", False, True)
    End Sub


    Public Sub Screen2Data() Implements IMultiRowControl.Screen2Data
        mData.加算区分 = kasanKubun
        ' Reverses the offset applied in Data2Screen. CInt parses the label text, which is always
        ' set from an integer.
        mData.表示SEQ番号 = CInt(lblNo.Text) + Me.seqNumberAdjust

        If cmbList訓練内容.SelectedIndex = -1 Then
            ' 0 is stored when no training content is selected.
            mData.FK_訓練内容 = 0
        Else
            mData.FK_訓練内容 = CType(cmbList訓練内容.SelectedItem, cComboData).内部キー
        End If

        mData.目標_強度 = cmb目標_強度.Text
        mData.目標_量 = cmb目標_量.Text
        mData.目標_セット = cmb目標_セット.Text
        ' Always joins all three parts with single spaces, even when they are empty. For example,
        ' 強度 "10" with unit "kg", an empty 量, and セット "3" with unit "セット" gives "10kg  3セット", with
        ' two spaces.
        mData.頻度_時間 = Me.cmb目標_強度.Text + Me.lbl単位_強度.Text + Space(1) + Me.cmb目標_量.Text + Me.lbl単位_量.Text + Space(1) + Me.cmb目標_セット.Text + Me.lbl単位_セット.Text 'ｺﾝﾎﾞﾎﾞｯｸｽに値があるなしにかかわらず連結した結果を返す

        mData.特記事項 = fc.s文字関係.EncodeChar(txt留意点._MyText, True)
        mData.主な実施者 = MyHCmb主な実施者._Myデータ取得または設定
        ' Called only after the implementer value has been copied into mData.
        MyHCmb主な実施者._Myデータ保存("")
    End Sub
#End Region

#Region "コントロールイベント"
    Public Event Click(sender As Object, e As System.EventArgs) Implements IMultiRowControl.Click

    'クリックイベントハンドラをデザインウィンドウのコントロールに追加
    '_MyClickイベントの定義（_はイベントの定義にかかわらず決まり）
    Private Sub _MyClick(sender As System.Object, e As System.EventArgs)
        ' Click passes the row itself as sender, while TextChanged and Enter pass the child
        ' control that raised them.
        RaiseEvent Click(Me, e)
    End Sub

    Private Sub _MyClick_フォーカスを行に設定(sender As System.Object, e As System.EventArgs)
        RaiseEvent Click(Me, e)
        ' Moves focus to the row when the panel is clicked, since it cannot hold
        ' focus itself.
        Me.Focus()
    End Sub

    Private Sub _MyClick_フォーカスのみ(sender As System.Object, e As System.EventArgs)
        ' Labels raise Click through _MyClick; this only moves focus to the row.
        Me.Focus()
    End Sub

    Public Event TextChanged(sender As Object, e As EventArgs) Implements IMultiRowControl.TextChanged
    Private Sub _MyTextChanged(sender As System.Object, e As System.EventArgs)
        RaiseEvent TextChanged(sender, e)
    End Sub

    Public Event Enter(sender As Object, e As EventArgs) Implements IMultiRowControl.Enter
    Private Sub _MyGotFocus(sender As System.Object, e As System.EventArgs)
        RaiseEvent Enter(sender, e)
    End Sub

#End Region

#Region "画面初期化処理"
    Sub New(ByVal seqNumberAdjust As Integer,
            kasanKubun As String) 'kasanKubun: この行が加算Noいくつに属するか等を表す。ここがブランクの場合は主な実施者としてみなすこととする。
        ' Both fields are assigned before InitializeComponent and init run. They are read later by
        ' Data2Screen and Screen2Data.
        Me.seqNumberAdjust = seqNumberAdjust
        Me.kasanKubun = kasanKubun
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        mData = New cデータ_提供サービス計画_H27機能訓練計画02_詳細()

        init()
    End Sub
    Private Sub init()
        Me.makeComboItems訓練内容()
        Me.AddHandler_sub()
        ' Each target combo takes at most 10 characters with IME input disabled, and offers the
        ' numbers 0 to 100 (101 items) as choices.
        Me.cmb目標_強度.MaxLength = 10
        Me.cmb目標_強度.ImeMode = Windows.Forms.ImeMode.Disable
        Me.cmb目標_量.MaxLength = 10
        Me.cmb目標_量.ImeMode = Windows.Forms.ImeMode.Disable
        Me.cmb目標_セット.MaxLength = 10
        Me.cmb目標_セット.ImeMode = Windows.Forms.ImeMode.Disable

        ' Inputs stay disabled until a training content is selected in
        ' cmbList訓練内容_SelectedValueChanged.
        changeInputsEnable(False)

        For i As Integer = 0 To 100
            Me.cmb目標_強度.Items.Add(i)
            Me.cmb目標_量.Items.Add(i)
            Me.cmb目標_セット.Items.Add(i)
        Next
        Me.cmb目標_強度.DropDownHeight = 150
        Me.cmb目標_量.DropDownHeight = 150
        Me.cmb目標_セット.DropDownHeight = 150
        Me.MyHCmb主な実施者._Myデータ読込み(Me.MyHCmb主な実施者._Myヒストリ項目名)

        '右クリックメニュー
        ' mBrivariaModule.SetContextMenu追加。context menuを追加したいコントロール名をリストに入れて渡す
        Dim list As List(Of cItemData) = New List(Of cItemData)
        cItemData.Add(list, Me.txt留意点, "TransTextBox", "特記事項", Nothing)
        mBrivariaModule.SetContextMenu(cデータ_提供サービス計画_H27機能訓練計画02_詳細.TBL_NAME(), list, "留意点")
    End Sub
#End Region

    Private Sub changeInputsEnable(isEnable As Boolean)
        Me.cmb目標_強度.Enabled = isEnable
        Me.cmb目標_量.Enabled = isEnable
        Me.cmb目標_セット.Enabled = isEnable
        Me.txt留意点.Enabled = isEnable
    End Sub

    Private Sub makeComboItems訓練内容()
        For Each kvp訓練内容 As KeyValuePair(Of Integer, cデータ_登録情報_機能訓練_訓練内容) In c提供サービス計画書_H27機能訓練計画書.dict訓練内容
            With kvp訓練内容.Value
                ' Only entries with 有効フラグ set are listed. Inactive ones appear only through
                ' selectComboFromValue.
                If .有効フラグ Then
                    Dim pCategory As String = .カテゴリ1
                    ' Builds the prefix "cat1,cat2 - ", or just "cat1 - " or "cat2 - " when the
                    ' other category is blank. With both categories blank, the item shows the
                    ' training name alone. The item's key is PK_訓練内容.
                    If .カテゴリ2 <> "" Then
                        If pCategory <> "" Then
                            pCategory = pCategory & "," & .カテゴリ2
                        Else
                            pCategory = .カテゴリ2
                        End If
                    End If

                    If pCategory <> "" Then
                        pCategory = pCategory & " - "
                    End If

                    Me.cmbList訓練内容.Items.Add(New cComboData(pCategory & .訓練内容名, .PK_訓練内容))

                End If
            End With
        Next
    End Sub

    Private Sub AddHandler_sub()
        AddHandler cmbList訓練内容.SelectedValueChanged, AddressOf cmbList訓練内容_SelectedValueChanged
        ' lblNo and the unit labels get both _MyClick and _MyClick_フォーカスのみ, so a click raises
        ' Click and then focuses the row.
        AddHandler lblNo.Click, AddressOf _MyClick
        AddHandler cmbList訓練内容.Click, AddressOf _MyClick
        AddHandler txt留意点.Click, AddressOf _MyClick
        AddHandler lbl単位_強度.Click, AddressOf _MyClick
        AddHandler lbl単位_量.Click, AddressOf _MyClick
        AddHandler lbl単位_セット.Click, AddressOf _MyClick
        AddHandler cmb目標_強度.Click, AddressOf _MyClick
        AddHandler cmb目標_量.Click, AddressOf _MyClick
        AddHandler cmb目標_セット.Click, AddressOf _MyClick
        AddHandler MyHCmb主な実施者.Click, AddressOf _MyClick
        ' A new training-content selection is reported to listeners as a text change, like the
        ' other edits.
        AddHandler cmbList訓練内容.SelectedValueChanged, AddressOf _MyTextChanged
        AddHandler txt留意点.TextChanged, AddressOf _MyTextChanged
        AddHandler cmb目標_強度.TextChanged, AddressOf _MyTextChanged
        AddHandler cmb目標_量.TextChanged, AddressOf _MyTextChanged
        AddHandler cmb目標_セット.TextChanged, AddressOf _MyTextChanged
        AddHandler MyHCmb主な実施者._MyTextChanged, AddressOf _MyTextChanged
        AddHandler cmbList訓練内容.GotFocus, AddressOf _MyGotFocus
        AddHandler cmb目標_強度.GotFocus, AddressOf _MyGotFocus
        AddHandler cmb目標_量.GotFocus, AddressOf _MyGotFocus
        AddHandler cmb目標_セット.GotFocus, AddressOf _MyGotFocus
        AddHandler txt留意点.TextBox1.GotFocus, AddressOf _MyGotFocus
        AddHandler MyHCmb主な実施者.GotFocus, AddressOf _MyGotFocus
        AddHandler TableLayoutPanel1.Click, AddressOf _MyClick_フォーカスを行に設定
        AddHandler lblNo.Click, AddressOf _MyClick_フォーカスのみ
        AddHandler lbl単位_強度.Click, AddressOf _MyClick_フォーカスのみ
        AddHandler lbl単位_量.Click, AddressOf _MyClick_フォーカスのみ
        AddHandler lbl単位_セット.Click, AddressOf _MyClick_フォーカスのみ
    End Sub

    Private Sub cmbList訓練内容_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbList訓練内容.SelectedValueChanged
        '選択された訓練内容単位の内容に応じて強度,量,セットの単位を設定
        If cmbList訓練内容.SelectedItem IsNot Nothing Then
            Dim data訓練内容 As cデータ_登録情報_機能訓練_訓練内容 = c提供サービス計画書_H27機能訓練計画書.dict訓練内容(CType(cmbList訓練内容.SelectedItem, cComboData).内部キー)
            lbl単位_強度.Text = data訓練内容.単位_強度
            lbl単位_量.Text = data訓練内容.単位_量
            lbl単位_セット.Text = data訓練内容.単位_セット
            data訓練内容 = Nothing
        End If

        '入力コントロールの有効無効
        changeInputsEnable(If(Me.cmbList訓練内容.SelectedIndex = -1, False, True))

    End Sub

    Private Sub selectComboFromValue(ByRef cmbbox As System.Windows.Forms.ComboBox, value As String)

        Dim data豊富な訓練 As New cデータ_登録情報_機能訓練_訓練内容
        ' When the key is absent, TryGetValue sets data豊富な訓練 to Nothing, so no item is selected.
        c提供サービス計画書_H27機能訓練計画書.dict訓練内容.TryGetValue(CInt(value), data豊富な訓練)
        If data豊富な訓練 Is Nothing Then
            cmbbox.SelectedIndex = -1
            Return
        End If

        ' A listed key is selected; the first call for an inactive key inserts a "＊無効＊" entry at
        ' index 0 and shifts every other index by one, later calls select that entry again.
        For i As Integer = 0 To cmbbox.Items.Count - 1
            ' With Option Strict Off, the integer key is compared against the string value by
            ' converting between the two types.
            If CType(cmbbox.Items(i), cComboData).内部キー = value Then
                cmbbox.SelectedIndex = i
                Exit Sub
            End If
        Next
        If c提供サービス計画書_H27機能訓練計画書.dict訓練内容(CInt(value)).有効フラグ = False Then '無効になった
            '先頭に追加
            cmbbox.Items.Insert(0, New cComboData("＊無効＊" & data豊富な訓練.訓練内容名, data豊富な訓練.PK_訓練内容))
            cmbbox.SelectedIndex = 0
        Else
            ' Reached when the key is active but not among the listed items.
            cmbbox.SelectedIndex = -1

        End If
    End Sub

End Class
