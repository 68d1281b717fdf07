' Holds a fixed map from old plan-table columns to new tables, and a photo control built around
' PictureBox1. A photo can come from the 参照 menu, a dropped file, a bitmap dragged from another
' MyImage, or stored bytes. Every path ends by assigning _MyOrgImage, which may re-encode the
' photo as JPEG, keeps it, shows a white-backed thumbnail and raises TextChanged. File-based
' photos first pass IsJpegファイル, funサイズ変換 and the 500KB check in funCheckSize. _LoadData records
' the key it read, so a later _SaveData under a different key removes the old record before saving
' or deleting.
Imports System.Text
Imports System.IO
Imports FCLib
Imports NPOI.SS

''' <summary>
''' One mapping pair: a column in an old table and the table and column that replace it.
''' </summary>
Public Class OldNewTableColumn
    Public Property OldTableName As String
    Public Property OldColumnName As String
    Public Property NewTableName As String
    Public Property NewColumnName As String

    ''' <summary>
    ''' Returns four pairs in a fixed order, each moving one column of mAdo.TBL_KEIKAKUSYO_2 into
    ''' its own new table under the same column name; a new array is built on every call.
    ''' </summary>
    Public Shared Function CreateArrayFor履歴文例() As OldNewTableColumn()
        Dim lst As New List(Of OldNewTableColumn)
        Dim rec As OldNewTableColumn

        rec = New OldNewTableColumn
        rec.OldTableName = mAdo.TBL_KEIKAKUSYO_2
        rec.OldColumnName = "課題"
        rec.NewTableName = "T_サービス計画_居宅_計画書2_詳細01_課題"
        rec.NewColumnName = "課題"
        lst.Add(rec)

        rec = New OldNewTableColumn
        rec.OldTableName = mAdo.TBL_KEIKAKUSYO_2
        rec.OldColumnName = "長期目標"
        rec.NewTableName = "T_サービス計画_居宅_計画書2_詳細02_長期目標"
        rec.NewColumnName = "長期目標"
        lst.Add(rec)

        rec = New OldNewTableColumn
        rec.OldTableName = mAdo.TBL_KEIKAKUSYO_2
        rec.OldColumnName = "短期目標"
        rec.NewTableName = "T_サービス計画_居宅_計画書2_詳細03_短期目標"
        rec.NewColumnName = "短期目標"
        lst.Add(rec)

        rec = New OldNewTableColumn
        rec.OldTableName = mAdo.TBL_KEIKAKUSYO_2
        rec.OldColumnName = "サービス内容"
        rec.NewTableName = "T_サービス計画_居宅_計画書2_詳細04_援助内容"
        rec.NewColumnName = "サービス内容"
        lst.Add(rec)

        Return lst.ToArray
    End Function
End Class

'2017/09/06 クライアント選択をスキップした時の写真用
Public Class MyImage

    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Bound to the shell32 FindExecutable entry; lpResult receives the path of the program
    ''' associated with lpFile, and a return value above 32 means success.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("shell32.dll", EntryPoint:="FindExecutable")>
    Public Shared Function FindExecutable(ByVal lpFile As String, ByVal lpDirectory As String, ByVal lpResult As StringBuilder) As Integer
    End Function

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Only read inside the _MyOrgImage setter, so changing it does not re-encode the photo already
    ''' held.
    ''' </summary>
    Public Property _Jpeg形式で保存() As Boolean
        Get
            Return mIsJpeg形式で保存
        End Get
        Set(ByVal value As Boolean)
            mIsJpeg形式で保存 = value
        End Set
    End Property
    Private mIsJpeg形式で保存 As Boolean = False

    Public Property _Isコンテクスト非表示() As Boolean
        Get
            Return mIsコンテクスト非表示
        End Get
        Set(ByVal value As Boolean)
            mIsコンテクスト非表示 = value
        End Set
    End Property
    Private mIsコンテクスト非表示 As Boolean = False

    ''' <summary>
    ''' The setter is the single entry point for a new photo: when JPEG saving is on, the image is
    ''' written to memory as JPEG and decoded back, so the stored photo carries JPEG compression.
    ''' </summary>
    Public Property _MyOrgImage() As Image
        Get
            Return mMyOrgImage
        End Get
        Set(ByVal value As Image)
            If mIsJpeg形式で保存 Then
                Dim s As New MemoryStream
                If Not value Is Nothing Then
                    value.Save(s, System.Drawing.Imaging.ImageFormat.Jpeg)
                End If
                ' A Nothing value leaves the stream empty, so bin has length 0 and value stays
                ' Nothing.
                Dim bin As Byte() = StreamToBytes(s)
                If bin.Length <> 0 Then
                    value = ByteArrayToImage(bin)
                End If
            End If

            mMyOrgImage = value
            If value Is Nothing Then
                ' With no photo, the box falls back to the initial image, which may itself be
                ' Nothing.
                Me.PictureBox1.Image = m初期表示Image
            Else
                ' The thumbnail is drawn at the control's size at the moment of assignment;
                ' mMyOrgImage keeps the full-size image for saving and display.
                Me.PictureBox1.Image = createThumbnail(mMyOrgImage, Me.Width, Me.Height, Me._IsOrg拡大率)
            End If

            ' Raised on every assignment, clearing included, so listeners can treat it as a change
            ' mark.
            RaiseEvent TextChanged(Me, EventArgs.Empty)
        End Set
    End Property
    Private mMyOrgImage As Image

    ''' <summary>
    ''' Rewinds to position 0 so the whole stream is read whatever was written last; closing the
    ''' reader also closes p_sm, so the caller cannot use it afterwards.
    ''' </summary>
    Public Function StreamToBytes(ByRef p_sm As MemoryStream) As Byte()
        p_sm.Position = 0
        Dim br As New BinaryReader(p_sm)
        Dim b() As Byte = br.ReadBytes(CInt(p_sm.Length))
        br.Close()

        Return b
    End Function


    ''' <summary>
    ''' Off by default, so funサイズ変換 returns images untouched until this is set.
    ''' </summary>
    Public Property _Isサイズ変換() As Boolean
        Get
            Return mIsサイズ変換
        End Get
        Set(ByVal value As Boolean)
            mIsサイズ変換 = value
        End Set
    End Property
    Private mIsサイズ変換 As Boolean
    Public Property _変換サイズWidth() As Integer
        Get
            Return m変換サイズWidth
        End Get
        Set(ByVal value As Integer)
            m変換サイズWidth = value
        End Set
    End Property
    ''' <summary>
    ''' Default limits are 1024 wide and 768 high; funサイズ変換 scales larger photos down to fit inside
    ''' them.
    ''' </summary>
    Private m変換サイズWidth As Integer = 1024
    Public Property _変換サイズHeight() As Integer
        Get
            Return m変換サイズHeight
        End Get
        Set(ByVal value As Integer)
            m変換サイズHeight = value
        End Set
    End Property
    Private m変換サイズHeight As Integer = 768
    ''' <summary>
    ''' Replaces what PictureBox1 shows at once, even while a photo is held, until the next
    ''' _MyOrgImage assignment.
    ''' </summary>
    Public Property _初期表示Image() As Image
        Get
            Return m初期表示Image
        End Get
        Set(ByVal value As Image)
            m初期表示Image = value
            Me.PictureBox1.Image = value
        End Set
    End Property
    Private m初期表示Image As Image
    ''' <summary>
    ''' True fits the whole photo inside the box with white margins; False fills the box and crops
    ''' the overflow.
    ''' </summary>
    Public Property _IsOrg拡大率() As Boolean
        Get
            Return mIsOrg拡大率
        End Get
        Set(ByVal value As Boolean)
            mIsOrg拡大率 = value
        End Set
    End Property
    Private mIsOrg拡大率 As Boolean
    ''' <summary>
    ''' Forwards to PictureBox1, since the drag events are handled on the inner picture box.
    ''' </summary>
    Public Property AllowDrop() As Boolean
        Get
            Return mAllowDrop
        End Get
        Set(ByVal value As Boolean)
            mAllowDrop = value
            Me.PictureBox1.AllowDrop = value
        End Set
    End Property
    Private mAllowDrop As Boolean = True

    ''' <summary>
    ''' Single left clicks start a drag only when this is True.
    ''' </summary>
    Public Property Isドラッグアンドドロップ開始サポート() As Boolean
        Get
            Return mIsドラッグアンドドロップ開始サポート
        End Get
        Set(ByVal value As Boolean)
            mIsドラッグアンドドロップ開始サポート = value
        End Set
    End Property
    Private mIsドラッグアンドドロップ開始サポート As Boolean


    '2017/09/06 クライアント選択をスキップした時の写真用
    Private Sub MyImage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The two menu items are added only if _Isコンテクスト非表示 is False when Load runs; setting it
        ' later has no effect.
        If Not mIsコンテクスト非表示 Then

            Dim cnt参照 As New CntMenu写真_参照
            AddHandler cnt参照.Click, AddressOf CntMenu写真_参照_Click

            Dim cnt削除 As New CntMenu写真_削除
            AddHandler cnt削除.Click, AddressOf CntMenu写真_削除_Click

            Me.cntMenu.Items.Add(cnt参照)
            Me.cntMenu.Items.Add(cnt削除)

            Me.ContextMenuStrip = Me.cntMenu   '2017/09/02　BASEのmyImageを渡す。
        End If
    End Sub

    Public cntMenu As New System.Windows.Forms.ContextMenuStrip

    Public Class CntMenu写真_参照 : Inherits System.Windows.Forms.ToolStripMenuItem
        Public Sub New()
            Me.Text = "参照"
        End Sub
    End Class
    Public Class CntMenu写真_削除 : Inherits System.Windows.Forms.ToolStripMenuItem
        Public Sub New()
            Me.Text = "削除"
        End Sub
    End Class


    '2017/09/06 クライアント選択をスキップした時の写真用
    Public Sub CntMenu写真_参照_Click(sender As Object, e As EventArgs)

        ' Only bmp, jpg and jpeg files are offered, and IsJpegファイル checks the chosen name again.
        Dim ofild As New Windows.Forms.OpenFileDialog()
        With ofild
            .Title = "写真を選択してください。"
            .CheckFileExists = True 'ファイルが存在しない時はエラー表示
            .FileName = "" '最初に選択されるファイル名
            .InitialDirectory = ""
            .Filter = "画像ファイル|*.bmp;*.jpg;*.jpeg" '表示されるファイルの拡張子
            If .ShowDialog = Windows.Forms.DialogResult.OK Then '“OK"ボタンがクリック
                If IsJpegファイル(.FileName) Then
                    Dim imgFile As Image = New System.Drawing.Bitmap(.FileName)

                    Debug.Print("写真サイズ変換前：" & ImageToByteArray(imgFile).Length)
                    ' A photo still 500KB or more after scaling is rejected and the current photo
                    ' stays; the scaling runs again for the assignment, so the stored bitmap is a
                    ' fresh one.
                    If funCheckSize(funサイズ変換(imgFile)) Then Exit Sub

                    Me._MyOrgImage = funサイズ変換(imgFile)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns True when the photo is too large, measured on the bytes ImageConverter produces;
    ''' 1024 * 500 is 512000 bytes.
    ''' </summary>
    Private Function funCheckSize(ByVal img As Image) As Boolean
        Dim rSize As Integer = ImageToByteArray(img).Length
        Debug.Print("写真サイズ変換後：" & rSize)
        If rSize >= 1024 * 500 Then
            MsgBox("サイズが500KB以上の写真は保存できません。")
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns the same image when scaling is off or the photo already fits; otherwise it draws a
    ''' new Bitmap at the scaled size, keeping the aspect ratio.
    ''' </summary>
    Public Function funサイズ変換(ByVal img As Image) As Image
        If mIsサイズ変換 Then
            If img.Width > m変換サイズWidth Or img.Height > m変換サイズHeight Then
                Dim scaleH As Double
                Dim scaleW As Double
                ' Example with limits 1024x768: a 2048x1024 photo gives scaleW 0.5 and scaleH
                ' 0.75; a 2048x600 photo takes the second branch, and both scales are 0.5.
                If img.Width > m変換サイズWidth And img.Height > m変換サイズHeight Then
                    scaleW = m変換サイズWidth / img.Width
                    scaleH = m変換サイズHeight / img.Height
                ElseIf img.Width > m変換サイズWidth And img.Height <= m変換サイズHeight Then
                    scaleW = m変換サイズWidth / img.Width
                    scaleH = scaleW
                ElseIf img.Width <= m変換サイズWidth And img.Height > m変換サイズHeight Then
                    scaleH = m変換サイズHeight / img.Height
                    scaleW = scaleH
                End If

                ' The smaller scale wins, so 2048x1024 becomes 1024x512 and 2048x600 becomes
                ' 1024x300, each inside both limits.
                Dim scale As Double = Math.Min(scaleW, scaleH)
                Dim toW As Integer = CInt(img.Width * scale)
                Dim toH As Integer = CInt(img.Height * scale)

                Dim NewImg As Bitmap
                NewImg = New Bitmap(toW, toH)
                Dim g As Graphics = Graphics.FromImage(NewImg)
                g.DrawImage(img, 0, 0, toW, toH)
                g.Dispose()
                Return NewImg
            Else
                Return img
            End If
        Else
            Return img
        End If
    End Function

    ''' <summary>
    ''' Also handles the control's own Click, so a click raised by the control itself clears the
    ''' photo just as the 削除 item does.
    ''' </summary>
    Public Sub CntMenu写真_削除_Click(sender As Object, e As EventArgs) Handles MyBase.Click
        Me._MyOrgImage = Nothing
    End Sub


    ''' <summary>
    ''' Backed by mIsSizable and read only after a drop, to decide whether SizeChanged is raised.
    ''' </summary>
    Public Property _IsThumbnail As Boolean
        Get
            Return mIsSizable
        End Get
        Set(value As Boolean)
            mIsSizable = value
        End Set
    End Property
    Private mIsSizable As Boolean

    ''' <summary>
    ''' Always returns a new w by h bitmap painted white; a Nothing image yields a plain white
    ''' bitmap.
    ''' </summary>
    Public Function createThumbnail(ByVal image As Image, ByVal w As Integer, ByVal h As Integer, Optional ByVal IsOrg拡大率 As Boolean = False) As Image
        Dim r As System.Drawing.Bitmap = New Bitmap(w, h)
        Dim g As System.Drawing.Graphics = Graphics.FromImage(r)
        '背景色を白で塗りつぶす
        g.FillRectangle(New SolidBrush(Color.White), 0, 0, w, h)
        If Not IsOrg拡大率 Then
            If image Is Nothing = False Then
                ' Fill mode example: 400x200 into 100x100 scales by 100/200 = 0.5 to 200x100, and
                ' leftX = -50 crops 50 pixels from each side.
                If image.Width >= image.Height Then
                    'image.Width が大きいとき, image.Heightを高さに合わせる.
                    Dim scale As Double = h / image.Height
                    Dim toW As Integer = CInt(image.Width * scale)
                    Dim toH As Integer = CInt(image.Height * scale)
                    'center
                    Dim leftX As Integer = -CInt((toW - w) / 2)
                    ''縮小する
                    g.DrawImage(image, leftX, 0, toW, toH)
                Else
                    'image.Height が大きいとき, image.Widthを幅に合わせる.
                    Dim scale As Double = w / image.Width
                    Dim toW As Integer = CInt(image.Width * scale)
                    Dim toH As Integer = CInt(image.Height * scale)
                    'center
                    Dim topX As Integer = -CInt((toH - h) / 2)
                    ''縮小する
                    g.DrawImage(image, 0, topX, toW, toH)
                End If
                g.Dispose()
            End If
        Else
            If image Is Nothing = False Then
                Dim scaleW As Double = w / image.Width
                Dim scaleH As Double = h / image.Height

                ' Fit mode example: 400x200 into 100x100 gives scales 0.25 and 0.5, takes 0.25 to
                ' draw 100x50, and places it at (0, 25) with white bands above and below.
                Dim scale As Double = Math.Min(scaleW, scaleH)

                Dim toW As Integer = CInt(image.Width * scale)
                Dim toH As Integer = CInt(image.Height * scale)

                g.DrawImage(image, (w - toW) \ 2, (h - toH) \ 2, toW, toH)

                g.Dispose()
            End If
        End If
        Return r

    End Function


    ''' <summary>
    ''' Dropped files show a copy cursor and bitmaps from another box a move cursor; any other data
    ''' is refused.
    ''' </summary>
    Private Sub PictureBox1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles PictureBox1.DragEnter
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

    Public Event DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)   '2017/08/08

    Private Sub PictureBox1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles PictureBox1.DragDrop

        Dim iPicturebox As System.Windows.Forms.PictureBox = CType(sender, System.Windows.Forms.PictureBox)

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim srcarray As String()
            ' Only the first file of a multi-file drop is used.
            srcarray = CType(e.Data.GetData(DataFormats.FileDrop), String())

            ' Read into memory, so that the file is closed at once and the image keeps its own stream.
            Dim stream As New MemoryStream(File.ReadAllBytes(srcarray(0)))
            If IsJpegファイル(srcarray(0)) Then
                Dim newImage As Image = System.Drawing.Image.FromStream(stream, False, False)

                If funCheckSize(funサイズ変換(newImage)) Then Exit Sub

                Me._MyOrgImage = funサイズ変換(newImage)
            End If
        ElseIf e.Data.GetDataPresent(DataFormats.Bitmap) Then
            ' The source box's QueryContinueDrag sets MyImage_DroppedBox at drop time, before this
            ' handler runs. This box's current photo goes back to that source, so the two boxes
            ' swap photos. A bitmap from outside has no source box and only replaces this photo.
            If MyImage_DroppedBox IsNot Nothing Then MyImage_DroppedBox._MyOrgImage = Me._MyOrgImage
            Dim newImage As Image
            newImage = CType(e.Data.GetData(DataFormats.Bitmap), Image)
            Me._MyOrgImage = newImage
        End If

        ' SizeChanged and DragDrop are raised with the inner PictureBox as sender, even when the
        ' dropped file was rejected by a check above.
        If mIsSizable Then
            RaiseEvent SizeChanged(sender, e)
        End If
        RaiseEvent DragDrop(sender, e)
    End Sub

    ''' <summary>
    ''' Shows its own message box on rejection, so callers simply skip the photo when it returns
    ''' False.
    ''' </summary>
    Public Function IsJpegファイル(ByVal iName As String) As Boolean
        ' Matches when ".bmp", ".jpeg" or ".jpg" appears anywhere in the lower-cased name, not
        ' only as the final extension.
        If InStr(LCase(iName), ".bmp") > 0 Or InStr(LCase(iName), ".jpeg") > 0 Or InStr(LCase(iName), ".jpg") > 0 Then
            Return True
        Else
            MsgBox("Jpegファイル、bmp以外のファイルは保存できません。")
            Return False
        End If
    End Function

    ''' <summary>
    ''' Single left click starts a drag of the held photo; double left click opens it outside the
    ''' program.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        '2017/08/08 ドラッグした時は _MyOrgImage がnot nothing ドロップしたときは nothing
        If e.Button = Windows.Forms.MouseButtons.Left And e.Clicks = 1 Then
            '無駄なドラッグアンドドロップ処理が多かったが、指定処理に限ってサポートする
            If Me.Isドラッグアンドドロップ開始サポート Then
                If _MyOrgImage Is Nothing Then
                Else
                    ' DoDragDrop does not return until the drag ends, so the drop target's
                    ' DragDrop handler has already run by the next line.
                    Dim rtn As DragDropEffects = PictureBox1.DoDragDrop(_MyOrgImage, DragDropEffects.All)
                    ' The drop is over: no later drop may take this box for its source.
                    MyImage_DroppedBox = Nothing
                End If
            End If
            '写真拡大処理
        ElseIf e.Button = Windows.Forms.MouseButtons.Left And e.Clicks = 2 Then
            If _MyOrgImage Is Nothing = False Then
                Try
                    Dim bmp As New Bitmap(_MyOrgImage.Width, _MyOrgImage.Height)
                    bmp = CType(_MyOrgImage, Bitmap)
                    ' Every double click overwrites the same temp.jpg in the executable's folder,
                    ' then the shell opens it with the program associated with .jpg.
                    Dim sPath As String = fc.aシステム関係.実行時のEXEパス() & "\temp.jpg"
                    bmp.Save(sPath, System.Drawing.Imaging.ImageFormat.Jpeg)

                    System.Diagnostics.Process.Start(sPath)
                Catch ex As Exception
                    MsgBox("プログラムを起動できません。")
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing for an empty control, which _SaveData treats as a request to delete the
    ''' stored record.
    ''' </summary>
    Public Function _Screen2Data() As Byte()
        If _MyOrgImage Is Nothing Then
            Return Nothing
        Else
            Return ImageToByteArray(_MyOrgImage)
        End If
    End Function

    Public Shared Function ImageToByteArray(ByVal img As Image) As Byte()
        If img Is Nothing Then Return Nothing
        Dim ic As ImageConverter = New ImageConverter
        Return DirectCast(ic.ConvertTo(img, GetType(Byte())), Byte())
    End Function

    Public Sub _Data2Screen(ByVal iBytes As Byte())
        If iBytes Is Nothing Then Exit Sub
        Me._MyOrgImage = ByteArrayToImage(iBytes)
    End Sub

    ''' <summary>
    ''' Nothing or a zero-length array yields Nothing, so empty stored data clears the control.
    ''' </summary>
    Public Shared Function ByteArrayToImage(ByVal b As Byte()) As Image
        If b Is Nothing OrElse b.Length = 0 Then Return Nothing
        Dim ic As ImageConverter = New ImageConverter
        Return DirectCast(ic.ConvertFrom(b), Image)
    End Function

    ''' <summary>
    ''' Runs in the drag source, so MyImage_DroppedBox names the box the photo was dragged from.
    ''' </summary>
    Private Sub PictureBox1_QueryContinueDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.QueryContinueDragEventArgs) Handles PictureBox1.QueryContinueDrag
        If e.Action = DragAction.Drop Then '　ドロップされた場合
            MyImage_DroppedBox = Me
        End If
    End Sub

    Public Sub _Clear()
        Me._MyOrgImage = Nothing
    End Sub

    '======================================
    '
    '　　　　　DB LOAD SAVE 共用化用
    '
    '======================================

    Public Function _IsEmpty() As Boolean
        ' Empty means no photo is held; the initial image does not count.
        Return (Me._MyOrgImage Is Nothing)
    End Function

    ''' <summary>
    ''' Key of the record last read or saved; Nothing and "" compare equal in VB, so a control never
    ''' loaded counts as new.
    ''' </summary>
    Private load済みKey As String
    Public Sub _LoadData(ByVal Key As String)
        ' Clearing first means a failed load leaves the control empty and raises TextChanged.
        Me._Clear()
        Try
            Dim a As cAdo = fc.AdoObj_Seq
            Dim bin As Byte() = cデータ_バイナリ管理._SharedLoadバイナリ(a, Key, Nothing)
            Me._Data2Screen(bin)
            load済みKey = Key
        Catch ex As Exception
            load済みKey = ""
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Keeps one stored record per control: if the photo was loaded under another key, that record
    ''' is deleted before the new key is handled.
    ''' </summary>
    Public Sub _SaveData(ByVal adoObj As cAdo, ByVal Key As String)
        If "" <> load済みKey Then
            If load済みKey <> Key Then
                '１度読込まれていてKeyが異なってる場合は仕方ないので削除する
                '新規の場合は読込んでないので問題ない
                _DeleteData(load済みKey)
                load済みKey = ""
            End If
        End If

        ' Example: loaded as "A", saved as "B" deletes "A" then writes "B"; saved as "" deletes
        ' "A" and returns without saving.
        If "" = Key Then Exit Sub

        Dim bin As Byte() = Me._Screen2Data()
        ' An empty control deletes any record under Key instead of saving empty data, and forgets
        ' the key.
        If bin Is Nothing Then
            If "" <> Key Then _DeleteData(Key)
            load済みKey = ""
        Else
            cデータ_バイナリ管理._SharedSaveバイナリ(adoObj, Key, bin, Nothing)
            load済みKey = Key
        End If
    End Sub

    ''' <summary>
    ''' Shared, so it can remove a record without a control instance; it does not use the adoObj
    ''' passed to _SaveData.
    ''' </summary>
    Public Shared Sub _DeleteData(ByVal Key As String)
        '削除はトランザクション外
        cデータ_バイナリ管理._SharedDeleteバイナリ(fc.AdoObj_Upd, Key, False)
    End Sub

    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint

    End Sub
End Class
