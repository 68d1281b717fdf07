''' <summary>
''' Builds medical-insurance billing data and turns it into CSV files or print cells. create請求データリスト
''' reads every billing job definition and lets c画面_請求_医療保険請求.calc請求計算 fill three lists (社保, 国保,
''' 後期). It then sorts each list and groups all three into one list per target month. createCSV
''' walks that grouping and writes one CSV set per month, so it depends on create請求データリスト having run
''' first. 医療請求PrintDataCreator takes the three lists directly and fills thisPrintDataListOfList.
''' </summary>
Public Class 医療請求CSVCreator
    Public Sub New()
    End Sub
    Public Sub create請求データリスト(is保険種別が同じでも訪問開始年月日を区別する As Boolean)
        Dim mTable = cデータ_基本.MakeList(Of cデータ_請求手順定義)("T_請求管理_請求手順_定義", "", "", "", Nothing)

        Me.this医療保険請求データリスト_社保 = New List(Of cデータ_医療_保険請求)
        Me.this医療保険請求データリスト_国保 = New List(Of cデータ_医療_保険請求)
        Me.this医療保険請求データリスト_後期 = New List(Of cデータ_医療_保険請求)
        For Each job定義 In mTable
            c画面_請求_医療保険請求.calc請求計算(job定義, this医療保険請求データリスト_社保, this医療保険請求データリスト_国保, this医療保険請求データリスト_後期, Nothing, is保険種別が同じでも訪問開始年月日を区別する)

        Next

        Me.this医療保険請求データリスト_社保 = cデータ_医療_保険請求.Sort(Me.this医療保険請求データリスト_社保).ToList()
        Me.this医療保険請求データリスト_国保 = cデータ_医療_保険請求.Sort(this医療保険請求データリスト_国保).ToList()
        Me.this医療保険請求データリスト_後期 = cデータ_医療_保険請求.Sort(this医療保険請求データリスト_後期).ToList()

        this対象年月別_全請求データ_リストOfリスト = New List(Of List(Of cデータ_医療_保険請求))
        this対象年月別_全請求データ_リストOfリスト = c画面_請求_医療保険請求.create対象年月別_全請求データ_リストOfリスト({this医療保険請求データリスト_社保, this医療保険請求データリスト_国保, this医療保険請求データリスト_後期})
    End Sub

    ''' <summary>
    ''' If create請求データリスト has not run, the grouping field is Nothing and the For Each below throws.
    ''' </summary>
    Public Sub createCSV(outputDir As String, Optional argHideH26改正時追加フィールド As Boolean = False)

        Dim mCreator = New CsvCreatorOf医療請求
        mCreator.hideH26年改正時追加フィールド = argHideH26改正時追加フィールド
        '対象年月ごとにファイルを出力する。
        For Each m対象年月別_全請求データ_リスト In Me.this対象年月別_全請求データ_リストOfリスト
            mCreator._do医療請求CSVデータ作成(m対象年月別_全請求データ_リスト, outputDir)
        Next

    End Sub
    Public this医療保険請求データリスト_社保 As List(Of cデータ_医療_保険請求)
    Public this医療保険請求データリスト_国保 As List(Of cデータ_医療_保険請求)
    Public this医療保険請求データリスト_後期 As List(Of cデータ_医療_保険請求)
    Public this対象年月別_全請求データ_リストOfリスト As List(Of List(Of cデータ_医療_保険請求))
End Class

Public Class 医療請求PrintDataCreator
    Public Sub New()

    End Sub
    Public Sub execute(m医療保険請求データリスト_社保 As List(Of cデータ_医療_保険請求), m医療保険請求データリスト_国保 As List(Of cデータ_医療_保険請求), m医療保険請求データリスト_後期 As List(Of cデータ_医療_保険請求),
                       arg請求先_様式二 As String, arg請求先_様式三 As String)
        ' Every form pass shares mList and appends to this new outer list, so the call order below
        ' fixes the order of entries: 様式第一, 第二 and 第三, each followed by 様式第四 for the same list.
        Me.thisPrintDataListOfList = New List(Of List(Of c印刷_Cell))
        Dim mList As New List(Of c印刷_Cell)
        Dim m画面_請求_医療保険請求 = New c画面_請求_医療保険請求(False)
        m画面_請求_医療保険請求.set請求先_様式二(arg請求先_様式二)
        m画面_請求_医療保険請求.set請求先_様式三(arg請求先_様式三)
        m画面_請求_医療保険請求.Print様式第一(m医療保険請求データリスト_社保, mList, Me.thisPrintDataListOfList)
        m画面_請求_医療保険請求.Print様式第四(m医療保険請求データリスト_社保, mList, Me.thisPrintDataListOfList)
        m画面_請求_医療保険請求.Print様式第二(m医療保険請求データリスト_国保, mList, Me.thisPrintDataListOfList)
        m画面_請求_医療保険請求.Print様式第四(m医療保険請求データリスト_国保, mList, Me.thisPrintDataListOfList)
        m画面_請求_医療保険請求.Print様式第三(m医療保険請求データリスト_後期, mList, Me.thisPrintDataListOfList)
        m画面_請求_医療保険請求.Print様式第四(m医療保険請求データリスト_後期, mList, Me.thisPrintDataListOfList)
    End Sub
    Public thisPrintDataListOfList As List(Of List(Of c印刷_Cell))
End Class
