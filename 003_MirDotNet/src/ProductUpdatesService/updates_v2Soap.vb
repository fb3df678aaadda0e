' Defines the SOAP contract that a client proxy uses to ask a product-updates web service whether
' an update is available and to fetch that update's details. Each operation takes one request
' message object and returns one response message object.
Option Strict On
Option Explicit On


Namespace ProductUpdatesService
    
    ''' <summary>
    ''' ConfigurationName ties this contract to its endpoint entry in the application configuration,
    ''' so renaming it breaks endpoint lookup.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute([Namespace]:="http://updates.vendor.example/productupdatesservice/updates_v2", ConfigurationName:="ProductUpdatesService.updates_v2Soap")>  _
    Public Interface updates_v2Soap
        
        ''' <summary>
        ''' The two string pieces join into a single SOAP action value, and the split is only line
        ''' wrapping.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://updates.vendor.example/productupdatesservice/updates_v2/IsProductUpdateAvail"& _
            "able", ReplyAction:="*")>  _
        Function IsProductUpdateAvailable(ByVal request As Global.MirDotNet.ProductUpdatesService.IsProductUpdateAvailableRequest) As Global.MirDotNet.ProductUpdatesService.IsProductUpdateAvailableResponse
        
        ''' <summary>
        ''' The action follows the same service-namespace-plus-operation-name pattern, so the server
        ''' routes the request by it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://updates.vendor.example/productupdatesservice/updates_v2/GetUpdateInformation", ReplyAction:="*")>  _
        Function GetUpdateInformation(ByVal request As Global.MirDotNet.ProductUpdatesService.GetUpdateInformationRequest) As Global.MirDotNet.ProductUpdatesService.GetUpdateInformationResponse
        
    End Interface
    
End Namespace
