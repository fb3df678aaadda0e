' Defines the data and message contracts a WCF client uses to ask a SOAP service about product
' updates. A request body carries a product key and version, the matching response body carries
' one Boolean, and clsUpdateInfo describes an update as a version, a description, a content URL
' and two string lists. Each request or response class holds a single Body object and is marked as
' an unwrapped message contract, so that body element becomes the SOAP body itself. All contracts
' share one XML namespace, and it must match the service for incoming elements to bind to these
' members.
Namespace ProductUpdatesService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="clsUpdateInfo", [Namespace]:="http://www.gartano.com/productupdatesservice/updates_v2"),  _
     System.SerializableAttribute()>  _
    Public Class clsUpdateInfo
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds any elements the service sends that this contract does not declare, so an instance
        ''' that is read and then sent back keeps them. NonSerialized leaves it out of the classic
        ''' Serializable formatting.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets Serializable deserialization accept an older stream that lacks this
        ''' field, leaving it Nothing. The same applies to the four fields below.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UpdateDescriptonField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UpdateVersionField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UpdateContentURLField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UpdateFilesField As ArrayOfString
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CRCFilesField As ArrayOfString
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' EmitDefaultValue false means a Nothing value is left out of the XML instead of being
        ''' written as nil. Members without Order are written first, alphabetically, so
        ''' UpdateDescripton comes before UpdateVersion, and then the Order 2, 3 and 4 members
        ''' follow. The wire element name is the property name as spelled, so renaming it changes
        ''' the XML.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property UpdateDescripton() As String
            Get
                Return Me.UpdateDescriptonField
            End Get
            Set
                ' The check compares references, not contents. Assigning a new string "1.2" over
                ' an existing but separate "1.2" still raises PropertyChanged, while assigning
                ' Nothing over Nothing does not.
                If (Object.ReferenceEquals(Me.UpdateDescriptonField, value) <> true) Then
                    Me.UpdateDescriptonField = value
                    Me.RaisePropertyChanged("UpdateDescripton")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property UpdateVersion() As String
            Get
                Return Me.UpdateVersionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UpdateVersionField, value) <> true) Then
                    Me.UpdateVersionField = value
                    Me.RaisePropertyChanged("UpdateVersion")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Order 2 places this element after the two unordered members and before UpdateFiles (3)
        ''' and CRCFiles (4).
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property UpdateContentURL() As String
            Get
                Return Me.UpdateContentURLField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UpdateContentURLField, value) <> true) Then
                    Me.UpdateContentURLField = value
                    Me.RaisePropertyChanged("UpdateContentURL")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Only replacing the whole list raises PropertyChanged. Adding to or removing from the
        ''' existing ArrayOfString in place leaves the reference unchanged and notifies no one.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property UpdateFiles() As ArrayOfString
            Get
                Return Me.UpdateFilesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UpdateFilesField, value) <> true) Then
                    Me.UpdateFilesField = value
                    Me.RaisePropertyChanged("UpdateFiles")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property CRCFiles() As ArrayOfString
            Get
                Return Me.CRCFilesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CRCFilesField, value) <> true) Then
                    Me.CRCFilesField = value
                    Me.RaisePropertyChanged("CRCFiles")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Sends the event with this instance as the sender and the wire property name as the
        ''' argument. RaiseEvent does nothing when no handler is attached, so no null check is
        ''' needed.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A string list whose XML form is an ArrayOfString element holding one &lt;string&gt; element
    ''' per entry, in list order. It inherits List(Of String), so all the usual list operations
    ''' apply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfString", [Namespace]:="http://www.gartano.com/productupdatesservice/updates_v2", ItemName:="string"),  _
     System.SerializableAttribute()>  _
    Public Class ArrayOfString
        Inherits System.Collections.Generic.List(Of String)
    End Class
    
    ''' <summary>
    ''' IsWrapped false means no wrapper element is added, so the Body member, named
    ''' IsProductUpdateAvailable, is the element placed directly in the SOAP body.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IsProductUpdateAvailableRequest
        
        ''' <summary>
        ''' The only body member. A Nothing Body produces an empty request body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IsProductUpdateAvailable", [Namespace]:="http://www.gartano.com/productupdatesservice/updates_v2", Order:=0)>  _
        Public Body As IsProductUpdateAvailableRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As IsProductUpdateAvailableRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.gartano.com/productupdatesservice/updates_v2")>  _
    Public Class IsProductUpdateAvailableRequestBody
        
        ''' <summary>
        ''' A Nothing productKey or productVersion is omitted from the XML rather than sent empty.
        ''' When both are present, the key is written before the version.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public productKey As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public productVersion As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Argument order matches the wire order: key first, then version.
        ''' </summary>
        Public Sub New(ByVal productKey As String, ByVal productVersion As String)
            MyBase.New
            Me.productKey = productKey
            Me.productVersion = productVersion
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class IsProductUpdateAvailableResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="IsProductUpdateAvailableResponse", [Namespace]:="http://www.gartano.com/productupdatesservice/updates_v2", Order:=0)>  _
        Public Body As IsProductUpdateAvailableResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As IsProductUpdateAvailableResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.gartano.com/productupdatesservice/updates_v2")>  _
    Public Class IsProductUpdateAvailableResponseBody
        
        ''' <summary>
        ''' Without EmitDefaultValue false, the Boolean is always written, False included. A body
        ''' built with the parameterless constructor reports False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public IsProductUpdateAvailableResult As Boolean
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal IsProductUpdateAvailableResult As Boolean)
            MyBase.New
            Me.IsProductUpdateAvailableResult = IsProductUpdateAvailableResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Follows the same unwrapped pattern as the other request classes, with the body element named
    ''' GetUpdateInformation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetUpdateInformationRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetUpdateInformation", [Namespace]:="http://www.gartano.com/productupdatesservice/updates_v2", Order:=0)>  _
        Public Body As GetUpdateInformationRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As GetUpdateInformationRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
End Namespace
