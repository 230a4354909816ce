Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>In-patient records; the nurse notes page only creates one.</summary>
    Public Class InPatientBLL
    End Class
End Namespace
