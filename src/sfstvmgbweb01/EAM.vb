' Exposes the remote EAMSoap operations as ordinary methods. Each method packs its arguments into
' an object array in parameter order and hands it to the SoapHttpClientProtocol base. The base
' builds a wrapped literal SOAP message from the attribute on the matching blocking method, and
' the first element of the returned array is cast to String, so every operation here gives the
' caller one string. The event-based forms all follow one pattern: a per-operation
' SendOrPostCallback field is created on first use and passed to InvokeAsync, and on completion it
' turns the base InvokeCompletedEventArgs into that operation's own completed event. The endpoint
' is read from application settings at construction, and the shadowed Url and
' UseDefaultCredentials properties share a flag that decides whether default credentials switched
' on for a localhost endpoint are dropped when the endpoint moves elsewhere.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace sfstvmgbweb01
    
    ''' <summary>
    ''' SOAP client for the EAM binding. Each operation has a plain variant and a TELLAVEL_ variant that
    ''' also takes Username and Password first. Each is offered three ways: blocking, Begin/End, and
    ''' event-based Async. The action URIs, namespaces and parameter order must match what the
    ''' service publishes, or the server will reject or misread the call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="EAMSoap", [Namespace]:="http://tempuri.org/TELLAVEL/WebService")>  _
    Public Class EAM
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate for ListProjectsAsync. It stays Nothing until that method is first
        ''' called, which creates it, and the same instance is then handed to InvokeAsync on every
        ''' later call.
        ''' </summary>
        Private ListProjectsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Each operation and its TELLAVEL_ twin has its own delegate field of this kind, so
        ''' completions of different operations go to different handlers and never cross.
        ''' </summary>
        Private TELLAVEL_ListProjectsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NewRunOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TELLAVEL_NewRunOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Read only by GetResultsAsync; the blocking and Begin/End forms of GetResults never touch
        ''' this field.
        ''' </summary>
        Private GetResultsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TELLAVEL_GetResultsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ListRunsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TELLAVEL_ListRunsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InitializeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TELLAVEL_InitializeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials must be left alone when Url changes. False means
        ''' the option was switched on automatically for a localhost endpoint and may be switched
        ''' off again. True means a caller set it, or the endpoint was not local at construction.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Points the client at the endpoint held in application settings, then decides whether
        ''' default credentials start out on.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowed Url setter below rather than straight to
            ' the base, so the credential check in that setter also runs here.
            Me.Url = Global.PriroTra.My.MySettings.Default.PriroTra_sfstvmgbapp01_EAM
            ' For example, a localhost URI on port 8080 counts as local, while localhost on port
            ' 80 or any other host name does not.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Goes through the shadowed property, which also sets the explicit flag to true as
                ' a side effect.
                Me.UseDefaultCredentials = true
                ' Must follow the line above, because it undoes the flag that the shadowed setter
                ' just set. The choice then counts as automatic, so a later move to a non-local
                ' Url can switch it off. Swapping the two lines would leave the flag true and the
                ' credentials on for good.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local endpoint at start-up is treated like an explicit choice, so no later
                ' Url change made through this class resets UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can drop automatically enabled
        ''' default credentials before the new address is stored.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three tests must hold: the current endpoint is localhost on a port of 1024
                ' or above, nobody set the credential option explicitly, and the new endpoint is
                ' not such a localhost one. Moving from one high localhost port to another
                ' therefore keeps the credentials on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays false; going
                    ' through the shadowed setter would mark the choice as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored last, so the tests above compare the old endpoint against the new one.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only to record that a caller made the choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment counts, including False. From then on, the Url setter never
                ' changes the value.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised only for calls started with ListProjectsAsync, on the synchronization context the
        ''' base captured when the call began, so a caller on a UI thread receives it on that
        ''' thread. The Begin/End and blocking forms never raise it.
        ''' </summary>
        Public Event ListProjectsCompleted As ListProjectsCompletedEventHandler
        
        ''' <summary>
        ''' Each completed event pairs with the Async method of the same name. Subscribers must be
        ''' attached before the call completes, because a completion with no subscriber is dropped.
        ''' </summary>
        Public Event TELLAVEL_ListProjectsCompleted As TELLAVEL_ListProjectsCompletedEventHandler
        
        Public Event NewRunCompleted As NewRunCompletedEventHandler
        
        Public Event TELLAVEL_NewRunCompleted As TELLAVEL_NewRunCompletedEventHandler
        
        Public Event GetResultsCompleted As GetResultsCompletedEventHandler
        
        Public Event TELLAVEL_GetResultsCompleted As TELLAVEL_GetResultsCompletedEventHandler
        
        Public Event ListRunsCompleted As ListRunsCompletedEventHandler
        
        Public Event TELLAVEL_ListRunsCompleted As TELLAVEL_ListRunsCompletedEventHandler
        
        Public Event InitializeCompleted As InitializeCompletedEventHandler
        
        Public Event TELLAVEL_InitializeCompleted As TELLAVEL_InitializeCompletedEventHandler
        
        ''' <summary>
        ''' The blocking, Begin and Async forms of ListProjects all take their metadata from this
        ''' attribute. The base finds this method by the name string and reads the SOAP action,
        ''' namespaces and wrapped literal layout from here. As a result, the request body is one
        ''' element named after the operation, with one child per parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/ListProjects", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ListProjects(ByVal UserID As Integer) As String
            ' Invoke matches the string to this method's name, so renaming the method without the
            ' string, or the reverse, breaks all three forms at once. Transport errors and SOAP
            ' faults surface here as exceptions.
            Dim results() As Object = Me.Invoke("ListProjects", New Object() {UserID})
            ' Element 0 holds the deserialized return value; if the service sends back no value,
            ' CType yields Nothing rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the call without blocking. The callback runs when the response arrives, and the
        ''' returned IAsyncResult must then go to EndListProjects to get the string or the error.
        ''' </summary>
        Public Function BeginListProjects(ByVal UserID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ListProjects", New Object() {UserID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke waits if the call is still running and rethrows any failure of the exchange,
        ''' so errors of a Begin call appear only here.
        ''' </summary>
        Public Function EndListProjects(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the state, so the completed event's UserState will be Nothing.
        ''' </summary>
        Public Overloads Sub ListProjectsAsync(ByVal UserID As Integer)
            Me.ListProjectsAsync(UserID, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back unchanged as the completed event's UserState, and it is the key
        ''' that CancelAsync uses to pick out this call.
        ''' </summary>
        Public Overloads Sub ListProjectsAsync(ByVal UserID As Integer, ByVal userState As Object)
            If (Me.ListProjectsOperationCompleted Is Nothing) Then
                Me.ListProjectsOperationCompleted = AddressOf Me.OnListProjectsOperationCompleted
            End If
            ' Uses the same name string and argument order as the blocking call. The base later
            ' invokes the delegate with an InvokeCompletedEventArgs.
            Me.InvokeAsync("ListProjects", New Object() {UserID}, Me.ListProjectsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an async ListProjects call ends, whether by success, error or cancellation,
        ''' and turns the base arguments into the typed event.
        ''' </summary>
        Private Sub OnListProjectsOperationCompleted(ByVal arg As Object)
            ' ListProjectsCompletedEvent is the hidden backing field that VB creates for the
            ' ListProjectsCompleted event. When no one has subscribed it is Nothing, and the
            ' outcome, including any error, is discarded.
            If (Not (Me.ListProjectsCompletedEvent) Is Nothing) Then
                ' The delegate is only ever handed to InvokeAsync, which supplies this argument
                ' type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed across unchanged, in that
                ' order.
                RaiseEvent ListProjectsCompleted(Me, New ListProjectsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A separate action on the same service. Username and Password go first as child elements,
        ''' ahead of UserID, and the arrays below must keep the same order as the signature.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/TELLAVEL_ListProjects", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TELLAVEL_ListProjects(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer) As String
            ' Invoke pairs array entries with parameters by position, so swapping Username and
            ' Password here would send each value under the other's element.
            Dim results() As Object = Me.Invoke("TELLAVEL_ListProjects", New Object() {Username, Password, UserID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The returned IAsyncResult must be passed to EndTELLAVEL_ListProjects to obtain the
        ''' string.
        ''' </summary>
        Public Function BeginTELLAVEL_ListProjects(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TELLAVEL_ListProjects", New Object() {Username, Password, UserID}, callback, asyncState)
        End Function
        
        Public Function EndTELLAVEL_ListProjects(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The credentials travel as ordinary parameters of the call. Nothing in this class keeps
        ''' them, so every TELLAVEL_ call needs them again.
        ''' </summary>
        Public Overloads Sub TELLAVEL_ListProjectsAsync(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer)
            Me.TELLAVEL_ListProjectsAsync(Username, Password, UserID, Nothing)
        End Sub
        
        Public Overloads Sub TELLAVEL_ListProjectsAsync(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal userState As Object)
            If (Me.TELLAVEL_ListProjectsOperationCompleted Is Nothing) Then
                Me.TELLAVEL_ListProjectsOperationCompleted = AddressOf Me.OnTELLAVEL_ListProjectsOperationCompleted
            End If
            Me.InvokeAsync("TELLAVEL_ListProjects", New Object() {Username, Password, UserID}, Me.TELLAVEL_ListProjectsOperationCompleted, userState)
        End Sub
        
        Private Sub OnTELLAVEL_ListProjectsOperationCompleted(ByVal arg As Object)
            ' Tests the backing field of TELLAVEL_ListProjectsCompleted, which is separate from
            ' that of ListProjectsCompleted, so each event reaches only its own subscribers.
            If (Not (Me.TELLAVEL_ListProjectsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TELLAVEL_ListProjectsCompleted(Me, New TELLAVEL_ListProjectsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The wrapped request element carries four children, in the order UserID, Title,
        ''' ProjectID, zegbXML.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/NewRun", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NewRun(ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String) As String
            ' zegbXML is a String, so the serializer writes it as escaped text inside its element
            ' rather than as nested XML; the service receives the markup as a string value.
            Dim results() As Object = Me.Invoke("NewRun", New Object() {UserID, Title, ProjectID, zegbXML})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes the same four values as NewRun, followed by the callback and the state object that
        ''' the base returns as the IAsyncResult's AsyncState.
        ''' </summary>
        Public Function BeginNewRun(ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("NewRun", New Object() {UserID, Title, ProjectID, zegbXML}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The string comes from results(0), as in the blocking form.
        ''' </summary>
        Public Function EndNewRun(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub NewRunAsync(ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String)
            ' Delegates to the overload below with no state object.
            Me.NewRunAsync(UserID, Title, ProjectID, zegbXML, Nothing)
        End Sub
        
        Public Overloads Sub NewRunAsync(ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String, ByVal userState As Object)
            If (Me.NewRunOperationCompleted Is Nothing) Then
                Me.NewRunOperationCompleted = AddressOf Me.OnNewRunOperationCompleted
            End If
            ' Argument order must match NewRun exactly, because the base serializes this array
            ' against NewRun's parameters.
            Me.InvokeAsync("NewRun", New Object() {UserID, Title, ProjectID, zegbXML}, Me.NewRunOperationCompleted, userState)
        End Sub
        
        Private Sub OnNewRunOperationCompleted(ByVal arg As Object)
            ' Tests the backing field of NewRunCompleted; without subscribers the result is
            ' dropped.
            If (Not (Me.NewRunCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NewRunCompleted(Me, New NewRunCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Six arguments: Username and Password first, then the four NewRun values in NewRun's
        ''' order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/TELLAVEL_NewRun", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TELLAVEL_NewRun(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String) As String
            ' Invoke looks up TELLAVEL_NewRun by this string, so the string must stay equal to the
            ' method name.
            Dim results() As Object = Me.Invoke("TELLAVEL_NewRun", New Object() {Username, Password, UserID, Title, ProjectID, zegbXML})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' callback and asyncState come after all service parameters and are not sent to the
        ''' service.
        ''' </summary>
        Public Function BeginTELLAVEL_NewRun(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TELLAVEL_NewRun", New Object() {Username, Password, UserID, Title, ProjectID, zegbXML}, callback, asyncState)
        End Function
        
        Public Function EndTELLAVEL_NewRun(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing state, which then comes back as the completed event's UserState.
        ''' </summary>
        Public Overloads Sub TELLAVEL_NewRunAsync(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String)
            Me.TELLAVEL_NewRunAsync(Username, Password, UserID, Title, ProjectID, zegbXML, Nothing)
        End Sub
        
        Public Overloads Sub TELLAVEL_NewRunAsync(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String, ByVal userState As Object)
            If (Me.TELLAVEL_NewRunOperationCompleted Is Nothing) Then
                Me.TELLAVEL_NewRunOperationCompleted = AddressOf Me.OnTELLAVEL_NewRunOperationCompleted
            End If
            ' The array order must match the parameters of TELLAVEL_NewRun, not those of NewRun.
            Me.InvokeAsync("TELLAVEL_NewRun", New Object() {Username, Password, UserID, Title, ProjectID, zegbXML}, Me.TELLAVEL_NewRunOperationCompleted, userState)
        End Sub
        
        Private Sub OnTELLAVEL_NewRunOperationCompleted(ByVal arg As Object)
            If (Not (Me.TELLAVEL_NewRunCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TELLAVEL_NewRunCompleted(Me, New TELLAVEL_NewRunCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' All three arguments are Integers, so none can be Nothing and each one is always written
        ''' as an element of the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/GetResults", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetResults(ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer) As String
            ' The positions of UserID, RunID and ResultType in this array decide which element
            ' each value lands in.
            Dim results() As Object = Me.Invoke("GetResults", New Object() {UserID, RunID, ResultType})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Finish with EndGetResults using the returned IAsyncResult.
        ''' </summary>
        Public Function BeginGetResults(ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetResults", New Object() {UserID, RunID, ResultType}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any fault raised by the Begin call.
        ''' </summary>
        Public Function EndGetResults(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetResultsAsync(ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer)
            Me.GetResultsAsync(UserID, RunID, ResultType, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate is created on the first call only, and then passed along with the
        ''' arguments.
        ''' </summary>
        Public Overloads Sub GetResultsAsync(ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer, ByVal userState As Object)
            If (Me.GetResultsOperationCompleted Is Nothing) Then
                Me.GetResultsOperationCompleted = AddressOf Me.OnGetResultsOperationCompleted
            End If
            Me.InvokeAsync("GetResults", New Object() {UserID, RunID, ResultType}, Me.GetResultsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetResultsCompleted only if at least one handler is attached.
        ''' </summary>
        Private Sub OnGetResultsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetResultsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetResultsCompleted(Me, New GetResultsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five arguments, credentials first; ResultType stays last, as in GetResults.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/TELLAVEL_GetResults", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TELLAVEL_GetResults(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer) As String
            ' Invoke pairs the array with this method's parameters by position.
            Dim results() As Object = Me.Invoke("TELLAVEL_GetResults", New Object() {Username, Password, UserID, RunID, ResultType})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginTELLAVEL_GetResults(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TELLAVEL_GetResults", New Object() {Username, Password, UserID, RunID, ResultType}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns results(0) cast to String.
        ''' </summary>
        Public Function EndTELLAVEL_GetResults(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TELLAVEL_GetResultsAsync(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer)
            Me.TELLAVEL_GetResultsAsync(Username, Password, UserID, RunID, ResultType, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern as GetResultsAsync, but uses its own delegate field and action.
        ''' </summary>
        Public Overloads Sub TELLAVEL_GetResultsAsync(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer, ByVal userState As Object)
            If (Me.TELLAVEL_GetResultsOperationCompleted Is Nothing) Then
                Me.TELLAVEL_GetResultsOperationCompleted = AddressOf Me.OnTELLAVEL_GetResultsOperationCompleted
            End If
            Me.InvokeAsync("TELLAVEL_GetResults", New Object() {Username, Password, UserID, RunID, ResultType}, Me.TELLAVEL_GetResultsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Routes the outcome only to TELLAVEL_GetResultsCompleted subscribers.
        ''' </summary>
        Private Sub OnTELLAVEL_GetResultsOperationCompleted(ByVal arg As Object)
            If (Not (Me.TELLAVEL_GetResultsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TELLAVEL_GetResultsCompleted(Me, New TELLAVEL_GetResultsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The second parameter is spelled ProjectId here but ProjectID in NewRun. In wrapped
        ''' literal style the child element names come from the parameter names, and XML names are
        ''' case-sensitive, so each spelling must stay as it is.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/ListRuns", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ListRuns(ByVal UserID As Integer, ByVal ProjectId As Integer) As String
            ' Two values, in the order UserID then ProjectId.
            Dim results() As Object = Me.Invoke("ListRuns", New Object() {UserID, ProjectId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Finish with EndListRuns to get the string or the error.
        ''' </summary>
        Public Function BeginListRuns(ByVal UserID As Integer, ByVal ProjectId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ListRuns", New Object() {UserID, ProjectId}, callback, asyncState)
        End Function
        
        Public Function EndListRuns(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ListRunsAsync(ByVal UserID As Integer, ByVal ProjectId As Integer)
            Me.ListRunsAsync(UserID, ProjectId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The state object is returned as UserState and is also the cancellation key.
        ''' </summary>
        Public Overloads Sub ListRunsAsync(ByVal UserID As Integer, ByVal ProjectId As Integer, ByVal userState As Object)
            If (Me.ListRunsOperationCompleted Is Nothing) Then
                Me.ListRunsOperationCompleted = AddressOf Me.OnListRunsOperationCompleted
            End If
            Me.InvokeAsync("ListRuns", New Object() {UserID, ProjectId}, Me.ListRunsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base arguments into ListRunsCompletedEventArgs when someone is listening.
        ''' </summary>
        Private Sub OnListRunsOperationCompleted(ByVal arg As Object)
            If (Not (Me.ListRunsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ListRunsCompleted(Me, New ListRunsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Credentials come first, then UserID and ProjectId, keeping the same ProjectId spelling
        ''' as ListRuns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/TELLAVEL_ListRuns", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TELLAVEL_ListRuns(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal ProjectId As Integer) As String
            ' Array order must follow this method's four parameters.
            Dim results() As Object = Me.Invoke("TELLAVEL_ListRuns", New Object() {Username, Password, UserID, ProjectId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginTELLAVEL_ListRuns(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal ProjectId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TELLAVEL_ListRuns", New Object() {Username, Password, UserID, ProjectId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke rethrows any failure of the asynchronous exchange.
        ''' </summary>
        Public Function EndTELLAVEL_ListRuns(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TELLAVEL_ListRunsAsync(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal ProjectId As Integer)
            Me.TELLAVEL_ListRunsAsync(Username, Password, UserID, ProjectId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates its delegate once, then starts the call with the TELLAVEL_ListRuns action.
        ''' </summary>
        Public Overloads Sub TELLAVEL_ListRunsAsync(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal ProjectId As Integer, ByVal userState As Object)
            If (Me.TELLAVEL_ListRunsOperationCompleted Is Nothing) Then
                Me.TELLAVEL_ListRunsOperationCompleted = AddressOf Me.OnTELLAVEL_ListRunsOperationCompleted
            End If
            Me.InvokeAsync("TELLAVEL_ListRuns", New Object() {Username, Password, UserID, ProjectId}, Me.TELLAVEL_ListRunsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Dropped silently when TELLAVEL_ListRunsCompleted has no subscribers.
        ''' </summary>
        Private Sub OnTELLAVEL_ListRunsOperationCompleted(ByVal arg As Object)
            If (Not (Me.TELLAVEL_ListRunsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TELLAVEL_ListRunsCompleted(Me, New TELLAVEL_ListRunsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Initialize sends only the two strings; unlike the other operations, it has no UserID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/Initialize", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Initialize(ByVal Username As String, ByVal Password As String) As String
            ' Initialize already takes credentials, so it and TELLAVEL_Initialize share a signature.
            ' They differ only in the SOAP action they call.
            Dim results() As Object = Me.Invoke("Initialize", New Object() {Username, Password})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns at once; pass the IAsyncResult to EndInitialize.
        ''' </summary>
        Public Function BeginInitialize(ByVal Username As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Initialize", New Object() {Username, Password}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Element 0 of the response is returned as the string result.
        ''' </summary>
        Public Function EndInitialize(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub InitializeAsync(ByVal Username As String, ByVal Password As String)
            Me.InitializeAsync(Username, Password, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate is created on the first call and reused afterwards.
        ''' </summary>
        Public Overloads Sub InitializeAsync(ByVal Username As String, ByVal Password As String, ByVal userState As Object)
            If (Me.InitializeOperationCompleted Is Nothing) Then
                Me.InitializeOperationCompleted = AddressOf Me.OnInitializeOperationCompleted
            End If
            Me.InvokeAsync("Initialize", New Object() {Username, Password}, Me.InitializeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises InitializeCompleted with the base outcome when handlers are attached.
        ''' </summary>
        Private Sub OnInitializeOperationCompleted(ByVal arg As Object)
            If (Not (Me.InitializeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InitializeCompleted(Me, New InitializeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same two parameters as Initialize, but bound to the TELLAVEL_Initialize action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/TELLAVEL_Initialize", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TELLAVEL_Initialize(ByVal Username As String, ByVal Password As String) As String
            ' The name string must equal this method's name for the base to find the attribute
            ' above.
            Dim results() As Object = Me.Invoke("TELLAVEL_Initialize", New Object() {Username, Password})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Finish with EndTELLAVEL_Initialize using the returned IAsyncResult.
        ''' </summary>
        Public Function BeginTELLAVEL_Initialize(ByVal Username As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TELLAVEL_Initialize", New Object() {Username, Password}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any fault of the call started by BeginTELLAVEL_Initialize.
        ''' </summary>
        Public Function EndTELLAVEL_Initialize(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TELLAVEL_InitializeAsync(ByVal Username As String, ByVal Password As String)
            Me.TELLAVEL_InitializeAsync(Username, Password, Nothing)
        End Sub
        
        Public Overloads Sub TELLAVEL_InitializeAsync(ByVal Username As String, ByVal Password As String, ByVal userState As Object)
            ' The delegate is made once and reused for every later TELLAVEL_Initialize call.
            If (Me.TELLAVEL_InitializeOperationCompleted Is Nothing) Then
                Me.TELLAVEL_InitializeOperationCompleted = AddressOf Me.OnTELLAVEL_InitializeOperationCompleted
            End If
            Me.InvokeAsync("TELLAVEL_Initialize", New Object() {Username, Password}, Me.TELLAVEL_InitializeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes Results, Error, Cancelled and UserState through to TELLAVEL_InitializeCompleted
        ''' subscribers.
        ''' </summary>
        Private Sub OnTELLAVEL_InitializeOperationCompleted(ByVal arg As Object)
            If (Not (Me.TELLAVEL_InitializeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TELLAVEL_InitializeCompleted(Me, New TELLAVEL_InitializeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Redeclares the base CancelAsync with public access, so callers can cancel a pending
        ''' Async call by the userState it was started with.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats a URL as local only when its host is localhost and its port is 1024 or above. The
        ''' constructor and the Url setter use the result.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or an empty string counts as not local, so the Url setter treats a cleared
            ' endpoint as a move away from localhost.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The string must be an absolute URI. A relative or malformed one makes System.Uri
            ' throw UriFormatException, which then escapes from the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
