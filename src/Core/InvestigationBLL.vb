Imports Cylaza.Mediware.CAS.DataAccess

Namespace Cylaza.Mediware.CAS.Core
    Public Class InvestigationBLL
        ''' <summary>The nurse procedures a nurse can record.</summary>
        Public Function LoadNursProcedures(pdCode As String, pdAlias As String) As DataTable
            ' Returns the whole NurseProcedureMaster list with code, description and alias,
            ' ordered alphabetically by description.
            Return SqliteHelper.GetTable("SELECT PD_CODE, PDC_DESC, PDC_ALIAS FROM NurseProcedureMaster ORDER BY PDC_DESC")
        End Function
    End Class
End Namespace
