<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmCreateNewdatabase
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents txtDescriptive As System.Windows.Forms.TextBox
	Public WithEvents txtDB_Name As System.Windows.Forms.TextBox
	Public WithEvents txtDirectory As System.Windows.Forms.TextBox
	Public WithEvents cmdQuit As System.Windows.Forms.Button
	Public WithEvents cmdCreate As System.Windows.Forms.Button
	Public WithEvents Dir1 As Microsoft.VisualBasic.Compatibility.VB6.DirListBox
	Public WithEvents Drive1 As Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
	Public WithEvents lblWait As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.Dir1 = New Microsoft.VisualBasic.Compatibility.VB6.DirListBox()
		Me.Drive1 = New Microsoft.VisualBasic.Compatibility.VB6.DriveListBox()
		Me.txtDescriptive = New System.Windows.Forms.TextBox()
		Me.txtDB_Name = New System.Windows.Forms.TextBox()
		Me.txtDirectory = New System.Windows.Forms.TextBox()
		Me.cmdQuit = New System.Windows.Forms.Button()
		Me.cmdCreate = New System.Windows.Forms.Button()
		Me.lblWait = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.SuspendLayout()
		'
		'Dir1
		'
		Me.Dir1.BackColor = System.Drawing.SystemColors.Window
		Me.Dir1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Dir1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Dir1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Dir1.FormattingEnabled = True
		Me.Dir1.IntegralHeight = False
		Me.Dir1.Location = New System.Drawing.Point(170, 160)
		Me.Dir1.Name = "Dir1"
		Me.Dir1.Size = New System.Drawing.Size(221, 246)
		Me.Dir1.TabIndex = 3
		Me.Dir1.TabStop = False
		Me.Dir1.Tag = "Directories"
		Me.ToolTip1.SetToolTip(Me.Dir1, "Select the folder where the database is to be created.")
		'
		'Drive1
		'
		Me.Drive1.BackColor = System.Drawing.SystemColors.Window
		Me.Drive1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Drive1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Drive1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Drive1.FormattingEnabled = True
		Me.Drive1.Location = New System.Drawing.Point(20, 165)
		Me.Drive1.Name = "Drive1"
		Me.Drive1.Size = New System.Drawing.Size(121, 22)
		Me.Drive1.TabIndex = 2
		Me.Drive1.Tag = "Disk Drive"
		Me.ToolTip1.SetToolTip(Me.Drive1, "Select the disk drive where the new database is to be created.")
		'
		'txtDescriptive
		'
		Me.txtDescriptive.AcceptsReturn = True
		Me.txtDescriptive.BackColor = System.Drawing.SystemColors.Window
		Me.txtDescriptive.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDescriptive.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDescriptive.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDescriptive.Location = New System.Drawing.Point(20, 70)
		Me.txtDescriptive.MaxLength = 50
		Me.txtDescriptive.Name = "txtDescriptive"
		Me.txtDescriptive.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDescriptive.Size = New System.Drawing.Size(551, 20)
		Me.txtDescriptive.TabIndex = 1
		'
		'txtDB_Name
		'
		Me.txtDB_Name.AcceptsReturn = True
		Me.txtDB_Name.BackColor = System.Drawing.SystemColors.Window
		Me.txtDB_Name.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDB_Name.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDB_Name.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDB_Name.Location = New System.Drawing.Point(320, 15)
		Me.txtDB_Name.MaxLength = 20
		Me.txtDB_Name.Name = "txtDB_Name"
		Me.txtDB_Name.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDB_Name.Size = New System.Drawing.Size(176, 20)
		Me.txtDB_Name.TabIndex = 0
		'
		'txtDirectory
		'
		Me.txtDirectory.AcceptsReturn = True
		Me.txtDirectory.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
		Me.txtDirectory.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDirectory.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDirectory.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDirectory.Location = New System.Drawing.Point(25, 435)
		Me.txtDirectory.MaxLength = 0
		Me.txtDirectory.Name = "txtDirectory"
		Me.txtDirectory.ReadOnly = True
		Me.txtDirectory.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDirectory.Size = New System.Drawing.Size(516, 20)
		Me.txtDirectory.TabIndex = 9
		Me.txtDirectory.TabStop = False
		'
		'cmdQuit
		'
		Me.cmdQuit.BackColor = System.Drawing.SystemColors.Info
		Me.cmdQuit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdQuit.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdQuit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdQuit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdQuit.Location = New System.Drawing.Point(465, 480)
		Me.cmdQuit.Name = "cmdQuit"
		Me.cmdQuit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdQuit.Size = New System.Drawing.Size(106, 26)
		Me.cmdQuit.TabIndex = 5
		Me.cmdQuit.Tag = "Finished Backup."
		Me.cmdQuit.Text = "&Quit"
		Me.cmdQuit.UseVisualStyleBackColor = False
		'
		'cmdCreate
		'
		Me.cmdCreate.BackColor = System.Drawing.SystemColors.Info
		Me.cmdCreate.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCreate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCreate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCreate.Location = New System.Drawing.Point(425, 260)
		Me.cmdCreate.Name = "cmdCreate"
		Me.cmdCreate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCreate.Size = New System.Drawing.Size(121, 43)
		Me.cmdCreate.TabIndex = 4
		Me.cmdCreate.Tag = "Start the Backup"
		Me.cmdCreate.Text = "&Create the database."
		Me.cmdCreate.UseVisualStyleBackColor = False
		'
		'lblWait
		'
		Me.lblWait.BackColor = System.Drawing.Color.Red
		Me.lblWait.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblWait.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblWait.ForeColor = System.Drawing.Color.White
		Me.lblWait.Location = New System.Drawing.Point(60, 465)
		Me.lblWait.Name = "lblWait"
		Me.lblWait.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblWait.Size = New System.Drawing.Size(376, 31)
		Me.lblWait.TabIndex = 13
		Me.lblWait.Text = "Please wait while the database is created."
		Me.lblWait.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblWait.Visible = False
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(20, 45)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(322, 21)
		Me.Label5.TabIndex = 12
		Me.Label5.Text = "Enter a descriptive for this database (max. 50 chars):"
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(65, 15)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(246, 21)
		Me.Label6.TabIndex = 11
		Me.Label6.Text = "Enter the File Name for your new database :"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(25, 415)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(191, 21)
		Me.Label4.TabIndex = 10
		Me.Label4.Text = "Database folder location will be:"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(75, 100)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(421, 21)
		Me.Label3.TabIndex = 8
		Me.Label3.Text = "Select the Disk Drive and Folder where the database is to be created."
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(170, 135)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(66, 16)
		Me.Label2.TabIndex = 7
		Me.Label2.Text = "Folder :"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(20, 135)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(71, 16)
		Me.Label1.TabIndex = 6
		Me.Label1.Text = "Disk Drive :"
		'
		'frmCreateNewdatabase
		'
		Me.AcceptButton = Me.cmdCreate
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmdQuit
		Me.ClientSize = New System.Drawing.Size(583, 515)
		Me.Controls.Add(Me.txtDescriptive)
		Me.Controls.Add(Me.txtDB_Name)
		Me.Controls.Add(Me.txtDirectory)
		Me.Controls.Add(Me.cmdQuit)
		Me.Controls.Add(Me.cmdCreate)
		Me.Controls.Add(Me.Dir1)
		Me.Controls.Add(Me.Drive1)
		Me.Controls.Add(Me.lblWait)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Location = New System.Drawing.Point(75, 100)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmCreateNewdatabase"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Tag = "Backup Screen."
		Me.Text = "Create a new Database"
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 

End Class
