' Stand-in for the host SDK's data access: the archive is a SQLite file reached through
' Mono.Data.Sqlite. The plug-in's Access-style SQL runs unchanged: & outside quoted literals
' becomes ||, and Year()/Month() are registered functions.
Imports Mono.Data.Sqlite

Namespace DataPLAN_SDK.Rules
    Public Module DataAccess

        ' Connections whose transaction is still running, newest last: the SDK's own writes
        ' join the running one, so they don't wait on its lock.
        Private ReadOnly Running As New List(Of CommandConnection)

        Public Class CommandConnection
            Public Property Connection As IDbConnection
            Public Property Transaction As IDbTransaction

            Public Sub New(ByVal StringConnection As String)
                Dim conn As New SqliteConnection(StringConnection)
                conn.Open()
                Connection = conn
                Execute("PRAGMA busy_timeout=5000")
                If CLng(Scalar("SELECT COUNT(*) FROM sqlite_master WHERE type='table'")) = 0 Then CreateSchema()
                ' Deferred: an operation may read through a connection of its own while another is open.
                Transaction = conn.BeginTransaction(True)
                Running.Add(Me)
                AddHandler conn.StateChange, Sub(s, e) If e.CurrentState = ConnectionState.Closed Then Running.Remove(Me)
            End Sub

            ' Runs every *.sql file that ships beside the assemblies (the plug-ins' and the host's).
            Private Sub CreateSchema()
                For Each file As String In IO.Directory.GetFiles(IO.Path.GetDirectoryName(New Uri(GetType(CommandConnection).Assembly.CodeBase).LocalPath), "*.sql")
                    Execute(IO.File.ReadAllText(file))
                Next
            End Sub

            Friend Function NewCommand(ByVal sql As String) As IDbCommand
                Dim cmd As IDbCommand = Connection.CreateCommand()
                cmd.CommandText = sql
                cmd.Transaction = Transaction
                Return cmd
            End Function

            Friend Sub Execute(ByVal sql As String, ByVal ParamArray values() As Object)
                Dim cmd As IDbCommand = NewCommand(sql)
                For Each value As Object In values
                    AddParameter(cmd, value)
                Next
                cmd.ExecuteNonQuery()
            End Sub

            Friend Function Scalar(ByVal sql As String) As Object
                Return NewCommand(sql).ExecuteScalar()
            End Function
        End Class

        <SqliteFunction(Name:="Year", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Public Class YearFunction
            Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal args() As Object) As Object
                If IsDBNull(args(0)) Then Return DBNull.Value
                Return CDate(args(0)).Year
            End Function
        End Class

        <SqliteFunction(Name:="Month", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Public Class MonthFunction
            Inherits SqliteFunction
            Public Overrides Function Invoke(ByVal args() As Object) As Object
                If IsDBNull(args(0)) Then Return DBNull.Value
                Return CDate(args(0)).Month
            End Function
        End Class

        Sub New()
            SqliteFunction.RegisterFunction(GetType(YearFunction))
            SqliteFunction.RegisterFunction(GetType(MonthFunction))
        End Sub

        ''' <summary>The connection of the operation that is running, or Nothing.</summary>
        Friend Function Current() As CommandConnection
            If Running.Count = 0 Then Return Nothing
            Return Running(Running.Count - 1)
        End Function

        ''' <summary>Access-style SQL to SQLite: &amp; outside quoted literals becomes ||.</summary>
        Friend Function ToSQLite(ByVal sql As String) As String
            Dim sb As New System.Text.StringBuilder
            Dim quoted As Boolean = False
            For Each c As Char In sql
                If c = "'"c Then quoted = Not quoted
                If c = "&"c AndAlso Not quoted Then sb.Append("||") Else sb.Append(c)
            Next
            Return sb.ToString()
        End Function

        ' Dates are stored as 'yyyy-MM-dd HH:mm:ss', the form of xPlanToolkit.SQL.QueryFormat.DateTime;
        ' booleans as 1 and 0.
        Private Function ToArchive(ByVal value As Object) As Object
            If TypeOf value Is Date Then Return CDate(value).ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
            If TypeOf value Is Boolean Then Return If(CBool(value), 1, 0)
            Return value
        End Function

        Private Function AddParameter(ByVal cmd As IDbCommand, ByVal value As Object) As String
            Dim p As IDbDataParameter = cmd.CreateParameter()
            p.ParameterName = "@p" & cmd.Parameters.Count
            p.Value = ToArchive(value)
            cmd.Parameters.Add(p)
            Return p.ParameterName
        End Function

        ''' <summary>Returns a new table of DT's own type, filled with the rows of the query; result
        ''' columns that DT lacks are left out. Values, if any, are the parameters @p0, @p1...</summary>
        Public Function cmdSelect(ByVal DT As DataTable, ByVal SQL As String, ByVal CommandConnection As CommandConnection, ByVal ParamArray values() As Object) As DataTable
            Dim result As DataTable = DT.Clone()
            Dim cmd As IDbCommand = CommandConnection.NewCommand(ToSQLite(SQL))
            For Each value As Object In values
                AddParameter(cmd, value)
            Next
            Using reader As IDataReader = cmd.ExecuteReader()
                ' An untyped table without columns takes the query's own.
                If result.Columns.Count = 0 Then
                    For i As Integer = 0 To reader.FieldCount - 1
                        result.Columns.Add(reader.GetName(i), GetType(Object))
                    Next
                End If
                While reader.Read()
                    Dim row As DataRow = result.NewRow()
                    For i As Integer = 0 To reader.FieldCount - 1
                        Dim column As DataColumn = result.Columns(reader.GetName(i))
                        If column Is Nothing OrElse reader.IsDBNull(i) Then Continue For
                        Dim value As Object = reader.GetValue(i)
                        If column.DataType Is GetType(Boolean) Then
                            value = CBool(value)
                        ElseIf column.DataType Is GetType(Date) AndAlso TypeOf value Is String Then
                            value = Date.Parse(value, Globalization.CultureInfo.InvariantCulture)
                        ElseIf column.DataType IsNot GetType(Byte()) AndAlso column.DataType IsNot GetType(Object) Then
                            value = Convert.ChangeType(value, column.DataType, Globalization.CultureInfo.InvariantCulture)
                        End If
                        row(column) = value
                    Next
                    result.Rows.Add(row)
                End While
            End Using
            result.AcceptChanges()
            Return result
        End Function

        Private Function IsNewId(ByVal value As Object) As Boolean
            Return IsDBNull(value) OrElse CLng(value) <= 0
        End Function

        ''' <summary>Inserts every row of DT (a null or 0 Id, or any Id when flag is set, is numbered by
        ''' the archive) and returns the id of the last row it inserted, as the archive's identity
        ''' gives it after the inserts.</summary>
        Public Function cmdInsert(ByVal DT As DataTable, ByVal CommandConnection As CommandConnection, ByVal flag As Boolean) As Long
            Dim last As Long = 0
            For Each row As DataRow In DT.Rows
                If row.RowState = DataRowState.Deleted Then Continue For
                Dim cmd As IDbCommand = CommandConnection.NewCommand("")
                Dim names As New List(Of String), values As New List(Of String)
                For Each column As DataColumn In DT.Columns
                    If column.Caption = "Id" AndAlso (flag OrElse IsNewId(row(column))) Then Continue For
                    names.Add("[" & column.Caption & "]")
                    values.Add(AddParameter(cmd, row(column)))
                Next
                cmd.CommandText = "INSERT INTO [" & DT.TableName & "] (" & String.Join(",", names) & ") VALUES (" & String.Join(",", values) & ")"
                cmd.ExecuteNonQuery()
                Dim id As Long = CLng(CommandConnection.Scalar("SELECT last_insert_rowid()"))
                If DT.Columns.Contains("Id") AndAlso Not flag AndAlso Not IsNewId(row("Id")) Then id = CLng(row("Id"))
                last = id
            Next
            Return last
        End Function

        ''' <summary>Updates each row of DT by its Id.</summary>
        Public Sub cmdModify(ByVal DT As DataTable, ByVal CommandConnection As CommandConnection)
            For Each row As DataRow In DT.Rows
                Dim cmd As IDbCommand = CommandConnection.NewCommand("")
                Dim sets As New List(Of String)
                For Each column As DataColumn In DT.Columns
                    If column.Caption <> "Id" Then sets.Add("[" & column.Caption & "]=" & AddParameter(cmd, row(column)))
                Next
                cmd.CommandText = "UPDATE [" & DT.TableName & "] SET " & String.Join(",", sets) & " WHERE Id=" & AddParameter(cmd, row("Id"))
                cmd.ExecuteNonQuery()
            Next
        End Sub

        ''' <summary>Deletes the rows of the condition; values, if any, are its parameters @p0, @p1...</summary>
        Public Sub cmdDelete(ByVal TableName As String, ByVal Condition As String, ByVal CommandConnection As CommandConnection, ByVal ParamArray values() As Object)
            CommandConnection.Execute("DELETE FROM [" & TableName & "] " & ToSQLite(Condition), values)
        End Sub
    End Module
End Namespace
