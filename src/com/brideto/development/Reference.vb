' Wraps a SOAP endpoint in a client class, EAM, which exposes five remote operations:
' ListProjects, NewRun, GetResults, ListRuns and Initialize. Each operation can be called three
' ways: blocking, through a Begin/End pair, or through an Async method whose completion is raised
' as a typed event. All three pass the method name and a positional argument array to the
' SoapHttpClientProtocol base, which serializes the request and returns an object array; the first
' element is read as the string result. The event path reuses one cached SendOrPostCallback per
' operation and reports through the args classes and delegates declared after the class. EAM also
' records whether the caller set UseDefaultCredentials, so that moving away from a localhost
' address can undo the automatic setting.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.brideto.development
    
    ''' <summary>
    ''' The binding attribute supplies the binding name and XML namespace that the base class reads
    ''' when it reflects over the SOAP methods below. Each instance keeps its own address,
    ''' credentials flag and cached callbacks.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="EAMSoap", [Namespace]:="http://tempuri.org/TELLAVEL/WebService")>  _
    Public Class EAM
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callbacks, one per operation. Each stays Nothing until its operation is first
        ''' started through an Async method, and is then reused for every later call.
        ''' </summary>
        Private ListProjectsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NewRunOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetResultsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ListRunsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InitializeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has assigned UseDefaultCredentials through this class, or when the
        ''' constructor's address was not local. While it is False, the Url setter may clear default
        ''' credentials on its own.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Starts on the built-in endpoint address. For a localhost address on port 1024 or higher
        ''' it turns on default credentials automatically; otherwise it marks the flag as settled,
        ''' so the Url setter never changes credentials later.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' MyBase.Url is still Nothing here, so the setter's check sees a non-local old address
            ' and leaves credentials alone.
            Me.Url = "http://development.brideto.com/soap/eam.asmx"
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through the shadowing property also sets the explicit flag to True, so
                ' the next line must come after it. In the reverse order the flag would stay True
                ' and the Url setter could never clear this automatic setting.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' The address is not local, so credentials keep the base value and the flag blocks
                ' any automatic change.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that moving from a localhost address to a remote one drops
        ''' credentials the constructor turned on. For example, starting at localhost port 8080 with
        ''' the flag False, assigning a remote address clears UseDefaultCredentials. If the caller
        ''' had set UseDefaultCredentials, the flag is True and nothing changes. Assignments made
        ''' through a SoapHttpClientProtocol reference use the base property and skip this check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The old address is tested before the new one is stored, because the rule depends
                ' on where the client is moving from. AndAlso means the new value is parsed only
                ' when the first two conditions hold.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, so the explicit flag stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only to record that the caller chose a value. Any assignment,
        ''' True or False, sets the flag and turns off the Url setter's automatic clearing from then
        ''' on.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised once per completed ListProjectsAsync call. Visual Basic backs each event with a
        ''' hidden field named after the event plus Event, which the completion methods below test
        ''' for Nothing.
        ''' </summary>
        Public Event ListProjectsCompleted As ListProjectsCompletedEventHandler
        
        Public Event NewRunCompleted As NewRunCompletedEventHandler
        
        Public Event GetResultsCompleted As GetResultsCompletedEventHandler
        
        Public Event ListRunsCompleted As ListRunsCompletedEventHandler
        
        Public Event InitializeCompleted As InitializeCompletedEventHandler
        
        ''' <summary>
        ''' Blocking call. The attribute fixes the SOAP action, the request and response namespaces,
        ''' literal use and wrapped parameters. The name passed to Invoke must match this method's
        ''' name, because the base class finds these settings by reflecting on that name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/ListProjects", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ListProjects(ByVal UserID As Integer) As String
            ' The argument array is positional and must follow the parameter order. A fault
            ' returned by the service surfaces here as an exception from Invoke.
            Dim results() As Object = Me.Invoke("ListProjects", New Object() {UserID})
            ' Element 0 holds the single return value; a Nothing reply is returned as Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking and returns the handle that EndListProjects
        ''' needs. The callback runs when the reply arrives, and asyncState comes back through the
        ''' handle.
        ''' </summary>
        Public Function BeginListProjects(ByVal UserID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ListProjects", New Object() {UserID}, callback, asyncState)
        End Function
        
        Public Function EndListProjects(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any failure, so errors
            ' from the Begin call appear here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload that passes Nothing as the user state.
        ''' </summary>
        Public Overloads Sub ListProjectsAsync(ByVal UserID As Integer)
            Me.ListProjectsAsync(UserID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is delivered by the ListProjectsCompleted event instead of a return value.
        ''' userState is the key CancelAsync uses to find this call, and the event args report it
        ''' back.
        ''' </summary>
        Public Overloads Sub ListProjectsAsync(ByVal UserID As Integer, ByVal userState As Object)
            ' The delegate is created on the first call and reused afterwards.
            If (Me.ListProjectsOperationCompleted Is Nothing) Then
                Me.ListProjectsOperationCompleted = AddressOf Me.OnListProjectsOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so the completion
            ' callback is posted back to it, for example onto the UI thread of a forms
            ' application.
            Me.InvokeAsync("ListProjects", New Object() {UserID}, Me.ListProjectsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base class's InvokeCompletedEventArgs into the typed args. With no
        ''' subscriber nothing is raised, and the outcome, including any error, is discarded.
        ''' </summary>
        Private Sub OnListProjectsOperationCompleted(ByVal arg As Object)
            If (Not (Me.ListProjectsCompletedEvent) Is Nothing) Then
                ' The cast relies on InvokeAsync passing InvokeCompletedEventArgs as the callback
                ' argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ListProjectsCompleted(Me, New ListProjectsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Title and zegbXML are serialized as string elements inside the wrapped request, so
        ''' markup in zegbXML is escaped as text rather than nested as XML.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/NewRun", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NewRun(ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String) As String
            ' Values must stay in the order UserID, Title, ProjectID, zegbXML. Swapping the two
            ' integers would still serialize but would send each under the other's element name.
            Dim results() As Object = Me.Invoke("NewRun", New Object() {UserID, Title, ProjectID, zegbXML})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginNewRun(ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same request as NewRun, started without blocking; pass the returned handle to
            ' EndNewRun.
            Return Me.BeginInvoke("NewRun", New Object() {UserID, Title, ProjectID, zegbXML}, callback, asyncState)
        End Function
        
        Public Function EndNewRun(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until done and rethrows any failure from the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub NewRunAsync(ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String)
            Me.NewRunAsync(UserID, Title, ProjectID, zegbXML, Nothing)
        End Sub
        
        ''' <summary>
        ''' The cached NewRun callback serves every concurrent NewRun call; userState is what tells
        ''' their completions apart.
        ''' </summary>
        Public Overloads Sub NewRunAsync(ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String, ByVal userState As Object)
            If (Me.NewRunOperationCompleted Is Nothing) Then
                Me.NewRunOperationCompleted = AddressOf Me.OnNewRunOperationCompleted
            End If
            Me.InvokeAsync("NewRun", New Object() {UserID, Title, ProjectID, zegbXML}, Me.NewRunOperationCompleted, userState)
        End Sub
        
        Private Sub OnNewRunOperationCompleted(ByVal arg As Object)
            ' Does nothing when no handler is attached to NewRunCompleted.
            If (Not (Me.NewRunCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NewRunCompleted(Me, New NewRunCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three integers select the user, the run and a ResultType. Which ResultType values are
        ''' valid is decided by the service and is not checked here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/GetResults", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetResults(ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer) As String
            ' Argument order UserID, RunID, ResultType must match the parameter list.
            Dim results() As Object = Me.Invoke("GetResults", New Object() {UserID, RunID, ResultType})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetResults(ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of GetResults; the result is only available through
            ' EndGetResults.
            Return Me.BeginInvoke("GetResults", New Object() {UserID, RunID, ResultType}, callback, asyncState)
        End Function
        
        Public Function EndGetResults(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Rethrows any failure from the request when it is collected here.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetResultsAsync(ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer)
            Me.GetResultsAsync(UserID, RunID, ResultType, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern as the other Async methods, with a callback cached for GetResults.
        ''' </summary>
        Public Overloads Sub GetResultsAsync(ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer, ByVal userState As Object)
            If (Me.GetResultsOperationCompleted Is Nothing) Then
                Me.GetResultsOperationCompleted = AddressOf Me.OnGetResultsOperationCompleted
            End If
            Me.InvokeAsync("GetResults", New Object() {UserID, RunID, ResultType}, Me.GetResultsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the captured context. Handlers should check Error and Cancelled before reading
        ''' Result, which throws in either case.
        ''' </summary>
        Private Sub OnGetResultsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetResultsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetResultsCompleted(Me, New GetResultsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ListRuns takes ProjectId, while NewRun uses ProjectID. The parameter name becomes the
        ''' request element name, and XML names are case-sensitive.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/ListRuns", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ListRuns(ByVal UserID As Integer, ByVal ProjectId As Integer) As String
            ' Two positional arguments, UserID then ProjectId.
            Dim results() As Object = Me.Invoke("ListRuns", New Object() {UserID, ProjectId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginListRuns(ByVal UserID As Integer, ByVal ProjectId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of ListRuns.
            Return Me.BeginInvoke("ListRuns", New Object() {UserID, ProjectId}, callback, asyncState)
        End Function
        
        Public Function EndListRuns(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Rethrows any failure from the request when it is collected here.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ListRunsAsync(ByVal UserID As Integer, ByVal ProjectId As Integer)
            Me.ListRunsAsync(UserID, ProjectId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the ListRuns callback on first use, then starts the call.
        ''' </summary>
        Public Overloads Sub ListRunsAsync(ByVal UserID As Integer, ByVal ProjectId As Integer, ByVal userState As Object)
            If (Me.ListRunsOperationCompleted Is Nothing) Then
                Me.ListRunsOperationCompleted = AddressOf Me.OnListRunsOperationCompleted
            End If
            Me.InvokeAsync("ListRuns", New Object() {UserID, ProjectId}, Me.ListRunsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds ListRunsCompletedEventArgs only when ListRunsCompleted has a subscriber.
        ''' </summary>
        Private Sub OnListRunsOperationCompleted(ByVal arg As Object)
            If (Not (Me.ListRunsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ListRunsCompleted(Me, New ListRunsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends Username and Password as the two request parameters in that order and returns the
        ''' service's string reply. This class does not store the reply, so the caller must keep any
        ''' value it carries.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/Initialize", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Initialize(ByVal Username As String, ByVal Password As String) As String
            Dim results() As Object = Me.Invoke("Initialize", New Object() {Username, Password})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginInitialize(ByVal Username As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of Initialize with the same two parameters.
            Return Me.BeginInvoke("Initialize", New Object() {Username, Password}, callback, asyncState)
        End Function
        
        Public Function EndInitialize(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Rethrows any failure from the Initialize request.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub InitializeAsync(ByVal Username As String, ByVal Password As String)
            Me.InitializeAsync(Username, Password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the Initialize callback on first use, then starts the call with the given state.
        ''' </summary>
        Public Overloads Sub InitializeAsync(ByVal Username As String, ByVal Password As String, ByVal userState As Object)
            If (Me.InitializeOperationCompleted Is Nothing) Then
                Me.InitializeOperationCompleted = AddressOf Me.OnInitializeOperationCompleted
            End If
            Me.InvokeAsync("Initialize", New Object() {Username, Password}, Me.InitializeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises InitializeCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnInitializeOperationCompleted(ByVal arg As Object)
            If (Not (Me.InitializeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InitializeCompleted(Me, New InitializeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending Async call that was started with this same userState object. Calls
        ''' started through the blocking or Begin methods are not tracked by userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing address returns False before any parsing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed string throws UriFormatException here. From the Url setter
            ' this happens only when the old address is local and the flag is False, and it
            ' happens before the new address is stored.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Handler shape for EAM.ListProjectsCompleted; sender is the EAM instance that raised the
    ''' event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub ListProjectsCompletedEventHandler(ByVal sender As Object, ByVal e As ListProjectsCompletedEventArgs)
    
    ''' <summary>
    ''' Built by OnListProjectsOperationCompleted from the base class's completion data. The four
    ''' args classes after it share this layout.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ListProjectsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array from InvokeCompletedEventArgs.Results, stored by reference.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only this assembly can construct it; error, cancellation and state go to the
        ''' base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws TargetInvocationException when Error is set and InvalidOperationException
                ' when Cancelled is True.
                Me.RaiseExceptionIfNecessary
                ' Reads only element 0, which holds the operation's single return value.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler shape for EAM.NewRunCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub NewRunCompletedEventHandler(ByVal sender As Object, ByVal e As NewRunCompletedEventArgs)
    
    ''' <summary>
    ''' Built by OnNewRunOperationCompleted from the base class's completion data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class NewRunCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Failure or cancellation throws before the reply is returned.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler shape for EAM.GetResultsCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub GetResultsCompletedEventHandler(ByVal sender As Object, ByVal e As GetResultsCompletedEventArgs)
    
    ''' <summary>
    ''' Built by OnGetResultsOperationCompleted; the reply string is not parsed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetResultsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Same guard as the other Result getters.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler shape for EAM.ListRunsCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub ListRunsCompletedEventHandler(ByVal sender As Object, ByVal e As ListRunsCompletedEventArgs)
    
    ''' <summary>
    ''' Built by OnListRunsOperationCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ListRunsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws for an errored or cancelled call before returning element 0.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler shape for EAM.InitializeCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub InitializeCompletedEventHandler(ByVal sender As Object, ByVal e As InitializeCompletedEventArgs)
    
    ''' <summary>
    ''' Built by OnInitializeOperationCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class InitializeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws when the Initialize call failed or was cancelled, so the reply is read
                ' only after a completed call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
