Imports FCLib
Imports FirstCareV5

''' <summary>
''' 福祉用具 plan, a 選定福祉用具 row's ▼ (on DataLayerTests' database): the item dialog it opens shows its 選定 panel
''' on top and returns what is picked there (under Mono, with no office name in lbl自社名称, the panel lay under the
''' 提案 fields: the user picked in those and OK returned the hidden panel's empty values).
''' </summary>
Partial Public Class DataLayerTests

    Private Declare Function XOpenDisplay Lib "libX11" (name As IntPtr) As IntPtr
    Private Declare Function XCloseDisplay Lib "libX11" (display As IntPtr) As Integer
    Private Declare Function XDefaultRootWindow Lib "libX11" (display As IntPtr) As IntPtr
    Private Declare Function XTranslateCoordinates Lib "libX11" (display As IntPtr, src As IntPtr, dest As IntPtr, x As Integer, y As Integer, ByRef destX As Integer, ByRef destY As Integer, ByRef child As IntPtr) As Boolean

    ' the child of the form whose X window is uppermost at the screen point
    Private Shared Function UppermostChildAt(form As Form, p As Point) As Control
        Dim d = XOpenDisplay(IntPtr.Zero), w = XDefaultRootWindow(d), child As IntPtr, x = p.X, y = p.Y
        Try
            Do
                XTranslateCoordinates(d, w, w, x, y, x, y, child)
                If child = IntPtr.Zero Then Return Nothing
                XTranslateCoordinates(d, w, child, x, y, x, y, IntPtr.Zero)
                w = child
                Dim c = Control.FromHandle(w)
                If c IsNot Nothing AndAlso c.Parent Is form Then Return c
            Loop
        Finally
            XCloseDisplay(d)
        End Try
    End Function

    <Fact>
    Public Sub EquipmentPicker_ForASelectedRow_ShowsItsPanelOnTopAndReturnsThePick()
        mCashManager.ReloadCashData(True)
        Dim dlg As New Dlgサービス計画_提供サービス計画書_福祉用具品目選択("201804")
        Dim atKind As Control = Nothing, atModel As Control = Nothing
        AddHandler dlg.Shown, Sub()
                                  Application.DoEvents()
                                  atKind = UppermostChildAt(dlg, dlg.cmb貸与品の種類.PointToScreen(New Point(10, 10)))
                                  atModel = UppermostChildAt(dlg, dlg.hist機種.PointToScreen(New Point(30, 10)))
                                  dlg.cmb貸与品の種類.SelectedIndex = 1
                                  dlg.hist機種.Text = "標準型車いす"
                                  dlg.OK_Button.PerformClick()
                              End Sub
        Using dlg
            ' as the row's ▼ opens it for an empty row
            Assert.Equal(DialogResult.OK, dlg.ShowDialog_選定福祉用具("", "", ""))
            Assert.Same(dlg.pnl選定福祉用具用, atKind)
            Assert.Same(dlg.pnl選定福祉用具用, atModel)
            Assert.Equal(dlg.cmb貸与品の種類.Items(1).ToString(), dlg.選定福祉用具_貸与品の種類)
            Assert.Equal("標準型車いす", dlg.選定福祉用具_機種)
        End Using
    End Sub

End Class
