' Holds one data access object and sends every query, command and password change to it.
' Subclasses use its helpers to turn empty strings or DateTime.MinValue into DBNull before binding
' parameters, and to turn DBNull back into "", 0 or DateTime.MinValue after reading values.
Imports System.Data.SqlServerCe
Public Class ModelBaseClass

    Private DAO As SqlServerCeDataAccessClass

    Sub New(ByVal DataAccessObject As SqlServerCeDataAccessClass)
        DAO = DataAccessObject
    End Sub

    Public Sub ExecutePasswordChange(ByVal DataBaseFileName As String, ByVal OldPassword As String, ByVal NewPassword As String)
        DAO.PasswordChange(DataBaseFileName, OldPassword, NewPassword)
    End Sub

    Public Function GetDataTable(ByVal sql As String) As DataTable
        Return DAO.GetDataTable(sql)
    End Function

    Public Function GetDataTable(ByVal Command As SqlCeCommand) As DataTable
        Return DAO.GetDataTable(Command)
    End Function

    Public Sub ExecuteSql(ByVal sql As String)
        DAO.ExecuteSql(sql)
    End Sub

    Public Sub ExecuteCommand(ByVal cmd As SqlCeCommand)
        DAO.ExecuteCommand(cmd)
    End Sub

    ''' <summary>
    ''' Empty or Nothing gives DBNull. Otherwise, a nonzero length cuts the value to that many
    ''' characters: with length 9, "abc" stays whole.
    ''' </summary>
    Protected Function ParameterStringSet(ByVal Value As String, Optional ByVal length As Integer = 0) As Object
        If Value = String.Empty Then
            Return DBNull.Value
        End If

        If length = 0 Then
            Return Value
        Else
            Return Value.Substring(0, If(Value.Length < length, Value.Length, length))
        End If
    End Function
    Protected Function ParameterDatetimeSet(ByVal Value As String) As Object
        If Value = String.Empty Then
            Return DBNull.Value
        End If

        Return Value
    End Function
    ''' <summary>
    ''' MinValue means "no date" here, the reverse of ValueDatetimeSet.
    ''' </summary>
    Protected Function ParameterDatetimeSet(ByVal Value As DateTime) As Object
        If Value = DateTime.MinValue Then
            Return DBNull.Value
        End If

        Return Value
    End Function
    ''' <summary>
    ''' Works exactly like ParameterStringSet and returns the string itself, not a Decimal.
    ''' </summary>
    Protected Function ParameterDecimalSet(ByVal Value As String, Optional ByVal length As Integer = 0) As Object
        If Value = String.Empty Then
            Return DBNull.Value
        End If

        If length = 0 Then
            Return Value
        Else
            Return Value.Substring(0, If(Value.Length < length, Value.Length, length))
        End If
    End Function
    ''' <summary>
    ''' Maps DBNull to "" and passes any other value through unchanged.
    ''' </summary>
    Protected Function ValueStringSet(ByVal obj As Object) As Object
        If IsDBNull(obj) Then Return ""
        Return obj
    End Function

    Protected Function ValueDecimalSet(ByVal obj As Object) As Object
        If IsDBNull(obj) Then Return 0
        Return obj
    End Function
    Protected Function ValueDatetimeSet(ByVal obj As Object) As Object
        If IsDBNull(obj) Then Return DateTime.MinValue
        Return obj
    End Function

End Class
