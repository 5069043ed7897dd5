' Implements a SOAP client over SoapHttpClientProtocol for five remote operations: ListProjects,
' NewRun, GetResults, ListRuns and Initialize. Each operation can be called three ways: a blocking
' call through Invoke, a Begin/End pair built on IAsyncResult, or an Async overload that sends
' completion through a cached SendOrPostCallback. That callback goes to a private handler, which
' wraps the base InvokeCompletedEventArgs in a typed event-args class and raises the matching
' Completed event. Every operation returns one string, read from element 0 of the result array.
' The Url and UseDefaultCredentials properties are shadowed so that the credential setting and the
' endpoint stay consistent.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace brideto1.propagation.net
    
    ''' <summary>
    ''' Client for the EAMSoap binding. All five operations share this instance's Url, credentials
    ''' and pending-call bookkeeping.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="EAMSoap", [Namespace]:="http://tempuri.org/TELLAVEL/WebService")>  _
    Public Class EAM
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Delegate to OnListProjectsOperationCompleted. It is created on the first
        ''' ListProjectsAsync call and reused afterwards. The other four OperationCompleted fields
        ''' work the same way for their own operations.
        ''' </summary>
        Private ListProjectsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NewRunOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetResultsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ListRunsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InitializeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has set UseDefaultCredentials, or once the constructor finds a
        ''' non-local URL. While it stays false, the Url setter may turn default credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The endpoint is fixed when the object is built. Assign Url afterwards to target a
            ' different server.
            Me.Url = "http://203.0.113.10/SOAP/eam.asmx"
            ' For a localhost URL on port 1024 or higher, default credentials are turned on and
            ' the flag is left false, so a later move to a non-local URL can undo the setting. Any
            ' other URL sets the flag, and later Url changes then leave credentials alone.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Because the property is Shadows rather than Overrides, this logic runs only when the
        ''' object is referenced as EAM. Setting Url through a base-class reference skips it.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes to MyBase directly so the flag stays false. Going through the
                    ' shadowing setter would mark the choice as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored only after the comparison above, which needs the previous value in
                ' MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that every assignment is recorded in
        ''' useDefaultCredentialsSetExplicitly.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment counts as an explicit choice, even one that repeats the current
                ' value. From then on the Url setter never changes credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event ListProjectsCompleted As ListProjectsCompletedEventHandler
        
        '''<remarks/>
        Public Event NewRunCompleted As NewRunCompletedEventHandler
        
        '''<remarks/>
        Public Event GetResultsCompleted As GetResultsCompletedEventHandler
        
        '''<remarks/>
        Public Event ListRunsCompleted As ListRunsCompletedEventHandler
        
        '''<remarks/>
        Public Event InitializeCompleted As InitializeCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/ListProjects", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ListProjects(ByVal UserID As Integer) As String
            ' Invoke finds the SOAP action and the wrapped literal message shape from this
            ' method's attribute. It sends the arguments in array order and blocks until the reply
            ' arrives. Transport and SOAP faults come back as exceptions from this call.
            Dim results() As Object = Me.Invoke("ListProjects", New Object() {UserID})
            ' The wrapped response holds one return value, at index 0. Option Strict Off permits
            ' the narrowing CType.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginListProjects(ByVal UserID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. The callback runs when the reply arrives, and the IAsyncResult must
            ' then be passed to EndListProjects to get the value.
            Return Me.BeginInvoke("ListProjects", New Object() {UserID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndListProjects(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running, and rethrows any failure that happened
            ' while it ran.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ListProjectsAsync(ByVal UserID As Integer)
            ' Passes Nothing as userState. The Completed event's UserState is then Nothing too,
            ' and this call cannot be told apart from others by that value.
            Me.ListProjectsAsync(UserID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ListProjectsAsync(ByVal UserID As Integer, ByVal userState As Object)
            ' Created lazily once, so repeated calls reuse one delegate instead of allocating a
            ' new one each time.
            If (Me.ListProjectsOperationCompleted Is Nothing) Then
                Me.ListProjectsOperationCompleted = AddressOf Me.OnListProjectsOperationCompleted
            End If
            ' InvokeAsync returns at once. When the call finishes, the base class runs the
            ' callback through the AsyncOperation it captured, on the synchronization context that
            ' was current when the call was started.
            Me.InvokeAsync("ListProjects", New Object() {UserID}, Me.ListProjectsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's InvokeCompletedEventArgs as Object and turns it into the typed
        ''' event for ListProjects subscribers.
        ''' </summary>
        Private Sub OnListProjectsOperationCompleted(ByVal arg As Object)
            ' ListProjectsCompletedEvent is the backing delegate field that Visual Basic creates
            ' for the event. With no subscriber, the result and any error are discarded without
            ' notice.
            If (Not (Me.ListProjectsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' When the call failed, Results may hold no value. The typed Result property
                ' checks Error before it reads the array.
                RaiseEvent ListProjectsCompleted(Me, New ListProjectsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/NewRun", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NewRun(ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String) As String
            ' The array order must match the parameter order of this attributed method, because
            ' the arguments are serialized by position: UserID, Title, ProjectID, then zegbXML.
            Dim results() As Object = Me.Invoke("NewRun", New Object() {UserID, Title, ProjectID, zegbXML})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginNewRun(ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same argument order as NewRun. The IAsyncResult returned here is the token EndNewRun
            ' needs.
            Return Me.BeginInvoke("NewRun", New Object() {UserID, Title, ProjectID, zegbXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndNewRun(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub NewRunAsync(ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String)
            ' Forwards with a Nothing userState, so completion comes back through NewRunCompleted
            ' with no caller state.
            Me.NewRunAsync(UserID, Title, ProjectID, zegbXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub NewRunAsync(ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String, ByVal userState As Object)
            ' Lazily creates the shared delegate for NewRun completions, following the same
            ' pattern as the other operations.
            If (Me.NewRunOperationCompleted Is Nothing) Then
                Me.NewRunOperationCompleted = AddressOf Me.OnNewRunOperationCompleted
            End If
            Me.InvokeAsync("NewRun", New Object() {UserID, Title, ProjectID, zegbXML}, Me.NewRunOperationCompleted, userState)
        End Sub
        
        Private Sub OnNewRunOperationCompleted(ByVal arg As Object)
            ' If nothing subscribes to NewRunCompleted, the returned string is dropped.
            If (Not (Me.NewRunCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NewRunCompleted(Me, New NewRunCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/GetResults", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetResults(ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer) As String
            ' Sends three integers in this order: UserID, RunID, ResultType. The reply is a single
            ' string taken from index 0.
            Dim results() As Object = Me.Invoke("GetResults", New Object() {UserID, RunID, ResultType})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetResults(ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetResults without blocking. The matching EndGetResults call returns the
            ' string or rethrows the failure.
            Return Me.BeginInvoke("GetResults", New Object() {UserID, RunID, ResultType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetResults(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetResultsAsync(ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer)
            Me.GetResultsAsync(UserID, RunID, ResultType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetResultsAsync(ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer, ByVal userState As Object)
            ' One cached delegate serves every GetResultsAsync call on this instance.
            If (Me.GetResultsOperationCompleted Is Nothing) Then
                Me.GetResultsOperationCompleted = AddressOf Me.OnGetResultsOperationCompleted
            End If
            Me.InvokeAsync("GetResults", New Object() {UserID, RunID, ResultType}, Me.GetResultsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetResultsOperationCompleted(ByVal arg As Object)
            ' The handler runs on the captured context. The event is raised only when at least one
            ' handler is attached.
            If (Not (Me.GetResultsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetResultsCompleted(Me, New GetResultsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/ListRuns", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ListRuns(ByVal UserID As Integer, ByVal ProjectId As Integer) As String
            ' Sends UserID, then ProjectId, and returns the single string from the wrapped
            ' response.
            Dim results() As Object = Me.Invoke("ListRuns", New Object() {UserID, ProjectId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginListRuns(ByVal UserID As Integer, ByVal ProjectId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts ListRuns without blocking. Complete it with EndListRuns.
            Return Me.BeginInvoke("ListRuns", New Object() {UserID, ProjectId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndListRuns(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ListRunsAsync(ByVal UserID As Integer, ByVal ProjectId As Integer)
            Me.ListRunsAsync(UserID, ProjectId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ListRunsAsync(ByVal UserID As Integer, ByVal ProjectId As Integer, ByVal userState As Object)
            ' One cached delegate serves every ListRunsAsync call on this instance.
            If (Me.ListRunsOperationCompleted Is Nothing) Then
                Me.ListRunsOperationCompleted = AddressOf Me.OnListRunsOperationCompleted
            End If
            Me.InvokeAsync("ListRuns", New Object() {UserID, ProjectId}, Me.ListRunsOperationCompleted, userState)
        End Sub
        
        Private Sub OnListRunsOperationCompleted(ByVal arg As Object)
            ' With no ListRunsCompleted subscriber, the outcome of the call is ignored.
            If (Not (Me.ListRunsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ListRunsCompleted(Me, New ListRunsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/Initialize", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Initialize(ByVal Username As String, ByVal Password As String) As String
            ' Username and Password travel as ordinary string arguments in the SOAP body. This is
            ' separate from UseDefaultCredentials, which controls credentials at the HTTP level.
            Dim results() As Object = Me.Invoke("Initialize", New Object() {Username, Password})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginInitialize(ByVal Username As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts Initialize without blocking. EndInitialize returns its string result.
            Return Me.BeginInvoke("Initialize", New Object() {Username, Password}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndInitialize(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub InitializeAsync(ByVal Username As String, ByVal Password As String)
            Me.InitializeAsync(Username, Password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub InitializeAsync(ByVal Username As String, ByVal Password As String, ByVal userState As Object)
            ' One cached delegate serves every InitializeAsync call on this instance.
            If (Me.InitializeOperationCompleted Is Nothing) Then
                Me.InitializeOperationCompleted = AddressOf Me.OnInitializeOperationCompleted
            End If
            Me.InvokeAsync("Initialize", New Object() {Username, Password}, Me.InitializeOperationCompleted, userState)
        End Sub
        
        Private Sub OnInitializeOperationCompleted(ByVal arg As Object)
            ' Raises InitializeCompleted only when it has subscribers, passing along the error,
            ' the cancel flag and the userState from the base arguments.
            If (Not (Me.InitializeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InitializeCompleted(Me, New InitializeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Affects only calls started through the Async overloads, matched by the userState
            ' given to them. Begin/End calls are not tracked here.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns false for Nothing and for the String.Empty instance. Any other text must be an
        ''' absolute URI, because the Uri constructor throws on relative or malformed strings.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub ListProjectsCompletedEventHandler(ByVal sender As Object, ByVal e As ListProjectsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ListProjectsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array from the completed call. Index 0 holds the ListProjects return string.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can build the arguments. The array is stored as
        ''' passed, not copied.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws if the call failed or was cancelled, so results(0) is read only after a
                ' successful completion.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub NewRunCompletedEventHandler(ByVal sender As Object, ByVal e As NewRunCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class NewRunCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the NewRun response array. Element 0 is the string the server returned.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Reading Result after a failure throws instead of returning Nothing.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub GetResultsCompletedEventHandler(ByVal sender As Object, ByVal e As GetResultsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetResultsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the GetResults response array from InvokeCompletedEventArgs.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Error and Cancelled are checked first. Only a successful GetResults call reaches
                ' the array.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub ListRunsCompletedEventHandler(ByVal sender As Object, ByVal e As ListRunsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ListRunsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the ListRuns response array. Element 0 is the string the server returned.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws if the call failed or was cancelled, then returns the single ListRuns
                ' string.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub InitializeCompletedEventHandler(ByVal sender As Object, ByVal e As InitializeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class InitializeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the Initialize response array. Element 0 is its string result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Like the other Result properties, this throws before indexing when the call did
                ' not succeed.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
