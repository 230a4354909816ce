Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class caredesk_nursenotesgeneral_aspx
    Inherits Global.CareDesk_NurseNotesGeneral

    ''' <summary>
    ''' Creates the hearing checkbox and stores it in the page's chkHearing field before setting
    ''' anything else. Page code can reach the control through that field as soon as this builder
    ''' has run. Value "0" is the string the browser posts when the box is ticked. On postback,
    ''' whether the box counts as ticked depends only on whether its name appears in the form data,
    ''' so server code should read Checked rather than Value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkHearing() As HtmlInputCheckBox
        Dim newControl As HtmlInputCheckBox = New HtmlInputCheckBox()
        Me.chkHearing = newControl
        newControl.TemplateControl = Me
        newControl.ID = "chkHearing"
        CType(newControl, IAttributeAccessor).SetAttribute("type", "checkbox")
        newControl.Value = "0"
        ' The hearing, speaking, ambulation and other boxes built in this part all share this
        ' inline style. That lets them line up in one column beside their labels.
        CType(newControl, IAttributeAccessor).SetAttribute("style", "vertical-align: text-bottom; margin-top: 5%;")
        Return newControl
    End Function

    ''' <summary>
    ''' Built the same way as chkHearing: the field is assigned first, a ticked box posts "0", and
    ''' it carries the shared column style.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkSpeaking() As HtmlInputCheckBox
        Dim newControl As HtmlInputCheckBox = New HtmlInputCheckBox()
        Me.chkSpeaking = newControl
        newControl.TemplateControl = Me
        newControl.ID = "chkSpeaking"
        CType(newControl, IAttributeAccessor).SetAttribute("type", "checkbox")
        newControl.Value = "0"
        CType(newControl, IAttributeAccessor).SetAttribute("style", "vertical-align: text-bottom; margin-top: 5%;")
        Return newControl
    End Function

    ''' <summary>
    ''' Follows the same pattern as chkHearing. __BuildControl__control125 places it before the
    ''' literal that carries its "Ambulation" label.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkChangesAmbulation() As HtmlInputCheckBox
        Dim newControl As HtmlInputCheckBox = New HtmlInputCheckBox()
        Me.chkChangesAmbulation = newControl
        newControl.TemplateControl = Me
        newControl.ID = "chkChangesAmbulation"
        CType(newControl, IAttributeAccessor).SetAttribute("type", "checkbox")
        newControl.Value = "0"
        CType(newControl, IAttributeAccessor).SetAttribute("style", "vertical-align: text-bottom; margin-top: 5%;")
        Return newControl
    End Function

    ''' <summary>
    ''' Follows the same pattern as the other boxes in the group. __BuildControl__control125 places
    ''' it directly before txtOtherChanges, so the "Other" tick and its free-text box render side by
    ''' side.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkEROther() As HtmlInputCheckBox
        Dim newControl As HtmlInputCheckBox = New HtmlInputCheckBox()
        Me.chkEROther = newControl
        newControl.TemplateControl = Me
        newControl.ID = "chkEROther"
        CType(newControl, IAttributeAccessor).SetAttribute("type", "checkbox")
        newControl.Value = "0"
        CType(newControl, IAttributeAccessor).SetAttribute("style", "vertical-align: text-bottom; margin-top: 5%;")
        Return newControl
    End Function

    ''' <summary>
    ''' ApplyStyleSheetSkin runs before ID, Style and MaxLength are assigned. Any skin values are
    ''' therefore applied first, and the explicit settings made afterwards take precedence.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtOtherChanges() As TextBox
        Dim newControl As TextBox = New TextBox()
        Me.txtOtherChanges = newControl
        newControl.TemplateControl = Me
        newControl.ApplyStyleSheetSkin(Me)
        newControl.ID = "txtOtherChanges"
        CType(newControl, IAttributeAccessor).SetAttribute("Style", "margin-top: 3%; width:60%;")
        ' MaxLength 30 renders as the input's maxlength attribute. The browser enforces it while
        ' typing; the server accepts whatever text is posted.
        newControl.MaxLength = 30
        Return newControl
    End Function

    ''' <summary>
    ''' This builder adds no ListItems, so the dropdown has no options unless page code supplies
    ''' them before rendering. An empty list posts no selection.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlddlBGMeter() As DropDownList
        Dim newControl As DropDownList = New DropDownList()
        Me.ddlBGMeter = newControl
        newControl.TemplateControl = Me
        newControl.ApplyStyleSheetSkin(Me)
        newControl.ID = "ddlBGMeter"
        ' The 60% width matches the three dropdowns that follow. All four sit after fixed-width
        ' spans that are 25% wide.
        CType(newControl, IAttributeAccessor).SetAttribute("Style", "width:60%; margin-top: 3px;")
        Return newControl
    End Function

    ''' <summary>
    ''' Same shape as ddlBGMeter: skinned first, no items of its own, and a 60% width next to its
    ''' "Injection Device" span.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlddlInjDevice() As DropDownList
        Dim newControl As DropDownList = New DropDownList()
        Me.ddlInjDevice = newControl
        newControl.TemplateControl = Me
        newControl.ApplyStyleSheetSkin(Me)
        newControl.ID = "ddlInjDevice"
        CType(newControl, IAttributeAccessor).SetAttribute("Style", "width: 60%; margin-top: 3px;")
        Return newControl
    End Function

    ''' <summary>
    ''' Same shape as ddlBGMeter. It renders after the "Needle" span literal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlddlNeedle() As DropDownList
        Dim newControl As DropDownList = New DropDownList()
        Me.ddlNeedle = newControl
        newControl.TemplateControl = Me
        newControl.ApplyStyleSheetSkin(Me)
        newControl.ID = "ddlNeedle"
        CType(newControl, IAttributeAccessor).SetAttribute("Style", "width: 60%; margin-top: 3px;")
        Return newControl
    End Function

    ''' <summary>
    ''' Same shape as ddlBGMeter. It renders after the "Infiltrate" span literal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlddlInfilterate() As DropDownList
        Dim newControl As DropDownList = New DropDownList()
        Me.ddlInfilterate = newControl
        newControl.TemplateControl = Me
        newControl.ApplyStyleSheetSkin(Me)
        newControl.ID = "ddlInfilterate"
        CType(newControl, IAttributeAccessor).SetAttribute("Style", "width: 60%; margin-top: 3px;")
        Return newControl
    End Function

    ''' <summary>
    ''' Posts "0" when ticked, like the group above. It uses its own margins because it sits inline
    ''' with text rather than in the column of change boxes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkNormalBrSound() As HtmlInputCheckBox
        Dim newControl As HtmlInputCheckBox = New HtmlInputCheckBox()
        Me.chkNormalBrSound = newControl
        newControl.TemplateControl = Me
        newControl.ID = "chkNormalBrSound"
        CType(newControl, IAttributeAccessor).SetAttribute("type", "checkbox")
        newControl.Value = "0"
        CType(newControl, IAttributeAccessor).SetAttribute("style", "margin-bottom: 3px; margin-right: 5px")
        Return newControl
    End Function

    ''' <summary>
    ''' Has no Style of its own, unlike txtLeft. The two boxes differ only in the top margin that
    ''' separates the second row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtRight() As TextBox
        Dim newControl As TextBox = New TextBox()
        Me.txtRight = newControl
        newControl.TemplateControl = Me
        newControl.ApplyStyleSheetSkin(Me)
        newControl.ID = "txtRight"
        newControl.MaxLength = 30
        Return newControl
    End Function

    ''' <summary>
    ''' Renders after the "Left" label literal. The "for" attribute of that label pairs with this
    ''' box only while its rendered id is exactly "txtLeft".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtLeft() As TextBox
        Dim newControl As TextBox = New TextBox()
        Me.txtLeft = newControl
        newControl.TemplateControl = Me
        newControl.ApplyStyleSheetSkin(Me)
        newControl.ID = "txtLeft"
        CType(newControl, IAttributeAccessor).SetAttribute("Style", "margin-top: 3px")
        newControl.MaxLength = 30
        Return newControl
    End Function

    ''' <summary>
    ''' Has no inline style. A ticked box posts "0", the same as the other flag boxes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkLMPDate() As HtmlInputCheckBox
        Dim newControl As HtmlInputCheckBox = New HtmlInputCheckBox()
        Me.chkLMPDate = newControl
        newControl.TemplateControl = Me
        newControl.ID = "chkLMPDate"
        CType(newControl, IAttributeAccessor).SetAttribute("type", "checkbox")
        newControl.Value = "0"
        Return newControl
    End Function

    ''' <summary>
    ''' Disabled renders the disabled attribute, and browsers leave disabled inputs out of the
    ''' posted form. The server therefore receives no value here unless client script enables the
    ''' field before submit. A readonly attribute is also emitted.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtLMPDate() As HtmlInputText
        Dim newControl As HtmlInputText = New HtmlInputText()
        Me.txtLMPDate = newControl
        newControl.TemplateControl = Me
        CType(newControl, IAttributeAccessor).SetAttribute("type", "text")
        newControl.ID = "txtLMPDate"
        CType(newControl, IAttributeAccessor).SetAttribute("ReadOnly", "")
        newControl.Disabled = True
        Return newControl
    End Function

    ''' <summary>
    ''' MaxLength 4 caps the entry at four characters, so "40.5" fills it exactly. In onkeypress, a
    ''' false return from the handler cancels that keystroke. numDotOnly itself lives in the page's
    ''' client script.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPregDays() As TextBox
        Dim newControl As TextBox = New TextBox()
        Me.txtPregDays = newControl
        newControl.TemplateControl = Me
        newControl.ApplyStyleSheetSkin(Me)
        newControl.ID = "txtPregDays"
        CType(newControl, IAttributeAccessor).SetAttribute("Style", "width: 50px; margin-top: 3px")
        newControl.MaxLength = 4
        CType(newControl, IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event);")
        Return newControl
    End Function

    ''' <summary>
    ''' Ticked value "0". __BuildControl__control125 renders it just before txtLMPOther.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkLMPOther() As HtmlInputCheckBox
        Dim newControl As HtmlInputCheckBox = New HtmlInputCheckBox()
        Me.chkLMPOther = newControl
        newControl.TemplateControl = Me
        newControl.ID = "chkLMPOther"
        CType(newControl, IAttributeAccessor).SetAttribute("type", "checkbox")
        newControl.Value = "0"
        Return newControl
    End Function

    ''' <summary>
    ''' Enabled False renders the box disabled. Like txtLMPDate, its text is not posted while it
    ''' stays disabled.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtLMPOther() As TextBox
        Dim newControl As TextBox = New TextBox()
        Me.txtLMPOther = newControl
        newControl.TemplateControl = Me
        newControl.ApplyStyleSheetSkin(Me)
        newControl.ID = "txtLMPOther"
        CType(newControl, IAttributeAccessor).SetAttribute("Style", "margin-top: 3px; margin-left: 2%;")
        newControl.Enabled = False
        newControl.MaxLength = 30
        Return newControl
    End Function

    ''' <summary>
    ''' No Value is set here, unlike the flag boxes above. Under the HTML rules, a checkbox without
    ''' a value attribute posts "on" when ticked.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkvisit() As HtmlInputCheckBox
        Dim newControl As HtmlInputCheckBox = New HtmlInputCheckBox()
        Me.chkvisit = newControl
        newControl.TemplateControl = Me
        CType(newControl, IAttributeAccessor).SetAttribute("type", "checkbox")
        newControl.ID = "chkvisit"
        CType(newControl, IAttributeAccessor).SetAttribute("style", "margin-left: 6px;")
        Return newControl
    End Function

    ''' <summary>
    ''' The label text is added as a parsed child, so it renders between the label's tags. Browsers
    ''' collapse the surrounding line breaks and indentation to single spaces. Because "for" names
    ''' chkvisit, clicking the text toggles that box, as long as the box renders with that exact id.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblvisit() As HtmlGenericControl
        Dim newControl As HtmlGenericControl = New HtmlGenericControl("label")
        Me.lblvisit = newControl
        newControl.TemplateControl = Me
        CType(newControl, IAttributeAccessor).SetAttribute("for", "chkvisit")
        newControl.ID = "lblvisit"
        Dim parser As IParserAccessor = newControl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            Visit Within 42/75 hrs" & vbCrLf & "                                        "))
        Return newControl
    End Function

    ''' <summary>
    ''' Built like chkvisit, with no Value, so a ticked box posts "on".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkfile() As HtmlInputCheckBox
        Dim newControl As HtmlInputCheckBox = New HtmlInputCheckBox()
        Me.chkfile = newControl
        newControl.TemplateControl = Me
        CType(newControl, IAttributeAccessor).SetAttribute("type", "checkbox")
        newControl.ID = "chkfile"
        CType(newControl, IAttributeAccessor).SetAttribute("style", "margin-left: 6px;")
        Return newControl
    End Function

    ''' <summary>
    ''' MaxLength 20 renders as the maxlength attribute, which only the browser enforces.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtLocation() As HtmlInputText
        Dim newControl As HtmlInputText = New HtmlInputText()
        Me.txtLocation = newControl
        newControl.TemplateControl = Me
        CType(newControl, IAttributeAccessor).SetAttribute("type", "text")
        newControl.ID = "txtLocation"
        CType(newControl, IAttributeAccessor).SetAttribute("style", "width: 140px; margin-top: 2px;")
        newControl.MaxLength = 20
        Return newControl
    End Function

    ''' <summary>
    ''' Fills the update panel's content container. Each AddParsedSubObject appends a child in
    ''' order, so this sequence is exactly the rendered order: literal markup interleaved with the
    ''' controls from the builders. Moving a call moves that control on the page and shifts the
    ''' child index of every control after it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control125(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' CreateResourceBasedLiteralControl takes a start offset and a length into the page's
        ' string resource. The slices in this method run back to back: 96245 + 524 = 96769, which
        ' is where the next slice starts. If one length changes, every later start must shift by
        ' the same amount, or markup is cut or repeated.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(96245, 524, True))
        ' Each builder creates a control and also assigns the matching page field. After this
        ' method, fields such as chkTriage, rbtnlTriagecatg and txtGCS refer to the instances
        ' placed in this container.
        Dim chkTriageControl As HtmlInputCheckBox = __BuildControlchkTriage()
        parser.AddParsedSubObject(chkTriageControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hdnTriageControl As HtmlInputHidden = __BuildControlhdnTriage()
        parser.AddParsedSubObject(hdnTriageControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim txtTriageDateControl As HtmlInputText = __BuildControltxtTriageDate()
        parser.AddParsedSubObject(txtTriageDateControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        <br />" & vbCrLf & "                                        "))
        Dim divtriageControl As HtmlGenericControl = __BuildControldivtriage()
        parser.AddParsedSubObject(divtriageControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim divtriagemasterControl As HtmlGenericControl = __BuildControldivtriagemaster()
        parser.AddParsedSubObject(divtriagemasterControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim divAttendedControl As HtmlGenericControl = __BuildControldivAttended()
        parser.AddParsedSubObject(divAttendedControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim rbtnlTriagecatgControl As RadioButtonList = __BuildControlrbtnlTriagecatg()
        parser.AddParsedSubObject(rbtnlTriagecatgControl)
        ' Continues the contiguous run: 96769 + 454 = 97223 starts the slice after txtPEFR.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(96769, 454, True))
        Dim rbtnlRespirationTypesControl As RadioButtonList = __BuildControlrbtnlRespirationTypes()
        parser.AddParsedSubObject(rbtnlRespirationTypesControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim txtRespirationOtherControl As TextBox = __BuildControltxtRespirationOther()
        parser.AddParsedSubObject(txtRespirationOtherControl)
        ' A label written as a literal pairs with its input only by rendered id. Renaming txtPEFR
        ' also requires changing this string.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        <label for=""txtPEFR"">" & vbCrLf & "                                            PEFR</label>" & vbCrLf & "                                        "))
        Dim txtPEFRControl As TextBox = __BuildControltxtPEFR()
        parser.AddParsedSubObject(txtPEFRControl)
        ' 97223 + 813 = 98036, which is where the slice after chkUnresponsive begins.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(97223, 813, True))
        Dim chkAlertControl As HtmlInputCheckBox = __BuildControlchkAlert()
        parser.AddParsedSubObject(chkAlertControl)
        parser.AddParsedSubObject(New LiteralControl("<label for=""chkAlert"">Alert</label>" & vbCrLf & "                                            "))
        Dim chkResponseVoiceControl As HtmlInputCheckBox = __BuildControlchkResponseVoice()
        parser.AddParsedSubObject(chkResponseVoiceControl)
        parser.AddParsedSubObject(New LiteralControl("<label for=""chkResponseVoice"">Responds to voice</label>" & vbCrLf & "                                            "))
        Dim chkResponcePainControl As HtmlInputCheckBox = __BuildControlchkResponcePain()
        parser.AddParsedSubObject(chkResponcePainControl)
        parser.AddParsedSubObject(New LiteralControl("<label for=""chkResponcePain"">Responds to pain</label>" & vbCrLf & "                                            "))
        Dim chkUnresponsiveControl As HtmlInputCheckBox = __BuildControlchkUnresponsive()
        parser.AddParsedSubObject(chkUnresponsiveControl)
        ' 98036 + 420 = 98456, the start of the slice after txtGCS.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(98036, 420, True))
        Dim ddlEyeopeningControl As DropDownList = __BuildControlddlEyeopening()
        parser.AddParsedSubObject(ddlEyeopeningControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                <br />" & vbCrLf & "                                                <label for=""ddlMotorResponse"" style=""margin-right: 1%; width: 20%;"">Motor Response</label>" & vbCrLf & "                                                "))
        Dim ddlMotorResponseControl As DropDownList = __BuildControlddlMotorResponse()
        parser.AddParsedSubObject(ddlMotorResponseControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                <br />" & vbCrLf & "                                                <label for=""ddlVerbalResponse"" style=""margin-right: 1.5%; width: 20%;"">Verbal Response</label>" & vbCrLf & "                                                "))
        Dim ddlVerbalResponseControl As DropDownList = __BuildControlddlVerbalResponse()
        parser.AddParsedSubObject(ddlVerbalResponseControl)
        ' The GCS label and textbox come after the eye, motor and verbal dropdowns. That matches
        ' the fixed order of children in this container.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                <br />" & vbCrLf & "                                                <label for=""txtGCS"" style=""margin-left: 50%;margin-top: 1%;"">GCS</label>" & vbCrLf & "                                                "))
        Dim txtGCSControl As TextBox = __BuildControltxtGCS()
        parser.AddParsedSubObject(txtGCSControl)
        ' 98456 + 795 = 99251, the start of the slice before ddlBGMeter.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(98456, 795, True))
        Dim chkVisionControl As HtmlInputCheckBox = __BuildControlchkVision()
        parser.AddParsedSubObject(chkVisionControl)
        parser.AddParsedSubObject(New LiteralControl("<label for=""chkVision"">Vision</label><br />" & vbCrLf & "                                                        "))
        Dim chkHearingControl As HtmlInputCheckBox = __BuildControlchkHearing()
        parser.AddParsedSubObject(chkHearingControl)
        parser.AddParsedSubObject(New LiteralControl("<label for=""chkHearing"">Hearing</label><br />" & vbCrLf & "                                                        "))
        Dim chkSpeakingControl As HtmlInputCheckBox = __BuildControlchkSpeaking()
        parser.AddParsedSubObject(chkSpeakingControl)
        parser.AddParsedSubObject(New LiteralControl("<label for=""chkSpeaking"">Speaking</label><br />" & vbCrLf & "                                                         "))
        Dim chkChangesAmbulationControl As HtmlInputCheckBox = __BuildControlchkChangesAmbulation()
        parser.AddParsedSubObject(chkChangesAmbulationControl)
        parser.AddParsedSubObject(New LiteralControl("<label for=""chkChangesAmbulation"">Ambulation</label><br />" & vbCrLf & "                                                        "))
        Dim chkEROtherControl As HtmlInputCheckBox = __BuildControlchkEROther()
        parser.AddParsedSubObject(chkEROtherControl)
        parser.AddParsedSubObject(New LiteralControl("<label for=""chkEROther"">Other</label>" & vbCrLf & "                                                        "))
        Dim txtOtherChangesControl As TextBox = __BuildControltxtOtherChanges()
        parser.AddParsedSubObject(txtOtherChangesControl)
        ' 99251 + 1016 = 100267, the start of the slice after ddlInfilterate.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(99251, 1016, True))
        Dim ddlBGMeterControl As DropDownList = __BuildControlddlBGMeter()
        parser.AddParsedSubObject(ddlBGMeterControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        <br />" & vbCrLf & "                                       <span  style=""display:inline-block;width:25%;"">" & vbCrLf & "                                            Injection Device</span>" & vbCrLf & "                                        "))
        Dim ddlInjDeviceControl As DropDownList = __BuildControlddlInjDevice()
        parser.AddParsedSubObject(ddlInjDeviceControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        <br />" & vbCrLf & "                                        <span  style=""display:inline-block;width:25%;"">" & vbCrLf & "                                            Needle</span>" & vbCrLf & "                                        "))
        Dim ddlNeedleControl As DropDownList = __BuildControlddlNeedle()
        parser.AddParsedSubObject(ddlNeedleControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        <br />" & vbCrLf & "                                        <span  style=""display:inline-block;width:25%;"">" & vbCrLf & "                                            Infiltrate</span>" & vbCrLf & "                                        "))
        Dim ddlInfilterateControl As DropDownList = __BuildControlddlInfilterate()
        parser.AddParsedSubObject(ddlInfilterateControl)
        ' 100267 + 517 = 100784, and 100784 + 351 = 101135, so the slices on either side of
        ' chkNormalBrSound stay contiguous.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(100267, 517, True))
        Dim chkNormalBrSoundControl As HtmlInputCheckBox = __BuildControlchkNormalBrSound()
        parser.AddParsedSubObject(chkNormalBrSoundControl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(100784, 351, True))
        Dim txtRightControl As TextBox = __BuildControltxtRight()
        parser.AddParsedSubObject(txtRightControl)
        parser.AddParsedSubObject(New LiteralControl("<br />" & vbCrLf & "                                        <label for=""txtLeft"" style=""margin-right: 9px"">" & vbCrLf & "                                            Left</label>" & vbCrLf & "                                        "))
        Dim txtLeftControl As TextBox = __BuildControltxtLeft()
        parser.AddParsedSubObject(txtLeftControl)
        ' 101135 + 443 = 101578, the start of the slice before chkvisit.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(101135, 443, True))
        Dim chkLMPDateControl As HtmlInputCheckBox = __BuildControlchkLMPDate()
        parser.AddParsedSubObject(chkLMPDateControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        <label for=""chkLMPDate"" style=""margin-right: 9px"">" & vbCrLf & "                                            Date</label>" & vbCrLf & "                                        "))
        Dim txtLMPDateControl As HtmlInputText = __BuildControltxtLMPDate()
        parser.AddParsedSubObject(txtLMPDateControl)
        parser.AddParsedSubObject(New LiteralControl("<br />" & vbCrLf & "                                        <label for=""txtPregDays"">" & vbCrLf & "                                            Pregnant(Wks)</label>" & vbCrLf & "                                        "))
        Dim txtPregDaysControl As TextBox = __BuildControltxtPregDays()
        parser.AddParsedSubObject(txtPregDaysControl)
        parser.AddParsedSubObject(New LiteralControl("<br />" & vbCrLf & "                                        "))
        Dim chkLMPOtherControl As HtmlInputCheckBox = __BuildControlchkLMPOther()
        parser.AddParsedSubObject(chkLMPOtherControl)
        parser.AddParsedSubObject(New LiteralControl("<label for=""chkLMPOther"">Other</label>" & vbCrLf & "                                        "))
        Dim txtLMPOtherControl As TextBox = __BuildControltxtLMPOther()
        parser.AddParsedSubObject(txtLMPOtherControl)
        ' 101578 + 336 = 101914, the start of the slice after chkfile.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(101578, 336, True))
        Dim chkvisitControl As HtmlInputCheckBox = __BuildControlchkvisit()
        parser.AddParsedSubObject(chkvisitControl)
        Dim lblvisitControl As HtmlGenericControl = __BuildControllblvisit()
        parser.AddParsedSubObject(lblvisitControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        <br />" & vbCrLf & "                                        <br />" & vbCrLf & "                                        "))
        Dim chkfileControl As HtmlInputCheckBox = __BuildControlchkfile()
        parser.AddParsedSubObject(chkfileControl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(101914, 374, True))
        Dim txtLocationControl As HtmlInputText = __BuildControltxtLocation()
        parser.AddParsedSubObject(txtLocationControl)
        ' 101914 + 374 = 102288, so this last slice starts there and ends at 102288 + 546 =
        ' 102834. The markup it carries follows txtLocation in the panel.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(102288, 546, True))
    End Sub

    ''' <summary>
    ''' The content template is stored as a delegate and does not run here. The UpdatePanel
    ''' instantiates it into its own content container later. The fields assigned inside
    ''' __BuildControl__control125 stay Nothing until then. The panel also depends on the page's
    ''' ScriptManager, which __BuildControlScriptManager1 creates.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlupdatepanel1() As UpdatePanel
        Dim newControl As UpdatePanel = New UpdatePanel()
        Me.updatepanel1 = newControl
        newControl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control125))
        newControl.ID = "updatepanel1"
        Return newControl
    End Function

    ''' <summary>
    ''' This div's id matches the rel="#tab_7_contents" of the Emergency anchor built by
    ''' __BuildControlEMY. The two pair up only by that string. The data-menuid value gives client
    ''' script a second key for the same pane.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltab_7_contents() As HtmlGenericControl
        Dim newControl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.tab_7_contents = newControl
        newControl.ID = "tab_7_contents"
        ' overflow-y auto with height 100% lets a long emergency form scroll inside its pane
        ' instead of stretching the page.
        CType(newControl, IAttributeAccessor).SetAttribute("style", "overflow-y: auto;height:100%;box-sizing:border-box;width:100%;")
        CType(newControl, IAttributeAccessor).SetAttribute("class", "tab_contents")
        CType(newControl, IAttributeAccessor).SetAttribute("data-menuid", "CAEMY")
        Dim panel As UpdatePanel
        Dim parser As IParserAccessor = newControl
        ' The two literals open and close the TabPage div around the panel, so the panel must be
        ' added between them.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class=""TabPage"">" & vbCrLf & "                        "))
        panel = __BuildControlupdatepanel1()
        parser.AddParsedSubObject(panel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                "))
        Return newControl
    End Function

    ''' <summary>
    ''' Ticked value "0". The label that __BuildControl__control161 writes before this box points to
    ''' it through "for".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlChkCATriage() As HtmlInputCheckBox
        Dim newControl As HtmlInputCheckBox = New HtmlInputCheckBox()
        Me.ChkCATriage = newControl
        newControl.TemplateControl = Me
        newControl.ID = "ChkCATriage"
        newControl.Name = "ChkCATriage"
        CType(newControl, IAttributeAccessor).SetAttribute("type", "checkbox")
        newControl.Value = "0"
        Return newControl
    End Function

    ''' <summary>
    ''' The placeholder follows the same day/month/year, 12-hour, AM/PM shape that
    ''' __Render__control2 writes for DateTime.Now. Disabled keeps the value out of the posted form
    ''' while it stays disabled.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtCATriage() As HtmlInputText
        Dim newControl As HtmlInputText = New HtmlInputText()
        Me.txtCATriage = newControl
        newControl.TemplateControl = Me
        CType(newControl, IAttributeAccessor).SetAttribute("type", "text")
        newControl.ID = "txtCATriage"
        newControl.Disabled = True
        CType(newControl, IAttributeAccessor).SetAttribute("placeholder", "dd/mm/yyyy hh:mm:ss AM")
        CType(newControl, IAttributeAccessor).SetAttribute("style", "width: 150px")
        Return newControl
    End Function

    ''' <summary>
    ''' Template content for a panel: a fixed-width floated div holding the "Triage Date" label,
    ''' ChkCATriage and txtCATriage. &amp;nbsp literals provide the spacing. The builders assign
    ''' ChkCATriage and txtCATriage as they run.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control161(ByVal __ctrl As Control)
        Dim triageCheck As HtmlInputCheckBox
        Dim triageText As HtmlInputText
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <div style=""float: left; width: 270px;"">" & vbCrLf & "                                    <label for=""ChkCATriage"">" & vbCrLf & "                                        Triage Date &nbsp</label>" & vbCrLf & "                                    "))
        triageCheck = __BuildControlChkCATriage()
        parser.AddParsedSubObject(triageCheck)
        parser.AddParsedSubObject(New LiteralControl("&nbsp" & vbCrLf & "                                "))
        triageText = __BuildControltxtCATriage()
        parser.AddParsedSubObject(triageText)
        ' This closing literal ends the floated div and one more div element. The markup only
        ' balances with the tags that surround this template's content.
        parser.AddParsedSubObject(New LiteralControl("<br />" & vbCrLf & "                                </div>" & vbCrLf & "                                <br />" & vbCrLf & "                                </div>" & vbCrLf & "                            "))
    End Sub

    ''' <summary>
    ''' At run time the UpdatePanel looks up btnSave by ID. A Click on that control then does an
    ''' asynchronous postback that refreshes only the panel. If no control with that ID can be found
    ''' when triggers are resolved, the UpdatePanel throws an exception.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control163() As AsyncPostBackTrigger
        Dim trigger As AsyncPostBackTrigger = New AsyncPostBackTrigger()
        trigger.ControlID = "btnSave"
        trigger.EventName = "Click"
        Return trigger
    End Function

    ''' <summary>
    ''' Adds the btnSave trigger, the only entry this method puts into the trigger collection it is
    ''' given.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control162(ByVal __ctrl As UpdatePanelTriggerCollection)
        Dim trigger As AsyncPostBackTrigger = __BuildControl__control163()
        __ctrl.Add(trigger)
    End Sub
End Class
End Namespace
