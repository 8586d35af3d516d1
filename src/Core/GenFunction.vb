Namespace Cylaza.Sysatro.CAS.Core

    Public Class GenFunction

        ''' <summary>
        ''' Purpose     : Sends the user to the sign-in (the forms loginUrl) when the session holds no store counter
        ''' </summary>
        Public Sub CheckSession()
            If HttpContext.Current.Session("StoreCounter") Is Nothing Then
                HttpContext.Current.Response.Redirect(FormsAuthentication.LoginUrl)
            End If
        End Sub

        ''' <summary>
        ''' Purpose     : Runs the script in the browser after this response, on a full or a partial postback
        ''' </summary>
        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal useClientScript As Boolean)
            Dim key As String = Guid.NewGuid().ToString()
            If useClientScript Then
                page.ClientScript.RegisterStartupScript(page.GetType(), key, script, True)
            Else
                ScriptManager.RegisterStartupScript(page, page.GetType(), key, script, True)
            End If
        End Sub

        ''' <summary>
        ''' Purpose     : Appends a dated entry to the log file that the LogFile app setting names
        ''' </summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal details1 As String, ByVal details2 As String)
            Dim logFile As String = HttpContext.Current.Server.MapPath(ConfigurationManager.AppSettings("LogFile"))
            Directory.CreateDirectory(Path.GetDirectoryName(logFile))
            File.AppendAllText(logFile, String.Format("{0:yyyy-MM-dd HH:mm:ss} {1}{5}{2}{5}{3} {4}{5}", DateTime.Now, message, ex, details1, details2, Environment.NewLine))
        End Sub

    End Class

End Namespace
