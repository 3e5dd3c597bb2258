Option Strict On
Imports System.Data.OleDb

Module Module5
  ''' <summary>
  ''' Replaces the saved query strQryName with strSQL by dropping it and creating it again. Returns
  ''' True only when the create step succeeds.
  ''' </summary>
  Public Function CreateQueryNew(ByVal ConnStr As String, ByVal strSQL As String, ByVal strQryName As String) As Boolean
    ' Create a query in Access
    On Error GoTo errLbl
    Dim objOLECmdText As OleDbCommand
    Dim objOLEConnection As OleDbConnection
    Dim LineNo As Short

    CreateQueryNew = False

    objOLEConnection = New OleDbConnection(ConnStr)
    objOLEConnection.Open()

    objOLECmdText = New OleDbCommand
    objOLECmdText.Connection = objOLEConnection

    ' LineNo marks the running step so the handler can tell a failed drop from a failed create.
    LineNo = 10
    objOLECmdText.CommandText = "DROP VIEW " & strQryName
    objOLECmdText.ExecuteNonQuery()
resumeLbl:

    LineNo = 20
    strSQL = "CREATE PROC " & strQryName & " AS " & strSQL
    objOLECmdText.CommandText = strSQL
    objOLECmdText.ExecuteNonQuery()

    CreateQueryNew = True

exitLbl:
    ' Cleanup ignores errors, so it still runs when Open failed and the command was never created.
    On Error Resume Next

    objOLECmdText.Connection.Close()   ' Possibly un-necessary
    objOLECmdText.Dispose()
    objOLEConnection.Close()
    objOLEConnection.Dispose()         ' Possibly un-necessary
    Exit Function

errLbl:
    ' Error 5 during the drop is taken to mean the query does not exist yet, so creation still
    ' goes ahead. Any other error, or any error while creating, shows a message and returns False.
    If Err.Number = 5 And LineNo = 10 Then  ' if this Query didn't exist
      ' so moving on to create it
      Resume resumeLbl
    Else
      MsgBox(CStr(Err.Number) & ". " & Err.Description() & _
      " (while creating a Query named " & strQryName & ").")
      CreateQueryNew = False
      Resume exitLbl
    End If
  End Function

  Public Function Execute_OLEDB_Command_old(ByVal connectionString As String, ByVal SQL As String) As Long
    ' Function to create a connection to, and run a SQL query on, the database.
    ' It returns the number of rows affected by the query. For eample,
    ' Execute_OLEDB_Command(constRainDB, "UPDATE " & constRainRecsTable & _
    '  " SET Comments = ''" & vbTAB & vbTAB & vbTAB & vbTAB & vbTAB & _
    '  "-- 30 days not assigned to days' Record Groups. Needs to be done.'" & vbCr & _
    '  " WHERE date > DateAdd(""d"", -30, now());", "Test of UPDATE command")

    On Error GoTo errLbl

    Dim objOleDbCmd As OleDbCommand
    Dim objOleDbConnection As OleDbConnection = New OleDbConnection(connectionString)
    objOleDbCmd = New OleDbCommand(SQL, objOleDbConnection)

    objOleDbConnection.Open()
    Dim lngNumberOfRowsAffected As Long = objOleDbCmd.ExecuteNonQuery

resumeLbl:
    On Error Resume Next
    Execute_OLEDB_Command_old = lngNumberOfRowsAffected

exitLbl:
    objOleDbCmd.Connection.Close()   ' Possibly un-necessary
    objOleDbCmd.Dispose()
    objOleDbConnection.Close()
    objOleDbConnection.Dispose()         ' Possibly un-necessary

    Exit Function
errLbl:
    ' Note: Access may not handle a SELECT via OLEDB

    MsgBox(CStr(Err.Number) & ". " & Err.Description() & _
    " (while executing OLEDB command).")
    ' -999 marks failure; ExecuteNonQuery itself returns only row counts or -1.
    lngNumberOfRowsAffected = -999
    Resume resumeLbl
  End Function
  Public Function Execute_OLEDB_Command(ByVal connectionString As String, ByVal SQL As String) As Long
    ' Function to create a connection to, and run a SQL query on, the database.
    ' It returns the number of rows affected by the query. For eample,
    ' Execute_OLEDB_Command(constRainDB, "UPDATE " & constRainRecsTable & _
    '  " SET Comments = ''" & vbTAB & vbTAB & vbTAB & vbTAB & vbTAB & _
    '  "-- 30 days not assigned to days' Record Groups. Needs to be done.'" & vbCr & _
    '  " WHERE date > DateAdd(""d"", -30, now());", "Test of UPDATE command")

    Dim objOleDbCmd As OleDbCommand
    Dim objOleDbConnection As OleDbConnection = New OleDbConnection(connectionString)
    objOleDbCmd = New OleDbCommand(SQL, objOleDbConnection)

    Try
      objOleDbConnection.Open()
      ' ExecuteNonQuery gives -1 for statements other than INSERT, UPDATE and DELETE.
      Execute_OLEDB_Command = objOleDbCmd.ExecuteNonQuery
    Catch ex As Exception ' Note: Access may not handle a SELECT via OLEDB
      MsgBox(ex.Message & " (while executing OLEDB command).")
      Execute_OLEDB_Command = -999
    Finally
      objOleDbCmd.Connection.Close()   ' Possibly un-necessary
      objOleDbCmd.Dispose()
      objOleDbConnection.Close()
      objOleDbConnection.Dispose()         ' Possibly un-necessary
    End Try
  End Function
End Module
