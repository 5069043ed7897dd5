''' <summary>Choosing a gbXML model and sending it as a new run, against the stand-in service.</summary>
Public Class NewRunTests
    Inherits WithStandIn

    ''' <summary>
    ''' The smallest model these tests send: a gbXML root in the gbXML namespace, with length and
    ''' area units and a single Campus element.
    ''' </summary>
    Private Const Model As String = "<gbXML xmlns=""http://www.gbxml.org/schema"" lengthUnit=""Feet"" areaUnit=""SquareFeet""><Campus id=""c1"" /></gbXML>"

    ''' <summary>Logs alice in; her first project, which she may write to, is chosen.</summary>
    Private Function LogIn() As Global.PriroTra.PriroTra
        ' Each call logs in anew and returns its own main form, so a test can hold two sessions
        ' side by side, as WithCreditTheNewRunIsListedAndItsResultsOpened does.
        Return Dialogs.LogIn(service, "alice", "wonderland")
    End Function

    ''' <summary>
    ''' Drives a send without showing the file dialog: the path goes straight into dlgFile.FileName
    ''' and the title box, then btnResults is clicked, so everything after the click runs as it
    ''' would for a user.
    ''' </summary>
    Private Shared Sub Send(ByVal main As Global.PriroTra.PriroTra, ByVal model As String, ByVal title As String)
        main.dlgFile.FileName = model
        main.txtRunTitle.Text = title
        main.btnResults.PerformClick()
    End Sub

    <Fact>
    Public Sub WithoutCreditTheBrowserIsSentToPurchaseAndNoRunIsAdded()
        ' Opened must exist before the click so the browser call is recorded; without credit the
        ' user is expected to be sent to purchase with hasCredit=false, and the list must keep
        ' only the two runs it had at login.
        Using opened As New Opened, boxes As New Dialogs, main = LogIn()
            Send(main, Dialogs.WriteModel(Model), "Run A")
            Assert.Equal("iexplore http://127.0.0.1:" & service.Port & "/purchase.aspx?projectid=1&hasCredit=false", opened.First())
            Assert.Equal({"Baseline", "Better Glazing"}, Titles(main.lstRuns.Items))
            Assert.Empty(boxes.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub WithCreditTheNewRunIsListedAndItsResultsOpened()
        Using opened As New Opened, boxes As New Dialogs, main = LogIn(), other = LogIn()
            ' Credit is granted before sending; the new run is then expected to get id 22 and its
            ' results page to open in the browser.
            service.GiveCredit(101)
            Send(main, Dialogs.WriteModel(Model), "Run A")
            Assert.Equal("iexplore http://127.0.0.1:" & service.Port & "/results.aspx?runid=22&type=0", opened.First())
            Assert.Equal({"Baseline", "Better Glazing", "Run A"}, Titles(main.lstRuns.Items))

            ' The second session fetched its list at login, so it only sees Run A after btnRunList
            ' refreshes it; this shows the run was stored by the service and not just added to
            ' main's list.
            Assert.Equal({"Baseline", "Better Glazing"}, Titles(other.lstRuns.Items))
            other.btnRunList.PerformClick()
            Assert.Equal({"Baseline", "Better Glazing", "Run A"}, Titles(other.lstRuns.Items))
            Assert.Empty(boxes.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub NoFileOrNoTitleIsRefusedBeforeTheServiceIsAsked()
        ' Credit is given so that, were the checks skipped, the send would succeed and add a run,
        ' which the final list check would catch.
        service.GiveCredit(101)
        Using boxes As New Dialogs, main = LogIn()
            ' Were the service asked, its answer would follow each of these messages.
            Send(main, "", "Run A")
            Assert.Equal({"Please select a gbXML file before continuing."}, boxes.Messages)
            boxes.Messages.Clear()
            ' A title of only spaces is refused like an empty one, so the check looks past
            ' surrounding blanks.
            Send(main, Dialogs.WriteModel(Model), "  ")
            Assert.Equal({"Please enter a title for this run before continuing."}, boxes.Messages)
            Assert.Equal({"Baseline", "Better Glazing"}, Titles(main.lstRuns.Items))
        End Using
    End Sub

    <Fact>
    Public Sub TheServicesRefusalIsShown()
        service.GiveCredit(101)
        Using boxes As New Dialogs, main = LogIn()
            ' Both refusals are expected in this order: first a root element that is not gbXML,
            ' then a title that the project already has.
            Send(main, Dialogs.WriteModel("<building><Campus /></building>"), "Run A")
            Send(main, Dialogs.WriteModel(Model), "Baseline")
            Assert.Equal({"The model is not a gbXML file.", "This project already has a run titled Baseline. Please choose another title."}, boxes.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingAModelFillsTheFileLabelAndTheRunTitle()
        ' WriteModel is given a file name here so that the run title derived from it can be
        ' checked.
        Dim path = Dialogs.WriteModel(Model, "house.xml")
        Using boxes As New Dialogs, main = LogIn()
            ' ChooseFile goes through the file dialog rather than Send, so the label, the default
            ' title (the file name with its extension kept) and the enabled btnVRML all come from
            ' the choice handler.
            Dialogs.ChooseFile(main, path)
            Assert.Equal(path, main.lblFile.Text)
            Assert.Equal("house.xml", main.txtRunTitle.Text)
            Assert.True(main.btnVRML.Enabled)
            Assert.Empty(boxes.Messages)
        End Using
    End Sub
End Class
