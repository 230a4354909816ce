Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>A hospital's care-desk settings.</summary>
    Public Class CareDeskSettingsDto
        ''' <summary>
        ''' The three string settings start as empty strings rather than Nothing, and
        ''' BlockAssessmentEdit starts as False.
        ''' </summary>
        Public Property PAINSCALE As String = ""
        Public Property MedHistHead As String = ""
        Public Property PastMedHistHead As String = ""
        Public Property BlockAssessmentEdit As Boolean
    End Class
End Namespace
