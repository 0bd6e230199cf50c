' Defines the SOAP messages a WCF client sends to and receives from a licensing web service,
' covering subscription renewal, remote event logging, an endpoint test, key issuing and creation,
' and orders. Each operation has a request class and a response class. The client fills a request,
' and WCF writes its QlmSoapHeader field into the SOAP header and its other fields into a body
' wrapper element, one element per field, in ascending Order. The reply is then read back into the
' matching response class. The types share no state and hold no logic: constructors only copy
' arguments into public fields, so what must stay fixed is the wire shape, meaning wrapper names,
' namespaces, field names and Order values.
Imports System.ComponentModel
Imports System.ServiceModel

Namespace QlmService
    
    ''' <summary>
    ''' Reply to the RenewSubscription operation, read from a wrapper element of that name. Its only
    ''' content is one string, which is stored as received without any parsing. DebuggerStepThrough
    ''' makes the debugger step over these members, and EditorBrowsable Advanced keeps the type out
    ''' of the default IntelliSense lists; the same attribute set appears on every class below.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="RenewSubscriptionResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class RenewSubscriptionResponse
        
        ''' <summary>
        ''' With no Name given, the body element is named after the field, so renaming response
        ''' changes the element WCF looks for, and the service's reply would no longer land in this
        ''' field.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public response As String
        
        ''' <summary>
        ''' Leaves response as Nothing. It lets an instance be built empty and filled field by
        ''' field, as happens when a reply is read.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Me. is required because the parameter has the same name as the field. Without it the
        ''' parameter would be assigned to itself and the field would stay Nothing.
        ''' </summary>
        Public Sub New(ByVal response As String)
            MyBase.New
            Me.response = response
        End Sub
    End Class
    
    ''' <summary>
    ''' Request that sends one log event to the service. The header travels apart from the body,
    ''' which holds eSource, eventID, type, category and details as Order 0 to 4 inside a
    ''' RemoteLogEvent wrapper. The reply type carries nothing back.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="RemoteLogEvent", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class RemoteLogEventRequest
        
        ''' <summary>
        ''' A MessageHeader member goes into the SOAP header block rather than the wrapped body,
        ''' which is why it has no Order. Every request class here carries this header, and no
        ''' response class does.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eSource As String
        
        ''' <summary>
        ''' An Integer defaults to 0, so a request built with the parameterless constructor sends
        ''' eventID as 0 rather than leaving it out.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public eventID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=2)>  _
        Public type As QlmEventType
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=3)>  _
        Public category As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=4)>  _
        Public details As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameters follow the body Order, with the header first. For example, New
        ''' RemoteLogEventRequest(h, "src", 5, t, "cat", "text") sets eventID to 5, which is sent as
        ''' the second body element.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eSource As String, ByVal eventID As Integer, ByVal type As QlmEventType, ByVal category As String, ByVal details As String)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eSource = eSource
            Me.eventID = eventID
            Me.type = type
            Me.category = category
            Me.details = details
        End Sub
    End Class
    
    ''' <summary>
    ''' Has no body members. It exists so the empty RemoteLogEventResponse wrapper in the reply has
    ''' a type to be read into, and completing the call is the only result the caller gets.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="RemoteLogEventResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class RemoteLogEventResponse
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request whose body wrapper is empty, so the service receives only the QlmSoapHeader fields.
    ''' Its reply, TestUrlResponse, is empty as well.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="TestUrl", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class TestUrlRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
        End Sub
    End Class
    
    ''' <summary>
    ''' Empty reply for TestUrl. A call that returns without a fault is the only outcome it conveys.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="TestUrlResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class TestUrlResponse
        
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for the IssueActivationKey operation, with fourteen body members at Order 0 to 13.
    ''' Many neighbouring members share a type: productId, majorVersion, minorVersion and quantity
    ''' are four Integers in a row, and maintenance, generic and multipleActivationsKey are three
    ''' Booleans in a row. A swapped positional argument therefore still compiles and is sent under
    ''' the wrong element.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="IssueActivationKey", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class IssueActivationKeyRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        ''' <summary>
        ''' Element names come from field names, so eEmail is sent under that exact name. XML names
        ''' are case-sensitive, so the spelling cannot change.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eEmail As String
        
        ''' <summary>
        ''' Spelled productId here and in the Ex variant, but productID in the Create* requests.
        ''' Because XML names are case-sensitive, these are different elements, and each class must
        ''' keep the spelling its operation expects.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public productId As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=2)>  _
        Public majorVersion As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=3)>  _
        Public minorVersion As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=4)>  _
        Public quantity As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=5)>  _
        Public maintenance As Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=6)>  _
        Public generic As Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=7)>  _
        Public multipleActivationsKey As Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=8)>  _
        Public qlmVersion As String
        
        ''' <summary>
        ''' Here features is an Integer array, but the CreateActivationKeyWithExpiryDate Ex2 and Ex3
        ''' requests send features as one String, so the two forms are not interchangeable. The
        ''' constructor stores the caller's array reference rather than a copy, so changing that
        ''' array before the call changes what is sent.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=9)>  _
        Public features() As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=10)>  _
        Public userData1 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=11)>  _
        Public affiliateID As String
        
        ''' <summary>
        ''' A Date is a value type and can never be Nothing. A request built with the parameterless
        ''' constructor therefore carries Date's default value, midnight on 1 January of year 1, not
        ''' an empty element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=12)>  _
        Public expiryDate As Date
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=13)>  _
        Public expiryDuration As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Takes the header and then one argument per body member in Order. For example, the sixth
        ''' argument becomes quantity, which has Order 4, and the ninth becomes
        ''' multipleActivationsKey, which has Order 7.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eEmail As String, ByVal productId As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal quantity As Integer, ByVal maintenance As Boolean, ByVal generic As Boolean, ByVal multipleActivationsKey As Boolean, ByVal qlmVersion As String, ByVal features() As Integer, ByVal userData1 As String, ByVal affiliateID As String, ByVal expiryDate As Date, ByVal expiryDuration As Integer)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eEmail = eEmail
            Me.productId = productId
            Me.majorVersion = majorVersion
            Me.minorVersion = minorVersion
            Me.quantity = quantity
            Me.maintenance = maintenance
            Me.generic = generic
            Me.multipleActivationsKey = multipleActivationsKey
            Me.qlmVersion = qlmVersion
            Me.features = features
            Me.userData1 = userData1
            Me.affiliateID = affiliateID
            Me.expiryDate = expiryDate
            Me.expiryDuration = expiryDuration
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to IssueActivationKey. Its single member is called results, not response as in most
    ''' other replies, so the expected element name is results.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="IssueActivationKeyResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class IssueActivationKeyResponse
        
        ''' <summary>
        ''' A String that stays Nothing if the reply has no results element. Callers must allow for
        ''' that before using it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public results As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal results As String)
            MyBase.New
            Me.results = results
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for IssueActivationKeyEx, with eighteen body members at Order 0 to 17. Where
    ''' IssueActivationKeyRequest has quantity at Order 4, this class has numKeysToIssue, numSeats
    ''' and numFloatingSeats at Orders 4 to 6. Every later shared member therefore sits two Orders
    ''' higher, for example maintenance at 7 instead of 5 and expiryDuration at 15 instead of 13.
    ''' orderID and orderStatus are added at the end.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="IssueActivationKeyEx", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class IssueActivationKeyExRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eEmail As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public productId As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=2)>  _
        Public majorVersion As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=3)>  _
        Public minorVersion As Integer
        
        ''' <summary>
        ''' numKeysToIssue, numSeats and numFloatingSeats are three adjacent Integers in both the
        ''' field list and the constructor. A caller who swaps two of them gets no compile error,
        ''' and the values go out under the wrong elements.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=4)>  _
        Public numKeysToIssue As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=5)>  _
        Public numSeats As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=6)>  _
        Public numFloatingSeats As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=7)>  _
        Public maintenance As Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=8)>  _
        Public generic As Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=9)>  _
        Public multipleActivationsKey As Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=10)>  _
        Public qlmVersion As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=11)>  _
        Public features() As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=12)>  _
        Public userData1 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=13)>  _
        Public affiliateID As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=14)>  _
        Public expiryDate As Date
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=15)>  _
        Public expiryDuration As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=16)>  _
        Public orderID As String
        
        ''' <summary>
        ''' Defaults to 0 when not set. Whatever a given number means is decided by the service, not
        ''' by this class.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=17)>  _
        Public orderStatus As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Nineteen parameters: the header, then the eighteen body values in Order. For example,
        ''' the seventh argument is numSeats (Order 5) and the last is orderStatus (Order 17).
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eEmail As String, ByVal productId As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal numKeysToIssue As Integer, ByVal numSeats As Integer, ByVal numFloatingSeats As Integer, ByVal maintenance As Boolean, ByVal generic As Boolean, ByVal multipleActivationsKey As Boolean, ByVal qlmVersion As String, ByVal features() As Integer, ByVal userData1 As String, ByVal affiliateID As String, ByVal expiryDate As Date, ByVal expiryDuration As Integer, ByVal orderID As String, ByVal orderStatus As Integer)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eEmail = eEmail
            Me.productId = productId
            Me.majorVersion = majorVersion
            Me.minorVersion = minorVersion
            Me.numKeysToIssue = numKeysToIssue
            Me.numSeats = numSeats
            Me.numFloatingSeats = numFloatingSeats
            Me.maintenance = maintenance
            Me.generic = generic
            Me.multipleActivationsKey = multipleActivationsKey
            Me.qlmVersion = qlmVersion
            Me.features = features
            Me.userData1 = userData1
            Me.affiliateID = affiliateID
            Me.expiryDate = expiryDate
            Me.expiryDuration = expiryDuration
            Me.orderID = orderID
            Me.orderStatus = orderStatus
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to IssueActivationKeyEx, shaped like IssueActivationKeyResponse with a single results
    ''' string.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="IssueActivationKeyExResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class IssueActivationKeyExResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public results As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal results As String)
            MyBase.New
            Me.results = results
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for CreateActivationKey. Its order differs from IssueActivationKeyRequest: features
    ''' comes at Order 4, before quantity at 5, and the flag is named useMultipleActivationsKey. It
    ''' adds a vendor String at Order 8 and has no maintenance, generic or expiry members. Eleven
    ''' body members in all.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="CreateActivationKey", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class CreateActivationKeyRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eEmail As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public productID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=2)>  _
        Public majorVersion As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=3)>  _
        Public minorVersion As Integer
        
        ''' <summary>
        ''' An Integer array reference stored as given. A request built empty leaves it Nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=4)>  _
        Public features() As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=5)>  _
        Public quantity As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=6)>  _
        Public useMultipleActivationsKey As Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=7)>  _
        Public qlmVersion As String
        
        ''' <summary>
        ''' vendor exists only in the Create* requests. It sits between qlmVersion and userData1, so
        ''' the members after it are one Order higher than they would be without it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=8)>  _
        Public vendor As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=9)>  _
        Public userData1 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=10)>  _
        Public affiliateID As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameters mirror body Order after the header. For example, the sixth argument is
        ''' features and the seventh is quantity, the reverse of their positions in
        ''' IssueActivationKeyRequest's constructor.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eEmail As String, ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal features() As Integer, ByVal quantity As Integer, ByVal useMultipleActivationsKey As Boolean, ByVal qlmVersion As String, ByVal vendor As String, ByVal userData1 As String, ByVal affiliateID As String)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eEmail = eEmail
            Me.productID = productID
            Me.majorVersion = majorVersion
            Me.minorVersion = minorVersion
            Me.features = features
            Me.quantity = quantity
            Me.useMultipleActivationsKey = useMultipleActivationsKey
            Me.qlmVersion = qlmVersion
            Me.vendor = vendor
            Me.userData1 = userData1
            Me.affiliateID = affiliateID
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to CreateActivationKey, holding one response string.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="CreateActivationKeyResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class CreateActivationKeyResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public response As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal response As String)
            MyBase.New
            Me.response = response
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for CreateOrder. Orders 0 to 10 repeat CreateActivationKeyRequest exactly.
    ''' expiryDate, expiryDuration, orderID and orderStatus follow at 11 to 14, fifteen body members
    ''' in all.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="CreateOrder", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class CreateOrderRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eEmail As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public productID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=2)>  _
        Public majorVersion As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=3)>  _
        Public minorVersion As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=4)>  _
        Public features() As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=5)>  _
        Public quantity As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=6)>  _
        Public useMultipleActivationsKey As Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=7)>  _
        Public qlmVersion As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=8)>  _
        Public vendor As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=9)>  _
        Public userData1 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=10)>  _
        Public affiliateID As String
        
        ''' <summary>
        ''' A value-type Date, so it is always present. Left unset, it carries Date's default value
        ''' instead of being omitted.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=11)>  _
        Public expiryDate As Date
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=12)>  _
        Public expiryDuration As Integer
        
        ''' <summary>
        ''' orderID is a String and may be Nothing, while orderStatus, being an Integer, is 0 when
        ''' not set.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=13)>  _
        Public orderID As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=14)>  _
        Public orderStatus As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sixteen parameters: the header, then the fifteen body values in Order. For example, the
        ''' thirteenth argument is expiryDate (Order 11) and the last is orderStatus (Order 14).
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eEmail As String, ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal features() As Integer, ByVal quantity As Integer, ByVal useMultipleActivationsKey As Boolean, ByVal qlmVersion As String, ByVal vendor As String, ByVal userData1 As String, ByVal affiliateID As String, ByVal expiryDate As Date, ByVal expiryDuration As Integer, ByVal orderID As String, ByVal orderStatus As Integer)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eEmail = eEmail
            Me.productID = productID
            Me.majorVersion = majorVersion
            Me.minorVersion = minorVersion
            Me.features = features
            Me.quantity = quantity
            Me.useMultipleActivationsKey = useMultipleActivationsKey
            Me.qlmVersion = qlmVersion
            Me.vendor = vendor
            Me.userData1 = userData1
            Me.affiliateID = affiliateID
            Me.expiryDate = expiryDate
            Me.expiryDuration = expiryDuration
            Me.orderID = orderID
            Me.orderStatus = orderStatus
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to CreateOrder, holding one response string.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="CreateOrderResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class CreateOrderResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public response As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal response As String)
            MyBase.New
            Me.response = response
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for CreateActivationKeyWithExpiryDateEx3, with seventeen body members at Order 0 to
    ''' 16. Here features is a String at Order 4. numKeysToCreate, quantity and numFloatingSeats
    ''' follow at 5 to 7. maintenance and generic come last, at 15 and 16, after the expiry members,
    ''' whereas IssueActivationKeyRequest places them before qlmVersion.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="CreateActivationKeyWithExpiryDateEx3", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class CreateActivationKeyWithExpiryDateEx3Request
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eEmail As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public productID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=2)>  _
        Public majorVersion As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=3)>  _
        Public minorVersion As Integer
        
        ''' <summary>
        ''' A single String, unlike the Integer arrays in the Issue and CreateActivationKey
        ''' requests. Any format it must follow is set by the service, not checked here.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=4)>  _
        Public features As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=5)>  _
        Public numKeysToCreate As Integer
        
        ''' <summary>
        ''' numKeysToCreate, quantity and numFloatingSeats are adjacent Integers, so their
        ''' positional order in the constructor must be kept exactly.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=6)>  _
        Public quantity As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=7)>  _
        Public numFloatingSeats As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=8)>  _
        Public useMultipleActivationsKey As Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=9)>  _
        Public qlmVersion As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=10)>  _
        Public vendor As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=11)>  _
        Public userData1 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=12)>  _
        Public affiliateID As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=13)>  _
        Public expiryDate As Date
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=14)>  _
        Public expiryDuration As Integer
        
        ''' <summary>
        ''' maintenance and generic are the last two body elements in this request. A value passed
        ''' in the wrong one of these adjacent Boolean slots compiles without complaint.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=15)>  _
        Public maintenance As Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=16)>  _
        Public generic As Boolean
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameters follow body Order after the header. For example, the seventh argument becomes
        ''' numKeysToCreate (Order 5), the eighth quantity (Order 6), and the last two maintenance
        ''' and generic (Orders 15 and 16).
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eEmail As String, ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal features As String, ByVal numKeysToCreate As Integer, ByVal quantity As Integer, ByVal numFloatingSeats As Integer, ByVal useMultipleActivationsKey As Boolean, ByVal qlmVersion As String, ByVal vendor As String, ByVal userData1 As String, ByVal affiliateID As String, ByVal expiryDate As Date, ByVal expiryDuration As Integer, ByVal maintenance As Boolean, ByVal generic As Boolean)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eEmail = eEmail
            Me.productID = productID
            Me.majorVersion = majorVersion
            Me.minorVersion = minorVersion
            Me.features = features
            Me.numKeysToCreate = numKeysToCreate
            Me.quantity = quantity
            Me.numFloatingSeats = numFloatingSeats
            Me.useMultipleActivationsKey = useMultipleActivationsKey
            Me.qlmVersion = qlmVersion
            Me.vendor = vendor
            Me.userData1 = userData1
            Me.affiliateID = affiliateID
            Me.expiryDate = expiryDate
            Me.expiryDuration = expiryDuration
            Me.maintenance = maintenance
            Me.generic = generic
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to CreateActivationKeyWithExpiryDateEx3, holding one response string.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="CreateActivationKeyWithExpiryDateEx3Response", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class CreateActivationKeyWithExpiryDateEx3Response
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public response As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal response As String)
            MyBase.New
            Me.response = response
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for CreateActivationKeyWithExpiryDateEx2, with thirteen body members at Order 0 to
    ''' 12. It matches the first thirteen members of CreateOrderRequest, except that features is a
    ''' String here rather than an Integer array. Compared with the Ex3 request, it lacks
    ''' numKeysToCreate, numFloatingSeats, maintenance and generic, so quantity moves to Order 5 and
    ''' each later member is lower accordingly.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="CreateActivationKeyWithExpiryDateEx2", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class CreateActivationKeyWithExpiryDateEx2Request
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eEmail As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public productID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=2)>  _
        Public majorVersion As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=3)>  _
        Public minorVersion As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=4)>  _
        Public features As String
        
        ''' <summary>
        ''' Has Order 5 here but Order 6 in the Ex3 request, so these two request classes cannot be
        ''' filled by copying arguments position for position.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=5)>  _
        Public quantity As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=6)>  _
        Public useMultipleActivationsKey As Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=7)>  _
        Public qlmVersion As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=8)>  _
        Public vendor As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=9)>  _
        Public userData1 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=10)>  _
        Public affiliateID As String
        
        ''' <summary>
        ''' Always sent, since a Date cannot be Nothing. It travels together with expiryDuration,
        ''' which defaults to 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=11)>  _
        Public expiryDate As Date
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=12)>  _
        Public expiryDuration As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Fourteen parameters: the header, then the thirteen body values in Order. For example,
        ''' the seventh argument is quantity (Order 5) and the last two are expiryDate and
        ''' expiryDuration (Orders 11 and 12).
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eEmail As String, ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal features As String, ByVal quantity As Integer, ByVal useMultipleActivationsKey As Boolean, ByVal qlmVersion As String, ByVal vendor As String, ByVal userData1 As String, ByVal affiliateID As String, ByVal expiryDate As Date, ByVal expiryDuration As Integer)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eEmail = eEmail
            Me.productID = productID
            Me.majorVersion = majorVersion
            Me.minorVersion = minorVersion
            Me.features = features
            Me.quantity = quantity
            Me.useMultipleActivationsKey = useMultipleActivationsKey
            Me.qlmVersion = qlmVersion
            Me.vendor = vendor
            Me.userData1 = userData1
            Me.affiliateID = affiliateID
            Me.expiryDate = expiryDate
            Me.expiryDuration = expiryDuration
        End Sub
    End Class
End Namespace
