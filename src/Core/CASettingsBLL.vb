Imports Cylaza.Mediware.CAS.DataAccess

Namespace Cylaza.Mediware.CAS.Core
    Public Class CASettingsBLL
        ''' <summary>The triage levels, in the order they are shown.</summary>
        Public Function LoadTriageMaster(filter As String) As DataTable
            Return SqliteHelper.GetTable("SELECT TriageDefault, color, TriageName FROM TriageMaster ORDER BY rowid")
        End Function
    End Class
End Namespace
