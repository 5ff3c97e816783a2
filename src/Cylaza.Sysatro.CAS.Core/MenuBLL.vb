Imports Cylaza.Sysatro.CAS.SqlDataLayer

Namespace Cylaza.Sysatro.CAS.Core

    Public Class MenuBLL

        ' The menu rights of the user in that hospital and module, a row each with CMENU_UNIQUEID.
        Public Function GetUserMenuData(ByVal hoCode As String, ByVal userCode As String, ByVal userName As String, ByVal cModule As String, ByVal menuType As String, ByVal parent As String) As DataTable
            Return New ClassDbFunctions().GetDataTable("SELECT CMENU_UNIQUEID FROM USERMENU WHERE UM_HOCODE = @HoCode AND UM_USERCODE = @UserCode" &
                " AND UM_MODULE = @Module AND UM_MENUTYPE = @MenuType", "@HoCode", hoCode, "@UserCode", userCode, "@Module", cModule, "@MenuType", menuType)
        End Function

    End Class

End Namespace
