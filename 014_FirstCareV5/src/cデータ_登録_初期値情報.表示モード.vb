' The assessment list's mode condition the screens write as mCashManager.m初期値情報(True) inside their SQL (c簡易アセスメント, the assessment print dialogs), written from those callers and from c簡易アセスメント, which stores 表示モード as 支援 in 居宅支援モード and 提供 otherwise.
Partial Public Class cデータ_登録_初期値情報

    ''' <summary>
    ''' With 標準アセスメント_表示モード制御 on, the condition that keeps the assessments of the
    ''' current mode ("[表示モード] = '支援'" in 居宅支援モード, else '提供'), led by " And " when isAnd;
    ''' "" when the control is off, so every assessment is listed.
    ''' </summary>
    Default Public ReadOnly Property 標準アセスメント_表示モード条件(ByVal isAnd As Boolean) As String
        Get
            If Not 標準アセスメント_表示モード制御 Then Return ""
            Dim mode As FCLib.en.アセスメント_業務モード = If(FCLib.fc.Is居宅支援モード, FCLib.en.アセスメント_業務モード.支援, FCLib.en.アセスメント_業務モード.提供)
            Return If(isAnd, " And ", " ") & "[表示モード] = '" & mode.ToString() & "'"
        End Get
    End Property

End Class
