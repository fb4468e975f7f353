Namespace Cylaza.Mediware.CAS.Domain

    ' A save of the cross-match status screen: the status of each bag, and whether the request ends.
    Public Class BloodBankCrossMatchedBagsStatusDto
        Public Property EndRequest As String
        Public Property RequestCode As String
        Public Property ListForStatusUpdation As List(Of BloodBankCrossMatchedBagsStatusDetailsDto)
    End Class

End Namespace
