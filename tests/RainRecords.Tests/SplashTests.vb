Imports System.IO
Imports RainRecords

''' <summary>The main window, frmSplash.</summary>
Public Class SplashTests

  <Fact>
  Public Sub Start_MakesRainMdbFromTemplateAndShowsIt()
    Dim Db As String = Path.Combine(ProgramFolder, "Rain.mdb")
    ' Deleted so that showing the window has to create Rain.mdb from the template.
    File.Delete(Db)
    Answer()
    ' The program's default instance, the same window the program shows at start.
    Dim f As frmSplash = RainRecords.My.MyProject.Forms.frmSplash
    f.Show()
    Assert.True(File.Exists(Db))
    Assert.Equal("Database: " & ProgramFolder & "\Rain.mdb", f.lblDatabasename.Text)
    Assert.Equal(RainRecords.My.MyProject.Application.Info.ProductName, f.lblProductName.Text)
    Assert.StartsWith("Version 2.5.", f.lblVersion.Text)
    Assert.Equal(Prompts(1), f.txtCompanyName.Text)
    ' In this state Label2 shows Prompts(6) with a trailing space; a registered database shows
    ' Prompts(5) instead.
    Assert.Equal(Prompts(6) & " ", f.Label2.Text)
    Assert.Equal("Property name :", f._Headlabels_2.Text)
    Assert.DoesNotContain(Seen, Function(s) s.StartsWith("UNEXPECTED"))
    f.Close()
  End Sub
End Class

''' <summary>
''' The main window's jobs after the start and the rules they rest on. Each test shows
''' the main window (its Load opens Rain.mdb beside the program), then makes a fresh database the
''' one in use and works the window's controls.
''' </summary>
Public Class SplashJobTests
  Implements IDisposable

  ''' <summary>
  ''' Every timer WhenShown makes is kept here so Dispose can stop the ones that never found their
  ''' form.
  ''' </summary>
  Private ReadOnly Timers As New List(Of Timer)
  ''' <summary>
  ''' An exception thrown inside a timer tick would otherwise surface in the program's modal loop,
  ''' not in the test. It is kept here and rethrown by NoSurprises.
  ''' </summary>
  Private Failure As Exception

  ''' <summary>Shows the main window as the program does, then puts a fresh database in use.</summary>
  Private Function Splash(Optional ByRef Folder As String = Nothing) As frmSplash
    Answer()
    Dim f As frmSplash = RainRecords.My.MyProject.Forms.frmSplash
    ' Show runs Load, which opens Rain.mdb beside the program. FreshDatabase must come after it so
    ' the fresh database is the one left in use.
    f.Show()
    Folder = FreshDatabase()
    Return f
  End Function

  ''' <summary>Moves the focus from Box to NextBox, as the user's Tab does, so Box's Leave runs.</summary>
  Private Shared Sub LeaveBox(ByVal Box As Control, ByVal NextBox As Control)
    ' Setting ActiveControl to Box and then to NextBox moves the focus the way Tab does, so Box's
    ' Leave runs. The form has to be shown for this to work.
    Box.FindForm().ActiveControl = Box
    Box.FindForm().ActiveControl = NextBox
  End Sub

  ''' <summary>Raises a control's Click event as a mouse click does (labels have no PerformClick).</summary>
  Private Shared Sub ClickOn(ByVal c As Control)
    ' OnClick is protected, so it is reached through reflection. This raises the same Click event
    ' a mouse click would.
    GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
  End Sub

  ''' <summary>
  ''' From a timer, runs Act on the first visible form of type T (a modal form the program opens)
  ''' and closes it afterwards if still open; a failure inside is kept in Failure.
  ''' </summary>
  Private Sub WhenShown(Of T As Form)(ByVal Act As Action(Of T))
    ' Ticks every 20 ms, including inside the modal loop of the program's ShowDialog, which is how
    ' Act reaches a window the test's own call is still waiting on.
    Dim Tm As New Timer With {.Interval = 20}
    Timers.Add(Tm)
    AddHandler Tm.Tick, Sub(s, e)
                          Dim Found As T = Nothing
                          For Each fm As Form In Application.OpenForms
                            ' Keeps the last visible match, not the first.
                            If TypeOf fm Is T AndAlso fm.Visible Then Found = DirectCast(fm, T)
                          Next
                          If Found Is Nothing Then Return
                          ' Stopped before Act, so Act runs only once even if it opens further
                          ' modal windows whose loops keep ticking.
                          Tm.Stop()
                          Try
                            Act(Found)
                          Catch ex As Exception
                            Failure = ex
                          Finally
                            ' Closing in Finally lets the program's ShowDialog return even when
                            ' Act failed, so the test does not hang.
                            If Not Found.IsDisposed AndAlso Found.Visible Then Found.Close()
                          End Try
                        End Sub
    Tm.Start()
  End Sub

  ''' <summary>Runs a statement on a database file other than the one in use.</summary>
  Private Shared Sub ExecOn(ByVal Db As String, ByVal SQL As String)
    ' A separate connection to the given file, leaving the connection string in use untouched.
    Using Conn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Db)
      Conn.Open()
      Using Cmd As New Mono.Data.Sqlite.SqliteCommand(SQL, Conn)
        Cmd.ExecuteNonQuery()
      End Using
    End Using
  End Sub

  Private Sub NoSurprises()
    ' Wraps the kept exception so its message and inner stack reach the test's failure report.
    If Failure IsNot Nothing Then Throw New Exception("In a modal form: " & Failure.Message, Failure)
    Assert.DoesNotContain(Seen, Function(s) s.StartsWith("UNEXPECTED"))
  End Sub

  Public Sub Dispose() Implements IDisposable.Dispose
    For Each Tm As Timer In Timers
      Tm.Dispose()
    Next
    ' Copies OpenForms into a list first, because closing a form removes it from the collection
    ' being enumerated.
    For Each fm As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
      If TypeOf fm Is frmSplash Then fm.Close()
    Next
  End Sub

  <Fact>
  Public Sub PropertyName_LeavingTheBoxStoresIt()
    Dim f As frmSplash = Splash()
    ' The apostrophes check that quotes survive the save and come back intact.
    f.txtCompanyName.Text = "O'Brien's Creek"
    LeaveBox(f.txtCompanyName, f.cmdProceed)
    Assert.Equal("O'Brien's Creek", Query("SELECT PropertyName FROM Property"))
    Assert.Equal("O'Brien's Creek", Property_name)
    ' A name made only of spaces is not stored, so the previous name stays.
    f.txtCompanyName.Text = "  "
    LeaveBox(f.txtCompanyName, f.cmdProceed)
    Assert.Equal("O'Brien's Creek", Query("SELECT PropertyName FROM Property"))
    NoSurprises()
  End Sub

  <Fact>
  Public Sub RegistrationNumber_LeavingTheBoxStoresItAndRereadsTheState()
    Dim f As frmSplash = Splash()
    Assert.True(DemoSystem)
    f.txtRegoNumber.Text = "98789"
    LeaveBox(f.txtRegoNumber, f.cmdProceed)
    ' The registration number is stored in Property.Key.
    Assert.Equal(98789L, CLng(Query("SELECT Key FROM Property")))
    Assert.Equal("98789", RegoNumber)
    ' Leaving the box rereads the state: with this key the system is no longer a demo, but
    ' multiple databases stay off.
    Assert.False(DemoSystem)
    Assert.False(Multiple_Databases)
    Assert.Equal(Prompts(5), f.Label2.Text)
    NoSurprises()
  End Sub

  <Fact>
  Public Sub Proceed_RefusedForThePlaceholderElseOpensWeatherRecords()
    Dim f As frmSplash = Splash()
    Dim Opened As Boolean = False
    ' Registered before the clicks so that, if the records window opens, it is noted and closed.
    WhenShown(Of frmWeathRecords)(Sub(w) Opened = True)
    f.txtCompanyName.Text = Prompts(1)
    Answer("OK")
    ' The placeholder name is refused, with a message ending in Prompts(7).
    f.cmdProceed.PerformClick()
    Assert.EndsWith("|" & Prompts(7), LastSeen())
    Assert.False(Opened)
    f.txtCompanyName.Text = "Hill Farm"
    f.cmdProceed.PerformClick()
    Assert.True(Opened)
    ' The only message is the refusal, so opening the records window raised none.
    Assert.Equal(1, Seen.Count)
    NoSurprises()
  End Sub

  <Fact>
  Public Sub Quit_CountsAUseAndCompactsOnTheHundredth()
    Dim Folder As String = Nothing
    Dim f As frmSplash = Splash(Folder)
    Dim Shown As Boolean = False
    ' Records whether the compact message ever appeared, since it is hidden again before Quit
    ' returns.
    AddHandler f.lblCompactMessage.VisibleChanged, Sub() Shown = Shown Or f.lblCompactMessage.Visible
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm) VALUES (#3/2/2024#, 12.5)")
    ' 300 rows of 4000-byte blobs, about 1.2 MB, are made and then dropped, leaving free pages
    ' that only compacting gives back. This lets the size check below tell whether a compact
    ' happened.
    Query("CREATE TABLE Junk AS WITH RECURSIVE c(n) AS (SELECT 1 UNION ALL SELECT n+1 FROM c WHERE n<300) SELECT zeroblob(4000) AS b FROM c")
    Query("DROP TABLE Junk")
    ' At 99, this quit counts the 100th use.
    Query("UPDATE Property SET Times_system_used = 99")
    Dim SizeBefore As Long = New FileInfo(Path.Combine(Folder, "Rain.mdb")).Length
    f.cmdQuit.PerformClick()
    Assert.True(f.IsDisposed)
    Assert.Equal(100L, CLng(Query("SELECT Times_system_used FROM Property")))
    Assert.Equal(12.5, CDbl(Query("SELECT Rain_mm FROM Weather_Records WHERE EventDate = '2024-03-02 00:00:00'")))
    ' Compacting shrinks the file to under a quarter of its size with the free pages.
    Assert.True(New FileInfo(Path.Combine(Folder, "Rain.mdb")).Length < SizeBefore / 4, "not compacted")
    ' The temporary file used while compacting is removed afterwards.
    Assert.False(File.Exists(Path.Combine(Folder, "Compact_temp.mdb")))
    Assert.True(Shown)
    Assert.False(f.lblCompactMessage.Visible)
    NoSurprises()
  End Sub

  <Fact>
  Public Sub Closing_CompactsOnlyOnAHundredthUse()
    Dim Folder As String = Nothing
    Dim f As frmSplash = Splash(Folder)
    Dim Shown As Boolean = False
    AddHandler f.lblCompactMessage.VisibleChanged, Sub() Shown = Shown Or f.lblCompactMessage.Visible
    ' Closing makes this the 150th use, which must not compact, so the size stays the same even
    ' with the free pages left by the drop.
    Query("UPDATE Property SET Times_system_used = 149")
    Query("CREATE TABLE Junk (b)")
    Query("DROP TABLE Junk")
    Dim SizeBefore As Long = New FileInfo(Path.Combine(Folder, "Rain.mdb")).Length
    f.Close()
    Assert.Equal(SizeBefore, New FileInfo(Path.Combine(Folder, "Rain.mdb")).Length)
    Assert.Equal(150L, CLng(Query("SELECT Times_system_used FROM Property")))
    Assert.False(Shown)
    NoSurprises()
  End Sub

  <Fact>
  Public Sub WebLinkAndUpdateMenu_OpenTheVendorsPages()
    Dim Folder As String = Nothing
    Dim f As frmSplash = Splash(Folder)
    Dim Bin As String = Path.Combine(Folder, "bin")
    Dim Log As String = Path.Combine(Folder, "opened.txt")
    Directory.CreateDirectory(Bin)
    File.WriteAllText(Path.Combine(Bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$@"" >> '" & Log & "'" & vbLf)
    ' The script must be executable to be found and run through PATH.
    Diagnostics.Process.Start("chmod", "+x " & Path.Combine(Bin, "xdg-open")).WaitForExit()
    Dim OldPath As String = Environment.GetEnvironmentVariable("PATH")
    Environment.SetEnvironmentVariable("PATH", Bin & ":" & OldPath)
    Try
      ClickOn(f.Label1)
      ' The opener runs as a separate process, so the test waits for its line in the log.
      WaitForLines(Log, 1)
      f.mnuSoftwareUpdate.PerformClick()
      WaitForLines(Log, 2)
    Finally
      ' Restored in Finally so later tests see the real PATH even if a wait fails.
      Environment.SetEnvironmentVariable("PATH", OldPath)
    End Try
    Assert.Equal({"http://www.vendor.example/", "http://www.vendor.example/RainRecords_download1.aspx"}, File.ReadAllLines(Log))
    ' The update menu closes the main window, and that close counts one use.
    Assert.True(f.IsDisposed)
    Assert.Equal(1L, CLng(Query("SELECT Times_system_used FROM Property")))
    NoSurprises()
  End Sub

  Private Shared Sub WaitForLines(ByVal Log As String, ByVal Count As Integer)
    ' Polls every 50 ms for up to 10 seconds and returns without failing on timeout; the log
    ' assertion afterwards reports any shortfall.
    Dim Until As Date = Now.AddSeconds(10)
    Do While Now < Until AndAlso Not (File.Exists(Log) AndAlso File.ReadAllLines(Log).Length >= Count)
      Threading.Thread.Sleep(50)
    Loop
  End Sub

  <Fact>
  Public Sub Register_ShowsTermsAndRegistersOrRefusesTheName()
    Dim f As frmSplash = Splash()
    ' The registration form is expected to show this stored name.
    Exec("UPDATE Property SET Registered_name = 'Jones Pty'")
    Dim Terms As String = "", Price As String = "", StoredName As String = ""
    Dim Results As New List(Of String)
    ' Answers the "missing company name" message.
    Answer("OK")
    WhenShown(Of frmRego)(
      Sub(r)
        Terms = r.txtAgreement.Text : Price = r.Label4.Text : StoredName = r.txtCompanyName.Text
        r.txtCompanyName.Text = " "
        r.cmdDone.PerformClick()
        Results.Add(LastSeen())
        ' A name containing an apostrophe, together with code 98789, is the successful case.
        r.txtCompanyName.Text = "Smith's Farm" : r.txtRegoCode.Text = "98789"
        r.cmdDone.PerformClick()
        ' Booleans concatenate as "True" and "False", so each entry reads as the result text,
        ' whether that text is visible, and the Multiple_Databases flag.
        Results.Add(r.lblResult.Text & r.lblResult.Visible & Multiple_Databases)
        Results.Add(CStr(Query("SELECT Registered_name || '/' || Key FROM Property")))
        ' Turned on by hand so the check can show that the failed attempt switches the flag back
        ' off.
        Multiple_Databases = True : f.mnuselect.Enabled = True : f.mnuCreateDatabase.Enabled = True
        r.txtCompanyName.Text = "Brown" : r.txtRegoCode.Text = "12345"
        r.cmdDone.PerformClick()
        Results.Add(r.lblResult.Text & r.lblResult.Visible & Multiple_Databases)
        Results.Add(CStr(Query("SELECT Registered_name || '/' || Key FROM Property")))
        r.cmdQuit.PerformClick()
      End Sub)
    f.cmdRegister.PerformClick()
    NoSurprises()
    Assert.StartsWith("THIS SOFTWARE AND MANUAL ARE SOLD 'AS IS'", Terms)
    Assert.Contains("AUS $95 ", Price)
    Assert.Equal("Jones Pty", StoredName)
    ' Both attempts leave Registered_name as "Smith's Farm" with Key 0, and the failure changes
    ' nothing on file.
    Assert.Equal({"Missing Data.|You have not specified the Company Name.",
                  "Registration Successful.TrueFalse", "Smith's Farm/0",
                  "Registration failed!TrueFalse", "Smith's Farm/0"}, Results)
    ' The main window is disabled while the modal form is open, so its menus are read afterwards.
    Assert.False(f.mnuselect.Enabled)
    Assert.False(f.mnuCreateDatabase.Enabled)
    Assert.False(DemoSystem)
  End Sub

  <Fact>
  Public Sub OrderForm_OpensFromTheRegistrationForm()
    Dim f As frmSplash = Splash()
    Dim OrderText As String = ""
    Dim RegoOpen As Boolean = True
    ' Two timers work in turn: the first presses Order on the registration form, and the second
    ' handles the order window that this opens.
    WhenShown(Of frmRego)(Sub(r) r.cmdOrder.PerformClick())
    WhenShown(Of frmOrder)(
      Sub(o)
        OrderText = o.lblOrder.Text
        ' Checked while the order window is open: the registration form is already gone by then.
        RegoOpen = Application.OpenForms.Cast(Of Form)().Any(Function(x) TypeOf x Is frmRego AndAlso x.Visible)
        o.cmdClose.PerformClick()
      End Sub)
    f.cmdRegister.PerformClick()
    NoSurprises()
    Assert.Contains("AUS $95 inc GST", OrderText)
    Assert.Contains(PG_Email, OrderText)
    Assert.False(RegoOpen)
    ' Closing the order window leaves no copy of it among the open forms.
    Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(x) TypeOf x Is frmOrder)
  End Sub

  <Fact>
  Public Sub AboutBox_ShowsProductVersionAndCopyright()
    Dim f As frmSplash = Splash()
    Dim Texts As String = ""
    WhenShown(Of frmAbout)(
      Sub(a)
        Texts = a.lblProductName.Text & "|" & a.lblVersion.Text & "|" & a.lblCopyright.Text
        a.cmdOK.PerformClick()
        ' OK hides the about box before WhenShown's own close runs, so Visible reads False here.
        Texts &= "|" & a.Visible
      End Sub)
    f.mnuAbout.PerformClick()
    NoSurprises()
    ' The pattern fixes every label's text exactly, letting only the last two version numbers
    ' vary.
    Assert.Matches("^Rain Records\.\|Version 2\.5\.\d+\.\d+\|© Redgum Systems\|False$", Texts)
  End Sub

  ''' <summary>
  ''' Mono's OpenFileDialog is a managed form with a file-name combo box and no text box: each time
  ''' it shows, the next name is put into that combo box, and the queued answer presses Open.
  ''' Returns the names that its file list showed, read as it shows and hides (Mono fills the list after showing).
  ''' </summary>
  Private Function FileDialogNames(ByVal Dialog As CommonDialog, ByVal ParamArray Names() As String) As List(Of String)
    ' One name is used per showing of the dialog, in the order given.
    Dim Pending As New Queue(Of String)(Names)
    Dim Listed As New List(Of String)
    ' Reads the dialog's private form field by reflection so handlers can be attached to the
    ' window itself.
    Dim DialogForm As Form = CType(GetType(CommonDialog).GetField("form", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Dialog), Form)
    AddHandler DialogForm.VisibleChanged,
      Sub()
        ' Runs on both showing and hiding, so the returned list can hold a name more than once; it
        ' fills only once the dialog is actually used.
        For Each l As ListView In FindControls(Of ListView)(DialogForm)
          Listed.AddRange(l.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
        Next
        ' Names are typed only while the dialog is shown and names remain.
        If Not DialogForm.Visible OrElse Pending.Count = 0 Then Return
        For Each c As ComboBox In FindControls(Of ComboBox)(DialogForm)
          ' Exact type and DropDown style pick the editable file-name combo box, not a derived or
          ' list-only one.
          If c.DropDownStyle = ComboBoxStyle.DropDown AndAlso c.GetType() Is GetType(ComboBox) Then c.Text = Pending.Dequeue() : Return
        Next
      End Sub
    Return Listed
  End Function

  <Fact>
  Public Sub SelectDatabase_RefusesTemplateCancelKeepsChosenOneUpdated()
    Dim Folder As String = Nothing
    Dim f As frmSplash = Splash(Folder)
    Dim Current As String = DataBaseName
    ' Named as Create names a database, so the dialog must list it beside .mdb files.
    Dim Second As String = Path.Combine(Folder, "Second.MDB")
    ' The upper-case .MDB extension checks that the dialog lists it beside .mdb files.
    File.Copy(Path.Combine(ProgramFolder, "Empty_Rain.mdb"), Second)
    ExecOn(Second, "UPDATE Property SET PropertyName = 'Creek Site', Key = 98789")
    ' A copy under the template's name, so that a failing refusal cannot spoil the real one.
    Dim Template As String = Path.Combine(Directory.CreateDirectory(Path.Combine(Folder, "t")).FullName, "Empty_Rain.mdb")
    File.Copy(Second, Template)
    Multiple_Databases = True : f.mnuselect.Enabled = True
    ' Cancel leaves the database in use and its connection string unchanged.
    Answer("Cancel")
    f.mnuselect.PerformClick()
    Assert.Equal(Current, DataBaseName)
    Assert.Contains(Current, RainDB_Connectionstring)
    f.mnuselect.Enabled = True
    ' The first showing gets the template copy and the second gets Second.
    Dim Listed As List(Of String) = FileDialogNames(f.cdlFileOpen, Template, Second)
    ' Open picks the template, OK answers the refusal, and Open then picks Second.
    Answer("Open", "OK", "Open")
    f.mnuselect.PerformClick()
    NoSurprises()
    ' The four messages are the cancelled dialog, the first open, the refusal at index 2, and the
    ' second open.
    Assert.Equal(4, Seen.Count)
    Assert.Equal("Invalid database|" & Template & " is a template database used by the system. Please re-select.", Seen(2))
    Assert.Contains("Second.MDB", Listed)
    Assert.Contains("Rain.mdb", Listed)
    Assert.Equal(Second, DataBaseName)
    Assert.Equal("Database: " & Second, f.lblDatabasename.Text)
    Assert.Contains("Data Source=" & Second & ";", RainDB_Connectionstring)
    ' The checks confirm that Second, now in use, has the Registered_name column and the
    ' Total_Rain_By_Month view.
    Assert.Equal(1L, CLng(Query("SELECT COUNT(*) FROM pragma_table_info('Property') WHERE name = 'Registered_name'")))
    Assert.Equal(1L, CLng(Query("SELECT COUNT(*) FROM sqlite_master WHERE type = 'view' AND name = 'Total_Rain_By_Month'")))
    ' The main window reloads its boxes from Second's Property row.
    Assert.Equal("Creek Site", f.txtCompanyName.Text)
    Assert.Equal("98789", f.txtRegoNumber.Text)
  End Sub

  <Fact>
  Public Sub CreateDatabase_CopiesTemplateIntoChosenFolderAndUsesIt()
    Dim Folder As String = Nothing
    Dim f As frmSplash = Splash(Folder)
    Dim Sites As String = Path.Combine(Folder, "sites")
    Directory.CreateDirectory(Sites)
    Multiple_Databases = True : f.mnuCreateDatabase.Enabled = True
    ' No declines, so the create window never opens.
    Answer("No")
    f.mnuCreateDatabase.PerformClick()
    Assert.Contains("Do you want to create a new database?", LastSeen())
    Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(x) TypeOf x Is frmCreateNewdatabase)
    ' Yes opens the create window, and OK answers its success message.
    Answer("Yes", "OK")
    WhenShown(Of frmCreateNewdatabase)(
      Sub(c)
        c.txtDB_Name.Text = "North"
        ' Leaving the box runs the name check before the description and folder are filled in.
        LeaveBox(c.txtDB_Name, c.txtDescriptive)
        c.txtDescriptive.Text = "North paddock gauge"
        c.Dir1.Path = Folder
        ' The last entry of the folder list is expected to be the sites folder, as the path
        ' checked below shows.
        c.Dir1.SelectedIndex = c.Dir1.Items.Count - 1
        c.cmdCreate.PerformClick()
        c.cmdQuit.PerformClick()
      End Sub)
    f.mnuCreateDatabase.PerformClick()
    NoSurprises()
    ' Built with a backslash, the way the program joins the folder and the name.
    Dim NewDb As String = Sites & "\North.MDB"
    Assert.Equal("Create Database.|DataBase " & NewDb & " was successfully created.", LastSeen())
    Assert.True(File.Exists(Path.Combine(Sites, "North.MDB")))
    Assert.Equal(NewDb, DataBaseName)
    Assert.Equal("Database: " & NewDb, f.lblDatabasename.Text)
    ' The new database's PropertyName is the description, and the main window shows it.
    Assert.Equal("North paddock gauge", Query("SELECT PropertyName FROM Property"))
    Assert.Equal("North paddock gauge", f.txtCompanyName.Text)
  End Sub

  <Fact>
  Public Sub CreateDatabase_RefusesBadNamesMissingDataAndExistingFiles()
    Answer() ' answers any dialog that FreshDatabase's own steps open
    Dim Folder As String = FreshDatabase()
    Dim Current As String = DataBaseName
    Dim c As New frmCreateNewdatabase()
    c.Show()
    Try
      ' Six OKs for the six refusals listed below. Each step fixes the earlier problem so that the
      ' next check is reached.
      Answer("OK", "OK", "OK", "OK", "OK", "OK")
      c.txtDB_Name.Text = "North/South"
      LeaveBox(c.txtDB_Name, c.txtDescriptive)
      ' A name with an illegal character is cleared from the box as it is refused.
      Assert.Equal("", c.txtDB_Name.Text)
      c.cmdCreate.PerformClick()
      c.txtDB_Name.Text = "my_empty_rain"
      LeaveBox(c.txtDB_Name, c.txtDescriptive)
      c.cmdCreate.PerformClick()
      c.txtDB_Name.Text = "Rain.mdb"
      LeaveBox(c.txtDB_Name, c.txtDescriptive)
      c.cmdCreate.PerformClick()
      c.txtDescriptive.Text = "Second site"
      c.txtDirectory.Text = ""
      c.cmdCreate.PerformClick()
      c.Dir1.Path = Folder
      ' The chosen folder already holds Rain.mdb, so "Rain.mdb" is refused as in use.
      c.cmdCreate.PerformClick()
      Assert.Equal({"Invalid name.|The database name you have entered contains an illegal character. Please use alphabetics and numerics only and re-specify.",
                    "Missing data.|A new database name has not been specified.",
                    "Invalid database name.|The database name you have selected is reserved and cannot be used.",
                    "Missing data|You have not entered a description of this database.",
                    "Missing data|You have not entered a folder for this database.",
                    "Invalid database selection.|This database name is already in use."}, Seen)
      Assert.Equal(Current, DataBaseName)
      ' The folder still holds only the database in use, so no refused attempt made a file.
      Assert.Equal(1, Directory.GetFiles(Folder).Length)
      Assert.True(CreateDB_Error)
      ' A failed Property update (no registration number read) is not reported as a success.
      RegoNumber = ""
      c.txtDB_Name.Text = "Failing"
      LeaveBox(c.txtDB_Name, c.txtDescriptive)
      Answer("OK", "OK")
      c.cmdCreate.PerformClick()
      Assert.Equal("Failed|Failed updating Property table with new data.", LastSeen())
      Assert.True(CreateDB_Error)
      NoSurprises()
    Finally
      c.Close()
    End Try
  End Sub

  <Fact>
  Public Sub GetCompName_DemoComplimentaryAndRegisteredStates()
    Answer() ' answers any dialog that FreshDatabase's own steps open
    FreshDatabase()
    ' A fresh database starts as a demo: Key 0, reported as "0", with the placeholder name.
    Assert.True(DemoSystem)
    Assert.False(Multiple_Databases)
    Assert.Equal("(Enter your property name here)", Property_name)
    Assert.Equal("0", RegoNumber)
    Exec("UPDATE Property SET Key = 98789")
    ' GetCompName rereads the Property row, so each state change below only shows after the call.
    GetCompName()
    Assert.False(DemoSystem)
    Assert.False(Multiple_Databases)
    Exec("UPDATE Property SET Key = 123456, Registered_name = 'Smith'")
    GetCompName()
    Assert.False(DemoSystem)
    Assert.False(Multiple_Databases)
    Assert.Equal("Smith", Registered_Name)
    Assert.Equal("123456", RegoNumber)
    ' Key 0 with an empty name returns to the demo state.
    Exec("UPDATE Property SET Key = 0, Registered_name = ''")
    GetCompName()
    Assert.True(DemoSystem)
    NoSurprises()
  End Sub

  <Fact>
  Public Sub CreateQueryNew_MakesAMissingQueryAndReplacesAnExistingOne()
    Answer() ' answers any dialog that FreshDatabase's own steps open
    FreshDatabase()
    ' Dropped so the first call has to create the view rather than replace it.
    Query("DROP VIEW Total_Rain_By_Month")
    Assert.True(CreateQueryNew(RainDB_Connectionstring, "SELECT 1 AS One", "Total_Rain_By_Month"))
    Assert.Equal(1L, CLng(Query("SELECT One FROM Total_Rain_By_Month")))
    ' A second call on the existing view replaces its definition.
    Assert.True(CreateQueryNew(RainDB_Connectionstring, "SELECT 2 AS Two", "Total_Rain_By_Month"))
    Assert.Equal(2L, CLng(Query("SELECT Two FROM Total_Rain_By_Month")))
    NoSurprises()
  End Sub

  <Fact>
  Public Sub DayFirstDatesAndSqlDates_AgreeAcrossCultures()
    Dim Old As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
    Try
      ' Each culture reads or prints dates differently by default, so agreement across all three
      ' shows the results do not depend on the culture.
      For Each Name As String In {"en-US", "en-GB", "de-DE"}
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(Name)
        ' AdjustForLocale reads day/month/year whatever the culture, so "02/3/2024" is 2 March and
        ' "29/2/2024" is the leap day.
        Assert.Equal(New Date(2024, 3, 2), AdjustForLocale("02/3/2024"))
        Assert.Equal(New Date(2024, 2, 29), AdjustForLocale("29/2/2024"))
        Assert.Equal("03/02/2024", SQLformatDate(New Date(2024, 3, 2)))
        ' CStr uses the current culture, for example "02.03.2024" under de-DE, yet SQLformatDate
        ' still gives month/day/year.
        Assert.Equal("03/02/2024", SQLformatDate(CStr(New Date(2024, 3, 2))))
        ' Day 31 cannot be read as a month, so this case would catch a day and month swapped the
        ' wrong way.
        Assert.Equal("12/31/2024", SQLformatDate(CStr(New Date(2024, 12, 31))))
      Next
    Finally
      ' Restored in Finally so later tests run under the original culture.
      Threading.Thread.CurrentThread.CurrentCulture = Old
    End Try
  End Sub
End Class
