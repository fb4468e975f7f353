' Functions that the application's pages share.
Public Class GenFunction

    Public Function GetDateString(value As Date, format As String) As String
        Return value.ToString(format, CultureInfo.InvariantCulture)
    End Function

    ' False when the text is no date in exactly that format.
    Public Function ConvertToDate(text As String, ByRef result As Date, format As String) As Boolean
        Return Date.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, result)
    End Function

    ' Registers the script with the page's ScriptManager under a key of its own, wrapped in
    ' document-ready when addScriptTag is set.
    Public Sub RunScript(page As Page, script As String, addScriptTag As Boolean)
        If addScriptTag Then
            script = "$(document).ready(function() {   " & script & "});"
        End If
        ScriptManager.RegisterClientScriptBlock(page, page.GetType(), Date.Now.ToString("yyyyMMddHHmmss") + CStr(Rnd(1500)), script, True)
    End Sub

    ' Appends the message and the exception to App_Data/ErrorLog.txt.
    Public Sub AddToLogFile(message As String, ex As Exception, screen As String, user As String)
        Dim folder = Path.Combine(HttpRuntime.AppDomainAppPath, "App_Data")
        Directory.CreateDirectory(folder)
        File.AppendAllText(Path.Combine(folder, "ErrorLog.txt"),
                           String.Join(" | ", Date.Now.ToString("yyyy-MM-dd HH:mm:ss"), message, screen, user, ex.ToString()) & Environment.NewLine)
    End Sub

End Class
