' Wraps a SOAP web service as a client class: ten remote operations, five plain ones and five
' whose names start with TELLAVEL_, can each be called synchronously, through a Begin/End pair, or
' through an Async method whose completion is raised as an event. Every call packs its arguments
' into an object array in parameter order, hands it to the base protocol with the operation name,
' and reads one string answer from the first slot of the returned array. The endpoint comes from
' application settings at construction. The Url and UseDefaultCredentials properties share a
' private flag, so that moving off a localhost endpoint drops default credentials only when the
' caller never chose them.
Option Strict On
Option Explicit On


Namespace www_staging
    
    ''' <summary>
    ''' The binding name and the per-method SoapDocumentMethod attributes decide the SOAP action and
    ''' namespaces written into each request, so a method's attribute must match the operation name
    ''' passed to Invoke. Each operation has the same set of members: a blocking method, a Begin/End
    ''' pair, two Async overloads, a private completion handler and a cached delegate field.
    ''' DebuggerStepThrough makes the debugger step over these members rather than into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="EAMSoap", [Namespace]:="http://tempuri.org/TELLAVEL/WebService")>  _
    Public Class EAM
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts as Nothing and is filled on the first ListProjectsAsync call, then reused for
        ''' every later call, so all event-based ListProjects calls complete through
        ''' OnListProjectsOperationCompleted.
        ''' </summary>
        Private ListProjectsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate for the TELLAVEL_ variant, separate from the plain operation, so each
        ''' raises its own event.
        ''' </summary>
        Private TELLAVEL_ListProjectsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Filled lazily by NewRunAsync and reused afterwards; it always points at
        ''' OnNewRunOperationCompleted.
        ''' </summary>
        Private NewRunOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TELLAVEL_NewRunOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Filled lazily by GetResultsAsync; like the other delegate fields it is only read by its
        ''' own Async overload.
        ''' </summary>
        Private GetResultsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TELLAVEL_GetResultsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ListRunsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TELLAVEL_ListRunsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Filled lazily by InitializeAsync and pointing at OnInitializeOperationCompleted.
        ''' </summary>
        Private InitializeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TELLAVEL_InitializeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has assigned UseDefaultCredentials, or when the constructor found a
        ''' non-local endpoint. The Url setter changes credentials only while this is False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' This assignment runs through the shadowing Url setter below rather than straight
            ' into the base property, so the credential check there applies even here. At this
            ' point the flag still holds its default of False.
            Me.Url = My.MySettings.Default.PriroTra_WebReference_EAM
            ' Default credentials are switched on only for a localhost endpoint on port 1024 or
            ' higher, as tested by IsLocalFileSystemWebService. For any other endpoint they keep
            ' the base class's setting.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Setting the shadowing property also sets the explicit flag to True as a side
                ' effect. The next statement must come after this one to put the flag back to
                ' False. Reversed, the flag would stay True, and a later move to a remote URL
                ' would keep sending default credentials.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Marking a remote endpoint as explicit means no later Url assignment on this
                ' instance will ever change UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Because this property shadows rather than overrides, code holding the object typed as
        ''' the base protocol class reaches the base Url directly and bypasses the credential check
        ''' below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three must hold: the current URL is local, the caller never set credentials,
                ' and the new URL is not local. Example: current host localhost at port 8080, flag
                ' False after construction, new URL on another host at port 80. That makes True,
                ' True and True, so default credentials are dropped. Moving from localhost:8080 to
                ' localhost:9090 keeps them, because the new URL is still local.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays False. Going
                    ' through Me.UseDefaultCredentials would mark it True and freeze the setting
                    ' for good.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The URL is stored whether or not the credential setting changed, and after the
                ' check, because the check reads the old value from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that every assignment made through this class is recorded
        ''' as an explicit choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' From here on, URL changes leave UseDefaultCredentials as the caller set it, even
                ' if the caller set it to the value it already had.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event ListProjectsCompleted As ListProjectsCompletedEventHandler
        
        '''<remarks/>
        Public Event TELLAVEL_ListProjectsCompleted As TELLAVEL_ListProjectsCompletedEventHandler
        
        '''<remarks/>
        Public Event NewRunCompleted As NewRunCompletedEventHandler
        
        '''<remarks/>
        Public Event TELLAVEL_NewRunCompleted As TELLAVEL_NewRunCompletedEventHandler
        
        '''<remarks/>
        Public Event GetResultsCompleted As GetResultsCompletedEventHandler
        
        '''<remarks/>
        Public Event TELLAVEL_GetResultsCompleted As TELLAVEL_GetResultsCompletedEventHandler
        
        '''<remarks/>
        Public Event ListRunsCompleted As ListRunsCompletedEventHandler
        
        '''<remarks/>
        Public Event TELLAVEL_ListRunsCompleted As TELLAVEL_ListRunsCompletedEventHandler
        
        '''<remarks/>
        Public Event InitializeCompleted As InitializeCompletedEventHandler
        
        '''<remarks/>
        Public Event TELLAVEL_InitializeCompleted As TELLAVEL_InitializeCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/ListProjects", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ListProjects(ByVal UserID As Integer) As String
            ' Invoke sends the request and blocks until the reply arrives. Arguments are bound to
            ' the operation's parameters by position, so this array must follow the declared
            ' parameter order. A SOAP fault returned by the server surfaces as an exception thrown
            ' from Invoke.
            Dim results() As Object = Me.Invoke("ListProjects", New Object() {UserID})
            ' The reply carries one return value in the first slot. Under Option Strict the
            ' explicit CType is required; it throws InvalidCastException for a non-string element
            ' and passes Nothing through as Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginListProjects(ByVal UserID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once with an IAsyncResult. The callback runs when the reply is in, and
            ' asyncState is handed back to it through IAsyncResult.AsyncState.
            Return Me.BeginInvoke("ListProjects", New Object() {UserID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndListProjects(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from a matching BeginListProjects call. It blocks if
            ' the call is still running and rethrows any error the call hit, so every Begin should
            ' be paired with exactly one End.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ListProjectsAsync(ByVal UserID As Integer)
            ' Forwards with Nothing as userState, so handlers of ListProjectsCompleted will see a
            ' UserState of Nothing for calls started this way.
            Me.ListProjectsAsync(UserID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ListProjectsAsync(ByVal UserID As Integer, ByVal userState As Object)
            ' The delegate is created once and cached, so repeated calls do not allocate a new
            ' delegate each time.
            If (Me.ListProjectsOperationCompleted Is Nothing) Then
                Me.ListProjectsOperationCompleted = AddressOf Me.OnListProjectsOperationCompleted
            End If
            ' InvokeAsync returns immediately. When the reply or an error arrives, the base class
            ' calls the cached delegate with an InvokeCompletedEventArgs, posting it through the
            ' synchronization context that was current when the call started. The userState object
            ' is the token CancelAsync uses to find this call.
            Me.InvokeAsync("ListProjects", New Object() {UserID}, Me.ListProjectsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The parameter is typed Object because SendOrPostCallback requires it; the base class
        ''' always passes InvokeCompletedEventArgs here, which the cast relies on.
        ''' </summary>
        Private Sub OnListProjectsOperationCompleted(ByVal arg As Object)
            ' ListProjectsCompletedEvent is the hidden backing field Visual Basic creates for the
            ' event. Testing it for Nothing skips building event arguments when no handler is
            ' attached, so the outcome of an unwatched call, including any error, is simply
            ' dropped.
            If (Not (Me.ListProjectsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole result array, the error, the cancel flag and the caller's userState
                ' are passed on unchanged, leaving it to the event arguments to expose the string
                ' result.
                RaiseEvent ListProjectsCompleted(Me, New ListProjectsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/TELLAVEL_ListProjects", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TELLAVEL_ListProjects(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer) As String
            ' The TELLAVEL_ variants send Username and Password as ordinary body parameters ahead
            ' of the arguments of the plain variant. The array must keep that order.
            Dim results() As Object = Me.Invoke("TELLAVEL_ListProjects", New Object() {Username, Password, UserID})
            ' Same unwrapping as the plain variant: one string in the first slot of the reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginTELLAVEL_ListProjects(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array layout must match the one in TELLAVEL_ListProjects, since both go to the
            ' same server operation.
            Return Me.BeginInvoke("TELLAVEL_ListProjects", New Object() {Username, Password, UserID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTELLAVEL_ListProjects(ByVal asyncResult As System.IAsyncResult) As String
            ' Accepts only an IAsyncResult from BeginTELLAVEL_ListProjects; results of the plain
            ' ListProjects calls come from EndListProjects.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TELLAVEL_ListProjectsAsync(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer)
            Me.TELLAVEL_ListProjectsAsync(Username, Password, UserID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TELLAVEL_ListProjectsAsync(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal userState As Object)
            ' Cached separately from the plain operation's delegate, so starting one variant never
            ' changes how the other completes.
            If (Me.TELLAVEL_ListProjectsOperationCompleted Is Nothing) Then
                Me.TELLAVEL_ListProjectsOperationCompleted = AddressOf Me.OnTELLAVEL_ListProjectsOperationCompleted
            End If
            ' Three values in the order Username, Password, UserID; userState rides along
            ' untouched, for the completion event and for CancelAsync.
            Me.InvokeAsync("TELLAVEL_ListProjects", New Object() {Username, Password, UserID}, Me.TELLAVEL_ListProjectsOperationCompleted, userState)
        End Sub
        
        Private Sub OnTELLAVEL_ListProjectsOperationCompleted(ByVal arg As Object)
            ' Only handlers of TELLAVEL_ListProjectsCompleted are told of these calls; a handler
            ' on ListProjectsCompleted never sees them.
            If (Not (Me.TELLAVEL_ListProjectsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TELLAVEL_ListProjectsCompleted(Me, New TELLAVEL_ListProjectsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/NewRun", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NewRun(ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String) As String
            ' Both UserID and ProjectID are Integer, so swapping them in this array would still
            ' compile and silently send each value to the other parameter on the server.
            Dim results() As Object = Me.Invoke("NewRun", New Object() {UserID, Title, ProjectID, zegbXML})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginNewRun(ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Carries the same four values in the same order as NewRun; only the callback and
            ' asyncState are extra and are not sent to the server.
            Return Me.BeginInvoke("NewRun", New Object() {UserID, Title, ProjectID, zegbXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndNewRun(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure of the call begun by BeginNewRun and otherwise returns its
            ' single string result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub NewRunAsync(ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String)
            Me.NewRunAsync(UserID, Title, ProjectID, zegbXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub NewRunAsync(ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String, ByVal userState As Object)
            ' Lazily caches the handler for every later NewRunAsync call.
            If (Me.NewRunOperationCompleted Is Nothing) Then
                Me.NewRunOperationCompleted = AddressOf Me.OnNewRunOperationCompleted
            End If
            ' The call is queued and this method returns at once; the string result is delivered
            ' only through NewRunCompleted.
            Me.InvokeAsync("NewRun", New Object() {UserID, Title, ProjectID, zegbXML}, Me.NewRunOperationCompleted, userState)
        End Sub
        
        Private Sub OnNewRunOperationCompleted(ByVal arg As Object)
            ' Without a subscriber to NewRunCompleted, the result of an asynchronous NewRun is
            ' discarded.
            If (Not (Me.NewRunCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NewRunCompleted(Me, New NewRunCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/TELLAVEL_NewRun", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TELLAVEL_NewRun(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String) As String
            ' Six values in declared order. Username and Password are both strings, as are Title
            ' and zegbXML, so a swap within either pair compiles yet reaches the wrong server
            ' parameter.
            Dim results() As Object = Me.Invoke("TELLAVEL_NewRun", New Object() {Username, Password, UserID, Title, ProjectID, zegbXML})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginTELLAVEL_NewRun(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Must stay identical in content and order to the array built by TELLAVEL_NewRun.
            Return Me.BeginInvoke("TELLAVEL_NewRun", New Object() {Username, Password, UserID, Title, ProjectID, zegbXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTELLAVEL_NewRun(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TELLAVEL_NewRunAsync(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String)
            Me.TELLAVEL_NewRunAsync(Username, Password, UserID, Title, ProjectID, zegbXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TELLAVEL_NewRunAsync(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String, ByVal userState As Object)
            ' The cached delegate is specific to TELLAVEL_NewRun and is never shared with NewRun.
            If (Me.TELLAVEL_NewRunOperationCompleted Is Nothing) Then
                Me.TELLAVEL_NewRunOperationCompleted = AddressOf Me.OnTELLAVEL_NewRunOperationCompleted
            End If
            Me.InvokeAsync("TELLAVEL_NewRun", New Object() {Username, Password, UserID, Title, ProjectID, zegbXML}, Me.TELLAVEL_NewRunOperationCompleted, userState)
        End Sub
        
        Private Sub OnTELLAVEL_NewRunOperationCompleted(ByVal arg As Object)
            ' Raises TELLAVEL_NewRunCompleted only when it has subscribers; otherwise the
            ' completed call leaves no trace.
            If (Not (Me.TELLAVEL_NewRunCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TELLAVEL_NewRunCompleted(Me, New TELLAVEL_NewRunCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/GetResults", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetResults(ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer) As String
            ' All three arguments are Integer, so any reordering compiles. For example, putting
            ' RunID first would send the run number where the server reads UserID.
            Dim results() As Object = Me.Invoke("GetResults", New Object() {UserID, RunID, ResultType})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetResults(ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three integers in the same order as GetResults.
            Return Me.BeginInvoke("GetResults", New Object() {UserID, RunID, ResultType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetResults(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the call from BeginGetResults finishes, then returns the string in the
            ' first result slot.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetResultsAsync(ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer)
            Me.GetResultsAsync(UserID, RunID, ResultType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetResultsAsync(ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer, ByVal userState As Object)
            If (Me.GetResultsOperationCompleted Is Nothing) Then
                Me.GetResultsOperationCompleted = AddressOf Me.OnGetResultsOperationCompleted
            End If
            ' Completion is reported only through GetResultsCompleted, together with the userState
            ' given here.
            Me.InvokeAsync("GetResults", New Object() {UserID, RunID, ResultType}, Me.GetResultsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetResultsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetResultsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetResultsCompleted(Me, New GetResultsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/TELLAVEL_GetResults", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TELLAVEL_GetResults(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer) As String
            ' Five values: the two strings first, then the three integers in the order the plain
            ' GetResults uses.
            Dim results() As Object = Me.Invoke("TELLAVEL_GetResults", New Object() {Username, Password, UserID, RunID, ResultType})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginTELLAVEL_GetResults(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TELLAVEL_GetResults", New Object() {Username, Password, UserID, RunID, ResultType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTELLAVEL_GetResults(ByVal asyncResult As System.IAsyncResult) As String
            ' Expects the IAsyncResult from BeginTELLAVEL_GetResults.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TELLAVEL_GetResultsAsync(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer)
            Me.TELLAVEL_GetResultsAsync(Username, Password, UserID, RunID, ResultType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TELLAVEL_GetResultsAsync(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer, ByVal userState As Object)
            ' Lazily creates the delegate that routes completion to
            ' OnTELLAVEL_GetResultsOperationCompleted.
            If (Me.TELLAVEL_GetResultsOperationCompleted Is Nothing) Then
                Me.TELLAVEL_GetResultsOperationCompleted = AddressOf Me.OnTELLAVEL_GetResultsOperationCompleted
            End If
            Me.InvokeAsync("TELLAVEL_GetResults", New Object() {Username, Password, UserID, RunID, ResultType}, Me.TELLAVEL_GetResultsOperationCompleted, userState)
        End Sub
        
        Private Sub OnTELLAVEL_GetResultsOperationCompleted(ByVal arg As Object)
            If (Not (Me.TELLAVEL_GetResultsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TELLAVEL_GetResultsCompleted(Me, New TELLAVEL_GetResultsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/ListRuns", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ListRuns(ByVal UserID As Integer, ByVal ProjectId As Integer) As String
            ' UserID and ProjectId are both Integer, so their order here is the only thing that
            ' tells them apart on the server.
            Dim results() As Object = Me.Invoke("ListRuns", New Object() {UserID, ProjectId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginListRuns(ByVal UserID As Integer, ByVal ProjectId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two integers in the same order as ListRuns.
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
            ' The cache means ListRunsAsync allocates its delegate only on the first call.
            If (Me.ListRunsOperationCompleted Is Nothing) Then
                Me.ListRunsOperationCompleted = AddressOf Me.OnListRunsOperationCompleted
            End If
            Me.InvokeAsync("ListRuns", New Object() {UserID, ProjectId}, Me.ListRunsOperationCompleted, userState)
        End Sub
        
        Private Sub OnListRunsOperationCompleted(ByVal arg As Object)
            ' Results of asynchronous ListRuns calls reach callers only through ListRunsCompleted.
            If (Not (Me.ListRunsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ListRunsCompleted(Me, New ListRunsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/TELLAVEL_ListRuns", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TELLAVEL_ListRuns(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal ProjectId As Integer) As String
            ' Four values: Username, Password, then the two integers of the plain ListRuns.
            Dim results() As Object = Me.Invoke("TELLAVEL_ListRuns", New Object() {Username, Password, UserID, ProjectId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginTELLAVEL_ListRuns(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal ProjectId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TELLAVEL_ListRuns", New Object() {Username, Password, UserID, ProjectId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTELLAVEL_ListRuns(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TELLAVEL_ListRunsAsync(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal ProjectId As Integer)
            Me.TELLAVEL_ListRunsAsync(Username, Password, UserID, ProjectId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TELLAVEL_ListRunsAsync(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal ProjectId As Integer, ByVal userState As Object)
            ' Kept apart from the plain ListRuns delegate, as with every TELLAVEL_ operation.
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
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/Initialize", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Initialize(ByVal Username As String, ByVal Password As String) As String
            ' Unlike the other plain operations, this one takes Username and Password. It differs
            ' from TELLAVEL_Initialize only in the operation name and the SOAP action it sends.
            Dim results() As Object = Me.Invoke("Initialize", New Object() {Username, Password})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginInitialize(ByVal Username As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two strings in the same order as Initialize.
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
            ' Cached on the first InitializeAsync call and reused afterwards.
            If (Me.InitializeOperationCompleted Is Nothing) Then
                Me.InitializeOperationCompleted = AddressOf Me.OnInitializeOperationCompleted
            End If
            Me.InvokeAsync("Initialize", New Object() {Username, Password}, Me.InitializeOperationCompleted, userState)
        End Sub
        
        Private Sub OnInitializeOperationCompleted(ByVal arg As Object)
            ' Raises InitializeCompleted only when a handler is attached.
            If (Not (Me.InitializeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InitializeCompleted(Me, New InitializeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/TELLAVEL_Initialize", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TELLAVEL_Initialize(ByVal Username As String, ByVal Password As String) As String
            ' Same arguments as Initialize; only the operation name and SOAP action distinguish
            ' the two on the wire.
            Dim results() As Object = Me.Invoke("TELLAVEL_Initialize", New Object() {Username, Password})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginTELLAVEL_Initialize(ByVal Username As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TELLAVEL_Initialize", New Object() {Username, Password}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTELLAVEL_Initialize(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TELLAVEL_InitializeAsync(ByVal Username As String, ByVal Password As String)
            Me.TELLAVEL_InitializeAsync(Username, Password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TELLAVEL_InitializeAsync(ByVal Username As String, ByVal Password As String, ByVal userState As Object)
            ' The TELLAVEL_Initialize delegate is cached separately from the Initialize one.
            If (Me.TELLAVEL_InitializeOperationCompleted Is Nothing) Then
                Me.TELLAVEL_InitializeOperationCompleted = AddressOf Me.OnTELLAVEL_InitializeOperationCompleted
            End If
            Me.InvokeAsync("TELLAVEL_Initialize", New Object() {Username, Password}, Me.TELLAVEL_InitializeOperationCompleted, userState)
        End Sub
        
        Private Sub OnTELLAVEL_InitializeOperationCompleted(ByVal arg As Object)
            If (Not (Me.TELLAVEL_InitializeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TELLAVEL_InitializeCompleted(Me, New TELLAVEL_InitializeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards to the base class, which matches the pending InvokeAsync call by the
            ' userState object given to the Async method, so the same object must be passed here.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL counts as a local endpoint for the credential logic in the
        ''' constructor and the Url setter.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns False. The empty-string test compares references with Is, so it
            ' matches the String.Empty instance.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' An absolute URL is required here; a relative or malformed string makes the Uri
            ' constructor throw UriFormatException.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
