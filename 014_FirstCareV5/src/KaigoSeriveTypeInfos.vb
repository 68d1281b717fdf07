''' <summary>
''' Maps care service types to KaigoSeriveTypeInfo records holding a full and a short display name,
''' and picks which types the program offers. A shared dictionary is built lazily on first access
''' and serves the ordinary types. getサービス種類情報 builds the housing, small-scale and composite entries
''' fresh on every call. The flags fc.Is小規模多機能版_認証済み and fc_.Is複合型サービス版_認証済み fix the dictionary's
''' small-scale entries when it is first built. KaigoSeriveTypeInfo reads the composite flag again
''' each time its type or label is asked for.
''' </summary>
Public Class KaigoSeriveTypeInfos
    Public Const 高齢者住宅版_仮想サービス種類番号 As Integer = 5
    ''' <summary>
    ''' Used as both the full and the short name of the 高齢者住宅 entry built in getサービス種類情報.
    ''' </summary>
    Public Const 高齢者住宅版_システム内名称 As String = "高齢者住宅"
    Private Shared _dictKaigoSeriveTypeInfoByServiceNo As Dictionary(Of en.サービス種類, KaigoSeriveTypeInfo)
    Private Shared ReadOnly Property dictKaigoSeriveTypeInfoByServiceNo() As Dictionary(Of en.サービス種類, KaigoSeriveTypeInfo)
        Get
            ' The dictionary is built once and cached for the process, so the licence flags read
            ' inside createKaigoSeriveTypeInfos at first access decide its entries from then on.
            If _dictKaigoSeriveTypeInfoByServiceNo Is Nothing Then
                _dictKaigoSeriveTypeInfoByServiceNo = createKaigoSeriveTypeInfos()
            End If
            Return _dictKaigoSeriveTypeInfoByServiceNo
        End Get
    End Property
    ''' <summary>
    ''' 小規模多機能はすべてこれを使用する。 
    ''' 理由「FCは通常は小規模のみの版で作る。複合型のみが小規模と看小を判断する」
    ''' </summary>
    Public Shared Function makeKaigoSeriveTypeInfo小規模多機能() As KaigoSeriveTypeInfo
        Return New KaigoSeriveTypeInfo(en.サービス種類.小規模多, "小規模多機能", "小規模多機能")
    End Function
    Public Shared Function makeKaigoSeriveTypeInfo複合型サービス() As KaigoSeriveTypeInfo
        Return New KaigoSeriveTypeInfo(en.サービス種類.複合型サービス, "看護小規模多機能", "看護小規模多機能")
    End Function
    ''' <summary>The name of the service type given by its number ("11", "13" ...); "" for an unknown one.</summary>
    Public Shared Function IdToサービス種類名称(ByVal id As String) As String
        Return getサービス種類情報(en.StringToenum(Of en.サービス種類)(id, True)).名称
    End Function

    Public Shared Function getサービス種類情報(argサービス種類 As en.サービス種類) As KaigoSeriveTypeInfo
        Dim ret As KaigoSeriveTypeInfo = Nothing
        If argサービス種類 = en.サービス種類.高齢者住宅 Then
            ret = New KaigoSeriveTypeInfo(en.サービス種類.高齢者住宅, 高齢者住宅版_システム内名称, 高齢者住宅版_システム内名称)
            Return ret
        End If
        If argサービス種類 = en.サービス種類.小規模多 Then
            ret = makeKaigoSeriveTypeInfo小規模多機能()
            Return ret
        End If
        If argサービス種類 = en.サービス種類.複合型サービス Then
            ret = makeKaigoSeriveTypeInfo複合型サービス()
            Return ret
        End If
        If dictKaigoSeriveTypeInfoByServiceNo.TryGetValue(argサービス種類, ret) Then
            Return ret
        End If
        ' Any type missing from the dictionary, such as a small-scale sub-type whose licence
        ' branch was not taken, yields a 非選択 record with empty names rather than Nothing.
        ret = New KaigoSeriveTypeInfo(en.サービス種類.非選択, "", "")
        Return ret

    End Function

    Private Shared Function createKaigoSeriveTypeInfos() As Dictionary(Of en.サービス種類, KaigoSeriveTypeInfo)
        Dim ret As New Dictionary(Of en.サービス種類, KaigoSeriveTypeInfo)
        ret.Add(en.サービス種類.居宅介護支援, New KaigoSeriveTypeInfo(en.サービス種類.居宅介護支援, "居宅介護支援", "居宅介護支援"))
        ret.Add(en.サービス種類.訪問介護, New KaigoSeriveTypeInfo(en.サービス種類.訪問介護, "訪問介護", "訪問介護"))
        ret.Add(en.サービス種類.訪問入浴, New KaigoSeriveTypeInfo(en.サービス種類.訪問入浴, "訪問入浴介護", "訪問入浴"))
        ret.Add(en.サービス種類.訪問看護, New KaigoSeriveTypeInfo(en.サービス種類.訪問看護, "訪問看護", "訪問看護"))
        ret.Add(en.サービス種類.訪問リハ, New KaigoSeriveTypeInfo(en.サービス種類.訪問リハ, "訪問リハビリ", "訪問リハ"))
        ret.Add(en.サービス種類.通所介護, New KaigoSeriveTypeInfo(en.サービス種類.通所介護, "通所介護", "通所介護"))
        ret.Add(en.サービス種類.通所リハ, New KaigoSeriveTypeInfo(en.サービス種類.通所リハ, "通所リハビリ", "通所リハ"))
        ret.Add(en.サービス種類.福祉用具, New KaigoSeriveTypeInfo(en.サービス種類.福祉用具, "福祉用具貸与", "福祉用具"))
        ret.Add(en.サービス種類.短期生活, New KaigoSeriveTypeInfo(en.サービス種類.短期生活, "短期生活", "短期生活"))
        ret.Add(en.サービス種類.短期老健, New KaigoSeriveTypeInfo(en.サービス種類.短期老健, "短期老健", "短期老健"))
        ret.Add(en.サービス種類.療養指導, New KaigoSeriveTypeInfo(en.サービス種類.療養指導, "居宅療養管理指導", "居宅療養管理"))
        ret.Add(en.サービス種類.夜間訪問, New KaigoSeriveTypeInfo(en.サービス種類.夜間訪問, "夜間対応型訪問介護", "夜間訪問介護"))
        ret.Add(en.サービス種類.認知通所, New KaigoSeriveTypeInfo(en.サービス種類.認知通所, "認知症対応型通所介護", "認知通所介護"))

        ret.Add(en.サービス種類.地域通所, New KaigoSeriveTypeInfo(en.サービス種類.地域通所, "地域密着型通所介護", "地域通所介護"))

        ' Without the small-scale licence only the single 小規模多 entry is added. With it, the
        ' sub-types are added under nursing-composite or plain small-scale names, depending on the
        ' composite flag.
        If FCLib.fc.Is小規模多機能版_認証済み Then
            If fc_.Is複合型サービス版_認証済み Then
                ret.Add(en.サービス種類.小規模多_訪問, New KaigoSeriveTypeInfo(en.サービス種類.小規模多_訪問, "看護小規模（訪問介護）", "看小（訪介）"))
                ret.Add(en.サービス種類.複合型サービス_訪問看護, New KaigoSeriveTypeInfo(en.サービス種類.複合型サービス_訪問看護, "看護小規模（訪問看護）", "看小（訪看）"))
                ret.Add(en.サービス種類.小規模多_通い, New KaigoSeriveTypeInfo(en.サービス種類.小規模多_通い, "看護小規模（通い）", "看小（通い）"))
                ret.Add(en.サービス種類.小規模多_宿泊, New KaigoSeriveTypeInfo(en.サービス種類.小規模多_宿泊, "看護小規模（宿泊）", "看小（宿泊）"))
                ret.Add(en.サービス種類.小規模系_短期利用, New KaigoSeriveTypeInfo(en.サービス種類.小規模系_短期利用, "看護小規模（短期利用）", "看小（短期）"))
            Else

                ret.Add(en.サービス種類.小規模多_訪問, New KaigoSeriveTypeInfo(en.サービス種類.小規模多_訪問, "小規模多機能（訪問）", "小（訪問）"))
                ret.Add(en.サービス種類.小規模多_通い, New KaigoSeriveTypeInfo(en.サービス種類.小規模多_通い, "小規模多機能（通い）", "小（通い）"))
                ret.Add(en.サービス種類.小規模多_宿泊, New KaigoSeriveTypeInfo(en.サービス種類.小規模多_宿泊, "小規模多機能（宿泊）", "小（宿泊）"))
                ret.Add(en.サービス種類.小規模系_短期利用, New KaigoSeriveTypeInfo(en.サービス種類.小規模系_短期利用, "小規模多機能（短期利用）", "小（短期）"))
            End If
        Else
            ret.Add(en.サービス種類.小規模多, makeKaigoSeriveTypeInfo小規模多機能())
        End If

        ret.Add(en.サービス種類.定期巡回, New KaigoSeriveTypeInfo(en.サービス種類.定期巡回, "定期巡回・随時対応型訪問介護看護", "定期巡回・随時"))

        Return ret
    End Function

    ''' <summary>
    ''' Each test reads pair.Value.サービス種類, which goes through the remapping getter, not the
    ''' dictionary key. An entry is kept when its office list from mCashManager is non-empty. If the
    ''' list is empty, the numeric type must fall in 6 to 9 under the composite licence, or 6 to 8
    ''' under the small-scale licence alone.
    ''' </summary>
    Public Shared Function getサービス種類情報ListOfFC提供サービス有(Is居宅介護支援含む As Boolean) As List(Of KaigoSeriveTypeInfo)
        Dim ret As New List(Of KaigoSeriveTypeInfo)
        For Each pair As KeyValuePair(Of en.サービス種類, KaigoSeriveTypeInfo) In dictKaigoSeriveTypeInfoByServiceNo
            ' 居宅介護支援 is dropped only when the caller passes False. Every other type goes on to the
            ' checks below.
            If pair.Value.サービス種類 = en.サービス種類.居宅介護支援 AndAlso Is居宅介護支援含む = False Then
                Continue For
            End If
            If mCashManager.認証適用後のサービス種類別自社FK_事業所List(CInt(pair.Value.サービス種類)) <> "" Then
                ret.Add(pair.Value)
            ElseIf fc_.Is複合型サービス版_認証済み Then
                If 6 <= CInt(pair.Value.サービス種類) AndAlso CInt(pair.Value.サービス種類) <= 9 Then
                    ret.Add(pair.Value)
                End If
            ElseIf FCLib.fc.Is小規模多機能版_認証済み AndAlso 6 <= CInt(pair.Value.サービス種類) AndAlso CInt(pair.Value.サービス種類) <= 8 Then
                ret.Add(pair.Value)
            End If

            ' The short-term type is added here whenever either edition is licensed, independent
            ' of the office list, unless the checks above have already added it.
            If fc_.Is複合型サービス版_認証済み OrElse FCLib.fc.Is小規模多機能版_認証済み Then
                If en.サービス種類.小規模系_短期利用 = pair.Value.サービス種類 AndAlso Not ret.Contains(pair.Value) Then
                    ret.Add(pair.Value)
                End If
            End If

        Next
        Return ret
    End Function

    ''' <summary>
    ''' Under the small-scale licence, the input only decides between two types. For example, "10"
    ''' returns the 小規模系_短期利用 number, and any other input returns the 複合型サービス or 小規模多 number.
    ''' Without that licence, the input string comes back unchanged.
    ''' </summary>
    Public Shared Function get介護サービス種類番号_内部サービス番号から取得(argサービス種類番号 As String) As String
        Dim サービス種類 As en.サービス種類
        If FCLib.fc.Is小規模多機能版_認証済み Then
            If fc_.Is複合型サービス版_認証済み Then
                サービス種類 = en.サービス種類.複合型サービス
            Else
                サービス種類 = en.サービス種類.小規模多
            End If
            If 10 = FCLib.fc.ToInt(argサービス種類番号, False) Then
                サービス種類 = en.サービス種類.小規模系_短期利用
            End If
        Else
            Return argサービス種類番号
        End If

        Return CInt(サービス種類).ToString()

    End Function


    ''' <summary>
    ''' サービスを抑制版、複合型とかわらず、獲得。
    ''' </summary>
    Public Shared Function getサービス種類情報_小規模多機能_複合型用(argサービス種類 As en.サービス種類) As KaigoSeriveTypeInfo
        If FCLib.fc.Is小規模多機能版_認証済み Then
            If argサービス種類 = en.サービス種類.小規模系_短期利用 Then
                Dim s As String = "小規模多機能"
                If fc_.Is複合型サービス版_認証済み Then
                    s = "看護小規模"
                End If
                s &= "(短期利用)"

                Return New KaigoSeriveTypeInfo(en.サービス種類.看護小規模_短期利用, s, s)
            Else

                If fc_.Is複合型サービス版_認証済み Then
                    Return makeKaigoSeriveTypeInfo複合型サービス()
                Else
                    Return makeKaigoSeriveTypeInfo小規模多機能()
                End If
            End If
        End If
        Return getサービス種類情報(argサービス種類)

    End Function
End Class


''' <summary>
''' An immutable record of a service type with its full and short names. Only the type getter and
''' the label property change their output with the composite licence.
''' </summary>
Public Class KaigoSeriveTypeInfo
    Public Sub New(argサービス種類 As en.サービス種類, arg名称 As String, arg短縮名称 As String)
        _サービス種類 = argサービス種類
        _名称 = arg名称
        _短縮名称 = arg短縮名称
    End Sub
    Private _サービス種類 As en.サービス種類
    ''' <summary>
    ''' With the composite licence, 小規模多 and 小規模系_短期利用 both report 複合型サービス. Callers that compare
    ''' this value see the remapped type, while the stored field keeps the original.
    ''' </summary>
    Public ReadOnly Property サービス種類() As en.サービス種類
        Get
            If fc_.Is複合型サービス版_認証済み Then
                If en.サービス種類.小規模多 = _サービス種類 OrElse en.サービス種類.小規模系_短期利用 = _サービス種類 Then
                    Return en.サービス種類.複合型サービス
                End If
            End If
            Return _サービス種類
        End Get
    End Property
    Private _名称 As String
    Public ReadOnly Property 名称() As String
        Get
            Return _名称
        End Get
    End Property
    Private _短縮名称 As String
    Public ReadOnly Property 短縮名称() As String
        Get
            Return _短縮名称
        End Get
    End Property
    ''' <summary>
    ''' 現在の名称を返す。つまり、条件次第で、小規模多機能・看護小規模多機能とすべきところを判定している。
    ''' </summary>
    Public ReadOnly Property getサービス種類と名称() As String
        Get
            If en.サービス種類.小規模多_訪問 <= サービス種類 AndAlso サービス種類 <= en.サービス種類.小規模多_宿泊 Then
                If fc_.Is複合型サービス版_認証済み Then
                    Return CInt(en.サービス種類.複合型サービス_通い) & "." & _名称
                Else

                    Return CInt(en.サービス種類.小規模多_通い) & "." & _名称
                End If

            ElseIf en.サービス種類.小規模系_短期利用 = サービス種類 Then
                If fc_.Is複合型サービス版_認証済み Then
                    Return CInt(en.サービス種類.看護小規模_短期利用) & "." & _名称
                Else
                    Return CInt(en.サービス種類.小規模多_短期利用) & "." & _名称
                End If
            Else
                ' The fallback uses the raw field, not the remapped property, so the number shown
                ' is the stored type.
                Return CInt(_サービス種類) & "." & _名称


            End If
        End Get
    End Property

End Class
