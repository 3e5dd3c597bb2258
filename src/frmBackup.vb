''' <summary>
''' Copies the database file named by DataBaseName into a folder the user chooses, overwriting any
''' earlier copy there. Choosing a folder stores its path in the Directory field, and Start backup
''' reads that field for its checks and the copy. The free space it requires counts the old copy's
''' size, since that copy will be replaced. Every error in Start backup goes to one handler that
''' lets a missing old backup pass and re-enables the buttons after other failures. Restore opens
''' frmRestore modally and then closes this form.
''' </summary>
Public Class frmBackup

    ''' <summary>
    ''' Set only by cmdSelectFolder_Click, so it stays empty until a folder is chosen, and an empty
    ''' value stops the backup. Start backup may append a trailing backslash, which persists between
    ''' clicks.
    ''' </summary>
    Dim Directory As String
    Dim HardDisc As String

    Private Sub frmBackup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lblBackupFileName.Text = "Backing up database " & DataBaseName

        Dim strExplanatoryText As String

        strExplanatoryText = "NOTE: This process will Backup the Rain Records database." & vbCrLf & vbCrLf
        strExplanatoryText = strExplanatoryText & "If you need to Restore the database, use Windows Explorer to copy it from the Backup storage device"
        strExplanatoryText = strExplanatoryText & " back to the Rain Records folder on your hard disc, OR click on the command button at the bottom of this screen."
        Label5.Text = strExplanatoryText

    End Sub

    ''' <summary>
    ''' Also called directly by cmdStartBackup_Click when no folder is set. Cancelling the dialog
    ''' leaves Directory unchanged.
    ''' </summary>
    Private Sub cmdSelectFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectFolder.Click

        FolderBrowserDialog1.RootFolder = Environment.SpecialFolder.MyComputer
        Dim result As DialogResult = Me.FolderBrowserDialog1.ShowDialog()

        If result = System.Windows.Forms.DialogResult.OK Then
            txtDirectory.Text = FolderBrowserDialog1.SelectedPath
            Directory = txtDirectory.Text
        End If

    End Sub

    Private Sub cmdStartBackup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStartBackup.Click
        On Error GoTo ErrHandler

        Dim lngFileSize As Long
        Dim lngFreeSpace As Long
        Dim lngOldFileSize As Long
        Dim strFile As String


        If Directory = "" Then
            Beep()
            MsgBox("Please select a device and folder to receive the backup databases.")
            ' The routine exits after the dialog, so the user must press Start again to run the
            ' backup with the chosen folder.
            cmdSelectFolder_Click(cmdSelectFolder, New System.EventArgs())
            Exit Sub
        End If

        'Check To see if there will be enough space for the backup.

        Dim fiAds As System.IO.FileInfo
        Dim diAds As System.IO.DriveInfo

        lngFileSize = 0
        fiAds = My.Computer.FileSystem.GetFileInfo(DataBaseName)
        lngFileSize = fiAds.Length

        lngFreeSpace = 0
        Dim intLoc As Int16

        intLoc = Directory.IndexOf(":")
        ' HardDisc takes the letter before the colon, so "E:\Backups" gives "E"; a folder without a
        ' drive letter gives its root, so "/media/usb" gives "/".
        If intLoc > 0 Then
            HardDisc = Directory.Substring(0, intLoc)
        Else
            HardDisc = System.IO.Path.GetPathRoot(Directory)
        End If

        diAds = My.Computer.FileSystem.GetDriveInfo(HardDisc)

        lngFreeSpace = diAds.TotalFreeSpace

        lngOldFileSize = 0
        ' This reads the size of an earlier backup of the same file name in the destination
        ' folder.
        fiAds = My.Computer.FileSystem.GetFileInfo(System.IO.Path.Combine(Directory, Extract_File_Name(DataBaseName)))
        lngOldFileSize = fiAds.Length

        ' Example: 100 MB free plus a 40 MB old backup gives 140 MB, so a 120 MB database passes,
        ' because the copy overwrites the old file and frees its space.
        lngFreeSpace = lngFreeSpace + lngOldFileSize

        If lngFreeSpace < lngFileSize Then
            MsgBox("There is not enough room on the Backup storage device for the files to be Backed up. Please select another.", MsgBoxStyle.Critical, "Not enough space.")
            Exit Sub
        End If


        ' The backslash lets Directory & strFile form a full path. The EndsWith test keeps
        ' repeated clicks from adding a second one.
        If Not Directory.EndsWith("\") Then
            Directory += "\"
        End If
        strFile = Extract_File_Name(DataBaseName)

        'See that we are not trying to Erase our current database from the Hard Drive.
        Dim InputFile As String
        Dim OutputFile As String
        InputFile = DataBaseName
        OutputFile = Directory & strFile

        ' UCase makes the test case-insensitive, like Windows paths, so choosing the database's
        ' own folder in any letter case is caught before the copy overwrites the source with
        ' itself.
        If UCase(InputFile) = UCase(OutputFile) Then
            Beep()
            MsgBox("Select a destination directory other than the system directory.")
            Exit Sub
        End If

        lblProcessing.Visible = True
        ' A disabled Start button also tells the error handler that the copy stage has begun.
        cmdStartBackup.Enabled = False
        cmdQuit.Enabled = False

        ' DoEvents lets the processing label and disabled buttons repaint before the blocking copy
        ' starts.
        System.Windows.Forms.Application.DoEvents()
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Overwrite is True, so an earlier backup of the same name is replaced without a prompt.
        My.Computer.FileSystem.CopyFile(DataBaseName, Directory & strFile, True)
        System.Windows.Forms.Application.DoEvents()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        lblProcessing.Visible = False

        MsgBox("The Backup is completed.", MsgBoxStyle.Information, "Backup.")

        cmdQuit_Click(cmdQuit, New System.EventArgs())
        Exit Sub

ExitHandler:

        Me.Cursor = System.Windows.Forms.Cursors.Default
        cmdStartBackup.Enabled = True
        cmdQuit.Enabled = True
        Exit Sub

ErrHandler:

        ' When no earlier backup is at the destination, reading its length raises error 53, and
        ' execution resumes at the next line, so lngOldFileSize stays 0. Once the copy has begun
        ' (Start disabled), error 53 is reported as a failure.
        If Err.Number = 53 And cmdStartBackup.Enabled Then
            Resume Next
        End If

        lblProcessing.Visible = False
        ' Error 70 is the runtime's "Permission denied", here typically a database file locked by
        ' another open session.
        If Err.Number = 70 Then
            MsgBox("The system may have the " & InputFile & " database open elsewhere, and so the Backup cannot take place at present. Ask other Users to close down the cattle system while the Backup is done.", MsgBoxStyle.Exclamation, "Permission denied.")
        Else
            MsgBox(CStr(Err.Number) & ". " & Err.Description & " (while creating the backup).")
        End If
        ' ExitHandler restores the cursor and re-enables the buttons so the user can try again.
        Resume ExitHandler

    End Sub
    Private Sub cmdQuit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdQuit.Click
        Me.Close()
    End Sub

    Private Sub cmdRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestore.Click

        ' The Restore form is shown modally and disposed afterwards, and then this form closes as
        ' well.
        frmRestore.ShowDialog()
        frmRestore.Dispose()
        Me.Close()
    End Sub
End Class
