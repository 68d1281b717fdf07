#Region "MS名前空間のインポート"

Imports System
Imports System.IO
Imports System.Diagnostics

#End Region

''' <summary>
''' Zipファイルをチェックするクラス
''' </summary>
Public Class ZipChecker

#Region "定数定義"

    ''' <summary>
    ''' PkZip先頭バイト定数
    ''' </summary>
    Private Const ZIP_LEAD_BYTES As Integer = &H4034B50

    ''' <summary>
    ''' Gzip先頭バイト定数
    ''' </summary>
    Private Const GZIP_LEAD_BYTES As UShort = &H8B1F

#End Region

#Region "インスタンス変数"

    ''' <summary>
    ''' 文字配列
    ''' </summary>
    Private ReadOnly leadBytes_ As Byte() = New Byte(3) {}

#End Region

#Region "コンストラクタ"

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="stream">Zipファイルストリーム</param>
    Public Sub New(ByVal stream As Stream)
        'パラメータチェック
        Debug.Assert(stream IsNot Nothing)

        'シーク可能かどうかをチェックする
        Debug.Assert(stream.CanSeek)

        '先頭位置にシークする
        stream.Seek(0, SeekOrigin.[Begin])

        'データ圧縮かどうか調べる。
        Try
            ' Read may return fewer than 4 bytes. Unread entries stay zero, so a very short stream
            ' can only match on its first two bytes, through the GZIP check.
            stream.Read(leadBytes_, 0, 4)
        Finally
            ' Runs even if Read throws, so the caller always gets the stream back at position 0.
            stream.Seek(0, SeekOrigin.[Begin])
        End Try
    End Sub

#End Region

#Region "パブリックメソッド"

    ''' <summary>
    ''' PkZip圧縮されているかどうかを判別する
    ''' </summary>
    ''' <returns>PkZip圧縮済の場合Trueを返す。
    ''' </returns>
    Public Function IsPkZipCompressed() As Boolean
        'マジック同定処理
        Return BitConverter.ToInt32(leadBytes_, 0) = ZIP_LEAD_BYTES
    End Function

    ''' <summary>
    ''' GZip 圧縮されているかどうかを判別する
    ''' </summary>
    ''' <returns>Gzip圧縮済の場合Trueを返す。</returns>
    Public Function IsGZipCompressed() As Boolean
        'マジック同定処理
        Return BitConverter.ToUInt16(leadBytes_, 0) = GZIP_LEAD_BYTES
    End Function

#End Region

#Region "プライベートメソッド"

    ''' <summary>
    ''' 圧縮データであるかどうか。
    ''' </summary>
    ''' <returns>圧縮データの場合、Trueを返す。</returns>
    Private Function IsCompressedData() As Boolean
        ' True when either signature matches. BitConverter uses the machine's byte order for both
        ' comparisons.
        Return IsPkZipCompressed() OrElse IsGZipCompressed()
    End Function

#End Region

End Class
