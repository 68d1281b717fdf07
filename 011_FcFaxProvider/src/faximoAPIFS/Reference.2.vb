' Defines the XML message types for a SOAP fax service in the urn:faximoAPI namespace, plus the
' event arguments and delegates for its asynchronous calls. Requests are built from SendData,
' which carries Attachment items, or from FAXSendListRequest, which wraps a
' SendListSearchCondition. Replies arrive as FAXSendResponse, FAXSendListResponse or
' FAXSendDetailResponse, each holding a result string and an array of SendDataResponse,
' SendResultList or SendDetail rows. userstr and procstr travel as SOAP headers named userid and
' processkey. The four CompletedEventArgs classes keep the raw results of one asynchronous call
' and return its first element, typed, after rethrowing any recorded error or cancellation.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace faximoAPIFS
    
    ''' <summary>
    ''' SendDetail is one detailed row of a send. XmlType puts its elements in urn:faximoAPI, and
    ''' each property name is used as its XML element name, so renaming a property changes the
    ''' element name on the wire.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:faximoAPI")>  _
    Public Class SendDetail
        
        ''' <summary>
        ''' idxcnt and subidxcnt are stored as strings, so values pass through exactly as received
        ''' and nothing here parses them as numbers.
        ''' </summary>
        Private idxcntField As String
        
        Private subidxcntField As String
        
        Private userkeyField As String
        
        ''' <summary>
        ''' A non-nullable Date with no Specified flag, so it is always written; if a reply omits
        ''' it, the value stays at Date's default, Date.MinValue.
        ''' </summary>
        Private senddateField As Date
        
        Private sendtoField As String
        
        Private tsidField As String
        
        ''' <summary>
        ''' retrynum has no Specified flag, so a missing element and an explicit 0 both read back as
        ''' 0.
        ''' </summary>
        Private retrynumField As Integer
        
        Private resaddressField As String
        
        Private subjectField As String
        
        ''' <summary>
        ''' pagenum is also a plain Integer; an absent element leaves it at 0, the same as a
        ''' reported zero pages.
        ''' </summary>
        Private pagenumField As Integer
        
        ''' <summary>
        ''' status and statusdetail are kept as free text, and nothing in this class checks them
        ''' against a fixed set of values.
        ''' </summary>
        Private statusField As String
        
        Private statusdetailField As String
        
        ''' <summary>
        ''' sendpicture holds raw bytes; the base64Binary data type on its property makes the
        ''' serializer write and read them as base64 text inside one element.
        ''' </summary>
        Private sendpictureField As Byte()
        
        '''<remarks/>
        Public Property idxcnt() As String
            Get
                Return Me.idxcntField
            End Get
            Set
                ' The setter does no validation, so any string, including Nothing, is stored as
                ' given.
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
        Public Property userkey() As String
            Get
                Return Me.userkeyField
            End Get
            Set
                Me.userkeyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property senddate() As Date
            Get
                Return Me.senddateField
            End Get
            Set
                ' The Date is stored as assigned; nothing here converts its time zone or Kind
                ' before serialization.
                Me.senddateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property sendto() As String
            Get
                Return Me.sendtoField
            End Get
            Set
                Me.sendtoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property tsid() As String
            Get
                Return Me.tsidField
            End Get
            Set
                Me.tsidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property retrynum() As Integer
            Get
                Return Me.retrynumField
            End Get
            Set
                Me.retrynumField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property resaddress() As String
            Get
                Return Me.resaddressField
            End Get
            Set
                Me.resaddressField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property subject() As String
            Get
                Return Me.subjectField
            End Get
            Set
                Me.subjectField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property pagenum() As Integer
            Get
                Return Me.pagenumField
            End Get
            Set
                Me.pagenumField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property statusdetail() As String
            Get
                Return Me.statusdetailField
            End Get
            Set
                Me.statusdetailField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property sendpicture() As Byte()
            Get
                ' The getter returns the stored array itself, not a copy, so changing its bytes
                ' changes this object's data.
                Return Me.sendpictureField
            End Get
            Set
                Me.sendpictureField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:faximoAPI")>  _
    Public Class FAXSendDetailResponse
        
        ''' <summary>
        ''' result is free text from the service; nothing in this class interprets it, so callers
        ''' decide what counts as success.
        ''' </summary>
        Private resultField As String
        
        ''' <summary>
        ''' Filled from SendDetail elements repeated directly under the response, with no wrapper
        ''' element, because of the XmlElement attribute on the property. The field starts as
        ''' Nothing, so callers should allow for Nothing as well as for an empty array.
        ''' </summary>
        Private sendDetailField() As SendDetail
        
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
        <System.Xml.Serialization.XmlElementAttribute("SendDetail")>  _
        Public Property SendDetail() As SendDetail()
            Get
                Return Me.sendDetailField
            End Get
            Set
                Me.sendDetailField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:faximoAPI")>  _
    Public Class IdxList
        
        ''' <summary>
        ''' IdxList carries only the two identifier strings that SendDetail and SendResultList also
        ''' carry, with no status or date fields.
        ''' </summary>
        Private idxcntField As String
        
        Private subidxcntField As String
        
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
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:faximoAPI")>  _
    Public Class SendResultList
        
        ''' <summary>
        ''' SendResultList matches SendDetail field for field except sendpicture, so list rows carry
        ''' no image bytes. The two classes are separate, and a change to one row shape does not
        ''' reach the other.
        ''' </summary>
        Private idxcntField As String
        
        Private subidxcntField As String
        
        Private userkeyField As String
        
        ''' <summary>
        ''' senddate has the same rule as in SendDetail: always written, and Date.MinValue if
        ''' missing from the reply.
        ''' </summary>
        Private senddateField As Date
        
        Private sendtoField As String
        
        Private tsidField As String
        
        ''' <summary>
        ''' retrynum and pagenum read back as 0 when their elements are absent.
        ''' </summary>
        Private retrynumField As Integer
        
        Private resaddressField As String
        
        Private subjectField As String
        
        Private pagenumField As Integer
        
        Private statusField As String
        
        Private statusdetailField As String
        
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
        Public Property userkey() As String
            Get
                Return Me.userkeyField
            End Get
            Set
                Me.userkeyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property senddate() As Date
            Get
                Return Me.senddateField
            End Get
            Set
                Me.senddateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property sendto() As String
            Get
                Return Me.sendtoField
            End Get
            Set
                Me.sendtoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property tsid() As String
            Get
                Return Me.tsidField
            End Get
            Set
                Me.tsidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property retrynum() As Integer
            Get
                Return Me.retrynumField
            End Get
            Set
                Me.retrynumField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property resaddress() As String
            Get
                Return Me.resaddressField
            End Get
            Set
                Me.resaddressField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property subject() As String
            Get
                Return Me.subjectField
            End Get
            Set
                Me.subjectField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property pagenum() As Integer
            Get
                Return Me.pagenumField
            End Get
            Set
                Me.pagenumField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property statusdetail() As String
            Get
                Return Me.statusdetailField
            End Get
            Set
                Me.statusdetailField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:faximoAPI")>  _
    Public Class FAXSendListResponse
        
        ''' <summary>
        ''' result is an unparsed string, read the same way as in the other response types.
        ''' </summary>
        Private resultField As String
        
        ''' <summary>
        ''' count is its own element and is not computed from SendResultList's length; nothing in
        ''' this class keeps the two equal.
        ''' </summary>
        Private countField As Integer
        
        ''' <summary>
        ''' Read from SendResultList elements repeated directly under the response, with no wrapper;
        ''' the field starts as Nothing.
        ''' </summary>
        Private sendResultListField() As SendResultList
        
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
        Public Property count() As Integer
            Get
                Return Me.countField
            End Get
            Set
                Me.countField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("SendResultList")>  _
        Public Property SendResultList() As SendResultList()
            Get
                Return Me.sendResultListField
            End Get
            Set
                Me.sendResultListField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:faximoAPI")>  _
    Public Class SendListSearchCondition
        
        ''' <summary>
        ''' from pairs with fromSpecified. The serializer writes the from element only when the flag
        ''' is True and sets the flag to True when it reads the element, so assigning from alone
        ''' sends nothing.
        ''' </summary>
        Private fromField As Date
        
        ''' <summary>
        ''' The Specified properties carry XmlIgnore, so they never appear as elements themselves;
        ''' they only control whether their partner element is written.
        ''' </summary>
        Private fromFieldSpecified As Boolean
        
        ''' <summary>
        ''' to follows the same Specified rule as from. The property is written [to] because To is a
        ''' VB keyword, but its element name is still to.
        ''' </summary>
        Private toField As Date
        
        Private toFieldSpecified As Boolean
        
        ''' <summary>
        ''' String filters such as sendto, subject and statusdetail have no Specified flag; a
        ''' Nothing value is left out of the XML, and an empty string is written as an empty
        ''' element.
        ''' </summary>
        Private sendtoField As String
        
        ''' <summary>
        ''' Unlike SendData.userkey, this is an array, and each entry becomes its own userkey
        ''' element, so one search can name several keys.
        ''' </summary>
        Private userkeyField() As String
        
        ''' <summary>
        ''' accepttype is written only when accepttypeSpecified is True, so its default of 0 is not
        ''' sent unless it is asked for.
        ''' </summary>
        Private accepttypeField As Integer
        
        Private accepttypeFieldSpecified As Boolean
        
        Private subjectField As String
        
        ''' <summary>
        ''' idxcnt and status are arrays written as repeated sibling elements, one element for each
        ''' entry, with no wrapper element.
        ''' </summary>
        Private idxcntField() As String
        
        Private statusField() As String
        
        Private statusdetailField As String
        
        ''' <summary>
        ''' maximumresponse is sent only when maximumresponseSpecified is True. For example, setting
        ''' maximumresponse to 50 without the flag leaves the element out of the request.
        ''' </summary>
        Private maximumresponseField As Integer
        
        Private maximumresponseFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property from() As Date
            Get
                Return Me.fromField
            End Get
            Set
                ' Setting from does not set fromSpecified; both must be assigned for the date to
                ' be sent.
                Me.fromField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fromSpecified() As Boolean
            Get
                Return Me.fromFieldSpecified
            End Get
            Set
                Me.fromFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [to]() As Date
            Get
                Return Me.toField
            End Get
            Set
                ' As with from, setting [to] leaves toSpecified unchanged.
                Me.toField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property toSpecified() As Boolean
            Get
                Return Me.toFieldSpecified
            End Get
            Set
                Me.toFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property sendto() As String
            Get
                Return Me.sendtoField
            End Get
            Set
                Me.sendtoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("userkey")>  _
        Public Property userkey() As String()
            Get
                Return Me.userkeyField
            End Get
            Set
                Me.userkeyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property accepttype() As Integer
            Get
                Return Me.accepttypeField
            End Get
            Set
                Me.accepttypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property accepttypeSpecified() As Boolean
            Get
                Return Me.accepttypeFieldSpecified
            End Get
            Set
                Me.accepttypeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property subject() As String
            Get
                Return Me.subjectField
            End Get
            Set
                Me.subjectField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("idxcnt")>  _
        Public Property idxcnt() As String()
            Get
                Return Me.idxcntField
            End Get
            Set
                Me.idxcntField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("status")>  _
        Public Property status() As String()
            Get
                Return Me.statusField
            End Get
            Set
                ' The array is stored by reference; changing its entries later changes what is
                ' sent, as long as the request has not yet been serialized.
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property statusdetail() As String
            Get
                Return Me.statusdetailField
            End Get
            Set
                Me.statusdetailField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property maximumresponse() As Integer
            Get
                Return Me.maximumresponseField
            End Get
            Set
                ' Assigning a value here does not turn on maximumresponseSpecified.
                Me.maximumresponseField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property maximumresponseSpecified() As Boolean
            Get
                Return Me.maximumresponseFieldSpecified
            End Get
            Set
                Me.maximumresponseFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:faximoAPI")>  _
    Public Class FAXSendListRequest
        
        ''' <summary>
        ''' Wraps a single search condition, which is written as a child element named
        ''' SendListSearchCondition. A Nothing condition leaves that child out.
        ''' </summary>
        Private sendListSearchConditionField As SendListSearchCondition
        
        '''<remarks/>
        Public Property SendListSearchCondition() As SendListSearchCondition
            Get
                Return Me.sendListSearchConditionField
            End Get
            Set
                ' Stored by reference, so changes made to the condition object after this
                ' assignment still affect a request that has not yet been serialized.
                Me.sendListSearchConditionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:faximoAPI")>  _
    Public Class FAXSendResponse
        
        ''' <summary>
        ''' result is the service's overall reply string for a send request, and nothing here
        ''' interprets it.
        ''' </summary>
        Private resultField As String
        
        ''' <summary>
        ''' Read from SendDataResponse elements repeated directly under the response; the field
        ''' starts as Nothing.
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
    Public Class Attachment
        
        ''' <summary>
        ''' attachmentname is plain text, kept apart from the bytes so the file name travels in its
        ''' own element.
        ''' </summary>
        Private attachmentnameField As String
        
        ''' <summary>
        ''' The bytes travel as base64 text, so the encoded element is about four thirds the size of
        ''' the raw data: for example, 3,000 bytes become 4,000 characters.
        ''' </summary>
        Private attachmentdataField As Byte()
        
        '''<remarks/>
        Public Property attachmentname() As String
            Get
                Return Me.attachmentnameField
            End Get
            Set
                Me.attachmentnameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property attachmentdata() As Byte()
            Get
                ' The getter returns the stored array itself, not a copy.
                Return Me.attachmentdataField
            End Get
            Set
                Me.attachmentdataField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:faximoAPI")>  _
    Public Class SendData
        
        ''' <summary>
        ''' sendto is an array written as repeated sendto elements, so one SendData can go to
        ''' several destinations while userkey, subject and body stay single values.
        ''' </summary>
        Private sendtoField() As String
        
        Private userkeyField As String
        
        Private tsidField As String
        
        ''' <summary>
        ''' headerinfo exists only on SendData; none of the result row types shown here carry it
        ''' back.
        ''' </summary>
        Private headerinfoField As String
        
        ''' <summary>
        ''' retrynum is written only when retrynumSpecified is True; otherwise the element is left
        ''' out and its default of 0 is not sent.
        ''' </summary>
        Private retrynumField As Integer
        
        ''' <summary>
        ''' The flag has XmlIgnore on its property, so it never becomes an element itself.
        ''' </summary>
        Private retrynumFieldSpecified As Boolean
        
        Private resaddressField As String
        
        Private subjectField As String
        
        ''' <summary>
        ''' body is a single string element; any file content goes through the Attachment array
        ''' instead.
        ''' </summary>
        Private bodyField As String
        
        ''' <summary>
        ''' Written as Attachment elements repeated directly inside SendData, one for each array
        ''' entry; a Nothing array writes none.
        ''' </summary>
        Private attachmentField() As Attachment
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("sendto")>  _
        Public Property sendto() As String()
            Get
                Return Me.sendtoField
            End Get
            Set
                ' The array is stored by reference, so changes made before serialization still
                ' affect the message.
                Me.sendtoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property userkey() As String
            Get
                Return Me.userkeyField
            End Get
            Set
                Me.userkeyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property tsid() As String
            Get
                Return Me.tsidField
            End Get
            Set
                Me.tsidField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property headerinfo() As String
            Get
                Return Me.headerinfoField
            End Get
            Set
                Me.headerinfoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property retrynum() As Integer
            Get
                Return Me.retrynumField
            End Get
            Set
                Me.retrynumField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property retrynumSpecified() As Boolean
            Get
                Return Me.retrynumFieldSpecified
            End Get
            Set
                Me.retrynumFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property resaddress() As String
            Get
                Return Me.resaddressField
            End Get
            Set
                Me.resaddressField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property subject() As String
            Get
                Return Me.subjectField
            End Get
            Set
                Me.subjectField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property body() As String
            Get
                Return Me.bodyField
            End Get
            Set
                Me.bodyField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Attachment")>  _
        Public Property Attachment() As Attachment()
            Get
                Return Me.attachmentField
            End Get
            Set
                Me.attachmentField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:faximoAPI"),  _
     System.Xml.Serialization.XmlRootAttribute("userid", [Namespace]:="urn:faximoAPI", IsNullable:=false)>  _
    Public Class userstr
        Inherits System.Web.Services.Protocols.SoapHeader
        
        ''' <summary>
        ''' XmlRoot names the header element userid rather than naming it after the class, and
        ''' XmlText maps Text to the element's text content instead of to child elements. Inheriting
        ''' SoapHeader lets a client proxy attach an instance to a SOAP message as a header.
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
     System.Xml.Serialization.XmlRootAttribute("processkey", [Namespace]:="urn:faximoAPI", IsNullable:=false)>  _
    Public Class procstr
        Inherits System.Web.Services.Protocols.SoapHeader
        
        ''' <summary>
        ''' Same layout as userstr, but XmlRoot names this header element processkey; Text again
        ''' maps to the element's text content.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class doSendRequestCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the values produced by the asynchronous call; only index 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor is Friend, so only code in this assembly creates these arguments.
        ''' exception, cancelled and userState go to AsyncCompletedEventArgs, which exposes them as
        ''' Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As FAXSendResponse
            Get
                ' Throws before the result is touched: a TargetInvocationException wrapping Error
                ' when the call failed, or an InvalidOperationException when it was cancelled. So
                ' reading Result on a failed call never returns a value.
                Me.RaiseExceptionIfNecessary
                ' Casts the first element to the reply type. A Nothing element yields Nothing, an
                ' element of any other type throws InvalidCastException, and an empty results
                ' array throws IndexOutOfRangeException.
                Return CType(Me.results(0),FAXSendResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getSendListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Passes error, cancellation and user state to the base class; the results array is kept
        ''' as given, without a copy.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As FAXSendListResponse
            Get
                ' Reading Result rethrows a stored error or a cancellation first, so a handler
                ' should check Error or Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' Only results(0) is used, cast to FAXSendListResponse; any further elements are
                ' ignored.
                Return CType(Me.results(0),FAXSendListResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getSendDetailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Built in the same way as the other completion arguments: the base class keeps exception,
        ''' cancelled and userState, and the results array is stored here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As FAXSendDetailResponse
            Get
                ' Any recorded failure or cancellation is raised here instead of returning a
                ' partial FAXSendDetailResponse.
                Me.RaiseExceptionIfNecessary
                ' The first element is cast to FAXSendDetailResponse, so the results array must
                ' hold that type at index 0.
                Return CType(Me.results(0),FAXSendDetailResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class doReSendRequestCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same constructor layout as the other three argument classes, differing only in the type
        ''' that Result returns.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As FAXReSendResponse
            Get
                ' Rethrows a stored error wrapped in TargetInvocationException, or throws
                ' InvalidOperationException when the call was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Returns results(0) cast to FAXReSendResponse; a Nothing element comes back as
                ' Nothing.
                Return CType(Me.results(0),FAXReSendResponse)
            End Get
        End Property
    End Class
End Namespace

Namespace faximoAPIFS
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub doReSendRequestCompletedEventHandler(ByVal sender As Object, ByVal e As doReSendRequestCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub doSendRequestCompletedEventHandler(ByVal sender As Object, ByVal e As doSendRequestCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub getSendListCompletedEventHandler(ByVal sender As Object, ByVal e As getSendListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub getSendDetailCompletedEventHandler(ByVal sender As Object, ByVal e As getSendDetailCompletedEventArgs)
End Namespace
