''' <summary>
''' Fills the combo with the 随時-billed paid services from the data set for a year-month: the
''' pre-201910 classes before 201910 and the 201910 classes from then on. It then maps the selected
''' charge code back to the cached service object. A blank first item stands for no service. A blank
''' or unknown selection makes the lookups return a new empty object instead of Nothing. init fills
''' the list those lookups search, so it must run first.
''' </summary>
Public Class My居住サービスComboBox
    Inherits ComboBox
    ''' <summary>
    ''' Holds the filtered services in the same order as the items that follow the blank entry.
    ''' </summary>
    Private mカラム_有料サービス_リスト As New List(Of cデータ_登録_有料サービスBase)
    Public Sub init(i対象年月 As Integer, Optional サービス種類 As String = "")

        ' The month is compared as a yyyymm integer: 201909 selects the older classes, and 201910
        ' selects the newer ones.
        Dim mIs201910未満 As Boolean = i対象年月 < 201910


        If mIs201910未満 Then
            ' Builds the class's cache before its SortedList is read below.
            cデータ_登録_有料サービス.CreateCash(False)
        Else
            cデータ_登録_有料サービス_201910.CreateCash(False)
        End If


        With Me
            mカラム_有料サービス_リスト.Clear()

            Dim Cデータ_有料サービスリスト As New List(Of cデータ_登録_有料サービスBase)

            If mIs201910未満 Then
                For Each cデータ_有料サービス_単体 As cデータ_登録_有料サービス In cデータ_登録_有料サービス.SortedList(cデータ_登録_有料サービスBase.enサービス種類による絞込み.全てが対象, False)
                    Cデータ_有料サービスリスト.Add(cデータ_有料サービス_単体)
                Next
            Else
                For Each cデータ_有料サービス_201910_単体 As cデータ_登録_有料サービス_201910 In cデータ_登録_有料サービス_201910.SortedList(cデータ_登録_有料サービスBase.enサービス種類による絞込み.全てが対象, False)
                    Cデータ_有料サービスリスト.Add(cデータ_有料サービス_201910_単体)
                Next
            End If


            For Each cデータ_有料サービス_単体 As cデータ_登録_有料サービスBase In Cデータ_有料サービスリスト
                If cデータ_有料サービス_単体._p課金単位 <> cデータ_登録_有料サービスBase.en課金単位.随時 Then Continue For
                ' When サービス種類 parses to 10 and the service's type is a 小規模系短期利用 schedule type, the
                ' type filter is skipped, so such services are listed as well. Otherwise a blank
                ' サービス種類 keeps every service, and a non-blank one must equal the service's type
                ' exactly as a string.
                If Not (FCLib.fc.ToInt(サービス種類, False) = 10 AndAlso c請求_基本.Is小規模系短期利用スケジュール(FCLib.fc.ToInt(cデータ_有料サービス_単体.対象_サービス種類, False))) Then
                    If サービス種類 <> "" Then
                        If cデータ_有料サービス_単体.対象_サービス種類 <> サービス種類 Then Continue For
                    End If
                End If
                mカラム_有料サービス_リスト.Add(cデータ_有料サービス_単体)
            Next

            .Items.Clear()
            ' Blank entry with key "", so the first item means no service.
            .Items.Add(New FCLib.cComboData("", ""))
            For Each cデータ_有料サービス_単体 As cデータ_登録_有料サービスBase In mカラム_有料サービス_リスト
                .Items.Add(New FCLib.cComboData(cデータ_有料サービス_単体.課金名称, cデータ_有料サービス_単体.課金コード))
            Next

            If .Items.Count > 0 Then .SelectedIndex = 0
        End With

    End Sub
    ''' <summary>
    ''' Default indexed property: the month picks which empty class is returned when nothing is
    ''' selected or no cached service has the selected code.
    ''' </summary>
    Default Public ReadOnly Property _Selectedby居住サービス(i対象年月 As Integer) As cデータ_登録_有料サービスBase
        Get
            Dim mIs201910未満 As Boolean = i対象年月 < 201910


            If Me.SelectedItem Is Nothing Then
                If mIs201910未満 = True Then
                    Return New cデータ_登録_有料サービス
                Else
                    Return New cデータ_登録_有料サービス_201910
                End If
            End If
            Dim ki As String = CType(Me.SelectedItem, FCLib.cComboData).内部キー

            For Each cデータ_有料サービス As cデータ_登録_有料サービスBase In mカラム_有料サービス_リスト
                If cデータ_有料サービス.課金コード = ki Then Return cデータ_有料サービス
            Next

            If mIs201910未満 = True Then
                Return New cデータ_登録_有料サービス
            Else
                Return New cデータ_登録_有料サービス_201910
            End If
        End Get
    End Property
    ''' <summary>
    ''' Searches the same cache; when nothing is selected or no code matches, it returns a new empty
    ''' 201910 object whatever month is passed.
    ''' </summary>
    Public ReadOnly Property _Selectedby居住サービス_201910(i対象年月 As Integer) As cデータ_登録_有料サービス_201910
        Get

            If Me.SelectedItem Is Nothing Then
                Return New cデータ_登録_有料サービス_201910
            End If
            Dim ki As String = CType(Me.SelectedItem, FCLib.cComboData).内部キー

            For Each cデータ_有料サービス As cデータ_登録_有料サービスBase In mカラム_有料サービス_リスト
                If cデータ_有料サービス.課金コード = ki Then Return cデータ_有料サービス
            Next


            Return New cデータ_登録_有料サービス_201910

        End Get
    End Property
    Public Property _Selectedby課金コード() As String
        Get
            If SelectedItem Is Nothing Then Return ""
            Return CType(SelectedItem, FCLib.cComboData).内部キー
        End Get
        Set(value As String)
            Dim mItem As FCLib.cComboData
            For Each mItem In Items
                If mItem.内部キー = value Then
                    SelectedItem = mItem
                    Exit Property
                End If
            Next
            ' An unknown code leaves nothing selected, so the getter returns an empty string.
            SelectedIndex = -1
        End Set
    End Property
End Class
