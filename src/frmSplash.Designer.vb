<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmSplash
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents txtTimesUsed As System.Windows.Forms.TextBox
    Public WithEvents txtRegoNumber As System.Windows.Forms.TextBox
    Public WithEvents txtCompanyName As System.Windows.Forms.TextBox
    Public WithEvents cmdQuit As System.Windows.Forms.Button
    Public WithEvents cmdProceed As System.Windows.Forms.Button
    Public WithEvents picLogo As System.Windows.Forms.PictureBox
    Public WithEvents _Headlabels_0 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents _Headlabels_2 As System.Windows.Forms.Label
    Public WithEvents lblLicenseNumber As System.Windows.Forms.Label
    Public WithEvents lblProductName As System.Windows.Forms.Label
    Public WithEvents lblVersion As System.Windows.Forms.Label
    Public WithEvents lblCopyright As System.Windows.Forms.Label
    Public WithEvents fraMainFrame As System.Windows.Forms.GroupBox
    Public WithEvents lblCompactMessage As System.Windows.Forms.Label
    Public WithEvents Headlabels As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSplash))
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.fraMainFrame = New System.Windows.Forms.GroupBox
Me.cmdRegister = New System.Windows.Forms.Button
Me.txtTimesUsed = New System.Windows.Forms.TextBox
Me.txtRegoNumber = New System.Windows.Forms.TextBox
Me.txtCompanyName = New System.Windows.Forms.TextBox
Me.cmdQuit = New System.Windows.Forms.Button
Me.cmdProceed = New System.Windows.Forms.Button
Me.picLogo = New System.Windows.Forms.PictureBox
Me._Headlabels_0 = New System.Windows.Forms.Label
Me.Label2 = New System.Windows.Forms.Label
Me.Label1 = New System.Windows.Forms.Label
Me._Headlabels_2 = New System.Windows.Forms.Label
Me.lblLicenseNumber = New System.Windows.Forms.Label
Me.lblProductName = New System.Windows.Forms.Label
Me.lblVersion = New System.Windows.Forms.Label
Me.lblCopyright = New System.Windows.Forms.Label
Me.lblCompactMessage = New System.Windows.Forms.Label
Me.Headlabels = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
Me.mnuselect = New System.Windows.Forms.ToolStripMenuItem
Me.mnuSoftwareUpdate = New System.Windows.Forms.ToolStripMenuItem
Me.mnuCreateDatabase = New System.Windows.Forms.ToolStripMenuItem
Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
Me.lblDatabasename = New System.Windows.Forms.Label
Me.cdlFileOpen = New System.Windows.Forms.OpenFileDialog
Me.fraMainFrame.SuspendLayout()
CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.Headlabels, System.ComponentModel.ISupportInitialize).BeginInit()
Me.MenuStrip1.SuspendLayout()
Me.SuspendLayout()
'
'fraMainFrame
'
Me.fraMainFrame.BackColor = System.Drawing.SystemColors.Control
Me.fraMainFrame.Controls.Add(Me.cmdRegister)
Me.fraMainFrame.Controls.Add(Me.txtTimesUsed)
Me.fraMainFrame.Controls.Add(Me.txtRegoNumber)
Me.fraMainFrame.Controls.Add(Me.txtCompanyName)
Me.fraMainFrame.Controls.Add(Me.cmdQuit)
Me.fraMainFrame.Controls.Add(Me.cmdProceed)
Me.fraMainFrame.Controls.Add(Me.picLogo)
Me.fraMainFrame.Controls.Add(Me._Headlabels_0)
Me.fraMainFrame.Controls.Add(Me.Label2)
Me.fraMainFrame.Controls.Add(Me.Label1)
Me.fraMainFrame.Controls.Add(Me._Headlabels_2)
Me.fraMainFrame.Controls.Add(Me.lblLicenseNumber)
Me.fraMainFrame.Controls.Add(Me.lblProductName)
Me.fraMainFrame.Controls.Add(Me.lblVersion)
Me.fraMainFrame.Controls.Add(Me.lblCopyright)
Me.fraMainFrame.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.fraMainFrame.ForeColor = System.Drawing.SystemColors.ControlText
Me.fraMainFrame.Location = New System.Drawing.Point(8, 65)
Me.fraMainFrame.Name = "fraMainFrame"
Me.fraMainFrame.Padding = New System.Windows.Forms.Padding(0)
Me.fraMainFrame.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.fraMainFrame.Size = New System.Drawing.Size(650, 281)
Me.fraMainFrame.TabIndex = 1
Me.fraMainFrame.TabStop = False
'
'cmdRegister
'
Me.cmdRegister.Location = New System.Drawing.Point(254, 146)
Me.cmdRegister.Name = "cmdRegister"
Me.cmdRegister.Size = New System.Drawing.Size(138, 38)
Me.cmdRegister.TabIndex = 16
Me.cmdRegister.TabStop = False
Me.cmdRegister.Text = "Register for multiple recording sites."
Me.cmdRegister.UseVisualStyleBackColor = True
'
'txtTimesUsed
'
Me.txtTimesUsed.AcceptsReturn = True
Me.txtTimesUsed.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
Me.txtTimesUsed.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtTimesUsed.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtTimesUsed.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtTimesUsed.Location = New System.Drawing.Point(550, 260)
Me.txtTimesUsed.MaxLength = 0
Me.txtTimesUsed.Name = "txtTimesUsed"
Me.txtTimesUsed.ReadOnly = True
Me.txtTimesUsed.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtTimesUsed.Size = New System.Drawing.Size(56, 20)
Me.txtTimesUsed.TabIndex = 15
Me.txtTimesUsed.TabStop = False
Me.txtTimesUsed.Visible = False
'
'txtRegoNumber
'
Me.txtRegoNumber.AcceptsReturn = True
Me.txtRegoNumber.BackColor = System.Drawing.SystemColors.Window
Me.txtRegoNumber.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtRegoNumber.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtRegoNumber.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtRegoNumber.Location = New System.Drawing.Point(185, 250)
Me.txtRegoNumber.MaxLength = 0
Me.txtRegoNumber.Name = "txtRegoNumber"
Me.txtRegoNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtRegoNumber.Size = New System.Drawing.Size(91, 20)
Me.txtRegoNumber.TabIndex = 10
'
'txtCompanyName
'
Me.txtCompanyName.AcceptsReturn = True
Me.txtCompanyName.BackColor = System.Drawing.SystemColors.Window
Me.txtCompanyName.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtCompanyName.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtCompanyName.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtCompanyName.Location = New System.Drawing.Point(185, 225)
Me.txtCompanyName.MaxLength = 50
Me.txtCompanyName.Name = "txtCompanyName"
Me.txtCompanyName.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtCompanyName.Size = New System.Drawing.Size(281, 20)
Me.txtCompanyName.TabIndex = 9
Me.txtCompanyName.TabStop = False
'
'cmdQuit
'
Me.cmdQuit.BackColor = System.Drawing.SystemColors.Control
Me.cmdQuit.DialogResult = System.Windows.Forms.DialogResult.Cancel
Me.cmdQuit.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdQuit.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdQuit.Location = New System.Drawing.Point(425, 175)
Me.cmdQuit.Name = "cmdQuit"
Me.cmdQuit.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdQuit.Size = New System.Drawing.Size(103, 36)
Me.cmdQuit.TabIndex = 7
Me.cmdQuit.TabStop = False
Me.cmdQuit.Text = "&Quit"
Me.cmdQuit.UseVisualStyleBackColor = False
'
'cmdProceed
'
Me.cmdProceed.BackColor = System.Drawing.SystemColors.Control
Me.cmdProceed.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdProceed.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdProceed.Location = New System.Drawing.Point(425, 125)
Me.cmdProceed.Name = "cmdProceed"
Me.cmdProceed.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdProceed.Size = New System.Drawing.Size(103, 41)
Me.cmdProceed.TabIndex = 0
Me.cmdProceed.Text = "&Proceed ..."
Me.cmdProceed.UseVisualStyleBackColor = False
'
'picLogo
'
Me.picLogo.BackColor = System.Drawing.SystemColors.Control
Me.picLogo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.picLogo.Cursor = System.Windows.Forms.Cursors.Default
Me.picLogo.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.picLogo.ForeColor = System.Drawing.SystemColors.ControlText
Me.picLogo.Image = CType(resources.GetObject("picLogo.Image"), System.Drawing.Image)
Me.picLogo.Location = New System.Drawing.Point(10, 45)
Me.picLogo.Name = "picLogo"
Me.picLogo.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.picLogo.Size = New System.Drawing.Size(221, 159)
Me.picLogo.TabIndex = 2
Me.picLogo.TabStop = False
'
'_Headlabels_0
'
Me._Headlabels_0.BackColor = System.Drawing.SystemColors.Control
Me._Headlabels_0.Cursor = System.Windows.Forms.Cursors.Default
Me._Headlabels_0.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me._Headlabels_0.ForeColor = System.Drawing.SystemColors.ControlText
Me.Headlabels.SetIndex(Me._Headlabels_0, CType(0, Short))
Me._Headlabels_0.Location = New System.Drawing.Point(35, 250)
Me._Headlabels_0.Name = "_Headlabels_0"
Me._Headlabels_0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._Headlabels_0.Size = New System.Drawing.Size(146, 19)
Me._Headlabels_0.TabIndex = 14
Me._Headlabels_0.Text = "Registration number :"
Me._Headlabels_0.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Label2
'
Me.Label2.BackColor = System.Drawing.SystemColors.Control
Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label2.Location = New System.Drawing.Point(235, 85)
Me.Label2.Name = "Label2"
Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label2.Size = New System.Drawing.Size(241, 16)
Me.Label2.TabIndex = 13
Me.Label2.Text = "Complimentary software from"
Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'Label1
'
Me.Label1.BackColor = System.Drawing.SystemColors.Control
Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
Me.Label1.Location = New System.Drawing.Point(482, 85)
Me.Label1.Name = "Label1"
Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label1.Size = New System.Drawing.Size(146, 21)
Me.Label1.TabIndex = 12
Me.Label1.Text = "www.vendor.example"
'
'_Headlabels_2
'
Me._Headlabels_2.BackColor = System.Drawing.SystemColors.Control
Me._Headlabels_2.Cursor = System.Windows.Forms.Cursors.Default
Me._Headlabels_2.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me._Headlabels_2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Headlabels.SetIndex(Me._Headlabels_2, CType(2, Short))
Me._Headlabels_2.Location = New System.Drawing.Point(7, 225)
Me._Headlabels_2.Name = "_Headlabels_2"
Me._Headlabels_2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._Headlabels_2.Size = New System.Drawing.Size(174, 19)
Me._Headlabels_2.TabIndex = 11
Me._Headlabels_2.Text = "Property name :"
Me._Headlabels_2.TextAlign = System.Drawing.ContentAlignment.TopRight
'
'lblLicenseNumber
'
Me.lblLicenseNumber.BackColor = System.Drawing.SystemColors.Control
Me.lblLicenseNumber.Cursor = System.Windows.Forms.Cursors.Default
Me.lblLicenseNumber.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblLicenseNumber.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblLicenseNumber.Location = New System.Drawing.Point(20, 225)
Me.lblLicenseNumber.Name = "lblLicenseNumber"
Me.lblLicenseNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblLicenseNumber.Size = New System.Drawing.Size(457, 13)
Me.lblLicenseNumber.TabIndex = 3
Me.lblLicenseNumber.Tag = "Warning"
'
'lblProductName
'
Me.lblProductName.AutoSize = True
Me.lblProductName.BackColor = System.Drawing.SystemColors.Control
Me.lblProductName.Cursor = System.Windows.Forms.Cursors.Default
Me.lblProductName.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblProductName.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblProductName.Location = New System.Drawing.Point(255, 20)
Me.lblProductName.Name = "lblProductName"
Me.lblProductName.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblProductName.Size = New System.Drawing.Size(78, 21)
Me.lblProductName.TabIndex = 6
Me.lblProductName.Tag = "Product"
Me.lblProductName.Text = "Product"
'
'lblVersion
'
Me.lblVersion.AutoSize = True
Me.lblVersion.BackColor = System.Drawing.SystemColors.Control
Me.lblVersion.Cursor = System.Windows.Forms.Cursors.Default
Me.lblVersion.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblVersion.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblVersion.Location = New System.Drawing.Point(255, 44)
Me.lblVersion.Name = "lblVersion"
Me.lblVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblVersion.Size = New System.Drawing.Size(67, 19)
Me.lblVersion.TabIndex = 5
Me.lblVersion.Tag = "Version"
Me.lblVersion.Text = "Version"
'
'lblCopyright
'
Me.lblCopyright.BackColor = System.Drawing.SystemColors.Control
Me.lblCopyright.Cursor = System.Windows.Forms.Cursors.Default
Me.lblCopyright.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblCopyright.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblCopyright.Location = New System.Drawing.Point(255, 65)
Me.lblCopyright.Name = "lblCopyright"
Me.lblCopyright.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblCopyright.Size = New System.Drawing.Size(311, 17)
Me.lblCopyright.TabIndex = 4
Me.lblCopyright.Tag = "Copyright"
Me.lblCopyright.Text = "Copyright"
'
'lblCompactMessage
'
Me.lblCompactMessage.BackColor = System.Drawing.Color.Red
Me.lblCompactMessage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
Me.lblCompactMessage.Cursor = System.Windows.Forms.Cursors.Default
Me.lblCompactMessage.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblCompactMessage.ForeColor = System.Drawing.Color.White
Me.lblCompactMessage.Location = New System.Drawing.Point(95, 360)
Me.lblCompactMessage.Name = "lblCompactMessage"
Me.lblCompactMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblCompactMessage.Size = New System.Drawing.Size(406, 31)
Me.lblCompactMessage.TabIndex = 8
Me.lblCompactMessage.Text = "The database is being compacted."
Me.lblCompactMessage.TextAlign = System.Drawing.ContentAlignment.TopCenter
Me.lblCompactMessage.Visible = False
'
'MenuStrip1
'
Me.MenuStrip1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuselect, Me.mnuSoftwareUpdate, Me.mnuCreateDatabase, Me.mnuAbout})
Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
Me.MenuStrip1.Name = "MenuStrip1"
Me.MenuStrip1.Size = New System.Drawing.Size(670, 24)
Me.MenuStrip1.TabIndex = 9
Me.MenuStrip1.Text = "MenuStrip1"
'
'mnuselect
'
Me.mnuselect.Name = "mnuselect"
Me.mnuselect.Size = New System.Drawing.Size(159, 20)
Me.mnuselect.Text = "Select an existing database"
'
'mnuSoftwareUpdate
'
Me.mnuSoftwareUpdate.Name = "mnuSoftwareUpdate"
Me.mnuSoftwareUpdate.Size = New System.Drawing.Size(164, 20)
Me.mnuSoftwareUpdate.Text = "Download software update."
'
'mnuCreateDatabase
'
Me.mnuCreateDatabase.Name = "mnuCreateDatabase"
Me.mnuCreateDatabase.Size = New System.Drawing.Size(131, 20)
Me.mnuCreateDatabase.Text = "Create new database."
'
'mnuAbout
'
Me.mnuAbout.Name = "mnuAbout"
Me.mnuAbout.Size = New System.Drawing.Size(55, 20)
Me.mnuAbout.Text = "About."
'
'lblDatabasename
'
Me.lblDatabasename.AutoSize = True
Me.lblDatabasename.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblDatabasename.Location = New System.Drawing.Point(15, 35)
Me.lblDatabasename.Name = "lblDatabasename"
Me.lblDatabasename.Size = New System.Drawing.Size(67, 15)
Me.lblDatabasename.TabIndex = 10
Me.lblDatabasename.Text = "Database :"
'
'frmSplash
'
Me.AcceptButton = Me.cmdProceed
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.Control
Me.CancelButton = Me.cmdQuit
Me.ClientSize = New System.Drawing.Size(670, 398)
Me.Controls.Add(Me.lblDatabasename)
Me.Controls.Add(Me.fraMainFrame)
Me.Controls.Add(Me.lblCompactMessage)
Me.Controls.Add(Me.MenuStrip1)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.Location = New System.Drawing.Point(3, 22)
Me.MainMenuStrip = Me.MenuStrip1
Me.MaximizeBox = False
Me.Name = "frmSplash"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Text = "Rain Records."
Me.fraMainFrame.ResumeLayout(False)
Me.fraMainFrame.PerformLayout()
CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.Headlabels, System.ComponentModel.ISupportInitialize).EndInit()
Me.MenuStrip1.ResumeLayout(False)
Me.MenuStrip1.PerformLayout()
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
    Friend WithEvents cmdRegister As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuselect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSoftwareUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCreateDatabase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblDatabasename As System.Windows.Forms.Label
    Public WithEvents cdlFileOpen As System.Windows.Forms.OpenFileDialog
End Class
