Option Strict Off
Option Explicit On
Imports System.IO.File

''' <summary>
''' Copies the Empty_Rain.mdb template next to the program into the chosen folder under the user's
''' name, then makes that copy the database in use.
''' </summary>
Friend Class frmCreateNewdatabase
	Inherits System.Windows.Forms.Form
	
	'**************************************************************************
	'*  Source File: Frm_create_New_database.FRM
	'
	' Purpose: Get New DataBase Name and copy the Empty one to it.
	' Use: To create a new "empty database" where the user can start entering
	'       data.
	' Specifications: Following completion of this screen the new DB should be ready
	'    to use.
	'
	'
	'**************************************************************************
	'
	'
	'INFO:****************************************************************
	'   Copy the Empty DataBase to another folder and name it the same
	'   as the database that needs now to be built for historical records
	'
	'********************************************************************
	'
	'*************************************************************************
	'*   Function-level data variables.  These are only visible inside
	'*   this functional block.
	'*************************************************************************
	Dim Directory As String 'Not applicable
	''' <summary>
	''' Set only by txtDB_Name_Leave. An empty value means no name has been accepted, and cmdCreate
	''' refuses to go on.
	''' </summary>
	Dim NewDBName As String 'User input value for new database name.
	
	''' <summary>
	''' CreateDB_Error starts as True, so closing the form without a successful create leaves it
	''' set.
	''' </summary>
	Private Sub frmCreateNewdatabase_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
		
		' Drive1 is set from Dir1's path so both lists agree. The handler call then fills
		' txtDirectory before the user picks anything.
		Dir1.Path = CurDir
		'and set the Drive
		Drive1.Drive = Dir1.Path
		'and initialize the "Directory" name.
		Dir1_SelectedIndexChanged(Dir1, New System.EventArgs())
		
		'set the primary error flag to ensure we don't save things at the end
		CreateDB_Error = True
		
	End Sub
	Private Sub txtDB_Name_Leave(eventSender As System.Object, _
								eventArgs As System.EventArgs) Handles txtDB_Name.Leave
		
		'check for illegal characters in the database name
		NewDBName = ""
		' NewDBName is cleared first, so a rejected name leaves it empty and Create then reports
		' that no name was given.
		If InStr(1, txtDB_Name.Text, "\") > 0 Or InStr(1, txtDB_Name.Text, "/") > 0 Or InStr(1, txtDB_Name.Text, ":") > 0 Or InStr(1, txtDB_Name.Text, "*") > 0 Or InStr(1, txtDB_Name.Text, "?") > 0 Or InStr(1, txtDB_Name.Text, """") > 0 Or InStr(1, txtDB_Name.Text, "<") > 0 Or InStr(1, txtDB_Name.Text, ">") > 0 Or InStr(1, txtDB_Name.Text, "|") > 0 Then
			'illegal character found
			MsgBox("The database name you have entered contains an illegal character. Please use alphabetics and numerics only and re-specify.", MsgBoxStyle.OkOnly, "Invalid name.")
			txtDB_Name.Text = ""
			txtDB_Name.Focus()
		Else
			
			'assume the DB name is okay
			NewDBName = txtDB_Name.Text
			
		End If
		
	End Sub
	
	
	
	Private Sub cmdCreate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCreate.Click
		
		' A failure in the copy or any later step jumps to CreateError, which sets CreateDB_Error
		' back to True.
		On Error GoTo CreateError
		
		Dim TempString As String
		Dim result As Integer
		
		'----- make sure we have everything we need
		
		'get the database name
		If NewDBName <> "" Then
			' The test ignores case, so "rain.mdb" is kept as is and "Rain2" becomes "Rain2.MDB".
			' Because NewDBName is changed in place, clicking Create again does not add a second
			' extension.
			If UCase(Microsoft.VisualBasic.Right(NewDBName, 4)) <> ".MDB" Then
				NewDBName = NewDBName & ".MDB" 'add the file type
			End If
		Else
			MsgBox("A new database name has not been specified.", MsgBoxStyle.Exclamation, "Missing data.")
			txtDB_Name.Focus()
			Exit Sub
		End If
		
		'are we trying to use the system file name?
		If InStr(1, UCase(NewDBName), "EMPTY_RAIN.MDB") > 0 Then
			' Any name containing EMPTY_RAIN.MDB is refused, not only an exact match, because the
			' template with that name is the copy source.
			MsgBox("The database name you have selected is reserved and cannot be used.", MsgBoxStyle.Exclamation, "Invalid database name.")
			txtDB_Name.Focus()
			Exit Sub
		End If
		
		'get the site directory and description
		If Trim(txtDescriptive.Text) = "" Then
			MsgBox("You have not entered a description of this database.", MsgBoxStyle.Exclamation, "Missing data")
			txtDescriptive.Focus()
			Exit Sub
		End If
		'Get the directory to store the database
		If Trim(txtDirectory.Text) = "" Then
			'Folder name is required.
			MsgBox("You have not entered a folder for this database.", MsgBoxStyle.Exclamation, "Missing data")
			' No focus is set here because txtDirectory is read-only and is filled only from Dir1.
			Exit Sub
		Else
			'make sure there is a backslash at the end of the directory name
			If Microsoft.VisualBasic.Right(txtDirectory.Text, 1) <> "\" Then
				'no backslash - add one
				txtDirectory.Text = txtDirectory.Text & "\"
			End If
		End If
		
		'does this database already exist
		If Exists(txtDirectory.Text & NewDBName) Then
			' This check runs before any file is copied, so an existing database is left
			' untouched.
			MsgBox("This database name is already in use.", MsgBoxStyle.Exclamation, "Invalid database selection.")
			txtDB_Name.Focus()
			Exit Sub
		End If
		
		'okay - let's get rolling....
		
		'tell the user we are working
		lblWait.Visible = True
		
		
		'----- Create the new Database from the empty one -----
		'copy the empty RainDB one to this location and save the correct name
		' in the new property info record.
		'MS Access Database Containing NO Sites data and Securely Locked.
		My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\" & "Empty_Rain.mdb", txtDirectory.Text & NewDBName, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
		'Set my new Database name
		DataBaseName = txtDirectory.Text & NewDBName
		
		'update the connection string
		RainDB_Connectionstring = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DataBaseName & ";"
		RainDB_Connectionstring = RainDB_Connectionstring & "Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
		'bring the copy up to date, as a selected database is, before its Property row is written
		Add_New_Fields(DataBaseName)
		
		'Now update the New Database Name.
		'UPDATE Property table data
		If Trim(txtDescriptive.Text) <> "" Then
			
			'get the update command
			TempString = "UPDATE Property SET PropertyName='" & Microsoft.VisualBasic.Replace(txtDescriptive.Text, "'", "''") & "', Key=" & RegoNumber & ", Registered_name='" & Microsoft.VisualBasic.Replace(Registered_Name, "'", "''") & "'"
			'get the where clause
			TempString = TempString & " WHERE ID=1"
			
			'execute the command.
			result = Execute_OLEDB_Command(RainDB_Connectionstring, TempString)
			
			'update failed - warn the user and don't do anything 
			If result = -999 Then
				' A result of -999 is treated as a failed update. The copied file stays on disk.
				MsgBox("Failed updating Property table with new data.", MsgBoxStyle.Exclamation, "Failed")
				CreateDB_Error = True
			End If
			'save the property name
			Property_name = txtDescriptive.Text
			
		End If
		
		lblWait.Visible = False
		
		'Report success, unless the Property update failed
		CreateDB_Error = (result = -999)
		If CreateDB_Error Then Exit Sub
		MsgBox("DataBase " & txtDirectory.Text & NewDBName & " was successfully created.", MsgBoxStyle.Information, "Create Database.")
		Exit Sub
		
CreateError: 
		'Report errors to the user
		lblWait.Visible = False
		MsgBox(Err.Number & ".  " & Err.Description & " (While creating a new cattle database).", MsgBoxStyle.Critical, "Error.")
		CreateDB_Error = True
		
	End Sub
	
	Private Sub Dir1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dir1.SelectedIndexChanged
		'Purpose:  Called when user selectes a directory.
		'Alter the directory picture.  Store new path in the text box
		
		' The path comes from the highlighted entry. A DirListIndex of -1 gives the folder that is
		' currently open.
		Directory = Dir1.DirList(Dir1.DirListIndex)
		
		txtDirectory.Text = Directory
		
	End Sub
	
	Private Sub Dir1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dir1.Leave
		
		' Opening the highlighted folder on leave makes its subfolders the listed ones.
		Dir1.Path = Dir1.DirList(Dir1.DirListIndex)
		
	End Sub
	
	Private Sub Drive1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Drive1.SelectedIndexChanged
		'Purpose:  Called when user selects a drive.
		'Alter the drive picture.  Store new path in the text box
		On Error GoTo Err_Drive1
		
		' If the drive cannot be read, the error handler puts Drive1 back on Dir1's drive and
		' txtDirectory keeps its previous value.
		Dir1.Path = Drive1.Drive
		Directory = Dir1.DirList(Dir1.DirListIndex)
		txtDirectory.Text = Directory
		Exit Sub
		
Err_Drive1: 
		' Can't change drives; reset to original drive.
		Drive1.Drive = Dir1.Path
		
	End Sub
	
	Private Sub cmdQuit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdQuit.Click
		'Purpose: Quit without saving.
		Me.Close()
	End Sub
	
End Class
