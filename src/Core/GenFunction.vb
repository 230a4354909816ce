Imports System.Configuration
Imports System.Globalization
Imports System.IO
Imports System.Web.UI

Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>Client scripts, the log file and date text for the pages.</summary>
    Public Class GenFunction
        ''' <summary>Registers a script on the page, wrapped in document.ready when addScriptTag is True.</summary>
        Public Sub RunScript(page As Page, script As String, Optional addScriptTag As Boolean = False)
            If addScriptTag Then
                script = "$(document).ready(function() {   " & script & "});"
            End If
            ScriptManager.RegisterClientScriptBlock(page, page.GetType, Now.ToString("yyyyMMddHHmmss") & Rnd(1500), script, True)
        End Sub

        ''' <summary>Appends a dated entry to the log file named by the "LogFile" setting (relative to the application folder).</summary>
        Public Sub AddToLogFile(message As String, ex As Exception, source As String, details As String)
            Dim logFile = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ConfigurationManager.AppSettings("LogFile"))
            File.AppendAllText(logFile, Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message & Environment.NewLine & ex?.ToString & Environment.NewLine)
        End Sub

        Public Function GetDateString(value As Date, format As String) As String
            Return value.ToString(format, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' Sets result from text written in format, or written as Date.ToString() writes it (the
        ''' current culture's "G" pattern); an empty or unreadable text leaves result as it was.
        ''' </summary>
        Public Sub ConvertToDate(text As String, ByRef result As Date, format As String)
            Dim parsed As Date
            If Date.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, parsed) OrElse
               Date.TryParseExact(text, "G", CultureInfo.CurrentCulture, DateTimeStyles.None, parsed) Then
                result = parsed
            End If
        End Sub
    End Class
End Namespace
