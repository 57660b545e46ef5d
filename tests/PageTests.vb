Imports System.IO
Imports System.Text.RegularExpressions

' One admission per test (tests/data.sql), so that the tests don't see each other's reports.
Public Class PageTests

    ''' <summary>
    ''' The startup script the page emits after a successful save; the tests look for it in the
    ''' returned HTML.
    ''' </summary>
    Private Const Saved As String = "ShowError('Info','Data saved successfully');"

    ''' <summary>
    ''' A complete, valid nursing form. The med entry selects the Yes radio, two checkboxes are
    ''' ticked, and the apostrophe in the noticed person exercises HTML encoding on the way back.
    ''' </summary>
    Private Shared Function Report(solution As String) As Dictionary(Of String, String)
        Return New Dictionary(Of String, String) From {
            {"txtsolutionname", solution}, {"txtbatchno", "B-17"}, {"txtcompany", "Acme Fluids"},
            {"med", "chkmedaddedYes"}, {"txtmedicinename", "Potassium chloride"}, {"hdnitcode", "Potassium chloride"},
            {"txttimestarted", "15/12/2026 10:00 AM"}, {"txttimenoticed", "15/12/2026 11:30 AM"},
            {"txtstartedperson", "Nurse A"}, {"txtnoticedperson", "Sr. D'Souza"}, {"chkdiscontinue", "on"}, {"chksendbottle", "on"}}
    End Function

    ''' <summary>
    ''' Derives the patient number from the admission, so T05 becomes P05.
    ''' </summary>
    Private Shared Function Nurse(ipno As String) As PageClient
        Return New PageClient("N1", "NS", ipno, "P" & ipno.Substring(1))
    End Function

    Private Shared Function Pharmacy(ipno As String) As PageClient
        Return New PageClient("PH1", "PH", ipno, "P" & ipno.Substring(1))
    End Function

    ''' <summary>
    ''' Calls the loadprevious page method with the page's hidden patient and admission numbers and
    ''' returns the list markup it builds.
    ''' </summary>
    Private Shared Function Previous(page As PageClient) As String
        Return page.PageMethod("loadprevious", New Dictionary(Of String, String) From {{"ptno", page.Value("hdnptno")}, {"ipno", page.Value("hdnipno")}})
    End Function

    ' The serial numbers that the previous list shows, in its order.
    Private Shared Function Serials(page As PageClient) As List(Of String)
        ' Each listed row carries its serial in a hidden input, which this regex captures.
        Return (From m As Match In Regex.Matches(Previous(page), "id='hidipnslno' runat='server' value='(\d+)'") Select m.Groups(1).Value).ToList()
    End Function

    ''' <summary>
    ''' Saves one report as a nurse and reopens it, leaving that report selected on the returned
    ''' page.
    ''' </summary>
    Private Shared Function SaveAndOpen(ipno As String, solution As String) As PageClient
        Dim page As PageClient = Nurse(ipno)
        Assert.Contains(Saved, page.Save(Report(solution)))
        Return OpenLatest(page)
    End Function

    Private Shared Function OpenLatest(page As PageClient) As PageClient
        ' Serials lists the newest report first, so index 0 is the most recent non-cancelled one.
        ' An empty list throws here.
        page.OpenReport(Serials(page)(0))
        Return page
    End Function

    <Fact>
    Public Sub OpeningThePageShowsThePatientsBanner()
        Dim page As PageClient = Nurse("T01")
        Assert.Equal("P01", page.Text("divLbl_pId"))
        Assert.Equal("Test Patient 1,   <span>Female/30Y 0M 0D</span>", page.Text("divLbl_PatientName"))
        Assert.Equal("Dr. Test Doctor", page.Text("divLbl_Doctor_Name"))
        Assert.Equal("T01", page.Text("divLbl_IpNo"))
        Assert.Equal("01/12/2026 08:00:00 AM", page.Text("divLbl_AdmitDate"))
        Assert.Equal("Test Ward", page.Text("divLbl_NursingStation"))
        Assert.Equal("Test Room Type", page.Text("divLbl_RoomType"))
        Assert.Equal("Test Room", page.Text("Div_Room"))
        Assert.Equal("TB1", page.Text("divLbl_BedNo"))
        ' In the nursing module, every control inside the pharmacy section is disabled.
        Assert.Contains("$('.pharmacy').find('input,button,textarea,select').attr('disabled', 'disabled');", page.Html)
    End Sub

    <Fact>
    Public Sub NursingStationSavesANewReport()
        Dim page As PageClient = Nurse("T02")
        Assert.Contains(Saved, page.Save(Report("Saline 0.9%")))
        ' A successful insert leaves the form empty.
        Assert.Equal("", page.Value("txtsolutionname"))
        Dim list As String = Previous(page)
        ' The noticed person's apostrophe comes back encoded as &#39; in the list markup.
        Assert.Contains("<td>Saline 0.9%</td><td>15/12/2026 10:00 AM</td><td>15/12/2026 11:30 AM</td><td>Sr. D&#39;Souza</td>", list)
    End Sub

    <Theory>
    <InlineData("txtsolutionname", " ", "Please add solution name")>
    <InlineData("txttimestarted", "", "Enter solution start time")>
    <InlineData("txttimestarted", "2026-12-15 10:00", "Invalid solution start time")>
    <InlineData("txtmedicinename", "", "Select medicine")>
    Public Sub NursingStationSaveChecksItsFields(field As String, value As String, warning As String)
        Dim page As PageClient = Nurse("T03")
        Dim changes As Dictionary(Of String, String) = Report("Saline 0.9%")
        ' Each case breaks one field of an otherwise valid form. A solution made of a single space
        ' counts as missing, and a date in another layout fails the expected format.
        changes(field) = value
        Assert.Contains("ShowError('Warning','" & warning & "');", page.Save(changes))
        ' The warning must stop the insert, so the admission still has no reports.
        Assert.Empty(Serials(page))
    End Sub

    <Fact>
    Public Sub CheckdateWarnsWhenParticlesAreNoticedBeforeTheInfusionStarted()
        Dim page As PageClient = Nurse("T01")
        Dim check = Function(start As String, [end] As String) page.PageMethod("checkdate", New Dictionary(Of String, String) From {{"start", start}, {"end", [end]}})
        ' checkdate answers "False" when particles are noticed before the start, and an empty
        ' string otherwise. The third case shows that 01:00 PM is treated as later than 11:00 AM,
        ' not compared as text.
        Assert.Equal("False", check("15/12/2026 10:00 AM", "15/12/2026 09:59 AM"))
        Assert.Equal("", check("15/12/2026 10:00 AM", "15/12/2026 10:00 AM"))
        Assert.Equal("False", check("15/12/2026 01:00 PM", "15/12/2026 11:00 AM"))
    End Sub

    <Fact>
    Public Sub PreviousReportsAreListedNewestFirst()
        Dim page As PageClient = Nurse("T04")
        page.Save(Report("First solution"))
        page.Save(Report("Second solution"))
        Dim list As String = Previous(page)
        Assert.Equal(2, Serials(page).Count)
        ' Because the list is newest first, the second save appears earlier in the markup.
        Assert.True(list.IndexOf("Second solution") < list.IndexOf("First solution"), list)
    End Sub

    <Fact>
    Public Sub OpeningAPreviousReportFillsEveryField()
        Dim page As PageClient = SaveAndOpen("T05", "Ringer lactate")
        Assert.Equal("Ringer lactate", page.Value("txtsolutionname"))
        Assert.Equal("B-17", page.Value("txtbatchno"))
        Assert.Equal("Acme Fluids", page.Value("txtcompany"))
        Assert.True(page.Checked("chkmedaddedYes"))
        Assert.Equal("Potassium chloride", page.Value("txtmedicinename"))
        Assert.Equal("15/12/2026 10:00 AM", page.Value("txttimestarted"))
        Assert.Equal("15/12/2026 11:30 AM", page.Value("txttimenoticed"))
        Assert.Equal("Nurse A", page.Value("txtstartedperson"))
        Assert.Equal("Sr. D'Souza", page.Value("txtnoticedperson"))
        Assert.True(page.Checked("chkdiscontinue"))
        ' Boxes left unticked in the saved form come back unticked.
        Assert.False(page.Checked("chksealbottle"))
        Assert.True(page.Checked("chksendbottle"))
        Assert.False(page.Checked("chkinform"))
        ' The saving nurse's user code is restored into a hidden field.
        Assert.Equal("N1", page.Value("hdnnsuscode"))
        Assert.Contains("$('#btnprint').show();", page.Html)
        Assert.Contains("$('#btncancel').show();$('#btnnew').show();", page.Html)
        ' With no pharmacy answer yet, the cancel button stays enabled.
        Assert.DoesNotContain("$('#btncancel').attr('disabled', 'disabled');", page.Html)
    End Sub

    <Fact>
    Public Sub NursingStationAmendsTheOpenedReport()
        Dim page As PageClient = SaveAndOpen("T06", "Dextrose 5%")
        ' With a report open, Save updates that report instead of inserting one. The batch
        ' changes, discontinue is sent unticked by leaving it out, and seal is ticked.
        Assert.Contains(Saved, page.Save(New Dictionary(Of String, String) From {
            {"txtbatchno", "B-18"}, {"chkdiscontinue", Nothing}, {"chksealbottle", "on"}, {"hdnitcode", "Potassium chloride"}}))
        ' Two serials after this further save prove that the amendment above did not add a row.
        Assert.Contains(Saved, page.Save(Report("Fresh solution")))
        Dim serial As List(Of String) = Serials(page)
        Assert.Equal(2, serial.Count)
        ' Index 1 is the older, amended report. Fields outside the change set keep their stored
        ' values.
        page.OpenReport(serial(1))
        Assert.Equal("B-18", page.Value("txtbatchno"))
        Assert.Equal("Sr. D'Souza", page.Value("txtnoticedperson"))
        Assert.False(page.Checked("chkdiscontinue"))
        Assert.True(page.Checked("chksealbottle"))
        Assert.Equal("Potassium chloride", page.Value("txtmedicinename"))
    End Sub

    <Fact>
    Public Sub NewClearsTheFormAndTheSelection()
        Dim page As PageClient = SaveAndOpen("T07", "Dextrose 10%")
        page.Post(New Dictionary(Of String, String), "btnnew")
        ' New empties the inputs and the selected serial, clears the ticks and resets the medicine
        ' choice to the No radio.
        Assert.Equal("", page.Value("txtsolutionname"))
        Assert.Equal("", page.Value("hdnselectedrow"))
        Assert.False(page.Checked("chkdiscontinue"))
        Assert.True(page.Checked("chkmedaddesNo"))
        page.Save(Report("Another solution"))
        ' Because the selection was cleared, this save inserts a second report instead of updating
        ' the first.
        Assert.Equal(2, Serials(page).Count)
    End Sub

    <Fact>
    Public Sub NursingStationCancelsTheOpenedReport()
        Dim page As PageClient = SaveAndOpen("T08", "Mannitol 20%")
        Assert.Contains("ShowError('Info','Data Cancelled successfully');", page.Post(New Dictionary(Of String, String), "btncancel"))
        ' A cancelled report drops out of the nursing list and out of the pharmacy page's
        ' latest-report lookup.
        Assert.Empty(Serials(page))
        Assert.Equal("", Pharmacy("T08").Value("txtsolutionname"))
        Assert.Contains(Saved, page.Save(Report("Replacement solution")))
        ' Saving after a cancel inserts a new report, and only that one is listed.
        Assert.Single(Serials(page))
        ' A new nursing page has no report selected, so cancel answers with an error.
        Assert.Contains("ShowError('Error','No Request selected');", Nurse("T08").Post(New Dictionary(Of String, String), "btncancel"))
    End Sub

    <Fact>
    Public Sub PharmacyOpensTheLatestReport()
        Dim nursing As PageClient = Nurse("T09")
        nursing.Save(Report("Older solution"))
        nursing.Save(Report("Latest solution"))
        Dim page As PageClient = Pharmacy("T09")
        ' The pharmacy module opens the highest serial without any selection and disables the
        ' nursing section.
        Assert.Equal("Latest solution", page.Value("txtsolutionname"))
        Assert.Contains("$('.nssection').find('input,button,textarea,select').attr('disabled', 'disabled');", page.Html)
    End Sub

    <Fact>
    Public Sub PharmacyAnswersTheReport()
        SaveAndOpen("T10", "Heparin drip")
        Dim page As PageClient = Pharmacy("T10")
        ' The pharmacy page saves only its own fields into the report it opened. The "no" box is
        ' left out so that only "yes" is ticked.
        Assert.Contains(Saved, page.Save(New Dictionary(Of String, String) From {
            {"txtphyrecvperson", "Dr. O'Neil"}, {"txtreceiptdate", "15/12/2026 02:15 PM"}, {"txtactiontaken", "Batch quarantined"},
            {"txtfinalreport", "Particles confirmed"}, {"txtinofrmns", "Nursing office told"},
            {"chksupervisorinformyes", "on"}, {"chksupervisorinformno", Nothing}}))
        ' Reading the report back through a nursing page shows the answer was stored, not just
        ' echoed.
        Dim nursing As PageClient = OpenLatest(Nurse("T10"))
        Assert.Equal("Dr. O'Neil", nursing.Value("txtphyrecvperson"))
        Assert.Equal("15/12/2026 02:15 PM", nursing.Value("txtreceiptdate"))
        Assert.Equal("Batch quarantined", nursing.Value("txtactiontaken"))
        Assert.Equal("Particles confirmed", nursing.Value("txtfinalreport"))
        Assert.Equal("Nursing office told", nursing.Value("txtinofrmns"))
        Assert.True(nursing.Checked("chksupervisorinformyes"))
        Assert.False(nursing.Checked("chksupervisorinformno"))
        ' Once the pharmacy has answered, the nursing page disables cancel.
        Assert.Contains("$('#btncancel').attr('disabled', 'disabled');", nursing.Html)
    End Sub

    <Theory>
    <InlineData("txtphyrecvperson", "", "Enter received person name")>
    <InlineData("txtreceiptdate", "", "Enter receipt date")>
    <InlineData("txtreceiptdate", "15-12-2026 14:15", "Invalid Receipt date time")>
    Public Sub PharmacyAnswerChecksItsFields(field As String, value As String, warning As String)
        Nurse("T11").Save(Report("Albumin"))
        ' Both required pharmacy fields start out valid, and each case blanks or malforms one of
        ' them.
        Dim changes As New Dictionary(Of String, String) From {{"txtphyrecvperson", "Pharmacist P"}, {"txtreceiptdate", "15/12/2026 02:15 PM"}}
        changes(field) = value
        Assert.Contains("ShowError('Warning','" & warning & "');", Pharmacy("T11").Save(changes))
        ' The rejected save must leave the report unanswered.
        Assert.Equal("", OpenLatest(Nurse("T11")).Value("txtphyrecvperson"))
    End Sub

    <Fact>
    Public Sub AFailureIsLoggedAndThePageStillAnswers()
        ' An admission number built from the clock's tick count matches no test data, so loading
        ' the patient banner fails on the server.
        Dim ipno As String = "U" & DateTime.Now.Ticks
        Dim page As PageClient = Nurse(ipno)
        ' The page still renders its Save button despite that failure.
        Assert.Contains("id=""btSave""", page.Html)
        ' The log is read from the site's App_Data folder, found through SITE_DIR, and must name
        ' the failing method and carry the admission number.
        Dim log As String = File.ReadAllText(Path.Combine(Environment.GetEnvironmentVariable("SITE_DIR"), "App_Data", "ErrorLog.txt"))
        Assert.Matches("Method : LoadInPatientInfo , Exception: .*IpNo=" & ipno, log)
    End Sub

End Class
