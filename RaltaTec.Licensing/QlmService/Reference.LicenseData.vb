' Defines the SOAP message contracts that a WCF client in the QlmService namespace uses to
' exchange license, customer, product, affiliate and data-set messages with a remote service. Each
' Request class sends a QlmSoapHeader in the SOAP header and its other fields as ordered body
' elements. Each Response class holds what comes back, and every one here includes a result
' string. Every class is wrapped, so its body members travel as child elements of one element
' named by WrapperName in the service's XML namespace. Those names, the namespace and the Order
' values together fix the XML shape the service expects.
Imports System.ComponentModel
Imports System.ServiceModel

Namespace QlmService
    
    ''' <summary>
    ''' Reply whose two body members arrive inside a DownloadECommerceProvidersResponse element.
    ''' DebuggerStepThrough makes the debugger step over its constructors. EditorBrowsable Advanced
    ''' can hide the type from IntelliSense member lists.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="DownloadECommerceProvidersResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class DownloadECommerceProvidersResponse
        
        ''' <summary>
        ''' Order 0 makes eProvidersXml the first child of the wrapper element. The member is a
        ''' String, so any XML it holds arrives as escaped text that the caller must parse, not as
        ''' structured elements.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eProvidersXml As String
        
        ''' <summary>
        ''' result comes second (Order 1). The serializer reads and writes body elements in Order
        ''' sequence, so swapping the two values changes the layout it expects.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public result As String
        
        ''' <summary>
        ''' Parameterless constructor that the serializer uses to create the object before it fills
        ''' fields from the incoming message. Until then both strings are Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Builds a reply with both body members set. The parameters follow the same order as the
        ''' Order values.
        ''' </summary>
        Public Sub New(ByVal eProvidersXml As String, ByVal result As String)
            MyBase.New
            Me.eProvidersXml = eProvidersXml
            Me.result = result
        End Sub
    End Class
    
    ''' <summary>
    ''' The body element of this message is named UploadProducts, not the class name, because only
    ''' WrapperName sets the wire name. Renaming the class leaves the XML unchanged, but editing
    ''' WrapperName or WrapperNamespace stops the element from matching what the service expects.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="UploadProducts", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class UploadProductsRequest
        
        ''' <summary>
        ''' MessageHeader puts QlmSoapHeader in the envelope header instead of the body. It
        ''' therefore takes no part in the body Order sequence and is written beside, not inside,
        ''' the UploadProducts element.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        ''' <summary>
        ''' First body child. Because it is a String, the product XML is escaped as text inside the
        ''' eProductsXml element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eProductsXml As String
        
        ''' <summary>
        ''' Date is a value type, so a request built with the parameterless constructor sends
        ''' Date.MinValue here unless the caller assigns it. Nothing in this class converts the
        ''' value to UTC, so the caller must supply it already in the intended form.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public updatedUtcDate As Date
        
        ''' <summary>
        ''' Used when the object is built empty. The header and eProductsXml stay Nothing and
        ''' updatedUtcDate keeps its default until they are assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets the header and both body members in one call. A caller using this form cannot leave
        ''' the header out.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eProductsXml As String, ByVal updatedUtcDate As Date)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eProductsXml = eProductsXml
            Me.updatedUtcDate = updatedUtcDate
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="UploadProductsResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class UploadProductsResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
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
    ''' Same shape as UploadProductsRequest, with eAffiliatesXml in place of eProductsXml. It holds
    ''' a header, a string and a Date, wrapped in an UploadAffiliates element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="UploadAffiliates", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class UploadAffiliatesRequest
        
        ''' <summary>
        ''' Written as a SOAP header element in the service's namespace, separate from the
        ''' UploadAffiliates body wrapper.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        ''' <summary>
        ''' The element name comes from the member name, so renaming this field renames the
        ''' eAffiliatesXml element on the wire.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eAffiliatesXml As String
        
        ''' <summary>
        ''' Second body child. As a value type it never serializes as Nothing. An unassigned value
        ''' goes out as Date.MinValue.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public updatedUtcDate As Date
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Fills all three fields. Parameter order matches header first, then the body Order
        ''' sequence.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eAffiliatesXml As String, ByVal updatedUtcDate As Date)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eAffiliatesXml = eAffiliatesXml
            Me.updatedUtcDate = updatedUtcDate
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply holding only result, which is the sole child of UploadAffiliatesResponse. Its Order of
    ''' 0 is therefore the only position.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="UploadAffiliatesResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class UploadAffiliatesResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public result As String
        
        ''' <summary>
        ''' Serializer entry point. result stays Nothing until the reply is read.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Lets client-side code or tests create a reply with a known result string.
        ''' </summary>
        Public Sub New(ByVal result As String)
            MyBase.New
            Me.result = result
        End Sub
    End Class
    
    ''' <summary>
    ''' Unlike the product and affiliate uploads, this request has no Date member. Inside an
    ''' UploadECommerceProviders element it carries only eProvidersXml, alongside the header.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="UploadECommerceProviders", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class UploadECommerceProvidersRequest
        
        ''' <summary>
        ''' Header part of the message, kept out of the body element list.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        ''' <summary>
        ''' The only body member, at Order 0. It uses the same element name as the eProvidersXml
        ''' field of DownloadECommerceProvidersResponse but sits under a different wrapper.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eProvidersXml As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets the header and the single body string together.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eProvidersXml As String)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eProvidersXml = eProvidersXml
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for the provider upload. Its one body member is result.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="UploadECommerceProvidersResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class UploadECommerceProvidersResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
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
    ''' Body carries a field name, a value and a Boolean flag inside a DeleteLicense element,
    ''' serialized as fieldName, eFieldValue, historyTable.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="DeleteLicense", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class DeleteLicenseRequest
        
        ''' <summary>
        ''' Sent in the SOAP header, so the three body members below keep their own 0 to 2
        ''' numbering.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public fieldName As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public eFieldValue As String
        
        ''' <summary>
        ''' historyTable is a Boolean, so a request made with the parameterless constructor sends
        ''' false unless the caller sets it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=2)>  _
        Public historyTable As Boolean
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns the header and the three body members in their Order sequence.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal fieldName As String, ByVal eFieldValue As String, ByVal historyTable As Boolean)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.fieldName = fieldName
            Me.eFieldValue = eFieldValue
            Me.historyTable = historyTable
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper named DeleteLicenseResponse. result is its only body element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="DeleteLicenseResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class DeleteLicenseResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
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
    ''' As an example, New DeleteSingleActivationKeyLicenseRequest(h, "A", "B", "C", True) sends h
    ''' in the header. The body is a DeleteSingleActivationKeyLicense element whose children are
    ''' fieldName A, eFieldValue B, computerId C and historyTable true, in that order.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="DeleteSingleActivationKeyLicense", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class DeleteSingleActivationKeyLicenseRequest
        
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public fieldName As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public eFieldValue As String
        
        ''' <summary>
        ''' computerId sits at Order 2, between eFieldValue and historyTable. Adding a member means
        ''' renumbering so the sequence still matches what the service reads.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=2)>  _
        Public computerId As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=3)>  _
        Public historyTable As Boolean
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Takes the values in the same order as the body elements, with the header first.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal fieldName As String, ByVal eFieldValue As String, ByVal computerId As String, ByVal historyTable As Boolean)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.fieldName = fieldName
            Me.eFieldValue = eFieldValue
            Me.computerId = computerId
            Me.historyTable = historyTable
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for the single-activation delete. Only result is carried.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="DeleteSingleActivationKeyLicenseResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class DeleteSingleActivationKeyLicenseResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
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
    ''' Has the same members, Order values and constructor as
    ''' DeleteSingleActivationKeyLicenseRequest. Only WrapperName differs, and so the name of the
    ''' body element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="DeleteMultipleActivationsKeyLicense", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class DeleteMultipleActivationsKeyLicenseRequest
        
        ''' <summary>
        ''' Header member, identical in placement to every other request here.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public fieldName As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public eFieldValue As String
        
        ''' <summary>
        ''' Order 2 again puts computerId after eFieldValue and before historyTable, mirroring the
        ''' single-activation request.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=2)>  _
        Public computerId As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=3)>  _
        Public historyTable As Boolean
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets all five fields. Because this signature matches the single-activation request's
        ''' constructor, passing arguments to the wrong class still compiles.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal fieldName As String, ByVal eFieldValue As String, ByVal computerId As String, ByVal historyTable As Boolean)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.fieldName = fieldName
            Me.eFieldValue = eFieldValue
            Me.computerId = computerId
            Me.historyTable = historyTable
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapped in DeleteMultipleActivationsKeyLicenseResponse, with result as its only child.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="DeleteMultipleActivationsKeyLicenseResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class DeleteMultipleActivationsKeyLicenseResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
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
    ''' Carries activationKey and computerKey as plain strings, in that order, inside a
    ''' ResolveIllegalComputer element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ResolveIllegalComputer", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class ResolveIllegalComputerRequest
        
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        ''' <summary>
        ''' Order 0, so activationKey is written before computerKey.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public activationKey As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public computerKey As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns the header, then the two keys in body order.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal activationKey As String, ByVal computerKey As String)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.activationKey = activationKey
            Me.computerKey = computerKey
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for ResolveIllegalComputer. result is its only body element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="ResolveIllegalComputerResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class ResolveIllegalComputerResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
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
    ''' Smallest request body here: a single eId string in a DeleteIllegalComputer element, plus the
    ''' header.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="DeleteIllegalComputer", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class DeleteIllegalComputerRequest
        
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        ''' <summary>
        ''' eId is a String, so whatever the caller passes is sent as text with no format check in
        ''' this class.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eId As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets the header and eId together.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eId As String)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eId = eId
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for DeleteIllegalComputer, carrying only result.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="DeleteIllegalComputerResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class DeleteIllegalComputerResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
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
    ''' Body holds fieldName, eFieldValue and a Boolean enable inside an EnableGeneric element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="EnableGeneric", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class EnableGenericRequest
        
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public fieldName As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public eFieldValue As String
        
        ''' <summary>
        ''' enable defaults to False. An object built empty, with only the two strings set,
        ''' therefore sends enable as false.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=2)>  _
        Public enable As Boolean
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Passing enable explicitly through this constructor avoids relying on that False default.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal fieldName As String, ByVal eFieldValue As String, ByVal enable As Boolean)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.fieldName = fieldName
            Me.eFieldValue = eFieldValue
            Me.enable = enable
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for EnableGeneric, carrying only result.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="EnableGenericResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class EnableGenericResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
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
    ''' Has the most body members of any request here: fieldName, fieldOperator, fieldValue,
    ''' historyTable and dataSet, at Orders 0 to 4, inside a GetLicenseInfo element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetLicenseInfo", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class GetLicenseInfoRequest
        
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public fieldName As String
        
        ''' <summary>
        ''' fieldOperator is a free String placed between the field name and the value. This class
        ''' does not restrict its content.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public fieldOperator As String
        
        ''' <summary>
        ''' This request names the member fieldValue, while the delete and enable requests use
        ''' eFieldValue. The element name follows the member name, so the two spellings are
        ''' different XML elements and are not interchangeable.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=2)>  _
        Public fieldValue As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=3)>  _
        Public historyTable As Boolean
        
        ''' <summary>
        ''' dataSet is also sent in the request, as the last body child, and a dataSet member comes
        ''' back in the response.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=4)>  _
        Public dataSet As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Takes six arguments in header-then-Order sequence. Getting fieldOperator and fieldValue
        ''' swapped still compiles because both are String.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal fieldName As String, ByVal fieldOperator As String, ByVal fieldValue As String, ByVal historyTable As Boolean, ByVal dataSet As String)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.fieldName = fieldName
            Me.fieldOperator = fieldOperator
            Me.fieldValue = fieldValue
            Me.historyTable = historyTable
            Me.dataSet = dataSet
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply with dataSet first (Order 0) and result second (Order 1), inside
    ''' GetLicenseInfoResponse.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetLicenseInfoResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class GetLicenseInfoResponse
        
        ''' <summary>
        ''' Returned as a String, so callers receive any data-set content as text to load or parse
        ''' themselves.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public dataSet As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public result As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameter order matches the Order values: dataSet, then result.
        ''' </summary>
        Public Sub New(ByVal dataSet As String, ByVal result As String)
            MyBase.New
            Me.dataSet = dataSet
            Me.result = result
        End Sub
    End Class
    
    ''' <summary>
    ''' Similar to GetLicenseInfoRequest but without historyTable, and its first member is named
    ''' eFieldName rather than fieldName, so the XML element name differs too.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetCustomersInfo", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class GetCustomersInfoRequest
        
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        ''' <summary>
        ''' Order 0. The element is eFieldName because no explicit Name is given on the attribute.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eFieldName As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public fieldOperator As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=2)>  _
        Public fieldValue As String
        
        ''' <summary>
        ''' dataSet is the last of four body members here, at Order 3, not 4 as in
        ''' GetLicenseInfoRequest.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=3)>  _
        Public dataSet As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Five arguments: the header, then the four body strings in Order sequence.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eFieldName As String, ByVal fieldOperator As String, ByVal fieldValue As String, ByVal dataSet As String)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eFieldName = eFieldName
            Me.fieldOperator = fieldOperator
            Me.fieldValue = fieldValue
            Me.dataSet = dataSet
        End Sub
    End Class
    
    ''' <summary>
    ''' Same shape as GetLicenseInfoResponse, with dataSet then result, under the
    ''' GetCustomersInfoResponse wrapper.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetCustomersInfoResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class GetCustomersInfoResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public dataSet As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public result As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Builds a reply with dataSet first, matching its Order 0.
        ''' </summary>
        Public Sub New(ByVal dataSet As String, ByVal result As String)
            MyBase.New
            Me.dataSet = dataSet
            Me.result = result
        End Sub
    End Class
    
    ''' <summary>
    ''' The only request here that carries binary data: eTable as a string and compressedDataSet as
    ''' a byte array, inside an UpdateDataSet element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="UpdateDataSet", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class UpdateDataSetRequest
        
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eTable As String
        
        ''' <summary>
        ''' The bytes travel as base64 text. The XmlElement attribute marks them as base64Binary for
        ''' XmlSerializer. Every 3 bytes become 4 characters, so a 300-byte array is sent as 400
        ''' characters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=1), _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> _
        Public compressedDataSet() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The assignment stores the caller's array reference, not a copy. Changing that array
        ''' after construction but before sending changes what is sent.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eTable As String, ByVal compressedDataSet() As Byte)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eTable = eTable
            Me.compressedDataSet = compressedDataSet
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for UpdateDataSet, with result as its only body element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="UpdateDataSetResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class UpdateDataSetResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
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
    ''' Body holds eTable and filter strings inside a GetCustomersEmails element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetCustomersEmails", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class GetCustomersEmailsRequest
        
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eTable As String
        
        ''' <summary>
        ''' filter is a plain String at Order 1, written after eTable. This class places no limit on
        ''' its content.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public filter As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets the header, then eTable and filter in body order.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eTable As String, ByVal filter As String)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eTable = eTable
            Me.filter = filter
        End Sub
    End Class
    
    ''' <summary>
    ''' Returns dataSet before result, in the same order as the other data-returning replies here.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetCustomersEmailsResponse", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class GetCustomersEmailsResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public dataSet As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public result As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameter order mirrors the Order values: dataSet at 0, result at 1.
        ''' </summary>
        Public Sub New(ByVal dataSet As String, ByVal result As String)
            MyBase.New
            Me.dataSet = dataSet
            Me.result = result
        End Sub
    End Class
    
    ''' <summary>
    ''' Sends only the header and a dataSet string, inside a GetLicenseInfoSchema element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetLicenseInfoSchema", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class GetLicenseInfoSchemaRequest
        
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        ''' <summary>
        ''' Its only body member, at Order 0. It is named dataSet like the members of the license
        ''' and customer queries, so it produces an element of the same name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public dataSet As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets the header and the single dataSet string together.
        ''' </summary>
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal dataSet As String)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.dataSet = dataSet
        End Sub
    End Class
    
End Namespace
