Imports Cylaza.Mediware.CAS.DataAccess

Namespace Cylaza.Mediware.CAS.Core
    Public Class MenuBLL
        ''' <summary>The menu entries (CMENU_UNIQUEID) of a module that the user holds in the hospital.</summary>
        Public Function GetUserMenuData(hoCode As String, userCode As String, userName As String, moduleCode As String, menuType As String, parentMenu As String) As DataTable
            Return SqliteHelper.GetTable("SELECT CMENU_UNIQUEID FROM UserMenu WHERE HO_CODE = ? AND US_CODE = ? AND MODULE = ?", hoCode, userCode, moduleCode)
        End Function
    End Class
End Namespace
