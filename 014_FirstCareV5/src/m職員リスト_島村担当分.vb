Imports FCLib

''' <summary>
''' Drawing helpers for the staff-list tab. Both functions draw only on the work-log sheet of the
''' daily-work tab.
''' </summary>
Module m職員リスト_島村担当分

    Public Function 職員リスト_ヘッダ表示処理(g As System.Drawing.Graphics,
                                               width As Integer, height As Integer,
                                               i表面色 As Color) As Boolean

        ' On every other tab this returns False before any drawing.
        If Run.MinorNo <> en.タブシート_番号.日常業務_業務日誌 Then Return False

        Const i左マージン As Integer = 0


        Dim bl格子ラインH As Boolean = False

        If Run.MajorNo = en.タブボタン_番号.日常業務 Then
            If Run.MinorNo = en.タブシート_番号.日常業務_業務日誌 Then

                ' The matching date value is drawn by 職員リスト_Extra表示処理 at column 150, row 3, so
                ' move both together.
                fc.gグラフィック関係.draw文字列(g, 140, 4, "最新作成日", Color.Black, "ＭＳ ゴシック", 9, True)

            End If
        Else

        End If

    End Function

    Public Function 職員リスト_Extra表示処理(ByRef sd As cデータ_ログイン,
                                              g As System.Drawing.Graphics,
                                              width As Integer, height As Integer,
                                              ButtonStatus As FCLib.en.ボタン_表示状態) As Boolean

        ' On every other tab this returns False before any drawing.
        If Run.MinorNo <> en.タブシート_番号.日常業務_業務日誌 Then Return False


        Const i左マージン As Integer = 0

        Dim ado As cAdo, s As String, fore As Color
        fore = Nothing
        Dim bg As Color = Color.Black

        Const i上マージン As Integer = 0
        Const row As Integer = 3
        Const i下枠から文字列までの上部余白 As Integer = 0

        s = ""
        bg = Color.Black
        ' bg is passed as the text colour below. A selected button keeps black.
        If ButtonStatus <> FCLib.en.ボタン_表示状態.選択 Then
            bg = Run.Get背景色と枠色(Run.MajorNo)
        End If

        ado = fc.AdoObj_Seq
        s = ""
        Dim col As Integer = 150

        If Run.MajorNo = en.タブボタン_番号.日常業務 Then
            If Run.MinorNo = en.タブシート_番号.日常業務_業務日誌 Then
                ' With no latest-creation date nothing is drawn, but the function still returns
                ' True.
                If Not FCLib.mAdo.isNullDate(sd.業務日誌_最新作成日) Then
                    s = fc.d日付関係.和暦簡略Dot表示YMD(sd.業務日誌_最新作成日)
                    ' Both sides are reduced to the date part, so only a log created today keeps
                    ' the tab colour. Any other day is drawn in black.
                    If fc.d日付関係.日付D(sd.業務日誌_最新作成日) <> fc.d日付関係.日付D(fc.d日付関係.当日(False)) Then bg = Color.Black
                    fc.gグラフィック関係.draw文字列(g, col, row, s, bg, "ＭＳ ゴシック", 9, False)
                End If

            End If
        Else

        End If
        Return True

    End Function

End Module
