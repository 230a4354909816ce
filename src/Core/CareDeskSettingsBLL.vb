Imports Cylaza.Mediware.CAS.DataAccess

Namespace Cylaza.Mediware.CAS.Core
    Public Class CareDeskSettingsBLL
        ''' <summary>The hospital's care-desk settings; the defaults when it has none.</summary>
        Public Function GetCareDeskSettings(hoCode As String) As CareDeskSettingsDto
            Dim settings As New CareDeskSettingsDto
            ' With no row the loop is skipped and the dto keeps its own defaults. If several rows
            ' share the hospital code, each overwrites the previous one and the last row read
            ' wins.
            For Each row As DataRow In SqliteHelper.GetTable("SELECT * FROM CareDeskSettings WHERE HO_CODE = ?", hoCode).Rows
                settings.PAINSCALE = row("PAINSCALE")
                settings.MedHistHead = row("MedHistHead")
                settings.PastMedHistHead = row("PastMedHistHead")
                ' Any non-zero stored value turns edit blocking on, and 0 turns it off.
                settings.BlockAssessmentEdit = row("BlockAssessmentEdit") <> 0
            Next
            Return settings
        End Function
    End Class
End Namespace
