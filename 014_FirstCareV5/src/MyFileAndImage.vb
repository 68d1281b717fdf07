' Holds one attachment per control instance: either a picture, kept as an Image plus its encoded
' bytes, or any other file, kept only as raw bytes behind an icon and a clickable file-name label.
' Pictures arrive through the context menu's browse item, a file drop, a bitmap dragged from
' another instance, or _Data2Screen/_LoadData. Each of these ends in the _MyOrgImage setter, which
' can re-encode the picture as JPEG, refreshes _MyBynary and draws the thumbnail. _FileName
' decides the mode, because _Screen2Data and _Data2Screen test its extension, so it has to be set
' before _Data2Screen runs. The module field MyFileAndImage_DroppedBox links the drag source and
' the drop target, so a bitmap drag between two instances exchanges their pictures.
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Public Class MyFileAndImage

    Public mDroppedFile As System.IO.FileStream

    ''' <summary>
    ''' Declares the shell32 FindExecutable API, which writes into lpResult the path of the program
    ''' associated with lpFile; the caller sizes the StringBuilder buffer.
    ''' </summary>
    <DllImport("shell32.dll")> _
    Public Shared Function FindExecutable(ByVal lpFile As String, _
   ByVal lpDirectory As String, _
   ByVal lpResult As System.Text.StringBuilder) As Integer
    End Function


#Region "パブリックプロパティ"
    ''' <summary>
    ''' When True, every image assigned to _MyOrgImage is first encoded to JPEG and decoded back, so
    ''' the stored picture carries JPEG compression.
    ''' </summary>
    Private mIsJpeg形式で保存 As Boolean = False

    Public Property _Jpeg形式で保存() As Boolean
        Get
            Return mIsJpeg形式で保存
        End Get
        Set(ByVal value As Boolean)
            mIsJpeg形式で保存 = value
        End Set
    End Property


    Private mIsコンテクスト非表示 As Boolean = True
    Private mCntMenu As ContextMenuStrip

    ''' <summary>
    ''' True (the default) keeps the built-in menu detached. Setting False attaches it. Setting True
    ''' removes the menu only while it is still the attached one, so a menu assigned from outside
    ''' stays in place.
    ''' </summary>
    Public Property _Isコンテクスト非表示() As Boolean
        Get
            Return mIsコンテクスト非表示
        End Get
        Set(ByVal value As Boolean)
            mIsコンテクスト非表示 = value
            If value = False Then
                Me.ContextMenuStrip = mCntMenu
            ElseIf Me.ContextMenuStrip Is mCntMenu Then
                Me.ContextMenuStrip = Nothing
            End If
        End Set
    End Property


    Private mMyOrgImage As Image
    Public Property _MyOrgImage() As Image
        Get
            Return mMyOrgImage
        End Get
        Set(ByVal value As Image)

            ' A Nothing value leaves the memory stream empty, so mb has length 0 and value stays
            ' Nothing.
            If mIsJpeg形式で保存 = True Then

                Dim mSJpeg As New System.IO.MemoryStream
                If value IsNot Nothing Then value.Save(mSJpeg, ImageFormat.Jpeg)
                Dim mmb() As Byte = ImageToByteArray(value)
                Dim mb() As Byte = StreamToBytes(mSJpeg)
                If mb.Length <> 0 Then value = ByteArrayToImage(mb)
            End If

            ' Any assignment presents a picture, so the file-name label is hidden;
            ' Data2ScreenNotImage shows it again after its own assignment.
            mLinkLbl.Hide()
            mMyOrgImage = value
            ' _MyBynary is overwritten from the image on every assignment. For non-picture files
            ' the raw bytes must therefore be stored after any _MyOrgImage assignment, as the
            ' browse, drop and _Data2Screen paths do.
            _MyBynary = ImageToByteArray(value)
            If value Is Nothing Then
                Me.Image = m初期表示Image
            Else
                ' The thumbnail is drawn at the control's size at the moment of assignment.
                Me.Image = createThumbnail(mMyOrgImage, Me.Width, Me.Height, _IsOrg拡大率)
            End If

            ' Raises this class's own TextChanged event, so hosts learn that the attachment
            ' changed, including when it is cleared.
            RaiseEvent TextChanged(Me, EventArgs.Empty)

        End Set
    End Property

    ''' <summary>
    ''' Rewinds the stream and reads its whole length. Closing the BinaryReader also closes p_sm, so
    ''' the stream cannot be used after this call.
    ''' </summary>
    Public Function StreamToBytes(ByRef p_sm As IO.MemoryStream) As Byte()

        Dim ret() As Byte
        ' MemoryStream の位置を先頭に移動
        p_sm.Position = 0

        Dim br As New System.IO.BinaryReader(p_sm)
        ret = br.ReadBytes(CInt(p_sm.Length))

        br.Close()

        Return ret

    End Function

    ''' <summary>
    ''' When True, funサイズ変換 shrinks pictures that exceed the bounds held in m変換サイズWidth and
    ''' m変換サイズHeight.
    ''' </summary>
    Private mIsサイズ変換 As Boolean = False
    Public Property _Isサイズ変換() As Boolean
        Get
            Return mIsサイズ変換
        End Get
        Set(ByVal value As Boolean)
            mIsサイズ変換 = value
        End Set
    End Property
    Private m変換サイズWidth As Integer = 1024
    Public Property _変換サイズWidth() As Integer
        Get
            Return m変換サイズWidth
        End Get
        Set(ByVal value As Integer)
            m変換サイズWidth = value
        End Set
    End Property
    Private m変換サイズHeight As Integer = 768
    Public Property _変換サイズHeight() As Integer
        Get
            Return m変換サイズHeight
        End Get
        Set(ByVal value As Integer)
            m変換サイズHeight = value
        End Set
    End Property

    ''' <summary>
    ''' Its extension selects picture mode or file mode. When it is empty, a double-click opens
    ''' nothing.
    ''' </summary>
    Public _FileName As String = ""

    ''' <summary>
    ''' Placeholder shown whenever _MyOrgImage is set to Nothing.
    ''' </summary>
    Private m初期表示Image As Image
    Public Property _初期表示Image() As Image
        Get
            Return m初期表示Image
        End Get
        Set(ByVal value As Image)
            m初期表示Image = value
            Me.Image = value

        End Set
    End Property
    ''' <summary>
    ''' Passed to createThumbnail: True fits the whole picture inside white margins, False fills the
    ''' control and crops the overflow.
    ''' </summary>
    Private mIsOrg拡大率 As Boolean
    Public Property _IsOrg拡大率() As Boolean
        Get
            Return mIsOrg拡大率
        End Get
        Set(ByVal value As Boolean)
            mIsOrg拡大率 = value
        End Set
    End Property
    Private mIsドラッグアンドドロップ開始サポート As Boolean
    Public Property Isドラッグアンドドロップ開始サポート() As Boolean
        Get
            Return mIsドラッグアンドドロップ開始サポート
        End Get
        Set(ByVal value As Boolean)
            mIsドラッグアンドドロップ開始サポート = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' The link label covers the control at its construction-time size; Data2ScreenNotImage resizes
    ''' it again when it is shown. Because mIsコンテクスト非表示 starts True, the constructor normally leaves
    ''' the menu detached.
    ''' </summary>
    Public Sub New()
        MyBase.New
        AllowDrop = True
        InitializeComponent()

        mLinkLbl = New LinkLabel
        With mLinkLbl
            AddHandler .Click, AddressOf ClickLinkLblファイル名
            .Left = 5
            .Width = Me.Width
            .Height = Me.Height
            .AutoSize = False
            .TextAlign = ContentAlignment.MiddleLeft
            Me.Controls.Add(mLinkLbl)
            .Hide()
        End With
            mCntMenu = New ContextMenuStrip
            Dim mCntMenu写真_参照 As New CntMenu写真_参照
            AddHandler mCntMenu写真_参照.Click, AddressOf CntMenu写真_参照_Click

            Dim mCntMenu写真_削除 As New CntMenu写真_削除
            AddHandler mCntMenu写真_削除.Click, AddressOf CntMenu写真_削除_Click

            mCntMenu.Items.Add(mCntMenu写真_参照)
            mCntMenu.Items.Add(mCntMenu写真_削除)
            If mIsコンテクスト非表示 = False Then Me.ContextMenuStrip = mCntMenu

    End Sub

    Public Class CntMenu写真_参照
        Inherits ToolStripMenuItem

        Public Sub New()
            Me.Text = "参照"

        End Sub

    End Class

    Public Class CntMenu写真_削除
        Inherits ToolStripMenuItem

        Public Sub New()
            Me.Text = "削除"
        End Sub
    End Class

    Public Sub CntMenu写真_参照_Click(ByVal sender As Object, _
                             ByVal e As System.EventArgs)
        Dim dlg As New OpenFileDialog
        Dim img As Image
        With dlg
            .Title = "写真を選択してください。"
            .CheckFileExists = True
            .FileName = ""
            .InitialDirectory = ""

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The resized picture is checked against the size limit before anything changes,
                ' so a rejected pick leaves the current picture and _FileName untouched.
                If Is画像ファイル(.FileName) = True Then
                    img = New Bitmap(.FileName)
                    Debug.Print("写真サイズ変換前：" & CStr(ImageToByteArray(img).Length))
                    If funCheckSize(funサイズ変換(img)) Then Exit Sub
                    ' Only the file name is kept, without its directory.
                    _FileName = System.IO.Path.GetFileName(.FileName)
                    _MyOrgImage = funサイズ変換(img)
                Else
                    ' Raw bytes are read after Data2ScreenNotImage, because that call assigns the
                    ' icon and so overwrites _MyBynary.
                    Data2ScreenNotImage(.FileName)
                    _MyBynary = System.IO.File.ReadAllBytes(.FileName)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns True and shows a message when the encoded picture is 512000 bytes (500 × 1024) or
    ''' more; callers then abandon the load.
    ''' </summary>
    Private Function funCheckSize(img As Image) As Boolean
        Dim mLength As Integer = ImageToByteArray(img).Length
        Debug.Print("写真サイズ変換後：" & CStr(mLength))

        If mLength >= 512000 Then
            MsgBox("サイズが500KB以上の写真は保存できません。")
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Returns img itself when resizing is off or the picture fits in both dimensions. Otherwise it
    ''' returns a new bitmap scaled by one ratio, so the aspect ratio is preserved.
    ''' </summary>
    Public Function funサイズ変換(img As Image) As Image
        Dim bs As Bitmap
        Dim HeightOrgByWidth As Double
        Dim WidthOrgByDestination As Double
        If mIsサイズ変換 Then
            If img.Width > m変換サイズWidth Or img.Height > m変換サイズHeight Then

                If img.Width > m変換サイズWidth And img.Height > m変換サイズHeight Then
                    WidthOrgByDestination = CDbl(m変換サイズWidth) / CDbl(img.Width)
                    HeightOrgByWidth = CDbl(m変換サイズHeight) / CDbl(img.Height)
                ElseIf img.Width > m変換サイズWidth And img.Height <= m変換サイズHeight Then
                    WidthOrgByDestination = CDbl(m変換サイズWidth) / CDbl(img.Width)
                    HeightOrgByWidth = WidthOrgByDestination
                ElseIf img.Width <= m変換サイズWidth And img.Height > m変換サイズHeight Then
                    HeightOrgByWidth = CDbl(m変換サイズHeight) / CDbl(img.Height)
                    WidthOrgByDestination = HeightOrgByWidth
                End If
                ' Worked values with bounds of 1024×768: a 2048×1536 picture gives ratios 0.5 and
                ' 0.5, so the result is 1024×768. A 1500×600 picture exceeds only in width, giving
                ' a ratio of 0.6827, so the result is 1024×410.
                Dim Ratio As Double = Math.Min(WidthOrgByDestination, HeightOrgByWidth)
                Dim w As Integer = CInt(img.Width * Ratio)
                Dim h As Integer = CInt(img.Height * Ratio)
                bs = New Bitmap(w, h)
                Dim dstg As Graphics = Graphics.FromImage(bs)
                dstg.DrawImage(img, 0, 0, w, h)
                dstg.Dispose()

                Return bs
            End If
        End If
        Return img

    End Function

    Public Sub CntMenu写真_削除_Click(ByVal sender As Object, _
                                       ByVal e As System.EventArgs)
        ' Clearing through the setter also resets _MyBynary, hides the label and shows the
        ' placeholder.
        _MyOrgImage = Nothing
    End Sub


    ''' <summary>
    ''' Backs _IsThumbnail. When True, a drop raises SizeChanged.
    ''' </summary>
    Private mIsSizable As Boolean

    Public Property _IsThumbnail() As Boolean
        Get
            Return mIsSizable
        End Get
        Set(ByVal value As Boolean)
            mIsSizable = value
        End Set
    End Property

    ''' <summary>
    ''' Always returns a w×h bitmap with a white background, which stays blank when image is
    ''' Nothing; w and h must be positive, since Bitmap rejects a zero size.
    ''' </summary>
    Public Function createThumbnail(ByVal image As Image, ByVal w As Integer, ByVal h As Integer, Optional IsOrg拡大率 As Boolean = False) As Image
        Dim bs As Bitmap = New Bitmap(w, h)
        Dim g As Graphics = Graphics.FromImage(bs)

        Dim white As Brush = New SolidBrush(System.Drawing.Color.White)
        g.FillRectangle(white, 0, 0, w, h)
        white.Dispose()

        If image IsNot Nothing Then


            If IsOrg拡大率 Then

                ' Fit mode, worked: 400×200 into 100×100 gives ratios 0.25 and 0.5. The smaller
                ' one gives 100×50, drawn at (0,25).
                Dim WidthOrgByDestination As Double = CDbl(w) / CDbl(image.Width)
                Dim HeightOrgByWidth As Double = CDbl(h) / CDbl(image.Height)
                Dim Ratio As Double = Math.Min(WidthOrgByDestination, HeightOrgByWidth)
                Dim cw As Integer = CInt(image.Width * Ratio)
                Dim ch As Integer = CInt(image.Height * Ratio)
                g.DrawImage(image, (w - cw) \ 2, (h - ch) \ 2, cw, ch)
            Else
                ' Fill mode, worked: a landscape 400×200 scaled to height 100 becomes 200×100
                ' drawn at x = -50, so the centre 100 columns remain. Portrait pictures are scaled
                ' to the width and cropped vertically in the same way.
                If image.Width >= image.Height Then

                    Dim Ratio As Double = CDbl(h) / CDbl(image.Height)
                    Dim cw As Integer = CInt(image.Width * Ratio)
                    Dim ch As Integer = CInt(image.Height * Ratio)
                    Dim x As Integer = -CInt((cw - w) / 2)

                    g.DrawImage(image, x, 0, cw, ch)
                Else
                    Dim Ratio As Double = CDbl(w) / CDbl(image.Width)
                    Dim cw As Integer = CInt(image.Width * Ratio)
                    Dim ch As Integer = CInt(image.Height * Ratio)
                    Dim y As Integer = -CInt((ch - h) / 2)

                    g.DrawImage(image, 0, y, cw, ch)
                End If
            End If
            g.Dispose()
        End If
        Return bs
    End Function

    ''' <summary>
    ''' Files are offered as copies and bitmaps as moves, matching DoDragDrop in me_MouseDown, which
    ''' allows all effects.
    ''' </summary>
    Private Sub me_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        ElseIf e.Data.GetDataPresent(DataFormats.Bitmap) Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    Public Event TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    Private Sub me_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        Dim mPic As PictureBox = CType(sender, PictureBox)
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' Only the first dropped file is used.
            Dim fn() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())

            Dim fs As New System.IO.FileStream( _
                                    fn(0), _
                                    System.IO.FileMode.Open, _
                                    System.IO.FileAccess.Read)
            Dim fifo As New System.IO.FileInfo(fs.Name)

            If Is画像ファイル(fifo.Name) = True Then
                Dim img As Image
                ' Image.FromStream needs its stream to stay open for the image's lifetime, so fs
                ' is not closed here.
                img = Image.FromStream(fs, False, False)

                If funCheckSize(funサイズ変換(img)) Then
                    fs.Close()
                    Exit Sub
                End If
                _FileName = fifo.Name
                _MyOrgImage = funサイズ変換(img)
                ' The stream is closed only when the stored image is a separate bitmap, produced
                ' either by resizing or by the JPEG round trip in the setter; otherwise the stored
                ' image still reads from fs.
                If _MyOrgImage IsNot img Then fs.Close()
            Else
                Data2ScreenNotImage(fifo.Name)
                ' The file is read after Data2ScreenNotImage, because that call overwrites
                ' _MyBynary.
                ReDim _MyBynary(CInt(fs.Length - 1))
                fs.Read(_MyBynary, 0, _MyBynary.Length)
                fs.Close()
            End If
        ElseIf e.Data.GetDataPresent(DataFormats.Bitmap) Then

            ' The drag source registered itself in me_QueryContinueDrag. It receives this
            ' control's current picture before this control takes the dropped one, so the two
            ' instances swap pictures.
            If mBrivariaModule.MyFileAndImage_DroppedBox IsNot Nothing Then
                mBrivariaModule.MyFileAndImage_DroppedBox._MyOrgImage = _MyOrgImage
            End If

            Dim funimg As Image = CType(e.Data.GetData(DataFormats.Bitmap), Image)
            _MyOrgImage = funimg

        End If
        ' Forwards the drop arguments as SizeChanged, only when _IsThumbnail is True.
        If mIsSizable = True Then RaiseEvent SizeChanged(sender, e)

    End Sub
    ''' <summary>
    ''' Bytes that are saved for a non-picture file. In picture mode they mirror the image's
    ''' encoding and are rewritten by every _MyOrgImage assignment.
    ''' </summary>
    Public _MyBynary As Byte()

    Private Sub Data2ScreenNotImage(ByVal iFileName As String)
        Me._Clear()
        Me.Image = My.Resources.ケア記録_ファイル添付
        _MyOrgImage = My.Resources.ケア記録_ファイル添付
        Me.BackColor = System.Drawing.Color.White
        ' Shown only after the _MyOrgImage assignment above, because that setter hides the label.
        mLinkLbl.Show()
        mLinkLbl.BackColor = Color.Transparent
        mLinkLbl.Width = Me.Width
        mLinkLbl.Height = Me.Height

        mLinkLbl.Text = iFileName
        Me._FileName = iFileName
    End Sub
    ''' <summary>
    ''' Matches each extension anywhere in the lower-cased name, not only at the end; InStr returns
    ''' 0 when the text is absent. "A.JPG" gives True and "x.gif" gives False.
    ''' </summary>
    Public Function Is画像ファイル(ByVal iName As String) As Boolean
        Dim mI As Integer
        mI = InStr(LCase(iName), ".bmp")
        If mI > 0 Then Return True
        If InStr(LCase(iName), ".jpeg") > 0 Then Return True
        If InStr(LCase(iName), ".jpg") > 0 Then Return True
        If InStr(LCase(iName), ".png") > 0 Then Return True
        Return False
    End Function
    Private Sub me_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' A single left click drags the image when enabled. A double click with a file name writes
        ' the bytes beside the EXE, opens them with the associated program, and deletes the file
        ' when that program exits.
        If e.Button = Windows.Forms.MouseButtons.Left And e.Clicks = 1 Then
            If Me.Isドラッグアンドドロップ開始サポート = False Then Exit Sub
            Dim img As Image = _MyOrgImage
            Dim drgDropEffect As DragDropEffects
            If img Is Nothing Then Exit Sub

            ' DoDragDrop blocks until the drag ends. Clearing the shared field afterwards keeps a
            ' later drop from treating this instance as the source.
            drgDropEffect = DoDragDrop(img, DragDropEffects.All)
            mBrivariaModule.MyFileAndImage_DroppedBox = Nothing

        ElseIf e.Button = Windows.Forms.MouseButtons.Left And e.Clicks = 2 Then
            ' For a picture, the file written here holds the image's encoded bytes taken from
            ' _MyBynary.
            If _FileName <> "" Then
                Dim mPath As String = 添付ファイル展開パス()
                Dim mFSt As New System.IO.FileStream(mPath, System.IO.FileMode.Create, System.IO.FileAccess.Write)
                mFSt.Write(_MyBynary, 0, _MyBynary.Length)
                mFSt.Close()
                添付ファイル起動(mPath)
            End If
        End If
    End Sub
    Private Function IsBinaryIsImage() As Boolean


        Return True
    End Function
    ''' <summary>
    ''' Picture mode re-encodes the current image; Nothing means no picture. File mode returns the
    ''' raw bytes, or Nothing when there are none or they are empty.
    ''' </summary>
    Public Function _Screen2Data() As Byte()
        If Is画像ファイル(_FileName) Then
            If _MyOrgImage Is Nothing Then Return Nothing
            Return ImageToByteArray(_MyOrgImage)
        Else
            Dim mResult As Byte() = Nothing

            If _MyBynary IsNot Nothing Then
                If _MyBynary.Length <> 0 Then
                    mResult = _MyBynary
                End If
            End If

            Return mResult
        End If

    End Function
    ''' <summary>
    ''' Returns Nothing for a Nothing image instead of converting it.
    ''' </summary>
    Public Shared Function ImageToByteArray(ByVal img As Image) As Byte()
        Dim bytes As Byte()
        If img Is Nothing Then Return Nothing
        Dim converter As New ImageConverter()
        bytes = CType(converter.ConvertTo(img, GetType(Byte())), Byte())

        Return bytes
    End Function
    ''' <summary>
    ''' Relies on _FileName already holding the stored name, because its extension selects the
    ''' branch.
    ''' </summary>
    Public Sub _Data2Screen(iBytes() As Byte)
        If Is画像ファイル(_FileName) Then
            _MyOrgImage = ByteArrayToImage(iBytes)
        Else
            Data2ScreenNotImage(_FileName)
            _MyBynary = iBytes
        End If
    End Sub
    ''' <summary>
    ''' Returns Nothing for a Nothing or empty array.
    ''' </summary>
    Public Shared Function ByteArrayToImage(b() As Byte) As Image
        If ((b Is Nothing) OrElse (b.Length = 0)) Then Return Nothing
        Dim c As New ImageConverter
        Return CType(c.ConvertFrom(b), Image)
    End Function

    ''' <summary>
    ''' Runs on the drag source. At the moment of the drop it registers this instance, so the
    ''' target's DragDrop can hand its previous picture back.
    ''' </summary>
    Private Sub me_QueryContinueDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.QueryContinueDragEventArgs) Handles Me.QueryContinueDrag
        If e.Action = DragAction.Drop Then
            mBrivariaModule.MyFileAndImage_DroppedBox = Me


        End If
    End Sub
    Public Sub _Clear()
        _MyOrgImage = Nothing
    End Sub
    ''' <summary>
    ''' A non-picture attachment counts as non-empty, because Data2ScreenNotImage assigns an icon as
    ''' the image.
    ''' </summary>
    Public Function _IsEmpty() As Boolean
        Return _MyOrgImage Is Nothing
    End Function

    ''' <summary>
    ''' Clears first, then sets _FileName from the stored name before _Data2Screen, because the
    ''' name's extension decides how the bytes are shown.
    ''' </summary>
    Public Sub _LoadData(Key As String)
        _Clear()
        Dim cAdo As FCLib.cAdo = FCLib.fc.AdoObj_Seq
        Dim imgB() As Byte
        Dim ST As String = Nothing
        imgB = cデータ_バイナリ管理._SharedLoadバイナリ(cAdo, Key, ST)
        _FileName = ST
        _Data2Screen(imgB)

    End Sub
    ''' <summary>
    ''' Stores the bytes from _Screen2Data and the file name under Key, using the connection the
    ''' caller passes.
    ''' </summary>
    Public Sub _SaveData(ByVal adoObj As FCLib.cAdo, Key As String)
        cデータ_バイナリ管理._SharedSaveバイナリ(adoObj, Key, _Screen2Data, _FileName)
    End Sub
    Public Shared Sub _DeleteData(Key As String)
        Dim cAdo As FCLib.cAdo = FCLib.fc.AdoObj_Upd
        cデータ_バイナリ管理._SharedDeleteバイナリ(cAdo, Key, False)
    End Sub
    ''' <summary>
    ''' Same extract-and-open sequence as a double-click on the control.
    ''' </summary>
    Private Sub ClickLinkLblファイル名(sender As Object, e As EventArgs)
        Dim mPath As String = 添付ファイル展開パス()
        Dim mFSt As New System.IO.FileStream(mPath, System.IO.FileMode.Create, System.IO.FileAccess.Write)
        mFSt.Write(_MyBynary, 0, _MyBynary.Length)
        mFSt.Close()
        添付ファイル起動(mPath)
    End Sub
    Private Sub 添付ファイル起動(ByVal mPath As String)
        ' Process.Start returns Nothing when no new process is started, and the extracted file
        ' then stays on disk.
        Dim p As Process = Process.Start(mPath)
        If p Is Nothing Then Exit Sub
        AddHandler p.Exited, Sub(s As Object, ev As EventArgs) System.IO.File.Delete(mPath)
        p.EnableRaisingEvents = True
    End Sub
    ''' <summary>
    ''' The file goes into the EXE's folder under the attachment's bare name. FileMode.Create
    ''' overwrites any existing file with that name.
    ''' </summary>
    Private Function 添付ファイル展開パス() As String
        Return FCLib.fc.aシステム関係.実行時のEXEパス() & "\" & System.IO.Path.GetFileName(_FileName)
    End Function
    Private mLinkLbl As LinkLabel
End Class
