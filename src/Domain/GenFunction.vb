Namespace Cylaza.Sysatro.CAS.Domain

    ''' <summary>
    ''' General functions shared by the pages
    ''' </summary>
    Public Class GenFunction

        ''' <summary>
        ''' Registering a script through the ScriptManager, so that it runs after full and partial postbacks;
        ''' a startup script runs once the page's elements exist, a script block before them
        ''' </summary>
        Public Sub RunScript(ByVal page As Page, ByVal sScript As String, ByVal bStartup As Boolean)
            If bStartup Then
                ScriptManager.RegisterStartupScript(page, page.GetType(), Guid.NewGuid().ToString(), sScript, True)
            Else
                ScriptManager.RegisterClientScriptBlock(page, page.GetType(), Guid.NewGuid().ToString(), sScript, True)
            End If
        End Sub

        ''' <summary>
        ''' Appending a message and its exception to the log file named by the LogFile setting
        ''' </summary>
        Public Sub AddToLogFile(ByVal sMessage As String, ByVal ex As Exception, ByVal sUserName As String, ByVal sFormName As String)
            Dim sPath As String = HostingEnvironment.MapPath(ConfigurationManager.AppSettings("LogFile"))
            Directory.CreateDirectory(Path.GetDirectoryName(sPath))
            File.AppendAllText(sPath, Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & sUserName & " " & sFormName & " " & sMessage &
                               Environment.NewLine & Convert.ToString(ex) & Environment.NewLine)
        End Sub

    End Class

End Namespace
