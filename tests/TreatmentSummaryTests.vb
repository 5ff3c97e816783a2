' One test for each job of the page, through the site as a user reaches it.
<Collection("Site")>
Public Class TreatmentSummaryTests
    ''' <summary>
    ''' Columns run code, salutation, name, speciality, hide flag; D2's NULL speciality and Y flag
    ''' give "Prof. Meera Nair, " and hdnDataHideCon in the visit list.
    ''' </summary>
    Public Const Doctors As String = "INSERT INTO DOCTOR VALUES ('D1', 'Dr.', 'Anil Kumar', 'Cardiology', 'N'), ('D2', 'Prof.', 'Meera Nair', NULL, 'Y');"
    Public Const Hospitals As String = "INSERT INTO HOSPITAL VALUES ('H01', 'City Hospital'), ('H02', 'Lakeside Clinic');"
    ''' <summary>
    ''' Sets both the internal and the public link, so PublicNetworkTakesThePublicLink can tell them
    ''' apart.
    ''' </summary>
    Public Const Pacs As String = "INSERT INTO HOSPITALSETTINGS VALUES ('Y', 'N', 'http://127.0.0.1/pacs?', 'http://127.0.0.1/public?', 'Format-4', 'u', 'p');"
    Private ReadOnly site As SiteFixture

    Public Sub New(ByVal fixture As SiteFixture)
        site = fixture
    End Sub

    <Fact>
    Public Sub RequestWithoutSessionGoesToSignInAndBack()
        ' OPVISIT columns run key, patient, doctor, hospital, visit date, visit serial number,
        ' hide flag.
        site.Given(Doctors & "INSERT INTO OPVISIT VALUES (1, 'P1', 'D1', NULL, '2026-12-10 10:00:00', 1, 'N');")
        Dim strLocation As String
        ' Auto-redirect is off so the Location header can be read instead of followed.
        Using client As HttpClient = New HttpClient(New HttpClientHandler() With {.AllowAutoRedirect = False})
            strLocation = client.GetAsync(site.BaseUrl & "/src/TreatmentSummary.aspx?pt_no=P1&DoCode=D1").Result.Headers.Location.OriginalString
        End Using
        ' CheckSession URL-encodes the raw URL, so it is unescaped before comparing.
        Assert.Equal("/stubs/Login.aspx?ReturnUrl=/src/TreatmentSummary.aspx?pt_no=P1&DoCode=D1", Uri.UnescapeDataString(strLocation))
        Using client As HttpClient = New HttpClient()
            ' The stub takes the sign-in values from the query and leads back to ReturnUrl; the
            ' visit date 2026-12-10 shows as 10/12/2026.
            Dim html As String = client.GetStringAsync(site.BaseUrl & strLocation & "&UserCode=U001&UserName=Tester&HoCode=H01").Result
            Assert.Equal("10/12/2026", SiteFixture.Text(html, "spnDate"))
        End Using
    End Sub

    <Fact>
    Public Sub PreviousVisitsFillTheHeaderAndTheVisitList()
        ' The newer visit, key 2, comes first in GetOpVisits' order and fills the header, so
        ' hidOpnKey is 2 and the older D2 visit follows it.
        site.Given(Doctors & Hospitals & "INSERT INTO OPVISIT VALUES (1, 'P1', 'D2', 'H02', '2026-11-20 09:00:00', 7, 'N'), (2, 'P1', 'D1', 'H01', '2026-12-10 10:00:00', 8, 'N');")
        Dim html As String = site.Page("pt_no=P1&DoCode=D1&OPIP=OP")
        Assert.Equal("10/12/2026", SiteFixture.Text(html, "spnDate"))
        ' "Dr:" is the caption when the doctor has no DefaultDocLabel;
        ' DoctorSettingsFillTheHiddenFlags shows a label replacing it.
        Assert.Equal("Dr:", SiteFixture.Text(html, "spnDocCaption"))
        Assert.Equal("Dr. Anil Kumar, Cardiology", SiteFixture.Text(html, "spnDoctor"))
        Assert.Equal("Hospital/Clinic:", SiteFixture.Text(html, "SpnHospitalHead"))
        Assert.Equal("City Hospital", SiteFixture.Text(html, "SpnHospital"))
        Assert.Equal("2", SiteFixture.Value(html, "hidOpnKey"))
        ' Only the first row gets ClsSelectedDate, and only D2's row carries hdnDataHideCon. The
        ' hospital column shows because two hospitals exist.
        Assert.Contains("<td style='border-bottom: 1px solid white;'>Hospital/Clinic</td></tr><tr class='ClsSelectedDate'><td>10/12/2026 <input type='hidden' id='hdnVisitKey' value='2'/>" &
            "<input type='hidden' id='hdnVisitSlNo' value='8'/> </td><td>Dr. Anil Kumar, Cardiology<input type='hidden' id='hdnDocCode' value='D1' ></td>" &
            "<td title='Hospital/Clinic'>City Hospital <input type='hidden' id='hdnHoCode' value='H01'/> </td></tr><tr><td>20/11/2026 <input type='hidden' id='hdnVisitKey' value='1'/>" &
            "<input type='hidden' id='hdnVisitSlNo' value='7'/> </td><td>Prof. Meera Nair, <input type='hidden' id='hdnDocCode' value='D2' ><input type='hidden' id='hdnDataHideCon' value='Y' ></td>" &
            "<td title='Hospital/Clinic'>Lakeside Clinic <input type='hidden' id='hdnHoCode' value='H02'/> </td></tr></table>", html)
    End Sub

    <Fact>
    Public Sub DoctorSettingsFillTheHiddenFlags()
        ' Values follow DO_CODE and then DoctorSettingsDto's order; D1's last value,
        ' 'Consultant:', is DefaultDocLabel.
        site.Given(Doctors & "INSERT INTO OPVISIT VALUES (1, 'P1', 'D1', NULL, '2026-12-10 10:00:00', 1, 'N');" &
            "INSERT INTO DOCTORSETTINGS VALUES ('D1', 'Y', 'L', 'Summary', 'A', 'S', 'H', 'I', 'D', 'N', 'Consultant:'), ('D2', 'N', '', '', '', '', '', '', '', '', '');")
        Dim html As String = site.Page("pt_no=P1&DoCode=D1")
        Assert.Equal("Y", SiteFixture.Value(html, "hdnDocSelEnable"))
        Assert.Equal({"L", "Summary", "A", "S", "H", "I", "D"},
            {"hdnHideLabresults", "hdnDefaultHistory", "hdnHistoryAllDept", "hdnShowSummary", "hdnShowHistory", "hdnShowIpnotes", "hdnShowDS"}.Select(Function(id) SiteFixture.Value(html, id)))
        Assert.Equal("Consultant:", SiteFixture.Text(html, "spnDocCaption"))
        ' D2's 'N' is not Y, so text selection is off.
        Assert.Equal("N", SiteFixture.Value(site.Page("pt_no=P1&DoCode=D2"), "hdnDocSelEnable"))
    End Sub

    <Fact>
    Public Sub PacsLinkCarriesThePatientNumberAndTheAccount()
        site.Given(Pacs & "INSERT INTO OPPARAM VALUES ('Y', 'A', 'P');")
        ' The prefix P is kept and the zeros dropped; the http link opens in a new tab.
        Assert.Contains("<a href='http://127.0.0.1/pacs?PatientID=P1234&amp;Username=u&amp;Password=p'  target='_blank'  class='NewButton'", site.Page("pt_no=P000001234"))
    End Sub

    <Fact>
    Public Sub DischargeSummariesAreCounted()
        ' P1's two rows count though they come from different doctors; P2's row does not.
        site.Given("INSERT INTO DISCHARGESUMMARY VALUES (1, 'P1', 'D1', '2026-10-01'), (2, 'P1', 'D2', '2026-11-01'), (3, 'P2', 'D1', '2026-11-02');")
        Assert.Equal("2", SiteFixture.Text(site.Page("pt_no=P1&DoCode=D1"), "spnDSCount"))
        ' A patient without summaries gets no count element at all.
        Assert.DoesNotContain("id=""spnDSCount""", site.Page("pt_no=P3&DoCode=D1"))
    End Sub

    <Fact>
    Public Sub PrintRightComesFromTheUsersMenuRights()
        ' USERMENU columns run hospital, user, module, menu type, CMENU_UNIQUEID. Only U001 holds
        ' DTTRTSMRYPRINT, so only U001 gets print rights 1.
        site.Given("INSERT INTO USERMENU VALUES ('H01', 'U001', 'EMR', 'S', 'DTTRTSMRYPRINT'), ('H01', 'U002', 'EMR', 'S', 'DTTRTSMRYVIEW');")
        Assert.Equal("1", SiteFixture.Value(site.Page("pt_no=P1&Cmodule=EMR", "U001"), "hdnPrintRights"))
        Assert.Equal("0", SiteFixture.Value(site.Page("pt_no=P1&Cmodule=EMR", "U002"), "hdnPrintRights"))
    End Sub

    <Fact>
    Public Sub ExceptionInALoaderIsLoggedAndThePageStillRenders()
        site.Given(Pacs)
        Dim strLog As String = Path.Combine(site.Root, "App_Data", "emr.log")
        ' Deleting first means the assertions below see only this request's entries.
        File.Delete(strLog)
        ' With no pt_no, the PACS step throws; the page still renders, with the default flags.
        Dim html As String = site.Page("DoCode=D1")
        Assert.Equal("N", SiteFixture.Value(html, "hdnDocSelEnable"))
        Assert.Contains("Method : CallPacsLink , Exception: ", File.ReadAllText(strLog))
        Assert.Contains("System.NullReferenceException", File.ReadAllText(strLog))
    End Sub
End Class
