Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Sysatro.CAS.Core
    ' Runs the queries of the BLL classes on the database of the PharmacyStore connection string.
    Friend Module Database
        Function GetDataTable(ByVal sql As String, ByVal ParamArray parameters As NpgsqlParameter()) As DataTable
            Dim table As New DataTable("Result")
            Using adapter As New NpgsqlDataAdapter(sql, ConfigurationManager.ConnectionStrings("PharmacyStore").ConnectionString)
                adapter.SelectCommand.Parameters.AddRange(parameters)
                adapter.Fill(table)
            End Using
            Return table
        End Function
    End Module
End Namespace
