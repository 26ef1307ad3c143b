Imports System.Configuration
Imports System.Globalization
Imports System.IO
Imports System.Web.Hosting
Imports System.Web.UI

''' <summary>
''' Helpers for pages: client scripts, exact date parsing and formatting, and the log file.
''' </summary>
Public Class GenFunction

    Public Sub RunScript(ByVal page As Page, ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        ' Wrapping in jQuery's ready handler delays the script until the page is loaded, which
        ' needs jQuery on the page.
        If addScriptTag Then Script = "$(document).ready(function() {   " & Script & "});"
        ' The key is built from the second plus a random number. This lets several blocks
        ' registered in one request each get their own key, because a repeated key would be
        ' registered only once.
        ScriptManager.RegisterClientScriptBlock(page, page.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub

    Public Function ConvertToDate(ByVal strDate As String, ByRef dtDate As Date, ByVal strFormat As String) As Boolean
        Dim dtParsed As Date
        ' Exact format in the invariant culture. On failure dtDate keeps its old value, so
        ' "31/02/2025" or "" leaves the caller's date untouched.
        If DateTime.TryParseExact(strDate, strFormat, CultureInfo.InvariantCulture, DateTimeStyles.None, dtParsed) Then
            dtDate = dtParsed
            Return True
        End If
        Return False
    End Function

    Public Function GetDateString(ByVal dtDate As Date, ByVal strFormat As String) As String
        Return dtDate.ToString(strFormat, CultureInfo.InvariantCulture)
    End Function

    Public Sub AddToLogFile(ByVal strMessage As String)
        Dim strPath As String = ConfigurationManager.AppSettings("LogFile")
        ' A path starting with "~" is mapped to a file path under the site. The folder is created
        ' if missing, and each message is appended as one timestamped line.
        If strPath.StartsWith("~") Then strPath = HostingEnvironment.MapPath(strPath)
        Directory.CreateDirectory(Path.GetDirectoryName(strPath))
        File.AppendAllText(strPath, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & " " & strMessage & Environment.NewLine)
    End Sub

End Class
