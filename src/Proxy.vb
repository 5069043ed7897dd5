''' <summary>
''' Proxy settings dialog. It shows the values kept under HKCU\SOFTWARE\BrideTo\TELLAVEL, and OK
''' stores them there for getProxySettings on the main form to read. Cancel stores nothing.
''' </summary>
Public Class Proxy

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub Proxy_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim objRegSubKey As Microsoft.Win32.RegistryKey
            objRegSubKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("SOFTWARE\BrideTo\TELLAVEL")
            ' Kept as "True"/"False", the way savelogin is.
            Me.chkUseProxy.Checked = objRegSubKey.GetValue("use_proxy", "false")
            Me.txtProxyUrl.Text = objRegSubKey.GetValue("proxyurl", "")
            Me.txtProxyPort.Text = objRegSubKey.GetValue("proxyport", "")
        Catch ex As Exception
            MsgBox(ex.Message & " Type: " & ex.GetType.ToString)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Dim objRegSubKey As Microsoft.Win32.RegistryKey
            objRegSubKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("SOFTWARE\BrideTo\TELLAVEL")
            objRegSubKey.SetValue("use_proxy", Me.chkUseProxy.Checked.ToString)
            objRegSubKey.SetValue("proxyurl", Me.txtProxyUrl.Text)
            objRegSubKey.SetValue("proxyport", Me.txtProxyPort.Text)
        Catch ex As Exception
            MsgBox(ex.Message & " Type: " & ex.GetType.ToString)
        End Try
    End Sub

End Class
