' Text box that caps input at a byte count measured in Shift_JIS rather than a character count.
' WndProc intercepts typed characters and paste messages: OnChar rejects a keystroke whose bytes
' would push the text over MyMaxByteLength, and OnPaste inserts only as many whole characters from
' the clipboard as still fit. LeftB and MidB cut strings at Shift_JIS byte positions for the
' truncated paste.
Imports System.ComponentModel

Public Class MyMaxByteLengthTextBox
    Private mMaxByteLength As Integer

    Public Sub New()
        MyBase.New()


        InitializeComponent()

        '初期値の設定はInitializeComponentの後で行う
        MyMaxByteLength = 65535

    End Sub


    '入力可能な最大バイト数
    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode"), _
     Category("動作"), _
     Description("エディット コントロールに入力できる最大文字バイト数を指定します。"), _
     DefaultValue(65535)> _
    Public Overridable Property MyMaxByteLength() As Integer
        Get
            Return mMaxByteLength
        End Get
        Set(ByVal Value As Integer)
            If mMaxByteLength = Value Then Exit Property
            mMaxByteLength = Value
        End Set
    End Property

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Select Case m.Msg
            'キーが押された
            Case &H102 'WM_CHAR
                ' WParam carries the typed character code.
                Dim e As New KeyPressEventArgs(ChrW(m.WParam.ToInt32()))
                OnChar(e)
                ' Returning before MyBase.WndProc drops the character entirely.
                If e.Handled Then Exit Sub
            Case &H302 'WM_PASTE
                '入力できない場合はペースト出来ないようにする
                If MaxLength * 2 > MyMaxByteLength Then
                    OnPaste(New EventArgs)
                    Exit Sub
                End If
        End Select

        MyBase.WndProc(m)

    End Sub

    Protected Overridable Sub OnChar(ByVal e As KeyPressEventArgs)
        '制御文字なら、そのまま
        If Char.IsControl(e.KeyChar) Then Exit Sub

        'Shift-JISとする
        'Unicodeにすると'\'をOSによって全角にしたり半角にしたりするため
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")

        ' Selected text is replaced by the keystroke, so its bytes are subtracted: "abc" with "c"
        ' selected, typing "あ" gives 3 + 2 - 1 = 4, rejected when the limit is 3.
        Dim orgLength As Integer = enc.GetByteCount(Me.Text)
        Dim addLength As Integer = enc.GetByteCount(e.KeyChar.ToString)
        Dim selLength As Integer = enc.GetByteCount(Me.SelectedText)

        '入力できる以上なら、キー入力を無効にする
        If (orgLength + addLength - selLength) > MyMaxByteLength Then
            e.Handled = True
        End If

    End Sub

    Protected Overridable Sub OnPaste(ByVal e As EventArgs)

        Dim data As Object = Clipboard.GetDataObject.GetData(DataFormats.Text)

        If data Is Nothing Then Exit Sub

        'Shift-JISとする
        'Unicodeにすると'\'をOSによって全角にしたり半角にしたりするため
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")

        Dim stClip As String
        Dim nClipLength, nEditLength, nSelLength, nRestLength As Integer

        stClip = data.ToString
        nEditLength = enc.GetByteCount(Me.Text)          'エディット・ボックス内のデータサイズ
        nClipLength = enc.GetByteCount(stClip)           'クリップボードのデータサイズ
        nSelLength = enc.GetByteCount(Me.SelectedText)   '反転選択している文字列のデータサイズ
        ' Bytes left after removing the selection: limit 10, 8 bytes of text, 2 selected gives 4.
        nRestLength = MyMaxByteLength - (nEditLength - nSelLength) '貼り付けられる最大のデータサイズを計算

        '入力できるバイト数が無ければ終了
        If nRestLength <= 0 Then
            Exit Sub
        End If

        If nRestLength >= nClipLength Then
            '制限未満ならそのままペースト
            Me.SelectedText = stClip
        Else
            'Shift-JISとする
            'Unicodeにすると'\'をOSによって全角にしたり半角にしたりするため
            Dim nCut As Integer = 0
            Dim nBytes As Integer = 0
            ' Counts whole characters so the cut never splits a double-byte character: with 4
            ' bytes left, "ああa" stops after the two あ at 4 bytes, since adding "a" would make 5.
            Do While nCut < stClip.Length
                Dim nChar As Integer = enc.GetByteCount(stClip.Substring(nCut, 1))
                If nBytes + nChar > nRestLength Then Exit Do
                nBytes += nChar
                nCut += 1
            Loop
            Me.SelectedText = LeftB(stClip, nBytes)
        End If
    End Sub


    Private Overloads Shared Function LeftB(ByVal stTarget As String, ByVal iByteSize As Integer) As String
        ' Positions are 1-based, so this returns the first iByteSize bytes.
        Return MidB(stTarget, 1, iByteSize)
    End Function

    Private Overloads Shared Function MidB(ByVal stTarget As String, ByVal iStart As Integer) As String
        Dim B() As Byte
        Dim enc As System.Text.Encoding

        'Shift-JISとする
        'Unicodeにすると'\'をOSによって全角にしたり半角にしたりするため
        enc = System.Text.Encoding.GetEncoding("Shift_JIS")

        B = enc.GetBytes(stTarget)
        ' Decodes from the 1-based byte position iStart to the end of the encoded bytes.
        Return enc.GetString(B, iStart - 1, B.Length - iStart + 1)
    End Function

    Private Overloads Shared Function MidB(ByVal stTarget As String, ByVal iStart As Integer, ByVal iByteSize As Integer) As String
        Dim B() As Byte
        Dim enc As System.Text.Encoding

        'Shift-JISとする
        'Unicodeにすると'\'をOSによって全角にしたり半角にしたりするため
        enc = System.Text.Encoding.GetEncoding("Shift_JIS")

        B = enc.GetBytes(stTarget)
        Return enc.GetString(B, iStart - 1, iByteSize)
    End Function

End Class
