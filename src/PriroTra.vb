' Drives a Windows Forms client for a remote analysis web service: it logs a user in, lists that
' user's projects and runs, uploads a chosen gbXML file as a new run, and renders the same file
' locally through XSLT stylesheets. A successful login returns a numeric user ID. That ID, the
' trimmed username and the password are kept in fields and passed to every later service call.
' Choosing a project sets ProjectID, which RefreshRunsList then uses, and choosing a run sets
' RunID for viewing results. Saved credentials, the save-login choice and proxy settings live
' under one current-user registry key, and project and run lists arrive as XML strings that pass
' through files in the working directory into DataSets bound to the combo box and list box.
Imports System.Xml
Imports System.IO
Imports System.Net
Imports ICSharpCode

Public Class PriroTra

    ''' <summary>
    ''' Compared with today's date only when blBetaorTraining is True; with the flag False, as set
    ''' here, the constructor never reads it.
    ''' </summary>
    Private dteExpiration As Date = "October 31, 2007"
    Private blBetaorTraining As Boolean = False

    ''' <summary>
    ''' Single service proxy shared by every handler in the form; its Proxy and Timeout are set on
    ''' this one instance, so a change made in one place carries into all later calls.
    ''' </summary>
    Public objTELLAVEL As New com.brideto.www.EAM()
    ''' <summary>
    ''' Set from the project combo box's selected value in SetProjectData; 0 marks the entry that
    ''' blocks new runs.
    ''' </summary>
    Private ProjectID As Integer
    ''' <summary>
    ''' Username and Password are copied from the text boxes only after the service accepts a login,
    ''' and are resent with every later request.
    ''' </summary>
    Private Username As String
    Private Password As String
    Private UserID As Integer
    ''' <summary>
    ''' Set when a run is selected in lstRuns; btnViewRun_Click sends it to fetch that run's
    ''' results.
    ''' </summary>
    Private RunID As Integer
    Private gbXMLFile As String
    Private datProjSet As DataSet
    Private datRunSet As DataSet
    Private proxyObject As IWebProxy

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' An expired copy ends the process before the form is shown; otherwise the remaining whole
        ' days are shown in lblExpires.
        If blBetaorTraining Then
            'This part is made to halt users using simulation version after expiration
            If Now.Date > dteExpiration Then
                MsgBox("Sorry, this TELLAVEL Client has expired. Please download a production version at www.brideto.com.")
                End
            End If
            Me.lblExpires.Text = "This TELLAVEL Client expires in " & (dteExpiration - Now.Date).TotalDays.ToString("#") & " days."
            Me.lblExpires.Visible = True
            'Check if this copy will expire within "xx" days. If so, change color of lblExpires.
            If (dteExpiration - Now.Date).TotalDays < 3 Then
                Me.lblExpires.ForeColor = Color.Red
            End If
        End If

        lblVersion.Text = Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
        ' Shows the endpoint address the service proxy will call.
        lblSOAP.Text = objTELLAVEL.Url

        ' Applies any saved proxy to objTELLAVEL before the first service call can be made; this
        ' also creates the settings key when it is missing.
        getProxySettings()
    End Sub

#Region " Custom Functions and Event Handlers "

    ''' <summary>
    ''' Creates the settings key when missing, since btnLogin_Click later opens it without checking
    ''' for Nothing.
    ''' </summary>
    Private Sub PriroTra_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim blSaveLogin As Boolean
            Dim objRegistry As Microsoft.Win32.RegistryKey
            Dim objRegSubKey As Microsoft.Win32.RegistryKey


            objRegistry = Microsoft.Win32.Registry.CurrentUser

            objRegSubKey = objRegistry.OpenSubKey("SOFTWARE\BrideTo\TELLAVEL", True)
            If objRegSubKey Is Nothing Then
                objRegistry.CreateSubKey("SOFTWARE\BrideTo\TELLAVEL")
                objRegSubKey = objRegistry.OpenSubKey("SOFTWARE\BrideTo\TELLAVEL", True)
            End If

            ' The stored value is the string "True" or "False" written by btnLogin_Click and is
            ' converted implicitly to Boolean; a missing value falls back to "false".
            blSaveLogin = objRegSubKey.GetValue("savelogin", "false")
            Me.chkSaveLogin.Checked = blSaveLogin

            ' With saving on, stored credentials are migrated if needed and filled into the text
            ' boxes; with it off, only leftover plain-text values are removed.
            If blSaveLogin Then
                DoNewPasswordLogic(objRegSubKey)
            Else
                CheckPasswordDeleteOnly(objRegSubKey)
            End If
        Catch ex As Exception
            MsgBox(ex.Message & " Type: " & ex.GetType.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Removes plain-text username and password values, but only when no encoded username_x1 value
    ''' exists; once that value is present nothing is touched. Passing False to DeleteValue keeps an
    ''' absent value from throwing.
    ''' </summary>
    Private Sub CheckPasswordDeleteOnly(ByRef regsubkey As Microsoft.Win32.RegistryKey)
        Dim objtest As Object
        objtest = regsubkey.GetValue("username_x1")
        If objtest IsNot Nothing Then
            Exit Sub
        Else
            'delete un-encoded username/password if present
            regsubkey.DeleteValue("username", False)
            regsubkey.DeleteValue("password", False)
        End If
    End Sub

    ''' <summary>
    ''' Fills the login boxes from the registry. A key with no username_x1 value still holds
    ''' plain-text values: they are read, deleted, encrypted and written back under the _x1 names,
    ''' so this migration happens once per key. A key that already has username_x1 is decrypted
    ''' instead.
    ''' </summary>
    Private Sub DoNewPasswordLogic(ByRef regsubkey As Microsoft.Win32.RegistryKey)
        Dim usernameEncoded As String
        Dim passwordEncoded As String
        Dim objClientSecurity As New ClientSecurity
        Dim strUsername As String
        Dim strPassword As String


        usernameEncoded = ""
        passwordEncoded = ""
        Dim objtest As Object
        'see if an encoded username value exists for this user.
        objtest = regsubkey.GetValue("username_x1")
        If objtest Is Nothing Then
            'username_x1 not present. assume the given username/password haven't been encoded yet
            strUsername = regsubkey.GetValue("username", "")
            strPassword = regsubkey.GetValue("password", "")
            'delete un-encoded username/password if present
            regsubkey.DeleteValue("username", False)
            regsubkey.DeleteValue("password", False)
            'now write out encoded username/password
            If (strUsername.Length > 0) And (strPassword.Length > 0) Then
                usernameEncoded = objClientSecurity.EncryptString(strUsername)
                passwordEncoded = objClientSecurity.EncryptString(strPassword)
            End If
            If (usernameEncoded.Length = 0 Or passwordEncoded.Length = 0) Then
                regsubkey.SetValue("username_x1", "")
                regsubkey.SetValue("password_x1", "")
            Else
                regsubkey.SetValue("username_x1", usernameEncoded)
                regsubkey.SetValue("password_x1", passwordEncoded)
            End If

        Else
            'username_x1 exists already. assume the given username/password are encoded.
            usernameEncoded = regsubkey.GetValue("username_x1", "")
            passwordEncoded = regsubkey.GetValue("password_x1", "")

            strUsername = objClientSecurity.DecryptString(usernameEncoded)
            strPassword = objClientSecurity.DecryptString(passwordEncoded)
        End If

        ' The text boxes are filled only when both values are non-empty; a half-saved pair leaves
        ' them as they were.
        If (strUsername.Length > 0) And (strPassword.Length > 0) Then
            Me.txtUsername.Text = strUsername
            Me.txtPassword.Text = strPassword
        End If

    End Sub

    Private Sub btnLogin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        Dim strResults As String

        Dim objRegistry As Microsoft.Win32.RegistryKey
        Dim objRegSubKey As Microsoft.Win32.RegistryKey
        Dim objClientSecurity As ClientSecurity
        Dim usernameEncoded As String
        Dim passwordEncoded As String

        Try
            If txtUsername.Text.Trim.Length = 0 Then
                MsgBox("Please enter a username.")
                Exit Sub
            Else
                If txtPassword.Text.Trim.Length = 0 Then
                    MsgBox("Please enter a password.")
                    Exit Sub
                Else
                    txtUsername.Text = txtUsername.Text.Trim
                    txtPassword.Text = txtPassword.Text.Trim
                    Me.Cursor = Cursors.WaitCursor
                    ' The service returns a numeric user ID on success, and any other string is a
                    ' message shown as is. For example "42" sets UserID to 42, loads the project
                    ' list and applies the selected project.
                    strResults = objTELLAVEL.TELLAVEL_Initialize(txtUsername.Text, txtPassword.Text)
                    If Not IsNumeric(strResults) Then
                        MsgBox(strResults, vbInformation)
                    Else
                        UserID = CInt(strResults)
                        Username = txtUsername.Text
                        Password = txtPassword.Text
                        ' SetProjectData reads datProjSet, so it runs only when the list loaded
                        ' without an error.
                        If RefreshProjectList() Then
                            SetProjectData()
                        End If
                        Me.btnDefaultProject.Enabled = True
                    End If
                End If
            End If

            ' Reached whenever both fields were non-empty, whether or not the service accepted
            ' them, so a rejected login still updates the stored choice.
            objRegistry = Microsoft.Win32.Registry.CurrentUser
            objRegSubKey = objRegistry.OpenSubKey("SOFTWARE\BrideTo\TELLAVEL", True)
            objRegSubKey.SetValue("savelogin", Me.chkSaveLogin.Checked.ToString)
            ' Checked: the trimmed credentials are encrypted and stored. Unchecked: both encoded
            ' values are blanked, so the next Load fills nothing.
            If Me.chkSaveLogin.Checked Then
                objClientSecurity = New ClientSecurity
                usernameEncoded = objClientSecurity.EncryptString(Me.txtUsername.Text)
                passwordEncoded = objClientSecurity.EncryptString(Me.txtPassword.Text)
                If (usernameEncoded.Length = 0 Or passwordEncoded.Length = 0) Then
                    objRegSubKey.SetValue("username_x1", "")
                    objRegSubKey.SetValue("password_x1", "")
                Else
                    objRegSubKey.SetValue("username_x1", usernameEncoded)
                    objRegSubKey.SetValue("password_x1", passwordEncoded)
                End If

            Else
                objRegSubKey.SetValue("username_x1", "")
                objRegSubKey.SetValue("password_x1", "")
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Restores the cursor after the Try, whether the call succeeded or an error was shown.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub lnkNewUser_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkNewUser.LinkClicked
        OpenWithShell("http://www.brideto.com")
    End Sub

    ''' <summary>
    ''' Opens an address or a file with the desktop's own program. Mono's shell execute stops
    ''' short of xdg-open, so under Mono xdg-open is started by name.
    ''' </summary>
    Private Sub OpenWithShell(ByVal target As String)
        ' The target is wrapped in double quotes so a path with spaces stays one argument to
        ' xdg-open.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", """" & target & """")
        Else
            Process.Start(target)
        End If
    End Sub

    Private Sub cboProject_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProject.SelectedValueChanged
        Try
            ' sender is late-bound; CanSelect is false while the combo box is hidden or disabled,
            ' so value changes raised then are ignored.
            If sender.canselect Then
                SetProjectData()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnDefaultProject_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDefaultProject.Click
        Try
            If RefreshProjectList() Then
                SetProjectData()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnResults_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnResults.Click
        Try
            Dim gbXMLZip As String
            Dim strResults As String
            Dim strEncoded As String

            ' dlgFile.FileName stays empty until btnFile_Click gets a file, so it serves as the
            ' file-chosen check.
            If Me.dlgFile.FileName.Length = 0 Then
                MsgBox("Please select a gbXML file before continuing.", vbInformation)
            Else
                If Me.txtRunTitle.Text.Trim.Length = 0 Then
                    MsgBox("Please enter a title for this run before continuing.", vbInformation)
                    Me.txtRunTitle.Text = Me.txtRunTitle.Text.Trim
                Else
                    Me.Cursor = Cursors.WaitCursor
                    'zip the gbXML file and encode it as a string for passing to TELLAVEL Analysis
                    Dim tempName As String
                    ' GetTempFileName creates an empty file; the archive is written beside it
                    ' under the same name plus ".zip", and both are deleted afterwards.
                    tempName = System.IO.Path.GetTempFileName()

                    'Compress Input file
                    Dim crc32 As New SharpZipLib.Checksum.Crc32
                    Dim zipOutput As New SharpZipLib.Zip.ZipOutputStream(System.IO.File.Create(tempName & ".zip"))
                    Dim ZipEntry As SharpZipLib.Zip.ZipEntry
                    Dim bytarrCompressedDictionary() As Byte
                    Dim fileToRead As System.IO.FileStream
                    Dim fsDictionary As System.IO.Stream
                    Dim bytarrDictionary() As Byte

                    ' Level 9 is the strongest compression. The whole input is read into one
                    ' array, so it must fit in memory.
                    zipOutput.SetLevel(9)
                    fileToRead = System.IO.File.OpenRead(dlgFile.FileName)
                    ReDim bytarrDictionary(fileToRead.Length - 1)
                    fileToRead.Read(bytarrDictionary, 0, bytarrDictionary.Length)
                    ' The entry name is the last path segment, for example "house.xml" for
                    ' "C:\models\house.xml".
                    ZipEntry = New SharpZipLib.Zip.ZipEntry(dlgFile.FileName.Substring(dlgFile.FileName.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1))
                    ZipEntry.DateTime = Date.Now
                    ZipEntry.Size = fileToRead.Length
                    fileToRead.Close()

                    'Below are used to compute a 32bit checksum value
                    crc32.Reset()
                    crc32.Update(bytarrDictionary)
                    ZipEntry.Crc = crc32.Value

                    zipOutput.PutNextEntry(ZipEntry)
                    zipOutput.Write(bytarrDictionary, 0, bytarrDictionary.Length)
                    ' Finish writes the archive's closing directory; the zip is readable only
                    ' after this and Close.
                    zipOutput.Finish()
                    zipOutput.Close()
                    zipOutput.Dispose()
                    'Read Compressed file into array
                    gbXMLZip = tempName & ".zip"
                    ReDim bytarrCompressedDictionary(FileLen(gbXMLZip) - 1)
                    If File.Exists(gbXMLZip) Then
                        fsDictionary = New FileStream(gbXMLZip, FileMode.Open, FileAccess.Read)
                        Dim br As New BinaryReader(fsDictionary)
                        bytarrCompressedDictionary = br.ReadBytes(FileLen(gbXMLZip))
                        fsDictionary.Close()
                    End If
                    File.Delete(gbXMLZip)
                    File.Delete(tempName)

                    ' Base64 turns the binary zip into text that can travel as a string parameter.
                    strEncoded = Convert.ToBase64String(bytarrCompressedDictionary)
                    ' 2,400,000 ms is 40 minutes, allowing time for the upload and run submission.
                    ' The value stays on the shared service object, so every later call through
                    ' objTELLAVEL uses it too.
                    objTELLAVEL.Timeout = 2400000
                    strResults = objTELLAVEL.TELLAVEL_NewRun(Username, Password, UserID, Me.txtRunTitle.Text, ProjectID, strEncoded)
                    If Strings.Left(strResults, 7) = "http://" Then
                        Dim objProcess As New Process
                        objProcess.StartInfo.FileName = "iexplore"
                        objProcess.StartInfo.Arguments = strResults
                        objProcess.Start()
                        ' When the returned address ends in the 15 characters "hasCredit=false"
                        ' the run list is left alone; any other address reloads it so the new run
                        ' appears.
                        If Not (strResults.Substring(strResults.Length - 15, 15) = "hasCredit=false") Then
                            RefreshRunsList()
                        End If
                    Else
                        MsgBox(strResults)
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shows the chosen run's details. Row columns are read by position: 2 is the run date, 3 the
    ''' submitter and 4 the status.
    ''' </summary>
    Private Sub lstRuns_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstRuns.SelectedIndexChanged
        Try
            Dim arrColumn As DataRow()

            Me.Cursor = Cursors.WaitCursor
            If sender.canselect Then
                RunID = CInt(Me.lstRuns.SelectedValue)
                ' A SelectedValue of 0 or less has no run row and leaves viewing disabled.
                If RunID > 0 Then
                    arrColumn = datRunSet.Tables(0).Select("id='" & RunID & "'")
                    With arrColumn(0)
                        Me.lblRunInfo.Text = "Date run: " & Format(Convert.ToDateTime(.Item(2)), "MMM d, yyyy h:mm tt") & vbLf & _
                                        "Submitted by: " & .Item(3) & vbLf & _
                                        "Status: " & .Item(4)

                        ' Results can be viewed only for a run whose status text is exactly
                        ' "Analysis Completed".
                        If .Item(4) = "Analysis Completed" Then
                            Me.btnViewRun.Enabled = True
                        Else
                            Me.btnViewRun.Enabled = False
                        End If
                    End With
                Else
                    Me.btnViewRun.Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Lets the user pick one existing file; on OK the path is stored, shown in lblFile with the
    ''' full path as a tooltip, and the file name becomes the default run title.
    ''' </summary>
    Private Sub btnFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFile.Click
        Try
            With Me.dlgFile
                .CheckFileExists = True
                .Multiselect = False
                .Title = "Select gbXML File"
                .InitialDirectory = "c:\"
                .Filter = "gbXML files (*.xml)|*.xml|All files (*.*)|*.*"
                .FilterIndex = 1

                If .ShowDialog() = DialogResult.OK Then
                    Me.gbXMLFile = Me.dlgFile.FileName
                    Me.lblFile.Text = .FileName
                    ' The label is 376 pixels wide. A longer path keeps its first 7 characters
                    ' plus the last segment, including its separator. For example,
                    ' "C:\Users\me\models\house.xml" shows as "C:\User.. ..\house.xml".
                    If lblFile.PreferredWidth > 375 Then
                        Me.lblFile.Text = Strings.Left(.FileName, 7) & ".. .." & Strings.Right(.FileName, (.FileName.Length - .FileName.LastIndexOf(IO.Path.DirectorySeparatorChar)))
                    End If
                    tipNewUser.SetToolTip(lblFile, .FileName)
                    ' The run title is the name after the last separator, extension included:
                    ' "C:\models\house.xml" gives "house.xml".
                    Me.txtRunTitle.Text = Strings.Right(.FileName, .FileName.Length - .FileName.LastIndexOf(IO.Path.DirectorySeparatorChar) - 1)
                    ' The preview controls need a chosen file, so they are enabled here.
                    Me.grpVRML.Enabled = True
                    Me.btnVRML.Enabled = True

                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnViewRun_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewRun.Click
        Try
            Dim strResults As String
            strResults = objTELLAVEL.TELLAVEL_GetResults(Username, Password, UserID, RunID, 0)
            If Strings.Left(strResults, 7) = "http://" Then
                Dim objProcess As New Process
                objProcess.StartInfo.FileName = "iexplore"
                objProcess.StartInfo.Arguments = strResults
                objProcess.Start()
            Else
                MsgBox(strResults)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the run list for the current ProjectID. The XML reply is written to runs.xml in the
    ''' working directory, replacing any earlier copy, and read back with an inferred schema so the
    ''' first table can be bound with "title" displayed and "id" as the value.
    ''' </summary>
    Private Sub RefreshRunsList()
        Dim strResults As String
        Dim xmlDoc As New XmlDocument

        Try
            datRunSet = New DataSet()
            strResults = objTELLAVEL.TELLAVEL_ListRuns(Username, Password, UserID, ProjectID)
            ' An empty reply clears the list, its details label and the view button.
            If strResults.Length > 0 Then
                Me.lstRuns.DataBindings.Clear()
                ' With no resolver, external DTDs and entities named in the reply are not fetched.
                xmlDoc.XmlResolver = Nothing
                xmlDoc.LoadXml(strResults)
                If File.Exists("runs.xml") Then
                    System.IO.File.Delete("runs.xml")
                End If
                xmlDoc.Save("runs.xml")
                datRunSet.InferXmlSchema("runs.xml", Nothing)
                datRunSet.ReadXml("runs.xml")
                Me.lstRuns.DataSource = datRunSet.Tables(0)
                Me.lstRuns.DisplayMember = "title"
                Me.lstRuns.ValueMember = "id"
            Else
                Me.lstRuns.DataSource = Nothing
                Me.lblRunInfo.Text = ""
                Me.btnViewRun.Enabled = False
            End If
            Me.lstRuns.Enabled = True
            xmlDoc = Nothing
            'Sets first run in list to be selected so current run status is displayed
            'And enables the view run button
            If Me.lstRuns.Items.Count > 0 Then Me.lstRuns.SetSelected(0, True)
        Catch ex As Exception
            MsgBox(ex.Message & " Type: " & ex.GetType.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Loads projects into cboProject the same way RefreshRunsList loads runs, through
    ''' projects.xml. Returns True when the steps finish and False when any of them throws, since
    ''' the result is assigned only near the end of the Try. An empty reply keeps the old binding
    ''' but still enables the box and returns True.
    ''' </summary>
    Private Function RefreshProjectList() As Boolean
        Dim strResults As String
        Dim xmlDoc As New XmlDocument

        Try
            datProjSet = New DataSet()
            strResults = objTELLAVEL.TELLAVEL_ListProjects(Username, Password, UserID)
            If strResults.Length > 0 Then
                Me.cboProject.DataBindings.Clear()
                xmlDoc.XmlResolver = Nothing
                xmlDoc.LoadXml(strResults)
                If File.Exists("projects.xml") Then
                    System.IO.File.Delete("projects.xml")
                End If
                xmlDoc.Save("projects.xml")
                datProjSet.InferXmlSchema("projects.xml", Nothing)
                datProjSet.ReadXml("projects.xml")
                Me.cboProject.DataSource = datProjSet.Tables(0)
                Me.cboProject.DisplayMember = "title"
                Me.cboProject.ValueMember = "id"
            End If
            Me.cboProject.Enabled = True
            RefreshProjectList = True
            xmlDoc = Nothing
            Me.cboProject.SelectionStart = 0
            Me.cboProject.Select()
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation)
        End Try
    End Function

    ''' <summary>
    ''' Looks up the selected project's row by id in datProjSet, so RefreshProjectList must have
    ''' filled it first. Column 1 is the date added and column 2 the rights text; from them it sets
    ''' the new-run group, the run list and the run-list button.
    ''' </summary>
    Public Sub SetProjectData()

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim arrColumn As DataRow()

            ProjectID = CInt(Me.cboProject.SelectedValue)

            arrColumn = datProjSet.Tables(0).Select("id='" & ProjectID & "'")
            With arrColumn(0)
                ' Project ID 0 still refreshes the runs but blocks new runs and the run-list
                ' button.
                If ProjectID = 0 Then
                    Me.grpNewRun.Enabled = False
                    RefreshRunsList()
                    Me.btnRunList.Enabled = False
                Else
                    Me.lblProjInfo.Text = "Date added: " & Format(Convert.ToDateTime(.Item(1)), "MMM d, yyyy") & vbLf & _
                                        "Rights: " & .Item(2)
                    ' New runs are disabled when the four characters starting at index 1 of the
                    ' rights text equal "Read"; any other text enables them.
                    If CStr(.Item(2)).Substring(1, 4) = "Read" Then
                        Me.grpNewRun.Enabled = False
                    Else
                        Me.grpNewRun.Enabled = True
                    End If
                    RefreshRunsList()
                    Me.btnRunList.Enabled = True
                End If
            End With

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        MsgBox("Directions" & vbCrLf & _
               "1. Enter Username and Password." & vbLf & _
               "2. Click Login Button" & vbLf & _
               "3. Select Project" & vbLf & _
               "4. To Add a New Run, Select gbXML file" & vbLf & _
               "5. Enter Title for New Run" & vbLf & _
               "6. Click Get Results for Above File button" & vbLf & vbLf & _
               "To View Past Runs" & vbCrLf & _
               "1. Select a Run with 'Analysis Completed' status." & vbLf & _
               "2. Click Desired Result Button")
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        End
    End Sub

    Private Sub btnProxy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProxy.Click
        ' When the dialog closes, the proxy settings are read again from the registry so the next
        ' service call uses them.
        Dim ProxyForm As New Proxy
        ProxyForm.ShowDialog()
        getProxySettings()
    End Sub

    ''' <summary>
    ''' Reads use_proxy, proxyurl and proxyport from the settings key. With the flag on and both
    ''' parts present the service goes through "url:port", for example "host" and "8080" give
    ''' "host:8080", bypassing local addresses. With the flag off Proxy is set to Nothing; with a
    ''' part missing a message is shown and the previous Proxy stays.
    ''' </summary>
    Private Sub getProxySettings()
        Try
            Dim blUseProxy As Boolean
            Dim objRegistry As Microsoft.Win32.RegistryKey
            Dim objRegSubKey As Microsoft.Win32.RegistryKey
            objRegistry = Microsoft.Win32.Registry.CurrentUser

            objRegSubKey = objRegistry.OpenSubKey("SOFTWARE\BrideTo\TELLAVEL", True)
            If objRegSubKey Is Nothing Then
                objRegistry.CreateSubKey("SOFTWARE\BrideTo\TELLAVEL")
                objRegSubKey = objRegistry.OpenSubKey("SOFTWARE\BrideTo\TELLAVEL", True)
            End If
            ' Implicit string-to-Boolean conversion; a stored value that is not "True" or "False"
            ' throws and is reported by the Catch.
            blUseProxy = objRegSubKey.GetValue("use_proxy", "false")

            If blUseProxy = True Then

                Dim strUrl As String = objRegSubKey.GetValue("proxyurl", "")
                Dim strPort As String = objRegSubKey.GetValue("proxyport", "")
                Dim strProxy As String
                If (strUrl.Length > 0) And (strPort.Length > 0) Then
                    strProxy = strUrl & ":" & strPort
                    proxyObject = New WebProxy(strProxy, True)
                    objTELLAVEL.Proxy = proxyObject
                Else
                    MsgBox("You have specified that a proxy be used, but a URL and port have not been specified. Please check your proxy settings.")
                End If
            Else
                objTELLAVEL.Proxy = Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.Message & " Type: " & ex.GetType.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a 3D view of the chosen file: it is loaded, its root namespace normalized,
    ''' transformed by xml2vrml.xsl from the program's folder, and written beside the input with a
    ''' .vrml extension, which is then opened with the desktop's handler.
    ''' </summary>
    Private Sub btnVRML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVRML.Click
        Try
            If System.IO.File.Exists(System.Windows.Forms.Application.ExecutablePath.Substring(0, System.Windows.Forms.Application.ExecutablePath.LastIndexOf(IO.Path.DirectorySeparatorChar)) & "\xml2vrml.xsl") Then
                If Me.dlgFile.FileName.Length = 0 Then
                    MsgBox("Please select a gbXML file before continuing.", vbInformation)
                Else
                    Dim strNewNamespace As String = "http://www.gbxml.org/schema"
                    Dim doc As New Xml.XmlDocument
                    doc.XmlResolver = Nothing
                    doc.Load(Me.dlgFile.FileName)
                    ' Only the root's local name is checked, so any namespace passes here and is
                    ' rewritten below.
                    If doc.DocumentElement.LocalName <> "gbXML" Then
                        MsgBox("File does not appear to be a gbXML file.")
                        Exit Sub
                    End If
                    Dim oldNamespace As String = doc.DocumentElement.NamespaceURI
                    ' A document in another namespace URI is moved to the fixed one by replacing
                    ' every quoted copy of the old URI in its text and reparsing.
                    If oldNamespace <> strNewNamespace Then
                        Dim sXml As String = doc.OuterXml
                        sXml = Replace(sXml, """" & oldNamespace & """", """" & strNewNamespace & """")
                        doc.LoadXml(sXml)
                    End If

                    Dim xsl_transform As New System.Xml.Xsl.XslTransform

                    xsl_transform.Load(System.Windows.Forms.Application.ExecutablePath.Substring(0, System.Windows.Forms.Application.ExecutablePath.LastIndexOf(IO.Path.DirectorySeparatorChar)) & "\xml2vrml.xsl")

                    Dim outStream As New System.IO.MemoryStream

                    Dim objArgs As New System.Xml.Xsl.XsltArgumentList
                    ' Each checkbox sets one surface group's parameter: checked gives 0.4 for
                    ' exterior and underground and 0.6 for interior, unchecked gives 1.
                    objArgs.AddParam("ExteriorTrans", "", IIf(Me.chkExterior.Checked, "0.4", "1"))
                    objArgs.AddParam("InteriorTrans", "", IIf(Me.chkInterior.Checked, "0.6", "1"))
                    objArgs.AddParam("UndergroundTrans", "", IIf(Me.chkUnderground.Checked, "0.4", "1"))
                    xsl_transform.Transform(doc, objArgs, outStream, Nothing)

                    outStream.Position = 0

                    Dim sr As New System.IO.StreamReader(outStream)

                    Dim results As String = sr.ReadToEnd

                    ' The output path swaps the last three characters for the new extension, so
                    ' "house.xml" becomes "house.vrml"; any earlier output is deleted first.
                    If System.IO.File.Exists(Me.dlgFile.FileName.Substring(0, Me.dlgFile.FileName.Length - 3) & "vrml") Then
                        System.IO.File.Delete(Me.dlgFile.FileName.Substring(0, Me.dlgFile.FileName.Length - 3) & "vrml")
                    End If
                    Dim sw As System.IO.StreamWriter
                    sw = System.IO.File.CreateText(Me.dlgFile.FileName.Substring(0, Me.dlgFile.FileName.Length - 3) & "vrml")
                    sw.WriteLine(results)
                    sw.Close()
                    sw = Nothing

                    sr.Close()
                    outStream.Close()

                    OpenWithShell(Me.dlgFile.FileName.Substring(0, Me.dlgFile.FileName.Length - 3) & "vrml")
                End If
            Else
                MsgBox("The XSLT Stylesheet (" & System.Windows.Forms.Application.ExecutablePath.Substring(0, System.Windows.Forms.Application.ExecutablePath.LastIndexOf(IO.Path.DirectorySeparatorChar)) & "\xml2vrml.xsl) can not be found. It is required for this command to work.")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnRunList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRunList.Click
        Try
            RefreshRunsList()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns metres per unit of the lengthUnit text, for example "Feet" gives 0.3048 and "Miles"
    ''' 1609.344. Any text not listed yields 1, the same as "Meters".
    ''' </summary>
    Private Function fLengthFactor(ByVal strLengthUnit As String, ByVal strAreaUnit As String) As Double
        Dim lengthFactor As Double

        lengthFactor = 1
        Select Case strLengthUnit
            Case "Kilometers"
                lengthFactor = 1000
            Case "Meters"
                lengthFactor = 1
            Case "Centimeters"
                lengthFactor = 0.01
            Case "Millimeters"
                lengthFactor = 0.001
            Case "Miles"
                lengthFactor = 1609.344
            Case "Yards"
                lengthFactor = 0.9144
            Case "Feet"
                lengthFactor = 0.3048
            Case "Inches"
                lengthFactor = 0.0254
        End Select
        fLengthFactor = lengthFactor

    End Function

    ''' <summary>
    ''' Builds a report of the chosen file with results_tech.xsl in the same way as btnVRML_Click,
    ''' but also passes the metre factor of the file's length unit and writes a .htm file.
    ''' </summary>
    Private Sub btnSurfaces_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSurfaces.Click
        Try
            If System.IO.File.Exists(System.Windows.Forms.Application.ExecutablePath.Substring(0, System.Windows.Forms.Application.ExecutablePath.LastIndexOf(IO.Path.DirectorySeparatorChar)) & "\results_tech.xsl") Then
                If Me.dlgFile.FileName.Length = 0 Then
                    MsgBox("Please select a gbXML file before continuing.", vbInformation)
                Else
                    Dim strNewNamespace As String = "http://www.gbxml.org/schema"
                    Dim doc As New Xml.XmlDocument
                    doc.XmlResolver = Nothing
                    doc.Load(Me.dlgFile.FileName)
                    If doc.DocumentElement.LocalName <> "gbXML" Then
                        MsgBox("File does not appear to be a gbXML file.")
                        Exit Sub
                    End If
                    Dim strLengthUnit As String
                    Dim strAreaUnit As String
                    Dim sXml As String
                    Dim lengthFactor As Double

                    Dim oldNamespace As String = doc.DocumentElement.NamespaceURI
                    If oldNamespace <> strNewNamespace Then
                        sXml = doc.OuterXml
                        sXml = Replace(sXml, """" & oldNamespace & """", """" & strNewNamespace & """")
                        doc.LoadXml(sXml)
                    End If
                    ' Both lengthUnit and areaUnit must be attributes on the root; if one is
                    ' missing GetNamedItem returns Nothing and the Catch shows the error.
                    strLengthUnit = doc.DocumentElement.Attributes.GetNamedItem("lengthUnit").InnerText
                    strAreaUnit = doc.DocumentElement.Attributes.GetNamedItem("areaUnit").InnerText

                    lengthFactor = fLengthFactor(strLengthUnit, strAreaUnit)

                    Dim xsl_transform As New System.Xml.Xsl.XslTransform

                    xsl_transform.Load(System.Windows.Forms.Application.ExecutablePath.Substring(0, System.Windows.Forms.Application.ExecutablePath.LastIndexOf(IO.Path.DirectorySeparatorChar)) & "\results_tech.xsl")

                    Dim outStream As New System.IO.MemoryStream

                    Dim objArgs As New System.Xml.Xsl.XsltArgumentList
                    ' A file with lengthUnit "Feet" passes 0.3048 here.
                    objArgs.AddParam("LengthFactor", "", lengthFactor)
                    xsl_transform.Transform(doc, objArgs, outStream, Nothing)

                    outStream.Position = 0

                    Dim sr As New System.IO.StreamReader(outStream)

                    Dim results As String = sr.ReadToEnd

                    ' "house.xml" becomes "house.htm"; any earlier report is deleted before
                    ' writing.
                    If System.IO.File.Exists(Me.dlgFile.FileName.Substring(0, Me.dlgFile.FileName.Length - 3) & "htm") Then
                        System.IO.File.Delete(Me.dlgFile.FileName.Substring(0, Me.dlgFile.FileName.Length - 3) & "htm")
                    End If
                    Dim sw As System.IO.StreamWriter
                    sw = System.IO.File.CreateText(Me.dlgFile.FileName.Substring(0, Me.dlgFile.FileName.Length - 3) & "htm")
                    sw.WriteLine(results)
                    sw.Close()
                    sw = Nothing

                    sr.Close()
                    outStream.Close()

                    OpenWithShell(Me.dlgFile.FileName.Substring(0, Me.dlgFile.FileName.Length - 3) & "htm")
                End If
            Else
                MsgBox("The XSLT Stylesheet (" & System.Windows.Forms.Application.ExecutablePath.Substring(0, System.Windows.Forms.Application.ExecutablePath.LastIndexOf(IO.Path.DirectorySeparatorChar)) & "\results_tech.xsl) can not be found. It is required for this command to work.")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

End Class
