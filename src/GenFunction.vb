Public Class GenFunction

    ''' <summary>
    ''' Runs the script in the browser once the response arrives, after a full or a partial
    ''' (UpdatePanel) postback. Each call has a key of its own, so all calls of a request run in order.
    ''' </summary>
    Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal addScriptTags As Boolean)
        ScriptManager.RegisterStartupScript(page, page.GetType(), Guid.NewGuid().ToString(), script, addScriptTags)
    End Sub

    ''' <summary>
    ''' Appends one entry to the log file that the LogFile setting names.
    ''' </summary>
    Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal firstNote As String, ByVal secondNote As String)
        Dim logPath = Hosting.HostingEnvironment.MapPath(ConfigurationManager.AppSettings("LogFile"))
        File.AppendAllText(logPath, Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message & vbCrLf & _
                                    ex.ToString() & vbCrLf & firstNote & " " & secondNote & vbCrLf)
    End Sub

    Public Function GetDateString(ByVal dateValue As Date, ByVal format As String) As String
        Return dateValue.ToString(format, Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
