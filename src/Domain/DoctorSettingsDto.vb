Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>A doctor's settings; LoadHistory "Y" opens a new visit with the previous assessment.</summary>
    Public Class DoctorSettingsDto
        Public Property LoadHistory As String = ""
    End Class
End Namespace
