' Starts the site as start.sh does, on a port of its own and in an application root of its own whose database
' is made from App_Data's schema alone, and stops it afterwards. The tests put in the rows that they need.
Public Class SiteFixture
    Implements IDisposable

    ''' <summary>
    ''' Starts at the test binary folder; the constructor climbs up from here to the folder holding
    ''' start.sh.
    ''' </summary>
    Public ReadOnly Repo As String = AppDomain.CurrentDomain.BaseDirectory
    ''' <summary>
    ''' A fresh GUID folder under the temp path gives each fixture its own database and web.config
    ''' copy.
    ''' </summary>
    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "treatmentsummary-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly BaseUrl As String
    Private ReadOnly objSite As Process

    Public Sub New()
        ' TrimEnd removes a trailing slash, so GetDirectoryName moves up one folder instead of
        ' only stripping the slash.
        Do Until File.Exists(Path.Combine(Repo, "start.sh"))
            Repo = Path.GetDirectoryName(Repo.TrimEnd("/"c))
        Loop
        ' bin, src, stubs, img and images are symlinked back to the repository, while web.config
        ' is copied, so a test can edit it without touching the repository. emr.db is built from
        ' schema.sql alone.
        Run("bash", "-c ""mkdir -p '" & Root & "/App_Data' && ln -s '" & Repo & "'/{bin,src,stubs,img,images} '" & Root & "/'" &
            " && cp '" & Repo & "/web.config' '" & Root & "/' && sqlite3 '" & Root & "/App_Data/emr.db' < '" & Repo & "/App_Data/schema.sql'""")
        ' Port 0 lets the OS choose a free loopback port; the listener stops at once so the site
        ' can bind that port.
        Dim listener As TcpListener = New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        BaseUrl = "http://127.0.0.1:" & port
        ' start.sh gets the application root and port through the SITE_ROOT and PORT environment
        ' variables.
        Dim info As ProcessStartInfo = New ProcessStartInfo("bash", "'" & Repo & "/start.sh'") With {.UseShellExecute = False}
        info.EnvironmentVariables("SITE_ROOT") = Root
        info.EnvironmentVariables("PORT") = port.ToString()
        objSite = Process.Start(info)
        ' Polls the sign-in stub up to 240 times 500 ms apart, about two minutes; any
        ' WebException, such as a refused connection, means the site is not up yet.
        For i As Integer = 1 To 240
            Try
                Dim strPage As String = New WebClient().DownloadString(BaseUrl & "/stubs/Login.aspx")
                Return
            Catch ex As WebException
                Thread.Sleep(500)
            End Try
        Next
        ' A constructor that throws leaves no object for the runner to dispose, so it stops the
        ' process and removes the root itself.
        Dispose()
        Throw New Exception("The site did not start at " & BaseUrl)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' kill sends the default signal to the started bash process, then waits up to 20 seconds
        ' before the root is deleted.
        Run("kill", objSite.Id.ToString())
        objSite.WaitForExit(20000)
        Run("rm", "-rf '" & Root & "'")
    End Sub

    Private Sub Run(ByVal strFile As String, ByVal strArgs As String, Optional ByVal strInput As String = Nothing)
        ' stdin is redirected only when input is given.
        Dim info As ProcessStartInfo = New ProcessStartInfo(strFile, strArgs) With {.UseShellExecute = False, .RedirectStandardInput = strInput IsNot Nothing}
        Using objProcess As Process = Process.Start(info)
            If strInput IsNot Nothing Then
                objProcess.StandardInput.Write(strInput)
                ' Closing stdin ends sqlite3's input, so it runs the script and exits; without
                ' this, WaitForExit would wait forever.
                objProcess.StandardInput.Close()
            End If
            objProcess.WaitForExit()
            ' A nonzero exit, such as an SQL error in Given, fails the calling test with the
            ' command line in the message.
            If objProcess.ExitCode <> 0 Then Throw New Exception(strFile & " " & strArgs & " failed")
        End Using
    End Sub

    ' Empties every table, then runs the SQL given.
    Public Sub Given(ByVal strSql As String)
        ' Deletes and inserts run in one sqlite3 session through stdin, so a test sees only its
        ' own rows whatever ran before.
        Run("sqlite3", "'" & Root & "/App_Data/emr.db'", "DELETE FROM DOCTOR; DELETE FROM DOCTORSETTINGS; DELETE FROM HOSPITAL; DELETE FROM HOSPITALSETTINGS;" &
            " DELETE FROM OPPARAM; DELETE FROM OPVISIT; DELETE FROM DISCHARGESUMMARY; DELETE FROM USERMENU;" & strSql)
    End Sub

    ' Signs in through the sign-in stand-in and returns the page that it leads back to.
    Public Function Page(ByVal strQuery As String, Optional ByVal strUserCode As String = "U001", Optional ByVal strHoCode As String = "H01") As String
        Using client As HttpClient = New HttpClient()
            ' ReturnUrl is escaped so its own ? and & stay inside that one parameter; the default
            ' U001 and H01 match the USERMENU rows of PrintRightComesFromTheUsersMenuRights.
            Return client.GetStringAsync(BaseUrl & "/stubs/Login.aspx?UserName=Tester&UserCode=" & strUserCode & "&HoCode=" & strHoCode &
                "&ReturnUrl=" & Uri.EscapeDataString("/src/TreatmentSummary.aspx?" & strQuery)).Result
        End Using
    End Function

    ''' <summary>
    ''' Matches only inputs with a double-quoted id, so the single-quoted hidden inputs of the visit
    ''' list need their own regex. It gives "" when the input or its value is missing.
    ''' </summary>
    Public Shared Function Value(ByVal html As String, ByVal id As String) As String
        Dim tag As String = Regex.Match(html, "<input[^>]* id=""" & id & """[^>]*>").Value
        Return Regex.Match(tag, "value=""([^""]*)""").Groups(1).Value
    End Function

    Public Shared Function Text(ByVal html As String, ByVal id As String) As String
        ' Takes the text between the tag carrying the id and the next "<", e.g. <span
        ' id="spnDate">10/12/2026</span> gives "10/12/2026"; a missing element or a nested tag
        ' gives "".
        Return Regex.Match(html, " id=""" & id & """[^>]*>([^<]*)<").Groups(1).Value
    End Function
End Class

''' <summary>
''' All classes marked Collection("Site") share one SiteFixture, and xUnit runs one collection's
''' tests one at a time, so Given's table wipes never overlap.
''' </summary>
<CollectionDefinition("Site")>
Public Class SiteCollection
    Implements ICollectionFixture(Of SiteFixture)
End Class
