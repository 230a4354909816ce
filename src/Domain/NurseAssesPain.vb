Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>One row of the pain assessment repeater.</summary>
    Public Class NurseAssesPain
        Public Property NpSlno As Integer
        Public Property NpLocation As String
        Public Property NpIntensity As String
        Public Property NpFrequency As String
        Public Property NpDuration As String
        ''' <summary>
        ''' Holds only the pain character's code; in the business-layer test, "2" is saved and
        ''' GetPainAssessments returns its description, Dull, in NP_CHARDESC.
        ''' </summary>
        Public Property NCHCode As String
        Public Property NPRadiation As String
    End Class
End Namespace
