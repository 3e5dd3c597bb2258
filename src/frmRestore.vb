' Restores the database by copying a backup file from a user-chosen folder into a target folder,
' overwriting any existing copy. The target folder starts as the folder Extract_Folder_Name
' returns for DataBaseName, and the copied file's name comes from Extract_File_Name on the same
' value. The load handler and the folder buttons fill the two directory fields, and the start
' handler reads them. While the copy runs, the buttons are disabled and the processing label is
' visible, and the closing handler uses that label to refuse to close the form.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms

Public Class frmRestore
    ''' <summary>
    ''' Stays Nothing until a source folder is picked, and Nothing compares equal to "", so the
    ''' empty check in the start handler catches it.
    ''' </summary>
    Dim Restore_from_directory As String
    Dim Restore_To_directory As String
    Private Sub frmRestore_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim Temp As String
        On Error GoTo Form_Load_Error
        Temp = "NOTE: This process will Restore the Rain Records database file that you have previously " & _
                "backed up to an external storage device." & vbNewLine & vbNewLine & _
                "If the Backup database file selected already exists in the specified folder on " & _
                "your hard drive, it will be overwritten by the backup file."
        Label5.Text = Temp

        ' By default the restore targets the folder derived from DataBaseName, so the file there
        ' is overwritten unless another folder is picked.
        txtRestoreToFolder.Text = Extract_Folder_Name(DataBaseName)
        Restore_To_directory = txtRestoreToFolder.Text()
        Exit Sub
Form_Load_Error:
        MsgBox(CStr(Err.Number) & ". " & Err.Description & " (while loading backup form).")

    End Sub
    Private Sub cmdSelectFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectFolder.Click
        ' The source dialog offers no new-folder button because the backup must already exist,
        ' while the target dialog offers one.
        FolderBrowserDialog1.ShowNewFolderButton = False
        FolderBrowserDialog1.Description = "Select the device (and optionally a folder) where the database " & _
            "Backup is stored."
        FolderBrowserDialog1.RootFolder = System.Environment.SpecialFolder.MyComputer
        If FolderBrowserDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        txtRestoreFrom.Text = FolderBrowserDialog1.SelectedPath
        Restore_from_directory = txtRestoreFrom.Text
    End Sub
    Private Sub cmdRestoreToFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreToFolder.Click
        FolderBrowserDialog1.ShowNewFolderButton = True
        FolderBrowserDialog1.Description = "Select the device and folder on a hard drive where the database is " & _
            "to be Restored to."
        FolderBrowserDialog1.RootFolder = System.Environment.SpecialFolder.MyComputer
        If FolderBrowserDialog1.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        txtRestoreToFolder.Text = FolderBrowserDialog1.SelectedPath
        Restore_To_directory = txtRestoreToFolder.Text
    End Sub
    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click

    End Sub
    Private Sub cmdStartRestore_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStartRestore.Click
        Dim File_To_Backup As String, Do_Not_Quit As Boolean
        On Error GoTo Error_Entry

        File_To_Backup = Extract_File_Name(DataBaseName)
        Do_Not_Quit = False
        If Restore_from_directory = "" Then
            Beep()
            MsgBox("Please specify the device and folder where the backup database is stored.")
            ' This only opens the source dialog and does not start the restore, so the user must
            ' click start again.
            cmdSelectFolder.PerformClick()
            Exit Sub
        End If
        ' The appended backslash stays in the fields across repeated restores, and the EndsWith
        ' check keeps it single: D:\Backup becomes D:\Backup\ and then stays unchanged.
        If Not (Restore_from_directory.EndsWith("\")) Then Restore_from_directory = Restore_from_directory & "\"
        If Not (Restore_To_directory.EndsWith("\")) Then Restore_To_directory = Restore_To_directory & "\"

        lblProcessing.Visible = True
        cmdStartRestore.Enabled = False
        cmdQuit.Enabled = False
        cmdHelp.Enabled = False
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Lets the label and wait cursor paint before the copy blocks the UI; this also processes
        ' pending clicks.
        System.Windows.Forms.Application.DoEvents()

        My.Computer.FileSystem.CopyFile(
             Restore_from_directory & File_To_Backup,
             Restore_To_directory & File_To_Backup, True)

        Cursor = System.Windows.Forms.Cursors.Default

        MsgBox("The database Restore is complete.", MsgBoxStyle.Information, "Restore.")
        GoTo No_More

Error_Entry:
        ' Error 53 (file not found) keeps the form open so another folder can be chosen. Error 70
        ' shows its message but leaves Do_Not_Quit False, so the form closes. Any other error
        ' keeps the form open.
        If Err.Number = 53 Then
            MsgBox("The database was not found in folder " & Restore_from_directory, MsgBoxStyle.Critical, "File not found.")
            Do_Not_Quit = True
            Resume No_More
        Else
            lblProcessing.Visible = False
            If Err.Number = 70 Then
                MsgBox("The system may have the " & Restore_To_directory & File_To_Backup & _
                       " database open elsewhere, and so the Restore cannot take place at present.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Permission denied.")
            Else
                MsgBox(CStr(Err.Number) & ". " & Err.Description & " (while doing the Restore).")
                Do_Not_Quit = True
            End If
        End If
        Resume No_More
        Resume Next
' Shared exit for success and every error path. Hiding the label before the quit click is what
' lets the closing handler allow the close.
No_More:
        Cursor = System.Windows.Forms.Cursors.Default
        lblProcessing.Visible = False
        cmdStartRestore.Enabled = True
        cmdQuit.Enabled = True
        cmdHelp.Enabled = True
        If Do_Not_Quit = False Then cmdQuit.PerformClick()

    End Sub

    Private Sub cmdQuit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdQuit.Click
        Me.Close()
    End Sub

    Private Sub frmRestore_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' A visible label means a copy is in progress, so the close is cancelled until the label
        ' is hidden.
        If lblProcessing.Visible() Then
            e.Cancel = True
            System.Windows.Forms.Application.DoEvents()
        End If

    End Sub
End Class
