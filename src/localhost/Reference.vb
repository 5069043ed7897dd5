' Turns calls on a SOAP web service into ordinary methods that each return the service's string
' reply. Every public operation method hands an operation name and an object array to one of the
' base client's Invoke, BeginInvoke or InvokeAsync methods. The order of that array must match the
' parameter order of the method with the same name, whose SOAP attribute sets the action and
' namespaces. Event-based calls share one lazily created callback per operation, which sends the
' finished call to a private handler that raises the public Completed event. Url and
' UseDefaultCredentials are shadowed so that moving away from a localhost high-port address can
' switch off default credentials, unless the caller set them.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace localhost
    
    ''' <summary>
    ''' Proxy for the EAM SOAP service. Each remote operation comes in four forms: a blocking call,
    ''' a Begin/End pair, and an Async method whose result arrives through a matching Completed
    ''' event. Every operation except Initialize also has a TELLAVEL_ twin that adds Username and
    ''' Password ahead of the same arguments.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="EAMSoap", [Namespace]:="http://tempuri.org/TELLAVEL/WebService")>  _
    Public Class EAM
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Callback given to InvokeAsync for ListProjects. It stays Nothing until the first
        ''' ListProjectsAsync call creates it, and later calls reuse that same delegate. Each
        ''' OperationCompleted field below follows this rule for its own operation and handler.
        ''' </summary>
        Private ListProjectsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Kept apart from the ListProjects callback because it points at a different handler,
        ''' which raises TELLAVEL_ListProjectsCompleted rather than ListProjectsCompleted.
        ''' </summary>
        Private TELLAVEL_ListProjectsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NewRunOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TELLAVEL_NewRunOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetResultsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TELLAVEL_GetResultsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ListRunsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TELLAVEL_ListRunsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Initialize and TELLAVEL_Initialize take the same arguments, yet each needs its own
        ''' callback so that completion raises the correct one of the two events.
        ''' </summary>
        Private InitializeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TELLAVEL_InitializeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has chosen UseDefaultCredentials, or once the constructor has found
        ''' a non-local starting Url. While it is true, the Url setter never changes credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Sets the service address and decides whether later Url changes may switch off default
        ''' credentials.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Goes through the shadowing Url setter below, not straight to the base property, so
            ' the setter's credential check runs against whatever address the base held before.
            Me.Url = "http://localhost/TELLAVEL/SOAP/eam.asmx"
            ' For the built-in address, no port is given, so Uri reports the http default of 80.
            ' That is below 1024, so the test is false and the Else branch runs.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Written through the shadowing property, which sets the flag to true. The next
                ' line must therefore run after it to put the flag back to false.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local start counts as an explicit choice, so Url changes never clear
                ' credentials the caller may set later.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Declared Shadows, so the credential logic runs only when the caller holds this class's
        ''' type. Assigning Url through a base-class reference skips it.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three parts must hold: the current address is localhost on port 1024 or
                ' above, the caller never set UseDefaultCredentials, and the new address is not
                ' such a local one. For example, going from localhost on port 8080 to any other
                ' host clears credentials. Going to localhost on port 9000 leaves them unchanged.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, so the flag stays false. A later move
                    ' back to a non-local address can then be judged the same way.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Runs after the check because the check must read the old base address before it
                ' is replaced.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only so that any assignment through this class records the
        ''' caller's choice in the flag.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once set, the flag makes the Url setter leave credentials alone from then on,
                ' even if the caller assigns the value that was already there.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised on completion of ListProjectsAsync, including calls that failed or were
        ''' cancelled. Handlers check the argument's error and cancelled state before reading the
        ''' result.
        ''' </summary>
        Public Event ListProjectsCompleted As ListProjectsCompletedEventHandler
        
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
        ''' The attribute supplies the SOAP action and the namespaces used to wrap the UserID
        ''' argument in a literal document. Invoke finds it by the method name passed as its first
        ''' argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/ListProjects", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ListProjects(ByVal UserID As Integer) As String
            ' Blocks until the reply arrives. A SOAP fault or transport error surfaces as an
            ' exception from Invoke, not as a return value.
            Dim results() As Object = Me.Invoke("ListProjects", New Object() {UserID})
            ' The response holds one value, the service's return element, at index 0. It is cast
            ' to String without further parsing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns at once. The callback and asyncState are passed through to the base client, and
        ''' the reply is read by EndListProjects.
        ''' </summary>
        Public Function BeginListProjects(ByVal UserID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ListProjects", New Object() {UserID}, callback, asyncState)
        End Function
        
        Public Function EndListProjects(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginListProjects. EndInvoke waits if the call is
            ' still running and rethrows any failure from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state, so the Completed event carries no caller token for
        ''' this call.
        ''' </summary>
        Public Overloads Sub ListProjectsAsync(ByVal UserID As Integer)
            Me.ListProjectsAsync(UserID, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState travels with the call into the Completed event's arguments. It is also the
        ''' value CancelAsync uses to find this call.
        ''' </summary>
        Public Overloads Sub ListProjectsAsync(ByVal UserID As Integer, ByVal userState As Object)
            ' Creates the callback only once per proxy instance, so repeated calls do not allocate
            ' a new delegate each time.
            If (Me.ListProjectsOperationCompleted Is Nothing) Then
                Me.ListProjectsOperationCompleted = AddressOf Me.OnListProjectsOperationCompleted
            End If
            ' The base client runs the request and then posts the callback through the
            ' synchronization context that was current when this line ran. Handlers therefore run,
            ' for example, on the thread that started the call.
            Me.InvokeAsync("ListProjects", New Object() {UserID}, Me.ListProjectsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base client's completion object and turns it into the operation-specific
        ''' event.
        ''' </summary>
        Private Sub OnListProjectsOperationCompleted(ByVal arg As Object)
            ' ListProjectsCompletedEvent is the delegate field behind the event. When no handler
            ' is attached, the result is dropped without building event arguments.
            If (Not (Me.ListProjectsCompletedEvent) Is Nothing) Then
                ' The base client always passes InvokeCompletedEventArgs here, so the direct cast
                ' holds for calls started by ListProjectsAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the event's own argument
                ' type, which is where the string result is read from Results.
                RaiseEvent ListProjectsCompleted(Me, New ListProjectsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/TELLAVEL_ListProjects", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TELLAVEL_ListProjects(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer) As String
            ' Username and Password go into the SOAP body as the first two ordinary arguments,
            ' ahead of UserID, in exactly the order of this array.
            Dim results() As Object = Me.Invoke("TELLAVEL_ListProjects", New Object() {Username, Password, UserID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginTELLAVEL_ListProjects(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order matches the blocking form, so the service sees the same request
            ' whichever pattern starts it.
            Return Me.BeginInvoke("TELLAVEL_ListProjects", New Object() {Username, Password, UserID}, callback, asyncState)
        End Function
        
        Public Function EndTELLAVEL_ListProjects(ByVal asyncResult As System.IAsyncResult) As String
            ' Must be paired with BeginTELLAVEL_ListProjects. An IAsyncResult from another Begin
            ' call is not matched to this operation's result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TELLAVEL_ListProjectsAsync(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer)
            Me.TELLAVEL_ListProjectsAsync(Username, Password, UserID, Nothing)
        End Sub
        
        Public Overloads Sub TELLAVEL_ListProjectsAsync(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal userState As Object)
            ' Uses its own cached callback, so a TELLAVEL call never raises the plain
            ' ListProjectsCompleted event.
            If (Me.TELLAVEL_ListProjectsOperationCompleted Is Nothing) Then
                Me.TELLAVEL_ListProjectsOperationCompleted = AddressOf Me.OnTELLAVEL_ListProjectsOperationCompleted
            End If
            Me.InvokeAsync("TELLAVEL_ListProjects", New Object() {Username, Password, UserID}, Me.TELLAVEL_ListProjectsOperationCompleted, userState)
        End Sub
        
        Private Sub OnTELLAVEL_ListProjectsOperationCompleted(ByVal arg As Object)
            ' The check reads the delegate field behind TELLAVEL_ListProjectsCompleted, not the
            ' field behind ListProjectsCompleted.
            If (Not (Me.TELLAVEL_ListProjectsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TELLAVEL_ListProjectsCompleted(Me, New TELLAVEL_ListProjectsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/NewRun", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NewRun(ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String) As String
            ' zegbXML is sent as a string argument, so any XML it holds is serialized as escaped
            ' text inside its element, not as nested elements.
            Dim results() As Object = Me.Invoke("NewRun", New Object() {UserID, Title, ProjectID, zegbXML})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginNewRun(ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The four arguments must stay in the same order as in NewRun. Otherwise the wrapped
            ' request would name values under the wrong parameter elements.
            Return Me.BeginInvoke("NewRun", New Object() {UserID, Title, ProjectID, zegbXML}, callback, asyncState)
        End Function
        
        Public Function EndNewRun(ByVal asyncResult As System.IAsyncResult) As String
            ' The service's reply to creating a run comes back as a single string. Any identifier
            ' it contains has to be parsed by the caller.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub NewRunAsync(ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String)
            Me.NewRunAsync(UserID, Title, ProjectID, zegbXML, Nothing)
        End Sub
        
        Public Overloads Sub NewRunAsync(ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String, ByVal userState As Object)
            ' Created on the first NewRunAsync call. Later calls on the same instance reuse the
            ' delegate.
            If (Me.NewRunOperationCompleted Is Nothing) Then
                Me.NewRunOperationCompleted = AddressOf Me.OnNewRunOperationCompleted
            End If
            ' Every argument is captured in the array before the call starts, so changing the
            ' caller's variables afterwards does not alter the request.
            Me.InvokeAsync("NewRun", New Object() {UserID, Title, ProjectID, zegbXML}, Me.NewRunOperationCompleted, userState)
        End Sub
        
        Private Sub OnNewRunOperationCompleted(ByVal arg As Object)
            ' No handler attached means the completed NewRun result is never surfaced, although
            ' the request itself was still sent.
            If (Not (Me.NewRunCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NewRunCompleted(Me, New NewRunCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/TELLAVEL_NewRun", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TELLAVEL_NewRun(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String) As String
            ' Six arguments in all: the two credential strings first, then the same four that
            ' NewRun sends.
            Dim results() As Object = Me.Invoke("TELLAVEL_NewRun", New Object() {Username, Password, UserID, Title, ProjectID, zegbXML})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginTELLAVEL_NewRun(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' callback and asyncState are not part of the SOAP request. They go to the base client
            ' only.
            Return Me.BeginInvoke("TELLAVEL_NewRun", New Object() {Username, Password, UserID, Title, ProjectID, zegbXML}, callback, asyncState)
        End Function
        
        Public Function EndTELLAVEL_NewRun(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TELLAVEL_NewRunAsync(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String)
            Me.TELLAVEL_NewRunAsync(Username, Password, UserID, Title, ProjectID, zegbXML, Nothing)
        End Sub
        
        Public Overloads Sub TELLAVEL_NewRunAsync(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String, ByVal userState As Object)
            ' Separate from the plain NewRun callback, so each operation's completion stays with
            ' its own event.
            If (Me.TELLAVEL_NewRunOperationCompleted Is Nothing) Then
                Me.TELLAVEL_NewRunOperationCompleted = AddressOf Me.OnTELLAVEL_NewRunOperationCompleted
            End If
            Me.InvokeAsync("TELLAVEL_NewRun", New Object() {Username, Password, UserID, Title, ProjectID, zegbXML}, Me.TELLAVEL_NewRunOperationCompleted, userState)
        End Sub
        
        Private Sub OnTELLAVEL_NewRunOperationCompleted(ByVal arg As Object)
            ' The delegate field behind TELLAVEL_NewRunCompleted. It is Nothing until a handler is
            ' added with AddHandler or Handles.
            If (Not (Me.TELLAVEL_NewRunCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TELLAVEL_NewRunCompleted(Me, New TELLAVEL_NewRunCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/GetResults", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetResults(ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer) As String
            ' ResultType is passed through unchanged as an integer. The proxy does not check its
            ' range, so any value reaches the service.
            Dim results() As Object = Me.Invoke("GetResults", New Object() {UserID, RunID, ResultType})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetResults(ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three-value array as GetResults, in UserID, RunID, ResultType order.
            Return Me.BeginInvoke("GetResults", New Object() {UserID, RunID, ResultType}, callback, asyncState)
        End Function
        
        Public Function EndGetResults(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault raised by the service for the call started in BeginGetResults.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetResultsAsync(ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer)
            Me.GetResultsAsync(UserID, RunID, ResultType, Nothing)
        End Sub
        
        Public Overloads Sub GetResultsAsync(ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer, ByVal userState As Object)
            ' Set lazily on first use, like the other OperationCompleted fields.
            If (Me.GetResultsOperationCompleted Is Nothing) Then
                Me.GetResultsOperationCompleted = AddressOf Me.OnGetResultsOperationCompleted
            End If
            ' userState lets a caller tell apart several GetResults calls that are in progress at
            ' once when the Completed event fires.
            Me.InvokeAsync("GetResults", New Object() {UserID, RunID, ResultType}, Me.GetResultsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetResultsOperationCompleted(ByVal arg As Object)
            ' Skips building the event arguments when no GetResultsCompleted handler is attached.
            If (Not (Me.GetResultsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetResultsCompleted(Me, New GetResultsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/TELLAVEL_GetResults", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TELLAVEL_GetResults(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer) As String
            ' Credentials first, then the three GetResults values. A mismatch between this order
            ' and the parameter list would send values under the wrong element names.
            Dim results() As Object = Me.Invoke("TELLAVEL_GetResults", New Object() {Username, Password, UserID, RunID, ResultType})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginTELLAVEL_GetResults(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same array as the blocking TELLAVEL_GetResults, so both patterns send identical
            ' requests.
            Return Me.BeginInvoke("TELLAVEL_GetResults", New Object() {Username, Password, UserID, RunID, ResultType}, callback, asyncState)
        End Function
        
        Public Function EndTELLAVEL_GetResults(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TELLAVEL_GetResultsAsync(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer)
            Me.TELLAVEL_GetResultsAsync(Username, Password, UserID, RunID, ResultType, Nothing)
        End Sub
        
        Public Overloads Sub TELLAVEL_GetResultsAsync(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer, ByVal userState As Object)
            ' Cached once per instance, so TELLAVEL_GetResultsAsync calls reuse one delegate.
            If (Me.TELLAVEL_GetResultsOperationCompleted Is Nothing) Then
                Me.TELLAVEL_GetResultsOperationCompleted = AddressOf Me.OnTELLAVEL_GetResultsOperationCompleted
            End If
            Me.InvokeAsync("TELLAVEL_GetResults", New Object() {Username, Password, UserID, RunID, ResultType}, Me.TELLAVEL_GetResultsOperationCompleted, userState)
        End Sub
        
        Private Sub OnTELLAVEL_GetResultsOperationCompleted(ByVal arg As Object)
            ' Delegate field behind TELLAVEL_GetResultsCompleted. It is checked before the cast so
            ' that nothing is built when no one listens.
            If (Not (Me.TELLAVEL_GetResultsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TELLAVEL_GetResultsCompleted(Me, New TELLAVEL_GetResultsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/ListRuns", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ListRuns(ByVal UserID As Integer, ByVal ProjectId As Integer) As String
            ' ProjectId is sent under that exact spelling. The parameter name forms the element
            ' name in the wrapped request.
            Dim results() As Object = Me.Invoke("ListRuns", New Object() {UserID, ProjectId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginListRuns(ByVal UserID As Integer, ByVal ProjectId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns immediately. EndListRuns collects the string reply.
            Return Me.BeginInvoke("ListRuns", New Object() {UserID, ProjectId}, callback, asyncState)
        End Function
        
        Public Function EndListRuns(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for completion if needed and rethrows any error from the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ListRunsAsync(ByVal UserID As Integer, ByVal ProjectId As Integer)
            Me.ListRunsAsync(UserID, ProjectId, Nothing)
        End Sub
        
        Public Overloads Sub ListRunsAsync(ByVal UserID As Integer, ByVal ProjectId As Integer, ByVal userState As Object)
            ' Lazily created, like the other operation callbacks.
            If (Me.ListRunsOperationCompleted Is Nothing) Then
                Me.ListRunsOperationCompleted = AddressOf Me.OnListRunsOperationCompleted
            End If
            ' Two-value array in UserID, ProjectId order, matching ListRuns.
            Me.InvokeAsync("ListRuns", New Object() {UserID, ProjectId}, Me.ListRunsOperationCompleted, userState)
        End Sub
        
        Private Sub OnListRunsOperationCompleted(ByVal arg As Object)
            ' Delegate field behind ListRunsCompleted. When it is Nothing, the completion is
            ' ignored.
            If (Not (Me.ListRunsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ListRunsCompleted(Me, New ListRunsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/TELLAVEL_ListRuns", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TELLAVEL_ListRuns(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal ProjectId As Integer) As String
            ' The credential strings come before UserID and ProjectId in the request body.
            Dim results() As Object = Me.Invoke("TELLAVEL_ListRuns", New Object() {Username, Password, UserID, ProjectId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginTELLAVEL_ListRuns(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal ProjectId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Argument order mirrors TELLAVEL_ListRuns exactly.
            Return Me.BeginInvoke("TELLAVEL_ListRuns", New Object() {Username, Password, UserID, ProjectId}, callback, asyncState)
        End Function
        
        Public Function EndTELLAVEL_ListRuns(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TELLAVEL_ListRunsAsync(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal ProjectId As Integer)
            Me.TELLAVEL_ListRunsAsync(Username, Password, UserID, ProjectId, Nothing)
        End Sub
        
        Public Overloads Sub TELLAVEL_ListRunsAsync(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal ProjectId As Integer, ByVal userState As Object)
            ' Kept separate from the ListRuns callback, so completion raises
            ' TELLAVEL_ListRunsCompleted only.
            If (Me.TELLAVEL_ListRunsOperationCompleted Is Nothing) Then
                Me.TELLAVEL_ListRunsOperationCompleted = AddressOf Me.OnTELLAVEL_ListRunsOperationCompleted
            End If
            Me.InvokeAsync("TELLAVEL_ListRuns", New Object() {Username, Password, UserID, ProjectId}, Me.TELLAVEL_ListRunsOperationCompleted, userState)
        End Sub
        
        Private Sub OnTELLAVEL_ListRunsOperationCompleted(ByVal arg As Object)
            ' Reads the delegate field behind TELLAVEL_ListRunsCompleted.
            If (Not (Me.TELLAVEL_ListRunsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TELLAVEL_ListRunsCompleted(Me, New TELLAVEL_ListRunsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/Initialize", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Initialize(ByVal Username As String, ByVal Password As String) As String
            ' Initialize takes a user name and password itself. It has the same signature as
            ' TELLAVEL_Initialize but calls a different service operation.
            Dim results() As Object = Me.Invoke("Initialize", New Object() {Username, Password})
            ' The reply string is returned as it stands. Any status it carries must be read by the
            ' caller.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginInitialize(ByVal Username As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Carries the same two credential arguments as the blocking Initialize.
            Return Me.BeginInvoke("Initialize", New Object() {Username, Password}, callback, asyncState)
        End Function
        
        Public Function EndInitialize(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginInitialize. Results from TELLAVEL_Initialize
            ' calls are read with EndTELLAVEL_Initialize.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub InitializeAsync(ByVal Username As String, ByVal Password As String)
            Me.InitializeAsync(Username, Password, Nothing)
        End Sub
        
        Public Overloads Sub InitializeAsync(ByVal Username As String, ByVal Password As String, ByVal userState As Object)
            ' Initialize's callback is separate from TELLAVEL_Initialize's, even though both send
            ' identical argument arrays.
            If (Me.InitializeOperationCompleted Is Nothing) Then
                Me.InitializeOperationCompleted = AddressOf Me.OnInitializeOperationCompleted
            End If
            ' Only the operation name in the first argument separates this request from the
            ' TELLAVEL_Initialize one.
            Me.InvokeAsync("Initialize", New Object() {Username, Password}, Me.InitializeOperationCompleted, userState)
        End Sub
        
        Private Sub OnInitializeOperationCompleted(ByVal arg As Object)
            ' Delegate field behind InitializeCompleted.
            If (Not (Me.InitializeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InitializeCompleted(Me, New InitializeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/TELLAVEL_Initialize", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TELLAVEL_Initialize(ByVal Username As String, ByVal Password As String) As String
            ' Same two-value array as Initialize, sent to the TELLAVEL_Initialize operation
            ' instead.
            Dim results() As Object = Me.Invoke("TELLAVEL_Initialize", New Object() {Username, Password})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginTELLAVEL_Initialize(ByVal Username As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation name here must match the TELLAVEL_Initialize method name. BeginInvoke
            ' looks up that method's attribute by name.
            Return Me.BeginInvoke("TELLAVEL_Initialize", New Object() {Username, Password}, callback, asyncState)
        End Function
        
        Public Function EndTELLAVEL_Initialize(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TELLAVEL_InitializeAsync(ByVal Username As String, ByVal Password As String)
            Me.TELLAVEL_InitializeAsync(Username, Password, Nothing)
        End Sub
        
        Public Overloads Sub TELLAVEL_InitializeAsync(ByVal Username As String, ByVal Password As String, ByVal userState As Object)
            ' Cached once, and pointed at the handler that raises TELLAVEL_InitializeCompleted.
            If (Me.TELLAVEL_InitializeOperationCompleted Is Nothing) Then
                Me.TELLAVEL_InitializeOperationCompleted = AddressOf Me.OnTELLAVEL_InitializeOperationCompleted
            End If
            Me.InvokeAsync("TELLAVEL_Initialize", New Object() {Username, Password}, Me.TELLAVEL_InitializeOperationCompleted, userState)
        End Sub
        
        Private Sub OnTELLAVEL_InitializeOperationCompleted(ByVal arg As Object)
            ' Delegate field behind TELLAVEL_InitializeCompleted.
            If (Not (Me.TELLAVEL_InitializeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TELLAVEL_InitializeCompleted(Me, New TELLAVEL_InitializeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending event-based call started with this userState, whichever operation it
        ''' belongs to. That call's Completed event then reports Cancelled. Calls started through
        ''' Begin methods are not tracked by userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL points at localhost on port 1024 or above. Only the host and port
        ''' are checked, never the path or scheme. Nothing or an empty string returns false.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed string makes the Uri constructor throw. That exception
            ' reaches whoever set Url.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' The host match ignores case, so LOCALHOST also counts. Port 8080 gives true, while a
            ' URL with no port on http gives 80 and so false. An IP loopback address does not
            ' match because only the host name is compared.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
