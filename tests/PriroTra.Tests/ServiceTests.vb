Imports Microsoft.Win32

''' <summary>Log in, save login, projects, runs and results, against the stand-in service.</summary>
Public Class ServiceTests
    Inherits WithStandIn

    <Fact>
    Public Sub LogInListsProjectsAndTheFirstProjectsRuns()
        ' Valid credentials fill the project box with all three projects and list the runs of the
        ' first one, Office Tower, with no message shown.
        Using boxes As New Dialogs, main = Dialogs.LogIn(service, "alice", "wonderland")
            Assert.Empty(boxes.Messages)
            Assert.Equal({"Office Tower", "School Annex", "Warehouse"}, Titles(main.cboProject.Items))
            Assert.Equal({"Baseline", "Better Glazing"}, Titles(main.lstRuns.Items))
            Assert.True(main.btnDefaultProject.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub LogInRefusedOrIncompleteShowsWhy()
        Using boxes As New Dialogs
            ' A wrong password shows the service's refusal and leaves the project box and the
            ' default project button disabled.
            Using main = Dialogs.LogIn(service, "alice", "wrong")
                Assert.Equal({"Invalid username or password."}, boxes.Messages)
                Assert.False(main.cboProject.Enabled)
                Assert.False(main.btnDefaultProject.Enabled)
            End Using
            ' Were the service asked, its refusal would follow each of these messages.
            boxes.Messages.Clear()
            ' A username of a single space is refused like an empty one; each form is disposed at
            ' once because only the message matters.
            Dialogs.LogIn(service, " ", "wonderland").Dispose()
            Assert.Equal({"Please enter a username."}, boxes.Messages)
            boxes.Messages.Clear()
            Dialogs.LogIn(service, "alice", "").Dispose()
            Assert.Equal({"Please enter a password."}, boxes.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub SavedLoginFillsTheNextStartAndOldPlainValuesAreEncoded()
        Using boxes As New Dialogs
            ' With saveLogin the next start reads the login back and ticks the box; a later login
            ' with saveLogin off clears both fields for the following start.
            Dialogs.LogIn(service, "alice", "wonderland", saveLogin:=True).Dispose()
            Using again = Dialogs.ShowMain()
                Assert.True(again.chkSaveLogin.Checked)
                Assert.Equal("alice", again.txtUsername.Text)
                Assert.Equal("wonderland", again.txtPassword.Text)
            End Using
            Dialogs.LogIn(service, "alice", "wonderland", saveLogin:=False).Dispose()
            Using again = Dialogs.ShowMain()
                Assert.False(again.chkSaveLogin.Checked)
                Assert.Equal("", again.txtUsername.Text)
                Assert.Equal("", again.txtPassword.Text)
            End Using

            ' An older version kept the login in plain values.
            Dim key = Registry.CurrentUser.CreateSubKey("SOFTWARE\BrideTo\TELLAVEL")
            ' Removing the encoded values and writing plain username and password sets up the old
            ' layout; on start the program is expected to read them, delete the plain values and
            ' store the password encrypted as password_x1.
            key.DeleteValue("username_x1")
            key.DeleteValue("password_x1")
            Dialogs.SetKey("savelogin", "True", "username", "bob", "password", "builder")
            Using again = Dialogs.ShowMain()
                Assert.Equal("bob", again.txtUsername.Text)
                Assert.Equal("builder", again.txtPassword.Text)
            End Using
            Assert.Null(key.GetValue("username"))
            Assert.Null(key.GetValue("password"))
            ' The stored value differs from the plain text yet decrypts back to it with
            ' ClientSecurity, so the conversion encrypts rather than copies.
            Assert.NotEqual("builder", key.GetValue("password_x1"))
            Assert.Equal("builder", New Global.PriroTra.ClientSecurity().DecryptString(CStr(key.GetValue("password_x1"))))
            Assert.Empty(boxes.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingAProjectShowsItsRightsAndRuns()
        Using boxes As New Dialogs, main = Dialogs.LogIn(service, "alice", "wonderland")
            ' SelectedValue takes the project id as a string; project 2 is read only, so grpNewRun
            ' is disabled and only its one run is listed.
            main.cboProject.SelectedValue = "2"
            Assert.Equal("Date added: Apr 12, 2007" & vbLf & "Rights: (Read Only)", main.lblProjInfo.Text)
            Assert.False(main.grpNewRun.Enabled)
            Assert.Equal({"Annex Baseline"}, Titles(main.lstRuns.Items))

            main.cboProject.SelectedValue = "1"
            Assert.Equal("Date added: Mar 1, 2007" & vbLf & "Rights: Full Access", main.lblProjInfo.Text)
            Assert.True(main.grpNewRun.Enabled)

            ' Warehouse has no runs: Office Tower's are no longer listed or viewable.
            main.cboProject.SelectedValue = "3"
            Assert.Empty(main.lstRuns.Items)
            Assert.False(main.btnViewRun.Enabled)

            ' Keeping the old DataSource lets the test show that btnDefaultProject rebinds the box
            ' to a new list rather than reusing the old one, while the titles stay the same.
            Dim before = main.cboProject.DataSource
            main.btnDefaultProject.PerformClick()
            Assert.NotSame(before, main.cboProject.DataSource)
            Assert.Equal({"Office Tower", "School Annex", "Warehouse"}, Titles(main.cboProject.Items))
            Assert.Empty(boxes.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingARunShowsItAndEnablesViewResultsOnlyWhenCompleted()
        Using boxes As New Dialogs, main = Dialogs.LogIn(service, "alice", "wonderland")
            ' Index 1 is Better Glazing, still pending, so View Results stays off; index 0 is the
            ' completed Baseline. The label joins date, submitter and status with vbLf, the date
            ' in 12-hour time.
            main.lstRuns.SelectedIndex = 1
            Assert.Equal("Date run: May 20, 2007 4:45 PM" & vbLf & "Submitted by: alice" & vbLf & "Status: Analysis Pending", main.lblRunInfo.Text)
            Assert.False(main.btnViewRun.Enabled)
            main.lstRuns.SelectedIndex = 0
            Assert.Equal("Date run: May 14, 2007 10:30 AM" & vbLf & "Submitted by: alice" & vbLf & "Status: Analysis Completed", main.lblRunInfo.Text)
            Assert.True(main.btnViewRun.Enabled)
            Assert.Empty(boxes.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ViewResultsHandsTheRunsAddressToTheBrowser()
        Using opened As New Opened, boxes As New Dialogs, main = Dialogs.LogIn(service, "alice", "wonderland")
            main.lstRuns.SelectedIndex = 0
            ' The runid of 11 in the address comes from the selected Baseline run.
            main.btnViewRun.PerformClick()
            Assert.Equal("iexplore http://127.0.0.1:" & service.Port & "/results.aspx?runid=11&type=0", opened.First())
            Assert.Empty(boxes.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub NewUserLinkOpensTheWebSite()
        Using opened As New Opened, main = Dialogs.ShowMain()
            ' LinkClicked can't be raised from outside the control, so the protected OnLinkClicked
            ' is invoked through reflection with the label's first link.
            GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                .Invoke(main.lnkNewUser, {New LinkLabelLinkClickedEventArgs(main.lnkNewUser.Links(0))})
            Assert.Equal("xdg-open http://www.brideto.com", opened.First())
        End Using
    End Sub

    <Fact>
    Public Sub AnotherEndpointsProxyAnswersAlikeBlockingAndAsync()
        ' The generated EAM client is pointed at the service's address and asked for the same run
        ' list twice with the same arguments, once blocking and once through the async call and
        ' its completed event.
        Dim client As New Global.PriroTra.localhost.EAM With {.Url = service.Url}
        Dim blocking = client.TELLAVEL_ListRuns("bob", "builder", 102, 1)
        Dim fromEvent As String = Nothing
        AddHandler client.TELLAVEL_ListRunsCompleted, Sub(sender, e) fromEvent = e.Result
        client.TELLAVEL_ListRunsAsync("bob", "builder", 102, 1)
        ' Polls up to 200 times with 50 ms sleeps, about ten seconds, pumping messages with
        ' DoEvents so the completed event can be raised; fromEvent stays Nothing if it never
        ' arrives.
        For i = 1 To 200
            If fromEvent IsNot Nothing Then Exit For
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Next
        Assert.StartsWith("<runs><run><id>11</id>", blocking)
        Assert.Equal(blocking, fromEvent)
    End Sub
End Class
