Imports System.Globalization
Imports System.IO

Namespace Cylaza.Mediware.CAS.Core

    Public Class GenFunction

        ''' <summary>Appends the message, any details and the exception to App_Data/ErrorLog.txt under the site.</summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal ParamArray details() As String)
            Dim folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "App_Data")
            Directory.CreateDirectory(folder)
            File.AppendAllText(Path.Combine(folder, "ErrorLog.txt"),
                DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & " " & message & " " &
                String.Join(" ", details) & vbCrLf & ex.ToString() & vbCrLf)
        End Sub

        ''' <summary>
        ''' Reads a date, or text in exactly the given format, into result. False when the value is
        ''' neither.
        ''' </summary>
        Public Function ConvertToDate(ByVal value As Object, ByRef result As Date, ByVal format As String) As Boolean
            If TypeOf value Is Date Then
                result = CDate(value)
                Return True
            End If
            Return Date.TryParseExact(Convert.ToString(value), format, CultureInfo.InvariantCulture, DateTimeStyles.None, result)
        End Function

        Public Function GetDateString(ByVal value As Date, ByVal format As String) As String
            Return value.ToString(format, CultureInfo.InvariantCulture)
        End Function

    End Class

End Namespace
