Imports System.Configuration
Imports System.Data
Imports System.Data.Odbc

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>Runs queries against the store's database, named PharmacyStore in web.config.</summary>
    Public Class ClassDbFunctions

        ''' <summary>Runs a query whose ? marks take the given values, in order.</summary>
        Public Function GetDataTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Dim table As New DataTable
            Using connection As New OdbcConnection(ConfigurationManager.ConnectionStrings("PharmacyStore").ConnectionString),
                  command As New OdbcCommand(sql, connection),
                  adapter As New OdbcDataAdapter(command)
                For Each value As Object In values
                    command.Parameters.AddWithValue("?", value)
                Next
                adapter.Fill(table)
            End Using
            Return table
        End Function

    End Class

End Namespace
