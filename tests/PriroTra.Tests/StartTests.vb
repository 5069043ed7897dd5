Imports System.Net

''' <summary>
''' Start tests set registry values before creating the form, so each writes use_proxy as False
''' first so that no proxy setting left behind by another test applies at start.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartShowsVersionAndServiceAddress()
        Dialogs.SetKey("use_proxy", "False")
        Using main = Dialogs.ShowMain()
            Assert.Equal(GetType(Global.PriroTra.PriroTra).Assembly.GetName.Version.ToString, main.lblVersion.Text)
            ' The label shows the service address from the application settings, and that setting
            ' is also checked against the fixed address expected at start.
            Assert.Equal(Global.PriroTra.My.MySettings.Default.PriroTra_com_brideto_www_EAM, main.lblSOAP.Text)
            Assert.Equal("https://www.brideto.com/soap/eam.asmx", main.lblSOAP.Text)
        End Using
    End Sub

    <Fact>
    Public Sub HelpShowsDirections()
        Dialogs.SetKey("use_proxy", "False")
        Using main = Dialogs.ShowMain(), boxes As New Dialogs
            ' Button1 is the help button; its single message begins with the directions heading
            ' and the first step, joined with vbCrLf rather than the vbLf used in the info labels.
            main.Button1.PerformClick()
            Assert.StartsWith("Directions" & vbCrLf & "1. Enter Username and Password.", Assert.Single(boxes.Messages))
        End Using
    End Sub

    <Fact>
    Public Sub SetProxyGivesServiceClientTheProxyAndTakesItAway()
        Dialogs.SetKey("use_proxy", "False", "proxyurl", "", "proxyport", "")
        Using main = Dialogs.ShowMain()
            ' fill builds a Dialogs that, when the proxy form appears, sets its three fields and
            ' presses OK or Cancel; each Using scope covers exactly one click of btnProxy.
            Dim fill = Function(use As Boolean, url As String, port As String, ok As Boolean) _
                New Dialogs(Sub(f)
                           Dim p = DirectCast(f, Global.PriroTra.Proxy)
                           p.chkUseProxy.Checked = use
                           p.txtProxyUrl.Text = url
                           p.txtProxyPort.Text = port
                           If ok Then p.btnOK.PerformClick() Else p.btnCancel.PerformClick()
                       End Sub)

            Using fill(True, "127.0.0.1", "3128", True)
                main.btnProxy.PerformClick()
            End Using
            Dim proxy = Assert.IsType(Of WebProxy)(main.objTELLAVEL.Proxy)
            ' Host and port are combined into an http address with a trailing slash, and the proxy
            ' is set to bypass local addresses.
            Assert.Equal(New Uri("http://127.0.0.1:3128/"), proxy.Address)
            Assert.True(proxy.BypassProxyOnLocal)

            ' Cancel stores nothing, so the proxy stays.
            Using fill(False, "", "", False)
                main.btnProxy.PerformClick()
            End Using
            Assert.Equal(proxy.Address, Assert.IsType(Of WebProxy)(main.objTELLAVEL.Proxy).Address)

            ' Turning the proxy off with OK removes it from the client even though the address
            ' fields are still filled.
            Using fill(False, "127.0.0.1", "3128", True)
                main.btnProxy.PerformClick()
            End Using
            Assert.Null(main.objTELLAVEL.Proxy)

            ' Proxy on without an address: getProxySettings says so and sets no proxy.
            Using boxes = fill(True, "", "3128", True)
                main.btnProxy.PerformClick()
                Assert.Equal("You have specified that a proxy be used, but a URL and port have not been specified. Please check your proxy settings.", Assert.Single(boxes.Messages))
            End Using
            Assert.Null(main.objTELLAVEL.Proxy)
        End Using
        ' use_proxy is written back to False so that a later start does not pick up the proxy
        ' setting stored by this test.
        Dialogs.SetKey("use_proxy", "False")
    End Sub
End Class
