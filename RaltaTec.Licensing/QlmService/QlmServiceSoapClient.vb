' Acts as a client for a SOAP licensing service. It inherits ClientBase, which supplies endpoint
' lookup, channel creation and the message exchange, and it implements the service contract by
' forwarding each member to MyBase.Channel. A few operations pass their arguments straight to the
' channel. Most operations come in pairs: a function that takes a request object and implements
' the contract member, plus a public overload that takes a QlmSoapHeader and plain arguments,
' packs them into that request, calls the contract member through an interface cast and copies
' fields of the response back to the caller. ByRef parameters on several overloads carry values
' out to the server and are then overwritten with the values that come back. The class holds no
' state of its own beyond what ClientBase keeps; a caller constructs it, makes calls, then closes
' or aborts it.
Option Strict On
Option Explicit On


Namespace QlmService
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class QlmServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of QlmService.QlmServiceSoap)
        Implements QlmService.QlmServiceSoap
        
        ''' <summary>
        ''' Uses the endpoint for this contract found in the application's configuration. ClientBase
        ''' throws InvalidOperationException if the configuration holds no matching endpoint, or
        ''' more than one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Chooses the endpoint element whose name equals endpointConfigurationName, so several
        ''' endpoints for the same contract can sit in configuration side by side. A name that
        ''' matches no element makes ClientBase throw.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Reads binding and behaviors from the named endpoint element, but replaces its configured
        ''' address with remoteAddress. The string must parse as an absolute URI, or construction
        ''' fails before any call is made.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Does the same as the string overload, except that an EndpointAddress can also carry an
        ''' identity and address headers along with the URI.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client from code alone, with no configuration lookup. The binding and the
        ''' address must agree on scheme: an http address needs an http-based binding, and an https
        ''' address needs a binding with transport security.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns nothing, so the call goes straight to the channel. The
        ''' caller learns only whether it completed. A SOAP fault surfaces as FaultException, and
        ''' transport failures surface as CommunicationException or TimeoutException.
        ''' </summary>
        Public Sub GetActivationKey() Implements QlmService.QlmServiceSoap.GetActivationKey
            ' ClientBase opens the channel on first use if the caller has not called Open. After a
            ' communication failure the channel is faulted, and this instance cannot serve further
            ' calls until it is replaced.
            MyBase.Channel.GetActivationKey
        End Sub
        
        ''' <summary>
        ''' Works as a plain pass-through like GetActivationKey: no data goes out or comes back, and
        ''' success means only that no exception was raised.
        ''' </summary>
        Public Sub GetActivationKeyWithExpiryDate() Implements QlmService.QlmServiceSoap.GetActivationKeyWithExpiryDate
            MyBase.Channel.GetActivationKeyWithExpiryDate
        End Sub
        
        ''' <summary>
        ''' Sends no user fields of any kind, even though the member is named for updating user
        ''' information. The contract member declares no parameters, so nothing can be supplied
        ''' here.
        ''' </summary>
        Public Sub UpdateUserInformation() Implements QlmService.QlmServiceSoap.UpdateUserInformation
            MyBase.Channel.UpdateUserInformation
        End Sub
        
        ''' <summary>
        ''' Takes no arguments, unlike SubscribeToMailList further down, which takes an address and
        ''' a flag and returns the service's response string.
        ''' </summary>
        Public Sub SubscribeToMailListHttp() Implements QlmService.QlmServiceSoap.SubscribeToMailListHttp
            MyBase.Channel.SubscribeToMailListHttp
        End Sub
        
        ''' <summary>
        ''' Invokes the channel with no arguments and discards nothing, because the contract member
        ''' itself returns no value.
        ''' </summary>
        Public Sub DisableMaintenancePlanNotificationHttp() Implements QlmService.QlmServiceSoap.DisableMaintenancePlanNotificationHttp
            MyBase.Channel.DisableMaintenancePlanNotificationHttp
        End Sub
        
        ''' <summary>
        ''' Carries no key or version, unlike UpgradeLicenseEx below, which sends both and returns a
        ''' string. This one reports only completion or an exception.
        ''' </summary>
        Public Sub UpgradeLicense() Implements QlmService.QlmServiceSoap.UpgradeLicense
            MyBase.Channel.UpgradeLicense
        End Sub
        
        ''' <summary>
        ''' Unlike the header-based overloads, this member passes its eight strings straight to the
        ''' channel, because the contract declares them as separate parameters rather than as a
        ''' request object. All the arguments are strings matched by position, so swapping
        ''' computerKey and computerID still compiles but sends the wrong values.
        ''' </summary>
        Public Function ValidateLicenseKey(ByVal activationKey As String, ByVal computerKey As String, ByVal computerID As String, ByVal computerName As String, ByVal qlmVersion As String, ByVal userData1 As String, ByVal affiliateID As String, ByVal email As String) As String Implements QlmService.QlmServiceSoap.ValidateLicenseKey
            ' Returns the service's string unchanged; this layer neither parses nor validates it.
            Return MyBase.Channel.ValidateLicenseKey(activationKey, computerKey, computerID, computerName, qlmVersion, userData1, affiliateID, email)
        End Function
        
        ''' <summary>
        ''' Forwards with no arguments. Any result the service produces for this operation is not
        ''' exposed by the contract member.
        ''' </summary>
        Public Sub ValidateLicenseHttp() Implements QlmService.QlmServiceSoap.ValidateLicenseHttp
            MyBase.Channel.ValidateLicenseHttp
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and has no return; compare ValidateLicenseKey above, which carries
        ''' the key and computer data.
        ''' </summary>
        Public Sub ValidateLicense() Implements QlmService.QlmServiceSoap.ValidateLicense
            MyBase.Channel.ValidateLicense
        End Sub
        
        ''' <summary>
        ''' Sends no key or computer details. The overloads that do are ActivateKeyEx and
        ''' ActivateKeyForUser further down.
        ''' </summary>
        Public Sub ActivateKey() Implements QlmService.QlmServiceSoap.ActivateKey
            MyBase.Channel.ActivateKey
        End Sub
        
        ''' <summary>
        ''' Implements the contract member with the full request and response objects.
        ''' EditorBrowsable Advanced hides it from default IntelliSense so callers see the flattened
        ''' overload first. A method with no access modifier in a VB class is Public, so it can
        ''' still be called directly with a hand-built request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function RenewSubscription(ByVal request As QlmService.RenewSubscriptionRequest) As QlmService.RenewSubscriptionResponse Implements QlmService.QlmServiceSoap.RenewSubscription
            ' Hands the request object to the channel unchanged; serialization of every field
            ' happens inside the channel.
            Return MyBase.Channel.RenewSubscription(request)
        End Function
        
        ''' <summary>
        ''' Packs the header, key and expiry date into a request. Because expDate is a Date value
        ''' type, passing Nothing sends Date.MinValue rather than an absent value.
        ''' </summary>
        Public Function RenewSubscription(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eActivationKey As String, ByVal expDate As Date) As String
            Dim inValue As QlmService.RenewSubscriptionRequest = New QlmService.RenewSubscriptionRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eActivationKey = eActivationKey
            inValue.expDate = expDate
            ' The cast to the contract interface dispatches to whichever method implements
            ' RenewSubscription, which here is the request-taking function above. Every
            ' header-based overload in this class follows this route.
            Dim retVal As QlmService.RenewSubscriptionResponse = CType(Me,QlmService.QlmServiceSoap).RenewSubscription(inValue)
            ' Only the response field is handed back; the caller receives the string and never the
            ' response object.
            Return retVal.response
        End Function
        
        ''' <summary>
        ''' Takes nothing, in contrast to the RenewSubscription overload above, which needs a
        ''' header, a key and a date.
        ''' </summary>
        Public Sub RenewSubscriptionHttp() Implements QlmService.QlmServiceSoap.RenewSubscriptionHttp
            MyBase.Channel.RenewSubscriptionHttp
        End Sub
        
        ''' <summary>
        ''' Invokes the channel with no parameters; RenewMaintenancePlanEx below is the variant that
        ''' carries a key and a renewal date.
        ''' </summary>
        Public Sub RenewMaintenancePlan() Implements QlmService.QlmServiceSoap.RenewMaintenancePlan
            MyBase.Channel.RenewMaintenancePlan
        End Sub
        
        ''' <summary>
        ''' Relays the call with no payload and returns nothing, so only completion or an exception
        ''' reaches the caller.
        ''' </summary>
        Public Sub EnableMaintenancePlan() Implements QlmService.QlmServiceSoap.EnableMaintenancePlan
            MyBase.Channel.EnableMaintenancePlan
        End Sub
        
        ''' <summary>
        ''' Sends no identifying data. The keyed release goes through ReleaseKey further down.
        ''' </summary>
        Public Sub ReleaseLicenseHttp() Implements QlmService.QlmServiceSoap.ReleaseLicenseHttp
            MyBase.Channel.ReleaseLicenseHttp
        End Sub
        
        ''' <summary>
        ''' Forwards with no arguments and returns nothing, like the other parameterless Http
        ''' members.
        ''' </summary>
        Public Sub RevokeLicenseHttp() Implements QlmService.QlmServiceSoap.RevokeLicenseHttp
            MyBase.Channel.RevokeLicenseHttp
        End Sub
        
        ''' <summary>
        ''' Carries no product or version numbers. The GetLatestVersion overload lower down sends
        ''' product ID, major version and minor version, and returns the result string.
        ''' </summary>
        Public Sub GetLatestVersionHttp() Implements QlmService.QlmServiceSoap.GetLatestVersionHttp
            MyBase.Channel.GetLatestVersionHttp
        End Sub
        
        ''' <summary>
        ''' Takes the prebuilt event request and returns the raw response object. The void overload
        ''' below wraps this member.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function RemoteLogEvent(ByVal request As QlmService.RemoteLogEventRequest) As QlmService.RemoteLogEventResponse Implements QlmService.QlmServiceSoap.RemoteLogEvent
            Return MyBase.Channel.RemoteLogEvent(request)
        End Function
        
        ''' <summary>
        ''' Packs source, event ID, QlmEventType, category and details into a request. eventID and
        ''' type are value types, so Nothing arrives as 0 or as the enum's zero member.
        ''' </summary>
        Public Sub RemoteLogEvent(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eSource As String, ByVal eventID As Integer, ByVal type As QlmService.QlmEventType, ByVal category As String, ByVal details As String)
            Dim inValue As QlmService.RemoteLogEventRequest = New QlmService.RemoteLogEventRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eSource = eSource
            inValue.eventID = eventID
            inValue.type = type
            inValue.category = category
            inValue.details = details
            ' The reply is awaited, but nothing from it is passed on. The caller learns only that
            ' the call finished without an exception.
            Dim retVal As QlmService.RemoteLogEventResponse = CType(Me,QlmService.QlmServiceSoap).RemoteLogEvent(inValue)
        End Sub
        
        ''' <summary>
        ''' Implements the contract's TestUrl under a different method name. The interface cast in
        ''' the overload below is therefore how a header-only call reaches it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function QlmService_QlmServiceSoap_TestUrl(ByVal request As QlmService.TestUrlRequest) As QlmService.TestUrlResponse Implements QlmService.QlmServiceSoap.TestUrl
            Return MyBase.Channel.TestUrl(request)
        End Function
        
        ''' <summary>
        ''' Sends only the header. The method returns normally if the service answers and throws if
        ''' it does not, so its outcome is the presence or absence of an exception.
        ''' </summary>
        Public Sub TestUrl(ByVal QlmSoapHeader As QlmService.QlmSoapHeader)
            Dim inValue As QlmService.TestUrlRequest = New QlmService.TestUrlRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            Dim retVal As QlmService.TestUrlResponse = CType(Me,QlmService.QlmServiceSoap).TestUrl(inValue)
        End Sub
        
        ''' <summary>
        ''' Forwards the key-issuing request object directly to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function IssueActivationKey(ByVal request As QlmService.IssueActivationKeyRequest) As QlmService.IssueActivationKeyResponse Implements QlmService.QlmServiceSoap.IssueActivationKey
            Return MyBase.Channel.IssueActivationKey(request)
        End Function
        
        ''' <summary>
        ''' Copies fifteen arguments into the request one-for-one. Here features is an integer
        ''' array. quantity, the version numbers and expiryDuration are sent exactly as given, with
        ''' no range check in this layer.
        ''' </summary>
        Public Function IssueActivationKey(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eEmail As String, ByVal productId As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal quantity As Integer, ByVal maintenance As Boolean, ByVal generic As Boolean, ByVal multipleActivationsKey As Boolean, ByVal qlmVersion As String, ByVal features() As Integer, ByVal userData1 As String, ByVal affiliateID As String, ByVal expiryDate As Date, ByVal expiryDuration As Integer) As String
            Dim inValue As QlmService.IssueActivationKeyRequest = New QlmService.IssueActivationKeyRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eEmail = eEmail
            inValue.productId = productId
            inValue.majorVersion = majorVersion
            inValue.minorVersion = minorVersion
            inValue.quantity = quantity
            inValue.maintenance = maintenance
            inValue.generic = generic
            inValue.multipleActivationsKey = multipleActivationsKey
            inValue.qlmVersion = qlmVersion
            ' The array reference goes into the request as is, so the caller should not change its
            ' contents until the call returns.
            inValue.features = features
            inValue.userData1 = userData1
            inValue.affiliateID = affiliateID
            inValue.expiryDate = expiryDate
            inValue.expiryDuration = expiryDuration
            Dim retVal As QlmService.IssueActivationKeyResponse = CType(Me,QlmService.QlmServiceSoap).IssueActivationKey(inValue)
            ' Reads the field named results. Response types in this class name their string field
            ' response, result or results, and each overload must read the one its type declares.
            Return retVal.results
        End Function
        
        ''' <summary>
        ''' Handles the extended issue request, which adds seat counts and order data to the plain
        ''' issue call.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function IssueActivationKeyEx(ByVal request As QlmService.IssueActivationKeyExRequest) As QlmService.IssueActivationKeyExResponse Implements QlmService.QlmServiceSoap.IssueActivationKeyEx
            Return MyBase.Channel.IssueActivationKeyEx(request)
        End Function
        
        ''' <summary>
        ''' Extends IssueActivationKey by replacing quantity with numKeysToIssue, numSeats and
        ''' numFloatingSeats, and by adding orderID and orderStatus. For example, numKeysToIssue 2
        ''' with numSeats 5 sends those two integers separately; any meaning combining them is
        ''' applied by the service, not here.
        ''' </summary>
        Public Function IssueActivationKeyEx(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eEmail As String, ByVal productId As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal numKeysToIssue As Integer, ByVal numSeats As Integer, ByVal numFloatingSeats As Integer, ByVal maintenance As Boolean, ByVal generic As Boolean, ByVal multipleActivationsKey As Boolean, ByVal qlmVersion As String, ByVal features() As Integer, ByVal userData1 As String, ByVal affiliateID As String, ByVal expiryDate As Date, ByVal expiryDuration As Integer, ByVal orderID As String, ByVal orderStatus As Integer) As String
            Dim inValue As QlmService.IssueActivationKeyExRequest = New QlmService.IssueActivationKeyExRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eEmail = eEmail
            inValue.productId = productId
            inValue.majorVersion = majorVersion
            inValue.minorVersion = minorVersion
            inValue.numKeysToIssue = numKeysToIssue
            inValue.numSeats = numSeats
            inValue.numFloatingSeats = numFloatingSeats
            inValue.maintenance = maintenance
            inValue.generic = generic
            inValue.multipleActivationsKey = multipleActivationsKey
            inValue.qlmVersion = qlmVersion
            inValue.features = features
            inValue.userData1 = userData1
            inValue.affiliateID = affiliateID
            inValue.expiryDate = expiryDate
            inValue.expiryDuration = expiryDuration
            inValue.orderID = orderID
            inValue.orderStatus = orderStatus
            Dim retVal As QlmService.IssueActivationKeyExResponse = CType(Me,QlmService.QlmServiceSoap).IssueActivationKeyEx(inValue)
            ' Returns results, the same field name the non-Ex issue response uses.
            Return retVal.results
        End Function
        
        ''' <summary>
        ''' Passes the create-key request straight to the channel without changes.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CreateActivationKey(ByVal request As QlmService.CreateActivationKeyRequest) As QlmService.CreateActivationKeyResponse Implements QlmService.QlmServiceSoap.CreateActivationKey
            Return MyBase.Channel.CreateActivationKey(request)
        End Function
        
        ''' <summary>
        ''' Carries vendor and useMultipleActivationsKey, but no expiry. The WithExpiryDate variants
        ''' below add expiryDate and expiryDuration.
        ''' </summary>
        Public Function CreateActivationKey(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eEmail As String, ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal features() As Integer, ByVal quantity As Integer, ByVal useMultipleActivationsKey As Boolean, ByVal qlmVersion As String, ByVal vendor As String, ByVal userData1 As String, ByVal affiliateID As String) As String
            Dim inValue As QlmService.CreateActivationKeyRequest = New QlmService.CreateActivationKeyRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eEmail = eEmail
            inValue.productID = productID
            inValue.majorVersion = majorVersion
            inValue.minorVersion = minorVersion
            inValue.features = features
            inValue.quantity = quantity
            inValue.useMultipleActivationsKey = useMultipleActivationsKey
            inValue.qlmVersion = qlmVersion
            inValue.vendor = vendor
            inValue.userData1 = userData1
            inValue.affiliateID = affiliateID
            Dim retVal As QlmService.CreateActivationKeyResponse = CType(Me,QlmService.QlmServiceSoap).CreateActivationKey(inValue)
            ' Returns the response field, which is named differently from the results field read
            ' by the Issue overloads.
            Return retVal.response
        End Function
        
        ''' <summary>
        ''' Sends the order request object unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CreateOrder(ByVal request As QlmService.CreateOrderRequest) As QlmService.CreateOrderResponse Implements QlmService.QlmServiceSoap.CreateOrder
            Return MyBase.Channel.CreateOrder(request)
        End Function
        
        ''' <summary>
        ''' Takes the CreateActivationKey arguments plus expiry and order fields. orderStatus is
        ''' sent as a bare integer, and no enumeration constrains its value in this class.
        ''' </summary>
        Public Function CreateOrder(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eEmail As String, ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal features() As Integer, ByVal quantity As Integer, ByVal useMultipleActivationsKey As Boolean, ByVal qlmVersion As String, ByVal vendor As String, ByVal userData1 As String, ByVal affiliateID As String, ByVal expiryDate As Date, ByVal expiryDuration As Integer, ByVal orderID As String, ByVal orderStatus As Integer) As String
            Dim inValue As QlmService.CreateOrderRequest = New QlmService.CreateOrderRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eEmail = eEmail
            inValue.productID = productID
            inValue.majorVersion = majorVersion
            inValue.minorVersion = minorVersion
            inValue.features = features
            inValue.quantity = quantity
            inValue.useMultipleActivationsKey = useMultipleActivationsKey
            inValue.qlmVersion = qlmVersion
            inValue.vendor = vendor
            inValue.userData1 = userData1
            inValue.affiliateID = affiliateID
            inValue.expiryDate = expiryDate
            inValue.expiryDuration = expiryDuration
            inValue.orderID = orderID
            inValue.orderStatus = orderStatus
            ' Calls through the interface like every header overload, then returns only the
            ' response string.
            Dim retVal As QlmService.CreateOrderResponse = CType(Me,QlmService.QlmServiceSoap).CreateOrder(inValue)
            Return retVal.response
        End Function
        
        ''' <summary>
        ''' Forwards the Ex3 request without inspecting it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CreateActivationKeyWithExpiryDateEx3(ByVal request As QlmService.CreateActivationKeyWithExpiryDateEx3Request) As QlmService.CreateActivationKeyWithExpiryDateEx3Response Implements QlmService.QlmServiceSoap.CreateActivationKeyWithExpiryDateEx3
            Return MyBase.Channel.CreateActivationKeyWithExpiryDateEx3(request)
        End Function
        
        ''' <summary>
        ''' Unlike CreateActivationKeyWithExpiryDate, features here is a single String rather than
        ''' an Integer array, and Ex3 adds numKeysToCreate, numFloatingSeats, maintenance and
        ''' generic. Passing an array where a string is expected does not compile under Option
        ''' Strict, so callers switching variants must reformat features themselves.
        ''' </summary>
        Public Function CreateActivationKeyWithExpiryDateEx3(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eEmail As String, ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal features As String, ByVal numKeysToCreate As Integer, ByVal quantity As Integer, ByVal numFloatingSeats As Integer, ByVal useMultipleActivationsKey As Boolean, ByVal qlmVersion As String, ByVal vendor As String, ByVal userData1 As String, ByVal affiliateID As String, ByVal expiryDate As Date, ByVal expiryDuration As Integer, ByVal maintenance As Boolean, ByVal generic As Boolean) As String
            Dim inValue As QlmService.CreateActivationKeyWithExpiryDateEx3Request = New QlmService.CreateActivationKeyWithExpiryDateEx3Request()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eEmail = eEmail
            inValue.productID = productID
            inValue.majorVersion = majorVersion
            inValue.minorVersion = minorVersion
            inValue.features = features
            inValue.numKeysToCreate = numKeysToCreate
            inValue.quantity = quantity
            inValue.numFloatingSeats = numFloatingSeats
            inValue.useMultipleActivationsKey = useMultipleActivationsKey
            inValue.qlmVersion = qlmVersion
            inValue.vendor = vendor
            inValue.userData1 = userData1
            inValue.affiliateID = affiliateID
            inValue.expiryDate = expiryDate
            inValue.expiryDuration = expiryDuration
            inValue.maintenance = maintenance
            inValue.generic = generic
            ' The response carries one string, which is returned unchanged.
            Dim retVal As QlmService.CreateActivationKeyWithExpiryDateEx3Response = CType(Me,QlmService.QlmServiceSoap).CreateActivationKeyWithExpiryDateEx3(inValue)
            Return retVal.response
        End Function
        
        ''' <summary>
        ''' Forwards the Ex2 request object.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CreateActivationKeyWithExpiryDateEx2(ByVal request As QlmService.CreateActivationKeyWithExpiryDateEx2Request) As QlmService.CreateActivationKeyWithExpiryDateEx2Response Implements QlmService.QlmServiceSoap.CreateActivationKeyWithExpiryDateEx2
            Return MyBase.Channel.CreateActivationKeyWithExpiryDateEx2(request)
        End Function
        
        ''' <summary>
        ''' Takes features as a String like Ex3, but has no numKeysToCreate, floating-seat,
        ''' maintenance or generic fields. Its argument list otherwise matches
        ''' CreateActivationKeyWithExpiryDate.
        ''' </summary>
        Public Function CreateActivationKeyWithExpiryDateEx2(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eEmail As String, ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal features As String, ByVal quantity As Integer, ByVal useMultipleActivationsKey As Boolean, ByVal qlmVersion As String, ByVal vendor As String, ByVal userData1 As String, ByVal affiliateID As String, ByVal expiryDate As Date, ByVal expiryDuration As Integer) As String
            Dim inValue As QlmService.CreateActivationKeyWithExpiryDateEx2Request = New QlmService.CreateActivationKeyWithExpiryDateEx2Request()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eEmail = eEmail
            inValue.productID = productID
            inValue.majorVersion = majorVersion
            inValue.minorVersion = minorVersion
            inValue.features = features
            inValue.quantity = quantity
            inValue.useMultipleActivationsKey = useMultipleActivationsKey
            inValue.qlmVersion = qlmVersion
            inValue.vendor = vendor
            inValue.userData1 = userData1
            inValue.affiliateID = affiliateID
            inValue.expiryDate = expiryDate
            inValue.expiryDuration = expiryDuration
            ' Dispatches through the contract interface and returns the single response string.
            Dim retVal As QlmService.CreateActivationKeyWithExpiryDateEx2Response = CType(Me,QlmService.QlmServiceSoap).CreateActivationKeyWithExpiryDateEx2(inValue)
            Return retVal.response
        End Function
        
        ''' <summary>
        ''' Passes the original expiry-date request to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CreateActivationKeyWithExpiryDate(ByVal request As QlmService.CreateActivationKeyWithExpiryDateRequest) As QlmService.CreateActivationKeyWithExpiryDateResponse Implements QlmService.QlmServiceSoap.CreateActivationKeyWithExpiryDate
            Return MyBase.Channel.CreateActivationKeyWithExpiryDate(request)
        End Function
        
        ''' <summary>
        ''' Uses the Integer-array form of features, unlike the two Ex variants above. expiryDate
        ''' and expiryDuration are both sent, and this layer does not decide which one the service
        ''' honors.
        ''' </summary>
        Public Function CreateActivationKeyWithExpiryDate(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eEmail As String, ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal features() As Integer, ByVal quantity As Integer, ByVal useMultipleActivationsKey As Boolean, ByVal qlmVersion As String, ByVal vendor As String, ByVal userData1 As String, ByVal affiliateID As String, ByVal expiryDate As Date, ByVal expiryDuration As Integer) As String
            Dim inValue As QlmService.CreateActivationKeyWithExpiryDateRequest = New QlmService.CreateActivationKeyWithExpiryDateRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eEmail = eEmail
            inValue.productID = productID
            inValue.majorVersion = majorVersion
            inValue.minorVersion = minorVersion
            inValue.features = features
            inValue.quantity = quantity
            inValue.useMultipleActivationsKey = useMultipleActivationsKey
            inValue.qlmVersion = qlmVersion
            inValue.vendor = vendor
            inValue.userData1 = userData1
            inValue.affiliateID = affiliateID
            inValue.expiryDate = expiryDate
            inValue.expiryDuration = expiryDuration
            Dim retVal As QlmService.CreateActivationKeyWithExpiryDateResponse = CType(Me,QlmService.QlmServiceSoap).CreateActivationKeyWithExpiryDate(inValue)
            Return retVal.response
        End Function
        
        ''' <summary>
        ''' Relays the order-status request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdateOrderStatus(ByVal request As QlmService.UpdateOrderStatusRequest) As QlmService.UpdateOrderStatusResponse Implements QlmService.QlmServiceSoap.UpdateOrderStatus
            Return MyBase.Channel.UpdateOrderStatus(request)
        End Function
        
        ''' <summary>
        ''' Sends only an order identifier and a status integer. The same orderStatus integer
        ''' appears in CreateOrder and IssueActivationKeyEx.
        ''' </summary>
        Public Function UpdateOrderStatus(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eOrderID As String, ByVal orderStatus As Integer) As String
            Dim inValue As QlmService.UpdateOrderStatusRequest = New QlmService.UpdateOrderStatusRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eOrderID = eOrderID
            inValue.orderStatus = orderStatus
            Dim retVal As QlmService.UpdateOrderStatusResponse = CType(Me,QlmService.QlmServiceSoap).UpdateOrderStatus(inValue)
            Return retVal.response
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function AddUserEx(ByVal request As QlmService.AddUserExRequest) As QlmService.AddUserExResponse Implements QlmService.QlmServiceSoap.AddUserEx
            Return MyBase.Channel.AddUserEx(request)
        End Function
        
        ''' <summary>
        ''' Unlike AddUser, which takes separate customer fields, dataSet is one string sent
        ''' verbatim. Any structure inside it is for the service to parse.
        ''' </summary>
        Public Function AddUserEx(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal dataSet As String) As String
            Dim inValue As QlmService.AddUserExRequest = New QlmService.AddUserExRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.dataSet = dataSet
            Dim retVal As QlmService.AddUserExResponse = CType(Me,QlmService.QlmServiceSoap).AddUserEx(inValue)
            ' Reads result rather than response; the field name follows the response type.
            Return retVal.result
        End Function
        
        ''' <summary>
        ''' Forwards the full customer request object.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function AddUser(ByVal request As QlmService.AddUserRequest) As QlmService.AddUserResponse Implements QlmService.QlmServiceSoap.AddUser
            Return MyBase.Channel.AddUser(request)
        End Function
        
        ''' <summary>
        ''' Copies fifteen customer fields and a mail-list flag into the request. Every field except
        ''' the flag is a String, so the compiler cannot catch arguments given in the wrong order,
        ''' such as swapping customerPhone and customerFax.
        ''' </summary>
        Public Function AddUser(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal customerName As String, ByVal eCustomerEmail As String, ByVal customerPhone As String, ByVal customerFax As String, ByVal customerMobile As String, ByVal customerCompany As String, ByVal customerAddress1 As String, ByVal customerAddress2 As String, ByVal customerCity As String, ByVal customerState As String, ByVal customerZip As String, ByVal customerCountry As String, ByVal customerIP As String, ByVal customerNotes As String, ByVal includeInMailList As Boolean) As String
            Dim inValue As QlmService.AddUserRequest = New QlmService.AddUserRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.customerName = customerName
            inValue.eCustomerEmail = eCustomerEmail
            inValue.customerPhone = customerPhone
            inValue.customerFax = customerFax
            inValue.customerMobile = customerMobile
            inValue.customerCompany = customerCompany
            inValue.customerAddress1 = customerAddress1
            inValue.customerAddress2 = customerAddress2
            inValue.customerCity = customerCity
            inValue.customerState = customerState
            inValue.customerZip = customerZip
            inValue.customerCountry = customerCountry
            inValue.customerIP = customerIP
            inValue.customerNotes = customerNotes
            inValue.includeInMailList = includeInMailList
            Dim retVal As QlmService.AddUserResponse = CType(Me,QlmService.QlmServiceSoap).AddUser(inValue)
            Return retVal.response
        End Function
        
        ''' <summary>
        ''' Sends the update request through the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdateUser(ByVal request As QlmService.UpdateUserRequest) As QlmService.UpdateUserResponse Implements QlmService.QlmServiceSoap.UpdateUser
            Return MyBase.Channel.UpdateUser(request)
        End Function
        
        ''' <summary>
        ''' ePreviousEmail is sent separately from customerEmail. This lets the update carry both
        ''' the old address and a new one; the remaining fields match AddUser one-for-one.
        ''' </summary>
        Public Function UpdateUser(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal ePreviousEmail As String, ByVal customerName As String, ByVal customerEmail As String, ByVal customerPhone As String, ByVal customerFax As String, ByVal customerMobile As String, ByVal customerCompany As String, ByVal customerAddress1 As String, ByVal customerAddress2 As String, ByVal customerCity As String, ByVal customerState As String, ByVal customerZip As String, ByVal customerCountry As String, ByVal customerIP As String, ByVal customerNotes As String, ByVal includeInMailList As Boolean) As String
            Dim inValue As QlmService.UpdateUserRequest = New QlmService.UpdateUserRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.ePreviousEmail = ePreviousEmail
            inValue.customerName = customerName
            inValue.customerEmail = customerEmail
            inValue.customerPhone = customerPhone
            inValue.customerFax = customerFax
            inValue.customerMobile = customerMobile
            inValue.customerCompany = customerCompany
            inValue.customerAddress1 = customerAddress1
            inValue.customerAddress2 = customerAddress2
            inValue.customerCity = customerCity
            inValue.customerState = customerState
            inValue.customerZip = customerZip
            inValue.customerCountry = customerCountry
            inValue.customerIP = customerIP
            inValue.customerNotes = customerNotes
            inValue.includeInMailList = includeInMailList
            Dim retVal As QlmService.UpdateUserResponse = CType(Me,QlmService.QlmServiceSoap).UpdateUser(inValue)
            Return retVal.response
        End Function
        
        ''' <summary>
        ''' Forwards the delete request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DeleteUser(ByVal request As QlmService.DeleteUserRequest) As QlmService.DeleteUserResponse Implements QlmService.QlmServiceSoap.DeleteUser
            Return MyBase.Channel.DeleteUser(request)
        End Function
        
        ''' <summary>
        ''' Identifies the customer only by eCustomerEmail and returns result. No other customer
        ''' field travels with this call.
        ''' </summary>
        Public Function DeleteUser(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eCustomerEmail As String) As String
            Dim inValue As QlmService.DeleteUserRequest = New QlmService.DeleteUserRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eCustomerEmail = eCustomerEmail
            Dim retVal As QlmService.DeleteUserResponse = CType(Me,QlmService.QlmServiceSoap).DeleteUser(inValue)
            Return retVal.result
        End Function
        
        ''' <summary>
        ''' Relays the subscription request object.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function SubscribeToMailList(ByVal request As QlmService.SubscribeToMailListRequest) As QlmService.SubscribeToMailListResponse Implements QlmService.QlmServiceSoap.SubscribeToMailList
            Return MyBase.Channel.SubscribeToMailList(request)
        End Function
        
        ''' <summary>
        ''' Sends the address and a Boolean. This differs from SubscribeToMailListHttp above, which
        ''' carries no data and returns nothing.
        ''' </summary>
        Public Function SubscribeToMailList(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eCustomerEmail As String, ByVal includeInMailList As Boolean) As String
            Dim inValue As QlmService.SubscribeToMailListRequest = New QlmService.SubscribeToMailListRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eCustomerEmail = eCustomerEmail
            inValue.includeInMailList = includeInMailList
            Dim retVal As QlmService.SubscribeToMailListResponse = CType(Me,QlmService.QlmServiceSoap).SubscribeToMailList(inValue)
            Return retVal.response
        End Function
        
        ''' <summary>
        ''' Forwards the extended upgrade request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpgradeLicenseEx(ByVal request As QlmService.UpgradeLicenseExRequest) As QlmService.UpgradeLicenseExResponse Implements QlmService.QlmServiceSoap.UpgradeLicenseEx
            Return MyBase.Channel.UpgradeLicenseEx(request)
        End Function
        
        ''' <summary>
        ''' Sends the key with new product, version and features values, plus dtExpiry,
        ''' expiryDuration and a free-text comment. features is an Integer array here.
        ''' </summary>
        Public Function UpgradeLicenseEx(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eActivationKey As String, ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal qlmVersion As String, ByVal features() As Integer, ByVal dtExpiry As Date, ByVal expiryDuration As Integer, ByVal comment As String) As String
            Dim inValue As QlmService.UpgradeLicenseExRequest = New QlmService.UpgradeLicenseExRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eActivationKey = eActivationKey
            inValue.productID = productID
            inValue.majorVersion = majorVersion
            inValue.minorVersion = minorVersion
            inValue.qlmVersion = qlmVersion
            inValue.features = features
            inValue.dtExpiry = dtExpiry
            inValue.expiryDuration = expiryDuration
            inValue.comment = comment
            Dim retVal As QlmService.UpgradeLicenseExResponse = CType(Me,QlmService.QlmServiceSoap).UpgradeLicenseEx(inValue)
            Return retVal.response
        End Function
        
        ''' <summary>
        ''' Hands the activation request to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function ActivateKeyEx(ByVal request As QlmService.ActivateKeyExRequest) As QlmService.ActivateKeyExResponse Implements QlmService.QlmServiceSoap.ActivateKeyEx
            Return MyBase.Channel.ActivateKeyEx(request)
        End Function
        
        ''' <summary>
        ''' Binds a key to a machine by sending pcid and computerName along with product and version
        ''' numbers. The email-carrying variant is ActivateKeyForUser below.
        ''' </summary>
        Public Function ActivateKeyEx(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eActivationKey As String, ByVal pcid As String, ByVal computerName As String, ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal qlmVersion As String, ByVal userData1 As String, ByVal affiliateID As String) As String
            Dim inValue As QlmService.ActivateKeyExRequest = New QlmService.ActivateKeyExRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eActivationKey = eActivationKey
            inValue.pcid = pcid
            inValue.computerName = computerName
            inValue.productID = productID
            inValue.majorVersion = majorVersion
            inValue.minorVersion = minorVersion
            inValue.qlmVersion = qlmVersion
            inValue.userData1 = userData1
            inValue.affiliateID = affiliateID
            Dim retVal As QlmService.ActivateKeyExResponse = CType(Me,QlmService.QlmServiceSoap).ActivateKeyEx(inValue)
            Return retVal.response
        End Function
        
        ''' <summary>
        ''' Forwards the per-user activation request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function ActivateKeyForUser(ByVal request As QlmService.ActivateKeyForUserRequest) As QlmService.ActivateKeyForUserResponse Implements QlmService.QlmServiceSoap.ActivateKeyForUser
            Return MyBase.Channel.ActivateKeyForUser(request)
        End Function
        
        ''' <summary>
        ''' Takes the same fields as ActivateKeyEx plus an email inserted after the key. Callers
        ''' moving between the two overloads must shift their positional arguments by one.
        ''' </summary>
        Public Function ActivateKeyForUser(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eActivationKey As String, ByVal email As String, ByVal pcid As String, ByVal computerName As String, ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal qlmVersion As String, ByVal userData1 As String, ByVal affiliateID As String) As String
            Dim inValue As QlmService.ActivateKeyForUserRequest = New QlmService.ActivateKeyForUserRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eActivationKey = eActivationKey
            inValue.email = email
            inValue.pcid = pcid
            inValue.computerName = computerName
            inValue.productID = productID
            inValue.majorVersion = majorVersion
            inValue.minorVersion = minorVersion
            inValue.qlmVersion = qlmVersion
            inValue.userData1 = userData1
            inValue.affiliateID = affiliateID
            Dim retVal As QlmService.ActivateKeyForUserResponse = CType(Me,QlmService.QlmServiceSoap).ActivateKeyForUser(inValue)
            Return retVal.response
        End Function
        
        ''' <summary>
        ''' Passes the key check request through.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function IsLicenseKeyValid(ByVal request As QlmService.IsLicenseKeyValidRequest) As QlmService.IsLicenseKeyValidResponse Implements QlmService.QlmServiceSoap.IsLicenseKeyValid
            Return MyBase.Channel.IsLicenseKeyValid(request)
        End Function
        
        ''' <summary>
        ''' Sends only the key and returns the service's response string as is. Deciding validity
        ''' from that string is left to the caller.
        ''' </summary>
        Public Function IsLicenseKeyValid(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eActivationKey As String) As String
            Dim inValue As QlmService.IsLicenseKeyValidRequest = New QlmService.IsLicenseKeyValidRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eActivationKey = eActivationKey
            Dim retVal As QlmService.IsLicenseKeyValidResponse = CType(Me,QlmService.QlmServiceSoap).IsLicenseKeyValid(inValue)
            Return retVal.response
        End Function
        
        ''' <summary>
        ''' Forwards the feature query.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function IsOperationEnabled(ByVal request As QlmService.IsOperationEnabledRequest) As QlmService.IsOperationEnabledResponse Implements QlmService.QlmServiceSoap.IsOperationEnabled
            Return MyBase.Channel.IsOperationEnabled(request)
        End Function
        
        ''' <summary>
        ''' Sends one string and returns the response string. No Boolean conversion happens here,
        ''' despite the Is prefix.
        ''' </summary>
        Public Function IsOperationEnabled(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eFeature As String) As String
            Dim inValue As QlmService.IsOperationEnabledRequest = New QlmService.IsOperationEnabledRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eFeature = eFeature
            Dim retVal As QlmService.IsOperationEnabledResponse = CType(Me,QlmService.QlmServiceSoap).IsOperationEnabled(inValue)
            Return retVal.response
        End Function
        
        ''' <summary>
        ''' Relays the renewal request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function RenewMaintenancePlanEx(ByVal request As QlmService.RenewMaintenancePlanExRequest) As QlmService.RenewMaintenancePlanExResponse Implements QlmService.QlmServiceSoap.RenewMaintenancePlanEx
            Return MyBase.Channel.RenewMaintenancePlanEx(request)
        End Function
        
        ''' <summary>
        ''' Sends the key and a renewal Date. A Date of Nothing becomes Date.MinValue.
        ''' </summary>
        Public Function RenewMaintenancePlanEx(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eActivationKey As String, ByVal renewalDate As Date) As String
            Dim inValue As QlmService.RenewMaintenancePlanExRequest = New QlmService.RenewMaintenancePlanExRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eActivationKey = eActivationKey
            inValue.renewalDate = renewalDate
            Dim retVal As QlmService.RenewMaintenancePlanExResponse = CType(Me,QlmService.QlmServiceSoap).RenewMaintenancePlanEx(inValue)
            Return retVal.response
        End Function
        
        ''' <summary>
        ''' Forwards the license-info update request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdateLicenseInfo(ByVal request As QlmService.UpdateLicenseInfoRequest) As QlmService.UpdateLicenseInfoResponse Implements QlmService.QlmServiceSoap.UpdateLicenseInfo
            Return MyBase.Channel.UpdateLicenseInfo(request)
        End Function
        
        ''' <summary>
        ''' Carries xmlData, tableName and filter as plain strings. This layer neither validates the
        ''' XML nor escapes the filter.
        ''' </summary>
        Public Function UpdateLicenseInfo(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eActivationKey As String, ByVal xmlData As String, ByVal tableName As String, ByVal filter As String) As String
            Dim inValue As QlmService.UpdateLicenseInfoRequest = New QlmService.UpdateLicenseInfoRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eActivationKey = eActivationKey
            inValue.xmlData = xmlData
            inValue.tableName = tableName
            inValue.filter = filter
            Dim retVal As QlmService.UpdateLicenseInfoResponse = CType(Me,QlmService.QlmServiceSoap).UpdateLicenseInfo(inValue)
            Return retVal.response
        End Function
        
        ''' <summary>
        ''' Returns the raw response holding both a date and a string.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetMaintenancePlanRenewalDate(ByVal request As QlmService.GetMaintenancePlanRenewalDateRequest) As QlmService.GetMaintenancePlanRenewalDateResponse Implements QlmService.QlmServiceSoap.GetMaintenancePlanRenewalDate
            Return MyBase.Channel.GetMaintenancePlanRenewalDate(request)
        End Function
        
        ''' <summary>
        ''' Returns the renewal date and writes the service's response string into the ByRef
        ''' argument. The incoming value of response is never sent; it is only overwritten.
        ''' </summary>
        Public Function GetMaintenancePlanRenewalDate(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eActivationKey As String, ByRef response As String) As Date
            Dim inValue As QlmService.GetMaintenancePlanRenewalDateRequest = New QlmService.GetMaintenancePlanRenewalDateRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eActivationKey = eActivationKey
            Dim retVal As QlmService.GetMaintenancePlanRenewalDateResponse = CType(Me,QlmService.QlmServiceSoap).GetMaintenancePlanRenewalDate(inValue)
            ' Sets the ByRef argument before returning, so the caller's variable is filled even
            ' though the method's value is the date.
            response = retVal.response
            Return retVal.maintenanceRenewalDate
        End Function
        
        ''' <summary>
        ''' Forwards the lookup keyed by computer rather than by activation key.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetMaintenancePlanRenewalDateByComputerKey(ByVal request As QlmService.GetMaintenancePlanRenewalDateByComputerKeyRequest) As QlmService.GetMaintenancePlanRenewalDateByComputerKeyResponse Implements QlmService.QlmServiceSoap.GetMaintenancePlanRenewalDateByComputerKey
            Return MyBase.Channel.GetMaintenancePlanRenewalDateByComputerKey(request)
        End Function
        
        ''' <summary>
        ''' Mirrors GetMaintenancePlanRenewalDate, but looks up by eComputerKey. The date is the
        ''' return value, and the status string comes back through response.
        ''' </summary>
        Public Function GetMaintenancePlanRenewalDateByComputerKey(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eComputerKey As String, ByRef response As String) As Date
            Dim inValue As QlmService.GetMaintenancePlanRenewalDateByComputerKeyRequest = New QlmService.GetMaintenancePlanRenewalDateByComputerKeyRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eComputerKey = eComputerKey
            Dim retVal As QlmService.GetMaintenancePlanRenewalDateByComputerKeyResponse = CType(Me,QlmService.QlmServiceSoap).GetMaintenancePlanRenewalDateByComputerKey(inValue)
            response = retVal.response
            Return retVal.maintenanceRenewalDate
        End Function
        
        ''' <summary>
        ''' Relays the set-date request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function SetMaintenancePlanRenewalDate(ByVal request As QlmService.SetMaintenancePlanRenewalDateRequest) As QlmService.SetMaintenancePlanRenewalDateResponse Implements QlmService.QlmServiceSoap.SetMaintenancePlanRenewalDate
            Return MyBase.Channel.SetMaintenancePlanRenewalDate(request)
        End Function
        
        ''' <summary>
        ''' Sends the key and the new date, and returns the response string.
        ''' </summary>
        Public Function SetMaintenancePlanRenewalDate(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eActivationKey As String, ByVal maintenanceRenewalDate As Date) As String
            Dim inValue As QlmService.SetMaintenancePlanRenewalDateRequest = New QlmService.SetMaintenancePlanRenewalDateRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eActivationKey = eActivationKey
            inValue.maintenanceRenewalDate = maintenanceRenewalDate
            Dim retVal As QlmService.SetMaintenancePlanRenewalDateResponse = CType(Me,QlmService.QlmServiceSoap).SetMaintenancePlanRenewalDate(inValue)
            Return retVal.response
        End Function
        
        ''' <summary>
        ''' Forwards the cancel request and returns the raw response object.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CancelMaintenancePlan(ByVal request As QlmService.CancelMaintenancePlanRequest) As QlmService.CancelMaintenancePlanResponse Implements QlmService.QlmServiceSoap.CancelMaintenancePlan
            Return MyBase.Channel.CancelMaintenancePlan(request)
        End Function
        
        ''' <summary>
        ''' Is a Sub, so callers receive nothing from the response. Success is known only by the
        ''' absence of an exception.
        ''' </summary>
        Public Sub CancelMaintenancePlan(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eActivationKey As String)
            Dim inValue As QlmService.CancelMaintenancePlanRequest = New QlmService.CancelMaintenancePlanRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eActivationKey = eActivationKey
            Dim retVal As QlmService.CancelMaintenancePlanResponse = CType(Me,QlmService.QlmServiceSoap).CancelMaintenancePlan(inValue)
        End Sub
        
        ''' <summary>
        ''' Forwards the filter-based cancel request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function CancelMaintenancePlanByFilter(ByVal request As QlmService.CancelMaintenancePlanByFilterRequest) As QlmService.CancelMaintenancePlanByFilterResponse Implements QlmService.QlmServiceSoap.CancelMaintenancePlanByFilter
            Return MyBase.Channel.CancelMaintenancePlanByFilter(request)
        End Function
        
        ''' <summary>
        ''' Cancels by eFilter instead of by key. Because the filter is a free-form string sent
        ''' unchanged, its scope is whatever the service matches.
        ''' </summary>
        Public Function CancelMaintenancePlanByFilter(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eFilter As String) As String
            Dim inValue As QlmService.CancelMaintenancePlanByFilterRequest = New QlmService.CancelMaintenancePlanByFilterRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eFilter = eFilter
            Dim retVal As QlmService.CancelMaintenancePlanByFilterResponse = CType(Me,QlmService.QlmServiceSoap).CancelMaintenancePlanByFilter(inValue)
            Return retVal.result
        End Function
        
        ''' <summary>
        ''' Sends the release request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function ReleaseKey(ByVal request As QlmService.ReleaseKeyRequest) As QlmService.ReleaseKeyResponse Implements QlmService.QlmServiceSoap.ReleaseKey
            Return MyBase.Channel.ReleaseKey(request)
        End Function
        
        ''' <summary>
        ''' The record is chosen by fieldName and eFieldValue, and computerID names the machine to
        ''' release. Three strings side by side means positional mistakes compile.
        ''' </summary>
        Public Function ReleaseKey(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal fieldName As String, ByVal eFieldValue As String, ByVal computerID As String) As String
            Dim inValue As QlmService.ReleaseKeyRequest = New QlmService.ReleaseKeyRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.fieldName = fieldName
            inValue.eFieldValue = eFieldValue
            inValue.computerID = computerID
            Dim retVal As QlmService.ReleaseKeyResponse = CType(Me,QlmService.QlmServiceSoap).ReleaseKey(inValue)
            Return retVal.result
        End Function
        
        ''' <summary>
        ''' Forwards the product download request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DownloadProducts(ByVal request As QlmService.DownloadProductsRequest) As QlmService.DownloadProductsResponse Implements QlmService.QlmServiceSoap.DownloadProducts
            Return MyBase.Channel.DownloadProducts(request)
        End Function
        
        ''' <summary>
        ''' Both ByRef values travel out in the request and are replaced by the response's values.
        ''' If a caller keeps lastProductUpdate between calls, each call sends the date the previous
        ''' call returned.
        ''' </summary>
        Public Function DownloadProducts(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eRequest As String, ByRef lastProductUpdate As Date, ByRef eDataSet As String) As String
            Dim inValue As QlmService.DownloadProductsRequest = New QlmService.DownloadProductsRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eRequest = eRequest
            inValue.lastProductUpdate = lastProductUpdate
            inValue.eDataSet = eDataSet
            Dim retVal As QlmService.DownloadProductsResponse = CType(Me,QlmService.QlmServiceSoap).DownloadProducts(inValue)
            ' Overwrites the caller's variable with the server's date, whether or not it changed.
            lastProductUpdate = retVal.lastProductUpdate
            eDataSet = retVal.eDataSet
            ' The status comes back as the return value, while the product data arrives through
            ' eDataSet.
            Return retVal.result
        End Function
        
        ''' <summary>
        ''' Forwards the affiliate download request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DownloadAffiliates(ByVal request As QlmService.DownloadAffiliatesRequest) As QlmService.DownloadAffiliatesResponse Implements QlmService.QlmServiceSoap.DownloadAffiliates
            Return MyBase.Channel.DownloadAffiliates(request)
        End Function
        
        ''' <summary>
        ''' Follows the same round trip as DownloadProducts: lastAffiliateUpdate and eDataSet go out
        ''' and are replaced by the response, and result is returned.
        ''' </summary>
        Public Function DownloadAffiliates(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eRequest As String, ByRef lastAffiliateUpdate As Date, ByRef eDataSet As String) As String
            Dim inValue As QlmService.DownloadAffiliatesRequest = New QlmService.DownloadAffiliatesRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eRequest = eRequest
            inValue.lastAffiliateUpdate = lastAffiliateUpdate
            inValue.eDataSet = eDataSet
            Dim retVal As QlmService.DownloadAffiliatesResponse = CType(Me,QlmService.QlmServiceSoap).DownloadAffiliates(inValue)
            lastAffiliateUpdate = retVal.lastAffiliateUpdate
            eDataSet = retVal.eDataSet
            Return retVal.result
        End Function
        
        ''' <summary>
        ''' Relays the provider download request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DownloadECommerceProviders(ByVal request As QlmService.DownloadECommerceProvidersRequest) As QlmService.DownloadECommerceProvidersResponse Implements QlmService.QlmServiceSoap.DownloadECommerceProviders
            Return MyBase.Channel.DownloadECommerceProviders(request)
        End Function
        
        ''' <summary>
        ''' eProvidersXml is sent with the request and then overwritten with the returned XML. Its
        ''' input value only matters if the service reads it.
        ''' </summary>
        Public Function DownloadECommerceProviders(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eRequest As String, ByRef eProvidersXml As String) As String
            Dim inValue As QlmService.DownloadECommerceProvidersRequest = New QlmService.DownloadECommerceProvidersRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eRequest = eRequest
            inValue.eProvidersXml = eProvidersXml
            Dim retVal As QlmService.DownloadECommerceProvidersResponse = CType(Me,QlmService.QlmServiceSoap).DownloadECommerceProviders(inValue)
            ' Updates the caller's string before returning the status result.
            eProvidersXml = retVal.eProvidersXml
            Return retVal.result
        End Function
        
        ''' <summary>
        ''' Forwards the product upload request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UploadProducts(ByVal request As QlmService.UploadProductsRequest) As QlmService.UploadProductsResponse Implements QlmService.QlmServiceSoap.UploadProducts
            Return MyBase.Channel.UploadProducts(request)
        End Function
        
        ''' <summary>
        ''' Sends the XML and a timestamp. The parameter name says UTC, but nothing here converts
        ''' the value, so a local-time Date is sent exactly as given.
        ''' </summary>
        Public Function UploadProducts(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eProductsXml As String, ByVal updatedUtcDate As Date) As String
            Dim inValue As QlmService.UploadProductsRequest = New QlmService.UploadProductsRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eProductsXml = eProductsXml
            inValue.updatedUtcDate = updatedUtcDate
            Dim retVal As QlmService.UploadProductsResponse = CType(Me,QlmService.QlmServiceSoap).UploadProducts(inValue)
            Return retVal.result
        End Function
        
        ''' <summary>
        ''' Forwards the affiliate upload request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UploadAffiliates(ByVal request As QlmService.UploadAffiliatesRequest) As QlmService.UploadAffiliatesResponse Implements QlmService.QlmServiceSoap.UploadAffiliates
            Return MyBase.Channel.UploadAffiliates(request)
        End Function
        
        ''' <summary>
        ''' Matches UploadProducts in shape, with eAffiliatesXml and updatedUtcDate sent unchanged.
        ''' </summary>
        Public Function UploadAffiliates(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eAffiliatesXml As String, ByVal updatedUtcDate As Date) As String
            Dim inValue As QlmService.UploadAffiliatesRequest = New QlmService.UploadAffiliatesRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eAffiliatesXml = eAffiliatesXml
            inValue.updatedUtcDate = updatedUtcDate
            Dim retVal As QlmService.UploadAffiliatesResponse = CType(Me,QlmService.QlmServiceSoap).UploadAffiliates(inValue)
            Return retVal.result
        End Function
        
        ''' <summary>
        ''' Relays the provider upload request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UploadECommerceProviders(ByVal request As QlmService.UploadECommerceProvidersRequest) As QlmService.UploadECommerceProvidersResponse Implements QlmService.QlmServiceSoap.UploadECommerceProviders
            Return MyBase.Channel.UploadECommerceProviders(request)
        End Function
        
        ''' <summary>
        ''' Unlike the other two uploads, this one takes no timestamp; only the header and the XML
        ''' string travel.
        ''' </summary>
        Public Function UploadECommerceProviders(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eProvidersXml As String) As String
            Dim inValue As QlmService.UploadECommerceProvidersRequest = New QlmService.UploadECommerceProvidersRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eProvidersXml = eProvidersXml
            Dim retVal As QlmService.UploadECommerceProvidersResponse = CType(Me,QlmService.QlmServiceSoap).UploadECommerceProviders(inValue)
            Return retVal.result
        End Function
        
        ''' <summary>
        ''' Forwards the license delete request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DeleteLicense(ByVal request As QlmService.DeleteLicenseRequest) As QlmService.DeleteLicenseResponse Implements QlmService.QlmServiceSoap.DeleteLicense
            Return MyBase.Channel.DeleteLicense(request)
        End Function
        
        ''' <summary>
        ''' Selects the license by fieldName and eFieldValue. historyTable is a Boolean flag that
        ''' goes to the service with no effect in this layer.
        ''' </summary>
        Public Function DeleteLicense(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal fieldName As String, ByVal eFieldValue As String, ByVal historyTable As Boolean) As String
            Dim inValue As QlmService.DeleteLicenseRequest = New QlmService.DeleteLicenseRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.fieldName = fieldName
            inValue.eFieldValue = eFieldValue
            inValue.historyTable = historyTable
            Dim retVal As QlmService.DeleteLicenseResponse = CType(Me,QlmService.QlmServiceSoap).DeleteLicense(inValue)
            Return retVal.result
        End Function
        
        ''' <summary>
        ''' Sends the single-key delete request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DeleteSingleActivationKeyLicense(ByVal request As QlmService.DeleteSingleActivationKeyLicenseRequest) As QlmService.DeleteSingleActivationKeyLicenseResponse Implements QlmService.QlmServiceSoap.DeleteSingleActivationKeyLicense
            Return MyBase.Channel.DeleteSingleActivationKeyLicense(request)
        End Function
        
        ''' <summary>
        ''' Adds computerId to DeleteLicense's selectors, so one machine's license can be targeted
        ''' alongside the history flag.
        ''' </summary>
        Public Function DeleteSingleActivationKeyLicense(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal fieldName As String, ByVal eFieldValue As String, ByVal computerId As String, ByVal historyTable As Boolean) As String
            Dim inValue As QlmService.DeleteSingleActivationKeyLicenseRequest = New QlmService.DeleteSingleActivationKeyLicenseRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.fieldName = fieldName
            inValue.eFieldValue = eFieldValue
            inValue.computerId = computerId
            inValue.historyTable = historyTable
            Dim retVal As QlmService.DeleteSingleActivationKeyLicenseResponse = CType(Me,QlmService.QlmServiceSoap).DeleteSingleActivationKeyLicense(inValue)
            Return retVal.result
        End Function
        
        ''' <summary>
        ''' Forwards the multiple-activations delete request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DeleteMultipleActivationsKeyLicense(ByVal request As QlmService.DeleteMultipleActivationsKeyLicenseRequest) As QlmService.DeleteMultipleActivationsKeyLicenseResponse Implements QlmService.QlmServiceSoap.DeleteMultipleActivationsKeyLicense
            Return MyBase.Channel.DeleteMultipleActivationsKeyLicense(request)
        End Function
        
        ''' <summary>
        ''' Takes the same parameters as DeleteSingleActivationKeyLicense; only the contract member
        ''' and request type differ. Calling the wrong one compiles but asks the service for a
        ''' different operation.
        ''' </summary>
        Public Function DeleteMultipleActivationsKeyLicense(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal fieldName As String, ByVal eFieldValue As String, ByVal computerId As String, ByVal historyTable As Boolean) As String
            Dim inValue As QlmService.DeleteMultipleActivationsKeyLicenseRequest = New QlmService.DeleteMultipleActivationsKeyLicenseRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.fieldName = fieldName
            inValue.eFieldValue = eFieldValue
            inValue.computerId = computerId
            inValue.historyTable = historyTable
            Dim retVal As QlmService.DeleteMultipleActivationsKeyLicenseResponse = CType(Me,QlmService.QlmServiceSoap).DeleteMultipleActivationsKeyLicense(inValue)
            Return retVal.result
        End Function
        
        ''' <summary>
        ''' Relays the resolve request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function ResolveIllegalComputer(ByVal request As QlmService.ResolveIllegalComputerRequest) As QlmService.ResolveIllegalComputerResponse Implements QlmService.QlmServiceSoap.ResolveIllegalComputer
            Return MyBase.Channel.ResolveIllegalComputer(request)
        End Function
        
        ''' <summary>
        ''' Sends the activation key and the computer key as two positional strings and returns
        ''' result.
        ''' </summary>
        Public Function ResolveIllegalComputer(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal activationKey As String, ByVal computerKey As String) As String
            Dim inValue As QlmService.ResolveIllegalComputerRequest = New QlmService.ResolveIllegalComputerRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.activationKey = activationKey
            inValue.computerKey = computerKey
            Dim retVal As QlmService.ResolveIllegalComputerResponse = CType(Me,QlmService.QlmServiceSoap).ResolveIllegalComputer(inValue)
            Return retVal.result
        End Function
        
        ''' <summary>
        ''' Forwards the delete request for an illegal-computer record.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DeleteIllegalComputer(ByVal request As QlmService.DeleteIllegalComputerRequest) As QlmService.DeleteIllegalComputerResponse Implements QlmService.QlmServiceSoap.DeleteIllegalComputer
            Return MyBase.Channel.DeleteIllegalComputer(request)
        End Function
        
        ''' <summary>
        ''' Identifies the record only by eId.
        ''' </summary>
        Public Function DeleteIllegalComputer(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eId As String) As String
            Dim inValue As QlmService.DeleteIllegalComputerRequest = New QlmService.DeleteIllegalComputerRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eId = eId
            Dim retVal As QlmService.DeleteIllegalComputerResponse = CType(Me,QlmService.QlmServiceSoap).DeleteIllegalComputer(inValue)
            Return retVal.result
        End Function
        
        ''' <summary>
        ''' Sends the enable request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function EnableGeneric(ByVal request As QlmService.EnableGenericRequest) As QlmService.EnableGenericResponse Implements QlmService.QlmServiceSoap.EnableGeneric
            Return MyBase.Channel.EnableGeneric(request)
        End Function
        
        ''' <summary>
        ''' The Boolean enable chooses between enabling and disabling in a single call, so turning
        ''' the flag off does not need a separate operation.
        ''' </summary>
        Public Function EnableGeneric(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal fieldName As String, ByVal eFieldValue As String, ByVal enable As Boolean) As String
            Dim inValue As QlmService.EnableGenericRequest = New QlmService.EnableGenericRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.fieldName = fieldName
            inValue.eFieldValue = eFieldValue
            inValue.enable = enable
            Dim retVal As QlmService.EnableGenericResponse = CType(Me,QlmService.QlmServiceSoap).EnableGeneric(inValue)
            Return retVal.result
        End Function
        
        ''' <summary>
        ''' Forwards the license query request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetLicenseInfo(ByVal request As QlmService.GetLicenseInfoRequest) As QlmService.GetLicenseInfoResponse Implements QlmService.QlmServiceSoap.GetLicenseInfo
            Return MyBase.Channel.GetLicenseInfo(request)
        End Function
        
        ''' <summary>
        ''' Builds a query from fieldName, fieldOperator and fieldValue. dataSet is ByRef: its
        ''' current value is sent, and on return it holds the service's data while the status is the
        ''' return value.
        ''' </summary>
        Public Function GetLicenseInfo(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal fieldName As String, ByVal fieldOperator As String, ByVal fieldValue As String, ByVal historyTable As Boolean, ByRef dataSet As String) As String
            Dim inValue As QlmService.GetLicenseInfoRequest = New QlmService.GetLicenseInfoRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.fieldName = fieldName
            inValue.fieldOperator = fieldOperator
            inValue.fieldValue = fieldValue
            inValue.historyTable = historyTable
            inValue.dataSet = dataSet
            Dim retVal As QlmService.GetLicenseInfoResponse = CType(Me,QlmService.QlmServiceSoap).GetLicenseInfo(inValue)
            ' Replaces the caller's string with the data returned by the service.
            dataSet = retVal.dataSet
            Return retVal.result
        End Function
        
        ''' <summary>
        ''' Relays the customer query request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetCustomersInfo(ByVal request As QlmService.GetCustomersInfoRequest) As QlmService.GetCustomersInfoResponse Implements QlmService.QlmServiceSoap.GetCustomersInfo
            Return MyBase.Channel.GetCustomersInfo(request)
        End Function
        
        ''' <summary>
        ''' Works like GetLicenseInfo without historyTable, and the field name parameter is
        ''' eFieldName. The query results come back through dataSet.
        ''' </summary>
        Public Function GetCustomersInfo(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eFieldName As String, ByVal fieldOperator As String, ByVal fieldValue As String, ByRef dataSet As String) As String
            Dim inValue As QlmService.GetCustomersInfoRequest = New QlmService.GetCustomersInfoRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eFieldName = eFieldName
            inValue.fieldOperator = fieldOperator
            inValue.fieldValue = fieldValue
            inValue.dataSet = dataSet
            Dim retVal As QlmService.GetCustomersInfoResponse = CType(Me,QlmService.QlmServiceSoap).GetCustomersInfo(inValue)
            dataSet = retVal.dataSet
            Return retVal.result
        End Function
        
        ''' <summary>
        ''' Passes ByRef arguments straight through the channel. The proxy writes the reply's values
        ''' into the caller's dataSet and result variables when the call returns.
        ''' </summary>
        Public Sub GetUserData(ByVal eFilter As String, ByRef dataSet As String, ByRef result As String) Implements QlmService.QlmServiceSoap.GetUserData
            MyBase.Channel.GetUserData(eFilter, dataSet, result)
        End Sub
        
        ''' <summary>
        ''' Uses the same pass-through shape as GetUserData, so both output strings are filled from
        ''' the reply.
        ''' </summary>
        Public Sub GetUserDataFromActivationLog(ByVal eFilter As String, ByRef dataSet As String, ByRef result As String) Implements QlmService.QlmServiceSoap.GetUserDataFromActivationLog
            MyBase.Channel.GetUserDataFromActivationLog(eFilter, dataSet, result)
        End Sub
        
        ''' <summary>
        ''' Sends eFilter and receives both dataSet and result by reference, with no request object
        ''' involved.
        ''' </summary>
        Public Sub GetOrder(ByVal eFilter As String, ByRef dataSet As String, ByRef result As String) Implements QlmService.QlmServiceSoap.GetOrder
            MyBase.Channel.GetOrder(eFilter, dataSet, result)
        End Sub
        
        ''' <summary>
        ''' Adds a table argument ahead of the filter. The two ByRef strings are written back from
        ''' the reply.
        ''' </summary>
        Public Sub GetDataSet(ByVal eTable As String, ByVal filter As String, ByRef dataSet As String, ByRef result As String) Implements QlmService.QlmServiceSoap.GetDataSet
            MyBase.Channel.GetDataSet(eTable, filter, dataSet, result)
        End Sub
        
        ''' <summary>
        ''' Forwards the data-set update request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdateDataSet(ByVal request As QlmService.UpdateDataSetRequest) As QlmService.UpdateDataSetResponse Implements QlmService.QlmServiceSoap.UpdateDataSet
            Return MyBase.Channel.UpdateDataSet(request)
        End Function
        
        ''' <summary>
        ''' The byte array goes into the request as is and is carried as base64 in the SOAP body.
        ''' Whatever compression it holds is the caller's doing, not this method's.
        ''' </summary>
        Public Function UpdateDataSet(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eTable As String, ByVal compressedDataSet() As Byte) As String
            Dim inValue As QlmService.UpdateDataSetRequest = New QlmService.UpdateDataSetRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eTable = eTable
            inValue.compressedDataSet = compressedDataSet
            Dim retVal As QlmService.UpdateDataSetResponse = CType(Me,QlmService.QlmServiceSoap).UpdateDataSet(inValue)
            Return retVal.result
        End Function
        
        ''' <summary>
        ''' Relays the e-mail query request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetCustomersEmails(ByVal request As QlmService.GetCustomersEmailsRequest) As QlmService.GetCustomersEmailsResponse Implements QlmService.QlmServiceSoap.GetCustomersEmails
            Return MyBase.Channel.GetCustomersEmails(request)
        End Function
        
        ''' <summary>
        ''' Reverses the usual convention. The data set is the return value, and the status lands in
        ''' the ByRef result. Its incoming value is never sent, unlike the ByRef dataSet of
        ''' GetLicenseInfo, which is.
        ''' </summary>
        Public Function GetCustomersEmails(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eTable As String, ByVal filter As String, ByRef result As String) As String
            Dim inValue As QlmService.GetCustomersEmailsRequest = New QlmService.GetCustomersEmailsRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eTable = eTable
            inValue.filter = filter
            Dim retVal As QlmService.GetCustomersEmailsResponse = CType(Me,QlmService.QlmServiceSoap).GetCustomersEmails(inValue)
            ' Writes the status into the caller's variable before returning the data set.
            result = retVal.result
            Return retVal.dataSet
        End Function
        
        ''' <summary>
        ''' Forwards the schema request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetLicenseInfoSchema(ByVal request As QlmService.GetLicenseInfoSchemaRequest) As QlmService.GetLicenseInfoSchemaResponse Implements QlmService.QlmServiceSoap.GetLicenseInfoSchema
            Return MyBase.Channel.GetLicenseInfoSchema(request)
        End Function
        
        ''' <summary>
        ''' Sends only the header and the current dataSet. dataSet is replaced by the returned
        ''' schema, and the status is returned.
        ''' </summary>
        Public Function GetLicenseInfoSchema(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByRef dataSet As String) As String
            Dim inValue As QlmService.GetLicenseInfoSchemaRequest = New QlmService.GetLicenseInfoSchemaRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.dataSet = dataSet
            Dim retVal As QlmService.GetLicenseInfoSchemaResponse = CType(Me,QlmService.QlmServiceSoap).GetLicenseInfoSchema(inValue)
            dataSet = retVal.dataSet
            Return retVal.result
        End Function
        
        ''' <summary>
        ''' Relays the customer schema request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetCustomersSchema(ByVal request As QlmService.GetCustomersSchemaRequest) As QlmService.GetCustomersSchemaResponse Implements QlmService.QlmServiceSoap.GetCustomersSchema
            Return MyBase.Channel.GetCustomersSchema(request)
        End Function
        
        ''' <summary>
        ''' Matches GetLicenseInfoSchema in shape, with the same ByRef dataSet round trip.
        ''' </summary>
        Public Function GetCustomersSchema(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByRef dataSet As String) As String
            Dim inValue As QlmService.GetCustomersSchemaRequest = New QlmService.GetCustomersSchemaRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.dataSet = dataSet
            Dim retVal As QlmService.GetCustomersSchemaResponse = CType(Me,QlmService.QlmServiceSoap).GetCustomersSchema(inValue)
            dataSet = retVal.dataSet
            Return retVal.result
        End Function
        
        ''' <summary>
        ''' Forwards the SQL-based schema request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetDataSetSchema(ByVal request As QlmService.GetDataSetSchemaRequest) As QlmService.GetDataSetSchemaResponse Implements QlmService.QlmServiceSoap.GetDataSetSchema
            Return MyBase.Channel.GetDataSetSchema(request)
        End Function
        
        ''' <summary>
        ''' eSql is sent unchanged, and the returned schema replaces dataSet. This layer does
        ''' nothing to restrict what the string contains.
        ''' </summary>
        Public Function GetDataSetSchema(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eSql As String, ByRef dataSet As String) As String
            Dim inValue As QlmService.GetDataSetSchemaRequest = New QlmService.GetDataSetSchemaRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eSql = eSql
            inValue.dataSet = dataSet
            Dim retVal As QlmService.GetDataSetSchemaResponse = CType(Me,QlmService.QlmServiceSoap).GetDataSetSchema(inValue)
            dataSet = retVal.dataSet
            Return retVal.result
        End Function
        
        ''' <summary>
        ''' Implements ValidateDbConnection under another name. The overload below uses the
        ''' interface cast to reach it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function QlmService_QlmServiceSoap_ValidateDbConnection(ByVal request As QlmService.ValidateDbConnectionRequest) As QlmService.ValidateDbConnectionResponse Implements QlmService.QlmServiceSoap.ValidateDbConnection
            Return MyBase.Channel.ValidateDbConnection(request)
        End Function
        
        ''' <summary>
        ''' Sends only the header and returns results, a string whose meaning the caller must
        ''' interpret.
        ''' </summary>
        Public Function ValidateDbConnection(ByVal QlmSoapHeader As QlmService.QlmSoapHeader) As String
            Dim inValue As QlmService.ValidateDbConnectionRequest = New QlmService.ValidateDbConnectionRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            Dim retVal As QlmService.ValidateDbConnectionResponse = CType(Me,QlmService.QlmServiceSoap).ValidateDbConnection(inValue)
            Return retVal.results
        End Function
        
        ''' <summary>
        ''' Backs the header-only ValidateQlmDll overload through an interface-named implementation.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function QlmService_QlmServiceSoap_ValidateQlmDll(ByVal request As QlmService.ValidateQlmDllRequest) As QlmService.ValidateQlmDllResponse Implements QlmService.QlmServiceSoap.ValidateQlmDll
            Return MyBase.Channel.ValidateQlmDll(request)
        End Function
        
        ''' <summary>
        ''' Sends only the header and returns the results field.
        ''' </summary>
        Public Function ValidateQlmDll(ByVal QlmSoapHeader As QlmService.QlmSoapHeader) As String
            Dim inValue As QlmService.ValidateQlmDllRequest = New QlmService.ValidateQlmDllRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            Dim retVal As QlmService.ValidateQlmDllResponse = CType(Me,QlmService.QlmServiceSoap).ValidateQlmDll(inValue)
            Return retVal.results
        End Function
        
        ''' <summary>
        ''' Implements the contract member under a prefixed name, reached through the cast below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function QlmService_QlmServiceSoap_ValidateProductsXml(ByVal request As QlmService.ValidateProductsXmlRequest) As QlmService.ValidateProductsXmlResponse Implements QlmService.QlmServiceSoap.ValidateProductsXml
            Return MyBase.Channel.ValidateProductsXml(request)
        End Function
        
        ''' <summary>
        ''' Is a header-only check whose single output is results.
        ''' </summary>
        Public Function ValidateProductsXml(ByVal QlmSoapHeader As QlmService.QlmSoapHeader) As String
            Dim inValue As QlmService.ValidateProductsXmlRequest = New QlmService.ValidateProductsXmlRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            Dim retVal As QlmService.ValidateProductsXmlResponse = CType(Me,QlmService.QlmServiceSoap).ValidateProductsXml(inValue)
            Return retVal.results
        End Function
        
        ''' <summary>
        ''' Is the interface-named implementation for ValidateQlmProviders.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function QlmService_QlmServiceSoap_ValidateQlmProviders(ByVal request As QlmService.ValidateQlmProvidersRequest) As QlmService.ValidateQlmProvidersResponse Implements QlmService.QlmServiceSoap.ValidateQlmProviders
            Return MyBase.Channel.ValidateQlmProviders(request)
        End Function
        
        ''' <summary>
        ''' Like the other Validate overloads, it sends just the header and returns results.
        ''' </summary>
        Public Function ValidateQlmProviders(ByVal QlmSoapHeader As QlmService.QlmSoapHeader) As String
            Dim inValue As QlmService.ValidateQlmProvidersRequest = New QlmService.ValidateQlmProvidersRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            Dim retVal As QlmService.ValidateQlmProvidersResponse = CType(Me,QlmService.QlmServiceSoap).ValidateQlmProviders(inValue)
            Return retVal.results
        End Function
        
        ''' <summary>
        ''' Forwards the database upgrade request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpgradeDatabase(ByVal request As QlmService.UpgradeDatabaseRequest) As QlmService.UpgradeDatabaseResponse Implements QlmService.QlmServiceSoap.UpgradeDatabase
            Return MyBase.Channel.UpgradeDatabase(request)
        End Function
        
        ''' <summary>
        ''' Sends a qlmVersion string with the header and returns the response field.
        ''' </summary>
        Public Function UpgradeDatabase(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal qlmVersion As String) As String
            Dim inValue As QlmService.UpgradeDatabaseRequest = New QlmService.UpgradeDatabaseRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.qlmVersion = qlmVersion
            Dim retVal As QlmService.UpgradeDatabaseResponse = CType(Me,QlmService.QlmServiceSoap).UpgradeDatabase(inValue)
            Return retVal.response
        End Function
        
        ''' <summary>
        ''' Returns the full server-info response.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetServerInfo(ByVal request As QlmService.GetServerInfoRequest) As QlmService.GetServerInfoResponse Implements QlmService.QlmServiceSoap.GetServerInfo
            Return MyBase.Channel.GetServerInfo(request)
        End Function
        
        ''' <summary>
        ''' All three ByRef values are sent and then replaced with the server's values. Dates passed
        ''' as Nothing go out as Date.MinValue.
        ''' </summary>
        Public Sub GetServerInfo(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByRef dbVersion As String, ByRef dateLastProductUpdate As Date, ByRef dateLastAffiliatesUpdate As Date)
            Dim inValue As QlmService.GetServerInfoRequest = New QlmService.GetServerInfoRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.dbVersion = dbVersion
            inValue.dateLastProductUpdate = dateLastProductUpdate
            inValue.dateLastAffiliatesUpdate = dateLastAffiliatesUpdate
            ' The three assignments that follow run only if this call returns. If it throws, the
            ' caller's variables keep their original values.
            Dim retVal As QlmService.GetServerInfoResponse = CType(Me,QlmService.QlmServiceSoap).GetServerInfo(inValue)
            dbVersion = retVal.dbVersion
            dateLastProductUpdate = retVal.dateLastProductUpdate
            dateLastAffiliatesUpdate = retVal.dateLastAffiliatesUpdate
        End Sub
        
        ''' <summary>
        ''' Forwards the extended server-info request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetServerInfoEx(ByVal request As QlmService.GetServerInfoExRequest) As QlmService.GetServerInfoExResponse Implements QlmService.QlmServiceSoap.GetServerInfoEx
            Return MyBase.Channel.GetServerInfoEx(request)
        End Function
        
        ''' <summary>
        ''' Adds productVersion to the GetServerInfo round trip, so four ByRef values are sent and
        ''' then overwritten from the response.
        ''' </summary>
        Public Sub GetServerInfoEx(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByRef dbVersion As String, ByRef productVersion As String, ByRef dateLastProductUpdate As Date, ByRef dateLastAffiliatesUpdate As Date)
            Dim inValue As QlmService.GetServerInfoExRequest = New QlmService.GetServerInfoExRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.dbVersion = dbVersion
            inValue.productVersion = productVersion
            inValue.dateLastProductUpdate = dateLastProductUpdate
            inValue.dateLastAffiliatesUpdate = dateLastAffiliatesUpdate
            Dim retVal As QlmService.GetServerInfoExResponse = CType(Me,QlmService.QlmServiceSoap).GetServerInfoEx(inValue)
            dbVersion = retVal.dbVersion
            productVersion = retVal.productVersion
            dateLastProductUpdate = retVal.dateLastProductUpdate
            dateLastAffiliatesUpdate = retVal.dateLastAffiliatesUpdate
        End Sub
        
        ''' <summary>
        ''' Relays the registration request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function RegisterLicense(ByVal request As QlmService.RegisterLicenseRequest) As QlmService.RegisterLicenseResponse Implements QlmService.QlmServiceSoap.RegisterLicense
            Return MyBase.Channel.RegisterLicense(request)
        End Function
        
        ''' <summary>
        ''' Sends one licenseKey string and returns result.
        ''' </summary>
        Public Function RegisterLicense(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal licenseKey As String) As String
            Dim inValue As QlmService.RegisterLicenseRequest = New QlmService.RegisterLicenseRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.licenseKey = licenseKey
            Dim retVal As QlmService.RegisterLicenseResponse = CType(Me,QlmService.QlmServiceSoap).RegisterLicense(inValue)
            Return retVal.result
        End Function
        
        ''' <summary>
        ''' Forwards the version lookup request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetLatestVersion(ByVal request As QlmService.GetLatestVersionRequest) As QlmService.GetLatestVersionResponse Implements QlmService.QlmServiceSoap.GetLatestVersion
            Return MyBase.Channel.GetLatestVersion(request)
        End Function
        
        ''' <summary>
        ''' Sends the product ID and the major and minor numbers as integers, and returns result.
        ''' </summary>
        Public Function GetLatestVersion(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal productID As Integer, ByVal majorVersion As Integer, ByVal minorVersion As Integer) As String
            Dim inValue As QlmService.GetLatestVersionRequest = New QlmService.GetLatestVersionRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.productID = productID
            inValue.majorVersion = majorVersion
            inValue.minorVersion = minorVersion
            Dim retVal As QlmService.GetLatestVersionResponse = CType(Me,QlmService.QlmServiceSoap).GetLatestVersion(inValue)
            Return retVal.result
        End Function
        
        ''' <summary>
        ''' Forwards the event delete request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DeleteEvents(ByVal request As QlmService.DeleteEventsRequest) As QlmService.DeleteEventsResponse Implements QlmService.QlmServiceSoap.DeleteEvents
            Return MyBase.Channel.DeleteEvents(request)
        End Function
        
        ''' <summary>
        ''' Removes events that match eFilter and returns response. The filter string goes to the
        ''' service unchanged.
        ''' </summary>
        Public Function DeleteEvents(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eFilter As String) As String
            Dim inValue As QlmService.DeleteEventsRequest = New QlmService.DeleteEventsRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eFilter = eFilter
            Dim retVal As QlmService.DeleteEventsResponse = CType(Me,QlmService.QlmServiceSoap).DeleteEvents(inValue)
            Return retVal.response
        End Function
        
        ''' <summary>
        ''' Relays the request that deletes activation attempts.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function DeleteActivationAttempts(ByVal request As QlmService.DeleteActivationAttemptsRequest) As QlmService.DeleteActivationAttemptsResponse Implements QlmService.QlmServiceSoap.DeleteActivationAttempts
            Return MyBase.Channel.DeleteActivationAttempts(request)
        End Function
        
        ''' <summary>
        ''' Uses the same shape as DeleteEvents, but for activation attempts.
        ''' </summary>
        Public Function DeleteActivationAttempts(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eFilter As String) As String
            Dim inValue As QlmService.DeleteActivationAttemptsRequest = New QlmService.DeleteActivationAttemptsRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eFilter = eFilter
            Dim retVal As QlmService.DeleteActivationAttemptsResponse = CType(Me,QlmService.QlmServiceSoap).DeleteActivationAttempts(inValue)
            Return retVal.response
        End Function
        
        ''' <summary>
        ''' Implements Ping under a prefixed name, which the header-only overload reaches through
        ''' the interface.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function QlmService_QlmServiceSoap_Ping(ByVal request As QlmService.PingRequest) As QlmService.PingResponse Implements QlmService.QlmServiceSoap.Ping
            Return MyBase.Channel.Ping(request)
        End Function
        
        ''' <summary>
        ''' Sends just the header, which makes it a cheap round trip for checking connectivity. It
        ''' returns results, and an exception means the service could not be reached.
        ''' </summary>
        Public Function Ping(ByVal QlmSoapHeader As QlmService.QlmSoapHeader) As String
            Dim inValue As QlmService.PingRequest = New QlmService.PingRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            Dim retVal As QlmService.PingResponse = CType(Me,QlmService.QlmServiceSoap).Ping(inValue)
            Return retVal.results
        End Function
        
        ''' <summary>
        ''' Forwards the illegal-computer check request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function IsIllegalComputer(ByVal request As QlmService.IsIllegalComputerRequest) As QlmService.IsIllegalComputerResponse Implements QlmService.QlmServiceSoap.IsIllegalComputer
            Return MyBase.Channel.IsIllegalComputer(request)
        End Function
        
        ''' <summary>
        ''' Sends the key, computerKey, computerID, computerName and qlmVersion, and returns results
        ''' as a string. Like IsLicenseKeyValid, it performs no Boolean conversion.
        ''' </summary>
        Public Function IsIllegalComputer(ByVal QlmSoapHeader As QlmService.QlmSoapHeader, ByVal eActivationKey As String, ByVal computerKey As String, ByVal computerID As String, ByVal computerName As String, ByVal qlmVersion As String) As String
            Dim inValue As QlmService.IsIllegalComputerRequest = New QlmService.IsIllegalComputerRequest()
            inValue.QlmSoapHeader = QlmSoapHeader
            inValue.eActivationKey = eActivationKey
            inValue.computerKey = computerKey
            inValue.computerID = computerID
            inValue.computerName = computerName
            inValue.qlmVersion = qlmVersion
            Dim retVal As QlmService.IsIllegalComputerResponse = CType(Me,QlmService.QlmServiceSoap).IsIllegalComputer(inValue)
            Return retVal.results
        End Function
    End Class
End Namespace
