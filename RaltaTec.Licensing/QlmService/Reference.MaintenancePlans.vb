' Defines the request and response message shapes for the SOAP operations of a licensing web
' service: key activation, validation and release, feature checks, maintenance-plan dates and
' cancellation, license-info updates, and downloads of products, affiliates and e-commerce
' providers. Requests and responses pair up by operation name, and WCF serializes each class's
' fields inside a wrapper element named after that operation. Every request puts its QlmSoapHeader
' field in the SOAP header and its other fields in the body, in the sequence set by their Order
' values, while no response carries a header. The classes share no state and hold no logic beyond
' constructors that copy arguments into fields.
Option Strict On
Option Explicit On


Namespace QlmService
    
    ''' <summary>
    ''' Request for the ActivateKeyForUser operation. Because IsWrapped is true, its ten body fields
    ''' are written as child elements of one ActivateKeyForUser element in the service namespace.
    ''' Each element takes its field's name, since no Name is given, so renaming a field or the
    ''' wrapper changes the XML the service receives.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ActivateKeyForUser", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class ActivateKeyForUserRequest
        
        ''' <summary>
        ''' The header field goes into the SOAP header rather than the body, so it has no Order and
        ''' does not take up a body position. The same field, with the same namespace, appears on
        ''' every request type in this file.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        ''' <summary>
        ''' Order fixes the element sequence on the wire independently of where the field is
        ''' declared. Here eActivationKey is always the first child of the wrapper, and renumbering
        ''' any Order value reorders the XML.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eActivationKey As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public email As String
        
        ''' <summary>
        ''' Order 2 puts pcid after email. Like most body members here it is a plain String that is
        ''' neither checked nor trimmed, so Nothing or an empty value goes to the serializer
        ''' unchanged.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=2)>  _
        Public pcid As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=3)>  _
        Public computerName As String
        
        ''' <summary>
        ''' productID, majorVersion and minorVersion are Integer value types, so they can never be
        ''' Nothing. If they are never assigned they stay 0 and are still written, which means a
        ''' forgotten assignment reaches the service as product 0, version 0.0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=4)>  _
        Public productID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=5)>  _
        Public majorVersion As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=6)>  _
        Public minorVersion As Integer
        
        ''' <summary>
        ''' qlmVersion is a String at Order 7, placed after the two integer version parts, so
        ''' version data is split across three elements of two types.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=7)>  _
        Public qlmVersion As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=8)>  _
        Public userData1 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=9)>  _
        Public affiliateID As String
        
        ''' <summary>
        ''' The parameterless constructor leaves the header and every string as Nothing and every
        ''' integer as 0. An instance built this way needs each field assigned afterwards before it
        ''' carries meaningful data.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Each parameter is copied into the field of the same name. The parameters after the
        ''' header follow body Order 0 through 9, so for example productID 5, majorVersion 3 and
        ''' minorVersion 1 land in body positions 4, 5 and 6. Seven of the parameters are Strings,
        ''' so swapping two of them still compiles but sends each value in the other's element.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eActivationKey As String, ByVal email As String, ByVal pcid As String, ByVal computerName As String, ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal qlmVersion As String, ByVal userData1 As String, ByVal affiliateID As String)
            MyBase.New
            ' Me is needed because each parameter has the same name as its field and hides it
            ' inside the constructor. Without Me the statement would assign the parameter to
            ' itself and leave the field at its default.
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eActivationKey = eActivationKey
            Me.email = email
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
    ''' Reply to ActivateKeyForUser. The service's answer is read from a single response element
    ''' inside an ActivateKeyForUserResponse wrapper, and any meaning in that text is for the caller
    ''' to interpret.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ActivateKeyForUserResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class ActivateKeyForUserResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public response As String
        
        ''' <summary>
        ''' Built this way, an instance has response set to Nothing, which is indistinguishable from
        ''' a reply whose response text is absent.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal response As String)
            MyBase.New
            Me.response = response
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for IsLicenseKeyValid, made of the header plus one body element, eActivationKey, at
    ''' Order 0.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="IsLicenseKeyValid", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class IsLicenseKeyValidRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eActivationKey As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eActivationKey As String)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eActivationKey = eActivationKey
        End Sub
    End Class
    
    ''' <summary>
    ''' The verdict on the key comes back as text in response, not as a Boolean, so callers have to
    ''' compare or parse the string themselves.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="IsLicenseKeyValidResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class IsLicenseKeyValidResponse
        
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
    ''' Request for IsOperationEnabled. eFeature is the only body element and is passed as an opaque
    ''' string with no checks in this class.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="IsOperationEnabled", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class IsOperationEnabledRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eFeature As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eFeature As String)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eFeature = eFeature
        End Sub
    End Class
    
    ''' <summary>
    ''' As with key validation, whether the operation is enabled is reported only as a string in
    ''' response.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="IsOperationEnabledResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class IsOperationEnabledResponse
        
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
    ''' Request for RenewMaintenancePlanEx, carrying the key at Order 0 and renewalDate at Order 1.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="RenewMaintenancePlanEx", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class RenewMaintenancePlanExRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eActivationKey As String
        
        ''' <summary>
        ''' renewalDate is a Date value type, so it cannot be Nothing. If it is not set it holds
        ''' Date.MinValue, and that value is serialized and sent like any other date.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public renewalDate As Date
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameters follow the header first and then body order, key before date. Only the Date
        ''' parameter is type-checked against its position; the two strings are not.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eActivationKey As String, ByVal renewalDate As Date)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eActivationKey = eActivationKey
            Me.renewalDate = renewalDate
        End Sub
    End Class
    
    ''' <summary>
    ''' The renewal reply carries only a status string. The resulting renewal date is not returned
    ''' here and is read through GetMaintenancePlanRenewalDate instead.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="RenewMaintenancePlanExResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class RenewMaintenancePlanExResponse
        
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
    ''' Request for UpdateLicenseInfo: the key, then xmlData, tableName and filter at Orders 1 to 3,
    ''' all as Strings.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="UpdateLicenseInfo", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class UpdateLicenseInfoRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eActivationKey As String
        
        ''' <summary>
        ''' xmlData is a String member, so any XML it holds is escaped and sent as text content of
        ''' this element, not as nested child elements of the message.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public xmlData As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=2)>  _
        Public tableName As String
        
        ''' <summary>
        ''' filter and tableName are passed through exactly as given. This class neither builds nor
        ''' checks them, so any required syntax is whatever the service applies.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=3)>  _
        Public filter As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eActivationKey As String, ByVal xmlData As String, ByVal tableName As String, ByVal filter As String)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eActivationKey = eActivationKey
            Me.xmlData = xmlData
            Me.tableName = tableName
            Me.filter = filter
        End Sub
    End Class
    
    ''' <summary>
    ''' Result of UpdateLicenseInfo, reported only as text in response.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="UpdateLicenseInfoResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class UpdateLicenseInfoResponse
        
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
    ''' Request for GetMaintenancePlanRenewalDate, which identifies the plan by eActivationKey
    ''' alone.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetMaintenancePlanRenewalDate", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class GetMaintenancePlanRenewalDateRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eActivationKey As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eActivationKey As String)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eActivationKey = eActivationKey
        End Sub
    End Class
    
    ''' <summary>
    ''' This reply has two body elements, maintenanceRenewalDate at Order 0 and response at Order 1.
    ''' It is one of the few responses in this file that returns a typed value alongside the status
    ''' string.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetMaintenancePlanRenewalDateResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class GetMaintenancePlanRenewalDateResponse
        
        ''' <summary>
        ''' Because Date is a value type, an instance that never received a date reports
        ''' Date.MinValue here. A real value equal to Date.MinValue therefore cannot be told apart
        ''' from an unset field using this member alone.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public maintenanceRenewalDate As Date
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public response As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The parameter order matches body order, date first and then status text, which is the
        ''' reverse of the request pattern of key first.
        ''' </summary>
        Public Sub New(ByVal maintenanceRenewalDate As Date, ByVal response As String)
            MyBase.New
            Me.maintenanceRenewalDate = maintenanceRenewalDate
            Me.response = response
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for GetMaintenancePlanRenewalDateByComputerKey. It looks up the same renewal date as
    ''' GetMaintenancePlanRenewalDate, but by eComputerKey instead of an activation key.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetMaintenancePlanRenewalDateByComputerKey", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class GetMaintenancePlanRenewalDateByComputerKeyRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eComputerKey As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eComputerKey As String)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eComputerKey = eComputerKey
        End Sub
    End Class
    
    ''' <summary>
    ''' The reply shape is identical to GetMaintenancePlanRenewalDateResponse, with the same two
    ''' members in the same order. It is still a separate type, so code handling both replies cannot
    ''' hold them in one variable without converting between them.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetMaintenancePlanRenewalDateByComputerKeyResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class GetMaintenancePlanRenewalDateByComputerKeyResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public maintenanceRenewalDate As Date
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public response As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal maintenanceRenewalDate As Date, ByVal response As String)
            MyBase.New
            Me.maintenanceRenewalDate = maintenanceRenewalDate
            Me.response = response
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for SetMaintenancePlanRenewalDate: the key at Order 0, then maintenanceRenewalDate
    ''' at Order 1.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SetMaintenancePlanRenewalDate", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class SetMaintenancePlanRenewalDateRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eActivationKey As String
        
        ''' <summary>
        ''' The Date.MinValue default applies here as well. If this field is left unassigned, that
        ''' value is sent as the new renewal date.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public maintenanceRenewalDate As Date
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eActivationKey As String, ByVal maintenanceRenewalDate As Date)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eActivationKey = eActivationKey
            Me.maintenanceRenewalDate = maintenanceRenewalDate
        End Sub
    End Class
    
    ''' <summary>
    ''' The set operation answers only with status text and does not echo the stored date back.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SetMaintenancePlanRenewalDateResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class SetMaintenancePlanRenewalDateResponse
        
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
    ''' Request for CancelMaintenancePlan, which identifies the plan by eActivationKey only.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="CancelMaintenancePlan", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class CancelMaintenancePlanRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eActivationKey As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eActivationKey As String)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eActivationKey = eActivationKey
        End Sub
    End Class
    
    ''' <summary>
    ''' This reply declares no body members, so it is an empty CancelMaintenancePlanResponse wrapper
    ''' and gives the caller no status text. It is the only response type here without a response or
    ''' result field.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="CancelMaintenancePlanResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class CancelMaintenancePlanResponse
        
        ''' <summary>
        ''' With no fields to fill, this constructor is the only member of the class.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for CancelMaintenancePlanByFilter. It sends a single eFilter string instead of a
    ''' key, and any filter syntax is left to the service.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="CancelMaintenancePlanByFilter", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class CancelMaintenancePlanByFilterRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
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
    ''' This reply names its text member result rather than response. Code that reads replies
    ''' generically by member name has to allow for both spellings.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="CancelMaintenancePlanByFilterResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class CancelMaintenancePlanByFilterResponse
        
        ''' <summary>
        ''' The element name on the wire is result, taken from the field name, so renaming the field
        ''' would stop the service's reply element from mapping onto it.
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
    ''' Request for ReleaseKey, with fieldName, eFieldValue and computerID at Orders 0, 1 and 2.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ReleaseKey", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class ReleaseKeyRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public fieldName As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public eFieldValue As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=2)>  _
        Public computerID As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' All three body parameters are Strings in Order sequence. Passing computerID where
        ''' fieldName belongs compiles cleanly but sends each value in the wrong element.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal fieldName As String, ByVal eFieldValue As String, ByVal computerID As String)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.fieldName = fieldName
            Me.eFieldValue = eFieldValue
            Me.computerID = computerID
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to ReleaseKey, which also uses result rather than response for its status text.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ReleaseKeyResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class ReleaseKeyResponse
        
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
    ''' Request for DownloadProducts: eRequest at Order 0, lastProductUpdate as a Date at Order 1,
    ''' and eDataSet at Order 2.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="DownloadProducts", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class DownloadProductsRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eRequest As String
        
        ''' <summary>
        ''' Being a Date value type, lastProductUpdate is always sent, as Date.MinValue if never
        ''' assigned, so the service always receives some timestamp in this position.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public lastProductUpdate As Date
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=2)>  _
        Public eDataSet As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eRequest As String, ByVal lastProductUpdate As Date, ByVal eDataSet As String)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eRequest = eRequest
            Me.lastProductUpdate = lastProductUpdate
            Me.eDataSet = eDataSet
        End Sub
    End Class
    
    ''' <summary>
    ''' The reply repeats lastProductUpdate and eDataSet under the same names and adds result. Each
    ''' call therefore returns new values for both fields alongside a status string.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="DownloadProductsResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class DownloadProductsResponse
        
        ''' <summary>
        ''' In the response, lastProductUpdate moves to Order 0 and eDataSet to Order 1, because the
        ''' response has no eRequest member. Positions in the request and the response do not line
        ''' up one to one.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public lastProductUpdate As Date
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public eDataSet As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=2)>  _
        Public result As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The constructor parameters follow the response's own body order: date, data set, then
        ''' result.
        ''' </summary>
        Public Sub New(ByVal lastProductUpdate As Date, ByVal eDataSet As String, ByVal result As String)
            MyBase.New
            Me.lastProductUpdate = lastProductUpdate
            Me.eDataSet = eDataSet
            Me.result = result
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for DownloadAffiliates. It has the same structure as DownloadProductsRequest, with
    ''' lastAffiliateUpdate in place of lastProductUpdate, but it is a distinct type with its own
    ''' wrapper name.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="DownloadAffiliates", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class DownloadAffiliatesRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eRequest As String
        
        ''' <summary>
        ''' The default value of this Date is Date.MinValue, as with lastProductUpdate, and it is
        ''' always written at Order 1.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public lastAffiliateUpdate As Date
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=2)>  _
        Public eDataSet As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eRequest As String, ByVal lastAffiliateUpdate As Date, ByVal eDataSet As String)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eRequest = eRequest
            Me.lastAffiliateUpdate = lastAffiliateUpdate
            Me.eDataSet = eDataSet
        End Sub
    End Class
    
    ''' <summary>
    ''' The reply mirrors DownloadProductsResponse, with lastAffiliateUpdate, eDataSet and result at
    ''' Orders 0, 1 and 2.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="DownloadAffiliatesResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class DownloadAffiliatesResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public lastAffiliateUpdate As Date
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public eDataSet As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=2)>  _
        Public result As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameters are assigned in the response's body order, date first and result last.
        ''' </summary>
        Public Sub New(ByVal lastAffiliateUpdate As Date, ByVal eDataSet As String, ByVal result As String)
            MyBase.New
            Me.lastAffiliateUpdate = lastAffiliateUpdate
            Me.eDataSet = eDataSet
            Me.result = result
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for DownloadECommerceProviders. Unlike the other download requests it carries no
    ''' timestamp, only eRequest at Order 0 and eProvidersXml at Order 1.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="DownloadECommerceProviders", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class DownloadECommerceProvidersRequest
        
        <System.ServiceModel.MessageHeaderAttribute(Namespace:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eRequest As String
        
        ''' <summary>
        ''' eProvidersXml is a String, so any XML it holds is sent as escaped text inside this
        ''' element rather than as structured child elements.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public eProvidersXml As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The header comes first and then the two body strings in Order sequence. Both are
        ''' Strings, so their positions are not checked by type.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eRequest As String, ByVal eProvidersXml As String)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eRequest = eRequest
            Me.eProvidersXml = eProvidersXml
        End Sub
    End Class
End Namespace
