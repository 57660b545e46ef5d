Imports System.Globalization
Imports System.Web.UI
Imports System.Web.Script.Serialization

''' <summary>
''' Records and edits IV particulate entries for one inpatient in two modes chosen by the Cmodule
''' request value. With "NS", the nursing fields are filled and everything under .pharmacy is
''' disabled; any other value fills the pharmacy fields and disables .nssection. Hidden fields carry
''' state between requests: hdnselectedrow holds the selected record's serial number and decides
''' update versus insert, while hdnstatus and hdnnsuscode carry values from the loaded record into
''' the next save.
''' </summary>
Public Class NS_NSparticulateReporting
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState


    ''' <summary>
    ''' On first load only, this fills the patient banner and then applies the mode. In NS mode it
    ''' locks the pharmacy section and focuses the solution field. In other modes it preloads the
    ''' record whose ipn_slno comes first from GetLastSlnoforpharmacy and locks the nursing section.
    ''' Cancel and new start hidden in both modes.
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            Dim objGen As New GenFunction
            Dim objBll As New Cylaza.Mediware.CAS.Domain.IvParticulateBLL
            Dim dt As New DataTable
            LoadInPatientInfo()
            If Request("Cmodule") = "NS" Then
                objGen.RunScript(Me, "$('.pharmacy').find('input,button,textarea,select').attr('disabled', 'disabled');", True)
                objGen.RunScript(Me, "$('#btncancel').hide();$('#btnnew').hide();", True)
                objGen.RunScript(Me, "$('#txtsolutionname').focus();", True)
            Else
                ' Request() searches the query string, form, cookies and server variables.
                ' LoadInPatientInfo has already set these fields from the query string only.
                hdnptno.Value = Request("Pt_No")
                hdnipno.Value = Request("IpNo")
                dt = objBll.GetLastSlnoforpharmacy(hdnptno.Value.Trim(), hdnipno.Value.Trim())
                ' With no earlier record the form stays blank and hdnselectedrow stays empty, so a
                ' pharmacy save takes the insert path.
                If dt.Rows.Count > 0 Then
                    hdnselectedrow.Value = dt.Rows(0)("ipn_slno").ToString
                    LoadPreviousdetails()
                End If

                objGen.RunScript(Me, "$('.nssection').find('input,button,textarea,select').attr('disabled', 'disabled');", True)
                objGen.RunScript(Me, "$('#btncancel').hide();$('#btnnew').hide();", True)
            End If

            If Not IsPostBack Then
                hdnpagestate.Value = "Insert"
            End If

            If Request("Mod") = "IP" Then
                objGen.RunScript(Me, "$('.TitleDisplay').hide(); ", True)
                objGen.RunScript(Me, "$('#CloseButton').hide(); ", True)
            End If
        End If
        ' Runs on every request, postbacks included, so each response carries the script that
        ' disables the other section, not just the first one.
        pagerefresh()
    End Sub

    ''' <summary>
    ''' Client-callable check that a start time is not later than an end time, both parsed as
    ''' dd/MM/yyyy hh:mm tt. It returns an empty string when the order is fine and "False" when
    ''' start is later. An empty field is never parsed, so its variable stays at DateTime's minimum:
    ''' an empty start always passes, and a filled start with an empty end returns "False".
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Shared Function checkdate(ByVal paramData As Dictionary(Of String, String)) As String

        Dim objGen As New GenFunction()
        Dim retData As String

        Dim startdate As DateTime = New DateTime()
        Dim enddate As DateTime = New DateTime()

        Try

            If paramData("start") <> "" Then
                objGen.ConvertToDate(paramData("start"), startdate, "dd/MM/yyyy hh:mm tt")
            End If
            If paramData("end") <> "" Then
                objGen.ConvertToDate(paramData("end"), enddate, "dd/MM/yyyy hh:mm tt")
            End If


            ' Example: a start of 10:30 AM and an end of 09:15 AM on the same day gives start >
            ' end, so the caller gets "False". Equal times pass.
            If startdate <= enddate Then
                retData = ""
            Else
                retData = "False"
            End If

        Catch ex As Exception
            retData = ""
        End Try

        Return retData
    End Function

    ''' <summary>
    ''' Returns, as an HTML string, the table of earlier records for a patient and IP number. Each
    ''' row shows a running number, solution, start time, noticed time and noticed person, plus a
    ''' hidden cell whose inputs carry ipn_slno and ipd_date.
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Shared Function loadprevious(ByVal paramData As Dictionary(Of String, String)) As String
        Dim objBll As New Cylaza.Mediware.CAS.Domain.IvParticulateBLL
        Dim dtprev As New DataTable
        Dim RetData As String
        Dim ptno, ipno, sOutput As String
        ptno = ""
        ipno = ""
        sOutput = ""
        Try

            ' A missing key throws and the whole call returns an empty string. Empty values are
            ' passed to the BLL as empty strings.
            If paramData("ptno") <> "" Then
                ptno = paramData("ptno")
            End If
            If paramData("ipno") <> "" Then
                ipno = paramData("ipno")
            End If

            dtprev = objBll.Loadprevious(ptno, ipno)
            sOutput = "<table id='tblprevious' class='CommonTable dataTable' style='width:100%;padding:0px;margin-top:0px' border='0' cellspacing='0' cellpadding='4'>"
            sOutput &= "<thead><tr><th style='width: 5%;text-align:center'>Sl#</th><th style='width: 10%;'>Solution Name</th>" _
            & "<th style='width: 20%;'>Start Time </th><th style='width: 25%;'>Particle Noticed Time</th><th style='width: 20%;'>Noticed Person</th>"
            sOutput &= "<th style='display:none;'>HiidenFields</th></tr></thead>"
            ' With no rows the table keeps only its header and has no tbody.
            If dtprev.Rows.Count > 0 Then
                sOutput &= "<tbody>"
                Dim r As Integer
                For Each row In dtprev.Rows
                    ' r starts at the Integer default of zero, so rows are numbered 1, 2, 3 in
                    ' result order, independent of ipn_slno.
                    r += 1
                    sOutput &= "<tr  class='RwData'><td style='text-align:center' id='thsl' class='tblRwIndx'>" & r & "</td>"
                    ' Text is HTML-encoded and attribute values are attribute-encoded, so
                    ' characters such as < or quotes in stored data cannot break the table markup.
                    sOutput &= "<td>" & System.Web.HttpUtility.HtmlEncode(Convert.ToString(row.Item("ipc_solution"))) & "</td>"
                    ' CDate on a DBNull time throws, and the catch then discards the whole table.
                    ' The invariant culture keeps AM/PM fixed whatever the server culture,
                    ' matching the format Save parses.
                    sOutput &= "<td>" & CDate(row.Item("ipd_starttime")).ToString("dd/MM/yyyy hh:mm tt", CultureInfo.InvariantCulture) & "</td>"
                    sOutput &= "<td>" & CDate(row.Item("ipd_particlenoticed")).ToString("dd/MM/yyyy hh:mm tt", CultureInfo.InvariantCulture) & "</td>"
                    sOutput &= "<td>" & System.Web.HttpUtility.HtmlEncode(Convert.ToString(row.Item("IPC_NOTICEDPERSON"))) & "</td>"
                    sOutput &= "<td style='display:none;'><input type='hidden' id='hidipnslno' runat='server' value='" & System.Web.HttpUtility.HtmlAttributeEncode(Convert.ToString(row.Item("ipn_slno"))) & "'/>"
                    sOutput &= "<input type='hidden' id='hidipddate' runat='server' value='" & System.Web.HttpUtility.HtmlAttributeEncode(Convert.ToString(row.Item("ipd_date"))) & "'/>"
                    sOutput &= "</td>"
                    sOutput &= "</tr>"
                Next
                sOutput &= "</tbody>"
            End If
            sOutput &= "</table>"

            RetData = sOutput

        Catch ex As Exception
            ' Failures are logged with the method name and request URL, and the caller gets an
            ' empty string instead of an error.
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            RetData = ""
        End Try
        Return RetData
    End Function

    ''' <summary>
    ''' Fills the banner from the first row returned for the query-string IpNo: patient, IP number,
    ''' admission date, name with sex and age, doctor, station, room and bed. It also stores the
    ''' patient number, IP number and bed code in hidden fields for Save. Any failure, such as a
    ''' missing query value or no row, is only logged, and controls after the failing line keep
    ''' their previous values.
    ''' </summary>
    Private Sub LoadInPatientInfo()
        Try
            Dim objin As New Cylaza.Mediware.CAS.Domain.InPatientBLL
            Dim dt As New DataTable
            ' ToString on a missing query value throws NullReferenceException, so both Pt_No and
            ' IpNo are needed for the banner to load.
            dt = objin.GetInPatientInfo(Request.QueryString("IpNo").ToString())
            divLbl_pId.InnerText = Request.QueryString("Pt_No").ToString
            divLbl_IpNo.InnerText = Request.QueryString("IpNo").ToString
            hdnipno.Value = Request.QueryString("IpNo").ToString
            hdnptno.Value = Request.QueryString("Pt_No").ToString
            Dim objGen As New GenFunction
            divLbl_AdmitDate.InnerText = objGen.GetDateString(CDate(dt.Rows(0)("AdmitDate")), "dd/MM/yyyy hh:mm:ss tt")
            Dim sage, sex As String
            With dt
                sage = "<span>"
                ' Codes M, F, T and O map to words, and any other code maps to Other.
                Select Case dt.Rows(0)("Sex")
                    Case "M"
                        sex = "Male"
                    Case "F"
                        sex = "Female"
                    Case "T"
                        sex = "Transgender"
                    Case "O"
                        sex = "Other"
                    Case Else
                        sex = "Other"
                End Select
                ' Each age part is added only when not null. For example, sex M with YearAge 34,
                ' MonthAge null and DayAge 5 gives <span>Male/34Y 5D</span>.
                sage += sex + "/"
                If Not IsDBNull(dt.Rows(0)("YearAge")) Then
                    sage += dt.Rows(0)("YearAge").ToString() & "Y "
                End If
                If Not IsDBNull(dt.Rows(0)("MonthAge")) Then
                    sage += dt.Rows(0)("MonthAge").ToString() & "M "
                End If
                If Not IsDBNull(dt.Rows(0)("DayAge")) Then
                    sage += dt.Rows(0)("DayAge").ToString() & "D"
                End If
                sage += "</span>"
                ' Only the patient name is encoded; the span markup built above is appended as
                ' HTML.
                divLbl_PatientName.InnerHtml = System.Web.HttpUtility.HtmlEncode(Convert.ToString(dt.Rows(0)("PatientName"))) & ",   " & sage
            End With
            Dim doc As String
            ' Unlike RMC_DESC, these columns are assigned without a null check, so a DBNull in any
            ' of them ends the method at that point through the catch.
            doc = dt.Rows(0)("DoctorName")
            divLbl_Doctor_Name.InnerText = "Dr. " & doc
            divLbl_NursingStation.InnerText = dt.Rows(0)("NursingStation")
            divLbl_RoomType.InnerText = dt.Rows(0)("RoomType")
            If Not IsDBNull(dt.Rows(0)("RMC_DESC")) Then
                Dim rmcd As String
                rmcd = CStr(dt.Rows(0)("RMC_DESC"))
                Div_Room.InnerText = rmcd
            Else
                Div_Room.InnerText = ""
            End If
            divLbl_BedNo.InnerText = dt.Rows(0)("BedNo")
            ' Save reads BD_CODE from this hidden field.
            hdnBedCode.Value = dt.Rows(0)("BedCode")
        Catch ex As Exception
            Dim objGen As New GenFunction
            objGen.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Loads the record identified by the patient number, IP number and serial number in the hidden
    ''' fields into both the nursing and pharmacy parts of the form. Nothing changes when no row
    ''' comes back. It also stores the record's nursing user code and status, which Save and
    ''' btnload_ServerClick read.
    ''' </summary>
    Private Sub LoadPreviousdetails()
        Dim objBll As New Cylaza.Mediware.CAS.Domain.IvParticulateBLL
        Dim dt As New DataTable
        Dim objGen As New GenFunction()
        Try

            dt = objBll.Loadpreviousdetails(hdnptno.Value.Trim, hdnipno.Value.Trim, hdnselectedrow.Value.Trim)
            If dt.Rows.Count > 0 Then
                txtsolutionname.Value = dt.Rows(0)("IPC_SOLUTION").ToString
                txtbatchno.Value = dt.Rows(0)("IPC_BATCHNO").ToString
                txtcompany.Value = dt.Rows(0)("IPC_COMPANY").ToString

                ' Yes and No are set independently from the stored flag, so any value other than Y
                ' or N leaves both unchecked.
                chkmedaddedYes.Checked = IIf(dt.Rows(0)("IPC_MEDICINEADDED").ToString.Trim = "Y", True, False)
                chkmedaddesNo.Checked = IIf(dt.Rows(0)("IPC_MEDICINEADDED").ToString.Trim = "N", True, False)
                txtmedicinename.Value = dt.Rows(0)("MEDICINE").ToString
                If chkmedaddedYes.Checked = True Then
                    objGen.RunScript(Me, "$('#txtmedicinename').prop('disabled', false);", True)
                End If
                ' CDate throws on a null start or noticed time, which stops the remaining fields
                ' from being filled and only logs the error.
                txttimestarted.Value = CDate(dt.Rows(0)("IPD_STARTTIME")).ToString("dd/MM/yyyy hh:mm tt", CultureInfo.InvariantCulture)
                txttimenoticed.Value = CDate(dt.Rows(0)("IPD_PARTICLENOTICED")).ToString("dd/MM/yyyy hh:mm tt", CultureInfo.InvariantCulture)
                txtstartedperson.Value = dt.Rows(0)("IPC_STARTEDPERSON").ToString
                txtnoticedperson.Value = dt.Rows(0)("IPC_NOTICEDPERSON").ToString

                chkdiscontinue.Checked = IIf(dt.Rows(0)("IPC_ACTIONDISCONTINUE").ToString.Trim = "Y", True, False)
                chksealbottle.Checked = IIf(dt.Rows(0)("IPC_ACTIONSEAL").ToString.Trim = "Y", True, False)
                chksendbottle.Checked = IIf(dt.Rows(0)("IPC_ACTIONSENDNS").ToString.Trim = "Y", True, False)
                chkinform.Checked = IIf(dt.Rows(0)("IPC_ACTIONINFORM").ToString.Trim = "Y", True, False)

                txtphyrecvperson.Value = dt.Rows(0)("IPC_RECEIVEPERSON").ToString
                ' When the receipt date is null, the field is not touched and keeps whatever value
                ' was posted.
                If Not IsDBNull(dt.Rows(0)("IPD_RECEIPTDATE")) Then
                    txtreceiptdate.Value = CDate(dt.Rows(0)("IPD_RECEIPTDATE")).ToString("dd/MM/yyyy hh:mm tt", CultureInfo.InvariantCulture)
                End If
                txtactiontaken.Value = dt.Rows(0)("IPC_PHARMACYACTION").ToString
                chksupervisorinformyes.Checked = IIf(dt.Rows(0)("IPC_SUPERVISORINFORM").ToString.Trim = "Y", True, False)
                chksupervisorinformno.Checked = IIf(dt.Rows(0)("IPC_SUPERVISORINFORM").ToString.Trim = "N", True, False)
                txtfinalreport.Value = dt.Rows(0)("IPC_FINALREPORT").ToString
                txtinofrmns.Value = dt.Rows(0)("IPC_NSINFORM").ToString

                ' The nursing user code is carried forward so a pharmacy save writes it back as
                ' US_CODE. The status decides in btnload_ServerClick whether cancel stays enabled.
                ' Both assignments throw on DBNull, which ends the method before the print button
                ' is shown.
                hdnnsuscode.Value = dt.Rows(0)("US_CODE")
                hdnstatus.Value = dt.Rows(0)("IPC_STATUS")
                objGen.RunScript(Me, "$('#btnprint').show();", True)

            End If
        Catch ex As Exception

            objGen.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub

    ''' <summary>
    ''' Save's Finally queues the matching re-enable on every path, including validation failures.
    ''' </summary>
    Protected Sub btSave_Click(sender As Object, e As EventArgs) Handles btSave.Click
        Dim objGen As New GenFunction
        objGen.RunScript(Me, "$('#btSave').attr('disabled', 'disabled');", True)
        Save()

    End Sub

    ''' <summary>
    ''' Loads the record whose serial number is in hdnselectedrow, then reapplies the section lock
    ''' for the mode. In NS mode cancel and new are shown, but cancel is disabled once the record's
    ''' status is Y, which the pharmacy save sets.
    ''' </summary>
    Protected Sub btnload_ServerClick(sender As Object, e As System.EventArgs) Handles btnload.ServerClick
        Dim objGen As New GenFunction
        LoadPreviousdetails()
        objGen.RunScript(Me, "$('#btnprint').show();", True)
        If Request("Cmodule") = "NS" Then
            objGen.RunScript(Me, "$('.pharmacy').find('input,button,textarea,select').attr('disabled', 'disabled');", True)
            objGen.RunScript(Me, "$('#btncancel').show();$('#btnnew').show();", True)
            If hdnstatus.Value.Trim = "Y" Then
                objGen.RunScript(Me, "$('#btncancel').attr('disabled', 'disabled');", True)
            End If
        Else
            objGen.RunScript(Me, "$('.nssection').find('input,button,textarea,select').attr('disabled', 'disabled');", True)
            objGen.RunScript(Me, "$('#btncancel').hide();$('#btnnew').hide();", True)
        End If

    End Sub
    ''' <summary>
    ''' Resets every form field and the hidden record state. Emptying hdnselectedrow makes the next
    ''' save insert rather than update. Medicine added defaults to No, and pagerefresh queues the
    ''' section lock again. It always returns False, and every caller ignores the result.
    ''' </summary>
    Public Function clearfields() As Boolean

        Dim objGen As New GenFunction


        txtsolutionname.Value = ""
        txtbatchno.Value = ""
        txtcompany.Value = ""
        chkmedaddesNo.Checked = True
        txtmedicinename.Value = ""
        txtstartedperson.Value = ""
        txtnoticedperson.Value = ""
        txttimenoticed.Value = ""
        txttimestarted.Value = ""
        chkdiscontinue.Checked = False
        chksealbottle.Checked = False
        chkinform.Checked = False
        chksendbottle.Checked = False
        txtphyrecvperson.Value = ""
        txtactiontaken.Value = ""
        txtfinalreport.Value = ""
        txtinofrmns.Value = ""
        txtreceiptdate.Value = ""
        chksupervisorinformno.Checked = False
        chksupervisorinformyes.Checked = False
        hdnnsuscode.Value = ""
        hdnstatus.Value = ""
        hdnselectedrow.Value = ""
        objGen.RunScript(Me, "$('#btnprint').hide();", True)
        objGen.RunScript(Me, "$('#btncancel').hide();", True)
        pagerefresh()
        objGen.RunScript(Me, "$('#btncancel').hide();$('#btnnew').hide();", True)
        Return False
    End Function

    ''' <summary>
    ''' Queues the disable script for .pharmacy in NS mode and for .nssection otherwise. It always
    ''' returns True.
    ''' </summary>
    Public Function pagerefresh() As Boolean
        Dim objGen As New GenFunction
        If Request("Cmodule") = "NS" Then

            objGen.RunScript(Me, "$('.pharmacy').find('input,button,textarea,select').attr('disabled', 'disabled');", True)

        Else

            objGen.RunScript(Me, "$('.nssection').find('input,button,textarea,select').attr('disabled', 'disabled');", True)

        End If

        Return True
    End Function

    ''' <summary>
    ''' Validates the form for the current mode, then updates when hdnselectedrow holds a serial
    ''' number and inserts otherwise. Each validation failure shows a warning and returns False
    ''' before anything is written. True means the BLL call finished without an exception; a write
    ''' the BLL reports as failed shows an error and still returns True.
    ''' </summary>
    Private Function Save() As Boolean
        Dim objDto As New Cylaza.Mediware.CAS.Core.IvParticulateDto
        Dim objBll As New Cylaza.Mediware.CAS.Domain.IvParticulateBLL
        Dim objGen As New GenFunction()

        Try
            ' Nursing branch: the session supplies the user, and hdnstatus supplies the current
            ' status, which is empty for a new record.
            If Request("Cmodule") = "NS" Then
                objDto.DO_CODE = Request("DoCode")
                objDto.IP_NO = Request("IpNo")
                objDto.US_CODE = Session("UserCode")

                objDto.IPC_STATUS = hdnstatus.Value
                ' Checks run in the order solution name, start time, noticed time, so only the
                ' first problem is reported on each attempt.
                If txtsolutionname.Value.Trim = "" Then
                    objGen.RunScript(Me, "ShowError('Warning','Please add solution name');", True)
                    objGen.RunScript(Me, "$('#btncancel').hide();$('#btnnew').hide();$('#txtsolutionname').focus();", True)
                    Return False
                End If

                ' Both times parse in the same dd/MM/yyyy hh:mm tt format that LoadPreviousdetails
                ' writes, so a loaded record can be saved again unchanged.
                If Not txttimestarted.Value = "" Then
                    If Not objGen.ConvertToDate(txttimestarted.Value.Trim, objDto.IPD_STARTTIME, "dd/MM/yyyy hh:mm tt") Then
                        objGen.RunScript(Me, "ShowError('Warning','Invalid solution start time');", True)
                        objGen.RunScript(Me, "$('#btncancel').hide();$('#btnnew').hide();$('#txttimestarted').focus();", True)
                        Return False
                    End If
                Else
                    objGen.RunScript(Me, "ShowError('Warning','Enter solution start time');", True)
                    objGen.RunScript(Me, "$('#btncancel').hide();$('#btnnew').hide();$('#txttimestarted').focus();", True)
                    Return False
                End If
                If Not txttimenoticed.Value = "" Then
                    If Not objGen.ConvertToDate(txttimenoticed.Value.Trim, objDto.IPD_PARTICLENOTICED, "dd/MM/yyyy hh:mm tt") Then
                        objGen.RunScript(Me, "ShowError('Warning','Invalid particle noticed time');", True)
                        objGen.RunScript(Me, "$('#btncancel').hide();$('#btnnew').hide();$('#txttimenoticed').focus();", True)
                        Return False
                    End If

                Else
                    objGen.RunScript(Me, "ShowError('Warning','Enter particle noticed time');", True)
                    objGen.RunScript(Me, "$('#btncancel').hide();$('#btnnew').hide();$('#txttimenoticed').focus();", True)
                    Return False
                End If
                objDto.IPC_SOLUTION = Trim(txtsolutionname.Value)
                objDto.IPC_BATCHNO = Trim(txtbatchno.Value)
                objDto.IPC_COMPANY = Trim(txtcompany.Value)

                ' With Yes checked, the item code comes from hdnitcode and a medicine name is
                ' required.
                If chkmedaddedYes.Checked = True Then
                    objDto.IPC_MEDICINEADDED = "Y"

                    objDto.IT_CODE = hdnitcode.Value
                    If txtmedicinename.Value.Trim = "" Then
                        objGen.RunScript(Me, "ShowError('Warning','Select medicine');", True)
                        objGen.RunScript(Me, "$('#btnnew').hide();$('#txtmedicinename').prop('disabled', false);$('#txtmedicinename').focus();", True)
                        Return False
                    End If
                End If
                ' If neither box is checked, IPC_MEDICINEADDED is not assigned. If both are
                ' checked, N wins because it is set last.
                If chkmedaddesNo.Checked = True Then
                    objDto.IPC_MEDICINEADDED = "N"
                End If

                objDto.IPC_STARTEDPERSON = Trim(txtstartedperson.Value)
                objDto.IPC_NOTICEDPERSON = Trim(txtnoticedperson.Value)

                ' Each action flag is set to Y only when its box is checked; unchecked ones are
                ' left unassigned on the DTO.
                If chkdiscontinue.Checked = True Then
                    objDto.IPC_ACTIONDISCONTINUE = "Y"
                End If
                If chksealbottle.Checked = True Then
                    objDto.IPC_ACTIONSEAL = "Y"
                End If
                If chksendbottle.Checked = True Then
                    objDto.IPC_ACTIONSENDNS = "Y"
                End If
                If chkinform.Checked = True Then
                    objDto.IPC_ACTIONINFORM = "Y"
                End If
            Else
                ' Pharmacy branch: the status is forced to Y, the session user becomes the
                ' pharmacy user, and US_CODE comes from hdnnsuscode so the nursing user loaded
                ' with the record is kept.
                objDto.DO_CODE = Request("DoCode")
                objDto.IPC_STATUS = "Y"
                objDto.IP_NO = Request("IpNo")
                objDto.IPC_PHARMACYUSCODE = Session("UserCode")
                objDto.US_CODE = hdnnsuscode.Value
                If txtphyrecvperson.Value.Trim = "" Then
                    objGen.RunScript(Me, "ShowError('Warning','Enter received person name');", True)
                    objGen.RunScript(Me, "$('#btncancel').hide();$('#btnnew').hide();", True)
                    Return False
                End If
                objDto.IPC_RECEIVEPERSON = Trim(txtphyrecvperson.Value)
                ' A receipt date is required only when a record is selected. With no selection the
                ' date is not read, and the insert path follows.
                If Not hdnselectedrow.Value = "" Then
                    If Not txtreceiptdate.Value = "" Then
                        If Not objGen.ConvertToDate(txtreceiptdate.Value.Trim, objDto.IPD_RECEIPTDATE, "dd/MM/yyyy hh:mm tt") Then
                            objGen.RunScript(Me, "ShowError('Warning','Invalid Receipt date time');", True)
                            objGen.RunScript(Me, "$('#btncancel').hide();$('#btnnew').hide();", True)
                            Return False
                        End If
                    Else
                        objGen.RunScript(Me, "ShowError('Warning','Enter receipt date');", True)
                        objGen.RunScript(Me, "$('#btncancel').hide();$('#btnnew').hide();", True)
                        Return False
                    End If
                End If

                objDto.IPC_PHARMACYACTION = Trim(txtactiontaken.Value)
                objDto.IPC_FINALREPORT = Trim(txtfinalreport.Value)
                objDto.IPC_NSINFORM = Trim(txtinofrmns.Value)

                ' Same rule as medicine added: unassigned when neither box is checked, N when both
                ' are.
                If chksupervisorinformyes.Checked = True Then
                    objDto.IPC_SUPERVISORINFORM = "Y"
                End If
                If chksupervisorinformno.Checked = True Then
                    objDto.IPC_SUPERVISORINFORM = "N"
                End If
            End If

            objDto.PT_NO = Request("Pt_No")
            objDto.BD_CODE = hdnBedCode.Value

            ' The update also receives Cmodule, while the insert receives only the DTO.
            If hdnselectedrow.Value <> "" Then
                objDto.IPN_SLNO = hdnselectedrow.Value.Trim
                If objBll.UpdateIVParticulate(objDto, Request("Cmodule")) = True Then
                    objGen.RunScript(Me, "ShowError('Info','Data saved successfully');", True)
                    objGen.RunScript(Me, "$('#btncancel').hide();$('#btnnew').hide();", True)
                    ' Fields are cleared only on success, so after a failed update the entered
                    ' values stay on the form.
                    clearfields()
                Else
                    objGen.RunScript(Me, "ShowError('Error','Failed to save');", True)
                End If
            Else
                If objBll.SaveIVParticulate(objDto) Then
                    objGen.RunScript(Me, "ShowError('Info','Data saved successfully');", True)
                    objGen.RunScript(Me, "$('#btSave').removeAttr('disabled');", True)
                    objGen.RunScript(Me, "$('#btncancel').hide();$('#btnnew').hide();", True)
                    clearfields()
                Else
                    objGen.RunScript(Me, "ShowError('Error','Failed to save');", True)
                    objGen.RunScript(Me, "$('#btncancel').hide();$('#btnnew').hide();", True)
                End If
            End If
            ' Refills the banner and its hidden patient, IP and bed fields after either save path
            ' completes without an exception.
            LoadInPatientInfo()
            Return True
        Catch ex As Exception
            objGen.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            objGen.RunScript(Me, "ShowError('Error','Failed to save');", True)
            Return False
        Finally
            ' Runs after every return above, including validation failures, so the button disabled
            ' in btSave_Click is re-enabled.
            objGen.RunScript(Me, "$('#btSave').removeAttr('disabled');", True)
        End Try
    End Function
    ''' <summary>
    ''' The key combines the current second with a random Single from Rnd, so two scripts registered
    ''' within the same second get different keys. RegisterClientScriptBlock ignores a repeat
    ''' registration with the same type and key.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String)
        ScriptManager.RegisterClientScriptBlock(Me, [GetType](), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub

    ''' <summary>
    ''' Starts a fresh entry; after clearing, the next save inserts.
    ''' </summary>
    Protected Sub btnnew_ServerClick(sender As Object, e As System.EventArgs) Handles btnnew.ServerClick
        clearfields()
        hdnselectedrow.Value = ""
    End Sub

    Protected Sub btncancel_ServerClick(sender As Object, e As System.EventArgs) Handles btncancel.ServerClick
        Cancel()
    End Sub

    ''' <summary>
    ''' Cancels the selected record through the BLL, using the patient and IP numbers held in hidden
    ''' fields. With no selection it reports an error and returns False; on success it clears the
    ''' form. The Finally re-enables the cancel button on every path, including the early return.
    ''' </summary>
    Private Function Cancel() As Boolean
        Dim objBll As New Cylaza.Mediware.CAS.Domain.IvParticulateBLL
        Dim objGen As New GenFunction()

        Try

            If hdnselectedrow.Value <> "" Then

                If objBll.CancelIVParticulate(hdnptno.Value.Trim, hdnipno.Value.Trim, hdnselectedrow.Value.Trim) Then
                    objGen.RunScript(Me, "ShowError('Info','Data Cancelled successfully');", True)
                    clearfields()
                Else
                    objGen.RunScript(Me, "ShowError('Error','Failed to Save.');", True)
                End If
            Else
                objGen.RunScript(Me, "ShowError('Error','No Request selected');", True)
                Return False
            End If
            Return True

        Catch ex As Exception
            objGen.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            objGen.RunScript(Me, "ShowError('Error','Failed to Save.');", True)
            Return False
        Finally
            objGen.RunScript(Me, "$('#btncancel').removeAttr('disabled');", True)
        End Try
    End Function


End Class
