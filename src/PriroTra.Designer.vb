Partial Class PriroTra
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lblExpires As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lnkNewUser As System.Windows.Forms.LinkLabel
    Friend WithEvents tipNewUser As System.Windows.Forms.ToolTip
    Friend WithEvents btnLogin As System.Windows.Forms.Button
    Friend WithEvents lstRuns As System.Windows.Forms.ListBox
    Friend WithEvents cboProject As System.Windows.Forms.ComboBox
    Friend WithEvents btnDefaultProject As System.Windows.Forms.Button
    Friend WithEvents btnViewRun As System.Windows.Forms.Button
    Friend WithEvents lblProjInfo As System.Windows.Forms.Label
    Friend WithEvents lblRunInfo As System.Windows.Forms.Label
    Friend WithEvents grpNewRun As System.Windows.Forms.GroupBox
    Friend WithEvents btnFile As System.Windows.Forms.Button
    Friend WithEvents btnResults As System.Windows.Forms.Button
    Friend WithEvents dlgFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblFile As System.Windows.Forms.Label
    Friend WithEvents lblRunTitle As System.Windows.Forms.Label
    Friend WithEvents txtRunTitle As System.Windows.Forms.TextBox
    Friend WithEvents chkSaveLogin As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents btnProxy As System.Windows.Forms.Button
    Friend WithEvents chkExterior As System.Windows.Forms.CheckBox
    Friend WithEvents btnVRML As System.Windows.Forms.Button
    Friend WithEvents grpVRML As System.Windows.Forms.GroupBox
    Friend WithEvents chkUnderground As System.Windows.Forms.CheckBox
    Friend WithEvents chkInterior As System.Windows.Forms.CheckBox
    Friend WithEvents btnRunList As System.Windows.Forms.Button
    Friend WithEvents lblSOAP As System.Windows.Forms.Label
    Friend WithEvents btnSurfaces As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PriroTra))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtUsername = New System.Windows.Forms.TextBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnLogin = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.lnkNewUser = New System.Windows.Forms.LinkLabel
        Me.tipNewUser = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnDefaultProject = New System.Windows.Forms.Button
        Me.btnViewRun = New System.Windows.Forms.Button
        Me.txtRunTitle = New System.Windows.Forms.TextBox
        Me.btnVRML = New System.Windows.Forms.Button
        Me.btnRunList = New System.Windows.Forms.Button
        Me.lstRuns = New System.Windows.Forms.ListBox
        Me.cboProject = New System.Windows.Forms.ComboBox
        Me.lblProjInfo = New System.Windows.Forms.Label
        Me.lblRunInfo = New System.Windows.Forms.Label
        Me.grpNewRun = New System.Windows.Forms.GroupBox
        Me.btnSurfaces = New System.Windows.Forms.Button
        Me.grpVRML = New System.Windows.Forms.GroupBox
        Me.chkUnderground = New System.Windows.Forms.CheckBox
        Me.chkInterior = New System.Windows.Forms.CheckBox
        Me.chkExterior = New System.Windows.Forms.CheckBox
        Me.lblRunTitle = New System.Windows.Forms.Label
        Me.lblFile = New System.Windows.Forms.Label
        Me.btnResults = New System.Windows.Forms.Button
        Me.btnFile = New System.Windows.Forms.Button
        Me.dlgFile = New System.Windows.Forms.OpenFileDialog
        Me.chkSaveLogin = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.lblVersion = New System.Windows.Forms.Label
        Me.btnProxy = New System.Windows.Forms.Button
        Me.lblSOAP = New System.Windows.Forms.Label
        Me.lblExpires = New System.Windows.Forms.Label
        Me.grpNewRun.SuspendLayout()
        Me.grpVRML.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Username:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Password:"
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(88, 16)
        Me.txtUsername.MaxLength = 50
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(168, 22)
        Me.txtUsername.TabIndex = 1
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(88, 48)
        Me.txtPassword.MaxLength = 50
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(168, 22)
        Me.txtPassword.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 109)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Project:"
        '
        'btnLogin
        '
        Me.btnLogin.Location = New System.Drawing.Point(264, 16)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(96, 24)
        Me.btnLogin.TabIndex = 3
        Me.btnLogin.Text = "Login"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 201)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 17)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Runs:"
        '
        'lnkNewUser
        '
        Me.lnkNewUser.AutoSize = True
        Me.lnkNewUser.Location = New System.Drawing.Point(288, 80)
        Me.lnkNewUser.Name = "lnkNewUser"
        Me.lnkNewUser.Size = New System.Drawing.Size(69, 17)
        Me.lnkNewUser.TabIndex = 14
        Me.lnkNewUser.TabStop = True
        Me.lnkNewUser.Text = "New User"
        Me.tipNewUser.SetToolTip(Me.lnkNewUser, "Go to www.brideto.com to register.")
        '
        'btnDefaultProject
        '
        Me.btnDefaultProject.Enabled = False
        Me.btnDefaultProject.Location = New System.Drawing.Point(264, 109)
        Me.btnDefaultProject.Name = "btnDefaultProject"
        Me.btnDefaultProject.Size = New System.Drawing.Size(96, 24)
        Me.btnDefaultProject.TabIndex = 19
        Me.btnDefaultProject.Text = "Refresh List"
        Me.tipNewUser.SetToolTip(Me.btnDefaultProject, "Refresh the project list at left.")
        '
        'btnViewRun
        '
        Me.btnViewRun.Enabled = False
        Me.btnViewRun.Location = New System.Drawing.Point(264, 233)
        Me.btnViewRun.Name = "btnViewRun"
        Me.btnViewRun.Size = New System.Drawing.Size(104, 24)
        Me.btnViewRun.TabIndex = 20
        Me.btnViewRun.Text = "View Results"
        Me.tipNewUser.SetToolTip(Me.btnViewRun, "View results for run selected at left in browser.")
        '
        'txtRunTitle
        '
        Me.txtRunTitle.Location = New System.Drawing.Point(64, 192)
        Me.txtRunTitle.MaxLength = 50
        Me.txtRunTitle.Name = "txtRunTitle"
        Me.txtRunTitle.Size = New System.Drawing.Size(176, 22)
        Me.txtRunTitle.TabIndex = 7
        Me.tipNewUser.SetToolTip(Me.txtRunTitle, "Enter unique title for this run.")
        '
        'btnVRML
        '
        Me.btnVRML.Enabled = False
        Me.btnVRML.Location = New System.Drawing.Point(240, 96)
        Me.btnVRML.Name = "btnVRML"
        Me.btnVRML.Size = New System.Drawing.Size(112, 24)
        Me.btnVRML.TabIndex = 28
        Me.btnVRML.Text = "View VRML"
        Me.tipNewUser.SetToolTip(Me.btnVRML, "View 3D VRML file for selected file.")
        '
        'btnRunList
        '
        Me.btnRunList.Enabled = False
        Me.btnRunList.Location = New System.Drawing.Point(264, 201)
        Me.btnRunList.Name = "btnRunList"
        Me.btnRunList.Size = New System.Drawing.Size(104, 24)
        Me.btnRunList.TabIndex = 31
        Me.btnRunList.Text = "Refresh List"
        Me.tipNewUser.SetToolTip(Me.btnRunList, "Refresh the Runs list at left.")
        '
        'lstRuns
        '
        Me.lstRuns.Enabled = False
        Me.lstRuns.ItemHeight = 16
        Me.lstRuns.Location = New System.Drawing.Point(88, 201)
        Me.lstRuns.Name = "lstRuns"
        Me.lstRuns.Size = New System.Drawing.Size(168, 84)
        Me.lstRuns.TabIndex = 5
        '
        'cboProject
        '
        Me.cboProject.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProject.Enabled = False
        Me.cboProject.Location = New System.Drawing.Point(88, 109)
        Me.cboProject.Name = "cboProject"
        Me.cboProject.Size = New System.Drawing.Size(168, 24)
        Me.cboProject.TabIndex = 4
        '
        'lblProjInfo
        '
        Me.lblProjInfo.Location = New System.Drawing.Point(87, 138)
        Me.lblProjInfo.Name = "lblProjInfo"
        Me.lblProjInfo.Size = New System.Drawing.Size(176, 56)
        Me.lblProjInfo.TabIndex = 21
        '
        'lblRunInfo
        '
        Me.lblRunInfo.Location = New System.Drawing.Point(85, 288)
        Me.lblRunInfo.Name = "lblRunInfo"
        Me.lblRunInfo.Size = New System.Drawing.Size(176, 68)
        Me.lblRunInfo.TabIndex = 22
        '
        'grpNewRun
        '
        Me.grpNewRun.Controls.Add(Me.btnSurfaces)
        Me.grpNewRun.Controls.Add(Me.btnVRML)
        Me.grpNewRun.Controls.Add(Me.grpVRML)
        Me.grpNewRun.Controls.Add(Me.txtRunTitle)
        Me.grpNewRun.Controls.Add(Me.lblRunTitle)
        Me.grpNewRun.Controls.Add(Me.lblFile)
        Me.grpNewRun.Controls.Add(Me.btnResults)
        Me.grpNewRun.Controls.Add(Me.btnFile)
        Me.grpNewRun.Enabled = False
        Me.grpNewRun.Location = New System.Drawing.Point(8, 359)
        Me.grpNewRun.Name = "grpNewRun"
        Me.grpNewRun.Size = New System.Drawing.Size(400, 264)
        Me.grpNewRun.TabIndex = 23
        Me.grpNewRun.TabStop = False
        Me.grpNewRun.Text = "Add New Run"
        '
        'btnSurfaces
        '
        Me.btnSurfaces.Location = New System.Drawing.Point(240, 136)
        Me.btnSurfaces.Name = "btnSurfaces"
        Me.btnSurfaces.Size = New System.Drawing.Size(112, 24)
        Me.btnSurfaces.TabIndex = 29
        Me.btnSurfaces.Text = "Surface Summary"
        Me.btnSurfaces.Visible = False
        '
        'grpVRML
        '
        Me.grpVRML.Controls.Add(Me.chkUnderground)
        Me.grpVRML.Controls.Add(Me.chkInterior)
        Me.grpVRML.Controls.Add(Me.chkExterior)
        Me.grpVRML.Location = New System.Drawing.Point(24, 88)
        Me.grpVRML.Name = "grpVRML"
        Me.grpVRML.Size = New System.Drawing.Size(200, 100)
        Me.grpVRML.TabIndex = 18
        Me.grpVRML.TabStop = False
        Me.grpVRML.Text = "VRML Display Options"
        '
        'chkUnderground
        '
        Me.chkUnderground.Checked = True
        Me.chkUnderground.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUnderground.Location = New System.Drawing.Point(8, 72)
        Me.chkUnderground.Name = "chkUnderground"
        Me.chkUnderground.Size = New System.Drawing.Size(152, 24)
        Me.chkUnderground.TabIndex = 20
        Me.chkUnderground.Text = "Underground Surfaces"
        '
        'chkInterior
        '
        Me.chkInterior.Checked = True
        Me.chkInterior.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkInterior.Location = New System.Drawing.Point(8, 48)
        Me.chkInterior.Name = "chkInterior"
        Me.chkInterior.Size = New System.Drawing.Size(128, 24)
        Me.chkInterior.TabIndex = 19
        Me.chkInterior.Text = "Interior Surfaces"
        '
        'chkExterior
        '
        Me.chkExterior.Checked = True
        Me.chkExterior.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExterior.Location = New System.Drawing.Point(8, 24)
        Me.chkExterior.Name = "chkExterior"
        Me.chkExterior.Size = New System.Drawing.Size(128, 24)
        Me.chkExterior.TabIndex = 18
        Me.chkExterior.Text = "Exterior Surfaces"
        '
        'lblRunTitle
        '
        Me.lblRunTitle.Location = New System.Drawing.Point(8, 200)
        Me.lblRunTitle.Name = "lblRunTitle"
        Me.lblRunTitle.Size = New System.Drawing.Size(56, 16)
        Me.lblRunTitle.TabIndex = 16
        Me.lblRunTitle.Text = "Run Title:"
        '
        'lblFile
        '
        Me.lblFile.Location = New System.Drawing.Point(16, 64)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(376, 16)
        Me.lblFile.TabIndex = 15
        '
        'btnResults
        '
        Me.btnResults.Location = New System.Drawing.Point(8, 224)
        Me.btnResults.Name = "btnResults"
        Me.btnResults.Size = New System.Drawing.Size(144, 32)
        Me.btnResults.TabIndex = 8
        Me.btnResults.Text = "Get Results for Above File"
        '
        'btnFile
        '
        Me.btnFile.Location = New System.Drawing.Point(16, 24)
        Me.btnFile.Name = "btnFile"
        Me.btnFile.Size = New System.Drawing.Size(128, 32)
        Me.btnFile.TabIndex = 6
        Me.btnFile.Text = "Select gbXML File..."
        '
        'chkSaveLogin
        '
        Me.chkSaveLogin.Location = New System.Drawing.Point(88, 72)
        Me.chkSaveLogin.Name = "chkSaveLogin"
        Me.chkSaveLogin.Size = New System.Drawing.Size(104, 24)
        Me.chkSaveLogin.TabIndex = 24
        Me.chkSaveLogin.Text = "Save Login"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(384, 16)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(24, 23)
        Me.Button1.TabIndex = 25
        Me.Button1.Text = "?"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(336, 664)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 28
        Me.btnExit.Text = "Exit"
        '
        'lblVersion
        '
        Me.lblVersion.Location = New System.Drawing.Point(16, 657)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(112, 16)
        Me.lblVersion.TabIndex = 29
        '
        'btnProxy
        '
        Me.btnProxy.Location = New System.Drawing.Point(264, 48)
        Me.btnProxy.Name = "btnProxy"
        Me.btnProxy.Size = New System.Drawing.Size(96, 23)
        Me.btnProxy.TabIndex = 30
        Me.btnProxy.Text = "Set Proxy"
        '
        'lblSOAP
        '
        Me.lblSOAP.AutoSize = True
        Me.lblSOAP.Location = New System.Drawing.Point(16, 679)
        Me.lblSOAP.Name = "lblSOAP"
        Me.lblSOAP.Size = New System.Drawing.Size(36, 17)
        Me.lblSOAP.TabIndex = 32
        Me.lblSOAP.Text = "http:"
        '
        'lblExpires
        '
        Me.lblExpires.AutoSize = True
        Me.lblExpires.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblExpires.Location = New System.Drawing.Point(16, 638)
        Me.lblExpires.Name = "lblExpires"
        Me.lblExpires.Size = New System.Drawing.Size(36, 17)
        Me.lblExpires.TabIndex = 33
        Me.lblExpires.Text = "http:"
        Me.lblExpires.Visible = False
        '
        'PriroTra
        '
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(424, 702)
        Me.Controls.Add(Me.lblExpires)
        Me.Controls.Add(Me.btnRunList)
        Me.Controls.Add(Me.btnProxy)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.chkSaveLogin)
        Me.Controls.Add(Me.grpNewRun)
        Me.Controls.Add(Me.lblRunInfo)
        Me.Controls.Add(Me.lblProjInfo)
        Me.Controls.Add(Me.btnViewRun)
        Me.Controls.Add(Me.btnDefaultProject)
        Me.Controls.Add(Me.lnkNewUser)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.txtUsername)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblSOAP)
        Me.Controls.Add(Me.cboProject)
        Me.Controls.Add(Me.lstRuns)
        Me.Controls.Add(Me.btnLogin)
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "PriroTra"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BrideTo Client"
        Me.grpNewRun.ResumeLayout(False)
        Me.grpNewRun.PerformLayout()
        Me.grpVRML.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
