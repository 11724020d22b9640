' Defines the client-side WCF service contract for a SOAP licensing web service, covering six
' operations for page layouts, demo and full licences, and error logging. Each operation takes one
' request message object and returns one response message object. Each operation is declared
' twice: once as a blocking call, and once as a Begin/End pair for asynchronous use. A caller
' starts with Begin, which returns an IAsyncResult, then passes that same result to End to obtain
' the response.
Option Strict On
Option Explicit On


Namespace OnlineLicenceRef
    
    ''' <summary>
    ''' ConfigurationName is the key a client endpoint in configuration uses to bind to this
    ''' contract; Namespace sets the XML namespace of the exchanged SOAP messages.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(Namespace:="http://gartetec.com/", ConfigurationName:="OnlineLicenceRef.OnlineLicenceWSSoap")>  _
    Public Interface OnlineLicenceWSSoap
        
        ''' <summary>
        ''' Each Action is the contract namespace followed by the operation name, which the SOAP
        ''' message carries to route the call; ReplyAction "*" accepts a reply with any action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://gartetec.com/saveMiseEnPage", ReplyAction:="*")>  _
        Function saveMiseEnPage(ByVal request As saveMiseEnPageRequest) As saveMiseEnPageResponse
        
        ''' <summary>
        ''' AsyncPattern true makes this Begin method and the End method after it one asynchronous
        ''' form of the same operation, sharing its Action rather than defining a new one.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://gartetec.com/saveMiseEnPage", ReplyAction:="*")>  _
        Function BeginsaveMiseEnPage(ByVal request As saveMiseEnPageRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        ''' <summary>
        ''' End has no attribute of its own; WCF pairs it with its Begin method by name and returns
        ''' the response for the IAsyncResult that Begin produced.
        ''' </summary>
        Function EndsaveMiseEnPage(ByVal result As System.IAsyncResult) As saveMiseEnPageResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://gartetec.com/getMiseEnPage", ReplyAction:="*")>  _
        Function getMiseEnPage(ByVal request As getMiseEnPageRequest) As getMiseEnPageResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://gartetec.com/getMiseEnPage", ReplyAction:="*")>  _
        Function BegingetMiseEnPage(ByVal request As getMiseEnPageRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndgetMiseEnPage(ByVal result As System.IAsyncResult) As getMiseEnPageResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://gartetec.com/getLicenceDemo", ReplyAction:="*")>  _
        Function getLicenceDemo(ByVal request As getLicenceDemoRequest) As getLicenceDemoResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://gartetec.com/getLicenceDemo", ReplyAction:="*")>  _
        Function BegingetLicenceDemo(ByVal request As getLicenceDemoRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndgetLicenceDemo(ByVal result As System.IAsyncResult) As getLicenceDemoResponse
        
        ''' <summary>
        ''' The V2 operation has its own Action and message types, so it is a separate operation on
        ''' the wire from getLicenceDemo.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://gartetec.com/getLicenceDemoV2", ReplyAction:="*")>  _
        Function getLicenceDemoV2(ByVal request As getLicenceDemoV2Request) As getLicenceDemoV2Response
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://gartetec.com/getLicenceDemoV2", ReplyAction:="*")>  _
        Function BegingetLicenceDemoV2(ByVal request As getLicenceDemoV2Request, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndgetLicenceDemoV2(ByVal result As System.IAsyncResult) As getLicenceDemoV2Response
        
        ''' <summary>
        ''' logError is not marked one-way, so it is request-reply like the rest, and a synchronous
        ''' call waits for the service's response.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://gartetec.com/logError", ReplyAction:="*")>  _
        Function logError(ByVal request As logErrorRequest) As logErrorResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://gartetec.com/logError", ReplyAction:="*")>  _
        Function BeginlogError(ByVal request As logErrorRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndlogError(ByVal result As System.IAsyncResult) As logErrorResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://gartetec.com/getLicence", ReplyAction:="*")>  _
        Function getLicence(ByVal request As getLicenceRequest) As getLicenceResponse
        
        <System.ServiceModel.OperationContractAttribute(AsyncPattern:=true, Action:="http://gartetec.com/getLicence", ReplyAction:="*")>  _
        Function BegingetLicence(ByVal request As getLicenceRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        
        Function EndgetLicence(ByVal result As System.IAsyncResult) As getLicenceResponse
    End Interface
    
End Namespace
