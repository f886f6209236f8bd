Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' Carries one acknowledgement into UpdateBatchDetails, which matches BatchNo and stores only
    ''' the day of AckDate.
    ''' </summary>
    Public Class InsuranceClaimBatchDto
        Public Property BatchNo As String
        Public Property DespStatus As String
        Public Property AckDate As Date
        Public Property AckRemarks As String
        Public Property AckUserCode As String
    End Class

End Namespace
