' Accumulates one office's monthly claim totals and turns them into quoted CSV lines of two record
' types, "7111" and "7113", appended to a caller-owned list. cデータ_様式第一 keeps a 26×7 Integer grid
' filled through Add, which posts each amount to its own cell and also to one subtotal row. The
' shared MakeCSV_様式第一データ later reads the grid held in i国保連_データ.様式第一 and writes one 7111 line per
' populated row. cデータ_様式第一の二 keeps seven named totals buckets instead of a grid, and writes one
' 7113 line per populated bucket through MakeCSVRow様式一の二. Both writers take the year-month and
' office number from the passed cデータ_請求_国保連, skip rows or buckets whose count is not above zero,
' and append in a fixed order, so call order decides line order.
Option Strict On
Imports FCLib

''' <summary>給付管理データ様式第一（集計）</summary>
Public Class cデータ_様式第一
    ''' <summary>件数や金額(行,列)</summary>
    Public 件数や金額(0 To 25, 0 To 6) As Integer
    ''' <summary>請求対象年月</summary>
    Public 請求対象年月 As Date
    ''' <summary>事業所番号</summary>
    Public 事業所番号 As String
    ''' <summary>事業所名称</summary>
    Public 事業所名称 As String
    Public 所在地_郵便番号 As String
    Public 所在地 As String
    Public 連絡先_電話番号 As String

    ''' <summary>
    ''' The row and column enums are used directly as indexes into the 0–25 × 0–6 grid, so their
    ''' values must fall in those ranges or the assignment throws IndexOutOfRangeException. Example:
    ''' Add(保険請求_サービス提供, col, 500) raises that cell by 500 and also raises (2, col) by 500.
    ''' </summary>
    Public Sub Add(ByVal i行_名 As en.様式第一_行, ByVal i列_名 As en.様式第一_列, ByVal i件数または金額 As Integer)
        Me.件数や金額(i行_名, i列_名) = Me.件数や金額(i行_名, i列_名) + i件数または金額

        ' Each call also feeds exactly one subtotal row in the same column. The two 保険請求 rows go
        ' to row 2, the two 特定入所者 rows go to rows 22 and 24, and every other row goes to row 20.
        If i行_名 = en.様式第一_行.保険請求_サービス提供 OrElse i行_名 = en.様式第一_行.保険請求_居宅介護支援 Then
            Me.件数や金額(2, i列_名) = Me.件数や金額(2, i列_名) + i件数または金額
        ElseIf i行_名 = en.様式第一_行.特定入所者_保険請求_サービス提供 Then
            Me.件数や金額(22, i列_名) = Me.件数や金額(22, i列_名) + i件数または金額
        ElseIf i行_名 = en.様式第一_行.特定入所者_公費請求_12_生保_サービス提供 Then
            Me.件数や金額(24, i列_名) = Me.件数や金額(24, i列_名) + i件数または金額
        Else
            Me.件数や金額(20, i列_名) = Me.件数や金額(20, i列_名) + i件数または金額
        End If
    End Sub

    ''' <summary>
    ''' Formats with a VB Format pattern, but returns an empty string for zero so that empty cells
    ''' print as blanks. Example: Edit数値(1200, "#,##0") gives "1,200", while Edit数値(0, "#,##0")
    ''' gives "".
    ''' </summary>
    Public Shared Function Edit数値(ByVal i数値 As Integer, ByVal iフォーマット As String) As String
        Edit数値 = Microsoft.VisualBasic.Format(i数値, iフォーマット)
        ' This runs after the Format call, so a zero result is first formatted and then
        ' overwritten with "".
        If 0 = i数値 Then Edit数値 = ""
    End Function

    ''' <summary>
    ''' 様式第一データをcsvファイル出力用文字列リストに追加する
    ''' </summary>
    ''' <param name="i国保連_データ"></param>
    ''' <param name="o出力リスト">o:CSV出力するデータ文字列リスト</param>
    ''' <remarks>"7111","年月","事業所番号","１（保険請求）or ２（公費請求）","００ or 12（生保）or...",件数,各費用,,,
    ''' ※公費の場合医療は単位数がないので
    ''' </remarks>
    Public Shared Sub MakeCSV_様式第一データ(ByVal i国保連_データ As cデータ_請求_国保連, ByRef o出力リスト As List(Of String))
        ' Record type code written as the first field of every line this method produces.
        Const レコード種別コード = "7111"
        ' Eighteen placeholders, {0} to {17}, each wrapped in double quotes, so padded numbers and
        ' empty strings alike come out quoted; an empty argument becomes "". Every Add below must
        ' supply exactly eighteen values, or String.Format throws FormatException.
        Const csv = """{0}"",""{1}"",""{2}"",""{3}"",""{4}"",""{5}"",""{6}"",""{7}"",""{8}"",""{9}"",""{10}"",""{11}"",""{12}"",""{13}"",""{14}"",""{15}"",""{16}"",""{17}"""
        ' The grid comes from i国保連_データ.様式第一, while the month and office number come from i国保連_データ
        ' itself. Column 0 is treated as the count and gates each row. Row 2 and rows 20–25, which
        ' Add uses as subtotals, are never written here.
        With i国保連_データ.様式第一

            '保険請求 訪問型・通所型
            If .件数や金額(0, 0) > 0 Then
                ' Row 0 layout: "1", "00" from 請求情報区分.公費_生保以外, and "01", then columns 0–5 padded
                ' to 6, 11, 12, 12, 12 and 12 digits, then fixed zero fields with one blank.
                ' Example: count 12 and units 3456 print as "000012","00000003456". Format pads
                ' but does not truncate, so a count of 1234567 prints all seven digits.
                o出力リスト.Add(String.Format(csv _
                    , レコード種別コード _
                    , fc.d日付関係.西暦YM_Int(i国保連_データ.請求対象年月), i国保連_データ.事業所番号 _
                    , "1", 請求情報区分.公費_生保以外, "01" _
                    , Format(.件数や金額(0, 0), "000000"), Format(.件数や金額(0, 1), "00000000000"), Format(.件数や金額(0, 2), "000000000000") _
                    , Format(.件数や金額(0, 3), "000000000000"), Format(.件数や金額(0, 4), "000000000000") _
                    , Format(.件数や金額(0, 5), "000000000000"), Format(0, "000000"), "", Format(0, "000000000000"), Format(0, "000000000000") _
                    , Format(0, "000000000000"), Format(0, "000000000000")))
            End If
            '保険請求 介護予防支援
            If .件数や金額(1, 0) > 0 Then
                ' Row 1 uses type "02" and writes only columns 0–3; its columns 4 and 5 are not
                ' output, and the last eight fields are blank.
                o出力リスト.Add(String.Format(csv _
                    , レコード種別コード _
                    , fc.d日付関係.西暦YM_Int(i国保連_データ.請求対象年月), i国保連_データ.事業所番号 _
                    , "1", 請求情報区分.公費_生保以外, "02" _
                    , Format(.件数や金額(1, 0), "000000"), Format(.件数や金額(1, 1), "00000000000"), Format(.件数や金額(1, 2), "000000000000") _
                    , Format(.件数や金額(1, 3), "000000000000") _
                    , "", "", "", "", "", "", "", ""))
            End If

            '公費請求（生保） 訪問型・通所型
            If .件数や金額(3, 0) > 0 Then
                ' Row 3 is the "12" public-expense line of type "01". Column 3 is left blank and
                ' column 4 is written; column 5 is not output, and the trailing fields alternate
                ' zeros and blanks.
                o出力リスト.Add(String.Format(csv _
                    , レコード種別コード _
                    , fc.d日付関係.西暦YM_Int(i国保連_データ.請求対象年月), i国保連_データ.事業所番号 _
                    , "2", "12", "01" _
                    , Format(.件数や金額(3, 0), "000000"), Format(.件数や金額(3, 1), "00000000000"), Format(.件数や金額(3, 2), "000000000000") _
                    , "", Format(.件数や金額(3, 4), "000000000000") _
                    , "", Format(0, "000000"), "", Format(0, "000000000000"), "", Format(0, "000000000000"), ""))
            End If
            '公費請求（生保）　介護予防支援
            If .件数や金額(4, 0) > 0 Then
                ' Row 4 is the "12" line of type "02". It uses the same columns as row 3 but
                ' leaves all seven trailing fields blank.
                o出力リスト.Add(String.Format(csv _
                    , レコード種別コード _
                    , fc.d日付関係.西暦YM_Int(i国保連_データ.請求対象年月), i国保連_データ.事業所番号 _
                    , "2", "12", "02" _
                    , Format(.件数や金額(4, 0), "000000"), Format(.件数や金額(4, 1), "00000000000"), Format(.件数や金額(4, 2), "000000000000") _
                    , "", Format(.件数や金額(4, 4), "000000000000") _
                    , "", "", "", "", "", "", ""))
            End If

            ' Rows 5–19 share one layout: "2", a law number fixed to the row, "00", columns 0–2, a
            ' blank for column 3, column 4, then seven blanks. The mapping is 5→10, 6→11, 7→21,
            ' 8→15, 9→19, 10→54, 11→51, 12→57, 13→81, 14→86, 15→87, 16→88, 17→66, 18→58 and 19→25.
            ' Changing a number means editing both the row index tests and the literal.
            If .件数や金額(5, 0) > 0 Then
                o出力リスト.Add(String.Format(csv _
                    , レコード種別コード _
                    , fc.d日付関係.西暦YM_Int(i国保連_データ.請求対象年月), i国保連_データ.事業所番号 _
                    , "2", "10", "00", Format(.件数や金額(5, 0), "000000"), Format(.件数や金額(5, 1), "00000000000") _
                    , Format(.件数や金額(5, 2), "000000000000") _
                    , "", Format(.件数や金額(5, 4), "000000000000") _
                    , "", "", "", "", "", "", ""))
            End If
            If .件数や金額(6, 0) > 0 Then
                o出力リスト.Add(String.Format(csv _
                    , レコード種別コード _
                    , fc.d日付関係.西暦YM_Int(i国保連_データ.請求対象年月), i国保連_データ.事業所番号 _
                    , "2", "11", "00", Format(.件数や金額(6, 0), "000000"), Format(.件数や金額(6, 1), "00000000000") _
                    , Format(.件数や金額(6, 2), "000000000000") _
                    , "", Format(.件数や金額(6, 4), "000000000000") _
                    , "", "", "", "", "", "", ""))
            End If
            '21 原爆医療
            If .件数や金額(7, 0) > 0 Then
                o出力リスト.Add(String.Format(csv _
                    , レコード種別コード _
                    , fc.d日付関係.西暦YM_Int(i国保連_データ.請求対象年月), i国保連_データ.事業所番号 _
                    , "2", "21", "00", Format(.件数や金額(7, 0), "000000"), Format(.件数や金額(7, 1), "00000000000") _
                    , Format(.件数や金額(7, 2), "000000000000") _
                    , "", Format(.件数や金額(7, 4), "000000000000") _
                    , "", "", "", "", "", "", ""))
            End If
            '15 国家公務員
            If .件数や金額(8, 0) > 0 Then
                o出力リスト.Add(String.Format(csv _
                    , レコード種別コード _
                    , fc.d日付関係.西暦YM_Int(i国保連_データ.請求対象年月), i国保連_データ.事業所番号 _
                    , "2", "15", "00", Format(.件数や金額(8, 0), "000000"), Format(.件数や金額(8, 1), "00000000000") _
                    , Format(.件数や金額(8, 2), "000000000000") _
                    , "", Format(.件数や金額(8, 4), "000000000000") _
                    , "", "", "", "", "", "", ""))
            End If
            '19 老人措置
            If .件数や金額(9, 0) > 0 Then
                o出力リスト.Add(String.Format(csv _
                    , レコード種別コード _
                    , fc.d日付関係.西暦YM_Int(i国保連_データ.請求対象年月), i国保連_データ.事業所番号 _
                    , "2", "19", "00", Format(.件数や金額(9, 0), "000000"), Format(.件数や金額(9, 1), "00000000000") _
                    , Format(.件数や金額(9, 2), "000000000000") _
                    , "", Format(.件数や金額(9, 4), "000000000000") _
                    , "", "", "", "", "", "", ""))
            End If

            '54,51,57,81,86,87,88,66,58,25
            If .件数や金額(10, 0) > 0 Then
                o出力リスト.Add(String.Format(csv _
                    , レコード種別コード _
                    , fc.d日付関係.西暦YM_Int(i国保連_データ.請求対象年月), i国保連_データ.事業所番号 _
                    , "2", "54", "00", Format(.件数や金額(10, 0), "000000"), Format(.件数や金額(10, 1), "00000000000") _
                    , Format(.件数や金額(10, 2), "000000000000") _
                    , "", Format(.件数や金額(10, 4), "000000000000") _
                    , "", "", "", "", "", "", ""))
            End If

            If .件数や金額(11, 0) > 0 Then
                o出力リスト.Add(String.Format(csv _
                    , レコード種別コード _
                    , fc.d日付関係.西暦YM_Int(i国保連_データ.請求対象年月), i国保連_データ.事業所番号 _
                    , "2", "51", "00", Format(.件数や金額(11, 0), "000000"), Format(.件数や金額(11, 1), "00000000000") _
                    , Format(.件数や金額(11, 2), "000000000000") _
                    , "", Format(.件数や金額(11, 4), "000000000000") _
                    , "", "", "", "", "", "", ""))
            End If

            If .件数や金額(12, 0) > 0 Then
                o出力リスト.Add(String.Format(csv _
                    , レコード種別コード _
                    , fc.d日付関係.西暦YM_Int(i国保連_データ.請求対象年月), i国保連_データ.事業所番号 _
                    , "2", "57", "00", Format(.件数や金額(12, 0), "000000"), Format(.件数や金額(12, 1), "00000000000") _
                    , Format(.件数や金額(12, 2), "000000000000") _
                    , "", Format(.件数や金額(12, 4), "000000000000") _
                    , "", "", "", "", "", "", ""))
            End If

            If .件数や金額(13, 0) > 0 Then
                o出力リスト.Add(String.Format(csv _
                    , レコード種別コード _
                    , fc.d日付関係.西暦YM_Int(i国保連_データ.請求対象年月), i国保連_データ.事業所番号 _
                    , "2", "81", "00", Format(.件数や金額(13, 0), "000000"), Format(.件数や金額(13, 1), "00000000000") _
                    , Format(.件数や金額(13, 2), "000000000000") _
                    , "", Format(.件数や金額(13, 4), "000000000000") _
                    , "", "", "", "", "", "", ""))
            End If

            If .件数や金額(14, 0) > 0 Then
                o出力リスト.Add(String.Format(csv _
                    , レコード種別コード _
                    , fc.d日付関係.西暦YM_Int(i国保連_データ.請求対象年月), i国保連_データ.事業所番号 _
                    , "2", "86", "00", Format(.件数や金額(14, 0), "000000"), Format(.件数や金額(14, 1), "00000000000") _
                    , Format(.件数や金額(14, 2), "000000000000") _
                    , "", Format(.件数や金額(14, 4), "000000000000") _
                    , "", "", "", "", "", "", ""))
            End If
            If .件数や金額(15, 0) > 0 Then
                o出力リスト.Add(String.Format(csv _
                    , レコード種別コード _
                    , fc.d日付関係.西暦YM_Int(i国保連_データ.請求対象年月), i国保連_データ.事業所番号 _
                    , "2", "87", "00", Format(.件数や金額(15, 0), "000000"), Format(.件数や金額(15, 1), "00000000000") _
                    , Format(.件数や金額(15, 2), "000000000000") _
                    , "", Format(.件数や金額(15, 4), "000000000000") _
                    , "", "", "", "", "", "", ""))
            End If
            If .件数や金額(16, 0) > 0 Then
                o出力リスト.Add(String.Format(csv _
                    , レコード種別コード _
                    , fc.d日付関係.西暦YM_Int(i国保連_データ.請求対象年月), i国保連_データ.事業所番号 _
                    , "2", "88", "00", Format(.件数や金額(16, 0), "000000"), Format(.件数や金額(16, 1), "00000000000") _
                    , Format(.件数や金額(16, 2), "000000000000") _
                    , "", Format(.件数や金額(16, 4), "000000000000") _
                    , "", "", "", "", "", "", ""))
            End If
            If .件数や金額(17, 0) > 0 Then
                o出力リスト.Add(String.Format(csv _
                    , レコード種別コード _
                    , fc.d日付関係.西暦YM_Int(i国保連_データ.請求対象年月), i国保連_データ.事業所番号 _
                    , "2", "66", "00", Format(.件数や金額(17, 0), "000000"), Format(.件数や金額(17, 1), "00000000000") _
                    , Format(.件数や金額(17, 2), "000000000000") _
                    , "", Format(.件数や金額(17, 4), "000000000000") _
                    , "", "", "", "", "", "", ""))
            End If
            If .件数や金額(18, 0) > 0 Then
                o出力リスト.Add(String.Format(csv _
                    , レコード種別コード _
                    , fc.d日付関係.西暦YM_Int(i国保連_データ.請求対象年月), i国保連_データ.事業所番号 _
                    , "2", "58", "00", Format(.件数や金額(18, 0), "000000"), Format(.件数や金額(18, 1), "00000000000") _
                    , Format(.件数や金額(18, 2), "000000000000") _
                    , "", Format(.件数や金額(18, 4), "000000000000") _
                    , "", "", "", "", "", "", ""))
            End If
            ' This is the last grid row written, so lines always come out in row order 0, 1, 3, 4,
            ' 5 … 19.
            If .件数や金額(19, 0) > 0 Then
                o出力リスト.Add(String.Format(csv _
                    , レコード種別コード _
                    , fc.d日付関係.西暦YM_Int(i国保連_データ.請求対象年月), i国保連_データ.事業所番号 _
                    , "2", "25", "00", Format(.件数や金額(19, 0), "000000"), Format(.件数や金額(19, 1), "00000000000") _
                    , Format(.件数や金額(19, 2), "000000000000") _
                    , "", Format(.件数や金額(19, 4), "000000000000") _
                    , "", "", "", "", "", "", ""))
            End If


        End With
    End Sub

    ''' <summary>請求情報区分</summary>
    Public MustInherit Class 請求情報区分
        ''' <summary>「訪問型・通所型・その他サービス」「介護予防○○」の請求情報区分</summary>
        Public Const 訪問型_通所型_その他 As String = "05"
        ''' <summary>「介護予防ケアマネジメント」の請求情報区分</summary>
        Public Const 介護予防ケアマネジメント As String = "06"
        ''' <summary>公費で生保以外:12公費で保険請求も含む</summary>
        Public Const 公費_生保以外 As String = "00"
    End Class

End Class

''' <summary>
''' Holds the 様式第一の二 totals as seven fixed buckets, each with its own insurance or public-expense
''' coding, and writes them as "7113" CSV lines.
''' </summary>
Public Class cデータ_様式第一の二
    ''' <summary>
    ''' The header fields 年月 through 請求事業所_所在地_連絡先 are not read by the CSV methods here; rows take
    ''' the month and office number from i国保連_データ instead.
    ''' </summary>
    Public 年月 As Date
    Public 事業所番号 As String
    Public 請求事業所_名称 As String
    Public 請求事業所_所在地_郵便番号 As String
    Public 請求事業所_所在地_連絡先 As String
    ''' <summary>
    ''' Every bucket is created with As New, so 件数 can be tested without a Nothing check; a fresh
    ''' bucket has 件数 0 and produces no line.
    ''' </summary>
    Public 事業費請求_訪問型_通所型_その他 As New サービス費用_事業費請求
    Public 事業費請求_介護予防ケアマネジメント As New サービス費用_事業費請求
    Public 公費請求_12生保_訪問型_通所型_その他 As New サービス費用_事業費請求
    Public 公費請求_12生保_介護予防ケアマネジメント As New サービス費用_事業費請求
    ''' <summary>
    ''' The 81, 58 and 25 buckets are not split by service type and are written with 請求情報区分 "00".
    ''' </summary>
    Public 公費請求_81_被爆者助成 As New サービス費用_事業費請求
    Public 公費請求_58_障害者支援措置 As New サービス費用_事業費請求
    Public 公費請求_25_中国残留邦人等 As New サービス費用_事業費請求

    ''' <summary>様式第一の二データをcsvファイル出力用文字列リストに追加する</summary>
    ''' <param name="i国保連_データ"></param>
    ''' <param name="o出力リスト">o:CSV出力するデータ文字列リスト</param>
    ''' <remarks></remarks>
    Public Sub MakeCSV_様式第一の二データ(ByVal i国保連_データ As cデータ_請求_国保連, ByRef o出力リスト As List(Of String)) '様式第一の二　明細データ作成　
        ' Lines are appended in a fixed order: insurance service, insurance care management, 生保
        ' service, 生保 care management, then 81, 58 and 25. Buckets with 件数 of zero or below are
        ' skipped.
        With Me
            '保険請求
            If Me.事業費請求_訪問型_通所型_その他.件数 > 0 Then
                ' Insurance rows pass "00" as the law number and pick "05" or "06" from 請求情報区分 by
                ' service type.
                o出力リスト.Add(MakeCSVRow様式一の二(i国保連_データ, Me.事業費請求_訪問型_通所型_その他, cデータ_様式第一の二.保険公費等区分コード.保険請求, "00", cデータ_様式第一.請求情報区分.訪問型_通所型_その他))
            End If
            If Me.事業費請求_介護予防ケアマネジメント.件数 > 0 Then
                o出力リスト.Add(MakeCSVRow様式一の二(i国保連_データ, Me.事業費請求_介護予防ケアマネジメント, cデータ_様式第一の二.保険公費等区分コード.保険請求, "00", cデータ_様式第一.請求情報区分.介護予防ケアマネジメント))
            End If

            '公費請求
            If Me.公費請求_12生保_訪問型_通所型_その他.件数 > 0 Then
                ' The 生保 rows reuse the same "05" and "06" codes as the insurance rows, but with
                ' law number "12" and 区分 2.
                o出力リスト.Add(MakeCSVRow様式一の二(i国保連_データ, Me.公費請求_12生保_訪問型_通所型_その他, cデータ_様式第一の二.保険公費等区分コード.公費請求, "12", cデータ_様式第一.請求情報区分.訪問型_通所型_その他))
            End If
            If Me.公費請求_12生保_介護予防ケアマネジメント.件数 > 0 Then
                o出力リスト.Add(MakeCSVRow様式一の二(i国保連_データ, Me.公費請求_12生保_介護予防ケアマネジメント, cデータ_様式第一の二.保険公費等区分コード.公費請求, "12", cデータ_様式第一.請求情報区分.介護予防ケアマネジメント))
            End If

            If Me.公費請求_81_被爆者助成.件数 > 0 Then
                o出力リスト.Add(MakeCSVRow様式一の二(i国保連_データ, Me.公費請求_81_被爆者助成, cデータ_様式第一の二.保険公費等区分コード.公費請求, "81", cデータ_様式第一.請求情報区分.公費_生保以外))
            End If
            If Me.公費請求_58_障害者支援措置.件数 > 0 Then
                o出力リスト.Add(MakeCSVRow様式一の二(i国保連_データ, Me.公費請求_58_障害者支援措置, cデータ_様式第一の二.保険公費等区分コード.公費請求, "58", cデータ_様式第一.請求情報区分.公費_生保以外))
            End If
            If Me.公費請求_25_中国残留邦人等.件数 > 0 Then
                o出力リスト.Add(MakeCSVRow様式一の二(i国保連_データ, Me.公費請求_25_中国残留邦人等, cデータ_様式第一の二.保険公費等区分コード.公費請求, "25", cデータ_様式第一.請求情報区分.公費_生保以外))
            End If


        End With    '様式第一の二
    End Sub

    ''' <summary>様式第一の二データをcsvファイル出力用文字列にする</summary>
    ''' <param name="i国保連_データ"></param>
    ''' <param name="iサービス費用_事業費請求"></param>
    ''' <param name="i公費_法別番号">'00:保険請求の場合、01～98：公費請求の場合は公費法別番号</param>
    ''' <returns></returns>
    ''' <remarks>"7113","年月","事業所番号","１（保険請求）or ２（公費請求）","００ or 12（生保）or...",件数,各費用,,,
    ''' 公費で合計しなしときの合計
    ''' 医療は単位数がない
    ''' </remarks>
    Private Function MakeCSVRow様式一の二(ByVal i国保連_データ As cデータ_請求_国保連 _
        , ByVal iサービス費用_事業費請求 As cデータ_様式第一の二.サービス費用_事業費請求 _
        , ByVal i保険公費等区分コード As cデータ_様式第一の二.保険公費等区分コード, ByVal i公費_法別番号 As String, ByVal 請求情報区分コード As String) As String
        ' The array has thirteen slots. Slot 0 is never filled and is skipped by the Join, so
        ' slots 1–12 hold the twelve fields in output order.
        Dim CSV(12) As String

        ' Only the six code fields are quoted. The numeric fields 7–12 are written unquoted,
        ' unlike in 7111 lines, where every field is quoted.
        CSV(1) = String.Format("""{0}""", "7113")
        CSV(2) = String.Format("""{0}""", fc.d日付関係.西暦YM_Int(i国保連_データ.請求対象年月))
        CSV(3) = String.Format("""{0}""", i国保連_データ.事業所番号)
        ' CStr on this Integer-based enum yields its numeric text, "1" or "2", not the member
        ' name.
        CSV(4) = String.Format("""{0}""", CStr(i保険公費等区分コード))
        CSV(5) = String.Format("""{0}""", i公費_法別番号)
        CSV(6) = String.Format("""{0}""", 請求情報区分コード)
        ' Example: 件数 3, 単位数 1500 and 費用合計 16000 give 000003,00000001500,000000016000.
        CSV(7) = Format(iサービス費用_事業費請求.件数, "000000")
        CSV(8) = Format(iサービス費用_事業費請求.単位数, "00000000000")
        CSV(9) = Format(iサービス費用_事業費請求.費用合計, "000000000000")
        CSV(10) = Format(iサービス費用_事業費請求.事業費請求額, "000000000000")
        CSV(11) = Format(iサービス費用_事業費請求.公費請求額, "000000000000")
        CSV(12) = Format(iサービス費用_事業費請求.利用者負担, "000000000000")

        ' Starts at index 1 and takes Length − 1 = 12 elements, so the unused slot 0 never adds a
        ' leading comma.
        Return String.Join(",", CSV, 1, CSV.Length - 1)
    End Function


    ''' <summary>
    ''' One bucket's totals, printed in this field order by MakeCSVRow様式一の二. The Integer fields
    ''' start at 0 until the caller fills them.
    ''' </summary>
    Public Class サービス費用_事業費請求
        Public 件数 As Integer
        Public 単位数 As Integer
        Public 費用合計 As Integer
        Public 事業費請求額 As Integer
        Public 公費請求額 As Integer
        Public 利用者負担 As Integer
    End Class
    ''' <summary>
    ''' The numeric value is written as the fourth CSV field, 1 for insurance claims and 2 for
    ''' public-expense claims.
    ''' </summary>
    Public Enum 保険公費等区分コード As Integer
        保険請求 = 1
        公費請求 = 2
    End Enum

End Class
