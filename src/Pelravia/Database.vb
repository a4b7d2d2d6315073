Imports System.Configuration
Imports System.Data.Common

Namespace Pelravia.Practices.EnterpriseLibrary.Data
    ''' <summary>A database named by a connection string of Web.config, reached through its provider.</summary>
    Public Class Database
        ''' <summary>
        ''' Both fields come from the named connection string. Every connection, command and adapter
        ''' is made by the same factory, so their provider types match.
        ''' </summary>
        Private ReadOnly connectionString As String
        Private ReadOnly factory As DbProviderFactory

        Public Sub New(ByVal name As String)
            ' An unknown name yields Nothing, and the next line then throws
            ' NullReferenceException.
            Dim settings As ConnectionStringSettings = ConfigurationManager.ConnectionStrings(name)
            connectionString = settings.ConnectionString
            ' The provider invariant name in the connection string's providerName picks the
            ' factory.
            factory = DbProviderFactories.GetFactory(settings.ProviderName)
        End Sub

        ''' <summary>A new connection to the database, not yet open.</summary>
        Public Function CreateConnection() As DbConnection
            Dim connection As DbConnection = factory.CreateConnection()
            connection.ConnectionString = connectionString
            Return connection
        End Function

        Public Function GetSqlStringCommand(ByVal query As String) As DbCommand
            ' The command has no connection yet; ExecuteDataSet attaches one when it runs it.
            Dim command As DbCommand = factory.CreateCommand()
            command.CommandType = CommandType.Text
            command.CommandText = query
            Return command
        End Function

        Public Sub AddInParameter(ByVal command As DbCommand, ByVal name As String, ByVal value As Object)
            ' The parameter keeps the default Input direction, and the provider infers its type
            ' from the value.
            Dim parameter As DbParameter = command.CreateParameter()
            parameter.ParameterName = name
            parameter.Value = value
            command.Parameters.Add(parameter)
        End Sub

        ''' <summary>Runs the command on a connection of its own and returns what it selects.</summary>
        Public Function ExecuteDataSet(ByVal command As DbCommand) As DataSet
            Dim result As New DataSet()
            ' Each call uses a new connection that is disposed at End Using. Fill opens the closed
            ' connection and closes it again itself, so callers never manage it.
            Using connection As DbConnection = CreateConnection()
                command.Connection = connection
                Dim adapter As DbDataAdapter = factory.CreateDataAdapter()
                adapter.SelectCommand = command
                ' Fill adds one table per result set, named Table, Table1 and so on, which is why
                ' callers rename them.
                adapter.Fill(result)
            End Using
            Return result
        End Function
    End Class
End Namespace
