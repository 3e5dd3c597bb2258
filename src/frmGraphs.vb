Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class frmGraphs
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Overwritten by every query on this form, so it holds only the most recent statement.
    ''' </summary>
    Private SQL As String
    Private TrialMessage As String
    ''' <summary>
    ''' Shared by the three rain chart routines. Each resets it before summing and reads it for the
    ''' title.
    ''' </summary>
    Private TotalRain As Single

    Private FormActive As Boolean = False

    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hWnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer

    Private Sub frmGraphs_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim lbl As System.Windows.Forms.Label

        Cursor.Current = Cursors.WaitCursor
        For Each lbl In lbllabels
            lbl.BackColor = Me.BackColor
        Next lbl

        '                                            DD/MM/YYYY
        DTPickerFrom.Value = AdjustForLocale("01/" & CStr(Month(Today)) & "/" & CStr(Year(Today)))
        ' Last day of the current month, e.g. day 30 in a 30-day month. It is built day first like
        ' the line above and then passed through AdjustForLocale.
        DTPickerTo.Value = AdjustForLocale(CStr(Date.DaysInMonth(Year(Today), Month(Today))) & "/" & CStr(Month(Today)) & "/" & CStr(Year(Today)))

        ' Both year lists are loaded before the chart call, which reads its year from cmbYears(2).
        Call LoadYearComboBox(cmbYears(2))
        Call LoadYearComboBox(cmbYears(3))
        Call ScreenChartForYear(CShort(cmbYears(2).Text))

        ' Built once at load, so the use count shown is the one current when the form opened.
        TrialMessage = Prompts(12) & CStr(Times_system_Used) & ". "
        TrialMessage = TrialMessage & vbCrLf & vbCrLf & Prompts(13)
        TrialMessage = TrialMessage & vbCrLf & vbCrLf & Prompts(17) & CStr(PackageCost)
        Label7.Text = Prompts(19)

        FormActive = True
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Prints a rain report for the chosen dates, picking daily, weekly, fortnightly or monthly
    ''' totals by the length of the period.
    ''' </summary>
    Private Sub cmdPrint1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint1.Click
        Dim lngResp As Long

        On Error GoTo DisplayError

        ' The lock applies only once the use count passes MaximumDemoUses, so the last allowed use
        ' still works.
        If DemoSystem And Times_system_Used > MaximumDemoUses Then
            MsgBox(TrialMessage, MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Disabled")
            Exit Sub
        End If

        ' Stops before any query, since a reversed range would select no records.
        If DTPickerFrom.Value > DTPickerTo.Value Then
            MsgBox("The FROM DATE is after the TO DATE.", _
                    MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, _
                    "Invalid data.")
            DTPickerFrom.Focus()
            Exit Sub
        End If

        ' The screen chart is redrawn before the rain check, so it shows the chosen dates even
        ' when no report is printed.
        Call ScreenChartForMonth(DTPickerFrom.Value, DTPickerTo.Value)
        If TotalRainForPeriod(CStr(DTPickerFrom.Value), CStr(DTPickerTo.Value)) = 0.0# Then
            MsgBox("There is no rain recorded for the period specified.", _
                    MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, _
                    "No rain.")
            Exit Sub
        End If

        'DataFiles is a very strange control array. For it to work with Set Database files in code
        'the value of the DATAFiles property has to be given like so :
        '    CrystalReport1.DataFiles(0) = DataBaseName '  the full path to the mdb file.
        'The normal method of setting value in an array doesn't work so, as far as Version 2.4 was concerned
        'the dbname was hard coded in from the rpt file.
        'Version 2.5 and beyond uses the construct above to reset the database file when a screen loads.
        'So we can assume the correct name is in the rpt file and hey presto, VB gets it right !!
        CrystalReport1.set_DataFiles(0, DataBaseName)
        CrystalReport1.Password = vbLf & "YOUR_REPORT_PASSWORD"

        Dim TDF, TDF1 As String

        TDF = MakeCrystalDate(DTPickerFrom.Value)
        TDF1 = MakeCrystalDate(DTPickerTo.Value)
        CrystalReport1.set_Formulas(0, "Title='" & CStr(DTPickerFrom.Value) & " to " & CStr(DTPickerTo.Value) & "'")
        CrystalReport1.set_Formulas(1, "Owner='" & Replace(Property_name, "'", "''") & "'")
        ' Crystal's "in ... to ..." range includes both end dates.
        CrystalReport1.SelectionFormula = "{Weather_Records.EventDate} in " & TDF & " to " & TDF1
        ' The day count includes both end dates. The 1st to the 31st of one month is 31 days and
        ' uses the daily report; 90 days picks weekly totals, 200 days fortnightly, and 270 or
        ' more monthly.
        If DateDiff(Microsoft.VisualBasic.DateInterval.Day, DTPickerFrom.Value, DTPickerTo.Value) + 1 < 60 Then
            CrystalReport1.ReportFileName = My.Application.Info.DirectoryPath & "\rain_for_month" & Country_in_Filename & ".rpt"
        Else
            If DateDiff(Microsoft.VisualBasic.DateInterval.Day, DTPickerFrom.Value, DTPickerTo.Value) + 1 < 180 Then
                CrystalReport1.ReportFileName = My.Application.Info.DirectoryPath & "\Week_rain_totals" & Country_in_Filename & ".rpt"
            Else
                If DateDiff(Microsoft.VisualBasic.DateInterval.Day, DTPickerFrom.Value, DTPickerTo.Value) + 1 < 270 Then
                    CrystalReport1.ReportFileName = My.Application.Info.DirectoryPath & "\Fortnight_rain_totals" & Country_in_Filename & ".rpt"
                Else
                    CrystalReport1.ReportFileName = My.Application.Info.DirectoryPath & "\month_rain_totals" & Country_in_Filename & ".rpt"
                End If
            End If
        End If

        CrystalReport1.WindowTitle = "Printable version. (" & CrystalReport1.ReportFileName & ")"
        lngResp = CrystalReport1.PrintReport()
ErrorRet:
        Cursor.Current = Cursors.Default
        ' lngResp stays 0 when an error stops the code before PrintReport, so LastErrorString is
        ' shown only for a failure reported by PrintReport itself.
        If lngResp <> 0 Then
            Beep()
            MsgBox(CrystalReport1.LastErrorString)
        End If
        Exit Sub

DisplayError:
        MsgBox(Err.Number & ". " & Err.Description)
        Resume ErrorRet
    End Sub

    Private Sub cmdPrint2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint2.Click
        Dim lngResp As Long

        ' Runs before the error handler and before the checks below. Val turns an empty selection
        ' into 0, so the chart finds no records and hides itself instead of raising an error.
        Call ScreenChartForYear(CShort(Val(cmbYears(2).Text)))

        On Error GoTo DisplayError

        If DemoSystem And Times_system_Used > MaximumDemoUses Then
            MsgBox(TrialMessage, MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Disabled")
            Exit Sub
        End If
        If Val(cmbYears(2).Text) = 0 Then
            MsgBox("The Year for the graph has not been specified.", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Missing data.")
            cmbYears(2).Focus()
            Exit Sub
        End If

        ' Covers 1 January to 31 December of the chosen year, built day first and passed through
        ' AdjustForLocale.
        If TotalRainForPeriod(CStr(AdjustForLocale("1/1/" & cmbYears(2).Text)), CStr(AdjustForLocale("31/12/" & cmbYears(2).Text))) = 0.0# Then
            MsgBox("There is no rain recorded for the period specified.", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "No rain.")
            Exit Sub
        End If

        'DataFiles is a very strange control array. For it to work with Set Database files in code
        'the value of the DATAFiles property has to be given like so :
        '    CrystalReport1.DataFiles(0) = DataBaseName '  the full path to the mdb file.
        'The normal method of setting value in an array doesn't work so, as far as Version 2.4 was concerned
        'the dbname was hard coded in from the rpt file.
        'Version 2.5 and beyond uses the construct above to reset the database file when a screen loads.
        'So we can assume the correct name is in the rpt file and hey presto, VB gets it right !!
        CrystalReport1.set_DataFiles(0, DataBaseName)
        CrystalReport1.Password = vbLf & "YOUR_REPORT_PASSWORD"

        Dim TDF, TDF1 As String

        TDF = MakeCrystalDate(AdjustForLocale("1/1/" & cmbYears(2).Text))
        TDF1 = MakeCrystalDate(AdjustForLocale("31/12/" & cmbYears(2).Text))
        CrystalReport1.set_Formulas(0, "Title='Year " & cmbYears(2).Text & "'")
        CrystalReport1.set_Formulas(1, "Owner='" & Replace(Property_name, "'", "''") & "'")
        CrystalReport1.SelectionFormula = "{Weather_Records.EventDate} in " & TDF & " to " & TDF1
        CrystalReport1.ReportFileName = My.Application.Info.DirectoryPath & "\rainfall_for_year" & Country_in_Filename & ".rpt"
        CrystalReport1.WindowTitle = "Printable version. (" & CrystalReport1.ReportFileName & ")"
        lngResp = CrystalReport1.PrintReport()
ErrorRet:
        Cursor.Current = Cursors.Default
        If lngResp <> 0 Then
            Beep()
            MsgBox(CrystalReport1.LastErrorString)
        End If
        Exit Sub

DisplayError:
        MsgBox(Err.Number & ". " & Err.Description)
        Resume ErrorRet
    End Sub

    Private Sub cmdPrint3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint3.Click
        Dim lngResp As Long

        On Error GoTo DisplayError

        If DemoSystem And Times_system_Used > MaximumDemoUses Then
            MsgBox(TrialMessage, MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Disabled")
            Exit Sub
        End If
        Call ScreenChartforAverageRainPerYear()
        If TotalRainForPeriod("", "") = 0.0# Then
            MsgBox("There are no records on file.", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "No rain.")
            Exit Sub
        End If

        'DataFiles is a very strange control array. For it to work with Set Database files in code
        'the value of the DATAFiles property has to be given like so :
        '    CrystalReport1.DataFiles(0) = DataBaseName '  the full path to the mdb file.
        'The normal method of setting value in an array doesn't work so, as far as Version 2.4 was concerned
        'the dbname was hard coded in from the rpt file.
        'Version 2.5 and beyond uses the construct above to reset the database file when a screen loads.
        'So we can assume the correct name is in the rpt file and hey presto, VB gets it right !!
        CrystalReport1.set_DataFiles(0, DataBaseName)
        CrystalReport1.Password = vbLf & "YOUR_REPORT_PASSWORD"
        ' CrystalReport1 is shared by every print button and keeps what the last one set. Reports
        ' without a title therefore clear slot 1 and the selection formula rather than inherit an
        ' earlier date range.
        CrystalReport1.set_Formulas(1, "")
        CrystalReport1.set_Formulas(0, "Owner='" & Replace(Property_name, "'", "''") & "'")
        CrystalReport1.SelectionFormula = ""
        CrystalReport1.ReportFileName = My.Application.Info.DirectoryPath & "\avg_rain_per_month" & Country_in_Filename & ".rpt"
        CrystalReport1.WindowTitle = "Printable version. (" & CrystalReport1.ReportFileName & ")"
        lngResp = CrystalReport1.PrintReport()
ErrorRet:
        Cursor.Current = Cursors.Default
        If lngResp <> 0 Then
            Beep()
            MsgBox(CrystalReport1.LastErrorString)
        End If
        Exit Sub

DisplayError:
        MsgBox(Err.Number & ". " & Err.Description)
        Resume ErrorRet
    End Sub

    Private Sub cmdPrint4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint4.Click
        Dim lngResp As Long

        If DemoSystem And Times_system_Used > MaximumDemoUses Then
            MsgBox(TrialMessage, MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Disabled")
            Exit Sub
        End If
        ' Called before On Error is set here. The routine handles its own errors, and the report
        ' is still printed after it reports no data.
        Call Accum_Days_Of_Rain()
        On Error GoTo DisplayError
        'DataFiles is a very strange control array. For it to work with Set Database files in code
        'the value of the DATAFiles property has to be given like so :
        '    CrystalReport1.DataFiles(0) = DataBaseName '  the full path to the mdb file.
        'The normal method of setting value in an array doesn't work so, as far as Version 2.4 was concerned
        'the dbname was hard coded in from the rpt file.
        'Version 2.5 and beyond uses the construct above to reset the database file when a screen loads.
        'So we can assume the correct name is in the rpt file and hey presto, VB gets it right !!
        CrystalReport1.set_DataFiles(0, DataBaseName)
        CrystalReport1.Password = vbLf & "YOUR_REPORT_PASSWORD"
        CrystalReport1.set_Formulas(1, "")
        CrystalReport1.set_Formulas(0, "Owner='" & Replace(Property_name, "'", "''") & "'")
        CrystalReport1.SelectionFormula = ""
        CrystalReport1.ReportFileName = My.Application.Info.DirectoryPath & "\times_rained_by_date" & Country_in_Filename & ".rpt"
        CrystalReport1.WindowTitle = "Printable version. (" & CrystalReport1.ReportFileName & ")"
        lngResp = CrystalReport1.PrintReport()
ErrorRet:
        Cursor.Current = Cursors.Default
        If lngResp <> 0 Then
            Beep()
            MsgBox(CrystalReport1.LastErrorString)
        End If
        Exit Sub

DisplayError:
        MsgBox(Err.Number & ". " & Err.Description)
        Resume ErrorRet
    End Sub

    ''' <summary>
    ''' Rebuilds DaysOfRainTotals as a count, per day of month and month, of the records across all
    ''' years whose rain is above zero.
    ''' </summary>
    Private Sub Accum_Days_Of_Rain()
        Dim da, da_totals As OleDb.OleDbDataAdapter
        Dim ds As DataSet
        Dim CBR As OleDb.OleDbCommandBuilder
        Dim m As String
        Dim DayRow As Int32
        Dim i As Long
        Dim rainfordate As Single

        CBR = Nothing
        Me.Cursor = Cursors.WaitCursor
        ' The loop below adds 1 to whatever each cell already holds, so it depends on this call
        ' leaving the totals at zero. Otherwise counts would grow with every print.
        Call Zero_Totals_Table()
        On Error GoTo DisplayError

        ds = New DataSet
        da = New OleDb.OleDbDataAdapter("SELECT * FROM Weather_Records", RainDB_Connectionstring)
        da.Fill(ds, "RainRecs")

        If ds.Tables("RainRecs").Rows.Count < 1 Then
            MsgBox("There is no data on file.", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "No data")
            GoTo CloseandExit
        End If

        da_totals = New OleDb.OleDbDataAdapter("SELECT * FROM DaysOfRainTotals", RainDB_Connectionstring)
        da_totals.Fill(ds, "Totals")

        For i = 0 To ds.Tables("RainRecs").Rows.Count - 1
            rainfordate = FixNull(ds.Tables("RainRecs").Rows(i).Item("Rain_mm"), True)
            If rainfordate > 0 Then
                'Get the correct column for the month.
                m = MonthName(Month(CDate(ds.Tables("RainRecs").Rows(i).Item("EventDate"))), True)

                'Get the correct row for no of days.
                DayRow = Microsoft.VisualBasic.DateAndTime.Day(CDate(ds.Tables("RainRecs").Rows(i).Item("EventDate"))) - 1
                ' The row is the day of the month less one and the column is the locale's short
                ' month name, so rain on the 15th of March adds 1 to row 14, column "Mar" in
                ' English. The Totals table must give a row for each of days 1 to 31, in that
                ' order from SELECT *, and a column for each short month name.
                ds.Tables("Totals").Rows(DayRow).Item(m) = ds.Tables("Totals").Rows(DayRow).Item(m) + 1
            End If
        Next i

        ' The command builder writes the UPDATE from the SELECT, which needs a primary key on
        ' DaysOfRainTotals. The brackets quote column names such as the month names.
        CBR = New OleDb.OleDbCommandBuilder(da_totals)
        CBR.QuotePrefix = "["
        CBR.QuoteSuffix = "]"
        da_totals.Update(ds, "Totals")
' Also reached from the no-data exit, where da_totals and CBR are still Nothing. On Error Resume
' Next lets those Dispose calls fail quietly.
CloseandExit:
        On Error Resume Next
        da.Dispose()
        da_totals.Dispose()
        ds.Dispose()
        CBR.Dispose()

        Me.Cursor = Cursors.Default
        Exit Sub

DisplayError:
        MsgBox(Err.Number & ". " & Err.Description & " (while accumulating days of rain).")
        Resume CloseandExit
        Resume Next
    End Sub

    Private Sub cmdPrint5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint5.Click
        Dim lngResp As Long

        If DemoSystem And Times_system_Used > MaximumDemoUses Then
            MsgBox(TrialMessage, MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Disabled")
            Exit Sub
        End If
        ' Rebuilds the totals for the year in cmbYears(3) before printing. Errors and an empty
        ' year are reported inside the routine, and printing still goes ahead.
        Call ClassicRainChartData()
        On Error GoTo DisplayError
        'DataFiles is a very strange control array. For it to work with Set Database files in code
        'the value of the DATAFiles property has to be given like so :
        '    CrystalReport1.DataFiles(0) = DataBaseName '  the full path to the mdb file.
        'The normal method of setting value in an array doesn't work so, as far as Version 2.4 was concerned
        'the dbname was hard coded in from the rpt file.
        'Version 2.5 and beyond uses the construct above to reset the database file when a screen loads.
        'So we can assume the correct name is in the rpt file and hey presto, VB gets it right !!
        CrystalReport1.set_DataFiles(0, DataBaseName)
        CrystalReport1.Password = vbLf & "YOUR_REPORT_PASSWORD"
        ' The year is passed only as a formula value. The selection formula is cleared so no date
        ' range from another button carries over.
        CrystalReport1.set_Formulas(0, "Year='" & cmbYears(3).Text & "'")
        CrystalReport1.set_Formulas(1, "Owner='" & Replace(Property_name, "'", "''") & "'")
        CrystalReport1.SelectionFormula = ""
        CrystalReport1.ReportFileName = My.Application.Info.DirectoryPath & "\classic_rain_chart" & Country_in_Filename & ".rpt"
        CrystalReport1.WindowTitle = "Printable version. (" & CrystalReport1.ReportFileName & ")"
        lngResp = CrystalReport1.PrintReport()
ErrorRet:
        Cursor.Current = Cursors.Default
        If lngResp <> 0 Then
            Beep()
            MsgBox(CrystalReport1.LastErrorString)
        End If
        Exit Sub

DisplayError:
        MsgBox(Err.Number & ". " & Err.Description)
        Resume ErrorRet
    End Sub

    ''' <summary>
    ''' Fills DaysOfRainTotals for one year, placing each wet day's rain in the cell for its day and
    ''' month.
    ''' </summary>
    Private Sub ClassicRainChartData()
        Dim da, da_totals As OleDb.OleDbDataAdapter
        Dim ds As DataSet
        Dim CBR As OleDb.OleDbCommandBuilder
        Dim m As String
        Dim DayRow As Int32
        Dim i As Long
        Dim rainfordate As Single

        CBR = Nothing
        Me.Cursor = Cursors.WaitCursor
        Call Zero_Totals_Table()
        On Error GoTo DisplayError

        ds = New DataSet

        SQL = "Select EventDate,Rain_mm FROM Weather_Records " & _
            "WHERE Format([EventDate],'yyyy')=?;"
        da = New OleDb.OleDbDataAdapter(SQL, RainDB_Connectionstring)
        ' OleDb binds ? parameters by position, so the name given here is not used for matching.
        ' The combo text is compared with the four-character year from Format.
        da.SelectCommand.Parameters.AddWithValue("@Year", cmbYears(3).Text)
        da.Fill(ds, "RainRecs")

        If ds.Tables("RainRecs").Rows.Count < 1 Then
            MsgBox("There is no data on file.", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "No data")
            GoTo CloseandExit
        End If

        da_totals = New OleDb.OleDbDataAdapter("SELECT * FROM DaysOfRainTotals", RainDB_Connectionstring)
        da_totals.Fill(ds, "Totals")

        For i = 0 To ds.Tables("RainRecs").Rows.Count - 1
            rainfordate = FixNull(ds.Tables("RainRecs").Rows(i).Item("Rain_mm"), True)
            If rainfordate > 0 Then
                'Get the correct column for the month.
                m = MonthName(Month(CDate(ds.Tables("RainRecs").Rows(i).Item("EventDate"))), True)

                'Get the correct row for no of days.
                DayRow = Microsoft.VisualBasic.DateAndTime.Day(CDate(ds.Tables("RainRecs").Rows(i).Item("EventDate"))) - 1
                ' Stores the day's rain amount, not a count. A second record for the same date
                ' overwrites the first instead of adding to it.
                ds.Tables("Totals").Rows(DayRow).Item(m) = ds.Tables("RainRecs").Rows(i).Item("Rain_mm")
            End If
        Next i

        CBR = New OleDb.OleDbCommandBuilder(da_totals)
        CBR.QuotePrefix = "["
        CBR.QuoteSuffix = "]"
        da_totals.Update(ds, "Totals")
CloseandExit:
        On Error Resume Next
        da.Dispose()
        da_totals.Dispose()
        ds.Dispose()
        CBR.Dispose()

        Me.Cursor = Cursors.Default
        Exit Sub

DisplayError:
        MsgBox(Err.Number & ". " & Err.Description & " (while generating data for rain chart).")
        Resume CloseandExit
    End Sub

    Private Sub cmdPrint6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint6.Click
        Dim lngResp As Long

        If DemoSystem And Times_system_Used > MaximumDemoUses Then
            MsgBox(TrialMessage, MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Disabled")
            Exit Sub
        End If
        Call DaysOfFrost()
        On Error GoTo DisplayError
        'DataFiles is a very strange control array. For it to work with Set Database files in code
        'the value of the DATAFiles property has to be given like so :
        '    CrystalReport1.DataFiles(0) = DataBaseName '  the full path to the mdb file.
        'The normal method of setting value in an array doesn't work so, as far as Version 2.4 was concerned
        'the dbname was hard coded in from the rpt file.
        'Version 2.5 and beyond uses the construct above to reset the database file when a screen loads.
        'So we can assume the correct name is in the rpt file and hey presto, VB gets it right !!
        CrystalReport1.set_DataFiles(0, DataBaseName)
        CrystalReport1.Password = vbLf & "YOUR_REPORT_PASSWORD"
        CrystalReport1.set_Formulas(1, "")
        CrystalReport1.set_Formulas(0, "Owner='" & Replace(Property_name, "'", "''") & "'")
        CrystalReport1.SelectionFormula = ""
        CrystalReport1.ReportFileName = My.Application.Info.DirectoryPath & "\times_frost_by_date" & Country_in_Filename & ".rpt"
        CrystalReport1.WindowTitle = "Printable version. (" & CrystalReport1.ReportFileName & ")"
        lngResp = CrystalReport1.PrintReport()
ErrorRet:
        Cursor.Current = Cursors.Default
        If lngResp <> 0 Then
            Beep()
            MsgBox(CrystalReport1.LastErrorString)
        End If
        Exit Sub

DisplayError:
        MsgBox(Err.Number & ". " & Err.Description)
        Resume ErrorRet
    End Sub

    ''' <summary>
    ''' Uses the same table and layout as Accum_Days_Of_Rain, but counts records marked with frost
    ''' instead of records with rain.
    ''' </summary>
    Private Sub DaysOfFrost()
        Dim da, da_totals As OleDb.OleDbDataAdapter
        Dim ds As DataSet
        Dim CBR As OleDb.OleDbCommandBuilder
        Dim m As String
        Dim DayRow As Int32
        Dim i As Long

        CBR = Nothing
        Me.Cursor = Cursors.WaitCursor
        Call Zero_Totals_Table()
        On Error GoTo DisplayError

        ds = New DataSet
        da = New OleDb.OleDbDataAdapter("SELECT * FROM Weather_Records", RainDB_Connectionstring)
        da.Fill(ds, "RainRecs")

        If ds.Tables("RainRecs").Rows.Count < 1 Then
            MsgBox("There is no data on file.", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "No data")
            GoTo CloseandExit
        End If

        da_totals = New OleDb.OleDbDataAdapter("SELECT * FROM DaysOfRainTotals", RainDB_Connectionstring)
        da_totals.Fill(ds, "Totals")

        For i = 0 To ds.Tables("RainRecs").Rows.Count - 1
            ' Null Frost values are skipped, and "y" counts the same as "Y".
            If Not IsDBNull(ds.Tables("RainRecs").Rows(i).Item("Frost")) Then
                If ds.Tables("RainRecs").Rows(i).Item("Frost").ToString.ToUpper = "Y" Then
                    'Get the correct column for the month.
                    m = MonthName(Month(CDate(ds.Tables("RainRecs").Rows(i).Item("EventDate"))), True)

                    'Get the correct row for no of days.
                    DayRow = Microsoft.VisualBasic.DateAndTime.Day(CDate(ds.Tables("RainRecs").Rows(i).Item("EventDate"))) - 1
                    ds.Tables("Totals").Rows(DayRow).Item(m) = ds.Tables("Totals").Rows(DayRow).Item(m) + 1
                End If
            End If
        Next i

        CBR = New OleDb.OleDbCommandBuilder(da_totals)
        CBR.QuotePrefix = "["
        CBR.QuoteSuffix = "]"
        da_totals.Update(ds, "Totals")
CloseandExit:
        On Error Resume Next
        da.Dispose()
        da_totals.Dispose()
        ds.Dispose()
        CBR.Dispose()

        Me.Cursor = Cursors.Default
        Exit Sub

DisplayError:
        MsgBox(Err.Number & ". " & Err.Description & " (while accumulating days of rain).")
        Resume CloseandExit
    End Sub

    Private Sub cmdQuit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdQuit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns the rain sum between two dates inclusive, or over all records when FromDate is not a
    ''' date. Errors are shown and give 0.
    ''' </summary>
    Private Function TotalRainForPeriod(ByVal FromDate As String, ByVal ToDate As String) As Single
        Dim da As OleDb.OleDbDataAdapter
        Dim ds As DataSet
        Dim Total As Single
        On Error GoTo DisplayError


        Total = 0
        ds = New DataSet

        SQL = "SELECT Sum(Weather_Records.Rain_mm) AS SumOfRain_mm From Weather_Records"
        ' When FromDate is not a date no WHERE clause is added and the sum covers the whole table.
        ' cmdPrint3 relies on this by passing empty strings.
        If IsDate(FromDate) Then
            SQL = SQL & " WHERE (((Weather_Records.EventDate)>=#" & SQLformatDate(FromDate)
            SQL = SQL & "# And (Weather_Records.EventDate)<=#" & SQLformatDate(ToDate) & "#));"
        End If

        da = New OleDb.OleDbDataAdapter(SQL, RainDB_Connectionstring)
        da.Fill(ds)
        If ds.Tables(0).Rows.Count < 1 Then
            GoTo CloseandExit ' Nothing found to add up.
        End If

        ' A sum over no matching rows still returns one row holding Null, which leaves Total at 0.
        If Not IsDBNull(ds.Tables(0).Rows(0).Item("SumOfRain_mm")) Then
            Total = ds.Tables(0).Rows(0).Item("SumOfRain_mm")
        End If

CloseandExit:
        On Error Resume Next
        ds.Dispose()
        da.Dispose()
        ' Assigned in the cleanup path so an error also returns here, giving 0 unless the sum had
        ' already been read.
        TotalRainForPeriod = Total
        Exit Function

DisplayError:
        MsgBox(Err.Number & ". " & Err.Description & " (while totalling rain for period).")
        Resume CloseandExit
    End Function

    ''' <summary>
    ''' Draws one bar per month for year Yr and sets TotalRain. The chart is hidden when the year's
    ''' total is not above zero.
    ''' </summary>
    Private Sub ScreenChartForYear(ByVal Yr As Short)
        Dim da As OleDb.OleDbDataAdapter
        Dim ds As DataSet
        Dim i As Short
        Dim MyChartdata(,) As Object

        On Error GoTo DisplayError

        ds = New DataSet
        ' Grouping by 'mm/yy' within a single year gives at most one row per month.
        SQL = "SELECT Format([EventDate],'mm/yy') AS YYMM, Sum(Weather_Records.Rain_mm) AS SumOfRain_mm1"
        SQL = SQL & " From Weather_Records Where (((Format([EventDate], 'yyyy')) = " & CStr(Yr) & "))"
        SQL = SQL & " GROUP BY Format([EventDate],'mm/yy');"

        da = New OleDb.OleDbDataAdapter(SQL, RainDB_Connectionstring)
        da.Fill(ds)

        ' Twelve rows, one per month. The "." label and empty value fill months with no records so
        ' the axis keeps its length.
        ReDim MyChartdata(11, 1)
        'set default values.
        For i = 0 To 11
            MyChartdata(i, 0) = "."
            MyChartdata(i, 1) = ""
        Next i

        TotalRain = 0
        If ds.Tables(0).Rows.Count <> 0 Then
            For i = 0 To ds.Tables(0).Rows.Count - 1
                ' Only the first 12 groups fit the array, but every group still adds to TotalRain.
                If i <= 11 Then
                    MyChartdata(i, 0) = ds.Tables(0).Rows(i).Item("YYMM")
                    MyChartdata(i, 1) = ds.Tables(0).Rows(i).Item("SumOfRain_mm1")
                End If
                TotalRain = TotalRain + FixNull(ds.Tables(0).Rows(i).Item("SumOfRain_mm1"), True)
            Next i
        End If

        If TotalRain > 0 Then
            MSChart1.Visible = True
            MSChart1.TitleText = "Rain by Month for " & CStr(Yr) & " (Total " & CStr(TotalRain) & " )"
            MSChart1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).AxisTitle.Text = "Month"
            MSChart1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisTitle.Text = "Rainfall"
            MSChart1.chartType = MSChart20Lib.VtChChartType.VtChChartType2dBar
            MSChart1.ChartData = VB6.CopyArray(MyChartdata)

        Else ' dear charting software, no data (eh ?), so no graph !
            MSChart1.Visible = False
        End If

CloseandExit:
        On Error Resume Next
        ds.Dispose()
        da.Dispose()
        Exit Sub

DisplayError:
        MsgBox(Err.Number & ". " & Err.Description & " ( while displaying Rain graph for Year.)")
        Resume CloseandExit
        Resume Next
    End Sub

    ''' <summary>
    ''' Draws one bar per record between the two dates inclusive. TotalRain must be above zero for
    ''' the chart to show, so a dry period with records still hides it.
    ''' </summary>
    Private Sub ScreenChartForMonth(ByVal FromDate As Date, ByVal ToDate As Date)
        Dim da As OleDb.OleDbDataAdapter
        Dim ds As DataSet
        Dim i As Short
        Dim MyChartdata(,) As Object
        On Error GoTo DisplayError

        ReDim MyChartdata(1, 1)
        ds = New DataSet

        SQL = "SELECT Weather_Records.EventDate, Weather_Records.Rain_mm From Weather_Records"
        SQL = SQL & " WHERE (((Weather_Records.EventDate)>=#" & SQLformatDate(FromDate)
        SQL = SQL & "# And (Weather_Records.EventDate)<=#" & SQLformatDate(ToDate) & "#));"

        da = New OleDb.OleDbDataAdapter(SQL, RainDB_Connectionstring)
        da.Fill(ds)

        TotalRain = 0
        If ds.Tables(0).Rows.Count <> 0 Then
            ' An upper bound of Rows.Count gives one more row than there are records, so a
            ' placeholder bar follows the last date on the chart.
            ReDim MyChartdata(ds.Tables(0).Rows.Count, 1)

            ' Inside this branch Rows.Count = 0 is False, which subtracts nothing, so the bound is
            ' Rows.Count. The loop also reaches the extra slot made by the ReDim above. With 5
            ' records it fills slots 0 to 5, and slot 5 keeps the "." placeholder.
            For i = 0 To ds.Tables(0).Rows.Count - (ds.Tables(0).Rows.Count = 0)
                MyChartdata(i, 0) = "."
                MyChartdata(i, 1) = ""
            Next i

            For i = 0 To ds.Tables(0).Rows.Count - 1
                If i >= 0 Then
                    MyChartdata(i, 0) = ds.Tables(0).Rows(i).Item("EventDate")
                    MyChartdata(i, 1) = ds.Tables(0).Rows(i).Item("Rain_mm")
                End If
                TotalRain = TotalRain + FixNull(ds.Tables(0).Rows(i).Item("Rain_mm"), True)
            Next i
        End If

        If TotalRain > 0 Then
            MSChart1.Visible = True
            MSChart1.TitleText = "Rain by Day for period (Total " & CStr(TotalRain) & " )"
            MSChart1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).AxisTitle.Text = "Date"
            MSChart1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisTitle.Text = "Rainfall"
            MSChart1.chartType = MSChart20Lib.VtChChartType.VtChChartType2dBar
            MSChart1.ChartData = VB6.CopyArray(MyChartdata)

        Else ' dear charting software, no data (eh ?), so no graph !
            MSChart1.Visible = False
        End If

CloseandExit:
        On Error Resume Next
        ds.Dispose()
        da.Dispose()
        Exit Sub

DisplayError:
        MsgBox(Err.Number & ". " & Err.Description & " ( while displaying Rain graph for period.)")
        Resume CloseandExit
        Resume Next
    End Sub

    ''' <summary>
    ''' Plots the average rain per group from the Total_Rain_By_Month query, with one row per group
    ''' up to twelve.
    ''' </summary>
    Private Sub ScreenChartforAverageRainPerYear()
        Dim da As OleDb.OleDbDataAdapter
        Dim ds As DataSet
        Dim i As Short
        Dim MyChartdata(,) As Object
        On Error GoTo DisplayError

        ReDim MyChartdata(11, 1)
        For i = 0 To 11
            MyChartdata(i, 0) = "."
            MyChartdata(i, 1) = 0
        Next i
        ds = New DataSet
        ' Averages each group of rows sharing the last two characters of YYMM, and INT drops the
        ' fraction, so an average of 41.7 is plotted as 41.
        SQL = "SELECT Right([YYMM],2) AS Mnth, INT(Avg(Total_Rain_By_Month.SumOfRain_mm1)) AS AvgOfRain_mm"
        SQL = SQL & " From Total_Rain_By_Month"
        SQL = SQL & " GROUP BY Right([YYMM],2);"

        da = New OleDb.OleDbDataAdapter(SQL, RainDB_Connectionstring)
        da.Fill(ds)

        TotalRain = 0
        If ds.Tables(0).Rows.Count <> 0 Then
            For i = 0 To ds.Tables(0).Rows.Count - 1
                If i <= 11 Then
                    MyChartdata(i, 0) = ds.Tables(0).Rows(i).Item("Mnth") & "/"
                    MyChartdata(i, 1) = ds.Tables(0).Rows(i).Item("AvgOfRain_mm")
                End If

                ' Adding one average per group gives the yearly figure in the title, e.g. monthly
                ' averages of 50 and 30 make 80.
                TotalRain = TotalRain + FixNull(ds.Tables(0).Rows(i).Item("AvgOfRain_mm"), True)
            Next i
        End If

        If TotalRain > 0 Then
            MSChart1.Visible = True
            MSChart1.TitleText = "All years avg. Rain by Month (Yearly Avg " & CStr(TotalRain) & " )"
            MSChart1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).AxisTitle.Text = "Month"
            MSChart1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisTitle.Text = "Rainfall"
            MSChart1.chartType = MSChart20Lib.VtChChartType.VtChChartType2dBar
            MSChart1.ChartData = VB6.CopyArray(MyChartdata)

        Else ' dear charting software, no data (eh ?), so no graph !
            MSChart1.Visible = False
        End If

CloseandExit:
        On Error Resume Next
        ds.Dispose()
        da.Dispose()
        Exit Sub

DisplayError:
        MsgBox(Err.Number & ". " & Err.Description & " ( while displaying Rain graph for Year.)")
        Resume CloseandExit
    End Sub

    Private Sub cmdChartMinTemp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChartMinTemp.Click
        Dim da As OleDb.OleDbDataAdapter
        Dim ds As DataSet
        Dim i As Short
        Dim MyChartdata(,) As Object
        Dim TotalTemp As Single

        On Error GoTo DisplayError

        ds = New DataSet

        SQL = "SELECT Weather_Records.EventDate, Weather_Records.Min_Temp From Weather_Records"
        SQL = SQL & " WHERE (((Weather_Records.EventDate)>=#" & SQLformatDate(CStr(DTPickerFrom.Value))
        SQL = SQL & "# And (Weather_Records.EventDate)<=#" & SQLformatDate(CStr(DTPickerTo.Value)) & "#));"

        da = New OleDb.OleDbDataAdapter(SQL, RainDB_Connectionstring)
        da.Fill(ds)

        If ds.Tables(0).Rows.Count <> 0 Then
            ' One chart row per record with no spare slot. Column 0 is the date label and column 1
            ' the reading.
            ReDim MyChartdata(ds.Tables(0).Rows.Count - 1, 1)

            For i = 0 To ds.Tables(0).Rows.Count - 1
                MyChartdata(i, 0) = "."
                MyChartdata(i, 1) = ""
            Next i

            TotalTemp = 0
            For i = 0 To ds.Tables(0).Rows.Count - 1
                If i >= 0 Then
                    MyChartdata(i, 0) = ds.Tables(0).Rows(i).Item("EventDate")
                    MyChartdata(i, 1) = ds.Tables(0).Rows(i).Item("Min_Temp")
                End If
                TotalTemp = TotalTemp + FixNull(ds.Tables(0).Rows(i).Item("Min_Temp"), True)
            Next i
        End If

        ' Compared with zero rather than tested for greater than zero because temperatures can be
        ' negative. A period whose readings sum to exactly zero, such as 2 and -2, still hides the
        ' chart.
        If TotalTemp <> 0 Then
            MSChart1.Visible = True
            MSChart1.TitleText = "Min temperatures by Day for period."
            MSChart1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).AxisTitle.Text = "Date"
            MSChart1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisTitle.Text = "Min.temp"
            MSChart1.chartType = MSChart20Lib.VtChChartType.VtChChartType2dLine
            MSChart1.ChartData = VB6.CopyArray(MyChartdata)
        Else ' dear charting software, no data (eh ?), so no graph !
            MSChart1.Visible = False
        End If

CloseandExit:
        On Error Resume Next
        ds.Dispose()
        da.Dispose()
        Exit Sub

DisplayError:
        MsgBox(Err.Number & ". " & Err.Description & " ( while displaying min. temps for period.)")
        Resume CloseandExit
        Resume Next
    End Sub

    Private Sub cmdChartMaxTemp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChartMaxTemp.Click
        Dim da As OleDb.OleDbDataAdapter
        Dim ds As DataSet
        Dim i As Short
        Dim MyChartdata(,) As Object
        Dim TotalTemp As Single

        On Error GoTo DisplayError

        ds = New DataSet

        SQL = "SELECT Weather_Records.EventDate, Weather_Records.Max_Temp From Weather_Records"
        SQL = SQL & " WHERE (((Weather_Records.EventDate)>=#" & SQLformatDate(CStr(DTPickerFrom.Value))
        SQL = SQL & "# And (Weather_Records.EventDate)<=#" & SQLformatDate(CStr(DTPickerTo.Value)) & "#));"

        da = New OleDb.OleDbDataAdapter(SQL, RainDB_Connectionstring)
        da.Fill(ds)

        TotalTemp = 0
        If ds.Tables(0).Rows.Count <> 0 Then
            ReDim MyChartdata(ds.Tables(0).Rows.Count - 1, 1)

            For i = 0 To ds.Tables(0).Rows.Count - 1
                MyChartdata(i, 0) = "."
                MyChartdata(i, 1) = ""
            Next i

            For i = 0 To ds.Tables(0).Rows.Count - 1
                If i >= 0 Then
                    MyChartdata(i, 0) = ds.Tables(0).Rows(i).Item("EventDate")
                    MyChartdata(i, 1) = ds.Tables(0).Rows(i).Item("Max_Temp")
                End If
                TotalTemp = TotalTemp + FixNull(ds.Tables(0).Rows(i).Item("Max_Temp"), True)
            Next i
        End If

        If TotalTemp <> 0 Then
            MSChart1.Visible = True
            MSChart1.TitleText = "Max. temperatures by Day for period."
            MSChart1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).AxisTitle.Text = "Date"
            MSChart1.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisTitle.Text = "Max.temp"
            MSChart1.chartType = MSChart20Lib.VtChChartType.VtChChartType2dLine
            MSChart1.ChartData = VB6.CopyArray(MyChartdata)
        Else ' dear charting software, no data (eh ?), so no graph !
            MSChart1.Visible = False
        End If

CloseandExit:
        On Error Resume Next
        ds.Dispose()
        da.Dispose()
        Exit Sub

DisplayError:
        MsgBox(Err.Number & ". " & Err.Description & " ( while displaying max.temps for period.)")
        Resume CloseandExit
        Resume Next
    End Sub

    Private Sub MSChart1_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MSChart1.ClickEvent
        ' Each click moves to the next chart type number. At 9 or above it returns to the 2D bar.
        If MSChart1.chartType < 9 Then
            MSChart1.chartType = MSChart1.chartType + 1 'cycle through first 9 chart styles
        Else
            MSChart1.chartType = MSChart20Lib.VtChChartType.VtChChartType2dBar 'back to bar chart
        End If
    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click
        MsgBox(Prompts(18), MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "")
        Me.Cursor = Cursors.WaitCursor
        ' The mailto: prefix hands the address to the default mail program, and 1 asks for a
        ' normally shown window.
        ShellExecute(0, "open", "mailto:" & PG_Email, "", "", 1)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Prints a report with no data preparation on this form. Only the owner formula is set.
    ''' </summary>
    Private Sub cmbTotalByMonthAndYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTotalByMonthAndYear.Click
        Dim lngResp As Long

        If DemoSystem And Times_system_Used > MaximumDemoUses Then
            MsgBox(TrialMessage, MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Disabled")
            Exit Sub
        End If

        On Error GoTo DisplayError
        'DataFiles is a very strange control array. For it to work with Set Database files in code
        'the value of the DATAFiles property has to be given like so :
        '    CrystalReport1.DataFiles(0) = DataBaseName '  the full path to the mdb file.
        'The normal method of setting value in an array doesn't work so, as far as Version 2.4 was concerned
        'the dbname was hard coded in from the rpt file.
        'Version 2.5 and beyond uses the construct above to reset the database file when a screen loads.
        'So we can assume the correct name is in the rpt file and hey presto, VB gets it right !!
        CrystalReport1.set_DataFiles(0, DataBaseName)
        CrystalReport1.Password = vbLf & "YOUR_REPORT_PASSWORD"
        CrystalReport1.set_Formulas(1, "")
        CrystalReport1.set_Formulas(0, "Owner='" & Replace(Property_name, "'", "''") & "'")
        CrystalReport1.SelectionFormula = ""
        CrystalReport1.ReportFileName = My.Application.Info.DirectoryPath & "\Rain_totals_by_month_and_year" & Country_in_Filename & ".rpt"
        CrystalReport1.WindowTitle = "Printable version. (" & CrystalReport1.ReportFileName & ")"
        lngResp = CrystalReport1.PrintReport()
ErrorRet:
        Cursor.Current = Cursors.Default
        If lngResp <> 0 Then
            Beep()
            MsgBox(CrystalReport1.LastErrorString)
        End If
        Exit Sub

DisplayError:
        MsgBox(Err.Number & ". " & Err.Description)
        Resume ErrorRet
    End Sub
End Class
