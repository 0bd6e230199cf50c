' Defines the typed SOAP messages that a WCF client exchanges with the licensing web service for
' administration and server operations. Each Request class is what goes out for one operation, and
' the matching Response class is what comes back. Every class is a wrapped message contract. Its
' body fields are serialized inside one element named by WrapperName, in ascending Order, under
' the shared service namespace. Every request class also carries a QlmSoapHeader field that WCF
' writes into the SOAP header section rather than the body. The classes hold no logic. Callers
' fill them either through the full constructor or through the parameterless one followed by field
' assignments.
Namespace QlmService
    
    ''' <summary>
    ''' Reply for GetLicenseInfoSchema. Inside the wrapper element, dataSet is written before result
    ''' because their Order values are 0 and 1. Changing either value reorders the elements on the
    ''' wire, so the message would no longer match the layout the service uses.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetLicenseInfoSchemaResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class GetLicenseInfoSchemaResponse
        
        ''' <summary>
        ''' First body element of the reply, held as a plain String. Any parsing of its text into
        ''' richer data is left to the code that reads it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public dataSet As String
        
        ''' <summary>
        ''' Second body element, kept exactly as returned. Nothing here converts or checks it, and
        ''' it stays Nothing until something sets it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public result As String
        
        ''' <summary>
        ''' Leaves both fields at Nothing so they can be filled one at a time, for example with
        ''' object initializer syntax.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Fills both body fields at once. Each parameter shadows the field of the same name, which
        ''' is why the assignments go through Me.
        ''' </summary>
        Public Sub New(ByVal dataSet As String, ByVal result As String)
            MyBase.New
            Me.dataSet = dataSet
            Me.result = result
        End Sub
    End Class
    
    ''' <summary>
    ''' Outgoing message for GetCustomersSchema. Its wrapper name has no Response suffix, and that
    ''' name is what identifies the operation element, as opposed to the reply modeled by
    ''' GetCustomersSchemaResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetCustomersSchema", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class GetCustomersSchemaRequest
        
        ''' <summary>
        ''' Marked as a message header, so it goes into the envelope's Header section and not into
        ''' the GetCustomersSchema body element. That is also why it has no Order value.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        ''' <summary>
        ''' The only body element. The same name appears again in GetCustomersSchemaResponse, so a
        ''' value goes out here and a value comes back under the same element name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public dataSet As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Takes the header first and then the body member, matching the field layout of the class.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal dataSet As String)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.dataSet = dataSet
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for GetCustomersSchema, laid out like GetLicenseInfoSchemaResponse: dataSet at Order 0
    ''' and result at Order 1, both as text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetCustomersSchemaResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class GetCustomersSchemaResponse
        
        ''' <summary>
        ''' Returned counterpart of the request's dataSet. It is read as the first child of the
        ''' wrapper element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public dataSet As String
        
        ''' <summary>
        ''' Second child of the wrapper element. It is independent of dataSet and may be set while
        ''' dataSet is not.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public result As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Convenience constructor mirroring the two body fields in their Order.
        ''' </summary>
        Public Sub New(ByVal dataSet As String, ByVal result As String)
            MyBase.New
            Me.dataSet = dataSet
            Me.result = result
        End Sub
    End Class
    
    ''' <summary>
    ''' Outgoing GetDataSetSchema message with two body elements. Example: with eSql set to a query
    ''' text and dataSet set to some text, the GetDataSetSchema element holds eSql first and dataSet
    ''' second, because their Order values are 0 and 1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetDataSetSchema", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class GetDataSetSchemaRequest
        
        ''' <summary>
        ''' Header member, kept out of the body ordering. Only body members take an Order value.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        ''' <summary>
        ''' Sent verbatim as the first body element. This class does not inspect or alter the text.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eSql As String
        
        ''' <summary>
        ''' Second body element, paired by name with the dataSet field of GetDataSetSchemaResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public dataSet As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Positional callers must pass eSql before dataSet. Both are String, so swapping them
        ''' compiles without error and sends each value under the other element name.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eSql As String, ByVal dataSet As String)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eSql = eSql
            Me.dataSet = dataSet
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for GetDataSetSchema. It has the same two text fields in the same order as the other
    ''' schema replies, so code handling one of them reads dataSet and then result the same way.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetDataSetSchemaResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class GetDataSetSchemaResponse
        
        ''' <summary>
        ''' Text of the returned data set, read as the first body element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public dataSet As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public result As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns the two body fields in the order they appear on the wire.
        ''' </summary>
        Public Sub New(ByVal dataSet As String, ByVal result As String)
            MyBase.New
            Me.dataSet = dataSet
            Me.result = result
        End Sub
    End Class
    
    ''' <summary>
    ''' Outgoing ValidateDbConnection message with no body members. The wrapper element goes out
    ''' empty, and the header is the only data the call carries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ValidateDbConnection", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class ValidateDbConnectionRequest
        
        ''' <summary>
        ''' The single field of this request. Because it is a header, the body wrapper has no
        ''' children.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' With one field, this constructor is the whole setup. The parameterless form leaves the
        ''' header at Nothing.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply whose one body element is named results, plural, unlike the result field in the schema
    ''' replies. The member name becomes the element name because no Name is given, so renaming the
    ''' field changes what is matched on the wire.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ValidateDbConnectionResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class ValidateDbConnectionResponse
        
        ''' <summary>
        ''' Outcome text of the check. The class keeps it raw, so the reader of the field decides
        ''' what counts as success or failure.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public results As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets the sole body field.
        ''' </summary>
        Public Sub New(ByVal results As String)
            MyBase.New
            Me.results = results
        End Sub
    End Class
    
    ''' <summary>
    ''' Header-only request for ValidateQlmDll. Like ValidateDbConnectionRequest, its wrapper
    ''' element has no children.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ValidateQlmDll", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class ValidateQlmDllRequest
        
        ''' <summary>
        ''' Only field, sent in the SOAP header section.
        ''' </summary>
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
    ''' Carries the ValidateQlmDll outcome in a results element at Order 0. With a single body
    ''' member, Order 0 only fixes its place relative to any member added later.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ValidateQlmDllResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class ValidateQlmDllResponse
        
        ''' <summary>
        ''' Returned text, named results like the other validation replies.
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
    ''' Header-only request for ValidateProductsXml. The Validate requests in this namespace are
    ''' identical in shape and differ only in WrapperName, and that name alone selects the operation
    ''' element. Adding another check by copying one of them means changing that name together with
    ''' the class name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ValidateProductsXml", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class ValidateProductsXmlRequest
        
        ''' <summary>
        ''' Sent as a header, which makes the body wrapper empty.
        ''' </summary>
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
    ''' Reply for ValidateProductsXml, one text body element named results.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ValidateProductsXmlResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class ValidateProductsXmlResponse
        
        ''' <summary>
        ''' Result text, at Order 0 as in the other validation replies.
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
    ''' Header-only request for ValidateQlmProviders, shaped exactly like the other Validate
    ''' requests.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ValidateQlmProviders", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class ValidateQlmProvidersRequest
        
        ''' <summary>
        ''' Only field of the request, written to the header section.
        ''' </summary>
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
    ''' Reply for ValidateQlmProviders. Its layout matches ValidateQlmDllResponse and
    ''' ValidateProductsXmlResponse, so all three can be read the same way.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ValidateQlmProvidersResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class ValidateQlmProvidersResponse
        
        ''' <summary>
        ''' Returned outcome text.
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
    ''' Outgoing UpgradeDatabase message. Besides the header, it sends one body element, qlmVersion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="UpgradeDatabase", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class UpgradeDatabaseRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        ''' <summary>
        ''' Version passed as text rather than as a numeric or System.Version value, so no format is
        ''' enforced on the client side.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public qlmVersion As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Header first, then the version text.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal qlmVersion As String)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.qlmVersion = qlmVersion
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply whose single element is named response, a third naming style alongside result and
    ''' results. Each reply class must keep the element name its operation uses.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="UpgradeDatabaseResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class UpgradeDatabaseResponse
        
        ''' <summary>
        ''' Text returned by the upgrade call, at Order 0.
        ''' </summary>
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
    ''' Outgoing GetServerInfo message with three body elements after the header. dbVersion,
    ''' dateLastProductUpdate and dateLastAffiliatesUpdate are written at Orders 0, 1 and 2.
    ''' GetServerInfoResponse carries the same three names and Orders, so each value has a matching
    ''' slot on the way back.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetServerInfo", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class GetServerInfoRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        ''' <summary>
        ''' Version text at Order 0, the same element name as in the reply.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public dbVersion As String
        
        ''' <summary>
        ''' Date is a value type, so this field can never be Nothing. After the parameterless
        ''' constructor it holds Date.MinValue, and that value is serialized unless the field is
        ''' set.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public dateLastProductUpdate As Date
        
        ''' <summary>
        ''' Also a Date value type, with the same Date.MinValue default as dateLastProductUpdate. It
        ''' is written last, at Order 2.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=2)>  _
        Public dateLastAffiliatesUpdate As Date
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Header, then the three body values in Order. The two Date parameters are adjacent and of
        ''' the same type, so passing them in the wrong order compiles and silently swaps the
        ''' product and affiliate dates.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal dbVersion As String, ByVal dateLastProductUpdate As Date, ByVal dateLastAffiliatesUpdate As Date)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.dbVersion = dbVersion
            Me.dateLastProductUpdate = dateLastProductUpdate
            Me.dateLastAffiliatesUpdate = dateLastAffiliatesUpdate
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for GetServerInfo, echoing the request's three body names and Orders.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetServerInfoResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class GetServerInfoResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public dbVersion As String
        
        ''' <summary>
        ''' Read back as a Date. If the incoming element cannot be read, the field keeps its
        ''' default.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public dateLastProductUpdate As Date
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=2)>  _
        Public dateLastAffiliatesUpdate As Date
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Same argument order as the request constructor, minus the header.
        ''' </summary>
        Public Sub New(ByVal dbVersion As String, ByVal dateLastProductUpdate As Date, ByVal dateLastAffiliatesUpdate As Date)
            MyBase.New
            Me.dbVersion = dbVersion
            Me.dateLastProductUpdate = dateLastProductUpdate
            Me.dateLastAffiliatesUpdate = dateLastAffiliatesUpdate
        End Sub
    End Class
    
    ''' <summary>
    ''' Extended form of GetServerInfoRequest. productVersion is inserted at Order 1, which shifts
    ''' both date elements to Orders 2 and 3. The GetServerInfoEx element therefore holds dbVersion,
    ''' productVersion, dateLastProductUpdate and dateLastAffiliatesUpdate in that sequence.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetServerInfoEx", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class GetServerInfoExRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public dbVersion As String
        
        ''' <summary>
        ''' The member that distinguishes this request from GetServerInfoRequest. It sits between
        ''' the version and date fields in body order.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public productVersion As String
        
        ''' <summary>
        ''' Order 2 here, not 1 as in GetServerInfoRequest, because productVersion takes Order 1.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=2)>  _
        Public dateLastProductUpdate As Date
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=3)>  _
        Public dateLastAffiliatesUpdate As Date
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Two String parameters followed by two Date parameters. Either pair can be swapped by
        ''' mistake without a compile error.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal dbVersion As String, ByVal productVersion As String, ByVal dateLastProductUpdate As Date, ByVal dateLastAffiliatesUpdate As Date)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.dbVersion = dbVersion
            Me.productVersion = productVersion
            Me.dateLastProductUpdate = dateLastProductUpdate
            Me.dateLastAffiliatesUpdate = dateLastAffiliatesUpdate
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for GetServerInfoEx, with the same four names and Orders as the request, so each value
    ''' sent has a matching returned element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetServerInfoExResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class GetServerInfoExResponse
        
        ''' <summary>
        ''' Returned version text at Order 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public dbVersion As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public productVersion As String
        
        ''' <summary>
        ''' Value type, so it defaults to Date.MinValue when the constructor leaves it unset.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=2)>  _
        Public dateLastProductUpdate As Date
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=3)>  _
        Public dateLastAffiliatesUpdate As Date
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Four body values in Order. There is no header on replies.
        ''' </summary>
        Public Sub New(ByVal dbVersion As String, ByVal productVersion As String, ByVal dateLastProductUpdate As Date, ByVal dateLastAffiliatesUpdate As Date)
            MyBase.New
            Me.dbVersion = dbVersion
            Me.productVersion = productVersion
            Me.dateLastProductUpdate = dateLastProductUpdate
            Me.dateLastAffiliatesUpdate = dateLastAffiliatesUpdate
        End Sub
    End Class
    
    ''' <summary>
    ''' Outgoing RegisterLicense message. The license key is the body's only element, beside the
    ''' header.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="RegisterLicense", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class RegisterLicenseRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        ''' <summary>
        ''' Sent as given. The class applies no format or length check, so whatever text is assigned
        ''' reaches the service unchanged.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public licenseKey As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Header first, then the key.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal licenseKey As String)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.licenseKey = licenseKey
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for RegisterLicense, one text element named result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="RegisterLicenseResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class RegisterLicenseResponse
        
        ''' <summary>
        ''' Outcome text of the registration, left uninterpreted here.
        ''' </summary>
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
    ''' Outgoing GetLatestVersion message with three Integer body elements. Example: New
    ''' GetLatestVersionRequest(header, 5, 3, 0) produces a GetLatestVersion element holding
    ''' productID 5, then majorVersion 3, then minorVersion 0, in Order 0, 1 and 2.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetLatestVersion", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class GetLatestVersionRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        ''' <summary>
        ''' An Integer, so it defaults to 0 when not set and is still serialized. An unset field and
        ''' an explicit 0 look the same on the wire.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public productID As Integer
        
        ''' <summary>
        ''' Same default-to-0 behavior as productID.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public majorVersion As Integer
        
        ''' <summary>
        ''' Third body element. It is also an Integer and also defaults to 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=2)>  _
        Public minorVersion As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Three Integer parameters in a row, so a positional mix-up of product and version numbers
        ''' compiles without warning.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.productID = productID
            Me.majorVersion = majorVersion
            Me.minorVersion = minorVersion
        End Sub
    End Class
    
    ''' <summary>
    ''' The latest version comes back as text in result, not as numbers like the request's major and
    ''' minor values. Comparing the two therefore needs parsing by the caller.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetLatestVersionResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class GetLatestVersionResponse
        
        ''' <summary>
        ''' Returned version text at Order 0.
        ''' </summary>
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
    ''' Outgoing DeleteEvents message. Its only body element, eFilter, is passed through as text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="DeleteEvents", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class DeleteEventsRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        ''' <summary>
        ''' Filter text sent as-is. This class does not build or check it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eFilter As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Header first, then the filter.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eFilter As String)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eFilter = eFilter
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for DeleteEvents, one text element named response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="DeleteEventsResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class DeleteEventsResponse
        
        ''' <summary>
        ''' Text returned by the delete call.
        ''' </summary>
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
    ''' Same layout as DeleteEventsRequest, differing only in wrapper name. That name alone decides
    ''' which operation an eFilter value goes to.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="DeleteActivationAttempts", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class DeleteActivationAttemptsRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        ''' <summary>
        ''' Filter text at Order 0, with the same element name as in DeleteEventsRequest.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eFilter As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eFilter As String)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eFilter = eFilter
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for DeleteActivationAttempts, shaped like DeleteEventsResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="DeleteActivationAttemptsResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class DeleteActivationAttemptsResponse
        
        ''' <summary>
        ''' Returned text, named response.
        ''' </summary>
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
    ''' Header-only request for Ping. The wrapper element carries no body data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="Ping", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class PingRequest
        
        ''' <summary>
        ''' Only field, written to the header section.
        ''' </summary>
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
    ''' Reply for Ping, one text element named results.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="PingResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class PingResponse
        
        ''' <summary>
        ''' Returned text, left raw for the caller.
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
    ''' Outgoing IsIllegalComputer message with five text body elements after the header. They are
    ''' written in the order eActivationKey, computerKey, computerID, computerName, qlmVersion,
    ''' matching Orders 0 through 4.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="IsIllegalComputer", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class IsIllegalComputerRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        ''' <summary>
        ''' First body element, sent verbatim.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eActivationKey As String
        
        ''' <summary>
        ''' Second body element. It is a separate value from computerID, which follows at Order 2.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public computerKey As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=2)>  _
        Public computerID As String
        
        ''' <summary>
        ''' Fourth body element, plain text with no normalization in this class.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=3)>  _
        Public computerName As String
        
        ''' <summary>
        ''' Same element name as in UpgradeDatabaseRequest, but here it sits last, at Order 4.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=4)>  _
        Public qlmVersion As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Header followed by five String parameters in body Order. Any two can be swapped
        ''' positionally without a compile error, so named arguments are the way to keep each value
        ''' under its intended element.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eActivationKey As String, ByVal computerKey As String, ByVal computerID As String, ByVal computerName As String, ByVal qlmVersion As String)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eActivationKey = eActivationKey
            Me.computerKey = computerKey
            Me.computerID = computerID
            Me.computerName = computerName
            Me.qlmVersion = qlmVersion
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for IsIllegalComputer. Its single results element holds the service's answer as text
    ''' rather than as a Boolean.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="IsIllegalComputerResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class IsIllegalComputerResponse
        
        ''' <summary>
        ''' Text answer at Order 0. Turning it into a yes or no is left to the caller.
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
    
End Namespace
