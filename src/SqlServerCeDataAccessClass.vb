' Wraps one SQL Server Compact connection and an optional transaction that every query and command
' run through this object share. Callers open with OpenConnection, may call BeginTransaction, then
' run GetDataTable, ExecuteSql or ExecuteCommand, which bind the shared connection and transaction
' to each command, and finish with commit or rollback and CloseConnection. PasswordChange works on
' the database file through SqlCeEngine and leaves the shared connection untouched.
Imports System.Data.SqlServerCe

Public Class SqlServerCeDataAccessClass
    Implements IDisposable

    ''' <summary>
    ''' Created by OpenConnection and set back to Nothing by CloseConnection; BeginTransaction,
    ''' GetDataTable and ExecuteCommand use it without a null check.
    ''' </summary>
    Private Connection As SqlCeConnection
    ''' <summary>
    ''' Nothing outside a transaction; the query and command methods attach whatever it holds to
    ''' each command.
    ''' </summary>
    Private Transaction As SqlCeTransaction

    Public Sub PasswordChange(DataBaseFileName As String, OldPassword As String, NewPassword As String)
        Dim NewConnectionString As String
        Dim OldConnectionString As String

        ' An empty password leaves the Password clause out, e.g. file "a.sdf" with "" gives "Data
        ' Source = a.sdf".
        If OldPassword = String.Empty Then
            OldConnectionString = "Data Source = " & DataBaseFileName
        Else
            OldConnectionString = "Data Source = " & DataBaseFileName & ";Password = " & OldPassword
        End If

        If NewPassword = String.Empty Then
            NewConnectionString = "Data Source = " & DataBaseFileName
        Else
            NewConnectionString = "Data Source = " & DataBaseFileName & ";Password = " & NewPassword
        End If

        ' The engine opens the file with the old password, and Compact rewrites the database under
        ' the new connection string, which is how the password changes.
        Using Engine As New SqlCeEngine(OldConnectionString)
            Engine.Compact(NewConnectionString)
        End Using
    End Sub

    ''' <summary>
    ''' Returns True when the database opens with the given password, and False on any exception.
    ''' A connection already open on this object is closed first. Either way the connection is
    ''' closed and cleared on return.
    ''' </summary>
    Public Function PasswordCheck(DataBaseFileName As String, DatabasePassword As String) As Boolean
        Try
            CloseConnection()
            ' A wrong password makes Open throw, which the Catch turns into False.
            OpenConnection(DataBaseFileName, DatabasePassword)
            If Connection Is Nothing Then
                Return False
            Else
                CloseConnection()
            End If

        Catch ex As Exception
            Return False
        Finally
            If Not Connection Is Nothing Then
                CloseConnection()
            End If

        End Try
        Return True
    End Function

    Public Sub OpenConnection(DataBaseFileName As String, DatabasePassword As String)
        ' An existing connection object is reused, so only its connection string is replaced.
        If Connection Is Nothing Then
            Connection = New SqlCeConnection
        End If

        If DatabasePassword = String.Empty Then
            Connection.ConnectionString = "Data Source = " & DataBaseFileName
        Else
            Connection.ConnectionString = "Data Source = " & DataBaseFileName & ";Password = " & DatabasePassword
        End If
        Connection.Open()
    End Sub
    Public Sub CloseConnection()
        If Connection Is Nothing Then
            ' Returns when no connection exists, so repeated calls do nothing.
            Return
        End If
        Connection.Close()
        Connection.Dispose()
        Connection = Nothing
    End Sub
    Public Sub BeginTransaction()
        ' Requires OpenConnection first; the transaction then applies to every later GetDataTable
        ' and ExecuteCommand call until commit or rollback.
        Transaction = Connection.BeginTransaction
    End Sub
    Public Sub CommitTransaction()
        If Transaction Is Nothing Then
            Return
        End If
        Transaction.Commit()
        Transaction.Dispose()
        ' Clearing the field makes later commands run outside any transaction.
        Transaction = Nothing
    End Sub
    Public Sub RollBackTransaction()
        If Transaction Is Nothing Then
            Return
        End If
        Transaction.Rollback()
        Transaction.Dispose()
        Transaction = Nothing
    End Sub

#Region "GetDataTable"
    Public Function GetDataTable(sql As String) As DataTable
        Dim Command As SqlCeCommand = Nothing

        Try
            Command = New SqlCeCommand()
            With Command
                .CommandText = sql
                .CommandType = CommandType.Text
            End With
            ' The command is disposed in Finally only after the overload has filled and returned
            ' the table.
            Return GetDataTable(Command)
        Catch ex As Exception
            Throw
        Finally
            If Command IsNot Nothing Then Command.Dispose()
            Command = Nothing
        End Try
    End Function
    Public Function GetDataTable(Command As SqlCeCommand) As DataTable
        Dim Adapter As SqlCeDataAdapter = Nothing
        Dim rtnDS As DataSet = Nothing
        Try
            Adapter = New SqlCeDataAdapter()
            rtnDS = New DataSet()
            ' Reopens a connection that was closed but not cleared; after CloseConnection the
            ' field is Nothing and this line throws.
            If Connection.State = ConnectionState.Closed Then
                Connection.Open()
            End If
            Command.Connection = Connection
            Command.Transaction = Transaction
            Adapter.SelectCommand = Command
            Adapter.Fill(rtnDS)
            ' Only the first result set is returned; a statement that yields no result set leaves
            ' Tables empty, so this throws.
            Return rtnDS.Tables(0)
        Finally
            If Adapter IsNot Nothing Then Adapter.Dispose()
            Adapter = Nothing
            ' Only the local reference is cleared; the caller's command is not disposed here.
            Command = Nothing
            rtnDS = Nothing
        End Try
    End Function
#End Region
#Region "ExecuteCommand"
    Public Sub ExecuteSql(sql As String)
        Dim Command As SqlCeCommand = Nothing
        Try
            Command = New SqlCeCommand()
            With Command
                .CommandText = sql
                .CommandType = CommandType.Text
            End With
            ExecuteCommand(Command)
        Catch ex As Exception
            Throw
        Finally
            If Command IsNot Nothing Then Command.Dispose()
            Command = Nothing
        End Try
    End Sub
    Public Sub ExecuteCommand(cmd As SqlCeCommand)
        Try
            If cmd Is Nothing Then
                ' A null command is ignored without error.
                Return
            End If
            ' Unlike GetDataTable, the connection is not reopened here, so it must already be
            ' open.
            cmd.Connection = Connection
            cmd.Transaction = Transaction
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally

        End Try
    End Sub
#End Region

    Private disposedValue As Boolean

    ''' <summary>
    ''' Closes the connection when it is still open.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The flag limits CloseConnection to the first Dispose call.
        If Not Me.disposedValue Then
            If disposing Then
                CloseConnection()
            End If
        End If

        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
