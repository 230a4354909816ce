Imports Cylaza.Mediware.CAS.DataAccess

Namespace Cylaza.Mediware.CAS.Core
    Public Class CANewRegistrationBLL
        ''' <summary>
        ''' Lists every row of Doctor as a code and name pair, ordered by name so the doctors read
        ''' alphabetically.
        ''' </summary>
        Public Function GetDoctors(doCode As String, moduleCode As String) As DataTable
            Return SqliteHelper.GetTable("SELECT DO_CODE, DOC_NAME FROM Doctor ORDER BY DOC_NAME")
        End Function
    End Class
End Namespace
