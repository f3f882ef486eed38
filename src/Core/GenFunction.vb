Namespace Cylaza.Sysatro.CAS.Core

    Public Class GenFunction

        Private Shared _scriptCount As Integer

        ''' <summary>Registers the script to run when the page (or its async postback) loads, under its own key each call.</summary>
        Public Sub RunScript(ByVal page As System.Web.UI.Page, ByVal script As String, ByVal addScriptTags As Boolean)
            Dim key As String = "RunScript" & Threading.Interlocked.Increment(_scriptCount)
            System.Web.UI.ScriptManager.RegisterStartupScript(page, page.GetType(), key, script, addScriptTags)
        End Sub

        ''' <summary>Appends the message and the exception to the error log named by the ErrorLogPath setting.</summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal detail1 As String, ByVal detail2 As String)
            Dim path As String = System.Configuration.ConfigurationManager.AppSettings("ErrorLogPath")
            If path.StartsWith("~") Then path = System.Web.Hosting.HostingEnvironment.MapPath(path)
            Dim entry As New System.Text.StringBuilder
            entry.AppendLine(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message)
            For Each detail As String In New String() {detail1, detail2}
                If Not String.IsNullOrEmpty(detail) Then entry.AppendLine(detail)
            Next
            If ex IsNot Nothing Then entry.AppendLine(ex.ToString())
            SyncLock GetType(GenFunction)
                IO.File.AppendAllText(path, entry.ToString())
            End SyncLock
        End Sub

        ''' <summary>True, with the date, when the text is a date in the format.</summary>
        Public Function ConvertToDate(ByVal text As String, ByRef value As Date, ByVal format As String) As Boolean
            Return Date.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, value)
        End Function

        ''' <summary>True, with the time, when the text is a time in the format, or in the page's "hh:mm tt" fill.</summary>
        Public Function ConvertToTime(ByVal text As String, ByRef value As DateTime, ByVal format As String) As Boolean
            Return DateTime.TryParseExact(Trim(text), New String() {format, "hh:mm tt"}, CultureInfo.CurrentCulture, DateTimeStyles.None, value)
        End Function

    End Class

End Namespace
