Imports System.Configuration
Imports System.IO
Imports System.Web.Hosting

Namespace Cylaza.Sysatro.CAS.Domain

    Public Class GenFunction

        ' Appends an entry to the log file named by the setting "LogFile" (an application path).
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal detail As String, ByVal source As String)
            Dim logFile As String = HostingEnvironment.MapPath(ConfigurationManager.AppSettings("LogFile"))
            Directory.CreateDirectory(Path.GetDirectoryName(logFile))
            File.AppendAllText(logFile, String.Join(" | ", Now.ToString("yyyy-MM-dd HH:mm:ss"), message, detail, source, ex.ToString()) & Environment.NewLine)
        End Sub

    End Class

End Namespace
