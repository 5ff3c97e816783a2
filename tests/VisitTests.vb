' The rules of the visit list and the header: the date range, the hospital, and which visits show.
<Collection("Site")>
Public Class VisitTests
    Private ReadOnly site As SiteFixture

    Public Sub New(ByVal fixture As SiteFixture)
        site = fixture
    End Sub

    ''' <summary>
    ''' The to date is the newest visit. The from date is the later of the previous visit and the to
    ''' date minus ResultViewDays: with 7, 10/12 minus 7 gives 03/12, later than 20/11; with 30, it
    ''' gives 10/11, so 20/11 wins. With no previous visit, both dates are 10/12.
    ''' </summary>
    <Theory>
    <InlineData("", "", "10/12/2026")>
    <InlineData("'2026-11-20 09:00:00'", "&ResultViewDays=7", "03/12/2026")>
    <InlineData("'2026-11-20 09:00:00'", "&ResultViewDays=30", "20/11/2026")>
    <InlineData("'2026-11-20 09:00:00'", "", "20/11/2026")>
    Public Sub FromDateFollowsThePreviousVisitAndResultViewDays(ByVal strPreviousVisit As String, ByVal strQuery As String, ByVal strFromDate As String)
        ' strPreviousVisit is already a quoted SQL literal, so it goes into the INSERT as it
        ' stands.
        site.Given(TreatmentSummaryTests.Doctors & "INSERT INTO OPVISIT VALUES (2, 'P1', 'D1', NULL, '2026-12-10 10:00:00', 2, 'N');" &
            If(strPreviousVisit = "", "", "INSERT INTO OPVISIT VALUES (1, 'P1', 'D1', NULL, " & strPreviousVisit & ", 1, 'N');"))
        Dim html As String = site.Page("pt_no=P1&DoCode=D1" & strQuery)
        Assert.Equal("10/12/2026", SiteFixture.Value(html, "hidTreatmentTDate"))
        Assert.Equal(strFromDate, SiteFixture.Value(html, "hidTreatmentFDate"))
    End Sub

    <Fact>
    Public Sub OneHospitalHidesTheHospitalHeaderAndColumn()
        ' With a single HOSPITAL row, the caption, the header span and the list column are all
        ' left out, even for IP.
        site.Given(TreatmentSummaryTests.Doctors & "INSERT INTO HOSPITAL VALUES ('H01', 'City Hospital'); INSERT INTO OPVISIT VALUES (1, 'P1', 'D1', 'H01', '2026-12-10', 1, 'N');")
        Dim html As String = site.Page("pt_no=P1&DoCode=D1&OPIP=IP")
        Assert.DoesNotContain("id=""SpnHospitalHead""", html)
        Assert.DoesNotContain("id=""SpnHospital""", html)
        Assert.DoesNotContain("Hospital/Clinic<", html)
    End Sub

    <Fact>
    Public Sub VisitWithoutHospitalNameHidesTheHospitalCaptionAndCell()
        ' Two hospitals exist, but the visit's NULL hospital code makes MHC_DESC NULL through the
        ' LEFT JOIN. The caption and hdnHoCode disappear, SpnHospital stays empty, and the column
        ' header stays.
        site.Given(TreatmentSummaryTests.Doctors & TreatmentSummaryTests.Hospitals & "INSERT INTO OPVISIT VALUES (1, 'P1', 'D1', NULL, '2026-12-10', 1, 'N');")
        Dim html As String = site.Page("pt_no=P1&DoCode=D1&OPIP=IP")
        Assert.DoesNotContain("id=""SpnHospitalHead""", html)
        Assert.Equal("", SiteFixture.Text(html, "SpnHospital"))
        Assert.Contains("Hospital/Clinic</td></tr><tr class='ClsSelectedDate'>", html)
        Assert.DoesNotContain("hdnHoCode", html)
    End Sub

    <Fact>
    Public Sub NamesInTheVisitListAreWrittenAsText()
        ' The & in speciality and hospital names must come out as &amp;.
        site.Given("INSERT INTO DOCTOR VALUES ('D1', 'Dr.', 'Anil Kumar', 'Ear, Nose & Throat', 'N'); INSERT INTO HOSPITAL VALUES ('H01', 'Mother & Child'), ('H02', 'Lakeside Clinic');" &
            "INSERT INTO OPVISIT VALUES (1, 'P1', 'D1', 'H01', '2026-12-10', 1, 'N');")
        Dim html As String = site.Page("pt_no=P1&DoCode=D1")
        Assert.Contains("<td>Dr. Anil Kumar, Ear, Nose &amp; Throat<input", html)
        Assert.Contains("<td title='Hospital/Clinic'>Mother &amp; Child <input", html)
    End Sub

    <Fact>
    Public Sub NoVisitsLeaveTheListEmpty()
        ' With no OPVISIT rows, the list and hidOpnKey stay empty, and without DOCTORSETTINGS the
        ' selection flag is N.
        site.Given(TreatmentSummaryTests.Doctors)
        Dim html As String = site.Page("pt_no=P1&DoCode=D1")
        Assert.Equal("", SiteFixture.Text(html, "divViewVisitDates").Trim())
        Assert.Equal("", SiteFixture.Value(html, "hidOpnKey"))
        Assert.Equal("N", SiteFixture.Value(html, "hdnDocSelEnable"))
    End Sub

    ''' <summary>
    ''' Visit 2 is D2's and hidden. D2 sees its own visit, giving "2,1"; D1's setting N hides it,
    ''' giving "1"; D3's Y shows it, giving "2,1", though D3 has no DOCTOR row. Keys come newest
    ''' first.
    ''' </summary>
    <Theory>
    <InlineData("D2", "2,1")>
    <InlineData("D1", "1")>
    <InlineData("D3", "2,1")>
    Public Sub HiddenVisitShowsToItsOwnDoctorOrWhereUnhidden(ByVal strDoCode As String, ByVal strKeys As String)
        ' Only DO_CODE and UnhideVisitAndPres are named, so the other settings stay NULL and read
        ' as "".
        site.Given(TreatmentSummaryTests.Doctors & "INSERT INTO DOCTORSETTINGS (DO_CODE, UnhideVisitAndPres) VALUES ('D1', 'N'), ('D3', 'Y');" &
            "INSERT INTO OPVISIT VALUES (1, 'P1', 'D1', NULL, '2026-11-20', 1, 'N'), (2, 'P1', 'D2', NULL, '2026-12-10', 2, 'Y');")
        Dim html As String = site.Page("pt_no=P1&DoCode=" & strDoCode)
        Assert.Equal(strKeys, String.Join(",", Regex.Matches(html, "id='hdnVisitKey' value='(\d+)'").Cast(Of Match)().Select(Function(m) m.Groups(1).Value)))
    End Sub
End Class
