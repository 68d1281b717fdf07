' Drives the floating service-kind button while it is dragged over the schedule screen, turning it
' into a live preview of the block it would drop. Each left-button mouse move first moves the
' button so the grab point stays under the pointer. It then picks a target view from the display
' format and the focused service-kind code, and sizes the button to that view's cell or day grid.
' When the pointer point lies inside the target rectangle, mIsDragInView is set and the preview is
' recoloured; otherwise the button shrinks back to palette size. Leaving the button hides it.
Option Strict Off
Option Explicit On

Imports DalveRia.CType
Imports System.Data.SqlClient

Partial Public Class c予定管理_スケジュール画面
    Inherits c画面_基本

    '---サービス種類---------------------------------------------

    ' Preview sizes for the short-stay drag: no extra blank days are added to the default stay (plainest
    ' choice, no file fixes it), and one frame-line pixel is taken off the width.
    Private Const DefaultBlank As Integer = 0
    Private Const MyWaku_LineWidth As Integer = 1

    ''' <summary>
    ''' Outside the short-stay monthly format the button is shown with a hand cursor; all sizing
    ''' happens only while the left button is held.
    ''' </summary>
    Private Sub btnドラッグ中サービス種類_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnドラッグ中サービス種類.MouseMove
        With btnドラッグ中サービス種類
            Dim iWeekMode As Integer
            Dim mWidth As Integer
            Dim mHeight As Integer
            Dim mInView As Boolean
            Dim i種類コード As String
            Dim w_Left As Integer
            Dim w_Top As Integer
            Dim w_Right As Integer
            Dim w_Bottom As Integer
            Dim w_Days As Integer

            Dim w_小規模_宿泊_Left As Integer
            Dim w_小規模_宿泊_Top As Integer
            Dim w_小規模_宿泊_Right As Integer
            Dim w_小規模_宿泊_Bottom As Integer

            Dim w_医療訪問看護_Left As Integer
            Dim w_医療訪問看護_Top As Integer
            Dim w_医療訪問看護_Right As Integer
            Dim w_医療訪問看護_Bottom As Integer
            If mView表示形式 = FCLib.en.View表示形式.月間_短期系 Then
                btnドラッグ中サービス種類.Visible = False
                btnドラッグ中サービス種類.Cursor = Cursors.Default
            Else
                btnドラッグ中サービス種類.Visible = True
                btnドラッグ中サービス種類.Cursor = Cursors.Hand
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    mInView = False

                    If mView表示形式 = FCLib.en.View表示形式.月間_短期系 Then
                        mInView = False
                    Else
                        '.Topは動かしても反応しない????
                        .Location = New System.Drawing.Point(.Left + e.Location.X - mDragSyuruiStartXY.X, .Top + e.Location.Y - mDragSyuruiStartXY.Y)
                    End If
                    mWidth = 0
                    mHeight = 0

                    ' mViewLeft and mViewTop restart from the base view origin on each move before
                    ' a case adds a child view's offset; without this reset the offsets would pile
                    ' up move after move. w_Right and w_Bottom start at 0, so a format with no
                    ' case gives no usable target rectangle.
                    mViewLeft = クライアントForm.baseビュー.Left
                    mViewTop = クライアントForm.baseビュー.Top
                    w_Right = 0
                    w_Bottom = 0
                    ' i種類コード only feeds the default-height lookups; branch choice and colour still
                    ' use mSyuruiFocusNo. An empty month-end care level keeps "73" unchanged.
                    i種類コード = mSyuruiFocusNo
                    If FCLib.fc.Is小規模多機能版_認証済み Then
                        If m小規模多機能サービス種別 <> en.小規模多機能サービス種別.未定義 Then
                            i種類コード = "73"
                            '予防の方や、ランク指定の場合は、介護度を見て、サービス内容を決める
                            If "" <> m請求計算情報.保険証情報.月末の要介護度 Then
                                If InStr(m請求計算情報.保険証情報.月末の要介護度, "支援") > 0 Then
                                    i種類コード = c請求_基本.Get居宅To予防_サービス種類(i種類コード)
                                End If
                            End If

                        End If
                    End If
                    Select Case mView表示形式
                        Case FCLib.en.View表示形式.週間
                            mViewLeft = mViewLeft + クライアントForm.My週間ビュー1.Left
                            w_Right = mViewLeft + クライアントForm.My週間ビュー1.Width
                            mViewTop = mViewTop + クライアントForm.My週間ビュー1.Top
                            w_Bottom = mViewTop + クライアントForm.My週間ビュー1.Height
                            ' mInView is True only while the button does not yet have the slot
                            ' width, so the recolour and Refresh below run once on entering the
                            ' view rather than on every move.
                            mInView = Not (.Width = クライアントForm.My週間ビュー1._MyTimeWidth)

                            mWidth = クライアントForm.My週間ビュー1._MyTimeWidth
                            mHeight = クライアントForm.My週間ビュー1._MyTimeHeight

                            ' Weekly height is one time-slot height times the kind's default slot
                            ' count, e.g. 12 px × 3 = 36 px.
                            mHeight = mHeight * Me.GetDefaultHeight_サービス種類(i種類コード)

                        Case FCLib.en.View表示形式.月間
                            ' The flag is recomputed on every move. With kind 初期加算 it stays True
                            ' for "73" wherever the pointer is; otherwise it is True only while
                            ' the pointer is inside the short-stay view.
                            mIsDrag中の小規模多機能_宿泊スケジュール = False
                            If "73" = mSyuruiFocusNo Then
                                mIsDrag中の小規模多機能_宿泊スケジュール = True

                                If m小規模多機能サービス種別 <> en.小規模多機能サービス種別.初期加算 Then
                                    ' These bounds use mViewLeft/mViewTop before any child offset
                                    ' is added, so they are the short-stay view's rectangle
                                    ' measured from the base view origin.
                                    w_小規模_宿泊_Left = mViewLeft + クライアントForm.My月間_短期系_福祉用具ビュー1.Left
                                    w_小規模_宿泊_Right = w_小規模_宿泊_Left + クライアントForm.My月間_短期系_福祉用具ビュー1.Width

                                    w_小規模_宿泊_Top = mViewTop + クライアントForm.My月間_短期系_福祉用具ビュー1.Top
                                    w_小規模_宿泊_Bottom = w_小規模_宿泊_Top + クライアントForm.My月間_短期系_福祉用具ビュー1.Height

                                    If w_小規模_宿泊_Left <= .Location.X + mDragSyuruiStartXY.X AndAlso _
                                     .Location.X + mDragSyuruiStartXY.X <= w_小規模_宿泊_Right AndAlso _
                                     w_小規模_宿泊_Top <= .Location.Y + mDragSyuruiStartXY.Y AndAlso _
                                     .Location.Y + mDragSyuruiStartXY.Y <= w_小規模_宿泊_Bottom Then
                                        mIsDrag中の小規模多機能_宿泊スケジュール = True
                                    Else
                                        mIsDrag中の小規模多機能_宿泊スケジュール = False
                                    End If
                                End If

                            End If

                            mIsDrag中の医療訪問看護_スケジュール = False
                            ' The medical home-nursing target is considered only when the
                            ' IsDebug_訪問看護_医療保険 setting is on. The flag ends True only for focus
                            ' "13" or "63" with the pointer inside the same short-stay view.
                            If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then

                                mIsDrag中の医療訪問看護_スケジュール = ("13" = mSyuruiFocusNo OrElse "63" = mSyuruiFocusNo)

                                w_医療訪問看護_Left = mViewLeft + クライアントForm.My月間_短期系_福祉用具ビュー1.Left
                                w_医療訪問看護_Right = w_医療訪問看護_Left + クライアントForm.My月間_短期系_福祉用具ビュー1.Width

                                w_医療訪問看護_Top = mViewTop + クライアントForm.My月間_短期系_福祉用具ビュー1.Top
                                w_医療訪問看護_Bottom = w_医療訪問看護_Top + クライアントForm.My月間_短期系_福祉用具ビュー1.Height

                                If mIsDrag中の医療訪問看護_スケジュール AndAlso _
                                 w_医療訪問看護_Left <= .Location.X + mDragSyuruiStartXY.X AndAlso _
                                 .Location.X + mDragSyuruiStartXY.X <= w_医療訪問看護_Right AndAlso _
                                 w_医療訪問看護_Top <= .Location.Y + mDragSyuruiStartXY.Y AndAlso _
                                 .Location.Y + mDragSyuruiStartXY.Y <= w_医療訪問看護_Bottom Then
                                    mIsDrag中の医療訪問看護_スケジュール = True
                                Else
                                    mIsDrag中の医療訪問看護_スケジュール = False
                                End If
                            End If

                            ' Codes are compared as strings, so the first test admits any code
                            ' that sorts between "21" and "23", such as "22". Every code in this
                            ' list, and the small-multi stay cases, targets the short-stay view.
                            If ("21" <= mSyuruiFocusNo AndAlso mSyuruiFocusNo <= "23") OrElse _
                               "17" = mSyuruiFocusNo OrElse _
                                                            "38" = mSyuruiFocusNo OrElse _
                                                            "27" = mSyuruiFocusNo OrElse _
                                                            "28" = mSyuruiFocusNo OrElse _
                                                            mIsDrag中の小規模多機能_宿泊スケジュール OrElse _
                                                            en.小規模多機能サービス種別.宿泊 = m小規模多機能サービス種別 Then
                                mViewLeft = mViewLeft + クライアントForm.My月間_短期系_福祉用具ビュー1.Left
                                w_Right = mViewLeft + クライアントForm.My月間_短期系_福祉用具ビュー1.Width
                                mViewTop = mViewTop + クライアントForm.My月間_短期系_福祉用具ビュー1.Top
                                w_Bottom = mViewTop + クライアントForm.My月間_短期系_福祉用具ビュー1.Height
                                mInView = True
                                ' A multi-day bar is used unless the drag is a small-multi stay or
                                ' the kind is 宿泊 or 短期利用. For example, with 7 default days and a
                                ' 20 px day width, the width is 7 × 20 − 1 = 139 px, and the
                                ' current height is kept.
                                If (Not mIsDrag中の小規模多機能_宿泊スケジュール) AndAlso en.小規模多機能サービス種別.宿泊 <> m小規模多機能サービス種別 AndAlso en.小規模多機能サービス種別.短期利用 <> m小規模多機能サービス種別 Then
                                    w_Days = DefaultBlank + mCashManager.m初期値情報.短期生活_21_デフォルト日数
                                    mWidth = (w_Days * クライアントForm.My月間_短期系_福祉用具ビュー1._MyDayWidth) - MyWaku_LineWidth
                                    mHeight = .Height
                                Else
                                    ' Single-day preview: with a 20 px day width this gives 1 × 20
                                    ' − 1 = 19 px by a fixed 18 px height.
                                    mWidth = (DefaultBlank + 1) * クライアントForm.My月間_短期系_福祉用具ビュー1._MyDayWidth - MyWaku_LineWidth
                                    mHeight = 18
                                End If

                            ElseIf mIsDrag中の医療訪問看護_スケジュール Then

                                mViewLeft = mViewLeft + クライアントForm.My月間_短期系_福祉用具ビュー1.Left
                                w_Right = mViewLeft + クライアントForm.My月間_短期系_福祉用具ビュー1.Width
                                mViewTop = mViewTop + クライアントForm.My月間_短期系_福祉用具ビュー1.Top
                                w_Bottom = mViewTop + クライアントForm.My月間_短期系_福祉用具ビュー1.Height
                                ' mInView is forced True here, so the preview is recoloured and
                                ' refreshed on every move over this view.
                                mInView = True

                                mWidth = (DefaultBlank + 1) * クライアントForm.My月間_短期系_福祉用具ビュー1._MyDayWidth - MyWaku_LineWidth
                                mHeight = 18


                            Else
                                mViewLeft = mViewLeft + クライアントForm.My月間_スケジュールビュー1.Left
                                w_Right = mViewLeft + クライアントForm.My月間_スケジュールビュー1.Width
                                mViewTop = mViewTop + クライアントForm.My月間_スケジュールビュー1.Top
                                w_Bottom = mViewTop + クライアントForm.My月間_スケジュールビュー1.Height

                                ' On the ordinary monthly view the preview is one day wide; its
                                ' height is half the kind's slot count in time rows, rounded up.
                                mInView = Not (.Width = クライアントForm.My月間_スケジュールビュー1._MyDayWidth)
                                mWidth = クライアントForm.My月間_スケジュールビュー1._MyDayWidth
                                mHeight = クライアントForm.My月間_スケジュールビュー1._MyTimeHeight

                                Dim wHeight As Integer = GetDefaultHeight_サービス種類(i種類コード)

                                ' With a 10 px row, 4 slots give 10 × 4 / 2 = 20 px, and 3 slots
                                ' give CInt(15) + 1 = 16 px. With a 5 px row and 3 slots, CInt
                                ' rounds 7.5 to even, giving 8 + 1 = 9 px.
                                If wHeight Mod 2 = 0 Then
                                    mHeight = (mHeight * wHeight / 2)
                                Else
                                    mHeight = CInt(mHeight * wHeight / 2) + 1
                                End If
                            End If
                        Case FCLib.en.View表示形式.月間_短期系
                            '初期値がnothingであってほしい
                    End Select

                    ' Hit test on the pointer point (button location plus grab offset) against the
                    ' chosen view's rectangle, edges inclusive.
                    If mViewLeft <= .Location.X + mDragSyuruiStartXY.X AndAlso _
                     .Location.X + mDragSyuruiStartXY.X <= w_Right AndAlso _
                     mViewTop <= .Location.Y + mDragSyuruiStartXY.Y AndAlso _
                     .Location.Y + mDragSyuruiStartXY.Y <= w_Bottom Then
                        .Width = mWidth
                        .Height = mHeight
                        mIsDragInView = True
                        If mInView Then
                            ' Recentres the grab offset horizontally so that, after the resize,
                            ' the next move keeps the pointer in the middle of the preview.
                            mDragSyuruiStartXY.X = .Width / 2
                            mSyuruiFaceColor = PropIni_.SS_FaceColor(mSyuruiFocusNo, FCLib.en.定義_透明度.不透明, False)
                            btnドラッグ中サービス種類.Refresh()
                        End If
                    Else
                        mIsDragInView = False
                        ' Outside every target, the button returns to the palette button size. On
                        ' leaving, the saved caption and a white face are restored.
                        .Width = クライアントForm.btn種類_11.Width
                        .Height = クライアントForm.btn種類_11.Height
                        If mInView Then
                            mSyuruiCaption = mSaveCaption
                            mSyuruiFaceColor = System.Drawing.Color.White
                            btnドラッグ中サービス種類.Refresh()
                        End If
                    End If

                End If
            End If
        End With
    End Sub


    ''' <summary>
    ''' Any time the pointer leaves the button, the preview disappears; it is shown again by the
    ''' next mouse move outside the short-stay monthly format.
    ''' </summary>
    Private Sub btnドラッグ中サービス種類_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnドラッグ中サービス種類.MouseLeave
        btnドラッグ中サービス種類.Visible = False
    End Sub
End Class
