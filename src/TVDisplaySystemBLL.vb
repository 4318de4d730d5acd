Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Sysatro.CAS.Domain

    Public Class TVDisplaySystemBLL

        Public Function GetAllPharmacy() As DataTable
            Dim dt As New DataTable()
            Using con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
                ' No WHERE or ORDER BY, so every pharmacy comes back in the order PostgreSQL
                ' yields, with PHC_NAME first and then OU_CODE.
                Dim da As New NpgsqlDataAdapter("SELECT PHC_NAME, OU_CODE FROM PHARMACY", con)
                da.Fill(dt)
            End Using
            Return dt
        End Function

    End Class

End Namespace
