Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>One scored row of the paediatric functionality grid.</summary>
    Public Class NurseAssesFunctionality
        Public Property NCCode As String
        Public Property NFScore As Integer
        Public Property NFDesc As String
        Public Property NFSlno As Integer
    End Class
End Namespace
