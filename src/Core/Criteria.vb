Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>The condition of a Retrieve, as SQL; an empty one selects every row.</summary>
    Public Class Criteria

        Public Function GetCriteria() As String
            Return ""
        End Function

    End Class

End Namespace
