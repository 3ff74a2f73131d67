Imports System.Globalization
Imports System.IO
Imports System.Web.Hosting
Imports System.Web.UI

Namespace Cylaza.Mediware.CAS.Core
    Public Class GenFunction
        Private Shared ReadOnly LogLock As New Object

        ''' <summary>
        ''' Runs script in the browser once the response has loaded, on a full or a partial
        ''' postback alike. With onReady True it waits until the whole document is ready (set-up
        ''' of date pickers and panels); with False it runs at once, in the order of the calls.
        ''' </summary>
        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal onReady As Boolean)
            If onReady Then script = "$(function () { " & script & " });"
            ScriptManager.RegisterStartupScript(page, page.GetType(), Guid.NewGuid().ToString("N"), script, True)
        End Sub

        ''' <summary>Parses text written in format; False, with Date set to DateTime.MinValue, when it doesn't fit.</summary>
        Public Function ConvertToDate(ByVal text As String, ByRef [Date] As DateTime, ByVal format As String) As Boolean
            Return DateTime.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, [Date])
        End Function

        ''' <summary>Appends the message, who and where it came from, and the exception to the site's App_Data/ErrorLog.txt.</summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal userName As String, ByVal source As String)
            Dim logPath As String = HostingEnvironment.MapPath("~/App_Data/ErrorLog.txt")
            SyncLock LogLock
                Directory.CreateDirectory(Path.GetDirectoryName(logPath))
                File.AppendAllText(logPath, String.Format("{0:yyyy-MM-dd HH:mm:ss} {1} {2} {3}{4}{5}{4}", DateTime.Now, userName, source, message, Environment.NewLine, ex))
            End SyncLock
        End Sub
    End Class
End Namespace
