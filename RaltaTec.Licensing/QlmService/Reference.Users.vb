Option Strict On
Option Explicit On


Namespace QlmService
    
    ''' <summary>
    ''' Kind of entry RemoteLogEvent writes to the server's event log. It travels as the member
    ''' name, so the names, not the numbers, must match what the service reads.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb")>  _
    Public Enum QlmEventType
        
        Information
        
        Warning
        
        [Error]
    End Enum
    
    ''' <summary>
    ''' Reply contract for CreateActivationKeyWithExpiryDateEx2. IsWrapped means WCF expects the
    ''' SOAP body to hold one element named CreateActivationKeyWithExpiryDateEx2Response in the
    ''' service namespace, with the result as its child. DebuggerStepThrough makes stepping into
    ''' these members pass straight back to the caller, and EditorBrowsable Advanced hides the type
    ''' from member lists when the editor hides advanced members.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="CreateActivationKeyWithExpiryDateEx2Response", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class CreateActivationKeyWithExpiryDateEx2Response
        
        ''' <summary>
        ''' The attribute sets no Name, so the element name is the field name. Renaming the field
        ''' renames the child element that the reply is matched against. Order 0 puts it first, and
        ''' here it is the only child.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public response As String
        
        ''' <summary>
        ''' The parameterless form leaves response as Nothing until a value is assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The parameter has the field's name, so inside this constructor the bare name means the
        ''' parameter and only Me. reaches the field. Without Me., the line would assign the
        ''' parameter to itself and leave the field Nothing.
        ''' </summary>
        Public Sub New(ByVal response As String)
            MyBase.New
            Me.response = response
        End Sub
    End Class
    
    ''' <summary>
    ''' Request contract for ActivateKeyEx: one header member plus nine body elements, Order 0
    ''' through 8, inside an ActivateKeyEx wrapper. The body is written in Order sequence. A new
    ''' member belongs at the end with Order 9, because inserting one elsewhere moves every later
    ''' element to a position the service does not expect.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="ActivateKeyEx", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class ActivateKeyExRequest
        
        ''' <summary>
        ''' A header member travels in the SOAP envelope's header block, outside the ActivateKeyEx
        ''' wrapper. MessageHeaderAttribute has no Order, so where this field sits among the others
        ''' has no effect on the wire.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eActivationKey As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public pcid As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=2)>  _
        Public computerName As String
        
        ''' <summary>
        ''' productID, majorVersion and minorVersion are Integers and cannot be Nothing. A request
        ''' built with the parameterless constructor carries 0 for each.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=3)>  _
        Public productID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=4)>  _
        Public majorVersion As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=5)>  _
        Public minorVersion As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=6)>  _
        Public qlmVersion As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=7)>  _
        Public userData1 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=8)>  _
        Public affiliateID As String
        
        ''' <summary>
        ''' Every field starts at its language default: Nothing for the header and the six strings,
        ''' 0 for the three Integers. The service receives these defaults for any field the caller
        ''' leaves unassigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The arguments follow the field and Order sequence, with the header first. Six String
        ''' parameters and three adjacent Integers mean that swapping two of the same type still
        ''' compiles. The values then go out under each other's element names.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eActivationKey As String, ByVal pcid As String, ByVal computerName As String, ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal qlmVersion As String, ByVal userData1 As String, ByVal affiliateID As String)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eActivationKey = eActivationKey
            Me.pcid = pcid
            Me.computerName = computerName
            Me.productID = productID
            Me.majorVersion = majorVersion
            Me.minorVersion = minorVersion
            Me.qlmVersion = qlmVersion
            Me.userData1 = userData1
            Me.affiliateID = affiliateID
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for ActivateKeyEx. The result comes back only as text in the response child,
    ''' so this contract applies no check to what that text contains.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="ActivateKeyExResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class ActivateKeyExResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public response As String
        
        ''' <summary>
        ''' Leaves response at Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Me. is needed because the parameter shadows the field of the same name.
        ''' </summary>
        Public Sub New(ByVal response As String)
            MyBase.New
            Me.response = response
        End Sub
    End Class
    
    ''' <summary>
    ''' Request contract for AddUserEx. Apart from the header, the whole payload is the single
    ''' string dataSet. Any structure inside it is invisible to this contract, and markup in the
    ''' string is escaped as XML text inside the dataSet element rather than nested as elements.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="AddUserEx", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class AddUserExRequest
        
        ''' <summary>
        ''' Same header placement as every request contract here: outside the AddUserEx wrapper,
        ''' with no Order.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public dataSet As String
        
        ''' <summary>
        ''' Both dataSet and the header start as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Copies both arguments to their same-named fields, again through Me. because of the
        ''' shadowing.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal dataSet As String)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.dataSet = dataSet
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply contract for AddUserEx. Its child element is named result, while most replies here use
    ''' response. The field name must stay result to match the Order 0 child of AddUserExResponse.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="AddUserExResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class AddUserExResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public result As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets result. The parameter shadows the field, so Me. selects the field.
        ''' </summary>
        Public Sub New(ByVal result As String)
            MyBase.New
            Me.result = result
        End Sub
    End Class
    
    ''' <summary>
    ''' Request contract for AddUser: fifteen body elements for one customer, Order 0 to 14, with
    ''' includeInMailList last. UpdateUserRequest carries the same customer fields, but each sits
    ''' one Order higher there because ePreviousEmail takes Order 0. A member copied between the two
    ''' needs its Order adjusted.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="AddUser", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class AddUserRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public customerName As String
        
        ''' <summary>
        ''' Here the email element is named eCustomerEmail. UpdateUserRequest sends its email as
        ''' customerEmail, so the two contracts do not share that element name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public eCustomerEmail As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=2)>  _
        Public customerPhone As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=3)>  _
        Public customerFax As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=4)>  _
        Public customerMobile As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=5)>  _
        Public customerCompany As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=6)>  _
        Public customerAddress1 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=7)>  _
        Public customerAddress2 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=8)>  _
        Public customerCity As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=9)>  _
        Public customerState As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=10)>  _
        Public customerZip As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=11)>  _
        Public customerCountry As String
        
        ''' <summary>
        ''' customerIP is an ordinary String element like the others. Nothing in the contract checks
        ''' its format.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=12)>  _
        Public customerIP As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=13)>  _
        Public customerNotes As String
        
        ''' <summary>
        ''' Boolean defaults to False. A request whose flag is never set therefore sends False, and
        ''' the contract cannot express a third, unspecified state.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=14)>  _
        Public includeInMailList As Boolean
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sixteen arguments: the header, fourteen Strings in a row, then the Boolean. Any two of
        ''' the Strings can be swapped without a compile error. Visual Basic named arguments, such
        ''' as customerCity:=, let a call name each value explicitly.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal customerName As String, ByVal eCustomerEmail As String, ByVal customerPhone As String, ByVal customerFax As String, ByVal customerMobile As String, ByVal customerCompany As String, ByVal customerAddress1 As String, ByVal customerAddress2 As String, ByVal customerCity As String, ByVal customerState As String, ByVal customerZip As String, ByVal customerCountry As String, ByVal customerIP As String, ByVal customerNotes As String, ByVal includeInMailList As Boolean)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.customerName = customerName
            Me.eCustomerEmail = eCustomerEmail
            Me.customerPhone = customerPhone
            Me.customerFax = customerFax
            Me.customerMobile = customerMobile
            Me.customerCompany = customerCompany
            Me.customerAddress1 = customerAddress1
            Me.customerAddress2 = customerAddress2
            Me.customerCity = customerCity
            Me.customerState = customerState
            Me.customerZip = customerZip
            Me.customerCountry = customerCountry
            Me.customerIP = customerIP
            Me.customerNotes = customerNotes
            ' Each of the sixteen assignments goes through Me. because every parameter shadows the
            ' field of the same name.
            Me.includeInMailList = includeInMailList
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for AddUser, read from the response child of AddUserResponse. Compare
    ''' AddUserExResponse, whose child is named result.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="AddUserResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class AddUserResponse
        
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
    ''' Request contract for CreateActivationKeyWithExpiryDate: thirteen body elements, Order 0 to
    ''' 12. Expiry is carried twice, as expiryDate at Order 11 and expiryDuration at Order 12. Date
    ''' and Integer cannot be Nothing, so both elements travel on every call, and the contract does
    ''' not mark which one applies.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="CreateActivationKeyWithExpiryDate", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class CreateActivationKeyWithExpiryDateRequest
        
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
        ''' features is an array of Integers, written as a sequence of values inside the features
        ''' element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=4)>  _
        Public features() As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=5)>  _
        Public quantity As Integer
        
        ''' <summary>
        ''' A Boolean that defaults to False, so an unset flag sends False.
        ''' </summary>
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
        ''' Date is a value type, so an unset expiryDate holds Date.MinValue, and that value is what
        ''' gets serialized. A Date with Kind Unspecified is written with no time-zone offset, Local
        ''' with an offset and Utc with a Z suffix. The Kind of the value passed in therefore
        ''' changes the text sent.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=11)>  _
        Public expiryDate As Date
        
        ''' <summary>
        ''' expiryDuration is an Integer with no unit stated in the contract. When unset it sends 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=12)>  _
        Public expiryDuration As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Fourteen arguments in field order: header, eEmail, three Integers, features, quantity,
        ''' the Boolean, four Strings, then expiryDate before expiryDuration, matching Orders 11 and
        ''' 12.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eEmail As String, ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal features() As Integer, ByVal quantity As Integer, ByVal useMultipleActivationsKey As Boolean, ByVal qlmVersion As String, ByVal vendor As String, ByVal userData1 As String, ByVal affiliateID As String, ByVal expiryDate As Date, ByVal expiryDuration As Integer)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eEmail = eEmail
            Me.productID = productID
            Me.majorVersion = majorVersion
            Me.minorVersion = minorVersion
            ' Stores the caller's array reference, not a copy. Changing its elements after this
            ' constructor runs, but before the request is sent, changes the features that go out.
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
    
    ''' <summary>
    ''' Reply for CreateActivationKeyWithExpiryDate, with one string child named response at Order
    ''' 0.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="CreateActivationKeyWithExpiryDateResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class CreateActivationKeyWithExpiryDateResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public response As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets response through Me., since the parameter has the field's name.
        ''' </summary>
        Public Sub New(ByVal response As String)
            MyBase.New
            Me.response = response
        End Sub
    End Class
    
    ''' <summary>
    ''' Request contract for DeleteUser: the header plus a single body element, eCustomerEmail,
    ''' which is the only body value this operation sends.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="DeleteUser", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class DeleteUserRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eCustomerEmail As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The header and eCustomerEmail are copied to their fields. A Nothing argument leaves the
        ''' matching field Nothing.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eCustomerEmail As String)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eCustomerEmail = eCustomerEmail
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for DeleteUser. Like AddUserExResponse, its child is named result, and the field must
    ''' keep that name to match the reply element.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="DeleteUserResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class DeleteUserResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public result As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal result As String)
            MyBase.New
            Me.result = result
        End Sub
    End Class
    
    ''' <summary>
    ''' Request contract for SubscribeToMailList: eCustomerEmail at Order 0 and the Boolean
    ''' includeInMailList at Order 1. Both values always travel, and an unset flag sends False.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="SubscribeToMailList", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class SubscribeToMailListRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eCustomerEmail As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public includeInMailList As Boolean
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Three arguments, header first, then the email and the flag, in the same order as their
        ''' Order values.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eCustomerEmail As String, ByVal includeInMailList As Boolean)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eCustomerEmail = eCustomerEmail
            Me.includeInMailList = includeInMailList
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for SubscribeToMailList, with a single response string.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="SubscribeToMailListResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class SubscribeToMailListResponse
        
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
    ''' Request contract for UpdateOrderStatus: the string eOrderID at Order 0 and orderStatus at
    ''' Order 1. No enum constrains that Integer in this contract, so any value compiles and is sent
    ''' unchanged.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="UpdateOrderStatus", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class UpdateOrderStatusRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eOrderID As String
        
        ''' <summary>
        ''' orderStatus is a plain Integer that defaults to 0 when unset.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public orderStatus As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Copies the header, eOrderID and orderStatus. Me. is required on each line because the
        ''' parameters shadow the fields.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eOrderID As String, ByVal orderStatus As Integer)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eOrderID = eOrderID
            Me.orderStatus = orderStatus
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for UpdateOrderStatus, read from its response child.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="UpdateOrderStatusResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class UpdateOrderStatusResponse
        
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
    ''' Request contract for UpdateUser: sixteen body elements, Order 0 to 15. Two email values
    ''' travel as separate elements, ePreviousEmail at Order 0 and customerEmail at Order 2. Setting
    ''' only one of them leaves the other Nothing.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="UpdateUser", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class UpdateUserRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        ''' <summary>
        ''' ePreviousEmail takes Order 0. Every customer field after it is numbered one higher than
        ''' the field of the same role in AddUserRequest.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public ePreviousEmail As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public customerName As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=2)>  _
        Public customerEmail As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=3)>  _
        Public customerPhone As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=4)>  _
        Public customerFax As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=5)>  _
        Public customerMobile As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=6)>  _
        Public customerCompany As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=7)>  _
        Public customerAddress1 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=8)>  _
        Public customerAddress2 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=9)>  _
        Public customerCity As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=10)>  _
        Public customerState As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=11)>  _
        Public customerZip As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=12)>  _
        Public customerCountry As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=13)>  _
        Public customerIP As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=14)>  _
        Public customerNotes As String
        
        ''' <summary>
        ''' includeInMailList sits at Order 15, the last element, and defaults to False when unset.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=15)>  _
        Public includeInMailList As Boolean
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Seventeen arguments: the header, fifteen Strings and the Boolean. ePreviousEmail and
        ''' customerEmail are both Strings two positions apart, so swapping them compiles and sends
        ''' each email under the other's element.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal ePreviousEmail As String, ByVal customerName As String, ByVal customerEmail As String, ByVal customerPhone As String, ByVal customerFax As String, ByVal customerMobile As String, ByVal customerCompany As String, ByVal customerAddress1 As String, ByVal customerAddress2 As String, ByVal customerCity As String, ByVal customerState As String, ByVal customerZip As String, ByVal customerCountry As String, ByVal customerIP As String, ByVal customerNotes As String, ByVal includeInMailList As Boolean)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.ePreviousEmail = ePreviousEmail
            Me.customerName = customerName
            Me.customerEmail = customerEmail
            Me.customerPhone = customerPhone
            Me.customerFax = customerFax
            Me.customerMobile = customerMobile
            Me.customerCompany = customerCompany
            Me.customerAddress1 = customerAddress1
            Me.customerAddress2 = customerAddress2
            Me.customerCity = customerCity
            Me.customerState = customerState
            Me.customerZip = customerZip
            Me.customerCountry = customerCountry
            Me.customerIP = customerIP
            Me.customerNotes = customerNotes
            ' The flag is assigned last, matching its final position at Order 15.
            Me.includeInMailList = includeInMailList
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for UpdateUser, with one response string.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="UpdateUserResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class UpdateUserResponse
        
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
    ''' Request contract for UpgradeLicenseEx: nine body elements, Order 0 to 8. Compared with
    ''' CreateActivationKeyWithExpiryDateRequest, qlmVersion comes before features, and the expiry
    ''' date is named dtExpiry rather than expiryDate. Members copied across need both renaming and
    ''' renumbering.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="UpgradeLicenseEx", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class UpgradeLicenseExRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eActivationKey As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public productID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=2)>  _
        Public majorVersion As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=3)>  _
        Public minorVersion As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=4)>  _
        Public qlmVersion As String
        
        ''' <summary>
        ''' features sits at Order 5, right after qlmVersion. The create-key contract uses the
        ''' reverse order.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=5)>  _
        Public features() As Integer
        
        ''' <summary>
        ''' dtExpiry is a value-type Date, so it is Date.MinValue when unset. It is serialized with
        ''' an offset or Z suffix according to its Kind.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=6)>  _
        Public dtExpiry As Date
        
        ''' <summary>
        ''' expiryDuration is sent on every call alongside dtExpiry, and defaults to 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=7)>  _
        Public expiryDuration As Integer
        
        ''' <summary>
        ''' comment is a free-text String at the last Order, 8.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=8)>  _
        Public comment As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Ten arguments in Order sequence after the header. qlmVersion comes before features here,
        ''' unlike in the create-key constructor, so positional calls adapted from that one must
        ''' reorder those arguments.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eActivationKey As String, ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal qlmVersion As String, ByVal features() As Integer, ByVal dtExpiry As Date, ByVal expiryDuration As Integer, ByVal comment As String)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eActivationKey = eActivationKey
            Me.productID = productID
            Me.majorVersion = majorVersion
            Me.minorVersion = minorVersion
            Me.qlmVersion = qlmVersion
            ' Keeps the caller's array reference, as in the create-key request. Later changes to
            ' that array's elements show up in the request.
            Me.features = features
            Me.dtExpiry = dtExpiry
            Me.expiryDuration = expiryDuration
            Me.comment = comment
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for UpgradeLicenseEx, read from the single response child of UpgradeLicenseExResponse.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="UpgradeLicenseExResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute,  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class UpgradeLicenseExResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public response As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets response through Me., since the parameter shadows the field.
        ''' </summary>
        Public Sub New(ByVal response As String)
            MyBase.New
            Me.response = response
        End Sub
    End Class
End Namespace
