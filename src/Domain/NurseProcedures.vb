Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>One row of the nurse procedures repeater.</summary>
    Public Class NurseProcedures
        Public Property NProc_PTNO As String
        Public Property NProc_SLNO As Integer
        ''' <summary>
        ''' Procedure code only; in the test, PR1 reads back from GetNurseProc as Dressing in
        ''' PDC_DESC, and PR3 reads back as Nebulisation.
        ''' </summary>
        Public Property NProc_PDCode As String
        Public Property NProc_UserCode As String
        Public Property NProc_NACode As String
        Public Property NProc_MHCODE As String
    End Class
End Namespace
