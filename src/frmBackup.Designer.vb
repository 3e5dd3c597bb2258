<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBackup
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
	Public WithEvents txtDirectory As System.Windows.Forms.TextBox
	Public WithEvents cmdQuit As System.Windows.Forms.Button
	Public WithEvents cmdStartBackup As System.Windows.Forms.Button
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents lblBackupFileName As System.Windows.Forms.Label
	Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
	Public WithEvents lblProcessing As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.txtDirectory = New System.Windows.Forms.TextBox
        Me.cmdQuit = New System.Windows.Forms.Button
        Me.cmdStartBackup = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblBackupFileName = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lblProcessing = New System.Windows.Forms.Label
        Me.cmdSelectFolder = New System.Windows.Forms.Button
        Me.cmdRestore = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.Description = "Select a device (and optionally a folder) to receive the Backup copy of the datab" & _
            "ases."
        '
        'txtDirectory
        '
        Me.txtDirectory.AcceptsReturn = True
        Me.txtDirectory.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtDirectory.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDirectory.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDirectory.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDirectory.Location = New System.Drawing.Point(120, 210)
        Me.txtDirectory.MaxLength = 0
        Me.txtDirectory.Name = "txtDirectory"
        Me.txtDirectory.ReadOnly = True
        Me.txtDirectory.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDirectory.Size = New System.Drawing.Size(351, 20)
        Me.txtDirectory.TabIndex = 17
        Me.txtDirectory.TabStop = False
        '
        'cmdQuit
        '
        Me.cmdQuit.BackColor = System.Drawing.SystemColors.Info
        Me.cmdQuit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdQuit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdQuit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdQuit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdQuit.Location = New System.Drawing.Point(468, 250)
        Me.cmdQuit.Name = "cmdQuit"
        Me.cmdQuit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdQuit.Size = New System.Drawing.Size(106, 26)
        Me.cmdQuit.TabIndex = 14
        Me.cmdQuit.Tag = "Finished Backup."
        Me.cmdQuit.Text = "&Quit"
        Me.cmdQuit.UseVisualStyleBackColor = False
        '
        'cmdStartBackup
        '
        Me.cmdStartBackup.BackColor = System.Drawing.SystemColors.Info
        Me.cmdStartBackup.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStartBackup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStartBackup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStartBackup.Location = New System.Drawing.Point(241, 250)
        Me.cmdStartBackup.Name = "cmdStartBackup"
        Me.cmdStartBackup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStartBackup.Size = New System.Drawing.Size(106, 26)
        Me.cmdStartBackup.TabIndex = 13
        Me.cmdStartBackup.TabStop = False
        Me.cmdStartBackup.Tag = "Start the Backup"
        Me.cmdStartBackup.Text = "&Start the Backup."
        Me.cmdStartBackup.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(8, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(566, 71)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "NOTE :"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(120, 190)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(166, 21)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Backup Location will be:"
        '
        'lblBackupFileName
        '
        Me.lblBackupFileName.AutoSize = True
        Me.lblBackupFileName.BackColor = System.Drawing.SystemColors.Control
        Me.lblBackupFileName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBackupFileName.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackupFileName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBackupFileName.Location = New System.Drawing.Point(43, 20)
        Me.lblBackupFileName.Name = "lblBackupFileName"
        Me.lblBackupFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBackupFileName.Size = New System.Drawing.Size(61, 14)
        Me.lblBackupFileName.TabIndex = 16
        Me.lblBackupFileName.Text = "Backup of"
        '
        'lblProcessing
        '
        Me.lblProcessing.BackColor = System.Drawing.Color.Red
        Me.lblProcessing.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProcessing.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProcessing.ForeColor = System.Drawing.Color.White
        Me.lblProcessing.Location = New System.Drawing.Point(229, 290)
        Me.lblProcessing.Name = "lblProcessing"
        Me.lblProcessing.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProcessing.Size = New System.Drawing.Size(131, 21)
        Me.lblProcessing.TabIndex = 21
        Me.lblProcessing.Text = "COPYING FILES."
        Me.lblProcessing.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblProcessing.Visible = False
        '
        'cmdSelectFolder
        '
        Me.cmdSelectFolder.BackColor = System.Drawing.SystemColors.Info
        Me.cmdSelectFolder.Location = New System.Drawing.Point(73, 143)
        Me.cmdSelectFolder.Name = "cmdSelectFolder"
        Me.cmdSelectFolder.Size = New System.Drawing.Size(445, 36)
        Me.cmdSelectFolder.TabIndex = 22
        Me.cmdSelectFolder.TabStop = False
        Me.cmdSelectFolder.Text = "Click here to select the file storage device and Folder to receive the Database B" & _
            "ackup."
        Me.cmdSelectFolder.UseVisualStyleBackColor = False
        '
        'cmdRestore
        '
        Me.cmdRestore.Location = New System.Drawing.Point(73, 327)
        Me.cmdRestore.Name = "cmdRestore"
        Me.cmdRestore.Size = New System.Drawing.Size(445, 34)
        Me.cmdRestore.TabIndex = 24
        Me.cmdRestore.Text = "OR -- click here to Restore the database from a previously taken Backup."
        Me.cmdRestore.UseVisualStyleBackColor = True
        '
        'frmBackup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(591, 373)
        Me.Controls.Add(Me.cmdRestore)
        Me.Controls.Add(Me.cmdSelectFolder)
        Me.Controls.Add(Me.lblProcessing)
        Me.Controls.Add(Me.txtDirectory)
        Me.Controls.Add(Me.cmdQuit)
        Me.Controls.Add(Me.cmdStartBackup)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblBackupFileName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBackup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rain Records database Backup."
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdSelectFolder As System.Windows.Forms.Button
    Friend WithEvents cmdRestore As System.Windows.Forms.Button
#End Region
End Class
