Imports Cylaza.Mediware.CAS.DataAccess

Namespace Cylaza.Mediware.CAS.Core
    Public Class SettingsBLL
        Public Function GetDoctorSettings(doCode As String) As DoctorSettingsDto
            ' When the doctor has no row or a NULL LoadHistory, Convert.ToString turns the Nothing
            ' or DBNull result into an empty string.
            Return New DoctorSettingsDto With {.LoadHistory = Convert.ToString(SqliteHelper.GetValue("SELECT LoadHistory FROM DoctorSettings WHERE DO_CODE = ?", doCode))}
        End Function
    End Class
End Namespace
