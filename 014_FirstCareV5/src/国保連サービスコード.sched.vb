''' <summary>
''' The code tables Ver4対応_サービスコード reads. Every row is "code,units,name" (code in characters
''' 1-4, five-digit units in 6-10, name from 12), as the medical home-nursing providers build them.
''' The medical tables come from those providers; the 介護保険 masters, one per fee revision, are read
''' from the text files the installation puts in the ServiceCode folder beside the program
''' (介護保険マスタ.txt, 介護保険マスタ_201810.txt, 介護保険マスタ_201910.txt; one row a line:
''' "service kind,code,units,name"). A revision with no file has no rows.
''' </summary>
Partial Public Class 国保連サービスコード

    Public Shared V4_ServiceCodeTable_03 As String()
    Public Shared V4_ServiceCodeTable_03_R01 As String()
    Public Shared V4_ServiceCodeTable_03_R02 As String()
    Public Shared dictServiceCodeTable_03医療 As Dictionary(Of String, String())

    Private Shared ReadOnly m介護保険マスタ As New Dictionary(Of String, Dictionary(Of String, String()))

    ''' <summary>
    ''' Made once at start (fc_._Init): builds the medical home-nursing tables and fills the code
    ''' slots Ver4対応_サービスコード.InitServiceCodeTable_03 takes from them. The care kinds' slots are
    ''' taken from the 介護保険 masters by row position, so they are filled when the installation has
    ''' put all three masters in place.
    ''' </summary>
    Public Sub New()
        Ver4対応_サービスコード.InitServiceCodeTable_03()
        If 0 < get介護保険マスタDictionary().Count AndAlso 0 < get介護保険マスタDictionary_2018年10月().Count _
                AndAlso 0 < get介護保険マスタDictionary_2019年10月().Count Then
            Ver4対応_サービスコード.InitServiceCodeTable_66()
            Ver4対応_サービスコード.InitServiceCodeTable_71()
            Ver4対応_サービスコード.InitServiceCodeTable_72()
            Ver4対応_サービスコード.InitServiceCodeTable_74()
            Ver4対応_サービスコード.InitServiceCodeTable_73()
            Ver4対応_サービスコード.InitServiceCodeTable_75()
            Ver4対応_サービスコード.InitServiceCodeTable_68()
            Ver4対応_サービスコード.InitServiceCodeTable_69()
            Ver4対応_サービスコード.InitServiceCodeTable_21()
            Ver4対応_サービスコード.InitServiceCodeTable_24()
            Ver4対応_サービスコード.InitServiceCodeTable_23()
            Ver4対応_サービスコード.InitServiceCodeTable_2B()
            Ver4対応_サービスコード.InitServiceCodeTable_22()
            Ver4対応_サービスコード.InitServiceCodeTable_25()
            Ver4対応_サービスコード.InitServiceCodeTable_27()
            Ver4対応_サービスコード.InitServiceCodeTable_28()
            Ver4対応_サービスコード.InitServiceCodeTable_77()
            Ver4対応_サービスコード.InitServiceCodeTable_79()
            Ver4対応_サービスコード.InitServiceCodeTable_78()
            Ver4対応_サービスコード.InitServiceCodeTable_11()
            Ver4対応_サービスコード.InitServiceCodeTable_12()
            Ver4対応_サービスコード.InitServiceCodeTable_62()
            Ver4対応_サービスコード.InitServiceCodeTable_13()
            Ver4対応_サービスコード.InitServiceCodeTable_63()
            Ver4対応_サービスコード.InitServiceCodeTable_14()
            Ver4対応_サービスコード.InitServiceCodeTable_64()
            Ver4対応_サービスコード.InitServiceCodeTable_15()
            Ver4対応_サービスコード.InitServiceCodeTable_16()
            Ver4対応_サービスコード.InitServiceCodeTable_17()
            Ver4対応_サービスコード.InitServiceCodeTable_67()
            Ver4対応_サービスコード.InitServiceCodeTable_31()
            Ver4対応_サービスコード.InitServiceCodeTable_34()
            Ver4対応_サービスコード.InitServiceCodeTable_38()
            Ver4対応_サービスコード.InitServiceCodeTable_39()
            Ver4対応_サービスコード.InitServiceCodeTable_43()
            Ver4対応_サービスコード.InitServiceCodeTable_46()
            Ver4対応_サービスコード.InitServiceCodeTable_61()
            Ver4対応_サービスコード.InitServiceCodeTable_A1()
            Ver4対応_サービスコード.InitServiceCodeTable_A2()
            Ver4対応_サービスコード.InitServiceCodeTable_A5()
            Ver4対応_サービスコード.InitServiceCodeTable_A6()
            Ver4対応_サービスコード.InitServiceCodeTable_65()
        End If
    End Sub

    ''' <summary>The medical home-nursing table in force on the date: R02 from 2020/04, R01 from 2019/10, else H30.</summary>
    Public Shared Function get医療訪問看護サービスコードリスト(ByVal i年月日 As Date) As String()
        If V4_ServiceCodeTable_03 Is Nothing Then Ver4対応_サービスコード.InitServiceCodeTable_03()
        If i年月日 >= #4/1/2020# Then Return V4_ServiceCodeTable_03_R02
        If i年月日 >= #10/1/2019# Then Return V4_ServiceCodeTable_03_R01
        Return V4_ServiceCodeTable_03
    End Function

    Public Shared Function get介護保険マスタDictionary() As Dictionary(Of String, String())
        Return load介護保険マスタ("介護保険マスタ.txt")
    End Function

    Public Shared Function get介護保険マスタDictionary_2018年10月() As Dictionary(Of String, String())
        Return load介護保険マスタ("介護保険マスタ_201810.txt")
    End Function

    Public Shared Function get介護保険マスタDictionary_2019年10月() As Dictionary(Of String, String())
        Return load介護保険マスタ("介護保険マスタ_201910.txt")
    End Function

    ''' <summary>Rows by service kind ("11", "13", ...), read once per file.</summary>
    Private Shared Function load介護保険マスタ(ByVal fileName As String) As Dictionary(Of String, String())
        SyncLock m介護保険マスタ
            Dim dict As Dictionary(Of String, String()) = Nothing
            If m介護保険マスタ.TryGetValue(fileName, dict) Then Return dict

            Dim rows As New Dictionary(Of String, List(Of String))
            Dim path As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ServiceCode", fileName)
            If IO.File.Exists(path) Then
                For Each line As String In IO.File.ReadAllLines(path, System.Text.Encoding.UTF8)
                    Dim f As String() = Split(line, ",", 4)
                    If f.Length < 4 Then Continue For
                    Dim kind As String = f(0).Trim().PadLeft(2, "0"c)
                    If Not rows.ContainsKey(kind) Then rows.Add(kind, New List(Of String))
                    rows(kind).Add(f(1).Trim() & "," & Format(fc.ToInt(f(2)), "00000") & "," & f(3).Trim())
                Next
            End If

            dict = New Dictionary(Of String, String())
            For Each kv In rows
                dict.Add(kv.Key, kv.Value.ToArray())
            Next
            m介護保険マスタ.Add(fileName, dict)
            Return dict
        End SyncLock
    End Function
End Class
