' Defines the SOAP message types for a subscription renewal call. QlmSoapHeader carries a culture
' name, user and password as ordered XML elements, keeps any extra XML attributes, and raises
' PropertyChanged from every setter so bound code can react. RenewSubscriptionRequest is a wrapped
' message named RenewSubscription. It places a QlmSoapHeader in the SOAP header and puts an
' activation key and an expiration date, in that order, in the body.
Namespace QlmService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb")>  _
    Public Class QlmSoapHeader
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private cultureNameField As String
        
        Private userField As String
        
        Private passwordField As String
        
        Private anyAttrField() As System.Xml.XmlAttribute
        
        ''' <summary>
        ''' The Order values 0, 1 and 2 fix the serialized element sequence as CultureName, User,
        ''' Password. Renumbering them changes the XML that is sent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property CultureName() As String
            Get
                Return Me.cultureNameField
            End Get
            Set
                Me.cultureNameField = value
                Me.RaisePropertyChanged("CultureName")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property User() As String
            Get
                Return Me.userField
            End Get
            Set
                Me.userField = value
                Me.RaisePropertyChanged("User")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
                Me.RaisePropertyChanged("Password")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlAnyAttribute gathers attributes on the header element that match no declared member.
        ''' Unrecognised attributes are therefore kept in this array rather than lost during
        ''' deserialization.
        ''' </summary>
        <System.Xml.Serialization.XmlAnyAttributeAttribute()>  _
        Public Property AnyAttr() As System.Xml.XmlAttribute()
            Get
                Return Me.anyAttrField
            End Get
            Set
                Me.anyAttrField = value
                Me.RaisePropertyChanged("AnyAttr")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Builds fresh event args naming the changed property. When no handler is attached,
        ''' RaiseEvent does nothing. Setters call this even when the value is unchanged, so
        ''' listeners can receive repeated notifications.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="RenewSubscription", WrapperNamespace:="http://www.interactive-studios.net/qlmweb", IsWrapped:=true)>  _
    Public Class RenewSubscriptionRequest
        
        ''' <summary>
        ''' MessageHeaderAttribute sends this object as a SOAP header block instead of as part of
        ''' the RenewSubscription body.
        ''' </summary>
        <System.ServiceModel.MessageHeaderAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb")>  _
        Public QlmSoapHeader As QlmSoapHeader
        
        ''' <summary>
        ''' Body Order 0 puts the key first inside the wrapper, ahead of expDate at Order 1.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=0)>  _
        Public eActivationKey As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://www.interactive-studios.net/qlmweb", Order:=1)>  _
        Public expDate As Date
        
        ''' <summary>
        ''' Leaves every member at its default: the header and key are Nothing, and expDate is
        ''' Date.MinValue.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal QlmSoapHeader As QlmSoapHeader, ByVal eActivationKey As String, ByVal expDate As Date)
            MyBase.New
            Me.QlmSoapHeader = QlmSoapHeader
            Me.eActivationKey = eActivationKey
            Me.expDate = expDate
        End Sub
    End Class
End Namespace
