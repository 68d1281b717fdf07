' Fills the vital-sign combo boxes with selectable values and filters what can be typed into them.
' The constructor keeps the eight combos and attaches one KeyDown filter to all of them.
' createバイタル値ComboBy初期値 builds fixed weight lists and takes the other ranges from
' mCashManager.m初期値情報. cキャプチャ does a one-shot screen capture.
Imports FCLib
Public Class cVitalControlsManager

    Private cmb脈拍 As ComboBox
    Private cmb呼吸 As ComboBox
    Private cmb血圧_高 As ComboBox
    Private cmb血圧_低 As ComboBox
    Private cmb体温 As ComboBox
    Private cmb酸素 As ComboBox
    Private cmb体重 As ComboBox
    Private cmb体重_小数点第一位 As ComboBox
    Sub New(ByVal cmb脈拍 As ComboBox, ByVal cmb呼吸 As ComboBox, ByVal cmb血圧_高 As ComboBox, ByVal cmb血圧_低 As ComboBox, ByVal cmb体温 As ComboBox, ByVal cmb酸素 As ComboBox, ByVal cmb体重 As ComboBox, ByVal cmb体重_小数点第一位 As ComboBox)
        Me.cmb脈拍 = cmb脈拍
        Me.cmb呼吸 = cmb呼吸
        Me.cmb血圧_高 = cmb血圧_高
        Me.cmb血圧_低 = cmb血圧_低
        Me.cmb体温 = cmb体温
        Me.cmb酸素 = cmb酸素
        Me.cmb体重 = cmb体重
        Me.cmb体重_小数点第一位 = cmb体重_小数点第一位
        ' One shared handler serves all eight combos and tells them apart by sender.
        For Each cmb As ComboBox In {Me.cmb脈拍, Me.cmb呼吸, Me.cmb血圧_高, Me.cmb血圧_低, Me.cmb体温, Me.cmb酸素, Me.cmb体重, Me.cmb体重_小数点第一位}
            AddHandler cmb.KeyDown, AddressOf Me.combo_ValueChanged
        Next
    End Sub

    Public Sub createバイタル値ComboBy初期値()

        ' Weight lists are fixed: whole kilograms 110 down to 30 (81 entries) and tenths 0 to 9.
        ' They are appended without clearing.
        For i As Integer = 110 To 30 Step -1
            Me.cmb体重.Items.Add(CStr(i))
        Next

        For i As Integer = 0 To 9
            Me.cmb体重_小数点第一位.Items.Add(CStr(i))
        Next


        ' Each remaining list runs from the configured upper limit down to the lower one, so the
        ' highest value comes first. An upper limit below the lower one adds nothing and leaves
        ' the cleared list empty.
        With mCashManager.m初期値情報

            Dim i As Integer

            Me.cmb脈拍.Items.Clear()
            For i = FC.ToInt(.バイタル_初期値_脈拍_適正上限値, False) To FC.ToInt(.バイタル_初期値_脈拍_適正下限値, False) Step -1
                Me.cmb脈拍.Items.Add(CStr(i))
            Next i

            Me.cmb呼吸.Items.Clear()
            For i = FC.ToInt(.バイタル_初期値_呼吸_適正上限値, False) To FC.ToInt(.バイタル_初期値_呼吸_適正下限値, False) Step -1
                Me.cmb呼吸.Items.Add(CStr(i))
            Next i


            Me.cmb血圧_高.Items.Clear()

            For i = FC.ToInt(.バイタル_初期値_血圧_適正上限値, False) To FC.ToInt(.バイタル_初期値_血圧_適正下限値, False) Step -1
                Me.cmb血圧_高.Items.Add(CStr(i))
            Next i


            Me.cmb血圧_低.Items.Clear()
            For i = FC.ToInt(.バイタル_初期値_血圧低_適正上限値, False) To FC.ToInt(.バイタル_初期値_血圧低_適正下限値, False) Step -1
                Me.cmb血圧_低.Items.Add(CStr(i))
            Next i


            Me.cmb体温.Items.Clear()

            Dim temp As Double
            ' Tenths are stepped by scaling both limits by 10 into the Integer counter and
            ' dividing back, so "37.5" to "35.0" gives 375 down to 350, or 26 items. Double.Parse
            ' throws on a limit it cannot parse.
            For i = Double.Parse(.バイタル_初期値_体温_適正上限値) * 10 To Double.Parse(.バイタル_初期値_体温_適正下限値) * 10 Step -1
                temp = i / 10

                '2011/05/10:0.1 単位での体温記録を修正 cmb の　"00.0" を追加

                Me.cmb体温.Items.Add(Format(temp, "00.0"))
            Next i


            Me.cmb酸素.Items.Clear()
            For i = FC.ToInt(.バイタル_初期値_酸素_適正上限値, False) To FC.ToInt(.バイタル_初期値_酸素_適正下限値, False) Step -1
                Me.cmb酸素.Items.Add(CStr(i))
            Next i
        End With

    End Sub

    ''' <summary>
    ''' Despite its name this runs on KeyDown as a whitelist. Keys allowed through return early, and
    ''' any key reaching the end has its character suppressed.
    ''' </summary>
    Private Sub combo_ValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Select Case e.KeyCode
                '←		0x25	37
            Case Keys.Left,
                    Keys.Right,
                    Keys.Back,
                    Keys.Delete

                Exit Sub

            Case Keys.NumPad0,
                    Keys.NumPad1,
                    Keys.NumPad2,
                    Keys.NumPad3,
                    Keys.NumPad4,
                    Keys.NumPad5,
                    Keys.NumPad6,
                    Keys.NumPad7,
                    Keys.NumPad8,
                    Keys.NumPad9

                Exit Sub

            Case Keys.D0,
                  Keys.D1,
                  Keys.D2,
                  Keys.D3,
                  Keys.D4,
                  Keys.D5,
                  Keys.D6,
                  Keys.D7,
                  Keys.D8,
                  Keys.D9

                ' Shift with a top-row digit produces a symbol, so it falls through to
                ' suppression.
                If Not e.Shift Then Exit Sub

            Case Keys.OemPeriod,
                 Keys.Decimal

                ' A period passes only in the temperature combo and only while it has no "." yet.
                ' A second dot, or a period in most other combos, is suppressed.
                If sender.Equals(cmb体温) Then
                    If InStr(cmb体温.Text, ".") > 0 Then
                    Else
                        Exit Sub
                    End If
                End If
                ' In the weight combo the period moves focus to the tenths combo and is itself
                ' suppressed.
                If sender.Equals(cmb体重) Then
                    Me.cmb体重_小数点第一位.Focus()
                End If

        End Select
        e.SuppressKeyPress = True


    End Sub


End Class


#Region "キャプチャー機能"

''' <summary>
''' All work happens in the constructor: creating an instance captures the primary screen, saves it
''' as キャプチャー.png on the desktop and shows a message.
''' </summary>
Public Class cキャプチャ

    Private Declare Function GetDesktopWindow Lib "user32.dll" () As System.IntPtr
    Private Declare Function GetWindowDC Lib "user32.dll" (ByVal handle As System.IntPtr) As System.IntPtr
    Private Declare Function CreateCompatibleDC Lib "gdi32.dll" (ByVal hSrc As System.IntPtr) As System.IntPtr
    Private Declare Function CreateCompatibleBitmap Lib "gdi32.dll" (ByVal hSrc As System.IntPtr, ByVal width As Integer, ByVal height As Integer) As System.IntPtr
    Private Declare Function SelectObject Lib "gdi32.dll" (ByVal hSrc As System.IntPtr, ByVal hObj As System.IntPtr) As System.IntPtr
    Private Declare Sub DeleteObject Lib "gdi32.dll" (ByVal hSrc As System.IntPtr)
    Private Declare Sub DeleteDC Lib "gdi32.dll" (ByVal hSrc As System.IntPtr)
    Private Declare Sub ReleaseDC Lib "user32.dll" (ByVal hSrc As System.IntPtr, ByVal hObj As System.IntPtr)
    '【APIの宣言】
    '・BitBlt
    Private Declare Function BitBlt Lib "gdi32.dll" (ByVal hDest As System.IntPtr, _
                                                      ByVal x1 As Integer, ByVal y1 As Integer, _
                                                      ByVal w1 As Integer, ByVal h1 As Integer, _
                                                      ByVal hSrc As System.IntPtr, _
                                                      ByVal w2 As Integer, ByVal h2 As Integer, _
                                                      ByVal opt As Integer) As Integer

    Sub New()

        'スクリーン全体
        Dim sr As System.Drawing.Size = Screen.PrimaryScreen.Bounds.Size
        Dim hdc As System.IntPtr
        Dim bmphdc As System.IntPtr
        Dim bmp As System.IntPtr
        Dim bmpOld As System.IntPtr
        Dim baseControlhdc As System.IntPtr
        Dim ret As Integer
        Dim bmpBase As System.Drawing.Bitmap

        ' Copies the desktop window DC into a memory bitmap the size of the primary screen, then
        ' wraps it as a managed Bitmap before the GDI handles are freed.
        baseControlhdc = GetDesktopWindow()
        hdc = GetWindowDC(baseControlhdc)
        bmphdc = CreateCompatibleDC(hdc)
        bmp = CreateCompatibleBitmap(hdc, sr.Width, sr.Height)
        bmpOld = SelectObject(bmphdc, bmp)

        ret = BitBlt(bmphdc, 0, 0, sr.Width, sr.Height, hdc, 0, 0, &H40CC0020)
        bmpBase = System.Drawing.Bitmap.FromHbitmap(bmp)

        '後片付け
        SelectObject(bmphdc, bmpOld)
        ' The old object is selected back first, so the bitmap is out of the memory DC when
        ' deleted. The window DC is released, not deleted.
        DeleteObject(bmp)
        DeleteDC(bmphdc)
        ReleaseDC(baseControlhdc, hdc)

        bmpBase.Save(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), "キャプチャー.png"))
        bmpBase.Dispose()
        MsgBox("キャプチャが終了しました")
    End Sub

End Class


#End Region
