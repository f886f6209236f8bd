Imports Cylaza.Mediware.CAS.Core

Namespace Cylaza.Mediware.CAS.Domain

    Public Class HospitalBLL

        ''' <summary>The hospitals that the criteria select, with their mail settings.</summary>
        Public Function Retrieve(ByVal crt As Criteria) As List(Of HospitalDto)
            Dim list As New List(Of HospitalDto)
            ' Each selected row becomes one entry, so the list is empty when no HO_CODE matches,
            ' as with no hospital in the session, where the parameter is NULL.
            For Each row As DataRow In SelectColumns("*", crt).Rows
                list.Add(New HospitalDto With {
                    .HospitalName = row("HOC_NAME").ToString(),
                    .HospitalAddress1 = row("HOC_ADD1").ToString(),
                    .HospitalAddress2 = row("HOC_ADD2").ToString(),
                    .HospitalAddress3 = row("HOC_ADD3").ToString(),
                    .HospitalAddress4 = row("HOC_ADD4").ToString(),
                    .mailserverip = row("HOC_MAILSERVERIP").ToString(),
                    .smtpport = CInt(row("HOC_SMTPPORT")),
                    .flashmail = row("HOC_FLASHMAIL").ToString(),
                    .mailidpwd = row("HOC_MAILIDPWD").ToString(),
                    .sslenable = row("HOC_SSLENABLE").ToString()})
            Next
            Return list
        End Function

        ''' <summary>The given columns of the hospitals that the criteria select.</summary>
        Friend Function SelectColumns(ByVal columns As String, ByVal crt As Criteria) As DataTable
            ' Arguments are evaluated left to right, so GetCriteria runs before crt.HoCode is
            ' read; that call is what loads the session's hospital code into HoCode.
            Return GetTable("SELECT " & columns & " FROM HOSPITAL WHERE " & crt.GetCriteria(), "hoCode", crt.HoCode)
        End Function

    End Class

End Namespace
