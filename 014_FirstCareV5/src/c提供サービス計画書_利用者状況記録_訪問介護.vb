' Lays out the shared client form for the 訪問介護 variant of the user-status record screen, and
' supplies the base class with this variant's page-switch button, print object, basic-info data
' object and service kind. The constructor runs one layout pass: it hides GroupBox3, sets fixed
' widths, and stacks sections gb1 to gb7 from top to bottom. AddHandler_Sub hooks every text box's
' SizeChanged to one handler. That handler re-stacks all sections from their current heights and
' reuses set生活状態 with the first-time flag off, so widths set by the constructor are kept.
Imports System.Runtime.InteropServices
Imports FCLib

''' <summary>
''' 初期化済みフォームを作成するためのクラス 訪問介護計画書 利用者状況記録 用
''' </summary>
''' <remarks></remarks>
Public Class c提供サービス計画書_利用者状況記録_訪問介護
    Inherits Abstract画面_提供サービス計画書_利用者状況記録

    ''' <summary>
    ''' 各シート画面初期表示処理
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' クライアントForm is read here, so the base constructor, which runs before this line, must
        ' already have set it.
        Set画面表示()
    End Sub

    ''' <summary>
    ''' 各シート画面初期表示処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Set画面表示()
        '------------------------------------------
        '全体設定
        '------------------------------------------
        Dim sFormTxt As String = "基本情報作成日"

        '単体テキストボックス サイズ
        Dim sTbWidth As Integer = 505
        '枠 サイズ
        Dim sGbWidth As Integer = 525

        'タイトル項目 上下間の幅
        Dim sHeigh As Integer = 10
        '枠 上下右左の間隔
        Dim sAdd上下左右Width As Integer = 5

        'テキストボックス幅間隔
        Dim sTBWidth間隔 As Integer = 11

        ' Each box's Top is derived from the Top and Height of the box above it, so the boxes must
        ' be sized in this order, from gb1 down to gb7.
        With クライアントForm

            'フォーム非表示項目
            .GroupBox3.Visible = False

            ' GroupBox1 moves into the left position of the now hidden GroupBox3.
            .GroupBox1.Left = .GroupBox3.Left

            .lbl選択リスト.Text = sFormTxt
            ' The label is aligned with the left edge of btn新規.
            .lbl選択リスト.Left = .btn新規.Left

            '-----------------------------------------
            '項目 状態像
            '-----------------------------------------
            'サイズ調整
            .tb1.Width = sTbWidth
            ' The 505-wide text box inside the 525-wide frame leaves 20 pixels for the frame
            ' margins.
            .gb1.Width = sGbWidth
            'サイズ調整
            .gb2.Top = .gb1.Top + .gb1.Height + sHeigh
            ' For example, gb1.Top 0 and gb1.Height 100 give gb2.Top = 0 + 100 + 10 = 110.
            .tb2.Width = sTbWidth
            .gb2.Width = sGbWidth
            'サイズ調整
            .gb3.Top = .gb2.Top + .gb2.Height + sHeigh
            .tb3.Width = sTbWidth
            .gb3.Width = sGbWidth

            '-----------------------------------------
            '項目 利用者・家族等の希望
            '-----------------------------------------

            'サイズ調整
            .gb4.Top = .gb3.Top + .gb3.Height + sHeigh


            '上段一段目  日常生活全般の援助希望
            set生活状態(.tb4_1, .GroupBox6, .GroupBox7, .gb4_1, True)
            '上段二段目  身体状況等に関するサービス提供時における留意事項
            set生活状態(.tb4_2, .GroupBox11, .GroupBox10, .gb4_2, True, .gb4_1)
            '上段三段目  本人の力を活かす事の出来る項目
            set生活状態(.tb4_3, .GroupBox14, .GroupBox13, .gb4_3, True, .gb4_2)

            '中段一段目　家事全般の援助希望
            set生活状態(.tb4_4, .GroupBox17, .GroupBox16, .gb4_4, True, .gb4_3)
            '中段二段目　家族等の介護負担の軽減
            set生活状態(.tb4_5, .GroupBox20, .GroupBox19, .gb4_5, True, .gb4_4)
            '中段三段目　将来的に介護の負担が大きくなり
            set生活状態(.tb4_6, .GroupBox23, .GroupBox22, .gb4_6, True, .gb4_5)

            '最下段　　　社会サービス等の利用希望
            set生活状態(.tb4_7, .GroupBox26, .GroupBox25, .gb4_7, True, .gb4_6)

            '最後に幅を調整
            .gb4.Width = .gb4_1.Left + .gb4_1.Width + sAdd上下左右Width
            ' The width of gb4 is taken from gb4_1 alone. The height reaches 5 pixels past the
            ' bottom of gb4_7, which the chained set生活状態 calls have placed last.
            .gb4.Height = .gb4_7.Top + .gb4_7.Height + sAdd上下左右Width

            '-----------------------------------------
            '項目 総合援助の方針
            '-----------------------------------------
            'サイズ調整
            .gb5.Left = .gb4.Left
            .gb5.Top = .gb4.Top + .gb4.Height + sHeigh
            .tb5.Width = sTbWidth
            .gb5.Width = sGbWidth


            '-----------------------------------------
            '項目 生活援助員が行う具体的内容
            '-----------------------------------------
            'サイズ調整
            .gb6.Left = .gb5.Left
            ' gb6 is stacked under gb5, which has just been positioned, with the same 10-pixel
            ' gap.
            .gb6.Top = .gb5.Top + .gb5.Height + sHeigh
            '内部コンポーネント幅修正
            .tb6_1.Width = .tb6_1.Width + sTBWidth間隔
            ' The width grows by 11 from its current value rather than being set absolutely, so
            ' this runs only once, in the constructor.
            .gb6_1.Width = .tb6_1.Left + .tb6_1.Width + sAdd上下左右Width
            '内部コンポーネント幅修正
            .tb6_2.Width = .tb6_2.Width + sTBWidth間隔
            ' gb6_2 is positioned after its width and gb6_1's width are final, so that it sits 5
            ' pixels to the right of gb6_1.
            .gb6_2.Width = .tb6_2.Left + .tb6_2.Width + sAdd上下左右Width
            'グループ枠設置
            .gb6_2.Left = .gb6_1.Left + .gb6_1.Width + sAdd上下左右Width
            ' The outer frame copies gb5's width (525) rather than enclosing gb6_1 and gb6_2.
            .gb6.Width = .gb5.Width

            '-----------------------------------------
            '項目 主治医及び関係機関への連絡
            '-----------------------------------------
            'サイズ調整
            .gb7.Left = .gb6.Left
            .gb7.Top = .gb6.Top + .gb6.Height + sHeigh
            .tb7.Width = sTbWidth
            .gb7.Width = sGbWidth

            'ヘルパーアサイン
            If K_管理情報Provider.IsHA_参照権限 AndAlso fc.Is体験版ボタン押下による体験版モード = False Then .btnヘルパーアサイン.Visible = True

        End With

    End Sub

    ''' <summary>
    ''' 各チェック欄サイズ調整
    ''' </summary>
    ''' <param name="iTtxt"></param>
    ''' <param name="iGrp必要性"></param>
    ''' <param name="iGrp介助状態"></param>
    ''' <param name="iGrp項目"></param>
    ''' <remarks></remarks>
    Private Sub set生活状態(ByRef iTtxt As TransTextbox, ByRef iGrp必要性 As GroupBox, ByRef iGrp介助状態 As GroupBox, ByRef iGrp項目 As GroupBox, _
                        ByVal iIs初回 As Boolean, Optional ByRef iGrp直前項目 As GroupBox = Nothing)

        '大グループ枠・左端基準

        'テキストボックス サイズ
        Dim sTbWidth As Integer = 346
        '右のグループ枠 間隔
        Dim sAdd上下左右Width As Integer = 5
        'グループ枠デフォルトサイズ　左
        Dim sGbWidth As Integer = 197 'デザイナサイズ
        'グループ枠デフォルトサイズ　右
        Dim sGbWidth2 As Integer = 180 'デザイナサイズ

        ' True only from the constructor. From the resize handler the text box width and the
        ' horizontal positions stay as they are, and only Height and Top are recomputed. 介助状態
        ' shares 必要性's Left, so both sit in one column right of the text box. For example, a text
        ' box at Left 6 puts 必要性 at 6 + 346 + 5 = 357.
        If iIs初回 = True Then
            'テキストボックス サイズ
            iTtxt.Width = sTbWidth
            '必要性 
            iGrp必要性.Left = iTtxt.Left + iTtxt.Width + sAdd上下左右Width
            '介助状態
            iGrp介助状態.Left = iGrp必要性.Left

            '枠
            '状態像テキストボックスの幅 + 右グループ枠の幅（必要性）
            iGrp項目.Width = iGrp必要性.Left + iGrp必要性.Width + sAdd上下左右Width
        End If
        '枠の下側　+　項目間
        iGrp項目.Height = iTtxt.Top + iTtxt.Height + sAdd上下左右Width
        '直前項目がある場合
        If iGrp直前項目 IsNot Nothing Then
            ' The frame height follows only the text box (its Top + Height + 5), not the side
            ' boxes. Without a preceding item, as with gb4_1, Top is left unchanged. Otherwise
            ' each item sits 5 pixels under the previous one, so the calls must go from 4_1 to
            ' 4_7.
            iGrp項目.Top = iGrp直前項目.Top + iGrp直前項目.Height + sAdd上下左右Width
        End If

    End Sub

    ''' <summary>
    ''' 各オブジェクトにハンドラ登録処理
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub AddHandler_Sub()

        ' The base class's handlers are registered first. The SizeChanged handlers below are
        ' attached after RemoveHandler_Sub runs.
        MyBase.AddHandler_Sub()

        '重複登録を回避
        RemoveHandler_Sub()

        With クライアントForm
            ' All fourteen text boxes share this handler, and it re-lays out the whole form
            ' whatever the sender is.
            AddHandler .tb1.SizeChanged, AddressOf クライアントForm_TextSizeChanged
            AddHandler .tb2.SizeChanged, AddressOf クライアントForm_TextSizeChanged
            AddHandler .tb3.SizeChanged, AddressOf クライアントForm_TextSizeChanged

            '********************************
            '   項目 利用者・家族等の希望
            '********************************
            '上段一段目  日常生活全般の援助希望
            AddHandler .tb4_1.SizeChanged, AddressOf クライアントForm_TextSizeChanged
            '上段二段目  身体状況等に関するサービス提供時における留意事項
            AddHandler .tb4_2.SizeChanged, AddressOf クライアントForm_TextSizeChanged
            '上段三段目  本人の力を活かす事の出来る項目
            AddHandler .tb4_3.SizeChanged, AddressOf クライアントForm_TextSizeChanged
            '中段一段目　家事全般の援助希望
            AddHandler .tb4_4.SizeChanged, AddressOf クライアントForm_TextSizeChanged
            '中段二段目　家族等の介護負担の軽減
            AddHandler .tb4_5.SizeChanged, AddressOf クライアントForm_TextSizeChanged
            '中段三段目　将来的に介護の負担が大きくなり
            AddHandler .tb4_6.SizeChanged, AddressOf クライアントForm_TextSizeChanged
            '最下段　　　社会サービス等の利用希望
            AddHandler .tb4_7.SizeChanged, AddressOf クライアントForm_TextSizeChanged

            '********************************
            '   その他項目
            '********************************
            AddHandler .tb5.SizeChanged, AddressOf クライアントForm_TextSizeChanged
            AddHandler .tb6_1.SizeChanged, AddressOf クライアントForm_TextSizeChanged
            AddHandler .tb6_2.SizeChanged, AddressOf クライアントForm_TextSizeChanged
            AddHandler .tb7.SizeChanged, AddressOf クライアントForm_TextSizeChanged
        End With

    End Sub

    ''' <summary>
    ''' 各オブジェクトのサイズ変更イベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub クライアントForm_TextSizeChanged(ByVal sender As Object, ByVal e As EventArgs)

        'テキストボックスの高さで調整
        'タイトル項目 上下間の幅
        Dim sHeigh As Integer = 10
        '枠 間の幅
        Dim sTextHeigh As Integer = 10
        '枠 上下の間隔
        Dim sAdd上下Width As Integer = 5

        ' Each section height is its text box bottom plus 10, and each gap between sections is 10.
        ' Items inside gb4 use 5 for both.
        With クライアントForm

            '-----------------------------------------------
            '項目 状態像
            '-----------------------------------------------
            .gb1.Height = .tb1.Top + .tb1.Height + sHeigh
            ' For example, tb1.Top 20 and Height 60 give gb1.Height 90. With gb1.Top 0, gb2.Top
            ' becomes 100.
            .gb2.Top = .gb1.Top + .gb1.Height + sTextHeigh
            .gb2.Height = .tb2.Top + .tb2.Height + sHeigh
            .gb3.Top = .gb2.Top + .gb2.Height + sTextHeigh
            .gb3.Height = .tb3.Top + .tb3.Height + sHeigh
            ' gb4 is moved before its inner items are re-stacked. Those items are positioned
            ' relative to gb4, so their order of update does not depend on this line.
            .gb4.Top = .gb3.Top + .gb3.Height + sTextHeigh

            '-----------------------------------------------
            '項目 日常生活全般の援助希望
            '身体状況等に関するサービス提供時における留意事項
            '本人の力を活かす事の出来る項目
            '-----------------------------------------------

            '上段一段目  日常生活全般の援助希望
            set生活状態(.tb4_1, .GroupBox6, .GroupBox7, .gb4_1, False)
            '上段二段目  身体状況等に関するサービス提供時における留意事項
            set生活状態(.tb4_2, .GroupBox11, .GroupBox10, .gb4_2, False, .gb4_1)
            '上段三段目  本人の力を活かす事の出来る項目
            set生活状態(.tb4_3, .GroupBox14, .GroupBox13, .gb4_3, False, .gb4_2)

            '中段一段目　家事全般の援助希望
            set生活状態(.tb4_4, .GroupBox17, .GroupBox16, .gb4_4, False, .gb4_3)
            '中段二段目　家族等の介護負担の軽減
            set生活状態(.tb4_5, .GroupBox20, .GroupBox19, .gb4_5, False, .gb4_4)
            '中段三段目　将来的に介護の負担が大きくなり
            set生活状態(.tb4_6, .GroupBox23, .GroupBox22, .gb4_6, False, .gb4_5)

            '最下段　　　社会サービス等の利用希望
            set生活状態(.tb4_7, .GroupBox26, .GroupBox25, .gb4_7, False, .gb4_6)

            '最後に幅を調整
            .gb4.Height = .gb4_7.Top + .gb4_7.Height + sAdd上下Width


            '-----------------------------------------------
            '項目 総合援助の方針
            '-----------------------------------------------
            .gb5.Top = .gb4.Top + .gb4.Height + sTextHeigh
            ' gb5 follows gb4 only after gb4's height has been refreshed from gb4_7.
            .gb5.Height = .tb5.Top + .tb5.Height + sHeigh

            '-----------------------------------------------
            '項目 生活援助員が行う具体的内容
            '-----------------------------------------------
            .gb6.Top = .gb5.Top + .gb5.Height + sTextHeigh
            .gb6_1.Height = .tb6_1.Top + .tb6_1.Height + sHeigh
            .gb6_2.Height = .tb6_2.Top + .tb6_2.Height + sHeigh

            ' The taller of the two side-by-side boxes decides gb6's height. The comparison uses
            ' heights only, and the Top of the winning box is added.
            Dim sGbタイトルHeigh As Integer
            '大きい方に合わせる
            If .gb6_1.Height > .gb6_2.Height Then
                ' For example, gb6_1 with Top 20 and Height 80 against a gb6_2 of height 60 gives
                ' 20 + 80 + 10 = 110.
                sGbタイトルHeigh = .gb6_1.Top + .gb6_1.Height + sHeigh
            Else
                sGbタイトルHeigh = .gb6_2.Top + .gb6_2.Height + sHeigh
            End If

            .gb6.Height = sGbタイトルHeigh

            '-----------------------------------------------
            '項目 主治医及び関係機関への連絡
            '-----------------------------------------------
            .gb7.Top = .gb6.Top + .gb6.Height + sTextHeigh
            ' gb7 is the last section, so nothing below it is moved.
            .gb7.Height = .tb7.Top + .tb7.Height + sHeigh

        End With
    End Sub

    Public Overrides Function CreateMyページ切り替えボタン() As Abstract提供サービス計画書ページ切り替えボタン
        ' Gives the base class the page-switch button type for this service kind.
        Return New My提供サービス計画書ページ切り替え_訪問介護
    End Function

    Protected Overrides Function Create印刷クラスインスタンス() As Abstract印刷_サービス計画_提供サービス計画書

        ' mData.FK_計画基準 is read here, so mData must be set before printing. The selected user key
        ' comes from mFirstCare_共通情報.
        Return New c提供サービス計画書_印刷_訪問介護(クライアントForm _
                                         , mFirstCare_共通情報.Selected利用者Key _
                                         , mViewList _
                                         , mSelIndex _
                                         , mData _
                                         , mData.FK_計画基準 _
                                        )
    End Function

    Public Overrides Function Create基本情報データインスタンス() As Abstractデータ_提供サービス計画書_基本情報v5
        ' Supplies the basic-info data object for this service kind.
        Return New cデータ_提供サービス計画書_基本情報_訪問介護
    End Function

    Public Overrides Function サービス種類() As en.サービス種類
        ' Identifies this screen as 訪問介護 to the base class.
        Return en.サービス種類.訪問介護
    End Function

    ''' <summary>
    ''' 作成状況COMBOのSelectedIndexプロパティ
    ''' </summary>
    ''' <returns>作成状況COMBOのSelectedIndex</returns>
    ''' <remarks></remarks>
    Public Overrides Property 作成状況ComboLastSelectedIndex() As Integer
        Get
            ' The value is held on the type c提供サービス計画書_基本情報_訪問介護計画書 rather than on this instance,
            ' so it outlives this object. Screens that use that member read and write the same
            ' index.
            Return c提供サービス計画書_基本情報_訪問介護計画書.訪問介護作成状況ComboLastSelectedIndex
        End Get
        Set(ByVal value As Integer)
            c提供サービス計画書_基本情報_訪問介護計画書.訪問介護作成状況ComboLastSelectedIndex = value
        End Set
    End Property

End Class
