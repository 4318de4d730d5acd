Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Sysatro.CAS.Domain

    Public Class MenuBLL

        ' One row per menu right that the user of this head office holds in the module.
        Public Function GetUserMenuData(ByVal hoCode As Object, ByVal userCode As Object, ByVal userName As Object, ByVal moduleId As String, ByVal mode As String, ByVal filter As String) As DataTable
            Dim dt As New DataTable()
            ' The connection string named CAS must be configured; the Using block disposes the
            ' connection even when the query throws, and the exception then reaches the caller.
            Using con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
                ' All three keys must match: given rights (U1, TV, TV_SHOWSCREENS) and (U1, QMS,
                ' TV_SETTINGS), asking for U1 in TV returns only TV_SHOWSCREENS.
                Dim cmd As New NpgsqlCommand("SELECT CMENU_UNIQUEID FROM USER_MENU_RIGHTS WHERE HO_CODE = @HoCode AND USER_CODE = @UserCode AND MODULE_ID = @ModuleId", con)
                cmd.Parameters.AddWithValue("HoCode", hoCode)
                cmd.Parameters.AddWithValue("UserCode", userCode)
                cmd.Parameters.AddWithValue("ModuleId", moduleId)
                Dim da As New NpgsqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
            Return dt
        End Function

    End Class

End Namespace
