Namespace Cylaza.Mediware.CAS.Core
    Public Class GenFunction
        Public Function GetDateString(ByVal value As DateTime, ByVal format As String) As String
            ' The invariant culture keeps the / in a format such as dd/MM/yyyy a slash, whatever
            ' the server's culture.
            Return value.ToString(format, CultureInfo.InvariantCulture)
        End Function

        Public Function ConvertToDate(ByVal value As String, ByRef result As DateTime, ByVal format As String) As Boolean
            ' Only the exact format is accepted: with dd/MM/yyyy, both 31/02/2026 and 12/15/2026
            ' fail, and result is then DateTime.MinValue.
            Return DateTime.TryParseExact(value, format, CultureInfo.InvariantCulture, DateTimeStyles.None, result)
        End Function

        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal reserved1 As String, ByVal reserved2 As String)
            Dim folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ConfigurationManager.AppSettings("LogFolder"))
            Directory.CreateDirectory(folder)
            ' Writes one file per day in the LogFolder folder, which is created when missing; ex
            ' must not be Nothing.
            File.AppendAllText(Path.Combine(folder, "ErrorLog_" & GetDateString(Now, "yyyyMMdd") & ".txt"), _
                               GetDateString(Now, "dd/MM/yyyy HH:mm:ss") & " " & message & vbCrLf & ex.ToString() & vbCrLf)
        End Sub

        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal addScriptTag As Boolean)
            If addScriptTag Then
                script = "$(document).ready(function() {   " & script & "});"
            End If
            ' The timestamp plus a Rnd value gives each key its own name, so ScriptManager does
            ' not drop a second block registered in the same request.
            ScriptManager.RegisterClientScriptBlock(page, page.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & CType(Rnd(1500), String), script, True)
        End Sub
    End Class
End Namespace
