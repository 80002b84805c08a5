Imports System.IO
Imports System.Web
Imports System.Web.Hosting
Imports System.Web.UI
Imports System.Configuration

Namespace Cylaza.Sysatro.CAS.Core

    ''' <summary>
    ''' Functions that the pages share: the session check, client scripts and the log file.
    ''' </summary>
    Public Class GenFunction

        ''' <summary>
        ''' Raises an error when no user is signed in.
        ''' </summary>
        Public Sub CheckSession()
            If String.IsNullOrEmpty(CStr(HttpContext.Current.Session("UserCode"))) Then
                Throw New Exception("Session expired: no user is signed in")
            End If
        End Sub

        ''' <summary>
        ''' Registers a script through the ScriptManager, so that it also runs after a partial
        ''' postback: a startup script after the form's controls, or a block at the top of the form.
        ''' </summary>
        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal startup As Boolean)
            Dim key As String = Guid.NewGuid().ToString()
            If startup Then
                ScriptManager.RegisterStartupScript(page, page.GetType(), key, script, True)
            Else
                ScriptManager.RegisterClientScriptBlock(page, page.GetType(), key, script, True)
            End If
        End Sub

        ''' <summary>
        ''' Appends an entry to the log file that the app setting LogFile names.
        ''' </summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal note1 As String, ByVal note2 As String)
            Dim entry As String = Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message & Environment.NewLine & ex.ToString() & Environment.NewLine
            For Each note As String In {note1, note2}
                If Not String.IsNullOrEmpty(note) Then entry &= note & Environment.NewLine
            Next
            File.AppendAllText(HostingEnvironment.MapPath(ConfigurationManager.AppSettings("LogFile")), entry)
        End Sub

    End Class

End Namespace
