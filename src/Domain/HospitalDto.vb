Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' Filled by HospitalBLL.Retrieve from one HOSPITAL row; each string holds its column's
    ''' ToString, so NULL columns arrive as empty text.
    ''' </summary>
    Public Class HospitalDto
        Public Property HospitalName As String
        Public Property HospitalAddress1 As String
        Public Property HospitalAddress2 As String
        Public Property HospitalAddress3 As String
        Public Property HospitalAddress4 As String
        Public Property mailserverip As String
        Public Property smtpport As Integer
        Public Property flashmail As String
        Public Property mailidpwd As String
        Public Property sslenable As String
    End Class

End Namespace
