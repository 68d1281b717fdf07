' A SOAP client for a remote fax service, with synchronous and event-based asynchronous forms of
' four operations: sending, listing sent items, fetching send details and resending. It also
' defines the header and data classes that XmlSerializer maps to the service's XML namespace.
' Callers set AttestationValue before a call so it travels as a request header. After the call,
' the response headers fill accepttime and userid, while processkey is both sent and replaced. The
' endpoint comes from application settings, and the shadowed Url and UseDefaultCredentials
' properties keep default credentials on only for a localhost endpoint on port 1024 or higher,
' unless the caller sets credentials explicitly.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace faximoAPIFS
    
    ''' <summary>
    ''' The binding name and namespace here must match the service description for the SOAP messages
    ''' to be accepted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="FSBinding", [Namespace]:="urn:faximoAPI")>  _
    Public Class faximoAPIService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these four fields backs a public property that a SoapHeaderAttribute names. The
        ''' protocol reads or writes that property by name when it builds a request or parses a
        ''' response.
        ''' </summary>
        Private processkeyField As procstr
        
        Private attestationValueField As Attestation
        
        Private useridField As userstr
        
        Private accepttimeField As acceptdate
        
        ''' <summary>
        ''' These callback delegates are created on the first asynchronous call of each operation
        ''' and reused after that.
        ''' </summary>
        Private doSendRequestOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getSendListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getSendDetailOperationCompleted As System.Threading.SendOrPostCallback
        
        Private doReSendRequestOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether the caller chose UseDefaultCredentials. The Url setter only clears
        ''' default credentials it turned on itself.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowed Url setter. The base Url is not yet a
            ' localhost URL, so it simply stores the value.
            Me.Url = My.MySettings.Default.FcFaxProvider_faximoAPIFS_faximoAPIService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Setting through the shadowed property marks the choice as explicit. The next
                ' line must follow it to undo that mark, so that moving later to a remote Url can
                ' switch the credentials off again.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the flag is set, so later Url changes never touch the
                ' credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        '''<remarks/>
        Public Property processkey() As procstr
            Get
                ' processkey is an InOut header: its value is sent with each call and replaced by
                ' the value in the response.
                Return Me.processkeyField
            End Get
            Set
                Me.processkeyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AttestationValue() As Attestation
            Get
                ' AttestationValue is an In header only. It is sent with every operation and is
                ' not overwritten by responses.
                Return Me.attestationValueField
            End Get
            Set
                Me.attestationValueField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userid() As userstr
            Get
                ' userid is an Out header, filled from the response and not sent.
                Return Me.useridField
            End Get
            Set
                Me.useridField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property accepttime() As acceptdate
            Get
                ' accepttime is an Out header, filled from the response after each call.
                Return Me.accepttimeField
            End Get
            Set
                Me.accepttimeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows means this logic runs only when the object is used through this class's type;
        ''' access through a base-class reference goes straight to the base property.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Example: an instance built with a localhost URL on port 8080 has default
                ' credentials on and the flag false. Setting Url to a remote host turns them off,
                ' while moving to another localhost port of 1024 or higher keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any explicit assignment, even one that repeats the current value, stops the Url
                ' setter from changing credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event doSendRequestCompleted As doSendRequestCompletedEventHandler
        
        '''<remarks/>
        Public Event getSendListCompleted As getSendListCompletedEventHandler
        
        '''<remarks/>
        Public Event getSendDetailCompleted As getSendDetailCompletedEventHandler
        
        '''<remarks/>
        Public Event doReSendRequestCompleted As doReSendRequestCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AttestationValue"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("accepttime", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("processkey", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("userid", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:faximoAPIAction", RequestNamespace:="urn:faximoAPI", ResponseNamespace:="urn:faximoAPI", Use:=System.Web.Services.Description.SoapBindingUse.Literal)>  _
        Public Function doSendRequest(<System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="urn:faximoAPI", IsNullable:=false)> ByVal FAXSendRequest() As SendData) As <System.Xml.Serialization.XmlElementAttribute("FAXSendResponse")> FAXSendResponse
            ' Invoke finds this method by name and reads its SOAP attributes. It sends the array
            ' as an RPC literal body with the AttestationValue and processkey headers, then fills
            ' the Out headers from the response. Element 0 of the results is the return value.
            Dim results() As Object = Me.Invoke("doSendRequest", New Object() {FAXSendRequest})
            Return CType(results(0),FAXSendResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub doSendRequestAsync(ByVal FAXSendRequest() As SendData)
            ' Passing Nothing as the user state leaves the caller no token to tell concurrent
            ' calls apart or to pass to CancelAsync.
            Me.doSendRequestAsync(FAXSendRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub doSendRequestAsync(ByVal FAXSendRequest() As SendData, ByVal userState As Object)
            If (Me.doSendRequestOperationCompleted Is Nothing) Then
                Me.doSendRequestOperationCompleted = AddressOf Me.OndoSendRequestOperationCompleted
            End If
            ' Returns at once; OndoSendRequestOperationCompleted runs when the call finishes,
            ' fails or is cancelled.
            Me.InvokeAsync("doSendRequest", New Object() {FAXSendRequest}, Me.doSendRequestOperationCompleted, userState)
        End Sub
        
        Private Sub OndoSendRequestOperationCompleted(ByVal arg As Object)
            ' doSendRequestCompletedEvent is the hidden delegate field VB creates for the event.
            ' It is Nothing when no handler is attached, and then the result is dropped.
            If (Not (Me.doSendRequestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The error, cancellation flag and user state are passed to handlers unchanged, so
                ' a failed call shows up in the event arguments rather than as a thrown exception.
                RaiseEvent doSendRequestCompleted(Me, New doSendRequestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AttestationValue"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("accepttime", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("processkey", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("userid", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:faximoAPIAction", RequestNamespace:="urn:faximoAPI", ResponseNamespace:="urn:faximoAPI", Use:=System.Web.Services.Description.SoapBindingUse.Literal)>  _
        Public Function getSendList(ByVal FAXSendListRequest As FAXSendListRequest) As <System.Xml.Serialization.XmlElementAttribute("FAXSendListResponse")> FAXSendListResponse
            ' Unlike the other operations, this one takes a single request object rather than an
            ' array.
            Dim results() As Object = Me.Invoke("getSendList", New Object() {FAXSendListRequest})
            Return CType(results(0),FAXSendListResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getSendListAsync(ByVal FAXSendListRequest As FAXSendListRequest)
            Me.getSendListAsync(FAXSendListRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getSendListAsync(ByVal FAXSendListRequest As FAXSendListRequest, ByVal userState As Object)
            If (Me.getSendListOperationCompleted Is Nothing) Then
                Me.getSendListOperationCompleted = AddressOf Me.OngetSendListOperationCompleted
            End If
            ' Uses the same pattern as doSendRequestAsync: a cached callback, then the Completed
            ' event raised only when it has handlers.
            Me.InvokeAsync("getSendList", New Object() {FAXSendListRequest}, Me.getSendListOperationCompleted, userState)
        End Sub
        
        Private Sub OngetSendListOperationCompleted(ByVal arg As Object)
            If (Not (Me.getSendListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getSendListCompleted(Me, New getSendListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AttestationValue"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("accepttime", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("processkey", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("userid", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:faximoAPIAction", RequestNamespace:="urn:faximoAPI", ResponseNamespace:="urn:faximoAPI", Use:=System.Web.Services.Description.SoapBindingUse.Literal)>  _
        Public Function getSendDetail(<System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="urn:faximoAPI", IsNullable:=false)> ByVal FAXSendDetailRequest() As IdxList) As <System.Xml.Serialization.XmlElementAttribute("FAXSendDetailResponse")> FAXSendDetailResponse
            ' The request array's items are declared non-nullable, so the serializer does not
            ' write nil elements for them.
            Dim results() As Object = Me.Invoke("getSendDetail", New Object() {FAXSendDetailRequest})
            Return CType(results(0),FAXSendDetailResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getSendDetailAsync(ByVal FAXSendDetailRequest() As IdxList)
            Me.getSendDetailAsync(FAXSendDetailRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getSendDetailAsync(ByVal FAXSendDetailRequest() As IdxList, ByVal userState As Object)
            If (Me.getSendDetailOperationCompleted Is Nothing) Then
                Me.getSendDetailOperationCompleted = AddressOf Me.OngetSendDetailOperationCompleted
            End If
            ' Completion is reported through getSendDetailCompleted, with the same user state
            ' passed in here.
            Me.InvokeAsync("getSendDetail", New Object() {FAXSendDetailRequest}, Me.getSendDetailOperationCompleted, userState)
        End Sub
        
        Private Sub OngetSendDetailOperationCompleted(ByVal arg As Object)
            If (Not (Me.getSendDetailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getSendDetailCompleted(Me, New getSendDetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AttestationValue"),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("userid", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("accepttime", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.Out),  _
         System.Web.Services.Protocols.SoapHeaderAttribute("processkey", Direction:=System.Web.Services.Protocols.SoapHeaderDirection.InOut),  _
         System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:faximoAPIAction", RequestNamespace:="urn:faximoAPI", ResponseNamespace:="urn:faximoAPI", Use:=System.Web.Services.Description.SoapBindingUse.Literal)>  _
        Public Function doReSendRequest(<System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="urn:faximoAPI", IsNullable:=false)> ByVal FAXReSendRequest() As ReSendData) As <System.Xml.Serialization.XmlElementAttribute("FAXReSendResponse")> FAXReSendResponse
            ' Uses the same four headers as the other operations, listed in a different order;
            ' attribute order does not change which headers are sent or read.
            Dim results() As Object = Me.Invoke("doReSendRequest", New Object() {FAXReSendRequest})
            Return CType(results(0),FAXReSendResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub doReSendRequestAsync(ByVal FAXReSendRequest() As ReSendData)
            Me.doReSendRequestAsync(FAXReSendRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub doReSendRequestAsync(ByVal FAXReSendRequest() As ReSendData, ByVal userState As Object)
            If (Me.doReSendRequestOperationCompleted Is Nothing) Then
                Me.doReSendRequestOperationCompleted = AddressOf Me.OndoReSendRequestOperationCompleted
            End If
            ' Completion is reported through doReSendRequestCompleted.
            Me.InvokeAsync("doReSendRequest", New Object() {FAXReSendRequest}, Me.doReSendRequestOperationCompleted, userState)
        End Sub
        
        Private Sub OndoReSendRequestOperationCompleted(ByVal arg As Object)
            If (Not (Me.doReSendRequestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent doReSendRequestCompleted(Me, New doReSendRequestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending asynchronous call started with the same user state. Its
            ' Completed event then reports Cancelled.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A URL that is not a valid absolute URI throws here, including during construction.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Example: localhost on port 8080 is local, but localhost on port 80 is not because
            ' the port is below 1024. The host match ignores case, so "LOCALHOST" also matches.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:faximoAPI"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="urn:faximoAPI", IsNullable:=false, ElementName:="accepttime")>  _
    Public Class acceptdate
        Inherits System.Web.Services.Protocols.SoapHeader
        
        ''' <summary>
        ''' The header's text content is serialized as XML text into this string array, with no
        ''' child elements.
        ''' </summary>
        Private textField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Text() As String()
            Get
                Return Me.textField
            End Get
            Set
                Me.textField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:faximoAPI"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="urn:faximoAPI", IsNullable:=false)>  _
    Public Class Attestation
        Inherits System.Web.Services.Protocols.SoapHeader
        
        ''' <summary>
        ''' Sent as child elements of the Attestation request header on every operation.
        ''' </summary>
        Private useridField As String
        
        Private passwordField As String
        
        '''<remarks/>
        Public Property userid() As String
            Get
                Return Me.useridField
            End Get
            Set
                Me.useridField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:faximoAPI")>  _
    Public Class FAXReSendResponse
        
        ''' <summary>
        ''' The overall result of a resend call, with the per-item outcomes held in the array below.
        ''' </summary>
        Private resultField As String
        
        ''' <summary>
        ''' Because XmlElementAttribute is placed on the array, the items appear as repeated
        ''' SendDataResponse elements with no wrapping element.
        ''' </summary>
        Private sendDataResponseField() As SendDataResponse
        
        '''<remarks/>
        Public Property result() As String
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("SendDataResponse")>  _
        Public Property SendDataResponse() As SendDataResponse()
            Get
                Return Me.sendDataResponseField
            End Get
            Set
                Me.sendDataResponseField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:faximoAPI")>  _
    Public Class SendDataResponse
        
        Private resultField As String
        
        ''' <summary>
        ''' idxcnt is kept as a string exactly as the service returns it, not parsed as a number.
        ''' </summary>
        Private idxcntField As String
        
        ''' <summary>
        ''' The serializer reads this as an XML dateTime value.
        ''' </summary>
        Private accepttimeField As Date
        
        '''<remarks/>
        Public Property result() As String
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property idxcnt() As String
            Get
                Return Me.idxcntField
            End Get
            Set
                Me.idxcntField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property accepttime() As Date
            Get
                Return Me.accepttimeField
            End Get
            Set
                Me.accepttimeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:faximoAPI")>  _
    Public Class ReSendData
        
        ''' <summary>
        ''' These fields serialize as child elements in the order they are declared: idxcnt,
        ''' subidxcnt, then resendto.
        ''' </summary>
        Private idxcntField As String
        
        Private subidxcntField As String
        
        Private resendtoField As String
        
        '''<remarks/>
        Public Property idxcnt() As String
            Get
                Return Me.idxcntField
            End Get
            Set
                Me.idxcntField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property subidxcnt() As String
            Get
                Return Me.subidxcntField
            End Get
            Set
                Me.subidxcntField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property resendto() As String
            Get
                Return Me.resendtoField
            End Get
            Set
                Me.resendtoField = value
            End Set
        End Property
    End Class
    
End Namespace
