Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the modal boxes a click opens. While it lives, a timer on the test's thread hands each
''' open modal form to the given action; a message box has its text recorded and is closed.
''' </summary>
Friend Class Dialogs
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly OnDialog As Action(Of Form)
    Private WithEvents Tick As New Timer With {.Interval = 50}

    Public Sub New(Optional ByVal onDialog As Action(Of Form) = Nothing)
        Me.OnDialog = onDialog
        Tick.Start()
    End Sub

    Private Sub Tick_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Tick.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType.Name = "MessageBoxForm" Then
                Messages.Add(CStr(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.Close()
            ElseIf OnDialog IsNot Nothing AndAlso f.Modal Then
                OnDialog(f)
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Tick.Stop()
    End Sub

    ''' <summary>Creates and shows the program's main form, as its start does.</summary>
    Public Shared Function ShowMain() As Global.PriroTra.PriroTra
        Dim main As New Global.PriroTra.PriroTra
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>Starts the stand-in service on a free port of 127.0.0.1.</summary>
    Public Shared Function StartService() As EamService
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        Dim service As New EamService(port)
        service.Start()
        Return service
    End Function

    ''' <summary>Shows the main form pointed at the service, and logs in with its Login button.</summary>
    Public Shared Function LogIn(ByVal service As EamService, ByVal username As String, ByVal password As String, Optional ByVal saveLogin As Boolean = False) As Global.PriroTra.PriroTra
        Dim main = ShowMain()
        main.objTELLAVEL.Url = service.Url
        main.txtUsername.Text = username
        main.txtPassword.Text = password
        main.chkSaveLogin.Checked = saveLogin
        main.btnLogin.PerformClick()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>Chooses a model with the main form's Select gbXML File button, driving its dialog.</summary>
    Public Shared Sub ChooseFile(ByVal main As Global.PriroTra.PriroTra, ByVal path As String)
        Dim part = Function(name As String) GetType(FileDialog).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(main.dlgFile)
        Using New Dialogs(Sub(f)
                              CType(part("fileNameComboBox"), ComboBox).Text = path
                              CType(part("openSaveButton"), Button).PerformClick()
                          End Sub)
            main.btnFile.PerformClick()
        End Using
    End Sub

    ''' <summary>Writes a model file in a folder of its own and gives its path.</summary>
    Public Shared Function WriteModel(ByVal xml As String, Optional ByVal name As String = "model.xml") As String
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(folder)
        IO.File.WriteAllText(IO.Path.Combine(folder, name), xml)
        Return IO.Path.Combine(folder, name)
    End Function

    ''' <summary>Sets values under the program's registry key.</summary>
    Public Shared Sub SetKey(ByVal ParamArray nameValues() As String)
        Dim key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("SOFTWARE\BrideTo\TELLAVEL")
        For i = 0 To nameValues.Length - 1 Step 2
            key.SetValue(nameValues(i), nameValues(i + 1))
        Next
    End Sub
End Class

''' <summary>
''' Tests against the stand-in service, started on a free port for each test, with no proxy and
''' no saved login in the registry.
''' </summary>
Public MustInherit Class WithStandIn
    Implements IDisposable

    Protected ReadOnly service As EamService = Dialogs.StartService()

    Protected Sub New()
        Dialogs.SetKey("use_proxy", "False", "savelogin", "False")
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        service.Stop()
    End Sub

    ''' <summary>The titles of a list bound to projects or runs.</summary>
    Protected Shared Function Titles(ByVal list As IList) As String()
        Return list.Cast(Of DataRowView).Select(Function(row) CStr(row("title"))).ToArray()
    End Function
End Class
