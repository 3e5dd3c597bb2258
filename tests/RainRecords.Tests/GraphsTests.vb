Imports System.IO
Imports RainRecords

''' <summary>The Graphs window, frmGraphs: charts, report requests, trial limit and email label.</summary>
Public Class GraphsTests
  Implements IDisposable

  ''' <summary>Closes the Graphs windows and report windows a test leaves open, even when it fails.</summary>
  Public Sub Dispose() Implements IDisposable.Dispose
    ' The open windows are copied into a list first, because closing a form while looping over
    ' Application.OpenForms would change that collection under the loop. Report windows are
    ' recognised only by the "Printable version." title prefix, so every window titled that way is
    ' closed, whichever form opened it.
    For Each w As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
      If TypeOf w Is frmGraphs OrElse w.Text.StartsWith("Printable version.") Then w.Close()
    Next
    ' The trial-limit tests set DemoSystem to True; resetting it here, where it runs even after a
    ' failed assertion, keeps demo mode from reaching the tests that follow.
    DemoSystem = False
  End Sub

  ''' <summary>Opens the Graphs window on the database in use, as frmWeathRecords does (shown here without blocking).</summary>
  Private Function OpenGraphs() As frmGraphs
    ' Show is used instead of a modal call so the test keeps running. The first test reads the
    ' year lists and chart right after this returns, so it relies on Show raising the form's Load
    ' before returning.
    Dim f As New frmGraphs
    f.Show()
    Return f
  End Function

  ''' <summary>The text of the report request window titled WindowTitle (Nothing when none is open), which is then closed.</summary>
  Private Function TakeReport(ByVal f As frmGraphs) As String
    ' Found stays Nothing when no report window carries the expected title, which is what the
    ' refusal checks test with Assert.Null.
    Dim Found As String = Nothing
    For Each w As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
      If w.Text.StartsWith("Printable version.") Then
        ' Only the window titled exactly as CrystalReport1.WindowTitle is read, from its first
        ' TextBox. Every other report window is closed unread, so a window left by an earlier
        ' click cannot be taken as the next request.
        If w.Text = f.CrystalReport1.WindowTitle Then Found = FindControls(Of TextBox)(w)(0).Text
        w.Close()
      End If
    Next
    Return Found
  End Function

  Private Function Report(ByVal Name As String) As String
    ' Builds the expected start of a request text: Report("rain_for_month") gives "Report file: "
    ' & ProgramFolder & "\rain_for_month" & Country_in_Filename & ".rpt". The separator is always
    ' a backslash, as in the form's ReportFileName checked in the period test.
    Return "Report file: " & ProgramFolder & "\" & Name & Country_in_Filename & ".rpt"
  End Function

  ''' <summary>A left mouse button press and release on the control, through its window procedure.</summary>
  Private Sub MouseClick(ByVal c As Control)
    ' WndProc is protected on Control, so it is reached by reflection. Feeding it the messages
    ' runs the control's own mouse handling without a real pointer or a focused window.
    Dim WndProc = GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
    ' The click point is packed as y in the high 16 bits and x in the low 16. For a 200 by 100
    ' control this gives (50 << 16) Or 100, the centre.
    Dim Xy As New IntPtr(((c.Height \ 2) << 16) Or (c.Width \ 2))
    ' &H201 and &H202 are the Windows WM_LBUTTONDOWN and WM_LBUTTONUP messages. The wParam of 1
    ' (MK_LBUTTON) marks the left button as down during the press, and 0 marks it as up on
    ' release.
    WndProc.Invoke(c, New Object() {Message.Create(c.Handle, &H201, New IntPtr(1), Xy)})
    WndProc.Invoke(c, New Object() {Message.Create(c.Handle, &H202, IntPtr.Zero, Xy)})
  End Sub

  Private Sub Period(ByVal f As frmGraphs, ByVal FromDate As Date, ByVal ToDate As Date)
    ' The two dates are set with no check, so a test can give a From date after the To date and
    ' reach the form's own refusal.
    f.DTPickerFrom.Value = FromDate
    f.DTPickerTo.Value = ToDate
  End Sub

  Private Sub SetOwner(ByVal Name As String)
    ' The name is joined into the SQL text unescaped, so a caller whose name holds an apostrophe
    ' must double it, as the period test does.
    Exec("UPDATE Property SET PropertyName='" & Name & "'")
    GetCompName()
  End Sub

  Private Function Cell(ByVal Mon As String, ByVal DayNumb As Integer) As Double
    ' The month is bracketed as a column name. Cell("Mar", 5) reads the March column of the
    ' Day_Numb 5 row, which holds the count or amount the counting reports put there for 5 March.
    Return CDbl(Query("SELECT [" & Mon & "] FROM DaysOfRainTotals WHERE Day_Numb=" & DayNumb))
  End Function

  Private Function TotalsSum() As Double
    ' Adds all twelve month columns over every row, giving the table's grand total. The tests
    ' compare it with the cells they check to prove that nothing was counted elsewhere. Dec is
    ' bracketed here as well.
    Return CDbl(Query("SELECT SUM(Jan+Feb+Mar+Apr+May+Jun+Jul+Aug+Sep+Oct+Nov+[Dec]) FROM DaysOfRainTotals"))
  End Function

  Private Sub AssertNoUnexpected()
    Assert.DoesNotContain(Seen, Function(s) s.StartsWith("UNEXPECTED"))
  End Sub

  <Fact>
  Public Sub Opening_LoadsBothYearListsAndChartsThisYearsRainByMonth()
    FreshDatabase()
    Dim Y As Integer = Year(Today)
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm) VALUES (#1/3/" & Y & "#, 10)")
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm) VALUES (#1/20/" & Y & "#, 2.5)")
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm) VALUES (#2/7/" & Y & "#, 4)")
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm) VALUES (#6/7/" & (Y - 2) & "#, 9)")
    Dim f As frmGraphs = OpenGraphs()
    ' Both year lists hold only years that have records, oldest first, so Y-1, which has none,
    ' must be absent.
    For Each i As Short In {2, 3}
      Assert.Equal(New String() {CStr(Y - 2), CStr(Y)}, f.cmbYears(i).Items.Cast(Of String)().ToArray())
      Assert.Equal(CStr(Y), f.cmbYears(i).Text)
    Next
    Assert.True(f.MSChart1.Visible)
    ' January's 10 and 2.5 give 12.5 and February gives 4, so the total is 16.5. The June record
    ' from two years back is left out of this year's chart.
    Assert.Equal("Rain by Month for " & Y & " (Total 16.5 )", f.MSChart1.TitleText)
    Dim d = CType(f.MSChart1.ChartData, Object(,))
    Assert.Equal(12, d.GetLength(0))
    ' Month labels take the form "MM/YY", for example "01/24" for January 2024.
    Assert.Equal("01/" & Right(CStr(Y), 2), d(0, 0))
    Assert.Equal(12.5, CDbl(d(0, 1)))
    Assert.Equal("02/" & Right(CStr(Y), 2), d(1, 0))
    Assert.Equal(4.0, CDbl(d(1, 1)))
    ' With rain in only two months, the third of the twelve data rows is labelled "." instead of a
    ' month.
    Assert.Equal(".", d(2, 0))
    ' The period pickers open on the whole current month, from its first day to its last.
    Assert.Equal(New Date(Y, Month(Today), 1), f.DTPickerFrom.Value.Date)
    Assert.Equal(New Date(Y, Month(Today), Date.DaysInMonth(Y, Month(Today))), f.DTPickerTo.Value.Date)
    Assert.Equal(Prompts(19), f.Label7.Text)
    AssertNoUnexpected()
  End Sub

  <Fact>
  Public Sub PeriodChartAndReport_RefusesReversedDatesAndDryPeriods()
    FreshDatabase()
    SetOwner("O''Brien Downs")
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm, Min_Temp, Max_Temp, Frost) VALUES (#3/5/2024#, 12.5, 3, 20, 'Y')")
    ' This 0 mm day falls in the 6 to 20 March period, yet that period still counts as dry.
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm) VALUES (#3/9/2024#, 0)")
    Dim f As frmGraphs = OpenGraphs()

    Period(f, #3/31/2024#, #3/1/2024#)
    Answer("OK")
    f.cmdPrint1.PerformClick()
    Assert.Equal("Invalid data.|The FROM DATE is after the TO DATE.", LastSeen())
    Assert.Null(TakeReport(f))

    ' Only the 0 mm record of 9 March lies between 6 and 20 March, so the request is refused and
    ' no report window is expected.
    Period(f, #3/6/2024#, #3/20/2024#)
    Answer("OK")
    f.cmdPrint1.PerformClick()
    Assert.Equal("No rain.|There is no rain recorded for the period specified.", LastSeen())
    Assert.Null(TakeReport(f))

    Period(f, #3/1/2024#, #3/31/2024#)
    f.cmdPrint1.PerformClick()
    Assert.True(f.MSChart1.Visible)
    ' The total adds 12.5 on 5 March and 0 on 9 March. A 31-day period selects the rain_for_month
    ' file.
    Assert.Equal("Rain by Day for period (Total 12.5 )", f.MSChart1.TitleText)
    Assert.Equal(ProgramFolder & "\rain_for_month" & Country_in_Filename & ".rpt", f.CrystalReport1.ReportFileName)
    Dim Text As String = TakeReport(f)
    Assert.NotNull(Text)
    Assert.StartsWith(Report("rain_for_month"), Text)
    Assert.Contains("Data file 0: " & DataBaseName, Text)
    ' CStr formats the dates in the current culture, so the expected title is built the same way
    ' the form builds it.
    Assert.Contains("Formula 0: Title='" & CStr(#3/1/2024#) & " to " & CStr(#3/31/2024#) & "'", Text)
    ' The quote in the owner's name is doubled inside the formula's string.
    Assert.Contains("Formula 1: Owner='O''Brien Downs'", Text)
    ' Selection dates are written as year, then two-digit month, then two-digit day.
    Assert.EndsWith("Selection formula: {Weather_Records.EventDate} in Date(2024,03,01) to Date(2024,03,31)", Text)
    ' Only the two refusals are recorded: the reversed dates and the dry period. The accepted
    ' print adds nothing to Seen.
    Assert.Equal(2, Seen.Count)
    AssertNoUnexpected()
  End Sub

  <Fact>
  Public Sub YearChartAndReport_RefusesNoYearAndDryYear()
    FreshDatabase()
    SetOwner("Redgum Downs")
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm) VALUES (#7/1/2023#, 0)")
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm) VALUES (#3/5/2024#, 12.5)")
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm) VALUES (#11/5/2024#, 7)")
    Dim f As frmGraphs = OpenGraphs()

    ' SelectedIndex -1 leaves no year chosen, which is the "Missing data" case.
    f.cmbYears(2).SelectedIndex = -1
    Answer("OK")
    f.cmdPrint2.PerformClick()
    Assert.Equal("Missing data.|The Year for the graph has not been specified.", LastSeen())

    ' 2023 has only a 0 mm record, so its year chart is refused as dry.
    f.cmbYears(2).SelectedItem = "2023"
    Answer("OK")
    f.cmdPrint2.PerformClick()
    Assert.Equal("No rain.|There is no rain recorded for the period specified.", LastSeen())
    Assert.False(f.MSChart1.Visible)
    Assert.Null(TakeReport(f))

    f.cmbYears(2).SelectedItem = "2024"
    f.cmdPrint2.PerformClick()
    Assert.True(f.MSChart1.Visible)
    ' 12.5 in March plus 7 in November gives 19.5.
    Assert.Equal("Rain by Month for 2024 (Total 19.5 )", f.MSChart1.TitleText)
    Dim Text As String = TakeReport(f)
    Assert.StartsWith(Report("rainfall_for_year"), Text)
    Assert.Contains("Formula 0: Title='Year 2024'", Text)
    Assert.Contains("Formula 1: Owner='Redgum Downs'", Text)
    ' A year report selects 1 January to 31 December of the chosen year.
    Assert.EndsWith("Selection formula: {Weather_Records.EventDate} in Date(2024,01,01) to Date(2024,12,31)", Text)
    Assert.Equal(2, Seen.Count)
    AssertNoUnexpected()
  End Sub

  <Fact>
  Public Sub AverageRainPerMonthChartAndReport_NoRecordsRefused_NoPeriodCarriedOver()
    FreshDatabase()
    SetOwner("Redgum Downs")
    Dim f As frmGraphs = OpenGraphs()
    Answer("OK")
    ' With no records at all, the all-years average is refused.
    f.cmdPrint3.PerformClick()
    Assert.Equal("No rain.|There are no records on file.", LastSeen())
    Assert.Null(TakeReport(f))

    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm) VALUES (#3/5/2023#, 10)")
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm) VALUES (#3/5/2024#, 20)")
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm) VALUES (#4/5/2024#, 7)")
    ' A period report is printed first. The average report that follows must not carry that period
    ' over, so its Formula 1 and its selection formula stay empty.
    Period(f, #3/1/2024#, #3/31/2024#)
    f.cmdPrint1.PerformClick()
    Assert.NotNull(TakeReport(f))
    f.cmdPrint3.PerformClick()
    ' March averages 10 and 20 to 15, and April has only 7, from a single year. The yearly average
    ' is 15 plus 7, which is 22.
    Assert.Equal("All years avg. Rain by Month (Yearly Avg 22 )", f.MSChart1.TitleText)
    Dim d = CType(f.MSChart1.ChartData, Object(,))
    Assert.Equal("03/", d(0, 0))
    Assert.Equal(15.0, CDbl(d(0, 1)))
    Assert.Equal("04/", d(1, 0))
    Dim Text As String = TakeReport(f)
    Assert.StartsWith(Report("avg_rain_per_month"), Text)
    Assert.Contains("Formula 0: Owner='Redgum Downs'" & vbCrLf & "Formula 1: " & vbCrLf, Text)
    Assert.EndsWith("Selection formula: ", Text)
    ' The only message recorded is the "no records" refusal. The later prints show none.
    Assert.Single(Seen)
    AssertNoUnexpected()
  End Sub

  <Fact>
  Public Sub TimesRainedByDate_CountsWetDaysPerDayAndMonth()
    FreshDatabase()
    Dim f As frmGraphs = OpenGraphs()
    Answer("OK")
    f.cmdPrint4.PerformClick()
    Assert.Equal("No data|There is no data on file.", LastSeen())
    ' The result is ignored. The call only closes any report window left behind.
    TakeReport(f)

    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm) VALUES (#3/5/2023#, 1)")
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm) VALUES (#3/5/2024#, 12.5)")
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm) VALUES (#1/31/2024#, 2)")
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm) VALUES (#4/10/2024#, 0)")
    ' This record has no rain value, and the 10 April record has 0 mm. Neither should count as a
    ' wet day.
    Exec("INSERT INTO Weather_Records (EventDate) VALUES (#4/11/2024#)")
    ' Printing twice and getting the same counts shows that the table is cleared before each count
    ' instead of being added to.
    For Run As Integer = 1 To 2 ' a second print starts again from zero
      f.cmdPrint4.PerformClick()
      ' 5 March was wet in both 2023 and 2024, giving 2. 31 January gives 1. A sum of 3 shows that
      ' the dry and empty days added nothing.
      Assert.Equal(2.0, Cell("Mar", 5))
      Assert.Equal(1.0, Cell("Jan", 31))
      Assert.Equal(3.0, TotalsSum())
      Assert.StartsWith(Report("times_rained_by_date"), TakeReport(f))
    Next
    Assert.Single(Seen)
    AssertNoUnexpected()
  End Sub

  <Fact>
  Public Sub ClassicRainChart_HoldsEachWetDaysRainOfTheSecondListsYear()
    FreshDatabase()
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm) VALUES (#3/5/2023#, 1)")
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm) VALUES (#3/5/2024#, 12.5)")
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm) VALUES (#12/31/2024#, 3)")
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm) VALUES (#4/10/2024#, 0)")
    Dim f As frmGraphs = OpenGraphs()
    ' The second year list, index 3, picks the classic chart's year, so 2023's 1 mm on 5 March is
    ' left out.
    f.cmbYears(3).SelectedItem = "2024"
    f.cmdPrint5.PerformClick()
    Assert.Equal(12.5, Cell("Mar", 5))
    Assert.Equal(3.0, Cell("Dec", 31))
    ' 12.5 plus 3 gives 15.5. The 0 mm day adds nothing.
    Assert.Equal(15.5, TotalsSum())
    Dim Text As String = TakeReport(f)
    Assert.StartsWith(Report("classic_rain_chart"), Text)
    Assert.Contains("Formula 0: Year='2024'", Text)
    Assert.EndsWith("Selection formula: ", Text)
    AssertNoUnexpected()
  End Sub

  <Fact>
  Public Sub TimesFrostByDate_CountsFrostDays()
    FreshDatabase()
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm, Frost) VALUES (#6/5/2023#, 0, 'Y')")
    ' A lowercase 'y' counts as frost too, so 5 June gives 2 across both years. An empty or
    ' missing Frost value adds nothing, leaving a total of 3.
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm, Frost) VALUES (#6/5/2024#, 0, 'y')")
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm, Frost) VALUES (#7/1/2024#, 3, 'Y')")
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm, Frost) VALUES (#7/2/2024#, 3, '')")
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm) VALUES (#7/3/2024#, 3)")
    Dim f As frmGraphs = OpenGraphs()
    f.cmdPrint6.PerformClick()
    Assert.Equal(2.0, Cell("Jun", 5))
    Assert.Equal(1.0, Cell("Jul", 1))
    Assert.Equal(3.0, TotalsSum())
    Assert.StartsWith(Report("times_frost_by_date"), TakeReport(f))
    AssertNoUnexpected()
  End Sub

  <Fact>
  Public Sub MinAndMaxTemperatureLineChartsForThePeriod()
    FreshDatabase()
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm, Min_Temp, Max_Temp) VALUES (#3/5/2024#, 0, 3, 20)")
    ' Only the two March records fall in the period and are charted in date order. The -1 minimum
    ' is kept as a negative point.
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm, Min_Temp, Max_Temp) VALUES (#3/6/2024#, 0, -1, 18)")
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm, Min_Temp, Max_Temp) VALUES (#4/1/2024#, 0, 9, 30)")
    Dim f As frmGraphs = OpenGraphs()
    Period(f, #3/1/2024#, #3/31/2024#)
    f.cmdChartMinTemp.PerformClick()
    Assert.True(f.MSChart1.Visible)
    Assert.Equal(MSChart20Lib.VtChChartType.VtChChartType2dLine, f.MSChart1.chartType)
    Assert.Equal("Min temperatures by Day for period.", f.MSChart1.TitleText)
    Dim d = CType(f.MSChart1.ChartData, Object(,))
    Assert.Equal(2, d.GetLength(0))
    Assert.Equal(#3/5/2024#, CDate(d(0, 0)))
    Assert.Equal({3.0, -1.0}, {CDbl(d(0, 1)), CDbl(d(1, 1))})
    f.cmdChartMaxTemp.PerformClick()
    Assert.Equal(MSChart20Lib.VtChChartType.VtChChartType2dLine, f.MSChart1.chartType)
    Assert.Equal("Max. temperatures by Day for period.", f.MSChart1.TitleText)
    d = CType(f.MSChart1.ChartData, Object(,))
    Assert.Equal(2, d.GetLength(0))
    Assert.Equal({20.0, 18.0}, {CDbl(d(0, 1)), CDbl(d(1, 1))})
    AssertNoUnexpected()
  End Sub

  <Fact>
  Public Sub ClickingTheChartCyclesTheChartTypes()
    FreshDatabase()
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm) VALUES (#1/3/" & Year(Today) & "#, 10)")
    Dim f As frmGraphs = OpenGraphs()
    Assert.Equal(MSChart20Lib.VtChChartType.VtChChartType2dBar, f.MSChart1.chartType)
    ' Each click moves the chart to the next type number. Setting 8 and then clicking twice shows
    ' the step to 9, then the wrap back to the 2D bar.
    MouseClick(f.MSChart1)
    Assert.Equal(2, CInt(f.MSChart1.chartType))
    MouseClick(f.MSChart1)
    Assert.Equal(3, CInt(f.MSChart1.chartType))
    f.MSChart1.chartType = CType(8, MSChart20Lib.VtChChartType)
    MouseClick(f.MSChart1)
    Assert.Equal(9, CInt(f.MSChart1.chartType))
    MouseClick(f.MSChart1)
    Assert.Equal(MSChart20Lib.VtChChartType.VtChChartType2dBar, f.MSChart1.chartType)
  End Sub

  <Fact>
  Public Sub TotalRainByMonthAndYearReport()
    FreshDatabase()
    SetOwner("Redgum Downs")
    Dim f As frmGraphs = OpenGraphs()
    ' This report takes no period or year. Its request carries only the data file and the owner
    ' formula.
    f.cmbTotalByMonthAndYear.PerformClick()
    Dim Text As String = TakeReport(f)
    Assert.StartsWith(Report("Rain_totals_by_month_and_year"), Text)
    Assert.Contains("Data file 0: " & DataBaseName, Text)
    Assert.Contains("Formula 0: Owner='Redgum Downs'", Text)
    AssertNoUnexpected()
  End Sub

  <Fact>
  Public Sub EmailLabel_ShowsMessageThenOpensMailProgramOnSupportAddress()
    FreshDatabase()
    ' A fake xdg-open script is placed in a new temp folder at the front of PATH, so opening the
    ' mail link writes the link's arguments to args.txt. The test therefore needs a Unix shell and
    ' chmod.
    Dim Bin As String = Path.Combine(Path.GetTempPath(), "xdg" & Guid.NewGuid().ToString("N"))
    Directory.CreateDirectory(Bin)
    Dim ArgsFile As String = Path.Combine(Bin, "args.txt")
    File.WriteAllText(Path.Combine(Bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$@"" > '" & ArgsFile & "'" & vbLf)
    Process.Start("chmod", "+x " & Path.Combine(Bin, "xdg-open")).WaitForExit()
    Dim OldPath As String = Environment.GetEnvironmentVariable("PATH")
    Environment.SetEnvironmentVariable("PATH", Bin & ":" & OldPath)
    Try
      Dim f As frmGraphs = OpenGraphs()
      Answer("OK")
      MouseClick(f.Label7)
      Assert.Equal("|" & Prompts(18), LastSeen())
      Dim Waited As Date = Now.AddSeconds(5)
      ' The script runs in another process, so the file is polled for up to five seconds. Waiting
      ' for echo's line end avoids reading a half-written file.
      Do Until File.Exists(ArgsFile) AndAlso File.ReadAllText(ArgsFile).Contains(vbLf) OrElse Now > Waited
        Threading.Thread.Sleep(50)
      Loop
      Assert.True(File.Exists(ArgsFile), "xdg-open was not started")
      Assert.Equal("mailto:" & PG_Email, File.ReadAllText(ArgsFile).Trim())
      AssertNoUnexpected()
      Finally
      ' PATH is restored even when an assertion fails, so later process starts find the real
      ' programs.
      Environment.SetEnvironmentVariable("PATH", OldPath)
    End Try
  End Sub

  ''' <summary>The seven report buttons of the form.</summary>
  Private Function ReportButtons(ByVal f As frmGraphs) As Button()
    Return {f.cmdPrint1, f.cmdPrint2, f.cmdPrint3, f.cmdPrint4, f.cmdPrint5, f.cmdPrint6, f.cmbTotalByMonthAndYear}
  End Function

  <Fact>
  Public Sub TrialLimit_EveryReportButtonShowsTheTrialMessage()
    FreshDatabase()
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm) VALUES (#1/3/" & Year(Today) & "#, 10)")
    DemoSystem = True
    ' One use past MaximumDemoUses, so every report button must refuse.
    Times_system_Used = MaximumDemoUses + 1
    Dim f As frmGraphs = OpenGraphs()
    Period(f, New Date(Year(Today), 1, 1), New Date(Year(Today), 1, 31))
    ' The expected text is built from the same prompts and the use count that the form joins into
    ' the refusal message.
    Dim Trial As String = "Disabled|" & Prompts(12) & CStr(MaximumDemoUses + 1) & ". " & vbCrLf & vbCrLf & Prompts(13) & vbCrLf & vbCrLf & Prompts(17) & PackageCost
    For Each b As Button In ReportButtons(f)
      Seen.Clear()
      Answer("OK")
      b.PerformClick()
      Assert.Equal(New String() {Trial}, Seen.ToArray())
      Assert.Null(TakeReport(f))
    Next
  End Sub

  <Fact>
  Public Sub TrialLimit_LastAllowedUseAndRegisteredCopyStillPrint()
    FreshDatabase()
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm, Frost) VALUES (#1/3/" & Year(Today) & "#, 10, 'Y')")
    For Each Demo As Boolean In {True, False}
      DemoSystem = Demo
      ' Exactly MaximumDemoUses is still allowed. A registered copy prints at any count, here 500
      ' past the limit.
      Times_system_Used = If(Demo, MaximumDemoUses, MaximumDemoUses + 500)
      Dim f As frmGraphs = OpenGraphs()
      Period(f, New Date(Year(Today), 1, 1), New Date(Year(Today), 1, 31))
      For Each b As Button In ReportButtons(f)
        b.PerformClick()
        ' The one January record has rain and frost, so every report has data in the January
        ' period and must open a request window.
        Assert.NotNull(TakeReport(f))
      Next
      Assert.Empty(Seen)
      Next
  End Sub

  <Fact>
  Public Sub PeriodReport_FileChosenByLengthIncludingBothEnds()
    FreshDatabase()
    Exec("INSERT INTO Weather_Records (EventDate, Rain_mm) VALUES (#1/1/2024#, 5)")
    Dim f As frmGraphs = OpenGraphs()
    ' Period length is counted with both end days included: 1 to 59 days uses rain_for_month, 60
    ' to 179 Week_rain_totals, 180 to 269 Fortnight_rain_totals, and 270 or more
    ' month_rain_totals.
    Dim Cases As New Dictionary(Of Integer, String) From {
      {1, "rain_for_month"}, {59, "rain_for_month"}, {60, "Week_rain_totals"}, {179, "Week_rain_totals"},
      {180, "Fortnight_rain_totals"}, {269, "Fortnight_rain_totals"}, {270, "month_rain_totals"}, {400, "month_rain_totals"}}
    For Each c In Cases
      ' Adding c.Key - 1 days makes a period of exactly c.Key days. For 60, the period ends on 29
      ' February 2024.
      Period(f, #1/1/2024#, #1/1/2024#.AddDays(c.Key - 1))
      f.cmdPrint1.PerformClick()
      Assert.True(TakeReport(f).StartsWith(Report(c.Value)), c.Key & " days: " & f.CrystalReport1.ReportFileName)
    Next
    ' The 1 January record lies in every period, so none of the prints is refused.
    Assert.Empty(Seen)
  End Sub

  <Fact>
  Public Sub ChartQueries_DateBoundsYearFormatAndMonthlyAverages()
    FreshDatabase()
    ' Each amount is a different power of two, with 2 reused only for 2 February 2025, so every
    ' total shows exactly which rows were counted.
    Dim Rows As String() = {"12/31/2023", "16", "1/1/2024", "32", "2/29/2024", "1", "3/1/2024", "2",
                            "3/31/2024", "4", "4/1/2024", "8", "12/31/2024", "64", "1/1/2025", "128", "2/2/2025", "2"}
    For i As Integer = 0 To Rows.Length - 1 Step 2
      Exec("INSERT INTO Weather_Records (EventDate, Rain_mm) VALUES (#" & Rows(i) & "#, " & Rows(i + 1) & ")")
    Next
    Dim f As frmGraphs = OpenGraphs()
    ' The period takes both end dates and nothing beyond them; the bars follow date order.
    Period(f, #3/1/2024#, #3/31/2024#)
    f.cmdPrint1.PerformClick()
    TakeReport(f)
    ' 2 on 1 March plus 4 on 31 March gives 6. The records of 29 February and 1 April are left
    ' out.
    Assert.Equal("Rain by Day for period (Total 6 )", f.MSChart1.TitleText)
    Dim d = CType(f.MSChart1.ChartData, Object(,))
    Assert.Equal({#3/1/2024#, #3/31/2024#}, {CDate(d(0, 0)), CDate(d(1, 0))})
    ' A day period in another month than the first twelve days (day and month not swapped).
    Period(f, #2/13/2024#, #2/29/2024#)
    f.cmdPrint1.PerformClick()
    TakeReport(f)
    ' Only 29 February's 1 mm lies in this period.
    Assert.Equal("Rain by Day for period (Total 1 )", f.MSChart1.TitleText)
    ' The year chart takes 1 January to 31 December only, one bar per month in month order.
    f.cmbYears(2).SelectedItem = "2024"
    f.cmdPrint2.PerformClick()
    TakeReport(f)
    ' 32 + 1 + 2 + 4 + 8 + 64 gives 111. The 2023 and 2025 records are left out.
    Assert.Equal("Rain by Month for 2024 (Total 111 )", f.MSChart1.TitleText)
    d = CType(f.MSChart1.ChartData, Object(,))
    Assert.Equal({"01/24", "02/24", "03/24", "04/24", "12/24", "."}, Enumerable.Range(0, 6).Select(Function(i) CStr(d(i, 0))).ToArray())
    ' The average per month runs over the years (Jan 32 and 128, Feb 1 and 2 -> 1, Dec 16 and 64).
    f.cmdPrint3.PerformClick()
    TakeReport(f)
    ' The monthly averages 80, 1, 6, 8 and 40 add up to the yearly average of 135.
    Assert.Equal("All years avg. Rain by Month (Yearly Avg 135 )", f.MSChart1.TitleText)
    d = CType(f.MSChart1.ChartData, Object(,))
    Assert.Equal({80.0, 1.0, 6.0, 8.0, 40.0}, Enumerable.Range(0, 5).Select(Function(i) CDbl(d(i, 1))).ToArray())
    Assert.Empty(Seen)
  End Sub
End Class
