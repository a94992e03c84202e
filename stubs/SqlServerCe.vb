' Stand-in for System.Data.SqlServerCe (SQL Server Compact is Windows-only). It hands each call on
' to SQLite through Mono's Mono.Data.Sqlite: the T-SQL that the program uses is turned into SQLite
' (DELETE without FROM, + joining strings; this stand-in knows no numeric +), parameters are bound
' by name and converted to their SqlDbType, and the file's password is kept as a salted hash in the
' table SQLCE_PASSWORD (no table: no password). It is not encrypted.
Imports System.Data.Common
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Public Class SqlCeException
        Inherits DbException

        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class SqlCeConnection
        Implements IDisposable

        Friend Inner As SqliteConnection

        Public Property ConnectionString As String

        Public ReadOnly Property State As ConnectionState
            Get
                If Inner Is Nothing Then Return ConnectionState.Closed
                Return Inner.State
            End Get
        End Property

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        ''' <summary>
        ''' Fails on a file that doesn't exist (nothing is created) and on a wrong password.
        ''' </summary>
        Public Sub Open()
            Dim builder As New DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
            Dim file As String = CStr(builder("Data Source")).Replace("\"c, Path.DirectorySeparatorChar)
            Dim password As String = If(builder.ContainsKey("Password"), CStr(builder("Password")), String.Empty)
            If Not IO.File.Exists(file) Then
                Throw New SqlCeException("The database file cannot be found: " & file)
            End If
            Inner = New SqliteConnection("Data Source=" & file)
            Inner.Open()
            If Not PasswordMatches(password) Then
                Close()
                Throw New SqlCeException("The password specified for the database is not valid.")
            End If
        End Sub

        Private Function PasswordMatches(password As String) As Boolean
            Using cmd As New SqliteCommand("SELECT name FROM sqlite_master WHERE name = 'SQLCE_PASSWORD'", Inner)
                If cmd.ExecuteScalar() Is Nothing Then Return password = String.Empty
            End Using
            Using cmd As New SqliteCommand("SELECT SALT, HASH FROM SQLCE_PASSWORD", Inner)
                Using reader = cmd.ExecuteReader()
                    If Not reader.Read() Then Return password = String.Empty
                    Return Hash(reader.GetString(0), password) = reader.GetString(1)
                End Using
            End Using
        End Function

        ''' <summary>
        ''' Keeps the new password in the open file; an empty one removes it.
        ''' </summary>
        Friend Sub SetPassword(password As String)
            Using cmd As New SqliteCommand("DROP TABLE IF EXISTS SQLCE_PASSWORD", Inner)
                cmd.ExecuteNonQuery()
            End Using
            If password = String.Empty Then Return
            Dim salt As String = Guid.NewGuid().ToString("N")
            Using cmd As New SqliteCommand("CREATE TABLE SQLCE_PASSWORD(SALT TEXT, HASH TEXT); INSERT INTO SQLCE_PASSWORD VALUES (@Salt, @Hash)", Inner)
                cmd.Parameters.Add(New SqliteParameter("@Salt", salt))
                cmd.Parameters.Add(New SqliteParameter("@Hash", Hash(salt, password)))
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        Private Shared Function Hash(salt As String, password As String) As String
            Using sha As SHA256 = SHA256.Create()
                Return Convert.ToBase64String(sha.ComputeHash(Encoding.UTF8.GetBytes(salt & password)))
            End Using
        End Function

        Public Function BeginTransaction() As SqlCeTransaction
            Return New SqlCeTransaction(Inner.BeginTransaction())
        End Function

        Public Sub Close()
            If Inner IsNot Nothing Then
                Inner.Close()
                Inner.Dispose()
                Inner = Nothing
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    Public Class SqlCeTransaction
        Implements IDisposable

        Friend Inner As SqliteTransaction

        Friend Sub New(inner As SqliteTransaction)
            Me.Inner = inner
        End Sub

        Public Sub Commit()
            Inner.Commit()
        End Sub

        Public Sub Rollback()
            Inner.Rollback()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    Public Class SqlCeParameter
        Public Property ParameterName As String
        Public Property SqlDbType As SqlDbType
        Public Property Value As Object

        ''' <summary>
        ''' The value converted to what its SqlDbType stores: the models hand Strings to Decimal
        ''' and DateTime parameters.
        ''' </summary>
        Friend Function StoredValue() As Object
            If Value Is Nothing OrElse IsDBNull(Value) Then Return DBNull.Value
            Select Case SqlDbType
                Case SqlDbType.Decimal
                    Dim number As Decimal = Convert.ToDecimal(Value)
                    ' A whole number is bound as Int64 and any other as Double, so 12.00 gives 12
                    ' and 12.5 gives 12.5, and digits past a Double's precision are lost, where
                    ' SQL Server Compact stores numerics exactly.
                    If number = Decimal.Truncate(number) Then Return Decimal.ToInt64(number)
                    Return Decimal.ToDouble(number)
                Case SqlDbType.DateTime
                    ' Stored as text to the second, so 10:15:30.250 keeps only 10:15:30, where SQL
                    ' Server Compact keeps fractions of a second.
                    Return Convert.ToDateTime(Value).ToString("yyyy-MM-dd HH:mm:ss")
                Case SqlDbType.Image
                    Return Value
                Case Else
                    Return Value.ToString()
            End Select
        End Function
    End Class

    Public Class SqlCeParameterCollection
        Inherits List(Of SqlCeParameter)

        Public Overloads Function Add(parameterName As String, type As SqlDbType) As SqlCeParameter
            Dim parameter As New SqlCeParameter With {.ParameterName = parameterName, .SqlDbType = type}
            Add(parameter)
            Return parameter
        End Function
    End Class

    Public Class SqlCeCommand
        Implements IDisposable

        Public Property CommandText As String
        Public Property CommandType As CommandType = CommandType.Text
        Public Property Connection As SqlCeConnection
        Public Property Transaction As SqlCeTransaction
        Public ReadOnly Property Parameters As New SqlCeParameterCollection

        Public Function ExecuteNonQuery() As Integer
            Using command = ToSqlite()
                Return command.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>
        ''' The same command in SQLite's dialect, with its parameters bound by name.
        ''' </summary>
        Friend Function ToSqlite() As SqliteCommand
            ' CommandType is never read: CommandText is always run as SQL, unlike SQL Server
            ' Compact, where TableDirect takes it as a table name.
            Dim command As New SqliteCommand(Translate(CommandText), Connection.Inner)
            If Transaction IsNot Nothing Then command.Transaction = Transaction.Inner
            For Each parameter In Parameters
                command.Parameters.Add(New SqliteParameter(parameter.ParameterName, parameter.StoredValue()))
            Next
            Return command
        End Function

        Friend Shared Function Translate(sql As String) As String
            sql = Regex.Replace(sql, "^\s*DELETE\s+(?!FROM\b)", "DELETE FROM ", RegexOptions.IgnoreCase)
            ' + outside string literals joins strings in T-SQL.
            Return Regex.Replace(sql, "'[^']*'|\+", Function(m) If(m.Value = "+", "||", m.Value))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class SqlCeDataAdapter
        Implements IDisposable

        Public Property SelectCommand As SqlCeCommand

        Public Function Fill(dataSet As DataSet) As Integer
            Using command = SelectCommand.ToSqlite()
                Using adapter As New SqliteDataAdapter(command)
                    Return adapter.Fill(dataSet)
                End Using
            End Using
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class SqlCeEngine
        Implements IDisposable

        Public Property LocalConnectionString As String

        Public Sub New(connectionString As String)
            LocalConnectionString = connectionString
        End Sub

        ''' <summary>
        ''' Only a destination that names the same file is known here: it rewrites that file under
        ''' the destination's password. The old password must open it first.
        ''' </summary>
        Public Sub Compact(destinationConnectionString As String)
            Dim destination As New DbConnectionStringBuilder With {.ConnectionString = destinationConnectionString}
            Using connection As New SqlCeConnection(LocalConnectionString)
                connection.Open()
                connection.SetPassword(If(destination.ContainsKey("Password"), CStr(destination("Password")), String.Empty))
                Using vacuum As New SqliteCommand("VACUUM", connection.Inner)
                    vacuum.ExecuteNonQuery()
                End Using
            End Using
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
