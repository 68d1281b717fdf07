' Stand-in FcTmgProvider (see TmgHttp.vb): the messages of the older client-list calls (利用者一覧 検索 / 新規追加)
' that RenkeiRiyosha.lget_利用者一覧_* send and read, in the namespaces their callers name.

Namespace FcTmgModel.DataModel.TMSModel.V1000000.Renkei

    ''' <summary>What both older answers carry: the service's result code and the name of the action answered.</summary>
    Public MustInherit Class OutRange_Base
        Public Property result_cd As String
        Public Property action_name As String
    End Class

    ''' <summary>A row's own outcome: ErrNo 0 is success.</summary>
    Public Class OutRange_Info
        Public Property ErrNo As Integer
        Public Property ErrMsg As String
    End Class

    ''' <summary>One client found by the list search.</summary>
    Public Class OutRange_Get_Row
        Public Property address As String
        Public Property tms_csu_id As String
        Public Property fc_csu_no As String
        Public Property info As OutRange_Info
    End Class

    ''' <summary>Answer to the list search: no row, or rows each with their own outcome.</summary>
    Public Class OutRange_Get
        Inherits OutRange_Base
        Public Property Response As List(Of OutRange_Get_Row)
    End Class

    ''' <summary>Outcome of one registration: code 0 is success, with the new client's id.</summary>
    Public Class OutRange_Register_Row
        Public Property code As Integer
        Public Property message As String
        Public Property tms_csu_id As String
    End Class

    Public Class OutRange_Register
        Inherits OutRange_Base
        Public Property Response As List(Of OutRange_Register_Row)
    End Class

End Namespace

Namespace https.apis.RenkeiRiyoshaRegister

    ''' <summary>Registration of a new client by the older call: cloud code and sub-code, name and kana (last/first),
    ''' birthday as typed, sex code (0 none, 1 male, 2 female), zip without hyphen, prefecture, address lines.</summary>
    Public Class CsuRegister_Param
        Public Property cloud_code As String
        Public Property cloud_subcode As String
        Public Property name_l As String
        Public Property name_f As String
        Public Property kana_l As String
        Public Property kana_f As String
        Public Property birthday As String
        Public Property sex_cd As String
        Public Property zip As String
        Public Property pref As String
        Public Property addr1 As String
        Public Property addr2 As String
    End Class

End Namespace

Namespace FcTmgProvider

    ''' <summary>The list search's rows as one object bound to a grid: its first row's address and ids come first,
    ''' then the whole row list.</summary>
    Public Class OutRange_Custom
        Public ReadOnly Property address As String
            Get
                Return First()?.address
            End Get
        End Property
        Public ReadOnly Property tms_csu_id As String
            Get
                Return First()?.tms_csu_id
            End Get
        End Property
        Public ReadOnly Property fc_csu_no As String
            Get
                Return First()?.fc_csu_no
            End Get
        End Property
        Public Property Response As List(Of FcTmgModel.DataModel.TMSModel.V1000000.Renkei.OutRange_Get_Row)

        Private Function First() As FcTmgModel.DataModel.TMSModel.V1000000.Renkei.OutRange_Get_Row
            If Response Is Nothing OrElse Response.Count = 0 Then Return Nothing
            Return Response(0)
        End Function
    End Class

End Namespace
