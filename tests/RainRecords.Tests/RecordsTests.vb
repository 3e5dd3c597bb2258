Imports System.IO
Imports RainRecords

''' <summary>Steps shared by the Weather Records and Backup/Restore tests.</summary>
Public MustInherit Class RecordsTestBase
  ''' <summary>A day as the database file stores it.</summary>
  Protected Shared Function DayText(ByVal Y As Integer, ByVal M As Integer, ByVal D As Integer) As String
    ' Uses the invariant culture so the text never depends on the machine's date settings. For
    ' example, DayText(2019, 3, 5) gives "2019-03-05 00:00:00", the form the queries below compare
    ' EventDate against with "=".
    Return New Date(Y, M, D).ToString("yyyy-MM-dd 00:00:00", Globalization.CultureInfo.InvariantCulture)
  End Function

  ''' <summary>Rows on file whose date starts with Prefix ("2019", "2019-03").</summary>
  Protected Shared Function RowsOf(ByVal Prefix As String) As Long
    ' Counts by text prefix with LIKE, so "2019" counts a year and "2019-03" counts a month. The
    ' empty prefix becomes LIKE '%' and counts every row that has a date.
    Return CLng(Query("SELECT COUNT(*) FROM Weather_Records WHERE EventDate LIKE '" & Prefix & "%'"))
  End Function

  ''' <summary>Puts one blank row per day of Yr on file, in reverse date order.</summary>
  Protected Shared Sub SeedYear(ByVal Yr As Integer)
    ' The recursive CTE counts n down from the last day's DayOfYear-1 to 0, and each n becomes Jan
    ' 1 plus n days, in the same text form as DayText. For 2019, n runs from 364 to 0, making 365
    ' rows from Dec 31 back to Jan 1. For 2000, n runs from 365 to 0, making 366 rows.
    Exec("WITH RECURSIVE d(n) AS (SELECT " & (New Date(Yr, 12, 31)).DayOfYear - 1 & " UNION ALL SELECT n - 1 FROM d WHERE n > 0)" &
         " INSERT INTO Weather_Records (EventDate) SELECT datetime('" & Yr & "-01-01', '+' || n || ' days') FROM d")
  End Sub

  ''' <summary>Types Text into a grid cell as a user would: current cell, edit, value, end edit.</summary>
  Protected Shared Function EditCell(ByVal g As DataGridView, ByVal Row As Integer, ByVal Col As Integer, ByVal Text As String) As Boolean
    ' Making the cell current first is what lets BeginEdit open an editor; BeginEdit(True) selects
    ' the cell's existing text, which the new text then replaces.
    g.CurrentCell = g.Rows(Row).Cells(Col)
    g.BeginEdit(True)
    g.EditingControl.Text = Text
    ' EndEdit returns False when the grid's validation refuses the value. CancelEdit then drops
    ' the edit so the grid does not stay stuck in edit mode for the next call; a False result
    ' therefore means the value was refused.
    If g.EndEdit() Then Return True
    g.CancelEdit()
    Return False
  End Function

  ''' <summary>Types Text into the year box and moves the focus on, which raises its Leave.</summary>
  Protected Shared Sub LeaveYearBox(ByVal f As frmWeathRecords, ByVal Text As String)
    ' Focus only moves on a shown form, so callers Show the form first. Moving the focus to the
    ' grid afterwards is what raises the year box's Leave with the new text.
    f.cmbYears.Focus()
    f.cmbYears.Text = Text
    f.Weather_RecordsDGView.Focus()
  End Sub

  ''' <summary>A new empty temporary folder.</summary>
  Protected Shared Function NewFolder() As String
    ' The "N" format gives 32 hex digits with no dashes, so each call gets a new folder name under
    ' the temp path.
    Dim Folder As String = Path.Combine(Path.GetTempPath(), "rainbk" & Guid.NewGuid().ToString("N"))
    Directory.CreateDirectory(Folder)
    Return Folder
  End Function

  ''' <summary>Chooses Folder in a form's folder picker and presses OK, as a user would.</summary>
  Protected Shared Sub PickFolder(ByVal Picker As FolderBrowserDialog, ByVal Button As Button, ByVal Folder As String)
    ' SelectedPath is set before the click, and the queued OK answers the picker that the button
    ' opens, so the chosen folder is Folder.
    Picker.SelectedPath = Folder
    Answer("OK")
    Button.PerformClick()
  End Sub

  ''' <summary>Clicks Button and closes the modal window of type T that it opens; returns its caption.</summary>
  Protected Shared Function ClickAndCloseModal(Of T As Form)(ByVal Button As Button) As String
    ' Stays Nothing if no visible form of type T appears, so a caller comparing the caption then
    ' fails.
    Dim Caption As String = Nothing
    ' PerformClick does not return while the modal window is open. This window-message timer still
    ' ticks inside that modal loop, and closing the window ends it so the click can return.
    Using Tick As New Timer With {.Interval = 100}
      AddHandler Tick.Tick, Sub()
                              For Each w As Form In Application.OpenForms
                                If TypeOf w Is T AndAlso w.Visible Then
                                  ' Stopped before Close so a later tick cannot close a second
                                  ' window of the same type.
                                  Tick.Stop()
                                  Caption = w.Text
                                  w.Close()
                                  Exit For
                                End If
                              Next
                            End Sub
      Tick.Start()
      Button.PerformClick()
    End Using
    Return Caption
  End Function

  Protected Shared Sub NoUnexpected()
    ' Fails if any recorded message starts with "UNEXPECTED".
    Assert.DoesNotContain(Seen, Function(s) s.StartsWith("UNEXPECTED"))
  End Sub
End Class

''' <summary>The Weather Records window, frmWeathRecords.</summary>
Public Class RecordsTests
  Inherits RecordsTestBase
  ReadOnly Yr As Integer = Year(Today)
  ReadOnly Mth As Integer = Month(Today)
  ''' <summary>
  ''' The month after this one, wrapping December (12 Mod 12 + 1 = 1) to January. The year used with
  ''' it stays Yr, so in December the tests work on January of the same year.
  ''' </summary>
  ReadOnly NextMth As Integer = Month(Today) Mod 12 + 1

  <Fact>
  Public Sub OpensOnThisMonthWithBlankRowsForTheYearInDateOrder()
    FreshDatabase()
    SeedYear(2019)
    Dim f As New frmWeathRecords
    f.Show()
    Assert.Equal(CStr(Yr), f.cmbYears.Text)
    ' The month list index is zero-based, so March (3) is index 2.
    Assert.Equal(Mth - 1, f.cmbMonths.SelectedIndex)
    ' DayOfYear of Dec 31 is the number of days in the year, 365 or 366, so the form must have
    ' made one row per day of the current year on opening.
    Assert.Equal(CLng(New Date(Yr, 12, 31).DayOfYear), RowsOf(CStr(Yr)))
    Dim g As DataGridView = f.Weather_RecordsDGView
    Assert.Equal(Date.DaysInMonth(Yr, Mth), g.Rows.Count)
    For i As Integer = 0 To g.Rows.Count - 1
      ' Row i holds day i+1, so the rows are in date order with no gaps.
      Assert.Equal(New Date(Yr, Mth, i + 1), CDate(g.Rows(i).Cells(0).Value))
    Next
    ' 2019 is on file in reverse order: the grid still shows its days in date order, none added.
    f.cmbYears.SelectedItem = "2019"
    Assert.Equal(Date.DaysInMonth(2019, Mth), g.Rows.Count)
    For i As Integer = 0 To g.Rows.Count - 1
      Assert.Equal(New Date(2019, Mth, i + 1), CDate(g.Rows(i).Cells(0).Value))
    Next
    ' 2019 still has exactly its 365 seeded rows, so showing the year added none.
    Assert.Equal(365L, RowsOf("2019"))
    NoUnexpected()
    f.Close()
  End Sub

  <Fact>
  Public Sub GridEditsAreSavedOnMonthAndYearChangeAndClosing_BadFrostRefused()
    FreshDatabase()
    Dim f As New frmWeathRecords
    f.Show()
    Dim g As DataGridView = f.Weather_RecordsDGView
    ' Row 4 is day 5 and column 1 is rain. The value only reaches the database when the form
    ' saves.
    Assert.True(EditCell(g, 4, 1, "12.5"))
    ' Queued for the message shown when the frost value is refused.
    Answer("OK")
    ' Column 4 is frost, and "N" is refused, so EditCell reports False.
    Assert.False(EditCell(g, 5, 4, "N"))
    Assert.EndsWith("|Enter Y in this column if a frost occured.", LastSeen())
    ' Changing the month must save the pending day-5 edit before the grid reloads.
    f.cmbMonths.SelectedIndex = NextMth - 1
    Assert.Equal(12.5, CDbl(Query("SELECT Rain_mm FROM Weather_Records WHERE EventDate = '" & DayText(Yr, Mth, 5) & "'")))
    Assert.True(EditCell(g, 7, 1, "4"))
    LeaveYearBox(f, "2000")
    ' Row 7 of the next month is day 8, saved by leaving the year box with a different year.
    Assert.Equal(4.0, CDbl(Query("SELECT Rain_mm FROM Weather_Records WHERE EventDate = '" & DayText(Yr, NextMth, 8) & "'")))
    ' The grid now shows the next month of 2000, so row 9 is 10th of that month in 2000. It is
    ' saved only by closing the form.
    Assert.True(EditCell(g, 9, 1, "3"))
    f.Close()
    Assert.Equal(3.0, CDbl(Query("SELECT Rain_mm FROM Weather_Records WHERE EventDate = '" & DayText(2000, NextMth, 10) & "'")))
    ' The refused "N" never reached the file.
    Assert.Equal(0L, CLng(Query("SELECT COUNT(*) FROM Weather_Records WHERE Frost IS NOT NULL")))
    NoUnexpected()
  End Sub

  <Fact>
  Public Sub YearBoxRefusesBadYearsAndMakesBlankRowsForANewOne()
    FreshDatabase()
    Dim f As New frmWeathRecords
    f.Show()
    Answer("OK")
    ' Each bad year raises one message, answered by the OK queued just before it.
    LeaveYearBox(f, "abc")
    Assert.Equal("Invalid data.|You must enter a year in the format YYYY.", LastSeen())
    Answer("OK")
    LeaveYearBox(f, "1899")
    Assert.Equal("Invalid data.|The years allowed are 1900 to the current year.", LastSeen())
    Answer("OK")
    LeaveYearBox(f, CStr(Yr + 1))
    Assert.Equal("Invalid data.|The years allowed are 1900 to the current year.", LastSeen())
    ' Exactly the three refusals were shown, and nothing else.
    Assert.Equal(3, Seen.Count)
    ' Every row on file belongs to the current year, so no refused year made any blank rows.
    Assert.Equal(RowsOf(CStr(Yr)), RowsOf(""))
    LeaveYearBox(f, "2000")
    ' 2000 is a leap year, so 366 blank rows.
    Assert.Equal(366L, RowsOf("2000"))
    ' The month stays the one on screen when the year changes.
    Assert.Equal(New Date(2000, Mth, 1), CDate(f.Weather_RecordsDGView.Rows(0).Cells(0).Value))
    NoUnexpected()
    f.Close()
  End Sub

  <Fact>
  Public Sub FirstMonthOnFile()
    FreshDatabase()
    SeedYear(2019)
    Dim f As New frmWeathRecords
    f.Show()
    ' Starts on June so the jump to the first month is visible.
    f.cmbMonths.SelectedIndex = 5
    f.cmdFirstMonth.PerformClick()
    Assert.Equal("2019", f.cmbYears.Text)
    Assert.Equal(0, f.cmbMonths.SelectedIndex)
    ' January has 31 days; the 365 check below shows the jump made no rows.
    Assert.Equal(31, f.Weather_RecordsDGView.Rows.Count)
    Assert.Equal(New Date(2019, 1, 1), CDate(f.Weather_RecordsDGView.Rows(0).Cells(0).Value))
    Assert.Equal(365L, RowsOf("2019"))
    NoUnexpected()
    f.Close()
  End Sub

  <Fact>
  Public Sub BlanksTheMonthOnScreenAfterYes()
    FreshDatabase()
    Dim f As New frmWeathRecords
    f.Show()
    ' Blanks the next month, not the current one, so the check covers the month on screen rather
    ' than today's.
    f.cmbMonths.SelectedIndex = NextMth - 1
    Exec("UPDATE Weather_Records SET Rain_mm = 5, Min_Temp = 1, Max_Temp = 20, Frost = 'Y', General_comments = 'wet'")
    Answer("Yes")
    f.cmdDeleteMonth.PerformClick()
    Assert.StartsWith("Confirm?|", LastSeen())
    Dim Month As String = DayText(Yr, NextMth, 1).Substring(0, 7)
    ' Blanking writes zeros and empty strings rather than NULLs. The prefix is the first 7
    ' characters of DayText, for example "2024-04".
    Assert.Equal(CLng(Date.DaysInMonth(Yr, NextMth)), CLng(Query("SELECT COUNT(*) FROM Weather_Records WHERE EventDate LIKE '" & Month &
      "%' AND Rain_mm = 0 AND Min_Temp = 0 AND Max_Temp = 0 AND Frost = '' AND General_comments = ''")))
    ' Every other row on file keeps its 5, so only the month on screen changed.
    Assert.Equal(RowsOf(CStr(Yr)) - Date.DaysInMonth(Yr, NextMth), CLng(Query("SELECT COUNT(*) FROM Weather_Records WHERE Rain_mm = 5")))
    ' The grid reloads after blanking, so day 1 now shows 0.
    Assert.Equal(0.0, CDbl(f.Weather_RecordsDGView.Rows(0).Cells(1).Value))
    NoUnexpected()
    f.Close()
  End Sub

  <Fact>
  Public Sub DeletesAYearReportsTheCountAndRefreshesTheYearList()
    FreshDatabase()
    SeedYear(2019)
    Dim f As New frmWeathRecords
    f.Show()
    Assert.Contains("2019", f.cmbYears.Items.Cast(Of String))
    ' An answer that starts with "=" is the text typed into the year prompt; then Yes confirms the
    ' delete and OK closes the report.
    Answer("=2019", "Yes", "OK")
    f.cmdDeleteYear.PerformClick()
    Assert.Equal("Done.|365 days have been deleted.", LastSeen())
    Assert.Equal(0L, RowsOf("2019"))
    Assert.Equal(CLng(New Date(Yr, 12, 31).DayOfYear), RowsOf(CStr(Yr)))
    ' The year list is rebuilt, so the deleted year is gone from it.
    Assert.DoesNotContain("2019", f.cmbYears.Items.Cast(Of String))
    NoUnexpected()
    f.Close()
  End Sub

  <Fact>
  Public Sub GraphsAndBackupButtonsOpenThoseWindows()
    FreshDatabase()
    Dim f As New frmWeathRecords
    f.Show()
    ' The edit to day 1 is left unsaved on purpose.
    Assert.True(EditCell(f.Weather_RecordsDGView, 0, 1, "6"))
    Assert.Equal("Rain Fall graphs.", ClickAndCloseModal(Of frmGraphs)(f.cmdGraphs))
    ' Opening the graphs window saved the pending edit first.
    Assert.Equal(6.0, CDbl(Query("SELECT Rain_mm FROM Weather_Records WHERE EventDate = '" & DayText(Yr, Mth, 1) & "'")))
    Assert.Equal("Rain Records database Backup.", ClickAndCloseModal(Of frmBackup)(f.cmdBackup))
    ' The Backup button closes the records window.
    Assert.True(f.IsDisposed)
    NoUnexpected()
  End Sub

  <Fact>
  Public Sub GridValidation_NumbersOrNothingInRainMinMax_YOrBlankInFrost()
    FreshDatabase()
    ' Seeding the current year means every day of the month on screen has a row, each set to 7
    ' below.
    SeedYear(Yr)
    Exec("UPDATE Weather_Records SET Rain_mm = 7, Min_Temp = 7, Max_Temp = 7, Frost = 'Y'")
    Dim f As New frmWeathRecords
    f.Show()
    Dim g As DataGridView = f.Weather_RecordsDGView
    Dim Fields() As String = {"", "Rain_mm", "Min_Temp", "Max_Temp"}
    For Col As Integer = 1 To 3
      Answer("OK")
      ' Row Col is day Col+1. One message per column for "abc" means three in all, matching the
      ' single OK queued per pass.
      EditCell(g, Col, Col, "abc")
      Assert.EndsWith("|A numeric is required in this column.", LastSeen())
      ' Row Col+10 is day Col+11 and row Col+20 is day Col+21. At most row 23 is used, which fits
      ' in every month.
      EditCell(g, Col + 10, Col, "-2.5")
      EditCell(g, Col + 20, Col, "")
    Next
    ' Lower-case "y" is accepted and stored as typed.
    EditCell(g, 1, 4, "y")
    EditCell(g, 2, 4, "")
    ' Only the three "abc" edits raised messages; negatives and blanks are accepted silently.
    Assert.Equal(3, Seen.Count)
    f.Close()
    For Col As Integer = 1 To 3
      Dim Sql As String = "SELECT " & Fields(Col) & " FROM Weather_Records WHERE EventDate = '"
      ' The refused "abc" left the seeded 7 in place.
      Assert.Equal(7.0, CDbl(Query(Sql & DayText(Yr, Mth, Col + 1) & "'")))
      Assert.Equal(-2.5, CDbl(Query(Sql & DayText(Yr, Mth, Col + 11) & "'")))
      ' A blank number is stored as NULL, not 0.
      Assert.IsType(Of DBNull)(Query(Sql & DayText(Yr, Mth, Col + 21) & "'"))
    Next
    Assert.Equal("y", Query("SELECT Frost FROM Weather_Records WHERE EventDate = '" & DayText(Yr, Mth, 2) & "'"))
    ' COALESCE lets the cleared frost be either NULL or an empty string.
    Assert.Equal("", Query("SELECT COALESCE(Frost, '') FROM Weather_Records WHERE EventDate = '" & DayText(Yr, Mth, 3) & "'"))
    NoUnexpected()
  End Sub

  <Fact>
  Public Sub BlankRowsAreMadeOnceForAYear()
    FreshDatabase()
    Dim f As New frmWeathRecords
    f.Show()
    Dim ThisYear As Long = RowsOf(CStr(Yr))
    LeaveYearBox(f, "2000")
    ' Leaving the box a second time with the same year must not add a second set of rows.
    LeaveYearBox(f, "2000")
    Assert.Equal(366L, RowsOf("2000"))
    LeaveYearBox(f, CStr(Yr))
    Assert.Equal(ThisYear, RowsOf(CStr(Yr)))
    ' All rows on file are the current year's plus the one set made for 2000.
    Assert.Equal(ThisYear + 366, RowsOf(""))
    ' A year with some days on file gets only the missing ones.
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm) VALUES (#1/2/2001#, 4)")
    LeaveYearBox(f, "2001")
    ' 2001 ends with its 365 days, so the day already on file was not duplicated and kept its
    ' rain.
    Assert.Equal(365L, RowsOf("2001"))
    Assert.Equal(4.0, CDbl(Query("SELECT Rain_mm FROM Weather_Records WHERE EventDate = '" & DayText(2001, 1, 2) & "'")))
    ' Twice-daily rows for a year, none in the month on screen: the month stays empty, with no
    ' endless refill (were there one, the timer's row would end it and show in the grid).
    SeedYear(2002)
    ' Every 2002 day gets a second row 18 hours later. For example, 730 rows less the 62 rows of a
    ' 31-day month leaves 668, more rows than the year has days, even though one month has none.
    Exec("INSERT INTO Weather_Records (EventDate) SELECT datetime(EventDate, '+18 hours') FROM Weather_Records WHERE EventDate LIKE '2002%'")
    Exec("DELETE FROM Weather_Records WHERE EventDate LIKE '2002-" & Mth.ToString("00") & "%'")
    ' Fires once after 15 seconds on a pool thread, and only if leaving the box has not returned
    ' by then. Disposing it on return stops it in the normal case.
    Using Watchdog As New Threading.Timer(Sub(s) Query("INSERT INTO Weather_Records (EventDate) VALUES ('" & DayText(2002, Mth, 1) & "')"), Nothing, 15000, Threading.Timeout.Infinite)
      LeaveYearBox(f, "2002")
    End Using
    Assert.Equal(0, f.Weather_RecordsDGView.Rows.Count)
    NoUnexpected()
    f.Close()
  End Sub

  <Fact>
  Public Sub DeleteMonthAndYear_TouchExactlyTheRowsAsked()
    FreshDatabase()
    SeedYear(2000)
    SeedYear(1926)
    Exec("UPDATE Weather_Records SET Rain_mm = 5")
    Dim f As New frmWeathRecords
    f.Show()
    ' No keeps the month; Yes blanks this month of this year only, not the same month of 1926.
    Answer("No")
    f.cmdDeleteMonth.PerformClick()
    Assert.Equal(0L, CLng(Query("SELECT COUNT(*) FROM Weather_Records WHERE Rain_mm = 0")))
    Answer("Yes")
    f.cmdDeleteMonth.PerformClick()
    ' Yes blanks just the days of this month in the current year.
    Assert.Equal(CLng(Date.DaysInMonth(Yr, Mth)), CLng(Query("SELECT COUNT(*) FROM Weather_Records WHERE Rain_mm = 0")))
    ' The same month of 1926 and 2000 keeps its 5.
    Assert.Equal(0L, CLng(Query("SELECT COUNT(*) FROM Weather_Records WHERE Rain_mm = 0 AND EventDate NOT LIKE '" & Yr & "%'")))
    ' A year not of 4 digits is asked again; No deletes nothing; a leap year reports 366 days.
    Answer("=99", "=2000", "No")
    f.cmdDeleteYear.PerformClick()
    ' Messages 0 and 1 are the two month confirms, 2 and 3 are the year prompts (99 and then
    ' 2000), and 4 is the final delete confirm.
    Assert.Equal(5, Seen.Count)
    Assert.StartsWith("Year?|", Seen(3))
    Assert.Equal("Delete?|Confirm you wish to delete all rain records for 2000", Seen(4))
    Assert.Equal(366L, RowsOf("2000"))
    Answer("=2000", "Yes", "OK")
    f.cmdDeleteYear.PerformClick()
    ' Contains rather than LastSeen, because more messages may follow the report.
    Assert.Contains("Done.|366 days have been deleted.", Seen)
    Assert.Equal(0L, RowsOf("2000"))
    ' Deleting 2000 leaves 1926's 365 rows untouched.
    Assert.Equal(365L, RowsOf("1926"))
    NoUnexpected()
    f.Close()
  End Sub
End Class

''' <summary>Backup (frmBackup) and Restore (frmRestore).</summary>
Public Class BackupRestoreTests
  Inherits RecordsTestBase

  <Fact>
  Public Sub BackupAsksForAFolderThenCopiesTheDatabaseOverAnOlderCopy()
    ' FreshDatabase returns the folder that holds the database in use.
    Dim DbFolder As String = FreshDatabase()
    Dim Dest As String = NewFolder()
    ' A file already in the destination, so the check below shows the backup overwrites it.
    File.WriteAllText(Path.Combine(Dest, "Rain.mdb"), "an older backup")
    Exec("UPDATE Property SET PropertyName = 'Backup Farm'")
    Dim b As New frmBackup
    b.Show()
    Assert.Equal("Backing up database " & DataBaseName, b.lblBackupFileName.Text)
    ' OK answers the "select a folder" message and Cancel answers the folder picker that follows
    ' it.
    Answer("OK", "Cancel")
    b.cmdStartBackup.PerformClick()
    Assert.EndsWith("|Please select a device and folder to receive the backup databases.", Seen(0))
    Assert.StartsWith("Browse For Folder|", Seen(1))
    ' Cancelling the picker leaves no folder chosen.
    Assert.Equal("", b.txtDirectory.Text)
    PickFolder(b.FolderBrowserDialog1, b.cmdSelectFolder, Dest)
    Assert.Equal(Dest, b.txtDirectory.Text)
    Answer("OK")
    b.cmdStartBackup.PerformClick()
    Assert.Equal("Backup.|The Backup is completed.", LastSeen())
    ' The backup is a byte-for-byte copy of the database file.
    Assert.Equal(File.ReadAllBytes(Path.Combine(DbFolder, "Rain.mdb")), File.ReadAllBytes(Path.Combine(Dest, "Rain.mdb")))
    ' A completed backup closes the form.
    Assert.True(b.IsDisposed)
    ' With the database gone, the failed copy is reported and the form stays.
    File.Delete(Path.Combine(DbFolder, "Rain.mdb"))
    Dest = NewFolder()
    b = New frmBackup
    b.Show()
    PickFolder(b.FolderBrowserDialog1, b.cmdSelectFolder, Dest)
    Answer("OK")
    b.cmdStartBackup.PerformClick()
    ' The failure is reported with this suffix, and the form and its start button stay usable.
    Assert.EndsWith(" (while creating the backup).", LastSeen())
    Assert.True(b.Visible AndAlso b.cmdStartBackup.Enabled)
    Assert.False(File.Exists(Path.Combine(Dest, "Rain.mdb")))
    b.Close()
    NoUnexpected()
  End Sub

  <Fact>
  Public Sub Backup_RefusesTheDatabasesOwnFolder()
    Dim DbFolder As String = FreshDatabase()
    Dim Before() As Byte = File.ReadAllBytes(Path.Combine(DbFolder, "Rain.mdb"))
    Dim b As New frmBackup
    b.Show()
    ' Choosing the database's own folder as the destination is refused before any copy is made.
    PickFolder(b.FolderBrowserDialog1, b.cmdSelectFolder, DbFolder)
    Answer("OK")
    b.cmdStartBackup.PerformClick()
    Assert.EndsWith("|Select a destination directory other than the system directory.", LastSeen())
    Assert.True(b.Visible)
    Assert.True(b.cmdStartBackup.Enabled)
    ' The database file is unchanged.
    Assert.Equal(Before, File.ReadAllBytes(Path.Combine(DbFolder, "Rain.mdb")))
    NoUnexpected()
    b.Close()
  End Sub

  <Fact>
  Public Sub RestoreAsksForTheFromFolderThenCopiesIntoTheDatabasesFolderAndCloses()
    Dim DbFolder As String = FreshDatabase()
    Dim Src As String = NewFolder()
    ' The backup copy holds "Backed up Farm", while the live database is changed afterwards so a
    ' restore is visible.
    Exec("UPDATE Property SET PropertyName = 'Backed up Farm'")
    File.Copy(Path.Combine(DbFolder, "Rain.mdb"), Path.Combine(Src, "Rain.mdb"))
    Exec("UPDATE Property SET PropertyName = 'Changed since'")
    Dim r As New frmRestore
    r.Show()
    ' The restore target defaults to the folder of the database in use.
    Assert.Equal(DbFolder, r.txtRestoreToFolder.Text)
    ' OK answers the "specify the folder" message and Cancel answers the folder picker.
    Answer("OK", "Cancel")
    r.cmdStartRestore.PerformClick()
    Assert.EndsWith("|Please specify the device and folder where the backup database is stored.", Seen(0))
    Assert.StartsWith("Browse For Folder|", Seen(1))
    PickFolder(r.FolderBrowserDialog1, r.cmdSelectFolder, Src)
    Answer("OK")
    r.cmdStartRestore.PerformClick()
    Assert.Equal("Restore.|The database Restore is complete.", LastSeen())
    Assert.True(r.IsDisposed)
    ' The restored file replaced the live one, so the older name is back.
    Assert.Equal("Backed up Farm", Query("SELECT PropertyName FROM Property"))
    NoUnexpected()
  End Sub

  <Fact>
  Public Sub Restore_FileNotFoundKeepsTheFormAndTheDatabase()
    FreshDatabase()
    Dim Empty As String = NewFolder()
    Exec("UPDATE Property SET PropertyName = 'Kept Farm'")
    Dim r As New frmRestore
    r.Show()
    PickFolder(r.FolderBrowserDialog1, r.cmdSelectFolder, Empty)
    Answer("OK")
    r.cmdStartRestore.PerformClick()
    ' A folder with no database in it is reported by name. The form stays, nothing is restored,
    ' and both buttons remain enabled.
    Assert.StartsWith("File not found.|The database was not found in folder " & Empty, LastSeen())
    Assert.True(r.Visible)
    Assert.False(r.lblProcessing.Visible)
    Assert.True(r.cmdStartRestore.Enabled AndAlso r.cmdQuit.Enabled)
    Assert.Equal("Kept Farm", Query("SELECT PropertyName FROM Property"))
    ' Quit closes the form.
    r.cmdQuit.PerformClick()
    Assert.True(r.IsDisposed)
    NoUnexpected()
  End Sub
End Class
