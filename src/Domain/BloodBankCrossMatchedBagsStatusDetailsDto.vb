Namespace Cylaza.Mediware.CAS.Domain

    ' The status of one cross-matched bag as the screen saves it.
    Public Class BloodBankCrossMatchedBagsStatusDetailsDto
        ''' <summary>
        ''' BagNo together with RequestCode picks the cross_match row to update.
        ''' </summary>
        Public Property BagNo As String
        Public Property RequestCode As String
        ''' <summary>
        ''' Issue, ReturnStock, Unuseful and PartialIssue are stored as given, and an Issue of "T"
        ''' keeps the row from any later update.
        ''' </summary>
        Public Property Issue As String
        Public Property ReturnStock As String
        Public Property Unuseful As String
        Public Property PartialIssue As String
        ''' <summary>
        ''' Saved as the bag's partial_volume.
        ''' </summary>
        Public Property Volume As Integer
        Public Property Remarks As String
        Public Property TimeOfAction As Date
        Public Property BillNo As String
        ''' <summary>
        ''' The update ignores this and takes the hospital from its caller.
        ''' </summary>
        Public Property HospitalCode As String
        Public Property userName As String
        Public Property outlet As String
        Public Property IPNO As String
        ''' <summary>
        ''' The nurse's id as text; an empty value stores no nurse.
        ''' </summary>
        Public Property Nurse As String
    End Class

End Namespace
