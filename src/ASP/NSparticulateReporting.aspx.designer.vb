Option Strict On
Option Explicit On

Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP

    Public Class ns_nsparticulatereporting_aspx
        Inherits Global.NS_NSparticulateReporting

        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/NS/NSparticulateReporting.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/NS/NSparticulateReporting.aspx"
                dependencies(1) = "~/NS/NSparticulateReporting.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()> _
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim __ctrl As ScriptManager = New ScriptManager()
            Me.ScriptManager1 = __ctrl
            __ctrl.ID = "ScriptManager1"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnload() As HtmlInputButton
            Dim __ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btnload = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
            __ctrl.ID = "btnload"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControldivLbl_pId() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divLbl_pId = __ctrl
            __ctrl.ID = "divLbl_pId"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "font-weight: bold;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControldivLbl_PatientName() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divLbl_PatientName = __ctrl
            __ctrl.ID = "divLbl_PatientName"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "font-weight: bold;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControldivLbl_Doctor_Name() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divLbl_Doctor_Name = __ctrl
            __ctrl.ID = "divLbl_Doctor_Name"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "font-weight: bold;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControldivLbl_IpNo() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divLbl_IpNo = __ctrl
            __ctrl.ID = "divLbl_IpNo"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "font-weight: bold;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControldivLbl_AdmitDate() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divLbl_AdmitDate = __ctrl
            __ctrl.ID = "divLbl_AdmitDate"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "font-weight: bold;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControldivLbl_NursingStation() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divLbl_NursingStation = __ctrl
            __ctrl.ID = "divLbl_NursingStation"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "font-weight: bold;")
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        General Ward" & vbCrLf & "                                    "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControldivLbl_RoomType() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divLbl_RoomType = __ctrl
            __ctrl.ID = "divLbl_RoomType"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "font-weight: bold;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlDiv_Room() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.Div_Room = __ctrl
            __ctrl.ID = "Div_Room"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "font-weight: bold;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControldivLbl_BedNo() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divLbl_BedNo = __ctrl
            __ctrl.ID = "divLbl_BedNo"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "font-weight: bold;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhdnBedCode() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnBedCode = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnBedCode"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlDivPatinfo() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.DivPatinfo = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "DivPatinfo"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%; box-sizing: border-box; background-color: rgb(240,240,240); color: black; padding: 10px;")
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "LGBorder")
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 261, True))
            Dim __ctrl1 As HtmlGenericControl = Me.__BuildControldivLbl_pId()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>Patient Name" & vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim __ctrl2 As HtmlGenericControl = Me.__BuildControldivLbl_PatientName()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & vbCrLf & vbCrLf & "                                <td>Doctor" & vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim __ctrl3 As HtmlGenericControl = Me.__BuildControldivLbl_Doctor_Name()
            __parser.AddParsedSubObject(__ctrl3)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(261, 265, True))
            Dim __ctrl4 As HtmlGenericControl = Me.__BuildControldivLbl_IpNo()
            __parser.AddParsedSubObject(__ctrl4)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>Admission Date" & vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim __ctrl5 As HtmlGenericControl = Me.__BuildControldivLbl_AdmitDate()
            __parser.AddParsedSubObject(__ctrl5)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & vbCrLf & "                                <td>Nursing Station" & vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim __ctrl6 As HtmlGenericControl = Me.__BuildControldivLbl_NursingStation()
            __parser.AddParsedSubObject(__ctrl6)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(526, 343, True))
            Dim __ctrl7 As HtmlGenericControl = Me.__BuildControldivLbl_RoomType()
            __parser.AddParsedSubObject(__ctrl7)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & vbCrLf & "                                <td>Room" & vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim __ctrl8 As HtmlGenericControl = Me.__BuildControlDiv_Room()
            __parser.AddParsedSubObject(__ctrl8)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>Bed" & vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim __ctrl9 As HtmlGenericControl = Me.__BuildControldivLbl_BedNo()
            __parser.AddParsedSubObject(__ctrl9)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                </td>" & vbCrLf & vbCrLf & "                            </tr>" & vbCrLf & vbCrLf & "                        </table>" & vbCrLf & "                        "))
            Dim __ctrl10 As HtmlInputHidden = Me.__BuildControlhdnBedCode()
            __parser.AddParsedSubObject(__ctrl10)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhdnpagestate() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnpagestate = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnpagestate"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhdnipno() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnipno = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnipno"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhdnitcode() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnitcode = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnitcode"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhdnptno() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnptno = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnptno"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhdnselectedrow() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnselectedrow = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnselectedrow"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhdnstatus() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnstatus = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnstatus"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhdnnsuscode() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnnsuscode = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnnsuscode"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtsolutionname() As HtmlInputText
            Dim __ctrl As HtmlInputText = New HtmlInputText()
            Me.txtsolutionname = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtsolutionname"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            __ctrl.MaxLength = 40
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtbatchno() As HtmlInputText
            Dim __ctrl As HtmlInputText = New HtmlInputText()
            Me.txtbatchno = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtbatchno"
            __ctrl.MaxLength = 40
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtcompany() As HtmlInputText
            Dim __ctrl As HtmlInputText = New HtmlInputText()
            Me.txtcompany = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtcompany"
            __ctrl.MaxLength = 40
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlchkmedaddedYes() As HtmlInputRadioButton
            Dim __ctrl As HtmlInputRadioButton = New HtmlInputRadioButton()
            Me.chkmedaddedYes = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "radio")
            __ctrl.Name = "med"
            __ctrl.ID = "chkmedaddedYes"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControllblchkyes() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("label")
            Me.lblchkyes = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "lblchkyes"
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl("&nbsp;&nbsp; Yes&nbsp;&nbsp; "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlchkmedaddesNo() As HtmlInputRadioButton
            Dim __ctrl As HtmlInputRadioButton = New HtmlInputRadioButton()
            Me.chkmedaddesNo = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "radio")
            __ctrl.Name = "med"
            __ctrl.ID = "chkmedaddesNo"
            __ctrl.Checked = True
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControllblchkNo() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("label")
            Me.lblchkNo = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "lblchkNo"
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl("&nbsp; No"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtmedicinename() As HtmlInputText
            Dim __ctrl As HtmlInputText = New HtmlInputText()
            Me.txtmedicinename = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtmedicinename"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            __ctrl.Disabled = True
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxttimestarted() As HtmlInputText
            Dim __ctrl As HtmlInputText = New HtmlInputText()
            Me.txttimestarted = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txttimestarted"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            CType(__ctrl, IAttributeAccessor).SetAttribute("onclick", "DrawDatetimePicker();")
            CType(__ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxttimenoticed() As HtmlInputText
            Dim __ctrl As HtmlInputText = New HtmlInputText()
            Me.txttimenoticed = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txttimenoticed"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            CType(__ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtstartedperson() As HtmlInputText
            Dim __ctrl As HtmlInputText = New HtmlInputText()
            Me.txtstartedperson = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtstartedperson"
            __ctrl.MaxLength = 40
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtnoticedperson() As HtmlInputText
            Dim __ctrl As HtmlInputText = New HtmlInputText()
            Me.txtnoticedperson = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtnoticedperson"
            __ctrl.MaxLength = 40
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlchkdiscontinue() As HtmlInputCheckBox
            Dim __ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            Me.chkdiscontinue = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            __ctrl.ID = "chkdiscontinue"
            __ctrl.Name = "actiontaken"
            __ctrl.Value = "1"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlchksealbottle() As HtmlInputCheckBox
            Dim __ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            Me.chksealbottle = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            __ctrl.ID = "chksealbottle"
            __ctrl.Name = "actiontaken0"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "")
            __ctrl.Value = "1"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlchksendbottle() As HtmlInputCheckBox
            Dim __ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            Me.chksendbottle = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            __ctrl.ID = "chksendbottle"
            __ctrl.Name = "actiontaken1"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "")
            __ctrl.Value = "1"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlchkinform() As HtmlInputCheckBox
            Dim __ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            Me.chkinform = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "chkinform"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "")
            __ctrl.Name = "actiontaken2"
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            __ctrl.Value = "1"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtphyrecvperson() As HtmlInputText
            Dim __ctrl As HtmlInputText = New HtmlInputText()
            Me.txtphyrecvperson = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtphyrecvperson"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            __ctrl.MaxLength = 40
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtreceiptdate() As HtmlInputText
            Dim __ctrl As HtmlInputText = New HtmlInputText()
            Me.txtreceiptdate = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtreceiptdate"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            CType(__ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlchksupervisorinformyes() As HtmlInputCheckBox
            Dim __ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            Me.chksupervisorinformyes = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            __ctrl.ID = "chksupervisorinformyes"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControllblsupervisoryes() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("label")
            Me.lblsupervisoryes = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "lblsupervisoryes"
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl("&nbsp; Yes&nbsp;"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlchksupervisorinformno() As HtmlInputCheckBox
            Dim __ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            Me.chksupervisorinformno = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            __ctrl.ID = "chksupervisorinformno"
            __ctrl.Checked = True
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControllblsupervisorno() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("label")
            Me.lblsupervisorno = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "lblsupervisorno"
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl("&nbsp; No"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtactiontaken() As HtmlTextArea
            Dim __ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtactiontaken = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "txtactiontaken"
            __ctrl.Cols = 5
            CType(__ctrl, IAttributeAccessor).SetAttribute("maxlength", "500")
            __ctrl.Name = "txtrefremark"
            __ctrl.Rows = 5
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%; max-width: 100%; resize: none; max-height: 150px; margin-right: 2%;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtfinalreport() As HtmlTextArea
            Dim __ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtfinalreport = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "txtfinalreport"
            __ctrl.Cols = 5
            CType(__ctrl, IAttributeAccessor).SetAttribute("maxlength", "500")
            __ctrl.Name = "txtrefremark0"
            __ctrl.Rows = 5
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%; max-width: 100%; resize: none; max-height: 150px; margin-right: 2%;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtinofrmns() As HtmlTextArea
            Dim __ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtinofrmns = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "txtinofrmns"
            __ctrl.Cols = 5
            CType(__ctrl, IAttributeAccessor).SetAttribute("maxlength", "500")
            __ctrl.Name = "txtrefremark1"
            __ctrl.Rows = 5
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%; max-width: 100%; resize: none; max-height: 150px; margin-right: 2%;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control3(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControldivLoadMessage() As UpdateProgress
            Dim __ctrl As UpdateProgress = New UpdateProgress()
            Me.divLoadMessage = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control3))
            __ctrl.ID = "divLoadMessage"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnSOk() As HtmlInputButton
            Dim __ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btnSOk = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
            __ctrl.ID = "btnSOk"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            __ctrl.Value = "OK"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 100px")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnSclose() As HtmlInputButton
            Dim __ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btnSclose = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
            __ctrl.ID = "btnSclose"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            __ctrl.Value = "Close"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 100px")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControldivprev() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divprev = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "divprev"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "LGBorder ")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display: none; z-index: 1000; padding: 4px; border-radius: 6px; position: absolute; top: 39px; left: 2%; width: 96%; box-sizing: border-box")
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(869, 1052, True))
            Dim __ctrl1 As HtmlInputButton = Me.__BuildControlbtnSOk()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim __ctrl2 As HtmlInputButton = Me.__BuildControlbtnSclose()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                    "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnnew() As HtmlInputButton
            Dim __ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btnnew = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
            __ctrl.ID = "btnnew"
            __ctrl.Value = "New"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 100px; display: none;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnprint() As HtmlInputButton
            Dim __ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btnprint = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
            __ctrl.ID = "btnprint"
            CType(__ctrl, IAttributeAccessor).SetAttribute("accesskey", "P")
            __ctrl.Value = "Print[Alt + P]"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 100px; display: none;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtncancel() As HtmlInputButton
            Dim __ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btncancel = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
            __ctrl.ID = "btncancel"
            __ctrl.Value = "Cancel"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 100px; display: none;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlViewButton() As HtmlInputButton
            Dim __ctrl As HtmlInputButton = New HtmlInputButton()
            Me.ViewButton = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
            __ctrl.ID = "ViewButton"
            __ctrl.Value = "View Previous"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 100px;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtSave() As System.Web.UI.WebControls.Button
            Dim __ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            Me.btSave = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btSave"
            __ctrl.Text = "Save[Alt + S]"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100px; margin-right: 20px;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlMsgButton() As System.Web.UI.WebControls.Button
            Dim __ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            Me.MsgButton = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "MsgButton"
            __ctrl.Text = ""
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100px; display: none")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control2(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1921, 391, True))
            Dim __ctrl1 As HtmlInputButton = Me.__BuildControlbtnload()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    " & vbCrLf & vbCrLf & "                    "))
            Dim __ctrl2 As HtmlGenericControl = Me.__BuildControlDivPatinfo()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & "                    <div class=""Clear"">" & vbCrLf & "                        "))
            Dim __ctrl3 As HtmlInputHidden = Me.__BuildControlhdnpagestate()
            __parser.AddParsedSubObject(__ctrl3)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim __ctrl4 As HtmlInputHidden = Me.__BuildControlhdnipno()
            __parser.AddParsedSubObject(__ctrl4)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim __ctrl5 As HtmlInputHidden = Me.__BuildControlhdnitcode()
            __parser.AddParsedSubObject(__ctrl5)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim __ctrl6 As HtmlInputHidden = Me.__BuildControlhdnptno()
            __parser.AddParsedSubObject(__ctrl6)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim __ctrl7 As HtmlInputHidden = Me.__BuildControlhdnselectedrow()
            __parser.AddParsedSubObject(__ctrl7)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim __ctrl8 As HtmlInputHidden = Me.__BuildControlhdnstatus()
            __parser.AddParsedSubObject(__ctrl8)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim __ctrl9 As HtmlInputHidden = Me.__BuildControlhdnnsuscode()
            __parser.AddParsedSubObject(__ctrl9)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2312, 626, True))
            Dim __ctrl10 As HtmlInputText = Me.__BuildControltxtsolutionname()
            __parser.AddParsedSubObject(__ctrl10)
            __parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                <td style=""width: 20%"">Batch No</td>" & vbCrLf & "                                <td style=""width: 22%"">" & vbCrLf & "                                    "))
            Dim __ctrl11 As HtmlInputText = Me.__BuildControltxtbatchno()
            __parser.AddParsedSubObject(__ctrl11)
            __parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                <td>Company Name</td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim __ctrl12 As HtmlInputText = Me.__BuildControltxtcompany()
            __parser.AddParsedSubObject(__ctrl12)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2938, 256, True))
            Dim __ctrl13 As HtmlInputRadioButton = Me.__BuildControlchkmedaddedYes()
            __parser.AddParsedSubObject(__ctrl13)
            Dim __ctrl14 As HtmlGenericControl = Me.__BuildControllblchkyes()
            __parser.AddParsedSubObject(__ctrl14)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    &nbsp;&nbsp;&nbsp;&nbsp;&nbsp;" & vbCrLf & "                            "))
            Dim __ctrl15 As HtmlInputRadioButton = Me.__BuildControlchkmedaddesNo()
            __parser.AddParsedSubObject(__ctrl15)
            Dim __ctrl16 As HtmlGenericControl = Me.__BuildControllblchkNo()
            __parser.AddParsedSubObject(__ctrl16)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>Name of the Medicine</td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim __ctrl17 As HtmlInputText = Me.__BuildControltxtmedicinename()
            __parser.AddParsedSubObject(__ctrl17)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3194, 365, True))
            Dim __ctrl18 As HtmlInputText = Me.__BuildControltxttimestarted()
            __parser.AddParsedSubObject(__ctrl18)
            __parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                <td>Time particles noticed</td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim __ctrl19 As HtmlInputText = Me.__BuildControltxttimenoticed()
            __parser.AddParsedSubObject(__ctrl19)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3559, 374, True))
            Dim __ctrl20 As HtmlInputText = Me.__BuildControltxtstartedperson()
            __parser.AddParsedSubObject(__ctrl20)
            __parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                <td>Name of the person who noticed particles</td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim __ctrl21 As HtmlInputText = Me.__BuildControltxtnoticedperson()
            __parser.AddParsedSubObject(__ctrl21)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3933, 352, True))
            Dim __ctrl22 As HtmlInputCheckBox = Me.__BuildControlchkdiscontinue()
            __parser.AddParsedSubObject(__ctrl22)
            __parser.AddParsedSubObject(New LiteralControl("<label id=""lbldiscontinue"">&nbsp; Discontinue I/v solution</label>" & vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim __ctrl23 As HtmlInputCheckBox = Me.__BuildControlchksealbottle()
            __parser.AddParsedSubObject(__ctrl23)
            __parser.AddParsedSubObject(New LiteralControl("<label id=""lblsealbottle"">&nbsp; Seal the bottle</label>" & vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim __ctrl24 As HtmlInputCheckBox = Me.__BuildControlchksendbottle()
            __parser.AddParsedSubObject(__ctrl24)
            __parser.AddParsedSubObject(New LiteralControl("<label id=""lblsendbottle"">&nbsp; Send the bottle/set/form to the nursing office</label>" & vbCrLf & "                                </td>" & vbCrLf & "                                <td colspan=""2"">" & vbCrLf & vbCrLf & "                                    "))
            Dim __ctrl25 As HtmlInputCheckBox = Me.__BuildControlchkinform()
            __parser.AddParsedSubObject(__ctrl25)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4285, 978, True))
            Dim __ctrl26 As HtmlInputText = Me.__BuildControltxtphyrecvperson()
            __parser.AddParsedSubObject(__ctrl26)
            __parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                <td style=""width: 13%"">Date and time of receipt</td>" & vbCrLf & "                                <td style=""width: 20%"">" & vbCrLf & "                                    "))
            Dim __ctrl27 As HtmlInputText = Me.__BuildControltxtreceiptdate()
            __parser.AddParsedSubObject(__ctrl27)
            __parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                <td style=""width: 15%"">Supervisor informed</td>" & vbCrLf & "                                <td style=""width: 15%"">" & vbCrLf & "                                    "))
            Dim __ctrl28 As HtmlInputCheckBox = Me.__BuildControlchksupervisorinformyes()
            __parser.AddParsedSubObject(__ctrl28)
            Dim __ctrl29 As HtmlGenericControl = Me.__BuildControllblsupervisoryes()
            __parser.AddParsedSubObject(__ctrl29)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                    "))
            Dim __ctrl30 As HtmlInputCheckBox = Me.__BuildControlchksupervisorinformno()
            __parser.AddParsedSubObject(__ctrl30)
            Dim __ctrl31 As HtmlGenericControl = Me.__BuildControllblsupervisorno()
            __parser.AddParsedSubObject(__ctrl31)
            __parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                            </tr>" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td style=""width: 18%"">Action taken</td>" & vbCrLf & "                                <td style=""width: 20%"">" & vbCrLf & "                                    "))
            Dim __ctrl32 As HtmlTextArea = Me.__BuildControltxtactiontaken()
            __parser.AddParsedSubObject(__ctrl32)
            __parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                <td style=""width: 13%"">Final report</td>" & vbCrLf & "                                <td style=""width: 20%"">" & vbCrLf & "                                    "))
            Dim __ctrl33 As HtmlTextArea = Me.__BuildControltxtfinalreport()
            __parser.AddParsedSubObject(__ctrl33)
            __parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                <td style=""width: 15%"">Inform the nursing office</td>" & vbCrLf & "                                <td style=""width: 15%"">" & vbCrLf & "                                    "))
            Dim __ctrl34 As HtmlTextArea = Me.__BuildControltxtinofrmns()
            __parser.AddParsedSubObject(__ctrl34)
            __parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & "                    </div>" & vbCrLf & "                    "))
            Dim __ctrl35 As UpdateProgress = Me.__BuildControldivLoadMessage()
            __parser.AddParsedSubObject(__ctrl35)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5263, 448, True))
            Dim __ctrl36 As HtmlGenericControl = Me.__BuildControldivprev()
            __parser.AddParsedSubObject(__ctrl36)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5711, 295, True))
            Dim __ctrl37 As HtmlInputButton = Me.__BuildControlbtnnew()
            __parser.AddParsedSubObject(__ctrl37)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim __ctrl38 As HtmlInputButton = Me.__BuildControlbtnprint()
            __parser.AddParsedSubObject(__ctrl38)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim __ctrl39 As HtmlInputButton = Me.__BuildControlbtncancel()
            __parser.AddParsedSubObject(__ctrl39)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim __ctrl40 As HtmlInputButton = Me.__BuildControlViewButton()
            __parser.AddParsedSubObject(__ctrl40)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim __ctrl41 As System.Web.UI.WebControls.Button = Me.__BuildControlbtSave()
            __parser.AddParsedSubObject(__ctrl41)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim __ctrl42 As System.Web.UI.WebControls.Button = Me.__BuildControlMsgButton()
            __parser.AddParsedSubObject(__ctrl42)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "            "))
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control5() As AsyncPostBackTrigger
            Dim __ctrl As AsyncPostBackTrigger = New AsyncPostBackTrigger()
            __ctrl.ControlID = "btSave"
            __ctrl.EventName = "Click"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control4(ByVal __ctrl As UpdatePanelTriggerCollection)
            Dim __ctrl1 As AsyncPostBackTrigger = Me.__BuildControl__control5()
            __ctrl.Add(__ctrl1)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControlUpd2() As UpdatePanel
            Dim __ctrl As UpdatePanel = New UpdatePanel()
            Me.Upd2 = __ctrl
            __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
            __ctrl.ID = "Upd2"
            Me.__BuildControl__control4(__ctrl.Triggers)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlformparticulatereporting() As HtmlForm
            Dim __ctrl As HtmlForm = New HtmlForm()
            Me.formparticulatereporting = __ctrl
            __ctrl.ID = "formparticulatereporting"
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        "))
            Dim __ctrl1 As ScriptManager = Me.__BuildControlScriptManager1()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6006, 445, True))
            Dim __ctrl2 As UpdatePanel = Me.__BuildControlUpd2()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "    "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As ns_nsparticulatereporting_aspx)
            Me.InitializeCulture()
            Dim __ctrl1 As HtmlForm = Me.__BuildControlformparticulatereporting()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control1))
        End Sub

        Private Sub __Render__control1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            Me.WriteUTF8ResourceString(__w, 6451, 16678, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Cmodule")))
            __w.Write("';" & vbCrLf & "                var VstIpNo;" & vbCrLf & "                var ptno;" & vbCrLf & "                var ipnslno;" & vbCrLf & "                VstIpNo = '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("IpNo")))
            __w.Write("';" & vbCrLf & "                ptno = '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Pt_No")))
            Me.WriteUTF8ResourceString(__w, 23129, 426, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Cmodule")))
            Me.WriteUTF8ResourceString(__w, 23555, 1010, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Cmodule")))
            Me.WriteUTF8ResourceString(__w, 24565, 2051, True)
            __w.Write(DateTime.Now.ToString("dd/MM/yyyy hh:mm tt", System.Globalization.CultureInfo.InvariantCulture))
            Me.WriteUTF8ResourceString(__w, 26616, 354, True)
            __w.Write(DateTime.Now.ToString("dd/MM/yyyy hh:mm tt", System.Globalization.CultureInfo.InvariantCulture))
            Me.WriteUTF8ResourceString(__w, 26970, 354, True)
            __w.Write(DateTime.Now.ToString("dd/MM/yyyy hh:mm tt", System.Globalization.CultureInfo.InvariantCulture))
            Me.WriteUTF8ResourceString(__w, 27324, 2994, True)
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
        End Sub

        <DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1675672254
        End Function

        <DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
