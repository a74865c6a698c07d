Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' One doctor in a saved schedule; a lower DocRank is listed first.
    ''' </summary>
    Public Class NSDoctorCallSheduleDto
        Public Property DoCode As String
        Public Property DocRank As Integer
    End Class

End Namespace
