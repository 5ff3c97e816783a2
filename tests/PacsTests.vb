' The rules of the PACS link: the patient number that it carries, its form, and when it shows.
<Collection("Site")>
Public Class PacsTests
    Private ReadOnly site As SiteFixture

    Public Sub New(ByVal fixture As SiteFixture)
        site = fixture
    End Sub

    ''' <summary>
    ''' Nothing becomes the SQL keyword NULL; anything else is wrapped in single quotes as it
    ''' stands.
    ''' </summary>
    Private Shared Function Quote(ByVal strValue As String) As String
        Return If(strValue Is Nothing, "NULL", "'" & strValue & "'")
    End Function

    ''' <summary>
    ''' The inserted values follow HospitalSettingsDto's order. With PatNoValueinPACS Y, the zeros
    ''' after any letters are dropped: "AB0001234" gives "AB1234". With N, OPPARAM decides: char Y
    ''' with mode A, D or S keeps the prefix, "P000001234" gives "P1234", and char N or mode M gives
    ''' "1234". With no OPPARAM row, the number passes through unchanged.
    ''' </summary>
    <Theory>
    <InlineData("Y", "Y", "A", "P", "00001234", "1234")>
    <InlineData("Y", "Y", "A", "P", "AB0001234", "AB1234")>
    <InlineData("N", "Y", "A", "P", "P000001234", "P1234")>
    <InlineData("N", "Y", "D", "P", "P000001234", "P1234")>
    <InlineData("N", "Y", "S", "PT", "PT00001234", "PT1234")>
    <InlineData("N", "Y", "D", Nothing, "PT00001234", "PT1234")>
    <InlineData("N", "Y", "M", "P", "000001234", "1234")>
    <InlineData("N", "N", "A", "P", "000001234", "1234")>
    <InlineData("N", Nothing, Nothing, Nothing, "000001234", "000001234")>
    Public Sub PatientNumberFollowsTheNumberingParameters(ByVal strPatNoValue As String, ByVal strChar As String, ByVal strMode As String, ByVal strFirst As String, ByVal strPtNo As String, ByVal strExpected As String)
        site.Given("INSERT INTO HOSPITALSETTINGS VALUES ('Y', '" & strPatNoValue & "', 'http://127.0.0.1/pacs?', '', 'Format-4', 'u', 'p');" &
            If(strChar Is Nothing, "", "INSERT INTO OPPARAM VALUES (" & Quote(strChar) & ", " & Quote(strMode) & ", " & Quote(strFirst) & ");"))
        ' Format-4 builds PacsLink & "PatientID=" & number & "&Username=" & user & "&Password=" &
        ' password; the ampersands appear as &amp; in the HTML.
        Assert.Contains("href='http://127.0.0.1/pacs?PatientID=" & strExpected & "&amp;Username=u&amp;Password=p'", site.Page("pt_no=" & strPtNo))
    End Sub

    ''' <summary>
    ''' Format-2 appends the stored number raw, here P000001234, with no account details. Only the
    ''' http link gets target='_blank'; the viewer: link does not.
    ''' </summary>
    <Theory>
    <InlineData("Format-2", "http://127.0.0.1/pacs/", "<a href='http://127.0.0.1/pacs/P000001234'  target='_blank'  class=")>
    <InlineData("Format-4", "viewer:?", "<a href='viewer:?PatientID=P1234&amp;Username=u&amp;Password=p'  class=")>
    Public Sub LinkFollowsTheFormatAndOpensWebAddressesApart(ByVal strFormat As String, ByVal strLink As String, ByVal strExpected As String)
        site.Given("INSERT INTO HOSPITALSETTINGS VALUES ('Y', 'N', '" & strLink & "', '', '" & strFormat & "', 'u', 'p'); INSERT INTO OPPARAM VALUES ('Y', 'A', 'P');")
        Assert.Contains(strExpected, site.Page("pt_no=P000001234"))
    End Sub

    <Fact>
    Public Sub PublicNetworkTakesThePublicLink()
        site.Given(TreatmentSummaryTests.Pacs)
        Dim strConfig As String = Path.Combine(site.Root, "web.config")
        Dim strSaved As String = File.ReadAllText(strConfig)
        Try
            ' The replace matches the literal attribute text of the copied web.config; the copy is
            ' changed, not the repository's file.
            File.WriteAllText(strConfig, strSaved.Replace("key=""PublicNetwork"" value=""N""", "key=""PublicNetwork"" value=""Y"""))
            Assert.True(WaitFor(Function() site.Page("pt_no=P000001234").Contains("href='http://127.0.0.1/public?PatientID=P000001234&amp;")))
        Finally
            ' Restoring in Finally brings PublicNetwork back to N even if the wait fails, so later
            ' tests in the shared site see the internal link.
            File.WriteAllText(strConfig, strSaved)
        End Try
        ' Waits for the restart after the restore and checks that the internal link is back.
        Assert.True(WaitFor(Function() site.Page("pt_no=P000001234").Contains("href='http://127.0.0.1/pacs?PatientID=P000001234&amp;")))
    End Sub

    ' The host restarts the application once it sees web.config change, and drops the requests that come meanwhile.
    Private Shared Function WaitFor(ByVal condition As Func(Of Boolean)) As Boolean
        Thread.Sleep(3000)
        ' Up to 60 tries 500 ms apart, about 30 seconds after the first 3-second pause.
        For i As Integer = 1 To 60
            Try
                If condition() Then Return True
            Catch ex As AggregateException
            End Try
            Thread.Sleep(500)
        Next
        Return False
    End Function

    <Fact>
    Public Sub PacsOffHidesTheLink()
        site.Given("INSERT INTO HOSPITALSETTINGS VALUES ('N', 'N', 'http://127.0.0.1/pacs?', '', 'Format-4', 'u', 'p');")
        ' With EnablePACSButton N, the whole PACS container is left out, not just emptied.
        Assert.DoesNotContain("id=""divTreatmentPacs""", site.Page("pt_no=P000001234"))
    End Sub
End Class
