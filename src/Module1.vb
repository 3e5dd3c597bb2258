Option Strict Off
Option Explicit On

Module Module1
  ' The database in use and its connection string, shared by every form.
  Public DataBaseName As String
  Public RainDB_Connectionstring As String

  ' Screen texts by country, loaded by Load_Country_Prompts (indexes 1 to 19).
  Public Prompts(19) As String

  ' The Property row, read by GetCompName.
  Public Property_name As String
  Public Registered_Name As String
  Public RegoNumber As String
  Public Times_system_Used As Integer
  Public DemoSystem As Boolean
  Public Multiple_Databases As Boolean
  Public CreateDB_Error As Boolean

  ' The country code as Windows' LOCALE_ICOUNTRY gives it (1 USA, 2 Canada, 61 Australia, ...).
  Public CountryLocale As String
  Public Country_in_Filename As String
  Public List_Separator As String

  Public Const MaximumDemoUses As Integer = 30
  Public Const PackageCost As Integer = 95
  Public Const PG_Email As String = "support@vendor.example"

  ''' <summary>
  ''' Sets CountryLocale to the user's country calling code and List_Separator to the first list
  ''' separator, from the culture and region settings.
  ''' </summary>
  Public Sub Get_locale()
    Dim Region As String
    On Error Resume Next
    Region = System.Globalization.RegionInfo.CurrentRegion.TwoLetterISORegionName
    Select Case UCase(Region)
      Case "US" : CountryLocale = "1"
      Case "CA" : CountryLocale = "2"
      Case "ZA" : CountryLocale = "27"
      Case "GB" : CountryLocale = "44"
      Case "NZ" : CountryLocale = "64"
      Case Else : CountryLocale = "61"
    End Select
    List_Separator = System.Globalization.CultureInfo.CurrentCulture.TextInfo.ListSeparator.Substring(0, 1)
  End Sub

  ''' <summary>
  ''' Fills Prompts with the texts shown on the main window and the graphs window. The USA and
  ''' Canada (1 and 2) get US spelling.
  ''' </summary>
  Public Sub Load_Country_Prompts(ByVal Locale As String)
    Dim Licence As String
    Licence = "licence"
    If Locale = "1" Or Locale = "2" Then Licence = "license"
    Prompts(1) = "(Enter your property name here)"
    Prompts(2) = "Complimentary software from"
    Prompts(3) = "Version"
    Prompts(4) = "Copyright"
    Prompts(5) = "Registered software from"
    Prompts(6) = "Demonstration software from"
    Prompts(7) = "Please enter the name of your property before proceeding."
    Prompts(8) = "Property name :"
    Prompts(9) = "&Proceed ..."
    Prompts(10) = "&Quit"
    Prompts(11) = "The database is being compacted."
    Prompts(12) = "The trial period of this software has ended. Times used: "
    Prompts(13) = "To print reports, register the software with a " & Licence & " from the main window."
    Prompts(17) = "A " & Licence & " costs AUS $"
    Prompts(18) = "Your e-mail program will now open a message to the support address."
    Prompts(19) = "Email (click to compose and send) : " & PG_Email
  End Sub

  ''' <summary>
  ''' Brings an older database up to date: adds Property.Registered_name when it is missing and
  ''' creates the saved query Total_Rain_By_Month again.
  ''' </summary>
  Public Sub Add_New_Fields(ByVal DatabaseName As String)
    On Error GoTo errLbl
    If Not GetTable("SELECT * FROM Property").Columns.Contains("Registered_name") Then
      Execute_OLEDB_Command(RainDB_Connectionstring, "ALTER TABLE Property ADD COLUMN Registered_name TEXT(50)")
    End If
    CreateQueryNew(RainDB_Connectionstring, "SELECT Format([EventDate],'yy/mm') AS YYMM, Sum(Weather_Records.Rain_mm) AS SumOfRain_mm1" & _
      " FROM Weather_Records GROUP BY Format([EventDate],'yy/mm')", "Total_Rain_By_Month")
    Exit Sub
errLbl:
    MsgBox(Err.Number & ". " & Err.Description & " (while updating the database " & DatabaseName & ").")
  End Sub

  ''' <summary>
  ''' Reads the Property row into Property_name, RegoNumber and Registered_Name and works out the
  ''' registration state: multiple databases only for a key equal to RegoCode of the registered
  ''' name; the complimentary key 98789 or a registered name make a registered single database.
  ''' </summary>
  Public Sub GetCompName()
    Dim Prop As DataTable
    On Error GoTo errLbl
    Prop = GetTable("SELECT * FROM Property")
    If Prop.Rows.Count > 0 Then
      Property_name = FixNull(Prop.Rows(0).Item("PropertyName"), False)
      RegoNumber = CStr(FixNull(Prop.Rows(0).Item("Key"), True))
      Registered_Name = FixNull(Prop.Rows(0).Item("Registered_name"), False)
    End If
    Multiple_Databases = Trim(Registered_Name) <> "" And Val(RegoNumber) = RegoCode(Registered_Name)
    DemoSystem = Not (Multiple_Databases Or Val(RegoNumber) = 98789 Or Trim(Registered_Name) <> "")
    Exit Sub
errLbl:
    MsgBox(Err.Number & ". " & Err.Description & " (while reading the property details).")
  End Sub

  ''' <summary>
  ''' The registration code of a name: a six-digit number worked out from its letters.
  ''' </summary>
  Public Function RegoCode(ByVal Name As String) As Long
    Dim i As Integer
    Dim Code As Long
    Name = UCase(Trim(Name))
    Code = 7919
    For i = 1 To Len(Name)
      Code = (Code * 31 + AscW(Mid(Name, i, 1)) * (i + 13)) Mod 899981
    Next i
    RegoCode = Code + 100000
  End Function

  ''' <summary>
  ''' 0 reads the use count into Times_system_Used; 1 first adds one use to the stored count.
  ''' </summary>
  Public Sub PackageUsageCount(ByVal Mode As Short)
    Dim Prop As DataTable
    On Error GoTo errLbl
    If Mode = 1 Then
      Execute_OLEDB_Command(RainDB_Connectionstring, "UPDATE Property SET Times_system_used = Times_system_used + 1")
    End If
    Prop = GetTable("SELECT Times_system_used FROM Property")
    If Prop.Rows.Count > 0 Then
      Times_system_Used = FixNull(Prop.Rows(0).Item("Times_system_used"), True)
    End If
    Exit Sub
errLbl:
    MsgBox(Err.Number & ". " & Err.Description & " (while counting the uses of the system).")
  End Sub

  ''' <summary>
  ''' Compacts the database into a temporary file beside it and puts that in its place.
  ''' </summary>
  Public Sub CompactDbase(ByVal DbName As String, ByVal ShowMessage As Boolean)
    Dim TempName As String
    Dim JetEngine As Object
    On Error GoTo errLbl
    TempName = Extract_Folder_Name(DbName) & "\Compact_temp.mdb"
    If ShowMessage Then
      frmSplash.lblCompactMessage.Visible = True
      Application.DoEvents()
    End If
    If System.IO.File.Exists(TempName) Then Kill(TempName)
    JetEngine = CreateObject("JRO.JetEngine")
    JetEngine.CompactDatabase("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DbName, _
      "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & TempName)
    Kill(DbName)
    Rename(TempName, DbName)
exitLbl:
    On Error Resume Next
    frmSplash.lblCompactMessage.Visible = False
    Exit Sub
errLbl:
    MsgBox(Err.Number & ". " & Err.Description & " (while compacting the database).")
    Resume exitLbl
  End Sub

  ''' <summary>
  ''' The folder part of a path joined with "\" or "/", without the last separator.
  ''' </summary>
  Public Function Extract_Folder_Name(ByVal Path As String) As String
    Extract_Folder_Name = Left(Path, Math.Max(InStrRev(Path, "\"), InStrRev(Path, "/")) - 1)
  End Function

  Public Function Extract_File_Name(ByVal Path As String) As String
    Extract_File_Name = Mid(Path, Math.Max(InStrRev(Path, "\"), InStrRev(Path, "/")) + 1)
  End Function

  ''' <summary>
  ''' A DBNull value gives 0 when Numeric is True, otherwise "".
  ''' </summary>
  Public Function FixNull(ByVal Value As Object, ByVal Numeric As Boolean) As Object
    If IsDBNull(Value) Or Value Is Nothing Then
      If Numeric Then Return 0
      Return ""
    End If
    Return Value
  End Function

  ''' <summary>
  ''' Lists the years on file, and this year, in Combo, with this year selected.
  ''' </summary>
  Public Sub LoadYearComboBox(ByVal Combo As ComboBox)
    Dim Yr As DataRow
    On Error GoTo errLbl
    Combo.Items.Clear()
    For Each Yr In GetTable("SELECT DISTINCT Format([EventDate],'yyyy') AS Yr FROM Weather_Records" & _
      " ORDER BY Format([EventDate],'yyyy')").Rows
      Combo.Items.Add(CStr(Yr.Item("Yr")))
    Next Yr
    If Not Combo.Items.Contains(CStr(Year(Today))) Then Combo.Items.Add(CStr(Year(Today)))
    Combo.Text = CStr(Year(Today))
    Exit Sub
errLbl:
    MsgBox(Err.Number & ". " & Err.Description & " (while loading the years on file).")
  End Sub

  ''' <summary>
  ''' The rows that SQL selects from the database in use.
  ''' </summary>
  Private Function GetTable(ByVal SQL As String) As DataTable
    Dim ds As New DataSet
    Using da As New OleDb.OleDbDataAdapter(SQL, RainDB_Connectionstring)
      da.Fill(ds)
    End Using
    GetTable = ds.Tables(0)
  End Function

  ''' <summary>
  ''' Turns a date built day first, "d/m/yyyy", into that Date whatever the locale.
  ''' </summary>
  Public Function AdjustForLocale(ByVal DayFirst As String) As Date
    Dim Parts() As String = Split(DayFirst, "/")
    AdjustForLocale = DateSerial(CInt(Parts(2)), CInt(Parts(1)), CInt(Parts(0)))
  End Function

  ''' <summary>
  ''' A date, or its text, as "mm/dd/yyyy" for Access #...# literals and filters.
  ''' </summary>
  Public Function SQLformatDate(ByVal D As Object) As String
    SQLformatDate = CDate(D).ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)
  End Function

  ''' <summary>
  ''' A date as a Crystal Reports formula date, Date(yyyy,mm,dd).
  ''' </summary>
  Public Function MakeCrystalDate(ByVal D As Date) As String
    MakeCrystalDate = "Date(" & D.ToString("yyyy,MM,dd", System.Globalization.CultureInfo.InvariantCulture) & ")"
  End Function

  ''' <summary>
  ''' Sets every month cell of DaysOfRainTotals back to 0.
  ''' </summary>
  Public Sub Zero_Totals_Table()
    Execute_OLEDB_Command(RainDB_Connectionstring, "UPDATE DaysOfRainTotals SET Jan=0, Feb=0, Mar=0, Apr=0, May=0, Jun=0," & _
      " Jul=0, Aug=0, Sep=0, Oct=0, Nov=0, [Dec]=0")
  End Sub

  ''' <summary>
  ''' Waits the given number of seconds while the forms go on repainting.
  ''' </summary>
  Public Sub Pause(ByVal Seconds As Double)
    Dim Until As Date = Now.AddSeconds(Seconds)
    Do While Now < Until
      Application.DoEvents()
      System.Threading.Thread.Sleep(20)
    Loop
  End Sub
End Module
