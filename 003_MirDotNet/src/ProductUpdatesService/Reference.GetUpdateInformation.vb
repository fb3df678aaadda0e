' Defines the message types and the client proxy for a SOAP product-updates service, built on WCF
' data and message contracts. A caller passes a product key and version to a convenience method on
' updates_v2SoapClient. That method wraps them in a request message, sends it through the channel
' that ClientBase supplies, and unwraps the response body to return either a clsUpdateInfo result
' or a Boolean availability flag. The Order values and namespaces on the contract attributes
' decide the XML the serializer writes and reads, so they must match what the service expects.
Option Strict On
Option Explicit On

Imports System.Runtime.Serialization

Namespace ProductUpdatesService
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.gartano.com/productupdatesservice/updates_v2")>  _
    Public Class GetUpdateInformationRequestBody
        
        ''' <summary>
        ''' With EmitDefaultValue false, a Nothing key is left out of the XML rather than sent as an
        ''' empty or nil element; Order 0 keeps it ahead of productVersion.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public productKey As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public productVersion As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal productKey As String, ByVal productVersion As String)
            MyBase.New
            Me.productKey = productKey
            Me.productVersion = productVersion
        End Sub
    End Class
    
    ''' <summary>
    ''' IsWrapped false means the SOAP body holds the element named on the Body member directly,
    ''' with no extra wrapper element around it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetUpdateInformationResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetUpdateInformationResponse", Namespace:="http://www.gartano.com/productupdatesservice/updates_v2", Order:=0)>  _
        Public Body As GetUpdateInformationResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As GetUpdateInformationResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute(Namespace:="http://www.gartano.com/productupdatesservice/updates_v2")>  _
    Public Class GetUpdateInformationResponseBody
        
        ''' <summary>
        ''' If the service leaves this element out, the field stays Nothing after deserialization,
        ''' so the string overload of GetUpdateInformation can return Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetUpdateInformationResult As clsUpdateInfo
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetUpdateInformationResult As clsUpdateInfo)
            MyBase.New
            Me.GetUpdateInformationResult = GetUpdateInformationResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class updates_v2SoapClient
        Inherits System.ServiceModel.ClientBase(Of MirDotNet.ProductUpdatesService.updates_v2Soap)
        Implements MirDotNet.ProductUpdatesService.updates_v2Soap
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The endpoint name selects a client endpoint from application configuration, and a
        ''' remoteAddress given with it replaces that endpoint's configured address.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function IsProductUpdateAvailable(ByVal request As MirDotNet.ProductUpdatesService.IsProductUpdateAvailableRequest) As MirDotNet.ProductUpdatesService.IsProductUpdateAvailableResponse Implements MirDotNet.ProductUpdatesService.updates_v2Soap.IsProductUpdateAvailable
            ' Sends the fully built request message over the ClientBase channel; both string
            ' overloads reach the service through this method.
            Return MyBase.Channel.IsProductUpdateAvailable(request)
        End Function
        
        Public Function IsProductUpdateAvailable(ByVal productKey As String, ByVal productVersion As String) As Boolean
            Dim inValue As MirDotNet.ProductUpdatesService.IsProductUpdateAvailableRequest = New MirDotNet.ProductUpdatesService.IsProductUpdateAvailableRequest()
            inValue.Body = New MirDotNet.ProductUpdatesService.IsProductUpdateAvailableRequestBody()
            inValue.Body.productKey = productKey
            inValue.Body.productVersion = productVersion
            ' The cast to the interface makes this call resolve to the message-level
            ' implementation above instead of to this two-string overload.
            Dim retVal As MirDotNet.ProductUpdatesService.IsProductUpdateAvailableResponse = CType(Me,MirDotNet.ProductUpdatesService.updates_v2Soap).IsProductUpdateAvailable(inValue)
            ' retVal.Body is used without a check, so a response whose body is Nothing throws
            ' NullReferenceException here.
            Return retVal.Body.IsProductUpdateAvailableResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function GetUpdateInformation(ByVal request As MirDotNet.ProductUpdatesService.GetUpdateInformationRequest) As MirDotNet.ProductUpdatesService.GetUpdateInformationResponse Implements MirDotNet.ProductUpdatesService.updates_v2Soap.GetUpdateInformation
            Return MyBase.Channel.GetUpdateInformation(request)
        End Function
        
        Public Function GetUpdateInformation(ByVal productKey As String, ByVal productVersion As String) As MirDotNet.ProductUpdatesService.clsUpdateInfo
            Dim inValue As MirDotNet.ProductUpdatesService.GetUpdateInformationRequest = New MirDotNet.ProductUpdatesService.GetUpdateInformationRequest()
            inValue.Body = New MirDotNet.ProductUpdatesService.GetUpdateInformationRequestBody()
            inValue.Body.productKey = productKey
            inValue.Body.productVersion = productVersion
            ' Same route as the availability check: the request is built here, then sent through
            ' the interface implementation that forwards it to the channel.
            Dim retVal As MirDotNet.ProductUpdatesService.GetUpdateInformationResponse = CType(Me,MirDotNet.ProductUpdatesService.updates_v2Soap).GetUpdateInformation(inValue)
            Return retVal.Body.GetUpdateInformationResult
        End Function
    End Class
End Namespace
