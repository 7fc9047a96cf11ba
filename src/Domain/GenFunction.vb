Imports System.Globalization
Imports System.IO

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' Helpers shared by the pharmacy-store pages: the session check, start-up scripts, the log
    ''' file and the dd/MM/yyyy date conversions.
    ''' </summary>
    Public Class GenFunction

        Private Shared _scriptCount As Integer

        ''' <summary>
        ''' Sends a request whose session lacks the values the sign-in puts there to the sign-in
        ''' page named by the "SignInUrl" setting.
        ''' </summary>
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            For Each key As String In New String() {"UserCode", "UserName", "HoCode", "StoreCounter"}
                If context.Session(key) Is Nothing Then
                    context.Response.Redirect(ConfigurationManager.AppSettings("SignInUrl") & "?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl))
                    Return
                End If
            Next
        End Sub

        ''' <summary>
        ''' Registers a start-up script through the ScriptManager, so that it runs after a full
        ''' load and after a partial post-back alike, in the order registered. The page passes
        ''' False for its message calls, which must run too, so every script gets its tags.
        ''' </summary>
        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal addScriptTags As Boolean)
            Dim key As String = "RunScript" & Threading.Interlocked.Increment(_scriptCount)
            ScriptManager.RegisterStartupScript(page, GetType(Page), key, script, True)
        End Sub

        ''' <summary>
        ''' Appends the message and the exception to the day's log file in the folder that the
        ''' "LogFolder" setting names. The abort that ends a redirected request is not an error.
        ''' </summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal moduleName As String, ByVal userName As String)
            If TypeOf ex Is Threading.ThreadAbortException Then Return
            Dim folder As String = HttpContext.Current.Server.MapPath(ConfigurationManager.AppSettings("LogFolder"))
            Directory.CreateDirectory(folder)
            File.AppendAllText(Path.Combine(folder, "Error_" & Date.Now.ToString("yyyyMMdd") & ".log"),
                               Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message & Environment.NewLine & Convert.ToString(ex) & Environment.NewLine)
        End Sub

        Public Function GetDateString(ByVal value As Date, ByVal format As String) As String
            Return value.ToString(format, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' Reads text in the given format into value; text that does not fit leaves value as it
        ''' was and returns False.
        ''' </summary>
        Public Function ConvertToDate(ByVal text As String, ByRef value As Date, ByVal format As String) As Boolean
            Dim parsed As Date
            If Date.TryParseExact(Convert.ToString(text).Trim(), format, CultureInfo.InvariantCulture, DateTimeStyles.None, parsed) Then
                value = parsed
                Return True
            End If
            Return False
        End Function

    End Class

End Namespace
