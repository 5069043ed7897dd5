' A stand-in for the TELLAVEL EAM web service, which can't be had here. It is not the service:
' it answers the SOAP 1.1 operations that the client's EAM proxies post to /soap/eam.asmx on
' 127.0.0.1, computing each reply from the accounts, projects and runs in EamData.xml beside it.
' What it adds while it runs stays in memory.
Imports System.IO
Imports System.Net
Imports System.Threading

Public Class EamService

    Private Shared ReadOnly Ns As XNamespace = "http://tempuri.org/TELLAVEL/WebService"
    Private ReadOnly listener As New HttpListener
    Private ReadOnly data As XElement
    Private ReadOnly credits As New Dictionary(Of String, Integer)
    Public ReadOnly Port As Integer

    ''' <summary>Serves on http://127.0.0.1:(port)/ until the console closes; the port is 8080 when none is given.</summary>
    Public Shared Sub Main(ByVal args() As String)
        Dim service As New EamService(If(args.Length > 0, CInt(args(0)), 8080))
        service.Start()
        Console.WriteLine("The TELLAVEL stand-in answers at " & service.Url)
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Public Sub New(ByVal port As Integer)
        Me.Port = port
        data = XElement.Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "EamData.xml"))
    End Sub

    Public ReadOnly Property Url As String
        Get
            Return Site & "soap/eam.asmx"
        End Get
    End Property

    Private ReadOnly Property Site As String
        Get
            Return "http://127.0.0.1:" & Port & "/"
        End Get
    End Property

    Public Sub Start()
        listener.Prefixes.Add(Site)
        listener.Start()
        Dim serving As New Thread(AddressOf Serve)
        serving.IsBackground = True
        serving.Start()
    End Sub

    ''' <summary>
    ''' Gives an account the credit for one run. The stand-in gives none of its own: only a test's
    ''' own call does.
    ''' </summary>
    Public Sub GiveCredit(ByVal userId As Integer)
        SyncLock credits
            credits(CStr(userId)) = If(credits.ContainsKey(CStr(userId)), credits(CStr(userId)), 0) + 1
        End SyncLock
    End Sub

    Public Sub [Stop]()
        listener.Close()
    End Sub

    Private Sub Serve()
        Do
            Dim context As HttpListenerContext
            Try
                context = listener.GetContext()
            Catch ex As Exception
                Exit Do
            End Try
            Dim soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
            Dim body As XElement
            Try
                Dim operation = XElement.Load(context.Request.InputStream).Element(soap + "Body").Elements().First()
                Dim name = operation.Name.LocalName
                body = New XElement(Ns + (name & "Response"), New XElement(Ns + (name & "Result"), Answer(operation)))
                context.Response.StatusCode = 200
            Catch ex As Exception
                body = New XElement(soap + "Fault", New XElement("faultcode", "soap:Client"), New XElement("faultstring", ex.Message))
                context.Response.StatusCode = 500
            End Try
            Dim reply = New XElement(soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", soap), New XElement(soap + "Body", body))
            context.Response.ContentType = "text/xml; charset=utf-8"
            Using writer As New StreamWriter(context.Response.OutputStream)
                writer.Write("<?xml version=""1.0"" encoding=""utf-8""?>" & reply.ToString(SaveOptions.DisableFormatting))
            End Using
        Loop
    End Sub

    ''' <summary>
    ''' The TELLAVEL_ form of an operation names its account by Username and Password as well as
    ''' UserID, and both must fit; the plain form names it by UserID alone.
    ''' </summary>
    Private Function Answer(ByVal operation As XElement) As String
        Dim name = operation.Name.LocalName
        Dim arg = Function(part As String) CStr(operation.Element(Ns + part))
        Dim plain = Not name.StartsWith("TELLAVEL_")
        If Not plain Then name = name.Substring("TELLAVEL_".Length)
        If name = "Initialize" Then
            Dim found = data.<account>.FirstOrDefault(Function(a) a.@username = arg("Username") AndAlso a.@password = arg("Password"))
            Return If(found Is Nothing, "Invalid username or password.", found.@id)
        End If
        If Not {"ListProjects", "ListRuns", "GetResults", "NewRun"}.Contains(name) Then
            Throw New InvalidOperationException("Unknown operation: " & operation.Name.LocalName)
        End If

        Dim account = data.<account>.FirstOrDefault(Function(a) a.@id = arg("UserID"))
        If account Is Nothing OrElse Not (plain OrElse (account.@username = arg("Username") AndAlso account.@password = arg("Password"))) Then
            Return "Invalid username or password."
        End If
        Dim rights = Function(p As XElement) p.<rights>.FirstOrDefault(Function(r) r.@account = account.@id)
        ' ListRuns names the project ProjectId, NewRun ProjectID.
        Dim project = data.<project>.FirstOrDefault(Function(p) p.@id = If(arg("ProjectId"), arg("ProjectID")))
        Dim projectRights = If(project Is Nothing, Nothing, rights(project))
        Select Case name
            Case "ListProjects"
                Dim projects = From p In data.<project> Where rights(p) IsNot Nothing
                               Select <project><id><%= p.@id %></id><dateadded><%= p.@dateadded %></dateadded><rights><%= rights(p).Value %></rights><title><%= p.@title %></title></project>
                Return If(projects.Any(), (<projects><%= projects %></projects>).ToString(SaveOptions.DisableFormatting), "")
            Case "ListRuns"
                If projectRights Is Nothing Then Return "You have no rights on this project."
                Dim runs = From r In data.<run> Where r.@project = project.@id
                           Select <run><id><%= r.@id %></id><title><%= r.@title %></title><daterun><%= r.@daterun %></daterun><submittedby><%= r.@submittedby %></submittedby><status><%= r.@status %></status></run>
                Return If(runs.Any(), (<runs><%= runs %></runs>).ToString(SaveOptions.DisableFormatting), "")
            Case "NewRun"
                Return NewRun(account, project, projectRights, arg("Title"), arg("zegbXML"))
            Case Else
                Dim run = data.<run>.FirstOrDefault(Function(r) r.@id = arg("RunID") AndAlso data.<project>.Any(Function(p) p.@id = r.@project AndAlso rights(p) IsNot Nothing))
                If run Is Nothing Then Return "No such run among your projects."
                Return Site & "results.aspx?runid=" & run.@id & "&type=" & arg("ResultType")
        End Select
    End Function

    ''' <summary>
    ''' Takes a zipped, Base64 gbXML model as a new run of a project the account may write to. A run
    ''' costs a credit; without one nothing is stored and the purchase address is the answer.
    ''' </summary>
    Private Function NewRun(ByVal account As XElement, ByVal project As XElement, ByVal rights As XElement, ByVal title As String, ByVal model As String) As String
        If rights Is Nothing OrElse rights.Value.Contains("Read Only") Then
            Return "You may not add runs to this project."
        End If
        Using zip As New ICSharpCode.SharpZipLib.Zip.ZipInputStream(New MemoryStream(Convert.FromBase64String(model)))
            zip.GetNextEntry()
            If XElement.Load(zip).Name.LocalName <> "gbXML" Then Return "The model is not a gbXML file."
        End Using
        If String.IsNullOrWhiteSpace(title) Then Return "Please give the run a title."
        If data.<run>.Any(Function(r) r.@project = project.@id AndAlso r.@title = title) Then
            Return "This project already has a run titled " & title & ". Please choose another title."
        End If
        SyncLock credits
            If Not credits.ContainsKey(account.@id) OrElse credits(account.@id) = 0 Then
                Return Site & "purchase.aspx?projectid=" & project.@id & "&hasCredit=false"
            End If
            credits(account.@id) -= 1
        End SyncLock
        Dim id = data.<run>.Max(Function(r) CInt(r.@id)) + 1
        data.Add(<run id=<%= id %> project=<%= project.@id %> title=<%= title %> daterun=<%= Date.Now.ToString("s") %>
                     submittedby=<%= account.@username %> status="Analysis Completed"/>)
        Return Site & "results.aspx?runid=" & id & "&type=0"
    End Function

End Class
