' Partial definition of the schedule screen: it holds the per-screen state for dragging
' service-type buttons, the ruled-line picture boxes of the month view, the unit-count, charge and
' short-stay day labels, and the selected target-month combo. The target-month properties read the
' client form's combo in sequence. First the selected item is taken, then its first display text
' is parsed into the first day of that month, or the item is judged empty. The plan/actual flags
' depend only on the runtime type of the instance.
Imports FCLib
Imports System.Drawing
Imports System.Windows.Forms
Imports FirstCareV5.fc
Partial Public Class c予定管理_スケジュール画面
    Inherits c画面_基本
    ''' <summary>
    ''' Shared, so one value is seen by every instance of this screen class.
    ''' </summary>
    Public Shared IsClass生成済み As Boolean = False

#Region " Form関連>プロパティ、定数、メンバ変数 "

    Private mIs限度額超過警告メッセージ一回のみ表示 As Boolean

    Private WithEvents pic月間ビュー_青い横線_上段 As PictureBox
    Private WithEvents pic月間ビュー_青い横線_下段 As PictureBox
    Private WithEvents pic月間ビュー_青い横線_短期系と福祉用具の境界 As PictureBox
    Private WithEvents pic月間ビュー_青い縦線 As PictureBox


    Private WithEvents btnドラッグ中サービス種類 As PictureBox
    Private mDragSyuruiStartXY As Point
    Private mIsDragInView As Boolean



    Private mViewLeft As Integer
    Private mViewTop As Integer


    Private mSyuruiCaption As String
    Private mSaveCaption As String
    Private mSyuruiFocusNo As String
    Private mSyuruiFaceColor As Color

    Private mIsDrag中の小規模多機能_宿泊スケジュール As Boolean
    Private m小規模多機能サービス種別 As en.小規模多機能サービス種別
    Private mIsDrag中の医療訪問看護_スケジュール As Boolean
    Private mIs期間の重複チェック済み As Boolean

    Private mData As cデータ_プラン_メイン

    Private m吹き出しキャンセル後の処理 As FCLib.en.定義_吹き出しキャンセル後の処理
    Private m吹き出し表示用データ As c表示用スケジュール_共通

    Private mIs提供票形式で右クリックによる吹き出し表示 As Boolean

    Private mプラン状態の遷移 As FCLib.en.プラン状態の遷移

    Private mChk実回数を表示 As CheckBox

    Private mLbl単位数情報_予定または実績分_見出し As Label
    Private mLbl単位数情報_予定または実績分_数値 As Label
    Private mLbl単位数情報_限度対象外_見出し As Label
    Private mLbl単位数情報_限度対象外_数値 As Label
    Private mLbl単位数情報_限度内_見出し As Label
    Private mLbl単位数情報_限度内_数値 As Label
    Private mLbl単位数情報_支給限度単位数_見出し As Label
    Private mLbl単位数情報_支給限度単位数_数値 As Label
    Private mLbl単位数情報_超過分_見出し As Label
    Private mLbl単位数情報_超過分_数値 As Label

    Private mLbl負担額情報_保険負担額_見出し As Label
    Private mLbl負担額情報_保険負担額_金額 As Label
    Private mLbl負担額情報_公費負担額_見出し As Label
    Private mLbl負担額情報_公費負担額_金額 As Label
    Private mLbl負担額情報_利用者負担額_見出し As Label
    Private mLbl負担額情報_利用者負担額_数値 As Label

    Private mLblショート日数_前月末連続利用分_見出し As Label
    Private mLblショート日数_前月末連続利用分_数値 As Label
    Private mLblショート日数_当月初連続利用分_見出し As Label
    Private mLblショート日数_当月初連続利用分_数値 As Label
    Private mLblショート日数_継続利用分_見出し As Label
    Private mLblショート日数_継続利用分_数値 As Label

    Private Const サービス開始年月_78 As String = "2016/04/01"
    Private Const 平成27年度最終日 As String = "2016/03/31"

#End Region

#Region " Form・部品関連>プロパティ "
    Private ReadOnly Property propSelected_Cmb対象年月 As cComboData
        Get
            ' With no client form attached there is no combo, so every property built on this one
            ' gets Nothing.
            If クライアントForm Is Nothing Then Return Nothing
            Return TryCast(クライアントForm.cmb対象年月.SelectedItem, cComboData)
        End Get
    End Property
    Private ReadOnly Property propSelected_対象年月_年月日 As Date
        Get
            Dim mSelect = propSelected_Cmb対象年月
            ' Returning Nothing from a Date property yields the default Date value, not a null, so
            ' callers cannot tell "no selection" apart by null.
            If mSelect Is Nothing Then Return Nothing
            Dim s As String = mSelect.表示テキスト情報(0).表示テキスト
            ' Splits on both half-width and full-width spaces and drops empty pieces, so only the
            ' leading year-month token is kept and any trailing text is ignored.
            Dim mTmp() As String = s.Split(New String() {" ", "　"}, StringSplitOptions.RemoveEmptyEntries)
            Dim d年月 As String = mTmp.First
            ' Appending "01日" makes the token a full date, which is parsed with the
            ' Japanese-calendar culture, so the result is always the first day of that month.
            Return DateTime.Parse(d年月 & "01日", d日付関係_DATA.JapanseCalendarCultureInfo)
        End Get
    End Property

    Private ReadOnly Property propSelected_対象年月_なし As Boolean
        Get
            Dim mSelect = propSelected_Cmb対象年月
            If mSelect Is Nothing Then Return True
            ' Counts as "none" when there is no selection, the internal key is empty, or the first
            ' display text contains "なし".
            Return mSelect.内部キー = "" OrElse InStr(mSelect.表示テキスト情報(0).表示テキスト, "なし") > 0
        End Get
    End Property

    Private Function pEdit_Selected_Cmb対象年月(mainData As c請求_月単位情報, i状態 As String) As cComboData
        ' When an empty state is requested, the state is cleared only while the combo row is built
        ' and is then put back, so the row is built without a state while mainData itself keeps
        ' its state.
        Dim mTmp状態 As String = mainData.XX_状態
        If "" = i状態 Then
            mainData.XX_状態 = ""
        End If
        pEdit_Selected_Cmb対象年月 = mainData.MakeCombo行情報
        mainData.XX_状態 = mTmp状態
    End Function

    ''' <summary>
    ''' 1利用者の単位数・金額の表における表示する1行 
    ''' </summary>
    ''' <remarks></remarks>
    Private m別表_明細行と合計行リスト As List(Of c請求_基本)

    Private m利用者負担額トグル_ボタン_提供票ビュー用 As MyComboButton
    Private mIsトグル_ボタン_Clickイベント無視 As Boolean

    Private ReadOnly Property Is計画モード As Boolean
        Get
            Return FCLib.fc.Is居宅支援モード
        End Get
    End Property

    Private ReadOnly Property Is提供モード As Boolean
        Get
            Return FCLib.fc.Isサービス提供モード
        End Get
    End Property

    Public ReadOnly Property Isプラン As Boolean
        Get
            Return Not Is実績
        End Get
    End Property

    Public ReadOnly Property Is実績 As Boolean
        Get
            ' True for this class's actual-results subclass, or anything derived from it; Isプラン is
            ' its negation, so exactly one of the two is true.
            Return TryCast(Me, c実績管理_スケジュール画面) IsNot Nothing
        End Get
    End Property

#End Region

End Class
