' Exposes a SOAP licensing service as a client class built on the WCF ClientBase, with six
' operations: saveMiseEnPage, getMiseEnPage, getLicenceDemo, getLicenceDemoV2, logError and
' getLicence. Each operation can be called three ways: synchronously, through a Begin/End pair, or
' through an Async method that raises a Completed event. The synchronous and Begin methods pack
' their plain arguments into a request message and its Body. The message then goes through the
' interface to the base class's channel, and the string result is read back out of the response
' Body. For the event-based path, each Async method lazily caches three delegates per operation
' and hands them to InvokeAsync. InvokeAsync then drives them in a fixed order: the OnBegin
' unpacker, the OnEnd result packer, and the Completed callback that raises the public event.
Option Strict On
Option Explicit On

Imports System
Imports System.Diagnostics
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.ServiceModel


Namespace OnlineLicenceRef
    
    ''' <summary>
    ''' Every contract member passes straight to MyBase.Channel, so connection setup, serialization
    ''' and faults come from the base class and its binding. DebuggerStepThrough makes the debugger
    ''' step over these methods rather than into them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class OnlineLicenceWSSoapClient
        Inherits System.ServiceModel.ClientBase(Of Gartetec.OnlineLicenceRef.OnlineLicenceWSSoap)
        Implements Gartetec.OnlineLicenceRef.OnlineLicenceWSSoap
        
        ''' <summary>
        ''' Begin step for saveMiseEnPageAsync, set on its first call and reused afterwards, so
        ''' repeated async calls share one delegate instance instead of allocating new ones.
        ''' </summary>
        Private onBeginsaveMiseEnPageDelegate As BeginOperationDelegate
        
        ''' <summary>
        ''' End step that InvokeAsync calls once the request completes, to turn the IAsyncResult
        ''' into an object array of results.
        ''' </summary>
        Private onEndsaveMiseEnPageDelegate As EndOperationDelegate
        
        ''' <summary>
        ''' Callback that InvokeAsync posts back, through the caller's captured synchronization
        ''' context, to raise saveMiseEnPageCompleted.
        ''' </summary>
        Private onsaveMiseEnPageCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same begin/end/completed trio as above, here serving getMiseEnPageAsync.
        ''' </summary>
        Private onBegingetMiseEnPageDelegate As BeginOperationDelegate
        
        Private onEndgetMiseEnPageDelegate As EndOperationDelegate
        
        Private ongetMiseEnPageCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate trio serving getLicenceDemoAsync; each field stays Nothing until that Async
        ''' method is first called.
        ''' </summary>
        Private onBegingetLicenceDemoDelegate As BeginOperationDelegate
        
        Private onEndgetLicenceDemoDelegate As EndOperationDelegate
        
        Private ongetLicenceDemoCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate trio serving getLicenceDemoV2Async, whose begin step unpacks seven values
        ''' rather than three.
        ''' </summary>
        Private onBegingetLicenceDemoV2Delegate As BeginOperationDelegate
        
        Private onEndgetLicenceDemoV2Delegate As EndOperationDelegate
        
        Private ongetLicenceDemoV2CompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate trio serving logErrorAsync; its end step yields no result array.
        ''' </summary>
        Private onBeginlogErrorDelegate As BeginOperationDelegate
        
        Private onEndlogErrorDelegate As EndOperationDelegate
        
        Private onlogErrorCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate trio serving getLicenceAsync.
        ''' </summary>
        Private onBegingetLicenceDelegate As BeginOperationDelegate
        
        Private onEndgetLicenceDelegate As EndOperationDelegate
        
        Private ongetLicenceCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Uses the endpoint for this contract found in the application configuration; the base
        ''' class fails if it cannot pick a single matching endpoint.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects a named endpoint element from configuration, with its binding and address.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes binding settings from the named configuration endpoint but sends to the given
        ''' address string instead of the configured one.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but the address comes as an EndpointAddress, which can also
        ''' carry identity and headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely in code, with no configuration lookup; both binding and
        ''' address must be supplied.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Raised after saveMiseEnPageAsync finishes, whether it succeeded, failed or was
        ''' cancelled; handlers check Error before reading the result.
        ''' </summary>
        Public Event saveMiseEnPageCompleted As System.EventHandler(Of saveMiseEnPageCompletedEventArgs)
        
        Public Event getMiseEnPageCompleted As System.EventHandler(Of getMiseEnPageCompletedEventArgs)
        
        Public Event getLicenceDemoCompleted As System.EventHandler(Of getLicenceDemoCompletedEventArgs)
        
        Public Event getLicenceDemoV2Completed As System.EventHandler(Of getLicenceDemoV2CompletedEventArgs)
        
        ''' <summary>
        ''' Carries only Error, Cancelled and UserState, because logError returns no value.
        ''' </summary>
        Public Event logErrorCompleted As System.EventHandler(Of System.ComponentModel.AsyncCompletedEventArgs)
        
        Public Event getLicenceCompleted As System.EventHandler(Of getLicenceCompletedEventArgs)
        
        ''' <summary>
        ''' Message-contract form: sends the whole request wrapper and returns the whole response
        ''' wrapper. EditorBrowsable Advanced hides it from default IntelliSense in favour of the
        ''' flat overload.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function saveMiseEnPage(ByVal request As saveMiseEnPageRequest) As saveMiseEnPageResponse Implements OnlineLicenceWSSoap.saveMiseEnPage
            Return MyBase.Channel.saveMiseEnPage(request)
        End Function
        
        ''' <summary>
        ''' Flat synchronous call: builds a request and its Body from the three strings, sends it,
        ''' and blocks until the response returns. The value handed back is the saveMiseEnPageResult
        ''' field of the response Body.
        ''' </summary>
        Public Function saveMiseEnPage(ByVal nomUsager As String, ByVal motPasse As String, ByVal xmlMiseEnPage As String) As String
            Dim inValue As saveMiseEnPageRequest = New saveMiseEnPageRequest()
            inValue.Body = New saveMiseEnPageRequestBody()
            inValue.Body.nomUsager = nomUsager
            inValue.Body.motPasse = motPasse
            inValue.Body.xmlMiseEnPage = xmlMiseEnPage
            ' The cast routes the call through the interface, so it reaches the contract
            ' implementation above instead of resolving to this same overload.
            Dim retVal As saveMiseEnPageResponse = CType(Me,OnlineLicenceWSSoap).saveMiseEnPage(inValue)
            Return retVal.Body.saveMiseEnPageResult
        End Function
        
        ''' <summary>
        ''' Starts the request without blocking. The returned IAsyncResult must later go to the End
        ''' method of the same operation.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginsaveMiseEnPage(ByVal request As saveMiseEnPageRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements OnlineLicenceWSSoap.BeginsaveMiseEnPage
            Return MyBase.Channel.BeginsaveMiseEnPage(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Flat Begin form: packs the arguments exactly as the synchronous call does, then starts
        ''' the call through the interface. The callback and asyncState pass through untouched.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginsaveMiseEnPage(ByVal nomUsager As String, ByVal motPasse As String, ByVal xmlMiseEnPage As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As saveMiseEnPageRequest = New saveMiseEnPageRequest()
            inValue.Body = New saveMiseEnPageRequestBody()
            inValue.Body.nomUsager = nomUsager
            inValue.Body.motPasse = motPasse
            inValue.Body.xmlMiseEnPage = xmlMiseEnPage
            Return CType(Me,OnlineLicenceWSSoap).BeginsaveMiseEnPage(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The End method that implements the interface carries this longer name. A flat
        ''' EndsaveMiseEnPage has the same parameter list and differs only in return type, which
        ''' overloading does not allow.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function OnlineLicenceRef_OnlineLicenceWSSoap_EndsaveMiseEnPage(ByVal result As System.IAsyncResult) As saveMiseEnPageResponse Implements OnlineLicenceWSSoap.EndsaveMiseEnPage
            Return MyBase.Channel.EndsaveMiseEnPage(result)
        End Function
        
        ''' <summary>
        ''' Finishes a call started by either BeginsaveMiseEnPage overload. Through the interface it
        ''' reaches the prefixed End method, and it unwraps the result string from the response
        ''' Body. Any fault from the call surfaces when this method runs.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndsaveMiseEnPage(ByVal result As System.IAsyncResult) As String
            Dim retVal As saveMiseEnPageResponse = CType(Me,OnlineLicenceWSSoap).EndsaveMiseEnPage(result)
            Return retVal.Body.saveMiseEnPageResult
        End Function
        
        ''' <summary>
        ''' Begin step for InvokeAsync. The array indices must match the order in which
        ''' saveMiseEnPageAsync builds its array: 0 is nomUsager, 1 is motPasse, 2 is xmlMiseEnPage.
        ''' </summary>
        Private Function OnBeginsaveMiseEnPage(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim nomUsager As String = CType(inValues(0),String)
            Dim motPasse As String = CType(inValues(1),String)
            Dim xmlMiseEnPage As String = CType(inValues(2),String)
            Return Me.BeginsaveMiseEnPage(nomUsager, motPasse, xmlMiseEnPage, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the single result string in a one-element array. That array is what the Completed
        ''' event args later receive as Results.
        ''' </summary>
        Private Function OnEndsaveMiseEnPage(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndsaveMiseEnPage(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Runs as the posted callback; state is the InvokeAsyncCompletedEventArgs that the base
        ''' class built from the end step's outcome.
        ''' </summary>
        Private Sub OnsaveMiseEnPageCompleted(ByVal state As Object)
            ' The event's hidden backing field is Nothing while no handler is attached; in that
            ' case the outcome is dropped without building event args.
            If (Not (Me.saveMiseEnPageCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Gartetec.OnlineLicenceRef.OnlineLicenceWSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Gartetec.OnlineLicenceRef.OnlineLicenceWSSoap).InvokeAsyncCompletedEventArgs)
                ' Copies results, error, cancellation and the caller's userState into the typed
                ' args, so a handler can match the event to the call that caused it.
                RaiseEvent saveMiseEnPageCompleted(Me, New saveMiseEnPageCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState, so handlers cannot tell
        ''' concurrent calls of this kind apart by state.
        ''' </summary>
        Public Overloads Sub saveMiseEnPageAsync(ByVal nomUsager As String, ByVal motPasse As String, ByVal xmlMiseEnPage As String)
            Me.saveMiseEnPageAsync(nomUsager, motPasse, xmlMiseEnPage, Nothing)
        End Sub
        
        ''' <summary>
        ''' Fills any delegate field still Nothing, then hands the request to the base class. The
        ''' method returns at once, and the outcome arrives later only through
        ''' saveMiseEnPageCompleted.
        ''' </summary>
        Public Overloads Sub saveMiseEnPageAsync(ByVal nomUsager As String, ByVal motPasse As String, ByVal xmlMiseEnPage As String, ByVal userState As Object)
            If (Me.onBeginsaveMiseEnPageDelegate Is Nothing) Then
                Me.onBeginsaveMiseEnPageDelegate = AddressOf Me.OnBeginsaveMiseEnPage
            End If
            If (Me.onEndsaveMiseEnPageDelegate Is Nothing) Then
                Me.onEndsaveMiseEnPageDelegate = AddressOf Me.OnEndsaveMiseEnPage
            End If
            If (Me.onsaveMiseEnPageCompletedDelegate Is Nothing) Then
                Me.onsaveMiseEnPageCompletedDelegate = AddressOf Me.OnsaveMiseEnPageCompleted
            End If
            ' The argument array built here is what OnBeginsaveMiseEnPage indexes, so its order
            ' and length must stay in step with that method.
            MyBase.InvokeAsync(Me.onBeginsaveMiseEnPageDelegate, New Object() {nomUsager, motPasse, xmlMiseEnPage}, Me.onEndsaveMiseEnPageDelegate, Me.onsaveMiseEnPageCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Message-contract form of getMiseEnPage; sends the request wrapper unchanged over the
        ''' channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getMiseEnPage(ByVal request As getMiseEnPageRequest) As getMiseEnPageResponse Implements OnlineLicenceWSSoap.getMiseEnPage
            Return MyBase.Channel.getMiseEnPage(request)
        End Function
        
        ''' <summary>
        ''' Flat synchronous form: sends nomUsager, motPasse and md5CurrentMiseEnPage, then returns
        ''' the getMiseEnPageResult field of the response Body.
        ''' </summary>
        Public Function getMiseEnPage(ByVal nomUsager As String, ByVal motPasse As String, ByVal md5CurrentMiseEnPage As String) As String
            Dim inValue As getMiseEnPageRequest = New getMiseEnPageRequest()
            inValue.Body = New getMiseEnPageRequestBody()
            inValue.Body.nomUsager = nomUsager
            inValue.Body.motPasse = motPasse
            inValue.Body.md5CurrentMiseEnPage = md5CurrentMiseEnPage
            Dim retVal As getMiseEnPageResponse = CType(Me,OnlineLicenceWSSoap).getMiseEnPage(inValue)
            Return retVal.Body.getMiseEnPageResult
        End Function
        
        ''' <summary>
        ''' Starts getMiseEnPage without blocking; pair the result with EndgetMiseEnPage.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetMiseEnPage(ByVal request As getMiseEnPageRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements OnlineLicenceWSSoap.BegingetMiseEnPage
            Return MyBase.Channel.BegingetMiseEnPage(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Builds the same three-field Body as the synchronous form, then starts the call through
        ''' the interface.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetMiseEnPage(ByVal nomUsager As String, ByVal motPasse As String, ByVal md5CurrentMiseEnPage As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As getMiseEnPageRequest = New getMiseEnPageRequest()
            inValue.Body = New getMiseEnPageRequestBody()
            inValue.Body.nomUsager = nomUsager
            inValue.Body.motPasse = motPasse
            inValue.Body.md5CurrentMiseEnPage = md5CurrentMiseEnPage
            Return CType(Me,OnlineLicenceWSSoap).BegingetMiseEnPage(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Implements the interface's End method under a prefixed name, because the flat
        ''' EndgetMiseEnPage below has an identical parameter list.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function OnlineLicenceRef_OnlineLicenceWSSoap_EndgetMiseEnPage(ByVal result As System.IAsyncResult) As getMiseEnPageResponse Implements OnlineLicenceWSSoap.EndgetMiseEnPage
            Return MyBase.Channel.EndgetMiseEnPage(result)
        End Function
        
        ''' <summary>
        ''' Completes a getMiseEnPage call by way of the prefixed interface method and returns the
        ''' result string from the response Body.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetMiseEnPage(ByVal result As System.IAsyncResult) As String
            Dim retVal As getMiseEnPageResponse = CType(Me,OnlineLicenceWSSoap).EndgetMiseEnPage(result)
            Return retVal.Body.getMiseEnPageResult
        End Function
        
        ''' <summary>
        ''' Unpacks the array built by getMiseEnPageAsync: index 0 is nomUsager, 1 is motPasse, 2 is
        ''' md5CurrentMiseEnPage.
        ''' </summary>
        Private Function OnBegingetMiseEnPage(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim nomUsager As String = CType(inValues(0),String)
            Dim motPasse As String = CType(inValues(1),String)
            Dim md5CurrentMiseEnPage As String = CType(inValues(2),String)
            Return Me.BegingetMiseEnPage(nomUsager, motPasse, md5CurrentMiseEnPage, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns a one-element array that holds the result string for getMiseEnPageCompleted.
        ''' </summary>
        Private Function OnEndgetMiseEnPage(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndgetMiseEnPage(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises getMiseEnPageCompleted only when at least one handler is attached, passing along
        ''' results, error, cancellation and userState.
        ''' </summary>
        Private Sub OngetMiseEnPageCompleted(ByVal state As Object)
            If (Not (Me.getMiseEnPageCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Gartetec.OnlineLicenceRef.OnlineLicenceWSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Gartetec.OnlineLicenceRef.OnlineLicenceWSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent getMiseEnPageCompleted(Me, New getMiseEnPageCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts getMiseEnPage with no userState.
        ''' </summary>
        Public Overloads Sub getMiseEnPageAsync(ByVal nomUsager As String, ByVal motPasse As String, ByVal md5CurrentMiseEnPage As String)
            Me.getMiseEnPageAsync(nomUsager, motPasse, md5CurrentMiseEnPage, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the three cached delegates on first use, then queues the call; the result is
        ''' delivered only through getMiseEnPageCompleted.
        ''' </summary>
        Public Overloads Sub getMiseEnPageAsync(ByVal nomUsager As String, ByVal motPasse As String, ByVal md5CurrentMiseEnPage As String, ByVal userState As Object)
            If (Me.onBegingetMiseEnPageDelegate Is Nothing) Then
                Me.onBegingetMiseEnPageDelegate = AddressOf Me.OnBegingetMiseEnPage
            End If
            If (Me.onEndgetMiseEnPageDelegate Is Nothing) Then
                Me.onEndgetMiseEnPageDelegate = AddressOf Me.OnEndgetMiseEnPage
            End If
            If (Me.ongetMiseEnPageCompletedDelegate Is Nothing) Then
                Me.ongetMiseEnPageCompletedDelegate = AddressOf Me.OngetMiseEnPageCompleted
            End If
            ' The order of values in the array must match the indices read in
            ' OnBegingetMiseEnPage.
            MyBase.InvokeAsync(Me.onBegingetMiseEnPageDelegate, New Object() {nomUsager, motPasse, md5CurrentMiseEnPage}, Me.onEndgetMiseEnPageDelegate, Me.ongetMiseEnPageCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Message-contract getLicenceDemo, exposed under a prefixed name. Code holding this class
        ''' reaches it by that name or through the interface, while plain getLicenceDemo takes a
        ''' single string.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function OnlineLicenceRef_OnlineLicenceWSSoap_getLicenceDemo(ByVal request As getLicenceDemoRequest) As getLicenceDemoResponse Implements OnlineLicenceWSSoap.getLicenceDemo
            Return MyBase.Channel.getLicenceDemo(request)
        End Function
        
        ''' <summary>
        ''' Sends IDCM alone in the request Body and returns getLicenceDemoResult from the response.
        ''' </summary>
        Public Function getLicenceDemo(ByVal IDCM As String) As String
            Dim inValue As getLicenceDemoRequest = New getLicenceDemoRequest()
            inValue.Body = New getLicenceDemoRequestBody()
            inValue.Body.IDCM = IDCM
            ' Calls through the interface so the prefixed implementation above handles the
            ' message.
            Dim retVal As getLicenceDemoResponse = CType(Me,OnlineLicenceWSSoap).getLicenceDemo(inValue)
            Return retVal.Body.getLicenceDemoResult
        End Function
        
        ''' <summary>
        ''' Contract Begin method for getLicenceDemo, also under a prefixed name. It forwards the
        ''' request, callback and state to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function OnlineLicenceRef_OnlineLicenceWSSoap_BegingetLicenceDemo(ByVal request As getLicenceDemoRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements OnlineLicenceWSSoap.BegingetLicenceDemo
            Return MyBase.Channel.BegingetLicenceDemo(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps IDCM in a request and starts the call through the interface; finish it with
        ''' EndgetLicenceDemo.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetLicenceDemo(ByVal IDCM As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As getLicenceDemoRequest = New getLicenceDemoRequest()
            inValue.Body = New getLicenceDemoRequestBody()
            inValue.Body.IDCM = IDCM
            Return CType(Me,OnlineLicenceWSSoap).BegingetLicenceDemo(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Contract End method for getLicenceDemo; the prefix keeps it apart from the flat End
        ''' method, which has the same parameter.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function OnlineLicenceRef_OnlineLicenceWSSoap_EndgetLicenceDemo(ByVal result As System.IAsyncResult) As getLicenceDemoResponse Implements OnlineLicenceWSSoap.EndgetLicenceDemo
            Return MyBase.Channel.EndgetLicenceDemo(result)
        End Function
        
        ''' <summary>
        ''' Finishes a getLicenceDemo call and returns only the result string, dropping the rest of
        ''' the response wrapper.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetLicenceDemo(ByVal result As System.IAsyncResult) As String
            Dim retVal As getLicenceDemoResponse = CType(Me,OnlineLicenceWSSoap).EndgetLicenceDemo(result)
            Return retVal.Body.getLicenceDemoResult
        End Function
        
        ''' <summary>
        ''' InvokeAsync passes a one-element array here, so only index 0, the IDCM value, is read.
        ''' </summary>
        Private Function OnBegingetLicenceDemo(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim IDCM As String = CType(inValues(0),String)
            Return Me.BegingetLicenceDemo(IDCM, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Packs the result string for getLicenceDemoCompleted.
        ''' </summary>
        Private Function OnEndgetLicenceDemo(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndgetLicenceDemo(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Turns the base class's completion state into typed args and raises the event, if anyone
        ''' is listening.
        ''' </summary>
        Private Sub OngetLicenceDemoCompleted(ByVal state As Object)
            If (Not (Me.getLicenceDemoCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Gartetec.OnlineLicenceRef.OnlineLicenceWSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Gartetec.OnlineLicenceRef.OnlineLicenceWSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent getLicenceDemoCompleted(Me, New getLicenceDemoCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts getLicenceDemo with Nothing as userState.
        ''' </summary>
        Public Overloads Sub getLicenceDemoAsync(ByVal IDCM As String)
            Me.getLicenceDemoAsync(IDCM, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily caches the delegates, then queues the call; completion is reported through
        ''' getLicenceDemoCompleted.
        ''' </summary>
        Public Overloads Sub getLicenceDemoAsync(ByVal IDCM As String, ByVal userState As Object)
            If (Me.onBegingetLicenceDemoDelegate Is Nothing) Then
                Me.onBegingetLicenceDemoDelegate = AddressOf Me.OnBegingetLicenceDemo
            End If
            If (Me.onEndgetLicenceDemoDelegate Is Nothing) Then
                Me.onEndgetLicenceDemoDelegate = AddressOf Me.OnEndgetLicenceDemo
            End If
            If (Me.ongetLicenceDemoCompletedDelegate Is Nothing) Then
                Me.ongetLicenceDemoCompletedDelegate = AddressOf Me.OngetLicenceDemoCompleted
            End If
            ' The single-element array matches the one index that OnBegingetLicenceDemo reads.
            MyBase.InvokeAsync(Me.onBegingetLicenceDemoDelegate, New Object() {IDCM}, Me.onEndgetLicenceDemoDelegate, Me.ongetLicenceDemoCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Message-contract form of getLicenceDemoV2; forwards the prepared request wrapper to the
        ''' channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getLicenceDemoV2(ByVal request As getLicenceDemoV2Request) As getLicenceDemoV2Response Implements OnlineLicenceWSSoap.getLicenceDemoV2
            Return MyBase.Channel.getLicenceDemoV2(request)
        End Function
        
        ''' <summary>
        ''' Flat form taking seven values: five strings and two Boolean flags, all copied into the
        ''' request Body. It returns the getLicenceDemoV2Result field of the response.
        ''' </summary>
        Public Function getLicenceDemoV2(ByVal idcm As String, ByVal nom As String, ByVal compagnie As String, ByVal telephone As String, ByVal email As String, ByVal noticeFormation As Boolean, ByVal noticeGeneral As Boolean) As String
            Dim inValue As getLicenceDemoV2Request = New getLicenceDemoV2Request()
            inValue.Body = New getLicenceDemoV2RequestBody()
            inValue.Body.idcm = idcm
            inValue.Body.nom = nom
            inValue.Body.compagnie = compagnie
            inValue.Body.telephone = telephone
            inValue.Body.email = email
            ' Both flags are value types, so they are always sent as True or False, whereas the
            ' five strings may be Nothing.
            inValue.Body.noticeFormation = noticeFormation
            inValue.Body.noticeGeneral = noticeGeneral
            Dim retVal As getLicenceDemoV2Response = CType(Me,OnlineLicenceWSSoap).getLicenceDemoV2(inValue)
            Return retVal.Body.getLicenceDemoV2Result
        End Function
        
        ''' <summary>
        ''' Starts getLicenceDemoV2 from a prepared request; complete it with EndgetLicenceDemoV2.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetLicenceDemoV2(ByVal request As getLicenceDemoV2Request, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements OnlineLicenceWSSoap.BegingetLicenceDemoV2
            Return MyBase.Channel.BegingetLicenceDemoV2(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Fills the same seven Body fields as the synchronous form, then starts the call through
        ''' the interface.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetLicenceDemoV2(ByVal idcm As String, ByVal nom As String, ByVal compagnie As String, ByVal telephone As String, ByVal email As String, ByVal noticeFormation As Boolean, ByVal noticeGeneral As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As getLicenceDemoV2Request = New getLicenceDemoV2Request()
            inValue.Body = New getLicenceDemoV2RequestBody()
            inValue.Body.idcm = idcm
            inValue.Body.nom = nom
            inValue.Body.compagnie = compagnie
            inValue.Body.telephone = telephone
            inValue.Body.email = email
            inValue.Body.noticeFormation = noticeFormation
            inValue.Body.noticeGeneral = noticeGeneral
            Return CType(Me,OnlineLicenceWSSoap).BegingetLicenceDemoV2(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Interface End method under a prefixed name, because the flat EndgetLicenceDemoV2 shares
        ''' its single IAsyncResult parameter.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function OnlineLicenceRef_OnlineLicenceWSSoap_EndgetLicenceDemoV2(ByVal result As System.IAsyncResult) As getLicenceDemoV2Response Implements OnlineLicenceWSSoap.EndgetLicenceDemoV2
            Return MyBase.Channel.EndgetLicenceDemoV2(result)
        End Function
        
        ''' <summary>
        ''' Completes a getLicenceDemoV2 call and returns the result string from the response Body.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetLicenceDemoV2(ByVal result As System.IAsyncResult) As String
            Dim retVal As getLicenceDemoV2Response = CType(Me,OnlineLicenceWSSoap).EndgetLicenceDemoV2(result)
            Return retVal.Body.getLicenceDemoV2Result
        End Function
        
        ''' <summary>
        ''' Reads the seven values in the exact order getLicenceDemoV2Async packs them. For example,
        ''' flags passed as True and False land at indices 5 and 6, and are cast back to True and
        ''' False here.
        ''' </summary>
        Private Function OnBegingetLicenceDemoV2(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim idcm As String = CType(inValues(0),String)
            Dim nom As String = CType(inValues(1),String)
            Dim compagnie As String = CType(inValues(2),String)
            Dim telephone As String = CType(inValues(3),String)
            Dim email As String = CType(inValues(4),String)
            ' The two flags arrive boxed inside the Object array, so CType unboxes them. A value
            ' out of place at these indices would fail the cast.
            Dim noticeFormation As Boolean = CType(inValues(5),Boolean)
            Dim noticeGeneral As Boolean = CType(inValues(6),Boolean)
            Return Me.BegingetLicenceDemoV2(idcm, nom, compagnie, telephone, email, noticeFormation, noticeGeneral, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Packs the result string for getLicenceDemoV2Completed.
        ''' </summary>
        Private Function OnEndgetLicenceDemoV2(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndgetLicenceDemoV2(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises getLicenceDemoV2Completed with the typed args, but only when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OngetLicenceDemoV2Completed(ByVal state As Object)
            If (Not (Me.getLicenceDemoV2CompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Gartetec.OnlineLicenceRef.OnlineLicenceWSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Gartetec.OnlineLicenceRef.OnlineLicenceWSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent getLicenceDemoV2Completed(Me, New getLicenceDemoV2CompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts getLicenceDemoV2 with no userState.
        ''' </summary>
        Public Overloads Sub getLicenceDemoV2Async(ByVal idcm As String, ByVal nom As String, ByVal compagnie As String, ByVal telephone As String, ByVal email As String, ByVal noticeFormation As Boolean, ByVal noticeGeneral As Boolean)
            Me.getLicenceDemoV2Async(idcm, nom, compagnie, telephone, email, noticeFormation, noticeGeneral, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the three delegates on first use, then queues the call with all seven values; the
        ''' method returns before the service responds.
        ''' </summary>
        Public Overloads Sub getLicenceDemoV2Async(ByVal idcm As String, ByVal nom As String, ByVal compagnie As String, ByVal telephone As String, ByVal email As String, ByVal noticeFormation As Boolean, ByVal noticeGeneral As Boolean, ByVal userState As Object)
            If (Me.onBegingetLicenceDemoV2Delegate Is Nothing) Then
                Me.onBegingetLicenceDemoV2Delegate = AddressOf Me.OnBegingetLicenceDemoV2
            End If
            If (Me.onEndgetLicenceDemoV2Delegate Is Nothing) Then
                Me.onEndgetLicenceDemoV2Delegate = AddressOf Me.OnEndgetLicenceDemoV2
            End If
            If (Me.ongetLicenceDemoV2CompletedDelegate Is Nothing) Then
                Me.ongetLicenceDemoV2CompletedDelegate = AddressOf Me.OngetLicenceDemoV2Completed
            End If
            ' The array order here defines the indices that OnBegingetLicenceDemoV2 reads, and the
            ' two Boolean values are boxed as they are stored.
            MyBase.InvokeAsync(Me.onBegingetLicenceDemoV2Delegate, New Object() {idcm, nom, compagnie, telephone, email, noticeFormation, noticeGeneral}, Me.onEndgetLicenceDemoV2Delegate, Me.ongetLicenceDemoV2CompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Message-contract form of logError; the response wrapper is returned although it carries
        ''' no result value.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function logError(ByVal request As logErrorRequest) As logErrorResponse Implements OnlineLicenceWSSoap.logError
            Return MyBase.Channel.logError(request)
        End Function
        
        ''' <summary>
        ''' Sends the error, sysinfo and idcm strings and waits for the reply. No value is returned,
        ''' but a fault from the service still raises an exception here.
        ''' </summary>
        Public Sub logError(ByVal [error] As String, ByVal sysinfo As String, ByVal idcm As String)
            Dim inValue As logErrorRequest = New logErrorRequest()
            inValue.Body = New logErrorRequestBody()
            inValue.Body.error = [error]
            inValue.Body.sysinfo = sysinfo
            inValue.Body.idcm = idcm
            ' The call runs for its effect, and for any exception it throws.
            Dim retVal As logErrorResponse = CType(Me,OnlineLicenceWSSoap).logError(inValue)
        End Sub
        
        ''' <summary>
        ''' Starts logError without blocking; the IAsyncResult must go back to EndlogError.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginlogError(ByVal request As logErrorRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements OnlineLicenceWSSoap.BeginlogError
            Return MyBase.Channel.BeginlogError(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Fills the same three Body fields as the synchronous form, then starts the call through
        ''' the interface.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BeginlogError(ByVal [error] As String, ByVal sysinfo As String, ByVal idcm As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As logErrorRequest = New logErrorRequest()
            inValue.Body = New logErrorRequestBody()
            inValue.Body.error = [error]
            inValue.Body.sysinfo = sysinfo
            inValue.Body.idcm = idcm
            Return CType(Me,OnlineLicenceWSSoap).BeginlogError(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Interface End method kept under a prefixed name, because the flat EndlogError takes the
        ''' same parameter.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function OnlineLicenceRef_OnlineLicenceWSSoap_EndlogError(ByVal result As System.IAsyncResult) As logErrorResponse Implements OnlineLicenceWSSoap.EndlogError
            Return MyBase.Channel.EndlogError(result)
        End Function
        
        ''' <summary>
        ''' Completes a logError call. There is nothing to return, so the only outcome is an
        ''' exception if the call failed.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Sub EndlogError(ByVal result As System.IAsyncResult)
            CType(Me,OnlineLicenceWSSoap).EndlogError(result)
        End Sub
        
        ''' <summary>
        ''' Unpacks the array built by logErrorAsync: index 0 is error, 1 is sysinfo, 2 is idcm.
        ''' </summary>
        Private Function OnBeginlogError(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim [error] As String = CType(inValues(0),String)
            Dim sysinfo As String = CType(inValues(1),String)
            Dim idcm As String = CType(inValues(2),String)
            Return Me.BeginlogError([error], sysinfo, idcm, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Calls EndlogError for its effect of finishing the call and surfacing any failure.
        ''' </summary>
        Private Function OnEndlogError(ByVal result As System.IAsyncResult) As Object()
            Me.EndlogError(result)
            ' Nothing stands in for a results array, because logError has no return value; that is
            ' why its Completed event uses plain AsyncCompletedEventArgs.
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Raises logErrorCompleted when handlers exist, reading the completion state from the base
        ''' class.
        ''' </summary>
        Private Sub OnlogErrorCompleted(ByVal state As Object)
            If (Not (Me.logErrorCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Gartetec.OnlineLicenceRef.OnlineLicenceWSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Gartetec.OnlineLicenceRef.OnlineLicenceWSSoap).InvokeAsyncCompletedEventArgs)
                ' Results are not passed on, since OnEndlogError produces none; only error,
                ' cancellation and userState reach handlers.
                RaiseEvent logErrorCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts logError with Nothing as userState.
        ''' </summary>
        Public Overloads Sub logErrorAsync(ByVal [error] As String, ByVal sysinfo As String, ByVal idcm As String)
            Me.logErrorAsync([error], sysinfo, idcm, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the delegates on first use, then queues the call. Completion or failure is
        ''' reported only through logErrorCompleted.
        ''' </summary>
        Public Overloads Sub logErrorAsync(ByVal [error] As String, ByVal sysinfo As String, ByVal idcm As String, ByVal userState As Object)
            If (Me.onBeginlogErrorDelegate Is Nothing) Then
                Me.onBeginlogErrorDelegate = AddressOf Me.OnBeginlogError
            End If
            If (Me.onEndlogErrorDelegate Is Nothing) Then
                Me.onEndlogErrorDelegate = AddressOf Me.OnEndlogError
            End If
            If (Me.onlogErrorCompletedDelegate Is Nothing) Then
                Me.onlogErrorCompletedDelegate = AddressOf Me.OnlogErrorCompleted
            End If
            ' The three strings are packed in the order that OnBeginlogError reads them.
            MyBase.InvokeAsync(Me.onBeginlogErrorDelegate, New Object() {[error], sysinfo, idcm}, Me.onEndlogErrorDelegate, Me.onlogErrorCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Message-contract form of getLicence; forwards the request wrapper to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getLicence(ByVal request As getLicenceRequest) As getLicenceResponse Implements OnlineLicenceWSSoap.getLicence
            Return MyBase.Channel.getLicence(request)
        End Function
        
        ''' <summary>
        ''' Flat synchronous form: sends nomUsager, motPasse and IDCM, then returns the
        ''' getLicenceResult field of the response Body.
        ''' </summary>
        Public Function getLicence(ByVal nomUsager As String, ByVal motPasse As String, ByVal IDCM As String) As String
            Dim inValue As getLicenceRequest = New getLicenceRequest()
            inValue.Body = New getLicenceRequestBody()
            inValue.Body.nomUsager = nomUsager
            inValue.Body.motPasse = motPasse
            inValue.Body.IDCM = IDCM
            Dim retVal As getLicenceResponse = CType(Me,OnlineLicenceWSSoap).getLicence(inValue)
            Return retVal.Body.getLicenceResult
        End Function
        
        ''' <summary>
        ''' Starts getLicence from a prepared request; complete it with EndgetLicence.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetLicence(ByVal request As getLicenceRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements OnlineLicenceWSSoap.BegingetLicence
            Return MyBase.Channel.BegingetLicence(request, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Builds the same three-field Body as the synchronous form, then starts the call through
        ''' the interface.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function BegingetLicence(ByVal nomUsager As String, ByVal motPasse As String, ByVal IDCM As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim inValue As getLicenceRequest = New getLicenceRequest()
            inValue.Body = New getLicenceRequestBody()
            inValue.Body.nomUsager = nomUsager
            inValue.Body.motPasse = motPasse
            inValue.Body.IDCM = IDCM
            Return CType(Me,OnlineLicenceWSSoap).BegingetLicence(inValue, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Interface End method under a prefixed name, because the flat EndgetLicence has an
        ''' identical parameter list.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function OnlineLicenceRef_OnlineLicenceWSSoap_EndgetLicence(ByVal result As System.IAsyncResult) As getLicenceResponse Implements OnlineLicenceWSSoap.EndgetLicence
            Return MyBase.Channel.EndgetLicence(result)
        End Function
        
        ''' <summary>
        ''' Completes a getLicence call through the prefixed interface method and returns the result
        ''' string.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function EndgetLicence(ByVal result As System.IAsyncResult) As String
            Dim retVal As getLicenceResponse = CType(Me,OnlineLicenceWSSoap).EndgetLicence(result)
            Return retVal.Body.getLicenceResult
        End Function
        
        ''' <summary>
        ''' Unpacks the array built by getLicenceAsync: index 0 is nomUsager, 1 is motPasse, 2 is
        ''' IDCM.
        ''' </summary>
        Private Function OnBegingetLicence(ByVal inValues() As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Dim nomUsager As String = CType(inValues(0),String)
            Dim motPasse As String = CType(inValues(1),String)
            Dim IDCM As String = CType(inValues(2),String)
            Return Me.BegingetLicence(nomUsager, motPasse, IDCM, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Wraps the result string in a one-element array for getLicenceCompleted.
        ''' </summary>
        Private Function OnEndgetLicence(ByVal result As System.IAsyncResult) As Object()
            Dim retVal As String = Me.EndgetLicence(result)
            Return New Object() {retVal}
        End Function
        
        ''' <summary>
        ''' Raises getLicenceCompleted with results, error, cancellation and userState, but only if
        ''' a handler is attached.
        ''' </summary>
        Private Sub OngetLicenceCompleted(ByVal state As Object)
            If (Not (Me.getLicenceCompletedEvent) Is Nothing) Then
                Dim e As System.ServiceModel.ClientBase(Of Gartetec.OnlineLicenceRef.OnlineLicenceWSSoap).InvokeAsyncCompletedEventArgs = CType(state,System.ServiceModel.ClientBase(Of Gartetec.OnlineLicenceRef.OnlineLicenceWSSoap).InvokeAsyncCompletedEventArgs)
                RaiseEvent getLicenceCompleted(Me, New getLicenceCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts getLicence with no userState.
        ''' </summary>
        Public Overloads Sub getLicenceAsync(ByVal nomUsager As String, ByVal motPasse As String, ByVal IDCM As String)
            Me.getLicenceAsync(nomUsager, motPasse, IDCM, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the three delegates on first use, then queues the call; the result arrives only
        ''' through getLicenceCompleted.
        ''' </summary>
        Public Overloads Sub getLicenceAsync(ByVal nomUsager As String, ByVal motPasse As String, ByVal IDCM As String, ByVal userState As Object)
            If (Me.onBegingetLicenceDelegate Is Nothing) Then
                Me.onBegingetLicenceDelegate = AddressOf Me.OnBegingetLicence
            End If
            If (Me.onEndgetLicenceDelegate Is Nothing) Then
                Me.onEndgetLicenceDelegate = AddressOf Me.OnEndgetLicence
            End If
            If (Me.ongetLicenceCompletedDelegate Is Nothing) Then
                Me.ongetLicenceCompletedDelegate = AddressOf Me.OngetLicenceCompleted
            End If
            ' The array order must stay in step with the indices read in OnBegingetLicence.
            MyBase.InvokeAsync(Me.onBegingetLicenceDelegate, New Object() {nomUsager, motPasse, IDCM}, Me.onEndgetLicenceDelegate, Me.ongetLicenceCompletedDelegate, userState)
        End Sub
    End Class
End Namespace
