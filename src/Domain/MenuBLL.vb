Namespace Cylaza.Sysatro.CAS.Domain
    Public Class MenuBLL
        ''' <summary>The user's rights of that type in the module, one CMENU_UNIQUEID a row.</summary>
        Public Function GetUserMenuData(ByVal hospitalCode As String, ByVal userCode As String, ByVal userName As String,
                                        ByVal moduleCode As String, ByVal menuType As String, ByVal parentId As String) As DataTable
            Return GetTable("SELECT CMENU_UNIQUEID FROM USER_MENU_RIGHTS WHERE HO_CODE = @p0 AND USER_CODE = @p1 AND MODULE = @p2 AND MENU_TYPE = @p3",
                            hospitalCode, userCode, moduleCode, menuType)
        End Function
    End Class
End Namespace
