Imports System.Data.Common

Namespace Pelravia.DataService
    ''' <summary>
    ''' Execute never reads this name; it runs on the connection of the options' transaction
    ''' instead.
    ''' </summary>
    Public Class AdConnectionInfo
        Public Sub New(ByVal connectionStringName As String)
            Me.ConnectionStringName = connectionStringName
        End Sub

        Public Property ConnectionStringName As String
    End Class

    Public Class AdDataAccessOptions
        Public Property StoredProcedureName As String
        ''' <summary>
        ''' Parameter names map to input values. After Execute the same dictionary holds what the
        ''' procedure returned, so callers read results from it.
        ''' </summary>
        Public Property StoredProcedureParamList As Dictionary(Of String, Object)
        Public Property Transaction As DbTransaction
        Public Property ConnectionInfo As AdConnectionInfo
    End Class

    Public Class AdDataAccessComponent
        ''' <summary>Runs the stored procedure inside the options' transaction, one parameter per entry
        ''' of the list, and writes the values that come back into the list.</summary>
        Public Shared Sub Execute(ByVal options As AdDataAccessOptions)
            ' Transaction must be non-null and attached to an open connection. The command joins
            ' it, so committing or rolling back is left to the caller.
            Using command As DbCommand = options.Transaction.Connection.CreateCommand()
                command.Transaction = options.Transaction
                command.CommandType = CommandType.StoredProcedure
                command.CommandText = options.StoredProcedureName
                For Each entry As KeyValuePair(Of String, Object) In options.StoredProcedureParamList
                    Dim parameter As DbParameter = command.CreateParameter()
                    parameter.ParameterName = entry.Key
                    parameter.Value = entry.Value
                    ' Every parameter is sent as InputOutput, so any of them can carry a value
                    ' back. One the procedure doesn't set keeps its input value.
                    parameter.Direction = ParameterDirection.InputOutput
                    command.Parameters.Add(parameter)
                Next
                command.ExecuteNonQuery()
                For Each parameter As DbParameter In command.Parameters
                    ' This loop iterates the command's parameters, not the dictionary, so
                    ' overwriting dictionary entries here is allowed. DBNull becomes Nothing. For
                    ' example, {"@Id": 0} becomes {"@Id": 42} if the procedure sets @Id to 42.
                    options.StoredProcedureParamList(parameter.ParameterName) = If(parameter.Value Is DBNull.Value, Nothing, parameter.Value)
                Next
            End Using
        End Sub
    End Class
End Namespace
