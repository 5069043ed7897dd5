' Wraps a SOAP web service behind typed calls. Each operation puts its arguments into an object
' array in parameter order and hands it, with the operation name, to the SoapHttpClientProtocol
' base, which builds the request, posts it to Url and gives back the single String result. Each
' Async overload creates its own callback field on first use. That callback routes completion into
' a private handler, which raises the matching public event only when a handler is attached. The
' constructor reads the endpoint from application settings and turns on default credentials for a
' localhost endpoint on port 1024 or higher. The shadowing Url and UseDefaultCredentials members
' then track whether the caller made that choice, so a later move to a remote endpoint can undo
' the constructor's default.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.brideto.www
    
    ''' <summary>
    ''' Client proxy for the EAMSoap binding. Every operation comes in two forms: a plain one that
    ''' passes a UserID, and a TELLAVEL_ one that also sends Username and Password as the first two body
    ''' elements. Each form has a blocking call, a Begin/End pair and an event-based Async overload.
    ''' DebuggerStepThrough makes the debugger step over these members, and DesignerCategory "code"
    ''' keeps the designer from opening the class as a component.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="EAMSoap", [Namespace]:="http://tempuri.org/TELLAVEL/WebService")>  _
    Public Class EAM
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One callback per operation. The matching Async overload creates it on first use and
        ''' reuses it afterwards. The base class invokes it when an InvokeAsync call finishes, and
        ''' it forwards to the private On...OperationCompleted handler of the same operation.
        ''' </summary>
        Private ListProjectsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Kept apart from the plain ListProjects callback so that each form raises only its own
        ''' completion event; the same split holds for every pair of fields below.
        ''' </summary>
        Private TELLAVEL_ListProjectsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NewRunOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TELLAVEL_NewRunOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetResultsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TELLAVEL_GetResultsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ListRunsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TELLAVEL_ListRunsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InitializeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TELLAVEL_InitializeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has set UseDefaultCredentials through this class, or when the
        ''' constructor found a non-local endpoint. Only while it stays False may the Url setter
        ''' switch default credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assigns through the shadowing Url setter below. The flag still holds its Boolean
            ' default False here, so that setter clears credentials only if the base Url is
            ' already local and the configured one is not.
            Me.Url = Global.PriroTra.My.MySettings.Default.PriroTra_com_brideto_www_EAM
            ' Example: a configured endpoint on localhost port 8080 returns True and takes this
            ' branch. Plain localhost with no port reports the http default 80 and goes to Else.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must come after the previous line, because the shadowing UseDefaultCredentials
                ' setter has just marked the flag True. Resetting it records the credentials as a
                ' constructor default that a later switch to a remote Url may undo.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A remote endpoint counts as an explicit choice. Nothing later sets the flag back
                ' to False, so for this instance the Url setter never clears credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than overrides the base Url. Code that holds the object as its base type
        ''' reaches the base property directly and skips this credential handling.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Clears default credentials only when three things hold: the current base Url is
                ' local, no caller has set UseDefaultCredentials, and the new value is not local.
                ' Example: moving from localhost:8080 to a remote host turns them off, while
                ' moving between two high localhost ports leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays False; going
                    ' through Me.UseDefaultCredentials would mark the value as set by a caller.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Assigned only after the test, because the test has to read the previous base
                ' Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also shadows, so only assignments made through this class count as explicit.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' From here on the Url setter leaves credentials alone, whatever endpoints follow.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised only from the private completion handlers after an InvokeAsync call ends. Each
        ''' handler passes the raw results, any error, the cancel flag and the caller's userState in
        ''' the matching event-args type.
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
        ''' The attribute supplies the SOAP action, the request and response namespaces and literal
        ''' wrapped encoding. The base class looks it up by the method name given to Invoke, so that
        ''' string has to match this method's own name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/ListProjects", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ListProjects(ByVal UserID As Integer) As String
            ' Array order must match this method's parameter order, because the base class
            ' serializes the entries against that signature. A SOAP fault or transport failure
            ' surfaces as an exception from Invoke.
            Dim results() As Object = Me.Invoke("ListProjects", New Object() {UserID})
            ' The response holds one return value at index 0. With Option Strict Off, CType turns
            ' it into a String, and an absent value comes back as Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. callback runs when it finishes, and asyncState
        ''' is available from the returned IAsyncResult.
        ''' </summary>
        Public Function BeginListProjects(ByVal UserID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ListProjects", New Object() {UserID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Takes the IAsyncResult from BeginListProjects. EndInvoke waits for the call to end and
        ''' throws any failure here, not inside the callback.
        ''' </summary>
        Public Function EndListProjects(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the completion event reports UserState as Nothing.
        ''' </summary>
        Public Overloads Sub ListProjectsAsync(ByVal UserID As Integer)
            Me.ListProjectsAsync(UserID, Nothing)
        End Sub
        
        Public Overloads Sub ListProjectsAsync(ByVal UserID As Integer, ByVal userState As Object)
            ' Builds the delegate once per instance; later ListProjectsAsync calls reuse it.
            If (Me.ListProjectsOperationCompleted Is Nothing) Then
                Me.ListProjectsOperationCompleted = AddressOf Me.OnListProjectsOperationCompleted
            End If
            ' Returns at once. The base class runs the request and calls the callback with an
            ' InvokeCompletedEventArgs, which is the type the handler below casts to.
            Me.InvokeAsync("ListProjects", New Object() {UserID}, Me.ListProjectsOperationCompleted, userState)
        End Sub
        
        Private Sub OnListProjectsOperationCompleted(ByVal arg As Object)
            ' ListProjectsCompletedEvent is the delegate field VB keeps behind the event. Testing
            ' it skips building event args when no handler is attached, so a finished call with no
            ' subscriber is dropped without notice.
            If (Not (Me.ListProjectsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is handed over whole; reading the String out of it is left to
                ' ListProjectsCompletedEventArgs.
                RaiseEvent ListProjectsCompleted(Me, New ListProjectsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/TELLAVEL_ListProjects", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TELLAVEL_ListProjects(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer) As String
            ' Apart from the two leading credential entries, the array matches ListProjects, so a
            ' change to one form does not reach the other.
            Dim results() As Object = Me.Invoke("TELLAVEL_ListProjects", New Object() {Username, Password, UserID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginTELLAVEL_ListProjects(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TELLAVEL_ListProjects", New Object() {Username, Password, UserID}, callback, asyncState)
        End Function
        
        Public Function EndTELLAVEL_ListProjects(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TELLAVEL_ListProjectsAsync(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer)
            Me.TELLAVEL_ListProjectsAsync(Username, Password, UserID, Nothing)
        End Sub
        
        Public Overloads Sub TELLAVEL_ListProjectsAsync(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal userState As Object)
            ' Uses its own field rather than ListProjectsOperationCompleted, so completions of
            ' this form reach only TELLAVEL_ListProjectsCompleted.
            If (Me.TELLAVEL_ListProjectsOperationCompleted Is Nothing) Then
                Me.TELLAVEL_ListProjectsOperationCompleted = AddressOf Me.OnTELLAVEL_ListProjectsOperationCompleted
            End If
            Me.InvokeAsync("TELLAVEL_ListProjects", New Object() {Username, Password, UserID}, Me.TELLAVEL_ListProjectsOperationCompleted, userState)
        End Sub
        
        Private Sub OnTELLAVEL_ListProjectsOperationCompleted(ByVal arg As Object)
            ' Same guard as the plain form: with no subscriber the result is discarded.
            If (Not (Me.TELLAVEL_ListProjectsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TELLAVEL_ListProjectsCompleted(Me, New TELLAVEL_ListProjectsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/NewRun", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NewRun(ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String) As String
            ' Example: NewRun(5, t, 12, x) sends {5, t, 12, x}. zegbXML goes out as an ordinary
            ' String element, so any markup in it is escaped as text rather than embedded as XML.
            Dim results() As Object = Me.Invoke("NewRun", New Object() {UserID, Title, ProjectID, zegbXML})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginNewRun(ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same four-entry array as the blocking call; callback and asyncState are not part of
            ' the request body.
            Return Me.BeginInvoke("NewRun", New Object() {UserID, Title, ProjectID, zegbXML}, callback, asyncState)
        End Function
        
        Public Function EndNewRun(ByVal asyncResult As System.IAsyncResult) As String
            ' Throws here if the request failed; the String return follows the same index 0 rule
            ' as the blocking call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub NewRunAsync(ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String)
            Me.NewRunAsync(UserID, Title, ProjectID, zegbXML, Nothing)
        End Sub
        
        Public Overloads Sub NewRunAsync(ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String, ByVal userState As Object)
            If (Me.NewRunOperationCompleted Is Nothing) Then
                Me.NewRunOperationCompleted = AddressOf Me.OnNewRunOperationCompleted
            End If
            ' userState comes back in NewRunCompletedEventArgs, and CancelAsync uses it to find
            ' this pending call.
            Me.InvokeAsync("NewRun", New Object() {UserID, Title, ProjectID, zegbXML}, Me.NewRunOperationCompleted, userState)
        End Sub
        
        Private Sub OnNewRunOperationCompleted(ByVal arg As Object)
            ' Does nothing when no handler is attached to NewRunCompleted.
            If (Not (Me.NewRunCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NewRunCompleted(Me, New NewRunCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/TELLAVEL_NewRun", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TELLAVEL_NewRun(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String) As String
            ' Six entries: the two credential strings first, then the same four values NewRun
            ' sends, in the same order.
            Dim results() As Object = Me.Invoke("TELLAVEL_NewRun", New Object() {Username, Password, UserID, Title, ProjectID, zegbXML})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginTELLAVEL_NewRun(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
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
            ' Lazily built like the other callbacks, but kept apart from NewRunOperationCompleted.
            If (Me.TELLAVEL_NewRunOperationCompleted Is Nothing) Then
                Me.TELLAVEL_NewRunOperationCompleted = AddressOf Me.OnTELLAVEL_NewRunOperationCompleted
            End If
            Me.InvokeAsync("TELLAVEL_NewRun", New Object() {Username, Password, UserID, Title, ProjectID, zegbXML}, Me.TELLAVEL_NewRunOperationCompleted, userState)
        End Sub
        
        Private Sub OnTELLAVEL_NewRunOperationCompleted(ByVal arg As Object)
            If (Not (Me.TELLAVEL_NewRunCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TELLAVEL_NewRunCompleted(Me, New TELLAVEL_NewRunCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/GetResults", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetResults(ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer) As String
            ' All three arguments are Integers, so the types catch no ordering mistake. Swapping
            ' RunID and ResultType in this array still serializes, with each value sent under the
            ' other's element name.
            Dim results() As Object = Me.Invoke("GetResults", New Object() {UserID, RunID, ResultType})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetResults(ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetResults", New Object() {UserID, RunID, ResultType}, callback, asyncState)
        End Function
        
        Public Function EndGetResults(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts index 0 like the blocking form; a non-String value relies on Option Strict Off
            ' conversion.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetResultsAsync(ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer)
            Me.GetResultsAsync(UserID, RunID, ResultType, Nothing)
        End Sub
        
        Public Overloads Sub GetResultsAsync(ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer, ByVal userState As Object)
            If (Me.GetResultsOperationCompleted Is Nothing) Then
                Me.GetResultsOperationCompleted = AddressOf Me.OnGetResultsOperationCompleted
            End If
            ' Completion goes to OnGetResultsOperationCompleted, which raises GetResultsCompleted
            ' only if a handler is attached.
            Me.InvokeAsync("GetResults", New Object() {UserID, RunID, ResultType}, Me.GetResultsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetResultsOperationCompleted(ByVal arg As Object)
            ' A failed or cancelled call still raises the event, with Error or Cancelled set on
            ' the args.
            If (Not (Me.GetResultsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetResultsCompleted(Me, New GetResultsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/TELLAVEL_GetResults", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TELLAVEL_GetResults(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer) As String
            ' Five entries: the credentials, then UserID, RunID and ResultType in that order.
            Dim results() As Object = Me.Invoke("TELLAVEL_GetResults", New Object() {Username, Password, UserID, RunID, ResultType})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginTELLAVEL_GetResults(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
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
            If (Me.TELLAVEL_GetResultsOperationCompleted Is Nothing) Then
                Me.TELLAVEL_GetResultsOperationCompleted = AddressOf Me.OnTELLAVEL_GetResultsOperationCompleted
            End If
            ' The callback comes from the field set just above, never from the plain GetResults
            ' field.
            Me.InvokeAsync("TELLAVEL_GetResults", New Object() {Username, Password, UserID, RunID, ResultType}, Me.TELLAVEL_GetResultsOperationCompleted, userState)
        End Sub
        
        Private Sub OnTELLAVEL_GetResultsOperationCompleted(ByVal arg As Object)
            If (Not (Me.TELLAVEL_GetResultsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TELLAVEL_GetResultsCompleted(Me, New TELLAVEL_GetResultsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/ListRuns", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ListRuns(ByVal UserID As Integer, ByVal ProjectId As Integer) As String
            ' The parameter is spelled ProjectId here but ProjectID in NewRun. The wrapped request
            ' takes each element name from its own parameter, so the casing differs between the
            ' two messages.
            Dim results() As Object = Me.Invoke("ListRuns", New Object() {UserID, ProjectId})
            Return CType(results(0),String)
        End Function
        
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
        
        Public Overloads Sub ListRunsAsync(ByVal UserID As Integer, ByVal ProjectId As Integer, ByVal userState As Object)
            If (Me.ListRunsOperationCompleted Is Nothing) Then
                Me.ListRunsOperationCompleted = AddressOf Me.OnListRunsOperationCompleted
            End If
            ' Two Integers in signature order; Nothing as userState is accepted and simply
            ' returned in the event args.
            Me.InvokeAsync("ListRuns", New Object() {UserID, ProjectId}, Me.ListRunsOperationCompleted, userState)
        End Sub
        
        Private Sub OnListRunsOperationCompleted(ByVal arg As Object)
            ' Same subscriber guard as the other handlers.
            If (Not (Me.ListRunsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ListRunsCompleted(Me, New ListRunsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/TELLAVEL_ListRuns", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TELLAVEL_ListRuns(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal ProjectId As Integer) As String
            ' Four entries; ProjectId keeps the casing used by the plain ListRuns.
            Dim results() As Object = Me.Invoke("TELLAVEL_ListRuns", New Object() {Username, Password, UserID, ProjectId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginTELLAVEL_ListRuns(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal ProjectId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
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
            ' Separate field, so TELLAVEL_ListRuns completions never reach ListRunsCompleted
            ' handlers.
            If (Me.TELLAVEL_ListRunsOperationCompleted Is Nothing) Then
                Me.TELLAVEL_ListRunsOperationCompleted = AddressOf Me.OnTELLAVEL_ListRunsOperationCompleted
            End If
            Me.InvokeAsync("TELLAVEL_ListRuns", New Object() {Username, Password, UserID, ProjectId}, Me.TELLAVEL_ListRunsOperationCompleted, userState)
        End Sub
        
        Private Sub OnTELLAVEL_ListRunsOperationCompleted(ByVal arg As Object)
            If (Not (Me.TELLAVEL_ListRunsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TELLAVEL_ListRunsCompleted(Me, New TELLAVEL_ListRunsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Initialize takes credentials in both forms. The TELLAVEL_ variant differs only in operation
        ''' name and action URI.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/Initialize", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Initialize(ByVal Username As String, ByVal Password As String) As String
            ' No UserID here; the request holds only the two credential strings.
            Dim results() As Object = Me.Invoke("Initialize", New Object() {Username, Password})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginInitialize(ByVal Username As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Initialize", New Object() {Username, Password}, callback, asyncState)
        End Function
        
        Public Function EndInitialize(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The String result comes from index 0, as in the blocking call.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub InitializeAsync(ByVal Username As String, ByVal Password As String)
            Me.InitializeAsync(Username, Password, Nothing)
        End Sub
        
        Public Overloads Sub InitializeAsync(ByVal Username As String, ByVal Password As String, ByVal userState As Object)
            If (Me.InitializeOperationCompleted Is Nothing) Then
                Me.InitializeOperationCompleted = AddressOf Me.OnInitializeOperationCompleted
            End If
            ' Completion goes to OnInitializeOperationCompleted via the field set just above.
            Me.InvokeAsync("Initialize", New Object() {Username, Password}, Me.InitializeOperationCompleted, userState)
        End Sub
        
        Private Sub OnInitializeOperationCompleted(ByVal arg As Object)
            ' InitializeCompleted fires only when a handler is attached; otherwise the result is
            ' discarded.
            If (Not (Me.InitializeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InitializeCompleted(Me, New InitializeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/TELLAVEL_Initialize", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TELLAVEL_Initialize(ByVal Username As String, ByVal Password As String) As String
            ' Same two-entry array as Initialize, posted under the other operation name.
            Dim results() As Object = Me.Invoke("TELLAVEL_Initialize", New Object() {Username, Password})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginTELLAVEL_Initialize(ByVal Username As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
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
            If (Me.TELLAVEL_InitializeOperationCompleted Is Nothing) Then
                ' Has its own callback field and event, so a handler on InitializeCompleted does
                ' not see these completions.
                Me.TELLAVEL_InitializeOperationCompleted = AddressOf Me.OnTELLAVEL_InitializeOperationCompleted
            End If
            Me.InvokeAsync("TELLAVEL_Initialize", New Object() {Username, Password}, Me.TELLAVEL_InitializeOperationCompleted, userState)
        End Sub
        
        Private Sub OnTELLAVEL_InitializeOperationCompleted(ByVal arg As Object)
            ' Wraps the results in TELLAVEL_InitializeCompletedEventArgs, not the plain Initialize
            ' args type.
            If (Not (Me.TELLAVEL_InitializeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TELLAVEL_InitializeCompleted(Me, New TELLAVEL_InitializeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Hands straight to the base CancelAsync. That cancels a pending InvokeAsync call
            ' started with the same userState, unless it has already finished, and the completion
            ' event then reports Cancelled.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Counts an endpoint as local when its host is the name localhost, compared ignoring case,
        ''' and its port is 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns False before any Uri is built. Is compares references, so this test
            ' matches the String.Empty instance itself. Any other string reaches New Uri, which
            ' throws UriFormatException when the text is not an absolute URI.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
