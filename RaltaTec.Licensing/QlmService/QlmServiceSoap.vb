Option Strict On
Option Explicit On


Namespace QlmService
    
    ''' <summary>
    ''' The license server's SOAP contract, one member for each operation QlmServiceSoapClient
    ''' forwards through its channel. ConfigurationName is the name the endpoint's contract
    ''' attribute in the application configuration must carry. Each Action is the contract
    ''' namespace followed by the operation name; ReplyAction "*" takes any reply action. The
    ''' XmlSerializer formats every message, as the request and response types and QlmSoapHeader
    ''' are written for it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", ConfigurationName:="QlmService.QlmServiceSoap")>  _
    Public Interface QlmServiceSoap
        
        ''' <summary>
        ''' Takes no arguments and returns nothing, so the request body carries only the operation's
        ''' empty wrapper element. IsOneWay keeps its default of False, so a call still blocks until
        ''' the reply arrives, and a SOAP fault sent back by the server is raised on the caller as
        ''' an exception.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/GetActivationKey", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub GetActivationKey()
        
        ''' <summary>
        ''' Has the same empty shape as GetActivationKey. Nothing the caller holds reaches the
        ''' server through it, and the caller learns only whether the exchange ended normally or
        ''' with a fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/GetActivationKeyWithExpiryDate", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub GetActivationKeyWithExpiryDate()
        
        ''' <summary>
        ''' Has no parameters and no result. Any data this operation would need cannot be passed
        ''' through this signature, so sending some would mean changing the declaration itself.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/UpdateUserInformation", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub UpdateUserInformation()
        
        ''' <summary>
        ''' Is a parameterless two-way call. The channel waits for the reply even though the reply
        ''' carries no value for the caller.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/SubscribeToMailListHttp", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub SubscribeToMailListHttp()
        
        ''' <summary>
        ''' Sends an empty request body and expects an empty reply. A timeout or unreachable
        ''' endpoint surfaces as an exception from the channel, not as a returned value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/DisableMaintenancePlanNotificationHttp", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub DisableMaintenancePlanNotificationHttp()
        
        ''' <summary>
        ''' Takes no parameters and returns nothing. It is distinct from UpgradeLicenseEx below,
        ''' which exchanges whole request and response objects under its own Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/UpgradeLicense", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub UpgradeLicense()
        
        ''' <summary>
        ''' Sends eight strings and returns one string. With parameter-style messages, each
        ''' parameter name becomes an element name inside a wrapper named after the method. Renaming
        ''' a parameter or the method therefore changes the XML the server receives, even though the
        ''' fixed Action stays the same. A Nothing argument is serialized by the XmlSerializer
        ''' rather than rejected here.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/ValidateLicenseKey", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ValidateLicenseKey(ByVal activationKey As String, ByVal computerKey As String, ByVal computerID As String, ByVal computerName As String, ByVal qlmVersion As String, ByVal userData1 As String, ByVal affiliateID As String, ByVal email As String) As String
        
        ''' <summary>
        ''' Has no parameters and no result. It is declared apart from ValidateLicense and
        ''' ValidateLicenseKey, each of which has its own Action string.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/ValidateLicenseHttp", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub ValidateLicenseHttp()
        
        ''' <summary>
        ''' Sends an empty body. Unlike ValidateLicenseKey just above, it returns no answer the
        ''' caller could inspect.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/ValidateLicense", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub ValidateLicense()
        
        ''' <summary>
        ''' Carries no arguments and no result. ActivateKeyEx and ActivateKeyForUser below are
        ''' separate operations that take request objects.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/ActivateKey", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub ActivateKey()
        
        ''' <summary>
        ''' Exchanges one request object for one response object. What is sent and read back is
        ''' defined by those two types, not by this signature, so a change to the message means a
        ''' change to those types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/RenewSubscription", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function RenewSubscription(ByVal request As QlmService.RenewSubscriptionRequest) As QlmService.RenewSubscriptionResponse
        
        ''' <summary>
        ''' Is parameterless and returns nothing. It sits beside the request-object form of
        ''' RenewSubscription under a different Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/RenewSubscriptionHttp", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub RenewSubscriptionHttp()
        
        ''' <summary>
        ''' Has no parameters and no result. RenewMaintenancePlanEx further down is the form that
        ''' carries a request object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/RenewMaintenancePlan", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub RenewMaintenancePlan()
        
        ''' <summary>
        ''' Is an empty two-way exchange. The call either returns normally or throws, with no value
        ''' in between.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/EnableMaintenancePlan", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub EnableMaintenancePlan()
        
        ''' <summary>
        ''' Sends no data and receives none. A fault or transport error still reaches the caller as
        ''' an exception because the operation is not one-way.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/ReleaseLicenseHttp", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub ReleaseLicenseHttp()
        
        ''' <summary>
        ''' Has the same empty shape as ReleaseLicenseHttp. It has its own Action, so the server
        ''' routes it separately.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/RevokeLicenseHttp", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub RevokeLicenseHttp()
        
        ''' <summary>
        ''' Takes no arguments and returns nothing. GetLatestVersion further down is the form that
        ''' returns a response object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/GetLatestVersionHttp", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub GetLatestVersionHttp()
        
        ''' <summary>
        ''' Sends one request object and returns one response object. Its content lies in
        ''' RemoteLogEventRequest and RemoteLogEventResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/RemoteLogEvent", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function RemoteLogEvent(ByVal request As QlmService.RemoteLogEventRequest) As QlmService.RemoteLogEventResponse
        
        ''' <summary>
        ''' Follows the single request and single response pattern. The caller reads any result from
        ''' the members of TestUrlResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/TestUrl", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function TestUrl(ByVal request As QlmService.TestUrlRequest) As QlmService.TestUrlResponse
        
        ''' <summary>
        ''' Wraps its input and output in IssueActivationKeyRequest and IssueActivationKeyResponse.
        ''' IssueActivationKeyEx is a separate operation with its own message types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/IssueActivationKey", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function IssueActivationKey(ByVal request As QlmService.IssueActivationKeyRequest) As QlmService.IssueActivationKeyResponse
        
        ''' <summary>
        ''' Has its own request and response types, so its message can differ from
        ''' IssueActivationKey's even though the names are close.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/IssueActivationKeyEx", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function IssueActivationKeyEx(ByVal request As QlmService.IssueActivationKeyExRequest) As QlmService.IssueActivationKeyExResponse
        
        ''' <summary>
        ''' Exchanges CreateActivationKeyRequest for CreateActivationKeyResponse. The variants with
        ''' expiry dates below each have their own message types and Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/CreateActivationKey", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CreateActivationKey(ByVal request As QlmService.CreateActivationKeyRequest) As QlmService.CreateActivationKeyResponse
        
        ''' <summary>
        ''' Passes everything the server needs through CreateOrderRequest. Everything it returns
        ''' comes back in CreateOrderResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/CreateOrder", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CreateOrder(ByVal request As QlmService.CreateOrderRequest) As QlmService.CreateOrderResponse
        
        ''' <summary>
        ''' Is one of three numbered or plain expiry-date variants declared in a row. Each is bound
        ''' to its own Action string, so a request sent under one name is never handled as another.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/CreateActivationKeyWithExpiryDateEx3", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CreateActivationKeyWithExpiryDateEx3(ByVal request As QlmService.CreateActivationKeyWithExpiryDateEx3Request) As QlmService.CreateActivationKeyWithExpiryDateEx3Response
        
        ''' <summary>
        ''' Uses its own request and response types, distinct from those of the Ex3 and plain
        ''' variants beside it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/CreateActivationKeyWithExpiryDateEx2", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CreateActivationKeyWithExpiryDateEx2(ByVal request As QlmService.CreateActivationKeyWithExpiryDateEx2Request) As QlmService.CreateActivationKeyWithExpiryDateEx2Response
        
        ''' <summary>
        ''' Is the plain expiry-date form. Its request type is separate from the parameterless
        ''' GetActivationKeyWithExpiryDate operation declared near the top.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/CreateActivationKeyWithExpiryDate", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CreateActivationKeyWithExpiryDate(ByVal request As QlmService.CreateActivationKeyWithExpiryDateRequest) As QlmService.CreateActivationKeyWithExpiryDateResponse
        
        ''' <summary>
        ''' Sends UpdateOrderStatusRequest and reads UpdateOrderStatusResponse. It follows the same
        ''' message-object pattern as CreateOrder.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/UpdateOrderStatus", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function UpdateOrderStatus(ByVal request As QlmService.UpdateOrderStatusRequest) As QlmService.UpdateOrderStatusResponse
        
        ''' <summary>
        ''' Exchanges AddUserExRequest for AddUserExResponse. Its Action differs from AddUser's only
        ''' by the suffix, so both must stay exactly as the server expects.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/AddUserEx", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function AddUserEx(ByVal request As QlmService.AddUserExRequest) As QlmService.AddUserExResponse
        
        ''' <summary>
        ''' Has the same request and response shape as the other user operations next to it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/AddUser", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function AddUser(ByVal request As QlmService.AddUserRequest) As QlmService.AddUserResponse
        
        ''' <summary>
        ''' Takes and returns whole message objects, so fields can be added through
        ''' UpdateUserRequest without changing this signature.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/UpdateUser", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function UpdateUser(ByVal request As QlmService.UpdateUserRequest) As QlmService.UpdateUserResponse
        
        ''' <summary>
        ''' Wraps its input in DeleteUserRequest. Any status the server reports comes back only
        ''' through DeleteUserResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/DeleteUser", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function DeleteUser(ByVal request As QlmService.DeleteUserRequest) As QlmService.DeleteUserResponse
        
        ''' <summary>
        ''' Is the message-object form. The parameterless SubscribeToMailListHttp declared earlier
        ''' is a separate operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/SubscribeToMailList", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SubscribeToMailList(ByVal request As QlmService.SubscribeToMailListRequest) As QlmService.SubscribeToMailListResponse
        
        ''' <summary>
        ''' Exchanges request and response objects. The parameterless UpgradeLicense above shares
        ''' only part of the name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/UpgradeLicenseEx", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function UpgradeLicenseEx(ByVal request As QlmService.UpgradeLicenseExRequest) As QlmService.UpgradeLicenseExResponse
        
        ''' <summary>
        ''' Carries its data in ActivateKeyExRequest. It is separate from the parameterless
        ''' ActivateKey above.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/ActivateKeyEx", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ActivateKeyEx(ByVal request As QlmService.ActivateKeyExRequest) As QlmService.ActivateKeyExResponse
        
        ''' <summary>
        ''' Follows the request object and response object pattern, with types of its own.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/ActivateKeyForUser", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ActivateKeyForUser(ByVal request As QlmService.ActivateKeyForUserRequest) As QlmService.ActivateKeyForUserResponse
        
        ''' <summary>
        ''' LicenseManager's key check calls the client member of the same name. It treats the key
        ''' as confirmed only when the returned text parses as Boolean True, so any other text, a
        ''' fault or a failed channel leaves the licence at Demo.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/IsLicenseKeyValid", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function IsLicenseKeyValid(ByVal request As QlmService.IsLicenseKeyValidRequest) As QlmService.IsLicenseKeyValidResponse
        
        ''' <summary>
        ''' Sends IsOperationEnabledRequest and returns IsOperationEnabledResponse. The answer is
        ''' read from that response type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/IsOperationEnabled", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function IsOperationEnabled(ByVal request As QlmService.IsOperationEnabledRequest) As QlmService.IsOperationEnabledResponse
        
        ''' <summary>
        ''' Is the message-object counterpart to the parameterless RenewMaintenancePlan declared
        ''' above.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/RenewMaintenancePlanEx", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function RenewMaintenancePlanEx(ByVal request As QlmService.RenewMaintenancePlanExRequest) As QlmService.RenewMaintenancePlanExResponse
        
        ''' <summary>
        ''' Carries its changes in UpdateLicenseInfoRequest and its outcome in
        ''' UpdateLicenseInfoResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/UpdateLicenseInfo", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function UpdateLicenseInfo(ByVal request As QlmService.UpdateLicenseInfoRequest) As QlmService.UpdateLicenseInfoResponse
        
        ''' <summary>
        ''' Returns its result wrapped in GetMaintenancePlanRenewalDateResponse. The ByComputerKey
        ''' form below uses different message types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/GetMaintenancePlanRenewalDate", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetMaintenancePlanRenewalDate(ByVal request As QlmService.GetMaintenancePlanRenewalDateRequest) As QlmService.GetMaintenancePlanRenewalDateResponse
        
        ''' <summary>
        ''' Has request and response types distinct from GetMaintenancePlanRenewalDate, so the two
        ''' cannot share message objects.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/GetMaintenancePlanRenewalDateByComputerKey", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetMaintenancePlanRenewalDateByComputerKey(ByVal request As QlmService.GetMaintenancePlanRenewalDateByComputerKeyRequest) As QlmService.GetMaintenancePlanRenewalDateByComputerKeyResponse
        
        ''' <summary>
        ''' Exchanges SetMaintenancePlanRenewalDateRequest for its matching response type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/SetMaintenancePlanRenewalDate", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SetMaintenancePlanRenewalDate(ByVal request As QlmService.SetMaintenancePlanRenewalDateRequest) As QlmService.SetMaintenancePlanRenewalDateResponse
        
        ''' <summary>
        ''' Uses its own message types. CancelMaintenancePlanByFilter below is a separate operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/CancelMaintenancePlan", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CancelMaintenancePlan(ByVal request As QlmService.CancelMaintenancePlanRequest) As QlmService.CancelMaintenancePlanResponse
        
        ''' <summary>
        ''' Sends its filter inside CancelMaintenancePlanByFilterRequest, not as a direct parameter.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/CancelMaintenancePlanByFilter", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CancelMaintenancePlanByFilter(ByVal request As QlmService.CancelMaintenancePlanByFilterRequest) As QlmService.CancelMaintenancePlanByFilterResponse
        
        ''' <summary>
        ''' Follows the single request and single response object pattern.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/ReleaseKey", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ReleaseKey(ByVal request As QlmService.ReleaseKeyRequest) As QlmService.ReleaseKeyResponse
        
        ''' <summary>
        ''' Returns its data inside DownloadProductsResponse. The matching UploadProducts further
        ''' down sends data the other way through its own request type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/DownloadProducts", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function DownloadProducts(ByVal request As QlmService.DownloadProductsRequest) As QlmService.DownloadProductsResponse
        
        ''' <summary>
        ''' Has the same shape as DownloadProducts, with its own Action and message types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/DownloadAffiliates", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function DownloadAffiliates(ByVal request As QlmService.DownloadAffiliatesRequest) As QlmService.DownloadAffiliatesResponse
        
        ''' <summary>
        ''' Is the third download operation in the group, again with dedicated request and response
        ''' types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/DownloadECommerceProviders", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function DownloadECommerceProviders(ByVal request As QlmService.DownloadECommerceProvidersRequest) As QlmService.DownloadECommerceProvidersResponse
        
        ''' <summary>
        ''' Carries the uploaded content in UploadProductsRequest and reports back through
        ''' UploadProductsResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/UploadProducts", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function UploadProducts(ByVal request As QlmService.UploadProductsRequest) As QlmService.UploadProductsResponse
        
        ''' <summary>
        ''' Has the same message-object shape as UploadProducts.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/UploadAffiliates", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function UploadAffiliates(ByVal request As QlmService.UploadAffiliatesRequest) As QlmService.UploadAffiliatesResponse
        
        ''' <summary>
        ''' Is the third upload operation, with its own request and response types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/UploadECommerceProviders", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function UploadECommerceProviders(ByVal request As QlmService.UploadECommerceProvidersRequest) As QlmService.UploadECommerceProvidersResponse
        
        ''' <summary>
        ''' Exchanges DeleteLicenseRequest for DeleteLicenseResponse. The two delete variants below
        ''' each have their own types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/DeleteLicense", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function DeleteLicense(ByVal request As QlmService.DeleteLicenseRequest) As QlmService.DeleteLicenseResponse
        
        ''' <summary>
        ''' Uses message types separate from DeleteLicense and from the multiple-activation variant.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/DeleteSingleActivationKeyLicense", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function DeleteSingleActivationKeyLicense(ByVal request As QlmService.DeleteSingleActivationKeyLicenseRequest) As QlmService.DeleteSingleActivationKeyLicenseResponse
        
        ''' <summary>
        ''' Has its own Action and its own request and response types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/DeleteMultipleActivationsKeyLicense", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function DeleteMultipleActivationsKeyLicense(ByVal request As QlmService.DeleteMultipleActivationsKeyLicenseRequest) As QlmService.DeleteMultipleActivationsKeyLicenseResponse
        
        ''' <summary>
        ''' Sends ResolveIllegalComputerRequest and returns ResolveIllegalComputerResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/ResolveIllegalComputer", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ResolveIllegalComputer(ByVal request As QlmService.ResolveIllegalComputerRequest) As QlmService.ResolveIllegalComputerResponse
        
        ''' <summary>
        ''' Follows the same pattern as ResolveIllegalComputer but has a distinct Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/DeleteIllegalComputer", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function DeleteIllegalComputer(ByVal request As QlmService.DeleteIllegalComputerRequest) As QlmService.DeleteIllegalComputerResponse
        
        ''' <summary>
        ''' Wraps its arguments and result in EnableGenericRequest and EnableGenericResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/EnableGeneric", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function EnableGeneric(ByVal request As QlmService.EnableGenericRequest) As QlmService.EnableGenericResponse
        
        ''' <summary>
        ''' Returns its data inside GetLicenseInfoResponse. GetLicenseInfoSchema below is a separate
        ''' call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/GetLicenseInfo", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetLicenseInfo(ByVal request As QlmService.GetLicenseInfoRequest) As QlmService.GetLicenseInfoResponse
        
        ''' <summary>
        ''' Exchanges whole message objects, with the result read from GetCustomersInfoResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/GetCustomersInfo", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetCustomersInfo(ByVal request As QlmService.GetCustomersInfoRequest) As QlmService.GetCustomersInfoResponse
        
        ''' <summary>
        ''' Sends eFilter, dataSet and result. Because dataSet and result are ByRef, they travel in
        ''' both the request and the reply, and the call overwrites the caller's variables with the
        ''' reply's values.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/GetUserData", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub GetUserData(ByVal eFilter As String, ByRef dataSet As String, ByRef result As String)
        
        ''' <summary>
        ''' Has the same signature as GetUserData, so dataSet and result are both sent and replaced
        ''' from the reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/GetUserDataFromActivationLog", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub GetUserDataFromActivationLog(ByVal eFilter As String, ByRef dataSet As String, ByRef result As String)
        
        ''' <summary>
        ''' Uses the same in-and-out parameter pattern: the caller's dataSet and result variables
        ''' hold the server's values after a normal return.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/GetOrder", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub GetOrder(ByVal eFilter As String, ByRef dataSet As String, ByRef result As String)
        
        ''' <summary>
        ''' Adds eTable and filter as plain input parameters. dataSet and result still go out and
        ''' come back ByRef.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/GetDataSet", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub GetDataSet(ByVal eTable As String, ByVal filter As String, ByRef dataSet As String, ByRef result As String)
        
        ''' <summary>
        ''' Unlike the ByRef operations just above, it exchanges a single request object for a
        ''' single response object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/UpdateDataSet", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function UpdateDataSet(ByVal request As QlmService.UpdateDataSetRequest) As QlmService.UpdateDataSetResponse
        
        ''' <summary>
        ''' Returns its data inside GetCustomersEmailsResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/GetCustomersEmails", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetCustomersEmails(ByVal request As QlmService.GetCustomersEmailsRequest) As QlmService.GetCustomersEmailsResponse
        
        ''' <summary>
        ''' Is the schema counterpart to GetLicenseInfo, with its own message types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/GetLicenseInfoSchema", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetLicenseInfoSchema(ByVal request As QlmService.GetLicenseInfoSchemaRequest) As QlmService.GetLicenseInfoSchemaResponse
        
        ''' <summary>
        ''' Follows the request object and response object pattern, like GetLicenseInfoSchema.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/GetCustomersSchema", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetCustomersSchema(ByVal request As QlmService.GetCustomersSchemaRequest) As QlmService.GetCustomersSchemaResponse
        
        ''' <summary>
        ''' Has dedicated request and response types, as the other schema operations do.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/GetDataSetSchema", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetDataSetSchema(ByVal request As QlmService.GetDataSetSchemaRequest) As QlmService.GetDataSetSchemaResponse
        
        ''' <summary>
        ''' Sends ValidateDbConnectionRequest and reads the outcome from
        ''' ValidateDbConnectionResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/ValidateDbConnection", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ValidateDbConnection(ByVal request As QlmService.ValidateDbConnectionRequest) As QlmService.ValidateDbConnectionResponse
        
        ''' <summary>
        ''' Is one of four consecutive Validate operations, each with its own Action and message
        ''' types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/ValidateQlmDll", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ValidateQlmDll(ByVal request As QlmService.ValidateQlmDllRequest) As QlmService.ValidateQlmDllResponse
        
        ''' <summary>
        ''' Exchanges ValidateProductsXmlRequest for its matching response.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/ValidateProductsXml", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ValidateProductsXml(ByVal request As QlmService.ValidateProductsXmlRequest) As QlmService.ValidateProductsXmlResponse
        
        ''' <summary>
        ''' Has the same request and response shape as the Validate operations before it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/ValidateQlmProviders", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ValidateQlmProviders(ByVal request As QlmService.ValidateQlmProvidersRequest) As QlmService.ValidateQlmProvidersResponse
        
        ''' <summary>
        ''' Sends UpgradeDatabaseRequest and returns UpgradeDatabaseResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/UpgradeDatabase", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function UpgradeDatabase(ByVal request As QlmService.UpgradeDatabaseRequest) As QlmService.UpgradeDatabaseResponse
        
        ''' <summary>
        ''' Returns its data inside GetServerInfoResponse. GetServerInfoEx below uses separate
        ''' types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/GetServerInfo", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetServerInfo(ByVal request As QlmService.GetServerInfoRequest) As QlmService.GetServerInfoResponse
        
        ''' <summary>
        ''' Has message types distinct from GetServerInfo, so their responses cannot be used
        ''' interchangeably.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/GetServerInfoEx", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetServerInfoEx(ByVal request As QlmService.GetServerInfoExRequest) As QlmService.GetServerInfoExResponse
        
        ''' <summary>
        ''' Exchanges RegisterLicenseRequest for RegisterLicenseResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/RegisterLicense", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function RegisterLicense(ByVal request As QlmService.RegisterLicenseRequest) As QlmService.RegisterLicenseResponse
        
        ''' <summary>
        ''' Is the message-object counterpart to the parameterless GetLatestVersionHttp declared
        ''' earlier.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/GetLatestVersion", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetLatestVersion(ByVal request As QlmService.GetLatestVersionRequest) As QlmService.GetLatestVersionResponse
        
        ''' <summary>
        ''' Sends DeleteEventsRequest and returns DeleteEventsResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/DeleteEvents", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function DeleteEvents(ByVal request As QlmService.DeleteEventsRequest) As QlmService.DeleteEventsResponse
        
        ''' <summary>
        ''' Follows the request object and response object pattern, with types of its own.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/DeleteActivationAttempts", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function DeleteActivationAttempts(ByVal request As QlmService.DeleteActivationAttemptsRequest) As QlmService.DeleteActivationAttemptsResponse
        
        ''' <summary>
        ''' Exchanges PingRequest for PingResponse. Like every other operation here it is two-way,
        ''' so the caller waits for the reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/Ping", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function Ping(ByVal request As QlmService.PingRequest) As QlmService.PingResponse
        
        ''' <summary>
        ''' Returns its answer inside IsIllegalComputerResponse. It is a separate operation from
        ''' ResolveIllegalComputer and DeleteIllegalComputer above.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.interactive-studios.net/qlmweb/IsIllegalComputer", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function IsIllegalComputer(ByVal request As QlmService.IsIllegalComputerRequest) As QlmService.IsIllegalComputerResponse
    End Interface
End Namespace
