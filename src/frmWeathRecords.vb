' Shows one month of weather records in a grid and keeps each year filled with one row per day.
' The month and year combo boxes drive LoadScreenRecords, which saves pending edits, filters the
' bound table to that month's date range, and refills it. If the month is empty, it first calls
' CreateBlankRecordsForYear. SaveRecords runs before the navigation, delete and close paths, so
' grid edits reach the database before a refill or a direct SQL command. Cell handlers check
' dates, numbers and the frost flag, and the delete buttons blank a month or remove a year before
' reloading.
Imports System.Data.OleDb

Public Class frmWeathRecords
    Dim SQL As String
    Dim FromDate, ToDate As Date
    ''' <summary>
    ''' Stays False until Load has finished its first load; RowEnter returns at once while it is
    ''' False.
    ''' </summary>
    Dim FormActive As Boolean = False
    Dim Already_IN_CV_routine As Boolean = False
    ''' <summary>
    ''' Set by CreateBlankRecordsForYear. LoadScreenRecords refills only while this is False, so a
    ''' failed or skipped creation does not loop back to LoadRecs for ever.
    ''' </summary>
    Dim RecCreationError As Boolean = False

    Private Sub frmWeathRecords_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any failing step shows a message and Resume Next carries on, so the form still opens
        ' with whatever loaded.
        On Error GoTo LoadError
        Cursor.Current = Cursors.WaitCursor
        ' Column 1 is the rain column; only its header text changes, not the stored values.
        If CountryLocale = 1 Then
            Me.Weather_RecordsDGView.Columns.Item(1).HeaderText = "Rain (inches)"
        End If
        ' Must be set before any Fill or UpdateAll through the adapter.
        Weather_RecordsTableAdapter.Connection.ConnectionString = RainDB_Connectionstring
        LoadYearComboBox(cmbYears)

        ' Changing SelectedIndex raises cmbmonths_SelectedIndexChanged, which already loads this
        ' month; the next line loads it again.
        cmbMonths.SelectedIndex = Month(Today) - 1
        LoadScreenRecords(CStr(Month(Today)))
        FormActive = True
        Cursor.Current = Cursors.Default
        Exit Sub
LoadError:
        MsgBox("Error " & Err.Number & ". " & Err.Description & " (while loading Weather Records form).")
        Resume Next
    End Sub

    Private Sub frmWeathRecords_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' The grid fills the vertical space between the Graphs and Backup buttons, less a 75
        ' margin.
        Me.Weather_RecordsDGView.Height = Me.cmdBackup.Top - Me.cmdGraphs.Top - 75
        Dim TotalWidth As Long = 0
        TotalWidth = DataGridViewTextBoxColumn1.Width + DataGridViewTextBoxColumn2.Width + DataGridViewTextBoxColumn3.Width + DataGridViewTextBoxColumn4.Width + DataGridViewTextBoxColumn5.Width
        ' The last column takes the leftover width; e.g. a grid 800 wide with the other five
        ' columns totalling 500 gives it 235.
        DataGridViewTextBoxColumn6.Width = Weather_RecordsDGView.Width - TotalWidth - 65
    End Sub

    Private Sub LoadScreenRecords(ByVal Mth As String)
        On Error GoTo LoadError
        ' Pending grid edits are written first so the Fill below does not work over unsaved rows.
        SaveRecords()
        ' Mth is "0" when no month is selected (SelectedIndex -1 plus 1), so nothing is loaded.
        If Val(Mth) = 0 Then
            Exit Sub
        End If
        If Val(cmbYears.Text) = 0 Then
            cmbYears.Text = CStr(Year(Today))
        End If
        FromDate = AdjustForLocale("01/" & Mth & "/" & Me.cmbYears.Text)
        ' The last day comes from DaysInMonth; e.g. month "2" of 2024 gives 29, so the range ends
        ' on 29/2/2024.
        ToDate = AdjustForLocale(DateTime.DaysInMonth(CInt(Me.cmbYears.Text), CInt(Mth)) & "/" & Mth & "/" & Me.cmbYears.Text)
        ' Both ends are inclusive and use # date delimiters, matching the filter syntax for date
        ' columns.
        Dim FilterString As String = "EventDate >= #" & SQLformatDate(CStr(FromDate)) & "# "
        FilterString = FilterString & " AND EventDate <= #" & SQLformatDate(CStr(ToDate)) & "#"

LoadRecs:
        ' The filter is applied by the binding source, so the grid shows only the chosen month of
        ' the filled table.
        Weather_RecordsBindingSource.Filter = FilterString
        Weather_RecordsBindingSource.Sort = "EventDate"
        Weather_RecordsTableAdapter.Fill(Me.RainDataSet.Weather_Records)

        ' Count is taken after filtering, so it counts only this month's rows.
        If Weather_RecordsBindingSource.Count < 1 Then  'No records create blank records for all months in Year.
            CreateBlankRecordsForYear(cmbYears.Text)
            If Not RecCreationError Then
                GoTo LoadRecs
            End If
        End If
        Exit Sub
' Unlike Load, this handler stops the method rather than resuming.
LoadError:
        MsgBox("Error " & Err.Number & ". " & Err.Description & " (while loading screen Records).")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Adds an empty row for every day of Yr (365 or 366) not yet on file and writes them in one Update.
    ''' </summary>
    Private Sub CreateBlankRecordsForYear(ByVal Yr As String)
        ' Starts as Nothing so the cleanup at CloseRS still runs on the early exit; its Dispose
        ' error there is ignored.
        Dim myCmd As OleDbCommandBuilder = Nothing
        On Error GoTo CreateError
        SaveRecords()
        ' Cleared on each call so an earlier failure does not stop a later refill.
        RecCreationError = False
        Dim da As OleDbDataAdapter
        Dim ds As New DataSet
        Dim dr As DataRow

        ' CInt(Yr) throws for non-numeric text, which sends control to CreateError.
        SQL = "SELECT * FROM Weather_Records WHERE format(Weather_Records.EventDate,'yyyy')=" & CInt(Yr) & ";"
        da = New OleDbDataAdapter(SQL, RainDB_Connectionstring)
        da.Fill(ds)
        If ds.Tables(0).Rows.Count = 0 Then
            'No existing records for year.
        Else
            ' More than 360 rows counts as already created; the flag stops the caller from jumping
            ' back to LoadRecs.
            If ds.Tables(0).Rows.Count > 360 Then
                'Too many records.
                RecCreationError = True
                GoTo CloseRS
            End If
        End If
        For month As Short = 1 To 12  'Month loop
            For day As Short = 1 To Date.DaysInMonth(CInt(Yr), month)
                'Day Loop
                dr = ds.Tables(0).NewRow
                dr("EventDate") = AdjustForLocale(day & "/" & month & "/" & Yr)
                ' A date is added only when no row with it is in the table, including rows added
                ' earlier in this loop; e.g. a leap year with 100 days on file gains 266 rows.
                If ds.Tables(0).Select("EventDate = #" & SQLformatDate(dr("EventDate")) & "#").Length = 0 Then ds.Tables(0).Rows.Add(dr)
            Next day
        Next month
        ' The builder derives the insert command from the SELECT; the brackets quote column names.
        myCmd = New OleDbCommandBuilder(da)
        myCmd.QuotePrefix = "["
        myCmd.QuoteSuffix = "]"
        da.Update(ds)
CloseRS:
        ' Errors are ignored during cleanup, for example disposing myCmd when it is still Nothing.
        On Error Resume Next
        dr = Nothing
        ds.Dispose()
        da.Dispose()
        myCmd.Dispose()
        Exit Sub
CreateError:
        If Err.Number = 3022 Then
            'Duplicate primary key - ignore and resume.
            Resume Next
        End If
        MsgBox("Error " & Err.Number & ". " & Err.Description & " (while creating blank records for a Year).")
        ' Stops LoadScreenRecords from refilling and calling this method again.
        RecCreationError = True
        Resume CloseRS
    End Sub

    Private Sub cmbmonths_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbMonths.SelectedIndexChanged
        ' SelectedIndex 0 to 11 maps to month numbers 1 to 12.
        LoadScreenRecords(CStr(Me.cmbMonths.SelectedIndex + 1))
    End Sub

    Private Sub cmbYears_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbYears.SelectedIndexChanged
        ' Reloads only when the year is numeric and a month is chosen; otherwise it would fall
        ' back to the current year.
        If Val(Me.cmbYears.Text) <> 0 And Me.cmbMonths.SelectedIndex <> -1 Then LoadScreenRecords(CStr(Me.cmbMonths.SelectedIndex + 1))
    End Sub

    Private Sub cmbYears_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbYears.Leave
        SaveRecords()
        If Val(cmbYears.Text) = 0 Then
            MsgBox("You must enter a year in the format YYYY.", MsgBoxStyle.Exclamation, "Invalid data.")
            cmbYears.Focus()
            Exit Sub
        End If
        ' Years before 1900 or after the current year are refused, and focus returns to the box.
        If Val(cmbYears.Text) < 1900 Or Val(cmbYears.Text) > Year(Today) Then
            MsgBox("The years allowed are 1900 to the current year.", MsgBoxStyle.Exclamation, "Invalid data.")
            cmbYears.Focus()
            Exit Sub
        End If
        ' Creates the whole year's blank days before loading the selected month.
        CreateBlankRecordsForYear(cmbYears.Text)
        LoadScreenRecords(CStr(Me.cmbMonths.SelectedIndex + 1))
    End Sub


    Private Sub cmdFirstMonth_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFirstMonth.Click
        On Error GoTo FirstMthError
        SaveRecords()
        Dim da As OleDbDataAdapter
        Dim ds As New DataSet
        ' Rows are ordered by date, so row 0 holds the earliest record on file.
        SQL = "Select * FROM Weather_Records ORDER BY EventDate"
        da = New OleDbDataAdapter(SQL, RainDB_Connectionstring)
        da.Fill(ds)
        If ds.Tables(0).Rows.Count > 0 Then
            Me.cmbYears.Text = CStr(Year(CDate(ds.Tables(0).Rows(0).Item("EventDate"))))
            Me.cmbMonths.SelectedIndex = Month(CDate(ds.Tables(0).Rows(0).Item("EventDate"))) - 1
            ' Loads explicitly, since the combo box changes above raise no event when the values
            ' do not change.
            LoadScreenRecords(CStr(Month(CDate(ds.Tables(0).Rows(0).Item("EventDate")))))
        End If
LoadScreenRecords_FMonth:
        ' Disposal errors are ignored; the handler also resumes here after showing its message.
        On Error Resume Next
        ds.Dispose()
        da.Dispose()
        Exit Sub
FirstMthError:
        MsgBox("Error " & Err.Number & ". " & Err.Description & " (while accessing first month).")
        Resume LoadScreenRecords_FMonth
    End Sub

    Private Sub cmdDeleteMonth_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeleteMonth.Click
        If MsgBox("Confirm you want to delete weather records currently shown on the screen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Confirm?") <> MsgBoxResult.Yes Then
            Exit Sub
        End If
        Dim MonthNo As String
        On Error GoTo DeleteMonthError
        MonthNo = CStr(Me.cmbMonths.SelectedIndex + 1)
        ' Builds "mmyyyy"; e.g. March 2024 gives "03" & "2024" = "032024", so the same month of
        ' another century is left alone. Year text shorter than 4 characters makes Substring fail
        ' into the handler.
        If Len(MonthNo) = 1 Then
            MonthNo = "0" & MonthNo
        End If
        ' Single quotes are doubled so the year text cannot end the SQL string literal.
        MonthNo = MonthNo & Me.cmbYears.Text.Substring(0, 4).Replace("'", "''")
        ' Rows are kept and only their values are zeroed or emptied, so the month still has one
        ' row per day.
        SQL = "Update Weather_Records SET Rain_mm=0, Min_Temp=0, Max_Temp=0, Frost='', General_comments='' "
        SQL = SQL & " WHERE Format([EventDate],'mmyyyy') = '" & MonthNo & "'"
        Execute_OLEDB_Command(RainDB_Connectionstring, SQL)
        Pause(2)
        LoadScreenRecords(CStr(Me.cmbMonths.SelectedIndex + 1))
DeleteMonthEXIT:
        On Error Resume Next
        Exit Sub
DeleteMonthError:
        MsgBox("Error " & Err.Number & ". " & Err.Description & " (while deleting records).")
        Resume DeleteMonthEXIT
    End Sub

    Private Sub cmdDeleteYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteYear.Click
        Dim strYear As String
        Dim NumRecsDeleted As Integer
        ' Prompts again until the answer is blank, which means cancel, or exactly four digits.
        Do
            strYear = InputBox("Enter the Year for wish records are to be deleted (YYYY)", "Year?", "")
        Loop Until strYear = "" Or (Len(strYear) = 4 And strYear Like "####")
        If strYear = "" Then Exit Sub
        If MsgBox("Confirm you wish to delete all rain records for " & strYear, MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Delete?") <> MsgBoxResult.Yes Then
            Exit Sub
        End If
        ' Access date literals read as month/day/year, so 01/01 to 12/31 covers the whole year.
        SQL = "Delete * From Weather_Records WHERE EventDate >= #01/01/" & strYear & "# and EventDate <= #12/31/" & strYear & "#"
        ' Execute_OLEDB_Command returns the number of rows affected, which is reported as days
        ' deleted.
        NumRecsDeleted = Execute_OLEDB_Command(RainDB_Connectionstring, SQL)
        MsgBox(NumRecsDeleted & " days have been deleted.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Done.")
        Pause(1)
        ' Refreshes the year list, then the First Month button jumps to the earliest month still
        ' on file.
        LoadYearComboBox(cmbYears)
        Me.cmdFirstMonth.PerformClick()
    End Sub

    Private Sub Weather_RecordsDGView_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Weather_RecordsDGView.CellValueChanged
        Dim ColIdx As Integer = e.ColumnIndex
        Select Case ColIdx
            Case 4

        End Select

    End Sub

    Private Sub Weather_RecordsDGView_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Weather_RecordsDGView.RowEnter
        On Error GoTo RowEnterError
        If FormActive = False Then
            Exit Sub
        End If
        Dim RowIdx As Integer = e.RowIndex
        Dim RecID As Object = Weather_RecordsDGView.Rows(RowIdx).Cells(2).Value
        Exit Sub
RowEnterError:
        MsgBox("Error " & Err.Number & ". " & Err.Description & " (when executing Weather_RecordsDGview_RowEnter).")
    End Sub

    Private Sub Weather_RecordsDGView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Weather_RecordsDGView.CellEndEdit
        ' Clears any error text left on the row once editing of a cell ends.
        Weather_RecordsDGView.Rows(e.RowIndex).ErrorText = String.Empty
    End Sub

    Private Sub Weather_RecordsDGView_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles Weather_RecordsDGView.CellValidating
        On Error GoTo CellValidateError
        Weather_RecordsDGView.Rows(e.RowIndex).ErrorText = ""
        Dim ErrorMessage As String
        Dim FieldName As String
        ' Checks by bound field name rather than column position, so reordering columns does not
        ' change which rule applies.
        FieldName = Weather_RecordsDGView.Columns(e.ColumnIndex).DataPropertyName
        Select Case FieldName
            Case "EventDate"
                ' Cancelling keeps the user in the cell until a parseable date is entered.
                If String.IsNullOrEmpty(e.FormattedValue.ToString()) Or Not IsDate(e.FormattedValue.ToString()) Then
                    ErrorMessage = "The date entered is not valid"
                    MsgBox(ErrorMessage)
                    e.Cancel = True
                    Exit Sub
                End If
            Case "Rain_mm", "Min_Temp", "Max_Temp"
                ' Blank is allowed; e.g. "12.5" passes and "abc" is refused.
                If e.FormattedValue.ToString() <> "" And Not IsNumeric(e.FormattedValue.ToString()) Then
                    ErrorMessage = "A numeric is required in this column."
                    MsgBox(ErrorMessage)
                    e.Cancel = True
                    Exit Sub
                End If
            Case "Frost"
                If Not String.IsNullOrEmpty(e.FormattedValue.ToString()) Then
                    'Data has been entered.
                    If e.FormattedValue.ToString().ToUpper <> "Y" And e.FormattedValue.ToString().ToUpper <> " " Then
                        ErrorMessage = "Enter Y in this column if a frost occured."
                        MsgBox(ErrorMessage)
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
        End Select
        Exit Sub
CellValidateError:
        ' The edit is not cancelled here, so the value is accepted after the message.
        MsgBox(Err.Number & ". " & Err.Description & " (Before column update.)")
    End Sub

    Private Sub Weather_RecordsDGView_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles Weather_RecordsDGView.DataError
        ' Mono parses the typed text before CellValidating runs: a blank clears the cell, other text
        ' is refused with the message that CellValidating gives.
        If Trim(CStr(Weather_RecordsDGView.CurrentCell.EditedFormattedValue)) = "" Then
            ' Cancelling the edit and then storing DBNull turns a blank entry into an empty value
            ' instead of a refusal.
            Weather_RecordsDGView.CancelEdit()
            Weather_RecordsDGView.CurrentCell.Value = DBNull.Value
        Else
            MsgBox("A numeric is required in this column.")
        End If
    End Sub

    Private Sub cmdBackup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBackup.Click
        SaveRecords()
        ' Closing raises FormClosing, which saves again, before the backup dialog opens.
        Me.Close()
        frmBackup.ShowDialog()
        frmBackup.Dispose()
    End Sub

    Private Sub SaveRecords()
        ' The order matters: Validate commits the current cell, EndEdit pushes it into the data
        ' row, and UpdateAll then writes the added, changed and deleted rows.
        Me.Validate()
        Me.Weather_RecordsBindingSource.EndEdit()
        Me.TableAdapterManager.UpdateAll(Me.RainDataSet)
    End Sub

    Private Sub cmdGraphs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGraphs.Click
        SaveRecords()
        frmGraphs.ShowDialog()
        frmGraphs.Dispose()
    End Sub

    Private Sub frmWeathRecords_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Each close path, including Quit and Backup, passes through here, so edits are saved on
        ' close.
        SaveRecords()
    End Sub

    Private Sub cmdQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuit.Click
        Me.Close()
    End Sub

End Class
