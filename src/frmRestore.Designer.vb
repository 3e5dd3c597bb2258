<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRestore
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
            If Disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
	'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Public WithEvents cmdHelp As System.Windows.Forms.Button
    Public WithEvents txtRestoreToFolder As System.Windows.Forms.TextBox
    Public WithEvents cmdQuit As System.Windows.Forms.Button
    Public WithEvents cmdStartRestore As System.Windows.Forms.Button
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Public WithEvents lblProcessing As System.Windows.Forms.Label
    Friend WithEvents cmdSelectFolder As System.Windows.Forms.Button
    Public WithEvents txtRestoreFrom As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdRestoreToFolder As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.txtRestoreToFolder = New System.Windows.Forms.TextBox
        Me.cmdQuit = New System.Windows.Forms.Button
        Me.cmdStartRestore = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.lblProcessing = New System.Windows.Forms.Label
        Me.cmdSelectFolder = New System.Windows.Forms.Button
        Me.txtRestoreFrom = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdRestoreToFolder = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.Description = "Select the device (and optionally a folder) where the database Backups are stored" & _
            "."
        Me.FolderBrowserDialog1.ShowNewFolderButton = False
        '
        'cmdHelp
        '
        Me.cmdHelp.BackColor = System.Drawing.SystemColors.Info
        Me.cmdHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelp.Location = New System.Drawing.Point(16, 288)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelp.Size = New System.Drawing.Size(71, 26)
        Me.cmdHelp.TabIndex = 19
        Me.cmdHelp.TabStop = False
        Me.cmdHelp.Text = "&Help"
        Me.cmdHelp.UseVisualStyleBackColor = False
        Me.cmdHelp.Visible = False
        '
        'txtRestoreToFolder
        '
        Me.txtRestoreToFolder.AcceptsReturn = True
        Me.txtRestoreToFolder.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRestoreToFolder.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRestoreToFolder.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRestoreToFolder.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRestoreToFolder.Location = New System.Drawing.Point(76, 242)
        Me.txtRestoreToFolder.MaxLength = 0
        Me.txtRestoreToFolder.Name = "txtRestoreToFolder"
        Me.txtRestoreToFolder.ReadOnly = True
        Me.txtRestoreToFolder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRestoreToFolder.Size = New System.Drawing.Size(351, 20)
        Me.txtRestoreToFolder.TabIndex = 17
        Me.txtRestoreToFolder.TabStop = False
        '
        'cmdQuit
        '
        Me.cmdQuit.BackColor = System.Drawing.SystemColors.Info
        Me.cmdQuit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdQuit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdQuit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdQuit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdQuit.Location = New System.Drawing.Point(468, 288)
        Me.cmdQuit.Name = "cmdQuit"
        Me.cmdQuit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdQuit.Size = New System.Drawing.Size(106, 26)
        Me.cmdQuit.TabIndex = 14
        Me.cmdQuit.Tag = "Finished Backup."
        Me.cmdQuit.Text = "&Quit"
        Me.cmdQuit.UseVisualStyleBackColor = False
        '
        'cmdStartRestore
        '
        Me.cmdStartRestore.BackColor = System.Drawing.SystemColors.Info
        Me.cmdStartRestore.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStartRestore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStartRestore.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStartRestore.Location = New System.Drawing.Point(241, 268)
        Me.cmdStartRestore.Name = "cmdStartRestore"
        Me.cmdStartRestore.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStartRestore.Size = New System.Drawing.Size(106, 46)
        Me.cmdStartRestore.TabIndex = 13
        Me.cmdStartRestore.TabStop = False
        Me.cmdStartRestore.Tag = ""
        Me.cmdStartRestore.Text = "&Start the Restore."
        Me.cmdStartRestore.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(8, 12)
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
        Me.Label4.Location = New System.Drawing.Point(76, 222)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(166, 21)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Restoring database to :"
        '
        'lblProcessing
        '
        Me.lblProcessing.BackColor = System.Drawing.Color.Red
        Me.lblProcessing.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProcessing.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProcessing.ForeColor = System.Drawing.Color.White
        Me.lblProcessing.Location = New System.Drawing.Point(229, 328)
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
        Me.cmdSelectFolder.Location = New System.Drawing.Point(58, 88)
        Me.cmdSelectFolder.Name = "cmdSelectFolder"
        Me.cmdSelectFolder.Size = New System.Drawing.Size(489, 36)
        Me.cmdSelectFolder.TabIndex = 22
        Me.cmdSelectFolder.TabStop = False
        Me.cmdSelectFolder.Text = "Click here to select the file storage device and Folder where the database Backup" & _
            " is stored."
        Me.cmdSelectFolder.UseVisualStyleBackColor = False
        '
        'txtRestoreFrom
        '
        Me.txtRestoreFrom.AcceptsReturn = True
        Me.txtRestoreFrom.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtRestoreFrom.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRestoreFrom.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRestoreFrom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRestoreFrom.Location = New System.Drawing.Point(77, 147)
        Me.txtRestoreFrom.MaxLength = 0
        Me.txtRestoreFrom.Name = "txtRestoreFrom"
        Me.txtRestoreFrom.ReadOnly = True
        Me.txtRestoreFrom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRestoreFrom.Size = New System.Drawing.Size(426, 20)
        Me.txtRestoreFrom.TabIndex = 25
        Me.txtRestoreFrom.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(77, 127)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(166, 21)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Copying database from :"
        '
        'cmdRestoreToFolder
        '
        Me.cmdRestoreToFolder.BackColor = System.Drawing.SystemColors.Info
        Me.cmdRestoreToFolder.Location = New System.Drawing.Point(56, 182)
        Me.cmdRestoreToFolder.Name = "cmdRestoreToFolder"
        Me.cmdRestoreToFolder.Size = New System.Drawing.Size(510, 36)
        Me.cmdRestoreToFolder.TabIndex = 27
        Me.cmdRestoreToFolder.TabStop = False
        Me.cmdRestoreToFolder.Text = "Click here to specify the file storage device and Folder where the database Backu" & _
            "p is to be Restored to. (... if different to what is shown below)."
        Me.cmdRestoreToFolder.UseVisualStyleBackColor = False
        '
        'frmRestore
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(591, 370)
        Me.Controls.Add(Me.cmdRestoreToFolder)
        Me.Controls.Add(Me.txtRestoreFrom)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdSelectFolder)
        Me.Controls.Add(Me.lblProcessing)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.txtRestoreToFolder)
        Me.Controls.Add(Me.cmdQuit)
        Me.Controls.Add(Me.cmdStartRestore)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRestore"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Restore database from Backup."
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
