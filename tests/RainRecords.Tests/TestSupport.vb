Imports System.IO

''' <summary>
''' Shared steps of the tests: a fresh database from the template, and answers to the modal
''' dialogs (MsgBox, InputBox) that a handler opens, given through the dialogs' own controls.
''' </summary>
Module TestSupport
  Public ReadOnly ProgramFolder As String = Path.GetDirectoryName(GetType(RainRecords.frmSplash).Assembly.Location)

  ''' <summary>Texts of the dialogs answered so far (caption|message).</summary>
  Public Seen As New List(Of String)
  Private ReadOnly Answers As New Queue(Of String)
  <ThreadStatic> Private Ticker As Timer

  ''' <summary>
  ''' Copies the template into a new temporary folder and makes it the database in use, as
  ''' frmSplash_Load does, with the property row read and the prompts loaded.
  ''' </summary>
  Public Function FreshDatabase() As String
    Dim Folder As String = Path.Combine(Path.GetTempPath(), "rain" & Guid.NewGuid().ToString("N"))
    Directory.CreateDirectory(Folder)
    Seen.Clear()
    Answers.Clear()
    Answer()
    File.Copy(Path.Combine(ProgramFolder, "Empty_Rain.mdb"), Path.Combine(Folder, "Rain.mdb"))
    RainRecords.DataBaseName = Folder & "\Rain.mdb"
    RainRecords.RainDB_Connectionstring = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & RainRecords.DataBaseName & ";"
    RainRecords.Get_locale()
    RainRecords.Add_New_Fields(RainRecords.DataBaseName)
    RainRecords.Load_Country_Prompts(RainRecords.CountryLocale)
    RainRecords.GetCompName()
    RainRecords.PackageUsageCount(0)
    Return Folder
  End Function

  ''' <summary>Reads the first value of a query straight from the database file, past the program.</summary>
  Public Function Query(ByVal SQL As String) As Object
    Using Conn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & RainRecords.DataBaseName.Replace("\", "/"))
      Conn.Open()
      Using Cmd As New Mono.Data.Sqlite.SqliteCommand(SQL, Conn)
        Return Cmd.ExecuteScalar()
      End Using
    End Using
  End Function

  ''' <summary>Runs a statement through the program's own Execute_OLEDB_Command.</summary>
  Public Sub Exec(ByVal SQL As String)
    RainRecords.Execute_OLEDB_Command(RainRecords.RainDB_Connectionstring, SQL)
  End Sub

  ''' <summary>
  ''' Queues answers for the next dialogs, in order: the text of the button to press ("OK", "Yes",
  ''' "No", "Cancel"), or "=text" to type text into an input box and press OK.
  ''' </summary>
  Public Sub Answer(ByVal ParamArray Buttons() As String)
    For Each b As String In Buttons
      Answers.Enqueue(b)
    Next
    If Ticker Is Nothing Then
      Ticker = New Timer()
      Ticker.Interval = 50
      AddHandler Ticker.Tick, AddressOf Ticker_Tick
      Ticker.Start()
    End If
  End Sub

  ''' <summary>
  ''' Answers an open dialog with the next queued reply; a dialog nobody expected gets its OK (or
  ''' first) button and is recorded as UNEXPECTED, so that a test fails instead of hanging.
  ''' </summary>
  Private Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs)
    For Each f As Form In Application.OpenForms
      Dim Asm As String = f.GetType().Assembly.GetName().Name
      If f.Visible AndAlso (Asm = "System.Windows.Forms" OrElse Asm = "Microsoft.VisualBasic") AndAlso FindControls(Of Button)(f).Count > 0 Then
        Dim Reply As String = "OK"
        If Answers.Count > 0 Then
          Reply = Answers.Dequeue()
          Seen.Add(f.Text & "|" & DialogText(f))
        Else
          Seen.Add("UNEXPECTED " & f.Text & "|" & DialogText(f))
        End If
        If Reply.StartsWith("=") Then
          FindControls(Of TextBox)(f)(0).Text = Reply.Substring(1)
          Reply = "OK"
        End If
        For Each b As Button In FindControls(Of Button)(f)
          If b.Text.Replace("&", "") = Reply Then b.PerformClick() : Return
        Next
        FindControls(Of Button)(f)(0).PerformClick()
        Return
      End If
    Next
  End Sub

  Private Function DialogText(ByVal f As Form) As String
    Dim Field = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
    If Field IsNot Nothing Then Return CStr(Field.GetValue(f))
    Dim Texts As String = ""
    For Each l As Label In FindControls(Of Label)(f)
      Texts &= l.Text
    Next
    Return Texts
  End Function

  Public Function FindControls(Of T As Control)(ByVal Parent As Control) As List(Of T)
    Dim Found As New List(Of T)
    For Each c As Control In Parent.Controls
      If TypeOf c Is T Then Found.Add(DirectCast(c, T))
      Found.AddRange(FindControls(Of T)(c))
    Next
    Return Found
  End Function

  ''' <summary>The last dialog answered, as caption|message.</summary>
  Public Function LastSeen() As String
    If Seen.Count = 0 Then Return ""
    Return Seen(Seen.Count - 1)
  End Function
End Module
