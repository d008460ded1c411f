Imports System.Configuration
Imports System.Data.Common

Namespace Cylaza.Sysatro.CAS.Domain
    ''' <summary>Runs parameterised SQL on the database named "HIS" in the configuration.</summary>
    Friend Module DataAccess

        Private Function OpenCommand(ByVal sql As String, ByVal values As Object()) As DbCommand
            Dim setting As ConnectionStringSettings = ConfigurationManager.ConnectionStrings("HIS")
            Dim connection As DbConnection = DbProviderFactories.GetFactory(setting.ProviderName).CreateConnection()
            connection.ConnectionString = setting.ConnectionString
            connection.Open()
            Dim command As DbCommand = connection.CreateCommand()
            command.CommandText = sql
            For i As Integer = 0 To values.Length - 1
                Dim parameter As DbParameter = command.CreateParameter()
                parameter.ParameterName = "@p" & i
                parameter.Value = If(values(i), DBNull.Value)
                command.Parameters.Add(parameter)
            Next
            Return command
        End Function

        Public Function GetTable(ByVal sql As String, ByVal ParamArray values As Object()) As DataTable
            ' Disposing both closes the connection once the reader's rows are loaded, so the
            ' returned table stays usable after the connection is gone.
            Using command As DbCommand = OpenCommand(sql, values), connection As DbConnection = command.Connection
                Dim table As New DataTable
                table.Load(command.ExecuteReader())
                Return table
            End Using
        End Function

        Public Function Execute(ByVal sql As String, ByVal ParamArray values As Object()) As Integer
            Using command As DbCommand = OpenCommand(sql, values), connection As DbConnection = command.Connection
                ' Gives the provider's count of affected rows; the BLL treats more than zero as
                ' saved.
                Return command.ExecuteNonQuery()
            End Using
        End Function
    End Module
End Namespace
