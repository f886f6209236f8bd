Imports System.Web

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>The condition of a Retrieve, as SQL: the row of the signed-in hospital, the value of @hoCode.</summary>
    Public Class Criteria

        Friend ReadOnly Property HoCode As Object

        Public Function GetCriteria() As String
            _HoCode = HttpContext.Current.Session("HoCode")
            Return "HO_CODE = @hoCode"
        End Function

    End Class

End Namespace
