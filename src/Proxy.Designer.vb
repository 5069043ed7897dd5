Partial Class Proxy
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents chkUseProxy As System.Windows.Forms.CheckBox
    Friend WithEvents lblProxyUrl As System.Windows.Forms.Label
    Friend WithEvents txtProxyUrl As System.Windows.Forms.TextBox
    Friend WithEvents lblProxyPort As System.Windows.Forms.Label
    Friend WithEvents txtProxyPort As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.chkUseProxy = New System.Windows.Forms.CheckBox
        Me.lblProxyUrl = New System.Windows.Forms.Label
        Me.txtProxyUrl = New System.Windows.Forms.TextBox
        Me.lblProxyPort = New System.Windows.Forms.Label
        Me.txtProxyPort = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'chkUseProxy
        '
        Me.chkUseProxy.Location = New System.Drawing.Point(16, 16)
        Me.chkUseProxy.Name = "chkUseProxy"
        Me.chkUseProxy.Size = New System.Drawing.Size(104, 24)
        Me.chkUseProxy.TabIndex = 0
        Me.chkUseProxy.Text = "Use Proxy"
        '
        'lblProxyUrl
        '
        Me.lblProxyUrl.AutoSize = True
        Me.lblProxyUrl.Location = New System.Drawing.Point(16, 48)
        Me.lblProxyUrl.Name = "lblProxyUrl"
        Me.lblProxyUrl.TabIndex = 1
        Me.lblProxyUrl.Text = "Proxy address:"
        '
        'txtProxyUrl
        '
        Me.txtProxyUrl.Location = New System.Drawing.Point(120, 48)
        Me.txtProxyUrl.Name = "txtProxyUrl"
        Me.txtProxyUrl.Size = New System.Drawing.Size(208, 22)
        Me.txtProxyUrl.TabIndex = 2
        '
        'lblProxyPort
        '
        Me.lblProxyPort.AutoSize = True
        Me.lblProxyPort.Location = New System.Drawing.Point(16, 80)
        Me.lblProxyPort.Name = "lblProxyPort"
        Me.lblProxyPort.TabIndex = 3
        Me.lblProxyPort.Text = "Port:"
        '
        'txtProxyPort
        '
        Me.txtProxyPort.Location = New System.Drawing.Point(120, 80)
        Me.txtProxyPort.Name = "txtProxyPort"
        Me.txtProxyPort.Size = New System.Drawing.Size(64, 22)
        Me.txtProxyPort.TabIndex = 4
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(152, 120)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(248, 120)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'Proxy
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(344, 160)
        Me.Controls.Add(Me.chkUseProxy)
        Me.Controls.Add(Me.lblProxyUrl)
        Me.Controls.Add(Me.txtProxyUrl)
        Me.Controls.Add(Me.lblProxyPort)
        Me.Controls.Add(Me.txtProxyPort)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Proxy"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Proxy Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
