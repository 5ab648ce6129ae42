Imports Npgsql

Namespace Cylaza.Sysatro.CAS.Core
    Public Class MenuBLL
        ' The menus that a user of an HO has rights to in a module; condition adds " and ..." conditions.
        Public Function GetUserMenuData(ByVal hoCode As String, ByVal userCode As String, ByVal userName As String, ByVal moduleCode As String, ByVal menuType As String, ByVal condition As String) As DataTable
            Return GetDataTable("SELECT UMC_MENU_CODE, UMC_MENU_NAME, UMC_RIGHTS FROM USER_MENU_RIGHTS" &
                " WHERE UMC_HO_CODE = @hoCode AND UMC_USER_CODE = @userCode AND UMC_MODULE = @moduleCode AND UMC_MENU_TYPE = @menuType" & condition,
                New NpgsqlParameter("hoCode", hoCode), New NpgsqlParameter("userCode", userCode),
                New NpgsqlParameter("moduleCode", moduleCode), New NpgsqlParameter("menuType", menuType))
        End Function
    End Class
End Namespace
