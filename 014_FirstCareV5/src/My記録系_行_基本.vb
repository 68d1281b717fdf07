' Base row of a record list: it holds one record's keys and exposes its input controls through
' overridable properties, which in this base class hand back a new, unattached control on every
' access. AddHandler_Sub wires those controls so that any click is re-raised as this row's Click,
' and any edit sets IsUpdate and is re-raised as TextChanged. InitControls and 行comboデータセット fill
' and preselect the 利用者 and 報告者 combos from cached lists, the shared selection and the login user.
' Selection flows from _Selected through SelectedChanged into BackColor, and the Paint handler
' draws a highlight frame while selected.
Imports FCLib

Partial Public Class My記録系_行_基本
    Public CtlNo As Integer 'コントロールの番号
    Public 行番号 As Integer 'データベースの行番号（マイナスの場合、新規扱い）
    Public 表示用番号 As Integer '画面に表示される番号できれば修正不可とする
    Public FK_利用者 As String '画面に表示される利用者キー
    Public _更新キー As String  '新規だと空文字、それ以外は値が入る
    ''' <summary>
    ''' Set to True by コントロールTextChanged on any wired edit; nothing in this class sets it back to
    ''' False.
    ''' </summary>
    Public IsUpdate As Boolean = False

    Private mSeq番号 As Integer = 0
    Dim mSelected As Boolean = False

    Public Color As Color = Color.White

    ''' <summary>
    ''' The base getter builds a fresh Label on every call, so anything written to it is lost; rows
    ''' that show real controls must override this and the other 画面_ properties.
    ''' </summary>
    Public Overridable ReadOnly Property 画面_行番号lbl As Label
        Get
            Return New Label
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_利用者名 As ComboBox
        Get
            Return New ComboBox
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_報告者名 As MyCombo職員情報
        Get
            Return New MyCombo職員情報
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_分類 As MyHistoryCombo
        Get
            Return New MyHistoryCombo
        End Get
    End Property

    Public Overridable ReadOnly Property 画面_年月日 As MyDate
        Get
            Return New MyDate
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_内容 As TransTextbox
        Get
            Return New TransTextbox
        End Get
    End Property

    Public Property _Seq番号() As Integer
        Get
            Return mSeq番号
        End Get
        Set(value As Integer)
            mSeq番号 = value
        End Set
    End Property
    ''' <summary>
    ''' Clears the inputs and keys but leaves IsUpdate as it is; once AddHandler_Sub has run, these
    ''' resets can raise the wired change events and so set IsUpdate to True. Assigning Nothing to
    ''' the Integer 行番号 stores 0.
    ''' </summary>
    Public Overridable Sub _ClearControls()
        画面_利用者名.SelectedIndex = -1
        画面_報告者名.SelectedIndex = -1
        画面_分類.ComboBox1.SelectedIndex = -1
        画面_年月日._My日付 = Nothing
        画面_内容.Text = ""
        行番号 = Nothing
        _更新キー = ""

    End Sub
    Public Property _Selected As Boolean
        Get
            Return mSelected
        End Get
        Set(value As Boolean)
            mSelected = value
            SelectedChanged()
        End Set
    End Property
    ''' <summary>
    ''' A selected row gets AliceBlue and an immediate Refresh so the Paint handler draws the frame;
    ''' a deselected row gets grey (235,235,235) without a Refresh.
    ''' </summary>
    Public Overridable Sub SelectedChanged()
        If mSelected Then
            BackColor = Color.AliceBlue
            Refresh()
        Else
            Me.BackColor = Color.FromArgb(235, 235, 235)
        End If
    End Sub

    Private Sub _MeClick(sender As Object, e As EventArgs) Handles Me.Click
        Me._Selected = True
    End Sub

    Public Event TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) '変更があった場合
    Public Sub コントロールTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        IsUpdate = True
        RaiseEvent TextChanged(sender, e)
    End Sub

    Public Event Click(ByVal sender As Object, ByVal e As System.EventArgs) 'クリックされたとき(コントロール個別では選択できないため)
    Public Sub コントロールClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RaiseEvent Click(sender, e)
    End Sub
    ''' <summary>
    ''' Each call adds another subscription, so running it twice raises Click and TextChanged twice
    ''' per action. For 画面_分類, only the inner ComboBox1 is wired for changes, while Click is wired
    ''' on the outer control.
    ''' </summary>
    Public Overridable Sub AddHandler_Sub()

        AddHandler 画面_年月日.TextBox1.Click, AddressOf Me.コントロールClick
        AddHandler 画面_年月日.PictureBox1.Click, AddressOf Me.コントロールClick
        AddHandler 画面_分類.Click, AddressOf Me.コントロールClick
        AddHandler 画面_内容.Click, AddressOf Me.コントロールClick
        AddHandler 画面_利用者名.Click, AddressOf Me.コントロールClick
        AddHandler 画面_報告者名.Click, AddressOf Me.コントロールClick

        AddHandler 画面_利用者名.SelectedValueChanged, AddressOf Me.コントロールTextChanged
        AddHandler 画面_年月日._MyTextChanged, AddressOf Me.コントロールTextChanged
        AddHandler 画面_報告者名.SelectedValueChanged, AddressOf Me.コントロールTextChanged
        AddHandler 画面_内容.TextChanged, AddressOf Me.コントロールTextChanged
        AddHandler 画面_分類.ComboBox1.SelectedValueChanged, AddressOf Me.コントロールTextChanged
        AddHandler 画面_分類.ComboBox1.TextChanged, AddressOf Me.コントロールTextChanged
        AddHandler 画面_内容.SizeChanged, AddressOf 内容_SizeChanged
        '分類は共通化トリガーを外す

    End Sub
    Public Overridable Sub 内容_SizeChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub カレンダーClick後(ByVal sender As MyCalendar, ByVal selectDate As Date) 'コントロールが設定された場合
        画面_年月日.Focus()

    End Sub
    Public Overridable Sub InitControls()

        Me.画面_報告者名._InitCombo()
        Dim IsFound As Boolean
        Dim index As Integer
        Dim mCombo As ComboBox = Me.画面_利用者名
        mCombo.Items.Clear()
        ' The blank-key なし entry stays at index 0, ahead of the users in cache order; null entries
        ' and those without IsYuko are skipped.
        mCombo.Items.Add(New cComboData("", "なし"))
        For Each mCash利用者 As cCashRiyosya In mCashManager.mRiyosya
            If mCash利用者 IsNot Nothing Then
                If mCash利用者.IsYuko Then
                    mCombo.Items.Add(New cComboData(mCash利用者.simei, mCash利用者.PK_Key))
                End If
            End If
        Next

        index = 0
        ' index tracks the item position. The first item whose 内部キー equals the shared
        ' Selected利用者Key is selected, so with duplicates the earlier one wins; no match leaves the
        ' combo at -1.
        For Each itm As cComboData In mCombo.Items
            With itm
                If .内部キー = mFirstCare_共通情報.Selected利用者Key Then
                    '利用者名と報告者名が一致した場合それを選択する
                    mCombo.SelectedIndex = index


                    IsFound = True
                    Exit For
                End If
            End With
            index += 1
        Next
        If IsFound = False Then
            mCombo.SelectedIndex = -1
        End If
        画面_分類._Myかな漢字モード = True
        画面_分類._MyMax漢字文字数 = 10

    End Sub
    ''' <summary>
    ''' Preselects the login user's staff code in the 報告者 combo with the same first-match scan; the
    ''' items must already be loaded, for example by _InitCombo inside InitControls.
    ''' </summary>
    Public Sub 行comboデータセット()
        '新規時、報告者にデフォルト設定する
        Dim mLast職員 As cデータ_ログイン = mCashManager.Get職員情報(PropRes.LoginUserId)
        Dim FucIn利用者 As String = mLast職員.SyokuinCode
        Dim IsFound As Boolean

        Dim index As Integer
        With Me.画面_報告者名
            index = 0
            For Each itm As cComboData In .Items
                With itm
                    If .内部キー = FucIn利用者 Then
                        '利用者名と報告者名が一致した場合それを選択する
                        画面_報告者名.SelectedIndex = index


                        IsFound = True
                        Exit For
                    End If
                End With
                index += 1
            Next
            If IsFound = False Then
                .SelectedIndex = -1
            End If
        End With

    End Sub

    Private Sub EventHandlerPaint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint
        ' Clearing with BackColor first means the frame from FcColeredRectangleCreater.Draw,
        ' covering the full Width by Height, appears only while _Selected is True.
        e.Graphics.Clear(BackColor)

        If Me._Selected Then
            Dim g As System.Drawing.Graphics = e.Graphics
            Dim rect As Rectangle = New Rectangle(0, 0, Width, Height)
            Call FcColeredRectangleCreater.Draw(g, rect)
        End If
    End Sub

End Class
