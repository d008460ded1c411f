Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions
Imports System.Web

''' <summary>The page served as run.sh starts it, on its own port, with the sample database made anew
''' (a database that was there is put back afterwards).</summary>
Public Class Host
    Implements IDisposable

    ''' <summary>
    ''' Passed to run.sh as PORT and used in the address of every Browser request.
    ''' </summary>
    Public Const Port As Integer = 18080
    Private ReadOnly _run As Process
    ''' <summary>
    ''' The site's sample database. An existing file is moved to .bak before the run, and Dispose
    ''' moves it back after deleting the test copy.
    ''' </summary>
    Public Shared ReadOnly Database As String = Path.Combine(TestDatabase.RepoRoot, "src", "App_Data", "dialysis.db")

    Public Sub New()
        If File.Exists(Database) Then File.Move(Database, Database & ".bak")
        Dim info As New ProcessStartInfo("bash", "run.sh") With {.WorkingDirectory = TestDatabase.RepoRoot, .UseShellExecute = False}
        info.EnvironmentVariables("PORT") = Port
        info.EnvironmentVariables("RUNDIR") = Path.Combine(Path.GetTempPath(), "hdfs-host-" & Port)
        _run = Process.Start(info)
        ' Polls the sign-in page once a second, up to 120 tries, until the server answers; a
        ' refused connection arrives as WebException.
        For attempt As Integer = 1 To 120
            Try
                Call New Browser().Open("/Login.aspx")
                Exit For
            Catch ex As WebException
                Threading.Thread.Sleep(1000)
            End Try
        Next
    End Sub

    Public Shared ReadOnly Property LogFile As String
        Get
            Return Path.Combine(TestDatabase.RepoRoot, "src", "App_Data", "ErrorLog.txt")
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        ' SIGTERM goes to the bash process running run.sh, which then has up to 20 seconds to
        ' exit.
        Process.Start("kill", "-TERM " & _run.Id).WaitForExit()
        _run.WaitForExit(20000)
        File.Delete(Database)
        If File.Exists(Database & ".bak") Then File.Move(Database & ".bak", Database)
    End Sub
End Class

''' <summary>What a browser sends: cookies, the form's fields, and the page script's partial postbacks.</summary>
Public Class Browser
    Private ReadOnly _cookies As New CookieContainer
    ''' <summary>
    ''' Fields holds the form state sent on the next post; Url is the last response's address after
    ''' redirects.
    ''' </summary>
    Public ReadOnly Fields As New Dictionary(Of String, String)
    Public Url As String

    ''' <summary>
    ''' Without a session the page redirects to sign-in, so Url then points there with ReturnUrl.
    ''' Posting the user code to it signs in and redirects back, and that page's fields are loaded.
    ''' </summary>
    Public Shared Function SignedIn(ByVal userCode As String, ByVal page As String) As Browser
        Dim browser As New Browser
        browser.Open(page)
        browser.Load(browser.Send(browser.Url, New Dictionary(Of String, String) From {{"UserCode", userCode}}, False))
        Return browser
    End Function

    Public Function Open(ByVal page As String) As String
        Return Load(Send("http://127.0.0.1:" & Host.Port & page, Nothing, False))
    End Function

    Private Function Load(ByVal html As String) As String
        Fields.Clear()
        ReadFields(html)
        Return html
    End Function

    ''' <summary>Posts back as the page's script does for a control in an UpdatePanel; returns the delta answer.</summary>
    Public Function PostBack(ByVal control As String, ByVal Optional image As Boolean = False) As String
        ' Adds to the current fields what the ASP.NET AJAX script sends: the panel and trigger in
        ' the ScriptManager field, plus the async flag. An image button is identified by its click
        ' coordinates, not by __EVENTTARGET.
        Dim form As New Dictionary(Of String, String)(Fields)
        form("ScriptManager1") = "UpdDyalisisFlowSh|" & control
        form("__ASYNCPOST") = "true"
        form("__EVENTTARGET") = If(image, "", control)
        If image Then
            form(control & ".x") = "8"
            form(control & ".y") = "8"
        End If
        Dim delta As String = Send(Url, form, True)
        Dim i As Integer = 0
        ' The delta is a run of length|type|id|content| records. Example:
        ' 5|hiddenField|__VIEWSTATE|abcde| gives the content abcde and moves i by 1 + 11 + 11 + 5
        ' + 4 = 32. Hidden fields are updated, panels are re-read, and other records are skipped.
        Do While i < delta.Length
            Dim parts As String() = delta.Substring(i).Split({"|"c}, 4)
            Dim content As String = parts(3).Substring(0, CInt(parts(0)))
            If parts(1) = "hiddenField" Then Fields(parts(2)) = content
            If parts(1) = "updatePanel" Then ReadFields(content)
            i += parts(0).Length + parts(1).Length + parts(2).Length + content.Length + 4
        Loop
        Return delta
    End Function

    ''' <summary>The field whose name ends with the control's id, as the repeater names them.</summary>
    Public Sub SetField(ByVal id As String, ByVal value As String)
        ' Repeater fields are named like RepFlowSheet$ctl00$txtDate, so an id matches by its $
        ' suffix; First throws when no field matches.
        Fields(Fields.Keys.First(Function(name) name.EndsWith("$" & id) OrElse name = id)) = value
    End Sub

    Private Sub ReadFields(ByVal html As String)
        For Each input As Match In Regex.Matches(html, "<input [^>]*>")
            Dim name As Match = Regex.Match(input.Value, " name=""([^""]*)""")
            ' Buttons are left out because a browser sends them only when clicked; an input with
            ' no value attribute reads as ''.
            If name.Success AndAlso Not Regex.IsMatch(input.Value, "type=""(submit|image|button)""") Then
                Fields(name.Groups(1).Value) = HttpUtility.HtmlDecode(Regex.Match(input.Value, " value=""([^""]*)""").Groups(1).Value)
            End If
        Next
        ' Only textareas whose name is the first attribute are found; leading line breaks are
        ' trimmed.
        For Each area As Match In Regex.Matches(html, "<textarea name=""([^""]*)""[^>]*>([^<]*)</textarea>")
            Fields(area.Groups(1).Value) = HttpUtility.HtmlDecode(area.Groups(2).Value).TrimStart(ControlChars.Cr, ControlChars.Lf)
        Next
    End Sub

    Private Function Send(ByVal address As String, ByVal form As Dictionary(Of String, String), ByVal async As Boolean) As String
        Dim request As HttpWebRequest = WebRequest.Create(address)
        request.CookieContainer = _cookies
        If form IsNot Nothing Then
            request.Method = "POST"
            request.ContentType = "application/x-www-form-urlencoded; charset=utf-8"
            ' This header makes the ScriptManager answer with a delta instead of a full page.
            If async Then request.Headers("X-MicrosoftAjax") = "Delta=true"
            Using writer As New StreamWriter(request.GetRequestStream())
                writer.Write(String.Join("&", form.Select(Function(f) HttpUtility.UrlEncode(f.Key) & "=" & HttpUtility.UrlEncode(f.Value))))
            End Using
        End If
        ' An error status throws WebException; the shared cookie container keeps the session
        ' across requests.
        Using response As WebResponse = request.GetResponse(), reader As New StreamReader(response.GetResponseStream())
            Url = response.ResponseUri.ToString()
            Return reader.ReadToEnd()
        End Using
    End Function
End Class
