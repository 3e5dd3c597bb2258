' Stand-in for the Jet OLE DB provider (System.Data.OleDb), which Mono does not implement.
' It is not the real provider: it hands the work to SQLite through Mono.Data.Sqlite. The .mdb
' file is an SQLite database, and the Jet SQL the program sends is rewritten into SQLite SQL.
' Dates are stored as text 'yyyy-MM-dd HH:mm:ss' (as Mono.Data.Sqlite writes them), so text
' comparison and sorting of dates is right. Only the members the program uses are here.

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Imitates the OleDb classes the program calls, on top of an SQLite connection. A command
    ''' rewrites its Jet SQL through JetSql.Translate and binds its ? parameters by position into an
    ''' SQLite command. That command runs on the connection opened from the Data Source path. The
    ''' adapter and the command builder let DataAdapter updates get generated INSERT, UPDATE and
    ''' DELETE commands. Format, Right and Int are registered as SQLite functions when the
    ''' connection class is first used.
    ''' </summary>
    Public Enum OleDbType
        SmallInt = 2
        [Integer] = 3
        [Single] = 4
        [Date] = 7
        WChar = 130
        VarWChar = 202
    End Enum

    Public Class OleDbException
        Inherits System.Data.Common.DbException
        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class OleDbConnection
        Inherits System.Data.Common.DbConnection
        Friend Sq As Mono.Data.Sqlite.SqliteConnection

        Shared Sub New()
            Mono.Data.Sqlite.SqliteFunction.RegisterFunction(GetType(JetFormat))
            Mono.Data.Sqlite.SqliteFunction.RegisterFunction(GetType(JetRight))
            Mono.Data.Sqlite.SqliteFunction.RegisterFunction(GetType(JetInt))
        End Sub
        Public Sub New()
        End Sub
        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String = ""
        Public Overrides ReadOnly Property Database As String = ""
        ''' <summary>
        ''' DataSource stays empty here, like Database and ServerVersion, whereas the real
        ''' connection reports the Data Source of its connection string.
        ''' </summary>
        Public Overrides ReadOnly Property DataSource As String = ""
        Public Overrides ReadOnly Property ServerVersion As String = ""
        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(Sq Is Nothing, ConnectionState.Closed, Sq.State)
            End Get
        End Property

        ' Opens the Data Source of the Jet connection string; the password is ignored.
        Public Overrides Sub Open()
            Dim b As New System.Data.Common.DbConnectionStringBuilder()
            b.ConnectionString = ConnectionString
            Dim path As String = CStr(b("Data Source")).Replace("\", "/")
            If Not System.IO.File.Exists(path) Then Throw New OleDbException("Could not find file '" & path & "'.")
            Sq = New Mono.Data.Sqlite.SqliteConnection("Data Source=" & path)
            Sq.Open()
        End Sub
        Public Overrides Sub Close()
            If Sq IsNot Nothing Then Sq.Dispose()
            Sq = Nothing
        End Sub
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub
        Public Overrides Sub ChangeDatabase(databaseName As String)
            Throw New NotSupportedException()
        End Sub
        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As System.Data.Common.DbTransaction
            ' Transactions are refused here, whereas the real OleDbConnection starts one on the
            ' database.
            Throw New NotSupportedException()
        End Function
        Protected Overrides Function CreateDbCommand() As System.Data.Common.DbCommand
            Return New OleDbCommand("", Me)
        End Function
    End Class

    Public Class OleDbCommand
        Inherits System.Data.Common.DbCommand
        Private ReadOnly Params As New OleDbParameterCollection()

        Public Sub New()
        End Sub
        Public Sub New(sql As String, connection As OleDbConnection)
            CommandText = sql
            DbConnection = connection
        End Sub

        Public Overrides Property CommandText As String = ""
        Public Overrides Property CommandTimeout As Integer
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource
        Protected Overrides Property DbConnection As System.Data.Common.DbConnection
        Protected Overrides Property DbTransaction As System.Data.Common.DbTransaction
        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return Params
            End Get
        End Property
        Protected Overrides ReadOnly Property DbParameterCollection As System.Data.Common.DbParameterCollection
            Get
                Return Params
            End Get
        End Property

        Public Overrides Function ExecuteNonQuery() As Integer
            Using c = ToSqlite()
                Return c.ExecuteNonQuery()
            End Using
        End Function
        Public Overrides Function ExecuteScalar() As Object
            Using c = ToSqlite()
                Return c.ExecuteScalar()
            End Using
        End Function
        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As System.Data.Common.DbDataReader
            ' Disposing the SQLite command with its reader open leaves the reader to dispose it when
            ' it closes; otherwise its statement is never finalized and the file stays open.
            Using c = ToSqlite()
                Return c.ExecuteReader(behavior)
            End Using
        End Function
        Public Overrides Sub Cancel()
        End Sub
        Public Overrides Sub Prepare()
        End Sub
        Protected Overrides Function CreateDbParameter() As System.Data.Common.DbParameter
            Return New OleDbParameter()
        End Function

        ' The SQLite command for this one: Jet SQL rewritten, ? parameters bound by position.
        Private Function ToSqlite() As Mono.Data.Sqlite.SqliteCommand
            Dim c As New Mono.Data.Sqlite.SqliteCommand(JetSql.Translate(CommandText), CType(DbConnection, OleDbConnection).Sq)
            For Each p As OleDbParameter In Params
                Dim v As Object = p.Value
                ' The real provider passes a Date parameter as a date; here it becomes the same
                ' text as stored dates, so comparisons and sorts against stored values still
                ' agree.
                If TypeOf v Is Date Then v = JetSql.DateText(CDate(v))
                c.Parameters.Add(New Mono.Data.Sqlite.SqliteParameter() With {.Value = v})
            Next
            Return c
        End Function
    End Class

    Public Class OleDbParameter
        Inherits System.Data.Common.DbParameter

        Public Sub New()
        End Sub
        ' The OleDbType is not needed: SQLite keeps each value with the type it is given.
        Public Sub New(name As String, dataType As OleDbType, size As Integer, sourceColumn As String)
            ParameterName = name
            Me.Size = size
            Me.SourceColumn = sourceColumn
        End Sub

        Public Overrides Property DbType As DbType
        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property ParameterName As String = ""
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String = ""
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value As Object
        Public Overrides Sub ResetDbType()
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Inherits System.Data.Common.DbParameterCollection
        Private ReadOnly L As New System.Collections.ArrayList()

        Public Overloads Function Add(p As OleDbParameter) As OleDbParameter
            L.Add(p)
            Return p
        End Function
        Public Function AddWithValue(name As String, value As Object) As OleDbParameter
            Return Add(New OleDbParameter() With {.ParameterName = name, .Value = value})
        End Function

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return L.Count
            End Get
        End Property
        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return L.SyncRoot
            End Get
        End Property
        Public Overloads Overrides Function Add(value As Object) As Integer
            Return L.Add(value)
        End Function
        Public Overrides Sub AddRange(values As Array)
            L.AddRange(values)
        End Sub
        Public Overrides Sub Clear()
            L.Clear()
        End Sub
        Public Overrides Function Contains(value As Object) As Boolean
            Return L.Contains(value)
        End Function
        Public Overrides Function Contains(value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function
        Public Overrides Sub CopyTo(array As Array, index As Integer)
            L.CopyTo(array, index)
        End Sub
        Public Overrides Function GetEnumerator() As IEnumerator
            Return L.GetEnumerator()
        End Function
        Protected Overrides Function GetParameter(index As Integer) As System.Data.Common.DbParameter
            Return CType(L(index), System.Data.Common.DbParameter)
        End Function
        Protected Overrides Function GetParameter(parameterName As String) As System.Data.Common.DbParameter
            Return GetParameter(IndexOf(parameterName))
        End Function
        Public Overrides Function IndexOf(value As Object) As Integer
            Return L.IndexOf(value)
        End Function
        Public Overrides Function IndexOf(parameterName As String) As Integer
            For i = 0 To L.Count - 1
                If CType(L(i), OleDbParameter).ParameterName = parameterName Then Return i
            Next
            Return -1
        End Function
        Public Overrides Sub Insert(index As Integer, value As Object)
            L.Insert(index, value)
        End Sub
        Public Overrides Sub Remove(value As Object)
            L.Remove(value)
        End Sub
        Public Overrides Sub RemoveAt(index As Integer)
            L.RemoveAt(index)
        End Sub
        Public Overrides Sub RemoveAt(parameterName As String)
            L.RemoveAt(IndexOf(parameterName))
        End Sub
        Protected Overrides Sub SetParameter(index As Integer, value As System.Data.Common.DbParameter)
            L(index) = value
        End Sub
        Protected Overrides Sub SetParameter(parameterName As String, value As System.Data.Common.DbParameter)
            L(IndexOf(parameterName)) = value
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Inherits System.Data.Common.DbDataAdapter
        Friend Builder As OleDbCommandBuilder

        Public Sub New()
        End Sub
        Public Sub New(sql As String, connectionString As String)
            SelectCommand = New OleDbCommand(sql, New OleDbConnection(connectionString))
        End Sub

        Public Shadows Property SelectCommand As OleDbCommand
            Get
                Return CType(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property
        Public Shadows Property UpdateCommand As OleDbCommand
            Get
                Return CType(MyBase.UpdateCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.UpdateCommand = value
            End Set
        End Property

        ' Lets the command builder supply the INSERT/UPDATE/DELETE that a row needs.
        Protected Overrides Sub OnRowUpdating(value As System.Data.Common.RowUpdatingEventArgs)
            ' Unlike the real adapter, this raises no RowUpdating event; it only lets an attached
            ' builder fill in the command that the row needs.
            If Builder IsNot Nothing Then Builder.Supply(value)
        End Sub
    End Class

    Public Class OleDbCommandBuilder
        Inherits System.Data.Common.DbCommandBuilder

        Public Sub New(adapter As OleDbDataAdapter)
            DataAdapter = adapter
        End Sub

        Friend Sub Supply(e As System.Data.Common.RowUpdatingEventArgs)
            RowUpdatingHandler(e)
        End Sub
        ' Called once when the adapter is attached and once when it is detached.
        Protected Overrides Sub SetRowUpdatingHandler(adapter As System.Data.Common.DbDataAdapter)
            Dim a As OleDbDataAdapter = CType(adapter, OleDbDataAdapter)
            a.Builder = If(a.Builder Is Me, Nothing, Me)
        End Sub
        Protected Overrides Sub ApplyParameterInfo(parameter As System.Data.Common.DbParameter, row As DataRow, statementType As StatementType, whereClause As Boolean)
        End Sub
        Protected Overrides Function GetParameterName(parameterOrdinal As Integer) As String
            Return "p" & parameterOrdinal
        End Function
        Protected Overrides Function GetParameterName(parameterName As String) As String
            Return parameterName
        End Function
        Protected Overrides Function GetParameterPlaceholder(parameterOrdinal As Integer) As String
            Return "?"
        End Function
    End Class

    ' Rewrites the Jet SQL the program uses into SQLite SQL.
    Friend Module JetSql
        Private ReadOnly Inv As System.Globalization.CultureInfo = System.Globalization.CultureInfo.InvariantCulture
        Private Const Opt As System.Text.RegularExpressions.RegexOptions = System.Text.RegularExpressions.RegexOptions.IgnoreCase

        Function DateText(d As Date) As String
            Return d.ToString("yyyy-MM-dd HH:mm:ss", Inv)
        End Function

        ''' <summary>
        ''' The real provider hands the SQL to Jet as written; here only these rewrites are made, in
        ''' this order, and any other Jet-only syntax reaches SQLite unchanged.
        ''' </summary>
        Function Translate(sql As String) As String
            Dim R As Func(Of String, String, String, String) = Function(s, find, repl) System.Text.RegularExpressions.Regex.Replace(s, find, repl, Opt)
            sql = R(sql, "^\s*DELETE\s+\*\s+FROM\b", "DELETE FROM")
            ' A saved query (CREATE PROC) becomes a view, which later SELECTs read like a table.
            sql = R(sql, "^\s*CREATE\s+PROC(EDURE)?\b", "CREATE VIEW")
            ' #m/d/yyyy# date literals become the stored date text.
            sql = System.Text.RegularExpressions.Regex.Replace(sql, "#(\d{1,2})/(\d{1,2})/(\d{4})#",
                Function(m) "'" & DateText(New Date(CInt(m.Groups(3).Value), CInt(m.Groups(1).Value), CInt(m.Groups(2).Value))) & "'")
            ' Format(...) gives text, so a bare number it is compared with becomes text too.
            sql = R(sql, "(\bFormat\s*\([^()]*\)[\s)]*=\s*)(\d+)\b", "$1'$2'")
            ' RIGHT is an SQLite keyword (RIGHT JOIN); quoted, it names the function below.
            sql = R(sql, "\bRight\s*\(", """Right""(")
            Return sql
        End Function
    End Module

    ' Access's Format(date, 'yyyy' | 'mm/yy' | 'mmyy' | 'yy/mm'): mm is the month.
    <Mono.Data.Sqlite.SqliteFunction(Name:="Format", Arguments:=2, FuncType:=Mono.Data.Sqlite.FunctionType.Scalar)>
    Friend Class JetFormat
        Inherits Mono.Data.Sqlite.SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            If TypeOf args(0) Is DBNull Then Return DBNull.Value
            Dim inv = System.Globalization.CultureInfo.InvariantCulture
            ' Every m in the pattern becomes .NET's month letter M, so 'yy/mm' is read as 'yy/MM',
            ' giving two-digit year, slash, two-digit month. Where Access reads mm after h as
            ' minutes, this still gives the month.
            Return Date.Parse(CStr(args(0)), inv).ToString(CStr(args(1)).Replace("m", "M"), inv)
        End Function
    End Class

    <Mono.Data.Sqlite.SqliteFunction(Name:="Right", Arguments:=2, FuncType:=Mono.Data.Sqlite.FunctionType.Scalar)>
    Friend Class JetRight
        Inherits Mono.Data.Sqlite.SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            If TypeOf args(0) Is DBNull Then Return DBNull.Value
            Return Microsoft.VisualBasic.Strings.Right(CStr(args(0)), CInt(args(1)))
        End Function
    End Class

    ' Access's Int(x): the largest whole number not above x.
    <Mono.Data.Sqlite.SqliteFunction(Name:="Int", Arguments:=1, FuncType:=Mono.Data.Sqlite.FunctionType.Scalar)>
    Friend Class JetInt
        Inherits Mono.Data.Sqlite.SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            If TypeOf args(0) Is DBNull Then Return DBNull.Value
            Return Math.Floor(CDbl(args(0)))
        End Function
    End Class

End Namespace

Namespace Global.JRO
    ' Stands in for JRO.JetEngine (Jet Replication Objects), used to compact a database.
    <System.Runtime.InteropServices.ProgId("JRO.JetEngine")>
    Public Class JetEngine
        ' Both arguments are Jet connection strings; the destination file must not exist yet.
        Public Sub CompactDatabase(sourceConnection As String, destConnection As String)
            Dim b As New System.Data.Common.DbConnectionStringBuilder()
            b.ConnectionString = destConnection
            Dim dest As String = CStr(b("Data Source")).Replace("\", "/")
            Using cn As New System.Data.OleDb.OleDbConnection(sourceConnection)
                cn.Open()
                ' Compaction here is SQLite's VACUUM INTO, which copies the open file to the
                ' destination path, rather than Jet rebuilding the database.
                Using c As New System.Data.OleDb.OleDbCommand("VACUUM INTO '" & dest.Replace("'", "''") & "'", cn)
                    c.ExecuteNonQuery()
                End Using
            End Using
        End Sub
    End Class
End Namespace
