' Runs the start-up screen of the rain records program: on load it points the shared DataBaseName
' and RainDB_Connectionstring at Rain.mdb beside the executable, copying Empty_Rain.mdb there
' first if the file is missing, upgrades the schema, and fills the labels from the country prompts
' and registration state. Edits to the property name and registration key are written back to the
' Property table when their text boxes lose focus. Menu handlers switch or create databases and
' rebuild the same shared connection values. On close, the usage count is recorded and every
' hundredth count compacts the database.
Option Strict Off
Option Explicit On

Imports Microsoft.Win32
Friend Class frmSplash
	Inherits System.Windows.Forms.Form
	Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hWnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
	Private Sub frmSplash_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim D As String
		On Error GoTo ErrHandler
		'Get starting directory!
        DataBaseName = My.Application.Info.DirectoryPath & "\Rain.mdb"
		' This connection string is built the same way in mnuselect_Click, so a change to provider
		' or options must be made in both places.
		RainDB_Connectionstring = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DataBaseName & ";"
		RainDB_Connectionstring = RainDB_Connectionstring & "Jet OLEDB:Database Password=<database-password>"
		' Get_locale runs before Load_Country_Prompts because the prompts are chosen by
		' CountryLocale.
		Get_locale() 'get locale for numeric and date fields determination. TEXT for LOCALE_SLIST. Get first list separator. It is TEXT("a;b;c") for example.
        If Not System.IO.File.Exists(DataBaseName) Then
            ' A missing database is replaced by a copy of the blank template, so Add_New_Fields
            ' below always has a file to open.
            My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\Empty_Rain.mdb", DataBaseName, FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
        End If
		lblDatabasename.Text = "Database: " & DataBaseName
		'Check for new fields and add if required
		Add_New_Fields(DataBaseName)
		'Load prompts according to country
		Load_Country_Prompts(CountryLocale)
		Country_in_Filename = ""
		' Only locale strings "1" and "2" add the "_US" suffix to file names.
		If CountryLocale = "1" Or CountryLocale = "2" Then Country_in_Filename = "_US" ''Filename for USA
		'Set version values for form display

        D = FormatDateTime(DateAdd(Microsoft.VisualBasic.DateInterval.Day, My.Application.Info.Version.Build, #1/1/2000#), Microsoft.VisualBasic.DateFormat.ShortDate)
        Dim V As String = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & " (" & D & ")"
        Me.Text = My.Application.Info.ProductName & " " & V
        lblVersion.Text = Prompts(3) & " " & V
		lblProductName.Text = My.Application.Info.ProductName
        lblCopyright.Text = Prompts(4) & " " & My.Application.Info.Copyright
		_Headlabels_2.Text = Prompts(8)
        cmdProceed.Text = Prompts(9)
        cmdQuit.Text = Prompts(10)
        lblCompactMessage.Text = Prompts(11)
		' Val turns an empty or non-numeric locale into 0, so such values also get this web
		' address, unlike the exact string test above.
		If Val(CountryLocale) <= 2 Then
			Label1.Text = "www.vendor.example/us"
		End If
		GetCompName()
		' After GetCompName, a single-database registration leaves database selection and creation
		' disabled.
		If Multiple_Databases = False Then
			mnuselect.Enabled = False
			mnuCreateDatabase.Enabled = False
		Else
            cmdRegister.Text = "Registered for multiple databases."
            'Incase rego is changed from individual registration
			Headlabels(2).Text = "Rain guage location :"
		End If
		txtCompanyName.Text = Property_name
		' An empty Property_name makes Substring raise an error, which jumps to ErrHandler and
		' skips all remaining setup on the form.
		If txtCompanyName.Text.Substring(0, 1) = "(" Then
			txtCompanyName.Text = Prompts(1)
		End If
		txtRegoNumber.Text = RegoNumber
		' Demo systems keep the registration box visible for entry; other systems hide it and pick
		' the label text by comparing the stored key with one fixed number.
		If DemoSystem = True Then
			Label2.Text = Prompts(6) & " "
		Else
			If RegoNumber = "98789" Then
				Label2.Text = Prompts(2) & " "
			Else
				Label2.Text = Prompts(5) & " "
			End If
			txtRegoNumber.Visible = False
			Headlabels(0).Visible = False
		End If
        ' The load passes 0 and FormClosing passes 1 to PackageUsageCount, and the closing check
        ' reads Times_system_Used after that second call.
        PackageUsageCount(0)
		txtTimesUsed.Text = Times_system_Used
		Exit Sub
ErrHandler: 
		MsgBox(Err.Number & ". " & Err.Description & " (while loading main menu form.)")
	End Sub
	
	Private Sub txtCompanyName_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCompanyName.Leave
		Dim R As Long
		Dim S As String
		On Error GoTo ErrHandler
		If Trim(txtCompanyName.Text) = "" Then Exit Sub
		Property_name = txtCompanyName.Text
		' Doubling single quotes keeps the name a valid SQL literal; with no WHERE clause, every
		' Property row gets the new name.
		S = "UPDATE Property SET PropertyName='" & Replace(txtCompanyName.Text, "'", "''") & "'"
        R = Execute_OLEDB_Command(RainDB_Connectionstring, S)
        ' Execute_OLEDB_Command signals failure by returning -999.
        If R = -999 Then MsgBox("Error updating property name")
ExitHandler: 
		On Error Resume Next
		Exit Sub
ErrHandler: 
		MsgBox(Err.Number & ". " & Err.Description & " (while adding Company Name.)")
		Resume ExitHandler
	End Sub
	
	Private Sub txtRegoNumber_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRegoNumber.Leave
		Dim S As String
		On Error GoTo ErrHandler
		If Trim(txtRegoNumber.Text) = "" Then Exit Sub
        S = "UPDATE Property SET Key='" & Replace(txtRegoNumber.Text, "'", "''") & "'"
        Execute_OLEDB_Command(RainDB_Connectionstring, S)
        ' GetCompName reloads registration state from the new key, but this handler can only
        ' disable the database menus, never re-enable them.
        GetCompName()
        If Multiple_Databases = False Then
            mnuselect.Enabled = False
            mnuCreateDatabase.Enabled = False
        End If
        If DemoSystem = True Then
            Label2.Text = Prompts(6)
        Else
            Label2.Text = Prompts(5)
        End If
ExitHandler: 
		On Error Resume Next
		Exit Sub
ErrHandler: 
		MsgBox(Err.Number & ". " & Err.Description & " (while adding Registration Number.)")
		Resume ExitHandler
	End Sub
	
	Private Sub cmdProceed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdProceed.Click
		' The placeholder text "(Enter your" blocks entry to the records until the user has typed
		' a real property name.
		If InStr(1, txtCompanyName.Text, "(Enter your") > 0 Then
			MsgBox(Prompts(7), MsgBoxStyle.Information, "")
			txtCompanyName.Focus()
			Exit Sub
		Else
			frmWeathRecords.ShowDialog()
			' Disposing the default form instance after its modal dialog closes means the next
			' click gets a fresh form.
			frmWeathRecords.Dispose()
			Exit Sub
		End If
	End Sub

	Private Sub cmdQuit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdQuit.Click
        Me.Close()
    End Sub

    Private Sub frmSplash_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        PackageUsageCount(1)
        ' The form is compacted when the count divides evenly by 100: 200 / 100 = 2 equals Int(2),
        ' while 250 / 100 = 2.5 does not.
        If (Times_system_Used / 100) = Int((Times_system_Used / 100)) Then CompactDbase(DataBaseName, True)
    End Sub

	
	Private Sub Label1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label1.Click
		Dim Url As String
		Url = "http://www.vendor.example/"
        ShellExecute(0, "open", Url, "", "", 1)
    End Sub
	
    Private Sub cmdRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegister.Click
        frmRego.ShowDialog()
        frmRego.Dispose()
    End Sub
	
	Private Sub mnuselect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuselect.Click
		On Error GoTo ErrHandler
		' SelectDataBase puts back the previous name on cancel, so this loop repeats only while
		' that name is empty.
		Do 
            SelectDataBase()
        Loop Until DataBaseName <> ""
		lblDatabasename.Text = "Database: " & DataBaseName
		RainDB_Connectionstring = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DataBaseName & ";"
		RainDB_Connectionstring = RainDB_Connectionstring & "Jet OLEDB:Database Password=<database-password>"
		Add_New_Fields(DataBaseName)
		GetCompName()
		If Multiple_Databases = False Then
			mnuselect.Enabled = False
			mnuCreateDatabase.Enabled = False
		End If
		txtCompanyName.Text = Property_name
		txtRegoNumber.Text = RegoNumber
		
		Exit Sub
ErrHandler: 
		MsgBox(Err.Number & ".  " & Err.Description & " (While selecting a database).", MsgBoxStyle.Critical, "Error.")
		' Resume Next continues with the line after the one that failed, so later refresh steps
		' still run.
		Resume Next
	End Sub
	
	Private Sub SelectDataBase()
		Dim TempName As String
		Dim Invalid As Boolean
		' TempName holds the current database so a cancelled or failed selection leaves it
		' unchanged.
		TempName = DataBaseName
		On Error GoTo ErrHandler
		Invalid = False
		Do 
			Invalid = False
			With cdlFileOpen
				.ShowReadOnly = False
				.CheckFileExists = True
				.Title = "Select a Cattle Database"
				.InitialDirectory = Extract_Folder_Name(DataBaseName)
				.Filter = "Access Databases|*.mdb;*.MDB"
				.FileName = ""
                .ShowDialog()
			End With
			If Trim(cdlFileOpen.FileName) <> "" Then
				DataBaseName = cdlFileOpen.FileName
			Else
				DataBaseName = TempName
			End If
            ' The test is case-insensitive, so any path containing the template name, such as
            ' "empty_rain_copy.mdb", is refused and the dialog reopens.
            If InStr(1, UCase(DataBaseName), "EMPTY_RAIN") > 0 Then
                MsgBox(DataBaseName & " is a template database used by the system. Please re-select.", MsgBoxStyle.Exclamation, "Invalid database")
                Invalid = True
            End If
		Loop Until Invalid = False
		Exit Sub
ErrHandler: 
		If Err.Number <> 0 Then
			DataBaseName = TempName
            MsgBox(Err.Number & ". " & Err.Description & " (while selecting a database).")
		End If
	End Sub

    Private Sub mnuSoftwareUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSoftwareUpdate.Click
        ShellExecute(0, "open", "http://www.vendor.example/RainRecords_download1.aspx", "", "", 1)
        ' Closing here raises FormClosing, so the usage count and periodic compaction still run.
        Me.Close()
    End Sub

    Private Sub mnuCreateDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCreateDatabase.Click
        Dim Msg As String
        ''Add option to create a new database
        Msg = "You can use this option to create second and subsequent databases for recording rain records. Use this option if you have multiple sites"
        Msg = Msg & " where rain records are recorded."
        Msg = Msg & vbLf & vbLf & " Do you want to create a new database?"
        If MsgBox(Msg, MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "New database.") <> MsgBoxResult.Yes Then Exit Sub
        frmCreateNewdatabase.ShowDialog()
        frmCreateNewdatabase.Dispose()
        ' The labels are refreshed from the shared DataBaseName and registration values after the
        ' dialog returns.
        lblDatabasename.Text = "Database: " & DataBaseName
        GetCompName()
        txtCompanyName.Text = Property_name
        txtRegoNumber.Text = RegoNumber
    End Sub

	Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
		frmAbout.ShowDialog()
		frmAbout.Dispose()
		Exit Sub
	End Sub

End Class
