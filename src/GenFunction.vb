Imports System.Globalization
Imports System.IO
Imports System.Web.Hosting
Imports System.Web.UI

Public Class GenFunction

    Private Shared scriptCount As Integer

    Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal addScriptTags As Boolean)
        ' RegisterStartupScript ignores a script whose type and key are already registered on the
        ' page, so each call gets its own key. Interlocked keeps the shared counter correct when
        ' requests run at the same time.
        Dim key As String = "GenScript" & System.Threading.Interlocked.Increment(scriptCount)
        ScriptManager.RegisterStartupScript(page, page.GetType(), key, script, addScriptTags)
    End Sub

    Public Function ConvertToDate(ByVal text As String, ByRef value As Date, ByVal format As String) As Boolean
        Dim parsed As Date
        ' The text must match the format exactly and is read with the invariant culture. On
        ' failure, value keeps its old contents and False is returned.
        If Not Date.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, parsed) Then
            Return False
        End If
        value = parsed
        Return True
    End Function

    Public Function GetDateString(ByVal value As Date, ByVal format As String) As String
        Return value.ToString(format, CultureInfo.InvariantCulture)
    End Function

    Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal info1 As String, ByVal info2 As String)
        ' The hh and tt pair writes the time on a 12-hour clock with an AM or PM marker.
        Dim line As String = Date.Now.ToString("dd/MM/yyyy hh:mm:ss tt", CultureInfo.InvariantCulture) & " " & message
        If info1 <> "" Then line &= " " & info1
        If info2 <> "" Then line &= " " & info2
        If ex IsNot Nothing Then line &= Environment.NewLine & ex.ToString()
        ' Locking on the type serialises appends from concurrent requests in this process to the
        ' single log file under App_Data.
        SyncLock GetType(GenFunction)
            File.AppendAllText(HostingEnvironment.MapPath("~/App_Data/ErrorLog.txt"), line & Environment.NewLine)
        End SyncLock
    End Sub

End Class
