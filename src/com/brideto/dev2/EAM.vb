' Calls the operations of a SOAP web service through the SoapHttpClientProtocol base class,
' mapping each public wrapper onto the base class's Invoke, BeginInvoke/EndInvoke or InvokeAsync
' by operation name. Every wrapper packs its arguments into an object array in declared order. The
' blocking and End forms cast the first element of the returned array to String. The event-based
' calls each keep a SendOrPostCallback field, created on first use, that routes completion into a
' private handler; the handler wraps the base InvokeCompletedEventArgs in an operation-specific
' args type and raises the matching event. The constructor takes the endpoint from application
' settings, and the shadowed Url and UseDefaultCredentials properties share a private flag that
' decides whether default credentials are dropped when the endpoint moves away from a local
' address.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Namespace com.brideto.dev2
    
    ''' <summary>
    ''' SOAP client for the EAMSoap binding. Every operation comes in four call styles: blocking, a
    ''' Begin/End pair, and an event-based Async pair with a completed event. Every operation also
    ''' comes in a plain form and a TELLAVEL_ form; the TELLAVEL_ forms put Username and Password in
    ''' front of the plain parameters.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="EAMSoap", [Namespace]:="http://tempuri.org/TELLAVEL/WebService")>  _
    Public Class EAM
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate for ListProjectsAsync. It stays Nothing until the first event-based
        ''' call creates it, and every later call on this instance passes that same delegate to
        ''' InvokeAsync. Each of the ten fields in this group follows the same rule for its own
        ''' operation.
        ''' </summary>
        Private ListProjectsOperationCompleted As System.Threading.SendOrPostCallback
        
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
        ''' True when the credential setting counts as chosen, either because the caller assigned
        ''' UseDefaultCredentials or because the constructor found a non-local endpoint. It is False
        ''' only while default credentials were switched on automatically for a local endpoint,
        ''' which is the one state in which the Url setter may switch them back off. Nothing in this
        ''' class sets it back to False after construction.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Assigning through Me.Url runs the shadowed setter below, so the endpoint read from
        ''' settings goes through the same local-address check as any later assignment.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.PriroTra_com_brideto_dev2_EAM
            ' A local endpoint, for example localhost on port 8080, turns default credentials on
            ' and leaves the flag False, so a later move to a remote Url can undo that. The same
            ' host on port 80 is not local and falls to the Else branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Any other endpoint, including an empty setting, marks the credential choice as
                ' explicit. After that, later Url changes never touch UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than overrides, so the check below runs only when the property is reached
        ''' through a variable typed as EAM. An assignment through a reference typed as the base
        ''' class goes straight to the base property and skips the credential logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are cleared only when all three conditions hold: the current
                ' endpoint is local, the flag shows no explicit choice, and the new endpoint is
                ' not local. Moving from localhost:8080 to a remote host clears them, while moving
                ' from localhost:8080 to localhost:9090 keeps them. The flag is left unchanged,
                ' and a later move back to a local address does not turn them on again.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' The old Url must be read in the condition above before this assignment replaces
                ' it. Swapping the order would compare the new value against itself, and the
                ' credentials would never be cleared.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting this through an EAM reference, even to the value it already has, marks the
        ''' choice as explicit and stops the Url setter from changing it later.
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
        ''' Each event is raised only by its private completion handler after the matching Async
        ''' call finishes. The blocking and Begin/End calls never raise any of these events.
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
        ''' Invoke, BeginInvoke and InvokeAsync find the SOAPAction, namespaces and wrapped literal
        ''' format by looking up a method with the name they are given. All the ListProjects
        ''' wrappers therefore depend on this method keeping the name ListProjects and this
        ''' parameter list.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/ListProjects", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ListProjects(ByVal UserID As Integer) As String
            ' The array must list the arguments in the same order as this method's parameters,
            ' because they are serialized by position against its signature. results(0) holds the
            ' operation's return value.
            Dim results() As Object = Me.Invoke("ListProjects", New Object() {UserID})
            ' A SOAP fault from the service surfaces as an exception thrown by Invoke, so this
            ' cast is reached only on success. A Nothing return stays Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns at once. The callback runs when the response arrives, and the returned
        ''' IAsyncResult must later be passed to EndListProjects to get the value or the error.
        ''' </summary>
        Public Function BeginListProjects(ByVal UserID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ListProjects", New Object() {UserID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the call started by BeginListProjects if it is still running. Errors from that
        ''' call are thrown here by EndInvoke, not from the Begin method.
        ''' </summary>
        Public Function EndListProjects(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ListProjectsAsync(ByVal UserID As Integer)
            Me.ListProjectsAsync(UserID, Nothing)
        End Sub
        
        Public Overloads Sub ListProjectsAsync(ByVal UserID As Integer, ByVal userState As Object)
            ' The delegate is built once per instance and reused, so concurrent ListProjectsAsync
            ' calls share it and are told apart only by their userState.
            If (Me.ListProjectsOperationCompleted Is Nothing) Then
                Me.ListProjectsOperationCompleted = AddressOf Me.OnListProjectsOperationCompleted
            End If
            ' InvokeAsync returns immediately. The response comes back later through
            ' OnListProjectsOperationCompleted on the synchronization context captured when the
            ' call starts, for example the UI thread of a Windows Forms application.
            Me.InvokeAsync("ListProjects", New Object() {UserID}, Me.ListProjectsOperationCompleted, userState)
        End Sub
        
        Private Sub OnListProjectsOperationCompleted(ByVal arg As Object)
            ' ListProjectsCompletedEvent is the hidden backing delegate that Visual Basic creates
            ' for the ListProjectsCompleted event. With no handler attached, no args object is
            ' built and the completion is dropped, including any error it carried.
            If (Not (Me.ListProjectsCompletedEvent) Is Nothing) Then
                ' The cast relies on the base class handing InvokeCompletedEventArgs to the
                ' SendOrPostCallback it was given.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ListProjectsCompleted(Me, New ListProjectsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same operation shape as ListProjects, with Username and Password sent as the first two
        ''' child elements of the request. The array below must stay Username, Password, UserID to
        ''' match this signature.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/TELLAVEL_ListProjects", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TELLAVEL_ListProjects(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer) As String
            Dim results() As Object = Me.Invoke("TELLAVEL_ListProjects", New Object() {Username, Password, UserID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The two credentials travel inside the SOAP body like any other argument, not through the
        ''' base class's Credentials property or UseDefaultCredentials.
        ''' </summary>
        Public Function BeginTELLAVEL_ListProjects(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TELLAVEL_ListProjects", New Object() {Username, Password, UserID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult from BeginTELLAVEL_ListProjects. results(0) is the string
        ''' returned by this operation.
        ''' </summary>
        Public Function EndTELLAVEL_ListProjects(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TELLAVEL_ListProjectsAsync(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer)
            Me.TELLAVEL_ListProjectsAsync(Username, Password, UserID, Nothing)
        End Sub
        
        Public Overloads Sub TELLAVEL_ListProjectsAsync(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal userState As Object)
            ' Uses its own delegate field and handler, so a completion here raises only
            ' TELLAVEL_ListProjectsCompleted, never ListProjectsCompleted, even when calls of both
            ' kinds are pending at once.
            If (Me.TELLAVEL_ListProjectsOperationCompleted Is Nothing) Then
                Me.TELLAVEL_ListProjectsOperationCompleted = AddressOf Me.OnTELLAVEL_ListProjectsOperationCompleted
            End If
            Me.InvokeAsync("TELLAVEL_ListProjects", New Object() {Username, Password, UserID}, Me.TELLAVEL_ListProjectsOperationCompleted, userState)
        End Sub
        
        Private Sub OnTELLAVEL_ListProjectsOperationCompleted(ByVal arg As Object)
            ' Same guard as the plain handler: with no subscriber, the result and any error are
            ' discarded.
            If (Not (Me.TELLAVEL_ListProjectsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TELLAVEL_ListProjectsCompleted(Me, New TELLAVEL_ListProjectsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends UserID, Title, ProjectID and zegbXML in that order. zegbXML is serialized as a
        ''' string element, so any markup it holds is escaped as text rather than embedded as child
        ''' XML.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/NewRun", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NewRun(ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String) As String
            ' Swapping Title and zegbXML in this array would still compile, since both are
            ' strings, but each value would be sent in the other's element.
            Dim results() As Object = Me.Invoke("NewRun", New Object() {UserID, Title, ProjectID, zegbXML})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' callback and asyncState are never sent to the service. They stay local and come back
        ''' through the IAsyncResult.
        ''' </summary>
        Public Function BeginNewRun(ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("NewRun", New Object() {UserID, Title, ProjectID, zegbXML}, callback, asyncState)
        End Function
        
        Public Function EndNewRun(ByVal asyncResult As System.IAsyncResult) As String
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
            ' A fresh array is built for each call, so pending requests never share an argument
            ' array.
            Me.InvokeAsync("NewRun", New Object() {UserID, Title, ProjectID, zegbXML}, Me.NewRunOperationCompleted, userState)
        End Sub
        
        Private Sub OnNewRunOperationCompleted(ByVal arg As Object)
            If (Not (Me.NewRunCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through alongside Results. A handler has to check
                ' them to tell a failed or cancelled run from one that returned a value.
                RaiseEvent NewRunCompleted(Me, New NewRunCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes six arguments: Username and Password come first, followed by the four NewRun
        ''' parameters in the same order NewRun uses.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/TELLAVEL_NewRun", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TELLAVEL_NewRun(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal Title As String, ByVal ProjectID As Integer, ByVal zegbXML As String) As String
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
            If (Me.TELLAVEL_NewRunOperationCompleted Is Nothing) Then
                Me.TELLAVEL_NewRunOperationCompleted = AddressOf Me.OnTELLAVEL_NewRunOperationCompleted
            End If
            Me.InvokeAsync("TELLAVEL_NewRun", New Object() {Username, Password, UserID, Title, ProjectID, zegbXML}, Me.TELLAVEL_NewRunOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Mirrors OnNewRunOperationCompleted but raises only TELLAVEL_NewRunCompleted.
        ''' </summary>
        Private Sub OnTELLAVEL_NewRunOperationCompleted(ByVal arg As Object)
            If (Not (Me.TELLAVEL_NewRunCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TELLAVEL_NewRunCompleted(Me, New TELLAVEL_NewRunCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends three integers in the order UserID, RunID, ResultType. Because all three share one
        ''' type, a swap in the array below would compile and send wrong values; for example, a
        ''' RunID of 7 would land in the ResultType element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/GetResults", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetResults(ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer) As String
            Dim results() As Object = Me.Invoke("GetResults", New Object() {UserID, RunID, ResultType})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetResults(ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetResults", New Object() {UserID, RunID, ResultType}, callback, asyncState)
        End Function
        
        Public Function EndGetResults(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetResultsAsync(ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer)
            Me.GetResultsAsync(UserID, RunID, ResultType, Nothing)
        End Sub
        
        Public Overloads Sub GetResultsAsync(ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer, ByVal userState As Object)
            If (Me.GetResultsOperationCompleted Is Nothing) Then
                Me.GetResultsOperationCompleted = AddressOf Me.OnGetResultsOperationCompleted
            End If
            Me.InvokeAsync("GetResults", New Object() {UserID, RunID, ResultType}, Me.GetResultsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetResultsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetResultsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetResultsCompleted(Me, New GetResultsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes five parameters: Username and Password first, then the three GetResults integers
        ''' in unchanged order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/TELLAVEL_GetResults", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TELLAVEL_GetResults(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal RunID As Integer, ByVal ResultType As Integer) As String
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
            ' userState is also the key CancelAsync uses to find this pending call. Calls started
            ' through the overload without it pass Nothing.
            Me.InvokeAsync("TELLAVEL_GetResults", New Object() {Username, Password, UserID, RunID, ResultType}, Me.TELLAVEL_GetResultsOperationCompleted, userState)
        End Sub
        
        Private Sub OnTELLAVEL_GetResultsOperationCompleted(ByVal arg As Object)
            If (Not (Me.TELLAVEL_GetResultsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TELLAVEL_GetResultsCompleted(Me, New TELLAVEL_GetResultsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter is spelled ProjectId here, while NewRun uses ProjectID. The wrapped
        ''' request names its child elements after the parameters, so this spelling is what the
        ''' service receives for this operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/ListRuns", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ListRuns(ByVal UserID As Integer, ByVal ProjectId As Integer) As String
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
            Me.InvokeAsync("ListRuns", New Object() {UserID, ProjectId}, Me.ListRunsOperationCompleted, userState)
        End Sub
        
        Private Sub OnListRunsOperationCompleted(ByVal arg As Object)
            If (Not (Me.ListRunsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ListRunsCompleted(Me, New ListRunsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Adds Username and Password before UserID and ProjectId. The ProjectId casing carries
        ''' over from ListRuns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/TELLAVEL_ListRuns", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TELLAVEL_ListRuns(ByVal Username As String, ByVal Password As String, ByVal UserID As Integer, ByVal ProjectId As Integer) As String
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
        ''' Initialize takes the same two credentials as TELLAVEL_Initialize. The two differ only in
        ''' operation name and SOAPAction, so the service can treat them differently.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/Initialize", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Initialize(ByVal Username As String, ByVal Password As String) As String
            ' Username and Password are the whole request. The returned string is handed back to
            ' the caller only; no field or property of this proxy is set from it.
            Dim results() As Object = Me.Invoke("Initialize", New Object() {Username, Password})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginInitialize(ByVal Username As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Initialize", New Object() {Username, Password}, callback, asyncState)
        End Function
        
        Public Function EndInitialize(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub InitializeAsync(ByVal Username As String, ByVal Password As String)
            Me.InitializeAsync(Username, Password, Nothing)
        End Sub
        
        Public Overloads Sub InitializeAsync(ByVal Username As String, ByVal Password As String, ByVal userState As Object)
            If (Me.InitializeOperationCompleted Is Nothing) Then
                Me.InitializeOperationCompleted = AddressOf Me.OnInitializeOperationCompleted
            End If
            Me.InvokeAsync("Initialize", New Object() {Username, Password}, Me.InitializeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' With no InitializeCompleted subscriber, the string returned by an InitializeAsync call
        ''' is lost. Use Initialize or the Begin/End pair when the value is needed without handling
        ''' the event.
        ''' </summary>
        Private Sub OnInitializeOperationCompleted(ByVal arg As Object)
            If (Not (Me.InitializeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InitializeCompleted(Me, New InitializeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Invoke looks this method up by the string TELLAVEL_Initialize. This attribute, not the
        ''' one on Initialize, therefore supplies the SOAPAction for the blocking, Begin/End and
        ''' Async forms of this operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TELLAVEL/WebService/TELLAVEL_Initialize", RequestNamespace:="http://tempuri.org/TELLAVEL/WebService", ResponseNamespace:="http://tempuri.org/TELLAVEL/WebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TELLAVEL_Initialize(ByVal Username As String, ByVal Password As String) As String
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
        
        ''' <summary>
        ''' Cancels a pending call started through one of the Async methods with this same
        ''' userState; blocking and Begin/End calls are not reached by it. Because it Shadows, a
        ''' call through a base-typed reference skips this method, but since it only forwards to the
        ''' base, the effect is the same.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Nothing returns False without parsing, so the constructor and the Url setter
                ' treat a missing endpoint as non-local.
                Return false
            End If
            ' A non-empty string that is not an absolute URI makes the Uri constructor throw
            ' UriFormatException. That exception escapes from the EAM constructor or from the Url
            ' setter, before the base Url is changed.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' An address without an explicit port gets the scheme's default, 80 for http and 443
            ' for https, both below 1024. Such addresses never count as local here.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
